Public Class SetupTests

    <Fact>
    Public Sub AboutTabShowsProductInformationAndOffersRegistrationWhileNoKeyIsHeld()
        Fresh()
        FONT_VIEWER.My.Settings.UserID = GetID("U")
        Dim licenceShown As Boolean = False
        Using dlg As New dlgSetup
            dlg.Show()
            dlg.tcSetup.SelectedTab = dlg.tpAbout
            Assert.Equal("FONT VIEWER", dlg.lblProductName.Text)
            Assert.Equal("Ver.  1.00", dlg.lblVersion.Text)
            Assert.Equal("Copyright(C) 2009 Sample Studio", dlg.lblCopyright.Text)
            Assert.Equal("Sample Studio", dlg.lblCompanyName.Text)
            Assert.Equal("http://www.vendor.example/", dlg.txtURL.Text)
            Assert.Equal(FONT_VIEWER.My.Settings.UserID, dlg.txtUserID.Text)
            Assert.False(dlg.btnExpandedEntry.Enabled)
            Assert.False(dlg.txtExpandedID.Enabled)
            Assert.True(dlg.btnUserEntry.Enabled)
            Answer(Function(f) TypeOf f Is dlgLicenceKey,
                   Sub(f)
                       licenceShown = True
                       DirectCast(f, dlgLicenceKey).btnOk.PerformClick()
                   End Sub)
            dlg.btnUserEntry.PerformClick()
        End Using
        Assert.True(licenceShown)

        FONT_VIEWER.My.Settings.UserKey = "held"
        Using dlg As New dlgSetup
            dlg.Show()
            Assert.False(dlg.btnUserEntry.Enabled)
        End Using
    End Sub

End Class
