''' <summary>
''' Settings dialog that loads the view, font and product panels when it opens and writes them back
''' only when OK is pressed. The font list is built from GetRegularFont(GetAllFont()), with every
''' entry checked. Each name listed in FontList.dat in the startup folder is then unchecked. On OK,
''' the unchecked names are written back to that file and the view options go to My.Settings. The
''' page-setup button edits the settings of pdDocument and saves them at once. The licence buttons
''' open dlgLicenceKey, and SetKeyInfo then re-enables or disables the licence controls from the
''' stored keys.
''' </summary>
Public Class dlgSetup

#Region "フォーム処理"

    '設定画面のロード
    Private Sub SetupDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SettpView()                                                     '表示設定の初期値を設定
        SettpFont()                                                     'フォント設定の初期値を設定
        SettpAbout()                                                    'About設定の初期値を設定

    End Sub

    '設定画面が閉じられた
    Private Sub SetupDialog_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' The dialog disposes itself once closed, so callers must not reuse the instance after
        ' ShowDialog returns.
        Me.Dispose()                                                    'オブジェクトの破棄

    End Sub

#End Region

#Region "OKボタン処理"

    '"OK"ボタンが押された
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim Cnt As Integer                                              'カウンタ
        Dim FontData As String                                          'フォントファイル書込み文字列

        FontData = ""                                                   '文字列の初期化

        My.Settings.ViewCount = udViewCount.Value                       '同時表示数
        My.Settings.TopMost = chkTopMost.Checked                        '常に最前面

        ' A checked item means the font is shown, so only unchecked names are saved. For example,
        ' hiding A and B writes "A" & vbCrLf & "B" & vbCrLf, one name per line.
        For Cnt = 0 To clbFont.Items.Count - 1                          '項目数分繰り返し
            If clbFont.GetItemChecked(Cnt) = False Then                 '非表示ならば
                FontData &= clbFont.Items(Cnt) & vbCrLf                 '書込み用文字列に追加
            End If
        Next Cnt
        ' The whole file is replaced each time. A font that is checked again simply drops out of
        ' the list.
        System.IO.File.WriteAllText(Application.StartupPath & "\FontList.dat", FontData)
        My.Settings.Save()                                              '設定を保存
        ' Setting DialogResult lets the caller of ShowDialog tell OK apart from Cancel. Cancel
        ' leaves My.Settings and FontList.dat untouched.
        Me.DialogResult = DialogResult.OK                               'OKを設定
        Me.Close()                                                      '終了

    End Sub

    '"キャンセル"ボタンが押された
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()                                                      '終了

    End Sub

#End Region

#Region "すべて表示／非表示"

    '"すべて表示"が選択された
    Private Sub btnFontAllCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFontAllCheck.Click

        Dim Cnt As Integer                                              'カウンタ

        For Cnt = 0 To clbFont.Items.Count - 1                          '項目数分繰り返し
            clbFont.SetItemChecked(Cnt, True)                           '表示
        Next Cnt

    End Sub

    '"すべて非表示"が選択された
    Private Sub btnFontAllNotCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFontAllNotCheck.Click

        Dim Cnt As Integer                                              'カウンタ

        For Cnt = 0 To clbFont.Items.Count - 1                          '項目数分繰り返し
            clbFont.SetItemChecked(Cnt, False)                          '非表示
        Next Cnt

    End Sub

#End Region

#Region "印刷設定"

    '"印刷設定"ボタンが押された
    Private Sub btnSetupPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetupPrint.Click

        Dim dlgPageSetup As PageSetupDialog                           'プリンタ設定

        ' If CheckPrinter returns False, the page-setup dialog is never opened.
        If CheckPrinter() = False Then Exit Sub                         'プリンタをチェック
        dlgPageSetup = New PageSetupDialog                            '生成
        ' The dialog starts from pdDocument's current printer and page settings, so earlier
        ' choices appear as defaults.
        dlgPageSetup.PrinterSettings = pdDocument.PrinterSettings       'プリンタの初期値を設定
        dlgPageSetup.PageSettings = pdDocument.DefaultPageSettings      'ページの初期値を設定
        dlgPageSetup.AllowMargins = True                                '用紙余白
        dlgPageSetup.AllowOrientation = True                            '印刷の向き(縦横)
        dlgPageSetup.AllowPaper = True                                  '用紙サイズ
        dlgPageSetup.AllowPrinter = True                                'プリンタ選択
        ' Margins are shown in millimetres when the current region is metric, and in inches
        ' otherwise.
        dlgPageSetup.EnableMetric = Globalization.RegionInfo.CurrentRegion.IsMetric
        ' A zero minimum lets the user enter any margin, down to none.
        dlgPageSetup.MinMargins = New Printing.Margins(0, 0, 0, 0)      '余白の最小を設定
        dlgPageSetup.ShowNetwork = True                                 'ネット(使用不可)
        ' On Cancel, neither My.Settings nor pdDocument is changed.
        If dlgPageSetup.ShowDialog() = Windows.Forms.DialogResult.Cancel Then           '印刷設定
            dlgPageSetup.Dispose()                                                      '破棄
            Exit Sub
        End If
        ' The paper kind, orientation and the four margins are stored in hundredths of an inch, as
        ' PageSettings reports them. This lets the choice survive a restart.
        My.Settings.PrintKind = dlgPageSetup.PageSettings.PaperSize.Kind                '用紙の種類
        My.Settings.PrintLandscape = dlgPageSetup.PageSettings.Landscape                '印刷の向き
        My.Settings.PrintLeftMargin = dlgPageSetup.PageSettings.Margins.Left            '左マージン
        My.Settings.PrintRightMargin = dlgPageSetup.PageSettings.Margins.Right          '右マージン
        My.Settings.PrintTopMargin = dlgPageSetup.PageSettings.Margins.Top              '上マージン
        My.Settings.PrintBottomMargin = dlgPageSetup.PageSettings.Margins.Bottom        '下マージン
        My.Settings.Save()                                                              '設定を保存
        ' The new settings are also applied to pdDocument, so later printing in this session uses
        ' them without reloading My.Settings.
        pdDocument.DefaultPageSettings = dlgPageSetup.PageSettings                      'ページ設定
        pdDocument.PrinterSettings = dlgPageSetup.PrinterSettings                       'プリンタ設定
        dlgPageSetup.Dispose()                                                          '破棄

    End Sub

#End Region

#Region "テキストボックスがフォーカスを受け取った"

    '全文選択
    Private Sub TextBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserID.Enter, txtURL.Enter

        Dim tb As TextBox                                               'テキストボックス

        ' The handler is shared by txtUserID and txtURL, so sender is cast to whichever box got
        ' the focus.
        tb = sender                                                     'テキストボックスを割り付け
        tb.Select(0, tb.Text.Length)                                    '全文選択

    End Sub

#End Region

#Region "ユーザー登録"

    'ユーザー登録
    Private Sub btnUserEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserEntry.Click

        Dim Dlg As New dlgLicenceKey

        Dlg.ShowDialog()
        Dlg.Dispose()
        ' The licence dialog may have changed ExpandedID, so the text is refreshed before
        ' SetKeyInfo reads it.
        txtExpandedID.Text = My.Settings.ExpandedID
        SetKeyInfo()

    End Sub

    '拡張登録
    Private Sub btnExpandedEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpandedEntry.Click

        Dim Dlg As New dlgLicenceKey

        Dlg.ShowDialog()
        ' SetKeyInfo reads txtExpandedID as it stands. The text is not reloaded here, unlike in
        ' btnUserEntry_Click.
        SetKeyInfo()

    End Sub

#End Region

#Region "プライベートメソッド"

    '表示設定の初期設定を行う
    Private Sub SettpView()

        udViewCount.Value = My.Settings.ViewCount
        chkTopMost.Checked = My.Settings.TopMost

    End Sub

    'フォントの初期設定を行う
    Private Sub SettpFont()

        Dim FontList() As String                                        'フォント配列
        Dim NowFont As String                                           'フォント名
        Dim HideFont As String                                          '非表示フォントリスト
        Dim Cnt As Integer                                              'カウンタ

        FontList = GetRegularFont( _
        GetAllFont())                                 'フォントを取得
        For Each NowFont In FontList                                    '配列分繰り返し
            ' Every font is added checked (shown). The hidden list is applied afterwards.
            clbFont.Items.Add(NowFont, True)                            'フォントリストに追加
        Next
        ' The file holds one hidden font name per line, in the format written by btnOK_Click.
        HideFont = System.IO.File.ReadAllText(Application.StartupPath & "\FontList.dat")
        For Cnt = 0 To clbFont.Items.Count - 1                          '項目数繰り返し
            ' Whole lines are compared, so a name inside a longer hidden name stays checked.
            If Array.IndexOf(Split(HideFont, vbCrLf), clbFont.Items(Cnt).ToString) >= 0 Then '非表示ならば
                clbFont.SetItemChecked(Cnt, False)                      '非表示
            End If
        Next

    End Sub

    '製品情報の初期設定を行う
    Private Sub SettpAbout()

        With My.Application.Info
            Dim AppVersion As Version

            AppVersion = .Version
            lblProductName.Text = .ProductName
            ' lblVersion's designer text acts as a format string, and Major and Minor fill its
            ' placeholders. Version 2.5 gives 2 and 5. This runs once per load, because the
            ' placeholders are gone afterwards.
            lblVersion.Text = String.Format(lblVersion.Text, _
                My.Application.Info.Version.Major, _
                My.Application.Info.Version.Minor)
            ' The version label is placed 10 pixels to the right of the product name's right edge,
            ' so it follows names of any width.
            lblVersion.Left = lblProductName.Left + lblProductName.Width + 10
            lblCopyright.Text = .Copyright
            lblCompanyName.Text = .CompanyName
        End With
        txtURL.Text = My.Settings.URL
        txtUserID.Text = My.Settings.UserID
        txtExpandedID.Text = My.Settings.ExpandedID
        SetKeyInfo()

    End Sub

    ''' <summary>
    ''' The user-entry button stays enabled only while no UserKey is stored. The expanded ID label
    ''' and text box need both ExpandedFlag and a non-empty ID. The expanded-entry button needs
    ''' ExpandedFlag and no stored ExpandedKey.
    ''' </summary>
    Private Sub SetKeyInfo()

        btnUserEntry.Enabled = (My.Settings.UserKey = "")
        lblExpandedID.Enabled = My.Settings.ExpandedFlag And Not (txtExpandedID.Text = "")
        txtExpandedID.Enabled = My.Settings.ExpandedFlag And Not (txtExpandedID.Text = "")
        btnExpandedEntry.Enabled = My.Settings.ExpandedFlag And (My.Settings.ExpandedKey = "")

    End Sub


#End Region

End Class
