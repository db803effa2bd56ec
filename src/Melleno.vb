''' <summary>
''' Melleno holds the settings of one star chart and a single SeizuZahyo grid, which the constructor
''' shares with the Seizu and Mado it builds. Each of the four draw methods first copies the current
''' settings onto Seizu or Mado, and then draws that object. After that it draws the user lines and
''' texts with the plate number: 1 zenten chart, 2 zenten window, 3 nanten chart, 4 nanten window.
''' The module holds only the data folder name.
''' </summary>
Public Module main

    Public Const DataPath As String = "data"

End Module

Public Class Melleno
    Private strPaper As String
    Private strFilePath As String
    Private sngZoom As Single
    Private intYear As Integer
    Private intMonth As Integer
    Private mySeizu As Seizu
    Private myMado As Mado
    Private myZahyo As SeizuZahyo
    Private myIdoKeido As Tenmon.stcIdoKeidoZahyo
    Private myLocation As Locations.stcLocations
    Private myUserLines As New UserLines
    Private myUserTexts As New UserTexts

    ''' <summary>
    ''' Zoom starts at 1, so plates are drawn at grid size until the zoom is changed.
    ''' </summary>
    Public Sub New()
        sngZoom = 1
        ' The grid is built first because Seizu needs it and Mado needs both, so every plate
        ' follows later changes to the grid's fields.
        myZahyo = New SeizuZahyo
        mySeizu = New Seizu(myZahyo)
        myMado = New Mado(myZahyo, mySeizu)
        strPaper = "A4"
    End Sub
    Public Property paper() As String
        Get
            Return strPaper
        End Get
        Set(ByVal Value As String)
            strPaper = Value
        End Set
    End Property
    Public Property zoom() As Single
        Get
            Return sngZoom
        End Get
        Set(ByVal value As Single)
            sngZoom = value
        End Set
    End Property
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
    Public Property location() As Locations.stcLocations
        Get
            Return myLocation
        End Get
        Set(ByVal Value As Locations.stcLocations)
            myLocation = Value
        End Set
    End Property
    Public Property idoKeido() As Tenmon.stcIdoKeidoZahyo
        Get
            Return myIdoKeido
        End Get
        Set(ByVal Value As Tenmon.stcIdoKeidoZahyo)
            myIdoKeido = Value
        End Set
    End Property
    ''' <summary>
    ''' The grid cannot be replaced here, only its fields changed, so Seizu and Mado keep drawing on
    ''' the instance they were built with.
    ''' </summary>
    Public ReadOnly Property zahyo() As SeizuZahyo
        Get
            Return myZahyo
        End Get
    End Property
    Public Property mado() As Mado
        Get
            Return myMado
        End Get
        Set(ByVal Value As Mado)
            myMado = Value
        End Set
    End Property
    Public Property seizu() As Seizu
        Get
            Return mySeizu
        End Get
        Set(ByVal Value As Seizu)
            mySeizu = Value
        End Set
    End Property
    Public Property userLines() As UserLines
        Get
            Return myUserLines
        End Get
        Set(ByVal Value As UserLines)
            myUserLines = Value
        End Set
    End Property
    Public Property userTexts() As UserTexts
        Get
            Return myUserTexts
        End Get
        Set(ByVal Value As UserTexts)
            myUserTexts = Value
        End Set
    End Property
    ''' <summary>
    ''' Year and month are copied on every call, so a change to them shows on the next draw without
    ''' any extra call.
    ''' </summary>
    Public Sub drawZenten(ByVal g As System.Drawing.Graphics)
        mySeizu.year = intYear
        mySeizu.month = intMonth
        mySeizu.draw(True, g, sngZoom)
        ' The user lines and texts come after the chart, so they are painted over it.
        myUserLines.draw(1, g, sngZoom)
        myUserTexts.draw(1, g, sngZoom)
    End Sub
    Public Sub drawNanten(ByVal g As System.Drawing.Graphics)
        mySeizu.year = intYear
        mySeizu.month = intMonth
        mySeizu.draw(False, g, sngZoom)
        myUserLines.draw(3, g, sngZoom)
        myUserTexts.draw(3, g, sngZoom)
    End Sub
    ''' <summary>
    ''' Window plates also copy the latitude/longitude and the location each time, along with year
    ''' and month.
    ''' </summary>
    Public Sub drawZentenMado(ByVal g As System.Drawing.Graphics)
        myMado.idoKeido = myIdoKeido
        myMado.year = intYear
        myMado.month = intMonth
        myMado.location = myLocation
        myMado.draw(True, g, sngZoom)
        myUserLines.draw(2, g, sngZoom)
        myUserTexts.draw(2, g, sngZoom)
    End Sub
    Public Sub drawNantenMado(ByVal g As System.Drawing.Graphics)
        myMado.idoKeido = myIdoKeido
        myMado.year = intYear
        myMado.month = intMonth
        myMado.location = myLocation
        myMado.draw(False, g, sngZoom)
        myUserLines.draw(4, g, sngZoom)
        myUserTexts.draw(4, g, sngZoom)
    End Sub
End Class
