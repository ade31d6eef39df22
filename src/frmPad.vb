''' <summary>
''' Runs a plain-text script editor window that tracks unsaved edits, opens and saves files in the
''' shared encoding PencEncode, and inserts command text built by helper dialogs. Buttons and menu
''' items share the same routines, so an action works the same way from either. FbooUpdated drives
''' the "(e)" title mark and the discard prompts in new, open and close. FbooNewOpen is raised
''' around text the code sets itself, so TextChanged does not count it as a user edit. Window
''' position and size are read from shared settings on load, copied back on every move or resize,
''' and written out when the form closes.
''' </summary>
Public Class frmPad
    '内容が更新されたか否か
    Dim FbooUpdated As Boolean
    '保存ファイルパス
    Dim FstrSaveFileName As String
    '編集名
    Dim FstrEditName As String
    '画面取得から移動までの間の新規データであることを表すフラグ
    Dim FbooNewOpen As Boolean


    '終了ボタンがクリックされると起動します
    Private Sub frmPad_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Close, doQuit and the window's close box all lead here, so the discard prompt covers
        ' each way out.
        Dim lintAns As Integer

        '敢えて部分化して位置情報の保存を行う
        If FbooUpdated = True Then
            lintAns = MBox("内容が変更されています。このまま終了してもいいですか？", 1104)
            If lintAns = vbNo Then
                ' Cancelling keeps the form open, but the position save below still runs.
                e.Cancel = True
            End If
        End If

        '位置関連を保存しまする
        saveIniSizePosition()
    End Sub

    '読み込み時に起動します
    Private Sub frmPad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lintRet As Integer
        Dim lintAns As Integer

        '定義情報を読み込みます
        lintRet = readIni()
        ' A non-zero code only shows a message for the matching folder; loading then goes on with
        ' whatever settings were read.
        If lintRet <> 0 Then
            Select Case lintRet
                Case -1102
                    lintAns = MBox("基本パスの内容が異常です", 1103)
                Case -1103
                    lintAns = MBox("立ち絵フォルダパスの内容が異常です", 1103)
                Case -1104
                    lintAns = MBox("背景フォルダパスの内容が異常です", 1103)
                Case -1105
                    lintAns = MBox("ＢＧＭフォルダパスの内容が異常です", 1103)
                Case -1106
                    lintAns = MBox("効果音フォルダパスの内容が異常です", 1103)
            End Select
        End If

        '定義情報に基づいてフォームの大きさを決定し、表示します
        Me.Location = New System.Drawing.Point(CInt(PlngLeft), CInt(PlngTop))
        ' Position and size come from the shared settings values, which frmPad_Move and
        ' frmPad_SizeChanged keep current.
        Me.Size = New System.Drawing.Size(CInt(PlngWidth), CInt(PlngHeight))
        txtBody.Font = New System.Drawing.Font(PstrFontName, PintFontSize)

        '未更新
        FbooUpdated = False

        '新規文字列
        FstrEditName = "新規テキスト"

        '新規オープンフラグを初期化します
        FbooNewOpen = False

        'タイトルテキストの表示を行います
        updateTitleText()

        'エンコードの表示
        writeEncoding()
    End Sub

    '本文が更新されたら起動します
    Private Sub txtBody_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBody.TextChanged
        ' Only text set by the user counts as an edit; text set by DoNewFile or openText arrives
        ' with FbooNewOpen raised.
        If FbooNewOpen = False Then
            FbooUpdated = True
            updateTitleText()
        End If

        ' The flag covers a single change event, so it is dropped as soon as that event has been
        ' handled.
        FbooNewOpen = False
    End Sub

    '新規作製が押されたとき起動します
    Private Sub mnuFileNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileNew.Click
        DoNewFile()
    End Sub

    '開くが押されたとき起動します
    Private Sub mnuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileOpen.Click
        DoOpenText()
    End Sub

    '上書き保存が押されたとき起動します
    Private Sub mnuFileSave1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSave1.Click
        DoSaveTextA()
    End Sub

    '保存が押されたとき起動します
    Private Sub mnuFileSave2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSave2.Click
        DoSaveTextM()
    End Sub

    '終了が押されたとき起動します
    Private Sub mnuQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuit.Click
        doQuit()
    End Sub


#Region "メイン処理"

    '新規作製を行います
    Public Sub DoNewFile()
        Dim lintAns As Integer

        '未更新の変更がある場合
        If FbooUpdated = True Then
            ' Answering vbNo leaves the text, file name and flags as they are.
            lintAns = MBox("内容が変更されています。このまま新規に開いていいですか？", 1104)
            If lintAns = vbNo Then
                '新規オープンを取りやめます
                Exit Sub
            End If
        End If

        '新規オープン中にする
        FbooNewOpen = True

        '本文を消去
        txtBody.Text = ""
        '本文が既に空で更新が起きない場合も、新規オープン中を解除します
        FbooNewOpen = False

        '新規テキストに設定します
        FstrEditName = "新規テキスト"

        '未更新に設定します
        FbooUpdated = False

        'タイトルテキストを更新します
        updateTitleText()

        '保存ファイル名をクリアします
        FstrSaveFileName = ""

        'エンコーディングを書き込みます
        writeEncoding()

    End Sub

    '上書き保存を行います
    Public Sub DoSaveTextA()
        ' With no file chosen yet, the save goes through the dialog in DoSaveTextM, which also
        ' records the path for later saves.
        Dim lintAns As Integer

        '未保存の場合
        If FstrSaveFileName = "" Then
            '保存を行います
            DoSaveTextM()
            '終了します
            Exit Sub
        End If

        '上書き保存を行います
        lintAns = saveText(FstrSaveFileName)
        '個別対応
        Select Case lintAns
            ' saveText returns a Boolean, and True stored in an Integer becomes -1, so -1 means
            ' the write failed; the flag and title are then left showing unsaved.
            Case -1
                '基本エラーメッセージを呼び出します
                MBox("", 1103)
                Exit Sub
        End Select

        'エンコード文字列を書き込みます
        writeEncoding()

        '更新フラグを落とします
        FbooUpdated = False

        'タイトルテキストの表示文字列を作成します
        updateTitleText()
    End Sub

    '手動保存を行います
    Public Sub DoSaveTextM()
        ' On success, both the file path and the title name are replaced, so later saves from
        ' DoSaveTextA write to the chosen file.
        Dim strFileName As String
        Dim lintReturn As Integer
        Dim lintAns As Integer

        '基本パスが設定されている場合
        If Not PstrBasePath = "" Then
            'パスを設定します
            dlgSave.InitialDirectory = PstrBasePath
        End If

        'ダイアログの設定を行います
        dlgSave.Filter = "テキスト|*.txt"

        '保存確認ダイアログを表示します
        lintReturn = dlgSave.ShowDialog()
        'キャンセルなら終了します
        If lintReturn = DialogResult.Cancel Then
            ' Cancelling leaves the file path, name and updated flag unchanged.
            Exit Sub
        End If

        'ファイル名を取得します
        strFileName = dlgSave.FileName

        'ファイル名を引数として保存を行います
        lintAns = saveText(strFileName)

        '個別に対応します
        Select Case lintAns
            ' A failed write returns before the path or name is changed, so the earlier target is
            ' kept.
            Case -1
                '基本エラーを表示します
                MBox("", 1103)
                Exit Sub
        End Select

        'タイトル名を設定します
        FstrEditName = System.IO.Path.GetFileName(strFileName)
        '保存ファイル名を設定します
        FstrSaveFileName = strFileName

        'エンコードに関しての書き込みを行います
        writeEncoding()


        '更新フラグを落とします
        FbooUpdated = False
        'タイトルを更新します
        updateTitleText()
    End Sub

    '引数として渡されたパスをに保存します
    Public Function saveText(ByVal pPath As String) As Boolean
        '保存を行います
        Try
            ' False as the second argument overwrites the file instead of appending; the text is
            ' written in PencEncode, the same encoding openText reads with.
            Using stw As New System.IO.StreamWriter(pPath, False, PencEncode)
                stw.Write(txtBody.Text)
            End Using
        Catch ex As Exception
            '失敗
            Return True
        End Try

        '成功
        Return False
    End Function

    '読み込みを行います
    Public Sub DoOpenText()
        ' lintAns is reused for both the discard prompt and the dialog result.
        Dim lintAns As Integer
        Dim strFileName As String
        Dim lintReturn As Integer

        '内容が更新されている場合
        If FbooUpdated = True Then
            '警告を表示
            lintAns = MBox("内容が変更されています。このまま開いてもいいですか？", 1104)
            If lintAns = vbNo Then
                'キャンセルならば終了します
                Exit Sub
            End If
        End If

        '基本パスが設定されている場合
        If Not PstrBasePath = "" Then
            'パスを設定します
            dlgOpen.InitialDirectory = PstrBasePath
        End If

        'ダイアログの設定を行います
        dlgOpen.Filter = "テキスト|*.txt"

        '開く先を指定するダイアログを表示します
        lintAns = dlgOpen.ShowDialog()
        'キャンセルなら終了します
        If lintAns = vbCancel Then
            '終了します
            Exit Sub
        End If

        'ダイアログからの処理を行います
        strFileName = dlgOpen.FileName

        'ファイルを読み込みます
        lintReturn = openText(strFileName)

        '敢えて戻り値を個別に対応します
        Select Case lintReturn
            ' When the file is missing, the text box is not touched and the earlier path and name
            ' stay.
            Case -1201
                '基本エラー
                MBox("", 1103)
                '終了します
                Exit Sub
            ' A read failure also keeps the earlier path, name and updated flag.
            Case -1299
                '基本エラー
                MBox("", 1103)
                '終了します
                Exit Sub
        End Select

        'タイトルを設定します
        FstrEditName = System.IO.Path.GetFileName(strFileName)
        '保存ファイル名に本ファイルを設定します
        FstrSaveFileName = strFileName

        '更新フラグを落とします
        FbooUpdated = False
        'ウィンドウテキストを更新します
        updateTitleText()

        '敢えてエンコード情報を書き込みます
        writeEncoding()
    End Sub

    'ファイルの読み込みを行います
    Public Function openText(ByVal pPath As String) As Integer
        'ファイルの存在に対する検査を行います
        If FileExists(pPath) = False Then
            ' -1201 is returned before any read is tried, so the text box keeps its content.
            Return -1201
        End If

        '読み込みを行います
        Try
            Using str As New System.IO.StreamReader(pPath, PencEncode)
                ' The flag is raised just before the text is assigned, so the change event does
                ' not mark the loaded text as an edit.
                FbooNewOpen = True
                txtBody.Text = str.ReadToEnd()
            End Using
        Catch ex As Exception
            ' -1299 covers any exception from opening or reading; the Finally below still drops
            ' the flag.
            Return -1299
        Finally
            '同じ文字列では本文の更新が起きないため、ここで戻します
            FbooNewOpen = False
        End Try

        ' 0 tells DoOpenText to take the path as the current file.
        Return 0
    End Function

    '終了手続を行います
    Public Sub doQuit()
        ' Close raises FormClosing, where the discard prompt and position save happen.
        Close()
    End Sub

    '立ち絵表示命令を行います
    Public Sub doInsertLd()
        Dim lintAns As Integer
        Dim strCommand As String = ""

        'メニューの表示を行います
        lintAns = frmLd.ShowDialog()

        '個別に対応します
        If lintAns = vbOK Then
            strCommand = frmLd.txtCommand.Text
            ' Setting SelectedText replaces the current selection, or inserts at the caret when
            ' nothing is selected; FbooNewOpen is not raised here, so the insert counts as an
            ' edit.
            txtBody.SelectedText = strCommand
        End If

    End Sub
    '立ち絵クリア命令を行います
    Public Sub doInsertCl()
        Dim lintAns As Integer
        Dim strCommand As String = ""

        'メニューの表示を行います
        lintAns = frmCl.ShowDialog()

        '個別に対応します
        If lintAns = vbOK Then
            ' Only an OK result inserts the dialog's command text; any other result leaves the
            ' body unchanged.
            strCommand = frmCl.txtCommand.Text
            txtBody.SelectedText = strCommand
        End If
    End Sub
    '背景変更命令を行います
    Public Sub doInsertBg()
        Dim lintAns As Integer
        Dim strCommand As String = ""

        'メニューの表示を行います
        lintAns = frmBg.ShowDialog()

        '個別に対応します
        If lintAns = vbOK Then
            ' Only an OK result inserts the dialog's command text; any other result leaves the
            ' body unchanged.
            strCommand = frmBg.txtCommand.Text
            txtBody.SelectedText = strCommand
        End If
    End Sub

    'ＢＧＭ演奏命令を行います
    Public Sub doInsertBGM()
        Dim lintAns As Integer
        Dim strCommand As String = ""

        'メニューの表示を行います
        lintAns = frmBGM.ShowDialog()

        '個別に対応します
        If lintAns = vbOK Then
            ' Only an OK result inserts the dialog's command text; any other result leaves the
            ' body unchanged.
            strCommand = frmBGM.txtCommand.Text
            txtBody.SelectedText = strCommand
        End If
    End Sub

    '効果音演奏命令を行います
    Public Sub doInsertDWave()
        Dim lintAns As Integer
        Dim strCommand As String = ""

        'メニューの表示を行います
        lintAns = frmDwave.ShowDialog()

        '個別に対応します
        If lintAns = vbOK Then
            ' Only an OK result inserts the dialog's command text; any other result leaves the
            ' body unchanged.
            strCommand = frmDwave.txtCommand.Text
            txtBody.SelectedText = strCommand
        End If
    End Sub

    '環境設定を行います
    Public Sub doConfig()
        Dim lintAns As Integer
        Dim lintReturn As Integer

        'メニューの表示を行います
        lintAns = frmConfig.ShowDialog()

        '個別に対応します
        If lintAns = vbOK Then
            ' The settings are written only when the dialog returns OK, and the result code is not
            ' checked.
            lintReturn = saveIni()
            '個別に処理は行わずして終了
        End If
    End Sub

    'NSCR.EXEを実行します
    Public Sub doExecNSCRExe()
        ' The program path is the base folder plus "\nscr.exe"; for example, a base of "C:\ns"
        ' gives "C:\ns\nscr.exe".
        Dim strNscrPath As String

        '基本パスが設定されているかどうか検査します
        If PstrBasePath = "" Then
            '警告を表示します
            MBox("", 1103)
            '終了します
            Exit Sub
        End If

        'ディレクトリ名を作成します
        strNscrPath = PstrBasePath & "\nscr.exe"

        '存在を確認します
        If FileExists(strNscrPath) = False Then
            'エラー表示
            MBox("", 1103)
            '終了
            Exit Sub
        End If

        'nscr.exeを実行します
        Shell(ControlChars.Quote & strNscrPath & ControlChars.Quote, AppWinStyle.NormalFocus)
    End Sub

    '表題文字列を更新します
    Public Sub updateTitleText()
        ' For example, an edited "a.txt" gives "Ｎスクパッド---a.txt(e)", and a fresh document gives the
        ' prefix plus "新規テキスト".
        Dim strText As String

        '前半文字列を作成します
        strText = "Ｎスクパッド---" & FstrEditName

        '変更が加えらえている場合
        If FbooUpdated = True Then
            strText = strText & "(e)"
        End If

        '終了
        Me.Text = strText
    End Sub

    'エンコーディングを書き込みます
    Public Sub writeEncoding()
        ' The label shows the string built by getEncodingString.
        labEncode.Text = getEncodingString()
    End Sub


#End Region

#Region "ボタン押下イベント"

    '辻褄を図りながらボタンを押されたときに呼ばれるルーチンを集約します
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' btnNew runs the same routine as mnuFileNew, so both show the same prompt and reset.
        DoNewFile()
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        DoOpenText()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' btnSave does an overwrite save, the same as mnuFileSave1; there is no toolbar button for
        ' the dialog save.
        DoSaveTextA()
    End Sub

    Private Sub btnConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfig.Click
        doConfig()
    End Sub

    Private Sub btnQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuit.Click
        doQuit()
    End Sub

    Private Sub mnuCommandLD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCommandLD.Click
        doInsertLd()
    End Sub

    Private Sub btnComLd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComLd.Click
        doInsertLd()
    End Sub

    Private Sub btnComCl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComCl.Click
        doInsertCl()
    End Sub

    Private Sub mnuCommandCL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCommandCL.Click
        doInsertCl()
    End Sub

    Private Sub mnuCommandBG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCommandBG.Click
        doInsertBg()
    End Sub

    Private Sub btnComBg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComBg.Click
        doInsertBg()
    End Sub

    Private Sub btnComBgm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComBgm.Click
        doInsertBGM()
    End Sub

    Private Sub mnuCommandBGM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCommandBGM.Click
        doInsertBGM()
    End Sub

    Private Sub btnComDwave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComDwave.Click
        doInsertDWave()
    End Sub

    Private Sub mnuCommandDWAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCommandDWAVE.Click
        doInsertDWave()
    End Sub

    Private Sub mnuEtcConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEtcConfig.Click
        doConfig()
    End Sub

    Private Sub mnuEtcReadme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEtcReadme.Click
        ' The readme and about forms are shown modally, so the editor waits until they are closed.
        frmReadme.ShowDialog()
    End Sub

    Private Sub mnuEtcAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEtcAbout.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub btnExec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExec.Click
        doExecNSCRExe()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        doExecNSCRExe()
    End Sub

#End Region

    Private Sub frmPad_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Minimized coordinates are skipped, so the last normal position is the one saved.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        PlngLeft = Me.Left
        PlngTop = Me.Top
    End Sub

    Private Sub frmPad_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Minimized sizes are skipped for the same reason, so closing while minimized keeps the
        ' last normal size.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        PlngWidth = Me.Width
        PlngHeight = Me.Height
    End Sub
End Class
