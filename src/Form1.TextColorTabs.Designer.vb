Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ : 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(3, 88)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(23, 12)
        Me.Label30.TabIndex = 14
        Me.Label30.Text = "・日"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.ComboBoxStyleSekkeiSekii)
        Me.GroupBox9.Controls.Add(Me.NumericUpDownWidthSekkeiSekii)
        Me.GroupBox9.Controls.Add(Me.Label24)
        Me.GroupBox9.Controls.Add(Me.ComboBoxStyleSekido)
        Me.GroupBox9.Controls.Add(Me.NumericUpDownWidthSekido)
        Me.GroupBox9.Controls.Add(Me.Label19)
        Me.GroupBox9.Controls.Add(Me.ComboBoxStyleKodo)
        Me.GroupBox9.Controls.Add(Me.NumericUpDownWidthKodo)
        Me.GroupBox9.Controls.Add(Me.Label8)
        Me.GroupBox9.Controls.Add(Me.NumericUpDownWidthKisetsu)
        Me.GroupBox9.Controls.Add(Me.NumericUpDownWidthSeiza)
        Me.GroupBox9.Controls.Add(Me.ComboBoxStyleKisetsu)
        Me.GroupBox9.Controls.Add(Me.Label18)
        Me.GroupBox9.Controls.Add(Me.Label16)
        Me.GroupBox9.Controls.Add(Me.ComboBoxStyleSeiza)
        Me.GroupBox9.Location = New System.Drawing.Point(3, 355)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(217, 131)
        Me.GroupBox9.TabIndex = 20
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "線種"
        '
        'ComboBoxStyleSekkeiSekii
        '
        Me.ComboBoxStyleSekkeiSekii.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.ComboBoxStyleSekkeiSekii.FormattingEnabled = True
        Me.ComboBoxStyleSekkeiSekii.Location = New System.Drawing.Point(116, 107)
        Me.ComboBoxStyleSekkeiSekii.Name = "ComboBoxStyleSekkeiSekii"
        Me.ComboBoxStyleSekkeiSekii.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxStyleSekkeiSekii.TabIndex = 36
        '
        'NumericUpDownWidthSekkeiSekii
        '
        Me.NumericUpDownWidthSekkeiSekii.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownWidthSekkeiSekii.Location = New System.Drawing.Point(78, 107)
        Me.NumericUpDownWidthSekkeiSekii.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NumericUpDownWidthSekkeiSekii.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownWidthSekkeiSekii.Name = "NumericUpDownWidthSekkeiSekii"
        Me.NumericUpDownWidthSekkeiSekii.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDownWidthSekkeiSekii.TabIndex = 35
        Me.NumericUpDownWidthSekkeiSekii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownWidthSekkeiSekii.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(2, 111)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(47, 12)
        Me.Label24.TabIndex = 33
        Me.Label24.Text = "・赤経緯"
        '
        'ComboBoxStyleSekido
        '
        Me.ComboBoxStyleSekido.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.ComboBoxStyleSekido.FormattingEnabled = True
        Me.ComboBoxStyleSekido.Location = New System.Drawing.Point(116, 84)
        Me.ComboBoxStyleSekido.Name = "ComboBoxStyleSekido"
        Me.ComboBoxStyleSekido.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxStyleSekido.TabIndex = 32
        '
        'NumericUpDownWidthSekido
        '
        Me.NumericUpDownWidthSekido.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownWidthSekido.Location = New System.Drawing.Point(78, 84)
        Me.NumericUpDownWidthSekido.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NumericUpDownWidthSekido.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownWidthSekido.Name = "NumericUpDownWidthSekido"
        Me.NumericUpDownWidthSekido.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDownWidthSekido.TabIndex = 31
        Me.NumericUpDownWidthSekido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownWidthSekido.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(3, 86)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 12)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "・赤道"
        '
        'ComboBoxStyleKodo
        '
        Me.ComboBoxStyleKodo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.ComboBoxStyleKodo.FormattingEnabled = True
        Me.ComboBoxStyleKodo.Location = New System.Drawing.Point(116, 60)
        Me.ComboBoxStyleKodo.Name = "ComboBoxStyleKodo"
        Me.ComboBoxStyleKodo.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxStyleKodo.TabIndex = 29
        '
        'NumericUpDownWidthKodo
        '
        Me.NumericUpDownWidthKodo.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownWidthKodo.Location = New System.Drawing.Point(78, 60)
        Me.NumericUpDownWidthKodo.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NumericUpDownWidthKodo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownWidthKodo.Name = "NumericUpDownWidthKodo"
        Me.NumericUpDownWidthKodo.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDownWidthKodo.TabIndex = 28
        Me.NumericUpDownWidthKodo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownWidthKodo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(3, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 12)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "･黄道"
        '
        'NumericUpDownWidthKisetsu
        '
        Me.NumericUpDownWidthKisetsu.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownWidthKisetsu.Location = New System.Drawing.Point(78, 36)
        Me.NumericUpDownWidthKisetsu.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NumericUpDownWidthKisetsu.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownWidthKisetsu.Name = "NumericUpDownWidthKisetsu"
        Me.NumericUpDownWidthKisetsu.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDownWidthKisetsu.TabIndex = 26
        Me.NumericUpDownWidthKisetsu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownWidthKisetsu.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDownWidthSeiza
        '
        Me.NumericUpDownWidthSeiza.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownWidthSeiza.Location = New System.Drawing.Point(78, 12)
        Me.NumericUpDownWidthSeiza.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NumericUpDownWidthSeiza.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownWidthSeiza.Name = "NumericUpDownWidthSeiza"
        Me.NumericUpDownWidthSeiza.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDownWidthSeiza.TabIndex = 25
        Me.NumericUpDownWidthSeiza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownWidthSeiza.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ComboBoxStyleKisetsu
        '
        Me.ComboBoxStyleKisetsu.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.ComboBoxStyleKisetsu.FormattingEnabled = True
        Me.ComboBoxStyleKisetsu.Location = New System.Drawing.Point(116, 36)
        Me.ComboBoxStyleKisetsu.Name = "ComboBoxStyleKisetsu"
        Me.ComboBoxStyleKisetsu.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxStyleKisetsu.TabIndex = 24
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(3, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 12)
        Me.Label18.TabIndex = 23
        Me.Label18.Text = "・季節線"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(3, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(47, 12)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "・星座線"
        '
        'ComboBoxStyleSeiza
        '
        Me.ComboBoxStyleSeiza.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.ComboBoxStyleSeiza.FormattingEnabled = True
        Me.ComboBoxStyleSeiza.Location = New System.Drawing.Point(116, 12)
        Me.ComboBoxStyleSeiza.Name = "ComboBoxStyleSeiza"
        Me.ComboBoxStyleSeiza.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxStyleSeiza.TabIndex = 21
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.NumericUpDownSizeM)
        Me.GroupBox7.Controls.Add(Me.ComboBoxFontM)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.ComboBoxFontS)
        Me.GroupBox7.Controls.Add(Me.NumericUpDownSizeS)
        Me.GroupBox7.Controls.Add(Me.Label6)
        Me.GroupBox7.Controls.Add(Me.NumericUpDownSizeL)
        Me.GroupBox7.Controls.Add(Me.NumericUpDownSizeHoui)
        Me.GroupBox7.Controls.Add(Me.ComboBoxFontL)
        Me.GroupBox7.Controls.Add(Me.ComboBoxFontHoui)
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 121)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(216, 110)
        Me.GroupBox7.TabIndex = 19
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "表紙文字"
        '
        'NumericUpDownSizeM
        '
        Me.NumericUpDownSizeM.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownSizeM.Location = New System.Drawing.Point(77, 39)
        Me.NumericUpDownSizeM.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownSizeM.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownSizeM.Name = "NumericUpDownSizeM"
        Me.NumericUpDownSizeM.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDownSizeM.TabIndex = 29
        Me.NumericUpDownSizeM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownSizeM.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'ComboBoxFontM
        '
        Me.ComboBoxFontM.FormattingEnabled = True
        Me.ComboBoxFontM.Location = New System.Drawing.Point(115, 39)
        Me.ComboBoxFontM.Name = "ComboBoxFontM"
        Me.ComboBoxFontM.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxFontM.TabIndex = 28
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(3, 42)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 12)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "・観測地/年月"
        '
        'ComboBoxFontS
        '
        Me.ComboBoxFontS.FormattingEnabled = True
        Me.ComboBoxFontS.Location = New System.Drawing.Point(115, 62)
        Me.ComboBoxFontS.Name = "ComboBoxFontS"
        Me.ComboBoxFontS.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxFontS.TabIndex = 26
        '
        'NumericUpDownSizeS
        '
        Me.NumericUpDownSizeS.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownSizeS.Location = New System.Drawing.Point(77, 62)
        Me.NumericUpDownSizeS.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownSizeS.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownSizeS.Name = "NumericUpDownSizeS"
        Me.NumericUpDownSizeS.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDownSizeS.TabIndex = 25
        Me.NumericUpDownSizeS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownSizeS.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(3, 65)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 12)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "・位置/凡例"
        '
        'NumericUpDownSizeL
        '
        Me.NumericUpDownSizeL.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownSizeL.Location = New System.Drawing.Point(77, 85)
        Me.NumericUpDownSizeL.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownSizeL.Name = "NumericUpDownSizeL"
        Me.NumericUpDownSizeL.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDownSizeL.TabIndex = 21
        Me.NumericUpDownSizeL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownSizeL.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'NumericUpDownSizeHoui
        '
        Me.NumericUpDownSizeHoui.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownSizeHoui.Location = New System.Drawing.Point(77, 16)
        Me.NumericUpDownSizeHoui.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NumericUpDownSizeHoui.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownSizeHoui.Name = "NumericUpDownSizeHoui"
        Me.NumericUpDownSizeHoui.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDownSizeHoui.TabIndex = 20
        Me.NumericUpDownSizeHoui.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownSizeHoui.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'ComboBoxFontL
        '
        Me.ComboBoxFontL.FormattingEnabled = True
        Me.ComboBoxFontL.Location = New System.Drawing.Point(115, 85)
        Me.ComboBoxFontL.Name = "ComboBoxFontL"
        Me.ComboBoxFontL.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxFontL.TabIndex = 16
        '
        'ComboBoxFontHoui
        '
        Me.ComboBoxFontHoui.FormattingEnabled = True
        Me.ComboBoxFontHoui.Location = New System.Drawing.Point(115, 16)
        Me.ComboBoxFontHoui.Name = "ComboBoxFontHoui"
        Me.ComboBoxFontHoui.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxFontHoui.TabIndex = 15
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(3, 88)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 12)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "・挿入テキスト"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(3, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 12)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "・方位"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.NumericUpDownSizeMoon)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.ComboBoxFontMoon)
        Me.GroupBox6.Controls.Add(Me.NumericUpDownSizeKisetsu)
        Me.GroupBox6.Controls.Add(Me.NumericUpDownSizeKose)
        Me.GroupBox6.Controls.Add(Me.NumericUpDownSizeSeiza)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.ComboBoxFontSeiza)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.ComboBoxFontKose)
        Me.GroupBox6.Controls.Add(Me.ComboBoxFontKisetsu)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(216, 109)
        Me.GroupBox6.TabIndex = 18
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "星図文字"
        '
        'NumericUpDownSizeMoon
        '
        Me.NumericUpDownSizeMoon.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownSizeMoon.Location = New System.Drawing.Point(77, 84)
        Me.NumericUpDownSizeMoon.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownSizeMoon.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownSizeMoon.Name = "NumericUpDownSizeMoon"
        Me.NumericUpDownSizeMoon.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDownSizeMoon.TabIndex = 25
        Me.NumericUpDownSizeMoon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownSizeMoon.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(3, 87)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 12)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "・月惑星"
        '
        'ComboBoxFontMoon
        '
        Me.ComboBoxFontMoon.FormattingEnabled = True
        Me.ComboBoxFontMoon.Location = New System.Drawing.Point(115, 84)
        Me.ComboBoxFontMoon.Name = "ComboBoxFontMoon"
        Me.ComboBoxFontMoon.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxFontMoon.TabIndex = 21
        '
        'NumericUpDownSizeKisetsu
        '
        Me.NumericUpDownSizeKisetsu.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownSizeKisetsu.Location = New System.Drawing.Point(77, 61)
        Me.NumericUpDownSizeKisetsu.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownSizeKisetsu.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownSizeKisetsu.Name = "NumericUpDownSizeKisetsu"
        Me.NumericUpDownSizeKisetsu.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDownSizeKisetsu.TabIndex = 20
        Me.NumericUpDownSizeKisetsu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownSizeKisetsu.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'NumericUpDownSizeKose
        '
        Me.NumericUpDownSizeKose.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownSizeKose.Location = New System.Drawing.Point(77, 38)
        Me.NumericUpDownSizeKose.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownSizeKose.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownSizeKose.Name = "NumericUpDownSizeKose"
        Me.NumericUpDownSizeKose.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDownSizeKose.TabIndex = 19
        Me.NumericUpDownSizeKose.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownSizeKose.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'NumericUpDownSizeSeiza
        '
        Me.NumericUpDownSizeSeiza.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownSizeSeiza.Location = New System.Drawing.Point(77, 14)
        Me.NumericUpDownSizeSeiza.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownSizeSeiza.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownSizeSeiza.Name = "NumericUpDownSizeSeiza"
        Me.NumericUpDownSizeSeiza.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDownSizeSeiza.TabIndex = 18
        Me.NumericUpDownSizeSeiza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownSizeSeiza.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(3, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 12)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "・星座名"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(3, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 12)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "・季節線"
        '
        'ComboBoxFontSeiza
        '
        Me.ComboBoxFontSeiza.FormattingEnabled = True
        Me.ComboBoxFontSeiza.Location = New System.Drawing.Point(115, 14)
        Me.ComboBoxFontSeiza.Name = "ComboBoxFontSeiza"
        Me.ComboBoxFontSeiza.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxFontSeiza.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(3, 41)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 12)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "・恒星名"
        '
        'ComboBoxFontKose
        '
        Me.ComboBoxFontKose.FormattingEnabled = True
        Me.ComboBoxFontKose.Location = New System.Drawing.Point(115, 38)
        Me.ComboBoxFontKose.Name = "ComboBoxFontKose"
        Me.ComboBoxFontKose.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxFontKose.TabIndex = 11
        '
        'ComboBoxFontKisetsu
        '
        Me.ComboBoxFontKisetsu.FormattingEnabled = True
        Me.ComboBoxFontKisetsu.Location = New System.Drawing.Point(115, 61)
        Me.ComboBoxFontKisetsu.Name = "ComboBoxFontKisetsu"
        Me.ComboBoxFontKisetsu.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxFontKisetsu.TabIndex = 13
        '
        'TabPageShowColor
        '
        Me.TabPageShowColor.BackColor = System.Drawing.Color.Transparent
        Me.TabPageShowColor.Controls.Add(Me.GroupBox20)
        Me.TabPageShowColor.Controls.Add(Me.GroupBox15)
        Me.TabPageShowColor.Controls.Add(Me.GroupBox11)
        Me.TabPageShowColor.Controls.Add(Me.GroupBox10)
        Me.TabPageShowColor.Location = New System.Drawing.Point(4, 40)
        Me.TabPageShowColor.Name = "TabPageShowColor"
        Me.TabPageShowColor.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageShowColor.Size = New System.Drawing.Size(226, 492)
        Me.TabPageShowColor.TabIndex = 1
        Me.TabPageShowColor.Text = "天体・星図色"
        Me.TabPageShowColor.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.UserConColor2SpectrumM)
        Me.GroupBox20.Controls.Add(Me.UserConColor2SpectrumO)
        Me.GroupBox20.Controls.Add(Me.UserConColor2SpectrumK)
        Me.GroupBox20.Controls.Add(Me.UserConColor2SpectrumB)
        Me.GroupBox20.Controls.Add(Me.UserConColor2SpectrumG)
        Me.GroupBox20.Controls.Add(Me.UserConColor2SpectrumA)
        Me.GroupBox20.Controls.Add(Me.UserConColor2SpectrumF)
        Me.GroupBox20.Location = New System.Drawing.Point(3, 290)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(218, 99)
        Me.GroupBox20.TabIndex = 13
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "スペクトル型"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.UsrConColorMoonKage)
        Me.GroupBox15.Controls.Add(Me.UsrConColorSaturn)
        Me.GroupBox15.Controls.Add(Me.UsrConColorVenus)
        Me.GroupBox15.Controls.Add(Me.UsrConColorMars)
        Me.GroupBox15.Controls.Add(Me.UsrConColorMoon)
        Me.GroupBox15.Controls.Add(Me.UsrConColorJupiter)
        Me.GroupBox15.Location = New System.Drawing.Point(3, 147)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(218, 137)
        Me.GroupBox15.TabIndex = 3
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "惑星・月"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.UsrConColorAmanogawa)
        Me.GroupBox11.Controls.Add(Me.UsrConColorKose)
        Me.GroupBox11.Controls.Add(Me.GroupBox13)
        Me.GroupBox11.Location = New System.Drawing.Point(3, 86)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(218, 55)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "恒星"
        '
        'GroupBox13
        '
        Me.GroupBox13.Location = New System.Drawing.Point(8, 138)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(186, 60)
        Me.GroupBox13.TabIndex = 9
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "GroupBox13"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.UsrConColorWaku)
        Me.GroupBox10.Controls.Add(Me.UsrConColorSeizu)
        Me.GroupBox10.Controls.Add(Me.UsrConColorMado)
        Me.GroupBox10.Location = New System.Drawing.Point(3, 5)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(218, 75)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "全体"
        '
        'TabPageTextColor
        '
        Me.TabPageTextColor.Controls.Add(Me.GroupBox19)
        Me.TabPageTextColor.Controls.Add(Me.GroupBox17)
        Me.TabPageTextColor.Controls.Add(Me.GroupBox16)
        Me.TabPageTextColor.Controls.Add(Me.GroupBox14)
        Me.TabPageTextColor.Location = New System.Drawing.Point(4, 40)
        Me.TabPageTextColor.Name = "TabPageTextColor"
        Me.TabPageTextColor.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageTextColor.Size = New System.Drawing.Size(226, 492)
        Me.TabPageTextColor.TabIndex = 3
        Me.TabPageTextColor.Text = "文字・線色"
        Me.TabPageTextColor.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.UsrConColorGatsuNichi)
        Me.GroupBox19.Controls.Add(Me.UsrConColorJiFun)
        Me.GroupBox19.Location = New System.Drawing.Point(3, 212)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(217, 55)
        Me.GroupBox19.TabIndex = 6
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "目盛り文字"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.UsrConColorLineSekkeiSekii)
        Me.GroupBox17.Controls.Add(Me.UsrConColorLineSekido)
        Me.GroupBox17.Controls.Add(Me.UsrConColorLineKodo)
        Me.GroupBox17.Controls.Add(Me.UsrConColorLineKisetsu)
        Me.GroupBox17.Controls.Add(Me.UsrConColorLineSeiza)
        Me.GroupBox17.Location = New System.Drawing.Point(3, 273)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(217, 118)
        Me.GroupBox17.TabIndex = 5
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "星図線"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.UsrConColorS)
        Me.GroupBox16.Controls.Add(Me.UsrConColorM)
        Me.GroupBox16.Controls.Add(Me.UsrConColorL)
        Me.GroupBox16.Controls.Add(Me.UsrConColorHoui)
        Me.GroupBox16.Location = New System.Drawing.Point(3, 108)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(217, 98)
        Me.GroupBox16.TabIndex = 1
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "表紙文字"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.UsrConColorNameMoon)
        Me.GroupBox14.Controls.Add(Me.UsrConColorNameKisetsu)
        Me.GroupBox14.Controls.Add(Me.UsrConColorNameKose)
        Me.GroupBox14.Controls.Add(Me.UsrConColorNameSeiza)
        Me.GroupBox14.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(217, 96)
        Me.GroupBox14.TabIndex = 0
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "星図文字"
        '
        'TabPageOther
        '
        Me.TabPageOther.Controls.Add(Me.GroupBox21)
        Me.TabPageOther.Location = New System.Drawing.Point(4, 40)
        Me.TabPageOther.Name = "TabPageOther"
        Me.TabPageOther.Size = New System.Drawing.Size(226, 492)
        Me.TabPageOther.TabIndex = 5
        Me.TabPageOther.Text = "その他"
        Me.TabPageOther.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.CheckBoxKoseNum)
        Me.GroupBox21.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(220, 100)
        Me.GroupBox21.TabIndex = 12
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "その他"
        '
        'CheckBoxKoseNum
        '
        Me.CheckBoxKoseNum.AutoSize = True
        Me.CheckBoxKoseNum.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxKoseNum.Location = New System.Drawing.Point(10, 17)
        Me.CheckBoxKoseNum.Name = "CheckBoxKoseNum"
        Me.CheckBoxKoseNum.Size = New System.Drawing.Size(131, 16)
        Me.CheckBoxKoseNum.TabIndex = 12
        Me.CheckBoxKoseNum.Text = "恒星のHR番号を表示"
        Me.CheckBoxKoseNum.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ComboBoxMonth)
        Me.GroupBox1.Controls.Add(Me.ComboBoxYear)
        Me.GroupBox1.Controls.Add(Me.ComboBoxShi)
        Me.GroupBox1.Controls.Add(Me.ComboBoxKen)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 52)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(218, 70)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "観測地・観測年月"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(189, 44)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(24, 16)
        Me.Label26.TabIndex = 57
        Me.Label26.Text = "版"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(161, 44)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 16)
        Me.Label23.TabIndex = 34
        Me.Label23.Text = "月"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(87, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 16)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "年"
        '
        'ComboBoxMonth
        '
        Me.ComboBoxMonth.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.ComboBoxMonth.FormattingEnabled = True
        Me.ComboBoxMonth.Location = New System.Drawing.Point(111, 42)
        Me.ComboBoxMonth.Name = "ComboBoxMonth"
        Me.ComboBoxMonth.Size = New System.Drawing.Size(50, 21)
        Me.ComboBoxMonth.TabIndex = 32
        '
        'ComboBoxYear
        '
        Me.ComboBoxYear.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.ComboBoxYear.FormattingEnabled = True
        Me.ComboBoxYear.Location = New System.Drawing.Point(11, 42)
        Me.ComboBoxYear.Name = "ComboBoxYear"
        Me.ComboBoxYear.Size = New System.Drawing.Size(76, 21)
        Me.ComboBoxYear.TabIndex = 31
        '
        'ComboBoxShi
        '
        Me.ComboBoxShi.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.ComboBoxShi.FormattingEnabled = True
        Me.ComboBoxShi.Location = New System.Drawing.Point(101, 17)
        Me.ComboBoxShi.Name = "ComboBoxShi"
        Me.ComboBoxShi.Size = New System.Drawing.Size(103, 21)
        Me.ComboBoxShi.TabIndex = 30
        '
        'ComboBoxKen
        '
        Me.ComboBoxKen.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.ComboBoxKen.FormattingEnabled = True
        Me.ComboBoxKen.Location = New System.Drawing.Point(11, 17)
        Me.ComboBoxKen.Name = "ComboBoxKen"
        Me.ComboBoxKen.Size = New System.Drawing.Size(88, 21)
        Me.ComboBoxKen.TabIndex = 29
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.SystemColors.Control
        Me.ComboBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(275, 48)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(53, 20)
        Me.ComboBox1.TabIndex = 43
        '
        'Label1
        '
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(355, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(441, 12)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "1"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.ViewToolStripButton, Me.PrintToolStripButton, Me.toolStripSeparator6, Me.DrawToolStripButton, Me.LineToolStripButton, Me.TextToolStripButton, Me.UndoToolStripButton, Me.ClearToolStripButton, Me.toolStripSeparator7, Me.HelpToolStripButton, Me.ToolStripSeparator8})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 26)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(919, 25)
        Me.ToolStrip1.TabIndex = 45
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "新規作成(&N)"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "開く(&O)"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "保存(&S)"
        '
        'ViewToolStripButton
        '
        Me.ViewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ViewToolStripButton.Image = My.Resources.Resources.btn_view
        Me.ViewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ViewToolStripButton.Name = "ViewToolStripButton"
        Me.ViewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.ViewToolStripButton.Text = "プレビュー(&S)"
        Me.ViewToolStripButton.ToolTipText = "プレビュー(V)"
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton.Text = "印刷(&P)"
        '
        'toolStripSeparator6
        '
        Me.toolStripSeparator6.Name = "toolStripSeparator6"
        Me.toolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'DrawToolStripButton
        '
        Me.DrawToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DrawToolStripButton.Image = CType(resources.GetObject("DrawToolStripButton.Image"), System.Drawing.Image)
        Me.DrawToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DrawToolStripButton.Name = "DrawToolStripButton"
        Me.DrawToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.DrawToolStripButton.Text = "再描画"
        '
        'LineToolStripButton
        '
        Me.LineToolStripButton.CheckOnClick = True
        Me.LineToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.LineToolStripButton.Image = CType(resources.GetObject("LineToolStripButton.Image"), System.Drawing.Image)
        Me.LineToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LineToolStripButton.Name = "LineToolStripButton"
        Me.LineToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.LineToolStripButton.Text = "線の挿入"
        '
        'TextToolStripButton
        '
        Me.TextToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TextToolStripButton.Image = CType(resources.GetObject("TextToolStripButton.Image"), System.Drawing.Image)
        Me.TextToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TextToolStripButton.Name = "TextToolStripButton"
        Me.TextToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.TextToolStripButton.Text = "テキストの挿入"
        '
        'UndoToolStripButton
        '
        Me.UndoToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.UndoToolStripButton.Image = CType(resources.GetObject("UndoToolStripButton.Image"), System.Drawing.Image)
        Me.UndoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UndoToolStripButton.Name = "UndoToolStripButton"
        Me.UndoToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.UndoToolStripButton.Text = "取り消し"
        '
        'ClearToolStripButton
        '
        Me.ClearToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ClearToolStripButton.Image = CType(resources.GetObject("ClearToolStripButton.Image"), System.Drawing.Image)
        Me.ClearToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ClearToolStripButton.Name = "ClearToolStripButton"
        Me.ClearToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.ClearToolStripButton.Text = "挿入の消去"
        '
        'toolStripSeparator7
        '
        Me.toolStripSeparator7.Name = "toolStripSeparator7"
        Me.toolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "ヘルプ"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.編集EToolStripMenuItem, Me.ヘルプHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(919, 26)
        Me.MenuStrip1.TabIndex = 46
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.ToolStripSeparator9, Me.HtbmlEditToolStripMenuItem, Me.Htbmlファイル保存ToolStripMenuItem, Me.Htbmlファイルを閉じるToolStripMenuItem, Me.toolStripSeparator1, Me.PageSetToolStripMenuItem, Me.ViewToolStripMenuItem, Me.PrintToolStripMenuItem, Me.toolStripSeparator2, Me.eXitToolStripMenuItem})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(85, 22)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.NewToolStripMenuItem.Text = "新規作成(&N)"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.OpenToolStripMenuItem.Text = "開く(&O)"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
    End Sub

End Class
