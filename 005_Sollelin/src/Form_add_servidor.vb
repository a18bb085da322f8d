' Keeps a list of server connection settings: it reads the list as JSON from the application
' settings, shows it in a grid, and adds or edits entries through the Form_new_server dialog.
' Changes live only in the in-memory Servidores list until Button2 writes it back to the settings;
' Button3 closes the form and discards them. After each change, lista rebuilds the grid from the
' list, so the list is the single source of truth and the grid is only a view of it. The backup
' buttons write the list to a file, or copy that file's text straight into the settings and close
' the form.
Imports System.IO
Imports System.Security.AccessControl
Imports System.Security.Principal

Public Class Form_add_servidor


    ''' <summary>
    ''' In-memory copy of the servers; every grid action changes this list, never the grid directly.
    ''' </summary>
    Dim Servidores As New List(Of parametros_servidor)

    Dim diretorio_log As String = "C:\TORTAREN\Estação\BackupConfig\"

    Dim filePath As String = diretorio_log + "confis.bkp"
    Dim filePath_All As String = diretorio_log + "confisAll.bkp"
    ''' <summary>
    ''' Evaluated once when the form is constructed, so a backup written later in the same session
    ''' does not enable the restore button until the form is opened again.
    ''' </summary>
    Dim fileExists As Boolean = File.Exists(filePath)

    Private Sub Form_add_servidor_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim list As String = My.Settings.config_servers
        ' The serialized empty list "[]" is two characters, so this skips deserializing when
        ' nothing is stored and leaves the empty list in place.
        If list.Length > 2 Then
            Servidores = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of parametros_servidor))(list)

        End If

        If Not Directory.Exists(diretorio_log) Then
            Directory.CreateDirectory(diretorio_log)
        End If

        If (fileExists) Then
            Button_backup_configs_carregar.Enabled = True
        Else
            Button_backup_configs_carregar.Enabled = False
        End If


        lista()

    End Sub

    Sub lista()

        ' Any error while filling a row is ignored and the loop moves on to the next server.
        On Error Resume Next

        DataGrid_servidores.Rows.Clear()
        For Each servidor In Servidores
            DataGrid_servidores.Rows.Add(servidor.id, servidor.descricao, servidor.host, servidor.porta_dados)
        Next

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim form As New Form_new_server

        If form.ShowDialog = DialogResult.Yes Then

            ' New ids continue from the current maximum, so ids 1 and 3 give 4 and an empty list
            ' gives 1; a removed id is reused only if it was the highest.
            Dim novo_id As Integer = If(Servidores.Count = 0, 1, Servidores.Max(Function(s) s.id) + 1)

            Servidores.Add(New parametros_servidor With {.id = novo_id, .descricao = form.txt_descricao.Text, .host = form.txt_host.Text, .porta_dados = form.txt_porta_dados.Text, .usuario = form.TextBox_usuario.Text, .senha = form.TextBox_senha.Text, .porta_http = form.txt_porta_http.Text, .login_automatico = form.CheckBox_login_autmatico.Checked, .sistema_usuario = form.usuario, .sistema_senha = form.senha})

            lista()
        Else
            'não fez nada ele saiu
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click


        Dim json As String = Newtonsoft.Json.JsonConvert.SerializeObject(Servidores)

        My.Settings.config_servers = json
        My.Settings.Save()

        ' Setting DialogResult on a modal form closes it and hands OK back to the caller.
        DialogResult = DialogResult.OK

    End Sub

    Private Sub DataGrid_servidores_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid_servidores.CellClick


        ' Column 4 edits and column 5 deletes; cell 0 holds the server id, and header clicks (row
        ' -1) are ignored.
        If e.RowIndex <> -1 And e.ColumnIndex = 5 Then '//delete

            Dim index As Integer = DataGrid_servidores.Rows(e.RowIndex).Cells(0).Value

            Dim result As MsgBoxResult = MsgBox("Remover este servidor da lista?", vbQuestion + vbYesNo, "Remove")

            If result = MsgBoxResult.Yes Then

                ' Removes by id rather than by grid position, so the result does not depend on the
                ' row order.
                Servidores.RemoveAll(Function(s) s.id = index)
                lista()

            End If


        ElseIf e.RowIndex <> -1 And e.ColumnIndex = 4 Then '//editar

            Dim id_servidor As Integer = DataGrid_servidores.Rows(e.RowIndex).Cells(0).Value
            ' The grid row is mapped back to the list through its id, because row positions and
            ' list positions are not linked.
            Dim index As Integer = Servidores.FindIndex(Function(s) s.id = id_servidor)

            Dim form As New Form_new_server
            form.txt_descricao.Text = Servidores(index).descricao
            form.txt_host.Text = Servidores(index).host
            form.TextBox_usuario.Text = Servidores(index).usuario
            form.TextBox_senha.Text = Servidores(index).senha
            form.txt_porta_dados.Text = Servidores(index).porta_dados
            form.txt_porta_http.Text = Servidores(index).porta_http
            form.CheckBox_login_autmatico.Checked = Servidores(index).login_automatico
            form.usuario = Servidores(index).sistema_usuario
            form.senha = Servidores(index).sistema_senha

            If form.ShowDialog = DialogResult.Yes Then

                Servidores(index).descricao = form.txt_descricao.Text
                Servidores(index).host = form.txt_host.Text
                Servidores(index).usuario = form.TextBox_usuario.Text
                Servidores(index).senha = form.TextBox_senha.Text
                Servidores(index).porta_dados = form.txt_porta_dados.Text
                Servidores(index).porta_http = form.txt_porta_http.Text
                Servidores(index).login_automatico = form.CheckBox_login_autmatico.Checked
                Servidores(index).sistema_usuario = form.usuario
                Servidores(index).sistema_senha = form.senha


                lista()

            Else
                'cancelou
            End If

        End If

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub Button_backup_configs_Click(sender As Object, e As EventArgs) Handles Button_backup_configs.Click

        Dim json As String = Newtonsoft.Json.JsonConvert.SerializeObject(My.Settings)

        ' criar backup

        Dim result As MsgBoxResult = MsgBox("Deseja criar um arquivo de backup com as configurações atuais dos servidores que costuma conectar?", vbQuestion + vbYesNo, "Criar Backup")

        If result = MsgBoxResult.Yes Then

            Dim json_config As String = Newtonsoft.Json.JsonConvert.SerializeObject(Servidores)

            ' The backup holds server credentials, so only the current Windows user may access it.
            ' Windows access rules exist only on Windows (Mono does not implement them).
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                Dim seguranca As New FileSecurity()
                seguranca.SetAccessRuleProtection(True, False)
                seguranca.AddAccessRule(New FileSystemAccessRule(WindowsIdentity.GetCurrent().User, FileSystemRights.FullControl, AccessControlType.Allow))
                ' Creating an empty file first lets the restricted access rules be applied before
                ' any credentials are written into it.
                File.WriteAllText(filePath, String.Empty)
                File.SetAccessControl(filePath, seguranca)
            End If

            ' Append is False, so any earlier backup is replaced; on platforms other than Windows
            ' the file is written without the access rule step.
            Using writer As New StreamWriter(filePath, False)
                writer.WriteLine(json_config)
            End Using


        End If


    End Sub

    Private Sub Form_add_servidor_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' The theme is applied on each activation, so it is reapplied every time the form regains
        ' focus.
        If My.Settings.tema_cores = 1 Then
            Dim temaEscuro As New Tema_layout
            temaEscuro.AplayThemeControl(Me)
        End If

    End Sub

    Private Sub Button_backup_configs_carregar_Click(sender As Object, e As EventArgs) Handles Button_backup_configs_carregar.Click

        Dim result As MsgBoxResult = MsgBox("Um arquivo de backup de configurações dos servidores foi encontrado, deseja restaurar?", vbQuestion + vbYesNo, "Backup Encontrado")

        If result = MsgBoxResult.Yes Then

            Dim fileStream As New FileStream(filePath, FileMode.Open, FileAccess.Read)
            Dim reader As New StreamReader(fileStream)
            Dim conteudo As String = String.Empty

            ' Lines are joined without separators; the backup is written as one JSON line, so this
            ' yields that JSON without its trailing newline.
            While Not reader.Peek = -1
                conteudo += reader.ReadLine()
            End While

            reader.Close()
            fileStream.Close()


            ' The file text is stored without being checked; it is only parsed the next time this
            ' form loads.
            My.Settings.config_servers = conteudo
            My.Settings.Save()

            DialogResult = DialogResult.OK

        End If

    End Sub
End Class
