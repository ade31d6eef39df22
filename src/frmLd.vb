''' <summary>
''' A dialog that builds an "ld" command string from a chosen position and a JPEG path, and shows
''' thumbnails of JPEG files to pick from. On load it selects the first position and fills the list
''' from PstrBustUpPath, or from the startup folder when that is empty. FstrPath holds full paths in
''' list order, so an item's index leads back to its file. Any change to the position, the path text
''' or the path checkbox rebuilds txtCommand.
''' </summary>
Public Class frmLd

    Private FstrPath() As String

    'OK ボタンは、フォームの DialogResult プロパティを OK に設定します。
    '次に、フォームを閉じます。
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    'キャンセル ボタンは、フォームの DialogResult プロパティを Cancel に設定します。
    '次に、フォームを閉じます。
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmLd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Moving the combo to index 0 raises SelectedIndexChanged, so a command is built before
        ' the list is filled.
        cboPos.SelectedIndex = 0
        displayList()
    End Sub

    Public Sub createCommand()
        Dim lstrTemp(1) As String
        Dim lstrPath As String

        ' Index 0, 1 and 2 give the prefixes r, c and l.
        Select Case cboPos.SelectedIndex
            Case 0
                lstrTemp(0) = "ld r,"
            Case 1
                lstrTemp(0) = "ld c,"
            Case 2
                lstrTemp(0) = "ld l,"
        End Select

        If chkPath.Checked Then
            ' Example: with base "C:\g" and path "C:\g\bu\a.JPG", the result is "bu\a.JPG".
            ' Without the non-empty check, a lone "\" would be stripped instead.
            If InStr(txtBmpPath.Text, PstrBasePath) <> 0 And PstrBasePath <> "" Then
                lstrPath = txtBmpPath.Text.Replace(PstrBasePath & "\", "")
            Else
                lstrPath = txtBmpPath.Text
            End If
        Else
            lstrPath = txtBmpPath.Text
        End If

        ' Example result: ld c,":a;bu\a.JPG", 1
        lstrTemp(1) = """:a;" & lstrPath & """, 1"
        txtCommand.Text = lstrTemp(0) & lstrTemp(1)

    End Sub

    Private Sub cboPos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPos.SelectedIndexChanged
        createCommand()
    End Sub

    Private Sub txtBmpPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBmpPath.TextChanged
        createCommand()
    End Sub

    Private Sub chkPath_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPath.CheckedChanged
        createCommand()
    End Sub

    Private Sub btnRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRef.Click
        Dim lintSel As Integer

        dlgOpen.Filter = "JPEG画像|*.JPG"

        If PstrBustUpPath <> "" Then
            dlgOpen.InitialDirectory = PstrBustUpPath
        End If
        lintSel = dlgOpen.ShowDialog()
        If lintSel = DialogResult.OK Then
            ' Setting the text raises TextChanged, which rebuilds the command.
            txtBmpPath.Text = dlgOpen.FileName
        End If
    End Sub

    Public Sub displayList()
        Dim lstrFile As String
        Dim lbmpSrc As Image
        Dim lbmpThumb As Image
        Dim lintBoxW As Integer
        Dim lintBoxH As Integer
        Dim lintCount As Integer
        Dim lstrBasePath As String

        If PstrBustUpPath = "" Then
            lstrBasePath = Application.StartupPath
        Else
            lstrBasePath = PstrBustUpPath
        End If

        lintBoxW = 100
        lintBoxH = 100

        ' The order returned here fixes each item's index.
        FstrPath = getFileList(lstrBasePath, "*.JPG")

        imlFile.ImageSize = New Size(lintBoxW, lintBoxH)

        lsvFiles.LargeImageList = imlFile
        lsvFiles.Items.Clear()
        ' Both lists are cleared together so that image index i stays paired with item i.
        imlFile.Images.Clear()

        For lintCount = 0 To FstrPath.GetLength(0) - 1
            lstrFile = IO.Path.GetFileName(FstrPath(lintCount))
            lbmpSrc = Image.FromFile(FstrPath(lintCount))
            lbmpThumb = createThumbnail(lbmpSrc, lintBoxW, lintBoxH)
            imlFile.Images.Add(lbmpThumb)
            lsvFiles.Items.Add(lstrFile, lintCount)
            ' Image.FromFile keeps the file open until disposed, so only the thumbnail is kept.
            lbmpSrc.Dispose()
        Next lintCount

    End Sub

    Public Function getParentFolder(pPath As String) As String
        ' Returns only the containing folder's name, e.g. "C:\a\b\c.jpg" gives "b".
        Dim lobjDirInfo As IO.DirectoryInfo = IO.Directory.GetParent(pPath)
        Dim lstrParent As String = lobjDirInfo.Name

        Return lstrParent
    End Function

    Private Sub lsvFiles_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvFiles.DoubleClick
        Dim lstrFileName As String = FstrPath(lsvFiles.SelectedItems(0).Index)

        frmImageView.Show(lstrFileName)

    End Sub

    Private Sub lsvFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvFiles.SelectedIndexChanged
        ' Clearing a selection also raises this event with no items selected.
        If lsvFiles.SelectedItems.Count > 0 Then
            txtBmpPath.Text = FstrPath(lsvFiles.SelectedItems(0).Index)
        End If
    End Sub
End Class
