''' <summary>
''' Loads three tables of cosine terms (u, v and w), sums them for the base's date to get two
''' angles, and draws a planet symbol and a dated label at that position. The constructor reads each
''' table from a file in the data folder. If any read throws, it rebuilds all three tables from
''' embedded resources chosen by file name. getSekkei and getSekii each sum the tables through
''' getUVW. draw stores their results on the base, projects the point through myZahyo, and hands off
''' to a symbol routine and to drawText. drawText and the four symbol routines each swap in their
''' own rotation transform about the given point and restore the saved one afterwards.
''' </summary>
Public Class Wakuse
    Inherits alratra.Tentai

    ''' <summary>
    ''' Terms sit at indexes 1 to 100. Element 0 is not a term: its n holds how many terms were
    ''' loaded.
    ''' </summary>
    Private u(100) As stcUvw
    Private v(100) As stcUvw
    Private w(100) As stcUvw

    Private intNameFontSize As Integer
    Private strNameFontName As String
    Private clrNameFontColor As Color
    Private bolNameShow As Boolean

    Private myZahyo As SeizuZahyo
    ''' <summary>
    ''' Per-month flags, reached through the default property showMonth; indexes 0 to 13 are valid.
    ''' </summary>
    Private aryShowMonth(13) As Boolean

    Public Sub New(ByVal zahyo As SeizuZahyo, ByVal fileNameU As String, ByVal fileNameV As String, ByVal fileNameW As String)

        Dim strBuf As String
        Dim flnum As Integer
        Dim strArray() As String = New String(100) {}
        Dim strArrayU() As String = New String(100) {}
        Dim strArrayV() As String = New String(100) {}
        Dim strArrayW() As String = New String(100) {}

        Dim n As Integer
        Dim nU As Integer
        Dim nV As Integer
        Dim nW As Integer

        myZahyo = zahyo
        n = 0

        ' The symbol width before zoom. draw derives both the symbol diameter and the label offset
        ' from it.
        width = 14

        Try
            strBuf = ""
            flnum = FreeFile()
            FileOpen(flnum, "data\" & fileNameU, OpenMode.Input)
            ' The first field of each file is read into strBuf and discarded, so term records
            ' start after it.
            Input(flnum, strBuf)
            n = 0
            ' Each pass reads one record of five fields (n, a, t, b, c) into the next slot,
            ' starting at 1.
            Do While Not EOF(flnum)
                n = n + 1
                Input(flnum, u(n).n)
                Input(flnum, u(n).a)
                Input(flnum, u(n).t)
                Input(flnum, u(n).b)
                Input(flnum, u(n).c)
            Loop
            ' The record count goes into slot 0, which getUVW uses as its loop bound.
            u(0).n = n
            FileClose(flnum)

            strBuf = ""
            flnum = FreeFile()
            FileOpen(flnum, "data\" & fileNameV, OpenMode.Input)
            Input(flnum, strBuf)
            n = 0
            Do While Not EOF(flnum)
                n = n + 1
                Input(flnum, v(n).n)
                Input(flnum, v(n).a)
                Input(flnum, v(n).t)
                Input(flnum, v(n).b)
                Input(flnum, v(n).c)
            Loop
            v(0).n = n
            FileClose(flnum)

            strBuf = ""
            flnum = FreeFile()
            FileOpen(flnum, "data\" & fileNameW, OpenMode.Input)
            Input(flnum, strBuf)
            n = 0
            Do While Not EOF(flnum)
                n = n + 1
                Input(flnum, w(n).n)
                Input(flnum, w(n).a)
                Input(flnum, w(n).t)
                Input(flnum, w(n).b)
                Input(flnum, w(n).c)
            Loop
            w(0).n = n
            FileClose(flnum)

        Catch ex As Exception
            ' Closes whichever file was open when the exception came. All three tables are then
            ' rebuilt from resources, even those already read from files.
            FileClose(flnum)

            ' The resource is picked by the lower-cased file name, so the letter case of the
            ' caller's name does not matter.
            Select Case fileNameU.ToLower
                Case "venusu.dat"
                    ' Splitting on vbCr gives one line per element. Element 0 is the header line,
                    ' which the loop below skips by starting at 1.
                    strArrayU = My.Resources.VENUSU.Split(vbCr)
                Case "marsu.dat"
                    strArrayU = My.Resources.MARSU.Split(vbCr)
                Case "jupiteru.dat"
                    strArrayU = My.Resources.JUPITERU.Split(vbCr)
                Case "saturnu.dat"
                    strArrayU = My.Resources.SATURNU.Split(vbCr)
            End Select

            nU = strArrayU.GetUpperBound(0)
            u(0).n = nU
            For n = 1 To nU
                strArray = strArrayU(n).Split(",")
                ' Val reads the leading number of each field and ignores the line feed each line
                ' keeps after the vbCr split.
                u(n).n = Val(strArray(0))
                u(n).a = Val(strArray(1))
                u(n).t = Val(strArray(2))
                u(n).b = Val(strArray(3))
                u(n).c = Val(strArray(4))
            Next

            ' Same selection and parsing as for u, applied to the v table.
            Select Case fileNameV.ToLower
                Case "venusv.dat"
                    strArrayV = My.Resources.VENUSV.Split(vbCr)
                Case "marsv.dat"
                    strArrayV = My.Resources.MARSV.Split(vbCr)
                Case "jupiterv.dat"
                    strArrayV = My.Resources.JUPITERV.Split(vbCr)
                Case "saturnv.dat"
                    strArrayV = My.Resources.SATURNV.Split(vbCr)
            End Select

            nV = strArrayV.GetUpperBound(0)
            v(0).n = nV
            For n = 1 To nV
                strArray = strArrayV(n).Split(",")
                v(n).n = Val(strArray(0))
                v(n).a = Val(strArray(1))
                v(n).t = Val(strArray(2))
                v(n).b = Val(strArray(3))
                v(n).c = Val(strArray(4))
            Next

            ' Same selection and parsing again, for the w table.
            Select Case fileNameW.ToLower
                Case "venusw.dat"
                    strArrayW = My.Resources.VENUSW.Split(vbCr)
                Case "marsw.dat"
                    strArrayW = My.Resources.MARSW.Split(vbCr)
                Case "jupiterw.dat"
                    strArrayW = My.Resources.JUPITERW.Split(vbCr)
                Case "saturnw.dat"
                    strArrayW = My.Resources.SATURNW.Split(vbCr)
            End Select

            nW = strArrayW.GetUpperBound(0)
            w(0).n = nW
            For n = 1 To nW
                strArray = strArrayW(n).Split(",")
                w(n).n = Val(strArray(0))
                w(n).a = Val(strArray(1))
                w(n).t = Val(strArray(2))
                w(n).b = Val(strArray(3))
                w(n).c = Val(strArray(4))
            Next
        End Try

        ' Label defaults: size 5 before zoom, green, names shown.
        intNameFontSize = 5
        clrNameFontColor = Color.Green
        strNameFontName = "ＭＳ ゴシック"
        bolNameShow = True

        show = True
        color = Color.Green


    End Sub

    Default Property showMonth(ByVal m As Integer) As Boolean
        Get
            Return aryShowMonth(m)
        End Get
        Set(ByVal Value As Boolean)
            aryShowMonth(m) = Value
        End Set
    End Property


    Property nameShow() As Boolean
        Get
            Return bolNameShow
        End Get
        Set(ByVal Value As Boolean)
            bolNameShow = Value
        End Set
    End Property

    Property nameFontSize() As Integer
        Get
            Return intNameFontSize
        End Get
        Set(ByVal Value As Integer)
            intNameFontSize = Value
        End Set
    End Property

    Property nameFontName() As String
        Get
            Return strNameFontName
        End Get
        Set(ByVal Value As String)
            strNameFontName = Value
        End Set
    End Property

    Property nameFontColor() As Color
        Get
            Return clrNameFontColor
        End Get
        Set(ByVal Value As Color)
            clrNameFontColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns Atan2 of the v sum over the u sum, which lies in -π to π. For example, sums of 1 and
    ''' 1 give π/4.
    ''' </summary>
    Public Function getSekkei() As Kaku
        Dim y As Double
        Dim x As Double
        Dim k As New Kaku

        x = getUVW(u)
        y = getUVW(v)

        k.rad = Math.Atan2(y, x)

        Return k
    End Function

    Public Function getSekii() As Kaku
        Dim y As Double
        Dim x As Double
        Dim z As Double
        Dim a As New Kaku

        x = getUVW(u)
        y = getUVW(v)
        z = getUVW(w)
        ' The result lies in -π/2 to π/2, its sign following z.
        a.rad = Math.Atan2(z, Math.Sqrt(x ^ 2 + y ^ 2))

        Return a
    End Function

    ''' <summary>
    ''' Sums every loaded term for one day value d: a·cos((b·d + c) degrees), further multiplied by
    ''' d when t is 1. For example, a = 2, b = 0, c = 60 and t = 0 give 2·cos 60° = 1; the same term
    ''' with t = 1 and d = 0.5 gives 0.5.
    ''' </summary>
    Private Function getUVW(ByVal uvw() As stcUvw) As Double
        Dim a As Double
        Dim b As Double
        Dim c As Double
        Dim i As Integer
        Dim d As Double
        Dim n As Integer

        ' d comes from t.T applied to gdayJst, and all terms share it.
        d = t.T(Me.gdayJst)

        ' When slot 0 holds 0 the loop does not run and the result is 0.
        n = uvw(0).n
        getUVW = 0


        For i = n To 1 Step -1
            a = uvw(i).a
            b = uvw(i).b
            c = uvw(i).c

            If uvw(i).t = 1 Then
                ' Dividing by 180 and multiplying by π turns the degree argument into radians for
                ' Math.Cos.
                getUVW = getUVW + a * d * Math.Cos((b * d + c) / 180 * Math.PI)
            Else
                getUVW = getUVW + a * Math.Cos((b * d + c) / 180 * Math.PI)
            End If

        Next

    End Function

    Public Sub draw(ByVal zenOrNan As Boolean, ByVal face As Integer, ByVal near As Boolean, ByVal g As Graphics, ByVal zoom As Double)

        ' When show is False nothing is drawn, not even the label.
        If Not show Then
            Return
        End If

        Dim x As Single
        Dim y As Single
        Dim tx As Single
        Dim ty As Single
        Dim z As Single


        Dim br As Brush = New SolidBrush(color)

        Dim slm As Single
        Dim stMonth As String
        Dim stDay As String
        Dim wakusei As String
        Dim zahyo As Tenmon.stcSekkeiSekiiZahyo

        Dim sz As Single
        Dim str As String


        Dim w As Single
        Dim wp As Single
        Dim zn As Single


        w = width
        wp = w / 2
        ' z is the symbol diameter after zoom; width 14 at zoom 2 gives 28.
        z = w * zoom

        ' slm is how far the label is moved in sekiiDo: half the width divided by seiyaR, times
        ' 180, and seven times that when near. For example, wp 7 with seiyaR 180 gives 7, or 49
        ' when near.
        slm = wp / myZahyo.seiyaR * 180
        If near Then
            slm = slm * 7
        End If

        ' Fresh angles are stored on the base before sekkeiSekii is read for projection.
        MyBase.sekii = Me.getSekii
        MyBase.sekkei = Me.getSekkei

        ' zenOrNan picks toMelleno or toNanten for both the symbol and the label point. zn is the
        ' rotation in degrees: sekkei 120° gives 30 in this branch and -30 in the other.
        If zenOrNan Then
            x = myZahyo.toMelleno(sekkeiSekii).x * zoom
            y = myZahyo.toMelleno(sekkeiSekii).y * zoom
            zn = MyBase.sekkei.deg - 90
            ' The label point keeps the symbol's sekkeiJi but lowers its sekiiDo by slm.
            zahyo.setValue(sekkeiSekii.sekkeiJi, sekkeiSekii.sekiiDo - slm)
            tx = myZahyo.toMelleno(zahyo).x * zoom
            ty = myZahyo.toMelleno(zahyo).y * zoom
        Else
            x = myZahyo.toNanten(sekkeiSekii).x * zoom
            y = myZahyo.toNanten(sekkeiSekii).y * zoom
            zn = -MyBase.sekkei.deg + 90
            zahyo.setValue(sekkeiSekii.sekkeiJi, sekkeiSekii.sekiiDo - slm)
            tx = myZahyo.toNanten(zahyo).x * zoom
            ty = myZahyo.toNanten(zahyo).y * zoom
        End If
        ' Month and day are converted to strings implicitly.
        stMonth = gdayJst.Month
        stDay = gdayJst.Day
        wakusei = "惑星"


        ' Faces 1 to 4 choose a drawn symbol, each with its own name string. Any other value fills
        ' a plain disc of diameter z and keeps the generic name.
        Select Case face
            Case 1
                wakusei = "金星"
                drawVenus(zn, x, y, z, color, g)
            Case 2
                wakusei = "火星"
                drawMars(zn, x, y, z, color, g)
            Case 3
                wakusei = "木星"
                drawJupiter(zn, x, y, z, color, g)
            Case 4
                wakusei = "土星"
                drawSaturn(zn, x, y, z, color, g)
            Case Else
                g.FillEllipse(br, x - z / 2, y - z / 2, z, z)
        End Select

        ' The label is the month and day, after the planet's name when bolNameShow is True, with
        ' one leading space.
        str = stMonth & "月" & stDay & "日"
        If bolNameShow Then
            str = wakusei & " " & str

        End If
        str = " " & str

        ' drawText takes the size unrounded, so a small zoom still gives a size above 0.
        sz = intNameFontSize * zoom

        ' zn is passed on, so the label turns with the symbol.
        drawText(zenOrNan, str, zn, tx, ty, sz, clrNameFontColor, strNameFontName, g)
        br.Dispose()

    End Sub

    ''' <summary>
    ''' Draws text with its left edge at (x, y), centred vertically and rotated ang degrees about
    ''' that point. x, y and ang are Integer parameters, so Single arguments are rounded to the
    ''' nearest whole number on the way in.
    ''' </summary>
    Private Sub drawText(ByVal zenOrNan As Boolean, ByVal text As String, ByVal ang As Integer, ByVal x As Integer, ByVal y As Integer, ByVal size As Single, ByVal fontColor As Color, ByVal fontName As String, ByVal g As Graphics)


        Dim matTemp As New System.Drawing.Drawing2D.Matrix
        Dim mHelmMatrix As New System.Drawing.Drawing2D.Matrix
        Dim ptHelmCenter As New PointF
        Dim sdrFormat As New System.Drawing.StringFormat
        Dim brsTemp As New System.Drawing.SolidBrush(fontColor)
        Dim fntTemp As System.Drawing.Font


        If zenOrNan Then
            sdrFormat.Alignment = System.Drawing.StringAlignment.Near
            sdrFormat.LineAlignment = StringAlignment.Center

        Else
            sdrFormat.Alignment = System.Drawing.StringAlignment.Near
            sdrFormat.LineAlignment = StringAlignment.Center
        End If


        Dim ff As New FontFamily(fontName)
        fntTemp = New System.Drawing.Font(ff, size, System.Drawing.FontStyle.Regular)


        ptHelmCenter = New PointF(x, y)

        mHelmMatrix.Reset()
        ' After Reset, the matrix is a pure rotation about (x, y). It replaces g.Transform instead
        ' of combining with it.
        mHelmMatrix.RotateAt(ang, ptHelmCenter, Drawing2D.MatrixOrder.Append)
        ' The caller's transform is saved here and put back after drawing, so later drawing on g
        ' is unaffected.
        matTemp = g.Transform
        g.Transform = mHelmMatrix

        g.DrawString(text, fntTemp, brsTemp, x, y, sdrFormat)

        g.Transform = matTemp

        mHelmMatrix.Dispose()
        matTemp.Dispose()
        sdrFormat.Dispose()
        fntTemp.Dispose()
        ff.Dispose()
        brsTemp.Dispose()

    End Sub


    ''' <summary>
    ''' Draws a circle of diameter w, two horizontal chords and a small ellipse, all rotated ang
    ''' degrees about (x, y).
    ''' </summary>
    Public Sub drawJupiter(ByVal ang As Integer, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal cl As Color, ByVal g As Graphics)

        Dim kpn As New Pen(cl)
        Dim mat As New System.Drawing.Drawing2D.Matrix
        Dim matt As New System.Drawing.Drawing2D.Matrix
        Dim dx As Single
        Dim dy As Single
        Dim xyp As New PointF
        Dim wp As Single


        kpn.Width = lineWidth
        xyp = New PointF(x, y)
        matt.Reset()
        matt.RotateAt(ang, xyp, Drawing2D.MatrixOrder.Append)
        mat.Dispose()
        mat = g.Transform
        g.Transform = matt

        wp = w / 2
        ' The chords sit wp·sin 18° above and below the centre, with half-length wp·cos 18°, so
        ' their ends touch the circle. With w 14 this gives dy ≈ 2.16 and dx ≈ 6.66.
        dy = wp * Math.Sin(18 / 180 * Math.PI)
        dx = wp * Math.Cos(18 / 180 * Math.PI)

        g.DrawEllipse(kpn, x - wp, y - wp, wp * 2, wp * 2)


        g.DrawLine(kpn, x - dx, y - dy, x + dx, y - dy)
        g.DrawLine(kpn, x - dx, y + dy, x + dx, y + dy)

        ' The small ellipse has its top-left corner at the centre and is 3/4 wp wide and wp/2
        ' tall.
        g.DrawEllipse(kpn, x, y, wp / 4 * 3, wp / 2)
        g.Transform = mat

        matt.Dispose()
        mat.Dispose()
        kpn.Dispose()

    End Sub

    ''' <summary>
    ''' Draws a circle of diameter w plus an inner arc half as wide, rotated ang degrees about (x,
    ''' y).
    ''' </summary>
    Public Sub drawVenus(ByVal ang As Integer, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal cl As Color, ByVal g As Graphics)

        Dim kpn As New Pen(cl)
        Dim mat As New System.Drawing.Drawing2D.Matrix
        Dim matt As New System.Drawing.Drawing2D.Matrix
        Dim wp As Single
        Dim xyp As New PointF


        kpn.Width = lineWidth
        xyp = New PointF(x, y)
        matt.Reset()
        matt.RotateAt(ang, xyp, Drawing2D.MatrixOrder.Append)
        mat.Dispose()
        mat = g.Transform
        g.Transform = matt

        wp = w / 2

        g.DrawEllipse(kpn, x - wp, y - wp, wp * 2, wp * 2)

        ' GDI+ angles run clockwise from the x-axis, so a start of -90 with a sweep of 180 runs
        ' from the top through the right side to the bottom.
        g.DrawArc(kpn, x - wp / 2, y - wp, wp, wp * 2, -90, 180)

        g.Transform = mat

        matt.Dispose()
        mat.Dispose()
        kpn.Dispose()

    End Sub

    ''' <summary>
    ''' Draws a circle with a small ellipse near its top and two arcs, rotated ang degrees about (x,
    ''' y).
    ''' </summary>
    Public Sub drawMars(ByVal ang As Integer, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal cl As Color, ByVal g As Graphics)

        Dim kpn As New Pen(cl)
        Dim mat As New System.Drawing.Drawing2D.Matrix
        Dim mate As New System.Drawing.Drawing2D.Matrix

        Dim dy1 As Single
        Dim dy2 As Single
        Dim xyp As New PointF
        Dim wp As Single

        kpn.Width = lineWidth
        xyp = New PointF(x, y)
        mate.Reset()
        mate.RotateAt(ang, xyp, Drawing2D.MatrixOrder.Append)
        mat.Dispose()
        mat = g.Transform
        g.Transform = mate

        wp = w / 2
        ' With wp 7, dy1 ≈ 5.83 and dy2 ≈ 2.33, so the small ellipse is about 4.67 wide and spans
        ' y - 5.83 to y - 3.5.
        dy1 = wp / 6 * 5
        dy2 = wp / 3

        g.DrawEllipse(kpn, x - wp, y - wp, wp * 2, wp * 2)
        g.DrawEllipse(kpn, x - dy2, y - dy1, dy2 * 2, dy2)
        ' This arc's box starts at (x - 2wp, y - 2wp) and is 2.2wp square. Its centre is therefore
        ' 0.9wp up and left of the symbol, and the arc covers 0° to 90°.
        g.DrawArc(kpn, x - wp * 2, y - wp * 2, wp * 2.2F, wp * 2.2F, 0, 90)
        ' The second arc uses a box of diameter 2wp whose top edge is at the centre, sweeping 120°
        ' from 210°.
        g.DrawArc(kpn, x - wp, y, wp * 2, wp * 2, 210, 120)

        g.Transform = mat

        mate.Dispose()
        mat.Dispose()
        kpn.Dispose()

    End Sub
    ''' <summary>
    ''' Draws a circle of radius 3/4 wp with a wide elliptical arc around it, rotated ang degrees
    ''' about (x, y).
    ''' </summary>
    Public Sub drawSaturn(ByVal ang As Integer, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal cl As Color, ByVal g As Graphics)

        Dim kpn As New Pen(cl)
        Dim mat As New System.Drawing.Drawing2D.Matrix
        Dim matt As New System.Drawing.Drawing2D.Matrix

        Dim dy As Single
        Dim wp As Single
        Dim d As Single
        Dim h As Single
        Dim st As Single
        Dim ed As Single

        Dim xyp As New PointF

        kpn.Width = lineWidth
        xyp = New PointF(x, y)
        matt.Reset()
        matt.RotateAt(ang, xyp, Drawing2D.MatrixOrder.Append)
        mat.Dispose()
        mat = g.Transform
        g.Transform = matt

        wp = w / 2
        ' With w 14: wp 7, h 5.25, d 10.5 and dy 3.5. The arc is 21 wide and 7 tall around a
        ' circle 10.5 across.
        d = wp / 2 * 3
        dy = w / 4
        h = wp / 4 * 3
        st = -25
        ed = 230

        g.DrawEllipse(kpn, x - h, y - h, h * 2, h * 2)
        ' The arc starts at -25° and sweeps 230° clockwise, leaving part of the ellipse undrawn.
        g.DrawArc(kpn, x - d, y - dy, d * 2, dy * 2, st, ed)


        g.Transform = mat
        matt.Dispose()
        mat.Dispose()
        kpn.Dispose()

    End Sub

    ''' <summary>
    ''' One term for getUVW: a multiplies the cosine, b·d + c is its argument in degrees, and t = 1
    ''' adds a further factor of d. In slot 0, n holds the term count instead.
    ''' </summary>
    Structure stcUvw
        Dim n As Integer
        Dim a As Double
        Dim t As Integer
        Dim b As Double
        Dim c As Double
    End Structure
End Class
