Partial Public Class Form1
    Inherits System.Windows.Forms.Form

Private Sub UsrConColorLineSekkeiSekii_select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorLineSekkeiSekii.ColorSelected
    ' Index 5 is the slot whose colour is kept in color5. Both color5 and selectedColor get the
    ' picked colour, so the slot and the current choice agree.
    If UsrConColorLineSekkeiSekii.selectedIndex = 5 And Not F_SetCntrl Then 'added by 2015/06/28(ver7.0)
        If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            UsrConColorLineSekkeiSekii.color5 = ColorDialog1.Color
            UsrConColorLineSekkeiSekii.selectedColor = ColorDialog1.Color
        Else 'added by 2015/06/28(ver7.0)
            ' On Cancel the selection goes back to prevIndex, so the control never rests on the
            ' custom slot without a newly picked colour.
            UsrConColorLineSekkeiSekii.selectedIndex = UsrConColorLineSekkeiSekii.prevIndex
        End If
    End If
End Sub

Private Sub UserConColor2SpectrumO_ColorSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserConColor2SpectrumO.ColorSelected
    ' For UsrConColor2 the custom slot is index 2, paired with color2. The same pattern repeats
    ' for each spectrum class below: on OK, set the slot colour and selectedColor; on Cancel,
    ' restore prevIndex.
    If UserConColor2SpectrumO.selectedIndex = 2 And Not F_SetCntrl Then  'added by 2015/06/28(ver7.0)
        If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            UserConColor2SpectrumO.color2 = ColorDialog1.Color
            UserConColor2SpectrumO.selectedColor = ColorDialog1.Color
        Else 'added by 2015/06/28(ver7.0)
            UserConColor2SpectrumO.selectedIndex = UserConColor2SpectrumO.prevIndex
        End If
    End If
End Sub

Private Sub UserConColor2SpectrumB_ColorSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserConColor2SpectrumB.ColorSelected
    If UserConColor2SpectrumB.selectedIndex = 2 And Not F_SetCntrl Then  'added by 2015/06/28(ver7.0)
        If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            UserConColor2SpectrumB.color2 = ColorDialog1.Color
            UserConColor2SpectrumB.selectedColor = ColorDialog1.Color
        Else 'added by 2015/06/28(ver7.0)
            UserConColor2SpectrumB.selectedIndex = UserConColor2SpectrumB.prevIndex
        End If
    End If
End Sub

Private Sub UserConColor2SpectrumA_ColorSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserConColor2SpectrumA.ColorSelected
    If UserConColor2SpectrumA.selectedIndex = 2 And Not F_SetCntrl Then  'added by 2015/06/28(ver7.0)
        If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            UserConColor2SpectrumA.color2 = ColorDialog1.Color
            UserConColor2SpectrumA.selectedColor = ColorDialog1.Color
        Else 'added by 2015/06/28(ver7.0)
            UserConColor2SpectrumA.selectedIndex = UserConColor2SpectrumA.prevIndex
        End If
    End If
End Sub

Private Sub UserConColor2SpectrumF_ColorSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserConColor2SpectrumF.ColorSelected
    If UserConColor2SpectrumF.selectedIndex = 2 And Not F_SetCntrl Then  'added by 2015/06/28(ver7.0)
        If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            UserConColor2SpectrumF.color2 = ColorDialog1.Color
            UserConColor2SpectrumF.selectedColor = ColorDialog1.Color
        Else 'added by 2015/06/28(ver7.0)
            UserConColor2SpectrumF.selectedIndex = UserConColor2SpectrumF.prevIndex
        End If
    End If
End Sub

Private Sub UserConColor2SpectrumG_ColorSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserConColor2SpectrumG.ColorSelected
    If UserConColor2SpectrumG.selectedIndex = 2 And Not F_SetCntrl Then  'added by 2015/06/28(ver7.0)
        If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            UserConColor2SpectrumG.color2 = ColorDialog1.Color
            UserConColor2SpectrumG.selectedColor = ColorDialog1.Color
        Else 'added by 2015/06/28(ver7.0)
            UserConColor2SpectrumG.selectedIndex = UserConColor2SpectrumG.prevIndex
        End If
    End If
End Sub

Private Sub UserConColor2SpectrumK_ColorSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserConColor2SpectrumK.ColorSelected
    If UserConColor2SpectrumK.selectedIndex = 2 And Not F_SetCntrl Then  'added by 2015/06/28(ver7.0)
        If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            UserConColor2SpectrumK.color2 = ColorDialog1.Color
            UserConColor2SpectrumK.selectedColor = ColorDialog1.Color
        Else 'added by 2015/06/28(ver7.0)
            UserConColor2SpectrumK.selectedIndex = UserConColor2SpectrumK.prevIndex
        End If
    End If
End Sub

Private Sub UserConColor2SpectrumM_ColorSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserConColor2SpectrumM.ColorSelected
    If UserConColor2SpectrumM.selectedIndex = 2 And Not F_SetCntrl Then  'added by 2015/06/28(ver7.0)
        If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            UserConColor2SpectrumM.color2 = ColorDialog1.Color
            UserConColor2SpectrumM.selectedColor = ColorDialog1.Color
        Else 'added by 2015/06/28(ver7.0)
            UserConColor2SpectrumM.selectedIndex = UserConColor2SpectrumM.prevIndex
        End If
    End If
End Sub

''' <summary>
''' Keeps the rule that CheckBoxSpectrum checked implies CheckBoxKoseFill checked. Setting
''' CheckBoxKoseFill raises its CheckedChanged, but that handler only acts on unchecking, so the two
''' handlers cannot call each other in a loop.
''' </summary>
Private Sub CheckBoxSpectrum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSpectrum.CheckedChanged
    If CheckBoxSpectrum.Checked Then
        Me.CheckBoxKoseFill.Checked = True
    End If
End Sub

''' <summary>
''' This is the other half of the rule: clearing the fill also clears the spectrum option. Setting
''' Checked to False fires CheckBoxSpectrum_CheckedChanged, which does nothing when unchecked.
''' </summary>
Private Sub CheckBoxKoseFill_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxKoseFill.CheckedChanged
    If Me.CheckBoxKoseFill.Checked = False Then
        Me.CheckBoxSpectrum.Checked = False
    End If
End Sub

End Class

Public Module main

    ''' <summary>
    ''' This is a relative folder name. If it is passed to file APIs unchanged, it resolves against
    ''' the process's current directory.
    ''' </summary>
    Public Const DataPath As String = "data"

End Module

''' <summary>
''' Holds the chart settings and draws four plates: the Zenten and Nanten charts, each with its
''' window.
''' </summary>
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
    ''' myZahyo must exist first because Seizu and Mado both receive it, and Mado also receives
    ''' mySeizu. year and month stay 0 until they are set.
    ''' </summary>
    Public Sub New()
        sngZoom = 1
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
    ''' There is no setter, so this stays the object handed to Seizu and Mado in the constructor.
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
    ''' year and month are copied into mySeizu on every draw, so values set on the seizu object
    ''' directly are overwritten. User lines and texts are drawn after the chart, so they paint over
    ''' it.
    ''' </summary>
    Public Sub drawZenten(ByVal g As System.Drawing.Graphics)
        mySeizu.year = intYear
        mySeizu.month = intMonth
        mySeizu.draw(True, g, sngZoom)
        ' The plate number is 1 here, 2 in drawZentenMado, 3 in drawNanten and 4 in
        ' drawNantenMado. Keep one distinct number per plate.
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
    Public Sub drawZentenMado(ByVal g As System.Drawing.Graphics)
        ' idoKeido, year, month and location are pushed into myMado on each call, replacing
        ' anything set through the mado property.
        myMado.idoKeido = myIdoKeido
        myMado.year = CInt(intYear.ToString)
        myMado.month = CInt(intMonth.ToString)
        myMado.location = myLocation
        myMado.draw(True, g, sngZoom)
        myUserLines.draw(2, g, sngZoom)
        myUserTexts.draw(2, g, sngZoom)
    End Sub
    Public Sub drawNantenMado(ByVal g As System.Drawing.Graphics)
        myMado.idoKeido = myIdoKeido
        myMado.year = CInt(intYear.ToString)
        myMado.month = CInt(intMonth.ToString)
        myMado.location = myLocation
        myMado.draw(False, g, sngZoom)
        myUserLines.draw(4, g, sngZoom)
        myUserTexts.draw(4, g, sngZoom)
    End Sub
End Class
