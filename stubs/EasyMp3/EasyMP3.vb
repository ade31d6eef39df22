'スタンドイン: frmBGM が使う MP3 再生ライブラリ EasyMp3 の代わりです。
'この環境には音を出す装置がないため、再生と停止はファイル名を標準出力に一行書くだけです。
Public Class EasyMP3
    Private FstrPath As String

    Public Sub New(ByVal pPath As String)
        FstrPath = pPath
    End Sub

    Public Sub MP3Play()
        Console.WriteLine("MP3Play: " & FstrPath)
    End Sub

    Public Sub MP3End()
        Console.WriteLine("MP3End: " & FstrPath)
    End Sub
End Class
