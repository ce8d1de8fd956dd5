''' <summary>
''' Checks the login screen from its first load to the main screen it opens: the plazas it lists
''' from Casetas, the cause it shows when Conexion.XML is missing, the refusals of bad input, and
''' the lane menu reached through Button2. The tests read and change forms only inside Leer and
''' EnPantalla, and several first write their own rows to Casetas and Usuario, deleting any left by
''' an earlier run. Dispose closes open dialogs after every test. The missing-file case deletes
''' Conexion.XML beside the test binaries and writes the saved text back in Finally, so later logins
''' still find it even when an assertion fails.
''' </summary>
Public Class LoginTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CerrarDialogos()
    End Sub

    <Fact>
    Public Sub ElLoginListaLasPlazasActivasPorNombre()
        ' The inactive Aab Inactiva would sort between the two active names, so its absence and
        ' the order check test different things.
        Consultar("DELETE FROM Casetas WHERE CasetaID IN (902, 903, 904);
                   INSERT INTO Casetas (CasetaID, Caseta, Estatus) VALUES (902, 'Zzz Prueba', 1), (903, 'Aab Inactiva', 0), (904, 'Aaa Prueba', 1);")
        Dim plazas As List(Of String) = Leer(Function()
                                                 Dim login As New frmLogin
                                                 login.Show()
                                                 Return CType(login.cboPlaza.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Caseta"))).ToList()
                                             End Function)
        Assert.Contains("Aaa Prueba", plazas)
        Assert.DoesNotContain("Aab Inactiva", plazas)
        ' The whole list must already be in case-insensitive name order, not just the rows
        ' inserted here.
        Assert.Equal(plazas.OrderBy(Function(p) p, StringComparer.OrdinalIgnoreCase), plazas)
        ' Without Conexion.XML the login opens with the cause and no plazas, and Entrar says it again.
        Dim archivo As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Conexion.XML")
        Dim original As String = IO.File.ReadAllText(archivo)
        IO.File.Delete(archivo)
        Try
            Dim login As frmLogin = Leer(Function()
                                             Dim abierto As New frmLogin
                                             abierto.Show()
                                             abierto.txtUsr.Text = Jefe.ToString
                                             abierto.txtPws.Text = "4321"
                                             abierto.btnEntrar.PerformClick()
                                             Return abierto
                                         End Function)
            Assert.Contains("Conexion.XML", login.txtEstatus.Text)
            Assert.Equal(0, login.cboPlaza.Items.Count)
        Finally
            IO.File.WriteAllText(archivo, original)
        End Try
    End Sub

    <Fact>
    Public Sub UnJefeQueEntraAbreLaPantallaPrincipal()
        Dim remoto As frmRemoto = AbrirRemoto()
        Assert.Equal("Rosa Diaz Mora", remoto.lblNombre.Text)
        Assert.Equal("Plaza Prueba", remoto.lblPlaza.Text)
        Assert.Equal(Jefe.ToString, remoto.lblUsuario.Text)
        Assert.Contains("PLAZA:901 Plaza Prueba", remoto.Text)
        ' 2500 is the withdrawal ceiling loaded at login; PanelesTests puts the same value back
        ' after changing it.
        Assert.Equal(2500D, remoto._topeMaximoRetiro)
        Assert.Equal(1, Consultar("SELECT * FROM sc_log WHERE UserName=@p0", Jefe.ToString).Rows.Count)
    End Sub

    <Fact>
    Public Sub ElLoginRechazaCamposVaciosLetrasYUsuariosDesconocidos()
        AbrirRemoto()
        ' User 9005 has UsuarioTipoID 5 and gives its own password, yet is still not found, so a
        ' matching password alone does not admit it.
        Consultar("DELETE FROM Usuario WHERE UsuarioID=9005; INSERT INTO Usuario (UsuarioID, Password, UsuarioTipoID) VALUES (9005, '55', 5);")
        Dim login As frmLogin = Leer(Function() New frmLogin)
        Dim entrar = Function(usuario As String, clave As String) Leer(Function()
                                                                            login.txtUsr.Text = usuario
                                                                            login.txtPws.Text = clave
                                                                            login.btnEntrar.PerformClick()
                                                                            Return login.txtEstatus.Text
                                                                        End Function)
        EnPantalla(Sub() login.Show())
        Assert.Equal("campo vació.", entrar("", "4321"))
        Assert.Equal("campo vació.", entrar(Jefe.ToString, ""))
        Assert.Equal("Debe capturar sólo números.", entrar("abc", "4321"))
        ' Letters in the user box are refused and the box is emptied.
        Assert.Equal("", login.txtUsr.Text)
        Assert.Equal("Usuario no encontrado.", entrar(Jefe.ToString, "9999"))
        Assert.Equal("Usuario no encontrado.", entrar("9005", "55"))
        ' The single frmRemoto is the one AbrirRemoto opened, so no refused attempt opened
        ' another.
        Assert.Equal(1, Leer(Function() Application.OpenForms.OfType(Of frmRemoto)().Count()))
        EnPantalla(Sub() login.Button1.PerformClick())
        Assert.True(login.IsDisposed)
    End Sub

    <Fact>
    Public Sub ElMenuDeCarrilesMarcaSoloElCarrilElegido()
        Dim menu As frmMenu = Leer(Function()
                                       Dim login As New frmLogin
                                       login.Show()
                                       login.Button2.PerformClick()
                                       ' Last() takes the newest frmMenu in case an earlier one is
                                       ' still open.
                                       Return Application.OpenForms.OfType(Of frmMenu)().Last()
                                   End Function)
        EnPantalla(Sub() menu.btn1107.PerformClick())
        Assert.Equal(Color.Lime, menu.btn1107.BackColor)
        EnPantalla(Sub() menu.btn1108.PerformClick())
        Assert.Equal(Color.Lime, menu.btn1108.BackColor)
        Assert.Equal(SystemColors.Desktop, menu.btn1107.BackColor)
        Assert.Equal(SystemColors.Desktop, menu.btn1303.BackColor)
    End Sub
End Class
