' Holds a result with a code, a message and a list of _Painel records. Each _Painel gathers one
' account's connection settings: server id, module type, GuidConexao, MAC, host and port, model
' and version strings, stored passwords, and integer flags for connection and remote features.
Namespace Modelos
Public Class _PainelParametros
    Public Property codigo As Integer
    Public Property mensagem As String
    Public Property dados As List(Of _Painel)
    Public Class _Painel
        Public Property conta As String
        Public Property id_servidor_tcp As Integer
        Public Property tipo_mod_ip As Integer
        Public Property GuidConexao As String
        Public Property MAC As String
        Public Property host As String
        Public Property porta As Integer
        Public Property jfl_modelo As String
        ''' <summary>
        ''' Version is a String here, unlike the Integer versao in Comando.
        ''' </summary>
        Public Property jfl_versao As String
        Public Property senha_retorno As String
        Public Property senha_master As String
        Public Property status_conexao_ip As Integer
        Public Property permite_controle_remoto As Integer
        Public Property permite_automacao_remota As Integer
        Public Property ativacao_remota As Integer
        Public Property automacao_remota As Integer
        Public Property cliente_ip As Integer
        Public Property gprs As Integer
        ''' <summary>
        ''' Value type, so it reads DateTime.MinValue when never set.
        ''' </summary>
        Public Property ultima_tela_monitorar As DateTime
    End Class
End Class
End Namespace
