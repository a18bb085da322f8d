' Declares Paineis_Alarme, a settable record nested inside the partial class _Cliente_novo_old. It
' holds configuration, connection and status values as auto-implemented properties. No member runs
' any logic, validation or conversion, so the code that fills or reads an instance decides what
' each value means and in what order values are set. Until assigned, every property keeps the
' language default: 0 for Integer and Single, False for Boolean, Nothing for String, and
' DateTime.MinValue for Date and DateTime.
Imports System.Runtime.Remoting
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Sollelin.Funcoes

Namespace Modelos
Partial Public Class _Cliente_novo_old

#Region "Classes"


    Partial Public Class Paineis_Alarme
        Public Property id As Integer
        Public Property painel_ativo As Boolean
        Public Property cerca As Boolean
        ''' <summary>
        ''' cerca_status is a plain Integer next to the Boolean cerca, and nothing here restricts
        ''' its range or ties it to cerca, so any value, including 0 from an unset instance, is
        ''' accepted.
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
        ''' This name is spelled fr_control_ unlike the neighbouring rf_control_ members, so any
        ''' code or mapping that refers to it by name must use this exact spelling.
        ''' </summary>
        Public Property fr_control_ultimo_pacote As Date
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
        ''' <summary>
        ''' GuidConexao is held as a String rather than a Guid, so nothing here checks its format,
        ''' and comparisons on it are plain string comparisons that are sensitive to case and
        ''' braces.
        ''' </summary>
        Public Property GuidConexao As String
        ''' <summary>
        ''' comando_tcp and resposta_comando_tcp are independent strings, and nothing in this class
        ''' links a response to its command or clears one when the other changes.
        ''' </summary>
        Public Property comando_tcp As String
        Public Property resposta_comando_tcp As String
        Public Property falha As Boolean
        Public Property ac As Boolean
        Public Property bat As Boolean
        ''' <summary>
        ''' bat_nivel is the only floating-point member, and Single keeps about seven significant
        ''' digits, so a level written as decimal text may not round-trip exactly.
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
        Public Property conta_particao_controle_remoto_id_painel As Integer

        Public Property particao_numero As Integer

        ''' <summary>
        ''' Date is the same type as the DateTime used further down, and an unset value is
        ''' DateTime.MinValue, which readers must treat as never assigned rather than as a real
        ''' moment.
        ''' </summary>
        Public Property ultimo_teste As Date
        Public Property ultimo_evento As Date


        Public Property equipamento As Integer
        Public Property senha_instalador As String
        Public Property senha_master As String

        Public Property cliente_ip As Integer

        Public Property Supervisao_Keep_live As Integer
        Public Property Supervisao_Keep_live_gprs As Integer
        Public Property ultimo_keep_live As Date
        Public Property controlar_keep_live As Boolean
        Public Property via_conexao As Integer
        Public Property ultima_conexao As Date


        'Campo temporário para verificação de qual ip está conectado
        Public Property ip_conexao As Integer

        Public Property status_conexao_ip As Integer

        ''' <summary>
        ''' From here the class pairs each Boolean status_ flag with the DateTime declared right
        ''' after it. The pair is not kept in step automatically, so setting a flag leaves its
        ''' timestamp unchanged unless the caller also sets it.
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
        ''' <summary>
        ''' This timestamp uses the date_status_ prefix, as do the ones for status_AC_teclado and
        ''' status_supervisao_sensor, while the rest use data_status_, so lookups by name must match
        ''' each spelling.
        ''' </summary>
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
        ''' data_hora_painel is kept as text rather than a DateTime, so no format is enforced here,
        ''' and any comparison or date arithmetic needs the caller to parse it first.
        ''' </summary>
        Public Property data_hora_painel As String
        Public Property tipo_mod_ip As Integer
        Public Property sim_card As Integer
        Public Property jfl_operadora As String
        Public Property jfl_modelo As String
        Public Property jfl_versao As String
        Public Property jfl_keep_live As Integer
        Public Property ultima_comunicacao As DateTime


        ''' <summary>
        ''' Unlike the status_ pairs above, the DateTime members after comunicacao have no Boolean
        ''' partner in this class.
        ''' </summary>
        Public Property comunicacao As Boolean
        Public Property data_status_falha_comunicacao As DateTime
        Public Property data_status_falha_bateria As DateTime
        Public Property data_status_falha_sirene As DateTime
        Public Property data_status_falha_sistema As DateTime
        Public Property data_status_falha_ac As DateTime

    End Class
#End Region

End Class
End Namespace
