' Fires and runs one family of enemy bullets, held in 65-by-100 parallel arrays: the first index
' is the enemy row and the second is one bullet slot. Init parks and zeroes every slot, and it
' resets each row's counter. Each frame, Set steps a row's counter, and on every fifth tick
' SetPtn5 calls Put on five slots, one per angle group, so a fan of five bullets leaves the gun
' point. Move advances all active bullets, parks those that leave the field and raises the
' player's hit flag on overlap. The draw routine renders the active entries of the matching _L_
' arrays, and m_Back_No selects the rows, offsets and sprite throughout.
Partial Public Class Form1
    Inherits Form

    '----------------------------------------------------------------------
    '←フラグ。 0:自機は生きている。 
    '←フラグ。 0:表示されない。1:表示される。
    '----------------------------------------------------------------------

    '←敵の位置。ｘ。
    '←敵の位置。ｙ。
    '←動き。基底値
    '←回転。揺れ。
    '←回転。揺れ。
    '←回転。角度を揃える掛け目。
    '-------------------------------------------------------------------------------------------------------------
    '-------------------------------------------------------------------------------------------------------------

    Private Sub DrawTeki1_1_C_L_V5_Val0_0_0(CanvasWork As Bitmap)
        ' Background 1 uses only enemy row 54, and it draws a 20 by 48 sprite.
        If (m_Back_No = 1) Then
            For i As Integer = 54 To 54
                For j As Integer = 0 To 99
                    If (ch_Teki1_1_C_L_V5_Val0_0_0_active(i, j) = 1) Then
                        Dim tx1 As New System.Drawing.Drawing2D.Matrix
                        ' dr is in radians and is turned into whole degrees by CInt, then offset
                        ' by -90 so the sprite's axis lines up with the heading; for example, dr =
                        ' π/2 gives 90 - 90 = 0, so there is no rotation. The pivot is the
                        ' bullet's own point, so only the sprite turns and the bullet does not
                        ' move.
                        tx1.RotateAt(CInt(-90 + ch_Teki1_1_C_L_V5_Val0_0_0_dr(i, j) * 180 / Math.PI), _
                                     New Point(ch_Teki1_1_C_L_V5_Val0_0_0_x(i, j), ch_Teki1_1_C_L_V5_Val0_0_0_y(i, j)))
                        ' Each bullet gets its own Graphics and Matrix, because the transform
                        ' differs per bullet; both are disposed right after the single DrawImage.
                        Dim gr1 As Graphics = Graphics.FromImage(CanvasWork)
                        gr1.Transform = tx1
                        ' The destination rectangle starts at half the sprite size before the
                        ' point, so the sprite is centred on (x, y): here x - 10 and y - 24 for a
                        ' 20 by 48 image. The source rectangle is the same size, so no scaling
                        ' takes place.
                        gr1.DrawImage(PicTeki2_0_11_Val04.Image, New Rectangle( _
            New Point(ch_Teki1_1_C_L_V5_Val0_0_0_x(i, j) - 10, ch_Teki1_1_C_L_V5_Val0_0_0_y(i, j) - 24), _
            New Size(20, 48)), _
            New Rectangle(New Point(0, 0), New Size(20, 48)), GraphicsUnit.Pixel)
                        gr1.Dispose()
                        tx1.Dispose()
                    End If
                Next
            Next
        End If
        ' Background 5 also uses row 54 alone, with a larger 24 by 56 sprite centred by the
        ' offsets -12 and -28.
        If (m_Back_No = 5) Then
            For i As Integer = 54 To 54
                For j As Integer = 0 To 99
                    If (ch_Teki1_1_C_L_V5_Val0_0_0_active(i, j) = 1) Then
                        Dim tx1 As New System.Drawing.Drawing2D.Matrix
                        tx1.RotateAt(CInt(-90 + ch_Teki1_1_C_L_V5_Val0_0_0_dr(i, j) * 180 / Math.PI), _
                                     New Point(ch_Teki1_1_C_L_V5_Val0_0_0_x(i, j), ch_Teki1_1_C_L_V5_Val0_0_0_y(i, j)))
                        Dim gr1 As Graphics = Graphics.FromImage(CanvasWork)
                        gr1.Transform = tx1
                        gr1.DrawImage(PicTeki2_0_15_Val02.Image, New Rectangle( _
            New Point(ch_Teki1_1_C_L_V5_Val0_0_0_x(i, j) - 12, ch_Teki1_1_C_L_V5_Val0_0_0_y(i, j) - 28), _
            New Size(24, 56)), _
            New Rectangle(New Point(0, 0), New Size(24, 56)), GraphicsUnit.Pixel)
                        tx1.Dispose()
                        gr1.Dispose()
                    End If
                Next
            Next
        End If
        ' Background 6 uses row 54 with a 16 by 42 sprite, centred by -8 and -21.
        If (m_Back_No = 6) Then
            For i As Integer = 54 To 54
                For j As Integer = 0 To 99
                    If (ch_Teki1_1_C_L_V5_Val0_0_0_active(i, j) = 1) Then
                        Dim tx1 As New System.Drawing.Drawing2D.Matrix
                        tx1.RotateAt(CInt(-90 + ch_Teki1_1_C_L_V5_Val0_0_0_dr(i, j) * 180 / Math.PI), _
                                     New Point(ch_Teki1_1_C_L_V5_Val0_0_0_x(i, j), ch_Teki1_1_C_L_V5_Val0_0_0_y(i, j)))
                        Dim gr1 As Graphics = Graphics.FromImage(CanvasWork)
                        gr1.Transform = tx1
                        gr1.DrawImage(PicSt6_Sfs7_1_Val02.Image, New Rectangle( _
            New Point(ch_Teki1_1_C_L_V5_Val0_0_0_x(i, j) - 8, ch_Teki1_1_C_L_V5_Val0_0_0_y(i, j) - 21), _
            New Size(16, 42)), _
            New Rectangle(New Point(0, 0), New Size(16, 42)), GraphicsUnit.Pixel)
                        tx1.Dispose()
                        gr1.Dispose()
                    End If
                Next
            Next
        End If
        ' Background 7 is the only case that spans several enemy rows, 22 to 25, and it picks the
        ' sprite by row below.
        If (m_Back_No = 7) Then
            For i As Integer = 22 To 25
                For j As Integer = 0 To 99
                    If (ch_Teki1_1_C_L_V5_Val0_0_0_active(i, j) = 1) Then
                        Dim tx1 As New System.Drawing.Drawing2D.Matrix
                        tx1.RotateAt(CInt(-90 + ch_Teki1_1_C_L_V5_Val0_0_0_dr(i, j) * 180 / Math.PI), _
                                     New Point(ch_Teki1_1_C_L_V5_Val0_0_0_x(i, j), ch_Teki1_1_C_L_V5_Val0_0_0_y(i, j)))
                        Dim gr1 As Graphics = Graphics.FromImage(CanvasWork)
                        gr1.Transform = tx1
                        ' Rows 22 to 24 share one 18 by 46 image, and row 25 uses a separate 16 by
                        ' 42 image; both are centred on the bullet point.
                        If (i >= 22 And i <= 24) Then
                            gr1.DrawImage(PicSt7_Sfs5_1_Val00.Image, New Rectangle( _
            New Point(ch_Teki1_1_C_L_V5_Val0_0_0_x(i, j) - 9, ch_Teki1_1_C_L_V5_Val0_0_0_y(i, j) - 23), _
            New Size(18, 46)), _
            New Rectangle(New Point(0, 0), New Size(18, 46)), GraphicsUnit.Pixel)
                        End If
                        If (i = 25) Then
                            gr1.DrawImage(PicSt7_Sfs6_1_Val00.Image, New Rectangle( _
            New Point(ch_Teki1_1_C_L_V5_Val0_0_0_x(i, j) - 8, ch_Teki1_1_C_L_V5_Val0_0_0_y(i, j) - 21), _
            New Size(16, 42)), _
            New Rectangle(New Point(0, 0), New Size(16, 42)), GraphicsUnit.Pixel)
                        End If
                        tx1.Dispose()
                        gr1.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Puts every slot of all 65 rows in the inactive, parked state and sets each row's counter to
    ''' 0, so the first Set call on a row starts its 95-tick cycle from the beginning.
    ''' </summary>
    Private Sub InitTeki1_1_C_R_V5_Val0_0_0()
        For i As Integer = 0 To 64
            For j As Integer = 0 To 99
                ' The parked position lies far to the right of the field. Move skips inactive
                ' slots, so a parked bullet stays there until Put reuses it.
                ch_Teki1_1_C_R_V5_Val0_0_0_x(i, j) = (2550 + B270)
                ch_Teki1_1_C_R_V5_Val0_0_0_y(i, j) = (B480 - 10) / 2
                ch_Teki1_1_C_R_V5_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_C_R_V5_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_C_R_V5_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_C_R_V5_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_C_R_V5_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_C_R_V5_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_C_R_V5_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_C_R_V5_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_C_R_V5_Val0_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_C_R_V5_Val0_0_0_cnt(i) = 0
        Next
    End Sub

    ''' <summary>
    ''' Launches bullet Kazu1 for enemy Kazu0, but only if that slot is not already in flight; a
    ''' busy slot is left untouched. If m_Back_No is not 1, 5, 6 or 7, or Kazu0 is outside the rows
    ''' listed for that background, x, y and dr keep their old values, while the speed and flags at
    ''' the end are still set.
    ''' </summary>
    Private Sub PutTeki1_1_C_R_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_C_R_V5_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            If (m_Back_No = 1) Then
                If (Kazu0 = 54) Then
                    If (Kazu1 >= 0 And Kazu1 <= 99) Then
                        ' The spawn point sits 201 px from the enemy's point offset by (15, 15),
                        ' at angle -31° plus the enemy's turn Mr1_1. For example, with Mr1_1 = 0,
                        ' cos(-31°) ≈ 0.857 and sin(-31°) ≈ -0.515, so x ≈ Px + 15 + 172.3 and y ≈
                        ' Py + 15 - 103.5.
                        ch_Teki1_1_C_R_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 201 * Math.Cos((-31 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_R_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 201 * Math.Sin((-31 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                    ' The 100 slots form five groups of 20, and each group gets its own heading
                    ' around the enemy's turn: +0°, +8°, -8°, +16° and -16°. One slot from each
                    ' group gives a five-way fan.
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (0 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (+8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 40 And Kazu1 <= 59) Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (-8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 60 And Kazu1 <= 79) Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (+16 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 80 And Kazu1 <= 99) Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (-16 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If
            If (m_Back_No = 5) Then
                If (Kazu0 = 54) Then
                    If (Kazu1 >= 0 And Kazu1 <= 99) Then
                        ' Background 5 uses the same fan, but the gun point is 192 px out at -11°.
                        ch_Teki1_1_C_R_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 192 * Math.Cos((-11 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_R_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 192 * Math.Sin((-11 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (0 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (+8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 40 And Kazu1 <= 59) Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (-8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 60 And Kazu1 <= 79) Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (+16 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 80 And Kazu1 <= 99) Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (-16 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If
            If (m_Back_No = 6) Then
                If (Kazu0 = 54) Then
                    If (Kazu1 >= 0 And Kazu1 <= 99) Then
                        ' Background 6 places the gun point 344 px out at -2°, and the heading
                        ' groups match background 1.
                        ch_Teki1_1_C_R_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 344 * Math.Cos((-2 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_R_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 344 * Math.Sin((-2 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (0 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (+8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 40 And Kazu1 <= 59) Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (-8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 60 And Kazu1 <= 79) Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (+16 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 80 And Kazu1 <= 99) Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (-16 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If
            If (m_Back_No = 7) Then
                If (Kazu0 >= 22 And Kazu0 <= 25) Then
                    ' After the constants fold, x = Px + 74 + 0.9·Rt1_2 and y = Py + 132 +
                    ' 5·Rt1_3. The spawn point here tracks two of the enemy's Rt1 values instead
                    ' of a circle around it.
                    ch_Teki1_1_C_R_V5_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 44 + 59) + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 59
                    ch_Teki1_1_C_R_V5_Val0_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 52 + 54 - 50) + 5 * ch_Teki1_1_Rt1_3(Kazu0) + 180
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ' The groups are 10° apart, from 90° down to 50°, and all are shifted by
                        ' 1.4 times Rt1_10. For example, with Rt1_10 = 10, group 0 heads at 104°
                        ' and group 4 at 64°.
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (80 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 40 And Kazu1 <= 59) Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (70 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 60 And Kazu1 <= 79) Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (60 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 80 And Kazu1 <= 99) Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (50 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If
            ' Every bullet moves 16 px per frame along its heading; Move multiplies dx by cos(dr)
            ' and dy by sin(dr).
            If (Kazu1 >= 0 And Kazu1 <= 99) Then
                ch_Teki1_1_C_R_V5_Val0_0_0_dx(Kazu0, Kazu1) = +16
                ch_Teki1_1_C_R_V5_Val0_0_0_dy(Kazu0, Kazu1) = +16
            End If
            ' The turn timer drt restarts at 0, so a turning pattern driven through Move_Ptn_No1
            ' begins at its first phase for the new bullet.
            ch_Teki1_1_C_R_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_R_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The slot is marked active last, once position, heading and speed are all in place,
            ' so Move and the draw routine pick it up from the next pass.
            ch_Teki1_1_C_R_V5_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Fires slot i of each of the five angle groups when the row's counter equals 5·i. Over i = 0
    ''' to 19, this spaces the twenty volleys of a cycle five ticks apart.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_R_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) = (5 * i)) Then
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, 80 + i)

        End If
    End Sub

    Private Sub SetPtn3Teki1_1_C_R_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        ' Works like SetPtn5 but with a three-tick spacing, matching when the counter equals 3·i.
        If (ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) = (3 * i)) Then
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, 80 + i)

        End If
    End Sub

    Private Sub SetTeki1_1_C_R_V5_Val0_0_0(ByVal Kazu0 As Integer)
        ' The counter is raised before the checks, so it is at least 1 when SetPtn5 compares it.
        ' From a reset it matches 5·i at 5, 10, …, 95, which fires volleys for i = 1 to 19.
        ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) + 1
        If (m_Back_No = 1) Then
            If (Kazu0 = 54) Then
                ' Only one i can match a given counter value, so each call fires at most one
                ' volley of five bullets.
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_C_R_V5_Val0_0_0(Kazu0, i)
                Next
                ' The volley at 95 has already fired by this point, and the reset makes the next
                ' call see 1, so the pattern repeats every 95 calls.
                If (ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) >= 95) Then
                    ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If (m_Back_No = 5) Then
            If (Kazu0 = 54) Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_C_R_V5_Val0_0_0(Kazu0, i)
                Next
                If (ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) >= 95) Then
                    ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If (m_Back_No = 6) Then
            If (Kazu0 = 54) Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_C_R_V5_Val0_0_0(Kazu0, i)
                Next
                If (ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) >= 95) Then
                    ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If (m_Back_No = 7) Then
            ' Background 7 runs the same timing independently for each of rows 22 to 25, because
            ' each row has its own counter.
            If (Kazu0 >= 22 And Kazu0 <= 25) Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_C_R_V5_Val0_0_0(Kazu0, i)
                Next
                If (ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) >= 95) Then
                    ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets bullet (ie0, ie1) to a fixed heading at once, with KakuDo0 given in degrees.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_R_V5_1_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer)
        ch_Teki1_1_C_R_V5_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
    End Sub

    ''' <summary>
    ''' Steers one bullet with a 401-tick timer: ticks 1 to 11 hold the heading at KakuDo0, ticks 12
    ''' to 74 (63 ticks) turn it by KakuDo1 each tick, and ticks 75 to 400 (326 ticks) turn it by
    ''' KakuDo2 each tick. For example, KakuDo1 = 2 adds 126° over the second phase. On tick 401 the
    ''' heading is unchanged and the timer goes back to 0, so the next call starts phase one again.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_C_R_V5_Val0_0_0_drt(ie0, ie1) = ch_Teki1_1_C_R_V5_Val0_0_0_drt(ie0, ie1) + 1
        If (ch_Teki1_1_C_R_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_R_V5_Val0_0_0_drt(ie0, ie1) <= 11) Then
            ch_Teki1_1_C_R_V5_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If (ch_Teki1_1_C_R_V5_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_R_V5_Val0_0_0_drt(ie0, ie1) <= 74) Then
            ch_Teki1_1_C_R_V5_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If (ch_Teki1_1_C_R_V5_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_R_V5_Val0_0_0_drt(ie0, ie1) <= 400) Then
            ch_Teki1_1_C_R_V5_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        If (ch_Teki1_1_C_R_V5_Val0_0_0_drt(ie0, ie1) >= 401) Then
            ch_Teki1_1_C_R_V5_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Steps every active bullet of all 65 rows by one frame, then runs the bounds test and the
    ''' player hit test on it.
    ''' </summary>
    Private Sub MoveTeki1_1_C_R_V5_Val0_0_0()
        For i As Integer = 0 To 64
            For j As Integer = 0 To 99
                If (ch_Teki1_1_C_R_V5_Val0_0_0_active(i, j) = 1) Then
                    ' dx and dy are both 16 from Put, so the step is 16 px along dr; for example,
                    ' dr = 8° moves about 15.84 px right and 2.23 px down.
                    ch_Teki1_1_C_R_V5_Val0_0_0_x(i, j) += ch_Teki1_1_C_R_V5_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_C_R_V5_Val0_0_0_dr(i, j))
                    ch_Teki1_1_C_R_V5_Val0_0_0_y(i, j) += ch_Teki1_1_C_R_V5_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_C_R_V5_Val0_0_0_dr(i, j))
                    ' A bullet leaves play once it is 130 px past either side or 60 px past the
                    ' top or bottom. The right edge is B270 + WG·2, and the bottom edge is B480.
                    If (ch_Teki1_1_C_R_V5_Val0_0_0_x(i, j) <= -(0 + 130) Or _
                        ch_Teki1_1_C_R_V5_Val0_0_0_x(i, j) >= (0 + B270 + 0 + WG * 2 + 0 + 130) Or _
                        ch_Teki1_1_C_R_V5_Val0_0_0_y(i, j) <= -(0 + 60) Or _
                        ch_Teki1_1_C_R_V5_Val0_0_0_y(i, j) >= (0 + B480 + 60)) Then
                        ' It goes back to the same parked state that Init uses, so Put can reuse
                        ' the slot.
                        ch_Teki1_1_C_R_V5_Val0_0_0_x(i, j) = (2550 + B270)
                        ch_Teki1_1_C_R_V5_Val0_0_0_y(i, j) = (B480 - 10) / 2
                        ch_Teki1_1_C_R_V5_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_C_R_V5_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_C_R_V5_Val0_0_0_active(i, j) = 0
                    End If
                    ' The hit test still runs in the same pass after a reset, and it then uses the
                    ' parked coordinates.
                    If (0 < ch_Teki1_1_C_R_V5_Val0_0_0_x(i, j)) Then
                        ' The box test runs when ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon is
                        ' still 0.
                        If (1 = ch_Jiki1_1_Active Or 0 = ch_Jiki1_1_BonBon) Then
                            ' The player's hit box is x from Px + 20 to Px + 50 and y from Py + 30
                            ' to Py + 70. A bullet point inside it sets ch_Jiki1_1_BonBon to 1,
                            ' and the bullet itself stays active.
                            If (ch_Teki1_1_C_R_V5_Val0_0_0_x(i, j) >= (ch_Jiki1_1_Px + 20) And _
                                ch_Teki1_1_C_R_V5_Val0_0_0_x(i, j) <= (ch_Jiki1_1_Px + 32 + 16 + 2)) Then
                                If (ch_Teki1_1_C_R_V5_Val0_0_0_y(i, j) >= (ch_Jiki1_1_Py + 30) And ch_Teki1_1_C_R_V5_Val0_0_0_y(i, j) <= (ch_Jiki1_1_Py + 30 + 40)) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub

End Class
