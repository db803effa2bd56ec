''' <summary>
''' Checks the Moon and planet tables against recorded positions using angular distance. A chart is
''' drawn with every other part hidden so the pixels of one colour can be counted around a body's
''' projected place. This shows that only ticked months plot a planet and only a month chart shows
''' the Moon.
''' </summary>
Public Class MoonPlanetTests
    ''' <summary>
    ''' Angular distance in degrees between the position a body gives and a recorded one.
    ''' </summary>
    Private Function Distance(ByVal t As Tentai, ByVal ji As Double, ByVal deg As Double) As Double
        Dim a1 As Double = t.sekkei.rad, d1 As Double = t.sekii.rad
        Dim a2 As Double = ji * Math.PI / 12, d2 As Double = deg * Math.PI / 180
        ' The spherical law of cosines: c is the cosine of the angle between the two directions.
        ' Identical positions give c = 1 and a distance of 0.
        Dim c As Double = Math.Sin(d1) * Math.Sin(d2) + Math.Cos(d1) * Math.Cos(d2) * Math.Cos(a1 - a2)
        ' Min(1, c) keeps rounding just above 1 from making Acos return NaN.
        Return Math.Acos(Math.Min(1, c)) * 180 / Math.PI
    End Function

    <Fact>
    Public Sub TheTablesGiveTheReferencePositions()
        ' Geocentric J2000 positions at 2025-01-01 20:00 JST from a reference ephemeris.
        Dim s As Seizu = New Melleno().seizu
        Dim day As New Date(2025, 1, 1, 20, 0, 0)
        s.moon.gdayJst = day
        ' Distance reads the sekkei and sekii fields, so they are filled from the getters first.
        s.moon.sekkei = s.moon.getSekkei : s.moon.sekii = s.moon.getSekii
        Assert.True(Distance(s.moon, 20.195181, -24.47255) < 1)
        Dim ref As New Dictionary(Of Wakuse, Double()) From {
            {s.venus, {22.03494, -13.50477}}, {s.mars, {8.306171, 23.67451}},
            {s.jupiter, {4.76346, 21.73619}}, {s.saturn, {23.081698, -8.0359}}}
        For Each w As Wakuse In ref.Keys
            w.gdayJst = day
            w.sekkei = w.getSekkei : w.sekii = w.getSekii
            ' Planets must lie within 0.5°, the Moon within 1°.
            Assert.True(Distance(w, ref(w)(0), ref(w)(1)) < 0.5)
        Next
    End Sub

    ''' <summary>
    ''' The chart's pixels of one colour, with every other part hidden.
    ''' </summary>
    Private Function Painted(ByVal m As Melleno, ByVal c As Color, ByVal p As Tenmon.stcSekkeiSekiiZahyo) As Integer
        Dim s As Seizu = m.seizu
        ' Hiding stars, the Milky Way, constellation lines and names leaves far fewer pixels that
        ' could share the counted colour.
        s.koses.show = False : s.amanogawa.show = False : s.seiza.show = False : s.seiza.KisetsuShow = False
        s.names.seizaShow = False : s.names.koseShow = False : s.names.kisetsuShow = False
        Dim bmp As Bitmap = Plate(m, 1)
        Dim pt As PointF = m.zahyo.toMelleno(p)
        Dim n As Integer = 0
        ' A 31 by 31 box around the unzoomed north-chart point of the body.
        For y As Integer = CInt(pt.Y) - 15 To CInt(pt.Y) + 15
            For x As Integer = CInt(pt.X) - 15 To CInt(pt.X) + 15
                If bmp.GetPixel(x, y).ToArgb() = c.ToArgb() Then n += 1
            Next
        Next
        Return n
    End Function

    <Fact>
    Public Sub MonthBoxesChooseThePlanetDatesAndOnlyAMonthChartHasTheMoon()
        Dim m As Melleno = Chart()
        m.year = 2025
        Dim v As Wakuse = m.seizu.venus
        ' January is ticked and July is not, so only the January position should be painted.
        v.show = True : v.color = Color.Magenta : v(1) = True : v(7) = False
        Dim jan As Tenmon.stcSekkeiSekiiZahyo, jul As Tenmon.stcSekkeiSekiiZahyo
        v.gdayJst = New Date(2025, 1, 1, 20, 0, 0) : jan.setValue(v.getSekkei.ji, v.getSekii.deg)
        v.gdayJst = New Date(2025, 7, 1, 20, 0, 0) : jul.setValue(v.getSekkei.ji, v.getSekii.deg)
        Assert.True(Painted(m, Color.Magenta, jan) > 0)
        Assert.Equal(0, Painted(m, Color.Magenta, jul))

        Dim moon As Moon = m.seizu.moon
        moon.show = True : moon.color = Color.Lime : moon.fill = True
        Dim mar15 As Tenmon.stcSekkeiSekiiZahyo
        moon.gdayJst = New Date(2025, 3, 15, 20, 0, 0) : mar15.setValue(moon.getSekkei.ji, moon.getSekii.deg)
        ' Month 0 draws no Moon. Month 3 draws it on every day, the 15th included.
        m.month = 0
        Assert.Equal(0, Painted(m, Color.Lime, mar15))
        m.month = 3
        Assert.True(Painted(m, Color.Lime, mar15) > 0)
        ' labels of the smallest size at the smallest zoom
        moon.fontSize = 1 : v.nameFontSize = 1 : m.zoom = 0.4
        Plate(m, 1)
    End Sub
End Class
