Imports System.IO
Imports Xunit

'設定と定義ファイルを共有するため、テストは一つずつ実行します
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'テスト用の共通処理
Public Module TestHelper

    '定義ファイルを消し、フォルダとエンコードの設定を初期値に戻します
    Public Sub resetSettings()
        ' File.Delete does not throw when the file is absent. The font and window position
        ' settings are not reset here.
        File.Delete(Path.Combine(Application.StartupPath, "NscPad.ini"))
        PstrBasePath = ""
        PstrBustUpPath = ""
        PstrBackGroundPath = ""
        PstrBGMPath = ""
        PstrSEPath = ""
        PintEncCode = 1201
    End Sub

    '空の一時フォルダを作成します
    Public Function newFolder(ByVal ParamArray pSubFolders() As String) As String
        ' A GUID in the name gives each test its own folder.
        Dim lstrPath As String = Path.Combine(Path.GetTempPath(), "nscpad-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(lstrPath)
        For Each lstrSub As String In pSubFolders
            Directory.CreateDirectory(Path.Combine(lstrPath, lstrSub))
        Next
        Return lstrPath
    End Function

    '指定の大きさと色の JPEG 画像を作成します
    Public Sub makeJpg(ByVal pPath As String, ByVal pWidth As Integer, ByVal pHeight As Integer, Optional ByVal pColor As Color = Nothing)
        Using lbmp As New Bitmap(pWidth, pHeight), lgrp As Graphics = Graphics.FromImage(lbmp)
            ' When pColor is omitted, Nothing gives Color.Empty, whose ARGB value is 0.
            lgrp.Clear(pColor)
            lbmp.Save(pPath, Imaging.ImageFormat.Jpeg)
        End Using
    End Sub

    'メイン画面を表示します(読み込み時に定義ファイルを読みます)
    Public Function showPad() As frmPad
        Dim lfrmPad As New frmPad
        lfrmPad.Show()
        Return lfrmPad
    End Function

    'pOpen が開くモーダル画面(ダイアログ、メッセージボックス)を、開いたところで pAction に渡します
    '画面の中で起きた例外(描画などの例外も)は、画面を閉じたあとで投げ直します
    Public Sub withModal(ByVal pOpen As Action, ByVal pAction As Action(Of Form))
        ' Forms already open are counted first. The timer waits until a new form appears and takes
        ' the last one opened as the modal one.
        Dim lintCount As Integer = Application.OpenForms.Count
        Dim lexcError As Exception = Nothing
        ' A Windows Forms timer ticks on the UI thread, which keeps pumping messages inside the
        ' modal loop started by pOpen, so the action can drive the dialog from within that loop.
        Dim ltmrWait As New Timer With {.Interval = 50}
        Dim lhdlThread As Threading.ThreadExceptionEventHandler = Sub(sender As Object, e As Threading.ThreadExceptionEventArgs) lexcError = e.Exception

        AddHandler ltmrWait.Tick, Sub(sender As Object, e As EventArgs)
                                      ' Ticks that come before the new form appears just return,
                                      ' and the timer keeps running.
                                      If Application.OpenForms.Count <= lintCount Then Exit Sub
                                      ltmrWait.Stop()
                                      Dim lfrmModal As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                      Try
                                          pAction(lfrmModal)
                                      Catch ex As Exception
                                          lexcError = ex
                                          ' Closing the form after an error lets pOpen return, so
                                          ' the failure is rethrown below instead of the modal
                                          ' loop waiting forever.
                                          lfrmModal.Close()
                                      End Try
                                  End Sub
        AddHandler Application.ThreadException, lhdlThread
        ltmrWait.Start()
        pOpen()
        ' Disposing also stops the timer when no new form ever appeared.
        ltmrWait.Dispose()
        RemoveHandler Application.ThreadException, lhdlThread
        If lexcError IsNot Nothing Then
            ' The original exception is kept as the inner exception, and its message is carried to
            ' the test result.
            Throw New Exception(lexcError.Message, lexcError)
        End If
    End Sub

    'ファイルダイアログにファイル名を入れて確定します
    Public Sub answerFileDialog(ByVal pForm As Form, ByVal pPath As String)
        ' Picks the first editable drop-down combo box, expected to be the file dialog's file name
        ' field, then accepts the dialog.
        pForm.Controls.OfType(Of ComboBox)().First(Function(pBox) pBox.DropDownStyle = ComboBoxStyle.DropDown).Text = pPath
        pForm.AcceptButton.PerformClick()
    End Sub

    'コントロールのダブルクリックを起こします
    Public Sub doubleClick(ByVal pControl As Control)
        ' OnDoubleClick is protected, so it is called through reflection to raise the DoubleClick
        ' event without any mouse input.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(pControl, New Object() {EventArgs.Empty})
    End Sub
End Module
