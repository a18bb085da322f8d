' Builds and reuses per-client tabs in TabControl_areas: one holds a ControlManutencoes with
' maintenance history and one holds a ControlPaineisAlarme with alarm panels. Each tab and its
' control are named with the client ID as a suffix. The loaders test TabPages.ContainsKey on the
' tab name before creating anything, and otherwise find the existing control by its control name,
' so the two naming patterns must stay in step. The panel loader also fills this form's agenda
' row, panel labels and icons from the first panel in the list. Creation errors are logged through
' Log_atividades and return Nothing.
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports Sollelin.enumeradores
Imports Sollelin.cliente
Imports Sollelin.SharedClass
Imports WebEye.Controls.WinForms.StreamPlayerControl
Imports Sollelin.Modelos
Partial Public Class MDI
    Inherits Form

    ''' <summary>
    ''' Marked Async but awaits nothing, so it runs synchronously and hands back an already
    ''' completed task with the control already placed in its new tab.
    ''' </summary>
    Private Async Function CriarTabHistoricoManutencoes(IDCliente As Integer) As Task(Of ControlManutencoes)

        Try
            Dim TABP As New TabPage
            TABP.Text = "Manutenções"
            ' This name is the key that CriaTabManutencoes and CarregaHistoricoManutencoes test
            ' with ContainsKey; for client 42 it is "TabManutencoes42".
            TABP.Name = "TabManutencoes" & IDCliente
            TABP.ToolTipText = "Histórico das manutenções do cliente!"
            Dim CM As New ControlManutencoes
            AddHandler CM.log, AddressOf ControleManutencoes_log
            AddHandler CM.erro, AddressOf ControleManutencoes_erro
            CM.Name = $"ControlManutencoes{IDCliente}"
            CM.Dock = DockStyle.Fill
            ' The control gets a reference back to this form and its client ID before the tab is
            ' shown.
            CM._MDI = Me
            CM.IDCliente = IDCliente
            TABP.Controls.Add(CM)
            ' Suspending layout around the add makes the tab control lay out once instead of on
            ' each change.
            TabControl_areas.SuspendLayout()
            TabControl_areas.TabPages.Add(TABP)
            TabControl_areas.ResumeLayout()

            Return CM
        Catch ex As Exception
            ' Logging goes through Invoke with the log_sistema delegate, so Log_atividades runs on
            ' the UI thread.
            Invoke(New log_sistema(AddressOf Log_atividades), $"Criar Tab Historico Manutencoese {Environment.NewLine}ERRO: {ex.Message}")
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Only ensures the tab exists; the returned control is discarded and no history is loaded
    ''' here.
    ''' </summary>
    Private Async Sub CriaTabManutencoes(idCliente As Integer)

        If TabControl_areas.TabPages.ContainsKey($"TabManutencoes{idCliente}") = False Then

            Dim Ctr_log = Await CriarTabHistoricoManutencoes(idCliente)
        End If

    End Sub

    ''' <summary>
    ''' On the first call for a client it creates the tab and then loads the list; later calls reuse
    ''' the control already in the tab.
    ''' </summary>
    Public Async Sub CarregaHistoricoManutencoes(idCliente As Integer, historico_manutencoes As List(Of _Cliente_novo_historico._manutencoes))
        Dim ctr_manu As ControlManutencoes
        If TabControl_areas.TabPages.ContainsKey($"TabManutencoes{idCliente}") = False Then


            ctr_manu = Await CriarTabHistoricoManutencoes(idCliente)
            If ctr_manu IsNot Nothing Then
                ctr_manu.CarregaHistoricoManutencoes(historico_manutencoes)
            End If
        Else
            ' Find searches nested controls recursively, and the first match named
            ' ControlManutencoes plus the ID is the one that gets reloaded.
            ctr_manu = CType(TabControl_areas.Controls.Find($"ControlManutencoes{idCliente}", True)(0), ControlManutencoes)
            ctr_manu.CarregaHistoricoManutencoes(historico_manutencoes)
        End If

    End Sub
    ''' <summary>
    ''' Uses the same naming and creation pattern as the maintenance tab, but this tab carries many
    ''' more event links.
    ''' </summary>
    Private Async Function CriaTabPaineisAlarme(IDCliente As Integer) As Task(Of ControlPaineisAlarme)

        Try
            Dim TABP As New TabPage
            TABP.Text = "Centrais Alarme"
            TABP.Name = "TabPaineisAlarme" & IDCliente
            TABP.ToolTipText = "Painéis / Dispositivos de alarme!"
            Dim CP As New ControlPaineisAlarme With {
                .Name = $"ControlPaineisAlarme{IDCliente}",
                .Dock = DockStyle.Fill
            }

            ' These subscriptions route camera, popup, TCP command, agenda and panel-maintenance
            ' requests raised inside the tab to handlers on this form.
            AddHandler CP._SelecionaPainel, AddressOf ControlPaineisAlarme_SelecionaPainel
            AddHandler CP.log, AddressOf ControlPaineisAlarme_log
            AddHandler CP.erro, AddressOf ControlPaineisAlarme_erro
            AddHandler CP._Inicio_automatico_mosaico, AddressOf Inicio_automatico_mosaico
            AddHandler CP._Inicio_automatico_popup, AddressOf Inicio_automatico_popup
            AddHandler CP._Play_Camera, AddressOf Play_Camera
            AddHandler CP._Inicia_popup_Ezcloud, AddressOf Inicia_popup_Ezcloud
            AddHandler CP._Inicia_popup_sdk, AddressOf Inicia_popup_sdk
            AddHandler CP._Inicia_popup_web, AddressOf Inicia_popup_web
            AddHandler CP._Inicia_popup_TCP, AddressOf Inicia_popup_TCP
            AddHandler CP._Inicia_popup_RMTP, AddressOf Inicia_popup_RMTP
            AddHandler CP._registra_log, AddressOf registra_log
            AddHandler CP._play_tortaren_imagens_, AddressOf play_tortaren_imagens_
            AddHandler CP._CarregaAgenda, AddressOf CarregaAgenda
            AddHandler CP._enviar_comando_tcp, AddressOf enviar_comando_tcp
            AddHandler CP._Log_atividades_alertas, AddressOf Log_atividades_alertas
            AddHandler CP._Carrega_Programador, AddressOf ControlPaineisAlarme_Carrega_Programador
            AddHandler CP._Carrega_Programador_monitorar, AddressOf ControlPaineisAlarme_Carrega_Programador_monitorar
            AddHandler CP._consulta_mac_intelbras, AddressOf ControlPaineisAlarme_consulta_mac_intelbras
            AddHandler CP._reinicia_conexão_painel, AddressOf ControlPaineisAlarme_reinicia_conexão_painel
            AddHandler CP._monitorar_painel_automatico, AddressOf ControlPaineisAlarme_monitorar_painel_automatico
            AddHandler CP._monitorar_painel_atualizar, AddressOf ControlPaineisAlarme_monitorar_painel_atualizar
            AddHandler CP._reboot_painel, AddressOf ControlPaineisAlarme_reboot_painel
            AddHandler CP._relogio_painel, AddressOf ControlPaineisAlarme_relogio_painel
            AddHandler CP._donwload_painel, AddressOf ControlPaineisAlarme_donwload_painel
            AddHandler CP._hablita_importar_dados_painel, AddressOf ControlPaineisAlarme_hablita_importar_dados_painel

            TabControl_areas.SuspendLayout()

            TABP.Controls.Add(CP)

            TabControl_areas.TabPages.Add(TABP)
            TabControl_areas.ResumeLayout()


            Return CP
        Catch ex As Exception
            Invoke(New log_sistema(AddressOf Log_atividades), $"Cria Tab Paineis Alarme {Environment.NewLine}ERRO: {ex.Message}")
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' The first call for a client creates the tab, runs CarregarAsync and, only when that returns
    ''' True, updates the form's agenda area and labels. Later calls only refresh the existing
    ''' control and the icons.
    ''' </summary>
    Private Async Sub CarregaPaineisCliente(_cliente As _Cliente_novo.Cadastro, paineis_alarme As List(Of _Cliente_novo.Paineis_Alarme))

        Dim ctr_paine As ControlPaineisAlarme


        If TabControl_areas.TabPages.ContainsKey($"TabPaineisAlarme{_cliente.ID}") = False Then
            ctr_paine = Await CriaTabPaineisAlarme(_cliente.ID)
            ctr_paine.DadosCliente = _cliente
            ctr_paine.paineis_alarme = paineis_alarme
            If Await ctr_paine.CarregarAsync = True Then
                TableLayoutPanel1.SuspendLayout()
                ' When the first panel's jfl_modelo is "85", agenda row 3 collapses to height 0
                ' and is hidden. Otherwise the row is shown at height 50.
                If paineis_alarme.Count > 0 AndAlso paineis_alarme.First.jfl_modelo = "85" Then
                    TableLayoutPanel1.RowStyles(3).Height = 0
                    SplitContainer_agenda.Visible = False
                Else
                    TableLayoutPanel1.RowStyles(3).Height = 50
                    SplitContainer_agenda.Visible = True
                    If paineis_alarme.Count > 0 AndAlso paineis_alarme.First.Areas.Count > 0 Then
                        lbl_cliente_area_agenda.Text = paineis_alarme.First.Areas.First.descricao
                        Dim dataHoraInicio As DateTime = paineis_alarme.First.Areas.First.ultimo_acesso
                        ' Counts the seconds since the first area was last accessed. For example,
                        ' an access 90 seconds ago gives 90, which converte_segundos turns into
                        ' text for the label.
                        Dim diferencaEmSegundos As Long = DateDiff(DateInterval.Second, dataHoraInicio, Now)

                        lbl_cliente_area_auto_arme.Text = "Ultimo usuário " & paineis_alarme.First.Areas.First.ultimo_usuario_nome & " à " & converte_segundos(diferencaEmSegundos)
                        ' DayOfWeek counts Sunday as 0, so adding 1 gives a day number from 1 to
                        ' 7, with Sunday as 1.
                        CarregaAgenda(_cliente.ID, paineis_alarme.First.Areas.First.area, Now.DayOfWeek + 1)
                    Else

                    End If
                End If
                If paineis_alarme.Count > 0 Then
                    ' The central, software and password labels show only the first panel in the
                    ' list.
                    link_central.Text = $"{paineis_alarme.First.central} - {paineis_alarme.First.software}"
                    lbl_senha_master.Text = "Master: " & paineis_alarme.First.senha_master
                    lbl_senha_instalador.Text = "Instalador " & paineis_alarme.First.senha_instalador

                Else

                End If


                TableLayoutPanel1.ResumeLayout()
                If paineis_alarme.Count > 0 Then
                    ' The icons come from the form's DadosCliente_new.cadastro, not from the
                    ' _cliente parameter.
                    Invoke(New _carrega_icones(AddressOf carrega_icones), DadosCliente_new.cadastro, paineis_alarme.First)
                End If

            End If

        Else
            TabControl_areas.SuspendLayout()
            ' In the refresh path the control gets the new data and runs Update_Async. Its result
            ' is ignored, and the agenda and labels are not touched.
            ctr_paine = CType(TabControl_areas.Controls.Find($"ControlPaineisAlarme{_cliente.ID}", True)(0), ControlPaineisAlarme)
            ctr_paine.DadosCliente = _cliente
            ctr_paine.paineis_alarme = paineis_alarme
            If Await ctr_paine.Update_Async Then

            End If
            TabControl_areas.ResumeLayout()
            ' The icons are reloaded whatever Update_Async returned. In the first-load path they
            ' are reloaded only after CarregarAsync succeeds.
            If paineis_alarme.Count > 0 Then
                Invoke(New _carrega_icones(AddressOf carrega_icones), DadosCliente_new.cadastro, paineis_alarme.First)
            End If

        End If

    End Sub

End Class
