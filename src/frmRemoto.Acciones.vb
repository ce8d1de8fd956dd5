Imports System.Data.SqlClient
Imports Negocio
Imports DLLMsj
Imports System.Drawing.Printing

Partial Public Class frmRemoto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Styles a grid after it is filled and picks its rules by the grid's Name. Every grid gets
    ''' white and light-blue alternating rows in 13-point type. dgvCarril and dgvTurno also get
    ''' per-cell status and mode colors. Grids with any other name, dgvRetiros included, get only
    ''' the row-wide styles. Any exception, such as a missing column name, stops the loop and puts
    ''' its message in lblFilasCarril, so the rows after the failing one keep their default colors.
    ''' </summary>
    Private Sub GenerarFormatoGrid(ByVal grid As DataGridView)
        Try
            With grid
                .RowsDefaultCellStyle.BackColor = Color.White
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightSkyBlue
                .AlternatingRowsDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 13)
                .DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 13)
            End With
            For i As Integer = 0 To grid.Rows.Count - 1
                Select Case grid.Name
                    Case "dgvCarril"
                        ' "2000-01-01" in the end-date cell marks a lane with no closing yet.
                        ' ExisteSesionAbierta and AbreCierraTurno use the same placeholder for an
                        ' unset date. Any other value, a real date included, paints the status
                        ' cell red.
                        If grid.Rows(i).Cells("dgvCarrilFechaFin").Value = "2000-01-01" Then
                            'Abierto
                            grid.Rows(i).Cells("dgvCarrilEstatus").Style.BackColor = Color.LightGreen
                        Else
                            grid.Rows(i).Cells("dgvCarrilEstatus").Style.BackColor = Color.LightCoral
                        End If
                        ' The mode text picks the cell color. A mode other than these three keeps
                        ' the default background.
                        Select Case CStr(grid.Rows(i).Cells("dgvModoCarril").Value)
                            Case "Modal"
                                grid.Rows(i).Cells("dgvModoCarril").Style.BackColor = Color.Gold
                            Case "Emergente"
                                grid.Rows(i).Cells("dgvModoCarril").Style.BackColor = Color.LightCyan
                            Case "Exclusivo"
                                grid.Rows(i).Cells("dgvModoCarril").Style.BackColor = Color.LightGreen
                        End Select
                    Case "dgvTurno"
                        ' In dgvTurno the status is compared as text, unlike dgvCarril, which
                        ' tests the end date.
                        If grid.Rows(i).Cells("Estatus").Value = "Abierto" Then
                            'Abierto
                            grid.Rows(i).Cells("Estatus").Style.BackColor = Color.LightGreen
                        Else
                            grid.Rows(i).Cells("Estatus").Style.BackColor = Color.LightCoral
                        End If
                        ' The turno grid's mode column is addressed by position 9, not by name.
                        ' Adding, removing or reordering columns before it changes which cell gets
                        ' colored.
                        Select Case CStr(grid.Rows(i).Cells(9).Value)
                            Case "Modal"
                                grid.Rows(i).Cells(9).Style.BackColor = Color.Gold
                            Case "Emergente"
                                grid.Rows(i).Cells(9).Style.BackColor = Color.LightCyan
                            Case "Exclusivo"
                                grid.Rows(i).Cells(9).Style.BackColor = Color.LightGreen
                        End Select
                    Case "dgvRetiros"

                End Select
            Next
        Catch ex As Exception
            lblFilasCarril.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Returns True after a three-second notice when the sync timer is running (_detener False), so
    ''' a caller can refuse to act until the user stops it. It returns False with no notice when
    ''' sync is already stopped. The shared _datosAviso carries the wait time, and the notice's text
    ''' box is filled directly.
    ''' </summary>
    Private Function EsSincronizacionActivo() As Boolean
        EsSincronizacionActivo = False
        If _detener = False Then
            _datosAviso.Espera = 3
            _datosAviso.Mensaje = "Debe detener la sincronización para continuar..."
            _frmAviso = New frmAviso
            _frmAviso.txtMensaje.Text = _datosAviso.Mensaje
            _frmAviso.ShowDialog()
            EsSincronizacionActivo = True
        End If
    End Function

    ''' <summary>
    ''' Handles a click on a dgvCarril column whose name arrives as proceso, and only "btnAccion"
    ''' does work. It reads the row and compares the initial fund with the withdrawals to choose
    ''' which actions frmCarril may offer. After the dialog it checks in detalleturno that the turn
    ''' is still open, then hands the request to AbreCierraTurno. Failures outside these checks go
    ''' to the message box in the Catch.
    ''' </summary>
    Private Sub ObtenerFilaGridCarril(ByVal proceso As String)
        Try
            ' The row comes from the grid's current cell. When no cell is current, CurrentCell is
            ' Nothing and this access throws into the Catch.
            Dim index As Integer = dgvCarril.CurrentCell.RowIndex
            Dim carril As Integer = 0
            Dim cuerpo As String = ""
            ' CInt throws into the Catch when lblUsuario is not numeric. The value is replaced
            ' below by the turn's own user.
            Dim usuarioID As Integer = CInt(lblUsuario.Text)

            If index >= 0 Then
                Select Case proceso
                    Case "btnImpresion"
                    Case "btnAccion"
                        ' frmCarril is built with _dataSetPrefijo, the Antena prefixes that
                        ' CargarAntena loads.
                        Dim _carril As New frmCarril(_dataSetPrefijo)
                        Dim _fechaFin As Date = Nothing
                        Dim _importeFondo As Decimal = 0
                        Dim _fechaInicio As Date
                        Dim _horaInicio As String
                        Dim _turno As Integer = 0

                        ' Each value is read by making its named cell current in turn, which moves
                        ' the grid's visible selection. Every column read this way must exist and
                        ' be visible, because DataGridView throws when asked to make a hidden cell
                        ' current.
                        dgvCarril.CurrentCell = dgvCarril.Rows(index).Cells("fechaCierre")
                        _fechaFin = dgvCarril.CurrentCell.Value

                        dgvCarril.CurrentCell = dgvCarril.Rows(index).Cells("CFechaInicio")
                        _fechaInicio = dgvCarril.CurrentCell.Value

                        dgvCarril.CurrentCell = dgvCarril.Rows(index).Cells("CHoraInicio")
                        _horaInicio = dgvCarril.CurrentCell.Value.ToString

                        dgvCarril.CurrentCell = dgvCarril.Rows(index).Cells("CTurno")
                        _turno = dgvCarril.CurrentCell.Value

                        dgvCarril.CurrentCell = dgvCarril.Rows(index).Cells("dgvCuerpo")
                        cuerpo = dgvCarril.CurrentCell.Value

                        ' Column 0 holds the turn's detalleturno Consecutivo. It travels through
                        ' frmCarril.lblID and is used below to re-read the turn.
                        dgvCarril.CurrentCell = dgvCarril.Rows(index).Cells(0)
                        _carril.lblID.Text = dgvCarril.CurrentCell.Value
                        dgvCarril.CurrentCell = dgvCarril.Rows(index).Cells("CCarril")
                        carril = dgvCarril.CurrentCell.Value
                        dgvCarril.CurrentCell = dgvCarril.Rows(index).Cells("CUsuario")
                        Dim usuarioTurno As String = dgvCarril.CurrentCell.Value
                        ' CUsuario holds "ID-Name" text, and the part before the first "-" becomes
                        ' the numeric ID: "27-Apellido Nombre" gives 27. A value without "-" makes
                        ' IndexOf return -1, so Substring throws into the Catch.
                        usuarioID = usuarioTurno.Substring(0, usuarioTurno.IndexOf("-"))

                        ' The initial fund is the FONDO operation with the same plaza, lane, body,
                        ' start date and start time. Suma leaves 0 when no such row exists and
                        ' returns an exception only when the query itself fails.
                        _consulta = "SELECT Importe from Operacion where CasetaID=" & lblPlazaID.Text & " And carrilId = " & CStr(carril) & " And cuerpo ='" & cuerpo & "' And FechaOperacion='" & _fechaInicio.ToString("yyyy-MM-dd") & "' And HoraInicio='" & _horaInicio & "' And TipoOperacion ='FONDO';"
                        _ex = _transacciones.Suma(_consulta, _importeFondo)
                        If Not _ex Is Nothing Then
                            _datosAviso.Espera = 2
                            _datosAviso.Mensaje = "Proceso cancelado. Falla al consultar importe de Fondo Inicial."
                            _frmAviso = New frmAviso
                            _frmAviso.txtMensaje.Text = "Proceso cancelado. Falla al consultar importe de Fondo Inicial"
                            _frmAviso.ShowDialog()
                            ' ActivarSincronizacion flips the sync state. Called here, it restarts
                            ' the sync that the cell click paused. Every later exit does the same.
                            ActivarSincronizacion()
                            Exit Sub
                        End If
                        Dim RetiroFondo As Integer = 0
                        ' Counts the turn's RETIRO operations. The count comes back through Suma's
                        ' ByRef Decimal parameter and is narrowed into the Integer RetiroFondo.
                        _consulta = "SELECT count(*) as Fila from Operacion where CasetaID=" & lblPlazaID.Text & " And carrilId = " & CStr(carril) & " And cuerpo ='" & cuerpo & "' And FechaOperacion='" & _fechaInicio.ToString("yyyy-MM-dd") & "' And HoraInicio='" & _horaInicio & "' And TipoOperacion ='RETIRO';"
                        _ex = _transacciones.Suma(_consulta, RetiroFondo)
                        If Not _ex Is Nothing Then
                            _datosAviso.Espera = 2
                            _datosAviso.Mensaje = "Proceso cancelado Falta Retirar Fondo Inicial."
                            _frmAviso = New frmAviso
                            _frmAviso.txtMensaje.Text = "Proceso cancelado Falta Retirar Fondo Inicial."
                            _frmAviso.ShowDialog()
                            ActivarSincronizacion()
                            Exit Sub
                        End If
                        ' By default the action list leaves out TipoAccionID 1, 2 and 3. When the
                        ' turn has at least one withdrawal and no initial fund, only 1 and 2 are
                        ' left out, so 3 is offered. For example, RetiroFondo 1 with _importeFondo
                        ' 0 takes the second query, while RetiroFondo 0 keeps the first whatever
                        ' the fund.
                        Dim Consulta As String = "select AC.TipoAccionID,TA.Descripcion from accionRemoto AC INNER JOIN tipoaccion TA ON AC.TipoAccionID=TA.TipoAccionID where Ac.Activo=1 And TA.TipoAccionID Not In (1,2,3) order by TA.Descripcion;"
                        If RetiroFondo > 0 And _importeFondo = 0 Then
                            Consulta = "select AC.TipoAccionID,TA.Descripcion from accionRemoto AC INNER JOIN tipoaccion TA ON AC.TipoAccionID=TA.TipoAccionID where Ac.Activo=1 And TA.TipoAccionID Not In (1,2) order by TA.Descripcion;"
                        End If
                        _dataSet = New DataSet
                        _dataSet = _transacciones.ObtenerFuenteDeDatos(Consulta)

                        If EsFuenteDatosValido(_dataSet) = False Then
                            lblFilasCarril.Text = "Fila no encontradas en AccionRemoto."
                            ActivarSincronizacion()
                            Exit Sub
                        End If

                        _carril.cboOperacion.DataSource = _dataSet.Tables(0)
                        _carril.cboOperacion.ValueMember = "TipoAccionID"
                        _carril.cboOperacion.DisplayMember = "Descripcion"

                        _carril.txtFondoInicial.Text = 0
                        _carril.ShowDialog()

                        ' Only the dialog's _cancelar flag decides whether to go on. The results
                        ' are then read from _iD, _cr, _importe and _msj.
                        If _carril._cancelar = True Then
                            ActivarSincronizacion()
                            Exit Sub
                        End If
                        'Obtener el TipoOperacionID
                        _consulta = "SELECT TipoAccionID FROM tipoaccion where Descripcion='" & _carril.cboOperacion.Text & "'"
                        Dim _dsTA As New DataSet
                        _dsTA = _transacciones.ObtenerFuenteDeDatosMYSQL(_consulta)
                        ' The action ID is looked up again by the description shown in the combo,
                        ' not taken from its selected value. With no matching row TipoAccionID
                        ' stays 0 and the request still goes ahead.
                        Dim TipoAccionID As Integer = 0
                        If _transacciones.EsFuenteDatosValido(_dsTA) Then
                            TipoAccionID = _dsTA.Tables(0).Rows(0).Item(0).ToString
                        End If

                        ' The turn is re-read by Consecutivo because the grid may be out of date.
                        ' A FechaFin other than the 2000-01-01 placeholder means the turn was
                        ' closed after the grid loaded, so the user is asked to refresh instead. A
                        ' missing row also ends the process, with no notice.
                        _consulta = "Select * From detalleturno where Consecutivo=" & _carril.lblID.Text
                        _dsTA = New DataSet
                        _dsTA = _transacciones.ObtenerFuenteDeDatosMYSQL(_consulta)
                        If _transacciones.EsFuenteDatosValido(_dsTA) = True Then
                            ' The trimmed text is converted to Date implicitly. Text that does not
                            ' parse as a date throws into the Catch.
                            Dim fechaFin As Date = _dsTA.Tables(0).Rows(0).Item("FechaFin").ToString.TrimEnd.TrimStart
                            If fechaFin.ToString("yyyy-MM-dd") <> "2000-01-01" Then
                                _datosAviso.Espera = 1
                                _datosAviso.Mensaje = "Proceso fallado. Favor de esperar o Hacer clic en boton Actualizar.."
                                _frmAviso = New frmAviso
                                _frmAviso.txtMensaje.Text = "Favor de actualizar datos."
                                _frmAviso.ShowDialog()
                                ActivarSincronizacion()
                                Exit Sub
                            Else
                                ' frmCarril's _msj becomes the solicitud description. usuarioID
                                ' here is the turn's user taken from CUsuario, not the logged-in
                                ' user.
                                AbreCierraTurno(_carril._iD, _carril._cr, _carril._importe, carril, cuerpo, usuarioID, TipoAccionID, _carril._msj)
                            End If
                        Else
                            ActivarSincronizacion()
                            Exit Sub
                        End If

                    Case "btnCierre"
                End Select
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Handles a click on a dgvTurno column, and only "dgvAccion" does work. For a "CERRAR" action
    ''' it refuses when the cut is too close or the initial fund has not been fully withdrawn. It
    ''' then lets the user pick the CR in frmTurno and passes the choice to AbreCierraTurno. Other
    ''' actions skip the fund and tolerance checks.
    ''' </summary>
    Private Sub ObtenerFilaGrid(ByVal proceso As String)
        Try
            Dim index As Integer = dgvTurno.CurrentCell.RowIndex
            Dim carril As Integer = 0
            Dim cuerpo As String = ""
            Dim usuarioID As Integer = CInt(lblUsuario.Text)
            Dim _tipoAccion As String = ""
            Dim _fechaReloj As Date
            Dim _horaReloj As String = ""
            ' Placeholder that is replaced below by the value of the btnCierre column.
            Dim _fechaReloj_0 As Date = CDate("2000-01-01 00:00:00")

            If index >= 0 Then
                Select Case proceso
                    Case "btnImpresion"

                    Case "dgvAccion"
                        Dim _frmTurno As New frmTurno(Me)
                        'ID Y Turno
                        dgvTurno.CurrentCell = dgvTurno.Rows(index).Cells("ID")

                        '18JUN2019
                        _frmTurno.lblID.Text = dgvTurno.CurrentCell.Value

                        'carril
                        dgvTurno.CurrentCell = dgvTurno.Rows(index).Cells("Carril")
                        carril = dgvTurno.CurrentCell.Value

                        'cuerpo
                        dgvTurno.CurrentCell = dgvTurno.Rows(index).Cells("Cuerpo")
                        cuerpo = dgvTurno.CurrentCell.Value

                        'Estatus
                        dgvTurno.CurrentCell = dgvTurno.Rows(index).Cells("dgvAccion")
                        ' The dgvAccion cell holds the action text, such as "CERRAR". It labels
                        ' the dialog and is used below to find TipoAccionID by description.
                        _frmTurno.lblTipoOperacion.Text = dgvTurno.CurrentCell.Value
                        _tipoAccion = dgvTurno.CurrentCell.Value

                        'usuarioID CR
                        dgvTurno.CurrentCell = dgvTurno.Rows(index).Cells("Usuario")
                        Dim usuarioTurnoActual As String = dgvTurno.CurrentCell.Value

                        'FechaReloj
                        dgvTurno.CurrentCell = dgvTurno.Rows(index).Cells("FechaInicio")
                        _fechaReloj = dgvTurno.CurrentCell.Value

                        'Hora Reloj
                        dgvTurno.CurrentCell = dgvTurno.Rows(index).Cells("HoraInicio")
                        _horaReloj = dgvTurno.CurrentCell.Value.ToString

                        'fecha fin
                        dgvTurno.CurrentCell = dgvTurno.Rows(index).Cells("btnCierre")
                        ' The btnCierre column's text is parsed as the turn's cut date and time.
                        ' Text that CDate cannot parse throws into the Catch.
                        _fechaReloj_0 = CDate(dgvTurno.CurrentCell.Value.ToString)

                        If _tipoAccion = "CERRAR" Then
                            'Validar el Fondo Inicial
                            Dim _importeFondo As Decimal = 0
                            Dim _toleranciaCorte As Integer = 0
                            Dim _turnoActual As New DataSet

                            _consulta = "SELECT ToleranciaCorte from Casetas where CasetaID=" & lblPlazaID.Text
                            ' ToleranciaCorte comes back through Suma into an Integer, and is 0
                            ' when the plaza row is missing.
                            _ex = _transacciones.Suma(_consulta, _toleranciaCorte)
                            If Not _ex Is Nothing Then
                                _datosAviso.Espera = 2
                                _datosAviso.Mensaje = "Proceso cancelado. Falla al consultar tolerancia corte."
                                _frmAviso = New frmAviso
                                _frmAviso.txtMensaje.Text = "Proceso cancelado. Falla al consultar tolerancia corte."
                                _frmAviso.ShowDialog()
                                ActivarSincronizacion()
                                Exit Sub
                            End If

                            'Validar tolerancia de corte
                            Dim tiempoRestante As Long = DateDiff(DateInterval.Minute, Now, _fechaReloj_0)
                            ' tiempoRestante is the number of minutes from now until the cut, and
                            ' a cut 0 to ToleranciaCorte minutes ahead blocks the close. With
                            ' tolerance 15 and a cut at 14:20, running at 14:10 gives 10 and is
                            ' refused. At 13:50 it gives 30 and at 14:25 it gives -5, and both go
                            ' on.
                            If tiempoRestante >= 0 And tiempoRestante <= _toleranciaCorte Then
                                _datosAviso.Espera = 2
                                _datosAviso.Mensaje = "Imposible realizar operación. Corte proximo en " & tiempoRestante & "minutos no es válido."
                                _frmAviso = New frmAviso
                                _frmAviso.txtMensaje.Text = _datosAviso.Mensaje
                                _frmAviso.ShowDialog()
                                ActivarSincronizacion()
                                Exit Sub
                            End If

                            _consulta = "SELECT Importe from Operacion where CasetaID=" & lblPlazaID.Text & " And carrilId = " & CStr(carril) & " And cuerpo ='" & cuerpo & "' And FechaOperacion='" & _fechaReloj.ToString("yyyy-MM-dd") & "' And HoraInicio='" & _horaReloj & "' And TipoOperacion ='FONDO';"
                            _ex = _transacciones.Suma(_consulta, _importeFondo)
                            If Not _ex Is Nothing Then
                                _datosAviso.Espera = 5
                                _datosAviso.Mensaje = "Proceso cancelado." & vbCrLf & "Falla al consultar importe de Fondo Inicial."
                                _frmAviso = New frmAviso
                                _frmAviso.txtMensaje.Text = "Proceso cancelado." & vbCrLf & "Falla al consultar importe de Fondo Inicial"
                                _frmAviso.ShowDialog()
                                ActivarSincronizacion()
                                Exit Sub
                            End If

                            'Validar que el Fondo sea retirado
                            _consulta = "SELECT * from Operacion where CasetaID=" & lblPlazaID.Text & " And carrilId = " & CStr(carril) & " And cuerpo ='" & cuerpo & "' And FechaOperacion='" & _fechaReloj.ToString("yyyy-MM-dd") & "' And HoraInicio='" & _horaReloj & "' And TipoOperacion ='RETIRO';"
                            _turnoActual = New DataSet
                            _turnoActual = _transacciones.ObtenerFuenteDeDatosMYSQL(_consulta)

                            ' With no RETIRO rows and a positive fund, the close is refused. With
                            ' a fund of 0 the withdrawal checks are skipped entirely.
                            If _transacciones.EsFuenteDatosValido(_turnoActual) = False And _importeFondo > 0 Then
                                _datosAviso.Espera = 5
                                _datosAviso.Mensaje = "Proceso cancelado." & vbCrLf & "Falta Retirar Fondo Inicial."
                                _frmAviso = New frmAviso
                                _frmAviso.txtMensaje.Text = "Proceso cancelado." & vbCrLf & "Falta Retirar Fondo Inicial."
                                _frmAviso.ShowDialog()
                                ActivarSincronizacion()
                                Exit Sub
                            Else
                                Dim RestaFondoEfectivo As Decimal = 0
                                If _importeFondo > 0 Then
                                    ' The remaining fund is the FONDO amount minus the sum of
                                    ' Importe over the RETIRO rows. A fund of 500 with withdrawals
                                    ' of 200 and 200 leaves 100, so the close is refused and shows
                                    ' that amount. Withdrawals totaling 500 or more give 0 or less
                                    ' and let it through.
                                    RestaFondoEfectivo = _importeFondo - Decimal.Parse(_turnoActual.Tables(0).Compute("Sum(Importe)", ""))
                                    If RestaFondoEfectivo > 0 Then
                                        _datosAviso.Espera = 5
                                        _datosAviso.Mensaje = "Proceso cancelado." & vbCrLf & "falta por retirar: " & RestaFondoEfectivo & "pesos del Fondo Inicial."
                                        _frmAviso = New frmAviso
                                        _frmAviso.txtMensaje.Text = _datosAviso.Mensaje
                                        _frmAviso.ShowDialog()
                                        ActivarSincronizacion()
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If

                        '7JUL2019
                        Dim usuarioTurnoActualID As Integer = CInt(usuarioTurnoActual.Substring(0, usuarioTurnoActual.IndexOf("-")))
                        ' Lists the plaza's active users with UsuarioTipoID 4 or 5, shown as
                        ' "ID-ApellidoPaterno ApellidoMaterno Nombre". That format is what the "-"
                        ' split above expects. UsuarioID as ValueMember lets the combo preselect
                        ' the turn's current user by ID.
                        Dim usuariosCR As String = "Select UsuarioID,CONCAT(UsuarioID, '-',ApellidoPaterno,' ',ApellidoMaterno, ' ',Nombre) as Usuario 
                                                 from Usuario where Activo='Activo' 
                                                 And CasetaID=" & lblPlazaID.Text & " 
                                                 And UsuarioTipoID In(4,5)  Order by ApellidoPaterno,ApellidoMaterno,Nombre ASC;"
                        _dataSet = New DataSet
                        _dataSet = _transacciones.ObtenerFuenteDeDatos(usuariosCR)

                        If EsFuenteDatosValido(_dataSet) = False Then
                            lblFilasCarril.Text = "Imposible continuar falta cargar los usuarios."
                            ActivarSincronizacion()
                            Exit Sub
                        End If

                        _frmTurno.cboCR.DataSource = _dataSet.Tables(0)
                        _frmTurno.cboCR.ValueMember = "UsuarioID" 'CR  es el indice del DTC
                        _frmTurno.cboCR.DisplayMember = "Usuario"
                        _frmTurno.cboCR.SelectedValue = usuarioTurnoActualID

                        _frmTurno.txtFondoInicial.Text = 0

                        _frmTurno.lblCRActual.Text = usuarioTurnoActualID
                        ' If the current user is not in the list, SelectedValue selects nothing,
                        ' so the first user is chosen. lblCRActual still shows the original ID.
                        If _frmTurno.cboCR.SelectedIndex < 0 And _frmTurno.cboCR.Items.Count > 0 Then
                            _frmTurno.cboCR.SelectedIndex = 0
                        End If

                        _frmTurno.ShowDialog()

                        If _frmTurno._cancelar = True Then
                            ActivarSincronizacion()
                            Exit Sub
                        End If

                        'Obtener el TipoOperacionID
                        _consulta = "SELECT TipoAccionID FROM tipoaccion where Descripcion='" & _frmTurno.lblTipoOperacion.Text & "'"
                        Dim _dsTA As New DataSet
                        _dsTA = _transacciones.ObtenerFuenteDeDatosMYSQL(_consulta)
                        Dim TipoOperacionID As Integer = 0
                        If _transacciones.EsFuenteDatosValido(_dsTA) Then
                            TipoOperacionID = _dsTA.Tables(0).Rows(0).Item(0).ToString
                        End If
                        ' The logged-in user from lblUsuario goes in as jefeTurnoID and the CR
                        ' picked in the dialog goes in as cr. On this path the description is
                        ' always "NA".
                        AbreCierraTurno(_frmTurno._iD, _frmTurno._cr, _frmTurno._importe, carril, cuerpo, usuarioID, TipoOperacionID, "NA")
                    Case "Estatus"
                End Select
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Maps a device name to the comma-separated AlarmaID list that ObtenerFilaGridDispositivos
    ''' places inside SQL IN (...). Several devices share the same list. "Alarma 6" leaves alarmaID
    ''' as the caller set it. Any unknown name sets "-0" and shows a message box.
    ''' </summary>
    Private Sub ObtenerAlarmaID(ByVal dispositivo As String, ByRef alarmaID As String)

        Select Case dispositivo
            Case "Piso"
                alarmaID = "33,57"
            Case "Loop"
                alarmaID = "35,34"
            Case "Cortinas"
                alarmaID = "38,39,40,41"
            Case "Energia"
                alarmaID = "62,63"
            Case "Alarma 6"

            Case "Alarma 7"
                alarmaID = "44,45"
            Case "Alarma 8"
                alarmaID = "46,47"
            Case "Alarma 9"
                alarmaID = "48,49"
            Case "Tarjeta Relevadores"
                alarmaID = "50,58"
            Case "Barrera Salida"
                alarmaID = "51,52"
            Case "Alarma 1 RELE"
                alarmaID = "53,54"
            Case "Impresora"
                alarmaID = "59,60"
            Case "Camara"
                alarmaID = "59,60"
            Case "Camara placas"
                alarmaID = "59,60"
            Case "Antena"
                alarmaID = "59,60"
            Case "Loop Obstruido"
                alarmaID = "59,60"
            Case "Servidor"
                alarmaID = "59,60"
            Case "Replicador"
                alarmaID = "59,60"
            Case "TPV"
                alarmaID = "59,60"
            Case "Display"
                alarmaID = "59,60"
            Case Else
                alarmaID = "-0"
                MsgBox("!0")
        End Select


    End Sub
End Class
