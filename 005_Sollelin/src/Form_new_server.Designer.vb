<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_new_server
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
        Me.txt_descricao = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_host = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_porta_dados = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_porta_http = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox_senha = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox_usuario = New System.Windows.Forms.TextBox()
        Me.CheckBox_login_autmatico = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'txt_descricao
        '
        Me.txt_descricao.Location = New System.Drawing.Point(75, 35)
        Me.txt_descricao.Name = "txt_descricao"
        Me.txt_descricao.Size = New System.Drawing.Size(259, 20)
        Me.txt_descricao.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Descrição:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Host (IP):"
        '
        'txt_host
        '
        Me.txt_host.Location = New System.Drawing.Point(75, 61)
        Me.txt_host.Name = "txt_host"
        Me.txt_host.Size = New System.Drawing.Size(259, 20)
        Me.txt_host.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Porta Dados:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_porta_dados
        '
        Me.txt_porta_dados.Location = New System.Drawing.Point(75, 113)
        Me.txt_porta_dados.Name = "txt_porta_dados"
        Me.txt_porta_dados.Size = New System.Drawing.Size(40, 20)
        Me.txt_porta_dados.TabIndex = 4
        Me.txt_porta_dados.Text = "3001"
        Me.txt_porta_dados.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(226, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Digite os dados do servidor e clique em salvar."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(117, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Porta HTTP:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_porta_http
        '
        Me.txt_porta_http.Location = New System.Drawing.Point(184, 113)
        Me.txt_porta_http.Name = "txt_porta_http"
        Me.txt_porta_http.Size = New System.Drawing.Size(40, 20)
        Me.txt_porta_http.TabIndex = 9
        Me.txt_porta_http.Text = "80"
        Me.txt_porta_http.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Image = My.Resources.Resources.bt_cancela_32
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(351, 79)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(89, 38)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Cancelar"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.bt_confirma_32
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(351, 35)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(89, 38)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Salvar"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(179, 90)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Senha:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox_senha
        '
        Me.TextBox_senha.Location = New System.Drawing.Point(224, 87)
        Me.TextBox_senha.Name = "TextBox_senha"
        Me.TextBox_senha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.TextBox_senha.Size = New System.Drawing.Size(110, 20)
        Me.TextBox_senha.TabIndex = 13
        Me.TextBox_senha.Text = "tortaren"
        Me.TextBox_senha.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Usário API:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox_usuario
        '
        Me.TextBox_usuario.Location = New System.Drawing.Point(75, 87)
        Me.TextBox_usuario.Name = "TextBox_usuario"
        Me.TextBox_usuario.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_usuario.TabIndex = 11
        Me.TextBox_usuario.Text = "api"
        Me.TextBox_usuario.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox_login_autmatico
        '
        Me.CheckBox_login_autmatico.AutoSize = True
        Me.CheckBox_login_autmatico.Location = New System.Drawing.Point(227, 115)
        Me.CheckBox_login_autmatico.Name = "CheckBox_login_autmatico"
        Me.CheckBox_login_autmatico.Size = New System.Drawing.Size(111, 17)
        Me.CheckBox_login_autmatico.TabIndex = 15
        Me.CheckBox_login_autmatico.Text = "Login Automático "
        Me.CheckBox_login_autmatico.UseVisualStyleBackColor = True
        '
        'Form_new_server
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(452, 143)
        Me.Controls.Add(Me.CheckBox_login_autmatico)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBox_senha)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox_usuario)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_porta_http)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_porta_dados)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_host)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_descricao)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form_new_server"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Novo Servidor"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_descricao As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_host As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txt_porta_dados As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txt_porta_http As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBox_senha As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBox_usuario As TextBox
    Friend WithEvents CheckBox_login_autmatico As CheckBox
End Class
