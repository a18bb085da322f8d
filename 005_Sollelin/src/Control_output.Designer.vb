<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Control_output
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
        Me.MyPanel1 = New Sollelin.MyPanel
        Me.MyPanel2 = New Sollelin.MyPanel
        Me.PictureBox_bt = New System.Windows.Forms.PictureBox
        Me.Label_legenda = New System.Windows.Forms.Label
        Me.MyPanel1.SuspendLayout()
        Me.MyPanel2.SuspendLayout()
        CType(Me.PictureBox_bt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MyPanel1
        '
        Me.MyPanel1.Controls.Add(Me.MyPanel2)
        Me.MyPanel1.Controls.Add(Me.Label_legenda)
        Me.MyPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel1.Location = New System.Drawing.Point(2, 2)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Padding = New System.Windows.Forms.Padding(2)
        Me.MyPanel1.Size = New System.Drawing.Size(56, 76)
        Me.MyPanel1.TabIndex = 0
        '
        'MyPanel2
        '
        Me.MyPanel2.Controls.Add(Me.PictureBox_bt)
        Me.MyPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel2.Location = New System.Drawing.Point(2, 39)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.Padding = New System.Windows.Forms.Padding(2)
        Me.MyPanel2.Size = New System.Drawing.Size(52, 35)
        Me.MyPanel2.TabIndex = 1
        '
        'PictureBox_bt
        '
        Me.PictureBox_bt.BackgroundImage = Global.Sollelin.My.Resources.Resources.Toggle_off_64
        Me.PictureBox_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox_bt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox_bt.Location = New System.Drawing.Point(2, 2)
        Me.PictureBox_bt.Name = "PictureBox_bt"
        Me.PictureBox_bt.Size = New System.Drawing.Size(48, 31)
        Me.PictureBox_bt.TabIndex = 0
        Me.PictureBox_bt.TabStop = False
        '
        'Label_legenda
        '
        Me.Label_legenda.BackColor = System.Drawing.Color.Brown
        Me.Label_legenda.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_legenda.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_legenda.ForeColor = System.Drawing.Color.White
        Me.Label_legenda.Location = New System.Drawing.Point(2, 2)
        Me.Label_legenda.Name = "Label_legenda"
        Me.Label_legenda.Size = New System.Drawing.Size(52, 37)
        Me.Label_legenda.TabIndex = 0
        Me.Label_legenda.Text = "Saida 1"
        Me.Label_legenda.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Control_output
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MyPanel1)
        Me.Name = "Control_output"
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.Size = New System.Drawing.Size(60, 80)
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel2.ResumeLayout(False)
        CType(Me.PictureBox_bt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MyPanel1 As Sollelin.MyPanel
    Friend WithEvents MyPanel2 As Sollelin.MyPanel
    Friend WithEvents Label_legenda As System.Windows.Forms.Label
    Friend WithEvents PictureBox_bt As System.Windows.Forms.PictureBox

End Class
