<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_add_visitante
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_nome = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_documento = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_celular = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_empresa = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_destino = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_motivo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_observacao = New System.Windows.Forms.TextBox()
        Me.ck_prestador = New System.Windows.Forms.CheckBox()
        Me.lbl_status = New System.Windows.Forms.Label()
        Me.bt_confirma = New System.Windows.Forms.Button()
        Me.bt_cancela = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nome:"
        '
        'txt_nome
        '
        Me.txt_nome.Location = New System.Drawing.Point(104, 15)
        Me.txt_nome.Name = "txt_nome"
        Me.txt_nome.Size = New System.Drawing.Size(310, 20)
        Me.txt_nome.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Documento:"
        '
        'txt_documento
        '
        Me.txt_documento.Location = New System.Drawing.Point(104, 41)
        Me.txt_documento.Name = "txt_documento"
        Me.txt_documento.Size = New System.Drawing.Size(310, 20)
        Me.txt_documento.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Celular:"
        '
        'txt_celular
        '
        Me.txt_celular.Location = New System.Drawing.Point(104, 67)
        Me.txt_celular.Name = "txt_celular"
        Me.txt_celular.Size = New System.Drawing.Size(310, 20)
        Me.txt_celular.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Empresa:"
        '
        'txt_empresa
        '
        Me.txt_empresa.Location = New System.Drawing.Point(104, 93)
        Me.txt_empresa.Name = "txt_empresa"
        Me.txt_empresa.Size = New System.Drawing.Size(310, 20)
        Me.txt_empresa.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 122)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Destino / Apto:"
        '
        'txt_destino
        '
        Me.txt_destino.Location = New System.Drawing.Point(104, 119)
        Me.txt_destino.Name = "txt_destino"
        Me.txt_destino.Size = New System.Drawing.Size(310, 20)
        Me.txt_destino.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 148)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Motivo:"
        '
        'txt_motivo
        '
        Me.txt_motivo.Location = New System.Drawing.Point(104, 145)
        Me.txt_motivo.Name = "txt_motivo"
        Me.txt_motivo.Size = New System.Drawing.Size(310, 20)
        Me.txt_motivo.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 174)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Observação:"
        '
        'txt_observacao
        '
        Me.txt_observacao.Location = New System.Drawing.Point(104, 171)
        Me.txt_observacao.Multiline = True
        Me.txt_observacao.Name = "txt_observacao"
        Me.txt_observacao.Size = New System.Drawing.Size(310, 50)
        Me.txt_observacao.TabIndex = 13
        '
        'ck_prestador
        '
        Me.ck_prestador.AutoSize = True
        Me.ck_prestador.Location = New System.Drawing.Point(104, 229)
        Me.ck_prestador.Name = "ck_prestador"
        Me.ck_prestador.Size = New System.Drawing.Size(160, 17)
        Me.ck_prestador.TabIndex = 14
        Me.ck_prestador.Text = "Prestador de serviço"
        Me.ck_prestador.UseVisualStyleBackColor = True
        '
        'lbl_status
        '
        Me.lbl_status.ForeColor = System.Drawing.Color.DarkRed
        Me.lbl_status.Location = New System.Drawing.Point(12, 255)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(402, 30)
        Me.lbl_status.TabIndex = 15
        '
        'bt_confirma
        '
        Me.bt_confirma.Image = My.Resources.Resources.bt_confirma_32
        Me.bt_confirma.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_confirma.Location = New System.Drawing.Point(428, 12)
        Me.bt_confirma.Name = "bt_confirma"
        Me.bt_confirma.Size = New System.Drawing.Size(96, 37)
        Me.bt_confirma.TabIndex = 16
        Me.bt_confirma.Text = "Salvar"
        Me.bt_confirma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_confirma.UseVisualStyleBackColor = True
        '
        'bt_cancela
        '
        Me.bt_cancela.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_cancela.Image = My.Resources.Resources.bt_cancela_32
        Me.bt_cancela.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_cancela.Location = New System.Drawing.Point(428, 55)
        Me.bt_cancela.Name = "bt_cancela"
        Me.bt_cancela.Size = New System.Drawing.Size(96, 37)
        Me.bt_cancela.TabIndex = 17
        Me.bt_cancela.Text = "Cancelar"
        Me.bt_cancela.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_cancela.UseVisualStyleBackColor = True
        '
        'Form_add_visitante
        '
        Me.AcceptButton = Me.bt_confirma
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bt_cancela
        Me.ClientSize = New System.Drawing.Size(536, 294)
        Me.Controls.Add(Me.bt_cancela)
        Me.Controls.Add(Me.bt_confirma)
        Me.Controls.Add(Me.lbl_status)
        Me.Controls.Add(Me.ck_prestador)
        Me.Controls.Add(Me.txt_nome)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_documento)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_celular)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_empresa)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_destino)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_motivo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt_observacao)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_add_visitante"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Novo Visitante / Prestador"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txt_nome As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_documento As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txt_celular As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txt_empresa As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txt_destino As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txt_motivo As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_observacao As TextBox
    Friend WithEvents ck_prestador As CheckBox
    Friend WithEvents lbl_status As Label
    Friend WithEvents bt_confirma As Button
    Friend WithEvents bt_cancela As Button
End Class
