Imports System.IO
Imports Xunit

'共通モジュールの規則のテスト
Public Class CommonTests
    Public Sub New()
        ' Every test starts with the definition file deleted and the folder and encoding settings
        ' at their defaults, because these settings are shared module fields.
        resetSettings()
    End Sub

    <Fact>
    Public Sub SaveIniAndReadIni_RoundTrip_AndPositionSaveKeepsTheRest()
        ' Real subfolders are needed so that the folder check in readIni passes and it returns 0.
        Dim lstrFolder As String = newFolder("bu", "bg", "bgm", "se")
        PstrBasePath = lstrFolder
        PstrBustUpPath = Path.Combine(lstrFolder, "bu")
        PstrBackGroundPath = Path.Combine(lstrFolder, "bg")
        PstrBGMPath = Path.Combine(lstrFolder, "bgm")
        PstrSEPath = Path.Combine(lstrFolder, "se")
        PintEncCode = 1203
        PstrFontName = "Sans"
        PintFontSize = 14
        PlngLeft = 11
        PlngTop = 12
        PlngWidth = 613
        PlngHeight = 414
        Assert.Equal(0, saveIni())

        '位置だけの保存は、ほかの値を書き換えません
        PstrBasePath = "changed"
        ' BasePath is changed only in memory. The position-only save must not write it, so the
        ' later read still brings back the saved folder.
        PlngLeft = 21
        Assert.Equal(0, saveIniSizePosition())

        PstrBustUpPath = ""
        PstrBackGroundPath = ""
        PstrBGMPath = ""
        PstrSEPath = ""
        ' Clearing every field shows that the values come back from the file and are not just left
        ' over in memory.
        PintEncCode = 0
        PstrFontName = ""
        PintFontSize = 0
        PlngLeft = 0
        PlngTop = 0
        PlngWidth = 0
        PlngHeight = 0
        Assert.Equal(0, readIni())

        Assert.Equal(lstrFolder, PstrBasePath)
        Assert.Equal(Path.Combine(lstrFolder, "bu"), PstrBustUpPath)
        Assert.Equal(Path.Combine(lstrFolder, "bg"), PstrBackGroundPath)
        Assert.Equal(Path.Combine(lstrFolder, "bgm"), PstrBGMPath)
        Assert.Equal(Path.Combine(lstrFolder, "se"), PstrSEPath)
        Assert.Equal(1203, PintEncCode)
        Assert.Equal("Sans", PstrFontName)
        Assert.Equal(14, PintFontSize)
        ' Left is 21 from the position-only save, while Top, Width and Height keep the values from
        ' the full save.
        Assert.Equal(New Long() {21, 12, 613, 414}, New Long() {PlngLeft, PlngTop, PlngWidth, PlngHeight})
    End Sub

    <Fact>
    Public Sub ReadIni_ReportsTheFirstMissingFolderInOrder()
        Dim lstrFolder As String = newFolder()
        Dim lstrMissing As String = Path.Combine(lstrFolder, "none")

        '定義ファイルが無いときは初期値のまま 0 です
        Assert.Equal(0, readIni())

        PstrBasePath = lstrMissing
        PstrBustUpPath = lstrMissing
        PstrBackGroundPath = lstrMissing
        PstrBGMPath = lstrMissing
        PstrSEPath = lstrMissing
        saveIni()
        ' With all five folders missing, the first check, BasePath, fails with -1102. Each later
        ' step repairs one folder so that the next check fails, until the result is 0.
        Assert.Equal(-1102, readIni())
        PstrBasePath = lstrFolder
        saveIni()
        Assert.Equal(-1103, readIni())
        PstrBustUpPath = lstrFolder
        saveIni()
        Assert.Equal(-1104, readIni())
        PstrBackGroundPath = lstrFolder
        saveIni()
        Assert.Equal(-1105, readIni())
        PstrBGMPath = lstrFolder
        saveIni()
        Assert.Equal(-1106, readIni())
        PstrSEPath = lstrFolder
        saveIni()
        Assert.Equal(0, readIni())
    End Sub

    <Fact>
    Public Sub EncodingCodes_GiveTheEncodingAndTheStatusName()
        ' 0 is not a known code, so it must fall back to Shift_JIS for both the encoding and the
        ' status label.
        Dim lintCodes() As Integer = {1201, 1202, 1203, 0}
        Dim lstrNames() As String = {"shift_jis", "utf-8", "euc-jp", "shift_jis"}
        Dim lstrLabels() As String = {"SHIFT-JIS", "UTF-8", "EUC", "SHIFT-JIS"}
        Dim lintCount As Integer

        For lintCount = 0 To lintCodes.Length - 1
            PintEncCode = lintCodes(lintCount)
            Assert.Equal(lstrNames(lintCount), PencEncode.WebName)
            Assert.Equal(lstrLabels(lintCount), getEncodingString())
        Next lintCount
    End Sub

    <Fact>
    Public Sub CreateThumbnail_FitsThePictureAndKeepsItsAspect()
        Using lbmpWide As New Bitmap(200, 100)
            Using lgrp As Graphics = Graphics.FromImage(lbmpWide)
                lgrp.Clear(Color.Red)
            End Using
            ' A 200x100 red picture scaled into 100x100 becomes 100x50 drawn from row 25, so rows
            ' 20 and 80 stay transparent while rows 30 and 70 are red.
            Using lbmpThumb As Bitmap = createThumbnail(lbmpWide, 100, 100)
                Assert.Equal(New Size(100, 100), lbmpThumb.Size)
                Assert.Equal(0, lbmpThumb.GetPixel(50, 20).A)
                Assert.Equal(Color.Red.ToArgb(), lbmpThumb.GetPixel(50, 30).ToArgb())
                Assert.Equal(Color.Red.ToArgb(), lbmpThumb.GetPixel(2, 70).ToArgb())
                Assert.Equal(0, lbmpThumb.GetPixel(50, 80).A)
            End Using
        End Using
    End Sub
End Class
