Imports System.Net
Imports System.Net.Sockets

''' <summary>The main screen's timers, their ticks raised as the timers raise them, and its settings file.</summary>
Public Class TemporizadoresTests
    Inherits Prueba

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this reset runs before every test: it clears
    ''' lane 89's requests and alarm details, alarms 911 and 951, type 11 and device rows 15 and
    ''' 904, then inserts type 11 and the two alarms that the rows below refer to.
    ''' </summary>
    Public Sub New()
        Consultar("DELETE FROM solicitud WHERE CarrilID=89; DELETE FROM detallealarma WHERE CasetaID=@p0 AND CarrilID=89;
                   DELETE FROM alarma WHERE AlarmaID IN (911, 951); DELETE FROM tipoalarma WHERE TipoID=11; DELETE FROM estadodispositivos WHERE ID IN (15, 904);
                   INSERT INTO tipoalarma (TipoID, Descripcion) VALUES (11, 'Solicitud');
                   INSERT INTO alarma (AlarmaID, TipoID, Descripcion) VALUES (911, 11, 'de CR'), (951, 12, 'Barrera abierta');", Plaza)
    End Sub

    ''' <summary>
    ''' Inserts a pending request (Atendido 0) on lane 89 dated the given seconds before the
    ''' server's NOW(). The id comes from LAST_INSERT_ID in the same batch and connection.
    ''' </summary>
    Private Function Solicitud(segundos As Integer) As Long
        Return CLng(Consultar("INSERT INTO solicitud (FechaSolicitud, CarrilID, Cuerpo, TipoAccionID, JefeTurnoID, Atendido)
                               VALUES (NOW() - INTERVAL @p0 SECOND, 89, 'A', 10, @p1, 0); SELECT LAST_INSERT_ID();", segundos, Jefe).Rows(0)(0))
    End Function

    ''' <summary>
    ''' A lane request for alarm 911 with solicitud=1, dated the given minutes back. DATE and TIME
    ''' are taken from the same instant, so the date rolls back too when the interval crosses
    ''' midnight.
    ''' </summary>
    Private Function SolicitudCarril(minutos As Integer) As Long
        Return CLng(Consultar("INSERT INTO detallealarma (CasetaID, CarrilID, Cuerpo, UsuarioID, AlarmaID, Fecha, Hora, solicitud)
                               VALUES (@p0, 89, 'A', @p1, 911, DATE(NOW() - INTERVAL @p2 MINUTE), TIME(NOW() - INTERVAL @p2 MINUTE), 1); SELECT LAST_INSERT_ID();",
                              Plaza, Jefe, minutos).Rows(0)(0))
    End Function

    ''' <summary>
    ''' Table and column are spliced into the SQL text, so only fixed names may be passed. The key
    ''' column is SolicitudID for solicitud and Consecutivo for any other table.
    ''' </summary>
    Private Function Estado(tabla As String, campo As String, id As Long) As Integer
        Return CInt(Consultar($"SELECT {campo} FROM {tabla} WHERE {If(tabla = "solicitud", "SolicitudID", "Consecutivo")}=@p0", id).Rows(0)(0))
    End Function

    <Fact>
    Public Sub LasSolicitudesViejasCaducan()
        Dim vieja As Long = Solicitud(120)
        Dim viejaCarril As Long = SolicitudCarril(20)
        ' Tic calls OnTick directly on the screen thread, so eleven ticks pass with no real
        ' waiting.
        EnPantalla(Sub() Tic(remoto.tmrVIgencia, 11))
        Assert.Equal(1, Estado("solicitud", "Atendido", vieja))
        Assert.Equal(0, Estado("detallealarma", "solicitud", viejaCarril))
    End Sub

    <Fact>
    Public Sub UnaSolicitudCaducaJustoDespuesDeSuVigenciaYNoAntes()
        ' The pairs straddle the limits: 65 against 50 seconds and 16 against 14 minutes. The
        ' asserts require the expiry point to fall inside each gap, with only the older row of
        ' each pair closed.
        Dim pasada As Long = Solicitud(65)
        Dim vigente As Long = Solicitud(50)
        Dim pasadaCarril As Long = SolicitudCarril(16)
        Dim vigenteCarril As Long = SolicitudCarril(14)
        EnPantalla(Sub() Tic(remoto.tmrVIgencia, 11))
        Assert.Equal({1, 0}, {Estado("solicitud", "Atendido", pasada), Estado("solicitud", "Atendido", vigente)})
        Assert.Equal({0, 1}, {Estado("detallealarma", "solicitud", pasadaCarril), Estado("detallealarma", "solicitud", vigenteCarril)})
    End Sub

    <Fact>
    Public Sub UnServidorSinSenalPasaANOTOK()
        ' A server row on lane 0 last seen ten minutes ago with status OK. After twelve ticks it
        ' must read NOTOK with alarm 60.
        Consultar("INSERT INTO estadodispositivos (ID, CasetaID, CarrilID, Cuerpo, Dispositivo, AlarmaID, Fecha, Estatus) VALUES (15, @p0, 0, 'A', 'Servidor', 0, NOW() - INTERVAL 10 MINUTE, 'OK');", Plaza)
        EnPantalla(Sub() Tic(remoto.tmrServidor, 12))
        Dim fila As DataRow = Consultar("SELECT Estatus, AlarmaID FROM estadodispositivos WHERE ID=15").Rows(0)
        Assert.Equal("NOTOK", fila("Estatus"))
        Assert.Equal(60, CInt(fila("AlarmaID")))
    End Sub

    <Fact>
    Public Sub CadaDispositivoNOTOKSeAvisaPorCorreo()
        Consultar("INSERT INTO estadodispositivos (ID, CasetaID, CarrilID, Cuerpo, Dispositivo, AlarmaID, Fecha, Estatus) VALUES (904, @p0, 89, 'A', 'Barrera Salida', 951, NOW(), 'NOTOK');", Plaza)
        Dim correos As New List(Of String)
        ' A local SMTP server on port 25 catches the mail, so the test needs no real mail host.
        Dim servidor As New TcpListener(IPAddress.Loopback, 25)
        servidor.Start()
        Dim hilo As New Threading.Thread(Sub() Smtp(servidor, correos)) With {.IsBackground = True}
        hilo.Start()
        Try
            EnPantalla(Sub()
                           ' Mail is enabled only for these ticks and turned off in Finally,
                           ' because the other tests share the same screen.
                           Poner(remoto, "_enviaEmail", 1)
                           Try
                               Tic(remoto.tmrSaldo, 61)
                           Finally
                               Poner(remoto, "_enviaEmail", 0)
                           End Try
                       End Sub)
        Finally
            ' Stopping the listener makes AcceptTcpClient throw, which ends the server thread
            ' through its Catch.
            servidor.Stop()
        End Try
        ' Only the notice for the NOTOK device is checked, by its subject and its sender and
        ' recipient headers.
        Dim correo As String = correos.FirstOrDefault(Function(c) c.Contains("Subject: Incidencia: Barrera Salida"))
        Assert.NotNull(correo)
        Assert.Contains("From: monitor@localhost", correo)
        Assert.Contains("To: jefe@localhost", correo)
    End Sub

    ''' <summary>A small SMTP server on localhost:25 that keeps each message it is given.</summary>
    Private Shared Sub Smtp(servidor As TcpListener, correos As List(Of String))
        Try
            ' One client is served at a time. Each connection gets a 220 greeting, and commands
            ' are answered until QUIT or until the stream closes.
            Do
                Using cliente As TcpClient = servidor.AcceptTcpClient(), lector As New IO.StreamReader(cliente.GetStream()),
                      escritor As New IO.StreamWriter(cliente.GetStream()) With {.AutoFlush = True, .NewLine = vbCrLf}
                    escritor.WriteLine("220 localhost")
                    Dim linea As String = lector.ReadLine()
                    Do Until linea Is Nothing OrElse linea.StartsWith("QUIT")
                        If linea.StartsWith("EHLO") Then
                            ' A 250- line marks a reply that continues, so the client reads on
                            ' until the final 250 line that offers AUTH LOGIN.
                            escritor.WriteLine("250-localhost" & vbCrLf & "250 AUTH LOGIN")
                        ElseIf linea.StartsWith("AUTH") Then
                            ' Each 334 challenge is answered by one line from the client, which is
                            ' read and discarded, then 235 accepts the login.
                            escritor.WriteLine("334 VXNlcm5hbWU6")
                            lector.ReadLine()
                            escritor.WriteLine("334 UGFzc3dvcmQ6")
                            lector.ReadLine()
                            escritor.WriteLine("235 OK")
                        ElseIf linea.StartsWith("DATA") Then
                            escritor.WriteLine("354 OK")
                            Dim texto As New Text.StringBuilder
                            linea = lector.ReadLine()
                            ' The message body runs until a line holding only a dot. The list is
                            ' locked because the test thread reads it.
                            Do Until linea = "."
                                texto.AppendLine(linea)
                                linea = lector.ReadLine()
                            Loop
                            SyncLock correos
                                correos.Add(texto.ToString)
                            End SyncLock
                            escritor.WriteLine("250 OK")
                        Else
                            ' MAIL, RCPT and any other command are simply accepted.
                            escritor.WriteLine("250 OK")
                        End If
                        linea = lector.ReadLine()
                    Loop
                    escritor.WriteLine("221 OK")
                End Using
            Loop
        Catch ex As Exception
            ' The listener was stopped.
        End Try
    End Sub

    <Fact>
    Public Sub UnMensajeDelCarrilSeMuestraEnLaPantalla()
        Using cliente As New UdpClient()
            Dim datos As Byte() = Text.Encoding.UTF8.GetBytes("Carril 89 abierto")
            ' The datagram goes to the port the main screen listens on, and Mensaje polls the
            ' label for up to ten seconds.
            cliente.Send(datos, datos.Length, "127.0.0.1", 20145)
        End Using
        Assert.Equal("Carril 89 abierto", Mensaje("Carril 89 abierto"))
    End Sub

    <Fact>
    Public Sub ElRelojMuestraFechaYHora()
        EnPantalla(Sub()
                       ' The label is cleared first, so the match can only pass if the tick wrote
                       ' the date and time.
                       remoto.lblFecha.Text = ""
                       Tic(remoto.tmrSaldo)
                   End Sub)
        Assert.Matches("^" & Text.RegularExpressions.Regex.Escape(Today.ToLongDateString) & " \d\d:\d\d:\d\d$", remoto.lblFecha.Text)
    End Sub

    <Fact>
    Public Sub LosAjustesSeLeenPorPosicionYUnoVacioConservaSuValor()
        Dim archivo As String = IO.Path.Combine(Environment.CurrentDirectory, "ini.xml")
        Dim original As String = IO.File.ReadAllText(archivo)
        Dim valores As Object()
        Try
            ' Nine values are written in order. The second is a space, the fourth an empty tag,
            ' and the ninth (99) is read by no checked field.
            IO.File.WriteAllText(archivo, "<Plazas>" & String.Concat({"0", " ", "30", Nothing, "5", "0", "20", "100", "99"}.Select(Function(v) If(v Is Nothing, "<tag/>", $"<tag><valor>{v}</valor></tag>"))) & "</Plazas>")
            valores = Leer(Function()
                               ' Set to 1 beforehand so the assert can show that the blank second
                               ' value left it unchanged.
                               Poner(remoto, "_topeMaximoPorCarril", 1)
                               Llamar(remoto, "CargarIniLog")
                               Return {"_mostrarSaldoRetiro", "_topeMaximoPorCarril", "_vigenciaSolicitud", "_vigenciaSolicitudCarril", "_tiempoCaducados",
                                       "_validarSesionCR", "_tiempoSincronizacion", "_tiempoDesconectado"}.Select(Function(c) CObj(CInt(Campo(remoto, c)))).ToArray()
                           End Function)
        Finally
            ' The original file is restored and reloaded so later tests see the usual settings.
            IO.File.WriteAllText(archivo, original)
            EnPantalla(Sub() Llamar(remoto, "CargarIniLog"))
        End Try
        ' Positions map to fields in order. The space keeps 1, and the empty tag keeps 15, the
        ' value _vigenciaSolicitudCarril already held.
        Assert.Equal(New Object() {0, 1, 30, 15, 5, 0, 20, 100}, valores)
    End Sub
End Class
