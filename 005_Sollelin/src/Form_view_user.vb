Imports System.IO
Imports System.Net.Http
Imports Newtonsoft.Json

''' <summary>
''' Shows one user's record in a form: CarregaUsuario sends the id held in _Usuario to
''' ConsultaUsuarioAsync, which GETs the user over HTTP with Basic authentication and deserializes
''' the JSON reply. On a reply code of 200, _Usuario is replaced by the returned data and
''' LoadUsuario fills the labels, the status icons with their tooltips, and the photo tabs. Photos
''' arrive as base64 text, which Base64ToImage decodes and NewTabPicture wraps in a tab page.
''' _Usuario must be set before CarregaUsuario or LoadUsuario runs. Failures are logged through
''' tortaren via Me.Invoke, and the form is left unfilled.
''' </summary>
Public Class Form_view_user
    ''' <summary>
    ''' Screen size minus a 150-pixel margin, read once when the form is created; on a 1920x1080
    ''' screen this is 1770 by 930. It is the target box passed to NovoTamanho.
    ''' </summary>
    Private MaxLargura As Long = Screen.PrimaryScreen.Bounds.Width - 150
    Private MaxAltura As Long = Screen.PrimaryScreen.Bounds.Height - 150
    Public MDI_ As MDI
    Public _Usuario As Modelos._Cliente_novo.Usuario

    Private Sub Form_view_user_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The theme is applied only when the saved setting is exactly 1. Any other value keeps the
        ' designer colours.
        If My.Settings.tema_cores = 1 Then
            Dim temas As New Tema_layout
            temas.AplayThemeControl(Me)
        End If
    End Sub

    Private Sub Form_view_user_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles Me.GiveFeedback

    End Sub

    ''' <summary>
    ''' Spaces are turned back into '+' so that base64 text whose '+' signs became spaces, as
    ''' form-URL encoding does, still decodes. Bad base64 throws FormatException, and non-image
    ''' bytes make Image.FromStream throw. The stream is not disposed because GDI+ needs it open for
    ''' as long as the image lives.
    ''' </summary>
    Function Base64ToImage(ByVal base64string As String) As Image
        Dim img As Image
        Dim stream As New MemoryStream
        Dim base64String_ As String = base64string.Replace(" ", "+")
        Dim bytes As Byte() = Convert.FromBase64String(base64String_)

        stream = New MemoryStream(bytes)
        img = Image.FromStream(stream)
        Return img
    End Function

    ''' <summary>
    ''' The PictureBox starts with the default profile resource, which is replaced only when an
    ''' image is given. So a tab built with Nothing shows that placeholder. Zoom mode scales
    ''' whatever image ends up in the box to fit the tab.
    ''' </summary>
    Private Function NewTabPicture(ByVal nome As String, ByVal _imagem As Image) As TabPage

        Dim PictureBox1 As New PictureBox

        PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        PictureBox1.Dock = DockStyle.Fill
        PictureBox1.Image = My.Resources.Resources.perfil_usuario
        PictureBox1.Location = New System.Drawing.Point(0, 0)
        PictureBox1.Name = "PictureBox_" & nome
        PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        PictureBox1.TabIndex = 0
        PictureBox1.TabStop = False
        Dim NewTabPage As New TabPage
        NewTabPage.Controls.Add(PictureBox1)
        NewTabPage.Location = New System.Drawing.Point(4, 4)
        NewTabPage.Name = "NewTabPage_" & nome
        NewTabPage.Size = New System.Drawing.Size(236, 301)
        NewTabPage.TabIndex = 0
        NewTabPage.Text = nome
        NewTabPage.UseVisualStyleBackColor = True

        If _imagem IsNot Nothing Then
            exibe_foto(_imagem, PictureBox1)
        End If

        Return NewTabPage
    End Function

    Private Sub LoadImagens()
        ' Outcome: if usar_facial_perfil is False, a Perfil tab (placeholder when there is no
        ' foto) is added, plus a Facial tab when facial is set. If it is True, only a Facial tab
        ' is added, when facial is set. If neither foto nor facial is set, no tab is added at all.
        If _Usuario.foto = True Or _Usuario.facial = True Then

            If _Usuario.usar_facial_perfil = False Then
                If _Usuario.foto = True Then
                    Dim _image As Image
                    _image = Base64ToImage(_Usuario.foto_data)
                    TabControl1.TabPages.Add(NewTabPicture("Perfil", _image))
                Else
                    TabControl1.TabPages.Add(NewTabPicture("Perfil", Nothing))
                End If
                If _Usuario.facial = True Then
                    Dim _image As Image
                    _image = Base64ToImage(_Usuario.facial_data)
                    TabControl1.TabPages.Add(NewTabPicture("Facial", _image))
                End If
            Else
                If _Usuario.facial = True Then
                    Dim _image As Image
                    _image = Base64ToImage(_Usuario.facial_data)
                    TabControl1.TabPages.Add(NewTabPicture("Facial", _image))
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Uses the same tab rules as LoadImagens but without its outer check, so a user with no photos
    ''' still gets a placeholder Perfil tab. Tabs are appended without clearing, so each call adds
    ''' more tabs.
    ''' </summary>
    Public Sub LoadUsuario()
        Dim tooltip1 As New ToolTip()

        If _Usuario.usar_facial_perfil = False Then
            If _Usuario.foto = True Then
                Dim _image As Image
                _image = Base64ToImage(_Usuario.foto_data)
                TabControl1.TabPages.Add(NewTabPicture("Perfil", _image))
            Else
                TabControl1.TabPages.Add(NewTabPicture("Perfil", Nothing))
            End If
            If _Usuario.facial = True Then
                Dim _image As Image
                _image = Base64ToImage(_Usuario.facial_data)
                TabControl1.TabPages.Add(NewTabPicture("Facial", _image))
            End If
        Else
            If _Usuario.facial = True Then
                Dim _image As Image
                _image = Base64ToImage(_Usuario.facial_data)
                TabControl1.TabPages.Add(NewTabPicture("Facial", _image))
            End If
        End If

        Label_nome.Text = _Usuario.nome
        Label_nome_completo.Text = _Usuario.nome_completo
        Label_funcao.Text = _Usuario.funcao
        Label_endereco.Text = _Usuario.endereco_completo
        ' Each icon is changed only in the "on" case. In the "off" case the image set in the
        ' designer stays and only the tooltip text differs.
        If _Usuario.recebe_notificacao = True Then
            Picture_notificacao.Image = My.Resources.Resources.notificacao_32_on
            tooltip1.SetToolTip(Picture_notificacao, "Notificações ativadas para este usuário!")
        Else
            tooltip1.SetToolTip(Picture_notificacao, "Notificações desativadas para este usuário!")
        End If
        If _Usuario.recebe_sms = True Then
            Picture_sms.Image = My.Resources.Resources.sms_32_on
            tooltip1.SetToolTip(Picture_sms, "Envio de SMS ativado para este usuário!")
        Else
            tooltip1.SetToolTip(Picture_sms, "Envio de SMS desativado para este usuário!")
        End If
        If _Usuario.acesso_pagina = True Then
            Picture_my_protection.Image = My.Resources.Resources.my_protection_32_on
            tooltip1.SetToolTip(Picture_my_protection, "Acesso ao my Protection ativado!")
        Else
            tooltip1.SetToolTip(Picture_my_protection, "Acesso ao my Protection desativado!")
        End If
        Label_data_nascimento.Text = "Data Nasc.: " & _Usuario.data_nascimento
        Label_cpf.Text = "CPF:" & _Usuario.CPF
        Label_rg.Text = "RG: " & _Usuario.RG
        Label_cnh.Text = "CNH: " & _Usuario.CNH & " " & _Usuario.CNH_CAT
        Label_observacao.Text = _Usuario.observacao

    End Sub

    Public Sub exibe_foto(ByVal imagem_ As Image, ByVal _PictureBox As PictureBox)
        If imagem_.Size.Height > 1024 Then
            Dim novo_tamanho As Size = NovoTamanho(imagem_.Size, New Size(MaxLargura, MaxAltura))
        End If
        _PictureBox.Image = imagem_
    End Sub
    ''' <summary>
    ''' Scales Original so that its longer side fills the matching side of Nova, keeping the aspect
    ''' ratio. For example, 800x1200 gives a ratio of 1.5, then 800/1200 = 0.667, so against
    ''' 1770x930 the result is 620x930. For 1600x900 the ratio is 0.5625, giving 1770x996, which is
    ''' rounded when assigned to the Integer height. A zero width makes the Double division
    ''' infinite, and converting that to Decimal throws.
    ''' </summary>
    Private Function NovoTamanho(ByVal Original As Size, ByVal Nova As Size) As Size
        Dim proporcao As Decimal = ((Original.Height * 100) / Original.Width) / 100
        Dim ret As New Size
        If proporcao > 1 Then
            proporcao = ((Original.Width * 100) / Original.Height) / 100
            ret.Height = Nova.Height
            ret.Width = (Nova.Height * proporcao)
        Else
            ret.Width = Nova.Width
            ret.Height = (Nova.Width * proporcao)
        End If
        NovoTamanho = ret
    End Function

    Private Sub bt_cancela_Click(sender As Object, e As EventArgs) Handles bt_cancela.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Matches the Sub(String) signature of the tortaren log methods so that they can be passed to
    ''' Me.Invoke.
    ''' </summary>
    Private Delegate Sub log_sistema(ByVal entrada As String)
    ''' <summary>
    ''' Never throws to the caller. A non-success status or any exception is logged and yields a
    ''' new, empty _RespostaUsuario, so CarregaUsuario decides only by its codigo. HTTP errors go to
    ''' log_local, and exceptions go to Log_atividades.
    ''' </summary>
    Private Async Function ConsultaUsuarioAsync(ByVal id As Integer) As Task(Of Modelos._RespostaUsuario)
        Dim url As String = String.Format("http://{0}/API/v2/cliente/usuarios/{1}", tortaren.host_servidor, id)
        Using cliente As HttpClient = New HttpClient
            Try
                Dim response As HttpResponseMessage
                cliente.DefaultRequestHeaders.Clear()
                ' The Basic scheme sends base64 of "user:password", encoded here with the system
                ' default text encoding.
                cliente.DefaultRequestHeaders.Add("Authorization", "Basic " & System.Convert.ToBase64String(System.Text.Encoding.Default.GetBytes("API_USER:API_PASSWORD")))
                cliente.DefaultRequestHeaders.Add("Accept", "application/json")
                response = Await cliente.GetAsync(url)
                If response.IsSuccessStatusCode = True Then
                    Dim responseBody As String = Await response.Content.ReadAsStringAsync()
                    Dim post As Modelos._RespostaUsuario = JsonConvert.DeserializeObject(Of Modelos._RespostaUsuario)(responseBody)
                    Return post
                Else
                    Me.Invoke(New log_sistema(AddressOf tortaren.log_local), String.Format("Consulta Usuario Async {0}ERRO HTTP: {1}", Environment.NewLine, response.StatusCode))
                    Return New Modelos._RespostaUsuario
                End If
            Catch ex As Exception
                Me.Invoke(New log_sistema(AddressOf tortaren.Log_atividades), String.Format("Consulta Usuario Async {0}ERRO: {1}", Environment.NewLine, ex.Message))
                Return New Modelos._RespostaUsuario
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Async Sub is fire-and-forget, so callers cannot await it. The Try here catches failures that
    ''' would otherwise escape the method. The whole _Usuario object is replaced by the server's
    ''' dados before LoadUsuario reads it.
    ''' </summary>
    Public Async Sub CarregaUsuario()
        Try
            Dim post As Modelos._RespostaUsuario = Await ConsultaUsuarioAsync(_Usuario.id)
            If post.codigo = 200 Then
                _Usuario = post.dados
                LoadUsuario()
            Else
                Me.Invoke(New log_sistema(AddressOf tortaren.log_local), String.Format("Carrega Usuario{0}ERRO Servidor: {1}", Environment.NewLine, post.mensagem))
            End If

        Catch ex As Exception
            Me.Invoke(New log_sistema(AddressOf tortaren.Log_atividades), String.Format("Carrega Usuario{0}ERRO: {1}", Environment.NewLine, ex.Message))
        End Try
    End Sub

End Class
