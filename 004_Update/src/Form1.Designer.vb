<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btsair = New System.Windows.Forms.Button()
        Me.lblsloc = New System.Windows.Forms.Label()
        Me.btDownload = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.lblspd = New System.Windows.Forms.Label()
        Me.lblpercent = New System.Windows.Forms.Label()
        Me.lbldownloading = New System.Windows.Forms.Label()
        Me.lblsize = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblstat = New System.Windows.Forms.Label()
        Me.btCancelar = New System.Windows.Forms.Button()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(155, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(146, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Velocidade da Transferência:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(156, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Tamanho do Arquivo:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(155, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Servidor:"
        '
        'btsair
        '
        Me.btsair.Location = New System.Drawing.Point(548, 150)
        Me.btsair.Name = "btsair"
        Me.btsair.Size = New System.Drawing.Size(83, 30)
        Me.btsair.TabIndex = 26
        Me.btsair.Text = "Sair"
        Me.btsair.UseVisualStyleBackColor = True
        '
        'lblsloc
        '
        Me.lblsloc.AutoSize = True
        Me.lblsloc.Location = New System.Drawing.Point(12, 213)
        Me.lblsloc.Name = "lblsloc"
        Me.lblsloc.Size = New System.Drawing.Size(36, 13)
        Me.lblsloc.TabIndex = 25
        Me.lblsloc.Text = "lblsloc"
        '
        'btDownload
        '
        Me.btDownload.Location = New System.Drawing.Point(548, 85)
        Me.btDownload.Name = "btDownload"
        Me.btDownload.Size = New System.Drawing.Size(83, 30)
        Me.btDownload.TabIndex = 17
        Me.btDownload.Text = "Download"
        Me.btDownload.UseVisualStyleBackColor = True
        '
        'lblspd
        '
        Me.lblspd.AutoSize = True
        Me.lblspd.Location = New System.Drawing.Point(301, 60)
        Me.lblspd.Name = "lblspd"
        Me.lblspd.Size = New System.Drawing.Size(34, 13)
        Me.lblspd.TabIndex = 24
        Me.lblspd.Text = "lblspd"
        '
        'lblpercent
        '
        Me.lblpercent.AllowDrop = True
        Me.lblpercent.AutoSize = True
        Me.lblpercent.BackColor = System.Drawing.Color.Transparent
        Me.lblpercent.Location = New System.Drawing.Point(578, 213)
        Me.lblpercent.Name = "lblpercent"
        Me.lblpercent.Size = New System.Drawing.Size(53, 13)
        Me.lblpercent.TabIndex = 23
        Me.lblpercent.Text = "lblpercent"
        '
        'lbldownloading
        '
        Me.lbldownloading.AutoSize = True
        Me.lbldownloading.Location = New System.Drawing.Point(210, 13)
        Me.lbldownloading.Name = "lbldownloading"
        Me.lbldownloading.Size = New System.Drawing.Size(77, 13)
        Me.lbldownloading.TabIndex = 22
        Me.lbldownloading.Text = "lbldownloading"
        '
        'lblsize
        '
        Me.lblsize.AutoSize = True
        Me.lblsize.Location = New System.Drawing.Point(271, 36)
        Me.lblsize.Name = "lblsize"
        Me.lblsize.Size = New System.Drawing.Size(35, 13)
        Me.lblsize.TabIndex = 21
        Me.lblsize.Text = "lblsize"
        '
        'Timer1
        '
        Me.Timer1.Interval = 2500
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 187)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(619, 23)
        Me.ProgressBar1.TabIndex = 20
        '
        'lblstat
        '
        Me.lblstat.AutoSize = True
        Me.lblstat.Location = New System.Drawing.Point(12, 167)
        Me.lblstat.Name = "lblstat"
        Me.lblstat.Size = New System.Drawing.Size(34, 13)
        Me.lblstat.TabIndex = 19
        Me.lblstat.Text = "lblstar"
        '
        'btCancelar
        '
        Me.btCancelar.Location = New System.Drawing.Point(548, 118)
        Me.btCancelar.Name = "btCancelar"
        Me.btCancelar.Size = New System.Drawing.Size(83, 30)
        Me.btCancelar.TabIndex = 18
        Me.btCancelar.Text = "Cancelar"
        Me.btCancelar.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.gif_setup
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 128)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 27
        Me.PictureBox1.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(158, 85)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(370, 78)
        Me.TextBox1.TabIndex = 31
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(644, 234)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btsair)
        Me.Controls.Add(Me.lblsloc)
        Me.Controls.Add(Me.btDownload)
        Me.Controls.Add(Me.lblspd)
        Me.Controls.Add(Me.lblpercent)
        Me.Controls.Add(Me.lbldownloading)
        Me.Controls.Add(Me.lblsize)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lblstat)
        Me.Controls.Add(Me.btCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "TORTAREN Update 1.5"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label1 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents btsair As Button
    Friend WithEvents lblsloc As Label
    Friend WithEvents btDownload As Button
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents lblspd As Label
    Friend WithEvents lblpercent As Label
    Friend WithEvents lbldownloading As Label
    Friend WithEvents lblsize As Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents lblstat As Label
    Friend WithEvents btCancelar As Button
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker3 As System.ComponentModel.BackgroundWorker
    Friend WithEvents TextBox1 As TextBox
End Class
