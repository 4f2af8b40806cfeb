''' <summary>
''' FTP upload, ModFtp's calls and mail on change through the program's own code, against Debian's
''' pyftpdlib and aiosmtpd on 127.0.0.1.
''' </summary>
Public Class ServerTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh temp folder per test instance holds both the source files and the FTP server's root,
    ''' so one test's uploads never appear in another's.
    ''' </summary>
    Private ReadOnly root As String = NewHome()
    Private ReadOnly printed As New Text.StringBuilder
    Private ReadOnly server As Process
    ''' <summary>
    ''' Set by StartServer through its ByRef parameter.
    ''' </summary>
    Private ReadOnly port As Integer
    Private ReadOnly img As String = IO.Path.Combine(root, "CH001_20261215093000.png")
    Private ReadOnly html As String = IO.Path.Combine(root, "CH001_20261215093000.html")

    Public Sub New()
        IO.File.WriteAllText(img, "image")
        IO.File.WriteAllText(html, "<body>page</body>")
        ' Must exist before uploading, since FTPDIR names it; UploadWithFtpOffSendsNothing checks
        ' that it stays empty.
        IO.Directory.CreateDirectory(IO.Path.Combine(root, "ftp", "upload"))
        ' The first -u is Python's unbuffered-output flag; after the module name, -w allows
        ' writes, -d sets the served folder, and -u with -P give the only login.
        server = StartServer("-u -m pyftpdlib -i 127.0.0.1 -p {0} -w -d " & IO.Path.Combine(root, "ftp") & " -u user -P secret", port, printed)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
    End Sub

    Private Function Remote(ByVal path As String) As String
        Return IO.Path.Combine(root, "ftp", "upload", path)
    End Function

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub UploadPutsBothFilesUnderTheCellsFolders(ByVal passive As Boolean)
        ' Start resets all settings, so the FTP settings are written after it.
        Dim f As FmMain = Start()
        VellaLix.My.Settings.FTPUSE = True
        VellaLix.My.Settings.FTPSERVER = "127.0.0.1:" & port
        VellaLix.My.Settings.FTPUSER = "user"
        VellaLix.My.Settings.FTPPW = "secret"
        VellaLix.My.Settings.FTPDIR = "upload"
        VellaLix.My.Settings.FTPPASV = passive
        ' Cell index 0 is expected to give the CH01 folders, with the image under Images and the
        ' page under Docs.
        f.FtpUploadFiles(img, html, 0)
        Assert.Equal("image", IO.File.ReadAllText(Remote("Images/CH01/CH001_20261215093000.png")))
        Assert.Equal("<body>page</body>", IO.File.ReadAllText(Remote("Docs/CH01/CH001_20261215093000.html")))
    End Sub

    <Fact>
    Public Sub UploadWithFtpOffSendsNothing()
        Dim f As FmMain = Start()
        ' FTPUSE keeps the value Start's reset gives it while the address reaches the live server,
        ' so an empty folder shows that the switch stopped the upload.
        VellaLix.My.Settings.FTPSERVER = "127.0.0.1:" & port
        f.FtpUploadFiles(img, html, 0)
        Assert.Empty(IO.Directory.GetFileSystemEntries(Remote("")))
    End Sub

    ''' <summary>A refused login returns 1 and leaves no session, so the next call connects.</summary>
    <Fact>
    Public Sub WrongPasswordFailsAndARetryConnectsThenChgDirAndUpload()
        Dim err As String = ""
        Assert.Equal(1, FtpConnection("user", "wrong", "127.0.0.1:" & port, "upload", True, err))
        Assert.Equal("接続失敗", err)
        Assert.Equal(0, FtpConnection("user", "secret", "127.0.0.1:" & port, "upload", True, err))
        ' These calls act on the session FtpConnection opened, so the folder is made before
        ' changing into it and the upload lands in sub.
        Assert.Equal(0, FtpMkDir("sub", err))
        Assert.Equal(0, FtpChgDir("sub", err))
        Assert.Equal(0, FtpUpload(img, err))
        Assert.Equal(0, FTPdisconnection(err))
        Assert.Equal("image", IO.File.ReadAllText(Remote("sub/CH001_20261215093000.png")))
    End Sub

    ''' <summary>With a login, nothing goes to a server that offers no encryption.</summary>
    <Theory>
    <InlineData(True, "")>
    <InlineData(False, "")>
    <InlineData(True, "user")>
    Public Sub MailOnChangeReachesTheServerGivenAsHostAndPort(ByVal use As Boolean, ByVal user As String)
        Dim smtpPrinted As New Text.StringBuilder
        Dim smtpPort As Integer
        ' The server prints each message it receives to standard output, which StartServer gathers
        ' in smtpPrinted.
        Dim smtp As Process = StartServer("-u -m aiosmtpd -n -l 127.0.0.1:{0}", smtpPort, smtpPrinted)
        Try
            Dim f As FmMain = Start()
            ' Cases: mail on with no login must arrive; mail off, and mail on with a login, must
            ' send nothing.
            VellaLix.My.Settings.MAILUSE = use
            VellaLix.My.Settings.MAILSMTP = "127.0.0.1:" & smtpPort
            VellaLix.My.Settings.MAILFROM = "watch@example.com"
            VellaLix.My.Settings.MAILTO = "me@example.com"
            VellaLix.My.Settings.MAILSUBJECT = "Changed"
            VellaLix.My.Settings.MAILUSER = user
            VellaLix.My.Settings.MAILPASSWORD = "secret"
            f.Ptooltip(0).Tag = "title"
            f.SendMail(img, html, 0)
            ' Output reaches smtpPrinted on another thread, so the test waits before reading it.
            Threading.Thread.Sleep(500)
            Dim mail As String = smtpPrinted.ToString
            If Not use Or user <> "" Then
                Assert.DoesNotContain("MESSAGE FOLLOWS", mail)
                Return
            End If
            ' The subject is MAILSUBJECT, then the cell's name, then its Tag: "Changed", "CH01",
            ' "title".
            Assert.Contains("Subject: Changed CH01 title", mail)
            Assert.Contains("To: me@example.com", mail)
            Assert.Contains("CH : 01", mail)
            Assert.Contains("URL : http://www.sample-site.example", mail)
            Assert.Contains("TITLE : title", mail)
            Assert.Contains("CH001_20261215093000.png", mail)
            Assert.Contains("CH001_20261215093000.html", mail)
        Finally
            ' In Finally, so a failed assertion still stops the server.
            smtp.Kill()
        End Try
    End Sub
End Class
