<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_p2p_controles_ptz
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
        Me.bt_cima = New System.Windows.Forms.Button()
        Me.bt_esquerda = New System.Windows.Forms.Button()
        Me.bt_home = New System.Windows.Forms.Button()
        Me.bt_direita = New System.Windows.Forms.Button()
        Me.bt_baixo = New System.Windows.Forms.Button()
        Me.bt_zoom_mais = New System.Windows.Forms.Button()
        Me.bt_zoom_menos = New System.Windows.Forms.Button()
        Me.TrackBar_velocidade = New System.Windows.Forms.TrackBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_status = New System.Windows.Forms.Label()
        CType(Me.TrackBar_velocidade, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt_cima
        '
        Me.bt_cima.Location = New System.Drawing.Point(60, 12)
        Me.bt_cima.Name = "bt_cima"
        Me.bt_cima.Size = New System.Drawing.Size(42, 42)
        Me.bt_cima.TabIndex = 0
        Me.bt_cima.Tag = "cima"
        Me.bt_cima.Text = "▲"
        Me.bt_cima.UseVisualStyleBackColor = True
        '
        'bt_esquerda
        '
        Me.bt_esquerda.Location = New System.Drawing.Point(14, 58)
        Me.bt_esquerda.Name = "bt_esquerda"
        Me.bt_esquerda.Size = New System.Drawing.Size(42, 42)
        Me.bt_esquerda.TabIndex = 1
        Me.bt_esquerda.Tag = "esquerda"
        Me.bt_esquerda.Text = "◄"
        Me.bt_esquerda.UseVisualStyleBackColor = True
        '
        'bt_home
        '
        Me.bt_home.Location = New System.Drawing.Point(60, 58)
        Me.bt_home.Name = "bt_home"
        Me.bt_home.Size = New System.Drawing.Size(42, 42)
        Me.bt_home.TabIndex = 2
        Me.bt_home.Tag = "home"
        Me.bt_home.Text = "●"
        Me.bt_home.UseVisualStyleBackColor = True
        '
        'bt_direita
        '
        Me.bt_direita.Location = New System.Drawing.Point(106, 58)
        Me.bt_direita.Name = "bt_direita"
        Me.bt_direita.Size = New System.Drawing.Size(42, 42)
        Me.bt_direita.TabIndex = 3
        Me.bt_direita.Tag = "direita"
        Me.bt_direita.Text = "►"
        Me.bt_direita.UseVisualStyleBackColor = True
        '
        'bt_baixo
        '
        Me.bt_baixo.Location = New System.Drawing.Point(60, 104)
        Me.bt_baixo.Name = "bt_baixo"
        Me.bt_baixo.Size = New System.Drawing.Size(42, 42)
        Me.bt_baixo.TabIndex = 4
        Me.bt_baixo.Tag = "baixo"
        Me.bt_baixo.Text = "▼"
        Me.bt_baixo.UseVisualStyleBackColor = True
        '
        'bt_zoom_mais
        '
        Me.bt_zoom_mais.Location = New System.Drawing.Point(166, 12)
        Me.bt_zoom_mais.Name = "bt_zoom_mais"
        Me.bt_zoom_mais.Size = New System.Drawing.Size(42, 42)
        Me.bt_zoom_mais.TabIndex = 5
        Me.bt_zoom_mais.Tag = "zoom_mais"
        Me.bt_zoom_mais.Text = "+"
        Me.bt_zoom_mais.UseVisualStyleBackColor = True
        '
        'bt_zoom_menos
        '
        Me.bt_zoom_menos.Location = New System.Drawing.Point(166, 58)
        Me.bt_zoom_menos.Name = "bt_zoom_menos"
        Me.bt_zoom_menos.Size = New System.Drawing.Size(42, 42)
        Me.bt_zoom_menos.TabIndex = 6
        Me.bt_zoom_menos.Tag = "zoom_menos"
        Me.bt_zoom_menos.Text = "-"
        Me.bt_zoom_menos.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 160)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Velocidade:"
        '
        'TrackBar_velocidade
        '
        Me.TrackBar_velocidade.Location = New System.Drawing.Point(80, 152)
        Me.TrackBar_velocidade.Maximum = 8
        Me.TrackBar_velocidade.Minimum = 1
        Me.TrackBar_velocidade.Name = "TrackBar_velocidade"
        Me.TrackBar_velocidade.Size = New System.Drawing.Size(140, 45)
        Me.TrackBar_velocidade.TabIndex = 8
        Me.TrackBar_velocidade.Value = 4
        '
        'lbl_status
        '
        Me.lbl_status.Location = New System.Drawing.Point(12, 196)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(208, 30)
        Me.lbl_status.TabIndex = 9
        '
        'Form_p2p_controles_ptz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(232, 232)
        Me.Controls.Add(Me.lbl_status)
        Me.Controls.Add(Me.TrackBar_velocidade)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt_cima)
        Me.Controls.Add(Me.bt_esquerda)
        Me.Controls.Add(Me.bt_home)
        Me.Controls.Add(Me.bt_direita)
        Me.Controls.Add(Me.bt_baixo)
        Me.Controls.Add(Me.bt_zoom_mais)
        Me.Controls.Add(Me.bt_zoom_menos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form_p2p_controles_ptz"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Controles PTZ"
        Me.TopMost = True
        CType(Me.TrackBar_velocidade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents bt_cima As Button
    Friend WithEvents bt_esquerda As Button
    Friend WithEvents bt_home As Button
    Friend WithEvents bt_direita As Button
    Friend WithEvents bt_baixo As Button
    Friend WithEvents bt_zoom_mais As Button
    Friend WithEvents bt_zoom_menos As Button
    Friend WithEvents TrackBar_velocidade As TrackBar
    Friend WithEvents Label1 As Label
    Friend WithEvents lbl_status As Label
End Class
