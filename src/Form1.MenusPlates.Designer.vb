Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.SaveToolStripMenuItem.Text = "保存(&S)"
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(282, 6)
        Me.HtbmlEditToolStripMenuItem.Name = "HtbmlEditToolStripMenuItem"
        Me.HtbmlEditToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.HtbmlEditToolStripMenuItem.Text = "テキストファイルとして開く（hbml）"
        Me.Htbmlファイル保存ToolStripMenuItem.Name = "Htbmlファイル保存ToolStripMenuItem"
        Me.Htbmlファイル保存ToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.Htbmlファイル保存ToolStripMenuItem.Text = "テキストファイルの保存"
        Me.Htbmlファイルを閉じるToolStripMenuItem.Name = "Htbmlファイルを閉じるToolStripMenuItem"
        Me.Htbmlファイルを閉じるToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.Htbmlファイルを閉じるToolStripMenuItem.Text = "テキストファイルを閉じる"
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(282, 6)
        Me.PageSetToolStripMenuItem.Name = "PageSetToolStripMenuItem"
        Me.PageSetToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.PageSetToolStripMenuItem.Text = "ページ設定"
        Me.ViewToolStripMenuItem.Image = CType(resources.GetObject("ViewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ViewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.ViewToolStripMenuItem.Text = "印刷プレビュー(&V)"
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.PrintToolStripMenuItem.Text = "印刷(&P)"
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(282, 6)
        Me.eXitToolStripMenuItem.Name = "eXitToolStripMenuItem"
        Me.eXitToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.eXitToolStripMenuItem.Text = "終了(&X)"
        Me.編集EToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.ToolStripSeparator3, Me.MadoUserTextToolStripMenuItem, Me.MadoNanUserTextToolStripMenuItem, Me.ToolStripSeparator12, Me.TextToolStripMenuItem, Me.LineToolStripMenuItem, Me.ToolStripSeparator4, Me.DrawToolStripMenuItem, Me.ClearToolStripMenuItem})
        Me.編集EToolStripMenuItem.Name = "編集EToolStripMenuItem"
        Me.編集EToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.編集EToolStripMenuItem.Size = New System.Drawing.Size(61, 22)
        Me.編集EToolStripMenuItem.Text = "編集(&E)"
        Me.UndoToolStripMenuItem.Image = CType(resources.GetObject("UndoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.UndoToolStripMenuItem.Text = "取り消し(&U)"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(224, 6)
        Me.MadoUserTextToolStripMenuItem.Name = "MadoUserTextToolStripMenuItem"
        Me.MadoUserTextToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.MadoUserTextToolStripMenuItem.Text = "全天表紙窓テキスト挿入"
        Me.MadoNanUserTextToolStripMenuItem.Name = "MadoNanUserTextToolStripMenuItem"
        Me.MadoNanUserTextToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.MadoNanUserTextToolStripMenuItem.Text = "南天表紙窓テキスト挿入"
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(224, 6)
        Me.TextToolStripMenuItem.Image = CType(resources.GetObject("TextToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TextToolStripMenuItem.Name = "TextToolStripMenuItem"
        Me.TextToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.TextToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.TextToolStripMenuItem.Text = "テキスト挿入（&T）"
        Me.LineToolStripMenuItem.CheckOnClick = True
        Me.LineToolStripMenuItem.Image = CType(resources.GetObject("LineToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LineToolStripMenuItem.Name = "LineToolStripMenuItem"
        Me.LineToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.LineToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.LineToolStripMenuItem.Text = "直線の挿入(&K）"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(224, 6)
        Me.DrawToolStripMenuItem.Image = CType(resources.GetObject("DrawToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DrawToolStripMenuItem.Name = "DrawToolStripMenuItem"
        Me.DrawToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.DrawToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.DrawToolStripMenuItem.Text = "再描画(&V)"
        Me.ClearToolStripMenuItem.Image = CType(resources.GetObject("ClearToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ClearToolStripMenuItem.Name = "ClearToolStripMenuItem"
        Me.ClearToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.ClearToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ClearToolStripMenuItem.Text = "挿入の消去(&D)"
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.検索SToolStripMenuItem, Me.WebToolStripMenuItem, Me.DocToolStripMenuItem, Me.toolStripSeparator5, Me.AboutToolStripMenuItem})
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Size = New System.Drawing.Size(75, 22)
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
        Me.検索SToolStripMenuItem.Name = "検索SToolStripMenuItem"
        Me.検索SToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.検索SToolStripMenuItem.Text = "検索(&S)"
        Me.WebToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.WebToolStripMenuItem.Image = CType(resources.GetObject("WebToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WebToolStripMenuItem.Name = "WebToolStripMenuItem"
        Me.WebToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.WebToolStripMenuItem.Text = "星座早見のページ"
        Me.DocToolStripMenuItem.Name = "DocToolStripMenuItem"
        Me.DocToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.DocToolStripMenuItem.Text = "ドキュメントの表示"
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(187, 6)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.AboutToolStripMenuItem.Text = "バージョン情報(&A)..."
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(398, 298)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.Label7.AutoSize = True
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(245, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "表示"
        Me.ComboBoxFontNameOnBar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFontNameOnBar.FormattingEnabled = True
        Me.ComboBoxFontNameOnBar.Location = New System.Drawing.Point(322, 27)
        Me.ComboBoxFontNameOnBar.Name = "ComboBoxFontNameOnBar"
        Me.ComboBoxFontNameOnBar.Size = New System.Drawing.Size(91, 20)
        Me.ComboBoxFontNameOnBar.TabIndex = 48
        Me.ComboBoxLineStyleOnBar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLineStyleOnBar.FormattingEnabled = True
        Me.ComboBoxLineStyleOnBar.Location = New System.Drawing.Point(455, 27)
        Me.ComboBoxLineStyleOnBar.Name = "ComboBoxLineStyleOnBar"
        Me.ComboBoxLineStyleOnBar.Size = New System.Drawing.Size(80, 20)
        Me.ComboBoxLineStyleOnBar.TabIndex = 49
        Me.NumericUpDownFontSizeOnBar.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownFontSizeOnBar.Location = New System.Drawing.Point(412, 27)
        Me.NumericUpDownFontSizeOnBar.Margin = New System.Windows.Forms.Padding(0)
        Me.NumericUpDownFontSizeOnBar.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownFontSizeOnBar.Name = "NumericUpDownFontSizeOnBar"
        Me.NumericUpDownFontSizeOnBar.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDownFontSizeOnBar.TabIndex = 50
        Me.NumericUpDownFontSizeOnBar.Value = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDownLineWidthOnBar.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownLineWidthOnBar.Location = New System.Drawing.Point(534, 27)
        Me.NumericUpDownLineWidthOnBar.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NumericUpDownLineWidthOnBar.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownLineWidthOnBar.Name = "NumericUpDownLineWidthOnBar"
        Me.NumericUpDownLineWidthOnBar.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDownLineWidthOnBar.TabIndex = 51
        Me.NumericUpDownLineWidthOnBar.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 697)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip1.Size = New System.Drawing.Size(919, 23)
        Me.StatusStrip1.TabIndex = 55
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(92, 18)
        Me.ToolStripStatusLabel1.Text = "星座早見盤工房"
        Me.TabControlRight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControlRight.Controls.Add(Me.TabPageZenten)
        Me.TabControlRight.Controls.Add(Me.TabPageZenMado)
        Me.TabControlRight.Controls.Add(Me.TabPageNanten)
        Me.TabControlRight.Controls.Add(Me.TabPageNanMado)
        Me.TabControlRight.Controls.Add(Me.TabPageHtbml)
        Me.TabControlRight.Controls.Add(Me.TabPageHome)
        Me.TabControlRight.Controls.Add(Me.TabPageDoc)
        Me.TabControlRight.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.TabControlRight.Location = New System.Drawing.Point(244, 69)
        Me.TabControlRight.Name = "TabControlRight"
        Me.TabControlRight.SelectedIndex = 0
        Me.TabControlRight.Size = New System.Drawing.Size(675, 621)
        Me.TabControlRight.TabIndex = 56
        Me.TabPageZenten.Controls.Add(Me.PanelZenten)
        Me.TabPageZenten.Location = New System.Drawing.Point(4, 25)
        Me.TabPageZenten.Name = "TabPageZenten"
        Me.TabPageZenten.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageZenten.Size = New System.Drawing.Size(667, 592)
        Me.TabPageZenten.TabIndex = 0
        Me.TabPageZenten.Text = "全天星図"
        Me.TabPageZenten.UseVisualStyleBackColor = True
        Me.TabPageZenMado.Controls.Add(Me.PanelZentenMado)
        Me.TabPageZenMado.Location = New System.Drawing.Point(4, 25)
        Me.TabPageZenMado.Name = "TabPageZenMado"
        Me.TabPageZenMado.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageZenMado.Size = New System.Drawing.Size(667, 592)
        Me.TabPageZenMado.TabIndex = 1
        Me.TabPageZenMado.Text = "全天窓・表紙"
        Me.TabPageZenMado.UseVisualStyleBackColor = True
        Me.PanelZentenMado.AutoScroll = True
        Me.PanelZentenMado.AutoScrollMargin = New System.Drawing.Size(1, 1)
        Me.PanelZentenMado.BackColor = System.Drawing.Color.Gainsboro
        Me.PanelZentenMado.Controls.Add(Me.TextBox2)
        Me.PanelZentenMado.Controls.Add(Me.PictureBoxZentenMado)
        Me.PanelZentenMado.Controls.Add(Me.PanelZentenMadoKage)
        Me.PanelZentenMado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelZentenMado.Location = New System.Drawing.Point(3, 3)
        Me.PanelZentenMado.Name = "PanelZentenMado"
        Me.PanelZentenMado.Size = New System.Drawing.Size(661, 586)
        Me.PanelZentenMado.TabIndex = 37
        Me.TextBox2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Location = New System.Drawing.Point(93, 34)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(80, 22)
        Me.TextBox2.TabIndex = 9
        Me.PictureBoxZentenMado.BackColor = System.Drawing.Color.White
        Me.PictureBoxZentenMado.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBoxZentenMado.Location = New System.Drawing.Point(10, 10)
        Me.PictureBoxZentenMado.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBoxZentenMado.Name = "PictureBoxZentenMado"
        Me.PictureBoxZentenMado.Size = New System.Drawing.Size(182, 277)
        Me.PictureBoxZentenMado.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxZentenMado.TabIndex = 7
        Me.PictureBoxZentenMado.TabStop = False
        Me.PanelZentenMadoKage.BackColor = System.Drawing.Color.Silver
        Me.PanelZentenMadoKage.Location = New System.Drawing.Point(15, 15)
        Me.PanelZentenMadoKage.Name = "PanelZentenMadoKage"
        Me.PanelZentenMadoKage.Size = New System.Drawing.Size(189, 280)
        Me.PanelZentenMadoKage.TabIndex = 8
        Me.TabPageNanten.Controls.Add(Me.PanelNanten)
        Me.TabPageNanten.Location = New System.Drawing.Point(4, 25)
        Me.TabPageNanten.Name = "TabPageNanten"
        Me.TabPageNanten.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageNanten.Size = New System.Drawing.Size(667, 592)
        Me.TabPageNanten.TabIndex = 2
        Me.TabPageNanten.Text = "南天星図"
        Me.TabPageNanten.UseVisualStyleBackColor = True
        Me.PanelNanten.AutoScroll = True
        Me.PanelNanten.AutoScrollMargin = New System.Drawing.Size(1, 1)
        Me.PanelNanten.BackColor = System.Drawing.Color.Gainsboro
        Me.PanelNanten.Controls.Add(Me.TextBox3)
        Me.PanelNanten.Controls.Add(Me.PictureBoxNanten)
        Me.PanelNanten.Controls.Add(Me.PanelNantenKage)
        Me.PanelNanten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNanten.Location = New System.Drawing.Point(3, 3)
        Me.PanelNanten.Name = "PanelNanten"
        Me.PanelNanten.Size = New System.Drawing.Size(661, 586)
        Me.PanelNanten.TabIndex = 37
        Me.TextBox3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.TextBox3.Location = New System.Drawing.Point(20, 20)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(87, 22)
        Me.TextBox3.TabIndex = 10
        Me.PictureBoxNanten.BackColor = System.Drawing.Color.White
        Me.PictureBoxNanten.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBoxNanten.Location = New System.Drawing.Point(10, 10)
        Me.PictureBoxNanten.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBoxNanten.Name = "PictureBoxNanten"
        Me.PictureBoxNanten.Size = New System.Drawing.Size(146, 245)
        Me.PictureBoxNanten.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxNanten.TabIndex = 7
        Me.PictureBoxNanten.TabStop = False
        Me.PanelNantenKage.BackColor = System.Drawing.Color.Silver
        Me.PanelNantenKage.Location = New System.Drawing.Point(15, 15)
        Me.PanelNantenKage.Name = "PanelNantenKage"
        Me.PanelNantenKage.Size = New System.Drawing.Size(151, 244)
        Me.PanelNantenKage.TabIndex = 8
        Me.TabPageNanMado.Controls.Add(Me.PanelNantenMado)
        Me.TabPageNanMado.Location = New System.Drawing.Point(4, 25)
        Me.TabPageNanMado.Name = "TabPageNanMado"
        Me.TabPageNanMado.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageNanMado.Size = New System.Drawing.Size(667, 592)
        Me.TabPageNanMado.TabIndex = 3
        Me.TabPageNanMado.Text = "南天窓・表紙"
        Me.TabPageNanMado.UseVisualStyleBackColor = True
        Me.PanelNantenMado.AutoScroll = True
        Me.PanelNantenMado.AutoScrollMargin = New System.Drawing.Size(1, 1)
        Me.PanelNantenMado.BackColor = System.Drawing.Color.Gainsboro
        Me.PanelNantenMado.Controls.Add(Me.TextBox4)
        Me.PanelNantenMado.Controls.Add(Me.PictureBoxNantenMado)
        Me.PanelNantenMado.Controls.Add(Me.PanelNantenMadoKage)
        Me.PanelNantenMado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNantenMado.Location = New System.Drawing.Point(3, 3)
        Me.PanelNantenMado.Name = "PanelNantenMado"
        Me.PanelNantenMado.Size = New System.Drawing.Size(661, 586)
        Me.PanelNantenMado.TabIndex = 37
        Me.TextBox4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.TextBox4.Location = New System.Drawing.Point(88, 23)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(85, 22)
        Me.TextBox4.TabIndex = 10
        Me.PictureBoxNantenMado.BackColor = System.Drawing.Color.White
        Me.PictureBoxNantenMado.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBoxNantenMado.Location = New System.Drawing.Point(10, 10)
        Me.PictureBoxNantenMado.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBoxNantenMado.Name = "PictureBoxNantenMado"
        Me.PictureBoxNantenMado.Size = New System.Drawing.Size(191, 305)
        Me.PictureBoxNantenMado.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxNantenMado.TabIndex = 7
        Me.PictureBoxNantenMado.TabStop = False
        Me.PanelNantenMadoKage.BackColor = System.Drawing.Color.Silver
        Me.PanelNantenMadoKage.Location = New System.Drawing.Point(15, 15)
        Me.PanelNantenMadoKage.Name = "PanelNantenMadoKage"
        Me.PanelNantenMadoKage.Size = New System.Drawing.Size(211, 324)
        Me.PanelNantenMadoKage.TabIndex = 8
        Me.TabPageHtbml.Controls.Add(Me.ToolStrip3)
        Me.TabPageHtbml.Controls.Add(Me.TextBoxEditHtbml)
        Me.TabPageHtbml.Location = New System.Drawing.Point(4, 25)
        Me.TabPageHtbml.Name = "TabPageHtbml"
        Me.TabPageHtbml.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageHtbml.Size = New System.Drawing.Size(667, 592)
        Me.TabPageHtbml.TabIndex = 4
        Me.TabPageHtbml.Text = "hbml編集"
        Me.TabPageHtbml.UseVisualStyleBackColor = True
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonNw, Me.ToolStripButtonOp, Me.ToolStripButtonSv, Me.ToolStripSeparator14, Me.ToolStripButtonTbCl})
        Me.ToolStrip3.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(661, 25)
        Me.ToolStrip3.TabIndex = 46
        Me.ToolStrip3.Text = "ToolStrip4"
        Me.ToolStripButtonNw.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonNw.Image = CType(resources.GetObject("ToolStripButtonNw.Image"), System.Drawing.Image)
        Me.ToolStripButtonNw.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonNw.Name = "ToolStripButtonNw"
        Me.ToolStripButtonNw.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonNw.Text = "新規"
        Me.ToolStripButtonOp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonOp.Image = CType(resources.GetObject("ToolStripButtonOp.Image"), System.Drawing.Image)
        Me.ToolStripButtonOp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonOp.Name = "ToolStripButtonOp"
        Me.ToolStripButtonOp.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonOp.Text = "開く"
        Me.ToolStripButtonSv.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSv.Image = CType(resources.GetObject("ToolStripButtonSv.Image"), System.Drawing.Image)
        Me.ToolStripButtonSv.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSv.Name = "ToolStripButtonSv"
        Me.ToolStripButtonSv.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonSv.Text = "保存"
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripButtonTbCl.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonTbCl.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonTbCl.Image = CType(resources.GetObject("ToolStripButtonTbCl.Image"), System.Drawing.Image)
        Me.ToolStripButtonTbCl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTbCl.Name = "ToolStripButtonTbCl"
        Me.ToolStripButtonTbCl.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonTbCl.Text = "閉じる"
        Me.TextBoxEditHtbml.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TextBoxEditHtbml.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.TextBoxEditHtbml.Location = New System.Drawing.Point(0, 31)
        Me.TextBoxEditHtbml.Multiline = True
        Me.TextBoxEditHtbml.Name = "TextBoxEditHtbml"
        Me.TextBoxEditHtbml.Size = New System.Drawing.Size(671, 562)
        Me.TextBoxEditHtbml.TabIndex = 11
        Me.TabPageHome.Controls.Add(Me.ToolStrip2)
        Me.TabPageHome.Controls.Add(Me.WebBrowser1)
        Me.TabPageHome.Location = New System.Drawing.Point(4, 25)
        Me.TabPageHome.Name = "TabPageHome"
        Me.TabPageHome.Size = New System.Drawing.Size(667, 592)
        Me.TabPageHome.TabIndex = 5
        Me.TabPageHome.Text = "サポートページ"
        Me.TabPageHome.UseVisualStyleBackColor = True
        Me.ToolStrip2.CanOverflow = False
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonBk, Me.ToolStripButtonFw, Me.ToolStripButtonRl, Me.ToolStripButtonSt, Me.ToolStripButtonHm, Me.ToolStripSeparator10, Me.ToolStripLabel1, Me.ToolStripTextBoxAd, Me.ToolStripButtonGo, Me.ToolStripSeparator11, Me.ToolStripButtonCl})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(667, 25)
        Me.ToolStrip2.TabIndex = 14
        Me.ToolStrip2.Text = "ToolStrip2"
        Me.ToolStripButtonBk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonBk.Image = CType(resources.GetObject("ToolStripButtonBk.Image"), System.Drawing.Image)
        Me.ToolStripButtonBk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonBk.Name = "ToolStripButtonBk"
        Me.ToolStripButtonBk.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonBk.Text = "戻る"
        Me.ToolStripButtonFw.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonFw.Image = CType(resources.GetObject("ToolStripButtonFw.Image"), System.Drawing.Image)
        Me.ToolStripButtonFw.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFw.Name = "ToolStripButtonFw"
        Me.ToolStripButtonFw.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFw.Text = "進む"
        Me.ToolStripButtonRl.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonRl.Image = CType(resources.GetObject("ToolStripButtonRl.Image"), System.Drawing.Image)
        Me.ToolStripButtonRl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRl.Name = "ToolStripButtonRl"
        Me.ToolStripButtonRl.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonRl.Text = "更新"
        Me.ToolStripButtonSt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSt.Image = CType(resources.GetObject("ToolStripButtonSt.Image"), System.Drawing.Image)
        Me.ToolStripButtonSt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSt.Name = "ToolStripButtonSt"
        Me.ToolStripButtonSt.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonSt.Text = "中止"
        Me.ToolStripButtonHm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonHm.Image = CType(resources.GetObject("ToolStripButtonHm.Image"), System.Drawing.Image)
        Me.ToolStripButtonHm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonHm.Name = "ToolStripButtonHm"
        Me.ToolStripButtonHm.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonHm.Text = "ホーム"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(56, 22)
        Me.ToolStripLabel1.Text = "アドレス"
        Me.ToolStripTextBoxAd.Name = "ToolStripTextBoxAd"
        Me.ToolStripTextBoxAd.Size = New System.Drawing.Size(300, 25)
        Me.ToolStripButtonGo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonGo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonGo.Name = "ToolStripButtonGo"
        Me.ToolStripButtonGo.Size = New System.Drawing.Size(26, 22)
        Me.ToolStripButtonGo.Text = "go"
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripButtonCl.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonCl.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonCl.Image = CType(resources.GetObject("ToolStripButtonCl.Image"), System.Drawing.Image)
        Me.ToolStripButtonCl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonCl.Name = "ToolStripButtonCl"
        Me.ToolStripButtonCl.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonCl.Text = "閉じる"
        Me.WebBrowser1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 28)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(674, 565)
        Me.WebBrowser1.TabIndex = 13
        Me.TabPageDoc.Controls.Add(Me.ToolStrip6)
        Me.TabPageDoc.Controls.Add(Me.TextBoxDoc)
        Me.TabPageDoc.Location = New System.Drawing.Point(4, 25)
        Me.TabPageDoc.Name = "TabPageDoc"
        Me.TabPageDoc.Size = New System.Drawing.Size(667, 592)
        Me.TabPageDoc.TabIndex = 6
        Me.TabPageDoc.Text = "ドキュメント"
        Me.TabPageDoc.UseVisualStyleBackColor = True
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonDocClose})
        Me.ToolStrip6.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip6.Size = New System.Drawing.Size(667, 25)
        Me.ToolStrip6.TabIndex = 1
        Me.ToolStrip6.Text = "ToolStrip6"
        Me.ToolStripButtonDocClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonDocClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonDocClose.Image = CType(resources.GetObject("ToolStripButtonDocClose.Image"), System.Drawing.Image)
        Me.ToolStripButtonDocClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonDocClose.Name = "ToolStripButtonDocClose"
        Me.ToolStripButtonDocClose.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonDocClose.Text = "ToolStripButton12"
        Me.TextBoxDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TextBoxDoc.BackColor = System.Drawing.Color.White
        Me.TextBoxDoc.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.TextBoxDoc.Location = New System.Drawing.Point(0, 25)
        Me.TextBoxDoc.Multiline = True
        Me.TextBoxDoc.Name = "TextBoxDoc"
        Me.TextBoxDoc.ReadOnly = True
        Me.TextBoxDoc.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBoxDoc.Size = New System.Drawing.Size(674, 565)
        Me.TextBoxDoc.TabIndex = 0
        Me.TabPage11.Controls.Add(Me.Panel9)
        Me.TabPage11.Location = New System.Drawing.Point(4, 21)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(556, 569)
        Me.TabPage11.TabIndex = 0
        Me.TabPage11.Text = "全天星図"
        Me.TabPage11.UseVisualStyleBackColor = True
        Me.Panel9.AutoScroll = True
        Me.Panel9.AutoScrollMargin = New System.Drawing.Size(1, 1)
        Me.Panel9.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel9.Controls.Add(Me.TextBox5)
        Me.Panel9.Controls.Add(Me.PictureBox5)
        Me.Panel9.Controls.Add(Me.Panel10)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(3, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(550, 563)
        Me.Panel9.TabIndex = 36
        Me.TextBox5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.TextBox5.Location = New System.Drawing.Point(200, 21)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(13, 22)
        Me.TextBox5.TabIndex = 11
        Me.PictureBox5.BackColor = System.Drawing.Color.White
        Me.PictureBox5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox5.Location = New System.Drawing.Point(10, 10)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(216, 261)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 7
        Me.PictureBox5.TabStop = False
        Me.Panel10.BackColor = System.Drawing.Color.Silver
        Me.Panel10.Location = New System.Drawing.Point(15, 15)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(225, 272)
        Me.Panel10.TabIndex = 8
        Me.TabPage12.Controls.Add(Me.Panel11)
        Me.TabPage12.Location = New System.Drawing.Point(4, 21)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(556, 569)
        Me.TabPage12.TabIndex = 1
        Me.TabPage12.Text = "全天表紙窓"
        Me.TabPage12.UseVisualStyleBackColor = True
        Me.Panel11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel11.AutoScroll = True
        Me.Panel11.AutoScrollMargin = New System.Drawing.Size(1, 1)
        Me.Panel11.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel11.Controls.Add(Me.TextBox6)
        Me.Panel11.Controls.Add(Me.PictureBox6)
        Me.Panel11.Controls.Add(Me.Panel12)
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(556, 569)
        Me.Panel11.TabIndex = 37
        Me.TextBox6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Location = New System.Drawing.Point(41, 25)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(0)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(80, 19)
        Me.TextBox6.TabIndex = 9
        Me.PictureBox6.BackColor = System.Drawing.Color.White
        Me.PictureBox6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox6.Location = New System.Drawing.Point(10, 10)
        Me.PictureBox6.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(182, 277)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 7
        Me.PictureBox6.TabStop = False
        Me.Panel12.BackColor = System.Drawing.Color.Silver
        Me.Panel12.Location = New System.Drawing.Point(15, 15)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(189, 280)
        Me.Panel12.TabIndex = 8
        Me.TabPage13.Controls.Add(Me.Panel13)
        Me.TabPage13.Location = New System.Drawing.Point(4, 21)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(556, 569)
        Me.TabPage13.TabIndex = 2
        Me.TabPage13.Text = "南天星図"
        Me.TabPage13.UseVisualStyleBackColor = True
        Me.Panel13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel13.AutoScroll = True
        Me.Panel13.AutoScrollMargin = New System.Drawing.Size(1, 1)
        Me.Panel13.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel13.Controls.Add(Me.TextBox7)
        Me.Panel13.Controls.Add(Me.PictureBox7)
        Me.Panel13.Controls.Add(Me.Panel14)
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(556, 569)
        Me.Panel13.TabIndex = 37
        Me.TextBox7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.TextBox7.Location = New System.Drawing.Point(20, 20)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(87, 22)
        Me.TextBox7.TabIndex = 10
        Me.PictureBox7.BackColor = System.Drawing.Color.White
        Me.PictureBox7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox7.Location = New System.Drawing.Point(10, 10)
        Me.PictureBox7.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(146, 245)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 7
        Me.PictureBox7.TabStop = False
        Me.Panel14.BackColor = System.Drawing.Color.Silver
        Me.Panel14.Location = New System.Drawing.Point(15, 15)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(151, 244)
        Me.Panel14.TabIndex = 8
        Me.TabPage14.Controls.Add(Me.Panel15)
        Me.TabPage14.Location = New System.Drawing.Point(4, 21)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(556, 569)
        Me.TabPage14.TabIndex = 3
        Me.TabPage14.Text = "南天表紙窓"
        Me.TabPage14.UseVisualStyleBackColor = True
        Me.Panel15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel15.AutoScroll = True
        Me.Panel15.AutoScrollMargin = New System.Drawing.Size(1, 1)
        Me.Panel15.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel15.Controls.Add(Me.TextBox8)
        Me.Panel15.Controls.Add(Me.PictureBox8)
        Me.Panel15.Controls.Add(Me.Panel16)
        Me.Panel15.Location = New System.Drawing.Point(0, 0)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(556, 571)
        Me.Panel15.TabIndex = 37
        Me.TextBox8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.TextBox8.Location = New System.Drawing.Point(88, 23)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(85, 22)
        Me.TextBox8.TabIndex = 10
        Me.PictureBox8.BackColor = System.Drawing.Color.White
        Me.PictureBox8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox8.Location = New System.Drawing.Point(10, 10)
        Me.PictureBox8.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(191, 305)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox8.TabIndex = 7
        Me.PictureBox8.TabStop = False
        Me.Panel16.BackColor = System.Drawing.Color.Silver
        Me.Panel16.Location = New System.Drawing.Point(15, 15)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(211, 324)
        Me.Panel16.TabIndex = 8
        Me.TabPage15.Controls.Add(Me.ToolStrip4)
        Me.TabPage15.Controls.Add(Me.TextBox9)
        Me.TabPage15.Location = New System.Drawing.Point(4, 21)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage15.Size = New System.Drawing.Size(556, 569)
        Me.TabPage15.TabIndex = 4
        Me.TabPage15.Text = "hbml編集"
        Me.TabPage15.UseVisualStyleBackColor = True
        Me.ToolStrip4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator13, Me.ToolStripButton4})
        Me.ToolStrip4.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(550, 25)
        Me.ToolStrip4.TabIndex = 46
        Me.ToolStrip4.Text = "ToolStrip4"
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "新規"
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "開く"
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "保存"
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripButton4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "閉じる"
        Me.TextBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TextBox9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.TextBox9.Location = New System.Drawing.Point(0, 31)
        Me.TextBox9.Multiline = True
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(559, 538)
        Me.TextBox9.TabIndex = 11
        Me.TabPage16.Controls.Add(Me.ToolStrip5)
        Me.TabPage16.Controls.Add(Me.WebBrowser2)
        Me.TabPage16.Location = New System.Drawing.Point(4, 21)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(556, 569)
        Me.TabPage16.TabIndex = 5
        Me.TabPage16.Text = "サポートページ"
        Me.TabPage16.UseVisualStyleBackColor = True
        Me.ToolStrip5.CanOverflow = False
        Me.ToolStrip5.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolStripSeparator15, Me.ToolStripLabel2, Me.ToolStripTextBox1, Me.ToolStripButton10, Me.ToolStripSeparator16, Me.ToolStripButton11})
        Me.ToolStrip5.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip5.Name = "ToolStrip5"
    End Sub
End Class
