<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_erro_conexao
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_titulo = New System.Windows.Forms.Label()
        Me.lbl_mensagem = New System.Windows.Forms.TextBox()
        Me.bt_reconectar = New System.Windows.Forms.Button()
        Me.bt_sair = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.conexao_servidor
        Me.PictureBox1.Location = New System.Drawing.Point(8, 37)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(76, 76)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lbl_titulo
        '
        Me.lbl_titulo.AutoSize = True
        Me.lbl_titulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_titulo.Location = New System.Drawing.Point(88, 9)
        Me.lbl_titulo.Name = "lbl_titulo"
        Me.lbl_titulo.Size = New System.Drawing.Size(190, 15)
        Me.lbl_titulo.TabIndex = 1
        Me.lbl_titulo.Text = "Conexão com o servidor perdida"
        '
        'lbl_mensagem
        '
        Me.lbl_mensagem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_mensagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mensagem.Location = New System.Drawing.Point(91, 40)
        Me.lbl_mensagem.Multiline = True
        Me.lbl_mensagem.Name = "lbl_mensagem"
        Me.lbl_mensagem.ReadOnly = True
        Me.lbl_mensagem.Size = New System.Drawing.Size(379, 90)
        Me.lbl_mensagem.TabIndex = 2
        '
        'bt_reconectar
        '
        Me.bt_reconectar.Image = My.Resources.Resources.br_reset_conexao_24_1
        Me.bt_reconectar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_reconectar.Location = New System.Drawing.Point(479, 54)
        Me.bt_reconectar.Name = "bt_reconectar"
        Me.bt_reconectar.Size = New System.Drawing.Size(98, 35)
        Me.bt_reconectar.TabIndex = 3
        Me.bt_reconectar.Text = "Reconectar"
        Me.bt_reconectar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_reconectar.UseVisualStyleBackColor = True
        '
        'bt_sair
        '
        Me.bt_sair.Image = My.Resources.Resources.bt_sair
        Me.bt_sair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_sair.Location = New System.Drawing.Point(479, 95)
        Me.bt_sair.Name = "bt_sair"
        Me.bt_sair.Size = New System.Drawing.Size(98, 35)
        Me.bt_sair.TabIndex = 4
        Me.bt_sair.Text = "Sair"
        Me.bt_sair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_sair.UseVisualStyleBackColor = True
        '
        'Form_erro_conexao
        '
        Me.AcceptButton = Me.bt_reconectar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(582, 142)
        Me.ControlBox = False
        Me.Controls.Add(Me.bt_sair)
        Me.Controls.Add(Me.bt_reconectar)
        Me.Controls.Add(Me.lbl_mensagem)
        Me.Controls.Add(Me.lbl_titulo)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form_erro_conexao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TORTAREN - Conexão"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_titulo As System.Windows.Forms.Label
    Friend WithEvents lbl_mensagem As System.Windows.Forms.TextBox
    Friend WithEvents bt_reconectar As System.Windows.Forms.Button
    Friend WithEvents bt_sair As System.Windows.Forms.Button
End Class
