''' <summary>
''' Plain dialog whose close button is its only action; on activation it applies the color theme
''' when tema_cores is 1.
''' </summary>
Public Class Form_erro

    Private Sub bt_fechar_Click(sender As Object, e As EventArgs) Handles bt_fechar.Click
        Me.Close()
    End Sub

    Private Sub Form_erro_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub
End Class
