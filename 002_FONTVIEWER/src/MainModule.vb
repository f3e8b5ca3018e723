''' <summary>
''' Lists installed font families, keeps the names of those offering a regular style, then removes
''' any name found as a whole line in FontList.dat beside the program. The functions chain by type:
''' GetAllFont's families feed GetRegularFont, whose names feed GetUsableFont.
''' </summary>
Module MainModule

    Public strFontName() As String
    Public ucvFont As New List(Of ucView)

    Public intPage As Integer = 1

    Public Function GetAllFont() As FontFamily()
        Dim ifc As Text.InstalledFontCollection = New Text.InstalledFontCollection
        Return ifc.Families
    End Function

    Public Function GetRegularFont(ByVal Families As FontFamily()) As String()
        ' Starting with one slot means that when nothing matches, the result is a single Nothing
        ' element, not an empty array.
        Dim strRegFont(0) As String
        Dim intCount As Integer = 0

        For Each ff As FontFamily In Families
            If ff.IsStyleAvailable(FontStyle.Regular) = False Then Continue For
            ReDim Preserve strRegFont(intCount)
            strRegFont(intCount) = ff.Name
            intCount += 1
        Next

        Return strRegFont
    End Function

    Public Function GetUsableFont(ByVal strFont() As String) As String()

        ' Throws when FontList.dat is missing, and lines must end in CRLF for names to match.
        Dim FontListText As String = System.IO.File.ReadAllText(System.Windows.Forms.Application.StartupPath & "\FontList.dat")
        Dim strOKFont(0) As String
        Dim intCount As Integer = 0

        For Each strText As String In strFont
            ' A name is dropped only when a whole line of FontList.dat holds it.
            If Array.IndexOf(Split(FontListText, vbCrLf), strText) >= 0 Then Continue For
            ReDim Preserve strOKFont(intCount)
            strOKFont(intCount) = strText
            intCount += 1
        Next

        Return strOKFont
    End Function

    Public dlgPrint As PrintDialog

End Module
