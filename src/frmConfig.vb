''' <summary>
''' Edits the program's shared settings: five folder paths, a text encoding code, and a font name
''' and size, all held in variables outside this class. On load, displayConfig copies those shared
''' values into the text boxes and radio buttons. Only the OK button runs writeConfig to copy the
''' edits back, so Cancel leaves the shared values unchanged. The browse buttons open a shared
''' folder dialog or a font dialog and put the choice into the matching text box, not into the
''' shared values.
''' </summary>
Public Class frmConfig
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        writeConfig()
        ' Writing happens before the dialog result is set, so a caller that sees OK also sees the
        ' updated shared values.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub frmConfig_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        displayConfig()
    End Sub

    Public Sub displayConfig()

        txtBasePath.Text = PstrBasePath
        txtBustUp.Text = PstrBustUpPath
        txtBackGround.Text = PstrBackGroundPath
        txtBGM.Text = PstrBGMPath
        txtSE.Text = PstrSEPath

        ' Each of the three codes checks one radio button; any other code leaves the buttons as
        ' they were designed.
        Select Case PintEncCode
            Case 1201
                radSJIS.Checked = True
                radUTF8.Checked = False
                radEUC.Checked = False
            Case 1202
                radSJIS.Checked = False
                radUTF8.Checked = True
                radEUC.Checked = False
            Case 1203
                radSJIS.Checked = False
                radUTF8.Checked = False
                radEUC.Checked = True
        End Select


        txtFontName.Text = PstrFontName
        txtFontSize.Text = PintFontSize
    End Sub
    Public Sub writeConfig()
        PstrBasePath = txtBasePath.Text
        PstrBustUpPath = txtBustUp.Text
        PstrBackGroundPath = txtBackGround.Text
        PstrBGMPath = txtBGM.Text
        PstrSEPath = txtSE.Text
        ' This stores 0 if no encoding button is checked.
        PintEncCode = getEncodeToRadioButton()
        PstrFontName = txtFontName.Text
        ' Val reads only the leading number, so "12pt" saves 12; text that gives no size of 1 or more
        ' keeps the saved size.
        If Val(txtFontSize.Text) >= 1 Then PintFontSize = Val(txtFontSize.Text)

    End Sub

    Private Sub btnRefBase_Click(sender As System.Object, e As System.EventArgs) Handles btnRefBase.Click
        ' The base path button presets no starting folder, so the shared dialog opens at whatever
        ' folder it last held.
        If dlgSelFolder.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtBasePath.Text = dlgSelFolder.SelectedPath
        End If
    End Sub

    Private Sub btnRefBustup_Click(sender As System.Object, e As System.EventArgs) Handles btnRefBustup.Click
        ' This reads the saved base path, not the text box, so a base path typed in this session
        ' is not used until OK saves it.
        If PstrBasePath <> "" Then dlgSelFolder.SelectedPath = PstrBasePath
        If dlgSelFolder.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtBustUp.Text = dlgSelFolder.SelectedPath
        End If
    End Sub

    Private Sub btnRefBack_Click(sender As System.Object, e As System.EventArgs) Handles btnRefBack.Click
        If PstrBasePath <> "" Then dlgSelFolder.SelectedPath = PstrBasePath
        If dlgSelFolder.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtBackGround.Text = dlgSelFolder.SelectedPath
        End If
    End Sub

    Private Sub btnRefBGM_Click(sender As System.Object, e As System.EventArgs) Handles btnRefBGM.Click
        If PstrBasePath <> "" Then dlgSelFolder.SelectedPath = PstrBasePath
        If dlgSelFolder.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtBGM.Text = dlgSelFolder.SelectedPath
        End If
    End Sub

    Private Sub btnRefSE_Click(sender As System.Object, e As System.EventArgs) Handles btnRefSE.Click
        If PstrBasePath <> "" Then dlgSelFolder.SelectedPath = PstrBasePath
        If dlgSelFolder.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtSE.Text = dlgSelFolder.SelectedPath
        End If
    End Sub
    ''' <summary>
    ''' The buttons are tested in order, so the first checked one wins. With none checked, the
    ''' Integer default of 0 is returned. The codes are the reverse of the mapping in displayConfig.
    ''' </summary>
    Public Function getEncodeToRadioButton() As Integer

        Dim intEncode As Integer

        If radSJIS.Checked = True Then
            intEncode = 1201
        ElseIf radUTF8.Checked = True Then
            intEncode = 1202
        ElseIf radEUC.Checked = True Then
            intEncode = 1203
        End If

        Return intEncode
    End Function


    Private Sub btnRefFont_Click(sender As System.Object, e As System.EventArgs) Handles btnRefFont.Click
        ' The dialog starts from the saved font, not the text boxes, so unsaved edits to the name
        ' or size are not shown in it.
        dlgSelFont.Font = New Font(PstrFontName, PintFontSize)
        If dlgSelFont.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtFontName.Text = dlgSelFont.Font.Name
            ' Font.Size can be fractional, such as 10.5. It is shown as that text and is parsed
            ' again by writeConfig.
            txtFontSize.Text = dlgSelFont.Font.Size
        End If
    End Sub
End Class
