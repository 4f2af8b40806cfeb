''' <summary>
''' A splash form whose load handler does no work at all.
''' </summary>
Public NotInheritable Class FpSplash

    Private Sub FpSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
