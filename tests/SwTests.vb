Imports Microsoft.Win32

''' <summary>Sw's licence and trial checks, as FmMain_Load and FmSwReg run them.</summary>
Public Class SwTests
    ''' <summary>An expired trial or a clock turned back gives edition 0 with no notice.</summary>
    <Theory>
    <InlineData(-367, 0)>
    <InlineData(-30, 10)>
    Public Sub ExpiredTrialOrClockTurnedBackGivesEditionZero(ByVal startDays As Integer, ByVal lastDays As Integer)
        ' First case: started 367 days ago and last run today, an ended trial; second: last run 10
        ' days ahead of today, so the clock looks turned back.
        Dim f As FmMain = Start(Sub()
                                    SetTrial(Today.AddDays(startDays), Today.AddDays(lastDays))
                                    ' Paid features are switched on and the banner off beforehand,
                                    ' so the assertions show that loading undoes them.
                                    VellaLix.My.Settings.IMGSAVE = True
                                    VellaLix.My.Settings.MAILUSE = True
                                    VellaLix.My.Settings.FTPUSE = True
                                    VellaLix.My.Settings.DISPBANNER = False
                                End Sub, note:=True)
        Run(Sub()
                ' With note on, an FmNote during loading would be closed by Poll_Tick after three
                ' seconds and noted here, so an empty list means no notice and no message box.
                Assert.Empty(Messages)
                Assert.Equal(0, f.P_Edition)
                Assert.False(VellaLix.My.Settings.IMGSAVE Or VellaLix.My.Settings.MAILUSE Or VellaLix.My.Settings.FTPUSE)
                Assert.True(VellaLix.My.Settings.DISPBANNER)
                Assert.True(f.PBanner.Visible)
                Assert.False(f.イメージ保存先ToolStripMenuItem.Available)
                Assert.False(f.バナー広告の消去BToolStripMenuItem.Available)
            End Sub)
    End Sub

    <Fact>
    Public Sub WrongKeyInTheRegistryLeavesTheTrial()
        Dim f As FmMain = Start(Sub()
                                    ' Start has just deleted this key, so these values are the
                                    ' only registration data FmMain_Load finds.
                                    Using key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\FP\VellaLix")
                                        key.SetValue("User", "someone")
                                        key.SetValue("Swno1", "1203")
                                        key.SetValue("Swno2", "0722")
                                        key.SetValue("Swno3", "A123")
                                        key.SetValue("Swno4", "ZZZZZZZZ")
                                    End Using
                                End Sub)
        Assert.False(f.P_SwOk)
        Assert.Equal(2, f.P_Edition)
        ' A white clock label is expected for an unregistered start.
        Assert.Equal(Color.White, f.LblClock.ForeColor)
    End Sub

    ''' <summary>
    ''' Each wrong entry shows a message and leaves DialogResult None, which keeps the dialog open
    ''' (shown modeless here: Mono closes a modal dialog as soon as BtnReg sets OK); nothing is stored.
    ''' </summary>
    <Fact>
    Public Sub RegistrationRejectsWrongEntriesAndStaysOpen()
        ' Empty name, a three-character part, a letter in the first part, and 0723 in place of
        ' 0721; each of the first four differs from the last in one field, and the last is
        ' rejected as a whole.
        Dim entries()() As String = {
            New String() {"", "1203", "0721", "A123", "ZZZZZZZZ"},
            New String() {"name", "123", "0721", "A123", "ZZZZZZZZ"},
            New String() {"name", "A203", "0721", "A123", "ZZZZZZZZ"},
            New String() {"name", "1203", "0723", "A123", "ZZZZZZZZ"},
            New String() {"name", "1203", "0721", "A123", "ZZZZZZZZ"}}
        Dim f As FmMain = Start()
        For Each entry As String() In entries
            Run(Sub()
                    ' A new form for each entry, closed afterwards, so no field carries over to
                    ' the next.
                    Dim reg As New FmSwReg
                    reg.Show()
                    reg.TB_Name.Text = entry(0)
                    reg.TB_Key1.Text = entry(1)
                    reg.TB_Key2.Text = entry(2)
                    reg.TB_Key3.Text = entry(3)
                    reg.TB_Key4.Text = entry(4)
                    ' One box is answered per click, so five clicks give five Messages.
                    AnswerBox(DialogResult.OK)
                    reg.BtnReg.PerformClick()
                    Assert.Equal(DialogResult.None, reg.DialogResult)
                    Assert.True(reg.Visible)
                    reg.Close()
                End Sub)
        Next
        Assert.Equal({"入力が正しくありません。"}, Messages.Distinct())
        Assert.Equal(5, Messages.Count)
        Assert.False(f.P_SwOk)
        ' OpenSubKey gives Nothing for a missing key, so this line also expects the key to exist
        ' after loading, with no Swno4 stored.
        Assert.Null(Registry.CurrentUser.OpenSubKey("Software\FP\VellaLix").GetValue("Swno4"))
    End Sub
End Class
