Public Class frmRetiro
    ''' <summary>
    ''' The amount to withdraw, read by the caller after the dialog closes.
    ''' </summary>
    Public _importe As Decimal = 0

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        _importe = txtImporte.Text
        Me.Close()
    End Sub
End Class
