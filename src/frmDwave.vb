' Lists the WAV files in a folder, lets the user pick one from the list or through a file dialog,
' and builds a dwave command line from the chosen path in txtCommand. displayList fills FstrPath
' and the list box together, so a list index also picks the matching full path. Choosing a file,
' editing the path text or toggling chkPath each rebuild the command through createCommand.
' Double-clicking an entry plays it, and OK or Cancel closes the form with a matching
' DialogResult.
Imports System.IO

Public Class frmDwave
    ''' <summary>
    ''' Holds the full paths from the last displayList call, in the same order as the lstMIDIMP3
    ''' items, so SelectedIndex can index it directly.
    ''' </summary>
    Dim FstrPath() As String
    '***************************************************
    '概要：フォームボタン
    '入力：
    '出力：
    '***************************************************
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' DialogResult is set before Close so that the caller of ShowDialog receives OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    '***************************************************
    '概要：フォームロード
    '入力：
    '出力：
    '***************************************************
    Private Sub frmDwave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '対象フォルダ内のWAVE一覧の表示
        Call displayList()
    End Sub

    '***************************************************
    '概要：ファイル参照ボタン押下時
    '入力：
    '出力：
    '***************************************************
    Private Sub btnRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRef.Click

        '初期パスの設定
        dlgOpen.Filter = "WAVE|*.WAV"
        ' The start folder is set only when one is configured; otherwise the dialog opens in its
        ' default location.
        If PstrSEPath <> "" Then
            dlgOpen.InitialDirectory = PstrSEPath
        End If

        'ダイアログを開く
        Dim vretInt As Integer
        vretInt = dlgOpen.ShowDialog()


        Select Case vretInt
            Case Windows.Forms.DialogResult.OK
                ' Setting the text raises TextChanged, which rebuilds the command.
                txtBmpPath.Text = dlgOpen.FileName

            Case Else
        End Select

    End Sub
    '***************************************************
    '概要：WAVE一覧の表示
    '入力：
    '出力：
    '***************************************************
    Public Sub displayList()
        Dim vstrBaseFolderPath As String
        Dim i As Integer
        Dim vstrFileName As String

        '初期パスの設定
        If PstrSEPath = "" Then
            ' With no folder configured, the list shows WAV files from the application's own
            ' folder.
            vstrBaseFolderPath = Application.StartupPath
        Else
            vstrBaseFolderPath = PstrSEPath
        End If
        '前処理
        lstMIDIMP3.Items.Clear()

        'WAVE一覧のパスの取得
        FstrPath = getFileList(vstrBaseFolderPath, "*.WAV")


        ' Only the file name is shown, while FstrPath keeps the full path at the same index.
        For i = 0 To FstrPath.GetLength(0) - 1 Step 1
            'ファイル名だけを抜き出す
            vstrFileName = Path.GetFileName(FstrPath(i))
            'リストボックスに一覧を表示する
            lstMIDIMP3.Items.Add(vstrFileName)
        Next


    End Sub

    '***************************************************
    '概要：コマンドの組立
    '入力：
    '出力：
    '***************************************************
    Public Sub createCommand()
        ' Element 0 holds the command prefix and element 1 holds the quoted path.
        Dim vstrText(1) As String
        'コマンド
        vstrText(0) = "dwave 1, """
        'パス
        Dim vstrPath As String
        ' When checked, a path that contains PstrBasePath is made relative by removing the base
        ' and its backslash, so base C:\game with C:\game\se\a.wav gives dwave 1, "se\a.wav".
        If chkPath.Checked = True Then
            'パスの検索
            If InStr(txtBmpPath.Text, PstrBasePath, vbBinaryCompare) <> 0 _
                And PstrBasePath <> "" Then
                vstrPath = txtBmpPath.Text.Replace(PstrBasePath + "\", "")
            Else
                vstrPath = txtBmpPath.Text
            End If
        Else
            vstrPath = txtBmpPath.Text
        End If
        ' Adds the closing quote that matches the one at the end of the prefix.
        vstrText(1) = vstrPath + """"


        txtCommand.Text = vstrText(0) + vstrText(1)
    End Sub
    '***************************************************
    'ダブルクリック時、再生する
    '***************************************************
    Private Sub lstMIDIMP3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMIDIMP3.DoubleClick
        Dim vstrPath As String
        ' SelectedIndex is -1 when nothing is selected, so it is checked before indexing FstrPath.
        If lstMIDIMP3.SelectedIndex < 0 Then
            Exit Sub
        End If
        vstrPath = FstrPath(lstMIDIMP3.SelectedIndex)
        ' My.Computer.Audio.Play starts playback in the background and returns at once.
        My.Computer.Audio.Play(vstrPath)
    End Sub

    Private Sub lstMIDIMP3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMIDIMP3.SelectedIndexChanged
        If lstMIDIMP3.SelectedIndex < 0 Then
            Exit Sub
        End If
        ' The full path, not the displayed name, goes into the text box, so the command can become
        ' relative to the base folder.
        txtBmpPath.Text = FstrPath(lstMIDIMP3.SelectedIndex)
        Call createCommand()
    End Sub

    Private Sub txtBmpPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBmpPath.TextChanged
        Call createCommand()
    End Sub

    Private Sub chkPath_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPath.CheckedChanged
        Call createCommand()
    End Sub
End Class
