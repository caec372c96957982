' Paints the ch_Teki1_1 slots onto a caller-supplied bitmap, but only while m_Back_No equals 7, by
' stacking many PictureBox images at offsets from each slot's Px/Py position. The one method walks
' slots 0 to 55. A slot is painted only when its Active flag is 1 and its BonBon value is 0; a
' positive BonBon sends the slot to Ptn_ch_Teki1_1_BonBon_Cnt instead. The slot index alone picks
' which assembly of images is drawn. Most assemblies first call Teki1_1_Kaihei2_6, and often
' Teki1_1_Kaihei9_10, before reading the per-slot Rt1_ and BkfCnt1_1 arrays that spread, lift,
' grow and rotate the pieces. Draw order sets stacking, because each later DrawImage paints over
' earlier ones on the same bitmap, and every piece gets its own Graphics, some with a rotation
' Matrix attached.
Imports System   '*20200229
Imports System.IO   '*20200210
Imports System.Math   '*20200202
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The only output is pixels written into CanvasWork, plus whatever the Kaihei routines and
    ''' Ptn_ch_Teki1_1_BonBon_Cnt change. Graphics.FromImage throws if the bitmap has an indexed
    ''' pixel format, so CanvasWork must be a non-indexed bitmap. Every PicSt7_ PictureBox used by a
    ''' block must hold an image, because DrawImage throws ArgumentNullException on Nothing.
    ''' </summary>
    Private Sub DisplayEnemy0_55_St7(ByVal CanvasWork As Bitmap)

        ' Shared loop index. The blocks below compare it against fixed ranges, so renumbering
        ' slots changes which picture assembly a slot receives.
        Dim i As Integer

        ' For any other m_Back_No the whole method does nothing: no drawing happens, and no BonBon
        ' counting either, so a slot with a positive BonBon is not advanced here on those calls.
        If (m_Back_No = 7) Then

            ' The fixed bound covers 56 slots, so every ch_Teki1_1_ array read below needs at
            ' least 56 elements or index 55 raises IndexOutOfRangeException. Only the ranges
            ' tested further down get pictures. Slots 27 to 53 and 55 draw nothing even when
            ' active, though they still reach the BonBon count at the end.
            For i = 0 To 55

                ' Only the exact value 1 counts as active. Zero, negative or any other number
                ' skips the slot entirely, including the BonBon count below.
                If (ch_Teki1_1_Active(i) = 1) Then
                    '-------------------------------------
                    'Ps 2020/04/26
                    '-------------------------------------
                    If ch_Teki1_1_BonBon(i) = 0 Then   '<ADD> 20210624   <CHG> 20210715

                        '--------------------------------------------------
                        'Bg 2021/07/15
                        '--------------------------------------------------

                        If (0 <= i And i <= 7) Then

                            ' Slots 0 to 7 share one assembly. Both Kaihei calls run before any
                            ' coordinate is worked out. Any change they make to this slot's Rt1_2
                            ' or Rt1_10 is therefore seen by every piece drawn below in the same
                            ' call; moving them after the draws would show those values one call
                            ' late. Slots 8 to 13 call neither routine, and their blocks read no
                            ' Rt1_ array.
                            Call Teki1_1_Kaihei2_6(i)
                            ' Across the method, the blocks that read Rt1_10 for a rotation angle
                            ' are the ones that call Teki1_1_Kaihei9_10. Slots 14 to 18 call only
                            ' Teki1_1_Kaihei2_6 and read only Rt1_2.
                            Call Teki1_1_Kaihei9_10(i)

                            'Sfs0_2
                            '-----------------------------------------------
                            Dim g23 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Left Sfs0_2 copy, 56 wide. Its left edge is Px - 41 - 0.3*Rt1_2, so
                            ' its centre sits at Px - 13 - 0.3*Rt1_2. With Px = 100 and Rt1_2 = 10
                            ' it starts at CInt(56.0) = 56, and the right copy at CInt(118.0) =
                            ' 118, so the pair stays symmetric about Px + 15, the x the body below
                            ' rotates around.
                            g23.DrawImage(PicSt7_Sfs0_2.Image,
                                              CInt(ch_Teki1_1_Px(i) - 13 - 28 - 0.3 * ch_Teki1_1_Rt1_2(i)),
                                              ch_Teki1_1_Py(i) - 44 + 42,
                                            56, 120)   '*20200209

                            Dim g24 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Same y (Py - 2) and size as the left copy; only the sign of the
                            ' Rt1_2 term differs. A growing Rt1_2 therefore pushes the two copies
                            ' apart, each moving 0.3 pixels per unit outward.
                            g24.DrawImage(PicSt7_Sfs0_2.Image,
                                              CInt(ch_Teki1_1_Px(i) - 13 + 28 + 0.3 * ch_Teki1_1_Rt1_2(i)),
                                              ch_Teki1_1_Py(i) - 44 + 42,
                                            56, 120)   '*20200209

                            'Sfs0_3_Bkf00
                            '-----------------------------------------------
                            Dim g25 As Graphics = Graphics.FromImage(CanvasWork)
                            ' This strip grows upward from a fixed base. The height is
                            ' 13*BkfCnt1_1, and the top is Py - 52 minus that height, so the
                            ' bottom edge stays at Py - 52. BkfCnt1_1 = 3 gives a 39-pixel strip
                            ' from Py - 91 to Py - 52, and a count of 0 collapses it to zero
                            ' height. Sfs0_3, drawn next, spans Py - 73 to Py - 13 and paints over
                            ' the strip's lower part.
                            g25.DrawImage(PicSt7_Sfs0_3_Bkf00.Image,
                                              ch_Teki1_1_Px(i) - 25, ch_Teki1_1_Py(i) - 44 - 29 + 21 - 13 * ch_Teki1_1_BkfCnt1_1(i),
                                              80, 13 * ch_Teki1_1_BkfCnt1_1(i))   '*20200318

                            'Sfs0_3
                            '-----------------------------------------------
                            Dim g26 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Sfs0_3 is 100 wide at Px - 35 and so is centred on Px + 15 like the
                            ' rest of this assembly. It is painted after the strip so it stays in
                            ' front of it.
                            g26.DrawImage(PicSt7_Sfs0_3.Image,
                                              ch_Teki1_1_Px(i) - 29 - 6, ch_Teki1_1_Py(i) - 44 - 29,
                                            100, 60)   '*20200209


                            '-----------------------------------------------
                            '珠まい 20210626
                            '-----------------------------------------------
                            Dim m1 As New System.Drawing.Drawing2D.Matrix
                            ' RotateAt takes whole degrees here. CInt rounds 1.5*Rt1_10 to the
                            ' nearest integer, with ties going to the even value, so Rt1_10 = 3
                            ' gives 4.5 and then 4, and Rt1_10 = 5 gives 7.5 and then 8. The pivot
                            ' (Px + 15, Py + 15) is the centre of the 58x118 Sfs0_0 drawn at (Px -
                            ' 14, Py - 44), so the body spins in place. Positive angles turn
                            ' clockwise on screen because y grows downward.
                            m1.RotateAt(CInt(1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 14 + 29, ch_Teki1_1_Py(i) - 44 + 59))

                            Dim g1 As Graphics = Graphics.FromImage(CanvasWork)
                            ' The Transform stays on g1 for every later draw through it. That is
                            ' why Sfs0_1 below is drawn with g1: it turns with Sfs0_0 about the
                            ' same pivot instead of staying upright.
                            g1.Transform = m1

                            'Sfs0_0
                            '-----------------------------------------------
                            g1.DrawImage(PicSt7_Sfs0_0.Image,
                                      ch_Teki1_1_Px(i) - 14, ch_Teki1_1_Py(i) - 44,
                                      58, 118)   '*20200212

                            'Sfs0_1
                            '-----------------------------------------------
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                ' Jitter applies only while the slot's own Py lies between 80 and
                                ' B480 - 100 inclusive. Inside that band Sfs0_1 is lifted by
                                ' whatever Rnd.Next(12) returns on this call; outside it the image
                                ' sits at the fixed offset Py + 24. The test reads the slot's Py,
                                ' not the drawn piece's y, and And evaluates both comparisons.
                                g1.DrawImage(PicSt7_Sfs0_1.Image,
                                          ch_Teki1_1_Px(i) - 3, ch_Teki1_1_Py(i) - 44 + 68 - Rnd.Next(12),
                                          36, 64)   '*20200209
                            Else
                                ' Out-of-band case: the same 36x64 box at (Px - 3, Py + 24) with
                                ' no random term, still under the rotation set on g1.
                                g1.DrawImage(PicSt7_Sfs0_1.Image,
                                          ch_Teki1_1_Px(i) - 3, ch_Teki1_1_Py(i) - 44 + 68,
                                          36, 64)   '*20200209
                            End If

                            ' Disposal comes after all draws of the block and is not inside a
                            ' Try/Finally. If a DrawImage above throws, these objects are left for
                            ' the garbage collector. Disposing these Graphics releases only their
                            ' drawing state; CanvasWork itself remains with the caller.
                            g23.Dispose()
                            g24.Dispose()
                            g25.Dispose()
                            g26.Dispose()
                            ' The matrix and g1 must both stay undisposed until the last draw
                            ' through g1 has run, which is why they are released only here.
                            m1.Dispose()
                            g1.Dispose()
                        End If

                        '---------------------------------------------------
                        '銃ちほ
                        '----------------------------------------------------
                        If (8 <= i And i <= 11) Then

                            'Sfs1_0_Bkf00
                            '-----------------------------------------------
                            Dim g3 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Slots 8 to 11 read only Px, Py and BkfCnt1_1. This strip grows
                            ' sideways and upward together. Its width is 6*BkfCnt1_1, with the
                            ' left edge moved back by half of that, so it stays centred at Px -
                            ' 15. Its height is 19*BkfCnt1_1 above a fixed bottom at Py - 56.
                            ' BkfCnt1_1 = 2 gives a 12x38 box starting at (Px - 21, Py - 94).
                            g3.DrawImage(PicSt7_Sfs1_0_Bkf00.Image,
                                              ch_Teki1_1_Px(i) + 15 - 30 - 3 * (ch_Teki1_1_BkfCnt1_1(i)), ch_Teki1_1_Py(i) - 79 + 23 - 19 * (ch_Teki1_1_BkfCnt1_1(i)),
                                             6 * ch_Teki1_1_BkfCnt1_1(i), 19 * ch_Teki1_1_BkfCnt1_1(i))   '*20200301

                            Dim g4 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Twin strip 60 pixels to the right, centred at Px + 45. With the
                            ' first strip it sits symmetric about Px + 15, the centre of the
                            ' 118-wide Sfs1_0 drawn next.
                            g4.DrawImage(PicSt7_Sfs1_0_Bkf00.Image,
                                              ch_Teki1_1_Px(i) + 15 + 30 - 3 * (ch_Teki1_1_BkfCnt1_1(i)), ch_Teki1_1_Py(i) - 79 + 23 - 19 * (ch_Teki1_1_BkfCnt1_1(i)),
                                             6 * ch_Teki1_1_BkfCnt1_1(i), 19 * ch_Teki1_1_BkfCnt1_1(i))   '*20200301

                            'Sfs1_0
                            '-----------------------------------------------
                            Dim g5 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Sfs1_0 is drawn after both strips, so it covers them where they
                            ' overlap. Slots 12 to 15 reuse this same image at the same offset (Px
                            ' - 44, Py - 79).
                            g5.DrawImage(PicSt7_Sfs1_0.Image,
                                             ch_Teki1_1_Px(i) - 29 - 15, ch_Teki1_1_Py(i) - 79,
                                             118, 188)   '*20200301


                            'Sfs1_1
                            '-----------------------------------------------
                            Dim g6 As Graphics = Graphics.FromImage(CanvasWork)

                            ' Sfs1_1 is drawn last and so lies on top of Sfs1_0. At 162 wide from
                            ' Px - 66 it is also centred at Px + 15. It starts 38 pixels below
                            ' Sfs1_0's top and reaches Py + 383.
                            g6.DrawImage(PicSt7_Sfs1_1.Image,
                                               ch_Teki1_1_Px(i) - 66, ch_Teki1_1_Py(i) - 79 + 38,
                                             162, 424)   '*20200301

                            g3.Dispose()
                            g4.Dispose()
                            g5.Dispose()
                            g6.Dispose()
                        End If

                        '-----------------------------------------------------
                        '銃ひほ
                        '-----------------------------------------------------
                        If (i = 12 Or i = 13) Then

                            'Sfs2_0_Bkf00
                            '-----------------------------------------------
                            Dim g7 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Slots 12 and 13 use a strip with fractional rates, so CInt rounds x
                            ' and width separately. With Px = 100 and BkfCnt1_1 = 1, x is
                            ' CInt(82.2) = 82 and the width is CInt(5.6) = 6, covering 82 to 88
                            ' around 85, which is Px - 15. With a count of 3, x is 77 and the
                            ' width 17, so the centre lands half a pixel right. The height is 20
                            ' per count above a fixed bottom at Py - 56.
                            g7.DrawImage(PicSt7_Sfs2_0_Bkf00.Image,
                                        CInt(ch_Teki1_1_Px(i) + 15 - 30 - 2.8 * (ch_Teki1_1_BkfCnt1_1(i))), ch_Teki1_1_Py(i) - 79 + 23 - 20 * (ch_Teki1_1_BkfCnt1_1(i)),
                                         CInt(5.6 * ch_Teki1_1_BkfCnt1_1(i)), 20 * ch_Teki1_1_BkfCnt1_1(i))   '*20200210

                            Dim g8 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Right twin, 60 pixels over and centred near Px + 45, rounded the
                            ' same way as the left one.
                            g8.DrawImage(PicSt7_Sfs2_0_Bkf00.Image,
                                          CInt(ch_Teki1_1_Px(i) + 15 + 30 - 2.8 * (ch_Teki1_1_BkfCnt1_1(i))), ch_Teki1_1_Py(i) - 79 + 23 - 20 * (ch_Teki1_1_BkfCnt1_1(i)),
                                         CInt(5.6 * ch_Teki1_1_BkfCnt1_1(i)), 20 * ch_Teki1_1_BkfCnt1_1(i))   '*20200210

                            'Sfs1_0 
                            '-----------------------------------------------
                            Dim g9 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Same Sfs1_0 body as slots 8 to 11, drawn after the strips so it
                            ' covers any overlap with them.
                            g9.DrawImage(PicSt7_Sfs1_0.Image,
                                             ch_Teki1_1_Px(i) - 29 - 15, ch_Teki1_1_Py(i) - 79,
                                           118, 188)   '*20200301

                            'Sfs2_1
                            '-----------------------------------------------
                            Dim g10 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Sfs2_1 is wider than Sfs1_1 (266 against 162) but is also centred at
                            ' Px + 15. It runs from Py - 15 to Py + 365 and is painted over
                            ' Sfs1_0.
                            g10.DrawImage(PicSt7_Sfs2_1.Image,
                                            ch_Teki1_1_Px(i) - 118, ch_Teki1_1_Py(i) - 79 + 64,
                                          266, 380)   '*20200301

                            g7.Dispose()
                            g8.Dispose()
                            g9.Dispose()
                            g10.Dispose()
                        End If


                        '----------------------------------------------------
                        '銃ふほ
                        '----------------------------------------------------
                        If (i = 14) Then
                            ' Slot 14 calls only Teki1_1_Kaihei2_6. The only derived value it
                            ' reads is Rt1_2, which spreads the two Sfs2_2 pieces and the Bkf01
                            ' strips that ride with them.
                            Call Teki1_1_Kaihei2_6(i)

                            'Sfs2_0_Bkf01
                            '-----------------------------------------------
                            Dim g11 As Graphics = Graphics.FromImage(CanvasWork)
                            ' The constants here sum to Px - 19 - 0.3*Rt1_2, so this 26-wide strip
                            ' is centred at Px - 6 - 0.3*Rt1_2. That is 30 pixels inward from the
                            ' centre of the left Sfs2_2 piece, so the strip moves with that piece
                            ' as Rt1_2 changes. Its height is 20 per BkfCnt1_1 above a fixed
                            ' bottom at Py - 56.
                            g11.DrawImage(PicSt7_Sfs2_0_Bkf01.Image,
                                         CInt(ch_Teki1_1_Px(i) - 36 - 51 - 0.3 * ch_Teki1_1_Rt1_2(i) + 51 + 30 - 13),
                                         ch_Teki1_1_Py(i) - 79 + 23 - 20 * (ch_Teki1_1_BkfCnt1_1(i)),
                                          26, 20 * ch_Teki1_1_BkfCnt1_1(i))   '*20200210

                            Dim g12 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Right strip. The constants reduce to Px + 23 + 0.3*Rt1_2, giving a
                            ' centre at Px + 36 + 0.3*Rt1_2, which is 30 pixels inward of the
                            ' right Sfs2_2 centre. With Rt1_2 = 0 the two strips are centred at Px
                            ' - 6 and Px + 36, symmetric about Px + 15.
                            g12.DrawImage(PicSt7_Sfs2_0_Bkf01.Image,
                                          CInt(ch_Teki1_1_Px(i) - 36 + 51 + 0.3 * ch_Teki1_1_Rt1_2(i) + 51 - 30 - 13), ch_Teki1_1_Py(i) - 79 + 23 - 20 * (ch_Teki1_1_BkfCnt1_1(i)),
                                           26, 20 * ch_Teki1_1_BkfCnt1_1(i))   '*20200210

                            'Sfs2_2
                            '-----------------------------------------------
                            Dim g13 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Left Sfs2_2, 102 wide, at Px - 87 - 0.3*Rt1_2 and centred at Px - 36
                            ' - 0.3*Rt1_2. Its top at Py + 3 lies 59 pixels below the strips'
                            ' fixed bottom at Py - 56, so in this slot the pieces hang clear
                            ' beneath the strips.
                            g13.DrawImage(PicSt7_Sfs2_2.Image,
                                          CInt(ch_Teki1_1_Px(i) - 36 - 51 - 0.3 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 79 + 82,
                                          102, 188)   '*20200215

                            Dim g14 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Mirror of the left piece at Px + 15 + 0.3*Rt1_2, so the pair stays
                            ' symmetric about Px + 15. Rt1_2 = 10 moves each piece 3 pixels
                            ' outward.
                            g14.DrawImage(PicSt7_Sfs2_2.Image,
                                          CInt(ch_Teki1_1_Px(i) - 36 + 51 + 0.3 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 79 + 82,
                                          102, 188)   '*20200215

                            'Sfs1_0
                            '-----------------------------------------------
                            Dim g15 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Sfs1_0 is painted last in this slot, so unlike slots 12 and 13 it
                            ' lies on top of the Sfs2_2 pieces where they meet (Py + 3 to Py +
                            ' 109).
                            g15.DrawImage(PicSt7_Sfs1_0.Image,
                                              ch_Teki1_1_Px(i) - 29 - 15, ch_Teki1_1_Py(i) - 79,
                                              118, 188)   '*20200212

                            g11.Dispose()
                            g12.Dispose()
                            g13.Dispose()
                            g14.Dispose()
                            g15.Dispose()
                        End If

                        '----------------------------------------------------
                        '銃へほ
                        '----------------------------------------------------
                        If (i = 15) Then

                            ' Slot 15 reuses slot 14's pieces, adds Bkf00 strips, and raises its
                            ' Sfs2_2 pair to Py - 121, above the Sfs1_0 top at Py - 79, instead of
                            ' hanging them below.
                            Call Teki1_1_Kaihei2_6(i)

                            'Sfs2_0_Bkf01:
                            '-----------------------------------------------
                            Dim g16 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Same left Bkf01 strip as slot 14, at x = CInt(Px - 19 - 0.3*Rt1_2).
                            g16.DrawImage(PicSt7_Sfs2_0_Bkf01.Image,
                                         CInt(ch_Teki1_1_Px(i) - 36 - 51 - 0.3 * ch_Teki1_1_Rt1_2(i) + 51 + 30 - 13), ch_Teki1_1_Py(i) - 79 + 23 - 20 * (ch_Teki1_1_BkfCnt1_1(i)),
                                          26, 20 * ch_Teki1_1_BkfCnt1_1(i))   '*20200210

                            Dim g17 As Graphics = Graphics.FromImage(CanvasWork)
                            g17.DrawImage(PicSt7_Sfs2_0_Bkf01.Image,
                                          CInt(ch_Teki1_1_Px(i) - 36 + 51 + 0.3 * ch_Teki1_1_Rt1_2(i) + 51 - 30 - 13), ch_Teki1_1_Py(i) - 79 + 23 - 20 * (ch_Teki1_1_BkfCnt1_1(i)),
                                           26, 20 * ch_Teki1_1_BkfCnt1_1(i))   '*20200210

                            'Sfs2_0_Bkf00:
                            '-----------------------------------------------
                            Dim g18 As Graphics = Graphics.FromImage(CanvasWork)
                            ' This strip is tied to the left Sfs2_2 piece. x reduces to Px - 66 -
                            ' 0.3*Rt1_2 - 2.8*BkfCnt1_1 and the width to CInt(5.6*BkfCnt1_1),
                            ' centring it near Px - 66 - 0.3*Rt1_2. That is 30 pixels outward of
                            ' the piece's centre, while the Bkf01 strip sits 30 inward.
                            g18.DrawImage(PicSt7_Sfs2_0_Bkf00.Image,
                                        CInt(ch_Teki1_1_Px(i) - 36 - 51 - 0.3 * ch_Teki1_1_Rt1_2(i) + 51 - 30 - 2.8 * (ch_Teki1_1_BkfCnt1_1(i))), ch_Teki1_1_Py(i) - 79 + 23 - 20 * (ch_Teki1_1_BkfCnt1_1(i)),
                                          CInt(5.6 * ch_Teki1_1_BkfCnt1_1(i)), 20 * ch_Teki1_1_BkfCnt1_1(i))   '*20200210

                            Dim g19 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Right Bkf00 strip. The constants give Px + 96 + 0.3*Rt1_2 -
                            ' 2.8*BkfCnt1_1, centred 30 pixels outward of the right piece's centre
                            ' at Px + 66 + 0.3*Rt1_2.
                            g19.DrawImage(PicSt7_Sfs2_0_Bkf00.Image,
                                        CInt(ch_Teki1_1_Px(i) - 36 + 51 + 0.3 * ch_Teki1_1_Rt1_2(i) + 51 + 30 - 2.8 * (ch_Teki1_1_BkfCnt1_1(i))), ch_Teki1_1_Py(i) - 79 + 23 - 20 * (ch_Teki1_1_BkfCnt1_1(i)),
                                          CInt(5.6 * ch_Teki1_1_BkfCnt1_1(i)), 20 * ch_Teki1_1_BkfCnt1_1(i))   '*200210

                            'Sfs1_0
                            '-----------------------------------------------
                            Dim g20 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Here Sfs1_0 is drawn before the raised Sfs2_2 pair, so those pieces
                            ' cover it where they overlap; slot 14 uses the opposite order.
                            g20.DrawImage(PicSt7_Sfs1_0.Image,
                                              ch_Teki1_1_Px(i) - 29 - 15, ch_Teki1_1_Py(i) - 79,
                                              118, 188)   '*20200212

                            'Sfs2_2
                            '-----------------------------------------------
                            Dim g21 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Raised left Sfs2_2 at y = Py - 121, spanning to Py + 67. It overlaps
                            ' the upper part of Sfs1_0 and is painted over it.
                            g21.DrawImage(PicSt7_Sfs2_2.Image,
                                          CInt(ch_Teki1_1_Px(i) - 36 - 51 - 0.3 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 79 - 42,
                                          102, 188)   '*20200215

                            Dim g22 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Right counterpart at Px + 15 + 0.3*Rt1_2, with the same raised y.
                            g22.DrawImage(PicSt7_Sfs2_2.Image,
                                          CInt(ch_Teki1_1_Px(i) - 36 + 51 + 0.3 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 79 - 42,
                                          102, 188)   '*20200215

                            g16.Dispose()
                            g17.Dispose()
                            g18.Dispose()
                            g19.Dispose()
                            g20.Dispose()
                            g21.Dispose()
                            g22.Dispose()
                        End If

                        '----------------------------------------------------
                        '鈴のしも
                        '----------------------------------------------------
                        If (16 <= i And i <= 18) Then

                            ' Slots 16 to 18 read only Rt1_2, at a 0.9 rate, three times slot 14's
                            ' 0.3, so the Sfs3_1 side pieces spread faster. Rt1_2 = 10 moves each
                            ' piece 9 pixels outward.
                            Call Teki1_1_Kaihei2_6(i)

                            'Sfs3_1
                            '-----------------------------------------------
                            Dim g34 As Graphics = Graphics.FromImage(CanvasWork)
                            ' The constants reduce to Px - 103 - 0.9*Rt1_2, so this piece is
                            ' centred at Px - 44 - 0.9*Rt1_2, with its top at Py + 2. It is drawn
                            ' first so the Sfs3_0 body painted later covers the overlap.
                            g34.DrawImage(PicSt7_Sfs3_1.Image,
                                          CInt(ch_Teki1_1_Px(i) - 29 - 15 - 29 - 30 - 0.9 * ch_Teki1_1_Rt1_2(i)),
                                          ch_Teki1_1_Py(i) - 52 + 54,
                                        118, 188)   '*20200209

                            Dim g35 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Right Sfs3_1 at Px + 15 + 0.9*Rt1_2, centred at Px + 74 + 0.9*Rt1_2.
                            ' The pair is symmetric about Px + 15, the centre of the 218-wide
                            ' Sfs3_0 at Px - 94.
                            g35.DrawImage(PicSt7_Sfs3_1.Image,
                                          CInt(ch_Teki1_1_Px(i) - 29 - 15 + 29 + 30 + 0.9 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 52 + 54,
                                          118, 188)   '*20200209

                            'Sfs3_0_Bkf00
                            '-----------------------------------------------
                            Dim g36 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Strip 52 wide at Px - 11, centred at Px + 15. It grows 12 pixels per
                            ' BkfCnt1_1 upward from a fixed bottom at Py - 30. Sfs3_0, drawn next
                            ' with its top at Py - 52, covers the part of the strip below that
                            ' line, up to 22 pixels.
                            g36.DrawImage(PicSt7_Sfs3_0_Bkf00.Image,
                                              ch_Teki1_1_Px(i) + 15 - 11 - 15, ch_Teki1_1_Py(i) - 52 + 22 - 12 * (ch_Teki1_1_BkfCnt1_1(i)),
                                             52, 12 * ch_Teki1_1_BkfCnt1_1(i))   '*20200302

                            'Sfs3_0
                            '-----------------------------------------------
                            Dim g37 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Every slot from 16 to 26 draws this Sfs3_0 body at the same place,
                            ' (Px - 94, Py - 52), at 218x134.
                            g37.DrawImage(PicSt7_Sfs3_0.Image,
                                        ch_Teki1_1_Px(i) - 29 - 65, ch_Teki1_1_Py(i) - 52,
                                        218, 134)   '*20200209
                            g34.Dispose()
                            g35.Dispose()
                            g36.Dispose()
                            g37.Dispose()
                        End If

                        '--------------------------------------------------
                        '鈴なか
                        '--------------------------------------------------
                        If (19 <= i And i <= 21) Then

                            ' Slots 19 to 21 extend slots 16 to 18 with two more Sfs3_0 bodies out
                            ' to the sides. Each carries a Bkf01 strip and a rotating Sfs4_2 with
                            ' Sfs4_3 beneath it. Rt1_3, Rt1_4 and Rt1_10 are read here alongside
                            ' Rt1_2.
                            Call Teki1_1_Kaihei2_6(i)
                            ' In every block that calls both routines, Teki1_1_Kaihei2_6 comes
                            ' first and Teki1_1_Kaihei9_10 second.
                            Call Teki1_1_Kaihei9_10(i)

                            'Sfs3_1
                            '-----------------------------------------------
                            Dim g43 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Sfs3_1 starts 50 pixels higher than in slots 16 to 18 and drops 5
                            ' pixels per Rt1_3. Its y is Py - 48 + 5*Rt1_3, so Rt1_3 = 10 gives
                            ' the Py + 2 used there.
                            g43.DrawImage(PicSt7_Sfs3_1.Image,
                                          CInt(ch_Teki1_1_Px(i) - 29 - 15 - 29 - 30 - 0.9 * ch_Teki1_1_Rt1_2(i)),
                                            ch_Teki1_1_Py(i) - 52 + 54 - 50 + 5 * ch_Teki1_1_Rt1_3(i),
                                           118, 188)   '*20200209

                            Dim g44 As Graphics = Graphics.FromImage(CanvasWork)
                            ' The right piece matches the left in y; only x is mirrored.
                            g44.DrawImage(PicSt7_Sfs3_1.Image,
                                          CInt(ch_Teki1_1_Px(i) - 29 - 15 + 29 + 30 + 0.9 * ch_Teki1_1_Rt1_2(i)),
                                           ch_Teki1_1_Py(i) - 52 + 54 - 50 + 5 * ch_Teki1_1_Rt1_3(i),
                                           118, 188)   '*20200209

                            'Sfs4_0_Bkf00
                            '-----------------------------------------------
                            Dim g45 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Strip 48 wide at Px - 9, centred on Px + 15. It grows 11 pixels per
                            ' BkfCnt1_1 above a fixed bottom at Py - 30.
                            g45.DrawImage(PicSt7_Sfs4_0_Bkf00.Image,
                                              ch_Teki1_1_Px(i) - 9, ch_Teki1_1_Py(i) - 52 + 22 - 11 * (ch_Teki1_1_BkfCnt1_1(i)),
                                             48, 11 * ch_Teki1_1_BkfCnt1_1(i))   '*20200302

                            'Sfs3_0
                            '-----------------------------------------------
                            Dim g46 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Drawn after the strip and both Sfs3_1 pieces, so it is the top layer
                            ' of the centre group.
                            g46.DrawImage(PicSt7_Sfs3_0.Image,
                                              ch_Teki1_1_Px(i) - 29 - 65, ch_Teki1_1_Py(i) - 52,
                                              218, 134)   '*20200209

                            'Sfs4_0_Bkf01
                            '-----------------------------------------------
                            Dim g47 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Left side strip. x reduces to Px - 99 - 1.7*Rt1_2 - 2.3*BkfCnt1_1
                            ' and the width is CInt(5.6*BkfCnt1_1). The bottom is fixed at Py + 17
                            ' - 10*Rt1_4, and the height is 17 per count. The x terms are the left
                            ' Sfs3_0 copy's origin plus 104, so the strip travels with that copy.
                            g47.DrawImage(PicSt7_Sfs4_0_Bkf01.Image,
                                        CInt(ch_Teki1_1_Px(i) - 29 - 65 - 109 - 1.7 * ch_Teki1_1_Rt1_2(i) + 81 + 23 - 2.3 * (ch_Teki1_1_BkfCnt1_1(i))), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + 21 - 17 * ch_Teki1_1_BkfCnt1_1(i),
                                         CInt(5.6 * ch_Teki1_1_BkfCnt1_1(i)), 17 * ch_Teki1_1_BkfCnt1_1(i))   '*20200314

                            'Sfs3_0
                            '-----------------------------------------------
                            Dim g48 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Left Sfs3_0 copy at x = Px - 203 - 1.7*Rt1_2 and y = Py - 4 -
                            ' 10*Rt1_4. Rt1_2 moves it outward 1.7 pixels per unit, and Rt1_4
                            ' lifts it 10 pixels per unit. With Rt1_2 = 10 and Rt1_4 = 3 it lands
                            ' at (Px - 220, Py - 34).
                            g48.DrawImage(PicSt7_Sfs3_0.Image,
                                          CInt(ch_Teki1_1_Px(i) - 29 - 65 - 109 - 1.7 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)),
                                        218, 134)   '*20200209

                            'Sfs4_2
                            '-----------------------------------------------
                            Dim m10 As New System.Drawing.Drawing2D.Matrix
                            ' The pivot is the centre of the 70x70 Sfs4_2 drawn just below: the
                            ' same x and y expressions plus 35. The angle +1.5*Rt1_10 is rounded
                            ' by CInt as in slots 0 to 7.
                            m10.RotateAt(CInt(1.5 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 29 - 65 - 109 - 1.7 * ch_Teki1_1_Rt1_2(i) + 74 + 35), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + 22 + 35))
                            Dim g49 As Graphics = Graphics.FromImage(CanvasWork)
                            ' This Transform also applies to the Sfs4_3 draws further down on g49,
                            ' so that piece swings with Sfs4_2.
                            g49.Transform = m10
                            ' Sfs4_2 sits 74 pixels right of the left copy's x and 22 pixels below
                            ' its y, overlapping that copy.
                            g49.DrawImage(PicSt7_Sfs4_2.Image,
                                          CInt(ch_Teki1_1_Px(i) - 29 - 65 - 109 - 1.7 * ch_Teki1_1_Rt1_2(i) + 74), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + 22,
                                   70, 70)   '*20200211

                            'Sfs4_3
                            '-----------------------------------------------
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                ' Sfs4_3 is 56 wide at 7 pixels past Sfs4_2's x, so it is centred
                                ' under the same pivot x (7 + 28 = 35). Its y starts 53 pixels
                                ' below Sfs4_2's top, minus Rnd.Next(12) while inside the Py band.
                                g49.DrawImage(PicSt7_Sfs4_3.Image,
                                        CInt(ch_Teki1_1_Px(i) - 29 - 65 - 109 - 1.7 * ch_Teki1_1_Rt1_2(i) + 74 + 7), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + 22 + 53 - Rnd.Next(12),
                                        56, 64)   '*20200719
                            Else

                                ' Outside the band: the same box with no random lift.
                                g49.DrawImage(PicSt7_Sfs4_3.Image,
                                        CInt(ch_Teki1_1_Px(i) - 29 - 65 - 109 - 1.7 * ch_Teki1_1_Rt1_2(i) + 74 + 7), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + 22 + 53,
                                        56, 64)   '*20200719
                            End If

                            'Sfs4_0_Bkf01
                            '-----------------------------------------------
                            Dim g51 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Right side strip. x reduces to Px + 119 + 1.7*Rt1_2 - 2.3*BkfCnt1_1,
                            ' which is the right Sfs3_0 copy's origin plus 104, matching the left
                            ' strip's placement on its copy.
                            g51.DrawImage(PicSt7_Sfs4_0_Bkf01.Image,
                                             CInt(ch_Teki1_1_Px(i) - 29 - 65 + 109 + 1.7 * ch_Teki1_1_Rt1_2(i) + 81 + 23 - 2.3 * (ch_Teki1_1_BkfCnt1_1(i))), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + 21 - 17 * ch_Teki1_1_BkfCnt1_1(i),
                                             CInt(5.6 * ch_Teki1_1_BkfCnt1_1(i)), 17 * ch_Teki1_1_BkfCnt1_1(i))   '*20200314

                            'Sfs3_0
                            '-----------------------------------------------
                            Dim g52 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Right Sfs3_0 copy at Px + 15 + 1.7*Rt1_2, with the same y formula as
                            ' the left. With Rt1_2 = 0 the two copies are centred at Px - 94 and
                            ' Px + 124, 109 pixels each side of Px + 15.
                            g52.DrawImage(PicSt7_Sfs3_0.Image,
                                             CInt(ch_Teki1_1_Px(i) - 29 - 65 + 109 + 1.7 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)),
                                           218, 134)   '*20200209

                            'Sfs4_2
                            '-----------------------------------------------
                            Dim m11 As New System.Drawing.Drawing2D.Matrix
                            ' The right assembly turns by the negated angle, -1.5*Rt1_10, about
                            ' its own Sfs4_2 centre, so the two sides swing as mirror images.
                            ' Rt1_10 = 4 turns the left 6 degrees clockwise and the right 6
                            ' degrees anticlockwise.
                            m11.RotateAt(CInt(-1.5 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 29 - 65 + 109 + 1.7 * ch_Teki1_1_Rt1_2(i) + 74 + 35), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + 22 + 35))
                            Dim g53 As Graphics = Graphics.FromImage(CanvasWork)
                            ' As on the left, this Transform carries over to the Sfs4_3 draw that
                            ' follows on g53.
                            g53.Transform = m11
                            g53.DrawImage(PicSt7_Sfs4_2.Image,
                                             CInt(ch_Teki1_1_Px(i) - 29 - 65 + 109 + 1.7 * ch_Teki1_1_Rt1_2(i) + 74), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + 22,
                                          70, 70)   '*20200211

                            'Sfs4_3
                            '-----------------------------------------------
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                g53.DrawImage(PicSt7_Sfs4_3.Image,
                                             CInt(ch_Teki1_1_Px(i) - 29 - 65 + 109 + 1.7 * ch_Teki1_1_Rt1_2(i) + 74 + 7), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + 22 + 53 - Rnd.Next(12),
                                             56, 64)   '*20200719
                            Else
                                g53.DrawImage(PicSt7_Sfs4_3.Image,
                                             CInt(ch_Teki1_1_Px(i) - 29 - 65 + 109 + 1.7 * ch_Teki1_1_Rt1_2(i) + 74 + 7), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + 22 + 53,
                                             56, 64)   '*20200719
                            End If
                            g43.Dispose()
                            g44.Dispose()
                            g45.Dispose()
                            g46.Dispose()
                            g47.Dispose()
                            g48.Dispose()
                            m10.Dispose()
                            g49.Dispose()
                            g51.Dispose()
                            g52.Dispose()
                            m11.Dispose()
                            g53.Dispose()
                        End If

                        '--------------------------------------------------
                        '鈴うえから順
                        '--------------------------------------------------
                        If (22 <= i And i <= 24) Then

                            ' Slots 22 to 24 keep the Sfs3_1, Sfs3_0 and Bkf01 pieces of slots 19
                            ' to 21 but not the side Sfs4_2/Sfs4_3 pair. They add the Sfs5_2 upper
                            ' body with twin strips and, on each side, an Sfs5_3 piece with its
                            ' own strip and a rotating Sfs5_4/Sfs5_5 pair.
                            Call Teki1_1_Kaihei2_6(i)
                            Call Teki1_1_Kaihei9_10(i)

                            'Sfs3_1
                            '-----------------------------------------------
                            Dim g54 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Same Sfs3_1 placement and Rt1_3 drop as in slots 19 to 21.
                            g54.DrawImage(PicSt7_Sfs3_1.Image,
                                          CInt(ch_Teki1_1_Px(i) - 29 - 15 - 29 - 30 - 0.9 * ch_Teki1_1_Rt1_2(i)),
                                            ch_Teki1_1_Py(i) - 52 + 54 - 50 + 5 * ch_Teki1_1_Rt1_3(i),
                                           118, 188)   '*20200209

                            Dim g55 As Graphics = Graphics.FromImage(CanvasWork)
                            g55.DrawImage(PicSt7_Sfs3_1.Image,
                                          CInt(ch_Teki1_1_Px(i) - 29 - 15 + 29 + 30 + 0.9 * ch_Teki1_1_Rt1_2(i)),
                                           ch_Teki1_1_Py(i) - 52 + 54 - 50 + 5 * ch_Teki1_1_Rt1_3(i),
                                           118, 188)   '*20200209

                            'Sfs4_0_Bkf00
                            '-----------------------------------------------
                            Dim g56 As Graphics = Graphics.FromImage(CanvasWork)
                            g56.DrawImage(PicSt7_Sfs4_0_Bkf00.Image,
                                              ch_Teki1_1_Px(i) - 9, ch_Teki1_1_Py(i) - 52 + 22 - 11 * (ch_Teki1_1_BkfCnt1_1(i)),
                                             48, 11 * ch_Teki1_1_BkfCnt1_1(i))   '*20200302

                            'Sfs3_0
                            '-----------------------------------------------
                            Dim g57 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Written as Px - 29 + -65, which is the same Px - 94 used by every
                            ' other centre Sfs3_0.
                            g57.DrawImage(PicSt7_Sfs3_0.Image,
                                              ch_Teki1_1_Px(i) - 29 + -65, ch_Teki1_1_Py(i) - 52,
                                              218, 134)   '*20200209

                            'Sfs5_2_Bkf00(A1)
                            '-----------------------------------------------
                            Dim g58 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Left Sfs5_2 strip. x reduces to Px - 35, 46 wide, centred at Px -
                            ' 12. It grows 16 pixels per BkfCnt1_1 above a fixed bottom at Py -
                            ' 133. Sfs5_2 spans Py - 155 to Py + 31, so it covers the lowest 22
                            ' pixels of both strips.
                            g58.DrawImage(PicSt7_Sfs5_2_Bkf00.Image,
                                           ch_Teki1_1_Px(i) - 5 - 29 + 26 - 27, ch_Teki1_1_Py(i) - 52 - 103 + 22 - 16 * (ch_Teki1_1_BkfCnt1_1(i)),
                                           46, 16 * ch_Teki1_1_BkfCnt1_1(i))   '*20200304

                            'Sfs5_2_Bkf00(B1)
                            '-----------------------------------------------
                            Dim g59 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Right strip at Px + 19, centred at Px + 42. The pair straddles Px +
                            ' 15 by 27 pixels each way.
                            g59.DrawImage(PicSt7_Sfs5_2_Bkf00.Image,
                                             ch_Teki1_1_Px(i) - 5 - 29 + 26 + 27, ch_Teki1_1_Py(i) - 52 - 103 + 22 - 16 * (ch_Teki1_1_BkfCnt1_1(i)),
                                             46, 16 * ch_Teki1_1_BkfCnt1_1(i))   '*20200304

                            'Sfs5_2_(A1)
                            '-----------------------------------------------
                            Dim g60 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Sfs5_2, 98 wide at Px - 34, is centred at Px + 15. It is drawn after
                            ' its strips and the centre Sfs3_0, so it covers both where they
                            ' overlap.
                            g60.DrawImage(PicSt7_Sfs5_2.Image,
                                              ch_Teki1_1_Px(i) - 5 - 29, ch_Teki1_1_Py(i) - 52 - 103,
                                              98, 186)   '*20200218

                            'Sfs4_0_Bkf01(A3)
                            '-----------------------------------------------
                            Dim g61 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Same left side strip as in slots 19 to 21, tied to the left Sfs3_0
                            ' copy.
                            g61.DrawImage(PicSt7_Sfs4_0_Bkf01.Image,
                                          CInt(ch_Teki1_1_Px(i) - 29 - 65 - 109 - 1.7 * ch_Teki1_1_Rt1_2(i) + 81 + 23 - 2.3 * (ch_Teki1_1_BkfCnt1_1(i))), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + 21 - 17 * ch_Teki1_1_BkfCnt1_1(i),
                                          CInt(5.6 * ch_Teki1_1_BkfCnt1_1(i)), 17 * ch_Teki1_1_BkfCnt1_1(i))   '*20200314

                            'Sfs3_0
                            '-----------------------------------------------
                            Dim g62 As Graphics = Graphics.FromImage(CanvasWork)
                            g62.DrawImage(PicSt7_Sfs3_0.Image,
                                          CInt(ch_Teki1_1_Px(i) - 29 - 65 - 109 - 1.7 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)),
                                        218, 134)   '*20200209

                            'Sfs5_3_Bkf00
                            '-----------------------------------------------
                            Dim g63 As Graphics = Graphics.FromImage(CanvasWork)
                            ' This strip's x is Sfs5_3's x plus 26 and its width is 98, centring
                            ' it on the 150-wide Sfs5_3 (26 + 49 = 75). Its bottom is fixed 75
                            ' pixels below Sfs5_3's top, and it grows 27 pixels per BkfCnt1_1.
                            g63.DrawImage(PicSt7_Sfs5_3_Bkf00.Image,
                                        CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) + 26), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 + 75 - 27 * ch_Teki1_1_BkfCnt1_1(i),
                                          98, 27 * ch_Teki1_1_BkfCnt1_1(i))  '*20200315

                            'Sfs5_3
                            '-----------------------------------------------
                            Dim g64 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Left Sfs5_3 at x = Px - 180 - 1.7*Rt1_2 - 1.9*Rt1_3 and y = Py - 184
                            ' - 10*Rt1_4. It shares the Rt1_2 and Rt1_4 motion of the Sfs3_0 copy
                            ' and also moves outward 1.9 pixels per Rt1_3. Rt1_2 = 10, Rt1_3 = 10
                            ' and Rt1_4 = 0 give (Px - 216, Py - 184).
                            g64.DrawImage(PicSt7_Sfs5_3.Image,
                                          CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180,
                                          150, 242)   '*20200315

                            'Sfs5_4
                            '-----------------------------------------------
                            Dim m15 As New System.Drawing.Drawing2D.Matrix
                            ' The pivot is the centre of the 90x90 Sfs5_4: its draw x and y plus
                            ' 45. The angle +1.5*Rt1_10 has the same sign as the left Sfs4_2 in
                            ' slots 19 to 21.
                            m15.RotateAt(CInt(1.5 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) + 30 + 45), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + 80 + 45))
                            Dim g66 As Graphics = Graphics.FromImage(CanvasWork)
                            g66.Transform = m15
                            ' Sfs5_4 sits 30 pixels right of Sfs5_3's x and 80 pixels below its
                            ' top, inside the 150x242 Sfs5_3.
                            g66.DrawImage(PicSt7_Sfs5_4.Image,
                                       CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) + 30), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + 80,
                                       90, 90)  '*20200316

                            'Sfs5_5
                            '-----------------------------------------------
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                ' Sfs5_5 is drawn through g66, so it rotates with Sfs5_4 about the
                                ' same pivot. At 78 wide and 6 pixels past Sfs5_4's x, its centre
                                ' is 45 in, on the pivot x. Inside the Py band it is lifted by
                                ' Rnd.Next(12).
                                g66.DrawImage(PicSt7_Sfs5_5.Image,
                                          CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) + 30 + 6), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + 80 + 62 - Rnd.Next(12),
                                        78, 96)    '*20200315
                            Else
                                g66.DrawImage(PicSt7_Sfs5_5.Image,
                                          CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) + 30 + 6), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + 80 + 62,
                                        78, 96)    '*20200315
                            End If

                            'Sfs4_0_Bkf01
                            '-----------------------------------------------
                            Dim g67 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Right side strip, placed on the right Sfs3_0 copy as in slots 19 to
                            ' 21.
                            g67.DrawImage(PicSt7_Sfs4_0_Bkf01.Image,
                                             CInt(ch_Teki1_1_Px(i) - 29 - 65 + 109 + 1.7 * ch_Teki1_1_Rt1_2(i) + 81 + 23 - 2.3 * (ch_Teki1_1_BkfCnt1_1(i))), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + 21 - 17 * ch_Teki1_1_BkfCnt1_1(i),
                                             CInt(5.6 * ch_Teki1_1_BkfCnt1_1(i)), 17 * ch_Teki1_1_BkfCnt1_1(i))   '*20200314

                            'Sfs3_0
                            '-----------------------------------------------
                            Dim g68 As Graphics = Graphics.FromImage(CanvasWork)
                            g68.DrawImage(PicSt7_Sfs3_0.Image,
                                         CInt(ch_Teki1_1_Px(i) - 29 - 65 + 109 + 1.7 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)),
                                        218, 134)   '*20200209

                            'Sfs5_3_Bkf00
                            '-----------------------------------------------
                            Dim g69 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Right Sfs5_3 strip. x reduces to Px + 86 + 1.7*Rt1_2 + 1.9*Rt1_3,
                            ' which is the right Sfs5_3's x plus 26.
                            g69.DrawImage(PicSt7_Sfs5_3_Bkf00.Image,
                                            CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + 26),
                                            ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 + 75 - 27 * ch_Teki1_1_BkfCnt1_1(i),
                                            98, 27 * ch_Teki1_1_BkfCnt1_1(i))  '*20200315

                            'Sfs5_3
                            '-----------------------------------------------
                            Dim g70 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Right Sfs5_3 at Px + 60 + 1.7*Rt1_2 + 1.9*Rt1_3. Its centre, Px +
                            ' 135 plus those terms, mirrors the left centre Px - 105 minus them
                            ' about Px + 15.
                            g70.DrawImage(PicSt7_Sfs5_3.Image,
                                             CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i)),
                                             ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180,
                                             150, 242)   '*20200315

                            'Sfs5_4
                            '-----------------------------------------------
                            Dim m18 As New System.Drawing.Drawing2D.Matrix
                            ' Mirror pivot on the right Sfs5_4 centre with the negated angle. The
                            ' y expression writes - 180 where the left side used + -180; both give
                            ' the same value.
                            m18.RotateAt(CInt(-1.5 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + 30 + 45), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 + 80 + 45))
                            Dim g71 As Graphics = Graphics.FromImage(CanvasWork)
                            g71.Transform = m18
                            g71.DrawImage(PicSt7_Sfs5_4.Image,
                                            CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + 30), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 + 80,
                                            90, 90)  '*20200316

                            'Sfs5_5
                            '-----------------------------------------------
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                g71.DrawImage(PicSt7_Sfs5_5.Image,
                                        CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + 30 + 6), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 + 80 + 62 - Rnd.Next(12),
                                        78, 96)    '*20200315
                            Else

                                g71.DrawImage(PicSt7_Sfs5_5.Image,
                                        CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + 30 + 6), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 + 80 + 62,
                                        78, 96)    '*20200315

                            End If
                            g54.Dispose()
                            g55.Dispose()
                            g56.Dispose()
                            g57.Dispose()
                            g58.Dispose()
                            g59.Dispose()
                            g60.Dispose()
                            g61.Dispose()
                            g62.Dispose()
                            g63.Dispose()
                            g64.Dispose()
                            m15.Dispose()
                            g66.Dispose()
                            g67.Dispose()
                            g68.Dispose()
                            g69.Dispose()
                            g70.Dispose()
                            m18.Dispose()
                            g71.Dispose()
                        End If

                        '--------------------------------------------------
                        '鈴うえから短刀
                        '--------------------------------------------------
                        If (i = 25) Then

                            ' Slot 25 keeps the Sfs3_1, Sfs3_0 and Sfs5_2 pieces of slots 22 to 24
                            ' but draws no Sfs4_0 strips. It uses Sfs6_2 and Sfs6_3 strips,
                            ' rotates Sfs6_5/Sfs6_6 on the side Sfs5_3 pieces, and adds an outer
                            ' Sfs6_4 pair, each with a strip and a rotating Sfs6_7/Sfs6_8.
                            Call Teki1_1_Kaihei2_6(i)
                            Call Teki1_1_Kaihei9_10(i)

                            'Sfs3_1
                            '-----------------------------------------------
                            Dim g72 As Graphics = Graphics.FromImage(CanvasWork)
                            g72.DrawImage(PicSt7_Sfs3_1.Image,
                                          CInt(ch_Teki1_1_Px(i) - 29 - 15 - 29 - 30 - 0.9 * ch_Teki1_1_Rt1_2(i)),
                                            ch_Teki1_1_Py(i) - 52 + 54 - 50 + 5 * ch_Teki1_1_Rt1_3(i),
                                           118, 188)   '*20200209

                            Dim g73 As Graphics = Graphics.FromImage(CanvasWork)
                            g73.DrawImage(PicSt7_Sfs3_1.Image,
                                          CInt(ch_Teki1_1_Px(i) - 29 - 15 + 29 + 30 + 0.9 * ch_Teki1_1_Rt1_2(i)),
                                           ch_Teki1_1_Py(i) - 52 + 54 - 50 + 5 * ch_Teki1_1_Rt1_3(i),
                                           118, 188)   '*20200209

                            'Sfs3_0
                            '-----------------------------------------------
                            Dim g74 As Graphics = Graphics.FromImage(CanvasWork)
                            ' The centre Sfs3_0 is drawn before the upper strips and Sfs5_2, so
                            ' those land on top of it.
                            g74.DrawImage(PicSt7_Sfs3_0.Image,
                                              ch_Teki1_1_Px(i) - 29 - 65, ch_Teki1_1_Py(i) - 52,
                                              218, 134)   '*20200209

                            'Sfs6_2_Bkf00(A1)
                            '-----------------------------------------------
                            Dim g75 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Strip 38 wide at Px - 34, centred at Px - 15. Its bottom is fixed at
                            ' Py - 133, and it grows 16 pixels per count upward. The CInt here has
                            ' no fractional term to round.
                            g75.DrawImage(PicSt7_Sfs6_2_Bkf00.Image,
                                           CInt(ch_Teki1_1_Px(i) - 5 - 29), ch_Teki1_1_Py(i) - 52 - 103 + 22 - 16 * (ch_Teki1_1_BkfCnt1_1(i)),
                                           38, 16 * ch_Teki1_1_BkfCnt1_1(i))   '*20200319

                            'Sfs6_2_Bkf00(B1)
                            '-----------------------------------------------
                            Dim g76 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Right strip at Px + 26, centred at Px + 45, so the pair is symmetric
                            ' about Px + 15 at 30 pixels each way.
                            g76.DrawImage(PicSt7_Sfs6_2_Bkf00.Image,
                                           CInt(ch_Teki1_1_Px(i) - 4 + 30), ch_Teki1_1_Py(i) - 52 - 103 + 22 - 16 * (ch_Teki1_1_BkfCnt1_1(i)),
                                           38, 16 * ch_Teki1_1_BkfCnt1_1(i))   '*20200319

                            'Sfs5_2_(A1)
                            '-----------------------------------------------
                            Dim g77 As Graphics = Graphics.FromImage(CanvasWork)
                            g77.DrawImage(PicSt7_Sfs5_2.Image,
                                              ch_Teki1_1_Px(i) - 5 - 29, ch_Teki1_1_Py(i) - 52 - 103,
                                              98, 186)   '*20200218

                            'Sfs3_0
                            '-----------------------------------------------
                            Dim g78 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Left Sfs3_0 copy. In this slot no Bkf01 strip is drawn before it.
                            g78.DrawImage(PicSt7_Sfs3_0.Image,
                                              CInt(ch_Teki1_1_Px(i) - 29 - 65 - 109 - 1.7 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)),
                                        218, 134)   '*20200209

                            'Sfs6_3_Bkf00
                            '-----------------------------------------------
                            Dim g79 As Graphics = Graphics.FromImage(CanvasWork)
                            ' This strip is centred 75 pixels into the left Sfs5_3 (40 + 35). Its
                            ' width is 7 per count, with x backed off 3.5 per count, so it widens
                            ' both ways from that centre. Its height is 27 per count above a
                            ' bottom fixed 75 pixels below Sfs5_3's top; BkfCnt1_1 = 2 gives a
                            ' 14x54 box.
                            g79.DrawImage(PicSt7_Sfs6_3_Bkf00.Image,
                                        CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) + 40 + 35 - 3.5 * (ch_Teki1_1_BkfCnt1_1(i))), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 + 75 - 27 * ch_Teki1_1_BkfCnt1_1(i),
                                          7 * ch_Teki1_1_BkfCnt1_1(i), 27 * ch_Teki1_1_BkfCnt1_1(i))   '*20200319

                            'Sfs5_3
                            '-----------------------------------------------
                            Dim g80 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Left Sfs5_3, placed by the same formula as in slots 22 to 24.
                            g80.DrawImage(PicSt7_Sfs5_3.Image,
                                          CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180,
                                          150, 242)   '*20200315

                            'Sfs6_5
                            '-----------------------------------------------
                            Dim m19 As New System.Drawing.Drawing2D.Matrix
                            ' The pivot is the centre of the 80x80 Sfs6_5: its x (Sfs5_3's x + 35)
                            ' plus 40, and its y (Sfs5_3's top + 81) plus 40.
                            m19.RotateAt(CInt(1.5 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) + (30 + 5) + 40), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + (80 + 1) + 40))
                            Dim g81 As Graphics = Graphics.FromImage(CanvasWork)
                            g81.Transform = m19
                            g81.DrawImage(PicSt7_Sfs6_5.Image,
                                      CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) + (30 + 5)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + (80 + 1),
                                      80, 80)  '*20200320

                            'Sfs6_6
                            '-----------------------------------------------
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                ' Sfs6_6 is 44 wide at 18 pixels past Sfs6_5's x, so its centre
                                ' (18 + 22 = 40) lies on the pivot x and it turns with Sfs6_5. It
                                ' sits 62 pixels below Sfs6_5's top and is lifted by Rnd.Next(12)
                                ' inside the band.
                                g81.DrawImage(PicSt7_Sfs6_6.Image,
                                          CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) + (30 + 5) + 18), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + (80 + 1) + 62 - Rnd.Next(12),
                                        44, 68)   '*20200317
                            Else
                                g81.DrawImage(PicSt7_Sfs6_6.Image,
                                          CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) + (30 + 5) + 18), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + (80 + 1) + 62,
                                        44, 68)   '*20200317
                            End If

                            'Sfs3_0
                            '-----------------------------------------------
                            Dim g83 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Right Sfs3_0 copy, again without a Bkf01 strip.
                            g83.DrawImage(PicSt7_Sfs3_0.Image,
                                            CInt(ch_Teki1_1_Px(i) - 29 - 65 + 109 + 1.7 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)),
                                            218, 134)   '*20200209

                            'Sfs6_3_Bkf00
                            '-----------------------------------------------
                            Dim g84 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Right Sfs6_3 strip, at the same 75-pixel offset into the right
                            ' Sfs5_3.
                            g84.DrawImage(PicSt7_Sfs6_3_Bkf00.Image,
                                            CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + 40 + 35 - 3.5 * (ch_Teki1_1_BkfCnt1_1(i))), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 + 75 - 27 * ch_Teki1_1_BkfCnt1_1(i),
                                             7 * ch_Teki1_1_BkfCnt1_1(i), 27 * ch_Teki1_1_BkfCnt1_1(i))   '*20200319

                            'Sfs5_3
                            '-----------------------------------------------
                            Dim g85 As Graphics = Graphics.FromImage(CanvasWork)
                            g85.DrawImage(PicSt7_Sfs5_3.Image,
                                             CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i)),
                                             ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180,
                                             150, 242)   '*20200315

                            'Sfs6_5
                            '-----------------------------------------------
                            Dim m20 As New System.Drawing.Drawing2D.Matrix
                            ' A negated angle on the right Sfs6_5 mirrors the left swing.
                            m20.RotateAt(CInt(-1.5 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + (30 + 5) + 40), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + (80 + 1) + 40))
                            Dim g86 As Graphics = Graphics.FromImage(CanvasWork)
                            g86.Transform = m20
                            g86.DrawImage(PicSt7_Sfs6_5.Image,
                                            CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + (30 + 5)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + (80 + 1),
                                            80, 80)  '*20200320

                            'Sfs6_6
                            '-----------------------------------------------
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                g86.DrawImage(PicSt7_Sfs6_6.Image,
                                        CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + (30 + 5) + 18), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + (80 + 1) + 62 - Rnd.Next(12),
                                        44, 68)   '*20200317
                            Else
                                g86.DrawImage(PicSt7_Sfs6_6.Image,
                                        CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + (30 + 5) + 18), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + (80 + 1) + 62,
                                        44, 68)   '*20200317
                            End If

                            'Sfs6_4Bkf00
                            '-----------------------------------------------
                            Dim g87 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Outer left strip. Its x is Sfs6_4's x plus 50 and its width a fixed
                            ' 50, centring it on the 150-wide piece. Its bottom is fixed 161
                            ' pixels below Sfs6_4's top, and it grows 25 pixels per count upward.
                            g87.DrawImage(PicSt7_Sfs6_4_Bkf00.Image,
                                        CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) - 12.2 * ch_Teki1_1_Rt1_4(i) + 50), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117 + 161 - 25 * ch_Teki1_1_BkfCnt1_1(i),
                                          50, 25 * ch_Teki1_1_BkfCnt1_1(i))   '*20200323

                            'Sfs6_4
                            '-----------------------------------------------
                            Dim g88 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Outer left Sfs6_4 at x = Px - 180 - 1.7*Rt1_2 - 1.9*Rt1_3 -
                            ' 12.2*Rt1_4 and y = Py - 301 - 10*Rt1_4. Rt1_4 both lifts it 10
                            ' pixels and pushes it out 12.2 pixels per unit: with all Rt1_ values
                            ' at 0 it starts at (Px - 180, Py - 301), and Rt1_4 = 5 moves it to
                            ' (Px - 241, Py - 351). It is painted over its strip.
                            g88.DrawImage(PicSt7_Sfs6_4.Image,
                                          CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) - 12.2 * ch_Teki1_1_Rt1_4(i)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117,
                                          150, 520)   '*20200421

                            'Sfs6_7
                            '-----------------------------------------------
                            Dim m21 As New System.Drawing.Drawing2D.Matrix
                            ' The left Sfs6_7 turns by -1.5*Rt1_10, the opposite sign from the
                            ' left Sfs6_5 above. It turns about the centre of its 100x100 image (x
                            ' + 25 + 50, y + 124 + 50).
                            m21.RotateAt(CInt(-1.5 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) - 12.2 * ch_Teki1_1_Rt1_4(i) + 25 + 50), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117 + 124 + 50))
                            Dim g89 As Graphics = Graphics.FromImage(CanvasWork)
                            g89.Transform = m21
                            g89.DrawImage(PicSt7_Sfs6_7.Image,
                                        CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) - 12.2 * ch_Teki1_1_Rt1_4(i) + 25), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117 + 124,
                                        100, 100)  '*20200324

                            'Sfs6_8
                            '-----------------------------------------------
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                ' Sfs6_8 is 72 wide at 14 pixels past Sfs6_7's x, centred on the
                                ' pivot x (14 + 36 = 50), and turns with it on g89. Its drop below
                                ' Sfs6_7's top is ch_Teki1_1_V_Val1_1_0_MAX, read without an
                                ' index, so it is the same for every slot, rather than a constant.
                                ' Inside the band Rnd.Next(12) is also subtracted.
                                g89.DrawImage(PicSt7_Sfs6_8.Image,
                                          CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) - 12.2 * ch_Teki1_1_Rt1_4(i) + 25 + 14), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117 + 124 + ch_Teki1_1_V_Val1_1_0_MAX - Rnd.Next(12),
                                          72, 88)  '*20200326
                            Else
                                g89.DrawImage(PicSt7_Sfs6_8.Image,
                                          CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) - 12.2 * ch_Teki1_1_Rt1_4(i) + 25 + 14), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117 + 124 + ch_Teki1_1_V_Val1_1_0_MAX,
                                          72, 88)  '*20200326
                            End If

                            'Sfs6_4Bkf00
                            '-----------------------------------------------
                            Dim g90 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Outer right strip, mirrored through the + signs on the Rt1_ terms.
                            g90.DrawImage(PicSt7_Sfs6_4_Bkf00.Image,
                                        CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + 12.2 * ch_Teki1_1_Rt1_4(i) + 50), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117 + 161 - 25 * ch_Teki1_1_BkfCnt1_1(i),
                                          50, 25 * ch_Teki1_1_BkfCnt1_1(i))   '*20200323

                            'Sfs6_4
                            '-----------------------------------------------
                            Dim g91 As Graphics = Graphics.FromImage(CanvasWork)
                            ' The outer right Sfs6_4 mirrors the left: x is Px + 60 + 1.7*Rt1_2 +
                            ' 1.9*Rt1_3 + 12.2*Rt1_4, with the same y.
                            g91.DrawImage(PicSt7_Sfs6_4.Image,
                                          CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + 12.2 * ch_Teki1_1_Rt1_4(i)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117,
                                          150, 520)   '*20200421

                            'Sfs6_7
                            '-----------------------------------------------
                            Dim m22 As New System.Drawing.Drawing2D.Matrix
                            ' The right Sfs6_7 turns by +1.5*Rt1_10, again opposite to its
                            ' neighbouring Sfs6_5, so each side's two rotating pieces swing
                            ' against each other.
                            m22.RotateAt(CInt(1.5 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + 12.2 * ch_Teki1_1_Rt1_4(i) + 25 + 50), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117 + 124 + 50))
                            Dim g92 As Graphics = Graphics.FromImage(CanvasWork)
                            g92.Transform = m22
                            g92.DrawImage(PicSt7_Sfs6_7.Image,
                                          CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + 12.2 * ch_Teki1_1_Rt1_4(i) + 25), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117 + 124,
                                          100, 100)  '*20200324


                            'Sfs6_8
                            '-----------------------------------------------
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                g92.DrawImage(PicSt7_Sfs6_8.Image,
                                        CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + 12.2 * ch_Teki1_1_Rt1_4(i) + 25 + 14), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117 + 124 + ch_Teki1_1_V_Val1_1_0_MAX - Rnd.Next(12),
                                        72, 88)  '*20200326

                            Else
                                g92.DrawImage(PicSt7_Sfs6_8.Image,
                                        CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + 12.2 * ch_Teki1_1_Rt1_4(i) + 25 + 14), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117 + 124 + ch_Teki1_1_V_Val1_1_0_MAX,
                                        72, 88)  '*20200326
                            End If

                            g72.Dispose()
                            g73.Dispose()
                            g74.Dispose()
                            g75.Dispose()
                            g76.Dispose()
                            g77.Dispose()
                            g78.Dispose()
                            g79.Dispose()
                            g80.Dispose()
                            m19.Dispose()
                            g81.Dispose()
                            g83.Dispose()
                            g84.Dispose()
                            g85.Dispose()
                            m20.Dispose()
                            g86.Dispose()
                            g87.Dispose()
                            g88.Dispose()
                            m21.Dispose()
                            g89.Dispose()
                            g90.Dispose()
                            g91.Dispose()
                            m22.Dispose()
                            g92.Dispose()
                        End If

                        '----------------------------------------------------------
                        '鈴ひだり短刀
                        '----------------------------------------------------------
                        If (i = 26) Then

                            ' Slot 26 adds the Sfs7_6/Sfs7_7 side pieces and a tall Sfs7_5 behind
                            ' Sfs5_2, and draws no centre strips. It swaps the side strips and
                            ' rotators for Sfs7 images. For the outer Sfs6_4 pair it draws no
                            ' strip and rotates Sfs7_10 with Sfs7_11.
                            Call Teki1_1_Kaihei2_6(i)
                            Call Teki1_1_Kaihei9_10(i)

                            'Sfs7_6
                            '-----------------------------------------------
                            Dim g93 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Sfs7_6 is drawn first, so everything else covers it. Its x reduces
                            ' to Px - 233 - 4*Rt1_2 - 3.1*Rt1_3, centred at Px - 109 less those
                            ' terms, and its y reduces to Py - 101. Its Rt1_2 rate of 4 pixels per
                            ' unit is the largest in this slot.
                            g93.DrawImage(PicSt7_Sfs7_6.Image,
                                          CInt(ch_Teki1_1_Px(i) - 109 - 124 - 4 * ch_Teki1_1_Rt1_2(i) - 3.1 * ch_Teki1_1_Rt1_3(i)),
                                          ch_Teki1_1_Py(i) - 52 - 103 - 303 + 357,
                                          248, 580)   '*20200328

                            'Sfs7_7
                            '-----------------------------------------------
                            Dim g94 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Sfs7_7 is a separate image for the right side, at Px + 15 + 4*Rt1_2
                            ' + 3.1*Rt1_3 and centred at Px + 139 plus those terms, so the pair
                            ' mirrors about Px + 15.
                            g94.DrawImage(PicSt7_Sfs7_7.Image,
                                          CInt(ch_Teki1_1_Px(i) - 109 + 124 + 4 * ch_Teki1_1_Rt1_2(i) + 3.1 * ch_Teki1_1_Rt1_3(i)),
                                          ch_Teki1_1_Py(i) - 52 - 103 - 303 + 357,
                                          248, 580)   '*20200329

                            'Sfs3_1
                            '-----------------------------------------------
                            Dim g95 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Written as Px - 44 - 59, the same Px - 103 that slots 16 to 25 use
                            ' for the left Sfs3_1.
                            g95.DrawImage(PicSt7_Sfs3_1.Image,
                                          CInt(ch_Teki1_1_Px(i) - 44 - 59 - 0.9 * ch_Teki1_1_Rt1_2(i)),
                                            ch_Teki1_1_Py(i) - 52 + 54 - 50 + 5 * ch_Teki1_1_Rt1_3(i),
                                           118, 188)   '*20200209

                            Dim g96 As Graphics = Graphics.FromImage(CanvasWork)
                            g96.DrawImage(PicSt7_Sfs3_1.Image,
                                          CInt(ch_Teki1_1_Px(i) - 44 + 59 + 0.9 * ch_Teki1_1_Rt1_2(i)),
                                           ch_Teki1_1_Py(i) - 52 + 54 - 50 + 5 * ch_Teki1_1_Rt1_3(i),
                                           118, 188)   '*20200209

                            'Sfs3_0
                            '-----------------------------------------------
                            Dim g97 As Graphics = Graphics.FromImage(CanvasWork)
                            g97.DrawImage(PicSt7_Sfs3_0.Image,
                                            CInt(ch_Teki1_1_Px(i) - 29 - 65), ch_Teki1_1_Py(i) - 52,
                                            218, 134)   '*20200209

                            'Sfs7_5
                            '-----------------------------------------------
                            Dim g98 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Sfs7_5, 80 wide at Px - 25, is centred on Px + 15. It runs from Py -
                            ' 458 to Py - 42 and is drawn before Sfs5_2, so Sfs5_2 covers the
                            ' overlap.
                            g98.DrawImage(PicSt7_Sfs7_5.Image,
                                          CInt(ch_Teki1_1_Px(i) - 25), ch_Teki1_1_Py(i) - 52 - 103 - 303,
                                          80, 416)   '*20200329

                            'Sfs5_2
                            '-----------------------------------------------
                            Dim g99 As Graphics = Graphics.FromImage(CanvasWork)
                            g99.DrawImage(PicSt7_Sfs5_2.Image,
                                              ch_Teki1_1_Px(i) - 5 - 29, ch_Teki1_1_Py(i) - 52 - 103,
                                              98, 186)   '*20200218

                            'Sfs3_0
                            '-----------------------------------------------
                            Dim g100 As Graphics = Graphics.FromImage(CanvasWork)
                            g100.DrawImage(PicSt7_Sfs3_0.Image,
                                          CInt(ch_Teki1_1_Px(i) - 29 - 65 - 109 - 1.7 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)),
                                        218, 134)   '*20200209

                            'Sfs7_3_Bkf00
                            '-----------------------------------------------
                            Dim g101 As Graphics = Graphics.FromImage(CanvasWork)
                            ' This strip is centred 75 pixels into the left Sfs5_3 (34 + 41). Its
                            ' width is CInt(8.2*BkfCnt1_1), with x backed off 4.1 per count;
                            ' BkfCnt1_1 = 3 gives a width of CInt(24.6) = 25.
                            g101.DrawImage(PicSt7_Sfs7_3_Bkf00.Image,
                                        CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) + 34 + 41 - 4.1 * (ch_Teki1_1_BkfCnt1_1(i))), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 + 75 - 27 * ch_Teki1_1_BkfCnt1_1(i),
                                          CInt(8.2 * ch_Teki1_1_BkfCnt1_1(i)), 27 * ch_Teki1_1_BkfCnt1_1(i))   '*20200329

                            'Sfs5_3
                            '-----------------------------------------------
                            Dim g102 As Graphics = Graphics.FromImage(CanvasWork)
                            g102.DrawImage(PicSt7_Sfs5_3.Image,
                                          CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180,
                                          150, 242)   '*20200315

                            'Sfs7_8
                            '-----------------------------------------------
                            Dim m24 As New System.Drawing.Drawing2D.Matrix
                            ' Same pivot formula as slot 25's Sfs6_5, here for Sfs7_8, which is
                            ' also 80x80.
                            m24.RotateAt(CInt(1.5 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) + (30 + 5) + 40), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + (80 + 1) + 40))
                            Dim g103 As Graphics = Graphics.FromImage(CanvasWork)
                            g103.Transform = m24
                            g103.DrawImage(PicSt7_Sfs7_8.Image,
                                  CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) + (30 + 5)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + (80 + 1),
                                  80, 80)  '*20200320

                            'Sfs6_6
                            '-----------------------------------------------
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                ' Inside the Py band the rotated piece under Sfs7_8 is Sfs6_6, at
                                ' 44x68 with the random lift. Outside the band the other branch
                                ' draws a different image, Sfs7_9, at 44x76 with no lift. Both are
                                ' centred on the pivot x.
                                g103.DrawImage(PicSt7_Sfs6_6.Image,
                                          CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) + (30 + 5) + 18), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + (80 + 1) + 62 - Rnd.Next(12),
                                        44, 68)   '*20200317
                            Else
                                g103.DrawImage(PicSt7_Sfs7_9.Image,
                                          CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) + (30 + 5) + 18), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + (80 + 1) + 62,
                                        44, 76)   '*20200402
                            End If

                            'Sfs3_0
                            '-----------------------------------------------
                            Dim g104 As Graphics = Graphics.FromImage(CanvasWork)
                            g104.DrawImage(PicSt7_Sfs3_0.Image,
                                              CInt(ch_Teki1_1_Px(i) - 29 - 65 + 109 + 1.7 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)),
                                            218, 134)   '*20200209

                            'Sfs7_3_Bkf00
                            '-----------------------------------------------
                            Dim g105 As Graphics = Graphics.FromImage(CanvasWork)
                            g105.DrawImage(PicSt7_Sfs7_3_Bkf00.Image,
                                            CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + 34 + 41 - 4.1 * (ch_Teki1_1_BkfCnt1_1(i))), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 + 75 - 27 * ch_Teki1_1_BkfCnt1_1(i),
                                              CInt(8.2 * ch_Teki1_1_BkfCnt1_1(i)), 27 * ch_Teki1_1_BkfCnt1_1(i))   '*20200329

                            'Sfs5_3
                            '-----------------------------------------------
                            Dim g106 As Graphics = Graphics.FromImage(CanvasWork)
                            g106.DrawImage(PicSt7_Sfs5_3.Image,
                                              CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180,
                                             150, 242)   '*20200315

                            'Sfs7_8
                            '-----------------------------------------------
                            Dim m25 As New System.Drawing.Drawing2D.Matrix
                            ' Negated angle for the right Sfs7_8, as for the right-side rotators
                            ' of slots 19 to 25.
                            m25.RotateAt(CInt(-1.5 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + (30 + 5) + 40), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + (80 + 1) + 40))
                            Dim g107 As Graphics = Graphics.FromImage(CanvasWork)
                            g107.Transform = m25
                            g107.DrawImage(PicSt7_Sfs7_8.Image,
                             CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + (30 + 5)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + (80 + 1),
                            80, 80)  '*20200320

                            'Sfs6_6
                            '-----------------------------------------------
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                g107.DrawImage(PicSt7_Sfs6_6.Image,
                              CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + (30 + 5) + 18), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + (80 + 1) + 62 - Rnd.Next(12),
                             44, 68)   '*20200317
                            Else
                                g107.DrawImage(PicSt7_Sfs7_9.Image,
                              CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + (30 + 5) + 18), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) + -180 + (80 + 1) + 62,
                             44, 76)   '*20200402

                            End If

                            'Sfs6_4Sfs7_6
                            '-----------------------------------------------
                            Dim g108 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Outer left Sfs6_4, placed as in slot 25 but with no strip drawn
                            ' before it.
                            g108.DrawImage(PicSt7_Sfs6_4.Image,
                                        CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) - 12.2 * ch_Teki1_1_Rt1_4(i)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117,
                                        150, 520)   '*20200421

                            'Sfs7_10
                            '-----------------------------------------------
                            Dim m26 As New System.Drawing.Drawing2D.Matrix
                            ' The Sfs7_10 pivot is its draw x (Sfs6_4's x + 16) plus 59 and its
                            ' top (Sfs6_4's top + 124) plus 94, the centre of the 118x188 image.
                            ' It turns by -1.5*Rt1_10, the sign slot 25 used for Sfs6_7 on this
                            ' side.
                            m26.RotateAt(CInt(-1.5 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) - 12.2 * ch_Teki1_1_Rt1_4(i) + 16 + 59), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117 + 124 + 94))
                            Dim g109 As Graphics = Graphics.FromImage(CanvasWork)
                            g109.Transform = m26
                            g109.DrawImage(PicSt7_Sfs7_10.Image,
                                        CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) - 12.2 * ch_Teki1_1_Rt1_4(i) + 16), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117 + 124,
                                        118, 188)   '*20200403

                            'Sfs7_11
                            '-----------------------------------------------
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                ' Sfs7_11 is 92 wide at 13 pixels past Sfs7_10's x, putting its
                                ' centre (13 + 46 = 59) on the pivot x. It sits 129 pixels below
                                ' Sfs7_10's top and turns with Sfs7_10 through g109.
                                g109.DrawImage(PicSt7_Sfs7_11.Image,
                                          CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) - 12.2 * ch_Teki1_1_Rt1_4(i) + 16 + 13), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117 + 124 + 129 - Rnd.Next(12),
                                          92, 106)   '*20200405
                            Else
                                g109.DrawImage(PicSt7_Sfs7_11.Image,
                                          CInt(ch_Teki1_1_Px(i) - 39 - 21 - 120 - 1.7 * ch_Teki1_1_Rt1_2(i) - 1.9 * ch_Teki1_1_Rt1_3(i) - 12.2 * ch_Teki1_1_Rt1_4(i) + 16 + 13), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117 + 124 + 129,
                                          92, 106)   '*20200405
                            End If

                            'Sfs6_4Sfs7_6
                            '-----------------------------------------------
                            Dim g110 As Graphics = Graphics.FromImage(CanvasWork)
                            g110.DrawImage(PicSt7_Sfs6_4.Image,
                                        CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + 12.2 * ch_Teki1_1_Rt1_4(i)), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117,
                                        150, 520)   '*20200421

                            'Sfs7_10
                            '-----------------------------------------------
                            Dim m27 As New System.Drawing.Drawing2D.Matrix
                            ' The right Sfs7_10 takes the positive angle, mirroring the left.
                            m27.RotateAt(CInt(1.5 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + 12.2 * ch_Teki1_1_Rt1_4(i) + 16 + 59), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117 + 124 + 94))
                            Dim g111 As Graphics = Graphics.FromImage(CanvasWork)
                            g111.Transform = m27
                            g111.DrawImage(PicSt7_Sfs7_10.Image,
                           CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + 12.2 * ch_Teki1_1_Rt1_4(i) + 16), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117 + 124,
                           118, 188)   '*20200403

                            'Sfs7_11
                            '-----------------------------------------------
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                g111.DrawImage(PicSt7_Sfs7_11.Image,
                                       CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + 12.2 * ch_Teki1_1_Rt1_4(i) + 16 + 13), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117 + 124 + 129 - Rnd.Next(12),
                                       92, 106)   '*20200405
                            Else
                                g111.DrawImage(PicSt7_Sfs7_11.Image,
                                       CInt(ch_Teki1_1_Px(i) - 39 - 21 + 120 + 1.7 * ch_Teki1_1_Rt1_2(i) + 1.9 * ch_Teki1_1_Rt1_3(i) + 12.2 * ch_Teki1_1_Rt1_4(i) + 16 + 13), ch_Teki1_1_Py(i) - 52 - 52 + 100 - 10 * (ch_Teki1_1_Rt1_4(i)) - 180 - 117 + 124 + 129,
                                       92, 106)   '*20200405
                            End If
                            g93.Dispose()
                            g94.Dispose()
                            g95.Dispose()
                            g96.Dispose()
                            g97.Dispose()
                            g98.Dispose()
                            g99.Dispose()
                            g100.Dispose()
                            g101.Dispose()
                            g102.Dispose()
                            m24.Dispose()
                            g103.Dispose()
                            g104.Dispose()
                            g105.Dispose()
                            g106.Dispose()
                            m25.Dispose()
                            g107.Dispose()
                            g108.Dispose()
                            m26.Dispose()
                            g109.Dispose()
                            g110.Dispose()
                            m27.Dispose()
                            g111.Dispose()
                        End If

                        '--------------------------------------------------
                        '飛礫生成
                        '--------------------------------------------------
                        If (i = 54) Then

                            ' Slot 54 is the only slot above 26 that draws anything here. Every
                            ' piece is arranged symmetrically about Px + 15. Most pieces rotate at
                            ' 0.5 to 1.1 degrees per Rt1_10 unit rather than the 1.5 of the other
                            ' slots.
                            Call Teki1_1_Kaihei2_6(i)
                            Call Teki1_1_Kaihei9_10(i)

                            'Fbs0_2
                            '-----------------------------------------------
                            Dim m28 As New System.Drawing.Drawing2D.Matrix
                            ' Fbs0_2 pivots on its top-right corner. The pivot x is its draw x
                            ' plus its full 102 width, and the pivot y equals its top, so it
                            ' swings about the corner nearest the middle. The angle is
                            ' CInt(-0.5*Rt1_10), so Rt1_10 = 5 gives CInt(-2.5) = -2 degrees.
                            m28.RotateAt(CInt(-0.5 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 36 - 51 - 1.1 * ch_Teki1_1_Rt1_2(i) + 102), ch_Teki1_1_Py(i) - 46 + 68 + 34))
                            Dim g112 As Graphics = Graphics.FromImage(CanvasWork)
                            g112.Transform = m28
                            g112.DrawImage(PicSt7_Fbs0_2.Image,
                            CInt(ch_Teki1_1_Px(i) - 36 - 51 - 1.1 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 46 + 68 + 34,
                                          102, 150)   '*20200409


                            'Fbs0_3
                            '-----------------------------------------------
                            Dim m29 As New System.Drawing.Drawing2D.Matrix
                            ' Fbs0_3 pivots on its top-left corner, the inner corner on the right
                            ' side. It uses the same -0.5 sign as Fbs0_2, so both turn the same
                            ' way rather than as mirror images.
                            m29.RotateAt(CInt(-0.5 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 36 + 51 + 1.1 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 46 + 68 + 34))
                            Dim g113 As Graphics = Graphics.FromImage(CanvasWork)
                            g113.Transform = m29
                            g113.DrawImage(PicSt7_Fbs0_3.Image,
                           CInt(ch_Teki1_1_Px(i) - 36 + 51 + 1.1 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 46 + 68 + 34,
                                          102, 150)   '*20200410

                            'Fbs0_1
                            '-----------------------------------------------
                            Dim m30 As New System.Drawing.Drawing2D.Matrix
                            ' The left Fbs0_1 turns about the midpoint of its top edge: draw x
                            ' plus 35 of its 70 width, at its top y.
                            m30.RotateAt(CInt(-0.5 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 20 - 35 - 0.5 * ch_Teki1_1_Rt1_2(i) + 35), ch_Teki1_1_Py(i) - 46 + 68))
                            Dim g114 As Graphics = Graphics.FromImage(CanvasWork)
                            g114.Transform = m30
                            g114.DrawImage(PicSt7_Fbs0_1.Image,
                           CInt(ch_Teki1_1_Px(i) - 20 - 35 - 0.5 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 46 + 68,
                                          70, 80)   '*20200409

                            'Fbs0_1
                            '-----------------------------------------------
                            Dim m31 As New System.Drawing.Drawing2D.Matrix
                            ' The right Fbs0_1 also pivots at its top middle. Its x reduces to Px
                            ' + 15 + 0.5*Rt1_2.
                            m31.RotateAt(CInt(-0.5 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 20 + 35 + 0.5 * ch_Teki1_1_Rt1_2(i) + 35), ch_Teki1_1_Py(i) - 46 + 68))
                            Dim g115 As Graphics = Graphics.FromImage(CanvasWork)
                            g115.Transform = m31
                            g115.DrawImage(PicSt7_Fbs0_1.Image,
                            CInt(ch_Teki1_1_Px(i) - 20 + 35 + 0.5 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 46 + 68,
                                          70, 80)   '*20200409

                            'Fbs0_0
                            '-----------------------------------------------
                            Dim g116 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Fbs0_0 is drawn three times: this unrotated copy centred at Px + 15,
                            ' then two copies 31 pixels higher that move outward 2.9 pixels per
                            ' Rt1_2.
                            g116.DrawImage(PicSt7_Fbs0_0.Image,
                                           ch_Teki1_1_Px(i) - 22, ch_Teki1_1_Py(i) - 46,
                                           74, 122)   '*20200409

                            'Fbs0_0
                            '-----------------------------------------------
                            Dim g117 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Left copy at Px - 59 - 2.9*Rt1_2, centred at Px - 22 - 2.9*Rt1_2.
                            g117.DrawImage(PicSt7_Fbs0_0.Image,
                                           CInt(ch_Teki1_1_Px(i) - 22 - 37 - 2.9 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 46 - 31,
                                           74, 122)   '*20200409

                            'Fbs0_0
                            '-----------------------------------------------
                            Dim g118 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Right copy at Px + 15 + 2.9*Rt1_2, centred at Px + 52 + 2.9*Rt1_2.
                            g118.DrawImage(PicSt7_Fbs0_0.Image,
                                           CInt(ch_Teki1_1_Px(i) - 22 + 37 + 2.9 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 46 - 31,
                                           74, 122)   '*20200409

                            'Fbs0_8
                            '-----------------------------------------------
                            Dim g119 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Fbs0_8 is at Px - 104 - 2.9*Rt1_2 - 3.3*Rt1_3 with its top at Py -
                            ' 68. It shares the 2.9 rate of the Fbs0_0 copies and adds 3.3 pixels
                            ' per Rt1_3.
                            g119.DrawImage(PicSt7_Fbs0_8.Image,
                                           CInt(ch_Teki1_1_Px(i) - 31 - 46 - 2.9 * ch_Teki1_1_Rt1_2(i) - 3.3 * ch_Teki1_1_Rt1_3(i) - 27), ch_Teki1_1_Py(i) - 46 - 31 - 67 + 76,
                                           92, 190)   '*20200411

                            'Fbs0_9
                            '-----------------------------------------------
                            Dim g120 As Graphics = Graphics.FromImage(CanvasWork)
                            ' Fbs0_9, a separate image for the right, is at Px + 42 + 2.9*Rt1_2 +
                            ' 3.3*Rt1_3.
                            g120.DrawImage(PicSt7_Fbs0_9.Image,
                                           CInt(ch_Teki1_1_Px(i) - 31 + 46 + 2.9 * ch_Teki1_1_Rt1_2(i) + 3.3 * ch_Teki1_1_Rt1_3(i) + 27), ch_Teki1_1_Py(i) - 46 - 31 - 67 + 76,
                                           92, 190)   '*20200411

                            'Fbs0_10
                            '-----------------------------------------------
                            Dim m32 As New System.Drawing.Drawing2D.Matrix
                            ' Fbs0_10 turns by -0.8*Rt1_10 about the midpoint of its top edge
                            ' (draw x + 35, top y). It starts 88 pixels below Fbs0_8's top, at Py
                            ' + 20.
                            m32.RotateAt(CInt(-0.8 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 20 - 35 - 2.9 * ch_Teki1_1_Rt1_2(i) - 3.3 * ch_Teki1_1_Rt1_3(i) - 27 - 35 + 35), ch_Teki1_1_Py(i) - 46 - 31 - 67 + 76 + 88))
                            Dim g121 As Graphics = Graphics.FromImage(CanvasWork)
                            g121.Transform = m32
                            g121.DrawImage(PicSt7_Fbs0_10.Image,
                              CInt(ch_Teki1_1_Px(i) - 20 - 35 - 2.9 * ch_Teki1_1_Rt1_2(i) - 3.3 * ch_Teki1_1_Rt1_3(i) - 27 - 35), ch_Teki1_1_Py(i) - 46 - 31 - 67 + 76 + 88,
                              70, 230)   '*20200412

                            'Fbs0_10
                            '-----------------------------------------------
                            Dim m33 As New System.Drawing.Drawing2D.Matrix
                            ' The right Fbs0_10 uses the same -0.8 sign. Its pivot is again the
                            ' top middle, draw x plus 35.
                            m33.RotateAt(CInt(-0.8 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 20 + 35 + 2.9 * ch_Teki1_1_Rt1_2(i) + 3.3 * ch_Teki1_1_Rt1_3(i) + 27 + 35 + 35), ch_Teki1_1_Py(i) - 46 - 31 - 67 + 76 + 88))
                            Dim g122 As Graphics = Graphics.FromImage(CanvasWork)
                            g122.Transform = m33
                            g122.DrawImage(PicSt7_Fbs0_10.Image,
                           CInt(ch_Teki1_1_Px(i) - 20 + 35 + 2.9 * ch_Teki1_1_Rt1_2(i) + 3.3 * ch_Teki1_1_Rt1_3(i) + 27 + 35), ch_Teki1_1_Py(i) - 46 - 31 - 67 + 76 + 88,
                           70, 230)   '*20200412

                            'Fbs0_4
                            '-----------------------------------------------
                            Dim m34 As New System.Drawing.Drawing2D.Matrix
                            ' Fbs0_4 turns by +0.8*Rt1_10 about the middle of its right edge: draw
                            ' x plus the full 240 width, and its top plus 79, half of 158.
                            m34.RotateAt(CInt(0.8 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 105 - 120 - 2.9 * ch_Teki1_1_Rt1_2(i) - 3.3 * ch_Teki1_1_Rt1_3(i) + 240), ch_Teki1_1_Py(i) - 46 - 31 - 67 + 79))
                            Dim g123 As Graphics = Graphics.FromImage(CanvasWork)
                            g123.Transform = m34
                            g123.DrawImage(PicSt7_Fbs0_4.Image,
                                           CInt(ch_Teki1_1_Px(i) - 105 - 120 - 2.9 * ch_Teki1_1_Rt1_2(i) - 3.3 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 46 - 31 - 67,
                                           240, 158)   '*20200413


                            'Fbs0_5
                            '-----------------------------------------------
                            Dim m35 As New System.Drawing.Drawing2D.Matrix
                            ' Fbs0_5 pivots on the middle of its left edge with the same +0.8
                            ' angle.
                            m35.RotateAt(CInt(0.8 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 105 + 120 + 2.9 * ch_Teki1_1_Rt1_2(i) + 3.3 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 46 - 31 - 67 + 79))
                            Dim g124 As Graphics = Graphics.FromImage(CanvasWork)
                            g124.Transform = m35
                            g124.DrawImage(PicSt7_Fbs0_5.Image,
                                          CInt(ch_Teki1_1_Px(i) - 105 + 120 + 2.9 * ch_Teki1_1_Rt1_2(i) + 3.3 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 46 - 31 - 67,
                                          240, 158)   '*20200413

                            'Fbs0_6_Bkf00
                            '-----------------------------------------------
                            Dim m36 As New System.Drawing.Drawing2D.Matrix
                            ' One matrix serves both the strip and Fbs0_6 on g125, so they turn
                            ' together by -0.7*Rt1_10 about (Px + 15, Py - 22). That point is
                            ' Fbs0_6's centre x, but 36 pixels below its top rather than 60.
                            m36.RotateAt(CInt(-0.7 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 35 + 50, ch_Teki1_1_Py(i) - 46 - 12 + 36))
                            Dim g125 As Graphics = Graphics.FromImage(CanvasWork)
                            g125.Transform = m36
                            ' Strip 42 wide at Px - 6, centred on Px + 15. It grows 10 pixels per
                            ' BkfCnt1_1 above a fixed bottom at Py - 44, measured before rotation.
                            g125.DrawImage(PicSt7_Fbs0_6_Bkf00.Image,
                                              ch_Teki1_1_Px(i) - 6, ch_Teki1_1_Py(i) - 46 - 12 + 14 - 10 * (ch_Teki1_1_BkfCnt1_1(i)),
                                             42, 10 * ch_Teki1_1_BkfCnt1_1(i))   '*20200415

                            'Fbs0_6
                            '-----------------------------------------------
                            g125.DrawImage(PicSt7_Fbs0_6.Image,
                                           ch_Teki1_1_Px(i) - 35, ch_Teki1_1_Py(i) - 46 - 12,
                                           100, 120)   '*20200414

                            'Fbs0_7
                            '-----------------------------------------------
                            Dim m38 As New System.Drawing.Drawing2D.Matrix
                            ' The left Fbs0_7 turns by +1.1*Rt1_10 about its x + 90 and top + 196.
                            ' That point is centred across its 180 width but 196 pixels down its
                            ' 342 height, not at mid-height 171.
                            m38.RotateAt(CInt(+1.1 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 75 - 90 - 1.1 * ch_Teki1_1_Rt1_2(i) + 90), ch_Teki1_1_Py(i) - 46 - 31 - 67 - 115 + 196))
                            Dim g127 As Graphics = Graphics.FromImage(CanvasWork)
                            g127.Transform = m38
                            g127.DrawImage(PicSt7_Fbs0_7.Image,
                                          CInt(ch_Teki1_1_Px(i) - 75 - 90 - 1.1 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 46 - 31 - 67 - 115,
                                          180, 342)   '*20200419

                            'Fbs0_11
                            '-----------------------------------------------
                            Dim m39 As New System.Drawing.Drawing2D.Matrix
                            ' m39 uses the same pivot as m38 with the opposite angle. Fbs0_11,
                            ' drawn with it, therefore counter-turns about the point Fbs0_7 turns
                            ' about.
                            m39.RotateAt(CInt(-1.1 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 75 - 90 - 1.1 * ch_Teki1_1_Rt1_2(i) + 90), ch_Teki1_1_Py(i) - 46 - 31 - 67 - 115 + 196))
                            Dim g128 As Graphics = Graphics.FromImage(CanvasWork)
                            g128.Transform = m39
                            ' Fbs0_11, at Fbs0_7's x plus 53 and 74 wide, is centred on the pivot
                            ' x. Its top is 135 pixels below Fbs0_7's, and half its 122 height
                            ' adds 61, giving 196, so this pivot is Fbs0_11's own centre.
                            g128.DrawImage(PicSt7_Fbs0_11.Image,
                                           CInt(ch_Teki1_1_Px(i) - 75 - 90 - 1.1 * ch_Teki1_1_Rt1_2(i) + (66 - 13)), ch_Teki1_1_Py(i) - 46 - 31 - 67 - 115 + 135,
                                          74, 122)   '*20200420

                            'Fbs0_12
                            '-----------------------------------------------
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                ' Fbs0_12 is drawn on the same g128, so it counter-turns with
                                ' Fbs0_11. It is 68 wide at 56 pixels past Fbs0_7's x, centred at
                                ' 90, and sits 70 pixels below Fbs0_11's top.
                                g128.DrawImage(PicSt7_Fbs0_12.Image,
                                               CInt(ch_Teki1_1_Px(i) - 75 - 90 - 1.1 * ch_Teki1_1_Rt1_2(i) + (66 - 13) + 3), ch_Teki1_1_Py(i) - 46 - 31 - 67 - 115 + 135 + 70 - Rnd.Next(12),
                                              68, 102)   '*20200421
                            Else
                                g128.DrawImage(PicSt7_Fbs0_12.Image,
                                         CInt(ch_Teki1_1_Px(i) - 75 - 90 - 1.1 * ch_Teki1_1_Rt1_2(i) + (66 - 13) + 3), ch_Teki1_1_Py(i) - 46 - 31 - 67 - 115 + 135 + 70,
                                        68, 102)   '*20200421

                            End If

                            'Fbs0_7
                            '-----------------------------------------------
                            Dim m40 As New System.Drawing.Drawing2D.Matrix
                            ' The right Fbs0_7 is at Px + 15 + 1.1*Rt1_2. Its pivot is again x +
                            ' 90 and top + 196, with the same +1.1 sign as the left.
                            m40.RotateAt(CInt(+1.1 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 75 + 90 + 1.1 * ch_Teki1_1_Rt1_2(i) + 90), ch_Teki1_1_Py(i) - 46 - 31 - 67 - 115 + 196))
                            Dim g129 As Graphics = Graphics.FromImage(CanvasWork)
                            g129.Transform = m40
                            g129.DrawImage(PicSt7_Fbs0_7.Image,
                                          CInt(ch_Teki1_1_Px(i) - 75 + 90 + 1.1 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 46 - 31 - 67 - 115,
                                          180, 342)   '*20200419

                            'Fbs0_11
                            '-----------------------------------------------
                            Dim m41 As New System.Drawing.Drawing2D.Matrix
                            m41.RotateAt(CInt(-1.1 * ch_Teki1_1_Rt1_10(i)), New Point(CInt(ch_Teki1_1_Px(i) - 75 + 90 + 1.1 * ch_Teki1_1_Rt1_2(i) + 90), ch_Teki1_1_Py(i) - 46 - 31 - 67 - 115 + 196))
                            Dim g130 As Graphics = Graphics.FromImage(CanvasWork)
                            g130.Transform = m41
                            ' (20 + 33) equals the (66 - 13) used on the left, so Fbs0_11 sits on
                            ' the pivot x on this side too.
                            g130.DrawImage(PicSt7_Fbs0_11.Image,
                                           CInt(ch_Teki1_1_Px(i) - 75 + 90 + 1.1 * ch_Teki1_1_Rt1_2(i) + (20 + 33)), ch_Teki1_1_Py(i) - 46 - 31 - 67 - 115 + 135,
                                          74, 122)   '*20200420

                            'Fbs0_12
                            '-----------------------------------------------
                            If (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B480 - 100) Then
                                g130.DrawImage(PicSt7_Fbs0_12.Image,
                        CInt(ch_Teki1_1_Px(i) - 75 + 90 + 1.1 * ch_Teki1_1_Rt1_2(i) + (66 - 13) + 3), ch_Teki1_1_Py(i) - 46 - 31 - 67 - 115 + 135 + 70 - Rnd.Next(12),
                        68, 102)   '*20200421
                            Else
                                g130.DrawImage(PicSt7_Fbs0_12.Image,
                        CInt(ch_Teki1_1_Px(i) - 75 + 90 + 1.1 * ch_Teki1_1_Rt1_2(i) + (66 - 13) + 3), ch_Teki1_1_Py(i) - 46 - 31 - 67 - 115 + 135 + 70,
                        68, 102)   '*20200421
                            End If
                            ' Each matrix in this block is released next to the Graphics it was
                            ' set on, after the last draw through that Graphics.
                            m28.Dispose()
                            g112.Dispose()
                            m29.Dispose()
                            g113.Dispose()
                            m30.Dispose()
                            g114.Dispose()
                            m31.Dispose()
                            g115.Dispose()
                            g116.Dispose()
                            g117.Dispose()
                            g118.Dispose()
                            g119.Dispose()
                            g120.Dispose()
                            m32.Dispose()
                            g121.Dispose()
                            m33.Dispose()
                            g122.Dispose()
                            m34.Dispose()
                            g123.Dispose()
                            m35.Dispose()
                            g124.Dispose()
                            m36.Dispose()
                            g125.Dispose()
                            m38.Dispose()
                            g127.Dispose()
                            m39.Dispose()
                            g128.Dispose()
                            m40.Dispose()
                            g129.Dispose()
                            m41.Dispose()
                            g130.Dispose()
                        End If
                        '-------------------------------------------
                        '20210626
                    End If      'If ch_Teki1_1_BonBon(i) = 0 Then


                    ' This test is separate from the BonBon = 0 branch, so in one call a slot
                    ' either draws (BonBon 0) or is counted (BonBon positive), never both. A
                    ' negative BonBon does neither.
                    If ch_Teki1_1_BonBon(i) > 0 Then
                        ' Reached for any active slot from 0 to 55 while m_Back_No is 7, including
                        ' slots that have no picture block. The only argument is the slot index.
                        Call Ptn_ch_Teki1_1_BonBon_Cnt(i)   'ボンカウント
                    End If

                End If

            Next

        End If

    End Sub

End Class
