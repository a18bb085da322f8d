Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json

''' <summary>
''' Lets the operator pick one of the saved servers, copies its connection settings into shared
''' globals and checks that the server answers before the dialog returns OK. Load and the Servidores
''' button both fill the combo box from the JSON list in My.Settings.config_servers. OK writes the
''' globals first, because ConsultaVersao reads host_servidor and the API credentials from them. If
''' the reply carries a higher release number, the update alert is shown before the dialog closes.
''' </summary>
Public Class Form_seleciona_servidor

    Public MDI_ As MDI

    ''' <summary>
    ''' The servers saved by Form_add_servidor in My.Settings.config_servers.
    ''' </summary>
    Dim Servidores As New List(Of parametros_servidor)

    Public Sub add_log_(texto As String)
        txt_log.AppendText(texto & Environment.NewLine)
    End Sub

    Private Sub Form_seleciona_servidor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        carrega_servidores()
    End Sub

    Sub carrega_servidores()

        Dim list As String = My.Settings.config_servers
        Servidores = New List(Of parametros_servidor)
        ' Same rule as Form_add_servidor: two characters or fewer ("" or "[]") is an empty list.
        If list.Length > 2 Then
            Servidores = JsonConvert.DeserializeObject(Of List(Of parametros_servidor))(list)
        End If

        ComboBox_servidores.Items.Clear()
        For Each servidor In Servidores
            ' Each item shows text such as "Loja - srv01:9000" and keeps the whole server object
            ' in Value, which the OK handler casts back.
            ComboBox_servidores.Items.Add(New Modelos.ComboboxItem With {.Text = servidor.descricao & " - " & servidor.host & ":" & servidor.porta_dados, .Value = servidor})
        Next

        If ComboBox_servidores.Items.Count > 0 Then
            ' Preselecting the first server lets OK work without the operator choosing.
            ComboBox_servidores.SelectedIndex = 0
        Else
            add_log_("Nenhum servidor cadastrado, clique em Servidores para adicionar.")
        End If

    End Sub

    Private Sub bt_servidores_Click(sender As Object, e As EventArgs) Handles bt_servidores.Click
        Using form As New Form_add_servidor
            ' Form_add_servidor returns OK after Salvar or after restoring a backup.
            If form.ShowDialog(Me) = DialogResult.OK Then
                carrega_servidores()
            End If
        End Using
    End Sub

    Private Async Sub bt_ok_Click(sender As Object, e As EventArgs) Handles bt_ok.Click

        If ComboBox_servidores.SelectedIndex = -1 Then
            MsgBox("Selecione um servidor!")
            Exit Sub
        End If

        Dim servidor As parametros_servidor = CType(ComboBox_servidores.SelectedItem, Modelos.ComboboxItem).Value

        ' These globals must be set before ConsultaVersao runs, since it builds the URL and the
        ' Authorization header from them.
        IP_servidor = servidor.host
        host_servidor = servidor.host & ":" & servidor.porta_dados
        host_servidor_http = "http://" & servidor.host & ":" & servidor.porta_http
        api_usuario = servidor.usuario
        api_senha = servidor.senha
        login_automatico = servidor.login_automatico
        login_usuario = servidor.sistema_usuario
        login_senha = servidor.sistema_senha

        ' The button stays disabled while the request is awaited, so a second click cannot start
        ' another request.
        bt_ok.Enabled = False
        add_log_("Conectando em " & host_servidor & "...")
        Dim versao As Modelos.resposta_versao = Await ConsultaVersao()
        bt_ok.Enabled = True

        ' ConsultaVersao does not throw. A failure comes back as codigo 501 with the exception
        ' message, so this one check covers both network errors and non-200 replies.
        If versao.codigo <> 200 OrElse versao.dados Is Nothing Then
            add_log_("Falha ao conectar: " & versao.mensagem)
            Exit Sub
        End If
        add_log_("Servidor conectado, versão da estação disponível: " & versao.dados.versao)

        ' The server's version is compared the way Main keeps the station's one: its digits
        ' without the dots.
        Dim release_servidor As Integer
        ' For example, "1.2.10" becomes 1210 and is compared with release_atualizacao. A version
        ' that is not all digits after removing the dots skips the alert.
        If Integer.TryParse(versao.dados.versao.Replace(".", ""), release_servidor) AndAlso release_servidor > release_atualizacao Then
            Dim alerta_update As New Form_alerta_update
            alerta_update.Label_titulo.Text = versao.dados.CompanyName & " - " & versao.dados.ProductName
            alerta_update.Label_nova_versao.Text = "Nova versão " & versao.dados.versao & " (instalada: " & My.Application.Info.Version.ToString & ")"
            alerta_update.Label_nota.Text = versao.mensagem
            ' Update starts update.exe and ends the station; the other button carries on.
            alerta_update.ShowDialog(Me)
        End If

        ' Setting DialogResult closes the modal dialog and returns OK to the caller.
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Async Function ConsultaVersao() As Task(Of Modelos.resposta_versao)
        Try

            Dim rota_versao As String = "http://" + host_servidor + "/api/v3/versao/"

            Dim httpRequest_ As HttpWebRequest = CType(WebRequest.Create(New Uri(rota_versao)), HttpWebRequest)
            httpRequest_.Method = "GET"
            httpRequest_.ContentType = "Application/json"
            ' Basic authentication: the Base64 of "usuario:senha", encoded with the system default
            ' encoding.
            httpRequest_.Headers("Authorization") = "Basic " + Convert.ToBase64String(Encoding.Default.GetBytes(api_usuario & ":" & api_senha))
            ' GetResponse is synchronous, so the UI waits here. An HTTP error status raises a
            ' WebException, which the Catch turns into the 501 result.
            Dim httpResponse_ As HttpWebResponse = CType(httpRequest_.GetResponse(), HttpWebResponse)

            Dim content_response_ As New StreamReader(httpResponse_.GetResponseStream)
            Dim resposta As String = Await content_response_.ReadToEndAsync()

            Return JsonConvert.DeserializeObject(Of Modelos.resposta_versao)(resposta)

        Catch ex As Exception
            Dim _dados As New Modelos.resposta_versao
            _dados.codigo = 501
            _dados.mensagem = ex.Message
            Return _dados
        End Try
    End Function

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub Form_seleciona_servidor_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The theme is applied on every activation, but only when tema_cores is 1.
        If My.Settings.tema_cores = 1 Then
            Dim layout_tema As New Tema_layout
            layout_tema.AplayThemeControl(Me)
        End If
    End Sub

End Class
