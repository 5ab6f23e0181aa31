Imports System.IO

''' <summary>
''' Keeps the installed program current against a remote version service. Verifica_AtualizaoEXE
''' compares the server's executable version with vgVersaoBuild. When they differ, it downloads a
''' RAR package into the Atualizacoes subfolder, unpacks it through mZipWinrar, swaps the executable
''' and restarts it, and it then enforces an age limit on the executable file.
''' Verifica_Versao_ArquivosApp checks Info.ini against the server, refreshes the rest of the
''' program folder the same way and moves aside files the package lacks. Verifica_AtualizaoTabelas
''' separately aligns local MySQL tables with a remote model database, using table comments as
''' version tags.
''' </summary>
Module mSistema


    ''' <summary>
    ''' Runs the executable update check, then always runs the age test on the installed executable,
    ''' whether or not the check succeeded; any exception from the check is only shown in a message
    ''' box, so control still reaches the age test.
    ''' </summary>
    Sub Verifica_AtualizaoEXE(Optional ByRef vlblStatus As Label = Nothing)
        Try
            Dim varVerExeWeb As String

            varVerExeWeb = Verifica_Versao_ArquivoExe()
            ' Verifica_Versao_ArquivoExe returns the sentinel "Err" when the server gives no
            ' response or reports an error, so that case never starts a download even though it
            ' differs from the build string.
            If varVerExeWeb <> mVariaveisG.vgVersaoBuild And varVerExeWeb <> "Err" Then
                Call cFile.GravaTXT(App_Path() & "/Update.txt", CStr(Date.Now) & " - Atualização disponível : " & varVerExeWeb, False)

                If Not IsNothing(vlblStatus) AndAlso Not IsNothing(vlblStatus.Text) Then vlblStatus.Text = "Atualização disponível : " & varVerExeWeb
                ' On a successful download, DownloadCompleto starts the new executable and calls
                ' Application.Exit for this instance.
                Call Atualiza_Versao_EXE()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Dim files As String = App_Path() & "\" & mVariaveisG.vgVersaoNome & ".exe"
        Dim infoReader As System.IO.FileInfo
        infoReader = New System.IO.FileInfo(files)
        ' Age is counted in whole days from the executable's last write time; e.g. 40 days skips
        ' the expiry branch and only shows the 30-day warning, while 46 days shows the expiry
        ' message and End terminates the process.
        Dim varDiasAtualizado As Integer = DateDiff(DateInterval.Day, infoReader.LastWriteTime, Date.Now)
        If varDiasAtualizado > 45 Then
            MsgBox("Versão do sistema vencido, solicite upgrade.", MsgBoxStyle.Information, "Aviso")
            End
        End If
        If varDiasAtualizado > 30 Then
            MsgBox("Versão do sistema desatualizada, solicite upgrade.", MsgBoxStyle.Information, "Aviso")
        End If

    End Sub


    ''' <summary>
    ''' Asks the version service for the executable version of vgVersaoNome, passing 10000 to
    ''' SendRequestGET; the body is a JSON string, decoded with Json.NET, and a Nothing response or
    ''' an "Error" body both become "Err".
    ''' </summary>
    Function Verifica_Versao_ArquivoExe(Optional ByRef vlblStatus As Label = Nothing)
        Dim varWS As New cConsomeWSAPI
        varWS.URLWSDL = "http://wsi.softhouse.example/api/versao/GetValue?Sistema=" & mVariaveisG.vgVersaoNome & "&Tipo=exe"
        Dim varResposta As String = varWS.SendRequestGET(10000)
        If IsNothing(varResposta) Then
            Return "Err"
        End If
        Dim varWeb As String = Newtonsoft.Json.JsonConvert.DeserializeObject(Of String)(varResposta)
        If varWeb = "Error" Then
            Return "Err"
        End If

        Return varWeb
    End Function

    ''' <summary>
    ''' Starts the app-folder update when ReadAll returns Nothing for Info.ini or when the whole
    ''' file text is not exactly "Versão: " followed by the server value; when the request gets no
    ''' response, the folder is left untouched.
    ''' </summary>
    Sub Verifica_Versao_ArquivosApp(Optional ByRef vlblStatus As Label = Nothing)

        '--------------------------Pasta App --------------------------------------
        Dim varWS As New cConsomeWSAPI
        varWS.URLWSDL = "http://wsi.softhouse.example/api/versao/GetValue?Sistema=" & mVariaveisG.vgVersaoNome & "&Tipo=app"
        Dim varResposta As String = varWS.SendRequestGET(10000)
        If IsNothing(varResposta) Then
            Exit Sub
        End If
        Dim varWeb As String = Newtonsoft.Json.JsonConvert.DeserializeObject(Of String)(varResposta)

        Dim varFile As String = cFile.ReadAll(App_Path() & "\Info.ini")

        If IsNothing(varFile) OrElse "Versão: " & varWeb <> varFile Then
            Call Atualiza_Versao_ArquivosApp(vlblStatus)
        End If

    End Sub

    Public Sub Autoexec(ByRef vlblStatus As Label)

    End Sub

    ''' <summary>
    ''' Downloads the packaged executable into Atualizacoes and hands it to DownloadCompleto;
    ''' progress text is written to Update.txt before each stage.
    ''' </summary>
    Private Sub Atualiza_Versao_EXE(Optional ByRef vlblStatus As Label = Nothing)
        Dim varArquivoRAR As String = mVariaveisG.vgVersaoNome & ".rar"
        Dim varArquivoDown As String = "https://www.softhouse.example/Downs/Executaveis/" & varArquivoRAR
        Dim varArquivoUpdate As String = App_Path() & "\Atualizacoes\" & varArquivoRAR

        Call cFile.GravaTXT(App_Path() & "/Update.txt", "Preparando pastas...", False)
        Call cFile.MKDirSub(App_Path() & "\Atualizacoes")
        ' Removes an archive left by an earlier run so the download writes a new file; the error
        ' raised when no such file exists is swallowed.
        Try : Kill(varArquivoUpdate) : Catch ex As Exception : End Try

        Call cFile.GravaTXT(App_Path() & "/Update.txt", "Verificando dll...", False)
        ' unrar.dll must sit beside the program before unpacking because mZipWinrar binds to it
        ' through DllImport; it is downloaded only when absent.
        If Not File.Exists(App_Path() & "/unrar.dll") Then
            If Not IsNothing(vlblStatus) AndAlso Not IsNothing(vlblStatus.Text) Then
                vlblStatus.Text = "Down unrar.dll"
                Application.DoEvents()
            End If
            Dim varDllDown As String = "https://www.softhouse.example/Downs/DLLs/unrar.dll"
            Dim varDown As New cDown
            Call varDown.Web_Down(varDllDown, App_Path() & "/unrar.dll", Nothing)
            varDown = Nothing
        End If

        Dim varObjDown As New cDown
        Call cFile.GravaTXT(App_Path() & "/Update.txt", "Iniciando down...", False)
        ' Only a successful synchronous download goes on to unpacking; otherwise one message is
        ' shown and the installed executable is left as it is.
        If varObjDown.Web_DownSync(varArquivoDown, varArquivoUpdate, vlblStatus) Then
            Call DownloadCompleto(varArquivoRAR)
        Else
            MsgBox("Não foi possível atualizar o sistema.", MsgBoxStyle.Information, "Aviso")
            Try
            Catch ex As Exception
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Refreshes the program folder from the app package: Atualizacoes is emptied first so that,
    ''' after unpacking, it holds only this package, which Limpa_Pasta_App uses to decide which
    ''' installed files are obsolete.
    ''' </summary>
    Private Sub Atualiza_Versao_ArquivosApp(Optional ByRef vlblStatus As Label = Nothing)

        Dim varArquivoRAR As String = mVariaveisG.vgVersaoNome & ".rar"
        Dim varArquivoDown As String = "https://www.softhouse.example/Downs/App/" & varArquivoRAR
        Dim varArquivoUpdate As String = App_Path() & "\Atualizacoes\" & varArquivoRAR


        Call cFile.MKDirSub(App_Path() & "\Atualizacoes")
        Call cFile.Apaga_ArquivosGeral(App_Path() & "\Atualizacoes")

        If Not File.Exists(App_Path() & "/unrar.dll") Then
            Dim varDllDown As String = "https://www.softhouse.example/Downs/DLLs/unrar.dll"
            Dim varDown As New cDown
            Call varDown.Web_Down(varDllDown, App_Path() & "/unrar.dll", Nothing)
            varDown = Nothing
        End If

        Dim varObjDown As New cDown
        ' Order matters: files are copied over the program folder, then Limpa_Pasta_App moves away
        ' installed files with no counterpart in Atualizacoes, and only then is Atualizacoes
        ' emptied, since emptying it earlier would make every file look obsolete.
        If varObjDown.Web_Down(varArquivoDown, varArquivoUpdate, vlblStatus) Then
            Call DownloadCompletoApp(varArquivoRAR)
            Call Limpa_Pasta_App(App_Path())
            Call cFile.Apaga_ArquivosGeral(App_Path() & "\Atualizacoes")
        Else
            MsgBox("Não foi possível atualizar a pasta sistema.", MsgBoxStyle.Information, "Aviso")
            Try
            Catch ex As Exception
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Unpacks the executable archive into Atualizacoes, moves the current executable aside as a
    ''' dated .old file, copies the new one and its .config into place and launches it.
    ''' </summary>
    Private Sub DownloadCompleto(varArquivoRAR As String)
        '----------------------------------------Atualização do Sistema---------------------------------------------
        Dim varArquivoZip As String = String.Concat(App_Path(), "\Atualizacoes\", varArquivoRAR)
        ' Derives the executable name from the archive name, e.g. Loja.rar becomes loja.exe; this
        ' lowercase name is used for every later path.
        Dim varArquivoReal As String = varArquivoRAR.ToLower().Replace(".rar", ".exe")
        If varArquivoRAR = "rar" Then
            varArquivoReal = "exe"
        End If

        ' Any unpacked executable left from an earlier run is deleted so that the file copied
        ' below comes from this archive.
        If File.Exists(String.Concat(App_Path(), "\Atualizacoes\", varArquivoReal)) Then
            Kill(String.Concat(App_Path(), "\Atualizacoes\", varArquivoReal))
        End If

        Call mZipWinrar.RAR_Descompacta(varArquivoZip, String.Concat(App_Path(), "\Atualizacoes\"))

        On Error Resume Next
        ' Backups from earlier updates are removed; an error such as there being no matching file
        ' is suppressed.
        Kill(String.Concat(App_Path(), "\*.old"))
        On Error GoTo 0

        If File.Exists(String.Concat(App_Path(), "\", varArquivoReal)) Then

            ' Windows lets a running executable be renamed but not overwritten, so it is moved
            ' aside first; RenameFile takes only a new name, giving loja-exe plus the yyyyMMdd
            ' date plus .old in the same folder.
            My.Computer.FileSystem.RenameFile(String.Concat(App_Path(), "\", varArquivoReal), String.Concat(varArquivoReal.Replace(".", "-"), Format(Now, "yyyyMMdd"), ".old"))
        End If

        ' Overwrite is allowed so that a file already at the target path does not stop the copy.
        My.Computer.FileSystem.CopyFile(String.Concat(App_Path(), "\Atualizacoes\", varArquivoReal), String.Concat(App_Path(), "\", varArquivoReal), True)

        On Error Resume Next
        ' The .config copy and the removal of the unpacked executable are optional, and any error
        ' in them is suppressed.
        My.Computer.FileSystem.CopyFile(String.Concat(App_Path(), "\Atualizacoes\", varArquivoReal, ".config"), String.Concat(App_Path(), "\", varArquivoReal, ".config"), True)
        Kill(String.Concat(App_Path(), "\Atualizacoes\", varArquivoReal))
        On Error GoTo 0

        ' The new executable is started only if it is in place; Application.Exit then closes this
        ' instance.
        If File.Exists(String.Concat(App_Path(), "\", varArquivoReal)) Then
            Process.Start(String.Concat(App_Path(), "\", varArquivoReal))
            Application.[Exit]()
        End If

    End Sub


    ''' <summary>
    ''' Unpacks the app archive into Atualizacoes and deletes the archive so it is not copied as an
    ''' app file; the unpacked tree is then mirrored over the program folder.
    ''' </summary>
    Private Sub DownloadCompletoApp(varArquivoRAR As String)
        '----------------------------------------Atualização do Sistema---------------------------------------------
        Dim varArquivoZip As String = App_Path() & "\Atualizacoes\" & varArquivoRAR
        Call mZipWinrar.RAR_Descompacta(varArquivoZip, App_Path() & "\Atualizacoes\")

        Try : Kill(varArquivoZip) : Catch ex As Exception : End Try

        Call Copia_Arquivos(App_Path() & "\Atualizacoes")

    End Sub


    ''' <summary>
    ''' Recursive copy: each target path is the source path with "\Atualizacoes" removed, e.g.
    ''' &lt;app&gt;\Atualizacoes\Rel\a.txt goes to &lt;app&gt;\Rel\a.txt; subfolders are created and
    ''' filled before the folder's own files.
    ''' </summary>
    Private Sub Copia_Arquivos(varPasta As String)
        '-Pastas
        Dim varDirInfo As New DirectoryInfo(varPasta)
        Dim varDirs As DirectoryInfo() = varDirInfo.GetDirectories()

        For Each varDir As DirectoryInfo In varDirs
            Call cFile.MKDirSub(varDir.FullName.Replace("\Atualizacoes", ""))

            Call Copia_Arquivos(varDir.FullName)

        Next

        '-Arquivos
        Dim varFilesInfo As FileInfo() = varDirInfo.GetFiles()

        For Each varFile As FileInfo In varFilesInfo
            Try

                ' Overwrite is forced; a file that cannot be copied, for instance one in use, is
                ' skipped without notice and the rest continue.
                My.Computer.FileSystem.CopyFile(varFile.FullName, varFile.FullName.Replace("\Atualizacoes", ""), True)
            Catch ex As Exception

            End Try
        Next

    End Sub

    ''' <summary>
    ''' Moves installed files that the new package lacks into a backup folder named after the
    ''' current yyyy-MM-dd date, recursing into every subfolder except any named Atualizacoes.
    ''' </summary>
    Private Sub Limpa_Pasta_App(varPasta As String)
        Dim varDirInfo As New DirectoryInfo(varPasta)
        Dim varDirs As DirectoryInfo() = varDirInfo.GetDirectories()

        For Each varDir As DirectoryInfo In varDirs

            If varDir.Name = "Atualizacoes" Then
            Else


                Call Limpa_Pasta_App(varDir.FullName)

            End If

        Next

        '-Arquivos
        Dim varFilesInfo As FileInfo() = varDirInfo.GetFiles()

        For Each varFile As FileInfo In varFilesInfo

            ' Only in the top folder, where varPasta equals App_Path(), are the program's own exe,
            ' exe.config, pdb, xml and rar, every .ini file and unrar.dll kept even if the package
            ' lacks them; nested folders have no exceptions.
            If varPasta = App_Path() Then
                If varFile.Name.ToLower() = mVariaveisG.vgVersaoNome.ToLower() & ".exe" Then
                    Continue For
                ElseIf varFile.Name.ToLower() = mVariaveisG.vgVersaoNome.ToLower() & ".exe.config" Then
                    Continue For
                ElseIf varFile.Extension = ".ini" Then
                    Continue For
                ElseIf varFile.Name.ToLower() = "unrar.dll" Then
                    Continue For
                ElseIf varFile.Name.ToLower() = mVariaveisG.vgVersaoNome.ToLower() & ".pdb" Then
                    Continue For
                ElseIf varFile.Name.ToLower() = mVariaveisG.vgVersaoNome.ToLower() & ".xml" Then
                    Continue For
                ElseIf varFile.Name.ToLower() = mVariaveisG.vgVersaoNome.ToLower() & ".rar" Then
                    Continue For
                End If

            End If

            ' A file counts as obsolete when the same relative path is absent under Atualizacoes,
            ' e.g. <app>\Rel\old.rpt is checked against <app>\Atualizacoes\Rel\old.rpt.
            Dim varDestino As String = varFile.FullName.Replace(App_Path(), App_Path() & "\Atualizacoes")
            If Not File.Exists(varDestino) Then
                Dim varPastaBak As String = "C:\VeltaTia\Copias\" & Format(DateTime.Now, "yyyy-MM-dd")
                Call cFile.MKDirSub(varPastaBak)

                Try
                    ' Rename moves the file into the backup folder; if a file of that name is
                    ' already there or the move fails, the file stays in place.
                    Rename(varFile.FullName, varPastaBak & "\" & varFile.Name)

                Catch ex As Exception

                End Try
            End If
        Next

    End Sub

    ''' <summary>
    ''' Lists the remote model tables for this program and calls cBancoDados.Compara_Tabelas for
    ''' each one whose local version differs or whose local table is absent.
    ''' </summary>
    Public Sub Verifica_AtualizaoTabelas(Optional ByRef vlblStatus As Label = Nothing)

        Dim varBD As cBancoDados = New cBancoDados(Nothing)
        Dim varSQLCon As String = String.Format("server={0};user id={1}; password={2}; database=gdmodelo2; pooling=false;", "mysql.softhouse.example", "gdmodelo", "YOUR_DB_PASSWORD")
        varBD.vConnectionString = varSQLCon
        varBD.OpenBD("")
        ' Rows are chosen by substring match on the sistemas column, so any row whose list
        ' contains the program name is included; EscapeString keeps quotes in the name from ending
        ' the literal.
        Dim varSQL As String = "SELECT * FROM _tabelas WHERE sistemas LIKE '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(mVariaveisG.vgVersaoNome) & "%'"
        Dim varTable As DataTable = varBD.FillTable(varSQL)


        ' The shared local connection is created on demand and stays in vgADOComLoc for the rest
        ' of the process.
        If IsNothing(mVariaveisG.vgADOComLoc) Then
            mVariaveisG.vgADOComLoc = New cBancoDados(Nothing)
        End If

        If IsNothing(varTable) Then Exit Sub
        For varI As Integer = 0 To varTable.Rows.Count - 1
            Dim varNome As String = varTable.Rows(varI).Item("TabelaNome").ToString()
            Dim varVersao As String = varTable.Rows(varI).Item("Versao").ToString()

            If Not IsNothing(vlblStatus) Then
                vlblStatus.Text = "Verificando tabelas... " & varNome
                Application.DoEvents()
            End If

            varSQL = "Show table status where name = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(varNome) & "' "
            Dim varTableLoc As DataTable = mVariaveisG.vgADOComLoc.FillTable(varSQL)
            ' The local version is the table comment; "-99-" marks a missing table, so a table
            ' absent locally is not skipped unless the remote version happens to equal it.
            Dim varVersaoLoc As String = "-99-"
            If varTableLoc.Rows.Count > 0 Then
                varVersaoLoc = varTableLoc.Rows(0).Item("comment").ToString()
            End If

            If varVersao = varVersaoLoc Then
                Continue For
            End If

            ' Tables of type Update are dropped locally before Compara_Tabelas runs; other types
            ' keep their existing local table.
            If varTable.Rows(varI).Item("Tipo").ToString() = "Update" Then
                mVariaveisG.vgADOComLoc.Comando_SQL("Drop table `" & varNome.Replace("`", "``") & "`", False)
            End If

            ' The status label turns red while a table is processed and gets its previous colour
            ' back afterwards; DoEvents lets the form repaint during the blocking work.
            Dim varOldCor As Color
            If Not IsNothing(vlblStatus) Then
                varOldCor = vlblStatus.ForeColor
                vlblStatus.ForeColor = Color.Firebrick
            End If
            Application.DoEvents()
            cBancoDados.Compara_Tabelas(varBD, varNome, varVersao, mVariaveisG.vgADOComLoc, varNome, vlblStatus)
            If Not IsNothing(vlblStatus) Then vlblStatus.ForeColor = varOldCor
        Next

    End Sub

    ''' <summary>
    ''' Data holder for one instalment record; the nullable fields tell an absent number or date
    ''' apart from zero or a default, and Id starts as an empty string while the other text fields
    ''' start as Nothing.
    ''' </summary>
    Public Class ContaWeb
        Public Id As String = ""
        Public CodigoParticipante As String = Nothing
        Public NomeParticipante As String = Nothing
        Public Situacao As String = Nothing
        Public Parcela As Nullable(Of Integer)
        Public ValorParcela As Nullable(Of Double)
        Public Vencimento As Nullable(Of Date)
        Public DataPagamento As Nullable(Of Date)
        Public IdPay As String = Nothing

    End Class


End Module
