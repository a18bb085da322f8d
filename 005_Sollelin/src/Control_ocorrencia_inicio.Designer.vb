<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Control_ocorrencia_inicio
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
        Me.radio_falsa = New System.Windows.Forms.RadioButton()
        Me.radio_vtr = New System.Windows.Forms.RadioButton()
        Me.radio_tecnico = New System.Windows.Forms.RadioButton()
        Me.radio_contato_cliente = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.radio_policia = New System.Windows.Forms.RadioButton()
        Me.radio_visitante = New System.Windows.Forms.RadioButton()
        Me.radio_convidado = New System.Windows.Forms.RadioButton()
        Me.radio_morador = New System.Windows.Forms.RadioButton()
        Me.Button_avancar = New System.Windows.Forms.Button()
        Me.Radio_incendio = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.radio_simplificado = New System.Windows.Forms.RadioButton()
        Me.PictureBox_fechar_alerta = New System.Windows.Forms.PictureBox()
        Me.Label_alerta_myprotection = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Group_Alerta_myProtection = New Sollelin.MyPanel()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox_fechar_alerta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Alerta_myProtection.SuspendLayout()
        Me.SuspendLayout()
        '
        'radio_falsa
        '
        Me.radio_falsa.AutoSize = True
        Me.radio_falsa.Dock = System.Windows.Forms.DockStyle.Top
        Me.radio_falsa.Location = New System.Drawing.Point(6, 206)
        Me.radio_falsa.Name = "radio_falsa"
        Me.radio_falsa.Padding = New System.Windows.Forms.Padding(4)
        Me.radio_falsa.Size = New System.Drawing.Size(471, 25)
        Me.radio_falsa.TabIndex = 17
        Me.radio_falsa.Text = "Ocorrência falsa / Acidental"
        Me.radio_falsa.UseVisualStyleBackColor = True
        Me.radio_falsa.Visible = False
        '
        'radio_vtr
        '
        Me.radio_vtr.AutoSize = True
        Me.radio_vtr.Dock = System.Windows.Forms.DockStyle.Top
        Me.radio_vtr.Location = New System.Drawing.Point(6, 56)
        Me.radio_vtr.Name = "radio_vtr"
        Me.radio_vtr.Padding = New System.Windows.Forms.Padding(4)
        Me.radio_vtr.Size = New System.Drawing.Size(471, 25)
        Me.radio_vtr.TabIndex = 16
        Me.radio_vtr.Text = "Enviar VTR (Agente Tatico)"
        Me.radio_vtr.UseVisualStyleBackColor = True
        Me.radio_vtr.Visible = False
        '
        'radio_tecnico
        '
        Me.radio_tecnico.AutoSize = True
        Me.radio_tecnico.Dock = System.Windows.Forms.DockStyle.Top
        Me.radio_tecnico.Location = New System.Drawing.Point(6, 181)
        Me.radio_tecnico.Name = "radio_tecnico"
        Me.radio_tecnico.Padding = New System.Windows.Forms.Padding(4)
        Me.radio_tecnico.Size = New System.Drawing.Size(471, 25)
        Me.radio_tecnico.TabIndex = 15
        Me.radio_tecnico.Text = "Técnico no local"
        Me.radio_tecnico.UseVisualStyleBackColor = True
        Me.radio_tecnico.Visible = False
        '
        'radio_contato_cliente
        '
        Me.radio_contato_cliente.AutoSize = True
        Me.radio_contato_cliente.Dock = System.Windows.Forms.DockStyle.Top
        Me.radio_contato_cliente.Location = New System.Drawing.Point(6, 81)
        Me.radio_contato_cliente.Name = "radio_contato_cliente"
        Me.radio_contato_cliente.Padding = New System.Windows.Forms.Padding(4)
        Me.radio_contato_cliente.Size = New System.Drawing.Size(471, 25)
        Me.radio_contato_cliente.TabIndex = 14
        Me.radio_contato_cliente.Text = "Contactar o Cliente"
        Me.radio_contato_cliente.UseVisualStyleBackColor = True
        Me.radio_contato_cliente.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(41, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(290, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Iniciando registro da ocorrência, selecione uma das opções:"
        '
        'radio_policia
        '
        Me.radio_policia.AutoSize = True
        Me.radio_policia.Dock = System.Windows.Forms.DockStyle.Top
        Me.radio_policia.Location = New System.Drawing.Point(6, 6)
        Me.radio_policia.Name = "radio_policia"
        Me.radio_policia.Padding = New System.Windows.Forms.Padding(4)
        Me.radio_policia.Size = New System.Drawing.Size(471, 25)
        Me.radio_policia.TabIndex = 12
        Me.radio_policia.Text = "Contactar as autoridades, (Policia, Bombeiros ou Emergência)"
        Me.radio_policia.UseVisualStyleBackColor = True
        Me.radio_policia.Visible = False
        '
        'radio_visitante
        '
        Me.radio_visitante.AutoSize = True
        Me.radio_visitante.Dock = System.Windows.Forms.DockStyle.Top
        Me.radio_visitante.Location = New System.Drawing.Point(6, 131)
        Me.radio_visitante.Name = "radio_visitante"
        Me.radio_visitante.Padding = New System.Windows.Forms.Padding(4)
        Me.radio_visitante.Size = New System.Drawing.Size(471, 25)
        Me.radio_visitante.TabIndex = 21
        Me.radio_visitante.Text = "Visitante / Prestador"
        Me.radio_visitante.UseVisualStyleBackColor = True
        Me.radio_visitante.Visible = False
        '
        'radio_convidado
        '
        Me.radio_convidado.AutoSize = True
        Me.radio_convidado.Dock = System.Windows.Forms.DockStyle.Top
        Me.radio_convidado.Location = New System.Drawing.Point(6, 106)
        Me.radio_convidado.Name = "radio_convidado"
        Me.radio_convidado.Padding = New System.Windows.Forms.Padding(4)
        Me.radio_convidado.Size = New System.Drawing.Size(471, 25)
        Me.radio_convidado.TabIndex = 20
        Me.radio_convidado.Text = "Convidado"
        Me.radio_convidado.UseVisualStyleBackColor = True
        Me.radio_convidado.Visible = False
        '
        'radio_morador
        '
        Me.radio_morador.AutoSize = True
        Me.radio_morador.Dock = System.Windows.Forms.DockStyle.Top
        Me.radio_morador.Location = New System.Drawing.Point(6, 156)
        Me.radio_morador.Name = "radio_morador"
        Me.radio_morador.Padding = New System.Windows.Forms.Padding(4)
        Me.radio_morador.Size = New System.Drawing.Size(471, 25)
        Me.radio_morador.TabIndex = 19
        Me.radio_morador.Text = "Morador (Chegada/Saida assistida ou abertura a distância)"
        Me.radio_morador.UseVisualStyleBackColor = True
        Me.radio_morador.Visible = False
        '
        'Button_avancar
        '
        Me.Button_avancar.Image = Global.Sollelin.My.Resources.Resources.bt_avancar
        Me.Button_avancar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_avancar.Location = New System.Drawing.Point(666, 279)
        Me.Button_avancar.Name = "Button_avancar"
        Me.Button_avancar.Size = New System.Drawing.Size(111, 38)
        Me.Button_avancar.TabIndex = 18
        Me.Button_avancar.Text = "Avançar"
        Me.Button_avancar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_avancar.UseVisualStyleBackColor = True
        '
        'Radio_incendio
        '
        Me.Radio_incendio.AutoSize = True
        Me.Radio_incendio.Dock = System.Windows.Forms.DockStyle.Top
        Me.Radio_incendio.Location = New System.Drawing.Point(6, 31)
        Me.Radio_incendio.Name = "Radio_incendio"
        Me.Radio_incendio.Padding = New System.Windows.Forms.Padding(4)
        Me.Radio_incendio.Size = New System.Drawing.Size(471, 25)
        Me.Radio_incendio.TabIndex = 22
        Me.Radio_incendio.Text = "Protocolo de Incêndio"
        Me.Radio_incendio.UseVisualStyleBackColor = True
        Me.Radio_incendio.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.radio_simplificado)
        Me.Panel1.Controls.Add(Me.radio_falsa)
        Me.Panel1.Controls.Add(Me.radio_tecnico)
        Me.Panel1.Controls.Add(Me.radio_morador)
        Me.Panel1.Controls.Add(Me.radio_visitante)
        Me.Panel1.Controls.Add(Me.radio_convidado)
        Me.Panel1.Controls.Add(Me.radio_contato_cliente)
        Me.Panel1.Controls.Add(Me.radio_vtr)
        Me.Panel1.Controls.Add(Me.Radio_incendio)
        Me.Panel1.Controls.Add(Me.radio_policia)
        Me.Panel1.Location = New System.Drawing.Point(44, 33)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(6)
        Me.Panel1.Size = New System.Drawing.Size(483, 263)
        Me.Panel1.TabIndex = 23
        '
        'radio_simplificado
        '
        Me.radio_simplificado.AutoSize = True
        Me.radio_simplificado.Dock = System.Windows.Forms.DockStyle.Top
        Me.radio_simplificado.Location = New System.Drawing.Point(6, 231)
        Me.radio_simplificado.Name = "radio_simplificado"
        Me.radio_simplificado.Padding = New System.Windows.Forms.Padding(4)
        Me.radio_simplificado.Size = New System.Drawing.Size(471, 25)
        Me.radio_simplificado.TabIndex = 23
        Me.radio_simplificado.Text = "Atendimento Simplificado (Manual)"
        Me.radio_simplificado.UseVisualStyleBackColor = True
        Me.radio_simplificado.Visible = False
        '
        'PictureBox_fechar_alerta
        '
        Me.PictureBox_fechar_alerta.Image = Global.Sollelin.My.Resources.Resources.fechar_14_off
        Me.PictureBox_fechar_alerta.Location = New System.Drawing.Point(696, 1)
        Me.PictureBox_fechar_alerta.Name = "PictureBox_fechar_alerta"
        Me.PictureBox_fechar_alerta.Size = New System.Drawing.Size(14, 14)
        Me.PictureBox_fechar_alerta.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_fechar_alerta.TabIndex = 2
        Me.PictureBox_fechar_alerta.TabStop = False
        '
        'Label_alerta_myprotection
        '
        Me.Label_alerta_myprotection.AutoSize = True
        Me.Label_alerta_myprotection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_alerta_myprotection.Location = New System.Drawing.Point(95, 29)
        Me.Label_alerta_myprotection.Name = "Label_alerta_myprotection"
        Me.Label_alerta_myprotection.Size = New System.Drawing.Size(465, 32)
        Me.Label_alerta_myprotection.TabIndex = 1
        Me.Label_alerta_myprotection.Text = "Esta ocorrência já foi pré-atendida pelo cliente via myProtection." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "As informações e" & _
    "xibidas a seguir foram coletadas ou fornecidas pelo cliente!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.Sollelin.My.Resources.Resources.bell
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(86, 90)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Group_Alerta_myProtection
        '
        Me.Group_Alerta_myProtection.BackColor = System.Drawing.Color.White
        Me.Group_Alerta_myProtection.Controls.Add(Me.Label_alerta_myprotection)
        Me.Group_Alerta_myProtection.Controls.Add(Me.PictureBox_fechar_alerta)
        Me.Group_Alerta_myProtection.Controls.Add(Me.PictureBox1)
        Me.Group_Alerta_myProtection.Location = New System.Drawing.Point(12, 214)
        Me.Group_Alerta_myProtection.Name = "Group_Alerta_myProtection"
        Me.Group_Alerta_myProtection.Size = New System.Drawing.Size(712, 96)
        Me.Group_Alerta_myProtection.TabIndex = 25
        Me.Group_Alerta_myProtection.Visible = False
        '
        'Control_ocorrencia_inicio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Group_Alerta_myProtection)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button_avancar)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Control_ocorrencia_inicio"
        Me.Size = New System.Drawing.Size(780, 320)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox_fechar_alerta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Alerta_myProtection.ResumeLayout(False)
        Me.Group_Alerta_myProtection.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents radio_falsa As RadioButton
    Friend WithEvents radio_vtr As RadioButton
    Friend WithEvents radio_tecnico As RadioButton
    Friend WithEvents radio_contato_cliente As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents radio_policia As RadioButton
    Friend WithEvents Button_avancar As Button
    Friend WithEvents radio_visitante As RadioButton
    Friend WithEvents radio_convidado As RadioButton
    Friend WithEvents radio_morador As RadioButton
    Friend WithEvents Radio_incendio As RadioButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents radio_simplificado As RadioButton
    Friend WithEvents PictureBox_fechar_alerta As PictureBox
    Friend WithEvents Label_alerta_myprotection As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Group_Alerta_myProtection As MyPanel
End Class
