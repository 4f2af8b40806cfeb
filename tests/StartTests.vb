''' <summary>The start of the program and the trial notice for a new user.</summary>
Public Class StartTests
    <Fact>
    Public Sub NewUserGetsTheDefaultGridInTheTrial()
        ' No prepare: an empty registry, reset settings and no trial notice.
        Dim f As FmMain = Start()
        Run(Sub()
                Assert.True(f.Visible)
                Assert.Equal(3, f.cols)
                Assert.Equal(2, f.rows)
                ' 3 columns × 2 rows = 6 cells, each with its own Panel.
                Assert.Equal(6, f.PBCount)
                Assert.Equal(6, f.PBase.Controls.OfType(Of Panel).Count)
                Assert.Equal("http://www.sample-site.example", f.PHDLbl2(0).Text)
                Assert.Equal("http://www.tse.or.jp/market/REALIDX/def01.html", f.PHDLbl2(5).Text)
                ' Cells are numbered from 1 in their labels, with a trailing space.
                Assert.Equal("CH6 ", f.PHDLbl1(5).Text)
                Assert.Equal("●", f.PHDLbl3(5).Text)
                Assert.Equal("VellaLix", f.Text)
                Assert.False(f.P_SwOk)
                ' A new trial gives edition 2 without a registered key.
                Assert.Equal(2, f.P_Edition)
                Assert.False(f.バナー広告の消去BToolStripMenuItem.Available)
                Assert.True(f.PBanner.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub AutoUpdateResumesWhenItWasOnAtTheLastExit()
        ' prepare runs before FmMain loads, so loading finds auto-update on from the last exit.
        Dim f As FmMain = Start(Sub() VellaLix.My.Settings.SAMPLING = True)
        Run(Sub()
                Assert.True(f.P_Sampling And f.サンプリングToolStripMenuItem.Checked)
                Assert.True(f.Ptimer.Take(6).All(Function(t) t.Enabled And t.Interval = 3600000))
                Assert.Contains("自動更新中", f.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub TrialNoticeShowsTheDaysLeftAndItsCheckboxStoresNoDispNote()
        Dim days As String = ""
        ' Queued before Start, since the notice opens modally while FmMain loads inside Start's
        ' Run.
        Answer("FmNote", Sub(n)
                             Dim note As FmNote = n
                             days = note.LblRemanTitle.Text
                             note.CbNoteDisplay.Checked = True
                             note.BtnOk.PerformClick()
                         End Sub)
        Start(note:=True)
        ' Three adjacent day counts are accepted for a trial of about a year.
        Assert.Matches("残り約 36[456] 日", days)
        Assert.True(VellaLix.My.Settings.NODISP_NOTE)
    End Sub

    <Fact>
    Public Sub ColumnCountBelowOneIsReportedAndTheSettingsReset()
        Dim f As FmMain = Start(Sub()
                                    ' The answer is queued inside prepare too, because the message
                                    ' box appears while FmMain loads.
                                    VellaLix.My.Settings.COL = 0
                                    VellaLix.My.Settings.ROW = 5
                                    AnswerBox(DialogResult.OK)
                                End Sub)
        Assert.Equal({"設定ファイルが壊れています。初期化して継続します。"}, Messages)
        ' 6 cells shows that both COL and ROW went back to the 3x2 default.
        Assert.Equal(6, f.PBCount)
    End Sub
End Class
