''' <summary>
''' Wraps a combo box that lists Color values, draws each item as a colour swatch and reports
''' selection changes. The constructor fills in six colours and selects the first. Every selection
''' change copies the selected item into the backing field of selectedColor, then raises
''' ColorSelected with the combo box's own sender and arguments.
''' </summary>
Public Class UsrOdCombo

    Private clrColor As Color
    Private clrSelectedColor As Color
    Public Event ColorSelected(ByVal sender As Object, ByVal e As System.EventArgs)


    Public Sub New()


        InitializeComponent()
        Me.ComboBox1.Items.Add(Color.Black)
        Me.ComboBox1.Items.Add(Color.White)
        Me.ComboBox1.Items.Add(Color.Blue)
        Me.ComboBox1.Items.Add(Color.Red)
        Me.ComboBox1.Items.Add(Color.Green)
        Me.ComboBox1.Items.Add(Color.Yellow)
        ' Setting index 0 runs Color_Selected, so selectedColor starts as Black.
        Me.ComboBox1.SelectedIndex = 0

    End Sub


    Public Property selectedColor() As Color
        Get
            Return clrSelectedColor
        End Get
        Set(ByVal value As Color)
            clrSelectedColor = value
        End Set
    End Property

    Public Sub addColor(ByVal color As Color)


        Me.ComboBox1.Items.Add(color)

    End Sub

    Public Sub clearColor()


        Me.ComboBox1.Items.Clear()

    End Sub

    ''' <summary>
    ''' The index must be in range for the current items; -1 clears the selection.
    ''' </summary>
    Public Sub selectedIndex(ByVal index As Integer)

        Me.ComboBox1.SelectedIndex = index

    End Sub


    Private Sub Color_Selected(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged


        ' SelectedItem is converted to Color here and in DrawItem, so the list must hold only
        ' Color values.
        Me.clrSelectedColor = Me.ComboBox1.SelectedItem

        RaiseEvent ColorSelected(sender, e)

    End Sub


    Private Sub ComboBox1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ComboBox1.DrawItem


        ' Index -1 arrives when there is no item to draw.
        If e.Index = -1 Then

            Return
        End If

        Dim cmbpSender As ComboBox
        Dim fBrush As Brush
        Dim clrTemp As Color
        Dim stXbg As Integer
        Dim stYbg As Integer

        cmbpSender = DirectCast(sender, ComboBox)
        stXbg = e.Bounds.X
        stYbg = e.Bounds.Y
        clrTemp = cmbpSender.Items(e.Index)
        fBrush = New SolidBrush(clrTemp)

        e.DrawBackground()


        ' White is outlined in black rather than filled. Every other colour gets a filled 50 by 10
        ' swatch, 2 px left of and 2 px below the item's corner.
        If clrTemp.Equals(Color.White) Then

            e.Graphics.DrawRectangle(Pens.Black, stXbg - 2, stYbg + 2, 50, 10)
        Else
            e.Graphics.FillRectangle(fBrush, stXbg - 2, stYbg + 2, 50, 10)

        End If

        ' An aqua line runs from the swatch's right end across the next 50 px, at the swatch's
        ' middle height.
        e.Graphics.DrawLine(Pens.Aqua, stXbg + 50, stYbg + 6, stXbg + 100, stYbg + 6)

        e.DrawFocusRectangle()
        fBrush.Dispose()

    End Sub

End Class
