Partial Class frmRemoto
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRemoto))
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.tmrSaldo = New System.Windows.Forms.Timer(Me.components)
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.lblFilasCarril = New System.Windows.Forms.Label()
        Me.lblPlazaID = New System.Windows.Forms.Label()
        Me.lblPlaza = New System.Windows.Forms.Label()
        Me.btnNotificacionRetiro = New System.Windows.Forms.Button()
        Me.btnAperturaCierre = New System.Windows.Forms.Button()
        Me.btnOperacionCarril = New System.Windows.Forms.Button()
        Me.btnSolicitudes = New System.Windows.Forms.Button()
        Me.PanelOpciones = New System.Windows.Forms.Panel()
        Me.btnEstatusDispositivos = New System.Windows.Forms.Button()
        Me.btnIncidencias = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnAlarmas = New System.Windows.Forms.Button()
        Me.PictureSincronizar = New System.Windows.Forms.PictureBox()
        Me.tmrSincronizacion = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgvTurno = New System.Windows.Forms.DataGridView()
        Me.dgvIndidencias = New System.Windows.Forms.DataGridView()
        Me.dgvAlarmas = New System.Windows.Forms.DataGridView()
        Me.dgvNotificaciones = New System.Windows.Forms.DataGridView()
        Me.dgvCarril = New System.Windows.Forms.DataGridView()
        Me.dgvRetiros = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnRetiro = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.dgvEstatusDispositivos = New System.Windows.Forms.DataGridView()
        Me.tmrVIgencia = New System.Windows.Forms.Timer(Me.components)
        Me.tmrEmail = New System.Windows.Forms.Timer(Me.components)
        Me.tmrSocket = New System.Windows.Forms.Timer(Me.components)
        Me.tmrServidor = New System.Windows.Forms.Timer(Me.components)
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Turno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Carril = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sentido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaInicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HoraInicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaFin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvTurnooHoraFin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Modo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvAccion = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.btnCierre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cuerpo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CTurno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCarril = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCuerpo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CFechaInicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHoraInicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCarrilFechaFin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.carrilHoraFin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvModoCarril = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCarrilEstatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnAccion = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.FechaCierre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCuerpo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IncidenciaID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IncidenciaCarrilID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IncidenciaCuerpo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IncidenciaTurnoID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IncidenciaUsuarioID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IncidenciaFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IncidenciaTipoID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Incidencia_Incidecnia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelOpciones.SuspendLayout()
        CType(Me.PictureSincronizar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvTurno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvIndidencias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAlarmas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvNotificaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCarril, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvRetiros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEstatusDispositivos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNombre
        '
        Me.lblNombre.AutoSize = True
        Me.lblNombre.BackColor = System.Drawing.SystemColors.Desktop
        Me.lblNombre.Font = New System.Drawing.Font("Arial", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombre.ForeColor = System.Drawing.Color.White
        Me.lblNombre.Location = New System.Drawing.Point(436, 49)
        Me.lblNombre.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(203, 27)
        Me.lblNombre.TabIndex = 53
        Me.lblNombre.Text = "Juan Perez Perez"
        Me.lblNombre.Visible = False
        '
        'lblUsuario
        '
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.BackColor = System.Drawing.SystemColors.Desktop
        Me.lblUsuario.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(236, 59)
        Me.lblUsuario.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(53, 23)
        Me.lblUsuario.TabIndex = 52
        Me.lblUsuario.Text = "1120"
        Me.lblUsuario.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblUsuario.Visible = False
        '
        'tmrSaldo
        '
        Me.tmrSaldo.Interval = 1000
        '
        'lblFecha
        '
        Me.lblFecha.AutoSize = True
        Me.lblFecha.BackColor = System.Drawing.SystemColors.Desktop
        Me.lblFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFecha.ForeColor = System.Drawing.Color.White
        Me.lblFecha.Location = New System.Drawing.Point(891, 59)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(336, 29)
        Me.lblFecha.TabIndex = 66
        Me.lblFecha.Text = "viernes 29 de abril del 2019"
        '
        'lblFilasCarril
        '
        Me.lblFilasCarril.AutoSize = True
        Me.lblFilasCarril.BackColor = System.Drawing.Color.Transparent
        Me.lblFilasCarril.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilasCarril.ForeColor = System.Drawing.Color.Gold
        Me.lblFilasCarril.Location = New System.Drawing.Point(4, 64)
        Me.lblFilasCarril.Name = "lblFilasCarril"
        Me.lblFilasCarril.Size = New System.Drawing.Size(94, 28)
        Me.lblFilasCarril.TabIndex = 67
        Me.lblFilasCarril.Text = "esttaus"
        '
        'lblPlazaID
        '
        Me.lblPlazaID.AutoSize = True
        Me.lblPlazaID.BackColor = System.Drawing.SystemColors.Desktop
        Me.lblPlazaID.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlazaID.ForeColor = System.Drawing.Color.White
        Me.lblPlazaID.Location = New System.Drawing.Point(886, 0)
        Me.lblPlazaID.Name = "lblPlazaID"
        Me.lblPlazaID.Size = New System.Drawing.Size(21, 23)
        Me.lblPlazaID.TabIndex = 68
        Me.lblPlazaID.Text = "1"
        Me.lblPlazaID.Visible = False
        '
        'lblPlaza
        '
        Me.lblPlaza.AutoSize = True
        Me.lblPlaza.BackColor = System.Drawing.SystemColors.Desktop
        Me.lblPlaza.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlaza.ForeColor = System.Drawing.Color.White
        Me.lblPlaza.Location = New System.Drawing.Point(886, 13)
        Me.lblPlaza.Name = "lblPlaza"
        Me.lblPlaza.Size = New System.Drawing.Size(65, 23)
        Me.lblPlaza.TabIndex = 69
        Me.lblPlaza.Text = "Brisas"
        Me.lblPlaza.Visible = False
        '
        'btnNotificacionRetiro
        '
        Me.btnNotificacionRetiro.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnNotificacionRetiro.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNotificacionRetiro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNotificacionRetiro.ForeColor = System.Drawing.Color.White
        Me.btnNotificacionRetiro.Location = New System.Drawing.Point(1, 1)
        Me.btnNotificacionRetiro.Name = "btnNotificacionRetiro"
        Me.btnNotificacionRetiro.Size = New System.Drawing.Size(215, 45)
        Me.btnNotificacionRetiro.TabIndex = 73
        Me.btnNotificacionRetiro.Text = "Notificación Retiros"
        Me.btnNotificacionRetiro.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnNotificacionRetiro.UseVisualStyleBackColor = False
        '
        'btnAperturaCierre
        '
        Me.btnAperturaCierre.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAperturaCierre.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnAperturaCierre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAperturaCierre.ForeColor = System.Drawing.Color.White
        Me.btnAperturaCierre.Location = New System.Drawing.Point(216, 1)
        Me.btnAperturaCierre.Name = "btnAperturaCierre"
        Me.btnAperturaCierre.Size = New System.Drawing.Size(98, 45)
        Me.btnAperturaCierre.TabIndex = 74
        Me.btnAperturaCierre.Text = "Turno"
        Me.btnAperturaCierre.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnAperturaCierre.UseVisualStyleBackColor = False
        '
        'btnOperacionCarril
        '
        Me.btnOperacionCarril.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnOperacionCarril.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnOperacionCarril.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOperacionCarril.ForeColor = System.Drawing.Color.White
        Me.btnOperacionCarril.Location = New System.Drawing.Point(314, 1)
        Me.btnOperacionCarril.Name = "btnOperacionCarril"
        Me.btnOperacionCarril.Size = New System.Drawing.Size(98, 45)
        Me.btnOperacionCarril.TabIndex = 75
        Me.btnOperacionCarril.Text = "Carril"
        Me.btnOperacionCarril.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnOperacionCarril.UseVisualStyleBackColor = False
        '
        'btnSolicitudes
        '
        Me.btnSolicitudes.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSolicitudes.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnSolicitudes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSolicitudes.ForeColor = System.Drawing.Color.White
        Me.btnSolicitudes.Location = New System.Drawing.Point(412, 1)
        Me.btnSolicitudes.Name = "btnSolicitudes"
        Me.btnSolicitudes.Size = New System.Drawing.Size(138, 45)
        Me.btnSolicitudes.TabIndex = 76
        Me.btnSolicitudes.Text = "Pendientes"
        Me.btnSolicitudes.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSolicitudes.UseVisualStyleBackColor = False
        '
        'PanelOpciones
        '
        Me.PanelOpciones.Controls.Add(Me.btnEstatusDispositivos)
        Me.PanelOpciones.Controls.Add(Me.btnIncidencias)
        Me.PanelOpciones.Controls.Add(Me.btnCancelar)
        Me.PanelOpciones.Controls.Add(Me.btnAlarmas)
        Me.PanelOpciones.Controls.Add(Me.PictureSincronizar)
        Me.PanelOpciones.Controls.Add(Me.lblFecha)
        Me.PanelOpciones.Controls.Add(Me.lblPlazaID)
        Me.PanelOpciones.Controls.Add(Me.btnSolicitudes)
        Me.PanelOpciones.Controls.Add(Me.lblPlaza)
        Me.PanelOpciones.Controls.Add(Me.lblNombre)
        Me.PanelOpciones.Controls.Add(Me.lblUsuario)
        Me.PanelOpciones.Controls.Add(Me.btnOperacionCarril)
        Me.PanelOpciones.Controls.Add(Me.lblFilasCarril)
        Me.PanelOpciones.Controls.Add(Me.btnNotificacionRetiro)
        Me.PanelOpciones.Controls.Add(Me.btnAperturaCierre)
        Me.PanelOpciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelOpciones.Location = New System.Drawing.Point(0, 0)
        Me.PanelOpciones.Name = "PanelOpciones"
        Me.PanelOpciones.Size = New System.Drawing.Size(1303, 95)
        Me.PanelOpciones.TabIndex = 77
        '
        'btnEstatusDispositivos
        '
        Me.btnEstatusDispositivos.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnEstatusDispositivos.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnEstatusDispositivos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEstatusDispositivos.ForeColor = System.Drawing.Color.White
        Me.btnEstatusDispositivos.Location = New System.Drawing.Point(825, 1)
        Me.btnEstatusDispositivos.Name = "btnEstatusDispositivos"
        Me.btnEstatusDispositivos.Size = New System.Drawing.Size(143, 45)
        Me.btnEstatusDispositivos.TabIndex = 211
        Me.btnEstatusDispositivos.Text = "Dispositivos"
        Me.btnEstatusDispositivos.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnEstatusDispositivos.UseVisualStyleBackColor = False
        '
        'btnIncidencias
        '
        Me.btnIncidencias.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnIncidencias.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnIncidencias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIncidencias.ForeColor = System.Drawing.Color.White
        Me.btnIncidencias.Location = New System.Drawing.Point(692, 1)
        Me.btnIncidencias.Name = "btnIncidencias"
        Me.btnIncidencias.Size = New System.Drawing.Size(133, 45)
        Me.btnIncidencias.TabIndex = 210
        Me.btnIncidencias.Text = "Incidencias"
        Me.btnIncidencias.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnIncidencias.UseVisualStyleBackColor = False
        '
        'btnCancelar
        '
        Me.btnCancelar.BackColor = System.Drawing.Color.Gold
        Me.btnCancelar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelar.ForeColor = System.Drawing.Color.Navy
        Me.btnCancelar.Location = New System.Drawing.Point(1005, 1)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(114, 45)
        Me.btnCancelar.TabIndex = 209
        Me.btnCancelar.Text = "Reiniciar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnCancelar.UseVisualStyleBackColor = False
        '
        'btnAlarmas
        '
        Me.btnAlarmas.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAlarmas.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnAlarmas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAlarmas.ForeColor = System.Drawing.Color.White
        Me.btnAlarmas.Location = New System.Drawing.Point(547, 1)
        Me.btnAlarmas.Name = "btnAlarmas"
        Me.btnAlarmas.Size = New System.Drawing.Size(145, 45)
        Me.btnAlarmas.TabIndex = 208
        Me.btnAlarmas.Text = "Solicitud CR"
        Me.btnAlarmas.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnAlarmas.UseVisualStyleBackColor = False
        '
        'PictureSincronizar
        '
        Me.PictureSincronizar.BackColor = System.Drawing.SystemColors.Desktop
        Me.PictureSincronizar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureSincronizar.Location = New System.Drawing.Point(1186, 1)
        Me.PictureSincronizar.Name = "PictureSincronizar"
        Me.PictureSincronizar.Size = New System.Drawing.Size(78, 55)
        Me.PictureSincronizar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureSincronizar.TabIndex = 207
        Me.PictureSincronizar.TabStop = False
        '
        'tmrSincronizacion
        '
        Me.tmrSincronizacion.Interval = 1000
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Desktop
        Me.Panel1.Controls.Add(Me.dgvTurno)
        Me.Panel1.Controls.Add(Me.dgvIndidencias)
        Me.Panel1.Controls.Add(Me.dgvAlarmas)
        Me.Panel1.Controls.Add(Me.dgvNotificaciones)
        Me.Panel1.Controls.Add(Me.dgvCarril)
        Me.Panel1.Controls.Add(Me.dgvRetiros)
        Me.Panel1.Controls.Add(Me.dgvEstatusDispositivos)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 95)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1303, 488)
        Me.Panel1.TabIndex = 78
        '
        'dgvTurno
        '
        Me.dgvTurno.AllowUserToAddRows = False
        Me.dgvTurno.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvTurno.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvTurno.BackgroundColor = System.Drawing.Color.White
        Me.dgvTurno.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTurno.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.Turno, Me.Usuario, Me.Carril, Me.Sentido, Me.FechaInicio, Me.HoraInicio, Me.FechaFin, Me.dgvTurnooHoraFin, Me.Modo, Me.Estatus, Me.dgvAccion, Me.btnCierre, Me.Cuerpo})
        Me.dgvTurno.Location = New System.Drawing.Point(1, 0)
        Me.dgvTurno.Name = "dgvTurno"
        Me.dgvTurno.RowHeadersVisible = False
        Me.dgvTurno.RowHeadersWidth = 51
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvTurno.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvTurno.RowTemplate.Height = 40
        Me.dgvTurno.Size = New System.Drawing.Size(1301, 488)
        Me.dgvTurno.TabIndex = 217
        '
        'dgvIndidencias
        '
        Me.dgvIndidencias.AllowUserToAddRows = False
        Me.dgvIndidencias.AllowUserToDeleteRows = False
        Me.dgvIndidencias.AllowUserToResizeColumns = False
        Me.dgvIndidencias.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvIndidencias.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvIndidencias.BackgroundColor = System.Drawing.Color.White
        Me.dgvIndidencias.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvIndidencias.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvIndidencias.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IncidenciaID, Me.IncidenciaCarrilID, Me.IncidenciaCuerpo, Me.IncidenciaTurnoID, Me.IncidenciaUsuarioID, Me.IncidenciaFecha, Me.IncidenciaTipoID, Me.Incidencia_Incidecnia})
        Me.dgvIndidencias.GridColor = System.Drawing.Color.WhiteSmoke
        Me.dgvIndidencias.Location = New System.Drawing.Point(2, 0)
        Me.dgvIndidencias.Name = "dgvIndidencias"
        Me.dgvIndidencias.RowHeadersVisible = False
        Me.dgvIndidencias.RowHeadersWidth = 51
        Me.dgvIndidencias.RowTemplate.Height = 35
        Me.dgvIndidencias.Size = New System.Drawing.Size(1301, 488)
        Me.dgvIndidencias.TabIndex = 211
        '
        'dgvAlarmas
        '
        Me.dgvAlarmas.AllowUserToAddRows = False
        Me.dgvAlarmas.AllowUserToDeleteRows = False
        Me.dgvAlarmas.AllowUserToResizeColumns = False
        Me.dgvAlarmas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvAlarmas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvAlarmas.BackgroundColor = System.Drawing.Color.White
        Me.dgvAlarmas.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvAlarmas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAlarmas.GridColor = System.Drawing.Color.WhiteSmoke
        Me.dgvAlarmas.Location = New System.Drawing.Point(0, 0)
        Me.dgvAlarmas.Name = "dgvAlarmas"
        Me.dgvAlarmas.RowHeadersWidth = 51
        Me.dgvAlarmas.RowTemplate.Height = 35
        Me.dgvAlarmas.Size = New System.Drawing.Size(1303, 488)
        Me.dgvAlarmas.TabIndex = 209
        '
        'dgvNotificaciones
        '
        Me.dgvNotificaciones.AllowUserToAddRows = False
        Me.dgvNotificaciones.AllowUserToDeleteRows = False
        Me.dgvNotificaciones.AllowUserToResizeColumns = False
        Me.dgvNotificaciones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvNotificaciones.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvNotificaciones.BackgroundColor = System.Drawing.Color.White
        Me.dgvNotificaciones.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvNotificaciones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvNotificaciones.GridColor = System.Drawing.Color.White
        Me.dgvNotificaciones.Location = New System.Drawing.Point(2, 0)
        Me.dgvNotificaciones.Name = "dgvNotificaciones"
        Me.dgvNotificaciones.RowHeadersWidth = 51
        Me.dgvNotificaciones.RowTemplate.Height = 30
        Me.dgvNotificaciones.Size = New System.Drawing.Size(1301, 488)
        Me.dgvNotificaciones.TabIndex = 69
        '
        'dgvCarril
        '
        Me.dgvCarril.AllowUserToAddRows = False
        Me.dgvCarril.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvCarril.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvCarril.BackgroundColor = System.Drawing.Color.White
        Me.dgvCarril.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCarril.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.CTurno, Me.CUsuario, Me.CCarril, Me.CCuerpo, Me.CFechaInicio, Me.CHoraInicio, Me.dgvCarrilFechaFin, Me.carrilHoraFin, Me.dgvModoCarril, Me.dgvCarrilEstatus, Me.btnAccion, Me.FechaCierre, Me.dgvCuerpo})
        Me.dgvCarril.Location = New System.Drawing.Point(0, 0)
        Me.dgvCarril.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvCarril.Name = "dgvCarril"
        Me.dgvCarril.RowHeadersVisible = False
        Me.dgvCarril.RowHeadersWidth = 51
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvCarril.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvCarril.RowTemplate.Height = 40
        Me.dgvCarril.Size = New System.Drawing.Size(1313, 488)
        Me.dgvCarril.TabIndex = 67
        '
        'dgvRetiros
        '
        Me.dgvRetiros.AllowUserToAddRows = False
        Me.dgvRetiros.AllowUserToDeleteRows = False
        Me.dgvRetiros.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvRetiros.BackgroundColor = System.Drawing.Color.White
        Me.dgvRetiros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRetiros.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.btnRetiro})
        Me.dgvRetiros.Location = New System.Drawing.Point(0, 0)
        Me.dgvRetiros.Name = "dgvRetiros"
        Me.dgvRetiros.RowHeadersVisible = False
        Me.dgvRetiros.RowHeadersWidth = 51
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvRetiros.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvRetiros.RowTemplate.Height = 40
        Me.dgvRetiros.Size = New System.Drawing.Size(1303, 488)
        Me.dgvRetiros.TabIndex = 66
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn11.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn11.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 63
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn12.HeaderText = "Turno"
        Me.DataGridViewTextBoxColumn12.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Width = 96
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn13.HeaderText = "Usuario"
        Me.DataGridViewTextBoxColumn13.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn13.Width = 116
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn14.HeaderText = "Carril"
        Me.DataGridViewTextBoxColumn14.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 93
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn15.HeaderText = "Sentido"
        Me.DataGridViewTextBoxColumn15.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Width = 115
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn16.HeaderText = "FechaInicio"
        Me.DataGridViewTextBoxColumn16.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Width = 152
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn17.HeaderText = "HoraInicio"
        Me.DataGridViewTextBoxColumn17.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Width = 139
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn18.HeaderText = "FechaFin"
        Me.DataGridViewTextBoxColumn18.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Width = 131
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn19.HeaderText = "HoraFin"
        Me.DataGridViewTextBoxColumn19.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Width = 118
        '
        'btnRetiro
        '
        Me.btnRetiro.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.White
        Me.btnRetiro.DefaultCellStyle = DataGridViewCellStyle12
        Me.btnRetiro.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRetiro.HeaderText = "Accion"
        Me.btnRetiro.MinimumWidth = 6
        Me.btnRetiro.Name = "btnRetiro"
        Me.btnRetiro.ToolTipText = "Cerrar/AbrirTurno"
        Me.btnRetiro.Width = 84
        '
        'dgvEstatusDispositivos
        '
        Me.dgvEstatusDispositivos.AllowUserToAddRows = False
        Me.dgvEstatusDispositivos.AllowUserToDeleteRows = False
        Me.dgvEstatusDispositivos.AllowUserToResizeColumns = False
        Me.dgvEstatusDispositivos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvEstatusDispositivos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvEstatusDispositivos.BackgroundColor = System.Drawing.Color.White
        Me.dgvEstatusDispositivos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvEstatusDispositivos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEstatusDispositivos.GridColor = System.Drawing.Color.WhiteSmoke
        Me.dgvEstatusDispositivos.Location = New System.Drawing.Point(3, 0)
        Me.dgvEstatusDispositivos.Name = "dgvEstatusDispositivos"
        Me.dgvEstatusDispositivos.RowHeadersWidth = 51
        Me.dgvEstatusDispositivos.RowTemplate.Height = 35
        Me.dgvEstatusDispositivos.Size = New System.Drawing.Size(1300, 476)
        Me.dgvEstatusDispositivos.TabIndex = 212
        '
        'tmrVIgencia
        '
        Me.tmrVIgencia.Interval = 1000
        '
        'tmrEmail
        '
        Me.tmrEmail.Interval = 1000
        '
        'tmrSocket
        '
        Me.tmrSocket.Interval = 1000
        '
        'tmrServidor
        '
        Me.tmrServidor.Interval = 1000
        '
        'ID
        '
        Me.ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.ID.HeaderText = "ID"
        Me.ID.MinimumWidth = 6
        Me.ID.Name = "ID"
        Me.ID.Width = 63
        '
        'Turno
        '
        Me.Turno.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Turno.HeaderText = "Turno"
        Me.Turno.MinimumWidth = 6
        Me.Turno.Name = "Turno"
        Me.Turno.Width = 96
        '
        'Usuario
        '
        Me.Usuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Usuario.HeaderText = "Usuario"
        Me.Usuario.MinimumWidth = 6
        Me.Usuario.Name = "Usuario"
        Me.Usuario.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Usuario.Width = 116
        '
        'Carril
        '
        Me.Carril.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Carril.HeaderText = "Carril"
        Me.Carril.MinimumWidth = 6
        Me.Carril.Name = "Carril"
        Me.Carril.Width = 93
        '
        'Sentido
        '
        Me.Sentido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Sentido.HeaderText = "Sentido"
        Me.Sentido.MinimumWidth = 6
        Me.Sentido.Name = "Sentido"
        Me.Sentido.Width = 115
        '
        'FechaInicio
        '
        Me.FechaInicio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.FechaInicio.HeaderText = "FechaInicio"
        Me.FechaInicio.MinimumWidth = 6
        Me.FechaInicio.Name = "FechaInicio"
        Me.FechaInicio.Width = 152
        '
        'HoraInicio
        '
        Me.HoraInicio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.HoraInicio.HeaderText = "HoraInicio"
        Me.HoraInicio.MinimumWidth = 6
        Me.HoraInicio.Name = "HoraInicio"
        Me.HoraInicio.Width = 139
        '
        'FechaFin
        '
        Me.FechaFin.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.FechaFin.HeaderText = "FechaFin"
        Me.FechaFin.MinimumWidth = 6
        Me.FechaFin.Name = "FechaFin"
        Me.FechaFin.Width = 131
        '
        'dgvTurnooHoraFin
        '
        Me.dgvTurnooHoraFin.HeaderText = "HoraFin"
        Me.dgvTurnooHoraFin.MinimumWidth = 6
        Me.dgvTurnooHoraFin.Name = "dgvTurnooHoraFin"
        Me.dgvTurnooHoraFin.Width = 118
        '
        'Modo
        '
        Me.Modo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Modo.HeaderText = "Modo"
        Me.Modo.MinimumWidth = 6
        Me.Modo.Name = "Modo"
        Me.Modo.Width = 95
        '
        'Estatus
        '
        Me.Estatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Estatus.HeaderText = "Estatus"
        Me.Estatus.MinimumWidth = 6
        Me.Estatus.Name = "Estatus"
        Me.Estatus.Width = 114
        '
        'dgvAccion
        '
        Me.dgvAccion.HeaderText = "Accion"
        Me.dgvAccion.MinimumWidth = 6
        Me.dgvAccion.Name = "dgvAccion"
        Me.dgvAccion.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAccion.Width = 84
        '
        'btnCierre
        '
        Me.btnCierre.HeaderText = "Fin"
        Me.btnCierre.MinimumWidth = 6
        Me.btnCierre.Name = "btnCierre"
        Me.btnCierre.Width = 71
        '
        'Cuerpo
        '
        Me.Cuerpo.HeaderText = "Cuerpo"
        Me.Cuerpo.MinimumWidth = 6
        Me.Cuerpo.Name = "Cuerpo"
        Me.Cuerpo.Width = 112
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 63
        '
        'CTurno
        '
        Me.CTurno.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.CTurno.HeaderText = "Turno"
        Me.CTurno.MinimumWidth = 6
        Me.CTurno.Name = "CTurno"
        Me.CTurno.ReadOnly = True
        Me.CTurno.Width = 96
        '
        'CUsuario
        '
        Me.CUsuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CUsuario.HeaderText = "Usuario"
        Me.CUsuario.MinimumWidth = 6
        Me.CUsuario.Name = "CUsuario"
        Me.CUsuario.ReadOnly = True
        Me.CUsuario.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'CCarril
        '
        Me.CCarril.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.CCarril.HeaderText = "Carril"
        Me.CCarril.MinimumWidth = 6
        Me.CCarril.Name = "CCarril"
        Me.CCarril.ReadOnly = True
        Me.CCarril.Width = 93
        '
        'CCuerpo
        '
        Me.CCuerpo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.CCuerpo.HeaderText = "Sentido"
        Me.CCuerpo.MinimumWidth = 6
        Me.CCuerpo.Name = "CCuerpo"
        Me.CCuerpo.ReadOnly = True
        Me.CCuerpo.Width = 115
        '
        'CFechaInicio
        '
        Me.CFechaInicio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.CFechaInicio.HeaderText = "FechaInicio"
        Me.CFechaInicio.MinimumWidth = 6
        Me.CFechaInicio.Name = "CFechaInicio"
        Me.CFechaInicio.ReadOnly = True
        Me.CFechaInicio.Width = 152
        '
        'CHoraInicio
        '
        Me.CHoraInicio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.CHoraInicio.HeaderText = "HoraInicio"
        Me.CHoraInicio.MinimumWidth = 6
        Me.CHoraInicio.Name = "CHoraInicio"
        Me.CHoraInicio.ReadOnly = True
        Me.CHoraInicio.Width = 139
        '
        'dgvCarrilFechaFin
        '
        Me.dgvCarrilFechaFin.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.dgvCarrilFechaFin.HeaderText = "FechaFin"
        Me.dgvCarrilFechaFin.MinimumWidth = 6
        Me.dgvCarrilFechaFin.Name = "dgvCarrilFechaFin"
        Me.dgvCarrilFechaFin.ReadOnly = True
        Me.dgvCarrilFechaFin.Width = 131
        '
        'carrilHoraFin
        '
        Me.carrilHoraFin.HeaderText = "HoraFin"
        Me.carrilHoraFin.MinimumWidth = 6
        Me.carrilHoraFin.Name = "carrilHoraFin"
        Me.carrilHoraFin.Width = 118
        '
        'dgvModoCarril
        '
        Me.dgvModoCarril.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.dgvModoCarril.HeaderText = "Modo"
        Me.dgvModoCarril.MinimumWidth = 6
        Me.dgvModoCarril.Name = "dgvModoCarril"
        Me.dgvModoCarril.ReadOnly = True
        Me.dgvModoCarril.Width = 95
        '
        'dgvCarrilEstatus
        '
        Me.dgvCarrilEstatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.dgvCarrilEstatus.HeaderText = "Estatus"
        Me.dgvCarrilEstatus.MinimumWidth = 6
        Me.dgvCarrilEstatus.Name = "dgvCarrilEstatus"
        Me.dgvCarrilEstatus.ReadOnly = True
        Me.dgvCarrilEstatus.Width = 114
        '
        'btnAccion
        '
        Me.btnAccion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.btnAccion.HeaderText = "Accion"
        Me.btnAccion.MinimumWidth = 6
        Me.btnAccion.Name = "btnAccion"
        Me.btnAccion.ToolTipText = "Cerrar/AbrirTurno"
        Me.btnAccion.Width = 84
        '
        'FechaCierre
        '
        Me.FechaCierre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.FechaCierre.HeaderText = "ProximoCierre"
        Me.FechaCierre.MinimumWidth = 6
        Me.FechaCierre.Name = "FechaCierre"
        '
        'dgvCuerpo
        '
        Me.dgvCuerpo.HeaderText = "Cuerpo"
        Me.dgvCuerpo.MinimumWidth = 6
        Me.dgvCuerpo.Name = "dgvCuerpo"
        Me.dgvCuerpo.Width = 112
        '
        'IncidenciaID
        '
        Me.IncidenciaID.HeaderText = "ID"
        Me.IncidenciaID.MinimumWidth = 6
        Me.IncidenciaID.Name = "IncidenciaID"
        Me.IncidenciaID.Width = 63
        '
        'IncidenciaCarrilID
        '
        Me.IncidenciaCarrilID.HeaderText = "CarrilID"
        Me.IncidenciaCarrilID.MinimumWidth = 6
        Me.IncidenciaCarrilID.Name = "IncidenciaCarrilID"
        Me.IncidenciaCarrilID.Width = 115
        '
        'IncidenciaCuerpo
        '
        Me.IncidenciaCuerpo.HeaderText = "Sentido"
        Me.IncidenciaCuerpo.MinimumWidth = 6
        Me.IncidenciaCuerpo.Name = "IncidenciaCuerpo"
        Me.IncidenciaCuerpo.Width = 115
        '
        'IncidenciaTurnoID
        '
        Me.IncidenciaTurnoID.HeaderText = "TurnoID"
        Me.IncidenciaTurnoID.MinimumWidth = 6
        Me.IncidenciaTurnoID.Name = "IncidenciaTurnoID"
        Me.IncidenciaTurnoID.Width = 118
        '
        'IncidenciaUsuarioID
        '
        Me.IncidenciaUsuarioID.HeaderText = "UsuarioID"
        Me.IncidenciaUsuarioID.MinimumWidth = 6
        Me.IncidenciaUsuarioID.Name = "IncidenciaUsuarioID"
        Me.IncidenciaUsuarioID.Width = 138
        '
        'IncidenciaFecha
        '
        Me.IncidenciaFecha.HeaderText = "Fecha"
        Me.IncidenciaFecha.MinimumWidth = 6
        Me.IncidenciaFecha.Name = "IncidenciaFecha"
        Me.IncidenciaFecha.Width = 101
        '
        'IncidenciaTipoID
        '
        Me.IncidenciaTipoID.HeaderText = "Incidencia"
        Me.IncidenciaTipoID.MinimumWidth = 6
        Me.IncidenciaTipoID.Name = "IncidenciaTipoID"
        Me.IncidenciaTipoID.Width = 139
        '
        'Incidencia_Incidecnia
        '
        Me.Incidencia_Incidecnia.HeaderText = "Cuerpo"
        Me.Incidencia_Incidecnia.MinimumWidth = 6
        Me.Incidencia_Incidecnia.Name = "Incidencia_Incidecnia"
        Me.Incidencia_Incidecnia.Width = 112
        '
        'frmRemoto
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Desktop
        Me.ClientSize = New System.Drawing.Size(1303, 583)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelOpciones)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "frmRemoto"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.PanelOpciones.ResumeLayout(False)
        Me.PanelOpciones.PerformLayout()
        CType(Me.PictureSincronizar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvTurno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvIndidencias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAlarmas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvNotificaciones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCarril, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvRetiros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvEstatusDispositivos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
