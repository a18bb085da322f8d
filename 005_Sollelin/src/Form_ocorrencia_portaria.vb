''' <summary>
''' Widens the window and fills its registration panel with a new Control_morador on request, and
''' re-applies the color theme on each activation while the tema_cores setting is 1.
''' </summary>
Public Class Form_ocorrencia_portaria
    Private Sub Form_ocorrencia_portaria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Sub abre_cadastro_morador()
        Me.Width = 883
        MyPanel_cadastro.Visible = True
        Dim NewForm As New Control_morador
        NewForm.Name = "Morador1"
        ' Fill docking makes the new control take the whole panel area.
        NewForm.Dock = DockStyle.Fill
        MyPanel_cadastro.Controls.Add(NewForm)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub

    Private Sub Form_ocorrencia_portaria_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' This runs on every activation, not only at load, so the theme is applied again each time
        ' the window regains focus.
        If My.Settings.tema_cores = 1 Then
            Dim load_css As New Tema_layout
            load_css.AplayThemeControl(Me)
        End If
    End Sub
End Class
