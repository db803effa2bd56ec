Public Class ZahyoTests
    Private Function Pt(ByVal ji As Double, ByVal deg As Double) As Tenmon.stcSekkeiSekiiZahyo
        Dim p As Tenmon.stcSekkeiSekiiZahyo
        p.setValue(ji, deg)
        Return p
    End Function

    <Fact>
    Public Sub ProjectionPutsPolesEquatorAndHoursWhereTheRingsExpect()
        Dim z As New SeizuZahyo With {.x0 = 500, .y0 = 700, .seiyaR = 360, .wakuWidth = 40}
        Assert.Equal(New PointF(500, 700), z.toMelleno(Pt(3, 90)))
        ' 0h at the top, 6h to the right, the equator at seiyaR / 2, -90° on the rim
        Assert.Equal(500, z.toMelleno(Pt(0, 0)).X, 3)
        Assert.Equal(520, z.toMelleno(Pt(0, 0)).Y, 3)
        Assert.Equal(680, z.toMelleno(Pt(6, 0)).X, 3)
        Assert.Equal(340, z.toMelleno(Pt(0, -90)).Y, 3)
        ' the south chart: the south pole in the centre, 6h to the left
        Assert.Equal(New PointF(500, 700), z.toNanten(Pt(3, -90)))
        Assert.Equal(320, z.toNanten(Pt(6, 0)).X, 3)
    End Sub
End Class
