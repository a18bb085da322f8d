' Event handlers and icon helpers for the alarm-panel user control: a tree double-click that opens
' a zone's linked camera, context-menu handlers, and functions that turn panel, area, zone, PGM,
' fence and output states into image indexes or captions. Each menu handler gets its context from
' the clicked item's Tag, which may be a panel, a TreeNode whose own Tag holds parameters, or a
' parameter object. It then raises an event for the host to handle. Panel commands go through
' _enviar_comando_tcp as text shaped like "VERB,args,<senha_master>;<id_painel>;REPOSTA". Zone
' inhibition takes two steps: Anular and Normalizar only change zones and icons locally, and
' Aplicar later sends every active zone's state in one ANLR command.
Imports Newtonsoft.Json
Imports Sollelin.ControlPaineisAlarme.enviaCmdTCP
Imports Sollelin.ControlPaineisAlarme.timer_listview
Imports sollelin.tortaren

Partial Public Class ControlPaineisAlarme
    Inherits UserControl

    Private Sub TreeView_areas_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView_areas.NodeMouseDoubleClick
        Try

            ' An alarm zone's Tag is its Zona_ (the zone menus read it), a fire-panel zone's Tag is
            ' its _parametro_zona. Any exception in this block, including a Tag of the wrong type, is
            ' logged by the outer Catch instead of propagating.
            If e.Node.Level > 0 Then  '// secão, (area,particoes), partição =1
                ' //setor, (nó zonas), zona=2
                Dim tag_item = e.Node.Tag
                ' ParametroZona converts an alarm zone into the same _parametro_zona shape, so the
                ' camera code below handles both node kinds the same way.
                If TypeOf tag_item Is Modelos._Cliente_novo.Zona_ Then tag_item = ParametroZona(tag_item)

                ' The assignment relies on late-bound conversion. A Tag of any other type throws
                ' here, and the outer Catch logs it.
                Dim zona As _parametro_zona = tag_item

                ' Only a left double-click opens a camera. Other buttons fall through with no
                ' effect.
                If e.Button = MouseButtons.Left Then
                    ' A zone flagged with a camera but holding no camera object is reported to the
                    ' operator through the alert event instead of opening anything.
                    If zona.camera = True And zona._camera IsNot Nothing Then


                        Dim camera = zona._camera
                        ' The camera events are raised inside Me.Invoke, so handlers run on the
                        ' control's UI thread and the call blocks until they finish.
                        Me.Invoke(New Action(Sub()
                                                 ' With mosaic mode off, the first matching branch
                                                 ' picks a popup by transport. For example rtsp=True,
                                                 ' p2p=False, Ezcloud=False opens the RTMP popup even
                                                 ' if tcp is also True. A camera that matches none of
                                                 ' the branches, such as p2p=False with Ezcloud=True,
                                                 ' raises no event.
                                                 If My.Settings.cftv_masaico = False Then

                                                     If camera.rtsp = True And camera.p2p = False And camera.Ezcloud = False Then
                                                         RaiseEvent _Inicia_popup_RMTP(camera)
                                                     ElseIf camera.tcp = True And camera.p2p = False And camera.Ezcloud = False Then
                                                         RaiseEvent _Inicia_popup_TCP(camera)

                                                     ElseIf camera.p2p = True And camera.sdk = False And camera.Ezcloud = False Then

                                                         ' For a p2p camera without SDK, the web popup gets a
                                                         ' query string built from the camera id and a
                                                         ' "simple" template, plus the "live" mode.
                                                         Dim parametro As String = "?id=" & camera.id & "&template=simple"
                                                         RaiseEvent _Inicia_popup_web(camera.descricao, parametro, "live")
                                                     ElseIf camera.p2p = True And camera.sdk = True And camera.Ezcloud = False Then
                                                         RaiseEvent _Inicia_popup_sdk(camera.descricao, camera.id_dvr, camera.channel)
                                                     ElseIf camera.p2p = True And camera.sdk = True And camera.Ezcloud = True Then
                                                         RaiseEvent _Inicia_popup_Ezcloud(camera.descricao, camera.id_dvr, camera.channel, camera.qualidade)
                                                     End If
                                                 Else
                                                     ' With mosaic mode on, every branch raises
                                                     ' _Play_Camera with the same two arguments, so the
                                                     ' transport flags do not change what is sent here.
                                                     ' The first argument is the client's account and
                                                     ' trade name joined by a space.
                                                     Try
                                                         Dim parametro_central As String = DadosCliente.conta & " " & DadosCliente.nome_fantazia
                                                         If camera.p2p = True And camera.sdk = False And camera.Ezcloud = False Then
                                                             Dim parametro As String = "?id=" & camera.id & "&template=simple"

                                                             RaiseEvent _Play_Camera(parametro_central, camera)
                                                         ElseIf camera.p2p = True And camera.sdk = True And camera.Ezcloud = False Then
                                                             RaiseEvent _Play_Camera(parametro_central, camera)
                                                         ElseIf camera.p2p = True And camera.sdk = True And camera.Ezcloud = True Then
                                                             RaiseEvent _Play_Camera(parametro_central, camera)
                                                         Else

                                                             RaiseEvent _Play_Camera(parametro_central, camera)


                                                         End If
                                                     Catch ex As Exception
                                                         ' Errors while starting mosaic playback are written
                                                         ' to the activity log through Me.Invoke instead of
                                                         ' reaching the outer Catch.
                                                         Me.Invoke(New log_sistema(AddressOf tortaren.Log_atividades), $"CFTV Control Play:{Environment.NewLine}ERRO:{ex.Message}")
                                                     End Try
                                                 End If


                                             End Sub))

                    Else
                        ' Reached when the zone has no usable camera, either because the camera
                        ' flag is False or the camera object is Nothing.
                        RaiseEvent _Log_atividades_alertas("Imagens", "Câmera vinculada é invalida, o endereço foi alterado ou removido!", _Icones.cftv, False)

                    End If
                End If

            End If
        Catch ex As Exception
            ' Any failure in the handler, including a bad Tag cast, ends up as a log entry and is
            ' never shown as an exception.
            Me.Invoke(New log_sistema(AddressOf tortaren.Log_atividades), $"Inicia Câmera Vinculada: {Environment.NewLine}ERRO: {ex.Message}")
        End Try
    End Sub

    ''' <summary>
    ''' This handler and the panel-menu handlers after it share one pattern: the clicked item's Tag
    ''' must hold the Paineis_Alarme it acts on, and the handler only raises an event carrying that
    ''' panel. The host does the actual work. A Tag of another type throws, and nothing here catches
    ''' it.
    ''' </summary>
    Private Sub mnu_painel_donwload_Click(sender As Object, e As EventArgs)
        Dim menu As ToolStripMenuItem = sender
        Dim painel As Modelos._Cliente_novo.Paineis_Alarme = menu.Tag
        RaiseEvent _donwload_painel(painel)

    End Sub

    Private Sub mnu_painel_relogio_Click(sender As Object, e As EventArgs)
        Dim menu As ToolStripMenuItem = sender
        Dim painel As Modelos._Cliente_novo.Paineis_Alarme = menu.Tag
        RaiseEvent _relogio_painel(painel)

    End Sub

    Private Sub mnu_painel_reboot_Click(sender As Object, e As EventArgs)
        Dim menu As ToolStripMenuItem = sender
        Dim painel As Modelos._Cliente_novo.Paineis_Alarme = menu.Tag
        RaiseEvent _reboot_painel(painel)
    End Sub

    Private Sub mnu_painel_monitorar_atualizar_Click(sender As Object, e As EventArgs)
        Dim menu As ToolStripMenuItem = sender
        Dim painel As Modelos._Cliente_novo.Paineis_Alarme = menu.Tag
        RaiseEvent _monitorar_painel_atualizar(painel)
    End Sub

    Private Sub mnu_painel_monitorar_automatico_Click(sender As Object, e As EventArgs)
        Dim menu As ToolStripMenuItem = sender
        Dim painel As Modelos._Cliente_novo.Paineis_Alarme = menu.Tag
        RaiseEvent _monitorar_painel_automatico(painel)
    End Sub

    Private Sub mnu_painel_reiniciar_conexao_Click(sender As Object, e As EventArgs)
        Dim menu As ToolStripMenuItem = sender
        Dim painel As Modelos._Cliente_novo.Paineis_Alarme = menu.Tag
        RaiseEvent _reinicia_conexão_painel(painel)
    End Sub

    Private Sub mnu_painel_mac_Click(sender As Object, e As EventArgs)
        Dim menu As ToolStripMenuItem = sender
        Dim painel As Modelos._Cliente_novo.Paineis_Alarme = menu.Tag
        RaiseEvent _consulta_mac_intelbras(painel)
    End Sub

    Private Sub mnu_painel_programador_monitorar_Click(sender As Object, e As EventArgs)
        Dim menu As ToolStripMenuItem = sender
        Dim painel As Modelos._Cliente_novo.Paineis_Alarme = menu.Tag
        RaiseEvent _Carrega_Programador_monitorar(painel)
    End Sub

    Private Sub mnu_painel_programador_Click(sender As Object, e As EventArgs)
        Dim menu As ToolStripMenuItem = sender
        Dim painel As Modelos._Cliente_novo.Paineis_Alarme = menu.Tag
        RaiseEvent _Carrega_Programador(painel)
    End Sub

    Private Sub mnu_hablita_importar_dados_painel_Click(sender As Object, e As EventArgs)
        Dim menu As ToolStripMenuItem = sender
        Dim painel As Modelos._Cliente_novo.Paineis_Alarme = menu.Tag
        RaiseEvent _hablita_importar_dados_painel(painel)
    End Sub

    ''' <summary>
    ''' Picks the panel node's image index. An inactive panel is 66 whatever the other flags are.
    ''' Only conectada = 2 counts as connected, and any other value gives 60. When connected, falha
    ''' wins over alarme: falha=True and alarme=True give 62, not 63. Connected with no fault and no
    ''' alarm gives 61.
    ''' </summary>
    Private Function Icone_Painel(painel_ativo As Boolean, conectada As Integer, falha As Boolean, alarme As Boolean) As Integer
        Dim icone As Integer = 0
        If painel_ativo = False Then
            icone = 66

        Else
            If conectada = 2 Then
                If falha = True Then
                    icone = 62
                Else
                    If alarme = True Then
                        icone = 63
                    Else
                        icone = 61
                    End If
                End If
            Else
                icone = 60
            End If
        End If

        Return icone
    End Function

    ''' <summary>
    ''' The menu's Tag is the PGM's TreeNode, and that node's Tag carries the command parameters.
    ''' For PGM 3 on panel 12 this sends "PGM,3,A,&lt;senha_master&gt;;12;REPOSTA".
    ''' </summary>
    Private Sub mnu_pgm_ativar_Click(sender As Object, e As EventArgs)
        Dim menu = CType(sender, ToolStripMenuItem)

        Dim treenode As TreeNode = menu.Tag

        Dim parametro As _parametros_comando_pgm = treenode.Tag

        RaiseEvent _enviar_comando_tcp("PGM," & parametro._pgm.PGM & ",A," & parametro.senha_master & ";" & parametro.id_painel & ";REPOSTA")
        Dim barraferramenta As ToolStrip = menu.GetCurrentParent
        ' Disables the first item of the owning menu strip and sets the node icon to 84, the same
        ' index Icone_pgm gives status 1. These changes happen when the command is sent, not when
        ' the panel confirms it.
        barraferramenta.Items.Item(0).Enabled = False
        treenode.ImageIndex = 84
        RaiseEvent _registra_log(parametro.id_cliente, "Enviou comando para ativar a PGM:" & parametro._pgm.PGM & "!")

    End Sub

    ''' <summary>
    ''' Sends exactly the same "A" command and log text as mnu_pgm_ativar, and applies the same menu
    ''' and icon changes.
    ''' </summary>
    Private Sub mnu_pgm_pulso_Click(sender As Object, e As EventArgs)
        Dim menu = CType(sender, ToolStripMenuItem)

        Dim treenode As TreeNode = menu.Tag

        Dim parametro As _parametros_comando_pgm = treenode.Tag

        RaiseEvent _enviar_comando_tcp("PGM," & parametro._pgm.PGM & ",A," & parametro.senha_master & ";" & parametro.id_painel & ";REPOSTA")
        Dim barraferramenta As ToolStrip = menu.GetCurrentParent
        barraferramenta.Items.Item(0).Enabled = False
        treenode.ImageIndex = 84
        RaiseEvent _registra_log(parametro.id_cliente, "Enviou comando para ativar a PGM:" & parametro._pgm.PGM & "!")
    End Sub

    ''' <summary>
    ''' Same flow as activation but with the "D" action token. It leaves icon 83, which matches
    ''' Icone_pgm for status 0.
    ''' </summary>
    Private Sub mnu_pgm_desativar_Click(sender As Object, e As EventArgs)
        Dim menu = CType(sender, ToolStripMenuItem)

        Dim treenode As TreeNode = menu.Tag
        Dim parametro As _parametros_comando_pgm = treenode.Tag

        RaiseEvent _enviar_comando_tcp("PGM," & parametro._pgm.PGM & ",D," & parametro.senha_master & ";" & parametro.id_painel & ";REPOSTA")
        Dim barraferramenta As ToolStrip = menu.GetCurrentParent
        barraferramenta.Items.Item(0).Enabled = False
        treenode.ImageIndex = 83
        RaiseEvent _registra_log(parametro.id_cliente, "Enviou comando para desativar a PGM:" & parametro._pgm.PGM & "!")

    End Sub

    ''' <summary>
    ''' Status 0 and 1 map to 83 and 84, the icons the PGM handlers set directly. Any other status
    ''' gives 85.
    ''' </summary>
    Private Function Icone_pgm(status As Integer) As Integer
        If status = 0 Then
            Return 83

        ElseIf status = 1 Then
            Return 84

        Else
            Return 85
        End If
    End Function

    ''' <summary>
    ''' Returns the tooltip suffix that goes with Icone_pgm: status 0 and 1 have captions, and any
    ''' other status gives an empty string.
    ''' </summary>
    Private Function ToolTipText_PGM(status As Integer) As String
        If status = 0 Then
            Return "[Desativada]"

        ElseIf status = 1 Then
            Return "[Ativada]"

        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' 56 is the default, so status 0 (power failure) and any unlisted status both give 56. Codes
    ''' 81 and 82 are the pending states and have their own icons.
    ''' </summary>
    Private Function _iconeCercaEletrica(_painel As Modelos._Cliente_novo.Paineis_Alarme) As Integer
        Dim _return As Integer = 56
        If _painel.cerca_status = 0 Then
            '// falha de alimentação, (sem energia)


        ElseIf _painel.cerca_status = 1 Then
            ' //desativada
            _return = 52


        ElseIf _painel.cerca_status = 81 Then
            '//pendente de desativar
            _return = 54

        ElseIf _painel.cerca_status = 2 Then

            '//Armada
            _return = 53

        ElseIf _painel.cerca_status = 82 Then
            'pendente de ativar
            _return = 55

        End If

        Return _return
    End Function

    ''' <summary>
    ''' Only marks the zone as inhibited on the client and changes the menu and icon. No command is
    ''' sent until Aplicar. Icon 18 is the plain "anulada" image that converte_codigo_imagem_zona
    ''' uses.
    ''' </summary>
    Private Sub mnu_zona_anular_Click(sender As Object, e As EventArgs)
        Dim menu As ToolStripMenuItem = sender
        Dim treenode As TreeNode = menu.Tag
        Dim nozona As Modelos._Cliente_novo.Zona_ = treenode.Tag
        Dim barraferramenta As ToolStrip = menu.GetCurrentParent
        ' Hides Anular (index 0) and shows Normalizar (index 1), which relies on the item order
        ' built by _Menu_Anulacao_Zona.
        barraferramenta.Items.Item(0).Visible = False
        barraferramenta.Items.Item(1).Visible = True
        nozona.inibida = True
        treenode.ImageIndex = 18

    End Sub

    ''' <summary>
    ''' Reverses mnu_zona_anular: Anular becomes visible again, inibida is cleared, and the icon
    ''' returns to 16, the plain closed-zone image.
    ''' </summary>
    Private Sub mnu_zona_normalizar_Click(sender As Object, e As EventArgs)
        Dim menu As ToolStripMenuItem = sender
        Dim treenode As TreeNode = menu.Tag
        Dim nozona As Modelos._Cliente_novo.Zona_ = treenode.Tag
        Dim barraferramenta As ToolStrip = menu.GetCurrentParent
        barraferramenta.Items.Item(0).Visible = True
        barraferramenta.Items.Item(1).Visible = False
        nozona.inibida = False
        treenode.ImageIndex = 16

    End Sub

    ''' <summary>
    ''' The Tag must be a _parametros_aplica_anulacao with the panel's full zone list. Only zones
    ''' with ativa=True are included.
    ''' </summary>
    Private Sub mnu_zona_aplicar_Click(sender As Object, e As EventArgs)
        Dim menu As ToolStripMenuItem = sender
        Dim parametro As _parametros_aplica_anulacao = menu.Tag


        Dim _zonas As String = String.Empty
        For Each _z In parametro._zonas
            If _z.ativa = True Then
                ' Each active zone adds "zona:flag." with the inhibited flag as 0 or 1. For
                ' example, zones 1 (normal), 2 (inactive) and 3 (inhibited) build "1:0.3:1.".
                _zonas &= _z.zona & ":" & Convert.ToInt32(_z.inibida) & "."

            End If
        Next


        ' Removes the trailing dot, so "1:0.3:1." becomes "1:0.3:1". At least one active zone is
        ' required: with none, the string is empty and Substring(0, -1) throws
        ' ArgumentOutOfRangeException.
        _zonas = _zonas.Substring(0, _zonas.Length - 1)

        ' Sends all the selected states together as one ANLR command, for example
        ' "ANLR,1:0.3:1,A,<senha_master>;<id_painel>;REPOSTA".
        RaiseEvent _enviar_comando_tcp("ANLR," & _zonas & ",A," & parametro.senha_master & ";" & parametro.id_painel & ";REPOSTA")

    End Sub

    Private Sub Inicia_cftv_automatico()
    End Sub

    ''' <summary>
    ''' Each area handler reads a parametros_mnu_comando from the menu's Tag and sends ARM with a
    ''' mode token for the partition. This one sends NRM.
    ''' </summary>
    Private Sub mnu_area_armar_normal_Click(sender As Object, e As EventArgs)
        Dim menuright As ToolStripMenuItem = sender
        Dim parametro As parametros_mnu_comando = menuright.Tag
        RaiseEvent _enviar_comando_tcp("ARM," & parametro.id_particao & ",NRM," & parametro.senha_master & ";" & parametro.id_painel & ";REPOSTA")

    End Sub

    ''' <summary>
    ''' Sends the FORCE arming mode.
    ''' </summary>
    Private Sub mnu_area_armar_forcado_Click(sender As Object, e As EventArgs)
        Dim menuright As ToolStripMenuItem = sender
        Dim parametro As parametros_mnu_comando = menuright.Tag
        RaiseEvent _enviar_comando_tcp("ARM," & parametro.id_particao & ",FORCE," & parametro.senha_master & ";" & parametro.id_painel & ";REPOSTA")
    End Sub

    ''' <summary>
    ''' Sends the STAY arming mode.
    ''' </summary>
    Private Sub mnu_area_armar_ficar_Click(sender As Object, e As EventArgs)
        Dim menuright As ToolStripMenuItem = sender
        Dim parametro As parametros_mnu_comando = menuright.Tag
        RaiseEvent _enviar_comando_tcp("ARM," & parametro.id_particao & ",STAY," & parametro.senha_master & ";" & parametro.id_painel & ";REPOSTA")
    End Sub

    ''' <summary>
    ''' Sends the AWAY arming mode.
    ''' </summary>
    Private Sub mnu_area_armar_dormir_Click(sender As Object, e As EventArgs)
        Dim menuright As ToolStripMenuItem = sender
        Dim parametro As parametros_mnu_comando = menuright.Tag
        RaiseEvent _enviar_comando_tcp("ARM," & parametro.id_particao & ",AWAY," & parametro.senha_master & ";" & parametro.id_painel & ";REPOSTA")
    End Sub



    ''' <summary>
    ''' Disarming uses DSM with the N token, in the same partition, password and panel layout as the
    ''' ARM commands.
    ''' </summary>
    Private Sub mnu_area_desarmar_Click(sender As Object, e As EventArgs)
        Dim menuright As ToolStripMenuItem = sender
        Dim parametro As parametros_mnu_comando = menuright.Tag
        RaiseEvent _enviar_comando_tcp("DSM," & parametro.id_particao & ",N," & parametro.senha_master & ";" & parametro.id_painel & ";REPOSTA")
    End Sub


    ''' <summary>
    ''' Active panels use the formula base + 4 when auto_arme + 8 when alarme. The base is 3 for
    ''' status 0 not ready, 0 for status 0 ready, 1 for status 1 and 2 for status 2. For example,
    ''' status 1 with auto-arm and alarm gives 1 + 4 + 8 = 13. An active panel with any other status
    ''' gives 0, and an inactive panel gives 58.
    ''' </summary>
    Public Function icone_status_area(ativa_painel As Boolean, status As Integer, alarme As Boolean, auto_arme As Boolean, pronta As Boolean) As Integer
        Dim icone As Integer = 0
        If ativa_painel = True Then
            If status = 0 And pronta = False Then
                If auto_arme = True And alarme = False Then
                    icone = 7
                ElseIf auto_arme = True And alarme = True Then
                    icone = 15
                ElseIf auto_arme = False And alarme = False Then
                    icone = 3
                ElseIf auto_arme = False And alarme = True Then
                    icone = 11
                End If
            ElseIf status = 0 And pronta = True Then
                If auto_arme = True And alarme = False Then
                    icone = 4
                ElseIf auto_arme = True And alarme = True Then
                    icone = 12
                ElseIf auto_arme = False And alarme = False Then

                    icone = 0
                ElseIf auto_arme = False And alarme = True Then
                    icone = 8
                End If
            ElseIf status = 1 Then
                If auto_arme = True And alarme = False Then
                    icone = 5
                ElseIf auto_arme = True And alarme = True Then
                    icone = 13
                ElseIf auto_arme = False And alarme = False Then

                    icone = 1
                ElseIf auto_arme = False And alarme = True Then
                    icone = 9
                End If
            ElseIf status = 2 Then
                If auto_arme = True And alarme = False Then
                    icone = 6
                ElseIf auto_arme = True And alarme = True Then
                    icone = 14
                ElseIf auto_arme = False And alarme = False Then
                    icone = 2
                ElseIf auto_arme = False And alarme = True Then
                    icone = 10
                End If

            End If

        Else
            icone = 58
        End If
        Return icone
    End Function


    ''' <summary>
    ''' The first matching branch wins. Any status_alarme of 1 goes to the second branch and any 2
    ''' goes to the third, whatever status_zona is, so status_zona 6 with status_alarme 1 on a plain
    ''' zone gives 17. In the first four branches the zone type comes from the four flags, and only
    ''' one may be 1. Two set flags, such as silencioso and panico, match nothing and keep the
    ''' default 58.
    ''' </summary>
    Public Function converte_codigo_imagem_zona(status_area As Integer, silencioso As Integer, temporizado As Integer, panico As Integer, ronda As Integer, status_alarme As Integer, status_zona As Integer) As Integer
        Dim _codigo As Integer = 58
        ' Status 8 with no alarm gives the closed images: 16 plain, 24 silent, 28 timed, 20 panic,
        ' 36 patrol.
        If status_zona = 8 And status_alarme = 0 Then
            If silencioso = 0 And temporizado = 0 And panico = 0 And ronda = 0 Then
                _codigo = 16
            ElseIf silencioso = 1 And temporizado = 0 And panico = 0 And ronda = 0 Then
                _codigo = 24
            ElseIf silencioso = 0 And temporizado = 1 And panico = 0 And ronda = 0 Then
                _codigo = 28
            ElseIf silencioso = 0 And temporizado = 0 And panico = 1 And ronda = 0 Then
                _codigo = 20
            ElseIf silencioso = 0 And temporizado = 0 And panico = 0 And ronda = 1 Then
                _codigo = 36
            End If

        ElseIf status_zona = 2 Or status_alarme = 1 Then
            If silencioso = 0 And temporizado = 0 And panico = 0 And ronda = 0 Then
                _codigo = 17
            ElseIf silencioso = 1 And temporizado = 0 And panico = 0 And ronda = 0 Then
                _codigo = 25
            ElseIf silencioso = 0 And temporizado = 1 And panico = 0 And ronda = 0 Then
                _codigo = 29
            ElseIf silencioso = 0 And temporizado = 0 And panico = 1 And ronda = 0 Then
                _codigo = 21
            ElseIf silencioso = 0 And temporizado = 0 And panico = 0 And ronda = 1 Then
                _codigo = 37
            End If


            '---Anulada
        ElseIf status_zona = 1 Or status_alarme = 2 Then
            If silencioso = 0 And temporizado = 0 And panico = 0 And ronda = 0 Then
                _codigo = 18
            ElseIf silencioso = 1 And temporizado = 0 And panico = 0 And ronda = 0 Then
                _codigo = 26
            ElseIf silencioso = 0 And temporizado = 1 And panico = 0 And ronda = 0 Then
                _codigo = 30
            ElseIf silencioso = 0 And temporizado = 0 And panico = 1 And ronda = 0 Then
                _codigo = 22
            ElseIf silencioso = 0 And temporizado = 0 And panico = 0 And ronda = 1 Then
                _codigo = 38
            End If


            '---Aberta
        ElseIf status_zona = 7 And status_alarme = 0 Then
            If silencioso = 0 And temporizado = 0 And panico = 0 And ronda = 0 Then
                _codigo = 19
            ElseIf silencioso = 1 And temporizado = 0 And panico = 0 And ronda = 0 Then
                _codigo = 27
            ElseIf silencioso = 0 And temporizado = 1 And panico = 0 And ronda = 0 Then
                _codigo = 31
            ElseIf silencioso = 0 And temporizado = 0 And panico = 1 And ronda = 0 Then
                _codigo = 23
            ElseIf silencioso = 0 And temporizado = 0 And panico = 0 And ronda = 1 Then
                _codigo = 39
            End If

            '------------------zona Bateria baixa

            '---Fechada
        ElseIf status_zona = 6 And status_alarme = 0 Then
            _codigo = 40

            '---Alarme
        ElseIf status_zona = 6 And status_alarme = 1 Then
            _codigo = 41

            '---Anulada
        ElseIf status_zona = 6 And status_alarme = 2 Then
            _codigo = 42

            '-----------------Zona TAMPER

            '--Violado
        ElseIf (status_zona = 5 And status_alarme = 0) Or status_alarme = 1 Then
            _codigo = 50

            '----Anulado
        ElseIf status_zona = 5 And status_alarme = 2 Then
            _codigo = 51
            '-------------zona em curto
            'Próprio sistema já anula a Zona
            '-------Fechada
        ElseIf (status_zona = 4 And status_alarme = 0) Or status_alarme = 1 Then
            _codigo = 48

            '-----Anulada
        ElseIf status_zona = 4 And status_alarme = 2 Then
            _codigo = 49

            '-----------------zona Supervisionada
            '-----Fechdada
        ElseIf status_zona = 3 And status_alarme = 0 Then
            _codigo = 44

            '----Aberta ou Alarme
        ElseIf status_zona = 3 And status_alarme = 1 Then
            _codigo = 45

            '---Anulada
        ElseIf status_zona = 3 And status_alarme = 2 Then
            _codigo = 46

            '----------------Zona Inativa
        ElseIf status_zona = 0 Then
            _codigo = 57
        End If
        Return _codigo
    End Function

    ''' <summary>
    ''' VB's And binds tighter than Or, so the second test reads status_zona = 2 Or (status_alarme =
    ''' 1 And status_area = 0). A status_zona of 2 therefore always returns "Alarme (Memoria)". Only
    ''' a status_alarme of 1 with a non-zero area reaches "em Alarme". As in
    ''' converte_codigo_imagem_zona, every status_alarme of 1 or 2 is settled by the early branches,
    ''' and any unmatched combination returns "desativada".
    ''' </summary>
    Public Function converte_legenda_zona(status_area As Integer, status_alarme As Integer, status_zona As Integer) As String

        If status_zona = 8 And status_alarme = 0 Then

            Return "Fechada"

        ElseIf status_zona = 2 Or status_alarme = 1 And status_area = 0 Then

            Return "Alarme (Memoria)"

        ElseIf status_zona = 2 Or status_alarme = 1 And status_area <> 0 Then

            Return "em Alarme"

        ElseIf status_zona = 1 Or status_alarme = 2 Then

            Return "Anulada"

        ElseIf status_zona = 7 And status_alarme = 0 Then

            Return "Aberta"

        ElseIf status_zona = 6 And status_alarme = 0 Then
            Return "Fechada, bateria baixa!"

        ElseIf status_zona = 6 And status_alarme = 1 Then
            Return "em Alarme, bateria baixa!"
        ElseIf status_zona = 6 And status_alarme = 2 Then
            Return "Anulada, bateria baixa!"

            '-----------------Zona TAMPER

        ElseIf (status_zona = 5 And status_alarme = 0) Or status_alarme = 1 Then
            Return "Tamper Violado"

        ElseIf status_zona = 5 And status_alarme = 2 Then
            Return "Tamper anulado"

            '-------------zona em curto

        ElseIf (status_zona = 4 And status_alarme = 0) Or status_alarme = 1 Then
            Return "zona em curto"

        ElseIf status_zona = 4 And status_alarme = 2 Then
            Return "zona em curto"

            '-----------------zona Supervisionada
            '-----Fechdada
        ElseIf status_zona = 3 And status_alarme = 0 Then
            Return "fechada, sem comunicacao com o sensor"

            '----Aberta ou Alarme
        ElseIf status_zona = 3 And status_alarme = 1 Then
            Return "aberta ou em alarme, sem comunicacao com o sensor"

            '---Anulada
        ElseIf status_zona = 3 And status_alarme = 2 Then
            Return "anulada, sem comunicacao com o sensor"

            '----------------Zona Inativa
        ElseIf status_zona = 0 Then
            Return "desativada"

        Else
            Return "desativada"
        End If

    End Function

    ''' <summary>
    ''' Output kinds 1 to 4 each have three states, off, on and other (status 0, 1 and 2). Kind 4
    ''' reuses the PGM images 83, 84 and 85. Any kind or status outside these ranges matches no
    ''' Return, so the function returns Integer's default, 0.
    ''' </summary>
    Private Function ConverterImagemSaida(saida As Integer, status_ As Integer) As Integer
        If status_ = 0 Then
            If saida = 1 Then
                Return 80
            ElseIf saida = 2 Then
                Return 86
            ElseIf saida = 3 Then
                Return 89
            ElseIf saida = 4 Then
                Return 83
            End If
        ElseIf status_ = 1 Then
            If saida = 1 Then
                Return 81
            ElseIf saida = 2 Then
                Return 87
            ElseIf saida = 3 Then
                Return 90
            ElseIf saida = 4 Then
                Return 84
            End If
        ElseIf status_ = 2 Then
            If saida = 1 Then
                Return 82
            ElseIf saida = 2 Then
                Return 88
            ElseIf saida = 3 Then
                Return 91
            ElseIf saida = 4 Then
                Return 85
            End If
        End If

    End Function

    ''' <summary>
    ''' The Tag of Anular and Normalizar points to its sibling here and Aplicar's is False, but the
    ''' zone click handlers read Tag as the zone's TreeNode and Aplicar's as its
    ''' _parametros_aplica_anulacao, so each Tag must be replaced before a click. Anular must stay at
    ''' index 0 and Normalizar at index 1, because the handlers toggle Items(0) and Items(1).
    ''' </summary>
    Public Function _Menu_Anulacao_Zona(id As Integer, anulada As Boolean) As ContextMenuStrip
        ' The item names carry the id, so menus built for different zones get distinct names.
        Dim menu_zona_anular As New ToolStripMenuItem
        Dim menu_zona_normalize As New ToolStripMenuItem

        menu_zona_anular.Name = "menu_zonas_anular_" & id
        menu_zona_anular.Text = "Anular [Inibir]"

        menu_zona_anular.Tag = menu_zona_normalize
        menu_zona_anular.ToolTipText = "Anula ou Inibe o setor ou zona, desativa temporariamente!"
        menu_zona_anular.Image = My.Resources.silencioso_2
        ' Exactly one of Anular and Normalizar starts visible, chosen by the zone's current
        ' inhibited state. The click handlers then swap them.
        If anulada = True Then
            menu_zona_anular.Visible = False
        End If
        menu_zona_normalize.Name = "menu_zonas_normalizar_" & id
        menu_zona_normalize.Text = "Normalizar"

        menu_zona_normalize.Tag = menu_zona_anular
        menu_zona_normalize.ToolTipText = "Cancela a anulação ou nomaliza a zona se estiver anulada!"
        menu_zona_normalize.Image = My.Resources.panico_0
        If anulada = False Then
            menu_zona_normalize.Visible = False
        End If
        Dim separador As New ToolStripSeparator

        ' Aplicar sits at index 3, after the separator, so it is never affected by the Items(0)
        ' and Items(1) toggling.
        Dim menu_zona_aplicar As New ToolStripMenuItem
        menu_zona_aplicar.Name = "menu_zonas_aplicar_" & id
        menu_zona_aplicar.Text = "Aplicar"

        menu_zona_aplicar.Tag = False
        menu_zona_aplicar.ToolTipText = "Este painel, (central), necessita que a anulação seja aplicada apos a seleção das zonas, (setores)!"
        menu_zona_aplicar.Image = My.Resources.mnu_atender

        Dim menu_zonas As New ContextMenuStrip
        menu_zonas.Name = "menu_zonas_" & id
        menu_zonas.Items.Add(menu_zona_anular)
        menu_zonas.Items.Add(menu_zona_normalize)
        menu_zonas.Items.Add(separador)
        menu_zonas.Items.Add(menu_zona_aplicar)

        Return menu_zonas

    End Function


End Class
