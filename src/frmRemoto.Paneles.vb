' Fills the grids on this form's panels from SQL queries: open lane shifts, unattended requests,
' alarms, incidences, device states, and lanes whose cash balance is over a withdrawal cap. Each
' Mostrar method builds a query string and gets a DataSet from
' _transacciones.ObtenerFuenteDeDatos. If EsFuenteDatosValido accepts the DataSet, the method
' either binds the first table to a grid or copies it cell by cell into designer columns, then
' applies a formatting method. They share lblFilasCarril as a status line, so the last method that
' ran decides its text. ObtenerSaldoCarril reads the flags that CargarIniLog loads from ini.xml,
' and reads the cap that ObtenerTopeMaximoRetiro keeps in _topeMaximoRetiro.
Imports System.Xml
Imports System.Data.SqlClient

Partial Public Class frmRemoto
    Inherits Form

    ''' <summary>
    ''' Lists shifts that have an empty FolioCierre, starting five days before the newest
    ''' FechaOperacion in DetalleTurno rather than before today. If the newest operation day is D,
    ''' rows from D minus 5 days onward are shown, newest Consecutivo first.
    ''' </summary>
    Public Sub MostrarOperacionCarril()
        Dim maximaFecha As String = ""
        _consulta = "Select Max(FechaOperacion) From DetalleTurno;"
        ' The code relies on MaximoFecha to fill maximaFecha and to return Nothing on success;
        ' otherwise the error text goes to the label and the grid keeps its old rows.
        _ex = _transacciones.MaximoFecha(_consulta, maximaFecha)
        lblFilasCarril.Text = ""

        If Not _ex Is Nothing Then
            lblFilasCarril.Text = _ex.Message
            Exit Sub
        End If

        ' An empty DetalleTurno yields no maximum, so the method stops here with the label already
        ' cleared and the grid untouched.
        If String.IsNullOrEmpty(maximaFecha) = True Then
            Exit Sub
        End If

        Dim maximaFechaVerificacion As DateTime = DateTime.Parse(maximaFecha)
        maximaFechaVerificacion = DateAdd(DateInterval.Day, -5, maximaFechaVerificacion)

        Dim sqlCuerpo As String = ""
        ' The CASE columns turn codes into text: cuerpo A or B becomes a Sentido name, OperacionID
        ' 1 to 4 becomes a Modo name, and a FechaFin equal to the literal gives Abierto, anything
        ' else Cerrado. Length(FolioCierre) <= 0 keeps only empty folios, and a NULL folio fails
        ' the test, so those rows are dropped.
        sqlCuerpo = "
Select DT.Consecutivo As ID,
DT.TurnoID as Turno, 
CONCAT(DT.UsuarioID,'-',US.Nombre,US.ApellidoPaterno,Us.ApellidoMaterno) as Usuario,
DT.CarrilID as carril,
CASE WHEN DT.cuerpo='A' THEN 'Maravatio'
            WHEN DT.cuerpo='B' THEN 'Atlacomulco'
            ELSE 
           'NA'
            END AS Sentido,
DT.FechaOperacion as FechaInicio,
DT.HoraInicio,
DT.FechaFin,
DT.HoraFin, 
CASE WHEN DT.OperacionID=1 THEN 'Modal'
            WHEN DT.OperacionID=2 THEN 'Emergente'
            WHEN DT.OperacionID=3 THEN 'Anticipado'
            WHEN DT.OperacionID=4 THEN 'Exclusivo'
            ELSE 
           'NA'
            END AS Modo,
Case When DT.FechaFin='2000-01-01' 
Then 'Abierto'
Else 'Cerrado' End as Estatus,
DT.FechaCierre,DT.Cuerpo
from DetalleTurno DT INNER JOIN usuario US On US.UsuarioID=DT.UsuarioID 
 where DT.FechaOperacion >= '" & maximaFechaVerificacion.ToString("yyyy-MM-dd") & "' And Length(DT.FolioCierre) <=0 order by 1 desc;"

        _dataSet = New DataSet
        _dataSet = _transacciones.ObtenerFuenteDeDatos(sqlCuerpo)

        ' The grid is cleared only after this check, so when nothing is found the rows from the
        ' previous call stay visible under the "not found" label.
        If EsFuenteDatosValido(_dataSet) = False Then
            lblFilasCarril.Text = "Fila no encontradas."
            Exit Sub
        End If

        lblFilasCarril.Text = "Fila encontradas: " & _dataSet.Tables(0).Rows.Count()

        ' The grid uses designer columns instead of a DataSource, so old rows are removed by hand
        ' before refilling.
        If dgvCarril.Rows.Count > 0 Then
            dgvCarril.Rows.Clear()
        End If

        ' The grid starts empty and Rows.Add appends, so grid row Inx always matches table row
        ' Inx; cell positions must follow the designer column order.
        For Inx As Integer = 0 To _dataSet.Tables(0).Rows.Count - 1
            dgvCarril.Rows.Add()
            dgvCarril.Rows(Inx).Cells(0).Value = _dataSet.Tables(0).Rows(Inx).Item("ID")
            dgvCarril.Rows(Inx).Cells(1).Value = _dataSet.Tables(0).Rows(Inx).Item("Turno")
            dgvCarril.Rows(Inx).Cells(2).Value = _dataSet.Tables(0).Rows(Inx).Item("Usuario")
            dgvCarril.Rows(Inx).Cells(3).Value = _dataSet.Tables(0).Rows(Inx).Item("Carril")
            dgvCarril.Rows(Inx).Cells(4).Value = _dataSet.Tables(0).Rows(Inx).Item("Sentido")
            ' Dates are reformatted to yyyy-MM-dd text, and GenerarFormatoGridT compares FechaFin
            ' against this text form.
            dgvCarril.Rows(Inx).Cells(5).Value = DateTime.Parse(_dataSet.Tables(0).Rows(Inx).Item("FechaInicio")).ToString("yyyy-MM-dd")
            dgvCarril.Rows(Inx).Cells(6).Value = _dataSet.Tables(0).Rows(Inx).Item("HoraInicio")
            dgvCarril.Rows(Inx).Cells(7).Value = DateTime.Parse(_dataSet.Tables(0).Rows(Inx).Item("FechaFin")).ToString("yyyy-MM-dd")
            dgvCarril.Rows(Inx).Cells(8).Value = _dataSet.Tables(0).Rows(Inx).Item("HoraFin")
            dgvCarril.Rows(Inx).Cells(9).Value = _dataSet.Tables(0).Rows(Inx).Item("Modo")
            dgvCarril.Rows(Inx).Cells(10).Value = _dataSet.Tables(0).Rows(Inx).Item("Estatus")
            Dim dtmFechaFin As Date = _dataSet.Tables(0).Rows(Inx).Item("FechaFin")
            ' Cell 11 is an action label: a closed shift shows NA, an open one shows Ejecutar.
            dgvCarril.Rows(Inx).Cells(11).Value = IIf(_dataSet.Tables(0).Rows(Inx).Item("Estatus").ToString = "Cerrado", "NA", "Ejecutar")
            dgvCarril.Rows(Inx).Cells(12).Value = _dataSet.Tables(0).Rows(Inx).Item("FechaCierre").ToString
            dgvCarril.Rows(Inx).Cells(13).Value = _dataSet.Tables(0).Rows(Inx).Item("Cuerpo").ToString
        Next

        GenerarFormatoGrid(dgvCarril)
    End Sub

    ''' <summary>
    ''' Binds up to 100 unattended requests (Atendido=0), newest first. The carril column joins lane
    ''' number and body letter, so lane 5 on body A shows as 5A.
    ''' </summary>
    Public Sub MostrarNotificaciones()
        Dim sqlCuerpo As String = ""
        sqlCuerpo = "SELECT s.SolicitudID AS ID,
        CONCAT(s.carrilID,s.cuerpo) AS carril,
        s.Importe,Ta.Descripcion, 
        CONCAT(Us.nombre,ApellidoPaterno,ApellidoMaterno ) AS JefeTurno, 
        s.Atendido,s.FechaSolicitud 
        FROM solicitud s 
        INNER JOIN tipoaccion ta
        ON s.TipoAccionID=ta.TipoAccionID
        INNER JOIN usuario us
        ON s.JefeTurnoID=us.UsuarioID
        WHERE s.Atendido=0 ORDER BY s.SolicitudID DESC LIMIT 100;"

        _dataSet = New DataSet
        _dataSet = _transacciones.ObtenerFuenteDeDatos(sqlCuerpo)

        If EsFuenteDatosValido(_dataSet) = False Then
            ' With no rows the grid is unbound, so old requests disappear; MostrarAlarmas instead
            ' keeps its previous binding.
            dgvNotificaciones.DataSource = Nothing
            dgvNotificaciones.Refresh()
            Exit Sub
        End If

        ' This writes to the same label the lane panels use, overwriting their count.
        lblFilasCarril.Text = "Filas encontradas: " & _dataSet.Tables(0).Rows.Count()
        dgvNotificaciones.DataSource = _dataSet.Tables(0)
        dgvNotificaciones.Refresh()
        GenerarFormatoGridNotificaciones(dgvNotificaciones)
    End Sub

    Public Sub MostrarAlarmas()
        Dim sqlCuerpo As String = ""

        ' Keeps only alarm events flagged with solicitud=1 whose alarm has TipoID 11. The Alarma
        ' column joins the type and alarm descriptions with a space.
        sqlCuerpo = "SELECT dt.Consecutivo AS ID,dt.CarrilID,
CASE WHEN DT.cuerpo='A' THEN 'Maravatio'
            WHEN DT.cuerpo='B' THEN 'Atlacomulco'
            ELSE 
           'NA'
            END AS Sentido,
dt.TurnoID,CONCAT(CONVERT(dt.UsuarioID, CHAR),' ', us.nombre,us.ApellidoPaterno,us.ApellidoMaterno) AS usuarioID,
dt.Fecha,dt.Hora,
CONCAT( ta.Descripcion,' ',al.Descripcion) AS Alarma,DT.Cuerpo
FROM detallealarma dt
INNER JOIN usuario us
ON dt.UsuarioID=us.UsuarioID
INNER JOIN alarma al
 ON  al.alarmaID=dt.AlarmaID 
 INNER JOIN tipoalarma ta
 ON ta.TipoID=al.TipoID
 WHERE dt.solicitud=1 AND al.TipoID=11 ORDER BY dt.Consecutivo DESC;"

        _dataSet = New DataSet
        _dataSet = _transacciones.ObtenerFuenteDeDatos(sqlCuerpo)

        ' On an empty or invalid result, both the grid binding and the label keep their previous
        ' values.
        If EsFuenteDatosValido(_dataSet) = False Then
            Exit Sub
        End If

        lblFilasCarril.Text = "Filas encontradas: " & _dataSet.Tables(0).Rows.Count()
        dgvAlarmas.DataSource = _dataSet.Tables(0)
        dgvAlarmas.Refresh()

        GenerarFormatoGridNotificaciones(dgvAlarmas)
    End Sub

    ''' <summary>
    ''' Shows the 20 newest detallealarma rows with their own Descripcion. The inner join with
    ''' usuario drops events whose UsuarioID has no matching user.
    ''' </summary>
    Public Sub MostrarIncidencias()
        ' The integer 0 is converted to the text "0", which stays if the query returns nothing.
        lblFilasCarril.Text = 0
        Dim sqlCuerpo As String = ""

        sqlCuerpo = "SELECT dt.Consecutivo AS ID,dt.CarrilID,
CASE WHEN DT.cuerpo='A' THEN 'Maravatio'
            WHEN DT.cuerpo='B' THEN 'Atlacomulco'
            ELSE 
           'NA'
            END AS Sentido,
dt.TurnoID,
dt.UsuarioID,
dt.Fecha,
dt.Hora,
dt.Descripcion as Incidencia,
dt.Cuerpo
FROM detallealarma dt
INNER JOIN usuario us
ON dt.UsuarioID=us.UsuarioID
 ORDER BY dt.Consecutivo DESC LIMIT 20; "

        ' This local variable hides the shared _dataSet field, so the field keeps the previous
        ' panel's result.
        Dim _dataSet = New DataSet
        _dataSet = _transacciones.ObtenerFuenteDeDatos(sqlCuerpo)

        If EsFuenteDatosValido(_dataSet) = False Then
            Exit Sub
        End If

        lblFilasCarril.Text = "Filas encontradas: " & _dataSet.Tables(0).Rows.Count()
        Dim contador = 0
        If dgvIndidencias IsNot Nothing Then
            If dgvIndidencias.Rows.Count > 0 Then
                dgvIndidencias.Rows.Clear()
            End If
        End If
        ' contador points at the grid row just added. Because the grid was emptied first, it also
        ' indexes the matching table row.
        For Each row As DataRow In _dataSet.Tables(0).Rows
            dgvIndidencias.Rows.Add()
            dgvIndidencias.Rows(contador).Cells(0).Value = _dataSet.Tables(0).Rows(contador).Item("ID")
            dgvIndidencias.Rows(contador).Cells(1).Value = _dataSet.Tables(0).Rows(contador).Item("CarrilID")
            dgvIndidencias.Rows(contador).Cells(2).Value = _dataSet.Tables(0).Rows(contador).Item("Sentido")
            dgvIndidencias.Rows(contador).Cells(3).Value = _dataSet.Tables(0).Rows(contador).Item("TurnoID")
            dgvIndidencias.Rows(contador).Cells(4).Value = _dataSet.Tables(0).Rows(contador).Item("UsuarioID")

            ' Fecha goes through its string form into a Date, then is joined with Hora; a row with
            ' Hora 14:30:00 shows as yyyy-MM-dd 14:30:00.
            Dim dtmFecha As Date = _dataSet.Tables(0).Rows(contador).Item("Fecha").ToString
            Dim horaFecha As String = _dataSet.Tables(0).Rows(contador).Item("Hora").ToString
            Dim fecha As String = dtmFecha.ToString("yyyy-MM-dd") & " " & horaFecha
            dgvIndidencias.Rows(contador).Cells(5).Value = fecha
            dgvIndidencias.Rows(contador).Cells(6).Value = _dataSet.Tables(0).Rows(contador).Item("Incidencia")
            dgvIndidencias.Rows(contador).Cells(7).Value = _dataSet.Tables(0).Rows(contador).Item("Cuerpo")
            dgvIndidencias.Refresh()
            contador += 1
        Next
        ' Adds the Ver Detalle button column after the eight data cells are filled.
        GenerarFormatoIncidencias(dgvIndidencias)
    End Sub

    ''' <summary>
    ''' Binds the whole estadodispositivos table, ordered by ID, with a Sentido column derived from
    ''' cuerpo. Any exception inside the Try is swallowed, leaving the grid and label as they were
    ''' when it failed.
    ''' </summary>
    Public Sub MostrarEstatusDispositivos()
        lblFilasCarril.Text = 0
        Dim sqlCuerpo As String = ""

        sqlCuerpo = "SELECT ID,
			CasetaID,
			CarrilID,
			CASE WHEN cuerpo='A' THEN 'Maravatio'
            WHEN cuerpo='B' THEN 'Atlacomulco'
            ELSE 
           'NA'
            END AS Sentido,
            Dispositivo,
            AlarmaID,
            Fecha,
            Estatus,
            Cuerpo
FROM estadodispositivos ORDER BY 1;"
        Try

            Dim _dataSet = New DataSet
            _dataSet = _transacciones.ObtenerFuenteDeDatos(sqlCuerpo)

            If EsFuenteDatosValido(_dataSet) = False Then
                Exit Sub
            End If

            lblFilasCarril.Text = "Filas encontradas: " & _dataSet.Tables(0).Rows.Count()
            If dgvEstatusDispositivos IsNot Nothing Then
                If dgvEstatusDispositivos.Rows.Count > 0 Then
                    ' The grid is unbound before the new table is bound.
                    dgvEstatusDispositivos.DataSource = Nothing
                End If
            End If
            dgvEstatusDispositivos.DataSource = _dataSet.Tables(0)
            dgvEstatusDispositivos.Refresh()
            GenerarFormatoEstatusDispositivos(dgvEstatusDispositivos)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows Fecha with date and time, colors each Estatus cell green when its value is "OK" and
    ''' coral otherwise, and adds a button column. The bound query has nine columns, so the check
    ''' adds the button on the first call only; once it exists the count is ten and later refreshes
    ''' skip it.
    ''' </summary>
    Private Sub GenerarFormatoEstatusDispositivos(ByVal grid As DataGridView)
        Try
            grid.Columns("Fecha").DefaultCellStyle.Format = "yyyy-MM-dd HH:mm:ss"
            With grid
                .RowsDefaultCellStyle.BackColor = Color.White
                .AlternatingRowsDefaultCellStyle.BackColor = Color.SkyBlue
                .AlternatingRowsDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
                .DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            End With
            For i As Integer = 0 To grid.Rows.Count() - 1
                ' The comparison runs on every refresh because the new binding drops the old cell
                ' styles.
                If grid.Rows(i).Cells("Estatus").Value = "OK" Then
                    grid.Rows(i).Cells("Estatus").Style.BackColor = Color.LightGreen
                Else
                    grid.Rows(i).Cells("Estatus").Style.BackColor = Color.LightCoral
                End If
            Next
            Dim Columnas = grid.ColumnCount
            If Columnas <= 9 Then

                Dim CeldaBotonGrid As New DataGridViewButtonColumn()
                grid.Columns.Add(CeldaBotonGrid)
                CeldaBotonGrid.HeaderText = "Accion"
                CeldaBotonGrid.Text = "Ver Detalle"
                CeldaBotonGrid.Name = "btnDetalleDispositivo"
                CeldaBotonGrid.FlatStyle = FlatStyle.Popup
                CeldaBotonGrid.ToolTipText = "Haz click"
                CeldaBotonGrid.UseColumnTextForButtonValue = True
            End If
        Catch ex As Exception
            ' Unlike the other formatters, a failure here is shown in a message box.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the incidence styling and adds a button column named btn. With the eight columns
    ''' MostrarIncidencias fills, the count test passes only until the button exists, which prevents
    ''' duplicates.
    ''' </summary>
    Private Sub GenerarFormatoIncidencias(ByVal grid As DataGridView)
        Try
            With grid
                .RowsDefaultCellStyle.BackColor = Color.White
                .AlternatingRowsDefaultCellStyle.BackColor = Color.SkyBlue
                .AlternatingRowsDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
                .DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            End With
            Dim Columnas = grid.ColumnCount
            If Columnas <= 8 Then
                Dim CeldaBotonGrid As New DataGridViewButtonColumn()
                grid.Columns.Add(CeldaBotonGrid)
                CeldaBotonGrid.HeaderText = "Accion"
                CeldaBotonGrid.Text = "Ver Detalle"
                CeldaBotonGrid.Name = "btn"
                CeldaBotonGrid.FlatStyle = FlatStyle.Popup
                CeldaBotonGrid.ToolTipText = "Haz click"
                CeldaBotonGrid.UseColumnTextForButtonValue = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Lists open shifts holding more cash than the withdrawal cap. The start day is the newest
    ''' FechaOperacion among shifts with the open FechaFin literal and an empty FolioCierre, and
    ''' there is no five-day window. For each shift it sums cash sales from Aforo and the FONDO and
    ''' RETIRO operations, limited to that day, shift, lane and body and to events at or after the
    ''' shift's start time.
    ''' </summary>
    Public Sub ObtenerSaldoCarril()
        Dim maximaFecha As String = ""
        _consulta = "Select Max(FechaOperacion) From DetalleTurno where FechaFin='2000-01-01' And length(FolioCierre)=0;"
        _ex = _transacciones.MaximoFecha(_consulta, maximaFecha)

        ' On a query error this exits without touching the label or the grid.
        If Not _ex Is Nothing Then
            Exit Sub
        End If

        lblFilasCarril.Text = ""

        If String.IsNullOrEmpty(maximaFecha) = True Then
            Exit Sub
        End If

        Dim maximaFechaVerificacion As DateTime = DateTime.Parse(maximaFecha)
        Dim sqlCuerpo As String = ""
        sqlCuerpo = "Select DT.Consecutivo As ID, 
DT.TurnoID as Turno,  
CONCAT(DT.UsuarioID,'-',US.Nombre,US.ApellidoPaterno,Us.ApellidoMaterno) as Usuario, 
DT.CarrilID as Carril,
CASE WHEN DT.cuerpo='A' THEN 'Maravatio'
            WHEN DT.cuerpo='B' THEN 'Atlacomulco'
            ELSE 
           'NA'
            END AS Sentido,
DT.FechaOperacion as FechaInicio,
DT.HoraInicio, 
DT.FechaFin,
DT.HoraFin, 
DT.OperacionID as Modo, 
Case When DT.FechaFin='2000-01-01' Then 'Abierto'Else 'Cerrado' End as Estatus,
DT.Cuerpo
from DetalleTurno DT 
INNER JOIN usuario US On US.UsuarioID=DT.UsuarioID 
where DT.FechaOperacion >='" & maximaFechaVerificacion.ToString("yyyy-MM-dd") & "' And Length(DT.FolioCierre) <=0 order by DT.CarrilID ASC"

        Dim _dataSet = New DataSet
        _dataSet = _transacciones.ObtenerFuenteDeDatos(sqlCuerpo)

        If EsFuenteDatosValido(_dataSet) = False Then
            Exit Sub
        End If
        ' These hold the current shift's keys and totals; each total is reset to 0 before its
        ' query.
        Dim carril = 0
        Dim cuerpo = ""
        Dim fechaInicio As Date = Now.Date
        Dim horaInicio = ""
        Dim turnoID = 0
        Dim fechaConsulta = ""
        Dim dataSaldo As New DataSet
        Dim ventas As Decimal = 0
        Dim fondos As Decimal = 0
        Dim retiros As Decimal = 0
        Dim saldos As Decimal = 0
        Dim contador = 0
        If dgvRetiros.Rows.Count > 0 Then
            dgvRetiros.Rows.Clear()
        End If
        For Each row As DataRow In _dataSet.Tables(0).Rows
            ' carril and turnoID are inferred as Integer, so the text values are converted;
            ' fechaInicio becomes a Date and is reformatted for the queries.
            carril = row.Item("Carril").ToString
            cuerpo = row.Item("Cuerpo").ToString
            turnoID = row.Item("Turno").ToString
            fechaInicio = row.Item("FechaInicio").ToString
            fechaConsulta = fechaInicio.ToString("yyyy-MM-dd")
            horaInicio = row.Item("horaInicio").ToString

            'OBTENEMOS VENTAS DE EFECTIVO
            ventas = 0
            ' IFNULL turns a sum over no rows into 0, so a shift with no cash sales gets ventas =
            ' 0 instead of NULL.
            _consulta = "Select IFNULL(Sum(Importe_CR + TarifaEE_CR),0) as Total  
                         From Aforo where FechaOperacion='" & fechaConsulta & "' 
                         and HoraEvento >='" & horaInicio & "' 
                         and TurnoID=" & turnoID & " 
                         And CarrilID=" & carril & "  
                         And Cuerpo='" & cuerpo & "' 
                         And PagoID='NOR';"
            ' A failed sales, float or withdrawal query stops the whole scan. Lanes already added
            ' stay in the grid, and later lanes are not checked.
            _ex = _transacciones.Suma(_consulta, ventas)
            If _ex IsNot Nothing Then
                Exit For
            End If

            fondos = 0
            ' Same filters as the sales query, but it compares against Operacion.HoraInicio and
            ' sums only FONDO rows.
            _consulta = "Select IFNULL(Sum(Importe),0) as Total 
                        From Operacion where FechaOperacion='" & fechaConsulta & "' 
                        and HoraInicio >='" & horaInicio & "' 
                        and TurnoID=" & turnoID & " 
                        And CarrilID=" & carril & "  
                        And Cuerpo='" & cuerpo & "' 
                        And TipoOperacion='FONDO';"
            _ex = _transacciones.Suma(_consulta, fondos)
            If _ex IsNot Nothing Then
                Exit For
            End If

            retiros = 0
            _consulta = "Select IFNULL(Sum(Importe),0) as Total 
                        From Operacion where FechaOperacion='" & fechaConsulta & "' 
                        and HoraInicio >='" & horaInicio & "' 
                        and TurnoID=" & turnoID & " 
                        And CarrilID=" & carril & "  
                        And Cuerpo='" & cuerpo & "' 
                        And TipoOperacion='RETIRO';"
            _ex = _transacciones.Suma(_consulta, retiros)
            If _ex IsNot Nothing Then
                Exit For
            End If

            ' Float is used only as a gate and is not subtracted. With ventas 5000, fondos 1000
            ' and retiros 2000, saldos is 3000 and the shift is listed when the cap is below 3000;
            ' with ventas 800 and fondos 1000 it is skipped whatever the withdrawals.
            If ventas > fondos Then
                saldos = ventas - retiros
                ' This updates _topeMaximoRetiro only in per-lane mode when the lane has a row.
                ' Otherwise the cap from the previous lane or from elsewhere stays in force.
                ObtenerTopeMaximoRetiro(row.Item("Carril"))
                If saldos > _topeMaximoRetiro Then
                    dgvRetiros.Rows.Add()
                    dgvRetiros.Rows(contador).Cells(0).Value = row.Item("ID")
                    dgvRetiros.Rows(contador).Cells(1).Value = row.Item("Turno")
                    dgvRetiros.Rows(contador).Cells(2).Value = row.Item("Usuario")
                    dgvRetiros.Rows(contador).Cells(3).Value = row.Item("Carril")
                    ' Cell 4 gets the raw body letter, not the Sentido name.
                    dgvRetiros.Rows(contador).Cells(4).Value = row.Item("Cuerpo")
                    dgvRetiros.Rows(contador).Cells(5).Value = DateTime.Parse(row.Item("FechaInicio")).ToString("yyyy-MM-dd")
                    dgvRetiros.Rows(contador).Cells(6).Value = row.Item("HoraInicio")
                    dgvRetiros.Rows(contador).Cells(7).Value = DateTime.Parse(row.Item("FechaFin")).ToString("yyyy-MM-dd")
                    dgvRetiros.Rows(contador).Cells(8).Value = row.Item("HoraFin")
                    ' The ini setting decides whether the cashier sees the amount or just the word
                    ' Retirar.
                    If _mostrarSaldoRetiro = 1 Then
                        dgvRetiros.Rows(contador).Cells(9).Value = saldos
                    Else
                        dgvRetiros.Rows(contador).Cells(9).Value = "Retirar"
                    End If

                    contador += 1
                    Continue For
                End If
            End If

        Next
        ' The label shows the number of listed shifts as text.
        lblFilasCarril.Text = dgvRetiros.Rows.Count
    End Sub

    ''' <summary>
    ''' When _topeMaximoPorCarril is 1, reads the lane's TopeRetiro, treating NULL as 0. Exclusive
    ''' lanes (EsExclusivo not 0) and unknown lanes return no row, so the method exits and the
    ''' existing cap is kept.
    ''' </summary>
    Private Sub ObtenerTopeMaximoRetiro(ByVal carrilID As Integer)
        If _topeMaximoPorCarril = 1 Then
            Dim sqlCuerpo = "SELECT IFNULL(TopeRetiro,0) AS TopeRetiro FROM Carril WHERE CarrilID=" & carrilID & " AND EsExclusivo=0;"
            Dim _dataSetDatosCarril = New DataSet
            _dataSetDatosCarril = _transacciones.ObtenerFuenteDeDatos(sqlCuerpo)
            If EsFuenteDatosValido(_dataSetDatosCarril) = False Then
                Exit Sub
            End If
            ' The first column of the first row is converted implicitly into the cap's type.
            _topeMaximoRetiro = _dataSetDatosCarril.Tables(0).Rows(0).Item(0)

        End If

    End Sub

    ''' <summary>
    ''' Loads settings from ini.xml by position: the nth /Plazas/tag element sets the nth setting,
    ''' from 0 to 7, and tags past the eighth are ignored. With tags 1, 1, 30, the withdrawal amount
    ''' is shown, caps are read per lane, and _vigenciaSolicitud is 30.
    ''' </summary>
    Private Sub CargarIniLog()
        Const rutaArchivo As String = "ini.xml"
        ' Environment.CurrentDirectory is the process working directory, so the file is looked up
        ' relative to where the program was started.
        Dim rutaCompleta = Environment.CurrentDirectory & "\" & rutaArchivo

        Try
            ' A missing file is turned into an exception so that it reaches the same label message
            ' as a parse error.
            If Not IO.File.Exists(rutaCompleta) Then
                Throw New Exception("No existe el archivo: " & rutaCompleta)
            End If

            Dim xmlDoc As New XmlDocument()
            xmlDoc.Load(rutaCompleta)
            Dim xmlNodesTag As XmlNodeList = xmlDoc.SelectNodes("/Plazas/tag")
            Dim xmlNodeTag As XmlNode
            Dim dato As String = String.Empty
            Dim contDato As Int16 = 0
            For Each xmlNodeTag In xmlNodesTag
                ' Only the first child node's text is read; for a tag that holds plain text, that
                ' child is the text node.
                dato = If(xmlNodeTag.HasChildNodes, xmlNodeTag.ChildNodes.Item(0).InnerText, "")
                ' A blank or empty tag keeps the current value, but the position counter still
                ' advances so later tags keep their meaning.
                If dato.Trim().Length > 0 Then
                    Select Case contDato
                        Case 0
                            ' These implicit conversions throw on text that isn't numeric. The
                            ' catch then ends the load, so tags after a bad one keep their old
                            ' values.
                            _mostrarSaldoRetiro = dato
                        Case 1
                            _topeMaximoPorCarril = dato
                        Case 2
                            _vigenciaSolicitud = CShort(dato)
                        Case 3
                            _vigenciaSolicitudCarril = CShort(dato)
                        Case 4
                            _tiempoCaducados = CInt(dato)
                        Case 5
                            _validarSesionCR = CInt(dato)
                        Case 6
                            _tiempoSincronizacion = CInt(dato)
                        Case 7
                            _tiempoDesconectado = CInt(dato)
                    End Select
                End If
                contDato += 1
            Next
        Catch ex As Exception
            lblFilasCarril.Text = "Falla CargaIniLog Causa:" & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Uses yellow alternating rows at 11pt and colors Estatus green when the row's FechaFin text
    ''' equals the open-shift literal, coral otherwise. The grid needs both FechaFin and Estatus
    ''' columns; any error is swallowed.
    ''' </summary>
    Private Sub GenerarFormatoGridT(ByVal grid As DataGridView)
        Try
            With grid
                .RowsDefaultCellStyle.BackColor = Color.White
                .AlternatingRowsDefaultCellStyle.BackColor = Color.Yellow
                .AlternatingRowsDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 11)
                .DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 11)
            End With
            For i As Integer = 0 To grid.Rows.Count() - 1
                If grid.Rows(i).Cells("FechaFin").Value = "2000-01-01" Then
                    grid.Rows(i).Cells("Estatus").Style.BackColor = Color.LightGreen
                Else
                    grid.Rows(i).Cells("Estatus").Style.BackColor = Color.LightCoral
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets alternating light blue rows and a 14pt font for the request and alarm grids; styling
    ''' errors are ignored so they never block the data display.
    ''' </summary>
    Private Sub GenerarFormatoGridNotificaciones(ByVal grid As DataGridView)
        Try

            With grid
                .RowsDefaultCellStyle.BackColor = Color.White
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightSkyBlue
                .AlternatingRowsDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 14)
                .DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 14)
            End With
        Catch ex As Exception

        End Try
    End Sub

End Class
