''' <summary>
''' Dialog that returns OK only once the observation text reaches 25 characters; shorter text shows
''' a warning and keeps it open, while cancelling closes it without setting OK.
''' </summary>
Public Class Form_observacao
    Private Sub Form_observacao_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub bt_confirma_Click(sender As Object, e As EventArgs) Handles bt_confirma.Click
        If TextBox_observacao.Text.Length < 25 Then
            MsgBox("É obrigatório digitar uma observação ou justificativa!")
        Else

            Me.DialogResult = DialogResult.OK
            Me.Close()

        End If
    End Sub

    Private Sub bt_cancela_Click(sender As Object, e As EventArgs) Handles bt_cancela.Click
        Me.Close()
    End Sub


End Class
