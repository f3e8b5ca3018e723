<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ssInfo = New System.Windows.Forms.StatusStrip()
        Me.tspbInfo = New System.Windows.Forms.ToolStripProgressBar()
        Me.tslblInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pnlView = New System.Windows.Forms.Panel()
        Me.tsInfo = New System.Windows.Forms.ToolStrip()
        Me.tsSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtnTopPage = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnPrevPage = New System.Windows.Forms.ToolStripButton()
        Me.tslblPage = New System.Windows.Forms.ToolStripLabel()
        Me.tsbtnNextPage = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnLastPage = New System.Windows.Forms.ToolStripButton()
        Me.tsSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtnPrint = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnSetup = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnHelp = New System.Windows.Forms.ToolStripButton()
        Me.ssInfo.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'ssInfo
        '
        Me.ssInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tspbInfo, Me.tslblInfo})
        Me.ssInfo.Location = New System.Drawing.Point(0, 251)
        Me.ssInfo.Name = "ssInfo"
        Me.ssInfo.Size = New System.Drawing.Size(492, 22)
        Me.ssInfo.TabIndex = 6
        Me.ssInfo.Text = "StatusStrip1"
        '
        'tspbInfo
        '
        Me.tspbInfo.Name = "tspbInfo"
        Me.tspbInfo.Size = New System.Drawing.Size(200, 16)
        '
        'tslblInfo
        '
        Me.tslblInfo.Name = "tslblInfo"
        Me.tslblInfo.Size = New System.Drawing.Size(0, 17)
        '
        'pnlView
        '
        Me.pnlView.AutoScroll = True
        Me.pnlView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlView.Location = New System.Drawing.Point(0, 25)
        Me.pnlView.Name = "pnlView"
        Me.pnlView.Size = New System.Drawing.Size(492, 226)
        Me.pnlView.TabIndex = 11
        '
        'tsInfo
        '
        Me.tsInfo.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsSeparator1, Me.tsbtnTopPage, Me.tsbtnPrevPage, Me.tslblPage, Me.tsbtnNextPage, Me.tsbtnLastPage, Me.tsSeparator2, Me.tsbtnPrint, Me.tsbtnSetup, Me.tsbtnHelp})
        Me.tsInfo.Location = New System.Drawing.Point(0, 0)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsInfo.Size = New System.Drawing.Size(492, 25)
        Me.tsInfo.TabIndex = 10
        '
        'tsSeparator1
        '
        Me.tsSeparator1.Name = "tsSeparator1"
        Me.tsSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbtnTopPage
        '
        Me.tsbtnTopPage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnTopPage.Image = My.Resources.Resources.TopPage
        Me.tsbtnTopPage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnTopPage.Name = "tsbtnTopPage"
        Me.tsbtnTopPage.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnTopPage.Text = "設定"
        Me.tsbtnTopPage.ToolTipText = "最初のページ"
        '
        'tsbtnPrevPage
        '
        Me.tsbtnPrevPage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnPrevPage.Image = My.Resources.Resources.PrevPage
        Me.tsbtnPrevPage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnPrevPage.Name = "tsbtnPrevPage"
        Me.tsbtnPrevPage.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnPrevPage.Text = "設定"
        Me.tsbtnPrevPage.ToolTipText = "前のページ"
        '
        'tslblPage
        '
        Me.tslblPage.Name = "tslblPage"
        Me.tslblPage.Size = New System.Drawing.Size(0, 22)
        '
        'tsbtnNextPage
        '
        Me.tsbtnNextPage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnNextPage.Image = My.Resources.Resources.NextPage
        Me.tsbtnNextPage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnNextPage.Name = "tsbtnNextPage"
        Me.tsbtnNextPage.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnNextPage.Text = "ToolStripButton1"
        Me.tsbtnNextPage.ToolTipText = "次のページ"
        '
        'tsbtnLastPage
        '
        Me.tsbtnLastPage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnLastPage.Image = My.Resources.Resources.LastPage
        Me.tsbtnLastPage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnLastPage.Name = "tsbtnLastPage"
        Me.tsbtnLastPage.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnLastPage.Text = "ToolStripButton1"
        Me.tsbtnLastPage.ToolTipText = "最後のページ"
        '
        'tsSeparator2
        '
        Me.tsSeparator2.Name = "tsSeparator2"
        Me.tsSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbtnPrint
        '
        Me.tsbtnPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnPrint.Image = My.Resources.Resources.Print
        Me.tsbtnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnPrint.Name = "tsbtnPrint"
        Me.tsbtnPrint.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnPrint.Text = "印刷"
        '
        'tsbtnSetup
        '
        Me.tsbtnSetup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnSetup.Image = My.Resources.Resources.Setup
        Me.tsbtnSetup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnSetup.Name = "tsbtnSetup"
        Me.tsbtnSetup.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnSetup.Text = "ToolStripButton2"
        Me.tsbtnSetup.ToolTipText = "設定"
        '
        'tsbtnHelp
        '
        Me.tsbtnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnHelp.Image = My.Resources.Resources.Help
        Me.tsbtnHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnHelp.Name = "tsbtnHelp"
        Me.tsbtnHelp.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnHelp.Text = "ヘルプ"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 273)
        Me.Controls.Add(Me.pnlView)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.ssInfo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 300)
        Me.Name = "frmMain"
        Me.Text = "FONT VIEWER"
        Me.ssInfo.ResumeLayout(False)
        Me.ssInfo.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ssInfo As System.Windows.Forms.StatusStrip
    Friend WithEvents pnlView As System.Windows.Forms.Panel
    Friend WithEvents tsInfo As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnTopPage As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnPrevPage As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnNextPage As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnLastPage As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbtnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnSetup As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspbInfo As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents tslblInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslblPage As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsbtnHelp As System.Windows.Forms.ToolStripButton

End Class
