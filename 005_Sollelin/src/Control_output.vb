''' <summary>
''' A two-state switch whose picture and caption color show the value in valor: on shows
''' Toggle_on_64 on red, off shows Toggle_off_64 on dark red. Carrega sets the state from code, and
''' a click flips it.
''' </summary>
Public Class Control_output
    Public valor As Boolean


    Public Sub Legenda(ByVal texto As String)
        Label_legenda.Text = texto
    End Sub
    ''' <summary>
    ''' Use this rather than assigning valor directly, because assigning valor alone leaves the
    ''' picture and color unchanged.
    ''' </summary>
    Public Sub Carrega(ByVal _valor As Boolean)
        If _valor = True Then
            PictureBox_bt.BackgroundImage = My.Resources.Toggle_on_64
            Label_legenda.BackColor = Color.Red
            valor = True
        ElseIf _valor = False Then
            PictureBox_bt.BackgroundImage = My.Resources.Toggle_off_64
            Label_legenda.BackColor = Color.DarkRed
            valor = False
        End If
    End Sub

    Private Sub PictureBox_bt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox_bt.Click
        ' The click inverts valor, so true becomes false with the off look.
        If valor = True Then
            PictureBox_bt.BackgroundImage = My.Resources.Toggle_off_64
            Label_legenda.BackColor = Color.DarkRed
            valor = False
        ElseIf valor = False Then
            PictureBox_bt.BackgroundImage = My.Resources.Toggle_on_64
            Label_legenda.BackColor = Color.Red
            valor = True
        End If

    End Sub
End Class
