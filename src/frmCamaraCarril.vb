''' <summary>
''' Form class whose only handler, Load, is empty and does nothing.
''' </summary>
Public Class frmCamaraCarril
    Private Sub frmCamaraCarril_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
