''' <summary>
''' Records text items placed by the user and paints them onto a Graphics one page at a time.
''' UserText holds one item: its page, upper-left position, string, color, font size and font name.
''' UserTexts stores up to 100 items in slots 1 to textsNum, counting the same way as the line list.
''' For each item on the requested page, draw builds a brush and a zoom-scaled font, falling back to
''' a fixed font name when the stored one cannot be created.
''' </summary>
Public Class UserText
    ''//....変数
    Private intPage As Integer
    Private strText As String
    Private pntP1 As New PointF
    ''' <summary>
    ''' New on a Color structure gives Color.Empty, whose alpha is 0, so text whose color was never
    ''' set draws invisibly.
    ''' </summary>
    Private clrColor As New Drawing.Color
    ''' <summary>
    ''' draw multiplies this by zoom and passes it to the Font constructor in points: 12 at zoom 1.5
    ''' gives 18.
    ''' </summary>
    Private intFontSize As Integer
    Private strFontName As String
    ''***************************************************************************************
    Public Property page() As Integer
        Get
            Return intPage
        End Get
        Set(ByVal value As Integer)
            intPage = value
        End Set
    End Property
    ''***************************************************************************************
    Public Property x() As Single
        Get
            Return pntP1.X
        End Get
        Set(ByVal value As Single)
            pntP1.X = value
        End Set
    End Property
    ''***************************************************************************************
    Public Property y() As Single
        Get
            Return pntP1.Y
        End Get
        Set(ByVal value As Single)
            pntP1.Y = value
        End Set
    End Property
    ''***************************************************************************************
    Public Property p1() As PointF
        Get
            Return pntP1
        End Get
        Set(ByVal value As PointF)
            pntP1 = value
        End Set
    End Property
    ''***************************************************************************************
    Public Property text() As String
        Get
            Return strText
        End Get
        Set(ByVal value As String)
            strText = value
        End Set
    End Property
    ''***************************************************************************************
    Public Property color() As Color
        Get
            Return clrColor
        End Get
        Set(ByVal value As Color)
            clrColor = value
        End Set
    End Property
    ''***************************************************************************************
    Public Property fontSize() As Integer
        Get
            Return intFontSize
        End Get
        Set(ByVal value As Integer)
            intFontSize = value
        End Set
    End Property
    ''***************************************************************************************
    Public Property fontName() As String
        Get
            Return strFontName
        End Get
        Set(ByVal value As String)
            strFontName = value
        End Set
    End Property
    ''***************************************************************************************
End Class
''***************************************************************************************
Public Class UserTexts
    Private myUserText(100) As UserText    ''最大文字列の数
    Private intTextsNum As Integer = 0   ''現在の文字列の数はゼロ
    ''***************************************************************************************
    Public ReadOnly Property textsNum() As Integer
        Get
            Return intTextsNum
        End Get
    End Property
    ''' <summary>
    ''' n is a raw slot index. Items are at 1 to textsNum, and every other slot holds Nothing.
    ''' </summary>
    Public ReadOnly Property userText(ByVal n As Integer) As UserText
        Get
            Return myUserText(n)
        End Get
    End Property
    ''***************************************************************************************
    Public Sub clearAll()
        For n = 0 To 100        ''全ての要素を消去する
            myUserText(n) = Nothing
        Next
        intTextsNum = 0        ''要素数は全てゼロ
    End Sub
    ''***************************************************************************************
    Public Sub undo()            ''現在の文字列一つを削除する
        ' As with lines, the slot is cleared before the count drops, and an empty list only
        ' touches slot 0.
        myUserText(intTextsNum) = Nothing
        If intTextsNum > 0 Then intTextsNum -= 1    ''現在の数を下限値までのカウントとする
    End Sub
    ''***************************************************************************************
    Public Sub addText(ByVal userText As UserText)
        intTextsNum += 1            ''文字列の総数をカウントアップする
        ' The count rises before the store, so the first text lands in slot 1. A 101st add throws
        ' after the count has already reached 101.
        myUserText(intTextsNum) = userText
    End Sub
    ''***************************************************************************************
    Public Sub draw(ByVal page As Integer, ByVal g As Graphics, ByVal zoom As Double)
        Dim myBrush As System.Drawing.Brush
        Dim myFont As Font
        Dim ff As System.Drawing.FontFamily
        Dim strText As String
        Dim intX As Integer
        Dim intY As Integer
        For n = 1 To intTextsNum
            If page = myUserText(n).page Then
                myBrush = New SolidBrush(myUserText(n).color)
                ''デバイスに従った文字列を作成
                '////フォントの取得をここで行ない、互換性検証する
                Try
                    ' If the font family name can't be found, this constructor throws, which sends
                    ' control to the fallback below.
                    ff = New System.Drawing.FontFamily(myUserText(n).fontName)
                    myFont = New System.Drawing.Font(ff, myUserText(n).fontSize * zoom)
                Catch ex As Exception
                    ' The fallback name is written back into the item, so later draws use it
                    ' directly, and so does any clone sharing this item. If the fallback also
                    ' throws, as it does for a scaled size of 0 or less, the exception leaves
                    ' draw.
                    myUserText(n).fontName = "ＭＳ ゴシック"
                    ff = New System.Drawing.FontFamily(myUserText(n).fontName)
                    myFont = New System.Drawing.Font(ff, myUserText(n).fontSize * zoom)
                End Try
                ''データを文字列変数へ取得
                strText = myUserText(n).text
                ' The position is rounded to whole pixels as with lines, and DrawString treats it
                ' as the text's upper-left corner.
                intX = myUserText(n).p1.X * zoom
                intY = myUserText(n).p1.Y * zoom
                g.DrawString(strText, myFont, myBrush, intX, intY)
                ' The font, family and brush are created for each item and are all released here.
                myFont.Dispose()
                ff.Dispose()
                myBrush.Dispose()
            End If
        Next
    End Sub
    '***************************************************************************************
    Public Function Clone() As UserTexts
        ' The clone gets its own copy of the slot array and its own count; the UserText items
        ' themselves are shared.
        Clone = DirectCast(MemberwiseClone(), UserTexts)
        ' Assigning to the function name sets the return value. The array copy replaces the array
        ' that MemberwiseClone shared with the original.
        Clone.myUserText = CType(myUserText.Clone(), UserText())
    End Function
End Class
