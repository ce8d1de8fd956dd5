Public Class LoginTests
    Private Const Plaza As Integer = 901
    Private Const Jefe As Integer = 9001

    Public Sub New()
        Consultar("DELETE FROM Casetas WHERE CasetaID=@p0; DELETE FROM Usuario WHERE UsuarioID=@p1; DELETE FROM sc_log WHERE UserName=@p1;
                   INSERT INTO Casetas (CasetaID, Caseta, Estatus, TopeRetiro) VALUES (@p0, 'Plaza Prueba', 1, 2500);
                   INSERT INTO Usuario (UsuarioID, Password, UsuarioTipoID, Nombre, ApellidoPaterno, ApellidoMaterno, CasetaID) VALUES (@p1, '4321', 3, 'Rosa', 'Diaz', 'Mora', @p0);",
                  Plaza, Jefe)
    End Sub

    <Fact>
    Public Sub UnJefeQueEntraAbreLaPantallaPrincipal()
        EnPantalla(Sub()
                       Dim login As New frmLogin
                       login.Show()
                       login.cboPlaza.SelectedValue = Plaza
                       login.txtUsr.Text = Jefe.ToString
                       login.txtPws.Text = "4321"
                       login.btnEntrar.PerformClick()
                   End Sub)
        Dim remoto As frmRemoto = Nothing
        EnPantalla(Sub() remoto = Abierto(Of frmRemoto)())
        Assert.NotNull(remoto)
        Assert.Equal("Rosa Diaz Mora", remoto.lblNombre.Text)
        Assert.Equal("Plaza Prueba", remoto.lblPlaza.Text)
        Assert.Equal(2500D, remoto._topeMaximoRetiro)
        Assert.Equal(1, Consultar("SELECT * FROM sc_log WHERE UserName=@p0", Jefe.ToString).Rows.Count)
    End Sub
End Class
