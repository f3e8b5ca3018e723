Imports System.IO

Public Class MainWindowTests

    ''' <summary>
    ''' These are the regular-style names of all installed fonts: the list frmMain shows when
    ''' nothing is hidden.
    ''' </summary>
    Private Shared Function Installed() As String()
        Return GetRegularFont(GetAllFont())
    End Function

    <Fact>
    Public Sub RegularAndUsableFontRules()
        Dim none As String() = GetRegularFont(New FontFamily() {})
        ' An empty input gives a one-element array holding Nothing rather than an empty array. The
        ' same shape comes back when every font is hidden.
        Assert.Equal(1, none.Length)
        Assert.Null(none(0))
        Assert.Equal(New String() {FontFamily.GenericSerif.Name, FontFamily.GenericSansSerif.Name},
                     GetRegularFont(New FontFamily() {FontFamily.GenericSerif, FontFamily.GenericSansSerif}))

        ' FontList.dat holds one hidden name per line. GetUsableFont drops those names and keeps
        ' the rest in order.
        File.WriteAllText(FontListPath, "Beta" & vbCrLf & "Delta" & vbCrLf)
        Assert.Equal(New String() {"Alpha", "Gamma"}, GetUsableFont(New String() {"Alpha", "Beta", "Gamma", "Delta"}))
        Dim allHidden As String() = GetUsableFont(New String() {"Beta", "Delta"})
        Assert.Equal(1, allHidden.Length)
        Assert.Null(allHidden(0))
    End Sub

    <Fact>
    Public Sub ListsTheVisibleFontsWithTheSampleTextInEachRow()
        ' Hiding the longer of two nested names shows that hidden names match whole names: the
        ' shorter name it contains stays listed.
        Dim hidden As String = NestedFonts()(0)
        Fresh(hidden & vbCrLf)
        Using frm As frmMain = StartMain()
            Assert.Equal(Installed().Where(Function(n) n <> hidden), strFontName)
            Assert.Contains(NestedFonts()(1), strFontName)
            Assert.Equal(strFontName(0), ucvFont(0).txtFontName.Text)
            Assert.Equal(strFontName(9), ucvFont(9).txtFontName.Text)
            ' With ten rows per page, 25 fonts give (25 - 1) \ 10 + 1 = 3 pages, 20 fonts give 2
            ' and 30 give 3.
            Assert.Equal("1 / " & ((strFontName.Length - 1) \ 10 + 1), frm.tslblPage.Text)

            ' Items(0) of the info toolbar is the sample-text box and Items(1) the font-size box.
            ' Each change reaches every row.
            DirectCast(frm.tsInfo.Items(0), ToolStripRichTextBox).Text = "Abc"
            For i As Integer = 0 To 9
                Assert.Equal("Abc", ucvFont(i).txtFontText.Text)
                ' Each row draws the sample text in its own font at the default size of 11.
                Assert.Equal(New Font(strFontName(i), 11).Name, ucvFont(i).txtFontText.Font.Name)
            Next

            DirectCast(frm.tsInfo.Items(1), ToolStripNumericUpDown).Value = 20
            Assert.Equal(20, ucvFont(0).txtFontText.Font.Size)
            Assert.Equal(20, FONT_VIEWER.My.Settings.FontSize)
        End Using
    End Sub

    <Fact>
    Public Sub PagingButtonsMoveBetweenPagesAndStopAtTheEnds()
        Fresh()
        Using frm As frmMain = StartMain()
            Dim pages As Integer = (strFontName.Length - 1) \ 10 + 1
            Assert.True(pages > 1)
            ' Previous on the first page and Next on the last leave the page unchanged.
            frm.tsbtnPrevPage.PerformClick()
            Assert.Equal("1 / " & pages, frm.tslblPage.Text)
            frm.tsbtnNextPage.PerformClick()
            Assert.Equal("2 / " & pages, frm.tslblPage.Text)
            Assert.Equal(strFontName(10), ucvFont(0).txtFontName.Text)
            frm.tsbtnLastPage.PerformClick()
            frm.tsbtnNextPage.PerformClick()
            Assert.Equal(pages & " / " & pages, frm.tslblPage.Text)
            ' The test assumes the last page is not full, so its rows past the final font are
            ' blank and their hide buttons disabled.
            Assert.Equal("", ucvFont(9).txtFontName.Text)
            Assert.False(ucvFont(9).btnView.Enabled)
            frm.tsbtnTopPage.PerformClick()
            Assert.Equal("1 / " & pages, frm.tslblPage.Text)
            Assert.Equal(strFontName(0), ucvFont(0).txtFontName.Text)

            ' More views per page while on the last page: the page moves back to the new last page.
            frm.tsbtnLastPage.PerformClick()
            Answer(Function(f) TypeOf f Is dlgSetup,
                   Sub(f)
                       DirectCast(f, dlgSetup).udViewCount.Value = 50
                       DirectCast(f, dlgSetup).btnOK.PerformClick()
                   End Sub)
            frm.tsbtnSetup.PerformClick()
            frm.tsbtnNextPage.PerformClick()
            ' With 50 rows, 120 fonts give (120 - 1) \ 50 + 1 = 3 pages, and the last page starts
            ' at font (3 - 1) * 50 = 100.
            Dim fewer As Integer = (strFontName.Length - 1) \ 50 + 1
            Assert.Equal(fewer & " / " & fewer, frm.tslblPage.Text)
            Assert.Equal(strFontName((fewer - 1) * 50), ucvFont(0).txtFontName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HidingAFontDropsItMovesTheRestUpAndKeepsThePageInRange()
        Dim fonts As String() = Installed()
        Fresh()
        ' One row fewer than there are fonts makes two pages, the second holding only the last
        ' font.
        FONT_VIEWER.My.Settings.ViewCount = fonts.Length - 1
        Using frm As frmMain = StartMain()
            ' Cancel on the deletion confirmation keeps the font, so the list and the file stay
            ' unchanged.
            AnswerMessage("消去確認", DialogResult.Cancel)
            ucvFont(0).btnView.PerformClick()
            Assert.Equal(fonts.Length, strFontName.Length)
            Assert.Equal("", File.ReadAllText(FontListPath))

            frm.tsbtnLastPage.PerformClick()
            Dim last As String = ucvFont(0).txtFontName.Text
            AnswerMessage("消去確認", DialogResult.OK)
            ucvFont(0).btnView.PerformClick()
            ' Hiding the only font on page 2 leaves fonts.Length - 1 fonts, which fit on one page,
            ' so the page falls back to 1.
            Assert.Equal("1 / 1", frm.tslblPage.Text)
            Assert.Equal(1, intPage)
            Assert.Equal(last & vbCrLf, File.ReadAllText(FontListPath))

            ' Hiding row 1 moves the font at index 2 up into that row.
            Dim second As String = strFontName(2)
            AnswerMessage("消去確認", DialogResult.OK)
            ucvFont(1).btnView.PerformClick()
            Assert.Equal(fonts.Length - 2, strFontName.Length)
            Assert.Equal(second, ucvFont(1).txtFontName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SplitterAndWindowSizeAreSharedAndSaved()
        Fresh()
        Using frm As frmMain = StartMain()
            ' Moving one row's splitter moves every row's splitter and saves the distance.
            ucvFont(0).scView.SplitterDistance = 150
            For Each ucv As ucView In ucvFont
                Assert.Equal(150, ucv.scView.SplitterDistance)
            Next
            Assert.Equal(150, FONT_VIEWER.My.Settings.SplitterDistance)

            frm.Width = 640
            frm.Height = 480
            ' Setting Width and Height raises no ResizeEnd, so the protected OnResizeEnd is
            ' invoked by reflection to make the form save its size.
            GetType(Form).GetMethod("OnResizeEnd", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, New Object() {EventArgs.Empty})
            Assert.Equal(640, FONT_VIEWER.My.Settings.FormWidth)
            Assert.Equal(480, FONT_VIEWER.My.Settings.FormHeight)
        End Using
    End Sub

    <Fact>
    Public Sub HelpHandsTheHelpPageToTheBrowser()
        ' A shell script, set as BROWSER, writes the URL it is given into a file beside it.
        Dim browser As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim opened As String = browser & ".url"
        File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & opened & """" & vbLf)
        Process.Start("chmod", "+x " & browser).WaitForExit()
        Environment.SetEnvironmentVariable("BROWSER", browser)
        Fresh()
        Using frm As frmMain = StartMain()
            Dim shown As Boolean = False
            ' Any other visible form means Help raised a dialog instead of handing the page over.
            ' Disposing the timer after the click ends the watch.
            Using t As Timer = Answer(Function(f) f IsNot frm, Sub(f)
                                                                  shown = True
                                                                  f.DialogResult = DialogResult.OK
                                                              End Sub)
                frm.tsbtnHelp.PerformClick()
            End Using
            Dim waited As Integer = 0
            ' The script runs in its own process, so the test polls for the file for up to about
            ' ten seconds: 100 waits of 100 ms.
            While Not File.Exists(opened) And waited < 100
                Threading.Thread.Sleep(100)
                waited += 1
            End While
            Assert.False(shown)
            Assert.Equal("http://www.fonthelp.example/FV/Help/Help.html" & vbLf, File.ReadAllText(opened))
        End Using
    End Sub

End Class
