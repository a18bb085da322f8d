Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' Escolha do agente (fiscal da equipe) e da VTR para enviar ou trocar na ocorrência; o último
''' agente e VTR usados (MDI_.Agente_ativo_*) vêm pré-selecionados.
''' </summary>
Public Class Form_equipe_vtr
    ''' <summary>
    ''' Supplies the last agent and vehicle ids, which decide the pre-selection, and the activity
    ''' log used when loading fails.
    ''' </summary>
    Public MDI_ As MDI
    ''' <summary>
    ''' Filled only when the operator confirms; closing any other way leaves it as the caller passed
    ''' it.
    ''' </summary>
    Public opcoes As MDI._opcoes_atalho_vtr

    Private Sub Form_equipe_vtr_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub

    ''' <summary>
    ''' Returns the raw body of a GET. A connection failure or an HTTP error status surfaces as an
    ''' exception for the caller to catch.
    ''' </summary>
    Private Async Function ConsultaApi(rota As String) As Task(Of String)
        Dim httpRequest_ As HttpWebRequest = WebRequest.Create("http://" + host_servidor + rota)
        httpRequest_.Method = "GET"
        httpRequest_.ContentType = "Application/json"
        httpRequest_.Headers("Authorization") = "Basic " + Convert.ToBase64String(Encoding.Default.GetBytes("API_USER:API_PASSWORD"))
        Using _response As WebResponse = Await httpRequest_.GetResponseAsync(), reader As New StreamReader(_response.GetResponseStream)
            Return Await reader.ReadToEndAsync()
        End Using
    End Function

    Private Async Sub Form_equipe_vtr_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim equipe = JsonConvert.DeserializeObject(Of Modelos._resposta_equipe)(Await ConsultaApi("/api/v3/equipe/"))
            If equipe.codigo = 200 Then
                ' Only team members with fiscal = 1 are offered. The one whose id matches
                ' MDI_.Agente_ativo_id is selected as it is added, and if none matches nothing is
                ' selected.
                For Each membro In equipe.dados.Where(Function(m) m.fiscal = 1)
                    combo_agente.Items.Add(New Modelos.ComboboxItem With {.Text = membro.nome, .Value = membro.id})
                    If membro.id = MDI_.Agente_ativo_id Then combo_agente.SelectedIndex = combo_agente.Items.Count - 1
                Next
            End If
            Dim viaturas = JsonConvert.DeserializeObject(Of Modelos.resposta)(Await ConsultaApi("/api/v3/viaturas/"))
            If viaturas.codigo = 200 Then
                ' dados is untyped here, so it is cast to an array, and each vehicle needs both
                ' descricao and id.
                For Each vtr As JObject In CType(viaturas.dados, JArray)
                    combo_vtr.Items.Add(New Modelos.ComboboxItem With {.Text = vtr("descricao").ToString, .Value = CInt(vtr("id"))})
                    If CInt(vtr("id")) = MDI_.Agente_ativo_veiculo Then combo_vtr.SelectedIndex = combo_vtr.Items.Count - 1
                Next
            End If
        Catch ex As Exception
            ' A failure in either request lands here and keeps whatever was already added. So if
            ' the team loads and the vehicles fail, the VTR list stays empty and confirming is
            ' refused.
            MDI_.Log_atividades("Consulta Equipe/VTR:" & Environment.NewLine & "ERRO:" & ex.Message)
        End Try
    End Sub

    Private Sub bt_confirma_Click(sender As Object, e As EventArgs) Handles bt_confirma.Click
        If combo_agente.SelectedItem Is Nothing Or combo_vtr.SelectedItem Is Nothing Then
            MsgBox("Selecione o agente e a VTR!")
            Exit Sub
        End If
        Dim agente As Modelos.ComboboxItem = combo_agente.SelectedItem
        Dim vtr As Modelos.ComboboxItem = combo_vtr.SelectedItem
        opcoes.id_agente = agente.Value
        opcoes.nome_agente = agente.Text
        opcoes.id_vtr = vtr.Value
        opcoes.descricao_veiculo = vtr.Text
        ' The checkbox becomes 1 when checked and 0 when not.
        opcoes.envia_app = Convert.ToInt32(ck_envia_app.Checked)
        Me.DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
