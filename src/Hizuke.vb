' Draws the date ring of the chart: a circle of radius seiyaR plus wakuWidth around the centre
' held by SeizuZahyo, a tick for every day of the year placed by its angle from month 3 day 21,
' and rotated labels for months and for days 10, 20 and 30. The constructor stores the shared
' SeizuZahyo and sets default fonts, colours and the current year, and the properties may change
' these before draw is called. draw maps each point through toMelleno, scales it by zoom, and
' hands each label to drawText, which rotates the Graphics about the label point.
Option Explicit On
Option Infer Off

Public Class Hizuke

 Private myZahyo As SeizuZahyo                '製図座標
 Private intFontSizeGatsu As Integer          '月数字のフォントサイズ
 Private intFontSizeNichi As Integer          '日数字のフォントサイズ
 Private clrColor As System.Drawing.Color     '罫線の色
 Private clrFontColorGatsu As System.Drawing.Color    '月数字の文字色
 Private clrFontColorNichi As System.Drawing.Color    '日数字の文字色
 Private strFontNameGatsu As String           'フォント名（英、仮）
 Private strFontNameNichi As String           'フォント名（英、仮）
 Private intYear As Integer

 Public Sub New(ByVal zahyo As SeizuZahyo)

  myZahyo = zahyo
  intFontSizeGatsu = 8
  intFontSizeNichi = 4
  clrColor = Drawing.Color.Black
  clrFontColorGatsu = Drawing.Color.Black
  clrFontColorNichi = Drawing.Color.Black
  strFontNameGatsu = "ＭＳ ゴシック"
  strFontNameNichi = "ＭＳ ゴシック"
  intYear = Today.Year

 End Sub

 Public Property year() As Integer
  Get
   Return intYear
  End Get
  Set(ByVal Value As Integer)
   intYear = Value
  End Set
 End Property

 Public Property color() As System.Drawing.Color
  Get
   Return clrColor
  End Get
  Set(ByVal value As System.Drawing.Color)
   clrColor = value
  End Set
 End Property

 Public Property fontSizeGatsu() As Integer
  Get
   Return intFontSizeGatsu
  End Get
  Set(ByVal value As Integer)
   intFontSizeGatsu = value
  End Set
 End Property

 Public Property fontSizeNichi() As Integer
  Get
   Return intFontSizeNichi
  End Get
  Set(ByVal value As Integer)
   intFontSizeNichi = value
  End Set
 End Property

 Public Property fontColorGatsu() As System.Drawing.Color
  Get
   Return clrFontColorGatsu
  End Get
  Set(ByVal value As System.Drawing.Color)
   clrFontColorGatsu = value
  End Set
 End Property

 Public Property fontColorNichi() As System.Drawing.Color
  Get
   Return clrFontColorNichi
  End Get
  Set(ByVal value As System.Drawing.Color)
   clrFontColorNichi = value
  End Set
 End Property

 Public Property fontNameGatsu() As String
  Get
   Return strFontNameGatsu
  End Get
  Set(ByVal value As String)
   strFontNameGatsu = value
  End Set
 End Property

 Public Property fontNameNichi() As String
  Get
   Return strFontNameNichi
  End Get
  Set(ByVal value As String)
   strFontNameNichi = value
  End Set
 End Property

 Public Sub draw(ByVal zenOrNan As Boolean, ByVal g As Drawing.Graphics, ByVal zoom As Single)

  Dim Ang As Single  '数字を含むパスの験者角
  Dim sngPi As Single = Math.PI
  Dim myPen As New Drawing.Pen(clrColor)        '罫線のペン
  Dim intDayCount As Integer = 0                   '積算の日数
  Dim intDayMax As Integer              '2月の日数
  Dim intMonthDays As Integer           'その月の日数
  Dim iGetu, iDay As Integer                       '制御変数
  Dim intSumDays As Integer                        '年間の合計日数
  Dim chokkei As Single
  Dim sngRad As Single                             '南中を零とする角度
  Dim kyoku As Tenmon.stcSekkeiSekiiZahyo          '計算に使用するための構造体
  Dim toru1, toru2 As Tenmon.stcSekkeiSekiiZahyo '計算に使用するための構造体
  Dim bafGatsu, bafDai, bafJun As Single  'ラージバッファー
  Dim bafNichiDai, bafNichiChu, bafNichiSho, bafNichiNa As Single
  Dim bafSho As Single                    'スモールバッファー
  Dim fontPt As Single         '描画する文字のフォントのサイズ（ポイント）
  Dim strText As String        '描画する文字列
  Dim toru1HX, toru1HY, toru2HX, toru2HY, toruGatsuHX, toruGatsuHY As Single  '製図尺位座標を描画座標に変換した値
  Dim sngX1, sngY1, sngXHosei, sngYHosei As Single

  sngX1 = myZahyo.x0 - myZahyo.seiyaR - myZahyo.wakuWidth  '整約円の外接正方形の左上座標
  sngY1 = myZahyo.y0 - myZahyo.seiyaR - myZahyo.wakuWidth
  sngXHosei = sngX1 * zoom  '表示座標に変換されたX座標(ズーム対応)
  sngYHosei = sngY1 * zoom  '表示座標に変換されたY座標(ズーム対応)
  chokkei = (myZahyo.seiyaR + myZahyo.wakuWidth) * 2 * zoom   '整約円の外接四角の一辺の長さ(ズーム対応)
  g.DrawEllipse(myPen, sngXHosei, sngYHosei, chokkei, chokkei)

  ' bafSho is π × wakuWidth / seiyaR. Subtracting fractions of it from bafGatsu (−π/2) gives the
  ' second value passed to setRadValue, which sets where a tick ends: the full amount for day 1, a
  ' third for days 10, 20 and 30, a quarter for days 5, 15 and 25, and an eighth otherwise. Month
  ' labels sit at half.
  bafSho = sngPi / myZahyo.seiyaR * myZahyo.wakuWidth
  bafGatsu = -sngPi / 2

  bafDai = bafGatsu - bafSho
  bafJun = bafGatsu - bafSho / 2
  bafNichiDai = bafGatsu - bafSho / 3
  bafNichiChu = bafGatsu - bafSho / 4
  bafNichiSho = bafGatsu - bafSho / 8

  ' Only divisibility by 4 is tested, so 2024 gives a 29-day February and 366 days while 2023
  ' gives 28 and 365. intSumDays is the divisor that spreads all days over one full turn.
  If intYear Mod 4 = 0 Then   '閏年なら2月の最大値を29とする
   intDayMax = 29
   intSumDays = 366
  Else
   intDayMax = 28
   intSumDays = 365
  End If

  ' For each month 1 to 12, exactly one of the three tests below reassigns intMonthDays.
  ' intDayCount holds the days of all earlier months.
  For iGetu = 1 To 12

   If iGetu = 1 Or iGetu = 3 _
   Or iGetu = 5 Or iGetu = 7 _
   Or iGetu = 8 Or iGetu = 10 _
   Or iGetu = 12 Then
    intMonthDays = 31
   End If

   If iGetu = 4 Or iGetu = 6 _
   Or iGetu = 9 Or iGetu = 11 Then
    intMonthDays = 30
   End If

   If iGetu = 2 Then
    intMonthDays = intDayMax
   End If

   For iDay = 1 To intMonthDays

    If zenOrNan = True Then '前期が真なら
     ' 31 + intDayMax + 21 is the day-of-year of month 3 day 21, which therefore lands at angle 0.
     ' Example for a common year, month 1 day 1: (0 + 1 − 80) / 365 × 2π ≈ −1.36 rad, so Ang ≈
     ' −180 − 77.9 = −257.9 degrees.
     sngRad = (2 * sngPi * (intDayCount + iDay - 31 - intDayMax - 21)) / intSumDays    '南中を零とする角度
     Ang = -180 + sngRad * 180 / sngPi   '数字の角度
    Else                     '前期が偽なら
     ' The other face runs the opposite way: the sign of sngRad is flipped and Ang is mirrored, so
     ' the same day gives +1.36 rad and about 257.9 degrees.
     sngRad = (-2 * sngPi * (intDayCount + iDay - 31 - intDayMax - 21)) / intSumDays    '南中を零とする角度
     Ang = 180 + sngRad * 180 / sngPi   '数字の角度
    End If
    If iDay = 1 Then
     bafNichiNa = bafDai
    ElseIf iDay = 10 Or iDay = 20 Or iDay = 30 Then
     bafNichiNa = bafNichiDai
    ElseIf iDay = 5 Or iDay = 15 Or iDay = 25 Then
     bafNichiNa = bafNichiChu
    Else
     bafNichiNa = bafNichiSho
    End If

    ' Every tick starts at the bafGatsu value and ends at the length chosen above. toMelleno maps
    ' the structure into chart coordinates, and the result is scaled by zoom to match the circle.
    kyoku.setRadValue(sngRad, bafGatsu)  '月データ
    toruGatsuHX = myZahyo.toMelleno(kyoku).x * zoom
    toruGatsuHY = myZahyo.toMelleno(kyoku).y * zoom

    toru1.setRadValue(sngRad, bafNichiNa)  '大内齋
    toru1HX = myZahyo.toMelleno(toru1).x * zoom  '描画座標に変換したX座標
    toru1HY = myZahyo.toMelleno(toru1).y * zoom  '描画座標に変換したY座標

    g.DrawLine(myPen, toruGatsuHX, toruGatsuHY, toru1HX, toru1HY)

    toru2.setRadValue(sngRad, bafJun)   'パス表記処理用
    toru2HX = myZahyo.toMelleno(toru2).x * zoom
    toru2HY = myZahyo.toMelleno(toru2).y * zoom

    ' The 月 character and the month number swap days 13 and 22 between the two faces because the
    ' angle direction is reversed, so the number keeps the same side of 月 on the drawn ring.
    If zenOrNan = True Then
     If iDay = 13 Then  '文字列を描く処理
      strText = "月"
      fontPt = intFontSizeGatsu * zoom
      drawText(strText, Ang, toru2HX, toru2HY, fontPt, clrFontColorGatsu, strFontNameGatsu, g)
     End If
     If iDay = 22 Then  '文字列を描く処理
      ' Str puts a leading space before non-negative numbers, so month 5 is drawn as ' 5'.
      strText = Str(iGetu)
      fontPt = intFontSizeGatsu * zoom
      drawText(strText, Ang, toru2HX, toru2HY, fontPt, clrFontColorGatsu, strFontNameGatsu, g)
     End If

     If iDay = 10 Or iDay = 20 Or iDay = 30 Then
      ' Day labels are drawn at the outer end of their own tick (toru1), not at the month-label
      ' position.
      strText = Str(iDay) & "日"
      fontPt = intFontSizeNichi * zoom
      drawText(strText, Ang, toru1HX, toru1HY, fontPt, clrFontColorNichi, strFontNameNichi, g)
     End If
    Else

     If iDay = 13 Then  '文字列を描く処理
      strText = Str(iGetu)
      fontPt = intFontSizeGatsu * zoom
      drawText(strText, Ang, toru2HX, toru2HY, fontPt, clrFontColorGatsu, strFontNameGatsu, g)
     End If
     If iDay = 22 Then  '文字列を描く処理
      strText = "月"
      fontPt = intFontSizeGatsu * zoom
      drawText(strText, Ang, toru2HX, toru2HY, fontPt, clrFontColorGatsu, strFontNameGatsu, g)
     End If

     If iDay = 10 Or iDay = 20 Or iDay = 30 Then
      strText = Str(iDay) & "日"
      fontPt = intFontSizeNichi * zoom
      drawText(strText, Ang, toru1HX, toru1HY, fontPt, clrFontColorNichi, strFontNameNichi, g)
     End If
    End If

   Next

   ' This must follow the day loop so that the next month's first day continues from the total of
   ' all earlier days.
   intDayCount += intMonthDays

  Next

  myPen.Dispose()
 End Sub

 ''' <summary>
 ''' Rotates the Graphics by ang degrees about (x, y), draws the text centred horizontally with its
 ''' top edge at that point, then restores the saved transform. The Single angle, position and size
 ''' from draw are narrowed to Integer on the call, so they arrive rounded to whole units.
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
  sf.LineAlignment = StringAlignment.Near
  Dim ff As New FontFamily(fontName)
  myFont = New Font(ff, size, FontStyle.Regular)

  pointA = New PointF(x, y)
  myMatrix.Reset()
  ' The rotation matrix replaces g.Transform rather than being multiplied into it, so only this
  ' rotation applies while drawing; the caller has already applied zoom to the coordinates.
  myMatrix.RotateAt(ang, pointA, Drawing2D.MatrixOrder.Append)

  ' 現在の拡大率、回転角度などを保存しておく
  save_matrix = g.Transform()

  ' 新しい拡大率、回転角度などを設定する
  g.Transform = myMatrix

  g.DrawString(text, myFont, myBrush, x, y, sf)
  ' Restoring the saved transform keeps the rotation from carrying over to the next tick or label
  ' that draw paints.
  g.Transform = save_matrix

  myMatrix.Dispose()
  save_matrix.Dispose()

  sf.Dispose()
  myBrush.Dispose()
  myFont.Dispose()
  ff.Dispose()

 End Sub

End Class
