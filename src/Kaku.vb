''' <summary>
''' Holds one angle in three units kept in step: degrees, hours at 15 degrees per hour, and radians.
''' Setting any one property recomputes the other two. setDMS and setHM parse fixed-width text into
''' the same fields and return the radian value.
''' </summary>
Public Class Kaku

 Sub New()

 End Sub

#Region "固有属性"

 Private dblDeg As Double = 0 '角度

 Property deg() As Double
  Get
   deg = dblDeg
  End Get
  Set(ByVal value As Double) '角度で設定する場合


   dblDeg = value

   '弧度法と時角に変換
   dblRad = dblDeg / 180 * System.Math.PI
   dblJi = dblRad / System.Math.PI * 12

  End Set
 End Property

 Private dblJi As Double = 0  '時角

 Property ji() As Double
  Get
   Return dblJi
  End Get
  Set(ByVal Value As Double) '時角で設定する場合

   dblJi = Value

   '時角と弧度法に変換
   dblDeg = dblJi * 15
   dblRad = dblDeg / 180 * System.Math.PI

  End Set
 End Property

 Private dblRad As Double = 0  '弧度法

 Property rad() As Double
  Get
   Return dblRad
  End Get
  Set(ByVal Value As Double) '弧度法で設定する場合

   '弧度法から時角と角度に変換
   dblRad = Value
   dblDeg = dblRad / System.Math.PI * 180
   dblJi = dblDeg / 15

  End Set
 End Property

 Function setDMS(ByVal DMS As String) As Double '度分秒で指定する場合
  Dim strTemp As String
  '符号を付け、文字数を補正


  If Left(DMS, 1) = "+" Or _
   Left(DMS, 1) = "-" Then
   strTemp = DMS
  Else
   strTemp = "+" & DMS
  End If

  ' The expected input is a sign followed by DDMMSS. Five characters are read as DDMM with 00
  ' seconds, so '-3515' gives −35.25 degrees; other shorter lengths give zero.
  If Len(DMS) > 7 Then
   strTemp = Left(DMS, 7)
  ElseIf Len(DMS) = 7 Then
   strTemp = DMS
  ElseIf Len(DMS) = 5 Then
   strTemp = DMS & "00"
  Else
   strTemp = "+000000"
  End If

  '度分秒を計算して角度に
  dblDeg = Val(Mid(strTemp, 2, 2)) _
    + Val(Mid(strTemp, 4, 2)) / 60 _
     + Val(Right(strTemp, 2)) / 3600
  dblDeg = Val(Left(strTemp, 1) & "1") * dblDeg

  '弧度法と時角を計算
  dblRad = dblDeg / 180 * System.Math.PI
  dblJi = dblRad / System.Math.PI * 12

  '返関の値として弧度法を返す
  setDMS = dblRad

 End Function

 Function setHM(ByVal HMS As String) As Double '時分秒で指定する場合
  Dim strTemp As String

  ' The expected input is HHMMSS; longer text is cut to six characters and shorter text gives
  ' zero. For example, '093000' gives 9.5 h, 142.5 degrees and about 2.487 rad.
  If Len(HMS) > 6 Then
   strTemp = Left(HMS, 6)
  ElseIf Len(HMS) = 6 Then
   strTemp = HMS
  Else
   strTemp = "000000"
  End If

  '時分秒より時角を計算
  dblJi = Val(Left(strTemp, 2)) _
    + Val(Mid(strTemp, 3, 2)) / 60 _
     + Val(Right(strTemp, 2)) / 3600

  '時角と角度を計算
  dblDeg = dblJi * 15
  dblRad = dblDeg / 180 * System.Math.PI

  setHM = dblRad
 End Function

#End Region

End Class
