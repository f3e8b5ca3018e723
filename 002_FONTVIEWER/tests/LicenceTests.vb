Imports System.IO

Public Class LicenceTests

    <Fact>
    Public Sub FirstStartWritesFilesAndOkWithoutKeyOpensMainWindow()
        Fresh()
        ' With the hidden-font list deleted, the first start recreates it empty, as checked after
        ' the window closes.
        File.Delete(FontListPath)
        Dim days As String = ""
        Using frm As frmMain = StartMain(Sub(dlg) days = dlg.lblSentence4.Text)
            ' StartMain's answer reads the licence dialog before pressing OK with no key. On a
            ' fresh user ID the label says 30 days are left.
            Assert.Contains("あと 30 日", days)
            Assert.False(frm.IsDisposed)
            Assert.True(frm.Visible)
        End Using
        Assert.Equal("", File.ReadAllText(FontListPath))
        ' The user ID made at first start begins with the encoded software code, followed by the
        ' encoded user type.
        Assert.Equal("40", ConvertIDtoSoftware(FONT_VIEWER.My.Settings.UserID.Substring(0, 2)))
        Assert.Equal("U", ConvertIDtoType(FONT_VIEWER.My.Settings.UserID.Substring(2, 1)))
    End Sub

    <Fact>
    Public Sub WrongKeyShowsErrorAndKeepsDialogOpenWithKeySelected()
        Fresh()
        FONT_VIEWER.My.Settings.UserID = GetID("U")
        Dim errorShown As Boolean = False
        Dim stillOpen As Boolean = False
        Dim selected As String = ""
        Using dlg As New dlgLicenceKey
            Answer(Function(f) f Is dlg,
                   Sub(f)
                       ' The inner answer is set up from inside the outer one so that it catches
                       ' the error box raised by the OK click that follows.
                       Answer(Function(m) m.Text = "エラー",
                              Sub(m)
                                  errorShown = True
                                  m.DialogResult = DialogResult.OK
                              End Sub)
                       dlg.txtLicenceKey.Text = "ABCDEFGHIJKLM"
                       dlg.btnOk.PerformClick()
                       stillOpen = dlg.Visible
                       selected = dlg.txtLicenceKey.SelectedText
                       ' The dialog stayed open after the bad key, so Abort is needed to close it
                       ' and let ShowDialog return.
                       dlg.DialogResult = DialogResult.Abort
                   End Sub)
            Assert.Equal(DialogResult.Abort, dlg.ShowDialog())
        End Using
        Assert.True(errorShown)
        Assert.True(stillOpen)
        Assert.Equal("ABCDEFGHIJKLM", selected)
        Assert.Equal("", FONT_VIEWER.My.Settings.UserKey)
    End Sub

    <Fact>
    Public Sub ExpiredTrialWithoutKeyClosesTheProgram()
        Fresh()
        ' An ID built from the codecs with a date 31 days back puts the trial past its 30 days.
        FONT_VIEWER.My.Settings.UserID = ConvertSoftwaretoID("40") & ConvertTypetoID("U") & ConvertDatetoID(Now.AddDays(-31).ToString())
        Dim text As String = ""
        Dim frm As frmMain = StartMain(Sub(dlg) text = dlg.lblSentence3.Text)
        Assert.Contains("ユーザー登録期限が過ぎました", text)
        ' Without a key, the start itself disposes the main window.
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub KeyThatDoesNotMatchTheIdIsRefusedAndCleared()
        Fresh()
        FONT_VIEWER.My.Settings.UserID = GetID("U")
        FONT_VIEWER.My.Settings.UserKey = "ABCDEFGHIJKLM"
        ' A key that does not fit the ID is refused and wiped from the settings, so the check for
        ' type S then finds no key.
        Assert.False(KeyCheck("U"))
        Assert.Equal("", FONT_VIEWER.My.Settings.UserKey)
        Assert.False(KeyCheck("S"))
    End Sub

End Class
