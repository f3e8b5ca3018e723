Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a user would: answers the modal dialogs that the code under test
''' opens, and gives each test a fresh application folder state.
''' </summary>
Module UI

    Sub New()
        ' Mono keeps user settings under XDG_DATA_HOME: each run starts as a new user, so no
        ' value saved by an earlier run is read back.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()))
        ' Mono reads no App.config for the settings of a test host, and its Save turns a string
        ' setting never read into "": reading those that App.config holds keeps their defaults.
        Dim fromAppConfig As String = FONT_VIEWER.My.Settings.URL & FONT_VIEWER.My.Settings.SoftwareID
    End Sub

    Public ReadOnly Property FontListPath As String
        Get
            Return Path.Combine(Application.StartupPath, "FontList.dat")
        End Get
    End Property

    ''' <summary>Settings as at the first start, with the given fonts hidden in FontList.dat.</summary>
    Public Sub Fresh(Optional ByVal hidden As String = "")
        File.WriteAllText(FontListPath, hidden)
        intPage = 1
        pdDocument = New Printing.PrintDocument()
        FONT_VIEWER.My.Settings.UserID = ""
        FONT_VIEWER.My.Settings.UserKey = ""
        FONT_VIEWER.My.Settings.ExpandedID = ""
        FONT_VIEWER.My.Settings.ExpandedKey = ""
        FONT_VIEWER.My.Settings.ViewCount = 10
        FONT_VIEWER.My.Settings.FontSize = 11
        FONT_VIEWER.My.Settings.SplitterDistance = 260
        FONT_VIEWER.My.Settings.TopMost = False
        FONT_VIEWER.My.Settings.PrintKind = 9
        FONT_VIEWER.My.Settings.PrintLandscape = True
        FONT_VIEWER.My.Settings.PrintLeftMargin = 40
    End Sub

    ''' <summary>
    ''' An installed font listed once whose name holds another installed font's name, as in
    ''' "Nimbus Sans Narrow" and "Nimbus Sans", followed by that shorter name.
    ''' </summary>
    Public Function NestedFonts() As String()
        Dim fonts As String() = GetRegularFont(GetAllFont())
        Dim longer As String = fonts.First(Function(n) fonts.Count(Function(m) m = n) = 1 AndAlso fonts.Any(Function(m) m <> n AndAlso n.Contains(m)))
        Return New String() {longer, fonts.First(Function(m) m <> longer AndAlso longer.Contains(m))}
    End Function

    ''' <summary>
    ''' Runs act on the first shown form that fits, from a timer, so that a modal dialog opened by
    ''' the code under test is answered while that code waits for it.
    ''' </summary>
    Public Function Answer(ByVal fits As Func(Of Form, Boolean), ByVal act As Action(Of Form)) As Timer
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Visible AndAlso fits(f) Then
                                       t.Dispose()
                                       act(f)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>Answers the next message box with the given caption.</summary>
    Public Sub AnswerMessage(ByVal caption As String, ByVal result As DialogResult)
        Answer(Function(f) f.Text = caption, Sub(f) f.DialogResult = result)
    End Sub

    ''' <summary>
    ''' Shows the main window as the program starts it: the licence dialog that opens is read by
    ''' read, if given, and answered with OK and the key left empty.
    ''' </summary>
    Public Function StartMain(Optional ByVal read As Action(Of dlgLicenceKey) = Nothing) As frmMain
        Answer(Function(f) TypeOf f Is dlgLicenceKey,
               Sub(f)
                   Dim dlg As dlgLicenceKey = DirectCast(f, dlgLicenceKey)
                   If read IsNot Nothing Then read(dlg)
                   dlg.btnOk.PerformClick()
               End Sub)
        Dim frm As New frmMain
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>The control of a Mono dialog that shows the given text.</summary>
    Public Function Find(Of T As Control)(ByVal parent As Control, ByVal text As String) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso c.Text.Replace("&", "") = text Then Return DirectCast(c, T)
            Dim inner As T = Find(Of T)(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

End Module
