Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'CheckBoxKoseFill
        '
        Me.CheckBoxKoseFill.Location = New System.Drawing.Point(10, 52)
        Me.CheckBoxKoseFill.Name = "CheckBoxKoseFill"
        Me.CheckBoxKoseFill.Size = New System.Drawing.Size(98, 16)
        Me.CheckBoxKoseFill.TabIndex = 5
        Me.CheckBoxKoseFill.Text = "恒星の中をぬる"
        '
        'CheckBoxKisetsu
        '
        Me.CheckBoxKisetsu.AutoSize = True
        Me.CheckBoxKisetsu.Checked = True
        Me.CheckBoxKisetsu.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxKisetsu.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxKisetsu.Location = New System.Drawing.Point(10, 102)
        Me.CheckBoxKisetsu.Name = "CheckBoxKisetsu"
        Me.CheckBoxKisetsu.Size = New System.Drawing.Size(149, 16)
        Me.CheckBoxKisetsu.TabIndex = 7
        Me.CheckBoxKisetsu.Text = "季節線（夏の大三角など）"
        '
        'CheckBoxSeizamei
        '
        Me.CheckBoxSeizamei.AutoSize = True
        Me.CheckBoxSeizamei.Checked = True
        Me.CheckBoxSeizamei.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxSeizamei.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxSeizamei.Location = New System.Drawing.Point(10, 118)
        Me.CheckBoxSeizamei.Name = "CheckBoxSeizamei"
        Me.CheckBoxSeizamei.Size = New System.Drawing.Size(60, 16)
        Me.CheckBoxSeizamei.TabIndex = 8
        Me.CheckBoxSeizamei.Text = "星座名"
        '
        'CheckBoxSeizaSen
        '
        Me.CheckBoxSeizaSen.AutoSize = True
        Me.CheckBoxSeizaSen.Checked = True
        Me.CheckBoxSeizaSen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxSeizaSen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxSeizaSen.Location = New System.Drawing.Point(10, 86)
        Me.CheckBoxSeizaSen.Name = "CheckBoxSeizaSen"
        Me.CheckBoxSeizaSen.Size = New System.Drawing.Size(91, 16)
        Me.CheckBoxSeizaSen.TabIndex = 6
        Me.CheckBoxSeizaSen.Text = "星座を結ぶ線"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(8, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "・恒星の最低表示等級"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.NumericUpDownWakuWidth)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownSeiyaR)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.ComboBoxSeiya)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(217, 67)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "全体の大きさ"
        '
        'NumericUpDownWakuWidth
        '
        Me.NumericUpDownWakuWidth.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownWakuWidth.Location = New System.Drawing.Point(168, 40)
        Me.NumericUpDownWakuWidth.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownWakuWidth.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownWakuWidth.Name = "NumericUpDownWakuWidth"
        Me.NumericUpDownWakuWidth.Size = New System.Drawing.Size(43, 20)
        Me.NumericUpDownWakuWidth.TabIndex = 3
        Me.NumericUpDownWakuWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownWakuWidth.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'NumericUpDownSeiyaR
        '
        Me.NumericUpDownSeiyaR.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownSeiyaR.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownSeiyaR.Location = New System.Drawing.Point(168, 14)
        Me.NumericUpDownSeiyaR.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDownSeiyaR.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDownSeiyaR.Name = "NumericUpDownSeiyaR"
        Me.NumericUpDownSeiyaR.Size = New System.Drawing.Size(43, 20)
        Me.NumericUpDownSeiyaR.TabIndex = 2
        Me.NumericUpDownSeiyaR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownSeiyaR.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(7, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "・星野半径(mm)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(7, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "・目盛環の幅（mm）"
        '
        'ComboBoxSeiya
        '
        Me.ComboBoxSeiya.FormattingEnabled = True
        Me.ComboBoxSeiya.Location = New System.Drawing.Point(92, 14)
        Me.ComboBoxSeiya.Name = "ComboBoxSeiya"
        Me.ComboBoxSeiya.Size = New System.Drawing.Size(70, 20)
        Me.ComboBoxSeiya.TabIndex = 1
        '
        'TabPagePlanet
        '
        Me.TabPagePlanet.AutoScroll = True
        Me.TabPagePlanet.Controls.Add(Me.GroupBoxPlanet)
        Me.TabPagePlanet.Location = New System.Drawing.Point(4, 40)
        Me.TabPagePlanet.Name = "TabPagePlanet"
        Me.TabPagePlanet.Size = New System.Drawing.Size(226, 492)
        Me.TabPagePlanet.TabIndex = 4
        Me.TabPagePlanet.Text = "惑星詳細"
        Me.TabPagePlanet.UseVisualStyleBackColor = True
        '
        'GroupBoxPlanet
        '
        Me.GroupBoxPlanet.Controls.Add(Me.Label42)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxStn13)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxJpt13)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxVns13)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxMrs13)
        Me.GroupBoxPlanet.Controls.Add(Me.Label38)
        Me.GroupBoxPlanet.Controls.Add(Me.Label39)
        Me.GroupBoxPlanet.Controls.Add(Me.Label40)
        Me.GroupBoxPlanet.Controls.Add(Me.Label41)
        Me.GroupBoxPlanet.Controls.Add(Me.Label34)
        Me.GroupBoxPlanet.Controls.Add(Me.Label35)
        Me.GroupBoxPlanet.Controls.Add(Me.Label36)
        Me.GroupBoxPlanet.Controls.Add(Me.Label37)
        Me.GroupBoxPlanet.Controls.Add(Me.Label33)
        Me.GroupBoxPlanet.Controls.Add(Me.Label32)
        Me.GroupBoxPlanet.Controls.Add(Me.Label31)
        Me.GroupBoxPlanet.Controls.Add(Me.Label27)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxStn12)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxStn11)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxStn10)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxStn9)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxStn8)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxStn7)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxStn6)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxStn5)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxStn4)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxStn3)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxStn2)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxStn1)
        Me.GroupBoxPlanet.Controls.Add(Me.LabelStn)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxJpt12)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxJpt11)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxJpt10)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxJpt9)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxJpt8)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxJpt7)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxJpt6)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxJpt5)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxJpt4)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxJpt3)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxJpt2)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxJpt1)
        Me.GroupBoxPlanet.Controls.Add(Me.LabelJpt)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxVns12)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxVns11)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxVns10)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxVns9)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxVns8)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxVns7)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxVns6)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxVns5)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxVns4)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxVns3)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxVns2)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxVns1)
        Me.GroupBoxPlanet.Controls.Add(Me.LabelVns)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxMrs12)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxMrs11)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxMrs10)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxMrs9)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxMrs8)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxMrs7)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxMrs6)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxMrs5)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxMrs4)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxMrs3)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxMrs2)
        Me.GroupBoxPlanet.Controls.Add(Me.CheckBoxMrs1)
        Me.GroupBoxPlanet.Controls.Add(Me.LabelMrs)
        Me.GroupBoxPlanet.Location = New System.Drawing.Point(3, 6)
        Me.GroupBoxPlanet.Name = "GroupBoxPlanet"
        Me.GroupBoxPlanet.Size = New System.Drawing.Size(220, 300)
        Me.GroupBoxPlanet.TabIndex = 1
        Me.GroupBoxPlanet.TabStop = False
        Me.GroupBoxPlanet.Text = "表示する月"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label42.Location = New System.Drawing.Point(14, 275)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(61, 12)
        Me.Label42.TabIndex = 68
        Me.Label42.Text = "１２月３１日"
        '
        'CheckBoxStn13
        '
        Me.CheckBoxStn13.AutoSize = True
        Me.CheckBoxStn13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxStn13.Location = New System.Drawing.Point(193, 273)
        Me.CheckBoxStn13.Name = "CheckBoxStn13"
        Me.CheckBoxStn13.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxStn13.TabIndex = 67
        Me.CheckBoxStn13.UseVisualStyleBackColor = True
        '
        'CheckBoxJpt13
        '
        Me.CheckBoxJpt13.AutoSize = True
        Me.CheckBoxJpt13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxJpt13.Location = New System.Drawing.Point(154, 273)
        Me.CheckBoxJpt13.Name = "CheckBoxJpt13"
        Me.CheckBoxJpt13.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxJpt13.TabIndex = 66
        Me.CheckBoxJpt13.UseVisualStyleBackColor = True
        '
        'CheckBoxVns13
        '
        Me.CheckBoxVns13.AutoSize = True
        Me.CheckBoxVns13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxVns13.Location = New System.Drawing.Point(82, 273)
        Me.CheckBoxVns13.Name = "CheckBoxVns13"
        Me.CheckBoxVns13.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxVns13.TabIndex = 65
        Me.CheckBoxVns13.UseVisualStyleBackColor = True
        '
        'CheckBoxMrs13
        '
        Me.CheckBoxMrs13.AutoSize = True
        Me.CheckBoxMrs13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxMrs13.Location = New System.Drawing.Point(118, 273)
        Me.CheckBoxMrs13.Name = "CheckBoxMrs13"
        Me.CheckBoxMrs13.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxMrs13.TabIndex = 64
        Me.CheckBoxMrs13.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(6, 257)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(61, 12)
        Me.Label38.TabIndex = 63
        Me.Label38.Text = "　１２月１日"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label39.Location = New System.Drawing.Point(6, 237)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(61, 12)
        Me.Label39.TabIndex = 62
        Me.Label39.Text = "　１１月１日"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(6, 217)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(61, 12)
        Me.Label40.TabIndex = 61
        Me.Label40.Text = "　１０月１日"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label41.Location = New System.Drawing.Point(14, 195)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(53, 12)
        Me.Label41.TabIndex = 60
        Me.Label41.Text = "　９月１日"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(14, 175)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(53, 12)
        Me.Label34.TabIndex = 59
        Me.Label34.Text = "　８月１日"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(14, 157)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(53, 12)
        Me.Label35.TabIndex = 58
        Me.Label35.Text = "　７月１日"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(14, 137)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(53, 12)
        Me.Label36.TabIndex = 57
        Me.Label36.Text = "　６月１日"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(14, 115)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(53, 12)
        Me.Label37.TabIndex = 56
        Me.Label37.Text = "　５月１日"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(14, 95)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(53, 12)
        Me.Label33.TabIndex = 55
        Me.Label33.Text = "　４月１日"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(14, 75)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(53, 12)
        Me.Label32.TabIndex = 54
        Me.Label32.Text = "　３月１日"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(14, 55)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(53, 12)
        Me.Label31.TabIndex = 53
        Me.Label31.Text = "　２月１日"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(14, 33)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(53, 12)
        Me.Label27.TabIndex = 52
        Me.Label27.Text = "　１月１日"
        '
        'CheckBoxStn12
        '
        Me.CheckBoxStn12.AutoSize = True
        Me.CheckBoxStn12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxStn12.Location = New System.Drawing.Point(193, 252)
        Me.CheckBoxStn12.Name = "CheckBoxStn12"
        Me.CheckBoxStn12.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxStn12.TabIndex = 51
        Me.CheckBoxStn12.UseVisualStyleBackColor = True
        '
        'CheckBoxStn11
        '
        Me.CheckBoxStn11.AutoSize = True
        Me.CheckBoxStn11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxStn11.Location = New System.Drawing.Point(193, 232)
        Me.CheckBoxStn11.Name = "CheckBoxStn11"
        Me.CheckBoxStn11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxStn11.TabIndex = 50
        Me.CheckBoxStn11.UseVisualStyleBackColor = True
        '
        'CheckBoxStn10
        '
        Me.CheckBoxStn10.AutoSize = True
        Me.CheckBoxStn10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxStn10.Location = New System.Drawing.Point(193, 212)
        Me.CheckBoxStn10.Name = "CheckBoxStn10"
        Me.CheckBoxStn10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxStn10.TabIndex = 49
        Me.CheckBoxStn10.UseVisualStyleBackColor = True
        '
        'CheckBoxStn9
        '
        Me.CheckBoxStn9.AutoSize = True
        Me.CheckBoxStn9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxStn9.Location = New System.Drawing.Point(193, 192)
        Me.CheckBoxStn9.Name = "CheckBoxStn9"
        Me.CheckBoxStn9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxStn9.TabIndex = 48
        Me.CheckBoxStn9.UseVisualStyleBackColor = True
        '
        'CheckBoxStn8
        '
        Me.CheckBoxStn8.AutoSize = True
        Me.CheckBoxStn8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxStn8.Location = New System.Drawing.Point(193, 172)
        Me.CheckBoxStn8.Name = "CheckBoxStn8"
        Me.CheckBoxStn8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxStn8.TabIndex = 47
        Me.CheckBoxStn8.UseVisualStyleBackColor = True
        '
        'CheckBoxStn7
        '
        Me.CheckBoxStn7.AutoSize = True
        Me.CheckBoxStn7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxStn7.Location = New System.Drawing.Point(193, 152)
        Me.CheckBoxStn7.Name = "CheckBoxStn7"
        Me.CheckBoxStn7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxStn7.TabIndex = 46
        Me.CheckBoxStn7.UseVisualStyleBackColor = True
        '
        'CheckBoxStn6
        '
        Me.CheckBoxStn6.AutoSize = True
        Me.CheckBoxStn6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxStn6.Location = New System.Drawing.Point(193, 132)
        Me.CheckBoxStn6.Name = "CheckBoxStn6"
        Me.CheckBoxStn6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxStn6.TabIndex = 45
        Me.CheckBoxStn6.UseVisualStyleBackColor = True
        '
        'CheckBoxStn5
        '
        Me.CheckBoxStn5.AutoSize = True
        Me.CheckBoxStn5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxStn5.Location = New System.Drawing.Point(193, 112)
        Me.CheckBoxStn5.Name = "CheckBoxStn5"
        Me.CheckBoxStn5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxStn5.TabIndex = 44
        Me.CheckBoxStn5.UseVisualStyleBackColor = True
        '
        'CheckBoxStn4
        '
        Me.CheckBoxStn4.AutoSize = True
        Me.CheckBoxStn4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxStn4.Location = New System.Drawing.Point(193, 92)
        Me.CheckBoxStn4.Name = "CheckBoxStn4"
        Me.CheckBoxStn4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxStn4.TabIndex = 43
        Me.CheckBoxStn4.UseVisualStyleBackColor = True
        '
        'CheckBoxStn3
        '
        Me.CheckBoxStn3.AutoSize = True
        Me.CheckBoxStn3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxStn3.Location = New System.Drawing.Point(193, 72)
        Me.CheckBoxStn3.Name = "CheckBoxStn3"
        Me.CheckBoxStn3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxStn3.TabIndex = 42
        Me.CheckBoxStn3.UseVisualStyleBackColor = True
        '
        'CheckBoxStn2
        '
        Me.CheckBoxStn2.AutoSize = True
        Me.CheckBoxStn2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxStn2.Location = New System.Drawing.Point(193, 52)
        Me.CheckBoxStn2.Name = "CheckBoxStn2"
        Me.CheckBoxStn2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxStn2.TabIndex = 41
        Me.CheckBoxStn2.UseVisualStyleBackColor = True
        '
        'CheckBoxStn1
        '
        Me.CheckBoxStn1.AutoSize = True
        Me.CheckBoxStn1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxStn1.Location = New System.Drawing.Point(193, 32)
        Me.CheckBoxStn1.Name = "CheckBoxStn1"
        Me.CheckBoxStn1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxStn1.TabIndex = 40
        Me.CheckBoxStn1.UseVisualStyleBackColor = True
        '
        'LabelStn
        '
        Me.LabelStn.AutoSize = True
        Me.LabelStn.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelStn.Location = New System.Drawing.Point(186, 15)
        Me.LabelStn.Name = "LabelStn"
        Me.LabelStn.Size = New System.Drawing.Size(29, 12)
        Me.LabelStn.TabIndex = 39
        Me.LabelStn.Text = "土星"
        '
        'CheckBoxJpt12
        '
        Me.CheckBoxJpt12.AutoSize = True
        Me.CheckBoxJpt12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxJpt12.Location = New System.Drawing.Point(154, 252)
        Me.CheckBoxJpt12.Name = "CheckBoxJpt12"
        Me.CheckBoxJpt12.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxJpt12.TabIndex = 38
        Me.CheckBoxJpt12.UseVisualStyleBackColor = True
        '
        'CheckBoxJpt11
        '
        Me.CheckBoxJpt11.AutoSize = True
        Me.CheckBoxJpt11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxJpt11.Location = New System.Drawing.Point(154, 232)
        Me.CheckBoxJpt11.Name = "CheckBoxJpt11"
        Me.CheckBoxJpt11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxJpt11.TabIndex = 37
        Me.CheckBoxJpt11.UseVisualStyleBackColor = True
        '
        'CheckBoxJpt10
        '
        Me.CheckBoxJpt10.AutoSize = True
        Me.CheckBoxJpt10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxJpt10.Location = New System.Drawing.Point(154, 212)
        Me.CheckBoxJpt10.Name = "CheckBoxJpt10"
        Me.CheckBoxJpt10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxJpt10.TabIndex = 36
        Me.CheckBoxJpt10.UseVisualStyleBackColor = True
        '
        'CheckBoxJpt9
        '
        Me.CheckBoxJpt9.AutoSize = True
        Me.CheckBoxJpt9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxJpt9.Location = New System.Drawing.Point(154, 192)
        Me.CheckBoxJpt9.Name = "CheckBoxJpt9"
        Me.CheckBoxJpt9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxJpt9.TabIndex = 35
        Me.CheckBoxJpt9.UseVisualStyleBackColor = True
        '
        'CheckBoxJpt8
        '
        Me.CheckBoxJpt8.AutoSize = True
        Me.CheckBoxJpt8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxJpt8.Location = New System.Drawing.Point(154, 172)
        Me.CheckBoxJpt8.Name = "CheckBoxJpt8"
        Me.CheckBoxJpt8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxJpt8.TabIndex = 34
        Me.CheckBoxJpt8.UseVisualStyleBackColor = True
        '
        'CheckBoxJpt7
        '
        Me.CheckBoxJpt7.AutoSize = True
        Me.CheckBoxJpt7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxJpt7.Location = New System.Drawing.Point(154, 152)
        Me.CheckBoxJpt7.Name = "CheckBoxJpt7"
        Me.CheckBoxJpt7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxJpt7.TabIndex = 33
        Me.CheckBoxJpt7.UseVisualStyleBackColor = True
        '
        'CheckBoxJpt6
        '
        Me.CheckBoxJpt6.AutoSize = True
        Me.CheckBoxJpt6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxJpt6.Location = New System.Drawing.Point(154, 132)
        Me.CheckBoxJpt6.Name = "CheckBoxJpt6"
        Me.CheckBoxJpt6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxJpt6.TabIndex = 32
        Me.CheckBoxJpt6.UseVisualStyleBackColor = True
        '
        'CheckBoxJpt5
        '
        Me.CheckBoxJpt5.AutoSize = True
        Me.CheckBoxJpt5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxJpt5.Location = New System.Drawing.Point(154, 112)
        Me.CheckBoxJpt5.Name = "CheckBoxJpt5"
        Me.CheckBoxJpt5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxJpt5.TabIndex = 31
        Me.CheckBoxJpt5.UseVisualStyleBackColor = True
        '
        'CheckBoxJpt4
        '
        Me.CheckBoxJpt4.AutoSize = True
        Me.CheckBoxJpt4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxJpt4.Location = New System.Drawing.Point(154, 92)
        Me.CheckBoxJpt4.Name = "CheckBoxJpt4"
        Me.CheckBoxJpt4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxJpt4.TabIndex = 30
        Me.CheckBoxJpt4.UseVisualStyleBackColor = True
        '
        'CheckBoxJpt3
        '
        Me.CheckBoxJpt3.AutoSize = True
        Me.CheckBoxJpt3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxJpt3.Location = New System.Drawing.Point(154, 72)
        Me.CheckBoxJpt3.Name = "CheckBoxJpt3"
        Me.CheckBoxJpt3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxJpt3.TabIndex = 29
        Me.CheckBoxJpt3.UseVisualStyleBackColor = True
        '
        'CheckBoxJpt2
        '
        Me.CheckBoxJpt2.AutoSize = True
        Me.CheckBoxJpt2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxJpt2.Location = New System.Drawing.Point(154, 52)
        Me.CheckBoxJpt2.Name = "CheckBoxJpt2"
        Me.CheckBoxJpt2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxJpt2.TabIndex = 28
        Me.CheckBoxJpt2.UseVisualStyleBackColor = True
        '
        'CheckBoxJpt1
        '
        Me.CheckBoxJpt1.AutoSize = True
        Me.CheckBoxJpt1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxJpt1.Location = New System.Drawing.Point(154, 32)
        Me.CheckBoxJpt1.Name = "CheckBoxJpt1"
        Me.CheckBoxJpt1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxJpt1.TabIndex = 27
        Me.CheckBoxJpt1.UseVisualStyleBackColor = True
        '
        'LabelJpt
        '
        Me.LabelJpt.AutoSize = True
        Me.LabelJpt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelJpt.Location = New System.Drawing.Point(147, 15)
        Me.LabelJpt.Name = "LabelJpt"
        Me.LabelJpt.Size = New System.Drawing.Size(29, 12)
        Me.LabelJpt.TabIndex = 26
        Me.LabelJpt.Text = "木星"
        '
        'CheckBoxVns12
        '
        Me.CheckBoxVns12.AutoSize = True
        Me.CheckBoxVns12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxVns12.Location = New System.Drawing.Point(82, 252)
        Me.CheckBoxVns12.Name = "CheckBoxVns12"
        Me.CheckBoxVns12.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxVns12.TabIndex = 25
        Me.CheckBoxVns12.UseVisualStyleBackColor = True
        '
        'CheckBoxVns11
        '
        Me.CheckBoxVns11.AutoSize = True
        Me.CheckBoxVns11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxVns11.Location = New System.Drawing.Point(82, 232)
        Me.CheckBoxVns11.Name = "CheckBoxVns11"
        Me.CheckBoxVns11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxVns11.TabIndex = 24
        Me.CheckBoxVns11.UseVisualStyleBackColor = True
        '
        'CheckBoxVns10
        '
        Me.CheckBoxVns10.AutoSize = True
        Me.CheckBoxVns10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxVns10.Location = New System.Drawing.Point(82, 212)
        Me.CheckBoxVns10.Name = "CheckBoxVns10"
        Me.CheckBoxVns10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxVns10.TabIndex = 23
        Me.CheckBoxVns10.UseVisualStyleBackColor = True
        '
        'CheckBoxVns9
        '
        Me.CheckBoxVns9.AutoSize = True
        Me.CheckBoxVns9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxVns9.Location = New System.Drawing.Point(82, 192)
        Me.CheckBoxVns9.Name = "CheckBoxVns9"
        Me.CheckBoxVns9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxVns9.TabIndex = 22
        Me.CheckBoxVns9.UseVisualStyleBackColor = True
        '
        'CheckBoxVns8
        '
        Me.CheckBoxVns8.AutoSize = True
        Me.CheckBoxVns8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxVns8.Location = New System.Drawing.Point(82, 172)
        Me.CheckBoxVns8.Name = "CheckBoxVns8"
        Me.CheckBoxVns8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxVns8.TabIndex = 21
        Me.CheckBoxVns8.UseVisualStyleBackColor = True
        '
        'CheckBoxVns7
        '
        Me.CheckBoxVns7.AutoSize = True
        Me.CheckBoxVns7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxVns7.Location = New System.Drawing.Point(82, 152)
        Me.CheckBoxVns7.Name = "CheckBoxVns7"
        Me.CheckBoxVns7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxVns7.TabIndex = 20
        Me.CheckBoxVns7.UseVisualStyleBackColor = True
        '
        'CheckBoxVns6
        '
        Me.CheckBoxVns6.AutoSize = True
        Me.CheckBoxVns6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxVns6.Location = New System.Drawing.Point(82, 132)
        Me.CheckBoxVns6.Name = "CheckBoxVns6"
        Me.CheckBoxVns6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxVns6.TabIndex = 19
        Me.CheckBoxVns6.UseVisualStyleBackColor = True
        '
        'CheckBoxVns5
        '
        Me.CheckBoxVns5.AutoSize = True
        Me.CheckBoxVns5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxVns5.Location = New System.Drawing.Point(82, 112)
        Me.CheckBoxVns5.Name = "CheckBoxVns5"
        Me.CheckBoxVns5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxVns5.TabIndex = 18
        Me.CheckBoxVns5.UseVisualStyleBackColor = True
        '
        'CheckBoxVns4
        '
        Me.CheckBoxVns4.AutoSize = True
        Me.CheckBoxVns4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxVns4.Location = New System.Drawing.Point(82, 92)
        Me.CheckBoxVns4.Name = "CheckBoxVns4"
        Me.CheckBoxVns4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxVns4.TabIndex = 17
        Me.CheckBoxVns4.UseVisualStyleBackColor = True
        '
        'CheckBoxVns3
        '
        Me.CheckBoxVns3.AutoSize = True
        Me.CheckBoxVns3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxVns3.Location = New System.Drawing.Point(82, 72)
        Me.CheckBoxVns3.Name = "CheckBoxVns3"
        Me.CheckBoxVns3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxVns3.TabIndex = 16
        Me.CheckBoxVns3.UseVisualStyleBackColor = True
        '
        'CheckBoxVns2
        '
        Me.CheckBoxVns2.AutoSize = True
        Me.CheckBoxVns2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxVns2.Location = New System.Drawing.Point(82, 52)
        Me.CheckBoxVns2.Name = "CheckBoxVns2"
        Me.CheckBoxVns2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxVns2.TabIndex = 15
        Me.CheckBoxVns2.UseVisualStyleBackColor = True
        '
        'CheckBoxVns1
        '
        Me.CheckBoxVns1.AutoSize = True
        Me.CheckBoxVns1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxVns1.Location = New System.Drawing.Point(82, 32)
        Me.CheckBoxVns1.Name = "CheckBoxVns1"
        Me.CheckBoxVns1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxVns1.TabIndex = 14
        Me.CheckBoxVns1.UseVisualStyleBackColor = True
        '
        'LabelVns
        '
        Me.LabelVns.AutoSize = True
        Me.LabelVns.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelVns.Location = New System.Drawing.Point(75, 15)
        Me.LabelVns.Name = "LabelVns"
        Me.LabelVns.Size = New System.Drawing.Size(29, 12)
        Me.LabelVns.TabIndex = 13
        Me.LabelVns.Text = "金星"
        '
        'CheckBoxMrs12
        '
        Me.CheckBoxMrs12.AutoSize = True
        Me.CheckBoxMrs12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxMrs12.Location = New System.Drawing.Point(118, 252)
        Me.CheckBoxMrs12.Name = "CheckBoxMrs12"
        Me.CheckBoxMrs12.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxMrs12.TabIndex = 12
        Me.CheckBoxMrs12.UseVisualStyleBackColor = True
        '
        'CheckBoxMrs11
        '
        Me.CheckBoxMrs11.AutoSize = True
        Me.CheckBoxMrs11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxMrs11.Location = New System.Drawing.Point(118, 232)
        Me.CheckBoxMrs11.Name = "CheckBoxMrs11"
        Me.CheckBoxMrs11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxMrs11.TabIndex = 11
        Me.CheckBoxMrs11.UseVisualStyleBackColor = True
        '
        'CheckBoxMrs10
        '
        Me.CheckBoxMrs10.AutoSize = True
        Me.CheckBoxMrs10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxMrs10.Location = New System.Drawing.Point(118, 212)
        Me.CheckBoxMrs10.Name = "CheckBoxMrs10"
        Me.CheckBoxMrs10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxMrs10.TabIndex = 10
        Me.CheckBoxMrs10.UseVisualStyleBackColor = True
        '
        'CheckBoxMrs9
        '
        Me.CheckBoxMrs9.AutoSize = True
        Me.CheckBoxMrs9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxMrs9.Location = New System.Drawing.Point(118, 192)
        Me.CheckBoxMrs9.Name = "CheckBoxMrs9"
        Me.CheckBoxMrs9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxMrs9.TabIndex = 9
        Me.CheckBoxMrs9.UseVisualStyleBackColor = True
        '
        'CheckBoxMrs8
        '
        Me.CheckBoxMrs8.AutoSize = True
        Me.CheckBoxMrs8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxMrs8.Location = New System.Drawing.Point(118, 172)
        Me.CheckBoxMrs8.Name = "CheckBoxMrs8"
        Me.CheckBoxMrs8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxMrs8.TabIndex = 8
        Me.CheckBoxMrs8.UseVisualStyleBackColor = True
        '
        'CheckBoxMrs7
        '
        Me.CheckBoxMrs7.AutoSize = True
        Me.CheckBoxMrs7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxMrs7.Location = New System.Drawing.Point(118, 152)
        Me.CheckBoxMrs7.Name = "CheckBoxMrs7"
        Me.CheckBoxMrs7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxMrs7.TabIndex = 7
        Me.CheckBoxMrs7.UseVisualStyleBackColor = True
        '
        'CheckBoxMrs6
        '
        Me.CheckBoxMrs6.AutoSize = True
        Me.CheckBoxMrs6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxMrs6.Location = New System.Drawing.Point(118, 132)
        Me.CheckBoxMrs6.Name = "CheckBoxMrs6"
        Me.CheckBoxMrs6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxMrs6.TabIndex = 6
        Me.CheckBoxMrs6.UseVisualStyleBackColor = True
        '
        'CheckBoxMrs5
        '
        Me.CheckBoxMrs5.AutoSize = True
        Me.CheckBoxMrs5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxMrs5.Location = New System.Drawing.Point(118, 112)
        Me.CheckBoxMrs5.Name = "CheckBoxMrs5"
        Me.CheckBoxMrs5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxMrs5.TabIndex = 5
        Me.CheckBoxMrs5.UseVisualStyleBackColor = True
        '
        'CheckBoxMrs4
        '
        Me.CheckBoxMrs4.AutoSize = True
        Me.CheckBoxMrs4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxMrs4.Location = New System.Drawing.Point(118, 92)
        Me.CheckBoxMrs4.Name = "CheckBoxMrs4"
        Me.CheckBoxMrs4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxMrs4.TabIndex = 4
        Me.CheckBoxMrs4.UseVisualStyleBackColor = True
        '
        'CheckBoxMrs3
        '
        Me.CheckBoxMrs3.AutoSize = True
        Me.CheckBoxMrs3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxMrs3.Location = New System.Drawing.Point(118, 72)
        Me.CheckBoxMrs3.Name = "CheckBoxMrs3"
        Me.CheckBoxMrs3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxMrs3.TabIndex = 3
        Me.CheckBoxMrs3.UseVisualStyleBackColor = True
        '
        'CheckBoxMrs2
        '
        Me.CheckBoxMrs2.AutoSize = True
        Me.CheckBoxMrs2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxMrs2.Location = New System.Drawing.Point(118, 52)
        Me.CheckBoxMrs2.Name = "CheckBoxMrs2"
        Me.CheckBoxMrs2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxMrs2.TabIndex = 2
        Me.CheckBoxMrs2.UseVisualStyleBackColor = True
        '
        'CheckBoxMrs1
        '
        Me.CheckBoxMrs1.AutoSize = True
        Me.CheckBoxMrs1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxMrs1.Location = New System.Drawing.Point(118, 32)
        Me.CheckBoxMrs1.Name = "CheckBoxMrs1"
        Me.CheckBoxMrs1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxMrs1.TabIndex = 1
        Me.CheckBoxMrs1.UseVisualStyleBackColor = True
        '
        'LabelMrs
        '
        Me.LabelMrs.AutoSize = True
        Me.LabelMrs.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelMrs.Location = New System.Drawing.Point(111, 15)
        Me.LabelMrs.Name = "LabelMrs"
        Me.LabelMrs.Size = New System.Drawing.Size(29, 12)
        Me.LabelMrs.TabIndex = 0
        Me.LabelMrs.Text = "火星"
        '
        'TabPageText
        '
        Me.TabPageText.BackColor = System.Drawing.Color.Transparent
        Me.TabPageText.Controls.Add(Me.GroupBox18)
        Me.TabPageText.Controls.Add(Me.GroupBox9)
        Me.TabPageText.Controls.Add(Me.GroupBox7)
        Me.TabPageText.Controls.Add(Me.GroupBox6)
        Me.TabPageText.Location = New System.Drawing.Point(4, 40)
        Me.TabPageText.Name = "TabPageText"
        Me.TabPageText.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageText.Size = New System.Drawing.Size(226, 492)
        Me.TabPageText.TabIndex = 2
        Me.TabPageText.Text = "文字・線種"
        Me.TabPageText.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.NumericUpDownSizeFun)
        Me.GroupBox18.Controls.Add(Me.ComboBoxFontFun)
        Me.GroupBox18.Controls.Add(Me.Label25)
        Me.GroupBox18.Controls.Add(Me.NumericUpDownSizeNichi)
        Me.GroupBox18.Controls.Add(Me.NumericUpDownSizeGatsu)
        Me.GroupBox18.Controls.Add(Me.NumericUpDownSizeJi)
        Me.GroupBox18.Controls.Add(Me.ComboBoxFontNichi)
        Me.GroupBox18.Controls.Add(Me.ComboBoxFontGatsu)
        Me.GroupBox18.Controls.Add(Me.ComboBoxFontJi)
        Me.GroupBox18.Controls.Add(Me.Label28)
        Me.GroupBox18.Controls.Add(Me.Label29)
        Me.GroupBox18.Controls.Add(Me.Label30)
        Me.GroupBox18.Location = New System.Drawing.Point(3, 237)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(217, 112)
        Me.GroupBox18.TabIndex = 21
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "目盛り文字"
        '
        'NumericUpDownSizeFun
        '
        Me.NumericUpDownSizeFun.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownSizeFun.Location = New System.Drawing.Point(79, 39)
        Me.NumericUpDownSizeFun.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NumericUpDownSizeFun.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownSizeFun.Name = "NumericUpDownSizeFun"
        Me.NumericUpDownSizeFun.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDownSizeFun.TabIndex = 25
        Me.NumericUpDownSizeFun.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownSizeFun.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'ComboBoxFontFun
        '
        Me.ComboBoxFontFun.FormattingEnabled = True
        Me.ComboBoxFontFun.Location = New System.Drawing.Point(117, 39)
        Me.ComboBoxFontFun.Name = "ComboBoxFontFun"
        Me.ComboBoxFontFun.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxFontFun.TabIndex = 24
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(4, 42)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(23, 12)
        Me.Label25.TabIndex = 23
        Me.Label25.Text = "・分"
        '
        'NumericUpDownSizeNichi
        '
        Me.NumericUpDownSizeNichi.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownSizeNichi.Location = New System.Drawing.Point(78, 87)
        Me.NumericUpDownSizeNichi.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NumericUpDownSizeNichi.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownSizeNichi.Name = "NumericUpDownSizeNichi"
        Me.NumericUpDownSizeNichi.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDownSizeNichi.TabIndex = 22
        Me.NumericUpDownSizeNichi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownSizeNichi.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'NumericUpDownSizeGatsu
        '
        Me.NumericUpDownSizeGatsu.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownSizeGatsu.Location = New System.Drawing.Point(78, 64)
        Me.NumericUpDownSizeGatsu.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NumericUpDownSizeGatsu.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownSizeGatsu.Name = "NumericUpDownSizeGatsu"
        Me.NumericUpDownSizeGatsu.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDownSizeGatsu.TabIndex = 21
        Me.NumericUpDownSizeGatsu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownSizeGatsu.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'NumericUpDownSizeJi
        '
        Me.NumericUpDownSizeJi.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownSizeJi.Location = New System.Drawing.Point(78, 16)
        Me.NumericUpDownSizeJi.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NumericUpDownSizeJi.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownSizeJi.Name = "NumericUpDownSizeJi"
        Me.NumericUpDownSizeJi.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDownSizeJi.TabIndex = 20
        Me.NumericUpDownSizeJi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownSizeJi.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'ComboBoxFontNichi
        '
        Me.ComboBoxFontNichi.FormattingEnabled = True
        Me.ComboBoxFontNichi.Location = New System.Drawing.Point(116, 87)
        Me.ComboBoxFontNichi.Name = "ComboBoxFontNichi"
        Me.ComboBoxFontNichi.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxFontNichi.TabIndex = 17
        '
        'ComboBoxFontGatsu
        '
        Me.ComboBoxFontGatsu.FormattingEnabled = True
        Me.ComboBoxFontGatsu.Location = New System.Drawing.Point(116, 64)
        Me.ComboBoxFontGatsu.Name = "ComboBoxFontGatsu"
        Me.ComboBoxFontGatsu.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxFontGatsu.TabIndex = 16
        '
        'ComboBoxFontJi
        '
        Me.ComboBoxFontJi.FormattingEnabled = True
        Me.ComboBoxFontJi.Location = New System.Drawing.Point(116, 16)
        Me.ComboBoxFontJi.Name = "ComboBoxFontJi"
        Me.ComboBoxFontJi.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxFontJi.TabIndex = 15
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(3, 65)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(23, 12)
        Me.Label28.TabIndex = 12
        Me.Label28.Text = "・月"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(3, 19)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(23, 12)
        Me.Label29.TabIndex = 10
        Me.Label29.Text = "・時"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
    End Sub

End Class
