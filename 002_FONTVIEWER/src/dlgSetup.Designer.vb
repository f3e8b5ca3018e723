<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSetup
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.tcSetup = New System.Windows.Forms.TabControl()
        Me.tpView = New System.Windows.Forms.TabPage()
        Me.chkTopMost = New System.Windows.Forms.CheckBox()
        Me.udViewCount = New System.Windows.Forms.NumericUpDown()
        Me.lblViewCount = New System.Windows.Forms.Label()
        Me.tpFont = New System.Windows.Forms.TabPage()
        Me.btnFontAllNotCheck = New System.Windows.Forms.Button()
        Me.btnFontAllCheck = New System.Windows.Forms.Button()
        Me.clbFont = New System.Windows.Forms.CheckedListBox()
        Me.tpPrint = New System.Windows.Forms.TabPage()
        Me.tpAbout = New System.Windows.Forms.TabPage()
        Me.btnExpandedEntry = New System.Windows.Forms.Button()
        Me.btnUserEntry = New System.Windows.Forms.Button()
        Me.txtExpandedID = New System.Windows.Forms.TextBox()
        Me.lblExpandedID = New System.Windows.Forms.Label()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.lblURL = New System.Windows.Forms.Label()
        Me.txtUserID = New System.Windows.Forms.TextBox()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblCompanyName = New System.Windows.Forms.Label()
        Me.lblUserID = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.pbIcon = New System.Windows.Forms.PictureBox()
        Me.lblProductName = New System.Windows.Forms.Label()
        Me.btnSetupPrint = New System.Windows.Forms.Button()
        Me.tcSetup.SuspendLayout()
        Me.tpView.SuspendLayout()
        CType(Me.udViewCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpFont.SuspendLayout()
        Me.tpPrint.SuspendLayout()
        Me.tpAbout.SuspendLayout()
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(184, 264)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(88, 24)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(280, 264)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(89, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "キャンセル"
        '
        'tcSetup
        '
        Me.tcSetup.Controls.Add(Me.tpView)
        Me.tcSetup.Controls.Add(Me.tpFont)
        Me.tcSetup.Controls.Add(Me.tpPrint)
        Me.tcSetup.Controls.Add(Me.tpAbout)
        Me.tcSetup.Location = New System.Drawing.Point(8, 16)
        Me.tcSetup.Multiline = True
        Me.tcSetup.Name = "tcSetup"
        Me.tcSetup.SelectedIndex = 0
        Me.tcSetup.Size = New System.Drawing.Size(360, 232)
        Me.tcSetup.TabIndex = 1
        '
        'tpView
        '
        Me.tpView.Controls.Add(Me.chkTopMost)
        Me.tpView.Controls.Add(Me.udViewCount)
        Me.tpView.Controls.Add(Me.lblViewCount)
        Me.tpView.Location = New System.Drawing.Point(4, 21)
        Me.tpView.Name = "tpView"
        Me.tpView.Padding = New System.Windows.Forms.Padding(3)
        Me.tpView.Size = New System.Drawing.Size(352, 207)
        Me.tpView.TabIndex = 13
        Me.tpView.Text = "表示"
        Me.tpView.UseVisualStyleBackColor = True
        '
        'chkTopMost
        '
        Me.chkTopMost.AutoSize = True
        Me.chkTopMost.Location = New System.Drawing.Point(16, 48)
        Me.chkTopMost.Name = "chkTopMost"
        Me.chkTopMost.Size = New System.Drawing.Size(133, 16)
        Me.chkTopMost.TabIndex = 9
        Me.chkTopMost.Text = "常に最前面に表示する"
        Me.chkTopMost.UseVisualStyleBackColor = True
        '
        'udViewCount
        '
        Me.udViewCount.Location = New System.Drawing.Point(104, 16)
        Me.udViewCount.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.udViewCount.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.udViewCount.Name = "udViewCount"
        Me.udViewCount.Size = New System.Drawing.Size(40, 19)
        Me.udViewCount.TabIndex = 1
        Me.udViewCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.udViewCount.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lblViewCount
        '
        Me.lblViewCount.AutoSize = True
        Me.lblViewCount.Location = New System.Drawing.Point(16, 19)
        Me.lblViewCount.Name = "lblViewCount"
        Me.lblViewCount.Size = New System.Drawing.Size(74, 12)
        Me.lblViewCount.TabIndex = 0
        Me.lblViewCount.Text = "表示フォント数"
        '
        'tpFont
        '
        Me.tpFont.Controls.Add(Me.btnFontAllNotCheck)
        Me.tpFont.Controls.Add(Me.btnFontAllCheck)
        Me.tpFont.Controls.Add(Me.clbFont)
        Me.tpFont.Location = New System.Drawing.Point(4, 21)
        Me.tpFont.Name = "tpFont"
        Me.tpFont.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFont.Size = New System.Drawing.Size(352, 207)
        Me.tpFont.TabIndex = 11
        Me.tpFont.Text = "フォント"
        Me.tpFont.UseVisualStyleBackColor = True
        '
        'btnFontAllNotCheck
        '
        Me.btnFontAllNotCheck.Location = New System.Drawing.Point(240, 48)
        Me.btnFontAllNotCheck.Name = "btnFontAllNotCheck"
        Me.btnFontAllNotCheck.Size = New System.Drawing.Size(96, 24)
        Me.btnFontAllNotCheck.TabIndex = 2
        Me.btnFontAllNotCheck.Text = "すべて非表示"
        Me.btnFontAllNotCheck.UseVisualStyleBackColor = True
        '
        'btnFontAllCheck
        '
        Me.btnFontAllCheck.Location = New System.Drawing.Point(240, 16)
        Me.btnFontAllCheck.Name = "btnFontAllCheck"
        Me.btnFontAllCheck.Size = New System.Drawing.Size(96, 24)
        Me.btnFontAllCheck.TabIndex = 1
        Me.btnFontAllCheck.Text = "すべて表示"
        Me.btnFontAllCheck.UseVisualStyleBackColor = True
        '
        'clbFont
        '
        Me.clbFont.CheckOnClick = True
        Me.clbFont.FormattingEnabled = True
        Me.clbFont.Location = New System.Drawing.Point(16, 16)
        Me.clbFont.Name = "clbFont"
        Me.clbFont.Size = New System.Drawing.Size(208, 172)
        Me.clbFont.TabIndex = 0
        '
        'tpPrint
        '
        Me.tpPrint.Controls.Add(Me.btnSetupPrint)
        Me.tpPrint.Location = New System.Drawing.Point(4, 21)
        Me.tpPrint.Name = "tpPrint"
        Me.tpPrint.Padding = New System.Windows.Forms.Padding(3)
        Me.tpPrint.Size = New System.Drawing.Size(352, 207)
        Me.tpPrint.TabIndex = 14
        Me.tpPrint.Text = "印刷"
        Me.tpPrint.UseVisualStyleBackColor = True
        '
        'tpAbout
        '
        Me.tpAbout.Controls.Add(Me.btnExpandedEntry)
        Me.tpAbout.Controls.Add(Me.btnUserEntry)
        Me.tpAbout.Controls.Add(Me.txtExpandedID)
        Me.tpAbout.Controls.Add(Me.lblExpandedID)
        Me.tpAbout.Controls.Add(Me.txtURL)
        Me.tpAbout.Controls.Add(Me.lblURL)
        Me.tpAbout.Controls.Add(Me.txtUserID)
        Me.tpAbout.Controls.Add(Me.lblVersion)
        Me.tpAbout.Controls.Add(Me.lblCompanyName)
        Me.tpAbout.Controls.Add(Me.lblUserID)
        Me.tpAbout.Controls.Add(Me.lblCopyright)
        Me.tpAbout.Controls.Add(Me.pbIcon)
        Me.tpAbout.Controls.Add(Me.lblProductName)
        Me.tpAbout.Location = New System.Drawing.Point(4, 21)
        Me.tpAbout.Name = "tpAbout"
        Me.tpAbout.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAbout.Size = New System.Drawing.Size(352, 207)
        Me.tpAbout.TabIndex = 12
        Me.tpAbout.Text = "バージョン情報"
        Me.tpAbout.UseVisualStyleBackColor = True
        '
        'btnExpandedEntry
        '
        Me.btnExpandedEntry.Location = New System.Drawing.Point(224, 160)
        Me.btnExpandedEntry.Name = "btnExpandedEntry"
        Me.btnExpandedEntry.Size = New System.Drawing.Size(104, 21)
        Me.btnExpandedEntry.TabIndex = 32
        Me.btnExpandedEntry.Text = "拡張登録..."
        '
        'btnUserEntry
        '
        Me.btnUserEntry.Location = New System.Drawing.Point(224, 128)
        Me.btnUserEntry.Name = "btnUserEntry"
        Me.btnUserEntry.Size = New System.Drawing.Size(104, 21)
        Me.btnUserEntry.TabIndex = 30
        Me.btnUserEntry.Text = "ユーザー登録..."
        '
        'txtExpandedID
        '
        Me.txtExpandedID.BackColor = System.Drawing.Color.White
        Me.txtExpandedID.Location = New System.Drawing.Point(96, 160)
        Me.txtExpandedID.Name = "txtExpandedID"
        Me.txtExpandedID.ReadOnly = True
        Me.txtExpandedID.Size = New System.Drawing.Size(120, 19)
        Me.txtExpandedID.TabIndex = 31
        Me.txtExpandedID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblExpandedID
        '
        Me.lblExpandedID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblExpandedID.Location = New System.Drawing.Point(16, 160)
        Me.lblExpandedID.Name = "lblExpandedID"
        Me.lblExpandedID.Size = New System.Drawing.Size(72, 19)
        Me.lblExpandedID.TabIndex = 40
        Me.lblExpandedID.Text = "拡張ID"
        Me.lblExpandedID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtURL
        '
        Me.txtURL.BackColor = System.Drawing.Color.White
        Me.txtURL.Location = New System.Drawing.Point(96, 96)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.ReadOnly = True
        Me.txtURL.Size = New System.Drawing.Size(232, 19)
        Me.txtURL.TabIndex = 28
        '
        'lblURL
        '
        Me.lblURL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblURL.Location = New System.Drawing.Point(16, 96)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(72, 19)
        Me.lblURL.TabIndex = 39
        Me.lblURL.Text = "URL"
        Me.lblURL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtUserID
        '
        Me.txtUserID.BackColor = System.Drawing.Color.White
        Me.txtUserID.Location = New System.Drawing.Point(96, 128)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.ReadOnly = True
        Me.txtUserID.Size = New System.Drawing.Size(120, 19)
        Me.txtUserID.TabIndex = 29
        Me.txtUserID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Location = New System.Drawing.Point(120, 16)
        Me.lblVersion.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.lblVersion.MaximumSize = New System.Drawing.Size(0, 16)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(73, 12)
        Me.lblVersion.TabIndex = 36
        Me.lblVersion.Text = "Ver.  {0}.{1:00}"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompanyName
        '
        Me.lblCompanyName.AutoSize = True
        Me.lblCompanyName.Location = New System.Drawing.Point(20, 64)
        Me.lblCompanyName.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.lblCompanyName.MaximumSize = New System.Drawing.Size(0, 16)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(95, 12)
        Me.lblCompanyName.TabIndex = 33
        Me.lblCompanyName.Text = "Sample Studio"
        Me.lblCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUserID
        '
        Me.lblUserID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUserID.Location = New System.Drawing.Point(16, 128)
        Me.lblUserID.Name = "lblUserID"
        Me.lblUserID.Size = New System.Drawing.Size(72, 19)
        Me.lblUserID.TabIndex = 38
        Me.lblUserID.Text = "ユーザーID"
        Me.lblUserID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.Location = New System.Drawing.Point(20, 40)
        Me.lblCopyright.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.lblCopyright.MaximumSize = New System.Drawing.Size(0, 16)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(192, 12)
        Me.lblCopyright.TabIndex = 34
        Me.lblCopyright.Text = "Copyright(C) 2009 Sample Studio"
        Me.lblCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbIcon
        '
        Me.pbIcon.Location = New System.Drawing.Point(296, 16)
        Me.pbIcon.Name = "pbIcon"
        Me.pbIcon.Size = New System.Drawing.Size(32, 32)
        Me.pbIcon.TabIndex = 37
        Me.pbIcon.TabStop = False
        '
        'lblProductName
        '
        Me.lblProductName.AutoSize = True
        Me.lblProductName.Location = New System.Drawing.Point(20, 16)
        Me.lblProductName.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.lblProductName.MaximumSize = New System.Drawing.Size(0, 16)
        Me.lblProductName.Name = "lblProductName"
        Me.lblProductName.Size = New System.Drawing.Size(81, 12)
        Me.lblProductName.TabIndex = 35
        Me.lblProductName.Text = "FONT VIEWER"
        Me.lblProductName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSetupPrint
        '
        Me.btnSetupPrint.Location = New System.Drawing.Point(16, 16)
        Me.btnSetupPrint.Name = "btnSetupPrint"
        Me.btnSetupPrint.Size = New System.Drawing.Size(104, 24)
        Me.btnSetupPrint.TabIndex = 0
        Me.btnSetupPrint.Text = "印刷設定(S)..."
        Me.btnSetupPrint.UseVisualStyleBackColor = True
        '
        'dlgSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(382, 305)
        Me.Controls.Add(Me.tcSetup)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSetup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定"
        Me.TopMost = True
        Me.tcSetup.ResumeLayout(False)
        Me.tpView.ResumeLayout(False)
        Me.tpView.PerformLayout()
        CType(Me.udViewCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpFont.ResumeLayout(False)
        Me.tpPrint.ResumeLayout(False)
        Me.tpAbout.ResumeLayout(False)
        Me.tpAbout.PerformLayout()
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tcSetup As System.Windows.Forms.TabControl
    Friend WithEvents tpFont As System.Windows.Forms.TabPage
    Friend WithEvents clbFont As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnFontAllNotCheck As System.Windows.Forms.Button
    Friend WithEvents btnFontAllCheck As System.Windows.Forms.Button
    Friend WithEvents tpAbout As System.Windows.Forms.TabPage
    Friend WithEvents btnExpandedEntry As System.Windows.Forms.Button
    Friend WithEvents btnUserEntry As System.Windows.Forms.Button
    Friend WithEvents txtExpandedID As System.Windows.Forms.TextBox
    Friend WithEvents lblExpandedID As System.Windows.Forms.Label
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents lblURL As System.Windows.Forms.Label
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents lblUserID As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents pbIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblProductName As System.Windows.Forms.Label
    Friend WithEvents tpView As System.Windows.Forms.TabPage
    Friend WithEvents lblViewCount As System.Windows.Forms.Label
    Friend WithEvents udViewCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkTopMost As System.Windows.Forms.CheckBox
    Friend WithEvents tpPrint As System.Windows.Forms.TabPage
    Friend WithEvents btnSetupPrint As System.Windows.Forms.Button

End Class
