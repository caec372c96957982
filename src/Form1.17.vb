' Draws one frame of up to 56 enemy slots onto a bitmap passed in by the caller, but only while
' m_Back_No is 6. Each active slot whose BonBon value is 0 is painted by a block chosen from its
' index. These blocks read per-slot position, spread, rotation and strip-length arrays held on the
' form. A slot with a positive BonBon value is handed to Ptn_ch_Teki1_1_BonBon_Cnt instead. Many
' parts come in mirrored left/right pairs around a vertical axis at Px+15, so one spread value
' moves both halves equally. Parts that swing are drawn through extra Graphics objects that carry
' a rotation matrix; everything else goes through one shared, untransformed Graphics that lives
' for the whole loop.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CanvasWork is drawn on in place and nothing is returned. Every Graphics object below,
    ''' rotated or not, is opened on this same bitmap, so all of them paint into one image.
    ''' </summary>
    Private Sub DisplayEnemy0_55_St6(ByVal CanvasWork As Bitmap)
        Dim i As Integer
        ' Any other stage number skips the whole method, so no Graphics is created and nothing is
        ' drawn.
        If (m_Back_No = 6) Then
            ' This Graphics has no transform. It is shared by every unrotated part of every slot
            ' and is disposed once, after the loop.
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            ' The bound is fixed at 55, so every per-slot array read below (Active, BonBon, Px, Py
            ' and the rest) needs indexes 0 through 55 to exist.
            For i = 0 To 55
                ' Only the exact value 1 counts as active. Any other value skips both the drawing
                ' and the BonBon call for this slot.
                If (ch_Teki1_1_Active(i) = 1) Then
                    ' A slot is drawn normally only at BonBon 0. Indexes 38, 39, 42 to 53 and 55
                    ' match none of the blocks below, so this branch draws nothing for them.
                    If (ch_Teki1_1_BonBon(i) = 0) Then
                        ' Indexes 0 to 6 share one layout. The first strip is 7*BkfCnt tall and
                        ' its top is pulled up by the same amount, so its bottom edge stays at
                        ' Py+4 while it grows upward. With BkfCnt 3 it is 21 pixels tall, from
                        ' Py-17 to Py+4; at BkfCnt 0 it has no height.
                        If (i >= 0 And i <= 6) Then
                            '【ステージ１－１】メカメカ

                            'kurumaasi
                            g.DrawImage(PicSt6_Hou0_0_Bkf00.Image, ch_Teki1_1_Px(i) - 2, ch_Teki1_1_Py(i) - 12 + 16 - 7 * ch_Teki1_1_BkfCnt1_1(i), 34, 7 * CInt(ch_Teki1_1_BkfCnt1_1(i)))
                            ' This part is drawn after the strip, so it covers the strip where
                            ' they overlap. All three images here share the centre line x = Px+15:
                            ' the 52-wide part starts at Px-11, the 34-wide strip at Px-2 and the
                            ' 28-wide part at Px+1.
                            g.DrawImage(PicSt6_Hou0_0.Image, ch_Teki1_1_Px(i) - 11, ch_Teki1_1_Py(i) - 12, 52, 54)

                            'Hover
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                ' Inside the band from Py 80 to B480-100, the lower part jitters
                                ' upward by Rnd.Next(12), which is 0 to 11 pixels chosen afresh on
                                ' each frame. Outside the band it stays fixed at Py+24. Both
                                ' bounds are inclusive, and if B480-100 is below 80 the band is
                                ' empty.
                                g.DrawImage(PicSt6_Hou0_1.Image, ch_Teki1_1_Px(i) + 1, ch_Teki1_1_Py(i) - 12 + 36 - Rnd.Next(12), 28, 48)
                            Else
                                ' Same placement as the jittered case without the random shift, so
                                ' the part rests at the lowest point of that range.
                                g.DrawImage(PicSt6_Hou0_1.Image, ch_Teki1_1_Px(i) + 1, ch_Teki1_1_Py(i) - 12 + 36, 28, 48)
                            End If

                        End If


                        ' Indexes 7 to 20 build a wider layout. Indexes 17 to 20 also fall in this
                        ' range and get extra swinging arms in the nested block further down.
                        ' Teki1_1_Kaihei2_6 runs first, so whatever it changes is already in place
                        ' for the draws that follow.
                        If (i >= 7 And i <= 20) Then
                            '【ステージ２－４】メカ２
                            Teki1_1_Kaihei2_6((i))

                            'hane(oyaSita)
                            g.DrawImage(PicSt6_Sfs0_1.Image, CInt(ch_Teki1_1_Px(i) - 5 - 20 - 0.2 * CDbl(ch_Teki1_1_Rt1_2(i))), CInt(ch_Teki1_1_Py(i) - 12 + 21 - 20 + 2 * CDbl(ch_Teki1_1_Rt1_3(i))), 40, 60)
                            ' The two 40-wide wings mirror each other about x = Px+15, with
                            ' centres at Px-5-0.2*Rt1_2 and Px+35+0.2*Rt1_2. With Rt1_2 = 50 they
                            ' sit at Px-15 and Px+45, 30 pixels either side. Rt1_3 moves both
                            ' wings the same way vertically, 2 pixels per unit.
                            g.DrawImage(PicSt6_Sfs0_1.Image, CInt(ch_Teki1_1_Px(i) - 5 + 20 + 0.2 * CDbl(ch_Teki1_1_Rt1_2(i))), CInt(ch_Teki1_1_Py(i) - 12 + 21 - 20 + 2 * CDbl(ch_Teki1_1_Rt1_3(i))), 40, 60)

                            'kurumaasi
                            g.DrawImage(PicSt6_Hou0_0.Image, ch_Teki1_1_Px(i) - 11, ch_Teki1_1_Py(i) - 12, 52, 54)
                            ' Left side unit: a 10-wide strip and a 52-wide part, both shifted
                            ' left by 0.4*Rt1_2. Like the central strip, this strip grows upward 7
                            ' pixels per BkfCnt, here from a bottom edge fixed at Py-21.
                            g.DrawImage(PicSt6_Sfs0_0_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 11 - 26 - 0.4 * CDbl(ch_Teki1_1_Rt1_2(i)) + 21 + 13), ch_Teki1_1_Py(i) - 12 - 17 + 8 - 7 * ch_Teki1_1_BkfCnt1_1(i), 10, 7 * CInt(ch_Teki1_1_BkfCnt1_1(i)))
                            g.DrawImage(PicSt6_Hou0_0.Image, CInt(ch_Teki1_1_Px(i) - 11 - 26 - 0.4 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 12 - 17, 52, 54)
                            ' The right side unit mirrors the left about x = Px+15. The strip
                            ' centres are Px+2-0.4*Rt1_2 and Px+28+0.4*Rt1_2, each 13+0.4*Rt1_2
                            ' from the axis.
                            g.DrawImage(PicSt6_Sfs0_0_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 11 + 26 + 0.4 * CDbl(ch_Teki1_1_Rt1_2(i)) + 21 - 13), ch_Teki1_1_Py(i) - 12 - 17 + 8 - 7 * ch_Teki1_1_BkfCnt1_1(i), 10, 7 * CInt(ch_Teki1_1_BkfCnt1_1(i)))
                            g.DrawImage(PicSt6_Hou0_0.Image, CInt(ch_Teki1_1_Px(i) - 11 + 26 + 0.4 * CDbl(ch_Teki1_1_Rt1_2(i))), ch_Teki1_1_Py(i) - 12 - 17, 52, 54)

                            ' This strip grows both ways. Its width is 4.4*BkfCnt and its left
                            ' edge moves back by 2.2*BkfCnt, so its centre never moves; its height
                            ' grows upward 14 per step from a fixed bottom. With BkfCnt 5 it is 22
                            ' by 70 and starts 11 pixels further left than at 0. CInt rounds the
                            ' width, so BkfCnt 3 gives 13.2, rounded to 13.
                            g.DrawImage(PicSt6_Sfs0_2_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 20 - 35 - 0.4 * CDbl(ch_Teki1_1_Rt1_2(i)) - 2.4 * CDbl(ch_Teki1_1_Rt1_3(i)) + 13 + 22 - 2.2 * ch_Teki1_1_BkfCnt1_1(i)), ch_Teki1_1_Py(i) - 12 - 17 - 47 + 28 - 14 * CInt(ch_Teki1_1_BkfCnt1_1(i)), CInt(4.4 * ch_Teki1_1_BkfCnt1_1(i)), 14 * CInt(ch_Teki1_1_BkfCnt1_1(i)))
                            ' The 70 by 140 parts move outward by 0.4*Rt1_2 + 2.4*Rt1_3 on each
                            ' side. Rt1_3 does not move the side units above horizontally, so
                            ' among the horizontal spreads it only pushes these outer parts.
                            g.DrawImage(PicSt6_Sfs0_2.Image, CInt(ch_Teki1_1_Px(i) - 20 - 35 - 0.4 * CDbl(ch_Teki1_1_Rt1_2(i)) - 2.4 * CDbl(ch_Teki1_1_Rt1_3(i))), ch_Teki1_1_Py(i) - 12 - 17 - 47, 70, 140)
                            g.DrawImage(PicSt6_Sfs0_2_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 20 + 35 + 0.4 * CDbl(ch_Teki1_1_Rt1_2(i)) + 2.4 * CDbl(ch_Teki1_1_Rt1_3(i)) + 13 + 22 - 2.2 * ch_Teki1_1_BkfCnt1_1(i)), ch_Teki1_1_Py(i) - 12 - 17 - 47 + 28 - 14 * CInt(ch_Teki1_1_BkfCnt1_1(i)), CInt(4.4 * ch_Teki1_1_BkfCnt1_1(i)), 14 * CInt(ch_Teki1_1_BkfCnt1_1(i)))
                            g.DrawImage(PicSt6_Sfs0_2.Image, CInt(ch_Teki1_1_Px(i) - 20 + 35 + 0.4 * CDbl(ch_Teki1_1_Rt1_2(i)) + 2.4 * CDbl(ch_Teki1_1_Rt1_3(i))), ch_Teki1_1_Py(i) - 12 - 17 - 47, 70, 140)

                            ' Indexes 17 to 20 add a long centre piece and two arms hung below it.
                            ' Teki1_1_Kaihei9_10 is called here, before the arm angles are read
                            ' from Rt1_10.
                            If (i >= 17 And i <= 20) Then

                                Teki1_1_Kaihei9_10((i))

                                'youyokuri
                                g.DrawImage(PicSt6_Sfs0_3.Image, ch_Teki1_1_Px(i) - 30, ch_Teki1_1_Py(i) - 12 + 51, 90, 282)

                                ' Each arm gets its own Graphics on the same bitmap, so its
                                ' rotation affects only that arm. g keeps no transform, and later
                                ' draws through it stay upright.
                                Dim bCopy2 As Graphics
                                Dim r As New Drawing2D.Matrix
                                ' RotateAt takes degrees and turns about the given point. That
                                ' point is the centre of the 52 by 54 part drawn below at (Px-11,
                                ' Py+133): 26 across and 27 down. The angle is 1.5*Rt1_10 rounded
                                ' by CInt, so Rt1_10 = 3 gives 4.5, which banker's rounding turns
                                ' into 4, and Rt1_10 = 10 gives 15.
                                r.RotateAt(CInt(1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 11 + 26, ch_Teki1_1_Py(i) - 12 + 51 + 14 + 80 + 27))
                                bCopy2 = Graphics.FromImage(CanvasWork)
                                bCopy2.Transform = r
                                '右

                                bCopy2.DrawImage(PicSt6_Hou0_0.Image, ch_Teki1_1_Px(i) - 11, ch_Teki1_1_Py(i) - 12 + 51 + 14 + 80, 52, 54)

                                ' Same inclusive band test as the plain hover. Here the lower part
                                ' is placed 32 below the arm's top instead of 36, and it is drawn
                                ' through the rotated Graphics so it swings with the arm.
                                If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                    bCopy2.DrawImage(PicSt6_Hou0_1.Image, ch_Teki1_1_Px(i) + 1, ch_Teki1_1_Py(i) - 12 + 51 + 14 + 80 + 32 - Rnd.Next(12), 28, 48)
                                Else
                                    bCopy2.DrawImage(PicSt6_Hou0_1.Image, ch_Teki1_1_Px(i) + 1, ch_Teki1_1_Py(i) - 12 + 51 + 14 + 80 + 32, 28, 48)
                                End If

                                Dim bCopy As Graphics
                                Dim q As New Drawing2D.Matrix
                                ' The upper arm turns by the negated angle about its own centre at
                                ' (Px+15, Py+80). CInt rounds 4.5 and -4.5 to 4 and -4, so the two
                                ' arms swing by equal amounts in opposite directions.
                                q.RotateAt(CInt(-1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 11 + 26, ch_Teki1_1_Py(i) - 12 + 51 + 14 + 27))
                                bCopy = Graphics.FromImage(CanvasWork)
                                bCopy.Transform = q
                                '右

                                bCopy.DrawImage(PicSt6_Hou0_0.Image, ch_Teki1_1_Px(i) - 11, ch_Teki1_1_Py(i) - 12 + 51 + 14, 52, 54)

                                If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                    bCopy.DrawImage(PicSt6_Hou0_1.Image, ch_Teki1_1_Px(i) + 1, ch_Teki1_1_Py(i) - 12 + 51 + 14 + 32 - Rnd.Next(12), 28, 48)
                                Else
                                    bCopy.DrawImage(PicSt6_Hou0_1.Image, ch_Teki1_1_Px(i) + 1, ch_Teki1_1_Py(i) - 12 + 51 + 14 + 32, 28, 48)
                                End If

                                ' The matrices and both extra Graphics objects are disposed here
                                ' because a fresh pair is created for every matching slot on every
                                ' frame.
                                r.Dispose()
                                bCopy2.Dispose()
                                q.Dispose()
                                bCopy.Dispose()
                            End If

                        End If

                        ' Indexes 21 to 29 show an unrotated base with a rotating copy of the
                        ' small hover unit on top. Teki1_1_Kaihei9_10 runs before Rt1_10 is read
                        ' below.
                        If (i >= 21 And i <= 29) Then
                            '【ステージ２－５】メカ３
                            Teki1_1_Kaihei9_10((i))

                            ' Every third slot of this group, 23, 26 and 29, also gets a large
                            ' back image. Its two strips are centred at Px-7 and Px+37, 22 either
                            ' side of Px+15. Each widens by 4.4 and grows upward by 16 per BkfCnt
                            ' from a bottom edge at Py-56.
                            If (i = 23 Or i = 26 Or i = 29) Then
                                g.DrawImage(PicSt6_Sfs0_2_Bkf00.Image, CInt(ch_Teki1_1_Px(i) + 15 - 22 - 2.2 * ch_Teki1_1_BkfCnt1_1(i)), ch_Teki1_1_Py(i) - 84 + 28 - 16 * CInt(ch_Teki1_1_BkfCnt1_1(i)), CInt(4.4 * ch_Teki1_1_BkfCnt1_1(i)), 16 * CInt(ch_Teki1_1_BkfCnt1_1(i)))


                                g.DrawImage(PicSt6_Sfs0_2_Bkf00.Image, CInt(ch_Teki1_1_Px(i) + 15 + 22 - 2.2 * ch_Teki1_1_BkfCnt1_1(i)), ch_Teki1_1_Py(i) - 84 + 28 - 16 * CInt(ch_Teki1_1_BkfCnt1_1(i)), CInt(4.4 * ch_Teki1_1_BkfCnt1_1(i)), 16 * CInt(ch_Teki1_1_BkfCnt1_1(i)))
                                ' The 168-wide image starts at Px-69, so it is also centred on
                                ' Px+15. It is drawn after its strips, so it covers them where
                                ' they overlap.
                                g.DrawImage(PicK_Hou_0_000.Image, ch_Teki1_1_Px(i) - 69, ch_Teki1_1_Py(i) - 84, 168, 198)

                            End If

                            'kurumaasi
                            g.DrawImage(PicSt6_Hou0_0_Bkf00.Image, ch_Teki1_1_Px(i) - 2, ch_Teki1_1_Py(i) - 28 + 16 - 7 * ch_Teki1_1_BkfCnt1_1(i), 34, 7 * CInt(ch_Teki1_1_BkfCnt1_1(i)))
                            ' The base is drawn after its strip, whose bottom edge is fixed at
                            ' Py-12. The base is 86 tall and starts at Py-28, 16 pixels above the
                            ' rotated unit drawn next.
                            g.DrawImage(PicSt6_Hou0_0_0.Image, ch_Teki1_1_Px(i) - 11, ch_Teki1_1_Py(i) - 28, 52, 86)

                            Dim bCopy As Graphics
                            Dim r As New Drawing2D.Matrix
                            ' The rotation centre (Px+15, Py+15) is the middle of the 52 by 54
                            ' part drawn below at (Px-11, Py-12), so that part turns in place. The
                            ' strip and hover part drawn through the same transform swing around
                            ' it.
                            r.RotateAt(CInt(1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 11 + 26, ch_Teki1_1_Py(i) - 12 + 27))
                            bCopy = Graphics.FromImage(CanvasWork)
                            bCopy.Transform = r
                            '右
                            bCopy.DrawImage(PicSt6_Hou0_0_Bkf00.Image, ch_Teki1_1_Px(i) - 2, ch_Teki1_1_Py(i) - 12 + 16 - 7 * ch_Teki1_1_BkfCnt1_1(i), 34, 7 * CInt(ch_Teki1_1_BkfCnt1_1(i)))
                            bCopy.DrawImage(PicSt6_Hou0_0.Image, ch_Teki1_1_Px(i) - 11, ch_Teki1_1_Py(i) - 12, 52, 54)
                            'Hover
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                ' Same jitter band as the 0 to 6 layout, but this draw goes
                                ' through the rotated Graphics, so the random shift follows the
                                ' rotated vertical.
                                bCopy.DrawImage(PicSt6_Hou0_1.Image, ch_Teki1_1_Px(i) + 1, ch_Teki1_1_Py(i) - 12 + 36 - Rnd.Next(12), 28, 48)
                            Else
                                bCopy.DrawImage(PicSt6_Hou0_1.Image, ch_Teki1_1_Px(i) + 1, ch_Teki1_1_Py(i) - 12 + 36, 28, 48)
                            End If

                            ' Both objects are freed before the next slot, because a new matrix
                            ' and Graphics are made each time.
                            r.Dispose()
                            bCopy.Dispose()
                        End If

                        ' Indexes 30 to 33 form the largest layout, with three spread values:
                        ' Rt1_2, Rt1_3 and Rt1_4 each push mirrored parts outward. Both
                        ' Teki1_1_Kaihei2_6 and Teki1_1_Kaihei9_10 run before any drawing.
                        If (i >= 30 And i <= 33) Then
                            '【ステージ２－８】ダイヤメタル 
                            Teki1_1_Kaihei2_6((i))
                            Teki1_1_Kaihei9_10((i))

                            'hane(oya)
                            g.DrawImage(PicSt6_Sfs4_1.Image, CInt(ch_Teki1_1_Px(i) - 45 - 60 - 0.5 * CDbl(ch_Teki1_1_Rt1_2(i))), ch_Teki1_1_Py(i) - 125 + 141, 120, 190)
                            ' The wing centres are Px-45-0.5*Rt1_2 and Px+75+0.5*Rt1_2, symmetric
                            ' about Px+15. With Rt1_2 = 20 they are at Px-55 and Px+85, 70 pixels
                            ' either side.
                            g.DrawImage(PicSt6_Sfs4_1.Image, CInt(ch_Teki1_1_Px(i) - 45 + 60 + 0.5 * CDbl(ch_Teki1_1_Rt1_2(i))), ch_Teki1_1_Py(i) - 125 + 141, 120, 190)

                            ' The central strip is 42 wide starting at Px-6, so it is centred on
                            ' Px+15. It grows upward 12 per BkfCnt from a bottom edge at Py-6. The
                            ' 240 by 280 body drawn next starts at Px-105, shares that centre and
                            ' covers the strip where they overlap.
                            g.DrawImage(PicSt6_Sfs4_0_Bkf00.Image, ch_Teki1_1_Px(i) - 6, ch_Teki1_1_Py(i) - 125 + 119 - 12 * ch_Teki1_1_BkfCnt1_1(i), 42, 12 * CInt(ch_Teki1_1_BkfCnt1_1(i)))
                            g.DrawImage(PicSt6_Sfs4_0.Image, ch_Teki1_1_Px(i) - 105, ch_Teki1_1_Py(i) - 125, 240, 280)


                            'youyokuri
                            g.DrawImage(PicSt6_Sfs4_3.Image, CInt(ch_Teki1_1_Px(i) - 15 - 30 - 0.5 * CDbl(ch_Teki1_1_Rt1_2(i)) - 7.9 * CDbl(ch_Teki1_1_Rt1_3(i)) - 7.5 * CDbl(ch_Teki1_1_Rt1_4(i))), ch_Teki1_1_Py(i) - 125 + 43 + 54, 60, 300)
                            ' These pieces move outward by 0.5*Rt1_2 + 7.9*Rt1_3 + 7.5*Rt1_4 on
                            ' each side. They are the only draws in this block that use Rt1_4.
                            g.DrawImage(PicSt6_Sfs4_3.Image, CInt(ch_Teki1_1_Px(i) - 15 + 30 + 0.5 * CDbl(ch_Teki1_1_Rt1_2(i)) + 7.9 * CDbl(ch_Teki1_1_Rt1_3(i)) + 7.5 * CDbl(ch_Teki1_1_Rt1_4(i))), ch_Teki1_1_Py(i) - 125 + 43 + 54, 60, 300)

                            '左
                            g.DrawImage(PicSt6_Sfs4_5.Image, CInt(ch_Teki1_1_Px(i) - 43 - 58 - 0.5 * CDbl(ch_Teki1_1_Rt1_2(i)) - 7.9 * CDbl(ch_Teki1_1_Rt1_3(i)) - 38), ch_Teki1_1_Py(i) - 125 + 43 - 201, 116, 286)   '画像の横１枚分の幅
                            ' Left and right use two different images rather than one image twice.
                            ' With width 116 their centres are Px-81-s and Px+111+s, where s is
                            ' 0.5*Rt1_2 + 7.9*Rt1_3, again symmetric about Px+15.
                            g.DrawImage(PicSt6_Sfs4_6.Image, CInt(ch_Teki1_1_Px(i) - 43 + 58 + 0.5 * CDbl(ch_Teki1_1_Rt1_2(i)) + 7.9 * CDbl(ch_Teki1_1_Rt1_3(i)) + 38), ch_Teki1_1_Py(i) - 125 + 43 - 201, 116, 286)   '画像の横１枚分の幅
                            g.DrawImage(PicSt6_Sfs4_2.Image, CInt(ch_Teki1_1_Px(i) - 44 - 59 - 0.5 * CDbl(ch_Teki1_1_Rt1_2(i)) - 7.9 * CDbl(ch_Teki1_1_Rt1_3(i))), ch_Teki1_1_Py(i) - 125 + 43, 118, 188)   '画像の横１枚分の幅
                            ' Both 118-wide pieces share the same shift s, with centres at Px-44-s
                            ' and Px+74+s.
                            g.DrawImage(PicSt6_Sfs4_2.Image, CInt(ch_Teki1_1_Px(i) - 44 + 59 + 0.5 * CDbl(ch_Teki1_1_Rt1_2(i)) + 7.9 * CDbl(ch_Teki1_1_Rt1_3(i))), ch_Teki1_1_Py(i) - 125 + 43, 118, 188)   '画像の横１枚分の幅


                            Dim bCopy2 As Graphics
                            Dim r1 As New Drawing2D.Matrix
                            ' The pivot is the centre of the 60 by 70 part drawn next: its left
                            ' edge plus 30 and its top plus 35. The pivot X repeats the left-edge
                            ' expression, so a change to one needs the same change to the other,
                            ' or the part will orbit instead of turning in place.
                            r1.RotateAt(CInt(1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 44 - 59 - 0.5 * CDbl(ch_Teki1_1_Rt1_2(i)) - 7.9 * CDbl(ch_Teki1_1_Rt1_3(i)) + 29 + 30, ch_Teki1_1_Py(i) - 125 + 43 + 70 + 35))
                            bCopy2 = Graphics.FromImage(CanvasWork)
                            bCopy2.Transform = r1
                            bCopy2.DrawImage(PicSt6_Sfs4_7.Image, CInt(ch_Teki1_1_Px(i) - 44 - 59 - 0.5 * CDbl(ch_Teki1_1_Rt1_2(i)) - 7.9 * CDbl(ch_Teki1_1_Rt1_3(i)) + 29), ch_Teki1_1_Py(i) - 125 + 43 + 70, 60, 70)

                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                ' The lower piece sits 6 across and 47 down from the rotated
                                ' part's corner, and uses the same inclusive Py band as the other
                                ' hover draws.
                                bCopy2.DrawImage(PicSt6_Sfs4_8.Image, CInt(ch_Teki1_1_Px(i) - 44 - 59 - 0.5 * CDbl(ch_Teki1_1_Rt1_2(i)) - 7.9 * CDbl(ch_Teki1_1_Rt1_3(i)) + 29 + 6), ch_Teki1_1_Py(i) - 125 + 43 + 70 + 47 - Rnd.Next(12), 48, 58)
                            Else
                                bCopy2.DrawImage(PicSt6_Sfs4_8.Image, CInt(ch_Teki1_1_Px(i) - 44 - 59 - 0.5 * CDbl(ch_Teki1_1_Rt1_2(i)) - 7.9 * CDbl(ch_Teki1_1_Rt1_3(i)) + 29 + 6), ch_Teki1_1_Py(i) - 125 + 43 + 70 + 47, 48, 58)
                            End If

                            Dim bCopy3 As Graphics
                            Dim r2 As New Drawing2D.Matrix
                            ' The mirror arm uses the negated angle and the right-hand shift, so
                            ' both arms tilt by equal amounts in opposite directions.
                            r2.RotateAt(CInt(-1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 44 + 59 + 0.5 * CDbl(ch_Teki1_1_Rt1_2(i)) + 7.9 * CDbl(ch_Teki1_1_Rt1_3(i)) + 29 + 30, ch_Teki1_1_Py(i) - 125 + 43 + 70 + 35))
                            bCopy3 = Graphics.FromImage(CanvasWork)
                            bCopy3.Transform = r2
                            '右
                            bCopy3.DrawImage(PicSt6_Sfs4_7.Image, CInt(ch_Teki1_1_Px(i) - 44 + 59 + 0.5 * CDbl(ch_Teki1_1_Rt1_2(i)) + 7.9 * CDbl(ch_Teki1_1_Rt1_3(i)) + 29), ch_Teki1_1_Py(i) - 125 + 43 + 70, 60, 70)

                            'Hover
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                bCopy3.DrawImage(PicSt6_Sfs4_8.Image, CInt(ch_Teki1_1_Px(i) - 44 + 59 + 0.5 * CDbl(ch_Teki1_1_Rt1_2(i)) + 7.9 * CDbl(ch_Teki1_1_Rt1_3(i)) + 29 + 6), ch_Teki1_1_Py(i) - 125 + 43 + 70 + 47 - Rnd.Next(12), 48, 58)
                            Else
                                bCopy3.DrawImage(PicSt6_Sfs4_8.Image, CInt(ch_Teki1_1_Px(i) - 44 + 59 + 0.5 * CDbl(ch_Teki1_1_Rt1_2(i)) + 7.9 * CDbl(ch_Teki1_1_Rt1_3(i)) + 29 + 6), ch_Teki1_1_Py(i) - 125 + 43 + 70 + 47, 48, 58)
                            End If


                            ' These two 140 by 240 parts are the last draws on g for this slot, so
                            ' they land over the earlier g draws. Each strip is 50 wide and starts
                            ' 45 in from its part's left edge, so it is centred on the part. It
                            ' grows upward 21 per BkfCnt from a bottom edge at Py-168.
                            g.DrawImage(PicSt6_Sfs4_4_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 55 - 70 - 0.5 * CDbl(ch_Teki1_1_Rt1_2(i)) - 2.6 * CDbl(ch_Teki1_1_Rt1_3(i)) + 45), ch_Teki1_1_Py(i) - 125 + 43 - 164 + 78 - 21 * CInt(ch_Teki1_1_BkfCnt1_1(i)), 50, 21 * CInt(ch_Teki1_1_BkfCnt1_1(i)))
                            g.DrawImage(PicSt6_Sfs4_4.Image, CInt(ch_Teki1_1_Px(i) - 55 - 70 - 0.5 * CDbl(ch_Teki1_1_Rt1_2(i)) - 2.6 * CDbl(ch_Teki1_1_Rt1_3(i))), ch_Teki1_1_Py(i) - 125 + 43 - 164, 140, 240)
                            g.DrawImage(PicSt6_Sfs4_4_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 55 + 70 + 0.5 * CDbl(ch_Teki1_1_Rt1_2(i)) + 2.6 * CDbl(ch_Teki1_1_Rt1_3(i)) + 45), ch_Teki1_1_Py(i) - 125 + 43 - 164 + 78 - 21 * CInt(ch_Teki1_1_BkfCnt1_1(i)), 50, 21 * CInt(ch_Teki1_1_BkfCnt1_1(i)))
                            ' The part centres are Px-55-s and Px+85+s, where s is 0.5*Rt1_2 +
                            ' 2.6*Rt1_3.
                            g.DrawImage(PicSt6_Sfs4_4.Image, CInt(ch_Teki1_1_Px(i) - 55 + 70 + 0.5 * CDbl(ch_Teki1_1_Rt1_2(i)) + 2.6 * CDbl(ch_Teki1_1_Rt1_3(i))), ch_Teki1_1_Py(i) - 125 + 43 - 164, 140, 240)

                            ' Both matrices and both rotated Graphics are released here because
                            ' they are created per slot on every frame.
                            r1.Dispose()
                            bCopy2.Dispose()
                            r2.Dispose()
                            bCopy3.Dispose()
                        End If

                        ' Slot 34 alone uses this layout. Rt1_2 is its only spread value and moves
                        ' the outer pairs by 5.5, 3 and 1.5 pixels per unit.
                        If (i = 34) Then
                            '【ステージ２－９】ミックスマップ
                            Teki1_1_Kaihei2_6((i))
                            Teki1_1_Kaihei9_10((i))

                            'hane
                            g.DrawImage(PicSt6_Sfs5_1_Bkf00.Image, ch_Teki1_1_Px(i) - 13, ch_Teki1_1_Py(i) - 52 - 46 + 49 - 14 * CInt(ch_Teki1_1_BkfCnt1_1(i)), 56, 14 * CInt(ch_Teki1_1_BkfCnt1_1(i)))
                            ' The strip is 56 wide from Px-13 and grows upward 14 per BkfCnt from
                            ' a bottom edge at Py-49. It is centred on Px+15, like the 154-wide
                            ' part from Px-62 that covers it and the 198-wide part from Px-84.
                            g.DrawImage(PicSt6_Sfs5_1.Image, ch_Teki1_1_Px(i) - 62, ch_Teki1_1_Py(i) - 52 - 46, 154, 200)
                            g.DrawImage(PicSt6_Sfs5_0.Image, ch_Teki1_1_Px(i) - 84, ch_Teki1_1_Py(i) - 52, 198, 134)

                            'youyokuri
                            g.DrawImage(PicSt6_Sfs5_2.Image, CInt(ch_Teki1_1_Px(i) - 44 - 59 - 5.5 * CDbl(ch_Teki1_1_Rt1_2(i))), ch_Teki1_1_Py(i) - 52 - 100, 118, 188)   '画像の横１枚分の幅
                            ' With width 118, the pair's centres are Px-44-5.5*Rt1_2 and
                            ' Px+74+5.5*Rt1_2. With Rt1_2 = 4 that is Px-66 and Px+96, 81 either
                            ' side of Px+15.
                            g.DrawImage(PicSt6_Sfs5_2.Image, CInt(ch_Teki1_1_Px(i) - 44 + 59 + 5.5 * CDbl(ch_Teki1_1_Rt1_2(i))), ch_Teki1_1_Py(i) - 52 - 100, 118, 188)   '画像の横１枚分の幅

                            '上
                            g.DrawImage(PicSt6_Sfs5_5.Image, CInt(ch_Teki1_1_Px(i) - 95 - 110 - 3 * CDbl(ch_Teki1_1_Rt1_2(i)) - 68), ch_Teki1_1_Py(i) - 52 - 100 + 19 - 113, 220, 358)   '画像の横１枚分の幅
                            ' The top pair uses separate left and right images and sits 113 above
                            ' the side pair below. Its 220-wide images are centred at
                            ' Px-163-3*Rt1_2 and Px+193+3*Rt1_2.
                            g.DrawImage(PicSt6_Sfs5_6.Image, CInt(ch_Teki1_1_Px(i) - 95 + 110 + 3 * CDbl(ch_Teki1_1_Rt1_2(i)) + 68), ch_Teki1_1_Py(i) - 52 - 100 + 19 - 113, 220, 358)   '画像の横１枚分の幅
                            '左
                            g.DrawImage(PicSt6_Sfs5_3.Image, CInt(ch_Teki1_1_Px(i) - 70 - 85 - 3 * CDbl(ch_Teki1_1_Rt1_2(i))), ch_Teki1_1_Py(i) - 52 - 100 + 19, 170, 460)   '画像の横１枚分の幅
                            ' The 170-wide pair is centred at Px-70-3*Rt1_2 and Px+100+3*Rt1_2.
                            g.DrawImage(PicSt6_Sfs5_3.Image, CInt(ch_Teki1_1_Px(i) - 70 + 85 + 3 * CDbl(ch_Teki1_1_Rt1_2(i))), ch_Teki1_1_Py(i) - 52 - 100 + 19, 170, 460)   '画像の横１枚分の幅

                            ' The strip widens by 6 and grows upward by 18 per BkfCnt. Its left
                            ' edge backs off by 3 per step, so it stays centred on the 200-wide
                            ' part drawn next, at Px-85-1.5*Rt1_2, with its bottom edge fixed at
                            ' Py-205.
                            g.DrawImage(PicSt6_Sfs5_4_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 85 - 100 - 1.5 * CDbl(ch_Teki1_1_Rt1_2(i)) + 70 + 30 - 3 * ch_Teki1_1_BkfCnt1_1(i)), ch_Teki1_1_Py(i) - 52 - 100 + 19 - 151 + 79 - 18 * CInt(ch_Teki1_1_BkfCnt1_1(i)), 6 * ch_Teki1_1_BkfCnt1_1(i), 18 * CInt(ch_Teki1_1_BkfCnt1_1(i)))
                            g.DrawImage(PicSt6_Sfs5_4.Image, CInt(ch_Teki1_1_Px(i) - 85 - 100 - 1.5 * CDbl(ch_Teki1_1_Rt1_2(i))), ch_Teki1_1_Py(i) - 52 - 100 + 19 - 151, 200, 250)
                            ' Mirror of the left pair, centred at Px+115+1.5*Rt1_2.
                            g.DrawImage(PicSt6_Sfs5_4_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 85 + 100 + 1.5 * CDbl(ch_Teki1_1_Rt1_2(i)) + 70 + 30 - 3 * ch_Teki1_1_BkfCnt1_1(i)), ch_Teki1_1_Py(i) - 52 - 100 + 19 - 151 + 79 - 18 * CInt(ch_Teki1_1_BkfCnt1_1(i)), 6 * ch_Teki1_1_BkfCnt1_1(i), 18 * CInt(ch_Teki1_1_BkfCnt1_1(i)))
                            g.DrawImage(PicSt6_Sfs5_4.Image, CInt(ch_Teki1_1_Px(i) - 85 + 100 + 1.5 * CDbl(ch_Teki1_1_Rt1_2(i))), ch_Teki1_1_Py(i) - 52 - 100 + 19 - 151, 200, 250)


                            Dim bCopy2 As Graphics
                            Dim r1 As New Drawing2D.Matrix
                            ' The pivot is the centre of the 70 by 70 part placed 65 across and
                            ' 162 down inside the left 200 by 250 part, so that part turns in
                            ' place by the rounded value of 1.5*Rt1_10 degrees.
                            r1.RotateAt(CInt(1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 85 - 100 - 1.5 * CDbl(ch_Teki1_1_Rt1_2(i)) + 65 + 35, ch_Teki1_1_Py(i) - 52 - 100 + 19 - 151 + 162 + 35))
                            bCopy2 = Graphics.FromImage(CanvasWork)
                            bCopy2.Transform = r1
                            bCopy2.DrawImage(PicSt6_Sfs5_7.Image, CInt(ch_Teki1_1_Px(i) - 85 - 100 - 1.5 * CDbl(ch_Teki1_1_Rt1_2(i)) + 65), ch_Teki1_1_Py(i) - 52 - 100 + 19 - 151 + 162, 70, 70)
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                ' The lower piece uses the same inclusive band test. It sits 6
                                ' across and 38 down within the rotated part.
                                bCopy2.DrawImage(PicSt6_Sfs5_8.Image, CInt(ch_Teki1_1_Px(i) - 85 - 100 - 1.5 * CDbl(ch_Teki1_1_Rt1_2(i)) + 65 + 6), ch_Teki1_1_Py(i) - 52 - 100 + 19 - 151 + 162 + 38 - Rnd.Next(12), 58, 67)
                            Else
                                bCopy2.DrawImage(PicSt6_Sfs5_8.Image, CInt(ch_Teki1_1_Px(i) - 85 - 100 - 1.5 * CDbl(ch_Teki1_1_Rt1_2(i)) + 65 + 6), ch_Teki1_1_Py(i) - 52 - 100 + 19 - 151 + 162 + 38, 58, 67)
                            End If

                            Dim bCopy3 As Graphics
                            Dim r2 As New Drawing2D.Matrix
                            ' The right counterpart turns by the negated angle about its own
                            ' centre.
                            r2.RotateAt(CInt(-1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 85 + 100 + 1.5 * CDbl(ch_Teki1_1_Rt1_2(i)) + 65 + 35, ch_Teki1_1_Py(i) - 52 - 100 + 19 - 151 + 162 + 35))
                            bCopy3 = Graphics.FromImage(CanvasWork)
                            bCopy3.Transform = r2
                            bCopy3.DrawImage(PicSt6_Sfs5_7.Image, CInt(ch_Teki1_1_Px(i) - 85 + 100 + 1.5 * CDbl(ch_Teki1_1_Rt1_2(i)) + 65), ch_Teki1_1_Py(i) - 52 - 100 + 19 - 151 + 162, 70, 70)
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                bCopy3.DrawImage(PicSt6_Sfs5_8.Image, CInt(ch_Teki1_1_Px(i) - 85 + 100 + 1.5 * CDbl(ch_Teki1_1_Rt1_2(i)) + 65 + 6), ch_Teki1_1_Py(i) - 52 - 100 + 19 - 151 + 162 + 38 - Rnd.Next(12), 58, 67)
                            Else
                                bCopy3.DrawImage(PicSt6_Sfs5_8.Image, CInt(ch_Teki1_1_Px(i) - 85 + 100 + 1.5 * CDbl(ch_Teki1_1_Rt1_2(i)) + 65 + 6), ch_Teki1_1_Py(i) - 52 - 100 + 19 - 151 + 162 + 38, 58, 67)
                            End If

                            ' Both rotated Graphics and their matrices are freed before the next
                            ' slot.
                            r1.Dispose()
                            bCopy2.Dispose()
                            r2.Dispose()
                            bCopy3.Dispose()
                        End If

                        ' Slots 35 and 36 share a fixed body with two legs, each moved outward by
                        ' 2.1*Rt1_2. The two 30-wide strips, at Px-24 and Px+24, are centred at
                        ' Px-9 and Px+39, 24 either side of Px+15. They grow upward 19 per BkfCnt
                        ' from Py-63.
                        If (i = 35 Or i = 36) Then
                            Teki1_1_Kaihei2_6((i))

                            g.DrawImage(PicSt6_Sfs6_0_Bkf01.Image, ch_Teki1_1_Px(i) - 24, ch_Teki1_1_Py(i) - 84 + 21 - 19 * ch_Teki1_1_BkfCnt1_1(i), 30, 19 * CInt(ch_Teki1_1_BkfCnt1_1(i)))
                            g.DrawImage(PicSt6_Sfs6_0_Bkf01.Image, ch_Teki1_1_Px(i) + 24, ch_Teki1_1_Py(i) - 84 + 21 - 19 * ch_Teki1_1_BkfCnt1_1(i), 30, 19 * CInt(ch_Teki1_1_BkfCnt1_1(i)))
                            ' The 168-wide body from Px-69 is centred on Px+15. It is drawn after
                            ' the strips, so it covers them.
                            g.DrawImage(PicSt6_Sfs6_3o.Image, ch_Teki1_1_Px(i) - 69, ch_Teki1_1_Py(i) - 84, 168, 198)
                            g.DrawImage(PicSt6_Sfs6_4o.Image, CInt(ch_Teki1_1_Px(i) - 9 - 24 - 2.1 * CDbl(ch_Teki1_1_Rt1_2(i))), ch_Teki1_1_Py(i) - 84 + 63, 48, 190)  '856 270
                            ' With width 48, the leg centres are Px-9-2.1*Rt1_2 and
                            ' Px+39+2.1*Rt1_2. At Rt1_2 = 0 they line up with the two strips, and
                            ' they move apart from there.
                            g.DrawImage(PicSt6_Sfs6_5o.Image, CInt(ch_Teki1_1_Px(i) - 9 + 24 + 2.1 * CDbl(ch_Teki1_1_Rt1_2(i))), ch_Teki1_1_Py(i) - 84 + 63, 48, 190)  '730 270
                        End If

                        ' Slot 37 reads no spread or rotation value, so only BkfCnt changes its
                        ' look. Its three strips grow upward: the 64-wide one from Px-17, centred
                        ' on Px+15, by 15 per step from Py-83, and the 30-wide pair centred at
                        ' Px-67 and Px+97 by 19 per step from Py-113.
                        If (i = 37) Then
                            Teki1_1_Kaihei2_6((i))

                            g.DrawImage(PicSt6_Sfs6_0_Bkf00.Image, ch_Teki1_1_Px(i) - 17, ch_Teki1_1_Py(i) - 134 + 51 - 15 * ch_Teki1_1_BkfCnt1_1(i), 64, 15 * CInt(ch_Teki1_1_BkfCnt1_1(i)))
                            g.DrawImage(PicSt6_Sfs6_0_Bkf01.Image, ch_Teki1_1_Px(i) - 82, ch_Teki1_1_Py(i) - 134 + 21 - 19 * ch_Teki1_1_BkfCnt1_1(i), 30, 19 * CInt(ch_Teki1_1_BkfCnt1_1(i)))
                            g.DrawImage(PicSt6_Sfs6_0_Bkf01.Image, ch_Teki1_1_Px(i) + 82, ch_Teki1_1_Py(i) - 134 + 21 - 19 * ch_Teki1_1_BkfCnt1_1(i), 30, 19 * CInt(ch_Teki1_1_BkfCnt1_1(i)))
                            ' The body images are drawn in this order, so each later image covers
                            ' the earlier ones where they overlap. They are 240, 164 and 266 wide,
                            ' starting at Px-105, Px-67 and Px-118, so each is centred on Px+15.
                            g.DrawImage(PicSt6_Sfs6_0.Image, ch_Teki1_1_Px(i) - 105, ch_Teki1_1_Py(i) - 134, 240, 298)
                            g.DrawImage(PicSt6_Sfs6_1.Image, ch_Teki1_1_Px(i) - 67, ch_Teki1_1_Py(i) - 134 + 150, 164, 200)
                            g.DrawImage(PicSt6_Sfs6_2.Image, ch_Teki1_1_Px(i) - 118, ch_Teki1_1_Py(i) - 134 + 99, 266, 380)

                        End If

                        ' Slots 40 and 41 are drawn entirely through one rotated Graphics.
                        If (i = 40 Or i = 41) Then
                            If (m_Back_No = 6) Then
                                '【ステージ１－１】メカメカ
                                Dim bCopy2 As Graphics
                                Dim r1 As New Drawing2D.Matrix
                                ' The rotation is -90+Mr1_1 degrees about (Px+15, Py+15). Mr1_1 =
                                ' 90 leaves the slot upright, and Mr1_1 = 0 turns it by -90
                                ' degrees.
                                r1.RotateAt(-90 + ch_Teki1_1_Mr1_1(i), New Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                                bCopy2 = Graphics.FromImage(CanvasWork)
                                ' Ten stretched copies of a 16 by 16 corner of one image follow,
                                ' in left/right pairs 60 apart. The first four pairs sit 200, 150,
                                ' 100 and 50 above Py-85 and circle on radius 40, 30, 20 and 10 at
                                ' 20*Mr1_1 degrees, so Mr1_1 = 18 is one full turn. Each height is
                                ' 100+Sy and each top is raised by Sy/2, which keeps the vertical
                                ' centre fixed: Sy = 20 gives 120 tall, starting 10 higher. Left
                                ' copies read Sx1_1 and Sy1_1 and also shift left by Sx1_1; right
                                ' copies read Sx1_2 and Sy1_2.
                                bCopy2.Transform = r1
                                '音符の位置
                                bCopy2.DrawImage(PicMyshot1yg_h.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -15 - 30 - 115 + 40 * Math.Cos(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - ch_Teki1_1_Sx1_1(i), ch_Teki1_1_Py(i) - 85 - 200 + 40 * Math.Sin(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - CDbl(ch_Teki1_1_Sy1_1(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(60 + CDbl(ch_Teki1_1_Sx1_1(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_1(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                                '音符の位置
                                bCopy2.DrawImage(PicMyshot1yg_h.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -15 + 30 - 115 + 40 * Math.Cos(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180), ch_Teki1_1_Py(i) - 85 - 200 + 40 * Math.Sin(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - CDbl(ch_Teki1_1_Sy1_2(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(60 + CDbl(ch_Teki1_1_Sx1_2(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_2(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                                '音符の位置
                                bCopy2.DrawImage(PicMyshot1yg_h.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -15 - 30 - 65 + 30 * Math.Cos(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - ch_Teki1_1_Sx1_1(i), ch_Teki1_1_Py(i) - 85 - 150 + 30 * Math.Sin(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - CDbl(ch_Teki1_1_Sy1_1(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(60 + CDbl(ch_Teki1_1_Sx1_1(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_1(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                                '音符の位置
                                bCopy2.DrawImage(PicMyshot1yg_h.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -15 + 30 - 65 + 30 * Math.Cos(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180), ch_Teki1_1_Py(i) - 85 - 150 + 30 * Math.Sin(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - CDbl(ch_Teki1_1_Sy1_2(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(60 + CDbl(ch_Teki1_1_Sx1_2(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_2(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                                '音符の位置
                                bCopy2.DrawImage(PicMyshot1yg_h.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -15 - 30 - 25 + 20 * Math.Cos(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - ch_Teki1_1_Sx1_1(i), ch_Teki1_1_Py(i) - 85 - 100 + 20 * Math.Sin(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - CDbl(ch_Teki1_1_Sy1_1(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(60 + CDbl(ch_Teki1_1_Sx1_1(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_1(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                                '音符の位置
                                bCopy2.DrawImage(PicMyshot1yg_h.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -15 + 30 - 25 + 20 * Math.Cos(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180), ch_Teki1_1_Py(i) - 85 - 100 + 20 * Math.Sin(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - CDbl(ch_Teki1_1_Sy1_2(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(60 + CDbl(ch_Teki1_1_Sx1_2(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_2(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                                '音符の位置
                                bCopy2.DrawImage(PicMyshot1yg_h.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -15 - 30 - 10 + 10 * Math.Cos(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - ch_Teki1_1_Sx1_1(i), ch_Teki1_1_Py(i) - 85 - 50 + 10 * Math.Sin(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - CDbl(ch_Teki1_1_Sy1_1(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(60 + CDbl(ch_Teki1_1_Sx1_1(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_1(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                                '音符の位置
                                bCopy2.DrawImage(PicMyshot1yg_h.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -15 + 30 - 10 + 10 * Math.Cos(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180), ch_Teki1_1_Py(i) - 85 - 50 + 10 * Math.Sin(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - CDbl(ch_Teki1_1_Sy1_2(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(60 + CDbl(ch_Teki1_1_Sx1_2(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_2(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                                ' The last pair sits at Py-85 without circling and is 70+Sx/2 wide
                                ' instead of 60+Sx/2.
                                bCopy2.DrawImage(PicMyshot1yg_h.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -20 - 30 - ch_Teki1_1_Sx1_1(i), ch_Teki1_1_Py(i) - 85 - CDbl(ch_Teki1_1_Sy1_1(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(70 + CDbl(ch_Teki1_1_Sx1_1(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_1(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                                '音符の位置
                                bCopy2.DrawImage(PicMyshot1yg_h.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -20 + 30, ch_Teki1_1_Py(i) - 85 - CDbl(ch_Teki1_1_Sy1_2(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(70 + CDbl(ch_Teki1_1_Sx1_2(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_2(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                                '見かけ上の大きさ
                                bCopy2.DrawImage(PicSt6_Sfs7_0_Bkf00.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 52 + 28 - 140 + 14 * CInt(ch_Teki1_1_BkfCnt1_1(i))), New System.Drawing.Size(60, 140 - 14 * CInt(ch_Teki1_1_BkfCnt1_1(i)))), New Rectangle(New Point(0, 0), New Size(60, ch_Teki1_1_54_Bakuhatuen1_1_0_MAX)), GraphicsUnit.Pixel)
                                ' Unlike the strips in the other blocks, these shrink as BkfCnt
                                ' grows. The middle strip is 140-14*BkfCnt tall and these two are
                                ' 200-20*BkfCnt, each with its top moved down by the same amount.
                                ' Their bottom edges stay at Py-24 and Py-30, and all three reach
                                ' zero height at BkfCnt 10. These two are centred 47 either side
                                ' of Px+15.
                                bCopy2.DrawImage(PicSt6_Sfs7_2o_Bkf00.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + 15 - 47 - 14, ch_Teki1_1_Py(i) - 52 + 22 - 200 + 20 * CInt(ch_Teki1_1_BkfCnt1_1(i))), New System.Drawing.Size(28, 200 - 20 * CInt(ch_Teki1_1_BkfCnt1_1(i)))), New Rectangle(New Point(0, 0), New Size(28, 186)), GraphicsUnit.Pixel)
                                bCopy2.DrawImage(PicSt6_Sfs7_2o_Bkf00.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + 15 + 47 - 14, ch_Teki1_1_Py(i) - 52 + 22 - 200 + 20 * CInt(ch_Teki1_1_BkfCnt1_1(i))), New System.Drawing.Size(28, 200 - 20 * CInt(ch_Teki1_1_BkfCnt1_1(i)))), New Rectangle(New Point(0, 0), New Size(28, 186)), GraphicsUnit.Pixel)

                                ' The 118-wide piece from Px-44 is centred on Px+15. Its source
                                ' and destination sizes match, so it is drawn at its source pixel
                                ' size.
                                bCopy2.DrawImage(PicSt6_Sfs7_3o.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) - 44, ch_Teki1_1_Py(i) - 52 + 14), New System.Drawing.Size(118, 188)), New Rectangle(New Point(0, 0), New Size(118, 188)), GraphicsUnit.Pixel)
                                bCopy2.DrawImage(PicSt6_Sfs7_2o.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) - 99, ch_Teki1_1_Py(i) - 52), New System.Drawing.Size(218, 134)), New Rectangle(New Point(0, 0), New Size(218, 134)), GraphicsUnit.Pixel)

                                ' The matrix and rotated Graphics are freed inside the stage test,
                                ' before the next slot.
                                r1.Dispose()
                                bCopy2.Dispose()
                            End If

                        End If

                        ' Slot 54 draws the rotated full version only when D2_1D is 1. Any other
                        ' value falls through to a smaller unrotated version drawn on g.
                        If (i = 54) Then
                            If (m_Back_No = 6) Then
                                If (D2_1D = 1) Then
                                    Dim bCopy2 As Graphics
                                    Dim r1 As New Drawing2D.Matrix
                                    ' Same rotation rule as slots 40 and 41: -90+Mr1_1 degrees
                                    ' about (Px+15, Py+15).
                                    r1.RotateAt(-90 + ch_Teki1_1_Mr1_1(i), New Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                                    bCopy2 = Graphics.FromImage(CanvasWork)
                                    ' The ten copies repeat the layout of slots 40 and 41 with a
                                    ' different image. Each pair is 52 apart instead of 60, and
                                    ' the set is anchored at Py-185 instead of Py-85.
                                    bCopy2.Transform = r1
                                    '音符の位置
                                    bCopy2.DrawImage(picMyshot1ygg_l.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -15 - 26 - 115 + 40 * Math.Cos(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - ch_Teki1_1_Sx1_1(i), ch_Teki1_1_Py(i) - 185 - 200 + 40 * Math.Sin(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - CDbl(ch_Teki1_1_Sy1_1(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(60 + CDbl(ch_Teki1_1_Sx1_1(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_1(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                                    '音符の位置
                                    bCopy2.DrawImage(picMyshot1ygg_l.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -15 + 26 - 115 + 40 * Math.Cos(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180), ch_Teki1_1_Py(i) - 185 - 200 + 40 * Math.Sin(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - CDbl(ch_Teki1_1_Sy1_2(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(60 + CDbl(ch_Teki1_1_Sx1_2(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_2(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                                    '音符の位置
                                    bCopy2.DrawImage(picMyshot1ygg_l.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -15 - 26 - 65 + 30 * Math.Cos(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - ch_Teki1_1_Sx1_1(i), ch_Teki1_1_Py(i) - 185 - 150 + 30 * Math.Sin(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - CDbl(ch_Teki1_1_Sy1_1(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(60 + CDbl(ch_Teki1_1_Sx1_1(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_1(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                                    '音符の位置
                                    bCopy2.DrawImage(picMyshot1ygg_l.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -15 + 26 - 65 + 30 * Math.Cos(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180), ch_Teki1_1_Py(i) - 185 - 150 + 30 * Math.Sin(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - CDbl(ch_Teki1_1_Sy1_2(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(60 + CDbl(ch_Teki1_1_Sx1_2(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_2(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                                    '音符の位置
                                    bCopy2.DrawImage(picMyshot1ygg_l.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -15 - 26 - 25 + 20 * Math.Cos(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - ch_Teki1_1_Sx1_1(i), ch_Teki1_1_Py(i) - 185 - 100 + 20 * Math.Sin(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - CDbl(ch_Teki1_1_Sy1_1(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(60 + CDbl(ch_Teki1_1_Sx1_1(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_1(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                                    '音符の位置
                                    bCopy2.DrawImage(picMyshot1ygg_l.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -15 + 26 - 25 + 20 * Math.Cos(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180), ch_Teki1_1_Py(i) - 185 - 100 + 20 * Math.Sin(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - CDbl(ch_Teki1_1_Sy1_2(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(60 + CDbl(ch_Teki1_1_Sx1_2(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_2(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                                    '音符の位置
                                    bCopy2.DrawImage(picMyshot1ygg_l.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -15 - 26 - 10 + 10 * Math.Cos(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - ch_Teki1_1_Sx1_1(i), ch_Teki1_1_Py(i) - 185 - 50 + 10 * Math.Sin(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - CDbl(ch_Teki1_1_Sy1_1(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(60 + CDbl(ch_Teki1_1_Sx1_1(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_1(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                                    '音符の位置
                                    bCopy2.DrawImage(picMyshot1ygg_l.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -15 + 26 - 10 + 10 * Math.Cos(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180), ch_Teki1_1_Py(i) - 185 - 50 + 10 * Math.Sin(20 * ch_Teki1_1_Mr1_1(i) * Math.PI / 180) - CDbl(ch_Teki1_1_Sy1_2(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(60 + CDbl(ch_Teki1_1_Sx1_2(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_2(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                                    bCopy2.DrawImage(picMyshot1ygg_l.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -20 - 26 - ch_Teki1_1_Sx1_1(i), ch_Teki1_1_Py(i) - 185 - CDbl(ch_Teki1_1_Sy1_1(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(70 + CDbl(ch_Teki1_1_Sx1_1(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_1(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                                    '音符の位置
                                    bCopy2.DrawImage(picMyshot1ygg_l.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + -20 + 26, ch_Teki1_1_Py(i) - 185 - CDbl(ch_Teki1_1_Sy1_2(i) / 2) - 0 * ch_Teki1_1_BkfCnt1_1(i)), New System.Drawing.Size(70 + CDbl(ch_Teki1_1_Sx1_2(i) / 2), 100 + CDbl(ch_Teki1_1_Sy1_2(i)) + 0 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                                    '見かけ上の大きさ
                                    bCopy2.DrawImage(PicSt6_Sfs7_0_Bkf00.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 134 + 59 - 140 + 14 * CInt(ch_Teki1_1_BkfCnt1_1(i))), New System.Drawing.Size(60, 140 - 14 * CInt(ch_Teki1_1_BkfCnt1_1(i)))), New Rectangle(New Point(0, 0), New Size(60, ch_Teki1_1_54_Bakuhatuen1_1_0_MAX)), GraphicsUnit.Pixel)
                                    ' These strips shrink in both directions. Their width is
                                    ' 76-7.6*BkfCnt and their left edge moves right by 3.8*BkfCnt,
                                    ' so their centres stay at Px+15-80 and Px+15+80. Their height
                                    ' is 210-21*BkfCnt above a bottom edge at Py-116; the middle
                                    ' strip keeps its bottom at Py-75. All of them reach zero at
                                    ' BkfCnt 10.
                                    bCopy2.DrawImage(PicSt6_Sfs7_0_Bkf01.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + 15 - 80 - 38 + 3.8 * ch_Teki1_1_BkfCnt1_1(i), ch_Teki1_1_Py(i) - 134 + 18 - 210 + 21 * CInt(ch_Teki1_1_BkfCnt1_1(i))), New System.Drawing.Size(76 - 7.6 * ch_Teki1_1_BkfCnt1_1(i), 210 - 21 * CInt(ch_Teki1_1_BkfCnt1_1(i)))), New Rectangle(New Point(0, 0), New Size(76, 188)), GraphicsUnit.Pixel)
                                    bCopy2.DrawImage(PicSt6_Sfs7_0_Bkf01.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + 15 + 80 - 38 + 3.8 * ch_Teki1_1_BkfCnt1_1(i), ch_Teki1_1_Py(i) - 134 + 18 - 210 + 21 * CInt(ch_Teki1_1_BkfCnt1_1(i))), New System.Drawing.Size(76 - 7.6 * ch_Teki1_1_BkfCnt1_1(i), 210 - 21 * CInt(ch_Teki1_1_BkfCnt1_1(i)))), New Rectangle(New Point(0, 0), New Size(76, 188)), GraphicsUnit.Pixel)

                                    ' The body parts are drawn last through the rotated Graphics,
                                    ' at source size. They are 240 wide from Px-105 and 162 wide
                                    ' from Px-66, both centred on Px+15.
                                    bCopy2.DrawImage(PicSt6_Sfs7_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) - 105, ch_Teki1_1_Py(i) - 134), New System.Drawing.Size(240, 298)), New Rectangle(New Point(0, 0), New Size(240, 298)), GraphicsUnit.Pixel)
                                    bCopy2.DrawImage(PicSt6_Sfs7_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) - 66, ch_Teki1_1_Py(i) - 134 + 85), New System.Drawing.Size(162, 424)), New Rectangle(New Point(0, 0), New Size(162, 424)), GraphicsUnit.Pixel)

                                    ' Freed before the next slot, as in the other rotated blocks.
                                    r1.Dispose()
                                    bCopy2.Dispose()
                                Else

                                    ' Two strips cut from a 12 by 8 corner of the source are drawn
                                    ' 10 wide at Px-1 and Px+21. They grow upward 10 per BkfCnt
                                    ' from a bottom edge at Py-4, and at BkfCnt 0 they are still 1
                                    ' pixel tall.
                                    g.DrawImage(picMyshot1yg.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + 10 - 11, ch_Teki1_1_Py(i) - 5 - 10 * CInt(ch_Teki1_1_BkfCnt1_1(i))), New System.Drawing.Size(10, 1 + 10 * CInt(ch_Teki1_1_BkfCnt1_1(i)))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                    '音符の位置
                                    g.DrawImage(picMyshot1yg.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) + 10 + 11, ch_Teki1_1_Py(i) - 5 - 10 * CInt(ch_Teki1_1_BkfCnt1_1(i))), New System.Drawing.Size(10, 1 + 10 * CInt(ch_Teki1_1_BkfCnt1_1(i)))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                    '体
                                    '見かけ上の大きさ
                                    g.DrawImage(PicSt6_Sfs7_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) - 105, ch_Teki1_1_Py(i) - 134), New System.Drawing.Size(240, 298)), New Rectangle(New Point(0, 0), New Size(240, 298)), GraphicsUnit.Pixel)
                                    ' Same two body images as the rotated version, at the same
                                    ' positions, but without rotation and without the shrinking
                                    ' strips.
                                    g.DrawImage(PicSt6_Sfs7_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(i) - 66, ch_Teki1_1_Py(i) - 134 + 85), New System.Drawing.Size(162, 424)), New Rectangle(New Point(0, 0), New Size(162, 424)), GraphicsUnit.Pixel)
                                End If
                            End If

                        End If

                    End If

                    ' This is a separate test rather than an Else. BonBon 0 draws the slot, a
                    ' positive value hands it to Ptn_ch_Teki1_1_BonBon_Cnt, and a negative value
                    ' does neither.
                    If (ch_Teki1_1_BonBon(i) > 0) Then
                        Ptn_ch_Teki1_1_BonBon_Cnt(i)
                    End If

                End If

            Next i

            ' Disposed only after every slot has been handled; the rotated Graphics objects were
            ' already freed inside their own blocks.
            g.Dispose()
        End If

    End Sub


End Class
