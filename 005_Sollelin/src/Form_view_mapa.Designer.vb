<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_view_mapa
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
        Me.Browser_mapa = New Microsoft.Web.WebView2.WinForms.WebView2()
        CType(Me.Browser_mapa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Browser_mapa
        '
        Me.Browser_mapa.AllowExternalDrop = True
        Me.Browser_mapa.CreationProperties = Nothing
        Me.Browser_mapa.DefaultBackgroundColor = System.Drawing.Color.White
        Me.Browser_mapa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Browser_mapa.Location = New System.Drawing.Point(0, 0)
        Me.Browser_mapa.Name = "Browser_mapa"
        Me.Browser_mapa.Size = New System.Drawing.Size(784, 561)
        Me.Browser_mapa.TabIndex = 0
        Me.Browser_mapa.ZoomFactor = 1.0R
        '
        'Form_view_mapa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.Browser_mapa)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "Form_view_mapa"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Mapa"
        CType(Me.Browser_mapa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Browser_mapa As Microsoft.Web.WebView2.WinForms.WebView2
End Class
