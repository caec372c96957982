Imports System.Math
Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paints the stage 1 to 5 enemies in slots 0 to 54 onto CanvasWork in slot order, the way
    ''' DisplayEnemy0_55_St6 and DisplayEnemy0_55_St7 do for their stages. The slot picks the
    ''' sprite set: a Szak set for each wave of Put_Ptn_Teki_No_01, the stage's Boss set for slot
    ''' 54. A slot that a hit has marked (BonBon above 0) is not drawn; it runs the explosion step,
    ''' which stops it, scores it and frees it.
    ''' </summary>
    Private Sub DisplayEnemy55_St1_5(ByVal CanvasWork As Bitmap)
        Dim i As Integer
        If (m_Back_No >= 1 And m_Back_No <= 5) Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            For i = 0 To 54
                If (ch_Teki1_1_Active(i) = 1) Then
                    If (ch_Teki1_1_BonBon(i) = 0) Then
                        ' Most sets are a 52 by 54 body at (Px - 11, Py - 12), centred on Px + 15,
                        ' with their flames above it. A flame is drawn first so the body covers its
                        ' root; its height grows with BkfCnt1_1 from a bottom held in place.

                        ' Slots 0 to 6, the first centre waves. Kaihei2_3 spreads the two side
                        ' flames with Rt1_2 and lengthens them with Rt1_3.
                        If (i >= 0 And i <= 6) Then
                            Teki1_1_Kaihei2_3(i)
                            g.DrawImage(PicTeki1_0_1_Bkf00.Image, ch_Teki1_1_Px(i) - 2, ch_Teki1_1_Py(i) + 4 - 7 * ch_Teki1_1_BkfCnt1_1(i), 34, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicTeki1_0_1_Bkf01.Image, CInt(ch_Teki1_1_Px(i) - 21 - 0.4 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) + 10 - 5 * ch_Teki1_1_BkfCnt1_1(i) - 2 * ch_Teki1_1_Rt1_3(i), 10, 5 * ch_Teki1_1_BkfCnt1_1(i) + 2 * ch_Teki1_1_Rt1_3(i))
                            g.DrawImage(PicTeki1_0_1_Bkf01.Image, CInt(ch_Teki1_1_Px(i) + 41 + 0.4 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) + 10 - 5 * ch_Teki1_1_BkfCnt1_1(i) - 2 * ch_Teki1_1_Rt1_3(i), 10, 5 * ch_Teki1_1_BkfCnt1_1(i) + 2 * ch_Teki1_1_Rt1_3(i))
                            g.DrawImage(PicTeki1_0_1.Image, ch_Teki1_1_Px(i) - 11, ch_Teki1_1_Py(i) - 12, 52, 54)
                        End If

                        ' The side entries: 7 to 10 from the left, 11 to 14 from the right, then 15
                        ' to 18 and 19 to 22 in the second side wave. The Szak3 flame flickers
                        ' between its two images on the halves of the 20-frame BkfCt cycle.
                        If (i >= 7 And i <= 10) Then
                            g.DrawImage(PicTeki1_0_2.Image, ch_Teki1_1_Px(i) - 11, ch_Teki1_1_Py(i) - 12, 52, 54)
                        End If
                        If (i >= 11 And i <= 14) Then
                            If (ch_Teki1_1_BkfCt1_1(i) <= 10) Then
                                g.DrawImage(PicTeki1_0_3_Bkf00.Image, ch_Teki1_1_Px(i) - 2, ch_Teki1_1_Py(i) + 4 - 7 * ch_Teki1_1_BkfCnt1_1(i), 34, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            Else
                                g.DrawImage(PicTeki1_0_3_Bkf01.Image, ch_Teki1_1_Px(i) - 2, ch_Teki1_1_Py(i) + 4 - 7 * ch_Teki1_1_BkfCnt1_1(i), 34, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            End If
                            g.DrawImage(PicTeki1_0_3.Image, ch_Teki1_1_Px(i) - 11, ch_Teki1_1_Py(i) - 12, 52, 54)
                        End If
                        If (i >= 15 And i <= 18) Then
                            g.DrawImage(PicTeki1_0_4.Image, ch_Teki1_1_Px(i) - 11, ch_Teki1_1_Py(i) - 12, 52, 54)
                        End If
                        If (i >= 19 And i <= 22) Then
                            g.DrawImage(PicTeki1_0_5.Image, ch_Teki1_1_Px(i) - 11, ch_Teki1_1_Py(i) - 12, 52, 54)
                        End If

                        ' Slots 23 to 27, the centre wave of ticks 1800 to 1950.
                        If (i >= 23 And i <= 27) Then
                            g.DrawImage(PicTeki1_0_6.Image, ch_Teki1_1_Px(i) - 11, ch_Teki1_1_Py(i) - 12, 52, 54)
                        End If

                        ' Slots 28 to 30 loop on their way down; 31 and 32 turn 270 degrees and
                        ' leave; 33 is the centre one after them, whose side flames Kaihei2_4
                        ' spreads (Rt1_2), lengthens (Rt1_3) and raises (Rt1_4).
                        If (i >= 28 And i <= 30) Then
                            g.DrawImage(PicTeki1_0_7_Bkf00.Image, ch_Teki1_1_Px(i) - 2, ch_Teki1_1_Py(i) + 4 - 7 * ch_Teki1_1_BkfCnt1_1(i), 34, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicTeki1_0_7.Image, ch_Teki1_1_Px(i) - 11, ch_Teki1_1_Py(i) - 12, 52, 54)
                        End If
                        If (i = 31 Or i = 32) Then
                            g.DrawImage(PicTeki1_0_8_Bkf00.Image, ch_Teki1_1_Px(i) - 2, ch_Teki1_1_Py(i) + 4 - 7 * ch_Teki1_1_BkfCnt1_1(i), 34, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicTeki1_0_8.Image, ch_Teki1_1_Px(i) - 11, ch_Teki1_1_Py(i) - 12, 52, 54)
                        End If
                        If (i = 33) Then
                            Teki1_1_Kaihei2_4(i)
                            g.DrawImage(PicTeki1_0_8o_Bkf00.Image, ch_Teki1_1_Px(i) - 2, ch_Teki1_1_Py(i) + 4 - 7 * ch_Teki1_1_BkfCnt1_1(i), 34, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicTeki1_0_8o_Bkf01.Image, ch_Teki1_1_Px(i) - 25 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) + 10 - 5 * ch_Teki1_1_BkfCnt1_1(i) - 2 * ch_Teki1_1_Rt1_3(i) - ch_Teki1_1_Rt1_4(i), 14, 5 * ch_Teki1_1_BkfCnt1_1(i) + 2 * ch_Teki1_1_Rt1_3(i))
                            g.DrawImage(PicTeki1_0_8o_Bkf01.Image, ch_Teki1_1_Px(i) + 41 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) + 10 - 5 * ch_Teki1_1_BkfCnt1_1(i) - 2 * ch_Teki1_1_Rt1_3(i) - ch_Teki1_1_Rt1_4(i), 14, 5 * ch_Teki1_1_BkfCnt1_1(i) + 2 * ch_Teki1_1_Rt1_3(i))
                            g.DrawImage(PicTeki1_0_8o.Image, ch_Teki1_1_Px(i) - 11, ch_Teki1_1_Py(i) - 12, 52, 54)
                        End If

                        ' Slots 34 to 39 fall straight down and slot 52 comes with the last side
                        ' pair. Kaihei2_5 spreads their outer flames (Rt1_2), lengthens them (Rt1_3
                        ' and Rt1_5) and raises them (Rt1_4).
                        If (i >= 34 And i <= 39) Or (i = 52) Then
                            Teki1_1_Kaihei2_5(i)
                            Dim FlameL As Image = PicTeki1_0_9_Bkf01.Image
                            Dim FlameR As Image = PicTeki1_0_9_Bkf02.Image
                            Dim Body As Image = PicTeki1_0_9.Image
                            g.DrawImage(PicTeki1_0_9_Bkf00.Image, ch_Teki1_1_Px(i) - 2, ch_Teki1_1_Py(i) + 4 - 7 * ch_Teki1_1_BkfCnt1_1(i), 34, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            If (i = 52) Then
                                FlameL = PicTeki1_0_12_Bkf01.Image
                                FlameR = PicTeki1_0_12_Bkf02.Image
                                Body = PicTeki1_0_12.Image
                                g.DrawImage(PicTeki1_0_12_Bkf00.Image, ch_Teki1_1_Px(i) - 2, ch_Teki1_1_Py(i) + 4 - 7 * ch_Teki1_1_BkfCnt1_1(i), 34, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            End If
                            g.DrawImage(FlameL, ch_Teki1_1_Px(i) - 25 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) + 10 - 5 * ch_Teki1_1_BkfCnt1_1(i) - 2 * (ch_Teki1_1_Rt1_3(i) + ch_Teki1_1_Rt1_5(i)) - ch_Teki1_1_Rt1_4(i), 14, 5 * ch_Teki1_1_BkfCnt1_1(i) + 2 * (ch_Teki1_1_Rt1_3(i) + ch_Teki1_1_Rt1_5(i)))
                            g.DrawImage(FlameR, ch_Teki1_1_Px(i) + 41 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) + 10 - 5 * ch_Teki1_1_BkfCnt1_1(i) - 2 * (ch_Teki1_1_Rt1_3(i) + ch_Teki1_1_Rt1_5(i)) - ch_Teki1_1_Rt1_4(i), 14, 5 * ch_Teki1_1_BkfCnt1_1(i) + 2 * (ch_Teki1_1_Rt1_3(i) + ch_Teki1_1_Rt1_5(i)))
                            g.DrawImage(Body, ch_Teki1_1_Px(i) - 11, ch_Teki1_1_Py(i) - 12, 52, 54)
                        End If

                        ' Slots 40 and 41, the two mid bosses, fire from 91 px out (the C_V3 wave
                        ' of stage 2), so their body is 200 px across, centred on (Px + 15, Py +
                        ' 15). Kaihei2_8 moves their parts: the cannons spread with Rt1_5 and
                        ' Rt1_6, the side flames with Rt1_7 and lengthen with Rt1_8. Each barrel
                        ' swings with Rot1_2 from Tama1_1_KakuDo2, the two in mirror image.
                        If (i = 40 Or i = 41) Then
                            Teki1_1_Kaihei2_8(i)
                            Tama1_1_KakuDo2(i)
                            g.DrawImage(PicTeki1_0_10_Bkf00.Image, ch_Teki1_1_Px(i) - 5, ch_Teki1_1_Py(i) - 70 - 9 * ch_Teki1_1_BkfCnt1_1(i), 40, 9 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicTeki1_0_10_Bkf01.Image, ch_Teki1_1_Px(i) - 55 - ch_Teki1_1_Rt1_7(i), ch_Teki1_1_Py(i) - 50 - 6 * ch_Teki1_1_BkfCnt1_1(i) - 2 * ch_Teki1_1_Rt1_8(i), 20, 6 * ch_Teki1_1_BkfCnt1_1(i) + 2 * ch_Teki1_1_Rt1_8(i))
                            g.DrawImage(PicTeki1_0_10_Bkf01.Image, ch_Teki1_1_Px(i) + 65 + ch_Teki1_1_Rt1_7(i), ch_Teki1_1_Py(i) - 50 - 6 * ch_Teki1_1_BkfCnt1_1(i) - 2 * ch_Teki1_1_Rt1_8(i), 20, 6 * ch_Teki1_1_BkfCnt1_1(i) + 2 * ch_Teki1_1_Rt1_8(i))
                            g.DrawImage(PicTeki1_0_10.Image, ch_Teki1_1_Px(i) + 15 - 100, ch_Teki1_1_Py(i) + 15 - 100, 200, 200)

                            Dim HouLx As Integer = ch_Teki1_1_Px(i) + 15 - 70 - ch_Teki1_1_Rt1_5(i)
                            Dim HouRx As Integer = ch_Teki1_1_Px(i) + 15 + 70 + ch_Teki1_1_Rt1_5(i)
                            Dim HouY As Integer = ch_Teki1_1_Py(i) + 15 + 40 + ch_Teki1_1_Rt1_6(i)
                            g.DrawImage(PicK_Hou_0_0.Image, HouLx - 20, HouY - 20, 40, 40)
                            g.DrawImage(PicK_Hou_0_0.Image, HouRx - 20, HouY - 20, 40, 40)
                            DrawTurned(CanvasWork, PicK_Hou_0_1.Image, ch_Teki1_1_Rot1_2(i), HouLx, HouY, New Rectangle(HouLx - 8, HouY - 4, 16, 48))
                            DrawTurned(CanvasWork, PicK_Hou_0_1.Image, -ch_Teki1_1_Rot1_2(i), HouRx, HouY, New Rectangle(HouRx - 8, HouY - 4, 16, 48))
                        End If

                        ' Slots 50 and 51, the side pair that comes with slot 52.
                        If (i = 50 Or i = 51) Then
                            g.DrawImage(PicTeki1_0_11_Bkf00.Image, ch_Teki1_1_Px(i) - 2, ch_Teki1_1_Py(i) + 4 - 7 * ch_Teki1_1_BkfCnt1_1(i), 34, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicTeki1_0_11.Image, ch_Teki1_1_Px(i) - 11, ch_Teki1_1_Py(i) - 12, 52, 54)
                        End If

                        ' Slot 54 is the stage's large enemy, Boss11 to Boss15 for stages 1 to 5.
                        ' Its waves start up to 201 px out, so the body is 300 px across, centred
                        ' on (Px + 15, Py + 15). Kaihei2_8_1 moves its parts, Tama1_1_KakuDo2
                        ' swings its cannons (Rot1_2) and Enkei1_1_KakuDo2 turns the ring of four
                        ' orbs around it (Rot1_3).
                        If (i = 54) Then
                            Teki1_1_Kaihei2_8_1(i)
                            Tama1_1_KakuDo2(i)
                            Enkei1_1_KakuDo2(i)

                            Dim Boss As Image = PicTeki2_0_11.Image
                            Dim BossBkf As Image = PicTeki2_0_11_Bkf00.Image
                            If (m_Back_No = 2) Then
                                Boss = PicTeki2_0_12.Image
                                BossBkf = Nothing
                            End If
                            If (m_Back_No = 3) Then
                                Boss = PicTeki2_0_13.Image
                                BossBkf = PicTeki2_0_13_Bkf00.Image
                            End If
                            If (m_Back_No = 4) Then
                                Boss = PicTeki2_0_14.Image
                                BossBkf = PicTeki2_0_14_Bkf00.Image
                            End If
                            If (m_Back_No = 5) Then
                                Boss = PicTeki2_0_15.Image
                                BossBkf = Nothing
                            End If

                            ' Two engine flames above the body, 60 px either side of Px + 15, made
                            ' longer by Rt1_8. Boss12 and Boss15 have none.
                            If BossBkf IsNot Nothing Then
                                g.DrawImage(BossBkf, ch_Teki1_1_Px(i) + 15 - 60 - 15, ch_Teki1_1_Py(i) + 15 - 140 - 12 * ch_Teki1_1_BkfCnt1_1(i) - 3 * ch_Teki1_1_Rt1_8(i), 30, 12 * ch_Teki1_1_BkfCnt1_1(i) + 3 * ch_Teki1_1_Rt1_8(i))
                                g.DrawImage(BossBkf, ch_Teki1_1_Px(i) + 15 + 60 - 15, ch_Teki1_1_Py(i) + 15 - 140 - 12 * ch_Teki1_1_BkfCnt1_1(i) - 3 * ch_Teki1_1_Rt1_8(i), 30, 12 * ch_Teki1_1_BkfCnt1_1(i) + 3 * ch_Teki1_1_Rt1_8(i))
                            End If

                            ' The cannon mount sinks below the body with Rt1_5, and the body covers
                            ' its top.
                            g.DrawImage(PicK_Hou_0_0000.Image, ch_Teki1_1_Px(i) + 15 - 60, ch_Teki1_1_Py(i) + 15 + 80 + ch_Teki1_1_Rt1_5(i), 120, 80)
                            g.DrawImage(Boss, ch_Teki1_1_Px(i) + 15 - 150, ch_Teki1_1_Py(i) + 15 - 150, 300, 300)

                            ' The centre gun turns with Rot1_2 about its root on the mount.
                            Dim HouCx As Integer = ch_Teki1_1_Px(i) + 15
                            Dim HouCy As Integer = ch_Teki1_1_Py(i) + 15 + 110 + ch_Teki1_1_Rt1_5(i)
                            DrawTurned(CanvasWork, PicK_Hou_0_00.Image, ch_Teki1_1_Rot1_2(i), HouCx, HouCy, New Rectangle(HouCx - 10, HouCy - 10, 20, 70))

                            ' The side turrets move out with Rt1_6 and down with Rt1_7, and turn
                            ' in mirror image.
                            Dim HouLx As Integer = ch_Teki1_1_Px(i) + 15 - 120 - ch_Teki1_1_Rt1_6(i)
                            Dim HouRx As Integer = ch_Teki1_1_Px(i) + 15 + 120 + ch_Teki1_1_Rt1_6(i)
                            Dim HouY As Integer = ch_Teki1_1_Py(i) + 15 + 40 + ch_Teki1_1_Rt1_7(i)
                            DrawTurned(CanvasWork, PicK_Hou_0_2.Image, ch_Teki1_1_Rot1_2(i), HouLx, HouY, New Rectangle(HouLx - 20, HouY - 20, 40, 80))
                            DrawTurned(CanvasWork, PicK_Hou_0_02.Image, -ch_Teki1_1_Rot1_2(i), HouRx, HouY, New Rectangle(HouRx - 20, HouY - 20, 40, 80))

                            ' Four orbs a quarter turn apart on a 170 px circle, Rot1_3 degrees
                            ' round.
                            Dim k As Integer
                            For k = 0 To 3
                                g.DrawImage(picMyshot1ygg.Image, CInt(ch_Teki1_1_Px(i) + 15 + 170 * Cos((ch_Teki1_1_Rot1_3(i) + 90 * k) * PI / 180) - 8), CInt(ch_Teki1_1_Py(i) + 15 + 170 * Sin((ch_Teki1_1_Rot1_3(i) + 90 * k) * PI / 180) - 8), 16, 16)
                            Next k
                        End If

                    End If

                    ' A marked slot skips the sprites above and runs the explosion step, which
                    ' scores the enemy and clears Active once its count reaches 22.
                    If (ch_Teki1_1_BonBon(i) > 0) Then
                        Ptn_ch_Teki1_1_BonBon_Cnt(i)
                    End If

                End If
            Next i
            g.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Draws Img into Dest turned by Angle degrees about (Px, Py), for the cannons above.
    ''' </summary>
    Private Sub DrawTurned(ByVal CanvasWork As Bitmap, ByVal Img As Image, ByVal Angle As Integer, ByVal Px As Integer, ByVal Py As Integer, ByVal Dest As Rectangle)
        Dim m As New Drawing2D.Matrix
        m.RotateAt(Angle, New Point(Px, Py))
        Dim g As Graphics = Graphics.FromImage(CanvasWork)
        g.Transform = m
        g.DrawImage(Img, Dest)
        m.Dispose()
        g.Dispose()
    End Sub

End Class
