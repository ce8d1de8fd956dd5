<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDetalleDispositivos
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
        Me.dgvDetalleDispositivo = New System.Windows.Forms.DataGridView()
        Me.btnCerrar = New System.Windows.Forms.Button()
        Me.lblAlarma = New System.Windows.Forms.Label()
        CType(Me.dgvDetalleDispositivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvDetalleDispositivo
        '
        Me.dgvDetalleDispositivo.BackgroundColor = System.Drawing.Color.White
        Me.dgvDetalleDispositivo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDetalleDispositivo.Location = New System.Drawing.Point(12, 65)
        Me.dgvDetalleDispositivo.Name = "dgvDetalleDispositivo"
        Me.dgvDetalleDispositivo.RowHeadersVisible = False
        Me.dgvDetalleDispositivo.RowHeadersWidth = 51
        Me.dgvDetalleDispositivo.RowTemplate.Height = 24
        Me.dgvDetalleDispositivo.Size = New System.Drawing.Size(1014, 411)
        Me.dgvDetalleDispositivo.TabIndex = 0
        '
        'btnCerrar
        '
        Me.btnCerrar.BackColor = System.Drawing.Color.Red
        Me.btnCerrar.FlatAppearance.BorderSize = 0
        Me.btnCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCerrar.ForeColor = System.Drawing.Color.White
        Me.btnCerrar.Location = New System.Drawing.Point(902, 496)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(124, 51)
        Me.btnCerrar.TabIndex = 1
        Me.btnCerrar.Text = "Cerrar"
        Me.btnCerrar.UseVisualStyleBackColor = False
        '
        'lblAlarma
        '
        Me.lblAlarma.AutoSize = True
        Me.lblAlarma.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlarma.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblAlarma.Location = New System.Drawing.Point(22, 26)
        Me.lblAlarma.Name = "lblAlarma"
        Me.lblAlarma.Size = New System.Drawing.Size(71, 25)
        Me.lblAlarma.TabIndex = 2
        Me.lblAlarma.Text = "alarma"
        '
        'frmDetalleDispositivos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1045, 559)
        Me.Controls.Add(Me.lblAlarma)
        Me.Controls.Add(Me.btnCerrar)
        Me.Controls.Add(Me.dgvDetalleDispositivo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDetalleDispositivos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmDetalleDispositivos"
        CType(Me.dgvDetalleDispositivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvDetalleDispositivo As DataGridView
    Friend WithEvents btnCerrar As Button
    Friend WithEvents lblAlarma As Label
End Class
