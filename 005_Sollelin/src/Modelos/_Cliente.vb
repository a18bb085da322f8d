' Defines plain data-holder classes for one customer record and its related lists. There is no
' logic here beyond auto-implemented properties. The outer _Cliente is a result envelope with an
' integer codigo, a text mensagem and a dados payload of type _DadosCliente. That payload groups
' one Cliente with lists of Telefone_Cliente, Area, Usuario and Pgm. Each Area holds its own Zona
' list, and each Usuario holds several IEnumerable collections of small item classes. No
' constructor creates any object or collection, so each one starts as Nothing until a caller or
' deserializer assigns it.
Namespace Modelos
''' <summary>
''' Every other type in this file is nested inside this class, so outside code names them as
''' _Cliente.Cliente, _Cliente.Area, _Cliente.Usuario and so on. _Cliente itself adds only the three
''' envelope properties above the nested types.
''' </summary>
Public Class _Cliente
    ''' <summary>
    ''' Integer, so it reads as 0 when nothing was assigned; a reader cannot tell an explicit 0 from
    ''' a missing value.
    ''' </summary>
    Public Property codigo As Integer
    Public Property mensagem As String
    ''' <summary>
    ''' Starts as Nothing, since nothing in this class creates it. Check it before reaching
    ''' dados.Cliente or any of the payload lists, or the access throws a NullReferenceException.
    ''' </summary>
    Public Property dados As _DadosCliente

    ''' <summary>
    ''' One flat record of customer settings and panel state; every property is a scalar, a String
    ''' or a date, with no nested objects. Unset value-type properties read as 0, False, 0.0 or
    ''' DateTime.MinValue. Those defaults look exactly like real values, so code that needs to know
    ''' whether a field was supplied cannot learn it from this class.
    ''' </summary>
    Public Class Cliente
        Public Property ID As Integer
        ''' <summary>
        ''' conta is a String while ID is an Integer, so any leading zeros or non-digit characters
        ''' in conta are kept exactly as assigned.
        ''' </summary>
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
        ''' Coordinates are held as Strings, so numeric use needs a parse. Double.Parse depends on
        ''' the current culture's decimal separator, so the same text can parse differently on
        ''' different machines unless an invariant culture is passed.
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
        Public Property cerca As Boolean
        Public Property cerca_status As Integer
        Public Property cerca_eletrica_permissao_ativa As Boolean
        Public Property cerca_eletrica_permissao_desativa As Boolean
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
        ''' Its name starts with fr_control while the neighbouring fields use rf_control. Any
        ''' name-based mapping or search has to use exactly fr_control_ultimo_pacote.
        ''' </summary>
        Public Property fr_control_ultimo_pacote As DateTime
        Public Property rf_control_ultimo_sinal As Integer
        Public Property rf_control_ultimo_ruido As Integer
        Public Property rf_control_fabricante As Integer
        Public Property rf_control_modelo As Integer
        Public Property rf_control_frequencia As String
        Public Property rf_control_qtde_msc As Integer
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
        Public Property IMEI As String
        Public Property NUMERO_SERIE As String
        Public Property MAC As String
        Public Property porta As Integer
        Public Property host As String
        Public Property id_servidor_tcp As Integer
        Public Property GuidConexao As String
        Public Property comando_tcp As String
        Public Property resposta_comando_tcp As String
        ''' <summary>
        ''' ativo is an Integer, while most flags in this class are Boolean. Code must compare it as
        ''' a number rather than test it as True or False.
        ''' </summary>
        Public Property ativo As Integer
        Public Property veranista As Boolean
        Public Property viajando As Boolean
        Public Property manutencao As Boolean
        Public Property manutencao_andamento As Boolean
        Public Property manutencao_andamento_data As DateTime
        Public Property em_observacao As Boolean
        Public Property data_em_observacao As DateTime
        Public Property atencao As Boolean
        Public Property falha As Boolean
        Public Property guarda As Boolean
        Public Property chaves As Boolean
        Public Property cameras As Boolean
        Public Property rondas As Boolean
        Public Property ac As Boolean
        Public Property bat As Boolean
        Public Property bat_litio As Boolean
        ''' <summary>
        ''' bat_nivel is a Double and defaults to 0.0 when unset, which is indistinguishable from a
        ''' reported level of zero.
        ''' </summary>
        Public Property bat_nivel As Double
        Public Property sirene As Boolean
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
        ''' In Visual Basic, Date is the same type as System.DateTime. These Date properties and the
        ''' DateTime ones can be assigned to each other without conversion.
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
        Public Property controlar_testes As Boolean
        Public Property tolerancia_teste As Boolean
        Public Property evento_teste As String
        Public Property modo_auto_teste As Integer
        Public Property intervalo_testes As Integer
        Public Property controle_acesso As Boolean
        Public Property conta_particao As Boolean
        Public Property conta_particao_controle_remoto As Boolean
        Public Property conta_particao_controle_remoto_id_painel As Integer
        Public Property particao_numero As Integer
        Public Property ultimo_teste As Date
        Public Property ultimo_evento As Date
        Public Property equipamento As Integer
        Public Property senha_instalador As String
        Public Property senha_master As String
        Public Property evento_ronda As String
        Public Property setor_ronda As Integer
        Public Property ultima_ronda As DateTime
        Public Property ultima_alteracao_cadastro As DateTime
        Public Property ultimo_usuario_alterar As String
        Public Property salvar_armes As Boolean
        Public Property salvar_desarmes As Boolean
        Public Property cliente_ip As Integer
        Public Property Supervisao_Keep_live As Integer
        Public Property Supervisao_Keep_live_gprs As Integer
        Public Property ultimo_keep_live As DateTime
        Public Property controlar_keep_live As Boolean
        Public Property via_conexao As Integer
        Public Property ultima_conexao As DateTime
        Public Property ip_conexao As Integer
        Public Property status_conexao_ip As Integer
        ''' <summary>
        ''' From here, most status_ properties come in pairs: a Boolean followed by a DateTime with
        ''' the same suffix. A few of the DateTime names start with date_ instead of data_. Each
        ''' pair is two independent auto-properties, so setting the flag never updates its time;
        ''' code that changes one has to set the other itself.
        ''' </summary>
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
        ''' Panel time is kept as a String, not a DateTime. No parsing happens on assignment, so
        ''' whatever text arrives is stored as is.
        ''' </summary>
        Public Property data_hora_painel As String
        Public Property tipo_mod_ip As Integer
        Public Property sim_card As Integer
        Public Property jfl_operadora As String
        Public Property jfl_modelo As String
        Public Property jfl_versao As String
        Public Property jfl_keep_live As Integer
        Public Property ultima_comunicacao As DateTime
        Public Property data_cadastro As DateTime
        Public Property inadimplente As Boolean
        Public Property codigo_financeiro As Integer
        Public Property valor_mensalidade As Double
        Public Property dia_vencimento As Integer
        Public Property mensagem_financeiro As String
        Public Property observacao As String
        Public Property data_retirada_chave As DateTime
        Public Property chave_fora_status As Boolean
        Public Property nome_fiscal As String
        Public Property vistoria_com_chave As Boolean
        Public Property ronda_com_chave As Boolean
        Public Property comunicacao As Boolean
        Public Property agenda_abertura_fechamento As Boolean
        Public Property agenda_em_feriados As Boolean
        Public Property agenda_em_feriados_municipais As Boolean
        Public Property agenda_permite_tolerancia As Boolean
        Public Property agenda_tolerancia_entrada As Boolean
        Public Property agenda_tolerancia_saida As Boolean
        Public Property agenda_horario_feriados As Boolean
        Public Property agenda_ferias_viagens As Boolean
        Public Property agenda_acesso_usuarios As Boolean
        ''' <summary>
        ''' These data_status_falha_ times have no Boolean declared beside them. Related flags such
        ''' as falha_linha, falha_radio, falha_gprs and falha_ip appear further down, but nothing in
        ''' the class ties any flag to its time.
        ''' </summary>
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
        Public Property cnpj_cpf As String
        Public Property insc_rg As String
        Public Property pessoa_fisica As Boolean
        Public Property permite_controle_remoto As Boolean
        Public Property ativacao_remota As Boolean
        Public Property permite_automacao_remota As Boolean
        Public Property automacao_remota As Boolean
        ''' <summary>
        ''' viajando_ate and data_instalacao hold date-like values as Strings, unlike the DateTime
        ''' fields. No format is enforced, so readers must parse them and handle text that does not
        ''' parse.
        ''' </summary>
        Public Property viajando_ate As String
        Public Property instalador_terceirizado As Boolean
        Public Property instalador As String
        Public Property data_instalacao As String
        Public Property clicktocall_atrasos As Boolean
        Public Property clicktocall_acessos As Boolean
        Public Property alerta_financeiro As Boolean
        Public Property cftv As Boolean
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
        Public Property manutencao_programada_periodo As Integer
        Public Property manutencao_programada_sistema As Boolean
        Public Property manutencao_programada_comunicacao As Boolean
        Public Property manutencao_programada_contatos As Boolean
        Public Property manutencao_programada_observacao As String
        Public Property manutencao_programada_ultima As Date
        Public Property manutencao_programada_comecar_em As Date
        Public Property sem_supervisao As Boolean
        Public Property instrucoes_emergencia As String
        Public Property numero_emergencia As String
        Public Property tem_cuidador As Boolean
        Public Property numero_cuidador As String
        Public Property key_id_ativo As Boolean
        Public Property key_id_status As Integer
        Public Property key_id_ultima_comunicacao As DateTime
        Public Property key_id_intervalo_ack As Integer
        Public Property key_id_usuario As String
        Public Property key_id_senha As String
        Public Property key_id_envia_comandos As Boolean
        Public Property key_id_controlar_ack As Boolean
        Public Property libera_download As Boolean
        Public Property ultima_tela_monitorar As Date
        Public Property enviar_sms As Boolean
        Public Property enviar_sms_complemento As Boolean
        Public Property enviar_sms_atrasos As Boolean
        Public Property enviar_sms_alarmes As Boolean
        Public Property enviar_sms_acessos As Boolean
        Public Property enviar_sms_especiais As Boolean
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
        Public Property Cadastro_alterado As Boolean
        Public Property controle_remoto_arme_programador As Boolean
        Public Property inibir_falha_bateria As Boolean
        Public Property inibir_falha_bateria_ate As DateTime
        Public Property codigo_modelo_amt As String
        ''' <summary>
        ''' These text fields sit beside the integer grupo, sub_grupo and equipamento values.
        ''' Nothing in the class keeps a description consistent with its number, so changing one
        ''' leaves the other as it was.
        ''' </summary>
        Public Property grupo_descricao As String
        Public Property subgrupo_descricao As String
        Public Property empresa As String
        Public Property cidade_empresa As String
        Public Property logo_empresa As String
        Public Property central_fabricante As String
        Public Property central As String
        Public Property software As String
        Public Property codigo_modelo_painel As String
        Public Property operadora_nome As String
        ''' <summary>
        ''' Plain Boolean flags that the class never acts on; each one is only stored and read back.
        ''' </summary>
        Public Property mostrar_aba_telefones_local As Boolean
        Public Property mostrar_aba_areas_sensores As Boolean
        Public Property carregar_areas_sensores As Boolean
        Public Property mostrar_aba_dispositivos_imagens As Boolean
        Public Property carregar_dispositivos_imagens As Boolean
    End Class
    ''' <summary>
    ''' Properties declared without an access modifier are Public in a Visual Basic class, so these
    ''' behave like the rest. id_cliente links the phone to a customer only by integer; there is no
    ''' reference to a Cliente object.
    ''' </summary>
    Public Class Telefone_Cliente
        Property id As Integer
        Property id_cliente As Integer
        Property tipo As String
        Property descricao As String
        Property numero As String
    End Class
    ''' <summary>
    ''' One monitored zone of a customer, identified by its own id, an owning id_cliente, an
    ''' id_particao and its zone number.
    ''' </summary>
    Public Class Zona
        Public Property id As Integer
        Public Property id_cliente As Integer
        ''' <summary>
        ''' Both links are plain integers. A Zona can also be reached through Area.zonas, and
        ''' nothing here checks that id_particao agrees with the Area that holds it.
        ''' </summary>
        Public Property id_particao As Integer
        ''' <summary>
        ''' Visual Basic ignores case, so this zona property and the Zona class share one
        ''' identifier.
        ''' </summary>
        Public Property zona As Integer
        Public Property tipo As Integer
        Public Property descricao As String
        ''' <summary>
        ''' silencioso, temporizado, panico and ronda are Integers, not Booleans, so checks must
        ''' compare numbers. Each reads as 0 when unset.
        ''' </summary>
        Public Property silencioso As Integer
        Public Property temporizado As Integer
        Public Property panico As Integer
        Public Property ronda As Integer
        Public Property status_alarme As Integer
        ''' <summary>
        ''' camera and p2p are Booleans independent of url_camera; nothing requires a URL when
        ''' camera is True.
        ''' </summary>
        Public Property camera As Boolean
        Public Property p2p As Boolean
        Public Property url_camera As String
        ''' <summary>
        ''' Holds a CameraItem and stays Nothing unless something assigns
        ''' it. It has no ignore attribute, so a name-based serializer reads and writes it under the
        ''' key _camera_associada.
        ''' </summary>
        Public Property _camera_associada As CameraItem
        Public Property tipo_sensor As String
        Public Property area As String
        Public Property area_descricao As String
        ''' <summary>
        ''' status_zona is an Integer and inibida, permite_anular and ativa are Booleans; all are
        ''' independent auto-properties with no rule linking them.
        ''' </summary>
        Public Property status_zona As Integer
        Public Property inibida As Boolean
        Public Property permite_anular As Boolean
        Public Property ativa As Boolean
    End Class
    ''' <summary>
    ''' One partition-level area of a customer, carrying arming permissions, last-access details and
    ''' its own list of zones.
    ''' </summary>
    Public Class Area
        Public Property id As Integer
        Public Property ativa_painel As Boolean
        Public Property id_cliente As Integer
        Public Property area As Integer
        Public Property descricao As String
        Public Property status As Integer
        Public Property ultimo_acesso As DateTime
        Public Property ultimo_acesso_tempo As String
        Public Property ultimo_usuario As Integer
        ''' <summary>
        ''' Typed as Object, so it accepts a value of any type. Readers must check the runtime type,
        ''' and Nothing, before treating it as text.
        ''' </summary>
        Public Property ultimo_usuario_nome As Object
        Public Property auto_arme_horario As Boolean
        ''' <summary>
        ''' horario_auto_arme is a String, so the time is not validated on assignment.
        ''' auto_arme_horario is a separate Boolean that is not tied to it.
        ''' </summary>
        Public Property horario_auto_arme As String
        Public Property agenda_padrao As Boolean
        Public Property alarme As Boolean
        ' permissões da área
        ''' <summary>
        ''' todos podem desativar
        ''' então foi desabilitado, mas continua aqui como gravado no software
        ''' </summary>
        Public Property permissao_desarma As Boolean
        ''' <summary>
        ''' These permission flags are independent Booleans; granting permissao_armar does not set
        ''' the stay or away variants.
        ''' </summary>
        Public Property permissao_armar As Boolean
        Public Property permissao_armar_stay As Boolean
        Public Property permissao_armar_away As Boolean
        Public Property particao_pronta As Boolean
        ''' <summary>
        ''' Starts as Nothing. As a List(Of Zona), it allows Add and Count directly, unlike the
        ''' IEnumerable collections in Usuario.
        ''' </summary>
        Public Property zonas As List(Of Zona)
    End Class
    ''' <summary>
    ''' Carries both id_cliente and id_usuario as integers, with no object references. tipo is an
    ''' Integer here but a String in Telefone_Cliente, so the two phone classes cannot be used in
    ''' place of each other.
    ''' </summary>
    Public Class Telefone_usuario
        Public Property id As Integer
        Public Property id_cliente As Integer
        Public Property id_usuario As Integer
        Public Property tipo As Integer
        Public Property descricao As String
        Public Property numero As String
    End Class
    ''' <summary>
    ''' One person tied to a customer, combining contact details, app and page access,
    ''' access-control data and several child collections. Every collection starts as Nothing unless
    ''' it is assigned.
    ''' </summary>
    Public Class Usuario
        Public Property id As Integer
        Public Property id_cliente As Integer

        Public Property contato As Boolean
        ''' <summary>
        ''' importancia is an Integer that defaults to 0; no ordering is applied by this class.
        ''' </summary>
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
        ''' data_nascimento is a String, so a birth date is stored in whatever text format is
        ''' assigned and is not checked.
        ''' </summary>
        Public Property data_nascimento As String
        Public Property email As String
        Public Property recebe_notificacao As Boolean
        Public Property observacao As String

        ' Acesso ao sistema 
        Public Property acesso_app As Boolean
        Public Property acesso_pagina As Boolean

        ' usuario
        ''' <summary>
        ''' indica se é usuario master ou normal
        ''' master pode alterar senhas do app e configurações de sensores e automações
        ''' usuario normal não pode
        ''' </summary>
        Public Property usuario As Boolean
        ''' <summary>
        ''' id_usuario sits beside the Boolean usuario and the record's own id. The class does not
        ''' relate these three values, so each must be set on its own.
        ''' </summary>
        Public Property id_usuario As Integer


        Public Property funcao As String

        ' residencial
        Public Property endereco_completo As String
        Public Property bairro As String
        Public Property cidade As String
        Public Property uf As String
        Public Property apartamento As String

        ' key_id
        Public Property usuario_key_id As Boolean
        ''' <summary>
        ''' usuario_key_id and id_key_id are independent; id_key_id reads as 0 when unset even if
        ''' usuario_key_id is True.
        ''' </summary>
        Public Property id_key_id As Integer
        Public Property solicita_senha_alarme_app As Boolean
        Public Property portaria_remota As Boolean
        Public Property posicao_controle_acesso As String
        Public Property ramal_interfone As String
        ''' <summary>
        ''' usuario_validade_inicio and usuario_validade_fim are Date values that default to
        ''' DateTime.MinValue. Nothing here checks that inicio precedes fim, or uses
        ''' usuario_validade to decide whether they apply.
        ''' </summary>
        Public Property usuario_validade As Boolean
        Public Property usuario_validade_inicio As Date
        Public Property usuario_validade_fim As Date
        ''' <summary>
        ''' Typed as IEnumerable, which gives no Count or Add without LINQ. If a LINQ query is
        ''' assigned instead of a built collection, each enumeration runs the query again.
        ''' </summary>
        Public Property cartoes_acesso As IEnumerable(Of _cartao_acesso_usuario)
        Public Property portas_permitidas As IEnumerable(Of _dispositivo_permitido_usuario)
        Public Property palavra_chave_pessoal As String
        ''' <summary>
        ''' Starts as Nothing, as reference properties do by default. Check it before enumerating,
        ''' just like the other collections.
        ''' </summary>
        Public Property telefones As IEnumerable(Of Telefone_usuario) = Nothing
        Public Property telemetria As Boolean
        Public Property latitude As String
        Public Property longitude As String
        Public Property tem_agenda_personalizada As Boolean
        Public Property recebe_sms As Boolean
        Public Property recebe_whatsapp As Boolean
        Public Property numeros_usuario As IEnumerable(Of _numeros_usuarios) = Nothing
        ''' <summary>
        ''' foto_data and facial_data are Strings, so any content must be in text form. The Boolean
        ''' beside each one is not tied to whether the text is present.
        ''' </summary>
        Public Property foto As Boolean
        Public Property foto_data As String
        Public Property facial As Boolean
        Public Property facial_data As String
        Public Property usar_facial_perfil As Boolean
        Public Property tipo_acesso As Boolean
        ''' <summary>
        ''' Each allowed area carries its own integers, with no reference to an Area object.
        ''' Matching one to an Area is left to the code that reads both.
        ''' </summary>
        Public Property areas_permitidas As IEnumerable(Of _area_permitida_usuario)
        Public Property veiculos As IEnumerable(Of _veiculo_usuario)
    End Class
    ''' <summary>
    ''' numero_usuario is an Integer, so a value written with leading zeros loses them. The phone
    ''' classes store numero as a String instead.
    ''' </summary>
    Public Class _numeros_usuarios
        Public Property id As Integer
        Public Property numero_usuario As Integer
        Public Property descricao As String
    End Class
    ''' <summary>
    ''' numero_cartao is text, so it keeps its exact characters, including leading zeros. tipo is an
    ''' Integer code.
    ''' </summary>
    Public Class _cartao_acesso_usuario
        Public Property id As Integer
        Public Property tipo As Integer
        Public Property numero_cartao As String
        Public Property descricao As String

    End Class
    ''' <summary>
    ''' portas is a single String, not a collection. Any splitting into separate entries is up to
    ''' the code that reads it.
    ''' </summary>
    Public Class _dispositivo_permitido_usuario
        Public Property id As Integer
        Public Property id_dispositivo As Integer
        Public Property descricao As String
        Public Property portas As String

    End Class
    ''' <summary>
    ''' placa is text and tipo an Integer. The record has no owner id, so it belongs to a user only
    ''' through Usuario.veiculos.
    ''' </summary>
    Public Class _veiculo_usuario
        Public Property id As Integer
        Public Property tipo As Integer
        Public Property placa As String
        Public Property descricao As String

    End Class
    ''' <summary>
    ''' Holds two integers, id_area and area, like the id and area properties of Area. A caller
    ''' matching against Area records has to choose which pair to compare.
    ''' </summary>
    Public Class _area_permitida_usuario
        Public Property id As Integer
        Public Property id_area As Integer
        Public Property area As Integer
        Public Property descricao As String

    End Class
    ''' <summary>
    ''' One programmable output of a customer. It carries both id_cliente and conta, and nothing
    ''' keeps either value in step with the Cliente it belongs to.
    ''' </summary>
    Public Class Pgm
        Public Property id As Integer
        Public Property id_cliente As Integer
        Public Property conta As String
        Public Property ativo As Integer
        ''' <summary>
        ''' Visual Basic ignores case, so this PGM property and the Pgm class share one identifier.
        ''' </summary>
        Public Property PGM As Integer
        Public Property descricao As String
        Public Property legenda_botao_pulso As String
        Public Property comando As String
        ''' <summary>
        ''' status_ is a String, unlike the Integer status fields in Area and Zona. Comparisons on
        ''' it are text comparisons.
        ''' </summary>
        Public Property status_ As String
        ''' <summary>
        ''' pulso and pulso_tempo are Integers that read as 0 when unset; the class sets no unit or
        ''' range for either.
        ''' </summary>
        Public Property pulso As Integer
        Public Property pulso_tempo As Integer
        Public Property my_protection_atalho As Integer
    End Class

    ''' <summary>
    ''' The payload grouped under _Cliente.dados. For one customer with two phones and three areas
    ''' of four zones each, Telefones.Count is 2, Areas.Count is 3 and each Area.zonas.Count is 4.
    ''' Any of these lists may be Nothing instead of empty if it was never assigned.
    ''' </summary>
    Public Class _DadosCliente
        Public Property Cliente As Cliente
        ''' <summary>
        ''' None of these lists is created by the class. Code must treat Nothing and an empty list
        ''' as separate cases before calling Count or looping.
        ''' </summary>
        Public Property Telefones As List(Of Telefone_Cliente)
        Public Property Areas As List(Of Area)
        Public Property Usuarios As List(Of Usuario)
        Public Property Pgms As List(Of Pgm)
    End Class

End Class
End Namespace
