Imports System.Reflection

''' <summary>The jobs of the main window: its menus, the cells and their dialogs, the header clock.</summary>
Public Class MainWindowTests
    ''' <summary>
    ''' These flags reach non-public instance members by reflection: the protected On methods of
    ''' controls and timers, and FmMain's private LastDocument.
    ''' </summary>
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>Raises a control's event as Windows Forms does, through its On method.</summary>
    Private Shared Sub Raise(ByVal c As Control, ByVal name As String, ByVal e As EventArgs)
        ' Looks up On plus the event name on the control's runtime type. For example, Raise(f,
        ' "ResizeBegin", e) calls f.OnResizeBegin(e), which raises the event to FmMain's handlers
        ' just as Windows Forms would. An unknown name makes GetMethod return Nothing, so Invoke
        ' then fails.
        c.GetType().GetMethod("On" & name, Hidden).Invoke(c, {e})
    End Sub

    <Fact>
    Public Sub AutoUpdateStartsEachCellsTimerInMinutesAndStopAsksFirst()
        Dim f As FmMain = Start()
        Run(Sub()
                ' The common interval is 2 minutes, and cell 1 is given its own interval of 5
                ' minutes. Both are set before the start so the start reads them.
                f.minsampling = 2
                f.S_samplingkoko(1) = True
                f.S_minsamplingkoko(1) = 5
            End Sub)
        AnswerBox(DialogResult.Yes)
        Click(f.サンプリングToolStripMenuItem)
        Run(Sub()
                Assert.Contains("画像保存、メールおよびFTPの設定がされている場合は同時に開始します。", Messages.Single())
                ' Intervals are minutes times 60000. Cell 1 uses its own 5, giving 300000, while
                ' cells 0 and 2 use the common 2, giving 120000.
                Assert.Equal({120000, 300000, 120000}, f.Ptimer.Take(3).Select(Function(t) t.Interval))
                Assert.True(f.Ptimer.Take(6).All(Function(t) t.Enabled))
                Assert.Contains("自動更新中", f.Text)
                Assert.True(VellaLix.My.Settings.SAMPLING)
            End Sub)
        AnswerBox(DialogResult.Yes)
        Click(f.サンプリングSToolStripMenuItem)
        Run(Sub()
                ' Index 1 is the stop question, because index 0 holds the start notice checked
                ' above.
                Assert.Equal("自動更新を停止しますか？", Messages(1))
                Assert.False(f.Ptimer.Take(6).Any(Function(t) t.Enabled))
                Assert.False(VellaLix.My.Settings.SAMPLING)
                Assert.DoesNotContain("自動更新中", f.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub RefreshMarksCellsWithAUrlOnly()
        Dim f As FmMain = Start()
        Run(Sub()
                ' Cell 2 has no URL, and every mark is cleared first, so only the refresh itself
                ' can set ● and cell 2 must stay empty.
                f.urls(2) = Nothing
                For i As Integer = 0 To 5
                    f.PHDLbl3(i).Text = ""
                Next
                f.すべて最新の情報に更新RToolStripMenuItem1.PerformClick()
                Assert.Equal({"●", "●", "", "●", "●", "●"}, f.PHDLbl3.Take(6).Select(Function(l) l.Text))
                ' Cell 4 is cleared again so the single-cell 再表示, clicked for cell 4, can be seen
                ' to mark it anew.
                f.PHDLbl3(4).Text = ""
            End Sub)
        Click(f.再表示ToolStripMenuItem, 4)
        Assert.Equal("●", f.PHDLbl3(4).Text)
    End Sub

    <Fact>
    Public Sub CellPropertiesStoreUrlIntervalSaveMethodAndCaptureSize()
        Dim f As FmMain = Start()
        AnswerBox(DialogResult.Yes)
        ' Auto update is on, so the timer interval checked below is that of a running update.
        Click(f.サンプリングToolStripMenuItem)
        Answer("FmImgSetting", Sub(d)
                                   Dim s As FmImgSetting = d
                                   s.TbUrl.Text = "http://changed.example/"
                                   s.CbUpdate.Checked = True
                                   s.TBSec.Text = "7"
                                   ' The assertions below pair RbType1 with saveattime "TRUE", and
                                   ' RbCapOther with S_pcmobile 2 and the typed 640 x 480.
                                   s.RbType1.Checked = True
                                   s.RbCapOther.Checked = True
                                   s.TbCWidth.Text = "640"
                                   s.TbCHeight.Text = "480"
                                   s.BtnOk.PerformClick()
                               End Sub)
        Click(f.設定SToolStripMenuItem, 1)
        Assert.Equal("http://changed.example/", f.urls(1))
        Assert.True(f.S_samplingkoko(1))
        Assert.Equal(7, f.S_minsamplingkoko(1))
        ' 7 minutes times 60000 gives 420000 ms.
        Assert.Equal(7 * 60000, f.Ptimer(1).Interval)
        Assert.Equal("TRUE", f.saveattime(1))
        Assert.Equal(2, f.S_pcmobile(1))
        Assert.Equal({640, 480}, {f.S_capsize_width(1), f.S_capsize_height(1)})
    End Sub

    ''' <summary>A bad interval shows the message and the old value, which the cell keeps.</summary>
    <Theory>
    <InlineData("0", "更新間隔は、正数を指定してください。")>
    <InlineData("x", "値が正しくありません。")>
    <InlineData("99999999999", "値が正しくありません。")>
    Public Sub CellPropertiesRejectABadInterval(ByVal typed As String, ByVal message As String)
        ' 99999999999 is beyond Integer.MaxValue, so the test expects the same message as for "x".
        ' "0" is a number but not positive, so it gets the positive-number message instead.
        Dim f As FmMain = Start()
        Dim shown As String = ""
        Answer("FmImgSetting", Sub(d)
                                   Dim s As FmImgSetting = d
                                   s.CbUpdate.Checked = True
                                   s.TBSec.Text = typed
                                   AnswerBox(DialogResult.OK)
                                   ' The second answer reads the interval box as shown after the
                                   ' error, then cancels, so the cell must still hold its interval
                                   ' of 1.
                                   Answer("FmImgSetting", Sub(again)
                                                              shown = CType(again, FmImgSetting).TBSec.Text
                                                              again.DialogResult = DialogResult.Cancel
                                                          End Sub)
                                   ' Posted with BeginInvoke, so OK is pressed only after this
                                   ' handler returns, from the dialog's own message loop.
                                   s.BeginInvoke(New MethodInvoker(AddressOf s.BtnOk.PerformClick))
                               End Sub)
        Click(f.設定SToolStripMenuItem, 0)
        Assert.StartsWith(message, Messages.Single())
        Assert.Equal("1", shown)
        Assert.Equal(1, f.S_minsamplingkoko(0))
    End Sub

    ''' <summary>With the own interval off, the interval box is not read.</summary>
    <Fact>
    Public Sub CellPropertiesLeaveTheIntervalBoxWhenTheOwnIntervalIsOff()
        Dim f As FmMain = Start()
        Answer("FmImgSetting", Sub(d)
                                   Dim s As FmImgSetting = d
                                   ' An empty box could not be converted. The cell still keeps 1
                                   ' because CbUpdate is left unchecked.
                                   s.TBSec.Text = ""
                                   s.BtnOk.PerformClick()
                               End Sub)
        Click(f.設定SToolStripMenuItem, 0)
        Assert.Equal(1, f.S_minsamplingkoko(0))
    End Sub

    Private Shared Sub Drop(ByVal f As FmMain, ByVal cell As Integer, ByVal data As DataObject)
        ' The drop arrives at point 0,0 with key state 0 and Copy as both the allowed and the
        ' chosen effect.
        Raise(f.PbMulti(cell), "DragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    <Fact>
    Public Sub DroppedUrlSetsACellAndADraggedCellSwapsSettings()
        Dim f As FmMain = Start()
        Run(Sub()
                f.urls(2) = Nothing
                Drop(f, 2, New DataObject(DataFormats.Text, "http://new.example/"))
                ' A mailto text is not taken: cell 3 keeps its URL and no question is counted for
                ' it.
                Drop(f, 3, New DataObject(DataFormats.Text, "mailto:someone@example.com"))
                ' Cells 0 and 1 already have URLs, so each of these drops asks first. No keeps
                ' cell 0's URL and Yes replaces cell 1's, which gives the two messages counted
                ' below.
                AnswerBox(DialogResult.No)
                Drop(f, 0, New DataObject(DataFormats.Text, "https://other.example/"))
                AnswerBox(DialogResult.Yes)
                Drop(f, 1, New DataObject(DataFormats.Text, "https://other.example/"))
            End Sub)
        Assert.Equal({"http://www.sample-site.example", "https://other.example/", "http://new.example/", "http://www.tocom.or.jp/jp/souba/gold/index.html"}, f.urls.Take(4))
        Assert.Equal("http://new.example/", f.PHDLbl2(2).Text)
        Assert.Equal(2, Messages.Count)
        Run(Sub()
                f.dirs(4) = "MINE"
                f.S_minsamplingkoko(4) = 3
                ' MouseDown picks cell 4 as the drag source. Dropping a FileDrop of its URL on
                ' cell 5 swaps URL, folder and interval between the two cells, as the expected
                ' values show.
                Raise(f.PbMulti(4), "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                Drop(f, 5, New DataObject(DataFormats.FileDrop, {f.urls(4)}))
            End Sub)
        Assert.Equal({"http://www.tse.or.jp/market/REALIDX/def01.html", "http://www.yahoo.co.jp/"}, {f.urls(4), f.urls(5)})
        Assert.Equal({"CH006", "MINE"}, {f.dirs(4), f.dirs(5)})
        Assert.Equal({1, 3}, {f.S_minsamplingkoko(4), f.S_minsamplingkoko(5)})
        Assert.Equal("http://www.yahoo.co.jp/", f.PHDLbl2(5).Text)
    End Sub

    ''' <summary>A cell under a resting pointer keeps its window: Mono recreates it for each border.</summary>
    <Fact>
    Public Sub PointerOnACellMarksItOnceAndLeavingUnmarksIt()
        Dim f As FmMain = Start()
        Dim h As IntPtr
        ' The pointer really moves, and the sleeps give hover handling time to run. The window
        ' handle taken after one second must be the same half a second later.
        Run(Sub() Cursor.Position = f.PbMulti(0).PointToScreen(New Point(20, 20)))
        Threading.Thread.Sleep(1000)
        Run(Sub() h = f.Pmulti(0).Handle)
        Threading.Thread.Sleep(500)
        Run(Sub()
                Assert.Equal(h, f.Pmulti(0).Handle)
                ' A marked cell has a red header and a Fixed3D border, and leaving the cell brings
                ' back FixedSingle.
                Assert.Equal({Color.Red, BorderStyle.Fixed3D}, {f.PHDmulti(0).BackColor, f.Pmulti(0).BorderStyle})
                Cursor.Position = Point.Empty
            End Sub)
        Threading.Thread.Sleep(500)
        Run(Sub() Assert.Equal(BorderStyle.FixedSingle, f.Pmulti(0).BorderStyle))
    End Sub

    ''' <summary>While the cell menu is open, the pointer on its cell beside it doesn't mark the cell.</summary>
    <Fact>
    Public Sub PointerBesideAnOpenCellMenuLeavesTheCellAlone()
        Dim f As FmMain = Start()
        Dim h As IntPtr
        Run(Sub()
                Cursor.Position = f.PbMulti(0).PointToScreen(New Point(20, 20))
                ' The menu opens at 60,60 inside the cell, beside the pointer at 20,20.
                f.CMSImage.Show(f.PbMulti(0), New Point(60, 60))
            End Sub)
        Threading.Thread.Sleep(1000)
        Run(Sub() h = f.Pmulti(0).Handle)
        Threading.Thread.Sleep(500)
        Run(Sub()
                Assert.Equal(h, f.Pmulti(0).Handle)
                Assert.Equal(BorderStyle.FixedSingle, f.Pmulti(0).BorderStyle)
                f.CMSImage.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub DeletingASiteAsksThenSavesAndRebuilds()
        Dim f As FmMain = Start()
        AnswerBox(DialogResult.Yes)
        Click(f.サイト画像の登録を削除DToolStripMenuItem, 1)
        Assert.Equal("", f.urls(1))
        Assert.Equal("URL未設定", f.PHDLbl2(1).Text)
        ' A new MySettings reads the stored values afresh, so the deletion must already have been
        ' saved.
        Assert.Equal("", New VellaLix.My.MySettings().URLS(1))
    End Sub

    <Fact>
    Public Sub LauncherModeAndHeaderlessCellsHideAndShowAndAreSaved()
        Dim f As FmMain = Start()
        Run(Sub()
                Raise(f, "ResizeBegin", EventArgs.Empty)
                Raise(f, "ResizeEnd", EventArgs.Empty)
            End Sub)
        Click(f.ランチャーモードLToolStripMenuItem)
        Run(Sub()
                ' Or over the four flags passes only if every part is hidden.
                Assert.False(f.PHeader.Visible Or f.PBanner.Visible Or f.StatusStrip1.Visible Or f.MenuStrip1.Visible)
                Assert.Equal(FormBorderStyle.SizableToolWindow, f.FormBorderStyle)
                Assert.True(VellaLix.My.Settings.LAUNCHER_MODE)
                f.ランチャーモードRToolStripMenuItem.PerformClick()
                Assert.True(f.PHeader.Visible And f.PBanner.Visible And f.StatusStrip1.Visible And f.MenuStrip1.Visible)
                Assert.Equal(FormBorderStyle.Sizable, f.FormBorderStyle)
                Assert.False(VellaLix.My.Settings.LAUNCHER_MODE)
                f.個々の画像のヘッダの消去HToolStripMenuItem.PerformClick()
                Assert.False(f.PHDmulti.Take(6).Any(Function(p) p.Visible))
                ' A new MySettings again shows that the headerless choice was saved, not just
                ' shown.
                Assert.True(New VellaLix.My.MySettings().NOIMAGEHEADER)
                f.個々の画像のヘッダの消去HToolStripMenuItem.PerformClick()
                Assert.True(f.PHDmulti.Take(6).All(Function(p) p.Visible))
            End Sub)
    End Sub

    <Fact>
    Public Sub ClockShowsDateAndTimeRightAligned()
        Dim f As FmMain = Start()
        Run(Sub()
                ' OnTick is called directly, so the label updates without waiting for the timer.
                GetType(Timer).GetMethod("OnTick", Hidden).Invoke(f.TmClock, {EventArgs.Empty})
                Assert.StartsWith(Today.ToLongDateString() & " ", f.LblClock.Text)
                Assert.Equal(f.PHeader.Width, f.LblClock.Right)
                f.BtnNormal.Visible = True
                GetType(Timer).GetMethod("OnTick", Hidden).Invoke(f.TmClock, {EventArgs.Empty})
                ' With the button shown, the clock ends 10 pixels left of it. For example, an
                ' 800-wide header and a 75-wide button give Right = 715.
                Assert.Equal(f.PHeader.Width - f.BtnNormal.Width - 10, f.LblClock.Right)
            End Sub)
    End Sub

    ''' <summary>The dialogs of the ヘルプ menu, in the trial.</summary>
    <Fact>
    Public Sub HelpMenuDialogs()
        Dim f As FmMain = Start()
        Dim seen As New List(Of String)
        Answer("FmSwMi", Sub(d) d.Close())
        Click(f.SiteChannelのご購入についてBToolStripMenuItem)
        Answer("FmNote", Sub(d)
                             Dim n As FmNote = d
                             ' In the trial both the title label and the check box are hidden, so
                             ' this entry reads "False False".
                             seen.Add(n.LblRemanTitle.Visible & " " & n.CbNoteDisplay.Visible)
                             n.Close()
                         End Sub)
        Click(f.本ソフトウェアToolStripMenuItem)
        Answer("FpAboutBox", Sub(d)
                                 Dim a As FpAboutBox = d
                                 seen.Add(a.Text & "|" & a.LabelProductName.Text & "|" & a.LabelVersion.Text & "|" & a.LabelCompanyName.Text)
                                 a.Close()
                             End Sub)
        Click(f.SitePatrolのバージョン情報AToolStripMenuItem1)
        Assert.Equal({"False False", "バージョン情報 VellaLix|VellaLix|バージョン 1.0.0.0|FP"}, seen)
    End Sub

    ''' <summary>The snapshot rule: a snapshot counts as a change unless its HTML equals the one before.</summary>
    <Fact>
    Public Sub LastDocumentComparesTheNewestTwoSnapshots()
        Dim f As FmMain = Start()
        Dim folder As String = NewHome()
        Dim changed = Function(name As String, html As String) As Boolean
                          IO.File.WriteAllText(IO.Path.Combine(folder, name), html)
                          ' Each new file carries a later time in its name, so it is the newest.
                          ' The second copy of a repeats the first and gives False, while b
                          ' differs and gives True.
                          Return GetType(FmMain).GetMethod("LastDocument", Hidden).Invoke(f, {folder, 0})
                      End Function
        Assert.True(changed("CH001_20261215090000.html", "<p>a</p>"))
        Assert.False(changed("CH001_20261215091000.html", "<p>a</p>"))
        Assert.True(changed("CH001_20261215092000.html", "<p>b</p>"))
    End Sub
End Class
