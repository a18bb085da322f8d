' Data shapes for a CFTV command: a Comando carries a function, a mosaico count and Camera
' entries, each with channel, description and url.
Namespace Modelos
Public Class ComandosCFTV
    Public Class Comando

        Public Property funcao As String
        Public Property mosaico As Integer

        Public Property cameras As Camera()
    End Class

    Public Class Camera
        Public Property canal As Integer
        Public Property descricao As String
        Public Property url As String

    End Class

End Class
End Namespace
