''' <summary>
''' A user control that starts the handling of an occurrence. The caller assigns a data row to
''' Dados_ and then calls configurar, which reads the row's tipo and related columns. From these it
''' shows only the answer options that fit that kind of occurrence, sometimes pre-checking one and
''' showing an alert panel. When the operator presses the advance button, the checked option is
''' turned into a numeric status and raised through the Avancar event, and the row's pending changes
''' are accepted. Setup and the click handler share the same row, so configurar must run on a filled
''' row before the button is used, and some options also depend on settings read through
''' tortaren.Configuracoes.
''' </summary>
Public Class Control_ocorrencia_inicio


    ''' <summary>
    ''' The occurrence row is read by configurar and committed by the advance click. It must be
    ''' assigned before configurar is called, since every branch indexes it.
    ''' </summary>
    Public Dados_ As DataRow
    Public Delegate Sub Avancar_(ByVal tela_origem As Integer, ByVal status As Integer)
    ''' <summary>
    ''' Raised with the origin screen and the chosen status, and the listener decides what comes
    ''' next. This control always passes -1 as the origin.
    ''' </summary>
    Public Event Avancar As Avancar_

    Public Sub New()

        InitializeComponent()

        ' Runs after InitializeComponent so the controls the theme restyles already exist. With
        ' any other setting value the designer look is kept.
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout()
            tema.AplayThemeControlSimple(Me)
        End If

    End Sub

    Public Function salvar() As Boolean

    End Function

    Public Sub configurar()

        ' The value of tipo picks which options become visible. A tipo outside 0 to 11 leaves
        ' every option's visibility untouched.
        If Dados_("tipo") = 0 Then
            'Emergência

            radio_policia.Visible = True
            radio_tecnico.Visible = True
            radio_falsa.Visible = True

        ElseIf Dados_("tipo") = 1 Then
            'Primária 
            radio_vtr.Visible = True
            radio_contato_cliente.Visible = True
            radio_tecnico.Visible = True
            radio_falsa.Visible = True

            Dim data_inicio As Date = Dados_("data_inicio")

            ' comentario_op is written to the row only when the simplified option is allowed,
            ' unlike tipo 2, which sets it unconditionally.
            If tortaren.Configuracoes("ocorrencias_permitir_atendimento_simplificado") = 1 Then
                Dados_("comentario_op") = 1
                radio_simplificado.Visible = True

            End If

            ' When the client has already answered remotely, a false-alarm answer pre-checks that
            ' option and highlights it in dark red before the alert panel is shown.
            If Dados_("atendida_my_protection") = 1 Then

                If Dados_("falso") = 1 Then
                    radio_falsa.Checked = True
                    radio_falsa.ForeColor = Color.DarkRed
                End If

                AlertaMyProtection()

                If Dados_("classificacao") = 0 Then
                    'Desconhece
                    Label_alerta_myprotection.Text = "Cliente já sinalizou que desconhece o motivo do alarme, via myProtection!"

                    Label_alerta_myprotection.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                    Label_alerta_myprotection.ForeColor = Color.DarkRed

                End If

                ' Assigned after the classificacao message, so when both flags hold, this
                ' stolen-vehicle text replaces the earlier one.
                If Dados_("rastreamento_veiculo_furtado") = 1 Then

                    Label_alerta_myprotection.Text = "Cliente sinalizou veículo como furtado!!"

                    Label_alerta_myprotection.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                    Label_alerta_myprotection.ForeColor = Color.DarkRed


                End If


            End If

        ElseIf Dados_("tipo") = 2 Then
            'Pânico 
            radio_contato_cliente.Visible = True
            radio_vtr.Visible = True
            radio_tecnico.Visible = True
            Dados_("comentario_op") = 1

            Dim data_inicio As Date = Dados_("data_inicio")

            ' The false-alarm option is offered only shortly after the occurrence began. With a
            ' configured limit of 5, an occurrence started 3 minutes ago shows it, and one started
            ' 5 or more minutes ago does not.
            If DateDiff(DateInterval.Minute, data_inicio, Now) < tortaren.Configuracoes("ocorrencias_tempo_falsa_acidental") Then

                radio_falsa.Visible = True
            End If

            If tortaren.Configuracoes("ocorrencias_permitir_atendimento_simplificado") = 1 Then

                radio_simplificado.Visible = True

            End If

            If Dados_("atendida_my_protection") = 1 Then

                ' Here the pre-checked option is client contact, chosen from pessoa_no_local
                ' rather than falso. A value of 0 instead shows the warning text.
                If Dados_("pessoa_no_local") = 1 Then
                    radio_contato_cliente.Checked = True
                    radio_contato_cliente.ForeColor = Color.DarkRed

                End If

                AlertaMyProtection()

                If Dados_("pessoa_no_local") = 0 Then
                    'Desconhece
                    Label_alerta_myprotection.Text = "Cliente já sinalizou que desconhece o motivo do acesso, via myProtection!"

                    Label_alerta_myprotection.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                    Label_alerta_myprotection.ForeColor = Color.DarkRed

                End If
            End If

        ElseIf Dados_("tipo") = 3 Then
            'Disparo 
            radio_contato_cliente.Visible = True
            radio_vtr.Visible = True
            radio_tecnico.Visible = True
            radio_falsa.Visible = True
            If tortaren.Configuracoes("ocorrencias_permitir_atendimento_simplificado") = 1 Then

                radio_simplificado.Visible = True

            End If
            If Dados_("atendida_my_protection") = 1 Then

                If Dados_("falso") = 1 Then
                    radio_falsa.Checked = True
                    radio_falsa.ForeColor = Color.DarkRed
                End If

                AlertaMyProtection()

                If Dados_("classificacao") = 0 Then
                    Label_alerta_myprotection.Text = "Cliente já sinalizou que não esta no local, via myProtection!"

                    Label_alerta_myprotection.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                    Label_alerta_myprotection.ForeColor = Color.DarkRed

                End If
            End If

        ElseIf Dados_("tipo") = 4 Then
            'Deslocamento 
            radio_contato_cliente.Visible = True

        ElseIf Dados_("tipo") = 5 Then
            'Gps 
            radio_vtr.Visible = True
            ' For tipo 5 and 6 the simplified option ignores the settings flag and appears,
            ' relabelled, whenever travel is not mandatory. When travel is mandatory, only the
            ' relabelled VTR option is shown.
            If Dados_("deslocamento_obrigatorio") = 1 Then
                radio_vtr.Text = "Enviar VTR (obrigatório envio do agente Tatico)"
            Else
                radio_simplificado.Text = "Atendimento Interno (obrigatório comentário do operador)"
                radio_simplificado.Visible = True
            End If
        ElseIf Dados_("tipo") = 6 Then
            'Firmware
            radio_vtr.Visible = True
            If Dados_("deslocamento_obrigatorio") = 1 Then
                radio_vtr.Text = "Enviar VTR (obrigatório envio do agente Tatico)"
            Else
                radio_simplificado.Text = "Atendimento Interno (obrigatório comentário do operador)"
                radio_simplificado.Visible = True
            End If

        ElseIf Dados_("tipo") = 7 Then
            'Porta aberta  
            radio_morador.Visible = True
            radio_convidado.Visible = True
            ' The visitor and guest options are explicitly enabled, not only made visible.
            radio_convidado.Enabled = True
            radio_visitante.Visible = True
            radio_visitante.Enabled = True
            If tortaren.Configuracoes("ocorrencias_permitir_atendimento_simplificado") = 1 Then

                radio_simplificado.Visible = True

            End If
            radio_tecnico.Visible = True
            radio_falsa.Visible = True
        ElseIf Dados_("tipo") = 8 Then
            'Porta aberta sirene

            radio_contato_cliente.Visible = True
            radio_vtr.Visible = True
            radio_tecnico.Visible = True
            radio_falsa.Visible = True

            If tortaren.Configuracoes("ocorrencias_permitir_atendimento_simplificado") = 1 Then

                radio_simplificado.Visible = True

            End If

        ElseIf Dados_("tipo") = 9 Then
            'Estação (incêndio)  
            Radio_incendio.Visible = True
            radio_falsa.Visible = True
            radio_tecnico.Visible = True
        ElseIf Dados_("tipo") = 10 Then
            'Estação (falta de energia)
            radio_contato_cliente.Visible = True
            radio_vtr.Visible = True
            radio_tecnico.Visible = True
            radio_falsa.Visible = True
            If tortaren.Configuracoes("ocorrencias_permitir_atendimento_simplificado") = 1 Then

                radio_simplificado.Visible = True

            End If
        ElseIf Dados_("tipo") = 11 Then
            'Estação (falta de comunicação)
            radio_contato_cliente.Visible = True
            radio_vtr.Visible = True
            radio_tecnico.Visible = True
            radio_falsa.Visible = True

            If tortaren.Configuracoes("ocorrencias_permitir_atendimento_simplificado") = 1 Then

                radio_simplificado.Visible = True

            End If

        End If


    End Sub

    Private Sub AlertaMyProtection()

        Group_Alerta_myProtection.Visible = True

    End Sub

    ''' <summary>
    ''' Hides the alert panel while leaving any option checked in configurar as it is.
    ''' </summary>
    Private Sub PictureBox_fechar_alerta_Click(sender As Object, e As EventArgs) Handles PictureBox_fechar_alerta.Click

        Group_Alerta_myProtection.Visible = False

    End Sub

    Private Sub Button_avancar_Click(sender As Object, e As EventArgs) Handles Button_avancar.Click

        ' The first checked option in this order wins. Statuses run 0 to 8 and then 10, and no
        ' option maps to 9.
        If radio_policia.Checked Then

            RaiseEvent Avancar(-1, 0)

        ElseIf radio_contato_cliente.Checked Then

            RaiseEvent Avancar(-1, 1)

        ElseIf Radio_incendio.Checked Then

            RaiseEvent Avancar(-1, 2)

        ElseIf radio_tecnico.Checked Then

            RaiseEvent Avancar(-1, 3)

        ElseIf radio_vtr.Checked Then

            RaiseEvent Avancar(-1, 4)


        ElseIf radio_falsa.Checked Then

            RaiseEvent Avancar(-1, 5)

        ElseIf radio_morador.Checked Then

            RaiseEvent Avancar(-1, 6)

        ElseIf radio_visitante.Checked Then

            RaiseEvent Avancar(-1, 7)

        ElseIf radio_convidado.Checked Then

            RaiseEvent Avancar(-1, 8)
        ElseIf radio_simplificado.Checked Then

            RaiseEvent Avancar(-1, 10)

        Else

            ' With nothing checked, no event is raised and the operator is asked to choose.
            MsgBox("Selecione uma das opções para continuar!", MsgBoxStyle.Exclamation, "TORTAREN - Ocorrências")

        End If

        ' Runs after every click, even when only the warning was shown. It commits row edits such
        ' as comentario_op, so the row no longer reports them as pending.
        Dados_.AcceptChanges()

    End Sub

    Private Sub Control_ocorrencia_inicio_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
