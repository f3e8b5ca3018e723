/*
 * Stand-in for gdi32.dll's GetDeviceCaps, which Windows has and Mono lacks (Mono maps gdi32 to
 * libgdiplus, which has no such entry). It answers as one plain printer device: A4 paper at
 * 600 dpi with an unprintable edge of 100 pixels on each side. setup.sh builds it and points
 * Mono's DllImport of "gdi32.dll" at it.
 */
enum { HORZSIZE = 4, VERTSIZE = 6, HORZRES = 8, VERTRES = 10,
       PHYSICALWIDTH = 110, PHYSICALHEIGHT = 111, PHYSICALOFFSETX = 112, PHYSICALOFFSETY = 113 };

static const double DPI = 600.0, MM_PER_INCH = 25.4;
static const int EDGE = 100;

static int paper_width(void) { return (int)(210 / MM_PER_INCH * DPI + 0.5); }
static int paper_height(void) { return (int)(297 / MM_PER_INCH * DPI + 0.5); }
static int to_mm(int pixels) { return (int)(pixels / DPI * MM_PER_INCH + 0.5); }

int GetDeviceCaps(void *hdc, int index)
{
    (void)hdc;
    switch (index) {
    case HORZRES: return paper_width() - 2 * EDGE;
    case VERTRES: return paper_height() - 2 * EDGE;
    case HORZSIZE: return to_mm(paper_width() - 2 * EDGE);
    case VERTSIZE: return to_mm(paper_height() - 2 * EDGE);
    case PHYSICALWIDTH: return paper_width();
    case PHYSICALHEIGHT: return paper_height();
    case PHYSICALOFFSETX:
    case PHYSICALOFFSETY: return EDGE;
    default: return 0;
    }
}
