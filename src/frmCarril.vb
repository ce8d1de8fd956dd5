' A modal dialog lets the user pick an operation, enter an amount or look up a tag, and then
' leaves the result in public fields for the caller to read after it closes. For code 4 it shows
' the amount box. For code 16 it shows the tag panel. The search strips digits from the tag, maps
' the remaining prefix to a suffix through the DataSet passed to the constructor, and queries the
' Toll table. _tlpActivo is shared by the search, the selection change and Aceptar. The search
' needs Load to have created the connection first.
Imports Negocio

Public Class frmCarril

    ''' <summary>
    ''' Created in Load; btnBuscar_Click uses it, so the search cannot run before the form has
    ''' loaded.
    ''' </summary>
    Dim _conexionDatos As ConexionDatos

    ''' <summary>
    ''' Only Cancelar sets this to True; Aceptar resets it to False before closing.
    ''' </summary>
    Public _cancelar As Boolean = False
    Public _cr As String = ""
    Public _importe As Decimal = 0
    Public _iD As Long = 0
    Public _usuarioID As Integer = 0
    Public _msj As String = ""
    ''' <summary>
    ''' Its first table is filtered on PreFijo and Activo, and PosFijo is read from it, so it needs
    ''' those columns.
    ''' </summary>
    Dim _dataSetPrefijo As DataSet
    ''' <summary>
    ''' True only after a lookup returns VALIDO; Load and any switch away from code 16 reset it.
    ''' </summary>
    Public _tlpActivo As Boolean = False
#Region "MODULO PARA MOVER FORMULARIO"
    Private Declare Sub ReleaseCapture Lib "user32.DLL" ()
    Private Declare Sub SendMessage Lib "user32.DLL" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, lParam As Integer)

    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const MOUSE_MOVE As Integer = &HF012
    ''' <summary>
    ''' ReleaseCapture frees the mouse so the move started by the system-command message can follow
    ''' it, letting the form be dragged by its body or by Panel1.
    ''' </summary>
    Private Sub moverForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_SYSCOMMAND, MOUSE_MOVE, 0)
    End Sub
#End Region
    Public Sub New(ds As DataSet)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _dataSetPrefijo = ds
    End Sub
    Private Sub frmCarril_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtFondoInicial.Text = ""
        txtFondoInicial.Visible = False
        lblImporte.Visible = False
        ' Guards an empty list; setting index 0 fires SelectedValueChanged, which sets which
        ' fields are visible.
        If ((cboOperacion.Items.Count > 0)) Then
            cboOperacion.SelectedIndex = 0
        End If

        _conexionDatos = New ConexionDatos(True, 1)
        ' Load ends with the tag panel hidden and no valid tag, whatever the selection handler
        ' just did.
        PanelTag.Visible = False
        _tlpActivo = False
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        _cancelar = True
        Me.Close()
    End Sub
    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click

        ' An empty amount becomes "0" so the Decimal conversion below has a value; other text that
        ' is not a number keeps the dialog open with a message.
        If ((txtFondoInicial.Text.Trim.Length <= 0)) Then
            txtFondoInicial.Text = 0
        End If
        If Not IsNumeric(txtFondoInicial.Text) Then
            txtMsj.Text = "Debe capturar sólo números."
            Return
        End If

        Dim drv As DataRowView = CType(cboOperacion.SelectedItem, DataRowView)
        If drv Is Nothing Then
            Return
        End If

        ' The first column of the selected row is the operation code: 4 shows the amount and 16
        ' needs a tag.
        Dim tipoAccionID As Integer = CInt(drv.Row.Item(0).ToString())

        ' Code 16 needs both a successful VALIDO lookup and a non-empty tag box; returning here
        ' keeps the dialog open and leaves the result fields untouched.
        If tipoAccionID = 16 And Not _tlpActivo Then
            txtMsj.Text = "No se puede realizar cobroTag no Válido." & vbNewLine &
                              "Favor de intentar nuevamente."
            Return
        End If
        If tipoAccionID = 16 And _tlpActivo And txtTagID.Text = "" Then
            txtMsj.Text = "No se puede realizar cobroTag no Válido." & vbNewLine &
                              "Favor de intentar nuevamente."
            Return
        End If

        _cancelar = False

        _cr = cboOperacion.SelectedValue
        ' Leaving code 4 hides the amount box without clearing it, so an amount typed earlier is
        ' still returned. lblID.Text must convert to Long.
        _importe = txtFondoInicial.Text
        _iD = lblID.Text

        ' For code 16 the caller gets the tag ID; otherwise it gets whatever text the message box
        ' holds.
        If tipoAccionID = 16 And _tlpActivo And txtTagID.Text.Length > 0 Then
            _msj = txtTagID.Text
        Else
            _msj = txtMsj.Text
        End If

        Me.Close()
    End Sub

    Private Sub frmCarril_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            moverForm()
        End If
    End Sub
    Private Sub Panel1_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel1.MouseDown
        If e.Button = MouseButtons.Left Then
            moverForm()
        End If
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click

        ' For example, "ABC123" becomes "#ABC123" and then "#ABC", the prefix used to find the
        ' suffix that is appended to the full tag text.
        Dim sololetras = ObtenerSoloLetras("#" + txtTagID.Text)

        Dim PosFijo = ObtenerPosFijo(sololetras)

        Dim ds = New DataSet
        Try

            ' Single quotes in the tag text are doubled before it is placed in the literal. The
            ' three CASE expressions turn the status and tag type into the words tested and shown
            ' below.
            Dim cadSql As String = "select  NUMTAR as TagID,CASE status
                                      WHEN 1 then
                                      'VALIDO'
                                      ELSE
                                      'INVALIDO'
                                      END as EstadoID,
                                      CASE TIPO_TAG
                                      WHEN 0 then
                                     'PREPAGO'
                                      ELSE
                                    'POSPAGO'
END as TipoTag,Clase,SALDO as Saldo  from Toll where NUMTAR='" + (txtTagID.Text + PosFijo.Trim).Replace("'", "''") + "';"

            ds = _conexionDatos.ObtenerFuenteDeDatos(cadSql)

            ' When the result fails the connection's validity check, the tag is reported as not
            ' listed and the flag and colors stay as they were.
            If (Not _conexionDatos.EsFuenteDatosValido(ds)) Then
                txtMsj.Text = "Tag no en Lista."

                Return
            End If

            ' Only the first returned row is used for the summary and the status test.
            Dim valor As String = "#Tag=" & ds.Tables(0).Rows(0).Item("TagID") & " " & "Estatus=" & ds.Tables(0).Rows(0).Item("EstadoID") & vbNewLine &
                              "TipoTag=" & ds.Tables(0).Rows(0).Item("TipoTag") & " " & "Clase=" & ds.Tables(0).Rows(0).Item("Clase") & vbNewLine &
                              "SALDO=" & ds.Tables(0).Rows(0).Item("Saldo")

            ' Only VALIDO marks the tag active and locks the tag box and the search, so the tag
            ' sent is the one found; any other status turns Aceptar red and leaves both open for
            ' another tag.
            If (ds.Tables(0).Rows(0).Item("EstadoID").ToString.Trim() = "VALIDO") Then
                _tlpActivo = True
                btnAceptar.BackColor = Color.FromArgb(0, 192, 0)
                txtTagID.Enabled = False
            Else
                _tlpActivo = False
                btnAceptar.BackColor = Color.Red
                txtTagID.Enabled = True
            End If

            txtMsj.Text = valor
            ' The search stays disabled only while a valid tag is held.
            btnBuscar.Enabled = Not _tlpActivo
        Catch ex As Exception
            txtMsj.Text = ex.Message
        End Try

    End Sub

    Private Sub cboOperacion_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboOperacion.SelectedValueChanged
        If cboOperacion Is Nothing Then
            Return
        End If
        Dim drv As DataRowView = CType(cboOperacion.SelectedItem, DataRowView)
        If drv Is Nothing Then
            Return
        End If
        txtMsj.Text = ""
        ' Any selection change clears the message and the tag text, even when code 16 stays
        ' selected.
        txtTagID.Text = ""
        Dim tipoAccionID As Integer = CInt(drv.Row.Item(0).ToString())

        If tipoAccionID = 4 Then
            txtFondoInicial.Visible = True
            lblImporte.Visible = True
        Else
            txtFondoInicial.Visible = False
            lblImporte.Visible = False
        End If
        If tipoAccionID = 16 Then
            PanelTag.Visible = True
        Else
            PanelTag.Visible = False
            txtTagID.Text = ""

            ' Leaving code 16 clears the lookup result so an earlier valid tag cannot carry over
            ' to another operation, and opens the tag box and the search again.
            _tlpActivo = False
            btnAceptar.BackColor = Color.FromArgb(0, 192, 0)
            txtTagID.Enabled = True
            btnBuscar.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Drops each character that IsNumeric accepts and keeps the rest, so "#AB-12" gives "#AB-". On
    ''' an exception, the letters gathered so far are returned.
    ''' </summary>
    Private Function ObtenerSoloLetras(ByVal Texto As String) As String
        Dim letras As String = ""
        Try

            For Each letra In Texto
                If Not IsNumeric(letra) Then
                    letras &= letra
                End If
            Next
            Return letras
        Catch ex As Exception
            Return letras
        End Try
    End Function

    ''' <summary>
    ''' Returns the PosFijo of the first active row whose PreFijo matches. It returns "" when no row
    ''' matches or when the filter or table access throws, for example when the prefix contains a
    ''' quote.
    ''' </summary>
    Public Function ObtenerPosFijo(ByVal prefijo As String) As String
        Dim dataRowR As DataRow()
        Dim posFijo As String = ""

        Try
            dataRowR = _dataSetPrefijo.Tables(0).Select("PreFijo='" & prefijo.Trim & "' And Activo=True")

            If dataRowR.Length > 0 Then
                posFijo = dataRowR(0).Item("PosFijo").ToString
            End If
            Return posFijo
        Catch ex As Exception
            Return posFijo
        Finally

        End Try
    End Function

End Class
