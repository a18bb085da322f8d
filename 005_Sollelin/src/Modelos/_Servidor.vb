' Declares data holders for a server status, a code-and-message response and a P2P device's access
' and token details, all as bare properties without logic.
Namespace Modelos

    Public Class _ServidorStatus
        Property online As Boolean
        Property status As String
        Property data As DateTime
    End Class

    Public Class p2p_Defence_Response
        ''' <summary>
        ''' code is text, not a number, so any check against it must be a string comparison.
        ''' </summary>
        Public Property code As String
        Public Property msg As String
    End Class

    Public Class _P2P_device
        Property descricao As String
        Property p2p_acesso As Integer
        Property Ezcloud_acesso As Boolean
        Property p2p_isEncrypt As Boolean
        Property p2p_deviceSerial As String
        Property p2p_deviceType As String
        Property p2p_code As String
        Property AppID As String
        Property access_token As String
        Property authDomain As String
        Property areaDomain As String
    End Class

End Namespace
