' Edits a customer comment held in a shared DataRow and reports navigation back to the host
' through the Voltar, Avancar and Log events. The host assigns Dados_ (and tela_origem) before
' calling configurar. Typing sets the row's comentario_cli flag to 1, and only when that flag is 1
' is comentario_cliente loaded into the box or written back by salvar.
Imports System.Data.SqlClient
Imports System.Management
Imports System.Net.Mail
Imports System.Windows
Imports Newtonsoft.Json

Public Class Control_comentario_cliente
    Public MDI_ As MDI
    ''' <summary>
    ''' Row shared with the host; its comentario_cli value (0 or 1) gates loading and saving of
    ''' comentario_cliente.
    ''' </summary>
    Public Dados_ As DataRow
    Public tela_origem As Integer
    Public Delegate Sub Avancar_(tela_origem As Integer, status As Integer)
    Public Delegate Sub Erro_(log_ As String)
    Public Delegate Sub Voltar_(tela_origem As Integer, status As Integer)
    Public Delegate Sub log_(log_ As String)
    Private Delegate Sub log_sistema(entrada As String)
    Public Event Avancar As Avancar_
    Public Event Voltar As Voltar_
    Public Event Log As Erro_
    Private DT_motivos As DataTable
    Private ID_cliente As Integer

    Event _Erro As Erro_
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        If My.Settings.tema_cores = 1 Then
            Dim TMP_tema As New Tema_layout
            TMP_tema.AplayThemeControlSimple(Me)
        End If
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Button_voltar_Click(sender As Object, e As EventArgs) Handles Button_voltar.Click
        ' Raises Voltar with 12 and the tela_origem value the host assigned.
        RaiseEvent Voltar(12, tela_origem)
    End Sub

    Private Sub Button_avancar_Click(sender As Object, e As EventArgs) Handles Button_avancar.Click
        ' When the completion box is checked the click does nothing; otherwise the text is saved
        ' and Avancar is raised with 12 and 5.
        If ck_concluida.Checked = True Then
        ElseIf ck_concluida.Checked = False Then
            salvar()
            RaiseEvent Avancar(12, 5)
        End If


    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox_comentario.TextChanged
        Button_avancar.Enabled = Not ck_concluida.Checked
        ' Checks for Nothing, unlike the KeyUp handler, so text changes before a record is
        ' assigned do not fail.
        If Dados_ IsNot Nothing AndAlso Dados_("comentario_cli") = 0 Then
            Dados_("comentario_cli") = 1
        End If

    End Sub

    Private Sub ck_concluida_CheckedChanged(sender As Object, e As EventArgs) Handles ck_concluida.CheckedChanged
        If ck_concluida.Checked = False Then
            Button_avancar.Enabled = True
        Else
            Button_avancar.Enabled = False
        End If
    End Sub

    Public Sub configurar()
        ' With a flag of 0 the text box and checkbox keep their current state.
        If Dados_("comentario_cli") = 1 Then
            TextBox_comentario.Text = Dados_("comentario_cliente")
        End If
        If Dados_("comentario_cli") = 1 Then
            ck_concluida.Checked = False
            Button_avancar.Enabled = True
        End If

    End Sub

    Public Function salvar() As Boolean
        If Dados_("comentario_cli") = 1 Then
            Dados_("comentario_cliente") = TextBox_comentario.Text
        End If
        ' Completion writes status 12 and concluida 1 into the row; the function returns True in
        ' every case.
        If ck_concluida.Checked = True Then
            Dados_("status") = 12
            Dados_("concluida") = 1
            RaiseEvent Log("Ocorrencia foi finalizada!")
        End If
        Return True
    End Function

    Private Sub TextBox_comentario_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox_comentario.KeyUp
        If Dados_("comentario_cli") = 0 Then
            Dados_("comentario_cli") = 1
        End If
    End Sub
End Class
