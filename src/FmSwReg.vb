''' <summary>
''' Registration dialog that checks a user name and a four-part key typed into text boxes, then
''' checks the fourth part against Sw.check_md5. On a match it sets FmMain.P_SwOk, writes the name
''' and upper-cased parts under HKCU Software\FP\VellaLix, and copies them into Sw's fields. Each
''' failed check shows a warning and sets DialogResult to None, so the dialog stays open for another
''' try. Checks run in a fixed order: blanks, then lengths, then per-character ranges, so the later
''' Mid calls always see strings of the expected length.
''' </summary>
Public Class FmSwReg
    Private Sub BtnReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReg.Click
        'ソフトウェア認証
        Dim retBool As Integer

        Dim tmpUserName As String
        Dim n1 As String
        Dim n2 As String
        Dim n3 As String
        Dim n4 As String

        ' Every field is trimmed before checks and storage, so surrounding spaces never count
        ' toward the required lengths.
        tmpUserName = TB_Name.Text.Trim
        n1 = TB_Key1.Text.Trim
        n2 = TB_Key2.Text.Trim
        n3 = TB_Key3.Text.Trim
        n4 = TB_Key4.Text.Trim

        ' Any blank field rejects the input; the length and character checks below rely on all
        ' five being non-empty.
        If tmpUserName = String.Empty Or n1 = String.Empty Or n2 = String.Empty Or n3 = String.Empty Or n4 = String.Empty Then
            MessageBox.Show(Me, "入力が正しくありません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If

        ' Parts one to three must be exactly 4 characters and part four exactly 8, for example
        ' 1203, 0721, A123 and an 8-character fourth part.
        If Len(n1) <> 4 Or Len(n2) <> 4 Or Len(n3) <> 4 Or Len(n4) <> 8 Then
            MessageBox.Show(Me, "入力が正しくありません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If

        ' Part one is checked one character at a time: positions 1, 2 and 4 must be digits, and
        ' position 3 only 0 or 1, so 1203 passes and 1223 stops at position 3.
        If Mid(n1, 1, 1) < "0" Or Mid(n1, 1, 1) > "9" Then
            MessageBox.Show(Me, "入力が正しくありません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        If Mid(n1, 2, 1) < "0" Or Mid(n1, 2, 1) > "9" Then
            MessageBox.Show(Me, "入力が正しくありません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        If Mid(n1, 3, 1) < "0" Or Mid(n1, 3, 1) > "1" Then
            MessageBox.Show(Me, "入力が正しくありません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        If Mid(n1, 4, 1) < "0" Or Mid(n1, 4, 1) > "9" Then
            MessageBox.Show(Me, "入力が正しくありません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If

        ' Part two is accepted only as one of these three literal values.
        If n2 <> "0720" And n2 <> "0721" And n2 <> "0722" Then
            MessageBox.Show(Me, "入力が正しくありません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If

        ' Part three must be one character in the range A to Z followed by three digits, for
        ' example A123.
        If Mid(n3, 1, 1) < "A" Or Mid(n3, 1, 1) > "Z" Then
            MessageBox.Show(Me, "入力が正しくありません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        If Mid(n3, 2, 1) < "0" Or Mid(n3, 2, 1) > "9" Then
            MessageBox.Show(Me, "入力が正しくありません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        If Mid(n3, 3, 1) < "0" Or Mid(n3, 3, 1) > "9" Then
            MessageBox.Show(Me, "入力が正しくありません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        If Mid(n3, 4, 1) < "0" Or Mid(n3, 4, 1) > "9" Then
            MessageBox.Show(Me, "入力が正しくありません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If

        ' check_md5 receives the first three parts and tmpMd, which starts equal to the typed part
        ' four; its Integer result in retBool is not used by the test below.
        Dim tmpMd As String = n4
        retBool = Sw.check_md5(n1, n2, n3, tmpMd)

        ' Success is decided by comparing the first 8 characters of part four with tmpMd after the
        ' call, ignoring case; Substring(0, 8) stays in range because part four was checked to be
        ' 8 characters long.
        If n4.Substring(0, 8).ToUpper = tmpMd.Substring(0, 8).ToUpper Then

            MessageBox.Show(Me, "ご購入ありがとうございました。" & vbCrLf & "新しいEditionとして動作させるには、当ソフトを起動しなおしてください。", "暗号化チェック", MessageBoxButtons.OK, MessageBoxIcon.Information)

            'メインウィンドウへ状態を新せと通知してやる。
            FmMain.P_SwOk = True

            '---------------------------------------------------------------------------------------------------
            'ソフトウェア認証OK なのでレジストリ書き込みをする
            '---------------------------------------------------------------------------------------------------
            Dim regkey As Microsoft.Win32.RegistryKey
            ' The key is opened writable; if it is absent the handler exits here after the thanks
            ' message and P_SwOk are already set, leaving the registry and Sw's fields unchanged.
            regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\FP\VellaLix", True)

            If regkey Is Nothing Then
                Exit Sub
            End If

            'ソフトウェア管理情報を書く
            regkey.SetValue("User", tmpUserName)
            ' Key parts are stored upper-cased, while the user name is stored as typed after
            ' trimming.
            regkey.SetValue("Swno1", n1.ToUpper)
            regkey.SetValue("Swno2", n2.ToUpper)
            regkey.SetValue("Swno3", n3.ToUpper)
            regkey.SetValue("Swno4", n4.ToUpper)

            regkey.Close()
            '===================================================================================================

            Sw.sw_license = tmpUserName
            ' Sw's fields receive the same values written to the registry.
            Sw.n1 = n1.ToUpper
            Sw.n2 = n2.ToUpper
            Sw.n3 = n3.ToUpper
            Sw.n4 = n4.ToUpper
        Else
            ' A mismatch keeps the dialog open, just like the format errors above.
            MessageBox.Show(Me, "入力が正しくありません。", "暗号化チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = Windows.Forms.DialogResult.None

            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Empty handler, so nothing is filled in when the form loads.
    ''' </summary>
    Private Sub FmSwReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
