' Draws the active entries of a two-dimensional sprite table onto a bitmap supplied by the caller,
' each rotated to its own heading. The table is a set of parallel arrays indexed by group c and
' slot a: an active flag, a position x and y, and a direction dr in radians. The value of
' m_Back_No picks which groups are visited and which picture-box image each group uses, so the
' same slot data draws differently from one background number to the next. Each drawn sprite gets
' its own Graphics and Matrix, which are created, used and disposed inside the loop, so no drawing
' state carries from one sprite to the next.
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Renders into CanvasWork in place and returns nothing, so the caller sees the sprites in the
    ''' bitmap it passed in. Only m_Back_No values 1 through 7 draw anything, and any other value
    ''' leaves the bitmap untouched. Within a background the loops run in source order, so a later
    ''' group is painted over an earlier one wherever they overlap.
    ''' </summary>
    Private Sub DrawTeki1_1_V18_108_En_C_Val0_0_0(ByVal CanvasWork As Bitmap)

        '---------------------------
        If (m_Back_No = 1) Then

            For c = 54 To 54

                ' All 108 slots, 0 through 107, are scanned in ascending order, so when two active
                ' slots overlap, the higher slot index ends up on top.
                For a = 0 To 107   '0～   107(enemy)
                    ' A slot is drawn only when its flag is exactly 1; 0 or any other value skips
                    ' it without touching the canvas.
                    If (ch_Teki1_1_V18_108_En_C_Val0_0_0_active(c, a) = 1) Then


                        Dim gs As Graphics
                        Dim mx As Matrix
                        mx = New Matrix
                        ' The direction is converted from radians to degrees and shifted by -90.
                        ' CInt then rounds it to a whole degree before the rotation is applied
                        ' about the sprite's own position. For example, dr = π/2 gives -90 + 90 =
                        ' 0, so the image is drawn unrotated, while dr = 1 gives -90 + 57.30 =
                        ' -32.70, which rounds to -33 degrees. Because the pivot is the sprite's
                        ' position, the sprite turns in place rather than swinging around the
                        ' canvas origin.
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(c, a) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a), ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a)))
                        ' A fresh Graphics for each sprite starts with an identity transform, so
                        ' the rotation set below does not add onto the previous sprite's rotation.
                        gs = Graphics.FromImage(CanvasWork)
                        gs.Transform = mx

                        ' The destination rectangle starts half the sprite's width to the left of
                        ' (x, y) and half its height above it: here 9 and 20 for an 18 by 40
                        ' image. This centres the sprite on its position, which is also the
                        ' rotation pivot. The source rectangle is the same size and starts at the
                        ' image's top-left corner, so pixels are copied one to one without
                        ' scaling; the same pattern holds for every draw below.
                        gs.DrawImage(PicTeki2_0_11_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 9, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 20), New Size(18, 40)), New Rectangle(New Point(0, 0), New Size(18, 40)), GraphicsUnit.Pixel)
                        ' Both objects hold GDI+ resources and are released at once, since this
                        ' body can run once per active slot on every call.
                        gs.Dispose()
                        mx.Dispose()

                    End If
                Next
            Next

        End If

        '---------------------------
        If (m_Back_No = 2) Then

            ' Background 2 visits groups 40 and 41 first and then group 54, so group 54's sprites
            ' are painted over theirs.
            For c = 40 To 41

                For a = 0 To 107   '0～   107(enemy)
                    If (ch_Teki1_1_V18_108_En_C_Val0_0_0_active(c, a) = 1) Then
                        Dim gs As Graphics
                        Dim mx As Matrix
                        mx = New Matrix
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(c, a) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a), ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a)))
                        gs = Graphics.FromImage(CanvasWork)
                        gs.Transform = mx

                        ' The 28 by 38 image is offset by 14 and 19 to centre it.
                        gs.DrawImage(PicTeki1_0_11_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 14, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 19), New Size(28, 38)), New Rectangle(New Point(0, 0), New Size(28, 38)), GraphicsUnit.Pixel)
                        gs.Dispose()
                        mx.Dispose()

                    End If
                Next
            Next

            For c = 54 To 54

                For a = 0 To 107   '0～   107(enemy)
                    If (ch_Teki1_1_V18_108_En_C_Val0_0_0_active(c, a) = 1) Then


                        Dim gs As Graphics
                        Dim mx As Matrix
                        mx = New Matrix
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(c, a) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a), ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a)))
                        gs = Graphics.FromImage(CanvasWork)
                        gs.Transform = mx

                        ' Group 54 uses a different image under each background; here it is 22 by
                        ' 36, offset by 11 and 18.
                        gs.DrawImage(PicTeki2_0_12_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 11, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 18), New Size(22, 36)), New Rectangle(New Point(0, 0), New Size(22, 36)), GraphicsUnit.Pixel)
                        gs.Dispose()
                        mx.Dispose()

                    End If
                Next
            Next

        End If

        '---------------------------
        If (m_Back_No = 3) Then

            ' Backgrounds 3, 4 and 5 keep the same two-pass shape as background 2 and differ only
            ' in the image and its size for each pass.
            For c = 40 To 41

                For a = 0 To 107   '0～   107(enemy)
                    If (ch_Teki1_1_V18_108_En_C_Val0_0_0_active(c, a) = 1) Then
                        Dim gs As Graphics
                        Dim mx As Matrix
                        mx = New Matrix
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(c, a) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a), ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a)))
                        gs = Graphics.FromImage(CanvasWork)
                        gs.Transform = mx

                        gs.DrawImage(PicTeki1_0_10_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 12, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 20), New Size(24, 40)), New Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)
                        gs.Dispose()
                        mx.Dispose()

                    End If
                Next
            Next

            For c = 54 To 54

                For a = 0 To 107   '0～   107(enemy)
                    If (ch_Teki1_1_V18_108_En_C_Val0_0_0_active(c, a) = 1) Then


                        Dim gs As Graphics
                        Dim mx As Matrix
                        mx = New Matrix
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(c, a) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a), ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a)))
                        gs = Graphics.FromImage(CanvasWork)
                        gs.Transform = mx

                        ' A 24 by 46 image: a half-width of 12 and a half-height of 23 give the
                        ' offsets.
                        gs.DrawImage(PicTeki2_0_13_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 12, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 23), New Size(24, 46)), New Rectangle(New Point(0, 0), New Size(24, 46)), GraphicsUnit.Pixel)
                        gs.Dispose()
                        mx.Dispose()

                    End If
                Next
            Next

        End If


        '---------------------------
        If (m_Back_No = 4) Then

            For c = 40 To 41

                For a = 0 To 107   '0～   107(enemy)
                    If (ch_Teki1_1_V18_108_En_C_Val0_0_0_active(c, a) = 1) Then
                        Dim gs As Graphics
                        Dim mx As Matrix
                        mx = New Matrix
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(c, a) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a), ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a)))
                        gs = Graphics.FromImage(CanvasWork)
                        gs.Transform = mx

                        ' The offsets 14 and 21 are half of 28 by 42.
                        gs.DrawImage(PicTeki1_0_8_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 14, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 21), New Size(28, 42)), New Rectangle(New Point(0, 0), New Size(28, 42)), GraphicsUnit.Pixel)
                        gs.Dispose()
                        mx.Dispose()

                    End If
                Next
            Next

            For c = 54 To 54

                For a = 0 To 107   '0～   107(enemy)
                    If (ch_Teki1_1_V18_108_En_C_Val0_0_0_active(c, a) = 1) Then


                        Dim gs As Graphics
                        Dim mx As Matrix
                        mx = New Matrix
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(c, a) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a), ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a)))
                        gs = Graphics.FromImage(CanvasWork)
                        gs.Transform = mx

                        ' A half-width of 10 and a half-height of 23 centre this 20 by 46 image.
                        gs.DrawImage(PicTeki2_0_14_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 10, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 23), New Size(20, 46)), New Rectangle(New Point(0, 0), New Size(20, 46)), GraphicsUnit.Pixel)
                        gs.Dispose()
                        mx.Dispose()

                    End If
                Next
            Next

        End If

        '---------------------------
        If (m_Back_No = 5) Then

            For c = 40 To 41

                For a = 0 To 107   '0～   107(enemy)
                    If (ch_Teki1_1_V18_108_En_C_Val0_0_0_active(c, a) = 1) Then
                        Dim gs As Graphics
                        Dim mx As Matrix
                        mx = New Matrix
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(c, a) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a), ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a)))
                        gs = Graphics.FromImage(CanvasWork)
                        gs.Transform = mx

                        gs.DrawImage(PicTeki1_0_7_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 13, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 22), New Size(26, 44)), New Rectangle(New Point(0, 0), New Size(26, 44)), GraphicsUnit.Pixel)
                        gs.Dispose()
                        mx.Dispose()

                    End If
                Next
            Next

            For c = 54 To 54

                For a = 0 To 107   '0～   107(enemy)
                    If (ch_Teki1_1_V18_108_En_C_Val0_0_0_active(c, a) = 1) Then


                        Dim gs As Graphics
                        Dim mx As Matrix
                        mx = New Matrix
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(c, a) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a), ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a)))
                        gs = Graphics.FromImage(CanvasWork)
                        gs.Transform = mx

                        ' This image and geometry are reused for group 54 under background 6.
                        gs.DrawImage(PicTeki2_0_15_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 12, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 23), New Size(24, 46)), New Rectangle(New Point(0, 0), New Size(24, 46)), GraphicsUnit.Pixel)
                        gs.Dispose()
                        mx.Dispose()

                    End If
                Next
            Next

        End If

        '---------------------------
        If (m_Back_No = 6) Then

            ' Background 6 draws four separate group ranges: 0 to 12, 17 to 37, 40 to 41 and 54.
            ' Groups 13 to 16, 38, 39 and 42 to 53 are not visited, so their active entries are
            ' not drawn under this background.
            For c = 0 To 12

                For a = 0 To 107   '0～   107(enemy)
                    If (ch_Teki1_1_V18_108_En_C_Val0_0_0_active(c, a) = 1) Then
                        Dim gs As Graphics
                        Dim mx As Matrix
                        mx = New Matrix
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(c, a) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a), ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a)))
                        gs = Graphics.FromImage(CanvasWork)
                        gs.Transform = mx

                        ' The two range tests split groups 0 to 12 with no gap and no overlap, so
                        ' each active slot gets exactly one of the two images. The Graphics and
                        ' its transform are set up before the test, since every visited group
                        ' draws something.
                        If (c >= 0 And c <= 6) Then

                            gs.DrawImage(PicSt6_Hou0_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 8, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 21), New Size(16, 42)), New Rectangle(New Point(0, 0), New Size(16, 42)), GraphicsUnit.Pixel)

                        End If
                        If (c >= 7 And c <= 12) Then

                            ' This image, 16 by 46 and offset by 8 and 23, is the same one used
                            ' for groups 17 to 33 and group 37 in the next loop.
                            gs.DrawImage(PicSt6_Sfs0_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 8, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 23), New Size(16, 46)), New Rectangle(New Point(0, 0), New Size(16, 46)), GraphicsUnit.Pixel)

                        End If
                        gs.Dispose()
                        mx.Dispose()

                    End If
                Next
            Next

            For c = 17 To 37

                For a = 0 To 107   '0～   107(enemy)
                    If (ch_Teki1_1_V18_108_En_C_Val0_0_0_active(c, a) = 1) Then
                        Dim gs As Graphics
                        Dim mx As Matrix
                        mx = New Matrix
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(c, a) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a), ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a)))
                        gs = Graphics.FromImage(CanvasWork)
                        gs.Transform = mx

                        If (c >= 17 And c <= 33) Then

                            gs.DrawImage(PicSt6_Sfs0_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 8, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 23), New Size(16, 46)), New Rectangle(New Point(0, 0), New Size(16, 46)), GraphicsUnit.Pixel)

                        End If
                        ' Groups 34 to 36 switch to a 20 by 40 image offset by 10 and 20. The
                        ' other branches cover 17 to 33 and 37, so every group in this loop draws
                        ' exactly once.
                        If (c = 34 Or c = 35 Or c = 36) Then

                            gs.DrawImage(PicSt6_Sfs6_3o_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 10, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 20), New Size(20, 40)), New Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)

                        End If
                        ' Group 37 returns to the same image and offsets as groups 17 to 33.
                        If (c = 37) Then

                            gs.DrawImage(PicSt6_Sfs0_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 8, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 23), New Size(16, 46)), New Rectangle(New Point(0, 0), New Size(16, 46)), GraphicsUnit.Pixel)

                        End If
                        gs.Dispose()
                        mx.Dispose()

                    End If
                Next
            Next

            For c = 40 To 41

                For a = 0 To 107   '0～   107(enemy)
                    If (ch_Teki1_1_V18_108_En_C_Val0_0_0_active(c, a) = 1) Then
                        Dim gs As Graphics
                        Dim mx As Matrix
                        mx = New Matrix
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(c, a) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a), ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a)))
                        gs = Graphics.FromImage(CanvasWork)
                        gs.Transform = mx
                        ' A 16 by 42 image, offset by 8 and 21.
                        gs.DrawImage(PicSt6_Sfs7_2o_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 8, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 21), New Size(16, 42)), New Rectangle(New Point(0, 0), New Size(16, 42)), GraphicsUnit.Pixel)
                        gs.Dispose()
                        mx.Dispose()

                    End If
                Next
            Next

            ' This is the last pass, so group 54 is painted over every other group drawn under
            ' background 6.
            For c = 54 To 54

                For a = 0 To 107   '0～   107(enemy)
                    If (ch_Teki1_1_V18_108_En_C_Val0_0_0_active(c, a) = 1) Then


                        Dim gs As Graphics
                        Dim mx As Matrix
                        mx = New Matrix
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(c, a) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a), ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a)))
                        gs = Graphics.FromImage(CanvasWork)
                        gs.Transform = mx

                        gs.DrawImage(PicTeki2_0_15_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 12, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 23), New Size(24, 46)), New Rectangle(New Point(0, 0), New Size(24, 46)), GraphicsUnit.Pixel)
                        gs.Dispose()
                        mx.Dispose()

                    End If
                Next
            Next


        End If

        '---------------------------
        If (m_Back_No = 7) Then

            ' Background 7 draws only groups 0 to 26 in a single pass; unlike backgrounds 2 to 6,
            ' it does not draw groups 40, 41 or 54.
            For c = 0 To 26

                For a = 0 To 107   '0～   107(enemy)
                    If (ch_Teki1_1_V18_108_En_C_Val0_0_0_active(c, a) = 1) Then
                        Dim gs As Graphics
                        Dim mx As Matrix
                        mx = New Matrix
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(c, a) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a), ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a)))
                        gs = Graphics.FromImage(CanvasWork)
                        gs.Transform = mx

                        ' The nine range tests below cover 0 to 26 with no gaps or overlaps, so
                        ' each active slot gets exactly one image. Their order does not matter
                        ' because no two ranges share a group.
                        If (c >= 0 And c <= 7) Then

                            gs.DrawImage(PicSt7_Sfs0_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 10, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 18), New Size(20, 36)), New Rectangle(New Point(0, 0), New Size(20, 36)), GraphicsUnit.Pixel)

                        End If

                        If (c >= 8 And c <= 11) Then

                            ' A 22 by 46 image, offset by 11 and 23.
                            gs.DrawImage(PicSt7_Sfs1_1_Val02.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 11, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 23), New Size(22, 46)), New Rectangle(New Point(0, 0), New Size(22, 46)), GraphicsUnit.Pixel)

                        End If

                        If (c = 12 Or c = 13) Then

                            gs.DrawImage(PicSt7_Sfs2_0_Val02.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 8, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 21), New Size(16, 42)), New Rectangle(New Point(0, 0), New Size(16, 42)), GraphicsUnit.Pixel)

                        End If
                        If (c = 14 Or c = 15) Then

                            ' Groups 14 and 15 use a narrower image, 14 pixels wide, so the
                            ' horizontal offset drops to 7.
                            gs.DrawImage(PicSt7_Sfs2_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 7, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 21), New Size(14, 42)), New Rectangle(New Point(0, 0), New Size(14, 42)), GraphicsUnit.Pixel)

                        End If
                        If (c >= 16 And c <= 18) Then

                            gs.DrawImage(PicSt7_Sfs3_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 7, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 22), New Size(14, 44)), New Rectangle(New Point(0, 0), New Size(14, 44)), GraphicsUnit.Pixel)

                        End If

                        If (c >= 19 And c <= 21) Then

                            gs.DrawImage(PicSt7_Sfs4_0_Val02.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 10, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 22), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)

                        End If
                        If (c >= 22 And c <= 24) Then

                            gs.DrawImage(PicSt7_Sfs5_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 7, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 22), New Size(14, 44)), New Rectangle(New Point(0, 0), New Size(14, 44)), GraphicsUnit.Pixel)

                        End If
                        ' Group 25 has its own 22 by 48 image, the tallest in this method, offset
                        ' by 11 and 24.
                        If (c = 25) Then

                            gs.DrawImage(PicSt7_Sfs6_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 11, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 24), New Size(22, 48)), New Rectangle(New Point(0, 0), New Size(22, 48)), GraphicsUnit.Pixel)

                        End If
                        If (c = 26) Then

                            gs.DrawImage(PicSt7_Sfs7_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(c, a) - 7, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(c, a) - 22), New Size(14, 44)), New Rectangle(New Point(0, 0), New Size(14, 44)), GraphicsUnit.Pixel)

                        End If
                        ' Disposal comes after the branch chain, so it runs for every active slot
                        ' whichever image was drawn.
                        gs.Dispose()
                        mx.Dispose()


                    End If
                Next
            Next
        End If

    End Sub

End Class
