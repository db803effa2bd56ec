' Loads a prefecture and city coordinate table and a star catalogue, draws stars and an inclined
' great circle into a caller's Graphics, and provides time and coordinate formulas. Locations and
' Koses each read comma-separated records in their constructor, first from a file under "data\"
' and, if that throws, from a same-named embedded resource, and keep the records in fixed arrays
' indexed by number. Koses forwards every observer position or date assigned to it to each loaded
' Tentai, while its draw and Koudou.draw project sky coordinates through the SeizuZahyo passed at
' construction and scale them by zoom. Tenmon's functions take a JST Date, subtract 9 hours to
' reach universal time, and feed one another from Julian day through sidereal time and hour angle
' to horizon coordinates.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.FileIO
Imports VB = Microsoft.VisualBasic
Imports System

''' <summary>
''' Holds the coordinate records in a two-level table: the first index is the prefecture number and
''' the second is the city's position within that prefecture.
''' </summary>
Public Class Locations
    ''' <summary>
    ''' Prefecture numbers 0..48 by city slots 0..400. Slot 0 of each prefecture holds that
    ''' prefecture's first record, but its shi is later overwritten with the prefecture's city
    ''' count, made by Str, which getShiNum reads back with Val.
    ''' </summary>
    Private d(48, 400) As stcLocations

    Public Sub New()
        Dim ch As String = ""
        Dim id As Integer
        Dim sId As Integer


        Dim eda1, eda2, eda3, eda4, tokeidoText As String
        eda1 = ""
        eda2 = ""
        eda3 = ""
        eda4 = ""
        tokeidoText = ""


        Dim kDo, sIndex, kIndex As Integer
        kDo = 0
        sIndex = 0
        kIndex = 0

        Dim fn As Integer = FreeFile()
        Try
            ' Any exception while opening or reading the file sends control to the Catch block,
            ' which builds the table again from the embedded resource.
            FileOpen(fn, "data\IDOKEIDO.DAT", OpenMode.Input)

            ' The first field of the file is read and discarded before the loop as a header.
            Input(fn, ch)
            Do Until EOF(fn)

                Call Input(fn, eda1)
                Call Input(fn, eda2)
                Call Input(fn, eda3)
                Call Input(fn, eda4)
                Call Input(fn, tokeidoText)


                ' Records must be grouped by prefecture number. A record that repeats the previous
                ' number takes the next slot. A new number closes the previous prefecture by
                ' writing its last slot index into slot 0's shi and restarts at slot 0. A number
                ' seen again after another prefecture therefore starts over at slot 0 and
                ' overwrites that prefecture's earlier slots.
                kIndex = Val(eda1)
                If kIndex = kDo Then
                    sIndex = sIndex + 1
                Else
                    d(kDo, 0).shi = Str(sIndex)
                    sIndex = 0
                End If
                ' The first record of each prefecture lands in slot 0, so the prefecture name that
                ' getKenNum matches is the ken field of that first record.
                d(kIndex, sIndex).ken = eda2
                d(kIndex, sIndex).shi = eda3
                d(kIndex, sIndex).yubin = eda4

                d(kIndex, sIndex).tokeiHokui = tokeidoText

                ' East longitude in decimal degrees, read from fixed columns of the text:
                ' characters 2-4 give degrees, 6-7 minutes and 9-12 seconds, and the first
                ' character is skipped. For example, "135", "30" and "36.0" give 135 + 30/60 +
                ' 36/3600 = 135.51.
                d(kIndex, sIndex).tokeiDo = Val(Mid(tokeidoText, 2, 3)) _
                                            + Val(Mid(tokeidoText, 6, 2)) / 60 _
                                            + Val(Mid(tokeidoText, 9, 4)) / 60 / 60


                ' North latitude is read the same way from characters 15-16 (degrees), 18-19
                ' (minutes) and 21-24 (seconds).
                d(kIndex, sIndex).hokuiDo = Val(Mid(tokeidoText, 15, 2)) _
                                            + Val(Mid(tokeidoText, 18, 2)) / 60 _
                                            + Val(Mid(tokeidoText, 21, 4)) / 60 / 60

                kDo = kIndex
            Loop


            ' The loop only closes a prefecture when the number changes, so the last prefecture's
            ' count is written here after the loop ends.
            d(kIndex, 0).shi = Str(sIndex)
            FileClose(fn)

        Catch ex As Exception
            FileClose(fn)

            Dim locationList() As String
            Dim stmp() As String
            locationList = My.Resources.IDOKEIDO.Split(vbCrLf)
            id = locationList.GetUpperBound(0)
            For sId = 1 To id
                stmp = locationList(sId).Split(",")

                eda1 = stmp(0)
                eda2 = stmp(1)
                eda3 = stmp(2)
                eda4 = stmp(3)
                tokeidoText = stmp(4)


                kIndex = Val(eda1)
                If kIndex = kDo Then
                    sIndex = sIndex + 1
                Else
                    d(kDo, 0).shi = Str(sIndex)
                    sIndex = 0
                End If
                d(kIndex, sIndex).ken = eda2
                d(kIndex, sIndex).shi = eda3
                d(kIndex, sIndex).yubin = eda4

                d(kIndex, sIndex).tokeiHokui = tokeidoText

                d(kIndex, sIndex).tokeiDo = Val(Mid(tokeidoText, 2, 3)) _
                                            + Val(Mid(tokeidoText, 6, 2)) / 60 _
                                            + Val(Mid(tokeidoText, 9, 4)) / 60 / 60


                d(kIndex, sIndex).hokuiDo = Val(Mid(tokeidoText, 15, 2)) _
                                            + Val(Mid(tokeidoText, 18, 2)) / 60 _
                                            + Val(Mid(tokeidoText, 21, 4)) / 60 / 60

                kDo = kIndex
            Next
            d(kIndex, 0).shi = Str(sIndex)
        End Try
    End Sub

    ''' <summary>
    ''' One location record: the prefecture and city names, a code field, the raw coordinate text,
    ''' and the two coordinates converted from that text into decimal degrees.
    ''' </summary>
    Public Structure stcLocations
        Dim ken As String
        Dim shi As String
        Dim yubin As String
        Dim tokeiHokui As String
        Dim tokeiDo As Double
        Dim hokuiDo As Double
    End Structure

    ''' <summary>
    ''' Returns a copy of the structure because it is a value type, so changing the result does not
    ''' change the table. Indexes outside 0..48 or 0..400 throw IndexOutOfRangeException.
    ''' </summary>
    Default Public ReadOnly Property Location(ByVal k As Integer, ByVal s As Integer) As stcLocations
        Get
            Location = d(k, s)
        End Get
    End Property

    Public ReadOnly Property ken(ByVal k As Integer, ByVal s As Integer) As String
        Get
            Return d(k, s).ken
        End Get
    End Property

    Public ReadOnly Property shi(ByVal k As Integer, ByVal s As Integer) As String
        Get
            Return d(k, s).shi
        End Get
    End Property

    Public ReadOnly Property yubin(ByVal k As Integer, ByVal s As Integer) As String
        Get
            Return d(k, s).yubin
        End Get
    End Property

    Public ReadOnly Property tokeiHokui(ByVal k As Integer, ByVal s As Integer) As String
        Get
            Return d(k, s).tokeiHokui
        End Get
    End Property

    Public ReadOnly Property tokeiDo(ByVal k As Integer, ByVal s As Integer) As Double
        Get
            Return d(k, s).tokeiDo
        End Get
    End Property

    Public ReadOnly Property hokuiDo(ByVal k As Integer, ByVal s As Integer) As Double
        Get
            Return d(k, s).hokuiDo
        End Get
    End Property

    ''' <summary>
    ''' If the city is not found, getShiNum returns 0, so the prefecture's slot-0 record supplies
    ''' the value. If the prefecture is also unknown, row 0 is used. getHokuiDo and getTokeiHokui
    ''' below resolve names the same way.
    ''' </summary>
    Public Function getTokeiDo(ByVal ken As String, ByVal shi As String) As Double
        Dim i As Integer = getKenNum(ken)
        Dim j As Integer = getShiNum(ken, shi)
        Return d(i, j).tokeiDo
    End Function

    Public Function getHokuiDo(ByVal ken As String, ByVal shi As String) As Double
        Dim i As Integer = getKenNum(ken)
        Dim j As Integer = getShiNum(ken, shi)
        Return d(i, j).hokuiDo
    End Function

    Public Function getTokeiHokui(ByVal ken As String, ByVal shi As String) As String
        Dim i As Integer = getKenNum(ken)
        Dim j As Integer = getShiNum(ken, shi)
        getTokeiHokui = d(i, j).tokeiHokui
    End Function

    ''' <summary>
    ''' Returns the last match among 1..48, or 0 when none matches, also for Nothing, the name of the
    ''' empty location that an unknown prefecture gives (String.Equals, unlike =, does not take an
    ''' empty slot's Nothing for ""). Only the argument is trimmed, not the stored names.
    ''' </summary>
    Public Function getKenNum(ByVal ken As String) As Integer
        Dim match As Integer
        Dim ken1 As String = Trim(ken)
        For i As Integer = 1 To 48
            If String.Equals(d(i, 0).ken, ken1) Then
                match = i
            End If
        Next
        Return match
    End Function

    ''' <summary>
    ''' Returns the last slot in 1..count whose shi equals the trimmed name, or 0. Slot 0 is never
    ''' compared because its shi holds the count rather than a name. Stored names are compared
    ''' untrimmed with VB's =.
    ''' </summary>
    Public Function getShiNum(ByVal ken As String, ByVal shi As String) As Integer
        Dim match, i, k As Integer
        Dim shi1 As String = Trim(shi)

        k = getKenNum(ken)
        ' The upper bound is the count that the constructor wrote into slot 0, converted back from
        ' text with Val.
        For i = 1 To Val(Me.Location(k, 0).shi)
            If d(k, i).shi = shi1 Then
                match = i
            End If
        Next
        getShiNum = match
    End Function


    ''' <summary>
    ''' MemberwiseClone makes a shallow copy, so the clone and the original share the same array d.
    ''' </summary>
    Public Function Clone() As Locations
        Return CType(Me.MemberwiseClone(), Locations)
    End Function

End Class

''' <summary>
''' Draws the great circle inclined 23.5° to the celestial equator as a polyline, using a colour,
''' pen width, dash style and visibility flag.
''' </summary>
Public Class Koudou
    Private clrColor As System.Drawing.Color
    Private intWidth As Integer
    Private intStyle As Integer
    Private bolShow As Boolean
    Private myZahyo As SeizuZahyo

    Public Sub New(ByVal zahyo As SeizuZahyo)
        myZahyo = zahyo
        clrColor = Color.Yellow
        intStyle = 1
        bolShow = True
    End Sub
    Public Property show
        Get
            Return bolShow
        End Get
        Set(ByVal value)
            bolShow = value
        End Set
    End Property
    Public Property width() As Integer
        Get
            Return intWidth
        End Get
        Set(ByVal Value As Integer)
            intWidth = Value
        End Set
    End Property

    Public Property color() As Color
        Get
            Return clrColor
        End Get
        Set(ByVal Value As Color)
            clrColor = Value
        End Set
    End Property

    Public Property style() As Integer
        Get
            Return intStyle
        End Get
        Set(ByVal Value As Integer)
            intStyle = Value
        End Set
    End Property

    ''' <summary>
    ''' Walks the circle in 2° steps from 0 to 360, giving 181 points and 180 segments. Each point
    ''' is converted to right ascension and declination, projected with toMelleno, scaled by zoom
    ''' and rounded to integer pixels.
    ''' </summary>
    Public Overloads Sub draw(ByVal zenOrNan As Boolean, ByVal g As Graphics, ByVal zoom As Double)
        Dim sKaiten, sChokkaku As Single
        Dim x2, y2 As Integer
        Dim lastX2, lastY2 As Integer
        Dim Di As Integer
        Dim Pi As Double = System.Math.PI
        Dim sekiiRad, koukeiRad As Single
        Dim shazi As Single
        Dim sekkeisekii As stcSekkeiSekiiZahyo
        Dim pen1 As New System.Drawing.Pen(clrColor, intWidth)

        ' When the circle is hidden, the pen created above is released before returning. Otherwise
        ' it is released at the end of the method.
        If Not bolShow Then pen1.Dispose() : Exit Sub

        Select Case intStyle
            Case 0
                pen1.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
            Case 1
                pen1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
            Case 2
                pen1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        End Select

        ' The tilt is -66.5°. Because sin(-66.5°) = -cos 23.5°, the next line computes tan α = cos
        ' 23.5° · tan λ.
        shazi = -66.5 * pi / 180

        For Di = 0 To 360 Step 2
            koukeiRad = Di * pi / 180
            sChokkaku = Math.Atan(-Math.Tan(koukeiRad) * Math.Sin(shazi))

            ' Math.Atan only returns angles in -90°..90°. For longitudes from 90° up to 270°,
            ' adding π moves the angle into the correct half-turn, for example 120° maps to about
            ' 122°, not about -58°.
            If Di < 90 Then
                sKaiten = sChokkaku
            ElseIf Di < 180 Then
                sKaiten = sChokkaku + pi
            ElseIf Di < 270 Then
                sKaiten = sChokkaku + pi
            Else
                sKaiten = sChokkaku
            End If


            ' In the zenOrNan False branch both angles are negated before the same toMelleno
            ' projection.
            sekiiRad = Math.Atan(-Math.Sin(sKaiten) / Math.Tan(shazi))
            If zenOrNan Then
                sekkeisekii.setRadValue(sKaiten, sekiiRad)
                x2 = (myZahyo.toMelleno(sekkeisekii).x * zoom)
                y2 = (myZahyo.toMelleno(sekkeisekii).y * zoom)
            Else
                sekkeisekii.setRadValue(-sKaiten, -sekiiRad)
                x2 = (myZahyo.toMelleno(sekkeisekii).x * zoom)
                y2 = (myZahyo.toMelleno(sekkeisekii).y * zoom)
            End If

            ' The first point has no previous point, so it only sets lastX2 and lastY2 and no line
            ' is drawn.
            If Di <> 0 Then
                g.DrawLine(pen1, x2, y2, lastX2, lastY2)
            End If
            lastX2 = x2
            lastY2 = y2

        Next Di
        pen1.Dispose()
    End Sub

End Class

''' <summary>
''' Star catalogue held as Tentai objects indexed by catalogue number, with the drawing settings
''' used to plot each star as a filled or outlined circle and, optionally, its number.
''' </summary>
Public Class Koses

    ''' <summary>
    ''' Catalogue numbers up to 121000 index this array directly. Unused numbers stay Nothing, and
    ''' every loop over 1..intKoseNum skips them.
    ''' </summary>
    Private clsKose(121000) As Tentai
    Private myIdoKeido As stcIdoKeidoZahyo
    Private myZahyo As SeizuZahyo
    Private datGdayJST As Date
    Private intKoseNum As Integer
    Private intMinTokyu As Integer
    Private intLineWidth As Integer
    Private intLineStyle As Integer
    Private intFontSize As Integer
    Private sngWidth As Single
    Private clrColor As Color
    Private bolSpectrum As Boolean
    Private bolFill As Boolean
    Private bolMug As Boolean
    Private bolShowNum As Boolean
    Private bolShow As Boolean
    Private clrSpectrum As New System.Collections.Hashtable

    ''' <summary>
    ''' Each record holds a number, right ascension text (read with setHM), declination text (read
    ''' with setDMS), a magnitude and a spectral class. Drawing and time defaults are applied after
    ''' either load path.
    ''' </summary>
    Public Sub New(ByVal zahyo As SeizuZahyo, ByVal fileName As String)
        Dim str() As String
        Dim tokyu As Integer
        Dim i As Integer, k As Integer, j As Integer

        Dim strAraki As String = ""
        Dim strBusin As String = ""
        Dim strKeii As String = ""
        Dim strSpectrum As String = ""

        myZahyo = zahyo

        Dim fn As Integer = FreeFile()
        Try
            FileOpen(fn, "data\" + fileName, OpenMode.Input)

            j = 0
            ' Skips the file's leading header field.
            Input(fn, strAraki)
            Do Until EOF(fn)
                j = j + 1
                Call Input(fn, i)
                Call Input(fn, strBusin)
                Call Input(fn, strKeii)
                Call Input(fn, tokyu)
                Try
                    ' Only the first letter is kept, as on the resource path: draw looks colours up
                    ' by the class letter.
                    Call Input(fn, strSpectrum)
                Catch ex As Exception
                    strSpectrum = "N"
                End Try
                ' A star number of 0 is replaced by the record's ordinal j, so unnumbered records
                ' still get distinct slots. A duplicate number replaces the earlier star in that
                ' slot.
                If i = 0 Then i = j
                clsKose(i) = New Tentai
                clsKose(i).tokyu = tokyu
                clsKose(i).sekkei.setHM(strBusin)
                clsKose(i).sekii.setDMS(strKeii)
                clsKose(i).spectrum = Left(strSpectrum, 1)
                ' k tracks the highest star number stored, because numbers can skip values and
                ' exceed the record count.
                If i > k Then k = i

            Loop
            ' The highest star number or the record count, whichever is larger, as on the
            ' resource path, so every star is reached by the 1..koseN loops.
            If k > j Then intKoseNum = k Else intKoseNum = j
            FileClose(fn)

        Catch ex As Exception
            FileClose(fn)
            Dim ekiN As Integer
            ' Resource fallback. The resource is chosen by the file name, ignoring case. A name
            ' that matches none of the five choices leaves ekiN at 0, so no stars are loaded and
            ' koseN becomes 0.
            str = Split(My.Resources.MILKYWAY, vbCrLf)
            If fileName.ToLower = "yale45" Then
                str = Split(My.Resources.YALE45, vbCrLf)
                ekiN = str.GetUpperBound(0) - 1
            ElseIf fileName.ToLower = "kosei.dat" Then
                str = Split(My.Resources.KOSEI, vbCrLf)
                ekiN = str.GetUpperBound(0) - 1
            ElseIf fileName.ToLower = "yale" Then
                str = Split(My.Resources.YALE, vbCrLf)
                ekiN = str.GetUpperBound(0) - 1
            ElseIf fileName.ToLower = "hip_main" Then
                str = Split(My.Resources.HIP_MAIN, vbCrLf)
                ekiN = str.GetUpperBound(0) - 1
            ElseIf fileName.ToLower = "milkyway.dat" Then
                str = Split(My.Resources.MILKYWAY, vbCrLf)
                ekiN = str.GetUpperBound(0) - 1
            End If

            Dim items() As String
            For j = 1 To ekiN
                ' The split is limited to 5 fields, so the spectral field and anything after it
                ' stays in items(4).
                items = Split(str(j), ",", 5)
                i = Val(items(0))
                strBusin = items(1)
                strKeii = items(2)
                tokyu = Val(items(3))
                If i > k Then k = i

                Try
                    ' A missing or empty spectral field throws here and becomes "N", which draw
                    ' shows in the base colour.
                    strSpectrum = items(4).Substring(0, 1)
                Catch ex2 As Exception
                    strSpectrum = "N"
                End Try

                If i = 0 Then i = j

                clsKose(i) = New Tentai
                clsKose(i).tokyu = tokyu
                clsKose(i).sekii.setDMS(strKeii)
                clsKose(i).sekkei.setHM(strBusin)
                clsKose(i).spectrum = strSpectrum
            Next

            ' Takes the larger of the highest star number and the record count, so every stored
            ' slot falls within 1..koseN.
            If k > ekiN Then
                intKoseNum = k
            Else
                intKoseNum = ekiN
            End If
        End Try

        ' The initial chart time is 20:00 on the current day.
        datGdayJST = Now()
        datGdayJST = CType(datGdayJST.Date + " 20:00:00", Date)

        clrColor = Color.Yellow
        intMinTokyu = 6
        sngWidth = 2
        intLineWidth = 1
        intFontSize = 3
        ' Default observer position: 135° east, 35° north. This value is stored here only and is
        ' not sent to the stars until idoKeido is assigned.
        myIdoKeido.setValue(135, 35)
        bolFill = True
        bolMug = False
        bolShow = True

        ' Colours keyed by spectral class letter, used by draw only when showSpectrum is on.
        clrSpectrum("O") = Color.DeepSkyBlue
        clrSpectrum("B") = Color.LightSkyBlue
        clrSpectrum("A") = Color.White
        clrSpectrum("F") = Color.Khaki
        clrSpectrum("G") = Color.Yellow
        clrSpectrum("K") = Color.Orange
        clrSpectrum("M") = Color.Red
        ' "N" takes the colour set at construction. draw uses clrColor directly for "N" stars, so
        ' a later change to color reaches them even though this entry keeps the original colour.
        clrSpectrum("N") = clrColor
    End Sub

    Default Public ReadOnly Property kose(ByVal i As Integer) As Tentai
        Get
            kose = clsKose(i)
        End Get
    End Property


    Public ReadOnly Property zahyo() As SeizuZahyo
        Get
            zahyo = myZahyo
        End Get
    End Property

    ''' <summary>
    ''' Setting the date stores it and copies it into every loaded star, so the stars and the
    ''' collection stay on the same time.
    ''' </summary>
    Public Property gDayJST() As Date
        Get
            gDayJST = datGdayJST
        End Get
        Set(ByVal Value As Date)
            Dim i As Integer
            datGdayJST = Value
            For i = 1 To intKoseNum
                If clsKose(i) Is Nothing Then Continue For
                clsKose(i).gdayJst = Value
            Next i
        End Set
    End Property

    Public Property color() As Color
        Get
            color = clrColor
        End Get
        Set(ByVal Value As Color)
            clrColor = Value
        End Set
    End Property

    Public ReadOnly Property koseN() As Integer
        Get
            koseN = intKoseNum
        End Get
    End Property

    ''' <summary>
    ''' Like gDayJST, setting the position copies it into every loaded star.
    ''' </summary>
    Public Property idoKeido() As stcIdoKeidoZahyo
        Get
            idoKeido = myIdoKeido
        End Get
        Set(ByVal Value As stcIdoKeidoZahyo)
            Dim i As Integer
            myIdoKeido = Value
            For i = 1 To intKoseNum
                If clsKose(i) Is Nothing Then Continue For
                clsKose(i).idokeido = Value
            Next
        End Set
    End Property


    Public Property minTokyu() As Integer
        Get
            minTokyu = intMinTokyu
        End Get
        Set(ByVal Value As Integer)
            intMinTokyu = Value
        End Set
    End Property

    Public Property showSpectrum() As Boolean
        Get
            Return bolSpectrum
        End Get
        Set(ByVal value As Boolean)
            bolSpectrum = value
        End Set
    End Property

    Public Property fill() As Boolean
        Get
            fill = bolFill
        End Get
        Set(ByVal Value As Boolean)
            bolFill = Value
        End Set
    End Property

    Public Property mug() As Boolean
        Get
            mug = bolMug
        End Get
        Set(ByVal Value As Boolean)
            bolMug = Value
        End Set
    End Property


    Public Property width() As Single
        Get
            width = sngWidth
        End Get
        Set(ByVal Value As Single)
            sngWidth = Value
        End Set
    End Property

    Public Property lineWidth() As Integer
        Get
            lineWidth = intLineWidth
        End Get
        Set(ByVal Value As Integer)
            intLineWidth = Value
        End Set
    End Property

    Public Property lineStyle() As Integer
        Get
            lineStyle = intLineStyle
        End Get
        Set(ByVal Value As Integer)
            intLineStyle = Value
        End Set
    End Property

    Public Property showNum() As Boolean
        Get
            showNum = bolShowNum
        End Get
        Set(ByVal value As Boolean)
            bolShowNum = value
        End Set
    End Property
    Public Property show() As Boolean
        Get
            Return bolShow
        End Get
        Set(ByVal value As Boolean)
            bolShow = value
        End Set
    End Property

    ''' <summary>
    ''' Reads or replaces the colour for one spectral letter in the Hashtable. Letters other than O,
    ''' B, A, F, G, K, M and N have no entry until one is set.
    ''' </summary>
    Public Property spectrumColor(ByVal t As String) As Color
        Get
            Return clrSpectrum(t)
        End Get
        Set(ByVal value As Color)
            clrSpectrum(t) = value
        End Set
    End Property

    ''' <summary>
    ''' Draws every loaded star whose magnitude is at or below minTokyu, using a radius based on its
    ''' magnitude. Stars are projected with toMelleno when zenOrNan is True and with toNanten
    ''' otherwise, and all coordinates are scaled by zoom.
    ''' </summary>
    Overridable Overloads Sub draw(ByVal zenOrNan As Boolean, ByVal g As Graphics, ByVal zoom As Double)
        If Not bolShow Then Exit Sub

        Dim x, y, x2, y2, r, ft As Single
        Dim i As Integer
        Dim pen1 As New System.Drawing.Pen(clrColor)
        Dim br1 As New System.Drawing.SolidBrush(clrColor)
        Dim fnt1 As New System.Drawing.Font("ＭＳ　ゴシック", intFontSize * zoom)

        pen1.Width = intLineWidth
        If intLineStyle = 1 Then pen1.DashStyle = Drawing2D.DashStyle.Dot
        If intLineStyle = 2 Then pen1.DashStyle = Drawing2D.DashStyle.Dash

        For i = 1 To intKoseNum
            If clsKose(i) Is Nothing Then Continue For
            ' Geometric sizing: each magnitude step divides the radius by √2.5. With width 2,
            ' magnitude 1 gives r = 1 and magnitude 3 gives r = 0.4.
            If bolMug Then
                r = (sngWidth / 2) / (Math.Sqrt(2.5) ^ (clsKose(i).tokyu - 1))
            Else
                ' Linear sizing caps magnitudes above 6 at 6, while brighter or negative values
                ' pass through unchanged.
                If clsKose(i).tokyu > 6 Then
                    ft = 6
                Else
                    ft = clsKose(i).tokyu
                End If

                ' With width 2, magnitude 0 gives r = 1, magnitude 6 gives r = 1/13 ≈ 0.077, and
                ' magnitude -1 gives 15/13 ≈ 1.15.
                r = sngWidth / 2 / 13 * (13 - ft * 2)
            End If

            If zenOrNan Then
                x2 = myZahyo.toMelleno(clsKose(i).sekkeiSekii).x
                y2 = myZahyo.toMelleno(clsKose(i).sekkeiSekii).y
            Else
                x2 = myZahyo.toNanten(clsKose(i).sekkeiSekii).x
                y2 = myZahyo.toNanten(clsKose(i).sekkeiSekii).y
            End If

            r = r * zoom
            x = x2 * zoom
            y = y2 * zoom

            ' Besides the magnitude limit, a slot whose right ascension, declination and magnitude
            ' are all zero is not drawn.
            If clsKose(i).tokyu <= intMinTokyu And (clsKose(i).sekkeiSekii.sekiiDo <> 0 Or clsKose(i).sekkeiSekii.sekkeiJi <> 0 Or clsKose(i).tokyu <> 0) Then
                ' The pen and brush keep the last spectral colour until another star changes it,
                ' and the number label uses the same brush, so labels follow their star's colour.
                If Me.showSpectrum Then
                    If clsKose(i).spectrum = "N" Then
                        pen1.Color = clrColor
                        br1.Color = clrColor
                    Else
                        pen1.Color = clrSpectrum(clsKose(i).spectrum)
                        br1.Color = clrSpectrum(clsKose(i).spectrum)
                    End If
                End If

                If bolFill Then
                    g.FillEllipse(br1, x - r, y - r, r * 2, r * 2)  'FILL
                Else
                    g.DrawEllipse(pen1, x - r, y - r, r * 2, r * 2)
                End If
                ' Each label is placed at offset 5 with format "R", meaning to the right of the
                ' star and vertically centred.
                If bolShowNum Then drawText(zenOrNan, i.ToString(), fnt1, br1, "R", 5, clsKose(i).sekkeiSekii, g, zoom)
            End If
        Next
        pen1.Dispose()
        br1.Dispose()
        fnt1.Dispose()
    End Sub


    ''' <summary>
    ''' Draws text next to a sky position. The pixel offset for the chosen format is converted into
    ''' a shift in right ascension and declination. The shifted point is then projected and the text
    ''' is rotated about it to follow the hour circle.
    ''' </summary>
    Private Sub drawText(ByVal zenOrNan As Boolean, ByVal text As String, ByVal fnt As Font, ByVal br As Brush, ByVal formatType As String, ByVal offset As Integer, ByVal sekkeisekii As stcSekkeiSekiiZahyo, ByVal g As Graphics, ByVal zoom As Double)
        Dim degrees As Integer
        Dim xoff As Double, yoff As Double
        Dim matrix1 As New System.Drawing.Drawing2D.Matrix
        Dim matrix2 As New System.Drawing.Drawing2D.Matrix
        Dim currentPoint As PointF
        currentPoint = New PointF
        Dim sf As New StringFormat()
        Dim tmpXi, tmpYi As Integer

        Select Case formatType
            Case "R"
                sf.Alignment = StringAlignment.Near
                sf.LineAlignment = StringAlignment.Center
                xoff = -offset
                yoff = (0)
            Case "TR"
                sf.Alignment = StringAlignment.Near
                sf.LineAlignment = StringAlignment.Far
                xoff = -offset
                yoff = (offset)
            Case "BR"
                sf.Alignment = StringAlignment.Near
                sf.LineAlignment = StringAlignment.Near
                xoff = -offset
                yoff = -offset
            Case "L"
                sf.Alignment = StringAlignment.Far
                sf.LineAlignment = StringAlignment.Center
                xoff = offset
                yoff = (0)
            Case "TL"
                sf.Alignment = StringAlignment.Far
                sf.LineAlignment = StringAlignment.Far
                xoff = offset
                yoff = (offset)
            Case "BL"
                sf.Alignment = StringAlignment.Far
                sf.LineAlignment = StringAlignment.Far
                xoff = offset
                yoff = -offset
            Case "T"
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Far
                xoff = 0
                yoff = (offset)
            Case "B"
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Near
                xoff = 0
                yoff = -offset
        End Select

        If zenOrNan Then
            ' The horizontal offset becomes hours: xoff × 12 divided by 4·π·seiyaR·(90−dec)/180,
            ' which is the circumference of a circle of radius seiyaR·(90−dec)/90. The southern
            ' branch subtracts instead.
            sekkeisekii.sekkeiJi = sekkeisekii.sekkeiJi + xOff * 12 / (Math.PI * myZahyo.seiyaR * (90 - sekkeisekii.sekiiDo) / 180) / 4
            ' The vertical offset becomes degrees: yoff × 90 / seiyaR. With seiyaR 100, an offset
            ' of 5 moves the point by 4.5°.
            sekkeisekii.sekiiDo = sekkeisekii.sekiiDo + yOff * 180 / myZahyo.seiyaR / 2

            tmpXi = myZahyo.toMelleno(sekkeisekii).x * zoom
            tmpYi = myZahyo.toMelleno(sekkeisekii).y * zoom

            ' The rotation follows the shifted right ascension. For 6h it is 270° here and -90° in
            ' the southern branch. Assigning to an Integer rounds it to whole degrees.
            degrees = 180 + sekkeisekii.sekkeiJi * 15
        Else
            sekkeisekii.sekkeiJi = sekkeisekii.sekkeiJi - xOff * 12 / (Math.PI * myZahyo.seiyaR * (90 - sekkeisekii.sekiiDo) / 180) / 4
            sekkeisekii.sekiiDo = sekkeisekii.sekiiDo - yOff * 180 / myZahyo.seiyaR / 2

            tmpXi = myZahyo.toNanten(sekkeisekii).x * zoom
            tmpYi = myZahyo.toNanten(sekkeisekii).y * zoom

            degrees = -sekkeisekii.sekkeiJi * 15
        End If
        currentPoint = New PointF(tmpXi, tmpYi)

        ' matrix2 holds only this rotation and replaces the Graphics transform while the string is
        ' drawn, so any transform already set on g does not apply to the label. The saved
        ' transform is restored right after.
        matrix2.Reset()
        matrix2.RotateAt(degrees, currentPoint, System.Drawing.Drawing2D.MatrixOrder.Append)
        matrix1 = g.Transform
        g.Transform = matrix2
        g.DrawString(text, fnt, br, tmpXi, tmpYi, sf)
        g.Transform = matrix1

        matrix2.Dispose()
        matrix1.Dispose()
        sf.Dispose()
    End Sub

    ''' <summary>
    ''' Shallow copy: the clone shares clsKose and the spectral colour Hashtable with the original.
    ''' </summary>
    Public Function Clone() As Koses
        Return CType(Me.MemberwiseClone(), Koses)
    End Function
End Class

''' <summary>
''' Astronomical formulas that take a JST Date. Later functions build on earlier ones:
''' julianDayTime, then mJulianDayTime, greenwichKoseJi, chihoKoseJi, jikakuDo, and finally
''' getChihei.
''' </summary>
Public Class Tenmon
    Public Structure stcSekkeiSekiiZahyo  '赤経赤緯座標
        Public sekkeiJi As Double      '赤経(時)
        Public sekiiDo As Double       '赤緯(度)
        Public Sub setValue(ByVal dblSekkeiJi As Double, ByVal dblSekiiDo As Double)
            Me.sekkeiJi = dblSekkeiJi
            Me.sekiiDo = dblSekiiDo
        End Sub
        Public Sub setRadValue(ByVal dblSekkeiRad As Double, ByVal dblSekiiRad As Double)
            ' Converts radians to hours and degrees: π/2 gives 6h of right ascension or 90° of
            ' declination.
            Me.sekkeiJi = dblSekkeiRad / Math.PI * 12
            Me.sekiiDo = dblSekiiRad / Math.PI * 180
        End Sub
    End Structure
    Public Structure stcIdoKeidoZahyo  '設置ポイント緯度経度
        Public tokeiDo As Double       '東経
        Public hokuiDo As Double      '北緯
        Public Sub setValue(ByVal dblTokeiDo As Double, ByVal dblHokuiDo As Double)
            Me.tokeiDo = dblTokeiDo
            Me.hokuiDo = dblHokuiDo
        End Sub
    End Structure
    Public Structure stcChiheiZahyo  '設置ポイントにおける地平座標
        Public hoiJi As Double      '方位角
        Public kodoDo As Double     '高度角
        Public Sub setValue(ByVal dblHouiJi As Double, ByVal dblKodoDo As Double)
            Me.hoiJi = dblHouiJi
            Me.kodoDo = dblKodoDo
        End Sub
    End Structure
    ''' <summary>
    ''' Julian day at 0h UT of the date's calendar day. The time of day is ignored.
    ''' </summary>
    Public Function julianDay(ByVal gregorianDayJST As Date) As Double
        ''グレゴリオ暦1582年10月15日以降用の、ユリウス日関数
        Dim y As Integer = gregorianDayJST.Year
        Dim m As Integer = gregorianDayJST.Month
        Dim d As Integer = gregorianDayJST.Day
        ' January and February are counted as months 13 and 14 of the previous year, which makes
        ' the 30.6001 month term work across the year boundary.
        If m <= 2 Then
            y = y - 1
            m = m + 12
        End If
        Dim a As Integer = Int(y / 100)
        Dim b As Integer = 2 - a + Int(a / 4)
        Dim c As Integer
        If y > 0 Then
            c = Int(365.25 * y)
        Else
            c = Int(365.25 * y - 0.75)
        End If
        ' Example, 2000-01-01: y=1999, m=13, a=19, b=-13, c=730134, and the month term is 428,
        ' giving 1720994.5 + 428 − 13 + 730134 + 1 = 2451544.5.
        Return 1720994.5 + Int(30.6001 * (m + 1)) + b + c + d
    End Function
    ''' <summary>
    ''' Seconds are ignored. For example, 2000-01-01 09:00 JST becomes 00:00 UT and returns
    ''' 2451544.5. Times before 09:00 JST fall on the previous UT day.
    ''' </summary>
    Public Function julianDayTime(ByVal gregorianDayJST As Date) As Double
        ''グレゴリオ暦1582年10月15日以降用の、ユリウス日＋時刻関数
        ''JST(Japan Standard Time 日本標準時)から9時間を引いて世界時にする
        Dim y As Integer = gregorianDayJST.Year
        Dim m As Integer = gregorianDayJST.Month
        Dim d As Integer = gregorianDayJST.Day
        Dim hh As Integer = gregorianDayJST.Hour
        Dim mm As Integer = gregorianDayJST.Minute
        If m <= 2 Then
            y = y - 1
            m = m + 12
        End If
        Dim a As Integer = Int(y / 100)
        Dim b As Integer = 2 - a + Int(a / 4)
        Dim c As Integer
        If y > 0 Then
            c = Int(365.25 * y)
        Else
            c = Int(365.25 * y - 0.75)
        End If
        ''日にち＋時分を時差を除いて日にちに加算したもの
        Return 1720994.5 + Int(30.6001 * (m + 1)) + b + c + d + (hh - 9) / 24 + mm / 1440
    End Function
    Public Function mJulianDayTime(ByVal gregorianDayJST As Date) As Double
        ''修正ユリウス日(ユリウス日から2400000.5を引いたもの)
        Return julianDayTime(gregorianDayJST) - 2400000.5
    End Function
    ''' <summary>
    ''' Example: 2000-01-01 21:00 JST gives MJD 51544.5 and c ≈ 11576.779, so the result is 0.779 ×
    ''' 24 ≈ 18.70 hours.
    ''' </summary>
    Public Function greenwichKoseJi(ByVal gregorianDayJST As Date) As Double
        ''グリニッジ恒星時(時)
        Dim mjd As Double = mJulianDayTime(gregorianDayJST)
        Dim c As Double   ''恒星時(日単位)
        Dim t As Double   ''日の小数部
        c = 0.67239 + 1.00273781 * (mjd - 40000)
        ' Int rounds down toward negative infinity, so the fraction stays in 0..1 even when c is
        ' negative for early dates.
        t = c - Int(c)  ''整数以下の少数に変換する
        Return t * 24  ''時数に変換する
    End Function
    Public Function chihoKoseJi(ByVal gregorianDayJST As Date, ByVal tokeiDo As Double) As Double
        ''『地方恒星時』は『グリニッジ恒星時』に経度による時差を加えたもの
        Dim t As Double
        ' Adds east longitude ÷ 15 hours. Only results above 24 are wrapped, so a negative (west)
        ' longitude can leave a negative value. Example: 18.70 + 135/15 = 27.70, which becomes
        ' 3.70.
        t = greenwichKoseJi(gregorianDayJST) - (-tokeiDo / 15)
        If t > 24 Then t = t - 24
        Return t
    End Function
    Public Function rikigakuJi(ByVal gregorianDayJST As Date) As Double
        ''力学時(時)
        Dim y As Integer = gregorianDayJST.Year
        Dim h As Integer = gregorianDayJST.Hour
        Dim m As Integer = gregorianDayJST.Minute
        Dim s As Integer = gregorianDayJST.Second
        ' Returns UT hours of the day plus a correction in seconds that grows by 0.8 per year from
        ' 58 in 1990, for example 66 s in 2000. Before 09:00 JST the hour part is negative.
        Dim dt As Double = 58 + 0.8 * (y - 1990)    ''1990年を基準とした年0.8秒の補正
        Return (h - 9) + m / 60 + (s + dt) / 3600    ''時差調整をする
    End Function
    Public Function T(ByVal gregorianDayJST As Date) As Double
        ''J2000.0からのユリウス世紀数
        Dim dt As Double = rikigakuJi(gregorianDayJST)
        Dim jd As Double = julianDay(gregorianDayJST)
        ' 876600 = 36525 × 24, which converts the hours from rikigakuJi into centuries and adds
        ' them to the centuries counted from 2451545.0 to the day's 0h.
        Return (jd - 2451545#) / 36525 + dt / 876600
    End Function
    ''' <summary>
    ''' Hour angle in degrees, (local sidereal time − right ascension) × 15. It is not normalised,
    ''' so it can be negative or above 360.
    ''' </summary>
    Public Function jikakuDo(ByVal gregorianDayJST As Date, ByVal tokeiDo As Double, ByVal sekkeiJi As Double) As Double
        ''地方恒星時と赤経から時角(度)を求める
        Return chihoKoseJi(gregorianDayJST, tokeiDo) * 15 - (sekkeiJi * 15)
    End Function
    ''' <summary>
    ''' Approximate moon age in days from a 19-year cycle. Example, 2000-01-01: a=2009 and b=−97.
    ''' VB's Mod keeps the dividend's sign, giving −7, which is corrected to 23, and January adds 2
    ''' to give 25. Results range from 0 to 31.
    ''' </summary>
    Public Function getsurei(ByVal gregorianDayJST As Date) As Integer
        ''月齢を求める
        Dim y As Integer = gregorianDayJST.Year
        Dim m As Integer = gregorianDayJST.Month
        Dim d As Integer = gregorianDayJST.Day

        Dim a As Integer = Int((y - 5) / 19) * 19 + 14
        Dim b As Integer = ((y - a) * 11) + m + d

        Dim c As Integer = b Mod 30
        If c < 0 Then
            c += 30
        End If
        If m = 1 Or m = 2 Then
            c += 2
        End If
        Return c
    End Function
    ''' <summary>
    ''' Converts right ascension and declination to azimuth and altitude for an observer at the
    ''' given longitude and latitude, with the hour angle taken from jikakuDo for the given date.
    ''' </summary>
    Public Function getChihei(ByVal gregorianDayJST As Date, ByVal tokeiDo As Double, ByVal hokuiDo As Double, ByVal sekkeiJi As Double, ByVal sekiiDo As Double) As stcChiheiZahyo
        ''設置座標(地球)上の地平座標を求める
        Dim A As Double     ''方位角の正弦成分
        Dim B As Double     ''方位角の余弦
        Dim C As Double     ''方位角の余弦成分
        Dim D As Double     ''高度角の正弦
        Dim kodo As Double      ''高度角α
        Dim howi As Double      ''方位角β
        Dim cJikaku As Double      ''時角Rad
        Dim cHokui As Double        ''北緯Rad
        Dim cSekii As Double      ''赤緯Rad
        Dim stcz As stcChiheiZahyo  ''戻り値

        ''ラジアン変換
        cSekii = (sekiiDo / 180) * Math.PI ''赤緯Rad    
        cHokui = (hokuiDo / 180) * Math.PI  ''北緯Rad
        cJikaku = (jikakuDo(gregorianDayJST, tokeiDo, sekkeiJi) / 180) * Math.PI   ''時角Rad

        ' A and C are the east-west and north-south components of the horizontal direction, and D
        ' is the sine of the altitude.
        A = -Math.Cos(cSekii) * Math.Sin(cJikaku)
        C = Math.Cos(cHokui) * Math.Sin(cSekii) - Math.Sin(cHokui) * Math.Cos(cSekii) * Math.Cos(cJikaku)
        D = Math.Sin(cHokui) * Math.Sin(cSekii) + Math.Cos(cHokui) * Math.Cos(cSekii) * Math.Cos(cJikaku)
        ' Atan2 measures the azimuth from north. Because A is the negative of sin(hour angle),
        ' azimuth is positive toward the east and ranges over −180°..180°.
        howi = Math.Atan2(A, C)     ''方位角β
        B = Math.Cos(howi)
        ' C/cos(azimuth) is the horizontal component cos(altitude), so Atan2 returns the altitude
        ' with its sign.
        kodo = Math.Atan2(D, C / B)     '高度角α
        ' Azimuth is stored in hours (−12..12), matching the field's unit, and altitude in
        ' degrees.
        stcz.hoiJi = (howi / Math.PI) * 12    ''時数に変換する
        stcz.kodoDo = (kodo / Math.PI) * 180    ''度数に変換する
        Return stcz
    End Function
    ''' <summary>
    ''' Builds a horizontal coordinate from whole-number arguments, so the stored azimuth and
    ''' altitude have no fractional part.
    ''' </summary>
    Public Function setChihei(ByVal houiJi As Integer, ByVal kodoDo As Integer) As stcChiheiZahyo
        Dim stcz As stcChiheiZahyo
        stcz.hoiJi = houiJi
        stcz.kodoDo = kodoDo
        Return stcz
    End Function
End Class
