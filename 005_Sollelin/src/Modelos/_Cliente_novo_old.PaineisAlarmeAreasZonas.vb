' Property-only data model for an alarm panel, nested inside the partial client class: a panel
' carries fault flags with their timestamps, remote-control and installer settings, and lists of
' areas and PGMs, and each area in turn carries its zones, so data runs panel, then area, then
' zone. No type here has methods or shared state, so nothing fixes a call order; consumers simply
' fill and read the properties.
Imports Newtonsoft.Json


Namespace Modelos
Partial Public Class _Cliente_novo_old


    Partial Public Class Paineis_Alarme


        ''' <summary>
        ''' Each fault here has a Date that pairs with a Boolean flag further down, such as
        ''' falha_linha. An unset Date holds Date.MinValue, not Nothing, so code that reads it must
        ''' test for that value.
        ''' </summary>
        Public Property data_status_falha_linha As Date
        Public Property data_status_falha_radio As Date
        Public Property data_status_falha_ip As Date
        Public Property data_status_falha_gprs As Date
        Public Property data_status_falha_modulos As Date
        Public Property data_status_falha_bateria_rf As Date
        Public Property status_download As Boolean
        Public Property data_status_download As Date
        Public Property modulos As Boolean
        Public Property relogio As Boolean
        Public Property data_status_falha_relogio As Date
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
        ''' Unlike the other timestamps in this class, the installation date is kept as a String, so
        ''' no date parsing or validation happens on assignment.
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
        ''' The cutoff date for inibir_falha_bateria lives in a separate property, and nothing in
        ''' this class links the two or clears the flag once the date has passed.
        ''' </summary>
        Public Property inibir_falha_bateria_ate As Date
        Public Property libera_download As Boolean
        Public Property ultima_tela_monitorar As Date
        ''' <summary>
        ''' Neither list has an initializer, so each is Nothing until assigned and callers must
        ''' check before looping.
        ''' </summary>
        Public Property Areas As List(Of Area_)
        Public Property Pgms As List(Of Pgm_)
        Public Property acesso_remoto As _parametros_remoto

    End Class
    ''' <summary>
    ''' An area (partition) of a panel, carrying its own schedule ids, arming permissions and zones.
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
        ''' The last access is held twice, as a Date and as a preformatted String, and this class
        ''' does not keep the two in sync.
        ''' </summary>
        Public Property ultimo_acesso As Date
        Public Property ultimo_acesso_tempo As String
        Public Property ultimo_usuario As Integer
        Public Property ultimo_usuario_nome As String
        Public Property auto_arme_horario As Boolean
        Public Property horario_auto_arme As String
        Public Property agenda_padrao As Boolean
        Public Property alarme As Boolean
        Public Property permissao_desarma As Boolean
        Public Property permissao_armar As Boolean
        Public Property permissao_armar_stay As Boolean
        Public Property permissao_armar_away As Boolean
        Public Property particao_pronta As Boolean
        Public Property zonas As List(Of Zona_)

    End Class
    ''' <summary>
    ''' A single zone. Its link to the owning area is the integer id_particao, while area and
    ''' area_descricao hold String copies of it.
    ''' </summary>
    Public Class Zona_

        Public Property id As Integer
        Public Property id_cliente As Integer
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
        ''' The associated camera is typed CameraItem, not the _Camera_Associada class declared
        ''' below.
        ''' </summary>
        Public Property _camera_associada As CameraItem
        Public Property tipo_sensor As String
        Public Property area As String
        Public Property area_descricao As String
        Public Property status_zona As Integer
        Public Property inibida As Boolean
        Public Property permite_anular As Boolean
        Public Property ativa As Boolean
        Public Property p2p As Boolean
    End Class
    Partial Public Class _Camera_Associada

        Public Property id As String 'canal da eeye

    End Class

End Class
End Namespace
