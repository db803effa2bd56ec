Imports System.Xml.Serialization
Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "サブルーチン(ツールバーのためのサブルーチン)"
    ''' <summary>
    ''' This restores the default sizes, fonts, widths and styles. Every font combo is pointed at
    ''' the same face.
    ''' </summary>
    Private Sub resetPrmSize()
        ' The selection lands on a list entry only when the combo holds an equal string, so every
        ' font reset below depends on which families setComboBoxFont found installed.
        Dim Gothic As Object = "ＭＳ ゴシック"
        '表示データの次数に関するパラメータ
        NumericUpDownWidthKose.Value = 2
        ' These widths are millimetres: setPrmSize multiplies each by mmToPx. Moon and planet
        ' widths are then rounded to whole pixels, and the star width is kept as a Single.
        NumericUpDownWidthMoon.Value = 3
        NumericUpDownWidthWakuse.Value = 2
        ' The Milky Way density is copied to myMelleno as a plain Integer with no unit conversion.
        NumericUpDownAmanogawaMitsudo.Value = 5

        'フォントパラメータ
        'サイズ
        NumericUpDownSizeSeiza.Value = 4
        ' Name sizes are in points; setPrmSize multiplies each by ptToPx before storing it.
        NumericUpDownSizeKose.Value = 4
        NumericUpDownSizeKisetsu.Value = 4
        NumericUpDownSizeMoon.Value = 4
        'フォント一覧
        ComboBoxFontSeiza.SelectedItem = Gothic
        ' The Moon font combo also supplies the font for every planet name in setPrmSize.
        ComboBoxFontKose.SelectedItem = Gothic
        ComboBoxFontKisetsu.SelectedItem = Gothic
        ComboBoxFontMoon.SelectedItem = Gothic
        ComboBoxFontL.SelectedItem = Gothic
        ComboBoxFontM.SelectedItem = Gothic
        ComboBoxFontS.SelectedItem = Gothic

        'サイズ
        NumericUpDownSizeHoui.Value = 10
        ' The large, medium and small sizes feed mado.fontSizeL, fontSizeM and fontSizeS after
        ' multiplication by ptToPx.
        NumericUpDownSizeL.Value = 25
        NumericUpDownSizeM.Value = 15
        NumericUpDownSizeS.Value = 8
        'フォント一覧
        ComboBoxFontHoui.SelectedItem = Gothic
        ' Each combo here is assigned the same face as every other font combo in this routine.
        ComboBoxFontL.SelectedItem = Gothic
        ComboBoxFontM.SelectedItem = Gothic
        ComboBoxFontS.SelectedItem = Gothic

        'サイズ
        NumericUpDownSizeJi.Value = 10
        ' Hour and minute sizes go to the dial ticks (mado.memori), and month and day sizes go to
        ' the chart ticks (seizu.memori).
        NumericUpDownSizeFun.Value = 5
        NumericUpDownSizeGatsu.Value = 10
        NumericUpDownSizeNichi.Value = 5
        'フォント一覧
        ComboBoxFontJi.SelectedItem = Gothic
        ' setPrmSize takes the dial's single tick font from the hour combo.
        ComboBoxFontFun.SelectedItem = Gothic
        ComboBoxFontGatsu.SelectedItem = Gothic
        ComboBoxFontNichi.SelectedItem = Gothic


        '太さパラメータ
        NumericUpDownWidthSeiza.Value = 1
        ' Line widths are whole units that setPrmSize copies with no mmToPx scaling, unlike the
        ' star, Moon and planet widths above.
        NumericUpDownWidthKisetsu.Value = 1

        NumericUpDownWidthSekido.Value = 1
        NumericUpDownWidthKodo.Value = 1
        ' This one control sets the width of both the declination and the right-ascension lines.
        NumericUpDownWidthSekkeiSekii.Value = 1

        'スタイルパラメータ
        ComboBoxStyleSeiza.SelectedIndex = 1
        ' In the order setComboBoxSen adds its entries, index 1 is the dotted entry and index 2
        ' the dashed one. The constellation lines therefore reset to dotted, and the other lines
        ' reset to dashed.
        ComboBoxStyleKisetsu.SelectedIndex = 2

        ' The equator and ecliptic keep separate style combos.
        ComboBoxStyleSekido.SelectedIndex = 2
        ComboBoxStyleKodo.SelectedIndex = 2
        ' This one combo sets the style of both declination and right-ascension lines.
        ComboBoxStyleSekkeiSekii.SelectedIndex = 2

    End Sub

    ''' <summary>
    ''' Every colour picker returns to entry 1.
    ''' </summary>
    Private Sub resetPrmColor()

        ' The window, chart and frame pickers feed mado.color, seizu.color and both tick colours
        ' in setPrmColor.
        UsrConColorMado.selectedIndex = 1
        UsrConColorSeizu.selectedIndex = 1
        UsrConColorWaku.selectedIndex = 1

        'コントロールからのパラメータの設定
        UsrConColorKose.selectedIndex = 1
        ' These pickers become koses.color and amanogawa.color.
        UsrConColorAmanogawa.selectedIndex = 1

        ' The second Moon picker becomes moon.kageColor, the colour setPrmColor uses for the Moon
        ' body.
        UsrConColorMoon.selectedIndex = 1
        UsrConColorMoonKage.selectedIndex = 1

        ' Each planet picker colours both the planet and its name in setPrmColor.
        UsrConColorVenus.selectedIndex = 1
        UsrConColorMars.selectedIndex = 1
        UsrConColorJupiter.selectedIndex = 1
        UsrConColorSaturn.selectedIndex = 1


        ' The seven spectrum pickers map one to one to the spectrumColor keys "O", "B", "A", "F",
        ' "G", "K" and "M".
        UserConColor2SpectrumO.selectedIndex = 1
        UserConColor2SpectrumB.selectedIndex = 1
        UserConColor2SpectrumA.selectedIndex = 1
        UserConColor2SpectrumF.selectedIndex = 1
        UserConColor2SpectrumG.selectedIndex = 1
        UserConColor2SpectrumK.selectedIndex = 1
        UserConColor2SpectrumM.selectedIndex = 1

        ' The Moon name picker feeds only moon.fontColor, because planet names take the planet
        ' colours instead.
        UsrConColorNameSeiza.selectedIndex = 1
        UsrConColorNameKose.selectedIndex = 1
        UsrConColorNameKisetsu.selectedIndex = 1
        UsrConColorNameMoon.selectedIndex = 1

        ' The direction picker feeds chihei.fontColor, and the L, M and S pickers feed
        ' mado.fontColorL, fontColorM and fontColorS.
        UsrConColorHoui.selectedIndex = 1
        UsrConColorL.selectedIndex = 1
        UsrConColorM.selectedIndex = 1
        UsrConColorS.selectedIndex = 1

        ' There is one picker for the hour and minute labels together, and one for the month and
        ' day labels together.
        UsrConColorJiFun.selectedIndex = 1
        UsrConColorGatsuNichi.selectedIndex = 1

        ' Constellation lines and seasonal lines each keep their own line colour.
        UsrConColorLineSeiza.selectedIndex = 1
        UsrConColorLineKisetsu.selectedIndex = 1

        ' This picker colours both declination and right-ascension lines.
        UsrConColorLineKodo.selectedIndex = 1
        UsrConColorLineSekido.selectedIndex = 1
        UsrConColorLineSekkeiSekii.selectedIndex = 1

    End Sub


#End Region


#Region "サブルーチン(設定をパラメータに設定)"

    ''' <summary>
    ''' This copies every control into myMelleno. Paper size, radius and centre are set separately by
    ''' setPrmSeiyaWakuWidth, which this routine does not call.
    ''' </summary>
    Private Sub setParameter()

        ' setPrmShow reads the prefecture, city, year and month combos, so all four need a
        ' selection before setParameter runs.
        setPrmShow()
        ' setPrmSize reads every font combo by SelectedItem. A combo with nothing selected stores
        ' Nothing as its font name.
        setPrmSize()
        setPrmColor()
        setPrmPlanet()

    End Sub

    ''' <summary>
    ''' Indices 1 to 13 are filled from the checkboxes. Index 0 is never set here.
    ''' </summary>
    Private Sub setPrmPlanet()
        ' Each checkbox writes the index with the same number, so CheckBoxVns5 sets venus(5).
        myMelleno.seizu.venus(1) = Me.CheckBoxVns1.Checked
        myMelleno.seizu.venus(2) = Me.CheckBoxVns2.Checked
        myMelleno.seizu.venus(3) = Me.CheckBoxVns3.Checked
        myMelleno.seizu.venus(4) = Me.CheckBoxVns4.Checked
        myMelleno.seizu.venus(5) = Me.CheckBoxVns5.Checked
        myMelleno.seizu.venus(6) = Me.CheckBoxVns6.Checked
        myMelleno.seizu.venus(7) = Me.CheckBoxVns7.Checked
        myMelleno.seizu.venus(8) = Me.CheckBoxVns8.Checked
        myMelleno.seizu.venus(9) = Me.CheckBoxVns9.Checked
        myMelleno.seizu.venus(10) = Me.CheckBoxVns10.Checked
        myMelleno.seizu.venus(11) = Me.CheckBoxVns11.Checked
        myMelleno.seizu.venus(12) = Me.CheckBoxVns12.Checked
        myMelleno.seizu.venus(13) = Me.CheckBoxVns13.Checked

        ' After resetPrmPlanet, all thirteen Mars flags are True.
        myMelleno.seizu.mars(1) = Me.CheckBoxMrs1.Checked
        myMelleno.seizu.mars(2) = Me.CheckBoxMrs2.Checked
        myMelleno.seizu.mars(3) = Me.CheckBoxMrs3.Checked
        myMelleno.seizu.mars(4) = Me.CheckBoxMrs4.Checked
        myMelleno.seizu.mars(5) = Me.CheckBoxMrs5.Checked
        myMelleno.seizu.mars(6) = Me.CheckBoxMrs6.Checked
        myMelleno.seizu.mars(7) = Me.CheckBoxMrs7.Checked
        myMelleno.seizu.mars(8) = Me.CheckBoxMrs8.Checked
        myMelleno.seizu.mars(9) = Me.CheckBoxMrs9.Checked
        myMelleno.seizu.mars(10) = Me.CheckBoxMrs10.Checked
        myMelleno.seizu.mars(11) = Me.CheckBoxMrs11.Checked
        myMelleno.seizu.mars(12) = Me.CheckBoxMrs12.Checked
        myMelleno.seizu.mars(13) = Me.CheckBoxMrs13.Checked

        ' After resetPrmPlanet, Jupiter flags 1, 4, 7, 10 and 13 are True and the rest are False.
        myMelleno.seizu.jupiter(1) = Me.CheckBoxJpt1.Checked
        myMelleno.seizu.jupiter(2) = Me.CheckBoxJpt2.Checked
        myMelleno.seizu.jupiter(3) = Me.CheckBoxJpt3.Checked
        myMelleno.seizu.jupiter(4) = Me.CheckBoxJpt4.Checked
        myMelleno.seizu.jupiter(5) = Me.CheckBoxJpt5.Checked
        myMelleno.seizu.jupiter(6) = Me.CheckBoxJpt6.Checked
        myMelleno.seizu.jupiter(7) = Me.CheckBoxJpt7.Checked
        myMelleno.seizu.jupiter(8) = Me.CheckBoxJpt8.Checked
        myMelleno.seizu.jupiter(9) = Me.CheckBoxJpt9.Checked
        myMelleno.seizu.jupiter(10) = Me.CheckBoxJpt10.Checked
        myMelleno.seizu.jupiter(11) = Me.CheckBoxJpt11.Checked
        myMelleno.seizu.jupiter(12) = Me.CheckBoxJpt12.Checked
        myMelleno.seizu.jupiter(13) = Me.CheckBoxJpt13.Checked

        ' After resetPrmPlanet, only Saturn flags 1, 7 and 13 are True.
        myMelleno.seizu.saturn(1) = Me.CheckBoxStn1.Checked
        myMelleno.seizu.saturn(2) = Me.CheckBoxStn2.Checked
        myMelleno.seizu.saturn(3) = Me.CheckBoxStn3.Checked
        myMelleno.seizu.saturn(4) = Me.CheckBoxStn4.Checked
        myMelleno.seizu.saturn(5) = Me.CheckBoxStn5.Checked
        myMelleno.seizu.saturn(6) = Me.CheckBoxStn6.Checked
        myMelleno.seizu.saturn(7) = Me.CheckBoxStn7.Checked
        myMelleno.seizu.saturn(8) = Me.CheckBoxStn8.Checked
        myMelleno.seizu.saturn(9) = Me.CheckBoxStn9.Checked
        myMelleno.seizu.saturn(10) = Me.CheckBoxStn10.Checked
        myMelleno.seizu.saturn(11) = Me.CheckBoxStn11.Checked
        myMelleno.seizu.saturn(12) = Me.CheckBoxStn12.Checked
        myMelleno.seizu.saturn(13) = Me.CheckBoxStn13.Checked
    End Sub

    ''' <summary>
    ''' Location, date, visibility flags and the frame and chart radius are copied from their
    ''' controls into myMelleno.
    ''' </summary>
    Private Sub setPrmShow()
        '場所の設定
        Dim idx As Integer = ComboBoxKen.SelectedIndex + 1
        ' Combo indices start at 0 while myLocations starts at 1, so 1 is added. The 25th
        ' prefecture, at SelectedIndex 24, becomes idx 25.
        Dim jdx As Integer = ComboBoxShi.SelectedIndex + 1

        ' Latitude and longitude are read from the same (idx, jdx) pair that location and the
        ' label text use below.
        Dim hokuiDo As Single = CType(myLocations.hokuiDo(idx, jdx), Single)
        Dim tokeiDo As Single = CType(myLocations.tokeiDo(idx, jdx), Single)

        ' setValue takes longitude first and latitude second.
        Dim kdZahyo As Tenmon.stcIdoKeidoZahyo : kdZahyo.setValue(tokeiDo, hokuiDo)

        ' idoKeido is set from the same pair as location, so the two always describe one city.
        myMelleno.idoKeido = kdZahyo
        myMelleno.location = myLocations(idx, jdx)

        ' The replacements run over the whole joined string, the prefecture and city names as well
        ' as the coordinate text in brackets.
        Label1.Text = (myLocations.ken(idx, 0) + myLocations.shi(idx, jdx) + "(" + myLocations.tokeiHokui(idx, jdx) + ")").Replace("E", "東経").Replace("N", "北緯").Replace("°", "度").Replace("′", "分").Replace("″", "秒")

        ' The selected year item must convert to an Integer. A non-numeric item throws here.
        myMelleno.year = CType(ComboBoxYear.SelectedItem, Integer)
        ' "--" means no month and is stored as 0. It has to be tested before the Integer
        ' conversion, which it would not pass.
        If ComboBoxMonth.SelectedItem = "--" Then
            ' Zero is what the "--" entry at index 0 of ComboBoxMonth stands for.
            myMelleno.month = 0
        Else
            ' The other entries are the strings "1" to "12", so the stored month ranges from 1 to
            ' 12.
            myMelleno.month = CType(ComboBoxMonth.SelectedItem, Integer)
        End If

        '星座円の半径の設定
        myMelleno.zahyo.wakuWidth = CType(NumericUpDownWakuWidth.Value * mmToPx, Integer)
        ' Here the radius is read straight from its control. setPrmSeiyaWakuWidth overwrites it
        ' with a derived value for the four paper sizes.
        myMelleno.zahyo.seiyaR = CType(NumericUpDownSeiyaR.Value * mmToPx, Integer)


        'コントロールからのパラメータの設定
        myMelleno.seizu.koses.showNum = Me.CheckBoxKoseNum.Checked
        ' minTokyu receives the Decimal value of the magnitude control as it stands.
        myMelleno.seizu.koses.showSpectrum = Me.CheckBoxSpectrum.Checked
        myMelleno.seizu.koses.minTokyu = Me.NumericUpDownTokyu.Value

        ' Filled drawing and the second star style are separate flags, so both can be True at
        ' once.
        myMelleno.seizu.koses.fill = Me.CheckBoxKoseFill.Checked
        myMelleno.seizu.koses.mug = Me.CheckBoxKoseMug.Checked

        myMelleno.seizu.seiza.show = Me.CheckBoxSeizaSen.Checked
        myMelleno.seizu.names.seizaShow = Me.CheckBoxSeizamei.Checked

        myMelleno.seizu.seiza.KisetsuShow = Me.CheckBoxKisetsu.Checked
        myMelleno.seizu.names.kisetsuShow = Me.CheckBoxKisetsumei.Checked

        ''天の川
        myMelleno.seizu.amanogawa.show = Me.CheckBoxAmanogawa.Checked
        ' CheckBoxKosemei controls star names here and the four planet names below.
        myMelleno.seizu.names.koseShow = Me.CheckBoxKosemei.Checked

        ''月と惑星
        myMelleno.seizu.moon.show = Me.CheckBoxMoon.Checked
        ' The Moon's fill and shadow flags are independent of its show flag.
        myMelleno.seizu.moon.fill = Me.CheckBoxMoonFill.Checked
        myMelleno.seizu.moon.fillKage = Me.CheckBoxMoonFillKage.Checked

        ' Each planet's visibility has its own checkbox, separate from the numbered flags set in
        ' setPrmPlanet.
        myMelleno.seizu.venus.show = Me.CheckBoxVenus.Checked
        myMelleno.seizu.mars.show = Me.CheckBoxMars.Checked
        myMelleno.seizu.jupiter.show = Me.CheckBoxJupiter.Checked
        myMelleno.seizu.saturn.show = Me.CheckBoxSaturn.Checked

        ''惑星名表示の有無
        myMelleno.seizu.venus.nameShow = Me.CheckBoxKosemei.Checked
        myMelleno.seizu.mars.nameShow = Me.CheckBoxKosemei.Checked
        myMelleno.seizu.jupiter.nameShow = Me.CheckBoxKosemei.Checked
        myMelleno.seizu.saturn.nameShow = Me.CheckBoxKosemei.Checked

        ''黄道
        myMelleno.seizu.koudou.show = Me.CheckBoxKodo.Checked
        ''赤道描画の有無
        myMelleno.seizu.sekidou.show = Me.CheckBoxSekido.Checked

        ' Right-ascension and declination lines have separate show flags, although they share
        ' width, style and colour.
        myMelleno.seizu.sekkei.show = Me.CheckBoxSekkei.Checked
        myMelleno.seizu.sekii.show = Me.CheckBoxSekii.Checked
    End Sub

    ''' <summary>
    ''' Sizes and widths are converted from mm or points to pixels, and fonts and styles are copied
    ''' from their combos.
    ''' </summary>
    Private Sub setPrmSize()

        ' Star width stays a Single so fractions of a pixel survive. Moon and planet widths are
        ' rounded to whole pixels.
        myMelleno.seizu.koses.width = CType(NumericUpDownWidthKose.Value * mmToPx, Single)
        ' Converting to Integer rounds each width to the nearest whole pixel.
        myMelleno.seizu.moon.width = CType(NumericUpDownWidthMoon.Value * mmToPx, Integer)
        myMelleno.seizu.venus.width = CType(NumericUpDownWidthWakuse.Value * mmToPx, Integer)
        myMelleno.seizu.mars.width = CType(NumericUpDownWidthWakuse.Value * mmToPx, Integer)
        myMelleno.seizu.jupiter.width = CType(NumericUpDownWidthWakuse.Value * mmToPx, Integer)
        myMelleno.seizu.saturn.width = CType(NumericUpDownWidthWakuse.Value * mmToPx, Integer)

        ' The density is copied without conversion.
        myMelleno.seizu.amanogawa.mitsudo = CType(NumericUpDownAmanogawaMitsudo.Value, Integer)


        ''長さ
        ''フォントの一覧
        myMelleno.seizu.names.seizaFontSize = CType(NumericUpDownSizeSeiza.Value * ptToPx, Single)

        ' Star, constellation and seasonal name sizes stay Singles, but the Moon and planet sizes
        ' below are rounded to Integers.
        myMelleno.seizu.names.koseFontSize = CType(NumericUpDownSizeKose.Value * ptToPx, Single)

        myMelleno.seizu.names.kisetsuFontSize = CType(NumericUpDownSizeKisetsu.Value * ptToPx, Single)

        ' The Moon label size is a rounded Integer.
        myMelleno.seizu.moon.fontSize = CType(NumericUpDownSizeMoon.Value * ptToPx, Integer)

        ' Planet names take their size and font from the Moon controls.
        myMelleno.seizu.venus.nameFontSize = CType(NumericUpDownSizeMoon.Value * ptToPx, Integer)
        ' Every planet name gets exactly the Moon label size.
        myMelleno.seizu.mars.nameFontSize = CType(NumericUpDownSizeMoon.Value * ptToPx, Integer)
        myMelleno.seizu.jupiter.nameFontSize = CType(NumericUpDownSizeMoon.Value * ptToPx, Integer)
        myMelleno.seizu.saturn.nameFontSize = CType(NumericUpDownSizeMoon.Value * ptToPx, Integer)


        ' A combo with no selection yields Nothing here instead of throwing.
        myMelleno.seizu.names.seizaFontName = CType(ComboBoxFontSeiza.SelectedItem, String)

        myMelleno.seizu.names.koseFontName = CType(ComboBoxFontKose.SelectedItem, String)
        myMelleno.seizu.names.kisetsuFontName = CType(ComboBoxFontKisetsu.SelectedItem, String)
        myMelleno.seizu.moon.fontName = CType(ComboBoxFontMoon.SelectedItem, String)
        ' Planet names use the Moon font combo, not a combo of their own.
        myMelleno.seizu.venus.nameFontName = CType(ComboBoxFontMoon.SelectedItem, String)
        myMelleno.seizu.mars.nameFontName = CType(ComboBoxFontMoon.SelectedItem, String)
        myMelleno.seizu.jupiter.nameFontName = CType(ComboBoxFontMoon.SelectedItem, String)
        myMelleno.seizu.saturn.nameFontName = CType(ComboBoxFontMoon.SelectedItem, String)

        ''表示の大きさ
        myMelleno.mado.memori.fontSizeJi = CType(NumericUpDownSizeJi.Value * ptToPx, Integer)
        ' The minute size has its own control but no font of its own.
        myMelleno.mado.memori.fontSizeFun = CType(NumericUpDownSizeFun.Value * ptToPx, Integer)
        ' The time ring has one font for its hours and minutes: the hour combo's.
        myMelleno.mado.memori.fontName = CType(ComboBoxFontJi.SelectedItem, String)

        ' The three dial label sizes are each converted from points and rounded.
        myMelleno.mado.fontSizeL = CType(NumericUpDownSizeL.Value * ptToPx, Integer)
        myMelleno.mado.fontSizeM = CType(NumericUpDownSizeM.Value * ptToPx, Integer)
        myMelleno.mado.fontSizeS = CType(NumericUpDownSizeS.Value * ptToPx, Integer)

        ''フォントの一覧
        myMelleno.mado.fontNameL = CType(ComboBoxFontL.SelectedItem, String)
        myMelleno.mado.fontNameM = CType(ComboBoxFontM.SelectedItem, String)
        myMelleno.mado.fontNameS = CType(ComboBoxFontS.SelectedItem, String)

        ' The direction labels on the horizon take both their size and their font from the Houi
        ' controls.
        myMelleno.mado.chihei.fontSize = CType(NumericUpDownSizeHoui.Value * ptToPx, Integer)
        myMelleno.mado.chihei.fontName = CType(ComboBoxFontHoui.SelectedItem, String)

        ''星座図の目盛りの大きさ

        myMelleno.seizu.memori.fontNameGatsu = CType(ComboBoxFontGatsu.SelectedItem, String)
        ' Unlike the dial ticks, month and day on the chart each have their own font combo.
        myMelleno.seizu.memori.fontNameNichi = CType(ComboBoxFontNichi.SelectedItem, String)

        ' Month and day sizes are rounded to whole pixels after conversion.
        myMelleno.seizu.memori.fontSizeGatsu = CType(NumericUpDownSizeGatsu.Value * ptToPx, Integer)
        myMelleno.seizu.memori.fontSizeNichi = CType(NumericUpDownSizeNichi.Value * ptToPx, Integer)


        'セルの太さの設定
        myMelleno.seizu.seiza.width = CType(NumericUpDownWidthSeiza.Value, Integer)
        ' Line widths are passed as raw integers with no unit conversion.
        myMelleno.seizu.seiza.KisetsuWidth = CType(NumericUpDownWidthKisetsu.Value, Integer)

        ' The ecliptic and the equator each take their own width control.
        myMelleno.seizu.koudou.width = CType(NumericUpDownWidthKodo.Value, Integer)
        myMelleno.seizu.sekidou.width = CType(NumericUpDownWidthSekido.Value, Integer)

        ' Declination and right-ascension lines share one width control, one style control and one
        ' colour control.
        myMelleno.seizu.sekkei.width = CType(NumericUpDownWidthSekkeiSekii.Value, Integer)
        myMelleno.seizu.sekii.width = CType(NumericUpDownWidthSekkeiSekii.Value, Integer)

        ' The style is passed on as the combo index, so reordering the combo items changes the
        ' drawn style.
        myMelleno.seizu.seiza.style = ComboBoxStyleSeiza.SelectedIndex
        ' The seasonal line style is the index of its own combo.
        myMelleno.seizu.seiza.KisetsuStyle = ComboBoxStyleKisetsu.SelectedIndex

        myMelleno.seizu.koudou.style = ComboBoxStyleKodo.SelectedIndex
        myMelleno.seizu.sekidou.style = ComboBoxStyleSekido.SelectedIndex

        ' Both grid line families take the index of the one shared combo.
        myMelleno.seizu.sekii.style = ComboBoxStyleSekkeiSekii.SelectedIndex
        myMelleno.seizu.sekkei.style = ComboBoxStyleSekkeiSekii.SelectedIndex

    End Sub

    ''' <summary>
    ''' Each picker's selectedColor is copied into myMelleno. Several targets share a single picker.
    ''' </summary>
    Private Sub setPrmColor()
        ''カラー（クラスが異なるので、コードを分ける必要はないと思う）
        ''背景色
        myMelleno.seizu.color = Me.UsrConColorSeizu.selectedColor
        ' The window background and the chart background come from different pickers.
        myMelleno.mado.color = Me.UsrConColorMado.selectedColor

        'メモリカラー
        myMelleno.mado.memori.color = Me.UsrConColorWaku.selectedColor

        ' Dial ticks and chart ticks share the frame colour picker.
        myMelleno.seizu.memori.color = Me.UsrConColorWaku.selectedColor

        ''恒星の色
        myMelleno.seizu.koses.color = Me.UsrConColorKose.selectedColor
        ''天の川の色
        myMelleno.seizu.amanogawa.color = Me.UsrConColorAmanogawa.selectedColor

        ''月の光前部の色
        myMelleno.seizu.moon.color = Me.UsrConColorMoon.selectedColor
        ''月本体の色
        myMelleno.seizu.moon.kageColor = Me.UsrConColorMoonKage.selectedColor

        ' These same four pickers are read again below for the planet name colours.
        myMelleno.seizu.venus.color = Me.UsrConColorVenus.selectedColor
        myMelleno.seizu.mars.color = Me.UsrConColorMars.selectedColor
        myMelleno.seizu.jupiter.color = Me.UsrConColorJupiter.selectedColor
        myMelleno.seizu.saturn.color = Me.UsrConColorSaturn.selectedColor


        ''恒星のスペクトル色
        myMelleno.seizu.koses.spectrumColor("O") = Me.UserConColor2SpectrumO.selectedColor
        ' Each one-letter key matches the spectrum picker with the same letter.
        myMelleno.seizu.koses.spectrumColor("B") = Me.UserConColor2SpectrumB.selectedColor
        myMelleno.seizu.koses.spectrumColor("A") = Me.UserConColor2SpectrumA.selectedColor
        myMelleno.seizu.koses.spectrumColor("F") = Me.UserConColor2SpectrumF.selectedColor
        myMelleno.seizu.koses.spectrumColor("G") = Me.UserConColor2SpectrumG.selectedColor
        myMelleno.seizu.koses.spectrumColor("K") = Me.UserConColor2SpectrumK.selectedColor
        myMelleno.seizu.koses.spectrumColor("M") = Me.UserConColor2SpectrumM.selectedColor

        ''各種名称のフォントの色
        myMelleno.seizu.names.seizaFontColor = Me.UsrConColorNameSeiza.selectedColor
        ' Star names and seasonal names have separate colour pickers.
        myMelleno.seizu.names.koseFontColor = Me.UsrConColorNameKose.selectedColor
        myMelleno.seizu.names.kisetsuFontColor = Me.UsrConColorNameKisetsu.selectedColor

        ''文字盤
        myMelleno.mado.chihei.fontColor = Me.UsrConColorHoui.selectedColor
        ' The L, M and S label colours correspond to fontSizeL, fontSizeM and fontSizeS set in
        ' setPrmSize.
        myMelleno.mado.fontColorL = Me.UsrConColorL.selectedColor
        myMelleno.mado.fontColorM = Me.UsrConColorM.selectedColor
        myMelleno.mado.fontColorS = Me.UsrConColorS.selectedColor

        ' The Moon label has its own colour picker, unlike the planet names.
        myMelleno.seizu.moon.fontColor = Me.UsrConColorNameMoon.selectedColor

        ' Each planet's name is drawn in the same colour as the planet itself.
        myMelleno.seizu.venus.nameFontColor = Me.UsrConColorVenus.selectedColor
        myMelleno.seizu.mars.nameFontColor = Me.UsrConColorMars.selectedColor
        myMelleno.seizu.jupiter.nameFontColor = Me.UsrConColorJupiter.selectedColor
        myMelleno.seizu.saturn.nameFontColor = Me.UsrConColorSaturn.selectedColor

        ' The hour and minute labels take one colour together.
        myMelleno.mado.memori.fontColor = Me.UsrConColorJiFun.selectedColor

        ' Month and day labels share one colour picker.
        myMelleno.seizu.memori.fontColorGatsu = Me.UsrConColorGatsuNichi.selectedColor
        myMelleno.seizu.memori.fontColorNichi = Me.UsrConColorGatsuNichi.selectedColor

        ' Constellation and seasonal lines are coloured separately.
        myMelleno.seizu.seiza.color = Me.UsrConColorLineSeiza.selectedColor
        myMelleno.seizu.seiza.KisetsuColor = Me.UsrConColorLineKisetsu.selectedColor

        myMelleno.seizu.koudou.color = Me.UsrConColorLineKodo.selectedColor
        myMelleno.seizu.sekidou.color = Me.UsrConColorLineSekido.selectedColor

        ' Both grid line families take the one shared colour.
        myMelleno.seizu.sekii.color = Me.UsrConColorLineSekkeiSekii.selectedColor
        myMelleno.seizu.sekkei.color = Me.UsrConColorLineSekkeiSekii.selectedColor
    End Sub

    '以下は対象が複雑なため、カテゴリーごとに関数に分離
    Private Sub setPrmSeiyaWakuWidth()

        '枠の太さの設定
        Dim cutNumber As Integer = 8
        ' The frame width is set first because each paper case subtracts it from half the cell
        ' width to get the radius.
        myMelleno.zahyo.wakuWidth = CType(NumericUpDownWakuWidth.Value * mmToPx, Integer)
        ' The case strings must match the combo items exactly. If nothing matches, only wakuWidth
        ' changes, and width, height and seiyaR keep their earlier values.
        Select Case ComboBoxSeiya.SelectedItem
            ' The case is matched against the selected item's text, so renaming a combo entry
            ' silently breaks its case.
            Case "B5の最大"
                myMelleno.paper = "B5"
                myMelleno.zahyo.width = CType((B5Width - cutNumber) * mmToPx, Integer) 'このセル全体の幅の設定
                myMelleno.zahyo.height = CType((B5Height - cutNumber) * mmToPx, Integer)

                ' For the paper cases the radius is derived, not read. For A3, 296 less cutNumber
                ' 8 gives 288 mm, half is 144 mm, and a 10 mm frame leaves a 134 mm radius, all
                ' held in pixels.
                myMelleno.zahyo.seiyaR = CType((myMelleno.zahyo.width / 2) - myMelleno.zahyo.wakuWidth, Integer)
            ' A4 is the selection that resetPrmShow and setComboBoxSeiya both choose.
            Case "A4の最大"

                myMelleno.paper = "A4"
                myMelleno.zahyo.width = CType((A4Width - cutNumber) * mmToPx, Integer) 'このセル全体の幅の設定
                myMelleno.zahyo.height = CType((A4Height - cutNumber) * mmToPx, Integer)
                myMelleno.zahyo.seiyaR = CType((myMelleno.zahyo.width / 2) - myMelleno.zahyo.wakuWidth, Integer)

            ' B4 follows the same derivation as B5 and A4.
            Case "B4の最大"

                myMelleno.paper = "B4"
                ' Each cell is cutNumber smaller than the paper in both directions.
                myMelleno.zahyo.width = CType((B4Width - cutNumber) * mmToPx, Integer) 'このセル全体の幅の設定
                myMelleno.zahyo.height = CType((B4Height - cutNumber) * mmToPx, Integer)
                myMelleno.zahyo.seiyaR = CType((myMelleno.zahyo.width / 2) - myMelleno.zahyo.wakuWidth, Integer)
            Case "A3の最大"
                ' A3 is the largest of the four paper cases.
                myMelleno.paper = "A3"
                myMelleno.zahyo.width = CType((A3Width - cutNumber) * mmToPx, Integer) 'このセル全体の幅の設定
                myMelleno.zahyo.height = CType((A3Height - cutNumber) * mmToPx, Integer)
                myMelleno.zahyo.seiyaR = CType((myMelleno.zahyo.width / 2) - myMelleno.zahyo.wakuWidth, Integer)
            ' In this case the radius is the input, and width is computed from it rather than from
            ' a paper size.
            Case "cmで指定"

                myMelleno.paper = ""
                myMelleno.zahyo.seiyaR = CType(NumericUpDownSeiyaR.Value * mmToPx, Integer)  '星座の最大値
                ' The width holds the chart circle plus a frame on each side. For example, a
                ' radius of 50 units with a frame of 5 gives 110.
                myMelleno.zahyo.width = (myMelleno.zahyo.seiyaR + myMelleno.zahyo.wakuWidth) * 2
                ' Height is width times the square root of two, the portrait proportion of A and B
                ' paper. A 100 mm radius with a 10 mm frame gives a width of 220 mm and a height
                ' of about 311 mm.
                myMelleno.zahyo.height = CType(myMelleno.zahyo.width * Math.Sqrt(2), Integer)
        End Select

        '描画域の設定他
        myMelleno.zahyo.x0 = CType(myMelleno.zahyo.width / 2, Integer) 'この幅、高さが基準となり描画域が決定する。

        ' The origin is the centre of the cell, half the width and half the height, each rounded
        ' to a whole pixel.
        myMelleno.zahyo.y0 = CType(myMelleno.zahyo.height / 2, Integer)

        ' pxTomm converts the radius back, so the control shows the derived radius for the paper
        ' cases. A value outside the control's Minimum and Maximum throws here.
        NumericUpDownSeiyaR.Value = myMelleno.zahyo.seiyaR * pxTomm

    End Sub

    ''' <summary>
    ''' The four setCntrl routines are run with F_SetCntrl raised.
    ''' </summary>
    Private Sub setCntrl()
        ' F_SetCntrl stays True while all four control updates run and is cleared after the last
        ' one.
        F_SetCntrl = True
        ' The display controls are set first, then sizes, then colours, then the numbered planet
        ' flags.
        setCntrlShow()
        setCntrlSizeEtc()
        setCntrlColor()

        setCntrlPlanet()
        F_SetCntrl = False


    End Sub

#End Region

End Class
