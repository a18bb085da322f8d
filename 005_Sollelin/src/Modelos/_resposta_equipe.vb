' Response holding a numeric codigo, a mensagem and a list of team members, each with an id, nome
' and four integer role fields.
Namespace Modelos
Public Class _resposta_equipe
    Property codigo As Integer
    Property mensagem As String
    Property dados As List(Of membro_equipe)
    Class membro_equipe
        Property id As Integer
        Property nome As String
        Property fiscal As Integer
        Property tecnico As Integer
        Property operador As Integer
        Property condutor As Integer
    End Class
End Class
End Namespace
