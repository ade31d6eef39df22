''' <summary>
''' Dialog that turns a position chosen in cboPos into a cl command shown in txtCommand, with OK or
''' Cancel setting the dialog result.
''' </summary>
Public Class frmCl
    Inherits System.Windows.Forms.Form

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmCl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selecting the first entry raises SelectedIndexChanged, so txtCommand starts out as cl r,
        ' 1.
        cboPos.SelectedIndex = 0
    End Sub

    Private Sub cboPos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPos.SelectedIndexChanged

        Dim strCommand As String = ""

        ' Indexes 0 to 3 give the letters r, c, l and a. Any other index, such as -1 with nothing
        ' selected, leaves the command empty.
        Select Case cboPos.SelectedIndex

            Case 0
                strCommand = "cl r, 1"
            Case 1
                strCommand = "cl c, 1"
            Case 2
                strCommand = "cl l, 1"
            Case 3
                strCommand = "cl a, 1"
        End Select


        txtCommand.Text = strCommand
    End Sub
End Class
