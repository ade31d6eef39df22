<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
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
        Me.tabBody = New System.Windows.Forms.TabControl()
        Me.pagePath = New System.Windows.Forms.TabPage()
        Me.tabFontEncode = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dlgSelFont = New System.Windows.Forms.FontDialog()
        Me.dlgSelFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.txtBasePath = New System.Windows.Forms.TextBox()
        Me.txtBustUp = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBackground = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBGM = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSE = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnRefBase = New System.Windows.Forms.Button()
        Me.btnRefBustup = New System.Windows.Forms.Button()
        Me.btnRefBack = New System.Windows.Forms.Button()
        Me.btnRefBGM = New System.Windows.Forms.Button()
        Me.btnRefSE = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.radSJIS = New System.Windows.Forms.RadioButton()
        Me.radUTF8 = New System.Windows.Forms.RadioButton()
        Me.radEUC = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtFontName = New System.Windows.Forms.TextBox()
        Me.txtFontSize = New System.Windows.Forms.TextBox()
        Me.btnRefFont = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tabBody.SuspendLayout()
        Me.pagePath.SuspendLayout()
        Me.tabFontEncode.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(277, 364)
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
        'tabBody
        '
        Me.tabBody.Controls.Add(Me.pagePath)
        Me.tabBody.Controls.Add(Me.tabFontEncode)
        Me.tabBody.Location = New System.Drawing.Point(7, 7)
        Me.tabBody.Name = "tabBody"
        Me.tabBody.SelectedIndex = 0
        Me.tabBody.Size = New System.Drawing.Size(415, 351)
        Me.tabBody.TabIndex = 1
        '
        'pagePath
        '
        Me.pagePath.Controls.Add(Me.btnRefSE)
        Me.pagePath.Controls.Add(Me.btnRefBGM)
        Me.pagePath.Controls.Add(Me.btnRefBack)
        Me.pagePath.Controls.Add(Me.btnRefBustup)
        Me.pagePath.Controls.Add(Me.btnRefBase)
        Me.pagePath.Controls.Add(Me.txtSE)
        Me.pagePath.Controls.Add(Me.Label5)
        Me.pagePath.Controls.Add(Me.txtBGM)
        Me.pagePath.Controls.Add(Me.Label4)
        Me.pagePath.Controls.Add(Me.txtBackground)
        Me.pagePath.Controls.Add(Me.Label3)
        Me.pagePath.Controls.Add(Me.txtBustUp)
        Me.pagePath.Controls.Add(Me.Label2)
        Me.pagePath.Controls.Add(Me.txtBasePath)
        Me.pagePath.Controls.Add(Me.Label1)
        Me.pagePath.Location = New System.Drawing.Point(4, 22)
        Me.pagePath.Name = "pagePath"
        Me.pagePath.Padding = New System.Windows.Forms.Padding(3)
        Me.pagePath.Size = New System.Drawing.Size(407, 325)
        Me.pagePath.TabIndex = 0
        Me.pagePath.Text = "フォルダパス"
        Me.pagePath.UseVisualStyleBackColor = True
        '
        'tabFontEncode
        '
        Me.tabFontEncode.Controls.Add(Me.GroupBox2)
        Me.tabFontEncode.Controls.Add(Me.GroupBox1)
        Me.tabFontEncode.Location = New System.Drawing.Point(4, 22)
        Me.tabFontEncode.Name = "tabFontEncode"
        Me.tabFontEncode.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFontEncode.Size = New System.Drawing.Size(407, 325)
        Me.tabFontEncode.TabIndex = 1
        Me.tabFontEncode.Text = "フォント・エンコード"
        Me.tabFontEncode.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "基本パス"
        '
        'txtBasePath
        '
        Me.txtBasePath.Location = New System.Drawing.Point(25, 37)
        Me.txtBasePath.Name = "txtBasePath"
        Me.txtBasePath.Size = New System.Drawing.Size(310, 19)
        Me.txtBasePath.TabIndex = 1
        '
        'txtBustUp
        '
        Me.txtBustUp.Location = New System.Drawing.Point(25, 91)
        Me.txtBustUp.Name = "txtBustUp"
        Me.txtBustUp.Size = New System.Drawing.Size(310, 19)
        Me.txtBustUp.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "立ち絵"
        '
        'txtBackground
        '
        Me.txtBackground.Location = New System.Drawing.Point(25, 153)
        Me.txtBackground.Name = "txtBackground"
        Me.txtBackground.Size = New System.Drawing.Size(310, 19)
        Me.txtBackground.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "背景"
        '
        'txtBGM
        '
        Me.txtBGM.Location = New System.Drawing.Point(25, 217)
        Me.txtBGM.Name = "txtBGM"
        Me.txtBGM.Size = New System.Drawing.Size(310, 19)
        Me.txtBGM.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 194)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "BGM"
        '
        'txtSE
        '
        Me.txtSE.Location = New System.Drawing.Point(25, 278)
        Me.txtSE.Name = "txtSE"
        Me.txtSE.Size = New System.Drawing.Size(310, 19)
        Me.txtSE.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 255)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "効果音"
        '
        'btnRefBase
        '
        Me.btnRefBase.Location = New System.Drawing.Point(342, 33)
        Me.btnRefBase.Name = "btnRefBase"
        Me.btnRefBase.Size = New System.Drawing.Size(59, 23)
        Me.btnRefBase.TabIndex = 10
        Me.btnRefBase.Text = "ref"
        Me.btnRefBase.UseVisualStyleBackColor = True
        '
        'btnRefBustup
        '
        Me.btnRefBustup.Location = New System.Drawing.Point(342, 91)
        Me.btnRefBustup.Name = "btnRefBustup"
        Me.btnRefBustup.Size = New System.Drawing.Size(59, 23)
        Me.btnRefBustup.TabIndex = 11
        Me.btnRefBustup.Text = "ref"
        Me.btnRefBustup.UseVisualStyleBackColor = True
        '
        'btnRefBack
        '
        Me.btnRefBack.Location = New System.Drawing.Point(345, 149)
        Me.btnRefBack.Name = "btnRefBack"
        Me.btnRefBack.Size = New System.Drawing.Size(59, 23)
        Me.btnRefBack.TabIndex = 12
        Me.btnRefBack.Text = "ref"
        Me.btnRefBack.UseVisualStyleBackColor = True
        '
        'btnRefBGM
        '
        Me.btnRefBGM.Location = New System.Drawing.Point(345, 213)
        Me.btnRefBGM.Name = "btnRefBGM"
        Me.btnRefBGM.Size = New System.Drawing.Size(59, 23)
        Me.btnRefBGM.TabIndex = 13
        Me.btnRefBGM.Text = "ref"
        Me.btnRefBGM.UseVisualStyleBackColor = True
        '
        'btnRefSE
        '
        Me.btnRefSE.Location = New System.Drawing.Point(345, 276)
        Me.btnRefSE.Name = "btnRefSE"
        Me.btnRefSE.Size = New System.Drawing.Size(59, 23)
        Me.btnRefSE.TabIndex = 14
        Me.btnRefSE.Text = "ref"
        Me.btnRefSE.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radEUC)
        Me.GroupBox1.Controls.Add(Me.radUTF8)
        Me.GroupBox1.Controls.Add(Me.radSJIS)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(366, 113)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "エンコード"
        '
        'radSJIS
        '
        Me.radSJIS.AutoSize = True
        Me.radSJIS.Location = New System.Drawing.Point(18, 18)
        Me.radSJIS.Name = "radSJIS"
        Me.radSJIS.Size = New System.Drawing.Size(78, 16)
        Me.radSJIS.TabIndex = 0
        Me.radSJIS.TabStop = True
        Me.radSJIS.Text = "SHIFT-JIS"
        Me.radSJIS.UseVisualStyleBackColor = True
        '
        'radUTF8
        '
        Me.radUTF8.AutoSize = True
        Me.radUTF8.Location = New System.Drawing.Point(18, 49)
        Me.radUTF8.Name = "radUTF8"
        Me.radUTF8.Size = New System.Drawing.Size(57, 16)
        Me.radUTF8.TabIndex = 1
        Me.radUTF8.TabStop = True
        Me.radUTF8.Text = "UTF-8"
        Me.radUTF8.UseVisualStyleBackColor = True
        '
        'radEUC
        '
        Me.radEUC.AutoSize = True
        Me.radEUC.Location = New System.Drawing.Point(18, 80)
        Me.radEUC.Name = "radEUC"
        Me.radEUC.Size = New System.Drawing.Size(46, 16)
        Me.radEUC.TabIndex = 2
        Me.radEUC.TabStop = True
        Me.radEUC.Text = "EUC"
        Me.radEUC.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnRefFont)
        Me.GroupBox2.Controls.Add(Me.txtFontSize)
        Me.GroupBox2.Controls.Add(Me.txtFontName)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 143)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(365, 107)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "フォント"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "フォント名"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(235, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 12)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "フォントサイズ"
        '
        'txtFontName
        '
        Me.txtFontName.Location = New System.Drawing.Point(18, 50)
        Me.txtFontName.Name = "txtFontName"
        Me.txtFontName.Size = New System.Drawing.Size(204, 19)
        Me.txtFontName.TabIndex = 2
        '
        'txtFontSize
        '
        Me.txtFontSize.Location = New System.Drawing.Point(237, 50)
        Me.txtFontSize.Name = "txtFontSize"
        Me.txtFontSize.Size = New System.Drawing.Size(65, 19)
        Me.txtFontSize.TabIndex = 3
        '
        'btnRefFont
        '
        Me.btnRefFont.Location = New System.Drawing.Point(308, 48)
        Me.btnRefFont.Name = "btnRefFont"
        Me.btnRefFont.Size = New System.Drawing.Size(44, 23)
        Me.btnRefFont.TabIndex = 4
        Me.btnRefFont.Text = "ref"
        Me.btnRefFont.UseVisualStyleBackColor = True
        '
        'frmConfig
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(435, 402)
        Me.Controls.Add(Me.tabBody)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "環境設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.tabBody.ResumeLayout(False)
        Me.pagePath.ResumeLayout(False)
        Me.pagePath.PerformLayout()
        Me.tabFontEncode.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents tabBody As System.Windows.Forms.TabControl
    Friend WithEvents pagePath As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tabFontEncode As System.Windows.Forms.TabPage
    Friend WithEvents dlgSelFont As System.Windows.Forms.FontDialog
    Friend WithEvents dlgSelFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtBGM As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBackground As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBustUp As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBasePath As System.Windows.Forms.TextBox
    Friend WithEvents txtSE As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnRefBase As System.Windows.Forms.Button
    Friend WithEvents btnRefSE As System.Windows.Forms.Button
    Friend WithEvents btnRefBGM As System.Windows.Forms.Button
    Friend WithEvents btnRefBack As System.Windows.Forms.Button
    Friend WithEvents btnRefBustup As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radEUC As System.Windows.Forms.RadioButton
    Friend WithEvents radUTF8 As System.Windows.Forms.RadioButton
    Friend WithEvents radSJIS As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFontSize As System.Windows.Forms.TextBox
    Friend WithEvents txtFontName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnRefFont As System.Windows.Forms.Button

End Class
