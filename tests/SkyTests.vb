''' <summary>
''' SkyTests paints single layers of the chart from Chart() onto black 800 × 800 bitmaps and checks
''' pixels at the places the grid projects catalogue stars to, looked up by HR number. Each test
''' sets a layer's colour or width and draws it with draw(True, g, 1). It then compares ARGB values
''' or counts lit pixels. Star positions come from At, so the tests pass only while zahyo.toMelleno
''' agrees with where each layer paints.
''' </summary>
Public Class SkyTests
    Private Function Paint(ByVal part As Action(Of Graphics)) As Bitmap
        Dim bmp As New Bitmap(800, 800)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.Black)
            part(g)
        End Using
        Return bmp
    End Function

    Private Function At(ByVal m As Melleno, ByVal hr As Integer) As Point
        ' CInt rounds half to even, so a projected X of 412.5 maps to pixel 412.
        Dim p As PointF = m.zahyo.toMelleno(m.seizu.koses(hr).sekkeiSekii)
        Return New Point(CInt(p.X), CInt(p.Y))
    End Function

    <Fact>
    Public Sub VegaIsPaintedWhereTheGridPutsItUpToTheMagnitudeLimitAndInItsSpectralColour()
        Dim m As Melleno = Chart()
        Dim k As Koses = m.seizu.koses
        k.color = Color.Yellow : k.width = 10 : k.minTokyu = 6
        Dim vega As Point = At(m, 7001)
        Assert.Equal(18.6156, k(7001).sekkeiSekii.sekkeiJi, 3)
        Assert.Equal(Color.Yellow.ToArgb(), Paint(Sub(g) k.draw(True, g, 1)).GetPixel(vega.X, vega.Y).ToArgb())
        k.showSpectrum = True
        Dim bmp As Bitmap = Paint(Sub(g) k.draw(True, g, 1))
        ' With showSpectrum on, the spectral colour replaces k.color, so Vega reads white and
        ' Capella takes the "G" colour.
        Assert.Equal(Color.White.ToArgb(), bmp.GetPixel(vega.X, vega.Y).ToArgb())
        Dim capella As Point = At(m, 1708)
        Assert.Equal(k.spectrumColor("G").ToArgb(), bmp.GetPixel(capella.X, capella.Y).ToArgb())
        ' A limit of -1 leaves Vega's pixel black, so the limit leaves Vega out.
        k.minTokyu = -1
        Assert.Equal(Color.Black.ToArgb(), Paint(Sub(g) k.draw(True, g, 1)).GetPixel(vega.X, vega.Y).ToArgb())
    End Sub

    <Fact>
    Public Sub ACatalogueFileGivesEachStarItsNumberPlaceAndSpectralColour()
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "alratra-yale")
        IO.Directory.CreateDirectory(IO.Path.Combine(dir, "data"))
        ' The declination +4530 is read as 45° 30′, which the assertion below expects to be 45.5.
        IO.File.WriteAllText(IO.Path.Combine(dir, "data", "YALE"), "HR" & vbCrLf & "1,063000,+123000,1,A0V" & vbCrLf & "5,120000,+4530,1,K5III" & vbCrLf)
        Dim m As Melleno = Chart()
        Dim k As Koses
        Dim cwd As String = Environment.CurrentDirectory
        Try
            ' The constructor finds data/YALE relative to the current directory, so the directory
            ' is switched. Finally restores it even if loading throws.
            Environment.CurrentDirectory = dir
            k = New Koses(m.zahyo, "YALE")
        Finally
            Environment.CurrentDirectory = cwd
        End Try
        ' koseN is 5 although only two stars are listed, so it follows the highest number read.
        Assert.Equal(5, k.koseN)
        Assert.Equal(45.5, k(5).sekkeiSekii.sekiiDo, 3)
        k.width = 10 : k.showSpectrum = True
        Dim p As PointF = m.zahyo.toMelleno(k(5).sekkeiSekii)
        ' The K5III star is painted orange.
        Assert.Equal(Color.Orange.ToArgb(), Paint(Sub(g) k.draw(True, g, 1)).GetPixel(CInt(p.X), CInt(p.Y)).ToArgb())
    End Sub

    <Fact>
    Public Sub TheSummerTriangleJoinsVegaAndAltair()
        Dim m As Melleno = Chart()
        Dim s As Seiza = m.seizu.seiza
        s.show = False : s.KisetsuColor = Color.Red : s.KisetsuWidth = 3 : s.KisetsuStyle = 0
        Dim a As Point = At(m, 7001), b As Point = At(m, 7557)
        Dim bmp As Bitmap = Paint(Sub(g) s.draw(True, g, 1))
        ' The integer midpoint of the two projected stars must fall on the width-3 line.
        Assert.Equal(Color.Red.ToArgb(), bmp.GetPixel((a.X + b.X) \ 2, (a.Y + b.Y) \ 2).ToArgb())
    End Sub

    <Fact>
    Public Sub OrionsNameLiesOnItsFigure()
        Dim m As Melleno = Chart()
        Dim n As Names = m.seizu.names
        n.seizaFontColor = Color.White
        For k As Integer = 1 To n.nameN
            ' The test expects no lit pixel outside Orion's box, so type 9 must keep a name from
            ' being drawn.
            If n(k).name <> "オリオン座" Then n(k).type = 9
        Next
        Dim bmp As Bitmap = Paint(Sub(g) n.draw(True, g, 1))
        Dim figure() As Point = {2061, 1879, 1790, 1852, 1713, 2004, 1948, 2124, 2199, 2159, 2135, 2220, 1543, 1570, 1544, 1552, 1567, 1601}.Select(Function(hr) At(m, hr)).ToArray()
        ' The bounding box of the 18 projected figure stars.
        Dim box As Rectangle = Rectangle.FromLTRB(figure.Min(Function(p) p.X), figure.Min(Function(p) p.Y), figure.Max(Function(p) p.X), figure.Max(Function(p) p.Y))
        Dim inside As Integer = 0, outside As Integer = 0
        For y As Integer = 0 To bmp.Height - 1
            For x As Integer = 0 To bmp.Width - 1
                If bmp.GetPixel(x, y).ToArgb() <> Color.Black.ToArgb() Then
                    If box.Contains(x, y) Then inside += 1 Else outside += 1
                End If
            Next
        Next
        Assert.True(inside > 10)
        Assert.Equal(0, outside)
    End Sub

    <Fact>
    Public Sub TheMilkyWayStippleGrowsWithTheDensity()
        Dim m As Melleno = Chart()
        Dim w As Amanogawa = m.seizu.amanogawa
        w.color = Color.White
        Dim counts As New List(Of Integer)
        For Each d As Integer In {1, 10}
            w.mitsudo = d
            Dim bmp As Bitmap = Paint(Sub(g) w.draw(True, g, 1))
            ' CountIn samples every second pixel in each direction, so it counts about a quarter
            ' of the dots.
            counts.Add(CountIn(bmp, m.zahyo, Color.White, 0, 400))
        Next
        Assert.True(counts(0) > 100)
        ' A tenfold density must give more than three times as many sampled dots.
        Assert.True(counts(1) > 3 * counts(0))
    End Sub
End Class
