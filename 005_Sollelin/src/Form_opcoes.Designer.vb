<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_opcoes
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
        Me.combo_tema_cores = New System.Windows.Forms.ComboBox()
        Me.ck_erros_na_tela = New System.Windows.Forms.CheckBox()
        Me.ck_link_navegador = New System.Windows.Forms.CheckBox()
        Me.ck_monitor_aux = New System.Windows.Forms.CheckBox()
        Me.ck_cftv_masaico = New System.Windows.Forms.CheckBox()
        Me.ck_cftv_inicio_automatico = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.combo_cftv_automatico_destino = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.num_cftv_automatico_destino_tela_padrao = New System.Windows.Forms.NumericUpDown()
        Me.ck_programador_jfl = New System.Windows.Forms.CheckBox()
        Me.ck_programador_intelbras = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.num_tempo_estacao_muda_segundos = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.num_browser_intranet_zoom = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_som_notificacao = New System.Windows.Forms.TextBox()
        Me.bt_confirma = New System.Windows.Forms.Button()
        Me.bt_cancela = New System.Windows.Forms.Button()
        CType(Me.num_cftv_automatico_destino_tela_padrao, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num_tempo_estacao_muda_segundos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num_browser_intranet_zoom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(220, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Tema das cores"
        '
        'combo_tema_cores
        '
        Me.combo_tema_cores.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_tema_cores.Items.AddRange(New Object() {"Padrão", "Escuro", "Abas escuras"})
        Me.combo_tema_cores.Location = New System.Drawing.Point(240, 12)
        Me.combo_tema_cores.Name = "combo_tema_cores"
        Me.combo_tema_cores.Size = New System.Drawing.Size(220, 21)
        Me.combo_tema_cores.TabIndex = 1
        '
        'ck_erros_na_tela
        '
        Me.ck_erros_na_tela.AutoSize = True
        Me.ck_erros_na_tela.Location = New System.Drawing.Point(12, 39)
        Me.ck_erros_na_tela.Name = "ck_erros_na_tela"
        Me.ck_erros_na_tela.Size = New System.Drawing.Size(300, 17)
        Me.ck_erros_na_tela.TabIndex = 2
        Me.ck_erros_na_tela.Text = "Mostrar os erros na tela"
        Me.ck_erros_na_tela.UseVisualStyleBackColor = True
        '
        'ck_link_navegador
        '
        Me.ck_link_navegador.AutoSize = True
        Me.ck_link_navegador.Location = New System.Drawing.Point(12, 66)
        Me.ck_link_navegador.Name = "ck_link_navegador"
        Me.ck_link_navegador.Size = New System.Drawing.Size(300, 17)
        Me.ck_link_navegador.TabIndex = 3
        Me.ck_link_navegador.Text = "Abrir as páginas no navegador do sistema"
        Me.ck_link_navegador.UseVisualStyleBackColor = True
        '
        'ck_monitor_aux
        '
        Me.ck_monitor_aux.AutoSize = True
        Me.ck_monitor_aux.Location = New System.Drawing.Point(12, 93)
        Me.ck_monitor_aux.Name = "ck_monitor_aux"
        Me.ck_monitor_aux.Size = New System.Drawing.Size(300, 17)
        Me.ck_monitor_aux.TabIndex = 4
        Me.ck_monitor_aux.Text = "Usar monitor auxiliar para mapas e intranet"
        Me.ck_monitor_aux.UseVisualStyleBackColor = True
        '
        'ck_cftv_masaico
        '
        Me.ck_cftv_masaico.AutoSize = True
        Me.ck_cftv_masaico.Location = New System.Drawing.Point(12, 120)
        Me.ck_cftv_masaico.Name = "ck_cftv_masaico"
        Me.ck_cftv_masaico.Size = New System.Drawing.Size(300, 17)
        Me.ck_cftv_masaico.TabIndex = 5
        Me.ck_cftv_masaico.Text = "Abrir as câmeras no mosaico"
        Me.ck_cftv_masaico.UseVisualStyleBackColor = True
        '
        'ck_cftv_inicio_automatico
        '
        Me.ck_cftv_inicio_automatico.AutoSize = True
        Me.ck_cftv_inicio_automatico.Location = New System.Drawing.Point(12, 147)
        Me.ck_cftv_inicio_automatico.Name = "ck_cftv_inicio_automatico"
        Me.ck_cftv_inicio_automatico.Size = New System.Drawing.Size(300, 17)
        Me.ck_cftv_inicio_automatico.TabIndex = 6
        Me.ck_cftv_inicio_automatico.Text = "Abrir a câmera da zona em alarme automaticamente"
        Me.ck_cftv_inicio_automatico.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 177)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(220, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Destino da câmera automática"
        '
        'combo_cftv_automatico_destino
        '
        Me.combo_cftv_automatico_destino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_cftv_automatico_destino.Items.AddRange(New Object() {"Mosaico ou popup", "Tela do TORTAREN Imagens", "Nenhum"})
        Me.combo_cftv_automatico_destino.Location = New System.Drawing.Point(240, 174)
        Me.combo_cftv_automatico_destino.Name = "combo_cftv_automatico_destino"
        Me.combo_cftv_automatico_destino.Size = New System.Drawing.Size(220, 21)
        Me.combo_cftv_automatico_destino.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(220, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Tela padrão do TORTAREN Imagens"
        '
        'num_cftv_automatico_destino_tela_padrao
        '
        Me.num_cftv_automatico_destino_tela_padrao.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.num_cftv_automatico_destino_tela_padrao.Location = New System.Drawing.Point(240, 201)
        Me.num_cftv_automatico_destino_tela_padrao.Name = "num_cftv_automatico_destino_tela_padrao"
        Me.num_cftv_automatico_destino_tela_padrao.Size = New System.Drawing.Size(220, 20)
        Me.num_cftv_automatico_destino_tela_padrao.TabIndex = 10
        '
        'ck_programador_jfl
        '
        Me.ck_programador_jfl.AutoSize = True
        Me.ck_programador_jfl.Location = New System.Drawing.Point(12, 228)
        Me.ck_programador_jfl.Name = "ck_programador_jfl"
        Me.ck_programador_jfl.Size = New System.Drawing.Size(300, 17)
        Me.ck_programador_jfl.TabIndex = 11
        Me.ck_programador_jfl.Text = "Programador JFL instalado"
        Me.ck_programador_jfl.UseVisualStyleBackColor = True
        '
        'ck_programador_intelbras
        '
        Me.ck_programador_intelbras.AutoSize = True
        Me.ck_programador_intelbras.Location = New System.Drawing.Point(12, 255)
        Me.ck_programador_intelbras.Name = "ck_programador_intelbras"
        Me.ck_programador_intelbras.Size = New System.Drawing.Size(300, 17)
        Me.ck_programador_intelbras.TabIndex = 12
        Me.ck_programador_intelbras.Text = "Programador AMT Remoto instalado"
        Me.ck_programador_intelbras.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 285)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(220, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Tempo da estação muda (segundos)"
        '
        'num_tempo_estacao_muda_segundos
        '
        Me.num_tempo_estacao_muda_segundos.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.num_tempo_estacao_muda_segundos.Location = New System.Drawing.Point(240, 282)
        Me.num_tempo_estacao_muda_segundos.Name = "num_tempo_estacao_muda_segundos"
        Me.num_tempo_estacao_muda_segundos.Size = New System.Drawing.Size(220, 20)
        Me.num_tempo_estacao_muda_segundos.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 312)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(220, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Zoom da intranet"
        '
        'num_browser_intranet_zoom
        '
        Me.num_browser_intranet_zoom.DecimalPlaces = 2
        Me.num_browser_intranet_zoom.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.num_browser_intranet_zoom.Minimum = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.num_browser_intranet_zoom.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.num_browser_intranet_zoom.Location = New System.Drawing.Point(240, 309)
        Me.num_browser_intranet_zoom.Name = "num_browser_intranet_zoom"
        Me.num_browser_intranet_zoom.Size = New System.Drawing.Size(220, 20)
        Me.num_browser_intranet_zoom.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 339)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(220, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Som da notificação (arquivo .wav)"
        '
        'txt_som_notificacao
        '
        Me.txt_som_notificacao.Location = New System.Drawing.Point(240, 336)
        Me.txt_som_notificacao.Name = "txt_som_notificacao"
        Me.txt_som_notificacao.Size = New System.Drawing.Size(220, 20)
        Me.txt_som_notificacao.TabIndex = 18
        '
        'bt_confirma
        '
        Me.bt_confirma.Image = My.Resources.Resources.bt_confirma_32
        Me.bt_confirma.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_confirma.Location = New System.Drawing.Point(262, 367)
        Me.bt_confirma.Name = "bt_confirma"
        Me.bt_confirma.Size = New System.Drawing.Size(96, 37)
        Me.bt_confirma.TabIndex = 19
        Me.bt_confirma.Text = "Confirmar"
        Me.bt_confirma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_confirma.UseVisualStyleBackColor = True
        '
        'bt_cancela
        '
        Me.bt_cancela.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_cancela.Image = My.Resources.Resources.bt_cancela_32
        Me.bt_cancela.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_cancela.Location = New System.Drawing.Point(364, 367)
        Me.bt_cancela.Name = "bt_cancela"
        Me.bt_cancela.Size = New System.Drawing.Size(96, 37)
        Me.bt_cancela.TabIndex = 20
        Me.bt_cancela.Text = "Cancelar"
        Me.bt_cancela.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_cancela.UseVisualStyleBackColor = True
        '
        'Form_opcoes
        '
        Me.AcceptButton = Me.bt_confirma
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bt_cancela
        Me.ClientSize = New System.Drawing.Size(472, 413)
        Me.Controls.Add(Me.bt_cancela)
        Me.Controls.Add(Me.bt_confirma)
        Me.Controls.Add(Me.combo_tema_cores)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ck_erros_na_tela)
        Me.Controls.Add(Me.ck_link_navegador)
        Me.Controls.Add(Me.ck_monitor_aux)
        Me.Controls.Add(Me.ck_cftv_masaico)
        Me.Controls.Add(Me.ck_cftv_inicio_automatico)
        Me.Controls.Add(Me.combo_cftv_automatico_destino)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.num_cftv_automatico_destino_tela_padrao)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ck_programador_jfl)
        Me.Controls.Add(Me.ck_programador_intelbras)
        Me.Controls.Add(Me.num_tempo_estacao_muda_segundos)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.num_browser_intranet_zoom)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_som_notificacao)
        Me.Controls.Add(Me.Label6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form_opcoes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Opções da estação"
        CType(Me.num_cftv_automatico_destino_tela_padrao, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num_tempo_estacao_muda_segundos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num_browser_intranet_zoom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents combo_tema_cores As ComboBox
    Friend WithEvents ck_erros_na_tela As CheckBox
    Friend WithEvents ck_link_navegador As CheckBox
    Friend WithEvents ck_monitor_aux As CheckBox
    Friend WithEvents ck_cftv_masaico As CheckBox
    Friend WithEvents ck_cftv_inicio_automatico As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents combo_cftv_automatico_destino As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents num_cftv_automatico_destino_tela_padrao As NumericUpDown
    Friend WithEvents ck_programador_jfl As CheckBox
    Friend WithEvents ck_programador_intelbras As CheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents num_tempo_estacao_muda_segundos As NumericUpDown
    Friend WithEvents Label5 As Label
    Friend WithEvents num_browser_intranet_zoom As NumericUpDown
    Friend WithEvents Label6 As Label
    Friend WithEvents txt_som_notificacao As TextBox
    Friend WithEvents bt_confirma As Button
    Friend WithEvents bt_cancela As Button
End Class
