<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlDGuard
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.lbl_layout = New System.Windows.Forms.ToolStripLabel()
        Me.bt_monitor = New System.Windows.Forms.ToolStripButton()
        Me.grid_cameras = New System.Windows.Forms.DataGridView()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.servidor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.grid_cameras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbl_layout, Me.bt_monitor})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(629, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'lbl_layout
        '
        Me.lbl_layout.Image = Global.Sollelin.My.Resources.Resources.cftv
        Me.lbl_layout.Name = "lbl_layout"
        Me.lbl_layout.Size = New System.Drawing.Size(60, 22)
        Me.lbl_layout.Text = "Layout:"
        '
        'bt_monitor
        '
        Me.bt_monitor.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.bt_monitor.Enabled = False
        Me.bt_monitor.Image = Global.Sollelin.My.Resources.Resources.d_guard_controle_remoto
        Me.bt_monitor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_monitor.Name = "bt_monitor"
        Me.bt_monitor.Size = New System.Drawing.Size(120, 22)
        Me.bt_monitor.Text = "Exibir no Monitor"
        Me.bt_monitor.ToolTipText = "Exibe o layout do cliente no monitor principal do D-Guard!"
        '
        'grid_cameras
        '
        Me.grid_cameras.AllowUserToAddRows = False
        Me.grid_cameras.AllowUserToDeleteRows = False
        Me.grid_cameras.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_cameras.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_cameras.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grid_cameras.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_cameras.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_cameras.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid_cameras.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grid_cameras.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.nome, Me.servidor, Me.status})
        Me.grid_cameras.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid_cameras.Location = New System.Drawing.Point(0, 25)
        Me.grid_cameras.MultiSelect = False
        Me.grid_cameras.Name = "grid_cameras"
        Me.grid_cameras.ReadOnly = True
        Me.grid_cameras.RowHeadersVisible = False
        Me.grid_cameras.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_cameras.Size = New System.Drawing.Size(629, 333)
        Me.grid_cameras.TabIndex = 0
        '
        'id
        '
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        '
        'nome
        '
        Me.nome.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nome.HeaderText = "Câmera"
        Me.nome.Name = "nome"
        Me.nome.ReadOnly = True
        '
        'servidor
        '
        Me.servidor.HeaderText = "Servidor"
        Me.servidor.Name = "servidor"
        Me.servidor.ReadOnly = True
        Me.servidor.Width = 150
        '
        'status
        '
        Me.status.HeaderText = "Status"
        Me.status.Name = "status"
        Me.status.ReadOnly = True
        Me.status.Width = 70
        '
        'ControlDGuard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grid_cameras)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "ControlDGuard"
        Me.Size = New System.Drawing.Size(629, 358)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.grid_cameras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents lbl_layout As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bt_monitor As System.Windows.Forms.ToolStripButton
    Friend WithEvents grid_cameras As System.Windows.Forms.DataGridView
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents servidor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents status As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
