''' <summary>
''' Form that opens a vendor web page in the default browser, or shows the registration form
''' modally.
''' </summary>
Public Class FmSwMi

    Private Sub BtnLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLicense.Click
        System.Diagnostics.Process.Start("http://vendor.example/index4.html")
    End Sub

    Private Sub BtnReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReg.Click
        Dim F As New FmSwReg
        ' ShowDialog keeps this handler waiting until the registration form closes.
        F.ShowDialog()
    End Sub


End Class
