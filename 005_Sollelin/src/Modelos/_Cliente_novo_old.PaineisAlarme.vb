' Holds the settings and last known status of one alarm panel as a nested data class inside the
' partial class _Cliente_novo_old, with no methods, validation or computed values. Every member is
' an auto-implemented property, so until something assigns it each one keeps the language default:
' 0 for numbers, False for flags, Nothing for strings and lists, and DateTime.MinValue for dates.
' Status flags and their timestamps are grouped by region, and any link between a flag and its
' date exists only in the naming, because no code here updates one when the other changes.
Namespace Modelos
Partial Public Class _Cliente_novo_old

#Region "Credenciais Paineis de Alarmes"
    Partial Public Class Paineis_Alarme


        ''' <summary>
        ''' Integer key of the panel record; it stays 0 until assigned.
        ''' </summary>
        Public Property id As Integer
        Public Property painel_ativo As Boolean

        '2019-10-16
        Public Property cerca As Boolean
        ''' <summary>
        ''' An Integer kept separately from the cerca flag above, and nothing in this class keeps
        ''' the two consistent.
        ''' </summary>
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
        ''' When no packet has been recorded this holds DateTime.MinValue, so code that reads it
        ''' must test for that value before using it as a real time.
        ''' </summary>
        Public Property fr_control_ultimo_pacote As DateTime
        Public Property rf_control_ultimo_sinal As Integer
        Public Property rf_control_ultimo_ruido As Integer
        Public Property rf_control_fabricante As Integer
        Public Property rf_control_modelo As Integer
        ''' <summary>
        ''' Kept as text rather than a number, so no range or format is enforced here and any
        ''' numeric conversion happens in the caller.
        ''' </summary>
        Public Property rf_control_frequencia As String 'Float
        Public Property rf_control_qtde_msc As Integer
        Public Property codigo_modelo_amt As String
        Public Property IMEI As String
        Public Property NUMERO_SERIE As String
        Public Property MAC As String

        Public Property porta As Integer
        Public Property host As String

        Public Property id_servidor_tcp As Integer
        ''' <summary>
        ''' Held as a String and not as a Guid, so this class performs no format check on it.
        ''' </summary>
        Public Property GuidConexao As String
        Public Property comando_tcp As String
        Public Property resposta_comando_tcp As String


        Public Property falha As Boolean

        Public Property ac As Boolean
        Public Property bat As Boolean
        ''' <summary>
        ''' Single with no bounds applied here; any value, including negative numbers, can be
        ''' stored.
        ''' </summary>
        Public Property bat_nivel As Single
        Public Property bat_litio As Boolean
        Public Property sirene As Boolean

        Public Property controlar_testes As Boolean
        Public Property tolerancia_teste As Boolean
        Public Property evento_teste As String
        Public Property modo_auto_teste As Integer
        ''' <summary>
        ''' A plain Integer; the unit and the meaning of 0 are set by the code that schedules tests,
        ''' not by this class.
        ''' </summary>
        Public Property intervalo_testes As Integer

        Public Property dispositivo_controle_acesso As Boolean

        Public Property conta_particao As Boolean

        Public Property conta_particao_controle_remoto As Boolean
        ''' <summary>
        ''' An Integer that stays 0 when unset, and nothing here checks that it matches the id of an
        ''' existing panel.
        ''' </summary>
        Public Property conta_particao_controle_remoto_id_painel As Integer

        Public Property particao_numero As Integer

        Public Property ultimo_teste As DateTime
        Public Property ultimo_evento As DateTime
        Public Property equipamento As Integer

        Public Property senha_instalador As String
        Public Property senha_master As String

        Public Property cliente_ip As Integer

#Region "Keep Live"
        ''' <summary>
        ''' The two supervision values below are stored separately, one general and one for GPRS,
        ''' and the class does not choose between them.
        ''' </summary>
        Public Property Supervisao_Keep_live As Integer
        Public Property Supervisao_Keep_live_gprs As Integer
        Public Property ultimo_keep_live As DateTime
        Public Property controlar_keep_live As Boolean
        ''' <summary>
        ''' The default value 0 is not one of the listed codes, so an unset instance reports no
        ''' connection path.
        ''' </summary>
        Public Property via_conexao As Integer 'Indica se a comunicação foi feita por IP, GPRS ou RF; 1=IP; 2=GPRS; 3=RF.
        Public Property ultima_conexao As DateTime
        Public Property ip_conexao As Integer
#End Region

        ''' <summary>
        ''' A status code with no enumeration or range declared here.
        ''' </summary>
        Public Property status_conexao_ip As Integer

#Region "Novos Status Caixa de Entrada"
        ''' <summary>
        ''' Each Boolean in this region is paired with a DateTime by name only, so code that sets a
        ''' flag must set its date itself. Three of the dates use the prefix date_ instead of data_
        ''' (curto, AC_teclado, supervisao_sensor), and reflection or column mapping by name has to
        ''' use those exact spellings.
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
#End Region


        ''' <summary>
        ''' The panel clock is kept as unparsed text, so it cannot be compared with the DateTime
        ''' fields without conversion.
        ''' </summary>
        Public Property data_hora_painel As String
        Public Property tipo_mod_ip As Integer
        Public Property sim_card As Integer

        ''' <summary>
        ''' The jfl_ fields are separate from operadora and the other general fields above, and
        ''' setting one group does not fill the other.
        ''' </summary>
        Public Property jfl_operadora As String
        Public Property jfl_modelo As String
        Public Property jfl_versao As String
        Public Property jfl_keep_live As Integer

#Region "Monitoramento Remoto"

        ''' <summary>
        ''' Most failure timestamps in this region have no matching Boolean here, because the falha_
        ''' flags are declared after the region, so the flag and its date must be updated together
        ''' from outside.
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
        ''' The download flag and its date follow the same pairing by name as the status region.
        ''' </summary>
        Public Property status_download As Boolean
        Public Property data_status_download As DateTime

        Public Property modulos As Boolean

        Public Property relogio As Boolean
        Public Property data_status_falha_relogio As DateTime

#End Region

        ''' <summary>
        ''' Flags that match the data_status_falha_ dates in the region above; both sides start at
        ''' their defaults (False and DateTime.MinValue).
        ''' </summary>
        Public Property falha_linha As Boolean
        Public Property falha_radio As Boolean
        Public Property falha_gprs As Boolean
        Public Property falha_ip As Boolean
        Public Property falha_bateria_rf As Boolean

        ''' <summary>
        ''' Each permission flag is stored separately from its matching state flag (ativacao_remota,
        ''' automacao_remota), and nothing here stops a state from being True while its permission
        ''' is False.
        ''' </summary>
        Public Property permite_controle_remoto As Boolean
        Public Property ativacao_remota As Boolean
        Public Property permite_automacao_remota As Boolean
        Public Property automacao_remota As Boolean


        Public Property instalador_terceirizado As Boolean

        Public Property instalador As String

        ''' <summary>
        ''' The installation date is a String, so it is not validated or parsed as a date.
        ''' </summary>
        Public Property data_instalacao As String

        Public Property central_fabricante As String

        Public Property central As String

        Public Property software As String

        Public Property codigo_modelo_painel As String

        Public Property operadora_nome As String

        Public Property controle_remoto_arme_programador As Boolean

        '2020-07-24
        Public Property inibir_falha_bateria As Boolean

        '2020-07-09
        Public Property inibir_falha_bateria_ate As DateTime

        'Indica se permitiu o download do paínel de alarme.
        Public Property libera_download As Boolean

        ''' <summary>
        ''' Defaults to DateTime.MinValue when the monitoring screen has never been recorded.
        ''' </summary>
        Public Property ultima_tela_monitorar As DateTime

        ''' <summary>
        ''' The list is not created by this class, so it is Nothing until assigned, and calling Add
        ''' or iterating it before then throws a NullReferenceException.
        ''' </summary>
        Public Property Areas As List(Of Area_)

        ''' <summary>
        ''' Like Areas, this list starts as Nothing and must be assigned before use.
        ''' </summary>
        Public Property Pgms As List(Of Pgm_)

        '2018-05-05
        Public Property acesso_remoto As _parametros_remoto



    End Class


#End Region


End Class
End Namespace
