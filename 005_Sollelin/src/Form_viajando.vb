Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' Registra a partida (veranista) ou o retorno de viagem do cliente id_cliente. viajando é o estado
''' da nota de viagem que abriu a janela; o registro grava o estado oposto. Para o veranista,
''' viajando ligado quer dizer cliente em casa (MDI.Icones), então a partida desliga o mesmo campo.
''' </summary>
Public Class Form_viajando
    Public MDI1 As MDI
    Public id_cliente As Integer
    Public viajando As Boolean
    Public veranista As Boolean

    Private Sub Form_viajando_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub

    Private Sub Form_viajando_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If veranista Then
            PictureBox1.Image = My.Resources.ResourceManager.GetObject("gif_nota_estadia")
            Label1.Text = "Registrar a partida do cliente (fim da estadia)?"
            bt_confirma.Text = "Registrar Partida"
        Else
            PictureBox1.Image = My.Resources.ResourceManager.GetObject("git_nota_viajando")
            Label1.Text = "Registrar o retorno do cliente da viagem?"
            bt_confirma.Text = "Registrar Retorno"
        End If
    End Sub

    Public Async Function registrar() As Task(Of Modelos.resposta)
        Dim corpo As New JObject From {
            {"viajando", Not viajando},
            {"id_usuario", tortaren.UserConfig.id},
            {"observacao", TextBox_observacao.Text},
            {"host", Environment.MachineName}}
        Return Await MDI.AcaoServidor("PUT", "/api/v3/cliente/" & id_cliente & "/viagem/", corpo.ToString(Formatting.None))
    End Function

    Private Async Sub bt_confirma_Click(sender As Object, e As EventArgs) Handles bt_confirma.Click
        bt_confirma.Enabled = False
        Dim resposta_ As Modelos.resposta = Await registrar()
        bt_confirma.Enabled = True

        If resposta_.codigo = 200 Then
            Me.DialogResult = DialogResult.OK
            Close()
        Else
            MDI1.Log_atividades("Registro Viagem:" & resposta_.codigo & Environment.NewLine & "Mensagem:" & resposta_.mensagem)
        End If
    End Sub
End Class
