''' <summary>
''' Holds one server entry: description, host, credentials, data and HTTP ports, an automatic-login
''' flag and system login credentials.
''' </summary>
Public Class parametros_servidor
    Property id As Integer
    Property descricao As String
    Property host As String
    Property usuario As String
    Property senha As String
    Property porta_dados As String
    Property porta_http As String
    Property login_automatico As Boolean
    Property sistema_usuario As String
    Property sistema_senha As String
End Class
