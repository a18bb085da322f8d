<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Control_morador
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
        Me.Panel_busca = New System.Windows.Forms.Panel()
        Me.Label_busca = New System.Windows.Forms.Label()
        Me.txt_parametro_busca_usuarios = New System.Windows.Forms.TextBox()
        Me.lbl_status_busca_usuario = New System.Windows.Forms.Label()
        Me.SplitContainer5 = New System.Windows.Forms.SplitContainer()
        Me.grid_usuarios = New System.Windows.Forms.DataGridView()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.apartamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nome_user = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.funcao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_telefones_usuario = New System.Windows.Forms.DataGridView()
        Me.descricao_telefone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numero_telefone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label_nome = New System.Windows.Forms.Label()
        Me.Radio_chegada = New System.Windows.Forms.RadioButton()
        Me.Radio_saida = New System.Windows.Forms.RadioButton()
        Me.Panel_opcoes = New System.Windows.Forms.FlowLayoutPanel()
        Me.radio_contato_cliente = New System.Windows.Forms.RadioButton()
        Me.radio_vtr = New System.Windows.Forms.RadioButton()
        Me.radio_policia = New System.Windows.Forms.RadioButton()
        Me.Radio_incendio = New System.Windows.Forms.RadioButton()
        Me.radio_comentario = New System.Windows.Forms.RadioButton()
        Me.MyPanel_botoes = New Sollelin.MyPanel()
        Me.Button_voltar = New System.Windows.Forms.Button()
        Me.Button_avancar = New System.Windows.Forms.Button()
        Me.Panel_busca.SuspendLayout()
        CType(Me.SplitContainer5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer5.Panel1.SuspendLayout()
        Me.SplitContainer5.Panel2.SuspendLayout()
        Me.SplitContainer5.SuspendLayout()
        CType(Me.grid_usuarios, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grid_telefones_usuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel_opcoes.SuspendLayout()
        Me.MyPanel_botoes.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_busca
        '
        Me.Panel_busca.Controls.Add(Me.lbl_status_busca_usuario)
        Me.Panel_busca.Controls.Add(Me.txt_parametro_busca_usuarios)
        Me.Panel_busca.Controls.Add(Me.Label_busca)
        Me.Panel_busca.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_busca.Name = "Panel_busca"
        Me.Panel_busca.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel_busca.Size = New System.Drawing.Size(486, 26)
        Me.Panel_busca.TabIndex = 0
        '
        'Label_busca
        '
        Me.Label_busca.AutoSize = True
        Me.Label_busca.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label_busca.Name = "Label_busca"
        Me.Label_busca.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label_busca.Text = "Busca Morador:"
        '
        'txt_parametro_busca_usuarios
        '
        Me.txt_parametro_busca_usuarios.Dock = System.Windows.Forms.DockStyle.Left
        Me.txt_parametro_busca_usuarios.Name = "txt_parametro_busca_usuarios"
        Me.txt_parametro_busca_usuarios.Size = New System.Drawing.Size(200, 20)
        Me.txt_parametro_busca_usuarios.TabIndex = 0
        '
        'lbl_status_busca_usuario
        '
        Me.lbl_status_busca_usuario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_status_busca_usuario.Name = "lbl_status_busca_usuario"
        Me.lbl_status_busca_usuario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SplitContainer5
        '
        Me.SplitContainer5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer5.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer5.Name = "SplitContainer5"
        Me.SplitContainer5.Panel1.Controls.Add(Me.grid_usuarios)
        Me.SplitContainer5.Panel2.Controls.Add(Me.grid_telefones_usuario)
        Me.SplitContainer5.Size = New System.Drawing.Size(486, 120)
        Me.SplitContainer5.SplitterDistance = 300
        Me.SplitContainer5.TabIndex = 1
        '
        'grid_usuarios
        '
        Me.grid_usuarios.AllowUserToAddRows = False
        Me.grid_usuarios.AllowUserToDeleteRows = False
        Me.grid_usuarios.AllowUserToResizeRows = False
        Me.grid_usuarios.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grid_usuarios.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_usuarios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_usuarios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.apartamento, Me.nome_user, Me.funcao})
        Me.grid_usuarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid_usuarios.MultiSelect = False
        Me.grid_usuarios.Name = "grid_usuarios"
        Me.grid_usuarios.ReadOnly = True
        Me.grid_usuarios.RowHeadersVisible = False
        Me.grid_usuarios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_usuarios.Size = New System.Drawing.Size(300, 120)
        Me.grid_usuarios.TabIndex = 0
        '
        'id
        '
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        '
        'apartamento
        '
        Me.apartamento.HeaderText = "APTO"
        Me.apartamento.Name = "apartamento"
        Me.apartamento.ReadOnly = True
        Me.apartamento.Width = 40
        '
        'nome_user
        '
        Me.nome_user.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nome_user.HeaderText = "Nome"
        Me.nome_user.Name = "nome_user"
        Me.nome_user.ReadOnly = True
        '
        'funcao
        '
        Me.funcao.HeaderText = "Funç/Parentesco"
        Me.funcao.Name = "funcao"
        Me.funcao.ReadOnly = True
        Me.funcao.Width = 100
        '
        'grid_telefones_usuario
        '
        Me.grid_telefones_usuario.AllowUserToAddRows = False
        Me.grid_telefones_usuario.AllowUserToDeleteRows = False
        Me.grid_telefones_usuario.AllowUserToResizeRows = False
        Me.grid_telefones_usuario.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grid_telefones_usuario.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_telefones_usuario.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_telefones_usuario.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.descricao_telefone, Me.numero_telefone})
        Me.grid_telefones_usuario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid_telefones_usuario.MultiSelect = False
        Me.grid_telefones_usuario.Name = "grid_telefones_usuario"
        Me.grid_telefones_usuario.ReadOnly = True
        Me.grid_telefones_usuario.RowHeadersVisible = False
        Me.grid_telefones_usuario.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_telefones_usuario.Size = New System.Drawing.Size(182, 120)
        Me.grid_telefones_usuario.TabIndex = 0
        '
        'descricao_telefone
        '
        Me.descricao_telefone.HeaderText = "Descrição"
        Me.descricao_telefone.Name = "descricao_telefone"
        Me.descricao_telefone.ReadOnly = True
        Me.descricao_telefone.Width = 70
        '
        'numero_telefone
        '
        Me.numero_telefone.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.numero_telefone.HeaderText = "Nº. Telefone"
        Me.numero_telefone.Name = "numero_telefone"
        Me.numero_telefone.ReadOnly = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label_nome)
        Me.Panel2.Controls.Add(Me.Radio_chegada)
        Me.Panel2.Controls.Add(Me.Radio_saida)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(486, 24)
        Me.Panel2.TabIndex = 2
        '
        'Label_nome
        '
        Me.Label_nome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_nome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_nome.Name = "Label_nome"
        Me.Label_nome.Text = "NÃO IDENTIFICADO"
        Me.Label_nome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Radio_chegada
        '
        Me.Radio_chegada.AutoSize = True
        Me.Radio_chegada.Dock = System.Windows.Forms.DockStyle.Right
        Me.Radio_chegada.Name = "Radio_chegada"
        Me.Radio_chegada.Padding = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.Radio_chegada.Text = "Chegada Assistida"
        Me.Radio_chegada.UseVisualStyleBackColor = True
        '
        'Radio_saida
        '
        Me.Radio_saida.AutoSize = True
        Me.Radio_saida.Dock = System.Windows.Forms.DockStyle.Right
        Me.Radio_saida.Name = "Radio_saida"
        Me.Radio_saida.Padding = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.Radio_saida.Text = "Saida Assistida"
        Me.Radio_saida.UseVisualStyleBackColor = True
        '
        'Panel_opcoes
        '
        Me.Panel_opcoes.Controls.Add(Me.radio_contato_cliente)
        Me.Panel_opcoes.Controls.Add(Me.radio_vtr)
        Me.Panel_opcoes.Controls.Add(Me.radio_policia)
        Me.Panel_opcoes.Controls.Add(Me.Radio_incendio)
        Me.Panel_opcoes.Controls.Add(Me.radio_comentario)
        Me.Panel_opcoes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_opcoes.Name = "Panel_opcoes"
        Me.Panel_opcoes.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Panel_opcoes.Size = New System.Drawing.Size(486, 48)
        Me.Panel_opcoes.TabIndex = 3
        '
        'radio_contato_cliente
        '
        Me.radio_contato_cliente.AutoSize = True
        Me.radio_contato_cliente.Name = "radio_contato_cliente"
        Me.radio_contato_cliente.Padding = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.radio_contato_cliente.Text = "Contactar o Cliente"
        Me.radio_contato_cliente.UseVisualStyleBackColor = True
        '
        'radio_vtr
        '
        Me.radio_vtr.AutoSize = True
        Me.radio_vtr.Name = "radio_vtr"
        Me.radio_vtr.Padding = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.radio_vtr.Text = "Enviar VTR (Agente Tatico)"
        Me.radio_vtr.UseVisualStyleBackColor = True
        '
        'radio_policia
        '
        Me.radio_policia.AutoSize = True
        Me.radio_policia.Name = "radio_policia"
        Me.radio_policia.Padding = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.radio_policia.Text = "Contactar as autoridades"
        Me.radio_policia.UseVisualStyleBackColor = True
        '
        'Radio_incendio
        '
        Me.Radio_incendio.AutoSize = True
        Me.Radio_incendio.Name = "Radio_incendio"
        Me.Radio_incendio.Padding = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.Radio_incendio.Text = "Protocolo de Incêndio"
        Me.Radio_incendio.UseVisualStyleBackColor = True
        '
        'radio_comentario
        '
        Me.radio_comentario.AutoSize = True
        Me.radio_comentario.Name = "radio_comentario"
        Me.radio_comentario.Padding = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.radio_comentario.Text = "Somente comentário"
        Me.radio_comentario.UseVisualStyleBackColor = True
        '
        'MyPanel_botoes
        '
        Me.MyPanel_botoes.Controls.Add(Me.Button_voltar)
        Me.MyPanel_botoes.Controls.Add(Me.Button_avancar)
        Me.MyPanel_botoes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MyPanel_botoes.Name = "MyPanel_botoes"
        Me.MyPanel_botoes.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel_botoes.Size = New System.Drawing.Size(486, 32)
        Me.MyPanel_botoes.TabIndex = 4
        '
        'Button_voltar
        '
        Me.Button_voltar.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button_voltar.Image = Global.Sollelin.My.Resources.Resources.bt_voltar
        Me.Button_voltar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_voltar.Name = "Button_voltar"
        Me.Button_voltar.Size = New System.Drawing.Size(100, 26)
        Me.Button_voltar.Text = "Voltar"
        Me.Button_voltar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_voltar.UseVisualStyleBackColor = True
        '
        'Button_avancar
        '
        Me.Button_avancar.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button_avancar.Image = Global.Sollelin.My.Resources.Resources.bt_avancar
        Me.Button_avancar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_avancar.Name = "Button_avancar"
        Me.Button_avancar.Size = New System.Drawing.Size(100, 26)
        Me.Button_avancar.Text = "Avançar"
        Me.Button_avancar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_avancar.UseVisualStyleBackColor = True
        '
        'Control_morador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainer5)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel_opcoes)
        Me.Controls.Add(Me.MyPanel_botoes)
        Me.Controls.Add(Me.Panel_busca)
        Me.Name = "Control_morador"
        Me.Size = New System.Drawing.Size(486, 250)
        Me.Panel_busca.ResumeLayout(False)
        Me.Panel_busca.PerformLayout()
        Me.SplitContainer5.Panel1.ResumeLayout(False)
        Me.SplitContainer5.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer5.ResumeLayout(False)
        CType(Me.grid_usuarios, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grid_telefones_usuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel_opcoes.ResumeLayout(False)
        Me.Panel_opcoes.PerformLayout()
        Me.MyPanel_botoes.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel_busca As System.Windows.Forms.Panel
    Friend WithEvents Label_busca As System.Windows.Forms.Label
    Friend WithEvents txt_parametro_busca_usuarios As System.Windows.Forms.TextBox
    Friend WithEvents lbl_status_busca_usuario As System.Windows.Forms.Label
    Friend WithEvents SplitContainer5 As System.Windows.Forms.SplitContainer
    Friend WithEvents grid_usuarios As System.Windows.Forms.DataGridView
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents apartamento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nome_user As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents funcao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grid_telefones_usuario As System.Windows.Forms.DataGridView
    Friend WithEvents descricao_telefone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents numero_telefone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label_nome As System.Windows.Forms.Label
    Friend WithEvents Radio_chegada As System.Windows.Forms.RadioButton
    Friend WithEvents Radio_saida As System.Windows.Forms.RadioButton
    Friend WithEvents Panel_opcoes As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents radio_contato_cliente As System.Windows.Forms.RadioButton
    Friend WithEvents radio_vtr As System.Windows.Forms.RadioButton
    Friend WithEvents radio_policia As System.Windows.Forms.RadioButton
    Friend WithEvents Radio_incendio As System.Windows.Forms.RadioButton
    Friend WithEvents radio_comentario As System.Windows.Forms.RadioButton
    Friend WithEvents MyPanel_botoes As Sollelin.MyPanel
    Friend WithEvents Button_voltar As System.Windows.Forms.Button
    Friend WithEvents Button_avancar As System.Windows.Forms.Button
End Class
