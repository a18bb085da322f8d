Imports System
Imports System.Diagnostics
Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Net.Sockets
Imports Xunit

''' <summary>
''' Each test runs the updater in its own program folder, as a process (AtualizacaoCondutor), against
''' the server stand-in (stubs/Servidor, as a process too) serving the seed update list and a files
''' folder, reached as the code's own host through http_proxy.
''' </summary>
Public Class AtualizacaoTests
    Implements IDisposable

    ''' <summary>
    ''' Saida is the test's build folder; its binaries are copied into each program folder, and the
    ''' server process is started from here.
    ''' </summary>
    Shared ReadOnly Saida As String = AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>
    ''' Each test instance gets its own temporary root from a fresh GUID, so tests share no program,
    ''' data or repository folders; Dispose deletes it.
    ''' </summary>
    ReadOnly raiz As String = Path.Combine(Path.GetTempPath(), "atualizacao-" & Guid.NewGuid().ToString("N"))
    ReadOnly programa, arquivos As String
    Dim servidor As Process
    ''' <summary>
    ''' The port is chosen once per instance; Servir hands it to the server process and Rodar hands
    ''' it to the updater through http_proxy.
    ''' </summary>
    Dim porta As Integer = PortaLivre()

    Public Sub New()
        programa = Path.Combine(raiz, "programa")
        ' The imagens folder starts empty because the download writes mosaico, viewpopup and
        ' ViewRecord into it; one test deletes it to reach the error path.
        Directory.CreateDirectory(Path.Combine(programa, "imagens"))
        For Each f In Directory.GetFiles(Saida).Where(Function(arquivo) arquivo.EndsWith(".dll") OrElse arquivo.EndsWith(".exe") OrElse arquivo.EndsWith(".config"))
            File.Copy(f, Path.Combine(programa, Path.GetFileName(f)))
        Next
        ' Servir serves raiz/repositorio as the files root, so these files are reached under
        ' repositorio/estacao/64 below it.
        arquivos = Path.Combine(raiz, "repositorio", "repositorio", "estacao", "64")
        Directory.CreateDirectory(arquivos)
        For Each nome In New String() {"mosaico.exe", "viewpopup.exe", "ViewRecord.exe"}
            ' Each file is 50000 bytes whose pattern depends on the name length, so a swapped or
            ' cut download fails the byte comparison; mosaico.exe (11 characters) starts 11, 18,
            ' 25.
            File.WriteAllBytes(Path.Combine(arquivos, nome), Enumerable.Range(0, 50000).Select(Function(i) CByte((i * 7 + nome.Length) And 255)).ToArray())
        Next
        ' The station: a copy of AtualizacaoCondutor, which says so when started with no arguments.
        File.Copy(Path.Combine(Saida, "Update.Tests.exe"), Path.Combine(arquivos, "estacao_1_5_2_0.exe"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kill is called only while the server process is still running.
        If servidor IsNot Nothing AndAlso Not servidor.HasExited Then servidor.Kill()
        Try
            ' An IOException here is ignored, so a folder that cannot be removed does not fail the
            ' test.
            Directory.Delete(raiz, True)
        Catch ex As IOException
        End Try
    End Sub

    Private Shared Function PortaLivre() As Integer
        ' Port 0 lets the system pick a free loopback port; the listener is stopped at once so the
        ' server process can bind that port.
        Dim l = New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim p = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return p
    End Function

    ''' <summary>Starts the stand-in with the seed update list, its entry set to the given tipo.</summary>
    Private Sub Servir(tipo As String)
        Dim dados = Path.Combine(raiz, "dados")
        Directory.CreateDirectory(dados)
        Dim lista = File.ReadAllText(Path.Combine(Saida, "dados", "atualizacoes.json"))
        ' Only the exact text "tipo": "1" is replaced, so Servir("1") leaves the list unchanged
        ' and Servir("0") makes the entry run the setup.
        File.WriteAllText(Path.Combine(dados, "atualizacoes.json"), lista.Replace("""tipo"": ""1""", """tipo"": """ & tipo & """"))
        servidor = Process.Start(New ProcessStartInfo("mono", $"Servidor.exe --portas {porta} --dados ""{dados}"" --arquivos ""{Path.Combine(raiz, "repositorio")}""") With {
            .UseShellExecute = False,
            .RedirectStandardOutput = True,
            .WorkingDirectory = Saida
        })
        ' The server's first output line must announce that it is listening before any updater
        ' starts.
        Assert.StartsWith("Servidor ouvindo", servidor.StandardOutput.ReadLine())
        ' The remaining output is drained in the background so the server never blocks on a full
        ' pipe.
        servidor.StandardOutput.ReadToEndAsync()
    End Sub

    Private Function Rodar(roteiro As String, Optional registroMono As Boolean = False) As (codigo As Integer, saida As String)
        Dim psi = New ProcessStartInfo("mono", "Update.Tests.exe " & roteiro) With {
            .UseShellExecute = False,
            .RedirectStandardOutput = True,
            .RedirectStandardError = True,
            .WorkingDirectory = programa
        }
        ' MONO_IOMAP "all" lets mono match paths regardless of case and separator; http_proxy
        ' routes the updater's requests to the local port.
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("http_proxy") = "http://127.0.0.1:" & porta
        If registroMono Then
            ' Mono's own log of the processes it starts, on the standard output.
            psi.EnvironmentVariables("MONO_LOG_LEVEL") = "debug"
            psi.EnvironmentVariables("MONO_LOG_MASK") = "io-layer-process"
        End If
        Using p = Process.Start(psi)
            ' Both streams are read asynchronously before the wait, so a full pipe cannot stall
            ' the child until the timeout.
            Dim saida = p.StandardOutput.ReadToEndAsync()
            p.StandardError.ReadToEndAsync()
            ' The updater gets 90 seconds; a run still alive is killed before the assertion
            ' reports what it printed.
            Dim terminou = p.WaitForExit(90000)
            If Not terminou Then p.Kill()
            Assert.True(terminou, "the updater did not end: " & saida.Result)
            Return (p.ExitCode, saida.Result)
        End Using
    End Function

    Private Function NoPrograma(nome As String) As String
        Return Path.Combine(programa, nome)
    End Function

    <Fact>
    Public Sub Inicio_le_a_lista_mostra_o_termo_e_recusar_encerra()
        Servir("1")
        Dim r = Rodar("recusar")
        Assert.Equal(0, r.codigo)
        Assert.Equal("termo | versao 1.5 tipo 1", r.saida.Trim())
        Assert.Empty(Directory.GetFiles(NoPrograma("imagens")))
        Assert.False(File.Exists(NoPrograma("TORTAREN Estação.exe")))
    End Sub

    <Fact>
    Public Sub Tipo_1_baixa_os_arquivos_com_progresso_e_inicia_a_estacao()
        Servir("1")
        Dim saida = Rodar("aceitar").saida
        Assert.Contains("mensagem Baixar Arquivos | Download realizado com sucesso. | 100 %", saida)
        For Each nome In New String() {"mosaico.exe", "viewpopup.exe", "ViewRecord.exe"}
            Assert.Equal(File.ReadAllBytes(Path.Combine(arquivos, nome)), File.ReadAllBytes(NoPrograma("imagens/" & nome)))
        Next
        Assert.Equal(File.ReadAllBytes(Path.Combine(arquivos, "estacao_1_5_2_0.exe")), File.ReadAllBytes(NoPrograma("TORTAREN Estação.exe")))
        Assert.Contains("estacao iniciada: TORTAREN Estação.exe", saida)
    End Sub

    <Fact>
    Public Sub Cancelar_para_o_download_e_avisa_e_Sair_fecha()
        ' New Byte(39999999) holds 40,000,000 bytes, which keeps the download going long enough
        ' for the driver to press cancel once the progress bar passes 0.
        File.WriteAllBytes(Path.Combine(arquivos, "mosaico.exe"), New Byte(39999999) {})
        Servir("1")
        Dim r = Rodar("aceitar cancelar sair")
        Assert.Equal(0, r.codigo)
        Assert.Contains("mensagem Abortado", r.saida)
        Assert.Contains("sair | Cancelado", r.saida)
        Assert.False(File.Exists(NoPrograma("imagens/mosaico.exe")))
        Assert.False(File.Exists(NoPrograma("TORTAREN Estação.exe")))
    End Sub

    <Fact>
    Public Sub Sem_a_pasta_imagens_o_download_mostra_o_erro_e_volta_ao_inicio()
        ' With imagens gone the download fails; the driver then presses sair once lblstat reads
        ' Cancelado.
        Directory.Delete(NoPrograma("imagens"))
        Servir("1")
        Dim r = Rodar("aceitar sair")
        Assert.Equal(0, r.codigo)
        Assert.Contains("mensagem Error", r.saida)
        Assert.Contains("sair | Cancelado", r.saida)
        Assert.False(File.Exists(NoPrograma("TORTAREN Estação.exe")))
    End Sub

    <Fact>
    Public Sub Tipo_0_inicia_o_setup_da_arquitetura_da_maquina()
        Servir("0")
        ' Mono's process log goes to standard output, and the assertion below reads the line it
        ' writes when the setup's executable cannot be found.
        Dim saida = Rodar("aceitar", registroMono:=True).saida
        Assert.Contains("termo | versao 1.5 tipo 0", saida)
        ' The expected setup follows the machine: a 64-bit system picks setup_estacao_64.exe, any
        ' other picks setup_estacao_86.exe.
        Dim setup = If(Environment.Is64BitOperatingSystem, "setup_estacao_64.exe", "setup_estacao_86.exe")
        Assert.Contains("process_create: Couldn't find executable http://updates.example/repositorio/estacao/setup/" & setup, saida)
        Assert.False(File.Exists(NoPrograma("TORTAREN Estação.exe")))
    End Sub

    <Fact>
    Public Sub Servidor_inalcancavel_mostra_a_mensagem_de_erro()
        ' Servir is not called, so nothing listens on the proxy port; the error message comes
        ' first and the terms show an empty version and tipo.
        Dim saida = Rodar("recusar").saida
        Assert.StartsWith("mensagem ERRO", saida.Trim())
        Assert.Contains("termo | versao  tipo ", saida)
    End Sub
End Class
