Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'ToolStrip5
        '
        Me.ToolStrip5.Size = New System.Drawing.Size(556, 25)
        Me.ToolStrip5.TabIndex = 14
        Me.ToolStrip5.Text = "ToolStrip5"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "戻る"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "進む"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "更新"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "中止"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "ホーム"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(56, 22)
        Me.ToolStripLabel2.Text = "アドレス"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(300, 25)
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(26, 22)
        Me.ToolStripButton10.Text = "go"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "閉じる"
        '
        'WebBrowser2
        '
        Me.WebBrowser2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser2.Location = New System.Drawing.Point(0, 28)
        Me.WebBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.Size = New System.Drawing.Size(556, 538)
        Me.WebBrowser2.TabIndex = 13
        '
        'TextBoxFilename
        '
        Me.TextBoxFilename.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxFilename.Location = New System.Drawing.Point(341, 50)
        Me.TextBoxFilename.Name = "TextBoxFilename"
        Me.TextBoxFilename.Size = New System.Drawing.Size(574, 19)
        Me.TextBoxFilename.TabIndex = 57
        Me.TextBoxFilename.Visible = False
        '
        'UsrOdCombo1
        '
        Me.UsrOdCombo1.AutoSize = True
        Me.UsrOdCombo1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.UsrOdCombo1.BackColor = System.Drawing.Color.Transparent
        Me.UsrOdCombo1.Location = New System.Drawing.Point(284, 27)
        Me.UsrOdCombo1.Margin = New System.Windows.Forms.Padding(0)
        Me.UsrOdCombo1.Name = "UsrOdCombo1"
        Me.UsrOdCombo1.selectedColor = System.Drawing.Color.Black
        Me.UsrOdCombo1.Size = New System.Drawing.Size(35, 20)
        Me.UsrOdCombo1.TabIndex = 54
        '
        'UserConColor2SpectrumM
        '
        Me.UserConColor2SpectrumM.color1 = System.Drawing.Color.Red
        Me.UserConColor2SpectrumM.color2 = System.Drawing.Color.Silver
        Me.UserConColor2SpectrumM.Location = New System.Drawing.Point(2, 74)
        Me.UserConColor2SpectrumM.Name = "UserConColor2SpectrumM"
        Me.UserConColor2SpectrumM.selectedColor = System.Drawing.Color.Red
        Me.UserConColor2SpectrumM.selectedIndex = 1
        Me.UserConColor2SpectrumM.Size = New System.Drawing.Size(101, 22)
        Me.UserConColor2SpectrumM.TabIndex = 17
        Me.UserConColor2SpectrumM.titleText = "・Ｍ"
        '
        'UserConColor2SpectrumO
        '
        Me.UserConColor2SpectrumO.color1 = System.Drawing.Color.DeepSkyBlue
        Me.UserConColor2SpectrumO.color2 = System.Drawing.Color.Silver
        Me.UserConColor2SpectrumO.Location = New System.Drawing.Point(2, 18)
        Me.UserConColor2SpectrumO.Name = "UserConColor2SpectrumO"
        Me.UserConColor2SpectrumO.selectedColor = System.Drawing.Color.DeepSkyBlue
        Me.UserConColor2SpectrumO.selectedIndex = 1
        Me.UserConColor2SpectrumO.Size = New System.Drawing.Size(101, 22)
        Me.UserConColor2SpectrumO.TabIndex = 12
        Me.UserConColor2SpectrumO.titleText = "・Ｏ"
        '
        'UserConColor2SpectrumK
        '
        Me.UserConColor2SpectrumK.color1 = System.Drawing.Color.Orange
        Me.UserConColor2SpectrumK.color2 = System.Drawing.Color.Silver
        Me.UserConColor2SpectrumK.Location = New System.Drawing.Point(111, 55)
        Me.UserConColor2SpectrumK.Name = "UserConColor2SpectrumK"
        Me.UserConColor2SpectrumK.selectedColor = System.Drawing.Color.Orange
        Me.UserConColor2SpectrumK.selectedIndex = 1
        Me.UserConColor2SpectrumK.Size = New System.Drawing.Size(101, 22)
        Me.UserConColor2SpectrumK.TabIndex = 16
        Me.UserConColor2SpectrumK.titleText = "・Ｋ"
        '
        'UserConColor2SpectrumB
        '
        Me.UserConColor2SpectrumB.color1 = System.Drawing.Color.LightSkyBlue
        Me.UserConColor2SpectrumB.color2 = System.Drawing.Color.Silver
        Me.UserConColor2SpectrumB.Location = New System.Drawing.Point(111, 18)
        Me.UserConColor2SpectrumB.Name = "UserConColor2SpectrumB"
        Me.UserConColor2SpectrumB.selectedColor = System.Drawing.Color.LightSkyBlue
        Me.UserConColor2SpectrumB.selectedIndex = 1
        Me.UserConColor2SpectrumB.Size = New System.Drawing.Size(101, 22)
        Me.UserConColor2SpectrumB.TabIndex = 12
        Me.UserConColor2SpectrumB.titleText = "・Ｂ"
        '
        'UserConColor2SpectrumG
        '
        Me.UserConColor2SpectrumG.color1 = System.Drawing.Color.Yellow
        Me.UserConColor2SpectrumG.color2 = System.Drawing.Color.Silver
        Me.UserConColor2SpectrumG.Location = New System.Drawing.Point(2, 55)
        Me.UserConColor2SpectrumG.Name = "UserConColor2SpectrumG"
        Me.UserConColor2SpectrumG.selectedColor = System.Drawing.Color.Yellow
        Me.UserConColor2SpectrumG.selectedIndex = 1
        Me.UserConColor2SpectrumG.Size = New System.Drawing.Size(101, 22)
        Me.UserConColor2SpectrumG.TabIndex = 15
        Me.UserConColor2SpectrumG.titleText = "・Ｇ"
        '
        'UserConColor2SpectrumA
        '
        Me.UserConColor2SpectrumA.color1 = System.Drawing.Color.White
        Me.UserConColor2SpectrumA.color2 = System.Drawing.Color.Silver
        Me.UserConColor2SpectrumA.Location = New System.Drawing.Point(2, 37)
        Me.UserConColor2SpectrumA.Name = "UserConColor2SpectrumA"
        Me.UserConColor2SpectrumA.selectedColor = System.Drawing.Color.White
        Me.UserConColor2SpectrumA.selectedIndex = 1
        Me.UserConColor2SpectrumA.Size = New System.Drawing.Size(101, 22)
        Me.UserConColor2SpectrumA.TabIndex = 14
        Me.UserConColor2SpectrumA.titleText = "・Ａ"
        '
        'UserConColor2SpectrumF
        '
        Me.UserConColor2SpectrumF.color1 = System.Drawing.Color.Khaki
        Me.UserConColor2SpectrumF.color2 = System.Drawing.Color.Silver
        Me.UserConColor2SpectrumF.Location = New System.Drawing.Point(111, 37)
        Me.UserConColor2SpectrumF.Name = "UserConColor2SpectrumF"
        Me.UserConColor2SpectrumF.selectedColor = System.Drawing.Color.Khaki
        Me.UserConColor2SpectrumF.selectedIndex = 1
        Me.UserConColor2SpectrumF.Size = New System.Drawing.Size(101, 22)
        Me.UserConColor2SpectrumF.TabIndex = 13
        Me.UserConColor2SpectrumF.titleText = "・Ｆ"
        '
        'UsrConColorMoonKage
        '
        Me.UsrConColorMoonKage.color1 = System.Drawing.Color.Black
        Me.UsrConColorMoonKage.color2 = System.Drawing.Color.DimGray
        Me.UsrConColorMoonKage.color3 = System.Drawing.Color.White
        Me.UsrConColorMoonKage.color4 = System.Drawing.Color.White
        Me.UsrConColorMoonKage.color5 = System.Drawing.Color.Silver
        Me.UsrConColorMoonKage.Location = New System.Drawing.Point(3, 32)
        Me.UsrConColorMoonKage.Name = "UsrConColorMoonKage"
        Me.UsrConColorMoonKage.selectedColor = System.Drawing.Color.Black
        Me.UsrConColorMoonKage.selectedIndex = 1
        Me.UsrConColorMoonKage.Size = New System.Drawing.Size(210, 18)
        Me.UsrConColorMoonKage.TabIndex = 6
        Me.UsrConColorMoonKage.titleText = "・月の陰"
        '
        'UsrConColorSaturn
        '
        Me.UsrConColorSaturn.color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.UsrConColorSaturn.color2 = System.Drawing.Color.Yellow
        Me.UsrConColorSaturn.color3 = System.Drawing.Color.White
        Me.UsrConColorSaturn.color4 = System.Drawing.Color.Black
        Me.UsrConColorSaturn.color5 = System.Drawing.Color.Silver
        Me.UsrConColorSaturn.Location = New System.Drawing.Point(3, 112)
        Me.UsrConColorSaturn.Name = "UsrConColorSaturn"
        Me.UsrConColorSaturn.selectedColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.UsrConColorSaturn.selectedIndex = 1
        Me.UsrConColorSaturn.Size = New System.Drawing.Size(209, 18)
        Me.UsrConColorSaturn.TabIndex = 5
        Me.UsrConColorSaturn.titleText = "・土星"
        '
        'UsrConColorVenus
        '
        Me.UsrConColorVenus.color1 = System.Drawing.Color.Fuchsia
        Me.UsrConColorVenus.color2 = System.Drawing.Color.Yellow
        Me.UsrConColorVenus.color3 = System.Drawing.Color.White
        Me.UsrConColorVenus.color4 = System.Drawing.Color.Black
        Me.UsrConColorVenus.color5 = System.Drawing.Color.Silver
        Me.UsrConColorVenus.Location = New System.Drawing.Point(3, 52)
        Me.UsrConColorVenus.Name = "UsrConColorVenus"
        Me.UsrConColorVenus.selectedColor = System.Drawing.Color.Fuchsia
        Me.UsrConColorVenus.selectedIndex = 1
        Me.UsrConColorVenus.Size = New System.Drawing.Size(209, 20)
        Me.UsrConColorVenus.TabIndex = 2
        Me.UsrConColorVenus.titleText = "・金星"
        '
        'UsrConColorMars
        '
        Me.UsrConColorMars.color1 = System.Drawing.Color.Red
        Me.UsrConColorMars.color2 = System.Drawing.Color.Yellow
        Me.UsrConColorMars.color3 = System.Drawing.Color.White
        Me.UsrConColorMars.color4 = System.Drawing.Color.Black
        Me.UsrConColorMars.color5 = System.Drawing.Color.Silver
        Me.UsrConColorMars.Location = New System.Drawing.Point(3, 72)
        Me.UsrConColorMars.Name = "UsrConColorMars"
        Me.UsrConColorMars.selectedColor = System.Drawing.Color.Red
        Me.UsrConColorMars.selectedIndex = 1
        Me.UsrConColorMars.Size = New System.Drawing.Size(209, 18)
        Me.UsrConColorMars.TabIndex = 3
        Me.UsrConColorMars.titleText = "・火星"
        '
        'UsrConColorMoon
        '
        Me.UsrConColorMoon.color1 = System.Drawing.Color.Yellow
        Me.UsrConColorMoon.color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.UsrConColorMoon.color3 = System.Drawing.Color.White
        Me.UsrConColorMoon.color4 = System.Drawing.Color.Black
        Me.UsrConColorMoon.color5 = System.Drawing.Color.Silver
        Me.UsrConColorMoon.Location = New System.Drawing.Point(3, 12)
        Me.UsrConColorMoon.Name = "UsrConColorMoon"
        Me.UsrConColorMoon.selectedColor = System.Drawing.Color.Yellow
        Me.UsrConColorMoon.selectedIndex = 1
        Me.UsrConColorMoon.Size = New System.Drawing.Size(209, 20)
        Me.UsrConColorMoon.TabIndex = 1
        Me.UsrConColorMoon.titleText = "・月"
        '
        'UsrConColorJupiter
        '
        Me.UsrConColorJupiter.color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.UsrConColorJupiter.color2 = System.Drawing.Color.Yellow
        Me.UsrConColorJupiter.color3 = System.Drawing.Color.White
        Me.UsrConColorJupiter.color4 = System.Drawing.Color.Black
        Me.UsrConColorJupiter.color5 = System.Drawing.Color.Silver
        Me.UsrConColorJupiter.Location = New System.Drawing.Point(3, 92)
        Me.UsrConColorJupiter.Name = "UsrConColorJupiter"
        Me.UsrConColorJupiter.selectedColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.UsrConColorJupiter.selectedIndex = 1
        Me.UsrConColorJupiter.Size = New System.Drawing.Size(209, 18)
        Me.UsrConColorJupiter.TabIndex = 4
        Me.UsrConColorJupiter.titleText = "・木星"
        '
        'UsrConColorAmanogawa
        '
        Me.UsrConColorAmanogawa.color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.UsrConColorAmanogawa.color2 = System.Drawing.Color.Cyan
        Me.UsrConColorAmanogawa.color3 = System.Drawing.Color.White
        Me.UsrConColorAmanogawa.color4 = System.Drawing.Color.Black
        Me.UsrConColorAmanogawa.color5 = System.Drawing.Color.Silver
        Me.UsrConColorAmanogawa.Location = New System.Drawing.Point(3, 32)
        Me.UsrConColorAmanogawa.Name = "UsrConColorAmanogawa"
        Me.UsrConColorAmanogawa.selectedColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.UsrConColorAmanogawa.selectedIndex = 1
        Me.UsrConColorAmanogawa.Size = New System.Drawing.Size(209, 18)
        Me.UsrConColorAmanogawa.TabIndex = 2
        Me.UsrConColorAmanogawa.titleText = "・天の川"
        '
        'UsrConColorKose
        '
        Me.UsrConColorKose.color1 = System.Drawing.Color.Yellow
        Me.UsrConColorKose.color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.UsrConColorKose.color3 = System.Drawing.Color.White
        Me.UsrConColorKose.color4 = System.Drawing.Color.Black
        Me.UsrConColorKose.color5 = System.Drawing.Color.Silver
        Me.UsrConColorKose.Location = New System.Drawing.Point(3, 12)
        Me.UsrConColorKose.Name = "UsrConColorKose"
        Me.UsrConColorKose.selectedColor = System.Drawing.Color.Yellow
        Me.UsrConColorKose.selectedIndex = 1
        Me.UsrConColorKose.Size = New System.Drawing.Size(209, 18)
        Me.UsrConColorKose.TabIndex = 1
        Me.UsrConColorKose.titleText = "・恒星"
        '
        'UsrConColorWaku
        '
        Me.UsrConColorWaku.color1 = System.Drawing.Color.Navy
        Me.UsrConColorWaku.color2 = System.Drawing.Color.Blue
        Me.UsrConColorWaku.color3 = System.Drawing.Color.White
        Me.UsrConColorWaku.color4 = System.Drawing.Color.Black
        Me.UsrConColorWaku.color5 = System.Drawing.Color.Silver
        Me.UsrConColorWaku.Location = New System.Drawing.Point(3, 52)
        Me.UsrConColorWaku.Name = "UsrConColorWaku"
        Me.UsrConColorWaku.selectedColor = System.Drawing.Color.Navy
        Me.UsrConColorWaku.selectedIndex = 1
        Me.UsrConColorWaku.Size = New System.Drawing.Size(209, 18)
        Me.UsrConColorWaku.TabIndex = 3
        Me.UsrConColorWaku.titleText = "・目盛り枠"
        '
        'UsrConColorSeizu
        '
        Me.UsrConColorSeizu.color1 = System.Drawing.Color.Navy
        Me.UsrConColorSeizu.color2 = System.Drawing.Color.Blue
        Me.UsrConColorSeizu.color3 = System.Drawing.Color.White
        Me.UsrConColorSeizu.color4 = System.Drawing.Color.Black
        Me.UsrConColorSeizu.color5 = System.Drawing.Color.Silver
        Me.UsrConColorSeizu.Location = New System.Drawing.Point(3, 12)
        Me.UsrConColorSeizu.Name = "UsrConColorSeizu"
        Me.UsrConColorSeizu.selectedColor = System.Drawing.Color.Navy
        Me.UsrConColorSeizu.selectedIndex = 1
        Me.UsrConColorSeizu.Size = New System.Drawing.Size(209, 20)
        Me.UsrConColorSeizu.TabIndex = 1
        Me.UsrConColorSeizu.titleText = "・星図背景"
        '
        'UsrConColorMado
        '
        Me.UsrConColorMado.color1 = System.Drawing.Color.Cyan
        Me.UsrConColorMado.color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.UsrConColorMado.color3 = System.Drawing.Color.White
        Me.UsrConColorMado.color4 = System.Drawing.Color.Black
        Me.UsrConColorMado.color5 = System.Drawing.Color.Silver
        Me.UsrConColorMado.Location = New System.Drawing.Point(3, 32)
        Me.UsrConColorMado.Name = "UsrConColorMado"
        Me.UsrConColorMado.selectedColor = System.Drawing.Color.Cyan
        Me.UsrConColorMado.selectedIndex = 1
        Me.UsrConColorMado.Size = New System.Drawing.Size(209, 18)
        Me.UsrConColorMado.TabIndex = 2
        Me.UsrConColorMado.titleText = "・表紙窓"
        '
        'UsrConColorGatsuNichi
        '
        Me.UsrConColorGatsuNichi.color1 = System.Drawing.Color.Blue
        Me.UsrConColorGatsuNichi.color2 = System.Drawing.Color.Cyan
        Me.UsrConColorGatsuNichi.color3 = System.Drawing.Color.White
        Me.UsrConColorGatsuNichi.color4 = System.Drawing.Color.Black
        Me.UsrConColorGatsuNichi.color5 = System.Drawing.Color.Silver
        Me.UsrConColorGatsuNichi.Location = New System.Drawing.Point(3, 31)
        Me.UsrConColorGatsuNichi.Name = "UsrConColorGatsuNichi"
        Me.UsrConColorGatsuNichi.selectedColor = System.Drawing.Color.Blue
        Me.UsrConColorGatsuNichi.selectedIndex = 1
        Me.UsrConColorGatsuNichi.Size = New System.Drawing.Size(208, 17)
        Me.UsrConColorGatsuNichi.TabIndex = 1
        Me.UsrConColorGatsuNichi.titleText = "・月日"
        '
        'UsrConColorJiFun
        '
        Me.UsrConColorJiFun.color1 = System.Drawing.Color.Blue
        Me.UsrConColorJiFun.color2 = System.Drawing.Color.Cyan
        Me.UsrConColorJiFun.color3 = System.Drawing.Color.White
        Me.UsrConColorJiFun.color4 = System.Drawing.Color.Black
        Me.UsrConColorJiFun.color5 = System.Drawing.Color.Silver
        Me.UsrConColorJiFun.Location = New System.Drawing.Point(3, 11)
        Me.UsrConColorJiFun.Name = "UsrConColorJiFun"
        Me.UsrConColorJiFun.selectedColor = System.Drawing.Color.Blue
        Me.UsrConColorJiFun.selectedIndex = 1
        Me.UsrConColorJiFun.Size = New System.Drawing.Size(208, 17)
        Me.UsrConColorJiFun.TabIndex = 0
        Me.UsrConColorJiFun.titleText = "・時刻"
        '
        'UsrConColorLineSekkeiSekii
        '
        Me.UsrConColorLineSekkeiSekii.color1 = System.Drawing.Color.Cyan
        Me.UsrConColorLineSekkeiSekii.color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.UsrConColorLineSekkeiSekii.color3 = System.Drawing.Color.White
        Me.UsrConColorLineSekkeiSekii.color4 = System.Drawing.Color.Black
        Me.UsrConColorLineSekkeiSekii.color5 = System.Drawing.Color.LightGray
        Me.UsrConColorLineSekkeiSekii.Location = New System.Drawing.Point(3, 94)
        Me.UsrConColorLineSekkeiSekii.Name = "UsrConColorLineSekkeiSekii"
        Me.UsrConColorLineSekkeiSekii.selectedColor = System.Drawing.Color.Cyan
        Me.UsrConColorLineSekkeiSekii.selectedIndex = 1
        Me.UsrConColorLineSekkeiSekii.Size = New System.Drawing.Size(208, 17)
        Me.UsrConColorLineSekkeiSekii.TabIndex = 4
        Me.UsrConColorLineSekkeiSekii.titleText = "・赤経緯"
        '
        'UsrConColorLineSekido
        '
        Me.UsrConColorLineSekido.color1 = System.Drawing.Color.Red
        Me.UsrConColorLineSekido.color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.UsrConColorLineSekido.color3 = System.Drawing.Color.White
        Me.UsrConColorLineSekido.color4 = System.Drawing.Color.Black
        Me.UsrConColorLineSekido.color5 = System.Drawing.Color.LightGray
        Me.UsrConColorLineSekido.Location = New System.Drawing.Point(3, 73)
        Me.UsrConColorLineSekido.Name = "UsrConColorLineSekido"
        Me.UsrConColorLineSekido.selectedColor = System.Drawing.Color.Red
        Me.UsrConColorLineSekido.selectedIndex = 1
        Me.UsrConColorLineSekido.Size = New System.Drawing.Size(208, 17)
        Me.UsrConColorLineSekido.TabIndex = 3
        Me.UsrConColorLineSekido.titleText = "・赤道"
        '
        'UsrConColorLineKodo
        '
        Me.UsrConColorLineKodo.color1 = System.Drawing.Color.Yellow
        Me.UsrConColorLineKodo.color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.UsrConColorLineKodo.color3 = System.Drawing.Color.White
        Me.UsrConColorLineKodo.color4 = System.Drawing.Color.Black
        Me.UsrConColorLineKodo.color5 = System.Drawing.Color.LightGray
        Me.UsrConColorLineKodo.Location = New System.Drawing.Point(3, 52)
        Me.UsrConColorLineKodo.Name = "UsrConColorLineKodo"
        Me.UsrConColorLineKodo.selectedColor = System.Drawing.Color.Yellow
        Me.UsrConColorLineKodo.selectedIndex = 1
        Me.UsrConColorLineKodo.Size = New System.Drawing.Size(208, 17)
        Me.UsrConColorLineKodo.TabIndex = 2
        Me.UsrConColorLineKodo.titleText = "・黄道"
        '
        'UsrConColorLineKisetsu
        '
        Me.UsrConColorLineKisetsu.color1 = System.Drawing.Color.Red
        Me.UsrConColorLineKisetsu.color2 = System.Drawing.Color.Cyan
        Me.UsrConColorLineKisetsu.color3 = System.Drawing.Color.White
        Me.UsrConColorLineKisetsu.color4 = System.Drawing.Color.Black
        Me.UsrConColorLineKisetsu.color5 = System.Drawing.Color.Silver
        Me.UsrConColorLineKisetsu.Location = New System.Drawing.Point(3, 31)
        Me.UsrConColorLineKisetsu.Name = "UsrConColorLineKisetsu"
        Me.UsrConColorLineKisetsu.selectedColor = System.Drawing.Color.Red
        Me.UsrConColorLineKisetsu.selectedIndex = 1
        Me.UsrConColorLineKisetsu.Size = New System.Drawing.Size(208, 17)
        Me.UsrConColorLineKisetsu.TabIndex = 1
        Me.UsrConColorLineKisetsu.titleText = "・季節線"
        '
        'UsrConColorLineSeiza
        '
        Me.UsrConColorLineSeiza.color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.UsrConColorLineSeiza.color2 = System.Drawing.Color.Cyan
        Me.UsrConColorLineSeiza.color3 = System.Drawing.Color.White
        Me.UsrConColorLineSeiza.color4 = System.Drawing.Color.Black
        Me.UsrConColorLineSeiza.color5 = System.Drawing.Color.Silver
        Me.UsrConColorLineSeiza.Location = New System.Drawing.Point(3, 11)
        Me.UsrConColorLineSeiza.Name = "UsrConColorLineSeiza"
        Me.UsrConColorLineSeiza.selectedColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.UsrConColorLineSeiza.selectedIndex = 1
        Me.UsrConColorLineSeiza.Size = New System.Drawing.Size(208, 17)
        Me.UsrConColorLineSeiza.TabIndex = 0
        Me.UsrConColorLineSeiza.titleText = "・星座線"
        '
        'UsrConColorS
        '
        Me.UsrConColorS.color1 = System.Drawing.Color.Blue
        Me.UsrConColorS.color2 = System.Drawing.Color.Fuchsia
        Me.UsrConColorS.color3 = System.Drawing.Color.White
        Me.UsrConColorS.color4 = System.Drawing.Color.Black
        Me.UsrConColorS.color5 = System.Drawing.Color.Silver
        Me.UsrConColorS.Location = New System.Drawing.Point(3, 51)
        Me.UsrConColorS.Name = "UsrConColorS"
        Me.UsrConColorS.selectedColor = System.Drawing.Color.Blue
        Me.UsrConColorS.selectedIndex = 1
        Me.UsrConColorS.Size = New System.Drawing.Size(208, 17)
        Me.UsrConColorS.TabIndex = 4
        Me.UsrConColorS.titleText = "・位置/凡例"
        '
        'UsrConColorM
        '
        Me.UsrConColorM.color1 = System.Drawing.Color.Blue
        Me.UsrConColorM.color2 = System.Drawing.Color.Fuchsia
        Me.UsrConColorM.color3 = System.Drawing.Color.White
        Me.UsrConColorM.color4 = System.Drawing.Color.Black
        Me.UsrConColorM.color5 = System.Drawing.Color.Silver
        Me.UsrConColorM.Location = New System.Drawing.Point(4, 31)
        Me.UsrConColorM.Name = "UsrConColorM"
        Me.UsrConColorM.selectedColor = System.Drawing.Color.Blue
        Me.UsrConColorM.selectedIndex = 1
        Me.UsrConColorM.Size = New System.Drawing.Size(208, 17)
        Me.UsrConColorM.TabIndex = 2
        Me.UsrConColorM.titleText = "・観測地/年"
        '
        'UsrConColorL
        '
        Me.UsrConColorL.color1 = System.Drawing.Color.Blue
        Me.UsrConColorL.color2 = System.Drawing.Color.Fuchsia
        Me.UsrConColorL.color3 = System.Drawing.Color.White
        Me.UsrConColorL.color4 = System.Drawing.Color.Black
        Me.UsrConColorL.color5 = System.Drawing.Color.Silver
        Me.UsrConColorL.Location = New System.Drawing.Point(4, 72)
        Me.UsrConColorL.Name = "UsrConColorL"
        Me.UsrConColorL.selectedColor = System.Drawing.Color.Blue
        Me.UsrConColorL.selectedIndex = 1
        Me.UsrConColorL.Size = New System.Drawing.Size(208, 17)
        Me.UsrConColorL.TabIndex = 1
        Me.UsrConColorL.titleText = "・挿入テキスト"
        '
        'UsrConColorHoui
        '
        Me.UsrConColorHoui.color1 = System.Drawing.Color.Red
        Me.UsrConColorHoui.color2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.UsrConColorHoui.color3 = System.Drawing.Color.White
        Me.UsrConColorHoui.color4 = System.Drawing.Color.Black
        Me.UsrConColorHoui.color5 = System.Drawing.Color.Silver
        Me.UsrConColorHoui.Location = New System.Drawing.Point(3, 11)
        Me.UsrConColorHoui.Name = "UsrConColorHoui"
        Me.UsrConColorHoui.selectedColor = System.Drawing.Color.Red
        Me.UsrConColorHoui.selectedIndex = 1
        Me.UsrConColorHoui.Size = New System.Drawing.Size(208, 17)
        Me.UsrConColorHoui.TabIndex = 0
        Me.UsrConColorHoui.titleText = "・方位"
        '
        'UsrConColorNameMoon
        '
        Me.UsrConColorNameMoon.color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.UsrConColorNameMoon.color2 = System.Drawing.Color.Lime
        Me.UsrConColorNameMoon.color3 = System.Drawing.Color.White
        Me.UsrConColorNameMoon.color4 = System.Drawing.Color.Black
        Me.UsrConColorNameMoon.color5 = System.Drawing.Color.Silver
        Me.UsrConColorNameMoon.Location = New System.Drawing.Point(3, 72)
        Me.UsrConColorNameMoon.Name = "UsrConColorNameMoon"
        Me.UsrConColorNameMoon.selectedColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.UsrConColorNameMoon.selectedIndex = 1
        Me.UsrConColorNameMoon.Size = New System.Drawing.Size(208, 17)
        Me.UsrConColorNameMoon.TabIndex = 3
        Me.UsrConColorNameMoon.titleText = "・月"
        '
        'UsrConColorNameKisetsu
        '
        Me.UsrConColorNameKisetsu.color1 = System.Drawing.Color.Red
        Me.UsrConColorNameKisetsu.color2 = System.Drawing.Color.Lime
        Me.UsrConColorNameKisetsu.color3 = System.Drawing.Color.White
        Me.UsrConColorNameKisetsu.color4 = System.Drawing.Color.Black
        Me.UsrConColorNameKisetsu.color5 = System.Drawing.Color.Silver
        Me.UsrConColorNameKisetsu.Location = New System.Drawing.Point(3, 52)
        Me.UsrConColorNameKisetsu.Name = "UsrConColorNameKisetsu"
        Me.UsrConColorNameKisetsu.selectedColor = System.Drawing.Color.Red
        Me.UsrConColorNameKisetsu.selectedIndex = 1
        Me.UsrConColorNameKisetsu.Size = New System.Drawing.Size(208, 17)
        Me.UsrConColorNameKisetsu.TabIndex = 2
        Me.UsrConColorNameKisetsu.titleText = "・季節線"
        '
        'UsrConColorNameKose
        '
        Me.UsrConColorNameKose.color1 = System.Drawing.Color.Cyan
        Me.UsrConColorNameKose.color2 = System.Drawing.Color.Fuchsia
        Me.UsrConColorNameKose.color3 = System.Drawing.Color.White
        Me.UsrConColorNameKose.color4 = System.Drawing.Color.Black
        Me.UsrConColorNameKose.color5 = System.Drawing.Color.Silver
        Me.UsrConColorNameKose.Location = New System.Drawing.Point(3, 31)
        Me.UsrConColorNameKose.Name = "UsrConColorNameKose"
        Me.UsrConColorNameKose.selectedColor = System.Drawing.Color.Cyan
        Me.UsrConColorNameKose.selectedIndex = 1
        Me.UsrConColorNameKose.Size = New System.Drawing.Size(208, 17)
        Me.UsrConColorNameKose.TabIndex = 1
        Me.UsrConColorNameKose.titleText = "・恒星名"
        '
        'UsrConColorNameSeiza
        '
        Me.UsrConColorNameSeiza.color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.UsrConColorNameSeiza.color2 = System.Drawing.Color.Cyan
        Me.UsrConColorNameSeiza.color3 = System.Drawing.Color.White
        Me.UsrConColorNameSeiza.color4 = System.Drawing.Color.Black
        Me.UsrConColorNameSeiza.color5 = System.Drawing.Color.Silver
        Me.UsrConColorNameSeiza.Location = New System.Drawing.Point(3, 11)
        Me.UsrConColorNameSeiza.Name = "UsrConColorNameSeiza"
        Me.UsrConColorNameSeiza.selectedColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.UsrConColorNameSeiza.selectedIndex = 1
        Me.UsrConColorNameSeiza.Size = New System.Drawing.Size(208, 23)
        Me.UsrConColorNameSeiza.TabIndex = 0
        Me.UsrConColorNameSeiza.titleText = "・星座名"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(919, 720)
        Me.Controls.Add(Me.TextBoxFilename)
        Me.Controls.Add(Me.TabControlRight)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.UsrOdCombo1)
        Me.Controls.Add(Me.ComboBoxFontNameOnBar)
        Me.Controls.Add(Me.NumericUpDownFontSizeOnBar)
        Me.Controls.Add(Me.NumericUpDownLineWidthOnBar)
        Me.Controls.Add(Me.ComboBoxLineStyleOnBar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TabControlLeft)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 720)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "星座早見盤工房－ご当地版星座早見盤作成ソフト"
        CType(Me.PictureBoxZenten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelZenten.ResumeLayout(False)
        Me.PanelZenten.PerformLayout()
        Me.TabControlLeft.ResumeLayout(False)
        Me.TabPageShow.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.NumericUpDownWidthWakuse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownWidthMoon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownWidthKose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.NumericUpDownAmanogawaMitsudo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownTokyu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NumericUpDownWakuWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSeiyaR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePlanet.ResumeLayout(False)
        Me.GroupBoxPlanet.ResumeLayout(False)
        Me.GroupBoxPlanet.PerformLayout()
        Me.TabPageText.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        CType(Me.NumericUpDownSizeFun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSizeNichi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSizeGatsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSizeJi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.NumericUpDownWidthSekkeiSekii, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownWidthSekido, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownWidthKodo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownWidthKisetsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownWidthSeiza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.NumericUpDownSizeM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSizeS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSizeL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSizeHoui, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.NumericUpDownSizeMoon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSizeKisetsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSizeKose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSizeSeiza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageShowColor.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.TabPageTextColor.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.TabPageOther.ResumeLayout(False)
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.NumericUpDownFontSizeOnBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownLineWidthOnBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControlRight.ResumeLayout(False)
        Me.TabPageZenten.ResumeLayout(False)
        Me.TabPageZenMado.ResumeLayout(False)
        Me.PanelZentenMado.ResumeLayout(False)
        Me.PanelZentenMado.PerformLayout()
        CType(Me.PictureBoxZentenMado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageNanten.ResumeLayout(False)
        Me.PanelNanten.ResumeLayout(False)
        Me.PanelNanten.PerformLayout()
        CType(Me.PictureBoxNanten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageNanMado.ResumeLayout(False)
        Me.PanelNantenMado.ResumeLayout(False)
        Me.PanelNantenMado.PerformLayout()
        CType(Me.PictureBoxNantenMado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageHtbml.ResumeLayout(False)
        Me.TabPageHtbml.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.TabPageHome.ResumeLayout(False)
        Me.TabPageHome.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabPageDoc.ResumeLayout(False)
        Me.TabPageDoc.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage12.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage13.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage14.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage15.PerformLayout()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage16.PerformLayout()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
