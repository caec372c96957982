' Moves one numbered Teki entry each time MoveTeki1_1 is called. It works on form-level arrays
' indexed by ti1_1 and on scalars such as m_Back_No, B270 and ch_Jiki1_1_Px/Py. The index range
' picks the pattern: some entries step by their stored Dx/Dy, some are pinned horizontally at an
' offset from ch_Jiki1_1_Px, and most of 0 to 125 steer by a heading in degrees (Mr1_1) that a
' per-entry call counter (Mrt1_1) bends before Math.Cos and Math.Sin turn it into a step. Counters
' and headings persist in the arrays, so a pattern unfolds only across repeated calls for the same
' index. Entries 0 to 125 are then parked and deactivated when out of bounds, and tested for
' contact with ch_Jiki1_1.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Once m_Back_No passes the first check, ti1_1 indexes every ch_Teki1_1 array read below,
    ''' starting with the Active check before any range test, so it must lie within those arrays'
    ''' bounds or VB raises IndexOutOfRangeException; indexes above 210 reach only the counter
    ''' block.
    ''' </summary>
    Private Sub MoveTeki1_1(ByVal ti1_1 As Integer)

        ' All work, movement and hit test included, happens only while m_Back_No is 1 to 5;
        ' otherwise the call changes nothing. VB's And evaluates both sides, which does no harm
        ' here as neither has side effects.
        If m_Back_No >= 1 And m_Back_No <= 5 Then

            ' Only this animation block waits for Active = 1; the movement code after it runs for
            ' the index whatever its Active value.
            If ch_Teki1_1_Active(ti1_1) = 1 Then

                ' BkfCt1_1 is a 20-step cycle counter that rises by one per call. BkfCnt1_1 climbs
                ' during steps 1 to 10 and falls during 11 to 20, so over one cycle it goes up by
                ' 10 and back, ending where it began. A counter outside 0 to 20 is not incremented
                ' and drives neither band.
                If ch_Teki1_1_BkfCt1_1(ti1_1) >= 0 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 20 Then
                    ch_Teki1_1_BkfCt1_1(ti1_1) += 1
                End If
                If ch_Teki1_1_BkfCt1_1(ti1_1) >= 1 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 10 Then
                    ch_Teki1_1_BkfCnt1_1(ti1_1) += 1
                End If
                If ch_Teki1_1_BkfCt1_1(ti1_1) >= 11 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 20 Then
                    ch_Teki1_1_BkfCnt1_1(ti1_1) -= 1
                End If
                ' The reset happens in the same call that reached 20, so the next call restarts at
                ' step 1; testing >= rather than = also pulls back a value above 20.
                If ch_Teki1_1_BkfCt1_1(ti1_1) >= 20 Then
                    ch_Teki1_1_BkfCt1_1(ti1_1) = 0
                End If

                ' An extra pulse runs only for index 54 while D2_1D is 1, driven by its own
                ' 40-step counter Sxyt1_1 in the same way as the cycle above.
                If D2_1D = 1 And ti1_1 = 54 Then
                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 0 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 40 Then
                        ch_Teki1_1_Sxyt1_1(ti1_1) += 1
                    End If
                    ' The pairs Sx1_1/Sy1_1 and Sx1_2/Sy1_2 always move by 2 in opposite
                    ' directions. Per 40-step cycle the first pair gains 20 over steps 1 to 10,
                    ' loses 40 over 11 to 30 and gains 20 over 31 to 40, a net change of zero.
                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 1 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 10 Then
                        ch_Teki1_1_Sx1_1(ti1_1) += 2
                        ch_Teki1_1_Sy1_1(ti1_1) += 2
                        ch_Teki1_1_Sx1_2(ti1_1) -= 2
                        ch_Teki1_1_Sy1_2(ti1_1) -= 2
                    End If
                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 11 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 20 Then
                        ch_Teki1_1_Sx1_1(ti1_1) -= 2
                        ch_Teki1_1_Sy1_1(ti1_1) -= 2
                        ch_Teki1_1_Sx1_2(ti1_1) += 2
                        ch_Teki1_1_Sy1_2(ti1_1) += 2
                    End If
                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 21 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 30 Then
                        ch_Teki1_1_Sx1_1(ti1_1) -= 2
                        ch_Teki1_1_Sy1_1(ti1_1) -= 2
                        ch_Teki1_1_Sx1_2(ti1_1) += 2
                        ch_Teki1_1_Sy1_2(ti1_1) += 2
                    End If
                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 31 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 40 Then
                        ch_Teki1_1_Sx1_1(ti1_1) += 2
                        ch_Teki1_1_Sy1_1(ti1_1) += 2
                        ch_Teki1_1_Sx1_2(ti1_1) -= 2
                        ch_Teki1_1_Sy1_2(ti1_1) -= 2
                    End If
                    ' Step 40 both applies the last band and resets, matching the 20-step counter
                    ' above.
                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 40 Then
                        ch_Teki1_1_Sxyt1_1(ti1_1) = 0
                    End If
                End If
            End If

            ' Entries 126 to 165: within m_Back_No 100 to 700 the horizontal position is rebuilt
            ' from ch_Jiki1_1_Px, with 126 to 145 placed 150 left of the centre term and 146 to
            ' 165 placed 150 right of it. Outside that range both axes take their stored Dx/Dy
            ' step.
            If ti1_1 >= 126 And ti1_1 <= 165 Then
                If m_Back_No >= 100 And m_Back_No <= 700 Then
                    If ti1_1 >= 126 And ti1_1 <= 145 Then
                        ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2 - 150 - ch_Jiki1_1_Px + 250
                    End If
                    If ti1_1 >= 146 And ti1_1 <= 165 Then
                        ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2 + 150 - ch_Jiki1_1_Px + 250
                    End If
                    ' Py still accumulates its Dy step while Px is recomputed, so these entries
                    ' slide along Py while keeping a fixed horizontal offset.
                    ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                Else
                    ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                    ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                End If
            End If
            ' Entries 166 to 180 sit in three columns of five around (B270 - 30) / 2, at offsets
            ' 0, -30 and +30, and advance only along Py.
            If ti1_1 >= 166 And ti1_1 <= 180 Then
                If m_Back_No >= 1 And m_Back_No <= 7 Then
                    If ti1_1 >= 166 And ti1_1 <= 170 Then
                        ' Px is recomputed every call rather than accumulated, so it tracks
                        ' ch_Jiki1_1_Px inversely. With B270 = 330 and ch_Jiki1_1_Px = 100, Px =
                        ' 150 - 100 + 250 = 300; if ch_Jiki1_1_Px rises to 110, Px drops to 290.
                        ' VB's / always yields a Double, so an odd B270 - 30 gives a half.
                        ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2 - ch_Jiki1_1_Px + 250
                    End If
                    If ti1_1 >= 171 And ti1_1 <= 175 Then
                        ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2 - 30 - ch_Jiki1_1_Px + 250
                    End If
                    If ti1_1 >= 176 And ti1_1 <= 180 Then
                        ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2 + 30 - ch_Jiki1_1_Px + 250
                    End If
                    ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                End If
            End If
            ' Entries 181 to 192 take a plain straight-line step by Dx/Dy, gated on m_Back_No 5 to
            ' 7.
            If ti1_1 >= 181 And ti1_1 <= 192 Then
                If m_Back_No >= 5 And m_Back_No <= 7 Then
                    ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                    ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                End If
            End If
            ' Entries 193 to 200 form two columns of four at -30 and +30 from the centre term,
            ' built as in the 166 to 180 group.
            If ti1_1 >= 193 And ti1_1 <= 200 Then
                If m_Back_No >= 1 And m_Back_No <= 7 Then
                    If ti1_1 >= 193 And ti1_1 <= 196 Then
                        ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2 - 30 - ch_Jiki1_1_Px + 250
                    End If
                    If ti1_1 >= 197 And ti1_1 <= 200 Then
                        ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2 + 30 - ch_Jiki1_1_Px + 250
                    End If
                    ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                End If
            End If
            ' Entries 201 to 210 form three columns: 201 and 202 on the centre term, 203 to 206 at
            ' -40, and 207 to 210 at +40.
            If ti1_1 >= 201 And ti1_1 <= 210 Then
                If m_Back_No >= 1 And m_Back_No <= 7 Then
                    If ti1_1 = 201 Or ti1_1 = 202 Then
                        ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2 - ch_Jiki1_1_Px + 250
                    End If
                    If ti1_1 >= 203 And ti1_1 <= 206 Then
                        ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2 - 40 - ch_Jiki1_1_Px + 250
                    End If
                    If ti1_1 >= 207 And ti1_1 <= 210 Then
                        ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2 + 40 - ch_Jiki1_1_Px + 250
                    End If
                    ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                End If
            End If

            ' Indexes 0 to 125 use the steering patterns below and are the only ones this method
            ' can deactivate or test for contact; entries 126 and above keep their Active value
            ' whatever their position.
            If ti1_1 >= 0 And ti1_1 <= 125 Then

                If m_Back_No >= 1 Then
                    ' VB gives And higher precedence than Or, so this reads as (0 to 6) or (23 to
                    ' 27) or 33 or (m_Back_No 1 to 5 and index 40 or 41) or (52 to 55); only 40
                    ' and 41 depend on m_Back_No.
                    If ti1_1 >= 0 And ti1_1 <= 6 Or ti1_1 >= 23 And ti1_1 <= 27 Or ti1_1 = 33 Or m_Back_No >= 1 And m_Back_No <= 5 And (ti1_1 = 40 Or ti1_1 = 41) Or ti1_1 >= 52 And ti1_1 <= 55 Then

                        ' Odd m_Back_No swings the heading one way and even values swing it the
                        ' mirror way. Mrt1_1 counts calls and Mr1_1 holds the heading in degrees,
                        ' which is converted to radians with Math.PI / 180 before Math.Cos and
                        ' Math.Sin.
                        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                            ' The increment stops once the counter passes 120, so it settles at
                            ' 121. Calls 1 to 60 add 3 degrees each (+180) and calls 61 to 120
                            ' take them back (-180). From then on every call falls in the 121 to
                            ' 240 band and adds 3, turning the entry in a continuous circle, one
                            ' turn per 120 calls.
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) = 0
                            End If
                            ' The leading 180 * 0 / 3.14 term evaluates to 0, so the angle is
                            ' Mr1_1 alone. The horizontal step uses half of Dy and the vertical
                            ' step 1.54 times Dy, tracing an ellipse. With Dy = 4, Mr1_1 = 0 moves
                            ' Px by 2 and Py by 0, while Mr1_1 = 90 moves Py by about 6.16.
                            ch_Teki1_1_Px(ti1_1) += (ch_Teki1_1_Dy(ti1_1) / 2) * Math.Cos(180 * 0 / 3.14 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin(180 * 0 / 3.14 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        End If

                        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) = 0
                            End If
                            ' Adding 180 * Math.PI / 180 (π) negates both Math.Cos and Math.Sin,
                            ' so together with the opposite turn sign this branch mirrors the odd
                            ' one: heading 0 now steps Px by -Dy/2.
                            ch_Teki1_1_Px(ti1_1) += (ch_Teki1_1_Dy(ti1_1) / 2) * Math.Cos(180 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin(180 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        End If

                    End If

                    ' For entries 28 to 30 the counter resets when it reaches 120, in the same
                    ' call as the last turn. Each 120-call cycle therefore adds 3 x 120 = 360
                    ' degrees on odd m_Back_No, one full loop, and removes 360 degrees on even
                    ' values.
                    If ti1_1 >= 28 And ti1_1 <= 30 Then
                        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) = 0
                            End If
                            ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * Math.Cos(180 * 0 / 3.14 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ' The trailing + Dy adds a constant drift on top of the circular step,
                            ' so the entry loops while advancing. With Dy = 3, heading 90 gives a
                            ' Py step of 6 and heading 270 gives a step of 0. The horizontal
                            ' radius here comes from Dx, not Dy.
                            ch_Teki1_1_Py(ti1_1) += (ch_Teki1_1_Dy(ti1_1) * Math.Sin(180 * 0 / 3.14 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180) + ch_Teki1_1_Dy(ti1_1))
                        End If

                        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) = 0
                            End If
                            ' Both branches of this group use a zero angle offset, so the even
                            ' branch starts on the same side as the odd one and differs only by
                            ' turning the other way.
                            ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * Math.Cos(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Py(ti1_1) += (ch_Teki1_1_Dy(ti1_1) * Math.Sin(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180) + ch_Teki1_1_Dy(ti1_1))
                        End If
                    End If

                    ' Indexes 32 and 96 to 100 bend their heading through the counter bands and
                    ' then fly straight. The turn per call is -2 for calls 1 to 60, -4 for 61 to
                    ' 90 and -1 for 91 to 120: 120 + 120 + 30 = 270 degrees in all. Past call 120
                    ' the counter holds at 121, no band matches, and Mr1_1 stays fixed.
                    If ti1_1 = 32 Or ti1_1 >= 96 And ti1_1 <= 100 Then
                        If m_Back_No >= 1 Then
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 4
                                ch_Teki1_1_Dy(ti1_1) -= 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 1
                                ch_Teki1_1_Dy(ti1_1) -= 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) = 0
                            End If
                            ' Dx and Dy are rebuilt from the heading every call, with speed 9
                            ' horizontally and 4 vertically. Heading 0 gives Dx = 9 and Dy = 0;
                            ' heading -90 gives Dx ≈ 0 and Dy = -4. Px and Py then advance by the
                            ' fresh values.
                            ch_Teki1_1_Dx(ti1_1) = 9 * Math.Cos(180 * 0 / 3.14 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(180 * 0 / 3.14 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                            ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                        End If
                    End If

                    ' Indexes 31 and 101 to 105 follow the 32 group's schedule with every turn
                    ' sign flipped (+270 degrees in all) and a π offset on the angle, which makes
                    ' their path a mirror image of it.
                    If ti1_1 = 31 Or ti1_1 >= 101 And ti1_1 <= 105 Then
                        If m_Back_No >= 1 Then
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 4
                                ch_Teki1_1_Dy(ti1_1) -= 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 1
                                ch_Teki1_1_Dy(ti1_1) -= 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) = 0
                            End If
                            ' With the π offset, heading 0 gives Dx = -9 and Dy = 0, the opposite
                            ' starting direction to the 32 group.
                            ch_Teki1_1_Dx(ti1_1) = 9 * Math.Cos(180 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(180 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                            ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                        End If
                    End If

                    ' Indexes 7 to 10, 15 to 18, 50, 106 to 110 and 116 to 120 turn +270 degrees
                    ' over 120 calls on the 31 group's schedule, but with no angle offset and a
                    ' horizontal speed of 8.
                    If ti1_1 >= 7 And ti1_1 <= 10 Or ti1_1 >= 15 And ti1_1 <= 18 Or ti1_1 = 50 Or ti1_1 >= 116 And ti1_1 <= 120 Or ti1_1 >= 106 And ti1_1 <= 110 Then
                        If m_Back_No >= 1 Then
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 4
                                ch_Teki1_1_Dy(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 1
                                ch_Teki1_1_Dy(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) = 0
                            End If
                            ' Heading 0 gives Dx = 8 and Dy = 0; heading 90 gives Dx ≈ 0 and Dy =
                            ' 4.
                            ch_Teki1_1_Dx(ti1_1) = 8 * Math.Cos(180 * 0 / 3.14 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(180 * 0 / 3.14 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                            ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                        End If
                    End If

                    ' Indexes 11 to 14, 19 to 22, 51, 111 to 115 and 121 to 125 mirror the 7
                    ' group: each turn is negated (-270 degrees overall) and the π offset flips
                    ' the step, so heading 0 starts at Dx = -8.
                    If ti1_1 >= 11 And ti1_1 <= 14 Or ti1_1 >= 19 And ti1_1 <= 22 Or ti1_1 = 51 Or ti1_1 >= 121 And ti1_1 <= 125 Or ti1_1 >= 111 And ti1_1 <= 115 Then
                        If m_Back_No >= 1 Then
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 4
                                ch_Teki1_1_Dy(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 1
                                ch_Teki1_1_Dy(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) = 0
                            End If
                            ch_Teki1_1_Dx(ti1_1) = 8 * Math.Cos(180 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(180 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                            ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                        End If
                    End If


                    ' Indexes 34 to 39 ignore m_Back_No and the counter. The heading is forced to
                    ' 0, and the 90-degree offset makes Dx = 8 * Math.Cos(π/2), a tiny
                    ' floating-point value near 0, and Dy = 8. Each call therefore moves these
                    ' entries about 8 along Py.
                    If ti1_1 = 34 Or ti1_1 = 35 Or ti1_1 = 36 Or ti1_1 = 37 Or ti1_1 = 38 Or ti1_1 = 39 Then
                        ch_Teki1_1_Mr1_1(ti1_1) = 0
                        ch_Teki1_1_Dx(ti1_1) = 8 * Math.Cos(90 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 8 * Math.Sin(90 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                    End If

                    ' With the same precedence as above, this reads as (m_Back_No >= 6 and index
                    ' 40 or 41) or 42 to 49. On odd m_Back_No the heading falls 3 per call for 60
                    ' calls and rises back for 60, then the counter resets at 120. Each cycle thus
                    ' sways 180 degrees and returns to its start; even m_Back_No swings the
                    ' opposite way.
                    If m_Back_No >= 6 And (ti1_1 = 40 Or ti1_1 = 41) Or ti1_1 >= 42 And ti1_1 <= 49 Then
                        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) = 0
                            End If
                            ' This uses the same ellipse as the 0 to 6 group (Dy/2 across, 1.54 *
                            ' Dy along Py), but here the π offset sits on the odd branch, the
                            ' reverse of that group.
                            ch_Teki1_1_Px(ti1_1) += (ch_Teki1_1_Dy(ti1_1) / 2) * Math.Cos(180 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin(180 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        End If

                        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) = 0
                            End If
                            ' There is no offset on the even branch, so with the opposite turn
                            ' sign its path mirrors the odd one.
                            ch_Teki1_1_Px(ti1_1) += (ch_Teki1_1_Dy(ti1_1) / 2) * Math.Cos(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        End If
                    End If

                    ' For indexes 56 to 75 on odd m_Back_No, the turn is +3 for calls 1 to 30, -3
                    ' for 31 to 90 and +3 for 91 to 120, so the heading swings to +90, down to -90
                    ' and back to 0. The counter then reaches 121 with no band, giving one
                    ' straight call, and resets, so each cycle lasts 121 calls.
                    If ti1_1 >= 56 And ti1_1 <= 75 Then
                        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 3
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) = 0
                            End If
                            ' Dy is the speed on both axes, and the 90-degree offset makes heading
                            ' 0 step purely along Py: with Dy = 5, Px += 5 * cos 90° ≈ 0 and Py +=
                            ' 5.
                            ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Cos(90 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin(90 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        End If

                        ' Even m_Back_No uses a longer 181-call cycle. Calls 1 to 120 sway ±60
                        ' degrees at 2 per call (+60, -120, +60). Calls 121 to 180 then add 6 per
                        ' call, a full 360-degree loop, before the counter hits 181 and resets.
                        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 181 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 6
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 181 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) = 0
                            End If
                            ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Cos(90 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin(90 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        End If
                    End If

                    ' Indexes 76 to 80 run a 271-call cycle. Calls 91 to 120 match both the 91 to
                    ' 120 band and the 91 to 270 band, so their +2 and -2 cancel. The total is
                    ' +60, -120, 0, and then -2 for calls 121 to 270 (-300), giving -360 degrees,
                    ' one full negative turn per cycle. After that the counter reaches 271 and
                    ' resets.
                    If ti1_1 >= 76 And ti1_1 <= 80 Then
                        If m_Back_No >= 1 Then
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 271 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 271 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) = 0
                            End If

                            ' This uses the same Dy-scaled step with a 90-degree offset as the 56
                            ' to 75 group.
                            ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Cos(90 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin(90 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        End If
                    End If

                    ' Indexes 81 to 85 share the 76 group's bands, but their 91 to 270 band adds
                    ' instead of subtracts, so calls 91 to 120 turn +4 each: +60 - 120 + 120 + 300
                    ' = +360 degrees per 271-call cycle.
                    If ti1_1 >= 81 And ti1_1 <= 85 Then
                        If m_Back_No >= 1 Then
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 271 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 271 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) = 0
                            End If

                            ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Cos(90 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin(90 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        End If
                    End If


                    ' Indexes 86 to 90 use the 81 group's +360 schedule with a 270-degree offset
                    ' and Dx for the horizontal speed. Since cos(270° + Mr) = sin Mr and sin(270°
                    ' + Mr) = -cos Mr, heading 0 moves Py by -Dy and leaves Px essentially
                    ' unchanged.
                    If ti1_1 >= 86 And ti1_1 <= 90 Then
                        If m_Back_No >= 1 Then
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 271 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 271 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) = 0
                            End If

                            ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * Math.Cos(270 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin(270 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        End If
                    End If

                    ' Indexes 91 to 95 pair the 76 group's -360 schedule with the 86 group's
                    ' 270-degree offset and Dx-scaled horizontal step.
                    If ti1_1 >= 91 And ti1_1 <= 95 Then
                        If m_Back_No >= 1 Then
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 271 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) += 1
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                ch_Teki1_1_Mr1_1(ti1_1) += 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 Then
                                ch_Teki1_1_Mr1_1(ti1_1) -= 2
                            End If
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 271 Then
                                ch_Teki1_1_Mrt1_1(ti1_1) = 0
                            End If
                            ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * Math.Cos(270 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin(270 * Math.PI / 180 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        End If
                    End If

                End If


                ' The out-of-bounds test runs after movement. It catches Px at or below -730 or at
                ' or above WG * 2 + B270 + 700, and Py at or below -2600 or at or above B480 +
                ' 600. Such an entry is parked at the centre term and Er6550 and marked inactive;
                ' its counters, heading and Dx/Dy are left as they are.
                If ch_Teki1_1_Px(ti1_1) <= -730 Or ch_Teki1_1_Px(ti1_1) >= WG * 2 + B270 + 700 Or ch_Teki1_1_Py(ti1_1) <= -2600 Or ch_Teki1_1_Py(ti1_1) >= B480 + 600 Then
                    ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2
                    ch_Teki1_1_Py(ti1_1) = Er6550
                    ch_Teki1_1_Active(ti1_1) = 0
                End If

                ' The hit test takes the point 15 in from the entry's Px/Py and checks it, bounds
                ' inclusive, against a box spanning 0 to 50 from ch_Jiki1_1_Px and 20 to 80 from
                ' ch_Jiki1_1_Py. With ch_Jiki1_1 at (100, 200), an entry at (120, 210) gives the
                ' point (135, 225), which is inside. An entry at (120, 190) gives a vertical point
                ' of 205, less than 220, so there is no hit. The test uses the parked position if
                ' the entry was just parked.
                If ch_Teki1_1_Px(ti1_1) + 15 <= ch_Jiki1_1_Px + 50 And ch_Teki1_1_Px(ti1_1) + 15 >= ch_Jiki1_1_Px And ch_Teki1_1_Py(ti1_1) + 15 <= ch_Jiki1_1_Py + 80 And ch_Teki1_1_Py(ti1_1) + 15 >= ch_Jiki1_1_Py + 20 Then
                    ' Both flags are only set to 1 here; this method never resets them.
                    ch_Teki1_1_BonBon(ti1_1) = 1
                    ch_Jiki1_1_BonBon = 1
                End If

            End If

        End If

    End Sub


End Class
