<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Control_ocorrencia_convidado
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
        Me.ck_concluida = New System.Windows.Forms.CheckBox()
        Me.Panel_opcoes = New System.Windows.Forms.Panel()
        Me.Radio_incendio = New System.Windows.Forms.RadioButton()
        Me.radio_policia = New System.Windows.Forms.RadioButton()
        Me.radio_vtr = New System.Windows.Forms.RadioButton()
        Me.radio_contato_cliente = New System.Windows.Forms.RadioButton()
        Me.Radio_sucesso = New System.Windows.Forms.RadioButton()
        Me.Radio_chegada = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Radio_nao_autorizado = New System.Windows.Forms.RadioButton()
        Me.Radio_saida = New System.Windows.Forms.RadioButton()
        Me.MyPanel1 = New Sollelin.MyPanel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button_buscar_morador = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label_nome = New System.Windows.Forms.Label()
        Me.ck_incluir_comentario = New System.Windows.Forms.CheckBox()
        Me.Button_voltar = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button_avancar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel_opcoes.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ck_concluida
        '
        Me.ck_concluida.AutoSize = True
        Me.ck_concluida.Enabled = False
        Me.ck_concluida.Location = New System.Drawing.Point(549, 259)
        Me.ck_concluida.Name = "ck_concluida"
        Me.ck_concluida.Size = New System.Drawing.Size(195, 17)
        Me.ck_concluida.TabIndex = 41
        Me.ck_concluida.Text = "Marcar Ocorrência como Concluída"
        Me.ck_concluida.UseVisualStyleBackColor = True
        '
        'Panel_opcoes
        '
        Me.Panel_opcoes.Controls.Add(Me.Radio_incendio)
        Me.Panel_opcoes.Controls.Add(Me.radio_policia)
        Me.Panel_opcoes.Controls.Add(Me.radio_vtr)
        Me.Panel_opcoes.Controls.Add(Me.radio_contato_cliente)
        Me.Panel_opcoes.Controls.Add(Me.Radio_sucesso)
        Me.Panel_opcoes.Location = New System.Drawing.Point(18, 95)
        Me.Panel_opcoes.Name = "Panel_opcoes"
        Me.Panel_opcoes.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel_opcoes.Size = New System.Drawing.Size(432, 143)
        Me.Panel_opcoes.TabIndex = 2
        Me.Panel_opcoes.Visible = False
        '
        'Radio_incendio
        '
        Me.Radio_incendio.AutoSize = True
        Me.Radio_incendio.Dock = System.Windows.Forms.DockStyle.Top
        Me.Radio_incendio.Location = New System.Drawing.Point(3, 103)
        Me.Radio_incendio.Name = "Radio_incendio"
        Me.Radio_incendio.Padding = New System.Windows.Forms.Padding(4)
        Me.Radio_incendio.Size = New System.Drawing.Size(426, 25)
        Me.Radio_incendio.TabIndex = 31
        Me.Radio_incendio.Text = "Protocolo de Incêndio"
        Me.Radio_incendio.UseVisualStyleBackColor = True
        '
        'radio_policia
        '
        Me.radio_policia.AutoSize = True
        Me.radio_policia.Dock = System.Windows.Forms.DockStyle.Top
        Me.radio_policia.Location = New System.Drawing.Point(3, 78)
        Me.radio_policia.Name = "radio_policia"
        Me.radio_policia.Padding = New System.Windows.Forms.Padding(4)
        Me.radio_policia.Size = New System.Drawing.Size(426, 25)
        Me.radio_policia.TabIndex = 30
        Me.radio_policia.Text = "Contactar as autoridades, (Policia, Bombeiros ou Emergência)"
        Me.radio_policia.UseVisualStyleBackColor = True
        '
        'radio_vtr
        '
        Me.radio_vtr.AutoSize = True
        Me.radio_vtr.Dock = System.Windows.Forms.DockStyle.Top
        Me.radio_vtr.Location = New System.Drawing.Point(3, 53)
        Me.radio_vtr.Name = "radio_vtr"
        Me.radio_vtr.Padding = New System.Windows.Forms.Padding(4)
        Me.radio_vtr.Size = New System.Drawing.Size(426, 25)
        Me.radio_vtr.TabIndex = 29
        Me.radio_vtr.Text = "Enviar VTR (Agente Tatico)"
        Me.radio_vtr.UseVisualStyleBackColor = True
        '
        'radio_contato_cliente
        '
        Me.radio_contato_cliente.AutoSize = True
        Me.radio_contato_cliente.Dock = System.Windows.Forms.DockStyle.Top
        Me.radio_contato_cliente.Location = New System.Drawing.Point(3, 28)
        Me.radio_contato_cliente.Name = "radio_contato_cliente"
        Me.radio_contato_cliente.Padding = New System.Windows.Forms.Padding(4)
        Me.radio_contato_cliente.Size = New System.Drawing.Size(426, 25)
        Me.radio_contato_cliente.TabIndex = 28
        Me.radio_contato_cliente.Text = "Contactar o Cliente"
        Me.radio_contato_cliente.UseVisualStyleBackColor = True
        '
        'Radio_sucesso
        '
        Me.Radio_sucesso.AutoSize = True
        Me.Radio_sucesso.Dock = System.Windows.Forms.DockStyle.Top
        Me.Radio_sucesso.Location = New System.Drawing.Point(3, 3)
        Me.Radio_sucesso.Name = "Radio_sucesso"
        Me.Radio_sucesso.Padding = New System.Windows.Forms.Padding(4)
        Me.Radio_sucesso.Size = New System.Drawing.Size(426, 25)
        Me.Radio_sucesso.TabIndex = 27
        Me.Radio_sucesso.Text = "Finalizada com Sucesso"
        Me.Radio_sucesso.UseVisualStyleBackColor = True
        '
        'Radio_chegada
        '
        Me.Radio_chegada.AutoSize = True
        Me.Radio_chegada.Dock = System.Windows.Forms.DockStyle.Top
        Me.Radio_chegada.Location = New System.Drawing.Point(3, 3)
        Me.Radio_chegada.Name = "Radio_chegada"
        Me.Radio_chegada.Padding = New System.Windows.Forms.Padding(4)
        Me.Radio_chegada.Size = New System.Drawing.Size(426, 25)
        Me.Radio_chegada.TabIndex = 0
        Me.Radio_chegada.Text = "Entrada Autorizada"
        Me.Radio_chegada.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Radio_nao_autorizado)
        Me.Panel2.Controls.Add(Me.Radio_saida)
        Me.Panel2.Controls.Add(Me.Radio_chegada)
        Me.Panel2.Location = New System.Drawing.Point(18, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel2.Size = New System.Drawing.Size(432, 86)
        Me.Panel2.TabIndex = 0
        '
        'Radio_nao_autorizado
        '
        Me.Radio_nao_autorizado.AutoSize = True
        Me.Radio_nao_autorizado.Dock = System.Windows.Forms.DockStyle.Top
        Me.Radio_nao_autorizado.Location = New System.Drawing.Point(3, 53)
        Me.Radio_nao_autorizado.Name = "Radio_nao_autorizado"
        Me.Radio_nao_autorizado.Padding = New System.Windows.Forms.Padding(4)
        Me.Radio_nao_autorizado.Size = New System.Drawing.Size(426, 25)
        Me.Radio_nao_autorizado.TabIndex = 2
        Me.Radio_nao_autorizado.Text = "Não Autorizado"
        Me.Radio_nao_autorizado.UseVisualStyleBackColor = True
        '
        'Radio_saida
        '
        Me.Radio_saida.AutoSize = True
        Me.Radio_saida.Dock = System.Windows.Forms.DockStyle.Top
        Me.Radio_saida.Location = New System.Drawing.Point(3, 28)
        Me.Radio_saida.Name = "Radio_saida"
        Me.Radio_saida.Padding = New System.Windows.Forms.Padding(4)
        Me.Radio_saida.Size = New System.Drawing.Size(426, 25)
        Me.Radio_saida.TabIndex = 1
        Me.Radio_saida.Text = "Saida Autorizada"
        Me.Radio_saida.UseVisualStyleBackColor = True
        '
        'MyPanel1
        '
        Me.MyPanel1.Controls.Add(Me.TabControl1)
        Me.MyPanel1.Controls.Add(Me.Label_nome)
        Me.MyPanel1.Location = New System.Drawing.Point(549, 4)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.MyPanel1.Size = New System.Drawing.Size(228, 226)
        Me.MyPanel1.TabIndex = 43
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(1, 14)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(226, 211)
        Me.TabControl1.TabIndex = 9
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button_buscar_morador)
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(218, 185)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Foto"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button_buscar_morador
        '
        Me.Button_buscar_morador.Image = My.Resources.Resources.bt_buscar_usuario
        Me.Button_buscar_morador.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_buscar_morador.Location = New System.Drawing.Point(6, 141)
        Me.Button_buscar_morador.Name = "Button_buscar_morador"
        Me.Button_buscar_morador.Size = New System.Drawing.Size(204, 38)
        Me.Button_buscar_morador.TabIndex = 0
        Me.Button_buscar_morador.Text = "Buscar"
        Me.Button_buscar_morador.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.LightGray
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.perfil_usuario
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(212, 179)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PictureBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(218, 185)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Documento"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.LightGray
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.icones_4_atualziado
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox3.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(212, 179)
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'Label_nome
        '
        Me.Label_nome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_nome.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_nome.Location = New System.Drawing.Point(1, 1)
        Me.Label_nome.Name = "Label_nome"
        Me.Label_nome.Size = New System.Drawing.Size(226, 13)
        Me.Label_nome.TabIndex = 6
        Me.Label_nome.Text = "NÃO IDENTIFICADO"
        Me.Label_nome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ck_incluir_comentario
        '
        Me.ck_incluir_comentario.AutoSize = True
        Me.ck_incluir_comentario.Enabled = False
        Me.ck_incluir_comentario.Location = New System.Drawing.Point(549, 236)
        Me.ck_incluir_comentario.Name = "ck_incluir_comentario"
        Me.ck_incluir_comentario.Size = New System.Drawing.Size(109, 17)
        Me.ck_incluir_comentario.TabIndex = 42
        Me.ck_incluir_comentario.Text = "Incluir comentário"
        Me.ck_incluir_comentario.UseVisualStyleBackColor = True
        '
        'Button_voltar
        '
        Me.Button_voltar.Image = My.Resources.Resources.bt_voltar
        Me.Button_voltar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_voltar.Location = New System.Drawing.Point(549, 279)
        Me.Button_voltar.Name = "Button_voltar"
        Me.Button_voltar.Size = New System.Drawing.Size(111, 38)
        Me.Button_voltar.TabIndex = 40
        Me.Button_voltar.Text = "Voltar"
        Me.Button_voltar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_voltar.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel_opcoes)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(3, 33)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(539, 284)
        Me.Panel1.TabIndex = 38
        '
        'Button_avancar
        '
        Me.Button_avancar.Image = My.Resources.Resources.bt_avancar
        Me.Button_avancar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_avancar.Location = New System.Drawing.Point(666, 279)
        Me.Button_avancar.Name = "Button_avancar"
        Me.Button_avancar.Size = New System.Drawing.Size(111, 38)
        Me.Button_avancar.TabIndex = 39
        Me.Button_avancar.Text = "Avançar"
        Me.Button_avancar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_avancar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Convidado"
        '
        'Control_ocorrencia_convidado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ck_concluida)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.ck_incluir_comentario)
        Me.Controls.Add(Me.Button_voltar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button_avancar)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Control_ocorrencia_convidado"
        Me.Size = New System.Drawing.Size(780, 320)
        Me.Panel_opcoes.ResumeLayout(False)
        Me.Panel_opcoes.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.MyPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ck_concluida As CheckBox
    Friend WithEvents Panel_opcoes As Panel
    Friend WithEvents Radio_incendio As RadioButton
    Friend WithEvents radio_policia As RadioButton
    Friend WithEvents radio_vtr As RadioButton
    Friend WithEvents radio_contato_cliente As RadioButton
    Friend WithEvents Radio_sucesso As RadioButton
    Friend WithEvents Radio_chegada As RadioButton
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Radio_saida As RadioButton
    Friend WithEvents MyPanel1 As MyPanel
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Button_buscar_morador As Button
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label_nome As Label
    Friend WithEvents ck_incluir_comentario As CheckBox
    Friend WithEvents Button_voltar As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Button_avancar As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Radio_nao_autorizado As RadioButton
End Class
