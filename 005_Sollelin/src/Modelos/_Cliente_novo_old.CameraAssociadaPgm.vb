' Groups plain data holders nested inside the partial class _Cliente_novo_old, reached from
' outside as _Cliente_novo_old._Camera_Associada, _Cliente_novo_old.Pgm_,
' _Cliente_novo_old._parametros_remoto and _Cliente_novo_old.Imagen. None of the four types has
' methods, constructors or validation, so each instance only carries values that other code sets
' and reads; instances share no state and need no call order. Unset members keep the language
' defaults: 0 for Integer, False for Boolean and Nothing for String and Object. _Camera_Associada
' and Imagen both carry a host string, the three port fields porta_http, porta_dados and
' porta_rtsp, and usuario and senha strings. The two types are unrelated, though, so moving data
' between them has to be done member by member.
Namespace Modelos
Partial Public Class _Cliente_novo_old

    Partial Public Class _Camera_Associada
        ''' <summary>
        ''' These explicit backing fields behave the same as the auto-properties in the other
        ''' classes: each setter stores the value unchanged and each getter returns it. Outside this
        ''' class they can only be reached through the matching properties.
        ''' </summary>
        Private _id_dvr As Integer
        Private _id_fabricante As Integer
        Private _id_cliente As Integer
        Private _descricao As String
        Private _ativa As Boolean
        Private _channel As Integer
        Private _qualidade As Integer
        Private _tcp As Boolean
        Private _host As String
        ''' <summary>
        ''' The port fields are plain Integers with no range check, so any value, including 0 or a
        ''' negative number, is stored as given. An unset port reads 0.
        ''' </summary>
        Private _porta_http As Integer
        Private _porta_dados As Integer
        Private _porta_rtsp As Integer
        Private _usuario As String
        ''' <summary>
        ''' _senha holds exactly the string that was assigned, and senha returns it unchanged.
        ''' </summary>
        Private _senha As String
        Private _p2p As Boolean
        Private _sdk As Boolean
        Private _rtsp As Boolean
        ''' <summary>
        ''' _rtsp_uri is independent of _host and _porta_rtsp, and nothing here builds one from the
        ''' others or compares them. Keeping them consistent is up to the caller.
        ''' </summary>
        Private _rtsp_uri As String

        Public Property id_dvr As Integer
            Get
                Return _id_dvr
            End Get
            Set(value As Integer)
                _id_dvr = value
            End Set
        End Property
        Public Property id_fabricante As Integer
            Get
                Return _id_fabricante
            End Get
            Set(value As Integer)
                _id_fabricante = value
            End Set
        End Property
        Public Property id_cliente As Integer
            Get
                Return _id_cliente
            End Get
            Set(value As Integer)
                _id_cliente = value
            End Set
        End Property
        Public Property descricao As String
            Get
                Return _descricao
            End Get
            Set(value As String)
                _descricao = value
            End Set
        End Property
        Public Property ativa As Boolean
            Get
                Return _ativa
            End Get
            Set(value As Boolean)
                _ativa = value
            End Set
        End Property
        Public Property channel As Integer
            Get
                Return _channel
            End Get
            Set(value As Integer)
                _channel = value
            End Set
        End Property
        Public Property qualidade As Integer
            Get
                Return _qualidade
            End Get
            Set(value As Integer)
                _qualidade = value
            End Set
        End Property

        Public Property tcp As Boolean
            Get
                Return _tcp
            End Get
            Set(value As Boolean)
                _tcp = value
            End Set
        End Property
        Public Property host As String
            Get
                Return _host
            End Get
            Set(value As String)
                _host = value
            End Set
        End Property
        Public Property porta_http As Integer
            Get
                Return _porta_http
            End Get
            Set(value As Integer)
                _porta_http = value
            End Set
        End Property
        Public Property porta_dados As Integer
            Get
                Return _porta_dados
            End Get
            Set(value As Integer)
                _porta_dados = value
            End Set
        End Property
        Public Property porta_rtsp As Integer
            Get
                Return _porta_rtsp
            End Get
            Set(value As Integer)
                _porta_rtsp = value
            End Set
        End Property
        Public Property usuario As String
            Get
                Return _usuario
            End Get
            Set(value As String)
                _usuario = value
            End Set
        End Property
        Public Property senha As String
            Get
                Return _senha
            End Get
            Set(value As String)
                _senha = value
            End Set
        End Property
        Public Property p2p As Boolean
            Get
                Return _p2p
            End Get
            Set(value As Boolean)
                _p2p = value
            End Set
        End Property
        Public Property sdk As Boolean
            Get
                Return _sdk
            End Get
            Set(value As Boolean)
                _sdk = value
            End Set
        End Property
        Public Property rtsp As Boolean
            Get
                Return _rtsp
            End Get
            Set(value As Boolean)
                _rtsp = value
            End Set
        End Property
        Public Property rtsp_uri As String
            Get
                Return _rtsp_uri
            End Get
            Set(value As String)
                _rtsp_uri = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Pgm_ and the classes after it use auto-implemented properties, whose hidden fields work like
    ''' the explicit ones above: no validation, and defaults until assigned.
    ''' </summary>
    Public Class Pgm_
        Public Property id As Integer
        Public Property id_cliente As Integer
        Public Property conta As String
        Public Property ativo As Boolean
        ''' <summary>
        ''' PGM is an Integer held apart from id, so one Pgm_ instance carries both numbers and
        ''' setting one never changes the other.
        ''' </summary>
        Public Property PGM As Integer
        Public Property descricao As String
        Public Property legenda_botao_pulso As String
        Public Property status_ As String
        Public Property pulso As Boolean
        ''' <summary>
        ''' pulso_tempo has no unit or range enforced here, and it is stored whether pulso is True
        ''' or False.
        ''' </summary>
        Public Property pulso_tempo As Integer

        Public Property my_protection_atalho As Boolean

        Public Property my_protection_atalho_barra As Boolean

        Public Property zona_supervisao As Boolean
        ''' <summary>
        ''' zona_supervisao_descricao is typed Object, so it accepts any value, including Nothing or
        ''' a non-string. Callers must check its runtime type before using it, unlike descricao,
        ''' which is always a String.
        ''' </summary>
        Public Property zona_supervisao_descricao As Object
        Public Property zona_supervisao_status As Integer
    End Class

    ''' <summary>
    ''' _parametros_remoto holds ten Boolean flags and two strings. Every flag reads False and both
    ''' strings read Nothing until they are set.
    ''' </summary>
    Public Class _parametros_remoto
        Public Property controle_remoto As Boolean
        Public Property controle_pgm As Boolean
        Public Property status_remoto As Boolean
        Public Property relogrio_remoto As Boolean
        Public Property reboot_remoto As Boolean
        Public Property libera_download As Boolean
        Public Property programador As Boolean
        Public Property programacao_remota As Boolean
        Public Property nome_modelo As String
        Public Property codigo_modelo As String
        Public Property arme_geral As Boolean
        Public Property desarme_geral As Boolean

    End Class

    Partial Public Class Imagen
        ''' <summary>
        ''' Imagen is Partial, so its members may be merged with other Partial Imagen declarations
        ''' nested in the same class into one type.
        ''' </summary>
        Public Property id As Integer
        Public Property id_cliente As Integer
        Public Property conta As String
        Public Property descricao As String

        Public Property fabricante As Integer
        Public Property tipo As Integer
        Public Property fabricante_descricao As String
        Public Property modelo As Integer
        Public Property modelo_descricao As String
        ''' <summary>
        ''' modelo_descicao_completa is kept apart from modelo_descricao and modelo; nothing here
        ''' derives one from another.
        ''' </summary>
        Public Property modelo_descicao_completa As String

        Public Property host As String
        Public Property porta_rtsp As Integer
        Public Property porta_dados As Integer
        Public Property porta_http As Integer
        Public Property usuario As String
        Public Property senha As String

        Public Property ativo As Boolean
        Public Property status_conexao As Integer
        Public Property supervisao As Boolean
        Public Property gateway_acesso As Boolean
        ''' <summary>
        ''' gateway_id is stored whether gateway_acesso is True or False, and it reads 0 when
        ''' unassigned.
        ''' </summary>
        Public Property gateway_id As Integer

        ''' <summary>
        ''' These access Booleans are independent, so several can be True at once, and no rule here
        ''' chooses between them.
        ''' </summary>
        Public Property acesso_direto As Boolean
        Public Property tcp_acesso As Boolean
        Public Property rtsp_acesso As Boolean
        Public Property p2p_acesso As Boolean

        Public Property p2p_id_plataforma As Integer
        Public Property p2p_origem As Integer
        Public Property p2p_id_usuario As Integer
        ''' <summary>
        ''' p2p_deviceSerial is a String and reads Nothing until set, unlike the Integer p2p fields
        ''' above it, which read 0.
        ''' </summary>
        Public Property p2p_deviceSerial As String
        Public Property Cloud_Intelbras As Boolean
        Public Property Cloud_Intelbras_porta_dinamica As Boolean
        Public Property Ezcloud_acesso As Boolean
        Public Property p2p_sdk As Boolean


    End Class


End Class
End Namespace
