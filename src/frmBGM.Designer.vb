<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBGM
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lstMIDIMP3 = New System.Windows.Forms.ListBox()
        Me.chkPath = New System.Windows.Forms.CheckBox()
        Me.btnRef = New System.Windows.Forms.Button()
        Me.txtBmpPath = New System.Windows.Forms.TextBox()
        Me.txtCommand = New System.Windows.Forms.TextBox()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.radMIDI = New System.Windows.Forms.RadioButton()
        Me.radMP3 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(131, 330)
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
        'lstMIDIMP3
        '
        Me.lstMIDIMP3.FormattingEnabled = True
        Me.lstMIDIMP3.ItemHeight = 12
        Me.lstMIDIMP3.Location = New System.Drawing.Point(7, 58)
        Me.lstMIDIMP3.Name = "lstMIDIMP3"
        Me.lstMIDIMP3.Size = New System.Drawing.Size(270, 172)
        Me.lstMIDIMP3.TabIndex = 1
        '
        'chkPath
        '
        Me.chkPath.AutoSize = True
        Me.chkPath.Location = New System.Drawing.Point(7, 262)
        Me.chkPath.Name = "chkPath"
        Me.chkPath.Size = New System.Drawing.Size(154, 16)
        Me.chkPath.TabIndex = 13
        Me.chkPath.Text = "基本フォルダからの相対パス"
        Me.chkPath.UseVisualStyleBackColor = True
        '
        'btnRef
        '
        Me.btnRef.Location = New System.Drawing.Point(234, 236)
        Me.btnRef.Name = "btnRef"
        Me.btnRef.Size = New System.Drawing.Size(43, 20)
        Me.btnRef.TabIndex = 12
        Me.btnRef.Text = "ref"
        Me.btnRef.UseVisualStyleBackColor = True
        '
        'txtBmpPath
        '
        Me.txtBmpPath.Location = New System.Drawing.Point(7, 237)
        Me.txtBmpPath.Name = "txtBmpPath"
        Me.txtBmpPath.Size = New System.Drawing.Size(218, 19)
        Me.txtBmpPath.TabIndex = 11
        '
        'txtCommand
        '
        Me.txtCommand.Location = New System.Drawing.Point(12, 284)
        Me.txtCommand.Name = "txtCommand"
        Me.txtCommand.Size = New System.Drawing.Size(265, 19)
        Me.txtCommand.TabIndex = 14
        '
        'dlgOpen
        '
        Me.dlgOpen.FileName = "OpenFileDialog1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radMIDI)
        Me.GroupBox1.Controls.Add(Me.radMP3)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(266, 50)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        '
        'radMIDI
        '
        Me.radMIDI.AutoSize = True
        Me.radMIDI.Location = New System.Drawing.Point(140, 18)
        Me.radMIDI.Name = "radMIDI"
        Me.radMIDI.Size = New System.Drawing.Size(46, 16)
        Me.radMIDI.TabIndex = 1
        Me.radMIDI.TabStop = True
        Me.radMIDI.Text = "MIDI"
        Me.radMIDI.UseVisualStyleBackColor = True
        '
        'radMP3
        '
        Me.radMP3.AutoSize = True
        Me.radMP3.Location = New System.Drawing.Point(6, 18)
        Me.radMP3.Name = "radMP3"
        Me.radMP3.Size = New System.Drawing.Size(45, 16)
        Me.radMP3.TabIndex = 0
        Me.radMP3.TabStop = True
        Me.radMP3.Text = "MP3"
        Me.radMP3.UseVisualStyleBackColor = True
        '
        'frmBGM
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(301, 369)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtCommand)
        Me.Controls.Add(Me.chkPath)
        Me.Controls.Add(Me.btnRef)
        Me.Controls.Add(Me.txtBmpPath)
        Me.Controls.Add(Me.lstMIDIMP3)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBGM"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "命令挿入(bgm)"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lstMIDIMP3 As System.Windows.Forms.ListBox
    Friend WithEvents chkPath As System.Windows.Forms.CheckBox
    Friend WithEvents btnRef As System.Windows.Forms.Button
    Friend WithEvents txtBmpPath As System.Windows.Forms.TextBox
    Friend WithEvents txtCommand As System.Windows.Forms.TextBox
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radMIDI As System.Windows.Forms.RadioButton
    Friend WithEvents radMP3 As System.Windows.Forms.RadioButton

End Class
