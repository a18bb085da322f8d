''' <summary>
''' Opções da estação (botão Opções do MDI): edita e salva as preferências do usuário em
''' My.Settings.
''' </summary>
Public Class Form_opcoes

    Private Sub Form_opcoes_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub

    ''' <summary>
    ''' Each control shows the stored value. A stored index outside a combo's items, or a number
    ''' outside a NumericUpDown's range, throws when assigned.
    ''' </summary>
    Private Sub Form_opcoes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With My.Settings
            combo_tema_cores.SelectedIndex = .tema_cores
            ck_erros_na_tela.Checked = .erros_na_tela
            ck_link_navegador.Checked = .link_navegador
            ck_monitor_aux.Checked = .monitor_aux
            ck_cftv_masaico.Checked = .cftv_masaico
            ck_cftv_inicio_automatico.Checked = .cftv_inicio_automatico
            combo_cftv_automatico_destino.SelectedIndex = .cftv_automatico_destino
            num_cftv_automatico_destino_tela_padrao.Value = .cftv_automatico_destino_tela_padrao
            ck_programador_jfl.Checked = .programador_jfl
            ck_programador_intelbras.Checked = .programador_intelbras
            num_tempo_estacao_muda_segundos.Value = .tempo_estacao_muda_segundos
            ' The zoom setting is converted to Decimal, the type NumericUpDown.Value takes.
            num_browser_intranet_zoom.Value = CDec(.browser_intranet_zoom)
            txt_som_notificacao.Text = .som_notificacao
        End With
    End Sub

    ''' <summary>
    ''' Every control is written back, and Save persists the settings for the user. Closing the
    ''' window without confirming keeps the old values.
    ''' </summary>
    Private Sub bt_confirma_Click(sender As Object, e As EventArgs) Handles bt_confirma.Click
        With My.Settings
            ' The forms check tema_cores = 1 in their Activated handlers, so the theme choice
            ' takes effect as each window is next activated.
            .tema_cores = combo_tema_cores.SelectedIndex
            .erros_na_tela = ck_erros_na_tela.Checked
            .link_navegador = ck_link_navegador.Checked
            .monitor_aux = ck_monitor_aux.Checked
            .cftv_masaico = ck_cftv_masaico.Checked
            .cftv_inicio_automatico = ck_cftv_inicio_automatico.Checked
            .cftv_automatico_destino = combo_cftv_automatico_destino.SelectedIndex
            .cftv_automatico_destino_tela_padrao = num_cftv_automatico_destino_tela_padrao.Value
            .programador_jfl = ck_programador_jfl.Checked
            .programador_intelbras = ck_programador_intelbras.Checked
            .tempo_estacao_muda_segundos = num_tempo_estacao_muda_segundos.Value
            .browser_intranet_zoom = num_browser_intranet_zoom.Value
            .som_notificacao = txt_som_notificacao.Text
            ' Without Save the new values would last only until the program closes.
            .Save()
        End With
        Me.DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
