Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Newtonsoft.Json
Imports Sollelin
Imports Xunit

' The station keeps its session in tortaren's statics and runs one UI at a time: its tests run one by one.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Start-up: the server picker and the login dialog against the server stand-in over its seed data.</summary>
Public Class Inicio_LoginTests
    Implements IDisposable

    ''' <summary>
    ''' Static is included so the lookup finds shared members as well as instance ones, public or
    ''' not. Controls the designer declares WithEvents are properties in VB, which is why Membro
    ''' asks for a property.
    ''' </summary>
    Const Membros As BindingFlags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic
    ReadOnly servidor As Global.Servidor.Servidor
    ReadOnly porta As Integer

    Public Sub New()
        ' Binding to port 0 lets the OS pick a free loopback port. Stopping the listener releases
        ' that port so the server can bind it on the next lines.
        Dim livre = New TcpListener(IPAddress.Loopback, 0)
        livre.Start()
        porta = CType(livre.LocalEndpoint, IPEndPoint).Port
        livre.Stop()
        ' The server reads the "dados" folder copied beside the test binaries. xUnit builds a new
        ' class instance for each test, so each test starts its own server over that data.
        servidor = New Global.Servidor.Servidor(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dados"), Nothing)
        servidor.Iniciar(porta)
        ' As Main does with the station's version 1.0.0.0, the one the seed data distributes.
        tortaren.release_atualizacao = 1000
    End Sub

    ''' <summary>
    ''' Runs after each test, so that test's server stops before the next one starts.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        servidor.Parar()
    End Sub

    ''' <summary>
    ''' If the type has no such property, GetProperty returns Nothing and GetValue throws a
    ''' NullReferenceException.
    ''' </summary>
    Shared Function Membro(Of T)(o As Object, nome As String) As T
        Return CType(o.GetType().GetProperty(nome, Membros).GetValue(o), T)
    End Function

    ''' <summary>Shows the dialog; once it is up, fills it and presses its OK button. Closes it after 30 s if it stays open.</summary>
    Shared Function Confirmar(f As Form, preencher As Action(Of Form), Optional fechar As Func(Of Boolean) = Nothing) As DialogResult
        Dim fim = DateTime.Now.AddSeconds(30)
        Dim preenchido = False
        ' A WinForms timer ticks through the message loop that ShowDialog runs. That lets it act
        ' on the dialog while ShowDialog is blocking this thread.
        Dim timer = New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub(s, e)
                ' Before the dialog appears, the tick just waits. After a filled dialog has
                ' closed, it also stops the timer.
                If Not f.Visible Then
                    If preenchido Then timer.Stop()
                    Return
                End If
                ' On the first visible tick it fills the fields and presses OK, once only. The
                ' flag keeps later ticks from pressing it again while the dialog is busy.
                If Not preenchido Then
                    preenchido = True
                    preencher(f)
                    Membro(Of Button)(f, "bt_ok").PerformClick()
                ElseIf (fechar IsNot Nothing AndAlso fechar()) OrElse DateTime.Now > fim Then
                    timer.Stop()
                    f.Close()
                End If
            End Sub
        timer.Start()
        Return f.ShowDialog()
    End Function

    ''' <summary>
    ''' config_servers is set by reflection on the My.MySettings type, as a JSON array holding one
    ''' server. That server points at this test's data port and at HTTP port 8080.
    ''' </summary>
    Sub EscolheServidor()
        Dim settings = GetType(tortaren).Assembly.GetType("Sollelin.My.MySettings").GetProperty("Default").GetValue(Nothing)
        settings.GetType().GetProperty("config_servers").SetValue(settings, JsonConvert.SerializeObject({
            New parametros_servidor With {.id = 1, .descricao = "Central", .host = "127.0.0.1", .porta_dados = porta.ToString(), .porta_http = "8080",
                .usuario = "api", .senha = "tortaren", .login_automatico = True, .sistema_usuario = "operador", .sistema_senha = "op123"}
        }))
        Using f = New Form_seleciona_servidor()
            ' The fill action is empty, so the picker confirms whatever it holds when it appears.
            Assert.Equal(DialogResult.OK, Confirmar(f, Sub(x)
                                                        End Sub))
        End Using
    End Sub

    <Fact>
    Public Sub Escolhe_o_servidor_e_entra_com_um_usuario_do_servidor()
        EscolheServidor()
        Assert.Equal("127.0.0.1:" & porta, tortaren.host_servidor)
        Assert.Equal("http://127.0.0.1:8080", tortaren.host_servidor_http)

        Using login = New Form_login()
            Assert.Equal(DialogResult.OK, Confirmar(login, Sub(f)
                                                               ' The credentials come from what the picker left in
                                                               ' tortaren. No fixed strings are used.
                                                               Membro(Of TextBox)(f, "UsernameTextBox").Text = tortaren.login_usuario
                                                               Membro(Of TextBox)(f, "PasswordTextBox").Text = tortaren.login_senha
                                                           End Sub))
        End Using

        Assert.Equal("Ana Operadora", tortaren.UserConfig.nome)
        Assert.Equal("201", tortaren.UserConfig.telefonia_numero_ramal)
        Assert.False(String.IsNullOrEmpty(tortaren.Token_Sessao))
        ' Equal(Of Object) compares boxed values, so the setting must be a Long 5. The Integer 5
        ' would not match.
        Assert.Equal(Of Object)(5L, tortaren.Configuracoes("ocorrencias_tempo_falsa_acidental"))
        ' A successful login leaves exactly one session in the server's data.
        Assert.Single(servidor.Dados("sessoes"))
    End Sub

    <Fact>
    Public Sub Senha_errada_e_recusada_com_a_mensagem_do_servidor()
        ' The picker is skipped here, so the data host is set directly. The token is cleared, so
        ' the last assert shows that a refused login sets none.
        tortaren.host_servidor = "127.0.0.1:" & porta
        tortaren.Token_Sessao = Nothing
        Using login = New Form_login()
            Dim log = Membro(Of Label)(login, "lbl_log")
            Assert.Equal(DialogResult.Cancel, Confirmar(login, Sub(f)
                                                                   Membro(Of TextBox)(f, "UsernameTextBox").Text = "operador"
                                                                   Membro(Of TextBox)(f, "PasswordTextBox").Text = "errada"
                                                               End Sub, Function() log.Text <> "Autenticando..."))
            Assert.Equal("Usuário ou senha inválidos!", log.Text)
        End Using
        Assert.Null(tortaren.Token_Sessao)
    End Sub
End Class
