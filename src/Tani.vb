''' <summary>単位系クラス
''' </summary>
Public Class Tani
    ''***************************************************************************************
    ''' <summary>単位と画面解像度を定義する
    ''' </summary>
    ''' <remarks>各単位の定義値
    ''' </remarks>
    Private sngInchTomm As Single = 25.4    ''1インチ＝25.4mm
    ''' <summary>
    ''' This is the only base value that screenDpi can change; the screenDpi setter replaces it and
    ''' puts the other three base values back to the numbers shown here.
    ''' </summary>
    Private sngInchToPx As Single = 96      ''1インチ＝96pixel（画面解像度の使用環境値）
    Private sngInchToPt As Single = 72      ''1インチ＝72pt
    Private sngInchToPrinterPx As Single = 100  ''1インチ＝100printer.pixel
    '''各単位の変換値
    Private sngMmToPx As Single = sngInchToPx / sngInchTomm
    ''' <summary>
    ''' Field initializers run in declaration order, so this ratio and the ones around it are built
    ''' from the defaults above: mmToPx = 96/25.4 ≈ 3.78, pxTomm ≈ 0.265, ptTomm = 25.4/72 ≈ 0.353,
    ''' ptToPx = 96/72 ≈ 1.333 and pxToPrinterPx = 100/96 ≈ 1.042.
    ''' </summary>
    Private sngPxTomm As Single = 1 / sngMmToPx
    Private sngPtTomm As Single = sngInchTomm / sngInchToPt
    Private sngMmToPt As Single = 1 / sngPtTomm
    Private sngPtToPx As Single = sngInchToPx / sngInchToPt
    Private sngPxToPt As Single = 1 / sngPtToPx
    Private sngPxToPrinterPx As Single = sngInchToPrinterPx / sngInchToPx   ''sngInchToPrinterPx(100)/sngInchToPx 

    ''***************************************************************************************
    ''' <summary>画面解像度(単位:pixel/inch)
    ''' </summary>
    ''' <remarks>再定義後に必要な関連値を同時に再定義する
    ''' </remarks>
    Public Property screenDpi() As Integer
        Get
            ' The Single field is converted to Integer on the way out, so a fractional value would
            ' come back rounded.
            Return sngInchToPx
        End Get
        Set(ByVal value As Integer)
            ''再定義する
            sngInchToPx = value
            sngInchTomm = 25.4
            sngInchToPt = 72
            sngInchToPrinterPx = 100
            ''関連値を再定義する
            sngMmToPx = sngInchToPx / sngInchTomm
            sngPxTomm = 1 / sngMmToPx
            sngPtTomm = sngInchTomm / sngInchToPt
            sngMmToPt = 1 / sngPtTomm
            sngPtToPx = (sngInchToPx / sngInchToPt)
            sngPxToPt = 1 / sngPtToPx
            sngPxToPrinterPx = sngInchToPrinterPx / sngInchToPx
        End Set
    End Property
    ''***************************************************************************************
    Public ReadOnly Property mmToPx() As Single
        Get
            Return sngMmToPx
        End Get
    End Property
    ''***************************************************************************************
    Public ReadOnly Property mmToPt() As Single
        Get
            Return sngMmToPt
        End Get
    End Property
    ''***************************************************************************************
    Public ReadOnly Property ptToPx() As Single
        Get
            Return sngPtToPx
        End Get
    End Property
    Public ReadOnly Property ptTomm() As Single
        Get
            Return sngPtTomm
        End Get
    End Property
    Public ReadOnly Property pxToPt() As Single
        Get
            Return sngPxToPt
        End Get
    End Property
    Public ReadOnly Property pxTomm() As Single
        Get
            Return sngPxTomm
        End Get
    End Property
    Public ReadOnly Property pxToPrinterPx() As Single
        Get
            Return sngPxToPrinterPx
        End Get
    End Property

End Class
