Public Class FmImgSetting
    ''' <summary>
    ''' On load, a FmMain.P_Edition of 0 shrinks PBase and the form to fixed heights, so controls
    ''' placed below those heights are out of view. Other editions keep the designer sizes.
    ''' </summary>
    Private Sub FmImgSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If FmMain.P_Edition = 0 Then
            '体験版ならイメージ関連の画面を隠す
            PBase.Height = 278
            Me.Height = 384
        End If
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' The caller's Me.Tag is used as the index into FmMain.S_minsamplingkoko throughout this
        ' handler, so it must be set before the dialog is shown.
        Dim i As Object
        i = Me.Tag
        If CbUpdate.Checked Then
            '個別設定の場合
            '更新時間間隔を入力する場合は、正数を入れるように注意する
            'もしも、うまく更新時間間隔が入力されていない場合は、入力をさせないようにする。
            Dim savems As Integer = FmMain.S_minsamplingkoko(i)
            Try
                ' CInt rounds text such as "0.4" to 0, which the check below rejects. On bad input
                ' the box shows the previous interval again, and the cell keeps it.
                FmMain.S_minsamplingkoko(i) = CInt(TBSec.Text)
                ' Example: "0" or "-5" parses fine but is rejected here. Exit Sub skips setting
                ' DialogResult, so the dialog stays open for another try.
                If FmMain.S_minsamplingkoko(i) < 1 Then
                    MsgBox("更新間隔は、正数を指定してください。", MsgBoxStyle.Exclamation, "エラー")
                    TBSec.Text = savems.ToString
                    FmMain.S_minsamplingkoko(i) = savems
                    Exit Sub
                End If
            Catch ex As System.Exception
                MsgBox("値が正しくありません。" + vbCrLf + ex.Message, MsgBoxStyle.Exclamation)
                TBSec.Text = savems.ToString
                Exit Sub
            End Try
        End If
        ' With CbUpdate unchecked, OK never reads TBSec, so the stored interval stays as it was.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub RbCapPC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbCapPC.CheckedChanged
        RbCapCommon()
    End Sub
    Private Sub RbCapMobile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbCapMobile.CheckedChanged
        RbCapCommon()
    End Sub
    Private Sub RbCapOther_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbCapOther.CheckedChanged
        RbCapCommon()
    End Sub
    ''' <summary>
    ''' All three radio buttons call this, so it can run more than once per switch. Each run reads
    ''' the current checked state, so the last run decides the result.
    ''' </summary>
    Private Sub RbCapCommon()
        If RbCapPC.Checked = True Then
            LblCapWidth.Enabled = False
            TbCWidth.Enabled = False
            LblWidthPixel.Enabled = False
            LblCapHeight.Enabled = False
            TbCHeight.Enabled = False
            LblHeightPixel.Enabled = False

            TbCWidth.ReadOnly = True
            TbCHeight.ReadOnly = True

            ' The PC and mobile presets fill the size boxes from FmMain and lock them. Other keeps
            ' whatever text the boxes already hold and makes it editable.
            TbCWidth.Text = FmMain.CWBWIDTH
            TbCHeight.Text = FmMain.CWBHEIGHT

        ElseIf RbCapMobile.Checked = True Then
            LblCapWidth.Enabled = False
            TbCWidth.Enabled = False
            LblWidthPixel.Enabled = False
            LblCapHeight.Enabled = False
            TbCHeight.Enabled = False
            LblHeightPixel.Enabled = False

            TbCWidth.ReadOnly = True
            TbCHeight.ReadOnly = True

            TbCWidth.Text = FmMain.CWMBWIDTH
            TbCHeight.Text = FmMain.CWMBHEIGHT
        ElseIf RbCapOther.Checked = True Then
            LblCapWidth.Enabled = True
            TbCWidth.Enabled = True
            LblWidthPixel.Enabled = True
            LblCapHeight.Enabled = True
            TbCHeight.Enabled = True
            LblHeightPixel.Enabled = True

            TbCWidth.ReadOnly = False
            TbCHeight.ReadOnly = False
        End If
    End Sub
    ''' <summary>
    ''' This keeps TBSec usable only while BtnOk_Click will actually validate it.
    ''' </summary>
    Private Sub CbUpdate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbUpdate.CheckedChanged
        If CbUpdate.Checked Then
            TBSec.Enabled = True
            LblSampling.Enabled = True
            LblSec.Enabled = True
        Else
            TBSec.Enabled = False
            LblSampling.Enabled = False
            LblSec.Enabled = False
        End If
    End Sub
End Class
