<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDwave
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.txtCommand = New System.Windows.Forms.TextBox()
        Me.chkPath = New System.Windows.Forms.CheckBox()
        Me.btnRef = New System.Windows.Forms.Button()
        Me.txtBmpPath = New System.Windows.Forms.TextBox()
        Me.lstMIDIMP3 = New System.Windows.Forms.ListBox()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(136, 270)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'txtCommand
        '
        Me.txtCommand.Location = New System.Drawing.Point(17, 238)
        Me.txtCommand.Name = "txtCommand"
        Me.txtCommand.Size = New System.Drawing.Size(265, 19)
        Me.txtCommand.TabIndex = 20
        '
        'chkPath
        '
        Me.chkPath.AutoSize = True
        Me.chkPath.Location = New System.Drawing.Point(12, 216)
        Me.chkPath.Name = "chkPath"
        Me.chkPath.Size = New System.Drawing.Size(154, 16)
        Me.chkPath.TabIndex = 19
        Me.chkPath.Text = "基本フォルダからの相対パス"
        Me.chkPath.UseVisualStyleBackColor = True
        '
        'btnRef
        '
        Me.btnRef.Location = New System.Drawing.Point(239, 190)
        Me.btnRef.Name = "btnRef"
        Me.btnRef.Size = New System.Drawing.Size(43, 20)
        Me.btnRef.TabIndex = 18
        Me.btnRef.Text = "ref"
        Me.btnRef.UseVisualStyleBackColor = True
        '
        'txtBmpPath
        '
        Me.txtBmpPath.Location = New System.Drawing.Point(12, 191)
        Me.txtBmpPath.Name = "txtBmpPath"
        Me.txtBmpPath.Size = New System.Drawing.Size(218, 19)
        Me.txtBmpPath.TabIndex = 17
        '
        'lstMIDIMP3
        '
        Me.lstMIDIMP3.FormattingEnabled = True
        Me.lstMIDIMP3.ItemHeight = 12
        Me.lstMIDIMP3.Location = New System.Drawing.Point(12, 12)
        Me.lstMIDIMP3.Name = "lstMIDIMP3"
        Me.lstMIDIMP3.Size = New System.Drawing.Size(270, 172)
        Me.lstMIDIMP3.TabIndex = 16
        '
        'dlgOpen
        '
        Me.dlgOpen.FileName = "OpenFileDialog1"
        '
        'frmDwave
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(296, 309)
        Me.Controls.Add(Me.txtCommand)
        Me.Controls.Add(Me.chkPath)
        Me.Controls.Add(Me.btnRef)
        Me.Controls.Add(Me.txtBmpPath)
        Me.Controls.Add(Me.lstMIDIMP3)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDwave"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmDwave"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents txtCommand As System.Windows.Forms.TextBox
    Friend WithEvents chkPath As System.Windows.Forms.CheckBox
    Friend WithEvents btnRef As System.Windows.Forms.Button
    Friend WithEvents txtBmpPath As System.Windows.Forms.TextBox
    Friend WithEvents lstMIDIMP3 As System.Windows.Forms.ListBox
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog

End Class
