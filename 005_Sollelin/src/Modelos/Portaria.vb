' Groups the Portaria data shapes: two response envelopes, each with a numeric codigo, a mensagem
' and a dados list, and the visitante and festa records they carry. A visitante can embed a festa
' through _festa, so one visitor record can carry its event inline. The classes hold values only,
' with no logic or validation.
Namespace Modelos
    Public Class Portaria

        ''' <summary>
        ''' Envelope whose dados holds zero or more visitante records; nothing here checks codigo
        ''' before dados is read.
        ''' </summary>
        Class _Resposta_Visitante
            Public Property codigo As Integer
            Public Property mensagem As String
            Public Property dados As List(Of visitante)
        End Class
        Public Class visitante
            Public Property id As Integer
            Public Property id_cliente As Integer
            Public Property id_ocorrencia As Integer
            Public Property id_usuario As Integer
            Public Property id_festa As Integer
            ''' <summary>
            ''' eqf, convidado and prestador are independent Booleans, so more than one, or none,
            ''' may be set.
            ''' </summary>
            Public Property eqf As Boolean
            Public Property convidado As Boolean
            Public Property prestador As Boolean
            Public Property data As Date
            Public Property nome As String
            Public Property celular As String
            Public Property cpf As String
            Public Property email As String
            Public Property genero As Integer
            Public Property endereco As String
            Public Property bairro_cidade_uf As String
            Public Property empresa As String
            Public Property telefone_empresa As String
            Public Property funcao As String
            Public Property telefone As String
            Public Property documento As String
            ''' <summary>
            ''' Unlike data, inicio and fim, the birth date stays a String, so it is neither parsed
            ''' nor checked.
            ''' </summary>
            Public Property data_nascimento As String
            Public Property motivo As String
            Public Property destino As String
            Public Property apto As String
            Public Property observacao As String
            ''' <summary>
            ''' Each photo flag sits beside a String field and is set separately, so neither implies
            ''' the other.
            ''' </summary>
            Public Property foto As Boolean
            Public Property foto_data As String
            Public Property foto_documento As Boolean
            Public Property documento_data As String
            Public Property posicao_usuario_controle_acesso As Integer
            Public Property codigo_cartao_qr As String
            ''' <summary>
            ''' validade is stored beside the inicio/fim window, not computed from it.
            ''' </summary>
            Public Property validade As Boolean
            Public Property inicio As Date
            Public Property fim As Date
            ''' <summary>
            ''' Held apart from id_festa with nothing keeping the two in step; it stays Nothing
            ''' unless assigned.
            ''' </summary>
            Public Property _festa As festa
        End Class
        ''' <summary>
        ''' Same envelope shape as _Resposta_Visitante, but dados lists festa records.
        ''' </summary>
        Class _Resposta_Festas

            Public Property codigo As Integer
            Public Property mensagem As String
            Public Property dados As List(Of festa)

        End Class

        Public Class festa

            Public Property id As Integer
            Public Property titulo As String
            Public Property descricao As String
            Public Property data_cadastro As Date
            Public Property data_evento As Date
            ''' <summary>
            ''' The end date is stored, not derived here from data_evento plus this duration.
            ''' </summary>
            Public Property duracao_eventos_horas As Integer
            Public Property data_fim_evento As Date
            Public Property tipo_evento As Integer
            Public Property tipo_evento_descricao As String
            Public Property id_salao As Integer
            Public Property reservado As Boolean
            Public Property confirmado As Boolean
            Public Property cancelado As Boolean
            Public Property anfitriao_nome As String
            Public Property anfitriao_apto As String
            Public Property salao_festas As Boolean
            Public Property salao_nome As String
            Public Property salao_descricao As String
            Public Property salao_capacidade As Integer
            Public Property salao_status As Integer
            Public Property convidados As Integer

        End Class

    End Class
End Namespace
