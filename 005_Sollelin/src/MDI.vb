' Declares the state held by the MDI main form: designer-generated grid columns, a context menu
' and a user filter dropdown, plus the plain fields that other members of this partial class
' share. Most fields are either flags, row indices for the tabs, or data lists that start as
' Nothing. The Public fields can be read and set from other forms as well as from this class.
Imports Microsoft.Web.WebView2.Core
Imports WebEye.Controls.WinForms.StreamPlayerControl
Imports System.ComponentModel
Imports Sollelin.Modelos

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MDI
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These four columns are DataGridViewTextBoxColumn instances, and WithEvents lets handlers
    ''' elsewhere in the class bind to them with Handles clauses.
    ''' </summary>
    Friend WithEvents latitude As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents longitude As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents speed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents p2p_alarmId As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This context menu is declared together with its two items, ToolStripMenuItem_sinc_monitorar
    ''' and ToolStripMenuItem_sinc_importar, so each item's Click can be handled by name.
    ''' </summary>
    Friend WithEvents MenuStrip_sinc_painel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem_sinc_monitorar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_sinc_importar As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Designer-numbered columns keep their generated names; Column_plataforma, Column_versao and
    ''' Column_status_conexao_descricao are the only ones in this group with descriptive names.
    ''' </summary>
    Friend WithEvents DataGridViewImageColumn8 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column_plataforma As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column_versao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column_status_conexao_descricao As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This dropdown button sits beside the ToolStripMenuItem fields declared after it, which the
    ''' designer numbers 1 and 3 to 6.
    ''' </summary>
    Friend WithEvents DropDownButton_filtro_usuario As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem


    'Posição da imagem em TreeView


    Dim node_selecionado As TreeNode 'Utilizado para buscar a ultima linha selecionada no tree, para voltar pra ela depois da aplicação do filtro
    'Id_ocorrencia	Nome	Duração da Ação	                                   Som	        Veloc Repet	Repetições	Procedimentos (ações)
    ''' <summary>
    ''' This is an Integer counter with the same overflow limit of 2,147,483,647 under the default
    ''' checked arithmetic.
    ''' </summary>
    Dim Contador As Integer 'Para o som


    ''' <summary>
    ''' Because this is a reference-type field with no initializer, it stays Nothing until a list is
    ''' assigned, so code reading it must assign it first.
    ''' </summary>
    Public UsuariosCliente As List(Of Modelos._Cliente_novo.Usuario)


    ''' <summary>
    ''' These Integer IDs default to 0 until a partition or zone is chosen.
    ''' </summary>
    Private ID_particao_selecionada As Integer
    Private ID_zona_selecionada As Integer
    ''' <summary>
    ''' These five Boolean flags all start as False under Visual Basic defaults.
    ''' </summary>
    Private conexao_remota As Boolean
    Private ativacao_remota As Boolean
    Private status_remoto As Boolean
    Private programacao_remotas As Boolean
    Private programador_remoto As Boolean

    ''' <summary>
    ''' Libera_som and estacao_muda are Public Booleans that start as False, and tempo_estacao_muda
    ''' starts at 0.
    ''' </summary>
    Public Libera_som As Boolean 'Libera o som para ser tocado
    Public estacao_muda As Boolean
    Public tempo_estacao_muda As Integer
    Public Agente_ativo_nome As String
    Public Agente_ativo_id As Integer
    Public Agente_ativo_veiculo As Integer
    ''' <summary>
    ''' These references stay Nothing until the instances are assigned.
    ''' </summary>
    Public _notificacao As NotifyIcon
    Public _ParametrosOcorrencias As Modelos._Parametros_Ocorrencias
    Public DadosCliente_new As Modelos._Cliente_novo.Dados_
    Public _controles As Form_p2p_controles_ptz
    ''' <summary>
    ''' These two Thread fields hold no thread until one is constructed and assigned to them.
    ''' </summary>
    Private tarefa_chama_comando_tcp_tela As Threading.Thread
    Private tarefa_atualiza_cliente As Threading.Thread
    ''' <summary>
    ''' monitora_central pairs with the Integer tempo_monitorar_central, and the two start as False
    ''' and 0.
    ''' </summary>
    Private monitora_central As Boolean
    Private tempo_monitorar_central As Integer

    ''' <summary>
    ''' This list of diary entries is Nothing until it is filled.
    ''' </summary>
    Private DiarioCliente As List(Of Modelos._Cliente_novo_historico.enetrada_diario)
    Public frame_id_ocorrencia_atvia As Integer
    Public id_cliente_aberto As Integer

#Region "Aba Controle conexoes"
    ''' <summary>
    ''' Fabricantes_ is a DataTable held for the connections tab, and the selected row index below
    ''' it starts at 0.
    ''' </summary>
    Private Fabricantes_ As DataTable
    Private linha_conexoes_ip_selecionada As Integer
#End Region

#Region "Aba Radio"
    ''' <summary>
    ''' This index starts at 0, which is also the index of a grid's first row.
    ''' </summary>
    Private linha_radios_selecionada As Integer
    Private Fabricantes_radio_ As DataTable
#End Region

#Region "Controle sem comunicacao"
    ''' <summary>
    ''' Each tab region keeps its own selected-row Integer, so moving in one grid does not change
    ''' the remembered row of another.
    ''' </summary>
    Private idLinhaSemCom As Integer
#End Region

#Region "Aba desarmados"
    Private idLinhaDesarmados As Integer
#End Region

#Region "Aba imagens de desarmados"
    Private idLinhaImagensDesarmados As Integer
#End Region

#Region "Aba imagens"
    ''' <summary>
    ''' Device records for the images tab are kept in this list, which is Nothing until it is
    ''' assigned.
    ''' </summary>
    Private _Imagens_Fabricantes As List(Of Modelos.ClienteImagensDispositivos.Device)
    Private idLinhaImagensDispositivos As Integer
#End Region

#Region "Aba Falhas"
    ''' <summary>
    ''' This row index for the failures tab starts at 0 until assigned.
    ''' </summary>
    Private idLinhaFalhas As Integer
#End Region

#Region "Aba permanencia"
    'tabela usada para relatorios
    Private idLinhaPermanencias As Integer

#End Region

#Region "Aba de chaves fora"
    ' tabela onde ficam registradas  as chaves que estão fora da central.
    Private idLinhaChavesFora As Integer
#End Region

End Class
