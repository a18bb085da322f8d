' Holds the data of one login session as plain public auto-properties, with no methods, validation
' or logic anywhere. The outer class SessaoLogin holds session-wide values such as a code, a
' message, a token, a login time and a position. Its perfil_usuario property holds a list of the
' nested perfil_Usuario_ type, which carries one user's personal data and a long set of Integer
' settings. Both classes have implicit parameterless constructors and read-write properties, so
' any code can create and fill them in any order.
Namespace Modelos
Public Class SessaoLogin
    ''' <summary>
    ''' One user profile entry inside a session. No property is set by the class itself: until
    ''' assigned, each Integer reads 0 and each String reads Nothing. An Integer left unset
    ''' therefore cannot be told apart from one set to 0.
    ''' </summary>
    Public Class perfil_Usuario_

        Public Property id As Integer
        Public Property usuario As String
        Public Property senha As String
        Public Property nome As String
        Public Property foto As Integer
        Public Property codigo_pin As String
        Public Property email As String
        Public Property celular As String
        Public Property ativo As Integer
        Public Property status As Integer
        Public Property cpf As String
        Public Property rg As String
        Public Property cnh As String
        Public Property cat_cnh As String
        Public Property endereco_completo As String
        Public Property sexo As Integer
        Public Property operador As Integer
        Public Property tecnico As Integer
        Public Property fiscal As Integer
        Public Property condutor As Integer

        ''' <summary>
        ''' From here down, almost every member is an Integer with no range check. Any value,
        ''' negative or large, is stored as given, so what counts as granted or enabled is decided
        ''' entirely by the code that reads these values.
        ''' </summary>
        Public Property administrador As Integer
        Public Property administrador_financeiro As Integer
        Public Property carteira As Integer
        Public Property permite_wan_conection As Integer
        Public Property clientes As Integer
        Public Property clientes_novo As Integer
        Public Property clientes_editar As Integer
        Public Property clientes_abrir As Integer
        Public Property clientes_alterar_conta As Integer
        Public Property clientes_remover As Integer
        Public Property clientes_financeiro As Integer
        Public Property clientes_dispositivos As Integer
        Public Property usuarios As Integer
        Public Property usuarios_add_up As Integer
        Public Property usuarios_del As Integer
        Public Property zonas As Integer
        Public Property zonas_add_up As Integer
        Public Property zonas_del As Integer
        Public Property particoes As Integer
        Public Property particoes_add_up As Integer
        Public Property particoes_del As Integer
        Public Property agenda As Integer
        Public Property telefones As Integer
        Public Property gerar_senha_tecnico As Integer
        Public Property fotos As Integer
        Public Property plantas As Integer
        Public Property rondas As Integer
        Public Property cameras As Integer
        Public Property imagens As Integer
        Public Property chaves As Integer
        Public Property lpr As Integer
        Public Property mensagens As Integer
        Public Property mensagens_add_up As Integer
        Public Property mensagem_del As Integer
        Public Property configuracoes As Integer
        Public Property suporte As Integer
        Public Property opcoes As Integer
        Public Property relatorios As Integer
        Public Property relatorios_eventos As Integer
        Public Property relatorios_eventos_lpr As Integer
        Public Property relatorios_ocorrencias As Integer
        Public Property relatorios_historico As Integer
        Public Property relatorios_permanencia As Integer
        Public Property relatorios_clientes As Integer
        Public Property relatorios_viagem As Integer
        Public Property relatorios_clientes_financeiro As Integer
        Public Property relatorios_falhas As Integer
        Public Property relatorios_auto_teste As Integer
        Public Property relatorios_status As Integer
        Public Property relatorios_ip As Integer
        Public Property relatorios_chave As Integer
        Public Property relatorios_keep_live As Integer
        Public Property relatorios_automaticos As Integer
        Public Property relatorios_diarios As Integer
        Public Property frota As Integer
        Public Property frota_novo As Integer
        Public Property frota_editar As Integer
        Public Property frota_remover As Integer
        Public Property frota_relatorios As Integer
        Public Property frota_deslocamentos As Integer
        Public Property os As Integer
        Public Property os_novo As Integer
        Public Property os_editar As Integer
        Public Property os_baixar As Integer
        Public Property os_configurar As Integer
        Public Property os_admin As Integer
        Public Property sistema As Integer
        Public Property sistema_opcoes As Integer
        Public Property sistema_agenda As Integer
        Public Property sistema_equipe As Integer
        Public Property sistema_estacoes As Integer
        Public Property sistema_decodificadoras As Integer
        Public Property sistema_receptores_ip As Integer
        Public Property sistema_remotas As Integer
        Public Property sistema_feriados As Integer
        Public Property sistema_equipamentos As Integer
        Public Property sistema_protocolos As Integer
        Public Property sistema_historico As Integer
        Public Property sistema_banco_dados As Integer
        Public Property sistema_registro As Integer
        Public Property sistema_suporte As Integer
        Public Property sistema_imagens_p2p As Integer
        Public Property sistema_carteira As Integer
        Public Property sistema_financeiro As Integer
        Public Property sistema_cloud As Integer
        Public Property sistema_integracoes As Integer
        Public Property acessos_rede As Integer
        Public Property acesso_app As Integer
        Public Property acesso_intranet As Integer
        Public Property acesso_app_fiscal As Integer
        Public Property acesso_app_intranet As Integer
        Public Property acesso_app_monitorar As Integer
        Public Property acesso_app_mapa As Integer
        Public Property acesso_app_cftv As Integer
        Public Property acesso_app_tecnicos As Integer
        Public Property acesso_app_frota As Integer
        Public Property acesso_app_vendedor As Integer
        ''' <summary>
        ''' Held as free text; nothing here checks its format or length.
        ''' </summary>
        Public Property EMEI_MAC As String
        Public Property tatico_ativo As Integer
        Public Property tecnico_ativo As Integer
        Public Property monitoramento_ativo As Integer
        ''' <summary>
        ''' Unlike most Integers here, this holds an id rather than a setting, so 0 may mean either
        ''' "none" or "not filled in".
        ''' </summary>
        Public Property veiculo_ativo_id As Integer
        ''' <summary>
        ''' The trailing underscore is part of the name, so code that maps names to these properties
        ''' must match it exactly. It is a separate property from the telefonia_cadastra,
        ''' telefonia_configura and telefonia_relatorio members below it.
        ''' </summary>
        Public Property telefonia_ As Integer
        Public Property telefonia_cadastra As Integer
        Public Property telefonia_configura As Integer
        Public Property telefonia_relatorio As Integer

        ''' <summary>
        ''' The telephony text values sit alongside the Integer telephony members. Like every String
        ''' here, each one stays Nothing unless assigned.
        ''' </summary>
        Public Property telefonia_descricao As String
        Public Property telefonia_ramal As Integer
        Public Property telefonia_reproduz As Integer
        Public Property telefonia_usuario As String
        Public Property telefonia_senha As String
        Public Property telefonia_numero_ramal As String
        Public Property telefonia_softphone As Integer
        Public Property arquivo_foto As String
        Public Property estacao_sons As Integer
        Public Property estacao_voz As Integer
        Public Property estacao_voz_ausencia_operador As Integer
        Public Property estacao_voz_tempo As Integer
        Public Property estacao_voz_saudacoes As Integer
        Public Property estacao_voz_relatorios_iniciais As Integer
        Public Property estacao_voz_novas_ocorrencias As Integer
        Public Property estacao_voz_status_ocorrencias As Integer
        Public Property estacao_voz_status_sistema As Integer
        Public Property telemetria As Integer
        ''' <summary>
        ''' Coordinates are stored as text, not numbers, so no parsing or range check happens here.
        ''' Whoever converts them must choose the decimal separator; for example "-23.5" and "-23,5"
        ''' parse differently under different cultures.
        ''' </summary>
        Public Property latitude As String
        Public Property longitude As String
        Public Property precisao As Integer
        Public Property status_telemetria As Integer
        Public Property redefinir_senha As Integer
        Public Property criar_senha_login As Integer
        Public Property id_suporte As Integer

    End Class

    ''' <summary>
    ''' Outer session properties start here; codigo and mensagem are an Integer and a String, and
    ''' nothing in this class links them or sets them from each other.
    ''' </summary>
    Public Property codigo As Integer
    Public Property mensagem As String
    Public Property id As Integer
    Public Property usuario As String
    Public Property Token As String
    ''' <summary>
    ''' A DateTime left unassigned reads DateTime.MinValue, and no time zone kind is forced here, so
    ''' comparisons with other times depend on how the value was set.
    ''' </summary>
    Public Property DataLogin As DateTime
    Public Property origem As Integer
    Public Property host As String
    Public Property device_name As String
    ''' <summary>
    ''' The list is never created by this class, so it is Nothing until assigned and may also be
    ''' assigned empty. For example, reading perfil_usuario(0) throws NullReferenceException when it
    ''' was never set, and ArgumentOutOfRangeException when it holds zero items.
    ''' </summary>
    Public Property perfil_usuario As List(Of perfil_Usuario_)
    ''' <summary>
    ''' StatusGeolocation is a plain Integer with no link enforced to the coordinates that follow.
    ''' </summary>
    Public Property StatusGeolocation As Integer
    ''' <summary>
    ''' These session-level coordinates and speed are separate from the latitude and longitude
    ''' inside each profile. The two sets share names but are never synced; speed is also text, so
    ''' it needs the same parsing care.
    ''' </summary>
    Public Property latitude As String
    Public Property longitude As String
    Public Property speed As String


End Class

End Namespace
