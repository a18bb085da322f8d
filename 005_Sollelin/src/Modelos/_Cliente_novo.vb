' Models one customer record in a monitoring setup, using only auto-implemented properties with no
' methods or logic. The outer class is an envelope holding a numeric code, a message and a Dados_
' payload. Dados_ groups the registration record, phones, notes, users, alarm panels, image
' devices, camera layouts, tracked vehicles and key holders. Data nests downward: a panel holds
' areas, each area holds zones, an image device holds cameras and layouts, and a user holds cards,
' doors, phones, areas and vehicles. No type fills anything in, so every list starts as Nothing
' and every scalar holds its type default until a caller assigns it.
Namespace Modelos
''' <summary>
''' Every other type here is nested inside this class. Code elsewhere in the Modelos namespace must
''' therefore write _Cliente_novo.Cadastro or _Cliente_novo.Usuario, and code outside the namespace
''' must prefix Modelos as well.
''' </summary>
Public Class _Cliente_novo


    ''' <summary>
    ''' Status number of the envelope. As an Integer it reads 0 when never assigned, so this type
    ''' alone cannot tell a real zero from a missing value.
    ''' </summary>
    Public Property codigo As Integer

    ''' <summary>
    ''' Message text of the envelope. It stays Nothing until set, so display code should allow for
    ''' Nothing.
    ''' </summary>
    Public Property mensagem As String

    ''' <summary>
    ''' Holds every piece of customer data and is Nothing until assigned. Code that walks
    ''' dados.cadastro or dados.Usuarios must check dados first or it throws NullReferenceException.
    ''' </summary>
    Public Property dados As Dados_

    ''' <summary>
    ''' Flat registration record for one customer with no nested collections: address, names,
    ''' service flags, report choices, billing, video gateway settings and device-related fields.
    ''' Boolean flags default to False and DateTime fields to DateTime.MinValue, so an unset date
    ''' can only be recognised by comparing it with MinValue.
    ''' </summary>
    Public Class Cadastro

        Public Property ID As Integer
        ''' <summary>
        ''' The account is kept as a String, so a value such as 0042 keeps its leading zeros; an
        ''' Integer would turn it into 42. Pgm_ and Imagen carry their own conta strings, and
        ''' nothing here keeps them equal to this one.
        ''' </summary>
        Public Property conta As String
        ''' <summary>
        ''' Group, subgroup and portfolio are stored as numeric codes. The readable group texts live
        ''' separately in grupo_descricao and subgrupo_descricao, and nothing keeps a code and its
        ''' text in step.
        ''' </summary>
        Public Property grupo As Integer
        Public Property sub_grupo As Integer
        Public Property carteira As Integer
        Public Property endereco As String
        ''' <summary>
        ''' The house number is text, so entries with letters such as 12A fit where an Integer would
        ''' reject them.
        ''' </summary>
        Public Property numero As String
        Public Property bairro As String
        Public Property cidade As String
        Public Property uf As String
        Public Property pais As String
        ''' <summary>
        ''' Kept as a String so leading zeros survive, which a numeric type would drop.
        ''' </summary>
        Public Property cep As String
        Public Property complemento As String
        Public Property ponto_referencia As String
        Public Property mostrar_mapa As Boolean
        Public Property usar_cordenadas As Boolean
        ''' <summary>
        ''' The coordinates are text, so the caller must parse them with a fixed culture.
        ''' Double.Parse of -23.5 under a culture that uses a comma as decimal separator reads the
        ''' dot as a group mark and yields -235, so pass CultureInfo.InvariantCulture.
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
        ''' <summary>
        ''' Stored beside palavra_chave and the per-user Usuario.palavra_chave_pessoal. The model
        ''' keeps all three values and leaves the choice between them to callers.
        ''' </summary>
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
        ''' The activity state is an Integer, unlike the Boolean ativo on Pgm_ and Imagen. Tests
        ''' must compare numbers rather than True or False, and a never-assigned record reads 0.
        ''' </summary>
        Public Property ativo As Integer
        Public Property veranista As Boolean
        Public Property viajando As Boolean
        Public Property manutencao As Boolean
        Public Property manutencao_andamento As Boolean
        ''' <summary>
        ''' Timestamp beside the manutencao_andamento flag. Setting or clearing the flag does not
        ''' change it, and it reads DateTime.MinValue until written.
        ''' </summary>
        Public Property manutencao_andamento_data As DateTime
        Public Property em_observacao As Boolean
        Public Property data_em_observacao As DateTime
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
        ''' Typed Boolean, so it can hold only two states, not a count of days. The actual timing
        ''' lives in relatorio_automatico_ultimo_envio and relatorio_automatico_comecar_em.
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
        ''' Both DateTime fields default to DateTime.MinValue. A test of whether ultimo_envio is
        ''' before comecar_em is therefore True on a fresh object whenever comecar_em has been set.
        ''' </summary>
        Public Property relatorio_automatico_ultimo_envio As DateTime
        Public Property relatorio_automatico_comecar_em As DateTime
        ''' <summary>
        ''' These cover the same eleven event categories as the relatorio_automatico_ flags above,
        ''' but in a different order. Code that pairs the two groups must match by category name,
        ''' not by position.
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
        ''' <summary>
        ''' Audit fields are plain values. Editing other properties does not update them, so whoever
        ''' saves a change must set them explicitly.
        ''' </summary>
        Public Property ultima_alteracao_cadastro As DateTime
        Public Property ultimo_usuario_alterar As String
        Public Property data_cadastro As DateTime
        Public Property inadimplente As Boolean
        Public Property codigo_financeiro As Integer
        ''' <summary>
        ''' Single stores the nearest binary value: 89.9 widened to Double shows 89.90000152587891.
        ''' Round or format money before comparing or displaying it.
        ''' </summary>
        Public Property valor_mensalidade As Single
        ''' <summary>
        ''' Nothing limits the due day to 1 through 31, and an unset value reads 0. Callers building
        ''' a date from it must handle 0 and days past a month's end, such as 31 in a 30-day month.
        ''' </summary>
        Public Property dia_vencimento As Integer
        Public Property mensagem_financeiro As String
        ''' <summary>
        ''' Typed Object, so it holds whatever was assigned. Readers must check its runtime type, or
        ''' guard against Nothing before calling ToString.
        ''' </summary>
        Public Property observacao As Object
        ''' <summary>
        ''' These document fields hold whichever identifier was stored. pessoa_fisica sits beside
        ''' them, but no length or check-digit rule is applied here.
        ''' </summary>
        Public Property cnpj_cpf As String
        Public Property insc_rg As String
        Public Property pessoa_fisica As Boolean
        ''' <summary>
        ''' The withdrawal date and the chave_fora_status flag are separate values, and neither one
        ''' changes when the other does.
        ''' </summary>
        Public Property data_retirada_chave As DateTime
        Public Property chave_fora_status As Boolean
        Public Property nome_fiscal As String
        Public Property vistoria_com_chave As Boolean
        Public Property ronda_com_chave As Boolean
        ''' <summary>
        ''' These schedule flags are independent Booleans. The class enforces no dependency between
        ''' them, such as the tolerance flags requiring agenda_permite_tolerancia.
        ''' </summary>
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
        ''' Unlike the DateTime fields around it, this end-of-travel value is text. It must be
        ''' parsed with a known format and culture before comparing with dates, and a Nothing or
        ''' unparseable value needs its own branch.
        ''' </summary>
        Public Property viajando_ate As String
        Public Property origem_video As Integer
        ''' <summary>
        ''' The video port is a String here, while Imagen uses Integer ports. Values moving between
        ''' them need Integer.TryParse; 554 is valid in both, but a blank port fails the parse.
        ''' </summary>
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
        ''' <summary>
        ''' A text value that sits beside the Boolean portaria_camera_cftv. The two are set
        ''' independently.
        ''' </summary>
        Public Property portatia_camera_interfone_cftv As String
        Public Property manutencao_programada As Boolean
        ''' <summary>
        ''' A bare Integer with no unit attached. manutencao_programada_ultima and
        ''' manutencao_programada_comecar_em beside it default to DateTime.MinValue, and nothing
        ''' computes a next date from them.
        ''' </summary>
        Public Property manutencao_programada_periodo As Integer
        Public Property manutencao_programada_sistema As Boolean
        Public Property manutencao_programada_comunicacao As Boolean
        Public Property manutencao_programada_contatos As Boolean
        Public Property manutencao_programada_observacao As String
        Public Property manutencao_programada_ultima As DateTime
        Public Property manutencao_programada_comecar_em As DateTime
        Public Property sem_supervisao As Boolean
        Public Property instrucoes_emergencia As String
        Public Property numero_emergencia As String
        Public Property tem_cuidador As Boolean
        Public Property numero_cuidador As String
        Public Property key_id_ativo As Boolean
        Public Property key_id_status As Integer
        Public Property key_id_ultima_comunicacao As DateTime
        ''' <summary>
        ''' The interval has no unit attached. key_id_controlar_ack and key_id_ultima_comunicacao
        ''' sit beside it, but the class derives nothing from any of them.
        ''' </summary>
        Public Property key_id_intervalo_ack As Integer
        Public Property key_id_usuario As String
        Public Property key_id_senha As String
        Public Property key_id_envia_comandos As Boolean
        Public Property key_id_controlar_ack As Boolean
        ''' <summary>
        ''' enviar_sms sits above its per-category flags, but the class does not tie them. A
        ''' category flag can be True while the general flag is False, so callers must check both.
        ''' </summary>
        Public Property enviar_sms As Boolean
        Public Property enviar_sms_complemento As Boolean
        Public Property enviar_sms_atrasos As Boolean
        Public Property enviar_sms_alarmes As Boolean
        Public Property enviar_sms_acessos As Boolean
        Public Property enviar_sms_especiais As Boolean
        ''' <summary>
        ''' Same pattern for notifications: the general flag and each category and _resposta flag
        ''' are stored separately, and nothing clears the category flags when the general one is
        ''' False.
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
        ''' <summary>
        ''' Stored as an Integer with no unit. It reads 0 when unset, and callers must decide what 0
        ''' means.
        ''' </summary>
        Public Property monitoramento_compartilhado_tempo_callback As Integer

        ''' <summary>
        ''' A plain flag with no logic behind it. Assigning other properties does not set it, so
        ''' code that edits the record must set it itself if anything relies on it.
        ''' </summary>
        Public Property Cadastro_alterado As Boolean

        Public Property controle_acesso As Boolean


        ''' <summary>
        ''' These descriptive fields follow the stored options. grupo_descricao and
        ''' subgrupo_descricao repeat as text what grupo and sub_grupo hold as codes.
        ''' </summary>
        Public Property grupo_descricao As String
        Public Property subgrupo_descricao As String
        Public Property empresa As String
        Public Property cidade_empresa As String
        Public Property logo_empresa As String
        ''' <summary>
        ''' Last patrol details. ultima_ronda reads DateTime.MinValue before any patrol is recorded.
        ''' </summary>
        Public Property evento_ronda As String
        Public Property setor_ronda As Integer
        Public Property ultima_ronda As DateTime
        ''' <summary>
        ''' Each mostrar_aba flag is paired with a carregar flag for the same section. They are
        ''' independent, so a section can be shown while its load flag is False.
        ''' </summary>
        Public Property mostrar_aba_telefones_local As Boolean
        Public Property mostrar_aba_areas_sensores As Boolean
        Public Property carregar_areas_sensores As Boolean
        Public Property mostrar_aba_dispositivos_imagens As Boolean
        Public Property carregar_dispositivos_imagens As Boolean
    End Class

    ''' <summary>
    ''' Phone entry reached through Usuario.telefones. It has every field of Telefone plus sms and
    ''' whatsapp, but the two types are unrelated, so converting between them means copying field by
    ''' field.
    ''' </summary>
    Public Class telefone_usuario

        Public Property id As Integer
        ''' <summary>
        ''' Foreign keys to the customer and the user, as plain Integers. An unset value reads 0 and
        ''' resolves to no object.
        ''' </summary>
        Public Property id_cliente As Integer
        Public Property id_usuario As Integer
        Public Property tipo As Integer
        Public Property descricao As String
        Public Property numero As String
        Public Property sms As Boolean
        Public Property whatsapp As Boolean
        Public Property my_protection_alteracao_pendente As Boolean
    End Class

    ''' <summary>
    ''' A person linked to the customer, with identity, contact and access settings plus several
    ''' owned lists. Each list is Nothing until assigned, so loops over cartoes_acesso,
    ''' portas_permitidas, telefones, numeros_usuario, areas_permitidas or veiculos must guard
    ''' against Nothing.
    ''' </summary>
    Public Class Usuario
        Public Property id As Integer
        Public Property id_cliente As Integer
        Public Property contato As Boolean
        Public Property importancia As Integer
        Public Property administrador As Boolean
        Public Property sindico As Boolean
        Public Property nome As String
        Public Property nome_completo As String
        Public Property genero As Integer
        Public Property CPF As String
        Public Property RG As String
        Public Property CNH As String
        Public Property CNH_CAT As String
        ''' <summary>
        ''' The birth date is text, not a DateTime. Age or date comparisons need a parse with a
        ''' known format, and a failed parse must be handled.
        ''' </summary>
        Public Property data_nascimento As String
        Public Property email As String
        Public Property recebe_notificacao As Boolean
        Public Property observacao As Object
        Public Property acesso_app As Boolean
        Public Property acesso_pagina As Boolean
        ''' <summary>
        ''' usuario is a Boolean while id_usuario is a number, and both sit beside id, this record's
        ''' own key. Keep the three apart when mapping.
        ''' </summary>
        Public Property usuario As Boolean
        Public Property id_usuario As Integer
        Public Property funcao As String
        Public Property endereco_completo As String
        Public Property bairro As String
        Public Property cidade As String
        Public Property uf As String
        Public Property apartamento As String
        Public Property usuario_key_id As Boolean
        Public Property id_key_id As Integer
        Public Property solicita_senha_alarme_app As Boolean
        Public Property portaria_remota As Boolean
        Public Property posicao_controle_acesso As String
        Public Property ramal_interfone As String
        ''' <summary>
        ''' The window applies when usuario_validade is True. Nothing stops inicio from falling
        ''' after fim; if they are swapped, a check inicio &lt;= now &lt;= fim is False for every
        ''' moment, and with both unset at DateTime.MinValue it is also always False.
        ''' </summary>
        Public Property usuario_validade As Boolean
        Public Property usuario_validade_inicio As DateTime
        Public Property usuario_validade_fim As DateTime
        Public Property cartoes_acesso As List(Of Cartoes_Acesso)
        Public Property portas_permitidas As List(Of Portas_Permitidas)
        Public Property palavra_chave_pessoal As String
        Public Property telefones As List(Of telefone_usuario)
        Public Property telemetria As Boolean
        Public Property latitude As String
        Public Property longitude As String
        Public Property tem_agenda_personalizada As Boolean

        ''' <summary>
        ''' These user-level switches sit beside the per-phone sms and whatsapp flags in telefones.
        ''' The model keeps both levels and combines neither.
        ''' </summary>
        Public Property recebe_sms As Boolean
        Public Property recebe_whatsapp As Boolean

        Public Property numeros_usuario As List(Of Numeros_Usuario)
        ''' <summary>
        ''' Each flag is paired with a String data field. They are set independently, so a True flag
        ''' does not guarantee the data field is filled.
        ''' </summary>
        Public Property foto As Boolean
        Public Property foto_data As String
        Public Property facial As Boolean
        Public Property facial_data As String
        Public Property usar_facial_perfil As Boolean

        Public Property tipo_acesso As Boolean
        ''' <summary>
        ''' areas_permitidas and veiculos start as Nothing like the other lists.
        ''' </summary>
        Public Property areas_permitidas As List(Of Areas_Permitidas)
        Public Property veiculos As List(Of Veiculo)

        Public Property senha_alarme As String
    End Class
    ''' <summary>
    ''' An access card entry. The card number is a String, so leading zeros are preserved, and tipo
    ''' is an uncoded Integer.
    ''' </summary>
    Public Class Cartoes_Acesso
        Public Property id As Integer
        Public Property tipo As Integer
        Public Property numero_cartao As String
        Public Property descricao As String
    End Class
    ''' <summary>
    ''' Door permission for one device. The doors are kept in a single String, so splitting them
    ''' into individual door numbers depends on a separator this class does not define.
    ''' </summary>
    Public Class Portas_Permitidas
        Public Property id As Integer
        Public Property id_dispositivo As Integer
        Public Property descricao As String
        Public Property portas As String
    End Class
    ''' <summary>
    ''' Customer-level phone, listed in Dados_.Telefones. It still carries id_usuario, which reads 0
    ''' when not tied to a user.
    ''' </summary>
    Public Class Telefone
        Public Property id As Integer
        Public Property id_cliente As Integer
        Public Property id_usuario As Integer
        Public Property tipo As Integer
        Public Property descricao As String
        Public Property numero As String
        Public Property my_protection_alteracao_pendente As Boolean
    End Class
    ''' <summary>
    ''' A number assigned to a user with its description, reached through Usuario.numeros_usuario.
    ''' </summary>
    Public Class Numeros_Usuario
        Public Property id As Integer
        Public Property numero_usuario As Integer
        Public Property descricao As String
    End Class
    ''' <summary>
    ''' Holds two Integers, id_area and area, and the class does not say which one matches Area_.id
    ''' or Area_.area.
    ''' </summary>
    Public Class Areas_Permitidas
        Public Property id As Integer
        Public Property id_area As Integer
        Public Property area As Integer
        Public Property descricao As String
    End Class
    ''' <summary>
    ''' A vehicle owned by a user through Usuario.veiculos. It is a different type from the
    ''' _rastreador entries held in Dados_.veiculos, even though both properties are named veiculos.
    ''' </summary>
    Public Class Veiculo
        Public Property id As Integer
        Public Property tipo As Integer
        Public Property placa As String
        Public Property descricao As String

    End Class
    ''' <summary>
    ''' One alarm panel with its communication paths, power, supervision, status flags and remote
    ''' options, plus the Areas, Pgms and acesso_remoto objects below it. Most status_ Booleans are
    ''' followed by a DateTime for the same subject, but nothing links them: changing a flag leaves
    ''' its date untouched, and a date never written reads DateTime.MinValue.
    ''' </summary>
    Public Class Paineis_Alarme
        Public Property id As Integer
        Public Property painel_ativo As Boolean
        Public Property cerca As Boolean
        Public Property cerca_status As Integer
        Public Property cerca_eletrica_permissao_ativa As Boolean
        Public Property cerca_eletrica_permissao_desativa As Boolean
        ''' <summary>
        ''' Path flags: gprs_nivel_sinal is an Integer with no stated range and reads 0 until set.
        ''' </summary>
        Public Property gprs As Boolean
        Public Property gprs_nivel_sinal As Integer
        Public Property ip As Boolean
        Public Property radio As Boolean
        Public Property linha As Boolean
        Public Property senha_retorno As String
        Public Property numero_chip As String
        Public Property operadora As String
        Public Property detecta_numero_particao As Boolean
        Public Property rf_control As Boolean
        ''' <summary>
        ''' Belongs with the rf_control_ fields around it despite its fr_ prefix. Code that selects
        ''' the group by prefix must include it by name.
        ''' </summary>
        Public Property fr_control_ultimo_pacote As DateTime
        Public Property rf_control_ultimo_sinal As Integer
        Public Property rf_control_ultimo_ruido As Integer
        Public Property rf_control_fabricante As Integer
        Public Property rf_control_modelo As Integer
        Public Property rf_control_frequencia As String
        Public Property rf_control_qtde_msc As Integer
        Public Property codigo_modelo_amt As String
        Public Property IMEI As String
        Public Property NUMERO_SERIE As String
        Public Property MAC As String
        Public Property porta As Integer
        Public Property host As String
        Public Property id_servidor_tcp As Integer
        Public Property GuidConexao As String
        ''' <summary>
        ''' Command and reply are two independent strings. Storing a new comando_tcp does not clear
        ''' an earlier resposta_comando_tcp, so readers pairing them must reset the reply
        ''' themselves.
        ''' </summary>
        Public Property comando_tcp As String
        Public Property resposta_comando_tcp As String
        Public Property falha As Boolean
        Public Property ac As Boolean
        Public Property bat As Boolean
        ''' <summary>
        ''' A Single, so a level such as 12.6 widens to Double as about 12.6000003814697. Round it
        ''' before display or comparison.
        ''' </summary>
        Public Property bat_nivel As Single
        Public Property bat_litio As Boolean
        Public Property sirene As Boolean
        Public Property controlar_testes As Boolean
        Public Property tolerancia_teste As Boolean
        Public Property evento_teste As String
        Public Property modo_auto_teste As Integer
        Public Property intervalo_testes As Integer
        Public Property dispositivo_controle_acesso As Boolean
        Public Property conta_particao As Boolean
        Public Property conta_particao_controle_remoto As Boolean
        ''' <summary>
        ''' Holds another panel's id as a plain Integer that nothing resolves to an object. It reads
        ''' 0 when unset, so 0 should not be taken as a real panel id.
        ''' </summary>
        Public Property conta_particao_controle_remoto_id_painel As Integer
        Public Property particao_numero As Integer
        Public Property ultimo_teste As DateTime
        Public Property ultimo_evento As DateTime
        Public Property equipamento As Integer
        Public Property senha_instalador As String
        Public Property senha_master As String
        Public Property cliente_ip As Integer
        ''' <summary>
        ''' Two supervision intervals as bare Integers, for the general path and for GPRS.
        ''' ultimo_keep_live and controlar_keep_live below are stored separately, and nothing checks
        ''' overdue status here.
        ''' </summary>
        Public Property Supervisao_Keep_live As Integer
        Public Property Supervisao_Keep_live_gprs As Integer
        Public Property ultimo_keep_live As DateTime
        Public Property controlar_keep_live As Boolean
        Public Property via_conexao As Integer
        Public Property ultima_conexao As DateTime
        Public Property ip_conexao As Integer
        Public Property status_conexao_ip As Integer
        Public Property status_saida_auxiliar As Boolean
        Public Property data_status_saida_auxiliar As DateTime
        Public Property status_ip_destino_1 As Boolean
        Public Property data_status_ip_destino_1 As DateTime
        Public Property status_ip_destino_2 As Boolean
        Public Property data_status_ip_destino_2 As DateTime
        Public Property status_cabo_rede As Boolean
        Public Property data_status_cabo_rede As DateTime
        Public Property status_modulo_celular As Boolean
        Public Property data_status_modulo_celular As DateTime
        Public Property status_sms As Boolean
        Public Property data_status_sms As DateTime
        Public Property status_ethernet As Boolean
        Public Property data_status_ethernet As DateTime
        ''' <summary>
        ''' The dates for this subject and for the AC keypad and sensor supervision pairs use a
        ''' date_ prefix rather than data_. Name-based lookups must use the exact spelling.
        ''' </summary>
        Public Property status_curto As Boolean
        Public Property date_status_curto As DateTime
        Public Property status_bateria_invertida_curto As Boolean
        Public Property data_status_bateria_invertida_curto As DateTime
        Public Property status_AC_teclado As Boolean
        Public Property date_status_AC_teclado As DateTime
        Public Property status_supervisao_sensor As Boolean
        Public Property date_status_supervisao_sensor As DateTime
        Public Property status_senha_wifi As Boolean
        Public Property data_status_senha_wifi As DateTime
        Public Property status_falha_atenticacao_wifi As Boolean
        Public Property data_status_falha_atenticacao_wifi As DateTime
        Public Property status_SSID_wifi_n_encontrado As Boolean
        Public Property data_status_SSID_wifi_n_encontrado As DateTime
        Public Property status_conflito_ip As Boolean
        Public Property data_status_conflito_ip As DateTime
        Public Property status_falha_barramento As Boolean
        Public Property data_status_falha_barramento As DateTime
        Public Property status_falha_DDNS As Boolean
        Public Property data_status_falha_DDNS As DateTime
        Public Property status_modulo_ethernet As Boolean
        Public Property data_status_modulo_ethernet As DateTime
        Public Property status_falha_sinal_operadora As Boolean
        Public Property data_status_falha_sinal_operadora As DateTime
        Public Property status_falha_tamper As Boolean
        Public Property data_status_falha_tamper As DateTime
        Public Property status_falha_chip_celular As Boolean
        Public Property data_status_falha_chip_celular As DateTime
        Public Property status_falha_DHCP As Boolean
        Public Property data_status_falha_DHCP As DateTime
        Public Property status_falha_teclado As Boolean
        Public Property data_status_falha_teclado As DateTime
        Public Property status_Servidor_DNS As Boolean
        Public Property data_status_Servidor_DNS As DateTime
        Public Property status_supervisao_sirene As Boolean
        Public Property data_status_supervisao_sirene As DateTime
        Public Property status_supervisao_PGM As Boolean
        Public Property data_status_supervisao_PGM As DateTime
        Public Property status_supervisao As Boolean
        Public Property data_status_supervisao As DateTime
        ''' <summary>
        ''' The panel clock is kept as text, unlike the DateTime fields, and must be parsed before
        ''' any time arithmetic.
        ''' </summary>
        Public Property data_hora_painel As String
        Public Property tipo_mod_ip As Integer
        Public Property sim_card As Integer
        Public Property jfl_operadora As String
        Public Property jfl_modelo As String
        Public Property jfl_versao As String
        ''' <summary>
        ''' An Integer, while the other jfl_ fields beside it are text.
        ''' </summary>
        Public Property jfl_keep_live As Integer
        ''' <summary>
        ''' ultima_comunicacao and the data_status_falha_ dates below are standalone timestamps. The
        ''' comunicacao flag and the failure flags further down do not update them.
        ''' </summary>
        Public Property ultima_comunicacao As DateTime
        Public Property comunicacao As Boolean
        Public Property data_status_falha_comunicacao As DateTime
        Public Property data_status_falha_bateria As DateTime
        Public Property data_status_falha_sirene As DateTime
        Public Property data_status_falha_sistema As DateTime
        Public Property data_status_falha_ac As DateTime
        Public Property data_status_falha_linha As DateTime
        Public Property data_status_falha_radio As DateTime
        Public Property data_status_falha_ip As DateTime
        Public Property data_status_falha_gprs As DateTime
        Public Property data_status_falha_modulos As DateTime
        Public Property data_status_falha_bateria_rf As DateTime
        ''' <summary>
        ''' status_download and its date are independent of the libera_download flags on this class
        ''' and on acesso_remoto.
        ''' </summary>
        Public Property status_download As Boolean
        Public Property data_status_download As DateTime
        Public Property modulos As Boolean
        Public Property relogio As Boolean
        Public Property data_status_falha_relogio As DateTime
        Public Property falha_linha As Boolean
        Public Property falha_radio As Boolean
        Public Property falha_gprs As Boolean
        Public Property falha_ip As Boolean
        Public Property falha_bateria_rf As Boolean
        Public Property permite_controle_remoto As Boolean
        Public Property ativacao_remota As Boolean
        Public Property permite_automacao_remota As Boolean
        Public Property automacao_remota As Boolean
        Public Property instalador_terceirizado As Boolean
        Public Property instalador As String
        ''' <summary>
        ''' The installation date is text, not a DateTime, and needs parsing before comparison.
        ''' </summary>
        Public Property data_instalacao As String
        Public Property central_fabricante As String
        Public Property central As String
        Public Property software As String
        Public Property codigo_modelo_painel As String
        Public Property operadora_nome As String
        Public Property controle_remoto_arme_programador As Boolean
        Public Property inibir_falha_bateria As Boolean
        ''' <summary>
        ''' An unset value reads DateTime.MinValue, which is earlier than any real current time. A
        ''' check ate &gt; now on an unset field is therefore False, so suppression is off unless a
        ''' date was written.
        ''' </summary>
        Public Property inibir_falha_bateria_ate As DateTime
        Public Property libera_download As Boolean
        Public Property ultima_tela_monitorar As DateTime
        ''' <summary>
        ''' These three stay Nothing until assigned. acesso_remoto is a single object, so reading
        ''' acesso_remoto.controle_remoto throws NullReferenceException if it was never set.
        ''' </summary>
        Public Property Areas As List(Of Area_)
        Public Property Pgms As List(Of Pgm_)
        Public Property acesso_remoto As _parametros_remoto
    End Class
    ''' <summary>
    ''' One partition of a panel, holding its zones in zonas, which is Nothing until assigned. The
    ''' three agenda ids are plain Integers that read 0 when unset.
    ''' </summary>
    Public Class Area_
        Public Property id As Integer
        Public Property ativa_painel As Boolean
        Public Property id_cliente As Integer
        Public Property id_agenda As Integer
        Public Property id_agenda_especial As Integer
        Public Property id_agenda_feriados As Integer
        Public Property area As Integer
        Public Property descricao As String
        Public Property status As Integer
        ''' <summary>
        ''' ultimo_acesso_tempo is stored text, not computed from ultimo_acesso, so the two can
        ''' disagree unless the writer updates both.
        ''' </summary>
        Public Property ultimo_acesso As DateTime
        Public Property ultimo_acesso_tempo As String
        Public Property ultimo_usuario As Integer
        Public Property ultimo_usuario_nome As String
        Public Property auto_arme_horario As Boolean
        ''' <summary>
        ''' The auto-arm time is a String, so scheduling code must parse it; the auto_arme_horario
        ''' flag beside it is set independently.
        ''' </summary>
        Public Property horario_auto_arme As String
        Public Property agenda_padrao As Boolean
        Public Property alarme As Boolean
        ''' <summary>
        ''' Permission flags are independent. Permitting arm does not imply the stay or away
        ''' variants, or the reverse.
        ''' </summary>
        Public Property permissao_desarma As Boolean
        Public Property permissao_armar As Boolean
        Public Property permissao_armar_stay As Boolean
        Public Property permissao_armar_away As Boolean
        Public Property particao_pronta As Boolean
        Public Property zonas As List(Of Zona_)
    End Class
    ''' <summary>
    ''' A sensor zone within a partition. silencioso, temporizado, panico and ronda are Integers
    ''' while camera, inibida, ativa and p2p are Booleans, so tests on the first group must compare
    ''' numbers.
    ''' </summary>
    Public Class Zona_
        Public Property id As Integer
        Public Property id_cliente As Integer
        ''' <summary>
        ''' id_particao links the zone to its partition by number. area here is a String while
        ''' Area_.area is an Integer, so matching area 3 against the text "3" needs a conversion
        ''' first.
        ''' </summary>
        Public Property id_particao As Integer
        Public Property zona As Integer
        Public Property tipo As Integer
        Public Property descricao As String
        Public Property silencioso As Integer
        Public Property temporizado As Integer
        Public Property panico As Integer
        Public Property ronda As Integer
        Public Property status_alarme As Integer
        Public Property camera As Boolean
        Public Property url_camera As String
        ''' <summary>
        ''' Typed CameraItem, which is separate from the _Camera_Associada class declared in this
        ''' file.
        ''' </summary>
        Public Property _camera_associada As CameraItem
        Public Property tipo_sensor As String
        Public Property area As String
        Public Property area_descricao As String
        ''' <summary>
        ''' status_zona and status_alarme are two separate Integer states for the zone, and neither
        ''' one changes the other.
        ''' </summary>
        Public Property status_zona As Integer
        Public Property inibida As Boolean
        Public Property permite_anular As Boolean
        Public Property ativa As Boolean
        Public Property p2p As Boolean
    End Class
    ''' <summary>
    ''' Full connection details for one camera channel. Its fields overlap those of
    ''' _v2_layout_camera, and id is a String here while Camera.id is an Integer.
    ''' </summary>
    Public Class _Camera_Associada
        Public Property id As String
        Public Property id_dvr As Integer
        Public Property id_fabricante As Integer
        Public Property id_cliente As Integer
        Public Property descricao As String
        Public Property ativa As Boolean
        Public Property channel As Integer
        Public Property qualidade As Integer
        Public Property tcp As Boolean
        Public Property host As String
        Public Property porta_http As Integer
        Public Property porta_dados As Integer
        ''' <summary>
        ''' porta_rtsp and rtsp_uri are stored separately, so a stream address is assembled by the
        ''' consumer. The rtsp flag tells nothing about whether rtsp_uri is filled.
        ''' </summary>
        Public Property porta_rtsp As Integer
        Public Property usuario As String
        Public Property senha As String
        Public Property p2p As Boolean
        Public Property sdk As Boolean
        Public Property rtsp As Boolean
        Public Property rtsp_uri As String
    End Class
    ''' <summary>
    ''' A programmable output on a panel, reached through Paineis_Alarme.Pgms. pulso selects pulse
    ''' behaviour and pulso_tempo gives its length as an Integer with no unit attached.
    ''' </summary>
    Public Class Pgm_
        Public Property id As Integer
        Public Property id_cliente As Integer
        Public Property conta As String
        Public Property ativo As Boolean
        Public Property PGM As Integer
        Public Property descricao As String
        Public Property legenda_botao_pulso As String
        ''' <summary>
        ''' The brackets make this an escaped identifier; the property name is still status_, and it
        ''' is a String, unlike the Integer status fields elsewhere.
        ''' </summary>
        Public Property [status_] As String
        Public Property pulso As Boolean
        Public Property pulso_tempo As Integer
        Public Property my_protection_atalho As Boolean
        Public Property my_protection_atalho_barra As Boolean
        Public Property zona_supervisao As Boolean
        ''' <summary>
        ''' Typed Object, so it holds whatever was assigned, and it must be type-checked before use.
        ''' </summary>
        Public Property zona_supervisao_descricao As Object
        Public Property zona_supervisao_status As Integer
    End Class
    ''' <summary>
    ''' Remote capabilities of a panel, reached through Paineis_Alarme.acesso_remoto. Its
    ''' libera_download is a separate value from the libera_download on the panel itself, and
    ''' nothing keeps them equal.
    ''' </summary>
    Public Class _parametros_remoto

        Public Property controle_remoto As Boolean
        Public Property controle_pgm As Boolean
        Public Property status_remoto As Boolean
        Public Property relogrio_remoto As Boolean
        Public Property reboot_remoto As Boolean
        Public Property libera_download As Boolean
        Public Property programador As Boolean
        Public Property programacao_remota As Boolean
        Public Property nome_modelo As String
        Public Property codigo_modelo As String
        Public Property arme_geral As Boolean
        Public Property desarme_geral As Boolean

    End Class
    ''' <summary>
    ''' One video device with its host, ports, credentials and access-mode flags, holding its
    ''' cameras and layout references as lists that are Nothing until assigned.
    ''' </summary>
    Public Class Imagen
        Public Property id As Integer
        Public Property id_cliente As Integer
        Public Property conta As String
        Public Property descricao As String
        Public Property fabricante As Integer
        Public Property tipo As Integer
        Public Property fabricante_descricao As String
        Public Property modelo As Integer
        Public Property modelo_descricao As String
        Public Property modelo_descicao_completa As String
        Public Property host As String
        ''' <summary>
        ''' Ports are Integers here, and an unset port reads 0, which is not a usable port.
        ''' </summary>
        Public Property porta_rtsp As Integer
        Public Property porta_dados As Integer
        Public Property porta_http As Integer
        Public Property usuario As String
        Public Property senha As String
        Public Property ativo As Boolean
        Public Property status_conexao As Integer
        Public Property supervisao As Boolean
        Public Property gateway_acesso As Boolean
        Public Property gateway_id As Integer
        ''' <summary>
        ''' Access-mode flags are independent Booleans. Several can be True at once, and the class
        ''' does not pick one, so the consumer must choose an order of preference.
        ''' </summary>
        Public Property acesso_direto As Boolean
        Public Property tcp_acesso As Boolean
        Public Property rtsp_acesso As Boolean
        Public Property p2p_acesso As Boolean
        Public Property p2p_id_plataforma As Integer
        Public Property p2p_origem As Integer
        Public Property p2p_id_usuario As Integer
        Public Property p2p_deviceSerial As String
        Public Property Cloud_Intelbras As Boolean
        Public Property Cloud_Intelbras_porta_dinamica As Boolean
        Public Property Ezcloud_acesso As Boolean
        Public Property p2p_sdk As Boolean
        Public Property monitoramento As Boolean
        Public Property controle_acesso As Boolean
        Public Property status_monitoramento As Integer
        Public Property monitoramento_manual As Boolean
        ''' <summary>
        ''' p2p_conta_senha is a String here but an Object on _v2_layout_camera, so copying it
        ''' across needs a conversion.
        ''' </summary>
        Public Property p2p_conta_usaurio As String
        Public Property p2p_conta_senha As String
        Public Property p2p_conta_url_domain As String

        Public Property cameras As List(Of Camera)
        Public Property layouts As List(Of _cftv_layout_cameras)

    End Class
    ''' <summary>
    ''' A layout reference with only id and descricao. The full layout with its cameras is the
    ''' _v2_layout kept in Dados_.layouts_imagens.
    ''' </summary>
    Public Class _cftv_layout_cameras

        Public Property id As Integer
        Public Property descricao As String
    End Class

    ''' <summary>
    ''' One camera channel of an Imagen device. It keeps three RTSP addresses side by side and a
    ''' qualidade value, with nothing selecting between them.
    ''' </summary>
    Public Class Camera
        Public Property id As Integer
        Public Property ativa As Boolean
        Public Property camera_id As Integer
        Public Property descricao As String
        Public Property qualidade As Integer
        Public Property RTSP_URL As String
        Public Property RTSP_URL_SUB As String
        Public Property RTSP_URL_MAIN As String
        Public Property API As Integer
        Public Property frame As Boolean
        Public Property frame_url As String
        ''' <summary>
        ''' A second quality value beside qualidade, stored independently.
        ''' </summary>
        Public Property myprotection_qualidade As Integer
        Public Property status As Integer

        Public Property carrega_todas As Boolean
        Public Property carrega_todas_plano As Integer
        Public Property PTZ As Boolean

    End Class

    ''' <summary>
    ''' A tracked vehicle device listed in Dados_.veiculos, with power, position and signal
    ''' readings. Latitude, Longitude, altitude and velocidade are text and need culture-invariant
    ''' parsing.
    ''' </summary>
    Public Class _rastreador
        Public Property id As Integer
        Public Property IMEI As String
        Public Property PLACA As String
        Public Property Descricao_veiculo As String
        Public Property id_tipo As Integer
        Public Property tipo_descricao As String
        Public Property Descricao As String
        Public Property IP1 As Boolean
        Public Property IP2 As Boolean
        Public Property host As String
        Public Property GPS As Boolean
        Public Property GPS_Antena As Boolean
        ''' <summary>
        ''' The voltages are Singles, so 12.6 widens to Double as about 12.6000003814697. Round
        ''' before comparing against a threshold.
        ''' </summary>
        Public Property SAT_Qualit As Integer
        Public Property External_Power As Boolean
        Public Property Tensao_externa As Single
        Public Property Tensao_Baterria As Single
        Public Property monitorar As Boolean
        Public Property Latitude As String
        Public Property Longitude As String
        Public Property altitude As String
        Public Property velocidade As String
        Public Property status As Integer
        Public Property ultima_comunicacao As DateTime
        ''' <summary>
        ''' Typed IEnumerable rather than List, so callers can iterate but cannot Add or index
        ''' without ToList. Each is Nothing until assigned, and a For Each over Nothing throws
        ''' NullReferenceException.
        ''' </summary>
        Public Property sensores As IEnumerable(Of _sensores)
        Public Property tanques As IEnumerable(Of _tamques)
        Public Property entradas As IEnumerable(Of _entradas)
        Public Property saidas As IEnumerable(Of _saidas)
    End Class


    ''' <summary>
    ''' A numbered sensor reading with a Single value.
    ''' </summary>
    Public Class Sensore
        Public Property numero As Integer
        Public Property descricao As String
        Public Property valor As Single
    End Class

    ''' <summary>
    ''' Capacity and litres are text, so a fill ratio needs both parsed first: capacidade "500" and
    ''' litros "125" give 0.25 only after conversion.
    ''' </summary>
    Public Class Tanque
        Public Property numero As Integer
        Public Property descricao As String
        Public Property capacidade As String
        Public Property litros As String
    End Class

    ''' <summary>
    ''' A numbered digital input and its on/off state; Saida below has the same shape for outputs.
    ''' </summary>
    Public Class Entrada
        Public Property numero As Integer
        Public Property descricao As String
        Public Property status As Boolean
    End Class
    Public Class Saida
        Public Property numero As Integer
        Public Property descricao As String
        Public Property status As Boolean
    End Class
    ''' <summary>
    ''' A saved camera screen layout from Dados_.layouts_imagens, with cameraList holding its
    ''' cameras. mosaico, numero_tela, id_ronda and tempo_ronda are bare Integers that read 0 when
    ''' unset.
    ''' </summary>
    Public Class _v2_layout
        Public Property id As Integer
        Public Property descricao As String
        Public Property mosaico As Integer
        Public Property numero_tela As Integer
        Public Property id_ronda As Integer
        Public Property tempo_ronda As Integer
        Public Property tcp As Boolean
        Public Property fabricante As Integer
        Public Property cameraList As IEnumerable(Of _v2_layout_camera)
    End Class
    ''' <summary>
    ''' A self-contained camera entry that carries its full connection data, so a layout can be
    ''' opened without looking up the owning Imagen. Its id is a String, unlike the Integer
    ''' Camera.id.
    ''' </summary>
    Public Class _v2_layout_camera

        Public Property id As String
        Public Property id_dvr As Integer
        Public Property id_fabricante As Integer
        Public Property id_cliente As Integer
        Public Property device_descricao As String
        Public Property descricao As String
        Public Property ativa As Boolean
        Public Property channel As Integer
        Public Property qualidade As Integer
        Public Property status As Integer
        Public Property tcp As Boolean
        Public Property host As String
        Public Property porta_http As Integer
        Public Property porta_dados As Integer
        Public Property porta_rtsp As Integer
        Public Property usuario As String
        Public Property senha As String
        Public Property p2p As Boolean
        ''' <summary>
        ''' Cloud access flags are independent. More than one can be True, and the consumer picks
        ''' the route.
        ''' </summary>
        Public Property Ezcloud As Boolean
        Public Property Cloud_Intelbras As Boolean
        Public Property Cloud_Intelbras_porta_dinamica As Boolean
        Public Property sdk As Boolean
        Public Property rtsp As Boolean
        Public Property rtsp_uri As String
        Public Property carrega_todas As Boolean
        Public Property transport_tcp As Boolean
        Public Property audio_enabled As Boolean
        ''' <summary>
        ''' The codec and CRF for an FFmpeg pipeline are kept as text, so a CRF such as 23 arrives
        ''' as the string "23".
        ''' </summary>
        Public Property ffmpeg_codec As String
        Public Property ffmpeg_crf As String
        ''' <summary>
        ''' Cloud session fields are stored as given, and the class neither builds nor refreshes
        ''' them.
        ''' </summary>
        Public Property p2p_user_id As Integer
        Public Property p2p_plataforma As Integer
        Public Property p2p_isEncrypt As Boolean
        Public Property p2p_deviceSerial As String
        Public Property p2p_deviceType As String
        Public Property p2p_code As String
        Public Property p2p_AppID As String
        Public Property p2p_access_token As String
        Public Property p2p_authDomain As String
        Public Property p2p_areaDomain As String
        Public Property p2p_conta_usaurio As String
        ''' <summary>
        ''' Typed Object here but String on Imagen, so copying between them needs CStr or ToString
        ''' with a Nothing check.
        ''' </summary>
        Public Property p2p_conta_senha As Object
        Public Property p2p_conta_url_domain As String
        Public Property PTZ As Boolean

    End Class
    ''' <summary>
    ''' A note about the customer, with importance, display and sound options and a time window.
    ''' </summary>
    Public Class Nota
        Public Property id As Integer
        Public Property id_cliente As Integer
        Public Property id_usuario As Integer
        Public Property importancia As Integer
        Public Property mostra_na_tela As Boolean
        Public Property titulo As String
        Public Property mensagem As String
        ''' <summary>
        ''' inicio and fim default to DateTime.MinValue. With both unset, a check inicio &lt;= now
        ''' &lt;= fim is always False, and nothing prevents inicio from being later than fim.
        ''' </summary>
        Public Property inicio As DateTime
        Public Property fim As DateTime
        Public Property tocar_som As Boolean
        Public Property viagem As Boolean
        Public Property nome_contato As String
        Public Property avisa As Boolean
        Public Property my_protection_alteracao_pendente As Boolean
    End Class
    ''' <summary>
    ''' A key-holding entry. id_historico points to a history record by number only.
    ''' </summary>
    Public Class chaveiro
        Public Property id As Integer
        Public Property numero As String
        Public Property quantidade As Integer
        Public Property observacao As String
        Public Property status As Boolean
        Public Property id_historico As Integer
        Public Property nome As String
        ''' <summary>
        ''' retirada and data describe the latest movement as a flag and a timestamp. status is a
        ''' separate flag, and the class keeps no rule tying the three together.
        ''' </summary>
        Public Property retirada As Boolean
        Public Property data As DateTime
    End Class

    ''' <summary>
    ''' The payload behind _Cliente_novo.dados: one Cadastro plus per-kind lists, each Nothing until
    ''' assigned. Its veiculos holds _rastreador items while Usuario.veiculos holds Veiculo items,
    ''' so code must choose by type.
    ''' </summary>
    Public Class Dados_
        Public Property cadastro As Cadastro
        Public Property Telefones As List(Of Telefone)
        Public Property notas As List(Of Nota)
        ''' <summary>
        ''' fotos and plantas are Object and can hold any shape, so check their type before casting.
        ''' </summary>
        Public Property fotos As Object
        Public Property plantas As Object
        Public Property Usuarios As List(Of Usuario)
        Public Property paineis_alarme As List(Of Paineis_Alarme)
        Public Property imagens As List(Of Imagen)
        Public Property layouts_imagens As List(Of _v2_layout)
        Public Property veiculos As List(Of _rastreador)
        Public Property chaveiros As List(Of chaveiro)
    End Class

End Class
End Namespace
