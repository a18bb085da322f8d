''' <summary>
''' One day of an area's schedule in 144 ten-minute slots (index 0 is 00:00-00:10). The main window
''' sets each slot through CordIntervalo and then calls Carregar to draw them.
''' </summary>
Public Class AgendaControl

    ''' <summary>
    ''' Status per slot: 2 is an empty slot; 0 and 1 are the two kinds of period the server sends.
    ''' </summary>
    Private intervalos(143) As Integer

    Public Property CordIntervalo(i As Integer) As Integer
        Get
            Return intervalos(i)
        End Get
        Set(value As Integer)
            intervalos(i) = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()

        For i As Integer = 0 To 143
            intervalos(i) = 2
        Next

        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub

    ''' <summary>
    ''' Draws the slots as a bar under the hour marks, every other hour labelled. The picture
    ''' stretches the drawing when the control is resized.
    ''' </summary>
    Public Sub Carregar()
        Dim largura As Integer = Math.Max(Pic_agenda.Width, 144)
        Dim altura As Integer = Math.Max(Pic_agenda.Height, 20)
        Dim topo As Integer = 12
        Dim imagem As New Bitmap(largura, altura)

        Using g As Graphics = Graphics.FromImage(imagem)
            g.Clear(BackColor)

            For i As Integer = 0 To 143
                Dim x0 As Integer = i * largura \ 144
                Dim x1 As Integer = (i + 1) * largura \ 144
                Using pincel As New SolidBrush(CorIntervalo(intervalos(i)))
                    g.FillRectangle(pincel, x0, topo, x1 - x0, altura - topo)
                End Using
            Next

            Using caneta As New Pen(ForeColor), pincel_texto As New SolidBrush(ForeColor), fonte As New Font("Microsoft Sans Serif", 6.0!)
                For hora As Integer = 0 To 23
                    Dim x As Integer = hora * 6 * largura \ 144
                    g.DrawLine(caneta, x, topo - 2, x, altura)
                    If hora Mod 2 = 0 Then g.DrawString(hora.ToString("00"), fonte, pincel_texto, x, 0)
                Next
            End Using
        End Using

        Dim anterior As Image = Pic_agenda.Image
        Pic_agenda.Image = imagem
        If anterior IsNot Nothing Then anterior.Dispose()
    End Sub

    Private Function CorIntervalo(status As Integer) As Color
        Select Case status
            Case 0
                Return Color.Firebrick
            Case 1
                Return Color.ForestGreen
            Case 2
                Return Color.Gainsboro
            Case Else
                Return Color.Orange
        End Select
    End Function

End Class
