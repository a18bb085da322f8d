' Defines plain data containers with no behaviour: an outer class holding a numeric code, a
' message and a Dado payload, plus nested classes for a client record, an occurrence record and a
' history entry. Dado groups one list of each of the three record types, so a single outer
' instance can carry many clients, occurrences and history entries at once. Nothing here
' validates, links or initializes values. Integer, Double and Date properties start at their type
' defaults, while String, Object and List properties start as Nothing until a caller assigns them.
Namespace Modelos
''' <summary>
''' The nested types are declared inside this class. Code outside it must qualify them, as in
''' _ocorrencia_old.Cliente or _ocorrencia_old.Dado, and renaming this class changes every one of
''' those references.
''' </summary>
Public Class _ocorrencia_old
    ''' <summary>
    ''' Plain Integer with no range check, so it reads 0 until assigned. Code that reads it cannot
    ''' tell an unset value from a real zero.
    ''' </summary>
    Public Property codigo As Integer
    ''' <summary>
    ''' Free text that starts as Nothing, not an empty string. Callers should test for Nothing
    ''' before calling string methods on it.
    ''' </summary>
    Public Property mensagem As String
    ''' <summary>
    ''' The only link from the outer object to its records. It is not created automatically, so a
    ''' fresh instance has dados = Nothing, and reaching dados.Cliente without a check raises a
    ''' NullReferenceException.
    ''' </summary>
    Public Property dados As Dado

    ''' <summary>
    ''' Flat record of one client with well over two hundred public properties and no methods. Every
    ''' value is stored independently, so related fields such as a status and its matching date are
    ''' never kept consistent by this class.
    ''' </summary>
    Public Class Cliente
        ''' <summary>
        ''' ID is an Integer here, while conta is a String. Account values with leading zeros or
        ''' letters keep their exact form only in conta.
        ''' </summary>
        Public Property ID As Integer
        Public Property conta As String
        Public Property grupo As Integer
        Public Property sub_grupo As Integer
        Public Property carteira As Integer
        Public Property endereco As String
        Public Property numero As String
        Public Property bairro As String
        Public Property cidade As String
        Public Property uf As String
        Public Property pais As String
        Public Property cep As String
        Public Property complemento As String
        Public Property ponto_referencia As String
        ''' <summary>
        ''' Options like this one are typed Integer rather than Boolean. Any integer can be stored,
        ''' and nothing in this class limits them to 0 and 1.
        ''' </summary>
        Public Property mostrar_mapa As Integer
        Public Property usar_cordenadas As Integer
        ''' <summary>
        ''' Coordinates are held as text, not numbers. Any conversion to Double must choose a
        ''' culture, because "-23.5" and "-23,5" parse differently depending on the decimal
        ''' separator.
        ''' </summary>
        Public Property latitude As String
        Public Property longitude As String
        Public Property nome_fantazia As String
        Public Property razao_social As String
        Public Property animais As Integer
        Public Property criancas As Integer
        Public Property necessitados As Integer
        Public Property plantas As Integer
        Public Property alarme As Integer
        Public Property cerca As Integer
        Public Property cerca_status As Integer
        Public Property cerca_eletrica_permissao_ativa As Integer
        Public Property cerca_eletrica_permissao_desativa As Integer
        Public Property gprs As Integer
        Public Property gprs_nivel_sinal As Integer
        ''' <summary>
        ''' Typed Integer, not String. It cannot hold a dotted address, so it works as a number or
        ''' option, whereas host below carries text.
        ''' </summary>
        Public Property ip As Integer
        Public Property radio As Integer
        Public Property linha As Integer
        Public Property senha_retorno As String
        Public Property numero_chip As String
        Public Property operadora As String
        Public Property detecta_numero_particao As Integer
        Public Property rf_control As Integer
        ''' <summary>
        ''' Declared As Object, unlike the Integer rf_control fields around it. It accepts any
        ''' value, including Nothing, and callers must cast or type-check before using it.
        ''' </summary>
        Public Property fr_control_ultimo_pacote As Object
        Public Property rf_control_ultimo_sinal As Integer
        Public Property rf_control_ultimo_ruido As Integer
        Public Property rf_control_fabricante As Integer
        Public Property rf_control_modelo As Integer
        Public Property rf_control_frequencia As String
        Public Property rf_control_qtde_msc As Integer
        Public Property obrigatorio_pc As Integer
        Public Property digitar_pc As Integer
        Public Property palavra_chave_usar_pessoal As Integer
        Public Property palavra_chave As String
        Public Property auto_atendimento As Integer
        Public Property liga_desarme_fora_agenda As Integer
        Public Property liga_alarme_seguido_desarme As Integer
        Public Property liga_desarmado_apos_hoario As Integer
        Public Property permite_falar_operador As Integer
        Public Property senha_auto_atendimento As String
        Public Property email_fora_agenda As Integer
        Public Property email_alarmes As Integer
        Public Property email_desarmado As Integer
        Public Property IMEI As String
        Public Property NUMERO_SERIE As String
        Public Property MAC As String
        Public Property porta As Integer
        Public Property host As String
        Public Property id_servidor_tcp As Integer
        Public Property GuidConexao As String
        Public Property comando_tcp As String
        Public Property resposta_comando_tcp As String
        Public Property ativo As Integer
        Public Property veranista As Integer
        Public Property viajando As Integer
        Public Property manutencao As Integer
        Public Property manutencao_andamento As Integer
        ''' <summary>
        ''' A Date property can never be Nothing. When unassigned it holds Date.MinValue (1/1/0001),
        ''' so "no date" has to be detected by comparing against that value.
        ''' </summary>
        Public Property manutencao_andamento_data As Date
        Public Property em_observacao As Integer
        ''' <summary>
        ''' As Object, this date field can be left as Nothing to mean "no value", unlike the
        ''' Date-typed fields. The trade-off is that readers get an Object and must convert it, for
        ''' example with CDate, before doing date arithmetic.
        ''' </summary>
        Public Property data_em_observacao As Object
        Public Property atencao As Integer
        Public Property falha As Integer
        Public Property guarda As Integer
        Public Property chaves As Integer
        Public Property cameras As Integer
        Public Property rondas As Integer
        Public Property ac As Integer
        Public Property bat As Integer
        ''' <summary>
        ''' The one Double among the battery fields, so it can carry a fractional reading. bat
        ''' itself stays Integer.
        ''' </summary>
        Public Property bat_nivel As Double
        Public Property sirene As Integer
        Public Property email As String
        Public Property enviar_email As Integer
        Public Property enviar_relatorio_automaticamente As Integer
        ''' <summary>
        ''' Just a stored number. This class does not apply the period or compute the next send time
        ''' from it and the two timestamp fields below.
        ''' </summary>
        Public Property periodo_envio_relatorio As Integer
        Public Property relatorio_automatico_acessos As Integer
        Public Property relatorio_automatico_alarmes As Integer
        Public Property relatorio_automatico_falhas As Integer
        Public Property relatorio_automatico_rondas As Integer
        Public Property relatorio_automatico_panicos As Integer
        Public Property relatorio_automatico_sistema As Integer
        Public Property relatorio_automatico_internos As Integer
        Public Property relatorio_automatico_tarefas As Integer
        Public Property relatorio_automatico_atrasos As Integer
        Public Property relatorio_automatico_imagens As Integer
        Public Property relatorio_automatico_incendio As Integer
        ''' <summary>
        ''' Both automatic-report timestamps are Object, so either can be Nothing. That lets them
        ''' record "never sent" or "not scheduled" without a sentinel date.
        ''' </summary>
        Public Property relatorio_automatico_ultimo_envio As Object
        Public Property relatorio_automatico_comecar_em As Object
        Public Property my_protection_acessos As Integer
        Public Property my_protection_alarmes As Integer
        Public Property my_protection_falhas As Integer
        Public Property my_protection_rondas As Integer
        Public Property my_protection_panicos As Integer
        Public Property my_protection_atrasos As Integer
        Public Property my_protection_sistema As Integer
        Public Property my_protection_internos As Integer
        Public Property my_protection_tarefas As Integer
        Public Property my_protection_imagens As Integer
        Public Property my_protection_incendio As Integer
        Public Property controlar_testes As Integer
        Public Property tolerancia_teste As Integer
        Public Property evento_teste As String
        Public Property modo_auto_teste As Integer
        Public Property intervalo_testes As Integer
        Public Property controle_acesso As Integer
        Public Property conta_particao As Integer
        Public Property conta_particao_controle_remoto As Integer
        Public Property conta_particao_controle_remoto_id_painel As Integer
        Public Property particao_numero As Integer
        ''' <summary>
        ''' ultimo_teste and ultimo_evento are Date, not Object. An unset value shows up as
        ''' Date.MinValue, not Nothing, and subtracting it from the current time yields a very large
        ''' interval.
        ''' </summary>
        Public Property ultimo_teste As Date
        Public Property ultimo_evento As Date
        Public Property equipamento As Integer
        Public Property senha_instalador As String
        Public Property senha_master As String
        Public Property evento_ronda As String
        Public Property setor_ronda As Integer
        Public Property ultima_ronda As Object
        Public Property ultima_alteracao_cadastro As Date
        Public Property ultimo_usuario_alterar As String
        Public Property salvar_armes As Integer
        Public Property salvar_desarmes As Integer
        Public Property cliente_ip As Integer
        ''' <summary>
        ''' Property names in this class mix letter cases. Visual Basic ignores case, but other
        ''' consumers of these names may not, so the exact spelling is part of the public surface.
        ''' </summary>
        Public Property Supervisao_Keep_live As Integer
        Public Property Supervisao_Keep_live_gprs As Integer
        Public Property ultimo_keep_live As Date
        Public Property controlar_keep_live As Integer
        Public Property via_conexao As Integer
        Public Property ultima_conexao As Date
        Public Property ip_conexao As Integer
        Public Property status_conexao_ip As Integer
        Public Property status_saida_auxiliar As Integer
        ''' <summary>
        ''' From here on, most status_X Integer fields are paired with an Object field holding the
        ''' matching date. The pair is updated only if callers set both, since nothing ties them
        ''' together.
        ''' </summary>
        Public Property data_status_saida_auxiliar As Object
        Public Property status_ip_destino_1 As Integer
        Public Property data_status_ip_destino_1 As Object
        Public Property status_ip_destino_2 As Integer
        Public Property data_status_ip_destino_2 As Object
        Public Property status_cabo_rede As Integer
        Public Property data_status_cabo_rede As Object
        Public Property status_modulo_celular As Integer
        Public Property data_status_modulo_celular As Object
        Public Property status_sms As Integer
        Public Property data_status_sms As Object
        Public Property status_ethernet As Integer
        Public Property data_status_ethernet As Object
        Public Property status_curto As Integer
        ''' <summary>
        ''' Several pair partners start with date_ rather than data_. They must be referenced by
        ''' these exact names.
        ''' </summary>
        Public Property date_status_curto As Object
        Public Property status_bateria_invertida_curto As Integer
        Public Property data_status_bateria_invertida_curto As Object
        Public Property status_AC_teclado As Integer
        Public Property date_status_AC_teclado As Object
        Public Property status_supervisao_sensor As Integer
        Public Property date_status_supervisao_sensor As Object
        Public Property status_senha_wifi As Integer
        Public Property data_status_senha_wifi As Object
        Public Property status_falha_atenticacao_wifi As Integer
        Public Property data_status_falha_atenticacao_wifi As Object
        Public Property status_SSID_wifi_n_encontrado As Integer
        Public Property data_status_SSID_wifi_n_encontrado As Object
        Public Property status_conflito_ip As Integer
        Public Property data_status_conflito_ip As Object
        Public Property status_falha_barramento As Integer
        Public Property data_status_falha_barramento As Object
        Public Property status_falha_DDNS As Integer
        Public Property data_status_falha_DDNS As Object
        Public Property status_modulo_ethernet As Integer
        Public Property data_status_modulo_ethernet As Object
        Public Property status_falha_sinal_operadora As Integer
        Public Property data_status_falha_sinal_operadora As Object
        Public Property status_falha_tamper As Integer
        Public Property data_status_falha_tamper As Object
        Public Property status_falha_chip_celular As Integer
        Public Property data_status_falha_chip_celular As Object
        Public Property status_falha_DHCP As Integer
        Public Property data_status_falha_DHCP As Object
        Public Property status_falha_teclado As Integer
        Public Property data_status_falha_teclado As Object
        Public Property status_Servidor_DNS As Integer
        Public Property data_status_Servidor_DNS As Object
        Public Property status_supervisao_sirene As Integer
        Public Property data_status_supervisao_sirene As Object
        Public Property status_supervisao_PGM As Integer
        Public Property data_status_supervisao_PGM As Object
        Public Property status_supervisao As Integer
        Public Property data_status_supervisao As Object
        ''' <summary>
        ''' The panel date and time is held as a String, not a Date. No parsing or validation
        ''' happens here, and its format is whatever the assigning code supplies.
        ''' </summary>
        Public Property data_hora_painel As String
        Public Property tipo_mod_ip As Integer
        Public Property sim_card As Integer
        Public Property jfl_operadora As String
        Public Property jfl_modelo As String
        Public Property jfl_versao As String
        Public Property jfl_keep_live As Integer
        Public Property ultima_comunicacao As Object
        Public Property data_cadastro As Date
        Public Property inadimplente As Integer
        Public Property codigo_financeiro As Integer
        ''' <summary>
        ''' Monetary value stored as Double. Binary floating point can show small rounding
        ''' differences, for example 0.1 + 0.2 does not equal exactly 0.3, so comparisons and sums
        ''' may need rounding.
        ''' </summary>
        Public Property valor_mensalidade As Double
        ''' <summary>
        ''' An Integer day with no bounds enforced, so values outside 1 to 31 are accepted as they
        ''' are.
        ''' </summary>
        Public Property dia_vencimento As Integer
        Public Property mensagem_financeiro As String
        Public Property observacao As Object
        Public Property data_retirada_chave As Object
        Public Property chave_fora_status As Integer
        Public Property nome_fiscal As String
        Public Property vistoria_com_chave As Integer
        Public Property ronda_com_chave As Integer
        Public Property comunicacao As Integer
        Public Property agenda_abertura_fechamento As Integer
        Public Property agenda_em_feriados As Integer
        Public Property agenda_em_feriados_municipais As Integer
        Public Property agenda_permite_tolerancia As Integer
        Public Property agenda_tolerancia_entrada As Integer
        Public Property agenda_tolerancia_saida As Integer
        Public Property agenda_horario_feriados As Integer
        Public Property agenda_ferias_viagens As Integer
        Public Property agenda_acesso_usuarios As Integer
        ''' <summary>
        ''' The data_status_falha_ fields mix Date and Object. The Date-typed ones, such as this
        ''' one, bateria, sirene, ac and linha, fall back to Date.MinValue when unset, while
        ''' sistema, radio, ip, gprs, modulos and bateria_rf can be Nothing, so each needs its own
        ''' "unset" check.
        ''' </summary>
        Public Property data_status_falha_comunicacao As Date
        Public Property data_status_falha_bateria As Date
        Public Property data_status_falha_sirene As Date
        Public Property data_status_falha_sistema As Object
        Public Property data_status_falha_ac As Date
        Public Property data_status_falha_linha As Date
        Public Property data_status_falha_radio As Object
        Public Property data_status_falha_ip As Object
        Public Property data_status_falha_gprs As Object
        Public Property data_status_falha_modulos As Object
        Public Property data_status_falha_bateria_rf As Object
        Public Property status_download As Integer
        Public Property data_status_download As Object
        Public Property modulos As Integer
        Public Property relogio As Integer
        Public Property data_status_falha_relogio As Object
        Public Property falha_linha As Integer
        Public Property falha_radio As Integer
        Public Property falha_gprs As Integer
        Public Property falha_ip As Integer
        Public Property falha_bateria_rf As Integer
        Public Property cnpj_cpf As String
        Public Property insc_rg As String
        Public Property pessoa_fisica As Integer
        Public Property permite_controle_remoto As Integer
        Public Property ativacao_remota As Integer
        Public Property permite_automacao_remota As Integer
        Public Property automacao_remota As Integer
        ''' <summary>
        ''' Object typed, so "no end date" can be Nothing, separately from the Integer viajando flag
        ''' above.
        ''' </summary>
        Public Property viajando_ate As Object
        Public Property instalador_terceirizado As Integer
        Public Property instalador As String
        ''' <summary>
        ''' Installation date kept as text, unlike data_cadastro, which is a Date. Sorting or
        ''' comparing it compares strings, not dates.
        ''' </summary>
        Public Property data_instalacao As String
        Public Property clicktocall_atrasos As Integer
        Public Property clicktocall_acessos As Integer
        Public Property alerta_financeiro As Integer
        Public Property cftv As Integer
        Public Property origem_video As Integer
        Public Property portaria_host_video As String
        Public Property portaria_porta_video As String
        Public Property portaria_usuario_video As String
        ''' <summary>
        ''' Stored as a plain String property, held in memory and exposed through a public getter
        ''' like every other field here.
        ''' </summary>
        Public Property portaria_senha_video As String
        Public Property portaria_canais_video As String
        Public Property portaria_tipo_video As Integer
        Public Property portaria_marca_video As String
        Public Property portaria_modelo_video As String
        Public Property d_guard As Integer
        Public Property d_guard_layout As String
        Public Property portaria_remota As Integer
        Public Property portaria_monitorar_ramal_interfone As Integer
        Public Property portaria_ramal_interfone As String
        Public Property portaria_inicia_ocorrencia_automaticamente As Integer
        Public Property portaria_camera_cftv As Integer
        Public Property portatia_camera_interfone_cftv As String
        Public Property manutencao_programada As Integer
        Public Property manutencao_programada_periodo As Integer
        Public Property manutencao_programada_sistema As Integer
        Public Property manutencao_programada_comunicacao As Integer
        Public Property manutencao_programada_contatos As Integer
        Public Property manutencao_programada_observacao As String
        ''' <summary>
        ''' The last and next programmed-maintenance moments are Object, so either may be Nothing.
        ''' The interval in manutencao_programada_periodo is only stored and never applied here.
        ''' </summary>
        Public Property manutencao_programada_ultima As Object
        Public Property manutencao_programada_comecar_em As Object
        Public Property sem_supervisao As Integer
        Public Property instrucoes_emergencia As String
        Public Property numero_emergencia As String
        Public Property tem_cuidador As Integer
        Public Property numero_cuidador As String
        Public Property key_id_ativo As Integer
        Public Property key_id_status As Integer
        Public Property key_id_ultima_comunicacao As Object
        ''' <summary>
        ''' Integer interval with no unit or range enforced by this class. Zero is its default until
        ''' assigned.
        ''' </summary>
        Public Property key_id_intervalo_ack As Integer
        Public Property key_id_usuario As String
        Public Property key_id_senha As String
        Public Property key_id_envia_comandos As Integer
        Public Property key_id_controlar_ack As Integer
        Public Property libera_download As Integer
        Public Property ultima_tela_monitorar As Date
        Public Property enviar_sms As Integer
        Public Property enviar_sms_complemento As Integer
        Public Property enviar_sms_atrasos As Integer
        Public Property enviar_sms_alarmes As Integer
        Public Property enviar_sms_acessos As Integer
        Public Property enviar_sms_especiais As Integer
        Public Property enviar_notificacoes As Integer
        Public Property enviar_notificacoes_atrasos As Integer
        ''' <summary>
        ''' Names in this block are used exactly as spelled. A reference with any other spelling
        ''' will not compile against this class.
        ''' </summary>
        Public Property enviar_notiticacoes_atrasos_resposta As Integer
        Public Property enviar_notificacoes_alarmes As Integer
        Public Property enviar_notificacoes_alarmes_resposta As Integer
        Public Property enviar_notificacoes_acessos As Integer
        Public Property enviar_notificacoes_acessos_reposta As Integer
        Public Property enviar_notificacoes_especiais As Integer
        Public Property enviar_notificacoes_especiais_resposta As Integer
        Public Property enviar_notificacoes_financeiras As Integer
        Public Property monitoramento_compartilhado As Integer
        Public Property monitoramento_compartilhado_tempo_callback As Integer
        Public Property Cadastro_alterado As Integer
        Public Property controle_remoto_arme_programador As Integer
        Public Property inibir_falha_bateria As Integer
        ''' <summary>
        ''' Optional end of the battery-failure suppression. It is Object and may be Nothing,
        ''' independent of the Integer inibir_falha_bateria flag.
        ''' </summary>
        Public Property inibir_falha_bateria_ate As Object
        Public Property codigo_modelo_amt As String
        Public Property grupo_descricao As String
        Public Property subgrupo_descricao As String
        Public Property empresa As String
        Public Property cidade_empresa As String
        Public Property logo_empresa As String
        Public Property central As String
        Public Property software As String
    End Class

    ''' <summary>
    ''' Flat record of one occurrence. id_cliente and conta are plain copies, not object references,
    ''' so this class keeps nothing matched against the Cliente list in Dado.
    ''' </summary>
    Public Class Ocorrencia
        Public Property id As Integer
        Public Property id_cliente As Integer
        Public Property particao As Integer
        Public Property conta As String
        ''' <summary>
        ''' data_inicio and data_atendimento are Date, so an occurrence that has not yet been
        ''' attended still has a data_atendimento value, namely Date.MinValue.
        ''' </summary>
        Public Property data_inicio As Date
        Public Property tipo As Integer
        Public Property status As Integer
        Public Property concluida As Integer
        Public Property na_tela As Integer
        Public Property arquivada As Integer
        Public Property id_usuario As Integer
        Public Property deslocamento As Integer
        Public Property contato As Integer
        Public Property sem_contato As Integer
        Public Property cancelado_deslocamento As Integer
        Public Property id_veiculo As Integer
        Public Property data_atendimento As Date
        ''' <summary>
        ''' The vehicle, closing and inspection timestamps are Object, so each may be Nothing until
        ''' that step happens. Code computing durations between them must handle Nothing before
        ''' converting.
        ''' </summary>
        Public Property data_envio_viatura As Object
        Public Property data_chegada_viatua As Object
        ''' <summary>
        ''' Vehicle coordinates are text, like the client latitude and longitude, and need
        ''' culture-aware parsing to become numbers.
        ''' </summary>
        Public Property cord_latitude_viatura As String
        Public Property cord_longitude_viatura As String
        Public Property id_fiscal As Integer
        Public Property data_fechamento_ocorrencia As Object
        Public Property classificacao As Integer
        Public Property comentario_operador As String
        Public Property comentario_fiscal As String
        Public Property comentario_cliente As String
        Public Property falso As Integer
        Public Property adiar As Integer
        Public Property tempo_espera As Integer
        ''' <summary>
        ''' comentario_op, comentario_fisc and comentario_cli are Integer, while the longer
        ''' comentario_operador, comentario_fiscal and comentario_cliente names hold the text. The
        ''' two sets are separate fields that are set independently.
        ''' </summary>
        Public Property comentario_op As Integer
        Public Property comentario_fisc As Integer
        Public Property comentario_cli As Integer
        Public Property falha_ac As Integer
        Public Property falha_sirene As Integer
        Public Property falha_linha As Integer
        Public Property falha_comunicacao As Integer
        Public Property falha_bateria As Integer
        Public Property falha_sistema As Integer
        Public Property falha_relogio As Integer
        Public Property nome_contato As String
        Public Property permanencia As Integer
        ''' <summary>
        ''' Object typed start of the stay at the site, so it can stay Nothing while the Integer
        ''' permanencia and tempo_permanencia fields hold numbers.
        ''' </summary>
        Public Property inicio_permanencia As Object
        Public Property telefone_contato As String
        Public Property nome_pessoa_local As String
        Public Property tempo_permanencia As Integer
        Public Property veiculo_no_local As Integer
        Public Property vistoria As Integer
        Public Property data_inicio_vistoria As Object
        Public Property data_fim_vistoria As Object
        Public Property fim_vistoria As Integer
        Public Property notificar_fiscal As Integer
        Public Property pessoa_no_local As Integer
        Public Property id_motivo_espera As Integer
        Public Property observacao_espera As String
        Public Property vistoria_externa As Integer
        Public Property vistoria_interna As Integer
        Public Property arrombamento As Integer
        Public Property portas_janelas As Integer
        Public Property telhado As Integer
        Public Property tranca_cadeados As Integer
        Public Property vidros_vitrines As Integer
        Public Property garagem_veiculos As Integer
        Public Property enviada_app As Integer
        Public Property atendida_no_app As Integer
        Public Property concluida_no_app As Integer
        ''' <summary>
        ''' Declared Object, so its content type depends entirely on what the assigning code stores.
        ''' Readers must check the runtime type before use.
        ''' </summary>
        Public Property pos_atendimento As Object
        Public Property data_atendida_app As Object
        Public Property data_concluida_app As Object
        Public Property data_pos_atendimento As Object
        Public Property palavra_chave_ok As Integer
        Public Property inicio_espera As Object
        Public Property espera As Integer
        Public Property alerta As Integer
        Public Property espera_proximo_desarme As Integer
        Public Property tecnico_no_local As Integer
        Public Property id_tecnico As Integer
        Public Property fotos As Integer
        Public Property video As Integer
        ''' <summary>
        ''' Typed Integer despite the name, so a text address cannot be assigned without conversion.
        ''' </summary>
        Public Property video_uri As Integer
        Public Property visitante As Integer
        Public Property auto_atendimento As Integer
        Public Property fechada_em_lote As Integer
        Public Property id_motivo_fechamento_lote As Integer
    End Class
    ''' <summary>
    ''' Minimal history entry: a numeric id, a Date timestamp (Date.MinValue when unset), the user
    ''' as text and a free-text log line.
    ''' </summary>
    Public Class Historico
        Public Property id As Integer
        Public Property data As Date
        Public Property usuario As String
        Public Property log As String
    End Class
    ''' <summary>
    ''' Payload container grouping the three record lists. The lists are independent, so an entry in
    ''' Ocorrencia or Historico has no built-in reference to its Cliente entry.
    ''' </summary>
    Public Class Dado
        ''' <summary>
        ''' Each property shares the name of its element type. Inside Dado, Cliente can mean the
        ''' list or the class depending on context, for example Cliente.Count versus New Cliente().
        ''' </summary>
        Public Property Cliente As List(Of Cliente)
        ''' <summary>
        ''' Like the other two lists, this one starts as Nothing rather than empty. Adding to it
        ''' requires creating a List(Of Ocorrencia) first, or Add throws a NullReferenceException.
        ''' </summary>
        Public Property Ocorrencia As List(Of Ocorrencia)
        ''' <summary>
        ''' There is no ordering or uniqueness rule. Duplicate or unsorted entries are kept exactly
        ''' as they are added.
        ''' </summary>
        Public Property Historico As List(Of Historico)
    End Class
End Class
End Namespace
