''' <summary>
''' Holds one shared FTP connection in the module-level FtpClient and CurrentDirectory, which every
''' function reads. FtpConnection must run first: it builds the client, connects and sets the
''' working directory. Every other function returns 1 while FtpClient is Nothing. Each function
''' returns 0 on success and 1 on failure, and reports status through the ByRef errmsg. Remote paths
''' are built by concatenating onto CurrentDirectory.FullName, and FtpChgDir replaces that directory
''' object.
''' </summary>
Module ModFtp

    Public FtpClient As TKFP.Net.FtpClient = Nothing
    Public CurrentDirectory As TKFP.IO.DirectoryInfo = Nothing

    Public Function FtpConnection(ByVal userid As String, ByVal password As String,
ByVal address As String, ByVal dir As String, ByVal pasv As Boolean, ByRef errmsg As String) As Integer
        ' An existing client makes this return 1 without setting errmsg, so reconnecting needs
        ' FTPdisconnection first.
        If Not FtpClient Is Nothing Then Return 1
        ' "host:2121" yields address "host" and port 2121. Any parts after a second colon are
        ' ignored.
        Dim str() As String = Split(address, ":")
        Dim port As Integer = 21
        If str.Length > 1 Then
            address = str(0)
            Try
                ' A non-numeric port such as "host:abc" falls back to 21.
                port = CInt(str(1))
            Catch ex As Exception
                port = 21
            End Try
        End If

        Dim logon As TKFP.Net.BasicFtpLogon = New TKFP.Net.BasicFtpLogon(userid, password)
        FtpClient = New TKFP.Net.FtpClient(logon, address, port)
        If pasv Then
            FtpClient.ConnectionMode = TKFP.Net.ConnectionModes.Passive
        Else
            FtpClient.ConnectionMode = TKFP.Net.ConnectionModes.Active
        End If

        ' Listing format, cache intervals and the Unix list loader are configured before Connect.
        FtpClient.ListType = TKFP.Net.ListType.Unix
        FtpClient.ListCacheValidityInterval = 60
        FtpClient.FileSystemCacheValidityInterval = 60
        FtpClient.ListDataLoader = New TKFP.IO.UnixListDataLoader()

        AddHandler FtpClient.MessageReceive, AddressOf FtpClient_MessageReceive
        AddHandler FtpClient.MessageSend, AddressOf FtpClient_MessageSend

        Try
            ' On failure the client is closed and reset to Nothing so a later call passes the
            ' check above.
            If Not FtpClient.Connect() Then
                errmsg = "接続失敗"
                FtpClient.Close()
                FtpClient = Nothing
                Return 1
            End If
            errmsg = "接続成功"
            If FtpClient.IsEncrypted Then errmsg += " (暗号化)"
            ' The starting directory is bound only after a successful connect. If this throws, the
            ' Catch discards the client too.
            CurrentDirectory = New TKFP.IO.DirectoryInfo(FtpClient, dir)
        Catch ex As Exception
            errmsg = ex.Message
            FtpClient.Close()
            FtpClient = Nothing
            Return 1
        End Try
        Return 0
    End Function

    Public Function FTPdisconnection(ByRef errmsg As String) As Integer
        If FtpClient Is Nothing Then Return 1
        ' CurrentDirectory is left as is, but the FtpClient checks stop its further use.
        FtpClient.Close()
        FtpClient = Nothing
        errmsg = "切断"
        Return 0
    End Function

    Public Sub FtpClient_MessageReceive(ByVal sender As Object, ByVal e As TKFP.Net.MessageArgs)
    End Sub

    Public Sub FtpClient_MessageSend(ByVal sender As Object, ByVal e As TKFP.Net.MessageArgs)
    End Sub

    Public Function FtpUpload(ByVal filename As String, ByRef errmsg As String) As Integer
        If FtpClient Is Nothing Then Return 1
        errmsg = ""
        Try
            Dim f As System.IO.FileInfo = New System.IO.FileInfo(filename)
            ' The file name is appended straight onto FullName with no separator added here, and
            ' the local folder path is dropped.
            Dim target As String = CurrentDirectory.FullName & f.Name
            Dim ftpfile As TKFP.IO.FileInfo = New TKFP.IO.FileInfo(CurrentDirectory.FtpClient, target)
            ' Refresh follows the transfer so the cached listing includes the new file.
            ftpfile.ReadFrom(f.FullName)
            CurrentDirectory.Refresh()
        Catch ex As Exception
            errmsg = ex.Message
            Return 1
        End Try
        errmsg = "UPLOAD成功"
        Return 0
    End Function

    Public Function FtpUpload2(ByVal filename As String, ByVal remotedir As String, ByRef errmsg As String) As Integer
        If FtpClient Is Nothing Then Return 1
        errmsg = ""
        Try
            Dim f As System.IO.FileInfo = New System.IO.FileInfo(filename)
            ' FullName "/a/", remotedir "b" and file "x.txt" give "/a/b/x.txt".
            Dim target As String = CurrentDirectory.FullName & remotedir & "/" & f.Name
            Dim ftpfile As TKFP.IO.FileInfo = New TKFP.IO.FileInfo(CurrentDirectory.FtpClient, target)
            ftpfile.ReadFrom(f.FullName)
            CurrentDirectory.Refresh()
        Catch ex As Exception
            errmsg = ex.Message
            Return 1
        End Try
        errmsg = "UPLOAD成功"
        Return 0
    End Function

    Public Function FtpMkDir(ByVal dir As String, ByRef errmsg As String) As Integer
        If FtpClient Is Nothing Then Return 1
        errmsg = ""
        Try
            ' On success errmsg stays empty, and CurrentDirectory does not move into the new
            ' folder.
            CurrentDirectory.CreateSubdirectory(dir)
        Catch ex As Exception
            errmsg = ex.Message
            Return 1
        End Try
        Return 0
    End Function

    Public Function FtpChgDir(ByVal dir As String, ByRef errmsg As String) As Integer
        If FtpClient Is Nothing Then Return 1
        errmsg = ""
        Try
            ' "/a" plus "b" gives "/a/b". If construction throws, the previous CurrentDirectory is
            ' kept.
            CurrentDirectory = New TKFP.IO.DirectoryInfo(CurrentDirectory.FtpClient, CurrentDirectory.FullName & "/" & dir)
        Catch ex As Exception
            errmsg = ex.Message
            Return 1
        End Try
        Return 0
    End Function

End Module
