''' <summary>
''' Shows incoming alarm events as rows in a grid and raises events when the user clicks a row's
''' image, video or map icon. AddRowEventoGrid picks each icon from the event's fields, stores the
''' event's data in fixed column positions, keeps the newest row selected and trims the oldest row.
''' The click handler reads those same column positions back to build each event's arguments, so the
''' column order in AddRowEventoGrid and in the handler must stay in step. The color theme is
''' applied at construction only when the tema_cores setting is 1.
''' </summary>
Public Class Eventos_
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If My.Settings.tema_cores = 0 Then
        ElseIf My.Settings.tema_cores = 1 Then
            Dim classe_tema As Tema_layout = New Tema_layout
            classe_tema.AplayThemeControl(Me)
        End If

    End Sub
    Public Sub AddRowEventoGrid(ByVal evento As Sollelin.Modelos._eventos.evento)

        Dim frame_photo As String = "imagem_32_off"
        Dim disable_start_play As String = "play_video_event_32_off"
        Dim disable_start_gps As String = "gps_32_off"

        ' The image icon is enabled only when the picture URL is longer than one character, the
        ' same test the click handler uses for column 8.
        If evento.p2p_alarmPicUrl.Length > 1 Then
            frame_photo = "imagem_32"
        End If


        ' Channel 0 leaves the play icon off, and so does a negative recording state; state 0 and
        ' positive states pick different enabled icons.
        If evento.p2p_channel = 0 Then

        Else
            If evento.p2p_recState = 0 Then
                disable_start_play = "play_video_event_32"
            ElseIf evento.p2p_recState > 0 Then
                disable_start_play = "play_video_event_32_on"
            End If
        End If

        If evento.StatusGeolocation = 200 Then
            disable_start_gps = "gps_32_on"
        End If


        Me.Grid_.SuspendLayout()

        ' The handler reads cells by index: 6 description, 11 picture URL, 12 encryption flag, 13
        ' occurrence id, 14 device, 16 channel, 17 alarm start, 18 and 19 coordinates, 21 alarm
        ' id.
        Me.Grid_.Rows.Add(My.Resources.ResourceManager.GetObject("led_" & evento.tipo), evento.data, evento.linha, evento.conta, evento.particao & " - " & evento.nome_particao, evento.eqe, evento.Descricao_evento, evento.argumento, My.Resources.ResourceManager.GetObject(frame_photo), My.Resources.ResourceManager.GetObject(disable_start_play), My.Resources.ResourceManager.GetObject(disable_start_gps), evento.p2p_alarmPicUrl, evento.p2p_isEncrypt, evento.id_ocorrencia, evento.p2p_IDDevice, evento.id_cliente, evento.p2p_channel, evento.p2p_alarmStart, evento.latitude, evento.longitude, evento.speed, evento.p2p_alarmId)

        Me.Grid_.ResumeLayout()


        Me.Grid_.Rows(Me.Grid_.RowCount - 1).Selected = True

        Me.Grid_.CurrentCell = Me.Grid_(0, Me.Grid_.RowCount - 1)


        ' Trimming happens after the add: 99 rows plus one gives 100, and removing row 0 brings it
        ' back to 99.
        If Me.Grid_.Rows.Count < 100 Then


        Else
            Me.Grid_.Rows.RemoveAt(0)
        End If

        If evento.tipo = 5 Or evento.tipo = "1" Then
            Me.Grid_.Rows(Me.Grid_.RowCount - 1).DefaultCellStyle.ForeColor = Color.FromArgb(128, 0, 0)
        End If
    End Sub

    Public Delegate Sub Abre_Frame_(ByVal id_cliente As Integer, ByVal url As String, ByVal isEncrypt As Integer, ByVal descrico As String, ByVal idDevice As Integer, ByVal alarmId As String)

    Public Delegate Sub CarregaMapaCoordenadas_(ByVal latitude As String, ByVal longitude As String)

    Public Delegate Sub Inicia_popup_rec_sdk_(ByVal descricao As String, ByVal idDevice As String, ByVal channel As String, ByVal _play_evento As String, ByVal _alarmStart As String)

    Public Event Abre_Frame As Abre_Frame_

    Public Event Inicia_popup_rec_sdk As Inicia_popup_rec_sdk_

    Public Event CarregaMapaCoordenadas As CarregaMapaCoordenadas_

    Private Sub Grid__CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid_.CellClick
        Try

            Dim Grid As DataGridView = sender

            ' Clicks on the column header have row index -1.
            If e.RowIndex = -1 Then Return


            Dim RecebeRow As DataGridViewRow = Grid.Rows(e.RowIndex)

                If e.ColumnIndex = 8 And RecebeRow.Cells(11).Value.ToString.Length > 1 Then
                    RaiseEvent Abre_Frame(CInt(RecebeRow.Cells(13).Value), CStr(RecebeRow.Cells(11).Value), CInt(RecebeRow.Cells(12).Value), CStr(RecebeRow.Cells(6).Value), CInt(RecebeRow.Cells(14).Value), CStr(RecebeRow.Cells(21).Value))
                ElseIf e.ColumnIndex = 9 And CInt(RecebeRow.Cells(16).Value) <> 0 Then
                    ' Spaces in the alarm start become underscores, so "a b" is passed as "a_b".
                    RaiseEvent Inicia_popup_rec_sdk(RecebeRow.Cells(6).Value.ToString, RecebeRow.Cells(14).Value.ToString, RecebeRow.Cells(16).Value.ToString, "true", RecebeRow.Cells(17).Value.ToString.Replace(" ", "_"))
                ElseIf e.ColumnIndex = 10 Then
                    RaiseEvent CarregaMapaCoordenadas(RecebeRow.Cells(18).Value.ToString, RecebeRow.Cells(19).Value.ToString)
                End If


        Catch ex As System.Exception
            ' Any error while reading the cells is shown in a message box instead of being thrown.
            MsgBox(ex.Message)

        End Try
    End Sub
End Class
