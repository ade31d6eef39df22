Imports System.IO
Imports Xunit

'命令挿入と環境設定のダイアログのテスト
Public Class DialogTests
    Public Sub New()
        ' Clears the shared settings and the definition file before each dialog test.
        resetSettings()
    End Sub

    '本文 "xy" の x の後ろにカーソルを置いたメイン画面を表示します
    Private Function showPadWithCursor() As frmPad
        ' Text 'xy' with the caret at 1 lets every insert test check that the command lands
        ' between x and y.
        Dim lfrmPad As frmPad = showPad()
        lfrmPad.txtBody.Text = "xy"
        lfrmPad.txtBody.SelectionStart = 1
        Return lfrmPad
    End Function

    <Fact>
    Public Sub InsertLd_ListsPicturesAndInsertsAtCursor()
        ' Only the bust-up folder is set; the dialog's list is expected to hold just the one
        ' picture made here.
        PstrBustUpPath = newFolder()
        Dim lstrFile As String = Path.Combine(PstrBustUpPath, "A.JPG")
        makeJpg(lstrFile, 200, 100)
        Dim lfrmPad As frmPad = showPadWithCursor()

        ' The action runs once the modal list dialog is open. The preview window is closed before
        ' OK so that only the list dialog is left to finish.
        withModal(AddressOf lfrmPad.doInsertLd, Sub(pForm)
                                                    Assert.Equal(1, frmLd.imlFile.Images.Count)
                                                    frmLd.lsvFiles.Items(0).Selected = True
                                                    ' With position index 2 chosen, the expected command
                                                    ' below uses position l.
                                                    frmLd.cboPos.SelectedIndex = 2
                                                    ' The double-click is expected to open a preview
                                                    ' window titled with the file name and loading the
                                                    ' full path.
                                                    doubleClick(frmLd.lsvFiles)
                                                    Assert.Equal("A.JPG", frmImageView.Text)
                                                    Assert.Equal(lstrFile, frmImageView.picImage.ImageLocation)
                                                    frmImageView.Close()
                                                    frmLd.OK_Button.PerformClick()
                                                End Sub)

        ' The ld command holds the absolute path, because no base path is set, and sits between x
        ' and y.
        Assert.Equal("xld l,"":a;" & lstrFile & """, 1y", lfrmPad.txtBody.Text)
    End Sub

    <Fact>
    Public Sub InsertCl_InsertsTheChosenPosition()
        Dim lfrmPad As frmPad = showPadWithCursor()

        withModal(AddressOf lfrmPad.doInsertCl, Sub(pForm)
                                                    ' With index 3 chosen, the cl command is expected to
                                                    ' use position a.
                                                    frmCl.cboPos.SelectedIndex = 3
                                                    frmCl.OK_Button.PerformClick()
                                                End Sub)

        Assert.Equal("xcl a, 1y", lfrmPad.txtBody.Text)
    End Sub

    <Fact>
    Public Sub InsertBg_ListsPicturesAndCancelInsertsNothing()
        ' The picture sits in a subfolder, so the list must come from a search that includes
        ' subfolders.
        PstrBackGroundPath = newFolder("sub")
        Dim lstrFile As String = Path.Combine(PstrBackGroundPath, "sub", "B.JPG")
        makeJpg(lstrFile, 50, 80)
        Dim lfrmPad As frmPad = showPadWithCursor()

        ' Cancel must leave the text unchanged.
        withModal(AddressOf lfrmPad.doInsertBg, Sub(pForm) frmBg.Cancel_Button.PerformClick())
        Assert.Equal("xy", lfrmPad.txtBody.Text)

        withModal(AddressOf lfrmPad.doInsertBg, Sub(pForm)
                                                    frmBg.lsvFiles.Items(0).Selected = True
                                                    doubleClick(frmBg.lsvFiles)
                                                    Assert.Equal("B.JPG", frmImageView.Text)
                                                    frmImageView.Close()
                                                    frmBg.OK_Button.PerformClick()
                                                End Sub)
        ' The expected command quotes the full path and ends with the fixed arguments shown.
        Assert.Equal("xbg """ & lstrFile & """,6,1000y", lfrmPad.txtBody.Text)
    End Sub

    <Fact>
    Public Sub InsertLdAndBg_ReopenedListShowsTheFolderPicturesNow()
        PstrBustUpPath = newFolder()
        ' Bust-up and background share one folder, so both dialogs list the same A.JPG.
        PstrBackGroundPath = PstrBustUpPath
        Dim lfrmPad As frmPad = showPad()
        Dim lcolThumbs As New List(Of Color)

        For Each lcolPicture As Color In {Color.Red, Color.Blue}
            ' The same file name is rewritten in red and then in blue. The expected colours show
            ' that each time a dialog is reopened it builds its thumbnail from the current file.
            makeJpg(Path.Combine(PstrBustUpPath, "A.JPG"), 100, 100, lcolPicture)
            withModal(AddressOf lfrmPad.doInsertLd, Sub(pForm)
                                                        lcolThumbs.Add(thumbnailColor(frmLd.lsvFiles))
                                                        frmLd.Cancel_Button.PerformClick()
                                                    End Sub)
            withModal(AddressOf lfrmPad.doInsertBg, Sub(pForm)
                                                        lcolThumbs.Add(thumbnailColor(frmBg.lsvFiles))
                                                        frmBg.Cancel_Button.PerformClick()
                                                    End Sub)
        Next

        ' The red and blue channels are compared rather than exact colours, because JPEG
        ' compression shifts the stored values.
        Assert.Equal({"red", "red", "blue", "blue"}, lcolThumbs.Select(Function(pColor) If(pColor.R > pColor.B, "red", "blue")))
    End Sub

    '最初の項目が一覧に表示している縮小画像の中央の色を返します
    Private Function thumbnailColor(ByVal pList As ListView) As Color
        ' Reads pixel (50, 50), so the thumbnails in the list's image list must be at least 51
        ' pixels each way.
        Return CType(pList.LargeImageList.Images(pList.Items(0).ImageIndex), Bitmap).GetPixel(50, 50)
    End Function

    <Fact>
    Public Sub InsertBgm_ListsMp3OrMidiAndPreviewsThroughThePlayer()
        PstrBGMPath = newFolder()
        ' Empty files are enough, because only their names are listed and the player only writes
        ' out the path.
        File.WriteAllText(Path.Combine(PstrBGMPath, "A.MP3"), "")
        Dim lstrFile As String = Path.Combine(PstrBGMPath, "B.MID")
        File.WriteAllText(lstrFile, "")
        Dim lfrmPad As frmPad = showPadWithCursor()
        Dim lstwOut As New StringWriter
        Dim lstwConsole As TextWriter = Console.Out

        ' The player's play and stop calls write lines to the console, so the console is captured.
        ' Finally restores it even when an assertion fails.
        Console.SetOut(lstwOut)
        Try
            withModal(AddressOf lfrmPad.doInsertBGM, Sub(pForm)
                                                         ' With the default choice, A.MP3 is expected first.
                                                         ' Switching to MIDI is then expected to make B.MID
                                                         ' the item at index 0.
                                                         Assert.Equal("A.MP3", frmBGM.lstMIDIMP3.Items(0))
                                                         frmBGM.radMIDI.Checked = True
                                                         frmBGM.lstMIDIMP3.SelectedIndex = 0
                                                         ' Two double-clicks are expected to start and then
                                                         ' stop playing B.MID, which shows up as an MP3Play
                                                         ' line and then an MP3End line.
                                                         doubleClick(frmBGM.lstMIDIMP3)
                                                         doubleClick(frmBGM.lstMIDIMP3)
                                                         frmBGM.OK_Button.PerformClick()
                                                     End Sub)
        Finally
            Console.SetOut(lstwConsole)
        End Try

        ' StartsWith allows further output after these two lines.
        Assert.StartsWith("MP3Play: " & lstrFile & vbLf & "MP3End: " & lstrFile & vbLf, lstwOut.ToString())
        Assert.Equal("xbgm """ & lstrFile & """y", lfrmPad.txtBody.Text)
    End Sub

    <Fact>
    Public Sub InsertDwave_ListsWavesPlaysAndInserts()
        PstrSEPath = newFolder()
        Dim lstrFile As String = Path.Combine(PstrSEPath, "C.WAV")
        '8 kHz 8 ビット モノラルの短い WAVE
        Using lbinOut As New BinaryWriter(File.Create(lstrFile))
            lbinOut.Write(Text.Encoding.ASCII.GetBytes("RIFF"))
            lbinOut.Write(36 + 800)
            lbinOut.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            lbinOut.Write(New Integer() {16, &H10001, 8000, 8000, &H80001}.SelectMany(Function(pValue) BitConverter.GetBytes(pValue)).ToArray())
            lbinOut.Write(Text.Encoding.ASCII.GetBytes("data"))
            lbinOut.Write(800)
            lbinOut.Write(Enumerable.Repeat(CByte(128), 800).ToArray())
        End Using
        Dim lfrmPad As frmPad = showPadWithCursor()

        withModal(AddressOf lfrmPad.doInsertDWave, Sub(pForm)
                                                       frmDwave.lstMIDIMP3.SelectedIndex = 0
                                                       doubleClick(frmDwave.lstMIDIMP3)
                                                       frmDwave.OK_Button.PerformClick()
                                                   End Sub)

        ' The dwave command is expected to quote the full path and be inserted at the caret.
        Assert.Equal("xdwave 1, """ & lstrFile & """y", lfrmPad.txtBody.Text)
    End Sub

    <Fact>
    Public Sub InsertDialogs_OpenWithAnEmptyListWhenTheFolderIsGone()
        ' Every folder points at a path that was never created, so each dialog must open with no
        ' items instead of failing.
        PstrBustUpPath = Path.Combine(newFolder(), "gone")
        PstrBackGroundPath = PstrBustUpPath
        PstrBGMPath = PstrBustUpPath
        PstrSEPath = PstrBustUpPath
        Dim lfrmPad As frmPad = showPad()
        Dim lintCounts As New List(Of Integer)

        For Each lobjOpen As Action In New Action() {AddressOf lfrmPad.doInsertLd, AddressOf lfrmPad.doInsertBg, AddressOf lfrmPad.doInsertBGM, AddressOf lfrmPad.doInsertDWave}
            withModal(lobjOpen, Sub(pForm)
                                    ' The picture dialogs use lsvFiles and the sound dialogs use
                                    ' lstMIDIMP3. Concat and First pick whichever one the open
                                    ' form has, and it is read late-bound through Object.
                                    Dim lobjList As Object = pForm.Controls.Find("lsvFiles", True).Concat(pForm.Controls.Find("lstMIDIMP3", True)).First()
                                    lintCounts.Add(lobjList.Items.Count)
                                    pForm.Close()
                                End Sub)
        Next

        Assert.Equal({0, 0, 0, 0}, lintCounts)
    End Sub

    <Fact>
    Public Sub PathBox_GivesRelativePathOnlyWhenCheckedAndBaseIsInThePath()
        ' Each dialog is shown modeless, so its command can be read straight from its controls.
        Dim lobjForms() As Form = {New frmLd, New frmBg, New frmBGM, New frmDwave}
        Dim lstrCommands() As String = {"ld r,"":a;{0}"", 1", "bg ""{0}"",6,1000", "bgm ""{0}""", "dwave 1, ""{0}"""}
        Dim lintCount As Integer

        For lintCount = 0 To lobjForms.Length - 1
            lobjForms(lintCount).Show()
            PstrBasePath = "C:\game"
            ' With base C:\game and the box checked, a path under the base becomes bu\a.jpg. When
            ' the box is unchecked, or the path lies outside the base, the path stays absolute.
            Assert.Equal(String.Format(lstrCommands(lintCount), "bu\a.jpg"), commandFor(lobjForms(lintCount), True, "C:\game\bu\a.jpg"))
            Assert.Equal(String.Format(lstrCommands(lintCount), "C:\game\bu\b.jpg"), commandFor(lobjForms(lintCount), False, "C:\game\bu\b.jpg"))
            Assert.Equal(String.Format(lstrCommands(lintCount), "D:\bu\a.jpg"), commandFor(lobjForms(lintCount), True, "D:\bu\a.jpg"))
            PstrBasePath = ""
            ' An empty base path gives no relative form, even with the box checked.
            Assert.Equal(String.Format(lstrCommands(lintCount), "C:\game\bu\a.jpg"), commandFor(lobjForms(lintCount), True, "C:\game\bu\a.jpg"))
            lobjForms(lintCount).Close()
        Next lintCount
    End Sub

    '相対パスの箱とパス欄を設定し、作られた命令を返します
    Private Function commandFor(ByVal pForm As Form, ByVal pChecked As Boolean, ByVal pPath As String) As String
        ' Controls are found by name, so all four dialogs must use chkPath, txtBmpPath and
        ' txtCommand. Setting the text is expected to rebuild the command at once.
        CType(pForm.Controls.Find("chkPath", True)(0), CheckBox).Checked = pChecked
        pForm.Controls.Find("txtBmpPath", True)(0).Text = pPath
        Return pForm.Controls.Find("txtCommand", True)(0).Text
    End Function

    <Fact>
    Public Sub Config_OkSavesTheSettingsAndCancelKeepsThem()
        ' The test later expects the bust-up browse dialog, accepted unchanged, to return this
        ' folder.
        PstrBasePath = newFolder()
        Dim lfrmPad As frmPad = showPad()

        withModal(AddressOf lfrmPad.doConfig, Sub(pForm)
                                                  frmConfig.txtSE.Text = "changed"
                                                  frmConfig.radUTF8.Checked = True
                                                  frmConfig.Cancel_Button.PerformClick()
                                              End Sub)
        ' Cancel leaves the in-memory settings at their reset values.
        Assert.Equal("", PstrSEPath)
        Assert.Equal(1201, PintEncCode)

        withModal(AddressOf lfrmPad.doConfig, Sub(pForm)
                                                  Assert.True(frmConfig.radSJIS.Checked)
                                                  ' withModal is nested here: the browse and font
                                                  ' dialogs open from inside the config dialog and are
                                                  ' accepted with their default choice.
                                                  withModal(AddressOf frmConfig.btnRefBustup.PerformClick, Sub(pDialog) pDialog.AcceptButton.PerformClick())
                                                  withModal(AddressOf frmConfig.btnRefFont.PerformClick, Sub(pDialog) pDialog.AcceptButton.PerformClick())
                                                  frmConfig.radEUC.Checked = True
                                                  ' '12pt' is expected to be saved as 12, which Val
                                                  ' reads from the leading number.
                                                  frmConfig.txtFontSize.Text = "12pt"
                                                  frmConfig.OK_Button.PerformClick()
                                              End Sub)
        ' The fields are cleared after the bust-up path is captured, so readIni must restore them
        ' from the file that OK wrote.
        Dim lstrBustUp As String = PstrBustUpPath
        PstrBustUpPath = ""
        PintEncCode = 1201

        Assert.Equal(0, readIni())
        Assert.Equal(PstrBasePath, lstrBustUp)
        Assert.Equal(PstrBasePath, PstrBustUpPath)
        Assert.Equal(1203, PintEncCode)
        Assert.Equal(12, PintFontSize)
        Assert.Equal("euc-jp", PencEncode.WebName)

        '空の文字サイズは保存せず、保存済みの大きさを残します
        withModal(AddressOf lfrmPad.doConfig, Sub(pForm)
                                                  frmConfig.txtFontSize.Text = ""
                                                  frmConfig.OK_Button.PerformClick()
                                              End Sub)
        Assert.Equal(12, PintFontSize)
    End Sub
End Class
