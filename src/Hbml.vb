''' <summary> 
''' hbml形式データの保存・読込・変換実装 
''' </summary>
Public Class Hbml
    ''' <summary>
    ''' Hbml holds one design as hbml text in strHbml. getParam and openHbml fill it, setHbml
    ''' replaces it with edited script text, saveHbml writes it out and setParam applies it to a
    ''' Melleno. The six factors are copied once from this instance's own Tani when Hbml is created.
    ''' Every length and font size passes through them: millimetres and points in the file, pixels
    ''' in memory.
    ''' </summary>
    Dim myTani As New Tani
    ''' <summary>
    ''' Field initializers run in declaration order, so myTani already exists when these six factors
    ''' are read from it. The factors stay fixed for the life of this Hbml. Every unit change in
    ''' getParam and setParam multiplies by one of these fields rather than asking the Tani again.
    ''' </summary>
    Dim mmToPx As Single = myTani.mmToPx      '   単位をこれで修正すること
    Dim pxTomm As Single = myTani.pxTomm      '
    Dim ptTomm As Single = myTani.ptTomm      '
    Dim mmToPt As Single = myTani.mmToPt      '
    Dim ptToPx As Single = myTani.ptToPx      '
    Dim pxToPt As Single = myTani.pxToPt      '

    'hbml保持変数
    Dim strHbml As String       'strHbml:hbml結合文字列（スクリプトエディタ表記用）
    Dim intTagsNum As Integer   '変換タグを含む全タグ数

    '保持変数（テキスト、直線、注記、ハイへの変換用)、100は仮の最大数
    Dim userText(100) As UserText
    ''' <summary>
    ''' Like userText above, userLine and chuji each have 101 slots, indexes 0 to 100. setParam
    ''' fills them from index 1 upward. A 101st text, line or chuji record would push its counter to
    ''' 101, and the next assignment to that slot throws an index error.
    ''' </summary>
    Dim userLine(100) As UserLine
    Dim chuji(100) As Chuji

    'エンジンクラス
    Dim Engine As New HbmlEngine


    ''' <summary>
    ''' The constructor creates an object in every slot of the three arrays. Because of this,
    ''' setParam can assign fields such as userText(tx).y directly, without first checking whether
    ''' the slot holds an object.
    ''' </summary>
    Public Sub New()
        '変数を初期化
        Dim i As integer 
        ' All 101 slots get an object, index 0 included, even though setParam starts its counters
        ' at 1.
        For i = 0 To 100
            userText(i) = New UserText
            ' The points are created here with New, so each text starts with p1 at the origin and
            ' each line starts with both p1 and p2 at the origin.
            userText(i).p1 = NEW Point
            userLine(i) = New UserLine
            userLine(i).p1 = New Point
            userLine(i).p2 = New Point
            chuji(i) = NEW Chuji
        Next i
    End Sub

    '変数saveHbmlは、引数で与えられたファイル名で、hbmlを保存する
    Public Sub saveHbml(ByVal filePathFileName As String)
        ' saveHbml writes strHbml exactly as it stands when called. That can be getParam's
        ' multi-line output, openHbml's joined text or setHbml's edited text, so the file's layout
        ' depends on which of these ran last.
        Dim intFileNum As Integer
        ' FreeFile returns the next file number not already in use, so this handle cannot clash
        ' with another FileOpen that is still open.
        intFileNum = FreeFile()
        ' OpenMode.Output creates the file if it is missing and overwrites any existing content.
        FileOpen(intFileNum, filePathFileName, OpenMode.Output)
        Print(intFileNum, strHbml)
        ' FileClose with no argument closes every file opened through FileOpen in the program, not
        ' only intFileNum.
        FileClose()
    End Sub

    ''' <summary>
    ''' setHbml takes script-editor text, removes the first character of each CR-separated piece and
    ''' joins the pieces with nothing between them. The result is stored in strHbml and also
    ''' returned. Example: "\tA" CR LF "\tB" splits into "\tA" and LF "\tB", which become "A" and
    ''' "\tB", giving "A\tB".
    ''' </summary>
    Public Function setHbml(ByVal str As String)
        Dim i As Integer, arLine() As String, Lines As Integer
        Dim s As String
        ' The split is on CR alone, so with CRLF endings every piece after the first still starts
        ' with the LF.
        arLine = str.Split(ControlChars.Cr)
        ' GetUpperBound gives the last index. Text with no CR yields a single element, index 0, so
        ' the loop still runs once.
        Lines = arLine.GetUpperBound(0)
        strHbml = ""
        For i = 0 To Lines
            ' Mid from position 2 drops exactly one character, whatever that character is. An
            ' empty piece gives an empty string rather than an error.
            s = Mid(arLine(i), 2)     'tabを削除... 固定長なのでよくない
            ' No separator is added, so strHbml ends up as one unbroken line with every line break
            ' removed.
            strHbml = strHbml & s
        Next
        Return strHbml
    End Function

    'hbmlファイルを開く
    Public Function openHbml(ByVal filePath As String, ByVal fileName As String) As String
        ' openHbml reads the file line by line, skips any line whose first character is "#", and
        ' joins the rest into strHbml with no line breaks. It returns that string. With an empty
        ' file, or one holding only "#" lines, both strHbml and the return value stay Nothing.
        Dim intFileNum As Integer
        Dim strLine As String
        intFileNum = FreeFile()
        ' The two parts are joined directly, so filePath must already end with a directory
        ' separator. For example, "C:\data" & "a.hbml" opens a file named "C:\dataa.hbml".
        FileOpen(intFileNum, filePath & fileName, OpenMode.Input)
        ' strHbml is reset before reading, so text left from an earlier getParam or setHbml call
        ' does not leak into the result.
        strHbml = Nothing
        Do Until EOF(intFileNum) 'ファイル終了まで繰り返す
            ' LineInput strips the line terminator, which is why the joined text contains no CR or
            ' LF characters.
            strLine = LineInput(intFileNum) '1行読み込む
            ' getParam's first line begins with "#", so saving its output and reopening it drops
            ' that header line while keeping the blank line after it.
            If Left(strLine, 1) <> "#" Then
                strHbml = strHbml & strLine
            End If
        Loop
        FileClose(intFileNum)
        Return strHbml
    End Function

    '星座早見盤パラメータ群を、取り込む
    Public Sub getParam(ByVal hm As Melleno)
        '星座早見盤パラメータ群を取り込み、Strにhbml出力する
        '------------------------------------------------
        strHbml = "#星座早見盤工房６ HBML:MellenoBan Markup Language" & vbCrLf
        ' getParam always rebuilds strHbml from scratch, because the line above assigns rather
        ' than appends. The order is a header, then watcher, field, scale, window and names, then
        ' one text element per user text and one line element per user line. Pixel lengths become
        ' millimetres and pixel font sizes become points. Booleans are written with ToString as
        ' "True" or "False", which getBoolean accepts because it lowercases its input.
        strHbml = strHbml & vbCrLf
        ' The hbml root element wraps everything that follows and is closed only by the final
        ' "</hbml>" line.
        strHbml = strHbml & "<hbml ver=1.0>" & vbCrLf
        '自分の位置等
        strHbml = strHbml & " <watcher>" & vbCrLf
        ' Prefecture and city are written unquoted, straight from the current location. setParam
        ' later reads them back as the pref and city values that it passes to the Locations
        ' lookups.
        strHbml = strHbml & "   <location pref=" & hm.location.ken & " city=" & hm.location.shi & " />" & vbCrLf
        ' A stored year of 0 is written as 0, and setParam turns a year of "0" into the current
        ' year when it reads the file back.
        strHbml = strHbml & "   <date year=" & hm.year.ToString & " month=" & hm.month.ToString & " />" & vbCrLf
        strHbml = strHbml & " </watcher>" & vbCrLf
        '星座早見盤部分
        strHbml = strHbml & " <field paper=""" & hm.paper & """ width=" & Int((hm.zahyo.seiyaR * pxTomm) + 0.1).ToString & " color=" & toHtmlColor(hm.seizu.color) & " >" & vbCrLf
        '星
        strHbml = strHbml & "   <stars color=" & toHtmlColor(hm.seizu.koses.color) & " minmag=" & hm.seizu.koses.minTokyu.ToString & " width=" & Int((hm.seizu.koses.width * pxTomm) + 0.1).ToString & " fill=" & hm.seizu.koses.fill.ToString & " lineWidth=" & hm.seizu.koses.lineWidth.ToString & " spectrum=" & hm.seizu.koses.showSpectrum.ToString & " O=" & toHtmlColor(hm.seizu.koses.spectrumColor("O")) & " B=" & toHtmlColor(hm.seizu.koses.spectrumColor("B")) & " A=" & toHtmlColor(hm.seizu.koses.spectrumColor("A")) & " F=" & toHtmlColor(hm.seizu.koses.spectrumColor("F")) & " G=" & toHtmlColor(hm.seizu.koses.spectrumColor("G")) & " K=" & toHtmlColor(hm.seizu.koses.spectrumColor("K")) & " M=" & toHtmlColor(hm.seizu.koses.spectrumColor("M")) & " />" & vbCrLf
        '星座
        strHbml = strHbml & "   <constellations show=" & hm.seizu.seiza.show.ToString & " color=" & toHtmlColor(hm.seizu.seiza.color) & " width=" & hm.seizu.seiza.width.ToString & " style=" & toLineStyle(hm.seizu.seiza.style) & " />" & vbCrLf
        '天の川
        strHbml = strHbml & "   <milkyway show=" & hm.seizu.amanogawa.show.ToString & " color=" & toHtmlColor(hm.seizu.amanogawa.color) & " density=" & hm.seizu.amanogawa.mitsudo.ToString & " />" & vbCrLf
        '四季の三角(互換性を保つため名称：seika)
        strHbml = strHbml & "   <triangles show=" & hm.seizu.seiza.KisetsuShow.ToString & " color=" & toHtmlColor(hm.seizu.seiza.KisetsuColor) & " width=" & hm.seizu.seiza.KisetsuWidth.ToString & " style=" & toLineStyle(hm.seizu.seiza.KisetsuStyle) & " />" & vbCrLf
        '赤道
        strHbml = strHbml & "   <sekido show=" & hm.seizu.sekidou.show.ToString & " color=" & toHtmlColor(hm.seizu.sekidou.color) & " width=" & hm.seizu.sekidou.width.ToString & " style=" & toLineStyle(hm.seizu.sekidou.style) & " />" & vbCrLf
        '黄道
        strHbml = strHbml & "   <kodo show=" & hm.seizu.koudou.show.ToString & " color=" & toHtmlColor(hm.seizu.koudou.color) & " width=" & hm.seizu.koudou.width.ToString & " style=" & toLineStyle(hm.seizu.koudou.style) & " />" & vbCrLf
        '設計線
        strHbml = strHbml & "   <sekkei show=" & hm.seizu.sekkei.show.ToString & " color=" & toHtmlColor(hm.seizu.sekkei.color) & " width=" & hm.seizu.sekkei.width.ToString & " style=" & toLineStyle(hm.seizu.sekkei.style) & " />" & vbCrLf
        '四季線
        strHbml = strHbml & "   <sekii show=" & hm.seizu.sekii.show.ToString & " color=" & toHtmlColor(hm.seizu.sekii.color) & " width=" & hm.seizu.sekii.width.ToString & " style=" & toLineStyle(hm.seizu.sekii.style) & " />" & vbCrLf
        '月
        strHbml = strHbml & "   <moon show=" & hm.seizu.moon.show.ToString & " color=" & toHtmlColor(hm.seizu.moon.color) & " shadowcolor=" & toHtmlColor(hm.seizu.moon.kageColor) & " fill=" & hm.seizu.moon.fill.ToString & " shadowfill=" & hm.seizu.moon.fillKage.ToString & " width=" & Int((hm.seizu.moon.width * pxTomm) + 0.1).ToString & " />" & vbCrLf
        '金星
        strHbml = strHbml & "   <venus show=" & hm.seizu.venus.show.ToString & " jan=" & hm.seizu.venus(1).ToString & " feb=" & hm.seizu.venus(2).ToString & " mar=" & hm.seizu.venus(3).ToString & " apr=" & hm.seizu.venus(4).ToString & " may=" & hm.seizu.venus(5).ToString & " jun=" & hm.seizu.venus(6).ToString & " jul=" & hm.seizu.venus(7).ToString & " aug=" & hm.seizu.venus(8).ToString & " sep=" & hm.seizu.venus(9).ToString & " oct=" & hm.seizu.venus(10).ToString & " nov=" & hm.seizu.venus(11).ToString & " dec=" & hm.seizu.venus(12).ToString & " dec31=" & hm.seizu.venus(13).ToString & " color=" & toHtmlColor(hm.seizu.venus.color) & " width=" & Int((hm.seizu.venus.width * pxTomm) + 0.1).ToString & " />" & vbCrLf
        '火星
        strHbml = strHbml & "   <mars show=" & hm.seizu.mars.show.ToString & " jan=" & hm.seizu.mars(1).ToString & " feb=" & hm.seizu.mars(2).ToString & " mar=" & hm.seizu.mars(3).ToString & " apr=" & hm.seizu.mars(4).ToString & " may=" & hm.seizu.mars(5).ToString & " jun=" & hm.seizu.mars(6).ToString & " jul=" & hm.seizu.mars(7).ToString & " aug=" & hm.seizu.mars(8).ToString & " sep=" & hm.seizu.mars(9).ToString & " oct=" & hm.seizu.mars(10).ToString & " nov=" & hm.seizu.mars(11).ToString & " dec=" & hm.seizu.mars(12).ToString & " dec31=" & hm.seizu.mars(13).ToString & " color=" & toHtmlColor(hm.seizu.mars.color) & " width=" & Int((hm.seizu.mars.width * pxTomm) + 0.1).ToString & " />" & vbCrLf
        '木星
        strHbml = strHbml & "   <jupiter show=" & hm.seizu.jupiter.show.ToString & " jan=" & hm.seizu.jupiter(1).ToString & " feb=" & hm.seizu.jupiter(2).ToString & " mar=" & hm.seizu.jupiter(3).ToString & " apr=" & hm.seizu.jupiter(4).ToString & " may=" & hm.seizu.jupiter(5).ToString & " jun=" & hm.seizu.jupiter(6).ToString & " jul=" & hm.seizu.jupiter(7).ToString & " aug=" & hm.seizu.jupiter(8).ToString & " sep=" & hm.seizu.jupiter(9).ToString & " oct=" & hm.seizu.jupiter(10).ToString & " nov=" & hm.seizu.jupiter(11).ToString & " dec=" & hm.seizu.jupiter(12).ToString & " dec31=" & hm.seizu.jupiter(13).ToString & " color=" & toHtmlColor(hm.seizu.jupiter.color) & " width=" & Int((hm.seizu.jupiter.width * pxTomm) + 0.1).ToString & " />" & vbCrLf
        '土星
        strHbml = strHbml & "   <saturn show=" & hm.seizu.saturn.show.ToString & " jan=" & hm.seizu.saturn(1).ToString & " feb=" & hm.seizu.saturn(2).ToString & " mar=" & hm.seizu.saturn(3).ToString & " apr=" & hm.seizu.saturn(4).ToString & " may=" & hm.seizu.saturn(5).ToString & " jun=" & hm.seizu.saturn(6).ToString & " jul=" & hm.seizu.saturn(7).ToString & " aug=" & hm.seizu.saturn(8).ToString & " sep=" & hm.seizu.saturn(9).ToString & " oct=" & hm.seizu.saturn(10).ToString & " nov=" & hm.seizu.saturn(11).ToString & " dec=" & hm.seizu.saturn(12).ToString & " dec31=" & hm.seizu.saturn(13).ToString & " color=" & toHtmlColor(hm.seizu.saturn.color) & " width=" & Int((hm.seizu.saturn.width * pxTomm) + 0.1).ToString & " />" & vbCrLf
        ' The field block ends here. Its widths were written as Int(px * pxTomm + 0.1): for
        ' example 59.95 mm becomes 60, while 59.85 mm becomes 59. The planet attributes jan
        ' through dec map to indexes 1 to 12, and dec31 maps to index 13.
        strHbml = strHbml & " </field>" & vbCrLf
        '星座早見盤外枠、スケール設定部分
        strHbml = strHbml & " <scale width=" & (Int(hm.zahyo.wakuWidth * pxTomm * 10) / 10).ToString & " color=" & toHtmlColor(hm.seizu.memori.color) & " >" & vbCrLf
        ' The scale width written just before keeps one decimal by truncation: 12.37 mm becomes
        ' Int(123.7) / 10 = 12.3. Font sizes here and below go from pixels to points as Int(pt +
        ' 0.3), so 10.75 pt becomes 11 and 10.6 pt becomes 10.
        strHbml = strHbml & "   <date Color = " & toHtmlColor(hm.seizu.memori.fontColorGatsu) & " monthSize=" & Int((hm.seizu.memori.fontSizeGatsu * pxToPt) + 0.3).ToString & " daySize=" & Int((hm.seizu.memori.fontSizeNichi * pxToPt) + 0.3).ToString & " font=""" & hm.seizu.memori.fontNameGatsu & """ />" & vbCrLf
        ' The time labels are taken from mado.memori, while the date labels just above come from
        ' seizu.memori. setParam writes each group back to the same source it was read from.
        strHbml = strHbml & "   <time Color = " & toHtmlColor(hm.mado.memori.fontColor) & " hourSize=" & Int((hm.mado.memori.fontSizeJi * pxToPt) + 0.3).ToString & " minuteSize=" & Int((hm.mado.memori.fontSizeFun * pxToPt) + 0.3).ToString & " font=""" & hm.mado.memori.fontName & """ />" & vbCrLf
        ' Only the month colour and month font are written for the date labels. setParam copies
        ' those two values onto the day labels as well when the file is read back.
        strHbml = strHbml & " </scale>" & vbCrLf
        '星座早見盤外枠、ウインドウ部分
        strHbml = strHbml & " <window color=" & toHtmlColor(hm.mado.color) & " >" & vbCrLf
        ' These four elements write the window's font settings in pixels-to-points form. setParam
        ' maps compass to chihei, dateLocation to the M fields, title to the L fields and other to
        ' the S fields.
        strHbml = strHbml & "   <compass  color=" & toHtmlColor(hm.mado.chihei.fontColor) & " size=" & Int((hm.mado.chihei.fontSize * pxToPt) + 0.3).ToString & " font=""" & hm.mado.chihei.fontName & """ />" & vbCrLf
        strHbml = strHbml & "   <dateLocation color=" & toHtmlColor(hm.mado.fontColorM) & " size=" & Int((hm.mado.fontSizeM * pxToPt) + 0.3).ToString & " font=""" & hm.mado.fontNameM & """ />" & vbCrLf
        strHbml = strHbml & "   <title color=" & toHtmlColor(hm.mado.fontColorL) & " size=" & Int((hm.mado.fontSizeL * pxToPt) + 0.3).ToString & " font=""" & hm.mado.fontNameL & """ />" & vbCrLf
        strHbml = strHbml & "   <other color=" & toHtmlColor(hm.mado.fontColorS) & " size=" & Int((hm.mado.fontSizeS * pxToPt) + 0.3).ToString & " font=""" & hm.mado.fontNameS & """ />" & vbCrLf
        strHbml = strHbml & " </window>" & vbCrLf
        '星座早見盤外枠、星座絵と名前部分
        strHbml = strHbml & " <names>" & vbCrLf
        ' The names block writes label settings for stars, moon and planets, constellations and
        ' triangles, each with its size converted from pixels to points.
        strHbml = strHbml & "   <stars show=" & hm.seizu.names.koseShow.ToString & " color=" & toHtmlColor(hm.seizu.names.koseFontColor) & " size=" & Int((hm.seizu.names.koseFontSize * pxToPt) + 0.3).ToString & " font=""" & hm.seizu.names.koseFontName & """ />" & vbCrLf
        ' Only the moon's font values are written here. When read back, setParam copies the size
        ' and font name onto all four planets as well.
        strHbml = strHbml & "   <moonplanet color=" & toHtmlColor(hm.seizu.moon.fontColor) & " size=" & Int((hm.seizu.moon.fontSize * pxToPt) + 0.3).ToString & " font=""" & hm.seizu.moon.fontName & """ />" & vbCrLf
        strHbml = strHbml & "   <constellations show=" & hm.seizu.names.seizaShow.ToString & " color=" & toHtmlColor(hm.seizu.names.seizaFontColor) & " size=" & Int((hm.seizu.names.seizaFontSize * pxToPt) + 0.3).ToString & " font=""" & hm.seizu.names.seizaFontName & """ />" & vbCrLf
        strHbml = strHbml & "   <triangles show=" & hm.seizu.names.kisetsuShow.ToString & " color=" & toHtmlColor(hm.seizu.names.kisetsuFontColor) & " size=" & Int((hm.seizu.names.kisetsuFontSize * pxToPt) + 0.3).ToString & " font=""" & hm.seizu.names.kisetsuFontName & """ />" & vbCrLf
        strHbml = strHbml & " </names>" & vbCrLf
        'テキストの取り込み
        Dim i As Integer
        ' User texts are indexed from 1 to textsNum. A count of 0 writes no text elements.
        Dim intText As Integer = hm.userTexts.textsNum
        For i = 1 To intText
            ' Text positions are truncated with no rounding offset, unlike the widths above, so
            ' 12.9 mm is written as 12.
            strHbml = strHbml & " <text page=" & hm.userTexts.userText(i).page.ToString & " left=" & Int((hm.userTexts.userText(i).x * pxTomm)).ToString & " top=" & Int((hm.userTexts.userText(i).y * pxTomm)).ToString & " color=" & toHtmlColor(hm.userTexts.userText(i).color) & " size=" & Int((hm.userTexts.userText(i).fontSize * pxToPt) + 0.3).ToString & " font=""" & hm.userTexts.userText(i).fontName & """ >" & vbCrLf
            ' The text content goes on its own line between the opening and closing tags, indented
            ' by three spaces and written unchanged.
            strHbml = strHbml & "   " & hm.userTexts.userText(i).text & vbCrLf '改行コードは、どうするか
            strHbml = strHbml & " </text>" & vbCrLf
        Next
        '線の取り込み
        Dim intline As Integer = hm.userLines.linesNum
        ' User lines are indexed from 1 to linesNum in the same way as texts.
        For i = 1 To intline
            ' Endpoints are truncated from pixels to millimetres. Width is written as a raw number
            ' with no unit conversion, and setParam reads it back the same way. The style index
            ' becomes a name through toLineStyle.
            strHbml = strHbml & " <line page=" & hm.userLines.userLine(i).page.ToString & " color=" & toHtmlColor(hm.userLines.userLine(i).color) & " x1=" & Int((hm.userLines.userLine(i).p1.X * pxTomm)).ToString & " y1=" & Int((hm.userLines.userLine(i).p1.Y * pxTomm)).ToString & " x2=" & Int((hm.userLines.userLine(i).p2.X * pxTomm)).ToString & " y2=" & Int((hm.userLines.userLine(i).p2.Y * pxTomm)).ToString & " width=" & hm.userLines.userLine(i).width.ToString & " style=" & toLineStyle(hm.userLines.userLine(i).style) & " />" & vbCrLf
        Next
        ' This closes the root element opened after the header.
        strHbml = strHbml & "</hbml>" & vbCrLf
        '　注記情報は未対応


    End Sub
    '
    '   色からHTML Color　へ変換
    '
    Private Function toHtmlColor(ByVal c As Color) As String
        ' ColorTranslator.ToHtml gives a colour name for named colours and a #RRGGBB form for
        ' others. getColor parses either form back through FromHtml.
        Return (System.Drawing.ColorTranslator.ToHtml(c))
    End Function
    '
    '   style Indexから name へ変換
    '
    Private Function toLineStyle(ByVal styleNum As Integer) As String
        ' toLineStyle is the reverse of getStyle. The index-to-name table must stay identical in
        ' both so that a style survives a save and load; for example, 4 becomes "dotarrow", which
        ' becomes 4 again.
        Dim value As String
        Select Case styleNum
            Case 0
                value = "solid"
            Case 1
                value = "dot"
            Case 2
                value = "dash"
            Case 3
                value = "solidarrow"
            Case 4
                value = "dotarrow"
            Case 5
                value = "dasharrow"
            ' Any index outside 0 to 5 is written as "solid", which getStyle then reads back as 0.
            Case Else
                value = "solid"
        End Select
        Return value
    End Function


    '   読み込んだhbmlから、星座早見盤を設定する
    '--------------------------------------------------
    Public Sub setParam(ByVal op As Options, ByVal hm As Melleno, ByVal lc As Locations)
        ' These two indexes pick the prefecture and city entries in lc once both names are known.
        Dim kenNum, shiNum As Integer

        '行単位で保持している配列
        Dim hbmlLines(500) As String
        ' The engine output is one entry per tag and attribute. Each entry's fields are split into
        ' tag and up to four attribute slots.
        Dim tag As String            ' 解釈するタグ
        Dim attr01 As String         ' タグの第１属性
        Dim attr02 As String         '   第２
        Dim attr03 As String         '   第３
        Dim attr04 As String         '   第４
        Dim hbmlOneLine As String    ' for文内で使うhbmlLines()
        Dim line As Integer          ' 行
        Dim j As Integer             ' for文内で使う
        ' arg(0) is the line marker, arg(1) is the tag, and arg(2) to arg(5) fill attr01 to
        ' attr04.
        Dim arg() As String    ' 行内を、タグ、属性、値 としてに分離した配列
        ' pref and city arrive on separate entries, so both are kept outside the loop and survive
        ' from one line to the next until both are set.
        Dim cityValue As String = Nothing  ' locationタグのcity属性の値
        Dim prefValue As String = Nothing  ' locationタグのpref属性の値
        ' getHtbml's result replaces the 501-slot array declared above. getHtbml fills it from
        ' index 1, so the loop reads indexes 1 to 500 and stops at the first empty entry. The result therefore needs an empty entry
        ' before its end, or at least 501 entries, or the index runs past its upper bound and
        ' throws.
        hbmlLines = Engine.getHtbml(strHbml)

        'テキスト、線、注記のカウンタを初期化
        '--------------------------- 
        Dim tx, ln, ch As Integer
        ' The three record counters start at 1 to match the 1-based slots that the constructor
        ' prepared.
        tx = 1
        ln = 1
        ch = 1

        ' At most 500 entries, indexes 1 to 500, are read. The loop ends early at the first empty
        ' entry or at the first entry whose marker is not "hbml".
        For line = 1 To 500  '行のループ

            'hbml内のデータを、変数へ代入
            tag = ""
            ' Every attribute is cleared on each pass, so a line with fewer fields leaves the
            ' later variables empty instead of holding values from the previous line.
            attr01 = ""
            attr02 = ""
            attr03 = ""
            attr04 = ""

            hbmlOneLine = hbmlLines(line)

            ' In VB, comparing a string with "" treats Nothing as empty, so both a missing entry
            ' and an empty entry stop the loop.
            If hbmlOneLine <> "" Then
                ' The entries are separated by semicolons. Field values containing ";" would
                ' therefore be split into extra fields.
                arg = hbmlOneLine.Split(";")
                ' Any line not marked "hbml" ends parsing altogether, and every line after it is
                ' ignored.
                If arg(0) <> "hbml" Then
                    Exit For
                End If

                ' Only indexes 1 to 5 are copied, and any further fields are ignored. For example,
                ' "hbml;field;stars;width;5" gives tag "field", attr01 "stars", attr02 "width" and
                ' attr03 "5".
                For j = 1 To arg.GetUpperBound(0)
                    If j = 1 Then
                        tag = arg(1)
                    End If
                    If j = 2 Then
                        attr01 = arg(2)
                    End If
                    If j = 3 Then
                        attr02 = arg(3)
                    End If
                    If j = 4 Then
                        attr03 = arg(4)
                    End If
                    If j = 5 Then
                        attr04 = arg(5)
                    End If
                Next
            Else
                Exit For
            End If

            'タグの値によって、分岐する
            Select Case tag.ToLower()
                ' The tag is compared in lower case. An unknown tag matches no case and changes
                ' nothing.
                Case "hbmlpath"         'ハイパス設定
                    Select Case attr01.ToLower
                        Case "value"
                            ' For these option tags, attr01 names the attribute and attr02 carries
                            ' its value, stored as given.
                            op.hbmlPath = attr02
                    End Select
                Case "urlhome"          '
                    Select Case attr01.ToLower
                        Case "value"
                            op.urlHome = attr02
                    End Select
                Case "urlbookmark"          '
                    Select Case attr01
                        Case "value"
                            op.urlBookmark = attr02
                    End Select
                Case "watcher"
                    ' For watcher, attr01 is the child element, attr02 is the attribute name and
                    ' attr03 is the value.
                    Select Case attr01.ToLower        '自位置設定　locationタグ
                        Case "location"
                            Select Case attr02.ToLower
                                Case "pref"
                                    prefValue = attr03
                                Case "city"
                                    cityValue = attr03
                            End Select
                            ' The lookup runs on every location line once both values are known. A
                            ' later pref or city line repeats it with the updated pair, so the
                            ' last complete pair wins.
                            If prefValue <> Nothing And cityValue <> Nothing Then
                                ' The prefecture number is looked up first, because the city
                                ' lookup and the coordinate tables are indexed by both the
                                ' prefecture and the city.
                                kenNum = lc.getKenNum(prefValue)
                                shiNum = lc.getShiNum(prefValue, cityValue)
                                hm.location = lc(kenNum, shiNum)
                                ' The longitude and latitude for the chosen entry are packed into
                                ' kd, which replaces hm.idoKeido.
                                Dim kd As Tenmon.stcIdoKeidoZahyo : kd.setValue(lc.tokeiDo(kenNum, shiNum), lc.hokuiDo(kenNum, shiNum))
                                hm.idoKeido = kd
                            End If
                        Case "date"             '表示日設定　dateタグ
                            ' An empty value leaves the year or month unchanged.
                            If attr03 <> "" Then
                                Select Case attr02.ToLower
                                    Case "year"
                                        ' A year of "0" means the current year. The zero is
                                        ' replaced with Today's year before conversion.
                                        If attr03 = "0" Then
                                            attr03 = Today.Year.ToString
                                        End If
                                        ' CInt throws on text that is not numeric, so a malformed
                                        ' year or month stops setParam at this point.
                                        hm.year = CInt(attr03)
                                    Case "month"
                                        hm.month = CInt(attr03)
                                End Select
                            End If
                    End Select
                Case "field"            '星座早見盤設定　fieldタグ
                    ' For field, its own attributes such as paper, width and color arrive with the
                    ' value in attr02. Child elements arrive with the element name in attr01, the
                    ' attribute name in attr02 and the value in attr03.
                    Select Case attr01.ToLower
                        Case "paper"        '共通設定、星座早見盤   paper属性
                            hm.paper = attr02
                        Case "width"        '   width属性
                            ' The millimetre width is stored back into seiyaR, the same value that
                            ' getParam writes out as width.
                            hm.zahyo.seiyaR = Val(attr02) * mmToPx
                        Case "color"        '   color属性
                            hm.seizu.color = getColor(attr02)
                        ' For stars, width is the only value that goes through mm-to-pixel
                        ' conversion. Minmag and lineWidth are stored as plain numbers.
                        Case "stars"        '   starsタグ
                            Select Case attr02.ToLower
                                Case "width"
                                    hm.seizu.koses.width = Val(attr03) * mmToPx
                                Case "minmag"
                                    hm.seizu.koses.minTokyu = Val(attr03)
                                Case "color"
                                    hm.seizu.koses.color = getColor(attr03)
                                Case "fill"
                                    hm.seizu.koses.fill = getBoolean(attr03)
                                Case "linewidth"
                                    hm.seizu.koses.lineWidth = Val(attr03)
                                Case "spectrum"
                                    hm.seizu.koses.showSpectrum = getBoolean(attr03)
                                Case "o"
                                    ' The spectrum attribute names arrive in lower case, but they
                                    ' are stored under upper-case keys, matching the keys getParam
                                    ' reads.
                                    hm.seizu.koses.spectrumColor("O") = getColor(attr03)
                                Case "b"
                                    hm.seizu.koses.spectrumColor("B") = getColor(attr03)
                                Case "a"
                                    hm.seizu.koses.spectrumColor("A") = getColor(attr03)
                                Case "f"
                                    hm.seizu.koses.spectrumColor("F") = getColor(attr03)
                                Case "g"
                                    hm.seizu.koses.spectrumColor("G") = getColor(attr03)
                                Case "k"
                                    hm.seizu.koses.spectrumColor("K") = getColor(attr03)
                                Case "m"
                                    hm.seizu.koses.spectrumColor("M") = getColor(attr03)
                            End Select
                        Case "milkyway"     '   milkywayタグ
                            Select Case attr02.ToLower
                                Case "show"
                                    hm.seizu.amanogawa.show = getBoolean(attr03)
                                Case "color"
                                    hm.seizu.amanogawa.color = getColor(attr03)
                                Case "density"
                                    hm.seizu.amanogawa.mitsudo = Val(attr03)
                                Case Else
                            End Select
                        ' Line widths for constellations, triangles, sekkei, sekii, sekido and
                        ' kodo are stored without unit conversion, the same way getParam writes
                        ' them.
                        Case "constellations"   '   constellationsタグ
                            Select Case attr02.ToLower
                                Case "show"
                                    hm.seizu.seiza.show = getBoolean(attr03)
                                Case "color"
                                    hm.seizu.seiza.color = getColor(attr03)
                                Case "style"
                                    ' A style name not found in getStyle's table becomes 0, which
                                    ' is solid.
                                    hm.seizu.seiza.style = getStyle(attr03)
                                Case "width"
                                    hm.seizu.seiza.width = Val(attr03)
                            End Select
                        ' In the names block, a triangles element sets label fonts. Here it sets
                        ' the line's show, colour, style and width.
                        Case "triangles"     ' 四季の三角形、設定
                            Select Case attr02.ToLower
                                Case "show"
                                    hm.seizu.seiza.KisetsuShow = getBoolean(attr03)
                                Case "color"
                                    hm.seizu.seiza.KisetsuColor = getColor(attr03)
                                Case "style"
                                    hm.seizu.seiza.KisetsuStyle = getStyle(attr03)
                                Case "width"
                                    hm.seizu.seiza.KisetsuWidth = Val(attr03)
                            End Select
                        Case "sekkei"     ' 設計線、設定
                            Select Case attr02.ToLower
                                Case "show"
                                    hm.seizu.sekkei.show = getBoolean(attr03)
                                Case "color"
                                    hm.seizu.sekkei.color = getColor(attr03)
                                Case "style"
                                    hm.seizu.sekkei.style = getStyle(attr03)
                                Case "width"
                                    hm.seizu.sekkei.width = Val(attr03)
                                Case Else
                            End Select
                        Case "sekii"     '　四季線、設定
                            Select Case attr02.ToLower
                                Case "show"
                                    hm.seizu.sekii.show = getBoolean(attr03)
                                Case "color"
                                    hm.seizu.sekii.color = getColor(attr03)
                                Case "style"
                                    hm.seizu.sekii.style = getStyle(attr03)
                                Case "width"
                                    hm.seizu.sekii.width = Val(attr03)
                            End Select
                        Case "sekido"     '  赤道、設定
                            Select Case attr02.ToLower
                                Case "show"
                                    hm.seizu.sekidou.show = getBoolean(attr03)
                                Case "color"
                                    hm.seizu.sekidou.color = getColor(attr03)
                                Case "style"
                                    hm.seizu.sekidou.style = getStyle(attr03)
                                Case "width"
                                    hm.seizu.sekidou.width = Val(attr03)
                            End Select
                        Case "kodo"       ' 黄道、　設定
                            Select Case attr02.ToLower
                                Case "show"
                                    hm.seizu.koudou.show = getBoolean(attr03)
                                Case "color"
                                    hm.seizu.koudou.color = getColor(attr03)
                                Case "style"
                                    hm.seizu.koudou.style = getStyle(attr03)
                                Case "width"
                                    hm.seizu.koudou.width = Val(attr03)
                            End Select


                        ' The four planet cases share one pattern. jan to dec set month flags 1 to
                        ' 12, dec31 sets flag 13, and width is converted from millimetres.
                        Case "venus"        'venusタグ
                            Select Case attr02.ToLower
                                Case "show"
                                    hm.seizu.venus.show = getBoolean(attr03)
                                Case "jan"
                                    ' A flag value that getBoolean does not recognise produces
                                    ' False.
                                    hm.seizu.venus(1) = getBoolean(attr03)
                                Case "feb"
                                    hm.seizu.venus(2) = getBoolean(attr03)
                                Case "mar"
                                    hm.seizu.venus(3) = getBoolean(attr03)
                                Case "apr"
                                    hm.seizu.venus(4) = getBoolean(attr03)
                                Case "may"
                                    hm.seizu.venus(5) = getBoolean(attr03)
                                Case "jun"
                                    hm.seizu.venus(6) = getBoolean(attr03)
                                Case "jul"
                                    hm.seizu.venus(7) = getBoolean(attr03)
                                Case "aug"
                                    hm.seizu.venus(8) = getBoolean(attr03)
                                Case "sep"
                                    hm.seizu.venus(9) = getBoolean(attr03)
                                Case "oct"
                                    hm.seizu.venus(10) = getBoolean(attr03)
                                Case "nov"
                                    hm.seizu.venus(11) = getBoolean(attr03)
                                Case "dec"
                                    hm.seizu.venus(12) = getBoolean(attr03)
                                Case "dec31"
                                    hm.seizu.venus(13) = getBoolean(attr03)
                                Case "width"
                                    ' Planet widths are converted from millimetres to pixels,
                                    ' reversing getParam's pixel-to-millimetre rounding.
                                    hm.seizu.venus.width = Val(attr03) * mmToPx
                                ' One colour attribute sets both the planet's colour and its name
                                ' label colour. getParam writes only the first of the two.
                                Case "color"        'colorは、２つある
                                    hm.seizu.venus.color = getColor(attr03)
                                    hm.seizu.venus.nameFontColor = getColor(attr03)
                                Case Else
                            End Select
                        Case "mars"         'marsタグ
                            Select Case attr02.ToLower
                                Case "show"
                                    hm.seizu.mars.show = getBoolean(attr03)
                                Case "jan"
                                    hm.seizu.mars(1) = getBoolean(attr03)
                                Case "feb"
                                    hm.seizu.mars(2) = getBoolean(attr03)
                                Case "mar"
                                    hm.seizu.mars(3) = getBoolean(attr03)
                                Case "apr"
                                    hm.seizu.mars(4) = getBoolean(attr03)
                                Case "may"
                                    hm.seizu.mars(5) = getBoolean(attr03)
                                Case "jun"
                                    hm.seizu.mars(6) = getBoolean(attr03)
                                Case "jul"
                                    hm.seizu.mars(7) = getBoolean(attr03)
                                Case "aug"
                                    hm.seizu.mars(8) = getBoolean(attr03)
                                Case "sep"
                                    hm.seizu.mars(9) = getBoolean(attr03)
                                Case "oct"
                                    hm.seizu.mars(10) = getBoolean(attr03)
                                Case "nov"
                                    hm.seizu.mars(11) = getBoolean(attr03)
                                Case "dec"
                                    hm.seizu.mars(12) = getBoolean(attr03)
                                Case "dec31"
                                    hm.seizu.mars(13) = getBoolean(attr03)
                                Case "width"
                                    hm.seizu.mars.width = Val(attr03) * mmToPx
                                Case "color"
                                    hm.seizu.mars.color = getColor(attr03)
                                    hm.seizu.mars.nameFontColor = getColor(attr03)
                                Case Else
                            End Select
                        Case "jupiter"         'jupiterタグ
                            '   タグ内を変数へ格納する
                            Select Case attr02.ToLower
                                Case "show"
                                    hm.seizu.jupiter.show = getBoolean(attr03)
                                Case "jan"
                                    hm.seizu.jupiter(1) = getBoolean(attr03)
                                Case "feb"
                                    hm.seizu.jupiter(2) = getBoolean(attr03)
                                Case "mar"
                                    hm.seizu.jupiter(3) = getBoolean(attr03)
                                Case "apr"
                                    hm.seizu.jupiter(4) = getBoolean(attr03)
                                Case "may"
                                    hm.seizu.jupiter(5) = getBoolean(attr03)
                                Case "jun"
                                    hm.seizu.jupiter(6) = getBoolean(attr03)
                                Case "jul"
                                    hm.seizu.jupiter(7) = getBoolean(attr03)
                                Case "aug"
                                    hm.seizu.jupiter(8) = getBoolean(attr03)
                                Case "sep"
                                    hm.seizu.jupiter(9) = getBoolean(attr03)
                                Case "oct"
                                    hm.seizu.jupiter(10) = getBoolean(attr03)
                                Case "nov"
                                    hm.seizu.jupiter(11) = getBoolean(attr03)
                                Case "dec"
                                    hm.seizu.jupiter(12) = getBoolean(attr03)
                                Case "dec31"
                                    hm.seizu.jupiter(13) = getBoolean(attr03)
                                Case "width"
                                    hm.seizu.jupiter.width = Val(attr03) * mmToPx
                                Case "color"
                                    hm.seizu.jupiter.color = getColor(attr03)
                                    hm.seizu.jupiter.nameFontColor = getColor(attr03)
                                Case Else
                            End Select
                        Case "saturn"         'saturnタグ
                            '   タグ内を変数へ格納する
                            Select Case attr02.ToLower
                                Case "show"
                                    hm.seizu.saturn.show = getBoolean(attr03)
                                Case "jan"
                                    hm.seizu.saturn(1) = getBoolean(attr03)
                                Case "feb"
                                    hm.seizu.saturn(2) = getBoolean(attr03)
                                Case "mar"
                                    hm.seizu.saturn(3) = getBoolean(attr03)
                                Case "apr"
                                    hm.seizu.saturn(4) = getBoolean(attr03)
                                Case "may"
                                    hm.seizu.saturn(5) = getBoolean(attr03)
                                Case "jun"
                                    hm.seizu.saturn(6) = getBoolean(attr03)
                                Case "jul"
                                    hm.seizu.saturn(7) = getBoolean(attr03)
                                Case "aug"
                                    hm.seizu.saturn(8) = getBoolean(attr03)
                                Case "sep"
                                    hm.seizu.saturn(9) = getBoolean(attr03)
                                Case "oct"
                                    hm.seizu.saturn(10) = getBoolean(attr03)
                                Case "nov"
                                    hm.seizu.saturn(11) = getBoolean(attr03)
                                Case "dec"
                                    hm.seizu.saturn(12) = getBoolean(attr03)
                                Case "dec31"
                                    hm.seizu.saturn(13) = getBoolean(attr03)
                                Case "width"
                                    hm.seizu.saturn.width = Val(attr03) * mmToPx
                                Case "color"
                                    hm.seizu.saturn.color = getColor(attr03)
                                    hm.seizu.saturn.nameFontColor = getColor(attr03)
                                Case Else
                            End Select

                        Case "moon"         'moonタグ
                            '   タグ内を変数へ格納する
                            Select Case attr02.ToLower
                                Case "show"
                                    hm.seizu.moon.show = getBoolean(attr03)
                                Case "width"
                                    hm.seizu.moon.width = Val(attr03) * mmToPx
                                Case "color"
                                    hm.seizu.moon.color = getColor(attr03)
                                Case "shadowcolor"
                                    hm.seizu.moon.kageColor = getColor(attr03)
                                Case "fill"
                                    hm.seizu.moon.fill = getBoolean(attr03)
                                Case "shadowfill"
                                    hm.seizu.moon.fillKage = getBoolean(attr03)
                                Case Else
                            End Select
                        ' Any unknown child element of field falls through with no change.
                        Case Else
                    End Select
                    '   各タグ共通の残りの処理をしておく
                    hm.zahyo.width = (hm.zahyo.seiyaR + hm.zahyo.wakuWidth) * 2
                    ' After every field entry the layout is recomputed: width is twice (seiyaR +
                    ' wakuWidth), height is width * sqrt(2), and the centre is half of each.
                    ' Example: seiyaR 300 and wakuWidth 50 give width 700, height about 989.95,
                    ' and a centre at 350 and about 494.97.
                    hm.zahyo.height = hm.zahyo.width * Math.Sqrt(2)
                    hm.zahyo.x0 = hm.zahyo.width / 2
                    hm.zahyo.y0 = hm.zahyo.height / 2

                ' The same recomputation follows scale and window entries as well. Because of
                ' this, the stored size is consistent whichever order the width values arrive in.
                Case "scale"        ' スケールに関するタグ
                    Select Case attr01.ToLower
                        Case "width"
                            ' The frame width is converted from millimetres. It feeds the layout
                            ' computation below.
                            hm.zahyo.wakuWidth = Val(attr02) * mmToPx   '短縮版orフルオプション(歳差時間)
                        Case "color"
                            ' The scale colour goes to both the window memori and the chart
                            ' memori, but getParam writes only the chart's colour.
                            hm.mado.memori.color = getColor(attr02)
                            hm.seizu.memori.color = getColor(attr02)
                        Case "date"
                            Select Case attr02.ToLower
                                Case "monthsize"
                                    ' Date label sizes are read as points and stored as pixels.
                                    hm.seizu.memori.fontSizeGatsu = Val(attr03) * ptToPx
                                Case "daysize"
                                    hm.seizu.memori.fontSizeNichi = Val(attr03) * ptToPx
                                Case "color"
                                    ' The date colour and font each apply to both the month and
                                    ' the day labels.
                                    hm.seizu.memori.fontColorGatsu = getColor(attr03)
                                    hm.seizu.memori.fontColorNichi = getColor(attr03)
                                Case "font"
                                    hm.seizu.memori.fontNameGatsu = attr03
                                    hm.seizu.memori.fontNameNichi = attr03
                            End Select
                        Case "time"
                            Select Case attr02.ToLower
                                Case "hoursize"
                                    ' Hour and minute label sizes are converted from points to
                                    ' pixels in the same way as the date sizes.
                                    hm.mado.memori.fontSizeJi = Val(attr03) * ptToPx
                                Case "minutesize"
                                    hm.mado.memori.fontSizeFun = Val(attr03) * ptToPx
                                Case "color"
                                    hm.mado.memori.fontColor = getColor(attr03)
                                Case "font"
                                    hm.mado.memori.fontName = attr03
                            End Select
                    End Select
                    ' This is recomputed here because wakuWidth may have just changed, and the
                    ' layout depends on it.
                    hm.zahyo.width = (hm.zahyo.seiyaR + hm.zahyo.wakuWidth) * 2
                    hm.zahyo.height = hm.zahyo.width * Math.Sqrt(2)
                    hm.zahyo.x0 = hm.zahyo.width / 2
                    hm.zahyo.y0 = hm.zahyo.height / 2

                ' Window entries set only colours, sizes and fonts. The layout recomputation after
                ' them uses values already stored.
                Case "window"        ' ウインドウに関するタグ
                    Select Case attr01.ToLower
                        Case "color"
                            ' For window, its own color attribute carries its value in attr02,
                            ' while the children compass, title, dateLocation and other carry
                            ' theirs in attr03.
                            hm.mado.color = getColor(attr02)
                        Case "compass"
                            Select Case attr02.ToLower
                                Case "size"
                                    hm.mado.chihei.fontSize = Val(attr03) * ptToPx
                                Case "color"
                                    hm.mado.chihei.fontColor = getColor(attr03)
                                Case "font"
                                    hm.mado.chihei.fontName = attr03
                            End Select
                        Case "title"
                            Select Case attr02.ToLower
                                Case "size"
                                    hm.mado.fontSizeL = Val(attr03) * ptToPx
                                Case "color"
                                    hm.mado.fontColorL = getColor(attr03)
                                Case "font"
                                    hm.mado.fontNameL = attr03
                            End Select
                        Case "datelocation"
                            Select Case attr02.ToLower
                                Case "size"
                                    hm.mado.fontSizeM = Val(attr03) * ptToPx
                                Case "color"
                                    hm.mado.fontColorM = getColor(attr03)
                                Case "font"
                                    hm.mado.fontNameM = attr03
                            End Select
                        Case "other"
                            Select Case attr02.ToLower
                                Case "size"
                                    hm.mado.fontSizeS = Val(attr03) * ptToPx
                                Case "color"
                                    hm.mado.fontColorS = getColor(attr03)
                                Case "font"
                                    hm.mado.fontNameS = attr03
                            End Select
                    End Select
                    '   各タグ共通の残りの処理をしておく
                    hm.zahyo.width = (hm.zahyo.seiyaR + hm.zahyo.wakuWidth) * 2
                    ' This repeats the layout step from the field and scale cases, using the
                    ' current seiyaR and wakuWidth.
                    hm.zahyo.height = hm.zahyo.width * Math.Sqrt(2)
                    hm.zahyo.x0 = hm.zahyo.width / 2
                    hm.zahyo.y0 = hm.zahyo.height / 2

                ' Names entries change only label settings, and no layout recomputation follows
                ' them.
                Case "names"        ' 文字命名に関するタグ
                    Select Case attr01.ToLower
                        Case "stars"
                            Select Case attr02.ToLower
                                Case "show"
                                    hm.seizu.names.koseShow = getBoolean(attr03)
                                Case "size"
                                    hm.seizu.names.koseFontSize = Val(attr03) * ptToPx
                                Case "color"
                                    hm.seizu.names.koseFontColor = getColor(attr03)
                                Case "font"
                                    hm.seizu.names.koseFontName = attr03
                            End Select
                        Case "moonplanet"
                            'タグ内を変数へ格納する
                            Select Case attr02.ToLower
                                ' One size value is converted once per target and applied to the
                                ' moon and all four planets.
                                Case "size"
                                    hm.seizu.moon.fontSize = Val(attr03) * ptToPx
                                    hm.seizu.venus.nameFontSize = Val(attr03) * ptToPx
                                    hm.seizu.mars.nameFontSize = Val(attr03) * ptToPx
                                    hm.seizu.jupiter.nameFontSize = Val(attr03) * ptToPx
                                    hm.seizu.saturn.nameFontSize = Val(attr03) * ptToPx
                                ' Colour applies only to the moon label. The planets' label
                                ' colours come from their own color attributes in the field block.
                                Case "color"
                                    hm.seizu.moon.fontColor = getColor(attr03)
                                Case "font"
                                    hm.seizu.moon.fontName = attr03
                                    hm.seizu.venus.nameFontName = attr03
                                    hm.seizu.mars.nameFontName = attr03
                                    hm.seizu.jupiter.nameFontName = attr03
                                    hm.seizu.saturn.nameFontName = attr03
                            End Select

                        Case "constellations"
                            '   タグ内を変数へ格納する
                            Select Case attr02.ToLower
                                Case "show"
                                    hm.seizu.names.seizaShow = getBoolean(attr03)
                                Case "size"
                                    hm.seizu.names.seizaFontSize = Val(attr03) * ptToPx
                                Case "color"
                                    hm.seizu.names.seizaFontColor = getColor(attr03)
                                Case "font"
                                    hm.seizu.names.seizaFontName = attr03
                            End Select

                        Case "triangles"      ' 四季の三角形命名関連
                            '   タグ内を変数へ格納する
                            Select Case attr02.ToLower
                                Case "show"
                                    hm.seizu.names.kisetsuShow = getBoolean(attr03)
                                Case "size"
                                    hm.seizu.names.kisetsuFontSize = Val(attr03) * ptToPx
                                Case "color"
                                    hm.seizu.names.kisetsuFontColor = getColor(attr03)
                                Case "font"
                                    hm.seizu.names.kisetsuFontName = attr03
                            End Select
                    End Select


                ' A text record is built over several entries. Attributes fill slot tx, and the
                ' value entry stores the text and advances tx. Attributes therefore have to come
                ' before their value, or they land in the next record.
                Case "text"
                    Select Case attr01.ToLower
                        ' For text, attr01 is the attribute name and attr02 its value. The value
                        ' closes the record in slot tx.
                        Case "value"
                            userText(tx).text = attr02
                            tx = tx + 1
                        Case "top"
                            ' Positions and sizes are converted from millimetres and points,
                            ' reversing getParam's conversions.
                            userText(tx).y = Val(attr02) * mmToPx
                        Case "left"
                            userText(tx).x = Val(attr02) * mmToPx
                        Case "size"
                            userText(tx).fontSize = Val(attr02) * ptToPx
                        Case "color"
                            userText(tx).color = getColor(attr02)
                        Case "font"
                            userText(tx).fontName = attr02
                        Case "page"
                            userText(tx).page = Val(attr02)
                    End Select

                ' Line records work like text records. Attributes fill slot ln, and a value entry
                ' only advances the counter, without storing anything.
                Case "line"
                    Select Case attr01.ToLower
                        Case "value"
                            ln = ln + 1
                        Case "x1"
                            ' The endpoint coordinates are converted from millimetres to pixels.
                            userLine(ln).x1 = Val(attr02) * mmToPx
                        Case "y1"
                            userLine(ln).y1 = Val(attr02) * mmToPx
                        Case "x2"
                            userLine(ln).x2 = Val(attr02) * mmToPx
                        Case "y2"
                            userLine(ln).y2 = Val(attr02) * mmToPx
                        Case "color"
                            userLine(ln).color = getColor(attr02)
                        Case "width"
                            ' Width is kept as a plain number with no unit conversion, matching
                            ' getParam.
                            userLine(ln).width = Val(attr02)
                        Case "style"
                            userLine(ln).style = getStyle(attr02)
                        Case "page"
                            userLine(ln).page = Val(attr02)
                    End Select

                ' Chuji records follow the same counter pattern. Position is converted from
                ' millimetres, while zoom is stored as given.
                Case "chuji"
                    Select Case attr01.ToLower
                        Case "value"
                            ch = ch + 1
                        Case "top"
                            chuji(ch).y = Val(attr02) * mmToPx
                        Case "left"
                            chuji(ch).x = Val(attr02) * mmToPx
                        Case "zoom"
                            chuji(ch).zoom = Val(attr02)
                        Case Else
                    End Select
            End Select
        Next


        'テキスト、線、注記の代入
        '------------------------------------
        Dim txs, lns, chs As Integer
        ' Each counter points one past the last finished record, so subtracting 1 gives the count.
        ' Example: two value entries leave tx at 3, so txs is 2.
        txs = tx - 1
        lns = ln - 1
        chs = ch - 1
        ' The finished records are handed to the Melleno in file order, indexes 1 to txs.
        For tx = 1 To txs
            hm.userTexts.addText(userText(tx))  '一番上の要素(1)を利用して格納、ここは仮の変数
        Next
        ' Lines are added in the same order they were read.
        For ln = 1 To lns
            hm.userLines.addLine(userLine(ln))
        Next
        For ch = 1 To chs
        Next

    End Sub

    ''' <summary>
    ''' The match is exact and case-sensitive. Any other string, including "Solid", returns 0.
    ''' </summary>
    Private Function getStyle(ByVal value As String) As Integer
        Select Case value
            Case "solid"
                Return 0
            Case "dot"
                Return 1
            Case "dash"
                Return 2
            Case "solidarrow"
                Return 3
            Case "dotarrow"
                Return 4
            Case "dasharrow"
                Return 5
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' The comparison ignores case, so "True", as written by getParam through Boolean.ToString,
    ''' matches. A string in neither list reaches the end with no Return and yields False, the
    ''' Boolean default.
    ''' </summary>
    Private Function getBoolean(ByVal value As String) As Boolean
        If value.ToLower = "1" Or value.ToLower = "true" Or value.ToLower = "yes" Then
            Return True
        ElseIf value.ToLower = "0" Or value.ToLower = "false" Or value.ToLower = "no" Then
            Return False
        End If
    End Function

    ''' <summary>
    ''' FromHtml accepts #RRGGBB and colour names. A value it cannot parse shows a message box and
    ''' falls out of the Try, which returns the default Color value.
    ''' </summary>
    Private Function getColor(ByVal strRGB As String) As Color
        Try
            Return ColorTranslator.FromHtml(strRGB)
        Catch ex As Exception
            MsgBox("hbmlエラー:<color>の値が不正です")
        End Try
    End Function

End Class
