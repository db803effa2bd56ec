''' <summary>
''' A user control that shows five colour swatches as radio buttons, of which one is selected. Slots
''' 1 to 4 hold preset colours, and slot 5 also acts as a custom slot that takes any colour not
''' matching the others. The colourN properties store each slot's colour and paint it as that
''' button's background. selectedColor and selectedIndex let the host pick a slot in code by colour
''' or by position. Selection changes pass through the button handlers, which record the previous
''' and new index, store the slot's colour and raise ColorSelected.
''' </summary>
Public Class UsrConColor

    Private clrColor1 As System.Drawing.Color  'いつもの色1
    Private clrColor2 As System.Drawing.Color
    Private clrColor3 As System.Drawing.Color
    Private clrColor4 As System.Drawing.Color
    Private clrColor5 As System.Drawing.Color

    ''' <summary>
    ''' Holds the last chosen colour. It stays at the default empty Color until a slot is selected
    ''' or selectedColor is set, and the getter treats that as unset.
    ''' </summary>
    Private clrSelectedColor As System.Drawing.Color
    ''' <summary>
    ''' 1 to 5 for the selected slot, 0 before any selection has been made.
    ''' </summary>
    Private intSelectedIndex As Integer
    ''' <summary>
    ''' Set only inside the button handlers, from the index held just before the new selection.
    ''' </summary>
    Private intPrevIndex As Integer

    '---イベント---
    Public Event ColorSelected(ByVal sender As Object, ByVal e As EventArgs)

    Public Property titleText() As String
        Get
            Return text1.Text
        End Get
        Set(ByVal strText As String)
            text1.Text = strText
        End Set
    End Property

    Public Property selectedColor() As System.Drawing.Color     '現在の色
        Get
            ' Color is a structure, so Nothing here means the default empty Color. An unset
            ' selection falls back to slot 1's colour and is stored, so later reads return the
            ' same value.
            If clrSelectedColor = Nothing Then
                clrSelectedColor = clrColor1
            End If
            Return clrSelectedColor
        End Get
        Set(ByVal clrColor As System.Drawing.Color)
            clrSelectedColor = clrColor
            ' Cases are tried top-down, so when two slots share a colour the lower-numbered slot
            ' wins. For example, with color1 and color3 both Red, setting Red checks RadioButton1.
            ' Checking an unchecked button 1 to 4 fires its CheckedChanged handler, which updates
            ' the indices and raises ColorSelected. If that button is already checked, nothing
            ' further happens.
            Select Case clrSelectedColor
                Case clrColor1
                    RadioButton1.Checked = True
                Case clrColor2
                    RadioButton2.Checked = True
                Case clrColor3
                    RadioButton3.Checked = True
                Case clrColor4
                    RadioButton4.Checked = True
                ' Slot 5 reacts only to Click, so checking it here raises no ColorSelected, and the
                ' index is set by hand. An unmatched colour replaces the custom slot.
                Case clrColor5
                    intSelectedIndex = 5
                    RadioButton5.Checked = True
                Case Else
                    ' The new colour is painted onto button 5 and stored as color5, so setting the
                    ' same colour again later matches the clrColor5 case instead of this one.
                    intSelectedIndex = 5
                    RadioButton5.BackColor = clrColor
                    clrColor5 = clrSelectedColor
                    RadioButton5.Checked = True
            End Select
        End Set
    End Property


    Public Property selectedIndex() As Integer      '現在選択されているオプションボタンのインデックス値を取得する
        Get
            Return intSelectedIndex
        End Get
        Set(ByVal intIndex As Integer)
            ' Only 1 through 5 are accepted. Any other value leaves the stored index as it is, and
            ' the Select below then re-checks that index's button, or no button while the index is
            ' still 0.
            If intIndex > 0 And intIndex < 6 Then intSelectedIndex = intIndex
            Select Case intSelectedIndex
                Case 1
                    RadioButton1.Checked = True
                Case 2
                    RadioButton2.Checked = True
                Case 3
                    RadioButton3.Checked = True
                Case 4
                    RadioButton4.Checked = True
                Case 5
                    ' Button 5 has no CheckedChanged handler, so this raises no event and leaves
                    ' clrSelectedColor unchanged.
                    RadioButton5.Checked = True
            End Select
        End Set
    End Property

    Public ReadOnly Property prevIndex() As Integer
        Get
            Return intPrevIndex
        End Get
    End Property

    Public Property color1() As System.Drawing.Color
        Get
            Return clrColor1
        End Get
        Set(ByVal clrColor As System.Drawing.Color)
            clrColor1 = clrColor
            ' Painting the button shows the swatch. If this slot is currently selected,
            ' clrSelectedColor keeps its old value until the slot is selected again.
            RadioButton1.BackColor = clrColor1
        End Set
    End Property

    Public Property color2() As System.Drawing.Color
        Get
            Return clrColor2
        End Get
        Set(ByVal clrColor As System.Drawing.Color)
            clrColor2 = clrColor
            RadioButton2.BackColor = clrColor2
        End Set
    End Property

    Public Property color3() As System.Drawing.Color
        Get
            Return clrColor3
        End Get
        Set(ByVal clrColor As System.Drawing.Color)
            clrColor3 = clrColor
            RadioButton3.BackColor = clrColor3
        End Set
    End Property

    Public Property color4() As System.Drawing.Color
        Get
            Return clrColor4
        End Get
        Set(ByVal clrColor As System.Drawing.Color)
            clrColor4 = clrColor
            RadioButton4.BackColor = clrColor4
        End Set
    End Property

    Public Property color5() As System.Drawing.Color
        Get
            Return clrColor5
        End Get
        Set(ByVal clrColor As System.Drawing.Color)
            clrColor5 = clrColor
            RadioButton5.BackColor = clrColor5
        End Set
    End Property

    '---イベント---
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' CheckedChanged fires both when a button gains its check and when it loses it. This test
        ' makes only the newly checked state record the selection and raise the event.
        If RadioButton1.Checked Then
            clrSelectedColor = clrColor1
            ' The old index must be saved before it is overwritten below.
            intPrevIndex = intSelectedIndex
            intSelectedIndex = 1
            RaiseEvent ColorSelected(sender, e)
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            clrSelectedColor = clrColor2
            intPrevIndex = intSelectedIndex
            intSelectedIndex = 2
            RaiseEvent ColorSelected(sender, e)
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then
            clrSelectedColor = clrColor3
            intPrevIndex = intSelectedIndex
            intSelectedIndex = 3
            RaiseEvent ColorSelected(sender, e)
        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked Then
            clrSelectedColor = clrColor4
            intPrevIndex = intSelectedIndex
            intSelectedIndex = 4
            RaiseEvent ColorSelected(sender, e)
        End If
    End Sub

    Private Sub RadioButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        ' Click fires on every click, including one on an already-selected slot 5. ColorSelected
        ' can therefore be raised repeatedly for the same slot, unlike slots 1 to 4.
        If RadioButton5.Checked Then
            clrSelectedColor = clrColor5
            intPrevIndex = intSelectedIndex
            intSelectedIndex = 5
            RaiseEvent ColorSelected(sender, e)
        End If
    End Sub

    Private Sub text1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles text1.Click

    End Sub
End Class
