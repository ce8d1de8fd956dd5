' Runs the remote monitoring form. The constructor stores the user DataSet, branch rows and
' connection string. Load then builds a Negocio.Transacciones from those rows and that string,
' prepares the in-memory DT table, starts the timers and opens a UDP listener. Incoming UDP text
' passes from EscucharUDP to its reader through the single-slot _msjudp field, which Msjudp reads
' and clears. MostrarTurno fills dgvTurno with the latest shift of each lane of the plaza shown in
' lblPlazaID. ProcesarCaducados and ProcesarCaducadosSolicitudCarril close pending requests once
' they are older than a validity limit, and most data-layer errors end up as text in
' lblFilasCarril.
#Region "Imports"
Imports Negocio
Imports System.IO.File
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Threading
#End Region

Partial Public Class frmRemoto
#Region "Propiedades"
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set by the constructor; MostrarPermisos reads UsuarioTipoID from its first row.
    ''' </summary>
    Private _dataSetUsuario As DataSet = New DataSet
    Private _dataSetPrefijo As DataSet = New DataSet
    Private _dataSet As DataSet = New DataSet
    ''' <summary>
    ''' Shared query buffer: MostrarTurno and both Procesar methods overwrite it before each data
    ''' call, so its value only means something right after it is assigned.
    ''' </summary>
    Private _consulta As String = ""
    Private _cadenaConexion As String = ""
    ''' <summary>
    ''' Load sets this True around CargarIniLog and the image load, False while the first timers
    ''' start and the email and antenna data load, and True again only after the UDP handler is
    ''' attached.
    ''' </summary>
    Private _cargado As Boolean = False
    Private _detener As Boolean = False
#End Region

#Region "Constructor"
    'Inicializa los componentes del formulario y obtiene 3 parámetros: el DataSet Usuario, las filas que contienen a la sucursal
    'y la cadena de conexión.
    Public Sub New(ByVal dataSet As DataSet, ByVal fila() As DataRow, ByVal cadena As String)
        InitializeComponent()
        _dataSetUsuario = dataSet
        _fila = fila
        _cadena = cadena
        ' Runs last because it reads _dataSetUsuario, assigned two lines above; called earlier, it
        ' would see the empty DataSet the field starts with and return at once.
        MostrarPermisos()
    End Sub
#End Region

    'Función que sirve como validador, si el DataSet contiene información, devuelve un resultado positivo y se puede trabajar con el.
    Private Function EsFuenteDatosValido(ByVal datSet As DataSet) As Boolean
        ' Only the first table is checked: a DataSet whose first table is empty gives False even
        ' if a later table has rows.
        Try
            If datSet Is Nothing Then
                Return False
            End If
            If datSet.Tables.Count = 0 Then
                Return False
            End If
            If datSet.Tables(0).Rows.Count = 0 Then
                Return False
            End If
            Return True
        Catch ex As Exception
            ' Any exception while inspecting the DataSet counts as invalid instead of propagating.
            Return False
        End Try
    End Function

    'Método que ayuda a mostar los permisos para monitor
    Private Sub MostrarPermisos()
        If Not EsFuenteDatosValido(_dataSetUsuario) Then
            Exit Sub
        End If
        ' Only the first user row is read; a DataSet that passes the check but lacks this column
        ' throws ArgumentException here, outside any Try.
        Dim tipoUsuario As Object = _dataSetUsuario.Tables(0).Rows(0).Item("UsuarioTipoID")
        Select Case tipoUsuario
            Case 1

            Case 2

            Case 3

            Case 4

            Case 5

        End Select
    End Sub

    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Dim _frmAviso As frmAviso = New frmAviso
    ''' <summary>
    ''' Holds the object returned by Negocio.Excepciones.Instance(); Load sets its Espera to 1
    ''' before the timers start.
    ''' </summary>
    Dim _datosAviso As Negocio.Excepciones = Negocio.Excepciones.Instance()
    Dim _conteoSaldo As Integer = 0
    Dim _conteoSincronizacion As Integer = 0
    Dim _conteoEnviaEmail As Integer = 0
    Dim _conteoVigencia As Integer = 0
    Dim _emailemisor As String = ""
    Dim _remitente As String = ""
    Dim _pswRemitente As String = ""
    Dim _msj As String = ""
    Dim _asunto As String = ""
    Dim _ruta As String = ""
    Dim _activo As String = ""
    Dim _tiempoEnvio As Integer = 0


    Private Sub frmRemoto_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' If more than one process named Monitor is running, End terminates this instance at once,
        ' before any timer or listener starts.
        Dim pname As Process() = Process.GetProcessesByName("Monitor")
        If pname.Length > 1 Then
            End
        End If
        ' Created before the other Load steps because MostrarTurno and both Procesar methods query
        ' through _transacciones.
        _transacciones = New Negocio.Transacciones(_fila, _cadena, True)
        _tablaDT = New DataTable()
        lblFilasCarril.Text = String.Empty
        _mostrarSaldoRetiro = 0
        _topeMaximoPorCarril = 0
        _datosAviso.Espera = 1
        ' Adds named columns to the fresh table created above; calling it again on the same table
        ' would throw DuplicateNameException.
        CrearTablaDetalleTurno()
        _cargado = True
        CargarIniLog()
        ' The file is resolved against the current working directory, not the executable's folder;
        ' a missing file throws out of Load and stops the remaining steps.
        PictureSincronizar.Image = Image.FromFile(IO.Path.Combine(System.Environment.CurrentDirectory, "sincroniza.gif"))
        _cargado = False
        tmrSaldo.Start()
        tmrSincronizacion.Start()
        tmrVIgencia.Start()
        CargarDatosEmail()
        CargarAntena()
        ' Listens on UDP port 20145; messages reach EscucharUDP through the DataArrival handler
        ' added on the next line.
        _udp.UDP_Listen(20145)
        AddHandler _udp.DataArrival, AddressOf EscucharUDP
        _cargado = True
        ' These two timers start only after the listener and its DataArrival handler are in place.
        tmrSocket.Start()
        tmrServidor.Start()
    End Sub
    Public WithEvents _udp As New Negocio.UDPSrvCli
    Dim _msjudp As String = ""
    ''' <summary>
    ''' Reading returns the pending message and empties the slot, so each message is delivered once;
    ''' a second read returns "" until EscucharUDP stores the next one.
    ''' </summary>
    Private ReadOnly Property Msjudp As String
        Get
            Dim valor As String = _msjudp
            _msjudp = ""
            Return valor
        End Get
    End Property
    Private Sub EscucharUDP(ByVal valor As String)
        Try
            ' Spins until the previous message has been taken through Msjudp, so a new message
            ' never overwrites an unread one; if nothing reads Msjudp, this call never returns.
            Do While _msjudp.Length > 0
                'Espera
            Loop
            _msjudp = valor
        Catch ex As Exception
            lblFilasCarril.Text = "Falla conexion socket causa: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' End stops the whole process immediately, unlike btnSalir_Click, which closes only this form.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        End
    End Sub
    Private Sub formatearColumnasGrid()

        ' The MappingName "DT" matches the TableName set in CrearTablaDetalleTurno; the style
        ' defines twelve read-only columns and none for ID.
        Dim table As New DataGridTableStyle()
        table.MappingName = "DT"
        table.GridColumnStyles.Clear()
        ' Crea columnas de texto enlazadas a los campos data coincidentes.
        Dim columnTurno As New DataGridTextBoxColumn
        columnTurno.MappingName = ("Turno")
        columnTurno.HeaderText = "Turno"
        columnTurno.Width = 80
        columnTurno.ReadOnly = True
        table.GridColumnStyles.Add(columnTurno)

        Dim columnCaseta As New DataGridTextBoxColumn
        columnCaseta.MappingName = ("Caseta")
        columnCaseta.HeaderText = "Caseta"
        columnCaseta.Width = 75
        columnCaseta.ReadOnly = True
        table.GridColumnStyles.Add(columnCaseta)

        Dim columnTramo As New DataGridTextBoxColumn
        columnTramo.MappingName = ("Tramo")
        columnTramo.HeaderText = "Tramo"
        columnTramo.Width = 75
        columnTramo.ReadOnly = True
        table.GridColumnStyles.Add(columnTramo)

        Dim columnCarril As New DataGridTextBoxColumn
        columnCarril.MappingName = ("Carril")
        columnCarril.HeaderText = "Carril"
        columnCarril.Width = 75
        columnCarril.ReadOnly = True
        table.GridColumnStyles.Add(columnCarril)

        Dim columnCuerpo As New DataGridTextBoxColumn
        columnCuerpo.MappingName = ("Cuerpo")
        columnCuerpo.HeaderText = "Cuerpo"
        columnCuerpo.Width = 75
        columnCuerpo.ReadOnly = True
        table.GridColumnStyles.Add(columnCuerpo)

        Dim columnUsuario As New DataGridTextBoxColumn
        columnUsuario.MappingName = ("Usuario")
        columnUsuario.HeaderText = "Usuario"
        columnUsuario.Width = 75
        columnUsuario.ReadOnly = True
        table.GridColumnStyles.Add(columnUsuario)

        Dim columnFechaInicio As New DataGridTextBoxColumn
        columnFechaInicio.MappingName = ("FechaInicio")
        columnFechaInicio.HeaderText = "FechaInicio"
        columnFechaInicio.Width = 75
        columnFechaInicio.ReadOnly = True
        table.GridColumnStyles.Add(columnFechaInicio)

        Dim columnHoraInicio As New DataGridTextBoxColumn
        columnHoraInicio.MappingName = ("HoraInicio")
        columnHoraInicio.HeaderText = "HoraInicio"
        columnHoraInicio.Width = 80
        columnHoraInicio.ReadOnly = True
        table.GridColumnStyles.Add(columnHoraInicio)

        Dim columnFechaFin As New DataGridTextBoxColumn
        columnFechaFin.MappingName = ("FechaFin")
        columnFechaFin.HeaderText = "FechaFin"
        columnFechaFin.Width = 80
        columnFechaFin.ReadOnly = True
        table.GridColumnStyles.Add(columnFechaFin)

        Dim columnHoraFin As New DataGridTextBoxColumn
        columnHoraFin.MappingName = ("HoraFin")
        columnHoraFin.HeaderText = "HoraFin "
        columnHoraFin.Width = 75
        columnHoraFin.ReadOnly = True
        table.GridColumnStyles.Add(columnHoraFin)


        Dim columnModo As New DataGridTextBoxColumn
        columnModo.MappingName = ("Modo")
        columnModo.HeaderText = "Modo "
        columnModo.Width = 75
        columnModo.ReadOnly = True
        table.GridColumnStyles.Add(columnModo)

        Dim columnEstatus As New DataGridTextBoxColumn
        columnEstatus.MappingName = ("Estatus")
        columnEstatus.HeaderText = "Estatus "
        columnEstatus.Width = 75
        columnEstatus.ReadOnly = True
        table.GridColumnStyles.Add(columnEstatus)

        ' Set other properties.        
        table.AlternatingBackColor = Color.OldLace
        table.BackColor = Color.Moccasin
        table.ForeColor = Color.Maroon
        table.HeaderForeColor = Color.Maroon
        table.AllowSorting = False
    End Sub
    ''' <summary>
    ''' Defines the thirteen columns of _tablaDT, ID first; the two date columns are typed DateTime
    ''' while the two hour columns hold strings.
    ''' </summary>
    Public Sub CrearTablaDetalleTurno()
        _tablaDT.TableName = "DT"

        Dim ID As New DataColumn("ID", GetType(Long))
        _tablaDT.Columns.Add(ID)

        Dim TURNO As New DataColumn("Turno", GetType(Int32))
        _tablaDT.Columns.Add(TURNO)

        Dim Caseta As New DataColumn("Caseta", GetType(Int32))
        _tablaDT.Columns.Add(Caseta)

        Dim TRAMO As New DataColumn("Tramo", GetType(Int32))
        _tablaDT.Columns.Add(TRAMO)

        Dim CUERPO As New DataColumn("Cuerpo", GetType(String))
        _tablaDT.Columns.Add(CUERPO)

        Dim USUARIO As New DataColumn("Usuario", GetType(String))
        _tablaDT.Columns.Add(USUARIO)

        Dim CARRIL As New DataColumn("Carril", GetType(String))
        _tablaDT.Columns.Add(CARRIL)

        Dim FECHAINICIO As New DataColumn("FechaInicio", GetType(DateTime))
        _tablaDT.Columns.Add(FECHAINICIO)

        Dim HORAINICIO As New DataColumn("HoraInicio", GetType(String))
        _tablaDT.Columns.Add(HORAINICIO)

        Dim FECHAFIN As New DataColumn("FechaFin", GetType(DateTime))
        _tablaDT.Columns.Add(FECHAFIN)

        Dim HORAFIN As New DataColumn("HoraFin", GetType(String))
        _tablaDT.Columns.Add(HORAFIN)

        Dim MODO As New DataColumn("Modo", GetType(Int32))
        _tablaDT.Columns.Add(MODO)

        Dim ESTATUS As New DataColumn("Estatus", GetType(String))
        _tablaDT.Columns.Add(ESTATUS)
    End Sub
    Sub MostrarTurno()
        Dim MaxFechaOperacion As String = ""
        ' The latest operation date also serves as an emptiness check on DetalleTurno.
        _consulta = "Select Max(FechaOperacion) From DetalleTurno;"
        _ex = _transacciones.MaximoFecha(_consulta, MaxFechaOperacion)
        lblFilasCarril.Text = ""
        If Not _ex Is Nothing Then
            lblFilasCarril.Text = _ex.Message
            Exit Sub
        End If
        ' An empty DetalleTurno gives no date and no lane has a shift to show.
        If String.IsNullOrEmpty(MaxFechaOperacion) Then
            Exit Sub
        End If
        Dim FomatoFechaActual As Date = DateAdd(DateInterval.Day, -5, DateTime.Parse(MaxFechaOperacion))
        ' CInt throws if lblPlazaID does not hold a number, and nothing here catches it.
        Dim NumPlaza As Integer = CInt(lblPlazaID.Text)
        Dim Carriles As New DataSet
        _consulta = "Select CarrilID,Cuerpo from Carril where CasetaID=" & NumPlaza & " ORDER BY 1 ASC;"
        Carriles = _transacciones.ObtenerFuenteDeDatosMYSQL(_consulta)
        If Not _transacciones.EsFuenteDatosValido(Carriles) Then
            Exit Sub
        End If

        ' The grid is cleared so that FilaID, starting at 0, matches the index of each row added
        ' below.
        If dgvTurno.Rows.Count > 0 Then
            dgvTurno.Rows.Clear()
        End If
        Dim FilaID As Integer = 0

        For Each Rw As DataRow In Carriles.Tables(0).Rows
            ' For each lane and body of the plaza, the subquery picks the highest Consecutivo, so
            ' only the latest shift is shown: lane 3, body A with shifts 10 and 12 yields only 12.
            ' Estatus is 'Abierto' when FechaFin equals '2000-01-01' and 'Cerrado' otherwise;
            ' Sentido and MODO are mapped from Cuerpo and OperacionID.
            Dim consultaTurno As String = "Select DT.Consecutivo As ID,DT.TurnoID as Turno,
            CONCAT(DT.UsuarioID,'-',US.Nombre,US.ApellidoPaterno,
            Us.ApellidoMaterno) as Usuario,DT.CarrilID as Carril,
            CASE WHEN DT.cuerpo='A' THEN 'Maravatio'
            WHEN DT.cuerpo='B' THEN 'Atlacomulco'
            ELSE 
           'NA'
            END AS Sentido,
DT.FechaOperacion as FechaInicio,DT.HoraInicio,
            DT.FechaFin,DT.HoraFin,
            CASE WHEN DT.OperacionID=1 THEN 'Modal'
            WHEN DT.OperacionID=2 THEN 'Emergente'
            WHEN DT.OperacionID=3 THEN 'Anticipado'
            WHEN DT.OperacionID=4 THEN 'Exclusivo'
            ELSE 
           'NA'
            END AS MODO,
            Case When DT.FechaFin='2000-01-01' Then 'Abierto'Else 'Cerrado' End as Estatus,DT.FechaCierre,DT.Cuerpo  
            from DetalleTurno DT INNER JOIN usuario US On US.UsuarioID=DT.UsuarioID 
             where DT.CarrilID=" & Rw("CarrilID") & " And DT.Cuerpo ='" & Rw("Cuerpo") & "' And DT.CasetaID=" & NumPlaza & " 
            And DT.Consecutivo = (Select Max(Consecutivo) From DetalleTurno where CarrilID=" & Rw("CarrilID") & " And Cuerpo ='" & Rw("Cuerpo") & "' And CasetaID=" & NumPlaza & ");"
            Dim DTResultadoTurno As New DataSet
            DTResultadoTurno.Clear()
            DTResultadoTurno = _transacciones.ObtenerFuenteDeDatos(consultaTurno)
            If EsFuenteDatosValido(DTResultadoTurno) Then
                ' Overwritten for each lane, so after the loop it shows the count of the last lane
                ' that returned rows.
                lblFilasCarril.Text = "Filas encontradas: " & DTResultadoTurno.Tables(0).Rows.Count
                For CuentaTurno As Integer = 0 To DTResultadoTurno.Tables(0).Rows.Count - 1
                    dgvTurno.Rows.Add()
                    ' Cell positions are fixed: 0 ID, 1 shift, 2 user, 3 lane, 4 direction, 5 to 8
                    ' start and end date and hour, 9 mode, 10 status, 11 action, 12 closing date,
                    ' 13 body.
                    dgvTurno.Rows(FilaID).Cells(0).Value = DTResultadoTurno.Tables(0).Rows(CuentaTurno).Item("ID")
                    dgvTurno.Rows(FilaID).Cells(1).Value = DTResultadoTurno.Tables(0).Rows(CuentaTurno).Item("Turno")
                    dgvTurno.Rows(FilaID).Cells(2).Value = DTResultadoTurno.Tables(0).Rows(CuentaTurno).Item("Usuario")
                    dgvTurno.Rows(FilaID).Cells(3).Value = DTResultadoTurno.Tables(0).Rows(CuentaTurno).Item("Carril")
                    dgvTurno.Rows(FilaID).Cells(4).Value = DTResultadoTurno.Tables(0).Rows(CuentaTurno).Item("Sentido")
                    ' Dates are re-parsed and written as yyyy-MM-dd, so any time part is dropped
                    ' from the cell.
                    dgvTurno.Rows(FilaID).Cells(5).Value = DateTime.Parse(DTResultadoTurno.Tables(0).Rows(CuentaTurno).Item("FechaInicio")).ToString("yyyy-MM-dd")
                    dgvTurno.Rows(FilaID).Cells(6).Value = DTResultadoTurno.Tables(0).Rows(CuentaTurno).Item("HoraInicio")
                    dgvTurno.Rows(FilaID).Cells(7).Value = Date.Parse(DTResultadoTurno.Tables(0).Rows(CuentaTurno).Item("FechaFin")).ToString("yyyy-MM-dd")
                    dgvTurno.Rows(FilaID).Cells(8).Value = DTResultadoTurno.Tables(0).Rows(CuentaTurno).Item("HoraFin")
                    dgvTurno.Rows(FilaID).Cells(9).Value = DTResultadoTurno.Tables(0).Rows(CuentaTurno).Item("Modo")
                    dgvTurno.Rows(FilaID).Cells(10).Value = DTResultadoTurno.Tables(0).Rows(CuentaTurno).Item("Estatus").ToString
                    ' The action cell offers the opposite of the status: "Cerrado" shows ABRIR,
                    ' and anything else, such as "Abierto", shows CERRAR.
                    dgvTurno.Rows(FilaID).Cells(11).Value = IIf(DTResultadoTurno.Tables(0).Rows(CuentaTurno).Item("Estatus").ToString = "Cerrado", "ABRIR", "CERRAR")
                    dgvTurno.Rows(FilaID).Cells(12).Value = DTResultadoTurno.Tables(0).Rows(CuentaTurno).Item("FechaCierre").ToString
                    dgvTurno.Rows(FilaID).Cells(13).Value = DTResultadoTurno.Tables(0).Rows(CuentaTurno).Item("Cuerpo").ToString
                    FilaID += 1
                Next
            End If
        Next
        If dgvTurno.Rows.Count > 0 Then
            ' Formatting is applied only when at least one shift row was added.
            GenerarFormatoGrid(dgvTurno)
        End If
    End Sub

    Public Sub ProcesarCaducadosSolicitudCarril()
        Try
            Dim DtResultadoCaducadosSolicitudCarril As New DataSet
            Dim Fecha As Date = Date.Now
            Dim FechaFullTmp As Date = Date.Now
            Dim Fechastr As String = ""
            Dim Horastr As String = ""
            ' Loads pending lane requests (solicitud=1) of alarm type 11, oldest first;
            ' FechaSolicitud joins the date and hour text so the age can be measured.
            _consulta = "SELECT dt.Fecha,dt.Hora,dt.Consecutivo AS ID,CONCAT(CONVERT(dt.Fecha, CHAR),' ', CONVERT(Dt.hora,CHAR)) AS FechaSolicitud
FROM detallealarma dt
INNER JOIN usuario us
ON dt.UsuarioID=us.UsuarioID
INNER JOIN alarma al
 ON  al.alarmaID=dt.AlarmaID 
 INNER JOIN tipoalarma ta
 ON ta.TipoID=al.TipoID
 WHERE dt.solicitud=1 AND al.TipoID=11 ORDER BY dt.Consecutivo asc;"
            DtResultadoCaducadosSolicitudCarril = _transacciones.ObtenerFuenteDeDatosMYSQL(_consulta)
            If Not _transacciones.EsFuenteDatosValido(DtResultadoCaducadosSolicitudCarril) Then
                Exit Sub
            End If
            For Each Fila As DataRow In DtResultadoCaducadosSolicitudCarril.Tables(0).Rows
                ' A request with no date or time can't be aged; later requests still expire.
                If IsDBNull(Fila.Item("FechaSolicitud")) Then Continue For
                ' The joined text is converted to Date implicitly; Fecha and Hora are kept
                ' separately to rebuild the UPDATE's WHERE clause.
                Fecha = Fila.Item("FechaSolicitud")
                FechaFullTmp = CDate(Fila.Item("Fecha"))
                Fechastr = FechaFullTmp.ToString("yyyy-MM-dd")
                Horastr = Fila.Item("Hora").ToString
                ' Age in minutes: a request at 10:00 checked at 10:20 with
                ' _vigenciaSolicitudCarril 15 gives 20 > 15, so solicitud is reset to 0; at
                ' exactly 15 it stays, because the comparison is strict.
                Dim DiferenciaT As Long = DateDiff(DateInterval.Minute, Fecha, Date.Now)
                If DiferenciaT > _vigenciaSolicitudCarril Then
                    ' The row is matched by Consecutivo plus its original date, re-formatted as
                    ' yyyy-MM-dd, and its hour text.
                    _consulta = " UPDATE detallealarma SET solicitud=0 WHERE Consecutivo=" & Fila.Item("ID") & " And Fecha='" & Fechastr & "' And Hora='" & Horastr & "'"
                    ' A failed update is shown, and the loop goes on to the remaining requests.
                    _ex = _transacciones.Actualizar(_consulta)
                    If _ex IsNot Nothing Then lblFilasCarril.Text = _ex.Message
                End If
            Next
        Catch ex As Exception
            lblFilasCarril.Text = ex.Message
        End Try
    End Sub
    Public Sub ProcesarCaducados()
        ' CInt throws if lblPlazaID is not numeric, and with no Try here the exception reaches the
        ' caller.
        Dim NumPlaza As Integer = CInt(lblPlazaID.Text)
        Dim DtSolicitudCaducados As New DataSet
        Dim FechaSolicitud As Date = Date.Now
        ' Unattended requests, oldest first.
        _consulta = "SELECT * FROM solicitud WHERE Atendido=0 ORDER BY FechaSolicitud asc;"
        DtSolicitudCaducados = _transacciones.ObtenerFuenteDeDatosMYSQL(_consulta)
        If Not _transacciones.EsFuenteDatosValido(DtSolicitudCaducados) Then
            Exit Sub
        End If
        For Each Fila As DataRow In DtSolicitudCaducados.Tables(0).Rows
            ' A request with no date can't be aged; later requests still expire.
            If IsDBNull(Fila.Item("FechaSolicitud")) Then Continue For
            FechaSolicitud = Fila.Item("FechaSolicitud")
            ' Age is measured in seconds, unlike lane requests: FechaSolicitud 10:00:00 checked at
            ' 10:01:30 gives 90, and with _vigenciaSolicitud 60 the request is set to Atendido=1.
            Dim Diferencia As Long = DateDiff(DateInterval.Second, FechaSolicitud, Date.Now)
            If Diferencia > _vigenciaSolicitud Then
                _consulta = "UPDATE solicitud SET Atendido=1 WHERE SolicitudID=" & Fila.Item("SolicitudID")
                ' A failed update only updates the label text; later requests are still processed.
                _ex = _transacciones.Actualizar(_consulta)
                If _ex IsNot Nothing Then lblFilasCarril.Text = _ex.Message
            End If
        Next
    End Sub

End Class
