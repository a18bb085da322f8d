<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ocorrencia_portaria_morador
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.mnu_pesquisar_usuario = New System.Windows.Forms.ToolStripButton()
        Me.tipo_n_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.grid_telefones_usuario = New System.Windows.Forms.DataGridView()
        Me.endereco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.funcao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.usuario_numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mnu_limpa_parametro = New System.Windows.Forms.ToolStripButton()
        Me.usuario_ = New System.Windows.Forms.DataGridViewImageColumn()
        Me.importancia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_usuarios = New System.Windows.Forms.DataGridView()
        Me.nome_user = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SplitContainer5 = New System.Windows.Forms.SplitContainer()
        Me.lbl_status_busca_usuario = New System.Windows.Forms.ToolStripLabel()
        Me.p_status_busca = New System.Windows.Forms.ToolStripProgressBar()
        Me.txt_parametro_busca_usuarios = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        CType(Me.grid_telefones_usuario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grid_usuarios, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer5.Panel1.SuspendLayout()
        Me.SplitContainer5.Panel2.SuspendLayout()
        Me.SplitContainer5.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnu_pesquisar_usuario
        '
        Me.mnu_pesquisar_usuario.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnu_pesquisar_usuario.Image = My.Resources.Resources.bt_buscar_usuario
        Me.mnu_pesquisar_usuario.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnu_pesquisar_usuario.Name = "mnu_pesquisar_usuario"
        Me.mnu_pesquisar_usuario.Size = New System.Drawing.Size(23, 22)
        Me.mnu_pesquisar_usuario.Text = "Clique aqui para buscar um usario ou contato deste cliente!"
        '
        'tipo_n_
        '
        Me.tipo_n_.HeaderText = "tipo_n_"
        Me.tipo_n_.Name = "tipo_n_"
        Me.tipo_n_.ReadOnly = True
        Me.tipo_n_.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Nº. Telefone"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 120
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn5.HeaderText = "Descrição"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = ""
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Width = 20
        '
        'grid_telefones_usuario
        '
        Me.grid_telefones_usuario.AllowUserToAddRows = False
        Me.grid_telefones_usuario.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grid_telefones_usuario.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_telefones_usuario.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.grid_telefones_usuario.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_telefones_usuario.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_telefones_usuario.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid_telefones_usuario.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_telefones_usuario.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewImageColumn1, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.tipo_n_})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_telefones_usuario.DefaultCellStyle = DataGridViewCellStyle3
        Me.grid_telefones_usuario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid_telefones_usuario.Location = New System.Drawing.Point(0, 0)
        Me.grid_telefones_usuario.MultiSelect = False
        Me.grid_telefones_usuario.Name = "grid_telefones_usuario"
        Me.grid_telefones_usuario.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_telefones_usuario.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grid_telefones_usuario.RowHeadersVisible = False
        Me.grid_telefones_usuario.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.grid_telefones_usuario.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Silver
        Me.grid_telefones_usuario.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_telefones_usuario.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_telefones_usuario.Size = New System.Drawing.Size(297, 417)
        Me.grid_telefones_usuario.TabIndex = 3
        '
        'endereco
        '
        Me.endereco.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.endereco.HeaderText = "Endereço"
        Me.endereco.Name = "endereco"
        Me.endereco.ReadOnly = True
        Me.endereco.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.endereco.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'funcao
        '
        Me.funcao.HeaderText = "Funç/Parentesco"
        Me.funcao.Name = "funcao"
        Me.funcao.ReadOnly = True
        Me.funcao.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.funcao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'usuario_numero
        '
        Me.usuario_numero.HeaderText = ""
        Me.usuario_numero.Name = "usuario_numero"
        Me.usuario_numero.ReadOnly = True
        Me.usuario_numero.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.usuario_numero.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.usuario_numero.Width = 30
        '
        'mnu_limpa_parametro
        '
        Me.mnu_limpa_parametro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnu_limpa_parametro.Image = My.Resources.Resources.bt_cancela_32
        Me.mnu_limpa_parametro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnu_limpa_parametro.Name = "mnu_limpa_parametro"
        Me.mnu_limpa_parametro.Size = New System.Drawing.Size(23, 22)
        Me.mnu_limpa_parametro.Text = "limpar"
        Me.mnu_limpa_parametro.ToolTipText = "Clique para limpar o parametro de busca"
        Me.mnu_limpa_parametro.Visible = False
        '
        'usuario_
        '
        Me.usuario_.HeaderText = ""
        Me.usuario_.Name = "usuario_"
        Me.usuario_.ReadOnly = True
        Me.usuario_.Width = 20
        '
        'importancia
        '
        Me.importancia.HeaderText = "APTO"
        Me.importancia.Name = "importancia"
        Me.importancia.ReadOnly = True
        Me.importancia.Width = 40
        '
        'id
        '
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        '
        'grid_usuarios
        '
        Me.grid_usuarios.AllowUserToAddRows = False
        Me.grid_usuarios.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grid_usuarios.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grid_usuarios.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.grid_usuarios.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_usuarios.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_usuarios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grid_usuarios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_usuarios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.importancia, Me.nome_user, Me.usuario_, Me.usuario_numero, Me.funcao, Me.endereco})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_usuarios.DefaultCellStyle = DataGridViewCellStyle7
        Me.grid_usuarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid_usuarios.Location = New System.Drawing.Point(0, 0)
        Me.grid_usuarios.MultiSelect = False
        Me.grid_usuarios.Name = "grid_usuarios"
        Me.grid_usuarios.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_usuarios.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grid_usuarios.RowHeadersVisible = False
        Me.grid_usuarios.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.grid_usuarios.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Silver
        Me.grid_usuarios.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_usuarios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_usuarios.Size = New System.Drawing.Size(591, 417)
        Me.grid_usuarios.TabIndex = 3
        '
        'nome_user
        '
        Me.nome_user.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nome_user.HeaderText = "Nome"
        Me.nome_user.Name = "nome_user"
        Me.nome_user.ReadOnly = True
        '
        'SplitContainer5
        '
        Me.SplitContainer5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer5.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainer5.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainer5.Name = "SplitContainer5"
        '
        'SplitContainer5.Panel1
        '
        Me.SplitContainer5.Panel1.Controls.Add(Me.grid_usuarios)
        Me.SplitContainer5.Panel1MinSize = 400
        '
        'SplitContainer5.Panel2
        '
        Me.SplitContainer5.Panel2.Controls.Add(Me.grid_telefones_usuario)
        Me.SplitContainer5.Panel2MinSize = 80
        Me.SplitContainer5.Size = New System.Drawing.Size(892, 417)
        Me.SplitContainer5.SplitterDistance = 591
        Me.SplitContainer5.TabIndex = 16
        '
        'lbl_status_busca_usuario
        '
        Me.lbl_status_busca_usuario.Name = "lbl_status_busca_usuario"
        Me.lbl_status_busca_usuario.Size = New System.Drawing.Size(0, 22)
        '
        'p_status_busca
        '
        Me.p_status_busca.Name = "p_status_busca"
        Me.p_status_busca.Size = New System.Drawing.Size(100, 22)
        Me.p_status_busca.Visible = False
        '
        'txt_parametro_busca_usuarios
        '
        Me.txt_parametro_busca_usuarios.Name = "txt_parametro_busca_usuarios"
        Me.txt_parametro_busca_usuarios.Size = New System.Drawing.Size(350, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripLabel2.Text = "Busca Morador:"
        '
        'ToolStrip4
        '
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.txt_parametro_busca_usuarios, Me.mnu_limpa_parametro, Me.mnu_pesquisar_usuario, Me.p_status_busca, Me.lbl_status_busca_usuario})
        Me.ToolStrip4.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(892, 25)
        Me.ToolStrip4.TabIndex = 15
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'Form_ocorrencia_portaria_morador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(892, 442)
        Me.Controls.Add(Me.SplitContainer5)
        Me.Controls.Add(Me.ToolStrip4)
        Me.Name = "Form_ocorrencia_portaria_morador"
        Me.Text = "Form_ocorrencia_portaria_morador"
        CType(Me.grid_telefones_usuario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grid_usuarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer5.Panel1.ResumeLayout(False)
        Me.SplitContainer5.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer5.ResumeLayout(False)
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnu_pesquisar_usuario As ToolStripButton
    Friend WithEvents tipo_n_ As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn
    Friend WithEvents grid_telefones_usuario As DataGridView
    Friend WithEvents endereco As DataGridViewTextBoxColumn
    Friend WithEvents funcao As DataGridViewTextBoxColumn
    Friend WithEvents usuario_numero As DataGridViewTextBoxColumn
    Friend WithEvents mnu_limpa_parametro As ToolStripButton
    Friend WithEvents usuario_ As DataGridViewImageColumn
    Friend WithEvents importancia As DataGridViewTextBoxColumn
    Friend WithEvents id As DataGridViewTextBoxColumn
    Friend WithEvents grid_usuarios As DataGridView
    Friend WithEvents nome_user As DataGridViewTextBoxColumn
    Friend WithEvents SplitContainer5 As SplitContainer
    Friend WithEvents lbl_status_busca_usuario As ToolStripLabel
    Friend WithEvents p_status_busca As ToolStripProgressBar
    Friend WithEvents txt_parametro_busca_usuarios As ToolStripTextBox
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents ToolStrip4 As ToolStrip
End Class
