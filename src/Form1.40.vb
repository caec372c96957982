' Runs three pools of projectiles. Each pool is kept as parallel 2-D arrays indexed by emitter
' Kazu0 (0–64) and slot Kazu1, holding position, speed, heading in radians and an active flag.
' Init parks every slot at a fixed parking point. Each Set call advances one emitter's counter
' and, at fixed multiples of it, calls Put to launch slots from a point on a circle around
' ch_Teki1_1_Px/Py, aimed at an angle derived from ch_Teki1_1_Rt1_10. Move steps every active
' slot, parks it once it leaves the bounds, and raises ch_Jiki1_1_BonBon when one falls inside a
' box around ch_Jiki1_1_Px/Py. Which emitters launch depends on m_Back_No: 54 in background 7 for
' the first two pools, and 17–29 (background 6) or 0–7 (background 7) for the third.
Partial Public Class Form1
    Inherits Form

#Region "Setuno Val0_0_0 Color=0"

    '-------------------------------------------------------------------------------------
    '　プログラム名：背景物置き Val0_0_0
    '-------------------------------------------------------------------------------------


    '-------------------------------------------------------------------------------------
    '　プログラム名：Teki1_1 Setuno Left V3  0

    Private Sub InitTeki1_1_Setuno_L_V3_Val0_0_0()
        ' Resets all 65 × 60 slots of this pool to the parking point with zero speed, heading and
        ' active flag, and zeroes every emitter's counter. Put only fills slots whose active flag
        ' is 0, so after this every slot can be launched again.
        Dim i As Integer, k As Integer

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        For i = 0 To 64
            For k = 0 To 59
                ' Move writes these same parking values when a slot leaves the bounds, so an
                ' expired slot looks the same as one never fired.
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(i, k) = B270 + 2550
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(i, k) = (B480 - 10) / 2
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_dx(i, k) = 0
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_dy(i, k) = 0
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_dr(i, k) = 0
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_drt(i, k) = 0
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_acnt(i, k) = 0

                ch_Teki1_1_Setuno_L_V3_Val0_0_0_stf(i, k) = 0
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_bonbon(i, k) = 0
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_bonbon_cnt(i, k) = 0
                ' The active flag is the gate that Put, Move and Draw all test.
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_active(i, k) = 0
            Next
            'PutCntへ振る Teki
            ch_Teki1_1_Setuno_L_V3_Val0_0_0_cnt(i) = 0
        Next

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
    End Sub

    '-------------------------------------------------------------------------------------
    Private Sub PutTeki1_1_Setuno_L_V3_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)

        ' A slot still in flight is left untouched, so if slot Kazu1 is active when its turn comes
        ' round, that launch is skipped rather than restarting it.
        If ch_Teki1_1_Setuno_L_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

            'X座標,Y座標,X移動量,Y移動量,ラジアン,再向きカウンタ,行動カウンタ,パターンタイマー,ﾎﾞﾝﾎﾞﾝ,ﾎﾞﾝﾎﾞﾝｶｳﾝﾀ,動作有効

            If m_Back_No = 7 Then
                ' Position and heading are computed only for emitter 54 when m_Back_No is 7, which
                ' is the only case in which the matching Set routine reaches Put.
                If Kazu0 = 54 Then
                    '***
                    ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 90 - 1.1 * ch_Teki1_1_Rt1_2(Kazu0) + 90 + 146 * Math.Cos((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ' The start point lies on a circle of radius 146 at angle 90 + 1.1 × Rt1_10
                    ' degrees. The x offsets reduce to Px − 75 − 1.1 × Rt1_2, and the y offsets to
                    ' Py − 63. Example: Rt1_10 = 0 gives 90°, cos ≈ 0 and sin = 1, so the slot
                    ' starts at (Px − 75 − 1.1 × Rt1_2, Py + 83).
                    ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 46 - 31 - 67 - 115 + 196 + 146 * Math.Sin((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ' Slots 0–19 head along the launch angle, 20–39 head 20° more and 40–59 head
                    ' 20° less, so one slot from each band gives a three-way spread. At Rt1_10 = 0
                    ' the headings are 90°, 110° and 70°.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Setuno_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Setuno_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (110 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Setuno_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (70 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    '***
                End If
            End If

            '***
            ch_Teki1_1_Setuno_L_V3_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ' Move multiplies dx and dy by the cosine and sine of dr, so each slot covers 9 units
            ' per Move call along its heading. At 110° that is about −3.08 in x and +8.46 in y.
            ch_Teki1_1_Setuno_L_V3_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_L_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_Setuno_L_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Setuno_L_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Active is set last. It then stays 1 until Move parks the slot.
            ch_Teki1_1_Setuno_L_V3_Val0_0_0_active(Kazu0, Kazu1) = 1

            '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        End If
    End Sub

    '-------------------------------------------------------------------------------------
    Private Sub SetPtn1Teki1_1_Setuno_L_V3_Val0_0_0(Kazu0 As Integer, i As Integer)

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        If ch_Teki1_1_Setuno_L_V3_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            ' i + 3 × i equals 4 × i, so slot i is launched alone when the counter equals 4i.
            PutTeki1_1_Setuno_L_V3_Val0_0_0(Kazu0, i)
        End If

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
    End Sub
    '-------------------------------------------------------------------------------------
    Private Sub SetPtn5Teki1_1_Setuno_L_V3_Val0_0_0(Kazu0 As Integer, i As Integer)

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        If ch_Teki1_1_Setuno_L_V3_Val0_0_0_cnt(Kazu0) = 5 * i Then
            ' When the counter equals 5i, slot i of each 20-slot heading band is launched
            ' together, giving a volley of three.
            PutTeki1_1_Setuno_L_V3_Val0_0_0(Kazu0, i)
            PutTeki1_1_Setuno_L_V3_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_Setuno_L_V3_Val0_0_0(Kazu0, 40 + i)
        End If

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
    End Sub

    '-------------------------------------------------------------------------------------
    Private Sub SetTeki1_1_Setuno_L_V3_Val0_0_0(Kazu0 As Integer)
        ' The counter is increased before any test, so after Init or a reset the first value
        ' compared is 1, not 0.
        Dim i As Integer

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        ch_Teki1_1_Setuno_L_V3_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 7 Then
            If Kazu0 = 54 Then
                ' The counter runs from 1 to 95, so it equals 5i only at 5, 10, …, 95, that is for
                ' i = 1 to 19. At most one i matches per call.
                For i = 0 To 19
                    SetPtn5Teki1_1_Setuno_L_V3_Val0_0_0(Kazu0, i)
                Next
                ' The reset comes after the loop, so count 95 still launches i = 19 before the
                ' counter returns to 0. That gives a 95-call cycle with 19 volleys. For any other
                ' emitter or background the counter only climbs and nothing is launched.
                If ch_Teki1_1_Setuno_L_V3_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Setuno_L_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
    End Sub

    '-------------------------------------------------------------------------------------
    Private Sub MoveTeki1_1_Setuno_L_V3_Val0_0_0()
        ' Steps the active slots of all 65 emitters, not just emitter 54, and tests each one
        ' against the ch_Jiki1_1 box. Its work does not depend on the Set counters.
        Dim i As Integer, k As Integer

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        For i = 0 To 64
            For k = 0 To 59
                If ch_Teki1_1_Setuno_L_V3_Val0_0_0_active(i, k) = 1 Then

                    '***
                    ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(i, k) += ch_Teki1_1_Setuno_L_V3_Val0_0_0_dx(i, k) * Math.Cos(ch_Teki1_1_Setuno_L_V3_Val0_0_0_dr(i, k))
                    ' Position is advanced before the bounds test and the hit test, so both see
                    ' this call's new coordinates.
                    ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(i, k) += ch_Teki1_1_Setuno_L_V3_Val0_0_0_dy(i, k) * Math.Sin(ch_Teki1_1_Setuno_L_V3_Val0_0_0_dr(i, k))
                    ' The inclusive limits are WG − 130 and B270 + WG + 130 in x, and −60 and B480
                    ' + 60 in y. Touching a limit exactly also retires the slot.
                    If ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(i, k) <= -130 + WG Or ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(i, k) >= B270 + WG + 130 Or ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(i, k) <= -60 Or ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(i, k) >= B480 + 60 Then
                        ' Retiring writes Init's parking values and clears active, which frees the
                        ' slot for the next launch Put makes there.
                        ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(i, k) = B270 + 2550
                        ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(i, k) = (B480 - 10) / 2
                        ch_Teki1_1_Setuno_L_V3_Val0_0_0_dx(i, k) = 0
                        ch_Teki1_1_Setuno_L_V3_Val0_0_0_dy(i, k) = 0
                        ch_Teki1_1_Setuno_L_V3_Val0_0_0_active(i, k) = 0
                    End If

                    ''***
                    If ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(i, k) > 0 Then
                        '***
                        'アクティブ状態と無敵状態なら☆☆☆☆☆☆☆ボンボン判定
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            '***
                            'X座標
                            If ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(i, k) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(i, k) <= ch_Jiki1_1_Px + 50 Then
                                'Y座標
                                If ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(i, k) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(i, k) <= ch_Jiki1_1_Py + 70 Then
                                    ' The hit box runs from Px + 20 to Px + 50 in x and from Py +
                                    ' 30 to Py + 70 in y, inclusive. It is tested only when the
                                    ' slot's x is above 0 and ch_Jiki1_1_Active is 1 or
                                    ' ch_Jiki1_1_BonBon is 0. The flag is only raised here, never
                                    ' cleared, so several hits in one pass have the same effect as
                                    ' one.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                            '***
                        End If
                        '***
                    End If
                    '***

                End If
            Next
        Next

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
    End Sub

    '-------------------------------------------------------------------------------------
    Private Sub DrawTeki1_1_Setuno_L_V3_Val0_0_0(CanvasWork As Bitmap)
        ' Draws only emitter 54's slots and only in background 7, the same case that Set launches.
        ' Each active slot gets its own Matrix and Graphics, and both are disposed before the next
        ' slot.
        Dim i As Integer, k As Integer, Gra As Graphics, Mat As Drawing2D.Matrix

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        If m_Back_No = 7 Then
            For i = 54 To 54
                For k = 0 To 59
                    If ch_Teki1_1_Setuno_L_V3_Val0_0_0_active(i, k) = 1 Then

                        Mat = New Drawing2D.Matrix() 'インスタンス化
                        ' The heading is converted to degrees and shifted by −90. A slot heading
                        ' straight down (dr = π/2) is drawn unrotated, and one at 110° is turned
                        ' 20°. CInt rounds both the angle and the pivot to whole numbers, and the
                        ' pivot is the slot's point, which is also the sprite's centre.
                        Mat.RotateAt(CInt(-90 + (ch_Teki1_1_Setuno_L_V3_Val0_0_0_dr(i, k) * 180) / Math.PI), New Point(CInt(ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(i, k)), CInt(ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(i, k))))
                        '座標変換を設定(傾けて,おいて,移動する)



                        Gra = Graphics.FromImage(CanvasWork)
                        Gra.Transform = Mat
                        ' Copies the 42×40 top-left region of PicSt7_Fbs0_7_Val00's image into a
                        ' 42×40 rectangle at (x − 21, y − 20). That centres the sprite on the
                        ' slot, under the rotation set above.
                        Gra.DrawImage(PicSt7_Fbs0_7_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(i, k) - 21), CInt(ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(i, k) - 20)), New System.Drawing.Size(42, 40)), New Rectangle(New Point(0, 0), New System.Drawing.Size(42, 40)), GraphicsUnit.Pixel)
                        ' Releases the GDI+ objects made for this slot. CanvasWork itself is not
                        ' disposed here.
                        Gra.Dispose()
                        Mat.Dispose()

                    End If
                Next
            Next

        End If

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
    End Sub
    '-------------------------------------------------------------------------------------

#End Region
#Region "Setuno Val0_0_0 Color=1"

    '-------------------------------------------------------------------------------------
    '　プログラム名：背景物置き Val0_0_0
    '-------------------------------------------------------------------------------------


    '-------------------------------------------------------------------------------------
    '　プログラム名：Teki1_1 Setuno Right V3  0
    Private Sub InitTeki1_1_Setuno_R_V3_Val0_0_0()
        ' Performs the same reset as the left pool, but on the separate _R_ arrays, so the two
        ' pools keep their slots and counters independently.
        Dim i As Integer, k As Integer

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        For i = 0 To 64
            For k = 0 To 59
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(i, k) = B270 + 2550
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(i, k) = (B480 - 10) / 2
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_dx(i, k) = 0
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_dy(i, k) = 0
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_dr(i, k) = 0
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_drt(i, k) = 0
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_acnt(i, k) = 0

                ch_Teki1_1_Setuno_R_V3_Val0_0_0_stf(i, k) = 0
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_bonbon(i, k) = 0
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_bonbon_cnt(i, k) = 0
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_active(i, k) = 0
            Next
            'PutCntへ振る Teki
            ch_Teki1_1_Setuno_R_V3_Val0_0_0_cnt(i) = 0
        Next

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
    End Sub

    '-------------------------------------------------------------------------------------
    Private Sub PutTeki1_1_Setuno_R_V3_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)

        ' As in the left pool, a slot in flight is not relaunched.
        If ch_Teki1_1_Setuno_R_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

            'X座標,Y座標,X移動量,Y移動量,ラジアン,再向きカウンタ,行動カウンタ,パターンタイマー,ﾎﾞﾝﾎﾞﾝ,ﾎﾞﾝﾎﾞﾝｶｳﾝﾀ,動作有効

            If m_Back_No = 7 Then
                If Kazu0 = 54 Then
                    '***
                    ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 + 90 + 1.1 * ch_Teki1_1_Rt1_2(Kazu0) + 90 + 146 * Math.Cos((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ' This is the same Py − 63 + 146 sin(angle) as the left pool, so both pools
                    ' start at the same height.
                    ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 46 - 31 - 67 - 115 + 196 + 146 * Math.Sin((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ' These are the same three heading bands as the left pool, so each side fires
                    ' its own three-way spread.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Setuno_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Setuno_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (110 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Setuno_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (70 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    '***
                End If
            End If

            '***
            ch_Teki1_1_Setuno_R_V3_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_R_V3_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_R_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_Setuno_R_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Setuno_R_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V3_Val0_0_0_active(Kazu0, Kazu1) = 1

            '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        End If
    End Sub

    '-------------------------------------------------------------------------------------
    Private Sub SetPtn1Teki1_1_Setuno_R_V3_Val0_0_0(Kazu0 As Integer, i As Integer)

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        If ch_Teki1_1_Setuno_R_V3_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            ' As on the left, this matches at counter 4i and launches a single slot.
            PutTeki1_1_Setuno_R_V3_Val0_0_0(Kazu0, i)
        End If

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
    End Sub
    '-------------------------------------------------------------------------------------
    Private Sub SetPtn5Teki1_1_Setuno_R_V3_Val0_0_0(Kazu0 As Integer, i As Integer)

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        If ch_Teki1_1_Setuno_R_V3_Val0_0_0_cnt(Kazu0) = 5 * i Then
            ' Launches the matching slot in each of the right pool's three heading bands.
            PutTeki1_1_Setuno_R_V3_Val0_0_0(Kazu0, i)
            PutTeki1_1_Setuno_R_V3_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_Setuno_R_V3_Val0_0_0(Kazu0, 40 + i)
        End If

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
    End Sub

    '-------------------------------------------------------------------------------------
    Private Sub SetTeki1_1_Setuno_R_V3_Val0_0_0(Kazu0 As Integer)
        Dim i As Integer

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        ch_Teki1_1_Setuno_R_V3_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 7 Then
            If Kazu0 = 54 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Setuno_R_V3_Val0_0_0(Kazu0, i)
                Next
                ' The right pool has the same 95-call cycle, with i = 19 launched at count 95 just
                ' before the reset.
                If ch_Teki1_1_Setuno_R_V3_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Setuno_R_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
    End Sub

    '-------------------------------------------------------------------------------------
    Private Sub MoveTeki1_1_Setuno_R_V3_Val0_0_0()
        ' Stepping, retiring and the hit test are the same as the left pool's, applied to the _R_
        ' arrays.
        Dim i As Integer, k As Integer

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        For i = 0 To 64
            For k = 0 To 59
                If ch_Teki1_1_Setuno_R_V3_Val0_0_0_active(i, k) = 1 Then

                    '***
                    ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(i, k) += ch_Teki1_1_Setuno_R_V3_Val0_0_0_dx(i, k) * Math.Cos(ch_Teki1_1_Setuno_R_V3_Val0_0_0_dr(i, k))
                    ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(i, k) += ch_Teki1_1_Setuno_R_V3_Val0_0_0_dy(i, k) * Math.Sin(ch_Teki1_1_Setuno_R_V3_Val0_0_0_dr(i, k))
                    If ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(i, k) <= -130 + WG Or ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(i, k) >= B270 + WG + 130 Or ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(i, k) <= -60 Or ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(i, k) >= B480 + 60 Then
                        ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(i, k) = B270 + 2550
                        ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(i, k) = (B480 - 10) / 2
                        ch_Teki1_1_Setuno_R_V3_Val0_0_0_dx(i, k) = 0
                        ch_Teki1_1_Setuno_R_V3_Val0_0_0_dy(i, k) = 0
                        ch_Teki1_1_Setuno_R_V3_Val0_0_0_active(i, k) = 0
                    End If

                    ''***
                    If ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(i, k) > 0 Then
                        '***
                        'アクティブ状態と無敵状態なら☆☆☆☆☆☆☆ボンボン判定
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            '***
                            'X座標
                            If ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(i, k) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(i, k) <= ch_Jiki1_1_Px + 50 Then
                                'Y座標
                                If ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(i, k) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(i, k) <= ch_Jiki1_1_Py + 70 Then
                                    ' Both pools write the same ch_Jiki1_1_BonBon, so a hit from
                                    ' either one has the same effect.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                            '***
                        End If
                        '***
                    End If
                    '***

                End If
            Next
        Next

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
    End Sub

    '-------------------------------------------------------------------------------------
    Private Sub DrawTeki1_1_Setuno_R_V3_Val0_0_0(CanvasWork As Bitmap)
        ' Uses the same sprite, rotation rule and emitter filter as the left Draw, so the two
        ' pools differ on screen only in where they start.
        Dim i As Integer, k As Integer, Gra As Graphics, Mat As Drawing2D.Matrix

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        If m_Back_No = 7 Then
            For i = 54 To 54
                For k = 0 To 59
                    If ch_Teki1_1_Setuno_R_V3_Val0_0_0_active(i, k) = 1 Then

                        '座標変換
                        Mat = New Drawing2D.Matrix() 'インスタンス化
                        ' Rotates by −90 plus the heading in degrees, rounded by CInt, about the
                        ' slot's point, as on the left.
                        Mat.RotateAt(CInt(-90 + (ch_Teki1_1_Setuno_R_V3_Val0_0_0_dr(i, k) * 180) / Math.PI), New Point(CInt(ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(i, k)), CInt(ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(i, k))))
                        '座標変換を設定(傾けて,おいて,移動する)



                        Gra = Graphics.FromImage(CanvasWork)
                        Gra.Transform = Mat
                        Gra.DrawImage(PicSt7_Fbs0_7_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(i, k) - 21), CInt(ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(i, k) - 20)), New System.Drawing.Size(42, 40)), New Rectangle(New Point(0, 0), New System.Drawing.Size(42, 40)), GraphicsUnit.Pixel)
                        Gra.Dispose()
                        Mat.Dispose()

                    End If
                Next
            Next
        End If

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
    End Sub
    '-------------------------------------------------------------------------------------

#End Region
#Region "Setuno Val0_0_0 Color=2"

    '-------------------------------------------------------------------------------------
    '　プログラム名：背景物置き Val0_0_0
    '-------------------------------------------------------------------------------------

    '-------------------------------------------------------------------------------------
    '　プログラム名：Teki1_1 Hou_C_Val0_0_0
    Private Sub InitTeki1_1_Hou_C_V1_Val0_0_0()
        ' This pool has 20 slots per emitter instead of 60. Move also loops k from 0 to 19, so
        ' both bounds must change together if the pool is resized.
        Dim i As Integer, k As Integer

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        For i = 0 To 64
            For k = 0 To 19
                ch_Teki1_1_Hou_C_V1_Val0_0_0_x(i, k) = B270 + 2550
                ch_Teki1_1_Hou_C_V1_Val0_0_0_y(i, k) = (B480 - 10) / 2
                ch_Teki1_1_Hou_C_V1_Val0_0_0_dx(i, k) = 0
                ch_Teki1_1_Hou_C_V1_Val0_0_0_dy(i, k) = 0
                ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(i, k) = 0
                ch_Teki1_1_Hou_C_V1_Val0_0_0_drt(i, k) = 0
                ch_Teki1_1_Hou_C_V1_Val0_0_0_acnt(i, k) = 0

                ch_Teki1_1_Hou_C_V1_Val0_0_0_stf(i, k) = 0
                ch_Teki1_1_Hou_C_V1_Val0_0_0_bonbon(i, k) = 0
                ch_Teki1_1_Hou_C_V1_Val0_0_0_bonbon_cnt(i, k) = 0
                ch_Teki1_1_Hou_C_V1_Val0_0_0_active(i, k) = 0

            Next
            'PutCntへ振る Teki
            ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(i) = 0
        Next

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

    End Sub
    '-------------------------------------------------------------------------------------
    Private Sub PutTeki1_1_Hou_C_V1_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)

        ' An in-flight slot is skipped, as in the other pools.
        If ch_Teki1_1_Hou_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

            'X座標,Y座標,X移動量,Y移動量,ラジアン,再向きカウンタ,行動カウンタ,パターンタイマー,ﾎﾞﾝﾎﾞﾝ,ﾎﾞﾝﾎﾞﾝｶｳﾝﾀ,動作有効

            If m_Back_No = 6 Then
                ' In background 6, emitters 17–29 launch on a circle of radius 59 at angle 90 +
                ' 1.5 × Rt1_10 degrees, with x = Px + 15 + 59 cos(angle). For emitters 17–20 the y
                ' centre is Py + 160. Example: Rt1_10 = 10 gives 105°, so x ≈ Px − 0.3 and y ≈ Py
                ' + 217.
                If Kazu0 >= 17 And Kazu0 <= 20 Then
                    '***
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 11 + 26 + 59 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 12 + 51 + 14 + 80 + 27 + 59 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ' Each slot heads along the launch angle itself, so there is no spread. The
                    ' Kazu1 test always holds for the 20 slots this pool has.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
                ' Emitters 21–29 share the same x but use a y centre of Py + 15 instead of Py +
                ' 160.
                If Kazu0 >= 21 And Kazu0 <= 29 Then
                    '***
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 11 + 26 + 59 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 12 + 27 + 59 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
            End If

            If m_Back_No = 7 Then
                ' Background 7 uses emitters 0–7 with radius 69: x = Px + 15 + 69 cos(angle) and y
                ' = Py + 15 + 69 sin(angle).
                If Kazu0 >= 0 And Kazu0 <= 7 Then
                    '***
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 14 + 29 + 69 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 44 + 59 + 69 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
            End If

            '***
            ch_Teki1_1_Hou_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ' Speed is 9 per Move call, the same as in the other two pools.
            ch_Teki1_1_Hou_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Hou_C_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_C_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_Hou_C_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Hou_C_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_C_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Marks the slot live for Move, the same as in the other pools.
            ch_Teki1_1_Hou_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 1

            '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        End If
    End Sub

    '-------------------------------------------------------------------------------------
    Private Sub SetPtn1Teki1_1_Hou_C_V1_Val0_0_0(Kazu0 As Integer, i As Integer)

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        If ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            ' Matches at counter 4i, which is the same count SetPtn4 tests.
            PutTeki1_1_Hou_C_V1_Val0_0_0(Kazu0, i)
        End If

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
    End Sub
    '-------------------------------------------------------------------------------------
    Private Sub SetPtn4Teki1_1_Hou_C_V1_Val0_0_0(Kazu0 As Integer, i As Integer)

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        If ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) = 4 * i Then
            ' Launches slot i at count 4i. For i = 1 to 19 that is counts 4 to 76, one bullet
            ' every 4 calls, then nothing from 77 until the reset at 95.
            PutTeki1_1_Hou_C_V1_Val0_0_0(Kazu0, i)
        End If

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
    End Sub

    '-------------------------------------------------------------------------------------
    Private Sub SetPtn5Teki1_1_Hou_C_V1_Val0_0_0(Kazu0 As Integer, i As Integer)

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        If ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) = 5 * i Then
            ' Launches slot i at count 5i, that is 5, 10, …, 95, one bullet every 5 calls with no
            ' pause in the cycle.
            PutTeki1_1_Hou_C_V1_Val0_0_0(Kazu0, i)
        End If

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
    End Sub

    '-------------------------------------------------------------------------------------
    Private Sub SetTeki1_1_Hou_C_V1_Val0_0_0(Kazu0 As Integer)
        Dim i As Integer

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) += 1

        If m_Back_No = 6 Then
            ' The 17–29 range here spans both of Put's background-6 branches, so each of these
            ' emitters gets its start point from one of them.
            If Kazu0 >= 17 And Kazu0 <= 29 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Hou_C_V1_Val0_0_0(Kazu0, i)
                Next
                ' The reset after the loop lets count 95 launch slot 19 first.
                If ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

        If m_Back_No = 7 Then
            If Kazu0 >= 0 And Kazu0 <= 7 Then
                For i = 0 To 19
                    ' In background 7, emitters 0–7 use the 4-count rhythm inside the same 95-call
                    ' cycle.
                    SetPtn4Teki1_1_Hou_C_V1_Val0_0_0(Kazu0, i)
                Next
                ' Emitters outside both ranges never reset, but they also never launch.
                If ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
    End Sub

    '-------------------------------------------------------------------------------------
    Private Sub MoveTeki1_1_Hou_C_V1_Val0_0_0()
        ' This is the same stepping, parking and hit test as the other pools, over 20 slots per
        ' emitter.
        Dim i As Integer, k As Integer

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        For i = 0 To 64
            For k = 0 To 19
                If ch_Teki1_1_Hou_C_V1_Val0_0_0_active(i, k) = 1 Then

                    '***
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_x(i, k) += ch_Teki1_1_Hou_C_V1_Val0_0_0_dx(i, k) * Math.Cos(ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(i, k))
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_y(i, k) += ch_Teki1_1_Hou_C_V1_Val0_0_0_dy(i, k) * Math.Sin(ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(i, k))
                    ' Uses the same inclusive bounds as the other pools, WG − 130 to B270 + WG +
                    ' 130 in x and −60 to B480 + 60 in y.
                    If ch_Teki1_1_Hou_C_V1_Val0_0_0_x(i, k) <= -130 + WG Or ch_Teki1_1_Hou_C_V1_Val0_0_0_x(i, k) >= B270 + WG + 130 Or ch_Teki1_1_Hou_C_V1_Val0_0_0_y(i, k) <= -60 Or ch_Teki1_1_Hou_C_V1_Val0_0_0_y(i, k) >= B480 + 60 Then
                        ch_Teki1_1_Hou_C_V1_Val0_0_0_x(i, k) = B270 + 2550
                        ch_Teki1_1_Hou_C_V1_Val0_0_0_y(i, k) = (B480 - 10) / 2
                        ch_Teki1_1_Hou_C_V1_Val0_0_0_dx(i, k) = 0
                        ch_Teki1_1_Hou_C_V1_Val0_0_0_dy(i, k) = 0
                        ' Clearing active frees the slot for Put's next launch.
                        ch_Teki1_1_Hou_C_V1_Val0_0_0_active(i, k) = 0
                    End If

                    ''***
                    If ch_Teki1_1_Hou_C_V1_Val0_0_0_x(i, k) > 0 Then
                        '***
                        'アクティブ状態と無敵状態なら☆☆☆☆☆☆☆ボンボン判定
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            '***
                            'X座標
                            If ch_Teki1_1_Hou_C_V1_Val0_0_0_x(i, k) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Hou_C_V1_Val0_0_0_x(i, k) <= ch_Jiki1_1_Px + 50 Then
                                'Y座標
                                If ch_Teki1_1_Hou_C_V1_Val0_0_0_y(i, k) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Hou_C_V1_Val0_0_0_y(i, k) <= ch_Jiki1_1_Py + 70 Then
                                    ' Shares the ch_Jiki1_1_BonBon flag with the other pools, and
                                    ' is raised only inside the same 30 × 40 box.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                            '***
                        End If
                        '***
                    End If
                    '***

                End If
            Next
        Next

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
    End Sub

    '-------------------------------------------------------------------------------------

#End Region

End Class
