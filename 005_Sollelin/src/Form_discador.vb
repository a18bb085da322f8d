''' <summary>
''' Janela do discador (MDI.discador): liga do ramal do operador para o número pelo script de
''' discagem do servidor (clicktocall) e mostra o resultado.
''' </summary>
Public Class Form_discador
    Private _ligacao As New clicktocall

    Private Sub Form_discador_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub

    Public Sub discador(numero As String)
        lbl_numero.Text = numero
        lbl_status.Text = "Discando..."
        lbl_status.Refresh()

        Dim retorno As String = _ligacao.disca_telefone_estacao_cliente(numero)

        ' Falha: "Erro: ..." do script ou do call2phone, "Discador - RequestDados: ..." da requisição.
        If retorno.StartsWith("Erro:") Or retorno.StartsWith("Discador - RequestDados:") Then
            lbl_status.ForeColor = Color.DarkRed
            lbl_status.Text = retorno
        Else
            lbl_status.Text = "Atenda o Ramal " & tortaren.UserConfig.telefonia_numero_ramal
        End If
    End Sub

    Private Sub bt_fechar_Click(sender As Object, e As EventArgs) Handles bt_fechar.Click
        Close()
    End Sub
End Class
