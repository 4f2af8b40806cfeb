' Stand-in for the outside FTP library TKFP (TKFP.Net): only the members that ModFtp calls, doing
' real FTP through System.Net.FtpWebRequest.
Imports System.Net

Namespace TKFP.Net

    Public Enum ConnectionModes
        Passive
        Active
    End Enum

    Public Enum ListType
        Unix
    End Enum

    Public Class MessageArgs
        Inherits EventArgs
        Public Message As String
    End Class

    Public Class BasicFtpLogon
        Public ReadOnly Credential As NetworkCredential

        Public Sub New(ByVal userid As String, ByVal password As String)
            Credential = New NetworkCredential(userid, password)
        End Sub
    End Class

    ''' <summary>
    ''' One FTP server and login. Each operation is its own request in ConnectionMode.
    ''' </summary>
    Public Class FtpClient
        Public ConnectionMode As ConnectionModes = ConnectionModes.Passive
        Public ListType As ListType = ListType.Unix
        Public ListCacheValidityInterval As Integer
        Public FileSystemCacheValidityInterval As Integer
        Public ListDataLoader As TKFP.IO.UnixListDataLoader
        Public ReadOnly IsEncrypted As Boolean = False
        Public Event MessageReceive As EventHandler(Of MessageArgs)
        Public Event MessageSend As EventHandler(Of MessageArgs)

        Private ReadOnly logon As BasicFtpLogon
        Private ReadOnly host As String
        Private ReadOnly port As Integer

        Public Sub New(ByVal logon As BasicFtpLogon, ByVal host As String, ByVal port As Integer)
            Me.logon = logon
            Me.host = host
            Me.port = port
        End Sub

        ''' <summary>
        ''' Logs in and lists the login folder: False when the server refuses.
        ''' </summary>
        Public Function Connect() As Boolean
            Try
                Request("/", WebRequestMethods.Ftp.ListDirectory, Nothing)
                Return True
            Catch ex As WebException
                Return False
            End Try
        End Function

        Public Sub Close()
        End Sub

        ''' <summary>
        ''' Runs one FTP command on path (from the login folder), sending data when given.
        ''' </summary>
        Friend Sub Request(ByVal path As String, ByVal method As String, ByVal data As Byte())
            Dim req As FtpWebRequest = WebRequest.Create(New Uri("ftp://" & host & ":" & port & path))
            req.Method = method
            req.Credentials = logon.Credential
            req.UsePassive = ConnectionMode = ConnectionModes.Passive
            req.KeepAlive = False
            req.Proxy = Nothing
            If data IsNot Nothing Then
                Using s As System.IO.Stream = req.GetRequestStream()
                    s.Write(data, 0, data.Length)
                End Using
            End If
            req.GetResponse().Close()
        End Sub
    End Class

End Namespace
