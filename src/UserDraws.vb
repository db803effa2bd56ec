''' <summary>
''' Keeps a bounded history of drawing item kinds (line, text, chuji) so callers can ask which kind
''' the latest action was. add advances the counter before writing, so slots 1 to 100 are used and a
''' full history keeps overwriting slot 100. undo and clearAll only move the counter, clamped at 0,
''' and erase nothing. With nothing added, currentItem reads the untouched slot 0 and returns line.
''' </summary>
Public Class UserDraws
    ''***************************************************************************************
    ''' <summary>描画項目の種類
    ''' </summary>
    Public Enum enmItems
        line = 0
        text = 1
        chuji = 2
    End Enum
    Private items(100) As enmItems
    Private intItemsNum As Integer
    ''***************************************************************************************
    ''' <summary>現在の描画項目
    ''' </summary>
    Public ReadOnly Property currentItem() As enmItems
        Get
            Return items(intItemsNum)
        End Get
    End Property
    ''***************************************************************************************
    ''' <summary>描画項目を追加する
    ''' </summary>
    ''' <param name="item">action</param>
    Public Sub add(ByVal item As enmItems)
        intItemsNum += 1
        If intItemsNum > 100 Then intItemsNum = 100
        items(intItemsNum) = item
    End Sub
    ''***************************************************************************************
    Public Sub undo()
        intItemsNum -= 1
        If intItemsNum < 0 Then intItemsNum = 0
    End Sub
    ''***************************************************************************************
    Public Sub clearAll()
        intItemsNum = 0
    End Sub
End Class
