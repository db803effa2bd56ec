' Loads text labels from a data file, or from an embedded resource when reading the file fails,
' and draws each label rotated about its own anchor. The constructor fills the 1-based clsName
' array, takes each label's position from the Koses entry named by the record, and sets display
' defaults. The properties then let callers change the tokyu limit, visibility, fonts and the
' shared date. draw walks the loaded labels, picks a font by type and hands each label to
' drawText, which shifts the anchor by the label's offset and projects it through the SeizuZahyo
' taken from koses.
Option Strict On

Imports Tenmon

Public Class Names
    Public Sub New(ByVal fileName As String, ByVal koses As Koses)
        ' drawText projects every label through this converter, so it comes from the same Koses
        ' that supplies the label positions below.
        myZahyo = koses.zahyo

        Erase clsName
        ' Slots 1 to 200 hold records and slot 0 is never filled; a 201st record fails its
        ' assignment and falls into the Catch branch.
        ReDim clsName(200)
        Dim cnt As Integer
        Dim intHandle As Integer = FreeFile()
        Try
            ' The path is relative to the working directory, under the data folder.
            FileOpen(intHandle, "data\" & fileName, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
            cnt = 0
            Dim strDirection As String = ""
            Dim strName As String = ""
            Dim intSekiBango As Integer
            Dim intType As Integer
            Dim intOffset As Integer
            Dim intTokyu As Integer

            ' Each record is six comma-separated fields read in order: type, name, index into
            ' koses, direction code, offset and tokyu. A missing or non-numeric field throws and
            ' switches loading to the resource.
            Do Until EOF(intHandle)
                cnt = cnt + 1

                Input(intHandle, intType)
                Input(intHandle, strName)
                Input(intHandle, intSekiBango)
                Input(intHandle, strDirection)
                Input(intHandle, intOffset)
                Input(intHandle, intTokyu)

                clsName(cnt) = New Name
                ' The position comes from the Koses entry at the record's index, so that entry has
                ' to exist.
                clsName(cnt).sekkei = koses(intSekiBango).sekkei
                clsName(cnt).sekii = koses(intSekiBango).sekii
                clsName(cnt).type = intType
                clsName(cnt).direction = strDirection
                clsName(cnt).offset = intOffset
                clsName(cnt).tokyu = intTokyu
                clsName(cnt).name = strName
            Loop

            intNameNum = cnt
            FileClose(intHandle)
        Catch ex As Exception
            FileClose(intHandle)
            ' Rows are split on carriage returns only, so a following line feed stays at the start
            ' of the next row; Val ignores it in the numeric first field.
            Dim strNames() As String = My.Resources.NAMES.Split(Chr(13))
            ' Piece 0 and the last split piece are skipped. With five pieces the upper bound is 4,
            ' so Num is 3 and rows 1 to 3 are loaded.
            Dim Num As Integer = strNames.GetUpperBound(0) - 1
            intNameNum = Num
            For cnt = 1 To Num
                Dim strs() As String = strNames(cnt).Split(","c)
                Dim intType As Integer = CInt(Val(strs(0)))
                Dim strName As String = strs(1)
                Dim intSekiBango As Integer = CInt(Val(strs(2)))
                Dim strDirection As String = strs(3)
                Dim intOffset As Integer = CInt(Val(strs(4)))
                Dim intTokyu As Integer = CInt(Val(strs(5)))

                clsName(cnt) = New Name
                clsName(cnt).sekkei = koses(intSekiBango).sekkei
                clsName(cnt).sekii = koses(intSekiBango).sekii
                clsName(cnt).type = intType
                clsName(cnt).offset = intOffset
                clsName(cnt).tokyu = intTokyu
                clsName(cnt).name = strName
                clsName(cnt).direction = strDirection
            Next
        End Try
        ' The default date is today at 20:00 local time. The field is set directly rather than
        ' through gDayJST, so the Name objects do not get this date until gDayJST is assigned.
        datGdayJST = Now()
        ' The date is turned into text and parsed back, so this relies on the current culture's
        ' date format round-tripping through CDate.
        datGdayJST = CDate(datGdayJST.Date & " 20:00:00")

        clrSeizaFontColor = Color.White
        clrKoseFontColor = Color.White
        clrKisetsuFontColor = Color.Red
        ' draw skips labels whose tokyu is above this limit.
        intTokyuMin = 6
        ' Sizes are given before zoom; draw rounds them with CInt and drawText multiplies the
        ' result by zoom.
        sngSeizaFontSize = 4
        sngKoseFontSize = 4
        sngKisetsuFontSize = 4
        strSeizaFontName = "ＭＳ ゴシック"
        strKoseFontName = "ＭＳ ゴシック"
        strkisetsuFontName = "ＭＳ ゴシック"

        bolSeizaShow = True
        bolKoseShow = True
        bolKisetsuShow = True

    End Sub

    ''' <summary>
    ''' Valid indices run from 1 to nameN. Index 0, and unfilled slots up to 200, return Nothing.
    ''' </summary>
    Default Public ReadOnly Property name(ByVal k As Integer) As Name
        Get
            Return clsName(k)
        End Get
    End Property

    Public Property gDayJST() As Date
        Get
            Return datGdayJST
        End Get
        Set(ByVal Value As Date)
            ' The date is also pushed into each loaded Name, from 1 to nameN.
            datGdayJST = Value
            Dim i As Integer
            For i = 1 To intNameNum
                clsName(i).gdayJst = Value
            Next
        End Set
    End Property


    ''' <summary>
    ''' The number of records loaded by the constructor, whether they came from the file or the
    ''' resource.
    ''' </summary>
    ReadOnly Property nameN() As Integer
        Get
            Return intNameNum
        End Get
    End Property

    Property tokyuMin() As Integer
        Get
            Return intTokyuMin
        End Get
        Set(ByVal Value As Integer)
            intTokyuMin = Value
        End Set
    End Property

    Property seizaShow() As Boolean
        Get
            Return bolSeizaShow
        End Get
        Set(ByVal Value As Boolean)
            bolSeizaShow = Value
        End Set
    End Property

    Property koseShow() As Boolean
        Get
            Return bolKoseShow
        End Get
        Set(ByVal Value As Boolean)
            bolKoseShow = Value
        End Set
    End Property


    Property kisetsuShow() As Boolean
        Get
            Return bolKisetsuShow
        End Get
        Set(ByVal Value As Boolean)
            bolKisetsuShow = Value
        End Set
    End Property

    Property seizaFontSize() As Single
        Get
            Return sngSeizaFontSize
        End Get
        Set(ByVal Value As Single)
            sngSeizaFontSize = Value
        End Set
    End Property

    Property koseFontSize() As Single
        Get
            Return sngKoseFontSize
        End Get
        Set(ByVal Value As Single)
            sngKoseFontSize = Value
        End Set
    End Property


    Property kisetsuFontSize() As Single
        Get
            Return sngKisetsuFontSize
        End Get
        Set(ByVal Value As Single)
            sngKisetsuFontSize = Value
        End Set
    End Property


    Property seizaFontColor() As Color
        Get
            Return clrSeizaFontColor
        End Get
        Set(ByVal Value As Color)
            clrSeizaFontColor = Value
        End Set
    End Property

    Property koseFontColor() As Color
        Get
            Return clrKoseFontColor
        End Get
        Set(ByVal Value As Color)
            clrKoseFontColor = Value
        End Set
    End Property

    Property kisetsuFontColor() As Color
        Get
            Return clrKisetsuFontColor
        End Get
        Set(ByVal Value As Color)
            clrKisetsuFontColor = Value
        End Set
    End Property

    Property seizaFontName() As String
        Get
            Return strSeizaFontName
        End Get
        Set(ByVal Value As String)
            strSeizaFontName = Value
        End Set
    End Property
    Property koseFontName() As String
        Get
            Return strKoseFontName
        End Get
        Set(ByVal Value As String)
            strKoseFontName = Value
        End Set
    End Property

    Property kisetsuFontName() As String
        Get
            Return strkisetsuFontName
        End Get
        Set(ByVal Value As String)
            strkisetsuFontName = Value
        End Set
    End Property

    Private clsName() As Name
    Private myZahyo As SeizuZahyo

    Private datGdayJST As Date

    Private intNameNum As Integer

    Private intTokyuMin As Integer

    Private bolSeizaShow As Boolean
    Private bolKoseShow As Boolean
    Private bolKisetsuShow As Boolean

    Private sngSeizaFontSize As Single
    Private sngKoseFontSize As Single
    Private sngKisetsuFontSize As Single

    Private strSeizaFontName As String
    Private strkisetsuFontName As String
    Private strKoseFontName As String


    Private clrSeizaFontColor As Color
    Private clrKoseFontColor As Color
    Private clrKisetsuFontColor As Color

    ''' <summary>
    ''' zenOrNan selects the projection as in drawText, and zoom scales both the projected
    ''' coordinates and the font size.
    ''' </summary>
    Public Sub draw(ByVal zenOrNan As Boolean, ByVal g As Graphics, ByVal zoom As Double)
        Dim cnt As Integer
        For cnt = 1 To intNameNum

            ' With the default limit of 6, a label with tokyu 7 is skipped entirely.
            If clsName(cnt).tokyu <= intTokyuMin Then
                Dim tmpSekkeiSekii As stcSekkeiSekiiZahyo
                tmpSekkeiSekii = clsName(cnt).sekkeiSekii
                Dim tmpOffset As Integer = clsName(cnt).offset
                Dim tmpDirection As String = clsName(cnt).direction
                Dim tmpName As String = clsName(cnt).name
                Dim tmpType As Integer = clsName(cnt).type

                Dim fontName As String
                Dim fontSize As Single
                Dim fontColor As Color

                ' Types 1 and 2 share the kose font and type 3 uses the kisetsu font. Type 0, or
                ' any other value, uses the seiza font.
                Select Case tmpType
                    Case 0
                        fontName = strSeizaFontName
                        fontSize = sngSeizaFontSize
                        fontColor = clrSeizaFontColor
                    Case 1, 2
                        fontName = strKoseFontName
                        fontSize = sngKoseFontSize
                        fontColor = clrKoseFontColor
                    Case 3
                        fontName = strkisetsuFontName
                        fontSize = sngKisetsuFontSize
                        fontColor = clrKisetsuFontColor
                    Case Else
                        fontName = strSeizaFontName
                        fontSize = sngSeizaFontSize
                        fontColor = clrSeizaFontColor

                End Select

                ' And binds tighter than Or, so each type is paired with its own flag. A type
                ' outside 0 to 3 gets a font above but is never drawn.
                If tmpType = 1 And bolKoseShow Or tmpType = 2 And bolKoseShow _
                    Or tmpType = 3 And bolKisetsuShow _
                    Or tmpType = 0 And bolSeizaShow Then

                    ' CInt rounds half to even, so a font size of 4.5 becomes 4 before zoom is
                    ' applied.
                    drawText(zenOrNan, tmpName, fontColor, CInt(fontSize), fontName, tmpDirection, tmpOffset, tmpSekkeiSekii, g, zoom)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Draws one label. It offsets the anchor, projects it, rotates the graphics about that point
    ''' and draws the text aligned to the anchor according to the direction code.
    ''' </summary>
    Private Sub drawText(ByVal zenOrNan As Boolean, ByVal text As String, ByVal fontColor As Color, ByVal fontSize As Integer, ByVal fontName As String, _
         ByVal formatType As String, ByVal offset As Integer, ByVal sekkeisekii As stcSekkeiSekiiZahyo, _
         ByVal g As Graphics, ByVal zoom As Double)
        ' zenorNan==true Then 赤道を前面に(Z軸正方向から見たとき)

        Dim brush As New SolidBrush(fontColor)
        Dim dx As Double
        Dim dy As Double
        Dim intRotate As Integer
        Dim ctrlx As Integer
        Dim ctrly As Integer

        Dim matSave As New System.Drawing.Drawing2D.Matrix
        Dim matRotate As New System.Drawing.Drawing2D.Matrix
        Dim ctrlPoint As New PointF
        Dim strFrm As New StringFormat

        ' With fontSize 4 and zoom 2.5 the font size is 10.
        Dim FontSize2 As Integer = CInt((fontSize * zoom))
        Dim ff As New FontFamily(fontName)
        Dim f As New Font(ff, FontSize2, FontStyle.Regular)


        ' The code sets which side of the anchor the text grows toward, and dx and dy move the
        ' anchor by offset. An unknown code leaves the StringFormat at its Near/Near default with
        ' no shift.
        Select Case formatType
            Case "R"
                strFrm.Alignment = StringAlignment.Near
                strFrm.LineAlignment = StringAlignment.Center
                dx = -offset
                dy = 0
            Case "TR"
                strFrm.Alignment = StringAlignment.Near
                strFrm.LineAlignment = StringAlignment.Far
                dx = -offset
                dy = offset
            Case "BR"
                strFrm.Alignment = StringAlignment.Near
                strFrm.LineAlignment = StringAlignment.Near
                dx = -offset
                dy = -offset
            Case "L"
                strFrm.Alignment = StringAlignment.Far
                strFrm.LineAlignment = StringAlignment.Center
                dx = offset
                dy = 0
            Case "TL"
                strFrm.Alignment = StringAlignment.Far
                strFrm.LineAlignment = StringAlignment.Far
                dx = offset
                dy = offset
            Case "BL"
                strFrm.Alignment = StringAlignment.Far
                strFrm.LineAlignment = StringAlignment.Near
                dx = offset
                dy = -offset
            Case "T"
                strFrm.Alignment = StringAlignment.Center
                strFrm.LineAlignment = StringAlignment.Far
                dx = 0
                dy = offset
            Case "B"
                strFrm.Alignment = StringAlignment.Center
                strFrm.LineAlignment = StringAlignment.Near
                dx = 0
                dy = -offset
        End Select

        If zenOrNan Then
            ' Converts the horizontal offset into a change of sekkeiJi. The divisor shrinks as
            ' sekiiDo nears 90 and is zero at 90. With seiyaR 180, sekiiDo 0 and dx 10, the
            ' divisor is 90π and the shift is about 0.106.
            sekkeisekii.sekkeiJi += dx * 12.0# / (Math.PI * myZahyo.seiyaR * (90.0# - sekkeisekii.sekiiDo) / 180.0#) / 4.0#
            ' With seiyaR 180 and dy 10, sekiiDo moves by 5.
            sekkeisekii.sekiiDo += dy * 180.0# / myZahyo.seiyaR / 2.0#
            ctrlx = CInt(myZahyo.toMelleno(sekkeisekii).X * zoom)
            ctrly = CInt(myZahyo.toMelleno(sekkeisekii).Y * zoom)
            ' The angle is 15 degrees per unit of sekkeiJi. sekkeiJi 6 gives 270 here and -90 in
            ' the other branch.
            intRotate = CInt(180.0# + sekkeisekii.sekkeiJi * 15.0#)
        Else
            ' The toNanten branch applies the same shifts with the opposite sign.
            sekkeisekii.sekkeiJi -= dx * 12.0# / (Math.PI * myZahyo.seiyaR * (90.0# - sekkeisekii.sekiiDo) / 180.0#) / 4.0#
            sekkeisekii.sekiiDo -= dy * 180.0# / myZahyo.seiyaR / 2.0#
            ctrlx = CInt(myZahyo.toNanten(sekkeisekii).X * zoom)
            ctrly = CInt(myZahyo.toNanten(sekkeisekii).Y * zoom)
            intRotate = CInt(-sekkeisekii.sekkeiJi * 15.0#)
        End If

        ctrlPoint = New PointF(ctrlx, ctrly)

        matRotate.Reset()
        ' Rotating about the anchor keeps the anchor fixed while the text turns.
        matRotate.RotateAt(intRotate, ctrlPoint, Drawing2D.MatrixOrder.Append)

        matSave.Dispose()
        ' The current transform is kept so it can be restored after drawing; without that, later
        ' drawing on g would stay rotated. The placeholder matrix is disposed first because it is
        ' being replaced.
        matSave = g.Transform

        ' This replaces any transform already on g rather than combining with it, so the text
        ' ignores the caller's transform.
        g.Transform = matRotate
        g.DrawString(text, f, brush, ctrlx, ctrly, strFrm)
        g.Transform = matSave
        matRotate.Dispose()
        matSave.Dispose()

        strFrm.Dispose()
        f.Dispose()
        ff.Dispose()
        brush.Dispose()
    End Sub

    ''' <summary>
    ''' MemberwiseClone is shallow, so the clone shares clsName and its Name objects. Setting
    ''' gDayJST on either one changes the Name dates seen by both, while fonts, flags and limits
    ''' stay separate.
    ''' </summary>
    Function Clone() As Names
        Return CType(MemberwiseClone(), Names)
    End Function

End Class
