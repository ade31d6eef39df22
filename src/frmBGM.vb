' Dialog that builds a quoted bgm command from a chosen MP3 or MIDI file and can preview that
' file. Files matching the radio-button filter are listed by name from PstrBGMPath, or from the
' startup folder when it is empty, and their full paths are kept in FstrPath at matching indexes.
' Choosing a list item or browsing puts a full path in txtBmpPath. Each change to that text or to
' chkPath rebuilds txtCommand through createCommand.
Option Strict Off
Option Explicit On
Imports System.IO
Imports EasyMp3


Public Class frmBGM
    Inherits System.Windows.Forms.Form
#Region "Private Members"
    Private FstrPathMP3() As String
    Private FstrPathMID() As String
    Private FstrPath() As String
    ''' <summary>
    ''' Preview player, replaced by a new instance each time playback starts and stopped when the
    ''' dialog closes.
    ''' </summary>
    Private Femp3Player As EasyMp3.EasyMP3
    ''' <summary>
    ''' Decides whether the next double-click stops the preview or starts one.
    ''' </summary>
    Private FbooPlaying As Boolean

#End Region

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Femp3Player is only created by a double-click, so it can still be Nothing here.
        If Not IsNothing(Femp3Player) Then
            Femp3Player.MP3End()
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        If Not IsNothing(Femp3Player) Then
            Femp3Player.MP3End()
        End If
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub frmBGM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' When this changes the check state, the radMP3 CheckedChanged handler also lists MP3
        ' files, and the explicit call below lists them again.
        radMP3.Checked = True
        displayList("*.MP3")

        FbooPlaying = False

    End Sub

    Private Sub btnRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRef.Click

        Dim intRtn As Integer


        dlgOpen.Filter = "MP3|*.MP3|MIDI|*.MID"


        If PstrBGMPath <> "" Then
            dlgOpen.InitialDirectory = PstrBGMPath
        End If

        intRtn = dlgOpen.ShowDialog

        If intRtn = DialogResult.OK Then
            ' Setting the text raises TextChanged, which rebuilds the command.
            txtBmpPath.Text = dlgOpen.FileName
        End If


    End Sub

    Public Sub displayList(ByVal pFilter As String)

        Dim i As Integer
        Dim sFile As String
        Dim strBasePath As String


        If PstrBGMPath = "" Then
            strBasePath = Application.StartupPath
        Else
            strBasePath = PstrBGMPath
        End If


        lstMIDIMP3.Items.Clear()

        ' FstrPath keeps full paths while the list shows only file names, added in the same order,
        ' so a list index also indexes FstrPath.
        FstrPath = getFileList(strBasePath, pFilter)


        For i = 0 To FstrPath.GetLength(0) - 1


            sFile = Path.GetFileName(FstrPath(i))


            lstMIDIMP3.Items.Add(sFile)
        Next i

    End Sub

    Public Sub createCommand()

        Dim strCommand(1) As String
        Dim strWork As String

        ' Chr(34) is a double quote, so the path ends up enclosed in quotes.
        strCommand(0) = "bgm " & Chr(34)

        If chkPath.Checked Then
            ' When the path contains PstrBasePath, the base folder plus backslash is removed, e.g.
            ' C:\game\bgm\a.mp3 with base C:\game gives bgm "bgm\a.mp3"; otherwise the full path
            ' is kept.
            If Not InStr(txtBmpPath.Text, PstrBasePath) = 0 And PstrBasePath <> "" Then
                strWork = txtBmpPath.Text.Replace(PstrBasePath & "\", "")
            Else
                strWork = txtBmpPath.Text
            End If
        Else
            strWork = txtBmpPath.Text
        End If

        strCommand(1) = strWork & Chr(34)

        txtCommand.Text = strCommand(0) & strCommand(1)

    End Sub

    Private Sub lstMIDIMP3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMIDIMP3.DoubleClick

        Dim intIndex As Integer
        Dim strMP3 As String

        ' A double-click toggles the preview: while playing it stops, otherwise it starts the
        ' selected file.
        If FbooPlaying Then
            Femp3Player.MP3End()
            FbooPlaying = False
        Else

            intIndex = lstMIDIMP3.SelectedIndex
            If intIndex < 0 Then
                Exit Sub
            End If
            strMP3 = FstrPath(intIndex)

            ' A new player is made for each preview from the full path at the selected index.
            Femp3Player = New EasyMp3.EasyMP3(strMP3)
            Femp3Player.MP3Play()
            FbooPlaying = True
        End If

    End Sub

    Private Sub lstMIDIMP3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMIDIMP3.SelectedIndexChanged

        Dim intIndex As Integer


        intIndex = lstMIDIMP3.SelectedIndex
        If intIndex < 0 Then
            Exit Sub
        End If
        ' Setting the text already triggers createCommand through TextChanged, so the command is
        ' built a second time below.
        txtBmpPath.Text = FstrPath(intIndex)

        createCommand()

    End Sub
    Private Sub txtBmpPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBmpPath.TextChanged

        createCommand()

    End Sub

    Private Sub chkPath_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPath.CheckedChanged

        createCommand()

    End Sub

    ''' <summary>
    ''' This handler also runs when radMP3 becomes unchecked, so it lists MP3 files then as well.
    ''' </summary>
    Private Sub radMP3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMP3.CheckedChanged
        displayList("*.MP3")
    End Sub

    Private Sub radMIDI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMIDI.CheckedChanged
        displayList("*.MID")
    End Sub

End Class
