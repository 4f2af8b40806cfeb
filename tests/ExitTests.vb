''' <summary>
''' 初期化 and 終了: closing ends the process, so each start runs in a child process under one HOME.
''' </summary>
Public Class ExitTests
    ''' <summary>Child: a 2 x 3 grid through プロパティ, a cell's settings and the frame, then 終了.</summary>
    Public Shared Sub ChangeAndExit(ByVal f As FmMain)
        Answer("FmSetting", Sub(d)
                                Dim s As FmSetting = d
                                s.CBColumns.Text = "2"
                                s.CBRows.Text = "3"
                                s.BtnOk.PerformClick()
                            End Sub)
        f.プロパティPToolStripMenuItem.PerformClick()
        f.urls(1) = "http://kept.example/"
        f.dirs(1) = "KEPT"
        f.S_samplingkoko(1) = True
        f.S_minsamplingkoko(1) = 9
        f.Width = 900
        f.終了ToolStripMenuItem.PerformClick()
    End Sub

    Public Shared Sub PrintState(ByVal f As FmMain)
        Console.WriteLine(String.Join("|", f.cols, f.rows, f.urls(1), f.dirs(1), f.S_samplingkoko(1), f.S_minsamplingkoko(1), f.Width))
        Environment.Exit(0)
    End Sub

    Public Shared Sub Initialise(ByVal f As FmMain)
        AnswerBox(DialogResult.Yes)
        f.初期化IToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub ExitSavesTheStateTheNextStartRestoresAndInitialiseBringsTheDefaults()
        Dim home As String = NewHome()
        RunChild(home, "ExitTests.ChangeAndExit")
        Assert.Equal("2|3|http://kept.example/|KEPT|True|9|900", RunChild(home, "ExitTests.PrintState").Trim())
        RunChild(home, "ExitTests.Initialise")
        Assert.Matches("^3\|2\|http://www.kantei.go.jp/\|CH002\|False\|1\|\d+$", RunChild(home, "ExitTests.PrintState").Trim())
        Assert.DoesNotContain("|900", RunChild(home, "ExitTests.PrintState"))
    End Sub

    ''' <summary>Child: closing while auto-updating asks, and Yes keeps the program open.</summary>
    Public Shared Sub CloseWhileUpdating(ByVal f As FmMain)
        AnswerBox(DialogResult.Yes)
        f.サンプリングToolStripMenuItem.PerformClick()
        AnswerBox(DialogResult.Yes)
        f.終了ToolStripMenuItem.PerformClick()
        Console.WriteLine(f.Visible & " " & Messages(1).Split(ChrW(10))(0))
        Environment.Exit(0)
    End Sub

    <Fact>
    Public Sub YesCancelsClosingWhileAutoUpdating()
        Assert.Equal("True 自動更新中です。イメージの保存やメール、ＦＴＰを設定している場合は、処理が中止されます。", RunChild(NewHome(), "ExitTests.CloseWhileUpdating").Trim())
    End Sub
End Class
