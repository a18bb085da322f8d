''' <summary>
''' Collects connection details for a new server (description, host, data port, HTTP port, user and
''' password) in a modal dialog. The confirm button checks that each field is filled and closes the
''' form with Yes; the other button closes it with Cancel. Ticking the automatic-login box first
''' asks for consent, then opens a separate login dialog whose values are copied into the public
''' credential fields. The theme is applied whenever the form is activated.
''' </summary>
Public Class Form_new_server

    ''' <summary>
    ''' These are public so code outside the form can set or read them; inside the form they change
    ''' only when the login dialog returns OK.
    ''' </summary>
    Public usuario As String
    Public senha As String

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Only the first empty field, in this order, gets focus and a yellow background per click,
        ' and the form stays open until all six are filled.
        If txt_descricao.Text = "" Then
            txt_descricao.Focus()
            txt_descricao.BackColor = Color.LightYellow
        ElseIf txt_host.Text = "" Then
            txt_host.Focus()
            txt_host.BackColor = Color.LightYellow
        ElseIf txt_porta_dados.Text = "" Then
            txt_porta_dados.Focus()
            txt_porta_dados.BackColor = Color.LightYellow
        ElseIf txt_porta_http.Text = "" Then
            txt_porta_http.Focus()
            txt_porta_http.BackColor = Color.LightYellow
        ElseIf TextBox_usuario.Text = "" Then
            TextBox_usuario.Focus()
            TextBox_usuario.BackColor = Color.LightYellow
        ElseIf TextBox_senha.Text = "" Then
            TextBox_senha.Focus()
            TextBox_senha.BackColor = Color.LightYellow
        Else
            ' Setting DialogResult closes a modal form, and the caller of ShowDialog receives Yes,
            ' not OK.
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub CheckBox_login_autmatico_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_login_autmatico.CheckedChanged

    End Sub

    ''' <summary>
    ''' Click fires after the box has toggled, so Checked holds the new state, and unchecking runs
    ''' no prompt.
    ''' </summary>
    Private Sub CheckBox_login_autmatico_Click(sender As Object, e As EventArgs) Handles CheckBox_login_autmatico.Click

        If CheckBox_login_autmatico.Checked Then
            Dim style As MsgBoxStyle
            ' DefaultButton2 makes No the default button, so pressing Enter declines.
            style = MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2
            Dim msg As String = ""

            msg = msg & "Ao ativar a função de Login Automático, seus dados de acesso, usuário e senha ficam armazenados, ainda será possível logar com outros usuários, bastando apenas limpar os campos usuário e senha."
            msg = msg & System.Environment.NewLine
            msg = msg & System.Environment.NewLine
            msg = msg & "Recomendamos que só use esta opção quando o computador é de uso pessoal,(ou só você tem acesso a ele), ou quando é protegido por senha, o que impede que terceiros possam utilizar suas credenciais para, (salvar, alterar, controlar, ativar ou desativar diapositivos e sistemas de alarmes dos clientes monitorados pelo TORTAREN)."
            msg = msg & System.Environment.NewLine
            msg = msg & System.Environment.NewLine
            msg = msg & "Ao clicar em continuar você concorda e assumi toda e qualquer responsabilidade resultantes ou decorrentes, pelo uso indevido de seus dados, ao ignorar a recomendação, sobre o uso pessoal do computador ou da segurança do mesmo."


            Dim resultado As MsgBoxResult = MsgBox(msg, style, "Termo de Uso e Responsabilidade")

            'Resposta: Yes
            If resultado = MsgBoxResult.Yes Then

                Dim Form_lg = New Form_dados_login
                Form_lg.UsernameTextBox.Text = Me.usuario
                Form_lg.PasswordTextBox.Text = Me.senha

                ' Any result other than OK keeps the previous credentials and unticks the box.
                If Form_lg.ShowDialog() = DialogResult.OK Then
                    Me.usuario = Form_lg.UsernameTextBox.Text
                    Me.senha = Form_lg.PasswordTextBox.Text

                Else
                    ' Setting Checked in code raises CheckedChanged, whose handler is empty, but
                    ' not Click, so the consent prompt does not run again.
                    CheckBox_login_autmatico.Checked = False
                End If

            Else
                'Resposta: No
                CheckBox_login_autmatico.Checked = False

            End If


        End If

    End Sub

    Private Sub Form_new_server_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' This runs on every activation, so the theme is applied again each time the form regains
        ' focus while the setting equals 1.
        If My.Settings.tema_cores = 1 Then
            Dim tm As New Tema_layout
            tm.AplayThemeControl(Me)
        End If

    End Sub
End Class
