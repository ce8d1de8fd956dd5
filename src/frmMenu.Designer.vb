<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn1303 = New System.Windows.Forms.Button()
        Me.btn1304 = New System.Windows.Forms.Button()
        Me.btn1107 = New System.Windows.Forms.Button()
        Me.btn1108 = New System.Windows.Forms.Button()
        Me.btnCierraBarreraPRE = New System.Windows.Forms.Button()
        Me.btnAbrirBarreraPRE = New System.Windows.Forms.Button()
        Me.btnCierraBarreraPOS = New System.Windows.Forms.Button()
        Me.btnBarreraPos = New System.Windows.Forms.Button()
        Me.btnModoNormal = New System.Windows.Forms.Button()
        Me.btnModoMantenimiento = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.btnApagaMarquesina = New System.Windows.Forms.Button()
        Me.btnLiberaCaseta = New System.Windows.Forms.Button()
        Me.btnTomaCaseta = New System.Windows.Forms.Button()
        Me.btnDesBloquearCarril = New System.Windows.Forms.Button()
        Me.btnBloquearCarril = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTexto = New System.Windows.Forms.Label()
        Me.btnMensajeCR = New System.Windows.Forms.Button()
        Me.btnCobrarTelepeaje = New System.Windows.Forms.Button()
        Me.lblMsj = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnCerrarCarril = New System.Windows.Forms.Button()
        Me.btnAbrirCarril = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn1303
        '
        Me.btn1303.BackColor = System.Drawing.SystemColors.Desktop
        Me.btn1303.FlatAppearance.BorderSize = 0
        Me.btn1303.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn1303.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn1303.ForeColor = System.Drawing.Color.White
        Me.btn1303.Location = New System.Drawing.Point(259, 58)
        Me.btn1303.Name = "btn1303"
        Me.btn1303.Size = New System.Drawing.Size(94, 81)
        Me.btn1303.TabIndex = 0
        Me.btn1303.Text = "1303"
        Me.btn1303.UseVisualStyleBackColor = False
        '
        'btn1304
        '
        Me.btn1304.BackColor = System.Drawing.SystemColors.Desktop
        Me.btn1304.FlatAppearance.BorderSize = 0
        Me.btn1304.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn1304.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn1304.ForeColor = System.Drawing.Color.White
        Me.btn1304.Location = New System.Drawing.Point(377, 58)
        Me.btn1304.Name = "btn1304"
        Me.btn1304.Size = New System.Drawing.Size(94, 81)
        Me.btn1304.TabIndex = 1
        Me.btn1304.Text = "1304"
        Me.btn1304.UseVisualStyleBackColor = False
        '
        'btn1107
        '
        Me.btn1107.BackColor = System.Drawing.SystemColors.Desktop
        Me.btn1107.FlatAppearance.BorderSize = 0
        Me.btn1107.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn1107.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn1107.ForeColor = System.Drawing.Color.White
        Me.btn1107.Location = New System.Drawing.Point(487, 58)
        Me.btn1107.Name = "btn1107"
        Me.btn1107.Size = New System.Drawing.Size(94, 81)
        Me.btn1107.TabIndex = 2
        Me.btn1107.Text = "1107"
        Me.btn1107.UseVisualStyleBackColor = False
        '
        'btn1108
        '
        Me.btn1108.BackColor = System.Drawing.SystemColors.Desktop
        Me.btn1108.FlatAppearance.BorderSize = 0
        Me.btn1108.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn1108.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn1108.ForeColor = System.Drawing.Color.White
        Me.btn1108.Location = New System.Drawing.Point(606, 58)
        Me.btn1108.Name = "btn1108"
        Me.btn1108.Size = New System.Drawing.Size(94, 81)
        Me.btn1108.TabIndex = 3
        Me.btn1108.Text = "1108"
        Me.btn1108.UseVisualStyleBackColor = False
        '
        'btnCierraBarreraPRE
        '
        Me.btnCierraBarreraPRE.BackColor = System.Drawing.Color.Red
        Me.btnCierraBarreraPRE.FlatAppearance.BorderSize = 0
        Me.btnCierraBarreraPRE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCierraBarreraPRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCierraBarreraPRE.ForeColor = System.Drawing.Color.White
        Me.btnCierraBarreraPRE.Location = New System.Drawing.Point(616, 13)
        Me.btnCierraBarreraPRE.Name = "btnCierraBarreraPRE"
        Me.btnCierraBarreraPRE.Size = New System.Drawing.Size(145, 81)
        Me.btnCierraBarreraPRE.TabIndex = 7
        Me.btnCierraBarreraPRE.Text = "Cierra Barrera " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "PRE"
        Me.btnCierraBarreraPRE.UseVisualStyleBackColor = False
        '
        'btnAbrirBarreraPRE
        '
        Me.btnAbrirBarreraPRE.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAbrirBarreraPRE.FlatAppearance.BorderSize = 0
        Me.btnAbrirBarreraPRE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbrirBarreraPRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbrirBarreraPRE.ForeColor = System.Drawing.Color.White
        Me.btnAbrirBarreraPRE.Location = New System.Drawing.Point(414, 13)
        Me.btnAbrirBarreraPRE.Name = "btnAbrirBarreraPRE"
        Me.btnAbrirBarreraPRE.Size = New System.Drawing.Size(159, 81)
        Me.btnAbrirBarreraPRE.TabIndex = 6
        Me.btnAbrirBarreraPRE.Text = "Abrir Barrera " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "PRE"
        Me.btnAbrirBarreraPRE.UseVisualStyleBackColor = False
        '
        'btnCierraBarreraPOS
        '
        Me.btnCierraBarreraPOS.BackColor = System.Drawing.Color.Red
        Me.btnCierraBarreraPOS.FlatAppearance.BorderSize = 0
        Me.btnCierraBarreraPOS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCierraBarreraPOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCierraBarreraPOS.ForeColor = System.Drawing.Color.White
        Me.btnCierraBarreraPOS.Location = New System.Drawing.Point(221, 13)
        Me.btnCierraBarreraPOS.Name = "btnCierraBarreraPOS"
        Me.btnCierraBarreraPOS.Size = New System.Drawing.Size(149, 81)
        Me.btnCierraBarreraPOS.TabIndex = 5
        Me.btnCierraBarreraPOS.Text = "CierraBarrera" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "POS"
        Me.btnCierraBarreraPOS.UseVisualStyleBackColor = False
        '
        'btnBarreraPos
        '
        Me.btnBarreraPos.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnBarreraPos.FlatAppearance.BorderSize = 0
        Me.btnBarreraPos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBarreraPos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBarreraPos.ForeColor = System.Drawing.Color.White
        Me.btnBarreraPos.Location = New System.Drawing.Point(15, 13)
        Me.btnBarreraPos.Name = "btnBarreraPos"
        Me.btnBarreraPos.Size = New System.Drawing.Size(170, 81)
        Me.btnBarreraPos.TabIndex = 4
        Me.btnBarreraPos.Text = "Abrir Barrera " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "POS"
        Me.btnBarreraPos.UseVisualStyleBackColor = False
        '
        'btnModoNormal
        '
        Me.btnModoNormal.BackColor = System.Drawing.SystemColors.Desktop
        Me.btnModoNormal.FlatAppearance.BorderSize = 0
        Me.btnModoNormal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModoNormal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModoNormal.ForeColor = System.Drawing.Color.White
        Me.btnModoNormal.Location = New System.Drawing.Point(221, 234)
        Me.btnModoNormal.Name = "btnModoNormal"
        Me.btnModoNormal.Size = New System.Drawing.Size(149, 81)
        Me.btnModoNormal.TabIndex = 11
        Me.btnModoNormal.Text = "Modo " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Normal"
        Me.btnModoNormal.UseVisualStyleBackColor = False
        '
        'btnModoMantenimiento
        '
        Me.btnModoMantenimiento.BackColor = System.Drawing.Color.Gold
        Me.btnModoMantenimiento.FlatAppearance.BorderSize = 0
        Me.btnModoMantenimiento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModoMantenimiento.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModoMantenimiento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnModoMantenimiento.Location = New System.Drawing.Point(15, 234)
        Me.btnModoMantenimiento.Name = "btnModoMantenimiento"
        Me.btnModoMantenimiento.Size = New System.Drawing.Size(170, 81)
        Me.btnModoMantenimiento.TabIndex = 10
        Me.btnModoMantenimiento.Text = "Modo Mantenimiento"
        Me.btnModoMantenimiento.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Red
        Me.Button7.FlatAppearance.BorderSize = 0
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Location = New System.Drawing.Point(221, 127)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(149, 81)
        Me.Button7.TabIndex = 9
        Me.Button7.Text = "Marquesina" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DesActivado"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'btnApagaMarquesina
        '
        Me.btnApagaMarquesina.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnApagaMarquesina.FlatAppearance.BorderSize = 0
        Me.btnApagaMarquesina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApagaMarquesina.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApagaMarquesina.ForeColor = System.Drawing.Color.White
        Me.btnApagaMarquesina.Location = New System.Drawing.Point(15, 127)
        Me.btnApagaMarquesina.Name = "btnApagaMarquesina"
        Me.btnApagaMarquesina.Size = New System.Drawing.Size(170, 81)
        Me.btnApagaMarquesina.TabIndex = 8
        Me.btnApagaMarquesina.Text = "Marquesina" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Activo"
        Me.btnApagaMarquesina.UseVisualStyleBackColor = False
        '
        'btnLiberaCaseta
        '
        Me.btnLiberaCaseta.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnLiberaCaseta.FlatAppearance.BorderSize = 0
        Me.btnLiberaCaseta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLiberaCaseta.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLiberaCaseta.ForeColor = System.Drawing.Color.White
        Me.btnLiberaCaseta.Location = New System.Drawing.Point(414, 234)
        Me.btnLiberaCaseta.Name = "btnLiberaCaseta"
        Me.btnLiberaCaseta.Size = New System.Drawing.Size(159, 81)
        Me.btnLiberaCaseta.TabIndex = 15
        Me.btnLiberaCaseta.Text = "Libera" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Caseta"
        Me.btnLiberaCaseta.UseVisualStyleBackColor = False
        '
        'btnTomaCaseta
        '
        Me.btnTomaCaseta.BackColor = System.Drawing.Color.Red
        Me.btnTomaCaseta.FlatAppearance.BorderSize = 0
        Me.btnTomaCaseta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTomaCaseta.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTomaCaseta.ForeColor = System.Drawing.Color.White
        Me.btnTomaCaseta.Location = New System.Drawing.Point(616, 234)
        Me.btnTomaCaseta.Name = "btnTomaCaseta"
        Me.btnTomaCaseta.Size = New System.Drawing.Size(145, 81)
        Me.btnTomaCaseta.TabIndex = 14
        Me.btnTomaCaseta.Text = "Toma " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Caseta"
        Me.btnTomaCaseta.UseVisualStyleBackColor = False
        '
        'btnDesBloquearCarril
        '
        Me.btnDesBloquearCarril.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnDesBloquearCarril.FlatAppearance.BorderSize = 0
        Me.btnDesBloquearCarril.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesBloquearCarril.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesBloquearCarril.ForeColor = System.Drawing.Color.White
        Me.btnDesBloquearCarril.Location = New System.Drawing.Point(414, 127)
        Me.btnDesBloquearCarril.Name = "btnDesBloquearCarril"
        Me.btnDesBloquearCarril.Size = New System.Drawing.Size(159, 81)
        Me.btnDesBloquearCarril.TabIndex = 13
        Me.btnDesBloquearCarril.Text = "DesBloquear" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Carril"
        Me.btnDesBloquearCarril.UseVisualStyleBackColor = False
        '
        'btnBloquearCarril
        '
        Me.btnBloquearCarril.BackColor = System.Drawing.Color.Red
        Me.btnBloquearCarril.FlatAppearance.BorderSize = 0
        Me.btnBloquearCarril.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBloquearCarril.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBloquearCarril.ForeColor = System.Drawing.Color.White
        Me.btnBloquearCarril.Location = New System.Drawing.Point(616, 127)
        Me.btnBloquearCarril.Name = "btnBloquearCarril"
        Me.btnBloquearCarril.Size = New System.Drawing.Size(145, 81)
        Me.btnBloquearCarril.TabIndex = 12
        Me.btnBloquearCarril.Text = "Bloquear" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Carril"
        Me.btnBloquearCarril.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.lblTexto)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.ForeColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(829, 34)
        Me.Panel1.TabIndex = 16
        '
        'lblTexto
        '
        Me.lblTexto.AutoSize = True
        Me.lblTexto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTexto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTexto.Location = New System.Drawing.Point(12, 5)
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Size = New System.Drawing.Size(73, 24)
        Me.lblTexto.TabIndex = 0
        Me.lblTexto.Text = "Carriles"
        '
        'btnMensajeCR
        '
        Me.btnMensajeCR.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnMensajeCR.FlatAppearance.BorderSize = 0
        Me.btnMensajeCR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMensajeCR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMensajeCR.ForeColor = System.Drawing.Color.White
        Me.btnMensajeCR.Location = New System.Drawing.Point(416, 340)
        Me.btnMensajeCR.Name = "btnMensajeCR"
        Me.btnMensajeCR.Size = New System.Drawing.Size(157, 81)
        Me.btnMensajeCR.TabIndex = 17
        Me.btnMensajeCR.Text = "Mensaje" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CR"
        Me.btnMensajeCR.UseVisualStyleBackColor = False
        '
        'btnCobrarTelepeaje
        '
        Me.btnCobrarTelepeaje.BackColor = System.Drawing.SystemColors.Desktop
        Me.btnCobrarTelepeaje.FlatAppearance.BorderSize = 0
        Me.btnCobrarTelepeaje.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCobrarTelepeaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCobrarTelepeaje.ForeColor = System.Drawing.Color.White
        Me.btnCobrarTelepeaje.Location = New System.Drawing.Point(616, 340)
        Me.btnCobrarTelepeaje.Name = "btnCobrarTelepeaje"
        Me.btnCobrarTelepeaje.Size = New System.Drawing.Size(145, 81)
        Me.btnCobrarTelepeaje.TabIndex = 19
        Me.btnCobrarTelepeaje.Text = "Cobrar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Telepeaje"
        Me.btnCobrarTelepeaje.UseVisualStyleBackColor = False
        '
        'lblMsj
        '
        Me.lblMsj.AutoSize = True
        Me.lblMsj.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsj.Location = New System.Drawing.Point(12, 623)
        Me.lblMsj.Name = "lblMsj"
        Me.lblMsj.Size = New System.Drawing.Size(77, 25)
        Me.lblMsj.TabIndex = 20
        Me.lblMsj.Text = "Estatus"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Desktop
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(141, 58)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(94, 81)
        Me.Button1.TabIndex = 22
        Me.Button1.Text = "1304"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Desktop
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(27, 58)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(94, 81)
        Me.Button2.TabIndex = 21
        Me.Button2.Text = "1303"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnCerrarCarril)
        Me.Panel2.Controls.Add(Me.btnAbrirCarril)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.btnBarreraPos)
        Me.Panel2.Controls.Add(Me.btnCierraBarreraPOS)
        Me.Panel2.Controls.Add(Me.btnAbrirBarreraPRE)
        Me.Panel2.Controls.Add(Me.btnCobrarTelepeaje)
        Me.Panel2.Controls.Add(Me.btnCierraBarreraPRE)
        Me.Panel2.Controls.Add(Me.btnApagaMarquesina)
        Me.Panel2.Controls.Add(Me.btnTomaCaseta)
        Me.Panel2.Controls.Add(Me.btnMensajeCR)
        Me.Panel2.Controls.Add(Me.btnModoMantenimiento)
        Me.Panel2.Controls.Add(Me.btnModoNormal)
        Me.Panel2.Controls.Add(Me.btnLiberaCaseta)
        Me.Panel2.Controls.Add(Me.btnBloquearCarril)
        Me.Panel2.Controls.Add(Me.btnDesBloquearCarril)
        Me.Panel2.Location = New System.Drawing.Point(12, 177)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(805, 439)
        Me.Panel2.TabIndex = 23
        '
        'btnCerrarCarril
        '
        Me.btnCerrarCarril.BackColor = System.Drawing.Color.Red
        Me.btnCerrarCarril.FlatAppearance.BorderSize = 0
        Me.btnCerrarCarril.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCerrarCarril.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCerrarCarril.ForeColor = System.Drawing.Color.White
        Me.btnCerrarCarril.Location = New System.Drawing.Point(221, 340)
        Me.btnCerrarCarril.Name = "btnCerrarCarril"
        Me.btnCerrarCarril.Size = New System.Drawing.Size(149, 81)
        Me.btnCerrarCarril.TabIndex = 21
        Me.btnCerrarCarril.Text = "Cerrar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Turno"
        Me.btnCerrarCarril.UseVisualStyleBackColor = False
        '
        'btnAbrirCarril
        '
        Me.btnAbrirCarril.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAbrirCarril.FlatAppearance.BorderSize = 0
        Me.btnAbrirCarril.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbrirCarril.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbrirCarril.ForeColor = System.Drawing.Color.White
        Me.btnAbrirCarril.Location = New System.Drawing.Point(15, 340)
        Me.btnAbrirCarril.Name = "btnAbrirCarril"
        Me.btnAbrirCarril.Size = New System.Drawing.Size(170, 81)
        Me.btnAbrirCarril.TabIndex = 20
        Me.btnAbrirCarril.Text = "Abrir" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Turno"
        Me.btnAbrirCarril.UseVisualStyleBackColor = False
        '
        'frmMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(829, 657)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.lblMsj)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btn1108)
        Me.Controls.Add(Me.btn1107)
        Me.Controls.Add(Me.btn1304)
        Me.Controls.Add(Me.btn1303)
        Me.Name = "frmMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmMenu"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn1303 As Button
    Friend WithEvents btn1304 As Button
    Friend WithEvents btn1107 As Button
    Friend WithEvents btn1108 As Button
    Friend WithEvents btnCierraBarreraPRE As Button
    Friend WithEvents btnAbrirBarreraPRE As Button
    Friend WithEvents btnCierraBarreraPOS As Button
    Friend WithEvents btnBarreraPos As Button
    Friend WithEvents btnModoNormal As Button
    Friend WithEvents btnModoMantenimiento As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents btnApagaMarquesina As Button
    Friend WithEvents btnLiberaCaseta As Button
    Friend WithEvents btnTomaCaseta As Button
    Friend WithEvents btnDesBloquearCarril As Button
    Friend WithEvents btnBloquearCarril As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblTexto As Label
    Friend WithEvents btnMensajeCR As Button
    Friend WithEvents btnCobrarTelepeaje As Button
    Friend WithEvents lblMsj As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents btnCerrarCarril As Button
    Friend WithEvents btnAbrirCarril As Button
End Class
