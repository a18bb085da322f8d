' Describes a result made of a numeric codigo, a mensagem string and a dados list of ocorrencia
' records. Each ocorrencia bundles client identifiers, access-related ids and flags, waiting
' details, a date and a nested _StatusCliente of seven boolean flags. All types here are plain
' auto-property holders without logic, so their values come entirely from whatever code fills
' them.
Namespace Modelos
Public Class _ocorrencias

    Public Property codigo As Integer
    Public Property mensagem As String
    ''' <summary>
    ''' Stays Nothing until assigned, since no constructor creates the list.
    ''' </summary>
    Public Property dados As List(Of ocorrencia)

    Public Class _StatusCliente
        Public Property observacao As Boolean
        Public Property manutencao As Boolean
        Public Property manutencao_andamento As Boolean
        Public Property chaves As Boolean
        Public Property chaves_fora As Boolean
        Public Property vistoria_com_chave As Boolean
        Public Property ronda_com_chave As Boolean
    End Class


    Public Class ocorrencia
        Public Property id As Integer
        Public Property id_cliente As Integer
        Public Property conta As String
        Public Property nome_cliente As String
        Public Property tipo As Integer
        Public Property status As Integer
        Public Property alerta As Boolean
        Public Property concluida As Boolean
        Public Property permanencia As Boolean
        Public Property video As Boolean
        Public Property fotos As Boolean
        Public Property video_uri As Integer
        ''' <summary>
        ''' Holds a CameraItem reference that stays Nothing unless assigned.
        ''' </summary>
        Public Property _camera_associada As CameraItem
        ''' <summary>
        ''' Defaults to Date.MinValue when never set.
        ''' </summary>
        Public Property data As Date

        ''' <summary>
        ''' The empty parentheses are legal VB and change nothing; each is an ordinary auto
        ''' property.
        ''' </summary>
        Public Property morador() As Boolean
        Public Property prestador() As Boolean
        Public Property visitante() As Boolean
        Public Property id_visitante_prestador As Integer
        Public Property id_usuario_ctrl_acesso() As Integer
        Public Property convidado() As Boolean
        Public Property id_convidado() As Integer

        Public Property id_festa() As Integer
        Public Property imagens_live() As Boolean
        Public Property id_dispositivo_imagens() As Integer

        Public Property dispositivo_plataforma_acesso() As Integer

        Public Property chegada_assistida() As Boolean
        Public Property saida_assistida() As Boolean
        Public Property espera() As Boolean
        Public Property espera_proximo_desarme() As Boolean
        Public Property id_motivo_espera() As Integer
        Public Property motivo_espera() As String
        Public Property observacao_espera() As String
        Public Property deslocamento_obrigatorio() As Boolean
        Public Property falha_procedimento() As Boolean
        ''' <summary>
        ''' Nothing by default, so reading its flags needs a check first.
        ''' </summary>
        Public Property StatusCliente As _StatusCliente
    End Class

End Class
End Namespace
