Imports System.IO
Imports Xunit

'メイン画面の仕事のテスト
Public Class PadTests
    Public Sub New()
        resetSettings()
    End Sub

    <Fact>
    Public Sub Start_PlacesWindowAndShowsTitleAndEncoding()
        ' Position and UTF-8 are saved to the file and then changed in memory, so the assertions
        ' show the window reads them from the file when it loads.
        PlngLeft = 150
        PlngTop = 120
        PlngWidth = 600
        PlngHeight = 500
        PintEncCode = 1202
        saveIni()
        PlngLeft = 0
        PintEncCode = 1201

        Dim lfrmPad As frmPad = showPad()

        Assert.Equal(New Point(150, 120), lfrmPad.Location)
        Assert.Equal(New Size(600, 500), lfrmPad.Size)
        ' A window with no file shows 新規テキスト after the title.
        Assert.Equal("Ｎスクパッド---新規テキスト", lfrmPad.Text)
        Assert.Equal("UTF-8", lfrmPad.labEncode.Text)
    End Sub

    <Fact>
    Public Sub New_AsksWhenEdited_ThenClears()
        Dim lfrmPad As frmPad = showPad()
        lfrmPad.txtBody.Text = "abc"

        ' Answering No in the confirmation keeps the text; answering Yes clears it and resets the
        ' title.
        withModal(AddressOf lfrmPad.DoNewFile, Sub(pBox) pBox.DialogResult = DialogResult.No)
        Assert.Equal("abc", lfrmPad.txtBody.Text)

        withModal(AddressOf lfrmPad.DoNewFile, Sub(pBox) pBox.DialogResult = DialogResult.Yes)
        Assert.Equal("", lfrmPad.txtBody.Text)
        Assert.Equal("Ｎスクパッド---新規テキスト", lfrmPad.Text)
    End Sub

    <Fact>
    Public Sub OpenSaveAndSaveAs_ThroughTheFileDialogs()
        Dim lstrFolder As String = newFolder()
        Dim lstrOpened As String = Path.Combine(lstrFolder, "a.txt")
        Dim lstrSavedAs As String = Path.Combine(lstrFolder, "b.txt")
        ' The file is written in the current encoding, Shift_JIS after the reset, so that opening
        ' it decodes it correctly.
        File.WriteAllText(lstrOpened, "ld c,""a.jpg"",1", PencEncode)
        PstrBasePath = lstrFolder
        Dim lfrmPad As frmPad = showPad()

        ' The open dialog is answered by typing the path into its editable file name box.
        withModal(AddressOf lfrmPad.DoOpenText, Sub(pDialog) answerFileDialog(pDialog, lstrOpened))
        Assert.Equal("ld c,""a.jpg"",1", lfrmPad.txtBody.Text)
        Assert.Equal("Ｎスクパッド---a.txt", lfrmPad.Text)

        '上書き保存は開いたファイルへ書きます
        lfrmPad.txtBody.Text = "cl a,1"
        ' Editing adds (e) to the title, and saving removes it.
        Assert.Equal("Ｎスクパッド---a.txt(e)", lfrmPad.Text)
        ' This overwrite save shows no dialog, because a file is already open.
        lfrmPad.DoSaveTextA()
        ' TrimEnd allows for a trailing newline in the saved file.
        Assert.Equal("cl a,1", File.ReadAllText(lstrOpened, PencEncode).TrimEnd())
        Assert.Equal("Ｎスクパッド---a.txt", lfrmPad.Text)

        withModal(AddressOf lfrmPad.DoSaveTextM, Sub(pDialog) answerFileDialog(pDialog, lstrSavedAs))
        Assert.Equal("cl a,1", File.ReadAllText(lstrSavedAs, PencEncode).TrimEnd())
        Assert.Equal("Ｎスクパッド---b.txt", lfrmPad.Text)
    End Sub

    <Fact>
    Public Sub SaveAndOpen_UseTheChosenEncoding()
        Dim lstrFile As String = Path.Combine(newFolder(), "a.txt")
        Dim lfrmPad As frmPad = showPad()
        Dim lstrNames() As String = {"shift_jis", "utf-8", "euc-jp"}
        Dim lintCount As Integer

        For lintCount = 0 To 2
            ' Codes 1201 to 1203 are tried in turn. Each saved file is checked by decoding it with
            ' the matching encoding, then reopened through openText.
            PintEncCode = 1201 + lintCount
            lfrmPad.txtBody.Text = "背景"
            ' saveText is expected to return False on success and True on failure, as the last
            ' part checks.
            Assert.False(lfrmPad.saveText(lstrFile))
            Assert.Equal("背景", File.ReadAllText(lstrFile, Text.Encoding.GetEncoding(lstrNames(lintCount))).TrimEnd())

            lfrmPad.txtBody.Text = ""
            Assert.Equal(0, lfrmPad.openText(lstrFile))
            Assert.Equal("背景", lfrmPad.txtBody.Text.TrimEnd())
        Next lintCount

        '書けない場所と無いファイル
        Assert.True(lfrmPad.saveText(Path.Combine(lstrFile, "x.txt")))
        Assert.Equal(-1201, lfrmPad.openText(lstrFile & ".none"))
    End Sub

    <Fact>
    Public Sub Quit_AsksWhenEdited_AndKeepsWindowPlace()
        Dim lfrmPad As frmPad = showPad()
        lfrmPad.txtBody.Text = "abc"
        Assert.Equal("Ｎスクパッド---新規テキスト(e)", lfrmPad.Text)

        ' Answering No keeps the window open.
        withModal(AddressOf lfrmPad.doQuit, Sub(pBox) pBox.DialogResult = DialogResult.No)
        Assert.True(lfrmPad.Visible)

        lfrmPad.Location = New Point(130, 140)
        withModal(AddressOf lfrmPad.doQuit, Sub(pBox) pBox.DialogResult = DialogResult.Yes)
        Assert.False(lfrmPad.Visible)

        ' A new window opening at the moved position shows that quitting saved that position to
        ' the file.
        Assert.Equal(New Point(130, 140), showPad().Location)
    End Sub

    <Fact>
    Public Sub Exec_StartsNscrExeInTheBaseFolder()
        PstrBasePath = newFolder()
        ' The executable from the startup folder is copied into the base folder. Running it there
        ' is expected to create nscr.log in that folder.
        File.Copy(Path.Combine(Application.StartupPath, "nscr.exe"), Path.Combine(PstrBasePath, "nscr.exe"))
        Dim lfrmPad As frmPad = showPad()

        lfrmPad.doExecNSCRExe()

        Dim lintWait As Integer
        ' Waits for the log to appear: up to 51 polls of 100 ms, about five seconds.
        Do Until File.Exists(Path.Combine(PstrBasePath, "nscr.log")) Or lintWait > 50
            Threading.Thread.Sleep(100)
            lintWait += 1
        Loop
        Assert.True(File.Exists(Path.Combine(PstrBasePath, "nscr.log")))
    End Sub

    <Fact>
    Public Sub ReadmeAndAbout_ShowTheirText()
        Dim lfrmPad As frmPad = showPad()
        Dim lstrReadme As String = ""
        Dim lstrVersion As String = ""

        ' The menu clicks open the readme and about windows modally. Their text is captured inside
        ' the action, before each window closes.
        withModal(AddressOf lfrmPad.mnuEtcReadme.PerformClick, Sub(pForm)
                                                                    lstrReadme = frmReadme.txtReadme.Text
                                                                    pForm.Close()
                                                                End Sub)
        withModal(AddressOf lfrmPad.mnuEtcAbout.PerformClick, Sub(pForm)
                                                                   lstrVersion = AboutBox1.LabelVersion.Text
                                                                   AboutBox1.OKButton.PerformClick()
                                                               End Sub)

        Assert.Contains("NscPad.ini", lstrReadme)
        Assert.Equal("バージョン 1.0.0.0", lstrVersion)
    End Sub
End Class
