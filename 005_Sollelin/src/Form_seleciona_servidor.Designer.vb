<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_seleciona_servidor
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox_servidores = New System.Windows.Forms.ComboBox()
        Me.bt_servidores = New System.Windows.Forms.Button()
        Me.bt_ok = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.txt_log = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.conexao_servidor
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(88, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Servidor"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox_servidores
        '
        Me.ComboBox_servidores.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_servidores.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_servidores.FormattingEnabled = True
        Me.ComboBox_servidores.Location = New System.Drawing.Point(90, 37)
        Me.ComboBox_servidores.Name = "ComboBox_servidores"
        Me.ComboBox_servidores.Size = New System.Drawing.Size(300, 28)
        Me.ComboBox_servidores.TabIndex = 2
        '
        'bt_servidores
        '
        Me.bt_servidores.Image = My.Resources.Resources.bt_config
        Me.bt_servidores.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_servidores.Location = New System.Drawing.Point(406, 119)
        Me.bt_servidores.Name = "bt_servidores"
        Me.bt_servidores.Size = New System.Drawing.Size(100, 42)
        Me.bt_servidores.TabIndex = 5
        Me.bt_servidores.Text = "Servidores"
        Me.bt_servidores.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt_ok
        '
        Me.bt_ok.Image = My.Resources.Resources.bt_confirma_32
        Me.bt_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_ok.Location = New System.Drawing.Point(406, 23)
        Me.bt_ok.Name = "bt_ok"
        Me.bt_ok.Size = New System.Drawing.Size(100, 42)
        Me.bt_ok.TabIndex = 3
        Me.bt_ok.Text = "&Conectar"
        Me.bt_ok.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cancel
        '
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Image = My.Resources.Resources.bt_cancela_32
        Me.Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cancel.Location = New System.Drawing.Point(406, 71)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(100, 42)
        Me.Cancel.TabIndex = 4
        Me.Cancel.Text = "&Sair"
        Me.Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_log
        '
        Me.txt_log.Location = New System.Drawing.Point(12, 82)
        Me.txt_log.Multiline = True
        Me.txt_log.Name = "txt_log"
        Me.txt_log.ReadOnly = True
        Me.txt_log.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_log.Size = New System.Drawing.Size(378, 79)
        Me.txt_log.TabIndex = 6
        Me.txt_log.TabStop = False
        '
        'Form_seleciona_servidor
        '
        Me.AcceptButton = Me.bt_ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(518, 173)
        Me.Controls.Add(Me.txt_log)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.bt_ok)
        Me.Controls.Add(Me.bt_servidores)
        Me.Controls.Add(Me.ComboBox_servidores)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form_seleciona_servidor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TORTAREN - Servidor"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBox_servidores As ComboBox
    Friend WithEvents bt_servidores As Button
    Friend WithEvents bt_ok As Button
    Friend WithEvents Cancel As Button
    Friend WithEvents txt_log As TextBox
End Class
