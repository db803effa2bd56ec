''' <summary>
''' 天の川 (the Milky Way): the points of milkyway.dat, each stippled with dots around it; the
''' magnitude field of a point is its brightness level.
''' </summary>
Public Class Amanogawa
    Inherits Koses
    Private intMitsudo As Integer = 5

    Public Sub New(ByVal zahyo As SeizuZahyo)
        MyBase.New(zahyo, "milkyway.dat")
    End Sub

    ''' <summary>
    ''' 点描の密度 1～10
    ''' </summary>
    Public Property mitsudo() As Integer
        Get
            Return intMitsudo
        End Get
        Set(ByVal value As Integer)
            intMitsudo = value
        End Set
    End Property

    ''' <summary>
    ''' mitsudo × level dots a point, spread over a 2° square about it. The random numbers start
    ''' from the same seed every time, so the same settings give the same picture.
    ''' </summary>
    Public Overrides Sub draw(ByVal zenOrNan As Boolean, ByVal g As Graphics, ByVal zoom As Double)
        If Not show Then Exit Sub
        Dim rnd As New Random(1)
        Dim br1 As New SolidBrush(color)
        Dim p As Tenmon.stcSekkeiSekiiZahyo
        Dim pt As PointF
        Dim dot As Single = Math.Max(1, zoom)
        For i As Integer = 1 To koseN
            If Me(i) Is Nothing Then Continue For
            Dim c As Tenmon.stcSekkeiSekiiZahyo = Me(i).sekkeiSekii
            Dim cosD As Double = Math.Max(0.2, Math.Cos(c.sekiiDo * Math.PI / 180))
            For n As Integer = 1 To intMitsudo * Me(i).tokyu
                p.setValue(c.sekkeiJi + (rnd.NextDouble() - 0.5) * 2 / 15 / cosD, c.sekiiDo + (rnd.NextDouble() - 0.5) * 2)
                pt = If(zenOrNan, zahyo.toMelleno(p), zahyo.toNanten(p))
                g.FillRectangle(br1, CSng(pt.X * zoom), CSng(pt.Y * zoom), dot, dot)
            Next
        Next
    End Sub
End Class
