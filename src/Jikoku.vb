' Draws the time ring: two concentric circles (radius seiyaR, and seiyaR minus wakuWidth) and 144
' ticks, one every 10 minutes over 24 hours, each with a rotated label. The constructor takes the
' shared SeizuZahyo and sets defaults, including a tokeiDo of 135. draw shifts every position by
' (tokeiDo − 135) / 15 hours, maps each tick end through toMelleno, scales it by zoom and passes
' the labels to drawText.
Option Strict On
Option Explicit On

Public Class Jikoku

 Private intYear As Integer
 Private intMonth As Integer
 Private intFontSizeJi As Integer  '時数字フォントのポイント数
 Private intFontSizeFun As Integer '分数字フォントのポイント数
 Private strFontName As String     '描画する文字のフォント名
 Private clrFontColor As System.Drawing.Color    '文字色
 Private clrColor As System.Drawing.Color        '罫線色
 Private sngTokeiDo As Single
 Private myZahyo As SeizuZahyo   '製図座標

 Public Sub New(ByVal zahyo As SeizuZahyo)

  intFontSizeJi = 8
  intFontSizeFun = 4
  clrColor = Drawing.Color.Black
  clrFontColor = Drawing.Color.Black
  strFontName = "ＭＳ ゴシック"
  sngTokeiDo = 135
  myZahyo = zahyo

 End Sub

 Public Property year() As Integer
  Get
   Return intYear
  End Get
  Set(ByVal Value As Integer)
   intYear = Value
  End Set
 End Property

 Public Property month() As Integer
  Get
   Return intMonth
  End Get
  Set(ByVal Value As Integer)
   intMonth = Value
  End Set
 End Property

 Public Property color() As System.Drawing.Color
  Get
   Return clrColor
  End Get
  Set(ByVal Value As System.Drawing.Color)
   clrColor = Value
  End Set
 End Property

 Public Property tokeiDo() As Single
  Get
   Return sngTokeiDo
  End Get
  Set(ByVal value As Single)
   sngTokeiDo = value
  End Set
 End Property

 Public Property fontSizeJi() As Integer
  Get
   Return intFontSizeJi
  End Get
  Set(ByVal value As Integer)
   intFontSizeJi = value
  End Set
 End Property

 Public Property fontSizeFun() As Integer
  Get
   Return intFontSizeFun
  End Get
  Set(ByVal value As Integer)
   intFontSizeFun = value
  End Set
 End Property

 Public Property fontColor() As System.Drawing.Color
  Get
   Return clrFontColor
  End Get
  Set(ByVal value As System.Drawing.Color)
   clrFontColor = value
  End Set
 End Property

 Public Property fontName() As String
  Get
   Return strFontName
  End Get
  Set(ByVal Value As String)
   strFontName = Value
  End Set
 End Property

 Public Sub draw(ByVal zenOrNan As Boolean, ByVal g As Drawing.Graphics, ByVal zoom As Double)

  Dim Ang As Single  '数字を含むパスの験者角
  Dim myPen As New Drawing.Pen(clrColor)  '罫線の描画に使用するペン
  Dim i, ii As Integer
  Dim sngJisa As Single
  Dim intRad, intW, intD As Single
  Dim toru As Tenmon.stcSekkeiSekiiZahyo  '計算に使用するための構造体
  Dim jiJikoku, daiJikoku, shoJikoku, jiShoJikoku, jiDaiJikoku As Single  'ラージバッファー
  Dim sngFont As Single
  Dim jiJikokuHX, jiJikokuHY As Single
  Dim jiShoJikokuHX, jiShoJikokuHY As Single
  Dim jiWakuW, jiWakuH, jiWakuD As Single
  Dim jiGoKeika As Single
  Dim strJikoku As String
  Dim wakuW As Single
  Dim x, y, w As Single

  x = myZahyo.x0             '基本円中心のx座標
  y = myZahyo.y0             '基本円中心のy座標
  intRad = myZahyo.seiyaR    '整約円半径
  wakuW = myZahyo.wakuWidth  '文字飾り枠幅

  ' w and intW are the top-left corner of the square around the outer circle and intD is its side,
  ' all already multiplied by zoom; the jiWaku values below do the same for the inner circle.
  w = CSng((x - intRad) * zoom)   '整約円外接四角の表示座標に変換した左上座標　引数には、ズームオン
  intW = CSng((y - intRad) * zoom)
  intD = CSng(intRad * 2 * zoom)  '整約円外接四角の表示座標に変換した一辺の長さ　引数には、ズームオン


  jiWakuW = CSng((x - intRad + wakuW) * zoom)
  jiWakuH = CSng((y - intRad + wakuW) * zoom)
  jiWakuD = CSng((intRad - wakuW) * 2 * zoom)

  g.DrawEllipse(myPen, w, intW, intD, intD)

  g.DrawEllipse(myPen, jiWakuW, jiWakuH, jiWakuD, jiWakuD)

  ' Each 15 of tokeiDo make one hour: tokeiDo 139.5 gives sngJisa 0.3, so every tick moves by 18
  ' minutes.
  sngJisa = (sngTokeiDo - 135) / 15

  ' shoJikoku is wakuWidth / seiyaR × 45. Starting from jiJikoku (−90), hour ticks extend 2 ×
  ' shoJikoku, 30-minute ticks shoJikoku, and the other 10-minute ticks half of it, so hour marks
  ' are four times as long as plain 10-minute marks.
  shoJikoku = CSng(myZahyo.wakuWidth / myZahyo.seiyaR * 180 / 4)  '2分

  jiJikoku = -90  '1時
  jiShoJikoku = jiJikoku + shoJikoku * 2
  daiJikoku = jiJikoku + shoJikoku
  jiDaiJikoku = jiJikoku + shoJikoku / 2

  ' i is the hour 0 to 23 and ii the 10-minute step 0 to 5. ii / 6 is floating division, so ii = 3
  ' adds 0.5 hour.
  For i = 0 To 23
   For ii = 0 To 5
    If zenOrNan = True Then '前期が真なら
     ' Example, front face, i = 3, ii = 3, sngJisa 0: jiGoKeika = 12 − 3.5 = 8.5 and Ang = 180 +
     ' 127.5 = 307.5. The back face adds instead, giving 15.5 and 412.5.
     jiGoKeika = CSng(12 - (i + ii / 6) - sngJisa)  '時数値の計算 i :時 ii :10分
     Ang = 180 + jiGoKeika * 15 '数字の角度
    Else
     jiGoKeika = CSng(12 + (i + ii / 6) + sngJisa)                '時数値の計算 i :時 ii :10分
     Ang = 180 + jiGoKeika * 15 '数字の角度
    End If
    ' Every tick starts from the same jiJikoku value; only the outer end chosen below varies.
    toru.setValue(jiGoKeika, jiJikoku)  '時
    jiJikokuHX = CSng(myZahyo.toMelleno(toru).x * zoom)
    jiJikokuHY = CSng(myZahyo.toMelleno(toru).y * zoom)

    If ii = 0 Then  '文字
     ' Str adds a leading space, so hour 3 reads ' 3時' and the minute labels read ' 10' to ' 50'.
     strJikoku = Str(i) & "時"
     sngFont = CSng(intFontSizeJi * zoom)
     toru.setValue(jiGoKeika, jiShoJikoku)  '時
    Else
     If ii = 3 Then
      strJikoku = Str(ii * 10)
      sngFont = CSng(intFontSizeFun * zoom)
      toru.setValue(jiGoKeika, daiJikoku)  '時
     Else
      strJikoku = Str(ii * 10)
      sngFont = CSng(intFontSizeFun * zoom)
      toru.setValue(jiGoKeika, jiDaiJikoku)  '時
     End If
    End If
    jiShoJikokuHX = CSng(myZahyo.toMelleno(toru).x * zoom)
    jiShoJikokuHY = CSng(myZahyo.toMelleno(toru).y * zoom)
    g.DrawLine(myPen, jiJikokuHX, jiJikokuHY, jiShoJikokuHX, jiShoJikokuHY)
    ' Option Strict requires explicit CInt here. CInt rounds halves to even, so 307.5 degrees
    ' becomes 308.
    drawText(strJikoku, _
     CInt(Ang), CInt(jiShoJikokuHX), _
       CInt(jiShoJikokuHY), CInt(sngFont), _
         clrFontColor, strFontName, g)

   Next
  Next

  myPen.Dispose()

 End Sub  'method draw


 ''' <summary>
 ''' Rotates the Graphics by ang degrees about (x, y), draws the text centred horizontally with its
 ''' bottom edge on that point (LineAlignment Far), then restores the saved transform.
 ''' </summary>
 Private Sub drawText(ByVal text As String, _
ByVal ang As Integer, _
ByVal x As Integer, _
ByVal y As Integer, _
ByVal size As Integer, _
ByVal fontColor As System.Drawing.Color, _
ByVal fontName As String, _
ByVal g As Drawing.Graphics)

  Dim myMatrix, save_matrix As New Drawing.Drawing2D.Matrix
  Dim sf As System.Drawing.StringFormat
  Dim myBrush As System.Drawing.SolidBrush
  Dim myFont As System.Drawing.Font
  Dim pointA As New Drawing.PointF

  sf = New StringFormat
  myBrush = New SolidBrush(fontColor)
  sf.Alignment = StringAlignment.Center
  sf.LineAlignment = StringAlignment.Far
  Dim ff As New FontFamily(fontName)
  myFont = New Font(ff, size, FontStyle.Regular)

  pointA = New PointF(x, y)
  myMatrix.Reset()
  myMatrix.RotateAt(ang, pointA, Drawing2D.MatrixOrder.Append)

  save_matrix = g.Transform

  ' Replacing the transform rather than multiplying it means only this rotation is in effect; the
  ' coordinates passed in are already zoomed.
  g.Transform = myMatrix

  g.DrawString(text, myFont, myBrush, x, y, sf)
  g.Transform = save_matrix

  myMatrix.Dispose()
  save_matrix.Dispose()

  sf.Dispose()
  myBrush.Dispose()
  myFont.Dispose()
  ff.Dispose()

 End Sub

End Class
