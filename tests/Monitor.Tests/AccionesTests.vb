''' <summary>The actions that end in a solicitud row and a UDP message to the lane (here 127.0.0.1:20145, where the main screen itself listens).</summary>
Public Class AccionesTests
    Inherits Prueba

    ''' <summary>
    ''' Limpiar receives every lane number the tests below use (78, 79, 81 to 86 and 88), so a test
    ''' that takes a new lane needs it added here as well.
    ''' </summary>
    Public Sub New()
        Limpiar(78, 79, 81, 82, 83, 84, 85, 86, 88)
    End Sub

    ''' <summary>
    ''' The rows come back in no set order and with no date limit, so callers use Rows(0) or
    ''' Rows.Count and count on the lane having no rows before the test acts.
    ''' </summary>
    Private Function Solicitud(carril As Integer) As DataTable
        Return Consultar("SELECT * FROM solicitud WHERE CarrilID=@p0", carril)
    End Function

    ''' <summary>Turno's button on the lane's row, as the chief clicks it.</summary>
    Private Sub PulsarTurno(carril As Integer)
        AbrirRemoto()
        ' The Turno panel is shown first so that dgvTurno holds the lane's row; the click then
        ' goes through Empezar, as every click here that opens a dialog does, and the caller picks
        ' that dialog up with Dialogo.
        EnPantalla(Sub() remoto.btnAperturaCierre.PerformClick())
        Empezar(Sub() Pulsar(remoto.dgvTurno, FilaDe(remoto.dgvTurno, "Carril", carril), "dgvAccion"))
    End Sub

    ''' <summary>The text of the notice that opens, which is then closed.</summary>
    Private Function Aviso() As String
        ' The notice can close on its own, so the close is skipped once it is disposed; the text
        ' is read first, in the same Leer call, so it is taken before the form goes away.
        Dim abierto As frmAviso = Dialogo(Of frmAviso)()
        Return Leer(Function()
                        Dim texto As String = abierto.txtMensaje.Text
                        If Not abierto.IsDisposed Then abierto.Close()
                        Return texto
                    End Function)
    End Function

    <Fact>
    Public Sub CerrarUnTurnoGuardaLaSolicitudYAvisaAlCarril()
        ' The 500 of FONDO is withdrawn in full by the RETIRO of 500, which is what lets the close
        ' go ahead; the next test shows the refusals when it is not.
        Cajero(9102)
        Dim id As Long = Turno(79, 9102)
        Operacion(79, "FONDO", 500)
        Operacion(79, "RETIRO", 500)
        PulsarTurno(79)
        Dim turnoCR As frmTurno = Dialogo(Of frmTurno)()
        Assert.Equal("CERRAR", turnoCR.lblTipoOperacion.Text)
        EnPantalla(Sub() turnoCR.cboCR.SelectedValue = 9102)
        Empezar(Sub() turnoCR.btnAceptar.PerformClick())
        Dim confirmacion As frmConfirmacion = Dialogo(Of frmConfirmacion)()
        EnPantalla(Sub() confirmacion.btnAceptar.PerformClick())
        Assert.Equal("02-9001-4321-9102-77-0", Mensaje("02-9001-4321-9102-77-0"))
        Dim fila As DataRow = Solicitud(79).Rows(0)
        Assert.Equal(2, CInt(fila("TipoAccionID")))
        Assert.Equal(Jefe, CInt(fila("JefeTurnoID")))
        Assert.Equal(9102, CInt(fila("UsuarioID")))
        Assert.Equal(id, CLng(fila("Consecutivo")))
    End Sub

    <Fact>
    Public Sub UnTurnoNoSeCierraCercaDelCorteNiSinRetirarElFondoNiConUnCajeroEnOtraSesion()
        Cajero(9104)
        Cajero(9105)
        ' Each lane is set up to fail one check: lane 81 closes ten minutes from now, 82 never
        ' withdrew its fund, 83 withdrew only part of it, 84 holds a closed turno, and 9105
        ' already has an open turno on lane 85.
        Turno(81, 9104, cierre:=Now.AddMinutes(10))
        Turno(82, 9104)
        Turno(83, 9104)
        Turno(84, 9104, abierto:=False)
        Turno(85, 9105)
        Operacion(82, "FONDO", 500)
        Operacion(83, "FONDO", 500)
        Operacion(83, "RETIRO", 200)
        PulsarTurno(81)
        Assert.StartsWith("Imposible realizar operación. Corte proximo en ", Aviso())
        PulsarTurno(82)
        Assert.Equal("Proceso cancelado." & vbCrLf & "Falta Retirar Fondo Inicial.", Aviso())
        PulsarTurno(83)
        ' 500 of fund less 200 withdrawn leaves 300, the amount the message reports.
        Assert.StartsWith("Proceso cancelado." & vbCrLf & "falta por retirar: 300", Aviso())
        Operacion(83, "RETIRO", 300)
        PulsarTurno(83)
        ' After the further 300 the withdrawals equal the fund, so lane 83 now reaches the CERRAR
        ' dialog, which Button1 dismisses without saving.
        Dim completo As frmTurno = Dialogo(Of frmTurno)()
        Assert.Equal("CERRAR", completo.lblTipoOperacion.Text)
        EnPantalla(Sub() completo.Button1.PerformClick())
        PulsarTurno(84)
        Dim turnoCR As frmTurno = Dialogo(Of frmTurno)()
        Assert.Equal("ABRIR", turnoCR.lblTipoOperacion.Text)
        ' Lane 84 has a closed turno, so the dialog opens; letters in the fund are refused with a
        ' notice and the dialog stays open for correction.
        EnPantalla(Sub() turnoCR.txtFondoInicial.Text = "abc")
        Empezar(Sub() turnoCR.btnAceptar.PerformClick())
        Assert.Equal("Debe capturar sólo números.", Aviso())
        Assert.True(Leer(Function() turnoCR.Visible))
        EnPantalla(Sub()
                       ' With the fund box empty and cashier 9105 chosen, the refusal that comes
                       ' is the open session of 9105 on lane 85.
                       turnoCR.txtFondoInicial.Text = ""
                       turnoCR.cboCR.SelectedValue = 9105
                   End Sub)
        Empezar(Sub() turnoCR.btnAceptar.PerformClick())
        Assert.StartsWith("Ya existe una sesión abierta con el ID de CR: 9105", Aviso())
        Assert.True(Leer(Function() turnoCR.Visible))
        EnPantalla(Sub() turnoCR.Button1.PerformClick())
        Assert.Equal(0, Consultar("SELECT * FROM solicitud WHERE CarrilID IN (81, 82, 83, 84)").Rows.Count)
    End Sub

    <Fact>
    Public Sub UnCarrilSinIPNoRecibeLaSolicitud()
        Cajero(9104)
        ' The lane's turno is given no IP, so after confirmation the main screen shows a box
        ' titled Aviso and saves no row.
        Turno(86, 9104, ip:=Nothing)
        PulsarTurno(86)
        Dim turnoCR As frmTurno = Dialogo(Of frmTurno)()
        EnPantalla(Sub() turnoCR.cboCR.SelectedValue = 9104)
        Empezar(Sub() turnoCR.btnAceptar.PerformClick())
        Dim confirmacion As frmConfirmacion = Dialogo(Of frmConfirmacion)()
        Empezar(Sub() confirmacion.btnAceptar.PerformClick())
        Dim mensaje As Form = Nothing
        Esperar(Function()
                    mensaje = Leer(Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.Text = "Aviso"))
                    Return mensaje IsNot Nothing
                End Function, True)
        Assert.Equal("IP no valida", Campo(mensaje, "msgbox_text"))
        Assert.Equal(0, Solicitud(86).Rows.Count)
    End Sub

    ''' <summary>
    ''' COBRO TAG chosen after another operation (the tag panel shows only on a change of choice),
    ''' then the tag typed and looked up; returns what the dialog says.
    ''' </summary>
    Private Shared Function BuscarTag(carril As frmCarril, tag As String) As String
        ' Setting 10 before 16 makes sure the value changes even when 16 was already chosen, since
        ' the tag panel appears only on a change.
        carril.cboOperacion.SelectedValue = 10
        carril.cboOperacion.SelectedValue = 16
        carril.txtTagID.Text = tag
        carril.btnBuscar.PerformClick()
        Return carril.txtMsj.Text
    End Function

    <Fact>
    Public Sub UnCobroDeTagBuscaElTagConElSufijoDeSuPrefijoYAvisaAlCarril()
        Cajero(9106)
        Dim id As Long = Turno(78, 9106)
        ' Toll gets a valid tag ZQ77X while the test types only ZQ77; the main screen's prefix
        ' table gives #ZQ the suffix X, so ZQ77 plus X is what is found.
        Consultar("DELETE FROM Toll WHERE NUMTAR='ZQ77X'; INSERT INTO Toll (NUMTAR, status, Clase, SALDO) VALUES ('ZQ77X', 1, 'A', 150);")
        EnPantalla(Sub() remoto.btnOperacionCarril.PerformClick())
        Empezar(Sub() Pulsar(remoto.dgvCarril, FilaDe(remoto.dgvCarril, "DataGridViewTextBoxColumn1", id), "btnAccion"))
        Dim carril As frmCarril = Dialogo(Of frmCarril)()
        Assert.Equal({"COBRO TAG", "MENSAJE", "RETIRO"}, CType(carril.cboOperacion.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Descripcion"))))
        Assert.Equal("Debe capturar sólo números.", Leer(Function()
                                                             ' Operation 4 with letters in the fund is refused
                                                             ' inside the dialog's own txtMsj, the dialog stays
                                                             ' open, and the fund box is emptied before the tag
                                                             ' lookup.
                                                             carril.cboOperacion.SelectedValue = 4
                                                             carril.txtFondoInicial.Text = "abc"
                                                             carril.btnAceptar.PerformClick()
                                                             carril.txtFondoInicial.Text = ""
                                                             Return carril.txtMsj.Text
                                                         End Function))
        Assert.True(carril.Visible)
        Assert.StartsWith("#Tag=ZQ77X Estatus=VALIDO", Leer(Function() BuscarTag(carril, "ZQ77")))
        ' A found tag locks txtTagID, so the tag sent with Aceptar is the one looked up; the
        ' message and the row carry ZQ77 as typed, not ZQ77X.
        Assert.False(carril.txtTagID.Enabled)
        EnPantalla(Sub() carril.btnAceptar.PerformClick())
        Assert.Equal("16-ZQ77", Mensaje("16-ZQ77"))
        Dim fila As DataRow = Solicitud(78).Rows(0)
        Assert.Equal(16, CInt(fila("TipoAccionID")))
        Assert.Equal("ZQ77", fila("Descripcion"))
        Assert.Equal(id, CLng(fila("Consecutivo")))
    End Sub

    <Fact>
    Public Sub UnTagDeUnPrefijoInactivoSeBuscaSinSufijo()
        ' The Toll row is ZR5Y while ZR5 is typed, so the lookup finds it only if a suffix is
        ' added; Tag no en Lista. shows that none is for this prefix.
        Consultar("DELETE FROM Toll WHERE NUMTAR='ZR5Y'; INSERT INTO Toll (NUMTAR, status) VALUES ('ZR5Y', 1);")
        Dim operaciones As DataTable = Consultar("SELECT TipoAccionID, Descripcion FROM tipoaccion WHERE TipoAccionID IN (10, 16);")
        Dim texto As String = Leer(Function()
                                       Dim carril As New frmCarril(CType(Campo(remoto, "_dataSetPrefijo"), DataSet))
                                       carril.cboOperacion.DataSource = operaciones
                                       carril.cboOperacion.ValueMember = "TipoAccionID"
                                       carril.cboOperacion.DisplayMember = "Descripcion"
                                       carril.Show()
                                       Return BuscarTag(carril, "ZR5")
                                   End Function)
        Assert.Equal("Tag no en Lista.", texto)
    End Sub

    <Fact>
    Public Sub UnRetiroGuardaLaSolicitudConSuImporteYAvisaAlCarril()
        Cajero(9107)
        Dim id As Long = Turno(88, 9107)
        Ventas(88, 9000)
        EnPantalla(Sub()
                       remoto.btnNotificacionRetiro.PerformClick()
                       remoto.lblFilasCarril.Text = ""
                   End Sub)
        Empezar(Sub() Pulsar(remoto.dgvRetiros, FilaDe(remoto.dgvRetiros, "DataGridViewTextBoxColumn11", id), "btnRetiro"))
        Dim retiro As frmRetiro = Dialogo(Of frmRetiro)()
        Assert.Equal(9000D, CDec(retiro.txtImporte.Text))
        ' Closing the dialog other than through Aceptar does not give DialogResult.OK, so no row
        ' is saved.
        EnPantalla(Sub() retiro.Close())
        Assert.Equal(0, Leer(Function() Solicitud(88).Rows.Count))
        Empezar(Sub() Pulsar(remoto.dgvRetiros, FilaDe(remoto.dgvRetiros, "DataGridViewTextBoxColumn11", id), "btnRetiro"))
        retiro = Dialogo(Of frmRetiro)()
        ' Retirar, the word the grid shows when the balance is hidden, is not a number and is
        ' refused; 8000 is then accepted, and the row stores that typed amount rather than the
        ' 9000 of sales.
        EnPantalla(Sub() retiro.txtImporte.Text = "Retirar")
        Empezar(Sub() retiro.btnAceptar.PerformClick())
        Assert.Equal("Debe capturar sólo números.", Aviso())
        EnPantalla(Sub()
                       retiro.txtImporte.Text = "8000"
                       retiro.btnAceptar.PerformClick()
                   End Sub)
        Assert.Equal("4", Mensaje("4"))
        Dim fila As DataRow = Solicitud(88).Rows(0)
        Assert.Equal(4, CInt(fila("TipoAccionID")))
        Assert.Equal(8000D, CDec(fila("Importe")))
        Assert.Equal(9107, CInt(fila("UsuarioID")))
    End Sub
End Class
