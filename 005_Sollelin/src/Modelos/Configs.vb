' Declares property-only model classes with no behavior: an internal message payload, a tracker
' result wrapping a code, a message and a list of trackers, and numbered records for sensors,
' tanks, inputs and outputs.
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports _Cliente_novo.FrmMain
Imports System.Net.NetworkInformation
Imports System.Security.Policy

Namespace Modelos
    Public Class MensagemInternaSend
        Public Property id_remetente As Integer
        Public Property id_destinatario As Integer
        Public Property remetente As String
        Public Property destino As String
        Public Property titulo As String
        Public Property mensagem As String
        ''' <summary>
        ''' Nothing here requires id_original to be set only when resposta is True.
        ''' </summary>
        Public Property resposta As Boolean
        Public Property id_original As Integer


    End Class
    Public Class Rastreadores
        Public Property codigo As Integer
        Public Property mensagem As String
        ''' <summary>
        ''' There is no initializer, so dados stays Nothing until assigned.
        ''' </summary>
        Public Property dados As List(Of _Cliente_novo._rastreador)
    End Class

    Public Class _sensores
        Public Property numero As Integer
        Public Property descricao As String
        Public Property valor As Decimal
    End Class
    Public Class _tamques
        Public Property numero As Integer
        Public Property descricao As String
        ''' <summary>
        ''' Capacity and litres are strings, unlike the Decimal sensor value, so they must be parsed
        ''' before any arithmetic.
        ''' </summary>
        Public Property capacidade As String
        Public Property litros As String
    End Class
    Public Class _entradas
        Public Property numero As Integer
        Public Property descricao As String
        Public Property status As Boolean
    End Class
    Public Class _saidas
        Public Property numero As Integer
        Public Property descricao As String
        Public Property status As Boolean
    End Class


End Namespace
