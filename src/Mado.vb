' Draws one side of a planisphere window disc onto a Graphics: the tinted window circle, a small
' center mark, the scales, the title text and four glue tabs. The constructor stores the shared
' SeizuZahyo and the star and planet drawers taken from the Seizu, then builds the Jikoku and
' Chihei on that same SeizuZahyo. The idoKeido setter pushes its two angles into them, so it
' should be set before draw. draw takes the front or back path from zenOrNan: the front title
' bends text around a ring with drawTextArc and drawTextArc2, placing each point through
' SeizuZahyo.toMelleno, while the back title stacks unrotated lines. Disc geometry and font sizes
' are stored unzoomed and multiplied by the zoom argument when drawn.
Imports System.Drawing.Drawing2D
Imports System.Drawing

Public Class Mado
	Private clrColor As Color
	Private intYear As Integer
	Private intMonth As Integer
	Private intFontSizeL As Integer		'　フォントサイズ
	Private intFontSizeM As Integer		'　フォントサイズ
	Private intFontSizeS As Integer		'　フォントサイズ
	Private clrFontColorL As Color	'　フォントカラー
	Private clrFontColorM As Color	'　フォントカラー
	Private clrFontColorS As Color	'　フォントカラー
	Private strFontNameL As String = "ＭＳ ゴシック"		'　フォント名
	Private strFontNameM As String = "ＭＳ ゴシック"		'　フォント名
	Private strFontNameS As String = "ＭＳ ゴシック"		'　フォント名
	Private strUserText As String = ""
	Private strUserNanText As String = ""
	''' <summary>
	''' Supplies ken, shi and tokeiHokui for both titles.
	''' </summary>
	Private myLocation As Locations.stcLocations
	Private SeizuZahyo As SeizuZahyo
	''' <summary>
	''' Changed only through idoKeido; draw copies its hokuiDo into myChihei again on every call.
	''' </summary>
	Private myIdokeido As Tenmon.stcIdoKeidoZahyo
	Private myJikoku As Jikoku
	Private myChihei As Chihei
	''' <summary>
	''' Disc geometry shared with myJikoku and myChihei. Every position in this class comes from its
	''' x0, y0, seiyaR and wakuWidth, or from toMelleno.
	''' </summary>
	Private myZahyo As SeizuZahyo
	''' <summary>
	''' The star circle width, fill flag, color and spectrum colors, plus the four planet drawers,
	''' are used only for legend markers in drawTextArc.
	''' </summary>
	Private myKoses As Koses
	Private myVenus As Wakuse
	Private myMars As Wakuse
	Private myJupiter As Wakuse
	Private mySaturn As Wakuse

	Public Sub New(ByVal zahyo As SeizuZahyo, ByVal seizu As Seizu)
		myZahyo = zahyo
		myKoses = seizu.koses
		myVenus = seizu.venus
		myMars = seizu.mars
		myJupiter = seizu.jupiter
		mySaturn = seizu.saturn

		' Both are built on the same SeizuZahyo, so the scales and the window share one geometry.
		myJikoku = New Jikoku(myZahyo)
		myChihei = New Chihei(myZahyo)

		clrColor = Drawing.Color.Cyan
	End Sub

	''' <summary>
	''' The front title draws this only when it is non-empty, centred on a ring outside the title
	''' ring.
	''' </summary>
	Public Property userText() As String
		Get
			Return Me.strUserText
		End Get
		Set(ByVal value As String)
			strUserText = value
		End Set
	End Property
	''' <summary>
	''' Drawn as the last line of the back title, in the large font.
	''' </summary>
	Public Property userNanText() As String
		Get
			Return Me.strUserNanText
		End Get
		Set(ByVal value As String)
			strUserNanText = value
		End Set
	End Property
	Public Property year() As Integer
		Get
			Return intYear
		End Get
		Set(ByVal value As Integer)
			intYear = value
		End Set
	End Property
	''' <summary>
	''' 0: the whole year, 1-12: only the month
	''' </summary>
	Public Property month() As Integer
		Get
			Return intMonth
		End Get
		Set(ByVal value As Integer)
			intMonth = value
		End Set
	End Property
	Public Property location() As Locations.stcLocations
		Get
			Return myLocation
		End Get
		Set(ByVal value As Locations.stcLocations)
			myLocation = value
		End Set
	End Property
	''' <summary>
	''' Returns the live object, so changes made through it reach the next draw, except hokuiDo,
	''' which draw overwrites from idoKeido.
	''' </summary>
	Public ReadOnly Property chihei() As Chihei
		Get
			Return myChihei
		End Get
	End Property
	''' <summary>
	''' Unzoomed sizes. Drawing multiplies them by zoom, while the arc and line spacing uses them
	''' unzoomed as a fraction of seiyaR.
	''' </summary>
	Public Property fontSizeL() As Integer
		Get
			Return intFontSizeL
		End Get
		Set(ByVal Value As Integer)
			intFontSizeL = Value
		End Set
	End Property

	Public Property fontSizeM() As Integer
		Get
			Return intFontSizeM
		End Get
		Set(ByVal Value As Integer)
			intFontSizeM = Value
		End Set
	End Property

	Public Property fontSizeS() As Integer
		Get
			Return intFontSizeS
		End Get
		Set(ByVal Value As Integer)
			intFontSizeS = Value
		End Set
	End Property


	Public Property fontColorL() As Color
		Get
			Return clrFontColorL
		End Get
		Set(ByVal Value As Color)
			clrFontColorL = Value
		End Set
	End Property

	Public Property fontColorM() As Color
		Get
			Return clrFontColorM
		End Get
		Set(ByVal Value As Color)
			clrFontColorM = Value
		End Set
	End Property

	Public Property fontColorS() As Color
		Get
			Return clrFontColorS
		End Get
		Set(ByVal Value As Color)
			clrFontColorS = Value
		End Set
	End Property

	''' <summary>
	''' Each name is handed to New FontFamily on every draw, which throws when no such family is
	''' installed.
	''' </summary>
	Public Property fontNameL() As String
		Get
			Return strFontNameL
		End Get
		Set(ByVal Value As String)
			strFontNameL = Value
		End Set
	End Property

	Public Property fontNameM() As String
		Get
			Return strFontNameM
		End Get
		Set(ByVal Value As String)
			strFontNameM = Value
		End Set
	End Property

	Public Property fontNameS() As String
		Get
			Return strFontNameS
		End Get
		Set(ByVal Value As String)
			strFontNameS = Value
		End Set
	End Property

	Public Property idoKeido() As Tenmon.stcIdoKeidoZahyo
		Get
			Return myIdokeido
		End Get
		Set(ByVal Value As Tenmon.stcIdoKeidoZahyo)
			' Latitude goes to myChihei and longitude to myJikoku, so both pick up a new place
			' without being rebuilt.
			myIdokeido = Value
			myChihei.hokuiDo = myIdokeido.hokuiDo
			myJikoku.tokeiDo = myIdokeido.tokeiDo
		End Set
	End Property
	Public ReadOnly Property memori() As Jikoku
		Get
			Return myJikoku
		End Get
	End Property
	''' <summary>
	''' A white value skips the window fill in draw, leaving whatever is underneath visible.
	''' </summary>
	Public Property color()
		Get
			Return clrColor
		End Get
		Set(ByVal value)
			clrColor = value
		End Set
	End Property
	Public Sub draw(ByVal zenOrNan As Boolean, ByVal g As Graphics, ByVal zoom As Single)
		Dim penOuter As New Pen(Drawing.Color.Black)
		Dim br As New SolidBrush(clrColor)
		Dim w_in, h_in As Single
		Dim h_length As Single
		Dim w, h As Single

		'透明な窓(黒)
		' Top-left corner of the inner window circle, inset from the disc edge by the frame width.
		' With x0 = 300, seiyaR = 250, wakuWidth = 10 and zoom 1, the corner is at 60.
		w_in = (myZahyo.x0 - myZahyo.seiyaR + myZahyo.wakuWidth) * zoom
		h_in = (myZahyo.y0 - myZahyo.seiyaR + myZahyo.wakuWidth) * zoom
		h_length = (myZahyo.seiyaR - myZahyo.wakuWidth) * 2 * zoom
		' Top-left corner of a 4-unit circle centred on (x0, y0), which is the center mark. With
		' x0 = 300 and zoom 2 it spans 596 to 604.
		w = (myZahyo.x0 - 2) * zoom
		h = (myZahyo.y0 - 2) * zoom
		'************************************************
		If clrColor <> Drawing.Color.White Then
			g.FillEllipse(br, w_in, h_in, h_length, h_length)
		End If
		g.DrawEllipse(penOuter, w, h, 4 * zoom, 4 * zoom)
		'************************************************

		myChihei.hokuiDo = myIdokeido.hokuiDo
		' The copy just above means a hokuiDo set through the chihei property does not outlast
		' this drawing. True selects Jikoku's front mode, Chihei.draw and the arc title; False
		' selects drawNan and the stacked title.
		If zenOrNan = True Then
			myJikoku.draw(True, g, zoom)
			myChihei.draw(g, zoom)
			drawTitle(g, zoom)
		Else
			myJikoku.draw(False, g, zoom)
			myChihei.drawNan(g, zoom)
			drawTitleNan(g, zoom)
		End If
		' The center mark is drawn a second time so that it sits on top of the scales.
		g.DrawEllipse(penOuter, w, h, 4 * zoom, 4 * zoom)
		' The tabs go last because they lie outside the disc and overlap nothing drawn earlier.
		drawNorishiro(zenOrNan, g, zoom)
		penOuter.Dispose()
		br.Dispose()
	End Sub

	Private Sub drawNorishiro(ByVal zenOrNan As Boolean, ByVal g As Graphics, ByVal zoom As Double)
		Dim ix, n As Integer
		Dim x1, y1, x3, y3, x11, y11, x22, y22 As Single
		Dim penKurokawa As New Pen(Drawing.Color.Black)
		' Tabs are centred on the diagonals at 45°, 135°, 225° and 315°. The angles run
		' anticlockwise on screen because sine is subtracted from y.
		Dim ang0 As Single = Math.PI / 4
		Dim ang	As Single
		' Half-width of a tab, so each tab's base is a 15° chord of the rim.
		Dim ang_sita As Single = 7.5 * Math.PI / 180
		Dim x0, y0, r As Single
		Dim w As Single
		Dim w_siro As Single
		Dim n2 As Integer
		x0 = myZahyo.x0 * zoom
		y0 = myZahyo.y0 * zoom
		r = myZahyo.seiyaR
		w = myZahyo.wakuWidth
		' Sagitta of that chord. With r = 250 it is 250 × (1 − cos 7.5°) ≈ 2.14, so each
		' cross-line step is 2.14 + w + 5, about 17.14 when w = 10.
		w_siro = r * (1 - Math.Cos(ang_sita))
		For ix = 0 To 3
			ang = (Math.PI * 2 / 4) * ix + ang0
			' (x1, y1) and (x3, y3) are the chord ends on the rim, 7.5° either side of the
			' diagonal.
			x1 = CSng(x0 + (Math.Cos(ang + ang_sita) * r * zoom))
			y1 = CSng(y0 - (Math.Sin(ang + ang_sita) * r * zoom))
			x3 = CSng(x0 + (Math.Cos(ang - ang_sita) * r * zoom))
			y3 = CSng(y0 - (Math.Sin(ang - ang_sita) * r * zoom))
			' The front side gets two cross lines, at one and two steps out along the diagonal;
			' the back side gets one.
			If zenOrNan = True Then
			   n = 2
			Else
			   n = 1
			End If
			For n2 = 1 To n
				x11 = CSng(x1 + (Math.Cos(ang) * ((w_siro + w + 5) * n2) * zoom))
				y11 = CSng(y1 - (Math.Sin(ang) * ((w_siro + w + 5) * n2) * zoom))
				x22 = CSng(x3 + (Math.Cos(ang) * ((w_siro + w + 5) * n2) * zoom))
				y22 = CSng(y3 - (Math.Sin(ang) * ((w_siro + w + 5) * n2) * zoom))
				g.DrawLine(penKurokawa, x11, y11, x22, y22)
			Next
			' The side lines reach the x11, y11 and x22, y22 left by the last pass, which is the
			' outermost cross line.
			g.DrawLine(penKurokawa, x1, y1, x11, y11)
			g.DrawLine(penKurokawa, x3, y3, x22, y22)
		Next
	End Sub

	Private Sub drawTitle(ByVal g As Graphics, ByVal zoom As Double)
		Dim br As SolidBrush 
		Dim br2 As SolidBrush
		Dim br3 As SolidBrush
		Dim strBuff As String
		Dim sf As New StringFormat
		Dim fontL As Font
		Dim fontM As Font
		Dim fontS As Font
		Dim ji As Single
		Dim sizeL As Single
		Dim sizeM As Single
		Dim sizeS As Single

		br = New SolidBrush(clrFontColorL)
		br2 = New SolidBrush(clrFontColorM)
		br3 = New SolidBrush(clrFontColorS)
		sizeL = intFontSizeL * zoom
		sizeM = intFontSizeM * zoom
		sizeS = intFontSizeS * zoom

		sf.Alignment = StringAlignment.Center		'文字列ののX方向位置
		sf.LineAlignment = StringAlignment.Near
		Dim ffL As New FontFamily(strFontNameL)
		Dim ffM As New FontFamily(strFontNameM)
		Dim ffS As New FontFamily(strFontNameS)
		fontL = New Font(ffL, sizeL, FontStyle.Regular)
		fontM = New Font(ffM, sizeM, FontStyle.Regular)
		fontS = New Font(ffS, sizeS, FontStyle.Regular)

		' Year, then the month only when intMonth is not 0, then "用", the place and the title.
		strBuff = intYear.ToString & "年"
		If intMonth <> 0 Then
			strBuff = strBuff & intMonth.ToString & "月"
		End If
		strBuff = strBuff & "用 "
		strBuff = strBuff & myLocation.ken & myLocation.shi & "版 星座早見盤"
		' The title starts at ji = -4 on the ring for deg -90 in the medium font. The returned ji
		' is where it ended, so the legend below continues on from there.
		ji = drawTextArc(strBuff, -4, -90, intFontSizeM, strFontNameM, clrFontColorM, g, zoom)
		' Turns the E, N, °, ′ and ″ marks of tokeiHokui into Japanese words. Every E and N in the
		' string is replaced, not only leading ones.
		strBuff = "(" & myLocation.tokeiHokui & ")"
		strBuff = strBuff.Replace("E", "東経")
		strBuff = strBuff.Replace("N", "北緯")
		strBuff = strBuff.Replace("°", "度")
		strBuff = strBuff.Replace("′", "分")
		strBuff = strBuff.Replace("″", "秒")
		' In each ★ group, the character right after ★ is a marker code that drawTextArc swaps for
		' a symbol; the rest is printed as the label. "★１１等星" therefore shows a first-size circle
		' and then "１等星".
		strBuff = strBuff & "★１１等星" & "★２２等星" & "★３３等星" & "★４４等星以下"
		strBuff = strBuff & "　★金金星" & "★火火星" & "★木木星" & "★土土星"
		If myKoses.showSpectrum = True Then
			strBuff = strBuff & "　★ＯＯ" & "★ＢＢ" & "★ＡＡ" & "★ＦＦ" & "★ＧＧ" & "★ＫＫ" & "★ＭＭ"
		End If
		' Small legend text carries on from where the medium title ended, on its own ring.
		drawTextArc(strBuff, ji, -90, intFontSizeS, strFontNameS, clrFontColorS, g, zoom)
		If Me.userText <> "" Then
			' The user text is centred on ji = 12 rather than continuing the title.
			drawTextArc2(userText, 12, -90, intFontSizeL, strFontNameL, clrFontColorL, g, zoom)
		End If
		br.Dispose()
		br2.Dispose()
		br3.Dispose()
		fontL.Dispose()
		fontM.Dispose()
		fontS.Dispose()
		ffL.Dispose()
		ffM.Dispose()
		ffS.Dispose()
		sf.Dispose()
	End Sub

	Private Sub drawTitleNan(ByVal g As Graphics, ByVal zoom As Double)
		Dim br As SolidBrush
		Dim br2 As SolidBrush
		Dim br3 As SolidBrush
		Dim strBuff As String
		Dim sf As StringFormat
		Dim sekiiZahyo As Tenmon.stcSekkeiSekiiZahyo
		Dim fontL As Font	   '　フォント
		Dim fontM As Font	   '　フォント
		Dim fontS As Font	   '　フォント
		Dim deg As Single
		Dim sizeL As Single
		Dim sizeM As Single
		Dim sizeS As Single

		br = New SolidBrush(clrFontColorL)
		br2 = New SolidBrush(clrFontColorM)
		br3 = New SolidBrush(clrFontColorS)

		sizeL = intFontSizeL * zoom
		sizeM = intFontSizeM * zoom
		sizeS = intFontSizeS * zoom

		sf = New StringFormat()
		sf.Alignment = StringAlignment.Center	 '文字列ののX方向位置
		sf.LineAlignment = StringAlignment.Near   '文字列ののY方向位置
		fontL = New Font(New FontFamily(strFontNameL), sizeL, FontStyle.Regular)
		fontM = New Font(New FontFamily(strFontNameM), sizeM, FontStyle.Regular)
		fontS = New Font(New FontFamily(strFontNameS), sizeS, FontStyle.Regular)

		strBuff = intYear.ToString & "年"
		If intMonth <> 0 Then
			strBuff = strBuff & intMonth.ToString & "月"
		End If
		strBuff = strBuff & "用 "
		' Lines are stacked at ji = 12, starting from 80 and moving down by font size ÷ seiyaR ×
		' 180 × 1.3 (× 1.5 before the smaller lines). With intFontSizeM 12 and seiyaR 250, the
		' second line sits at 80 − 11.232 = 68.768.
		deg = 80
		sekiiZahyo.setValue(12, deg)
		' toMelleno gives the point on the disc, which is then scaled by zoom. Text is centred
		' horizontally with its top at that point, and is not rotated.
		Dim nanZahyoX As Single = myZahyo.toMelleno(sekiiZahyo).x * zoom
		Dim nanZahyoY As Single = myZahyo.toMelleno(sekiiZahyo).y * zoom
		g.DrawString(strBuff, fontM, br2, nanZahyoX, nanZahyoY, sf)

		strBuff = myLocation.ken & myLocation.shi & "版"
		deg = deg - intFontSizeM / myZahyo.seiyaR * 180 * 1.3
		sekiiZahyo.setValue(12, deg)
		nanZahyoX = myZahyo.toMelleno(sekiiZahyo).x * zoom
		nanZahyoY = myZahyo.toMelleno(sekiiZahyo).y * zoom
		g.DrawString(strBuff, fontM, br2, nanZahyoX, nanZahyoY, sf)

		strBuff = "星座早見盤"
		deg = deg - intFontSizeM / myZahyo.seiyaR * 180 * 1.3
		sekiiZahyo.setValue(12, deg)
		nanZahyoX = myZahyo.toMelleno(sekiiZahyo).x * zoom
		nanZahyoY = myZahyo.toMelleno(sekiiZahyo).y * zoom
		g.DrawString(strBuff, fontM, br2, nanZahyoX, nanZahyoY, sf)

		strBuff = "(" & myLocation.tokeiHokui & ")"
		strBuff = strBuff.Replace("E", "東経")
		strBuff = strBuff.Replace("N", "北緯")
		strBuff = strBuff.Replace("°", "度")
		strBuff = strBuff.Replace("′", "分")
		strBuff = strBuff.Replace("″", "秒")
		deg = deg - intFontSizeM / myZahyo.seiyaR * 180 * 1.5
		sekiiZahyo.setValue(12, deg)
		nanZahyoX = myZahyo.toMelleno(sekiiZahyo).x * zoom
		nanZahyoY = myZahyo.toMelleno(sekiiZahyo).y * zoom
		g.DrawString(strBuff, fontS, br3, nanZahyoX, nanZahyoY, sf)

		' Its step is measured with the small font size even though the line is drawn in the large
		' font.
		strBuff = Me.userNanText
		deg = deg - intFontSizeS / myZahyo.seiyaR * 180 * 1.5
		sekiiZahyo.setValue(12, deg)
		nanZahyoX = myZahyo.toMelleno(sekiiZahyo).x * zoom
		nanZahyoY = myZahyo.toMelleno(sekiiZahyo).y * zoom
		g.DrawString(strBuff, fontL, br, nanZahyoX, nanZahyoY, sf)
		br.Dispose()
		br2.Dispose()
		br3.Dispose()
		fontL.Dispose()
		fontM.Dispose()
		fontS.Dispose()
		sf.Dispose()
	End Sub

	'  文字列の描画
	'text　==> 文字列
	' ライブラリ   Imports System.Drawing.Drawing2D
	Private Function drawTextArc2(ByVal text As String, ByVal ji As Single, ByVal deg As Single, _
 ByVal size As Single, ByVal fontName As String, ByVal fontColor As Color, _
 ByVal g As Graphics, ByVal zoom As Double) As Single
		' Draws text centred on ji around the ring at zahyoY, one rotated character at a time. The
		' second half of the string runs toward smaller ji, and the first half is laid out
		' backwards toward larger ji. Returns the ji reached past the first half's first
		' character, or ji itself for an empty string, since both loops are then skipped.
		Dim fontColor2 As SolidBrush
		Dim strBuff2 As String
		Dim zahyoY As Single
		Dim sf As StringFormat
		Dim sekiiZahyo As Tenmon.stcSekkeiSekiiZahyo
		Dim sizeS As Single
		Dim font As Font
		Dim lenStr As Integer
		Dim disp As Single
		Dim txtLen As Integer
		Dim strLen As Integer
		Dim asc As Integer
		Dim org As New Drawing2D.Matrix   '
		Dim mat2 As New Matrix
		Dim pf As PointF
		'**************************************************
		pf = New PointF
		fontColor2 = New SolidBrush(fontColor)
		sf = New StringFormat()
		Dim zahyo_x As Single
		Dim zahyo_y As Single
		Dim jiZen As Single
		Dim degZenGen As Single
		'**************************************************
		sizeS = size * zoom
		'フォントの設定
		font = New Font(New FontFamily(fontName), sizeS, FontStyle.Regular)
		'文字列をどの位置に描画するかを指定する
		sf.Alignment = StringAlignment.Center		'文字列ののX方向位置
		sf.LineAlignment = StringAlignment.Near   '文字列ののY方向位置


		'文字列の中心描画位置（デバイス座標系）
		'TransFormの指定（ポイントの基準は中心）

		Dim strBuff3 As String
		Dim suu As Integer
		Dim strBuff4 As String

		strLen = text.Length
		' This ring sits outside the title ring by the medium font size. With deg -90, size 16,
		' intFontSizeM 12, wakuWidth 10 and seiyaR 250 it is -90 + 38/250 × 234 = -54.432.
		zahyoY = deg + ((size + intFontSizeM + myZahyo.wakuWidth) / myZahyo.seiyaR) * 180 * 1.3

		disp = size
		strBuff3 = ""
		strBuff4 = ""
		If strLen > 0 Then
			' An odd length puts the extra character in the second half. "ABCDE" splits into "AB"
			' and "CDE", and "A" into "" and "A".
			suu = Int(strLen / 2)
			strBuff3 = text.Substring(0, suu)
			strBuff4 = text.Substring(suu)
			txtLen = strBuff4.Length
		End If
		'***********************************************************************
		jiZen = ji
		For lenStr = 0 To txtLen - 1
			strBuff2 = strBuff4.Substring(lenStr, 1)
			asc = Microsoft.VisualBasic.Asc(strBuff2)
			' Characters with Asc 0 to 255 take half width. The step turns arc length into ji as
			' disp / (π·seiyaR) × 12, so disp 5 on seiyaR 250 moves about 0.0764, which is 1.15°.
			If 0 <= asc And asc <= 255 Then
				disp = size / 2 * 1.1
			Else
				disp = size * 1.1
			End If
			' The position moves a full disp before drawing and half a disp after, so each
			' character takes 1.5 disp of arc.
			jiZen = jiZen - disp / (Math.PI * myZahyo.seiyaR) * 12
			'文字列を描画する
			'Trans Form の開始
			degZenGen = (jiZen * 15) - 180
			sekiiZahyo.setValue(jiZen, zahyoY)
			zahyo_x = myZahyo.toMelleno(sekiiZahyo).x * zoom
			zahyo_y = myZahyo.toMelleno(sekiiZahyo).y * zoom
			pf = New PointF(zahyo_x, zahyo_y)

			' mat2 replaces the Graphics transform outright for this one character, and the saved
			' one is restored afterwards, so no transform set by the caller is combined in.
			mat2.Reset()
			mat2.RotateAt(degZenGen, pf, MatrixOrder.Append)
			org = g.Transform
			g.Transform = mat2
			g.DrawString(strBuff2, font, fontColor2, zahyo_x, zahyo_y, sf)
			g.Transform = org

			jiZen = jiZen - disp / (Math.PI * myZahyo.seiyaR) * 12 / 2
		Next

		' Restarts at ji and walks the first half from its last character back to its first. The
		' step order is mirrored (half before, full after) so the two halves meet at ji.
		jiZen = ji
		For lenStr = 1 To suu
			strBuff2 = strBuff3.Substring(suu - lenStr, 1)
			asc = Microsoft.VisualBasic.Asc(strBuff2)
			If 0 <= asc And asc <= 255 Then
				disp = size / 2 * 1.1
			Else
				disp = size * 1.1
			End If
			jiZen = jiZen + disp / (Math.PI * myZahyo.seiyaR) * 12 / 2
			degZenGen = (jiZen * 15) - 180
			sekiiZahyo.setValue(jiZen, zahyoY)
			zahyo_x = myZahyo.toMelleno(sekiiZahyo).x * zoom
			zahyo_y = myZahyo.toMelleno(sekiiZahyo).y * zoom
			pf = New PointF(zahyo_x, zahyo_y)
			mat2.Reset()
			mat2.RotateAt(degZenGen, pf, MatrixOrder.Append)
			org = g.Transform
			g.Transform = mat2
			g.DrawString(strBuff2, font, fontColor2, zahyo_x, zahyo_y, sf)
			g.Transform = org

			jiZen = jiZen + disp / (Math.PI * myZahyo.seiyaR) * 12

		Next

		mat2.Dispose()
		org.Dispose()
		sf.Dispose()

		Return jiZen
	End Function


	'  文字列の描画
	'text　==> 文字列
	' ライブラリ   Imports System.Drawing.Drawing2D
	Private Function drawTextArc(ByVal text As String, ByVal ji As Single, ByVal deg As Single, _
 ByVal size As Single, ByVal fontName As String, ByVal fontColor As Color, _
 ByVal g As Graphics, ByVal zoom As Double) As Single
		' Draws text around the ring starting at ji and moving toward smaller ji, each character
		' rotated to the ring, and returns the ji past the last character. A ★ followed by a code
		' draws a symbol instead: circles for １ to ４, spectrum dots for Ｏ Ｂ Ａ Ｆ Ｇ Ｋ Ｍ, and planet
		' symbols for 金 火 木 土. A full-width space is then printed in place of the glyph.
		Dim fontColor2 As SolidBrush
		Dim fontColor4 As SolidBrush
		Dim strBuff2 As String
		Dim zahyoY As Single
		Dim sf As StringFormat
		Dim sekiiZahyo As Tenmon.stcSekkeiSekiiZahyo
		Dim sizeS As Single
		Dim font As Font
		Dim lenStr As Integer
		Dim disp As Single
		Dim strLen As Integer
		Dim asc As Integer
		Dim org As New Drawing2D.Matrix	'
		Dim mat2 As New Matrix
		Dim pen As Pen
		Dim pf As PointF
		'**************************************************
		Dim br As SolidBrush

		'**************************************************
		pf = New PointF
		fontColor2 = New SolidBrush(fontColor)
		sf = New StringFormat()
		pen = New Pen(myKoses.color)
		br = New SolidBrush(myKoses.color)
		fontColor4 = New SolidBrush(Drawing.Color.White)
		Dim sekiiDeg As Single
		Dim zahyo_x As Single
		Dim zahyo_y As Single
		Dim jiZen As Single
		Dim degZenGen As Single
		Dim r_buff As Single
		'**************************************************
		sizeS = size * zoom
		'フォントの設定
		font = New Font(New FontFamily(fontName), sizeS, FontStyle.Regular)
		'文字列をどの位置に描画するかを指定する
		sf.Alignment = StringAlignment.Center		'文字列ののX方向位置
		sf.LineAlignment = StringAlignment.Near   '文字列ののY方向位置

		'文字列の中心描画位置（デバイス座標系）
		'TransFormの指定（ポイントの基準は中心）

		strLen = text.Length
		' Same ring formula as drawTextArc2 but without the medium font size, so this ring lies
		' inside that one.
		zahyoY = deg + ((size + myZahyo.wakuWidth) / myZahyo.seiyaR) * 180 * 1.3
		disp = size

		jiZen = ji
		For lenStr = 0 To strLen - 1
			strBuff2 = text.Substring(lenStr, 1)
			asc = Microsoft.VisualBasic.Asc(strBuff2)
			' Here half-width characters take exactly size / 2, with no 1.1 factor.
			If 0 <= asc And asc <= 255 Then
				disp = size / 2
			Else
				disp = size * 1.1
			End If

			jiZen = jiZen - disp / (Math.PI * myZahyo.seiyaR) * 12

			degZenGen = (jiZen * 15) - 180

			' lenStr is advanced inside the For loop so the code character is consumed and not
			' printed. It gets no step of its own; the symbol uses the step worked out from the ★.
			If strBuff2 = "★" Then
				lenStr = lenStr + 1
				strBuff2 = text.Substring(lenStr, 1)
				If strBuff2 = "１" Or strBuff2 = "２" Or strBuff2 = "３" Or strBuff2 = "４" Then
					' Markers sit half a font size nearer deg than the text. With deg -90, size
					' 10, wakuWidth 10 and seiyaR 250, the text ring is -71.28 and the marker ring
					' is -75.96.
					sekiiDeg = deg + ((size / 2 + myZahyo.wakuWidth) / myZahyo.seiyaR) * 180 * 1.3
					sekiiZahyo.setValue(jiZen, sekiiDeg)
					zahyo_x = myZahyo.toMelleno(sekiiZahyo).x * zoom
					zahyo_y = myZahyo.toMelleno(sekiiZahyo).y * zoom
					' The radius shrinks with the code: width/2, 5·width/18, width/6 and width/10.
					' Width 12 at zoom 1 gives 6, about 3.33, 2 and 1.2.
					Select Case strBuff2
						Case "１"
							r_buff = 6 * myKoses.width / 6 / 2 * zoom
						Case "２"
							r_buff = 5 * myKoses.width / 6 / 3 * zoom
						Case "３"
							r_buff = 4 * myKoses.width / 6 / 4 * zoom
						Case "４"
							r_buff = 3 * myKoses.width / 6 / 5 * zoom
					End Select
					' The fill flag chooses between solid circles and outlines, both in
					' myKoses.color.
					If myKoses.fill = True Then
						g.FillEllipse(br, zahyo_x - r_buff, zahyo_y - r_buff, r_buff * 2, r_buff * 2)
					Else
						g.DrawEllipse(pen, zahyo_x - r_buff, zahyo_y - r_buff, r_buff * 2, r_buff * 2)
					End If
					strBuff2 = "　"
				ElseIf strBuff2 = "Ｏ" Or strBuff2 = "Ｂ" Or strBuff2 = "Ａ" Or strBuff2 = "Ｆ" Or _
					   strBuff2 = "Ｇ" Or strBuff2 = "Ｋ" Or strBuff2 = "Ｍ" Then
					sekiiDeg = deg + ((size / 2 + myZahyo.wakuWidth) / myZahyo.seiyaR) * 180 * 1.3
					sekiiZahyo.setValue(jiZen, sekiiDeg)
					zahyo_x = myZahyo.toMelleno(sekiiZahyo).x * zoom
					zahyo_y = myZahyo.toMelleno(sekiiZahyo).y * zoom
					Select Case strBuff2
						Case "Ｏ"
							fontColor4.Color = myKoses.spectrumColor("O")
						Case "Ｂ"
							fontColor4.Color = myKoses.spectrumColor("B")
						Case "Ａ"
							fontColor4.Color = myKoses.spectrumColor("A")
						Case "Ｆ"
							fontColor4.Color = myKoses.spectrumColor("F")
						Case "Ｇ"
							fontColor4.Color = myKoses.spectrumColor("G")
						Case "Ｋ"
							fontColor4.Color = myKoses.spectrumColor("K")
						Case "Ｍ"
							fontColor4.Color = myKoses.spectrumColor("M")
					End Select
					' Spectrum dots are always filled, at the first-size radius, in the color
					' spectrumColor returns for the code.
					r_buff = 6 * myKoses.width / 6 / 2 * zoom
					g.FillEllipse(fontColor4, zahyo_x - r_buff, zahyo_y - r_buff, r_buff * 2, r_buff * 2)
					strBuff2 = "　"
				ElseIf strBuff2 = "金" Or strBuff2 = "火" Or strBuff2 = "木" Or _
					   strBuff2 = "土" Then
					sekiiDeg = deg + ((size / 2 + myZahyo.wakuWidth) / myZahyo.seiyaR) * 180 * 1.3
					sekiiZahyo.setValue(jiZen, sekiiDeg)
					zahyo_x = myZahyo.toMelleno(sekiiZahyo).x * zoom
					zahyo_y = myZahyo.toMelleno(sekiiZahyo).y * zoom
					' All four planets are sized by myVenus.width. degZenGen is passed so each
					' symbol turns with the text.
					r_buff = myVenus.width * zoom
					Select Case strBuff2
						Case "金"
							myVenus.drawVenus(degZenGen, zahyo_x, zahyo_y, r_buff, myVenus.color, g)
						Case "火"
							myMars.drawMars(degZenGen, zahyo_x, zahyo_y, r_buff, myMars.color, g)
						Case "木"
							myJupiter.drawJupiter(degZenGen, zahyo_x, zahyo_y, r_buff, myJupiter.color, g)
						Case "土"
							mySaturn.drawSaturn(degZenGen, zahyo_x, zahyo_y, r_buff, mySaturn.color, g)
					End Select
					strBuff2 = "　"
				End If
			End If

			' Whatever strBuff2 now holds, a real character or the blank after a marker, goes on
			' the text ring.
			sekiiZahyo.setValue(jiZen, zahyoY)
			zahyo_x = myZahyo.toMelleno(sekiiZahyo).x * zoom
			zahyo_y = myZahyo.toMelleno(sekiiZahyo).y * zoom
			pf = New PointF(zahyo_x, zahyo_y)
			mat2.Reset()
			mat2.RotateAt(degZenGen, pf, MatrixOrder.Append)
			org.Dispose()
			org = g.Transform
			g.Transform = mat2
			g.DrawString(strBuff2, font, fontColor2, zahyo_x, zahyo_y, sf)
			g.Transform = org

			' The half step after drawing matches drawTextArc2, giving 1.5 disp per character.
			jiZen = jiZen - disp / (Math.PI * myZahyo.seiyaR) * 12 / 2
		Next

		mat2.Dispose()
		org.Dispose()
		sf.Dispose()
		font.Dispose()
		pen.Dispose()
		fontColor2.Dispose()
		br.Dispose()
		fontColor4.Dispose()

		Return jiZen
	End Function

	''' <summary>
	''' Draws text centred on (x, y) and rotated by ang degrees about that point. x, y and size are
	''' used as given, with no zoom, and the Graphics transform is replaced for the call and
	''' restored afterwards.
	''' </summary>
	Private Sub drawText(ByVal text As String, ByVal ang As Single, ByVal x As Single, _
  ByVal y As Single, ByVal size As Single, ByVal fontName As String, ByVal fontColor As Color, _
   ByVal g As Graphics)
		Dim font As New Font(New FontFamily(fontName), size, FontStyle.Regular)
		Dim fontColor2 As New SolidBrush(fontColor)
		Dim org As New Drawing2D.Matrix
		Dim mat2 As New Matrix
		Dim pf As PointF
		pf = New PointF
		Dim sf As New StringFormat()
		sf.Alignment = StringAlignment.Center
		sf.LineAlignment = StringAlignment.Center
		'文字列の中心描画位置（デバイス座標系）
		'TransFormの指定（ポイントの基準は中心）
		' 回転軸の中心位置・角度を指定する必要がある、その指定位置が次のPointFである（デバイス座標系）
		'**  ang は x,y の中心なので　**
		pf = New PointF(x, y)

		mat2.Reset()
		mat2.RotateAt(ang, pf, MatrixOrder.Append)
		org = g.Transform
		g.Transform = mat2
		g.DrawString(text, font, fontColor2, x, y, sf)
		g.Transform = org
		mat2.Dispose()
		org.Dispose()
		sf.Dispose()
	End Sub
End Class
