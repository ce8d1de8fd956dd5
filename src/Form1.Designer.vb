<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvTurno = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Turno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Carril = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cuerpo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaInicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HoraInicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaFin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvTurnooHoraFin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Modo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvAccion = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.btnCierre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvTurno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvTurno
        '
        Me.dgvTurno.AllowUserToAddRows = False
        Me.dgvTurno.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvTurno.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvTurno.BackgroundColor = System.Drawing.Color.White
        Me.dgvTurno.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTurno.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.Turno, Me.Usuario, Me.Carril, Me.Cuerpo, Me.FechaInicio, Me.HoraInicio, Me.FechaFin, Me.dgvTurnooHoraFin, Me.Modo, Me.Estatus, Me.dgvAccion, Me.btnCierre})
        Me.dgvTurno.Location = New System.Drawing.Point(35, 58)
        Me.dgvTurno.Name = "dgvTurno"
        Me.dgvTurno.RowHeadersVisible = False
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvTurno.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvTurno.RowTemplate.Height = 40
        Me.dgvTurno.Size = New System.Drawing.Size(1301, 488)
        Me.dgvTurno.TabIndex = 216
        '
        'ID
        '
        Me.ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.Width = 50
        '
        'Turno
        '
        Me.Turno.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Turno.HeaderText = "Turno"
        Me.Turno.Name = "Turno"
        Me.Turno.Width = 75
        '
        'Usuario
        '
        Me.Usuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Usuario.HeaderText = "Usuario"
        Me.Usuario.Name = "Usuario"
        Me.Usuario.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Usuario.Width = 86
        '
        'Carril
        '
        Me.Carril.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Carril.HeaderText = "Carril"
        Me.Carril.Name = "Carril"
        Me.Carril.Width = 70
        '
        'Cuerpo
        '
        Me.Cuerpo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Cuerpo.HeaderText = "Cuerpo"
        Me.Cuerpo.Name = "Cuerpo"
        Me.Cuerpo.Width = 83
        '
        'FechaInicio
        '
        Me.FechaInicio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.FechaInicio.HeaderText = "FechaInicio"
        Me.FechaInicio.Name = "FechaInicio"
        Me.FechaInicio.Width = 108
        '
        'HoraInicio
        '
        Me.HoraInicio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.HoraInicio.HeaderText = "HoraInicio"
        Me.HoraInicio.Name = "HoraInicio"
        '
        'FechaFin
        '
        Me.FechaFin.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.FechaFin.HeaderText = "FechaFin"
        Me.FechaFin.Name = "FechaFin"
        Me.FechaFin.Width = 95
        '
        'dgvTurnooHoraFin
        '
        Me.dgvTurnooHoraFin.HeaderText = "HoraFin"
        Me.dgvTurnooHoraFin.Name = "dgvTurnooHoraFin"
        Me.dgvTurnooHoraFin.Width = 87
        '
        'Modo
        '
        Me.Modo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Modo.HeaderText = "Modo"
        Me.Modo.Name = "Modo"
        Me.Modo.Width = 72
        '
        'Estatus
        '
        Me.Estatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Estatus.HeaderText = "Estatus"
        Me.Estatus.Name = "Estatus"
        Me.Estatus.Width = 84
        '
        'dgvAccion
        '
        Me.dgvAccion.HeaderText = "Accion"
        Me.dgvAccion.Name = "dgvAccion"
        Me.dgvAccion.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAccion.Width = 56
        '
        'btnCierre
        '
        Me.btnCierre.HeaderText = "Fin"
        Me.btnCierre.Name = "btnCierre"
        Me.btnCierre.Width = 56
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1300, 450)
        Me.Controls.Add(Me.dgvTurno)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.dgvTurno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgvTurno As DataGridView
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents Turno As DataGridViewTextBoxColumn
    Friend WithEvents Usuario As DataGridViewTextBoxColumn
    Friend WithEvents Carril As DataGridViewTextBoxColumn
    Friend WithEvents Cuerpo As DataGridViewTextBoxColumn
    Friend WithEvents FechaInicio As DataGridViewTextBoxColumn
    Friend WithEvents HoraInicio As DataGridViewTextBoxColumn
    Friend WithEvents FechaFin As DataGridViewTextBoxColumn
    Friend WithEvents dgvTurnooHoraFin As DataGridViewTextBoxColumn
    Friend WithEvents Modo As DataGridViewTextBoxColumn
    Friend WithEvents Estatus As DataGridViewTextBoxColumn
    Friend WithEvents dgvAccion As DataGridViewButtonColumn
    Friend WithEvents btnCierre As DataGridViewTextBoxColumn
End Class
