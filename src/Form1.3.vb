' Draws the scrolling backgrounds, the side strips of the wide layout, a repeating zoom effect and
' a timed credits sequence onto an off-screen bitmap, all driven by shared form fields.
' MoveBack0_0_0 advances ch_Back0_0_0_Py once per frame. Ptn_DrawBack0_0_0 and
' Display_Ptn_Back_Wide_0_0_0 both read that offset, so each draw shows wherever the last move
' left it. m_Back_No picks the image set, m_Back_On switches between images and black fills, and
' m_Screen_No separates the centred layout from the wide one. The timed effects test m_GameTime
' against fixed frame windows, so each one appears only while the counter passes through its
' range.
Option Strict On
Option Explicit On
Imports System.Drawing
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '==============================================================================

    Private Sub InitData1_1()
        ' The background offsets are reset first, and the other setup routines then run in the
        ' order listed.
        InitBack0_0_0()
        InitJiki1_1()
        InitJiki1_1Shot1_1()
        InitJiki1_1_Stb1_1_Shot1_1()
        InitJiki1_1_Bakuhatuen1_1_0()
        InitItem1_1()
        InitTeki1_1_Damy()
        InitTeki1_1()
        InitTeki1_1_Bakuhatuen1_1_0()
        InitTeki1_1_54_Bakuhatuen1_1_0()
        InitTeki1_1_V_Val1_1_0()
        InitTeki1_1_V4_1_Val0_0_0()
        InitTeki1_1_C_V1_Val0_0_0()
        InitTeki1_1_C_V2_Val0_0_0()
        InitTeki1_1_C_V2_Val1_0_0()
        InitTeki1_1_C_V2_Val2_0_0()
        InitTeki1_1_C_V3_Val0_0_0()
        InitTeki1_1_C_L_V3_Val0_0_0()
        InitTeki1_1_C_R_V3_Val0_0_0()
        InitTeki1_1_C_L_V4_Val0_0_0()
        InitTeki1_1_C_R_V4_Val0_0_0()
        InitTeki1_1_C_V5_Val0_0_0()
        InitTeki1_1_C_L_V5_Val0_0_0()
        InitTeki1_1_C_R_V5_Val0_0_0()
        InitTeki1_1_C_V7_Val0_0_0()
        InitTeki1_1_C_L_V7_Val0_0_0()
        InitTeki1_1_C_R_V7_Val0_0_0()
        InitTeki1_1_Arm_L_V5_Val0_0_0()
        InitTeki1_1_Arm_R_V5_Val0_0_0()
        InitTeki1_1_Arm_L_V7_Val0_0_0()
        InitTeki1_1_Arm_R_V7_Val0_0_0()
        InitTeki1_1_YW_V2_Val0_0_0()
        InitTeki1_1_YW_V2_Val1_0_0()
        InitTeki1_1_YW_V2_Val2_0_0()
        InitTeki1_1_V36_Val0_0_0()
        InitTeki1_1_V36_Val0_0_1()
        InitTeki1_1_Setuno_L_V3_Val0_0_0()
        InitTeki1_1_Setuno_R_V3_Val0_0_0()
        InitTeki1_1_Hou_C_V1_Val0_0_0()
        InitTeki1_1_Hou_C_V1_Val1_0_0()
        InitTeki1_1_Hou_L_V1_Val0_0_0()
        InitTeki1_1_Hou_L_V1_Val1_0_0()
        InitTeki1_1_Hou_R_V1_Val0_0_0()
        InitTeki1_1_Hou_R_V1_Val1_0_0()
        InitTeki1_1_V18_108_En_C_Val0_0_0()
        InitTeki1_1_V18_108_En_L_Val0_0_0()
        InitTeki1_1_V18_108_En_R_Val0_0_0()
        InitTeki1_1_BW_V2_Val0_0_0()
        InitTeki1_1_BW_V2_Val1_0_0()
        InitTeki1_1_BW_V2_Val2_0_0()

    End Sub

    ''' <summary>
    ''' Puts the background at its start: column WG, offset 0 and a step of 2. That step matches the
    ''' one MoveBack0_0_0 uses outside its speed-up window when m_Back_Speed_Level is 0.
    ''' </summary>
    Private Sub InitBack0_0_0()
        ch_Back0_0_0_Px = WG
        ch_Back0_0_0_Py = 0
        ch_Back0_0_0_Dx = WG
        ch_Back0_0_0_Dy = 2
    End Sub

    ''' <summary>
    ''' Advances the vertical scroll offset by one frame. A background number outside 0 to 8 leaves
    ''' the offset untouched. Px is rewritten to WG on every moving frame, so only Py changes.
    ''' </summary>
    Private Sub MoveBack0_0_0()
        If (m_Back_No >= 0) And (m_Back_No <= 8) Then
            ' This branch is empty, so before frame -200 the offset stays where it was.
            If (m_GameTime < -200) Then
            ElseIf (m_GameTime >= 2501) And (m_GameTime <= 6000) Then
                ' Background 7 is pinned at (WG, 0) instead of scrolling, both inside and outside
                ' the speed-up window.
                If (m_Back_No = 7) Then
                    ch_Back0_0_0_Px = WG
                    ch_Back0_0_0_Py = 0
                Else
                    ch_Back0_0_0_Dx = WG
                    ' Between frames 2501 and 6000 the step grows by 0.02 each frame. With
                    ' m_Back_Speed_Level 0, frame 3001 gives CInt(2 + 0 + 10) = 12 and frame 6000
                    ' gives CInt(71.98) = 72.
                    ch_Back0_0_0_Dy = CInt(2 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501))
                    ch_Back0_0_0_Px = ch_Back0_0_0_Dx
                    ch_Back0_0_0_Py = ch_Back0_0_0_Py + ch_Back0_0_0_Dy
                End If
                ' Py resets to exactly 0 on the frame it reaches B480, whatever amount it passed
                ' B480 by.
                If (ch_Back0_0_0_Py >= B480) Then
                    ch_Back0_0_0_Py = 0
                End If
            Else
                If (m_Back_No = 7) Then
                    ch_Back0_0_0_Px = WG
                    ch_Back0_0_0_Py = 0
                Else
                    ch_Back0_0_0_Dx = WG
                    ' Outside the window the step is constant at 2 plus the speed level, for
                    ' example 5 when m_Back_Speed_Level is 3.
                    ch_Back0_0_0_Dy = 2 + m_Back_Speed_Level
                    ch_Back0_0_0_Px = ch_Back0_0_0_Dx
                    ch_Back0_0_0_Py = ch_Back0_0_0_Py + ch_Back0_0_0_Dy
                End If
                If (ch_Back0_0_0_Py >= B480) Then
                    ch_Back0_0_0_Py = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds a 640 x 720 source as two stacked copies. Each copy is cut into four 320 x 360
    ''' quarters: left and right halves, taken from the top (y 0) and the bottom (y 360). The upper
    ''' copy spans Py - 720 to Py and the lower one spans Py to Py + 720, so as Py grows the upper
    ''' copy slides down into the space above the lower one.
    ''' </summary>
    Private Sub Ptn_DrawBack0_0_0(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        If (m_Back_On = 1) Then
            Using g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px, ch_Back0_0_0_Py - 720), New Size(320, 360)), New Rectangle(New Point(0, 0), New Size(320, 360)), GraphicsUnit.Pixel)
                g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 320, ch_Back0_0_0_Py - 720), New Size(320, 360)), New Rectangle(New Point(320, 0), New Size(320, 360)), GraphicsUnit.Pixel)
                g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px, ch_Back0_0_0_Py - 360), New Size(320, 360)), New Rectangle(New Point(0, 360), New Size(320, 360)), GraphicsUnit.Pixel)
                g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 320, ch_Back0_0_0_Py - 360), New Size(320, 360)), New Rectangle(New Point(320, 360), New Size(320, 360)), GraphicsUnit.Pixel)
                g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px, ch_Back0_0_0_Py), New Size(320, 360)), New Rectangle(New Point(0, 0), New Size(320, 360)), GraphicsUnit.Pixel)
                g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 320, ch_Back0_0_0_Py), New Size(320, 360)), New Rectangle(New Point(320, 0), New Size(320, 360)), GraphicsUnit.Pixel)
                g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px, ch_Back0_0_0_Py + 360), New Size(320, 360)), New Rectangle(New Point(0, 360), New Size(320, 360)), GraphicsUnit.Pixel)
                g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 320, ch_Back0_0_0_Py + 360), New Size(320, 360)), New Rectangle(New Point(320, 360), New Size(320, 360)), GraphicsUnit.Pixel)
            End Using
        Else
            ' With the background off, only the central column is blacked out: it starts at WG and
            ' is B270 wide and B480 tall.
            Using g As Graphics = Graphics.FromImage(CanvasWork)
                g.FillRectangle(Brushes.Black, WG, 0, B270, B480)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Maps m_Back_No to an image. Values 0 and 1 share PicBack0_0_0, and 7 and 8 share
    ''' PicBack6_0_0. Any other value draws nothing, not even the black fill.
    ''' </summary>
    Private Sub DisplayBack0_0_0(ByVal CanvasWork As Bitmap)
        If (m_Back_No = 0) Or (m_Back_No = 1) Then
            Ptn_DrawBack0_0_0(CanvasWork, PicBack0_0_0.Image)
        End If
        If (m_Back_No = 2) Then
            Ptn_DrawBack0_0_0(CanvasWork, PicBack1_0_0.Image)
        End If
        If (m_Back_No = 3) Then
            Ptn_DrawBack0_0_0(CanvasWork, PicBack2_0_0.Image)
        End If
        If (m_Back_No = 4) Then
            Ptn_DrawBack0_0_0(CanvasWork, PicBack3_0_0.Image)
        End If
        If (m_Back_No = 5) Then
            Ptn_DrawBack0_0_0(CanvasWork, PicBack4_0_0.Image)
        End If
        If (m_Back_No = 6) Then
            Ptn_DrawBack0_0_0(CanvasWork, PicBack5_0_0.Image)
        End If
        If (m_Back_No = 7) Then
            Ptn_DrawBack0_0_0(CanvasWork, PicBack6_0_0.Image)
        End If
        If (m_Back_No = 8) Then
            Ptn_DrawBack0_0_0(CanvasWork, PicBack6_0_0.Image)
        End If

    End Sub

    ''' <summary>
    ''' Draws one zoom pass from StartTime to EndTime inclusive. Any m_Screen_No other than 0 or 1 draws
    ''' nothing.
    ''' </summary>
    Private Sub Ptn_DrawBack7_0_0_Obj00(ByVal CanvasWork As Bitmap, ByVal StartTime As Integer, ByVal EndTime As Integer)
        If (m_Screen_No = 0) Then
            If (m_GameTime >= StartTime) And (m_GameTime <= EndTime) Then
                Dim PX As Integer
                Dim PY As Integer
                Dim DX As Integer
                Dim DY As Integer
                ' The rectangle grows by DX, DY while PX, PY move back by half those amounts. It
                ' stays centred on (WG + 320, 360) and keeps the 640:720 shape of the source. It
                ' is 0 x 0 on the first frame and 1277 x 1436 when t - StartTime = 399.
                PX = CInt(WG + 320 - 1.6 * (m_GameTime - StartTime))
                PY = CInt(360 - 1.8 * (m_GameTime - StartTime))
                DX = CInt(3.2 * (m_GameTime - StartTime))
                DY = CInt(3.6 * (m_GameTime - StartTime))
                Using g As Graphics = Graphics.FromImage(CanvasWork)
                    g.DrawImage(PicBack6_0_1.Image, New Rectangle(New Point(PX, PY), New Size(DX, DY)), New Rectangle(New Point(0, 0), New Size(640, 720)), GraphicsUnit.Pixel)
                End Using
            End If
        End If
        ' The wide layout keeps the same centre (640, 360) and the same 640:720 shape, but grows
        ' at 1.6 times the screen 0 rate. At t - StartTime = 399 the rectangle is CInt(2042.88) x
        ' CInt(2298.24) = 2043 x 2298.
        If (m_Screen_No = 1) Then
            If (m_GameTime >= StartTime) And (m_GameTime <= EndTime) Then
                Dim PX As Integer
                Dim PY As Integer
                Dim DX As Integer
                Dim DY As Integer
                PX = CInt(640 - 2.5600000000000005 * (m_GameTime - StartTime))
                PY = CInt(360 - 2.8800000000000003 * (m_GameTime - StartTime))
                DX = CInt(5.120000000000001 * (m_GameTime - StartTime))
                DY = CInt(5.760000000000001 * (m_GameTime - StartTime))
                Using g As Graphics = Graphics.FromImage(CanvasWork)
                    g.DrawImage(PicBack6_0_1.Image, New Rectangle(New Point(PX, PY), New Size(DX, DY)), New Rectangle(New Point(0, 0), New Size(640, 720)), GraphicsUnit.Pixel)
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' For background 7, starts 50 zoom passes 100 frames apart, each lasting 400 frames, which
    ''' covers frames 1 to 5300. Four passes overlap from frame 301 to 5000. At frame 1050, for
    ''' example, the passes starting at 701, 801, 901 and 1001 are at steps 349, 249, 149 and 49.
    ''' The calls run from oldest to newest, so the smaller, newer passes land on top of the larger,
    ''' older ones.
    ''' </summary>
    Private Sub DrawBack7_0_0_Obj00(ByVal CanvasWork As Bitmap)

        If (m_Back_No = 7) Then
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, +1, 400)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 101, 500)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 201, 600)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 301, 700)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 401, 800)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 501, 900)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 601, 1000)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 701, 1100)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 801, 1200)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 901, 1300)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 1001, 1400)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 1101, 1500)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 1201, 1600)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 1301, 1700)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 1401, 1800)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 1501, 1900)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 1601, 2000)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 1701, 2100)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 1801, 2200)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 1901, 2300)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 2001, 2400)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 2101, 2500)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 2201, 2600)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 2301, 2700)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 2401, 2800)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 2501, 2900)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 2601, 3000)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 2701, 3100)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 2801, 3200)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 2901, 3300)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 3001, 3400)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 3101, 3500)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 3201, 3600)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 3301, 3700)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 3401, 3800)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 3501, 3900)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 3601, 4000)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 3701, 4100)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 3801, 4200)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 3901, 4300)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 4001, 4400)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 4101, 4500)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 4201, 4600)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 4301, 4700)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 4401, 4800)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 4501, 4900)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 4601, 5000)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 4701, 5100)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 4801, 5200)
            Ptn_DrawBack7_0_0_Obj00(CanvasWork, 4901, 5300)

        End If

    End Sub

    ''' <summary>
    ''' Draws the wide-layout side strips: one WG-wide strip at x 0 and another at WG + B270. Each
    ''' strip is taken from the same x range of the source, so the image is laid out in screen
    ''' coordinates. Each strip is stacked at Py - B480 and at Py using the source's top B480 rows.
    ''' While Py stays from 0 up to B480, which the wrap in MoveBack0_0_0 keeps, the two rows
    ''' together span 0 to B480.
    ''' </summary>
    Private Sub Display_Ptn_Back_Wide_0_0_0(ByVal CanvasWork As Bitmap, ByVal Img00 As Image)
        Using g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(Img00, New Rectangle(New Point(0, ch_Back0_0_0_Py - B480), New Size(WG, B480)), New Rectangle(New Point(0, 0), New Size(WG, B480)), GraphicsUnit.Pixel)
            g.DrawImage(Img00, New Rectangle(New Point(WG + B270, ch_Back0_0_0_Py - B480), New Size(WG, B480)), New Rectangle(New Point(WG + B270, 0), New Size(WG, B480)), GraphicsUnit.Pixel)
            g.DrawImage(Img00, New Rectangle(New Point(0, ch_Back0_0_0_Py), New Size(WG, B480)), New Rectangle(New Point(0, 0), New Size(WG, B480)), GraphicsUnit.Pixel)
            g.DrawImage(Img00, New Rectangle(New Point(WG + B270, ch_Back0_0_0_Py), New Size(WG, B480)), New Rectangle(New Point(WG + B270, 0), New Size(WG, B480)), GraphicsUnit.Pixel)
        End Using
    End Sub

    ''' <summary>
    ''' Runs only in the wide layout (m_Screen_No 1). Unlike DisplayBack0_0_0, background 0 draws no
    ''' strips here. Backgrounds 7 and 8 share PicBack_Wide_6_0_0.
    ''' </summary>
    Private Sub DisplayBack_Wide_0_0_0(ByVal CanvasWork As Bitmap)
        If (m_Screen_No = 1) Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            If (m_Back_On = 1) Then
                If (m_Back_No = 1) Then
                    Display_Ptn_Back_Wide_0_0_0(CanvasWork, PicBack_Wide_0_0_0.Image)
                End If
                If (m_Back_No = 2) Then
                    Display_Ptn_Back_Wide_0_0_0(CanvasWork, PicBack_Wide_1_0_0.Image)
                End If
                If (m_Back_No = 3) Then
                    Display_Ptn_Back_Wide_0_0_0(CanvasWork, PicBack_Wide_2_0_0.Image)
                End If
                If (m_Back_No = 4) Then
                    Display_Ptn_Back_Wide_0_0_0(CanvasWork, PicBack_Wide_3_0_0.Image)
                End If
                If (m_Back_No = 5) Then
                    Display_Ptn_Back_Wide_0_0_0(CanvasWork, PicBack_Wide_4_0_0.Image)
                End If
                If (m_Back_No = 6) Then
                    Display_Ptn_Back_Wide_0_0_0(CanvasWork, PicBack_Wide_5_0_0.Image)
                End If
                If (m_Back_No = 7) Then
                    Display_Ptn_Back_Wide_0_0_0(CanvasWork, PicBack_Wide_6_0_0.Image)
                End If
                If (m_Back_No = 8) Then
                    Display_Ptn_Back_Wide_0_0_0(CanvasWork, PicBack_Wide_6_0_0.Image)
                End If
            Else
                ' With the background off, black fills cover x 0 to 320 and x 960 to 1280 at full
                ' B480 height.
                g.FillRectangle(Brushes.Black, 0, 0, 320, B480)
                g.FillRectangle(Brushes.Black, 960, 0, 320, B480)
            End If
            ' g is created on every call but drawn with only in the off branch. It is disposed
            ' here because it is not in a Using block.
            g.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Draws one 200-frame credits slot, with r = m_GameTime - StartTime running 1 to 200. ImageCg1
    ''' spins in, holds, then slides away to uncover ImageCg2, which later spins out.
    ''' </summary>
    Private Sub DisplayCdCg1_1_1(ByVal CanvasWork As Bitmap,
                                 ByVal ImageCg1 As Image,
                                 ByVal ImageCg2 As Image,
                                 ByVal StartTime As Integer,
                                 ByVal M_St As Integer)

        ' Cg2 is drawn first so that the later Cg1 draws cover it. It stays still at (WG + 50,
        ' 90), 540 x 540, from r 37 to 164, and comes into view as Cg1 slides off after r 50.
        If (m_GameTime >= (StartTime + 37)) And (m_GameTime <= (StartTime + 164)) Then
            Using g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(ImageCg2, WG + 50, 90, 540, 540)
            End Using
        End If
        ' Spin-out over k = r - 164, running 0 to 36. The image turns -10k degrees about (640,
        ' 360) and shrinks to 540 - 15k, offset by 7.5k so the shrink stays centred on (WG + 320,
        ' 360). At r 200 it has turned -360 degrees and reached 0 x 0. At r 164 both this branch
        ' and the still draw above paint Cg2 at the same place and size, with no turn.
        If (m_GameTime >= (StartTime + 164)) And (m_GameTime <= (StartTime + 200)) Then
            Using trans As New Drawing2D.Matrix()
                trans.RotateAt(-10 * (m_GameTime - (StartTime + 164)), New Point(640, 360)) ' 座標は適宜代入する。
                Using g As Graphics = Graphics.FromImage(CanvasWork)
                    ' The rotation is set on a Graphics created only for this draw, so it does not
                    ' carry over to other draws on the canvas.
                    g.Transform = trans
                    g.DrawImage(ImageCg2,
                    CInt(WG + 50 + 7.5 * (m_GameTime - (StartTime + 164))), CInt(90 + 7.5 * (m_GameTime - (StartTime + 164))),
                    540 - 15 * (m_GameTime - (StartTime + 164)), 540 - 15 * (m_GameTime - (StartTime + 164)))
                End Using
            End Using
        End If
        ' Spin-in over k = r - 1, running 0 to 35. The image turns +10k degrees about (640, 360)
        ' at size 15k, centred on (640, 360). At r 36 it is 525 x 525 at 350 degrees, and on r 37
        ' it switches to the still 540 x 540 draw.
        If (m_GameTime >= (StartTime + 1)) And (m_GameTime <= (StartTime + 36)) Then
            Using trans As New Drawing2D.Matrix()
                trans.RotateAt(10 * (m_GameTime - (StartTime + 1)), New Point(640, 360)) ' 座標は適宜代入する。
                Using g As Graphics = Graphics.FromImage(CanvasWork)
                    g.Transform = trans
                    g.DrawImage(ImageCg1,
                    CInt(640 - 7.5 * (m_GameTime - (StartTime + 1))), CInt(360 - 7.5 * (m_GameTime - (StartTime + 1))),
                    15 * (m_GameTime - (StartTime + 1)), 15 * (m_GameTime - (StartTime + 1)))
                End Using
            End Using
        End If
        ' Cg1 holds still over Cg2 from r 37 to 50 before the slide moves it away.
        If (m_GameTime >= (StartTime + 37)) And (m_GameTime <= (StartTime + 50)) Then
            Using g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(ImageCg1, WG + 50, 90, 540, 540)
            End Using
        End If
        ' Slide over j = r - 51, running 0 to 19. M_St 0 moves Cg1 left and 2 moves it right by 70
        ' pixels a frame. M_St 1 moves it up and 3 moves it down by 50. By r 70 it has moved 1330
        ' or 950 pixels. Any other M_St skips Cg1 here, so only Cg2 shows.
        If (m_GameTime >= (StartTime + 51)) And (m_GameTime <= (StartTime + 70)) Then
            If (M_St = 0) Then
                Using g As Graphics = Graphics.FromImage(CanvasWork)
                    g.DrawImage(ImageCg1, WG + 50 - 70 * (m_GameTime - (StartTime + 51)), 90, 540, 540)
                End Using
            End If
            If (M_St = 1) Then
                Using g As Graphics = Graphics.FromImage(CanvasWork)
                    g.DrawImage(ImageCg1, WG + 50, 90 - 50 * (m_GameTime - (StartTime + 51)), 540, 540)
                End Using
            End If
            If (M_St = 2) Then
                Using g As Graphics = Graphics.FromImage(CanvasWork)
                    g.DrawImage(ImageCg1, WG + 50 + 70 * (m_GameTime - (StartTime + 51)), 90, 540, 540)
                End Using
            End If
            If (M_St = 3) Then
                Using g As Graphics = Graphics.FromImage(CanvasWork)
                    g.DrawImage(ImageCg1, WG + 50, 90 + 50 * (m_GameTime - (StartTime + 51)), 540, 540)
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the ending sequence for background 8 in 200-frame slots. Title text shows from 1001 to
    ''' 1200, eight picture slots run from 1201 to 2800, and end text shows from 2801 to 3000. Each
    ''' StartTime is one less than its slot's first frame, so r runs 1 to 200. M_St cycles 0 to 3,
    ''' so the slides go left, up, right and down in turn.
    ''' </summary>
    Private Sub DisplayText_CdCg01(ByVal CanvasWork As Bitmap)
        If (m_Back_No = 8) Then
            If (m_GameTime >= 1001) And (m_GameTime <= 1200) Then
                Draw_Text_2dCg1_1_1(CanvasWork, PicText_CdCg00.Image, 1000)
            End If
            If (m_GameTime >= 1201) And (m_GameTime <= 1400) Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg00.Image, PicCdCg03.Image, 1200, 0)
            End If
            If (m_GameTime >= 1401) And (m_GameTime <= 1600) Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg02.Image, PicCdCg01.Image, 1400, 1)
            End If
            If (m_GameTime >= 1601) And (m_GameTime <= 1800) Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg04.Image, PicCdCg07.Image, 1600, 2)
            End If
            If (m_GameTime >= 1801) And (m_GameTime <= 2000) Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg06.Image, PicCdCg05.Image, 1800, 3)
            End If
            If (m_GameTime >= 2001) And (m_GameTime <= 2200) Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg08.Image, PicCdCg11.Image, 2000, 0)
            End If
            If (m_GameTime >= 2201) And (m_GameTime <= 2400) Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg10.Image, PicCdCg09.Image, 2200, 1)
            End If
            If (m_GameTime >= 2401) And (m_GameTime <= 2600) Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg12.Image, PicCdCg15.Image, 2400, 2)
            End If
            If (m_GameTime >= 2601) And (m_GameTime <= 2800) Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg14.Image, PicCdCg13.Image, 2600, 3)
            End If
            If (m_GameTime >= 2801) And (m_GameTime <= 3000) Then
                Draw_Text_2dCg1_1_1(CanvasWork, PicText_EndCd00.Image, 2800)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows a 360 x 800 layer, centred within B270 by B480 and then shifted by (WG + 200, 200).
    ''' Over frames 201 to 400 it slides in from 600 pixels right at 3 pixels a frame. It holds from
    ''' 401 to 1200, then slides left at 3 pixels a frame until 1600, ending 1197 pixels left of its
    ''' rest position. Nothing is drawn outside 201 to 1600.
    ''' </summary>
    Private Sub DisplayPtnLayerImage1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        Dim g As Graphics = Graphics.FromImage(CanvasWork)
        If (m_GameTime >= 201) And (m_GameTime <= 400) Then
            ' At frame 400 the layer is still 3 pixels right of rest, so it snaps the last 3
            ' pixels on 401. (B270 - 360) / 2 uses floating division before CInt, so if B270 - 360
            ' is odd the half pixel rounds to the even integer.
            g.DrawImage(Img, New Rectangle(New Point(CInt((B270 - 360) / 2 + WG + 200 + 600 - 3 * (m_GameTime - 201)), CInt((B480 - 800) / 2 + 200)), New Size(360, 800)), New Rectangle(New Point(0, 0), New Size(360, 800)), GraphicsUnit.Pixel)
        End If

        If (m_GameTime >= 401) And (m_GameTime <= 1200) Then
            g.DrawImage(Img, New Rectangle(New Point(CInt((B270 - 360) / 2 + WG + 200), CInt((B480 - 800) / 2 + 200)), New Size(360, 800)), New Rectangle(New Point(0, 0), New Size(360, 800)), GraphicsUnit.Pixel)
        End If

        If (m_GameTime >= 1201) And (m_GameTime <= 1600) Then
            g.DrawImage(Img, New Rectangle(New Point(CInt((B270 - 360) / 2 + WG + 200 - 3 * (m_GameTime - 1201)), CInt((B480 - 800) / 2 + 200)), New Size(360, 800)), New Rectangle(New Point(0, 0), New Size(360, 800)), GraphicsUnit.Pixel)
        End If

        g.Dispose()
    End Sub

End Class
