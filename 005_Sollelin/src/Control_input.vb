Public Class Control_input


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Replaces the designer's "Saida 1" caption with "Entrada" plus the number.
    ''' </summary>
    Public Sub Legenda(entrada As String, descricao As String)
        Label_status.Text = "Entrada " & entrada
        Label_legenda.Text = descricao
    End Sub

    ''' <summary>
    ''' Both states are shaded green, True lighter.
    ''' </summary>
    Public Sub Carrega(_valor As Boolean)

        If _valor = True Then

            Label_status.BackColor = Color.Green
        ElseIf _valor = False Then
            Label_status.BackColor = Color.DarkGreen
        End If

    End Sub
End Class
