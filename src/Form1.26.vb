' Runs enemy groups whose state lives in shared two-dimensional slot arrays, indexed by spawner
' row and by shot column. The code covers drawing for the C_R_V3 group, the full init, spawn, move
' and draw cycle of the C_L_V4 group, and the init, spawn and steering routines of the C_R_V4
' group. Each slot holds a position, step sizes, a heading dr in radians, a phase counter drt and
' an active flag. Init parks every slot, Set advances a per-row tick counter and calls Put on a
' schedule, Move steers, advances, retires and hit-tests active slots, and Draw paints each active
' slot rotated to its heading. Which rows take part depends on the stage number in m_Back_No.
Imports System.Math
Imports LayerRayVer4VB01.Form1


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paints each active C_R_V3 slot for the rows this stage uses. Every sprite gets its own
    ''' Matrix and Graphics, and both are disposed in the same iteration, so nothing is held between
    ''' the 60 columns.
    ''' </summary>
    Private Sub DrawTeki1_1_C_R_V3_Val0_0_0(CanvasWork As Bitmap)
        Dim gg As Graphics
        Dim mx As Drawing2D.Matrix


        ' Stage 6 paints only rows 37 and 40 to 41; other rows of this group are not painted here
        ' even if active.
        If m_Back_No = 6 Then
            '------------------------------------
            '半回転する敵
            '------------------------------------
            For i = 37 To 37
                '敵の移動
                For j = 0 To 59
                    If ch_Teki1_1_C_R_V3_Val0_0_0_active(i, j) = 1 Then

                        mx = New Drawing2D.Matrix
                        ' The angle is -90 plus dr converted to degrees, rounded by CInt to a
                        ' whole degree. With dr = PI/2, a heading straight down in y-down screen
                        ' coordinates, the angle is 0 and the sprite appears as stored. The pivot
                        ' is the rounded (x, y), which is also the sprite centre, so the sprite
                        ' turns in place.
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_C_R_V3_Val0_0_0_dr(i, j) * 180 / PI), New PointF(CInt(ch_Teki1_1_C_R_V3_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_C_R_V3_Val0_0_0_y(i, j))))
                        gg = Graphics.FromImage(CanvasWork)
                        ' The transform has to be set before DrawImage, because the destination
                        ' rectangle is given in unrotated coordinates and is then rotated about
                        ' the pivot.
                        gg.Transform = mx
                        ' The destination is shifted by half of the 14x42 size so that (x, y) is
                        ' the sprite centre. The source rectangle has the same size, so the image
                        ' is copied 1:1 with no scaling.
                        gg.DrawImage(PicSt6_Sfs6_2_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_R_V3_Val0_0_0_x(i, j) - 7), CInt(ch_Teki1_1_C_R_V3_Val0_0_0_y(i, j) - 21)), New Size(14, 42)), New Rectangle(New Point(0, 0), New Size(14, 42)), GraphicsUnit.Pixel)
                        gg.Dispose()
                        mx.Dispose()
                    End If
                Next j
            Next i

            For i = 40 To 41
                For j = 0 To 59
                    If ch_Teki1_1_C_R_V3_Val0_0_0_active(i, j) = 1 Then
                        Dim mx2 As New Drawing2D.Matrix
                        mx2.RotateAt(CInt(-90 + ch_Teki1_1_C_R_V3_Val0_0_0_dr(i, j) * 180 / PI), New PointF(CInt(ch_Teki1_1_C_R_V3_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_C_R_V3_Val0_0_0_y(i, j))))
                        Dim gg2 As Graphics = Graphics.FromImage(CanvasWork)
                        gg2.Transform = mx2
                        ' These rows use an 18x44 sprite, so the centring offsets are 9 and 22.
                        gg2.DrawImage(PicSt6_Sfs7_3o_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_R_V3_Val0_0_0_x(i, j) - 9), CInt(ch_Teki1_1_C_R_V3_Val0_0_0_y(i, j) - 22)), New Size(18, 44)), New Rectangle(New Point(0, 0), New Size(18, 44)), GraphicsUnit.Pixel)
                        gg2.Dispose()
                        mx2.Dispose()
                    End If
                Next j
            Next i

        End If

        ' Stage 7 paints rows 0 to 13, 16 to 18 and 25, and the sprite image is chosen by row.
        If m_Back_No = 7 Then
            '-----------------------------------------------------------
            ' 円形　縦の敵
            '-----------------------------------------------------------
            For i = 0 To 13
                For j = 0 To 59
                    If ch_Teki1_1_C_R_V3_Val0_0_0_active(i, j) = 1 Then
                        mx = New Drawing2D.Matrix
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_C_R_V3_Val0_0_0_dr(i, j) * 180 / PI), New PointF(CInt(ch_Teki1_1_C_R_V3_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_C_R_V3_Val0_0_0_y(i, j))))
                        gg = Graphics.FromImage(CanvasWork)
                        gg.Transform = mx
                        ' Rows 0 to 7 use a 14x40 sprite, rows 8 to 11 a 20x40 sprite and rows 12
                        ' to 13 a 14x46 sprite. The three tests do not overlap, so exactly one
                        ' image is drawn for each active slot.
                        If i >= 0 And i <= 7 Then
                            gg.DrawImage(PicSt7_Sfs0_2_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_R_V3_Val0_0_0_x(i, j) - 7), CInt(ch_Teki1_1_C_R_V3_Val0_0_0_y(i, j) - 20)), New Size(14, 40)), New Rectangle(New Point(0, 0), New Size(14, 40)), GraphicsUnit.Pixel)
                        End If
                        If i >= 8 And i <= 11 Then
                            gg.DrawImage(PicSt7_Sfs1_1_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_R_V3_Val0_0_0_x(i, j) - 10), CInt(ch_Teki1_1_C_R_V3_Val0_0_0_y(i, j) - 20)), New Size(20, 40)), New Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)
                        End If
                        If i = 12 Or i = 13 Then
                            gg.DrawImage(PicSt7_Sfs2_1_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_R_V3_Val0_0_0_x(i, j) - 7), CInt(ch_Teki1_1_C_R_V3_Val0_0_0_y(i, j) - 23)), New Size(14, 46)), New Rectangle(New Point(0, 0), New Size(14, 46)), GraphicsUnit.Pixel)
                        End If
                        gg.Dispose()
                        mx.Dispose()
                    End If
                Next j
            Next i

            For i = 16 To 18
                For j = 0 To 59
                    If ch_Teki1_1_C_R_V3_Val0_0_0_active(i, j) = 1 Then
                        Dim mx2 As New Drawing2D.Matrix
                        mx2.RotateAt(CInt(-90 + ch_Teki1_1_C_R_V3_Val0_0_0_dr(i, j) * 180 / PI), New PointF(CInt(ch_Teki1_1_C_R_V3_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_C_R_V3_Val0_0_0_y(i, j))))
                        Dim gg2 As Graphics = Graphics.FromImage(CanvasWork)
                        gg2.Transform = mx2
                        If i >= 16 And i <= 18 Then
                            ' The 12x42 sprite is centred with offsets 6 and 21.
                            gg2.DrawImage(PicSt7_Sfs3_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_R_V3_Val0_0_0_x(i, j) - 6), CInt(ch_Teki1_1_C_R_V3_Val0_0_0_y(i, j) - 21)), New Size(12, 42)), New Rectangle(New Point(0, 0), New Size(12, 42)), GraphicsUnit.Pixel)
                        End If
                        gg2.Dispose()
                        mx2.Dispose()
                    End If
                Next j
            Next i

            For i = 25 To 25
                For j = 0 To 59
                    If ch_Teki1_1_C_R_V3_Val0_0_0_active(i, j) = 1 Then
                        Dim mx3 As New Drawing2D.Matrix
                        mx3.RotateAt(CInt(-90 + ch_Teki1_1_C_R_V3_Val0_0_0_dr(i, j) * 180 / PI), New PointF(CInt(ch_Teki1_1_C_R_V3_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_C_R_V3_Val0_0_0_y(i, j))))
                        Dim gg3 As Graphics = Graphics.FromImage(CanvasWork)
                        gg3.Transform = mx3
                        If i = 25 Then
                            ' Row 25 uses a 14x44 sprite centred with offsets 7 and 22.
                            gg3.DrawImage(PicSt7_Sfs6_0_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_R_V3_Val0_0_0_x(i, j) - 7), CInt(ch_Teki1_1_C_R_V3_Val0_0_0_y(i, j) - 22)), New Size(14, 44)), New Rectangle(New Point(0, 0), New Size(14, 44)), GraphicsUnit.Pixel)
                        End If
                        gg3.Dispose()
                        mx3.Dispose()
                    End If
                Next j
            Next i

        End If


    End Sub


    '----------------------------------------------------------------------------------------------------------------
    Private Sub InitTeki1_1_C_L_V4_Val0_0_0()
        ' Resets all 65 rows by 80 columns of the C_L_V4 group.
        For i = 0 To 64
            For j = 0 To 79
                ' The parking spot is 2550 px beyond B270 at half of B480 - 10. Slots sit there
                ' while inactive.
                ch_Teki1_1_C_L_V4_Val0_0_0_x(i, j) = B270 + 2550
                ch_Teki1_1_C_L_V4_Val0_0_0_y(i, j) = (B480 - 10) / 2
                ch_Teki1_1_C_L_V4_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_C_L_V4_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_C_L_V4_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_C_L_V4_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_C_L_V4_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_C_L_V4_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_C_L_V4_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_C_L_V4_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_C_L_V4_Val0_0_0_active(i, j) = 0
            Next j
            ' Clearing the per-row counter makes Set's schedule restart from its first tick.
            ch_Teki1_1_C_L_V4_Val0_0_0_cnt(i) = 0
        Next i
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub PutTeki1_1_C_L_V4_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)
        ' An active slot is left untouched, so a shot still in flight is never respawned; that
        ' schedule tick simply skips it.
        If ch_Teki1_1_C_L_V4_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 7 Then
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    If Kazu1 >= 0 And Kazu1 <= 79 Then
                        ' The x expression reduces to Px - 44 - 0.9*Rt1_2 and the y expression to
                        ' Py + 132 + 5*Rt1_3. Example: Px = 100 and Rt1_2 = 20 give x = 100 - 44 -
                        ' 18 = 38. The C_R_V4 formula gives Px + 74 + 0.9*Rt1_2 = 192, so the two
                        ' groups sit symmetrically about Px + 15.
                        ch_Teki1_1_C_L_V4_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 44 - 59 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 59.0#
                        ch_Teki1_1_C_L_V4_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 + 54 - 50 + 5 * ch_Teki1_1_Rt1_3(Kazu0) + 180
                    End If
                End If
            End If
            ' Outside stage 7 rows 19 to 21, x and y are not set here, so the slot starts from
            ' whatever position it already holds.
            If Kazu1 >= 0 And Kazu1 <= 79 Then
                ch_Teki1_1_C_L_V4_Val0_0_0_dx(Kazu0, Kazu1) = 13
                ch_Teki1_1_C_L_V4_Val0_0_0_dy(Kazu0, Kazu1) = 13
                ' Speed is 13 on both axes and the heading is PI/2, so an unsteered shot moves 13
                ' px down per frame.
                ch_Teki1_1_C_L_V4_Val0_0_0_dr(Kazu0, Kazu1) = PI / 2.0#
            End If
            ch_Teki1_1_C_L_V4_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V4_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ' drt = 0 makes the first steering call count as phase tick 1.
            ch_Teki1_1_C_L_V4_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_L_V4_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V4_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V4_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub SetPtn5Teki1_1_C_L_V4_Val0_0_0(Kazu0 As Integer, i As Integer)
        ' Fires when the row counter equals 5*i. It places the i-th slot of each of the four
        ' 20-wide column groups at once, so one volley is four shots that Move later gives
        ' different headings.
        If ch_Teki1_1_C_L_V4_Val0_0_0_cnt(Kazu0) = 5 * i Then
            Call PutTeki1_1_C_L_V4_Val0_0_0(Kazu0, i)
            Call PutTeki1_1_C_L_V4_Val0_0_0(Kazu0, 20 + i)
            Call PutTeki1_1_C_L_V4_Val0_0_0(Kazu0, 40 + i)
            Call PutTeki1_1_C_L_V4_Val0_0_0(Kazu0, 60 + i)
        End If
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub SetPtn3Teki1_1_C_L_V4_Val0_0_0(Kazu0 As Integer, i As Integer)
        ' This is the same volley with a 3-tick spacing: volley i fires at counter value 3*i.
        If ch_Teki1_1_C_L_V4_Val0_0_0_cnt(Kazu0) = 3 * i Then
            Call PutTeki1_1_C_L_V4_Val0_0_0(Kazu0, i)
            Call PutTeki1_1_C_L_V4_Val0_0_0(Kazu0, 20 + i)
            Call PutTeki1_1_C_L_V4_Val0_0_0(Kazu0, 40 + i)
            Call PutTeki1_1_C_L_V4_Val0_0_0(Kazu0, 60 + i)
        End If
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub SetTeki1_1_C_L_V4_Val0_0_0(Kazu0 As Integer)
        ' The counter is incremented before the schedule test, so the first call after a reset
        ' tests the value 1.
        ch_Teki1_1_C_L_V4_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 7 Then
            If Kazu0 >= 19 And Kazu0 <= 21 Then
                ' As the counter reaches 5, 10, … 95, the volleys i = 1 to 19 fire, one every five
                ' calls.
                For i = 0 To 19
                    Call SetPtn5Teki1_1_C_L_V4_Val0_0_0(Kazu0, i)
                Next i

                ' After the volley at 95 (i = 19), the counter drops to 0. The next call tests 1,
                ' so the pattern repeats every 95 calls.
                If ch_Teki1_1_C_L_V4_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_L_V4_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If
        End If
    End Sub

    '--------------------------------------------------------------------------------
    Private Sub Move_Ptn_No1_Teki1_1_C_L_V4_0_Val0_0_0(ie0 As Integer, ie1 As Integer, KakuDo0 As Integer)
        ' Sets the heading directly from whole degrees, with no phase counter involved.
        ch_Teki1_1_C_L_V4_Val0_0_0_dr(ie0, ie1) = (KakuDo0 * PI / 180)
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub Move_Ptn_No1_Teki1_1_C_L_V4_Val0_0_0(ie0 As Integer, ie1 As Integer,
                                                     KakuDo0 As Integer,
                                                     KakuDo1 As Double,
                                                     KakuDo2 As Double)

        ' drt counts calls since spawn and selects one of three steering phases.
        ch_Teki1_1_C_L_V4_Val0_0_0_drt(ie0, ie1) += 1
        ' Ticks 1 to 11 hold the heading at KakuDo0 degrees. This replaces the PI/2 heading that
        ' Put set.
        If ch_Teki1_1_C_L_V4_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_L_V4_Val0_0_0_drt(ie0, ie1) <= 11 Then
            ch_Teki1_1_C_L_V4_Val0_0_0_dr(ie0, ie1) = (KakuDo0 * PI / 180)
        End If

        ' Ticks 12 to 74 turn the heading by KakuDo1 degrees per tick. Example: 63 ticks × 0.4 =
        ' 25.2°.
        If ch_Teki1_1_C_L_V4_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_L_V4_Val0_0_0_drt(ie0, ie1) <= 74 Then
            ch_Teki1_1_C_L_V4_Val0_0_0_dr(ie0, ie1) += (KakuDo1 * PI / 180)
        End If

        ' Ticks 75 to 400 turn by KakuDo2 degrees per tick. Example: 326 × 0.4 = 130.4°, so a
        ' start of 90° ends at 245.6° on tick 400.
        If ch_Teki1_1_C_L_V4_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_L_V4_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_C_L_V4_Val0_0_0_dr(ie0, ie1) += (KakuDo2 * PI / 180)
        End If


        ' On tick 401 no phase matches, so the heading is unchanged; drt then returns to 0. The
        ' next call is tick 1 again, and the heading snaps back to KakuDo0.
        If ch_Teki1_1_C_L_V4_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_C_L_V4_Val0_0_0_drt(ie0, ie1) = 0
        End If


    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub MoveTeki1_1_C_L_V4_Val0_0_0()

        ' Walks every slot, but steering applies only in stage 7 rows 19 to 21. Other active slots
        ' keep a fixed heading.
        For i = 0 To 64
            For j = 0 To 79
                If ch_Teki1_1_C_L_V4_Val0_0_0_active(i, j) = 1 Then

                    If m_Back_No = 7 Then
                        If i >= 19 And i <= 21 Then
                            If j >= 0 And j <= 19 Then
                                ' The four column groups start at 90, 98, 106 and 114 degrees,
                                ' which fans each volley out. All groups then turn 0.4° per tick.
                                Call Move_Ptn_No1_Teki1_1_C_L_V4_Val0_0_0(i, j, 90, 0.4, 0.4)
                            End If


                            If j >= 20 And j <= 39 Then
                                Call Move_Ptn_No1_Teki1_1_C_L_V4_Val0_0_0(i, j, 98, 0.4, 0.4)
                            End If

                            If j >= 40 And j <= 59 Then
                                Call Move_Ptn_No1_Teki1_1_C_L_V4_Val0_0_0(i, j, 106, 0.4, 0.4)
                            End If

                            If j >= 60 And j <= 79 Then
                                Call Move_Ptn_No1_Teki1_1_C_L_V4_Val0_0_0(i, j, 114, 0.4, 0.4)
                            End If


                        End If
                    End If


                    ' With y growing downward, a rising dr turns the shot from down toward the
                    ' left. Example: at 114°, cos ≈ -0.407 and sin ≈ 0.914, so the step is about
                    ' (-5.3, +11.9).
                    ch_Teki1_1_C_L_V4_Val0_0_0_x(i, j) += ch_Teki1_1_C_L_V4_Val0_0_0_dx(i, j) * Cos(ch_Teki1_1_C_L_V4_Val0_0_0_dr(i, j))
                    ch_Teki1_1_C_L_V4_Val0_0_0_y(i, j) += ch_Teki1_1_C_L_V4_Val0_0_0_dy(i, j) * Sin(ch_Teki1_1_C_L_V4_Val0_0_0_dr(i, j))
                    ' A slot is retired once it is 130 px beyond the horizontal limits WG and B270
                    ' + WG, or 60 px outside the range 0 to B480 vertically.
                    If ch_Teki1_1_C_L_V4_Val0_0_0_x(i, j) <= -130 + WG Or
                        ch_Teki1_1_C_L_V4_Val0_0_0_x(i, j) >= B270 + WG + 130 Or
                        ch_Teki1_1_C_L_V4_Val0_0_0_y(i, j) <= -60 Or
                        ch_Teki1_1_C_L_V4_Val0_0_0_y(i, j) >= B480 + 60 Then
                        ' The slot is parked and deactivated. dr and drt are left as they are; Put
                        ' resets them when the slot is respawned.
                        ch_Teki1_1_C_L_V4_Val0_0_0_x(i, j) = B270 + 2550
                        ch_Teki1_1_C_L_V4_Val0_0_0_y(i, j) = (B480 - 10) / 2
                        ch_Teki1_1_C_L_V4_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_C_L_V4_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_C_L_V4_Val0_0_0_active(i, j) = 0
                    End If
                    ' The hit test runs only for x > 0.
                    If ch_Teki1_1_C_L_V4_Val0_0_0_x(i, j) > 0.0# Then
                        ' The test proceeds when the player flag ch_Jiki1_1_Active is 1 or
                        ' ch_Jiki1_1_BonBon is still 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The box runs from Px+20 to Px+50 in x and from Py+30 to Py+70 in y,
                            ' with edges included. Only the shot's centre point is tested. A hit
                            ' sets ch_Jiki1_1_BonBon and leaves the shot active.
                            If ch_Teki1_1_C_L_V4_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_L_V4_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_L_V4_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_L_V4_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If


                End If
            Next j
        Next i

    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub DrawTeki1_1_C_L_V4_Val0_0_0(CanvasWork As Bitmap)
        Dim gg As Graphics
        Dim mx As Drawing2D.Matrix

        ' Paints stage 7 rows 19 to 21 across all 80 columns with one 16x40 sprite centred on (x,
        ' y).
        If m_Back_No = 7 Then
            '-----------------------------------------------------------
            ' 円形　縦の敵
            '-----------------------------------------------------------
            For i = 19 To 21
                For j = 0 To 79
                    If ch_Teki1_1_C_L_V4_Val0_0_0_active(i, j) = 1 Then
                        mx = New Drawing2D.Matrix
                        ' Uses the same rotation rule as the other draws: dr = PI/2 gives 0°, so a
                        ' shot heading straight down is drawn as stored.
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_C_L_V4_Val0_0_0_dr(i, j) * 180 / PI), New PointF(CInt(ch_Teki1_1_C_L_V4_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_C_L_V4_Val0_0_0_y(i, j))))
                        gg = Graphics.FromImage(CanvasWork)
                        gg.Transform = mx
                        If i >= 19 And i <= 21 Then
                            gg.DrawImage(PicSt7_Sfs4_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_L_V4_Val0_0_0_x(i, j) - 8), CInt(ch_Teki1_1_C_L_V4_Val0_0_0_y(i, j) - 20)), New Size(16, 40)), New Rectangle(New Point(0, 0), New Size(16, 40)), GraphicsUnit.Pixel)
                        End If
                        gg.Dispose()
                        mx.Dispose()
                    End If
                Next j
            Next i

        End If

    End Sub


    '----------------------------------------------------------------------------------------------------------------
    Private Sub InitTeki1_1_C_R_V4_Val0_0_0()
        ' Resets the C_R_V4 slots and counters in the same way as the C_L_V4 reset, using the same
        ' parking spot.
        For i = 0 To 64
            For j = 0 To 79
                ch_Teki1_1_C_R_V4_Val0_0_0_x(i, j) = B270 + 2550
                ch_Teki1_1_C_R_V4_Val0_0_0_y(i, j) = (B480 - 10) / 2
                ch_Teki1_1_C_R_V4_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_C_R_V4_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_C_R_V4_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_C_R_V4_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_C_R_V4_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_C_R_V4_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_C_R_V4_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_C_R_V4_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_C_R_V4_Val0_0_0_active(i, j) = 0
            Next j
            ch_Teki1_1_C_R_V4_Val0_0_0_cnt(i) = 0
        Next i
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub PutTeki1_1_C_R_V4_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)
        If ch_Teki1_1_C_R_V4_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 7 Then
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    If Kazu1 >= 0 And Kazu1 <= 79 Then
                        ' Reduces to Px + 74 + 0.9*Rt1_2, the mirror of the C_L_V4 start about Px
                        ' + 15. The y value matches the C_L_V4 group.
                        ch_Teki1_1_C_R_V4_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 44 + 59 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 59.0#
                        ch_Teki1_1_C_R_V4_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 + 54 - 50 + 5 * ch_Teki1_1_Rt1_3(Kazu0) + 180
                    End If
                End If
            End If
            ' Uses the same speed and initial downward heading as the C_L_V4 shots.
            If Kazu1 >= 0 And Kazu1 <= 79 Then
                ch_Teki1_1_C_R_V4_Val0_0_0_dx(Kazu0, Kazu1) = 13
                ch_Teki1_1_C_R_V4_Val0_0_0_dy(Kazu0, Kazu1) = 13
                ch_Teki1_1_C_R_V4_Val0_0_0_dr(Kazu0, Kazu1) = PI / 2.0#
            End If
            ch_Teki1_1_C_R_V4_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V4_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V4_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_R_V4_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V4_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting the slot active last means the whole slot is filled in before Move or Draw
            ' treat it as live.
            ch_Teki1_1_C_R_V4_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub SetPtn5Teki1_1_C_R_V4_Val0_0_0(Kazu0 As Integer, i As Integer)
        ' A volley fires on counter value 5*i and fills slots i, 20+i, 40+i and 60+i.
        If ch_Teki1_1_C_R_V4_Val0_0_0_cnt(Kazu0) = 5 * i Then
            Call PutTeki1_1_C_R_V4_Val0_0_0(Kazu0, i)
            Call PutTeki1_1_C_R_V4_Val0_0_0(Kazu0, 20 + i)
            Call PutTeki1_1_C_R_V4_Val0_0_0(Kazu0, 40 + i)
            Call PutTeki1_1_C_R_V4_Val0_0_0(Kazu0, 60 + i)
        End If
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub SetPtn3Teki1_1_C_R_V4_Val0_0_0(Kazu0 As Integer, i As Integer)
        ' This is the 3-tick variant of the same four-slot volley.
        If ch_Teki1_1_C_R_V4_Val0_0_0_cnt(Kazu0) = 3 * i Then
            Call PutTeki1_1_C_R_V4_Val0_0_0(Kazu0, i)
            Call PutTeki1_1_C_R_V4_Val0_0_0(Kazu0, 20 + i)
            Call PutTeki1_1_C_R_V4_Val0_0_0(Kazu0, 40 + i)
            Call PutTeki1_1_C_R_V4_Val0_0_0(Kazu0, 60 + i)
        End If
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub SetTeki1_1_C_R_V4_Val0_0_0(Kazu0 As Integer)
        ' The counter is incremented first, so the volleys at 5 … 95 cover i = 1 to 19, matching
        ' the C_L_V4 schedule.
        ch_Teki1_1_C_R_V4_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 7 Then
            If Kazu0 >= 19 And Kazu0 <= 21 Then
                For i = 0 To 19
                    Call SetPtn5Teki1_1_C_R_V4_Val0_0_0(Kazu0, i)
                Next i

                ' Wrapping at 95 keeps this group in step with the C_L_V4 group when both are
                ' called once per frame from a reset.
                If ch_Teki1_1_C_R_V4_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_R_V4_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If
        End If
    End Sub

    '--------------------------------------------------------------------------------
    Private Sub Move_Ptn_No1_Teki1_1_C_R_V4_0_Val0_0_0(ie0 As Integer, ie1 As Integer, KakuDo0 As Integer)
        ' Sets a fixed heading in degrees without touching drt.
        ch_Teki1_1_C_R_V4_Val0_0_0_dr(ie0, ie1) = (KakuDo0 * PI / 180)
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub Move_Ptn_No1_Teki1_1_C_R_V4_Val0_0_0(ie0 As Integer, ie1 As Integer, KakuDo0 As Integer,
                                                     KakuDo1 As Double,
                                                     KakuDo2 As Double)

        ' Uses the same three-phase counter as the C_L_V4 steering: hold for ticks 1 to 11, then
        ' turn in two stages.
        ch_Teki1_1_C_R_V4_Val0_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_C_R_V4_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_R_V4_Val0_0_0_drt(ie0, ie1) <= 11 Then
            ch_Teki1_1_C_R_V4_Val0_0_0_dr(ie0, ie1) = (KakuDo0 * PI / 180)
        End If

        ' Adds KakuDo1 degrees per tick from tick 12 to 74.
        If ch_Teki1_1_C_R_V4_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_R_V4_Val0_0_0_drt(ie0, ie1) <= 74 Then
            ch_Teki1_1_C_R_V4_Val0_0_0_dr(ie0, ie1) += (KakuDo1 * PI / 180)
        End If

        ' Adds KakuDo2 degrees per tick from tick 75 to 400. A positive KakuDo2 turns the heading
        ' the same way as in the C_L_V4 group.
        If ch_Teki1_1_C_R_V4_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_R_V4_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_C_R_V4_Val0_0_0_dr(ie0, ie1) += (KakuDo2 * PI / 180)
        End If


        ' Tick 401 restarts the cycle, so the next call resets the heading to KakuDo0.
        If ch_Teki1_1_C_R_V4_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_C_R_V4_Val0_0_0_drt(ie0, ie1) = 0
        End If


    End Sub


End Class
