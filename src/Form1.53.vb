' Schedules timed enemy placement for several stages and paints full-canvas intro, title, text and
' wallpaper frames, all keyed on the shared counter m_GameTime. The three Put_Ptn_Teki_No_
' routines are scripts: each picks a stage by m_Back_No, then on exact m_GameTime values calls
' PutTeki1_1p with a slot number, an x and y position and two more arguments. m_Screen_No picks
' between two horizontal layouts, and layout 1 pushes every side entry outward by WG. The Display
' routines draw onto a caller-supplied Bitmap inside fixed time windows: start texts on negative
' times, a spinning title, a page-by-page text animation from time 1 to 200, and the side
' wallpaper or black bars. The only shared state written here is m_GameTime, which
' DisplayStart_Text00 resets to 0, and the ch_Teki1_1_BonBon entries, which Put_Ptn_Teki_No_01
' sets to 1.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Spawn script for stages 1 to 5. Every trigger is a separate equality test, so each spawn
    ''' fires only on the call where m_GameTime equals its value exactly. If the counter jumps past
    ''' a value, that spawn is skipped. The order of the blocks in the source does not affect what
    ''' is placed.
    ''' </summary>
    Private Sub Put_Ptn_Teki_No_01()
        If m_Back_No >= 1 And m_Back_No <= (1 + 4) Then
            ' Triggers are written as (9 + 1) * n, which is 10n. This one fires at 340.
            If m_GameTime = (9 + 1) * 34 Then
                ' Every centre-column x is measured from (B270 - 30) / 2, the x that centres a
                ' 30-wide box in a width of B270. Offsets are added to or subtracted from that
                ' base.
                PutTeki1_1p(2, ((B270 - 30) / 2) - 0, -350, 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 37 Then
                ' Pairs are mirrored around the base x, here at -80 and +80, so the two slots sit
                ' symmetrically. The same pattern repeats later with ±50, ±100, ±150 and ±180.
                PutTeki1_1p(0, ((B270 - 30) / 2) - 80, -350, 0, 4 + 0)
                PutTeki1_1p(1, ((B270 - 30) / 2) + 80, -350, 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 47 Then
                PutTeki1_1p(3, ((B270 - 30) / 2) - 50, -350, 0, 4 + 0)
                PutTeki1_1p(4, ((B270 - 30) / 2) + 50, -350, 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 50 Then
                PutTeki1_1p(5, ((B270 - 30) / 2) - 100, -350, 0, 4 + 0)
                PutTeki1_1p(6, ((B270 - 30) / 2) + 100, -350, 0, 4 + 0)
            End If

            ' Layout 0 side wave. Slots 7 to 10 start at x -90, one every 30 ticks (700, 730, 760,
            ' 790). Slots 11 to 14 then start at x B270 + 60 at 900 to 990. All of them use y 60.
            If m_Screen_No = 0 Then
                If m_GameTime = (9 + 1) * 70 Then
                    PutTeki1_1p(7, -90, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 73 Then
                    PutTeki1_1p(8, -90, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 76 Then
                    PutTeki1_1p(9, -90, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 79 Then
                    PutTeki1_1p(10, -90, 50 + 10, 0, 0 + 0)
                End If

                If m_GameTime = (9 + 1) * 90 Then
                    PutTeki1_1p(11, B270 + 60, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 93 Then
                    PutTeki1_1p(12, B270 + 60, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 96 Then
                    PutTeki1_1p(13, B270 + 60, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 99 Then
                    PutTeki1_1p(14, B270 + 60, 50 + 10, 0, 0 + 0)
                End If
            End If
            If m_Screen_No = 1 Then
                ' Layout 1 runs the same schedule with the left x lowered by WG and the right x
                ' raised by WG. For example, slot 7 starts at -90 - WG and slot 11 at B270 + 60 +
                ' WG.
                If m_GameTime = (9 + 1) * 70 Then
                    PutTeki1_1p(7, -90 - WG, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 73 Then
                    PutTeki1_1p(8, -90 - WG, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 76 Then
                    PutTeki1_1p(9, -90 - WG, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 79 Then
                    PutTeki1_1p(10, -90 - WG, 50 + 10, 0, 0 + 0)
                End If

                If m_GameTime = (9 + 1) * 90 Then
                    PutTeki1_1p(11, B270 + 60 + WG, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 93 Then
                    PutTeki1_1p(12, B270 + 60 + WG, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 96 Then
                    PutTeki1_1p(13, B270 + 60 + WG, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 99 Then
                    PutTeki1_1p(14, B270 + 60 + WG, 50 + 10, 0, 0 + 0)
                End If
            End If
            ' Odd stages 1, 3 and 5 bring in slots 31 and 32 at ±150 at tick 1100. Stages 2 and 4
            ' (next block) bring them in earlier, at 1040. Slot 33 follows at 1200 in both cases.
            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Then
                If m_GameTime = (9 + 1) * 110 Then
                    PutTeki1_1p(31, ((B270 - 30) / 2) - 150, -210, 4 + 0, 4 + 0)
                    PutTeki1_1p(32, ((B270 - 30) / 2) + 150, -210, 4 + 0, 4 + 0)
                End If
                If m_GameTime = (9 + 1) * 120 Then
                    PutTeki1_1p(33, ((B270 - 30) / 2) - 0, -210, 4 + 0, 4 + 0)
                End If
            End If
            If m_Back_No = 2 Or m_Back_No = 4 Then
                If m_GameTime = (9 + 1) * 104 Then
                    PutTeki1_1p(31, ((B270 - 30) / 2) - 150, -210, 4 + 0, 4 + 0)
                    PutTeki1_1p(32, ((B270 - 30) / 2) + 150, -210, 4 + 0, 4 + 0)
                End If
                If m_GameTime = (9 + 1) * 120 Then
                    PutTeki1_1p(33, ((B270 - 30) / 2) - 0, -210, 4 + 0, 4 + 0)
                End If
            End If
            ' Slots 30, 28 and 29 come in at 1350, 1550 and 1750, all centred. Their y values
            ' differ (-790, -550, -310).
            If m_GameTime = (9 + 1) * 135 Then
                PutTeki1_1p(30, ((B270 - 30) / 2) - 0, -790, 4 + 0, 4 + 0)
            End If

            If m_GameTime = (9 + 1) * 155 Then
                PutTeki1_1p(28, ((B270 - 30) / 2) - 0, -550, 4 + 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 175 Then
                PutTeki1_1p(29, ((B270 - 30) / 2) - 0, -310, 4 + 0, 4 + 0)
            End If
            ' Odd stages place slot 23, then the pair 24/25, then 26/27, at 1850, 1900 and 1950.
            ' The even-stage block below uses the same slots in reverse order, starting at 1800.
            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
                If m_GameTime = (9 + 1) * 180 Then
                End If
                If m_GameTime = (9 + 1) * 185 Then
                    PutTeki1_1p(23, ((B270 - 30) / 2) - 0, -360, 0, 4 + 0)
                End If
                If m_GameTime = (9 + 1) * 190 Then
                    PutTeki1_1p(24, ((B270 - 30) / 2) - 80, -370, 0, 4 + 0)
                    PutTeki1_1p(25, ((B270 - 30) / 2) + 80, -370, 0, 4 + 0)
                End If
                If m_GameTime = (9 + 1) * 195 Then
                    PutTeki1_1p(26, ((B270 - 30) / 2) - 100, -380, 0, 4 + 0)
                    PutTeki1_1p(27, ((B270 - 30) / 2) + 100, -380, 0, 4 + 0)
                End If
            End If
            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                If m_GameTime = (9 + 1) * 180 Then
                    PutTeki1_1p(26, ((B270 - 30) / 2) - 100, -380, 0, 4 + 0)
                    PutTeki1_1p(27, ((B270 - 30) / 2) + 100, -380, 0, 4 + 0)
                End If
                If m_GameTime = (9 + 1) * 185 Then
                    PutTeki1_1p(24, ((B270 - 30) / 2) - 80, -370, 0, 4 + 0)
                    PutTeki1_1p(25, ((B270 - 30) / 2) + 80, -370, 0, 4 + 0)
                End If
                If m_GameTime = (9 + 1) * 190 Then
                    PutTeki1_1p(23, ((B270 - 30) / 2) - 0, -360, 0, 4 + 0)
                End If
                If m_GameTime = (9 + 1) * 195 Then
                End If
            End If


            ' Second layout-0 side wave, packed tighter than the first. Slots 15 to 18 come from
            ' the left every 20 ticks (2400 to 2460), then slots 19 to 22 from the right (2480 to
            ' 2540).
            If m_Screen_No = 0 Then
                If m_GameTime = (9 + 1) * 240 Then
                    PutTeki1_1p(15, -90, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 242 Then
                    PutTeki1_1p(16, -90, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 244 Then
                    PutTeki1_1p(17, -90, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 246 Then
                    PutTeki1_1p(18, -90, 50 + 10, 0, 0 + 0)
                End If

                If m_GameTime = (9 + 1) * 248 Then
                    PutTeki1_1p(19, B270 + 60, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 250 Then
                    PutTeki1_1p(20, B270 + 60, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 252 Then
                    PutTeki1_1p(21, B270 + 60, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 254 Then
                    PutTeki1_1p(22, B270 + 60, 50 + 10, 0, 0 + 0)
                End If

            End If
            ' Layout 1 version of the second wave, again with side x values pushed outward by WG.
            If m_Screen_No = 1 Then
                If m_GameTime = (9 + 1) * 240 Then
                    PutTeki1_1p(15, -90 - WG, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 242 Then
                    PutTeki1_1p(16, -90 - WG, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 244 Then
                    PutTeki1_1p(17, -90 - WG, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 246 Then
                    PutTeki1_1p(18, -90 - WG, 50 + 10, 0, 0 + 0)
                End If

                If m_GameTime = (9 + 1) * 248 Then
                    PutTeki1_1p(19, B270 + 60 + WG, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 250 Then
                    PutTeki1_1p(20, B270 + 60 + WG, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 252 Then
                    PutTeki1_1p(21, B270 + 60 + WG, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 254 Then
                    PutTeki1_1p(22, B270 + 60 + WG, 50 + 10, 0, 0 + 0)
                End If
            End If
            ' Stages 1 and 3 place slot 34 centred at 2200, then 35 and 36 together at ±180 at
            ' 2220. Stages 2, 4 and 5 (next block) instead stack 34, 35 and 36 in the centre at
            ' 2200, 2220 and 2240.
            If m_Back_No = 1 Or m_Back_No = 3 Then
                If m_GameTime = (9 + 1) * 220 Then
                    PutTeki1_1p(34, ((B270 - 30) / 2) + 0, -550, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 222 Then
                    PutTeki1_1p(35, ((B270 - 30) / 2) - 180, -550, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 222 Then
                    PutTeki1_1p(36, ((B270 - 30) / 2) + 180, -550, 0, 0 + 0)
                End If
            End If
            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 5 Then
                If m_GameTime = (9 + 1) * 220 Then
                    PutTeki1_1p(34, ((B270 - 30) / 2) + 0, -550, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 222 Then
                    PutTeki1_1p(35, ((B270 - 30) / 2) - 0, -550, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 224 Then
                    PutTeki1_1p(36, ((B270 - 30) / 2) + 0, -550, 0, 0 + 0)
                End If
            End If
            ' The timing of slot 37 depends on the stage: 2240 for stage 1, 2270 for stage 2, 2310
            ' for stage 3, and 2320 for stages 4 and 5.
            If m_Back_No = 1 Then
                If m_GameTime = (9 + 1) * 224 Then
                    PutTeki1_1p(37, ((B270 - 30) / 2) - 0, -550, 0, 0 + 0)
                End If
            End If
            If m_Back_No = 2 Then
                If m_GameTime = (9 + 1) * 227 Then
                    PutTeki1_1p(37, ((B270 - 30) / 2) - 0, -550, 0, 0 + 0)
                End If
            End If
            ' Stages 3 to 5 also place slots 38 and 39 at ±180 at 2270, before slot 37.
            If m_Back_No = 3 Then
                If m_GameTime = (9 + 1) * 227 Then
                    PutTeki1_1p(39, ((B270 - 30) / 2) - 180, -550, 0, 0 + 0)
                    PutTeki1_1p(38, ((B270 - 30) / 2) + 180, -550, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 231 Then
                    PutTeki1_1p(37, ((B270 - 30) / 2) - 0, -550, 0, 0 + 0)
                End If
            End If
            If m_Back_No = 4 Or m_Back_No = 5 Then
                If m_GameTime = (9 + 1) * 227 Then
                    PutTeki1_1p(39, ((B270 - 30) / 2) - 180, -550, 0, 0 + 0)
                    PutTeki1_1p(38, ((B270 - 30) / 2) + 180, -550, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 232 Then
                    PutTeki1_1p(37, ((B270 - 30) / 2) - 0, -550, 0, 0 + 0)
                End If
            End If
            ' At 2650 three placements land in the same call: slot 52 in the centre, and slots 50
            ' and 51 at the two side entry points (y 40) for the current layout.
            If m_GameTime = (9 + 1) * 265 Then
                PutTeki1_1p(52, ((B270 - 30) / 2) - 0, -380, 4 + 0, 4 + 0)
            End If
            If m_Screen_No = 0 Then
                If m_GameTime = (9 + 1) * 265 Then
                    PutTeki1_1p(50, -90, 40, 0, 0 + 0)
                    PutTeki1_1p(51, B270 + 60, 40, 0, 0 + 0)
                End If
            End If
            If m_Screen_No = 1 Then
                If m_GameTime = (9 + 1) * 265 Then
                    PutTeki1_1p(50, -90 - WG, 40, 0, 0 + 0)
                    PutTeki1_1p(51, B270 + 60 + WG, 40, 0, 0 + 0)
                End If
            End If
            ' The pair 40/41 at ±100 appears at 2930 with y -420 for stages 2, 4 and 5, and with y
            ' -350 for stage 3. Stage 1 has no block for it.
            If m_Back_No = 2 Then
                If m_GameTime = (9 + 1) * 293 Then
                    PutTeki1_1p(40, ((B270 - 30) / 2) - 100, -420, 0, 4 + 0)
                    PutTeki1_1p(41, ((B270 - 30) / 2) + 100, -420, 0, 4 + 0)
                End If
            End If
            If m_Back_No = 3 Then
                If m_GameTime = (9 + 1) * 293 Then
                    PutTeki1_1p(40, ((B270 - 30) / 2) - 100, -350, 0, 4 + 0)
                    PutTeki1_1p(41, ((B270 - 30) / 2) + 100, -350, 0, 4 + 0)
                End If
            End If
            If m_Back_No = 4 Or m_Back_No = 5 Then
                If m_GameTime = (9 + 1) * 293 Then
                    PutTeki1_1p(40, ((B270 - 30) / 2) - 100, -420, 0, 4 + 0)
                    PutTeki1_1p(41, ((B270 - 30) / 2) + 100, -420, 0, 4 + 0)
                End If
            End If
            If m_Back_No >= 600 Then
                If m_GameTime = (9 + 1) * 295 Then
                    PutTeki1_1p(42, ((B270 - 30) / 2) - 100, -350, 0, 4 + 0)
                    PutTeki1_1p(43, ((B270 - 30) / 2) + 100, -350, 0, 4 + 0)
                End If
            End If

            ' Slot 54 is placed at 2950 for every stage in this range.
            If m_GameTime = (9 + 1) * 295 Then
                PutTeki1_1p(54, ((B270 - 30) / 2) - 0, -510, 4 + 0, 4 + 0)
            End If
            ' At 3300, ch_Teki1_1_BonBon is set to 1 for slots 0 to 39 and 42 to 53. Slots 40, 41
            ' and anything from 54 up are left as they are.
            If m_GameTime = (9 + 1) * 330 Then
                Dim ch_a As Integer
                For ch_a = 0 To 39 Step 1
                    ch_Teki1_1_BonBon(ch_a) = 1
                Next ch_a
                For ch_a = 42 To 53 Step 1
                    ch_Teki1_1_BonBon(ch_a) = 1
                Next ch_a
            End If
        End If
    End Sub

    ''' <summary>
    ''' Spawn script for stage 6 only. It is mostly a single centre column with mirrored pairs, and
    ''' it runs later than stages 1 to 5, ending with slot 54 at 3450.
    ''' </summary>
    Private Sub Put_Ptn_Teki_No_06()
        If m_Back_No = 6 Then
            If m_GameTime = (9 + 1) * 34 Then
                PutTeki1_1p(2, ((B270 - 30) / 2) - 0, -350, 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 37 Then
                PutTeki1_1p(0, ((B270 - 30) / 2) - 80, -350, 0, 4 + 0)
                PutTeki1_1p(1, ((B270 - 30) / 2) + 80, -350, 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 47 Then
                PutTeki1_1p(3, ((B270 - 30) / 2) - 50, -350, 0, 4 + 0)
                PutTeki1_1p(4, ((B270 - 30) / 2) + 50, -350, 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 50 Then
                PutTeki1_1p(5, ((B270 - 30) / 2) - 100, -350, 0, 4 + 0)
                PutTeki1_1p(6, ((B270 - 30) / 2) + 100, -350, 0, 4 + 0)
            End If
            ' Lone centre slots 7 and 10 alternate with widening pairs: 8/9 at ±120 (620) and
            ' 11/12 at ±160 (780).
            If m_GameTime = (9 + 1) * 54 Then
                PutTeki1_1p(7, ((B270 - 30) / 2) - 0, -360, 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 62 Then
                PutTeki1_1p(8, ((B270 - 30) / 2) - 120, -350, 0, 4 + 0)
                PutTeki1_1p(9, ((B270 - 30) / 2) + 120, -350, 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 70 Then
                PutTeki1_1p(10, ((B270 - 30) / 2) - 0, -360, 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 78 Then
                PutTeki1_1p(11, ((B270 - 30) / 2) - 160, -350, 0, 4 + 0)
                PutTeki1_1p(12, ((B270 - 30) / 2) + 160, -350, 0, 4 + 0)
            End If

            ' Slots 17 to 20 come in every 200 ticks (980, 1180, 1380), with 18 and 19 as a ±150
            ' pair.
            If m_GameTime = (9 + 1) * 98 Then
                PutTeki1_1p(17, ((B270 - 30) / 2) - 0, -360, 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 118 Then
                PutTeki1_1p(18, ((B270 - 30) / 2) - 150, -360, 0, 4 + 0)
                PutTeki1_1p(19, ((B270 - 30) / 2) + 150, -360, 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 138 Then
                PutTeki1_1p(20, ((B270 - 30) / 2) - 0, -360, 0, 4 + 0)
            End If
            ' Three interleaved columns: centre slots 21, 22 and 23 at 1580, 1680 and 1780; left
            ' (-180) slots 24 to 26 at 1630, 1730 and 1830; right (+180) slots 27 to 29 at the
            ' same times as the left. The source lists them out of time order, which is harmless
            ' because each test stands alone.
            If m_GameTime = (9 + 1) * 158 Then
                PutTeki1_1p(21, ((B270 - 30) / 2) - 0, -360, 4 + 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 168 Then
                PutTeki1_1p(22, ((B270 - 30) / 2) - 0, -360, 4 + 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 178 Then
                PutTeki1_1p(23, ((B270 - 30) / 2) - 0, -360, 4 + 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 163 Then
                PutTeki1_1p(24, ((B270 - 30) / 2) - 180, -360, 4 + 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 173 Then
                PutTeki1_1p(25, ((B270 - 30) / 2) - 180, -360, 4 + 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 183 Then
                PutTeki1_1p(26, ((B270 - 30) / 2) - 180, -360, 4 + 0, 4 + 0)
            End If

            If m_GameTime = (9 + 1) * 163 Then
                PutTeki1_1p(27, ((B270 - 30) / 2) + 180, -360, 4 + 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 173 Then
                PutTeki1_1p(28, ((B270 - 30) / 2) + 180, -360, 4 + 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 183 Then
                PutTeki1_1p(29, ((B270 - 30) / 2) + 180, -360, 4 + 0, 4 + 0)
            End If

            ' Slots 30 to 34 use 3 for both trailing arguments and come in every 250 ticks, from
            ' 1950 to 2950. Slots 35 and 36 follow together at ±242 at 3180, then slot 37 centred
            ' at 3200.
            If m_GameTime = (9 + 1) * 195 Then
                PutTeki1_1p(30, ((B270 - 30) / 2) - 0, -360, 3 + 0, 3 + 0)
            End If
            If m_GameTime = (9 + 1) * 220 Then
                PutTeki1_1p(31, ((B270 - 30) / 2) - 90, -360, 3 + 0, 3 + 0)
            End If
            If m_GameTime = (9 + 1) * 245 Then
                PutTeki1_1p(32, ((B270 - 30) / 2) + 90, -360, 3 + 0, 3 + 0)
            End If
            If m_GameTime = (9 + 1) * 270 Then
                PutTeki1_1p(33, ((B270 - 30) / 2) - 0, -360, 3 + 0, 3 + 0)
            End If
            If m_GameTime = (9 + 1) * 295 Then
                PutTeki1_1p(34, ((B270 - 30) / 2) + 0, -360, 3 + 0, 3 + 0)
            End If
            If m_GameTime = (9 + 1) * 318 Then
                PutTeki1_1p(35, ((B270 - 30) / 2) - 242, -360, 3 + 0, 3 + 0)
            End If
            If m_GameTime = (9 + 1) * 318 Then
                PutTeki1_1p(36, ((B270 - 30) / 2) + 242, -360, 3 + 0, 3 + 0)
            End If
            If m_GameTime = (9 + 1) * 320 Then
                PutTeki1_1p(37, ((B270 - 30) / 2) - 0, -360, 3 + 0, 3 + 0)
            End If
            If m_Back_No = 6 Then
                ' The pair 40/41 at ±110 with y -420 comes in at 3430, and slot 54 at 3450 closes
                ' the stage.
                If m_GameTime = (9 + 1) * 343 Then
                    PutTeki1_1p(40, ((B270 - 30) / 2) - 110, -420, 0, 4 + 0)
                    PutTeki1_1p(41, ((B270 - 30) / 2) + 110, -420, 0, 4 + 0)
                End If
            End If
            If m_GameTime = (9 + 1) * 345 Then
                PutTeki1_1p(54, ((B270 - 30) / 2) - 0, -510, 4 + 0, 4 + 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Spawn script for stage 7 only. It mixes centre drops with two-sided side entries that start
    ''' farther out than in stages 1 to 5 (-160 and B270 + 130).
    ''' </summary>
    Private Sub Put_Ptn_Teki_No_07()
        If m_Back_No = 7 Then
            ' The opening sequence places centre slot 0, then pairs at ±80, ±120 and ±180 (380,
            ' 470, 500). Single slots 7 and 8 follow at 540 and 740.
            If m_GameTime = (9 + 1) * 34 Then
                PutTeki1_1p(0, ((B270 - 30) / 2) - 0, -360, 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 38 Then
                PutTeki1_1p(1, ((B270 - 30) / 2) - 80, -360, 0, 4 + 0)
                PutTeki1_1p(2, ((B270 - 30) / 2) + 80, -360, 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 47 Then
                PutTeki1_1p(3, ((B270 - 30) / 2) - 120, -360, 0, 4 + 0)
                PutTeki1_1p(4, ((B270 - 30) / 2) + 120, -360, 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 50 Then
                PutTeki1_1p(5, ((B270 - 30) / 2) - 180, -360, 0, 4 + 0)
                PutTeki1_1p(6, ((B270 - 30) / 2) + 180, -360, 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 54 Then
                PutTeki1_1p(7, ((B270 - 30) / 2) - 0, -400, 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 74 Then
                PutTeki1_1p(8, ((B270 - 30) / 2) - 0, -360, 0, 4 + 0)
            End If
            ' At 900, slots 10 and 11 enter from both sides in the same call, at y 60. Layout 1
            ' moves them outward by WG.
            If m_Screen_No = 0 Then
                If m_GameTime = (9 + 1) * 90 Then
                    PutTeki1_1p(10, -160, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 90 Then
                    PutTeki1_1p(11, B270 + 60 + 70, 50 + 10, 0, 0 + 0)
                End If
            End If
            If m_Screen_No = 1 Then
                If m_GameTime = (9 + 1) * 90 Then
                    PutTeki1_1p(10, -160 - WG, 50 + 10, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 90 Then
                    PutTeki1_1p(11, B270 + 60 + 70 + WG, 50 + 10, 0, 0 + 0)
                End If
            End If
            If m_GameTime = (9 + 1) * 105 Then
                PutTeki1_1p(9, ((B270 - 30) / 2) - 0, -400, 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 125 Then
                PutTeki1_1p(12, ((B270 - 30) / 2) - 0, -400, 0, 4 + 0)
            End If
            ' Slots 14/15 at 1410 and 17/18 at 1750 repeat the two-sided entry lower down, at y
            ' 240.
            If m_Screen_No = 0 Then
                If m_GameTime = (9 + 1) * 141 Then
                    PutTeki1_1p(14, -160, 240, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 141 Then
                    PutTeki1_1p(15, B270 + 60 + 70, 240, 0, 0 + 0)
                End If
            End If
            If m_Screen_No = 1 Then
                If m_GameTime = (9 + 1) * 141 Then
                    PutTeki1_1p(14, -160 - WG, 240, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 141 Then
                    PutTeki1_1p(15, B270 + 60 + 70 + WG, 240, 0, 0 + 0)
                End If
            End If
            If m_GameTime = (9 + 1) * 148 Then
                PutTeki1_1p(13, ((B270 - 30) / 2) - 0, -400, 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 166 Then
                PutTeki1_1p(16, ((B270 - 30) / 2) - 0, -400, 0, 4 + 0)
            End If
            If m_Screen_No = 0 Then
                If m_GameTime = (9 + 1) * 175 Then
                    PutTeki1_1p(17, -160, 240, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 175 Then
                    PutTeki1_1p(18, B270 + 60 + 70, 240, 0, 0 + 0)
                End If
            End If
            If m_Screen_No = 1 Then
                If m_GameTime = (9 + 1) * 175 Then
                    PutTeki1_1p(17, -160 - WG, 240, 0, 0 + 0)
                End If
                If m_GameTime = (9 + 1) * 175 Then
                    PutTeki1_1p(18, B270 + 60 + 70 + WG, 240, 0, 0 + 0)
                End If
            End If
            If m_GameTime = (9 + 1) * 185 Then
                PutTeki1_1p(19, ((B270 - 30) / 2) - 0, -400, 0, 4 + 0)
            End If
            ' Slots 20 and 21 are offset to -90 and +90 and come 150 ticks apart (2000 and 2150).
            If m_GameTime = (9 + 1) * 200 Then
                PutTeki1_1p(20, ((B270 - 30) / 2) - 90, -400, 0, 4 + 0)
            End If
            If m_GameTime = (9 + 1) * 215 Then
                PutTeki1_1p(21, ((B270 - 30) / 2) + 90, -400, 0, 4 + 0)
            End If
            ' At 2300, slots 22, 23 and 24 are placed at the same centre point with 0 for both
            ' trailing arguments. PutTeki1_1_Damy is called in that same frame.
            If m_GameTime = (9 + 1) * 230 Then
                PutTeki1_1p(22, ((B270 - 30) / 2) - 0, -400, 0, 0 + 0)
                PutTeki1_1p(23, ((B270 - 30) / 2) - 0, -400, 0, 0 + 0)
                PutTeki1_1p(24, ((B270 - 30) / 2) - 0, -400, 0, 0 + 0)
                PutTeki1_1_Damy()
            End If
            ' The closing centre slots use different trailing pairs: slot 25 uses 3,3 at 2500,
            ' slot 26 uses 2,2 at 2750, and slot 54 uses 4,4 at 2950.
            If m_GameTime = (9 + 1) * 250 Then
                PutTeki1_1p(25, ((B270 - 30) / 2) - 0, -400, 3 + 0, 3 + 0)
            End If
            If m_GameTime = (9 + 1) * 275 Then
                PutTeki1_1p(26, ((B270 - 30) / 2) - 0, -400, 2 + 0, 2 + 0)
            End If
            If m_GameTime = (9 + 1) * 295 Then
                PutTeki1_1p(54, ((B270 - 30) / 2) - 0, -510, 4 + 0, 4 + 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Plays a 200-tick text sequence in back-to-back 20-tick windows (1–20, 21–40, …, 181–200).
    ''' The windows do not overlap, so at most one image is drawn per call. Each image fills the
    ''' B270 × B480 area at x offset WG, apart from the zoom-in at the start and the shrink at the
    ''' end.
    ''' </summary>
    Private Sub PtnDrawPlayText1_1_1(ByVal CanvasWork As Bitmap, ByVal Img00 As Image, ByVal Img01 As Image, ByVal Img02 As Image, ByVal Img03 As Image, ByVal Img04 As Image, ByVal Img05 As Image, ByVal Img06 As Image, ByVal Img07 As Image)
        Dim g = System.Drawing.Graphics.FromImage(CanvasWork)
        ' Zoom-in. With d = m_GameTime - 1, the rectangle is 32d × 36d with its top-left at (WG +
        ' 320 - 16d, 360 - 18d), so it grows around the fixed point (WG + 320, 360). At tick 1 it
        ' has zero size; at tick 20 it is 608 × 684 at (WG + 16, 18).
        If m_GameTime >= (0 + 1) And m_GameTime <= (19 + 1) Then
            g.DrawImage(Img00, WG + 320 - 16 * (m_GameTime - 1), 360 - 18 * (m_GameTime - 1), 32 * (m_GameTime - 1), 36 * (m_GameTime - 1))
        End If
        ' From tick 21, each 20-tick window shows the next image at full size: Img00 for 21–40,
        ' Img01 for 41–60, and so on up to Img07 for 161–180.
        If m_GameTime >= (0 + 20 + 1) And m_GameTime <= (19 + 20 + 1) Then
            g.DrawImage(Img00, WG + 0, 0, B270, B480)
        End If
        If m_GameTime >= (0 + 40 + 1) And m_GameTime <= (19 + 40 + 1) Then
            g.DrawImage(Img01, WG + 0, 0, B270, B480)
        End If
        If m_GameTime >= (0 + 60 + 1) And m_GameTime <= (19 + 60 + 1) Then
            g.DrawImage(Img02, WG + 0, 0, B270, B480)
        End If
        If m_GameTime >= (0 + 80 + 1) And m_GameTime <= (19 + 80 + 1) Then
            g.DrawImage(Img03, WG + 0, 0, B270, B480)
        End If
        If m_GameTime >= (0 + 100 + 1) And m_GameTime <= (19 + 100 + 1) Then
            g.DrawImage(Img04, WG + 0, 0, B270, B480)
        End If
        If m_GameTime >= (0 + 120 + 1) And m_GameTime <= (19 + 120 + 1) Then
            g.DrawImage(Img05, WG + 0, 0, B270, B480)
        End If
        If m_GameTime >= (0 + 140 + 1) And m_GameTime <= (19 + 140 + 1) Then
            g.DrawImage(Img06, WG + 0, 0, B270, B480)
        End If
        If m_GameTime >= (0 + 160 + 1) And m_GameTime <= (19 + 160 + 1) Then
            g.DrawImage(Img07, WG + 0, 0, B270, B480)
        End If

        If m_GameTime >= (180 + 1) And m_GameTime <= (180 + 19 + 1) Then
            ' Shrink-out of Img07 over ticks 181–200. With k = m_GameTime - 181, the left edge
            ' moves right by 32k while the width drops by 64k, and the top moves down by 18k while
            ' the height drops by 36k. The centre therefore stays at (WG + B270 / 2, B480 / 2). At
            ' k = 1 the rectangle is (WG + 32, 18, B270 - 64, B480 - 36).
            g.DrawImage(Img07, WG + 32 * (m_GameTime - 180 - 1), 18 * (m_GameTime - 180 - 1), B270 - 64 * (m_GameTime - 180 - 1), B480 - 36 * (m_GameTime - 180 - 1))
        End If
        ' The Graphics is created once for all the windows above and released here after the last
        ' draw.
        g.Dispose()
    End Sub

    ''' <summary>
    ''' For ticks 1 to 200, the whole B1280 × B480 canvas is cleared to black before drawing. The
    ''' text images are drawn only when m_Back_No is 0, so for other stages the canvas stays black
    ''' during this window.
    ''' </summary>
    Private Sub DisplayPlayText1_1_1(ByVal CanvasWork As Bitmap)
        If m_GameTime >= (0 + 1) And m_GameTime <= (180 + 19 + 1) Then
            Using g = System.Drawing.Graphics.FromImage(CanvasWork)
                g.FillRectangle(Brushes.Black, 0, 0, B1280, B480)
            End Using
            If m_Back_No = 0 Then
                PtnDrawPlayText1_1_1(CanvasWork, PicPlayText00.Image, PicPlayText01.Image, PicPlayText02.Image, PicPlayText03.Image, PicPlayText04.Image, PicPlayText05.Image, PicPlayText06.Image, PicPlayText07.Image)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Start-text intro on negative times. PicStartText00 is shown for -999 to -900, then
    ''' PicStartText01 for -899 to -800, each drawn at WG over B270 × B480.
    ''' </summary>
    Private Sub DisplayStart_Text00(ByVal CanvasWork As Bitmap)
        If m_GameTime >= (-999) And m_GameTime <= (-999 + 99) Then
            Using g = System.Drawing.Graphics.FromImage(CanvasWork)
                g.DrawImage(PicStartText00.Image, WG + 0, 0, B270, B480)
            End Using
        End If
        If m_GameTime >= (-999 + 100) And m_GameTime <= (-999 + 199) Then
            Using g = System.Drawing.Graphics.FromImage(CanvasWork)
                g.DrawImage(PicStartText01.Image, WG + 0, 0, B270, B480)
            End Using
        End If
        ' The reset runs after the draw checks, so the frame at -800 still shows PicStartText01
        ' before m_GameTime jumps to 0.
        If m_GameTime = (-999 + 199) Then
            m_GameTime = 0
        End If
    End Sub

    ''' <summary>
    ''' Title intro over ticks -1200 to -1000. The canvas is cleared, Img00 spins in until -1164,
    ''' and then it is held still in the WG column until -1000.
    ''' </summary>
    Private Sub DisplayTitle1_2(ByVal CanvasWork As Bitmap, ByVal Img00 As Image)
        ' (9 + 1) * 120 is 1200 and (9 + 1) * 20 is 200, so the black fill covers -1200 to -1000
        ' inclusive. It runs before the image blocks, so each frame starts from black.
        If m_GameTime >= -((9 + 1) * 120) And m_GameTime <= -((9 + 1) * 120 - (9 + 1) * 20) Then
            Using g = System.Drawing.Graphics.FromImage(CanvasWork)
                g.FillRectangle(Brushes.Black, 0, 0, B1280, B480)
            End Using
        End If
        ' The spin lasts from -1200 to -(1200 - 40 + 4), which is -1164. That gives k = m_GameTime
        ' + 1200 from 0 to 36.
        If m_GameTime >= -((9 + 1) * 120) And m_GameTime <= -((9 + 1) * 120 - (9 + 1) * 4 + 4) Then
            Dim matrix0_1 As New System.Drawing.Drawing2D.Matrix
            ' The angle is 10k degrees about (640, 360). At k = 36 it reaches 360, so the spin
            ' ends with the image upright.
            matrix0_1.RotateAt(10 * (m_GameTime + ((9 + 1) * 120)), New Point(640, 360))
            Dim org_g = System.Drawing.Graphics.FromImage(CanvasWork)
            org_g.Transform = matrix0_1
            ' The x, y and size changes cancel out, so the rectangle's centre stays at (B1280 / 2,
            ' B480 - 360) while it shrinks. At k = 10: x = CInt(88.5) = 88 (CInt rounds halves to
            ' even), y = -260, width = CInt(B1280 - 177), height = 2·B480 - 200.
            org_g.DrawImage(Img00, CInt(0 + 8.85 * (m_GameTime + ((9 + 1) * 120))), CInt(-360 + 10 * (m_GameTime + ((9 + 1) * 120))), CInt(B1280 - 17.7 * (m_GameTime + ((9 + 1) * 120))), B480 * 2 - 20 * (m_GameTime + ((9 + 1) * 120)))
            ' The transformed Graphics and the Matrix are both released each frame, because a new
            ' pair is made on every call in this window.
            org_g.Dispose()
            matrix0_1.Dispose()
        End If
        ' The still image starts at -1163, the tick right after the last spin frame, and lasts
        ' until -1000. There is no gap and no overlap with the spin.
        If m_GameTime >= -((9 + 1) * 120 - (9 + 1) * 4 + 4 - 1) And m_GameTime <= -((9 + 1) * 120 - (9 + 1) * 20) Then
            Using g = System.Drawing.Graphics.FromImage(CanvasWork)
                g.DrawImage(Img00, WG + 0, 0, B270, B480)
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Draws the side area for the current layout. Layout 0 shows either the wallpaper or two black
    ''' bars every frame. Layout 1 shows the wallpaper only between ticks -1200 and 200.
    ''' </summary>
    Private Sub DisplayKabegami0_0(ByVal CanvasWork As Bitmap)
        If m_Screen_No = 0 Then
            If m_Kabegami00_On = 1 Then
                DisplayTitle00_Kabegami00(CanvasWork, PicKabegami00.Image)
            Else
                Dim g = System.Drawing.Graphics.FromImage(CanvasWork)
                ' With the wallpaper off, columns 0–319 and 960–1279 are blacked out (each 320
                ' wide) and the middle 640 columns are left untouched. These bounds are literals
                ' and do not use B1280.
                g.FillRectangle(Brushes.Black, 0, 0, 0 + (320 - 0), B480)
                g.FillRectangle(Brushes.Black, (960 - 320) + (320 - 0), 0, 1280 - 960, B480)
                g.Dispose()
            End If
        End If
        If m_Screen_No = 1 Then
            ' ((-9) - 1) * 120 is -1200, so in layout 1 the wallpaper covers the title intro
            ' through the end of the text sequence at tick 200. Outside that range nothing is
            ' drawn here.
            If m_GameTime >= (((-9) - 1) * 120) And m_GameTime <= (200) Then
                DisplayTitle00_Kabegami00(CanvasWork, PicKabegami00.Image)
            End If
        End If
    End Sub

End Class
