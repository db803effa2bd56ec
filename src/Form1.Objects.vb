' Declares the form's constructor and disposal and holds its helper objects, print page settings
' and unit conversion factors. The factors are copied once from a Tani instance while the form is
' constructed.
Imports System.Drawing.Drawing2D
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        ' In Visual Basic, field initializers run right after MyBase.New(), so every helper object
        ' and factor below exists before InitializeComponent builds the controls.
        MyBase.New()

        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。

#End Region

    Private myMelleno As Melleno = New Melleno()
    Private myLocations As Locations = New Locations()
    Private myChuji As Chujis = New Chujis("chuji.gif")
    Private myOp As Options = New Options()
    Private myHbml As Hbml = New Hbml()
    Private myUserDraws As UserDraws = New UserDraws()
    Private myTani As Tani = New Tani()

    Private PageSetting As New System.Drawing.Printing.PageSettings()

    ''' <summary>
    ''' This depends on myTani being declared above, because initializers run in textual order.
    ''' </summary>
    Private mmToPx As Single = myTani.mmToPx
    Private pxTomm As Single = myTani.pxTomm
    Private ptTomm As Single = myTani.ptTomm
    Private mmToPt As Single = myTani.mmToPt
    Private ptToPx As Single = myTani.ptToPx
    Private pxToPt As Single = myTani.pxToPt
    Private zoomForPrint As Single = myTani.pxToPrinterPx

End Class
