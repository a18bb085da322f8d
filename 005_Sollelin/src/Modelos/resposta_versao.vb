' Response envelope whose payload is one _versao record of version, product, assembly and company
' names.
Namespace Modelos
Public Class resposta_versao
    Property codigo As Integer
    Property mensagem As String
    Property dados As _versao
End Class
Public Class _versao
    Property versao As String
    Property ProductName As String
    Property AssemblyName As String
    Property CompanyName As String
End Class
End Namespace
