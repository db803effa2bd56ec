<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts Form1 as the program does (its Load handler) and calls its private handlers by name.
''' </summary>
Public Module Program
    Private ReadOnly bf As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    Public Function Start() As Form1
        Dim f As New Form1()
        Run(f, "Form1_Load", f, EventArgs.Empty)
        Return f
    End Function

    Public Function Run(ByVal f As Form1, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return GetType(Form1).GetMethod(name, bf).Invoke(f, args)
    End Function

    Public Function Field(ByVal f As Form1, ByVal name As String) As Object
        Return GetType(Form1).GetField(name, bf).GetValue(f)
    End Function

    ''' <summary>
    ''' A chart as Melleno builds it, on a grid of 800 × 800 with the disc radius 360.
    ''' </summary>
    Public Function Chart() As Melleno
        Dim m As New Melleno()
        m.zahyo.width = 800 : m.zahyo.height = 800
        m.zahyo.x0 = 400 : m.zahyo.y0 = 400
        m.zahyo.seiyaR = 360 : m.zahyo.wakuWidth = 30
        Return m
    End Function

    ''' <summary>
    ''' One plate of the chart as Form1 paints it: zenten chart 1, zenten window 2, nanten chart 3,
    ''' nanten window 4.
    ''' </summary>
    Public Function Plate(ByVal m As Melleno, ByVal n As Integer) As Bitmap
        Dim bmp As New Bitmap(m.zahyo.width, m.zahyo.height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            Select Case n
                Case 1 : m.drawZenten(g)
                Case 2 : m.drawZentenMado(g)
                Case 3 : m.drawNanten(g)
                Case 4 : m.drawNantenMado(g)
            End Select
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' The pixels of one colour inside a ring about the chart's centre.
    ''' </summary>
    Public Function CountIn(ByVal bmp As Bitmap, ByVal z As SeizuZahyo, ByVal c As Color, ByVal r1 As Double, ByVal r2 As Double) As Integer
        Dim n As Integer = 0
        For y As Integer = 0 To bmp.Height - 1 Step 2
            For x As Integer = 0 To bmp.Width - 1 Step 2
                Dim r As Double = Math.Sqrt((x - z.x0) ^ 2 + (y - z.y0) ^ 2)
                If r >= r1 AndAlso r < r2 AndAlso bmp.GetPixel(x, y).ToArgb() = c.ToArgb() Then n += 1
            Next
        Next
        Return n
    End Function
End Module
