Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("alratra.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  btn_view に類似した型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property btn_view() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_view", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  chuji に類似した型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property chuji() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("chuji", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  chuji_a に類似した型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property chuji_a() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("chuji_a", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  chuji1 に類似した型 System.Drawing.Icon のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property chuji1() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("chuji1", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  chuji2 に類似した型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property chuji2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("chuji2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  *.cst ファイル用の既定の星座線の定義ファイル を検索します。
        '''</summary>
        Friend ReadOnly Property CONS_YALE() As String
            Get
                Return ResourceManager.GetString("CONS_YALE", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  *.cst ファイル用の既定の星座線の定義ファイル を検索します。
        '''</summary>
        Friend ReadOnly Property CONS_YALE00() As String
            Get
                Return ResourceManager.GetString("CONS_YALE00", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Section=ALRATRA
        '''[COLOR]
        '''KAKU=-2600
        '''KAKUA=0
        '''COLOR=16711680,0
        '''COLORBK=-1,0
        '''COLORFLAG=32768,0
        '''COLORCOMET=65280,0
        '''COLORMOON=33023,0
        '''COLORJUPITER=8388736,0
        '''COLORMARS=16746368,0
        '''COLORMERCURY=0,0
        '''COLORVENUS=53232,0
        '''COLORSATURN=4513184,0
        '''COLORURANUS=16766464,0
        '''COLORNEPTUN=38625,0
        '''COLORPLUTO=38625,0
        '''COLOREARTH=192,128
        '''COLORSUN=255,0
        '''SIZEHOSHI=60
        '''SIZEJUPITER=0
        '''SIZEMARS=0
        '''SIZEMER [文字列をローカライズします。] に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property melleno_ini() As String
            Get
                Return ResourceManager.GetString("melleno_ini", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  *.hip ファイル用の既定の星の定義ファイル を検索します。
        '''</summary>
        Friend ReadOnly Property HIP_MAIN() As String
            Get
                Return ResourceManager.GetString("HIP_MAIN", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  dat\idokeido2.csv に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property IDOKEIDO() As String
            Get
                Return ResourceManager.GetString("IDOKEIDO", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  JUPITERU に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property JUPITERU() As String
            Get
                Return ResourceManager.GetString("JUPITERU", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  JUPITERV に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property JUPITERV() As String
            Get
                Return ResourceManager.GetString("JUPITERV", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  JUPITERW に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property JUPITERW() As String
            Get
                Return ResourceManager.GetString("JUPITERW", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  kosei.csv に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property KOSEI() As String
            Get
                Return ResourceManager.GetString("KOSEI", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  MARSU に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MARSU() As String
            Get
                Return ResourceManager.GetString("MARSU", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  MARSV に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MARSV() As String
            Get
                Return ResourceManager.GetString("MARSV", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  MARSW [文字列をローカライズします。] に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MARSW() As String
            Get
                Return ResourceManager.GetString("MARSW", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  messier.dat に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MESSIER() As String
            Get
                Return ResourceManager.GetString("MESSIER", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  MILKYWAY に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MILKYWAY() As String
            Get
                Return ResourceManager.GetString("MILKYWAY", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  moonssi.csv に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MOONSSI() As String
            Get
                Return ResourceManager.GetString("MOONSSI", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  moonssk.csv に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property MOONSSK() As String
            Get
                Return ResourceManager.GetString("MOONSSK", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  NAME に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property NAME() As String
            Get
                Return ResourceManager.GetString("NAME", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  NAMES [文字列をローカライズします。] に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property NAMES() As String
            Get
                Return ResourceManager.GetString("NAMES", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Readme に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property Readme() As String
            Get
                Return ResourceManager.GetString("Readme", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  sandogasa に類似した型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property sandogasa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sandogasa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  sandogasa_180 に類似した型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property sandogasa_180() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sandogasa_180", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  sandogasa_270 に類似した型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property sandogasa_270() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sandogasa_270", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  sandogasa_90 に類似した型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property sandogasa_90() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sandogasa_90", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  SATURNU に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property SATURNU() As String
            Get
                Return ResourceManager.GetString("SATURNU", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  SATURNV に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property SATURNV() As String
            Get
                Return ResourceManager.GetString("SATURNV", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  SATURNW に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property SATURNW() As String
            Get
                Return ResourceManager.GetString("SATURNW", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  seishuku.csv に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property SEISHUKU() As String
            Get
                Return ResourceManager.GetString("SEISHUKU", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  SEIZA [文字列をローカライズします。] に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property SEIZA() As String
            Get
                Return ResourceManager.GetString("SEIZA", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  tongari に類似した型 System.Drawing.Icon のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property tongari() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("tongari", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  VENUSU に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property VENUSU() As String
            Get
                Return ResourceManager.GetString("VENUSU", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  VENUSV に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property VENUSV() As String
            Get
                Return ResourceManager.GetString("VENUSV", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  VENUSW に類似した型 System.String のローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property VENUSW() As String
            Get
                Return ResourceManager.GetString("VENUSW", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  *.yal ファイル用の既定の星の定義ファイル を検索します。
        '''</summary>
        Friend ReadOnly Property YALE() As String
            Get
                Return ResourceManager.GetString("YALE", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  *.yl3 ファイル用の既定の星の定義ファイル を検索します。
        '''</summary>
        Friend ReadOnly Property YALE45() As String
            Get
                Return ResourceManager.GetString("YALE45", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
