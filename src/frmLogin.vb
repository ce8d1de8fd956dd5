Imports Negocio
Public Class frmLogin
    ''' <summary>
    ''' _transacciones is rebuilt in Load and again on every login attempt. _fila holds the row
    ''' selected from the in-memory settings table. It stays Nothing until Load reaches that step,
    ''' and btnEntrar_Click checks this before querying.
    ''' </summary>
    Private _transacciones As Transacciones
    Private _fila() As DataRow = Nothing
    ''' <summary>
    ''' Reads Conexion.XML from the executable's folder and joins the first six columns of the first
    ''' row of its first table with ";". For example, values a, b, c, d, e, f give "a;b;c;d;e;f". It
    ''' returns "No config" when there are no rows. On any exception it shows the message in
    ''' txtEstatus and returns "".
    ''' </summary>
    Private Function ObtenerCadenaBase() As String
        Dim dsRead As New DataSet
        Dim viewRead As New DataView
        Try
            Dim strNomDocumento As String = My.Application.Info.DirectoryPath & "\Conexion.XML"
            dsRead.ReadXml(strNomDocumento, XmlReadMode.Auto)

            viewRead.Table = dsRead.Tables(0)

            Dim filas As Integer = viewRead.Count
            ' "No config" has no ";", so splitting it yields one piece and Load's six-part check
            ' stops there.
            If filas <= 0 Then
                Return "No config"
            End If

            Dim CadenaBase As String

            ' Each value is trimmed before joining. The split in Load relies on no value
            ' containing ";" itself.
            CadenaBase = viewRead.Item(0).Row(0).ToString.Trim + ";" + viewRead.Item(0).Row(1).ToString.Trim + ";" + viewRead.Item(0).Row(2).ToString.Trim + ";" + viewRead.Item(0).Row(3).ToString.Trim + ";" + viewRead.Item(0).Row(4).ToString.Trim + ";" + viewRead.Item(0).Row(5).ToString.Trim

            Return CadenaBase
        Catch ex As Exception
            txtEstatus.Text = ex.Message
            Return ""
        End Try
    End Function

    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' If this executable's process is named Monitor, the list includes the current instance,
        ' so more than one match means another copy is running. End then stops the application at
        ' once.
        Dim prs As Process() = Process.GetProcessesByName("Monitor")
        If prs.Length > 1 Then
            End
        End If
        ' Only the form's direct child controls are walked, so a TextBox inside a container gets
        ' no focus colours.
        For Each cts As Object In Me.Controls
            If cts.GetType Is GetType(TextBox) Then
                AddHandler CType(cts, TextBox).GotFocus, AddressOf Me.confoco
                AddHandler CType(cts, TextBox).LostFocus, AddressOf Me.sinfoco
            End If
        Next
        txtEstatus.Text = ""

        Dim _sCadenaConexion As String = ObtenerCadenaBase()

        Dim datosRetorno As New DataSet
        ' An empty string splits into a single empty element, so a failed read also ends Load at
        ' the length check.
        Dim cnParse() As String = Split(_sCadenaConexion, ";", , CompareMethod.Text)
        ' Without the six settings of Conexion.XML there is no plaza to list; the cause stays in txtEstatus.
        If cnParse.Length < 6 Then Exit Sub
        ' Builds a one-row table whose columns take the six settings in file order; it serves as
        ' the server row handed to Transacciones.
        Dim dt As New DataTable("cn")
        dt.Columns.Add(New DataColumn("Server"))
        dt.Columns.Add(New DataColumn("database"))
        dt.Columns.Add(New DataColumn("user"))
        dt.Columns.Add(New DataColumn("password"))
        dt.Columns.Add(New DataColumn("port"))
        dt.Columns.Add(New DataColumn("SslMode"))
        Dim dr As DataRow = dt.NewRow
        dr("Server") = cnParse(0)
        dr("database") = cnParse(1)
        dr("user") = cnParse(2)
        dr("password") = cnParse(3)
        dr("port") = cnParse(4)
        dr("SslMode") = cnParse(5)
        dt.Rows.Add(dr)
        'buscar servidor de conexion
        Dim sServidor As String = dr.ItemArray(0)

        ' The filter uses the row's own Server value, so it selects that single row.
        _fila = dt.Select("Server='" & sServidor & "'")
        _transacciones = New Transacciones(_fila, _sCadenaConexion, True)

        ' Only casetas with Estatus=1 are listed, sorted by name, and a null Caseta comes back as
        ' '' for display.
        Dim Qry As String = "Select CasetaID, ifnull(Caseta,'') as Caseta from Casetas where Estatus=1 Order by Caseta asc;"
        datosRetorno = _transacciones.ObtenerFuenteDeDatosMYSQL(Qry)

        ' When the result is not valid, cboPlaza stays unbound and later reads of its
        ' SelectedValue find nothing.
        If Not (_transacciones.EsFuenteDatosValido(datosRetorno)) Then
            Exit Sub
        End If

        Me.cboPlaza.DataSource = datosRetorno.Tables(0)
        Me.cboPlaza.DisplayMember = "Caseta"
        Me.cboPlaza.ValueMember = "CasetaID"
    End Sub
    ''' <summary>
    ''' confoco paints a focused TextBox light yellow and sinfoco paints it cyan on leaving; Load
    ''' wires both handlers.
    ''' </summary>
    Private Sub confoco(sender As Object, e As EventArgs)
        CType(sender, TextBox).BackColor = Color.LightYellow

    End Sub
    Private Sub sinfoco(sender As Object, e As EventArgs)
        CType(sender, TextBox).BackColor = Color.Cyan
    End Sub

    Private Sub txtUsr_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            SimularTab(e)
        End If ' Fin de Enter
    End Sub

    Private Sub txtPws_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            btnEntrar_Click(sender, e)
        End If ' Fin de Enter
    End Sub

    ''' <summary>
    ''' Handled=True swallows the Enter character, and SendKeys moves focus to the next control in
    ''' tab order.
    ''' </summary>
    Private Sub SimularTab(ByVal e As KeyPressEventArgs)
        If (e.KeyChar = ChrW(Keys.Return)) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtUsr_Enter(sender As Object, e As EventArgs)
        txtUsr.BackColor = Color.LightYellow
    End Sub

    Private Sub txtPws_Enter(sender As Object, e As EventArgs)
        txtPws.BackColor = Color.LightYellow
    End Sub

    Private Sub txtPws_Leave(sender As Object, e As EventArgs)
        txtPws.BackColor = Color.White
    End Sub

    Private Sub txtUsr_Leave(sender As Object, e As EventArgs)
        txtUsr.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Enter in the password box submits exactly as clicking btnEntrar does.
    ''' </summary>
    Private Sub txtPws_KeyPress_1(sender As Object, e As KeyPressEventArgs) Handles txtPws.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            btnEntrar_Click(sender, e)

        End If ' Fin de Enter
    End Sub

    ''' <summary>
    ''' Enter in the user box moves focus to the password box.
    ''' </summary>
    Private Sub txtUsr_KeyPress_1(sender As Object, e As KeyPressEventArgs) Handles txtUsr.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            txtPws.Focus()
        End If ' Fin de Enter
    End Sub

    Private Sub btnEntrar_Click(sender As Object, e As EventArgs) Handles btnEntrar.Click
        ' Checks run in order: both fields non-empty, then both numeric. The first failure shows a
        ' message and focuses that field.
        txtEstatus.Text = String.Empty
        If txtUsr.Text.Length <= 0 Then
            txtEstatus.Text = "campo vació."
            txtUsr.Focus()
            Exit Sub

        ElseIf txtPws.Text.Length <= 0 Then
            txtEstatus.Text = "campo vació."
            txtPws.Focus()
            Exit Sub
        End If

        If Not IsNumeric(txtUsr.Text) = True Then
            txtEstatus.Text = "Debe capturar sólo números."
            txtUsr.Text = ""
            txtUsr.Focus()
            Exit Sub
        End If
        If Not IsNumeric(txtPws.Text) = True Then
            txtEstatus.Text = "Debe capturar sólo números."
            txtPws.Text = ""
            txtPws.Focus()
            Exit Sub
        End If

        ' The connection string is read again from Conexion.XML on every attempt.
        Dim _sCadenaConexion As String = ObtenerCadenaBase()

        Dim datosRetorno As New DataSet
        ' _fila is Nothing when Load stopped early, so the click then does nothing.
        If _fila Is Nothing Then Exit Sub
        _transacciones = New Transacciones(_fila, _sCadenaConexion, True)

        ' Only users whose UsuarioTipoID is 3 or 4 match.
        Dim Qry As String = "Select * From Usuario where UsuarioID='" & txtUsr.Text & "' And Password='" & txtPws.Text & "' And UsuarioTipoID In (3,4)"
        datosRetorno = _transacciones.ObtenerFuenteDeDatosMYSQL(Qry)

        If Not (_transacciones.EsFuenteDatosValido(datosRetorno)) Then

            txtEstatus.Text = "Usuario no encontrado."
            txtUsr.Text = ""
            txtPws.Text = ""
            txtUsr.Focus()
            Exit Sub
        End If


        ' The access is logged before the tope check, so an attempt that later stops on a missing
        ' tope is still logged.
        Qry = "Insert Into sc_log(UserName,description,Inserted_date) Values ('" & txtUsr.Text & "','acceso a monitor','" & Now.ToString("yyyy-MM-dd HH:mm:ss") & "')"
        _transacciones.Actualizar(Qry)

        ' frmRemoto receives the user DataSet here, before datosRetorno is reused for the tope
        ' query.
        Dim frmDetalle As New frmRemoto(datosRetorno, _fila, _sCadenaConexion)

        frmDetalle.lblUsuario.Text = datosRetorno.Tables(0).Rows(0).Item("UsuarioID")

        ' The full name is Nombre, ApellidoPaterno and ApellidoMaterno joined by single spaces.
        frmDetalle.lblNombre.Text = datosRetorno.Tables(0).Rows(0).Item("Nombre") & Space(1) & datosRetorno.Tables(0).Rows(0).Item("ApellidoPaterno") & Space(1) & datosRetorno.Tables(0).Rows(0).Item("ApellidoMaterno")

        frmDetalle.lblPlazaID.Text = Me.cboPlaza.SelectedValue
        frmDetalle.lblPlaza.Text = Me.cboPlaza.Text

        frmDetalle.Text = Space(10) & "OPERACIÓN REMOTO CARRIL" & Space(40) & Space(40) & " PLAZA:" & Me.cboPlaza.SelectedValue & " " & Me.cboPlaza.Text & Space(50) & "ABIERTO POR:   " & frmDetalle.lblNombre.Text

        ' The selected CasetaID is appended unquoted, and IfNull turns a null tope into 0.
        Qry = "select IfNull(TopeRetiro,0) as Tope from Casetas where CasetaID=" & Me.cboPlaza.SelectedValue
        datosRetorno = _transacciones.ObtenerFuenteDeDatosMYSQL(Qry)

        ' On this path frmDetalle has been built but is never shown, and the login form stays
        ' open.
        If Not (_transacciones.EsFuenteDatosValido(datosRetorno)) Then
            txtEstatus.Text = "Importe maximo a retirar no establecido."
            Exit Sub
        End If
        ' The tope must be set before Show so frmRemoto has it when it opens.
        frmDetalle._topeMaximoRetiro = datosRetorno.Tables(0).Rows(0).Item(0)
        frmDetalle.Show()
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' Each click opens a new frmMenu while the login form stays open.
        Dim frmMenu As New frmMenu
        frmMenu.Show()
    End Sub
End Class
