Public Class frmConfirmacion
    ''' <summary>
    ''' The caller reads _cancelar after the dialog closes; only Cancelar sets it to True.
    ''' </summary>
    Public _cancelar As Boolean = False

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        _cancelar = False
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        _cancelar = True
        Me.Close()
    End Sub
End Class
