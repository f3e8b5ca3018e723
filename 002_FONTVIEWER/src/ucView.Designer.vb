<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucView
    Inherits System.Windows.Forms.UserControl

    'ucView は基本クラスの Dispose をオーバーライドします。
    'コンポーネントの一覧をクリーンアップするために使用されます。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャはWindows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnView = New System.Windows.Forms.Button
        Me.txtFontName = New System.Windows.Forms.TextBox
        Me.txtFontText = New System.Windows.Forms.TextBox
        Me.scView = New System.Windows.Forms.SplitContainer
        Me.scView.Panel1.SuspendLayout()
        Me.scView.Panel2.SuspendLayout()
        Me.scView.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnView
        '
        Me.btnView.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnView.Enabled = False
        Me.btnView.Location = New System.Drawing.Point(410, 4)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(56, 24)
        Me.btnView.TabIndex = 4
        Me.btnView.TabStop = False
        Me.btnView.Text = "非表示"
        Me.btnView.UseVisualStyleBackColor = True
        '
        'txtFontName
        '
        Me.txtFontName.BackColor = System.Drawing.SystemColors.Control
        Me.txtFontName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFontName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFontName.Location = New System.Drawing.Point(0, 0)
        Me.txtFontName.Name = "txtFontName"
        Me.txtFontName.ReadOnly = True
        Me.txtFontName.Size = New System.Drawing.Size(168, 12)
        Me.txtFontName.TabIndex = 7
        Me.txtFontName.TabStop = False
        '
        'txtFontText
        '
        Me.txtFontText.BackColor = System.Drawing.Color.White
        Me.txtFontText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFontText.Enabled = False
        Me.txtFontText.Location = New System.Drawing.Point(0, 0)
        Me.txtFontText.Name = "txtFontText"
        Me.txtFontText.ReadOnly = True
        Me.txtFontText.Size = New System.Drawing.Size(234, 19)
        Me.txtFontText.TabIndex = 9
        Me.txtFontText.TabStop = False
        '
        'scView
        '
        Me.scView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scView.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.scView.Location = New System.Drawing.Point(4, 4)
        Me.scView.Name = "scView"
        '
        'scView.Panel1
        '
        Me.scView.Panel1.Controls.Add(Me.txtFontText)
        '
        'scView.Panel2
        '
        Me.scView.Panel2.Controls.Add(Me.txtFontName)
        Me.scView.Size = New System.Drawing.Size(406, 24)
        Me.scView.SplitterDistance = 234
        Me.scView.TabIndex = 10
        Me.scView.TabStop = False
        '
        'ucView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.scView)
        Me.Controls.Add(Me.btnView)
        Me.Name = "ucView"
        Me.Padding = New System.Windows.Forms.Padding(4)
        Me.Size = New System.Drawing.Size(470, 32)
        Me.scView.Panel1.ResumeLayout(False)
        Me.scView.Panel1.PerformLayout()
        Me.scView.Panel2.ResumeLayout(False)
        Me.scView.Panel2.PerformLayout()
        Me.scView.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents txtFontName As System.Windows.Forms.TextBox
    Friend WithEvents txtFontText As System.Windows.Forms.TextBox
    Friend WithEvents scView As System.Windows.Forms.SplitContainer

End Class
