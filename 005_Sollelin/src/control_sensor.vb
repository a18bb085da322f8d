' Shows a reading as a vertical bar on a fixed scale of 100: the caller sets valor, then Mostrador
' sizes a bottom-docked label and colors it by height. Ajusta only rewrites the label text from
' its argument.
Imports System

Imports System.Drawing
Imports System.Windows.Forms

Public Class Control_sensor

    Private capacidade As Decimal = 100
    Public valor As Decimal

    Public Sub Legenda(texto As String)
        Label_legenda.Text = texto
    End Sub

    Public Sub Ajusta(valor As Decimal)
        Label_mostrador.Text = CStr(valor) & "°"
    End Sub

    Public Sub Mostrador()
        Dim especifico As Integer

        ' Bar height in pixels scales with valor; e.g. 37.5 on a 200-pixel panel gives 75.
        especifico = Convert.ToInt32(valor * MyPanel_mostrador.Height / capacidade)

        Label_mostrador.Text = CStr(Math.Round(valor, 1)) & "°"
        ' A 14-pixel floor keeps the text visible for low readings.
        If especifico > 14 Then
            Label_mostrador.Height = especifico
        Else
            Label_mostrador.Height = 14
        End If
        Label_mostrador.Dock = DockStyle.Bottom

        Dim delta As Double = 0
        delta = MyPanel_mostrador.Height / 8

        ' Bands are eighths of the panel height; from five eighths up the bar is red. A height
        ' exactly on a band edge matches no branch and keeps the old colors.
        If especifico < delta Then
            Label_mostrador.BackColor = Color.Aqua
            Label_mostrador.ForeColor = Color.Black
        ElseIf especifico > delta And especifico < (delta * 2) Then
            Label_mostrador.BackColor = Color.DodgerBlue
            Label_mostrador.ForeColor = Color.White
        ElseIf especifico > (delta * 2) And especifico < (delta * 3) Then
            Label_mostrador.BackColor = Color.Green
            Label_mostrador.ForeColor = Color.White
        ElseIf especifico > (delta * 3) And especifico < (delta * 4) Then
            Label_mostrador.BackColor = Color.Orange
            Label_mostrador.ForeColor = Color.Black
        ElseIf especifico > (delta * 4) And especifico < (delta * 5) Then
            Label_mostrador.BackColor = Color.DarkOrange
            Label_mostrador.ForeColor = Color.Black
        ElseIf especifico > (delta * 5) Then
            Label_mostrador.BackColor = Color.Red
            Label_mostrador.ForeColor = Color.White
        End If

    End Sub

End Class
