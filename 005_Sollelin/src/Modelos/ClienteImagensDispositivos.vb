' Holds a response envelope of a code, a message and a list of nested Device records, each with
' client, account and p2p fields such as type, serial, status and platform.
Namespace Modelos
Public Class ClienteImagensDispositivos
    Property codigo As Integer
    Property mensagem As String
    ''' <summary>
    ''' Starts as Nothing because no list is created here, so check it before iterating.
    ''' </summary>
    Property dados As List(Of Device)

    Public Class Device
        Property id As Integer
        Property ID_device As Integer
        Property id_cliente As Integer
        Property conta As String
        Property nome_fantazia As String
        Property descricao As String
        Property frabricante As String
        Property p2p_device_type As String
        Property p2p_device_serial As String
        Property p2p_defence As Boolean
        Property status_conexao As Integer
        Property p2p_status_monitoramento As Integer
        Property p2p_deviceVersion As String
        Property p2p_plataforma As String
    End Class
End Class
End Namespace
