''' <summary>
''' バージョン情報: the program's name and version, and OK to close.
''' </summary>
Public Class AboutBox1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Dim label1 As New Label With {.AutoSize = True, .Location = New Point(20, 20),
            .Text = My.Application.Info.ProductName & vbCrLf & "バージョン " & My.Application.Info.Version.ToString}
        Dim okButton As New Button With {.Text = "OK", .Location = New Point(200, 90), .DialogResult = DialogResult.OK}
        ' Form1 opens this box with Show, not ShowDialog, and the button's DialogResult alone only
        ' closes a modal form, so this handler closes it.
        AddHandler okButton.Click, Sub() Me.Close()
        Me.Text = "バージョン情報"
        Me.ClientSize = New Size(300, 130)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        ' Pressing Enter clicks OK, which closes the box.
        Me.AcceptButton = okButton
        Me.Controls.Add(label1)
        Me.Controls.Add(okButton)
    End Sub
End Class
