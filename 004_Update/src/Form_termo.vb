Public Class Form_termo

    Private Sub bt_aceitar_Click(sender As Object, e As EventArgs) Handles bt_aceitar.Click
        ' Aceito: Form1 segue com a atualizacao
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt_recusar_Click(sender As Object, e As EventArgs) Handles bt_recusar.Click
        ' Recusado: Form1 encerra sem atualizar
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
