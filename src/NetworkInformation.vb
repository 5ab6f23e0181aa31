''' <summary>
''' How this computer is joined to a network: a domain when .NET names one, else a workgroup.
''' </summary>
Public Class NetworkInformation

    Public Enum JoinStatus
        Unknown
        Workgroup
        Domain
    End Enum

    Public Status As JoinStatus = JoinStatus.Unknown
    Public DomainName As String = ""

    Public Shared Function LocalComputer() As NetworkInformation
        Dim varInfo As New NetworkInformation
        Dim varDominio As String = System.Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties().DomainName
        If Not String.IsNullOrEmpty(varDominio) Then
            varInfo.Status = JoinStatus.Domain
            varInfo.DomainName = varDominio
        Else
            varInfo.Status = JoinStatus.Workgroup
            varInfo.DomainName = Environment.UserDomainName
        End If
        Return varInfo
    End Function

    Public Overrides Function ToString() As String
        Return Status.ToString() & ": " & DomainName
    End Function

End Class
