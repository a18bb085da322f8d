' Holds a user's registration data as plain auto-properties inside the partial _Cliente_novo_old
' class, with no logic of its own. Usuario gathers profile, access, alarm, contact and biometric
' fields, and links through its list properties to the small record classes for cards, doors,
' numbers, areas and vehicles declared alongside it.
Namespace Modelos
Partial Public Class _Cliente_novo_old

    Partial Public Class Usuario

        ''' <summary>
        ''' Typed as Object rather than String, so any value can be assigned here and readers must
        ''' check its runtime type before using it as text.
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
        ''' An unset Date holds Date.MinValue, not Nothing, so an empty validity period looks like
        ''' the year 1 unless usuario_validade is checked too.
        ''' </summary>
        Public Property usuario_validade_inicio As Date
        Public Property usuario_validade_fim As Date
        ''' <summary>
        ''' None of the List properties has an initializer, so each stays Nothing until assigned,
        ''' and callers must test for Nothing before adding to it or looping over it.
        ''' </summary>
        Public Property cartoes_acesso As List(Of Cartoes_Acesso)
        Public Property portas_permitidas As List(Of Portas_Permitidas)
        Public Property palavra_chave_pessoal As String
        Public Property telefones As List(Of telefone_usuario)
        Public Property telemetria As Boolean
        Public Property latitude As String
        Public Property longitude As String
        Public Property tem_agenda_personalizada As Boolean
        Public Property recebe_sms As Boolean
        Public Property recebe_whatsapp As Boolean
        Public Property numeros_usuario As List(Of Numeros_Usuario)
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

    ''' <summary>
    ''' Declared in _Cliente_novo_old beside Usuario, not inside it, so outside code refers to it as
    ''' _Cliente_novo_old.Cartoes_Acesso.
    ''' </summary>
    Public Class Cartoes_Acesso
        Public Property id As Integer
        Public Property tipo As Integer
        Public Property numero_cartao As String
        Public Property descricao As String

    End Class

    Public Class Portas_Permitidas
        Public Property id As Integer
        Public Property id_dispositivo As Integer
        Public Property descricao As String
        ''' <summary>
        ''' The doors are held as one String, not a list, so any separation into single doors
        ''' happens outside this class.
        ''' </summary>
        Public Property portas As String
    End Class

    Public Class Telefone
        Public Property id As Integer
        Public Property id_cliente As Integer
        Public Property id_usuario As Integer
        Public Property tipo As Integer
        Public Property descricao As String
        Public Property numero As String
        Public Property my_protection_alteracao_pendente As Boolean
    End Class

    Public Class Numeros_Usuario
        Public Property id As Integer
        Public Property numero_usuario As Integer
        Public Property descricao As String
    End Class

    Public Class Areas_Permitidas
        Public Property id As Integer
        Public Property id_area As Integer
        ''' <summary>
        ''' Kept as an Integer beside id_area, and unset Integer fields such as these read as 0.
        ''' </summary>
        Public Property area As Integer
        Public Property descricao As String
    End Class

    Public Class Veiculo
        Public Property id As Integer
        Public Property tipo As Integer
        Public Property placa As String
        Public Property descricao As String

    End Class

End Class
End Namespace
