''' <summary>
''' The news line, ブラウザで起動 and イメージ保存先を表示 against the stand-ins of stubs/, in a
''' child process whose output the test reads: what IEXPLORE.EXE and EXPLORER.EXE print, and the
''' news line.
''' </summary>
Public Class StandInTests
    ''' <summary>
    ''' Child: ブラウザで起動 on cell 1, a double-click on cell 2, then イメージ保存先を表示 on cell 1
    ''' before and after its folder exists.
    ''' </summary>
    Public Shared Sub OpenCells(ByVal f As FmMain)
        f.CMSImage.Tag = 0
        f.ToolStripMenuItem3.PerformClick()
        GetType(Control).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.PbMulti(1), {New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)})
        AnswerBox(DialogResult.OK)
        f.イメージ保存先ToolStripMenuItem.PerformClick()
        Console.WriteLine("message: " & Messages.Single())
        Threading.Thread.Sleep(3000)
        Console.WriteLine("folder made")
        IO.Directory.CreateDirectory(f.savecommon & "\" & f.dirs(0))
        f.イメージ保存先ToolStripMenuItem.PerformClick()
        Threading.Thread.Sleep(3000)
        Environment.Exit(0)
    End Sub

    <Fact>
    Public Sub BrowserGetsTheCellsUrlAndTheFolderOpensOnlyOnceItExists()
        Dim out() As String = RunChild(NewHome(), "StandInTests.OpenCells").Split({"folder made"}, StringSplitOptions.None)
        Assert.Contains("IEXPLORE.EXE http://www.sample-site.example" & vbLf, out(0))
        Assert.Contains("IEXPLORE.EXE http://www.kantei.go.jp/" & vbLf, out(0))
        Assert.Contains("message: フォルダが存在しません。", out(0))
        Assert.DoesNotContain("EXPLORER.EXE", out(0))
        Assert.Matches("EXPLORER.EXE \S*ImagesCH001", out(1))
    End Sub

    Public Shared Sub PrintNews(ByVal f As FmMain)
        Console.WriteLine("news: " & f.ToolStripStatusLabel1.Text)
        Environment.Exit(0)
    End Sub

    <Fact>
    Public Sub NewsLineComesFromTheVendorThroughHttpProxyElseTheOfflineText()
        Dim port As Integer
        Dim vendor As Process = StartServer("{0}", port, New Text.StringBuilder, IO.Path.Combine(Dir, "../../../../stubs/Vendor/bin/Debug/net48/Vendor.exe"))
        Try
            Dim news As String = IO.File.ReadAllText(IO.Path.Combine(Dir, "../../../../stubs/Vendor/www/psinp/GetNews.txt"))
            Assert.Contains("news: " & news & vbLf, RunChild(NewHome(), "StandInTests.PrintNews", "http://127.0.0.1:" & port & "/"))
        Finally
            vendor.Kill()
        End Try
        Assert.Contains("news: ? check your network..." & vbLf, RunChild(NewHome(), "StandInTests.PrintNews"))
    End Sub
End Class
