' Collects hardware, operating system and network details of the local machine as display strings.
' It uses WMI (System.Management classes or late-bound GetObject monikers), My.Computer.Info, the
' registry and DNS. Every member is Shared and stands alone, so calls can come in any order; the
' one internal call is GetPlacaMaeSerialNumber using GetWindowsVersion when the board serial is
' unusable. Where WMI returns several rows, a function keeps one row or joins all rows with ", ".
' Some members catch failures and return a fixed fallback, while the others let exceptions reach
' the caller.
Imports System.Management
Imports System.Net
Imports Microsoft.Win32

Public Class cWinInfo

    Public Shared Function GetMemoryTotal() As String

        Dim vTotalRam As Double = My.Computer.Info.TotalPhysicalMemory
        ' Converts bytes to GiB by dividing by 1024 three times, so 8,589,934,592 bytes gives 8
        ' and is formatted as "8.00 G".
        vTotalRam = vTotalRam / 1024 / 1024 / 1024

        GetMemoryTotal = Format(vTotalRam, "0.00") & " G"

    End Function
    Public Shared Function GetOSFullName() As String
        GetOSFullName = My.Computer.Info.OSFullName
    End Function
    Public Shared Function GetResolucaoMonitor() As String
        Dim vHorizontal As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim vVertical As Integer = Screen.PrimaryScreen.Bounds.Height

        ' Reads only the primary screen, giving text such as "1920x1080".
        GetResolucaoMonitor = vHorizontal & "x" & vVertical
    End Function

    ''' <summary>
    ''' Looks up the volume serial of the logical disk that holds the given path. A path with no
    ''' root, or any exception including a WMI failure, yields an empty string.
    ''' </summary>
    Public Shared Function GetDriveSerialNumber(ByVal drive As String) As String

        Try

            Dim volumeSerial As String = String.Empty

            Dim driveName As String = System.IO.Path.GetPathRoot(drive)
            If driveName Is Nothing Then Return volumeSerial

            ' Win32_LogicalDisk names drives as "C:", so the backslash of a root such as "C:\" is
            ' removed, and a lone letter gets its colon back.
            driveName = driveName.Replace("\", "")

            If driveName.Length = 1 Then
                driveName += ":"
            End If

            Dim query As String = [String].Format("SELECT VolumeSerialNumber FROM Win32_LogicalDisk Where Name = '{0}'", driveName)
            Using searcher As New ManagementObjectSearcher(query)
                Using cllDrives As ManagementObjectCollection = searcher.[Get]()
                    ' If several rows match, the last one wins; no match leaves the empty string.
                    For Each itmDrive As ManagementObject In cllDrives
                        volumeSerial = Convert.ToString(itmDrive("VolumeSerialNumber"))
                    Next
                End Using
            End Using

            Return volumeSerial

        Catch ex As Exception

            Return String.Empty

        End Try

    End Function
    ''' <summary>
    ''' Reports the free space of a drive in the largest unit it exceeds. A drive that is not ready
    ''' gives "--".
    ''' </summary>
    Public Shared Function GetDriveSpace(ByVal drive As String) As String

        Dim diskInfo As New System.IO.DriveInfo(drive)
        If diskInfo.IsReady Then
            ' The byte count is held in the String-typed return value and used as a number below
            ' through implicit conversion.
            GetDriveSpace = diskInfo.TotalFreeSpace
        Else
            GetDriveSpace = "--"
            Exit Function
        End If

        ' 1024^4 is 1,099,511,627,776; each smaller unit divides the one above by 1024.
        Dim vTera As Int64 = Math.Pow(1024, 4)
        Dim vGiga As Int64 = vTera / 1024
        Dim vMega As Int64 = vGiga / 1024
        Dim vKilo As Int64 = vMega / 1024

        ' Comparisons are strict, so exactly 1,073,741,824 bytes falls to the M branch and prints
        ' "1024.00 M Bytes", while 5,368,709,120 bytes prints "5.00 G Bytes".
        If GetDriveSpace * 1.0 > vTera Then
            GetDriveSpace = Format(GetDriveSpace / vTera, "0.00") & " T Bytes"
        ElseIf GetDriveSpace * 1 > vGiga Then
            GetDriveSpace = Format(GetDriveSpace / vGiga, "0.00") & " G Bytes"
        ElseIf GetDriveSpace * 1.0 > vMega Then
            GetDriveSpace = Format(GetDriveSpace / vMega, "0.00") & " M Bytes"
        Else
            GetDriveSpace = Format(GetDriveSpace / vKilo, "0.00") & " K Bytes"
        End If

    End Function
    ''' <summary>
    ''' Joins Caption, BuildNumber and InstallDate of the Win32_OperatingSystem row, as WMI returns
    ''' them, with three-space separators. It returns an empty string when there is no row.
    ''' </summary>
    Public Shared Function GetWindowsVersion() As String

        GetWindowsVersion = ""
        Using query As New ManagementObjectSearcher("Select * From Win32_OperatingSystem")
            Using resultados As ManagementObjectCollection = query.Get()

                For Each os As ManagementObject In resultados
                    GetWindowsVersion = os("Caption") & "   V." & os("BuildNumber") & "   Inst." & os("InstallDate")
                Next
            End Using
        End Using

        GetWindowsVersion = GetWindowsVersion

    End Function
    ''' <summary>
    ''' Returns the SerialNumber of the last Win32_OperatingSystem row, or an empty string when
    ''' there is none.
    ''' </summary>
    Public Shared Function GetWindowsKey() As String

        Dim query As New ManagementObjectSearcher("Select * From Win32_OperatingSystem")
        Dim resultados As ManagementObjectCollection = query.Get()
        GetWindowsKey = ""
        For Each os As ManagementObject In resultados
            GetWindowsKey = os("SerialNumber")
        Next

        GetWindowsKey = GetWindowsKey

    End Function
    Public Shared Function GetPlacaMaeSerialNumber() As String

        Dim objWMIService As Object
        Dim objItems As Object
        Dim objItem As Object
        Dim varSerial As String = ""
        Dim varRetorno As String = ""

        ' The moniker with no path binds to the default WMI namespace through late binding.
        objWMIService = GetObject("WinMgmts:")
        objItems = objWMIService.InstancesOf("Win32_BaseBoard")
        ' Serials of all boards are joined with ", ", and only the manufacturer of the last board
        ' is kept for the fallback.
        For Each objItem In objItems
            varSerial = varSerial & ", " & objItem.SerialNumber
            varRetorno = objItem.manufacturer
        Next
        ' Drops the leading ", ", so a single board "ABC" gives "ABC" and boards "A" and "B" give
        ' "A, B".
        If varSerial.Length > 0 Then
            varSerial = varSerial.Substring(2)
        End If
        If InStr(varSerial, "00000") <> 0 Or Trim(varSerial) = "" Then 'Caso o serial seja zero ou igual a branco
            ' The substitute joins a value derived from the trimmed manufacturer and one derived
            ' from cFormat.Rigth(GetWindowsVersion, 28), separated by "-W".
            varSerial = cFormat.Soma_ASCII(cFormat.ASCII_Puro(varRetorno.Trim))
            varSerial = varSerial & "-W" & cFormat.Soma_ASCII_Exp(cFormat.Rigth(GetWindowsVersion, 28))
        End If

        GetPlacaMaeSerialNumber = varSerial

    End Function

    ''' <summary>
    ''' Pega o numero de série do Windows 
    ''' </summary>
    ''' <returns>Numero de Serie do Windows CryptoGraphy</returns>
    Public Shared Function GetWindowsInstalCryptography() As Object
        Dim ID As Object

        Dim local As RegistryKey

        Dim chave As RegistryKey

        ' Caso o SO seja diferente de 64 bits o comando abaixo ira retornar um erro ler o ID criptografico na rota abaixo partindo da raiz no registro
        ID = Microsoft.Win32.Registry.GetValue(
          "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Cryptography", "MachineGuid", "defaultValue")

        ' Registry.GetValue returns Nothing when the key is absent and the supplied default when
        ' only the value is missing. Both cases fall through to the explicit 64-bit view.
        If ID Is Nothing OrElse ID.ToString() = "defaultValue" Then
            ' Abaixo esta o codigo que funciona para 64bits e 32bits ao mesmo tempo, basta que o usuario tenha privilegios de administrador
            local = RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, RegistryView.Registry64)

            chave = local.OpenSubKey("SOFTWARE\Microsoft\Cryptography",
                                                  RegistryKeyPermissionCheck.ReadSubTree)

            ID = chave.GetValue("MachineGuid", "defaultValue")


            local.Close()

            chave.Close()


            ' Gives an empty string if the 64-bit view also lacks the value, and the GUID text
            ' otherwise.
            If ID IsNot Nothing AndAlso ID.ToString() <> "defaultValue" Then

                Return ID.ToString()
            Else

                Return String.Empty
            End If
        End If

        ' Reached only when the first read found a real value.
        Return ID.ToString()
    End Function
    Public Shared Function GetCpuSerialNumber() As String


        Try
            Dim vNomeMaquina As String = "."

            ' The machine name "." makes the moniker target the local computer.
            Dim WMI As Object = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" & vNomeMaquina & "\root\cimv2")
            Dim objCol As Object = WMI.ExecQuery("Select * from Win32_Processor")
            Dim objprop As Object

            Dim Id1 As String = ""

            For Each objprop In objCol
                Id1 = Id1 & ", " & objprop.ProcessorId
            Next
            If Id1.Length > 0 Then
                Id1 = Id1.Substring(2)
            End If
            ' After all ProcessorId values are joined with ", ", only what cFormat.Rigth returns
            ' for 10 characters is kept, then trimmed.
            Id1 = Trim(cFormat.Rigth(Id1, 10))
            GetCpuSerialNumber = Id1

        Catch ex As Exception

            ' Any failure in WMI or formatting returns the fixed "999999999".
            GetCpuSerialNumber = "999999999"

        End Try

    End Function
    Public Shared Function GetEnderecoIP() As String
        Dim hostIPs As IPHostEntry
        Dim ipAdress As IPAddress
        Dim stringIP As String
        ' Resolves the local host name and uses only the first address returned; the address is
        ' rebuilt from its numeric Address value before being turned into text.
        hostIPs = Dns.GetHostByName(Dns.GetHostName())
        ipAdress = New IPAddress(hostIPs.AddressList(0).Address)
        stringIP = ipAdress.ToString
        hostIPs = Nothing

        GetEnderecoIP = stringIP
        GetEnderecoIP = GetEnderecoIP
    End Function
    ''' <summary>
    ''' Auto lets the runtime choose the Unicode or ANSI entry point of SetComputerName.
    ''' </summary>
    Private Declare Auto Function SetComputerName Lib "kernel32.dll" (ByVal lpComputerName As String) As Boolean
    ''' <summary>
    ''' First tries the WMI Rename method on the Win32_ComputerSystem instance named after the
    ''' current host, ignoring any error. It then calls SetComputerName, and only that call decides
    ''' the Boolean returned.
    ''' </summary>
    Public Shared Function TrocaNomeComputador(ByVal varNomeNovo As String) As Boolean
        Try
            Dim vPath As New ManagementPath
            vPath.Server = Dns.GetHostName
            vPath.NamespacePath = "root\CIMV2"
            vPath.RelativePath = "Win32_Computersystem.Name='" & vPath.Server & "'"
            Dim objC As New ManagementObject(vPath)
            Dim obj As Object() = {varNomeNovo}
            objC.InvokeMethod("Rename", obj)
        Catch ex As Exception
        End Try
        TrocaNomeComputador = SetComputerName(varNomeNovo)
    End Function
    Public Shared Function GetNomeComputador() As String
        GetNomeComputador = System.Environment.MachineName
    End Function
    Public Shared Function GetHostNameFromIP(ByRef IP As String) As String
        ' Reverse DNS lookup with no catch, so resolution failures reach the caller. IP is ByRef
        ' but is never changed.
        Dim entry As IPHostEntry = Dns.GetHostEntry(IP)
        Return entry.HostName
    End Function
    Public Shared Function GetNomeRede() As String
        GetNomeRede = ""
        Dim info As NetworkInformation = NetworkInformation.LocalComputer
        Console.WriteLine(info.ToString())

        ' Only the workgroup case sets the result. A domain member or an unjoined machine returns
        ' an empty string, and the Console lines are diagnostics only.
        If info.Status = NetworkInformation.JoinStatus.Workgroup Then
            Console.WriteLine("You are part of a workgroup")
            Console.WriteLine(info.DomainName)
            GetNomeRede = info.DomainName
        ElseIf info.Status = NetworkInformation.JoinStatus.Domain Then
            Console.WriteLine("You are part of a domain")
            Console.WriteLine(info.DomainName)
        Else
            Console.WriteLine("You are not in a domain or workgroup")
        End If
        GetNomeRede = GetNomeRede
    End Function
    Public Shared Function GetMACAddress() As String
        Dim wmi As ManagementClass = New ManagementClass("Win32_NetworkAdapterConfiguration")
        Dim moc As ManagementObjectCollection = wmi.GetInstances()
        Dim macId As String = String.Empty
        For Each mo As ManagementObject In moc
            ' Once an IP-enabled adapter has supplied an address, later adapters are skipped, so
            ' the first such adapter wins.
            If macId.Equals(String.Empty) Then

                If mo("IPEnabled") Then macId = mo("MacAddress").ToString()
                mo.Dispose()
            End If
            ' Strips colons, so "AA:BB:CC:DD:EE:FF" becomes "AABBCCDDEEFF". With no IP-enabled
            ' adapter the result stays empty.
            macId = macId.Replace(":", String.Empty)
        Next
        Return macId
    End Function
    Public Shared Function GetCpuDescription(ByVal varShort As Boolean) As String


        Dim vNomeMaquina As String = "."

        Dim WMI As Object = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" & vNomeMaquina & "\root\cimv2")
        Dim objCol As Object = WMI.ExecQuery("Select * from Win32_Processor")
        Dim objprop As Object
        Dim Resultado As String = ""
        For Each objprop In objCol
            Resultado = Resultado & ", " & objprop.Name
        Next
        If Resultado.Length > 0 Then
            Resultado = Resultado.Substring(2)
        End If

        ' varShort stops after the processor names. Otherwise baseboard manufacturers, disk models
        ' with signatures, and each memory module's capacity and speed are appended, each item
        ' prefixed with ", ".
        If varShort Then
            GetCpuDescription = Resultado
            Exit Function
        End If

        objCol = WMI.ExecQuery("Select * from Win32_BaseBoard")
        For Each objprop In objCol
            Resultado = Resultado & ", " & objprop.Manufacturer
        Next

        objCol = WMI.ExecQuery("Select * from Win32_DiskDrive")
        For Each objprop In objCol
            Resultado = Resultado & ", " & objprop.Model & ", " & objprop.Signature
        Next

        ' '(Total Memory)
        objCol = WMI.ExecQuery("Select * from Win32_PhysicalMemory")
        For Each objprop In objCol
            ' Each module adds text such as ", Mem.8589934592 / 3200", with the raw capacity in
            ' bytes.
            Resultado = Resultado & ", Mem." & objprop.Capacity & " / " & objprop.Speed
        Next
        GetCpuDescription = Resultado

    End Function
End Class
