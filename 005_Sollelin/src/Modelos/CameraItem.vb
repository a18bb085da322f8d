' Holds one camera's configuration as a property-only record: its links to a DVR, manufacturer and
' client, its host and ports, its credentials, and flags selecting among direct, P2P, cloud, SDK
' and RTSP access, with no validation or behavior of its own.
Namespace Modelos
Public Class CameraItem
    ''' <summary>
    ''' This identifier is a String, while the related ids below are Integer.
    ''' </summary>
    Public Property id As String
    Public Property id_dvr As Integer
    Public Property id_fabricante As Integer
    Public Property id_cliente As Integer
    Public Property descricao As String
    Public Property ativa As Boolean
    Public Property channel As Integer
    Public Property qualidade As Integer
    Public Property status As Integer
    Public Property tcp As Boolean
    Public Property host As String
    Public Property porta_http As Integer
    Public Property porta_dados As Integer
    Public Property porta_rtsp As Integer
    Public Property usuario As String
    Public Property senha As String
    Public Property p2p As Boolean
    Public Property p2p_plataforma As Integer
    Public Property Ezcloud As Boolean
    Public Property Cloud_Intelbras As Boolean
    Public Property Cloud_Intelbras_porta_dinamica As Boolean
    Public Property sdk As Boolean
    Public Property rtsp As Boolean
    Public Property rtsp_uri As String
    Public Property carrega_todas As Boolean
    Public Property transport_tcp As Boolean
    Public Property audio_enabled As Boolean
    Public Property ffmpeg_codec As String
    ''' <summary>
    ''' The FFmpeg codec and CRF are both stored as strings, so nothing here checks their range or
    ''' format.
    ''' </summary>
    Public Property ffmpeg_crf As String
    Public Property p2p_user_id As Integer
    Public Property p2p_deviceSerial As String
    Public Property p2p_conta_usaurio As String
    Public Property p2p_conta_senha As String
    Public Property p2p_conta_url_domain As String
    Public Property PTZ As Boolean
    Public Property tipo As Integer
    Public Property controle_acesso As Boolean
End Class
End Namespace
