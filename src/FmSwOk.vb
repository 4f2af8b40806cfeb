''' <summary>
''' Shows license details: the license text, a hyphen-joined four-part number from Sw fields, and
''' the product version. These are set on load and again when OK is pressed, but the edition label
''' is set only on load.
''' </summary>
Public Class FmSwOk

    Private Sub BtnSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSupport.Click
        System.Diagnostics.Process.Start("http://vendor.example/index5.html")
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        LblLisenceNo.Text = Sw.sw_license
        ' For example, parts 12, 34, 56 and 78 display as 12-34-56-78.
        LblSwNo.Text = Sw.n1 & "-" & Sw.n2 & "-" & Sw.n3 & "-" & Sw.n4
        LBLVersion.Text = Application.ProductVersion
    End Sub

    Private Sub FmSwOk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblLisenceNo.Text = Sw.sw_license
        LblSwNo.Text = Sw.n1 & "-" & Sw.n2 & "-" & Sw.n3 & "-" & Sw.n4
        LBLVersion.Text = Application.ProductVersion

        ' Cleared first so any P_Edition value other than 1, 2 or 3 leaves the label blank.
        LblEdition.Text = ""
        If FmMain.P_Edition = 1 Then
            LblEdition.Text = "[ Professional Edition ]"
        ElseIf FmMain.P_Edition = 2 Then
            LblEdition.Text = "[ Corporate Edition ]"
        ElseIf FmMain.P_Edition = 3 Then
            LblEdition.Text = "[ Public Edition ]"
        End If
    End Sub
End Class
