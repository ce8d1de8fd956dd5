Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Net.Sockets

Imports System.Runtime.InteropServices
Imports DLLMsj
Imports Negocio

Partial Public Class frmRemoto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles a click on a dgvEstatusDispositivos column, and only "btnDetalleDispositivo" acts.
    ''' It reads the device row and turns the device name into AlarmaID values with ObtenerAlarmaID.
    ''' It then shows the matching DetalleAlarma rows from the last five minutes in
    ''' frmDetalleDispositivos. Unlike the carril and turno paths, the sync timer keeps running.
    ''' </summary>
    Private Sub ObtenerFilaGridDispositivos(proceso As String)
        Try


            Dim fila = dgvEstatusDispositivos.CurrentCell.RowIndex

            Dim carrilID = 0
            Dim cuerpo = ""
            ' lblUsuario must be numeric, otherwise the implicit conversion throws into the Catch.
            Dim userLogged As Integer = lblUsuario.Text
            If fila < 0 Then Return

            Select Case proceso
                Case "btnImpresion"

                Case "btnDetalleDispositivo"
                    dgvEstatusDispositivos.CurrentCell = dgvEstatusDispositivos.Rows(fila).Cells("CasetaID")
                    Dim idPlaza As Integer = dgvEstatusDispositivos.CurrentCell.Value
                    dgvEstatusDispositivos.CurrentCell = dgvEstatusDispositivos.Rows(fila).Cells("CarrilID")
                    carrilID = dgvEstatusDispositivos.CurrentCell.Value
                    dgvEstatusDispositivos.CurrentCell = dgvEstatusDispositivos.Rows(fila).Cells("Cuerpo")
                    cuerpo = dgvEstatusDispositivos.CurrentCell.Value
                    dgvEstatusDispositivos.CurrentCell = dgvEstatusDispositivos.Rows(fila).Cells("Dispositivo")
                    Dim dispositivo As String = dgvEstatusDispositivos.CurrentCell.Value
                    Dim horaFinAnterior = DateAdd(DateInterval.Minute, -5, Now)
                    Dim horaFinActual = Now
                    ' Starts as "0". That value stays in the query when ObtenerAlarmaID leaves it
                    ' unchanged, as it does for "Alarma 6".
                    Dim alarmasID As String = 0
                    Dim tituloAlarma = "Bitacora de estatus de " + dispositivo
                    ObtenerAlarmaID(dispositivo, alarmasID)
                    ' The window is Fecha up to today and TIMESTAMP(Fecha, Hora) no older than
                    ' five minutes, newest first by Consecutivo. At 10:07:30, rows from 10:02:30
                    ' on are returned.
                    Dim consulta = "select Fecha,Hora,TurnoID,CasetaID,CarrilID,Descripcion from DetalleAlarma where Fecha<='" + horaFinActual.ToString("yyyy-MM-dd") + "' And TIMESTAMP(Fecha,Hora) >='" + horaFinAnterior.ToString("yyyy-MM-dd HH:mm:ss") + "' And AlarmaID In (" + alarmasID + ") order by Consecutivo desc;"
                    Dim alarmas As DataSet = New DataSet
                    alarmas = _transacciones.ObtenerFuenteDeDatosMYSQL(consulta)
                    If Not _transacciones.EsFuenteDatosValido(alarmas) Then
                        lblFilasCarril.Text = "Alarma no encontrada en los ultimos 5 minutos."
                        Return
                    End If

                    _frmDetalleDispositivo = New frmDetalleDispositivos(alarmas)
                    _frmDetalleDispositivo.lblAlarma.Text = tituloAlarma
                    _frmDetalleDispositivo.ShowDialog()

                Case Else

            End Select

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' True only when session checking is on (_validarSesionCR = 1) and detalleturno has a row for
    ''' the user whose FechaFin and HoraFin still hold the 2000-01-01 00:00:00 placeholder. It
    ''' clears _ex and replaces the shared _dataSet. Any exception returns False, so an error reads
    ''' as no open session.
    ''' </summary>
    Function ExisteSesionAbierta(usuarioID As Integer) As Boolean

        _ex = Nothing
        _dataSet = New DataSet
        Try

            If _validarSesionCR <> 1 Then Return False
            _consulta = "SELECT * FROM detalleturno WHERE UsuarioID= " & usuarioID & " And FechaFin ='2000-01-01' AND HoraFin='00:00:00';"
            _dataSet = _transacciones.ObtenerFuenteDeDatos(_consulta)
            If Not _transacciones.EsFuenteDatosValido(_dataSet) Then Return False
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Handles a click on a dgvRetiros column, and only "btnRetiro" acts. Values are read by
    ''' position: 0 is the ID, 2 the CR as "ID-Name", 3 the lane, 4 the body and 9 the amount, so
    ''' reordering columns changes what is sent. The amount prefills frmRetiro. Only DialogResult.OK
    ''' sends a request, with action ID 4 and the dialog's _importe.
    ''' </summary>
    Private Sub ObtenerFilaGridRetiros(proceso As String)

        Try
            Dim fila = dgvRetiros.CurrentCell.RowIndex

            Dim carrilID = 0
            Dim cuerpo = ""
            Dim userLogged As Integer = lblUsuario.Text

            If fila < 0 Then Return

            Select Case proceso
                Case "btnImpresion"

                Case "btnRetiro"

                    Dim frmRetiro As New frmRetiro
                    dgvRetiros.CurrentCell = dgvRetiros.Rows(fila).Cells(0)
                    Dim id As Integer = dgvRetiros.CurrentCell.Value
                    dgvRetiros.CurrentCell = dgvRetiros.Rows(fila).Cells(2)
                    Dim usuarioCR As String = dgvRetiros.CurrentCell.Value
                    ' The text before the first "-" is the CR's ID, so "27-..." gives "27". It
                    ' stays a String because AbreCierraTurno takes cr as text and writes it
                    ' straight into the insert.
                    Dim cr = usuarioCR.Substring(0, usuarioCR.IndexOf("-"))
                    dgvRetiros.CurrentCell = dgvRetiros.Rows(fila).Cells(3)
                    carrilID = dgvRetiros.CurrentCell.Value
                    dgvRetiros.CurrentCell = dgvRetiros.Rows(fila).Cells(4)
                    cuerpo = dgvRetiros.CurrentCell.Value
                    dgvRetiros.CurrentCell = dgvRetiros.Rows(fila).Cells(9)
                    frmRetiro.txtImporte.Text = dgvRetiros.CurrentCell.Value

                    If frmRetiro.ShowDialog() <> DialogResult.OK Then Return

                    Dim tipoAccionID As Integer = 4
                    AbreCierraTurno(id, cr, frmRetiro._importe, carrilID, cuerpo, userLogged, tipoAccionID, "NA")

                Case Else

            End Select

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Saves a request row in solicitud and sends the lane a UDP datagram describing the action.
    ''' _tipoAccion is -1 from the start and is set to the action ID only on success. An empty IP or
    ''' a failed ping ends with a message box and leaves the sync state as it was. After a saved
    ''' insert the message depends on the action type, and the method ends with a success notice and
    ''' a sync restart.
    ''' </summary>
    Private Sub AbreCierraTurno(id As Long, cr As String, importe As Decimal, carrilId As Integer, cuerpo As String, jefeTurnoID As Integer, tipoAccionID As Integer, descripcion As String)
        Try
            _tipoAccion = -1
            Dim ip As String = ""
            _consulta = "SELECT IFNull(IP,'') AS IP FROM carril WHERE CasetaID=" & lblPlazaID.Text & " And CarrilID=" & carrilId & " And cuerpo ='" & cuerpo & "';"
            ' MaximoFecha returns the first cell as text, or "" when no lane matches. IFNull turns
            ' a NULL IP into "" as well, so both cases fail the length check below.
            _ex = _transacciones.MaximoFecha(_consulta, ip)

            If Not ip.Trim.Length > 0 Then
                MessageBox.Show("IP no valida", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If

            ' The ping blocks the UI thread until the lane answers or the ping times out.
            If Not My.Computer.Network.Ping(ip) Then
                MessageBox.Show("IP no valida", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If

            ' The request time is now. FechaAtencion gets the 2000-01-01 placeholder and Atendido
            ' gets 0, and Consecutivo stores the id passed in.
            Dim fechaHoraSolicitud As String = Now.ToString("yyyy-MM-dd HH:mm:ss")
            Dim fechaHoraAtencion As String = "2000-01-01 00:00:00"
            _consulta = "Insert Into solicitud(Descripcion, FechaSolicitud,FechaAtencion, CarrilID,Cuerpo,TipoAccionID,Importe,JefeTurnoID,UsuarioID,Atendido,Consecutivo) Values ('" _
                & descripcion & "','" _
                & fechaHoraSolicitud & "','" _
                & fechaHoraAtencion & "'," _
                & carrilId & ",'" _
                & cuerpo & "'," _
                & tipoAccionID & "," _
                & importe & "," & jefeTurnoID & "," & cr & ",0," & id & ")"
            _ex = _transacciones.Actualizar(_consulta)

            ' When the insert fails, nothing is sent to the lane, and ActivarSincronizacion flips
            ' the sync state.
            If Not _ex Is Nothing Then
                _datosAviso.Espera = 5
                _datosAviso.Mensaje = "Falla al guardar la solicitud. Causa:" & _ex.Message
                _frmAviso = New frmAviso()
                _frmAviso.txtMensaje.Text = _datosAviso.Mensaje
                _frmAviso.ShowDialog()
                ActivarSincronizacion()
                Return
            End If

            Dim msg As String = ""

            ' For action IDs 1 and 2 the message carries both users and the Password values read
            ' from usuario. The fields are the two-digit action, jefeTurnoID, its password, cr,
            ' its password and the amount, joined by "-". Action 1, jefe 7, cr "27" and importe
            ' 500 give "01-7-<pw>-27-<pw>-500". A missing user row throws on Rows(0) after the
            ' solicitud row is already saved.
            If tipoAccionID = 1 OrElse tipoAccionID = 2 Then

                Dim dsTemp As DataSet = New DataSet
                Dim cri As String = "SELECT * FROM usuario WHERE UsuarioID=" & jefeTurnoID
                dsTemp = _transacciones.ObtenerFuenteDeDatosMYSQL(cri)
                Dim jt As String = dsTemp.Tables(0).Rows(0)("Password")
                dsTemp = Nothing
                cri = "SELECT * FROM usuario WHERE UsuarioID=" & cr
                dsTemp = _transacciones.ObtenerFuenteDeDatosMYSQL(cri)
                Dim op As String = dsTemp.Tables(0).Rows(0)("Password")
                msg = tipoAccionID.ToString.PadLeft(2, "0") & "-" &
                          jefeTurnoID & "-" & jt & "-" & cr & "-" & op & "-" & importe

                If ip.Trim.Length > 0 Then _udp.UDP_Send(ip, 20145, msg)

            ElseIf tipoAccionID = 10 Then

                ' IDs 10 and 16 already have two digits, so PadRight changes nothing. The message
                ' is the ID, "-" and the description, such as "10-" followed by frmCarril's text.
                msg = tipoAccionID.ToString.PadRight(2, "0") & "-" & descripcion
                If ip.Trim.Length > 0 Then _udp.UDP_Send(ip, 20145, msg)

            ElseIf tipoAccionID = 16 Then
                msg = tipoAccionID.ToString.PadRight(2, "0") & "-" & descripcion
                If ip.Trim.Length > 0 Then _udp.UDP_Send(ip, 20145, msg)
            Else

                ' Any other action sends the bare ID. For example, ObtenerFilaGridRetiros sends
                ' "4".
                If ip.Trim.Length > 0 Then _udp.UDP_Send(ip, 20145, tipoAccionID.ToString())

            End If

            _datosAviso.Espera = 1
            _datosAviso.Mensaje = "Proceso realizado con éxito." & vbCrLf & "Favor de esperar a la sincronización de datos."
            _frmAviso = New frmAviso()
            _frmAviso.txtMensaje.Text = _datosAviso.Mensaje
            _frmAviso.ShowDialog()
            _tipoAccion = tipoAccionID
            ' Setting _detener to True first makes the following ActivarSincronizacion take its
            ' restart branch. The sync therefore always resumes here, whatever its state before.
            _detener = True
            ActivarSincronizacion()

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try

    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs)

        MostrarTurno()
        MostrarOperacionCarril()

    End Sub

    ''' <summary>
    ''' Shows one of the seven grids, paints its button red and the others green, and reloads its
    ''' data. The values are 0 retiros, 1 turno, 2 carril, 3 notificaciones, 4 alarmas, 5
    ''' incidencias and 6 estatus dispositivos. Calls before _cargado is set are ignored, and other
    ''' values only clear lblFilasCarril. Both the buttons and the rotation in
    ''' tmrSincronizacion_Tick call it.
    ''' </summary>
    Private Sub MostrarPanel(valor As Byte)
        If Not _cargado Then Return

        lblFilasCarril.Text = ""
        Select Case valor
            Case 0
                dgvRetiros.Visible = True
                dgvCarril.Visible = False
                dgvTurno.Visible = False
                dgvNotificaciones.Visible = False
                dgvAlarmas.Visible = False
                dgvIndidencias.Visible = False
                dgvEstatusDispositivos.Visible = False

                btnNotificacionRetiro.BackColor = Color.Red
                btnAperturaCierre.BackColor = Color.FromArgb(0, 192, 0)
                btnSolicitudes.BackColor = Color.FromArgb(0, 192, 0)
                btnOperacionCarril.BackColor = Color.FromArgb(0, 192, 0)
                btnAlarmas.BackColor = Color.FromArgb(0, 192, 0)
                btnIncidencias.BackColor = Color.FromArgb(0, 192, 0)
                btnEstatusDispositivos.BackColor = Color.FromArgb(0, 192, 0)
                ' Stopping and starting the sync timer around each reload restarts its interval,
                ' so the next tick counts from the end of the reload.
                tmrSincronizacion.Stop()
                ObtenerSaldoCarril()

                tmrSincronizacion.Start()

            Case 1
                dgvRetiros.Visible = False
                dgvCarril.Visible = False
                dgvTurno.Visible = True
                dgvNotificaciones.Visible = False
                dgvAlarmas.Visible = False
                dgvIndidencias.Visible = False
                dgvEstatusDispositivos.Visible = False

                btnNotificacionRetiro.BackColor = Color.FromArgb(0, 192, 0)
                btnAperturaCierre.BackColor = Color.Red
                btnSolicitudes.BackColor = Color.FromArgb(0, 192, 0)
                btnOperacionCarril.BackColor = Color.FromArgb(0, 192, 0)
                btnAlarmas.BackColor = Color.FromArgb(0, 192, 0)
                btnIncidencias.BackColor = Color.FromArgb(0, 192, 0)
                btnEstatusDispositivos.BackColor = Color.FromArgb(0, 192, 0)
                tmrSincronizacion.Stop()
                MostrarTurno()
                tmrSincronizacion.Start()
            Case 2
                dgvRetiros.Visible = False
                dgvCarril.Visible = True
                dgvTurno.Visible = False
                dgvNotificaciones.Visible = False
                dgvAlarmas.Visible = False
                dgvIndidencias.Visible = False
                dgvEstatusDispositivos.Visible = False

                btnNotificacionRetiro.BackColor = Color.FromArgb(0, 192, 0)
                btnAperturaCierre.BackColor = Color.FromArgb(0, 192, 0)
                btnSolicitudes.BackColor = Color.FromArgb(0, 192, 0)
                btnOperacionCarril.BackColor = Color.Red
                btnAlarmas.BackColor = Color.FromArgb(0, 192, 0)
                btnIncidencias.BackColor = Color.FromArgb(0, 192, 0)
                btnEstatusDispositivos.BackColor = Color.FromArgb(0, 192, 0)
                tmrSincronizacion.Stop()
                MostrarOperacionCarril()
                tmrSincronizacion.Start()
            Case 3
                dgvRetiros.Visible = False
                dgvCarril.Visible = False
                dgvTurno.Visible = False
                dgvNotificaciones.Visible = True
                dgvAlarmas.Visible = False
                dgvIndidencias.Visible = False
                dgvEstatusDispositivos.Visible = False

                btnNotificacionRetiro.BackColor = Color.FromArgb(0, 192, 0)
                btnAperturaCierre.BackColor = Color.FromArgb(0, 192, 0)
                btnSolicitudes.BackColor = Color.Red
                btnOperacionCarril.BackColor = Color.FromArgb(0, 192, 0)
                btnAlarmas.BackColor = Color.FromArgb(0, 192, 0)
                btnIncidencias.BackColor = Color.FromArgb(0, 192, 0)
                btnEstatusDispositivos.BackColor = Color.FromArgb(0, 192, 0)
                tmrSincronizacion.Stop()
                MostrarNotificaciones()

                tmrSincronizacion.Start()
            Case 4
                dgvRetiros.Visible = False
                dgvCarril.Visible = False
                dgvTurno.Visible = False
                dgvNotificaciones.Visible = False
                dgvAlarmas.Visible = True
                dgvIndidencias.Visible = False
                dgvEstatusDispositivos.Visible = False

                btnNotificacionRetiro.BackColor = Color.FromArgb(0, 192, 0)
                btnAperturaCierre.BackColor = Color.FromArgb(0, 192, 0)
                btnSolicitudes.BackColor = Color.FromArgb(0, 192, 0)
                btnOperacionCarril.BackColor = Color.FromArgb(0, 192, 0)
                btnIncidencias.BackColor = Color.FromArgb(0, 192, 0)
                btnEstatusDispositivos.BackColor = Color.FromArgb(0, 192, 0)
                btnAlarmas.BackColor = Color.Red
                tmrSincronizacion.Stop()
                MostrarAlarmas()
                tmrSincronizacion.Start()
            Case 5
                dgvRetiros.Visible = False
                dgvCarril.Visible = False
                dgvTurno.Visible = False
                dgvNotificaciones.Visible = False
                dgvAlarmas.Visible = False
                dgvIndidencias.Visible = True
                dgvEstatusDispositivos.Visible = False

                btnNotificacionRetiro.BackColor = Color.FromArgb(0, 192, 0)
                btnAperturaCierre.BackColor = Color.FromArgb(0, 192, 0)
                btnSolicitudes.BackColor = Color.FromArgb(0, 192, 0)
                btnOperacionCarril.BackColor = Color.FromArgb(0, 192, 0)
                btnAlarmas.BackColor = Color.FromArgb(0, 192, 0)
                btnEstatusDispositivos.BackColor = Color.FromArgb(0, 192, 0)
                btnIncidencias.BackColor = Color.Red
                tmrSincronizacion.Stop()
                MostrarIncidencias()
                tmrSincronizacion.Start()
            Case 6
                dgvRetiros.Visible = False
                dgvCarril.Visible = False
                dgvTurno.Visible = False
                dgvNotificaciones.Visible = False
                dgvAlarmas.Visible = False
                dgvIndidencias.Visible = False
                dgvEstatusDispositivos.Visible = True

                btnNotificacionRetiro.BackColor = Color.FromArgb(0, 192, 0)
                btnAperturaCierre.BackColor = Color.FromArgb(0, 192, 0)
                btnSolicitudes.BackColor = Color.FromArgb(0, 192, 0)
                btnOperacionCarril.BackColor = Color.FromArgb(0, 192, 0)
                btnAlarmas.BackColor = Color.FromArgb(0, 192, 0)
                btnIncidencias.BackColor = Color.FromArgb(0, 192, 0)
                btnEstatusDispositivos.BackColor = Color.Red
                tmrSincronizacion.Stop()
                MostrarEstatusDispositivos()
                tmrSincronizacion.Start()
        End Select

    End Sub


    ''' <summary>
    ''' Each tick refreshes the clock label and advances two counters. _conteoSaldo cycles through 1
    ''' to 10 and then 0. When _conteoEnviaEmail passes _tiempoEnvio it resets, and every device
    ''' with Estatus 'NOTOK' produces one e-mail to _emailemisor, sent only when _enviaEmail is 1.
    ''' With _tiempoEnvio 60, mail is checked on the 61st tick and every 61 ticks after.
    ''' </summary>
    Private Sub tmrSaldo_Tick(sender As Object, e As EventArgs) Handles tmrSaldo.Tick
        Dim ahora As Date = Now

        lblFecha.Text = ahora.ToLongDateString & Space(1) & ahora.ToString("HH:mm:ss")
        _conteoSaldo += 1
        If _conteoSaldo > 10 Then _conteoSaldo = 0

        _conteoEnviaEmail += 1
        If _conteoEnviaEmail > _tiempoEnvio Then
            _conteoEnviaEmail = 0
            Dim ds As DataSet = New DataSet
            _consulta = "select ID,CasetaID,CarrilID,Cuerpo,Dispositivo,E.AlarmaID,Estatus,Descripcion 
                            from EstadoDispositivos as E inner Join Alarma as Al ON E.AlarmaID=Al.AlarmaID where Estatus='NOTOK';"
            ds = _transacciones.ObtenerFuenteDeDatosMYSQL(_consulta)
            If Not _transacciones.EsFuenteDatosValido(ds) Then Return

            Dim correo = New Correo
            For Each row As DataRow In ds.Tables(0).Rows
                _asunto = "Incidencia: " & row("Dispositivo").ToString()
                ' _asunto and _msj are form fields that are overwritten for each row. The message
                ' lists plaza, lane, body and the alarm's Descripcion.
                _msj = "Notificación de incidencia presentada en la plaza de cobro: " & row("CasetaID").ToString & " Carril: " & row("CarrilID").ToString & " sentido:" & row("Cuerpo").ToString & " Causa: " & row("Descripcion").ToString()
                If _enviaEmail = 1 Then correo.Enviar(_remitente, _pswRemitente, _emailemisor, _asunto, _msj)

            Next
        End If
    End Sub

    Private Sub Tab_MouseDown(sender As Object, e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            'Utilizamos la función declarada
            moverForm()
        End If
    End Sub

    Private Sub frmRemoto_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            'utilizamos la función declarada
            moverForm()
        End If
    End Sub
    Private Sub moverForm()
        ReleaseCapture() 'Liberamos cualquier captura del formulario.
        'llamada a la función por medio de un mensaje SysCommand. Al primer parámetro
        'le pasamos el handle del formulario que deseamos mover, el segundo es el mensaje
        'en este caso, el WM_SYSCOMMAND, el API se encargará de hacer que el formulario
        'se mueva a donde querramos. Ahora bien, el siguiente parámetro es el responsable
        'del movimiento del formulario, aquí definimos que la dirección del movimiento
        'sea a la posición del 'Mouse. Los últimos dos parámetros son cero en este caso.
        Call SendMessage(Me.Handle, WM_SYSCOMMAND, MOUSE_MOVE, 0)
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs)
        WindowState = FormWindowState.Minimized
    End Sub

    Private Sub btnNotificacionRetiro_Click(sender As Object, e As EventArgs) Handles btnNotificacionRetiro.Click

        MostrarPanel(0)

    End Sub

    Private Sub btnAperturaCierre_Click(sender As Object, e As EventArgs) Handles btnAperturaCierre.Click
        MostrarPanel(1)

    End Sub

    Private Sub btnOperacionCarril_Click(sender As Object, e As EventArgs) Handles btnOperacionCarril.Click
        MostrarPanel(2)

    End Sub

    Private Sub btnNotificacion_Click(sender As Object, e As EventArgs) Handles btnSolicitudes.Click
        MostrarPanel(3)


    End Sub

    ''' <summary>
    ''' Counts ticks while sync runs and rotates the panels. Tick 10 shows panel 0, tick 20 panel 1,
    ''' and so on up to tick 70 for panel 6. Ticks 71 to 75 do nothing and tick 76 resets the count,
    ''' so a full cycle is 76 ticks. Nothing happens before loading ends or while _detener is True.
    ''' </summary>
    Private Sub tmrSincronizacion_Tick(sender As Object, e As EventArgs) Handles tmrSincronizacion.Tick
        If Not _cargado Then Return
        If _detener Then Return
        _conteoSincronizacion += 1
        Select Case _conteoSincronizacion
            Case 10
                MostrarPanel(0)
            Case 20
                MostrarPanel(1)
            Case 30
                MostrarPanel(2)
            Case 40
                MostrarPanel(3)
            Case 50
                MostrarPanel(4)
            Case 60
                MostrarPanel(5)
            Case 70
                MostrarPanel(6)
            Case Is > 75
                _conteoSincronizacion = 0
        End Select
    End Sub


    ''' <summary>
    ''' Flips the sync state. When running (_detener False), it stops the timer and shows
    ''' stopGif.gif. When stopped, it shows sincroniza.gif, restarts the timer with the counter at 0
    ''' and clears _detener. Both images load from the current directory. The previous image is
    ''' disposed after the swap so its file and handle are released.
    ''' </summary>
    Private Sub ActivarSincronizacion()
        Dim imagenAnterior As Image = PictureSincronizar.Image
        If Not _detener Then
            _detener = True
            _conteoSincronizacion = 0
            tmrSincronizacion.Stop()
            PictureSincronizar.Image = Image.FromFile(IO.Path.Combine(Environment.CurrentDirectory, "stopGif.gif"))
        Else
            ' DoEvents on both sides of the image swap lets pending paint messages run, so the new
            ' picture appears before the timer restarts.
            Application.DoEvents()
            PictureSincronizar.Image = Image.FromFile(IO.Path.Combine(Environment.CurrentDirectory, "sincroniza.gif"))
            Application.DoEvents()
            _conteoSincronizacion = 0
            tmrSincronizacion.Start()
            _detener = False
        End If
        If imagenAnterior IsNot Nothing Then imagenAnterior.Dispose()
    End Sub

    Private Sub PictureSincronizar_Click(sender As Object, e As EventArgs) Handles PictureSincronizar.Click

        ActivarSincronizacion()

    End Sub

    ''' <summary>
    ''' Dragging with the left button held on PanelOpciones moves the window the same way the form's
    ''' own MouseDown does.
    ''' </summary>
    Private Sub PanelOpciones_MouseMove(sender As Object, e As MouseEventArgs) Handles PanelOpciones.MouseMove
        If e.Button = MouseButtons.Left Then
            moverForm()
        End If

    End Sub

    ''' <summary>
    ''' Columns 0 and 1 are ignored. The clicked column's Name becomes the process name, so only a
    ''' column named "btnRetiro" sends a request. This grid does not pause sync before acting.
    ''' </summary>
    Private Sub dgvRetiros_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvRetiros.CellClick
        If Me.dgvRetiros Is Nothing Then Return

        If Me.dgvRetiros.RowCount <= 0 Then Return
        If e.ColumnIndex < 2 Then Return
        Dim name = Me.dgvRetiros.Columns(e.ColumnIndex).Name
        ObtenerFilaGridRetiros(name)

    End Sub


    Private Sub dgvCarril_CellClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCarril.CellClick
        If Me.dgvCarril Is Nothing Then Return
        If Me.dgvCarril.RowCount <= 0 Then Return
        If e.ColumnIndex < 2 Then Return
        ' Pausing sync makes tmrSincronizacion_Tick return early, so the panels stop reloading
        ' while the modal dialogs are open. The half-second Sleep blocks the UI thread.
        If Not _detener Then
            ActivarSincronizacion()
            System.Threading.Thread.Sleep(500)
        End If
        Dim name = Me.dgvCarril.Columns(e.ColumnIndex).Name
        ObtenerFilaGridCarril(name)
    End Sub

    ''' <summary>
    ''' Once loading ends, every _tiempoCaducados + 1 ticks this calls ProcesarCaducados and then
    ''' ProcesarCaducadosSolicitudCarril, and restarts the count.
    ''' </summary>
    Private Sub tmrVIgencia_Tick(sender As Object, e As EventArgs) Handles tmrVIgencia.Tick

        If Not _cargado Then Return
        _conteoVigencia += 1
        If _conteoVigencia > _tiempoCaducados Then
            ProcesarCaducados()
            ProcesarCaducadosSolicitudCarril()
            _conteoVigencia = 0
        End If

    End Sub

    Private Sub btnAlarmas_Click(sender As Object, e As EventArgs) Handles btnAlarmas.Click
        MostrarPanel(4)
    End Sub

    Private Sub btnCancelar_Click_1(sender As Object, e As EventArgs) Handles btnCancelar.Click

        ' Marks every solicitud row Atendido=1, including the rows AbreCierraTurno inserts with 0.
        _consulta = "update solicitud SET Atendido=1;"
        _ex = _transacciones.Actualizar(_consulta)
        If Not _ex Is Nothing Then
            lblFilasCarril.Text = _ex.Message
        Else
            lblFilasCarril.Text = "Reinicio con éxito."
        End If
    End Sub

    Private Sub btnIncidencias_Click(sender As Object, e As EventArgs) Handles btnIncidencias.Click
        MostrarPanel(5)
    End Sub

    Private Sub btnDispositivos_Click(sender As Object, e As EventArgs) Handles btnEstatusDispositivos.Click
        MostrarPanel(6)
    End Sub

    ''' <summary>
    ''' Reads the first row of Email.XML, which sits in the program folder, by column position 0 to
    ''' 7. Those columns hold the sender, the sender password, _activo, _ruta, the recipient
    ''' _emailemisor, the send flag, _enviaMsj and the mail interval in tmrSaldo ticks. Column
    ''' order, not column names, decides which field gets which value. An empty table leaves every
    ''' field unchanged, and a missing file or an unconvertible value shows the error message.
    ''' </summary>
    Private Sub CargarDatosEmail()
        Dim ds As DataSet = New DataSet
        Dim dv As DataView = New DataView
        Try
            Dim rutaLocal = My.Application.Info.DirectoryPath
            rutaLocal += "\Email.XML"
            ds.ReadXml(rutaLocal, XmlReadMode.Auto)
            dv.Table = ds.Tables(0)
            Dim total = dv.Count
            If total <= 0 Then
                Return
            End If
            _remitente = dv(0).Row.Item(0).ToString.Trim
            _pswRemitente = dv(0).Row.Item(1).ToString.Trim
            _activo = dv(0).Row.Item(2).ToString.Trim
            _ruta = dv(0).Row.Item(3).ToString.Trim
            _emailemisor = dv(0).Row.Item(4).ToString.Trim
            _enviaEmail = dv(0).Row.Item(5).ToString.Trim
            _enviaMsj = dv(0).Row.Item(6).ToString.Trim
            _tiempoEnvio = dv(0).Row.Item(7).ToString.Trim
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the tag prefixes (PreFijo, PosFijo, Activo) that frmCarril.ObtenerPosFijo reads.
    ''' </summary>
    Private Sub CargarAntena()
        _consulta = "SELECT PreFijo, PosFijo, Activo FROM Antena;"
        ' The rows are kept in _dataSetPrefijo, which ObtenerFilaGridCarril passes to each new
        ' frmCarril.
        _dataSetPrefijo = _transacciones.ObtenerFuenteDeDatosMYSQL(_consulta)
    End Sub

    ''' <summary>
    ''' Moves any text waiting in _msjudp to lblFilasCarril on the UI thread and then clears it, so
    ''' each message shows once.
    ''' </summary>
    Private Sub tmrSocket_Tick(sender As Object, e As EventArgs) Handles tmrSocket.Tick
        If _msjudp.Length > 0 Then
            lblFilasCarril.Text = _msjudp
            _msjudp = ""
        End If
    End Sub

    Private Sub dgvTurno_CellClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles dgvTurno.CellClick
        If Me.dgvTurno Is Nothing Then Return

        If Me.dgvTurno.RowCount <= 0 Then Return
        If e.ColumnIndex < 2 Then Return
        ' As with dgvCarril, sync is paused before ObtenerFilaGrid so the panels stop reloading
        ' while frmTurno is open. Columns 0 and 1 are ignored.
        If Not _detener Then
            ActivarSincronizacion()
            System.Threading.Thread.Sleep(500)
        End If
        Dim name = Me.dgvTurno.Columns(e.ColumnIndex).Name
        ObtenerFilaGrid(name)
    End Sub

    ''' <summary>
    ''' End stops the whole process at once, other threads included. Closing runs before Closed, so
    ''' the Closing handler ends the program and the Closed handler is not reached.
    ''' </summary>
    Private Sub frmRemoto_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        End
    End Sub
    Private Sub frmRemoto_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        End
    End Sub
    ''' <summary>
    ''' Accepts every column from 0 on, unlike the other grids, and does not pause sync.
    ''' </summary>
    Private Sub dgvEstatusDispositivos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEstatusDispositivos.CellClick
        If (Me.dgvEstatusDispositivos Is Nothing) Then Return
        If Me.dgvEstatusDispositivos.RowCount <= 0 Then Return
        If e.ColumnIndex < 0 Then Return
        Dim name = Me.dgvEstatusDispositivos.Columns(e.ColumnIndex).Name
        ObtenerFilaGridDispositivos(name)
    End Sub

    ''' <summary>
    ''' Counts ticks, and once the count passes _tiempoSincronizacion it checks estadodispositivos
    ''' row ID 15. If that row's Fecha is more than _tiempoDesconectado seconds old, the row becomes
    ''' NOTOK with AlarmaID 60, which matches tmrSaldo_Tick's NOTOK mail query. With
    ''' _tiempoDesconectado 120, Fecha 10:00:00 and now 10:03:00, the gap is 180 seconds, so the row
    ''' is marked.
    ''' </summary>
    Private Sub tmrServidor_Tick(sender As Object, e As EventArgs) Handles tmrServidor.Tick
        Try
            If _conteoServidor > _tiempoSincronizacion Then
                _conteoServidor = 0
                Dim consulta As String = "Select * from estadodispositivos where ID=15"
                Dim ds As DataSet = New DataSet
                ds = _transacciones.ObtenerFuenteDeDatos(consulta)
                ' A missing row returns before the increment below, so the counter stays at 0
                ' after its reset. An exception does the same.
                If Not EsFuenteDatosValido(ds) Then Return

                Dim segundos As Integer = DateDiff(DateInterval.Second, ds.Tables(0).Rows(0)("Fecha"), Now)
                If segundos > _tiempoDesconectado Then
                    Dim up As String = "Update estadodispositivos Set Estatus = 'NOTOK', AlarmaID=60 where ID=15;"
                    _transacciones.Actualizar(up)
                End If
            End If
            _conteoServidor += 1
        Catch ex As Exception
            lblFilasCarril.Text = "Notificacion Servidor: " & ex.Message
        Finally
        End Try
    End Sub
End Class
