Public Class frmRetiro
    ''' <summary>
    ''' The amount to withdraw, read by the caller after the dialog closes with DialogResult.OK; a
    ''' dialog closed any other way sends nothing.
    ''' </summary>
    Public _importe As Decimal = 0

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        If Not IsNumeric(txtImporte.Text) Then
            Dim frmAviso As New frmAviso
            Negocio.Excepciones.Instance().Mensaje = "Debe capturar sólo números."
            frmAviso.ShowDialog()
            frmAviso.Dispose()
            Return
        End If
        _importe = txtImporte.Text
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
