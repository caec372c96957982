' Runs the game's per-tick loop on a Windows Forms timer. Each tick first paints every layer onto
' the shared CanvasWork bitmap in a fixed back-to-front order and shows it as the form background.
' It then advances player, shot, enemy, item and explosion movement, the phase logic in GameLoop
' and the music. Progress lives in two shared fields: m_GameTime, a tick counter that goes
' negative during the title period, and m_Back_No, the current phase or stage, which the draw,
' move and sound methods all test. GameLoop moves a phase on by pinning m_GameTime to 200, and the
' next tick's check for 200 reinitialises data before the counter reaches 201, where scores reset
' and stage music starts; key and mouse handlers only set velocities, flags and positions that the
' tick consumes.
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    '--------------------------------------------------------------------------------
    'ゲームの背景表示
    Private Sub DisplayUpDate(ByVal CanvasWork As Bitmap)

        ' Assigning the finished bitmap here makes it the frame that is shown; the repaint itself
        ' is forced by Me.Refresh at the end of Timer1_Tick.
        Me.BackgroundImage = CanvasWork


    End Sub

    '--------------------------------------------------------------------------------
    'タイマー処理
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick

        ' Checked before the increment, so a counter left at 200 by GameLoop on the previous tick
        ' reinitialises game data exactly once and then moves on to 201.
        If m_GameTime = 200 Then

            InitData1_1()

        End If

        m_GameTime += 1

        ' True only on the first tick of phase 1, since version 1 enters later stages at 201 with
        ' m_Back_No above 1. The per-tick high-score update in GameLoop has already taken the last
        ' run's scores before they are cleared here.
        If m_Back_No = 1 And m_GameTime = 201 Then '終了後の、タイトルにも戻って来た時用の初期化

            m_Score_p1 = 0
            m_Score_p2 = 0
            m_Score_p3 = 0
            m_Score_p4 = 0
            m_Gekituisuu = 0
            m_Itemusuu = 0
            m_CoinItemusuu = 0
            m_Totalsuu = 0

        End If

        ' Call order is layer order: background layers first, then enemy parts and effects, then
        ' player elements, with text, gauge and title overlays last, so each later call paints
        ' over the earlier ones.
        DisplayBack0_0_0(CanvasWork)
        DisplayBack_Wide_0_0_0(CanvasWork)
        DrawBack7_0_0_Obj00(CanvasWork)

        DisplayEnemy55_St1_5(CanvasWork)
        DisplayEnemy0_55_St6(CanvasWork)
        DisplayEnemy0_55_St7(CanvasWork)

        DisplayTeki1_1_54_Bakuhatuen1_1_0(CanvasWork)

        DisplayTeki1_1_Bakuhatuen1_1_0(CanvasWork)

        Display_Jiki1_1_Stb1_1_Shot1_1(CanvasWork)

        Draw_Teki1_1_V_Val1_1_0(CanvasWork)
        Draw_Teki1_1_V4_1_Val0_0_0(CanvasWork)

        DrawTeki1_1_C_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_V2_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_V2_Val1_0_0(CanvasWork)
        DrawTeki1_1_C_V2_Val2_0_0(CanvasWork)

        DrawTeki1_1_C_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_L_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_R_V3_Val0_0_0(CanvasWork)

        DrawTeki1_1_C_L_V4_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_R_V4_Val0_0_0(CanvasWork)

        DrawTeki1_1_C_V5_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_L_V5_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_R_V5_Val0_0_0(CanvasWork)

        DrawTeki1_1_C_V7_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_L_V7_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_R_V7_Val0_0_0(CanvasWork)

        DrawTeki1_1_Arm_L_V5_Val0_0_0(CanvasWork)
        DrawTeki1_1_Arm_R_V5_Val0_0_0(CanvasWork)

        DrawTeki1_1_Arm_L_V7_Val0_0_0(CanvasWork)
        DrawTeki1_1_Arm_R_V7_Val0_0_0(CanvasWork)


        DrawTeki1_1_YW_V2_Val2_0_0(CanvasWork)
        DrawTeki1_1_YW_V2_Val1_0_0(CanvasWork)
        DrawTeki1_1_YW_V2_Val0_0_0(CanvasWork)

        DrawTeki1_1_Setuno_L_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_Setuno_R_V3_Val0_0_0(CanvasWork)

        DrawTeki1_1_Hou_C_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_Hou_C_V1_Val0_0_0(CanvasWork)

        DrawTeki1_1_Hou_L_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_Hou_L_V1_Val1_0_0(CanvasWork)

        DrawTeki1_1_Hou_R_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_Hou_R_V1_Val1_0_0(CanvasWork)


        DrawTeki1_1_V36_Val0_0_0(CanvasWork)
        DrawTeki1_1_V36_Val0_0_1(CanvasWork)


        DrawTeki1_1_V18_108_En_C_Val0_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_L_Val0_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_R_Val0_0_0(CanvasWork)


        DrawTeki1_1_BW_V2_Val2_0_0(CanvasWork)
        DrawTeki1_1_BW_V2_Val1_0_0(CanvasWork)
        DrawTeki1_1_BW_V2_Val0_0_0(CanvasWork)

        DrawItem1_1(CanvasWork)

        DisplayJiki1_1Shot1_1(CanvasWork)


        Draw_Jiki_BladeCircle1_1(CanvasWork)

        Draw_Jiki1_1(CanvasWork)

        DrawJiki1_1_Bakuhatuen1_1_0(CanvasWork)

        DisplayText_CdCg01(CanvasWork)

        DrawScoreRanking1_1_1(CanvasWork)

        Draw_Cd_End_CG1_1(CanvasWork)
        Draw_LayerImage1_1(CanvasWork)
        Draw_StaffRoll1_1(CanvasWork)
        Draw_ComplateGameOverAll1_1(CanvasWork)
        Draw_NextStage1_1(CanvasWork)
        Draw_Score_Ranking1_1(CanvasWork)
        Draw_Kiroku_Hyou1_1(CanvasWork)
        Draw_GameClear1_1(CanvasWork)
        Draw_Warning1_1(CanvasWork)
        DisplayStageNo1_1_1(CanvasWork)
        Draw_GameStart1_1(CanvasWork)
        Draw_GoodLuck1_1(CanvasWork)
        DisplayGameOver1_1_1(CanvasWork)

        Display_Gage1_1_1(CanvasWork)

        DisplayJikiSuu1_1_1(CanvasWork)

        DisplayScore1_1_1(CanvasWork)
        DisplayPlayText1_1_1(CanvasWork)
        DisplayStart_Text00(CanvasWork)

        DisplayTitle1_2(CanvasWork, PicTitle00.Image) '２回目で設定出来るようにしている
        DisplayKabegami0_0(CanvasWork)

        ' The frame is published before any Move call, so what appears on screen reflects
        ' positions from the previous tick's movement step.
        DisplayUpDate(CanvasWork)

        MoveBack0_0_0()

        MoveJiki1_1()

        SetJiki1_1Shot1_1()
        MoveJiki1_1Shot1_1()

        MoveJiki1_1_Stb1_1_Shot1_1()

        MoveJiki1_1_Bakuhatuen1_1_0()

        Put_Ptn_Teki_No_01()
        Put_Ptn_Teki1_1_Tama_St1_5()

        Put_Teki1_1_Tama_No1()

        Put_Teki1_1_Tama_No2()
        Put_Teki1_1_Tama_No3()
        Put_Teki1_1_Tama_No4()
        Put_Teki1_1_Tama_No5()

        Put_Ptn_Teki_No_06()

        Put_Ptn_Teki1_1_Tama_St6()

        Put_Ptn_Teki_No_07()

        Put_Ptn_Teki1_1_Tama_St7()


        ' GameLoop runs after spawning and before enemy movement. When it resets m_GameTime to 200
        ' or -1200, the remaining Move calls and Play_Sound_Bgm_1_1_1 in this same tick already
        ' see the new value.
        GameLoop()

        ' One call per enemy slot, indices 0 through 54, 55 calls in all.
        MoveTeki1_1(0)
        MoveTeki1_1(1)
        MoveTeki1_1(2)
        MoveTeki1_1(3)
        MoveTeki1_1(4)
        MoveTeki1_1(5)
        MoveTeki1_1(6)
        MoveTeki1_1(7)
        MoveTeki1_1(8)
        MoveTeki1_1(9)
        MoveTeki1_1(10)
        MoveTeki1_1(11)
        MoveTeki1_1(12)
        MoveTeki1_1(13)
        MoveTeki1_1(14)
        MoveTeki1_1(15)
        MoveTeki1_1(16)
        MoveTeki1_1(17)
        MoveTeki1_1(18)
        MoveTeki1_1(19)
        MoveTeki1_1(20)
        MoveTeki1_1(21)
        MoveTeki1_1(22)
        MoveTeki1_1(23)
        MoveTeki1_1(24)
        MoveTeki1_1(25)
        MoveTeki1_1(26)
        MoveTeki1_1(27)
        MoveTeki1_1(28)
        MoveTeki1_1(29)
        MoveTeki1_1(30)
        MoveTeki1_1(31)
        MoveTeki1_1(32)
        MoveTeki1_1(33)
        MoveTeki1_1(34)
        MoveTeki1_1(35)
        MoveTeki1_1(36)
        MoveTeki1_1(37)
        MoveTeki1_1(38)
        MoveTeki1_1(39)
        MoveTeki1_1(40)
        MoveTeki1_1(41)
        MoveTeki1_1(42)
        MoveTeki1_1(43)
        MoveTeki1_1(44)
        MoveTeki1_1(45)
        MoveTeki1_1(46)
        MoveTeki1_1(47)
        MoveTeki1_1(48)
        MoveTeki1_1(49)
        MoveTeki1_1(50)
        MoveTeki1_1(51)
        MoveTeki1_1(52)
        MoveTeki1_1(53)
        MoveTeki1_1(54)

        MoveTeki1_1_St6()
        MoveTeki1_1_St7()
        MoveTeki1_1_Damy()

        MoveTeki1_1_Bakuhatuen1_1_0()
        MoveTeki1_1_54_Bakuhatuen1_1_0()

        MoveItem1_1()

        Play_Sound_Bgm_1_1_1()

        ' Forces an immediate repaint so the BackgroundImage set earlier in this tick appears
        ' without waiting for a later paint message.
        Me.Refresh()

    End Sub

    '--------------------------------------------------
    Private Sub Draw_Text_2dCg1_1_1(ByVal CanvasWork As Bitmap,
                                    ByVal ImageCg As Image,
           ByVal StartTime As Integer)

        ' Three phases, counted from StartTime: ticks 1-36 spin in, 37-163 hold, 164-200 spin out.
        If m_GameTime >= 1 + StartTime And m_GameTime <= 36 + StartTime Then

            Dim My2dGraphics As Graphics
            Dim rotationMatrix As New Matrix

            ' With k = m_GameTime - (1 + StartTime), the image turns 10k degrees about (320 + WG,
            ' 360) while its rectangle grows around that centre at 6.6k by 2.2k. At k = 35 it is
            ' 231 by 77 at 350 degrees, nearly the 240 by 80 hold rectangle.
            rotationMatrix.RotateAt(10 * (m_GameTime - (1 + StartTime)), New Point(320 + WG, 360))
            ' A fresh Graphics per draw keeps the rotation transform local to this call, and both
            ' it and the Matrix are disposed straight after.
            My2dGraphics = Graphics.FromImage(CanvasWork)
            My2dGraphics.Transform = rotationMatrix
            My2dGraphics.DrawImage(ImageCg, CSng(320 + WG - 3.3 * (m_GameTime - (1 + StartTime))), CSng(360 - 1.1 * (m_GameTime - (1 + StartTime))), CSng(6.6 * (m_GameTime - (1 + StartTime))), CSng(2.2 * (m_GameTime - (1 + StartTime))))
            My2dGraphics.Dispose()
            rotationMatrix.Dispose()

        End If

        If m_GameTime >= 37 + StartTime And m_GameTime <= 163 + StartTime Then

            Using My2dGraphics As Graphics = Graphics.FromImage(CanvasWork)
                ' Hold phase draws unrotated at (200 + WG, 320), the rectangle the spin-in
                ' converges on and the spin-out starts from, centred on (320 + WG, 360).
                My2dGraphics.DrawImage(ImageCg, 200 + WG, 320, 240, 80)
            End Using

        End If

        If m_GameTime >= 164 + StartTime And m_GameTime <= 200 + StartTime Then

            Dim My2dGraphics As Graphics
            Dim rotationMatrix As New Matrix

            ' Rotation now runs backwards at -10 degrees per tick. With k = m_GameTime - (164 +
            ' StartTime), k = 18 gives -180 degrees and a 121.2 by 40.4 rectangle whose left edge
            ' at 259.4 + WG still centres it on 320 + WG.
            rotationMatrix.RotateAt(-10 * (m_GameTime - (164 + StartTime)), New Point(320 + WG, 360))
            My2dGraphics = Graphics.FromImage(CanvasWork)
            My2dGraphics.Transform = rotationMatrix
            ' The mirror of the spin-in. At k = 36 (tick 200+StartTime) the width is down to 2.4.
            My2dGraphics.DrawImage(ImageCg, CSng(200 + WG + 3.3 * (m_GameTime - (164 + StartTime))), CSng(320 + 1.1 * (m_GameTime - (164 + StartTime))), CSng(240 - 6.6 * (m_GameTime - (164 + StartTime))), CSng(80 - 2.2 * (m_GameTime - (164 + StartTime))))
            My2dGraphics.Dispose()
            rotationMatrix.Dispose()

        End If

    End Sub

    '--------------------------------------------------
    Private Sub Draw_Text_2dCg1_1_2(ByVal CanvasWork As Bitmap,
                                    ByVal ImageCg As Image,
                                    ByVal SuuY As Integer,
                                    ByVal StartTime As Integer)

        ' Same three-phase spin as Draw_Text_2dCg1_1_1, but SuuY shifts the rotation pivot and
        ' every rectangle down; with SuuY = 100 the hold rectangle sits at y 420 and the pivot at
        ' y 460.
        If m_GameTime >= 1 + StartTime And m_GameTime <= 36 + StartTime Then

            Dim My2dGraphics As Graphics
            Dim rotationMatrix As New Matrix

            ' The pivot has to move with SuuY as well; shifting only the rectangle would swing the
            ' image around the unshifted point at y 360 instead of its own centre.
            rotationMatrix.RotateAt(10 * (m_GameTime - (1 + StartTime)), New Point(320 + WG, 360 + SuuY))
            My2dGraphics = Graphics.FromImage(CanvasWork)
            My2dGraphics.Transform = rotationMatrix
            My2dGraphics.DrawImage(ImageCg, CSng(320 + WG - 3.3 * (m_GameTime - (1 + StartTime))), CSng(360 - 1.1 * (m_GameTime - (1 + StartTime)) + SuuY), CSng(6.6 * (m_GameTime - (1 + StartTime))), CSng(2.2 * (m_GameTime - (1 + StartTime))))
            My2dGraphics.Dispose()
            rotationMatrix.Dispose()

        End If

        If m_GameTime >= 37 + StartTime And m_GameTime <= 163 + StartTime Then

            Using My2dGraphics As Graphics = Graphics.FromImage(CanvasWork)
                My2dGraphics.DrawImage(ImageCg, 200 + WG, 320 + SuuY, 240, 80)
            End Using

        End If

        If m_GameTime >= 164 + StartTime And m_GameTime <= 200 + StartTime Then

            Dim My2dGraphics As Graphics
            Dim rotationMatrix As New Matrix

            rotationMatrix.RotateAt(-10 * (m_GameTime - (164 + StartTime)), New Point(320 + WG, 360 + SuuY))
            My2dGraphics = Graphics.FromImage(CanvasWork)
            My2dGraphics.Transform = rotationMatrix
            My2dGraphics.DrawImage(ImageCg, CSng(200 + WG + 3.3 * (m_GameTime - (164 + StartTime))), CSng(320 + 1.1 * (m_GameTime - (164 + StartTime)) + SuuY), CSng(240 - 6.6 * (m_GameTime - (164 + StartTime))), CSng(80 - 2.2 * (m_GameTime - (164 + StartTime))))
            My2dGraphics.Dispose()
            rotationMatrix.Dispose()

        End If

    End Sub

    '--------------------------------------------------
    'ハイスコアを更新する
    Private Sub DisplayHiscore_p1_p2_p3_p4()

        'ハイスコア

        If m_Score_p1 > m_HiScore_p1 Then

            ' Each of the four scores is compared with its own high score using a strict
            ' greater-than, so a tie leaves the stored value unchanged. GameLoop calls this every
            ' tick in every phase it handles, so high scores follow the live scores during play
            ' rather than being set at game end.
            m_HiScore_p1 = m_Score_p1

        End If

        If m_Score_p2 > m_HiScore_p2 Then

            m_HiScore_p2 = m_Score_p2

        End If

        If m_Score_p3 > m_HiScore_p3 Then

            m_HiScore_p3 = m_Score_p3

        End If

        If m_Score_p4 > m_HiScore_p4 Then

            m_HiScore_p4 = m_Score_p4

        End If

    End Sub

    '--------------------------------------------------
    'ゲームループ
    Private Sub GameLoop()

        ' Only versions 0 and 1 are handled; any other m_Version_No leaves the phase fixed and
        ' skips the high-score update.
        If m_Version_No = 0 Then

            If m_Back_No = 0 Then

                DisplayHiscore_p1_p2_p3_p4()

                'ゲームスタートフラグの設定
                If m_GameTime >= 200 Then

                    ' Title period: the counter runs up from -1200, and at 200 the game enters
                    ' phase 1 with the counter pinned to 200, which makes Timer1_Tick call
                    ' InitData1_1 on the next tick.
                    m_Back_No = 1

                    m_GameTime = 200

                End If

            End If

            If m_Back_No = 1 Then

                DisplayHiscore_p1_p2_p3_p4()

                '終了フラグの設定
                If m_GameTime >= 4100 Then

                    ' Version 0 has a single stage of 3900 ticks, from 201 to 4100. It then
                    ' returns to the title with the counter at -1200, which restarts the title
                    ' music two ticks later at -1198.
                    m_GameTime = -1200

                    m_Back_No = 0

                End If

            End If

        End If

        ' Version 1 runs phases 1 to 8 in sequence. The blocks are separate If statements, not
        ' ElseIf, but each advance pins the counter to 200, below every end threshold, so later
        ' blocks in the same call cannot fire and at most one phase change happens per tick.
        If m_Version_No = 1 Then

            If m_Back_No = 0 Then

                DisplayHiscore_p1_p2_p3_p4()

                'ゲームスタートフラグの設定
                If m_GameTime >= 200 Then

                    m_Back_No += 1

                    m_GameTime = 200

                End If

            End If

            If m_Back_No = 1 Then

                DisplayHiscore_p1_p2_p3_p4()

                '終了フラグの設定
                If m_GameTime >= 4100 Then

                    m_Back_No += 1

                    m_GameTime = 200

                End If

            End If

            If m_Back_No = 2 Then

                DisplayHiscore_p1_p2_p3_p4()

                '終了フラグの設定
                If m_GameTime >= 4100 Then

                    m_Back_No += 1

                    m_GameTime = 200

                End If

            End If

            If m_Back_No = 3 Then

                DisplayHiscore_p1_p2_p3_p4()

                '終了フラグの設定
                If m_GameTime >= 4100 Then

                    m_Back_No += 1

                    m_GameTime = 200

                End If

            End If

            If m_Back_No = 4 Then

                DisplayHiscore_p1_p2_p3_p4()

                '終了フラグの設定
                If m_GameTime >= 4100 Then

                    m_Back_No += 1

                    m_GameTime = 200

                End If

            End If

            If m_Back_No = 5 Then

                DisplayHiscore_p1_p2_p3_p4()

                '終了フラグの設定
                If m_GameTime >= 6100 Then

                    ' Phase 5 runs longer, ending at 6100 instead of 4100, which is 5900 ticks
                    ' after 201.
                    m_Back_No += 1

                    m_GameTime = 200


                End If

            End If

            If m_Back_No = 6 Then

                DisplayHiscore_p1_p2_p3_p4()

                '終了フラグの設定
                If m_GameTime >= 4100 Then

                    m_Back_No += 1

                    m_GameTime = 200

                End If

            End If

            If m_Back_No = 7 Then

                DisplayHiscore_p1_p2_p3_p4()

                '終了フラグの設定
                If m_GameTime >= 4100 Then

                    m_Back_No += 1

                    m_GameTime = 200

                End If

            End If


            If m_Back_No = 8 Then

                DisplayHiscore_p1_p2_p3_p4()

                '終了フラグの設定
                If m_GameTime >= 3000 Then

                    ' Phase 8 ends earlier, at 3000, and returns to the title the same way version
                    ' 0 does.
                    m_GameTime = -1200

                    m_Back_No = 0

                End If

            End If

        End If

    End Sub

    '----------------------------------------------------
    Private Sub Play_Sound_Bgm_1_1_1()

        ' -1198 is reached two ticks after GameLoop or the Enter key sets the counter to -1200.
        ' Stop is called before each new looping track is started.
        If m_GameTime = -1198 Then

            My.Computer.Audio.Stop()

            My.Computer.Audio.Play("sound/SoundBgm00.wav", AudioPlayMode.BackgroundLoop)

        End If

        ' Fires only when phase 1 starts. Later version 1 stages reach 201 with m_Back_No above 1,
        ' so the same stage track keeps looping through them.
        If m_Back_No = 1 And m_GameTime = 201 Then

            My.Computer.Audio.Stop()

            My.Computer.Audio.Play("sound/SoundBgm01.wav", AudioPlayMode.BackgroundLoop)

        End If

    End Sub


    '--------------------------------------------------------------------------------
    'キーを押したとき
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        ' Key presses only set velocities, flags and selections; the movement itself happens in
        ' the Move calls of Timer1_Tick.
        Select Case e.KeyCode

            Case Keys.Up

                ' Arrow keys steer only from 201 onward. When igs1_1 is 200 the axes are swapped:
                ' Up and Down drive Dx, while Left and Right drive Dy with Left positive. The
                ' magnitude is 8 plus the item and level bonuses, for example 8 + 2 + 1 = 11.
                If m_GameTime >= 201 Then

                    If igs1_1 = 200 Then

                        ch_Jiki1_1_Dx = 0 - (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)

                        ' These counters grow only while they are between 0 and 20, so repeated
                        ' presses stop raising them once they pass 20, topping out at 22 for Sx
                        ' and 24 for Sy. The _2 pair goes with negative Dx and the _1 pair with
                        ' positive Dx, whichever key drives it.
                        If ch_Jiki1_1_Sx1_2 >= 0 And ch_Jiki1_1_Sx1_2 <= 20 Then

                            ch_Jiki1_1_Sx1_2 += 2

                        End If

                        If ch_Jiki1_1_Sy1_2 >= 0 And ch_Jiki1_1_Sy1_2 <= 20 Then

                            ch_Jiki1_1_Sy1_2 += 4

                        End If

                    Else

                        ch_Jiki1_1_Dy = 0 - (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)

                    End If

                End If

                ' Between 101 and 200 the arrow keys pick m_Jiki_No instead: Left 1, Right 2, Up
                ' 3, Down 4.
                If m_GameTime >= 101 And m_GameTime <= 200 Then

                    m_Jiki_No = 3

                End If

            Case Keys.Down

                If m_GameTime >= 201 Then

                    If igs1_1 = 200 Then

                        ch_Jiki1_1_Dx = 8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level

                        If ch_Jiki1_1_Sx1_1 >= 0 And ch_Jiki1_1_Sx1_1 <= 20 Then

                            ch_Jiki1_1_Sx1_1 += 2

                        End If

                        If ch_Jiki1_1_Sy1_1 >= 0 And ch_Jiki1_1_Sy1_1 <= 20 Then

                            ch_Jiki1_1_Sy1_1 += 4

                        End If

                    Else

                        ch_Jiki1_1_Dy = 8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level

                    End If

                End If

                If m_GameTime >= 101 And m_GameTime <= 200 Then

                    m_Jiki_No = 4

                End If

            Case Keys.Left

                If m_GameTime >= 201 Then

                    If igs1_1 = 200 Then

                        ch_Jiki1_1_Dy = 8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level

                    Else

                        ch_Jiki1_1_Dx = 0 - (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)

                        If ch_Jiki1_1_Sx1_2 >= 0 And ch_Jiki1_1_Sx1_2 <= 20 Then

                            ch_Jiki1_1_Sx1_2 += 2

                        End If

                        If ch_Jiki1_1_Sy1_2 >= 0 And ch_Jiki1_1_Sy1_2 <= 20 Then

                            ch_Jiki1_1_Sy1_2 += 4

                        End If

                    End If

                End If

                If m_GameTime >= 101 And m_GameTime <= 200 Then

                    m_Jiki_No = 1

                End If

            Case Keys.Right

                If m_GameTime >= 201 Then

                    If igs1_1 = 200 Then

                        ch_Jiki1_1_Dy = 0 - (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)

                    Else

                        ch_Jiki1_1_Dx = 8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level

                        If ch_Jiki1_1_Sx1_1 >= 0 And ch_Jiki1_1_Sx1_1 <= 20 Then

                            ch_Jiki1_1_Sx1_1 += 2

                        End If

                        If ch_Jiki1_1_Sy1_1 >= 0 And ch_Jiki1_1_Sy1_1 <= 20 Then

                            ch_Jiki1_1_Sy1_1 += 4

                        End If

                    End If

                End If

                If m_GameTime >= 101 And m_GameTime <= 200 Then

                    m_Jiki_No = 2

                End If

            Case Keys.Z

                ' Z and X set m_Boss_Game_On while the counter is in -599 to 0, and set m_Jiki_No
                ' from 1 onward; between -1200 and -600 they do nothing.
                If m_GameTime >= -599 And m_GameTime <= 0 Then

                    m_Boss_Game_On = 0

                End If

                If m_GameTime >= 1 Then

                    m_Jiki_No = 1

                End If

            Case Keys.X

                If m_GameTime >= -599 And m_GameTime <= 0 Then

                    m_Boss_Game_On = 1

                End If

                If m_GameTime >= 1 Then

                    m_Jiki_No = 2

                End If

            Case Keys.C

                m_Jiki_No = 3

            Case Keys.Space

                ' Space raises the fire flag and sets the shot number, and Form1_KeyUp clears the
                ' flag on release. M and N set the flag directly without that pairing.
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 1

            Case Keys.M

                ch_Jiki1_1_Shot1_1_Py_Ft = 0

            Case Keys.N

                ch_Jiki1_1_Shot1_1_Py_Ft = 1

            Case Keys.V

                m_Jiki_No = 4

            Case Keys.Enter

                ' Enter restarts from the title at any time. Data is reinitialised now, and the
                ' counter at -1200 brings back the title music two ticks later.
                InitData1_1()

                m_Back_No = 0

                m_GameTime = -1200

            Case Keys.Escape

                Me.Close()

            Case Keys.A

                ' A and S resume and pause the whole game by toggling the timer, since every draw
                ' and update runs from Timer1_Tick.
                If Timer1.Enabled = False Then

                    Timer1.Enabled = True

                End If

            Case Keys.S

                If Timer1.Enabled Then

                    Timer1.Enabled = False

                End If


            Case Keys.Q

                ' The keys from here on only switch display and mode flags read elsewhere, and
                ' none of them checks game time.
                m_Screen_No = 0

            Case Keys.W

                m_Screen_No = 1

            Case Keys.E

                m_Back_On = 0

            Case Keys.R

                m_Back_On = 1

            Case Keys.T

                m_Laser_On = 0

            Case Keys.Y

                m_Laser_On = 1

            Case Keys.U

                m_Muteki_Mode = 0

            Case Keys.I

                m_Muteki_Mode = 1

            Case Keys.O

                m_Boss_Game_On = 0

            Case Keys.P

                m_Boss_Game_On = 1

            Case Keys.F1

                m_Gage_On = 0

            Case Keys.F2

                m_Gage_On = 1

            Case Keys.F3

                m_Gage_Y = 0

            Case Keys.F4

                m_Gage_Y = 450

            Case Keys.F9

                Me.FormBorderStyle = FormBorderStyle.Sizable

            Case Keys.F10

                Me.FormBorderStyle = FormBorderStyle.None

            Case Keys.F11

                m_Kabegami00_On = 0

            Case Keys.F12

                m_Kabegami00_On = 1

        End Select

    End Sub

    '--------------------------------------------------------------------------------
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp

        ' Each release zeroes the axis that the same key drives in Form1_KeyDown under the current
        ' igs1_1 mapping. Releasing one key of a pair stops that axis even if the opposite key is
        ' still held.
        Select Case e.KeyCode

            Case Keys.Up

                If igs1_1 = 200 Then

                    ch_Jiki1_1_Dx = 0

                Else

                    ch_Jiki1_1_Dy = 0

                End If

            Case Keys.Down

                If igs1_1 = 200 Then

                    ch_Jiki1_1_Dx = 0

                Else

                    ch_Jiki1_1_Dy = 0

                End If

            Case Keys.Left

                If igs1_1 = 200 Then

                    ch_Jiki1_1_Dy = 0

                Else

                    ch_Jiki1_1_Dx = 0

                End If

            Case Keys.Right

                If igs1_1 = 200 Then

                    ch_Jiki1_1_Dy = 0

                Else

                    ch_Jiki1_1_Dx = 0

                End If

            Case Keys.Space

                ch_Jiki1_1_Shot1_1_Py_Ft = 0

        End Select

    End Sub

    '--------------------------------------------------------------------------------
    'マウスイベントを使うには、次のように行う
    '１）表示したコントロールの イベントの一覧 より、 MouseMove イベントを選択する
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove

        'マウス制御

        If m_Mouse_On = 1 Then

            ' Applies only when m_Mouse_On is 1. VB And binds tighter than Or, so this reads as
            ' phase 3 with the counter in 291 to 4400, or any of phases 1, 2 and 4 to 8 with the
            ' counter in 291 to 4700; phase 0 is never included.
            If m_Back_No = 3 And (m_GameTime >= 291 And m_GameTime <= 4400) Or (m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Or m_Back_No = 8) And (m_GameTime >= 291 And m_GameTime <= 4700) Then

                ' The window size is centred against a 1280 by 720 layout. With Width 1296 the
                ' offset is (1280 - 1296) / 2 = -8, placing the player at e.X - 23. The Y term
                ' subtracts 20 for each step of igs1_1 above 1, and nothing when igs1_1 is 1.
                ch_Jiki1_1_Px = CInt(e.X - 15 + (1280 - Width) / 2)
                ch_Jiki1_1_Py = CInt(e.Y - 70 + (720 - Height) / 2 - 20 * (igs1_1 - 1))

            End If

        End If

    End Sub
End Class
