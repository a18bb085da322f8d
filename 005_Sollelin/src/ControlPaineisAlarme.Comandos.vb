' Builds the alarm panel tree and the panel commands for this user control. Menu click handlers
' read the parameters stored in the clicked item's Tag and raise _enviar_comando_tcp with a text
' command. Other helpers turn area and zone status codes into image-list indexes and captions, and
' turn a second count into a day/hour/minute caption. CarregarAsync fills TreeView_areas from
' paineis_alarme and removes its own nodes if loading fails.
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ExplorerBand
Imports WebEye.Controls.WinForms.StreamPlayerControl

Partial Public Class ControlPaineisAlarme
    Inherits System.Windows.Forms.UserControl

    Private Sub _mnu_ativa_eletrificador_Click(sender As Object, e As EventArgs)
        Dim opt As ToolStripMenuItem = sender

        ' Tag must hold a parametros_mnu_comando set when the menu was built, because the command
        ' text is built entirely from it.
        Dim p_comando As parametros_mnu_comando = opt.Tag

        'dsm,part,n,senha;instância;reposta/silenciosa
        If p_comando.status = False Then
            RaiseEvent _enviar_comando_tcp("DSM," & p_comando.id_particao & ",N, " & p_comando.senha_master & ";" & p_comando.id_painel & ";REPOSTA")
        Else
            'arm,1,nrm,usuario;instância(ponto);reposta/silenciosa
            RaiseEvent _enviar_comando_tcp("ARM," & p_comando.id_particao & ",NRM," & p_comando.senha_master & ";" & p_comando.id_painel & ";REPOSTA")
        End If

    End Sub

    ''' <summary>
    ''' Returns an image index for an area node. 60 means conectada is not 2, and 66 means connected
    ''' but ativa_painel is False. 61–65 cover the matched status, alarme and pronta combinations.
    ''' Any other combination, such as status 1 with pronta False, keeps 0.
    ''' </summary>
    Private Function icone_status_area_vulcano(conectada As Integer, ativa_painel As Boolean, status As Integer, alarme As Boolean, auto_arme As Boolean, pronta As Boolean) As Integer
        '101 - modelo antigo

        Dim cod As Integer = 0

        If conectada = 2 Then
            If ativa_painel = True Then
                If status = 0 And alarme = False And pronta = True Then
                    cod = 61
                ElseIf status = 0 And alarme = True And pronta = True Then
                    cod = 62
                ElseIf status = 1 And alarme = True And pronta = True Then
                    cod = 63
                ElseIf status = 1 And alarme = False And pronta = True Then
                    cod = 64

                ElseIf status = 0 And alarme = False And pronta = False Then
                    cod = 65

                End If

            Else
                cod = 66
            End If
        Else
            cod = 60
        End If

        Return cod

    End Function

    ''' <summary>
    ''' A zone's image index depends on status and on whether tipo is 14 or 15, which uses the 67–73
    ''' image set instead of 74–79. For example, ativa -1, tipo 14 and status 1 give 68.
    ''' </summary>
    Private Function converte_codigo_imagem_zona_vulcano(ativa As Integer, tipo As Integer, status As Integer, alarme As Integer) As Integer

        Dim cod As Integer = 74

        ' -1 is the Integer value of VB True. Any other value of ativa returns 79 directly.
        If ativa = -1 Then
            If status = 0 Then 'normal
                If tipo = 14 Or tipo = 15 Then
                    cod = 67
                Else
                    cod = 74
                End If
            ElseIf status = 1 Then 'alarme
                If tipo = 14 Or tipo = 15 Then
                    cod = 68
                Else
                    cod = 75
                End If
            ElseIf status = 2 Then 'desabilitada
                If tipo = 14 Or tipo = 15 Then
                    cod = 69
                Else
                    cod = 76
                End If
            ElseIf status = 3 Then 'sem comunicação
                If tipo = 14 Or tipo = 15 Then
                    cod = 71
                Else
                    cod = 77
                End If
            ElseIf status = 4 Then
                ' For other zone types, status 4 shares index 76 with status 2.
                If tipo = 14 Or tipo = 15 Then
                    cod = 70
                Else
                    cod = 76
                End If
            ElseIf status = 5 Then 'teste
                If tipo = 14 Or tipo = 15 Then
                    cod = 72
                Else
                    cod = 78
                End If
            ElseIf status = 6 Then 'não utilizada
                If tipo = 14 Or tipo = 15 Then
                    cod = 73
                Else
                    cod = 79
                End If
            End If

            ' A status outside 0–6 still returns the starting value 74.
            Return cod
        Else
            Return 79 'não utilizada
        End If


    End Function


    ''' <summary>
    ''' Only status chooses the caption. Negative values or values above 6 fall through to "não
    ''' utilizada".
    ''' </summary>
    Public Function converte_legenda_zona_vulcano(ativa As Integer, tipo As Integer, status As Integer, alarme As Integer) As String
        If status = 0 Then 'normal
            Return "Normal"
        ElseIf status = 1 Then 'alarme
            Return "em Alarme"
        ElseIf status = 2 Then 'desabilitada
            Return "Desabelitada"
        ElseIf status = 3 Then 'sem comunicação
            Return "Sem Comunicação"
        ElseIf status = 4 Then
            Return "Parcialmente desabilitado"
        ElseIf status = 5 Then 'teste
            Return "em Teste"
        ElseIf status = 6 Then 'não utilizada
            Return "não utilizada"
        Else
            Return "não utilizada"
        End If

    End Function

    Private Sub _mnu_vulcano_logar_Click(sender As Object, e As EventArgs)
        Dim opt As ToolStripMenuItem = sender

        Dim p_comando As parametros_mnu_comando = opt.Tag

        'dsm,part,n,senha;instância;reposta/silenciosa

        RaiseEvent _enviar_comando_tcp("LOGAR," & p_comando.id_particao & ",N, " & p_comando.senha_master & ";" & p_comando.id_painel & ";REPOSTA")

    End Sub

    Private Sub _mnu_vulcano_alarme_geral_Click(sender As Object, e As EventArgs)
        Dim opt As ToolStripMenuItem = sender

        Dim p_comando As parametros_mnu_comando = opt.Tag

        'dsm,part,n,senha;instância;reposta/silenciosa

        RaiseEvent _enviar_comando_tcp("ALARMEGERAL," & p_comando.id_particao & ",N, " & p_comando.senha_master & ";" & p_comando.id_painel & ";REPOSTA")
    End Sub

    Private Sub _mnu_vulcano_silenciar_Click(sender As Object, e As EventArgs)
        Dim opt As ToolStripMenuItem = sender

        Dim p_comando As parametros_mnu_comando = opt.Tag

        'dsm,part,n,senha;instância;reposta/silenciosa

        RaiseEvent _enviar_comando_tcp("SILENCIAR," & p_comando.id_particao & ",N, " & p_comando.senha_master & ";" & p_comando.id_painel & ";REPOSTA")
    End Sub

    ''' <summary>
    ''' Formats a duration given in seconds. For example, 90061 gives "1 dia, 1h 1m". Below one day
    ''' the text starts with a space, as in " 0h 5m". Seconds are always dropped.
    ''' </summary>
    Private Function converte_segundos(tempo As Long) As String

        ' The TimeSpan constructor takes Integer seconds, so larger values return an empty string
        ' instead of being converted.
        If tempo > Int32.MaxValue Then
            Return "" 'valor muito alto
        End If

        Dim total_tempo As TimeSpan = New TimeSpan(0, 0, tempo)

        Dim txt_tempo As String = ""
        If total_tempo.Days = 1 Then
            txt_tempo = total_tempo.Days & " dia,"
        End If

        If total_tempo.Days > 1 Then
            txt_tempo = total_tempo.Days & " dia(s),"
        End If

        Dim converte_tempo As String = txt_tempo & " " & total_tempo.Hours & "h " & total_tempo.Minutes & "m"

        Return converte_tempo

    End Function


    Public Sub Aguarda_Pulso_PGM(tempo_pulso As Integer)
    End Sub

    ''' <summary>
    ''' Holds the client id, panel id, master password and one PGM for a PGM command.
    ''' </summary>
    Private Class _parametros_comando_pgm
        Property id_cliente As Integer
        Property id_painel As Integer
        Property senha_master As String
        Property _pgm As Modelos._Cliente_novo.Pgm_
    End Class

    ''' <summary>
    ''' Holds the client id, panel id, master password and the list of zones used for an anulação.
    ''' </summary>
    Private Class _parametros_aplica_anulacao
        Property id_cliente As Integer
        Property id_painel As Integer
        Property senha_master As String
        Property _zonas As List(Of Modelos._Cliente_novo.Zona_)
    End Class

    ''' <summary>
    ''' Stored in each command menu item's Tag. status selects arm (True) or disarm (False) in
    ''' _mnu_ativa_eletrificador_Click.
    ''' </summary>
    Private Class parametros_mnu_comando
        Property id_particao As Integer
        Property id_cliente As Integer
        Property id_painel As Integer
        Property senha_master As String
        Property status As Boolean
    End Class

    Public Async Function CarregarAsync() As Task(Of Boolean)

        ' Records the node count before loading so that the Catch block can remove only the nodes
        ' this call added.
        Dim total_nos_inicial As Integer = Me.TreeView_areas.Nodes.Count

        Try

            ' BeginUpdate stops redrawing during the bulk add, and the Finally block always pairs
            ' it with EndUpdate.
            Me.TreeView_areas.BeginUpdate()

            If paineis_alarme.Count > 0 Then

                ' Panels are awaited one at a time, so tree nodes follow the order of
                ' paineis_alarme.
                For Each p In paineis_alarme

                    ' Panels with tipo_mod_ip 2 and jfl_modelo "85" are built by
                    ' CarregaAreasCliente_Incendio. All others are built by CriaNo_Painel_Alarme.
                    If p.tipo_mod_ip = 2 And p.jfl_modelo = "85" Then

                        Me.TreeView_areas.Nodes.Add(Await CarregaAreasCliente_Incendio(p))

                    Else
                        Me.TreeView_areas.Nodes.Add(Await CriaNo_Painel_Alarme(p))
                    End If
                Next
            Else
                ' With no panels, a single placeholder node is shown using image 66, the same
                ' index used for an inactive panel.
                Dim NoSemPaineis As New TreeNode

                NoSemPaineis.Name = "PainelOff"


                NoSemPaineis.Text = "Nenhum Painel de Alarme"
                NoSemPaineis.ImageIndex = 66
                NoSemPaineis.SelectedImageIndex = 66

                NoSemPaineis.ToolTipText = "Nenhum painel de alarme cadastrado para mostrar!"

                Me.TreeView_areas.Nodes.Add(NoSemPaineis)

            End If

            Return True

        Catch ex As Exception

            ' Removes nodes from the end until the count matches the starting count, so nodes that
            ' existed before the call are kept.
            While Me.TreeView_areas.Nodes.Count > total_nos_inicial
                Me.TreeView_areas.Nodes.RemoveAt(Me.TreeView_areas.Nodes.Count - 1)
            End While
            Return False

        Finally

            Me.TreeView_areas.EndUpdate()

        End Try

    End Function

End Class
