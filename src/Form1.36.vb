' Sets up rings of 36 moving objects for a given owner index, starting one slot every second call,
' each at an offset from the owner's position and each with a heading 10° from its neighbour.
' SetTeki1_1_V36_Val0_0_0 is the entry point: it advances a per-owner counter cnt and offers every
' slot to Put_Ptn_Teki1_1_V36_Val0_0_0. That method passes the one slot whose turn matches the
' counter to PutTeki1_1_V36_Val0_0_0 and then to PutTeki1_1_V36_Val0_0_1. PutTeki1_1_V36_Val0_0_0
' fills the slot's x, y, dr, dx and dy and zeroes its counters, but only while the slot's active
' flag is 0. Which owners take part, and how their start point is computed, both depend on the
' form-level m_Back_No (1–7) and on Kazu0. The two methods must agree on that owner set, because
' an owner with no branch would be flagged active with x, y and dr left as they were.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "テンプレートテンプレート"
#End Region


#Region "テンプレートテンプレートテンプレート"

#End Region


#Region "テンプレートのテンプレート"

    ''' <summary>
    ''' Initializes slot Kazu1 of owner Kazu0 once. Nothing happens while the slot's active flag is
    ''' non-zero, and the flag is set to 1 at the end, so calls for the same slot do nothing until
    ''' the flag is 0 again.
    ''' </summary>
    Private Sub PutTeki1_1_V36_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)


        '出現時の初期設定
        If ch_Teki1_1_V36_Val0_0_0_active(Kazu0, Kazu1) = 0 Then


#Region "背景番号"
            ' On background 1 only owner 54 takes part.
            If m_Back_No = 1 Then
                If Kazu0 = 54 Then
                    ' The start point lies on a circle of radius 140 around (Px+15, Py+15) at 90 +
                    ' Mr1_1 degrees, converted to radians for Math.Cos and Math.Sin. Example: with
                    ' Mr1_1 = 0, cos 90° = 0 and sin 90° = 1, so x = Px + 15 and y = Py + 155.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 140 * Math.Cos(((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 140 * Math.Sin(((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ' The heading in radians is 270° minus 10° per slot, plus π. Slot 0 gives
                    ' 5π/2, the same direction as π/2, and slot 9 gives 2π. The 36 slots cover a
                    ' full turn in 10° steps, with the angle falling as the slot number rises. The
                    ' other circle branches of backgrounds 2–6 repeat this formula.
                    ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10) + Math.PI
                End If

            End If
            ' Backgrounds 2 and 4 place the start point at 270 + Mr1_1 degrees, the opposite side
            ' of the circle from backgrounds 1, 3, 5 and 6. Only the radius differs per owner and
            ' background.
            If m_Back_No = 2 Then
                If Kazu0 = 40 Or Kazu0 = 41 Then
                    ' Example: with Mr1_1 = 0, sin 270° = −1, so owners 40 and 41 start at (Px +
                    ' 15, Py − 43).
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 58 * Math.Cos(((270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 58 * Math.Sin(((270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10) + Math.PI
                End If
                ' Owner 54 uses the same angle as owners 40 and 41, but with radius 82 instead of
                ' 58.
                If Kazu0 = 54 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 82 * Math.Cos(((270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 82 * Math.Sin(((270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10) + Math.PI
                End If
            End If
            ' Background 3 uses 90 + Mr1_1 degrees, with radius 67 for owners 40 and 41 and radius
            ' 140 for owner 54.
            If m_Back_No = 3 Then
                If Kazu0 = 40 Or Kazu0 = 41 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 67 * Math.Cos(((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 67 * Math.Sin(((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10) + Math.PI
                End If
                If Kazu0 = 54 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 140 * Math.Cos(((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 140 * Math.Sin(((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10) + Math.PI
                End If
            End If
            ' Background 4 uses 270 + Mr1_1 degrees, with radius 50 for owners 40 and 41 and
            ' radius 140 for owner 54.
            If m_Back_No = 4 Then
                If Kazu0 = 40 Or Kazu0 = 41 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 50 * Math.Cos(((270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 50 * Math.Sin(((270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10) + Math.PI
                End If
                If Kazu0 = 54 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 140 * Math.Cos(((270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 140 * Math.Sin(((270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10) + Math.PI
                End If
            End If
            ' Background 5 uses 90 + Mr1_1 degrees, with radius 50 for owners 40 and 41 and radius
            ' 85 for owner 54.
            If m_Back_No = 5 Then
                If Kazu0 = 40 Or Kazu0 = 41 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 50 * Math.Cos(((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 50 * Math.Sin(((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10) + Math.PI
                End If
                If Kazu0 = 54 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 85 * Math.Cos(((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 85 * Math.Sin(((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10) + Math.PI
                End If
            End If
            ' Background 6 has branches for owners 21–29, 30–33, 34, 35–36, 37, 40–41 and 54.
            ' These ranges do not overlap, so each owner that SetTeki1_1_V36_Val0_0_0 passes on
            ' this background takes exactly one branch.
            If m_Back_No = 6 Then
                If Kazu0 >= 21 And Kazu0 <= 29 Then
                    ' The radius is 30 around (Px+15, Py+15). The argument is 180 as it stands,
                    ' added to 1.5·Rt1_10 degrees converted to radians, so the point moves around
                    ' the circle as Rt1_10 changes.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 30 * Math.Cos(180 + (1.5 * ch_Teki1_1_Rt1_10(Kazu0) * Math.PI) / 180)

                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 30 * Math.Sin(180 + (1.5 * ch_Teki1_1_Rt1_10(Kazu0) * Math.PI) / 180)

                    ' The heading adds the same 1.5·Rt1_10 degrees to the 10°-per-slot fan and has
                    ' no extra π, so the whole fan turns along with Rt1_10. The 0–35 guard matches
                    ' the slot range that SetTeki1_1_V36_Val0_0_0 loops over, so from that caller
                    ' the heading is always written.
                    If Kazu1 >= 0 And Kazu1 <= 35 Then
                        ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10) + (1.5 * ch_Teki1_1_Rt1_10(Kazu0) * Math.PI) / 180
                    End If
                End If
                ' Owners 30–33 share one start point that moves left as Rt1_2, Rt1_3 and Rt1_4
                ' grow. The y constants sum to Py + 75.
                If Kazu0 >= 30 And Kazu0 <= 33 Then
                    ' Example: when Rt1_2, Rt1_3 and Rt1_4 are all 0, x = Px − 45.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 30 - (0.5 * ch_Teki1_1_Rt1_2(Kazu0)) - 7.9 * ch_Teki1_1_Rt1_3(Kazu0) - 7.5 * ch_Teki1_1_Rt1_4(Kazu0)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 125 + 43 + 54 + 103
                    If Kazu0 = 30 Or Kazu0 = 33 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ' Owners 30, 32 and 33 fan with the angle falling per slot. None of
                            ' the branches for owners 30–37 add π.
                            ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10)
                        End If
                    End If
                    ' Owner 31 adds 10° per slot instead of subtracting it, so its fan turns the
                    ' opposite way from owners 30, 32 and 33.
                    If Kazu0 = 31 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 + (10 * Kazu1) * Math.PI / (18 * 10)
                        End If
                    End If
                    If Kazu0 = 32 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10)
                        End If
                    End If
                End If
                ' Owner 34 starts at x = Px − 155 − 3·Rt1_2 and y = Py + 49.
                If Kazu0 = 34 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 70 - 85 - 3 * ch_Teki1_1_Rt1_2(Kazu0)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 100 + 19 + 182
                    If Kazu1 >= 0 And Kazu1 <= 35 Then
                        ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10)
                    End If
                End If

                ' Owners 35 and 36 share x = Px − 33 − 2.1·Rt1_2 and y = Py + 89. Owner 35 adds
                ' 10° per slot and owner 36 subtracts it, so their fans turn in opposite
                ' directions from the same point.
                If Kazu0 = 35 Or Kazu0 = 36 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 9 - 24 - 2.1 * ch_Teki1_1_Rt1_2(Kazu0)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 84 + 63 + 110

                    If Kazu0 = 35 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 + (10 * Kazu1) * Math.PI / (18 * 10)
                        End If
                    End If
                    If Kazu0 = 36 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10)
                        End If
                    End If
                End If
                ' Owner 37 starts at a fixed offset from its owner: x = Px − 74 and y = Py + 70.
                If Kazu0 = 37 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 89
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 134 + 99 + 105
                    If Kazu1 >= 0 And Kazu1 <= 35 Then
                        ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10)
                    End If
                End If

                ' On background 6, owners 40, 41 and 54 use the circle pattern at 90 + Mr1_1
                ' degrees, with radius 65 for owners 40 and 41 and radius 95 for owner 54.
                If Kazu0 = 40 Or Kazu0 = 41 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 65 * Math.Cos(((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 65 * Math.Sin(((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10) + Math.PI
                End If
                If Kazu0 = 54 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 95 * Math.Cos(((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 95 * Math.Sin(((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10) + Math.PI
                End If
            End If
            ' Background 7 covers owners 0–21, 25 and 26, the same set that
            ' SetTeki1_1_V36_Val0_0_0 accepts for this background.
            If m_Back_No = 7 Then
                ' Owners 0–7 reuse the rotating radius-30 pattern of background 6, with its
                ' heading that turns along with Rt1_10.
                If Kazu0 >= 0 And Kazu0 <= 7 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 30 * Math.Cos(180 + (1.5 * ch_Teki1_1_Rt1_10(Kazu0) * Math.PI) / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 30 * Math.Sin(180 + (1.5 * ch_Teki1_1_Rt1_10(Kazu0) * Math.PI) / 180)
                    If Kazu1 >= 0 And Kazu1 <= 35 Then
                        ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10) + (1.5 * ch_Teki1_1_Rt1_10(Kazu0) * Math.PI) / 180
                    End If
                End If

                ' Owners 8–11 all start at x = Px − 48 and y = Py + 174. Owners 8, 9 and 11 fan
                ' with the angle falling per slot.
                If Kazu0 = 8 Or Kazu0 = 9 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 63
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 38 + 215
                    If Kazu0 = 8 Or Kazu0 = 9 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10)
                        End If

                    End If
                End If
                If Kazu0 = 10 Or Kazu0 = 11 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 63
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 38 + 215
                    ' Owner 10 adds 10° per slot, so it turns opposite to owner 11 from the same
                    ' start point.
                    If Kazu0 = 10 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 + (10 * Kazu1) * Math.PI / (18 * 10)
                        End If

                    End If
                    If Kazu0 = 11 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10)
                        End If

                    End If
                End If
                ' Owners 12 and 13 start at x = Px − 60 and y = Py + 171, both with the falling
                ' fan.
                If Kazu0 = 12 Or Kazu0 = 13 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 75
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 64 + 186
                    If Kazu0 = 12 Or Kazu0 = 13 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10)
                        End If
                    End If
                End If

                ' Owners 14 and 15 share x = Px − 70 − 0.3·Rt1_2 but differ in y: Py + 77 for
                ' owner 14 and Py − 47 for owner 15. Owner 14's angle rises per slot and owner
                ' 15's falls.
                If Kazu0 = 14 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 36 - 51 - 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 17
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 82 + 74
                    If Kazu0 = 14 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 + (10 * Kazu1) * Math.PI / (18 * 10)
                        End If
                    End If
                End If
                If Kazu0 = 15 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 36 - 51 - 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 17
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 - 42 + 74
                    If Kazu0 = 15 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10)
                        End If
                    End If
                End If

                ' Owners 16–18 share x = Px − 103 − 0.9·Rt1_2 and y = Py + 96. Only owner 17 adds
                ' 10° per slot.
                If Kazu0 = 16 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 44 - 59 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 + 54 + 94
                    If Kazu0 = 16 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10)
                        End If
                    End If
                End If
                If Kazu0 = 17 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 44 - 59 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 + 54 + 94
                    If Kazu0 = 17 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 + (10 * Kazu1) * Math.PI / (18 * 10)
                        End If
                    End If
                End If

                If Kazu0 = 18 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 44 - 59 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 + 54 + 94
                    If Kazu0 = 18 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10)
                        End If
                    End If
                End If
                ' Owners 19–21 share x = Px − 150 − 1.7·Rt1_2 and y = Py + 81 − 10·Rt1_4. Owner 20
                ' is the one whose fan turns the other way.
                If Kazu0 = 19 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 - 109 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 53
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 85
                    If Kazu0 = 19 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10)
                        End If
                    End If
                End If
                If Kazu0 = 20 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 - 109 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 53
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 85
                    If Kazu0 = 20 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 + (10 * Kazu1) * Math.PI / (18 * 10)
                        End If
                    End If
                End If
                If Kazu0 = 21 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 - 109 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 53
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 85
                    If Kazu0 = 21 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10)
                        End If
                    End If
                End If
                ' Owners 25 and 26 start at x = Px − 121 − 1.7·Rt1_2 and y = Py + 115 − 10·Rt1_4,
                ' both with the falling fan. Owners 22–24 have no branch here, and
                ' SetTeki1_1_V36_Val0_0_0 does not pass them on background 7.
                If Kazu0 = 25 Or Kazu0 = 26 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 - 109 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 109 - 27
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 119
                    If Kazu0 = 25 Or Kazu0 = 26 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then
                            ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 90) * Math.PI) / 180 - (10 * Kazu1) * Math.PI / (18 * 10)
                        End If
                    End If
                End If

            End If

#End Region


#Region "テンプレートのテンプレートテンプレート"

            ' The rest of the setup runs for every background and owner. dx and dy start at 15 for
            ' slots 0–35.
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ch_Teki1_1_V36_Val0_0_0_dx(Kazu0, Kazu1) = 15
                ch_Teki1_1_V36_Val0_0_0_dy(Kazu0, Kazu1) = 15
            End If

            ' drt, acnt, bonbon and bonbon_cnt start at 0, so a slot whose flag has dropped back
            ' to 0 starts again with no counts left from its previous run.
            ch_Teki1_1_V36_Val0_0_0_drt(Kazu0, Kazu1) = 0

            ch_Teki1_1_V36_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0


#End Region


            ' Setting the flag last marks the slot as in use, so later calls for this slot skip
            ' everything above until its flag is 0 again.
            ch_Teki1_1_V36_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub


    ''' <summary>
    ''' Starts slot ie1 of owner Kazu0 only on the count where that slot is due. Slot n fires when
    ''' cnt equals 2 + 2n: slot 0 at 2, slot 1 at 4, slot 35 at 72. PutTeki1_1_V36_Val0_0_0 and then
    ''' PutTeki1_1_V36_Val0_0_1 receive the same pair.
    ''' </summary>
    Private Sub Put_Ptn_Teki1_1_V36_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 2 + (ie1 * 2) Then
            PutTeki1_1_V36_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V36_Val0_0_1(Kazu0, ie1)
        End If
    End Sub


    ''' <summary>
    ''' Driver for one owner per call. On each background it accepts only a fixed set of owner
    ''' indices, advances that owner's counter, offers all 36 slots to Put_Ptn_Teki1_1_V36_Val0_0_0,
    ''' and then wraps the counter. Owners not listed for the current background leave their counter
    ''' untouched.
    ''' </summary>
    Private Sub SetTeki1_1_V36_Val0_0_0(ByVal Kazu0 As Integer)

        ' This loop variable serves backgrounds 1 and 3; the other blocks declare their own.
        Dim i1 As Integer

        '背景番号
        If m_Back_No = 1 Then
            If Kazu0 = 54 Then

                ' The counter rises before the slot loop, so the call right after a reset sees 1,
                ' which matches no slot, and the first slot starts on the second call.
                ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) += 1
                For i1 = 0 To 35
                    Put_Ptn_Teki1_1_V36_Val0_0_0(Kazu0, i1)
                Next i1
                ' The wrap test comes after the loop so that count 72 still starts slot 35 before
                ' the counter returns to 0. Example: calls 1–72 give counts 1–72, slots start on
                ' counts 2, 4, …, 72, and call 73 gives count 1 again, so one cycle takes 72
                ' calls.
                If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 71 + 1 Then
                    ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 2 Then
            ' Backgrounds 2–5 accept owners 40, 41 and 54, which matches the branches in
            ' PutTeki1_1_V36_Val0_0_0 for those backgrounds.
            If Kazu0 = 40 Or Kazu0 = 41 Or Kazu0 = 54 Then
                Dim i2 As Integer
                ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) += 1
                For i2 = 0 To 35
                    Put_Ptn_Teki1_1_V36_Val0_0_0(Kazu0, i2)
                Next i2
                If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 71 + 1 Then
                    ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If
        End If
        If m_Back_No = 3 Then
            If Kazu0 = 40 Or Kazu0 = 41 Or Kazu0 = 54 Then
                ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) += 1
                For i1 = 0 To 35
                    Put_Ptn_Teki1_1_V36_Val0_0_0(Kazu0, i1)
                Next i1
                If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 71 + 1 Then
                    ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 4 Then
            If Kazu0 = 40 Or Kazu0 = 41 Or Kazu0 = 54 Then

                Dim i2 As Integer
                ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) += 1
                For i2 = 0 To 35
                    Put_Ptn_Teki1_1_V36_Val0_0_0(Kazu0, i2)
                Next i2
                If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 71 + 1 Then
                    ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If

        End If
        If m_Back_No = 5 Then
            If Kazu0 = 40 Or Kazu0 = 41 Or Kazu0 = 54 Then
                Dim i2 As Integer
                ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) += 1
                For i2 = 0 To 35
                    Put_Ptn_Teki1_1_V36_Val0_0_0(Kazu0, i2)
                Next i2
                If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 71 + 1 Then
                    ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 6 Then
            ' In VB, And binds tighter than Or, so this test reads (21 ≤ Kazu0 ≤ 37) Or Kazu0 = 40
            ' Or Kazu0 = 41 Or Kazu0 = 54.
            If Kazu0 >= 21 And Kazu0 <= 37 Or Kazu0 = 40 Or Kazu0 = 41 Or Kazu0 = 54 Then
                Dim i3 As Integer
                ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) += 1
                For i3 = 0 To 35
                    Put_Ptn_Teki1_1_V36_Val0_0_0(Kazu0, i3)
                Next i3
                If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 71 + 1 Then
                    ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If

        End If
        If m_Back_No = 7 Then
            ' The same precedence applies here: the test accepts owners 0–21, or 25, or 26.
            If Kazu0 >= 0 And Kazu0 <= 21 Or Kazu0 = 25 Or Kazu0 = 26 Then
                Dim i4 As Integer
                ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) += 1
                For i4 = 0 To 35
                    Put_Ptn_Teki1_1_V36_Val0_0_0(Kazu0, i4)
                Next i4
                If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 71 + 1 Then
                    ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If
        End If
    End Sub
#End Region


End Class
