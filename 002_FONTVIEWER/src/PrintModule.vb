' Printing helpers that work from the page's Graphics in a PrintPageEventArgs. GetPrtMargin asks
' GDI for the printer's physical offsets and sizes and turns them into paper size and unprintable
' margins in millimetres. GetFont shrinks a font until text fits a cell. CheckPrinter warns when
' no printer is set, judging by the printer name in pdDocument's settings.
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Module PrintModule
    <DllImport("gdi32.dll", CharSet:=CharSet.Auto)> _
    Public Function GetDeviceCaps(ByVal Phdc As IntPtr, ByVal cIndex As Integer) As Integer
    End Function

    ''' <summary>
    ''' Of these layout values, only CellInnerMargin is used here, as padding on each side of a cell
    ''' in GetFont.
    ''' </summary>
    Public Const FontType As String = "Arial"
    Public Const FontBaseSize As Single = 10
    Public Const CellHeightPer As Single = 1.5
    Public Const CellInnerMargin As Single = 3.0
    Public pdDocument As New PrintDocument()
    Public CurrentPage As Integer
    Public Const InfoRowCount As Integer = 1
    Public Const TitlePower As Single = 1.2

    Public PreviewFlag As Boolean = True

    Public FontTextFontSize As Single
    Public FontNameFontSize As Single

    ''' <summary>
    ''' Device-capability indices passed to GetDeviceCaps.
    ''' </summary>
    Public Const PHYSICALOFFSETX As Integer = 112
    Public Const PHYSICALOFFSETY As Integer = 113
    Public Const PHYSICALWIDTH As Integer = 110
    Public Const PHYSICALHEIGHT As Integer = 111
    Public Const HORZRES As Integer = 8
    Public Const VERTRES As Integer = 10
    Public Const HORZSIZE As Integer = 4
    Public Const VERTSIZE As Integer = 6

    Structure PrintMargin
        Public Top As Integer
        Public Left As Integer
        Public Right As Integer
        Public Bottom As Integer
        Public PaperWidth As Integer
        Public PaperHeight As Integer
    End Structure


    Public Function GetPrtMargin(ByVal pe As PrintPageEventArgs) As PrintMargin

        Dim ms As New PrintMargin

        ' pe.Graphics stays locked for GDI use until ReleaseHdc below, so nothing may draw on it
        ' in between.
        Dim Hdc As IntPtr = pe.Graphics.GetHdc
        Dim printableHeightMm As Integer
        Dim printableHeightPixels As Integer
        Dim physicalPaperWidth As Integer
        Dim physicalPaperHeight As Integer

        Dim printableWidthMm As Integer = GetDeviceCaps(Hdc, HORZSIZE)
        Dim printableWidthPixels As Integer = GetDeviceCaps(Hdc, HORZRES)
        printableHeightMm = GetDeviceCaps(Hdc, VERTSIZE)
        printableHeightPixels = GetDeviceCaps(Hdc, VERTRES)
        ' Size indices give millimetres and resolution indices give pixels, so this is pixels per
        ' millimetre; for example, 4800 px over 200 mm gives 24.
        Dim pixelsPerMmX As Single = CType(printableWidthPixels / printableWidthMm, Single)
        Dim pixelsPerMmY As Single = CType(printableHeightPixels / printableHeightMm, Single)
        ms.Left = GetDeviceCaps(Hdc, PHYSICALOFFSETX)
        ms.Top = GetDeviceCaps(Hdc, PHYSICALOFFSETY)
        ' Offsets arrive in pixels and are turned into whole millimetres.
        ms.Left = CType(ms.Left / pixelsPerMmX, Integer)
        ms.Top = CType(ms.Top / pixelsPerMmY, Integer)
        physicalPaperWidth = GetDeviceCaps(Hdc, PHYSICALWIDTH)
        physicalPaperHeight = GetDeviceCaps(Hdc, PHYSICALHEIGHT)
        ms.PaperWidth = CType(physicalPaperWidth / pixelsPerMmX, Integer)
        ms.PaperHeight = CType(physicalPaperHeight / pixelsPerMmY, Integer)
        ' The right margin is the paper left over after the left offset and the printable width;
        ' for example, 210 − 4 − 200 = 6 mm.
        ms.Right = ms.PaperWidth - ms.Left - printableWidthMm
        ms.Bottom = ms.PaperHeight - ms.Top - printableHeightMm
        pe.Graphics.ReleaseHdc(Hdc)

        GetPrtMargin = ms

    End Function

    Public Function GetFont(ByVal e As PrintPageEventArgs, ByVal pString As String, ByVal fnt As Font, ByVal Width As Single) As Font
        Dim fntBuff As Font = fnt
        ' Steps down 0.1 pt at a time until the text plus CellInnerMargin on both sides fits
        ' Width.
        Do While Width < e.Graphics.MeasureString(pString, fntBuff).Width + (CellInnerMargin * 2)
            If fntBuff.Size - 0.1 < 0 Then Exit Do
            ' Only the family name and size carry over, so the style falls back to regular.
            Dim fntNext As New Font(fntBuff.Name, CType(fntBuff.Size - 0.1, Single))
            ' Each smaller font made here frees the one before it; the caller's font stays.
            If fntBuff IsNot fnt Then fntBuff.Dispose()
            fntBuff = fntNext
        Loop
        ' The result is either fnt itself or a new font that the caller must dispose.
        Return fntBuff
    End Function

    Public Function CheckPrinter() As Boolean
        'プリンタが見つからない場合
        If pdDocument.PrinterSettings.PrinterName = "既定のプリンタが設定されていません。" Then
            MessageBox.Show("プリンタがインストールされていません。", "エラー", _
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            Return True
        End If
    End Function

End Module
