' Rebuilds the row of status icons for one alarm client from its panel record and its registration
' record, turning each fault flag, communication path, battery reading and client attribute into
' icone_alerta calls. carrega_icones empties MyPanel_icones and then walks a fixed sequence of
' checks. Many of those checks form priority chains where only the first matching condition is
' sent for a shared key such as "eth_", "bateria" or "chip_". Every icon call goes through
' Me.Invoke, so it runs on the form's UI thread and finishes before the next one starts. The
' holiday entries at the end read the form field _feriado, which must already hold current data
' when this runs.
Partial Public Class MDI
    Inherits Form

    ''' <summary>
    ''' Both arguments are read throughout with no Nothing check, so a Nothing panel or client
    ''' raises NullReferenceException on the first read. Each icone_alerta call passes an entry key,
    ''' a Boolean flag, a second key and a message; where the flag is a literal False the strings
    ''' are mostly empty. The order of the calls below is the order in which entries are handed to
    ''' icone_alerta.
    ''' </summary>
    Public Sub carrega_icones(_cliente As Modelos._Cliente_novo.Cadastro, _painel As Modelos._Cliente_novo.Paineis_Alarme)
        ' Layout is suspended while the panel is emptied and refilled, so the many additions do
        ' not each trigger a relayout; it is resumed at the end of the method.
        MyPanel_icones.SuspendLayout()

        ' Clearing first means each call rebuilds the whole set, so no entry from the previously
        ' shown client carries over.
        MyPanel_icones.Controls.Clear()

        ' The message is concatenated before the call whatever the flag, so
        ' data_status_falha_comunicacao is read even when communication is fine; VB's & operator
        ' turns a Nothing string into empty text.
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "comunicacao", _painel.comunicacao, "comunicacao_falha", "Falha na Comunicação com o cliente em " & _painel.data_status_falha_comunicacao & "!")

        ' Phone line: when the panel uses a line, exactly one of the two calls below runs,
        ' choosing the normal or the failure image for the same "linha" key; without a line the
        ' entry is sent with False.
        If _painel.linha Then
            If _painel.falha_linha = False Then
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "linha", True, "linha_telefonica", "Comunicação por Linha Telefônica!")
            End If
            If _painel.falha_linha Then
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "linha", True, "falha_linha_telefonica", "Falha na Linha Telefônica, em " & _painel.data_status_falha_linha & "!")

            End If
        Else
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "linha", False, "linha_telefonica", "Comunicação por Linha Telefônica!")
        End If
        ' Here and on the next six lines each status flag is passed straight through as the flag
        ' argument, while the message always carries the matching date field.
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "saida_auxiliar", _painel.status_saida_auxiliar, "saida_aux", "Saida Auxiliar desligada ou sobrecarregada, " & _painel.data_status_saida_auxiliar & "!")
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "curto_", _painel.status_curto, "curto", "Detectado um curto no painel, " & _painel.date_status_curto & "!")
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "teclado_ac_", _painel.status_AC_teclado, "ac_teclado", "Um teclado sem fio, esta sem limentação AC, " & _painel.date_status_AC_teclado & "!")
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "super_sensor", _painel.status_supervisao_sensor, "falha_sensor", "Falha na supervisão de um sensor, " & _painel.date_status_supervisao_sensor & "!")
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "barramento_", _painel.status_falha_barramento, "falha_barramento", "Falha no Barramento, " & _painel.data_status_falha_barramento & "!")
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "tamper_", _painel.status_falha_tamper, "falha_tamper", "Problema no tamper dos sensores, " & _painel.data_status_falha_tamper & "!")
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "teclado_", _painel.status_falha_teclado, "falha_teclado", "Problema em um dos teclados, " & _painel.data_status_falha_teclado & "!")

        ' Network and cellular entries are evaluated only when cliente_ip is 1; for any other
        ' value the Else branch sends False for eth_, sinal_gprs, mod_gprs and chip_, and keys
        ' such as wifi_ and gprs_ get no call at all.
        If _painel.cliente_ip = 1 Then
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "dhcp_", _painel.status_falha_DHCP, "falha_dhcp", "Falha no servidor DHCP da rede, " & _painel.data_status_falha_DHCP & "!")
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "ddns_", _painel.status_falha_DDNS, "falha_ddns", "Problema no serviço DDNS, " & _painel.data_status_falha_DDNS & "!")
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "Servidor_DNS", _painel.status_Servidor_DNS, "falha_dns", "Problema de DNS na conexão Do painel, " & _painel.data_status_Servidor_DNS & "!")
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "falha_ip1", _painel.status_ip_destino_1, "falha_ip_1", "Falha na conexão Do IP 1, " & _painel.data_status_ip_destino_1 & "!")
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "falha_ip2", _painel.status_ip_destino_2, "falha_ip_2", "Falha na conexão Do IP 2, " & _painel.data_status_ip_destino_2 & "!")
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "sms_", _painel.status_sms, "falha_sms", "Houve uma falha ao tentar enviar um SMS, " & _painel.data_status_sms & "!")
            ' Wi-Fi priority is wrong password, then authentication failure, then SSID not found,
            ' each sent under the same wifi_ key; with none of these set, wifi_ is sent as False.
            If _painel.status_senha_wifi Then
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "wifi_", True, "wifi_senha", "Senha WIFI incorreta, " & _painel.data_status_senha_wifi & "!")
            ElseIf _painel.status_falha_atenticacao_wifi Then
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "wifi_", True, "wifi_autenticaca", "Falha ao autenticar na rede WIFI, " & _painel.data_status_falha_atenticacao_wifi & "!")
            ElseIf _painel.status_SSID_wifi_n_encontrado Then
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "wifi_", True, "wifi_SSID", "SSID [REDE] não encontrado, " & _painel.data_status_SSID_wifi_n_encontrado & "!")
            Else
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "wifi_", False, "", "")
            End If
            ' The IP conflict flag is passed straight through, independent of the Wi-Fi and
            ' Ethernet chains around it.
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "conflito_ip_", _painel.status_conflito_ip, "conflito_ip", "Conflito de IP na rede, " & _painel.data_status_conflito_ip & "!")
            ' Ethernet priority for the shared "eth_" key: unplugged cable first, then Ethernet
            ' down or status_conexao_ip = 1, then module failure, and only with none of those the
            ' IP connection state. VB's Or evaluates both operands here; both are plain fields.
            If _painel.status_cabo_rede Then
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "eth_", True, "cabo_rede", "Cabo de rede desconectado no painel, " & _painel.data_status_cabo_rede & "!")
            ElseIf _painel.status_ethernet Or _painel.status_conexao_ip = 1 Then
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "eth_", True, "eth_desconectado", "Ethernet desconectada, " & _painel.data_status_ethernet & "!")
            ElseIf _painel.status_modulo_ethernet Then
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "eth_", True, "falha_eth", "Falha no modulo Ethernet, " & _painel.data_status_modulo_ethernet & "!")
            Else
                ' When via_conexao is not 1 and no Ethernet fault is set, no eth_ call is made in
                ' this pass.
                If _painel.via_conexao = 1 Then 'Comunicação por ip.... 
                    If _painel.falha_ip Then
                        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "eth_", True, "eth_off", "Falha na conexão por IP, " & _painel.data_status_falha_ip & "!")
                    ElseIf _painel.status_conexao_ip <> 1 And _painel.falha_ip = False Then
                        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "eth_", True, "eth_", "Comunicação por IP, conectado desde " & _painel.ultima_conexao & "!")
                    End If
                End If
            End If
            ' Without GPRS only gprs_ is sent as False. With GPRS, the two fault entries always
            ' get a call carrying their own flags, and then a chain decides the chip_ or
            ' sinal_gprs entry.
            If Not _painel.gprs Then
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "gprs_", False, "", "")
            ElseIf _painel.gprs = True Then
                ' The gprs_falha entry is driven by falha_gprs, while its message shows
                ' data_status_modulo_celular.
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "gprs_falha", _painel.falha_gprs, "gprs_falha", "Falha no sinal GPRS, " & _painel.data_status_modulo_celular & "!")
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "falha_sinal", _painel.status_falha_sinal_operadora, "falha_sinal_operadora", "Falha no sinal da operadora, " & _painel.data_status_falha_sinal_operadora & "!")
                ' chip_ priority: disconnected when falha_gprs is clear but status_conexao_ip = 1,
                ' then a chip fault, then a module fault reported under sinal_gprs, and only
                ' otherwise the connected state when via_conexao = 0.
                If _painel.falha_gprs = False And _painel.status_conexao_ip = 1 Then
                    Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "chip_", True, "gprs_desconectado", "Desconetado!")
                ElseIf _painel.status_falha_chip_celular Then
                    Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "chip_", True, "falha_chip", "Detectada uma falha em um dos CHIPS de Celular, " & _painel.data_status_falha_chip_celular & "!")
                Else
                    If _painel.status_modulo_celular Then
                        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "sinal_gprs", True, "mod_celular", "Painel detectou uma falha no modulo celular, " & "(" & _painel.data_status_modulo_celular & ")...")
                    Else
                        If _painel.via_conexao = 0 Then 'Comunicação por G
                            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "chip_", True, "gprs_conectado", "Conectado via GPRS, desde " & _painel.ultima_conexao & "!")
                            ' The bands are tested top-down, so each ElseIf only sees values above
                            ' the previous band and the "= n" parts never change the outcome. The
                            ' effective ranges are up to 5, 6–12, 13–17, 18–22, 23–27 and 28–31. A
                            ' level of 15 fails the first two tests and gets gprs_sinal_2; a level
                            ' above 31 matches nothing and no signal entry is sent.
                            If _painel.gprs_nivel_sinal = 0 Or _painel.gprs_nivel_sinal <= 5 Then
                                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "sinal_gprs", True, "gprs_sinal_0", "Comunicação GPRS, Sinal nível mínimo...")
                            ElseIf _painel.gprs_nivel_sinal = 6 Or _painel.gprs_nivel_sinal <= 12 Then
                                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "sinal_gprs", True, "gprs_sinal_1", "Comunicação GPRS, sinal Muito Baixo...")
                            ElseIf _painel.gprs_nivel_sinal = 13 Or _painel.gprs_nivel_sinal <= 17 Then
                                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "sinal_gprs", True, "gprs_sinal_2", "Comunicação GPRS, sinal 50%...")
                            ElseIf _painel.gprs_nivel_sinal = 18 Or _painel.gprs_nivel_sinal <= 22 Then
                                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "sinal_gprs", True, "gprs_sinal_3", "Comunicação GPRS, sinal Bom...")
                            ElseIf _painel.gprs_nivel_sinal = 23 Or _painel.gprs_nivel_sinal <= 27 Then
                                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "sinal_gprs", True, "gprs_sinal_4", "Comunicação GPRS, sinal excelente...")
                            ElseIf _painel.gprs_nivel_sinal = 28 Or _painel.gprs_nivel_sinal <= 31 Then
                                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "sinal_gprs", True, "gprs_sinal_5", "Comunicação GPRS, sinal nível mãximo...")
                            End If
                        End If
                    End If
                End If
            End If
        Else
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "eth_", False, "", "")
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "sinal_gprs", False, "", "")
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "mod_gprs", False, "", "")
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "chip_", False, "", "")

        End If
        ' When radio is present, the same "radio" key carries either the failure image or the
        ' normal image; without radio it is sent as False.
        If _painel.radio Then
            If _painel.falha_radio Then
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "radio", True, "radio_falha", "Falha no transmissor de Radio, em" & _painel.data_status_falha_radio & "!")
            Else
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "radio", True, "radio_", "Comunicação por Radio!")
            End If
        Else
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "radio", False, "", "")
        End If

        ' The AC flag is passed straight through, so the flag given for "ac" follows the
        ' supply-failure state.
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "ac", _painel.ac, "falha_ac_", "Falha no fornecimento de energia eletrica, em " & _painel.data_status_falha_ac & "!")
        ' Battery priority: an inhibited failure (bat together with inibir_falha_bateria) first,
        ' then a missing battery, then reversed or shorted, and only with none of those the
        ' measured level.
        If _painel.bat And _painel.inibir_falha_bateria Then
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", True, "bateria_inibida", "Cliente com falha de bateria inibida até " & _painel.inibir_falha_bateria_ate & "!")

        ElseIf _painel.bat Then
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", True, "bateria_ausente", "Painel sem bateria, em " & _painel.data_status_falha_bateria & "!")
        ElseIf _painel.status_bateria_invertida_curto Then
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", True, "bat_curto_invertida", "Bateria invertida ou em curto, em " & _painel.data_status_bateria_invertida_curto & "!")
        Else
            ' A level of 0 or below sends the entry as False; a positive level maps to one of
            ' seven images, shown in percent for lithium and in volts otherwise.
            If _painel.bat_nivel > 0 Then
                If _painel.bat_litio Then
                    If Convert.ToDecimal(_painel.bat_nivel) = 0 Then
                        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", True, "bateria_falha", "Falha na bateria, em " & _painel.data_status_falha_bateria & "!")
                    ElseIf Convert.ToDecimal(_painel.bat_nivel) = 1 Or Convert.ToDecimal(_painel.bat_nivel) < 25 Then
                        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", True, "bateria_nivel_1", _painel.bat_nivel & " %")
                    ElseIf Convert.ToDecimal(_painel.bat_nivel) = 26 Or Convert.ToDecimal(_painel.bat_nivel) < 45 Then
                        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", True, "bateria_nivel_2", _painel.bat_nivel & " %")
                    ElseIf Convert.ToDecimal(_painel.bat_nivel) = 46 Or Convert.ToDecimal(_painel.bat_nivel) < 60 Then
                        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", True, "bateria_nivel_3", _painel.bat_nivel & " %")
                    ElseIf Convert.ToDecimal(_painel.bat_nivel) = 61 Or Convert.ToDecimal(_painel.bat_nivel) < 70 Then
                        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", True, "bateria_nivel_4", _painel.bat_nivel & " %")
                    ElseIf Convert.ToDecimal(_painel.bat_nivel) = 71 Or Convert.ToDecimal(_painel.bat_nivel) < 80 Then
                        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", True, "bateria_nivel_5", _painel.bat_nivel & " %")
                    ElseIf Convert.ToDecimal(_painel.bat_nivel) = 81 Or Convert.ToDecimal(_painel.bat_nivel) < 90 Then
                        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", True, "bateria_nivel_6", _painel.bat_nivel & " %")
                    ElseIf Convert.ToDecimal(_painel.bat_nivel) >= 90 Then
                        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", True, "bateria_nivel_7", _painel.bat_nivel & " %")
                    End If
                Else
                    If Convert.ToDecimal(_painel.bat_nivel) = 0 Then
                        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", True, "bateria_falha", "Falha na bateria, em " & _painel.data_status_falha_bateria & "!")
                    ElseIf Convert.ToDecimal(_painel.bat_nivel) = 1 Or Convert.ToDecimal(_painel.bat_nivel) < 10.5 Then
                        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", True, "bateria_nivel_1", _painel.bat_nivel & " volts!")
                    ElseIf Convert.ToDecimal(_painel.bat_nivel) = 10.6 Or Convert.ToDecimal(_painel.bat_nivel) < 11 Then
                        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", True, "bateria_nivel_2", _painel.bat_nivel & " volts!")
                    ElseIf Convert.ToDecimal(_painel.bat_nivel) = 11.1 Or Convert.ToDecimal(_painel.bat_nivel) < 11.3 Then
                        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", True, "bateria_nivel_3", _painel.bat_nivel & " volts!")
                    ElseIf Convert.ToDecimal(_painel.bat_nivel) = 11.4 Or Convert.ToDecimal(_painel.bat_nivel) < 11.6 Then
                        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", True, "bateria_nivel_4", _painel.bat_nivel & " volts!")
                    ElseIf Convert.ToDecimal(_painel.bat_nivel) = 11.7 Or Convert.ToDecimal(_painel.bat_nivel) < 12 Then
                        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", True, "bateria_nivel_5", _painel.bat_nivel & " volts!")
                    ElseIf Convert.ToDecimal(_painel.bat_nivel) = 12.1 Or Convert.ToDecimal(_painel.bat_nivel) < 12.5 Then
                        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", True, "bateria_nivel_6", _painel.bat_nivel & " volts!")
                    ElseIf Convert.ToDecimal(_painel.bat_nivel) >= 12.5 Then
                        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", True, "bateria_nivel_7", _painel.bat_nivel & " volts!")
                    End If
                End If
            Else
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria", False, "", "")
            End If
        End If
        ' A siren failure outranks a siren supervision failure; with neither set, the entry is
        ' sent as False.
        If _painel.sirene Then
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "sirene", _painel.sirene, "sirene_falha", "Falha na sirene, em " & _painel.data_status_falha_sirene & "!")
        ElseIf _painel.status_supervisao_sirene Then
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "sirene", _painel.status_supervisao_sirene, "falha_sup_sirene", "Falha na supervisão da sirene, em " & _painel.data_status_supervisao_sirene & "!")
        Else
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "sirene", False, "", "")
        End If

        If _painel.modulos Then
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "modulos", True, "modulos_falha", "Falha em um modulo ou modulo expansor, em " & _painel.data_status_falha_modulos & "!")
        Else
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "modulos", False, "", "")
        End If

        If _painel.relogio Then
            ' When data_hora_painel equals the literal " - 1", the message switches to the
            ' wrong-clock text with the failure date; any other value is shown as the panel's date
            ' and time. Both branches use the relogio_ image.
            If _painel.data_hora_painel <> " - 1" Then
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "relogio", True, "relogio_", "Data e Hora no painel, " & _painel.data_hora_painel & "!")
            Else
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "relogio", True, "relogio_", "Relógio da central errado, em " & _painel.data_status_falha_relogio & "!")
            End If
        Else
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "relogio", False, "", "")
        End If
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "bateria_rf", _painel.falha_bateria_rf, "bateria_rf_falha", "Controle ou Sensor Sem Fio, com bateria fraca ou nivel critíco, em " & _painel.data_status_falha_bateria_rf & "!")
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "sup_pgm", _painel.status_supervisao_PGM, "falha_pgm", "Falha na supervisão das PGM's," & _painel.data_status_supervisao_PGM & "!")


        ' The fence divider takes the cerca flag, so it is only sent as True for a client with a
        ' fence.
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "divisor_cerca", _painel.cerca, "divisor", "")

        'Cerca eletrica....
        If _painel.cerca And _painel.cerca_status = 0 Then '0 perimetro na memória, 1 cerca desativada, 2 cerca ativa'
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "cerca_eletrica", True, "cerca_eletrica_", "Cerca elétrica no perímetro!")
        ElseIf _painel.cerca And _painel.cerca_status = 1 Then
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "cerca_eletrica", True, "cerca_eletrica_", "Cerca elétrica desativada!")
        ElseIf _painel.cerca And _painel.cerca_status = 2 Then
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "cerca_eletrica", True, "cerca_eletrica_on", "Cerca elétrica ativada!")
        ElseIf _painel.cerca And _painel.cerca_status = 81 Then  'Perimetro em Disparo============================================
            ' Codes 81 and 82 both use the cerca_eletrica_violada image and differ only in their
            ' text.
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "cerca_eletrica", True, "cerca_eletrica_violada", "Cerca elétrica desativada, disparo na memória!")
        ElseIf _painel.cerca And _painel.cerca_status = 82 Then
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "cerca_eletrica", True, "cerca_eletrica_violada", "Cerca elétrica ativada, disparo na memória!")
        Else
            ' Reached when there is no fence or when the status code is none of 0, 1, 2, 81 or 82.
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "cerca_eletrica", False, "", "")
        End If
        'Sistema....
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "sistema", _painel.falha, "tem_falha", "Uma falha no sistema detectada, em " & _painel.data_status_falha_sistema & "!")

        ' The system divider is sent as True when any of the three entries that follow it (system
        ' failure, KeyID, CFTV) has its flag set.
        If _painel.falha Or _cliente.key_id_ativo Or _cliente.cameras Then
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "divisor_sistema", True, "divisor", "")
        Else
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "divisor_sistema", False, "divisor", "")
        End If

        ' The KeyID and CFTV entries pass the client's flags straight through.
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "keyID", _cliente.key_id_ativo, "KeyID_Ativo", "Este cliente é um controle de Acesso KeyID!")
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "cftv", _cliente.cameras, "cftv_", "CFTV disponível!")

        ' The animals divider is sent as True when animais, criancas or plantas is set; criancas
        ' is tested twice with the same effect.
        If _cliente.animais Or _cliente.criancas = True Or _cliente.criancas Or _cliente.plantas Then
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "divisor_animais", True, "divisor", "")
        Else
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "divisor_animais", False, "divisor", "")
        End If

        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "animais", _cliente.animais, "amimais_", "Animais de estimação no local!")
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "criancas", _cliente.criancas, "criancas_", "Crianças no local!")
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "deficientes", _cliente.necessitados, "deficientes_", "Deficientes ou Idosos que podem requerer ajuda!")
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "plantas", _cliente.plantas, "plantas_", "Plantas no local!")
        ' divisor_1 is sent as True for every client.
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "divisor_1", True, "divisor", "")

        ' jfl_modelo is compared as text, so only the exact string "85" adds the fire entry and
        ' its divider.
        If _painel.jfl_modelo = "85" Then
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "incendio", True, "inflamaveis_", "Alarme de incêndio!")
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "divisor_inceidio", True, "divisor", "")
        End If
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "manutencao", _cliente.manutencao, "manutencao_", "Há uma manutenção em aberto  ou em andamento no sistema!")

        ' The casa entry is always sent with True; only its image and text vary with the pair
        ' veranista and viajando. For a client without veranista, viajando True picks viajando_.
        ' For a veranista client the mapping is reversed, so viajando True picks casa_.
        If _cliente.veranista Then
            If _cliente.viajando Then
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "casa", True, "casa_", "Cliente em casa!")
            Else
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "casa", True, "viajando_", "Cliente viajando!")
            End If
        Else
            If _cliente.viajando Then
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "casa", True, "viajando_", "Cliente viajando!")
            Else
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "casa", True, "casa_", "Cliente em casa!")
            End If
        End If

        ' icone_alerta_Dock is a second delegate type with an extra DockStyle argument; AddressOf
        ' binds it to the icone_alerta overload matching that signature, and this entry is passed
        ' DockStyle.Right.
        Me.Invoke(New icone_alerta_Dock(AddressOf icone_alerta), "atencao", _cliente.atencao, "atencao", "Cliente requer Atenção!", DockStyle.Right)
        ' The observation flag is passed straight through, with the date the client entered
        ' observation in the message.
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "observacao", _cliente.em_observacao, "observacao", "Clientes entrou em observação em, " & _cliente.data_em_observacao & "!")

        ' The key state also switches the menu: menu_chave_fora, menu_com_chave or menu_sem_chave
        ' is called directly on the current thread, not through Invoke, before the matching chaves
        ' entry.
        If _cliente.chaves Then 'Então o cliente usa As chaves...
            If _cliente.chave_fora_status = True Then  'Verifica Se Veio do banco ..
                menu_chave_fora()
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "chaves", True, "chaves_fora_", _cliente.nome_fiscal & " retirou As chaves em " & _cliente.data_retirada_chave)
            Else   'Veio do banco mas não tem ninguem com as chaves....
                menu_com_chave()
                Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "chaves", True, "chaves_", "Há Chaves disponiveis na empresa!")
            End If
        Else
            menu_sem_chave()
            Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "chaves", False, "", "")
        End If
        ' The veranista flag is passed straight through here as well, separately from the casa
        ' entry above, which also reads it.
        Me.Invoke(New icone_alerta_(AddressOf icone_alerta), "veranista", _cliente.veranista, "veranista_", "Este local é uma casa de ferias ou vernista!")

        ' Holiday priority is national, then state, then municipal, then a generic holiday text,
        ' and every branch passes DockStyle.Right. On a non-holiday the feriado key is still sent,
        ' with False and empty text.
        If _feriado.feriado = True Then
            If _feriado.nacional = True Then
                Me.Invoke(New icone_alerta_Dock(AddressOf icone_alerta), "feriado", True, "feriado", "Hoje é feriado nacional de " & _feriado.Descricao & "!", DockStyle.Right)
            ElseIf _feriado.estadual = True Then
                Me.Invoke(New icone_alerta_Dock(AddressOf icone_alerta), "feriado", True, "feriado", "Hoje é feriado estadual de " & _feriado.Descricao & "!", DockStyle.Right)
            ElseIf _feriado.municipal = True Then
                Me.Invoke(New icone_alerta_Dock(AddressOf icone_alerta), "feriado", True, "feriado", "Hoje é feriado municipal de " & _feriado.Descricao & " em " & _feriado.cidade & "!", DockStyle.Right)
            Else
                Me.Invoke(New icone_alerta_Dock(AddressOf icone_alerta), "feriado", True, "feriado", "Hoje é feriado de " & _feriado.Descricao & "!", DockStyle.Right)
            End If
        Else
            Me.Invoke(New icone_alerta_Dock(AddressOf icone_alerta), "feriado", False, "feriado", "", DockStyle.Right)
        End If

        ' Resumes layout so the panel lays out once with the full set of entries.
        MyPanel_icones.ResumeLayout()

    End Sub


End Class
