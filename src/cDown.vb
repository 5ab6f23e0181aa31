Imports System.IO
Imports System.Net

Public Class cDown
    Public varStatusDown As String

    Private WithEvents httpClient As WebClient
    Private varDownCompleto As Boolean = False
    Private varBaixando As Boolean = False
    Private varDownFalhou As Boolean = False
    Private varArquivo As String
    Private lblStatus As Label = Nothing

    ''' <summary>
    ''' Starts an asynchronous download and waits for it while pumping the message loop. Returns
    ''' True only when the download finished and the file is not empty. Otherwise the partial file
    ''' is deleted.
    ''' </summary>
    Public Function Web_Down(varArquivoDown As String, varArquivoDestino As String, Optional ByRef vlblStatus As Label = Nothing) As Boolean

        lblStatus = vlblStatus

        Web_Down = False

        varArquivo = varArquivoDestino
        ' Keeps only the text after the last backslash. It is used as the file name in status
        ' messages and to derive the folder to create.
        Do While InStr(varArquivo, "\") <> 0
            varArquivo = Mid(varArquivo, InStr(varArquivo, "\") + 1, 100)
        Loop

        httpClient = New WebClient()
        AddHandler httpClient.DownloadFileCompleted, AddressOf DownloadedResult
        varDownCompleto = False
        varDownFalhou = False
        Call cFile.MKDirSub(cFormat.Left(varArquivoDestino, varArquivoDestino.Length - varArquivo.Length))
        httpClient.DownloadFileAsync(New Uri(varArquivoDown), varArquivoDestino)

        cFile.GravaTXT(Funcoes.App_Path() & "/Update.txt", "Fazendo down...")
        Dim vlHora1 As Date = TimeOfDay
        ' The wait runs in 10-second windows. Progress events set varBaixando. A window that saw
        ' progress clears the flag and starts another, and a full window with no progress ends the
        ' wait.
        Do
            If varBaixando = False Then
                varStatusDown = "Sem conexão ... " & DateDiff(DateInterval.Second, vlHora1, TimeOfDay)
                Application.DoEvents()
            End If
            Application.DoEvents()
            If varDownCompleto Then Exit Do
            If DateDiff(DateInterval.Second, vlHora1, TimeOfDay) > 10 Then
                If varBaixando = True Then
                    varBaixando = False
                    vlHora1 = TimeOfDay
                Else
                    Exit Do
                End If
            End If
        Loop

        If Not varDownCompleto Then
            varArquivo = ""
            ' After cancelling, the file may still be held open, so deletion is retried up to 5
            ' times, 3 seconds apart. If all attempts fail, the file remains.
            httpClient.CancelAsync()
            For varI As Integer = 1 To 5 ' tenta 5 vezes ... se não conseguir ... acabou
                Try
                    Kill(varArquivoDestino)
                Catch ex As Exception
                    cFuncoes.TempoMilisec(3000, False)
                    Continue For
                End Try
                Exit For
            Next
        Else
            Dim varfileInfo As New FileInfo(varArquivoDestino)
            ' A failed download leaves no file or a partial one, which is deleted like a file of zero bytes.
            If Not varfileInfo.Exists Then
                varDownCompleto = False
            ElseIf varfileInfo.Length = 0 OrElse varDownFalhou Then
                varDownCompleto = False
                varArquivo = ""
                For varI As Integer = 1 To 5 ' tenta 5 vezes ... se não conseguir ... acabou
                    Try
                        Kill(varArquivoDestino)
                    Catch ex As Exception
                        cFuncoes.TempoMilisec(3000, False)
                        Continue For
                    End Try
                    Exit For
                Next
            End If
        End If

        Web_Down = varDownCompleto

    End Function
    ''' <summary>
    ''' Blocking variant. Any download error surfaces as an exception to the caller, so True means
    ''' the file was written.
    ''' </summary>
    Public Function Web_DownSync(varArquivoDown As String, varArquivoDestino As String, Optional ByRef vlblStatus As Label = Nothing) As Boolean

        varArquivo = varArquivoDestino
        Do While InStr(varArquivo, "\") <> 0
            varArquivo = Mid(varArquivo, InStr(varArquivo, "\") + 1, 100)
        Loop

        httpClient = New WebClient()
        Call cFile.MKDirSub(cFormat.Left(varArquivoDestino, varArquivoDestino.Length - varArquivo.Length))
        httpClient.DownloadFile(New Uri(varArquivoDown), varArquivoDestino)

        cFile.GravaTXT(Funcoes.App_Path() & "/Update.txt", "Fazendo down...")
        Return True

    End Function
    ''' <summary>
    ''' Besides updating the status, this keeps the wait loop in Web_Down alive.
    ''' </summary>
    Private Sub httpClient_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles httpClient.DownloadProgressChanged
        If Not IsNothing(lblStatus) Then lblStatus.Text = "Baixando arquivo " & varArquivo & " ... " & e.ProgressPercentage & "%"
        varBaixando = True
        varStatusDown = "Baixando arquivo " & varArquivo & " ... " & e.ProgressPercentage & "%"
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' DownloadedResult calls this when the download ends, after setting varDownFalhou when it
    ''' ended in an error or was cancelled.
    ''' </summary>
    Private Sub Downloaded()
        varDownCompleto = True
        Application.DoEvents()
    End Sub

    Private Sub DownloadedResult(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs)
        varDownFalhou = e.Error IsNot Nothing OrElse e.Cancelled
        Downloaded()
    End Sub
    Sub FTP_Upload()
        UploadFile("c:\DSC05192.JPG", "ftp://203.0.113.10/DSC05192.JPG", ConfigGet(App_Path() & "\Veltatia.ini", "FTP", "Usuario", ""), ConfigGet(App_Path() & "\Veltatia.ini", "FTP", "Senha", ""))
    End Sub
    Public Sub UploadFile(_FileName As String, _UploadPath As String,
  _FTPUser As String, _FTPPass As String)

        ' Errors from reading the file size, opening the file or creating the request occur before
        ' the Try and reach the caller. Only errors during the transfer are shown in a message
        ' box.
        Dim _FileInfo As New System.IO.FileInfo(_FileName)

        ' Create FtpWebRequest object 
        Dim _FtpWebRequest As System.Net.FtpWebRequest = DirectCast(System.Net.FtpWebRequest.Create(New Uri(_UploadPath)),
System.Net.FtpWebRequest)

        ' Store the Username and Password 
        _FtpWebRequest.Credentials = New System.Net.NetworkCredential(_FTPUser, _FTPPass)

        ' Set the KeepAlive option to false 
        _FtpWebRequest.KeepAlive = False

        ' Set the timeout on the request to 20 seconds 
        _FtpWebRequest.Timeout = 20000

        ' Set the request method to UploadFile 
        _FtpWebRequest.Method = System.Net.WebRequestMethods.Ftp.UploadFile

        ' Set the transfer type for the request to Binary 
        ' If you want to transfer Text use Ascii instead 
        _FtpWebRequest.UseBinary = True

        ' Set the content length of the request to the file size so the server 
        ' that we are sending the complete file 
        _FtpWebRequest.ContentLength = _FileInfo.Length

        ' Set the buffer size to 2KB 
        Dim BufferSize As Integer = 2048

        ' Create a bytes array with the same length as the buffer size 
        Dim Buffer As Byte() = New Byte(BufferSize - 1) {}

        ' Declare a variable for the number of bytes read 
        Dim Readbytes As Integer = 0

        ' Declare FileStream to open and read the file from 
        Dim FileStream As System.IO.FileStream = _FileInfo.OpenRead()
        Dim AppendStream As System.IO.Stream = Nothing

        Try
            ' Declare the AppendStream that will write to the FTP server 
            AppendStream = _FtpWebRequest.GetRequestStream()

            ' Loop through while Readbytes is not zero 
            ' When the number of bytes read is equal to zero that is the end of the file 
            Readbytes = FileStream.Read(Buffer, 0, BufferSize)
            Do While Readbytes <> 0

                ' Write the file to the server in chunks the size of the Buffer 
                AppendStream.Write(Buffer, 0, Readbytes)
                Readbytes = FileStream.Read(Buffer, 0, BufferSize)
            Loop

            ' Close the Stream that is writing to the Server 
            AppendStream.Close()
            AppendStream.Dispose()

            FileStream.Close()
            FileStream.Dispose()

        Catch ex As Exception
            ' Error Occured 
            ' Message displayed to the user 
            MessageBox.Show(ex.Message, "Upload Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If AppendStream IsNot Nothing Then AppendStream.Dispose()
            FileStream.Dispose()
        End Try

    End Sub

End Class
