Imports System.Reflection
Imports LayerRayVer4VB01

' Every test drives a real window, and GDI+ text drawing under Mono is not safe on two threads at
' once, so the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the real game window the way the program does and reaches its private members by
''' reflection, so that tests can drive it with ticks, keys, mouse events and menu clicks.
''' </summary>
Friend Module Game

    Private Const Members As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    ''' <summary>Creates and shows Form1 from the folder that holds images/ and sound/.</summary>
    Friend Function Start() As Form1
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim f As New Form1()
        f.Show()
        Return f
    End Function

    Friend Function [Get](f As Form1, name As String) As Object
        Dim fi As FieldInfo = GetType(Form1).GetField(name, Members)
        If fi IsNot Nothing Then Return fi.GetValue(f)
        Return GetType(Form1).GetProperty(name, Members).GetValue(f, Nothing)
    End Function

    Friend Function Int(f As Form1, name As String) As Integer
        Return CInt([Get](f, name))
    End Function

    Friend Sub [Set](f As Form1, name As String, value As Object)
        GetType(Form1).GetField(name, Members).SetValue(f, value)
    End Sub

    Friend Function Arr(f As Form1, name As String) As Array
        Return DirectCast([Get](f, name), Array)
    End Function

    Friend Function [Call](f As Form1, name As String, ParamArray args As Object()) As Object
        Return GetType(Form1).GetMethod(name, Members).Invoke(f, args)
    End Function

    ''' <summary>Runs n ticks of Timer1, as the running timer would.</summary>
    Friend Sub Tick(f As Form1, Optional n As Integer = 1)
        For k As Integer = 1 To n
            [Call](f, "Timer1_Tick", f, EventArgs.Empty)
        Next
    End Sub

    Friend Sub KeyDown(f As Form1, key As Keys)
        [Call](f, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    Friend Sub KeyUp(f As Form1, key As Keys)
        [Call](f, "OnKeyUp", New KeyEventArgs(key))
    End Sub

    Friend Function Item(f As Form1, name As String) As ToolStripMenuItem
        Return DirectCast([Get](f, name), ToolStripMenuItem)
    End Function

    ''' <summary>Clicks File → Stage N (or any other item) as the user does.</summary>
    Friend Sub Click(f As Form1, itemName As String)
        Item(f, itemName).PerformClick()
    End Sub

    Friend Function Canvas(f As Form1) As Bitmap
        Return DirectCast([Get](f, "CanvasWork"), Bitmap)
    End Function

    ''' <summary>Replaces a picture's blank placeholder with a solid image, for this test only.</summary>
    Friend Function Paint(f As Form1, pictureName As String, c As Color) As Color
        Dim bmp As New Bitmap(400, 400)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(c)
        End Using
        DirectCast([Get](f, pictureName), PictureBox).Image = bmp
        Return bmp.GetPixel(0, 0)
    End Function

    ''' <summary>Counts the canvas pixels in a box that match a test.</summary>
    Friend Function Pixels(f As Form1, box As Rectangle, test As Func(Of Color, Boolean)) As Integer
        Dim bmp As Bitmap = Canvas(f)
        Dim data = bmp.LockBits(box, Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
        Dim argb(box.Width * box.Height - 1) As Integer
        For row As Integer = 0 To box.Height - 1
            Runtime.InteropServices.Marshal.Copy(data.Scan0 + row * data.Stride, argb, row * box.Width, box.Width)
        Next
        bmp.UnlockBits(data)
        Return argb.Count(Function(v) test(Color.FromArgb(v)))
    End Function

    ''' <summary>Counts the yellow pixels, the colour of the game's own text, in a box of the canvas.</summary>
    Friend Function YellowPixels(f As Form1, box As Rectangle) As Integer
        Return Pixels(f, box, Function(p) p.A > 0 And p.R > 150 And p.G > 150 And p.B < 100)
    End Function

    ''' <summary>Counts the pixels of one colour anywhere on the canvas.</summary>
    Friend Function PixelsOf(f As Form1, c As Color) As Integer
        Return Pixels(f, New Rectangle(Point.Empty, Canvas(f).Size), Function(p) p.ToArgb() = c.ToArgb())
    End Function

    Friend Sub ClearCanvas(f As Form1)
        Using g As Graphics = Graphics.FromImage(Canvas(f))
            g.Clear(Color.Transparent)
        End Using
    End Sub

    ''' <summary>Picks a stage from the menu and runs the tick that sets it up.</summary>
    Friend Sub PlayStage(f As Form1, itemName As String)
        Click(f, itemName)
        Tick(f)
    End Sub

End Module
