Public Class AboutBox1
    'フォームロード: アセンブリ情報からタイトル、バージョン、著作権を表示します
    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.Title & "について"
        Me.LabelProductName.Text = My.Application.Info.Title
        Me.LabelVersion.Text = "バージョン " & My.Application.Info.Version.ToString()
        Me.LabelCopyright.Text = My.Application.Info.Copyright
    End Sub

    'OK ボタン押下時
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub
End Class
