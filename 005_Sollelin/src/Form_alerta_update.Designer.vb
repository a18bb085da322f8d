<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_alerta_update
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
        Me.Label_nova_versao = New System.Windows.Forms.Label()
        Me.Label_nota = New System.Windows.Forms.Label()
        Me.Label_titulo = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_nova_versao
        '
        Me.Label_nova_versao.AutoSize = True
        Me.Label_nova_versao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_nova_versao.Location = New System.Drawing.Point(146, 12)
        Me.Label_nova_versao.Name = "Label_nova_versao"
        Me.Label_nova_versao.Size = New System.Drawing.Size(45, 13)
        Me.Label_nova_versao.TabIndex = 8
        Me.Label_nova_versao.Text = "Label1"
        '
        'Label_nota
        '
        Me.Label_nota.Location = New System.Drawing.Point(146, 53)
        Me.Label_nota.Name = "Label_nota"
        Me.Label_nota.Size = New System.Drawing.Size(495, 133)
        Me.Label_nota.TabIndex = 7
        Me.Label_nota.Text = "Label2"
        '
        'Label_titulo
        '
        Me.Label_titulo.AutoSize = True
        Me.Label_titulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_titulo.Location = New System.Drawing.Point(146, 32)
        Me.Label_titulo.Name = "Label_titulo"
        Me.Label_titulo.Size = New System.Drawing.Size(45, 13)
        Me.Label_titulo.TabIndex = 6
        Me.Label_titulo.Text = "Label1"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.icone_tortaren_128
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 128)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(337, 224)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(304, 28)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Não obrigado! Vou fazer mais tarde, manualmente."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(337, 189)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(304, 28)
        Me.Button6.TabIndex = 9
        Me.Button6.Text = "Baixar e configurar atualizações agora! (Recomendado)"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Form_alerta_update
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(653, 264)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Label_nova_versao)
        Me.Controls.Add(Me.Label_nota)
        Me.Controls.Add(Me.Label_titulo)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form_alerta_update"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Atualização Disponível"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label_nova_versao As Label
    Friend WithEvents Label_nota As Label
    Friend WithEvents Label_titulo As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Button6 As Button
End Class
