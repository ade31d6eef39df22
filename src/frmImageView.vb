' Shows one image file in a picture box, with the form titled by the file's name. Callers use the
' Show(path) overload, which sets the title and image location before the form is displayed.
Imports System.IO

Public Class frmImageView
    'フォームロード
    Private Sub frmImageView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    'フォームの表示
    Public Overloads Sub Show(ByVal pPath As String)
        Dim vstrFileName As String

        'ファイル名だけを抜き出す
        vstrFileName = Path.GetFileName(pPath)

        'タイトル設定
        Me.Text = vstrFileName

        'PICLOAD
        picImage.ImageLocation = pPath

        '各種設定後に表示
        MyBase.Show()
    End Sub

    '閉じるボタン押下時
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        '自分を閉じる
        Me.Close()
    End Sub

End Class
