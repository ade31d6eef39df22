Imports System.IO

'共通モジュール: 定義情報(設定)と各フォームで使う共通処理
Public Module modCommon
    '基本フォルダパス
    Public PstrBasePath As String = ""
    '立ち絵フォルダパス
    Public PstrBustUpPath As String = ""
    '背景フォルダパス
    Public PstrBackGroundPath As String = ""
    'ＢＧＭフォルダパス
    Public PstrBGMPath As String = ""
    '効果音フォルダパス
    Public PstrSEPath As String = ""
    'エンコードコード(1201:SHIFT-JIS 1202:UTF-8 1203:EUC)
    Public PintEncCode As Integer = 1201
    'フォント名とサイズ
    Public PstrFontName As String = "ＭＳ ゴシック"
    Public PintFontSize As Integer = 10
    'メイン画面の位置と大きさ
    Public PlngLeft As Long = 100
    Public PlngTop As Long = 100
    ''' <summary>
    ''' Kept as Long; readIni and saveIni carry these four through the Left, Top, Width and Height
    ''' keys, and saveIniSizePosition rewrites only them.
    ''' </summary>
    Public PlngWidth As Long = 499
    Public PlngHeight As Long = 431

    '定義ファイル名
    Private Const FstrIniName As String = "NscPad.ini"

    '現在のエンコードコードに当たるエンコーディングを返します
    Public ReadOnly Property PencEncode() As System.Text.Encoding
        Get
            ' Any code other than 1202 or 1203, including 0 or a bad value read from the file,
            ' falls back to Shift_JIS, which matches the SHIFT-JIS label from getEncodingString.
            Select Case PintEncCode
                Case 1202
                    Return System.Text.Encoding.GetEncoding("utf-8")
                Case 1203
                    Return System.Text.Encoding.GetEncoding("euc-jp")
                Case Else
                    Return System.Text.Encoding.GetEncoding("shift_jis")
            End Select
        End Get
    End Property

    '定義ファイルのパスを返します
    Private Function getIniPath() As String
        ' The definition file sits in the startup folder, not the current directory, so every read
        ' and write goes to the same place however the program was started.
        Return Path.Combine(Application.StartupPath, FstrIniName)
    End Function

    '定義情報を読み込みます
    Public Function readIni() As Integer
        ' A key repeated in the file keeps its last value, because later assignments overwrite
        ' earlier ones.
        Dim ldicValue As New Dictionary(Of String, String)
        Dim lstrLine As String
        Dim lintPos As Integer

        'ファイルが無い場合は初期値のままとします
        If FileExists(getIniPath()) = False Then
            ' An absent file returns 0 and leaves every setting at its current value.
            Return 0
        End If

        Try
            ' Always read as UTF-8, the same encoding writeIni writes with, whatever PintEncCode
            ' says about the editing encoding.
            For Each lstrLine In File.ReadAllLines(getIniPath(), System.Text.Encoding.UTF8)
                ' Splits at the first '=', so a value may itself contain '='. For example,
                ' 'FontName=A=B' gives the key FontName and the value 'A=B'. Lines with no '=', or
                ' with '=' first (an empty key), are skipped.
                lintPos = lstrLine.IndexOf("=")
                If lintPos > 0 Then
                    ldicValue(lstrLine.Substring(0, lintPos)) = lstrLine.Substring(lintPos + 1)
                End If
            Next
        Catch ex As Exception
            ' A read failure returns here, before any setting is changed.
            Return -1101
        End Try

        ' A missing key keeps the current value. Keys match case-sensitively, because the
        ' dictionary uses the default string comparer.
        PstrBasePath = getIniValue(ldicValue, "BasePath", PstrBasePath)
        PstrBustUpPath = getIniValue(ldicValue, "BustUpPath", PstrBustUpPath)
        PstrBackGroundPath = getIniValue(ldicValue, "BackGroundPath", PstrBackGroundPath)
        PstrBGMPath = getIniValue(ldicValue, "BGMPath", PstrBGMPath)
        PstrSEPath = getIniValue(ldicValue, "SEPath", PstrSEPath)
        ' Val reads the leading number and ignores the rest, so '1203x' yields 1203 and a value
        ' that is not a number yields 0, which PencEncode treats as Shift_JIS.
        PintEncCode = Val(getIniValue(ldicValue, "EncCode", PintEncCode))
        PstrFontName = getIniValue(ldicValue, "FontName", PstrFontName)
        PintFontSize = Val(getIniValue(ldicValue, "FontSize", PintFontSize))
        PlngLeft = Val(getIniValue(ldicValue, "Left", PlngLeft))
        PlngTop = Val(getIniValue(ldicValue, "Top", PlngTop))
        PlngWidth = Val(getIniValue(ldicValue, "Width", PlngWidth))
        PlngHeight = Val(getIniValue(ldicValue, "Height", PlngHeight))

        'フォルダの存在を検査します
        If isBadFolder(PstrBasePath) Then Return -1102
        ' The folders are checked in this fixed order, and the code of the first failing folder is
        ' returned, from -1102 to -1106. By then every setting has already been assigned. An empty
        ' path counts as not set and passes.
        If isBadFolder(PstrBustUpPath) Then Return -1103
        If isBadFolder(PstrBackGroundPath) Then Return -1104
        If isBadFolder(PstrBGMPath) Then Return -1105
        If isBadFolder(PstrSEPath) Then Return -1106

        Return 0
    End Function

    'キーがあればその値を、無ければ既定値を返します
    Private Function getIniValue(ByVal pValues As Dictionary(Of String, String), ByVal pKey As String, ByVal pDefault As String) As String
        If pValues.ContainsKey(pKey) Then
            Return pValues(pKey)
        End If
        Return pDefault
    End Function

    '設定されているのに存在しないフォルダかどうかを返します
    Private Function isBadFolder(ByVal pPath As String) As Boolean
        ' And evaluates both sides, even for an empty path; the result is True only when a path is
        ' set and no such directory exists.
        Return pPath <> "" And Directory.Exists(pPath) = False
    End Function

    '定義情報をすべて保存します
    Public Function saveIni() As Integer
        ' Keys and values pair by index, so both arrays must keep the same length and order.
        ' Numeric settings turn into text here and are turned back into numbers by Val in readIni.
        Return writeIni(New String() {"BasePath", "BustUpPath", "BackGroundPath", "BGMPath", "SEPath", "EncCode", "FontName", "FontSize", "Left", "Top", "Width", "Height"}, _
                        New String() {PstrBasePath, PstrBustUpPath, PstrBackGroundPath, PstrBGMPath, PstrSEPath, PintEncCode, PstrFontName, PintFontSize, PlngLeft, PlngTop, PlngWidth, PlngHeight})
    End Function

    '画面の位置と大きさを保存します(他の値はそのまま残します)
    Public Function saveIniSizePosition() As Integer
        ' Only these four keys are rewritten; every other line of the file stays as it was.
        Return writeIni(New String() {"Left", "Top", "Width", "Height"}, _
                        New String() {PlngLeft, PlngTop, PlngWidth, PlngHeight})
    End Function

    '定義ファイルの該当キーの行を書き換え、無いキーは追加します
    Private Function writeIni(ByVal pKeys() As String, ByVal pValues() As String) As Integer
        ' The whole file is held so that lines for other keys, and lines that are not settings at
        ' all, survive the rewrite.
        Dim llstLines As New List(Of String)
        Dim lintCount As Integer
        Dim lintIndex As Integer

        Try
            If FileExists(getIniPath()) Then
                llstLines.AddRange(File.ReadAllLines(getIniPath(), System.Text.Encoding.UTF8))
            End If

            For lintCount = 0 To pKeys.Length - 1
                ' The prefix includes '=', so the key Left does not match a line such as
                ' 'LeftX=…'. Only the first matching line is replaced.
                lintIndex = llstLines.FindIndex(Function(pLine) pLine.StartsWith(pKeys(lintCount) & "="))
                If lintIndex < 0 Then
                    ' A key not yet in the file is appended at its end.
                    llstLines.Add(pKeys(lintCount) & "=" & pValues(lintCount))
                Else
                    llstLines(lintIndex) = pKeys(lintCount) & "=" & pValues(lintCount)
                End If
            Next lintCount

            ' The file is rewritten whole, in UTF-8. An exception from either the read or the
            ' write returns -1101.
            File.WriteAllLines(getIniPath(), llstLines.ToArray(), System.Text.Encoding.UTF8)
        Catch ex As Exception
            Return -1101
        End Try

        Return 0
    End Function

    'メッセージを表示します(1103:エラー 1104:はい/いいえの確認)
    Public Function MBox(ByVal pMessage As String, ByVal pCode As Integer) As Integer
        '空のメッセージは基本エラーとします
        If pMessage = "" Then
            pMessage = "エラーが発生しました。"
        End If

        ' Only code 1104 asks Yes/No, and its MsgBoxResult is returned as an Integer; every other
        ' code shows an OK-only critical box.
        Select Case pCode
            Case 1104
                Return MsgBox(pMessage, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Ｎスクパッド")
            Case Else
                Return MsgBox(pMessage, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Ｎスクパッド")
        End Select
    End Function

    'ファイルが存在するかどうかを返します
    Public Function FileExists(ByVal pPath As String) As Boolean
        Return File.Exists(pPath)
    End Function

    'フォルダとその下のフォルダから名前の合うファイルを返します(読めないフォルダなら空です)
    Public Function getFileList(ByVal pFolder As String, ByVal pMask As String) As String()
        Try
            ' Subfolders are searched too. Any exception, such as a missing folder, turns the
            ' whole result into an empty array instead.
            Return Directory.GetFiles(pFolder, pMask, SearchOption.AllDirectories)
        Catch ex As Exception
            Return New String() {}
        End Try
    End Function

    'ステータスバーに表示するエンコード名を返します
    Public Function getEncodingString() As String
        Select Case PintEncCode
            Case 1202
                Return "UTF-8"
            Case 1203
                Return "EUC"
            Case Else
                Return "SHIFT-JIS"
        End Select
    End Function

    '縦横比を保ったまま指定の大きさに収めたサムネイル画像を作成します
    Public Function createThumbnail(ByVal pImage As Image, ByVal pWidth As Integer, ByVal pHeight As Integer) As Image
        ' The returned bitmap belongs to the caller; pImage is not disposed here.
        Dim lbmpThumb As New Bitmap(pWidth, pHeight)
        Dim ldblRate As Double
        Dim lintW As Integer
        Dim lintH As Integer

        ' The smaller ratio makes the picture fit both ways. Example: 200x100 into 100x100 gives
        ' Min(0.5, 1.0) = 0.5, so the picture is drawn at 100x50.
        ldblRate = Math.Min(pWidth / pImage.Width, pHeight / pImage.Height)
        lintW = CInt(pImage.Width * ldblRate)
        lintH = CInt(pImage.Height * ldblRate)

        Using lgrp As Graphics = Graphics.FromImage(lbmpThumb)
            ' Integer division centres the picture, so 100x50 lands at (0, 25). The bands above
            ' and below stay transparent, because a new Bitmap starts with every pixel
            ' transparent.
            lgrp.DrawImage(pImage, (pWidth - lintW) \ 2, (pHeight - lintH) \ 2, lintW, lintH)
        End Using

        Return lbmpThumb
    End Function
End Module
