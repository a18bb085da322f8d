' Drives one step of an operator's occurrence flow, reading and writing the shared DataRow Dados_,
' which must be assigned before configurar runs or the text box changes. Its two check boxes are
' kept mutually exclusive, and together they decide where Avancar sends the host. The Back button
' raises Voltar, and the Advance button saves through salvar and then raises Avancar. Both events
' pass 10 as this control's screen number.
Imports System.Data.OleDb
Public Class Control_comentario_operador
    Private Delegate Sub log_sistema(ByVal entrada As String)
    Public MDI_ As MDI
    Public Dados_ As System.Data.DataRow
    Public tela_origem As Integer
    'Declaração do procedimento de transferência
    Public Delegate Sub Avancar_(tela_origem As Integer, status As Integer)
    Public Delegate Sub Voltar_(tela_origem As Integer, status As Integer)
    Public Delegate Sub Erro_(log_ As String)
    Public Delegate Sub log_(log_ As String)
    Public Event Avancar As Avancar_
    Public Event Voltar As Voltar_
    Public Event Log As Erro_
    Public Event _Erro As Erro_
    Dim DT_motivos As DataTable
    Dim ID_cliente As Integer

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        If My.Settings.tema_cores = 1 Then
            Dim Temas As New Tema_layout
            Temas.AplayThemeControlSimple(Me)

        End If
        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Private Sub Button_voltar_Click(sender As Object, e As EventArgs) Handles Button_voltar.Click
        ' The second argument is the screen stored in tela_origem, so the host can return to
        ' whichever screen opened this one.
        RaiseEvent Voltar(10, tela_origem)


    End Sub

    Private Sub Button_avancar_Click(sender As Object, e As EventArgs) Handles Button_avancar.Click
        'valida salva dados
        If ck_comentario_cliente.Checked = True And ck_concluida.Checked = False Then
            salvar()
            RaiseEvent Avancar(10, 12)
        ElseIf ck_comentario_cliente.Checked = False And ck_concluida.Checked = True Then
            salvar()
            RaiseEvent Avancar(10, 5)
        End If


    End Sub

    Private Sub ck_comentario_cliente_CheckedChanged(sender As Object, e As EventArgs) Handles ck_comentario_cliente.CheckedChanged
        If ck_comentario_cliente.Checked = True Then
            ck_concluida.Checked = False
            Button_avancar.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Checking concluded clears the comment option and locks it, and it also disables Advance.
    ''' Unchecking unlocks the option but leaves Advance as it was.
    ''' </summary>
    Private Sub ck_ocorrencia_concluida_CheckedChanged(sender As Object, e As EventArgs) Handles ck_concluida.CheckedChanged
        If ck_concluida.Checked = True Then
            ck_comentario_cliente.Enabled = False
            ck_comentario_cliente.Checked = False
            Button_avancar.Enabled = False
        Else
            ck_comentario_cliente.Enabled = True
        End If
    End Sub

    Private Sub TextBox_comentario_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox_comentario.KeyUp
        'marca alteração no campo

        If Dados_.Item("comentario_op") = 0 Then
            Dados_.Item("comentario_op") = 1

        End If
    End Sub

    Private Sub TextBox_comentario_TextChanged(sender As Object, e As EventArgs) Handles TextBox_comentario.TextChanged
        If Dados_.Item("comentario_op") = 0 Then
            Dados_.Item("comentario_op") = 1

        End If
    End Sub

    Sub configurar()
        ' The saved text is restored only for rows already flagged, so opening an unflagged row
        ' leaves the box blank.
        If Dados_.Item("comentario_op") = 1 Then
            TextBox_comentario.Text = Dados_.Item("comentario_operador")
        End If

        If Dados_.Item("comentario_op") = 1 Then
            ck_comentario_cliente.Checked = True
            ck_concluida.Checked = False
            Button_avancar.Enabled = True
        End If
    End Sub

    Function salvar() As Boolean
        ' Returns True on every path, and raises Log only when the occurrence is marked concluded.
        If Dados_.Item("comentario_op") = 1 Then
            Dados_.Item("comentario_operador") = TextBox_comentario.Text
        End If

        If ck_concluida.Checked = True Then
            Dados_.Item("status") = 12
            Dados_.Item("concluida") = 1
            RaiseEvent Log("Ocorrencia foi finalizada!")

        End If

        Return True

    End Function


End Class
