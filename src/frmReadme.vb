''' <summary>
''' On load, shows readme.txt from the program's startup folder, read as UTF-8, in the text box, and
''' leaves the box as it was when that file is absent; the close button closes the window.
''' </summary>
Public Class frmReadme
    'フォームロード
    Private Sub frmReadme_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lstrPath As String = IO.Path.Combine(Application.StartupPath, "readme.txt")

        'プログラムと同じフォルダの readme.txt を表示します
        If FileExists(lstrPath) Then
            txtReadme.Text = IO.File.ReadAllText(lstrPath, System.Text.Encoding.UTF8)
        End If
    End Sub

    '閉じるボタン押下時
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
