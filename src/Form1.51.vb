' Runs the enemy-shot step for background 6, which the method's own comment labels 土管. Each shot
' group walks fixed ranges of enemy indices. It calls that group's Set routine for every index
' whose game time and position pass a gate, then calls the group's Move routine once. The gates
' read the shared ch_Teki1_1_Px and ch_Teki1_1_Py arrays along with m_GameTime, WG, B270 and B480,
' and this method only reads them. Every Move call follows its own Set loops, so the order of the
' groups below is the order in which their Set and Move routines run.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "枠付き描写サブルーチン"
#Region "敵弾描写 土管"
    ''' <summary>
    ''' Every gate uses And, which in Visual Basic evaluates both sides. The arrays are therefore
    ''' read at each listed index even when the time test already fails. ch_Teki1_1_Px and
    ''' ch_Teki1_1_Py must hold at least 55 elements, because 54 is the highest index used.
    ''' </summary>
    Private Sub Put_Ptn_Teki1_1_Tama_St6()                             '土管
        ' For any other m_Back_No the method does nothing, so none of the Set or Move routines
        ' below are called for that background.
        If (m_Back_No = 6) Then
            For L99 = 30 To 37                                           '敵弾
                ' An index qualifies only when 500 <= m_GameTime <= 5200 and 50 <= Py <= B480 -
                ' 100. At m_GameTime 450, none of indices 30 to 37 qualify. At 600, an index with
                ' Py 40 is still skipped.
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                   ((ch_Teki1_1_Py(L99) >= 50) And (ch_Teki1_1_Py(L99) <= B480 - 100))) Then           '時間制御
                    Call SetTeki1_1_C_V1_Val0_0_0(L99)
                End If
            Next
            ' Called once after the loop whether or not any index qualified. It therefore runs on
            ' every pass while background 6 is active, even before time 500 when no Set call can
            ' happen.
            Call MoveTeki1_1_C_V1_Val0_0_0()
            ' Indices 7 to 12 here and 30 to 37 in the next loop both feed the C_V2 group. Both
            ' Set loops finish before its single Move call.
            For L99 = 7 To 12                                            '敵弾
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                   ((ch_Teki1_1_Py(L99) >= 50) And (ch_Teki1_1_Py(L99) <= B480 - 100))) Then           '時間制御
                    Call SetTeki1_1_C_V2_Val0_0_0(L99)
                End If
            Next
            For L99 = 30 To 37                                           '敵弾
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                   ((ch_Teki1_1_Py(L99) >= 50) And (ch_Teki1_1_Py(L99) <= B480 - 100))) Then           '時間制御
                    Call SetTeki1_1_C_V2_Val0_0_0(L99)
                End If
            Next
            ' Runs before the Val1 Set loops below, so Val0 and Val1 of V2 are advanced in
            ' separate steps within one pass.
            Call MoveTeki1_1_C_V2_Val0_0_0()
            For L99 = 7 To 12                                            '敵弾
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                   ((ch_Teki1_1_Py(L99) >= 50) And (ch_Teki1_1_Py(L99) <= B480 - 100))) Then           '時間制御
                    Call SetTeki1_1_C_V2_Val1_0_0(L99)
                End If
            Next
            For L99 = 30 To 37                                           '敵弾
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                   ((ch_Teki1_1_Py(L99) >= 50) And (ch_Teki1_1_Py(L99) <= B480 - 100))) Then           '時間制御
                    Call SetTeki1_1_C_V2_Val1_0_0(L99)
                End If
            Next
            Call MoveTeki1_1_C_V2_Val1_0_0()
            ' Only index 34 feeds this group, under the same 500 to 5200 and Py gate as the groups
            ' above.
            For L99 = 34 To 34                                           '敵弾
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                   ((ch_Teki1_1_Py(L99) >= 50) And (ch_Teki1_1_Py(L99) <= B480 - 100))) Then           '時間制御
                    Call SetTeki1_1_C_V2_Val2_0_0(L99)
                End If
            Next
            Call MoveTeki1_1_C_V2_Val2_0_0()
            ' Indices 0 to 6 open earlier, from m_GameTime 400. At 450 they qualify while every
            ' group gated at 500 above stays idle.
            For L99 = 0 To 6                                             '空中敵弾
                If (((m_GameTime >= 400) And (m_GameTime <= 5200)) And
                    ((ch_Teki1_1_Py(L99) >= 50) And (ch_Teki1_1_Py(L99) <= B480 - 100))) Then              '時間制御
                    Call SetTeki1_1_C_V3_Val0_0_0(L99)
                End If
            Next                                                         '敵弾(空中)
            Call MoveTeki1_1_C_V3_Val0_0_0()
            ' Index 37 gets both the L and R Set calls under one test, so the two sides of this
            ' group are set together or not at all.
            For L99 = 37 To 37                                           '敵弾
                If (((m_GameTime >= 400) And (m_GameTime <= 5200)) And
                ((ch_Teki1_1_Py(L99) >= 50) And (ch_Teki1_1_Py(L99) <= B480 - 100))) Then           '時間制御
                    Call SetTeki1_1_C_L_V3_Val0_0_0(L99)
                    Call SetTeki1_1_C_R_V3_Val0_0_0(L99)
                End If
            Next
            ' Indices 40 and 41 accept Py down to -160 instead of 50. With Py -100 they qualify
            ' here, while index 37 with the same Py would not.
            For L99 = 40 To 41                                           '敵弾
                If (((m_GameTime >= 400) And (m_GameTime <= 5200)) And
                ((ch_Teki1_1_Py(L99) >= -160) And (ch_Teki1_1_Py(L99) <= B480 - 100))) Then           '時間制御
                    Call SetTeki1_1_C_L_V3_Val0_0_0(L99)
                    Call SetTeki1_1_C_R_V3_Val0_0_0(L99)
                End If
            Next
            ' Both L and R Move calls follow both L/R Set loops, so indices 37, 40 and 41 are all
            ' set before either side moves.
            Call MoveTeki1_1_C_L_V3_Val0_0_0()
            Call MoveTeki1_1_C_R_V3_Val0_0_0()
            ' Index 54 shares the -160 lower bound of 40 and 41 but starts at 500 rather than 400.
            For L99 = 54 To 54                                           '敵弾
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                ((ch_Teki1_1_Py(L99) >= -160) And (ch_Teki1_1_Py(L99) <= B480 - 100))) Then           '時間制御
                    Call SetTeki1_1_C_L_V5_Val0_0_0(L99)
                    Call SetTeki1_1_C_R_V5_Val0_0_0(L99)
                End If
            Next
            Call MoveTeki1_1_C_L_V5_Val0_0_0()
            Call MoveTeki1_1_C_R_V5_Val0_0_0()
            ' The Arm groups open at 200, the earliest start in this method. Index 34 feeds V5 and
            ' indices 30 to 33 feed V7, so the two Arm groups never share an index.
            For L99 = 34 To 34                                           '敵弾
                If (((m_GameTime >= 200) And (m_GameTime <= 5200)) And
                ((ch_Teki1_1_Py(L99) >= 50) And (ch_Teki1_1_Py(L99) <= B480 - 100))) Then           '時間制御
                    Call SetTeki1_1_Arm_L_V5_Val0_0_0(L99)
                    Call SetTeki1_1_Arm_R_V5_Val0_0_0(L99)
                End If
            Next
            Call MoveTeki1_1_Arm_L_V5_Val0_0_0()
            Call MoveTeki1_1_Arm_R_V5_Val0_0_0()
            For L99 = 30 To 33                                           '敵弾
                If (((m_GameTime >= 200) And (m_GameTime <= 5200)) And
                ((ch_Teki1_1_Py(L99) >= 50) And (ch_Teki1_1_Py(L99) <= B480 - 100))) Then           '時間制御
                    Call SetTeki1_1_Arm_L_V7_Val0_0_0(L99)
                    Call SetTeki1_1_Arm_R_V7_Val0_0_0(L99)
                End If
            Next
            Call MoveTeki1_1_Arm_L_V7_Val0_0_0()
            Call MoveTeki1_1_Arm_R_V7_Val0_0_0()
            ' The Hou groups raise the Py lower bound to 100. Hou_C_V1 takes 17 to 29 and Val1
            ' takes the subset 17 to 20, so an index in 17 to 20 can receive both Set calls in one
            ' pass.
            For L99 = 17 To 29                                           '敵弾
                If (((m_GameTime >= 400) And (m_GameTime <= 5200)) And
                ((ch_Teki1_1_Py(L99) >= 100) And (ch_Teki1_1_Py(L99) <= B480 - 100))) Then           '時間制御
                    Call SetTeki1_1_Hou_C_V1_Val0_0_0(L99)
                End If
            Next
            Call MoveTeki1_1_Hou_C_V1_Val0_0_0()
            For L99 = 17 To 20                                           '敵弾
                If (((m_GameTime >= 400) And (m_GameTime <= 5200)) And
                ((ch_Teki1_1_Py(L99) >= 100) And (ch_Teki1_1_Py(L99) <= B480 - 100))) Then           '時間制御
                    Call SetTeki1_1_Hou_C_V1_Val1_0_0(L99)
                End If
            Next
            Call MoveTeki1_1_Hou_C_V1_Val1_0_0()
            ' Hou_L and Hou_R use separate loops with identical gates over 30 to 34. Hou_L's Move
            ' therefore runs before Hou_R's Set loop.
            For L99 = 30 To 34                                           '敵弾
                If (((m_GameTime >= 400) And (m_GameTime <= 5200)) And
                ((ch_Teki1_1_Py(L99) >= 100) And (ch_Teki1_1_Py(L99) <= B480 - 100))) Then           '時間制御
                    Call SetTeki1_1_Hou_L_V1_Val0_0_0(L99)
                End If
            Next
            Call MoveTeki1_1_Hou_L_V1_Val0_0_0()
            For L99 = 30 To 34                                           '敵弾
                If (((m_GameTime >= 400) And (m_GameTime <= 5200)) And
                ((ch_Teki1_1_Py(L99) >= 100) And (ch_Teki1_1_Py(L99) <= B480 - 100))) Then           '時間制御
                    Call SetTeki1_1_Hou_R_V1_Val0_0_0(L99)
                End If
            Next
            Call MoveTeki1_1_Hou_R_V1_Val0_0_0()
            ' V36 is fed from three ranges, all starting at 200. Indices 21 to 37 need Py >= 100,
            ' while 40, 41 and 54 below accept Py from -160.
            For L99 = 21 To 37                                           '弾
                If (((m_GameTime >= 200) And (m_GameTime <= 5200)) And
                ((ch_Teki1_1_Py(L99) >= 100) And (ch_Teki1_1_Py(L99) <= B480 - 100))) Then           '時間制御
                    Call SetTeki1_1_V36_Val0_0_0(L99)
                End If
            Next
            For L99 = 40 To 41                                           '弾
                If (((m_GameTime >= 200) And (m_GameTime <= 5200)) And
                    ((ch_Teki1_1_Py(L99) >= -160) And (ch_Teki1_1_Py(L99) <= B480 - 100))) Then              '時間制御
                    Call SetTeki1_1_V36_Val0_0_0(L99)
                End If
            Next
            For L99 = 54 To 54
                If (((m_GameTime >= 200) And (m_GameTime <= 5200)) And
                    ((ch_Teki1_1_Py(L99) >= -160) And (ch_Teki1_1_Py(L99) <= B480 - 100))) Then              '時間制御
                    Call SetTeki1_1_V36_Val0_0_0(L99)
                End If
            Next
            ' Runs only after all three V36 Set loops, so indices from every range are set before
            ' this Move.
            Call MoveTeki1_1_V36_Val0_0_0()
            ' A second V36 Move follows, with no matching Set call in this method. It still runs
            ' on every pass while background 6 is active.
            Call MoveTeki1_1_V36_Val0_0_1()

            ' The En groups add a horizontal gate: Px must lie between 10 + WG and B270 - 10 + WG.
            ' A Px of WG + 5 fails, and WG + 15 passes whenever B270 is at least 25.
            For L99 = 0 To 12                                            '敵弾
                ' Indices 0 to 12 and 17 to 37 need Py >= 60. Indices 40, 41 and 54 further on
                ' accept Py from 30, so at Py 45 only those three qualify.
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                              (ch_Teki1_1_Px(L99) >= 10 + WG) And (ch_Teki1_1_Px(L99) <= B270 - 10 + WG) And
                              (ch_Teki1_1_Py(L99) >= 60) And (ch_Teki1_1_Py(L99) <= B480 - 100)) Then
                    Call SetTeki1_1_V18_108_En_C_Val0_0_0(L99)
                End If
            Next
            For L99 = 17 To 37                                           '敵弾
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                           (ch_Teki1_1_Px(L99) >= 10 + WG) And (ch_Teki1_1_Px(L99) <= B270 - 10 + WG) And
                           (ch_Teki1_1_Py(L99) >= 60) And (ch_Teki1_1_Py(L99) <= B480 - 100)) Then
                    Call SetTeki1_1_V18_108_En_C_Val0_0_0(L99)
                End If
            Next
            For L99 = 40 To 41                                           '敵弾
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                        (ch_Teki1_1_Px(L99) >= 10 + WG) And (ch_Teki1_1_Px(L99) <= B270 - 10 + WG) And
                        (ch_Teki1_1_Py(L99) >= 30) And (ch_Teki1_1_Py(L99) <= B480 - 100)) Then
                    Call SetTeki1_1_V18_108_En_C_Val0_0_0(L99)
                End If
            Next
            For L99 = 54 To 54
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                        (ch_Teki1_1_Px(L99) >= 10 + WG) And (ch_Teki1_1_Px(L99) <= B270 - 10 + WG) And
                        (ch_Teki1_1_Py(L99) >= 30) And (ch_Teki1_1_Py(L99) <= B480 - 100)) Then
                    Call SetTeki1_1_V18_108_En_C_Val0_0_0(L99)
                End If
            Next
            ' One Move for the centre En group after all four of its Set loops. Indices 13 to 16
            ' and 38, 39 and 42 to 53 never feed it.
            Call MoveTeki1_1_V18_108_En_C_Val0_0_0()

            ' En_L and En_R each cover 30 to 34 with the same time, Px and Py >= 60 gate as the
            ' centre group. These indices can receive all three En Set calls in one pass.
            For L99 = 30 To 34                                           '敵弾
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                          (ch_Teki1_1_Px(L99) >= 10 + WG) And (ch_Teki1_1_Px(L99) <= B270 - 10 + WG) And
                          (ch_Teki1_1_Py(L99) >= 60) And (ch_Teki1_1_Py(L99) <= B480 - 100)) Then
                    Call SetTeki1_1_V18_108_En_L_Val0_0_0(L99)
                End If
            Next
            Call MoveTeki1_1_V18_108_En_L_Val0_0_0()

            ' This loop repeats the En_L gate exactly, so an index passes both or neither within
            ' the same pass.
            For L99 = 30 To 34                                           '敵弾
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                          (ch_Teki1_1_Px(L99) >= 10 + WG) And (ch_Teki1_1_Px(L99) <= B270 - 10 + WG) And
                          (ch_Teki1_1_Py(L99) >= 60) And (ch_Teki1_1_Py(L99) <= B480 - 100)) Then
                    Call SetTeki1_1_V18_108_En_R_Val0_0_0(L99)
                End If
            Next
            Call MoveTeki1_1_V18_108_En_R_Val0_0_0()

            ' The BW groups use a Py window of 150 to B480 + 100. It is the only upper bound here
            ' above B480 rather than below it, so an index with Py between B480 - 100 and B480 +
            ' 100 qualifies only for BW.
            For L99 = 23 To 23                                           '敵弾
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                          (ch_Teki1_1_Px(L99) >= 10 + WG) And (ch_Teki1_1_Px(L99) <= B270 - 10 + WG) And
                          (ch_Teki1_1_Py(L99) >= 150) And (ch_Teki1_1_Py(L99) <= B480 + 100)) Then
                    Call SetTeki1_1_BW_V2_Val0_0_0(L99)
                End If
            Next
            ' BW_V2 is fed from 23, 26 and 29 to 37; indices 24, 25, 27 and 28 are skipped.
            For L99 = 26 To 26                                           '敵弾
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                          (ch_Teki1_1_Px(L99) >= 10 + WG) And (ch_Teki1_1_Px(L99) <= B270 - 10 + WG) And
                          (ch_Teki1_1_Py(L99) >= 150) And (ch_Teki1_1_Py(L99) <= B480 + 100)) Then
                    Call SetTeki1_1_BW_V2_Val0_0_0(L99)
                End If
            Next
            For L99 = 29 To 37                                           '敵弾
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                          (ch_Teki1_1_Px(L99) >= 10 + WG) And (ch_Teki1_1_Px(L99) <= B270 - 10 + WG) And
                          (ch_Teki1_1_Py(L99) >= 150) And (ch_Teki1_1_Py(L99) <= B480 + 100)) Then
                    Call SetTeki1_1_BW_V2_Val0_0_0(L99)
                End If
            Next
            Call MoveTeki1_1_BW_V2_Val0_0_0()

            ' BW_V2_Val1 and Val2 both take 30 to 34 plus 37 under identical gates. In a
            ' qualifying pass these indices receive Set calls from all three BW groups, each group
            ' followed by its own Move.
            For L99 = 30 To 34                                           '敵弾
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                          (ch_Teki1_1_Px(L99) >= 10 + WG) And (ch_Teki1_1_Px(L99) <= B270 - 10 + WG) And
                          (ch_Teki1_1_Py(L99) >= 150) And (ch_Teki1_1_Py(L99) <= B480 + 100)) Then
                    Call SetTeki1_1_BW_V2_Val1_0_0(L99)
                End If
            Next
            For L99 = 37 To 37                                           '敵弾
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                          (ch_Teki1_1_Px(L99) >= 10 + WG) And (ch_Teki1_1_Px(L99) <= B270 - 10 + WG) And
                          (ch_Teki1_1_Py(L99) >= 150) And (ch_Teki1_1_Py(L99) <= B480 + 100)) Then
                    Call SetTeki1_1_BW_V2_Val1_0_0(L99)
                End If
            Next
            Call MoveTeki1_1_BW_V2_Val1_0_0()

            For L99 = 30 To 34                                           '敵弾
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                          (ch_Teki1_1_Px(L99) >= 10 + WG) And (ch_Teki1_1_Px(L99) <= B270 - 10 + WG) And
                          (ch_Teki1_1_Py(L99) >= 150) And (ch_Teki1_1_Py(L99) <= B480 + 100)) Then
                    Call SetTeki1_1_BW_V2_Val2_0_0(L99)
                End If
            Next
            For L99 = 37 To 37                                           '敵弾
                If (((m_GameTime >= 500) And (m_GameTime <= 5200)) And
                          (ch_Teki1_1_Px(L99) >= 10 + WG) And (ch_Teki1_1_Px(L99) <= B270 - 10 + WG) And
                          (ch_Teki1_1_Py(L99) >= 150) And (ch_Teki1_1_Py(L99) <= B480 + 100)) Then
                    Call SetTeki1_1_BW_V2_Val2_0_0(L99)
                End If
            Next
            ' The last call of the method. After it, control leaves the background 6 branch with
            ' no further work.
            Call MoveTeki1_1_BW_V2_Val2_0_0()

        End If                                                           '背景パターン判定
    End Sub
#End Region
#End Region
End Class
