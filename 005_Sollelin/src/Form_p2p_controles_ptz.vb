Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' Controles PTZ de uma câmera (evento Open_controles_ptz do ControlCFTV). Cada botão envia o seu
''' comando (Tag) ao servidor, que move a câmera e responde a posição.
''' </summary>
Public Class Form_p2p_controles_ptz
    Public MDI_ As MDI
    ''' <summary>
    ''' Set by carrega_camera and read by every command, so carrega_camera must run before any
    ''' button is clicked.
    ''' </summary>
    Public _camera As Modelos.CameraItem

    Private Sub Form_p2p_controles_ptz_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub

    Public Sub carrega_camera(descricao As String, _cam As Modelos.CameraItem)
        _camera = _cam
        Text = "Controles PTZ - " & descricao
        ' Clears the message left by a previous camera or command.
        lbl_status.Text = ""
    End Sub

    ''' <summary>
    ''' Each command is sent as a PUT carrying the camera's identifiers, the command text, the
    ''' current speed from the track bar, the user and the machine name.
    ''' </summary>
    Public Async Function envia_comando(comando As String) As Task(Of Modelos.resposta)
        Dim corpo As New JObject From {
            {"id_camera", _camera.id},
            {"id_dvr", _camera.id_dvr},
            {"channel", _camera.channel},
            {"p2p", _camera.p2p},
            {"p2p_deviceSerial", _camera.p2p_deviceSerial},
            {"comando", comando},
            {"velocidade", TrackBar_velocidade.Value},
            {"usuario", tortaren.UserConfig.nome},
            {"host", Environment.MachineName}}
        Return Await MDI.AcaoServidor("PUT", "/api/v3/imagens/ptz/", corpo.ToString(Formatting.None))
    End Function

    ''' <summary>
    ''' One handler serves all seven buttons, and each button's Tag holds the command it sends.
    ''' </summary>
    Private Async Sub bt_ptz_Click(sender As Object, e As EventArgs) Handles bt_cima.Click, bt_baixo.Click, bt_esquerda.Click, bt_direita.Click, bt_home.Click, bt_zoom_mais.Click, bt_zoom_menos.Click
        Dim botao As Button = sender
        Dim resposta_ As Modelos.resposta = Await envia_comando(botao.Tag)
        ' The server's message is shown either way, in dark red unless the code is 200.
        lbl_status.ForeColor = If(resposta_.codigo = 200, SystemColors.ControlText, Color.DarkRed)
        lbl_status.Text = resposta_.mensagem
    End Sub
End Class
