' Per-frame update for 56 slots (indices 0 to 55) held in parallel ch_Teki1_1_ arrays, one routine
' for background 6 and one for background 7. Each routine does nothing unless m_Back_No equals its
' number. Otherwise it visits every active slot and advances a 20-step oscillating counter. It
' then moves the slot by a rule chosen from its index, deactivates it once it leaves a wide
' bounding area, and tests it against the box anchored at ch_Jiki1_1_Px/Py. A hit sets a flag on
' both the slot and ch_Jiki1_1_BonBon, and neither routine ever clears these flags.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	

	''' <summary>
	''' Left edge of the 50-wide hit box. A slot's test point counts as inside when its x lies from
	''' this value to this value + 50, both ends inclusive.
	''' </summary>
	Dim ch_Jiki1_1_Px%
	''' <summary>
	''' Top reference of the hit box. The tested y range runs from this value + 20 to + 80
	''' inclusive, so the first 20 units below it never register a hit.
	''' </summary>
	Dim ch_Jiki1_1_Py%
	''' <summary>
	''' Set to 1 by either routine when any active slot's test point falls in the box. Nothing here
	''' resets it to 0, and several hits in one call still leave it at 1.
	''' </summary>
	Dim ch_Jiki1_1_BonBon%

    ''' <summary>
    ''' Moves every active slot for background 6. Slots 0–20 sway on an arc, 21–37 fall straight,
    ''' and 40, 41 and 54 sway and then circle. Slots 38, 39, 42–53 and 55 are not moved here but
    ''' still get the counter, bounds and hit checks.
    ''' </summary>
    Private Sub MoveTeki1_1_St6()
        If m_Back_No = 6 Then
            Dim TBS%
            For TBS = 0 To 55
                If ch_Teki1_1_Active(TBS) = 1 Then
                    ' BkfCt steps 1..20 and wraps to 0, driving BkfCnt up on steps 1–10 and down
                    ' on 11–20. From BkfCt = 0, twenty calls raise BkfCnt by 10 and then lower it
                    ' by 10, so it oscillates with period 20 and no net drift. A negative BkfCt
                    ' matches none of these tests and stays where it is.
                    If ch_Teki1_1_BkfCt1_1(TBS) >= 0 And ch_Teki1_1_BkfCt1_1(TBS) <= 20 Then
                        ch_Teki1_1_BkfCt1_1(TBS) += 1
                    End If
                    If ch_Teki1_1_BkfCt1_1(TBS) >= 1 And ch_Teki1_1_BkfCt1_1(TBS) <= 10 Then
                        ch_Teki1_1_BkfCnt1_1(TBS) += 1
                    End If
                    If ch_Teki1_1_BkfCt1_1(TBS) >= 11 And ch_Teki1_1_BkfCt1_1(TBS) <= 20 Then
                        ch_Teki1_1_BkfCnt1_1(TBS) -= 1
                    End If
                    If ch_Teki1_1_BkfCt1_1(TBS) >= 20 Then ch_Teki1_1_BkfCt1_1(TBS) = 0

                    If TBS >= 0 And TBS <= 20 Then
                        ' Mrt counts 1..120 and wraps to 0 on reaching 120. Steps 1–60 turn the
                        ' heading Mr by +3 degrees each (+180) and steps 61–120 turn it back
                        ' (-180), so the slot sways through a half turn and returns to its heading
                        ' every 120 calls.
                        If ch_Teki1_1_Mrt1_1(TBS) >= 0 And ch_Teki1_1_Mrt1_1(TBS) <= 120 Then
                            ch_Teki1_1_Mrt1_1(TBS) += 1
                        End If

                        If ch_Teki1_1_Mrt1_1(TBS) >= 1 And ch_Teki1_1_Mrt1_1(TBS) <= 30 Then
                            ch_Teki1_1_Mr1_1(TBS) += 3
                        End If
                        If ch_Teki1_1_Mrt1_1(TBS) >= 31 And ch_Teki1_1_Mrt1_1(TBS) <= 60 Then
                            ch_Teki1_1_Mr1_1(TBS) += 3
                        End If
                        If ch_Teki1_1_Mrt1_1(TBS) >= 61 And ch_Teki1_1_Mrt1_1(TBS) <= 90 Then
                            ch_Teki1_1_Mr1_1(TBS) -= 3
                        End If
                        If ch_Teki1_1_Mrt1_1(TBS) >= 91 And ch_Teki1_1_Mrt1_1(TBS) <= 120 Then
                            ch_Teki1_1_Mr1_1(TBS) -= 3
                        End If
                        If ch_Teki1_1_Mrt1_1(TBS) >= 121 And ch_Teki1_1_Mrt1_1(TBS) <= 240 Then
                            ch_Teki1_1_Mr1_1(TBS) += 3
                        End If

                        If ch_Teki1_1_Mrt1_1(TBS) >= 120 Then ch_Teki1_1_Mrt1_1(TBS) = 0

                        ' Both displacement components use Dy: x moves by Dy/2·cos(Mr) and y by
                        ' Dy·1.54·sin(Mr), giving an elliptical step. For example, Dy = 4 at Mr =
                        ' 90 moves about 0 in x and about 6.16 in y.
                        ch_Teki1_1_Px(TBS) += ch_Teki1_1_Dy(TBS) / 2 * Cos(0 + ch_Teki1_1_Mr1_1(TBS) * PI / 180)
                        ch_Teki1_1_Py(TBS) += ch_Teki1_1_Dy(TBS) * 1.54 * Sin(0 + ch_Teki1_1_Mr1_1(TBS) * PI / 180)
                    End If

                    If TBS >= 21 And TBS <= 37 Then
                        ' Cos(PI / 2) is effectively zero and Sin(PI / 2) is 1, so these slots
                        ' keep their x and move straight by Dy each call.
                        ch_Teki1_1_Px(TBS) += ch_Teki1_1_Dx(TBS) * Cos(PI / 2)
                        ch_Teki1_1_Py(TBS) += ch_Teki1_1_Dy(TBS) * Sin(PI / 2)
                    End If

                    If TBS = 40 Or TBS = 41 Or TBS = 54 Then

                        If m_Back_No = 6 Then
                            ' After the first 120 calls Mrt holds at 121, because the increment
                            ' needs a value of at most 120 and the wrap at 241 is not met. Calls
                            ' 1–60 add 3 to Mr and 61–120 subtract 3. From call 121 on, Mr grows
                            ' by 3 every call, a full circle each 120 calls.
                            If ch_Teki1_1_Mrt1_1(TBS) >= 0 And ch_Teki1_1_Mrt1_1(TBS) <= 120 Then
                                ch_Teki1_1_Mrt1_1(TBS) += 1
                            End If

                            If ch_Teki1_1_Mrt1_1(TBS) >= 1 And ch_Teki1_1_Mrt1_1(TBS) <= 30 Then
                                ch_Teki1_1_Mr1_1(TBS) += 3
                            End If
                            If ch_Teki1_1_Mrt1_1(TBS) >= 31 And ch_Teki1_1_Mrt1_1(TBS) <= 60 Then
                                ch_Teki1_1_Mr1_1(TBS) += 3
                            End If
                            If ch_Teki1_1_Mrt1_1(TBS) >= 61 And ch_Teki1_1_Mrt1_1(TBS) <= 90 Then
                                ch_Teki1_1_Mr1_1(TBS) -= 3
                            End If
                            If ch_Teki1_1_Mrt1_1(TBS) >= 91 And ch_Teki1_1_Mrt1_1(TBS) <= 120 Then
                                ch_Teki1_1_Mr1_1(TBS) -= 3
                            End If
                            If ch_Teki1_1_Mrt1_1(TBS) >= 121 And ch_Teki1_1_Mrt1_1(TBS) <= 240 Then
                                ch_Teki1_1_Mr1_1(TBS) += 3
                            End If

                            If ch_Teki1_1_Mrt1_1(TBS) >= 241 Then ch_Teki1_1_Mrt1_1(TBS) = 0

                            ch_Teki1_1_Px(TBS) += ch_Teki1_1_Dy(TBS) / 2 * Cos(0 + ch_Teki1_1_Mr1_1(TBS) * PI / 180)
                            ch_Teki1_1_Py(TBS) += ch_Teki1_1_Dy(TBS) * 1.54 * Sin(0 + ch_Teki1_1_Mr1_1(TBS) * PI / 180)
                        End If
                    End If

                    ' Once a slot passes -730 or WG*2 + B270 + 700 in x, or -2600 or B480 + 600 in
                    ' y (limits inclusive), it is parked at ((B270 - 30)/2, Er6550) and marked
                    ' inactive. The hit test below still runs on the parked position during this
                    ' same call.
                    If ch_Teki1_1_Px(TBS) <= -730 Or ch_Teki1_1_Px(TBS) >= WG * 2 + B270 + 700 Or ch_Teki1_1_Py(TBS) <= -2600 Or ch_Teki1_1_Py(TBS) >= B480 + 600 Then
                        ch_Teki1_1_Px(TBS) = (B270 - 30) / 2
                        ch_Teki1_1_Py(TBS) = Er6550
                        ch_Teki1_1_Active(TBS) = 0
                    End If

                    ' The test point sits 15 units in from the slot's Px/Py in each axis. VB's And
                    ' evaluates all four comparisons before combining them.
                    If ch_Teki1_1_Px(TBS) + 15 <= ch_Jiki1_1_Px + 50 And ch_Teki1_1_Px(TBS) + 15 >= ch_Jiki1_1_Px And ch_Teki1_1_Py(TBS) + 15 <= ch_Jiki1_1_Py + 80 And ch_Teki1_1_Py(TBS) + 15 >= ch_Jiki1_1_Py + 20 Then
                        ch_Teki1_1_BonBon(TBS) = 1
                        ch_Jiki1_1_BonBon = 1
                    End If

                End If
            Next TBS
        End If
    End Sub
    ''' <summary>
    ''' Same frame routine for background 7, with a different mapping of slot indices to movement
    ''' rules. Slots 0–9, 12, 13, 16, 19 and 20 sweep, 10/14/17 and 11/15/18 curve as mirror groups,
    ''' 21, 25 and 26 fall straight, and 40, 41 and 54 sway then circle. All other slots are only
    ''' counted, bounds-checked and hit-tested.
    ''' </summary>
    Private Sub MoveTeki1_1_St7()
        If m_Back_No = 7 Then
            Dim TBS%
            For TBS = 0 To 55
                If ch_Teki1_1_Active(TBS) = 1 Then
                    If ch_Teki1_1_BkfCt1_1(TBS) >= 0 And ch_Teki1_1_BkfCt1_1(TBS) <= 20 Then
                        ch_Teki1_1_BkfCt1_1(TBS) += 1
                    End If
                    If ch_Teki1_1_BkfCt1_1(TBS) >= 1 And ch_Teki1_1_BkfCt1_1(TBS) <= 10 Then
                        ch_Teki1_1_BkfCnt1_1(TBS) += 1
                    End If
                    If ch_Teki1_1_BkfCt1_1(TBS) >= 11 And ch_Teki1_1_BkfCt1_1(TBS) <= 20 Then
                        ch_Teki1_1_BkfCnt1_1(TBS) -= 1
                    End If
                    If ch_Teki1_1_BkfCt1_1(TBS) >= 20 Then ch_Teki1_1_BkfCt1_1(TBS) = 0

                    ' And binds tighter than Or, so this reads as TBS from 0 to 9 inclusive, or
                    ' TBS equal to one of the listed indices.
                    If TBS >= 0 And TBS <= 9 Or TBS = 12 Or TBS = 13 Or TBS = 16 Or TBS = 19 Or TBS = 20 Then
                        ' Here Mrt runs to 240 before wrapping, so the range from 121 to 240 also
                        ' fires. The heading changes by +180 over steps 1–60, -180 over 61–120 and
                        ' +360 over 121–240. That is a net full turn per 240-call cycle, so the
                        ' heading repeats each cycle.
                        If ch_Teki1_1_Mrt1_1(TBS) >= 0 And ch_Teki1_1_Mrt1_1(TBS) <= 240 Then
                            ch_Teki1_1_Mrt1_1(TBS) += 1
                        End If

                        If ch_Teki1_1_Mrt1_1(TBS) >= 1 And ch_Teki1_1_Mrt1_1(TBS) <= 30 Then
                            ch_Teki1_1_Mr1_1(TBS) += 3
                        End If
                        If ch_Teki1_1_Mrt1_1(TBS) >= 31 And ch_Teki1_1_Mrt1_1(TBS) <= 60 Then
                            ch_Teki1_1_Mr1_1(TBS) += 3
                        End If
                        If ch_Teki1_1_Mrt1_1(TBS) >= 61 And ch_Teki1_1_Mrt1_1(TBS) <= 90 Then
                            ch_Teki1_1_Mr1_1(TBS) -= 3
                        End If
                        If ch_Teki1_1_Mrt1_1(TBS) >= 91 And ch_Teki1_1_Mrt1_1(TBS) <= 120 Then
                            ch_Teki1_1_Mr1_1(TBS) -= 3
                        End If
                        If ch_Teki1_1_Mrt1_1(TBS) >= 121 And ch_Teki1_1_Mrt1_1(TBS) <= 240 Then
                            ch_Teki1_1_Mr1_1(TBS) += 3
                        End If

                        If ch_Teki1_1_Mrt1_1(TBS) >= 240 Then ch_Teki1_1_Mrt1_1(TBS) = 0

                        ch_Teki1_1_Px(TBS) += ch_Teki1_1_Dy(TBS) / 2 * Cos(0 + ch_Teki1_1_Mr1_1(TBS) * PI / 180)
                        ch_Teki1_1_Py(TBS) += ch_Teki1_1_Dy(TBS) * 1.54 * Sin(0 + ch_Teki1_1_Mr1_1(TBS) * PI / 180)
                    End If

                    If TBS = 10 Or TBS = 14 Or TBS = 17 Then

                        If m_Back_No >= 1 Then
                            ' Mrt stops at 121 since the wrap at 320 is not met, so this turn
                            ' plays out once. Mr changes by +2 for 60 calls (+120), +4 for 30
                            ' calls (+120) and +1 for 30 calls (+30), 270 degrees in all, after
                            ' which it stays fixed. Starting from Mr = 0, the slot ends heading at
                            ' 270 degrees and steps Dx ≈ 0, Dy = -4 per call.
                            If ch_Teki1_1_Mrt1_1(TBS) >= 0 And ch_Teki1_1_Mrt1_1(TBS) <= 120 Then
                                ch_Teki1_1_Mrt1_1(TBS) += 1
                            End If

                            If ch_Teki1_1_Mrt1_1(TBS) >= 1 And ch_Teki1_1_Mrt1_1(TBS) <= 30 Then
                                ch_Teki1_1_Mr1_1(TBS) += 2
                            End If
                            If ch_Teki1_1_Mrt1_1(TBS) >= 31 And ch_Teki1_1_Mrt1_1(TBS) <= 60 Then
                                ch_Teki1_1_Mr1_1(TBS) += 2
                            End If
                            If ch_Teki1_1_Mrt1_1(TBS) >= 61 And ch_Teki1_1_Mrt1_1(TBS) <= 90 Then
                                ch_Teki1_1_Mr1_1(TBS) += 4
                                ch_Teki1_1_Dy(TBS) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(TBS) >= 91 And ch_Teki1_1_Mrt1_1(TBS) <= 120 Then
                                ch_Teki1_1_Mr1_1(TBS) += 1
                                ch_Teki1_1_Dy(TBS) += 1
                            End If


                            If ch_Teki1_1_Mrt1_1(TBS) >= 320 Then ch_Teki1_1_Mrt1_1(TBS) = 0

                            ' Velocity is rebuilt from Mr on every call with an amplitude of 12
                            ' horizontally and 4 vertically, so the step size depends only on the
                            ' heading.
                            ch_Teki1_1_Dx(TBS) = 12 * Cos(0 + ch_Teki1_1_Mr1_1(TBS) * PI / 180)
                            ch_Teki1_1_Dy(TBS) = 4 * Sin(0 + ch_Teki1_1_Mr1_1(TBS) * PI / 180)

                            ch_Teki1_1_Px(TBS) += ch_Teki1_1_Dx(TBS)
                            ch_Teki1_1_Py(TBS) += ch_Teki1_1_Dy(TBS)
                        End If
                    End If

                    If TBS = 11 Or TBS = 15 Or TBS = 18 Then

                        If m_Back_No >= 1 Then
                            ' Mirror of the previous group: Mr turns by the same amounts in the
                            ' opposite direction, and PI is added to the angle, which negates both
                            ' trig terms. If both groups start at Mr = 0, this gives equal Dy and
                            ' Dx of opposite sign. After the full -270 turn, for example, Dx ≈ 0
                            ' and Dy = -4.
                            If ch_Teki1_1_Mrt1_1(TBS) >= 0 And ch_Teki1_1_Mrt1_1(TBS) <= 120 Then
                                ch_Teki1_1_Mrt1_1(TBS) += 1
                            End If

                            If ch_Teki1_1_Mrt1_1(TBS) >= 1 And ch_Teki1_1_Mrt1_1(TBS) <= 30 Then
                                ch_Teki1_1_Mr1_1(TBS) -= 2
                            End If
                            If ch_Teki1_1_Mrt1_1(TBS) >= 31 And ch_Teki1_1_Mrt1_1(TBS) <= 60 Then
                                ch_Teki1_1_Mr1_1(TBS) -= 2
                            End If
                            If ch_Teki1_1_Mrt1_1(TBS) >= 61 And ch_Teki1_1_Mrt1_1(TBS) <= 90 Then
                                ch_Teki1_1_Mr1_1(TBS) -= 4
                                ch_Teki1_1_Dy(TBS) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(TBS) >= 91 And ch_Teki1_1_Mrt1_1(TBS) <= 120 Then
                                ch_Teki1_1_Mr1_1(TBS) -= 1
                                ch_Teki1_1_Dy(TBS) += 1
                            End If


                            If ch_Teki1_1_Mrt1_1(TBS) >= 320 Then ch_Teki1_1_Mrt1_1(TBS) = 0

                            ch_Teki1_1_Dx(TBS) = 12 * Cos(PI + ch_Teki1_1_Mr1_1(TBS) * PI / 180)
                            ch_Teki1_1_Dy(TBS) = 4 * Sin(PI + ch_Teki1_1_Mr1_1(TBS) * PI / 180)

                            ch_Teki1_1_Px(TBS) += ch_Teki1_1_Dx(TBS)
                            ch_Teki1_1_Py(TBS) += ch_Teki1_1_Dy(TBS)
                        End If
                    End If

                    ' Same straight fall by Dy as slots 21–37 on background 6, applied here to
                    ' three slots only.
                    If TBS = 21 Or TBS = 25 Or TBS = 26 Then
                        ch_Teki1_1_Px(TBS) += ch_Teki1_1_Dx(TBS) * Cos(PI / 2)
                        ch_Teki1_1_Py(TBS) += ch_Teki1_1_Dy(TBS) * Sin(PI / 2)
                    End If

                    If TBS = 40 Or TBS = 41 Or TBS = 54 Then

                        If m_Back_No = 7 Then
                            ' Same sway-then-circle sequence as on background 6: Mrt holds at 121
                            ' after 120 calls, and Mr then grows by 3 each call.
                            If ch_Teki1_1_Mrt1_1(TBS) >= 0 And ch_Teki1_1_Mrt1_1(TBS) <= 120 Then
                                ch_Teki1_1_Mrt1_1(TBS) += 1
                            End If

                            If ch_Teki1_1_Mrt1_1(TBS) >= 1 And ch_Teki1_1_Mrt1_1(TBS) <= 30 Then
                                ch_Teki1_1_Mr1_1(TBS) += 3
                            End If
                            If ch_Teki1_1_Mrt1_1(TBS) >= 31 And ch_Teki1_1_Mrt1_1(TBS) <= 60 Then
                                ch_Teki1_1_Mr1_1(TBS) += 3
                            End If
                            If ch_Teki1_1_Mrt1_1(TBS) >= 61 And ch_Teki1_1_Mrt1_1(TBS) <= 90 Then
                                ch_Teki1_1_Mr1_1(TBS) -= 3
                            End If
                            If ch_Teki1_1_Mrt1_1(TBS) >= 91 And ch_Teki1_1_Mrt1_1(TBS) <= 120 Then
                                ch_Teki1_1_Mr1_1(TBS) -= 3
                            End If
                            If ch_Teki1_1_Mrt1_1(TBS) >= 121 And ch_Teki1_1_Mrt1_1(TBS) <= 240 Then
                                ch_Teki1_1_Mr1_1(TBS) += 3
                            End If

                            If ch_Teki1_1_Mrt1_1(TBS) >= 241 Then ch_Teki1_1_Mrt1_1(TBS) = 0

                            ch_Teki1_1_Px(TBS) += ch_Teki1_1_Dy(TBS) / 2 * Cos(0 + ch_Teki1_1_Mr1_1(TBS) * PI / 180)
                            ch_Teki1_1_Py(TBS) += ch_Teki1_1_Dy(TBS) * 1.54 * Sin(0 + ch_Teki1_1_Mr1_1(TBS) * PI / 180)
                        End If
                    End If

                    ' Same bounds test and parking position as on background 6, applied after this
                    ' call's movement.
                    If ch_Teki1_1_Px(TBS) <= -730 Or ch_Teki1_1_Px(TBS) >= WG * 2 + B270 + 700 Or ch_Teki1_1_Py(TBS) <= -2600 Or ch_Teki1_1_Py(TBS) >= B480 + 600 Then
                        ch_Teki1_1_Px(TBS) = (B270 - 30) / 2
                        ch_Teki1_1_Py(TBS) = Er6550
                        ch_Teki1_1_Active(TBS) = 0
                    End If

                    If ch_Teki1_1_Px(TBS) + 15 <= ch_Jiki1_1_Px + 50 And ch_Teki1_1_Px(TBS) + 15 >= ch_Jiki1_1_Px And ch_Teki1_1_Py(TBS) + 15 <= ch_Jiki1_1_Py + 80 And ch_Teki1_1_Py(TBS) + 15 >= ch_Jiki1_1_Py + 20 Then
                        ch_Teki1_1_BonBon(TBS) = 1
                        ch_Jiki1_1_BonBon = 1
                    End If

                End If
            Next TBS
        End If
    End Sub
End Class
