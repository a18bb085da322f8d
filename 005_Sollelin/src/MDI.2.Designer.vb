Partial Class MDI
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDI))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lbl_razao_social.AutoSize = True
        Me.lbl_razao_social.Location = New System.Drawing.Point(4, 34)
        Me.lbl_razao_social.Name = "lbl_razao_social"
        Me.lbl_razao_social.Size = New System.Drawing.Size(85, 13)
        Me.lbl_razao_social.TabIndex = 1
        Me.lbl_razao_social.Text = "RAZÃO SOCIAL"
        '
        'lbl_nome_fantasia
        '
        Me.lbl_nome_fantasia.AutoSize = True
        Me.lbl_nome_fantasia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_nome_fantasia.Location = New System.Drawing.Point(4, 6)
        Me.lbl_nome_fantasia.Name = "lbl_nome_fantasia"
        Me.lbl_nome_fantasia.Size = New System.Drawing.Size(107, 13)
        Me.lbl_nome_fantasia.TabIndex = 0
        Me.lbl_nome_fantasia.Text = "NOME FANTASIA"
        '
        'MyPanel5
        '
        Me.MyPanel5.Controls.Add(Me.lbl_senha_instalador)
        Me.MyPanel5.Controls.Add(Me.lbl_senha_master)
        Me.MyPanel5.Controls.Add(Me.link_central)
        Me.MyPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel5.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel5.Name = "MyPanel5"
        Me.MyPanel5.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel5.Size = New System.Drawing.Size(240, 54)
        Me.MyPanel5.TabIndex = 0
        '
        'lbl_senha_instalador
        '
        Me.lbl_senha_instalador.AutoSize = True
        Me.lbl_senha_instalador.Location = New System.Drawing.Point(105, 37)
        Me.lbl_senha_instalador.Name = "lbl_senha_instalador"
        Me.lbl_senha_instalador.Size = New System.Drawing.Size(115, 13)
        Me.lbl_senha_instalador.TabIndex = 2
        Me.lbl_senha_instalador.Text = "INSTALADOR:000000"
        '
        'lbl_senha_master
        '
        Me.lbl_senha_master.AutoSize = True
        Me.lbl_senha_master.Location = New System.Drawing.Point(4, 37)
        Me.lbl_senha_master.Name = "lbl_senha_master"
        Me.lbl_senha_master.Size = New System.Drawing.Size(82, 13)
        Me.lbl_senha_master.TabIndex = 1
        Me.lbl_senha_master.Text = "MASTER: 1234"
        '
        'link_central
        '
        Me.link_central.AutoSize = True
        Me.link_central.Location = New System.Drawing.Point(4, 6)
        Me.link_central.Name = "link_central"
        Me.link_central.Size = New System.Drawing.Size(101, 13)
        Me.link_central.TabIndex = 0
        Me.link_central.TabStop = True
        Me.link_central.Text = "CENTRAL - AJUDA"
        '
        'MyPanel3
        '
        Me.MyPanel3.Controls.Add(Me.lbl_cadastro_conta)
        Me.MyPanel3.Controls.Add(Me.lbl_IDCliente)
        Me.MyPanel3.Controls.Add(Me.pic_edita_direto)
        Me.MyPanel3.Controls.Add(Me.Label69)
        Me.MyPanel3.Controls.Add(Me.lbl_cadastro_grupo_sub)
        Me.MyPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel3.Location = New System.Drawing.Point(3, 3)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel3.Size = New System.Drawing.Size(169, 54)
        Me.MyPanel3.TabIndex = 1
        '
        'lbl_cadastro_conta
        '
        Me.lbl_cadastro_conta.AutoSize = True
        Me.lbl_cadastro_conta.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_cadastro_conta.Location = New System.Drawing.Point(53, 33)
        Me.lbl_cadastro_conta.Name = "lbl_cadastro_conta"
        Me.lbl_cadastro_conta.Size = New System.Drawing.Size(44, 17)
        Me.lbl_cadastro_conta.TabIndex = 2
        Me.lbl_cadastro_conta.Text = "0000"
        '
        'lbl_IDCliente
        '
        Me.lbl_IDCliente.AutoSize = True
        Me.lbl_IDCliente.Location = New System.Drawing.Point(150, 3)
        Me.lbl_IDCliente.Name = "lbl_IDCliente"
        Me.lbl_IDCliente.Size = New System.Drawing.Size(13, 13)
        Me.lbl_IDCliente.TabIndex = 4
        Me.lbl_IDCliente.Text = "0"
        Me.lbl_IDCliente.Visible = False
        '
        'pic_edita_direto
        '
        Me.pic_edita_direto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pic_edita_direto.Image = My.Resources.Resources.bt_editar_cadastro_32
        Me.pic_edita_direto.Location = New System.Drawing.Point(139, 26)
        Me.pic_edita_direto.Name = "pic_edita_direto"
        Me.pic_edita_direto.Size = New System.Drawing.Size(28, 26)
        Me.pic_edita_direto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_edita_direto.TabIndex = 3
        Me.pic_edita_direto.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pic_edita_direto, "Clique aqui para acessar o cadastro!")
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(4, 35)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(47, 13)
        Me.Label69.TabIndex = 1
        Me.Label69.Text = "CONTA:"
        '
        'lbl_cadastro_grupo_sub
        '
        Me.lbl_cadastro_grupo_sub.AutoSize = True
        Me.lbl_cadastro_grupo_sub.Location = New System.Drawing.Point(4, 5)
        Me.lbl_cadastro_grupo_sub.Name = "lbl_cadastro_grupo_sub"
        Me.lbl_cadastro_grupo_sub.Size = New System.Drawing.Size(116, 13)
        Me.lbl_cadastro_grupo_sub.TabIndex = 0
        Me.lbl_cadastro_grupo_sub.Text = "GRUPO - SUBGRUPO"
        '
        'MyPanel_controle_remoto
        '
        Me.MyPanel_controle_remoto.Controls.Add(Me.Pic_relatorios_rapido)
        Me.MyPanel_controle_remoto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel_controle_remoto.Location = New System.Drawing.Point(828, 3)
        Me.MyPanel_controle_remoto.Name = "MyPanel_controle_remoto"
        Me.MyPanel_controle_remoto.Size = New System.Drawing.Size(44, 54)
        Me.MyPanel_controle_remoto.TabIndex = 2
        '
        'Pic_relatorios_rapido
        '
        Me.Pic_relatorios_rapido.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_relatorios_rapido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pic_relatorios_rapido.Image = My.Resources.Resources.busca_relatorios
        Me.Pic_relatorios_rapido.Location = New System.Drawing.Point(0, 0)
        Me.Pic_relatorios_rapido.Name = "Pic_relatorios_rapido"
        Me.Pic_relatorios_rapido.Size = New System.Drawing.Size(44, 54)
        Me.Pic_relatorios_rapido.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic_relatorios_rapido.TabIndex = 0
        Me.Pic_relatorios_rapido.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Pic_relatorios_rapido, "Clique aqui para acessar o relatório rápido!")
        '
        'TabControl_cadastro
        '
        Me.TabControl_cadastro.Controls.Add(Me.TabPage_usuarios)
        Me.TabControl_cadastro.Controls.Add(Me.TabPage_diaro_cliente)
        Me.TabControl_cadastro.Controls.Add(Me.TabPage_historico)
        Me.TabControl_cadastro.Controls.Add(Me.TabPage_fotos)
        Me.TabControl_cadastro.Controls.Add(Me.TabPage_plantas)
        Me.TabControl_cadastro.Controls.Add(Me.TabPage_notas)
        Me.TabControl_cadastro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl_cadastro.Location = New System.Drawing.Point(3, 239)
        Me.TabControl_cadastro.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TabControl_cadastro.Name = "TabControl_cadastro"
        Me.TabControl_cadastro.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl_cadastro.SelectedIndex = 0
        Me.TabControl_cadastro.Size = New System.Drawing.Size(872, 197)
        Me.TabControl_cadastro.TabIndex = 4
        '
        'TabPage_usuarios
        '
        Me.TabPage_usuarios.Controls.Add(Me.MyPanel18)
        Me.TabPage_usuarios.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_usuarios.Name = "TabPage_usuarios"
        Me.TabPage_usuarios.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_usuarios.Size = New System.Drawing.Size(864, 171)
        Me.TabPage_usuarios.TabIndex = 1
        Me.TabPage_usuarios.Text = "Usuários/Contatos"
        Me.TabPage_usuarios.UseVisualStyleBackColor = True
        '
        'MyPanel18
        '
        Me.MyPanel18.Controls.Add(Me.SplitContainer_usuario)
        Me.MyPanel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel18.Location = New System.Drawing.Point(3, 3)
        Me.MyPanel18.Name = "MyPanel18"
        Me.MyPanel18.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel18.Size = New System.Drawing.Size(858, 165)
        Me.MyPanel18.TabIndex = 0
        '
        'SplitContainer_usuario
        '
        Me.SplitContainer_usuario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_usuario.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer_usuario.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainer_usuario.Name = "SplitContainer_usuario"
        '
        'SplitContainer_usuario.Panel1
        '
        Me.SplitContainer_usuario.Panel1.Controls.Add(Me.grid_usuarios)
        Me.SplitContainer_usuario.Panel1.Controls.Add(Me.ToolStrip_usuarios)
        Me.SplitContainer_usuario.Panel1MinSize = 200
        '
        'SplitContainer_usuario.Panel2
        '
        Me.SplitContainer_usuario.Panel2.Controls.Add(Me.grid_telefones_usuario)
        Me.SplitContainer_usuario.Panel2MinSize = 300
        Me.SplitContainer_usuario.Size = New System.Drawing.Size(852, 159)
        Me.SplitContainer_usuario.SplitterDistance = 360
        Me.SplitContainer_usuario.TabIndex = 3
        '
        'grid_usuarios
        '
        Me.grid_usuarios.AllowUserToAddRows = False
        Me.grid_usuarios.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_usuarios.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_usuarios.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grid_usuarios.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_usuarios.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_usuarios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid_usuarios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_usuarios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.importancia, Me.nome_user, Me.usuario_, Me.usuario_numero, Me.funcao, Me.endereco, Me.Column_foto, Me.Column_gps})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_usuarios.DefaultCellStyle = DataGridViewCellStyle3
        Me.grid_usuarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid_usuarios.Location = New System.Drawing.Point(0, 31)
        Me.grid_usuarios.MultiSelect = False
        Me.grid_usuarios.Name = "grid_usuarios"
        Me.grid_usuarios.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_usuarios.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grid_usuarios.RowHeadersVisible = False
        Me.grid_usuarios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_usuarios.Size = New System.Drawing.Size(360, 128)
        Me.grid_usuarios.TabIndex = 3
        '
        'id
        '
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        '
        'importancia
        '
        Me.importancia.HeaderText = "Ord"
        Me.importancia.Name = "importancia"
        Me.importancia.ReadOnly = True
        Me.importancia.ToolTipText = "Ordem de Contato"
        Me.importancia.Width = 30
        '
        'nome_user
        '
        Me.nome_user.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nome_user.HeaderText = "Nome"
        Me.nome_user.Name = "nome_user"
        Me.nome_user.ReadOnly = True
        '
        'usuario_
        '
        Me.usuario_.HeaderText = ""
        Me.usuario_.Name = "usuario_"
        Me.usuario_.ReadOnly = True
        Me.usuario_.Width = 20
        '
        'usuario_numero
        '
        Me.usuario_numero.HeaderText = "Usr"
        Me.usuario_numero.Name = "usuario_numero"
        Me.usuario_numero.ReadOnly = True
        Me.usuario_numero.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.usuario_numero.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.usuario_numero.ToolTipText = "Nº usuário painel de alarme"
        Me.usuario_numero.Width = 30
        '
        'funcao
        '
        Me.funcao.HeaderText = "Funç/Parentesco"
        Me.funcao.Name = "funcao"
        Me.funcao.ReadOnly = True
        Me.funcao.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.funcao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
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
        'Column_foto
        '
        Me.Column_foto.HeaderText = ""
        Me.Column_foto.Name = "Column_foto"
        Me.Column_foto.ReadOnly = True
        Me.Column_foto.Width = 20
        '
        'Column_gps
        '
        Me.Column_gps.HeaderText = ""
        Me.Column_gps.Name = "Column_gps"
        Me.Column_gps.ReadOnly = True
        Me.Column_gps.Width = 20
        '
        'ToolStrip_usuarios
        '
        Me.ToolStrip_usuarios.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DropDownButton_filtro_usuario, Me.txt_buscar_usuario, Me.bt_buscar_usuario_limpa, Me.bt_buscar_usuario, Me.bar_busca_usuario, Me.lbl_status_busca_usuario})
        Me.ToolStrip_usuarios.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip_usuarios.Name = "ToolStrip_usuarios"
        Me.ToolStrip_usuarios.Size = New System.Drawing.Size(360, 31)
        Me.ToolStrip_usuarios.TabIndex = 2
        Me.ToolStrip_usuarios.Text = "ToolStrip2"
        '
        'DropDownButton_filtro_usuario
        '
        Me.DropDownButton_filtro_usuario.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6})
        Me.DropDownButton_filtro_usuario.Image = My.Resources.Resources.bt_filtrar_busca
        Me.DropDownButton_filtro_usuario.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DropDownButton_filtro_usuario.Name = "DropDownButton_filtro_usuario"
        Me.DropDownButton_filtro_usuario.Size = New System.Drawing.Size(69, 28)
        Me.DropDownButton_filtro_usuario.Text = "Nome"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripMenuItem1.Text = "Apartamento"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripMenuItem3.Text = "CPF"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripMenuItem4.Text = "e-Mail"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripMenuItem5.Text = "Nome"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripMenuItem6.Text = "Sobrenome"
        '
        'txt_buscar_usuario
        '
        Me.txt_buscar_usuario.Name = "txt_buscar_usuario"
        Me.txt_buscar_usuario.Size = New System.Drawing.Size(200, 31)
        Me.txt_buscar_usuario.ToolTipText = "Digite um parametro para buscar um usuário especifico!"
        '
        'bt_buscar_usuario_limpa
        '
        Me.bt_buscar_usuario_limpa.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bt_buscar_usuario_limpa.Image = My.Resources.Resources.bt_cancela_32
        Me.bt_buscar_usuario_limpa.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_buscar_usuario_limpa.Name = "bt_buscar_usuario_limpa"
        Me.bt_buscar_usuario_limpa.Size = New System.Drawing.Size(23, 28)
        Me.bt_buscar_usuario_limpa.Text = "ToolStripButton2"
        Me.bt_buscar_usuario_limpa.ToolTipText = "Clique aqui para limpar a busca"
        Me.bt_buscar_usuario_limpa.Visible = False
        '
        'bt_buscar_usuario
        '
        Me.bt_buscar_usuario.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bt_buscar_usuario.Image = My.Resources.Resources.bt_buscar_usuario
        Me.bt_buscar_usuario.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.bt_buscar_usuario.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_buscar_usuario.Name = "bt_buscar_usuario"
        Me.bt_buscar_usuario.Size = New System.Drawing.Size(28, 28)
        Me.bt_buscar_usuario.Text = "ToolStripButton1"
        Me.bt_buscar_usuario.ToolTipText = "Buscar um usuário"
        '
        'bar_busca_usuario
        '
        Me.bar_busca_usuario.Name = "bar_busca_usuario"
        Me.bar_busca_usuario.Size = New System.Drawing.Size(100, 28)
        Me.bar_busca_usuario.Visible = False
        '
        'lbl_status_busca_usuario
        '
        Me.lbl_status_busca_usuario.Name = "lbl_status_busca_usuario"
        Me.lbl_status_busca_usuario.Size = New System.Drawing.Size(0, 28)
        '
        'grid_telefones_usuario
        '
        Me.grid_telefones_usuario.AllowUserToAddRows = False
        Me.grid_telefones_usuario.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_telefones_usuario.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grid_telefones_usuario.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grid_telefones_usuario.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_telefones_usuario.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_telefones_usuario.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grid_telefones_usuario.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_telefones_usuario.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column21, Me.Column22, Me.Column23, Me.Column24})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_telefones_usuario.DefaultCellStyle = DataGridViewCellStyle7
        Me.grid_telefones_usuario.Location = New System.Drawing.Point(221, 22)
        Me.grid_telefones_usuario.MultiSelect = False
        Me.grid_telefones_usuario.Name = "grid_telefones_usuario"
        Me.grid_telefones_usuario.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_telefones_usuario.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grid_telefones_usuario.RowHeadersVisible = False
        Me.grid_telefones_usuario.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_telefones_usuario.Size = New System.Drawing.Size(63, 38)
        Me.grid_telefones_usuario.TabIndex = 3
        '
        'Column21
        '
        Me.Column21.HeaderText = ""
        Me.Column21.Name = "Column21"
        Me.Column21.ReadOnly = True
        Me.Column21.Width = 20
        '
        'Column22
        '
        Me.Column22.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column22.HeaderText = "Descrição"
        Me.Column22.Name = "Column22"
        Me.Column22.ReadOnly = True
        '
        'Column23
        '
        Me.Column23.HeaderText = "Nº. Telefone"
        Me.Column23.Name = "Column23"
        Me.Column23.ReadOnly = True
        Me.Column23.Width = 120
        '
        'Column24
        '
        Me.Column24.HeaderText = "tipo_n_"
        Me.Column24.Name = "Column24"
        Me.Column24.ReadOnly = True
        Me.Column24.Visible = False
        '
        'TabPage_diaro_cliente
        '
        Me.TabPage_diaro_cliente.Controls.Add(Me.MyPanel19)
        Me.TabPage_diaro_cliente.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_diaro_cliente.Name = "TabPage_diaro_cliente"
        Me.TabPage_diaro_cliente.Size = New System.Drawing.Size(864, 171)
        Me.TabPage_diaro_cliente.TabIndex = 3
        Me.TabPage_diaro_cliente.Text = "Diario Cliente"
        Me.TabPage_diaro_cliente.UseVisualStyleBackColor = True
        '
        'MyPanel19
        '
        Me.MyPanel19.Controls.Add(Me.grid_diario_central)
        Me.MyPanel19.Controls.Add(Me.ToolStrip_diario_cliente)
        Me.MyPanel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel19.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel19.Name = "MyPanel19"
        Me.MyPanel19.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel19.Size = New System.Drawing.Size(864, 171)
        Me.MyPanel19.TabIndex = 0
        '
        'grid_diario_central
        '
        Me.grid_diario_central.AllowUserToAddRows = False
        Me.grid_diario_central.AllowUserToDeleteRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_diario_central.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grid_diario_central.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grid_diario_central.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_diario_central.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_diario_central.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.grid_diario_central.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_diario_central.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id_diario_cliente, Me.data_entrada_diario, Me.usuario_diario_cliente, Me.titulo_diario_cliente, Me.Column25, Me.Column_remover_entrada})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_diario_central.DefaultCellStyle = DataGridViewCellStyle11
        Me.grid_diario_central.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid_diario_central.Location = New System.Drawing.Point(3, 28)
        Me.grid_diario_central.MultiSelect = False
        Me.grid_diario_central.Name = "grid_diario_central"
        Me.grid_diario_central.ReadOnly = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_diario_central.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.grid_diario_central.RowHeadersVisible = False
        Me.grid_diario_central.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_diario_central.Size = New System.Drawing.Size(858, 140)
        Me.grid_diario_central.TabIndex = 9
        '
        'id_diario_cliente
        '
        Me.id_diario_cliente.HeaderText = "id"
        Me.id_diario_cliente.Name = "id_diario_cliente"
        Me.id_diario_cliente.ReadOnly = True
        Me.id_diario_cliente.Visible = False
        '
        'data_entrada_diario
        '
        Me.data_entrada_diario.DataPropertyName = "data"
        Me.data_entrada_diario.HeaderText = "Data"
        Me.data_entrada_diario.Name = "data_entrada_diario"
        Me.data_entrada_diario.ReadOnly = True
        Me.data_entrada_diario.Width = 120
        '
        'usuario_diario_cliente
        '
        Me.usuario_diario_cliente.HeaderText = "Usuario"
        Me.usuario_diario_cliente.Name = "usuario_diario_cliente"
        Me.usuario_diario_cliente.ReadOnly = True
        '
        'titulo_diario_cliente
        '
        Me.titulo_diario_cliente.DataPropertyName = "titulo"
        Me.titulo_diario_cliente.HeaderText = "Título"
        Me.titulo_diario_cliente.Name = "titulo_diario_cliente"
        Me.titulo_diario_cliente.ReadOnly = True
        Me.titulo_diario_cliente.Width = 220
        '
        'Column25
        '
        Me.Column25.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column25.DataPropertyName = "resumo"
        Me.Column25.HeaderText = ""
        Me.Column25.Name = "Column25"
        Me.Column25.ReadOnly = True
        '
        'Column_remover_entrada
        '
        Me.Column_remover_entrada.HeaderText = ""
        Me.Column_remover_entrada.Name = "Column_remover_entrada"
        Me.Column_remover_entrada.ReadOnly = True
        Me.Column_remover_entrada.Width = 20
        '
        'ToolStrip_diario_cliente
        '
        Me.ToolStrip_diario_cliente.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bt_add_entrada_diario_cliente})
        Me.ToolStrip_diario_cliente.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip_diario_cliente.Name = "ToolStrip_diario_cliente"
        Me.ToolStrip_diario_cliente.Size = New System.Drawing.Size(858, 25)
        Me.ToolStrip_diario_cliente.TabIndex = 8
        Me.ToolStrip_diario_cliente.Text = "ToolStrip3"
        '
        'bt_add_entrada_diario_cliente
        '
        Me.bt_add_entrada_diario_cliente.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bt_add_entrada_diario_cliente.Image = My.Resources.Resources.add_file_32
        Me.bt_add_entrada_diario_cliente.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_add_entrada_diario_cliente.Name = "bt_add_entrada_diario_cliente"
        Me.bt_add_entrada_diario_cliente.Size = New System.Drawing.Size(23, 22)
        Me.bt_add_entrada_diario_cliente.Text = "ToolStripButton1"
        Me.bt_add_entrada_diario_cliente.ToolTipText = "Cria uma nova entrada no diário"
        '
        'TabPage_historico
        '
        Me.TabPage_historico.Controls.Add(Me.MyPanel17)
        Me.TabPage_historico.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_historico.Name = "TabPage_historico"
        Me.TabPage_historico.Size = New System.Drawing.Size(864, 171)
        Me.TabPage_historico.TabIndex = 4
        Me.TabPage_historico.Text = "Histórico Ocorrências"
        Me.TabPage_historico.UseVisualStyleBackColor = True
        '
        'MyPanel17
        '
        Me.MyPanel17.Controls.Add(Me.grid_historico_cliente)
        Me.MyPanel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel17.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel17.Name = "MyPanel17"
        Me.MyPanel17.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel17.Size = New System.Drawing.Size(864, 171)
        Me.MyPanel17.TabIndex = 0
        '
        'grid_historico_cliente
        '
        Me.grid_historico_cliente.AllowUserToAddRows = False
        Me.grid_historico_cliente.AllowUserToDeleteRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_historico_cliente.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.grid_historico_cliente.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grid_historico_cliente.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_historico_cliente.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_historico_cliente.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.grid_historico_cliente.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_historico_cliente.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.Column6, Me.tipo, Me.nome, Me.Column3, Me.Column4, Me.Column5, Me.DataGridViewTextBoxColumn4})
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_historico_cliente.DefaultCellStyle = DataGridViewCellStyle15
        Me.grid_historico_cliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid_historico_cliente.Location = New System.Drawing.Point(3, 3)
        Me.grid_historico_cliente.MultiSelect = False
        Me.grid_historico_cliente.Name = "grid_historico_cliente"
        Me.grid_historico_cliente.ReadOnly = True
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_historico_cliente.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.grid_historico_cliente.RowHeadersVisible = False
        Me.grid_historico_cliente.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_historico_cliente.Size = New System.Drawing.Size(858, 165)
        Me.grid_historico_cliente.TabIndex = 7
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "id"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 130
        '
        'Column6
        '
        Me.Column6.HeaderText = ""
        Me.Column6.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 30
        '
        'tipo
        '
        Me.tipo.HeaderText = "Tipo"
        Me.tipo.Name = "tipo"
        Me.tipo.ReadOnly = True
        '
        'nome
        '
        Me.nome.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nome.HeaderText = "Operador"
        Me.nome.Name = "nome"
        Me.nome.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = ""
        Me.Column3.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 20
        '
        'Column4
        '
        Me.Column4.HeaderText = ""
        Me.Column4.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 20
        '
        'Column5
        '
        Me.Column5.HeaderText = ""
        Me.Column5.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 20
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn4.HeaderText = "Classificação"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'TabPage_fotos
        '
        Me.TabPage_fotos.Controls.Add(Me.MyPanel11)
        Me.TabPage_fotos.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_fotos.Name = "TabPage_fotos"
        Me.TabPage_fotos.Size = New System.Drawing.Size(864, 171)
        Me.TabPage_fotos.TabIndex = 5
        Me.TabPage_fotos.Text = "Fotos"
        Me.TabPage_fotos.UseVisualStyleBackColor = True
        '
        'MyPanel11
        '
        Me.MyPanel11.Controls.Add(Me.Web_fotos)
        Me.MyPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel11.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel11.Name = "MyPanel11"
        Me.MyPanel11.Size = New System.Drawing.Size(864, 171)
        Me.MyPanel11.TabIndex = 0
        '
        'Web_fotos
        '
        Me.Web_fotos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Web_fotos.Location = New System.Drawing.Point(0, 0)
        Me.Web_fotos.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Web_fotos.Name = "Web_fotos"
        Me.Web_fotos.Size = New System.Drawing.Size(864, 171)
        Me.Web_fotos.TabIndex = 0
        '
        'TabPage_plantas
        '
        Me.TabPage_plantas.Controls.Add(Me.MyPanel12)
        Me.TabPage_plantas.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_plantas.Name = "TabPage_plantas"
        Me.TabPage_plantas.Size = New System.Drawing.Size(864, 171)
        Me.TabPage_plantas.TabIndex = 6
        Me.TabPage_plantas.Text = "Plantas"
        Me.TabPage_plantas.UseVisualStyleBackColor = True
        '
        'MyPanel12
        '
        Me.MyPanel12.Controls.Add(Me.Web_Plantas)
        Me.MyPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel12.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel12.Name = "MyPanel12"
        Me.MyPanel12.Size = New System.Drawing.Size(864, 171)
        Me.MyPanel12.TabIndex = 0
        '
        'Web_Plantas
        '
        Me.Web_Plantas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Web_Plantas.Location = New System.Drawing.Point(0, 0)
        Me.Web_Plantas.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Web_Plantas.Name = "Web_Plantas"
        Me.Web_Plantas.Size = New System.Drawing.Size(864, 171)
        Me.Web_Plantas.TabIndex = 0
        '
        'TabPage_notas
        '
        Me.TabPage_notas.Controls.Add(Me.MyPanel15)
        Me.TabPage_notas.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_notas.Name = "TabPage_notas"
        Me.TabPage_notas.Size = New System.Drawing.Size(864, 171)
        Me.TabPage_notas.TabIndex = 7
        Me.TabPage_notas.Text = "Notas"
        Me.TabPage_notas.UseVisualStyleBackColor = True
        '
        'MyPanel15
        '
        Me.MyPanel15.Controls.Add(Me.grid_notas)
        Me.MyPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel15.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel15.Name = "MyPanel15"
        Me.MyPanel15.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel15.Size = New System.Drawing.Size(864, 171)
        Me.MyPanel15.TabIndex = 0
        '
        'grid_notas
        '
        Me.grid_notas.AllowUserToAddRows = False
        Me.grid_notas.AllowUserToDeleteRows = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_notas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.grid_notas.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grid_notas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_notas.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_notas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.grid_notas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_notas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.nome_contato, Me.Column1})
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_notas.DefaultCellStyle = DataGridViewCellStyle19
        Me.grid_notas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid_notas.Location = New System.Drawing.Point(3, 3)
        Me.grid_notas.MultiSelect = False
        Me.grid_notas.Name = "grid_notas"
        Me.grid_notas.ReadOnly = True
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_notas.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.grid_notas.RowHeadersVisible = False
        Me.grid_notas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_notas.Size = New System.Drawing.Size(858, 165)
        Me.grid_notas.TabIndex = 5
        '
        'Column2
        '
        Me.Column2.HeaderText = "id"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 130
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Título"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 180
        '
        'nome_contato
        '
        Me.nome_contato.DataPropertyName = "nome_contato"
        Me.nome_contato.HeaderText = "Nome/Contato"
        Me.nome_contato.Name = "nome_contato"
        Me.nome_contato.ReadOnly = True
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column1.HeaderText = ""
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'SplitContainer_endereco
        '
        Me.SplitContainer_endereco.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_endereco.Location = New System.Drawing.Point(3, 111)
        Me.SplitContainer_endereco.Name = "SplitContainer_endereco"
        '
        'SplitContainer_endereco.Panel1
        '
        Me.SplitContainer_endereco.Panel1.Controls.Add(Me.MyPanel7)
        '
        'SplitContainer_endereco.Panel2
        '
        Me.SplitContainer_endereco.Panel2.Controls.Add(Me.MyPanel8)
        Me.SplitContainer_endereco.Size = New System.Drawing.Size(869, 74)
        Me.SplitContainer_endereco.SplitterDistance = 678
        Me.SplitContainer_endereco.TabIndex = 5
        '
        'MyPanel7
        '
        Me.MyPanel7.Controls.Add(Me.Pic_mapa_google)
        Me.MyPanel7.Controls.Add(Me.lbl_ponto_refe)
        Me.MyPanel7.Controls.Add(Me.lbl_cidade_uf)
        Me.MyPanel7.Controls.Add(Me.lbl_bairro_complemento)
        Me.MyPanel7.Controls.Add(Me.lbl_endereco_completo)
        Me.MyPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel7.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel7.Name = "MyPanel7"
        Me.MyPanel7.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel7.Size = New System.Drawing.Size(678, 74)
        Me.MyPanel7.TabIndex = 3
        '
        'Pic_mapa_google
        '
        Me.Pic_mapa_google.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_mapa_google.Dock = System.Windows.Forms.DockStyle.Right
        Me.Pic_mapa_google.Image = My.Resources.Resources.bt_open_maps_32
        Me.Pic_mapa_google.Location = New System.Drawing.Point(643, 3)
        Me.Pic_mapa_google.Name = "Pic_mapa_google"
        Me.Pic_mapa_google.Size = New System.Drawing.Size(32, 68)
        Me.Pic_mapa_google.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic_mapa_google.TabIndex = 7
        Me.Pic_mapa_google.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Pic_mapa_google, "Clique aqui para acessar a localização no Google Maps!")
        '
        'lbl_ponto_refe
        '
        Me.lbl_ponto_refe.Location = New System.Drawing.Point(4, 41)
        Me.lbl_ponto_refe.Name = "lbl_ponto_refe"
        Me.lbl_ponto_refe.Size = New System.Drawing.Size(608, 30)
        Me.lbl_ponto_refe.TabIndex = 6
        Me.lbl_ponto_refe.Text = "PONTO DE REFERENCIA "
        '
        'lbl_cidade_uf
        '
        Me.lbl_cidade_uf.AutoSize = True
        Me.lbl_cidade_uf.Location = New System.Drawing.Point(420, 23)
        Me.lbl_cidade_uf.Name = "lbl_cidade_uf"
        Me.lbl_cidade_uf.Size = New System.Drawing.Size(70, 13)
        Me.lbl_cidade_uf.TabIndex = 5
        Me.lbl_cidade_uf.Text = "CIDADE - UF"
        '
        'lbl_bairro_complemento
        '
        Me.lbl_bairro_complemento.AutoSize = True
        Me.lbl_bairro_complemento.Location = New System.Drawing.Point(4, 23)
        Me.lbl_bairro_complemento.Name = "lbl_bairro_complemento"
        Me.lbl_bairro_complemento.Size = New System.Drawing.Size(139, 13)
        Me.lbl_bairro_complemento.TabIndex = 3
        Me.lbl_bairro_complemento.Text = "BAIRRO | COMPLEMENTO"
        '
        'lbl_endereco_completo
        '
        Me.lbl_endereco_completo.AutoSize = True
        Me.lbl_endereco_completo.Location = New System.Drawing.Point(4, 4)
        Me.lbl_endereco_completo.Name = "lbl_endereco_completo"
        Me.lbl_endereco_completo.Size = New System.Drawing.Size(153, 13)
        Me.lbl_endereco_completo.TabIndex = 2
        Me.lbl_endereco_completo.Text = "ENDEREÇO COMPLETO, 121"
        '
        'MyPanel8
        '
        Me.MyPanel8.Controls.Add(Me.Label2)
        Me.MyPanel8.Controls.Add(Me.lbl_palavra_chave)
        Me.MyPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel8.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel8.Name = "MyPanel8"
        Me.MyPanel8.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel8.Size = New System.Drawing.Size(187, 74)
        Me.MyPanel8.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Palavra Chave:"
        '
        'lbl_palavra_chave
        '
        Me.lbl_palavra_chave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_palavra_chave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_palavra_chave.Location = New System.Drawing.Point(3, 3)
        Me.lbl_palavra_chave.Name = "lbl_palavra_chave"
        Me.lbl_palavra_chave.Size = New System.Drawing.Size(181, 68)
        Me.lbl_palavra_chave.TabIndex = 6
        Me.lbl_palavra_chave.Text = "PALAVRA CHAVE: "
        Me.lbl_palavra_chave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabControl_areas
        '
        Me.TabControl_areas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl_areas.Location = New System.Drawing.Point(0, 3)
        Me.TabControl_areas.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl_areas.Name = "TabControl_areas"
        Me.TabControl_areas.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl_areas.SelectedIndex = 0
        Me.TabControl_areas.Size = New System.Drawing.Size(315, 409)
        Me.TabControl_areas.TabIndex = 0
        '
        'TabControl_eventos
        '
        Me.TabControl_eventos.Controls.Add(Me.TabPage_eventos)
        Me.TabControl_eventos.Controls.Add(Me.TabPage_falhas)
        Me.TabControl_eventos.Controls.Add(Me.TabPage_desarmados)
        Me.TabControl_eventos.Controls.Add(Me.TabPage_comunicacao)
        Me.TabControl_eventos.Controls.Add(Me.TabPage_ip)
        Me.TabControl_eventos.Controls.Add(Me.TabPage_radios)
        Me.TabControl_eventos.Controls.Add(Me.TabPage_permanencias)
        Me.TabControl_eventos.Controls.Add(Me.TabPage_chaves)
        Me.TabControl_eventos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl_eventos.Location = New System.Drawing.Point(0, 0)
        Me.TabControl_eventos.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl_eventos.Name = "TabControl_eventos"
        Me.TabControl_eventos.Padding = New System.Drawing.Point(10, 3)
        Me.TabControl_eventos.SelectedIndex = 0
        Me.TabControl_eventos.Size = New System.Drawing.Size(1194, 257)
        Me.TabControl_eventos.TabIndex = 0
        '
        'TabPage_eventos
        '
        Me.TabPage_eventos.Controls.Add(Me.Grid_eventos)
        Me.TabPage_eventos.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_eventos.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage_eventos.Name = "TabPage_eventos"
        Me.TabPage_eventos.Size = New System.Drawing.Size(1186, 231)
        Me.TabPage_eventos.TabIndex = 0
        Me.TabPage_eventos.Text = "Eventos"
        Me.TabPage_eventos.UseVisualStyleBackColor = True
        '
        'Grid_eventos
        '
        Me.Grid_eventos.AllowUserToAddRows = False
        Me.Grid_eventos.AllowUserToDeleteRows = False
        Me.Grid_eventos.AllowUserToResizeRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid_eventos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.Grid_eventos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Grid_eventos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid_eventos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.Grid_eventos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_eventos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.icone, Me.Data, Me.Linha, Me.Conta, Me.Partição, Me.Evento, Me.Descricao, Me.Argumento, Me.pic_frame, Me.pic_play, Me.pic_gps, Me.Column_id_cliente, Me.p2p_alarmPicUrl, Me.isEncrypt, Me.id_ocorrencia, Me.id_device, Me.p2p_channel, Me.p2p_alarmStart, Me.latitude, Me.longitude, Me.speed, Me.p2p_alarmId})
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid_eventos.DefaultCellStyle = DataGridViewCellStyle23
        Me.Grid_eventos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_eventos.Location = New System.Drawing.Point(0, 0)
        Me.Grid_eventos.MultiSelect = False
        Me.Grid_eventos.Name = "Grid_eventos"
        Me.Grid_eventos.ReadOnly = True
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid_eventos.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.Grid_eventos.RowHeadersVisible = False
        Me.Grid_eventos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid_eventos.Size = New System.Drawing.Size(1186, 231)
        Me.Grid_eventos.TabIndex = 2
        '
        'icone
        '
        Me.icone.HeaderText = ""
        Me.icone.Image = CType(resources.GetObject("icone.Image"), System.Drawing.Image)
        Me.icone.Name = "icone"
        Me.icone.ReadOnly = True
        Me.icone.Width = 20
        '
        'Data
        '
        Me.Data.DataPropertyName = "tipo"
        Me.Data.HeaderText = ""
        Me.Data.Name = "Data"
        Me.Data.ReadOnly = True
        Me.Data.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Data.Width = 115
        '
        'Linha
        '
        Me.Linha.HeaderText = "Via"
        Me.Linha.Name = "Linha"
        Me.Linha.ReadOnly = True
        Me.Linha.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Linha.Width = 60
        '
        'Conta
        '
        Me.Conta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Conta.DataPropertyName = "conta"
        Me.Conta.HeaderText = "Conta"
        Me.Conta.Name = "Conta"
        Me.Conta.ReadOnly = True
        Me.Conta.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Conta.Width = 41
        '
        'Partição
        '
        Me.Partição.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Partição.DataPropertyName = "particao"
        Me.Partição.HeaderText = "Partição"
        Me.Partição.Name = "Partição"
        Me.Partição.ReadOnly = True
        Me.Partição.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Partição.Width = 52
        '
        'Evento
        '
        Me.Evento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Evento.DataPropertyName = "evento"
        Me.Evento.HeaderText = "Evt"
        Me.Evento.Name = "Evento"
        Me.Evento.ReadOnly = True
        Me.Evento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Evento.Width = 29
        '
        'Descricao
        '
        Me.Descricao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Descricao.DataPropertyName = "descricao"
        Me.Descricao.HeaderText = "Descrição"
        Me.Descricao.MinimumWidth = 120
        Me.Descricao.Name = "Descricao"
        Me.Descricao.ReadOnly = True
        Me.Descricao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Descricao.Width = 120
        '
        'Argumento
        '
        Me.Argumento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Argumento.DataPropertyName = "argumento"
        Me.Argumento.HeaderText = ""
        Me.Argumento.Name = "Argumento"
        Me.Argumento.ReadOnly = True
        Me.Argumento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'pic_frame
        '
        Me.pic_frame.HeaderText = ""
        Me.pic_frame.Image = My.Resources.Resources.imagem_32_off
        Me.pic_frame.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.pic_frame.Name = "pic_frame"
        Me.pic_frame.ReadOnly = True
        Me.pic_frame.ToolTipText = "Visualiza a captura automatica do dispositivo no evento!"
        Me.pic_frame.Width = 20
        '
        'pic_play
        '
        Me.pic_play.HeaderText = ""
    End Sub

End Class
