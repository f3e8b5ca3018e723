' Main window of a font viewer that shows the usable fonts in pages of stacked ucView rows, with a
' toolbar for sample text, sample size, paging, printing, setup and help. At load it restores the
' saved window size, makes sure the list file exists, and then AppInitialized builds the font
' list, the rows and the toolbar before SetpdDocument prepares the print document. Paging buttons
' only change intPage and the page label, and the label's TextChanged handler then fills the rows,
' so every page change must go through that label. Printing shares intPage, PreviewFlag,
' CurrentPage and the computed font sizes with PrintModule, and Print sets them before and after
' each job.
Imports System.ComponentModel

Public Class frmMain

    ''' <summary>
    ''' Toolbar host for the sample text. It is created here, and SettsInfo sizes it, wires its
    ''' events and places it on tsInfo.
    ''' </summary>
    Private tsrtxtFontText As New ToolStripRichTextBox
    ''' <summary>
    ''' Toolbar spinner for the sample size. SettsInfo limits it to 8 through 50, and its value is
    ''' also stored in My.Settings.FontSize.
    ''' </summary>
    Private tsudFontSize As New ToolStripNumericUpDown

#Region "設定"
    ''' <summary>
    ''' AppInitialized must run before anything that reads ucvFont or strFontName. The final Select
    ''' moves focus to the toolbar, away from the first row that SetpnlView selected.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'フォームサイズ
        Me.Width = My.Settings.FormWidth
        Me.Height = My.Settings.FormHeight

        DataCheck()
        AppInitialized()
        SetpdDocument()

        tsInfo.Select()

    End Sub

    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'ライセンスキー入力
        If Not KeyCheck("U") Then
            Dim dlgKey As New dlgLicenceKey
            If dlgKey.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then Me.Close()
            dlgKey.Dispose()
        End If

        ' ResizeFlag is switched on only once the form is shown, off from ResizeBegin, and on
        ' again at ResizeEnd.
        For Each ucv As ucView In ucvFont
            ucv.ResizeFlag = True
        Next

    End Sub

    Private Sub frmMain_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        For Each ucv As ucView In ucvFont
            ucv.ResizeFlag = False
        Next
    End Sub

    Private Sub frmMain_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd

        For Each ucv As ucView In ucvFont
            ucv.ResizeFlag = True
        Next

        ' Only the first row's splitter is saved. SetpnlView applies this one distance to every
        ' row when the rows are rebuilt.
        My.Settings.SplitterDistance = ucvFont(0).scView.SplitterDistance

        'フォームサイズ
        My.Settings.FormWidth = Me.Width
        My.Settings.FormHeight = Me.Height

        ' Saving here writes the splitter position and window size once per completed resize, not
        ' once per size step.
        My.Settings.Save()

    End Sub
#End Region

#Region "ツールバー処理"

    'テキスト入力
    Private Sub tsrtxtFontText_Enter(sender As Object, e As EventArgs)
        tsrtxtFontText.OnSelect(0, tsrtxtFontText.Text.Length)
    End Sub

    Private Sub tsudFontSize_Enter(sender As Object, e As EventArgs)
        tsudFontSize.OnSelect(0, tsudFontSize.Text.Length)
    End Sub

    Private Sub tsrtxtFontText_TextChanged(sender As Object, e As EventArgs)
        ' Every change to the text redraws the samples in all rows through SettxtFontText.
        SettxtFontText()
    End Sub

    Private Sub tsudFontSize_ValueChanged(sender As Object, e As EventArgs)
        'フォントサイズ設定
        SettxtFontText()
        ' The rows are redrawn first. Settings are written only when the value differs, so the
        ' stored value that SettsInfo loads at startup is not saved again.
        If My.Settings.FontSize = tsudFontSize.Value Then Exit Sub
        My.Settings.FontSize = CInt(tsudFontSize.Value)
        My.Settings.Save()
    End Sub

    '最初のページ
    Private Sub tsbtnTopPage_Click(sender As Object, e As EventArgs) Handles tsbtnTopPage.Click
        ' MaxPage rounds up. For example, 25 fonts with ViewCount 10 give (25 - 1) \ 10 + 1 = 3
        ' pages, and an empty list gives -1 \ 10 + 1 = 1.
        Dim MaxPage As Integer = (strFontName.Length - 1) \ My.Settings.ViewCount + 1
        ' Returning early leaves the label unchanged, so the rows are not refilled.
        If intPage = 1 Then Exit Sub
        intPage = 1
        ' Writing the label raises tslblPage_TextChanged, which loads this page's fonts into the
        ' rows.
        tslblPage.Text = intPage.ToString & " / " & MaxPage.ToString
    End Sub

    '前のページ
    Private Sub tsbtnPrevPage_Click(sender As Object, e As EventArgs) Handles tsbtnPrevPage.Click
        Dim MaxPage As Integer = (strFontName.Length - 1) \ My.Settings.ViewCount + 1
        If intPage = 1 Then Exit Sub
        intPage -= 1
        tslblPage.Text = intPage.ToString & " / " & MaxPage.ToString
    End Sub

    '次のページ
    Private Sub tsbtnNextPage_Click(sender As Object, e As EventArgs) Handles tsbtnNextPage.Click
        Dim MaxPage As Integer = (strFontName.Length - 1) \ My.Settings.ViewCount + 1
        ' The page count is the upper bound, so Next stops at the last page.
        If intPage = MaxPage Then Exit Sub
        intPage += 1
        tslblPage.Text = intPage.ToString & " / " & MaxPage.ToString
    End Sub

    '最後のページ
    Private Sub tsbtnLastPage_Click(sender As Object, e As EventArgs) Handles tsbtnLastPage.Click
        Dim MaxPage As Integer = (strFontName.Length - 1) \ My.Settings.ViewCount + 1
        If intPage = MaxPage Then Exit Sub
        intPage = MaxPage
        tslblPage.Text = intPage.ToString & " / " & MaxPage.ToString
    End Sub

    Private Sub tslblPage_TextChanged(sender As Object, e As EventArgs) Handles tslblPage.TextChanged
        ' The blank that SettsInfo writes first is ignored, and only a real page text fills the
        ' rows.
        If tslblPage.Text = "" Then Exit Sub
        '表示するページのフォントに差し替え
        Dim i As Integer
        For i = 0 To ucvFont.Count - 1
            ' Row i shows font index i + (intPage - 1) * ViewCount. For example, page 3 with
            ' ViewCount 10 puts fonts 20 to 29 in rows 0 to 9, and rows past the end of the list
            ' get an empty name.
            If strFontName.Length <= i + (intPage - 1) * My.Settings.ViewCount Then
                ucvFont(i).txtFontName.Text = ""
            Else
                ucvFont(i).txtFontName.Text = strFontName(i + (intPage - 1) * My.Settings.ViewCount)
            End If
        Next
        ' Samples are redrawn only after all the names have changed, so each row uses its new
        ' font.
        SettxtFontText()
        
    End Sub

    '印刷
    Private Sub tsbtnPrint_Click(sender As Object, e As EventArgs) Handles tsbtnPrint.Click
        Print()
    End Sub

    Private Sub tsbtnSetup_Click(sender As Object, e As EventArgs) Handles tsbtnSetup.Click
        ' After OK, the font list, rows and toolbar are rebuilt from the new settings. The print
        ' document is reset whether or not the dialog was confirmed.
        Dim dlgSetup As New dlgSetup
        If dlgSetup.ShowDialog() = Windows.Forms.DialogResult.OK Then
            AppInitialized()
            ' The rebuilt rows follow each other's splitter again, as after Shown.
            For Each ucv As ucView In ucvFont
                ucv.ResizeFlag = True
            Next
        End If
        SetpdDocument()

    End Sub

    Private Sub tsbtnHelp_Click(sender As Object, e As EventArgs) Handles tsbtnHelp.Click
        LoadHelp()
    End Sub

#End Region

#Region "印刷"

    Private Sub pdDocument_PrintPage(sender As Object, e As Printing.PrintPageEventArgs)

        ' Dividing by 0.254 turns millimetres into the hundredths of an inch used by MarginBounds
        ' and PageBounds. For example, a 5 mm margin becomes about 19.7.
        Dim PrintMargin As PrintMargin = GetPrtMargin(e) '印刷可能な空白

        ' Outside preview, the user is asked to continue whenever any set margin lies inside the
        ' unprintable area. Answering No cancels the job.
        If PreviewFlag = False And _
            (CInt(PrintMargin.Left / 0.254) > e.MarginBounds.Left _
            Or CInt(PrintMargin.Right / 0.254) > e.PageBounds.Width - e.MarginBounds.Right _
            Or CInt(PrintMargin.Top / 0.254) > e.MarginBounds.Top _
            Or CInt(PrintMargin.Bottom / 0.254) > e.PageBounds.Height - e.MarginBounds.Bottom) Then

            If MsgBox("余白が印刷可能なページ範囲外に設定されています。印刷を継続しますか？", MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "印刷確認") = MsgBoxResult.No Then
                e.Cancel = True '印刷を取り消し
                Exit Sub
            End If

        End If

        '印刷データセット
        DrawData(e)

        '印刷可能な空白の描画（印刷画面用）
        If PreviewFlag Then

            ' In preview, each unprintable strip that reaches past the set margin is painted white
            ' over the drawn data, so the preview shows what the printer would clip.
            If CInt(PrintMargin.Left / 0.254) > e.MarginBounds.Left Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(0, 0, PrintMargin.Left / 0.254, e.PageBounds.Height))
            End If

            If CInt(PrintMargin.Right / 0.254) > e.PageBounds.Width - e.MarginBounds.Right Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.PageBounds.Width - PrintMargin.Right / 0.254, 0, PrintMargin.Right / 0.254, e.PageBounds.Height))
            End If

            If CInt(PrintMargin.Top / 0.254) > e.MarginBounds.Top Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(0, 0, e.PageBounds.Width, PrintMargin.Top / 0.254))
            End If

            If CInt(PrintMargin.Bottom / 0.254) > e.PageBounds.Height - e.MarginBounds.Bottom Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(0, e.PageBounds.Height - PrintMargin.Bottom / 0.254, e.PageBounds.Width, PrintMargin.Bottom / 0.254))
            End If

        End If

    End Sub

    ''' <summary>
    ''' Applies the saved paper kind, orientation and margins to the print document, then attaches
    ''' the page handler.
    ''' </summary>
    Private Sub SetpdDocument()

        '用紙サイズ設定
        Dim PrintPaperKind As Integer = My.Settings.PrintKind
        ' Mono gives most papers of a CUPS printer the kind Custom, so there Custom names no paper
        ' and the paper in use is kept.
        Dim OnMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing
        Dim PageSize As Printing.PaperSize = Nothing
        ' The first paper size whose Kind number equals the saved PrintKind is used.
        For Each size As Printing.PaperSize In pdDocument.PrinterSettings.PaperSizes
            If CInt(size.Kind) = PrintPaperKind And Not (OnMono And size.Kind = Printing.PaperKind.Custom) Then
                PageSize = size
                Exit For
            End If
        Next
        ' Off Mono, a missed match still assigns Nothing. On Mono, a missed match leaves the
        ' current paper in place.
        If PageSize IsNot Nothing Or Not OnMono Then pdDocument.DefaultPageSettings.PaperSize = PageSize

        pdDocument.DefaultPageSettings.Landscape = My.Settings.PrintLandscape

        '余白設定
        pdDocument.DefaultPageSettings.Margins = New Printing.Margins(My.Settings.PrintLeftMargin, My.Settings.PrintRightMargin, My.Settings.PrintTopMargin, My.Settings.PrintBottomMargin)

        ' Removing the handler before adding it keeps a single subscription, since this method
        ' runs at load and after every setup dialog.
        RemoveHandler pdDocument.PrintPage, AddressOf pdDocument_PrintPage
        AddHandler pdDocument.PrintPage, AddressOf pdDocument_PrintPage '印刷ページイベント

    End Sub

    '印刷データセット
    Private Sub DrawData(e As Printing.PrintPageEventArgs)

        Dim MarginLeft As Single = e.MarginBounds.Left
        Dim MarginRight As Single = e.MarginBounds.Right
        Dim MarginTop As Single = e.MarginBounds.Top
        Dim MarginBottom As Single = e.MarginBounds.Bottom

        '改行数分のフォント名の高さを加算用変数
        Dim LineHeight As Single = 0

        '印刷用フォントサイズの計算
        If PrintModule.FontTextFontSize = 0 Then

            ' The scale is computed only while FontTextFontSize is 0. Print zeroes it before each
            ' job, and the first page fills it, so the later pages reuse the same sizes.
            Using fntBase As New Font(FontType, FontBaseSize)
                '表示桁数
                Dim i As Integer
                Dim w As Single = 0
                Dim h As Single = 0
                Dim l As Single = 0
                Dim p As Integer = 0
                Dim MaxLengthIndex As Integer = 0
                ' Each font is measured as its sample text, in that font at the toolbar size, plus
                ' its name in the base font. w keeps the widest such line, and MaxLengthIndex
                ' keeps the font it came from.
                For i = 0 To strFontName.Length - 1
                    Using fnt As New Font(strFontName(i), CType(tsudFontSize.Value, Single)) '印刷サンプル用フォント

                        '一番長いフォント名を保存
                        Dim LineWidth As Single
                        Dim FontSampleWidth As Single
                        Dim FontNameWidth As Single

                        '最初にフォントサンプルの幅、次にフォント名に分けて加算
                        '(GDI+非対応フォント対策)
                        FontSampleWidth = e.Graphics.MeasureString(tsrtxtFontText.Text, fnt).Width
                        FontNameWidth = e.Graphics.MeasureString(strFontName(i), fntBase).Width
                        LineWidth = FontSampleWidth + FontNameWidth

                        If w < LineWidth Then
                            w = LineWidth
                            MaxLengthIndex = i 'インデックスを保存
                        End If

                        '長い方のフォントの高さを取得
                        Dim fh As Single = e.Graphics.MeasureString(tsrtxtFontText.Text, fnt).Height
                        Dim nh As Single = e.Graphics.MeasureString(strFontName(i), fntBase).Height
                        ' Each line adds the taller of its sample and its name to l, which sums
                        ' one page.
                        If fh > nh Then
                            l = l + fh
                        Else
                            l = l + nh
                        End If

                    End Using

                    '同じページのフォント名のときに改行分の高さを加算
                    p = p + 1
                    ' A page closes after ViewCount fonts or at the last font, so a short final
                    ' page still counts. For example, 25 fonts with ViewCount 10 give totals for
                    ' 10, 10 and 5 lines, and h keeps the largest.
                    If p = My.Settings.ViewCount Or i = strFontName.Length - 1 Then
                        If h < l Then h = l '高いほうを残す
                        l = 0
                        p = 0 'リセット
                    End If

                Next i

                ' w and h become ratios of the usable area to the needed size. amp takes the
                ' smaller ratio and is capped at 1, so text shrinks to fit but is never enlarged.
                ' For example, ratios of 0.8 and 0.6 give an amp of 0.6.
                w = e.MarginBounds.Width / w '描画可能幅÷最長文字列幅
                h = e.MarginBounds.Height / h '描画可能高さ÷各項目の行数分の合計包括長方形高さ

                Dim amp As Single = w '拡大率）
                If w > h Then amp = h
                If amp > 1 Then amp = 1 'これ以上拡大させない。

                '最長フォントの拡大率を計算
                Using fnt As New Font(strFontName(MaxLengthIndex), CType(tsudFontSize.Value, Single)) '印刷サンプル用フォント
                    ' GetFont is given target widths of amp times the widest line's sample width
                    ' and name width. Only the resulting font sizes are kept, and they are then
                    ' used for every font.
                    PrintModule.FontTextFontSize = GetFont(e, tsrtxtFontText.Text, fnt, e.Graphics.MeasureString(tsrtxtFontText.Text, fnt).Width * amp).Size
                    PrintModule.FontNameFontSize = GetFont(e, strFontName(MaxLengthIndex), fntBase, e.Graphics.MeasureString(strFontName(MaxLengthIndex), fntBase).Width * amp).Size
                End Using

            End Using

        End If

        '印刷
        '印刷したフォント
        Using fntName As New Font(FontType, PrintModule.FontNameFontSize) 'フォント名サンプル用フォント
            Dim i As Integer
            ' Page n prints fonts (n - 1) * ViewCount through n * ViewCount - 1 and stops at the
            ' end of the list. For example, page 2 with ViewCount 10 prints fonts 10 to 19.
            For i = (PrintModule.CurrentPage - 1) * My.Settings.ViewCount To PrintModule.CurrentPage * My.Settings.ViewCount - 1
                If i >= strFontName.Length Then Exit For

                Dim w As Single = 0

                Using fnt As New Font(strFontName(i), PrintModule.FontTextFontSize) '印刷サンプル用フォント

                    ' The name is drawn on the same line, starting right after the measured width
                    ' of the sample.
                    e.Graphics.DrawString(tsrtxtFontText.Text, fnt, Brushes.Black, MarginLeft, MarginTop + LineHeight)
                    'フォントサンプルの幅だけ加算
                    w = w + e.Graphics.MeasureString(tsrtxtFontText.Text, fnt).Width
                    '(GDI+対応フォント対策)
                    e.Graphics.DrawString(strFontName(i), fntName, Brushes.Black, MarginLeft + w, MarginTop + LineHeight)
                    '高さを保存
                    Dim h As Single = e.Graphics.MeasureString(tsrtxtFontText.Text, fnt).Height
                    LineHeight = LineHeight + h

                    ' When the sample measures zero height, the name's height is added instead, so
                    ' the next line still moves down.
                    If h = 0 Then
                        '(GDI+非対応フォント対策)
                        LineHeight = LineHeight + e.Graphics.MeasureString(strFontName(i), fntName).Height
                    End If
                End Using
            Next i
        End Using

        ' In preview no further page is requested, and only CurrentPage is drawn.
        e.HasMorePages = False

        If Not PreviewFlag Then
            '次のページが存在するかをチェック
            PrintModule.CurrentPage += 1
            Dim MaxPage As Integer = (strFontName.Length - 1) \ My.Settings.ViewCount + 1
            ' For all pages, the job continues until CurrentPage passes MaxPage. For a range, it
            ' continues until CurrentPage passes ToPage. For example, with MaxPage 3, CurrentPage
            ' becomes 4 after page 3 and printing stops.
            If (dlgPrint.PrinterSettings.PrintRange = Printing.PrintRange.AllPages And CurrentPage <> MaxPage + 1) _
                Or (dlgPrint.PrinterSettings.PrintRange = Printing.PrintRange.SomePages And CurrentPage <= dlgPrint.PrinterSettings.ToPage) Then
                e.HasMorePages = True
            End If
        End If

    End Sub

    '印刷
    Private Sub Print()

        'プリンタがあるかをチェック
        If Not PrintModule.CheckPrinter _
            Then Exit Sub

        ' A Nothing first entry stops printing with an error message.
        If strFontName(0) Is Nothing Then
            MessageBox.Show("印刷するフォントを設定してください。", "印刷エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        '印刷ダイアログで印刷ページ範囲を指定できるように設定
        dlgPrint = New PrintDialog
        dlgPrint.Document = pdDocument
        dlgPrint.PrinterSettings = pdDocument.PrinterSettings
        dlgPrint.AllowSomePages = True
        dlgPrint.PrintToFile = False

        '印刷ページをリセット
        PrintModule.CurrentPage = 1

        If dlgPrint.ShowDialog = Windows.Forms.DialogResult.OK Then

            PrintModule.PreviewFlag = False
            ' Turning PreviewFlag off enables the margin question and page advancing in the page
            ' handler. Zeroing FontTextFontSize makes DrawData recompute the scale for this job.
            PrintModule.FontTextFontSize = 0 '文字列描画のフォントサイズをリセット
            ' A chosen page range is printed from its first page.
            If dlgPrint.PrinterSettings.PrintRange = Printing.PrintRange.SomePages Then PrintModule.CurrentPage = dlgPrint.PrinterSettings.FromPage

            pdDocument.Print()

            ' Afterwards, preview mode and the on-screen page are restored for drawing outside a
            ' print job.
            PrintModule.PreviewFlag = True
            PrintModule.CurrentPage = intPage '現在のページを代入

        End If

        dlgPrint.Dispose()

    End Sub

#End Region

#Region "Private"

    Private Sub DataCheck()

        '保存ファイル生成
        If Not IO.File.Exists(Application.StartupPath & "\FontList.dat") Then
            ' An empty list file is created next to the executable only when none exists. An
            ' existing file is left as it is.
            IO.File.WriteAllText(Application.StartupPath & "\FontList.dat", "")
        End If

    End Sub

    Private Sub AppInitialized()

        ' The panel is hidden while its rows are replaced.
        pnlView.Visible = False

        ' The list is all fonts filtered first by GetRegularFont and then by GetUsableFont. The
        ' page count in SettsInfo depends on it.
        strFontName = GetUsableFont(GetRegularFont(GetAllFont))
        SetpnlView()
        SettsInfo()

        Me.TopMost = My.Settings.TopMost

        pnlView.Visible = True

    End Sub

    Private Sub SettsInfo()

        'テキストボックス
        tsrtxtFontText.RichTextBox.Multiline = False
        tsrtxtFontText.AutoSize = False
        tsrtxtFontText.Width = 200
        tsrtxtFontText.Height = 20
        ' Mono lays a hosted control out at its preferred size, which MinimumSize and MaximumSize
        ' hold to this one, whatever the length of the text.
        tsrtxtFontText.Control.MinimumSize = tsrtxtFontText.Size
        tsrtxtFontText.Control.MaximumSize = tsrtxtFontText.Size
        tsrtxtFontText.OnImeMode = Windows.Forms.ImeMode.On
        ' Each handler is removed before it is added because SettsInfo runs again after the setup
        ' dialog. Without this, each event would fire once for every rebuild.
        RemoveHandler tsrtxtFontText.TextChanged, AddressOf tsrtxtFontText_TextChanged
        AddHandler tsrtxtFontText.TextChanged, AddressOf tsrtxtFontText_TextChanged
        RemoveHandler tsrtxtFontText.Enter, AddressOf tsrtxtFontText_Enter
        AddHandler tsrtxtFontText.Enter, AddressOf tsrtxtFontText_Enter

        'フォントサイズ
        tsudFontSize.NumericUpDown.Maximum = 50
        tsudFontSize.NumericUpDown.Minimum = 8
        tsudFontSize.AutoSize = False
        tsudFontSize.Width = 40
        tsudFontSize.Control.MinimumSize = tsudFontSize.Size
        tsudFontSize.OnTextAlign = HorizontalAlignment.Center
        RemoveHandler tsudFontSize.ValueChanged, AddressOf tsudFontSize_ValueChanged
        AddHandler tsudFontSize.ValueChanged, AddressOf tsudFontSize_ValueChanged
        RemoveHandler tsudFontSize.Enter, AddressOf tsudFontSize_Enter
        AddHandler tsudFontSize.Enter, AddressOf tsudFontSize_Enter
        ' Setting the value raises ValueChanged when it differs from the current value, and that
        ' redraws the rows.
        tsudFontSize.Value = CType(My.Settings.FontSize, Decimal)

        '表示
        tsInfo.Items.Clear()
        Dim Tools() As ToolStripItem = New ToolStripItem() {tsrtxtFontText, tsudFontSize, tsSeparator1, tsbtnTopPage, tsbtnPrevPage, tslblPage, tsbtnNextPage, tsbtnLastPage, tsSeparator2, tsbtnPrint, tsbtnSetup, tsbtnHelp}
        tsInfo.Items.AddRange(Tools)
        ' Under Mono, Items.Clear() takes the hosted controls off the ToolStrip and AddRange does not put them back.
        If tsrtxtFontText.Control.Parent Is Nothing Then tsInfo.Controls.Add(tsrtxtFontText.Control)
        If tsudFontSize.Control.Parent Is Nothing Then tsInfo.Controls.Add(tsudFontSize.Control)
        ' With more views per page or fewer fonts, a page past the last one becomes the last page.
        intPage = Math.Min(intPage, (strFontName.Length - 1) \ My.Settings.ViewCount + 1)
        ' Blanking the label first makes the next write a real change, so the rows are refilled
        ' even when the page text is the same.
        tslblPage.Text = ""
        tslblPage.Text = intPage.ToString & " / " & ((strFontName.Length - 1) \ My.Settings.ViewCount + 1).ToString

    End Sub

    Private Sub SetpnlView()

        ' The old rows are disposed and dropped before ViewCount new ones are created.
        For Each ucv As ucView In ucvFont
            ucv.Dispose()
        Next
        ucvFont.Clear()
        pnlView.Controls.Clear()

        '表示するフォント用のコントロールをリスト追加
        Dim i As Integer
        For i = 0 To My.Settings.ViewCount - 1
            ucvFont.Add(New ucView)
        Next

        ' Rows are parented in reverse because a Top-docked control added later takes the topmost
        ' place. Adding the last row first therefore leaves row 0 at the top.
        For i = ucvFont.Count - 1 To 0 Step -1
            ucvFont(i).Dock = DockStyle.Top
            ucvFont(i).TabStop = False
            ucvFont(i).Parent = pnlView
        Next i

        'スプリッター位置設定
        For i = ucvFont.Count - 1 To 0 Step -1
            ucvFont(i).scView.SplitterDistance = My.Settings.SplitterDistance
        Next i

        ucvFont(0).Select()

    End Sub

    Private Sub SettxtFontText()

        'フォントサンプルプログレスバー表示
        tspbInfo.Maximum = ucvFont.Count
        tspbInfo.Value = 0
        tslblInfo.Text = "処理中..."
        Me.Refresh()

        Dim i As Integer
        For i = 0 To ucvFont.Count - 1
            ucvFont(i).SettxtFontText(tsrtxtFontText.Text, CInt(tsudFontSize.Value))
            tspbInfo.Value += 1
        Next i

        tspbInfo.Value = 0
        tslblInfo.Text = ""

    End Sub

#End Region

#Region "Sub"
    Private Sub LoadHelp()

        Dim HelpURL As String = "http://www.fonthelp.example/FV/Help/Help.html"
        ' A failure to start the help page is shown as a message. Both catches show the
        ' exception's message, and exception types other than Win32Exception still propagate.
        Try
            ' Mono's shell execute does not start xdg-open itself, so there it is started by name.
            If Type.GetType("Mono.Runtime") IsNot Nothing Then Process.Start("xdg-open", HelpURL) Else Process.Start(HelpURL)
        Catch win32ex As Win32Exception When win32ex.ErrorCode = &H80004005
            MessageBox.Show(win32ex.Message)
        Catch win32ex As Win32Exception
            MessageBox.Show(win32ex.Message)
        End Try

    End Sub
#End Region

End Class
