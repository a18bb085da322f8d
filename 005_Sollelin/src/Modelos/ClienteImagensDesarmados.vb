' Holds a result made of a numeric code, a message and a list of Device records, where each Device
' describes one device tied to an account by serial, type, connection status and monitoring
' status.
Namespace Modelos
Public Class ClienteImagensDesarmados
    Public Property codigo As Integer
    Public Property mensagem As String
    ''' <summary>
    ''' Reference-type property, so it stays Nothing until a list is assigned; check it before
    ''' iterating.
    ''' </summary>
    Public Property dados As List(Of Device)
    Public Class Device
        Public Property id As Integer
        Public Property ID_device As Integer
        Public Property conta As String
        Public Property nome_fantazia As String
        Public Property descricao As String
        Public Property frabricante As String
        Public Property p2p_device_type As String
        Public Property p2p_device_serial As String
        Public Property p2p_defence As Boolean
        Public Property status_conexao As Integer
        Public Property p2p_status_monitoramento As Integer
    End Class
End Class
End Namespace
