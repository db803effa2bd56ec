''' <summary>
''' Draws each plate and counts pixels by colour and by distance from the centre. Plates 1 and 3
''' must show the Navy disc inside seiyaR and the frame colour in the ring. Plates 2 and 4 must show
''' Cyan.
''' </summary>
Public Class PlateTests
    <Fact>
    Public Sub TheFourPlatesPaintDiscRingAndWindow()
        Dim f As Form1 = Start()
        Dim m As Melleno = CType(Field(f, "myMelleno"), Melleno)
        Dim z As SeizuZahyo = m.zahyo
        m.zoom = 1
        For Each n As Integer In {1, 3}
            Dim chart As Bitmap = Plate(m, n)
            ' the disc in its colour, and the date ring (the frame colour) outside it
            Assert.True(CountIn(chart, z, Color.Navy, 0, z.seiyaR) > 0.3 * Math.PI * z.seiyaR ^ 2 / 4)
            ' More than 50 pixels in the ring between seiyaR and seiyaR + wakuWidth.
            Assert.True(CountIn(chart, z, f.UsrConColorWaku.selectedColor, z.seiyaR, z.seiyaR + z.wakuWidth) > 50)
        Next
        For Each n As Integer In {2, 4}
            Dim window As Bitmap = Plate(m, n)
            ' The windows must show over 1000 Cyan pixels inside the outer edge of the ring.
            Assert.True(CountIn(window, z, Color.Cyan, 0, z.seiyaR + z.wakuWidth) > 1000)
        Next
    End Sub
End Class
