''' <summary>The properties dialog FmSetting, opened from FmMain's 設定 → プロパティ.</summary>
Public Class SettingTests
    ''' <summary>
    ''' Queues the answer before the click, because the menu opens FmSetting modally and the click
    ''' only returns once an answer has closed it; the Form is narrowed to FmSetting when act is
    ''' called.
    ''' </summary>
    Private Shared Sub OpenSetting(ByVal f As FmMain, ByVal act As Action(Of FmSetting))
        Answer("FmSetting", Sub(s) act(s))
        Click(f.プロパティPToolStripMenuItem)
    End Sub

    <Fact>
    Public Sub TwoByTwoRebuildsTheGridWithFourCells()
        Dim f As FmMain = Start()
        Dim shown As String = ""
        ' The サンプリング click is expected to show a message box, answered Yes; afterwards the six
        ' timers of the default 3x2 grid are kept in old so the rebuild can be shown to stop them.
        AnswerBox(DialogResult.Yes)
        Click(f.サンプリングToolStripMenuItem)
        Dim old() As Timer = f.Ptimer.Take(6).ToArray()
        OpenSetting(f, Sub(s)
                           ' The dialog is expected to open on the default 3 columns by 2 rows,
                           ' with 16 column choices.
                           shown = s.CBColumns.Text & "x" & s.CBRows.Text & " of " & s.CBColumns.Items.Count
                           s.CBColumns.Text = "2"
                           s.CBRows.Text = "2"
                           s.BtnOk.PerformClick()
                       End Sub)
        Run(Sub()
                Assert.Equal("3x2 of 16", shown)
                Assert.Equal(4, f.PBCount)
                Assert.Equal(4, f.PBase.Controls.OfType(Of Panel).Count)
                Assert.Equal(2L, VellaLix.My.Settings.COL)
                Assert.Equal("http://www.tocom.or.jp/jp/souba/gold/index.html", f.PHDLbl2(3).Text)
                Assert.False(old.Any(Function(t) t.Enabled))
                ' 3,600,000 ms is the default 60-minute interval (60 × 60 × 1000), so auto-update
                ' carries over to the four new cells.
                Assert.True(f.Ptimer.Take(4).All(Function(t) t.Enabled And t.Interval = 3600000))
            End Sub)
    End Sub

    <Fact>
    Public Sub TypedValuesReachTheSettingsAndFmMainAndCancelLeavesThem()
        Dim f As FmMain = Start()
        Dim images As String = IO.Path.Combine(NewHome(), "img")
        OpenSetting(f, Sub(s)
                           s.TBSec.Text = "5"
                           s.CBFormat.Text = "JPG"
                           s.TbSaveCommon.Text = images
                           s.TbDocCommon.Text = images & "doc"
                           s.CbImgSave.Checked = True
                           s.CbMailUse.Checked = True
                           s.TbMailSmtp.Text = "127.0.0.1:2525"
                           s.TbMailTo.Text = "to@example.com"
                           s.TbMailSubject.Text = "変更"
                           s.CbFtpUse.Checked = True
                           s.TbFtpServer.Text = "127.0.0.1:2121"
                           s.TbFtpDir.Text = "upload"
                           s.CbFtpPasv.Checked = True
                           s.BtnOk.PerformClick()
                       End Sub)
        ' A second dialog changes the interval and the mail switch and is cancelled; the
        ' assertions then expect the first dialog's values to be unchanged.
        OpenSetting(f, Sub(s)
                           s.TBSec.Text = "9"
                           s.CbMailUse.Checked = False
                           s.BtnCancel.PerformClick()
                       End Sub)
        Run(Sub()
                Dim st = VellaLix.My.Settings
                Assert.Equal({5, 5}, {f.minsampling, st.MINSAMPLING})
                Assert.Equal({"JPG", "JPG"}, {f.imgformat, st.IMGFORMAT})
                Assert.Equal({images, images}, {f.savecommon, st.SAVECOMMON})
                Assert.Equal(images & "doc", f.doccommon)
                Assert.True(st.IMGSAVE And st.MAILUSE And st.FTPUSE And st.FTPPASV)
                Assert.Equal({"127.0.0.1:2525", "to@example.com", "変更", "127.0.0.1:2121", "upload"}, {st.MAILSMTP, st.MAILTO, st.MAILSUBJECT, st.FTPSERVER, st.FTPDIR})
            End Sub)
    End Sub

    ''' <summary>An interval of 0 or of text shows a message and puts the old value back.</summary>
    <Theory>
    <InlineData("0", "更新間隔は、正数を指定してください。")>
    <InlineData("abc", "値が正しくありません。")>
    <InlineData("99999999999", "値が正しくありません。")>
    Public Sub BadIntervalKeepsTheDialogOpen(ByVal typed As String, ByVal message As String)
        ' Typing a bad interval and pressing OK is expected to show one message box and then
        ' FmSetting again with the old interval, which is cancelled.
        Dim f As FmMain = Start()
        Dim after As String = ""
        OpenSetting(f, Sub(s)
                           s.TBSec.Text = typed
                           AnswerBox(DialogResult.OK)
                           Answer("FmSetting", Sub(again)
                                                   after = CType(again, FmSetting).TBSec.Text
                                                   again.DialogResult = DialogResult.Cancel
                                               End Sub)
                           ' The click is posted so that it runs after this answer has returned;
                           ' the message box and the second FmSetting are then answered by later
                           ' ticks in queue order.
                           s.BeginInvoke(New MethodInvoker(AddressOf s.BtnOk.PerformClick))
                       End Sub)
        ' Single also fails if more than one box appeared; StartsWith allows further text after
        ' the message.
        Assert.StartsWith(message, Messages.Single())
        ' 60 is the default interval, restored in the reopened dialog.
        Assert.Equal("60", after)
        Assert.Equal(60, f.minsampling)
    End Sub

    <Fact>
    Public Sub EditionZeroCannotTurnImageSavingOn()
        ' A trial begun two years ago and last run today gives edition 0.
        Dim f As FmMain = Start(Sub() SetTrial(Today.AddYears(-2), Today))
        Dim enabled As Boolean = True
        OpenSetting(f, Sub(s)
                           ' Starts True, so the later check can only pass if this read ran and
                           ' found all three switches disabled.
                           enabled = s.CbImgSave.Enabled Or s.CbMailUse.Enabled Or s.CbFtpUse.Enabled
                           ' Checked can still be set on a disabled box from code, so the last
                           ' assertion checks that OK does not store it.
                           s.CbImgSave.Checked = True
                           s.BtnOk.PerformClick()
                       End Sub)
        Assert.Equal(0, f.P_Edition)
        Assert.False(enabled)
        Assert.False(VellaLix.My.Settings.IMGSAVE)
    End Sub
End Class
