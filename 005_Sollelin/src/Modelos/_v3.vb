' Groups several record shapes in one container class: screens, occurrence types and IP/GPRS
' connections. Each record type is paired with a response class that carries a numeric codigo, a
' mensagem and the records in dados.
Namespace Modelos
Public Class _v3

    ''' <summary>
    ''' A numbered screen with its active flag, last layout number and round-mode settings.
    ''' </summary>
    Public Class imagens_hls_tela
        Property id As Integer
        Property numero_tela As Integer
        Property descricao As String
        Property ativa As Boolean
        Property ultimo_layout As Integer
        Property modo_ronda As Boolean
        Property ultima_ronda As Integer
    End Class
    Public Class _resposta_telas
        Property codigo As Integer
        Property mensagem As String
        Property dados As List(Of imagens_hls_tela)
    End Class

    Public Class _tipo_ocorrencia
        Property id As Integer
        Property tipo_ocorrencia As String
        Property ativa As Boolean
        Property imagem As String
        Property imagem_open As String
        Property imagem_ As Integer
        ''' <summary>
        ''' Has no type, so it is Object and accepts any value.
        ''' </summary>
        Property prioridade
        Property som As Integer
    End Class
    Public Class _resposta_tipos_ocorrencias
        Property codigo As Integer
        Property mensagem As String
        Property dados As List(Of _tipo_ocorrencia)
    End Class

    Public Class _ConexaoIPGPRS
        Property id As Integer
        Property conta As String
        Property nome_fantazia As String
        Property empresa_nome As String
        Property empresa_cidade As String
        ''' <summary>
        ''' DateTime is a value type, so an unset ultima_conexao holds DateTime.MinValue, not
        ''' Nothing.
        ''' </summary>
        Property ultima_conexao As DateTime
        Property tipo_modulo_ip As String
        Property modelo As String
        Property host As String
        Property operadora As String
        Property status_conexao As String
        Property versao As String
        ''' <summary>
        ''' via, canal_ip and sim_card each sit beside a matching _legenda string.
        ''' </summary>
        Property via As Integer
        Property via_legenda As String
        Property canal_ip As Integer
        Property canal_ip_legenda As String
        Property sim_card As Integer
        Property sim_card_legenda As String
        Property nivel_sinal As Integer
        Property status As Integer
    End Class

    Public Class _resposta_ConexaoIPGPRS
        Property codigo As Integer
        Property mensagem As String
        Property dados As List(Of _ConexaoIPGPRS)
    End Class

    Public Class _resposta_chaves
        Property codigo As Integer
        Property mensagem As String
        ''' <summary>
        ''' dados has no type here, so it is Object and, unlike the other responses, can hold any
        ''' payload.
        ''' </summary>
        Property dados
    End Class


End Class
End Namespace
