''' <summary>
''' Checks how Form1 and Melleno take their settings. Start gives the built-in values. MenuButtonNew
''' reads a settings file from the current directory. Opening an hbml file followed by setCntrl
''' moves the place, sizes and flags into both the chart and the controls. MenuButtonDraw carries
''' the controls back into the chart. Also covered: the custom colour slots, the link between
''' spectrum and fill, and the help commands.
''' </summary>
Public Class FormTests
    <Fact>
    Public Sub StartLoadsTheBuiltInSettingsAndThePlaceOfTheControls()
        Dim f As Form1 = Start()
        Dim m As Melleno = CType(Field(f, "myMelleno"), Melleno)
        Assert.Equal("滋賀県", f.ComboBoxKen.SelectedItem)
        Assert.Equal("大津市", m.location.shi)
        ' Compared to two decimal places.
        Assert.Equal(35.0178, m.idoKeido.hokuiDo, 2)
        Assert.Equal(Color.Navy.ToArgb(), m.seizu.color.ToArgb())
        Assert.Equal("A4", m.paper)
        Assert.Contains("ＭＳ ゴシック", f.ComboBoxFontSeiza.Items.Cast(Of Object).Select(Function(o) CStr(o)))
    End Sub

    <Fact>
    Public Sub NewAppliesTheSettingsFileOverTheControls()
        Dim f As Form1 = Start()
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "alratra-new")
        IO.Directory.CreateDirectory(dir)
        ' The built-in settings text with two values changed, written into a temporary folder.
        IO.File.WriteAllText(IO.Path.Combine(dir, "melleno.ini"), Global.alratra.My.Resources.melleno_ini.Replace("color=Navy", "color=Black").Replace("spectrum=False", "spectrum=True"))
        Dim cwd As String = Environment.CurrentDirectory
        Try
            ' MenuButtonNew finds melleno.ini through the current directory. The Finally block
            ' restores the directory even when the handler throws, so later tests are unaffected.
            Environment.CurrentDirectory = dir
            Run(f, "MenuButtonNew")
        Finally
            Environment.CurrentDirectory = cwd
        End Try
        Assert.Equal(Color.Black.ToArgb(), f.UsrConColorSeizu.selectedColor.ToArgb())
        Assert.True(f.CheckBoxSpectrum.Checked)
    End Sub

    <Fact>
    Public Sub AColourHeldInTheCustomSlotSelectsThatSlot()
        Dim f As Form1 = Start()
        Dim c As UsrConColor = f.UsrConColorSeizu
        ' Choosing Teal while slot 5 holds it moves the selection from 2 to 5. The UsrConColor2
        ' lines below check the same rule with slot 2.
        c.color5 = Color.Teal : c.selectedIndex = 2 : c.selectedColor = Color.Teal
        Assert.Equal(5, c.selectedIndex)
        Dim c2 As UsrConColor2 = f.UserConColor2SpectrumM
        c2.color2 = Color.Teal : c2.selectedIndex = 1 : c2.selectedColor = Color.Teal
        Assert.Equal(2, c2.selectedIndex)
    End Sub

    <Fact>
    Public Sub OpenGivesTheWindowOfThePlaceInTheFile()
        Dim f As Form1 = Start()
        Dim m As Melleno = CType(Field(f, "myMelleno"), Melleno)
        Dim hb As Hbml = CType(Field(f, "myHbml"), Hbml)
        ' The hbml file is the settings text with the place, paper and radius, ring width and star
        ' display replaced, so the two formats share one layout.
        IO.File.WriteAllText(IO.Path.Combine(IO.Path.GetTempPath(), "alratra-place.hbml"), Global.alratra.My.Resources.melleno_ini.Replace("pref=滋賀県 city=大津市", "pref=北海道 city=札幌市").Replace("paper=A4 width=90", "paper="""" width=60").Replace("scale width=10", "scale width=20").Replace("<stars show=True color=Cyan", "<stars show=False color=Cyan"))
        hb.openHbml(IO.Path.GetTempPath(), "alratra-place.hbml")
        hb.setParam(CType(Field(f, "myOp"), Options), m, CType(Field(f, "myLocations"), Locations))
        Run(f, "setCntrl")
        ' The window plate is drawn before its fields are read, because drawing is what pushes the
        ' location and latitude-longitude into mado.
        Plate(m, 2)
        Assert.Equal("札幌市", f.ComboBoxShi.SelectedItem)
        Assert.Equal(43.06, m.mado.chihei.hokuiDo, 1)
        Assert.Equal(141.35, m.mado.memori.tokeiDo, 1)
        ' 60 mm turned into pixels and rounded by CInt, the same way the radius is stored.
        Assert.Equal(CInt(60 * New Tani().mmToPx), m.zahyo.seiyaR)
        Assert.Equal(CInt(20 * New Tani().mmToPx), m.zahyo.wakuWidth)
        Assert.False(f.CheckBoxKosemei.Checked)
        ' a prefecture that the list does not hold leaves both combos without a choice
        IO.File.WriteAllText(IO.Path.Combine(IO.Path.GetTempPath(), "alratra-place.hbml"), Global.alratra.My.Resources.melleno_ini.Replace("pref=滋賀県", "pref=東京"))
        hb.openHbml(IO.Path.GetTempPath(), "alratra-place.hbml")
        hb.setParam(CType(Field(f, "myOp"), Options), m, CType(Field(f, "myLocations"), Locations))
        Run(f, "setCntrl")
        ' Besides leaving the prefecture unselected, the unknown value also empties the city list.
        Assert.Equal(-1, f.ComboBoxKen.SelectedIndex)
        Assert.Empty(f.ComboBoxShi.Items)
    End Sub

    <Fact>
    Public Sub DrawTakesThePlaceAndPaperOfTheControls()
        Dim f As Form1 = Start()
        Dim m As Melleno = CType(Field(f, "myMelleno"), Melleno)
        f.ComboBoxKen.SelectedItem = "北海道"
        Assert.Equal("札幌市", f.ComboBoxShi.SelectedItem)
        f.ComboBoxSeiya.SelectedItem = "A3の最大"
        ' A value that MenuButtonDraw must replace with the font chosen in ComboBoxFontJi.
        m.mado.memori.fontName = "Sans"
        Run(f, "MenuButtonDraw")
        Assert.Equal(f.ComboBoxFontJi.SelectedItem, m.mado.memori.fontName)
        Plate(m, 2)
        Assert.Equal(43.06, m.mado.chihei.hokuiDo, 1)
        Assert.Equal(141.35, m.mado.memori.tokeiDo, 1)
        Assert.Equal("A3", m.paper)
        ' (296 - 8) mm converted to pixels.
        Assert.Equal(CInt((296 - 8) * New Tani().mmToPx), m.zahyo.width)
        f.ComboBox1.SelectedItem = "50%"
        Assert.Equal(0.5F, m.zoom)
        ' The picture box is the zoomed plate plus 2 pixels. A plate 1000 wide at 50% gives 502.
        Assert.Equal(CInt(m.zahyo.width * 0.5 + 2), f.PictureBoxZenten.Width)
    End Sub

    <Fact>
    Public Sub TheRadiusInCentimetresSizesThePlate()
        Dim f As Form1 = Start()
        Dim m As Melleno = CType(Field(f, "myMelleno"), Melleno)
        Dim t As New Tani()
        f.ComboBoxSeiya.SelectedItem = "cmで指定"
        f.NumericUpDownWakuWidth.Value = 20
        f.NumericUpDownSeiyaR.Value = 60
        Run(f, "MenuButtonDraw")
        ' Radius and ring width are rounded separately and then summed and doubled, so the width
        ' is twice the sum of the two rounded values.
        Assert.Equal((CInt(60 * t.mmToPx) + CInt(20 * t.mmToPx)) * 2, m.zahyo.width)
    End Sub

    <Fact>
    Public Sub SpectrumNeedsFill()
        Dim f As Form1 = Start()
        ' The link works both ways: turning spectrum on sets fill, and clearing fill clears
        ' spectrum.
        f.CheckBoxKoseFill.Checked = False
        f.CheckBoxSpectrum.Checked = True
        Assert.True(f.CheckBoxKoseFill.Checked)
        f.CheckBoxKoseFill.Checked = False
        Assert.False(f.CheckBoxSpectrum.Checked)
    End Sub

    <Fact>
    Public Sub HelpShowsTheReadmeTheSupportAddressAndTheAboutBox()
        Dim f As Form1 = Start()
        Run(f, "MenuButtonDoc")
        Assert.Contains("星座早見盤", f.TextBoxDoc.Text)
        Run(f, "HelpToolStripButton_Click", f, EventArgs.Empty)
        ' The support button puts the options' home address into the address box.
        Assert.Equal(CType(Field(f, "myOp"), Options).urlHome, f.ToolStripTextBoxAd.Text)
        f.ToolStripTextBoxAd.Text = "www.example.com"
        Run(f, "ToolStripButtonGo_Click", f, EventArgs.Empty)
        Dim about As New AboutBox1()
        about.Show()
        Assert.True(about.Visible)
        about.Close()
    End Sub
End Class
