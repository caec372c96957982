' Manages a pool of enemy bullets kept in 65-by-108 parallel arrays, indexed by emitter (first
' index) and slot (second), and fired in rings of 18 aimed at the player. Init parks every slot
' off-screen and clears each emitter's counter. Set advances one emitter's counter and, at fixed
' counts in a 200-step cycle, calls Put for a group of 18 slots. Put gives an idle slot a start
' point near its emitter, a direction and a speed. Move advances active slots, retires those
' leaving the play area and flags hits on the player, and Draw renders active slots with rotated
' sprites for the current stage (m_Back_No 6 or 7).
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Puts every slot into the parked state: far right of the play area at x = B270 + 2550,
    ''' vertically centred, with zero speed and angle and active = 0. Run it before Set and Put,
    ''' because Put only fires slots whose active flag is 0, and Set's timing assumes cnt starts at
    ''' 0.
    ''' </summary>
    Private Sub InitTeki1_1_V18_108_En_L_Val0_0_0()

        Dim i As Integer
        Dim j As Integer

        ' The bounds 0-64 and 0-107 are the same ones Move scans, so every array must hold at
        ' least 65 x 108 entries.
        For i = 0 To 64
            For j = 0 To 107
                ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) = B270 + 2550
                ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) = (B480 - 10) / 2
                ch_Teki1_1_V18_108_En_L_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V18_108_En_L_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V18_108_En_L_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V18_108_En_L_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V18_108_En_L_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_V18_108_En_L_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V18_108_En_L_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V18_108_En_L_Val0_0_0_active(i, j) = 0
            Next j
            ' The per-emitter firing counter is cleared here so that each emitter's 200-step cycle
            ' in Set starts from zero.
            ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(i) = 0
        Next i

    End Sub

    ''' <summary>
    ''' Fires slot Kazu1 of emitter Kazu0 only when that slot is idle, so a bullet still in flight
    ''' from an earlier cycle is not restarted. The start point is an offset from the emitter's
    ''' Px/Py adjusted by its Rt1_* values, chosen per stage and emitter range; for any stage or
    ''' emitter not listed, x and y keep whatever they already held.
    ''' </summary>
    Private Sub PutTeki1_1_V18_108_En_L_Val0_0_0(ByVal Kazu0 As Integer,
                                            ByVal Kazu1 As Integer)

        If ch_Teki1_1_V18_108_En_L_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            ' Stage 6: emitters 30-33 share one offset formula and emitter 34 has its own.
            If m_Back_No = 6 Then '(6)
                If Kazu0 >= 30 And Kazu0 <= 33 Then '34
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) =
                        ch_Teki1_1_Px(Kazu0) - 15 -
                        30 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0)
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) =
                        ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) -
                        7.9 * ch_Teki1_1_Rt1_3(Kazu0) -
                        7.5 * ch_Teki1_1_Rt1_4(Kazu0) + 30

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) =
                        ch_Teki1_1_Py(Kazu0) - 125 +
                        43 + 54 + 300
                End If

                If Kazu0 = 34 Then '35
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) =
                        ch_Teki1_1_Px(Kazu0) - 70 -
                        85 - 3 * ch_Teki1_1_Rt1_2(Kazu0) + 85

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) =
                        ch_Teki1_1_Py(Kazu0) - 52 -
                        100 + 19 + 460
                End If

            End If

            ' Stage 7: emitters 19-21, 22-24, 25 and 26 each use fixed offsets; 25 and 26 differ
            ' only in y, by 520.
            If m_Back_No = 7 Then '(7)

                If Kazu0 >= 19 And Kazu0 <= 21 Then '1
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) =
                        ch_Teki1_1_Px(Kazu0) - 94 -
                        109 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0)

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) =
                        ch_Teki1_1_Py(Kazu0) - 52 -
                        52 + 100 -
                    10 * ch_Teki1_1_Rt1_4(Kazu0) + 23
                End If

                If Kazu0 >= 22 And Kazu0 <= 24 Then '2
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) =
                        ch_Teki1_1_Px(Kazu0) - 60 -
                        120 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) -
                        1.9 * ch_Teki1_1_Rt1_3(Kazu0) + 19

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) =
                        ch_Teki1_1_Py(Kazu0) - 52 -
                        52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180
                End If

                If Kazu0 = 25 Then '3
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) =
                        ch_Teki1_1_Px(Kazu0) - 60 -
                        120 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) -
                        1.9 * ch_Teki1_1_Rt1_3(Kazu0) -
                        12.2 * ch_Teki1_1_Rt1_4(Kazu0) + 75

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) =
                        ch_Teki1_1_Py(Kazu0) - 52 -
                        52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180 - 117
                End If

                If Kazu0 = 26 Then '4
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) =
                        ch_Teki1_1_Px(Kazu0) - 60 -
                        120 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) -
                        1.9 * ch_Teki1_1_Rt1_3(Kazu0) -
                        12.2 * ch_Teki1_1_Rt1_4(Kazu0) + 75

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) =
                        ch_Teki1_1_Py(Kazu0) - 52 -
                        52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) -
                        180 - 117 + 520
                End If

                ' Emitter 54 starts on a circle of radius 230 around an offset point. The angle 90
                ' - 0.8*Rt1_10 degrees is converted to radians, so Rt1_10 = 0 puts the start 230
                ' pixels straight below (Sin 90° = 1 and y grows downward), and each unit of
                ' Rt1_10 turns it 0.8 degrees.
                If Kazu0 = 54 Then  '10
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) =
                        ch_Teki1_1_Px(Kazu0) - 20 -
                        35 - 2.9 * ch_Teki1_1_Rt1_2(Kazu0) -
                        3.3 * ch_Teki1_1_Rt1_3(Kazu0) -
                        27 - 35 + 35 + 230 * Cos(
                    (90 - 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) =
                        ch_Teki1_1_Py(Kazu0) - 46 -
                        31 - 67 + 76 + 88 + 230 * Sin(
                    (90 - 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                End If

            End If

            ' ===
            If Kazu1 >= 0 And Kazu1 <= 17 Then
                ' Each group of 18 slots forms a ring. Atan2 of (bullet centre - player centre) is
                ' the angle from the player to the bullet, and adding PI reverses it, so the
                ' group's first slot heads straight at the player; each later slot turns 20
                ' degrees more, up to 340. Example: bullet at (100,100) and player at (65,65) give
                ' centres (105,105) and (95,95); Atan2(10,10) = PI/4, plus PI is 5PI/4, so the
                ' bullet moves up-left toward the player.
                ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(Kazu0, Kazu1) =
            20 * (Kazu1 - 0) * PI / 180 + PI +
            Atan2(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) + 5 -
            (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) + 5 -
            (ch_Jiki1_1_Px + 30))
            End If

            ' Second ring, slots 18-35, uses the same formula with the slot offset counted from
            ' 18; slots 36-53 below do likewise from 36.
            If Kazu1 >= 18 And Kazu1 <= 35 Then
                ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(Kazu0, Kazu1) =
            20 * (Kazu1 - 18) * PI / 180 + PI +
            Atan2(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) + 5 -
            (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) + 5 -
            (ch_Jiki1_1_Px + 30))
            End If

            If Kazu1 >= 36 And Kazu1 <= 53 Then
                ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(Kazu0, Kazu1) =
            20 * (Kazu1 - 36) * PI / 180 + PI +
            Atan2(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) + 5 -
            (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) + 5 -
            (ch_Jiki1_1_Px + 30))
            End If

            ' This group starts at 54, but its upper bound is ch_Teki1_1_V_Val1_1_0_MAX rather
            ' than a literal, so the number of slots it fills depends on that value.
            If Kazu1 >= 54 And Kazu1 <= ch_Teki1_1_V_Val1_1_0_MAX Then
                ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(Kazu0, Kazu1) =
            20 * (Kazu1 - 54) * PI / 180 + PI +
            Atan2(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) + 5 -
            (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) + 5 -
            (ch_Jiki1_1_Px + 30))
            End If


            ' ===
            If Kazu1 >= 72 And Kazu1 <= 89 Then
                ' Slots 72-89 and 90-107 follow the same ring pattern, counted from 72 and 90.
                ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(Kazu0, Kazu1) =
            20 * (Kazu1 - 72) * PI / 180 + PI +
            Atan2(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) + 5 -
            (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) + 5 -
            (ch_Jiki1_1_Px + 30))
            End If

            If Kazu1 >= 90 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(Kazu0, Kazu1) =
            20 * (Kazu1 - 90) * PI / 180 + PI +
            Atan2(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) + 5 -
            (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) + 5 -
            (ch_Jiki1_1_Px + 30))
            End If

            ' The speed is 12 pixels per Move call on each axis; because dx equals dy, the bullet
            ' travels exactly 12 pixels along dr. The stf, drt, acnt and bonbon fields are reset
            ' here but are not read by Move or Draw.
            ch_Teki1_1_V18_108_En_L_Val0_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_V18_108_En_L_Val0_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_V18_108_En_L_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_L_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_L_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_L_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_L_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active last marks the slot as in flight; Move and Draw only touch slots with
            ' active = 1.
            ch_Teki1_1_V18_108_En_L_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

    ''' <summary>
    ''' Advances the firing counter of emitter Kazu0 and fires rings at set counts. Emitters that
    ''' don't belong to the current stage are ignored entirely, so their counters don't move. In
    ''' each 200-step cycle, rings fire at counts 10, 15, 30, 35, 50 and 55, and nothing more fires
    ''' until the counter wraps.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_L_Val0_0_0(ByVal Kazu0 As Integer)

        ' In VB, And binds tighter than Or, so the stage-7 test reads as (19 <= Kazu0 <= 26) Or
        ' Kazu0 = 54.
        If (m_Back_No = 6 And (Kazu0 >= 30 And Kazu0 <= 34)) Or
            (m_Back_No = 7 And (Kazu0 >= 19 And Kazu0 <= 26 Or Kazu0 = 54)) Then

            ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) += 1
            ' Each check uses equality, so a ring fires once per cycle, on the call where the
            ' counter reaches that value.
            If ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) = 10 Then
                Dim j As Integer

                For j = 0 To 17
                    PutTeki1_1_V18_108_En_L_Val0_0_0(Kazu0, j)
                Next j
            End If

            If ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) = 15 Then
                Dim j As Integer

                For j = 18 To 35
                    PutTeki1_1_V18_108_En_L_Val0_0_0(Kazu0, j)
                Next j
            End If

            If ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) = 30 Then
                Dim j As Integer

                For j = 36 To 53
                    PutTeki1_1_V18_108_En_L_Val0_0_0(Kazu0, j)
                Next j
            End If

            If ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) = 35 Then
                Dim j As Integer

                For j = 54 To ch_Teki1_1_V_Val1_1_0_MAX
                    PutTeki1_1_V18_108_En_L_Val0_0_0(Kazu0, j)
                Next j
            End If

            ' ===
            If ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) = 50 Then
                Dim j As Integer

                For j = 72 To 89
                    PutTeki1_1_V18_108_En_L_Val0_0_0(Kazu0, j)
                Next j
            End If

            If ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) = 55 Then
                Dim j As Integer

                For j = 90 To 107
                    PutTeki1_1_V18_108_En_L_Val0_0_0(Kazu0, j)
                Next j
            End If


            ' Both branches reset the counter to 0 when it reaches 200, so the call after that
            ' starts again at 1 and the cycle repeats every 200 calls.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If


        End If

    End Sub

    ''' <summary>
    ''' Steps every active slot of every emitter, whatever the stage, then parks slots that left the
    ''' play area and tests the player's hit box.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_L_Val0_0_0()

        Dim i As Integer
        Dim j As Integer

        For i = 0 To 64
            For j = 0 To 107
                If ch_Teki1_1_V18_108_En_L_Val0_0_0_active(i, j) = 1 Then
                    ' Position advances by speed times the cosine and sine of dr; y grows
                    ' downward, so a positive sine moves the bullet down the screen.
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) +=
                        ch_Teki1_1_V18_108_En_L_Val0_0_0_dx(i, j) * Cos(
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(i, j))
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) +=
                        ch_Teki1_1_V18_108_En_L_Val0_0_0_dy(i, j) * Sin(
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(i, j))

                    ' The play area spans WG - 60 to B270 + 60 + WG horizontally and -60 to B480 +
                    ' 60 vertically. The 60-pixel margin lets a sprite leave the screen fully
                    ' before its slot is parked and freed for Put.
                    If ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) <=
                        -60 + WG Or
                        ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) >=
                        B270 + 60 + WG Or
                        ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) <=
                        -60 Or
                        ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) >= B480 + 60 Then
                        ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) = B270 + 2550
                        ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) = (B480 - 10) / 2
                        ch_Teki1_1_V18_108_En_L_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_V18_108_En_L_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_V18_108_En_L_Val0_0_0_active(i, j) = 0
                    End If

                    ' Only bullets whose x is above 0 are hit-tested.
                    If ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The bullet's centre (x + 5, y + 5) must fall inside the box
                            ' Px+20..Px+50 by Py+30..Py+70. Example: a player at (100, 200) gives
                            ' a box of x 120-150 and y 230-270, so a bullet at (120, 240), centred
                            ' at (125, 245), hits.
                            If ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) + 5 >=
                                ch_Jiki1_1_Px + 20 And
                                ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) + 5 <=
                                ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) + 5 >=
                                    ch_Jiki1_1_Py + 30 And
                                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then

                                    ' A hit only sets the player's BonBon flag; the bullet stays
                                    ' active and keeps moving.
                                    ch_Jiki1_1_BonBon = 1

                                End If
                            End If
                        End If
                    End If

                End If

            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Renders active slots onto CanvasWork for the current stage. Only the emitter rows that the
    ''' stage fires from are scanned, and each emitter range has its own sprite and size.
    ''' </summary>
    Private Sub DrawTeki1_1_V18_108_En_L_Val0_0_0(ByVal CanvasWork As Bitmap)

        Dim i As Integer
        Dim j As Integer

        If m_Back_No = 6 Then '(6)

            For i = 30 To 34
                For j = 0 To 107
                    If ch_Teki1_1_V18_108_En_L_Val0_0_0_active(i, j) = 1 Then

                        Dim Mt1 As New Matrix

                        ' RotateAt turns the drawing about the bullet's own point. With an angle
                        ' of dr in degrees minus 90, the image's downward (+y) axis lines up with
                        ' the travel direction; CInt rounds the angle to whole degrees.
                        Mt1.RotateAt(
                                    CInt(-90 +
                                     ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(i, j) * 180 / PI),
                                    New Point(
                                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j),
                                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j)))

                        ' A new Graphics object is made for each bullet so each gets its own
                        ' transform, and it and the Matrix are disposed right after drawing.
                        Dim gh As Graphics = Graphics.FromImage(CanvasWork)

                        gh.Transform = Mt1

                        If i >= 30 And i <= 33 Then

                            ' The destination rectangle is centred on (x, y) by subtracting half
                            ' the width and height, so the rotation pivot is the sprite's centre.
                            ' The source rectangle takes the image from its top-left corner at the
                            ' same size, so the sprite is drawn unscaled.
                            gh.DrawImage(
                                PicSt6_Sfs4_3_Val01.Image,
            New Rectangle(New Point(
            ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) - 7,
            ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) - 21),
            New Size(14, 42)),
            New Rectangle(New Point(0, 0), New Size(14, 42)),
            GraphicsUnit.Pixel)
                        End If

                        If i = 34 Then

                            gh.DrawImage(
                                PicSt6_Sfs5_3_Val02.Image,
            New Rectangle(New Point(
            ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) - 8,
            ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) - 21),
            New Size(16, 42)),
            New Rectangle(New Point(0, 0), New Size(16, 42)),
            GraphicsUnit.Pixel)
                        End If
                        gh.Dispose()
                        Mt1.Dispose()
                    End If
                Next j
            Next i
        End If

        ' Stage 7 draws emitters 19-26 with four different sprites, then emitter 54 in a separate
        ' loop with its own image.
        If m_Back_No = 7 Then '(7)

            For i = 19 To 26
                For j = 0 To 107
                    If ch_Teki1_1_V18_108_En_L_Val0_0_0_active(i, j) = 1 Then

                        Dim Mt1 As New Matrix

                        Mt1.RotateAt(
                                CInt(-90 +
                                 ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(i, j) * 180 / PI),
                                New Point(
                                ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j),
                                ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j)))

                        Dim gh As Graphics = Graphics.FromImage(CanvasWork)

                        gh.Transform = Mt1

                        If i >= 19 And i <= 21 Then

                            gh.DrawImage(
                                PicSt7_Sfs4_0_Val01.Image,
            New Rectangle(New Point(
            ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) - 9,
            ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) - 21),
            New Size(18, 42)),
            New Rectangle(New Point(0, 0), New Size(18, 42)),
            GraphicsUnit.Pixel)
                        End If

                        If i >= 22 And i <= 24 Then

                            gh.DrawImage(
                                PicSt7_Sfs5_3_Val00.Image,
            New Rectangle(New Point(
            ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) - 10,
            ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) - 23),
            New Size(20, 46)),
            New Rectangle(New Point(0, 0), New Size(20, 46)),
            GraphicsUnit.Pixel)
                        End If

                        If i = 25 Then

                            gh.DrawImage(
                                PicSt7_Sfs6_4_Val02.Image,
            New Rectangle(New Point(
            ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) - 11,
            ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) - 25),
            New Size(22, 50)),
            New Rectangle(New Point(0, 0), New Size(22, 50)),
            GraphicsUnit.Pixel)
                        End If

                        If i = 26 Then

                            gh.DrawImage(
                                PicSt7_Sfs7_4_Val01.Image,
            New Rectangle(New Point(
            ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) - 7,
            ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) - 23),
            New Size(14, 46)),
            New Rectangle(New Point(0, 0), New Size(14, 46)),
            GraphicsUnit.Pixel)
                        End If

                        gh.Dispose()
                        Mt1.Dispose()
                    End If
                Next j
            Next i

            ' A one-row loop for emitter 54, whose bullets start on the circle computed in Put.
            For i = 54 To 54
                For j = 0 To 107
                    If ch_Teki1_1_V18_108_En_L_Val0_0_0_active(i, j) = 1 Then

                        Dim Mt1 As New Matrix

                        Mt1.RotateAt(
                                CInt(-90 +
                                 ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(i, j) * 180 / PI),
                                New Point(
                                ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j),
                                ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j)))

                        Dim gh As Graphics = Graphics.FromImage(CanvasWork)

                        gh.Transform = Mt1

                        gh.DrawImage(
                            PicSt7_Fbs0_10_Val01.Image,
        New Rectangle(New Point(
        ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) - 7,
        ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) - 20),
        New Size(14, 40)),
        New Rectangle(New Point(0, 0), New Size(14, 40)),
        GraphicsUnit.Pixel)

                        gh.Dispose()
                        Mt1.Dispose()
                    End If
                Next j
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Same reset as InitTeki1_1_V18_108_En_L_Val0_0_0, applied to the _En_R_ arrays: every slot is
    ''' parked far right, inactive, with zero motion, and each emitter's counter is cleared.
    ''' </summary>
    Private Sub InitTeki1_1_V18_108_En_R_Val0_0_0()

        Dim i As Integer
        Dim j As Integer

        For i = 0 To 64
            For j = 0 To 107
                ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j) = B270 + 2550
                ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j) = (B480 - 10) / 2
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V18_108_En_R_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V18_108_En_R_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V18_108_En_R_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_V18_108_En_R_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V18_108_En_R_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V18_108_En_R_Val0_0_0_active(i, j) = 0
            Next j
            ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(i) = 0
        Next i

    End Sub

End Class
