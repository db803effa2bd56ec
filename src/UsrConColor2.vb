''' <summary>
''' A two-slot form of the same colour picker. Slot 1 holds a preset colour, and slot 2 doubles as
''' the custom slot that takes any colour set through selectedColor that does not match slot 1. The
''' button handlers record the previous and new index, store the slot's colour and raise
''' ColorSelected. selectedColor and selectedIndex choose a slot from code by checking the matching
''' button.
''' </summary>
Public Class UsrConColor2

    Private clrColor1 As System.Drawing.Color  'いつもの色1
    Private clrColor2 As System.Drawing.Color

    Private clrSelectedColor As System.Drawing.Color
    Private intSelectedIndex As Integer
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
            ' Nothing compares against the default empty Color, so an unset selection falls back
            ' to color1, which is then stored.
            If clrSelectedColor = Nothing Then
                clrSelectedColor = clrColor1
            End If
            Return clrSelectedColor
        End Get
        Set(ByVal clrColor As System.Drawing.Color)
            clrSelectedColor = clrColor
            Select Case clrSelectedColor
                ' If color1 and color2 are equal, this first case wins and slot 1 is checked.
                Case clrColor1
                    RadioButton1.Checked = True
                ' Slot 2 reacts only to Click, so no ColorSelected is raised here, and the index is
                ' set by hand. An unmatched colour replaces slot 2.
                Case clrColor2
                    intSelectedIndex = 2
                    RadioButton2.Checked = True
                Case Else
                    intSelectedIndex = 2
                    RadioButton2.BackColor = clrColor
                    ' Storing the colour in clrColor2 lets a later set of the same colour match
                    ' the clrColor2 case instead of Case Else.
                    clrColor2 = clrSelectedColor
                    RadioButton2.Checked = True
            End Select
        End Set
    End Property


    Public Property selectedIndex() As Integer      '現在選択されているオプションボタンのインデックス値を取得する
        Get
            Return intSelectedIndex
        End Get
        Set(ByVal intIndex As Integer)
            ' The range test accepts 1 to 5, but only 1 and 2 have buttons below. Values 3 to 5
            ' are stored with no button checked, and values outside the range leave the index
            ' unchanged.
            If intIndex > 0 And intIndex < 6 Then intSelectedIndex = intIndex
            Select Case intSelectedIndex
                Case 1
                    RadioButton1.Checked = True
                Case 2
                    ' Button 2 handles only Click, so checking it here raises no event and leaves
                    ' clrSelectedColor as it was.
                    RadioButton2.Checked = True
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

    '---イベント---
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' CheckedChanged also fires when the button loses its check, so only the newly checked
        ' state records the selection.
        If RadioButton1.Checked Then
            clrSelectedColor = clrColor1
            intPrevIndex = intSelectedIndex
            intSelectedIndex = 1
            RaiseEvent ColorSelected(sender, e)
        End If
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        ' Because this handles Click rather than CheckedChanged, a repeat click on an
        ' already-selected slot 2 raises ColorSelected again.
        If RadioButton2.Checked Then
            clrSelectedColor = clrColor2
            intPrevIndex = intSelectedIndex
            intSelectedIndex = 2
            RaiseEvent ColorSelected(sender, e)
        End If
    End Sub
End Class
