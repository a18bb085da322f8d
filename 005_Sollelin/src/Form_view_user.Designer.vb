<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_view_user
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_view_user))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.bt_cancela = New System.Windows.Forms.Button()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.MyPanel1 = New Sollelin.MyPanel()
        Me.Label_nome = New System.Windows.Forms.Label()
        Me.Picture_my_protection = New System.Windows.Forms.PictureBox()
        Me.Label_data_nascimento = New System.Windows.Forms.Label()
        Me.Picture_sms = New System.Windows.Forms.PictureBox()
        Me.Picture_notificacao = New System.Windows.Forms.PictureBox()
        Me.Label_observacao = New System.Windows.Forms.Label()
        Me.Label_cnh = New System.Windows.Forms.Label()
        Me.Label_rg = New System.Windows.Forms.Label()
        Me.Label_funcao = New System.Windows.Forms.Label()
        Me.Label_cpf = New System.Windows.Forms.Label()
        Me.Label_endereco = New System.Windows.Forms.Label()
        Me.Label_nome_completo = New System.Windows.Forms.Label()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        CType(Me.Picture_my_protection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_sms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_notificacao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(244, 327)
        Me.TabControl1.TabIndex = 0
        '
        'bt_cancela
        '
        Me.bt_cancela.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_cancela.Image = My.Resources.Resources.bt_cancela_32
        Me.bt_cancela.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_cancela.Location = New System.Drawing.Point(292, 282)
        Me.bt_cancela.Name = "bt_cancela"
        Me.bt_cancela.Size = New System.Drawing.Size(131, 48)
        Me.bt_cancela.TabIndex = 3
        Me.bt_cancela.Text = "Cancelar"
        Me.bt_cancela.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.TabControl1)
        Me.SplitContainer2.Panel1.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.MyPanel1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.bt_cancela)
        Me.SplitContainer2.Panel2.Padding = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.SplitContainer2.Size = New System.Drawing.Size(675, 333)
        Me.SplitContainer2.SplitterDistance = 247
        Me.SplitContainer2.SplitterWidth = 2
        Me.SplitContainer2.TabIndex = 1
        '
        'MyPanel1
        '
        Me.MyPanel1.Controls.Add(Me.Label_nome)
        Me.MyPanel1.Controls.Add(Me.Picture_my_protection)
        Me.MyPanel1.Controls.Add(Me.Label_data_nascimento)
        Me.MyPanel1.Controls.Add(Me.Picture_sms)
        Me.MyPanel1.Controls.Add(Me.Picture_notificacao)
        Me.MyPanel1.Controls.Add(Me.Label_observacao)
        Me.MyPanel1.Controls.Add(Me.Label_cnh)
        Me.MyPanel1.Controls.Add(Me.Label_rg)
        Me.MyPanel1.Controls.Add(Me.Label_funcao)
        Me.MyPanel1.Controls.Add(Me.Label_cpf)
        Me.MyPanel1.Controls.Add(Me.Label_endereco)
        Me.MyPanel1.Controls.Add(Me.Label_nome_completo)
        Me.MyPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel1.Location = New System.Drawing.Point(0, 3)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Size = New System.Drawing.Size(423, 273)
        Me.MyPanel1.TabIndex = 4
        '
        'Label_nome
        '
        Me.Label_nome.AutoSize = True
        Me.Label_nome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_nome.Location = New System.Drawing.Point(10, 28)
        Me.Label_nome.Name = "Label_nome"
        Me.Label_nome.Size = New System.Drawing.Size(45, 13)
        Me.Label_nome.TabIndex = 11
        Me.Label_nome.Text = "Label1"
        '
        'Picture_my_protection
        '
        Me.Picture_my_protection.Image = My.Resources.Resources.my_protection_32_off
        Me.Picture_my_protection.Location = New System.Drawing.Point(303, 9)
        Me.Picture_my_protection.Name = "Picture_my_protection"
        Me.Picture_my_protection.Size = New System.Drawing.Size(33, 32)
        Me.Picture_my_protection.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture_my_protection.TabIndex = 10
        Me.Picture_my_protection.TabStop = False
        '
        'Label_data_nascimento
        '
        Me.Label_data_nascimento.AutoSize = True
        Me.Label_data_nascimento.Location = New System.Drawing.Point(10, 119)
        Me.Label_data_nascimento.Name = "Label_data_nascimento"
        Me.Label_data_nascimento.Size = New System.Drawing.Size(39, 13)
        Me.Label_data_nascimento.TabIndex = 9
        Me.Label_data_nascimento.Text = "Label1"
        '
        'Picture_sms
        '
        Me.Picture_sms.Image = My.Resources.Resources.sms_32_off
        Me.Picture_sms.Location = New System.Drawing.Point(342, 9)
        Me.Picture_sms.Name = "Picture_sms"
        Me.Picture_sms.Size = New System.Drawing.Size(33, 33)
        Me.Picture_sms.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture_sms.TabIndex = 8
        Me.Picture_sms.TabStop = False
        '
        'Picture_notificacao
        '
        Me.Picture_notificacao.Image = My.Resources.Resources.notificacao_32_off
        Me.Picture_notificacao.Location = New System.Drawing.Point(381, 9)
        Me.Picture_notificacao.Name = "Picture_notificacao"
        Me.Picture_notificacao.Size = New System.Drawing.Size(33, 33)
        Me.Picture_notificacao.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture_notificacao.TabIndex = 7
        Me.Picture_notificacao.TabStop = False
        '
        'Label_observacao
        '
        Me.Label_observacao.AutoSize = True
        Me.Label_observacao.Location = New System.Drawing.Point(10, 207)
        Me.Label_observacao.Name = "Label_observacao"
        Me.Label_observacao.Size = New System.Drawing.Size(39, 13)
        Me.Label_observacao.TabIndex = 6
        Me.Label_observacao.Text = "Label3"
        '
        'Label_cnh
        '
        Me.Label_cnh.AutoSize = True
        Me.Label_cnh.Location = New System.Drawing.Point(10, 151)
        Me.Label_cnh.Name = "Label_cnh"
        Me.Label_cnh.Size = New System.Drawing.Size(39, 13)
        Me.Label_cnh.TabIndex = 5
        Me.Label_cnh.Text = "Label3"
        '
        'Label_rg
        '
        Me.Label_rg.AutoSize = True
        Me.Label_rg.Location = New System.Drawing.Point(152, 177)
        Me.Label_rg.Name = "Label_rg"
        Me.Label_rg.Size = New System.Drawing.Size(39, 13)
        Me.Label_rg.TabIndex = 4
        Me.Label_rg.Text = "Label1"
        '
        'Label_funcao
        '
        Me.Label_funcao.AutoSize = True
        Me.Label_funcao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_funcao.Location = New System.Drawing.Point(235, 67)
        Me.Label_funcao.Name = "Label_funcao"
        Me.Label_funcao.Size = New System.Drawing.Size(45, 13)
        Me.Label_funcao.TabIndex = 3
        Me.Label_funcao.Text = "Label1"
        '
        'Label_cpf
        '
        Me.Label_cpf.AutoSize = True
        Me.Label_cpf.Location = New System.Drawing.Point(10, 177)
        Me.Label_cpf.Name = "Label_cpf"
        Me.Label_cpf.Size = New System.Drawing.Size(39, 13)
        Me.Label_cpf.TabIndex = 2
        Me.Label_cpf.Text = "Label3"
        '
        'Label_endereco
        '
        Me.Label_endereco.AutoSize = True
        Me.Label_endereco.Location = New System.Drawing.Point(10, 93)
        Me.Label_endereco.Name = "Label_endereco"
        Me.Label_endereco.Size = New System.Drawing.Size(39, 13)
        Me.Label_endereco.TabIndex = 1
        Me.Label_endereco.Text = "Label2"
        '
        'Label_nome_completo
        '
        Me.Label_nome_completo.AutoSize = True
        Me.Label_nome_completo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_nome_completo.Location = New System.Drawing.Point(10, 67)
        Me.Label_nome_completo.Name = "Label_nome_completo"
        Me.Label_nome_completo.Size = New System.Drawing.Size(45, 13)
        Me.Label_nome_completo.TabIndex = 0
        Me.Label_nome_completo.Text = "Label1"
        '
        'Form_view_user
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(675, 333)
        Me.Controls.Add(Me.SplitContainer2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_view_user"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Perfil do Usuário"
        Me.TopMost = True
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        CType(Me.Picture_my_protection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_sms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_notificacao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As Windows.Forms.TabControl
    Friend WithEvents bt_cancela As Windows.Forms.Button
    Friend WithEvents SplitContainer2 As Windows.Forms.SplitContainer
    Friend WithEvents MyPanel1 As MyPanel
    Friend WithEvents Label_cpf As Windows.Forms.Label
    Friend WithEvents Label_endereco As Windows.Forms.Label
    Friend WithEvents Label_nome_completo As Windows.Forms.Label
    Friend WithEvents Label_funcao As Windows.Forms.Label
    Friend WithEvents Label_rg As Windows.Forms.Label
    Friend WithEvents Picture_sms As Windows.Forms.PictureBox
    Friend WithEvents Picture_notificacao As Windows.Forms.PictureBox
    Friend WithEvents Label_observacao As Windows.Forms.Label
    Friend WithEvents Label_cnh As Windows.Forms.Label
    Friend WithEvents Label_data_nascimento As Windows.Forms.Label
    Friend WithEvents Picture_my_protection As Windows.Forms.PictureBox
    Friend WithEvents Label_nome As Windows.Forms.Label
End Class
