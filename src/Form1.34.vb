' Runs several groups of projectiles whose state lives in parallel 65-by-40 arrays, indexed by a
' row (Kazu0 or i) and a slot (Kazu1 or j), and acts only while m_Back_No is 7. Each frame, a
' group's Set method advances a per-row counter and, through SetPtn4 or SetPtn5, calls Put to
' launch slot pairs i and 20 + i. Its Move method steers each active slot with Move_Ptn_No1,
' advances it along its heading dr, parks it once it leaves the bounds and tests it against the
' ch_Jiki1_1 box. Its Draw method renders active slots rotated to their heading, and Init must run
' first so every slot starts parked and inactive.
Option Strict Off
Option Explicit On

Imports System.Math

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' The counter is incremented before any matching, so during a cycle the patterns see 1 through
    ''' 76. The counter is cleared after reaching 76 only for rows 8 to 11 and 54; other rows keep
    ''' counting. Rows 8 to 11 match on multiples of 5 and row 54 on multiples of 4.
    ''' </summary>
    Private Sub SetTeki1_1_YW_V2_Val0_0_0(Kazu0 As Integer)


        ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) += 1

        If (m_Back_No = 7) Then

            If (Kazu0 >= 8 And Kazu0 <= 11) Then
                For i1 As Integer = 0 To 19
                    SetPtn5Teki1_1_YW_V2_Val0_0_0(Kazu0, i1)
                Next i1

                If (ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) >= 76) Then
                    ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If

            If (Kazu0 = 54) Then

                For i1 As Integer = 0 To 19
                    SetPtn4Teki1_1_YW_V2_Val0_0_0(Kazu0, i1)
                Next i1

                If (ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) >= 76) Then
                    ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If


        End If

    End Sub
    ''' <summary>
    ''' Steers one slot by its own tick counter drt. On ticks 1 to 3 the heading is set outright to
    ''' KakuDo0 degrees, on ticks 4 to 23 it turns KakuDo1 degrees per tick, and on ticks 24 to 400
    ''' it turns KakuDo2 per tick. Example with 220, -6.5 and -0.9: the heading is 220 - 20*6.5 = 90
    ''' degrees after tick 23, and 90 - 377*0.9 = -249.3 degrees after tick 400.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0 As Integer, ie1 As Integer, KakuDo0 As Integer, KakuDo1 As Double, KakuDo2 As Double)
        ch_Teki1_1_YW_V2_Val0_0_0_drt(ie0, ie1) += 1

        ' Starting at tick 1 means any heading the slot carried before is overwritten on its first
        ' three steps.
        If (ch_Teki1_1_YW_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_YW_V2_Val0_0_0_drt(ie0, ie1) <= 3) Then
            ch_Teki1_1_YW_V2_Val0_0_0_dr(ie0, ie1) = CDbl(KakuDo0) * PI / 180
        End If

        If (ch_Teki1_1_YW_V2_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_YW_V2_Val0_0_0_drt(ie0, ie1) <= 23) Then
            ch_Teki1_1_YW_V2_Val0_0_0_dr(ie0, ie1) += CDbl(KakuDo1) * PI / 180
        End If

        If (ch_Teki1_1_YW_V2_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_YW_V2_Val0_0_0_drt(ie0, ie1) <= 400) Then
            ch_Teki1_1_YW_V2_Val0_0_0_dr(ie0, ie1) += CDbl(KakuDo2) * PI / 180
        End If

        ' Resetting at 401 keeps tick 400 in the turning band, and the next call starts over at
        ' tick 1 with KakuDo0.
        If (ch_Teki1_1_YW_V2_Val0_0_0_drt(ie0, ie1) >= 401) Then
            ch_Teki1_1_YW_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub
    ''' <summary>
    ''' Runs once per frame over all 65 rows and 40 slots. Only rows 8 to 11 and 54 get steering;
    ''' any other active slot keeps its heading and travels straight.
    ''' </summary>
    Private Sub MoveTeki1_1_YW_V2_Val0_0_0()

        For i As Integer = 0 To 64

            For j As Integer = 0 To 39

                If (ch_Teki1_1_YW_V2_Val0_0_0_active(i, j) = 1) Then

                    If (m_Back_No = 7) Then

                        ' The two halves turn as mirror images during the turn phase: 220 - 6.5k
                        ' on the left and 320 + 6.5k on the right differ from a reflection (180
                        ' minus the left heading) by exactly 360. Both halves then drift by -0.9
                        ' per tick.
                        If (i >= 8 And i <= 11) Then

                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(i, j, 220, -6.5, -0.9)
                            End If

                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(i, j, 320, 6.5, -0.9)
                            End If

                        End If

                        ' Row 54 starts its halves at 180 and 0 degrees, and both turn phases
                        ' mirror each other exactly (-5.5 and -1.4 against +5.5 and +1.4).
                        If (i = 54) Then

                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(i, j, 180, -5.5, -1.4)
                            End If

                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(i, j, 0, 5.5, 1.4)
                            End If

                        End If


                    End If

                    ' dx and dy scale the cosine and sine of the heading. With dr at 220 degrees
                    ' and both speeds 14, the step is about (-10.7, -9.0). Screen y grows
                    ' downward, so a heading of 90 degrees moves the slot down.
                    ch_Teki1_1_YW_V2_Val0_0_0_x(i, j) += ch_Teki1_1_YW_V2_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_YW_V2_Val0_0_0_dr(i, j))
                    ch_Teki1_1_YW_V2_Val0_0_0_y(i, j) += ch_Teki1_1_YW_V2_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_YW_V2_Val0_0_0_dr(i, j))

                    ' A slot leaves when x is outside -330 + WG to B270 + WG + 330, or y is
                    ' outside -60 to B480 + 60. It is then parked at the position Init uses, its
                    ' speeds are zeroed and it is marked inactive so Put can reuse it.
                    If ch_Teki1_1_YW_V2_Val0_0_0_x(i, j) <= -330 + WG Or ch_Teki1_1_YW_V2_Val0_0_0_x(i, j) >= B270 + WG + 330 Or ch_Teki1_1_YW_V2_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_YW_V2_Val0_0_0_y(i, j) >= B480 + 60 Then
                        ch_Teki1_1_YW_V2_Val0_0_0_x(i, j) = B270 + 2550
                        ch_Teki1_1_YW_V2_Val0_0_0_y(i, j) = (B480 - 10) / 2
                        ch_Teki1_1_YW_V2_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_YW_V2_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_YW_V2_Val0_0_0_active(i, j) = 0
                    End If

                    If (ch_Teki1_1_YW_V2_Val0_0_0_x(i, j) > 0) Then

                        ' The box is only tested while ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon
                        ' is still 0.
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then

                            ' The hit box is inclusive: x from ch_Jiki1_1_Px + 20 to + 50 and y
                            ' from ch_Jiki1_1_Py + 30 to + 70. With Px = 100 and Py = 200, a slot
                            ' at (130, 250) sets ch_Jiki1_1_BonBon to 1. This code only ever sets
                            ' the flag, never clears it.
                            If (ch_Teki1_1_YW_V2_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_YW_V2_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50) Then

                                If (ch_Teki1_1_YW_V2_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_YW_V2_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70) Then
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
    ''' Draws the active slots of rows 8 to 11 and 54 onto CanvasWork. Each slot gets its own
    ''' Graphics and Matrix, disposed right after, so one slot's rotation never carries into the
    ''' next. The 40 by 38 source region at the image origin is drawn centred on the slot by the -20
    ''' and -19 offsets.
    ''' </summary>
    Private Sub DrawTeki1_1_YW_V2_Val0_0_0(CanvasWork As Bitmap)
        Dim fGraphics As Graphics
        Dim tMatrix As Drawing2D.Matrix

        If (m_Back_No = 7) Then


            For i As Integer = 8 To 11

                For j As Integer = 0 To 39

                    If (ch_Teki1_1_YW_V2_Val0_0_0_active(i, j) = 1) Then

                        tMatrix = New Drawing2D.Matrix
                        ' The rotation is the heading in degrees minus 90, rounded by CInt and
                        ' applied about the slot's position. For example, dr = PI gives 90
                        ' degrees. The double positions reach New Point through implicit
                        ' conversion under Option Strict Off.
                        tMatrix.RotateAt(CInt(-90 + (ch_Teki1_1_YW_V2_Val0_0_0_dr(i, j) * 180 / PI)), New Point(ch_Teki1_1_YW_V2_Val0_0_0_x(i, j), ch_Teki1_1_YW_V2_Val0_0_0_y(i, j)))
                        fGraphics = Graphics.FromImage(CanvasWork)
                        fGraphics.Transform = tMatrix

                        If (i >= 8 And i <= 11) Then
                            fGraphics.DrawImage(PicSt7_Fbs0_4_Val00.Image, New Rectangle(New Point(ch_Teki1_1_YW_V2_Val0_0_0_x(i, j) - 20, ch_Teki1_1_YW_V2_Val0_0_0_y(i, j) - 19), New Size(40, 38)), New Rectangle(New Point(0, 0), New Size(40, 38)), GraphicsUnit.Pixel)
                        End If
                        fGraphics.Dispose()
                        tMatrix.Dispose()


                    End If

                Next j

            Next i

            ' Row 54 uses the same sprite and the same rotation scheme as rows 8 to 11.
            For i As Integer = 54 To 54

                For j As Integer = 0 To 39

                    If (ch_Teki1_1_YW_V2_Val0_0_0_active(i, j) = 1) Then

                        Dim fGraphics1 As Graphics
                        Dim tMatrix1 As Drawing2D.Matrix


                        tMatrix1 = New Drawing2D.Matrix
                        tMatrix1.RotateAt(CInt(-90 + (ch_Teki1_1_YW_V2_Val0_0_0_dr(i, j) * 180 / PI)), New Point(ch_Teki1_1_YW_V2_Val0_0_0_x(i, j), ch_Teki1_1_YW_V2_Val0_0_0_y(i, j)))
                        fGraphics1 = Graphics.FromImage(CanvasWork)
                        fGraphics1.Transform = tMatrix1

                        fGraphics1.DrawImage(PicSt7_Fbs0_4_Val00.Image, New Rectangle(New Point(ch_Teki1_1_YW_V2_Val0_0_0_x(i, j) - 20, ch_Teki1_1_YW_V2_Val0_0_0_y(i, j) - 19), New Size(40, 38)), New Rectangle(New Point(0, 0), New Size(40, 38)), GraphicsUnit.Pixel)
                        fGraphics1.Dispose()
                        tMatrix1.Dispose()


                    End If

                Next j

            Next i


        End If


    End Sub


    ''' <summary>
    ''' Returns every one of the 65 by 40 slots, and each row counter, to a parked, stationary,
    ''' inactive state. The parked position matches the one Move uses when a slot leaves the bounds.
    ''' </summary>
    Private Sub InitTeki1_1_YW_V2_Val1_0_0()

        For i As Integer = 0 To 64

            For j As Integer = 0 To 39

                ch_Teki1_1_YW_V2_Val1_0_0_x(i, j) = B270 + 2550
                ch_Teki1_1_YW_V2_Val1_0_0_y(i, j) = (B480 - 10) / 2
                ch_Teki1_1_YW_V2_Val1_0_0_dx(i, j) = 0
                ch_Teki1_1_YW_V2_Val1_0_0_dy(i, j) = 0
                ch_Teki1_1_YW_V2_Val1_0_0_dr(i, j) = 0
                ch_Teki1_1_YW_V2_Val1_0_0_drt(i, j) = 0
                ch_Teki1_1_YW_V2_Val1_0_0_acnt(i, j) = 0
                ch_Teki1_1_YW_V2_Val1_0_0_stf(i, j) = 0
                ch_Teki1_1_YW_V2_Val1_0_0_bonbon(i, j) = 0
                ch_Teki1_1_YW_V2_Val1_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_YW_V2_Val1_0_0_active(i, j) = 0

            Next j

            ch_Teki1_1_YW_V2_Val1_0_0_cnt(i) = 0

        Next i

    End Sub
    ''' <summary>
    ''' Launches a slot only when it is inactive, so repeated calls for a live slot do nothing. For
    ''' row 54 with m_Back_No at 7, the start lies on a radius-240 circle at 180 +
    ''' 0.8*ch_Teki1_1_Rt1_10 degrees for left slots and 0.8*Rt1_10 degrees for right slots, and the
    ''' heading points the same way. For other rows the slot is activated with whatever x, y and dr
    ''' it already held.
    ''' </summary>
    Private Sub PutTeki1_1_YW_V2_Val1_0_0(Kazu0 As Integer, Kazu1 As Integer)
        If (ch_Teki1_1_YW_V2_Val1_0_0_active(Kazu0, Kazu1) = 0) Then

            If (m_Back_No = 7) Then

                If (Kazu0 = 54) Then

                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ' Example with Rt1_2, Rt1_3 and Rt1_10 all 0: the constants on y sum to
                        ' -65, so a left slot starts at (Px - 225, Py - 65) and a right slot at
                        ' (Px + 255, Py - 65).
                        ch_Teki1_1_YW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 - 120 - 2.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.3 * ch_Teki1_1_Rt1_3(Kazu0) + 240 + 240 * Math.Cos((180 + 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                        ch_Teki1_1_YW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 46 - 31 - 67 + 79 + 240 * Math.Sin((180 + 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    End If

                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_YW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 + 120 + 2.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.3 * ch_Teki1_1_Rt1_3(Kazu0) + 240 * Math.Cos((0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                        ch_Teki1_1_YW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 46 - 31 - 67 + 79 + 240 * Math.Sin((0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    End If

                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ch_Teki1_1_YW_V2_Val1_0_0_dr(Kazu0, Kazu1) = (180 + 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If

                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_YW_V2_Val1_0_0_dr(Kazu0, Kazu1) = (0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If

                End If


            End If


            ' Both speeds are 14 for every slot index from 0 to 39, so each Move steps 14 units
            ' along the heading.
            If (Kazu1 >= 0 And Kazu1 <= 39) Then
                ch_Teki1_1_YW_V2_Val1_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_YW_V2_Val1_0_0_dy(Kazu0, Kazu1) = 14
            End If

            ' Clearing drt makes the next Move_Ptn_No1 call start at tick 1, which replaces the
            ' heading set above with the fixed KakuDo0 angle.
            ch_Teki1_1_YW_V2_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_YW_V2_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Active is set last; Move, Draw and later Put calls all depend on this flag.
            ch_Teki1_1_YW_V2_Val1_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub
    ''' <summary>
    ''' Launches the mirrored pair i and 20 + i on the call where the row counter equals 5*i. For
    ''' example, counter 15 launches slots 3 and 23.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_YW_V2_Val1_0_0(Kazu0 As Integer, i As Integer)
        If (ch_Teki1_1_YW_V2_Val1_0_0_cnt(Kazu0) = (5 * i)) Then
            PutTeki1_1_YW_V2_Val1_0_0(Kazu0, i)
            PutTeki1_1_YW_V2_Val1_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Same as SetPtn5 but spaced by 4: counter 12 launches slots 3 and 23, and counter 76 launches
    ''' slots 19 and 39.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_YW_V2_Val1_0_0(Kazu0 As Integer, i As Integer)
        If (ch_Teki1_1_YW_V2_Val1_0_0_cnt(Kazu0) = (4 * i)) Then
            PutTeki1_1_YW_V2_Val1_0_0(Kazu0, i)
            PutTeki1_1_YW_V2_Val1_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Only row 54 launches in this group. The counter is incremented before matching and cleared
    ''' once it reaches 76, so the matched values cycle through 1 to 76 and a new pair goes out
    ''' every fourth call.
    ''' </summary>
    Private Sub SetTeki1_1_YW_V2_Val1_0_0(Kazu0 As Integer)


        ch_Teki1_1_YW_V2_Val1_0_0_cnt(Kazu0) += 1

        If (m_Back_No = 7) Then

            If (Kazu0 = 54) Then

                For i1 As Integer = 0 To 19
                    SetPtn4Teki1_1_YW_V2_Val1_0_0(Kazu0, i1)
                Next i1

                If (ch_Teki1_1_YW_V2_Val1_0_0_cnt(Kazu0) >= 76) Then
                    ch_Teki1_1_YW_V2_Val1_0_0_cnt(Kazu0) = 0
                End If


            End If

        End If

    End Sub
    ''' <summary>
    ''' Uses the same three tick bands as the other steering methods. With the 180, -5 and -1.2 that
    ''' row 54 passes, the heading is 180 degrees for three ticks, 80 after tick 23 and 80 - 377*1.2
    ''' = -372.4 after tick 400, then it restarts at 180.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_YW_V2_Val1_0_0(ie0 As Integer, ie1 As Integer, KakuDo0 As Integer, KakuDo1 As Double, KakuDo2 As Double)
        ch_Teki1_1_YW_V2_Val1_0_0_drt(ie0, ie1) += 1

        If (ch_Teki1_1_YW_V2_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_YW_V2_Val1_0_0_drt(ie0, ie1) <= 3) Then
            ch_Teki1_1_YW_V2_Val1_0_0_dr(ie0, ie1) = CDbl(KakuDo0) * PI / 180
        End If

        If (ch_Teki1_1_YW_V2_Val1_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_YW_V2_Val1_0_0_drt(ie0, ie1) <= 23) Then
            ch_Teki1_1_YW_V2_Val1_0_0_dr(ie0, ie1) += CDbl(KakuDo1) * PI / 180
        End If

        If (ch_Teki1_1_YW_V2_Val1_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_YW_V2_Val1_0_0_drt(ie0, ie1) <= 400) Then
            ch_Teki1_1_YW_V2_Val1_0_0_dr(ie0, ie1) += CDbl(KakuDo2) * PI / 180
        End If

        If (ch_Teki1_1_YW_V2_Val1_0_0_drt(ie0, ie1) >= 401) Then
            ch_Teki1_1_YW_V2_Val1_0_0_drt(ie0, ie1) = 0
        End If

    End Sub
    ''' <summary>
    ''' Follows the same per-frame pass as the other Move method, but only row 54 is steered. Its
    ''' halves turn as exact mirrors (180, -5, -1.2 against 0, 5, 1.2).
    ''' </summary>
    Private Sub MoveTeki1_1_YW_V2_Val1_0_0()

        For i As Integer = 0 To 64

            For j As Integer = 0 To 39

                If (ch_Teki1_1_YW_V2_Val1_0_0_active(i, j) = 1) Then

                    If (m_Back_No = 7) Then

                        If (i = 54) Then

                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val1_0_0(i, j, 180, -5, -1.2)
                            End If

                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val1_0_0(i, j, 0, 5, 1.2)
                            End If

                        End If


                    End If

                    ' Each step adds 14 times the cosine and sine of dr, because Put sets both
                    ' speeds to 14.
                    ch_Teki1_1_YW_V2_Val1_0_0_x(i, j) += ch_Teki1_1_YW_V2_Val1_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_YW_V2_Val1_0_0_dr(i, j))
                    ch_Teki1_1_YW_V2_Val1_0_0_y(i, j) += ch_Teki1_1_YW_V2_Val1_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_YW_V2_Val1_0_0_dr(i, j))

                    ' Parking clears active so Put can launch this slot again. The move to the
                    ' parked position happens before the hit test below runs.
                    If ch_Teki1_1_YW_V2_Val1_0_0_x(i, j) <= -330 + WG Or ch_Teki1_1_YW_V2_Val1_0_0_x(i, j) >= B270 + WG + 330 Or ch_Teki1_1_YW_V2_Val1_0_0_y(i, j) <= -60 Or ch_Teki1_1_YW_V2_Val1_0_0_y(i, j) >= B480 + 60 Then
                        ch_Teki1_1_YW_V2_Val1_0_0_x(i, j) = B270 + 2550
                        ch_Teki1_1_YW_V2_Val1_0_0_y(i, j) = (B480 - 10) / 2
                        ch_Teki1_1_YW_V2_Val1_0_0_dx(i, j) = 0
                        ch_Teki1_1_YW_V2_Val1_0_0_dy(i, j) = 0
                        ch_Teki1_1_YW_V2_Val1_0_0_active(i, j) = 0
                    End If

                    ' The hit test has the same inclusive box and gating as in the other Move
                    ' method.
                    If (ch_Teki1_1_YW_V2_Val1_0_0_x(i, j) > 0) Then

                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then

                            If (ch_Teki1_1_YW_V2_Val1_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_YW_V2_Val1_0_0_x(i, j) <= ch_Jiki1_1_Px + 50) Then

                                If (ch_Teki1_1_YW_V2_Val1_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_YW_V2_Val1_0_0_y(i, j) <= ch_Jiki1_1_Py + 70) Then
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
    ''' Draws only row 54's active slots, using the same rotate-about-position scheme, sprite region
    ''' and per-slot disposal as the other Draw method.
    ''' </summary>
    Private Sub DrawTeki1_1_YW_V2_Val1_0_0(CanvasWork As Bitmap)

        If (m_Back_No = 7) Then


            For i As Integer = 54 To 54

                For j As Integer = 0 To 39

                    If (ch_Teki1_1_YW_V2_Val1_0_0_active(i, j) = 1) Then

                        Dim fGraphics1 As Graphics
                        Dim tMatrix1 As Drawing2D.Matrix


                        tMatrix1 = New Drawing2D.Matrix
                        ' The rotation is the heading minus 90 degrees; a heading of 0 radians
                        ' rotates the sprite by -90 degrees.
                        tMatrix1.RotateAt(CInt(-90 + (ch_Teki1_1_YW_V2_Val1_0_0_dr(i, j) * 180 / PI)), New Point(ch_Teki1_1_YW_V2_Val1_0_0_x(i, j), ch_Teki1_1_YW_V2_Val1_0_0_y(i, j)))
                        fGraphics1 = Graphics.FromImage(CanvasWork)
                        fGraphics1.Transform = tMatrix1

                        fGraphics1.DrawImage(PicSt7_Fbs0_4_Val00.Image, New Rectangle(New Point(ch_Teki1_1_YW_V2_Val1_0_0_x(i, j) - 20, ch_Teki1_1_YW_V2_Val1_0_0_y(i, j) - 19), New Size(40, 38)), New Rectangle(New Point(0, 0), New Size(40, 38)), GraphicsUnit.Pixel)
                        fGraphics1.Dispose()
                        tMatrix1.Dispose()


                    End If

                Next j

            Next i


        End If


    End Sub


    ''' <summary>
    ''' Performs the same full reset as the Val1 group's Init, applied to the Val2 arrays.
    ''' </summary>
    Private Sub InitTeki1_1_YW_V2_Val2_0_0()

        For i As Integer = 0 To 64

            For j As Integer = 0 To 39

                ch_Teki1_1_YW_V2_Val2_0_0_x(i, j) = B270 + 2550
                ch_Teki1_1_YW_V2_Val2_0_0_y(i, j) = (B480 - 10) / 2
                ch_Teki1_1_YW_V2_Val2_0_0_dx(i, j) = 0
                ch_Teki1_1_YW_V2_Val2_0_0_dy(i, j) = 0
                ch_Teki1_1_YW_V2_Val2_0_0_dr(i, j) = 0
                ch_Teki1_1_YW_V2_Val2_0_0_drt(i, j) = 0
                ch_Teki1_1_YW_V2_Val2_0_0_acnt(i, j) = 0
                ch_Teki1_1_YW_V2_Val2_0_0_stf(i, j) = 0
                ch_Teki1_1_YW_V2_Val2_0_0_bonbon(i, j) = 0
                ch_Teki1_1_YW_V2_Val2_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_YW_V2_Val2_0_0_active(i, j) = 0

            Next j

            ch_Teki1_1_YW_V2_Val2_0_0_cnt(i) = 0

        Next i

    End Sub
    ''' <summary>
    ''' Uses the same launch geometry as the Val1 group. With the Rt1 values at 0, the left slot
    ''' starts 480 units to the left of its right partner and on the same y.
    ''' </summary>
    Private Sub PutTeki1_1_YW_V2_Val2_0_0(Kazu0 As Integer, Kazu1 As Integer)
        If (ch_Teki1_1_YW_V2_Val2_0_0_active(Kazu0, Kazu1) = 0) Then

            If (m_Back_No = 7) Then

                If (Kazu0 = 54) Then

                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 - 120 - 2.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.3 * ch_Teki1_1_Rt1_3(Kazu0) + 240 + 240 * Math.Cos((180 + 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                        ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 46 - 31 - 67 + 79 + 240 * Math.Sin((180 + 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    End If

                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 + 120 + 2.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.3 * ch_Teki1_1_Rt1_3(Kazu0) + 240 * Math.Cos((0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                        ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 46 - 31 - 67 + 79 + 240 * Math.Sin((0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    End If

                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ch_Teki1_1_YW_V2_Val2_0_0_dr(Kazu0, Kazu1) = (180 + 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If

                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_YW_V2_Val2_0_0_dr(Kazu0, Kazu1) = (0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If

                End If


            End If


            ' Both speeds are set to 14 whether or not the position branch above ran.
            If (Kazu1 >= 0 And Kazu1 <= 39) Then
                ch_Teki1_1_YW_V2_Val2_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_YW_V2_Val2_0_0_dy(Kazu0, Kazu1) = 14
            End If

            ' Clearing drt means the first steering call replaces the heading assigned above.
            ch_Teki1_1_YW_V2_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_YW_V2_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val2_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub
    ''' <summary>
    ''' Launches the pair i and 20 + i when the Val2 row counter equals 5*i.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_YW_V2_Val2_0_0(Kazu0 As Integer, i As Integer)
        If (ch_Teki1_1_YW_V2_Val2_0_0_cnt(Kazu0) = (5 * i)) Then
            PutTeki1_1_YW_V2_Val2_0_0(Kazu0, i)
            PutTeki1_1_YW_V2_Val2_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Launches the pair i and 20 + i when the Val2 row counter equals 4*i.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_YW_V2_Val2_0_0(Kazu0 As Integer, i As Integer)
        If (ch_Teki1_1_YW_V2_Val2_0_0_cnt(Kazu0) = (4 * i)) Then
            PutTeki1_1_YW_V2_Val2_0_0(Kazu0, i)
            PutTeki1_1_YW_V2_Val2_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Follows the same 76-call cycle as the Val1 group, and again only row 54 launches.
    ''' </summary>
    Private Sub SetTeki1_1_YW_V2_Val2_0_0(Kazu0 As Integer)


        ch_Teki1_1_YW_V2_Val2_0_0_cnt(Kazu0) += 1

        If (m_Back_No = 7) Then

            If (Kazu0 = 54) Then

                For i1 As Integer = 0 To 19
                    SetPtn4Teki1_1_YW_V2_Val2_0_0(Kazu0, i1)
                Next i1

                If (ch_Teki1_1_YW_V2_Val2_0_0_cnt(Kazu0) >= 76) Then
                    ch_Teki1_1_YW_V2_Val2_0_0_cnt(Kazu0) = 0
                End If


            End If

        End If

    End Sub
    ''' <summary>
    ''' Steers a Val2 slot through the same three tick bands as the other steering methods, with the
    ''' angles supplied by the caller.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(ie0 As Integer, ie1 As Integer, KakuDo0 As Integer, KakuDo1 As Double, KakuDo2 As Double)
        ch_Teki1_1_YW_V2_Val2_0_0_drt(ie0, ie1) += 1

        If (ch_Teki1_1_YW_V2_Val2_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_YW_V2_Val2_0_0_drt(ie0, ie1) <= 3) Then
            ch_Teki1_1_YW_V2_Val2_0_0_dr(ie0, ie1) = CDbl(KakuDo0) * PI / 180
        End If

        If (ch_Teki1_1_YW_V2_Val2_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_YW_V2_Val2_0_0_drt(ie0, ie1) <= 23) Then
            ch_Teki1_1_YW_V2_Val2_0_0_dr(ie0, ie1) += CDbl(KakuDo1) * PI / 180
        End If

        If (ch_Teki1_1_YW_V2_Val2_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_YW_V2_Val2_0_0_drt(ie0, ie1) <= 400) Then
            ch_Teki1_1_YW_V2_Val2_0_0_dr(ie0, ie1) += CDbl(KakuDo2) * PI / 180
        End If

        If (ch_Teki1_1_YW_V2_Val2_0_0_drt(ie0, ie1) >= 401) Then
            ch_Teki1_1_YW_V2_Val2_0_0_drt(ie0, ie1) = 0
        End If

    End Sub

End Class
