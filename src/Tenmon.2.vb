Public Class Tenmon
    ''' <summary>
    ''' Right ascension is held in hours and declination in degrees.
    ''' </summary>
    Public Structure stcSekkeiSekiiZahyo  '赤経赤緯座標
        Public sekkeiJi As Double      '赤経(時)
        Public sekiiDo As Double       '赤緯(度)
        Public Sub setValue(ByVal dblSekkeiJi As Double, ByVal dblSekiiDo As Double)
            Me.sekkeiJi = dblSekkeiJi
            Me.sekiiDo = dblSekiiDo
        End Sub
        Public Sub setRadValue(ByVal dblSekkeiRad As Double, ByVal dblSekiiRad As Double)
            ' π radians equals 12 hours or 180 degrees. So π/2 gives 6 h of right ascension, or
            ' 90° of declination.
            Me.sekkeiJi = dblSekkeiRad / Math.PI * 12
            Me.sekiiDo = dblSekiiRad / Math.PI * 180
        End Sub
    End Structure
    Public Structure stcIdoKeidoZahyo  '設置ポイント緯度経度
        Public tokeiDo As Double       '東経
        Public hokuiDo As Double      '北緯
        Public Sub setValue(ByVal dblTokeiDo As Double, ByVal dblHokuiDo As Double)
            Me.tokeiDo = dblTokeiDo
            Me.hokuiDo = dblHokuiDo
        End Sub
    End Structure
    Public Structure stcChiheiZahyo  '設置ポイントにおける地平座標
        Public hoiJi As Double      '方位角
        Public kodoDo As Double     '高度角
        Public Sub setValue(ByVal dblHouiJi As Double, ByVal dblKodoDo As Double)
            Me.hoiJi = dblHouiJi
            Me.kodoDo = dblKodoDo
        End Sub
    End Structure
    ''' <summary>
    ''' This is the Julian day at 0h UT of the given date, with the time of day ignored. January and
    ''' February count as months 13 and 14 of the previous year. Example: 2000-01-01 gives 1720994.5
    ''' + 428 - 13 + 730134 + 1 = 2451544.5.
    ''' </summary>
    Public Function julianDay(ByVal gregorianDayJST As Date) As Double
        ''グレゴリオ暦1582年10月15日以降用の、ユリウス日関数
        Dim y As Integer = gregorianDayJST.Year
        Dim m As Integer = gregorianDayJST.Month
        Dim d As Integer = gregorianDayJST.Day
        If m <= 2 Then
            y = y - 1
            m = m + 12
        End If
        Dim a As Integer = Int(y / 100)
        Dim b As Integer = 2 - a + Int(a / 4)
        Dim c As Integer
        If y > 0 Then
            c = Int(365.25 * y)
        Else
            c = Int(365.25 * y - 0.75)
        End If
        Return 1720994.5 + Int(30.6001 * (m + 1)) + b + c + d
    End Function
    Public Function julianDayTime(ByVal gregorianDayJST As Date) As Double
        ''グレゴリオ暦1582年10月15日以降用の、ユリウス日＋時刻関数
        ''JST(Japan Standard Time 日本標準時)から9時間を引いて世界時にする
        Dim y As Integer = gregorianDayJST.Year
        Dim m As Integer = gregorianDayJST.Month
        Dim d As Integer = gregorianDayJST.Day
        Dim hh As Integer = gregorianDayJST.Hour
        Dim mm As Integer = gregorianDayJST.Minute
        If m <= 2 Then
            y = y - 1
            m = m + 12
        End If
        Dim a As Integer = Int(y / 100)
        Dim b As Integer = 2 - a + Int(a / 4)
        Dim c As Integer
        If y > 0 Then
            c = Int(365.25 * y)
        Else
            c = Int(365.25 * y - 0.75)
        End If
        ''日にち＋時分を時差を除いて日にちに加算したもの
        Return 1720994.5 + Int(30.6001 * (m + 1)) + b + c + d + (hh - 9) / 24 + mm / 1440
    End Function
    ''' <summary>
    ''' Example: 2451545.0 - 2400000.5 = 51544.5.
    ''' </summary>
    Public Function mJulianDayTime(ByVal gregorianDayJST As Date) As Double
        ''修正ユリウス日(ユリウス日から2400000.5を引いたもの)
        Return julianDayTime(gregorianDayJST) - 2400000.5
    End Function
    Public Function greenwichKoseJi(ByVal gregorianDayJST As Date) As Double
        ''グリニッジ恒星時(時)
        Dim J2000 As Double = mJulianDayTime(gregorianDayJST)
        Dim c As Double   ''恒星時(日単位)
        Dim t As Double   ''日の小数部
        ' This counts sidereal days since MJD 40000 and keeps only the fraction. Int floors, so t
        ' is in [0, 1) even when c is negative, and the result is in [0, 24) hours.
        c = 0.67239 + 1.00273781 * (J2000 - 40000)
        t = c - Int(c)  ''整数以下の少数に変換する
        Return t * 24  ''時数に変換する
    End Function
    Public Function chihoKoseJi(ByVal gregorianDayJST As Date, ByVal tokeiDo As Double) As Double
        ''『地方恒星時』は『グリニッジ恒星時』に経度による時差を加えたもの
        Dim t As Double
        ' East longitude adds longitude / 15 hours, so 135°E adds 9 h. Only values over 24 are
        ' wrapped, so for longitudes within ±180 the result lies between -12 and 24.
        t = greenwichKoseJi(gregorianDayJST) - (-tokeiDo / 15)
        If t > 24 Then t = t - 24
        Return t
    End Function
    Public Function rikigakuJi(ByVal gregorianDayJST As Date) As Double
        ''力学時(時)
        Dim y As Integer = gregorianDayJST.Year
        Dim h As Integer = gregorianDayJST.Hour
        Dim m As Integer = gregorianDayJST.Minute
        Dim s As Integer = gregorianDayJST.Second
        Dim t As Double
        ' This estimate is 58 s at 1990 plus 0.8 s per year, so 2020 gives 82 s. The hour part is
        ' negative before 09:00 JST.
        Dim dt As Double = 58 + 0.8 * (y - 1990)    ''1990年を基準とした年0.8秒の補正
        t = (h - 9) + m / 60 + (s + dt) / 3600    ''時差調整をする
        Return t
    End Function
    Public Function T(ByVal gregorianDayJST As Date) As Double
        ''J2000.0からのユリウス世紀数
        Dim dt As Double = rikigakuJi(gregorianDayJST)
        Dim j2000 As Double = julianDay(gregorianDayJST)
        ' Here 876600 is the number of hours in a Julian century (36525 × 24). julianDay supplies
        ' the 0h UT date part.
        Dim jc As Double = (j2000 - 2451545#) / 36525 + dt / 876600
        Return jc
    End Function
    Public Function jikakuDo(ByVal gregorianDayJST As Date, ByVal tokeiDo As Double, ByVal sekikeiJi As Double) As Double
        ''地方恒星時と赤経から時角(度)を求める
        Return chihoKoseJi(gregorianDayJST, tokeiDo) * 15 - (sekikeiJi * 15)
    End Function
    Public Function getsurei(ByVal gregorianDayJST As Date) As Integer
        ''月齢を求める
        Dim y As Integer = gregorianDayJST.Year
        Dim m As Integer = gregorianDayJST.Month
        Dim d As Integer = gregorianDayJST.Day

        ' The year is reduced within a 19-year cycle, with 11 days added per year. VB Mod keeps
        ' the sign of b, hence the +30. Example: 2000-01-01 gives b = -97, c = 23, plus 2, which
        ' is 25. Results run from 0 to 31.
        Dim a As Integer = Int((y - 5) / 19) * 19 + 14
        Dim b As Integer = ((y - a) * 11) + m + d

        Dim c As Integer = b Mod 30
        If c < 0 Then
            c += 30
        End If
        If m = 1 Or m = 2 Then
            c += 2
        End If
        Return c
    End Function
    Public Function getChihei(ByVal gregorianDayJST As Date, ByVal tokeiDo As Double, ByVal hokuiDo As Double, ByVal sekkeiJi As Double, ByVal sekiiDo As Double) As stcChiheiZahyo
        ''設置座標(地球)上の地平座標を求める
        Dim A As Double     ''方位角の正弦成分
        Dim B As Double     ''方位角の余弦
        Dim C As Double     ''方位角の余弦成分
        Dim D As Double     ''高度角の正弦
        Dim kodo As Double      ''高度角α
        Dim howi As Double      ''方位角β
        Dim cHoukaku As Double      ''時角Rad
        Dim cHokui As Double        ''北緯Rad
        Dim cSekkei As Double      ''赤緯Rad
        Const JIKOMEN As Double = Math.PI   ''円周率
        Dim stcz As stcChiheiZahyo  ''戻り値

        ''ラジアン変換
        cSekkei = (sekiiDo / 180) * JIKOMEN ''赤緯Rad    
        Dim cSokkeiSekkei As Double = ((sekkeiJi * 15) / 180) * JIKOMEN    ''赤経Rad
        cHokui = (hokuiDo / 180) * JIKOMEN  ''北緯Rad
        cHoukaku = (jikakuDo(gregorianDayJST, tokeiDo, sekkeiJi) / 180) * JIKOMEN   ''時角Rad

        ' A and C are cos(alt)·sin(az) and cos(alt)·cos(az). So Atan2 gives the azimuth from
        ' north, positive toward east.
        A = -Math.Cos(cSekkei) * Math.Sin(cHoukaku)
        C = Math.Cos(cHokui) * Math.Sin(cSekkei) - Math.Sin(cHokui) * Math.Cos(cSekkei) * Math.Cos(cHoukaku)
        D = Math.Sin(cHokui) * Math.Sin(cSekkei) + Math.Cos(cHokui) * Math.Cos(cSekkei) * Math.Cos(cHoukaku)
        howi = Math.Atan2(A, C)     ''方位角β
        B = Math.Cos(howi)
        ' C / B recovers cos(alt), so this gives the altitude as an angle between -90° and 90°.
        kodo = Math.Atan2(D, C / B)     '高度角α
        ' The azimuth is returned in hours between -12 and 12; multiply by 15 for degrees.
        stcz.hoiJi = (howi / JIKOMEN) * 12    ''時数に変換する
        stcz.kodoDo = (kodo / JIKOMEN) * 180    ''度数に変換する
        Return stcz
    End Function
    Public Function setChihei(ByVal houiJi As Integer, ByVal kodoDo As Integer) As stcChiheiZahyo
        Dim stcz As stcChiheiZahyo
        stcz.hoiJi = houiJi
        stcz.kodoDo = kodoDo
        Return stcz
    End Function
End Class
