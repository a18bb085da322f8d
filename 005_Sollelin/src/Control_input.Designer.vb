<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Control_input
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

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MyPanel1 = New Sollelin.MyPanel()
        Me.MyPanel2 = New Sollelin.MyPanel()
        Me.Label_legenda = New System.Windows.Forms.Label()
        Me.Label_status = New System.Windows.Forms.Label()
        Me.MyPanel1.SuspendLayout()
        Me.MyPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MyPanel1
        '
        Me.MyPanel1.Controls.Add(Me.MyPanel2)
        Me.MyPanel1.Controls.Add(Me.Label_status)
        Me.MyPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Padding = New System.Windows.Forms.Padding(2)
        Me.MyPanel1.Size = New System.Drawing.Size(60, 80)
        Me.MyPanel1.TabIndex = 1
        '
        'MyPanel2
        '
        Me.MyPanel2.Controls.Add(Me.Label_legenda)
        Me.MyPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel2.Location = New System.Drawing.Point(2, 39)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel2.Size = New System.Drawing.Size(56, 39)
        Me.MyPanel2.TabIndex = 1
        '
        'Label_legenda
        '
        Me.Label_legenda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_legenda.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_legenda.Location = New System.Drawing.Point(3, 3)
        Me.Label_legenda.Name = "Label_legenda"
        Me.Label_legenda.Size = New System.Drawing.Size(50, 33)
        Me.Label_legenda.TabIndex = 0
        Me.Label_legenda.Text = "Label2"
        Me.Label_legenda.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_status
        '
        Me.Label_status.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_status.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_status.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_status.ForeColor = System.Drawing.Color.White
        Me.Label_status.Location = New System.Drawing.Point(2, 2)
        Me.Label_status.Name = "Label_status"
        Me.Label_status.Size = New System.Drawing.Size(56, 37)
        Me.Label_status.TabIndex = 0
        Me.Label_status.Text = "Saida 1"
        Me.Label_status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Control_input
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MyPanel1)
        Me.Name = "Control_input"
        Me.Size = New System.Drawing.Size(60, 80)
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MyPanel1 As Sollelin.MyPanel
    Friend WithEvents MyPanel2 As Sollelin.MyPanel
    Friend WithEvents Label_status As System.Windows.Forms.Label
    Friend WithEvents Label_legenda As System.Windows.Forms.Label

End Class
