''' <summary>The main screen's start and its panels, each filled by its button.</summary>
Public Class PanelesTests
    Inherits Prueba

    Public Sub New()
        ' Alarm types 11 and 12 and alarms 911 and 912 are rebuilt for every test, with the
        ' plaza's detallealarma rows and devices 901 to 903 removed first; cashier 9110 is the one
        ' every Turno here uses.
        Limpiar(61, 62, 63, 64, 71, 72, 73, 74, 77, 87)
        Consultar("DELETE FROM detallealarma WHERE CasetaID=@p0; DELETE FROM estadodispositivos WHERE ID IN (901, 902, 903);
                   DELETE FROM alarma WHERE AlarmaID IN (911, 912); DELETE FROM tipoalarma WHERE TipoID IN (11, 12);
                   INSERT INTO tipoalarma (TipoID, Descripcion) VALUES (11, 'Solicitud'), (12, 'Falla');
                   INSERT INTO alarma (AlarmaID, TipoID, Descripcion) VALUES (911, 11, 'de CR'), (912, 12, 'de carril');", Plaza)
        Cajero(9110)
    End Sub

    Private Function Ids(grid As DataGridView, columna As String) As List(Of Long)
        ' Every row must hold a value in the column that CLng can convert.
        Return Leer(Function() grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CLng(r.Cells(columna).Value)).ToList())
    End Function

    Private Function Alarma(alarmaID As Integer, solicitud As Integer, Optional descripcion As String = "") As Long
        ' Each row goes to lane 87 under the chief, and LAST_INSERT_ID in the same command returns
        ' its id; solicitud is the flag the alarm-request test filters on.
        Return CLng(Consultar("INSERT INTO detallealarma (CasetaID, CarrilID, Cuerpo, TurnoID, UsuarioID, AlarmaID, Fecha, Hora, Descripcion, solicitud)
                               VALUES (@p0, 87, 'A', 1, @p1, @p2, CURDATE(), CURTIME(), @p3, @p4); SELECT LAST_INSERT_ID();",
                              Plaza, Jefe, alarmaID, descripcion, solicitud).Rows(0)(0))
    End Function

    <Fact>
    Public Sub LaPantallaPrincipalCargaSusAjustesYArrancaSusRelojes()
        Assert.Equal(CByte(1), Campo(remoto, "_mostrarSaldoRetiro"))
        Assert.Equal(300, Campo(remoto, "_tiempoDesconectado"))
        Assert.Equal("jefe@localhost", Campo(remoto, "_emailemisor"))
        Assert.Equal(60, Campo(remoto, "_tiempoEnvio"))
        ' The suffix X of prefix #ZQ is the one AccionesTests relies on when ZQ77 is looked up as
        ' ZQ77X.
        Assert.Equal("X", CType(Campo(remoto, "_dataSetPrefijo"), DataSet).Tables(0).Select("PreFijo='#ZQ'")(0)("PosFijo"))
        Assert.NotNull(remoto.PictureSincronizar.Image)
        ' All four timers are already running once the main screen has loaded.
        Assert.True(remoto.tmrSaldo.Enabled AndAlso remoto.tmrVIgencia.Enabled AndAlso remoto.tmrSocket.Enabled AndAlso remoto.tmrServidor.Enabled)
    End Sub

    <Fact>
    Public Sub LosRetirosListanLosTurnosAbiertosQuePasanElTope()
        ' With the 2500 ceiling, lane 71's 9000 of sales passes and lane 72's 1000 does not; the
        ' balance shows in column 9 because _mostrarSaldoRetiro is 1, and lblFilasCarril holds the
        ' row count.
        Dim alto As Long = Turno(71, 9110)
        Dim bajo As Long = Turno(72, 9110)
        Ventas(71, 9000)
        Ventas(72, 1000)
        EnPantalla(Sub() remoto.btnNotificacionRetiro.PerformClick())
        Dim listados As List(Of Long) = Ids(remoto.dgvRetiros, "DataGridViewTextBoxColumn11")
        Assert.Contains(alto, listados)
        Assert.DoesNotContain(bajo, listados)
        Assert.Equal(9000D, CDec(remoto.dgvRetiros.Rows(listados.IndexOf(alto)).Cells(9).Value))
        Assert.Equal(listados.Count.ToString, remoto.lblFilasCarril.Text)
    End Sub

    <Fact>
    Public Sub UnRetiroSePideSoloSiLasVentasPasanElFondoYElSaldoPasaElTopeDelCarril()
        ' Lane 61 sells 3000 against a fund of 3000, so sales do not pass the fund; lane 62 sells
        ' 6000 and withdrew 4000, leaving 2000 under 2500; lane 63 leaves its 9000 under its own
        ' ceiling of 10000; lane 64 is not in the UPDATE and is the one of the four listed.
        Dim igualAlFondo As Long = Turno(61, 9110)
        Dim yaRetirado As Long = Turno(62, 9110)
        Dim bajoSuTope As Long = Turno(63, 9110)
        Dim sinTope As Long = Turno(64, 9110)
        Ventas(61, 3000)
        Operacion(61, "FONDO", 3000)
        Ventas(62, 6000)
        Operacion(62, "RETIRO", 4000)
        Ventas(63, 9000)
        Ventas(64, 9000)
        Consultar("UPDATE Carril SET TopeRetiro=IF(CarrilID=63, 10000, 2500) WHERE CasetaID=@p0 AND CarrilID IN (61, 62, 63)", Plaza)
        Dim listados As List(Of Long)
        Try
            EnPantalla(Sub()
                           ' The per-lane ceiling is switched on and the balance hidden only for
                           ' this click; Finally puts both back, along with _topeMaximoRetiro at
                           ' 2500, even if the click throws, so other tests see the usual
                           ' settings.
                           Poner(remoto, "_topeMaximoPorCarril", 1)
                           Poner(remoto, "_mostrarSaldoRetiro", 0)
                           remoto.btnNotificacionRetiro.PerformClick()
                       End Sub)
            listados = Ids(remoto.dgvRetiros, "DataGridViewTextBoxColumn11")
        Finally
            EnPantalla(Sub()
                           Poner(remoto, "_topeMaximoPorCarril", 0)
                           Poner(remoto, "_mostrarSaldoRetiro", 1)
                           remoto._topeMaximoRetiro = 2500
                       End Sub)
        End Try
        Assert.DoesNotContain(igualAlFondo, listados)
        Assert.DoesNotContain(yaRetirado, listados)
        Assert.DoesNotContain(bajoSuTope, listados)
        Assert.Contains(sinTope, listados)
        ' With the balance hidden, the cell shows the word Retirar instead of an amount.
        Assert.Equal("Retirar", remoto.dgvRetiros.Rows(listados.IndexOf(sinTope)).Cells(9).Value)
    End Sub

    <Fact>
    Public Sub LosTurnosMuestranElUltimoDeCadaCarrilConSuAccion()
        Consultar("DELETE FROM DetalleTurno")
        ' The panel is opened once on an empty DetalleTurno and clicked again after the inserts so
        ' that it shows them.
        EnPantalla(Sub() remoto.btnAperturaCierre.PerformClick())
        ' Lane 73 gets a closed turno and then an open one; only the later, open one may appear,
        ' with CERRAR, while the closed turno on 74 offers ABRIR.
        Turno(73, 9110, abierto:=False)
        Dim abierto As Long = Turno(73, 9110)
        Dim cerrado As Long = Turno(74, 9110, abierto:=False)
        EnPantalla(Sub() remoto.btnAperturaCierre.PerformClick())
        Dim grid As DataGridView = remoto.dgvTurno
        Assert.Equal(1, grid.Rows.Cast(Of DataGridViewRow).Count(Function(r) CInt(r.Cells("Carril").Value) = 73))
        Dim fila As DataGridViewRow = grid.Rows(FilaDe(grid, "Carril", 73))
        Assert.Equal({abierto.ToString, "Abierto", "CERRAR"}, {CStr(fila.Cells("ID").Value), fila.Cells("Estatus").Value, fila.Cells("dgvAccion").Value})
        fila = grid.Rows(FilaDe(grid, "Carril", 74))
        Assert.Equal({cerrado.ToString, "Cerrado", "ABRIR"}, {CStr(fila.Cells("ID").Value), fila.Cells("Estatus").Value, fila.Cells("dgvAccion").Value})
    End Sub

    <Fact>
    Public Sub LosCarrilesListanLosTurnosRecientesSinFolioYSoloLosAbiertosSeEjecutan()
        ' Of four turnos on lane 77, the one with a folio and the one from seven days ago are left
        ' out; the open one can be run and the closed one shows NA.
        Dim abierto As Long = Turno(77, 9110)
        Dim cerrado As Long = Turno(77, 9110, abierto:=False)
        Dim conFolio As Long = Turno(77, 9110, folio:="F1")
        Dim antiguo As Long = Turno(77, 9110, fecha:=Today.AddDays(-7))
        EnPantalla(Sub() remoto.btnOperacionCarril.PerformClick())
        Dim grid As DataGridView = remoto.dgvCarril
        Dim listados As List(Of Long) = Ids(grid, "DataGridViewTextBoxColumn1")
        Assert.DoesNotContain(conFolio, listados)
        Assert.DoesNotContain(antiguo, listados)
        Assert.Equal("Ejecutar", grid.Rows(listados.IndexOf(abierto)).Cells("btnAccion").Value)
        Assert.Equal("NA", grid.Rows(listados.IndexOf(cerrado)).Cells("btnAccion").Value)
    End Sub

    <Fact>
    Public Sub LosPendientesListanLasSolicitudesSinAtenderDeLaMasNueva()
        Dim solicitud = Function(atendido As Integer) CLng(Consultar("INSERT INTO solicitud (FechaSolicitud, CarrilID, Cuerpo, TipoAccionID, Importe, JefeTurnoID, Atendido)
                                                                      VALUES (NOW(), 87, 'A', 10, 0, @p0, @p1); SELECT LAST_INSERT_ID();", Jefe, atendido).Rows(0)(0))
        ' The two pending requests are listed newest first, so the second precedes the first; the
        ' attended one is absent.
        Dim primera As Long = solicitud(0)
        Dim segunda As Long = solicitud(0)
        Dim atendida As Long = solicitud(1)
        EnPantalla(Sub() remoto.btnSolicitudes.PerformClick())
        Dim listados As List(Of Long) = Ids(remoto.dgvNotificaciones, "ID")
        Assert.DoesNotContain(atendida, listados)
        Assert.True(listados.IndexOf(segunda) >= 0 AndAlso listados.IndexOf(segunda) < listados.IndexOf(primera))
    End Sub

    <Fact>
    Public Sub LasSolicitudesCRListanLasAlarmasDeTipo11Pedidas()
        ' Only a detail of alarm 911, which belongs to type 11, with solicitud set to 1 is listed;
        ' the same alarm with 0 and alarm 912 of type 12 are not.
        Dim pedida As Long = Alarma(911, 1)
        Dim noPedida As Long = Alarma(911, 0)
        Dim otroTipo As Long = Alarma(912, 1)
        EnPantalla(Sub() remoto.btnAlarmas.PerformClick())
        Dim listados As List(Of Long) = Ids(remoto.dgvAlarmas, "ID")
        Assert.Contains(pedida, listados)
        Assert.DoesNotContain(noPedida, listados)
        Assert.DoesNotContain(otroTipo, listados)
    End Sub

    <Fact>
    Public Sub LasIncidenciasMuestranLasVeinteMasNuevas()
        Dim ultima As Long
        ' Twenty-one incidents are inserted but only twenty shown, the newest first, with its
        ' description in column 6 and a date-time in column 5 that starts with today's date.
        For i As Integer = 1 To 21
            ultima = Alarma(912, 0, "Incidencia " & i)
        Next
        EnPantalla(Sub() remoto.btnIncidencias.PerformClick())
        Dim grid As DataGridView = remoto.dgvIndidencias
        Assert.Equal(20, grid.Rows.Count)
        Assert.Equal(ultima, CLng(grid.Rows(0).Cells(0).Value))
        Assert.Equal("Incidencia 21", grid.Rows(0).Cells(6).Value)
        Assert.StartsWith(Today.ToString("yyyy-MM-dd") & " ", CStr(grid.Rows(0).Cells(5).Value))
    End Sub

    <Fact>
    Public Sub LosDispositivosSeColoreanYMuestranSusAlarmasRecientes()
        ' Device 901 with status OK is coloured green and 902 with NOTOK coral; the detail for 902
        ' lists today's alarm 59 inserted just below, and switching to Incidencias afterwards
        ' hides the devices grid.
        Consultar("INSERT INTO estadodispositivos (ID, CasetaID, CarrilID, Cuerpo, Dispositivo, AlarmaID, Fecha, Estatus)
                   VALUES (901, @p0, 87, 'A', 'Camara', 0, NOW(), 'OK'), (902, @p0, 87, 'A', 'Impresora', 59, NOW(), 'NOTOK');", Plaza)
        Alarma(59, 0, "Sin papel")
        EnPantalla(Sub() remoto.btnEstatusDispositivos.PerformClick())
        Dim grid As DataGridView = remoto.dgvEstatusDispositivos
        Assert.Equal(Color.LightGreen, grid.Rows(FilaDe(grid, "ID", 901)).Cells("Estatus").Style.BackColor)
        Assert.Equal(Color.LightCoral, grid.Rows(FilaDe(grid, "ID", 902)).Cells("Estatus").Style.BackColor)
        Empezar(Sub() Pulsar(grid, FilaDe(grid, "ID", 902), "btnDetalleDispositivo"))
        Dim detalle As frmDetalleDispositivos = Dialogo(Of frmDetalleDispositivos)()
        Assert.Equal("Bitacora de estatus de Impresora", detalle.lblAlarma.Text)
        Assert.Equal("Sin papel", CType(detalle.dgvDetalleDispositivo.DataSource, DataTable).Rows(0)("Descripcion"))
        EnPantalla(Sub()
                       detalle.btnCerrar.PerformClick()
                       remoto.btnIncidencias.PerformClick()
                   End Sub)
        Assert.False(remoto.dgvEstatusDispositivos.Visible)
    End Sub

    <Fact>
    Public Sub UnDispositivoSinAlarmasRecientesLoDiceEnLaPantalla()
        ' The only detail of alarm 33 is dated yesterday, so the five-minute window of the detail
        ' finds nothing and a message says so.
        Consultar("INSERT INTO estadodispositivos (ID, CasetaID, CarrilID, Cuerpo, Dispositivo, AlarmaID, Fecha, Estatus) VALUES (903, @p0, 87, 'A', 'Piso', 33, NOW(), 'NOTOK');
                   INSERT INTO detallealarma (CasetaID, CarrilID, Cuerpo, UsuarioID, AlarmaID, Fecha, Hora) VALUES (@p0, 87, 'A', @p1, 33, CURDATE() - INTERVAL 1 DAY, CURTIME());", Plaza, Jefe)
        EnPantalla(Sub() remoto.btnEstatusDispositivos.PerformClick())
        Empezar(Sub() Pulsar(remoto.dgvEstatusDispositivos, FilaDe(remoto.dgvEstatusDispositivos, "ID", 903), "btnDetalleDispositivo"))
        Assert.Equal("Alarma no encontrada en los ultimos 5 minutos.", Mensaje("Alarma no encontrada en los ultimos 5 minutos."))
    End Sub

    <Fact>
    Public Sub ReiniciarAtiendeTodasLasSolicitudes()
        Consultar("INSERT INTO solicitud (FechaSolicitud, CarrilID, Cuerpo, TipoAccionID, JefeTurnoID, Atendido) VALUES (NOW(), 87, 'A', 10, @p0, 0);", Jefe)
        EnPantalla(Sub() remoto.btnCancelar.PerformClick())
        Assert.Equal("Reinicio con éxito.", remoto.lblFilasCarril.Text)
        ' The check spans the whole solicitud table, so Reiniciar must mark every pending request,
        ' not only the one on lane 87.
        Assert.Equal(0, Consultar("SELECT * FROM solicitud WHERE Atendido=0").Rows.Count)
    End Sub

    <Fact>
    Public Sub LaSincronizacionSeDetieneYSeReanudaConSuImagen()
        ' A click on the picture, the Turno panel chosen, then ten ticks: the round shows Retiros when it runs.
        Dim alternar = Function()
                           ' Each call clicks the picture, shows the Turno panel and runs ten
                           ' timer ticks; the image object must change on every click, and the
                           ' Retiros grid is visible afterwards only while synchronisation runs.
                           Dim imagen As Image = remoto.PictureSincronizar.Image
                           EnPantalla(Sub()
                                          Llamar(remoto.PictureSincronizar, "OnClick", EventArgs.Empty)
                                          remoto.btnAperturaCierre.PerformClick()
                                          Tic(remoto.tmrSincronizacion, 10)
                                      End Sub)
                           Assert.NotSame(imagen, remoto.PictureSincronizar.Image)
                           Return remoto.dgvRetiros.Visible
                       End Function
        ' The first click resumes synchronisation, leaving _detener False and the Retiros button
        ' red; the second stops it, so the Turno panel stays in front.
        Assert.True(alternar())
        Assert.False(CBool(Campo(remoto, "_detener")))
        Assert.Equal(Color.Red, remoto.btnNotificacionRetiro.BackColor)
        Assert.False(alternar())
        Assert.True(CBool(Campo(remoto, "_detener")))
    End Sub
End Class
