<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBg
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
	Me.components = New System.ComponentModel.Container
	Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
	Me.OK_Button = New System.Windows.Forms.Button
	Me.Cancel_Button = New System.Windows.Forms.Button
	Me.lsvFiles = New System.Windows.Forms.ListView
	Me.imlFile = New System.Windows.Forms.ImageList(Me.components)
	Me.txtCommand = New System.Windows.Forms.TextBox
	Me.chkPath = New System.Windows.Forms.CheckBox
	Me.btnRef = New System.Windows.Forms.Button
	Me.txtBmpPath = New System.Windows.Forms.TextBox
	Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
	Me.TableLayoutPanel1.SuspendLayout()
	Me.SuspendLayout()
	'
	'TableLayoutPanel1
	'
	Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
	Me.TableLayoutPanel1.ColumnCount = 2
	Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
	Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
	Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
	Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
	Me.TableLayoutPanel1.Location = New System.Drawing.Point(273, 308)
	Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
	Me.TableLayoutPanel1.RowCount = 1
	Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50!))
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
	'lsvFiles
	'
	Me.lsvFiles.Location = New System.Drawing.Point(10, 10)
	Me.lsvFiles.Name = "lsvFiles"
	Me.lsvFiles.Size = New System.Drawing.Size(409, 203)
	Me.lsvFiles.TabIndex = 1
	Me.lsvFiles.UseCompatibleStateImageBehavior = False
	'
	'imlFile
	'
	Me.imlFile.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
	Me.imlFile.ImageSize = New System.Drawing.Size(16, 16)
	Me.imlFile.TransparentColor = System.Drawing.Color.Transparent
	'
	'txtCommand
	'
	Me.txtCommand.Location = New System.Drawing.Point(9, 276)
	Me.txtCommand.Name = "txtCommand"
	Me.txtCommand.Size = New System.Drawing.Size(410, 19)
	Me.txtCommand.TabIndex = 11
	'
	'chkPath
	'
	Me.chkPath.AutoSize = True
	Me.chkPath.Location = New System.Drawing.Point(12, 244)
	Me.chkPath.Name = "chkPath"
	Me.chkPath.Size = New System.Drawing.Size(154, 16)
	Me.chkPath.TabIndex = 10
	Me.chkPath.Text = "基本フォルダからの相対パス"
	Me.chkPath.UseVisualStyleBackColor = True
	'
	'btnRef
	'
	Me.btnRef.Location = New System.Drawing.Point(376, 218)
	Me.btnRef.Name = "btnRef"
	Me.btnRef.Size = New System.Drawing.Size(43, 20)
	Me.btnRef.TabIndex = 9
	Me.btnRef.Text = "ref"
	Me.btnRef.UseVisualStyleBackColor = True
	'
	'txtBmpPath
	'
	Me.txtBmpPath.Location = New System.Drawing.Point(12, 219)
	Me.txtBmpPath.Name = "txtBmpPath"
	Me.txtBmpPath.Size = New System.Drawing.Size(346, 19)
	Me.txtBmpPath.TabIndex = 8
	'
	'dlgOpen
	'
	Me.dlgOpen.FileName = "OpenFileDialog1"
	'
	'frmBg
	'
	Me.AcceptButton = Me.OK_Button
	Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
	Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
	Me.CancelButton = Me.Cancel_Button
	Me.ClientSize = New System.Drawing.Size(436, 357)
	Me.Controls.Add(Me.txtCommand)
	Me.Controls.Add(Me.chkPath)
	Me.Controls.Add(Me.btnRef)
	Me.Controls.Add(Me.txtBmpPath)
	Me.Controls.Add(Me.lsvFiles)
	Me.Controls.Add(Me.TableLayoutPanel1)
	Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
	Me.MaximizeBox = False
	Me.MinimizeBox = False
	Me.Name = "frmBg"
	Me.ShowInTaskbar = False
	Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
	Me.Text = "命令挿入(bg)"
	Me.TableLayoutPanel1.ResumeLayout(False)
	Me.ResumeLayout(False)
	Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lsvFiles As System.Windows.Forms.ListView
    Friend WithEvents imlFile As System.Windows.Forms.ImageList
    Friend WithEvents txtCommand As System.Windows.Forms.TextBox
    Friend WithEvents chkPath As System.Windows.Forms.CheckBox
    Friend WithEvents btnRef As System.Windows.Forms.Button
    Friend WithEvents txtBmpPath As System.Windows.Forms.TextBox
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog

End Class
