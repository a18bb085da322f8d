' Plain data classes with no logic: an outer wrapper pairs an integer code and a message with a
' list of nested evento records, each holding identifiers, a timestamp, monitoring fields, p2p
' alarm fields and geolocation text.
Namespace Modelos
Public Class _eventos
    Public Property codigo As Integer
    Public Property mensagem As String

    ''' <summary>
    ''' The list is never created here, so it stays Nothing until a caller assigns it, and code that
    ''' reads it must check for that.
    ''' </summary>
    Public Property dados As List(Of evento)

    ''' <summary>
    ''' Nested inside the wrapper, so outside code refers to it as _eventos.evento.
    ''' </summary>
    Public Class evento
        Public Property id As Integer
        Public Property id_cliente As Integer
        Public Property tipo As Integer

        Public Property data As Date

        '------------------------------------------
        'MONITORAMENTO
        '------------------------------------------
        Public Property linha As String
        Public Property conta As String
        Public Property particao As String
        Public Property nome_particao As String

        Public Property eqe As String
        Public Property argumento As String
        Public Property Descricao_evento As String
        '------------------------------------------
        Public Property p2p_alarmPicUrl As String

        Public Property p2p_isEncrypt As Integer

        '------------------------------------------
        'recebido
        Public Property id_ocorrencia As Integer
        Public Property p2p_alarmId As String 'PRIMARYKEY E TIPO 1

        Public Property p2p_IDDevice As Integer
        Public Property p2p_alarmStart As String 'NAO RECEBIDO
        Public Property p2p_preTime As Integer 'NAO RECEBIDO
        Public Property p2p_delayTime As Integer 'NAO RECEBIDO
        Public Property p2p_recState As Integer 'NAO RECEBIDO
        Public Property p2p_channel As Integer
        ''' <summary>
        ''' Latitude, longitude and speed are held as strings, not numbers, so callers must parse
        ''' them before any arithmetic.
        ''' </summary>
        Public Property latitude As String 'NAO RECEBIDO
        Public Property longitude As String 'NAO RECEBIDO
        Public Property speed As String 'NAO RECEBIDO
        Public Property StatusGeolocation As Integer
        Public Property sub_grupo As Integer

    End Class

End Class
End Namespace
