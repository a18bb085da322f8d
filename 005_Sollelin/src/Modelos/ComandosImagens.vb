' Declares plain data holders nested in the partial ComandosImagens class: a command with client,
' platform, function, mosaic value and camera list, plus two camera descriptions. They contain
' only auto-implemented properties with no validation, so value rules live in the code that fills
' and reads them.
Namespace Modelos

    Partial Public Class ComandosImagens

        Public Class Comando
            Public Property p2p As Boolean
            Public Property cliente As String
            Public Property plataforma As Integer
            Public Property funcao As String
            Public Property mosaico As Integer
            ''' <summary>
            ''' Starts as Nothing rather than an empty list, so readers must check it before
            ''' iterating; its entries are CameraItem, a separate type from the Camera and
            ''' CameraItem_old classes nested here.
            ''' </summary>
            Public Property cameras As List(Of CameraItem)


        End Class

        ''' <summary>
        ''' Smaller camera description with a single url string; its p2p and sdk flags are
        ''' independent, and nothing here stops both being True.
        ''' </summary>
        Public Class Camera
            Public Property p2p As Boolean
            Public Property sdk As Boolean
            Public Property idDevice As Integer
            Public Property canal As Integer
            Public Property descricao As String
            Public Property url As String

        End Class

        ''' <summary>
        ''' Wider camera record with connection, port, credential, cloud and encoding settings; its
        ''' transport and access flags are separate Booleans, so no combination is rejected here.
        ''' </summary>
        Public Class CameraItem_old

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
            ''' <summary>
            ''' Both ffmpeg settings are free text, unlike the Integer qualidade, so no numeric
            ''' range is checked.
            ''' </summary>
            Public Property ffmpeg_codec As String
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

    End Class

End Namespace
