' Copies settings between the myMelleno model and the form's controls, and reacts when the user
' edits those controls. The setCntrl methods load check boxes, numeric boxes, combo boxes and
' colour pickers from the model. They convert stored pixel sizes to millimetres with pxTomm or to
' points with pxToPt, and setUDValue drops any number outside a box's range instead of clamping
' it. Each assignment can raise that control's change handler, so order matters: the prefecture
' box must be set before the city box, and the paper, radius and frame-width boxes all feed
' setPrmSeiyaWakuWidth. The colour handlers open ColorDialog1 for index 5 only while F_SetCntrl is
' False, and the zoom, location, bar and UsrOdCombo1 handlers return focus to PictureBoxZenten.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies indexes 1 through 13 of venus, mars, jupiter and saturn into four rows of thirteen
    ''' check boxes, one row per planet, so that box n of a row shows element n. Index 0 of each
    ''' collection is not read here. Each assignment raises the box's CheckedChanged event when its
    ''' state actually changes.
    ''' </summary>
    Private Sub setCntrlPlanet()
        CheckBoxVns1.Checked = myMelleno.seizu.venus(1)
        CheckBoxVns2.Checked = myMelleno.seizu.venus(2)
        CheckBoxVns3.Checked = myMelleno.seizu.venus(3)
        CheckBoxVns4.Checked = myMelleno.seizu.venus(4)
        CheckBoxVns5.Checked = myMelleno.seizu.venus(5)
        CheckBoxVns6.Checked = myMelleno.seizu.venus(6)
        CheckBoxVns7.Checked = myMelleno.seizu.venus(7)
        CheckBoxVns8.Checked = myMelleno.seizu.venus(8)
        CheckBoxVns9.Checked = myMelleno.seizu.venus(9)
        CheckBoxVns10.Checked = myMelleno.seizu.venus(10)
        CheckBoxVns11.Checked = myMelleno.seizu.venus(11)
        CheckBoxVns12.Checked = myMelleno.seizu.venus(12)
        CheckBoxVns13.Checked = myMelleno.seizu.venus(13)

        CheckBoxMrs1.Checked = myMelleno.seizu.mars(1)
        CheckBoxMrs2.Checked = myMelleno.seizu.mars(2)
        CheckBoxMrs3.Checked = myMelleno.seizu.mars(3)
        CheckBoxMrs4.Checked = myMelleno.seizu.mars(4)
        CheckBoxMrs5.Checked = myMelleno.seizu.mars(5)
        CheckBoxMrs6.Checked = myMelleno.seizu.mars(6)
        CheckBoxMrs7.Checked = myMelleno.seizu.mars(7)
        CheckBoxMrs8.Checked = myMelleno.seizu.mars(8)
        CheckBoxMrs9.Checked = myMelleno.seizu.mars(9)
        CheckBoxMrs10.Checked = myMelleno.seizu.mars(10)
        CheckBoxMrs11.Checked = myMelleno.seizu.mars(11)
        CheckBoxMrs12.Checked = myMelleno.seizu.mars(12)
        CheckBoxMrs13.Checked = myMelleno.seizu.mars(13)

        CheckBoxJpt1.Checked = myMelleno.seizu.jupiter(1)
        CheckBoxJpt2.Checked = myMelleno.seizu.jupiter(2)
        CheckBoxJpt3.Checked = myMelleno.seizu.jupiter(3)
        CheckBoxJpt4.Checked = myMelleno.seizu.jupiter(4)
        CheckBoxJpt5.Checked = myMelleno.seizu.jupiter(5)
        CheckBoxJpt6.Checked = myMelleno.seizu.jupiter(6)
        CheckBoxJpt7.Checked = myMelleno.seizu.jupiter(7)
        CheckBoxJpt8.Checked = myMelleno.seizu.jupiter(8)
        CheckBoxJpt9.Checked = myMelleno.seizu.jupiter(9)
        CheckBoxJpt10.Checked = myMelleno.seizu.jupiter(10)
        CheckBoxJpt11.Checked = myMelleno.seizu.jupiter(11)
        CheckBoxJpt12.Checked = myMelleno.seizu.jupiter(12)
        CheckBoxJpt13.Checked = myMelleno.seizu.jupiter(13)

        CheckBoxStn1.Checked = myMelleno.seizu.saturn(1)
        CheckBoxStn2.Checked = myMelleno.seizu.saturn(2)
        CheckBoxStn3.Checked = myMelleno.seizu.saturn(3)
        CheckBoxStn4.Checked = myMelleno.seizu.saturn(4)
        CheckBoxStn5.Checked = myMelleno.seizu.saturn(5)
        CheckBoxStn6.Checked = myMelleno.seizu.saturn(6)
        CheckBoxStn7.Checked = myMelleno.seizu.saturn(7)
        CheckBoxStn8.Checked = myMelleno.seizu.saturn(8)
        CheckBoxStn9.Checked = myMelleno.seizu.saturn(9)
        CheckBoxStn10.Checked = myMelleno.seizu.saturn(10)
        CheckBoxStn11.Checked = myMelleno.seizu.saturn(11)
        CheckBoxStn12.Checked = myMelleno.seizu.saturn(12)
        CheckBoxStn13.Checked = myMelleno.seizu.saturn(13)
    End Sub

    ''' <summary>
    ''' Fills the paper, location, date and visibility controls from myMelleno. Several assignments
    ''' here raise change events, so the order of steps matters.
    ''' </summary>
    Private Sub setCntrlShow()
        ' The paper name is trimmed and upper-cased before matching, so a stored " a4 " still
        ' selects "A4の最大".
        Dim paper As String
        paper = myMelleno.paper
        paper = paper.Trim()
        paper = paper.ToUpper()
        ' The radius and frame width are stored in pixels and shown in millimetres. A value outside
        ' the control's range is skipped by setUDValue. Both boxes are set first, from the values
        ' kept here, because their change and the paper item's recompute the chart from the boxes.
        Dim seiyaR As Integer = myMelleno.zahyo.seiyaR
        setUDValue(NumericUpDownWakuWidth, myMelleno.zahyo.wakuWidth * pxTomm)
        setUDValue(NumericUpDownSeiyaR, seiyaR * pxTomm)
        ' Any paper name other than B5, A4, B4 or A3 falls to 「cmで指定」. That is the only mode in
        ' which the radius box set just above is used.
        Select Case paper
            Case "B5"
                ComboBoxSeiya.SelectedItem = "B5の最大"
            Case "A4"
                ComboBoxSeiya.SelectedItem = "A4の最大"
            Case "B4"
                ComboBoxSeiya.SelectedItem = "B4の最大"
            Case "A3"
                ComboBoxSeiya.SelectedItem = "A3の最大"
            Case Else
                ComboBoxSeiya.SelectedItem = "cmで指定"
        End Select

        ' Called directly because SelectedIndexChanged fires only when the index really changes.
        ' If the combo box already showed this paper item, its handler would not run and the size
        ' would not be recomputed from the newly set boxes.
        setPrmSeiyaWakuWidth()

        ' getKenNum gives a 1-based number, so 1 is subtracted to get the 0-based SelectedIndex.
        ' Setting it runs ComboBoxKen_SelectedIndexChanged, which refills ComboBoxShi for this
        ' prefecture and selects its first city.
        ComboBoxKen.SelectedIndex = myLocations.getKenNum(myMelleno.location.ken) - 1

        ' Must come after the prefecture line. The prefecture handler clears and refills
        ' ComboBoxShi, so a city index set earlier would be lost or would point into the old list.
        ComboBoxShi.SelectedIndex = myLocations.getShiNum(myMelleno.location.ken, myMelleno.location.shi) - 1


        Dim sLocation As String
        ' The label joins prefecture, city and the bracketed coordinate text, then swaps the
        ' letter and symbol marks for Japanese words. For example, a coordinate part "E1°2′3″"
        ' becomes "東経1度2分3秒".
        sLocation = String.Concat(myMelleno.location.ken, myMelleno.location.shi, "(", myMelleno.location.tokeiHokui, ")")
        sLocation = sLocation.Replace("E", "東経")
        sLocation = sLocation.Replace("N", "北緯")
        sLocation = sLocation.Replace("°", "度")
        sLocation = sLocation.Replace("′", "分")
        sLocation = sLocation.Replace("″", "秒")
        Label1.Text = sLocation

        ' The minimum value is shown as stored, with no unit conversion, unlike the size boxes
        ' above.
        setUDValue(NumericUpDownTokyu, myMelleno.seizu.koses.minTokyu)

        ' The year is matched as text against the combo box items.
        ComboBoxYear.SelectedItem = myMelleno.year.ToString
        ' A month of 0 is shown as the "--" item rather than as a month number.
        If myMelleno.month = 0 Then
            ComboBoxMonth.SelectedItem = "--"
        Else
            ComboBoxMonth.SelectedItem = myMelleno.month.ToString
        End If

        CheckBoxSpectrum.Checked = myMelleno.seizu.koses.showSpectrum
        CheckBoxKoseFill.Checked = myMelleno.seizu.koses.fill


        CheckBoxSeizaSen.Checked = myMelleno.seizu.seiza.show
        CheckBoxSeizamei.Checked = myMelleno.seizu.names.seizaShow
        CheckBoxKisetsu.Checked = myMelleno.seizu.seiza.KisetsuShow
        CheckBoxKisetsumei.Checked = myMelleno.seizu.names.kisetsuShow
        CheckBoxAmanogawa.Checked = myMelleno.seizu.amanogawa.show
        CheckBoxKosemei.Checked = myMelleno.seizu.names.koseShow

        CheckBoxMoon.Checked = myMelleno.seizu.moon.show
        CheckBoxMoonFill.Checked = myMelleno.seizu.moon.fill

        CheckBoxVenus.Checked = myMelleno.seizu.venus.show
        CheckBoxMars.Checked = myMelleno.seizu.mars.show
        CheckBoxJupiter.Checked = myMelleno.seizu.jupiter.show
        CheckBoxSaturn.Checked = myMelleno.seizu.saturn.show
        ' Unlike the rest of this method, these four lines write into myMelleno. They run after
        ' CheckBoxKosemei has been loaded from names.koseShow, so each planet's nameShow copies
        ' that one setting. Moving them above that line would copy the box's old state instead.
        myMelleno.seizu.venus.nameShow = CheckBoxKosemei.Checked
        myMelleno.seizu.mars.nameShow = CheckBoxKosemei.Checked
        myMelleno.seizu.jupiter.nameShow = CheckBoxKosemei.Checked
        myMelleno.seizu.saturn.nameShow = CheckBoxKosemei.Checked

        CheckBoxKodo.Checked = myMelleno.seizu.koudou.show
        CheckBoxSekido.Checked = myMelleno.seizu.sekidou.show
        CheckBoxSekkei.Checked = myMelleno.seizu.sekkei.show
        CheckBoxSekii.Checked = myMelleno.seizu.sekii.show

    End Sub

    ''' <summary>
    ''' Assigns the value only when it lies within the box's Minimum to Maximum range. Otherwise the
    ''' box keeps its previous value and raises no ValueChanged. For example, with a Maximum of 300,
    ''' a value of 320 is dropped rather than clamped to 300. The Double is converted to the box's
    ''' Decimal on assignment.
    ''' </summary>
    Private Sub setUDValue(ByVal nUpDown As NumericUpDown, ByVal value As Double)
        If value <= nUpDown.Maximum And value >= nUpDown.Minimum Then
            nUpDown.Value = value
        End If
    End Sub


    ''' <summary>
    ''' Loads sizes, fonts, line widths and line styles. Mark widths are converted from pixels with
    ''' pxTomm, and font sizes with pxToPt. Line widths for seiza, kisetsu, sekidou, koudou and
    ''' sekkei go into their boxes as stored.
    ''' </summary>
    Private Sub setCntrlSizeEtc()
        setUDValue(NumericUpDownWidthKose, myMelleno.seizu.koses.width * pxTomm)
        setUDValue(NumericUpDownWidthMoon, myMelleno.seizu.moon.width * pxTomm)
        ' Only venus.width is read, so this one box stands for the planet width of all four
        ' planets.
        setUDValue(NumericUpDownWidthWakuse, myMelleno.seizu.venus.width * pxTomm)
        setUDValue(NumericUpDownAmanogawaMitsudo, myMelleno.seizu.amanogawa.mitsudo)
        setUDValue(NumericUpDownSizeSeiza, myMelleno.seizu.names.seizaFontSize * pxToPt)
        setUDValue(NumericUpDownSizeKose, myMelleno.seizu.names.koseFontSize * pxToPt)
        setUDValue(NumericUpDownSizeKisetsu, myMelleno.seizu.names.kisetsuFontSize * pxToPt)
        ComboBoxFontSeiza.SelectedItem = myMelleno.seizu.names.seizaFontName
        ComboBoxFontKose.SelectedItem = myMelleno.seizu.names.koseFontName
        ComboBoxFontKisetsu.SelectedItem = myMelleno.seizu.names.kisetsuFontName

        ComboBoxFontMoon.SelectedItem = myMelleno.seizu.moon.fontName

        setUDValue(NumericUpDownSizeHoui, myMelleno.mado.chihei.fontSize * pxToPt)
        setUDValue(NumericUpDownSizeL, myMelleno.mado.fontSizeL * pxToPt)
        setUDValue(NumericUpDownSizeM, myMelleno.mado.fontSizeM * pxToPt)
        setUDValue(NumericUpDownSizeS, myMelleno.mado.fontSizeS * pxToPt)
        setUDValue(NumericUpDownSizeJi, myMelleno.mado.memori.fontSizeJi * pxToPt)
        setUDValue(NumericUpDownSizeFun, myMelleno.mado.memori.fontSizeFun * pxToPt)
        setUDValue(NumericUpDownSizeGatsu, myMelleno.seizu.memori.fontSizeGatsu * pxToPt)
        setUDValue(NumericUpDownSizeNichi, myMelleno.seizu.memori.fontSizeNichi * pxToPt)
        ' The hour and minute font boxes both take mado.memori.fontName, so they start out showing
        ' the same font.
        ComboBoxFontJi.SelectedItem = myMelleno.mado.memori.fontName
        ComboBoxFontFun.SelectedItem = myMelleno.mado.memori.fontName
        ComboBoxFontGatsu.SelectedItem = myMelleno.seizu.memori.fontNameGatsu
        ComboBoxFontNichi.SelectedItem = myMelleno.seizu.memori.fontNameNichi
        ComboBoxFontHoui.SelectedItem = myMelleno.mado.chihei.fontName
        ComboBoxFontL.SelectedItem = myMelleno.mado.fontNameL
        ComboBoxFontM.SelectedItem = myMelleno.mado.fontNameM
        ComboBoxFontS.SelectedItem = myMelleno.mado.fontNameS

        setUDValue(NumericUpDownWidthSeiza, myMelleno.seizu.seiza.width)
        setUDValue(NumericUpDownWidthKisetsu, myMelleno.seizu.seiza.KisetsuWidth)
        setUDValue(NumericUpDownWidthSekido, myMelleno.seizu.sekidou.width)
        setUDValue(NumericUpDownWidthKodo, myMelleno.seizu.koudou.width)
        ' A single sekkei width fills the combined sekkei/sekii box.
        setUDValue(NumericUpDownWidthSekkeiSekii, myMelleno.seizu.sekkei.width)

        ' Stored style numbers are used directly as list positions. Each must be -1 or a valid
        ' index into its combo box, or the assignment throws ArgumentOutOfRangeException.
        ComboBoxStyleSeiza.SelectedIndex = myMelleno.seizu.seiza.style
        ComboBoxStyleKisetsu.SelectedIndex = myMelleno.seizu.seiza.KisetsuStyle
        ComboBoxStyleSekido.SelectedIndex = myMelleno.seizu.sekidou.style
        ComboBoxStyleKodo.SelectedIndex = myMelleno.seizu.koudou.style
        ComboBoxStyleSekkeiSekii.SelectedIndex = myMelleno.seizu.sekkei.style
    End Sub
    ''' <summary>
    ''' Fills every colour picker from myMelleno. Assigning selectedColor can raise ColorSelected on
    ''' these controls, and the custom-colour handlers open a dialog only while F_SetCntrl is False.
    ''' </summary>
    Private Sub setCntrlColor()
        UsrConColorMado.selectedColor = myMelleno.mado.color
        UsrConColorSeizu.selectedColor = myMelleno.seizu.color
        ' The frame picker is loaded from mado.memori.color, not from a field under zahyo.
        UsrConColorWaku.selectedColor = myMelleno.mado.memori.color
        UsrConColorKose.selectedColor = myMelleno.seizu.koses.color
        UsrConColorAmanogawa.selectedColor = myMelleno.seizu.amanogawa.color
        UsrConColorMoon.selectedColor = myMelleno.seizu.moon.color
        UsrConColorMoonKage.selectedColor = myMelleno.seizu.moon.kageColor
        UsrConColorVenus.selectedColor = myMelleno.seizu.venus.color
        UsrConColorMars.selectedColor = myMelleno.seizu.mars.color
        UsrConColorJupiter.selectedColor = myMelleno.seizu.jupiter.color
        UsrConColorSaturn.selectedColor = myMelleno.seizu.saturn.color

        ' Spectrum colours are looked up by the single class letters O, B, A, F, G, K and M, with
        ' one picker per letter.
        UserConColor2SpectrumO.selectedColor = myMelleno.seizu.koses.spectrumColor("O")
        UserConColor2SpectrumB.selectedColor = myMelleno.seizu.koses.spectrumColor("B")
        UserConColor2SpectrumA.selectedColor = myMelleno.seizu.koses.spectrumColor("A")
        UserConColor2SpectrumF.selectedColor = myMelleno.seizu.koses.spectrumColor("F")
        UserConColor2SpectrumG.selectedColor = myMelleno.seizu.koses.spectrumColor("G")
        UserConColor2SpectrumK.selectedColor = myMelleno.seizu.koses.spectrumColor("K")
        UserConColor2SpectrumM.selectedColor = myMelleno.seizu.koses.spectrumColor("M")

        UsrConColorNameSeiza.selectedColor = myMelleno.seizu.names.seizaFontColor
        UsrConColorNameKose.selectedColor = myMelleno.seizu.names.koseFontColor
        UsrConColorNameKisetsu.selectedColor = myMelleno.seizu.names.kisetsuFontColor
        UsrConColorHoui.selectedColor = myMelleno.mado.chihei.fontColor
        UsrConColorL.selectedColor = myMelleno.mado.fontColorL
        UsrConColorM.selectedColor = myMelleno.mado.fontColorM
        UsrConColorS.selectedColor = myMelleno.mado.fontColorS
        UsrConColorNameMoon.selectedColor = myMelleno.seizu.moon.fontColor
        ' The combined month/day picker takes only fontColorGatsu; fontColorNichi is not read
        ' here.
        UsrConColorGatsuNichi.selectedColor = myMelleno.seizu.memori.fontColorGatsu
        UsrConColorJiFun.selectedColor = myMelleno.mado.memori.fontColor

        UsrConColorLineSeiza.selectedColor = myMelleno.seizu.seiza.color
        UsrConColorLineKisetsu.selectedColor = myMelleno.seizu.seiza.KisetsuColor
        UsrConColorLineKodo.selectedColor = myMelleno.seizu.koudou.color
        UsrConColorLineSekido.selectedColor = myMelleno.seizu.sekidou.color
        ' sekkei.color fills the combined sekkei/sekii picker.
        UsrConColorLineSekkeiSekii.selectedColor = myMelleno.seizu.sekkei.color
    End Sub


    ''' <summary>
    ''' Every paper choice, including 「cmで指定」, recomputes the size through setPrmSeiyaWakuWidth.
    ''' </summary>
    Private Sub ComboBoxSeiya_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxSeiya.SelectedIndexChanged
        setPrmSeiyaWakuWidth()
    End Sub

    ''' <summary>
    ''' A frame-width change recomputes the size in every paper mode, unlike the radius box below.
    ''' </summary>
    Private Sub NumericUpDownWakuWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownWakuWidth.ValueChanged
        setPrmSeiyaWakuWidth()
    End Sub

    Private Sub NumericUpDownSeiyaR_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownSeiyaR.ValueChanged
        ' The radius is read only in 「cmで指定」; the paper sizes derive it.
        If ComboBoxSeiya.SelectedItem = "cmで指定" Then setPrmSeiyaWakuWidth()
    End Sub

    ''' <summary>
    ''' The last character of the zoom item is cut off, Val reads the leading number, and the result
    ''' is divided by 100. For example, an item "150%" gives a zoom of 1.5. setPictureBox then
    ''' applies the new zoom.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim strZoom As String

        strZoom = ComboBox1.SelectedItem
        myMelleno.zoom = Val(Mid(strZoom, 1, Len(strZoom) - 1)) / 100
        setPictureBox()
        PictureBoxZenten.Select()
    End Sub

    ''' <summary>
    ''' iKen is the 1-based prefecture row in myLocations.shi. Column 0 of that row holds the city
    ''' count as text, which Val turns into a number, and columns 1 to iMax hold the city names.
    ''' </summary>
    Private Sub ComboBoxKen_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxKen.SelectedIndexChanged
        Dim col As Integer
        Dim iKen, iMax As Integer

        iKen = ComboBoxKen.SelectedIndex + 1
        iMax = Val(myLocations.shi(iKen, 0))

        'なんか、市のボックスの選択値を変えたらエラーになる
        ComboBoxShi.Items.Clear()
        ' The list is rebuilt from empty, so it never keeps cities from the previously selected
        ' prefecture.
        For col = 1 To iMax
            ComboBoxShi.Items.Add(myLocations.shi(iKen, col))
        Next col
        ' With no prefecture selected (index -1) the row has no cities and the list stays empty.
        If iMax > 0 Then ComboBoxShi.SelectedIndex = 0
        PictureBoxZenten.Select()
    End Sub

    ''' <summary>
    ''' A city change stores nothing; it only moves focus back to PictureBoxZenten.
    ''' </summary>
    Private Sub ComboBoxShi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxShi.SelectedIndexChanged
        PictureBoxZenten.Select()
    End Sub


    ''' <summary>
    ''' Builds a new Font from the selected family name and keeps TextBox1's current size. The size
    ''' handler below does the reverse, keeping the family and taking the new size, so each control
    ''' changes only its own attribute.
    ''' </summary>
    Private Sub ComboBoxFontNameOnBar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFontNameOnBar.SelectedIndexChanged
        Dim fn As New System.Drawing.Font(New Drawing.FontFamily(ComboBoxFontNameOnBar.SelectedItem.ToString), TextBox1.Font.Size)
        TextBox1.Font = fn
        PictureBoxZenten.Select()
    End Sub

    Private Sub NumericUpDownFontSizeOnBar_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownFontSizeOnBar.ValueChanged
        ' The Decimal from the numeric box becomes the em size in points, which is the default
        ' unit of this Font constructor.
        Dim fn As New System.Drawing.Font(New Drawing.FontFamily(TextBox1.Font.Name), NumericUpDownFontSizeOnBar.Value)
        TextBox1.Font = fn
        PictureBoxZenten.Select()
    End Sub

    ''' <summary>
    ''' Line style and line width choices are not stored by these handlers; they only return focus.
    ''' </summary>
    Private Sub ComboBoxLineStyleOnBar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxLineStyleOnBar.SelectedIndexChanged
        PictureBoxZenten.Select()

    End Sub

    Private Sub NumericUpDownLineWidthOnBar_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownLineWidthOnBar.ValueChanged
        PictureBoxZenten.Select()

    End Sub
    ''' <summary>
    ''' The colour choice on UsrOdCombo1 is not read here; only focus moves.
    ''' </summary>
    Private Sub UsrOdCombo1_selected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrOdCombo1.ColorSelected
        PictureBoxZenten.Select()
    End Sub

    ''' <summary>
    ''' Index 5 is the custom-colour entry. When it is picked outside a load (F_SetCntrl False),
    ''' ColorDialog1 asks for a colour. OK stores it in color5 and makes it the selected colour.
    ''' Cancel puts the picker back on prevIndex, so the custom entry is not left selected with a
    ''' colour nobody chose. Only the control changes here; myMelleno is not written.
    ''' </summary>
    Private Sub UsrConColorSeizu_Select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorSeizu.ColorSelected
        If (UsrConColorSeizu.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorSeizu.color5 = ColorDialog1.Color
                UsrConColorSeizu.selectedColor = ColorDialog1.Color
            Else
                UsrConColorSeizu.selectedIndex = UsrConColorSeizu.prevIndex
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same custom-colour flow for the picker loaded from mado.color.
    ''' </summary>
    Private Sub UsrConColorMado_Select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorMado.ColorSelected
        If (UsrConColorMado.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorMado.color5 = ColorDialog1.Color
                UsrConColorMado.selectedColor = ColorDialog1.Color
            Else
                UsrConColorMado.selectedIndex = UsrConColorMado.prevIndex
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same flow for the frame picker, which setCntrlColor loads from mado.memori.color.
    ''' </summary>
    Private Sub UsrConColorWaku_Select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorWaku.ColorSelected
        If (UsrConColorWaku.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorWaku.color5 = ColorDialog1.Color
                UsrConColorWaku.selectedColor = ColorDialog1.Color
            Else
                UsrConColorWaku.selectedIndex = UsrConColorWaku.prevIndex
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same flow for the koses.color picker; Cancel restores prevIndex.
    ''' </summary>
    Private Sub UsrConColorKose_Select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorKose.ColorSelected
        If (UsrConColorKose.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorKose.color5 = ColorDialog1.Color
                UsrConColorKose.selectedColor = ColorDialog1.Color
            Else
                UsrConColorKose.selectedIndex = UsrConColorKose.prevIndex
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same flow for the amanogawa.color picker.
    ''' </summary>
    Private Sub UsrConColorAmanogawa_Select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorAmanogawa.ColorSelected
        If (UsrConColorAmanogawa.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorAmanogawa.color5 = ColorDialog1.Color
                UsrConColorAmanogawa.selectedColor = ColorDialog1.Color
            Else
                UsrConColorAmanogawa.selectedIndex = UsrConColorAmanogawa.prevIndex
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same flow for the moon.color picker.
    ''' </summary>
    Private Sub UsrConColorMoon_Select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorMoon.ColorSelected
        If (UsrConColorMoon.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorMoon.color5 = ColorDialog1.Color
                UsrConColorMoon.selectedColor = ColorDialog1.Color
            Else
                UsrConColorMoon.selectedIndex = UsrConColorMoon.prevIndex
            End If

        End If
    End Sub
    ''' <summary>
    ''' Same flow for the moon.kageColor picker.
    ''' </summary>
    Private Sub UsrConColorMoonKage_Select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorMoonKage.ColorSelected
        If (UsrConColorMoonKage.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorMoonKage.color5 = ColorDialog1.Color
                UsrConColorMoonKage.selectedColor = ColorDialog1.Color
            Else
                UsrConColorMoonKage.selectedIndex = UsrConColorMoonKage.prevIndex
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same flow for the venus colour picker; OK fills color5 before selecting the colour.
    ''' </summary>
    Private Sub UsrConColorVenus_Select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorVenus.ColorSelected
        If (UsrConColorVenus.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorVenus.color5 = ColorDialog1.Color
                UsrConColorVenus.selectedColor = ColorDialog1.Color
            Else
                UsrConColorVenus.selectedIndex = UsrConColorVenus.prevIndex
            End If

        End If
    End Sub
    ''' <summary>
    ''' Same flow for the mars colour picker.
    ''' </summary>
    Private Sub UsrConColorMars_Select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorMars.ColorSelected
        If (UsrConColorMars.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorMars.color5 = ColorDialog1.Color
                UsrConColorMars.selectedColor = ColorDialog1.Color
            Else
                UsrConColorMars.selectedIndex = UsrConColorMars.prevIndex
            End If

        End If
    End Sub
    ''' <summary>
    ''' Same flow for the jupiter colour picker.
    ''' </summary>
    Private Sub UsrConColorJupiter_Select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorJupiter.ColorSelected
        If (UsrConColorJupiter.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorJupiter.color5 = ColorDialog1.Color
                UsrConColorJupiter.selectedColor = ColorDialog1.Color
            Else
                UsrConColorJupiter.selectedIndex = UsrConColorJupiter.prevIndex
            End If

        End If
    End Sub
    ''' <summary>
    ''' Same flow for the saturn colour picker.
    ''' </summary>
    Private Sub UsrConColorSaturn_Select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorSaturn.ColorSelected
        If (UsrConColorSaturn.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorSaturn.color5 = ColorDialog1.Color
                UsrConColorSaturn.selectedColor = ColorDialog1.Color
            Else
                UsrConColorSaturn.selectedIndex = UsrConColorSaturn.prevIndex
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same custom-colour flow for the names.seizaFontColor picker.
    ''' </summary>
    Private Sub UsrConColorNameSeiza_select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorNameSeiza.ColorSelected
        If (UsrConColorNameSeiza.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorNameSeiza.color5 = ColorDialog1.Color
                UsrConColorNameSeiza.selectedColor = ColorDialog1.Color
            Else
                UsrConColorNameSeiza.selectedIndex = UsrConColorNameSeiza.prevIndex
            End If

        End If
    End Sub
    ''' <summary>
    ''' Same flow for the names.koseFontColor picker.
    ''' </summary>
    Private Sub UsrConColorNameKose_select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorNameKose.ColorSelected
        If (UsrConColorNameKose.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorNameKose.color5 = ColorDialog1.Color
                UsrConColorNameKose.selectedColor = ColorDialog1.Color
            Else
                UsrConColorNameKose.selectedIndex = UsrConColorNameKose.prevIndex
            End If

        End If
    End Sub
    ''' <summary>
    ''' Same flow for the names.kisetsuFontColor picker.
    ''' </summary>
    Private Sub UsrConColorNameKisetsu_select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorNameKisetsu.ColorSelected
        If (UsrConColorNameKisetsu.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorNameKisetsu.color5 = ColorDialog1.Color
                UsrConColorNameKisetsu.selectedColor = ColorDialog1.Color
            Else
                UsrConColorNameKisetsu.selectedIndex = UsrConColorNameKisetsu.prevIndex
            End If

        End If
    End Sub


    ''' <summary>
    ''' Same flow for the moon.fontColor picker.
    ''' </summary>
    Private Sub UsrConColorNameMoon_select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorNameMoon.ColorSelected
        If (UsrConColorNameMoon.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorNameMoon.color5 = ColorDialog1.Color
                UsrConColorNameMoon.selectedColor = ColorDialog1.Color
            Else
                UsrConColorNameMoon.selectedIndex = UsrConColorNameMoon.prevIndex
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same flow for the mado.chihei.fontColor picker.
    ''' </summary>
    Private Sub UsrConColorHoui_select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorHoui.ColorSelected
        If (UsrConColorHoui.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorHoui.color5 = ColorDialog1.Color
                UsrConColorHoui.selectedColor = ColorDialog1.Color
            Else
                UsrConColorHoui.selectedIndex = UsrConColorHoui.prevIndex
            End If

        End If
    End Sub
    ''' <summary>
    ''' Same flow for the fontColorL picker; Cancel restores prevIndex.
    ''' </summary>
    Private Sub UsrConColorL_select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorL.ColorSelected
        If (UsrConColorL.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorL.color5 = ColorDialog1.Color
                UsrConColorL.selectedColor = ColorDialog1.Color
            Else
                UsrConColorL.selectedIndex = UsrConColorL.prevIndex
            End If

        End If
    End Sub
    ''' <summary>
    ''' Same flow for the fontColorM picker.
    ''' </summary>
    Private Sub UsrConColorM_select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorM.ColorSelected
        If (UsrConColorM.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorM.color5 = ColorDialog1.Color
                UsrConColorM.selectedColor = ColorDialog1.Color
            Else
                UsrConColorM.selectedIndex = UsrConColorM.prevIndex
            End If

        End If
    End Sub
    ''' <summary>
    ''' Same flow for the fontColorS picker.
    ''' </summary>
    Private Sub UsrConColorS_select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorS.ColorSelected
        If (UsrConColorS.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorS.color5 = ColorDialog1.Color
                UsrConColorS.selectedColor = ColorDialog1.Color
            Else
                UsrConColorS.selectedIndex = UsrConColorS.prevIndex
            End If

        End If
    End Sub
    ''' <summary>
    ''' Same flow for the combined hour/minute picker, loaded from mado.memori.fontColor.
    ''' </summary>
    Private Sub UsrConColorJiFun_select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorJiFun.ColorSelected
        If (UsrConColorJiFun.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorJiFun.color5 = ColorDialog1.Color
                UsrConColorJiFun.selectedColor = ColorDialog1.Color
            Else
                UsrConColorJiFun.selectedIndex = UsrConColorJiFun.prevIndex
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same flow for the combined month/day picker, loaded from fontColorGatsu.
    ''' </summary>
    Private Sub UsrConColorGatsuNichi_select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorGatsuNichi.ColorSelected
        If (UsrConColorGatsuNichi.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorGatsuNichi.color5 = ColorDialog1.Color
                UsrConColorGatsuNichi.selectedColor = ColorDialog1.Color
            Else
                UsrConColorGatsuNichi.selectedIndex = UsrConColorGatsuNichi.prevIndex
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same flow for the seiza line colour picker.
    ''' </summary>
    Private Sub UsrConColorLineSeiza_select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorLineSeiza.ColorSelected
        If (UsrConColorLineSeiza.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorLineSeiza.color5 = ColorDialog1.Color
                UsrConColorLineSeiza.selectedColor = ColorDialog1.Color
            Else
                UsrConColorLineSeiza.selectedIndex = UsrConColorLineSeiza.prevIndex
            End If

        End If
    End Sub
    ''' <summary>
    ''' Same flow for the KisetsuColor line picker.
    ''' </summary>
    Private Sub UsrConColorLineKisetsu_select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorLineKisetsu.ColorSelected
        If (UsrConColorLineKisetsu.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorLineKisetsu.color5 = ColorDialog1.Color
                UsrConColorLineKisetsu.selectedColor = ColorDialog1.Color
            Else
                UsrConColorLineKisetsu.selectedIndex = UsrConColorLineKisetsu.prevIndex
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same flow for the koudou line colour picker.
    ''' </summary>
    Private Sub UsrConColorLineKodo_select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorLineKodo.ColorSelected
        If (UsrConColorLineKodo.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorLineKodo.color5 = ColorDialog1.Color
                UsrConColorLineKodo.selectedColor = ColorDialog1.Color
            Else
                UsrConColorLineKodo.selectedIndex = UsrConColorLineKodo.prevIndex
            End If

        End If
    End Sub
    ''' <summary>
    ''' Same flow for the sekidou line colour picker.
    ''' </summary>
    Private Sub UsrConColorLineSekido_select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorLineSekido.ColorSelected
        If (UsrConColorLineSekido.selectedIndex = 5) And (F_SetCntrl = False) Then
            If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                UsrConColorLineSekido.color5 = ColorDialog1.Color
                UsrConColorLineSekido.selectedColor = ColorDialog1.Color
            Else
                UsrConColorLineSekido.selectedIndex = UsrConColorLineSekido.prevIndex
            End If

        End If
    End Sub

End Class
