' Runs the player's Shot1_1 bullets for one frame each. The mover advances each active slot along
' a heading chosen by its index band, retires slots that leave the field, and tests them against
' the 65-slot enemy table, marking hits in the shot-by-enemy Stb grid and sometimes raising the
' enemy's BonBon flag. The draw pass rotates each bullet's sprite to its heading, shows a
' one-frame muzzle flash when Stf is set, and draws a spark burst for a still-active bullet whose
' Stb mark overlaps its enemy, then clears that mark. The Stb1_1 fragment arrays are indexed
' enemy, shot, fragment, the reverse of Stb's shot, enemy order; their mover spawns eight
' fragments at an enemy while Stb(shot, enemy) is set and clears the mark when a fragment leaves
' the screen.
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.Devices
Imports System.Drawing.Drawing2D


Partial Public Class Form1
    Inherits Form

#Region "Jiki1_1_Shot1_1の処理"

    'Jiki1_1_Shot1_1の移動と衝突判定と状態セット処理をする
    Private Sub MoveJiki1_1Shot1_1()
        ' Heading Dr is in radians and each step is Dx·cos(Dr), Dy·sin(Dr); since screen Y grows
        ' downward, a heading of 3π/2 (270°) moves a bullet straight up. The slot's twenty-slot
        ' band (0–19, 20–39, …, 260–279) picks its path, so firing code must place each bullet in
        ' the band of the pattern it wants.
        Dim i, j As Integer
        'Jiki1_1_Shot1_1が存在するならその移動処理をする
        For i = 0 To ch_Jiki1_1_Shot1_1_MAX
            If ch_Jiki1_1_Shot1_1_Active(i) = 1 Then

                ' Speed and heading are only reassigned while m_Jiki_No is at least 1; otherwise
                ' the slot keeps the Dx, Dy and Dr it already held and moves with them.
                If m_Jiki_No >= 1 Then
                    If m_Jiki_No = 1 Then
                        ' Dx and Dy get the same value so the step is a polar move of that length:
                        ' at 20 per frame and heading 270°, Px changes by 20·cos(270°)≈0 and Py by
                        ' 20·sin(270°)=−20. The other ship numbers give 23, 27 and 30 per frame.
                        ch_Jiki1_1_Shot1_1_Dx(i) = 20 : ch_Jiki1_1_Shot1_1_Dy(i) = 20
                    End If
                    If m_Jiki_No = 2 Then
                        ch_Jiki1_1_Shot1_1_Dx(i) = 23 : ch_Jiki1_1_Shot1_1_Dy(i) = 23
                    End If
                    If m_Jiki_No = 3 Then
                        ch_Jiki1_1_Shot1_1_Dx(i) = 27 : ch_Jiki1_1_Shot1_1_Dy(i) = 27
                    End If
                    If m_Jiki_No = 4 Then
                        ch_Jiki1_1_Shot1_1_Dx(i) = 30 : ch_Jiki1_1_Shot1_1_Dy(i) = 30
                    End If


                    ' Headings are only set while ch_Jiki1_1_Shot1_1_No is within 1 to 12; outside
                    ' that range every slot keeps its previous Dr.
                    If ch_Jiki1_1_Shot1_1_No >= 1 And ch_Jiki1_1_Shot1_1_No <= 12 Then
                        If i >= 0 And i <= 19 Then
                            ' Straight up, 270°. The next four bands fan out around it at 264°,
                            ' 276°, 258° and 282°, that is ±6° and ±12° from vertical.
                            ch_Jiki1_1_Shot1_1_Dr(i) = 4.71238898038469
                        End If
                        If i >= 20 And i <= 39 Then
                            ch_Jiki1_1_Shot1_1_Dr(i) = 4.60766922526503
                        End If
                        If i >= 40 And i <= 59 Then
                            ch_Jiki1_1_Shot1_1_Dr(i) = 4.817108735504349
                        End If
                        If i >= 60 And i <= 79 Then
                            ch_Jiki1_1_Shot1_1_Dr(i) = 4.50294947014537
                        End If
                        If i >= 80 And i <= 99 Then
                            ch_Jiki1_1_Shot1_1_Dr(i) = 4.921828490624009
                        End If
                        ' Slots 100–119 curve by a per-slot frame counter Drt. Frames 1–4 hold
                        ' 140°; frames 5–12 add π/10 (18°) each, turning 144° to reach 284°;
                        ' frames 13–300 add π/180 (1°) per frame, another 288°. At 301 the counter
                        ' returns to 0 without touching Dr, so the next frame snaps back to 140°
                        ' and the cycle repeats.
                        If i >= 100 And i <= 119 Then
                            ' Drt must be 0 when a bullet is fired for its path to start at 140°;
                            ' any leftover count joins the cycle part-way through.
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then
                                ch_Jiki1_1_Shot1_1_Dr(i) = 2.443460952792061
                            End If
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 12 Then
                                ch_Jiki1_1_Shot1_1_Dr(i) += 0.3141592653589793
                            End If
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 13 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then
                                ch_Jiki1_1_Shot1_1_Dr(i) += 0.017453292519943295
                            End If
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 301 Then
                                ch_Jiki1_1_Shot1_1_Drt(i) = 0
                            End If
                        End If
                        ' Mirror of the 100–119 band: it starts at 40° and subtracts the same 18°
                        ' and 1° steps, so after frame 12 the heading is 40° − 144° = −104°, the
                        ' same as 256°.
                        If i >= 120 And i <= 139 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then
                                ch_Jiki1_1_Shot1_1_Dr(i) = 0.6981317007977318
                            End If
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 12 Then
                                ch_Jiki1_1_Shot1_1_Dr(i) -= 0.3141592653589793
                            End If
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 13 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then
                                ch_Jiki1_1_Shot1_1_Dr(i) -= 0.017453292519943295
                            End If
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 301 Then
                                ch_Jiki1_1_Shot1_1_Drt(i) = 0
                            End If
                        End If
                        ' Like 100–119 but starting at 130° with ten π/12 (15°) steps on frames
                        ' 5–14, reaching 280°, then drifting 1° per frame from frame 15 to 300.
                        If i >= 140 And i <= 159 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then
                                ch_Jiki1_1_Shot1_1_Dr(i) = 2.2689280275926285
                            End If
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 14 Then
                                ch_Jiki1_1_Shot1_1_Dr(i) += 0.2617993877991494
                            End If
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 15 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then
                                ch_Jiki1_1_Shot1_1_Dr(i) += 0.017453292519943295
                            End If
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 301 Then
                                ch_Jiki1_1_Shot1_1_Drt(i) = 0
                            End If
                        End If
                        ' Mirror of 140–159: 50° minus ten 15° steps gives −100° (260°), then −1°
                        ' per frame until the counter wraps.
                        If i >= 160 And i <= 179 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then
                                ch_Jiki1_1_Shot1_1_Dr(i) = 0.8726646259971648
                            End If
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 14 Then
                                ch_Jiki1_1_Shot1_1_Dr(i) -= 0.2617993877991494
                            End If
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 15 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then
                                ch_Jiki1_1_Shot1_1_Dr(i) -= 0.017453292519943295
                            End If
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 301 Then
                                ch_Jiki1_1_Shot1_1_Drt(i) = 0
                            End If
                        End If
                        ' Slots 180–279 use fixed downward headings: 90° here, then 80°, 100°, 70°
                        ' and 110°, a fan of ±10° and ±20° around straight down.
                        If i >= 180 And i <= 199 Then
                            ch_Jiki1_1_Shot1_1_Dr(i) = 1.5707963267948966
                        End If
                        If i >= 200 And i <= 219 Then
                            ch_Jiki1_1_Shot1_1_Dr(i) = 1.3962634015954636
                        End If
                        If i >= 220 And i <= 239 Then
                            ch_Jiki1_1_Shot1_1_Dr(i) = 1.7453292519943295
                        End If
                        If i >= 240 And i <= 259 Then
                            ch_Jiki1_1_Shot1_1_Dr(i) = 1.2217304763960306
                        End If
                        If i >= 260 And i <= 279 Then
                            ch_Jiki1_1_Shot1_1_Dr(i) = 1.9198621771937625
                        End If

                    End If
                End If

                ' The move comes before the bounds and hit tests, so both use this frame's new
                ' position.
                ch_Jiki1_1_Shot1_1_Px(i) += (ch_Jiki1_1_Shot1_1_Dx(i) * Math.Cos(ch_Jiki1_1_Shot1_1_Dr(i)))
                ch_Jiki1_1_Shot1_1_Py(i) += (ch_Jiki1_1_Shot1_1_Dy(i) * Math.Sin(ch_Jiki1_1_Shot1_1_Dr(i)))
                ' The field spans WG to B270+WG across and 0 to B480 down, with a margin of 300 on
                ' the sides and bottom but only 100 above. With WG = 0, a bullet at Px = −300 is
                ' retired and one at −299 continues.
                If ch_Jiki1_1_Shot1_1_Px(i) <= -300 + WG Or ch_Jiki1_1_Shot1_1_Px(i) >= B270 + 300 + WG Or ch_Jiki1_1_Shot1_1_Py(i) <= -100 Or ch_Jiki1_1_Shot1_1_Py(i) >= B480 + 300 Then
                    ' Retired slots are parked at −5550, −5550, far outside the play area, before
                    ' the enemy loop below still runs for them this frame.
                    ch_Jiki1_1_Shot1_1_Px(i) = -5550
                    ch_Jiki1_1_Shot1_1_Py(i) = -5550
                    ch_Jiki1_1_Shot1_1_Active(i) = 0
                End If

                'ch_Jiki1_1_Shot1_1とch_Tekiの衝突判定
                For j = 0 To 64
                    '設定則通常ｴﾈﾐｰとの衝突判定
                    If (j >= 0 And j <= 39) Or (j >= 42 And j <= 53) Then
                        ' Regular enemies (0–39 and 42–53) are only hittable once their Py reaches
                        ' 190. Indices 58–64 match no branch in this loop, so bullets never hit
                        ' them here.
                        If ch_Teki1_1_Py(j) >= 190 Then
                            ' Axis-aligned overlap of a 30×30 shot box with a 30×60 enemy box.
                            ' Example: shot at (100, 200) and enemy at (120, 180) give 130 ≥ 120,
                            ' 100 ≤ 150, 230 ≥ 180 and 200 ≤ 240, so it hits.
                            If ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 30 _
                            And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 60 Then
                                'ボーナスボーナスの発生処理
                                If m_Laser_On = 0 Then
                                    ' BonBon is only raised while m_Laser_On is 0; the hit itself
                                    ' is recorded either way.
                                    ch_Teki1_1_BonBon(j) = 1
                                End If
                                ' Clearing Active does not leave the j loop, so one bullet can
                                ' mark Stb for several overlapping enemies in the same frame.
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ' Stb(shot, enemy) is read by the display pass and, as Stb(j, i),
                                ' by MoveJiki1_1_Stb1_1_Shot1_1 to draw sparks and spawn
                                ' fragments.
                                ch_Jiki1_1_Shot1_1_Stb(i, j) = 1
                            End If
                        End If
                    End If
                    '中ボス1の衝突判定
                    If j = 40 Then
                        ' Slot 40 can be hit from Py −100 onward, well before regular enemies,
                        ' which wait until 190.
                        If ch_Teki1_1_Py(j) >= -100 Then
                            If ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 30 _
                            And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 60 Then
                                'ボーナスボーナスの発生処理
                                If m_Back_No >= 1 And m_Back_No <= 6 Then
                                    If m_Laser_On = 0 Then
                                        If m_GameTime >= 3400 Then
                                            ch_Teki1_1_BonBon(j) = 1
                                        End If
                                    End If
                                End If
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, j) = 1
                            End If
                        End If
                    End If
                    '中ボス2の衝突判定
                    If j = 41 Then
                        If ch_Teki1_1_Py(j) >= -100 Then
                            If ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 30 _
                            And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 60 Then
                                'ボーナスボーナスの発生処理
                                If m_Back_No >= 1 And m_Back_No <= 6 Then
                                    If m_Laser_On = 0 Then
                                        ' Slot 41 follows the same rule as slot 40, but its
                                        ' game-time threshold is 3750.
                                        If m_GameTime >= 3750 Then
                                            ch_Teki1_1_BonBon(j) = 1
                                        End If
                                    End If
                                End If
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, j) = 1
                            End If
                        End If
                    End If
                    '最終ボスの衝突判定
                    If j = 54 Then
                        If ch_Teki1_1_Py(j) >= -100 Then
                            If ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 30 _
                            And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 60 Then
                                'ボーナスボーナスの発生処理
                                If m_Back_No >= 1 And m_Back_No <= 7 Then
                                    If m_Laser_On = 0 Then
                                        If m_GameTime >= 4000 Then
                                            ch_Teki1_1_BonBon(j) = 1
                                        End If
                                    End If
                                End If
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, j) = 1
                            End If
                        End If
                    End If
                    '撃破後背景が全部上に上がる中ボス1の衝突判定
                    If j = 55 Then
                        ' Slot 55 only becomes hittable once its Py reaches 360.
                        If ch_Teki1_1_Py(j) >= 360 Then
                            If ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 30 _
                            And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 60 Then
                                'ボーナスボーナスの発生処理
                                If m_Laser_On = 0 Then
                                    ch_Teki1_1_BonBon(j) = 1
                                End If
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, j) = 1
                            End If
                        End If
                    End If
                    '撃破後時間が逆行する中ボス2,3の衝突判定
                    If j = 56 Or j = 57 Then
                        ' Slots 56 and 57 only become hittable once Py reaches 580, and their
                        ' BonBon depends on the laser flag alone.
                        If ch_Teki1_1_Py(j) >= 580 Then
                            If ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 30 _
                            And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 60 Then
                                'ボーナスボーナスの発生処理
                                If m_Laser_On = 0 Then
                                    ch_Teki1_1_BonBon(j) = 1
                                End If
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, j) = 1
                            End If
                        End If
                    End If


                Next j

            End If
        Next i


    End Sub
    'Jiki1_1_Shot1_1の表示処理をする
    Private Sub DisplayJiki1_1Shot1_1(ByVal CanvasWork As Bitmap)
        ' g keeps the identity transform and is used only for the muzzle flash, so the flash stays
        ' aligned with the player while each bullet is drawn through its own rotated Graphics.
        Dim g As Graphics = Graphics.FromImage(CanvasWork)
        Dim i, j As Integer
        For i = 0 To ch_Jiki1_1_Shot1_1_MAX
            If ch_Jiki1_1_Shot1_1_Active(i) = 1 Then
                '自機Shot1_1の表示処理
                If m_Jiki_No = 1 Then
                    ' Each bullet is rotated by 90° plus its heading in degrees, about its own
                    ' position. A heading of 270° gives 360°, so upward bullets are drawn
                    ' unrotated, and a 90° downward bullet is turned 180°.
                    Dim myMatrix As New Drawing2D.Matrix
                    myMatrix.RotateAt(90D + ch_Jiki1_1_Shot1_1_Dr(i) * 180D / Math.PI, New Point(ch_Jiki1_1_Shot1_1_Px(i), ch_Jiki1_1_Shot1_1_Py(i)))
                    ' A fresh Graphics per bullet holds only this bullet's transform. It and the
                    ' matrix are disposed at the end of the block, so the rotation never carries
                    ' over to the next bullet.
                    With Graphics.FromImage(CanvasWork)
                        .Transform = myMatrix
                        ' Nothing is drawn unless ch_Jiki1_1_Shot1_1_No is within 1 to 12, the
                        ' same range that sets headings in the move pass.
                        If ch_Jiki1_1_Shot1_1_No >= 1 And ch_Jiki1_1_Shot1_1_No <= 12 Then
                            If i >= 0 And i <= 19 Then
                                ' The central band draws the whole sprite scaled to 14×40, centred
                                ' on the bullet. The other bands draw only a 6×40 strip from the
                                ' image's top-left corner at native size, giving a thinner bullet.
                                .DrawImage(PicJiki1_1_Shot00.Image, CInt(ch_Jiki1_1_Shot1_1_Px(i) - 7), CInt(ch_Jiki1_1_Shot1_1_Py(i) - 20), 14, 40)
                            End If
                            If i >= 20 And i <= 279 Then
                                .DrawImage(PicJiki1_1_Shot00.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(i) - 3, ch_Jiki1_1_Shot1_1_Py(i) - 20), New Size(6, 40)), New Rectangle(New Point(0, 0), New Size(6, 40)), GraphicsUnit.Pixel)
                            End If
                            If i >= 60 And i <= 99 Then
                                .DrawImage(PicJiki1_1_Shot00.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(i) - 3, ch_Jiki1_1_Shot1_1_Py(i) - 20), New Size(6, 40)), New Rectangle(New Point(0, 0), New Size(6, 40)), GraphicsUnit.Pixel)
                            End If
                            If i >= 100 And i <= 179 Then
                                .DrawImage(PicJiki1_1_Shot00.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(i) - 3, ch_Jiki1_1_Shot1_1_Py(i) - 20), New Size(6, 40)), New Rectangle(New Point(0, 0), New Size(6, 40)), GraphicsUnit.Pixel)
                            End If
                            If i >= 180 And i <= 279 Then
                                .DrawImage(PicJiki1_1_Shot00.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(i) - 3, ch_Jiki1_1_Shot1_1_Py(i) - 20), New Size(6, 40)), New Rectangle(New Point(0, 0), New Size(6, 40)), GraphicsUnit.Pixel)
                            End If
                            ' Stf is a one-shot flag. The flash is drawn once at the player
                            ' position (ch_Jiki1_1_Px, ch_Jiki1_1_Py) and then cleared, so it
                            ' shows for one frame each time it is set.
                            If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
                                'ch_Jiki1_1_Shot1_1_Cshotmaxの発射タイミング
                                g.DrawImage(PicJiki1_1_Shot00_Stf00.Image, ch_Jiki1_1_Px + 1, ch_Jiki1_1_Py - 29, 48, 32)
                                ch_Jiki1_1_Shot1_1_Stf(i) = 0
                            End If
                        End If
                        .Dispose()
                    End With
                    myMatrix.Dispose()
                End If
                If m_Jiki_No = 2 Then
                    Dim myMatrix As New Drawing2D.Matrix
                    myMatrix.RotateAt(90D + ch_Jiki1_1_Shot1_1_Dr(i) * 180D / Math.PI, New Point(ch_Jiki1_1_Shot1_1_Px(i), ch_Jiki1_1_Shot1_1_Py(i)))
                    With Graphics.FromImage(CanvasWork)
                        .Transform = myMatrix
                        If ch_Jiki1_1_Shot1_1_No >= 1 And ch_Jiki1_1_Shot1_1_No <= 12 Then
                            If i >= 0 And i <= 19 Then
                                ' Same scheme for the second ship type with a larger sprite: the
                                ' whole image at 24×64 for the central band, and a 12×64 strip
                                ' otherwise.
                                .DrawImage(PicJiki1_1_Shot10.Image, CInt(ch_Jiki1_1_Shot1_1_Px(i) - 12), CInt(ch_Jiki1_1_Shot1_1_Py(i) - 32), 24, 64)
                            End If
                            If i >= 20 And i <= 279 Then
                                .DrawImage(PicJiki1_1_Shot10.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(i) - 6, ch_Jiki1_1_Shot1_1_Py(i) - 32), New Size(12, 64)), New Rectangle(New Point(0, 0), New Size(12, 64)), GraphicsUnit.Pixel)
                            End If
                            If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
                                'ch_Jiki1_1_Shot1_1_Cshotmaxの発射タイミング
                                g.DrawImage(PicJiki1_1_Shot10_Stf00.Image, ch_Jiki1_1_Px - 12, ch_Jiki1_1_Py - 29, 74, 52)
                                ch_Jiki1_1_Shot1_1_Stf(i) = 0
                            End If
                        End If
                        .Dispose()
                    End With
                    myMatrix.Dispose()
                End If
                If m_Jiki_No = 3 Then
                    Dim myMatrix As New Drawing2D.Matrix
                    myMatrix.RotateAt(90D + ch_Jiki1_1_Shot1_1_Dr(i) * 180D / Math.PI, New Point(ch_Jiki1_1_Shot1_1_Px(i), ch_Jiki1_1_Shot1_1_Py(i)))
                    With Graphics.FromImage(CanvasWork)
                        .Transform = myMatrix
                        If ch_Jiki1_1_Shot1_1_No >= 1 And ch_Jiki1_1_Shot1_1_No <= 12 Then
                            If i >= 0 And i <= 19 Then
                                ' Third ship type: a 32×64 full sprite for the central band and a
                                ' 14×64 strip otherwise.
                                .DrawImage(PicJiki1_1_Shot20.Image, CInt(ch_Jiki1_1_Shot1_1_Px(i) - 16), CInt(ch_Jiki1_1_Shot1_1_Py(i) - 32), 32, 64)
                            End If
                            If i >= 20 And i <= 279 Then
                                .DrawImage(PicJiki1_1_Shot20.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(i) - 7, ch_Jiki1_1_Shot1_1_Py(i) - 32), New Size(14, 64)), New Rectangle(New Point(0, 0), New Size(14, 64)), GraphicsUnit.Pixel)
                            End If
                            If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
                                'ch_Jiki1_1_Shot1_1_Cshotmaxの発射タイミング
                                g.DrawImage(PicJiki1_1_Shot20_Stf00.Image, ch_Jiki1_1_Px - 12, ch_Jiki1_1_Py - 29, 74, 52)
                                ch_Jiki1_1_Shot1_1_Stf(i) = 0
                            End If
                        End If
                        .Dispose()
                    End With
                    myMatrix.Dispose()
                End If
                If m_Jiki_No = 4 Then
                    Dim myMatrix As New Drawing2D.Matrix
                    myMatrix.RotateAt(90D + ch_Jiki1_1_Shot1_1_Dr(i) * 180D / Math.PI, New Point(ch_Jiki1_1_Shot1_1_Px(i), ch_Jiki1_1_Shot1_1_Py(i)))
                    With Graphics.FromImage(CanvasWork)
                        .Transform = myMatrix
                        If ch_Jiki1_1_Shot1_1_No >= 1 And ch_Jiki1_1_Shot1_1_No <= 12 Then
                            If i >= 0 And i <= 19 Then
                                ' The fourth ship type uses the same sizes and offsets as the
                                ' third, with its own images.
                                .DrawImage(PicJiki1_1_Shot30.Image, CInt(ch_Jiki1_1_Shot1_1_Px(i) - 16), CInt(ch_Jiki1_1_Shot1_1_Py(i) - 32), 32, 64)
                            End If
                            If i >= 20 And i <= 279 Then
                                .DrawImage(PicJiki1_1_Shot30.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(i) - 7, ch_Jiki1_1_Shot1_1_Py(i) - 32), New Size(14, 64)), New Rectangle(New Point(0, 0), New Size(14, 64)), GraphicsUnit.Pixel)
                            End If
                            If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
                                'ch_Jiki1_1_Shot1_1_Cshotmaxの発射タイミング
                                g.DrawImage(PicJiki1_1_Shot30_Stf00.Image, ch_Jiki1_1_Px - 12, ch_Jiki1_1_Py - 29, 74, 52)
                                ch_Jiki1_1_Shot1_1_Stf(i) = 0
                            End If
                        End If

                        .Dispose()
                    End With
                    myMatrix.Dispose()
                End If


                ' Draws a spark burst for each hit recorded in Stb. It only runs for bullets that
                ' are still active at draw time.
                For j = 0 To 64
                    '自機Shot1_1と衝突判定されたチャ－ジ状態にあるなら～
                    If ch_Jiki1_1_Shot1_1_Stb(i, j) = 1 Then
                        ' Sparks are skipped for enemies more than 120 above the top and for
                        ' enemies whose BonBon flag is set.
                        If ch_Teki1_1_Py(j) >= -120 And ch_Teki1_1_BonBon(j) = 0 Then
                            ' Unlike the move pass, the vertical test uses Py − 30 ≥ enemy Py, so
                            ' the bullet must be between 30 and 60 below the enemy's top. Example:
                            ' for an enemy at Py 200, bullet Py must be 230 to 260.
                            If ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 30 _
                            And ch_Jiki1_1_Shot1_1_Py(i) - 30 >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 60 Then
                                Dim myMatrix As New Drawing2D.Matrix
                                myMatrix.RotateAt(90D + ch_Jiki1_1_Shot1_1_Dr(i) * 180D / Math.PI, New Point(ch_Jiki1_1_Shot1_1_Px(i), ch_Jiki1_1_Shot1_1_Py(i)))
                                With Graphics.FromImage(CanvasWork)
                                    .Transform = myMatrix
                                    ' Four 24×38 sparks at bullet Px −36, +12, −24 and 0. The
                                    ' outer pair sits 30 below the enemy top and the inner pair 20
                                    ' below, all under the bullet's rotation.
                                    .DrawImage(PicMyshot1ygy.Image, CInt(ch_Jiki1_1_Shot1_1_Px(i) - 24 - 12), ch_Teki1_1_Py(j) + 30, 24, 38)
                                    .DrawImage(PicMyshot1ygy.Image, CInt(ch_Jiki1_1_Shot1_1_Px(i) + 24 - 12), ch_Teki1_1_Py(j) + 30, 24, 38)
                                    .DrawImage(PicMyshot1ygy.Image, CInt(ch_Jiki1_1_Shot1_1_Px(i) - 12 - 12), ch_Teki1_1_Py(j) + 20, 24, 38)
                                    .DrawImage(PicMyshot1ygy.Image, CInt(ch_Jiki1_1_Shot1_1_Px(i) + 12 - 12), ch_Teki1_1_Py(j) + 20, 24, 38)
                                    .Dispose()
                                End With

                                ' Drawing the burst uses up the hit: the bullet is deactivated and
                                ' the pair's Stb mark cleared, so the fragment mover spawns
                                ' nothing more for the pair unless it is marked again.
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, j) = 0
                                myMatrix.Dispose()
                            End If
                        End If

                    End If

                Next j

            End If

        Next i

        ' Disposes the untransformed Graphics once every bullet has been handled.
        g.Dispose()
    End Sub
    'Jiki1_1_Stb1_1_Shot1_1の初期化処理をする
    Private Sub InitJiki1_1_Stb1_1_Shot1_1()
        ' Resets every fragment slot, 65 × (ch_Jiki1_1_Shot1_1_MAX + 1) × 8 of them; the arrays
        ' must be at least that large. Each is parked at −2550, −3550 with zero velocity and
        ' marked inactive.
        Dim i, j, k As Integer
        For i = 0 To 64
            For j = 0 To ch_Jiki1_1_Shot1_1_MAX
                For k = 0 To 7
                    ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) = -2550
                    ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) = -3550
                    ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k) = 0
                    ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k) = 0
                    ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 0
                    ' Sxyct is zeroed here and again on each spawn.
                    ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(i, j, k) = 0
                Next k
            Next j
        Next i

    End Sub
    'Jiki1_1_Stb1_1_Shot1_1の移動と衝突判定と状態セット処理をする
    Private Sub MoveJiki1_1_Stb1_1_Shot1_1()
        ' For each enemy i, bullet j and fragment k, this spawns fragments while Stb(j, i) is set,
        ' then moves them and retires them off screen. The enemy and bullet indices are in the
        ' reverse order of Stb's.
        Dim i, j, k As Integer
        'Jiki1_1_Stb1_1_Shot1_1が存在するならその移動処理をする
        For i = 0 To 64
            For j = 0 To ch_Jiki1_1_Shot1_1_MAX
                For k = 0 To 7
                    'Jiki1_1_Shot1_1とEnemy1のＨｉｔ判定直後なら
                    If ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 0 And ch_Jiki1_1_Shot1_1_Stb(j, i) = 1 Then
                        ' Fragments spawn at enemy Px + 15, Py + 15. 30 \ 2 is integer division
                        ' giving 15, the centre of a 30-wide box.
                        ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) = ch_Teki1_1_Px(i) + (30 \ 2)
                        ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) = ch_Teki1_1_Py(i) + (30 \ 2)
                        ' Each axis velocity is the difference of two Rnd.Next(20) draws shifted
                        ' by −4. Draws 12 and 5 give 3, and draws 5 and 12 give −11, so the spread
                        ' leans left and up.
                        ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k) = (Rnd.Next(20) - Rnd.Next(20)) - 4
                        ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k) = (Rnd.Next(20) - Rnd.Next(20)) - 4
                        ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 1
                        ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(i, j, k) = 0
                    End If

                    ' A newly spawned fragment also moves on the frame it spawns.
                    If ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 1 Then
                        ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) += ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k)
                        ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) += ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k)
                        ' A zero velocity is replaced with −20 after this frame's move. Such a
                        ' fragment stays still for one frame and then moves 20 left or up per
                        ' frame, so it always reaches an edge.
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k) = 0 Then
                            ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k) = -(20)
                        End If
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k) = 0 Then
                            ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k) = -(20)
                        End If

                        ' Fragments are bounded by the fixed WG1366 × HG768 area with a 100
                        ' margin, not by the bullet field bounds.
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) <= -100 Or ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) >= WG1366 + 100 _
                            Or ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) <= -100 Or ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) >= HG768 + 100 Then
                            ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) = -2550
                            ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) = -3550
                            ' The first fragment to leave clears Stb(j, i), which stops further
                            ' spawns for the pair. The pair's other fragments keep flying until
                            ' they leave too.
                            ch_Jiki1_1_Shot1_1_Stb(j, i) = 0
                            ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 0
                        End If


                    End If

                Next k

            Next j

        Next i

    End Sub

#End Region

End Class
