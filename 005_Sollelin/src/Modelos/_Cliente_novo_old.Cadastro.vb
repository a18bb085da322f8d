' Holds a monitored client's registration record as a flat set of auto-implemented properties,
' nested as Cadastro inside the partial _Cliente_novo_old class. Both classes are Partial, so
' other declarations can add members, but the code here runs no logic at all. Each property is
' independent state: nothing validates, links or orders assignments, so a caller can set viajando
' without viajando_ate, or manutencao_programada without its period. Unassigned members keep the
' .NET defaults, which are 0 for Integer and Single, False for Boolean, Nothing for String and
' Date.MinValue for Date.
Imports Newtonsoft.Json
Imports Sollelin.Entidades

Namespace Modelos
Partial Public Class _Cliente_novo_old

#Region "CADASTRO"
    Partial Public Class Cadastro

        ''' <summary>
        ''' Starts at 0 when never assigned, so a record built in memory and never filled carries 0,
        ''' and nothing here tells that apart from a stored key.
        ''' </summary>
        Public Property ID As Integer
        ''' <summary>
        ''' Kept as text, so any leading zeros or letters in the account stay exactly as assigned.
        ''' </summary>
        Public Property conta As String

        ''' <summary>
        ''' grupo and sub_grupo are integer codes, and their readable names travel separately in
        ''' grupo_descricao and subgrupo_descricao; nothing in the class keeps a code and its name
        ''' in step.
        ''' </summary>
        Public Property grupo As Integer
        Public Property sub_grupo As Integer
        ''' <summary>
        ''' Has no access modifier, and a Property in a class defaults to Public, so carteira is as
        ''' visible as its neighbours.
        ''' </summary>
        Property carteira As Integer
        Public Property endereco As String
        Public Property numero As String
        Public Property bairro As String
        Public Property cidade As String
        Public Property uf As String
        Public Property pais As String
        Public Property cep As String
        Public Property complemento As String
        Public Property ponto_referencia As String
        Public Property mostrar_mapa As Boolean
        Public Property usar_cordenadas As Boolean
        ''' <summary>
        ''' latitude and longitude are strings, so any parsing, including the decimal separator, is
        ''' left to the reader. Setting usar_cordenadas or mostrar_mapa does not clear or check
        ''' them.
        ''' </summary>
        Public Property latitude As String
        Public Property longitude As String
        Public Property nome_fantazia As String
        Public Property razao_social As String
        Public Property animais As Boolean
        Public Property criancas As Boolean
        Public Property necessitados As Boolean
        Public Property plantas As Boolean
        Public Property alarme As Boolean
        Public Property obrigatorio_pc As Boolean
        Public Property digitar_pc As Boolean
        Public Property palavra_chave_usar_pessoal As Boolean
        Public Property palavra_chave As String
        Public Property auto_atendimento As Boolean
        Public Property liga_desarme_fora_agenda As Boolean
        Public Property liga_alarme_seguido_desarme As Boolean
        Public Property liga_desarmado_apos_hoario As Boolean
        Public Property permite_falar_operador As Boolean
        Public Property senha_auto_atendimento As String
        Public Property email_fora_agenda As Boolean
        Public Property email_alarmes As Boolean
        Public Property email_desarmado As Boolean
        ''' <summary>
        ''' Integer rather than Boolean, so it can carry more than two states; when unset it reads
        ''' 0.
        ''' </summary>
        Public Property ativo As Integer
        Public Property veranista As Boolean
        Public Property viajando As Boolean
        Public Property manutencao As Boolean
        Public Property manutencao_andamento As Boolean
        ''' <summary>
        ''' Date is a value type, so this and every other Date property starts at Date.MinValue
        ''' rather than Nothing. A check for "never set" must compare against that value.
        ''' </summary>
        Public Property manutencao_andamento_data As Date
        Public Property em_observacao As Boolean
        Public Property data_em_observacao As Date
        Public Property atencao As Boolean
        Public Property guarda As Boolean
        Public Property chaves As Boolean
        Public Property cameras As Boolean
        Public Property rondas As Boolean

        Public Property salvar_armes As Boolean
        Public Property salvar_desarmes As Boolean

        Public Property email As String
        Public Property enviar_email As Boolean
        Public Property enviar_relatorio_automaticamente As Boolean
        ''' <summary>
        ''' Holds only True or False, not a count or a length of time.
        ''' </summary>
        Public Property periodo_envio_relatorio As Boolean

        Public Property relatorio_automatico_acessos As Boolean
        Public Property relatorio_automatico_alarmes As Boolean
        Public Property relatorio_automatico_falhas As Boolean
        Public Property relatorio_automatico_rondas As Boolean
        Public Property relatorio_automatico_panicos As Boolean
        Public Property relatorio_automatico_sistema As Boolean
        Public Property relatorio_automatico_internos As Boolean
        Public Property relatorio_automatico_tarefas As Boolean
        Public Property relatorio_automatico_atrasos As Boolean
        Public Property relatorio_automatico_imagens As Boolean
        Public Property relatorio_automatico_incendio As Boolean
        ''' <summary>
        ''' Both are plain Date values; nothing here works out the next automatic send from the last
        ''' send or the start date.
        ''' </summary>
        Public Property relatorio_automatico_ultimo_envio As Date
        Public Property relatorio_automatico_comecar_em As Date

        ''' <summary>
        ''' These eleven flags cover the same eleven categories as the relatorio_automatico flags
        ''' above, in a different order. The two sets are stored separately, so changing one set
        ''' leaves the other untouched.
        ''' </summary>
        Public Property my_protection_acessos As Boolean
        Public Property my_protection_alarmes As Boolean
        Public Property my_protection_falhas As Boolean
        Public Property my_protection_rondas As Boolean
        Public Property my_protection_panicos As Boolean
        Public Property my_protection_atrasos As Boolean
        Public Property my_protection_sistema As Boolean
        Public Property my_protection_internos As Boolean
        Public Property my_protection_tarefas As Boolean
        Public Property my_protection_imagens As Boolean
        Public Property my_protection_incendio As Boolean


        Public Property ultima_alteracao_cadastro As Date
        Public Property ultimo_usuario_alterar As String

        Public Property data_cadastro As Date

        Public Property inadimplente As Boolean
        Public Property codigo_financeiro As Integer
        ''' <summary>
        ''' Single is single-precision floating point with about seven significant digits, so a
        ''' value such as 1234.56 may not be stored exactly, and rounding is up to callers.
        ''' </summary>
        Public Property valor_mensalidade As Single
        ''' <summary>
        ''' Plain Integer with no range check, so 0, 31 or negative days are accepted whatever the
        ''' month.
        ''' </summary>
        Public Property dia_vencimento As Integer
        Public Property mensagem_financeiro As String

        ''' <summary>
        ''' Declared with no As clause, so it is typed Object and accepts any value; readers must
        ''' convert it before use.
        ''' </summary>
        Public Property observacao

        Public Property cnpj_cpf As String
        Public Property insc_rg As String
        Public Property pessoa_fisica As Boolean

        Public Property data_retirada_chave As Date
        Public Property chave_fora_status As Boolean
        Public Property nome_fiscal As String

        Public Property vistoria_com_chave As Boolean
        Public Property ronda_com_chave As Boolean

        Public Property agenda_abertura_fechamento As Boolean
        Public Property agenda_em_feriados As Boolean
        Public Property agenda_em_feriados_municipais As Boolean
        Public Property agenda_permite_tolerancia As Boolean
        Public Property agenda_tolerancia_entrada As Boolean
        Public Property agenda_tolerancia_saida As Boolean
        Public Property agenda_horario_feriados As Boolean
        Public Property agenda_ferias_viagens As Boolean
        Public Property agenda_acesso_usuarios As Boolean

        Public Property clicktocall_atrasos As Boolean
        Public Property clicktocall_acessos As Boolean
        Public Property alerta_financeiro As Boolean
        Public Property cftv As Boolean

        ''' <summary>
        ''' Text, unlike the Date properties, so the end of the trip is not compared or validated as
        ''' a date here, and the viajando flag does not depend on it.
        ''' </summary>
        Public Property viajando_ate As String


        Public Property origem_video As Integer
        Public Property portaria_host_video As String
        ''' <summary>
        ''' Every portaria video connection setting except tipo is a String, including the port and
        ''' channel list, so nothing here checks that they are numeric.
        ''' </summary>
        Public Property portaria_porta_video As String
        Public Property portaria_usuario_video As String
        Public Property portaria_senha_video As String
        Public Property portaria_canais_video As String
        Public Property portaria_tipo_video As Integer
        Public Property portaria_marca_video As String
        Public Property portaria_modelo_video As String

        Public Property d_guard As Boolean
        Public Property d_guard_layout As String

        Public Property portaria_remota As Boolean
        Public Property portaria_monitorar_ramal_interfone As Boolean
        Public Property portaria_ramal_interfone As String
        Public Property portaria_inicia_ocorrencia_automaticamente As Boolean
        Public Property portaria_camera_cftv As Boolean
        Public Property portatia_camera_interfone_cftv As String

        Public Property manutencao_programada As Boolean
        ''' <summary>
        ''' An Integer with no range check; a value of 0 is stored as is, even while
        ''' manutencao_programada is True.
        ''' </summary>
        Public Property manutencao_programada_periodo As Integer
        Public Property manutencao_programada_sistema As Boolean
        Public Property manutencao_programada_comunicacao As Boolean
        Public Property manutencao_programada_contatos As Boolean
        Public Property manutencao_programada_observacao As String
        ''' <summary>
        ''' ultima and comecar_em are independent Dates, and nothing in the class computes the next
        ''' scheduled maintenance from them and the period.
        ''' </summary>
        Public Property manutencao_programada_ultima As Date

        Public Property manutencao_programada_comecar_em As Date

        Public Property sem_supervisao As Boolean

        Public Property instrucoes_emergencia As String
        Public Property numero_emergencia As String

        Public Property tem_cuidador As Boolean 'Se tem cuidador, não liga para a emergencia diretamente, procura o cuidador primeiro
        Public Property numero_cuidador As String

        Public Property key_id_ativo As Boolean
        Public Property key_id_status As Integer

        Public Property key_id_ultima_comunicacao As Date

        ''' <summary>
        ''' key_id_intervalo_ack and key_id_ultima_comunicacao are stored side by side, but no code
        ''' here compares them or updates key_id_status.
        ''' </summary>
        Public Property key_id_intervalo_ack As Integer

        Public Property key_id_usuario As String
        Public Property key_id_senha As String

        Public Property key_id_envia_comandos As Boolean
        Public Property key_id_controlar_ack As Boolean

        Public Property enviar_sms As Boolean
        Public Property enviar_sms_complemento As Boolean
        Public Property enviar_sms_atrasos As Boolean
        Public Property enviar_sms_alarmes As Boolean
        Public Property enviar_sms_acessos As Boolean
        Public Property enviar_sms_especiais As Boolean
        ''' <summary>
        ''' enviar_notificacoes and each per-category notification flag below are separate Booleans,
        ''' so a category can be True while the master flag is False.
        ''' </summary>
        Public Property enviar_notificacoes As Boolean

        Public Property enviar_notificacoes_atrasos As Boolean

        Public Property enviar_notiticacoes_atrasos_resposta As Boolean

        Public Property enviar_notificacoes_alarmes As Boolean

        Public Property enviar_notificacoes_alarmes_resposta As Boolean

        Public Property enviar_notificacoes_acessos As Boolean
        Public Property enviar_notificacoes_acessos_reposta As Boolean
        Public Property enviar_notificacoes_especiais As Boolean
        Public Property enviar_notificacoes_especiais_resposta As Boolean

        Public Property enviar_notificacoes_financeiras As Boolean

        Public Property monitoramento_compartilhado As Boolean
        Public Property monitoramento_compartilhado_tempo_callback As Integer

        ''' <summary>
        ''' A plain flag, because no other property setter here touches it, so it only changes when
        ''' some caller assigns it directly.
        ''' </summary>
        Public Property Cadastro_alterado As Boolean

        Public Property controle_acesso As Boolean

        Public Property grupo_descricao As String
        Public Property subgrupo_descricao As String

        Public Property empresa As String
        Public Property cidade_empresa As String
        Public Property logo_empresa As String

        ''' <summary>
        ''' evento_ronda, setor_ronda and ultima_ronda are unrelated fields as far as this class
        ''' goes; ultima_ronda reads Date.MinValue until assigned.
        ''' </summary>
        Public Property evento_ronda As String
        Public Property setor_ronda As Integer
        Public Property ultima_ronda As Date

        ''' <summary>
        ''' Each mostrar flag, which shows a tab, and its carregar flag, which loads the data, are
        ''' independent, so a tab can be shown while carregar is False or hidden while it is True.
        ''' </summary>
        Public Property mostrar_aba_telefones_local As Boolean
        Public Property mostrar_aba_areas_sensores As Boolean
        Public Property carregar_areas_sensores As Boolean

        Public Property mostrar_aba_dispositivos_imagens As Boolean
        Public Property carregar_dispositivos_imagens As Boolean

    End Class
#End Region


End Class
End Namespace
