<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPad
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPad))
        Me.mnuBase = New System.Windows.Forms.MenuStrip
        Me.mnuFileTop = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileNew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSave1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSave2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuQuit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCommandTop = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCommandLD = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCommandCL = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCommandBG = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCommandBGM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCommandDWAVE = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEtcTop = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEtcConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEtcReadme = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEtcAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.txtBody = New System.Windows.Forms.RichTextBox
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog
        Me.sstEncode = New System.Windows.Forms.StatusStrip
        Me.labEncode = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.btnOpen = New System.Windows.Forms.ToolStripButton
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.btnCom = New System.Windows.Forms.ToolStripSplitButton
        Me.btnComLd = New System.Windows.Forms.ToolStripMenuItem
        Me.btnComCl = New System.Windows.Forms.ToolStripMenuItem
        Me.btnComBg = New System.Windows.Forms.ToolStripMenuItem
        Me.btnComBgm = New System.Windows.Forms.ToolStripMenuItem
        Me.btnComDwave = New System.Windows.Forms.ToolStripMenuItem
        Me.btnConfig = New System.Windows.Forms.ToolStripButton
        Me.btnExec = New System.Windows.Forms.ToolStripButton
        Me.btnQuit = New System.Windows.Forms.ToolStripButton
        Me.mnuBase.SuspendLayout()
        Me.sstEncode.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuBase
        '
        Me.mnuBase.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileTop, Me.mnuCommandTop, Me.mnuEtcTop})
        Me.mnuBase.Location = New System.Drawing.Point(0, 0)
        Me.mnuBase.Name = "mnuBase"
        Me.mnuBase.Size = New System.Drawing.Size(483, 26)
        Me.mnuBase.TabIndex = 0
        Me.mnuBase.Text = "MenuStrip1"
        '
        'mnuFileTop
        '
        Me.mnuFileTop.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileNew, Me.mnuFileOpen, Me.mnuFileSave1, Me.mnuFileSave2, Me.ToolStripMenuItem1, Me.mnuQuit})
        Me.mnuFileTop.Name = "mnuFileTop"
        Me.mnuFileTop.Size = New System.Drawing.Size(68, 22)
        Me.mnuFileTop.Text = "ファイル"
        '
        'mnuFileNew
        '
        Me.mnuFileNew.Name = "mnuFileNew"
        Me.mnuFileNew.Size = New System.Drawing.Size(159, 22)
        Me.mnuFileNew.Text = "新規作成"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.Size = New System.Drawing.Size(159, 22)
        Me.mnuFileOpen.Text = "開く"
        '
        'mnuFileSave1
        '
        Me.mnuFileSave1.Name = "mnuFileSave1"
        Me.mnuFileSave1.Size = New System.Drawing.Size(159, 22)
        Me.mnuFileSave1.Text = "上書き保存"
        '
        'mnuFileSave2
        '
        Me.mnuFileSave2.Name = "mnuFileSave2"
        Me.mnuFileSave2.Size = New System.Drawing.Size(159, 22)
        Me.mnuFileSave2.Text = "保存"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItem1.Text = "NSCR.EXE実行"
        '
        'mnuQuit
        '
        Me.mnuQuit.Name = "mnuQuit"
        Me.mnuQuit.Size = New System.Drawing.Size(159, 22)
        Me.mnuQuit.Text = "終了"
        '
        'mnuCommandTop
        '
        Me.mnuCommandTop.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCommandLD, Me.mnuCommandCL, Me.mnuCommandBG, Me.mnuCommandBGM, Me.mnuCommandDWAVE})
        Me.mnuCommandTop.Name = "mnuCommandTop"
        Me.mnuCommandTop.Size = New System.Drawing.Size(44, 22)
        Me.mnuCommandTop.Text = "命令"
        '
        'mnuCommandLD
        '
        Me.mnuCommandLD.Name = "mnuCommandLD"
        Me.mnuCommandLD.Size = New System.Drawing.Size(172, 22)
        Me.mnuCommandLD.Text = "立ち絵挿入(ld)"
        '
        'mnuCommandCL
        '
        Me.mnuCommandCL.Name = "mnuCommandCL"
        Me.mnuCommandCL.Size = New System.Drawing.Size(172, 22)
        Me.mnuCommandCL.Text = "立ち絵消去(cl)"
        '
        'mnuCommandBG
        '
        Me.mnuCommandBG.Name = "mnuCommandBG"
        Me.mnuCommandBG.Size = New System.Drawing.Size(172, 22)
        Me.mnuCommandBG.Text = "背景画像設定(bg)"
        '
        'mnuCommandBGM
        '
        Me.mnuCommandBGM.Name = "mnuCommandBGM"
        Me.mnuCommandBGM.Size = New System.Drawing.Size(172, 22)
        Me.mnuCommandBGM.Text = "BGM演奏(bgm)"
        '
        'mnuCommandDWAVE
        '
        Me.mnuCommandDWAVE.Name = "mnuCommandDWAVE"
        Me.mnuCommandDWAVE.Size = New System.Drawing.Size(172, 22)
        Me.mnuCommandDWAVE.Text = "効果音(dwave)"
        '
        'mnuEtcTop
        '
        Me.mnuEtcTop.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEtcConfig, Me.mnuEtcReadme, Me.mnuEtcAbout})
        Me.mnuEtcTop.Name = "mnuEtcTop"
        Me.mnuEtcTop.Size = New System.Drawing.Size(56, 22)
        Me.mnuEtcTop.Text = "その他"
        '
        'mnuEtcConfig
        '
        Me.mnuEtcConfig.Name = "mnuEtcConfig"
        Me.mnuEtcConfig.Size = New System.Drawing.Size(193, 22)
        Me.mnuEtcConfig.Text = "環境設定"
        '
        'mnuEtcReadme
        '
        Me.mnuEtcReadme.Name = "mnuEtcReadme"
        Me.mnuEtcReadme.Size = New System.Drawing.Size(193, 22)
        Me.mnuEtcReadme.Text = "Readme"
        '
        'mnuEtcAbout
        '
        Me.mnuEtcAbout.Name = "mnuEtcAbout"
        Me.mnuEtcAbout.Size = New System.Drawing.Size(193, 22)
        Me.mnuEtcAbout.Text = "Nスクパッドについて"
        '
        'txtBody
        '
        Me.txtBody.AcceptsTab = True
        Me.txtBody.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBody.Location = New System.Drawing.Point(7, 79)
        Me.txtBody.Name = "txtBody"
        Me.txtBody.Size = New System.Drawing.Size(466, 288)
        Me.txtBody.TabIndex = 2
        Me.txtBody.Text = ""
        '
        'dlgOpen
        '
        Me.dlgOpen.FileName = "OpenFileDialog1"
        '
        'sstEncode
        '
        Me.sstEncode.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.labEncode})
        Me.sstEncode.Location = New System.Drawing.Point(0, 370)
        Me.sstEncode.Name = "sstEncode"
        Me.sstEncode.Size = New System.Drawing.Size(483, 23)
        Me.sstEncode.TabIndex = 3
        Me.sstEncode.Text = "StatusStrip1"
        '
        'labEncode
        '
        Me.labEncode.Name = "labEncode"
        Me.labEncode.Size = New System.Drawing.Size(49, 18)
        Me.labEncode.Text = "Encode"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(50, 50)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnOpen, Me.btnSave, Me.btnCom, Me.btnConfig, Me.btnExec, Me.btnQuit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 26)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(483, 50)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnNew
        '
        Me.btnNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(54, 47)
        Me.btnNew.Text = "新規作成"
        '
        'btnOpen
        '
        Me.btnOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpen.Image = CType(resources.GetObject("btnOpen.Image"), System.Drawing.Image)
        Me.btnOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(54, 47)
        Me.btnOpen.Text = "開く"
        '
        'btnSave
        '
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(54, 47)
        Me.btnSave.Text = "上書き保存"
        '
        'btnCom
        '
        Me.btnCom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCom.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnComLd, Me.btnComCl, Me.btnComBg, Me.btnComBgm, Me.btnComDwave})
        Me.btnCom.Image = CType(resources.GetObject("btnCom.Image"), System.Drawing.Image)
        Me.btnCom.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCom.Name = "btnCom"
        Me.btnCom.Size = New System.Drawing.Size(66, 47)
        Me.btnCom.Text = "命令挿入"
        '
        'btnComLd
        '
        Me.btnComLd.Image = CType(resources.GetObject("btnComLd.Image"), System.Drawing.Image)
        Me.btnComLd.Name = "btnComLd"
        Me.btnComLd.Size = New System.Drawing.Size(184, 22)
        Me.btnComLd.Text = "立ち絵表示(ld)"
        '
        'btnComCl
        '
        Me.btnComCl.Image = CType(resources.GetObject("btnComCl.Image"), System.Drawing.Image)
        Me.btnComCl.Name = "btnComCl"
        Me.btnComCl.Size = New System.Drawing.Size(184, 22)
        Me.btnComCl.Text = "立ち絵消去(cl)"
        Me.btnComCl.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'btnComBg
        '
        Me.btnComBg.Image = CType(resources.GetObject("btnComBg.Image"), System.Drawing.Image)
        Me.btnComBg.Name = "btnComBg"
        Me.btnComBg.Size = New System.Drawing.Size(184, 22)
        Me.btnComBg.Text = "背景表示(bg)"
        '
        'btnComBgm
        '
        Me.btnComBgm.Image = CType(resources.GetObject("btnComBgm.Image"), System.Drawing.Image)
        Me.btnComBgm.Name = "btnComBgm"
        Me.btnComBgm.Size = New System.Drawing.Size(184, 22)
        Me.btnComBgm.Text = "ＢＧＭ演奏(bgm)"
        '
        'btnComDwave
        '
        Me.btnComDwave.Image = CType(resources.GetObject("btnComDwave.Image"), System.Drawing.Image)
        Me.btnComDwave.Name = "btnComDwave"
        Me.btnComDwave.Size = New System.Drawing.Size(184, 22)
        Me.btnComDwave.Text = "効果音再生(dwave)"
        '
        'btnConfig
        '
        Me.btnConfig.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnConfig.Image = CType(resources.GetObject("btnConfig.Image"), System.Drawing.Image)
        Me.btnConfig.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConfig.Name = "btnConfig"
        Me.btnConfig.Size = New System.Drawing.Size(54, 47)
        Me.btnConfig.Text = "環境設定"
        '
        'btnExec
        '
        Me.btnExec.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExec.Image = CType(resources.GetObject("btnExec.Image"), System.Drawing.Image)
        Me.btnExec.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExec.Name = "btnExec"
        Me.btnExec.Size = New System.Drawing.Size(54, 47)
        Me.btnExec.Text = "NSCR.EXE実行"
        '
        'btnQuit
        '
        Me.btnQuit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnQuit.Image = CType(resources.GetObject("btnQuit.Image"), System.Drawing.Image)
        Me.btnQuit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnQuit.Name = "btnQuit"
        Me.btnQuit.Size = New System.Drawing.Size(54, 47)
        Me.btnQuit.Text = "終了"
        '
        'frmPad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(483, 393)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.sstEncode)
        Me.Controls.Add(Me.txtBody)
        Me.Controls.Add(Me.mnuBase)
        Me.MainMenuStrip = Me.mnuBase
        Me.Name = "frmPad"
        Me.Text = "Ｎスクパッド"
        Me.mnuBase.ResumeLayout(False)
        Me.mnuBase.PerformLayout()
        Me.sstEncode.ResumeLayout(False)
        Me.sstEncode.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuBase As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFileTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCommandTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEtcTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtBody As System.Windows.Forms.RichTextBox
    Friend WithEvents mnuFileNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSave1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSave2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuQuit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCommandLD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCommandCL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCommandBG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCommandBGM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCommandDWAVE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEtcConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEtcReadme As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEtcAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents sstEncode As System.Windows.Forms.StatusStrip
    Friend WithEvents labEncode As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCom As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents btnComLd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnComCl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnComBg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnComBgm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnComDwave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnConfig As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnQuit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnExec As System.Windows.Forms.ToolStripButton

End Class
