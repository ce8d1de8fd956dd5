' Shows a notice whose text, button caption, button visibility and auto-close delay all come from
' the shared Negocio.Excepciones object. The Load handler copies those values into the controls
' and starts the close timer only when Espera is positive. Each timer tick adds one to a counter,
' and once the counter reaches Espera the form clears OcultaBoton and closes. Pressing the left
' button on the form, or moving over the text box with it held, drags the window through a Win32
' system-command move.
Imports System.Runtime.InteropServices
Public NotInheritable Class frmAviso
    Public _mensaje As String
    Public _detalle As String
    ''' <summary>
    ''' Tick counter compared against datos.Espera; it starts at zero for each new form.
    ''' </summary>
    Private segsTranscurridos As Short
    Private datos As Negocio.Excepciones = Negocio.Excepciones.Instance()
    Private Const WM_SYSCOMMAND As Integer = &H112
    ''' <summary>
    ''' Sent with WM_SYSCOMMAND so that Windows moves the window as if its title bar were being
    ''' dragged.
    ''' </summary>
    Private Const MOUSE_MOVE As Integer = &HF012
    <DllImport("user32.DLL", EntryPoint:="ReleaseCapture")>
    Private Shared Sub ReleaseCapture()
    End Sub
    <DllImport("user32.DLL", EntryPoint:="SendMessage")>
    Private Shared Sub SendMessage(ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer)
    End Sub
    Public _cancelar As Boolean = False
    Public _cr As String = ""
    Public _importe As Decimal = 0
    Public _iD As Int64 = 0
    Private Sub moverForm()
        ' Releases the mouse capture first so the system move can take over the drag.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_SYSCOMMAND, MOUSE_MOVE, 0)
    End Sub

    Private Sub TmrCerrar_Tick(sender As Object, e As EventArgs) Handles TmrCerrar.Tick
        segsTranscurridos += 1
        ' With Espera = 3, ticks 1 and 2 pass and tick 3 closes. Clearing OcultaBoton means the
        ' next notice shows its button unless it is hidden again.
        If segsTranscurridos >= datos.Espera Then
            datos.OcultaBoton = False
            Me.Close()
        End If

    End Sub

    Private Sub frmAviso_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New Point(350, 300)
        txtMensaje.Text = datos.Mensaje
        ' Uses "Aceptar" as the caption only when TxtBoton is Nothing.
        btnAceptar.Text = IIf(datos.TxtBoton Is Nothing, "Aceptar", datos.TxtBoton)
        btnAceptar.Visible = True
        If datos.OcultaBoton = True Then
            btnAceptar.Visible = False
        End If
        ' When Espera is zero or negative, the timer stays off and the form waits for the button.
        If datos.Espera > 0 Then
            TmrCerrar.Enabled = True
            TmrCerrar.Start()
        End If
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Me.Close()
    End Sub


    Private Sub frmAviso_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            moverForm()
        End If
    End Sub

    Private Sub txtMensaje_MouseMove(sender As Object, e As MouseEventArgs) Handles txtMensaje.MouseMove
        If e.Button = MouseButtons.Left Then
            moverForm()
        End If
    End Sub

End Class
