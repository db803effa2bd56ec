Imports System.Drawing.Printing

Public Class PrintTests
    ''' <summary>
    ''' One run of PrintDocument1, on a preview controller, started again after the run before as the
    ''' print button of the preview window does: for each page, 1 for a window plate (more Cyan than
    ''' Navy), -1 for a chart (the Navy disc), 0 if blank.
    ''' </summary>
    Private Function PageKinds(ByVal f As Form1, ByVal m As Melleno) As Integer()
        Dim c As New PreviewPrintController()
        f.PrintDocument1.PrintController = c
        f.PrintDocument1.Print()
        Dim pages = c.GetPreviewPageInfo().Select(Function(p) New Bitmap(p.Image))
        Return pages.Select(Function(b) Math.Sign(CountIn(b, m.zahyo, Color.Cyan, 0, 10000) - CountIn(b, m.zahyo, Color.Navy, 0, 10000))).ToArray()
    End Function

    <Fact>
    Public Sub AllPagesGiveTheFourPlatesAndARangeOnlyItsPages()
        Dim f As Form1 = Start()
        Dim m As Melleno = CType(Field(f, "myMelleno"), Melleno)
        Dim zoom As Single = m.zoom
        Assert.Equal({-1, 1, -1, 1}, PageKinds(f, m))
        Assert.Equal({-1, 1, -1, 1}, PageKinds(f, m))
        f.PrintDocument1.PrinterSettings.PrintRange = PrintRange.SomePages
        f.PrintDocument1.PrinterSettings.FromPage = 2
        f.PrintDocument1.PrinterSettings.ToPage = 3
        Assert.Equal({1, -1}, PageKinds(f, m))
        Assert.Equal(zoom, m.zoom)
    End Sub
End Class
