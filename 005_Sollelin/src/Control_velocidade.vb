Imports System

Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' Speed gauge of the tracker panel, beside Control_tanque and Control_sensor.
''' </summary>
Public Class Control_velocidade

    ''' <summary>
    ''' Full scale of the gauge in Km/h.
    ''' </summary>
    Private capacidade As Decimal = 200
    Public valor As Decimal

    Public Sub Legenda(texto As String)
        Label_legenda.Text = texto
    End Sub

    Public Sub Mostrador()
        Dim especifico As Integer

        ' Example: 100 Km/h on a panel 181 high gives 100*181/200 = 90.5, stored as 90.
        especifico = Convert.ToInt32(valor * MyPanel_mostrador.Height / capacidade)

        Label_mostrador.Text = CStr(Math.Round(valor, 0))
        If especifico > 14 Then
            Label_mostrador.Height = especifico
        Else
            Label_mostrador.Height = 14
        End If
        Label_mostrador.Dock = DockStyle.Bottom

        ' Green up to half of the scale, orange up to three quarters, red above.
        Dim delta As Double = MyPanel_mostrador.Height / 4

        If especifico <= (delta * 2) Then
            Label_mostrador.BackColor = Color.Green
            Label_mostrador.ForeColor = Color.White
        ElseIf especifico <= (delta * 3) Then
            Label_mostrador.BackColor = Color.DarkOrange
            Label_mostrador.ForeColor = Color.Black
        Else
            Label_mostrador.BackColor = Color.Red
            Label_mostrador.ForeColor = Color.White
        End If

    End Sub

End Class
