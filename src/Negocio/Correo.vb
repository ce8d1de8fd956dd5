Imports System.Net
Imports System.Net.Mail

''' <summary>
''' Sends one plain e-mail; the SMTP server comes from system.net/mailSettings in the program's
''' .config file.
''' </summary>
Public Class Correo
    Public Sub Enviar(remitente As String, password As String, destinatario As String, asunto As String, mensaje As String)
        Using cliente As New SmtpClient()
            cliente.Credentials = New NetworkCredential(remitente, password)
            cliente.Send(New MailMessage(remitente, destinatario, asunto, mensaje))
        End Using
    End Sub
End Class
