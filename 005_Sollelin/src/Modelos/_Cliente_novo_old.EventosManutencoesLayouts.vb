' Declares data-only types nested in the partial class _Cliente_novo_old: a recent-event record, a
' maintenance entry, and a screen layout that holds camera entries. None of these types has
' methods or validation, so they only carry values between the code that fills them and the code
' that reads them. The one link between them is _v2_layout.cameraList, which nests
' _v2_layout_camera objects inside each layout.
Namespace Modelos

     Partial Public Class _Cliente_novo_old

        ''' <summary>
        ''' Combines general event fields with p2p_-prefixed fields and position fields in one flat
        ''' record. Nothing is required, so readers must accept unset members: Nothing for strings,
        ''' 0 for integers.
        ''' </summary>
        Public Class Ultimos_Eventos
            Public Property id As Integer
            Public Property id_cliente As Integer
            Public Property tipo As Integer
            ''' <summary>
            ''' An unset data keeps Date's default value, Date.MinValue, rather than Nothing.
            ''' </summary>
            Public Property data As Date
            Public Property linha As String
            Public Property conta As String
            Public Property particao As String
            Public Property nome_particao As String
            Public Property evento As String
            Public Property argumento As String
            Public Property sub_grupo As Integer
            Public Property Descricao_evento As String
            Public Property p2p_alarmPicUrl As String
            Public Property p2p_isEncrypt As Integer
            Public Property p2p_code As String
            Public Property id_ocorrencia As Integer
            Public Property p2p_IDDevice As Integer
            Public Property p2p_deviceSerial As String
            Public Property p2p_IDConta As Integer
            Public Property p2p_alarmId As String
            Public Property p2p_alarmStart As String
            Public Property p2p_preTime As Integer
            Public Property p2p_delayTime As Integer
            Public Property p2p_recState As Integer
            Public Property p2p_channel As Integer

            ''' <summary>
            ''' latitude, longitude and speed are strings, so any numeric parsing or range check is
            ''' up to the consumer.
            ''' </summary>
            Public Property latitude As String
            Public Property longitude As String
            Public Property speed As String
            Public Property StatusGeolocation As Integer
        End Class

        Public Class _manutencoes
            Public Property id As Integer
            Public Property data_entrada As Date
            Public Property classe As String
            ''' <summary>
            ''' urgencia is a plain Integer with no range enforced here.
            ''' </summary>
            Public Property urgencia As Integer
            Public Property status_ As String
            Public Property nome As String
        End Class

        Public Class _v2_layout
            Public Property id As Integer
            Public Property descricao As String
            Public Property mosaico As Integer
            Public Property numero_tela As Integer
            Public Property id_ronda As Integer
            Public Property tempo_ronda As Integer
            Public Property tcp As Boolean
            Public Property fabricante As Integer
            ''' <summary>
            ''' Declared as IEnumerable, so it can be Nothing when unset and may be a deferred
            ''' sequence. Check it before enumerating.
            ''' </summary>
            Public Property cameraList As IEnumerable(Of _v2_layout_camera)


        End Class

        Partial Public Class _v2_layout_camera


            ''' <summary>
            ''' id is a String here, while the other types in this file use Integer ids.
            ''' </summary>
            Public Property id As String
            Public Property id_dvr As Integer
            Public Property id_fabricante As Integer
            Public Property id_cliente As Integer
            Public Property device_descricao As String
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
            ''' <summary>
            ''' p2p and Ezcloud are independent flags, and nothing here stops both from being True.
            ''' </summary>
            Public Property p2p As Boolean
            Public Property Ezcloud As Boolean


        End Class


    End Class
End Namespace
