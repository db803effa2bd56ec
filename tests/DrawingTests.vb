''' <summary>
''' Drives Form1 by calling handlers named as strings and checks what lands in Melleno's user lines
''' and texts. The first test follows a line and a text through save, undo in reverse order, and
''' reopening into a second form. Other tests cover independent clones and the 100-item limit, the
''' arrow head of line style 3, keeping the text box focused, and drag scrolling.
''' </summary>
Public Class DrawingTests
    ''' <summary>
    ''' A left-button press with one click at (x, y) and no wheel movement.
    ''' </summary>
    Private Function Mouse(ByVal x As Integer, ByVal y As Integer) As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
    End Function

    <Fact>
    Public Sub LinesAndTextsAreKeptBySaveAndOpenAndUndoneInTurn()
        Dim f As Form1 = Start()
        Dim m As Melleno = CType(Field(f, "myMelleno"), Melleno)
        ' Style 3 is the one checked after reopening. It is also the style that draws an arrow
        ' head in AnArrowLineHasAHeadAtItsEnd.
        f.ComboBoxLineStyleOnBar.SelectedIndex = 3
        Run(f, "MenuButtonLine")
        ' The stored point is the mouse point divided by 0.7 in each axis: 70 / 0.7 = 100 and 35 /
        ' 0.7 = 50, which is the p1 asserted below.
        Run(f, "PictureBoxZentenMado_MouseDown", f, Mouse(70, 35))
        Run(f, "PictureBoxZentenMado_MouseUp", f, Mouse(140, 70))
        Run(f, "MenuButtonLine")
        Run(f, "MenuButtonText")
        Run(f, "PictureBoxNanten_MouseDown", f, Mouse(70, 70))
        f.TextBox3.Text = "夏の夜"
        Run(f, "TextBox3_Click", f, Mouse(1, 1))
        Assert.Equal(1, m.userLines.linesNum)
        ' Page 2 is the Zenten window, the number drawZentenMado passes. The text was placed on
        ' the Nanten chart, which is page 3.
        Assert.Equal(2, m.userLines.userLine(1).page)
        Assert.Equal(New PointF(100, 50), m.userLines.userLine(1).p1)
        Assert.Equal(3, m.userTexts.userText(1).page)

        f.ComboBoxSeiya.SelectedItem = "cmで指定"
        f.NumericUpDownSeiyaR.Value = 60
        m.seizu.koudou.width = 3 : m.seizu.sekidou.width = 2 : m.seizu.sekkei.width = 4 : m.seizu.sekii.width = 4
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "alratra-test.hbml")
        Dim hb As Hbml = CType(Field(f, "myHbml"), Hbml)
        ' Copies the chart's settings into the Hbml object, which saveHbml then writes.
        hb.getParam(m)
        hb.saveHbml(file)

        ' Undo removes the newest item across both lists: first the text, then the line.
        Run(f, "MenuButtonUndo")
        Assert.Equal(0, m.userTexts.textsNum)
        Assert.Equal(1, m.userLines.linesNum)
        Run(f, "MenuButtonUndo")
        Assert.Equal(0, m.userLines.linesNum)

        ' A fresh form, so everything checked below must come from the file.
        Dim g As Form1 = Start()
        Dim m2 As Melleno = CType(Field(g, "myMelleno"), Melleno)
        Dim hb2 As Hbml = CType(Field(g, "myHbml"), Hbml)
        hb2.openHbml(IO.Path.GetTempPath(), "alratra-test.hbml")
        hb2.setParam(CType(Field(g, "myOp"), Options), m2, CType(Field(g, "myLocations"), Locations))
        Assert.Equal(1, m2.userLines.linesNum)
        Assert.Equal(3, m2.userLines.userLine(1).style)
        Assert.Equal(2, m2.userLines.userLine(1).page)
        ' Trimmed because the text read back may carry padding.
        Assert.Equal("夏の夜", m2.userTexts.userText(1).text.Trim())
        Assert.Equal(3, m2.userTexts.userText(1).page)
        Assert.Equal(m.zahyo.seiyaR, m2.zahyo.seiyaR)
        Assert.Equal({3, 2, 4, 4}, {m2.seizu.koudou.width, m2.seizu.sekidou.width, m2.seizu.sekkei.width, m2.seizu.sekii.width})
        ' setCntrl copies the loaded settings into the form's controls.
        Run(g, "setCntrl")
        Assert.Equal(3D, g.NumericUpDownWidthKodo.Value)
        Assert.Equal(2D, g.NumericUpDownWidthSekido.Value)
    End Sub

    <Fact>
    Public Sub AClonedListKeepsItsItemsAndAFullListItsCount()
        Dim m As Melleno = Chart()
        m.userLines.addLine(New UserLine()) : m.userLines.addLine(New UserLine())
        ' Undo on the original leaves item 2 in the clone, and undo on the text clone leaves the
        ' original whole. Each clone is therefore independent of its source.
        Dim lines As UserLines = m.userLines.Clone()
        m.userLines.undo()
        Assert.NotNull(lines.userLine(2))
        m.userTexts.addText(New UserText()) : m.userTexts.addText(New UserText())
        Dim texts As UserTexts = m.userTexts.Clone()
        texts.undo()
        Assert.NotNull(m.userTexts.userText(2))
        Dim c As New Chujis("chuji.gif")
        For i As Integer = 1 To 100
            c.addChuji(New Chuji())
        Next
        ' The 101st add throws IndexOutOfRangeException and the count stays at 100.
        Assert.Throws(Of IndexOutOfRangeException)(Sub() c.addChuji(New Chuji()))
        Assert.Equal(100, c.chujiNum)
        Dim copy As Chujis = c.Clone()
        c.clearAll()
        Assert.NotNull(copy(100))
    End Sub

    <Fact>
    Public Sub AnArrowLineHasAHeadAtItsEnd()
        Dim counts As New List(Of Integer)
        For Each style As Integer In {0, 3}
            Dim m As Melleno = Chart()
            Dim ln As New UserLine()
            ln.page = 1 : ln.p1 = New PointF(100, 100) : ln.p2 = New PointF(200, 100)
            ln.color = Color.Red : ln.width = 2 : ln.style = style
            m.userLines.addLine(ln)
            Dim bmp As New Bitmap(300, 200)
            Using g As Graphics = Graphics.FromImage(bmp)
                m.userLines.draw(1, g, 1)
            End Using
            Dim n As Integer = 0
            ' A 21 by 21 box around the line's end at (200, 100). Rows within one pixel of y = 100
            ' are skipped so the 2-pixel shaft is not counted and only head pixels score.
            For x As Integer = 180 To 200
                For y As Integer = 90 To 110
                    If Math.Abs(y - 100) >= 2 AndAlso bmp.GetPixel(x, y).ToArgb() = Color.Red.ToArgb() Then n += 1
                Next
            Next
            counts.Add(n)
        Next
        Assert.Equal(0, counts(0))
        Assert.True(counts(1) > 5)
    End Sub

    <Fact>
    Public Sub TheTextBoxKeepsTheFocusAfterAClickOnTheZentenChart()
        Dim f As Form1 = Start()
        ' The form must be shown, because a control that was never shown cannot report Focused.
        f.Show()
        Run(f, "MenuButtonText")
        Run(f, "PictureBoxZenten_MouseDown", f, Mouse(50, 50))
        Run(f, "PictureBoxZenten_Click", f, EventArgs.Empty)
        Assert.True(f.TextBox1.Focused)
        f.Close()
    End Sub

    <Fact>
    Public Sub PressAndDragScrollsThePlate()
        Dim f As Form1 = Start()
        f.Show()
        ' At 200% the plate is larger than the panel, so it can scroll.
        f.ComboBox1.SelectedItem = "200%"
        Run(f, "PictureBoxZenten_MouseDown", f, Mouse(300, 300))
        Run(f, "PictureBoxZenten_MouseMove", f, Mouse(260, 250))
        ' The mouse moved by (-40, -50). WinForms reports scroll offsets as negative numbers, so
        ' the panel has scrolled 40 pixels right and 50 down.
        Assert.Equal(New Point(-40, -50), f.PanelZenten.AutoScrollPosition)
        f.Close()
    End Sub
End Class
