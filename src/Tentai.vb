''' <summary>天体の表現class
''' </summary>
Public Class Tentai
    ''天体の位置、色、表示属性を保持するclass
    Sub New()
        ''既定の観測地点
        myIdoKeido.setValue(135, 35)
    End Sub
    ''' <summary>
    ''' Each Tentai owns its own Tenmon instance, and this class uses it only inside chihei.
    ''' </summary>
    Public t As New Tenmon   ''天文計算
    ''座標と色、表示可否
    Private mySekii As New Kaku     ''赤緯
    Private mySekkei As New Kaku    ''赤経
    ''' <summary>
    ''' X and Y are set by callers; nothing in this class derives them from the coordinates.
    ''' </summary>
    Private intX As Integer = 0    ''表示X座標
    Private intY As Integer = 0    ''表示Y座標
    Private intTokyu As Integer    ''等級
    Private strSpectrum As String  ''スペクトル
    ''' <summary>
    ''' The field is a Single, but the width property exposes it as an Integer, so only whole values
    ''' survive a set and get round trip.
    ''' </summary>
    Private sngWidth As Single = 10   ''表示幅
    Private intLineWidth As Integer  ''line属性の幅
    Private intLineStyle As Integer     ''line属性の種類
    Private bolShow As Boolean          ''表示･非表示
    Private bolFill As Boolean          ''塗り潰し
    ''' <summary>
    ''' Defaults to black. Like fill, lineWidth and lineStyle, it is only stored here, and no code
    ''' in this class reads it.
    ''' </summary>
    Private clrColor As Color = Color.Black  ''天体の表示色
    ''' <summary>
    ''' Captured once when the object is created. chihei computes for this moment until gdayJst is
    ''' set, so a long-lived object does not follow the clock.
    ''' </summary>
    Private datGdayJst As Date = Now     ''基点日時
    ''***************************************************************************************
    Private myIdoKeido As Tenmon.stcIdoKeidoZahyo         '観測地点緯度経度座標
    ''***************************************************************************************
    Private myChihei As Tenmon.stcChiheiZahyo ''地平座標
    ''' <summary>
    ''' Scratch value that is refilled on every read of sekkeiSekii; it carries nothing from one
    ''' read to the next.
    ''' </summary>
    Private mySekkeiSekii As Tenmon.stcSekkeiSekiiZahyo '赤経･赤緯
    ''***************************************************************************************
    ''' <summary>表示･非表示
    ''' </summary>
    Public Property show() As Boolean
        Get
            Return bolShow
        End Get
        Set(ByVal value As Boolean)
            bolShow = value
        End Set
    End Property
    ''***************************************************************************************
    Public Property lineWidth() As Integer
        Get
            Return intLineWidth
        End Get
        Set(ByVal value As Integer)
            intLineWidth = value
        End Set
    End Property
    Public Property lineStyle() As Integer
        Get
            Return intLineStyle
        End Get
        Set(ByVal value As Integer)
            intLineStyle = value
        End Set
    End Property
    Public Property width() As Integer
        Get
            Return sngWidth
        End Get
        Set(ByVal value As Integer)
            sngWidth = value
        End Set
    End Property
    Public Property fill() As Boolean
        Get
            Return bolFill
        End Get
        Set(ByVal value As Boolean)
            bolFill = value
        End Set
    End Property
    ''***************************************************************************************
    ''' <summary>描画X座標値
    ''' </summary>
    Public Property X() As Integer
        Get
            Return intX
        End Get
        Set(ByVal value As Integer)
            intX = value
        End Set
    End Property
    ''***************************************************************************************
    ''' <summary>描画Y座標値
    ''' </summary>
    Public Property Y() As Integer
        Get
            Return intY
        End Get
        Set(ByVal value As Integer)
            intY = value
        End Set
    End Property
    ''***************************************************************************************
    Public Property color() As Color
        Get
            Return clrColor
        End Get
        Set(ByVal value As Color)
            clrColor = value
        End Set
    End Property
    ''***************************************************************************************
    ''' <summary>基点日時
    ''' </summary>
    Public Property gdayJst() As Date
        Get
            Return datGdayJst
        End Get
        Set(ByVal value As Date)
            datGdayJst = value
        End Set
    End Property
    ''***************************************************************************************
    Public Overridable Property sekii() As Kaku
        Get
            ' sekii and sekkei are Overridable, and chihei reads them through these properties, so
            ' an override changes what chihei computes. sekkeiSekii instead reads the backing
            ' fields directly.
            Return mySekii
        End Get
        Set(ByVal Value As Kaku)
            mySekii = Value
        End Set
    End Property
    Public Overridable Property sekkei() As Kaku
        Get
            Return mySekkei
        End Get
        Set(ByVal Value As Kaku)
            mySekkei = Value
        End Set
    End Property
    Public Property tokyu() As Integer
        Get
            Return intTokyu
        End Get
        Set(ByVal value As Integer)
            intTokyu = value
        End Set
    End Property
    Public Property spectrum() As String
        Get
            Return strSpectrum
        End Get
        Set(ByVal value As String)
            strSpectrum = value
        End Set
    End Property
    ''***************************************************************************************
    ''' <summary>赤経赤緯座標
    ''' </summary>
    Public ReadOnly Property sekkeiSekii() As Tenmon.stcSekkeiSekiiZahyo
        Get
            ' mySekii and mySekkei are read directly, bypassing the Overridable properties. Only
            ' sekii's deg part and sekkei's ji part are copied.
            mySekkeiSekii.sekiiDo = mySekii.deg
            mySekkeiSekii.sekkeiJi = mySekkei.ji
            Return mySekkeiSekii
        End Get
    End Property

    ''***************************************************************************************
    ''' <summary>観測地点の経緯度{tokei(東経),hokui(北緯)}
    ''' </summary>
    Public Property idokeido() As Tenmon.stcIdoKeidoZahyo
        Get
            ' Starts as 135, 35 from the constructor. Setting a new value replaces the whole
            ' value, and chihei reads it again on every call.
            Return myIdoKeido
        End Get
        Set(ByVal Value As Tenmon.stcIdoKeidoZahyo)
            myIdoKeido = Value
        End Set
    End Property
    ''***************************************************************************************
    ''' <summary>観測地点の地平座標
    ''' </summary>
    Public ReadOnly Property chihei() As Tenmon.stcChiheiZahyo
        Get
            ' getChihei is called twice with the same date, tokeiDo, hokuiDo, sekkei.ji and
            ' sekii.deg. hoiJi is taken from the first result and kodoDo from the second. Because
            ' the inputs match, both parts describe the same moment and place. The result is
            ' recomputed on every read rather than cached.
            myChihei.hoiJi = t.getChihei(datGdayJst, myIdoKeido.tokeiDo, myIdoKeido.hokuiDo, sekkei.ji, sekii.deg).hoiJi
            myChihei.kodoDo = t.getChihei(datGdayJst, myIdoKeido.tokeiDo, myIdoKeido.hokuiDo, sekkei.ji, sekii.deg).kodoDo
            Return myChihei
        End Get
    End Property
    ''***************************************************************************************
End Class
