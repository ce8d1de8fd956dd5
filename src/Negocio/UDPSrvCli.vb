Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' UDP messages to and from the lanes: UDP_Listen receives datagrams in the background and raises
''' DataArrival with each one's text; UDP_Send sends one datagram.
''' </summary>
Public Class UDPSrvCli
    Public Event DataArrival(valor As String)
    Private _servidor As UdpClient

    Public Sub UDP_Listen(puerto As Integer)
        _servidor = New UdpClient(puerto)
        Dim hilo As New Thread(AddressOf Escuchar) With {.IsBackground = True}
        hilo.Start()
    End Sub

    Private Sub Escuchar()
        Dim origen As New IPEndPoint(IPAddress.Any, 0)
        Do
            Dim datos As Byte() = _servidor.Receive(origen)
            RaiseEvent DataArrival(Encoding.UTF8.GetString(datos))
        Loop
    End Sub

    Public Sub UDP_Send(ip As String, puerto As Integer, texto As String)
        Using cliente As New UdpClient()
            Dim datos As Byte() = Encoding.UTF8.GetBytes(texto)
            cliente.Send(datos, datos.Length, ip, puerto)
        End Using
    End Sub
End Class
