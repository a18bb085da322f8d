' Provides the visitor step of an occurrence workflow as a WinForms user control. It reads and
' writes columns of the shared `DataRow` `Dados_` and reports to its host only through events.
' `configurar` needs `Dados_` set first and pre-checks the arrival/exit radios from stored flags.
' Checking either radio opens a visitor search when none is selected, and the chosen visitor is
' copied into `Dados_`, announced through `_Set_Visitante_Selecionado` and shown. The forward
' button stores the flags and raises `Avancar` with screen 6 and a status code per option, while
' back raises `Voltar`.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.SqlServer.Server
Imports Sollelin.Modelos.Portaria
Imports Microsoft.Web.WebView2
Imports WebEye.Controls.WinForms.StreamPlayerControl
Imports System.Drawing.Imaging

Public Class Control_ocorrencia_visitante

    Public Dados_ As DataRow
    Public MDI_ As MDI
    Public Dados_Cliente As DataRow
    Public tela_origem As Integer
    Public VisitanteSelecionado As visitante
    ''' <summary>
    ''' Screen bounds minus 150 px, read once per instance and used as the target box in
    ''' `exibe_foto`; a 1920x1080 primary screen gives 1770x930.
    ''' </summary>
    Dim MaxLargura As Long = Screen.PrimaryScreen.Bounds.Width - 150
    Dim MaxAltura As Long = Screen.PrimaryScreen.Bounds.Height - 150

    Public Sub New()
        ' Essa chamada é exigida pelo designer.
        InitializeComponent()


        'APLICAR TEMA VISUAL
        If My.Settings.tema_cores = 1 Then
            ' The theme is applied after `InitializeComponent` so the controls it restyles already
            ' exist, and only when the `tema_cores` setting is 1.
            Dim _tema As New Tema_layout
            _tema.AplayThemeControlSimple(Me)
        End If
    End Sub


    'evento avancar/finalizar e incluir informações
    Public Delegate Sub Avancar_(tela_origem As Integer, status As Integer)
    ''' <summary>
    ''' `Avancar` and `Voltar` carry a screen number and a status code; `Log` uses the single-string
    ''' `Erro_` signature.
    ''' </summary>
    Public Delegate Sub Voltar_(tela_origem As Integer, status As Integer)
    Public Delegate Sub Erro_(log_ As String)
    Public Delegate Sub log_(log_ As String)
    Public Delegate Sub Set_Visitante_Selecionado(_VisitanteSelecionado As visitante)

    Public Event Avancar As Avancar_
    Public Event Voltar As Voltar_
    Public Event Log As Erro_
    Public Event _Erro As Erro_
    Public Event _Set_Visitante_Selecionado As Set_Visitante_Selecionado


    ''' <summary>
    ''' Setting `Checked` here fires the matching `CheckedChanged` handler, so with no visitor yet
    ''' selected this can open the search dialog and also shows `Panel_opcoes`.
    ''' </summary>
    Public Sub configurar()

        If Dados_("saida_assistida") = 1 Then
            Radio_saida.Checked = True
        End If

        If Dados_("chegada_assistida") = 1 Then
            Radio_chegada.Checked = True
        End If

    End Sub

    Private Sub Carrega_Visitante()

        ' Requires `VisitanteSelecionado` to be set; callers reach here only after a dialog
        ' returned OK.
        Label_nome.Text = VisitanteSelecionado.nome

        ' `foto` is used as a flag; `foto_data` holds the picture as base64 text.
        If VisitanteSelecionado.foto Then
            Dim foto As Image = Base64ToImage(VisitanteSelecionado.foto_data)

            PictureBox2.SizeMode = PictureBoxSizeMode.Zoom
            exibe_foto(foto, PictureBox2)
        End If

        RaiseEvent Log("Visitante identificado, " & VisitanteSelecionado.nome & ", destino " & VisitanteSelecionado.destino)
    End Sub


    Private Function NewTabPicture(ByVal nome As String, ByVal _imagem As Image) As TabPage


        Dim PictureBox_ As PictureBox = New System.Windows.Forms.PictureBox()
        PictureBox_.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        PictureBox_.Dock = System.Windows.Forms.DockStyle.Fill
        PictureBox_.Image = My.Resources.Resources.perfil_usuario
        PictureBox_.Location = New System.Drawing.Point(0, 0)
        PictureBox_.Name = "PictureBox_" + nome
        PictureBox_.Size = New System.Drawing.Size(236, 301)
        PictureBox_.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        PictureBox_.TabIndex = 0
        PictureBox_.TabStop = False

        Dim NewTabPage_ As TabPage = New System.Windows.Forms.TabPage()
        NewTabPage_.Controls.Add(PictureBox_)
        NewTabPage_.Location = New System.Drawing.Point(4, 4)
        NewTabPage_.Name = "NewTabPage_" + nome
        NewTabPage_.Size = New System.Drawing.Size(236, 301)
        NewTabPage_.TabIndex = 0
        NewTabPage_.Text = nome
        NewTabPage_.UseVisualStyleBackColor = True

        exibe_foto(_imagem, PictureBox_)
        Return NewTabPage_

    End Function

    'transforma base64 em imagem
    Public Function Base64ToImage(base64string As String) As Image
        Dim image_ As Image
        Dim _MemoryStream As MemoryStream = New System.IO.MemoryStream()
        ' Spaces are turned back into `+`, which base64 text loses when passed through URL or form
        ' encoding; `Convert.FromBase64String` still throws `FormatException` on other invalid
        ' input.
        Dim string_ = base64string.Replace(" ", "+")
        Dim imageBytes As Byte() = Convert.FromBase64String(string_)

        _MemoryStream = New System.IO.MemoryStream(imageBytes)

        ' The stream is left open because GDI+ needs it for the image's lifetime.
        image_ = System.Drawing.Image.FromStream(_MemoryStream)
        Return image_
    End Function

    'carrega imagens
    Public Sub exibe_foto(imagem_ As Image, _PictureBox As PictureBox)

        ' Only images taller than 1024 px get a size computed; what the user sees is scaled by the
        ' picture box's `SizeMode`, set to `Zoom` by the callers.
        If imagem_.Size.Height > 1024 Then
            Dim NewSize As Size = NovoTamanho(imagem_.Size, New Size(CInt(MaxLargura), CInt(MaxAltura)))
        End If

        _PictureBox.Image = imagem_

    End Sub

    'setar tamanho da imagem
    Private Function NovoTamanho(Original As Size, Nova As Size) As Size
        Dim Tam As Size
        ' `Relac` is height/width. Portrait images (>1) fit the target height: 800x1600 into
        ' 1770x930 gives `Relac` 0.5 after swapping, so the result is 465x930. Landscape images
        ' fit the width: 1600x800 gives 1770x885.
        Dim Relac As Decimal = (Original.Height * 100) / Original.Width / 100
        If Relac > 1 Then
            Relac = (Original.Width * 100) / Original.Height / 100
            Tam.Height = Nova.Height
            Tam.Width = Nova.Height * Relac
        Else
            Tam.Width = Nova.Width
            Tam.Height = Nova.Width * Relac
        End If
        Return Tam
    End Function

    ''''''''''''''''''''''''''''''''''''''''''''
    'eventos'

    Private Sub Button_avancar_Click(sender As Object, e As EventArgs) Handles Button_avancar.Click
        ' The first checked option wins. Success saves but raises no `Avancar`. Contact stores the
        ' flags and raises status 1; police 0, fire 2, vehicle 4. The comment checkbox (10) is
        ' reached only when no outcome radio is checked.
        If Radio_sucesso.Checked = True Then
            salvar()
        ElseIf radio_contato_cliente.Checked = True Then
            salvar_contato()
            RaiseEvent Avancar(6, 1)
        ElseIf radio_policia.Checked = True Then
            RaiseEvent Avancar(6, 0)
        ElseIf Radio_incendio.Checked = True Then
            RaiseEvent Avancar(6, 2)
        ElseIf radio_vtr.Checked = True Then
            RaiseEvent Avancar(6, 4)
        ElseIf ck_incluir_comentario.Checked Then
            RaiseEvent Avancar(6, 10)
        Else
            MsgBox("Selecione uma das opções para continuar!", MsgBoxStyle.Exclamation, "TORTAREN - Ocorrências")
        End If
        ' Runs on every branch, including the warning, marking the row `Unchanged` so later change
        ' tracking does not see these edits.
        Dados_.AcceptChanges()
    End Sub

    Private Sub Button_voltar_Click(sender As Object, e As EventArgs) Handles Button_voltar.Click
        ' Goes back to screen 4, passing the screen this step was opened from as the status.
        RaiseEvent Voltar(4, tela_origem)
    End Sub

    Public Function salvar() As Boolean

        ' Nothing is written unless `ck_concluida` is checked. Concluding sets `concluida` to 1
        ' and `status` to 12. The result is `True` either way.
        If ck_concluida.Checked Then
            If Radio_saida.Checked Then
                Dados_("saida_assistida") = 1
            End If

            If Radio_chegada.Checked Then
                Dados_("chegada_assistida") = 1
            End If

            Dados_("concluida") = 1
            Dados_("status") = 12

            Dados_.AcceptChanges()
            RaiseEvent Log("Ocorência foi finalizada!")
        End If

        Return True

    End Function

    ''' <summary>
    ''' Stores only the arrival/exit flags, without concluding the occurrence; flags are set to 1
    ''' but never cleared.
    ''' </summary>
    Public Function salvar_contato() As Boolean

        If Radio_saida.Checked Then
            Dados_("saida_assistida") = 1
        End If

        If Radio_chegada.Checked Then
            Dados_("chegada_assistida") = 1
        End If

        Dados_.AcceptChanges()
        Return True

    End Function

    Private Sub Radio_chegada_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_chegada.CheckedChanged
        ' Log and panel run even when the search dialog is cancelled and no visitor is chosen.
        If Radio_chegada.Checked Then
            If VisitanteSelecionado Is Nothing Then
                Buscar_visitante()
            End If


            RaiseEvent Log("Visitante, entrada autorizada pelo morador!")
            Panel_opcoes.Visible = True
        End If
    End Sub

    Private Sub Radio_saida_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_saida.CheckedChanged
        If Radio_saida.Checked Then

            If VisitanteSelecionado Is Nothing Then
                Buscar_visitante()
            End If

            RaiseEvent Log("Visitante, saida permitida!")
            Panel_opcoes.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Refusal needs no visitor, so no search is opened.
    ''' </summary>
    Private Sub Radio_nao_autorizado_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nao_autorizado.CheckedChanged
        If Radio_nao_autorizado.Checked Then
            RaiseEvent Log("Visitante, não autorizado!")
            Panel_opcoes.Visible = True
        End If
    End Sub

    Private Sub Button_add_visitante_Click(sender As Object, e As EventArgs) Handles Button_add_visitante.Click
        ' The new-visitor form gets the occurrence row and `MDI_`; only an OK result changes
        ' anything here.
        Dim form As New Form_add_visitante
        form.Dados_Ocorrencia_ = Dados_
        form.MDI_ = MDI_
        Dim dr As DialogResult = form.ShowDialog()

        If dr = DialogResult.OK Then
            VisitanteSelecionado = form._NewVisitante

            'atualizar filtros e tela
            Dados_("visitante") = VisitanteSelecionado.eqf
            Dados_("prestador") = VisitanteSelecionado.prestador
            Dados_("id_visitante_prestador") = VisitanteSelecionado.id
            Dados_("id_usuario_ctrl_acesso") = VisitanteSelecionado.id_usuario
            RaiseEvent _Set_Visitante_Selecionado(VisitanteSelecionado)
            Carrega_Visitante()
        End If
    End Sub

    Private Sub Button_buscar_morador_Click(sender As Object, e As EventArgs) Handles Button_buscar_morador.Click
        Buscar_visitante()
    End Sub

    Private Sub Buscar_visitante()
        Dim form As New Form_busca_visitante
        ' `id_cliente` limits the search to this occurrence's client; `CInt` throws if the column
        ' is null.
        form.ID_Cliente = CInt(Dados_("id_cliente"))
        form.MDI_ = MDI_
        Dim dr As DialogResult = form.ShowDialog()

        If dr = DialogResult.OK Then
            VisitanteSelecionado = form._Visitante

            'atualizar filtros e tela
            Dados_("visitante") = VisitanteSelecionado.eqf
            Dados_("prestador") = VisitanteSelecionado.prestador
            Dados_("id_visitante_prestador") = VisitanteSelecionado.id
            Dados_("id_usuario_ctrl_acesso") = VisitanteSelecionado.id_usuario
            RaiseEvent _Set_Visitante_Selecionado(VisitanteSelecionado)
            Carrega_Visitante()
        End If
    End Sub

    Private Sub Radio_sucesso_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_sucesso.CheckedChanged
        ' Success forces the occurrence to be concluded and locks the checkboxes. Unchecking it
        ' clears `ck_concluida` again and re-enables the forward button.
        If Radio_sucesso.Checked Then
            ck_incluir_comentario.Enabled = False
            ck_concluida.Enabled = False
            ck_concluida.Checked = True
            Button_avancar.Enabled = False
        Else
            ck_incluir_comentario.Enabled = True
            ck_concluida.Enabled = True
            ck_concluida.Checked = False
            Button_avancar.Enabled = True
        End If
    End Sub

    Private Sub radio_contato_cliente_CheckedChanged(sender As Object, e As EventArgs) Handles radio_contato_cliente.CheckedChanged
        ' Other outcomes only lock or unlock the checkboxes and leave their checked state as it
        ' was, so a box ticked earlier stays ticked.
        If radio_contato_cliente.Checked Then
            ck_incluir_comentario.Enabled = False
            ck_concluida.Enabled = False
        Else
            ck_incluir_comentario.Enabled = True
            ck_concluida.Enabled = True
        End If
    End Sub

    Private Sub radio_vtr_CheckedChanged(sender As Object, e As EventArgs) Handles radio_vtr.CheckedChanged
        If radio_vtr.Checked Then
            ck_incluir_comentario.Enabled = False
            ck_concluida.Enabled = False
        Else
            ck_incluir_comentario.Enabled = True
            ck_concluida.Enabled = True
        End If
    End Sub

    Private Sub Radio_incendio_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_incendio.CheckedChanged
        If Radio_incendio.Checked Then
            ck_incluir_comentario.Enabled = False
            ck_concluida.Enabled = False
        Else
            ck_incluir_comentario.Enabled = True
            ck_concluida.Enabled = True
        End If
    End Sub

    Private Sub radio_policia_CheckedChanged(sender As Object, e As EventArgs) Handles radio_policia.CheckedChanged
        If radio_policia.Checked Then
            ck_incluir_comentario.Enabled = False
            ck_concluida.Enabled = False
        Else
            ck_incluir_comentario.Enabled = True
            ck_concluida.Enabled = True
        End If
    End Sub
End Class
