' Form1 connects its menus and toolbar buttons to shared MenuButton routines, paints four picture
' boxes and their shadow panels, prints those four drawings as pages, and shows or hides three
' optional tabs. Load hides the optional tabs and sets up the combo box and page settings. It then
' runs MenuButtonNew, which clears the user drawings and loads settings through myHbml.openHbml
' and setParam, with fallbacks. Both the Paint handlers and PrintPage draw through the same
' myMelleno draw methods, and printing swaps in zoomForPrint only for the duration of each page.
' The flags F_BtnDrawLine, F_BtnDrawText and F_BtnDrawChuji decide what a mouse press in a picture
' box does. The F_tabPage*_exist flags must change together with each TabPages add or remove.
Option Strict Off

Imports System.Drawing.Printing
Imports System.Text.RegularExpressions
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters here. HbmlPath and URLHome are copied from myOp only after MenuButtonNew has
    ''' passed myOp to setParam, so they come from whichever settings source was actually loaded.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The optional tabs are removed first, so the window opens with none of them showing.
        ' showTabpage later adds them back from the same TabPage objects.
        setTabPage()

        ' The four text boxes start with zero width. MenuButtonText sets their font when text mode
        ' is switched on.
        TextBox1.Width = 0
        TextBox2.Width = 0
        TextBox3.Width = 0
        TextBox4.Width = 0

        setComboBox()
        setPageSetting()

        '初期設定のパラメーター設定

        MenuButtonNew()

        setPictureBox()

        HbmlPath = myOp.hbmlPath
        URLHome = myOp.urlHome

        Me.Focus()


    End Sub

    ''' <summary>
    ''' The three pages stay alive as objects after Remove. Their flags are set to False so that
    ''' showTabpage treats each one as absent and adds it back.
    ''' </summary>
    Private Sub setTabPage()


        'タブページ
        TabControlRight.TabPages.Remove(TabPageHtbml)
        TabControlRight.TabPages.Remove(TabPageHome)
        TabControlRight.TabPages.Remove(TabPageDoc)
        F_tabPageHtbml_exist = False
        F_tabPageHome_exist = False
        F_tabPageDoc_exist = False

    End Sub


    ''' <summary>
    ''' Removes the tab whose key matches text. Keys must match the literals exactly; any other
    ''' string matches no Case and changes nothing. The flag check means hiding a tab that is
    ''' already hidden is a no-op.
    ''' </summary>
    Private Sub hideTabpage(ByVal text As String)
        Select Case text
            Case "hbml編集"
                If F_tabPageHtbml_exist Then
                    F_tabPageHtbml_exist = False
                    TabControlRight.TabPages.Remove(TabPageHtbml)
                End If
                Exit Select
            Case "サポートページ"
                If F_tabPageHome_exist Then
                    TabControlRight.TabPages.Remove(TabPageHome)
                    F_tabPageHome_exist = False
                End If
                Exit Select
            Case "ドキュメント"
                If F_tabPageDoc_exist Then
                    TabControlRight.TabPages.Remove(TabPageDoc)
                    F_tabPageDoc_exist = False

                End If
                Exit Select
        End Select

    End Sub
    ''' <summary>
    ''' Adds the keyed tab and selects it only when its flag says it is absent. Calling this for a
    ''' tab that is already showing neither adds it twice nor changes the selected tab.
    ''' </summary>
    Private Sub showTabpage(ByVal text As String)
        Select Case text
            Case "hbml編集"
                If Not F_tabPageHtbml_exist Then
                    F_tabPageHtbml_exist = True
                    TabControlRight.TabPages.Add(TabPageHtbml)
                    TabControlRight.SelectedTab = TabPageHtbml
                End If
                Exit Select
            Case "サポートページ"
                If Not F_tabPageHome_exist Then
                    F_tabPageHome_exist = True
                    TabControlRight.TabPages.Add(TabPageHome)
                    TabControlRight.SelectedTab = TabPageHome
                End If
                Exit Select
            Case "ドキュメント"
                If Not F_tabPageDoc_exist Then
                    F_tabPageDoc_exist = True
                    TabControlRight.TabPages.Add(TabPageDoc)
                    TabControlRight.SelectedTab = TabPageDoc
                End If
                Exit Select
        End Select

    End Sub

    ''' <summary>
    ''' All four picture-box Paint handlers follow one pattern. They repaint the full drawing from
    ''' myMelleno, then, while line mode is on and the mouse is down, draw a preview of the line in
    ''' progress in the colour chosen in UsrOdCombo1.
    ''' </summary>
    Private Sub PictureBoxZenten_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBoxZenten.Paint

        ' A pen and brush are created on every paint and disposed at the end, because the chosen
        ' colour can change between paints.
        Dim p As New System.Drawing.Pen(UsrOdCombo1.selectedColor)
        Dim pBrush As New System.Drawing.SolidBrush(UsrOdCombo1.selectedColor)

        'フィルドウがリサイズされた時、一旦消える事の対策
        myMelleno.drawZenten(e.Graphics)

        ' X1, Y1, X2, Y2 and the two flags are shared by all four boxes. Whichever box is
        ' repainting draws the preview. FillEllipse at X1-4, Y1-4 with size 8 puts an 8-pixel dot
        ' centred on the start point.
        If F_BtnDrawLine = True And F_MusDown = True Then
            e.Graphics.FillEllipse(pBrush, X1 - 4, Y1 - 4, 8, 8)
            e.Graphics.DrawLine(p, X1, Y1, X2, Y2)
        End If
        p.Dispose()
        pBrush.Dispose()
    End Sub


    Private Sub PictureBoxZentenMado_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBoxZentenMado.Paint

        Dim p As New System.Drawing.Pen(UsrOdCombo1.selectedColor)
        Dim pBrush As New System.Drawing.SolidBrush(UsrOdCombo1.selectedColor)

        'フィルドウがリサイズされた時、一旦消える事の対策
        myMelleno.drawZentenMado(e.Graphics)
        If F_BtnDrawLine = True And F_MusDown = True Then
            e.Graphics.FillEllipse(pBrush, X1 - 4, Y1 - 4, 8, 8)
            e.Graphics.DrawLine(p, X1, Y1, X2, Y2)
        End If
        p.Dispose()
        pBrush.Dispose()

    End Sub

    Private Sub PictureBoxNanten_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBoxNanten.Paint

        Dim p As New System.Drawing.Pen(UsrOdCombo1.selectedColor)
        Dim pBrush As New System.Drawing.SolidBrush(UsrOdCombo1.selectedColor)

        'フィルドウがリサイズされた時、一旦消える事の対策
        myMelleno.drawNanten(e.Graphics)
        If F_BtnDrawLine = True And F_MusDown = True Then
            e.Graphics.FillEllipse(pBrush, X1 - 4, Y1 - 4, 8, 8)
            e.Graphics.DrawLine(p, X1, Y1, X2, Y2)
        End If
        p.Dispose()
        pBrush.Dispose()

    End Sub

    Private Sub PictureBoxNantenMado_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBoxNantenMado.Paint

        Dim p As New System.Drawing.Pen(UsrOdCombo1.selectedColor)
        Dim pBrush As New System.Drawing.SolidBrush(UsrOdCombo1.selectedColor)

        'フィルドウがリサイズされた時、一旦消える事の対策
        myMelleno.drawNantenMado(e.Graphics)
        If F_BtnDrawLine = True And F_MusDown = True Then
            e.Graphics.FillEllipse(pBrush, X1 - 4, Y1 - 4, 8, 8)
            e.Graphics.DrawLine(p, X1, Y1, X2, Y2)
        End If
        p.Dispose()
        pBrush.Dispose()

    End Sub


    ''' <summary>
    ''' All four shadow-panel handlers fill their panel with a vertical gradient. Both points sit at
    ''' x = Width, so colour varies only with y, from black at the top toward silver.
    ''' </summary>
    Private Sub PanelZentenKage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelZentenKage.Paint
        Dim brush As Brush
        Dim g As Graphics = PanelZentenKage.CreateGraphics
        Dim srp As New Point(PanelZentenKage.Width, 0)
        ' The end point lies 30 pixels below the panel, so the bottom edge never reaches full
        ' silver. With Height 100 the gradient spans 0 to 130, and the bottom edge sits at
        ' 100/130, about 77 percent of the way to silver.
        Dim erp As New Point(PanelZentenKage.Width, PanelZentenKage.Height + 30)

        brush = New System.Drawing.Drawing2D.LinearGradientBrush(srp, erp, Color.Black, Color.Silver)
        g.FillRectangle(brush, _
         0, 0, PanelZentenKage.Width, PanelZentenKage.Height)
        brush.Dispose()
        g.Dispose()

    End Sub

    Private Sub PanelZentenMadoKage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelZentenMadoKage.Paint
        Dim brush As Brush
        Dim g As Graphics = PanelZentenMadoKage.CreateGraphics
        Dim srp As New Point(PanelZentenMadoKage.Width, 0)
        Dim erp As New Point(PanelZentenMadoKage.Width, PanelZentenMadoKage.Height + 30)

        brush = New System.Drawing.Drawing2D.LinearGradientBrush(srp, erp, Color.Black, Color.Silver)
        g.FillRectangle(brush, _
         0, 0, PanelZentenMadoKage.Width, PanelZentenMadoKage.Height)
        brush.Dispose()
        g.Dispose()

    End Sub

    Private Sub PanelNantenKage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelNantenKage.Paint
        Dim brush As Brush
        Dim g As Graphics = PanelNantenKage.CreateGraphics
        Dim srp As New Point(PanelNantenKage.Width, 0)
        Dim erp As New Point(PanelNantenKage.Width, PanelNantenKage.Height + 30)

        brush = New System.Drawing.Drawing2D.LinearGradientBrush(srp, erp, Color.Black, Color.Silver)
        g.FillRectangle(brush, _
         0, 0, PanelNantenKage.Width, PanelNantenKage.Height)
        brush.Dispose()
        g.Dispose()

    End Sub

    Private Sub PanelNantenMadoKage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelNantenMadoKage.Paint
        Dim brush As Brush
        Dim g As Graphics = PanelNantenMadoKage.CreateGraphics
        Dim srp As New Point(PanelNantenMadoKage.Width, 0)
        Dim erp As New Point(PanelNantenMadoKage.Width, PanelNantenMadoKage.Height + 30)

        brush = New System.Drawing.Drawing2D.LinearGradientBrush(srp, erp, Color.Black, Color.Silver)
        g.FillRectangle(brush, _
         0, 0, PanelNantenMadoKage.Width, PanelNantenMadoKage.Height)
        brush.Dispose()
        g.Dispose()

    End Sub

    ''' <summary>
    ''' Every print run, including runs started from the preview window, starts again at page 1.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        Next_Page = 1
    End Sub

    ''' <summary>
    ''' Prints the four drawings as pages in a fixed order: 1 drawZenten, 2 drawZentenMado, 3
    ''' drawNanten, 4 drawNantenMado. Each call draws the page Next_Page names, then sets
    ''' HasMorePages and advances Next_Page. When Next_Page is 0, no branch matches and the page
    ''' gets nothing drawn.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' The screen zoom is saved and restored at the end, so printing at zoomForPrint does not
        ' change how the picture boxes look afterwards.
        Dim ZoomTemp As Double = myMelleno.zoom

        myMelleno.zoom = zoomForPrint

        '印刷範囲が一部で、Next_Pageが初期状態(=1)ならば
        If PrintDocument1.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages Then

            ' Next_Page is 1 only at the start of a run (set in BeginPrint), so a page range moves
            ' the start only once. For example, From 2 To 3 sets Next_Page to 2 here.
            If Next_Page = 1 Then
                Next_Page = PrintDocument1.PrinterSettings.FromPage
            End If
        End If

        ' Page 4 is the last page, so it always ends the run without checking ToPage.
        If Next_Page = 4 Then
            myMelleno.drawNantenMado(e.Graphics)
            e.HasMorePages = False
            ' Resetting to 0 marks the run as finished. Every new run, one started from the preview
            ' window too, sets Next_Page to 1 again in BeginPrint.
            Next_Page = 0
        ElseIf Next_Page = 3 Then

            myMelleno.drawNanten(e.Graphics)
            ' With a page range, the run stops once ToPage has been reached. Continuing the From 2
            ' To 3 case: page 2 prints, 3 <= 2 is false, so the run continues with Next_Page 3.
            ' Page 3 prints, 3 <= 3 is true, so the run ends.
            If PrintDocument1.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages AndAlso PrintDocument1.PrinterSettings.ToPage <= Next_Page Then
                e.HasMorePages = False
                Next_Page = 0
            Else
                e.HasMorePages = True
                Next_Page = 4
            End If

        ElseIf Next_Page = 2 Then

            myMelleno.drawZentenMado(e.Graphics)
            If PrintDocument1.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages AndAlso PrintDocument1.PrinterSettings.ToPage <= Next_Page Then
                e.HasMorePages = False
                Next_Page = 0
            Else
                e.HasMorePages = True
                Next_Page = 3
            End If

        ElseIf Next_Page = 1 Then

            myMelleno.drawZenten(e.Graphics)
            ' With All pages selected this test is false, so all four pages print. A range From 1
            ' To 1 stops here after drawZenten, because 1 <= 1.
            If PrintDocument1.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages AndAlso PrintDocument1.PrinterSettings.ToPage <= Next_Page Then
                e.HasMorePages = False
                Next_Page = 0
            Else
                e.HasMorePages = True
                Next_Page = 2
            End If
        End If

        myMelleno.zoom = ZoomTemp

    End Sub

    ''' <summary>
    ''' Starts with portrait orientation and zero margins. MenuButtonPageSet keeps both of these
    ''' fixed in the dialog.
    ''' </summary>
    Private Sub setPageSetting()

        PageSetting.Landscape = False
        PageSetting.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)

    End Sub

    ''' <summary>
    ''' Each toolbar button here and each menu item below calls the same MenuButton routine, so both
    ''' paths behave the same way.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        MenuButtonNew()
    End Sub

    Private Sub OpenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripButton.Click
        MenuButtonOpen()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        MenuButtonSave()
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        MenuButtonPrint()
    End Sub

    Private Sub ViewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewToolStripButton.Click
        MenuButtonView()
    End Sub

    Private Sub DrawToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrawToolStripButton.Click
        MenuButtonDraw()
    End Sub

    Private Sub LineToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LineToolStripButton.Click
        MenuButtonLine()
    End Sub

    Private Sub TextToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextToolStripButton.Click
        MenuButtonText()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MenuButtonChuji()
    End Sub

    Private Sub UndoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripButton.Click
        MenuButtonUndo()

    End Sub

    Private Sub ClearToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripButton.Click
        MenuButtonClear()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        '<webContent>Support Site
        MenuButtonWeb(URLHome)
    End Sub


    ''' <summary>
    ''' Hides the document tab. Its TextBoxDoc text is set again from the resource the next time
    ''' MenuButtonDoc runs.
    ''' </summary>
    Private Sub ToolStripButtonDocClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonDocClose.Click
        hideTabpage("ドキュメント")
    End Sub

    Private Sub ToolStripButtonBk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonBk.Click
        WebBrowser1.GoBack()
    End Sub

    Private Sub ToolStripButtonFw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFw.Click
        WebBrowser1.GoForward()
    End Sub

    Private Sub ToolStripButtonRl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRl.Click
        WebBrowser1.Refresh()
    End Sub

    Private Sub ToolStripButtonSt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSt.Click
        WebBrowser1.Stop()
    End Sub

    ''' <summary>
    ''' Updates the address box as well as the browser, so the shown address matches the page being
    ''' loaded.
    ''' </summary>
    Private Sub ToolStripButtonHm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHm.Click
        '<webContent>Support Site
        ToolStripTextBoxAd.Text = URLHome
        WebBrowser1.Url = New Uri(URLHome)
    End Sub

    Private Sub ToolStripButtonGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonGo.Click
        Dim url As String = ToolStripTextBoxAd.Text
        ' UriBuilder takes an address without a scheme as http, e.g. www.example.com.
        WebBrowser1.Url = New UriBuilder(url).Uri

    End Sub

    Private Sub ToolStripButtonCl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonCl.Click
        hideTabpage("サポートページ")

    End Sub
    Private Sub ToolStripButtonOp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonOp.Click
        MenuButtonEditHbml()

    End Sub

    Private Sub ToolStripButtonSv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSv.Click
        MenuButtonSaveHbml()

    End Sub

    ''' <summary>
    ''' Clears only the editor text. HbmlFileName and TextBoxFilename are kept, so the next save
    ''' dialog still suggests the previous file.
    ''' </summary>
    Private Sub ToolStripButtonNw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonNw.Click
        TextBoxEditHtbml.Text = Nothing

    End Sub

    Private Sub ToolStripButtonTbCl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTbCl.Click
        MenuButtonCloseHbml()

    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        MenuButtonNew()

    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click

        MenuButtonOpen()

    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        MenuButtonSave()

    End Sub

    Private Sub HtbmlEditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HtbmlEditToolStripMenuItem.Click
        MenuButtonEditHbml()
    End Sub

    Private Sub Htbmlファイルを閉じるToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Htbmlファイルを閉じるToolStripMenuItem.Click
        MenuButtonCloseHbml()

    End Sub

    Private Sub Htbmlファイル保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Htbmlファイル保存ToolStripMenuItem.Click
        MenuButtonSaveHbml()

    End Sub

    Private Sub ViewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewToolStripMenuItem.Click
        MenuButtonView()

    End Sub

    Private Sub PageSetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetToolStripMenuItem.Click
        MenuButtonPageSet()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        MenuButtonPrint()
    End Sub

    ''' <summary>
    ''' Closing the form ends the same way as closing the window by its title bar.
    ''' </summary>
    Private Sub eXitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eXitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        MenuButtonUndo()

    End Sub

    Private Sub MadoUserTextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MadoUserTextToolStripMenuItem.Click
        MenuButtonMadoUserText()

    End Sub

    Private Sub MadoNanUserTextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MadoNanUserTextToolStripMenuItem.Click
        MenuButtonMadoNanUserText()

    End Sub

    Private Sub LineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LineToolStripMenuItem.Click
        MenuButtonLine()

    End Sub

    Private Sub TextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextToolStripMenuItem.Click
        MenuButtonText()
    End Sub

    Private Sub ChujiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MenuButtonChuji()
    End Sub

    Private Sub DrawToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrawToolStripMenuItem.Click
        MenuButtonDraw()
    End Sub

    Private Sub ShokyoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        MenuButtonClear()

    End Sub

    ''' <summary>
    ''' Show opens the about box without blocking the main window.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.Show()

    End Sub

    Private Sub DocToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocToolStripMenuItem.Click

        MenuButtonDoc()

    End Sub

    Private Sub WebToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebToolStripMenuItem.Click
        '<webContent>Support Site
        MenuButtonWeb(URLHome)
    End Sub

    ''' <summary>
    ''' Resets the whole drawing. It clears user lines, user texts and the undo history in
    ''' myUserDraws, resets and re-applies parameters, loads settings, pushes them to the controls
    ''' through setCntrl, and finally invalidates all four boxes so they repaint under the new
    ''' settings.
    ''' </summary>
    Private Sub MenuButtonNew()

        myMelleno.userLines.clearAll()
        myMelleno.userTexts.clearAll()
        myUserDraws.clearAll()

        ' resetParameter runs before setParameter, so every parameter starts from its reset value
        ' before being set again.
        resetParameter()

        setParameter()

        Try
            ' The settings file is tried first under the current directory, then under
            ' DefaultPath, and last from the built-in melleno_ini resource. So New always ends with
            ' some settings loaded, and only the last step has no fallback.
            myHbml.openHbml("", DefaultFileName)
            '引数：ファイル名
            myHbml.setParam(myOp, myMelleno, myLocations)

            setCntrl()
        Catch ex As Exception
            Try
                myHbml.openHbml(DefaultPath, DefaultFileName)
                myHbml.setParam(myOp, myMelleno, myLocations)

                setCntrl()
            Catch exx As Exception
                myHbml.setHbml(My.Resources.melleno_ini)
                myHbml.setParam(myOp, myMelleno, myLocations)

                setCntrl()
            End Try
        End Try

        ' Invalidate only queues repaints. The Paint handlers above do the actual drawing.
        setPictureBox()
        PictureBoxZenten.Invalidate()
        PictureBoxZentenMado.Invalidate()
        PictureBoxNanten.Invalidate()
        PictureBoxNantenMado.Invalidate()


    End Sub


    ''' <summary>
    ''' The page setup choices are copied to the document before the dialog opens, so the printer
    ''' dialog and PrintPage both work with them.
    ''' </summary>
    Private Sub MenuButtonPrint()
        PrintDocument1.DefaultPageSettings = PageSetting
        PrintDialog1.Document = PrintDocument1
        ' Lets the user choose From and To pages. PrintPage reads these through
        ' PrinterSettings.PrintRange, FromPage and ToPage.
        PrintDialog1.AllowSomePages = True

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Next_Page = 1
            ' Mono's PrintDialog and PrintPreviewControl leave their controllers on the document, so
            ' a print after a preview went to the preview. The default one of .NET is set again.
            PrintDocument1.PrintController = New PrintControllerWithStatusDialog(New StandardPrintController())
            PrintDocument1.Print()
        End If
    End Sub

    ''' <summary>
    ''' Shows a print preview of the same four pages that PrintPage produces, two columns across, in
    ''' a 640 by 480 window that zooms to fit.
    ''' </summary>
    Private Sub MenuButtonView()

        PrintDocument1.DefaultPageSettings = PageSetting

        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.Size = New System.Drawing.Size(640, 480)
        PrintPreviewDialog1.PrintPreviewControl.AutoZoom = True
        PrintPreviewDialog1.PrintPreviewControl.Columns = 2
        Next_Page = 1
        ' Under Mono a preview after a print went to the printer: its preview control keeps a
        ' controller it finds wrapped in a status dialog.
        PrintDocument1.PrintController = New StandardPrintController()
        PrintPreviewDialog1.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens page setup with margins and orientation locked. Only paper and printer choices can
    ''' change, and the result is stored back in PageSetting for the next print or preview.
    ''' </summary>
    Private Sub MenuButtonPageSet()
        PageSetupDialog1.PageSettings = PageSetting
        PageSetupDialog1.PageSettings.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
        PageSetupDialog1.AllowMargins = False
        PageSetupDialog1.AllowOrientation = False

        PageSetupDialog1.ShowDialog()
        PageSetting = PageSetupDialog1.PageSettings
    End Sub

    ''' <summary>
    ''' Lets the user pick an hbml file, splits the chosen path into folder and file name for
    ''' openHbml, applies the file through setParam and setCntrl, and repaints all four boxes. If
    ''' the dialog is cancelled, nothing changes. This method leaves HbmlFileName unchanged.
    ''' </summary>
    Private Sub MenuButtonOpen()

        OpenFileDialog1.FileName = HbmlFileName
        ' The dialog starts in the HbmlPath folder under the program folder when that folder
        ' exists, and in the program folder itself otherwise.
        If System.IO.Directory.Exists(Application.StartupPath & "\" & HbmlPath) Then
            OpenFileDialog1.InitialDirectory = Application.StartupPath & "\" & HbmlPath
        Else
            OpenFileDialog1.InitialDirectory = Application.StartupPath
        End If
        OpenFileDialog1.Filter = _
            "HBMLファイル(*.hbm;*.hbml)|*.hbm;*.hbml|すべてのファイル(*.*)|*.*"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.Title = "HBMLファイルを開く"
        OpenFileDialog1.RestoreDirectory = True
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim r As Match

            ' The pattern matches the run of characters after the last backslash, which is the
            ' bare file name.
            Dim H As Regex = New Regex("[^\\]+$", _
            RegexOptions.IgnoreCase Or RegexOptions.Compiled)

            '<ファイル名>
            r = H.Match(OpenFileDialog1.FileName)

            Dim strHbml As String = r.Value

            ' The folder is whatever comes before the file name, trailing backslash included. For
            ' C:\data\a.hbml this gives strHbml a.hbml and strPath C:\data\.
            Dim strPath As String = OpenFileDialog1.FileName.Substring(0, OpenFileDialog1.FileName.Length - strHbml.Length)

            myHbml.openHbml(strPath, strHbml)
            myHbml.setParam(myOp, myMelleno, myLocations)

            setCntrl()

            setPictureBox()

            PictureBoxZenten.Invalidate()
            PictureBoxZentenMado.Invalidate()
            PictureBoxNanten.Invalidate()
            PictureBoxNantenMado.Invalidate()


        End If

    End Sub

    ''' <summary>
    ''' Saves the current state as an hbml file. Cancelling the dialog writes nothing.
    ''' </summary>
    Private Sub MenuButtonSave()

        SaveFileDialog1.FileName = HbmlFileName

        If System.IO.Directory.Exists(Application.StartupPath & "\" & HbmlPath) Then
            SaveFileDialog1.InitialDirectory = Application.StartupPath & "\" & HbmlPath
        Else
            SaveFileDialog1.InitialDirectory = Application.StartupPath
        End If
        SaveFileDialog1.Filter = _
            "Hbmlファイル(*.hbm;*.hbml)|*.hbm;*.hbml|すべてのファイル(*.*)|*.*"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.Title = "Hbmlファイルの保存"
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' getParam runs before saveHbml, so the file is written from the current myMelleno
            ' state.
            myHbml.getParam(myMelleno)
            myHbml.saveHbml(SaveFileDialog1.FileName)

        End If

    End Sub

    ''' <summary>
    ''' Shows the edit tab and loads a chosen file into TextBoxEditHtbml as plain text. This only
    ''' displays the file; it does not apply it to the drawing.
    ''' </summary>
    Private Sub MenuButtonEditHbml()

        If Not F_tabPageHtbml_exist Then
            showTabpage("hbml編集")
            F_tabPageHtbml_exist = True
        End If

        OpenFileDialog1.FileName = HbmlFileName
        If System.IO.Directory.Exists(Application.StartupPath & "\" & HbmlPath) Then
            OpenFileDialog1.InitialDirectory = Application.StartupPath & "\" & HbmlPath
        Else
            OpenFileDialog1.InitialDirectory = Application.StartupPath
        End If
        OpenFileDialog1.Filter = _
        "Hbmlファイル(*.htb;*.htbml)|*.hbm;*.hbml|すべてのファイル(*.*)|*.*"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.Title = "Hbmlファイルの編集"
        OpenFileDialog1.RestoreDirectory = True
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            TextBoxEditHtbml.WordWrap = False              'TextBox Wordwrapを禁止
            TextBoxEditHtbml.ScrollBars = ScrollBars.Both  'Wordwrap が>Falseの場合はBoth必要有り。ScrollBars.Horizontal(横のみ)

            ' FreeFile returns the next unused file number for the FileOpen, LineInput and EOF
            ' calls below.
            Dim integerHbmlFile As Integer = FreeFile()


            ' Keeping the full path in HbmlFileName makes later open and save dialogs suggest this
            ' file.
            HbmlFileName = OpenFileDialog1.FileName

            FileOpen(integerHbmlFile, HbmlFileName, OpenMode.Input)

            TextBoxFilename.Text = OpenFileDialog1.FileName
            TextBoxFilename.Visible = True

            TextBoxEditHtbml.Text = Nothing

            ' LineInput strips each line break and the loop appends vbNewLine, so the loaded text
            ' always ends with a line break, even if the file did not.
            Do Until EOF(integerHbmlFile)
                TextBoxEditHtbml.Text &= LineInput(integerHbmlFile) & vbNewLine
            Loop
            FileClose(integerHbmlFile)

        End If

    End Sub

    ''' <summary>
    ''' Writes the editor text to the chosen file exactly as typed, then clears the editor through
    ''' MenuButtonCloseHbml.
    ''' </summary>
    Private Sub MenuButtonSaveHbml()
        SaveFileDialog1.FileName = HbmlFileName

        If System.IO.Directory.Exists(Application.StartupPath & "\" & HbmlPath) Then
            SaveFileDialog1.InitialDirectory = Application.StartupPath & "\" & HbmlPath
        Else
            SaveFileDialog1.InitialDirectory = Application.StartupPath
        End If
        SaveFileDialog1.Filter = _
            "Hbmlファイル(*.hbm;*.hbml)|*.hbm;*.hbml|すべてのファイル(*.*)|*.*"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.Title = "Hbmlファイルの保存"
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim integerHbmlFile As Integer = FreeFile()
            HbmlFileName = SaveFileDialog1.FileName

            FileOpen(integerHbmlFile, HbmlFileName, OpenMode.Output)
            Print(integerHbmlFile, TextBoxEditHtbml.Text)
            ' FileClose with no argument closes every file opened with FileOpen, including
            ' integerHbmlFile.
            FileClose()

            MenuButtonCloseHbml()

        End If

        ' This runs on Cancel too, so the edit tab closes either way. After a cancel, the editor
        ' text stays in the hidden tab.
        hideTabpage("hbml編集")


    End Sub


    ''' <summary>
    ''' Empties the editor and filename box, hides the edit tab, and refreshes Label1 from
    ''' myMelleno.location. With ken A, shi B and tokeiHokui 35, the label reads AB(35).
    ''' </summary>
    Private Sub MenuButtonCloseHbml()
        TextBoxEditHtbml.Text = Nothing
        TextBoxFilename.Text = Nothing
        TextBoxFilename.Visible = False

        Label1.Text = myMelleno.location.ken & myMelleno.location.shi & "(" & myMelleno.location.tokeiHokui & ")"
        hideTabpage("hbml編集")

    End Sub

    ''' <summary>
    ''' Redraws from the current parameters without reloading settings. Unlike MenuButtonNew, the
    ''' user lines and texts are kept.
    ''' </summary>
    Private Sub MenuButtonDraw()
        setParameter()
        setPictureBox()
        PictureBoxZenten.Invalidate()
        PictureBoxZentenMado.Invalidate()
        PictureBoxNanten.Invalidate()
        PictureBoxNantenMado.Invalidate()
    End Sub

    ''' <summary>
    ''' myUserDraws.currentItem says which kind of item was added most recently. That item's own
    ''' list undoes first, then myUserDraws.undo removes the history entry. The order matters:
    ''' reading currentItem after myUserDraws.undo would pick the entry before it. A chuji entry is
    ''' removed only from the history.
    ''' </summary>
    Private Sub MenuButtonUndo()
        Select Case myUserDraws.currentItem
            Case UserDraws.enmItems.text
                myMelleno.userTexts.undo()
            Case UserDraws.enmItems.line
                myMelleno.userLines.undo()
            Case UserDraws.enmItems.chuji
        End Select
        myUserDraws.undo()

        PictureBoxZenten.Invalidate()
        PictureBoxZentenMado.Invalidate()
        PictureBoxNanten.Invalidate()
        PictureBoxNantenMado.Invalidate()
    End Sub

    ''' <summary>
    ''' Line mode and text mode exclude each other. While text mode is on, this turns nothing on and
    ''' just unchecks both line controls. Otherwise it toggles F_BtnDrawLine and the toolbar check
    ''' mark.
    ''' </summary>
    Private Sub MenuButtonLine()
        If F_BtnDrawText Then
            LineToolStripMenuItem.Checked = False
            LineToolStripButton.Checked = False
            Exit Sub
        End If
        If Not F_BtnDrawLine Then
            F_BtnDrawLine = True
            LineToolStripButton.Checked = True
        Else
            F_BtnDrawLine = False
            LineToolStripButton.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' While line mode is on, this returns without change. Turning text mode on also sets a
    ''' 30-point font on the four text boxes.
    ''' </summary>
    Private Sub MenuButtonText()

        If F_BtnDrawLine Then Exit Sub

        If Not F_BtnDrawText Then
            F_BtnDrawText = True
            TextBox1.Font = New Font(New FontFamily("ＭＳ ゴシック"), 30)
            TextBox2.Font = New Font(New FontFamily("ＭＳ ゴシック"), 30)
            TextBox3.Font = New Font(New FontFamily("ＭＳ ゴシック"), 30)
            TextBox4.Font = New Font(New FontFamily("ＭＳ ゴシック"), 30)
        Else
            F_BtnDrawText = False
        End If

    End Sub

    ''' <summary>
    ''' Switches to the tab with the box being edited, so the user sees the change. InputBox returns
    ''' an empty string on Cancel and also when the field is cleared, so an empty answer keeps the
    ''' old userText.
    ''' </summary>
    Private Sub MenuButtonMadoUserText()

        TabControlRight.SelectedTab = TabPageZenMado

        Dim msg As String

        msg = InputBox("テキストの入力", "テキストの入力", myMelleno.mado.userText)

        If msg <> "" Then
            myMelleno.mado.userText = msg
        End If

        PictureBoxZentenMado.Invalidate()
    End Sub

    ''' <summary>
    ''' Works like MenuButtonMadoUserText, but for userNanText and the PictureBoxNantenMado tab.
    ''' </summary>
    Private Sub MenuButtonMadoNanUserText()


        TabControlRight.SelectedTab = TabPageNanMado


        Dim msg As String

        msg = InputBox("テキストの入力", "テキストの入力", myMelleno.mado.userNanText)

        If msg <> "" Then
            myMelleno.mado.userNanText = msg
        End If

        PictureBoxNantenMado.Invalidate()

    End Sub

    Private Sub MenuButtonChuji()


        If F_BtnDrawChuji Then


            Return

        End If
    End Sub
    ''' <summary>
    ''' Clears only the user-added lines and texts after OK, then repaints all four boxes. The
    ''' settings drawn by myMelleno stay as they are.
    ''' </summary>
    Private Sub MenuButtonClear()
        If MessageBox.Show("挿入した文字・線を消去します", "消去", MessageBoxButtons.OKCancel) = DialogResult.OK Then
            ' [OK] がクリックされたときの処理
            myMelleno.userLines.clearAll()
            myMelleno.userTexts.clearAll()
            PictureBoxZenten.Invalidate()
            PictureBoxZentenMado.Invalidate()
            PictureBoxNanten.Invalidate()
            PictureBoxNantenMado.Invalidate()

        Else
            ' [キャンセル] や [閉じる] ボタンがクリックされたときの処理

        End If
    End Sub

    ''' <summary>
    ''' Shows the support tab before navigating. New Uri throws if strURL is not an absolute
    ''' address.
    ''' </summary>
    Private Sub MenuButtonWeb(ByVal strURL As String)
        showTabpage("サポートページ")
        WebBrowser1.Url = New Uri(strURL)
        ToolStripTextBoxAd.Text = strURL
    End Sub
    ''' <summary>
    ''' Reloads the Readme resource each time, so text edited in the tab is replaced.
    ''' </summary>
    Private Sub MenuButtonDoc()
        showTabpage("ドキュメント")
        TextBoxDoc.Text = My.Resources.Readme


    End Sub

    ''' <summary>
    ''' Outside text mode, a click gives focus to the picture box. In text mode, the focus is left
    ''' where it is.
    ''' </summary>
    Private Sub PictureBoxZenten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxZenten.Click
        If Not F_BtnDrawText Then PictureBoxZenten.Select()

    End Sub

    ''' <summary>
    ''' The press is routed by mode. With no mode on, it starts dragging the box inside PanelZenten.
    ''' Otherwise it goes to the line, text or chuji handler. The numbers 1 and 2 passed to the line
    ''' and text handlers tell them which box was pressed.
    ''' </summary>
    Private Sub PictureBoxZenten_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxZenten.MouseDown

        ' Dragging happens only when all three modes are off, so a press in any drawing mode never
        ' moves the picture.
        If Not F_BtnDrawLine And Not F_BtnDrawText And Not F_BtnDrawChuji Then

            mouseDownToDrag(PictureBoxZenten, PanelZenten, e)
        End If

        If F_BtnDrawLine Then
            mouseDownUserLine(1, e)
        End If

        If F_BtnDrawText Then

            mouseDownUserText(1, e)

        End If

        If F_BtnDrawChuji Then

            mouseDownChuji(e)

        End If

    End Sub
    ''' <summary>
    ''' Same routing as PictureBoxZenten_MouseDown, but with PanelZentenMado and index 2.
    ''' </summary>
    Private Sub PictureBoxZentenMado_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxZentenMado.MouseDown

        If Not F_BtnDrawLine And Not F_BtnDrawText And Not F_BtnDrawChuji Then
            mouseDownToDrag(PictureBoxZentenMado, PanelZentenMado, e)

        End If
        If F_BtnDrawLine Then
            mouseDownUserLine(2, e)

        End If

        If F_BtnDrawText Then

            mouseDownUserText(2, e)

        End If
        If F_BtnDrawChuji Then

            mouseDownChuji(e)

        End If

    End Sub


End Class
