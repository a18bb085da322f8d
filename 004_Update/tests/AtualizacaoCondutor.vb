Imports System
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' Run by the tests as a process of its own, since the updater ends its process (End): starts the
''' updater through its entry point and plays the user on its windows as the arguments say
''' (aceitar or recusar; cancelar; sair once a download has ended as cancelled), printing what it sees. Started with no arguments it stands
''' for the station that the updater downloads and starts, and says so.
''' </summary>
Module AtualizacaoCondutor
    ReadOnly vistos As New HashSet(Of Form)(), clicados As New HashSet(Of Form)()
    Dim cancelou, saiu As Boolean

    <STAThread>
    Sub Main(roteiro As String())
        If roteiro.Length = 0 Then
            Console.WriteLine("estacao iniciada: " & Path.GetFileName(GetType(AtualizacaoCondutor).Assembly.Location))
            Return
        End If
        Call New Thread(
            Sub()
                While True
                    Thread.Sleep(100)
                    Try
                        Passo(roteiro)
                    Catch ex As InvalidOperationException
                    End Try
                End While
            End Sub) With {.IsBackground = True}.Start()
        Iniciar()
    End Sub

    ' Apart from Main, so that the station's run (a copy of this assembly) needs no updater beside it.
    <MethodImpl(MethodImplOptions.NoInlining)>
    Private Sub Iniciar()
        GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, Nothing)
    End Sub

    Private Sub Passo(roteiro As String())
        Dim forms = Application.OpenForms.Cast(Of Form)().ToList()
        Dim principal = forms.OfType(Of Form1)().FirstOrDefault()
        Dim dialogos = forms.Where(Function(f) f.Visible AndAlso Not TypeOf f Is Form1).ToList()
        For Each f In dialogos.Where(AddressOf vistos.Add)
            Dizer(If(TypeOf f Is Form_termo, "termo | versao " & principal?.saida.versao & " tipo " & principal?.saida.tipo,
                                             "mensagem " & f.Text & " | " & Estado(principal)))
        Next
        ' Only the topmost dialog takes a click: the terms once, a message box until it closes (a box
        ' that opens over it, as the download's own "Abortado" does over the cancel's, can swallow it).
        Dim topo = dialogos.LastOrDefault()
        If TypeOf topo Is Form_termo AndAlso clicados.Add(topo) Then
            Clicar(topo, If(roteiro.Contains("recusar"), "bt_recusar", "bt_aceitar"))
        ElseIf topo IsNot Nothing AndAlso Not TypeOf topo Is Form_termo Then
            topo.BeginInvoke(New Action(AddressOf topo.Controls.OfType(Of Button)().First().PerformClick))
        End If
        If principal Is Nothing OrElse Not principal.Visible OrElse dialogos.Count > 0 Then Return
        If roteiro.Contains("cancelar") AndAlso Not cancelou AndAlso CType(Controle(principal, "ProgressBar1"), ProgressBar).Value > 0 Then
            cancelou = True
            Dizer("cancelar | " & Estado(principal))
            Clicar(principal, "btCancelar")
        ElseIf roteiro.Contains("sair") AndAlso Not saiu AndAlso Controle(principal, "lblstat").Text = "Cancelado" AndAlso Controle(principal, "btDownload").Enabled Then
            saiu = True
            Dizer("sair | " & Estado(principal))
            Clicar(principal, "btsair")
        End If
    End Sub

    Private Function Controle(f As Form, nome As String) As Control
        Return f.Controls.Find(nome, True)(0)
    End Function

    Private Sub Clicar(f As Form, botao As String)
        f.BeginInvoke(New Action(AddressOf CType(Controle(f, botao), Button).PerformClick))
    End Sub

    Private Function Estado(f As Form1) As String
        Return If(f Is Nothing, "",
            Controle(f, "lblstat").Text & " | " & CType(Controle(f, "ProgressBar1"), ProgressBar).Value & " % | " & Controle(f, "TextBox1").Text.Replace(Environment.NewLine, " / "))
    End Function

    Private Sub Dizer(linha As String)
        SyncLock vistos
            Console.WriteLine(linha)
            Console.Out.Flush()
        End SyncLock
    End Sub
End Module
