''' <summary>
''' Holds editable defaults for a home address, a bookmark address, and relative folders for data
''' and hbml files. Each value is read and written through a plain property with no validation.
''' </summary>
Public Class Options
    Public Property urlHome() As String
        Get
            Return strUrlHome
        End Get
        Set(ByVal Value As String)
            strUrlHome = Value
        End Set
    End Property

    Public Property urlBookmark() As String
        Get
            Return strUrlBookmark
        End Get
        Set(ByVal Value As String)
            strUrlBookmark = Value
        End Set
    End Property

    Public Property dataPath() As String
        Get
            Return strDataPath
        End Get
        Set(ByVal Value As String)
            strDataPath = Value
        End Set
    End Property

    Public Property hbmlPath() As String
        Get
            Return strHbmlPath
        End Get
        Set(ByVal Value As String)
            strHbmlPath = Value
        End Set
    End Property

    Private strUrlHome As String = "http://www.homepage.example/starchart/"
    Private strUrlBookmark As String = "http://yahoo.co.jp"

    ''' <summary>
    ''' The folder defaults end with a backslash, so a file name can be appended directly.
    ''' </summary>
    Private strDataPath As String = "data\"
    Private strHbmlPath As String = "hbml\"

End Class
