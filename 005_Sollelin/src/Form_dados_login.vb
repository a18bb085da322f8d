''' <summary>
''' Login-data dialog: OK accepts only when both username and password text are non-empty, otherwise
''' it shows a warning and stays open; on success it sets DialogResult to OK for the caller. Cancel
''' just closes. Each activation reapplies Tema_layout when the tema_cores setting is 1.
''' </summary>
Public Class Form_dados_login

    Public _MDI As Form_new_server

    Private Sub bt_ok_Click(sender As Object, e As EventArgs) Handles bt_ok.Click
        If UsernameTextBox.Text = "" Or PasswordTextBox.Text = "" Then
            MsgBox("Digite um usuario e uma senha válidos!")
            Exit Sub
        Else
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub Form_dados_login_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim layout_tema As Tema_layout
            layout_tema = New Tema_layout
            layout_tema.AplayThemeControl(Me)
        End If
    End Sub

    Private Sub Form_dados_login_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

End Class
