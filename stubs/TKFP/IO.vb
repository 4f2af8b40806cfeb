' Stand-in for the outside FTP library TKFP (TKFP.IO): remote folders and files on an FtpClient,
' only the members that ModFtp calls.
Imports System.Net

Namespace TKFP.IO

    Public Class UnixListDataLoader
    End Class

    Public Class DirectoryInfo
        Public ReadOnly FtpClient As TKFP.Net.FtpClient
        ''' <summary>
        ''' The remote folder from the root, starting and ending with "/".
        ''' </summary>
        Public ReadOnly FullName As String

        Public Sub New(ByVal client As TKFP.Net.FtpClient, ByVal path As String)
            FtpClient = client
            FullName = "/" & String.Join("/", path.Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries)) & "/"
            If FullName = "//" Then FullName = "/"
        End Sub

        Public Function CreateSubdirectory(ByVal path As String) As DirectoryInfo
            Dim d As New DirectoryInfo(FtpClient, FullName & path)
            FtpClient.Request(d.FullName.TrimEnd("/"c), WebRequestMethods.Ftp.MakeDirectory, Nothing)
            Return d
        End Function

        ''' <summary>
        ''' Nothing is cached here, so there is nothing to refresh.
        ''' </summary>
        Public Sub Refresh()
        End Sub
    End Class

    Public Class FileInfo
        Private ReadOnly client As TKFP.Net.FtpClient
        Private ReadOnly path As String

        Public Sub New(ByVal client As TKFP.Net.FtpClient, ByVal path As String)
            Me.client = client
            Me.path = path
        End Sub

        ''' <summary>
        ''' Uploads the local file to this remote path.
        ''' </summary>
        Public Sub ReadFrom(ByVal localfile As String)
            client.Request(path, WebRequestMethods.Ftp.UploadFile, System.IO.File.ReadAllBytes(localfile))
        End Sub
    End Class

End Namespace
