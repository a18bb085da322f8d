' Plain data classes, nested inside the partial class _Cliente_novo_old, describe a client's
' camera-monitoring setup and a vehicle tracker with its readings. Imagen groups monitoring flags,
' P2P account fields and lists of Camera and _cftv_layout_cameras. _rastreador carries position,
' power and signal readings plus collections of numbered items. No class holds logic; every member
' is an auto-property, so reference-typed members start as Nothing and value-typed ones at their
' defaults until a caller or deserializer sets them.
Imports Newtonsoft.Json

Namespace Modelos

    Partial Public Class _Cliente_novo_old


        Partial Public Class Imagen
            ''' <summary>
            ''' Imagen is declared Partial, so its members can be split across files; these flags
            ''' start False and status_monitoramento starts at 0 until assigned.
            ''' </summary>
            Public Property monitoramento As Boolean
            Public Property controle_acesso As Boolean
            Public Property status_monitoramento As Integer
            Public Property monitoramento_manual As Boolean

            Public Property p2p_conta_usaurio As String
            Public Property p2p_conta_senha As String
            Public Property p2p_conta_url_domain As String

            ''' <summary>
            ''' Both lists are Nothing until assigned, so code that iterates them must check for
            ''' Nothing or create them first.
            ''' </summary>
            Public Property cameras As List(Of Camera)
            Public Property layouts As List(Of _cftv_layout_cameras)
        End Class
        Public Class _cftv_layout_cameras
            Public Property id As Integer
            Public Property descricao As String
        End Class
        Public Class Camera
            ''' <summary>
            ''' id and camera_id are separate integers, and nothing in this class relates one to the
            ''' other.
            ''' </summary>
            Public Property id As Integer
            Public Property ativa As Boolean
            Public Property camera_id As Integer
            Public Property descricao As String
            Public Property qualidade As Integer
            ''' <summary>
            ''' The three RTSP URL strings are set independently, and no rule here ties them
            ''' together.
            ''' </summary>
            Public Property RTSP_URL As String
            Public Property RTSP_URL_SUB As String
            Public Property RTSP_URL_MAIN As String
            Public Property API As Integer
            Public Property frame As Boolean
            Public Property frame_url As String
            Public Property myprotection_qualidade As Integer
            Public Property status As Integer

            Public Property carrega_todas As Boolean
            Public Property carrega_todas_plano As Integer

            Public Property PTZ As Boolean

        End Class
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
            Public Property SAT_Qualit As Integer 'Quantidade de satélites
            Public Property External_Power As Boolean
            Public Property Tensao_externa As Single
            Public Property Tensao_Baterria As Single
            Public Property monitorar As Boolean


            ''' <summary>
            ''' Position and speed are kept as strings while voltages are Single, so any numeric use
            ''' of these four needs parsing first.
            ''' </summary>
            Public Property Latitude As String
            Public Property Longitude As String
            Public Property altitude As String
            Public Property velocidade As String
            Public Property status As Integer

            ''' <summary>
            ''' Being a non-nullable DateTime, this holds the default DateTime value rather than
            ''' Nothing when never set.
            ''' </summary>
            Public Property ultima_comunicacao As DateTime

            ''' <summary>
            ''' Unlike Imagen's lists, these are typed IEnumerable, so items can't be added through
            ''' the property type; a whole sequence must be assigned.
            ''' </summary>
            Public Property sensores As IEnumerable(Of _sensores)
            Public Property tanques As IEnumerable(Of _tamques)
            Public Property entradas As IEnumerable(Of _entradas)
            Public Property saidas As IEnumerable(Of _saidas)

        End Class
        ''' <summary>
        ''' Sensore, Tanque, Entrada and Saida each identify an entry by an integer numero with a
        ''' descricao.
        ''' </summary>
        Public Class Sensore
            Public Property numero As Integer
            Public Property descricao As String
            Public Property valor As Single
        End Class

        Public Class Tanque
            Public Property numero As Integer
            Public Property descricao As String
            ''' <summary>
            ''' Capacity and litres are strings, so "500" and "125" give a 25% fill only after both
            ''' are converted to numbers.
            ''' </summary>
            Public Property capacidade As String
            Public Property litros As String
        End Class

        Public Class Entrada
            Public Property numero As Integer
            Public Property descricao As String
            ''' <summary>
            ''' This status is Boolean, unlike the Integer status on Camera and _rastreador.
            ''' </summary>
            Public Property status As Boolean
        End Class

        Public Class Saida
            Public Property numero As Integer
            Public Property descricao As String
            Public Property status As Boolean
        End Class

    End Class
End Namespace
