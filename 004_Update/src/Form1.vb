Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports Newtonsoft.Json

Public Class Form1
    Dim whereToSave As String = ""
    Public url_host As String = ""
    Public Delegate Sub AlterarTextosSafe(ByVal length As Long, ByVal position As Integer, ByVal percent As Integer, ByVal speed As Double)
    Public url As String = ""
    Public saida As New _atualizacoes
    Public ultimo As Boolean = False

    Public Sub verifica_versao()
        Dim httpRequest As System.Net.HttpWebRequest = Nothing
        Dim httpResponse As System.Net.HttpWebResponse = Nothing
        Dim uri As New Uri("http://updates.example/repositorio/estacao/64/update_new.php")

        Try
            ' Create a request using the URL.
            httpRequest = System.Net.WebRequest.Create(uri)
            ' Set the Method property of the request to GET.
            httpRequest.Method = "GET"

            httpRequest.ContentType = "Application/json"

            ' Get the response.
            httpResponse = httpRequest.GetResponse()

            ' Get the stream containing content returned by the server.
            ' Open the stream using a StreamReader for easy access.

            Dim responseReader As New System.IO.StreamReader(httpResponse.GetResponseStream())
            Dim rawresp As String = responseReader.ReadToEnd()
            responseReader.Close()


            saida = JsonConvert.DeserializeObject(Of List(Of _atualizacoes))(rawresp).Item(0)

            If (Environment.Is64BitOperatingSystem) Then
                url_host = saida.url_64
            Else
                url_host = saida.url_86
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "ERRO")

        Finally
            If httpResponse IsNot Nothing Then httpResponse.Close()
        End Try

    End Sub
    Public Sub carrega_admin()

        Dim exeName As String = "TORTAREN Estação.exe"
        Dim p As Process = Nothing
        Dim psi As New ProcessStartInfo

        psi.FileName = My.Application.Info.DirectoryPath & "\" & exeName
        If (Environment.OSVersion.Version.Major >= 6) Then ' Windows Vista or higher
            psi.Verb = "runas"
        Else ' No need to prompt for Admin credentials on Windows XP
        End If

        psi.Arguments = ""
        psi.WindowStyle = ProcessWindowStyle.Normal
        psi.ErrorDialog = True
        psi.UseShellExecute = True

        Try
            p = Process.Start(psi)
        Catch ex As Exception

        Finally

            If (Not p Is Nothing) Then
                p.Dispose()
            End If

        End Try
    End Sub
    Public Sub carrega_admin_setup(url As String)

        Dim p As Process = Nothing

        Try
            p = Process.Start(url)
        Catch ex As Exception
        Finally

            If (Not p Is Nothing) Then
                p.Dispose()
            End If

        End Try

    End Sub

    Public Sub AlterarTextos(ByVal length As Long, ByVal position As Integer, ByVal percent As Integer, ByVal speed As Double)

        lblsize.Text = Math.Round(length / 1024, 2) & " KB"
        lbldownloading.Text = url
        lblstat.Text = Math.Round(position / 1024, 2) & " KB of " & Math.Round(length / 1024, 2) & "KB (" & ProgressBar1.Value & " %)"
        lblpercent.Text = ProgressBar1.Value & " %"

        If speed = 0 Then
            lblspd.Text = "Calculando..."
        Else
            lblspd.Text = Math.Round(speed / 1024, 2) & " KB/s"
        End If

        ProgressBar1.Value = percent

    End Sub

    Private Sub btDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDownload.Click
        SaveFileDialog1.FileName = ""
        lblsloc.Text = whereToSave
        btDownload.Enabled = False
        btCancelar.Enabled = True
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub btCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelar.Click
        If BackgroundWorker1.IsBusy Then
            BackgroundWorker1.CancelAsync()
        End If
        If BackgroundWorker2.IsBusy Then
            BackgroundWorker2.CancelAsync()
        End If
        If BackgroundWorker3.IsBusy Then
            BackgroundWorker3.CancelAsync()
        End If
        btCancelar.Enabled = False
        lblstat.Text = "Cancelado"
        MessageBox.Show("Download Cancelado !", "Abortado", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        'make our webrequest/response
        'used for making the request to the server to download

        Dim myRequest As System.Net.HttpWebRequest
        Dim response As System.Net.HttpWebResponse = Nothing

        Try

            myRequest = CType(HttpWebRequest.Create(url), HttpWebRequest)

            'pass the response back from the server
            'used for downloading the file and getting the total byte size
            response = CType(myRequest.GetResponse(), HttpWebResponse)

        Catch ex As Exception
            MessageBox.Show("Um erro ocorreu durante o download do arquivo." & vbNewLine & "Possíveis causas :" & vbNewLine & "1) Arquivo não existe" & vbNewLine & "2) Erro no sevidor remoto " & vbNewLine & vbNewLine & "URL Origem: " & url & vbNewLine & vbNewLine & "Tente novamente, se o problema persistir entre em contato com o suporte do TORTAREN." & vbNewLine & "http://www.support.example/suporte" & vbNewLine & "Fone/Whats: (00) 0000-0000", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Invoke(New DownloadCompletoSafe1(AddressOf DownloadComplete), New Object() {True})
            Exit Sub
        End Try

        'get the total bytes to be downloaded
        'used for the progress bar
        Dim totalLength As Long = response.ContentLength

        'invoke the code for changing controls text
        'with our values gathered above
        Invoke(New AlterarTextosSafe(AddressOf AlterarTextos), New Object() {totalLength, 0, 0, 0})

        'fileStream
        'used to save locally
        Dim fs As FileStream = Nothing
        Try
            fs = New FileStream(whereToSave, FileMode.Create)

        'how many bytes have been downloaded
        'changes as the while loops below
        'loops until downloaded = totalLength
        Dim downloaded As Integer


        'holds the milliseconds to be used to determine
        'how fast downloading is going
        Dim watch As New Stopwatch

        'holds current transfer Rate to be used below
        Dim transRate As Double = -1

        'speedUpdate keeps track of how many loops 
        'and will be used to slow down the speed updating
        Dim speedUpdate As Integer = 0
        Dim bytesJanela As Long = 0


        While True
            If BackgroundWorker1.CancellationPending() Then
                Exit While
            End If

            'start timer
            watch.Start()

            'changed buffer size for more updating
            'so not to update UI so often just changed
            'value here (now 4k)
            Dim buffer(4095) As Byte

            'used to keep track of our bytesread
            Dim bytesSize As Integer = response.GetResponseStream.Read(buffer, 0, buffer.Length())

            'increment the downloaded count
            downloaded += bytesSize

            'used to send to progressbar
            Dim percent As Short = If(totalLength > 0, Math.Round(downloaded / totalLength * 100), 0)

            'invoke the code for changing controls text
            'with our values gathered so far
            Invoke(New AlterarTextosSafe(AddressOf AlterarTextos), New Object() {totalLength, downloaded, percent, transRate})

            'if we didnt save a thing we are finished so get out
            If bytesSize = 0 Then
                Exit While
            End If

            'write our values
            fs.Write(buffer, 0, bytesSize)
            bytesJanela += bytesSize

            'stop timer
            'we will only update the speed every 5 loops
            watch.Stop()
            speedUpdate += 1

            If speedUpdate >= 5 AndAlso watch.ElapsedMilliseconds > 0 Then
                transRate = bytesJanela / (watch.ElapsedMilliseconds / 1000)
                watch.Reset()
                speedUpdate = 0
                bytesJanela = 0

            End If
        End While
        Catch ex As Exception
            response.Close()
            If fs IsNot Nothing Then fs.Close()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Invoke(New DownloadCompletoSafe1(AddressOf DownloadComplete), New Object() {True})
            Exit Sub
        End Try


        'cleanup the write to disc
        response.GetResponseStream.Close()
        fs.Close()

        If BackgroundWorker1.CancellationPending() Then
            'User Cancelled the download
            File.Delete(whereToSave)

            'cancelled so empty our controls
            Invoke(New DownloadCompletoSafe1(AddressOf DownloadComplete), New Object() {True})
        Else
            Invoke(New DownloadCompletoSafe1(AddressOf DownloadComplete), New Object() {False})
        End If


    End Sub
    Public Delegate Sub DownloadCompletoSafe1(ByVal cancelled As Boolean)

    Sub DownloadComplete(ByVal cancelled As Boolean)
        btDownload.Enabled = True

        If cancelled Then

            btCancelar.Enabled = False
            lblstat.Text = "Cancelado"
            MessageBox.Show("Download Cancelado !", "Abortado", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ProgressBar1.Value = 0

        Else
            'completed successfully

            'efetua download da proxima atualizacao
            lblstat.Text = "Download realizado com sucesso."

            TextBox1.AppendText("          concluido!" & Environment.NewLine)


            fila_donwloads()


        End If


    End Sub

    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim T As Task = New Task(Sub() verifica_versao())
        T.Start()
        T.Wait()

        btDownload.Enabled = False
        btCancelar.Enabled = True

        'ALERTA DE VERSÃO SWEE QUE CONSISTE EM COMPLETAR FORMULARIO AUTORIZANDO A INSTALACAO 
        Dim termo As New Form_termo
        Dim result As DialogResult = termo.ShowDialog()
        If (result = DialogResult.OK) Then
            If (saida.tipo = "0") Then

                If (Environment.Is64BitOperatingSystem) Then
                    carrega_admin_setup(saida.url_setup_64)

                Else
                    carrega_admin_setup(saida.url_setup_86)

                End If

                Timer1.Enabled = True
            ElseIf (saida.tipo = "1") Then
                'atualiza estacao
                saida.estacao = 1
                fila_donwloads()
            ElseIf (saida.tipo = "2") Then
                'termina o ciclo
            End If
        Else
            'encerrado pelo usuario, nao executar
            End
        End If

    End Sub

    Public Sub fila_donwloads()

        If (saida.atualizar_mosaico = 1) Then
            TextBox1.AppendText("Baixando mosaico.exe    ")
            url = url_host & "mosaico.exe"
            whereToSave = My.Application.Info.DirectoryPath & "\imagens\mosaico.exe"
            lblsloc.Text = whereToSave

            BackgroundWorker1 = New System.ComponentModel.BackgroundWorker With {.WorkerSupportsCancellation = True}
            BackgroundWorker1.RunWorkerAsync()
            saida.atualizar_mosaico = 0
        ElseIf (saida.atualizar_viewpopup = 1) Then
            TextBox1.AppendText("Baixando viewpopup.exe  ")
            url = url_host & "viewpopup.exe"
            whereToSave = My.Application.Info.DirectoryPath & "\imagens\viewpopup.exe"
            lblsloc.Text = whereToSave

            BackgroundWorker1 = New System.ComponentModel.BackgroundWorker With {.WorkerSupportsCancellation = True}
            BackgroundWorker1.RunWorkerAsync()
            saida.atualizar_viewpopup = 0
        ElseIf (saida.atualizar_viewrecord = 1) Then
            TextBox1.AppendText("Baixando VIewRecord.exe ")
            url = url_host & "ViewRecord.exe"
            whereToSave = My.Application.Info.DirectoryPath & "\imagens\ViewRecord.exe"
            lblsloc.Text = whereToSave

            BackgroundWorker1 = New System.ComponentModel.BackgroundWorker With {.WorkerSupportsCancellation = True}
            BackgroundWorker1.RunWorkerAsync()
            saida.atualizar_viewrecord = 0
        ElseIf (saida.estacao = 1) Then
            TextBox1.AppendText("Baixando Estação.exe   ")
            Dim versao As String = saida.versao.Replace(".", "_") & "_" & saida.revisao.Replace(".", "_")
            url = url_host & "estacao_" & versao & ".exe"
            whereToSave = My.Application.Info.DirectoryPath & "\TORTAREN Estação.exe"
            lblsloc.Text = whereToSave

            BackgroundWorker1 = New System.ComponentModel.BackgroundWorker With {.WorkerSupportsCancellation = True}
            BackgroundWorker1.RunWorkerAsync()
            saida.estacao = 0
        Else
            btCancelar.Enabled = False

            Dim result As DialogResult = MessageBox.Show("Download feito com sucesso !", "Baixar Arquivos", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If (result = DialogResult.OK) Then
                carrega_admin()
                Timer1.Enabled = True
            End If
        End If

    End Sub

    Private Sub btsair_Click(sender As Object, e As EventArgs) Handles btsair.Click
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        End
    End Sub

End Class
