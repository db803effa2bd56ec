''' <summary>
''' 赤道 (the celestial equator). Takes show, width, color and style from Koudou; Sekkei and Sekii
''' draw the other lines of the grid the same way.
''' </summary>
Public Class Sekidou
    Inherits Koudou
    Protected myZahyo As SeizuZahyo

    Public Sub New(ByVal zahyo As SeizuZahyo)
        MyBase.New(zahyo)
        myZahyo = zahyo
    End Sub

    ''' <summary>
    ''' A pen in color and width, its dashes by style (0 solid, 1 dot, 2 dash).
    ''' </summary>
    Protected Function makePen() As Pen
        Dim pen1 As New Pen(color, width)
        Select Case style
            Case 1
                pen1.DashStyle = Drawing2D.DashStyle.Dot
            Case 2
                pen1.DashStyle = Drawing2D.DashStyle.Dash
        End Select
        Return pen1
    End Function

    Protected Function toPoint(ByVal zenOrNan As Boolean, ByVal sekkeiJi As Double, ByVal sekiiDo As Double, ByVal zoom As Double) As PointF
        Dim p As Tenmon.stcSekkeiSekiiZahyo
        p.setValue(sekkeiJi, sekiiDo)
        Dim pt As PointF = If(zenOrNan, myZahyo.toMelleno(p), myZahyo.toNanten(p))
        Return New PointF(CSng(pt.X * zoom), CSng(pt.Y * zoom))
    End Function

    ''' <summary>
    ''' The circle of one declination, about the chart's centre.
    ''' </summary>
    Protected Sub drawSekii(ByVal zenOrNan As Boolean, ByVal sekiiDo As Double, ByVal pen1 As Pen, ByVal g As Graphics, ByVal zoom As Double)
        Dim pt As PointF = toPoint(zenOrNan, 0, sekiiDo, zoom)
        Dim cx As Single = myZahyo.x0 * zoom
        Dim cy As Single = myZahyo.y0 * zoom
        Dim r As Single = Math.Sqrt((pt.X - cx) ^ 2 + (pt.Y - cy) ^ 2)
        g.DrawEllipse(pen1, cx - r, cy - r, r * 2, r * 2)
    End Sub

    Public Shadows Sub draw(ByVal zenOrNan As Boolean, ByVal g As Graphics, ByVal zoom As Double)
        If Not show Then Exit Sub
        drawSekii(zenOrNan, 0, makePen(), g, zoom)
    End Sub
End Class

''' <summary>
''' 赤経線: right ascension lines every 2 hours, from the pole to the rim.
''' </summary>
Public Class Sekkei
    Inherits Sekidou

    Public Sub New(ByVal zahyo As SeizuZahyo)
        MyBase.New(zahyo)
    End Sub

    Public Shadows Sub draw(ByVal zenOrNan As Boolean, ByVal g As Graphics, ByVal zoom As Double)
        If Not show Then Exit Sub
        Dim pen1 As Pen = makePen()
        Dim pole As Double = If(zenOrNan, 90, -90)
        For ji As Integer = 0 To 22 Step 2
            g.DrawLine(pen1, toPoint(zenOrNan, ji, pole, zoom), toPoint(zenOrNan, ji, -pole, zoom))
        Next
    End Sub
End Class

''' <summary>
''' 赤緯線: declination circles at ±30° and ±60°.
''' </summary>
Public Class Sekii
    Inherits Sekidou

    Public Sub New(ByVal zahyo As SeizuZahyo)
        MyBase.New(zahyo)
    End Sub

    Public Shadows Sub draw(ByVal zenOrNan As Boolean, ByVal g As Graphics, ByVal zoom As Double)
        If Not show Then Exit Sub
        Dim pen1 As Pen = makePen()
        For Each sekiiDo As Integer In New Integer() {-60, -30, 30, 60}
            drawSekii(zenOrNan, sekiiDo, pen1, g, zoom)
        Next
    End Sub
End Class
