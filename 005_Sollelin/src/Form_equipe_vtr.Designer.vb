<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_equipe_vtr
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
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.combo_agente = New System.Windows.Forms.ComboBox()
        Me.combo_vtr = New System.Windows.Forms.ComboBox()
        Me.ck_envia_app = New System.Windows.Forms.CheckBox()
        Me.bt_confirma = New System.Windows.Forms.Button()
        Me.bt_cancela = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(94, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Agente/Fiscal"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(94, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "VTR"
        '
        'combo_agente
        '
        Me.combo_agente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_agente.Location = New System.Drawing.Point(94, 28)
        Me.combo_agente.Name = "combo_agente"
        Me.combo_agente.Size = New System.Drawing.Size(300, 21)
        Me.combo_agente.TabIndex = 1
        '
        'combo_vtr
        '
        Me.combo_vtr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_vtr.Location = New System.Drawing.Point(94, 72)
        Me.combo_vtr.Name = "combo_vtr"
        Me.combo_vtr.Size = New System.Drawing.Size(300, 21)
        Me.combo_vtr.TabIndex = 3
        '
        'ck_envia_app
        '
        Me.ck_envia_app.AutoSize = True
        Me.ck_envia_app.Location = New System.Drawing.Point(94, 104)
        Me.ck_envia_app.Name = "ck_envia_app"
        Me.ck_envia_app.Size = New System.Drawing.Size(160, 17)
        Me.ck_envia_app.TabIndex = 4
        Me.ck_envia_app.Text = "Enviar para o aplicativo"
        Me.ck_envia_app.UseVisualStyleBackColor = True
        '
        'bt_confirma
        '
        Me.bt_confirma.Image = My.Resources.Resources.bt_confirma_32
        Me.bt_confirma.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_confirma.Location = New System.Drawing.Point(406, 28)
        Me.bt_confirma.Name = "bt_confirma"
        Me.bt_confirma.Size = New System.Drawing.Size(96, 37)
        Me.bt_confirma.TabIndex = 5
        Me.bt_confirma.Text = "Confirmar"
        Me.bt_confirma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_confirma.UseVisualStyleBackColor = True
        '
        'bt_cancela
        '
        Me.bt_cancela.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_cancela.Image = My.Resources.Resources.bt_cancela_32
        Me.bt_cancela.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_cancela.Location = New System.Drawing.Point(406, 71)
        Me.bt_cancela.Name = "bt_cancela"
        Me.bt_cancela.Size = New System.Drawing.Size(96, 37)
        Me.bt_cancela.TabIndex = 6
        Me.bt_cancela.Text = "Cancelar"
        Me.bt_cancela.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_cancela.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.mnu_vtr
        Me.PictureBox1.Location = New System.Drawing.Point(10, 28)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(76, 76)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'Form_equipe_vtr
        '
        Me.AcceptButton = Me.bt_confirma
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bt_cancela
        Me.ClientSize = New System.Drawing.Size(514, 132)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.bt_cancela)
        Me.Controls.Add(Me.bt_confirma)
        Me.Controls.Add(Me.ck_envia_app)
        Me.Controls.Add(Me.combo_vtr)
        Me.Controls.Add(Me.combo_agente)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form_equipe_vtr"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Enviar VTR"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents combo_agente As ComboBox
    Friend WithEvents combo_vtr As ComboBox
    Friend WithEvents ck_envia_app As CheckBox
    Friend WithEvents bt_confirma As Button
    Friend WithEvents bt_cancela As Button
    Friend WithEvents PictureBox1 As PictureBox
End Class
