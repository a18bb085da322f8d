' Shows a tank level as a vertical bar: the caller sets Capacidade and valor, then Mostrador sizes
' a bottom-docked label and colors it from red when low to green when high.
Imports System

Imports System.Drawing
Imports System.Windows.Forms

Public Class Control_tanque

    Public Capacidade As Decimal
    Public valor As Decimal

    Public Sub Legenda(texto As String)
        Label_legenda.Text = texto
    End Sub


    Public Sub Mostrador()
        Dim especifico As Integer

        ' Capacidade must be nonzero or the Decimal division throws; e.g. 40 of 80 on a 200-pixel
        ' panel gives a 100-pixel bar.
        especifico = Convert.ToInt32(valor * MyPanel_mostrador.Height / Capacidade)

        Label_mostrador.Text = CStr(Math.Round(valor, 1)) & "L"
        If especifico > 14 Then
            Label_mostrador.Height = especifico
        Else
            Label_mostrador.Height = 14
        End If
        Label_mostrador.Dock = DockStyle.Bottom

        Dim delta As Double = 0
        delta = MyPanel_mostrador.Height / 4

        ' Bands are quarters of the panel height; only a height exactly at three quarters matches
        ' no branch and keeps the old colors.
        If especifico < delta Then
            Label_mostrador.BackColor = Color.Red
            Label_mostrador.ForeColor = Color.White

        ElseIf especifico < (delta * 2) Then
            Label_mostrador.BackColor = Color.OrangeRed
            Label_mostrador.ForeColor = Color.Black
        ElseIf especifico < (delta * 3) Then
            Label_mostrador.BackColor = Color.DarkOrange
            Label_mostrador.ForeColor = Color.Black
        ElseIf especifico > (delta * 3) Then
            Label_mostrador.BackColor = Color.Green
            Label_mostrador.ForeColor = Color.White
        End If

    End Sub

End Class
