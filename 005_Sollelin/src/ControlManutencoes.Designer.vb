<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlManutencoes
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
        Me.bt_nova_os = New System.Windows.Forms.ToolStripButton()
        Me.grid_manutencoes = New System.Windows.Forms.DataGridView()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.data_entrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.classe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.urgencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.status_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.detalhes = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.grid_manutencoes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bt_nova_os})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(629, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'bt_nova_os
        '
        Me.bt_nova_os.Image = Global.Sollelin.My.Resources.Resources.bt_manutencao
        Me.bt_nova_os.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_nova_os.Name = "bt_nova_os"
        Me.bt_nova_os.Size = New System.Drawing.Size(150, 22)
        Me.bt_nova_os.Text = "Nova Ordem de Serviço"
        Me.bt_nova_os.ToolTipText = "Abre uma nova ordem de serviço para o cliente!"
        '
        'grid_manutencoes
        '
        Me.grid_manutencoes.AllowUserToAddRows = False
        Me.grid_manutencoes.AllowUserToDeleteRows = False
        Me.grid_manutencoes.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_manutencoes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_manutencoes.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grid_manutencoes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_manutencoes.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_manutencoes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid_manutencoes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grid_manutencoes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.data_entrada, Me.classe, Me.urgencia, Me.status_, Me.nome, Me.detalhes})
        Me.grid_manutencoes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid_manutencoes.Location = New System.Drawing.Point(0, 25)
        Me.grid_manutencoes.MultiSelect = False
        Me.grid_manutencoes.Name = "grid_manutencoes"
        Me.grid_manutencoes.ReadOnly = True
        Me.grid_manutencoes.RowHeadersVisible = False
        Me.grid_manutencoes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_manutencoes.Size = New System.Drawing.Size(629, 333)
        Me.grid_manutencoes.TabIndex = 0
        '
        'id
        '
        Me.id.HeaderText = "OS"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Width = 50
        '
        'data_entrada
        '
        Me.data_entrada.HeaderText = "Entrada"
        Me.data_entrada.Name = "data_entrada"
        Me.data_entrada.ReadOnly = True
        Me.data_entrada.Width = 110
        '
        'classe
        '
        Me.classe.HeaderText = "Classe"
        Me.classe.Name = "classe"
        Me.classe.ReadOnly = True
        '
        'urgencia
        '
        Me.urgencia.HeaderText = "Urgência"
        Me.urgencia.Name = "urgencia"
        Me.urgencia.ReadOnly = True
        Me.urgencia.Width = 60
        '
        'status_
        '
        Me.status_.HeaderText = "Status"
        Me.status_.Name = "status_"
        Me.status_.ReadOnly = True
        '
        'nome
        '
        Me.nome.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nome.HeaderText = "Descrição"
        Me.nome.Name = "nome"
        Me.nome.ReadOnly = True
        '
        'detalhes
        '
        Me.detalhes.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.detalhes.HeaderText = ""
        Me.detalhes.Name = "detalhes"
        Me.detalhes.ReadOnly = True
        Me.detalhes.Text = "Detalhes"
        Me.detalhes.ToolTipText = "Abre os detalhes da ordem de serviço!"
        Me.detalhes.UseColumnTextForButtonValue = True
        Me.detalhes.Width = 70
        '
        'ControlManutencoes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grid_manutencoes)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "ControlManutencoes"
        Me.Size = New System.Drawing.Size(629, 358)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.grid_manutencoes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents bt_nova_os As System.Windows.Forms.ToolStripButton
    Friend WithEvents grid_manutencoes As System.Windows.Forms.DataGridView
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents data_entrada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents classe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents urgencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents status_ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents detalhes As System.Windows.Forms.DataGridViewButtonColumn
End Class
