' Holds the plain data shapes for a client record, nested inside _Cliente_novo_old: camera
' connection settings, notes, diary entries, occurrence history and key-holder entries. None of
' these classes has behaviour; each is only auto-implemented properties that other code fills and
' reads. Dados_ gathers them, holding a Cadastro plus lists of phones, notes, users, alarm panels,
' images, layouts, vehicles, recent events, maintenance and occurrence history. _v2_layout_camera
' and Dados_ are partial, so more of their members can be declared in other parts of the same
' classes.
Namespace Modelos
Partial Public Class _Cliente_novo_old

    Partial Class _v2_layout_camera

        ''' <summary>
        ''' Connection settings for one camera. Boolean switches sit next to the values they pair
        ''' with, such as rtsp with rtsp_uri. No property here checks or excludes another, so any
        ''' mix of flags can be stored at once.
        ''' </summary>
        Public Property Cloud_Intelbras As Boolean
        Public Property Cloud_Intelbras_porta_dinamica As Boolean
        Public Property sdk As Boolean
        Public Property rtsp As Boolean
        Public Property rtsp_uri As String
        Public Property carrega_todas As Boolean
        Public Property transport_tcp As Boolean
        Public Property audio_enabled As Boolean
        ''' <summary>
        ''' The codec and the crf are both kept as strings, so any conversion to a number happens
        ''' where they are read.
        ''' </summary>
        Public Property ffmpeg_codec As String
        Public Property ffmpeg_crf As String
        ''' <summary>
        ''' The p2p_ values form their own group of peer-to-peer account, device and token settings,
        ''' separate from the RTSP and cloud fields above.
        ''' </summary>
        Public Property p2p_user_id As Integer
        Public Property p2p_plataforma As Integer
        Public Property p2p_isEncrypt As Boolean
        Public Property p2p_deviceSerial As String
        Public Property p2p_deviceType As String
        Public Property p2p_code As String
        Public Property p2p_AppID As String
        Public Property p2p_access_token As String
        Public Property p2p_authDomain As String
        Public Property p2p_areaDomain As String
        Public Property p2p_conta_usaurio As String
        Public Property p2p_conta_senha
        Public Property p2p_conta_url_domain As String
        Public Property PTZ As Boolean

    End Class

    Class Nota

        Public Property id As Integer
        Public Property id_cliente As Integer
        Public Property id_usuario As Integer
        Public Property importancia As Integer
        Public Property mostra_na_tela As Boolean
        Public Property titulo As String
        Public Property mensagem As String
        ''' <summary>
        ''' inicio and fim are set independently; nothing here requires fim to come after inicio. An
        ''' unset value is DateTime.MinValue.
        ''' </summary>
        Public Property inicio As DateTime
        Public Property fim As DateTime
        Public Property tocar_som As Boolean
        Public Property viagem As Boolean
        Public Property nome_contato As String
        Public Property avisa As Boolean
        Public Property my_protection_alteracao_pendente As Boolean

    End Class

    Class enetrada_diario

        Public Property id As Integer
        Public Property data As DateTime
        Public Property id_cliente As Integer
        Public Property usuario As String
        Public Property titulo As String
        Public Property entrada As String
        Public Property resumo As String

    End Class


    Class ocorrencia_historico

        Public Property id As Integer
        Public Property data_inicio As DateTime
        Public Property tipo As Integer
        Public Property tipo_ocorrencia As String
        Public Property nome As String
        Public Property comentario_operador As String
        ''' <summary>
        ''' These outcome flags are independent Booleans, so one occurrence can have several of them
        ''' true together.
        ''' </summary>
        Public Property deslocamento As Boolean
        Public Property contato As Boolean
        Public Property vistoria As Boolean
        Public Property falso As Boolean
        Public Property arrombamento As Boolean
        Public Property classificacao As Integer
        Public Property descricao As String
        Public Property imagem_ As Integer

    End Class

    Class chaveiro

        Public Property id As Integer
        Public Property numero As String
        Public Property quantidade As Integer
        Public Property observacao As String
        ''' <summary>
        ''' status and retirada are separate Booleans, stored side by side without any rule linking
        ''' them.
        ''' </summary>
        Public Property status As Boolean
        Public Property id_historico As Integer
        Public Property nome As String
        Public Property retirada As Boolean
        Public Property data As DateTime
    End Class


    Partial Class Dados_

        Public Property cadastro As Cadastro
        ''' <summary>
        ''' Each list property starts as Nothing, so code that fills a Dados_ must assign a new list
        ''' before adding items to it.
        ''' </summary>
        Public Property Telefones As List(Of Telefone)
        Public Property notas As List(Of Nota)
        Public Property fotos
        Public Property plantas

        Public Property Usuarios As List(Of Usuario)
        Public Property paineis_alarme As List(Of Paineis_Alarme)
        Public Property imagens As List(Of Imagen)
        Public Property layouts_imagens As List(Of _v2_layout)
        Public Property veiculos As List(Of _rastreador)
        Public Property ultimos_eventos As List(Of Ultimos_Eventos)
        Public Property historico_manutencoes As List(Of _manutencoes)
        Public Property historico_ocorrencias As List(Of ocorrencia_historico)

    End Class

End Class
End Namespace
