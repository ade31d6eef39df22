''' <summary>
''' Dialog for choosing a JPEG image and building the matching bg command text. On load, displayList
''' fills a list view with 100x100 thumbnails of every .JPG in the background folder, or in the
''' startup folder when that setting is empty, and keeps each full path in FstrPath. Picking a list
''' item, browsing with the file dialog, editing the path box or toggling the relative-path check
''' all rebuild the command through createCommand. Double-clicking an item opens it in the image
''' viewer, and OK or Cancel sets DialogResult before closing.
''' </summary>
Public Class frmBg

    '概略説明: 画像ファイル読み込み画面

    '動作説明: bgコマンドで使用する画像ファイル を選択する

    Private FstrPath() As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    
    Private Sub btnRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRef.Click
        dim iRet as Integer
        
        dlgOpen.Filter = "JPEG画像|*.JPG"
        If PstrBackGroundPath <> "" Then
            '初期パス代入
            dlgOpen.InitialDirectory = PstrBackGroundPath
        End If
        
        iRet = dlgOpen.ShowDialog

        ' Any other close leaves the path unchanged.
        If iRet = DialogResult.OK Then
            txtBmpPath.Text = dlgOpen.FileName
        End If

    End Sub

    Private Sub lsvFiles_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvFiles.DoubleClick
        Dim impPath As String

        ' The list item's index is used straight as an index into FstrPath, because displayList
        ' adds items in the same order as the paths.
        impPath = FstrPath(lsvFiles.SelectedItems(0).Index)
        frmImageView.Show(impPath)

    End Sub

    Private Sub lsvFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvFiles.SelectedIndexChanged
        If lsvFiles.SelectedItems.Count > 0 Then
            ' Changing txtBmpPath.Text also raises TextChanged, which calls createCommand again.
            txtBmpPath.Text = FstrPath(lsvFiles.SelectedItems(0).Index)
        
            createCommand
        End If
    
    End Sub


    Public Sub displayList()
        Dim OrgImg As System.Drawing.Image    ' オリジナル画像
        Dim ThumbNailImg As System.Drawing.Image
        Dim WidthSize As Integer        '指定された幅
        Dim HeightSize As Integer       '指定された長さ
        Dim iCnt As Integer
        Dim strFileName As String
        Dim strBasePath As String


        if PstrBackGroundPath = "" then        
            strBasePath = Application.StartupPath
        else
            strBasePath = PstrBackGroundPath       
        end if
        
        WidthSize = 100
        HeightSize = 100

        FstrPath = getFileList(strBasePath, "*.JPG")
        imlFile.ImageSize = New Size(WidthSize, HeightSize)
        lsvFiles.LargeImageList = imlFile
        lsvFiles.Items.Clear()
        imlFile.Images.Clear()

        ' Item iCnt gets image index iCnt, which keeps the list items, the image list entries and
        ' FstrPath aligned.
        For iCnt = 0 To FstrPath.GetLength(0) - 1
            strFileName = System.IO.Path.GetFileName(FstrPath(iCnt))
        
            ' The full image is loaded only to make its thumbnail; the thumbnail is kept by the
            ' image list, and the original is disposed at the end of the loop.
            OrgImg = System.Drawing.Image.FromFile(FstrPath(iCnt))
            ThumbNailImg = createThumbnail(OrgImg, WidthSize, HeightSize)
            imlFile.Images.Add(ThumbNailImg)
            lsvFiles.Items.Add(strFileName, iCnt)

            '解放
            OrgImg.Dispose()

        Next

    End Sub

    Private Sub frmBg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        displayList
    
    End Sub

    Public Sub createCommand()
        Dim strCommand(1) As String
        Dim strPath As String

        strCommand(0) = "bg """
        ' InStr returns 0 when the base path is absent, so the path is made relative only when it
        ' is checked, found and non-empty; for example, base C:\game and path C:\game\bg\a.jpg
        ' give bg "bg\a.jpg",6,1000.
        If chkPath.Checked = True And InStr(txtBmpPath.Text,PstrBasePath) <> 0 And PstrBasePath <> "" Then
            ' Replace removes every occurrence of the base path plus a backslash, not only a
            ' leading one.
            strPath = txtBmpPath.Text.Replace(PstrBasePath & "\", "")
        Else
            strPath = txtBmpPath.Text
        End If
        strCommand(1) = strPath & """"
       
        txtCommand.Text = strCommand(0) & strCommand(1) & ",6,1000"
     End Sub

    Private Sub txtBmpPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBmpPath.TextChanged
        ' Rebuilding here keeps the command in step with both browsing and typed edits.
        createCommand
    End Sub

    Private Sub chkPath_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPath.CheckedChanged
        createCommand
    End Sub
End Class
