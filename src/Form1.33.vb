' Runs pools of enemy projectiles stored in Form1's parallel 2D arrays. The first index picks a
' launcher row, whose position comes from ch_Teki1_1_Px/Py, and the second picks a slot within
' that row. Each Set call advances a per-row counter, and the SetPtn helpers compare it with
' multiples of a slot number to decide when Put activates slots, giving each a spawn offset, an
' angle and a speed. Move steps every active slot along its angle, parks slots that leave the play
' area and raises the player-hit flag ch_Jiki1_1_BonBon, while Draw paints rotated sprites for
' stages 6 and 7 only. m_Back_No chooses which launcher rows spawn and draw, and Init parks every
' slot and clears the counters.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '============================================================================================
    '敵(Teki1_1_Arm_L_V7_Val0_0_0) 
    '============================================================================================
    Private Sub MoveTeki1_1_Arm_L_V7_Val0_0_0()
        '======================================================================================
        For i As Integer = 0 To 64 Step 1
            ' All 65 × 140 left-arm slots are visited on every call, whatever the stage, and the
            ' flag test below skips inactive ones. x grows by dx·cos(dr) and y by dy·sin(dr), so
            ' with dx = dy the bullet steps that distance along angle dr. Screen y grows downward,
            ' so dr = π/2 heads straight down.
            For j As Integer = 0 To 139 Step 1
                If ch_Teki1_1_Arm_L_V7_Val0_0_0_active(i, j) = 1 Then
                    ' Worked step with dx = dy = 9 and dr = 100° (about 1.745 rad): x changes by
                    ' 9·cos ≈ −1.56 and y by 9·sin ≈ +8.86, a move down and slightly left.
                    ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) = ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) + ch_Teki1_1_Arm_L_V7_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(i, j))
                    ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) = ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) + ch_Teki1_1_Arm_L_V7_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(i, j))
                    ' The kill box reaches 130 px past the left edge (shifted by WG), 130 px past
                    ' B270 + WG on the right, 60 px above 0 and 60 px below B480. Or evaluates all
                    ' four tests, and any single true result parks the slot.
                    If (ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) <= -130 + WG Or ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) >= B270 + WG + 130 Or ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) >= B480 + 60) Then
                        ' Parking sends the slot 2550 px right of B270 at mid-height, clears its
                        ' speed and frees it so Put can reuse it. dr, stf and the other
                        ' bookkeeping fields keep their old values.
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) = B270 + 2550
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) = ((B480 - 10)) / 2
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_active(i, j) = 0
                    End If
                    '==========================================================================
                    If ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) > 0 Then
                        ' The collision test runs whenever the player is active or no hit is
                        ' flagged yet. It only sets ch_Jiki1_1_BonBon to 1. The bullet stays
                        ' active and keeps moving, and nothing here clears the flag.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit window covers x from Px + 20 to Px + 50 and y from Py + 30
                            ' to Py + 70, both ends inclusive, and only the bullet's centre point
                            ' is tested, not its sprite. Example: a player at (100, 300) is hit by
                            ' a bullet centred at (135, 350).
                            If ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                    '==========================================================================
                End If
            Next
        Next
    End Sub
    '============================================================================================
    Private Sub DrawTeki1_1_Arm_L_V7_Val0_0_0(ByVal CanvasWork As Bitmap)
        '======================================================================================
        If (m_Back_No = 6) Then
            ' On stage 6 only rows 30–33 are drawn, all with the same 20 × 44 sprite. Active slots
            ' in other rows still move and can still hit, but they are not painted.
            For i As Integer = 30 To 33 Step 1
                For j As Integer = 0 To 139 Step 1
                    If ch_Teki1_1_Arm_L_V7_Val0_0_0_active(i, j) = 1 Then
                        ' The rotation is dr in degrees minus 90, rounded to a whole degree by
                        ' CInt. A slot heading straight down (dr = π/2) draws unrotated, and one
                        ' at dr = 100° draws turned 10° clockwise on screen, in step with its 10°
                        ' swing from straight down.
                        Dim matrix As New Drawing2D.Matrix
                        matrix.RotateAt(CInt((-90 + ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j))))
                        ' A fresh Graphics is created and disposed for each bullet so the
                        ' Transform affects that one sprite only. The matrix pivots on the bullet
                        ' centre and the destination rectangle is centred on the same point (x −
                        ' 10, y − 22 for 20 × 44), so the sprite spins in place.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        ' The source rectangle takes the top-left 20 × 44 pixels of the picture
                        ' box image, the same size as the destination, so the sprite is drawn
                        ' unscaled.
                        g.DrawImage(PicSt6_Sfs4_3_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) - 10), CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) - 22)), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next
            Next
        End If
        '======================================================================================
        If (m_Back_No = 7) Then
            ' On stage 7 only rows 25 and 26 draw, each with its own sprite. Row 25 uses a 22 × 50
            ' image centred with offsets 11 and 25, and row 26 uses a 20 × 48 image with offsets
            ' 10 and 24.
            For i As Integer = 25 To 26 Step 1
                For j As Integer = 0 To 139 Step 1
                    If ch_Teki1_1_Arm_L_V7_Val0_0_0_active(i, j) = 1 Then
                        Dim matrix As New Drawing2D.Matrix
                        matrix.RotateAt(CInt((-90 + ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        If i = 25 Then g.DrawImage(PicSt7_Sfs6_4_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) - 11), CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) - 25)), New Size(22, 50)), New Rectangle(New Point(0, 0), New Size(22, 50)), GraphicsUnit.Pixel)
                        If i = 26 Then g.DrawImage(PicSt7_Sfs7_4_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) - 10), CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) - 24)), New Size(20, 48)), New Rectangle(New Point(0, 0), New Size(20, 48)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next
            Next
        End If
        '======================================================================================
    End Sub
    '============================================================================================
    Private Sub InitTeki1_1_Arm_R_V7_Val0_0_0()
        '======================================================================================
        For i As Integer = 0 To 64 Step 1
            ' Parks all 65 × 140 right-arm slots at the same off-screen rest point that Move uses,
            ' zeroes their motion and bookkeeping fields and marks them inactive.
            For j As Integer = 0 To 139 Step 1
                ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) = B270 + 2550
                ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) = ((B480 - 10)) / 2
                ch_Teki1_1_Arm_R_V7_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_Arm_R_V7_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_Arm_R_V7_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_Arm_R_V7_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_Arm_R_V7_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_Arm_R_V7_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_Arm_R_V7_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_Arm_R_V7_Val0_0_0_active(i, j) = 0
            Next
            ' Resets the per-row counter that Set and SetPtn5 read, so the next Set call starts a
            ' fresh cycle at 1.
            ch_Teki1_1_Arm_R_V7_Val0_0_0_cnt(i) = 0
        Next
    End Sub
    '============================================================================================
    Private Sub PutTeki1_1_Arm_R_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        '======================================================================================
        If ch_Teki1_1_Arm_R_V7_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' Put does nothing for a slot that is already active, so a bullet still flying from an
            ' earlier volley is left alone rather than restarted.
            If m_Back_No = 6 Then
                If Kazu0 >= 30 And Kazu0 <= 33 Then
                    '======================================================================================
                    ch_Teki1_1_Arm_R_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 7.9 * ch_Teki1_1_Rt1_3(Kazu0) + 7.5 * ch_Teki1_1_Rt1_4(Kazu0) + 30
                    ' The constants sum to +272, so a launcher at Py = 50 starts its bullets at y
                    ' = 322, whatever the Rt1 values.
                    ch_Teki1_1_Arm_R_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 125 + 43 + 54 + 300
                    ' The 140 slots form seven groups of 20, with base angles of 90, 100, 80, 110,
                    ' 70, 120 and 60 degrees. One slot from each group gives a fan spread 30°
                    ' either side of straight down, and every group turns together by 1.4° per
                    ' unit of Rt1_10. Example: Rt1_10 = 10 gives group 40–59 an angle of 94°.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (100 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (80 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 60 And Kazu1 <= 79 Then ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (110 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 80 And Kazu1 <= 99 Then ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (70 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 100 And Kazu1 <= 119 Then ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (120 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 120 And Kazu1 <= 139 Then ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (60 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    '======================================================================================
                End If
            End If
            ' Stage 7 rows 25 and 26 use their own spawn offsets but share the seven-group angle
            ' table with stage 6.
            If m_Back_No = 7 Then
                If Kazu0 = 25 Or Kazu0 = 26 Then
                    '======================================================================================
                    ch_Teki1_1_Arm_R_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 120 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 1.9 * ch_Teki1_1_Rt1_3(Kazu0) + 12.2 * ch_Teki1_1_Rt1_4(Kazu0) + 75
                    ' Reduces to Py + 219 − 10·Rt1_4, so a larger Rt1_4 moves the spawn point up
                    ' as well as right. Rt1_4 = 2 shifts it by +24.4 in x and −20 in y.
                    ch_Teki1_1_Arm_R_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180 - 117 + 520
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (100 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (80 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 60 And Kazu1 <= 79 Then ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (110 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 80 And Kazu1 <= 99 Then ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (70 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 100 And Kazu1 <= 119 Then ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (120 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 120 And Kazu1 <= 139 Then ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (60 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    '======================================================================================
                End If
            End If
            ' From here on the code runs for every stage and row. Outside the stage 6 and 7 cases
            ' above, x, y and dr keep whatever the slot already held, yet the slot is still
            ' activated. Speed is 9 px per Move call along dr.
            ch_Teki1_1_Arm_R_V7_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Arm_R_V7_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Arm_R_V7_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_R_V7_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_R_V7_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Arm_R_V7_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_R_V7_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active last makes the slot live for the next Move and Draw passes.
            ch_Teki1_1_Arm_R_V7_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
        '======================================================================================
    End Sub
    '============================================================================================
    Private Sub SetPtn1Teki1_1_Arm_R_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        '======================================================================================
        If ch_Teki1_1_Arm_R_V7_Val0_0_0_cnt(Kazu0) = i + 3 * i Then PutTeki1_1_Arm_R_V7_Val0_0_0(Kazu0, i)
        '======================================================================================
    End Sub
    '============================================================================================
    Private Sub SetPtn5Teki1_1_Arm_R_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        '======================================================================================
        If ch_Teki1_1_Arm_R_V7_Val0_0_0_cnt(Kazu0) = 5 * i Then
            ' When the row counter reaches 5·i, one slot from each of the seven angle groups
            ' launches at once, giving a seven-way fan. Example: i = 3 fires at count 15 using
            ' slots 3, 23, 43, 63, 83, 103 and 123, and Put skips any of them still in flight.
            PutTeki1_1_Arm_R_V7_Val0_0_0(Kazu0, i)
            PutTeki1_1_Arm_R_V7_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_Arm_R_V7_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_Arm_R_V7_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_Arm_R_V7_Val0_0_0(Kazu0, 80 + i)
            PutTeki1_1_Arm_R_V7_Val0_0_0(Kazu0, 100 + i)
            PutTeki1_1_Arm_R_V7_Val0_0_0(Kazu0, 120 + i)
        End If
        '======================================================================================
    End Sub
    '============================================================================================
    Private Sub SetTeki1_1_Arm_R_V7_Val0_0_0(ByVal Kazu0 As Integer)
        '======================================================================================
        ch_Teki1_1_Arm_R_V7_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_Arm_R_V7_Val0_0_0_cnt(Kazu0) + 1
        '======================================================================================
        If m_Back_No = 6 Then
            ' The counter is raised before the checks, so SetPtn5 sees values from 1 to 95.
            ' Volleys fire at counts 5, 10, …, 95 for i = 1 to 19. Slot i = 0 would need a count
            ' of 0, which this sequence does not present. Rows and stages not matched here still
            ' have their counters raised but are never reset.
            If Kazu0 >= 30 And Kazu0 <= 33 Then
                '======================================================================================
                For i As Integer = 0 To 19 Step 1
                    ' Each of the 20 calls compares the same counter value, so at most one i
                    ' matches per call.
                    SetPtn5Teki1_1_Arm_R_V7_Val0_0_0(Kazu0, i)
                Next
                '======================================================================================
                If ch_Teki1_1_Arm_R_V7_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ' The wrap follows the count-95 volley, making the cycle 95 Set calls long.
                    ' The next call raises the counter to 1.
                    ch_Teki1_1_Arm_R_V7_Val0_0_0_cnt(Kazu0) = 0
                End If
                '======================================================================================
            End If
        End If
        '======================================================================================
        If m_Back_No = 7 Then
            ' Stage 7 runs the same 95-step schedule for rows 25 and 26. The loop variable is
            ' named l, but the calls match the stage 6 block.
            If Kazu0 = 25 Or Kazu0 = 26 Then
                '======================================================================================
                For l As Integer = 0 To 19 Step 1
                    SetPtn5Teki1_1_Arm_R_V7_Val0_0_0(Kazu0, l)
                Next
                '======================================================================================
                If ch_Teki1_1_Arm_R_V7_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Arm_R_V7_Val0_0_0_cnt(Kazu0) = 0
                End If
                '======================================================================================
            End If
        End If
        '======================================================================================
    End Sub
    '============================================================================================
    Private Sub MoveTeki1_1_Arm_R_V7_Val0_0_0()
        '======================================================================================
        For i As Integer = 0 To 64 Step 1
            ' Applies the same stepping, edge parking and player-hit rules as the left-arm Move,
            ' but to the right-arm arrays.
            For j As Integer = 0 To 139 Step 1
                If ch_Teki1_1_Arm_R_V7_Val0_0_0_active(i, j) = 1 Then
                    ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) = ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) + ch_Teki1_1_Arm_R_V7_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(i, j))
                    ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) = ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) + ch_Teki1_1_Arm_R_V7_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(i, j))
                    ' The bounds match the left arm's, so both pools recycle at the same edges.
                    If (ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) <= -130 + WG Or ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) >= B270 + WG + 130 Or ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) >= B480 + 60) Then
                        ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) = B270 + 2550
                        ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) = ((B480 - 10)) / 2
                        ch_Teki1_1_Arm_R_V7_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_Arm_R_V7_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_Arm_R_V7_Val0_0_0_active(i, j) = 0
                    End If
                    '==========================================================================
                    If ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the shared player flag is set, and the bullet
                                    ' continues. Several bullets in one pass can all set the same
                                    ' flag.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                    '==========================================================================
                End If
            Next
        Next
    End Sub
    '============================================================================================
    Private Sub DrawTeki1_1_Arm_R_V7_Val0_0_0(ByVal CanvasWork As Bitmap)
        '======================================================================================
        If (m_Back_No = 6) Then
            ' Uses the same stage filter, sprites and centre pivot as the left-arm Draw, so both
            ' arms share the PicSt6 and PicSt7 images.
            For i As Integer = 30 To 33 Step 1
                For j As Integer = 0 To 139 Step 1
                    If ch_Teki1_1_Arm_R_V7_Val0_0_0_active(i, j) = 1 Then
                        Dim matrix As New Drawing2D.Matrix
                        matrix.RotateAt(CInt((-90 + ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        g.DrawImage(PicSt6_Sfs4_3_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) - 10), CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) - 22)), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next
            Next
        End If
        '======================================================================================
        If (m_Back_No = 7) Then
            For i As Integer = 25 To 26 Step 1
                For j As Integer = 0 To 139 Step 1
                    If ch_Teki1_1_Arm_R_V7_Val0_0_0_active(i, j) = 1 Then
                        Dim matrix As New Drawing2D.Matrix
                        matrix.RotateAt(CInt((-90 + ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        ' Row 25 and row 26 differ only in image and centring offsets. The
                        ' rotation built above applies to whichever one draws.
                        If i = 25 Then g.DrawImage(PicSt7_Sfs6_4_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) - 11), CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) - 25)), New Size(22, 50)), New Rectangle(New Point(0, 0), New Size(22, 50)), GraphicsUnit.Pixel)
                        If i = 26 Then g.DrawImage(PicSt7_Sfs7_4_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) - 10), CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) - 24)), New Size(20, 48)), New Rectangle(New Point(0, 0), New Size(20, 48)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next
            Next
        End If
        '======================================================================================
    End Sub
    '============================================================================================
    '============================================================================================
    '敵(Teki1_1_YW_V2_Val0_0_0)
    '============================================================================================
    Private Sub InitTeki1_1_YW_V2_Val0_0_0()
        '======================================================================================
        For i As Integer = 0 To 64 Step 1
            ' This pool holds 40 slots per row, two groups of 20, instead of 140.
            For j As Integer = 0 To 39 Step 1
                ch_Teki1_1_YW_V2_Val0_0_0_x(i, j) = B270 + 2550
                ch_Teki1_1_YW_V2_Val0_0_0_y(i, j) = ((B480 - 10)) / 2
                ch_Teki1_1_YW_V2_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_YW_V2_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_YW_V2_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_YW_V2_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_YW_V2_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_YW_V2_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_YW_V2_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_YW_V2_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_YW_V2_Val0_0_0_active(i, j) = 0
            Next
            ' Clears the per-row counter that SetPtn4 and SetPtn5 compare against.
            ch_Teki1_1_YW_V2_Val0_0_0_cnt(i) = 0
        Next
    End Sub
    '============================================================================================
    Private Sub PutTeki1_1_YW_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        '======================================================================================
        If ch_Teki1_1_YW_V2_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' As with the right-arm Put, a live slot is left alone. Positions and angles are set
            ' only on stage 7, for rows 8–11 and row 54.
            If m_Back_No = 7 Then
                ' Rows 8–11 spawn the two groups as a pair 160 px apart at the same height, both
                ' flying straight up.
                If Kazu0 >= 8 And Kazu0 <= 11 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        '==================================================================================
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 80
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 38 + 194
                        '==================================================================================
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        '==================================================================================
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 80
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 38 + 194
                        '==================================================================================
                    End If
                    If Kazu1 >= 0 And Kazu1 <= 39 Then
                        ' 3·π/2 is 270°, where cos is 0 and sin is −1. Move therefore lowers y by
                        ' 14 on each call, sending the bullet straight up the screen.
                        ch_Teki1_1_YW_V2_Val0_0_0_dr(Kazu0, Kazu1) = 3 * (Math.PI / 2)
                    End If
                End If
                ' Row 54 fires two mirrored streams. The first group aims at 180° + 0.8·Rt1_10 and
                ' the second at 0.8·Rt1_10, so they leave in opposite directions and both turn
                ' 0.8° per unit of Rt1_10.
                If Kazu0 = 54 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        '==================================================================================
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 - 120 - 2.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.3 * ch_Teki1_1_Rt1_3(Kazu0) + 240 + 240 * Math.Cos((180 + 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ' The constants −46 − 31 − 67 + 79 sum to −65, so both groups share the y
                        ' base Py − 65 and differ only in the sine term.
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 46 - 31 - 67 + 79 + 240 * Math.Sin((180 + 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        '==================================================================================
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        '==================================================================================
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 + 120 + 2.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.3 * ch_Teki1_1_Rt1_3(Kazu0) + 240 * Math.Cos((0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 46 - 31 - 67 + 79 + 240 * Math.Sin((0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        '==================================================================================
                    End If
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The travel angle equals the angle used for the spawn offset, so each
                        ' bullet keeps moving outward along the same ray.
                        ch_Teki1_1_YW_V2_Val0_0_0_dr(Kazu0, Kazu1) = (180 + 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val0_0_0_dr(Kazu0, Kazu1) = (0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If
            ' Any Kazu1 that reaches this point has already indexed the 40-slot array, so this
            ' test always passes and every spawned bullet gets speed 14 per Move call. Other stage
            ' and row combinations keep their old position and angle, as in the right-arm Put.
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_YW_V2_Val0_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_YW_V2_Val0_0_0_dy(Kazu0, Kazu1) = 14
            End If
            ch_Teki1_1_YW_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_YW_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
        '======================================================================================
    End Sub
    '============================================================================================
    Private Sub SetPtn5Teki1_1_YW_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        '======================================================================================
        If ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) = 5 * i Then
            ' At count 5·i the paired slots i and 20 + i launch together, one from each group. On
            ' row 54 that means one left-going and one right-going bullet per volley.
            PutTeki1_1_YW_V2_Val0_0_0(Kazu0, i)
            PutTeki1_1_YW_V2_Val0_0_0(Kazu0, 20 + i)
        End If
        '======================================================================================
    End Sub
    '============================================================================================
    Private Sub SetPtn4Teki1_1_YW_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        '======================================================================================
        If ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) = 4 * i Then
            ' Uses the same pairing with 4-count spacing. i = 5 fires at count 20, and i = 19 at
            ' count 76.
            PutTeki1_1_YW_V2_Val0_0_0(Kazu0, i)
            PutTeki1_1_YW_V2_Val0_0_0(Kazu0, 20 + i)
        End If
        '======================================================================================
    End Sub
    '============================================================================================
End Class
