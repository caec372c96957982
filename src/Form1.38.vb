' Moves one family of enemy shots and draws a separate family of rotated sprites. Both are stored
' as parallel two-dimensional arrays (x, y, dx, dy, dr, active), indexed by a row and a slot.
' MoveTeki1_1_V36_Val0_0_1 advances each active _0_0_1 entry along its heading and deactivates it
' once it leaves an enlarged screen rectangle. It also sets ch_Jiki1_1_BonBon to 1 when an entry
' overlaps a small box placed relative to the player position. DrawTeki1_1_V36_Val0_0_0 reads the
' _0_0_0 arrays without changing them, and m_Back_No decides which rows are drawn and which
' picture each row uses. Indices reach 64 in the mover and 54 in the drawer, so the arrays must be
' at least that large in their first dimension and 36 in their second.
Option Strict Off

Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every slot of the _0_0_1 arrays is visited on each call, active or not: rows 0 to 64 and
    ''' slots 0 to 35, which is 2340 checks per call. Each active slot moves one step per call.
    ''' </summary>
    Private Sub MoveTeki1_1_V36_Val0_0_1()

        'ループ
        For a = 0 To 64

            For b = 0 To 35

                ' Only slots flagged exactly 1 are moved or tested. Any other value, including the
                ' 0 written when a shot leaves the screen, leaves the slot untouched until
                ' something else sets the flag again.
                If ch_Teki1_1_V36_Val0_0_1_active(a, b) = 1 Then

                    ' dx scales the cosine and dy scales the sine of the heading dr, which is in
                    ' radians. With dx = dy the pair acts as a speed along dr. For example, dx =
                    ' dy = 4 and dr = π/2 gives x += about 0 and y += 4.
                    ch_Teki1_1_V36_Val0_0_1_x(a, b) += ch_Teki1_1_V36_Val0_0_1_dx(a, b) * Math.Cos(ch_Teki1_1_V36_Val0_0_1_dr(a, b))
                    ch_Teki1_1_V36_Val0_0_1_y(a, b) += ch_Teki1_1_V36_Val0_0_1_dy(a, b) * Math.Sin(ch_Teki1_1_V36_Val0_0_1_dr(a, b))

                    '画面外へ飛び出したら無効化
                    If ch_Teki1_1_V36_Val0_0_1_x(a, b) <= -130 Or
                        ch_Teki1_1_V36_Val0_0_1_x(a, b) >= B270 + WG * 2 + 130 Or
                        ch_Teki1_1_V36_Val0_0_1_y(a, b) <= -60 Or
                        ch_Teki1_1_V36_Val0_0_1_y(a, b) >= B480 + 60 Then
                        ' The bounds above allow margins of 130 pixels beyond 0 and B270 + WG * 2
                        ' horizontally, and 60 pixels beyond 0 and B480 vertically. A shot outside
                        ' them is parked at x = B270 + 2550, y = (B480 - 10) / 2. With Option
                        ' Strict Off, / is floating-point division, so an odd B480 gives a
                        ' half-pixel y.
                        ch_Teki1_1_V36_Val0_0_1_x(a, b) = B270 + 2550
                        ch_Teki1_1_V36_Val0_0_1_y(a, b) = (B480 - 10) / 2
                        ch_Teki1_1_V36_Val0_0_1_dx(a, b) = 0
                        ch_Teki1_1_V36_Val0_0_1_dy(a, b) = 0
                        ' Clearing both speeds and the flag means the slot no longer moves and is
                        ' skipped from the next call on. The damage test below still runs in this
                        ' same pass, using the parked coordinates.
                        ch_Teki1_1_V36_Val0_0_1_active(a, b) = 0
                    End If

                    'ダメージ
                    If ch_Teki1_1_V36_Val0_0_1_x(a, b) > 0 Then '雑魚敵の表示条件　表示された時だけ有効にする

                        ' Overlaps are counted while either ch_Jiki1_1_Active is 1 or BonBon is
                        ' still 0. Once BonBon is 1 and Active is not 1, further overlaps change
                        ' nothing.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then '自機が無敵でないこと　攻撃を受ける状態にあること

                            ' Horizontally the hit band runs from Px + 20 to Px + 30 inclusive, 11
                            ' pixels wide. It is tested against the shot's single (x, y) point, so
                            ' the shot's own size plays no part.
                            If ch_Teki1_1_V36_Val0_0_1_x(a, b) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V36_Val0_0_1_x(a, b) <= ch_Jiki1_1_Px + 30 Then '左右幅

                                ' Vertically the band spans Py + 30 to Py + 70 inclusive, 41
                                ' pixels. For example, with Px = 100 and Py = 200, a shot at (125,
                                ' 250) hits, while one at (131, 250) or (125, 271) misses.
                                If ch_Teki1_1_V36_Val0_0_1_y(a, b) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V36_Val0_0_1_y(a, b) <= ch_Jiki1_1_Py + 70 Then '上下幅

                                    ' Only the flag is raised here. The shot stays active and
                                    ' keeps moving, so it can set the flag again on later calls
                                    ' while it still overlaps.
                                    ch_Jiki1_1_BonBon = 1

                                End If

                            End If

                        End If

                    End If

                End If

            Next

        Next


    End Sub

    '上に書く下敷き
    Private Sub DrawTeki1_1_V36_Val0_0_0(ByVal CanvasWork As Bitmap)



        '（１）
        If m_Back_No = 1 Then '前面の木

            ' Each m_Back_No branch draws a fixed set of rows from the _0_0_0 arrays. Values of
            ' m_Back_No outside 1 to 7 draw nothing. Within a branch, later loops paint over
            ' earlier ones wherever sprites overlap.
            Dim k, m As Integer

            ' Background 1 draws only row 54, across all 36 slots, with a single 20 by 36 picture.
            For k = 54 To 54

                For m = 0 To 35

                    ' Inactive slots are skipped entirely, so no Graphics object or matrix is
                    ' created for them.
                    If ch_Teki1_1_V36_Val0_0_0_active(k, m) = 1 Then

                        Dim g As Graphics

                        Dim matrix As New System.Drawing.Drawing2D.Matrix

                        ' -90 + dr * 180 / π converts the radian heading to degrees and subtracts
                        ' a quarter turn, and CInt then rounds the result to a whole degree. For
                        ' example, dr = π/2 gives 0, so the picture is drawn unrotated, and dr = π
                        ' gives 90. The pivot is the entry's own (x, y), so the picture turns
                        ' about its centre.
                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(k, m) * 180 / Math.PI),
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m)), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m))))

                        ' A new Graphics is opened on the canvas for each drawn entry because each
                        ' entry needs its own rotation. The transform applies to everything drawn
                        ' through this object until it is disposed.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        ' The destination rectangle is centred on (x, y) by subtracting half the
                        ' picture's width and height, here 10 and 18. The source rectangle takes
                        ' the same-sized area from the picture's top-left corner, so the picture
                        ' is drawn at 1:1 scale and anything beyond 20 by 36 is cropped.
                        g.DrawImage(PicTeki2_0_11_Val02.Image, New Rectangle(
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 10), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 18)),
                            New Size(20, 36)), New Rectangle(New Point(0, 0), New Size(20, 36)), GraphicsUnit.Pixel)
                        ' The Graphics and the matrix are disposed right after the single draw, so
                        ' neither outlives the sprite it was made for.
                        g.Dispose()
                        matrix.Dispose()

                    End If


                Next

            Next

        End If

        '（２）
        If m_Back_No = 2 Then '暗闇の庭

            Dim k, m As Integer

            ' Background 2 first draws rows 40 and 41 with a 30 by 30 picture, then row 54 with a
            ' 30 by 42 picture, so row 54 ends up on top where they overlap.
            For k = 40 To 41

                For m = 0 To 35

                    If ch_Teki1_1_V36_Val0_0_0_active(k, m) = 1 Then

                        Dim g As Graphics

                        Dim matrix As New System.Drawing.Drawing2D.Matrix

                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(k, m) * 180 / Math.PI),
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m)), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        ' The offsets of 15 are half of 30, keeping the rule used in every branch:
                        ' the picture's centre sits on the rotation pivot.
                        g.DrawImage(PicTeki1_0_11_Val02.Image, New Rectangle(
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 15), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 15)),
                            New Size(30, 30)), New Rectangle(New Point(0, 0), New Size(30, 30)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If


                Next

            Next
            For k = 54 To 54

                For m = 0 To 35

                    If ch_Teki1_1_V36_Val0_0_0_active(k, m) = 1 Then

                        Dim g As Graphics

                        Dim matrix As New System.Drawing.Drawing2D.Matrix

                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(k, m) * 180 / Math.PI),
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m)), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        g.DrawImage(PicTeki2_0_12_Val02.Image, New Rectangle(
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 15), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 21)),
                            New Size(30, 42)), New Rectangle(New Point(0, 0), New Size(30, 42)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If


                Next

            Next

        End If
        '（３）
        If m_Back_No = 3 Then

            Dim k, m As Integer

            ' Background 3 uses the same two-pass layout as background 2 with different pictures:
            ' 36 by 32 for rows 40 and 41, and 30 by 36 for row 54.
            For k = 40 To 41

                For m = 0 To 35

                    If ch_Teki1_1_V36_Val0_0_0_active(k, m) = 1 Then

                        Dim g As Graphics

                        Dim matrix As New System.Drawing.Drawing2D.Matrix

                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(k, m) * 180 / Math.PI),
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m)), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        g.DrawImage(PicTeki1_0_10_Val02.Image, New Rectangle(
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 18), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 16)),
                            New Size(36, 32)), New Rectangle(New Point(0, 0), New Size(36, 32)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If


                Next

            Next
            For k = 54 To 54

                For m = 0 To 35

                    If ch_Teki1_1_V36_Val0_0_0_active(k, m) = 1 Then

                        Dim g As Graphics

                        Dim matrix As New System.Drawing.Drawing2D.Matrix

                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(k, m) * 180 / Math.PI),
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m)), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        g.DrawImage(PicTeki2_0_13_Val02.Image, New Rectangle(
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 15), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 18)),
                            New Size(30, 36)), New Rectangle(New Point(0, 0), New Size(30, 36)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If


                Next

            Next

        End If
        '（４）
        If m_Back_No = 4 Then

            Dim k, m As Integer

            ' In background 4, rows 40 and 41 use a 26 by 32 picture offset by 13 and 16, and row
            ' 54 uses a 22 by 44 picture offset by 11 and 22.
            For k = 40 To 41

                For m = 0 To 35

                    If ch_Teki1_1_V36_Val0_0_0_active(k, m) = 1 Then

                        Dim g As Graphics

                        Dim matrix As New System.Drawing.Drawing2D.Matrix

                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(k, m) * 180 / Math.PI),
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m)), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        g.DrawImage(PicTeki1_0_8_Val02.Image, New Rectangle(
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 13), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 16)),
                            New Size(26, 32)), New Rectangle(New Point(0, 0), New Size(26, 32)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If


                Next

            Next
            For k = 54 To 54

                For m = 0 To 35

                    If ch_Teki1_1_V36_Val0_0_0_active(k, m) = 1 Then

                        Dim g As Graphics

                        Dim matrix As New System.Drawing.Drawing2D.Matrix

                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(k, m) * 180 / Math.PI),
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m)), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        g.DrawImage(PicTeki2_0_14_Val02.Image, New Rectangle(
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 11), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 22)),
                            New Size(22, 44)), New Rectangle(New Point(0, 0), New Size(22, 44)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If


                Next

            Next

        End If
        '（５）
        If m_Back_No = 5 Then '前面の木

            Dim k, m As Integer

            ' In background 5, rows 40 and 41 use a 34 by 38 picture and row 54 uses a 36 by 48
            ' one, each centred by half its size.
            For k = 40 To 41

                For m = 0 To 35

                    If ch_Teki1_1_V36_Val0_0_0_active(k, m) = 1 Then

                        Dim g As Graphics

                        Dim matrix As New System.Drawing.Drawing2D.Matrix

                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(k, m) * 180 / Math.PI),
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m)), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        g.DrawImage(PicTeki1_0_7_Val01.Image, New Rectangle(
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 17), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 19)),
                            New Size(34, 38)), New Rectangle(New Point(0, 0), New Size(34, 38)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If


                Next

            Next
            For k = 54 To 54

                For m = 0 To 35

                    If ch_Teki1_1_V36_Val0_0_0_active(k, m) = 1 Then

                        Dim g As Graphics

                        Dim matrix As New System.Drawing.Drawing2D.Matrix

                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(k, m) * 180 / Math.PI),
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m)), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        g.DrawImage(PicTeki2_0_15_Val01.Image, New Rectangle(
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 18), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 24)),
                            New Size(36, 48)), New Rectangle(New Point(0, 0), New Size(36, 48)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If


                Next

            Next

        End If

        '（6）
        If m_Back_No = 6 Then ' 資源と施設

            Dim k, m As Integer

            ' Background 6 draws rows 21 to 37 before the passes for rows 40 to 41 and row 54, so
            ' these rows end up underneath both.
            For k = 21 To 37

                For m = 0 To 35

                    If ch_Teki1_1_V36_Val0_0_0_active(k, m) = 1 Then

                        Dim g As Graphics

                        Dim matrix As New System.Drawing.Drawing2D.Matrix

                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(k, m) * 180 / Math.PI),
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m)), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        ' Rows 21 to 37 are split into five picture groups: 21–29, 30–33, 34,
                        ' 35–36 and 37. The Ifs are independent but their ranges are disjoint and
                        ' cover the whole loop, so exactly one picture is drawn per active entry.
                        If k >= 21 And k <= 29 Then
                            g.DrawImage(PicSt6_Hou0_0_Val01.Image, New Rectangle(
                                New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 8), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 21)),
                                New Size(16, 42)), New Rectangle(New Point(0, 0), New Size(16, 42)), GraphicsUnit.Pixel)
                        End If

                        If k >= 30 And k <= 33 Then
                            g.DrawImage(PicSt6_Sfs4_3_Val02.Image, New Rectangle(
                                New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 8), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 21)),
                                New Size(16, 42)), New Rectangle(New Point(0, 0), New Size(16, 42)), GraphicsUnit.Pixel)
                        End If

                        ' Row 34's picture is 16 by 48, so its vertical offset is 24 rather than
                        ' the 21 used for the 42-pixel-tall groups.
                        If k = 34 Then
                            g.DrawImage(PicSt6_Sfs5_3_Val00.Image, New Rectangle(
                                New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 8), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 24)),
                                New Size(16, 48)), New Rectangle(New Point(0, 0), New Size(16, 48)), GraphicsUnit.Pixel)
                        End If

                        ' Rows 35 and 36 share a 14 by 42 picture, offset by 7 and 21.
                        If k = 35 Or k = 36 Then
                            g.DrawImage(PicSt6_Sfs6_4o_Val00.Image, New Rectangle(
                                New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 7), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 21)),
                                New Size(14, 42)), New Rectangle(New Point(0, 0), New Size(14, 42)), GraphicsUnit.Pixel)
                        End If

                        If k = 37 Then
                            g.DrawImage(PicSt6_Sfs6_2_Val00.Image, New Rectangle(
                                New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 11), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 23)),
                                New Size(22, 46)), New Rectangle(New Point(0, 0), New Size(22, 46)), GraphicsUnit.Pixel)
                        End If
                        ' One Graphics serves whichever of the five pictures was chosen, and it is
                        ' disposed only after all the group tests.
                        g.Dispose()
                        matrix.Dispose()

                    End If


                Next

            Next

            ' In background 6, rows 40 and 41 use an 18 by 42 picture, offset by 9 and 21.
            For k = 40 To 41

                For m = 0 To 35

                    If ch_Teki1_1_V36_Val0_0_0_active(k, m) = 1 Then

                        Dim g As Graphics

                        Dim matrix As New System.Drawing.Drawing2D.Matrix

                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(k, m) * 180 / Math.PI),
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m)), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        g.DrawImage(PicSt6_Sfs7_2o_Val01.Image, New Rectangle(
                         New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 9), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 21)),
                         New Size(18, 42)), New Rectangle(New Point(0, 0), New Size(18, 42)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If


                Next

            Next

            ' In background 6, row 54 uses an 18 by 46 picture, offset by 9 and 23, and is drawn
            ' last, over everything else in this branch.
            For k = 54 To 54

                For m = 0 To 35

                    If ch_Teki1_1_V36_Val0_0_0_active(k, m) = 1 Then

                        Dim g As Graphics

                        Dim matrix As New System.Drawing.Drawing2D.Matrix

                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(k, m) * 180 / Math.PI),
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m)), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        g.DrawImage(PicSt6_Sfs7_0_Val01.Image, New Rectangle(
                         New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 9), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 23)),
                         New Size(18, 46)), New Rectangle(New Point(0, 0), New Size(18, 46)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If


                Next

            Next

        End If

        '（7）
        If m_Back_No = 7 Then

            Dim k, m As Integer

            ' Background 7 draws neither row 54 nor rows 40 and 41. It draws rows 0 to 21 first
            ' and then rows 25 and 26 over them, and rows 22 to 24 are not drawn here.
            For k = 0 To 21

                For m = 0 To 35

                    If ch_Teki1_1_V36_Val0_0_0_active(k, m) = 1 Then

                        Dim g As Graphics

                        Dim matrix As New System.Drawing.Drawing2D.Matrix

                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(k, m) * 180 / Math.PI),
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m)), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        ' Rows 0 to 21 fall into six disjoint groups: 0–7, 8–11, 12–13, 14–15,
                        ' 16–18 and 19–21. Together they cover every row of the loop, so each
                        ' active entry gets exactly one picture.
                        If k >= 0 And k <= 7 Then
                            g.DrawImage(PicSt7_Sfs0_0_Val01.Image, New Rectangle(
                                New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 6), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 17)),
                                New Size(12, 34)), New Rectangle(New Point(0, 0), New Size(12, 34)), GraphicsUnit.Pixel)
                        End If


                        If k >= 8 And k <= 11 Then
                            g.DrawImage(PicSt7_Sfs1_1_Val03.Image, New Rectangle(
                                New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 7), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 18)),
                                New Size(14, 36)), New Rectangle(New Point(0, 0), New Size(14, 36)), GraphicsUnit.Pixel)
                        End If

                        ' Each group's offsets are half its picture size; for example, 14 by 38
                        ' gives 7 and 19.
                        If k = 12 Or k = 13 Then
                            g.DrawImage(PicSt7_Sfs2_1_Val02.Image, New Rectangle(
                                New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 7), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 19)),
                                New Size(14, 38)), New Rectangle(New Point(0, 0), New Size(14, 38)), GraphicsUnit.Pixel)
                        End If

                        If k = 14 Or k = 15 Then
                            g.DrawImage(PicSt7_Sfs2_2_Val01.Image, New Rectangle(
                                New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 8), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 21)),
                                New Size(16, 42)), New Rectangle(New Point(0, 0), New Size(16, 42)), GraphicsUnit.Pixel)
                        End If

                        If k >= 16 And k <= 18 Then
                            g.DrawImage(PicSt7_Sfs3_1_Val01.Image, New Rectangle(
                                New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 8), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 21)),
                                New Size(16, 42)), New Rectangle(New Point(0, 0), New Size(16, 42)), GraphicsUnit.Pixel)
                        End If

                        ' Rows 19 to 21 use a 12 by 44 picture, offset by 6 and 22.
                        If k >= 19 And k <= 21 Then
                            g.DrawImage(PicSt7_Sfs4_0_Val03.Image, New Rectangle(
                                New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 6), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 22)),
                                New Size(12, 44)), New Rectangle(New Point(0, 0), New Size(12, 44)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        matrix.Dispose()

                    End If


                Next

            Next

            ' This loop only produces rows 25 and 26, each with its own picture, so one of the two
            ' Ifs below always matches an active entry.
            For k = 25 To 26

                For m = 0 To 35

                    If ch_Teki1_1_V36_Val0_0_0_active(k, m) = 1 Then

                        Dim g As Graphics

                        Dim matrix As New System.Drawing.Drawing2D.Matrix

                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(k, m) * 180 / Math.PI),
                            New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m)), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        If k = 25 Then
                            g.DrawImage(PicSt7_Sfs6_0_Val03.Image, New Rectangle(
                             New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 9), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 23)),
                             New Size(18, 46)), New Rectangle(New Point(0, 0), New Size(18, 46)), GraphicsUnit.Pixel)
                        End If

                        ' Row 26's picture is 20 by 60, the tallest drawn anywhere in this method,
                        ' so it is centred with offsets 10 and 30.
                        If k = 26 Then
                            g.DrawImage(PicSt7_Sfs7_0_Val02.Image, New Rectangle(
                                New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(k, m) - 10), CInt(ch_Teki1_1_V36_Val0_0_0_y(k, m) - 30)),
                                New Size(20, 60)), New Rectangle(New Point(0, 0), New Size(20, 60)), GraphicsUnit.Pixel)
                        End If
                        ' Disposal follows the draw as in every other pass. The method changes
                        ' nothing but the pixels of CanvasWork.
                        g.Dispose()
                        matrix.Dispose()

                    End If


                Next

            Next


        End If



    End Sub

End Class
