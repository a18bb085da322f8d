' Declares plain data holders nested in _Cliente_novo_old. Cadastro gains maintenance, emergency,
' key_id, SMS and notification, company, patrol and tab-display settings. telefone_usuario
' describes one phone number. Usuario holds a person's identity, access and contact data, and owns
' lists of telefone_usuario and other records. Every member declared here is an auto-implemented
' property with a public getter and setter, so nothing checks ranges or keeps related values
' consistent.
Namespace Modelos
Partial Public Class _Cliente_novo_old
    Partial Public Class Cadastro
        Public Property manutencao_programada_observacao As String
        ''' <summary>
        ''' Until assigned, DateTime properties hold DateTime.MinValue rather than Nothing, so an
        ''' unset date must be detected by comparing with that value.
        ''' </summary>
        Public Property manutencao_programada_ultima As DateTime
        Public Property manutencao_programada_comecar_em As DateTime
        Public Property sem_supervisao As Boolean
        ''' <summary>
        ''' Until assigned, String properties are Nothing, not an empty string.
        ''' </summary>
        Public Property instrucoes_emergencia As String
        Public Property numero_emergencia As String
        Public Property tem_cuidador As Boolean
        Public Property numero_cuidador As String

        Public Property key_id_ativo As Boolean
        Public Property key_id_status As Integer
        Public Property key_id_ultima_comunicacao As DateTime
        ''' <summary>
        ''' Integer properties default to 0 when never set.
        ''' </summary>
        Public Property key_id_intervalo_ack As Integer
        Public Property key_id_usuario As String
        Public Property key_id_senha As String
        Public Property key_id_envia_comandos As Boolean
        Public Property key_id_controlar_ack As Boolean

        ' Configurações de envio de SMS
        Public Property enviar_sms As Boolean
        ''' <summary>
        ''' Each SMS and notification flag is an independent Boolean, and nothing here makes the
        ''' per-category flags depend on enviar_sms or enviar_notificacoes.
        ''' </summary>
        Public Property enviar_sms_complemento As Boolean
        Public Property enviar_sms_atrasos As Boolean
        Public Property enviar_sms_alarmes As Boolean
        Public Property enviar_sms_acessos As Boolean
        Public Property enviar_sms_especiais As Boolean

        Public Property enviar_notificacoes As Boolean
        Public Property enviar_notificacoes_atrasos As Boolean
        Public Property enviar_notiticacoes_atrasos_resposta As Boolean

        Public Property enviar_notificacoes_alarmes As Boolean
        Public Property enviar_notificacoes_alarmes_resposta As Boolean

        Public Property enviar_notificacoes_acessos As Boolean
        Public Property enviar_notificacoes_acessos_reposta As Boolean

        Public Property enviar_notificacoes_especiais As Boolean
        Public Property enviar_notificacoes_especiais_resposta As Boolean

        Public Property enviar_notificacoes_financeiras As Boolean

        Public Property monitoramento_compartilhado As Boolean

        Public Property monitoramento_compartilhado_tempo_callback As Integer

        ''' <summary>
        ''' Changing other properties does not set this flag, because auto-properties run no code
        ''' when assigned.
        ''' </summary>
        Public Property Cadastro_alterado As Boolean

        Public Property controle_acesso As Boolean

        Public Property grupo_descricao As String
        Public Property subgrupo_descricao As String
        Public Property empresa As String
        Public Property cidade_empresa As String

        Public Property logo_empresa As String

        Public Property evento_ronda As String
        Public Property setor_ronda As Integer
        Public Property ultima_ronda As DateTime

        Public Property mostrar_aba_telefones_local As Boolean
        Public Property mostrar_aba_areas_sensores As Boolean
        Public Property carregar_areas_sensores As Boolean
        Public Property mostrar_aba_dispositivos_imagens As Boolean
        Public Property carregar_dispositivos_imagens As Boolean
    End Class

    ''' <summary>
    ''' Links to its client and user only through the integers id_cliente and id_usuario, and
    ''' through membership in Usuario.telefones.
    ''' </summary>
    Public Class telefone_usuario

        Public Property id As Integer
        Public Property id_cliente As Integer
        Public Property id_usuario As Integer
        Public Property tipo As Integer
        Public Property descricao As String
        Public Property numero As String
        Public Property sms As Boolean
        Public Property whatsapp As Boolean

        Public Property my_protection_alteracao_pendente As Boolean

    End Class

    Partial Public Class Usuario
        Public Property id As Integer
        Public Property id_cliente As Integer
        Public Property contato As Boolean
        Public Property importancia As Integer
        Public Property administrador As Boolean
        Public Property sindico As Boolean
        Public Property nome As String
        Public Property nome_completo As String
        Public Property genero As Integer
        Public Property CPF As String
        Public Property RG As String
        Public Property CNH As String
        Public Property CNH_CAT As String
        ''' <summary>
        ''' Stored as text, so this class neither parses nor validates the date.
        ''' </summary>
        Public Property data_nascimento As String
        Public Property email As String
        Public Property recebe_notificacao As Boolean

        ''' <summary>
        ''' Typed as Object, so it can hold a value of any type, and readers must check or convert
        ''' the type before use.
        ''' </summary>
        Public Property observacao As Object
        Public Property acesso_app As Boolean
        Public Property acesso_pagina As Boolean
        Public Property usuario As Boolean
        Public Property id_usuario As Integer
        Public Property funcao As String
        Public Property endereco_completo As String
        Public Property bairro As String
        Public Property cidade As String
        Public Property uf As String
        Public Property apartamento As String
        Public Property usuario_key_id As Boolean
        Public Property id_key_id As Integer
        Public Property solicita_senha_alarme_app As Boolean
        Public Property portaria_remota As Boolean
        Public Property posicao_controle_acesso As String
        Public Property ramal_interfone As String
        Public Property usuario_validade As Boolean
        ''' <summary>
        ''' Nothing ensures usuario_validade_inicio is earlier than usuario_validade_fim, or that
        ''' both are set when usuario_validade is True.
        ''' </summary>
        Public Property usuario_validade_inicio As DateTime
        Public Property usuario_validade_fim As DateTime

        ''' <summary>
        ''' List properties start as Nothing, so a list must be assigned before Add is called and
        ''' checked for Nothing before it is iterated.
        ''' </summary>
        Public Property cartoes_acesso As List(Of Cartoes_Acesso)
        Public Property portas_permitidas As List(Of Portas_Permitidas)
        Public Property palavra_chave_pessoal As String
        Public Property telefones As List(Of telefone_usuario)

        Public Property telemetria As Boolean
        ''' <summary>
        ''' Coordinates are kept as strings, so any numeric conversion happens wherever they are
        ''' read.
        ''' </summary>
        Public Property latitude As String
        Public Property longitude As String
        Public Property tem_agenda_personalizada As Boolean

        ''' <summary>
        ''' These user-level flags are separate from the sms and whatsapp flags on each
        ''' telefone_usuario, and no code here keeps the two in agreement.
        ''' </summary>
        Public Property recebe_sms As Boolean
        Public Property recebe_whatsapp As Boolean
        Public Property numeros_usuario As List(Of Numeros_Usuario)


        ''' <summary>
        ''' The foto and facial flags are stored apart from foto_data and facial_data, so a flag can
        ''' be True while its data is Nothing, or the reverse.
        ''' </summary>
        Public Property foto As Boolean
        Public Property foto_data As String
        Public Property facial As Boolean
        Public Property facial_data As String
        Public Property usar_facial_perfil As Boolean
        Public Property tipo_acesso As Boolean
        Public Property areas_permitidas As List(Of Areas_Permitidas)
        Public Property veiculos As List(Of Veiculo)
        Public Property senha_alarme As String

    End Class
End Class
End Namespace
