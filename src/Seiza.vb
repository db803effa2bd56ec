' Loads rows of Koses index lists from a data file, or from an embedded resource when reading
' fails, and draws each row as a chain of line segments between the listed entries. A row's first
' value picks the pen: 1 uses the main pen and 3 the kisetsu pen, and each has its own show flag,
' width, style and color. Entries with tokyu above tokyuMin break the chain. Segments spanning a
' wide sekkeiJi range are filtered by a different rule in each projection.
Option Strict On

Imports Tenmon

Public Class Seiza
    Public Sub New(ByVal fileName As String, ByVal koses As Koses)
        Dim strRow As String = ""
        Dim fn As Integer
        Dim intRow As Integer
        Try
            fn = FreeFile()
            FileOpen(fn, "data\" & fileName, OpenMode.Input, OpenAccess.Default, OpenShare.Default)

            intRow = 0
            Do Until EOF(fn)
                ' Input reads one delimited field, so a row of comma-separated values arrives
                ' whole only if it is quoted in the file; draw splits it later.
                Input(fn, strRow)

                strRow = RTrim(strRow)
                'commentout
                If Left(strRow, 1) <> ":" Then
                    ' Rows starting with a colon are skipped. Kept rows fill slots 1 up to 200,
                    ' and a 201st kept row throws into the Catch branch.
                    intRow = intRow + 1
                    strSeiza(intRow) = strRow
                End If
            Loop
            intSeizaNum = intRow
            FileClose(fn)
        Catch ex As Exception
            FileClose(fn)
            ' The resource replaces the whole array after splitting on carriage returns. Only rows
            ' 1 to the upper bound minus 1 are used, so piece 0 and the last piece are never
            ' drawn.
            Me.strSeiza = My.Resources.CONS_YALE.Split(Chr(13))
            intSeizaNum = strSeiza.GetUpperBound(0) - 1
        End Try

        myKoses = koses
        ' The converter comes from the constructor's koses. Assigning the koses property later
        ' changes the point data but not this converter.
        myZahyo = koses.zahyo
        intTokyuMin = 6

        kakTokei.deg = 135.0
        kakHokui.deg = 35.0

        clrColor = Color.White
        clrKisetsuColor = Color.Red

        intWidth = 1
        intKisetsuWidth = 1

        bolShow = True
        bolKisetsuShow = True
    End Sub

    Public Property koses() As Koses
        Get
            Return myKoses
        End Get
        Set(ByVal Value As Koses)
            myKoses = Value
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

    Public Property KisetsuColor() As Color
        Get
            Return clrKisetsuColor
        End Get
        Set(ByVal Value As Color)
            clrKisetsuColor = Value
        End Set
    End Property

    Public Property tokyuMin() As Integer
        Get
            Return intTokyuMin
        End Get
        Set(ByVal Value As Integer)
            intTokyuMin = Value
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

    Public Property KisetsuWidth() As Integer
        Get
            Return intKisetsuWidth
        End Get
        Set(ByVal Value As Integer)
            intKisetsuWidth = Value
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

    Public Property KisetsuStyle() As Integer
        Get
            Return intKisetsuStyle
        End Get
        Set(ByVal Value As Integer)
            intKisetsuStyle = Value
        End Set
    End Property

    Public Property KisetsuShow() As Boolean
        Get
            Return bolKisetsuShow
        End Get
        Set(ByVal Value As Boolean)
            bolKisetsuShow = Value
        End Set
    End Property


    Public Property show() As Boolean
        Get
            Return bolShow
        End Get
        Set(ByVal Value As Boolean)
            bolShow = Value
        End Set
    End Property

    Public Sub draw(ByVal zenOrNan As Boolean, ByVal g As Graphics, ByVal zoom As Double)
        ' zenorNan==true Then 赤道を前面に(Z軸正方向から見たとき)

        Dim x1 As Integer, y1 As Integer
        Dim x2 As Integer, y2 As Integer, cnt As Integer

        Dim penWork As Pen


        Dim penKisetsu As New Pen(clrKisetsuColor)
        penKisetsu.Width = intKisetsuWidth
        Dim pen As New Pen(clrColor)
        pen.Width = intWidth

        ' Style 0 is solid, 1 dotted and 2 dashed; any other value keeps the pen's default solid
        ' style.
        Select Case intStyle
            Case 0
                pen.DashStyle = Drawing2D.DashStyle.Solid
            Case 1
                pen.DashStyle = Drawing2D.DashStyle.Dot
            Case 2
                pen.DashStyle = Drawing2D.DashStyle.Dash
        End Select

        Select Case intKisetsuStyle

            Case 0
                penKisetsu.DashStyle = Drawing2D.DashStyle.Solid
            Case 1
                penKisetsu.DashStyle = Drawing2D.DashStyle.Dot
            Case 2
                penKisetsu.DashStyle = Drawing2D.DashStyle.Dash
        End Select


        Dim intRow As Integer

        Dim prevKose As Integer
        Dim kose As Integer
        Dim sp1 As stcSekkeiSekiiZahyo, sp2 As stcSekkeiSekiiZahyo

        Dim kk As stcSekkeiSekiiZahyo
        Dim sabun As Single

        Dim str() As String
        For intRow = 1 To intSeizaNum

            kose = 0
            prevKose = 0

            str = strSeiza(intRow).Split(","c)
            ' Only kinds 1 and 3 are drawn, each gated by its own flag; a row of any other kind is
            ' ignored.
            If (bolShow And CDbl(str(0)) = 1.0#) Or (bolKisetsuShow And CDbl(str(0)) = 3.0#) Then
                penWork = pen
                If CDbl(str(0)) = 1.0# Then
                    penWork = pen
                ElseIf CDbl(str(0)) = 3.0# Then
                    penWork = penKisetsu
                End If

                ' The remaining values are Koses indices joined in order. If entry 12 has tokyu 7
                ' and tokyuMin is 6, the row 1,10,11,12,13 draws only the segment from 10 to 11.
                For cnt = 1 To str.GetUpperBound(0)
                    kose = CInt(Val(str(cnt)))
                    If myKoses(kose).tokyu > intTokyuMin Then kose = 0

                    If kose <> 0 And prevKose <> 0 Then

                        sp1 = myKoses(kose).sekkeiSekii
                        sp2 = myKoses(prevKose).sekkeiSekii

                        ' The points are ordered so sp1 has the larger sekkeiJi, which keeps sabun
                        ' non-negative.
                        If sp1.sekkeiJi < sp2.sekkeiJi Then
                            kk = sp1
                            sp1 = sp2
                            sp2 = kk
                        End If
                        sabun = CSng(sp1.sekkeiJi - sp2.sekkeiJi)

                        If zenOrNan Then
                            ' A segment is drawn unless its span is 2 or more and sp1.sekiiDo is 0
                            ' or below. For sekkeiJi 23.5 and 0.2, sabun is 23.3, so the segment
                            ' appears only when sp1.sekiiDo is above 0.
                            If sabun < 2 OrElse sp1.sekiiDo > 0.0# Then

                                x1 = CInt(myZahyo.toMelleno(sp1).X * zoom)
                                y1 = CInt(myZahyo.toMelleno(sp1).Y * zoom)
                                x2 = CInt(myZahyo.toMelleno(sp2).X * zoom)
                                y2 = CInt(myZahyo.toMelleno(sp2).Y * zoom)
                                g.DrawLine(penWork, x1, y1, x2, y2)
                            End If
                        Else
                            ' The toNanten view uses wider limits: any span under 6 is drawn, and
                            ' so is any span when sp1.sekiiDo is below 60.
                            If sabun < 6 OrElse sp1.sekiiDo < 60.0# Then
                                x1 = CInt(myZahyo.toNanten(sp1).X * zoom)
                                y1 = CInt(myZahyo.toNanten(sp1).Y * zoom)
                                x2 = CInt(myZahyo.toNanten(sp2).X * zoom)
                                y2 = CInt(myZahyo.toNanten(sp2).Y * zoom)

                                g.DrawLine(penWork, x1, y1, x2, y2)
                            End If

                        End If
                    End If
                    ' A hidden entry is stored here as 0, so the next segment does not start at
                    ' it.
                    prevKose = kose
                Next
            End If
        Next
        penKisetsu.Dispose()
        pen.Dispose()
    End Sub

    ''' <summary>
    ''' This is a shallow copy: the clone shares strSeiza and myKoses with the original, while each
    ''' draw call builds its own pens.
    ''' </summary>
    Function Clone() As Seiza
        Return CType(MemberwiseClone(), Seiza)
    End Function

    Private myKoses As Koses
    Private strSeiza(200) As String

    Private intSeizaNum As Integer
    Private intTokyuMin As Integer

    Private intWidth As Integer
    Private intKisetsuWidth As Integer
    Private kakTokei As New Kaku
    Private kakHokui As New Kaku
    Private bolShow As Boolean
    Private bolKisetsuShow As Boolean

    Private intStyle As Integer
    Private intKisetsuStyle As Integer


    Private clrColor As New Color
    Private clrKisetsuColor As New Color

    Private myZahyo As SeizuZahyo
End Class
