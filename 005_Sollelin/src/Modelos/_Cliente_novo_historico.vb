Namespace Modelos
''' <summary>
''' Outer container that pairs a numeric codigo and a mensagem with a Dados_ payload, whose lists
''' hold the nested record types declared below.
''' </summary>
Public Class _Cliente_novo_historico

    ''' <summary>
    ''' Empty parameterless constructor, so an instance starts blank and is filled by setting its
    ''' properties afterwards.
    ''' </summary>
    Sub New()

    End Sub

    Public Property codigo As Integer

    Public Property mensagem As String

    ''' <summary>
    ''' Stays Nothing until assigned, so callers should check it before reaching into its lists.
    ''' </summary>
    Public Property dados As Dados_

    ''' <summary>
    ''' One event record whose fields are plain values with no checks, so any p2p_, latitude,
    ''' longitude or speed field may be Nothing or zero when it was never set.
    ''' </summary>
    Public Class Ultimos_Eventos


        Sub New()

        End Sub


        Public Property id As Integer

        Public Property id_cliente As Integer

        Public Property tipo As Integer

        ''' <summary>
        ''' As a DateTime structure, this defaults to DateTime.MinValue when never assigned, not
        ''' Nothing.
        ''' </summary>
        Public Property data As DateTime

        Public Property linha As String

        Public Property conta As String

        Public Property particao As String

        Public Property nome_particao As String

        Public Property evento As String

        Public Property argumento As String

        Public Property sub_grupo As Integer

        Public Property Descricao_evento As String

        Public Property p2p_alarmPicUrl As String

        Public Property p2p_isEncrypt As Integer

        Public Property p2p_code As String

        Public Property id_ocorrencia As Integer

        Public Property p2p_IDDevice As Integer

        Public Property p2p_deviceSerial As String

        Public Property p2p_IDConta As Integer

        Public Property p2p_alarmId As String

        Public Property p2p_alarmStart As String

        Public Property p2p_preTime As Integer

        Public Property p2p_delayTime As Integer

        Public Property p2p_recState As Integer

        Public Property p2p_channel As Integer

        Public Property latitude As String

        Public Property longitude As String

        Public Property speed As String

        Public Property StatusGeolocation As Integer
    End Class


    ''' <summary>
    ''' Maintenance record. Nothing here limits urgencia to a range.
    ''' </summary>
    Public Class _manutencoes
        Sub New()

        End Sub

        Public Property id As Integer

        Public Property data_entrada As DateTime

        Public Property classe As String
        Public Property urgencia As Integer

        Public Property status_ As String

        Public Property nome As String

    End Class


    ''' <summary>
    ''' Journal entry linked to a client through id_cliente. Nothing here checks that it matches the
    ''' id_cliente of the events.
    ''' </summary>
    Public Class enetrada_diario

        Sub New()

        End Sub

        Public Property id As Integer

        Public Property data As DateTime

        Public Property id_cliente As Integer

        Public Property usuario As String
        Public Property titulo As String

        Public Property entrada As String

        Public Property resumo As String

    End Class


    ''' <summary>
    ''' Occurrence record. Its five Boolean flags are independent, so any mix can be True at once,
    ''' and all start as False.
    ''' </summary>
    Public Class ocorrencia_historico
        Sub New()

        End Sub

        Public Property id As Integer

        Public Property data_inicio As DateTime

        Public Property tipo As Integer

        Public Property tipo_ocorrencia As String

        Public Property nome As String

        Public Property comentario_operador As String

        Public Property deslocamento As Boolean
        Public Property contato As Boolean

        Public Property vistoria As Boolean

        Public Property falso As Boolean

        Public Property arrombamento As Boolean

        Public Property classificacao As Integer

        Public Property descricao As String

        Public Property imagem_ As Integer


    End Class


    ''' <summary>
    ''' Groups four lists that this class never creates, so each is Nothing until assigned. A
    ''' missing list and an empty list are therefore distinct states.
    ''' </summary>
    Public Class Dados_
        Public Property ultimos_eventos As List(Of Ultimos_Eventos)
        Public Property historico_manutencoes As List(Of _manutencoes)

        Public Property historico_ocorrencias As List(Of ocorrencia_historico)

        Public Property diario As List(Of enetrada_diario)

    End Class
End Class
End Namespace
