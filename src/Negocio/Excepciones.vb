''' <summary>
''' One shared notice that frmAviso shows: its message, button text (Nothing shows "Aceptar"),
''' whether the button is hidden and how many seconds it stays open.
''' </summary>
Public Class Excepciones
    Private Shared ReadOnly _instancia As New Excepciones

    Public Property Mensaje As String = ""
    Public Property TxtBoton As String = Nothing
    Public Property OcultaBoton As Boolean = False
    Public Property Espera As Integer = 0

    Private Sub New()
    End Sub

    Public Shared Function Instance() As Excepciones
        Return _instancia
    End Function
End Class
