''' <summary>
''' Resident step (tela 6) of the occurrence record and the resident panel of
''' Form_ocorrencia_portaria: finds the resident among the client's users, shows the phones and
''' reports the chosen follow-up through Avancar, with the codes of the visitor step.
''' </summary>
Public Class Control_morador

    Public Dados_ As DataRow
    Public MDI_ As MDI
    Public Dados_Cliente As DataRow
    ''' <summary>
    ''' Only the start step (-1) opens this one, so Voltar returns there unless the host says
    ''' otherwise.
    ''' </summary>
    Public tela_origem As Integer = -1
    Public MoradorSelecionado As Modelos._Cliente_novo.Usuario

    Private moradores As New List(Of Modelos._Cliente_novo.Usuario)

    Public Delegate Sub Avancar_(tela_origem As Integer, status As Integer)
    Public Delegate Sub Voltar_(tela_origem As Integer, status As Integer)
    Public Delegate Sub log_(log_ As String)

    Public Event Avancar As Avancar_
    Public Event Voltar As Voltar_
    Public Event Log As log_
    Public Event _Erro As log_

    Public Sub New()
        InitializeComponent()

        If My.Settings.tema_cores = 1 Then
            Dim _tema As New Tema_layout
            _tema.AplayThemeControlSimple(Me)
        End If
    End Sub

    ''' <summary>
    ''' Dados_ (with id_cliente) and MDI_ must be set first. The users come from the client's record
    ''' on the server.
    ''' </summary>
    Public Async Sub configurar()

        If Dados_("chegada_assistida") = 1 Then Radio_chegada.Checked = True
        If Dados_("saida_assistida") = 1 Then Radio_saida.Checked = True

        Dim cliente As Modelos._Cliente_novo = Await MDI_.GetCliente(CInt(Dados_("id_cliente")))
        If cliente.codigo = 200 Then
            If cliente.dados.Usuarios IsNot Nothing Then moradores = cliente.dados.Usuarios
            Filtrar(txt_parametro_busca_usuarios.Text)
        Else
            lbl_status_busca_usuario.Text = cliente.mensagem
            RaiseEvent _Erro(cliente.mensagem)
        End If

    End Sub

    ''' <summary>
    ''' Shows the users whose name or apartment contains the text, ignoring case.
    ''' </summary>
    Private Sub Filtrar(texto As String)
        grid_usuarios.Rows.Clear()
        For Each u In moradores
            If texto = "" OrElse (u.nome & " " & u.apartamento).ToUpper.Contains(texto.ToUpper) Then
                grid_usuarios.Rows.Add(u.id, u.apartamento, u.nome, u.funcao)
            End If
        Next
        lbl_status_busca_usuario.Text = grid_usuarios.Rows.Count & " morador(es)"
    End Sub

    Private Sub txt_parametro_busca_usuarios_TextChanged(sender As Object, e As EventArgs) Handles txt_parametro_busca_usuarios.TextChanged
        Filtrar(txt_parametro_busca_usuarios.Text)
    End Sub

    Private Sub grid_usuarios_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_usuarios.CellClick
        If e.RowIndex = -1 Then Exit Sub

        Dim id As Integer = CInt(grid_usuarios.Rows(e.RowIndex).Cells(0).Value)
        MoradorSelecionado = moradores.First(Function(u) u.id = id)
        Dados_("id_usuario_ctrl_acesso") = id
        Label_nome.Text = MoradorSelecionado.nome

        grid_telefones_usuario.Rows.Clear()
        If MoradorSelecionado.telefones IsNot Nothing Then
            For Each t In MoradorSelecionado.telefones
                grid_telefones_usuario.Rows.Add(t.descricao, t.numero)
            Next
        End If

        RaiseEvent Log("Morador identificado, " & MoradorSelecionado.nome & ", apto " & MoradorSelecionado.apartamento)
    End Sub

    Private Sub Radio_chegada_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_chegada.CheckedChanged
        If Radio_chegada.Checked Then RaiseEvent Log("Morador, chegada assistida!")
    End Sub

    Private Sub Radio_saida_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_saida.CheckedChanged
        If Radio_saida.Checked Then RaiseEvent Log("Morador, saida assistida!")
    End Sub

    Private Sub Button_avancar_Click(sender As Object, e As EventArgs) Handles Button_avancar.Click
        ' Codes as in the visitor step: 1 client contact, 0 authorities, 2 fire, 4 VTR, 10 comment
        ' only.
        If Radio_chegada.Checked Then Dados_("chegada_assistida") = 1
        If Radio_saida.Checked Then Dados_("saida_assistida") = 1

        If radio_contato_cliente.Checked Then
            RaiseEvent Avancar(6, 1)
        ElseIf radio_policia.Checked Then
            RaiseEvent Avancar(6, 0)
        ElseIf Radio_incendio.Checked Then
            RaiseEvent Avancar(6, 2)
        ElseIf radio_vtr.Checked Then
            RaiseEvent Avancar(6, 4)
        ElseIf radio_comentario.Checked Then
            RaiseEvent Avancar(6, 10)
        Else
            MsgBox("Selecione uma das opções para continuar!", MsgBoxStyle.Exclamation, "TORTAREN - Ocorrências")
        End If
    End Sub

    Private Sub Button_voltar_Click(sender As Object, e As EventArgs) Handles Button_voltar.Click
        RaiseEvent Voltar(6, tela_origem)
    End Sub

End Class
