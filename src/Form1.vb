' Declares the designer-owned half of the main window: its controls, dialogs and menu items as
' Friend WithEvents fields, a relative settings location, sheet-size constants, and the private
' state that the form's event handlers share. The type has no methods of its own; its behaviour
' comes from handlers that WithEvents lets bind to these fields. The drag, scroll, mode,
' coordinate and name fields are ordinary members. They start at False, 0, (0, 0) or Nothing and
' keep their values between events until some code assigns them. Because the class is Partial,
' every member declared here is shared with the other parts of Form1.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the same assembly reach each control. WithEvents lets a method
    ''' subscribe with a Handles clause, and assigning a different object to the field detaches
    ''' those handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents PictureBoxZenten As System.Windows.Forms.PictureBox
    Friend WithEvents TabControlLeft As System.Windows.Forms.TabControl
    Friend WithEvents TabPageShow As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Dialogs kept as fields hold their properties, such as a chosen Color, Font or FileName, from
    ''' one showing to the next, as long as the same instance is shown again.
    ''' </summary>
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents ComboBoxShi As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxKen As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' VB identifiers may contain Unicode letters, so these menu fields carry Japanese names. Code
    ''' that refers to them must spell them exactly, including the ASCII letter after the Japanese
    ''' word.
    ''' </summary>
    Friend WithEvents ファイルFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents eXitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 編集EToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 検索SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' PrintDocument is a component, not a control. It draws only inside its PrintPage event, which
    ''' fires once per page for as long as the handler sets HasMorePages to True.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PageSetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSeiya As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox.Checked is True for both the Checked and Indeterminate states, so when ThreeState
    ''' is on, only CheckState can tell those two apart.
    ''' </summary>
    Friend WithEvents CheckBoxSeizamei As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSeizaSen As System.Windows.Forms.CheckBox
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents CheckBoxKisetsu As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxSaturn As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxJupiter As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMars As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxVenus As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMoon As System.Windows.Forms.CheckBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents CheckBoxKoseFill As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMoonFill As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal held between Minimum and Maximum, and converting it rounds
    ''' to even. For example, CInt(1.5D) gives 2 and CInt(2.5D) also gives 2, so a half step can
    ''' land on either side.
    ''' </summary>
    Friend WithEvents NumericUpDownWakuWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownSeiyaR As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownTokyu As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBoxFontSeiza As System.Windows.Forms.ComboBox
    Friend WithEvents TabPageText As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFontKisetsu As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFontKose As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxFontL As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' UsrConColor is a project type. Five fields hold instances of it: this one, the three just
    ''' below, and UsrConColorMoonKage. Being WithEvents, they can have handlers bound to any events
    ''' that type raises.
    ''' </summary>
    Friend WithEvents UsrConColorNameMoon As UsrConColor
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents UsrConColorGatsuNichi As UsrConColor
    Friend WithEvents UsrConColorJiFun As UsrConColor
    Friend WithEvents UsrConColorLineSekkeiSekii As UsrConColor
    Friend WithEvents TabPageHtbml As System.Windows.Forms.TabPage
    Friend WithEvents TextBoxEditHtbml As System.Windows.Forms.TextBox
    Friend WithEvents TabPageHome As System.Windows.Forms.TabPage
    ''' <summary>
    ''' WebBrowser navigation is asynchronous. Navigate returns before the page has loaded, and
    ''' DocumentCompleted is raised once it has, so reading Document straight after Navigate may see
    ''' the previous page.
    ''' </summary>
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonBk As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonFw As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonRl As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonSt As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonHm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripTextBoxAd As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButtonGo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonCl As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonNw As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonOp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonSv As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonTbCl As System.Windows.Forms.ToolStripButton
    Friend WithEvents NumericUpDownAmanogawaMitsudo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents UsrConColorMoonKage As UsrConColor
    Friend WithEvents CheckBoxMoonFillKage As System.Windows.Forms.CheckBox
    Friend WithEvents MadoUserTextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MadoNanUserTextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabPageDoc As System.Windows.Forms.TabPage
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip5 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents WebBrowser2 As System.Windows.Forms.WebBrowser
    Friend WithEvents ToolStrip6 As System.Windows.Forms.ToolStrip
    Friend WithEvents TextBoxDoc As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxKoseMug As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMessier As System.Windows.Forms.CheckBox

#Region "変数"

    ''' <summary>
    ''' Relative path, so it resolves against the current directory rather than the executable's
    ''' folder. The trailing backslash means appending DefaultFileName gives data\melleno.ini.
    ''' </summary>
    Const DefaultPath As String = "data\"                   ' 定数宣言
    Const DefaultFileName As String = "melleno.ini"

    ''' <summary>
    ''' The value is cut off after eight decimals, so squaring it gives about 1.99999999, just under
    ''' 2. Each height/width pair below has a ratio within about 0.002 of it.
    ''' </summary>
    Const Root2 As Double = 1.41421356                      '平方根2

    Const A4Width As Integer = 209
    ''' <summary>
    ''' 296 / 209 ≈ 1.4163, about 0.002 above Root2.
    ''' </summary>
    Const A4Height As Integer = 296
    ''' <summary>
    ''' A3Width equals A4Height, so an A3 sheet is two of these A4 sheets side by side. 419 is one
    ''' more than 2 × 209.
    ''' </summary>
    Const A3Width As Integer = 296
    ''' <summary>
    ''' 419 / 296 ≈ 1.4155, so the larger sheet keeps nearly the same proportion as the smaller one.
    ''' </summary>
    Const A3Height As Integer = 419
    ''' <summary>
    ''' B5 and B4 follow the same halving: B4Width equals B5Height, and 361 / 255 ≈ 1.416.
    ''' </summary>
    Const B5Width As Integer = 180
    ''' <summary>
    ''' 255 / 180 ≈ 1.4167, in line with the A-series ratios above.
    ''' </summary>
    Const B5Height As Integer = 255
    Const B4Width As Integer = 255
    ''' <summary>
    ''' 361 is 2 × 180 + 1, the same one-over-double step that A3Height takes against A4Width.
    ''' </summary>
    Const B4Height As Integer = 361

    'パネルのスクロール制御部
    Private pntDrag As Point
    ''' <summary>
    ''' Point is a structure, so this and pntDrag start at (0, 0), and assigning one Point to
    ''' another copies the coordinates rather than sharing them.
    ''' </summary>
    Private pntScrollPosition As Point

    'コントロル状態を表すフラグ（グローバル）
    Private F_tabPageHome_exist As Boolean                              ' True   なら１ページ目exist.
    ''' <summary>
    ''' A TabPage removed from its TabControl's TabPages still exists as an object. The field stays
    ''' non-Nothing either way, so whether the page is currently shown is carried by these flags
    ''' rather than by the field.
    ''' </summary>
    Private F_tabPageHtbml_exist As Boolean
    Private F_tabPageDoc_exist As Boolean
    Private F_SetCntrl As Boolean                                   ' True   なら設定変更中
    ''' <summary>
    ''' There are two separate flags, so a press with no movement can leave this True while
    ''' F_MusDrag stays False.
    ''' </summary>
    Private F_MusDown As Boolean                                    ' True   ならマウスダウン中
    Private F_MusDrag As Boolean                                    ' True   ならマウスドラッグ中
    Private F_MorePage As Boolean                                   ' True   なら複数ページ
    ''' <summary>
    ''' Integer fields default to zero, so before any assignment this points at index 0, the first
    ''' page.
    ''' </summary>
    Private Next_Page As Integer                                    ' 次表示ページのインデックス
    ''' <summary>
    ''' These three mode flags are independent Booleans. Nothing in their declarations stops more
    ''' than one of them from being True at the same time.
    ''' </summary>
    Private F_BtnDrawLine As Boolean        ' True   なら直線描画中
    Private F_BtnDrawText As Boolean        ' True   なら文字追加中
    Private F_BtnDrawChuji As Boolean        ' True   ならCHUJI点描画中

    Private X1 As Integer      ' 描画時、ドラッグ開始時の座標
    Private Y1 As Integer
    ''' <summary>
    ''' Until a drag assigns them, X1, Y1, X2 and Y2 are all 0, so both points sit at the origin.
    ''' </summary>
    Private X2 As Integer      ' 描画時、ドラッグ中の座標
    Private Y2 As Integer

    Private intZahyoX0Bck As Integer


    Private LineStyle As Integer    ' 直線描画時の線種  Picture1.DrawWidth と共用

    ''' <summary>
    ''' String fields start as Nothing, not "". String.IsNullOrEmpty treats both alike, and
    ''' Len(Nothing) returns 0 in VB, but calling an instance method such as .Length on Nothing
    ''' throws.
    ''' </summary>
    Private HbmlFileName As String        ' ファイル名
    Private HbmlPath As String

    ''' <summary>
    ''' Both addresses start as Nothing, like the file-name fields above, until code assigns them.
    ''' </summary>
    Private URLHome As String
    Private URLBookmark As String
    'printing

#Region "単位変換システム（mmTomm)"

#End Region

#End Region

End Class
