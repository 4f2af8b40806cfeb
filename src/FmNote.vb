''' <summary>
''' Shows a notice giving the approximate remaining days of use from P_remain, which must be set
''' before the form loads, and saves the checkbox to NODISP_NOTE only when OK is clicked.
''' </summary>
Public Class FmNote
    Public P_remain As Integer = 0

    Private Sub FmNote_Load(sender As Object, e As EventArgs) Handles Me.Load
        LblRemanTitle.Text = "ご利用可能期限：残り約 " & P_remain.ToString & " 日"
        CbNoteDisplay.Checked = My.Settings.NODISP_NOTE
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        My.Settings.NODISP_NOTE = CbNoteDisplay.Checked
    End Sub
End Class
