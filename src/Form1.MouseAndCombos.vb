' Handles the mouse and combo boxes for the form's four chart picture boxes, which the code
' numbers 1 to 4 as pages (Zenten, ZentenMado, Nanten, NantenMado). With no draw flag set, a press
' and drag scrolls the picture box's panel. With the line flag, a press records a start point and
' the release stores a UserLine. With the text flag, a press places that page's TextBox, moves
' carry it along, and a click on the box stores a UserText; the Chuji flag only tracks the pointer
' in X1 and Y1. The shared fields X1, Y1, X2, Y2, F_MusDown and F_MusDrag carry state from the
' down and move handlers to the up and click handlers, and stored points are divided by
' myMelleno.zoom so that they are kept at zoom 1, while the rest fills combo boxes at start-up,
' sizes the boxes to the zoom and resets option controls.
Option Strict On
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' A press starts a scroll drag only when no draw flag is on; each set flag sends the press to
	''' its own handler, with this box's page number 3.
	''' </summary>
	Private Sub PictureBoxNanten_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxNanten.MouseDown
		If F_BtnDrawLine = False And F_BtnDrawText = False And F_BtnDrawChuji = False Then mouseDownToDrag(PictureBoxNanten, PanelNanten, e)
		If F_BtnDrawLine = True Then mouseDownUserLine(3, e)
		If F_BtnDrawText = True Then mouseDownUserText(3, e)
		If F_BtnDrawChuji = True Then mouseDownChuji(e)
	End Sub
	''' <summary>
	''' This is the same routing as the Nanten box, using page number 4 and the NantenMado panel.
	''' </summary>
	Private Sub PictureBoxNantenMado_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxNantenMado.MouseDown
		If F_BtnDrawLine = False And F_BtnDrawText = False And F_BtnDrawChuji = False Then mouseDownToDrag(PictureBoxNantenMado, PanelNantenMado, e)
		If F_BtnDrawLine = True Then mouseDownUserLine(4, e)
		If F_BtnDrawText = True Then mouseDownUserText(4, e)
		If F_BtnDrawChuji = True Then mouseDownChuji(e)
	End Sub
	''' <summary>
	''' A release always ends any scroll drag; in line mode it also finishes the line on this box's
	''' page.
	''' </summary>
	Private Sub PictureBoxZenten_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxZenten.MouseUp
		F_MusDrag = False
		If F_BtnDrawLine = True Then mouseUpUserLine(1, e)
	End Sub
	Private Sub PictureBoxZentenMado_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxZentenMado.MouseUp
		F_MusDrag = False
		If F_BtnDrawLine = True Then mouseUpUserLine(2, e)
	End Sub
	Private Sub PictureBoxNanten_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxNanten.MouseUp
		F_MusDrag = False
		If F_BtnDrawLine = True Then mouseUpUserLine(3, e)
	End Sub
	Private Sub PictureBoxNantenMado_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxNantenMado.MouseUp
		F_MusDrag = False
		If F_BtnDrawLine = True Then mouseUpUserLine(4, e)
	End Sub
	''' <summary>
	''' Scrolling follows the pointer only while F_MusDrag, set by a press, is on and no draw mode
	''' is active; in any draw mode the cross cursor is set on every move before the mode's handler
	''' runs.
	''' </summary>
	Private Sub PictureBoxZenten_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxZenten.MouseMove
		If F_MusDrag = True And F_BtnDrawLine = False And F_BtnDrawText = False And F_BtnDrawChuji = False Then mouseMoveToDrag(PictureBoxZenten, PanelZenten, e)
		If F_BtnDrawLine = True Then Cursor.Current = System.Windows.Forms.Cursors.Cross : mouseMoveUserLine(1, e)
		If F_BtnDrawText = True Then Cursor.Current = System.Windows.Forms.Cursors.Cross : mouseMoveUserText(1, e)
		If F_BtnDrawChuji = True Then Cursor.Current = System.Windows.Forms.Cursors.Cross : mouseMoveChuji(e)
	End Sub
	Private Sub PictureBoxZentenMado_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxZentenMado.MouseMove
		If F_MusDrag = True And F_BtnDrawLine = False And F_BtnDrawText = False And F_BtnDrawChuji = False Then mouseMoveToDrag(PictureBoxZentenMado, PanelZentenMado, e)
		If F_BtnDrawLine = True Then Cursor.Current = System.Windows.Forms.Cursors.Cross : mouseMoveUserLine(2, e)
		If F_BtnDrawText = True Then Cursor.Current = System.Windows.Forms.Cursors.Cross : mouseMoveUserText(2, e)
		If F_BtnDrawChuji = True Then Cursor.Current = System.Windows.Forms.Cursors.Cross : mouseMoveChuji(e)
	End Sub
	Private Sub PictureBoxNanten_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxNanten.MouseMove
		If F_MusDrag = True And F_BtnDrawLine = False And F_BtnDrawText = False And F_BtnDrawChuji = False Then mouseMoveToDrag(PictureBoxNanten, PanelNanten, e)
		If F_BtnDrawLine = True Then Cursor.Current = System.Windows.Forms.Cursors.Cross : mouseMoveUserLine(3, e)
		If F_BtnDrawText = True Then Cursor.Current = System.Windows.Forms.Cursors.Cross : mouseMoveUserText(3, e)
		If F_BtnDrawChuji = True Then Cursor.Current = System.Windows.Forms.Cursors.Cross : mouseMoveChuji(e)
	End Sub
	Private Sub PictureBoxNantenMado_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxNantenMado.MouseMove
		If F_MusDrag = True And F_BtnDrawLine = False And F_BtnDrawText = False And F_BtnDrawChuji = False Then mouseMoveToDrag(PictureBoxNantenMado, PanelNantenMado, e)
		If F_BtnDrawLine = True Then Cursor.Current = System.Windows.Forms.Cursors.Cross : mouseMoveUserLine(4, e)
		If F_BtnDrawText = True Then Cursor.Current = System.Windows.Forms.Cursors.Cross : mouseMoveUserText(4, e)
		If F_BtnDrawChuji = True Then Cursor.Current = System.Windows.Forms.Cursors.Cross : mouseMoveChuji(e)
	End Sub

	''' <summary>
	''' Commits the page 1 text, but only after mouseDownUserText has set F_MusDown. X1 and Y1 hold
	''' the last pointer point in the picture box, so dividing by zoom stores it at zoom 1: with
	''' zoom 0.7 and X1 = 350, the stored X is 500. Dividing the font size undoes the zoom that
	''' mouseDownUserText multiplied in. Clearing both flags ends text mode, and width 0 hides the
	''' box.
	''' </summary>
	Private Sub TextBox1_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseClick
		If F_MusDown = False Then Exit Sub
		Dim tx As New UserText()
		Dim ratio As Double = myMelleno.zoom
		tx.text = TextBox1.Text : tx.page = 1
		tx.p1 = New Point(CInt(X1 / ratio), CInt(Y1 / ratio))	'座標の次元を変換
		tx.fontSize = CInt(TextBox1.Font.Size / ratio)
		tx.fontName = TextBox1.Font.Name
		tx.color = UsrOdCombo1.selectedColor()
		myUserDraws.add(UserDraws.enmItems.text)	'この順に記憶
		myMelleno.userTexts.addText(tx)
		F_BtnDrawText = False : F_MusDown = False
		TextBox1.Text = Nothing : TextBox1.Width = 0
	End Sub
	''' <summary>
	''' This repeats TextBox1_Click for page 2; the TextBox3 and TextBox4 handlers below do the same
	''' for pages 3 and 4.
	''' </summary>
	Private Sub TextBox2_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox2.MouseClick
		If F_MusDown = False Then Exit Sub
		Dim tx As New UserText()
		Dim ratio As Double = myMelleno.zoom
		tx.text = TextBox2.Text : tx.page = 2
		tx.p1 = New Point(CInt(X1 / ratio), CInt(Y1 / ratio))	'座標の次元を変換
		tx.fontSize = CInt(TextBox2.Font.Size / ratio)
		tx.fontName = TextBox2.Font.Name
		tx.color = UsrOdCombo1.selectedColor()
		myUserDraws.add(UserDraws.enmItems.text)	'この順に記憶
		myMelleno.userTexts.addText(tx)
		F_BtnDrawText = False : F_MusDown = False
		TextBox2.Text = Nothing : TextBox2.Width = 0
	End Sub
	Private Sub TextBox3_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox3.MouseClick
		If F_MusDown = False Then Exit Sub
		Dim tx As New UserText()
		Dim ratio As Double = myMelleno.zoom
		tx.text = TextBox3.Text : tx.page = 3
		tx.p1 = New Point(CInt(X1 / ratio), CInt(Y1 / ratio))	'座標の次元を変換
		tx.fontSize = CInt(TextBox3.Font.Size / ratio)
		tx.fontName = TextBox3.Font.Name
		tx.color = UsrOdCombo1.selectedColor()
		myUserDraws.add(UserDraws.enmItems.text)	'この順に記憶
		myMelleno.userTexts.addText(tx)
		F_BtnDrawText = False : F_MusDown = False
		TextBox3.Text = Nothing : TextBox3.Width = 0
	End Sub
	Private Sub TextBox4_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox4.MouseClick
		If F_MusDown = False Then Exit Sub
		Dim tx As New UserText()
		Dim ratio As Double = myMelleno.zoom
		tx.text = TextBox4.Text : tx.page = 4
		tx.p1 = New Point(CInt(X1 / ratio), CInt(Y1 / ratio))	'座標の次元を変換
		tx.fontSize = CInt(TextBox4.Font.Size / ratio)
		tx.fontName = TextBox4.Font.Name
		tx.color = UsrOdCombo1.selectedColor()
		myUserDraws.add(UserDraws.enmItems.text)	'この順に記憶
		myMelleno.userTexts.addText(tx)
		F_BtnDrawText = False : F_MusDown = False
		TextBox4.Text = Nothing : TextBox4.Width = 0
	End Sub

	''' <summary>
	''' Widens the box as text is typed, to font size × (characters + 3) × 1.2. With size 12, an
	''' empty box is CInt(43.2) = 43 wide and five characters give CInt(115.2) = 115;
	''' mouseDownUserText uses the same formula when it places the box.
	''' </summary>
	Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
		TextBox1.Width = CInt(TextBox1.Font.Size * (TextBox1.TextLength + 3) * 1.2) '20170417
	End Sub
	Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
		TextBox2.Width = CInt(TextBox2.Font.Size * (TextBox2.TextLength + 3) * 1.2) '20170417
	End Sub
	Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
		TextBox3.Width = CInt(TextBox3.Font.Size * (TextBox3.TextLength + 3) * 1.2) '20170417
	End Sub
	Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
		TextBox4.Width = CInt(TextBox4.Font.Size * (TextBox4.TextLength + 3) * 1.2) '20170417
	End Sub

	''' <summary>
	''' The press point is kept in screen coordinates so that it stays fixed while the picture box
	''' itself shifts under the scrolling.
	''' </summary>
	Private Sub mouseDownToDrag(ByVal aPicturebox As PictureBox, ByVal aPanel As Panel, ByVal e As System.Windows.Forms.MouseEventArgs)
		'押された点（スクリーン座標）とスクロールバーの位置を覚えて、ドラッグを始める
		pntDrag = aPicturebox.PointToScreen(New Point(e.X, e.Y))
		pntScrollPosition = aPanel.AutoScrollPosition
		F_MusDrag = True
	End Sub
	Private Sub mouseMoveToDrag(ByVal aPicturebox As PictureBox, ByVal aPanel As Panel, ByVal e As System.Windows.Forms.MouseEventArgs)
		'ドラッグして移動
		'pntDragは押されたときの座標、pntScrollPositionはスクロールバーの位置
		Dim p As New Point(e.X, e.Y)
		p = aPicturebox.PointToScreen(p)
		' AutoScrollPosition reads back negative but is set with positive offsets, so the saved
		' value is subtracted. For example, pressed at screen (500, 400) with a saved position of
		' (-100, -50) and the pointer now at (480, 390): the new position is (500 - 480 + 100, 400
		' - 390 + 50) = (120, 60), so the content moves with the pointer.
		aPanel.AutoScrollPosition = New Point(pntDrag.X - p.X - pntScrollPosition.X, pntDrag.Y - p.Y - pntScrollPosition.Y)
	End Sub
	''' <summary>
	''' In Chuji mode, both the press and every move only store the pointer in X1 and Y1; the move
	''' also repaints PictureBoxZenten, whichever page the move came from.
	''' </summary>
	Private Sub mouseDownChuji(ByVal e As System.Windows.Forms.MouseEventArgs)
		X1 = e.X : Y1 = e.Y
	End Sub
	Private Sub mouseMoveChuji(ByVal e As System.Windows.Forms.MouseEventArgs)
		X1 = e.X
		Y1 = e.Y
		PictureBoxZenten.Invalidate()
	End Sub
	Private Sub mouseDownUserText(ByVal page As Integer, ByVal e As System.Windows.Forms.MouseEventArgs)
		' The font size is the bar value × ptToPx × zoom, so the box shows text at screen scale.
		' This needs a selected item in ComboBoxFontNameOnBar, which setComboBox fills and
		' selects.
		Dim ft As New Font(New FontFamily(ComboBoxFontNameOnBar.SelectedItem.ToString()), Convert.ToSingle(NumericUpDownFontSizeOnBar.Value) * ptToPx * myMelleno.zoom)  'フォントサイズ
		' Only the first press places a box. While F_MusDown stays set, later presses dispose of
		' the font just made, and the box keeps the one it was given earlier.
		If F_MusDown = False Then	'一度だけ
			X1 = e.X : Y1 = e.Y			'マウスダウン開始座標 
			Select Case page
				Case 1												'TextBoxを表示位置にうつす。(センタリングは省略)
					TextBox1.Focus() : TextBox1.Font = ft
					' Adding the picture box's Location converts the point from picture box
					' coordinates into the coordinates of its parent, where the text box is
					' placed.
					TextBox1.Location = New Point((X1 + PictureBoxZenten.Location.X), (Y1 + PictureBoxZenten.Location.Y))
					TextBox1.Width = CInt(TextBox1.Font.Size * (TextBox1.TextLength + 3) * 1.2) '20170417
				Case 2
					TextBox2.Focus() : TextBox2.Font = ft
					TextBox2.Location = New Point((X1 + PictureBoxZentenMado.Location.X), (Y1 + PictureBoxZentenMado.Location.Y))
					TextBox2.Width = CInt(TextBox2.Font.Size * (TextBox2.TextLength + 3) * 1.2) '20170417
				Case 3
					TextBox3.Focus() : TextBox3.Font = ft
					TextBox3.Location = New Point((X1 + PictureBoxNanten.Location.X), (Y1 + PictureBoxNanten.Location.Y))
					TextBox3.Width = CInt(TextBox3.Font.Size * (TextBox3.TextLength + 3) * 1.2) '20170417
				Case 4
					TextBox4.Focus() : TextBox4.Font = ft
					TextBox4.Location = New Point((X1 + PictureBoxNantenMado.Location.X), (Y1 + PictureBoxNantenMado.Location.Y))
					TextBox4.Width = CInt(TextBox4.Font.Size * (TextBox4.TextLength + 3) * 1.2) '20170417
			End Select
			F_MusDown = True
		Else
			ft.Dispose()
		End If
	End Sub
	''' <summary>
	''' While a text is being placed, the box follows the pointer, and X1 and Y1 keep its last
	''' point, which the TextBox click handlers then store.
	''' </summary>
	Private Sub mouseMoveUserText(ByVal page As Integer, ByVal e As System.Windows.Forms.MouseEventArgs)
		If F_MusDown = True Then
			X1 = e.X : Y1 = e.Y			'マウスムブ座標
			Select Case page
				Case 1
					TextBox1.Location = New Point((X1 + PictureBoxZenten.Location.X), (Y1 + PictureBoxZenten.Location.Y))
				Case 2
					TextBox2.Location = New Point((X1 + PictureBoxZentenMado.Location.X), (Y1 + PictureBoxZentenMado.Location.Y))
				Case 3
					TextBox3.Location = New Point((X1 + PictureBoxNanten.Location.X), (Y1 + PictureBoxNanten.Location.Y))
				Case 4
					TextBox4.Location = New Point((X1 + PictureBoxNantenMado.Location.X), (Y1 + PictureBoxNantenMado.Location.Y))
			End Select
		End If
	End Sub
	''' <summary>
	''' Start and end are both set to the press point, so the line has zero length until a move or
	''' the release sets X2 and Y2. F_MusDown is set once per line.
	''' </summary>
	Private Sub mouseDownUserLine(ByVal page As Integer, ByVal e As System.Windows.Forms.MouseEventArgs)
		If F_MusDown = False Then	'一度だけ
			X1 = e.X : Y1 = e.Y : X2 = X1 : Y2 = Y1
			Select Case page
				Case 1
					PictureBoxZenten.Invalidate()
				Case 2
					PictureBoxZentenMado.Invalidate()
				Case 3
					PictureBoxNanten.Invalidate()
				Case 4
					PictureBoxNantenMado.Invalidate()
			End Select
			F_MusDown = True
		End If
	End Sub
	''' <summary>
	''' A release with no recorded press does nothing. Both ends are divided by zoom, as texts are,
	''' and width, style and color are read from the bar only now. The style is stored as an index
	''' into ComboBoxLineStyleOnBar, so the item order set by setComboBoxSenB gives it its meaning.
	''' </summary>
	Private Sub mouseUpUserLine(ByVal page As Integer, ByVal e As System.Windows.Forms.MouseEventArgs)
		Dim cl As UserLine = New UserLine()	'ユーザー線
		Dim ratio As Double = myMelleno.zoom
		If F_MusDown = True Then
			X2 = e.X : Y2 = e.Y						'終点座標
			cl.p1 = New Point(CInt(X1 / ratio), CInt(Y1 / ratio))	'座標の次元を変換
			cl.p2 = New Point(CInt(X2 / ratio), CInt(Y2 / ratio))	'座標の次元を変換
			cl.width = Convert.ToInt32(NumericUpDownLineWidthOnBar.Value)		'線の幅と、
			cl.style = ComboBoxLineStyleOnBar.SelectedIndex		'スタイル
			cl.color = UsrOdCombo1.selectedColor()	'色を確定
			cl.page = page
			myUserDraws.add(UserDraws.enmItems.line)	'この順に記憶
			myMelleno.userLines.addLine(cl)
			' Clearing F_MusDown lets the next press begin a new line.
			F_MusDown = False
			Select Case page
				Case 1
					PictureBoxZenten.Invalidate()
				Case 2
					PictureBoxZentenMado.Invalidate()
				Case 3
					PictureBoxNanten.Invalidate()
				Case 4
					PictureBoxNantenMado.Invalidate()
			End Select
		End If
	End Sub
	''' <summary>
	''' Moves before a press are ignored; after one, each move updates the end point X2, Y2 and
	''' invalidates a rectangle on that page's box.
	''' </summary>
	Private Sub mouseMoveUserLine(ByVal page As Integer, ByVal e As System.Windows.Forms.MouseEventArgs)
		If F_MusDown = False Then Exit Sub
		Dim t As Integer, r As Rectangle
		X2 = e.X  																'終点座標
		Y2 = e.Y
		Dim xs As Integer, xe As Integer, ys As Integer, ye As Integer
		If xs > xe Then t = xe : xe = xs : xs = t
		If ys > ye Then t = ye : ye = ys : ys = t
		r = New Rectangle(xs, ys, xe, ye)
		Select Case page
			Case 1
				PictureBoxZenten.Invalidate(r)
			Case 2
				PictureBoxZentenMado.Invalidate(r)
			Case 3
				PictureBoxNanten.Invalidate(r)
			Case 4
				PictureBoxNantenMado.Invalidate(r)
		End Select
	End Sub

	Private Sub setPictureBox()
		'ズームに応じてピクチャーボックスの大きさを変える。二回行わないとスクロールバーが中途半端な状態になる
		PictureBoxZenten.Width = CInt((myMelleno.zahyo.width * myMelleno.zoom) + 2)
		PictureBoxZenten.Height = CInt((myMelleno.zahyo.height * myMelleno.zoom) + 2)
		PictureBoxZentenMado.Width = CInt(myMelleno.zahyo.width * myMelleno.zoom + 2)
		PictureBoxZentenMado.Height = CInt(myMelleno.zahyo.height * myMelleno.zoom + 2)
		PictureBoxNanten.Width = CInt(myMelleno.zahyo.width * myMelleno.zoom + 2)
		PictureBoxNanten.Height = CInt(myMelleno.zahyo.height * myMelleno.zoom + 2)
		PictureBoxNantenMado.Width = CInt(myMelleno.zahyo.width * myMelleno.zoom + 2)
		PictureBoxNantenMado.Height = CInt(myMelleno.zahyo.height * myMelleno.zoom + 2)
		' All four shadow panels take PictureBoxZentenMado's size, which equals the other boxes'
		' sizes because all four use the same formula.
		PanelZentenKage.Width = PictureBoxZentenMado.Width : PanelZentenKage.Height = PictureBoxZentenMado.Height
		PanelZentenMadoKage.Width = PictureBoxZentenMado.Width : PanelZentenMadoKage.Height = PictureBoxZentenMado.Height
		PanelNantenKage.Width = PictureBoxZentenMado.Width : PanelNantenKage.Height = PictureBoxZentenMado.Height
		PanelNantenMadoKage.Width = PictureBoxZentenMado.Width : PanelNantenMadoKage.Height = PictureBoxZentenMado.Height
		PictureBoxZenten.Invalidate() : PictureBoxZentenMado.Invalidate()
		PictureBoxNanten.Invalidate() : PictureBoxNantenMado.Invalidate()
	End Sub

	''' <summary>
	''' Fills every combo once at start-up. Only ComboBoxShi is cleared before it is filled, so the
	''' others would gain duplicate items if this ran again.
	''' </summary>
	Private Sub setComboBox()
		setComboboxZoom()
		setComboBoxLocation()
		setComboBoxYear()
		setComboBoxMonth()
		setComboBoxSeiya()
		setComboBoxFont(ComboBoxFontSeiza)
		setComboBoxFont(ComboBoxFontKose)
		setComboBoxFont(ComboBoxFontKisetsu)
		setComboBoxFont(ComboBoxFontMoon)
		setComboBoxFont(ComboBoxFontHoui)
		setComboBoxFont(ComboBoxFontL)
		setComboBoxFont(ComboBoxFontM)
		setComboBoxFont(ComboBoxFontS)
		setComboBoxFont(ComboBoxFontJi)
		setComboBoxFont(ComboBoxFontFun)
		setComboBoxFont(ComboBoxFontGatsu)
		setComboBoxFont(ComboBoxFontNichi)
		setComboBoxSen(ComboBoxStyleSeiza, "実線――") '20170420
		setComboBoxSen(ComboBoxStyleKisetsu, "破線----")
		setComboBoxSen(ComboBoxStyleKodo, "点線……")
		setComboBoxSen(ComboBoxStyleSekido, "点線……")
		setComboBoxSen(ComboBoxStyleSekkeiSekii, "点線……")
		' The bar's line style combo gets the six-entry list with arrows, while the option style
		' combos above get three entries.
		setComboBoxSenB(ComboBoxLineStyleOnBar, "実線――")			'棒の上
		setComboBoxFont(ComboBoxFontNameOnBar)
		setUsrOdCombo()			'ユーザー定義用コンボボックスを設定
	End Sub
	Private Sub setUsrOdCombo()
		' These three colors are the choices that user lines and texts take through
		' UsrOdCombo1.selectedColor() when they are committed.
		UsrOdCombo1.addColor(Color.Lime)			'コンボボックスに表示する色を指定
		UsrOdCombo1.addColor(Color.Cyan)
		UsrOdCombo1.addColor(Color.Magenta)
	End Sub
	Private Sub setComboboxZoom()
		'倍率
		ComboBox1.Items.Add("400%") : ComboBox1.Items.Add("300%")
		ComboBox1.Items.Add("200%") : ComboBox1.Items.Add("150%")
		ComboBox1.Items.Add("120%") : ComboBox1.Items.Add("100%")
		ComboBox1.Items.Add("90%") : ComboBox1.Items.Add("80%") : ComboBox1.Items.Add("70%") : ComboBox1.Items.Add("60%") : ComboBox1.Items.Add("50%")
		ComboBox1.Items.Add("40%")
		ComboBox1.SelectedItem = "70%"
	End Sub
	Private Sub setComboBoxYear()
		Dim yr As Integer
		' Years 2000 to 2040 are added as text (41 items), and the current year is selected by
		' matching its text.
		For yr = 2000 To 2040
			ComboBoxYear.Items.Add(yr.ToString)
		Next
		ComboBoxYear.SelectedItem = Today.Year.ToString	 			'今年
	End Sub
	Private Sub setComboBoxMonth()
		Dim mn As Integer
		' The "--" entry sits at index 0 and is chosen first, so month m lands at index m.
		ComboBoxMonth.Items.Add("--")
		For mn = 1 To 12
			ComboBoxMonth.Items.Add(mn.ToString())
		Next
		ComboBoxMonth.SelectedIndex = 0
	End Sub
	Private Sub setComboBoxLocation()
		Dim i As Integer, maxShi As Integer
		For i = 1 To 47
			ComboBoxKen.Items.Add(myLocations.ken(i, 1))	'都道府県
		Next
		' Index 24 is the 25th prefecture, matching the 25 passed to shi; entry 0 of shi holds the
		' city count as text.
		ComboBoxKen.SelectedIndex = 25 - 1					'岩手に設定
		' Entry 0 holds the city count as text, which Val turns into a number; the city names are
		' then read from entries 1 through that count.
		maxShi = CInt(Val(myLocations.shi(25, 0)))	'岩手県に含まれる市の数
		ComboBoxShi.Items.Clear()							'全部クリアしてから
		For i = 1 To maxShi
			ComboBoxShi.Items.Add(myLocations.shi(25, i))	'岩手県の市
		Next
		ComboBoxShi.SelectedIndex = 0						'先頭に設定
	End Sub

	Private Sub setComboBoxSeiya()
		'出力オプション	'0から4
		ComboBoxSeiya.Items.Add("B5の最大") : ComboBoxSeiya.Items.Add("A4の最大")
		ComboBoxSeiya.Items.Add("B4の最大") : ComboBoxSeiya.Items.Add("A3の最大")
		ComboBoxSeiya.Items.Add("cmで指定")
		ComboBoxSeiya.SelectedItem = "A4の最大"		'起動時
	End Sub
	''' <summary>
	''' Lists only installed families whose name holds at least one character for which Asc returns
	''' a negative value, which on a double-byte system code page marks a double-byte character.
	''' Names made only of single-byte characters are skipped, and the fixed name below is then
	''' selected.
	''' </summary>
	Private Sub setComboBoxFont(ByVal combo As Windows.Forms.ComboBox)
		Dim isml As New System.Drawing.Text.InstalledFontCollection '現在のセッションに使用できるインストールされたフォント群を示す FontFamilyオブジェクトを取得
		Dim ff As FontFamily, kanjiFlag As Boolean = False, i As Integer
		For Each ff In isml.Families
			For i = 1 To ff.Name.Length
				If Asc(Mid(ff.Name, i, 1)) < 0 Then kanjiFlag = True
			Next
			If kanjiFlag = True Then
				combo.Items.Add(ff.Name)
			End If
			kanjiFlag = False
		Next ff
		combo.SelectedItem = "ＭＳ ゴシック"
	End Sub
	Private Sub setComboBoxSen(ByVal combo As Windows.Forms.ComboBox, ByVal selected As String)
		'20170420
		combo.Items.Add("実線――") : combo.Items.Add("点線……") : combo.Items.Add("破線----")
		combo.SelectedItem = selected
	End Sub
	Private Sub setComboBoxSenB(ByVal combo As Windows.Forms.ComboBox, ByVal selected As String) '20170617
		' The same first three styles, followed by arrow forms of solid, dotted and dashed at
		' indices 3 to 5.
		combo.Items.Add("実線――") : combo.Items.Add("点線……") : combo.Items.Add("破線----")
		combo.Items.Add("実矢―→") : combo.Items.Add("点矢…→") : combo.Items.Add("破矢--→")
		combo.SelectedItem = selected
	End Sub

	''' <summary>
	''' Runs the reset groups in turn: display options, sizes, colors, then the planet check boxes.
	''' </summary>
	Private Sub resetParameter()	'パラメタを元に戻す
		resetPrmShow()		'表示関係
		resetPrmSize()		'寸法関係
		resetPrmColor()		'色設定を初期化
		resetPrmPlanet()	'惑星等の表示を初期化
	End Sub
	Private Sub resetPrmPlanet()
		' Default pattern across the 13 boxes for each planet: all Vns and Mrs boxes are on, Jpt
		' boxes are on at 1, 4, 7, 10 and 13 (every third), and Stn boxes are on at 1, 7 and 13
		' (every sixth).
		CheckBoxVns1.Checked = True
		CheckBoxVns2.Checked = True
		CheckBoxVns3.Checked = True
		CheckBoxVns4.Checked = True
		CheckBoxVns5.Checked = True
		CheckBoxVns6.Checked = True
		CheckBoxVns7.Checked = True
		CheckBoxVns8.Checked = True
		CheckBoxVns9.Checked = True
		CheckBoxVns10.Checked = True
		CheckBoxVns11.Checked = True
		CheckBoxVns12.Checked = True
		CheckBoxVns13.Checked = True
		CheckBoxMrs1.Checked = True
		CheckBoxMrs2.Checked = True
		CheckBoxMrs3.Checked = True
		CheckBoxMrs4.Checked = True
		CheckBoxMrs5.Checked = True
		CheckBoxMrs6.Checked = True
		CheckBoxMrs7.Checked = True
		CheckBoxMrs8.Checked = True
		CheckBoxMrs9.Checked = True
		CheckBoxMrs10.Checked = True
		CheckBoxMrs11.Checked = True
		CheckBoxMrs12.Checked = True
		CheckBoxMrs13.Checked = True
		CheckBoxJpt1.Checked = True
		CheckBoxJpt2.Checked = False
		CheckBoxJpt3.Checked = False
		CheckBoxJpt4.Checked = True
		CheckBoxJpt5.Checked = False
		CheckBoxJpt6.Checked = False
		CheckBoxJpt7.Checked = True
		CheckBoxJpt8.Checked = False
		CheckBoxJpt9.Checked = False
		CheckBoxJpt10.Checked = True
		CheckBoxJpt11.Checked = False
		CheckBoxJpt12.Checked = False
		CheckBoxJpt13.Checked = True
		CheckBoxStn1.Checked = True
		CheckBoxStn2.Checked = False
		CheckBoxStn3.Checked = False
		CheckBoxStn4.Checked = False
		CheckBoxStn5.Checked = False
		CheckBoxStn6.Checked = False
		CheckBoxStn7.Checked = True
		CheckBoxStn8.Checked = False
		CheckBoxStn9.Checked = False
		CheckBoxStn10.Checked = False
		CheckBoxStn11.Checked = False
		CheckBoxStn12.Checked = False
		CheckBoxStn13.Checked = True
	End Sub
	Private Sub resetPrmShow()
		' Returns the display options to their start-up values, with the Seiya choice matching the
		' one setComboBoxSeiya selects.
		ComboBoxSeiya.SelectedItem = "A4の最大" '出力オプション	'0から4
		NumericUpDownWakuWidth.Value = 10		'わくの幅
		' NumericUpDown.Value is a Decimal, hence the Decimal literal for 4.5.
		NumericUpDownTokyu.Value = 4.5D			'等級の幅
		CheckBoxSpectrum.Checked = False		'スペクトル
		CheckBoxKoseFill.Checked = True			'星の描きかた
		CheckBoxKoseMug.Checked = False
		CheckBoxSeizaSen.Checked = True			'星座線
		CheckBoxSeizamei.Checked = True			'名前
		CheckBoxKisetsu.Checked = True			'季節の星座線
		CheckBoxKisetsumei.Checked = True		'名前
		CheckBoxAmanogawa.Checked = True		'天の川
		CheckBoxKosemei.Checked = True			'名前
		CheckBoxMoon.Checked = True				'月
		CheckBoxMoonFill.Checked = True			'描き方
		CheckBoxMoonFillKage.Checked = True		'影
		CheckBoxVenus.Checked = True
		CheckBoxMars.Checked = True
		CheckBoxJupiter.Checked = True
		CheckBoxSaturn.Checked = True
		CheckBoxSekii.Checked = True			'赤緯
		CheckBoxSekkei.Checked = True			'赤経
		CheckBoxKodo.Checked = True				'黄道
		CheckBoxSekido.Checked = True			'赤道
	End Sub

End Class
