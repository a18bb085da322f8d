' Lists a client's trackers in a grid and responds to clicks on three action columns in each row.
' Carregar must run after dados is set. It turns each tracker's connection, alarm, GPS, power and
' monitoring flags into resource images and text, adds one row per tracker, and hides the detail
' panel. A click on column 20 rebuilds the detail panel for that row's id from the same dados
' list. Column 21 opens a quick report form, and column 22 raises CarregaPopUpMapa with the row's
' latitude and longitude cells.
Imports Sollelin.Modelos

Public Class Control_Rastreadores

    Public _MDI As MDI
    Public _IDCliente As Integer
    ''' <summary>
    ''' Source for both the grid rows and the detail-panel lookup by id. If it is replaced after
    ''' Carregar, clicks search the new list while the grid still shows the old rows.
    ''' </summary>
    Public dados As List(Of _Cliente_novo._rastreador)
    Public Delegate Sub CarregaPopUpMapa_(latitude As String, longitude As String)
    ''' <summary>
    ''' Raised on a column 22 click with the text of cells 16 and 17. A host must subscribe to it
    ''' for the map to appear.
    ''' </summary>
    Public Event CarregaPopUpMapa As CarregaPopUpMapa_
    Sub Carregar()

        grid_veiculos.Rows.Clear()
        For Each item In dados
            Dim imagem_status = "gps_carro"

            Dim imagem_conectado = "conectado_0"
            ' Only status 2 and status 1 get their own icon. Any other value keeps conectado_0,
            ' and the same split chooses the dpd text below.
            If item.status = 2 Then
                imagem_conectado = "conectado_2"
            ElseIf item.status = 1 Then
                imagem_conectado = "conectado_1"
            End If

            ' Each alarm icon defaults to armado_2 and switches to armado_0 only when its IP flag
            ' is True.
            Dim imagem_alarme1 = "armado_2"
            Dim imagem_alarme2 = "armado_2"


            If item.IP1 Then
                imagem_alarme1 = "armado_0"
            End If

            If item.IP2 Then
                imagem_alarme2 = "armado_0"
            End If

            Dim imagem_gps_status As String = "location_off_24"
            If item.GPS Then
                imagem_gps_status = "location_on_24"
            End If
            ' This check comes after the GPS flag, so a failed antenna overrides both the on and
            ' off icons.
            If item.GPS_Antena = False Then
                imagem_gps_status = "gps_antena_fail_24"
            End If

            Dim imagem_power As String = "power_off_24"
            If item.External_Power Then
                imagem_power = "power_on_24"
            End If

            Dim imagem_monitorar As String = "notificacaoes_off"
            If item.monitorar Then
                imagem_monitorar = "notificacaoes_on"
            End If
            Dim dpd As String = "...."
            If item.status = 2 Then
                dpd = "Conectado..."
            ElseIf item.status = 1 Then
                dpd = "Desconectado..."
            End If

            ' Column order matters because CellClick reads the id from column 0 and latitude and
            ' longitude from columns 16 and 17. It treats the last three image columns, 20 to 22,
            ' as the panel, report and map buttons. Voltages are stored as text with a V suffix,
            ' so 12 becomes "12V".
            grid_veiculos.Rows.Add(item.id,
                                   CType(My.Resources.Resources.ResourceManager.GetObject(imagem_conectado), Image),
                                   CType(My.Resources.Resources.ResourceManager.GetObject(imagem_status), Image),
                                   item.tipo_descricao,
                                   item.PLACA, item.Descricao_veiculo, item.Descricao,
                                   CType(My.Resources.Resources.ResourceManager.GetObject(imagem_alarme1), Image),
                                   CType(My.Resources.Resources.ResourceManager.GetObject(imagem_alarme2), Image),
                                   CType(My.Resources.Resources.ResourceManager.GetObject(imagem_gps_status), Image), item.SAT_Qualit,
                                   CType(My.Resources.Resources.ResourceManager.GetObject(imagem_power), Image), (item.Tensao_externa & "V"),
                                   (item.Tensao_Baterria & "V"), CType(My.Resources.Resources.ResourceManager.GetObject(imagem_monitorar), Image), dpd, item.Latitude,
                                   item.Longitude, item.altitude, item.velocidade, CType(My.Resources.Resources.ResourceManager.GetObject("bt_programador_24_1"), Image),
                                   CType(My.Resources.Resources.ResourceManager.GetObject("log_historico_24"), Image), CType(My.Resources.Resources.ResourceManager.GetObject("gps_32_on"), Image))

        Next

        ' The detail panel stays hidden until a column 20 click opens it.
        Split_Rastreadores.Panel2Collapsed = True
    End Sub

    Private Sub grid_veiculos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_veiculos.CellClick
        ' Any exception from the panel, report or map actions is caught and its message shown.
        Try

            Dim grid = DirectCast(sender, DataGridView)

            ' Header clicks give a row index of -1 and are ignored.
            If e.RowIndex = -1 Then Exit Sub
            Dim row As DataGridViewRow = grid.Rows(e.RowIndex)

                If e.ColumnIndex = 20 Then
                    Split_Rastreadores.Panel2Collapsed = False
                    ' The panel is expanded before loading, so the catch collapses it again if
                    ' CarregaPainel throws, for example when no tracker in dados has that id.
                    CarregaPainel(row.Cells(0).Value.ToString)
                ElseIf e.ColumnIndex = 21 Then
                    RelatorioRapido(_IDCliente, row.Cells(0).Value.ToString)
                ElseIf e.ColumnIndex = 22 Then
                    ' A null cell value makes ToString throw, which lands in the catch and shows
                    ' the message.
                    RaiseEvent CarregaPopUpMapa(row.Cells(16).Value.ToString, row.Cells(17).Value.ToString)
                End If
        Catch ex As Exception
            If e.ColumnIndex = 20 Then Split_Rastreadores.Panel2Collapsed = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Sub RelatorioRapido(id_cliente As Integer, IDDevice As String)

        ' Opens a new, non-modal report form on every call, preset to report type 1 and period
        ' index 1, and loads its data before showing it.
        Dim fr = New Form_relatorio_rapido
        fr.MDI1 = _MDI
        fr.ID_cliente = id_cliente
        fr._tipo_relatorio = 1
        fr.IDDevice = IDDevice
        fr.combo_periodo.SelectedIndex = 1
        fr.CarregaRelatorioRastreador(id_cliente, IDDevice, 1)
        fr.Show()


    End Sub

    ''' <summary>
    ''' The id arrives as the text of cell 0 and is converted implicitly to Integer, so a
    ''' non-numeric value throws before the body runs.
    ''' </summary>
    Private Sub CarregaPainel(id As Integer)
        ' Disposing a child removes it from its parent's collection, so each pass shrinks the
        ' count and index 0 moves to the next control.
        While MyPanel_itens.Controls.Count > 0
            MyPanel_itens.Controls(0).Dispose()
        End While
        While FlowLayout_IO.Controls.Count > 0
            FlowLayout_IO.Controls(0).Dispose()
        End While

        ' Last returns the final match if ids repeat, and throws when none matches.
        Dim rastreador = dados.Last(Function(s) s.id = id)

        'seleciona o rastreador

        Dim Control1 As Control_velocidade


        For Each item In rastreador.tanques

            Dim litros As Decimal = item.capacidade
            Dim Control_tanque1 As New Control_tanque
            Control_tanque1.Name = "Control_tanque" & item.numero
            Control_tanque1.Dock = DockStyle.Left
            Control_tanque1.Width = 60
            Control_tanque1.Capacidade = CDec(item.capacidade)
            ' litros holds the capacity, not the current amount, so the legend shows the rounded
            ' capacity: 150.6 gives "151L". The current litres go to valor on the next line.
            Control_tanque1.Legenda(item.descricao & Environment.NewLine & CType(Math.Round(litros), String) & "L")
            Control_tanque1.valor = CDec(item.litros)
            MyPanel_itens.Controls.Add(Control_tanque1)

            Control_tanque1.Mostrador()

        Next


        For Each item In rastreador.sensores

            Dim Control_sensor1 As New Control_sensor
            Control_sensor1.Name = "Control_sensor" & item.numero
            Control_sensor1.Dock = DockStyle.Left
            Control_sensor1.Width = 60
            Control_sensor1.Legenda(item.descricao)
            Control_sensor1.valor = item.valor
            MyPanel_itens.Controls.Add(Control_sensor1)
            Control_sensor1.Mostrador()

        Next

        ' A single speed gauge follows all tank and sensor gauges in the same panel.
        Control1 = New Control_velocidade
        Control1.Name = "Control_velocidade1"
        Control1.Dock = DockStyle.Left
        Control1.Width = 60
        Control1.Legenda("Km/h")
        Control1.valor = rastreador.velocidade
        MyPanel_itens.Controls.Add(Control1)
        Control1.Mostrador()

        ' Outputs and inputs go to the flow layout rather than the gauge panel, and outputs are
        ' added first.
        For Each item In rastreador.saidas


            Dim Control1_output = New Control_output
            Control1_output.Name = "Control_output" & item.numero
            Control1_output.Width = 60
            Control1_output.Legenda(item.descricao)
            Control1_output.Carrega(item.status)
            FlowLayout_IO.Controls.Add(Control1_output)

        Next

        For Each item In rastreador.entradas

            Dim Control_entrada = New Control_input
            Control_entrada.Name = "Control_input" & item.numero
            Control_entrada.Width = 60
            Control_entrada.Legenda(item.numero, item.descricao)
            Control_entrada.Carrega(item.status)
            FlowLayout_IO.Controls.Add(Control_entrada)

        Next

    End Sub
End Class
