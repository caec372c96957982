' Drives per-slot state for the ordinary enemy type, with the ti1_1 argument indexing parallel
' arrays that every method here shares. The explosion method holds the enemy still for 22 calls.
' It then parks the enemy at a fixed position, clears its flags, and credits the current player's
' score and the kill count. Each Kaihei method advances a step counter while the enemy's Py lies
' inside a band. In ten-step windows it nudges a chain of other counters up and then back down in
' reverse order, so over a full cycle each returns to its start value. The two KakuDo methods
' apply the same band test to a counter swinging back and forth and to one that cycles from 0 to
' 359.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '宣言2(汎用)



    'ステージ制作関連の宣言

    'キャラ1_1 ふつうのてき

    '被弾後に爆発表示
    Private Sub Ptn_ch_Teki1_1_BonBon_Cnt(ByVal ti1_1 As Integer)

        ' Velocity is zeroed on every call, so the enemy stays in place for as long as the
        ' explosion counter runs.
        ch_Teki1_1_Dx(ti1_1) = 0
        ch_Teki1_1_Dy(ti1_1) = 0

        ' Starting from 0, the 22nd call brings the counter to 22 and runs the finishing branch.
        Me.ch_Teki1_1_BonBon_Cnt(ti1_1) += 1
        If Me.ch_Teki1_1_BonBon_Cnt(ti1_1) >= 22 Then

            ' Px 3550 and a Py taken from B270 and WG put the slot at one fixed spot, whatever its
            ' position before.
            ch_Teki1_1_Px(ti1_1) = 3550
            ' / yields a Double and CInt rounds a .5 result to the nearest even integer: with B270
            ' = 271 and WG = 0, (271 - 30) / 2 = 120.5 becomes 120.
            ch_Teki1_1_Py(ti1_1) = CInt((Me.B270 - 30) / 2 + Me.WG)

            ' Mrt1_1 and Mr1_1 are cleared only when m_Back_No is 1 to 7 and the slot is 0 to 9;
            ' other stages or slots keep their values.
            If Me.m_Back_No >= 1 And Me.m_Back_No <= 7 Then
                If ti1_1 >= 0 And ti1_1 <= 9 Then
                    Me.ch_Teki1_1_Mrt1_1(ti1_1) = 0
                    Me.ch_Teki1_1_Mr1_1(ti1_1) = 0
                End If

            End If


            ' The counter is set to 23, one past the end value, and both the explosion flag and
            ' the active flag drop to 0.
            Me.ch_Teki1_1_BonBon_Cnt(ti1_1) = 23
            Me.ch_Teki1_1_BonBon(ti1_1) = 0
            Me.ch_Teki1_1_Active(ti1_1) = 0


            ' Only the score of the player numbered by m_Jiki_No grows, and a value outside 1 to 4
            ' awards nothing. Points are (32 + (2 + slot) * 2) * m_Jiki_No * m_Back_No; slot 3,
            ' player 2 and background 4 give (32 + 10) * 2 * 4 = 336.
            If Me.m_Jiki_No = 1 Then
                Me.m_Score_p1 += (32 + ((2 + ti1_1) * 2)) * Me.m_Jiki_No * Me.m_Back_No


            End If
            If Me.m_Jiki_No = 2 Then
                Me.m_Score_p2 += (32 + ((2 + ti1_1) * 2)) * Me.m_Jiki_No * Me.m_Back_No

            End If
            If Me.m_Jiki_No = 3 Then
                Me.m_Score_p3 += (32 + ((2 + ti1_1) * 2)) * Me.m_Jiki_No * Me.m_Back_No

            End If
            If Me.m_Jiki_No = 4 Then
                Me.m_Score_p4 += (32 + ((2 + ti1_1) * 2)) * Me.m_Jiki_No * Me.m_Back_No

            End If
            ' Rises by one each time the finishing branch runs, regardless of which score branch
            ' matched.
            Me.m_Gekituisuu += 1

        End If

    End Sub

    '1    (パターン5.6)   
    Private Sub Teki1_1_Kaihei2_3(ByVal ti1_1 As Integer)

        ' While Py is outside 60 to 1000 nothing changes. The step counter freezes rather than
        ' resets, so the pattern resumes at the same step once the enemy is back in the band.
        If Me.ch_Teki1_1_Py(ti1_1) >= 60 And Me.ch_Teki1_1_Py(ti1_1) <= 1000 Then

            ' The counter is raised before the window tests, so the first call in the band sees
            ' step 1.
            Me.ch_Teki1_1_Rt1_1(ti1_1) += 1


            ' パターン1

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 1 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then
                ' Each window spans 10 steps and moves its target by 1 per step, so Rt1_2 ends 10
                ' higher after steps 1 to 10. Steps 11 to 20, 31 to 40, 51 to 60 and 71 to 81
                ' change nothing.
                Me.ch_Teki1_1_Rt1_2(ti1_1) += 1
            End If

            ' パターン2

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 21 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then
                Me.ch_Teki1_1_Rt1_3(ti1_1) += 1
            End If

            ' パターン3

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 41 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then
                ' Steps 41 to 50 undo the rise of Rt1_3 and steps 61 to 70 undo that of Rt1_2, so
                ' both are back at their start values by step 70.
                Me.ch_Teki1_1_Rt1_3(ti1_1) -= 1
            End If

            ' パターン4

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 61 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then
                Me.ch_Teki1_1_Rt1_2(ti1_1) -= 1
            End If

            ' Reaching 81 resets the counter to 0 in the same call, so a cycle is 81 in-band calls
            ' and the next one starts again at step 1.
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 80 + 1 Then
                Me.ch_Teki1_1_Rt1_1(ti1_1) = 0
            End If


        End If
    End Sub

    '1_3((パターン14^^270から開始)
    Private Sub Teki1_1_Kaihei2_4(ByVal ti1_1 As Integer)

        ' Same scheme with three nested targets: Rt1_2, Rt1_3 and Rt1_4 rise in turn, then fall in
        ' the reverse order.
        If Me.ch_Teki1_1_Py(ti1_1) >= 60 And Me.ch_Teki1_1_Py(ti1_1) <= 1000 Then

            Me.ch_Teki1_1_Rt1_1(ti1_1) += 1


            ' パターン1

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 1 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then
                Me.ch_Teki1_1_Rt1_2(ti1_1) += 1
            End If

            ' パターン2

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 21 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then
                Me.ch_Teki1_1_Rt1_3(ti1_1) += 1
            End If

            ' パターン3

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 41 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then
                Me.ch_Teki1_1_Rt1_4(ti1_1) += 1
            End If

            ' パターン4

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 61 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then
                ' Rt1_4 is lowered first because it was raised last. All three stand 10 above
                ' their start after step 50 and are back by step 110.
                Me.ch_Teki1_1_Rt1_4(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 81 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 90 Then
                Me.ch_Teki1_1_Rt1_3(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 101 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 110 Then
                Me.ch_Teki1_1_Rt1_2(ti1_1) -= 1
            End If

            ' The wrap at 121 gives a 121-call cycle, with steps 111 to 121 idle.
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 120 + 1 Then
                Me.ch_Teki1_1_Rt1_1(ti1_1) = 0
            End If


        End If
    End Sub

    '1_4((パターン5^^270から開始)
    Private Sub Teki1_1_Kaihei2_5(ByVal ti1_1 As Integer)

        ' Four nested targets, Rt1_2 to Rt1_5, rise in windows starting at steps 1, 21, 41 and 61,
        ' then fall in reverse order from step 81.
        If Me.ch_Teki1_1_Py(ti1_1) >= 60 And Me.ch_Teki1_1_Py(ti1_1) <= 1000 Then

            Me.ch_Teki1_1_Rt1_1(ti1_1) += 1


            ' パターン1

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 1 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then
                Me.ch_Teki1_1_Rt1_2(ti1_1) += 1
            End If

            ' パターン2

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 21 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then
                Me.ch_Teki1_1_Rt1_3(ti1_1) += 1
            End If

            ' パターン3

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 41 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then
                Me.ch_Teki1_1_Rt1_4(ti1_1) += 1
            End If

            ' パターン4

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 61 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then
                ' Rt1_5 peaks at +10 after step 70 and is the first to come back down, at steps 81
                ' to 90.
                Me.ch_Teki1_1_Rt1_5(ti1_1) += 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 81 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 90 Then
                Me.ch_Teki1_1_Rt1_5(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 101 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 110 Then
                Me.ch_Teki1_1_Rt1_4(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 121 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 130 Then
                Me.ch_Teki1_1_Rt1_3(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 141 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 150 Then
                Me.ch_Teki1_1_Rt1_2(ti1_1) -= 1
            End If

            ' The last falling window ends at 150, so steps 151 to 161 are idle before the wrap.
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 160 + 1 Then
                Me.ch_Teki1_1_Rt1_1(ti1_1) = 0
            End If


        End If
    End Sub

    'パターン1_9_1
    Private Sub Teki1_1_Kaihei2_6(ByVal ti1_1 As Integer)

        ' Five nested targets, Rt1_2 to Rt1_6, each rising window starting 20 steps after the one
        ' before.
        If Me.ch_Teki1_1_Py(ti1_1) >= 60 And Me.ch_Teki1_1_Py(ti1_1) <= 1000 Then

            Me.ch_Teki1_1_Rt1_1(ti1_1) += 1


            ' パターン1

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 1 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then
                Me.ch_Teki1_1_Rt1_2(ti1_1) += 1
            End If

            ' パターン2

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 21 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then
                Me.ch_Teki1_1_Rt1_3(ti1_1) += 1
            End If

            ' パターン3

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 41 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then
                Me.ch_Teki1_1_Rt1_4(ti1_1) += 1
            End If

            ' パターン4

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 61 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then
                Me.ch_Teki1_1_Rt1_5(ti1_1) += 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 81 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 90 Then
                ' Rt1_6 is the innermost target, raised at steps 81 to 90 and lowered straight
                ' after at 101 to 110.
                Me.ch_Teki1_1_Rt1_6(ti1_1) += 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 101 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 110 Then
                Me.ch_Teki1_1_Rt1_6(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 121 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 130 Then
                Me.ch_Teki1_1_Rt1_5(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 141 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 150 Then
                Me.ch_Teki1_1_Rt1_4(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 161 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 170 Then
                Me.ch_Teki1_1_Rt1_3(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 181 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 190 Then
                Me.ch_Teki1_1_Rt1_2(ti1_1) -= 1
            End If

            ' This gives a 201-call cycle, with steps 191 to 201 idle.
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 200 + 1 Then
                Me.ch_Teki1_1_Rt1_1(ti1_1) = 0
            End If


        End If
    End Sub

    '1_4((ピンボール)
    Private Sub Teki1_1_Kaihei9_10(ByVal ti1_1 As Integer)

        ' Uses its own pair, Rt1_9 and Rt1_10, and a lower band edge of 40. Rt1_10 moves 2 per
        ' step with no idle window, tracing a triangle: +20 after step 10, back to start at 20,
        ' -20 at 30 and back at 40.
        If Me.ch_Teki1_1_Py(ti1_1) >= 40 And Me.ch_Teki1_1_Py(ti1_1) <= 1000 Then

            Me.ch_Teki1_1_Rt1_9(ti1_1) += 1


            ' パターン1

            If Me.ch_Teki1_1_Rt1_9(ti1_1) >= 1 And Me.ch_Teki1_1_Rt1_9(ti1_1) <= 10 Then
                Me.ch_Teki1_1_Rt1_10(ti1_1) += 2
            End If

            ' パターン2

            If Me.ch_Teki1_1_Rt1_9(ti1_1) >= 11 And Me.ch_Teki1_1_Rt1_9(ti1_1) <= 20 Then
                Me.ch_Teki1_1_Rt1_10(ti1_1) -= 2
            End If

            ' パターン3

            If Me.ch_Teki1_1_Rt1_9(ti1_1) >= 21 And Me.ch_Teki1_1_Rt1_9(ti1_1) <= 30 Then
                Me.ch_Teki1_1_Rt1_10(ti1_1) -= 2

            End If

            ' パターン4

            If Me.ch_Teki1_1_Rt1_9(ti1_1) >= 31 And Me.ch_Teki1_1_Rt1_9(ti1_1) <= 40 Then
                Me.ch_Teki1_1_Rt1_10(ti1_1) += 2

            End If


            ' Step 41 resets the counter to 0, so a cycle is 41 calls, one of them idle.
            If Me.ch_Teki1_1_Rt1_9(ti1_1) >= 40 + 1 Then
                Me.ch_Teki1_1_Rt1_9(ti1_1) = 0


            End If
        End If
    End Sub

    '1_14((大きくなる２段)パターン2
    Private Sub Teki1_1_Kaihei2_8(ByVal ti1_1 As Integer)

        ' Seven nested targets, Rt1_2 to Rt1_8. By step 130 each stands 10 above its start, and
        ' from step 141 they are lowered from Rt1_8 back down to Rt1_2.
        If Me.ch_Teki1_1_Py(ti1_1) >= 60 And Me.ch_Teki1_1_Py(ti1_1) <= 1000 Then

            Me.ch_Teki1_1_Rt1_1(ti1_1) += 1


            ' パターン1

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 1 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then
                Me.ch_Teki1_1_Rt1_2(ti1_1) += 1
            End If

            ' パターン2

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 21 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then
                Me.ch_Teki1_1_Rt1_3(ti1_1) += 1
            End If

            ' パターン3

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 41 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then
                Me.ch_Teki1_1_Rt1_4(ti1_1) += 1
            End If

            ' パターン4

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 61 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then
                Me.ch_Teki1_1_Rt1_5(ti1_1) += 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 81 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 90 Then
                Me.ch_Teki1_1_Rt1_6(ti1_1) += 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 101 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 110 Then
                Me.ch_Teki1_1_Rt1_7(ti1_1) += 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 121 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 130 Then
                Me.ch_Teki1_1_Rt1_8(ti1_1) += 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 141 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 150 Then
                Me.ch_Teki1_1_Rt1_8(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 161 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 170 Then
                Me.ch_Teki1_1_Rt1_7(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 181 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 190 Then
                Me.ch_Teki1_1_Rt1_6(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 201 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 210 Then
                Me.ch_Teki1_1_Rt1_5(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 221 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 230 Then
                Me.ch_Teki1_1_Rt1_4(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 241 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 250 Then
                Me.ch_Teki1_1_Rt1_3(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 261 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 270 Then
                Me.ch_Teki1_1_Rt1_2(ti1_1) -= 1
            End If

            ' This gives a 281-call cycle, with steps 271 to 281 idle.
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 280 + 1 Then
                Me.ch_Teki1_1_Rt1_1(ti1_1) = 0
            End If


        End If
    End Sub

    'パターン1_14_1
    Private Sub Teki1_1_Kaihei2_8_1(ByVal ti1_1 As Integer)

        ' Same steps as Teki1_1_Kaihei2_8, except that the pattern only starts once Py reaches 80
        ' rather than 60.
        If Me.ch_Teki1_1_Py(ti1_1) >= 80 And Me.ch_Teki1_1_Py(ti1_1) <= 1000 Then

            Me.ch_Teki1_1_Rt1_1(ti1_1) += 1


            ' パターン1

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 1 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then
                Me.ch_Teki1_1_Rt1_2(ti1_1) += 1
            End If

            ' パターン2

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 21 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then
                Me.ch_Teki1_1_Rt1_3(ti1_1) += 1
            End If

            ' パターン3

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 41 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then
                Me.ch_Teki1_1_Rt1_4(ti1_1) += 1
            End If

            ' パターン4

            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 61 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then
                Me.ch_Teki1_1_Rt1_5(ti1_1) += 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 81 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 90 Then
                Me.ch_Teki1_1_Rt1_6(ti1_1) += 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 101 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 110 Then
                Me.ch_Teki1_1_Rt1_7(ti1_1) += 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 121 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 130 Then
                Me.ch_Teki1_1_Rt1_8(ti1_1) += 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 141 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 150 Then
                Me.ch_Teki1_1_Rt1_8(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 161 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 170 Then
                Me.ch_Teki1_1_Rt1_7(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 181 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 190 Then
                Me.ch_Teki1_1_Rt1_6(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 201 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 210 Then
                Me.ch_Teki1_1_Rt1_5(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 221 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 230 Then
                Me.ch_Teki1_1_Rt1_4(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 241 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 250 Then
                Me.ch_Teki1_1_Rt1_3(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 261 And Me.ch_Teki1_1_Rt1_1(ti1_1) <= 270 Then
                Me.ch_Teki1_1_Rt1_2(ti1_1) -= 1
            End If

            ' Same 281-call cycle as Teki1_1_Kaihei2_8.
            If Me.ch_Teki1_1_Rt1_1(ti1_1) >= 280 + 1 Then
                Me.ch_Teki1_1_Rt1_1(ti1_1) = 0
            End If


        End If
    End Sub

    '弾幕移動　自機狙い　距離により
    Private Sub Tama1_1_KakuDo2(ByVal ti1_1 As Integer)

        ' The band's upper limit follows B480 + 60 instead of a fixed 1000.
        If Me.ch_Teki1_1_Py(ti1_1) >= 60 And Me.ch_Teki1_1_Py(ti1_1) <= (Me.B480 + 60) Then

            Me.ch_Teki1_1_Rot1_1(ti1_1) += 1


            ' Rot1_2 rises 1 per step to +90 by step 90, falls back to its start by 180 and to -90
            ' by 270, then climbs back to its start by 360.
            If Me.ch_Teki1_1_Rot1_1(ti1_1) >= 1 And Me.ch_Teki1_1_Rot1_1(ti1_1) <= 90 Then

                Me.ch_Teki1_1_Rot1_2(ti1_1) += 1
            End If
            If Me.ch_Teki1_1_Rot1_1(ti1_1) >= 91 And Me.ch_Teki1_1_Rot1_1(ti1_1) <= 180 Then

                Me.ch_Teki1_1_Rot1_2(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rot1_1(ti1_1) >= 181 And Me.ch_Teki1_1_Rot1_1(ti1_1) <= 270 Then

                Me.ch_Teki1_1_Rot1_2(ti1_1) -= 1
            End If
            If Me.ch_Teki1_1_Rot1_1(ti1_1) >= 271 And Me.ch_Teki1_1_Rot1_1(ti1_1) <= 360 Then

                Me.ch_Teki1_1_Rot1_2(ti1_1) += 1
            End If
            ' Reaching 361 resets the counter to 0, giving a 361-call cycle.
            If Me.ch_Teki1_1_Rot1_1(ti1_1) >= (0 + 360 + 1) Then
                Me.ch_Teki1_1_Rot1_1(ti1_1) = 0

            End If


        End If

    End Sub

    '弾幕移動　自機狙い　距離により　弾を常に回転
    Private Sub Enkei1_1_KakuDo2(ByVal ti1_1 As Integer)

        ' Uses the same band as Tama1_1_KakuDo2 but a separate counter, Rot1_3.
        If Me.ch_Teki1_1_Py(ti1_1) >= 60 And Me.ch_Teki1_1_Py(ti1_1) <= (Me.B480 + 60) Then

            Me.ch_Teki1_1_Rot1_3(ti1_1) += 1

            ' Unlike the other counters, this one resets on reaching 360 rather than 361, so after
            ' each call it lies in 0 to 359.
            If Me.ch_Teki1_1_Rot1_3(ti1_1) >= (0 + 360) Then
                Me.ch_Teki1_1_Rot1_3(ti1_1) = 0

            End If

        End If
    End Sub

End Class
