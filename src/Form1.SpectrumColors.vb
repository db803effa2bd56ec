' Handles selection events for the form's color-picker controls and for a pair of linked check
' boxes. Each picker handler watches one custom slot index. When that slot is chosen, the handler
' opens the shared ColorDialog1 and writes the picked color into the slot and into the current
' selection; cancelling restores the previous index. None of the picker handlers does anything
' while F_SetCntrl is True. The two check box handlers together keep CheckBoxSpectrum checked only
' while CheckBoxKoseFill is also checked.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

Private Sub UsrConColorLineSekkeiSekii_select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsrConColorLineSekkeiSekii.ColorSelected
    ' Index 5 is this control's custom slot, held in color5, while every spectrum picker below
    ' uses index 2 and color2. While F_SetCntrl is True the dialog is skipped, so code that sets
    ' selectedIndex with that flag on gets no popup.
    If UsrConColorLineSekkeiSekii.selectedIndex = 5 And Not F_SetCntrl Then 'added by 2015/06/28(ver7.0)
        If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            ' Both the slot color and the current selection take the dialog color, so the control
            ' shows the new color at index 5.
            UsrConColorLineSekkeiSekii.color5 = ColorDialog1.Color
            UsrConColorLineSekkeiSekii.selectedColor = ColorDialog1.Color
        Else 'added by 2015/06/28(ver7.0)
            ' On cancel the index rolls back to prevIndex, for example from 5 back to 1 if index 1
            ' was shown before, so the control never rests on the custom slot with a color the
            ' user did not confirm.
            UsrConColorLineSekkeiSekii.selectedIndex = UsrConColorLineSekkeiSekii.prevIndex
        End If
    End If
End Sub

Private Sub UserConColor2SpectrumO_ColorSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserConColor2SpectrumO.ColorSelected
    ' Same flow as the handler above, but with custom slot 2 and color2; the handlers for B, A, F,
    ' G, K and M repeat it for their own controls.
    If UserConColor2SpectrumO.selectedIndex = 2 And Not F_SetCntrl Then  'added by 2015/06/28(ver7.0)
        If (ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            UserConColor2SpectrumO.color2 = ColorDialog1.Color
            UserConColor2SpectrumO.selectedColor = ColorDialog1.Color
        Else 'added by 2015/06/28(ver7.0)
            ' Restoring prevIndex here leaves color2 unchanged, so the custom slot keeps whatever
            ' color it held before the dialog opened.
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

Private Sub CheckBoxSpectrum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSpectrum.CheckedChanged
    ' Checking spectrum forces the fill box on. If fill is already checked, assigning True changes
    ' nothing, so WinForms raises no further CheckedChanged event.
    If CheckBoxSpectrum.Checked Then
        Me.CheckBoxKoseFill.Checked = True
    End If
End Sub

Private Sub CheckBoxKoseFill_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxKoseFill.CheckedChanged
    ' Unchecking fill clears spectrum. That raises CheckBoxSpectrum_CheckedChanged, which does
    ' nothing when the box is unchecked, so the two handlers cannot bounce back and forth.
    If Me.CheckBoxKoseFill.Checked = False Then
        Me.CheckBoxSpectrum.Checked = False
    End If
End Sub

End Class
