' Builds the tree of an alarm panel's areas, outputs and zones, and rebuilds it on request.
' CarregaAreasCliente_Incendio asks Add_vulcano for a root node for the panel. For each area it
' hangs two kinds of node under that root: an outputs node listing the panel's PGMs, and one node
' per zone made by AddZona. When a zone is in alarm and has a linked camera, it can raise events
' to show that camera. Update_Async clears TreeView_areas, awaits CarregarAsync to fill it again,
' and then reselects the old node by name.
Imports System.Data.OleDb
Imports System.Diagnostics.Eventing
Imports System.Reflection.Emit
Imports Sollelin.Conexoes
Imports Sollelin.Modelos
Imports Sollelin.Modelos.ComandoHSL
Imports WebEye.Controls.WinForms

Partial Public Class ControlPaineisAlarme
    Inherits UserControl

#Region "AreasClientes"
    '' ***** carregar tags
    Private Async Function AddCercaEletricaOFF(Area As Modelos._Cliente_novo.Area_, nome As String, imagem As Integer, legenda As String, _status As Boolean) As Task(Of TreeNode)

        ''Cria áreas
        Dim result As New TreeNode

        ' The node is named "area_" plus the area id and carries the area model in Tag.
        With result

            ' Because of this name, a later TreeView Find by "area_" plus the id can locate the
            ' node; nothing in the method is awaited, so it finishes synchronously.
            .Name = "area_" & Area.id
            .Text = nome
            .Tag = Area
            .ImageIndex = imagem

            .SelectedImageIndex = imagem
            .ToolTipText = legenda

        End With

        Return result
    End Function

    '' ***** carregar tags
    Private Async Function CarregaAreasCliente_Incendio(_painel As _Cliente_novo.Paineis_Alarme) As Task(Of TreeNode)

        ' Any exception in the build is caught below, logged, and turned into an empty TreeNode,
        ' so callers always get a node back.
        Dim result As TreeNode

        Try

            Dim possui_camera As Boolean = False

            ''Cria áreas
            Dim listaZonas As New List(Of _Cliente_novo.Zona_)

            Dim status As String

            ' Only status_conexao_ip = 2 counts as connected, and falha matters only then. For
            ' example, central "Central 1" with status 2 and no fault becomes "Central 1
            ' [ON-LINE]"; status 1 gives " [Desconectada]" whatever falha is.
            If _painel.status_conexao_ip = 2 Then
                If _painel.falha Then
                    status = " [CONECTADA], mas painel tem falhas!"
                Else
                    status =
                        " [ON-LINE]"
                End If

            Else
                status = " [Desconectada]"
            End If

            Dim imagem As Integer

            imagem = icone_status_area_vulcano(_painel.status_conexao_ip, _painel.painel_ativo, 0, False, False, True)

            result = Await Add_vulcano(_painel.id, _painel, _painel.central & status, imagem, "", True, _painel.ativacao_remota, _painel.senha_master) ''ADICIONA ROOT
            ''
            For Each _area In _painel.Areas

                ' Lets the UI process pending messages between areas, since this loop can run long
                ' on the UI thread.
                System.Windows.Forms.Application.DoEvents()

                Dim ult As DateTime = _area.ultimo_acesso
                Dim diferenca As Long = DateDiff(DateInterval.Second, ult, Now)

                ' The root icon is recomputed for every area and overwritten each time, so after
                ' the loop it reflects the last area in Areas; with no areas it keeps the icon set
                ' from the connection state alone.
                result.ImageIndex = icone_status_area_vulcano(_painel.status_conexao_ip, _painel.painel_ativo, _area.status, _area.alarme, _area.auto_arme_horario, _area.particao_pronta)

                Dim SingleNode As New TreeNode
                ' Every area gets its own outputs node, filled from the panel's Pgms rather than
                ' the area's. Child names are prefixed with the area, e.g. area "1" and PGM id 7
                ' give "1_saida_7", so names stay distinct across areas.
                SingleNode.Name = _area.area & "_saidas_painel"
                SingleNode.Text = "Saidas"
                SingleNode.ImageIndex = 92
                SingleNode.SelectedImageIndex = 92
                SingleNode.ToolTipText = "Lista das saidas do painel"

                For Each _saida_areas In _painel.Pgms


                    System.Windows.Forms.Application.DoEvents()

                    ' The output node is built on a task and awaited straight away, so outputs are
                    ' added one at a time in Pgms order.
                    Dim saidas = Task.Factory.StartNew(Function()

                                                           Dim SingleNode1 As New TreeNode

                                                           SingleNode1.Name = _area.area & "_saida_" & _saida_areas.id
                                                           SingleNode1.Text = _saida_areas.descricao

                                                           SingleNode1.ImageIndex = ConverterImagemSaida(_saida_areas.PGM, _saida_areas.status_)
                                                           SingleNode1.SelectedImageIndex = ConverterImagemSaida(_saida_areas.PGM, _saida_areas.status_)

                                                           ' Status 0, 1 and 2 get an off, on or disabled
                                                           ' prefix; any other value leaves the tooltip empty.
                                                           If _saida_areas.status_ = 0 Then

                                                               SingleNode1.ToolTipText = "[ DESLIGADA ] " & _saida_areas.descricao

                                                           ElseIf _saida_areas.status_ = 1 Then
                                                               SingleNode1.ToolTipText = "[ LIGADA ] " & _saida_areas.descricao
                                                           ElseIf _saida_areas.status_ = 2 Then
                                                               SingleNode1.ToolTipText = "[ Desabilitada ] " & _saida_areas.descricao
                                                           End If


                                                           Return SingleNode1

                                                       End Function)

                    Dim pgm = Await saidas

                    SingleNode.Nodes.Add(pgm)

                    SingleNode.Expand()

                Next

                result.Nodes.Add(SingleNode)
                result.Expand()

                'Add zonas
                For Each _zona In _area.zonas

                    ' Zones with status_zona 1 or status_alarme 2 are flagged inibida on the model
                    ' object itself, and that flag reaches AddZona below.
                    If _zona.status_zona = 1 Or _zona.status_alarme = 2 Then

                        _zona.inibida = True
                    End If

                    listaZonas.Add(_zona)

                    Dim codigo_imagem As Integer = converte_codigo_imagem_zona_vulcano(_zona.ativa, _zona.tipo, _zona.status_zona, _zona.status_alarme)
                    Dim legenda As String = converte_legenda_zona_vulcano(_zona.ativa, _zona.tipo, _zona.status_zona, _zona.status_alarme)

                    Dim url_camera As Integer = 0

                    If _zona.camera Then
                        ' Quotes are stripped before conversion, so a url_camera of "\"12\""
                        ' becomes 12. A non-numeric value makes CInt throw, which ends the whole
                        ' build through the Catch below.
                        url_camera = CInt(_zona.url_camera.ToString.Replace("""", ""))

                        possui_camera = True
                    End If

                    Dim SingleNode2 As TreeNode = Await AddZona(_zona.id, _zona.zona, _zona.zona & " - " & _zona.tipo_sensor & " - " & _zona.descricao, codigo_imagem, _zona.camera, _zona._camera_associada, _zona.permite_anular, _zona.ativa, legenda, _zona.inibida)


                    result.Nodes.Add(SingleNode2)
                    result.Expand()

                    '' ***** Zonas em alarme
                    If Me.DadosCliente.cftv And My.Settings.cftv_inicio_automatico And _zona.status_alarme = 1 And _zona.camera And _zona._camera_associada IsNot Nothing Then

                        ' Destination 0 shows the camera locally, in the mosaic or as a popup
                        ' according to the setting, and then logs the display.
                        If My.Settings.cftv_automatico_destino = 0 Then

                            If My.Settings.cftv_masaico Then

                                RaiseEvent _Inicio_automatico_mosaico(_zona._camera_associada)

                            Else
                                RaiseEvent _Inicio_automatico_popup(_zona._camera_associada)

                            End If

                            ' The log event is raised through Invoke so its handlers run on the
                            ' control's UI thread.
                            Me.Invoke(
                            New Action(Sub()
                                           RaiseEvent _registra_log(Me.DadosCliente.ID, "Câmera vinculada foi exibida - " & _zona._camera_associada.descricao)
                                       End Sub))

                        ElseIf My.Settings.cftv_automatico_destino = 1 Then

                            ' Destination 1 sends a "camera" command aimed at this machine's name
                            ' and the default screen from settings, using the zone's url_camera as
                            ' the layout id with the Intelbras cloud fields off or zero.
                            Dim _host = Environment.MachineName

                            Dim menu_onvif_local = New ComandoHSL

                            menu_onvif_local.numero_tela = My.Settings.cftv_automatico_destino_tela_padrao
                            menu_onvif_local.id_layout = _zona.url_camera
                            menu_onvif_local.p2p = _zona.p2p
                            menu_onvif_local.tcp = False
                            menu_onvif_local.fabricante = 0
                            menu_onvif_local.comando = "camera"
                            menu_onvif_local.argumento = "Ocorrência"
                            menu_onvif_local.usuario = UserConfig.nome
                            menu_onvif_local.host = _host
                            menu_onvif_local.IntelbrasCloud = False
                            menu_onvif_local.IntelbrasNumeroSerie = ""
                            menu_onvif_local.intelbrasPortaAleatoria = False
                            menu_onvif_local.IntelbrasPortaTCP = 0
                            menu_onvif_local.IntelbrasPortaRTSP = 0

                            RaiseEvent _play_tortaren_imagens_(menu_onvif_local)

                        ElseIf My.Settings.cftv_automatico_destino = 2 Then

                        End If

                    End If

                Next


            Next

            Return result

        Catch ex As Exception

            ' Only the exception message is logged, through Invoke on the UI thread.
            Me.Invoke(New log_sistema(AddressOf Log_atividades), $"Carrega Areas Cliente{Environment.NewLine}ERRO:    {ex.Message}")


            Return New TreeNode
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Refreshes the tree of an open tab from the new paineis_alarme: names, icons and menus. The
    ''' old nodes are taken out of the tree first and CarregarAsync builds them again; the selected
    ''' node is kept by name.
    ''' </summary>
    Public Async Function Update_Async() As Task(Of Boolean)
        ' Only the node name is kept because the old node objects are discarded by Clear below.
        Dim selecionado As String = ""
        If TreeView_areas.SelectedNode IsNot Nothing Then selecionado = TreeView_areas.SelectedNode.Name

        ' BeginUpdate suppresses redrawing while the tree is emptied and refilled; EndUpdate
        ' repaints once.
        TreeView_areas.BeginUpdate()
        TreeView_areas.Nodes.Clear()
        Dim resultado As Boolean = Await CarregarAsync()
        TreeView_areas.EndUpdate()

        If selecionado <> "" Then
            ' Find with True searches all descendants, and the first match is taken, so a name
            ' such as "area_5" is reselected if the rebuilt tree still has it; otherwise nothing
            ' is selected.
            Dim no = TreeView_areas.Nodes.Find(selecionado, True)
            If no.Length > 0 Then TreeView_areas.SelectedNode = no(0)
        End If

        Return resultado
    End Function

End Class
