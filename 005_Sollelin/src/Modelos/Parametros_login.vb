' Carries login input: user, password, integer origin, device name and device host.
Namespace Modelos
Public Class parametros_login
    Property usuario As String
    Property senha As String
    Property origem As Integer
    Property device_name As String
    Property device_host As String
End Class
End Namespace
