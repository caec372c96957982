' Moves, resets and arms a grid of 65 rows by 36 columns of moving points, where every slot is
' spread across parallel arrays indexed (row, column) and the active flag decides which slots take
' part. The move routine advances each active slot of the _Val0_0_0 arrays along its heading,
' parks any slot that leaves the play area, and sets ch_Jiki1_1_BonBon to 1 when a slot enters a
' small box relative to ch_Jiki1_1_Px/Py. The init and put routines work on the _Val0_0_1 arrays
' instead. Init parks every slot, and Put arms one free slot with a spawn point and heading picked
' by m_Back_No and the row index. Rows take their anchor from ch_Teki1_1_Px/Py and their angles
' from the Mr1_1 or Rt1_* arrays.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Math
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
    '==================================================================
    '     T Move All Kazu = 65
    '==================================================================
    Private Sub MoveTeki1_1_V36_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        
        ' Rows 0 to 64 and columns 0 to 35 cover the whole grid; the arrays must be at least this
        ' large.
        For i = 0 To 64
            For j = 0 To 35
                If ch_Teki1_1_V36_Val0_0_0_active(i, j) = 1 Then
                    ' dx and dy act as separate speeds along x and y, and dr is a heading in
                    ' radians. For example, with dr = 4.71238898038469 and dx = dy = 15, cos is
                    ' about 0 and sin is -1, so x stays put and y drops by 15 on each call.
                    ch_Teki1_1_V36_Val0_0_0_x(i, j) = ch_Teki1_1_V36_Val0_0_0_x(i, j) + ch_Teki1_1_V36_Val0_0_0_dx(i, j) * Cos(ch_Teki1_1_V36_Val0_0_0_dr(i, j))
                    ch_Teki1_1_V36_Val0_0_0_y(i, j) = ch_Teki1_1_V36_Val0_0_0_y(i, j) + ch_Teki1_1_V36_Val0_0_0_dy(i, j) * Sin(ch_Teki1_1_V36_Val0_0_0_dr(i, j))
                    
                    ' The play area is open on every side. A slot is parked once x <= -130 or x >=
                    ' B270 + WG*2 + 130, or once y <= -60 or y >= B480 + 60, which gives margins
                    ' of 130 units horizontally and 60 vertically around the visible area.
                    If ch_Teki1_1_V36_Val0_0_0_x(i, j) <= -130 Or ch_Teki1_1_V36_Val0_0_0_x(i, j) >= B270 + WG * 2 + 130 Or ch_Teki1_1_V36_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_V36_Val0_0_0_y(i, j) >= B480 + 60 Then
                        ' Parking puts the slot far to the right at B270 + 2550, halfway down,
                        ' with zero speed and active = 0, so the next pass skips it until it is
                        ' armed again.
                        ch_Teki1_1_V36_Val0_0_0_x(i, j) = B270 + 2550
                        ch_Teki1_1_V36_Val0_0_0_y(i, j) = (B480 - 10) / 2
                        ch_Teki1_1_V36_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_V36_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_V36_Val0_0_0_active(i, j) = 0
                    End If
                    
                    ' Only slots with a positive x are tested against the box.
                    If ch_Teki1_1_V36_Val0_0_0_x(i, j) > 0 Then
                        ' The test runs when ch_Jiki1_1_Active is 1, or when no hit has been
                        ' recorded yet (BonBon = 0).
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box runs from Px+20 to Px+30 across and from Py+30 to Py+70
                            ' down, both ends inclusive, so it is 10 by 40 units. For example,
                            ' with Px = 100 and Py = 200, a slot at (125, 250) counts, but one at
                            ' (131, 250) does not.
                            If ch_Teki1_1_V36_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V36_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V36_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V36_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ' The routine only sets the flag and never clears it; several
                                    ' hits on the same pass leave it at 1.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next j
        Next i
    End Sub
    
    '==================================================================
    '     T Init All Kazu = 36
    '==================================================================
    Private Sub InitTeki1_1_V36_Val0_0_1()
        Dim i As Integer
        Dim j As Integer
        
        ' Resets all 65 x 36 slots of the _Val0_0_1 arrays, giving Put a known free state (active
        ' = 0) for each one.
        For i = 0 To 64
            For j = 0 To 35
                ' The park point matches the move routine's far-right x, but its y is B480 / 2
                ' instead of (B480 - 10) / 2.
                ch_Teki1_1_V36_Val0_0_1_x(i, j) = B270 + 2550
                ch_Teki1_1_V36_Val0_0_1_y(i, j) = B480 / 2
                ch_Teki1_1_V36_Val0_0_1_dx(i, j) = 0
                ch_Teki1_1_V36_Val0_0_1_dy(i, j) = 0
                ch_Teki1_1_V36_Val0_0_1_dr(i, j) = 0
                ch_Teki1_1_V36_Val0_0_1_drt(i, j) = 0
                ch_Teki1_1_V36_Val0_0_1_acnt(i, j) = 0
                ch_Teki1_1_V36_Val0_0_1_bonbon(i, j) = 0
                ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V36_Val0_0_1_active(i, j) = 0
            Next j
            
            ' The per-row counter is cleared once per row, after all 36 of that row's columns are
            ' reset.
            ch_Teki1_1_V36_Val0_0_1_cnt(i) = 0
        Next i
    End Sub
    
    
    '==================================================================
    '     P T  Put Set -->  Kazu 65
    '==================================================================
    
    Private Sub PutTeki1_1_V36_Val0_0_1(Kazu0 As Integer, Kazu1 As Integer)
        
        ' An already active slot is left untouched, so a repeated call for a live slot is ignored.
        If ch_Teki1_1_V36_Val0_0_1_active(Kazu0, Kazu1) = 0 Then
            ' Each If block below is a separate test rather than ElseIf, and within one m_Back_No
            ' the Kazu0 cases do not overlap, so at most one branch sets x, y and dr. For any
            ' Kazu0 that the current stage does not cover, x, y and dr keep their earlier values,
            ' yet the slot is still armed at the end.
            If m_Back_No = 1 Then
                If Kazu0 = 54 Then
                ' The spawn point lies 140 units from the row's centre (Px+15, Py+15), at an angle
                ' of Mr1_1 - 90 degrees. For example, with Mr1_1 = 0, cos gives 0 and sin gives
                ' -1, so x = Px+15 and y = Py+15-140 = Py-125.
                ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 140 * Cos((-90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 140 * Sin((-90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                ' The heading grows by 10 degrees per column, so columns 0 to 35 fill 0 to 350
                ' degrees: 36 headings spaced evenly around a full circle. The added PI turns the
                ' whole ring by 180 degrees.
                ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180 + PI
                End If
            End If
            ' In stage 2 the offset angle is Mr1_1 + 90 degrees, so with Mr1_1 = 0 the spawn point
            ' is below the centre: y = Py+15+58 for rows 40 and 41.
            If m_Back_No = 2 Then
                If Kazu0 = 40 Or Kazu0 = 41 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 58 * Cos((90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 58 * Sin((90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180 + PI
                End If
                ' Row 54 uses the same ring of headings as rows 40 and 41; only its spawn distance
                ' (82) differs.
                If Kazu0 = 54 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 82 * Cos((90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 82 * Sin((90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180 + PI
                End If
            End If
            ' In stages 3 to 6, rows 40/41 and 54 differ only in radius (from 50 to 140) and in
            ' whether the offset is at Mr1_1 - 90 or + 90 degrees.
            If m_Back_No = 3 Then
                If Kazu0 = 40 Or Kazu0 = 41 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 67 * Cos((-90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 67 * Sin((-90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180 + PI
                End If
                If Kazu0 = 54 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 140 * Cos((-90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 140 * Sin((-90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180 + PI
                End If
            End If
            ' Stage 4 offsets at +90 degrees: radius 50 for rows 40 and 41, and 140 for row 54.
            If m_Back_No = 4 Then
                If Kazu0 = 40 Or Kazu0 = 41 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 50 * Cos((90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 50 * Sin((90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180 + PI
                End If
                If Kazu0 = 54 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 140 * Cos((90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 140 * Sin((90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180 + PI
                End If
            End If
            ' Stage 5 offsets at -90 degrees: radius 50 for rows 40 and 41, and 85 for row 54.
            If m_Back_No = 5 Then
                If Kazu0 = 40 Or Kazu0 = 41 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 50 * Cos((-90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 50 * Sin((-90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180 + PI
                End If
                If Kazu0 = 54 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 85 * Cos((-90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 85 * Sin((-90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180 + PI
                End If
            End If
            ' Stage 6 mixes rotating rows (21 to 29), rows fixed at offsets from Px/Py (30 to 37),
            ' and the radial rows 40/41 and 54.
            If m_Back_No = 6 Then
                If Kazu0 >= 21 And Kazu0 <= 29 Then
                    ' The spawn point circles the row centre at radius 30, using the angle 1.5 *
                    ' Rt1_10 degrees. For example, Rt1_10 = 60 gives 90 degrees, so x = Px+15 and
                    ' y = Py+45.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 30 * Cos(1.5 * ch_Teki1_1_Rt1_10(Kazu0) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 30 * Sin(1.5 * ch_Teki1_1_Rt1_10(Kazu0) * PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 35 Then
                        ' The same 1.5 * Rt1_10 angle is added to the heading, so the ring of 36
                        ' headings turns along with the spawn point.
                        ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0) * PI / 180
                    End If
                End If
                If Kazu0 >= 30 And Kazu0 <= 33 Then
                    ' The constants add up to x = Px + 75 + 0.5*Rt1_2 + 7.9*Rt1_3 + 7.5*Rt1_4 and
                    ' y = Py + 75, so the spawn x slides with those three row values.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 7.9 * ch_Teki1_1_Rt1_3(Kazu0) + 7.5 * ch_Teki1_1_Rt1_4(Kazu0) + 60
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 125 + 43 + 54 + 103
                    If Kazu0 = 30 Or Kazu0 = 33 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180
                        End If
                    End If
                    If Kazu0 = 31 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180
                        End If
                    End If
                    If Kazu0 = 32 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ' Subtracting 10 degrees per column winds the ring the other way. It
                            ' gives the same 36 headings, but each column gets its mirror of the
                            ' row-31 heading.
                            ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * PI / 180
                        End If
                    End If
                End If
                If Kazu0 = 34 Then
                    ' These terms reduce to x = Px + 185 + 3*Rt1_2 and y = Py + 49.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 70 + 85 + 3 * ch_Teki1_1_Rt1_2(Kazu0) + 170
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 100 + 19 + 182
                    If Kazu1 >= 0 And Kazu1 <= 35 Then
                        ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180
                    End If
                End If
                If Kazu0 = 35 Or Kazu0 = 36 Then
                    ' These terms reduce to x = Px + 63 + 2.1*Rt1_2 and y = Py + 89. Row 35 winds
                    ' its ring forward and row 36 winds it backward from the same point.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 9 + 24 + 2.1 * ch_Teki1_1_Rt1_2(Kazu0) + 48
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 84 + 63 + 110
                    If Kazu0 = 35 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180
                        End If
                    End If
                    If Kazu0 = 36 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * PI / 180
                        End If
                    End If
                End If
                If Kazu0 = 37 Then
                    ' A fixed point with no angle term: x = Px + 104 and y = Py + 70.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 89
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 134 + 99 + 105
                    If Kazu1 >= 0 And Kazu1 <= 35 Then
                        ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180
                    End If
                End If
                
                ' The stage 6 radial rows use radius 65 for rows 40 and 41, and 95 for row 54,
                ' both at Mr1_1 - 90 degrees.
                If Kazu0 = 40 Or Kazu0 = 41 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 65 * Cos((-90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 65 * Sin((-90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180 + PI
                End If
                If Kazu0 = 54 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 95 * Cos((-90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 95 * Sin((-90 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180 + PI
                End If
            End If
            ' Stage 7 repeats the layout of stage 6 on rows 0 to 26.
            If m_Back_No = 7 Then
                If Kazu0 >= 0 And Kazu0 <= 7 Then
                    ' Rows 0 to 7 rotate their spawn point and ring by 1.5 * Rt1_10 degrees, in
                    ' the same way as stage 6 rows 21 to 29.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 30 * Cos(1.5 * ch_Teki1_1_Rt1_10(Kazu0) * PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 30 * Sin(1.5 * ch_Teki1_1_Rt1_10(Kazu0) * PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 35 Then
                        ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0) * PI / 180
                    End If
                End If
                If Kazu0 = 8 Or Kazu0 = 9 Then
                    ' Rows 8 and 9 spawn at the fixed point x = Px + 78, y = Py + 174. Rows 10 and
                    ' 11 use the same point, but row 11 winds its ring backward.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 63
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 38 + 215
                    If Kazu0 = 8 Or Kazu0 = 9 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180
                        End If
                    End If
                End If
                If Kazu0 = 10 Or Kazu0 = 11 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 63
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 38 + 215
                    If Kazu0 = 10 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180
                        End If
                    End If
                    If Kazu0 = 11 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * PI / 180
                        End If
                    End If
                End If
                If Kazu0 = 12 Or Kazu0 = 13 Then
                    ' Rows 12 and 13 spawn at x = Px + 90 and y = Py + 171.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 75
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 64 + 186
                    If Kazu0 = 12 Or Kazu0 = 13 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180
                        End If
                    End If
                End If
                If Kazu0 = 14 Then
                    ' Rows 14 and 15 share x = Px + 100 + 0.3*Rt1_2. Row 14 spawns at y = Py + 77,
                    ' and row 15 at y = Py - 47 with a backward ring.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 36 + 51 + 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 102 - 17
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 82 + 74
                    If Kazu0 = 14 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180
                        End If
                    End If
                End If
                If Kazu0 = 15 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 36 + 51 + 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 102 - 17
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 - 42 + 74
                    If Kazu0 = 15 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * PI / 180
                        End If
                    End If
                End If
                If Kazu0 = 16 Then
                    ' Rows 16 to 18 reduce to x = Px + 133 + 0.9*Rt1_2 and y = Py + 96; only row
                    ' 18 winds its ring backward.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 44 + 59 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 118
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 + 54 + 94
                    If Kazu0 = 16 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180
                        End If
                    End If
                End If
                If Kazu0 = 17 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 44 + 59 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 118
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 + 54 + 94
                    If Kazu0 = 17 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180
                        End If
                    End If
                End If
                If Kazu0 = 18 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 44 + 59 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 118
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 + 54 + 94
                    If Kazu0 = 18 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * PI / 180
                        End If
                    End If
                End If
                If Kazu0 = 19 Then
                    ' Rows 19 to 21 reduce to x = Px + 180 + 1.7*Rt1_2 and y = Py + 81 - 10*Rt1_4,
                    ' so a larger Rt1_4 raises the spawn point. For example, Rt1_4 = 2 gives y =
                    ' Py + 61. Row 21 winds its ring backward.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 + 109 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 218 - 53
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 85
                    If Kazu0 = 19 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180
                        End If
                    End If
                End If
                If Kazu0 = 20 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 + 109 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 218 - 53
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 85
                    If Kazu0 = 20 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180
                        End If
                    End If
                End If
                If Kazu0 = 21 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 + 109 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 218 - 53
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 85
                    If Kazu0 = 21 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * PI / 180
                        End If
                    End If
                End If
                If Kazu0 = 25 Or Kazu0 = 26 Then
                    ' Rows 25 and 26 reduce to x = Px + 151 + 1.7*Rt1_2 and y = Py + 115 -
                    ' 10*Rt1_4.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 + 109 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 109 + 27
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 119
                    If Kazu0 = 25 Or Kazu0 = 26 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * PI / 180
                        End If
                    End If
                End If
            End If
            ' Both speeds are 15, so an armed slot moves 15 units per move step along its heading.
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ch_Teki1_1_V36_Val0_0_1_dx(Kazu0, Kazu1) = 15
                ch_Teki1_1_V36_Val0_0_1_dy(Kazu0, Kazu1) = 15
            End If
            ' The turn value, the counters and the per-slot hit state are cleared so a reused slot
            ' does not inherit them from its last run.
            ch_Teki1_1_V36_Val0_0_1_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_1_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The slot is flagged active last; the guard on entry will now refuse to re-arm it
            ' until something sets active back to 0.
            ch_Teki1_1_V36_Val0_0_1_active(Kazu0, Kazu1) = 1
        End If
    End Sub
End Class
