' Draws a closed curve of 360 projected points with four rotated text labels, and keeps a list of
' image stamps that are drawn at a shared zoom. Chihei turns each whole degree into two radian
' angles by spherical trigonometry against the hokuiDo angle. It passes them to
' Tenmon.stcSekkeiSekiiZahyo.setRadValue and maps them with the SeizuZahyo's toMelleno, then
' scales by zoom. Chuji holds one image with position, size and its own zoom. Chujis loads a
' single image, stamps it into every Chuji added, stores the items in a fixed array from index 1,
' and supports undo, clear, drawing all and cloning.
Imports System.Drawing.Drawing2D

Public Class Chihei

    Private myZahyo As SeizuZahyo
    ''' <summary>
    ''' The SeizuZahyo is kept and used for every projected point; the other fields get defaults,
    ''' including 35 degrees for hokuiDo.
    ''' </summary>
    Public Sub New(ByVal zahyo As SeizuZahyo)
        myZahyo = zahyo

        clrColor = Color.Black
        clrFontColor = Color.Black
        intWidth = 2
        intFontSize = 12
        strFontName = "ＭＳ ゴシック"
        sngHokuiDo = 35
    End Sub

    Private intFontSize As Integer
    Public Property fontSize() As Integer
        Get
            Return intFontSize
        End Get
        Set(ByVal value As Integer)
            intFontSize = value
        End Set
    End Property

    Private intWidth As Integer

    Private clrFontColor As Color
    Public Property fontColor() As Color
        Get
            Return clrFontColor
        End Get
        Set(ByVal value As Color)
            clrFontColor = value
        End Set
    End Property

    Private strFontName As String
    Public Property fontName() As String
        Get
            Return strFontName
        End Get
        Set(ByVal value As String)
            strFontName = value
        End Set
    End Property

    Private clrColor As Color
    Public Property color() As Color
        Get
            Return clrColor
        End Get
        Set(ByVal value As Color)
            clrColor = value
        End Set
    End Property

    ''' <summary>
    ''' Held in degrees; both drawing methods convert it to radians, and it also tilts the east and
    ''' west labels.
    ''' </summary>
    Private sngHokuiDo As Single
    Public Property hokuiDo() As Single
        Get
            Return sngHokuiDo
        End Get
        Set(ByVal value As Single)
            sngHokuiDo = value
        End Set
    End Property


    ''' <summary>
    ''' Builds one polygon point per whole degree, then fills the polygon white and outlines it in
    ''' color, so the shape hides whatever lies under it.
    ''' </summary>
    Public Sub draw(ByVal g As Graphics, ByVal zoom As Double)

        Dim pi As Double = Math.PI
        Dim ang As Integer
        Dim cosH, cosW, cosA, sinA, tanH, tanW, tanA As Double
        Dim hokuiRad As Double
        Dim x, y As Integer

        Dim Tohayami As Tenmon.stcSekkeiSekiiZahyo

        Dim pen As New Pen(clrColor)

        Dim nbrush As New SolidBrush(Color.White)

        Dim plot(359) As PointF

        hokuiRad = sngHokuiDo * pi / 180

        ' Fixing am at pi/2 makes cos(am) 0 and sin(am) 1, so cosW reduces to sin(h)·cos(as1) and
        ' sinA to sin(as1).
        Dim am As Double = pi / 2
        Dim as1 As Double
        Dim as2 As Double
        Dim as3 As Double

        For ang = 0 To 359
            as1 = pi * ang / 180

            cosA = Math.Sin(hokuiRad) * Math.Cos(am) - Math.Cos(hokuiRad) * Math.Sin(am) * Math.Cos(as1)
            cosW = Math.Cos(hokuiRad) * Math.Cos(am) + Math.Sin(hokuiRad) * Math.Sin(am) * Math.Cos(as1)
            sinA = Math.Sin(am) * Math.Sin(as1)
            tanW = sinA / cosW
            tanA = Math.Atan(tanW)


            '象限により方位角を確定
            If ang <= 90 Then
                ' Atan only yields angles from -90 to 90 degrees, so for 90 < ang <= 270 pi is
                ' added to reach the far half; ang 180 gives tanA 0 and as2 = pi.
                as2 = tanA
            ElseIf ang < 180 Then
                as2 = pi + tanA
            ElseIf ang <= 270 Then
                as2 = pi + tanA
            Else
                as2 = tanA
            End If

            '高度角 南がゼロ、北がゼロ、東西がプラス
            If ang = 0 Then
                ' At 0 and 180 sin(as2) is zero or nearly so, and the general formula would divide
                ' by it; with hokuiDo 35 these give -55 and +55 degrees in radians.
                as3 = hokuiRad - pi / 2
            ElseIf ang = 180 Then
                as3 = pi / 2 - hokuiRad
            Else
                cosH = Math.Sin(am) * Math.Sin(as1) / Math.Sin(as2)
                tanH = cosA / cosH
                as3 = Math.Atan(tanH)
            End If

            Tohayami.setRadValue(as2, as3)

            ' Coordinates are rounded to whole pixels before going into the PointF array.
            x = CInt(myZahyo.toMelleno(Tohayami).x * zoom)
            y = CInt(myZahyo.toMelleno(Tohayami).y * zoom)

            plot(ang).X = x
            plot(ang).Y = y

            Dim textSize As Integer = CInt(intFontSize * zoom)

            If ang = 0 Then
                Dim angle As Integer = 180
                Dim haya As String = "南"
                drawText(haya, angle, x, y, textSize, clrFontColor, strFontName, g)
            End If

            If ang = 180 Then
                Dim angle As Integer = 0
                Dim haya As String = "北"
                drawText(haya, angle, x, y, textSize, clrFontColor, strFontName, g)
            End If

            If ang = 90 Then
                ' With hokuiDo 35 the east label turns 90 - 105 - 35 = -50 degrees, and the west
                ' label 270 + 105 + 35 = 410, the same as 50.
                Dim angle As Integer = CInt(ang - 105 - sngHokuiDo)
                Dim haya As String = "東"
                drawText(haya, angle, x, y, textSize, clrFontColor, strFontName, g)
            End If

            If ang = 270 Then
                Dim angle As Integer = CInt(ang + 105 + sngHokuiDo)
                Dim haya As String = "西"
                drawText(haya, angle, x, y, textSize, clrFontColor, strFontName, g)
            End If

        Next

        ' Runs only after the loop, once all 360 entries of plot are set.
        g.FillPolygon(nbrush, plot)
        g.DrawPolygon(pen, plot)
        pen.Dispose()
        nbrush.Dispose()

    End Sub

    ''' <summary>
    ''' Traces the same kind of closed curve, but the loop is split into three arcs with different
    ''' am and as1 inputs, and every azimuth is turned a further half circle before projection.
    ''' </summary>
    Public Sub drawNan(ByVal g As Graphics, ByVal zoom As Double)
        Dim pi As Double = Math.PI
        Dim ang As Integer
        Dim cosH, cosW, cosA, sinA, tanH, tanW, tanA As Double
        Dim hokuiRad As Double
        Dim x, y As Integer

        Dim Tohayami As Tenmon.stcSekkeiSekiiZahyo

        Dim pen As New Pen(clrColor)

        Dim nbrush As New SolidBrush(Color.White)

        Dim plot(359) As PointF

        hokuiRad = sngHokuiDo * pi / 180

        Dim as1 As Double
        Dim am As Double
        Dim as2 As Double
        Dim as3 As Double

        Dim textSize As Integer = CInt(intFontSize * zoom)
        Dim angle As Integer
        Dim haya As String

        For ang = 0 To 359
            '90-0
            If ang > 90 And ang <= 270 Then
                ' From 90 to 270 as1 stays at pi/2 while am sweeps; below 90 am is 3pi/2 and as1
                ' rises from 0; above 270 am is pi/2 and as1 falls back toward 0.
                am = pi * ang / 180
                as1 = pi / 2
                '180-90度
            ElseIf ang <= 90 Then
                am = pi * 3 / 2
                as1 = ang * pi / 180
                '360-180度
            ElseIf ang > 270 Then
                am = pi / 2
                as1 = (360 - ang) * pi / 180
            End If

            cosA = Math.Sin(hokuiRad) * Math.Cos(as1) - Math.Cos(hokuiRad) * Math.Sin(as1) * Math.Cos(am)
            cosW = Math.Cos(hokuiRad) * Math.Cos(as1) + Math.Sin(hokuiRad) * Math.Sin(as1) * Math.Cos(am)
            sinA = Math.Sin(as1) * Math.Sin(am)
            tanW = sinA / cosW
            tanA = Math.Atan(tanW)


            '象限により方位角を確定
            If ang = 90 Then
                ' Except at exactly 90, every point gets pi added, so for ang 0 (am 3pi/2, as1 0)
                ' tanA is 0 and as2 is pi.
                as2 = tanA
            Else
                as2 = pi + tanA
            End If

            '高度角 南がゼロ、北がゼロ、東西がプラス
            If ang = 0 Or ang = 360 Then
                ' The loop ends at 359, so only ang 0 reaches this branch; both cases avoid
                ' dividing by sin(as2) near pi.
                as3 = -hokuiRad
            ElseIf ang = 180 Then
                as3 = pi / 2 - hokuiRad
            Else
                cosH = Math.Sin(as1) * Math.Sin(am) / Math.Sin(as2)
                tanH = cosA / cosH
                as3 = Math.Atan(tanH)
            End If

            ' The extra pi turns the azimuth a half circle, so the ang 0 point is projected at
            ' 2pi.
            Tohayami.setRadValue(as2 + pi, as3)

            x = CInt(myZahyo.toMelleno(Tohayami).x * zoom)
            y = CInt(myZahyo.toMelleno(Tohayami).y * zoom)

            plot(ang).X = x
            plot(ang).Y = y

            If ang = 0 Then
                angle = 0
                haya = "天頂"
                ' The ang 0 label is raised by 1.2 text heights, placing its top above the point.
                drawText(haya, angle, x, CInt(y - textSize * 1.2), textSize, clrFontColor, strFontName, g)
            End If

            If ang = 180 Then
                angle = 0
                haya = "南"
                drawText(haya, angle, x, y, textSize, clrFontColor, strFontName, g)
            End If

            If ang = 90 Then
                ' With hokuiDo 35 the east label turns 365 - 35 - 10 = 320 degrees and the west
                ' label 35 + 10 = 45.
                angle = CInt(365 - sngHokuiDo - 10)
                haya = "東"
                drawText(haya, angle, x, y, textSize, clrFontColor, strFontName, g)
            End If

            If ang = 270 Then
                angle = CInt(sngHokuiDo + 10)
                haya = "西"
                drawText(haya, angle, x, y, textSize, clrFontColor, strFontName, g)
            End If

        Next

        g.FillPolygon(nbrush, plot)
        g.DrawPolygon(pen, plot)
        pen.Dispose()
        nbrush.Dispose()

    End Sub

    ''' <summary>
    ''' Draws text with its top edge centred on (x, y), rotated ang degrees about that point, and
    ''' then restores the Graphics transform.
    ''' </summary>
    Private Sub drawText(ByVal text As String, ByVal ang As Integer, ByVal x As Integer, ByVal y As Integer, ByVal size As Integer, ByVal fontColor As Color, ByVal fontName As String, ByVal g As Graphics)


        Dim matrixSV As New Matrix
        Dim matrixRo As New Matrix

        '↓描画色
        Dim nbrush As New SolidBrush(fontColor)

        '↓描画方法
        Dim sf As New StringFormat

        '↓　文字列の中心座標を設定
        Dim cp As New PointF

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Near

        '↓フォントのファミリ名とサイズを指定します
        Dim ff As New FontFamily(fontName)
        ' size is in the font's default unit; FontFamily throws ArgumentException when fontName is
        ' not an installed font.
        Dim fnt As New Font(ff, size, FontStyle.Regular)

        '↓　文字列の中心座標
        cp = New PointF(x, y)

        ' 回転変換
        matrixRo.Reset()
        '↓ 文字列の中心Pを中心にangle°回転します
        matrixRo.RotateAt(ang, cp, MatrixOrder.Append)
        ' 現在のワールド変換行列を取得
        matrixSV = g.Transform
        '変換行列を適用（反映させる）
        g.Transform = matrixRo

        ' 文字の描画
        g.DrawString(text, fnt, nbrush, x, y, sf)

        '変換行列を戻す
        g.Transform = matrixSV
        ' While drawing, the rotation replaced the Graphics transform rather than being combined
        ' with it. matrixSV holds the copy returned by the Transform getter, so disposing it
        ' leaves g untouched.
        matrixRo.Dispose()
        matrixSV.Dispose()
        sf.Dispose()
        fnt.Dispose()
        ff.Dispose()
        nbrush.Dispose()

    End Sub

End Class


''' <summary>
''' One placed image. Its position is scaled by the caller's zoom only, its size by both that zoom
''' and its own.
''' </summary>
Public Class Chuji

    Private imgImage As Image
    Private intX As Integer
    Private intY As Integer
    Private intWidth As Integer
    Private intHeight As Integer
    Private intAngle As Integer
    Private dblZoom As Double = 1
    Private bolShow As Boolean = True

    Public Property image() As Image
        Get
            Return imgImage
        End Get
        Set(ByVal value As Image)
            imgImage = value
        End Set
    End Property

    Public Property x() As Integer
        Get
            Return intX
        End Get
        Set(ByVal value As Integer)
            intX = value
        End Set
    End Property

    Public Property y() As Integer
        Get
            Return intY
        End Get
        Set(ByVal value As Integer)
            intY = value
        End Set
    End Property

    Public Property width() As Integer
        Get
            Return intWidth
        End Get
        Set(ByVal value As Integer)
            intWidth = value
        End Set
    End Property

    Public Property height() As Integer
        Get
            Return intHeight
        End Get
        Set(ByVal value As Integer)
            intHeight = value
        End Set
    End Property

    Public Property angle() As Integer
        Get
            Return intAngle
        End Get
        Set(ByVal value As Integer)
            intAngle = value
        End Set
    End Property

    Public Property zoom() As Double
        Get
            Return dblZoom
        End Get
        Set(ByVal value As Double)
            dblZoom = value
        End Set
    End Property

    Public Property show() As Boolean
        Get
            Return bolShow
        End Get
        Set(ByVal value As Boolean)
            bolShow = value
        End Set
    End Property

    Public Sub draw(ByVal g As Graphics, ByVal tbzoom As Double)


        If bolShow = False Then Exit Sub


        ' For x 100, width 50, tbzoom 2 and zoom 1.5 this gives x1 200 and ox 150, so the top-left
        ' corner stays fixed while the size changes.
        Dim x1 As Integer = CInt(intX * tbzoom)
        Dim y1 As Integer = CInt(intY * tbzoom)
        Dim ox As Integer = CInt(intWidth * tbzoom * dblZoom)
        Dim oy As Integer = CInt(intHeight * tbzoom * dblZoom)

        g.DrawImage(imgImage, x1, y1, ox, oy)

    End Sub

End Class

''' <summary>
''' Owns one image shared by every stored Chuji, plus the ordered list that undo trims from the end.
''' </summary>
Public Class Chujis

    '構築
    Public Sub New(ByVal fileName As String)

        Try
            ' The path is relative to the current directory; any failure to load falls back to the
            ' embedded resource.
            imgChuji = Image.FromFile("data\" + fileName)
        Catch ex As Exception
            imgChuji = My.Resources.chuji
        End Try
        intChujiNum = 0
        bolShow = True
    End Sub

    '中磁石(不変画像)
    Private imgChuji As Image

    '可変中磁石（コピー引用）
    Private CChuji(100) As Chuji

    '中磁石数
    Private intChujiNum As Integer
    ''' <summary>
    ''' Also the highest filled index, since items occupy 1 to chujiNum.
    ''' </summary>
    Public ReadOnly Property chujiNum() As Integer
        Get
            Return intChujiNum
        End Get
    End Property

    ''' <summary>
    ''' Index 0 and indexes past chujiNum return Nothing; an index outside 0 to 100 throws.
    ''' </summary>
    Default Public ReadOnly Property chuji(ByVal n As Integer) As Chuji
        Get
            Return CChuji(n)
        End Get
    End Property


    '中磁石表示
    Private bolShow As Boolean
    Public Property show() As Boolean
        Get
            Return bolShow
        End Get
        Set(ByVal value As Boolean)
            bolShow = value
        End Set
    End Property


    '不変中磁石
    Public ReadOnly Property imageChuji() As Image
        Get
            Return imgChuji
        End Get
    End Property

    '中磁石表示
    Public Sub drawChuji(ByVal g As Graphics, _
                         ByVal x As Integer, ByVal y As Integer, _
                         ByVal chujiZoom As Single, ByVal tbzoom As Single)

        '不変の中磁石画像を表示モード中磁石サイズ倍率、手動倍率、ズームで拡大／縮小して描画
        Dim h As Integer = CInt(imgChuji.Height * tbzoom * chujiZoom)
        ' Only the size is scaled; x and y are used as given, unlike Chuji.draw, which also scales
        ' the position.
        Dim w As Integer = CInt(imgChuji.Width * tbzoom * chujiZoom)

        g.DrawImage(imgChuji, x, y, w, h)
    End Sub


    '中磁石追加
    Public Sub addChuji(ByVal chuji As Chuji)

        ' Slot 0 is never filled, so items sit in 1 to chujiNum and at most 100 fit; a 101st add
        ' raises IndexOutOfRangeException before the count is raised.
        CChuji(intChujiNum + 1) = New Chuji
        intChujiNum += 1
        ' The caller's object itself is stored, and its image, width and height are overwritten
        ' with the shared image's values.
        CChuji(intChujiNum) = chuji
        CChuji(intChujiNum).image = imgChuji
        CChuji(intChujiNum).width = imgChuji.Width
        CChuji(intChujiNum).height = imgChuji.Height

    End Sub

    '元に戻す
    Public Sub undo()
        ' Removes the most recently added item; with none stored nothing happens.
        If intChujiNum > 0 Then
            CChuji(intChujiNum) = Nothing
            intChujiNum -= 1
        End If
    End Sub

    '全消去
    Public Sub clearAll()
        ' Clears slot 0 too, covering all 101 slots.
        For i As Integer = 0 To 100
            CChuji(i) = Nothing
        Next
        intChujiNum = 0
    End Sub

    '中磁石の描画
    Public Sub draw(ByVal g As Graphics, ByVal zoom As Double)
        If bolShow = False Then Exit Sub
        ' Each item still checks its own show flag, so an item is drawn only if both this list and
        ' that item are shown.
        For loop1 As Integer = 1 To intChujiNum
            CChuji(loop1).draw(g, zoom)
        Next
    End Sub

    Public Function Clone() As Chujis
        ' The clone gets its own copy of the CChuji array, so adds and undos on either one leave
        ' the other's slots as they were; the Chuji items themselves are shared.
        Clone = CType(MemberwiseClone, Chujis)
        Clone.CChuji = CType(CChuji.Clone(), Chuji())
    End Function

End Class
