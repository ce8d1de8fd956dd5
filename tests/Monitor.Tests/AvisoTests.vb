''' <summary>frmAviso shows the shared notice of Negocio.Excepciones.</summary>
Public Class AvisoTests
    Implements IDisposable
    ''' <summary>
    ''' Excepciones.Instance() is shared, so what one test sets would reach the next; Dispose closes
    ''' dialogs and puts TxtBoton, OcultaBoton and Espera back to Nothing, False and 1.
    ''' </summary>
    Private ReadOnly datos As Negocio.Excepciones = Negocio.Excepciones.Instance()

    Public Sub Dispose() Implements IDisposable.Dispose
        CerrarDialogos()
        datos.TxtBoton = Nothing
        datos.OcultaBoton = False
        datos.Espera = 1
    End Sub

    Private Function Mostrar(mensaje As String, boton As String, ocultar As Boolean, espera As Integer) As frmAviso
        datos.Mensaje = mensaje
        datos.TxtBoton = boton
        datos.OcultaBoton = ocultar
        datos.Espera = espera
        ' ShowDialog blocks until the notice closes, so it runs through Empezar and the open form
        ' is fetched with Dialogo.
        Empezar(Sub() Call New frmAviso().ShowDialog())
        Return Dialogo(Of frmAviso)()
    End Function

    <Fact>
    Public Sub ElAvisoMuestraSuMensajeYSeCierraSolo()
        Dim aviso As frmAviso = Mostrar("Prueba de aviso", "Cerrar", False, 1)
        Assert.Equal("Prueba de aviso", aviso.txtMensaje.Text)
        Assert.Equal("Cerrar", aviso.btnAceptar.Text)
        Assert.False(Esperar(Function() Leer(Function() aviso.Visible), False))
    End Sub

    <Fact>
    Public Sub SinTextoElBotonDiceAceptarYOcultoNoSeVeHastaQueElAvisoSeCierra()
        Dim aviso As frmAviso = Mostrar("Uno", Nothing, False, 0)
        Assert.Equal("Aceptar", aviso.btnAceptar.Text)
        ' With Espera 0 the notice is still visible after a second and a half and closes only on
        ' its button.
        Threading.Thread.Sleep(1500)
        Assert.True(aviso.Visible)
        EnPantalla(Sub() aviso.btnAceptar.PerformClick())
        Assert.False(Esperar(Function() Leer(Function() aviso.Visible), False))
        aviso = Mostrar("Dos", "Cerrar", True, 1)
        Assert.False(aviso.btnAceptar.Visible)
        Assert.False(Esperar(Function() Leer(Function() aviso.Visible), False))
        ' After the hidden-button notice closes, OcultaBoton reads False again before Dispose
        ' runs.
        Assert.False(datos.OcultaBoton)
    End Sub
End Class
