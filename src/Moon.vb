''' <summary>
''' Computes the Moon's declination and right ascension for gdayJst from two coefficient tables, and
''' draws the Moon's phase shape with a day-of-month label. The constructor fills both tables from
''' data files, or from embedded resources if anything in the reading fails. getSekii and getSekkei
''' each sum a cosine series over one table. draw passes those two results to the base class's sekii
''' and sekkei before reading sekkeiSekii, projects the point through myZahyo onto one of two charts
''' chosen by zenOrNan, then calls drawMoon for the shape and drawText for the label.
''' </summary>
Public Class Moon
    Inherits Tentai

    ''' <summary>
    ''' One series term: a is the amplitude, the angle in degrees is b*T + c, and t = 1 makes the
    ''' term also scale by T. In element 0 of a table only n is used, as the row count.
    ''' </summary>
    Public Structure stcSsiSsk
        Dim n As Integer
        Dim a As Double
        Dim t As Integer
        Dim b As Double
        Dim c As Double
    End Structure

    ''' <summary>
    ''' pSsk feeds getSekkei and pSsi feeds getSekii. Rows sit at 1 to 201, and a source with more
    ''' rows throws while reading, so it ends up in the Catch.
    ''' </summary>
    Private pSsk(201) As stcSsiSsk
    Private pSsi(201) As stcSsiSsk

    Private myZahyo As SeizuZahyo

    Public Sub New(ByVal zahyo As SeizuZahyo, ByVal fileNameSSI As String, ByVal fileNameSSK As String)

        myZahyo = zahyo

        width = 10
        fill = True
        intGetsurei = 3

        Dim aryS() As String
        Dim aryT() As String
        Dim c As Integer
        Dim n As Integer
        Dim aline As String = ""

        ' Any failure in either file, such as a missing file, a field that is not a number or too
        ' many rows, drops to the resource data, which then replaces both tables.
        Try
            'ssiファイル読込み
            n = FreeFile()
            FileOpen(n, "data\" + fileNameSSI, OpenMode.Input)
            ' Input reads one comma- or line-separated field per call, so this discards the first
            ' field before the data rows.
            Input(n, aline)
            c = 0
            ' Each pass reads five fields in structure order into the next row, so c ends as the
            ' row count that is stored in element 0.
            Do Until EOF(n)
                c = c + 1
                Input(n, pSsi(c).n)
                Input(n, pSsi(c).a)
                Input(n, pSsi(c).t)
                Input(n, pSsi(c).b)
                Input(n, pSsi(c).c)
            Loop
            pSsi(0).n = c
            FileClose(n)
            'sskファイル読込み
            n = FreeFile()
            FileOpen(n, "data\" + fileNameSSK, OpenMode.Input)
            Input(n, aline)
            c = 0
            Do Until EOF(n)
                c = c + 1
                Input(n, pSsk(c).n)
                Input(n, pSsk(c).a)
                Input(n, pSsk(c).t)
                Input(n, pSsk(c).b)
                Input(n, pSsk(c).c)
            Loop
            pSsk(0).n = c
            FileClose(n)

        Catch ex As Exception
            ' Closes whichever file number was open when the failure happened.
            FileClose(n)
            'エラー時に埋込みデータから読替える:暫定処置
            '-ssi
            ' Piece 0 is skipped as the header line. Val ignores the line feed left at the start
            ' of each piece by splitting on CR alone, and always reads '.' as the decimal point.
            aryS = My.Resources.MOONSSI.Split(vbCr)
            c = aryS.GetUpperBound(0)
            For n = 1 To c
                aryT = aryS(n).Split(",")
                pSsi(n).n = Val(aryT(0))
                pSsi(n).a = Val(aryT(1))
                pSsi(n).t = Val(aryT(2))
                pSsi(n).b = Val(aryT(3))
                pSsi(n).c = Val(aryT(4))
            Next
            pSsi(0).n = c
            '-ssk
            aryS = My.Resources.MOONSSK.Split(vbCr)
            c = aryS.GetUpperBound(0)
            For n = 1 To c
                aryT = aryS(n).Split(",")
                pSsk(n).n = Val(aryT(0))
                pSsk(n).a = Val(aryT(1))
                pSsk(n).t = Val(aryT(2))
                pSsk(n).b = Val(aryT(3))
                pSsk(n).c = Val(aryT(4))
            Next
            pSsk(0).n = c

        End Try


        ' These run after both loading paths, so width ends at 20 whatever was set above.
        width = 20
        show = True
        color = Color.Orange

        ' The label colour is copied from the Moon colour here only, so later changes to color do
        ' not reach fontColor.
        clrFontColor = color
        intFontSize = 5
        strFontName = "ＭＳ ゴシック"

    End Sub

    'fillKage
    Private bolFillKage As Boolean
    Public Property fillKage() As Boolean
        Get
            Return bolFillKage
        End Get
        Set(ByVal value As Boolean)
            bolFillKage = value
        End Set
    End Property

    'kageColor
    Private clrKageColor As Color
    Public Property kageColor() As Color
        Get
            Return clrKageColor
        End Get
        Set(ByVal value As Color)
            clrKageColor = value
        End Set
    End Property

    'fontSize
    Private intFontSize As Integer
    Public Property fontSize() As Integer
        Get
            Return intFontSize
        End Get
        Set(ByVal value As Integer)
            intFontSize = value
        End Set
    End Property

    'fontName
    Private strFontName As String
    Public Property fontName() As String
        Get
            Return strFontName
        End Get
        Set(ByVal value As String)
            strFontName = value
        End Set
    End Property

    'fontColor
    Private clrFontColor As Color
    Public Property fontColor() As Color
        Get
            Return clrFontColor
        End Get
        Set(ByVal value As Color)
            clrFontColor = value
        End Set
    End Property

    '赤緯取得
    Public ReadOnly Property getSekii() As Kaku
        Get
            Dim a As Double
            Dim b As Double
            Dim c As Double
            Dim n As Integer
            Dim n0 As Integer
            Dim T1 As Double
            Dim sum As Double
            Dim k As New Kaku

            ' Row n adds a*cos(b*T1 + c), with the angle in degrees, and is multiplied again by T1
            ' when t is 1. Example: a = 2, b = 0, c = 60, t = 0 adds 2*cos 60° = 1, and the same
            ' row with t = 1 and T1 = 0.5 adds 0.5. With a row count of 0 the loop is skipped and
            ' the result is 0.
            n0 = pSsi(0).n
            T1 = t.T(gdayJst)
            sum = 0
            For n = n0 To 1 Step -1
                a = pSsi(n).a
                b = pSsi(n).b
                c = pSsi(n).c
                If pSsi(n).t = 1 Then
                    sum = sum + a * T1 * Math.Cos((b * T1 + c) / 180 * Math.PI)
                Else
                    sum = sum + a * Math.Cos((b * T1 + c) / 180 * Math.PI)
                End If
            Next
            ' The sum goes in through deg, whereas getSekkei stores its sum through ji.
            k.deg = sum

            Return k
        End Get
    End Property

    '赤経取得
    Public ReadOnly Property getSekkei() As Kaku
        Get
            Dim a As Double
            Dim b As Double
            Dim c As Double
            Dim n As Integer
            Dim n0 As Integer
            Dim T1 As Double
            Dim sum As Double
            Dim k As New Kaku

            ' Same series as getSekii, taken over the pSsk table.
            n0 = pSsk(0).n
            T1 = t.T(gdayJst)
            sum = 0
            For n = n0 To 1 Step -1
                a = pSsk(n).a
                b = pSsk(n).b
                c = pSsk(n).c
                If pSsk(n).t = 1 Then
                    sum = sum + a * T1 * Math.Cos((b * T1 + c) / 180 * Math.PI)
                Else
                    sum = sum + a * Math.Cos((b * T1 + c) / 180 * Math.PI)
                End If
            Next
            k.ji = sum

            Return k
        End Get
    End Property

    '月神を描画
    Public Sub draw(ByVal zenOrNan As Boolean, ByVal g As Graphics, ByVal zoom As Double)
        If show = False Then Exit Sub

        Dim x As Single
        Dim y As Single
        Dim tx As Single
        Dim ty As Single
        Dim strAng As Single
        Dim w As Single
        Dim getsurei As Integer
        Dim str As String
        Dim sze As Single

        Dim wHanbun As Single = width / 2
        Dim ptuki As Single

        getsurei = t.getsurei(gdayJst)

        ' The base class receives this call's computed position before sekkeiSekii is read for the
        ' projection below.
        MyBase.sekii = getSekii
        MyBase.sekkei = getSekkei

        If zenOrNan Then
            x = myZahyo.toMelleno(sekkeiSekii).x * zoom
            y = myZahyo.toMelleno(sekkeiSekii).y * zoom
            ' Right ascension in hours becomes radians (12 hours = π) plus a quarter turn, so
            ' sekkeiJi 6 gives π/2 + π/2 = π. The other branch negates the whole angle, giving -π
            ' for the same input.
            ptuki = sekkeiSekii.sekkeiJi / 12 * Math.PI + Math.PI / 2
            Dim p As New Tenmon.stcSekkeiSekiiZahyo
            ' The label anchor keeps the Moon's right ascension but moves its declination by ang,
            ' so the text sits off the disc. ang is subtracted here and added in the other branch,
            ' and width 20 gives a wHanbun of 10.
            Dim ang As Single = wHanbun / myZahyo.seiyaR * 180
            p.setValue(sekkeiSekii.sekkeiJi, sekkeiSekii.sekiiDo - ang)
            tx = myZahyo.toMelleno(p).x * zoom
            ty = myZahyo.toMelleno(p).y * zoom
            ' 15 degrees per hour turns right ascension into a text rotation: sekkeiJi 6 gives 270
            ' here and -90 in the other branch.
            strAng = p.sekkeiJi * 15 + 180
        Else
            x = myZahyo.toNanten(sekkeiSekii).x * zoom
            y = myZahyo.toNanten(sekkeiSekii).y * zoom
            ptuki = -(sekkeiSekii.sekkeiJi / 12 * Math.PI) - Math.PI / 2
            Dim p As New Tenmon.stcSekkeiSekiiZahyo
            Dim ang As Single = wHanbun / myZahyo.seiyaR * 180
            p.setValue(sekkeiSekii.sekkeiJi, sekkeiSekii.sekiiDo + ang)
            tx = myZahyo.toNanten(p).x * zoom
            ty = myZahyo.toNanten(p).y * zoom
            strAng = -p.sekkeiJi * 15
        End If
        ' Only the disc size and the font size are scaled here, because the positions were already
        ' multiplied by zoom above.
        w = width * zoom
        Me.drawMoon(g, x, y, w, getsurei, ptuki, fill, bolFillKage)
        str = gdayJst.Day.ToString & "日"
        ' Kept unrounded, so a small zoom still gives a size above 0.
        sze = intFontSize * zoom
        Me.drawText(zenOrNan, str, strAng, tx, ty, sze, clrFontColor, strFontName, g)

    End Sub

    ''' <summary>
    ''' ang, x and y are Integer, so the Single angle and anchor passed by draw arrive rounded to
    ''' whole numbers. Before rotation, the first chart centres the text below the anchor and the
    ''' other centres it above.
    ''' </summary>
    Private Sub drawText(ByVal zenOrNan As Boolean, ByVal text As String, ByVal ang As Integer, ByVal x As Integer, ByVal y As Integer, ByVal size As Single, ByVal fontColor As Color, ByVal fontName As String, ByVal g As Graphics)

        Dim my_Matrix As Drawing2D.Matrix = New Drawing2D.Matrix
        Dim my_Matrix_Def As Drawing2D.Matrix = New Drawing2D.Matrix
        Dim cpoint As PointF
        cpoint = New System.Drawing.PointF()
        Dim my_StringFormat As StringFormat
        Dim my_Brush As SolidBrush
        Dim my_font As Font

        my_StringFormat = New StringFormat()
        my_Brush = New SolidBrush(fontColor)
        If zenOrNan Then
            my_StringFormat.Alignment = StringAlignment.Center
            my_StringFormat.LineAlignment = StringAlignment.Near
        Else
            my_StringFormat.Alignment = StringAlignment.Center
            my_StringFormat.LineAlignment = StringAlignment.Far
        End If
        Dim ff As New FontFamily(fontName)
        my_font = New Font(ff, size, FontStyle.Regular)

        cpoint = New System.Drawing.PointF(x, y)

        my_Matrix_Def.Reset()
        ' The rotation matrix replaces g.Transform outright, so no transform already on g applies
        ' to the text. The saved transform is put back after DrawString.
        my_Matrix_Def.RotateAt(ang, cpoint, System.Drawing.Drawing2D.MatrixOrder.Append)
        my_Matrix = g.Transform
        g.Transform = my_Matrix_Def
        Call g.DrawString(text, my_font, my_Brush, x, y, my_StringFormat)
        g.Transform = my_Matrix
        my_Matrix_Def.Dispose()
        my_Matrix.Dispose()
        my_StringFormat.Dispose()
        my_font.Dispose()
        ff.Dispose()
        my_Brush.Dispose()

    End Sub

    'getsurei
    Private intGetsurei As Integer
    ''' <summary>
    ''' Recomputed from gdayJst on each read, the same way draw obtains it.
    ''' </summary>
    Public ReadOnly Property getGetsurei() As Integer
        Get
            Return t.getsurei(gdayJst)
        End Get
    End Property

    '月描画
    Private Sub drawMoon(ByVal g As Graphics, ByVal x As Integer, ByVal y As Integer,
                                   ByVal w As Integer, ByVal getsurei As Integer, ByVal th As Double,
                                   ByVal fill As Boolean, ByVal fillshadow As Boolean)
        ' The lit part is a 360-point polygon. Points 0 to 179 trace a half ellipse with
        ' horizontal semi-axis hy and vertical semi-axis r1, and points 359 down to 180 trace
        ' another with semi-axis r2. Both are rotated by th about (x, y), and the area between the
        ' two curves is the lit region.
        Dim pn As Pen = New Pen(MyBase.color)
        Dim ps(359) As PointF

        Dim pn1 As Single
        Dim pn2 As Single
        Dim hy As Single = w / 2

        Dim r1rad As Double
        Dim r1 As Single
        Dim r2 As Single
        Dim w1 As Single
        Dim h1 As Single
        Dim w2 As Single
        Dim h2 As Single
        Dim i As Single

        Dim brush As Brush = New SolidBrush(color)
        Dim brushshadow As Brush = New SolidBrush(clrKageColor)

        ' x, y and w arrive rounded to Integer, so hy is half of a whole-number width.
        For i = 0 To 179
            r1rad = i * Math.PI / 180
            ' r1 and r2 run from hy toward -hy as getsurei grows. Example: getsurei 0 gives r1 =
            ' hy, 11 gives r1 = -4/7 hy, 15 gives the full disc (r1 = -hy, r2 = hy), and 29
            ' gives r2 = -hy.
            If getsurei < 7 Then
                r2 = hy
                r1 = hy * (7 - getsurei) / 7
            ElseIf 7 <= getsurei And getsurei < 15 Then
                r2 = hy
                r1 = hy * (7 - getsurei) / 7
            ElseIf getsurei = 15 Then
                r2 = hy
                r1 = -hy
            ElseIf 15 < getsurei And getsurei <= 22 Then
                r1 = -hy
                r2 = hy * (22 - getsurei) / 7
            ElseIf 22 < getsurei Then
                r1 = -hy
                r2 = hy * (22 - getsurei) / 7
            End If
            ' When r1 equals r2, as at getsurei 0 or 29, both curves coincide and the polygon
            ' encloses nothing. At 7 or 22 one semi-axis is 0 and that edge is a straight
            ' diameter.
            w1 = hy * Math.Cos(r1rad)
            h1 = r1 * Math.Sin(r1rad)
            w2 = hy * Math.Cos(r1rad)
            h2 = r2 * Math.Sin(r1rad)

            ' Rotates (w1, h1) by -th and places it around (x, y), with x mirrored by the leading
            ' minus. ps(359 - i) receives the matching r2 point, so the polygon runs out along one
            ' curve and back along the other.
            pn1 = x - (Math.Cos(-th) * w1 - Math.Sin(-th) * h1)
            pn2 = y + Math.Sin(-th) * w1 + Math.Cos(-th) * h1
            ps(i).X = pn1
            ps(i).Y = pn2
            pn1 = x - (Math.Cos(-th) * w2 - Math.Sin(-th) * h2)
            pn2 = y + Math.Sin(-th) * w2 + Math.Cos(-th) * h2
            ps(359 - i).X = pn1
            ps(359 - i).Y = pn2

        Next

        ' The full disc goes down first, filled in kageColor or outlined in the Moon colour, so
        ' the lit polygon drawn next sits on top of it.
        If fillshadow Then
            g.FillEllipse(brushshadow, x - hy, y - hy, hy * 2, hy * 2)
        Else
            g.DrawEllipse(pn, x - hy, y - hy, hy * 2, hy * 2)
        End If

        If fill Then
            g.FillPolygon(brush, ps)
            g.DrawPolygon(Pens.Black, ps)
        Else
            g.DrawPolygon(pn, ps)
        End If
        pn.Dispose()
        brush.Dispose()
        brushshadow.Dispose()

    End Sub


    ''' <summary>
    ''' MemberwiseClone copies references, so the clone shares the pSsk and pSsi arrays with the
    ''' original.
    ''' </summary>
    Public Function Clone() As Moon
        Return CType(Me.MemberwiseClone(), Moon)
    End Function

End Class
