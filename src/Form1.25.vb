' Runs a pool of sprite projectiles held in parallel 2-D arrays, indexed by launcher row (0 to 64)
' and slot (0 to 59), with m_Back_No choosing which launcher rows take part and how they behave.
' InitTeki1_1_C_R_V3_Val0_0_0 parks every slot and clears its state. SetTeki1_1_C_R_V3_Val0_0_0 is
' called per launcher and steps a counter that periodically calls PutTeki1_1_C_R_V3_Val0_0_0,
' which arms three slots at once relative to the launcher's ch_Teki1_1_Px/Py.
' MoveTeki1_1_C_R_V3_Val0_0_0 steers each active slot through
' Move_Ptn_No1_Teki1_1_C_R_V3_Val0_0_0, advances it, retires it past the screen bounds and raises
' ch_Jiki1_1_BonBon on contact with the player box. DrawTeki1_1_C_L_V3_Val0_0_0 renders active
' slots from the ch_Teki1_1_C_L_V3_Val0_0_0 arrays as rotated bitmaps onto a canvas the caller
' supplies.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    '<<< 2019/11/11 Add >>>-Strat-----------------------------------------------------------------------------------
    '<<< 2019/11/11 Add >>>-End-------------------------------------------------------------------------------------


    '<< Jiki1_1 >>


    '<< Teki1_1 >>


    '<< Teki1_1_C_L_V3_Val0_0_0 >>

    '<< Teki1_1_C_R_V3_Val0_0_0 >>


#Region "VisualBasic\Teki1_C_L_V3_Val0_0_0.vb"

    ''' <summary>
    ''' Draws only slots whose active flag is 1, and only for the launcher rows of stages 6 and 7;
    ''' any other m_Back_No draws nothing. Each sprite gets its own Graphics and Matrix, and both
    ''' are disposed before the next slot, so a transform never carries over from one sprite to
    ''' another.
    ''' </summary>
    Private Sub DrawTeki1_1_C_L_V3_Val0_0_0(ByVal CanvasWork As Bitmap)

        'st6_sfs6_2_val01
        If m_Back_No = 6 Then
            ' In stage 6, row 37 uses a 14x42 image; this loop covers that single row.
            For i0 As Integer = 37 To 37
                For j0 As Integer = 0 To 59
                    If ch_Teki1_1_C_L_V3_Val0_0_0_active(i0, j0) = 1 Then

                        Dim mt As New Drawing2D.Matrix
                        ' Rotates the sprite about its own centre by dr minus 90 degrees, so a
                        ' heading of pi/2 (straight down the screen) draws the image unrotated and
                        ' a heading of 98 degrees tilts it by 8. CInt rounds the angle to whole
                        ' degrees.
                        mt.RotateAt(CInt(-90 + ch_Teki1_1_C_L_V3_Val0_0_0_dr(i0, j0) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, j0)), CInt(ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, j0))))

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)

                        g.Transform = mt

                        ' The destination rectangle is centred on (x, y) by subtracting half the
                        ' 14x42 size, 7 and 21. The source rectangle has the same size, so the
                        ' bitmap is copied 1:1 with no scaling.
                        g.DrawImage(
                            PicSt6_Sfs6_2_Val01.Image,
                            New Rectangle(New Point(CInt(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, j0) - 7), CInt(ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, j0) - 21)), New Size(14, 42)),
                            New Rectangle(New Point(0, 0), New Size(14, 42)),
                        GraphicsUnit.Pixel
                        )
                        ' Disposing here releases the drawing objects taken for this slot; the
                        ' canvas keeps what was drawn.
                        g.Dispose()
                        mt.Dispose()
                    End If
                Next j0
            Next i0

            'st6_sfs7_3o_val00
            For i0 As Integer = 40 To 41
                ' Rows 40 and 41 share an 18x44 sprite, offset by 9 and 22 to centre it.
                For j0 As Integer = 0 To 59
                    If ch_Teki1_1_C_L_V3_Val0_0_0_active(i0, j0) = 1 Then
                        Dim mt As New Drawing2D.Matrix
                        mt.RotateAt(CInt(-90 + ch_Teki1_1_C_L_V3_Val0_0_0_dr(i0, j0) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, j0)), CInt(ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, j0))))

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)

                        g.Transform = mt

                        g.DrawImage(
                            PicSt6_Sfs7_3o_Val00.Image,
                            New Rectangle(New Point(CInt(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, j0) - 9), CInt(ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, j0) - 22)), New Size(18, 44)),
                            New Rectangle(New Point(0, 0), New Size(18, 44)),
                        GraphicsUnit.Pixel
                        )
                        g.Dispose()
                        mt.Dispose()
                    End If
                Next j0
            Next i0
        End If

        '<<<st7_sfs0_2_val00>>>
        '<<<st7_sfs1_1_val01>>>
        '<<<st7_sfs3_1_val00>>>
        '<<<st7_sfs2_1_val01>>>
        If m_Back_No = 7 Then
            ' Rows 0 to 13 pick one of three images by row range inside the loop. In stage 7, rows
            ' outside 0-13, 16-18 and 25 are not drawn.
            For i0 As Integer = 0 To 13
                For j0 As Integer = 0 To 59
                    If ch_Teki1_1_C_L_V3_Val0_0_0_active(i0, j0) = 1 Then
                        Dim mt As New Drawing2D.Matrix
                        mt.RotateAt(CInt(-90 + ch_Teki1_1_C_L_V3_Val0_0_0_dr(i0, j0) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, j0)), CInt(ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, j0))))

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)

                        g.Transform = mt

                        '<<<st7_sfs0_2_val00>>>
                        If i0 >= 0 And i0 <= 7 Then
                            ' Rows 0 to 7 use a 14x40 sprite, centred with offsets 7 and 20.
                            g.DrawImage(
                                PicSt7_Sfs0_2_Val00.Image,
                                New Rectangle(New Point(CInt(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, j0) - 7), CInt(ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, j0) - 20)), New Size(14, 40)),
                                New Rectangle(New Point(0, 0), New Size(14, 40)),
                            GraphicsUnit.Pixel
                            )
                        End If

                        ' Rows 8 to 11 use a wider 20x40 sprite, hence the x offset of 10.
                        If i0 >= 8 And i0 <= 11 Then
                            g.DrawImage(
                                PicSt7_Sfs1_1_Val01.Image,
                                New Rectangle(New Point(CInt(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, j0) - 10), CInt(ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, j0) - 20)), New Size(20, 40)),
                                New Rectangle(New Point(0, 0), New Size(20, 40)),
                            GraphicsUnit.Pixel
                            )
                        End If

                        ' Rows 12 and 13 use a 14x46 sprite, so the y offset is 23.
                        If i0 = 12 Or i0 = 13 Then
                            g.DrawImage(
                                PicSt7_Sfs2_1_Val01.Image,
                                New Rectangle(New Point(CInt(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, j0) - 7), CInt(ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, j0) - 23)), New Size(14, 46)),
                                New Rectangle(New Point(0, 0), New Size(14, 46)),
                            GraphicsUnit.Pixel
                            )
                        End If

                        mt.Dispose()
                        g.Dispose()
                    End If
                Next j0
            Next i0

            For i0 As Integer = 16 To 18
                For j0 As Integer = 0 To 59
                    If ch_Teki1_1_C_L_V3_Val0_0_0_active(i0, j0) = 1 Then
                        Dim mt As New Drawing2D.Matrix
                        mt.RotateAt(CInt(-90 + ch_Teki1_1_C_L_V3_Val0_0_0_dr(i0, j0) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, j0)), CInt(ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, j0))))

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)

                        g.Transform = mt

                        ' This row test repeats the loop range, so it always holds here. The 12x42
                        ' sprite is centred with offsets 6 and 21.
                        If i0 >= 16 And i0 <= 18 Then
                            g.DrawImage(
                            PicSt7_Sfs3_1_Val00.Image,
                            New Rectangle(New Point(CInt(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, j0) - 6), CInt(ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, j0) - 21)), New Size(12, 42)),
                            New Rectangle(New Point(0, 0), New Size(12, 42)),
                            GraphicsUnit.Pixel
                            )
                        End If

                        mt.Dispose()
                        g.Dispose()
                    End If
                Next j0
            Next i0

            '<<<st7_sfs6_0_val02>>>
            For i0 As Integer = 25 To 25
                For j0 As Integer = 0 To 59
                    If ch_Teki1_1_C_L_V3_Val0_0_0_active(i0, j0) = 1 Then
                        Dim mt As New Drawing2D.Matrix
                        mt.RotateAt(CInt(-90 + ch_Teki1_1_C_L_V3_Val0_0_0_dr(i0, j0) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, j0)), CInt(ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, j0))))

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mt
                        ' Row 25 alone uses a 14x44 sprite.
                        If i0 = 25 Then
                            g.DrawImage(
                                PicSt7_Sfs6_0_Val02.Image,
                                New Rectangle(New Point(CInt(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, j0) - 7), CInt(ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, j0) - 22)), New Size(14, 44)),
                                New Rectangle(New Point(0, 0), New Size(14, 44)),
                            GraphicsUnit.Pixel
                            )
                        End If
                        mt.Dispose()
                        g.Dispose()
                    End If
                Next j0
            Next i0

        End If '<<<2019/11/11 Add>>>

    End Sub

#End Region


#Region "VisualBasic\Teki1_C_R_V3_Val0_0_0.vb"

    ''' <summary>
    ''' Parks every slot of all 65 launcher rows at x = B270 + 2550, y = (B480 - 10) / 2. It zeroes
    ''' speed, heading, timers and flags, and clears each row's launch counter so
    ''' SetTeki1_1_C_R_V3_Val0_0_0 starts its cycle fresh.
    ''' </summary>
    Private Sub InitTeki1_1_C_R_V3_Val0_0_0()

        For i0 As Integer = 0 To 64
            For j0 As Integer = 0 To 59
                ch_Teki1_1_C_R_V3_Val0_0_0_x(i0, j0) = B270 + 2550
                ch_Teki1_1_C_R_V3_Val0_0_0_y(i0, j0) = (B480 - 10) / 2
                ch_Teki1_1_C_R_V3_Val0_0_0_dx(i0, j0) = 0
                ch_Teki1_1_C_R_V3_Val0_0_0_dy(i0, j0) = 0
                ch_Teki1_1_C_R_V3_Val0_0_0_dr(i0, j0) = 0
                ch_Teki1_1_C_R_V3_Val0_0_0_drt(i0, j0) = 0
                ch_Teki1_1_C_R_V3_Val0_0_0_acnt(i0, j0) = 0
                ch_Teki1_1_C_R_V3_Val0_0_0_stf(i0, j0) = 0
                ch_Teki1_1_C_R_V3_Val0_0_0_bonbon(i0, j0) = 0
                ch_Teki1_1_C_R_V3_Val0_0_0_bonbon_cnt(i0, j0) = 0
                ch_Teki1_1_C_R_V3_Val0_0_0_active(i0, j0) = 0
            Next j0
            ch_Teki1_1_C_R_V3_Val0_0_0_cnt(i0) = 0
        Next i0

    End Sub

    '<<< 2019/11/11 Mod >>>-Strat----------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PutTeki1_1_C_R_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' An already active slot is left untouched, so repeated puts for the same slot during its
        ' flight are ignored.
        If ch_Teki1_1_C_R_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 6 Then

                'st6_sfs6_2_val01
                If Kazu0 = 37 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        ' Row 37 spawns at a fixed point, Px + 62, Py + 325 (the constant terms
                        ' summed), with heading pi/2.
                        ch_Teki1_1_C_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 47
                        ch_Teki1_1_C_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 134 + 99 + 360
                        ch_Teki1_1_C_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
                    End If
                End If

                'st6_sfs7_3o_val00
                If Kazu0 = 40 Or Kazu0 = 41 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        ' Rows 40 and 41 spawn on a circle of radius 137 around (Px + 15, Py +
                        ' 15), at the launcher angle ch_Teki1_1_Mr1_1 minus 8 degrees. With Mr1_1
                        ' = 90 that is about (Px + 34.1, Py + 150.7).
                        ch_Teki1_1_C_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 137 * Math.Cos((-8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 137 * Math.Sin((-8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If

                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The three 20-slot lanes leave at Mr1_1, Mr1_1 + 8 and Mr1_1 - 8 degrees.
                        ' In stage 6, MoveTeki1_1_C_R_V3_Val0_0_0 never steers these rows, so this
                        ' heading holds for the whole flight.
                        ch_Teki1_1_C_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (0 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If

                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If

                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_C_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (-8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If


            '<<<st7_sfs0_2_val00>>>
            '<<<st7_sfs1_1_val01>>>
            '<<<st7_sfs3_1_val00>>>
            '<<<st7_sfs2_1_val01>>>
            If m_Back_No = 7 Then

                If Kazu0 >= 0 And Kazu0 <= 7 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        ' Rows 0 to 7 spawn at x = Px + 43 + 0.3 * ch_Teki1_1_Rt1_2 and y = Py +
                        ' 118. The pi/2 heading is replaced by Move on its first tick.
                        ch_Teki1_1_C_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 13 + 28 + 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 28
                        ch_Teki1_1_C_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 44 + 42 + 120
                        ch_Teki1_1_C_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
                    End If
                End If

                If Kazu0 >= 8 And Kazu0 <= 11 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        ' Rows 8 to 11 spawn at x = Px + 43, y = Py + 383.
                        ch_Teki1_1_C_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 28
                        ch_Teki1_1_C_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 38 + 424
                        ch_Teki1_1_C_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
                    End If
                End If

                If Kazu0 = 12 Or Kazu0 = 13 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        ' Rows 12 and 13 spawn at x = Px + 62, y = Py + 365.
                        ch_Teki1_1_C_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 47
                        ch_Teki1_1_C_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 64 + 380
                        ch_Teki1_1_C_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
                    End If
                End If

                If Kazu0 >= 16 And Kazu0 <= 18 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        ' Rows 16 to 18 spawn at x = Px + 74 + 0.9 * Rt1_2, y = Py + 182.
                        ch_Teki1_1_C_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 44 + 59 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 59
                        ch_Teki1_1_C_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 + 54 + 180
                        ch_Teki1_1_C_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
                    End If
                End If

                '<<<st7_sfs6_0_val02>>>
                If Kazu0 = 25 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        ' Row 25 spawns at x = Px + 124 + 1.7 * Rt1_2, y = Py + 130 - 10 * Rt1_4;
                        ' for example, Rt1_4 = 2 moves the spawn 20 pixels up.
                        ch_Teki1_1_C_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 + 109 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 109
                        ch_Teki1_1_C_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 134
                        ch_Teki1_1_C_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
                    End If
                End If

            End If '<<<2019/11/11 Add>>>

            ' Speed is 13 on both axes and is applied as dx*cos and dy*sin in
            ' MoveTeki1_1_C_R_V3_Val0_0_0, so each step is 13 pixels long in any direction. Rows
            ' or stages not matched above keep their earlier position but are still armed below.
            If Kazu1 >= 0 And Kazu1 <= 59 Then
                ch_Teki1_1_C_R_V3_Val0_0_0_dx(Kazu0, Kazu1) = 13
                ch_Teki1_1_C_R_V3_Val0_0_0_dy(Kazu0, Kazu1) = 13
            End If

            ' Clearing drt restarts the steering timer, so the first Move tick sets the lane's
            ' base angle. The active flag is set last, after every other field is ready.
            ch_Teki1_1_C_R_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_R_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V3_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If


    End Sub
    '<<< 2019/11/11 Mod >>>-End------------------------------------------------------------------------------------------------------------------------------------------------

    Private Sub SetPtn5Teki1_1_C_R_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        ' Fires when the counter equals 5 * i. Slots i, 20 + i and 40 + i are one entry in each
        ' 20-slot lane, so counter 10 arms slots 2, 22 and 42.
        If ch_Teki1_1_C_R_V3_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_C_R_V3_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_R_V3_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_R_V3_Val0_0_0(Kazu0, 40 + i)
        End If

    End Sub

    Private Sub SetPtn3Teki1_1_C_R_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        ' Same as the 5-step pattern but spaced 3 ticks apart, firing at counter 3 * i.
        If ch_Teki1_1_C_R_V3_Val0_0_0_cnt(Kazu0) = 3 * i Then
            PutTeki1_1_C_R_V3_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_R_V3_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_R_V3_Val0_0_0(Kazu0, 40 + i)
        End If

    End Sub

    '<<< 2019/11/11 Mod >>>-Strat----------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub SetTeki1_1_C_R_V3_Val0_0_0(ByVal Kazu0 As Integer)

        ' The counter rises before the pattern check, so the checks see values 1 to 95 in each
        ' cycle.
        ch_Teki1_1_C_R_V3_Val0_0_0_cnt(Kazu0) += 1

        If m_Back_No = 6 Then

            '<<<st6_sfs6_2_val01>>>
            If Kazu0 = 37 Or Kazu0 = 40 Or Kazu0 = 41 Then
                ' Counts of 5, 10, ..., 95 arm groups 1 to 19 in turn, giving a burst of three
                ' slots every 5 calls.
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_C_R_V3_Val0_0_0(Kazu0, i)
                Next i

                ' Resetting at 95, right after group 19 launches, gives a 95-call cycle. Rows not
                ' listed here still count up but launch nothing in this stage.
                If ch_Teki1_1_C_R_V3_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_R_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If

        End If

        '<<<st7_sfs0_2_val00>>>
        '<<<st7_sfs1_1_val01>>>
        '<<<st7_sfs3_1_val00>>>
        '<<<st7_sfs2_1_val01>>>
        '<<<st7_sfs6_0_val02>>>
        If m_Back_No = 7 Then
            ' Stage 7 uses the same 5-step schedule for rows 0-13, 16-18 and 25, the same rows
            ' that Put and Draw handle.
            If (Kazu0 >= 0 And Kazu0 <= 13) Or (Kazu0 >= 16 And Kazu0 <= 18) Or Kazu0 = 25 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_C_R_V3_Val0_0_0(Kazu0, i)
                Next i

                If ch_Teki1_1_C_R_V3_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_R_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub
    '<<< 2019/11/11 Mod >>>-End------------------------------------------------------------------------------------------------------------------------------------------------

    Private Sub Move_Ptn_No1_Teki1_1_C_R_V3_0_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer)

        ' Sets the heading directly from whole degrees with no timer; for example, 90 gives pi/2.
        ch_Teki1_1_C_R_V3_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180

    End Sub

    ''' <summary>
    ''' Steers a slot by its drt tick count. Ticks 1 to 11 hold the heading at KakuDo0 degrees,
    ''' ticks 12 to 74 add KakuDo1 degrees per tick, and ticks 75 to 400 add KakuDo2. For example,
    ''' with KakuDo0 = 90 and KakuDo1 = -0.4, the heading after tick 74 is 90 - 0.4 * 63 = 64.8
    ''' degrees.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_R_V3_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

        ch_Teki1_1_C_R_V3_Val0_0_0_drt(ie0, ie1) += 1

        If ch_Teki1_1_C_R_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_R_V3_Val0_0_0_drt(ie0, ie1) <= 11 Then
            ch_Teki1_1_C_R_V3_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If

        If ch_Teki1_1_C_R_V3_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_R_V3_Val0_0_0_drt(ie0, ie1) <= 74 Then
            ch_Teki1_1_C_R_V3_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If

        If ch_Teki1_1_C_R_V3_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_R_V3_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_C_R_V3_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If

        ' Reaching 401 zeroes drt, so a long-lived slot snaps back to KakuDo0 on its next tick.
        If ch_Teki1_1_C_R_V3_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_C_R_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub

    '<<< 2019/11/11 Mod >>>-Strat----------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub MoveTeki1_1_C_R_V3_Val0_0_0()

        ' Makes one pass over all 65 x 60 slots. For each active slot it steers, moves, retires
        ' and tests for a hit, in that order.
        For i0 As Integer = 0 To 64
            For j0 As Integer = 0 To 59

                If ch_Teki1_1_C_R_V3_Val0_0_0_active(i0, j0) = 1 Then

                    If m_Back_No = 6 Then

                        'st6_sfs6_2_val01
                        If i0 = 37 Then
                            ' Row 37's lanes start at 90, 98 and 82 degrees and all turn by -0.4
                            ' degrees per tick, so the three streams fan out and curve together.
                            If j0 >= 0 And j0 <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_Val0_0_0(i0, j0, 90, -0.4, -0.4)
                            End If
                            If j0 >= 20 And j0 <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_Val0_0_0(i0, j0, 98, -0.4, -0.4)
                            End If
                            If j0 >= 40 And j0 <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_Val0_0_0(i0, j0, 82, -0.4, -0.4)
                            End If
                        End If

                    End If

                    '<<<st7_sfs0_2_val00>>>
                    '<<<st7_sfs1_1_val01>>>
                    '<<<st7_sfs3_1_val00>>>
                    '<<<st7_sfs2_1_val01>>>
                    '<<<st7_sfs6_0_val02>>>
                    If m_Back_No = 7 Then

                        If (i0 >= 0 And i0 <= 7) Or (i0 >= 16 And i0 <= 18) Then
                            If j0 >= 0 And j0 <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_Val0_0_0(i0, j0, 90, -0.4, -0.4)
                            End If
                            If j0 >= 20 And j0 <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_Val0_0_0(i0, j0, 98, -0.4, -0.4)
                            End If
                            If j0 >= 40 And j0 <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_Val0_0_0(i0, j0, 82, -0.4, -0.4)
                            End If
                        End If

                        ' Rows 8 to 13 use lanes at 90, 82 and 74 degrees instead, all turning the
                        ' same way.
                        If i0 >= 8 And i0 <= 13 Then
                            If j0 >= 0 And j0 <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_Val0_0_0(i0, j0, 90, -0.4, -0.4)
                            End If
                            If j0 >= 20 And j0 <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_Val0_0_0(i0, j0, 82, -0.4, -0.4)
                            End If
                            If j0 >= 40 And j0 <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_Val0_0_0(i0, j0, 74, -0.4, -0.4)
                            End If
                        End If

                        ' Row 25 turns faster, at -0.6 degrees per tick.
                        If i0 = 25 Then
                            If j0 >= 0 And j0 <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_Val0_0_0(i0, j0, 90, -0.6, -0.6)
                            End If
                            If j0 >= 20 And j0 <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_Val0_0_0(i0, j0, 82, -0.6, -0.6)
                            End If
                            If j0 >= 40 And j0 <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_Val0_0_0(i0, j0, 74, -0.6, -0.6)
                            End If
                        End If

                    End If '<<<2019/11/11 Add>>>

                    ' Steps along the heading. At dr = pi/2 the slot moves straight down by 13; at
                    ' 98 degrees it moves about 1.81 left and 12.87 down.
                    ch_Teki1_1_C_R_V3_Val0_0_0_x(i0, j0) += ch_Teki1_1_C_R_V3_Val0_0_0_dx(i0, j0) * Math.Cos(ch_Teki1_1_C_R_V3_Val0_0_0_dr(i0, j0))
                    ch_Teki1_1_C_R_V3_Val0_0_0_y(i0, j0) += ch_Teki1_1_C_R_V3_Val0_0_0_dy(i0, j0) * Math.Sin(ch_Teki1_1_C_R_V3_Val0_0_0_dr(i0, j0))

                    ' Outside x from WG - 130 to B270 + WG + 130, or y from -60 to B480 + 60, the
                    ' slot is parked with the Init values and deactivated, which frees it for a
                    ' new Put.
                    If ch_Teki1_1_C_R_V3_Val0_0_0_x(i0, j0) <= -130 + WG Or
                       ch_Teki1_1_C_R_V3_Val0_0_0_x(i0, j0) >= B270 + WG + 130 Or
                       ch_Teki1_1_C_R_V3_Val0_0_0_y(i0, j0) <= -60 Or
                       ch_Teki1_1_C_R_V3_Val0_0_0_y(i0, j0) >= B480 + 60 Then

                        ch_Teki1_1_C_R_V3_Val0_0_0_x(i0, j0) = B270 + 2550
                        ch_Teki1_1_C_R_V3_Val0_0_0_y(i0, j0) = (B480 - 10) / 2
                        ch_Teki1_1_C_R_V3_Val0_0_0_dx(i0, j0) = 0
                        ch_Teki1_1_C_R_V3_Val0_0_0_dy(i0, j0) = 0
                        ch_Teki1_1_C_R_V3_Val0_0_0_active(i0, j0) = 0
                    End If

                    ' The hit test uses the coordinates left after the bounds step in the same
                    ' tick. It applies while the player is active or not already hit.
                    If ch_Teki1_1_C_R_V3_Val0_0_0_x(i0, j0) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box spans x from Px + 20 to Px + 50 and y from Py + 30 to Py
                            ' + 70 of the player, a 30 x 40 region. A hit only sets
                            ' ch_Jiki1_1_BonBon to 1 and leaves the projectile active.
                            If ch_Teki1_1_C_R_V3_Val0_0_0_x(i0, j0) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_R_V3_Val0_0_0_x(i0, j0) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_R_V3_Val0_0_0_y(i0, j0) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_R_V3_Val0_0_0_y(i0, j0) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If

            Next j0
        Next i0

    End Sub
    '<<< 2019/11/11 Mod >>>-End------------------------------------------------------------------------------------------------------------------------------------------------

#End Region


End Class
