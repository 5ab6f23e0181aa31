Imports System.Runtime.InteropServices
Imports System.Text

Module mZipWinrar

    ''' <summary>
    ''' Passed by reference to RARReadHeader, so field order and types must match the native header;
    ''' the two names are fixed 260-character buffers laid out inline.
    ''' </summary>
    Public Structure RARHeaderData
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)>
        Public ArcName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)>
        Public FileName As String
        Public Flags As Integer
        Public PackSize As Integer
        Public UnpSize As Integer
        Public HostOS As Integer
        Public FileCRC As Integer
        Public FileTime As Integer
        Public UnpVer As Integer
        Public Method As Integer
        Public FileAttr As Integer
        Public CmtBuf As String
        Public CmtBufSize As Integer
        Public CmtSize As Integer
        Public CmtState As Integer
    End Structure

    ''' <summary>
    ''' Passed by reference to RAROpenArchive: ArcName and OpenMode are read by the library, and
    ''' OpenResult is written back into this copy.
    ''' </summary>
    Public Structure RAROpenArchiveData
        Public ArcName As String 'Archive name
        Public OpenMode As UInteger 'Archive open mode
        Public OpenResult As UInteger 'Archive open result
        Public CmtBuf As String 'Comments buffer
        Public CmtBufSize As UInteger 'Size of comments buffer
        Public CmtSize As UInteger 'Size of stored comments
        Public CmtState As UInteger 'State of comments
    End Structure

    Public Structure RAROpenArchiveDataEx
        Public ArcName As String 'ASCII Archive name. NULL if Unicode name is used.
        Public ArcNameW As String 'Unicode Archive name or NULL if ANSI name is used.
        Public OpenMode As UInteger 'Archive open mode
        Public OpenResult As UInteger 'Archive open result
        Public CmtBuf As String 'Comments buffer
        Public CmtBufSize As UInteger 'Size of comments buffer
        Public CmtSize As UInteger 'Size of stored comments
        Public CmtState As UInteger 'State of comments
        Public Flags As UInteger 'Archive flags
        Public Reserved As UInteger '32 bytes reserved for future
    End Structure

    Public Enum RarOperations As Integer
        OP_EXTRACT = 0
        OP_TEST
        OP_LIST
    End Enum

    <DllImport("unrar.dll", EntryPoint:="RAROpenArchive")>
    Public Function RAROpenArchive(ByRef ArchiveData As RAROpenArchiveData) As IntPtr
    End Function

    <DllImport("unrar.dll", EntryPoint:="RARCloseArchive")>
    Public Function RARCloseArchive(hArcData As IntPtr) As Integer
    End Function

    <DllImport("unrar.dll", EntryPoint:="RARReadHeader")>
    Public Function RARReadHeader(hArcData As IntPtr, ByRef HeaderData As RARHeaderData) As Integer
    End Function

    <DllImport("unrar.dll", EntryPoint:="RAROpenArchiveEx")>
    Public Function RAROpenArchiveEx(ByRef ArchiveData As RAROpenArchiveDataEx) As IntPtr
    End Function

    <DllImport("unrar.dll", EntryPoint:="RARProcessFile")>
    Public Function RARProcessFile(hArcData As IntPtr, Operation As Integer, DestPath As String, DestName As String) As Integer
    End Function

    <DllImport("unrar.dll", EntryPoint:="RARGetDllVersion")>
    Public Function RARGetDllVersion() As Integer
    End Function

    ''' <summary>
    ''' Open modes go in OpenMode and operations in RARProcessFile; RAR_Descompacta uses open mode
    ''' 1, the extract mode, together with RAR_EXTRACT.
    ''' </summary>
    Public Const RAR_OM_LIST As Int32 = 0
    Public Const RAR_OM_EXTRACT As Int32 = 1
    Public Const RAR_SKIP As Int32 = 0
    Public Const RAR_TEST As Int32 = 1
    Public Const RAR_EXTRACT As Int32 = 2
    Public Const RAR_VOL_ASK As Int32 = 0
    Public Const RAR_VOL_NOTIFY As Int32 = 1

    Public Declare Function CharToOem Lib "user32" Alias "CharToOemA" (ByVal lpszSrc As String, ByVal lpszDst As String) As Int32
    ''' <summary>
    ''' Result codes from the archive calls; ERAR_END_ARCHIVE is the normal code that RARReadHeader
    ''' returns after the last entry, ending the extraction loop.
    ''' </summary>
    Public Const ERAR_END_ARCHIVE As Int32 = 10
    Public Const ERAR_NO_MEMORY As Int32 = 11
    Public Const ERAR_BAD_DATA As Int32 = 12
    Public Const ERAR_BAD_ARCHIVE As Int32 = 13
    Public Const ERAR_UNKNOWN_FORMAT As Int32 = 14
    Public Const ERAR_EOPEN As Int32 = 15
    Public Const ERAR_ECREATE As Int32 = 16
    Public Const ERAR_ECLOSE As Int32 = 17
    Public Const ERAR_EREAD As Int32 = 18
    Public Const ERAR_EWRITE As Int32 = 19
    Public Const ERAR_SMALL_BUF As Int32 = 20



    ''' <summary>
    ''' Extracts every entry of a RAR archive into varDestino through unrar.dll; on failure it shows
    ''' a message box and returns normally, without raising.
    ''' </summary>
    Public Sub RAR_Descompacta(strFileName As String, Optional ByVal varDestino As String = "C:\")


        ' The destination is made to end with a backslash, e.g. C:\Dados becomes C:\Dados\, before
        ' it is given to the library.
        If cFormat.Rigth(varDestino, 1) <> "\" Then
            varDestino = varDestino & "\"
        End If

        Dim hArcData As IntPtr
        Dim iRetCd As Integer

        Dim RAR_OpenArcData As RAROpenArchiveData = New RAROpenArchiveData()
        Dim RAR_Header As RARHeaderData = New RARHeaderData()
        Dim iRet As Integer

        ' The archive path is passed with an explicit null terminator for the native side.
        RAR_OpenArcData.ArcName = String.Concat(strFileName, vbNullChar)

        ' 1 is the extract mode, RAR_OM_EXTRACT; no comment buffer is supplied, so archive
        ' comments are not read.
        RAR_OpenArcData.OpenMode = 1
        RAR_OpenArcData.CmtBuf = Nothing
        Dim sb As StringBuilder = New StringBuilder()
        hArcData = RAROpenArchive(RAR_OpenArcData)

        ' RAROpenArchive fills in OpenResult; any nonzero value stops the routine before any entry
        ' is read.
        If RAR_OpenArcData.OpenResult <> 0 Then

            Dim sMsg As String

            sMsg = "Unable to open the Archieve -2 !!!" & vbNewLine & strFileName
            System.Windows.Forms.MessageBox.Show(sMsg)
            Exit Sub
        End If

        ' Each RARReadHeader that returns 0 moves to the next entry, and RARProcessFile must then
        ' be called for it; the loop ends when the reader returns nonzero.
        While RARReadHeader(hArcData, RAR_Header) = 0


            ' With DestName Nothing, the entry is written under varDestino with its stored name;
            ' the first entry that fails stops extraction of the rest.
            iRet = RARProcessFile(hArcData, RAR_EXTRACT, varDestino, Nothing)

            If iRet <> 0 Then

                Dim MsgX As String

                MsgX = "Unable to open the Archieve -3!!!" & vbNewLine & strFileName
                System.Windows.Forms.MessageBox.Show(MsgX)
                Exit While


            End If

        End While


        ' The handle is closed both after the last entry and after a failed entry.
        iRetCd = RARCloseArchive(hArcData)


    End Sub

End Module
