' Wraps a single Comando record with a result code and message. A Comando carries routing data
' (server, client, panel, destination host and port), the command text and its function, the
' reply, and boolean flags for packet, command, reply and authentication status.
Namespace Modelos
Public Class _ComandosTCP
    Public Property codigo As Integer
    Public Property mensagem As String
    ''' <summary>
    ''' Holds one Comando rather than a list, unlike the device and panel results.
    ''' </summary>
    Public Property dados As Comando
    Public Class Comando
        Public Property id As Integer
        Public Property id_servidor As Integer
        Public Property id_cliente As Integer
        Public Property id_painel As Integer
        Public Property conta As String
        Public Property id_ocorrencia As Integer
        ''' <summary>
        ''' Value type, so it reads DateTime.MinValue when never set.
        ''' </summary>
        Public Property data As DateTime
        Public Property host As String
        Public Property id_usuario As Integer
        Public Property GuidConexao As String
        Public Property tipo_modulo As Integer
        Public Property host_destino As String
        Public Property porta_destino As Integer
        Public Property modelo As String
        Public Property versao As Integer
        Public Property comando As String
        Public Property status_pacote As Boolean
        Public Property status_comando As Boolean
        Public Property funcao As String
        Public Property resposta As String
        Public Property status_resposta As Boolean
        Public Property Senha_remota As String
        Public Property autenticacao As Boolean
        Public Property autenticado As Boolean
    End Class

End Class
End Namespace
