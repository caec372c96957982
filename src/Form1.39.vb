Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Runtime.InteropServices
Imports System.Threading 'スレッド処理
Imports System.Drawing.Drawing2D 'DrawImageAnyAngleByDegree用

Partial Public Class Form1
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Draws every active sprite of this enemy group onto CanvasWork. m_Back_No picks which rows
    ''' are drawn and which image each row uses. Values outside 1 to 7 draw nothing, and rows not
    ''' listed for the current stage are skipped even when marked active.
    ''' </summary>
    Private Sub DrawTeki1_1_V36_Val0_0_1(ByVal CanvasWork As Bitmap)

        ' The stage blocks are separate If statements rather than ElseIf, but nothing in this
        ' method changes m_Back_No, so at most one block runs per call. Across all stages the
        ' highest row read is 54 and the highest slot is 35, so the active, dr, x and y arrays
        ' must accept indexes up to (54, 35). Anything smaller throws IndexOutOfRangeException
        ' once that row is reached.
        If (m_Back_No = 1) Then
            ' In stage 1 only row 54 is drawn. Its 36 slots, j from 0 to 35, are all checked.
            For i = 54 To 54
                ' Slots are visited from j = 0 upward and rows from the lowest i. Where two
                ' sprites overlap, the one with the higher j, or the one in a later row, is
                ' painted last and shows on top.
                For j = 0 To 35
                    ' Only a value of exactly 1 counts as active. Any other value leaves the slot
                    ' undrawn.
                    If (ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1) Then  'Modori_1

                        '角度指定で回転描画///////////
                        Dim MyMatrix As New Matrix()
                        ' dr is in radians and the image's own upright direction sits 90 degrees
                        ' off heading zero, so 90 is taken away after converting to degrees. For
                        ' example, dr = PI gives 180 - 90 = 90 degrees, and dr = PI / 2 gives 0,
                        ' so the image is drawn unrotated. CInt rounds the angle to whole degrees,
                        ' so headings closer than about half a degree look the same.
                        MyMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), _
                                          New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j)), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j))))
                        ' The destination box is laid out unrotated with its centre on the rounded
                        ' (x, y), which is also the RotateAt pivot, so the sprite turns in place.
                        ' The offsets are half the image size: for 20 by 36 they are 10 and 18, so
                        ' a sprite at (100, 200) gets a box from 90 to 110 across and 182 to 218
                        ' down before rotation. Because the y axis points down on a bitmap, a
                        ' positive angle turns the sprite clockwise on screen.
                        Dim g As Graphics
                        ' A new Graphics starts with no transform, so the rotation set next
                        ' affects only this one sprite and does not build up from earlier sprites.
                        g = Graphics.FromImage(CanvasWork)
                        ' Assigning Transform replaces the whole matrix rather than adding to it,
                        ' so the pivot and angle above are the only transform in effect.
                        g.Transform = MyMatrix

                        ' The source rectangle matches the destination size, so the image is drawn
                        ' at 1:1 with no scaling. Only the top-left 20 by 36 pixels of the image
                        ' are used.
                        g.DrawImage(PicTeki2_0_11_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 10), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 18)), _
                                                                    New Size(20, 36)), New Rectangle(0, 0, 20, 36), GraphicsUnit.Pixel)
                        ' Both the Graphics and the Matrix hold GDI+ resources, and a new pair is
                        ' made for every active slot, so each pass releases its own pair here.
                        ' There is no Try block. If DrawImage throws, for example
                        ' ArgumentNullException when the picture box has no Image, the exception
                        ' leaves the method before these two calls run.
                        g.Dispose()
                        MyMatrix.Dispose()
                        '角度指定で回転描画///////////

                    End If
                Next j
            Next i
        End If


        ' From stage 2 to stage 5, rows 40 and 41 share one image and row 54 has its own image.
        ' Both change with the stage.
        If (m_Back_No = 2) Then
            ' Taking every stage together, rows 38, 39 and 42 to 53 are not drawn by any block.
            ' Setting slots active in those rows has no visible effect through this method.
            For i = 40 To 41
                For j = 0 To 35
                    If (ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1) Then  'Modori_1

                        '角度指定で回転描画///////////
                        Dim MyMatrix As New Matrix()
                        ' CInt rounds halves to the even whole number, so a computed angle of 2.5
                        ' degrees becomes 2 and 3.5 becomes 4. The pivot coordinates go through
                        ' the same rounding, so a sprite at x = 100.5 turns about 100 and one at x
                        ' = 101.5 turns about 102.
                        MyMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), _
                                          New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j)), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        ' A fresh Graphics is made for each sprite, so any drawing setting such as
                        ' SmoothingMode or InterpolationMode would have to be set on each g here.
                        ' None is set, so every sprite is drawn with the defaults.
                        g.Transform = MyMatrix

                        ' This image is 30 by 30, so both offsets are 15. A sprite at (60, 40)
                        ' covers 45 to 75 across and 25 to 55 down before it is turned.
                        g.DrawImage(PicTeki1_0_11_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 15), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 15)), _
                                                                    New Size(30, 30)), New Rectangle(0, 0, 30, 30), GraphicsUnit.Pixel)
                        g.Dispose()
                        MyMatrix.Dispose()
                        '角度指定で回転描画///////////

                    End If
                Next j
            Next i
            ' Row 54 is drawn after rows 40 and 41, so where they overlap it lands on top.
            ' Swapping the two loops would change which sprite is visible.
            For i = 54 To 54
                For j = 0 To 35
                    If (ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1) Then  'Modori_1

                        '角度指定で回転描画///////////
                        Dim MyMatrix As New Matrix()
                        MyMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), _
                                          New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j)), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = MyMatrix

                        ' The destination size, the source size and the offsets must change
                        ' together. If only the destination size changed, DrawImage would scale
                        ' the 30 by 42 region to fit, and if only the source changed, a different
                        ' part of the image would be stretched into the box. The offsets 15 and 21
                        ' are half of 30 and 42.
                        g.DrawImage(PicTeki2_0_12_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 15), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 21)), _
                                                                    New Size(30, 42)), New Rectangle(0, 0, 30, 42), GraphicsUnit.Pixel)
                        g.Dispose()
                        MyMatrix.Dispose()
                        '角度指定で回転描画///////////

                    End If
                Next j
            Next i
        End If


        ' Stage 3 copies the stage 2 layout and only swaps the images and their sizes. Each stage
        ' block holds its own full copy of the activity test, rotation and disposal, so a change
        ' to any of them has to be repeated in every block to keep the stages alike.
        If (m_Back_No = 3) Then
            For i = 40 To 41
                For j = 0 To 35
                    If (ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1) Then  'Modori_1

                        '角度指定で回転描画///////////
                        Dim MyMatrix As New Matrix()
                        MyMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), _
                                          New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j)), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = MyMatrix

                        ' The 36 by 32 image is wider than it is tall, giving offsets 18 and 16.
                        ' After a 90 degree turn its box stands 32 across and 36 down around the
                        ' same centre.
                        g.DrawImage(PicTeki1_0_10_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 18), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 16)), _
                                                                    New Size(36, 32)), New Rectangle(0, 0, 36, 32), GraphicsUnit.Pixel)
                        g.Dispose()
                        MyMatrix.Dispose()
                        '角度指定で回転描画///////////

                    End If
                Next j
            Next i
            For i = 54 To 54
                For j = 0 To 35
                    If (ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1) Then  'Modori_1

                        '角度指定で回転描画///////////
                        Dim MyMatrix As New Matrix()
                        MyMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), _
                                          New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j)), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = MyMatrix

                        ' Row 54 in stage 3 uses a 30 by 36 image, so its offsets are 15 and 18.
                        g.DrawImage(PicTeki2_0_13_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 15), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 18)), _
                                                                    New Size(30, 36)), New Rectangle(0, 0, 30, 36), GraphicsUnit.Pixel)
                        g.Dispose()
                        MyMatrix.Dispose()
                        '角度指定で回転描画///////////

                    End If
                Next j
            Next i
        End If


        ' Stage 4 uses a 26 by 32 image for rows 40 and 41, with offsets 13 and 16, and a 22 by 44
        ' image for row 54, with offsets 11 and 22.
        If (m_Back_No = 4) Then
            For i = 40 To 41
                For j = 0 To 35
                    If (ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1) Then  'Modori_1

                        '角度指定で回転描画///////////
                        Dim MyMatrix As New Matrix()
                        MyMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), _
                                          New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j)), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = MyMatrix

                        g.DrawImage(PicTeki1_0_8_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 13), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 16)), _
                                                                    New Size(26, 32)), New Rectangle(0, 0, 26, 32), GraphicsUnit.Pixel)
                        g.Dispose()
                        MyMatrix.Dispose()
                        '角度指定で回転描画///////////

                    End If
                Next j
            Next i
            For i = 54 To 54
                For j = 0 To 35
                    If (ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1) Then  'Modori_1

                        '角度指定で回転描画///////////
                        Dim MyMatrix As New Matrix()
                        MyMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), _
                                          New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j)), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = MyMatrix

                        g.DrawImage(PicTeki2_0_14_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 11), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 22)), _
                                                                    New Size(22, 44)), New Rectangle(0, 0, 22, 44), GraphicsUnit.Pixel)
                        g.Dispose()
                        MyMatrix.Dispose()
                        '角度指定で回転描画///////////

                    End If
                Next j
            Next i
        End If


        ' Stage 5 uses a 34 by 38 image for rows 40 and 41 and a 36 by 48 image for row 54. Each
        ' offset pair, 17 and 19 then 18 and 24, is half of those sizes.
        If (m_Back_No = 5) Then
            For i = 40 To 41
                For j = 0 To 35
                    If (ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1) Then  'Modori_1

                        '角度指定で回転描画///////////
                        Dim MyMatrix As New Matrix()
                        MyMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), _
                                          New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j)), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = MyMatrix

                        g.DrawImage(PicTeki1_0_7_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 17), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 19)), _
                                                                    New Size(34, 38)), New Rectangle(0, 0, 34, 38), GraphicsUnit.Pixel)
                        g.Dispose()
                        MyMatrix.Dispose()
                        '角度指定で回転描画///////////

                    End If
                Next j
            Next i
            For i = 54 To 54
                For j = 0 To 35
                    If (ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1) Then  'Modori_1

                        '角度指定で回転描画///////////
                        Dim MyMatrix As New Matrix()
                        MyMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), _
                                          New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j)), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = MyMatrix

                        g.DrawImage(PicTeki2_0_15_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 18), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 24)), _
                                                                    New Size(36, 48)), New Rectangle(0, 0, 36, 48), GraphicsUnit.Pixel)
                        g.Dispose()
                        MyMatrix.Dispose()
                        '角度指定で回転描画///////////

                    End If
                Next j
            Next i
        End If


        ' Stage 6 draws rows 21 to 37 first, then rows 40 and 41, then row 54. Later loops paint
        ' over earlier ones.
        If (m_Back_No = 6) Then
            ' Rows 38 and 39 lie between this loop and the next, so slots active in them are not
            ' drawn in stage 6. The Matrix and Graphics are made before the row tests, so one pair
            ' is created per active slot whichever image the row picks.
            For i = 21 To 37
                For j = 0 To 35
                    If (ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1) Then  'Modori_1

                        '角度指定で回転描画///////////
                        Dim MyMatrix As New Matrix()
                        MyMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), _
                                          New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j)), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = MyMatrix

                        ' The row ranges 21 to 29, 30 to 33, 34, 35 to 36 and 37 cover the loop's
                        ' rows with no gaps or overlaps, so each active slot is drawn exactly
                        ' once. When changing the loop bounds, keep these tests in step, or rows
                        ' will be drawn with no image.
                        If (i >= 21 And i <= 29) Then
                            ' Rows 21 to 29 and rows 30 to 33 use images of the same 16 by 42 size
                            ' with the same offsets, 8 and 21, so only the picture differs between
                            ' the two ranges. Row 21 is also drawn in stage 7, but there with a
                            ' different image.
                            g.DrawImage(PicSt6_Hou0_0_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 8), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 21)), _
                                                                        New Size(16, 42)), New Rectangle(0, 0, 16, 42), GraphicsUnit.Pixel)
                        End If
                        If (i >= 30 And i <= 33) Then
                            g.DrawImage(PicSt6_Sfs4_3_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 8), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 21)), _
                                                                        New Size(16, 42)), New Rectangle(0, 0, 16, 42), GraphicsUnit.Pixel)
                        End If
                        If (i = 34) Then
                            ' Row 34's image is 16 by 48, six pixels taller than its neighbours.
                            ' The upward offset grows from 21 to 24 while the sideways offset
                            ' stays 8.
                            g.DrawImage(PicSt6_Sfs5_3_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 8), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 24)), _
                                                                        New Size(16, 48)), New Rectangle(0, 0, 16, 48), GraphicsUnit.Pixel)
                        End If
                        If (i = 35 Or i = 36) Then
                            ' The 14 by 42 image for rows 35 and 36 is the narrowest in this loop,
                            ' with offsets 7 and 21.
                            g.DrawImage(PicSt6_Sfs6_4o_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 7), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 21)), _
                                                                        New Size(14, 42)), New Rectangle(0, 0, 14, 42), GraphicsUnit.Pixel)
                        End If
                        If (i = 37) Then
                            ' Row 37 is the last row of this loop, and its 22 by 46 image is
                            ' centred with offsets 11 and 23.
                            g.DrawImage(PicSt6_Sfs6_2_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 11), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 23)), _
                                                                        New Size(22, 46)), New Rectangle(0, 0, 22, 46), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        MyMatrix.Dispose()
                        '角度指定で回転描画///////////

                    End If
                Next j
            Next i

            ' Rows 40 and 41 in stage 6 use an 18 by 42 image with offsets 9 and 21. Because this
            ' is the second loop, they cover any sprites from rows 21 to 37 that they overlap.
            For i = 40 To 41
                For j = 0 To 35
                    If (ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1) Then  'Modori_1

                        '角度指定で回転描画///////////
                        Dim MyMatrix As New Matrix()
                        MyMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), _
                                          New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j)), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = MyMatrix

                        g.DrawImage(PicSt6_Sfs7_2o_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 9), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 21)), _
                                                                    New Size(18, 42)), New Rectangle(0, 0, 18, 42), GraphicsUnit.Pixel)
                        g.Dispose()
                        MyMatrix.Dispose()
                        '角度指定で回転描画///////////

                    End If
                Next j
            Next i
            ' Row 54 is the final pass of stage 6, so its 18 by 46 image, with offsets 9 and 23,
            ' is painted over every earlier sprite it overlaps.
            For i = 54 To 54
                For j = 0 To 35
                    If (ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1) Then  'Modori_1

                        '角度指定で回転描画///////////
                        Dim MyMatrix As New Matrix()
                        MyMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), _
                                          New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j)), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = MyMatrix

                        g.DrawImage(PicSt6_Sfs7_0_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 9), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 23)), _
                                                                    New Size(18, 46)), New Rectangle(0, 0, 18, 46), GraphicsUnit.Pixel)
                        g.Dispose()
                        MyMatrix.Dispose()
                        '角度指定で回転描画///////////

                    End If
                Next j
            Next i
        End If


        ' Stage 7 uses rows 0 to 21 and rows 25 and 26 but has no row 54 pass. Slots active in
        ' rows 22 to 24 or row 54 are not drawn in this stage.
        If (m_Back_No = 7) Then
            ' Rows 0 to 20 are drawn only in stage 7, and no other block reads them. Row 21
            ' appears in both stage 6 and stage 7 with a different image in each, so the same slot
            ' data looks different depending on m_Back_No.
            For i = 0 To 21
                For j = 0 To 35
                    If (ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1) Then  'Modori_1

                        '角度指定で回転描画///////////
                        Dim MyMatrix As New Matrix()
                        MyMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), _
                                          New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j)), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = MyMatrix

                        ' The ranges 0 to 7, 8 to 11, 12 to 13, 14 to 15, 16 to 18 and 19 to 21
                        ' divide rows 0 to 21 with no overlap. Each row gets one image whose size
                        ' sets its centring offsets.
                        If (i >= 0 And i <= 7) Then
                            ' Rows 0 to 7 use the smallest image by area drawn anywhere in this
                            ' method, 12 by 34, with offsets 6 and 17.
                            g.DrawImage(PicSt7_Sfs0_0_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 6), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 17)), _
                                                                        New Size(12, 34)), New Rectangle(0, 0, 12, 34), GraphicsUnit.Pixel)
                        End If
                        If (i >= 8 And i <= 11) Then
                            ' The 14 by 36 image for rows 8 to 11 gives offsets 7 and 18.
                            g.DrawImage(PicSt7_Sfs1_1_Val03.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 7), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 18)), _
                                                                        New Size(14, 36)), New Rectangle(0, 0, 14, 36), GraphicsUnit.Pixel)
                        End If
                        If (i = 12 Or i = 13) Then
                            ' Rows 12 to 15 are split into two pairs with different images. Rows
                            ' 12 and 13 use 14 by 38 with offsets 7 and 19, and rows 14 and 15 use
                            ' 16 by 42 with offsets 8 and 21.
                            g.DrawImage(PicSt7_Sfs2_1_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 7), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 19)), _
                                                                        New Size(14, 38)), New Rectangle(0, 0, 14, 38), GraphicsUnit.Pixel)
                        End If
                        If (i = 14 Or i = 15) Then
                            g.DrawImage(PicSt7_Sfs2_2_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 8), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 21)), _
                                                                        New Size(16, 42)), New Rectangle(0, 0, 16, 42), GraphicsUnit.Pixel)
                        End If
                        If (i >= 16 And i <= 18) Then
                            ' Rows 16 to 18 share the 16 by 42 size and the 8 and 21 offsets of
                            ' rows 14 and 15 but use another image.
                            g.DrawImage(PicSt7_Sfs3_1_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 8), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 21)), _
                                                                        New Size(16, 42)), New Rectangle(0, 0, 16, 42), GraphicsUnit.Pixel)
                        End If
                        If (i >= 19 And i <= 21) Then
                            ' The 12 by 44 image for rows 19 to 21 is the tallest in this loop, so
                            ' its upward offset is 22 while its sideways offset is only 6.
                            g.DrawImage(PicSt7_Sfs4_0_Val03.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 6), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 22)), _
                                                                        New Size(12, 44)), New Rectangle(0, 0, 12, 44), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        MyMatrix.Dispose()
                        '角度指定で回転描画///////////

                    End If
                Next j
            Next i
            ' Rows 25 and 26 each have their own image. The row 26 image is 60 pixels tall, so it
            ' is offset 30 up to stay centred on (x, y).
            For i = 25 To 26
                ' This pass runs after rows 0 to 21, so rows 25 and 26 show over those sprites
                ' where they overlap. The two row tests inside cover both loop rows, so each
                ' active slot here draws exactly one image.
                For j = 0 To 35
                    If (ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1) Then  'Modori_1

                        '角度指定で回転描画///////////
                        Dim MyMatrix As New Matrix()
                        MyMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), _
                                          New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j)), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = MyMatrix

                        If (i = 25) Then
                            ' Row 25 uses an 18 by 46 image with offsets 9 and 23. These match the
                            ' size and offsets of the stage 6 row 54 image, but the picture is
                            ' different.
                            g.DrawImage(PicSt7_Sfs6_0_Val03.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 9), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 23)), _
                                                                        New Size(18, 46)), New Rectangle(0, 0, 18, 46), GraphicsUnit.Pixel)
                        End If
                        If (i = 26) Then
                            g.DrawImage(PicSt7_Sfs7_0_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 10), CInt(ch_Teki1_1_V36_Val0_0_1_y(i, j) - 30)), _
                                                                        New Size(20, 60)), New Rectangle(0, 0, 20, 60), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        MyMatrix.Dispose()
                        '角度指定で回転描画///////////

                    End If
                Next j
            Next i
        End If

    End Sub

End Class
