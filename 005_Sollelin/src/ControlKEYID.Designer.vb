<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlKEYID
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
        Me.grid_dispositivos = New System.Windows.Forms.DataGridView()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.modelo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ultima_comunicacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.abrir_porta = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.bloquear = New System.Windows.Forms.DataGridViewButtonColumn()
        CType(Me.grid_dispositivos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grid_dispositivos
        '
        Me.grid_dispositivos.AllowUserToAddRows = False
        Me.grid_dispositivos.AllowUserToDeleteRows = False
        Me.grid_dispositivos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_dispositivos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_dispositivos.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grid_dispositivos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_dispositivos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_dispositivos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid_dispositivos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grid_dispositivos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.descricao, Me.modelo, Me.status, Me.ultima_comunicacao, Me.abrir_porta, Me.bloquear})
        Me.grid_dispositivos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid_dispositivos.Location = New System.Drawing.Point(0, 0)
        Me.grid_dispositivos.MultiSelect = False
        Me.grid_dispositivos.Name = "grid_dispositivos"
        Me.grid_dispositivos.ReadOnly = True
        Me.grid_dispositivos.RowHeadersVisible = False
        Me.grid_dispositivos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_dispositivos.Size = New System.Drawing.Size(629, 358)
        Me.grid_dispositivos.TabIndex = 0
        '
        'id
        '
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        '
        'descricao
        '
        Me.descricao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.descricao.HeaderText = "Dispositivo"
        Me.descricao.Name = "descricao"
        Me.descricao.ReadOnly = True
        '
        'modelo
        '
        Me.modelo.HeaderText = "Modelo"
        Me.modelo.Name = "modelo"
        Me.modelo.ReadOnly = True
        '
        'status
        '
        Me.status.HeaderText = "Status"
        Me.status.Name = "status"
        Me.status.ReadOnly = True
        Me.status.Width = 70
        '
        'ultima_comunicacao
        '
        Me.ultima_comunicacao.HeaderText = "Última Comunicação"
        Me.ultima_comunicacao.Name = "ultima_comunicacao"
        Me.ultima_comunicacao.ReadOnly = True
        Me.ultima_comunicacao.Width = 120
        '
        'abrir_porta
        '
        Me.abrir_porta.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.abrir_porta.HeaderText = ""
        Me.abrir_porta.Name = "abrir_porta"
        Me.abrir_porta.ReadOnly = True
        Me.abrir_porta.Text = "Abrir Porta"
        Me.abrir_porta.ToolTipText = "Envia o comando de abertura da porta!"
        Me.abrir_porta.UseColumnTextForButtonValue = True
        Me.abrir_porta.Width = 80
        '
        'bloquear
        '
        Me.bloquear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bloquear.HeaderText = ""
        Me.bloquear.Name = "bloquear"
        Me.bloquear.ReadOnly = True
        Me.bloquear.Text = "Bloquear"
        Me.bloquear.ToolTipText = "Bloqueia o dispositivo!"
        Me.bloquear.UseColumnTextForButtonValue = True
        Me.bloquear.Width = 80
        '
        'ControlKEYID
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grid_dispositivos)
        Me.Name = "ControlKEYID"
        Me.Size = New System.Drawing.Size(629, 358)
        CType(Me.grid_dispositivos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grid_dispositivos As System.Windows.Forms.DataGridView
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents modelo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ultima_comunicacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents abrir_porta As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents bloquear As System.Windows.Forms.DataGridViewButtonColumn
End Class
