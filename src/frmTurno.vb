''' <summary>
''' A draggable dialog that collects a CR choice and an opening amount, then hands them back through
''' public fields for its caller to read. Cancelling sets _cancelar and closes. Accepting checks
''' that the amount is numeric, fills _cr, _importe and _iD, and then checks the chosen CR. If it
''' matches the current CR, the user must confirm closing that turn. If it differs, the frmRemoto
''' given to the constructor must report no open session for it.
''' </summary>
Public Class frmTurno
    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const MOUSE_MOVE As Integer = &HF012
    Public _cancelar As Boolean = False
    Public _cr As String = ""
    Public _importe As Decimal = 0
    Public _iD As Long = 0
    Dim _vista As frmRemoto
    <System.Runtime.InteropServices.DllImport("user32.DLL", EntryPoint:="ReleaseCapture")>
    Private Shared Sub ReleaseCapture()
    End Sub
    <System.Runtime.InteropServices.DllImport("user32.DLL", EntryPoint:="SendMessage")>
    Private Shared Sub SendMessage(ByVal hWnd As System.IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer)
    End Sub

    ''' <summary>
    ''' Releasing mouse capture and then sending WM_SYSCOMMAND with the move code lets Windows drag
    ''' the window as if by its title bar.
    ''' </summary>
    Private Sub moverForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_SYSCOMMAND, MOUSE_MOVE, 0)
    End Sub

    Public Sub New(vista As frmRemoto)
        InitializeComponent()
        _vista = vista
    End Sub

    Private Sub Panel1_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel1.MouseDown
        If e.Button = MouseButtons.Left Then
            moverForm()
        End If
    End Sub

    Private Sub frmTurno_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtFondoInicial.Text = ""
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        _cancelar = True
        Me.Close()
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        ' Blank input becomes 0 so the Decimal conversion below gets a number; other text that is
        ' not a number is refused and the dialog stays open.
        If txtFondoInicial.Text.Trim.Length <= 0 Then
            ' The implicit conversion of the number 0 stores the text "0".
            txtFondoInicial.Text = 0
        End If
        If Not IsNumeric(txtFondoInicial.Text) Then
            Dim frmAviso As New frmAviso
            Negocio.Excepciones.Instance().Mensaje = "Debe capturar sólo números."
            frmAviso.ShowDialog()
            frmAviso.Dispose()
            Exit Sub
        End If
        ' The result fields are filled before the CR checks, so when a check below exits early,
        ' the form stays open but the fields already hold the new values.
        _cancelar = False
        _cr = cboCR.SelectedValue
        _importe = txtFondoInicial.Text
        _iD = lblID.Text

        If _cr = lblCRActual.Text Then
            Dim frmTurnoConf As New frmConfirmacion
            frmTurnoConf.txtTexto.Text = "El CR seleccionado ya tiene un turno abierta." + vbNewLine + "¿Desea cerrar el turno?"
            frmTurnoConf.ShowDialog()
            frmTurnoConf.Dispose()
            ' Cancelling the confirmation keeps this dialog open instead of closing it.
            If frmTurnoConf._cancelar Then
                Exit Sub
            End If
        Else
            ' A different CR is accepted only if the parent view reports no open session for it.
            If _vista.ExisteSesionAbierta(CInt(_cr)) Then
                Dim frmAviso As New frmAviso
                Negocio.Excepciones.Instance().Mensaje = "Ya existe una sesión abierta con el ID de CR: " & _cr & vbNewLine & "Favor de verificarlo."
                frmAviso.ShowDialog()
                frmAviso.Dispose()

                Exit Sub

            End If
        End If
        Me.Close()
    End Sub
End Class
