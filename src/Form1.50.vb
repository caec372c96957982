' Runs one wave of shots, Val2 of the BW_V2 family, kept in parallel 65 by 40 arrays on Form1. The
' first index is a ch_Teki1_1 row and the second a slot; slots 0 to 19 launch on the left and 20
' to 39 on the right. InitTeki1_1_BW_V2_Val2_0_0 parks every slot. Each tick,
' SetTeki1_1_BW_V2_Val2_0_0 advances a row's count and, through SetPtn4, has
' PutTeki1_1_BW_V2_Val2_0_0 launch a pair and set active; MoveTeki1_1_BW_V2_Val2_0_0 then steers,
' advances, culls and hit-tests active slots, and DrawTeki1_1_BW_V2_Val2_0_0 paints them rotated
' to their heading. Only m_Back_No 6 and 7 and a fixed row list take part, repeated in Set, Put,
' Move and Draw, so those four must change together. The Put_Ptn and Put_Teki1_1_Tama methods
' schedule other waves for m_Back_No 1 to 5, gating their Set calls by m_GameTime and the row's Px
' and Py and calling their Move methods every tick.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Parks all 65 by 40 Val2 slots and clears every row's launch count.
    ''' </summary>
    Private Sub InitTeki1_1_BW_V2_Val2_0_0()

        Dim i As Integer
        Dim j As Integer

        ' These bounds are the same 0 to 64 by 0 to 39 range that MoveTeki1_1_BW_V2_Val2_0_0
        ' walks, so a change to the array sizes has to reach both loops.
        For i = 0 To 64
            For j = 0 To 39
                ' These park values are the same ones the Move method writes when a shot leaves
                ' the field, so a slot that was never fired and one that was culled look alike; y
                ' works out to half of B480 less 5.
                ch_Teki1_1_BW_V2_Val2_0_0_x(i, j) = B270 + 2550
                ch_Teki1_1_BW_V2_Val2_0_0_y(i, j) = (B480 - 10) / 2
                ch_Teki1_1_BW_V2_Val2_0_0_dx(i, j) = 0
                ch_Teki1_1_BW_V2_Val2_0_0_dy(i, j) = 0
                ch_Teki1_1_BW_V2_Val2_0_0_dr(i, j) = 0
                ch_Teki1_1_BW_V2_Val2_0_0_drt(i, j) = 0
                ch_Teki1_1_BW_V2_Val2_0_0_acnt(i, j) = 0
                ch_Teki1_1_BW_V2_Val2_0_0_stf(i, j) = 0
                ch_Teki1_1_BW_V2_Val2_0_0_bonbon(i, j) = 0
                ch_Teki1_1_BW_V2_Val2_0_0_bonbon_cnt(i, j) = 0
                ' Put launches only slots whose active is 0, so clearing it here makes every slot
                ' available again.
                ch_Teki1_1_BW_V2_Val2_0_0_active(i, j) = 0
            Next
            ' With the count at 0, the next Set call on this row raises it to 1, so the first pair
            ' on the row fires 4 calls later, at count 4.
            ch_Teki1_1_BW_V2_Val2_0_0_cnt(i) = 0
        Next

    End Sub

    ''' <summary>
    ''' Launches one Val2 shot into slot (Kazu0, Kazu1) unless that slot is still in flight. As the
    ''' YW_V2 family does for its Val1 and Val2, the shot starts where the Val1 shot of the same row
    ''' starts: slots 0 to 19 on the left of enemy Kazu0 and slots 20 to 39 on the right.
    ''' </summary>
    Private Sub PutTeki1_1_BW_V2_Val2_0_0(Kazu0 As Integer, Kazu1 As Integer)

        ' A slot still in flight is skipped, not restarted, so a pair whose shots have not yet
        ' been culled when its count comes round again does not fire in that cycle.
        If ch_Teki1_1_BW_V2_Val2_0_0_active(Kazu0, Kazu1) = 0 Then

            ' The rows in these cases are the rows SetTeki1_1_BW_V2_Val2_0_0 accepts. Each left
            ' and right formula mirrors the other around Px + 15, so the two shots of a pair start
            ' at the same height and the same distance from that centre line.
            If m_Back_No = 6 Then
                If Kazu0 >= 30 And Kazu0 <= 33 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The left x reduces to Px - 100 - 0.5*Rt1_2 - 2.6*Rt1_3 and the right x
                        ' to Px + 130 + 0.5*Rt1_2 + 2.6*Rt1_3. With Rt1_2 = Rt1_3 = 0 that is Px -
                        ' 100 and Px + 130, each 115 from Px + 15. Both y values reduce to Py -
                        ' 246.
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 - 70 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0) - 2.6 * ch_Teki1_1_Rt1_3(Kazu0) + 25
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 125 + 43 - 164
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 70 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 2.6 * ch_Teki1_1_Rt1_3(Kazu0) + 115
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 125 + 43 - 164
                    End If
                End If
                If Kazu0 = 34 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The left x reduces to Px - 144 - 1.5*Rt1_2 and the right x to Px + 174 +
                        ' 1.5*Rt1_2, each 159 + 1.5*Rt1_2 from Px + 15. The y reduces to Py - 284.
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - 1.5 * ch_Teki1_1_Rt1_2(Kazu0) + 100 - 59
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 100 + 19 - 151
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + 1.5 * ch_Teki1_1_Rt1_2(Kazu0) + 100 + 59
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 100 + 19 - 151
                    End If
                End If
                If Kazu0 = 37 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The two shots start 133 on either side of Px + 15, at Py - 35.
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 133
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 134 + 99
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 133
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 134 + 99
                    End If
                End If
            End If

            If m_Back_No = 7 Then
                If Kazu0 >= 8 And Kazu0 <= 11 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The two shots start 74 on either side of Px + 15, at Py - 41.
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 74
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 38
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 74
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 38
                    End If
                End If
                If Kazu0 = 12 Or Kazu0 = 13 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' This uses the same 133 offset as row 37 under m_Back_No 6, but starts
                        ' lower, at Py - 15.
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 133
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 64
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 133
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 64
                    End If
                End If
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The left x reduces to Px - 146 - 1.7*Rt1_2 and the right x to Px + 176 +
                        ' 1.7*Rt1_2. The y reduces to Py + 6 - 10*Rt1_4, so a larger Rt1_4 raises
                        ' the start point.
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 - 109 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 109 - 52
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 10
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 + 109 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 109 + 52
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 10
                    End If
                End If
                If Kazu0 >= 22 And Kazu0 <= 24 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The left x reduces to Px - 148 - 1.7*Rt1_2 - 1.9*Rt1_3 and the right x
                        ' to Px + 178 plus the same terms. The y is 180 above the rows 19 to 21
                        ' case, at Py - 174 - 10*Rt1_4.
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 120 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) - 1.9 * ch_Teki1_1_Rt1_3(Kazu0) + 75 - 43
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180 + 10
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 120 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 1.9 * ch_Teki1_1_Rt1_3(Kazu0) + 75 + 43
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180 + 10
                    End If
                End If
            End If

            ' Speed 14 on both axes and a start heading of 3π/2; Move_Ptn_No1 replaces the heading
            ' on the first move step, since drt starts again at 0.
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ' Because dx and dy are equal, Move advances the shot 14 units along its heading
                ' each tick. For example, at 250 degrees it adds about -4.79 to x and -13.16 to y.
                ch_Teki1_1_BW_V2_Val2_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_BW_V2_Val2_0_0_dy(Kazu0, Kazu1) = 14
                ch_Teki1_1_BW_V2_Val2_0_0_dr(Kazu0, Kazu1) = 3 * Math.PI / 2
            End If
            ch_Teki1_1_BW_V2_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_V2_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active is the step that makes Move and Draw handle this slot, and it blocks
            ' any relaunch until Move culls the slot.
            ch_Teki1_1_BW_V2_Val2_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

    ''' <summary>
    ''' Fires pair i (slots i and 20 + i) when the row's launch count equals 4*i.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_BW_V2_Val2_0_0(Kazu0 As Integer, i As Integer)
        ' Set increments the count before it calls here, so the count is between 1 and 76 and only
        ' multiples of 4 match. For example, count 8 gives i = 2 and launches slots 2 and 22, one
        ' on each side.
        If ch_Teki1_1_BW_V2_Val2_0_0_cnt(Kazu0) = 4 * i Then
            Call PutTeki1_1_BW_V2_Val2_0_0(Kazu0, i)
            Call PutTeki1_1_BW_V2_Val2_0_0(Kazu0, 20 + i)
        End If
    End Sub

    ''' <summary>
    ''' Called once per tick for each row the stage script lets fire. Like the YW_V2 Val1 and Val2
    ''' waves it steps every 4 counts on a 76-count cycle, so counts 4 to 76 fire pairs 1 to 19, on
    ''' another beat than the Val1 wave of the same rows, which steps every 5 counts.
    ''' </summary>
    Private Sub SetTeki1_1_BW_V2_Val2_0_0(Kazu0 As Integer)

        Dim i As Integer

        ' The count rises on every call, before the row test below. Rows the test rejects
        ' therefore keep counting and are never wrapped back to 0.
        ch_Teki1_1_BW_V2_Val2_0_0_cnt(Kazu0) += 1

        ' In VB, And binds tighter than Or, so each inner test reads as one row range or another,
        ' for example rows 30 to 34 or row 37. The row list here has to match the cases in Put,
        ' Move and Draw.
        If (m_Back_No = 6 And (Kazu0 >= 30 And Kazu0 <= 34 Or Kazu0 = 37)) Or _
           (m_Back_No = 7 And (Kazu0 >= 8 And Kazu0 <= 13 Or Kazu0 >= 19 And Kazu0 <= 24)) Then
            ' All 20 pair indexes are checked each call, but the count matches at most one of
            ' them, so a call launches at most one pair.
            For i = 0 To 19
                Call SetPtn4Teki1_1_BW_V2_Val2_0_0(Kazu0, i)
            Next
            ' The wrap comes after the pairs are checked, so pair 19 fires at count 76 before the
            ' count returns to 0. One full round is 76 calls, with a pair every 4.
            If ch_Teki1_1_BW_V2_Val2_0_0_cnt(Kazu0) >= 76 Then
                ch_Teki1_1_BW_V2_Val2_0_0_cnt(Kazu0) = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Steers one Val2 shot by its own tick count drt, as for Val0 and Val1: ticks 1 to 3 set the
    ''' heading to KakuDo0 degrees, ticks 4 to 23 turn it KakuDo1 degrees a tick and ticks 24 to 400
    ''' KakuDo2 degrees a tick; after 400 the pattern starts again.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0 As Integer, ie1 As Integer, KakuDo0 As Integer, KakuDo1 As Double, KakuDo2 As Double)
        ' drt is raised before it is tested, so a fresh shot, with drt 0 from Put, sees 1 on its
        ' first move. KakuDo0 is a whole number of degrees; KakuDo1 and KakuDo2 may be fractions.
        ch_Teki1_1_BW_V2_Val2_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_BW_V2_Val2_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_V2_Val2_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_BW_V2_Val2_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        ' The 20 ticks from 4 to 23 add a total of 20*KakuDo1. With 250, -8 the heading ends at
        ' 250 - 160 = 90 degrees, and with 290, 8 it ends at 450, which is also 90 degrees.
        If ch_Teki1_1_BW_V2_Val2_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_V2_Val2_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_BW_V2_Val2_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If ch_Teki1_1_BW_V2_Val2_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_V2_Val2_0_0_drt(ie0, ie1) <= 400 Then
            ' These ticks add 377*KakuDo2 in all, which is -339.3 degrees for KakuDo2 = -0.9.
            ch_Teki1_1_BW_V2_Val2_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        ' The heading does not change on the tick drt reaches 401. On the next tick drt is 1
        ' again, so the heading snaps back to KakuDo0 and the whole turn repeats.
        If ch_Teki1_1_BW_V2_Val2_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_BW_V2_Val2_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' For each active slot, this picks the turn parameters by m_Back_No, row and side, then moves
    ''' the shot, culls it outside a margin round the field and tests it against the ch_Jiki1_1 box.
    ''' Left slots start at 250 or 220 degrees and right slots at 290 or 320, which mirror each
    ''' other about 270 degrees. Because y grows downward here, 270 degrees points straight up.
    ''' </summary>
    Private Sub MoveTeki1_1_BW_V2_Val2_0_0()

        Dim i As Integer
        Dim j As Integer

        For i = 0 To 64
            For j = 0 To 39
                ' Inactive slots stay parked; they are neither moved nor tested for a hit.
                If ch_Teki1_1_BW_V2_Val2_0_0_active(i, j) = 1 Then
                    If m_Back_No = 6 Then
                        ' On these rows the two sides turn in opposite directions, and after tick
                        ' 23 both point at 90 degrees, straight down. Each side then drifts 0.9
                        ' degrees a tick in its own direction.
                        If i = 30 Or i = 33 Or i = 34 Then
                            If j >= 0 And j <= 19 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 250, -8, -0.9)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                        ' On row 31 both sides turn +8 a tick. The left side ends at 410, which is
                        ' 50 degrees, and the right at 90 degrees, so the pair bends the same way
                        ' instead of mirroring.
                        If i = 31 Then
                            If j >= 0 And j <= 19 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 250, 8, 0.9)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                        ' On row 32 both sides turn -8 a tick. The left side ends at 90 degrees
                        ' and the right at 290 - 160 = 130 degrees.
                        If i = 32 Then
                            If j >= 0 And j <= 19 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 250, -8, -0.9)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 290, -8, -0.9)
                            End If
                        End If
                        ' On row 37 the left side ends at 220 - 130 = 90 degrees and the right at
                        ' 320 + 130 = 450, also 90 degrees. During ticks 24 to 400 both sides
                        ' drift at -0.9.
                        If i = 37 Then
                            If j >= 0 And j <= 19 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 220, -6.5, -0.9)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 320, 6.5, -0.9)
                            End If
                        End If
                    End If
                    If m_Back_No = 7 Then
                        ' Rows 8 and 9 take the same parameters as rows 30, 33 and 34 under
                        ' m_Back_No 6, so both sides end pointing straight down.
                        If i = 8 Or i = 9 Then
                            If j >= 0 And j <= 19 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 250, -8, -0.9)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                        ' Row 10 matches row 31: both sides turn positive, ending at 50 and 90
                        ' degrees.
                        If i = 10 Then
                            If j >= 0 And j <= 19 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 250, 8, 0.9)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                        ' Row 11 matches row 32: both sides turn negative, ending at 90 and 130
                        ' degrees.
                        If i = 11 Then
                            If j >= 0 And j <= 19 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 250, -8, -0.9)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 290, -8, -0.9)
                            End If
                        End If
                        ' On these rows the left side ends at 220 - 140 = 80 degrees and the right
                        ' at 320 + 140 = 460, which is 100 degrees. The two shots therefore
                        ' converge as they fall.
                        If i = 12 Or i = 13 Then
                            If j >= 0 And j <= 19 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 220, -7, -0.9)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 320, 7, 0.9)
                            End If
                        End If
                        If i = 19 Then
                            If j >= 0 And j <= 19 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 220, -7, -0.9)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 320, 7, 0.9)
                            End If
                        End If
                        ' On row 20 both sides turn +7 a tick. The left side ends at 360, which is
                        ' 0 degrees, level to the right, and the right side at 100 degrees.
                        If i = 20 Then
                            If j >= 0 And j <= 19 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 220, 7, 0.9)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 320, 7, 0.9)
                            End If
                        End If
                        ' On row 21 both sides turn -7 a tick. The left side ends at 80 degrees
                        ' and the right at 180 degrees, level to the left.
                        If i = 21 Then
                            If j >= 0 And j <= 19 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 220, -7, -0.9)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 320, -7, -0.9)
                            End If
                        End If
                        ' Rows 22 to 24 use the same converging parameters as rows 12, 13 and 19.
                        If i >= 22 And i <= 24 Then
                            If j >= 0 And j <= 19 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 220, -7, -0.9)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(i, j, 320, 7, 0.9)
                            End If
                        End If
                    End If

                    ' The shot moves after it is steered, so the new heading counts on this same
                    ' tick. In this coordinate system 3*pi/2 gives a sine of -1, which moves the
                    ' shot up.
                    ch_Teki1_1_BW_V2_Val2_0_0_x(i, j) += ch_Teki1_1_BW_V2_Val2_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_BW_V2_Val2_0_0_dr(i, j))
                    ch_Teki1_1_BW_V2_Val2_0_0_y(i, j) += ch_Teki1_1_BW_V2_Val2_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_BW_V2_Val2_0_0_dr(i, j))
                    ' A shot is culled once it is 330 past either side of the horizontal range
                    ' from WG to B270 + WG, or 60 past the top or the bottom. Parking it and
                    ' clearing active frees the slot for Put. dr and drt are left as they are,
                    ' because Put resets them on relaunch.
                    If ch_Teki1_1_BW_V2_Val2_0_0_x(i, j) <= -330 + WG Or ch_Teki1_1_BW_V2_Val2_0_0_x(i, j) >= B270 + WG + 330 Or ch_Teki1_1_BW_V2_Val2_0_0_y(i, j) <= -60 Or ch_Teki1_1_BW_V2_Val2_0_0_y(i, j) >= B480 + 60 Then
                        ch_Teki1_1_BW_V2_Val2_0_0_x(i, j) = B270 + 2550
                        ch_Teki1_1_BW_V2_Val2_0_0_y(i, j) = (B480 - 10) / 2
                        ch_Teki1_1_BW_V2_Val2_0_0_dx(i, j) = 0
                        ch_Teki1_1_BW_V2_Val2_0_0_dy(i, j) = 0
                        ch_Teki1_1_BW_V2_Val2_0_0_active(i, j) = 0
                    End If

                    ' The test uses a box 30 wide and 40 tall, offset from ch_Jiki1_1_Px and
                    ' ch_Jiki1_1_Py. A hit only sets ch_Jiki1_1_BonBon to 1; the shot stays active
                    ' and keeps flying.
                    If ch_Teki1_1_BW_V2_Val2_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_BW_V2_Val2_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_BW_V2_Val2_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_BW_V2_Val2_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_BW_V2_Val2_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next

    End Sub


    ''' <summary>
    ''' This covers the same rows that Set accepts and picks a sprite for each row group. Every
    ''' active shot is drawn centred on (x, y) and rotated about that point by its heading less 90
    ''' degrees, rounded to whole degrees. A shot heading straight down, at 90 degrees, is drawn
    ''' unrotated; one heading up, at 270 degrees, is turned 180 degrees.
    ''' </summary>
    Private Sub DrawTeki1_1_BW_V2_Val2_0_0(CanvasWork As Bitmap)

        Dim i As Integer
        Dim j As Integer
        Dim g2 As Graphics
        Dim m As Drawing2D.Matrix

        If m_Back_No = 6 Then
            For i = 30 To 34
                For j = 0 To 39
                    If ch_Teki1_1_BW_V2_Val2_0_0_active(i, j) = 1 Then
                        m = New System.Drawing.Drawing2D.Matrix

                        m.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val2_0_0_dr(i, j) * 180 / Math.PI), _
                                   New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(i, j)), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(i, j))))

                        ' A new Graphics is made for each shot and disposed after the draw. The
                        ' rotation set in Transform therefore stays with this one shot and never
                        ' carries over to the next.
                        g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                        g2.Transform = m
                        If i >= 30 And i <= 33 Then
                            ' The destination rectangle is the sprite's own size, offset by half
                            ' its width and height, so the sprite is centred on the rotation
                            ' point; here that is 16 by 46 offset by 8 and 23.
                            g2.DrawImage(PicSt6_Sfs4_5_Val00.Image, _
                            New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(i, j) - 8), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(i, j) - 23)), New Size(16, 46)), _
                            New Rectangle(New Point(0, 0), New Size(16, 46)), GraphicsUnit.Pixel)
                        End If
                        If i = 34 Then
                            g2.DrawImage(PicSt6_Sfs5_5_Val00.Image, _
                            New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(i, j) - 8), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(i, j) - 23)), New Size(16, 46)), _
                            New Rectangle(New Point(0, 0), New Size(16, 46)), GraphicsUnit.Pixel)
                        End If
                        g2.Dispose()
                        m.Dispose()
                    End If
                Next
            Next

            ' This loop covers row 37 alone, because its sprite, 18 by 44, differs from the one
            ' used for rows 30 to 34.
            For i = 37 To 37
                For j = 0 To 39
                    If ch_Teki1_1_BW_V2_Val2_0_0_active(i, j) = 1 Then
                        m = New System.Drawing.Drawing2D.Matrix

                        m.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val2_0_0_dr(i, j) * 180 / Math.PI), _
                                   New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(i, j)), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(i, j))))

                        g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                        g2.Transform = m
                        If i = 37 Then
                            g2.DrawImage(PicSt6_Sfs6_2_Val00.Image, _
                            New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(i, j) - 9), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(i, j) - 22)), New Size(18, 44)), _
                            New Rectangle(New Point(0, 0), New Size(18, 44)), GraphicsUnit.Pixel)
                        End If
                        m.Dispose()
                        g2.Dispose()
                    End If
                Next
            Next
        End If

        If m_Back_No = 7 Then
            For i = 8 To 13
                For j = 0 To 39
                    If ch_Teki1_1_BW_V2_Val2_0_0_active(i, j) = 1 Then
                        m = New System.Drawing.Drawing2D.Matrix

                        m.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val2_0_0_dr(i, j) * 180 / Math.PI), _
                                   New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(i, j)), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(i, j))))

                        g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                        g2.Transform = m
                        ' Rows 8 to 11 use a 20 by 46 sprite and rows 12 and 13 a 16 by 42 sprite,
                        ' each centred by half its size.
                        If i >= 8 And i <= 11 Then
                            g2.DrawImage(PicSt7_Sfs1_1_Val05.Image, _
                            New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(i, j) - 10), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(i, j) - 23)), New Size(20, 46)), _
                            New Rectangle(New Point(0, 0), New Size(20, 46)), GraphicsUnit.Pixel)
                        End If
                        If i = 12 Or i = 13 Then
                            g2.DrawImage(PicSt7_Sfs2_1_Val04.Image, _
                            New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(i, j) - 8), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(i, j) - 21)), New Size(16, 42)), _
                            New Rectangle(New Point(0, 0), New Size(16, 42)), GraphicsUnit.Pixel)
                        End If
                        m.Dispose()
                        g2.Dispose()
                    End If
                Next
            Next

            For i = 19 To 24
                For j = 0 To 39
                    If ch_Teki1_1_BW_V2_Val2_0_0_active(i, j) = 1 Then
                        m = New System.Drawing.Drawing2D.Matrix

                        m.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val2_0_0_dr(i, j) * 180 / Math.PI), _
                                   New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(i, j)), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(i, j))))

                        g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                        g2.Transform = m
                        If i >= 19 And i <= 21 Then
                            g2.DrawImage(PicSt7_Sfs4_0_Val06.Image, _
                            New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(i, j) - 9), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(i, j) - 23)), New Size(18, 46)), _
                            New Rectangle(New Point(0, 0), New Size(18, 46)), GraphicsUnit.Pixel)
                        End If
                        If i >= 22 And i <= 24 Then
                            ' Rows 22 to 24 use a taller 18 by 50 sprite, so the vertical offset
                            ' is 25 instead of 23.
                            g2.DrawImage(PicSt7_Sfs5_0_Val02.Image, _
                            New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(i, j) - 9), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(i, j) - 25)), New Size(18, 50)), _
                            New Rectangle(New Point(0, 0), New Size(18, 50)), GraphicsUnit.Pixel)
                        End If
                        m.Dispose()
                        g2.Dispose()
                    End If
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' For m_Back_No 1 to 5 this starts two other waves. Set is called only at m_Game_Level 1 or
    ''' above, during game time 200 to 3200, and for rows whose Py is in each wave's window. Each
    ''' wave's Move is called every tick outside those tests, so shots already fired keep moving
    ''' after the time window closes.
    ''' </summary>
    Private Sub Put_Ptn_Teki1_1_Tama_St1_5()


        If m_Back_No >= 1 And m_Back_No <= 5 Then


            If m_Game_Level >= 1 Then
                For i = 0 To 64
                    If m_GameTime >= 200 And m_GameTime <= 3200 Then
                        ' This wave takes rows between 100 and B480 - 100 in Py, while the wave
                        ' below also takes rows from -40, so it can fire from rows still higher
                        ' up.
                        If ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                            Call SetTeki1_1_V_Val1_1_0(i)
                        End If
                    End If
                Next
            End If
            ' Move is called once, after the Set loop over all 65 rows, so every launch from this
            ' tick is moved on the same tick.
            Call MoveTeki1_1_V_Val1_1_0()


            If m_Game_Level >= 1 Then
                For i = 0 To 64
                    If m_GameTime >= 200 And m_GameTime <= 3200 Then
                        If ch_Teki1_1_Py(i) >= -40 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                            Call SetTeki1_1_V4_1_Val0_0_0(i)
                        End If
                    End If
                Next
            End If
            Call MoveTeki1_1_V4_1_Val0_0_0()
        End If

    End Sub


    ''' <summary>
    ''' Used only when m_Back_No is 1. Row 54 alone feeds four waves during game time 500 to 5200.
    ''' Each Set call is followed by the matching Move calls.
    ''' </summary>
    Private Sub Put_Teki1_1_Tama_No1()

        Dim i As Integer

        If m_Back_No = 1 Then


            For i = 54 To 54
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -100 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        ' Row 54 fires only while its Py is between -100 and B480 - 100.
                        Call SetTeki1_1_C_V3_Val0_0_0(i)
                    End If
                End If
            Next
            Call MoveTeki1_1_C_V3_Val0_0_0()


            For i = 54 To 54
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -100 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        ' The L and R waves are always set together under one test, so both sides
                        ' launch on the same tick.
                        Call SetTeki1_1_C_L_V5_Val0_0_0(i)
                        Call SetTeki1_1_C_R_V5_Val0_0_0(i)
                    End If
                End If
            Next
            Call MoveTeki1_1_C_L_V5_Val0_0_0()
            Call MoveTeki1_1_C_R_V5_Val0_0_0()


            For i = 54 To 54
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -100 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        Call SetTeki1_1_V36_Val0_0_0(i)
                    End If
                End If
            Next
            ' The V36 wave has two Move methods, Val0_0_0 and Val0_0_1, and both are called each
            ' tick.
            Call MoveTeki1_1_V36_Val0_0_0()
            Call MoveTeki1_1_V36_Val0_0_1()


            For i = 54 To 54
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    ' This wave also needs Px to lie 10 inside the range from WG to B270 + WG, and
                    ' Py to be at least 30, so it fires only from rows fully inside the field.
                    If ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B270 - 10 + WG Then
                        If ch_Teki1_1_Py(i) >= 30 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                            Call SetTeki1_1_V18_108_En_C_Val0_0_0(i)
                        End If
                    End If
                End If
            Next
            Call MoveTeki1_1_V18_108_En_C_Val0_0_0()

        End If

    End Sub


    ''' <summary>
    ''' Used only when m_Back_No is 2. Rows 40 and 41 feed C_V3 and row 54 feeds C_V5, while all
    ''' three rows feed V36 and V18. The Py window reaches up to -160, higher than the -100 used in
    ''' Put_Teki1_1_Tama_No1.
    ''' </summary>
    Private Sub Put_Teki1_1_Tama_No2()

        Dim i As Integer

        If m_Back_No = 2 Then


            For i = 40 To 41
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        Call SetTeki1_1_C_V3_Val0_0_0(i)
                    End If
                End If
            Next
            Call MoveTeki1_1_C_V3_Val0_0_0()


            For i = 54 To 54
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        Call SetTeki1_1_C_V5_Val0_0_0(i)
                    End If
                End If
            Next
            Call MoveTeki1_1_C_V5_Val0_0_0()



            For i = 40 To 41
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        ' Rows 40, 41 and 54 share one V36 wave through separate loops, and its
                        ' two Move methods are called once, after all three rows have had their
                        ' Set call.
                        Call SetTeki1_1_V36_Val0_0_0(i)
                    End If
                End If
            Next
            For i = 54 To 54
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        Call SetTeki1_1_V36_Val0_0_0(i)
                    End If
                End If
            Next
            Call MoveTeki1_1_V36_Val0_0_0()
            Call MoveTeki1_1_V36_Val0_0_1()


            For i = 40 To 41
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B270 - 10 + WG Then
                        If ch_Teki1_1_Py(i) >= 30 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                            Call SetTeki1_1_V18_108_En_C_Val0_0_0(i)
                        End If
                    End If
                End If
            Next
            For i = 54 To 54
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B270 - 10 + WG Then
                        If ch_Teki1_1_Py(i) >= 30 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                            ' V18 keeps the same Px and Py field test as in Put_Teki1_1_Tama_No1,
                            ' now applied to rows 40, 41 and 54.
                            Call SetTeki1_1_V18_108_En_C_Val0_0_0(i)
                        End If
                    End If
                End If
            Next
            Call MoveTeki1_1_V18_108_En_C_Val0_0_0()

        End If

    End Sub


    ''' <summary>
    ''' Used only when m_Back_No is 3. All three rows, 40, 41 and 54, feed C_V5, V36 and V18, each
    ''' under the same -160 to B480 - 100 Py window and the same game time 500 to 5200.
    ''' </summary>
    Private Sub Put_Teki1_1_Tama_No3()

        Dim i As Integer

        If m_Back_No = 3 Then


            For i = 40 To 41
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        Call SetTeki1_1_C_V5_Val0_0_0(i)
                    End If
                End If
            Next
            For i = 54 To 54
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        Call SetTeki1_1_C_V5_Val0_0_0(i)
                    End If
                End If
            Next
            Call MoveTeki1_1_C_V5_Val0_0_0()


            For i = 40 To 41
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        Call SetTeki1_1_V36_Val0_0_0(i)
                    End If
                End If
            Next
            For i = 54 To 54
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        Call SetTeki1_1_V36_Val0_0_0(i)
                    End If
                End If
            Next
            Call MoveTeki1_1_V36_Val0_0_0()
            Call MoveTeki1_1_V36_Val0_0_1()


            For i = 40 To 41
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B270 - 10 + WG Then
                        If ch_Teki1_1_Py(i) >= 30 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                            Call SetTeki1_1_V18_108_En_C_Val0_0_0(i)
                        End If
                    End If
                End If
            Next
            For i = 54 To 54
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B270 - 10 + WG Then
                        If ch_Teki1_1_Py(i) >= 30 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                            Call SetTeki1_1_V18_108_En_C_Val0_0_0(i)
                        End If
                    End If
                End If
            Next
            Call MoveTeki1_1_V18_108_En_C_Val0_0_0()

        End If

    End Sub

    ''' <summary>
    ''' Used only when m_Back_No is 4. This is Put_Teki1_1_Tama_No3 with an extra L and R V7 pair
    ''' launched from row 54 alone.
    ''' </summary>
    Private Sub Put_Teki1_1_Tama_No4()

        Dim i As Integer

        If m_Back_No = 4 Then


            For i = 40 To 41
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        Call SetTeki1_1_C_V5_Val0_0_0(i)
                    End If
                End If
            Next
            For i = 54 To 54
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        Call SetTeki1_1_C_V5_Val0_0_0(i)
                    End If
                End If
            Next
            Call MoveTeki1_1_C_V5_Val0_0_0()


            For i = 54 To 54
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        ' Both V7 sides are set under one test, and each has its own Move call
                        ' below.
                        Call SetTeki1_1_C_L_V7_Val0_0_0(i)
                        Call SetTeki1_1_C_R_V7_Val0_0_0(i)
                    End If
                End If
            Next
            Call MoveTeki1_1_C_L_V7_Val0_0_0()
            Call MoveTeki1_1_C_R_V7_Val0_0_0()


            For i = 40 To 41
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        Call SetTeki1_1_V36_Val0_0_0(i)
                    End If
                End If
            Next
            For i = 54 To 54
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        Call SetTeki1_1_V36_Val0_0_0(i)
                    End If
                End If
            Next
            Call MoveTeki1_1_V36_Val0_0_0()
            Call MoveTeki1_1_V36_Val0_0_1()


            For i = 40 To 41
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B270 - 10 + WG Then
                        If ch_Teki1_1_Py(i) >= 30 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                            Call SetTeki1_1_V18_108_En_C_Val0_0_0(i)
                        End If
                    End If
                End If
            Next
            For i = 54 To 54
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B270 - 10 + WG Then
                        If ch_Teki1_1_Py(i) >= 30 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                            Call SetTeki1_1_V18_108_En_C_Val0_0_0(i)
                        End If
                    End If
                End If
            Next
            Call MoveTeki1_1_V18_108_En_C_Val0_0_0()

        End If

    End Sub

    ''' <summary>
    ''' Used only when m_Back_No is 5. Row 54 feeds the L and R V5 pair with the narrower -100 Py
    ''' window, and rows 40 and 41 feed C_V7 with the -160 window. V36 and V18 are shared by all
    ''' three rows, as in the other stages.
    ''' </summary>
    Private Sub Put_Teki1_1_Tama_No5()

        Dim i As Integer

        If m_Back_No = 5 Then


            For i = 54 To 54
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -100 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        Call SetTeki1_1_C_L_V5_Val0_0_0(i)
                        Call SetTeki1_1_C_R_V5_Val0_0_0(i)
                    End If
                End If
            Next
            Call MoveTeki1_1_C_L_V5_Val0_0_0()
            Call MoveTeki1_1_C_R_V5_Val0_0_0()


            For i = 40 To 41
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        ' Only rows 40 and 41 feed C_V7 here; row 54 does not.
                        Call SetTeki1_1_C_V7_Val0_0_0(i)
                    End If
                End If
            Next
            Call MoveTeki1_1_C_V7_Val0_0_0()


            For i = 40 To 41
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        Call SetTeki1_1_V36_Val0_0_0(i)
                    End If
                End If
            Next
            For i = 54 To 54
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                        Call SetTeki1_1_V36_Val0_0_0(i)
                    End If
                End If
            Next
            Call MoveTeki1_1_V36_Val0_0_0()
            Call MoveTeki1_1_V36_Val0_0_1()


            For i = 40 To 41
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B270 - 10 + WG Then
                        If ch_Teki1_1_Py(i) >= 30 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                            Call SetTeki1_1_V18_108_En_C_Val0_0_0(i)
                        End If
                    End If
                End If
            Next
            ' The V18 Set call for row 54 comes after the calls for rows 40 and 41, and one Move
            ' call follows for all three.
            For i = 54 To 54
                If m_GameTime >= 500 And m_GameTime <= 5200 Then
                    If ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B270 - 10 + WG Then
                        If ch_Teki1_1_Py(i) >= 30 And ch_Teki1_1_Py(i) <= B480 - 100 Then
                            Call SetTeki1_1_V18_108_En_C_Val0_0_0(i)
                        End If
                    End If
                End If
            Next
            Call MoveTeki1_1_V18_108_En_C_Val0_0_0()

        End If

    End Sub


End Class
