''' <summary>
''' Holds a label's text, a numeric type, a placement direction and an integer offset on top of
''' Tentai. The constructor starts it at type 1, empty text, direction R and offset 0.
''' </summary>
Public Class Name
    Inherits Tentai

    Public Sub New()
        intType = 1
        strName = ""
        strDirection = "R"
        intOffset = 0
    End Sub

    Private strName As String
    Public Property name() As String
        Get
            Return strName
        End Get
        Set(ByVal value As String)
            strName = value
        End Set
    End Property

    Private intType As Integer
    Public Property type() As Integer
        Get
            Return intType
        End Get
        Set(ByVal value As Integer)
            intType = value
        End Set
    End Property

    Private strDirection As String
    Public Property direction() As String
        Get
            Return strDirection
        End Get
        Set(ByVal value As String)
            ' Only the eight codes R, L, T, B, TR, TL, BR and BL are kept. Anything else, Nothing
            ' included, falls back to R, so direction never holds another value.
            If value = "R" Or value = "L" Or value = "T" Or value = "B" Or value = "TR" Or value = "TL" Or value = "BR" Or value = "BL" Then
                strDirection = value
            Else
                strDirection = "R"
            End If
        End Set
    End Property

    Private intOffset As Integer
    Public Property offset() As Integer
        Get
            Return intOffset
        End Get
        Set(ByVal value As Integer)
            intOffset = value
        End Set
    End Property

End Class
