' Draws a tree of alarm panels, areas and zones by hand and turns clicks on it into events for the
' host form. Panel nodes at level 0 hold a Paineis_Alarme in Tag, area nodes hold an Area_, and
' zone nodes hold a Zona_. Both handlers choose what to do from the node's level and from whether
' its Name contains "pgm", "area" or "zona". A left click on a panel, or a click on an area,
' raises _SelecionaPainel and then _CarregaAgenda, passing the client ID from DadosCliente and
' today's weekday.
Imports Sollelin.Modelos
Imports Sollelin.Modelos._Cliente_novo

Partial Public Class ControlPaineisAlarme
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        InitializeComponent()
        ' OwnerDrawText makes the tree raise DrawNode for each node's text while it still draws
        ' the lines and expand buttons itself; in the default mode the DrawNode handler below
        ' would never be called.
        TreeView_areas.DrawMode = TreeViewDrawMode.OwnerDrawText
    End Sub

    Private Sub TreeView_areas_DrawNode(sender As Object, e As DrawTreeNodeEventArgs) Handles TreeView_areas.DrawNode
        ' A new brush is made on each paint call and disposed at the end of the handler, so none
        ' is kept between calls.
        Dim brush2 As Brush = New SolidBrush(Color.FromArgb(65, 65, 65))

        Dim font As Font = Me.Font
        Dim _image As Image
        Dim point As Point

        If e.Node.Level = 0 Then

            Dim x = e.Node.Text
            ' Text at every level is drawn 6 pixels below the top of the node's bounds, so all
            ' rows line up the same way.
            e.Graphics.DrawString(x, font, brush2, New Point(e.Bounds.X, e.Bounds.Y + 6))

        ElseIf e.Node.Level = 1 Then
            Dim x = e.Node.Text
            e.Graphics.DrawString(x, font, brush2, New Point(e.Bounds.X, e.Bounds.Y + 6))
        ElseIf e.Node.Level > 1 Then
            ' The resource bitmap is copied and the copy is disposed at the end of this branch,
            ' once it has been drawn or skipped.
            Using res As Bitmap = My.Resources.cftv_camera_1
                _image = New Bitmap(res)
            End Using
            point = New Point(18, 5)

            Dim x = e.Node.Text

            e.Graphics.DrawString(x, font, brush2, New Point(e.Bounds.X, e.Bounds.Y + 6))

            ' Nodes named with "pgm" show text only; zone nodes also show the camera icon, 48
            ' pixels left of their text.
            If e.Node.Name.Contains("pgm") Then
            Else

                If e.Node.Name.Contains("zona") Then
                    ' The Tag of a zona node is read as a Zona_, and its camera flag decides
                    ' whether the icon appears.
                    Dim zona As Zona_ = e.Node.Tag
                    If zona.camera Then
                        e.Graphics.DrawImage(_image, New Point(e.Bounds.X - 48, e.Bounds.Y))
                    End If
                End If
            End If
            _image.Dispose()
        End If
        brush2.Dispose()
    End Sub

    Private Sub TreeView_areas_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView_areas.NodeMouseClick

        If e.Node.Level = 0 Then

            If e.Node.Tag IsNot Nothing Then

                Dim painel As Paineis_Alarme = e.Node.Tag

                ' A right click on a panel does nothing; only a left click raises the events.
                If e.Button = MouseButtons.Right Then
                ElseIf e.Button = MouseButtons.Left Then

                    RaiseEvent _SelecionaPainel(DadosCliente.ID, painel)
                    ' DayOfWeek runs from 0 (Sunday) to 6 (Saturday), so this passes 1 to 7. A
                    ' click on a Monday passes 2. If the panel has no areas, no agenda is loaded.
                    If painel.Areas.Any Then
                        RaiseEvent _CarregaAgenda(DadosCliente.ID, painel.Areas.First.area, Now.DayOfWeek + 1)
                    End If

                End If

            End If

        ElseIf e.Node.Level = 1 Then

            If e.Node.Tag IsNot Nothing Then

                ' At this level the mouse button is not checked, so any click on an area node
                ' selects it.
                If e.Node.Name.Contains("area") Then

                    ' The parent of an area node is taken to be its panel, and that panel is
                    ' selected before the area's agenda loads.
                    Dim painel As Paineis_Alarme = e.Node.Parent.Tag
                    Dim id As Area_

                    RaiseEvent _SelecionaPainel(DadosCliente.ID, painel)
                    id = e.Node.Tag
                    RaiseEvent _CarregaAgenda(DadosCliente.ID, id.area, Now.DayOfWeek + 1)

                End If


            End If

        ElseIf e.Node.Level = 2 Then

            If e.Node.Tag IsNot Nothing Then

                If e.Button = MouseButtons.Right Then

                ElseIf e.Button = MouseButtons.Left Then

                    ' At level 2, pgm and zona nodes raise nothing, while an area node acts the
                    ' same as one at level 1.
                    If e.Node.Name.Contains("pgm") Then

                    Else
                        If e.Node.Name.Contains("area") Then

                            Dim painel As Paineis_Alarme = e.Node.Parent.Tag
                            Dim id As Area_
                            RaiseEvent _SelecionaPainel(DadosCliente.ID, painel)
                            id = e.Node.Tag
                            RaiseEvent _CarregaAgenda(DadosCliente.ID, id.area, Now.DayOfWeek + 1)

                        Else
                            If e.Node.Name.Contains("zona") Then
                            End If
                        End If
                    End If

                End If

            End If
        End If
    End Sub


    ''' <summary>
    ''' The host subscribes to these events, and each one uses the delegate type of the same name
    ''' without the leading underscore.
    ''' </summary>
    Public Event _Inicia_popup_Ezcloud As Inicia_popup_Ezcloud
    Public Event _Play_Camera As Play_Camera
    Public Event _Inicio_automatico_mosaico As Inicio_automatico_mosaico
    Public Event _Inicio_automatico_popup As Inicio_automatico_popup
    Public Event _play_tortaren_imagens_ As play_tortaren_imagens_
    Public Event _registra_log As registra_log
    Public Event _enviar_comando_tcp As enviar_comando_tcp
    Public Event _Log_atividades_alertas As Log_atividades_alertas
    Public Event _Carrega_Programador As Carrega_Programador
    Public Event _Carrega_Programador_monitorar As Carrega_Programador_monitorar
    Public Event _consulta_mac_intelbras As consulta_mac_intelbras
    Public Event _reinicia_conexão_painel As reinicia_conexão_painel
    Public Event _monitorar_painel_automatico As monitorar_painel_automatico
    Public Event _monitorar_painel_atualizar As monitorar_painel_atualizar
    Public Event _reboot_painel As reboot_painel
    Public Event _relogio_painel As relogio_painel
    Public Event _donwload_painel As donwload_painel
    Public Event _hablita_importar_dados_painel As hablita_importar_dados_painel

End Class
