''' <summary>
''' Records line segments drawn by the user and paints them onto a Graphics one page at a time.
''' UserLine holds one segment: its page, two endpoints, color, width and style number. UserLines
''' keeps up to 100 segments in slots 1 to linesNum, and slot 0 is never filled. addLine, undo and
''' clearAll maintain that count. draw walks the slots, picks those on the requested page, scales
''' them by zoom and adds a filled arrowhead for styles 3 to 5.
''' </summary>
Public Class UserLine
    ''***************************************************************************************
    Private intPage As Integer
    ''' <summary>
    ''' PointF is a structure held in the field, so the x1/y1 and x2/y2 setters update these stored
    ''' points in place.
    ''' </summary>
    Private pntP1 As New PointF
    Private pntP2 As New PointF
    Private clrColor As Drawing.Color
    Private intWidth As Integer
    Private intStyle As Integer    ''線の種類
    ''***************************************************************************************
    Public Property page() As Integer
        Get
            Return intPage
        End Get
        Set(ByVal value As Integer)
            intPage = value
        End Set
    End Property
    ''***************************************************************************************
    Public Property x1() As Single
        Get
            Return pntP1.X
        End Get
        Set(ByVal value As Single)
            pntP1.X = value
        End Set
    End Property
    ''***************************************************************************************
    Public Property y1() As Single
        Get
            Return pntP1.Y
        End Get
        Set(ByVal value As Single)
            pntP1.Y = value
        End Set
    End Property
    ''***************************************************************************************
    Public Property x2() As Single
        Get
            Return pntP2.X
        End Get
        Set(ByVal value As Single)
            pntP2.X = value
        End Set
    End Property
    ''***************************************************************************************
    Public Property y2() As Integer
        Get
            ' The Single Y is converted to Integer, so a fractional y2 comes back rounded, while
            ' p2 keeps the exact value.
            Return pntP2.Y
        End Get
        Set(ByVal value As Integer)
            pntP2.Y = value
        End Set
    End Property
    ''***************************************************************************************
    Public Property p1() As PointF
        Get
            Return pntP1
        End Get
        Set(ByVal value As PointF)
            pntP1 = value
        End Set
    End Property
    ''***************************************************************************************
    Public Property p2() As PointF
        Get
            Return pntP2
        End Get
        Set(ByVal value As PointF)
            pntP2 = value
        End Set
    End Property
    ''***************************************************************************************
    Public Property color() As Color
        Get
            Return clrColor
        End Get
        Set(ByVal value As Color)
            clrColor = value
        End Set
    End Property
    ''***************************************************************************************
    Public Property width() As Integer
        Get
            Return intWidth
        End Get
        Set(ByVal value As Integer)
            intWidth = value
        End Set
    End Property
    ''***************************************************************************************
    Public Property style() As Integer
        Get
            Return intStyle
        End Get
        Set(ByVal value As Integer)
            intStyle = value
        End Set
    End Property
    ''***************************************************************************************
    Public Function Clone() As UserLine
        ' MemberwiseClone copies each field, and PointF and Color are value types, so the copy's
        ' points and color can change without touching this line.
        Return DirectCast(MemberwiseClone(), UserLine)
    End Function
End Class
''***************************************************************************************
Public Class UserLines
    ''***************************************************************************************
    ''.....ユーザーが描いた線の一覧
    Private myUserLine(100) As UserLine    ''最大線の数
    Private intLinesNum As Integer = 0   ''現在の線の数はゼロ
    ''***************************************************************************************
    Public ReadOnly Property linesNum() As Integer
        Get
            Return intLinesNum
        End Get
    End Property
    ''' <summary>
    ''' n is used as a raw slot index. Valid lines are at 1 to linesNum, slot 0 and slots past the
    ''' count hold Nothing, and any n outside 0 to 100 throws.
    ''' </summary>
    Public ReadOnly Property userLine(ByVal n As Integer) As UserLine
        Get
            Return myUserLine(n)
        End Get
    End Property
    ''***************************************************************************************
    Public Sub clearAll()
        For n = 0 To 100        ''全ての要素を消去する
            myUserLine(n) = Nothing
        Next
        intLinesNum = 0        ''要素数は全てゼロ
    End Sub
    ''***************************************************************************************
    Public Sub undo()            ''現在の線一つを削除する
        ' The slot is emptied before the count drops. With 3 lines, slot 3 becomes Nothing and
        ' linesNum becomes 2. With no lines, only the unused slot 0 is touched and the count stays
        ' 0.
        myUserLine(intLinesNum) = Nothing       ''添え字が示す線を消す
        If intLinesNum > 0 Then intLinesNum -= 1    ''現在の数を下限値までのカウントとする
    End Sub
    ''***************************************************************************************
    Public Sub addLine(ByVal userLine As UserLine)   ''線を追加
        ' Counting up first puts the first line in slot 1. At 100 lines, the count becomes 101
        ' before the store throws IndexOutOfRangeException.
        intLinesNum += 1            ''線の総数をカウントアップする
        myUserLine(intLinesNum) = userLine      ''線の属性値を登録
    End Sub
    ''***************************************************************************************
    Public Sub draw(ByVal page As Integer, ByVal g As Graphics, ByVal zoom As Double)
        Dim myPen As Pen
        Dim intX1 As Integer
        Dim intY1 As Integer
        Dim intX2 As Integer
        Dim intY2 As Integer
        For n = 1 To intLinesNum
            If page = myUserLine(n).page Then
                myPen = New Drawing.Pen(myUserLine(n).color, myUserLine(n).width)
                ' Styles 0 and 3 share a dash pattern, as do 1 and 4, and 2 and 5. Styles 3 to 5
                ' also get an arrowhead below, and any other number keeps the pen's default solid
                ' line.
                Select Case myUserLine(n).style
                    Case 0 : myPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
                    Case 1 : myPen.DashStyle = Drawing2D.DashStyle.Dot
                    Case 2 : myPen.DashStyle = Drawing2D.DashStyle.Dash
                    Case 3 : myPen.DashStyle = Drawing2D.DashStyle.Solid
                    Case 4 : myPen.DashStyle = Drawing2D.DashStyle.Dot
                    Case 5 : myPen.DashStyle = Drawing2D.DashStyle.Dash
                End Select
                ''デバイスに従った線の描画
                intX1 = myUserLine(n).p1.X * zoom
                ' The scaled coordinates are stored as Integer, so each is rounded to a whole
                ' pixel: an x of 12.4 at zoom 2 gives 24.8, which is drawn at 25.
                intY1 = myUserLine(n).p1.Y * zoom
                intX2 = myUserLine(n).p2.X * zoom
                intY2 = myUserLine(n).p2.Y * zoom
                g.DrawLine(myPen, intX1, intY1, intX2, intY2)
                ' libgdiplus draws no LineCap.ArrowAnchor and puts a custom cap off its place on
                ' paper, so the head of styles 3 to 5 is filled here.
                If myUserLine(n).style >= 3 And myUserLine(n).style <= 5 Then
                    ' a is the direction from p1 to p2 in radians. The head is a triangle with its
                    ' tip at p2 and two corners s back along the line, turned 0.5 rad to either
                    ' side. For a rightward line with pen width 2, s = 8 and a = 0, so the corners
                    ' sit about 7.02 left of the tip and 3.84 above and below it. Equal endpoints
                    ' give a = 0, so the head points right.
                    Dim a As Double = Math.Atan2(intY2 - intY1, intX2 - intX1)
                    Dim s As Double = 4 * myPen.Width
                    Dim br As New SolidBrush(myPen.Color)
                    g.FillPolygon(br, New PointF() {New PointF(intX2, intY2), New PointF(intX2 - s * Math.Cos(a - 0.5), intY2 - s * Math.Sin(a - 0.5)), New PointF(intX2 - s * Math.Cos(a + 0.5), intY2 - s * Math.Sin(a + 0.5))})
                    br.Dispose()
                End If
                myPen.Dispose()
            End If
        Next
    End Sub
    ''***************************************************************************************
    Public Function Clone() As UserLines
        ' The clone gets its own copy of the slot array and its own count; the UserLine items
        ' themselves are shared.
        Dim u As UserLines = DirectCast(MemberwiseClone(), UserLines)
        ' Editing a UserLine taken from either collection therefore changes what both collections
        ' draw.
        u.myUserLine = CType(myUserLine.Clone(), UserLine())
        Return u
    End Function
End Class
