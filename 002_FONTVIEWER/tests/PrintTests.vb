Imports System.Drawing.Printing

Public Class PrintTests

    ''' <summary>
    ''' Prints from the toolbar's Print button into a preview, choosing pages fromPage to toPage
    ''' in the print dialog (all pages when fromPage is 0), and gives the number of pages printed.
    ''' </summary>
    Private Shared Function PrintPages(ByVal frm As frmMain, Optional ByVal fromPage As Integer = 0, Optional ByVal toPage As Integer = 0) As Integer
        ' A PreviewPrintController collects pages in memory instead of sending them to a printer,
        ' so the page count can be read afterwards.
        Dim preview As New PreviewPrintController
        pdDocument.PrintController = preview
        ' The print dialog is recognised by its Print range group. For a range, Pages is chosen
        ' and the group's first two text boxes take the from and to page.
        Answer(Function(f) Find(Of GroupBox)(f, "Print range") IsNot Nothing,
               Sub(f)
                   If fromPage > 0 Then
                       Find(Of RadioButton)(f, "Pages").Checked = True
                       Dim range As TextBox() = Find(Of GroupBox)(f, "Print range").Controls.OfType(Of TextBox)().ToArray()
                       range(0).Text = fromPage.ToString()
                       range(1).Text = toPage.ToString()
                   End If
                   Find(Of Button)(f, "OK").PerformClick()
               End Sub)
        frm.tsbtnPrint.PerformClick()
        ' Each printed page leaves one entry in the preview info.
        Return preview.GetPreviewPageInfo().Length
    End Function

    <Fact>
    Public Sub PrintsAllPagesOrTheChosenRange()
        Fresh()
        FONT_VIEWER.My.Settings.PrintLandscape = False
        ' What Mono's page setup saves for A4: its CUPS papers are of kind Custom.
        FONT_VIEWER.My.Settings.PrintKind = 0
        Using frm As frmMain = StartMain()
            ' PrintKind 0 must still resolve to a paper with a real width.
            Assert.True(pdDocument.DefaultPageSettings.PaperSize.Width > 0)
            DirectCast(frm.tsInfo.Items(0), ToolStripRichTextBox).Text = "Abc"
            Dim pages As Integer = (strFontName.Length - 1) \ 10 + 1
            Assert.Equal(pages, PrintPages(frm))
            ' The printed sample text's font size is shrunk to fit and stays between 0.1 and the
            ' 11-point screen size.
            Assert.InRange(PrintModule.FontTextFontSize, 0.1F, 11.0F)
            ' Choosing pages 2 to 3 prints two pages and leaves the window's current page at 1.
            Assert.Equal(2, PrintPages(frm, 2, 3))
            Assert.Equal(1, intPage)
        End Using
    End Sub

    <Fact>
    Public Sub MarginWarningGoesOnWithYesAndCancelsWithNo()
        Fresh()
        FONT_VIEWER.My.Settings.ViewCount = 50
        FONT_VIEWER.My.Settings.PrintLandscape = False
        ' A zero left margin triggers the print confirmation. No cancels before any page is laid
        ' out, leaving the font size at 0.
        FONT_VIEWER.My.Settings.PrintLeftMargin = 0
        Using frm As frmMain = StartMain()
            DirectCast(frm.tsInfo.Items(0), ToolStripRichTextBox).Text = "Abc"
            AnswerMessage("印刷確認", DialogResult.No)
            PrintPages(frm)
            Assert.Equal(0, PrintModule.FontTextFontSize)
            AnswerMessage("印刷確認", DialogResult.Yes)
            Assert.Equal(1, PrintPages(frm))
            Assert.NotEqual(0, PrintModule.FontTextFontSize)
        End Using
    End Sub

    <Fact>
    Public Sub NothingToPrintWhenEveryFontIsHidden()
        ' Writing every regular font into FontList.dat hides all fonts, so Print shows its error
        ' box and produces no pages.
        Fresh(String.Join(vbCrLf, GetRegularFont(GetAllFont())))
        Dim shown As Boolean = False
        Using frm As frmMain = StartMain()
            Answer(Function(f) f.Text = "印刷エラー",
                   Sub(f)
                       shown = True
                       f.DialogResult = DialogResult.OK
                   End Sub)
            Dim preview As New PreviewPrintController
            pdDocument.PrintController = preview
            frm.tsbtnPrint.PerformClick()
            Assert.True(shown)
            Assert.Empty(preview.GetPreviewPageInfo())
        End Using
    End Sub

    <Fact>
    Public Sub GetFontShrinksTheTextToTheWidth()
        Using bmp As New Bitmap(100, 100), g As Graphics = Graphics.FromImage(bmp)
            ' On a 100-unit page, 20-point "Abc" is too wide for a 30-unit cell, so GetFont
            ' shrinks it until the text plus twice CellInnerMargin fits. In a 1000-unit cell the
            ' font comes back at its original 20.
            Dim e As New PrintPageEventArgs(g, New Rectangle(0, 0, 100, 100), New Rectangle(0, 0, 100, 100), New PageSettings())
            Dim big As New Font(FontFamily.GenericSansSerif, 20)
            Dim fitted As Font = GetFont(e, "Abc", big, 30)
            Assert.True(fitted.Size < 20)
            Assert.True(g.MeasureString("Abc", fitted).Width + CellInnerMargin * 2 <= 30)
            Assert.Equal(20, GetFont(e, "Abc", big, 1000).Size)
        End Using
    End Sub

End Class
