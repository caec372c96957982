' Draws a block of thirteen yellow text lines onto a bitmap during a fixed range of game ticks,
' with every line shaken by fresh random jitter on each call. The method relies on form-level
' state: m_Back_No must be 8, m_GameTime selects the phase, and ch_StaffRoll1_1_Px and
' ch_StaffRoll1_1_Py carry the block's position from one call to the next. The position is set on
' tick 1199 and then moved up two pixels per call during ticks 1200 to 3200. The method therefore
' has to be called once per tick with rising time values, or the block starts from a stale
' position. Next to each text line it also calls Kz_StaffRoll_01 at an offset point.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws straight onto CanvasWork and returns nothing; on any call outside the conditions below
    ''' it neither draws nor changes state.
    ''' </summary>
    Private Sub Draw_StaffRoll1_1(ByVal CanvasWork As Bitmap)

        Dim Font9 As Font

        Dim myBrush1 As SolidBrush

        Dim myPoint0 As Point
        Dim myPoint1 As Point
        Dim myPoint2 As Point
        Dim myPoint3 As Point
        Dim myPoint4 As Point
        Dim myPoint5 As Point
        Dim myPoint6 As Point
        Dim myPoint7 As Point
        Dim myPoint8 As Point
        Dim myPoint9 As Point
        Dim myPoint10 As Point
        Dim myPoint11 As Point
        Dim myPoint12 As Point

        If m_Back_No = 8 Then

            ' The position is set only when the time equals 1199 exactly, one tick before the
            ' window opens. If that tick is skipped, the block scrolls on from whatever position
            ' was left from earlier.
            If m_GameTime = 1199 Then
                ch_StaffRoll1_1_Px = CInt(B270 / 2 - 120)
                ch_StaffRoll1_1_Py = B480 + 100
                ch_StaffRoll1_1_Dx = 0
                ch_StaffRoll1_1_Dy = 0
            End If

            ' The window holds 2001 ticks, from 1200 to 3200 inclusive, so Py falls by 4002 in
            ' total. The drawing at tick 3200 uses Py = B480 + 100 - 4000, which puts the last
            ' line, 1200 below the first, at B480 - 2700.
            If m_GameTime >= 1200 And m_GameTime <= 3200 Then

                ' This check only affects drawing; the scroll step below still runs when m_Jiki_No
                ' is below 1, so the block keeps moving while it is hidden.
                If m_Jiki_No >= 1 Then

                    ' The font and brush are created on every call and released after drawing, so
                    ' nothing is held between frames.
                    Font9 = New System.Drawing.Font("Geneva", 11, System.Drawing.FontStyle.Bold)

                    myBrush1 = New System.Drawing.SolidBrush(System.Drawing.Color.Yellow)

                    ' Each Next(10) gives 0 to 9, so the difference of two calls shifts each
                    ' coordinate by -9 to +9. Lines sit 100 apart vertically from the block's
                    ' origin, and each point is jittered on its own, so the lines shake
                    ' independently.
                    myPoint0 = New Point(WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + Rnd.Next(10) - Rnd.Next(10))
                    myPoint1 = New Point(WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 100 + Rnd.Next(10) - Rnd.Next(10))
                    myPoint2 = New Point(WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 200 + Rnd.Next(10) - Rnd.Next(10))
                    myPoint3 = New Point(WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 300 + Rnd.Next(10) - Rnd.Next(10))
                    myPoint4 = New Point(WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 400 + Rnd.Next(10) - Rnd.Next(10))
                    myPoint5 = New Point(WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 500 + Rnd.Next(10) - Rnd.Next(10))
                    myPoint6 = New Point(WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 600 + Rnd.Next(10) - Rnd.Next(10))
                    myPoint7 = New Point(WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 700 + Rnd.Next(10) - Rnd.Next(10))
                    myPoint8 = New Point(WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 800 + Rnd.Next(10) - Rnd.Next(10))
                    myPoint9 = New Point(WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 900 + Rnd.Next(10) - Rnd.Next(10))
                    myPoint10 = New Point(WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1000 + Rnd.Next(10) - Rnd.Next(10))
                    myPoint11 = New Point(WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1100 + Rnd.Next(10) - Rnd.Next(10))
                    myPoint12 = New Point(WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1200 + Rnd.Next(10) - Rnd.Next(10))

                    ' Only the Graphics object is scoped to the Using block; the font and brush
                    ' remain in use until all thirteen strings are drawn.
                    Using g As Graphics = Graphics.FromImage(CanvasWork)
                        Call g.DrawString("STAFF ROLL", Font9, myBrush1, myPoint0)
                        Call g.DrawString("Programing   H. Sorano", Font9, myBrush1, myPoint1)
                        Call g.DrawString("CG   Hiro Sorano", Font9, myBrush1, myPoint2)
                        Call g.DrawString("BGM  Hiroa Silent", Font9, myBrush1, myPoint3)
                        Call g.DrawString("Produce  Hironn Beam", Font9, myBrush1, myPoint4)
                        Call g.DrawString("Text  Hirsho", Font9, myBrush1, myPoint5)
                        Call g.DrawString("Test Play   Layer Ray", Font9, myBrush1, myPoint6)
                        Call g.DrawString("Hp  SKYFINCH GAME WORLD", Font9, myBrush1, myPoint7)
                        Call g.DrawString("Hp  SKYFINCH STG COM", Font9, myBrush1, myPoint8)
                        Call g.DrawString("Hp  ONLINE LAYER RAY RHYTHM", Font9, myBrush1, myPoint9)
                        Call g.DrawString("Blog  SKYFINCH BLOG", Font9, myBrush1, myPoint10)
                        Call g.DrawString("Ci-en  SKYFINCH", Font9, myBrush1, myPoint11)
                        Call g.DrawString("(c)2026  SKYFINCH", Font9, myBrush1, myPoint12)
                    End Using

                    ' These are released after the Using block closes, because every DrawString
                    ' call above needs them.
                    Font9.Dispose()
                    myBrush1.Dispose()

                    ' Each of these calls is placed at the same 100-step vertical rows as the
                    ' text, shifted 165 left and 36 up from the line origin. Each call draws new
                    ' jitter, so it does not move in step with its text line. These calls come
                    ' after the Using block, so Kz_StaffRoll_01 gets the bitmap with the text
                    ' already drawn on it.
                    Call Kz_StaffRoll_01(CanvasWork, WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10) - (132 + 33), ch_StaffRoll1_1_Py + Rnd.Next(10) - Rnd.Next(10) - (24 + 12))
                    Call Kz_StaffRoll_01(CanvasWork, WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10) - (132 + 33), ch_StaffRoll1_1_Py + 100 + Rnd.Next(10) - Rnd.Next(10) - (24 + 12))
                    Call Kz_StaffRoll_01(CanvasWork, WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10) - (132 + 33), ch_StaffRoll1_1_Py + 200 + Rnd.Next(10) - Rnd.Next(10) - (24 + 12))
                    Call Kz_StaffRoll_01(CanvasWork, WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10) - (132 + 33), ch_StaffRoll1_1_Py + 300 + Rnd.Next(10) - Rnd.Next(10) - (24 + 12))
                    Call Kz_StaffRoll_01(CanvasWork, WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10) - (132 + 33), ch_StaffRoll1_1_Py + 400 + Rnd.Next(10) - Rnd.Next(10) - (24 + 12))
                    Call Kz_StaffRoll_01(CanvasWork, WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10) - (132 + 33), ch_StaffRoll1_1_Py + 500 + Rnd.Next(10) - Rnd.Next(10) - (24 + 12))
                    Call Kz_StaffRoll_01(CanvasWork, WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10) - (132 + 33), ch_StaffRoll1_1_Py + 600 + Rnd.Next(10) - Rnd.Next(10) - (24 + 12))
                    Call Kz_StaffRoll_01(CanvasWork, WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10) - (132 + 33), ch_StaffRoll1_1_Py + 700 + Rnd.Next(10) - Rnd.Next(10) - (24 + 12))
                    Call Kz_StaffRoll_01(CanvasWork, WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10) - (132 + 33), ch_StaffRoll1_1_Py + 800 + Rnd.Next(10) - Rnd.Next(10) - (24 + 12))
                    Call Kz_StaffRoll_01(CanvasWork, WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10) - (132 + 33), ch_StaffRoll1_1_Py + 900 + Rnd.Next(10) - Rnd.Next(10) - (24 + 12))
                    Call Kz_StaffRoll_01(CanvasWork, WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10) - (132 + 33), ch_StaffRoll1_1_Py + 1000 + Rnd.Next(10) - Rnd.Next(10) - (24 + 12))
                    Call Kz_StaffRoll_01(CanvasWork, WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10) - (132 + 33), ch_StaffRoll1_1_Py + 1100 + Rnd.Next(10) - Rnd.Next(10) - (24 + 12))
                    Call Kz_StaffRoll_01(CanvasWork, WG + ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10) - (132 + 33), ch_StaffRoll1_1_Py + 1200 + Rnd.Next(10) - Rnd.Next(10) - (24 + 12))

                End If

                ch_StaffRoll1_1_Px += 0
                ' The step runs once per call inside the window and moves the whole block up by 2
                ' pixels. Since every line and offset point is computed from Py, they all scroll
                ' together.
                ch_StaffRoll1_1_Py -= 2

            End If

        End If

    End Sub
End Class
