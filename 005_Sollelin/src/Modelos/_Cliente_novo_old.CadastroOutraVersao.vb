' Holds one client record as a flat set of read-write auto-properties, with no logic, validation
' or constructor. It is nested inside _Cliente_novo_old, so it is referred to as
' _Cliente_novo_old.Cadastro. Data moves in and out only through the property getters and setters,
' so a serializer or mapper that works on public properties, such as Json.NET from the imported
' namespace, can fill or read it by property name. Unset fields keep the language defaults: 0 for
' Integer and Single, False for Boolean, Nothing for String and Object, and Date.MinValue for
' Date. No call order is required.
Imports Newtonsoft.Json

Namespace Modelos
Partial Public Class _Cliente_novo_old
    Partial Public Class Cadastro


        ''' <summary>
        ''' ID is an Integer, so an instance that was never filled reports 0, which cannot be told
        ''' apart from a stored zero.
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
        Public Property mostrar_mapa As Boolean
        Public Property usar_cordenadas As Boolean
        ''' <summary>
        ''' Coordinates are kept as text rather than numbers, so the code that reads them must parse
        ''' them, including handling culture-dependent decimal separators.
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
        ''' ativo is an Integer rather than a Boolean, so it can carry more than two states, and no
        ''' range is checked here.
        ''' </summary>
        Public Property ativo As Integer
        Public Property veranista As Boolean
        Public Property viajando As Boolean
        Public Property manutencao As Boolean
        Public Property manutencao_andamento As Boolean
        ''' <summary>
        ''' Date is a structure and cannot be Nothing, so a missing moment shows up as
        ''' Date.MinValue, and readers should treat that value as unset.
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
        ''' Both report dates follow the same rule: until assigned they hold Date.MinValue, so
        ''' comparing them with the current time without checking for that value would treat a
        ''' report as due long ago.
        ''' </summary>
        Public Property relatorio_automatico_ultimo_envio As Date
        Public Property relatorio_automatico_comecar_em As Date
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
        ''' Single keeps about seven significant digits in binary form, so an amount like 0.1 is
        ''' held as the nearest binary fraction rather than exactly, and totals built from many
        ''' values can drift.
        ''' </summary>
        Public Property valor_mensalidade As Single
        ''' <summary>
        ''' dia_vencimento is a plain Integer with no range check, so values such as 0 or 40 are
        ''' accepted as they are.
        ''' </summary>
        Public Property dia_vencimento As Integer
        Public Property mensagem_financeiro As String

        ''' <summary>
        ''' Because observacao is typed Object, readers must check its runtime type before using it;
        ''' Json.NET, for example, stores a JSON object or array here as a JObject or JArray rather
        ''' than a String.
        ''' </summary>
        Public Property observacao As Object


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
        ''' viajando_ate is text, while the other moments in this class are Date, so it is neither
        ''' validated nor parsed as a date here.
        ''' </summary>
        Public Property viajando_ate As String

        ''' <summary>
        ''' origem_video and portaria_tipo_video are bare Integers with no enumeration, so nothing
        ''' here limits which values they may take.
        ''' </summary>
        Public Property origem_video As Integer
        Public Property portaria_host_video As String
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
        ''' manutencao_programada_periodo has no unit or range defined here and defaults to 0 when
        ''' unset.
        ''' </summary>
        Public Property manutencao_programada_periodo As Integer
        Public Property manutencao_programada_sistema As Boolean
        Public Property manutencao_programada_comunicacao As Boolean
        Public Property manutencao_programada_contatos As Boolean
    End Class
End Class
End Namespace
