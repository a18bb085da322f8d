''' <summary>
''' Edits a fiscal comment held in the shared `Dados_` row, which the host must assign before
''' `configurar`, `salvar` or any typing. `configurar` loads the text and re-enables advancing only
''' when the row's `comentario_fisc` flag is 1. The first keystroke sets that flag, so `salvar` then
''' copies the text back. If the completion box is checked, `salvar` sets status 12 and `concluida`
''' 1 and raises `Log`. `Voltar` and `Avancar` hand the host this screen's code 11 plus the target
''' screen.
''' </summary>
Public Class Control_comentario_fiscal
    Public MDI_ As MDI
    Public Dados_ As DataRow
    Public tela_origem As Integer
    Public Delegate Sub Avancar_(tela_origem As Integer, status As Integer)
    Public Delegate Sub Erro_(log_ As String)
    Public Delegate Sub Voltar_(tela_origem As Integer, status As Integer)
    Public Delegate Sub log_(log_ As String)
    Public Event Avancar As Avancar_
    Public Event Voltar As Voltar_
    Public Event Log As Erro_
    Public Event _Erro As Erro_
    Private Delegate Sub log_sistema(entrada As String)
    Private DT_motivos As DataTable
    Private ID_cliente As Integer
    Sub New()
        InitializeComponent()
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControlSimple(Me)
        End If

    End Sub

    Private Sub Button_voltar_Click(sender As Object, e As EventArgs) Handles Button_voltar.Click
        ' Sends `tela_origem` as the status argument, so the host returns to whichever screen
        ' opened this one.
        RaiseEvent Voltar(11, tela_origem)

    End Sub

    Private Sub Button_avancar_Click(sender As Object, e As EventArgs) Handles Button_avancar.Click
        If ck_concluida.Checked = False Then
            salvar()
            RaiseEvent Avancar(11, 10)
        End If
    End Sub

    Private Sub ck_concluida_CheckedChanged(sender As Object, e As EventArgs) Handles ck_concluida.CheckedChanged
        If ck_concluida.Checked Then
            ' Checking completion blocks advancing, so `Button_avancar_Click` only saves and
            ' advances while the box is unchecked.
            Button_avancar.Enabled = False
        Else
            Button_avancar.Enabled = True
        End If
    End Sub

    Public Sub configurar()
        If Dados_("comentario_fisc") = 1 Then
            TextBox_comentario.Text = Dados_("comentario_fiscal")
        End If

        If Dados_("comentario_fisc") = 1 Then
            ck_concluida.Checked = False
            Button_avancar.Enabled = True
        End If
    End Sub

    Public Function salvar() As Boolean
        If Dados_("comentario_fisc") = 1 Then
            Dados_("comentario_fiscal") = TextBox_comentario.Text
        End If
        If ck_concluida.Checked Then
            Dados_("status") = 12
            Dados_("concluida") = 1
            RaiseEvent Log("Ocorrencia foi finalizada!")
        End If
        Return True
    End Function


    Private Sub TextBox_comentario_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox_comentario.KeyUp
        ' Marks the row as having a comment, so `salvar` and a later `configurar` copy the text.
        If Dados_("comentario_fisc") = 0 Then
            Dados_("comentario_fisc") = 1
        End If
    End Sub


End Class
