Public Class Form_erro_conexao
    ''' <summary>
    ''' The main window that stopped its timer and hid itself before opening this dialog.
    ''' </summary>
    Public MDI1 As MDI

    Private Sub bt_reconectar_Click(sender As Object, e As EventArgs) Handles bt_reconectar.Click
        ' Brings the main window back and restarts the timer it stopped.
        MDI1.Show()
        MDI1.Timer1.Enabled = True
        Me.DialogResult = DialogResult.Retry
        Me.Close()
    End Sub

    Private Sub bt_sair_Click(sender As Object, e As EventArgs) Handles bt_sair.Click
        Environment.Exit(0)
    End Sub

    Private Sub Form_erro_conexao_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub
End Class
