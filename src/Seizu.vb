''' <summary>
''' 製図: the star chart. Builds every part from its data in the constructor and draws them in
''' order on the Zenten (north) or Nanten (south) chart.
''' </summary>
Public Class Seizu
    ''' <summary>
    ''' The same grid object the caller passes in and every part receives. draw reads x0, y0 and
    ''' seiyaR from it for the disc, and drawWakuse projects through it to test nearness.
    ''' </summary>
    Private myZahyo As SeizuZahyo
    Private myKoses As Koses
    Private myAmanogawa As Amanogawa
    Private mySeiza As Seiza
    Private myNames As Names
    Private myMoon As Moon
    Private myVenus As Wakuse
    Private myMars As Wakuse
    Private myJupiter As Wakuse
    Private mySaturn As Wakuse
    Private myKoudou As Koudou
    Private mySekidou As Sekidou
    Private mySekkei As Sekkei
    Private mySekii As Sekii
    Private myMemori As Hizuke
    ''' <summary>
    ''' Fill colour of the disc, which draw paints first, so every other part lies on top of it.
    ''' </summary>
    Private clrColor As Color = Color.Navy
    ''' <summary>
    ''' Taken from the clock when the object is built. Melleno overwrites it before each draw. It
    ''' must lie in 1 to 9999 whenever the Moon or any ticked planet is drawn, because the Date
    ''' constructors in draw and drawWakuse throw otherwise.
    ''' </summary>
    Private intYear As Integer = Today.Year
    ''' <summary>
    ''' Stays 0 until set, so a fresh chart draws no Moon.
    ''' </summary>
    Private intMonth As Integer

    Public Sub New(ByVal zahyo As SeizuZahyo)
        myZahyo = zahyo
        myKoses = New Koses(zahyo, "YALE")
        myAmanogawa = New Amanogawa(zahyo)
        ' myKoses must already exist here, because Seiza and Names both take it.
        mySeiza = New Seiza("CONS_YALE.DAT", myKoses)
        myNames = New Names("NAMES.DAT", myKoses)
        myMoon = New Moon(zahyo, "MOONSSI.DAT", "MOONSSK.DAT")
        ' The four planets share one class and differ only in the three files each receives.
        myVenus = New Wakuse(zahyo, "venusu.dat", "venusv.dat", "venusw.dat")
        myMars = New Wakuse(zahyo, "marsu.dat", "marsv.dat", "marsw.dat")
        myJupiter = New Wakuse(zahyo, "jupiteru.dat", "jupiterv.dat", "jupiterw.dat")
        mySaturn = New Wakuse(zahyo, "saturnu.dat", "saturnv.dat", "saturnw.dat")
        myKoudou = New Koudou(zahyo)
        mySekidou = New Sekidou(zahyo)
        mySekkei = New Sekkei(zahyo)
        mySekii = New Sekii(zahyo)
        myMemori = New Hizuke(zahyo)
    End Sub

    ''' <summary>
    ''' The parts have getters only, so callers can change a part's settings but cannot replace the
    ''' part.
    ''' </summary>
    Public ReadOnly Property koses() As Koses
        Get
            Return myKoses
        End Get
    End Property
    Public ReadOnly Property amanogawa() As Amanogawa
        Get
            Return myAmanogawa
        End Get
    End Property
    Public ReadOnly Property seiza() As Seiza
        Get
            Return mySeiza
        End Get
    End Property
    Public ReadOnly Property names() As Names
        Get
            Return myNames
        End Get
    End Property
    Public ReadOnly Property moon() As Moon
        Get
            Return myMoon
        End Get
    End Property
    Public ReadOnly Property venus() As Wakuse
        Get
            Return myVenus
        End Get
    End Property
    Public ReadOnly Property mars() As Wakuse
        Get
            Return myMars
        End Get
    End Property
    Public ReadOnly Property jupiter() As Wakuse
        Get
            Return myJupiter
        End Get
    End Property
    Public ReadOnly Property saturn() As Wakuse
        Get
            Return mySaturn
        End Get
    End Property
    Public ReadOnly Property koudou() As Koudou
        Get
            Return myKoudou
        End Get
    End Property
    Public ReadOnly Property sekidou() As Sekidou
        Get
            Return mySekidou
        End Get
    End Property
    Public ReadOnly Property sekkei() As Sekkei
        Get
            Return mySekkei
        End Get
    End Property
    Public ReadOnly Property sekii() As Sekii
        Get
            Return mySekii
        End Get
    End Property
    Public ReadOnly Property memori() As Hizuke
        Get
            Return myMemori
        End Get
    End Property
    Public Property color() As Color
        Get
            Return clrColor
        End Get
        Set(ByVal value As Color)
            clrColor = value
        End Set
    End Property
    Public Property year() As Integer
        Get
            Return intYear
        End Get
        Set(ByVal value As Integer)
            intYear = value
        End Set
    End Property
    ''' <summary>
    ''' 0: the whole year (no Moon), 1-12: the Moon on each day of that month
    ''' </summary>
    Public Property month() As Integer
        Get
            Return intMonth
        End Get
        Set(ByVal value As Integer)
            intMonth = value
        End Set
    End Property

    ''' <summary>
    ''' Every coordinate is multiplied by zoom. For example, with seiyaR 300, x0 350 and zoom 0.5, r
    ''' is 150 and the disc's box starts at 175 - 150 = 25 and is 300 wide.
    ''' </summary>
    Public Sub draw(ByVal zenOrNan As Boolean, ByVal g As Graphics, ByVal zoom As Double)
        Dim r As Single = myZahyo.seiyaR * zoom
        g.FillEllipse(New SolidBrush(clrColor), CSng(myZahyo.x0 * zoom - r), CSng(myZahyo.y0 * zoom - r), r * 2, r * 2)

        ' The order sets the layering: grid lines first, then the constellation figures, stars and
        ' names, then the Moon and planets, and the date ring last.
        myAmanogawa.draw(zenOrNan, g, zoom)
        mySekkei.draw(zenOrNan, g, zoom)
        mySekii.draw(zenOrNan, g, zoom)
        mySekidou.draw(zenOrNan, g, zoom)
        myKoudou.draw(zenOrNan, g, zoom)
        mySeiza.draw(zenOrNan, g, zoom)
        myKoses.draw(zenOrNan, g, zoom)
        myNames.draw(zenOrNan, g, zoom)

        ' 月は夜8時の位置を、選んだ月の毎日描く
        If intMonth <> 0 Then
            ' A month value other than 1 to 12 makes DaysInMonth throw. February 2024 gives 29
            ' Moon positions.
            For d As Integer = 1 To Date.DaysInMonth(intYear, intMonth)
                myMoon.gdayJst = New Date(intYear, intMonth, d, 20, 0, 0)
                myMoon.draw(zenOrNan, g, zoom)
            Next
        End If

        ' Each planet gets its own face number, which is passed on to Wakuse.draw.
        drawWakuse(zenOrNan, 1, myVenus, g, zoom)
        drawWakuse(zenOrNan, 2, myMars, g, zoom)
        drawWakuse(zenOrNan, 3, myJupiter, g, zoom)
        drawWakuse(zenOrNan, 4, mySaturn, g, zoom)

        ' Copied on every draw so that the ring's dates follow the chart's year.
        myMemori.year = intYear
        myMemori.draw(zenOrNan, g, zoom)
    End Sub

    ''' <summary>
    ''' The planet at 20:00 on the 1st of each ticked month (13: on 31 Dec). near is True when it
    ''' falls within one planet width of the position drawn before it.
    ''' </summary>
    Private Sub drawWakuse(ByVal zenOrNan As Boolean, ByVal face As Integer, ByVal w As Wakuse, ByVal g As Graphics, ByVal zoom As Double)
        Dim p As Tenmon.stcSekkeiSekiiZahyo
        Dim pt As PointF
        Dim last As PointF
        ' Starts False so the first plotted date is never marked as near.
        Dim drawn As Boolean = False
        For m As Integer = 1 To 13
            ' An unticked month does not update last, so nearness is measured against the last
            ' date actually drawn, not the month before.
            If Not w(m) Then Continue For
            If m = 13 Then
                w.gdayJst = New Date(intYear, 12, 31, 20, 0, 0)
            Else
                w.gdayJst = New Date(intYear, m, 1, 20, 0, 0)
            End If
            p.setValue(w.getSekkei.ji, w.getSekii.deg)
            ' Projected with toMelleno and no zoom, even on the south chart. The nearness test
            ' therefore works in unzoomed north-chart pixels.
            pt = myZahyo.toMelleno(p)
            ' For example, with width 10 and points 6 and 8 apart, the distance is √(36 + 64) =
            ' 10, which is not below 10, so near is False.
            w.draw(zenOrNan, face, drawn AndAlso Math.Sqrt((pt.X - last.X) ^ 2 + (pt.Y - last.Y) ^ 2) < w.width, g, zoom)
            last = pt
            drawn = True
        Next
    End Sub
End Class
