Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' Nova entrada no diário do cliente (botão do diário no cadastro).
''' </summary>
Public Class Form_entrada_diario
    ''' <summary>
    ''' Used only to log a failed save, so the caller must set it before the operator confirms.
    ''' </summary>
    Public MDI_ As MDI
    Public id_cliente As Integer

    Private Sub Form_entrada_diario_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub

    Private Async Sub bt_confirma_Click(sender As Object, e As EventArgs) Handles bt_confirma.Click
        ' Trim makes a title or text of only spaces count as empty, so nothing is sent for it.
        If txt_titulo.Text.Trim.Length = 0 Or txt_entrada.Text.Trim.Length = 0 Then
            MsgBox("Informe o título e o texto da entrada!")
            Exit Sub
        End If
        ' The button stays disabled while the request is pending, so a second click cannot post
        ' the same entry twice. It is enabled again whatever the result.
        bt_confirma.Enabled = False
        Dim resposta_ As Modelos.resposta = Await salvar()
        bt_confirma.Enabled = True
        ' Only code 200 closes the window with OK. Any other code keeps the typed text in the
        ' window so the operator can try again.
        If resposta_.codigo = 200 Then
            Me.DialogResult = DialogResult.OK
            Close()
        Else
            MDI_.Log_atividades("Entrada no diário:" & Environment.NewLine & "ERRO:" & resposta_.codigo & " " & resposta_.mensagem)
        End If
    End Sub

    Public Async Function salvar() As Task(Of Modelos.resposta)
        Dim entrada As New JObject From {
            {"titulo", txt_titulo.Text.Trim},
            {"entrada", txt_entrada.Text.Trim},
            {"usuario", tortaren.UserConfig.nome},
            {"id_usuario", tortaren.UserConfig.id}}
        ' The entry goes as compact JSON to a route built from id_cliente, so client 42 posts to
        ' /api/v3/cliente/42/diario/.
        Return Await MDI.AcaoServidor("POST", "/api/v3/cliente/" & id_cliente & "/diario/", entrada.ToString(Formatting.None))
    End Function

    Private Sub bt_cancela_Click(sender As Object, e As EventArgs) Handles bt_cancela.Click
        Close()
    End Sub
End Class
