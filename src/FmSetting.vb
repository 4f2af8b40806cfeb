''' <summary>
''' A settings dialog for the whole program. Load copies the update interval, image format and the
''' two paths from FmMain, the image, mail and FTP options from My.Settings, and the grid size
''' choices into the controls. BtnOk_Click checks the interval first, then writes the values to
''' FmMain and My.Settings and closes with DialogResult.OK. If the check fails, nothing is written
''' and the dialog stays open. FmMain.P_Edition decides which of the image, mail and FTP switches
''' can be used, and a switch is only stored as on if it was enabled. BtnOk_Click itself does not
''' store the column and row boxes.
''' </summary>
Public Class FmSetting
    Private Sub FmSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' The two lists hold the numbers 1 to FmMain.CMAXCOLS and 1 to FmMain.CMAXROWS as strings.
        ' The current size is then shown by setting Text to the same string form.
        For i = 1 To FmMain.CMAXCOLS
            CBColumns.Items.Add(i.ToString)
        Next
        For i = 1 To FmMain.CMAXROWS
            CBRows.Items.Add(i.ToString)
        Next
        CBColumns.Text = FmMain.cols.ToString
        CBRows.Text = FmMain.rows.ToString
        TBSec.Text = FmMain.minsampling.ToString

        ' The names that the save code in DocumentCompleted knows.
        CBFormat.Items.AddRange(New Object() {"PNG", "BMP", "GIF", "TIF", "JPG", "ICON", "EMF", "EXIF", "WMF", "MBMP"})
        CBFormat.Text = FmMain.imgformat
        TbSaveCommon.Text = FmMain.savecommon
        TbDocCommon.Text = FmMain.doccommon
        ' The image switch is loaded from My.Settings, while the format and paths above come from
        ' FmMain's fields.
        CbImgSave.Checked = My.Settings.IMGSAVE

        CbMailUse.Checked = My.Settings.MAILUSE
        TbMailSmtp.Text = My.Settings.MAILSMTP
        TbMailFrom.Text = My.Settings.MAILFROM
        TbMailTo.Text = My.Settings.MAILTO
        TbMailCc.Text = My.Settings.MAILCC
        TbMailBcc.Text = My.Settings.MAILBCC
        TbMailSubject.Text = My.Settings.MAILSUBJECT
        TbMailUser.Text = My.Settings.MAILUSER
        TbMailPassword.Text = My.Settings.MAILPASSWORD

        CbFtpUse.Checked = My.Settings.FTPUSE
        TbFtpServer.Text = My.Settings.FTPSERVER
        TbFtpUser.Text = My.Settings.FTPUSER
        TbFtpPw.Text = My.Settings.FTPPW
        TbFtpDir.Text = My.Settings.FTPDIR
        CbFtpPasv.Checked = My.Settings.FTPPASV

        ' Edition 0 saves no images; editions 0 and 1 send no mail and use no FTP.
        CbImgSave.Enabled = FmMain.P_Edition > 0
        CbMailUse.Enabled = FmMain.P_Edition > 1
        CbFtpUse.Enabled = FmMain.P_Edition > 1
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim ms As Integer
        '更新時間間隔は正数のみ
        Try
            ' CInt rounds decimal text with banker's rounding, so "2.5" gives 2. Text that is not
            ' a number, or is too large for an Integer such as "99999999999", throws and goes to
            ' the Catch.
            ms = CInt(TBSec.Text)
            ' Zero and negative values are refused. The box is put back to FmMain.minsampling, and
            ' Exit Sub leaves every stored value unchanged.
            If ms < 1 Then
                MsgBox("更新間隔は、正数を指定してください。", MsgBoxStyle.Exclamation, "エラー")
                TBSec.Text = FmMain.minsampling.ToString
                Exit Sub
            End If
        Catch ex As System.Exception
            MsgBox("値が正しくありません。" + vbCrLf + ex.Message, MsgBoxStyle.Exclamation)
            TBSec.Text = FmMain.minsampling.ToString
            Exit Sub
        End Try

        ' Only after the check passes are values written: first to FmMain for the running program,
        ' then to My.Settings.
        FmMain.minsampling = ms
        FmMain.imgformat = CBFormat.Text
        FmMain.savecommon = TbSaveCommon.Text.Trim
        FmMain.doccommon = TbDocCommon.Text.Trim
        My.Settings.MINSAMPLING = ms
        My.Settings.IMGFORMAT = FmMain.imgformat
        My.Settings.SAVECOMMON = FmMain.savecommon
        My.Settings.DOCCOMMON = FmMain.doccommon
        ' Enabled And Checked stores a switch the edition disabled as off. For example, edition 1
        ' with IMGSAVE already true keeps it true, but edition 0 writes false even if the box
        ' shows checked.
        My.Settings.IMGSAVE = CbImgSave.Enabled And CbImgSave.Checked

        My.Settings.MAILUSE = CbMailUse.Enabled And CbMailUse.Checked
        My.Settings.MAILSMTP = TbMailSmtp.Text.Trim
        My.Settings.MAILFROM = TbMailFrom.Text.Trim
        My.Settings.MAILTO = TbMailTo.Text.Trim
        My.Settings.MAILCC = TbMailCc.Text.Trim
        My.Settings.MAILBCC = TbMailBcc.Text.Trim
        ' The subject and the two passwords are stored untrimmed, unlike the other text boxes, so
        ' spaces at their ends are kept.
        My.Settings.MAILSUBJECT = TbMailSubject.Text
        My.Settings.MAILUSER = TbMailUser.Text.Trim
        My.Settings.MAILPASSWORD = TbMailPassword.Text

        My.Settings.FTPUSE = CbFtpUse.Enabled And CbFtpUse.Checked
        My.Settings.FTPSERVER = TbFtpServer.Text.Trim
        My.Settings.FTPUSER = TbFtpUser.Text.Trim
        My.Settings.FTPPW = TbFtpPw.Text
        My.Settings.FTPDIR = TbFtpDir.Text.Trim
        ' Passive mode is stored as checked whether or not FTP use is enabled.
        My.Settings.FTPPASV = CbFtpPasv.Checked

        ' Setting DialogResult lets a ShowDialog caller see OK. Closing by other means gives no
        ' OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
