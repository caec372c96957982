' Draws and updates the player ship's destruction sequence, its flying debris, and the items that
' destroyed enemies drop, all through Form1 fields shared with the rest of the game loop.
' Draw_Jiki_BladeCircle1_1 renders the blades and burst and is also what advances
' ch_Jiki1_1_BonBon_Cnt. MoveJiki1_1_Bakuhatuen1_1_0 reads that counter and spawns debris only
' while it is between 10 and 40 and the player is marked Active 2 or more. MoveItem1_1 spawns
' items on the exact frame an enemy's explosion counter reads 18, steers them toward the player,
' and awards score on contact. Unused or finished slots are parked at far-off sentinel coordinates
' instead of being removed.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Paints every active fragment in the 65 × (ch_Jiki1_1_Shot1_1_MAX+1) × 8 shot table, but only
    ''' while m_Teki_Bakuen_On is 1. The third index n03 selects the frame: it picks the
    ''' 8-pixel-wide source cell starting at x = 8 * n03 in PicHahenen_0_7, so n03 = 3 reads source
    ''' columns 24..31. Each cell is drawn at 8×8 and centred on the stored point, which is why 4 is
    ''' subtracted from both coordinates.
    ''' </summary>
    Private Sub Display_Jiki1_1_Stb1_1_Shot1_1(ByVal CanvasWork As Bitmap)

        If m_Teki_Bakuen_On = 1 Then

            Dim n01 As Integer

            For n01 = 0 To 64
                Dim n02 As Integer
                For n02 = 0 To ch_Jiki1_1_Shot1_1_MAX
                    Dim n03 As Integer
                    For n03 = 0 To 7
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Active(n01, n02, n03) = 1 Then

                            ' A Graphics is opened and disposed for each fragment. The Using block
                            ' disposes it even if DrawImage throws.
                            Using g As Graphics = Graphics.FromImage(CanvasWork)
                                g.DrawImage(PicHahenen_0_7.Image, New Rectangle(New Point(ch_Jiki1_1_Stb1_1_Shot1_1_Px(n01, n02, n03) - 4, ch_Jiki1_1_Stb1_1_Shot1_1_Py(n01, n02, n03) - 4), New Size(8, 8)), New Rectangle(New Point(8 * n03, 0), New Size(8, 8)), GraphicsUnit.Pixel)
                            End Using

                        End If
                    Next
                Next
            Next

        End If

    End Sub


    ''' <summary>
    ''' Runs once per frame during the player's destruction while m_Muteki_Mode is 0. It first draws
    ''' two counter-rotating blades, then advances ch_Jiki1_1_BonBon_Cnt and draws the growing and
    ''' shrinking burst. It takes a life at count 20 and clears the sequence at count 200. Because
    ''' the blades are drawn before the increment, they see counts 0..47 while the burst sees counts
    ''' 1..20.
    ''' </summary>
    Private Sub Draw_Jiki_BladeCircle1_1(ByVal CanvasWork As Bitmap)

        If m_Muteki_Mode = 0 Then
            If m_Jiki_BladeCircle = 1 Then
                If ch_Jiki1_1_BonBon > 0 Then

                    If ch_Jiki1_1_BonBon_Cnt >= 0 And ch_Jiki1_1_BonBon_Cnt <= 27 Then
                        If m_Jiki_No >= 1 Then
                            If m_Back_No = 2 Or m_Back_No = 4 Then
                                ' Blade one turns -20 degrees per count about the ship centre
                                ' (Px+25, Py+25). Its -90 start points it opposite blade two,
                                ' which turns +20 per count from +90. Blade one appears only on
                                ' backgrounds 2 and 4; blade two appears on any background
                                ' numbered 1 or above.
                                Dim D70_m1 As Drawing2D.Matrix = New Drawing2D.Matrix
                                D70_m1.RotateAt(-90 - 20 * ch_Jiki1_1_BonBon_Cnt, New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                                Dim D70_g As Graphics = Graphics.FromImage(CanvasWork)
                                D70_g.Transform = D70_m1
                                ' The 40×160 image spans Px+5..Px+45 across and Py-140..Py+20
                                ' down. Before rotation it therefore stands upright above the
                                ' ship, with its base just above the pivot.
                                D70_g.DrawImage(PicJiki1_1_Kou1_1_1.Image, ch_Jiki1_1_Px + 5, ch_Jiki1_1_Py - 140, 40, 160)
                                ' The Graphics and Matrix are not in Using blocks, so they must be
                                ' disposed here. Each blade builds its own pair, so the two
                                ' rotations never combine.
                                D70_g.Dispose()
                                D70_m1.Dispose()
                            End If
                            If m_Back_No >= 1 Then
                                Dim D70_m2 As Drawing2D.Matrix = New Drawing2D.Matrix
                                D70_m2.RotateAt(90 + 20 * ch_Jiki1_1_BonBon_Cnt, New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                                Dim D70_g As Graphics = Graphics.FromImage(CanvasWork)
                                D70_g.Transform = D70_m2
                                D70_g.DrawImage(PicJiki1_1_Kou1_1_1.Image, ch_Jiki1_1_Px + 5, ch_Jiki1_1_Py - 140, 40, 160)
                                D70_g.Dispose()
                                D70_m2.Dispose()
                            End If
                        End If
                    End If
                    ' Counts 28..47 shrink the blade. With k = count - 28, the width loses 2k and
                    ' the height loses 8k, while the left edge moves right by k and the top moves
                    ' down by 8k. This keeps the blade centred on Px+25 with its bottom fixed at
                    ' Py+20. At count 47, k = 19 gives a 2×8 sliver at (Px+24, Py+12). Count 48
                    ' would give zero width, and the range ends at 47.
                    If ch_Jiki1_1_BonBon_Cnt >= 28 And ch_Jiki1_1_BonBon_Cnt <= 47 Then
                        If m_Jiki_No >= 1 Then
                            If m_Back_No = 2 Or m_Back_No = 4 Then
                                Dim D70_m1 As Drawing2D.Matrix = New Drawing2D.Matrix
                                D70_m1.RotateAt(-90 - 20 * ch_Jiki1_1_BonBon_Cnt, New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                                Dim D70_g As Graphics = Graphics.FromImage(CanvasWork)
                                D70_g.Transform = D70_m1
                                D70_g.DrawImage(PicJiki1_1_Kou1_1_1.Image, ch_Jiki1_1_Px + 5 + (ch_Jiki1_1_BonBon_Cnt - 28), ch_Jiki1_1_Py - 140 + 8 * (ch_Jiki1_1_BonBon_Cnt - 28), 40 - 2 * (ch_Jiki1_1_BonBon_Cnt - 28), 160 - 8 * (ch_Jiki1_1_BonBon_Cnt - 28))
                                D70_g.Dispose()
                                D70_m1.Dispose()
                            End If
                            If m_Back_No >= 1 Then
                                Dim D70_m2 As Drawing2D.Matrix = New Drawing2D.Matrix
                                D70_m2.RotateAt(90 + 20 * ch_Jiki1_1_BonBon_Cnt, New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                                Dim D70_g As Graphics = Graphics.FromImage(CanvasWork)
                                D70_g.Transform = D70_m2
                                D70_g.DrawImage(PicJiki1_1_Kou1_1_1.Image, ch_Jiki1_1_Px + 5 + (ch_Jiki1_1_BonBon_Cnt - 28), ch_Jiki1_1_Py - 140 + 8 * (ch_Jiki1_1_BonBon_Cnt - 28), 40 - 2 * (ch_Jiki1_1_BonBon_Cnt - 28), 160 - 8 * (ch_Jiki1_1_BonBon_Cnt - 28))
                                D70_g.Dispose()
                                D70_m2.Dispose()
                            End If
                        End If
                    End If

                End If
            End If
        End If

        ' The burst half does not check m_Jiki_BladeCircle, so it plays whether or not the blades
        ' are enabled.
        If m_Muteki_Mode = 0 Then
            If ch_Jiki1_1_BonBon > 0 Then

                ' The counter advances only while it is 0..200. When it reaches 200 it is reset
                ' further down in the same call, so a sequence runs through counts 1..200. A
                ' negative count would never advance.
                If ch_Jiki1_1_BonBon_Cnt >= 0 And ch_Jiki1_1_BonBon_Cnt <= 200 Then
                    ch_Jiki1_1_BonBon_Cnt += 1
                End If
                ' Growing burst centred on (Px+30, Py+30): the size is 32*(count-1), and the
                ' corner is pulled back by half of that. Count 1 draws at size 0; count 10 draws
                ' at 288×288 with its corner at Px-114.
                If ch_Jiki1_1_BonBon_Cnt >= 1 And ch_Jiki1_1_BonBon_Cnt <= 10 Then
                    Using g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicZsBon_h14.Image, ch_Jiki1_1_Px + 30 - 16 * (ch_Jiki1_1_BonBon_Cnt - 1), ch_Jiki1_1_Py + 30 - 16 * (ch_Jiki1_1_BonBon_Cnt - 1), 32 * (ch_Jiki1_1_BonBon_Cnt - 1), 32 * (ch_Jiki1_1_BonBon_Cnt - 1))
                    End Using
                End If
                ' Shrinking burst: count 11 starts at 320×320 with its corner at Px-130, and each
                ' count removes 32. Count 20 draws 32×32 at Px+14, still centred on Px+30.
                If ch_Jiki1_1_BonBon_Cnt >= 11 And ch_Jiki1_1_BonBon_Cnt <= 20 Then
                    Using g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicZsBon_h14.Image, ch_Jiki1_1_Px + 30 - 160 + 16 * (ch_Jiki1_1_BonBon_Cnt - 11), ch_Jiki1_1_Py + 30 - 160 + 16 * (ch_Jiki1_1_BonBon_Cnt - 11), 320 - 32 * (ch_Jiki1_1_BonBon_Cnt - 11), 320 - 32 * (ch_Jiki1_1_BonBon_Cnt - 11))
                    End Using
                End If
                ' The counter only rises within a sequence, so count 20 occurs once and exactly
                ' one life is taken per death. When lives reach 0, Active becomes 2, which lets
                ' the debris spawner run, and the game-over counter restarts.
                If ch_Jiki1_1_BonBon_Cnt = 20 Then
                    m_Jiki_Suu -= 1
                    If m_Jiki_Suu = 0 Then
                        ch_Jiki1_1_Active = 2
                        ch_GameOver_Scnt = 0
                    End If
                End If
                ' Clearing both fields ends the sequence. Until then, counts 21..199 draw nothing
                ' here but keep advancing the counter that the debris spawner's 10..40 window
                ' reads.
                If ch_Jiki1_1_BonBon_Cnt >= 200 Then
                    ch_Jiki1_1_BonBon_Cnt = 0
                    ch_Jiki1_1_BonBon = 0
                End If

            End If
        End If

    End Sub


    ''' <summary>
    ''' Parks all 65 debris slots at (-2550, -3550), outside the bounds that the move routine tests.
    ''' It also zeroes their velocities and marks every slot free.
    ''' </summary>
    Private Sub InitJiki1_1_Bakuhatuen1_1_0()
        For n01 As Integer = 0 To 64
            ch_Jiki1_1_Bakuhatuen1_1_0_x(n01) = -2550
            ch_Jiki1_1_Bakuhatuen1_1_0_y(n01) = -3550
            ch_Jiki1_1_Bakuhatuen1_1_0_dx(n01) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_dy(n01) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_active(n01) = 0
        Next
        ch_Jiki1_1_Bakuhatuen1_1_0_cnt = 0
    End Sub

    ''' <summary>
    ''' Spawns and moves the player's death debris. While ch_Jiki1_1_BonBon_Cnt is 10..40 and
    ''' ch_Jiki1_1_Active is 2 or more, every free slot is refilled each frame. A fragment that
    ''' leaves the field is therefore replaced on the next pass for as long as that window lasts.
    ''' </summary>
    Private Sub MoveJiki1_1_Bakuhatuen1_1_0()
        For n01 As Integer = 0 To 64

            If ch_Jiki1_1_BonBon_Cnt >= 10 And ch_Jiki1_1_BonBon_Cnt <= 40 Then
                If ch_Jiki1_1_Bakuhatuen1_1_0_active(n01) = 0 And ch_Jiki1_1_Active >= 2 Then
                    ch_Jiki1_1_Bakuhatuen1_1_0_x(n01) = ch_Jiki1_1_Px + 25
                    ch_Jiki1_1_Bakuhatuen1_1_0_y(n01) = ch_Jiki1_1_Py + 30
                    ' Subtracting two 0..63 draws gives a triangle-shaped spread centred on zero,
                    ' and the extra -1 shifts it to -64..62 per axis. All fragments start from
                    ' (Px+25, Py+30), so they burst outward in random directions at random speeds.
                    ch_Jiki1_1_Bakuhatuen1_1_0_dx(n01) = Rnd.Next(64) - Rnd.Next(64) - 1  '爆発弾1
                    ch_Jiki1_1_Bakuhatuen1_1_0_dy(n01) = Rnd.Next(64) - Rnd.Next(64) - 1  '爆発弾1
                    ch_Jiki1_1_Bakuhatuen1_1_0_active(n01) = 1
                End If
            End If

            Dim D04sx As Integer
            Dim D04sy As Integer
            Dim D04dx As Integer
            Dim D04dy As Integer
            If ch_Jiki1_1_Bakuhatuen1_1_0_active(n01) = 1 Then
                ' Each step adds the velocity plus a jitter of -19..19 (the difference of two
                ' 0..19 draws), so fragments wobble along their paths.
                ch_Jiki1_1_Bakuhatuen1_1_0_x(n01) += ch_Jiki1_1_Bakuhatuen1_1_0_dx(n01) + Rnd.Next(20) - Rnd.Next(20)
                ch_Jiki1_1_Bakuhatuen1_1_0_y(n01) += ch_Jiki1_1_Bakuhatuen1_1_0_dy(n01) + Rnd.Next(20) - Rnd.Next(20)
                ' A zero velocity is replaced only after the move. Such a fragment drifts by
                ' jitter alone on that step and afterwards heads left (dx = -10) or up (dy = -20)
                ' instead of hovering in place.
                If ch_Jiki1_1_Bakuhatuen1_1_0_dx(n01) = 0 Then ch_Jiki1_1_Bakuhatuen1_1_0_dx(n01) = -10
                If ch_Jiki1_1_Bakuhatuen1_1_0_dy(n01) = 0 Then ch_Jiki1_1_Bakuhatuen1_1_0_dy(n01) = -20
                ' The bounds sit 130 pixels beyond the horizontal field width B270 + 2*WG and
                ' beyond x = 0. Vertically they sit 100 pixels above the top and below B480.
                ' Crossing them parks the slot at the sentinel and frees it for the next spawn.
                If ch_Jiki1_1_Bakuhatuen1_1_0_x(n01) <= -130 Or ch_Jiki1_1_Bakuhatuen1_1_0_x(n01) >= B270 + WG * 2 + 130 Or ch_Jiki1_1_Bakuhatuen1_1_0_y(n01) <= -100 Or ch_Jiki1_1_Bakuhatuen1_1_0_y(n01) >= B480 + 100 Then
                    ch_Jiki1_1_Bakuhatuen1_1_0_x(n01) = -2550
                    ch_Jiki1_1_Bakuhatuen1_1_0_y(n01) = -3550
                    ch_Jiki1_1_Bakuhatuen1_1_0_active(n01) = 0
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Draws each active fragment whose ch_Jiki1_1_Bakuhatuen1_1_0_bonbon flag is 0, on backgrounds
    ''' 1 and up. The slot index fixes its look, scaling an 80×80 source cell. Slots 0..15 use the
    ''' cell at x 80 at 20×20; slots 16..31 use the cell at 160 at 40×40. Slots 32..47 use the cell
    ''' at 240 at 60×60, and slots 48..64 use the cell at 400 at 80×80.
    ''' </summary>
    Private Sub DrawJiki1_1_Bakuhatuen1_1_0(ByVal CanvasWork As Bitmap)
        For n01 As Integer = 0 To 64

            If ch_Jiki1_1_Bakuhatuen1_1_0_active(n01) = 1 Then
                If ch_Jiki1_1_Bakuhatuen1_1_0_bonbon(n01) = 0 Then
                    If m_Back_No >= 1 Then
                        ' In every branch the subtracted offset is half the drawn size, so the
                        ' stored point is the sprite's centre.
                        If n01 >= 0 And n01 <= 15 Then
                            Using g As Graphics = Graphics.FromImage(CanvasWork)
                                g.DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(n01) - 10, ch_Jiki1_1_Bakuhatuen1_1_0_y(n01) - 10), New Size(20, 20)), New Rectangle(New Point(80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End Using
                        End If
                        If n01 >= 16 And n01 <= 31 Then
                            Using g As Graphics = Graphics.FromImage(CanvasWork)
                                g.DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(n01) - 20, ch_Jiki1_1_Bakuhatuen1_1_0_y(n01) - 20), New Size(40, 40)), New Rectangle(New Point(160, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End Using
                        End If
                        If n01 >= 32 And n01 <= 47 Then
                            Using g As Graphics = Graphics.FromImage(CanvasWork)
                                g.DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(n01) - 30, ch_Jiki1_1_Bakuhatuen1_1_0_y(n01) - 30), New Size(60, 60)), New Rectangle(New Point(240, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End Using
                        End If
                        If n01 >= 48 And n01 <= 64 Then
                            Using g As Graphics = Graphics.FromImage(CanvasWork)
                                g.DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(n01) - 40, ch_Jiki1_1_Bakuhatuen1_1_0_y(n01) - 40), New Size(80, 80)), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End Using
                        End If
                        If n01 >= 65 And n01 <= 79 Then
                            Using g As Graphics = Graphics.FromImage(CanvasWork)
                                g.DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(n01) - 10, ch_Jiki1_1_Bakuhatuen1_1_0_y(n01) - 10), New Size(20, 20)), New Rectangle(New Point(80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End Using
                        End If
                        If n01 >= 80 And n01 <= 96 Then
                            Using g As Graphics = Graphics.FromImage(CanvasWork)
                                g.DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(n01) - 20, ch_Jiki1_1_Bakuhatuen1_1_0_y(n01) - 20), New Size(40, 40)), New Rectangle(New Point(160, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End Using
                        End If
                        If n01 >= 98 And n01 <= 109 Then
                            Using g As Graphics = Graphics.FromImage(CanvasWork)
                                g.DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(n01) - 30, ch_Jiki1_1_Bakuhatuen1_1_0_y(n01) - 30), New Size(60, 60)), New Rectangle(New Point(240, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End Using
                        End If
                        If n01 >= 110 And n01 <= ch_Teki1_1_54_Bakuhatuen1_1_0_MAX Then
                            Using g As Graphics = Graphics.FromImage(CanvasWork)
                                g.DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(n01) - 40, ch_Jiki1_1_Bakuhatuen1_1_0_y(n01) - 40), New Size(80, 80)), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End Using
                        End If

                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Clears all 65 × 9 item slots. Coordinates go to the parking point (-5550, 5550), and
    ''' velocities, timers and direction go to 0. Both state flags are set to 0 so MoveItem1_1 can
    ''' spawn into every slot. The speed bonus earned from collected items is reset as well.
    ''' </summary>
    Private Sub InitItem1_1()
        For n01 As Integer = 0 To 64
            For n02 As Integer = 0 To 8
                ch_Item1_1_x(n01, n02) = -5550
                ch_Item1_1_y(n01, n02) = 5550
                ch_Item1_1_dx(n01, n02) = 0
                ch_Item1_1_dy(n01, n02) = 0
                ch_Item1_1_cnt1_1(n01, n02) = 0
                ch_Item1_1_cn1_1(n01, n02) = 0
                ch_Item1_1_drt1_1(n01, n02) = 0
                ch_Item1_1_dr1_1(n01, n02) = 0
                ch_Item1_1_acnt(n01, n02) = 0
                ch_Item1_1_acn(n01, n02) = 0
                ch_Item1_1_Active(n01, n02) = 0
                ch_Item1_1_Active2(n01, n02) = 0
            Next
        Next
        ch_Item1_1_Jiki1_1_Speed = 0
    End Sub

    ''' <summary>
    ''' Per frame, for each enemy n01 and item slot n02, this routine spawns items, steers active
    ''' ones, runs the pickup animation and scoring, and tests for player contact and for leaving
    ''' the field. Active = 1 marks a flying item. Active2 is 0 before contact, 1 while being
    ''' collected and 2 once collected.
    ''' </summary>
    Private Sub MoveItem1_1()

        For n01 As Integer = 0 To 64
            For n02 As Integer = 0 To 8

                ' Spawning requires m_Itemu_On to be 1. The background number sets how many items
                ' one enemy drops: one (slot 0) on background 1, seven (slots 0..6) on 2, and nine
                ' (slots 0..8) on 3 through 8. Items spawn only into slots whose Active is 0, and
                ' only on a frame when that enemy's explosion counter equals 18.
                If m_Itemu_On = 1 Then
                    If m_Back_No = 1 Then
                        If n02 = 0 Then
                            If ch_Item1_1_Active(n01, n02) = 0 And ch_Teki1_1_BonBon_Cnt(n01) = 18 Then
                                ch_Item1_1_x(n01, n02) = ch_Teki1_1_Px(n01) + 15
                                ch_Item1_1_y(n01, n02) = ch_Teki1_1_Py(n01) + 15
                                ch_Item1_1_dx(n01, n02) = 0
                                ch_Item1_1_dy(n01, n02) = 0
                                ch_Item1_1_cnt1_1(n01, n02) = 0
                                ch_Item1_1_cn1_1(n01, n02) = 0
                                ch_Item1_1_drt1_1(n01, n02) = 0
                                ' The starting direction PI/2 points straight down the screen. It
                                ' is replaced in this same pass, because the steering block below
                                ' runs with drt1_1 = 1 before any movement happens.
                                ch_Item1_1_dr1_1(n01, n02) = PI / 2
                                ch_Item1_1_acnt(n01, n02) = 0
                                ch_Item1_1_acn(n01, n02) = 0
                                ch_Item1_1_Active2(n01, n02) = 0
                                ch_Item1_1_Active(n01, n02) = 1
                            End If
                        End If
                    End If
                    If m_Back_No = 2 Then
                        If n02 >= 0 And n02 <= 6 Then
                            If ch_Item1_1_Active(n01, n02) = 0 And ch_Teki1_1_BonBon_Cnt(n01) = 18 Then
                                ' On background 2, the spawn x is shifted by
                                ' ch_Back1_0_0_Obj00_Rt1_2: added for enemies 0..9 and 20..24,
                                ' subtracted for 10..19 and 25..29, and not applied for 30..56.
                                ' Example: enemy 12 at Px 100 with a shift of 40 drops its items
                                ' at x 75.
                                If n01 >= 0 And n01 <= 4 Or n01 >= 20 And n01 <= 24 Then
                                    ch_Item1_1_x(n01, n02) = ch_Teki1_1_Px(n01) + 15 + ch_Back1_0_0_Obj00_Rt1_2
                                    ch_Item1_1_y(n01, n02) = ch_Teki1_1_Py(n01) + 15
                                End If
                                If n01 >= 5 And n01 <= 9 Then
                                    ch_Item1_1_x(n01, n02) = ch_Teki1_1_Px(n01) + 15 + ch_Back1_0_0_Obj00_Rt1_2
                                    ch_Item1_1_y(n01, n02) = ch_Teki1_1_Py(n01) + 15
                                End If
                                If n01 >= 10 And n01 <= 14 Or n01 >= 25 And n01 <= 29 Then
                                    ch_Item1_1_x(n01, n02) = ch_Teki1_1_Px(n01) + 15 - ch_Back1_0_0_Obj00_Rt1_2
                                    ch_Item1_1_y(n01, n02) = ch_Teki1_1_Py(n01) + 15
                                End If
                                If n01 >= 15 And n01 <= 19 Then
                                    ch_Item1_1_x(n01, n02) = ch_Teki1_1_Px(n01) + 15 - ch_Back1_0_0_Obj00_Rt1_2
                                    ch_Item1_1_y(n01, n02) = ch_Teki1_1_Py(n01) + 15
                                End If
                                If n01 >= 30 And n01 <= 56 Then
                                    ch_Item1_1_x(n01, n02) = ch_Teki1_1_Px(n01) + 15
                                    ch_Item1_1_y(n01, n02) = ch_Teki1_1_Py(n01) + 15
                                End If
                                ch_Item1_1_dx(n01, n02) = 0
                                ch_Item1_1_dy(n01, n02) = 0
                                ch_Item1_1_cnt1_1(n01, n02) = 0
                                ch_Item1_1_cn1_1(n01, n02) = 0
                                ch_Item1_1_drt1_1(n01, n02) = 0
                                ch_Item1_1_dr1_1(n01, n02) = PI / 2
                                ch_Item1_1_acnt(n01, n02) = 0
                                ch_Item1_1_acn(n01, n02) = 0
                                ch_Item1_1_Active2(n01, n02) = 0
                                ch_Item1_1_Active(n01, n02) = 1
                            End If
                        End If
                    End If
                    If m_Back_No = 3 Then
                        If n02 >= 0 And n02 <= 8 Then
                            If ch_Item1_1_Active(n01, n02) = 0 And ch_Teki1_1_BonBon_Cnt(n01) = 18 Then
                                ' Background 3 splits the enemies differently. Enemies 10..19 add
                                ' the shift, 20..29 subtract it, and 0..9 and 30..56 take the
                                ' unshifted point.
                                If n01 >= 10 And n01 <= 19 Then
                                    ch_Item1_1_x(n01, n02) = ch_Teki1_1_Px(n01) + 15 + ch_Back1_0_0_Obj00_Rt1_2
                                    ch_Item1_1_y(n01, n02) = ch_Teki1_1_Py(n01) + 15
                                End If
                                If n01 >= 20 And n01 <= 29 Then
                                    ch_Item1_1_x(n01, n02) = ch_Teki1_1_Px(n01) + 15 - ch_Back1_0_0_Obj00_Rt1_2
                                    ch_Item1_1_y(n01, n02) = ch_Teki1_1_Py(n01) + 15
                                End If
                                If n01 >= 0 And n01 <= 9 Or n01 >= 30 And n01 <= 56 Then
                                    ch_Item1_1_x(n01, n02) = ch_Teki1_1_Px(n01) + 15
                                    ch_Item1_1_y(n01, n02) = ch_Teki1_1_Py(n01) + 15
                                End If
                                ch_Item1_1_dx(n01, n02) = 0
                                ch_Item1_1_dy(n01, n02) = 0
                                ch_Item1_1_cnt1_1(n01, n02) = 0
                                ch_Item1_1_cn1_1(n01, n02) = 0
                                ch_Item1_1_drt1_1(n01, n02) = 0
                                ch_Item1_1_dr1_1(n01, n02) = PI / 2
                                ch_Item1_1_acnt(n01, n02) = 0
                                ch_Item1_1_acn(n01, n02) = 0
                                ch_Item1_1_Active2(n01, n02) = 0
                                ch_Item1_1_Active(n01, n02) = 1
                            End If
                        End If
                    End If
                    If m_Back_No >= 4 And m_Back_No <= 8 Then
                        If n02 >= 0 And n02 <= 8 Then
                            If ch_Item1_1_Active(n01, n02) = 0 And ch_Teki1_1_BonBon_Cnt(n01) = 18 Then
                                ' Backgrounds 4..8 always drop items at the enemy point plus 15 on
                                ' each axis.
                                ch_Item1_1_x(n01, n02) = ch_Teki1_1_Px(n01) + 15
                                ch_Item1_1_y(n01, n02) = ch_Teki1_1_Py(n01) + 15
                                ch_Item1_1_dx(n01, n02) = 0
                                ch_Item1_1_dy(n01, n02) = 0
                                ch_Item1_1_cnt1_1(n01, n02) = 0
                                ch_Item1_1_cn1_1(n01, n02) = 0
                                ch_Item1_1_drt1_1(n01, n02) = 0
                                ch_Item1_1_dr1_1(n01, n02) = PI / 2
                                ch_Item1_1_acnt(n01, n02) = 0
                                ch_Item1_1_acn(n01, n02) = 0
                                ch_Item1_1_Active2(n01, n02) = 0
                                ch_Item1_1_Active(n01, n02) = 1
                            End If
                        End If
                    End If
                End If

                ' drt1_1 runs a 120-frame steering cycle. Frames 1..15 fan the items out at speed
                ' 8, and frames 16..120 home straight in at speed 8 + m_Back_No. At 121 the
                ' counter wraps to 0, and the next pass starts a new fan.
                If ch_Item1_1_Active(n01, n02) = 1 Then
                    ch_Item1_1_drt1_1(n01, n02) += 1
                    ' Atan2 of (item minus player centre) points away from the player, so adding
                    ' PI aims at the centre (Px+25, Py+30). The extra 20 degrees per slot spreads
                    ' the fan. On background 2, the -PI/3 offset places slots 0..6 at -60..+60
                    ' degrees around the aim line. On backgrounds 3..8, the -4*PI/9 offset places
                    ' slots 0..8 at -80..+80 degrees. The aim is recomputed every frame, so the
                    ' fan follows the player as it moves.
                    If ch_Item1_1_drt1_1(n01, n02) >= 1 And ch_Item1_1_drt1_1(n01, n02) <= 15 Then
                        ch_Item1_1_dx(n01, n02) = 8
                        ch_Item1_1_dy(n01, n02) = 8
                        If m_Back_No = 1 Then
                            If n02 = 0 Then
                                ch_Item1_1_dr1_1(n01, n02) = 20 * n02 * PI / 180 + PI + Atan2(ch_Item1_1_y(n01, n02) - (ch_Jiki1_1_Py + 30), ch_Item1_1_x(n01, n02) - (ch_Jiki1_1_Px + 25))
                            End If
                        End If
                        If m_Back_No = 2 Then
                            If n02 >= 0 And n02 <= 6 Then
                                ch_Item1_1_dr1_1(n01, n02) = 20 * n02 * PI / 180 - PI / 3 + PI + Atan2(ch_Item1_1_y(n01, n02) - (ch_Jiki1_1_Py + 30), ch_Item1_1_x(n01, n02) - (ch_Jiki1_1_Px + 25))
                            End If
                        End If
                        If m_Back_No >= 3 And m_Back_No <= 8 Then
                            If n02 >= 0 And n02 <= 8 Then
                                ch_Item1_1_dr1_1(n01, n02) = 20 * n02 * PI / 180 - 4 * PI / 9 + PI + Atan2(ch_Item1_1_y(n01, n02) - (ch_Jiki1_1_Py + 30), ch_Item1_1_x(n01, n02) - (ch_Jiki1_1_Px + 25))
                            End If
                        End If
                    End If
                    If ch_Item1_1_drt1_1(n01, n02) >= 16 And ch_Item1_1_drt1_1(n01, n02) <= 120 Then
                        ' Homing speed grows with the background number; on background 3, for
                        ' example, items move 11 pixels per frame along the aim line.
                        ch_Item1_1_dx(n01, n02) = 8 + m_Back_No
                        ch_Item1_1_dy(n01, n02) = 8 + m_Back_No
                        ch_Item1_1_dr1_1(n01, n02) = PI + Atan2(ch_Item1_1_y(n01, n02) - (ch_Jiki1_1_Py + 30), ch_Item1_1_x(n01, n02) - (ch_Jiki1_1_Px + 25))
                    End If
                    If ch_Item1_1_drt1_1(n01, n02) >= 121 Then ch_Item1_1_drt1_1(n01, n02) = 0
                    ' dx and dy both hold the speed, so each step is speed × (cos, sin) of the
                    ' direction, rounded by CInt to whole pixels. Example: speed 8 at angle PI/4
                    ' gives about 5.66 on each axis, stored as +6.
                    ch_Item1_1_x(n01, n02) = CInt(ch_Item1_1_x(n01, n02) + ch_Item1_1_dx(n01, n02) * Cos(ch_Item1_1_dr1_1(n01, n02)))
                    ch_Item1_1_y(n01, n02) = CInt(ch_Item1_1_y(n01, n02) + ch_Item1_1_dy(n01, n02) * Sin(ch_Item1_1_dr1_1(n01, n02)))
                End If

                ' Collection animation: cnt1_1 counts from 1 to 20. Over counts 1..10, cn1_1
                ' climbs by 2 to 20; over counts 11..20, it drops by 4 to -20.
                If ch_Item1_1_Active2(n01, n02) = 1 Then
                    ch_Item1_1_dx(n01, n02) = 0
                    ch_Item1_1_dy(n01, n02) = 0
                    If ch_Item1_1_cnt1_1(n01, n02) >= 0 And ch_Item1_1_cnt1_1(n01, n02) <= 20 Then
                        ch_Item1_1_cnt1_1(n01, n02) += 1
                    End If
                    If ch_Item1_1_cnt1_1(n01, n02) >= 1 And ch_Item1_1_cnt1_1(n01, n02) <= 10 Then
                        ch_Item1_1_cn1_1(n01, n02) += 2
                    End If
                    If ch_Item1_1_cnt1_1(n01, n02) >= 11 And ch_Item1_1_cnt1_1(n01, n02) <= 20 Then
                        ch_Item1_1_cn1_1(n01, n02) -= 4
                    End If
                    ' At count 20 the item is parked and marked collected. Parking moves x past
                    ' -130, so the bounds test below frees the slot (Active 0, cnt1_1 0) in this
                    ' same pass. Active2 stays 2 until the slot is spawned again.
                    If ch_Item1_1_cnt1_1(n01, n02) >= 20 Then
                        ch_Item1_1_cnt1_1(n01, n02) = 21
                        ch_Item1_1_x(n01, n02) = -5550
                        ch_Item1_1_y(n01, n02) = 5550
                        ch_Item1_1_Active2(n01, n02) = 2
                        ' The score goes to whichever player m_Jiki_No names and is worth 24 plus
                        ' that number. Player 1 gains 25; player 4 gains 28.
                        If m_Jiki_No = 1 Then
                            m_Score_p1 += 24 + m_Jiki_No
                        End If
                        If m_Jiki_No = 2 Then
                            m_Score_p2 += 24 + m_Jiki_No
                        End If
                        If m_Jiki_No = 3 Then
                            m_Score_p3 += 24 + m_Jiki_No
                        End If
                        If m_Jiki_No = 4 Then
                            m_Score_p4 += 24 + m_Jiki_No
                        End If
                        ' With speed-up on, items from enemies 0..55 collected while m_GameTime is
                        ' 1000..6000 each add one level to ch_Item1_1_Jiki1_1_Speed, capped at 6.
                        ' With speed-up off, the level is held at 0. m_Itemusuu counts every
                        ' collection either way.
                        If m_SpeedUp_On = 0 Then ch_Item1_1_Jiki1_1_Speed = 0
                        If m_SpeedUp_On = 1 Then
                            If m_GameTime >= 1000 And m_GameTime <= 6000 Then
                                If n01 >= 0 And n01 <= 55 Then
                                    ch_Item1_1_Jiki1_1_Speed += 1
                                    If ch_Item1_1_Jiki1_1_Speed >= 6 Then ch_Item1_1_Jiki1_1_Speed = 6
                                End If
                            End If
                        End If
                        m_Itemusuu += 1
                    End If
                End If

                ' Contact means the item point lies inside the player box Px..Px+50 by Py..Py+60,
                ' edges included. It starts the collection animation on the next pass.
                If ch_Item1_1_x(n01, n02) >= ch_Jiki1_1_Px And ch_Item1_1_x(n01, n02) <= ch_Jiki1_1_Px + 50 And ch_Item1_1_y(n01, n02) >= ch_Jiki1_1_Py And ch_Item1_1_y(n01, n02) <= ch_Jiki1_1_Py + 60 Then ch_Item1_1_Active2(n01, n02) = 1
                ' These are the same field bounds as the debris uses. Leaving them parks the item
                ' and frees its slot for the next drop. Direction, drt1_1 and Active2 are left
                ' unchanged here and are reset at the next spawn.
                If ch_Item1_1_x(n01, n02) <= -130 Or ch_Item1_1_x(n01, n02) >= B270 + WG * 2 + 130 Or ch_Item1_1_y(n01, n02) <= -100 Or ch_Item1_1_y(n01, n02) >= B480 + 100 Then
                    ch_Item1_1_x(n01, n02) = -5550
                    ch_Item1_1_y(n01, n02) = 5550
                    ch_Item1_1_dx(n01, n02) = 0
                    ch_Item1_1_dy(n01, n02) = 0
                    ch_Item1_1_cnt1_1(n01, n02) = 0
                    ch_Item1_1_cn1_1(n01, n02) = 0
                    ch_Item1_1_acnt(n01, n02) = 0
                    ch_Item1_1_Active(n01, n02) = 0
                End If

            Next
        Next

    End Sub


End Class
