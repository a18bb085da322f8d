''' <summary>
''' Warns that the workstation is unusable during an update and, if the user confirms, launches
''' update.exe from the application folder. On Windows Vista or later it asks for elevation. If the
''' process starts, the whole application ends at once; if the launch fails, the application keeps
''' running. When the form is activated, a theme is applied if tema_cores is 1, and Button1 just
''' closes the dialog with OK.
''' </summary>
Public Class Form_alerta_update
    Private update_iniciado As Boolean = False

    Private Sub Form_alerta_update_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        If My.Settings.tema_cores = 1 Then
            Dim NewTheme As New Tema_layout
            'apply the theme to the control
            NewTheme.AplayThemeControl(Me)

        End If
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim bin_update As String = "update.exe"

        ' Cancel leaves everything as it was; only OK attempts the launch.
        If MessageBox.Show("Não sera possivel usar a estação durante a atualização!", "Update TORTAREN", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then
            carrega_admin()
            ' End terminates the whole application immediately, and only when carrega_admin
            ' recorded a successful start.
            If update_iniciado Then
                End
            End If
        End If


    End Sub

    Sub carrega_admin()
        Dim bin_update As String = "update.exe"

        Dim myprocess As Process
        myprocess = Nothing

        Dim myprocessstartinfo As New ProcessStartInfo
        myprocessstartinfo.FileName = IO.Path.Combine(My.Application.Info.DirectoryPath, bin_update)


        ' Major version 6 corresponds to Vista, so every later Windows also gets the "runas" verb.
        If Environment.OSVersion.Version.Major >= 6 Then ' Windows Vista or higher

            myprocessstartinfo.Verb = "runas"

        Else

            ' No need to prompt for Administrative Credentials on Windows XP
        End If

        myprocessstartinfo.Arguments = ""
        myprocessstartinfo.WindowStyle = ProcessWindowStyle.Normal
        myprocessstartinfo.ErrorDialog = True
        ' The Verb only takes effect through the shell, so UseShellExecute must stay True for the
        ' elevation prompt to appear.
        myprocessstartinfo.UseShellExecute = True


        Try

            ' The flag is reset first so that any exception from Start, such as a missing file or
            ' a declined prompt, leaves it False.
            update_iniciado = False
            myprocess = Diagnostics.Process.Start(myprocessstartinfo)
            update_iniciado = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Update TORTAREN")
        Finally

            ' Disposing frees only this handle to the process; the updater itself keeps running.
            If Not (myprocess Is Nothing) Then

                myprocess.Dispose()

            End If

        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
