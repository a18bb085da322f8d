' Models a client's layouts as a three-level tree. The outer envelope holds a code, a message and
' a list of layouts. Each layout holds its mosaic, screen, round and manufacturer settings plus a
' camera list, and each camera holds its connection, stream and P2P details. The classes hold data
' only, and outside code names the nested types as _LayoutsCliente._Layout and
' _LayoutsCliente._Cameralist.
Imports System.Collections.Generic
Namespace Modelos
Public Class _LayoutsCliente
    ''' <summary>
    ''' A Property with no access modifier is Public in Visual Basic, so every member here and in
    ''' the nested classes can be read and written from outside.
    ''' </summary>
    Property codigo As Int32
    Property mensagem As String
    ''' <summary>
    ''' This stays Nothing until assigned, so code that loops over dados must handle a missing list
    ''' as well as an empty one.
    ''' </summary>
    Property dados As List(Of _Layout)

    Public Class _Layout
        Property id As Int32
        Property descricao As String
        Property mosaico As Int32
        Property numero_tela As Int32
        Property id_ronda As Int32
        Property tempo_ronda As Int32
        Property tcp As Boolean
        Property fabricante As Int32
        Property cameraList As List(Of _Cameralist)
    End Class

    Public Class _Cameralist
        Property id As String
        Property id_dvr As Integer
        Property id_fabricante As Integer
        Property id_cliente As Integer
        Property device_descricao As String
        Property descricao As String
        Property ativa As Boolean
        Property channel As Integer
        Property qualidade As Integer
        Property status As Integer
        Property tcp As Boolean
        Property host As String
        Property porta_http As Integer
        Property porta_dados As Integer
        Property porta_rtsp As Integer
        Property usuario As String
        Property senha As String
        Property p2p As Boolean
        Property Ezcloud As Boolean
        Property Cloud_Intelbras As Boolean
        Property Cloud_Intelbras_porta_dinamica As Boolean
        Property sdk As Boolean
        Property rtsp As Boolean
        Property rtsp_uri As String
        Property carrega_todas As Boolean
        Property transport_tcp As Boolean
        Property audio_enabled As Boolean
        ''' <summary>
        ''' This is typed Object rather than a number or string, so any value fits, and code that
        ''' reads it must check its type first.
        ''' </summary>
        Property ffmpeg_codec As Object
        Property ffmpeg_crf As Object
        Property p2p_user_id As Int32
        Property p2p_plataforma As Int32
        Property p2p_isEncrypt As Boolean
        Property p2p_deviceSerial As String
        Property p2p_deviceType As String
        Property p2p_code As String
        Property p2p_AppID As String
        Property p2p_access_token As String
        Property p2p_authDomain As String
        Property p2p_areaDomain As String
        Property p2p_conta_usaurio As String
        Property p2p_conta_senha As Object
        Property p2p_conta_url_domain As String
        Property PTZ As Boolean
    End Class
End Class
End Namespace
