Namespace Modelos
    ''' <summary>
    ''' Reply envelope; dados is Nothing when the key is missing, so check it before reading the
    ''' lists.
    ''' </summary>
    Public Class _RespostaParametrosOcorrencias
        Public Property codigo As Integer
        Public Property mensagem As String
        Public Property dados As _Parametros_Ocorrencias
    End Class

    Public Class _Parametros_Ocorrencias
        ''' <summary>
        ''' Lista dos status das ooerências
        ''' </summary>
        Public Property status As List(Of Status_Ocorrencias)

        ''' <summary>
        ''' Lista dos tipos de ocorrências
        ''' </summary>
        Public Property tipos As List(Of Tipos_Ocorrencias)
    End Class

End Namespace
