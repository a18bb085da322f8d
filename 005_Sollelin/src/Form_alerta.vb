''' <summary>
''' Small alert dialog that shows an icon chosen by the caller and closes with a result: OK from
''' Button_sinconizar, Cancel from Button_fehcar_tudo.
''' </summary>
Public Class Form_alerta
    Public MDI1 As MDI

    Private Sub Form_alerta_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub

    Public Sub Set_Icone(icone As tortaren._Icones)


        Dim Icone_ As String = icone.ToString
        ' The enum member's name is used as the resource key, so each member needs a resource of
        ' the same name; an unmatched name yields Nothing and an empty picture.
        PictureBox1.Image = My.Resources.ResourceManager.GetObject(Icone_)

    End Sub

    Private Sub bt_fechar_Click(sender As Object, e As EventArgs) Handles bt_fechar.Click
        ' No result is set here, so a modal caller receives Cancel, the same as
        ' Button_fehcar_tudo.
        Me.Close()

    End Sub

    Private Sub Button_sinconizar_Click(sender As Object, e As EventArgs) Handles Button_sinconizar.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Form_alerta_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs on every activation, so the theme is reapplied each time the form regains focus.
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)

        End If
    End Sub

    Private Sub Button_fehcar_tudo_Click(sender As Object, e As EventArgs) Handles Button_fehcar_tudo.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Form_alerta_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave


    End Sub
End Class
