Partial Public NotInheritable Class FpAboutBox

    ''' <summary>
    ''' Fills the caption, four labels and the description box from assembly metadata in
    ''' My.Application.Info, replacing any designer text each time the form loads.
    ''' </summary>
    Private Sub FpAboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' アセンブリ情報からのフォームのテキストの設定

        '  タイトルの設定。
        Dim ApplicationTitle As String
        ' With no Title set, the assembly name without extension is used instead, so the caption
        ' never ends blank.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        ' A title of "Tool" gives the caption "バージョン情報 Tool".
        Me.Text = String.Format("バージョン情報 {0}", ApplicationTitle)
        ' ダイアログの残りのテキストをアセンブリ情報から初期化します。
        LabelProductName.Text = My.Application.Info.ProductName
        LabelVersion.Text = String.Format("バージョン {0}", My.Application.Info.Version.ToString)
        LabelCopyright.Text = My.Application.Info.Copyright
        LabelCompanyName.Text = My.Application.Info.CompanyName
        TextBoxDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' Closes the dialog without setting a DialogResult.
        Me.Close()
    End Sub

End Class
