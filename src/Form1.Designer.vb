Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ： 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBoxZenten = New System.Windows.Forms.PictureBox
        Me.PanelZenten = New System.Windows.Forms.Panel
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.PanelZentenKage = New System.Windows.Forms.Panel
        Me.TabControlLeft = New System.Windows.Forms.TabControl
        Me.TabPageShow = New System.Windows.Forms.TabPage
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.CheckBoxKoseMug = New System.Windows.Forms.CheckBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.NumericUpDownWidthWakuse = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownWidthMoon = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownWidthKose = New System.Windows.Forms.NumericUpDown
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.CheckBoxKodo = New System.Windows.Forms.CheckBox
        Me.CheckBoxSekido = New System.Windows.Forms.CheckBox
        Me.CheckBoxSekkei = New System.Windows.Forms.CheckBox
        Me.CheckBoxSekii = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.CheckBoxMoonFillKage = New System.Windows.Forms.CheckBox
        Me.CheckBoxMoonFill = New System.Windows.Forms.CheckBox
        Me.CheckBoxMoon = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.CheckBoxSaturn = New System.Windows.Forms.CheckBox
        Me.CheckBoxJupiter = New System.Windows.Forms.CheckBox
        Me.CheckBoxMars = New System.Windows.Forms.CheckBox
        Me.CheckBoxVenus = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CheckBoxMessier = New System.Windows.Forms.CheckBox
        Me.CheckBoxSpectrum = New System.Windows.Forms.CheckBox
        Me.NumericUpDownAmanogawaMitsudo = New System.Windows.Forms.NumericUpDown
        Me.CheckBoxKosemei = New System.Windows.Forms.CheckBox
        Me.CheckBoxKisetsumei = New System.Windows.Forms.CheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.NumericUpDownTokyu = New System.Windows.Forms.NumericUpDown
        Me.CheckBoxAmanogawa = New System.Windows.Forms.CheckBox
        Me.CheckBoxKoseFill = New System.Windows.Forms.CheckBox
        Me.CheckBoxKisetsu = New System.Windows.Forms.CheckBox
        Me.CheckBoxSeizamei = New System.Windows.Forms.CheckBox
        Me.CheckBoxSeizaSen = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.NumericUpDownWakuWidth = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownSeiyaR = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboBoxSeiya = New System.Windows.Forms.ComboBox
        Me.TabPagePlanet = New System.Windows.Forms.TabPage
        Me.GroupBoxPlanet = New System.Windows.Forms.GroupBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.CheckBoxStn13 = New System.Windows.Forms.CheckBox
        Me.CheckBoxJpt13 = New System.Windows.Forms.CheckBox
        Me.CheckBoxVns13 = New System.Windows.Forms.CheckBox
        Me.CheckBoxMrs13 = New System.Windows.Forms.CheckBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.CheckBoxStn12 = New System.Windows.Forms.CheckBox
        Me.CheckBoxStn11 = New System.Windows.Forms.CheckBox
        Me.CheckBoxStn10 = New System.Windows.Forms.CheckBox
        Me.CheckBoxStn9 = New System.Windows.Forms.CheckBox
        Me.CheckBoxStn8 = New System.Windows.Forms.CheckBox
        Me.CheckBoxStn7 = New System.Windows.Forms.CheckBox
        Me.CheckBoxStn6 = New System.Windows.Forms.CheckBox
        Me.CheckBoxStn5 = New System.Windows.Forms.CheckBox
        Me.CheckBoxStn4 = New System.Windows.Forms.CheckBox
        Me.CheckBoxStn3 = New System.Windows.Forms.CheckBox
        Me.CheckBoxStn2 = New System.Windows.Forms.CheckBox
        Me.CheckBoxStn1 = New System.Windows.Forms.CheckBox
        Me.LabelStn = New System.Windows.Forms.Label
        Me.CheckBoxJpt12 = New System.Windows.Forms.CheckBox
        Me.CheckBoxJpt11 = New System.Windows.Forms.CheckBox
        Me.CheckBoxJpt10 = New System.Windows.Forms.CheckBox
        Me.CheckBoxJpt9 = New System.Windows.Forms.CheckBox
        Me.CheckBoxJpt8 = New System.Windows.Forms.CheckBox
        Me.CheckBoxJpt7 = New System.Windows.Forms.CheckBox
        Me.CheckBoxJpt6 = New System.Windows.Forms.CheckBox
        Me.CheckBoxJpt5 = New System.Windows.Forms.CheckBox
        Me.CheckBoxJpt4 = New System.Windows.Forms.CheckBox
        Me.CheckBoxJpt3 = New System.Windows.Forms.CheckBox
        Me.CheckBoxJpt2 = New System.Windows.Forms.CheckBox
        Me.CheckBoxJpt1 = New System.Windows.Forms.CheckBox
        Me.LabelJpt = New System.Windows.Forms.Label
        Me.CheckBoxVns12 = New System.Windows.Forms.CheckBox
        Me.CheckBoxVns11 = New System.Windows.Forms.CheckBox
        Me.CheckBoxVns10 = New System.Windows.Forms.CheckBox
        Me.CheckBoxVns9 = New System.Windows.Forms.CheckBox
        Me.CheckBoxVns8 = New System.Windows.Forms.CheckBox
        Me.CheckBoxVns7 = New System.Windows.Forms.CheckBox
        Me.CheckBoxVns6 = New System.Windows.Forms.CheckBox
        Me.CheckBoxVns5 = New System.Windows.Forms.CheckBox
        Me.CheckBoxVns4 = New System.Windows.Forms.CheckBox
        Me.CheckBoxVns3 = New System.Windows.Forms.CheckBox
        Me.CheckBoxVns2 = New System.Windows.Forms.CheckBox
        Me.CheckBoxVns1 = New System.Windows.Forms.CheckBox
        Me.LabelVns = New System.Windows.Forms.Label
        Me.CheckBoxMrs12 = New System.Windows.Forms.CheckBox
        Me.CheckBoxMrs11 = New System.Windows.Forms.CheckBox
        Me.CheckBoxMrs10 = New System.Windows.Forms.CheckBox
        Me.CheckBoxMrs9 = New System.Windows.Forms.CheckBox
        Me.CheckBoxMrs8 = New System.Windows.Forms.CheckBox
        Me.CheckBoxMrs7 = New System.Windows.Forms.CheckBox
        Me.CheckBoxMrs6 = New System.Windows.Forms.CheckBox
        Me.CheckBoxMrs5 = New System.Windows.Forms.CheckBox
        Me.CheckBoxMrs4 = New System.Windows.Forms.CheckBox
        Me.CheckBoxMrs3 = New System.Windows.Forms.CheckBox
        Me.CheckBoxMrs2 = New System.Windows.Forms.CheckBox
        Me.CheckBoxMrs1 = New System.Windows.Forms.CheckBox
        Me.LabelMrs = New System.Windows.Forms.Label
        Me.TabPageText = New System.Windows.Forms.TabPage
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.NumericUpDownSizeFun = New System.Windows.Forms.NumericUpDown
        Me.ComboBoxFontFun = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.NumericUpDownSizeNichi = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownSizeGatsu = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownSizeJi = New System.Windows.Forms.NumericUpDown
        Me.ComboBoxFontNichi = New System.Windows.Forms.ComboBox
        Me.ComboBoxFontGatsu = New System.Windows.Forms.ComboBox
        Me.ComboBoxFontJi = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.ComboBoxStyleSekkeiSekii = New System.Windows.Forms.ComboBox
        Me.NumericUpDownWidthSekkeiSekii = New System.Windows.Forms.NumericUpDown
        Me.Label24 = New System.Windows.Forms.Label
        Me.ComboBoxStyleSekido = New System.Windows.Forms.ComboBox
        Me.NumericUpDownWidthSekido = New System.Windows.Forms.NumericUpDown
        Me.Label19 = New System.Windows.Forms.Label
        Me.ComboBoxStyleKodo = New System.Windows.Forms.ComboBox
        Me.NumericUpDownWidthKodo = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.NumericUpDownWidthKisetsu = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownWidthSeiza = New System.Windows.Forms.NumericUpDown
        Me.ComboBoxStyleKisetsu = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.ComboBoxStyleSeiza = New System.Windows.Forms.ComboBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.NumericUpDownSizeM = New System.Windows.Forms.NumericUpDown
        Me.ComboBoxFontM = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ComboBoxFontS = New System.Windows.Forms.ComboBox
        Me.NumericUpDownSizeS = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.NumericUpDownSizeL = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownSizeHoui = New System.Windows.Forms.NumericUpDown
        Me.ComboBoxFontL = New System.Windows.Forms.ComboBox
        Me.ComboBoxFontHoui = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.NumericUpDownSizeMoon = New System.Windows.Forms.NumericUpDown
        Me.Label17 = New System.Windows.Forms.Label
        Me.ComboBoxFontMoon = New System.Windows.Forms.ComboBox
        Me.NumericUpDownSizeKisetsu = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownSizeKose = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownSizeSeiza = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.ComboBoxFontSeiza = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.ComboBoxFontKose = New System.Windows.Forms.ComboBox
        Me.ComboBoxFontKisetsu = New System.Windows.Forms.ComboBox
        Me.TabPageShowColor = New System.Windows.Forms.TabPage
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.TabPageTextColor = New System.Windows.Forms.TabPage
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.TabPageOther = New System.Windows.Forms.TabPage
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.CheckBoxKoseNum = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBoxMonth = New System.Windows.Forms.ComboBox
        Me.ComboBoxYear = New System.Windows.Forms.ComboBox
        Me.ComboBoxShi = New System.Windows.Forms.ComboBox
        Me.ComboBoxKen = New System.Windows.Forms.ComboBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ViewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.DrawToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.LineToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.TextToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.UndoToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ClearToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.HtbmlEditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Htbmlファイル保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Htbmlファイルを閉じるToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.PageSetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.eXitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.編集EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MadoUserTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MadoNanUserTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.TextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.DrawToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.検索SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DocToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboBoxFontNameOnBar = New System.Windows.Forms.ComboBox
        Me.ComboBoxLineStyleOnBar = New System.Windows.Forms.ComboBox
        Me.NumericUpDownFontSizeOnBar = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownLineWidthOnBar = New System.Windows.Forms.NumericUpDown
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TabControlRight = New System.Windows.Forms.TabControl
        Me.TabPageZenten = New System.Windows.Forms.TabPage
        Me.TabPageZenMado = New System.Windows.Forms.TabPage
        Me.PanelZentenMado = New System.Windows.Forms.Panel
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.PictureBoxZentenMado = New System.Windows.Forms.PictureBox
        Me.PanelZentenMadoKage = New System.Windows.Forms.Panel
        Me.TabPageNanten = New System.Windows.Forms.TabPage
        Me.PanelNanten = New System.Windows.Forms.Panel
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.PictureBoxNanten = New System.Windows.Forms.PictureBox
        Me.PanelNantenKage = New System.Windows.Forms.Panel
        Me.TabPageNanMado = New System.Windows.Forms.TabPage
        Me.PanelNantenMado = New System.Windows.Forms.Panel
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.PictureBoxNantenMado = New System.Windows.Forms.PictureBox
        Me.PanelNantenMadoKage = New System.Windows.Forms.Panel
        Me.TabPageHtbml = New System.Windows.Forms.TabPage
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButtonNw = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonOp = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonSv = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonTbCl = New System.Windows.Forms.ToolStripButton
        Me.TextBoxEditHtbml = New System.Windows.Forms.TextBox
        Me.TabPageHome = New System.Windows.Forms.TabPage
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButtonBk = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonFw = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonRl = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonSt = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonHm = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTextBoxAd = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripButtonGo = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonCl = New System.Windows.Forms.ToolStripButton
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.TabPageDoc = New System.Windows.Forms.TabPage
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButtonDocClose = New System.Windows.Forms.ToolStripButton
        Me.TextBoxDoc = New System.Windows.Forms.TextBox
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.TabPage14 = New System.Windows.Forms.TabPage
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.TabPage15 = New System.Windows.Forms.TabPage
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TabPage16 = New System.Windows.Forms.TabPage
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.WebBrowser2 = New System.Windows.Forms.WebBrowser
        Me.TextBoxFilename = New System.Windows.Forms.TextBox
        Me.UsrOdCombo1 = New alratra.UsrOdCombo
        Me.UserConColor2SpectrumM = New alratra.UsrConColor2
        Me.UserConColor2SpectrumO = New alratra.UsrConColor2
        Me.UserConColor2SpectrumK = New alratra.UsrConColor2
        Me.UserConColor2SpectrumB = New alratra.UsrConColor2
        Me.UserConColor2SpectrumG = New alratra.UsrConColor2
        Me.UserConColor2SpectrumA = New alratra.UsrConColor2
        Me.UserConColor2SpectrumF = New alratra.UsrConColor2
        Me.UsrConColorMoonKage = New alratra.UsrConColor
        Me.UsrConColorSaturn = New alratra.UsrConColor
        Me.UsrConColorVenus = New alratra.UsrConColor
        Me.UsrConColorMars = New alratra.UsrConColor
        Me.UsrConColorMoon = New alratra.UsrConColor
        Me.UsrConColorJupiter = New alratra.UsrConColor
        Me.UsrConColorAmanogawa = New alratra.UsrConColor
        Me.UsrConColorKose = New alratra.UsrConColor
        Me.UsrConColorWaku = New alratra.UsrConColor
        Me.UsrConColorSeizu = New alratra.UsrConColor
        Me.UsrConColorMado = New alratra.UsrConColor
        Me.UsrConColorGatsuNichi = New alratra.UsrConColor
        Me.UsrConColorJiFun = New alratra.UsrConColor
        Me.UsrConColorLineSekkeiSekii = New alratra.UsrConColor
        Me.UsrConColorLineSekido = New alratra.UsrConColor
        Me.UsrConColorLineKodo = New alratra.UsrConColor
        Me.UsrConColorLineKisetsu = New alratra.UsrConColor
        Me.UsrConColorLineSeiza = New alratra.UsrConColor
        Me.UsrConColorS = New alratra.UsrConColor
        Me.UsrConColorM = New alratra.UsrConColor
        Me.UsrConColorL = New alratra.UsrConColor
        Me.UsrConColorHoui = New alratra.UsrConColor
        Me.UsrConColorNameMoon = New alratra.UsrConColor
        Me.UsrConColorNameKisetsu = New alratra.UsrConColor
        Me.UsrConColorNameKose = New alratra.UsrConColor
        Me.UsrConColorNameSeiza = New alratra.UsrConColor
        CType(Me.PictureBoxZenten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelZenten.SuspendLayout()
        Me.TabControlLeft.SuspendLayout()
        Me.TabPageShow.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.NumericUpDownWidthWakuse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownWidthMoon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownWidthKose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumericUpDownAmanogawaMitsudo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownTokyu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NumericUpDownWakuWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSeiyaR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePlanet.SuspendLayout()
        Me.GroupBoxPlanet.SuspendLayout()
        Me.TabPageText.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        CType(Me.NumericUpDownSizeFun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSizeNichi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSizeGatsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSizeJi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        CType(Me.NumericUpDownWidthSekkeiSekii, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownWidthSekido, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownWidthKodo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownWidthKisetsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownWidthSeiza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.NumericUpDownSizeM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSizeS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSizeL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSizeHoui, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.NumericUpDownSizeMoon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSizeKisetsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSizeKose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSizeSeiza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageShowColor.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabPageTextColor.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.TabPageOther.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.NumericUpDownFontSizeOnBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownLineWidthOnBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControlRight.SuspendLayout()
        Me.TabPageZenten.SuspendLayout()
        Me.TabPageZenMado.SuspendLayout()
        Me.PanelZentenMado.SuspendLayout()
        CType(Me.PictureBoxZentenMado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageNanten.SuspendLayout()
        Me.PanelNanten.SuspendLayout()
        CType(Me.PictureBoxNanten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageNanMado.SuspendLayout()
        Me.PanelNantenMado.SuspendLayout()
        CType(Me.PictureBoxNantenMado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageHtbml.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.TabPageHome.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TabPageDoc.SuspendLayout()
        Me.ToolStrip6.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage12.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage13.SuspendLayout()
        Me.Panel13.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage15.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.ToolStrip5.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBoxZenten
        '
        Me.PictureBoxZenten.BackColor = System.Drawing.Color.White
        Me.PictureBoxZenten.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBoxZenten.Location = New System.Drawing.Point(10, 10)
        Me.PictureBoxZenten.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBoxZenten.Name = "PictureBoxZenten"
        Me.PictureBoxZenten.Size = New System.Drawing.Size(216, 261)
        Me.PictureBoxZenten.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxZenten.TabIndex = 7
        Me.PictureBoxZenten.TabStop = False
        '
        'PanelZenten
        '
        Me.PanelZenten.AutoScroll = True
        Me.PanelZenten.AutoScrollMargin = New System.Drawing.Size(1, 1)
        Me.PanelZenten.BackColor = System.Drawing.Color.Gainsboro
        Me.PanelZenten.Controls.Add(Me.TextBox1)
        Me.PanelZenten.Controls.Add(Me.PictureBoxZenten)
        Me.PanelZenten.Controls.Add(Me.PanelZentenKage)
        Me.PanelZenten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelZenten.Location = New System.Drawing.Point(3, 3)
        Me.PanelZenten.Name = "PanelZenten"
        Me.PanelZenten.Size = New System.Drawing.Size(661, 586)
        Me.PanelZenten.TabIndex = 36
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.TextBox1.Location = New System.Drawing.Point(200, 21)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(13, 22)
        Me.TextBox1.TabIndex = 11
        '
        'PanelZentenKage
        '
        Me.PanelZentenKage.BackColor = System.Drawing.Color.Silver
        Me.PanelZentenKage.Location = New System.Drawing.Point(15, 15)
        Me.PanelZentenKage.Name = "PanelZentenKage"
        Me.PanelZentenKage.Size = New System.Drawing.Size(225, 272)
        Me.PanelZentenKage.TabIndex = 8
        '
        'TabControlLeft
        '
        Me.TabControlLeft.Controls.Add(Me.TabPageShow)
        Me.TabControlLeft.Controls.Add(Me.TabPagePlanet)
        Me.TabControlLeft.Controls.Add(Me.TabPageText)
        Me.TabControlLeft.Controls.Add(Me.TabPageShowColor)
        Me.TabControlLeft.Controls.Add(Me.TabPageTextColor)
        Me.TabControlLeft.Controls.Add(Me.TabPageOther)
        Me.TabControlLeft.Location = New System.Drawing.Point(4, 128)
        Me.TabControlLeft.Multiline = True
        Me.TabControlLeft.Name = "TabControlLeft"
        Me.TabControlLeft.SelectedIndex = 0
        Me.TabControlLeft.Size = New System.Drawing.Size(234, 536)
        Me.TabControlLeft.TabIndex = 37
        '
        'TabPageShow
        '
        Me.TabPageShow.BackColor = System.Drawing.Color.Transparent
        Me.TabPageShow.Controls.Add(Me.GroupBox12)
        Me.TabPageShow.Controls.Add(Me.GroupBox8)
        Me.TabPageShow.Controls.Add(Me.GroupBox5)
        Me.TabPageShow.Controls.Add(Me.GroupBox4)
        Me.TabPageShow.Controls.Add(Me.GroupBox3)
        Me.TabPageShow.Controls.Add(Me.GroupBox2)
        Me.TabPageShow.Location = New System.Drawing.Point(4, 40)
        Me.TabPageShow.Name = "TabPageShow"
        Me.TabPageShow.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageShow.Size = New System.Drawing.Size(226, 492)
        Me.TabPageShow.TabIndex = 0
        Me.TabPageShow.Text = "表示・全般"
        Me.TabPageShow.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.CheckBoxKoseMug)
        Me.GroupBox12.Controls.Add(Me.Label43)
        Me.GroupBox12.Controls.Add(Me.NumericUpDownWidthWakuse)
        Me.GroupBox12.Controls.Add(Me.NumericUpDownWidthMoon)
        Me.GroupBox12.Controls.Add(Me.NumericUpDownWidthKose)
        Me.GroupBox12.Controls.Add(Me.Label22)
        Me.GroupBox12.Controls.Add(Me.Label21)
        Me.GroupBox12.Controls.Add(Me.Label20)
        Me.GroupBox12.Location = New System.Drawing.Point(3, 414)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(217, 76)
        Me.GroupBox12.TabIndex = 22
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "天体の表示サイズ"
        '
        'CheckBoxKoseMug
        '
        Me.CheckBoxKoseMug.AutoSize = True
        Me.CheckBoxKoseMug.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxKoseMug.Location = New System.Drawing.Point(9, 55)
        Me.CheckBoxKoseMug.Name = "CheckBoxKoseMug"
        Me.CheckBoxKoseMug.Size = New System.Drawing.Size(204, 16)
        Me.CheckBoxKoseMug.TabIndex = 13
        Me.CheckBoxKoseMug.Text = "恒星の表示面積を見かけ光度に比例"
        Me.CheckBoxKoseMug.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label43.Location = New System.Drawing.Point(6, 15)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(63, 12)
        Me.Label43.TabIndex = 12
        Me.Label43.Text = "半径（ｍｍ）"
        '
        'NumericUpDownWidthWakuse
        '
        Me.NumericUpDownWidthWakuse.DecimalPlaces = 1
        Me.NumericUpDownWidthWakuse.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownWidthWakuse.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownWidthWakuse.Location = New System.Drawing.Point(171, 29)
        Me.NumericUpDownWidthWakuse.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownWidthWakuse.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownWidthWakuse.Name = "NumericUpDownWidthWakuse"
        Me.NumericUpDownWidthWakuse.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDownWidthWakuse.TabIndex = 5
        Me.NumericUpDownWidthWakuse.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownWidthWakuse.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'NumericUpDownWidthMoon
        '
        Me.NumericUpDownWidthMoon.DecimalPlaces = 1
        Me.NumericUpDownWidthMoon.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownWidthMoon.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownWidthMoon.Location = New System.Drawing.Point(96, 29)
        Me.NumericUpDownWidthMoon.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NumericUpDownWidthMoon.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownWidthMoon.Name = "NumericUpDownWidthMoon"
        Me.NumericUpDownWidthMoon.Size = New System.Drawing.Size(44, 20)
        Me.NumericUpDownWidthMoon.TabIndex = 4
        Me.NumericUpDownWidthMoon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownWidthMoon.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'NumericUpDownWidthKose
        '
        Me.NumericUpDownWidthKose.DecimalPlaces = 1
        Me.NumericUpDownWidthKose.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownWidthKose.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownWidthKose.Location = New System.Drawing.Point(37, 29)
        Me.NumericUpDownWidthKose.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownWidthKose.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownWidthKose.Name = "NumericUpDownWidthKose"
        Me.NumericUpDownWidthKose.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDownWidthKose.TabIndex = 3
        Me.NumericUpDownWidthKose.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownWidthKose.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(138, 33)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(35, 12)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "・惑星"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(76, 32)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(23, 12)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "・月"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(0, 32)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(40, 12)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "･1等星"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.CheckBoxKodo)
        Me.GroupBox8.Controls.Add(Me.CheckBoxSekido)
        Me.GroupBox8.Controls.Add(Me.CheckBoxSekkei)
        Me.GroupBox8.Controls.Add(Me.CheckBoxSekii)
        Me.GroupBox8.Location = New System.Drawing.Point(3, 367)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(217, 41)
        Me.GroupBox8.TabIndex = 5
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "目盛り線等の表示"
        '
        'CheckBoxKodo
        '
        Me.CheckBoxKodo.AutoSize = True
        Me.CheckBoxKodo.Checked = True
        Me.CheckBoxKodo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxKodo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxKodo.Location = New System.Drawing.Point(162, 18)
        Me.CheckBoxKodo.Name = "CheckBoxKodo"
        Me.CheckBoxKodo.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxKodo.TabIndex = 3
        Me.CheckBoxKodo.Text = "黄道"
        '
        'CheckBoxSekido
        '
        Me.CheckBoxSekido.AutoSize = True
        Me.CheckBoxSekido.Checked = True
        Me.CheckBoxSekido.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxSekido.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxSekido.Location = New System.Drawing.Point(111, 18)
        Me.CheckBoxSekido.Name = "CheckBoxSekido"
        Me.CheckBoxSekido.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxSekido.TabIndex = 2
        Me.CheckBoxSekido.Text = "赤道"
        '
        'CheckBoxSekkei
        '
        Me.CheckBoxSekkei.AutoSize = True
        Me.CheckBoxSekkei.Checked = True
        Me.CheckBoxSekkei.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxSekkei.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxSekkei.Location = New System.Drawing.Point(60, 18)
        Me.CheckBoxSekkei.Name = "CheckBoxSekkei"
        Me.CheckBoxSekkei.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxSekkei.TabIndex = 1
        Me.CheckBoxSekkei.Text = "赤経"
        '
        'CheckBoxSekii
        '
        Me.CheckBoxSekii.AutoSize = True
        Me.CheckBoxSekii.Checked = True
        Me.CheckBoxSekii.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxSekii.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxSekii.Location = New System.Drawing.Point(9, 18)
        Me.CheckBoxSekii.Name = "CheckBoxSekii"
        Me.CheckBoxSekii.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxSekii.TabIndex = 0
        Me.CheckBoxSekii.Text = "赤緯"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CheckBoxMoonFillKage)
        Me.GroupBox5.Controls.Add(Me.CheckBoxMoonFill)
        Me.GroupBox5.Controls.Add(Me.CheckBoxMoon)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 276)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(217, 38)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "月の表示"
        '
        'CheckBoxMoonFillKage
        '
        Me.CheckBoxMoonFillKage.AutoSize = True
        Me.CheckBoxMoonFillKage.Checked = True
        Me.CheckBoxMoonFillKage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxMoonFillKage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxMoonFillKage.Location = New System.Drawing.Point(147, 15)
        Me.CheckBoxMoonFillKage.Name = "CheckBoxMoonFillKage"
        Me.CheckBoxMoonFillKage.Size = New System.Drawing.Size(64, 16)
        Me.CheckBoxMoonFillKage.TabIndex = 4
        Me.CheckBoxMoonFillKage.Text = "陰をぬる"
        Me.CheckBoxMoonFillKage.UseVisualStyleBackColor = True
        '
        'CheckBoxMoonFill
        '
        Me.CheckBoxMoonFill.AutoSize = True
        Me.CheckBoxMoonFill.Checked = True
        Me.CheckBoxMoonFill.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxMoonFill.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxMoonFill.Location = New System.Drawing.Point(81, 15)
        Me.CheckBoxMoonFill.Name = "CheckBoxMoonFill"
        Me.CheckBoxMoonFill.Size = New System.Drawing.Size(64, 16)
        Me.CheckBoxMoonFill.TabIndex = 3
        Me.CheckBoxMoonFill.Text = "中をぬる"
        '
        'CheckBoxMoon
        '
        Me.CheckBoxMoon.AutoSize = True
        Me.CheckBoxMoon.Checked = True
        Me.CheckBoxMoon.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxMoon.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxMoon.Location = New System.Drawing.Point(9, 15)
        Me.CheckBoxMoon.Name = "CheckBoxMoon"
        Me.CheckBoxMoon.Size = New System.Drawing.Size(36, 16)
        Me.CheckBoxMoon.TabIndex = 0
        Me.CheckBoxMoon.Text = "月"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CheckBoxSaturn)
        Me.GroupBox4.Controls.Add(Me.CheckBoxJupiter)
        Me.GroupBox4.Controls.Add(Me.CheckBoxMars)
        Me.GroupBox4.Controls.Add(Me.CheckBoxVenus)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 320)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(217, 41)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "惑星の表示"
        '
        'CheckBoxSaturn
        '
        Me.CheckBoxSaturn.AutoSize = True
        Me.CheckBoxSaturn.Checked = True
        Me.CheckBoxSaturn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxSaturn.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxSaturn.Location = New System.Drawing.Point(162, 16)
        Me.CheckBoxSaturn.Name = "CheckBoxSaturn"
        Me.CheckBoxSaturn.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxSaturn.TabIndex = 3
        Me.CheckBoxSaturn.Text = "土星"
        '
        'CheckBoxJupiter
        '
        Me.CheckBoxJupiter.AutoSize = True
        Me.CheckBoxJupiter.Checked = True
        Me.CheckBoxJupiter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxJupiter.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxJupiter.Location = New System.Drawing.Point(111, 16)
        Me.CheckBoxJupiter.Name = "CheckBoxJupiter"
        Me.CheckBoxJupiter.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxJupiter.TabIndex = 2
        Me.CheckBoxJupiter.Text = "木星"
        '
        'CheckBoxMars
        '
        Me.CheckBoxMars.AutoSize = True
        Me.CheckBoxMars.Checked = True
        Me.CheckBoxMars.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxMars.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxMars.Location = New System.Drawing.Point(60, 16)
        Me.CheckBoxMars.Name = "CheckBoxMars"
        Me.CheckBoxMars.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxMars.TabIndex = 1
        Me.CheckBoxMars.Text = "火星"
        '
        'CheckBoxVenus
        '
        Me.CheckBoxVenus.AutoSize = True
        Me.CheckBoxVenus.Checked = True
        Me.CheckBoxVenus.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxVenus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxVenus.Location = New System.Drawing.Point(9, 16)
        Me.CheckBoxVenus.Name = "CheckBoxVenus"
        Me.CheckBoxVenus.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxVenus.TabIndex = 10
        Me.CheckBoxVenus.Text = "金星"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckBoxMessier)
        Me.GroupBox3.Controls.Add(Me.CheckBoxSpectrum)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownAmanogawaMitsudo)
        Me.GroupBox3.Controls.Add(Me.CheckBoxKosemei)
        Me.GroupBox3.Controls.Add(Me.CheckBoxKisetsumei)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownTokyu)
        Me.GroupBox3.Controls.Add(Me.CheckBoxAmanogawa)
        Me.GroupBox3.Controls.Add(Me.CheckBoxKoseFill)
        Me.GroupBox3.Controls.Add(Me.CheckBoxKisetsu)
        Me.GroupBox3.Controls.Add(Me.CheckBoxSeizamei)
        Me.GroupBox3.Controls.Add(Me.CheckBoxSeizaSen)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(2, 82)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(218, 188)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "星座・恒星の表示"
        '
        'CheckBoxMessier
        '
        Me.CheckBoxMessier.AutoSize = True
        Me.CheckBoxMessier.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxMessier.Location = New System.Drawing.Point(10, 166)
        Me.CheckBoxMessier.Name = "CheckBoxMessier"
        Me.CheckBoxMessier.Size = New System.Drawing.Size(108, 16)
        Me.CheckBoxMessier.TabIndex = 13
        Me.CheckBoxMessier.Text = "メシエ天体を表示"
        Me.CheckBoxMessier.UseVisualStyleBackColor = True
        '
        'CheckBoxSpectrum
        '
        Me.CheckBoxSpectrum.AutoSize = True
        Me.CheckBoxSpectrum.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxSpectrum.Location = New System.Drawing.Point(10, 35)
        Me.CheckBoxSpectrum.Name = "CheckBoxSpectrum"
        Me.CheckBoxSpectrum.Size = New System.Drawing.Size(173, 16)
        Me.CheckBoxSpectrum.TabIndex = 12
        Me.CheckBoxSpectrum.Text = "恒星をスペクトル型で塗りわける"
        Me.CheckBoxSpectrum.UseVisualStyleBackColor = True
        '
        'NumericUpDownAmanogawaMitsudo
        '
        Me.NumericUpDownAmanogawaMitsudo.Location = New System.Drawing.Point(169, 68)
        Me.NumericUpDownAmanogawaMitsudo.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownAmanogawaMitsudo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownAmanogawaMitsudo.Name = "NumericUpDownAmanogawaMitsudo"
        Me.NumericUpDownAmanogawaMitsudo.Size = New System.Drawing.Size(43, 19)
        Me.NumericUpDownAmanogawaMitsudo.TabIndex = 7
        Me.NumericUpDownAmanogawaMitsudo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownAmanogawaMitsudo.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'CheckBoxKosemei
        '
        Me.CheckBoxKosemei.AutoSize = True
        Me.CheckBoxKosemei.Checked = True
        Me.CheckBoxKosemei.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxKosemei.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxKosemei.Location = New System.Drawing.Point(10, 150)
        Me.CheckBoxKosemei.Name = "CheckBoxKosemei"
        Me.CheckBoxKosemei.Size = New System.Drawing.Size(171, 16)
        Me.CheckBoxKosemei.TabIndex = 10
        Me.CheckBoxKosemei.Text = "恒星名（北極星、一等星など）"
        '
        'CheckBoxKisetsumei
        '
        Me.CheckBoxKisetsumei.AutoSize = True
        Me.CheckBoxKisetsumei.Checked = True
        Me.CheckBoxKisetsumei.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxKisetsumei.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxKisetsumei.Location = New System.Drawing.Point(10, 134)
        Me.CheckBoxKisetsumei.Name = "CheckBoxKisetsumei"
        Me.CheckBoxKisetsumei.Size = New System.Drawing.Size(94, 16)
        Me.CheckBoxKisetsumei.TabIndex = 9
        Me.CheckBoxKisetsumei.Text = "季節線の名前"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(63, 70)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(107, 12)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "・点描の密度(1～10)"
        '
        'NumericUpDownTokyu
        '
        Me.NumericUpDownTokyu.DecimalPlaces = 1
        Me.NumericUpDownTokyu.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.NumericUpDownTokyu.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NumericUpDownTokyu.Location = New System.Drawing.Point(168, 12)
        Me.NumericUpDownTokyu.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.NumericUpDownTokyu.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDownTokyu.Name = "NumericUpDownTokyu"
        Me.NumericUpDownTokyu.Size = New System.Drawing.Size(43, 20)
        Me.NumericUpDownTokyu.TabIndex = 4
        Me.NumericUpDownTokyu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownTokyu.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'CheckBoxAmanogawa
        '
        Me.CheckBoxAmanogawa.AutoSize = True
        Me.CheckBoxAmanogawa.Checked = True
        Me.CheckBoxAmanogawa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAmanogawa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxAmanogawa.Location = New System.Drawing.Point(10, 69)
        Me.CheckBoxAmanogawa.Name = "CheckBoxAmanogawa"
        Me.CheckBoxAmanogawa.Size = New System.Drawing.Size(58, 16)
        Me.CheckBoxAmanogawa.TabIndex = 11
        Me.CheckBoxAmanogawa.Text = "天の川"
        '
        'CheckBoxKoseFill
        '
        Me.CheckBoxKoseFill.AutoSize = True
        Me.CheckBoxKoseFill.Checked = True
        Me.CheckBoxKoseFill.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxKoseFill.ImeMode = System.Windows.Forms.ImeMode.NoControl
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
