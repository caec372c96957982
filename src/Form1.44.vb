' Spawns and moves rings of enemy bullets that start aimed at the player.
' SetTeki1_1_V18_108_En_C_Val0_0_0 is called per enemy index and steps that enemy's counter,
' firing one 18-slot ring through PutTeki1_1_V18_108_En_C_Val0_0_0 at six counter values.
' PutTeki1_1_V18_108_En_C_Val0_0_0 fills one idle (enemy, slot) entry with a start point, heading
' and speed. MoveTeki1_1_V18_108_En_C_Val0_0_0 walks all slots of enemies 0..64, moves active
' bullets, retires those that leave the field and sets ch_Jiki1_1_BonBon when one overlaps the
' player's box. The three share the ch_Teki1_1_V18_108_En_C_Val0_0_0_* arrays, where active = 1
' marks a slot in flight.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Arms slot Kazu1 of enemy Kazu0 only when that slot is idle, so a bullet still in flight is
    ''' never overwritten and the call does nothing for it.
    ''' </summary>
    Private Sub PutTeki1_1_V18_108_En_C_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(Kazu0, Kazu1) = 0 Then


            'バック１
            If m_Back_No = 1 Then
                ' The spawn point is 15 px right of and below the enemy's position, and it is set
                ' only for the enemy indices listed for the current background; otherwise the slot
                ' keeps its last coordinates. SetTeki1_1_V18_108_En_C_Val0_0_0 repeats the same
                ' index table, so the two must change together.
                If Kazu0 = 54 Then
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                End If
            End If
            'バック２
            If m_Back_No = 2 Then
                If Kazu0 = 40 Or Kazu0 = 41 Or Kazu0 = 54 Then
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                End If
            End If
            'バック３
            If m_Back_No = 3 Then
                If Kazu0 = 40 Or Kazu0 = 41 Or Kazu0 = 54 Then
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                End If
            End If
            'バック４

            If m_Back_No = 4 Then
                If Kazu0 = 40 Or Kazu0 = 41 Or Kazu0 = 54 Then
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                End If
            End If
            'バック５

            If m_Back_No = 5 Then
                If Kazu0 = 40 Or Kazu0 = 41 Or Kazu0 = 54 Then
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                End If
            End If
            'バック６

            If m_Back_No = 6 Then
                If Kazu0 >= 0 And Kazu0 <= 12 Then
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                End If
                ' And binds tighter than Or, so this reads as 17..37, or 40, 41 or 54.
                If Kazu0 >= 17 And Kazu0 <= 37 Or Kazu0 = 40 Or Kazu0 = 41 Or Kazu0 = 54 Then
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                End If
            End If

            'バック７
            If m_Back_No = 7 Then
                If Kazu0 >= 0 And Kazu0 <= 26 Then
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                End If
            End If

            ' Atan2 of the bullet centre (x+5, y+5) minus the player point (Px+30, Py+30) gives
            ' the direction from player to bullet; adding PI turns it toward the player. Each slot
            ' in an 18-slot group adds 20 degrees more, so 18 × 20 closes a full circle with the
            ' group's first slot aimed at the player. Example: Kazu1 = 20 falls in 18..35, offset
            ' 20 × 2 = 40 degrees, about 0.698 rad.
            If Kazu1 >= 0 And Kazu1 <= 17 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 0) * System.Math.PI / 180 + System.Math.PI + System.Math.Atan2((ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            If Kazu1 >= 18 And Kazu1 <= 35 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 18) * System.Math.PI / 180 + System.Math.PI + System.Math.Atan2((ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            If Kazu1 >= 36 And Kazu1 <= 53 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 36) * System.Math.PI / 180 + System.Math.PI + System.Math.Atan2((ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            ' This group's upper bound is ch_Teki1_1_V_Val1_1_0_MAX, the same bound
            ' SetTeki1_1_V18_108_En_C_Val0_0_0 loops to at count 35.
            If Kazu1 >= 54 And Kazu1 <= ch_Teki1_1_V_Val1_1_0_MAX Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 54) * System.Math.PI / 180 + System.Math.PI + System.Math.Atan2((ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            If Kazu1 >= 72 And Kazu1 <= 89 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 72) * System.Math.PI / 180 + System.Math.PI + System.Math.Atan2((ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            If Kazu1 >= 90 And Kazu1 <= 107 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 90) * System.Math.PI / 180 + System.Math.PI + System.Math.Atan2((ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))

            ' Speed is 12 px per MoveTeki1_1_V18_108_En_C_Val0_0_0 call, split onto the axes by
            ' cos and sin of the heading.
            ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_V18_108_En_C_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_C_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_C_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ' Set last, once every field is ready, so MoveTeki1_1_V18_108_En_C_Val0_0_0 picks the
            ' slot up on its next pass.
            ch_Teki1_1_V18_108_En_C_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub
    ''' <summary>
    ''' Runs enemy Kazu0's firing schedule: each qualifying call bumps its counter, and at 10, 15,
    ''' 30, 35, 50 and 55 one slot group is fired. The counter wraps to 0 on reaching 200, so the
    ''' pattern repeats every 200 qualifying calls.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_C_Val0_0_0(ByVal Kazu0 As Integer)

        Dim i As Integer


        ' Enemies outside this background/index table never count up or fire.
        If (m_Back_No = 1 And (Kazu0 = 54)) _
            Or (m_Back_No = 2 And (Kazu0 = 40 Or Kazu0 = 41 Or Kazu0 = 54)) _
            Or (m_Back_No = 3 And (Kazu0 = 40 Or Kazu0 = 41 Or Kazu0 = 54)) _
            Or (m_Back_No = 4 And (Kazu0 = 40 Or Kazu0 = 41 Or Kazu0 = 54)) _
            Or (m_Back_No = 5 And (Kazu0 = 40 Or Kazu0 = 41 Or Kazu0 = 54)) _
            Or (m_Back_No = 6 And ((Kazu0 >= 0 And Kazu0 <= 12) Or (Kazu0 >= 17 And Kazu0 <= 37) Or Kazu0 = 40 Or Kazu0 = 41 Or Kazu0 = 54)) _
            Or (m_Back_No = 7 And ((Kazu0 >= 0 And Kazu0 <= 26))) _
            Then


            ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) += 1
            ' The groups use disjoint slot ranges, so all six rings of one cycle can be in flight
            ' together; a slot whose earlier bullet is still active is skipped by
            ' PutTeki1_1_V18_108_En_C_Val0_0_0.
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 10 Then
                For i = 0 To 17
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 15 Then
                For i = 18 To 35
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 30 Then
                For i = 36 To 53
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 35 Then
                For i = 54 To ch_Teki1_1_V_Val1_1_0_MAX
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 50 Then
                For i = 72 To 89
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 55 Then
                For i = 90 To 107
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, i)
                Next
            End If

            ' Both branches reset at 200; after a reset the counter reaches 10 again ten calls
            ' later.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 0
            Else
                If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 0
            End If


        End If

    End Sub


    Private Sub MoveTeki1_1_V18_108_En_C_Val0_0_0()

        Dim i As Integer
        Dim j As Integer

        ' Covers enemies 0..64 and the 108 slots (0..107) that the six groups fill.
        For i = 0 To 64
            For j = 0 To 107

                If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(i, j) = 1 Then

                    ' Moves the bullet by dx·cos(dr) and dy·sin(dr); with speed 12 and heading 0
                    ' it moves 12 px right per call.
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) += ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(i, j))
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) += ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(i, j))

                    ' A bullet is retired once it is 130 px past either horizontal limit (0 or
                    ' B270 + WG*2) or 60 px past either vertical limit (0 or B480).
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) <= -130 Or ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) >= B270 + WG * 2 + 130 Or ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) >= B480 + 60 Then

                        ' A retired bullet is parked at x = B270 + 2550 with zero speed and active
                        ' = 0, which frees the slot for PutTeki1_1_V18_108_En_C_Val0_0_0.
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) = B270 + 2550
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) = (B480 - 10) / 2
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_active(i, j) = 0

                    End If


                    ' The hit test uses the position just computed, so a bullet retired in this
                    ' pass is tested at its parked x.
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) > 0 Then
                        ' Or lets the test run while the player is active, or while BonBon is
                        ' still 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The bullet centre (x+5, y+5) must lie in the 30 × 40 box from
                            ' (Px+20, Py+30) to (Px+50, Py+70). A hit only sets ch_Jiki1_1_BonBon
                            ' = 1 and leaves the bullet active. Example: Px = 100, Py = 200 and a
                            ' bullet at (120, 240) gives centre (125, 245), inside 120..150 and
                            ' 230..270.
                            If ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) + 5 <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then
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
