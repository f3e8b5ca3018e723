Imports System.IO

Public Class SetupTests

    <Fact>
    Public Sub AboutTabShowsProductInformationAndOffersRegistrationWhileNoKeyIsHeld()
        Fresh()
        FONT_VIEWER.My.Settings.UserID = GetID("U")
        Dim licenceShown As Boolean = False
        Using dlg As New dlgSetup
            ' Show rather than ShowDialog keeps the dialog modeless, so the test can inspect it
            ' and click it directly.
            dlg.Show()
            dlg.tcSetup.SelectedTab = dlg.tpAbout
            Assert.Equal("FONT VIEWER", dlg.lblProductName.Text)
            Assert.Equal("Ver.  1.00", dlg.lblVersion.Text)
            Assert.Equal("Copyright(C) 2009 Sample Studio", dlg.lblCopyright.Text)
            Assert.Equal("Sample Studio", dlg.lblCompanyName.Text)
            Assert.Equal("http://www.vendor.example/", dlg.txtURL.Text)
            Assert.Equal(FONT_VIEWER.My.Settings.UserID, dlg.txtUserID.Text)
            ' With no key held, the expanded entry button and ID box are disabled, and only user
            ' entry is offered.
            Assert.False(dlg.btnExpandedEntry.Enabled)
            Assert.False(dlg.txtExpandedID.Enabled)
            Assert.True(dlg.btnUserEntry.Enabled)
            ' User entry opens the licence dialog modally. The answer confirms it with an empty
            ' key so the click returns.
            Answer(Function(f) TypeOf f Is dlgLicenceKey,
                   Sub(f)
                       licenceShown = True
                       DirectCast(f, dlgLicenceKey).btnOk.PerformClick()
                   End Sub)
            dlg.btnUserEntry.PerformClick()
        End Using
        Assert.True(licenceShown)

        ' With a key stored, the user entry button is disabled on load.
        FONT_VIEWER.My.Settings.UserKey = "held"
        Using dlg As New dlgSetup
            dlg.Show()
            Assert.False(dlg.btnUserEntry.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub OkSavesViewAndHiddenFontsAndRebuildsTheMainWindowWithItsToolbar()
        ' The hidden font is the longer of a nested pair, so unchecking it must not also hide the
        ' shorter name it contains.
        Dim hidden As String = NestedFonts()(0)
        Dim shorter As String = NestedFonts()(1)
        Fresh()
        Using frm As frmMain = StartMain()
            ' A sample text wider than the box keeps the toolbar's layout.
            frm.tsInfo.Items(0).Text = New String("W"c, 60)
            Answer(Function(f) TypeOf f Is dlgSetup,
                   Sub(f)
                       Dim dlg As dlgSetup = DirectCast(f, dlgSetup)
                       dlg.udViewCount.Value = 20
                       dlg.chkTopMost.Checked = True
                       ' In the font list, a checked item is shown and an unchecked one is hidden.
                       dlg.clbFont.SetItemChecked(dlg.clbFont.Items.IndexOf(hidden), False)
                       dlg.btnOK.PerformClick()
                   End Sub)
            frm.tsbtnSetup.PerformClick()
            Assert.Equal(20, FONT_VIEWER.My.Settings.ViewCount)
            Assert.True(FONT_VIEWER.My.Settings.TopMost)
            ' TopMost applies to the open main window at once, not only to the setting.
            Assert.True(frm.TopMost)
            Assert.Equal(hidden & vbCrLf, File.ReadAllText(FontListPath))
            ' The rows are rebuilt to the new count of 20.
            Assert.Equal(20, ucvFont.Count)
            Assert.DoesNotContain(hidden, strFontName)
            Assert.Contains(shorter, strFontName)
            ' A new setup dialog reflects the saved list: the hidden font is unchecked and the
            ' shorter name checked.
            Using dlg As New dlgSetup
                dlg.Show()
                Assert.False(dlg.clbFont.GetItemChecked(dlg.clbFont.Items.IndexOf(hidden)))
                Assert.True(dlg.clbFont.GetItemChecked(dlg.clbFont.Items.IndexOf(shorter)))
            End Using
            Assert.Equal(strFontName(1), ucvFont(1).txtFontName.Text)

            Dim text As Control = DirectCast(frm.tsInfo.Items(0), ToolStripRichTextBox).Control
            Dim size As Control = DirectCast(frm.tsInfo.Items(1), ToolStripNumericUpDown).Control
            Assert.Same(frm.tsInfo, text.Parent)
            Assert.Same(frm.tsInfo, size.Parent)
            ' After the rebuild, the toolbar's text and size boxes are back on tsInfo at 200 and
            ' 40 pixels, despite the 60-character sample text set before.
            Assert.Equal(200, text.Width)
            Assert.Equal(40, size.Width)
            ' One text change redraws the rows once: the status text is set and cleared once.
            Dim statusChanges As Integer = 0
            AddHandler frm.tslblInfo.TextChanged, Sub() statusChanges += 1
            text.Text = "Abc"
            Assert.Equal(2, statusChanges)

            ucvFont(0).scView.SplitterDistance = 120
            ' The splitter link survives the rebuild: row 0's distance reaches the last of the 20
            ' new rows.
            Assert.Equal(120, ucvFont(19).scView.SplitterDistance)
        End Using
    End Sub

    <Fact>
    Public Sub HideAllShowAllAndCancel()
        Fresh()
        Using frm As frmMain = StartMain()
            ' press opens setup from the toolbar, clicks a font-tab button by name and closes the
            ' dialog with the named button.
            Dim press = Sub(button As String, close As String)
                            Answer(Function(f) TypeOf f Is dlgSetup,
                                   Sub(f)
                                       Dim dlg As dlgSetup = DirectCast(f, dlgSetup)
                                       dlg.tcSetup.SelectedTab = dlg.tpFont
                                       DirectCast(dlg.tpFont.Controls(button), Button).PerformClick()
                                       DirectCast(dlg.Controls(close), Button).PerformClick()
                                   End Sub)
                            frm.tsbtnSetup.PerformClick()
                        End Sub
            press("btnFontAllNotCheck", "btnOK")
            ' With all fonts hidden, the name list is the one-element Nothing array and there is a
            ' single empty page.
            Assert.Null(strFontName(0))
            Assert.Equal("1 / 1", frm.tslblPage.Text)
            Assert.Equal("", ucvFont(0).txtFontName.Text)
            Dim allHidden As String = File.ReadAllText(FontListPath)
            ' Hide all writes the regular font names to FontList.dat, each followed by a line
            ' break.
            Assert.Contains(GetRegularFont(GetAllFont())(0) & vbCrLf, allHidden)

            FONT_VIEWER.My.Settings.ViewCount = 10
            ' Cancel discards Show all, so the file and the empty list stay as they were.
            press("btnFontAllCheck", "btnCancel")
            Assert.Equal(allHidden, File.ReadAllText(FontListPath))
            Assert.Null(strFontName(0))

            ' Show all with OK empties the file and restores the full regular list in order.
            press("btnFontAllCheck", "btnOK")
            Assert.Equal("", File.ReadAllText(FontListPath))
            Assert.Equal(GetRegularFont(GetAllFont()), strFontName)
        End Using
    End Sub

    <Fact>
    Public Sub PageSetupSavesPaperOrientationAndMargins()
        Fresh()
        ' The document and the saved settings both start landscape, with margins of 100 and 40.
        ' The assertions can then tell what the page setup wrote back.
        pdDocument.DefaultPageSettings.Landscape = True
        pdDocument.DefaultPageSettings.Margins = New Printing.Margins(100, 100, 100, 100)
        FONT_VIEWER.My.Settings.PrintLandscape = True
        FONT_VIEWER.My.Settings.PrintLeftMargin = 40
        Using dlg As New dlgSetup
            dlg.Show()
            dlg.tcSetup.SelectedTab = dlg.tpPrint
            ' The page setup dialog is told apart from the setup dialog by its Portrait option.
            Answer(Function(f) f IsNot dlg AndAlso Find(Of RadioButton)(f, "Portrait") IsNot Nothing,
                   Sub(f)
                       Find(Of RadioButton)(f, "Portrait").Checked = True
                       Find(Of Button)(f, "OK").PerformClick()
                   End Sub)
            dlg.btnSetupPrint.PerformClick()
        End Using
        Assert.False(FONT_VIEWER.My.Settings.PrintLandscape)
        Assert.False(pdDocument.DefaultPageSettings.Landscape)
        Assert.Equal(pdDocument.DefaultPageSettings.Margins.Left, FONT_VIEWER.My.Settings.PrintLeftMargin)
        ' The saved left margin is the document's own, within 98 to 100 of the 100 set above, not
        ' the 40 stored before.
        Assert.InRange(FONT_VIEWER.My.Settings.PrintLeftMargin, 98, 100)
        ' The paper kind is saved as the integer value of its PaperKind.
        Assert.Equal(CInt(pdDocument.DefaultPageSettings.PaperSize.Kind), FONT_VIEWER.My.Settings.PrintKind)
    End Sub

End Class
