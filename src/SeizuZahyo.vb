''' <summary>
''' 製図座標: the drafting grid shared by every plate. Sizes are in pixels before zoom; the chart is
''' an equidistant polar projection of radius seiyaR about (x0, y0), with right ascension turning
''' clockwise from the top at 15° per hour.
''' </summary>
Public Class SeizuZahyo
    Public width As Integer         '描画域の幅
    Public height As Integer        '描画域の高さ
    Public x0 As Integer            '星座円の中心
    Public y0 As Integer
    Public seiyaR As Integer        '星座円の半径
    Public wakuWidth As Integer     '目盛り枠の幅

    ''' <summary>
    ''' North pole in the centre, the equator at seiyaR / 2 and declination -90° on the rim.
    ''' </summary>
    Public Function toMelleno(ByVal p As Tenmon.stcSekkeiSekiiZahyo) As PointF
        Dim r As Double = seiyaR * (90 - p.sekiiDo) / 180
        Dim th As Double = p.sekkeiJi * Math.PI / 12
        Return New PointF(CSng(x0 + r * Math.Sin(th)), CSng(y0 - r * Math.Cos(th)))
    End Function

    ''' <summary>
    ''' South pole in the centre: the same projection of the negated coordinates.
    ''' </summary>
    Public Function toNanten(ByVal p As Tenmon.stcSekkeiSekiiZahyo) As PointF
        Dim q As Tenmon.stcSekkeiSekiiZahyo
        q.setValue(-p.sekkeiJi, -p.sekiiDo)
        Return toMelleno(q)
    End Function
End Class
