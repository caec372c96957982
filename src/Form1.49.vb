' Runs two pools of enemy shots on the form. Each pool is a grid whose first index is the firing
' enemy's row in the ch_Teki1_1 arrays and whose second is a column, with columns 0 to 19 on the
' enemy's left and 20 to 39 mirrored on its right. For the Val1 pool, Init parks and clears every
' slot. Each Set call advances one row's counter and, through SetPtn5, passes column pairs to Put,
' which places them at offsets from the enemy's Px and Py and activates them. Move then steers,
' steps, frees and hit-tests live shots, and the Draw routines paint the Val0 and Val1 pools
' rotated onto a canvas bitmap. m_Back_No, 6 or 7, selects which rows, offsets, turns and sprites
' apply; any other value leaves all these routines doing nothing stage-specific.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナーで生成されたコード "

#End Region


''' <summary>
''' Paints every active Val0 shot onto CanvasWork, rotated to its heading. The sprite and its size
''' depend on the stage and on which band of rows the shot belongs to.
''' </summary>
Private Sub DrawTeki1_1_BW_V2_Val0_0_0(ByVal CanvasWork As Bitmap)

    ' Stage 6 covers rows 21 to 37 (39 - 2), and every row in that span falls into exactly one of
    ' the sprite bands below.
    If m_Back_No = 6 Then
        For ie0 As Integer = 21 To 39 - 2
            For ie1 As Integer = 0 To 39

                ' Only slots flagged 1 are drawn; any other value in the active array is skipped.
                If ch_Teki1_1_BW_V2_Val0_0_0_active(ie0, ie1) = 1 Then
                    Dim img_mat As New System.Drawing.Drawing2D.Matrix
                    ' The heading dr is in radians and is converted to whole degrees less 90, with
                    ' CInt rounding to the nearest degree. For example, dr = 3π/2 gives 270 - 90 =
                    ' 180 degrees, and the turn is made about the shot's own point so the centred
                    ' sprite spins in place.
                    img_mat.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), _
                                     New Point(ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1), _
                                               ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1)))
                    ' A fresh Graphics is made for each shot so its rotation never carries over to
                    ' the next shot, and both it and the matrix are disposed at the end of the
                    ' slot.
                    Dim g2 As Graphics = Graphics.FromImage(CanvasWork)
                    g2.Transform = img_mat
                    ' The bounds work out to rows 21 to 29.
                    If ie0 >= 31 - 10 And ie0 <= 39 - 10 Then 'Val00 Kougeki_Hou
                        ' The destination and source rectangles are the same size, so the top-left
                        ' 14 by 42 pixels are copied unscaled. Subtracting half the width and
                        ' height (7 and 21) centres the sprite on (x, y), and every later branch
                        ' follows the same half-size rule.
                        g2.DrawImage(Me.PicK_Hou_0_000_Val00.Image, _
                                     New Rectangle(New Point(ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1) - 1 * 7, _
                                                             ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1) - 1 * 21), New Size(1 * 14, 1 * 42)), _
                                     New Rectangle(New Point(0, 0), New Size(1 * 14, 1 * 42)), GraphicsUnit.Pixel)
                    End If

                    ' Rows 30 to 33 use a 16 by 42 sprite.
                    If ie0 >= 40 - 10 And ie0 <= 43 - 10 Then 'BulletS_Houka0_8x10_Val02
                        g2.DrawImage(Me.PicSt6_Sfs4_4_Val01.Image, _
                                     New Rectangle(New Point(ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1) - 1 * 8, _
                                                             ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1) - 1 * 21), New Size(1 * 16, 1 * 42)), _
                                     New Rectangle(New Point(0, 0), New Size(1 * 16, 1 * 42)), GraphicsUnit.Pixel)
                    End If

                    ' Row 34 alone uses a 16 by 44 sprite.
                    If ie0 = 44 - 10 Then
                        g2.DrawImage(Me.PicSt6_Sfs5_4_Val00.Image, _
                                     New Rectangle(New Point(ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1) - 1 * 8, _
                                                             ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1) - 1 * 22), New Size(1 * 16, 1 * 44)), _
                                     New Rectangle(New Point(0, 0), New Size(1 * 16, 1 * 44)), GraphicsUnit.Pixel)
                    End If

                    ' Rows 35 and 36 use a 20 by 42 sprite.
                    If ie0 = 45 - 10 Or ie0 = 46 - 10 Then 'Harine_3x42_Val02
                        g2.DrawImage(Me.PicSt6_Sfs6_3o_Val02.Image, _
                                     New Rectangle(New Point(ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1) - 1 * 10, _
                                                             ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1) - 1 * 21), New Size(1 * 20, 1 * 42)), _
                                     New Rectangle(New Point(0, 0), New Size(1 * 20, 1 * 42)), GraphicsUnit.Pixel)
                    End If

                    ' Row 37, the last row of the loop, uses a 14 by 48 sprite.
                    If ie0 = 47 - 10 Then 'Val00 Kougeki_Tubu
                        g2.DrawImage(Me.PicSt6_Sfs6_0_Val00.Image, _
                                     New Rectangle(New Point(ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1) - 1 * 7, _
                                                             ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1) - 1 * 24), New Size(1 * 14, 1 * 48)), _
                                     New Rectangle(New Point(0, 0), New Size(1 * 14, 1 * 48)), GraphicsUnit.Pixel)
                    End If
                    ' Disposing inside the active branch keeps one Graphics and one Matrix alive
                    ' at a time, however many of the 40 columns are live.
                    g2.Dispose()
                    img_mat.Dispose()

                End If

            Next ie1
        Next ie0
    End If

    ' Stage 7 draws two separate spans, rows 0 to 13 and rows 16 to 24, so rows 14 and 15 are
    ' never drawn here.
    If m_Back_No = 7 Then
        For ie0 As Integer = 0 To 13

            For ie1 As Integer = 0 To 39

                If ch_Teki1_1_BW_V2_Val0_0_0_active(ie0, ie1) = 1 Then
                    Dim img_mat As New System.Drawing.Drawing2D.Matrix
                    img_mat.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), _
                            New Point(ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1), _
                                      ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1)))
                    Dim g2 As Graphics = Graphics.FromImage(CanvasWork)
                    g2.Transform = img_mat

                    ' Rows 0 to 7 use 16 by 46, rows 8 to 11 use 18 by 40, and rows 12 and 13 use
                    ' 16 by 44, each offset by half its size.
                    If ie0 >= 0 And ie0 <= 7 Then
                        g2.DrawImage(Me.PicSt7_Sfs0_0_Val02.Image,
                                     New Rectangle(New Point(ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1) - 1 * 8,
                                                         ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1) - 1 * 23), New Size(1 * 16, 1 * 46)),
                                     New Rectangle(New Point(0, 0), New Size(1 * 16, 1 * 46)), GraphicsUnit.Pixel)
                    End If
                    If ie0 >= 8 And ie0 <= 11 Then
                        g2.DrawImage(Me.PicSt7_Sfs1_0_Val00.Image,
                                         New Rectangle(New Point(ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1) - 1 * 9,
                                                             ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1) - 1 * 20), New Size(1 * 18, 1 * 40)),
                                         New Rectangle(New Point(0, 0), New Size(1 * 18, 1 * 40)), GraphicsUnit.Pixel)
                    End If
                    If ie0 = 12 Or ie0 = 13 Then
                        g2.DrawImage(Me.PicSt7_Sfs2_0_Val03.Image,
                                                New Rectangle(New Point(ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1) - 1 * 8,
                                                             ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1) - 1 * 22), New Size(1 * 16, 1 * 44)),
                                                New Rectangle(New Point(0, 0), New Size(1 * 16, 1 * 44)), GraphicsUnit.Pixel)
                    End If
                    g2.Dispose()
                    img_mat.Dispose()
                End If

            Next ie1
        Next ie0

        ' The second stage 7 span has the same rotate-then-draw steps, with its own sprites per
        ' band of three rows.
        For ie0 As Integer = 16 To 24

            For ie1 As Integer = 0 To 39

                If ch_Teki1_1_BW_V2_Val0_0_0_active(ie0, ie1) = 1 Then
                    Dim img_mat As New System.Drawing.Drawing2D.Matrix
                    img_mat.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), _
                            New Point(ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1), _
                                      ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1)))
                    Dim g2 As Graphics = Graphics.FromImage(CanvasWork)
                    g2.Transform = img_mat

                    ' Rows 16 to 18 use 20 by 44, rows 19 to 21 use 18 by 46, and rows 22 to 24
                    ' use 18 by 48.
                    If ie0 >= 16 And ie0 <= 18 Then
                        g2.DrawImage(Me.PicSt7_Sfs3_0_Val02.Image,
                                         New Rectangle(New Point(ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1) - 1 * 10,
                                                             ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1) - 1 * 22), New Size(1 * 20, 1 * 44)),
                                         New Rectangle(New Point(0, 0), New Size(1 * 20, 1 * 44)), GraphicsUnit.Pixel)
                    End If
                    If ie0 >= 19 And ie0 <= 21 Then
                        g2.DrawImage(Me.PicSt7_Sfs4_0_Val04.Image,
                                             New Rectangle(New Point(ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1) - 1 * 9,
                                                             ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1) - 1 * 23), New Size(1 * 18, 1 * 46)),
                                             New Rectangle(New Point(0, 0), New Size(1 * 18, 1 * 46)), GraphicsUnit.Pixel)
                    End If
                    If ie0 >= 22 And ie0 <= 24 Then
                        g2.DrawImage(Me.PicSt7_Sfs5_3_Val01.Image,
                                             New Rectangle(New Point(ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1) - 1 * 9,
                                                             ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1) - 1 * 24), New Size(1 * 18, 1 * 48)),
                                             New Rectangle(New Point(0, 0), New Size(1 * 18, 1 * 48)), GraphicsUnit.Pixel)
                    End If
                    g2.Dispose()
                    img_mat.Dispose()
                End If

            Next ie1
        Next ie0
    End If

End Sub

''' <summary>
''' Puts all 65 rows by 40 columns of the Val1 pool into the idle state. Put only fills slots whose
''' active flag is 0, so this must run before any shot can be launched.
''' </summary>
Private Sub InitTeki1_1_BW_V2_Val1_0_0()

    For ie0 As Integer = 0 To 65 - 1 '65

        For ie1 As Integer = 0 To 39

            ' Idle slots sit at this parked spot, the same one Move uses when it frees a shot.
            ch_Teki1_1_BW_V2_Val1_0_0_x(ie0, ie1) = B270 + 2550
            ' The / operator is floating division, so an odd B480 - 10 leaves a half pixel here.
            ch_Teki1_1_BW_V2_Val1_0_0_y(ie0, ie1) = (B480 - 10) / 2
            ch_Teki1_1_BW_V2_Val1_0_0_dx(ie0, ie1) = 0
            ch_Teki1_1_BW_V2_Val1_0_0_dy(ie0, ie1) = 0
            ch_Teki1_1_BW_V2_Val1_0_0_dr(ie0, ie1) = 0
            ch_Teki1_1_BW_V2_Val1_0_0_drt(ie0, ie1) = 0
            ch_Teki1_1_BW_V2_Val1_0_0_acnt(ie0, ie1) = 0
            ch_Teki1_1_BW_V2_Val1_0_0_stf(ie0, ie1) = 0
            ch_Teki1_1_BW_V2_Val1_0_0_bonbon(ie0, ie1) = 0
            ch_Teki1_1_BW_V2_Val1_0_0_bonbon_cnt(ie0, ie1) = 0
            ' Clearing the flag is what lets Put reuse the slot.
            ch_Teki1_1_BW_V2_Val1_0_0_active(ie0, ie1) = 0
        Next ie1

        ' The per-row launch counter restarts at 0, so the row's launch schedule in
        ' SetTeki1_1_BW_V2_Val1_0_0 starts from its beginning.
        ch_Teki1_1_BW_V2_Val1_0_0_cnt(ie0) = 0

    Next ie0
End Sub

''' <summary>
''' Launches one Val1 shot from enemy row Kazu0 into column Kazu1, using column 0 to 19 for the left
''' emitter and 20 to 39 for the right. Most layouts mirror the two emitters about Px + 15.
''' </summary>
Private Sub PutTeki1_1_BW_V2_Val1_0_0(ByVal Kazu0 As Integer, _
                                      ByVal Kazu1 As Integer)

    ' An occupied slot is left untouched, so a shot still in flight is never restarted; that pair
    ' position is simply skipped this cycle.
    If ch_Teki1_1_BW_V2_Val1_0_0_active(Kazu0, Kazu1) = 0 Then

        If m_Back_No = 6 Then

            ' Rows 23, 26 and 29 place the emitters at Px + 15 ∓ 68, y = Py - 56. For example, Px
            ' = 100 gives x = 47 and 183.
            If Kazu0 = 23 Or Kazu0 = 26 Or Kazu0 = 29 Then

                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 1 * 15 - 1 * 68
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 84 + 1 * 28
                End If

                If Kazu1 >= 20 And Kazu1 <= 39 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 1 * 15 + 1 * 68
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 84 + 1 * 28
                End If

            End If

            ' The constants reduce to Px + 15 ∓ (115 + 0.5·Rt1_2 + 2.6·Rt1_3) and y = Py - 246, so
            ' the emitters spread apart as Rt1_2 and Rt1_3 grow.
            If Kazu0 >= 30 And Kazu0 <= 33 Then

                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 1 * 55 - 1 * 70 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0) - 2.6 * ch_Teki1_1_Rt1_3(Kazu0) + 1 * 25
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 125 + 1 * 43 - 1 * 164
                End If

                If Kazu1 >= 20 And Kazu1 <= 39 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 1 * 55 + 1 * 70 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 2.6 * ch_Teki1_1_Rt1_3(Kazu0) + 1 * 115
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 125 + 1 * 43 - 1 * 164
                End If

            End If

            ' This reduces to Px + 15 ∓ (159 + 1.5·Rt1_2) and y = Py - 284.
            If Kazu0 = 34 Then 'Pip

                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 1 * 85 - 1 * 100 - 1.5 * ch_Teki1_1_Rt1_2(Kazu0) + 1 * 100 - 1 * 59
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 52 - 1 * 100 + 1 * 19 - 1 * 151
                End If

                If Kazu1 >= 20 And Kazu1 <= 39 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 1 * 85 + 1 * 100 + 1.5 * ch_Teki1_1_Rt1_2(Kazu0) + 1 * 100 + 1 * 59
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 52 - 1 * 100 + 1 * 19 - 1 * 151
                End If

            End If

            ' Row 37 uses a fixed spread: Px + 15 ∓ 133, y = Py - 35.
            If Kazu0 = 37 Then '3

                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 1 * 15 - 1 * 133
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 134 + 1 * 99
                End If

                If Kazu1 >= 20 And Kazu1 <= 39 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 1 * 15 + 1 * 133
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 134 + 1 * 99
                End If

            End If

        End If

        If m_Back_No = 7 Then

            ' The bounds work out to rows 0 to 7. The two emitters sit on opposite ends of a
            ' diameter of a radius-30 circle around (Px + 15, Py + 15), turned by 1.5·Rt1_10
            ' degrees. For example, Rt1_10 = 60 puts the left emitter at 270° (Px + 15, Py - 15)
            ' and the right one at 90° (Px + 15, Py + 45).
            If Kazu0 >= 17 - 17 And Kazu0 <= 24 - 17 Then 'Sakana_6

                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 1 * 15 + 30 * Math.Cos((180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 44 + 1 * 59 + 30 * Math.Sin((180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                End If

                If Kazu1 >= 20 And Kazu1 <= 39 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 1 * 15 + 30 * Math.Cos((1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 44 + 1 * 59 + 30 * Math.Sin((1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                End If

            End If

            ' Rows 8 to 11 use Px + 15 ∓ 74, y = Py - 41.
            If Kazu0 >= 25 - 17 And Kazu0 <= 28 - 17 Then 'Sakana_6

                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 1 * 15 - 1 * 74
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 79 + 1 * 38
                End If

                If Kazu1 >= 20 And Kazu1 <= 39 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 1 * 15 + 1 * 74
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 79 + 1 * 38
                End If

            End If

            ' Rows 12 and 13 use Px + 15 ∓ 133, y = Py - 15.
            If Kazu0 = 29 - 17 Or Kazu0 = 30 - 17 Then 'Pip Mochi_No_Bomb_Hou 28

                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 1 * 15 - 1 * 133
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 79 + 1 * 64
                End If

                If Kazu1 >= 20 And Kazu1 <= 39 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 1 * 15 + 1 * 133
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 79 + 1 * 64
                End If

            End If

            ' Rows 16 to 18 use Px + 15 ∓ 108, y = Py - 34.
            If Kazu0 >= 33 - 17 And Kazu0 <= 35 - 17 Then 'Pip Mochi_No_Bomb_Hou 28

                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 1 * 15 - 1 * 108
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 52 + 1 * 18
                End If

                If Kazu1 >= 20 And Kazu1 <= 39 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 1 * 15 + 1 * 108
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 52 + 1 * 18
                End If

            End If

            ' Rows 19 to 21 reduce to Px + 15 ∓ (161 + 1.7·Rt1_2) and y = Py + 6 - 10·Rt1_4, so
            ' Rt1_4 lifts both emitters together.
            If Kazu0 >= 36 - 17 And Kazu0 <= 38 - 17 Then '3

                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 1 * 94 - 1 * 109 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 1 * 109 - 1 * 52
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 52 - 1 * 52 + 1 * 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 1 * 10
                End If

                If Kazu1 >= 20 And Kazu1 <= 39 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 1 * 94 + 1 * 109 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 1 * 109 + 1 * 52
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 52 - 1 * 52 + 1 * 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 1 * 10
                End If

            End If

            ' Rows 22 to 24 reduce to Px + 15 ∓ (163 + 1.7·Rt1_2 + 1.9·Rt1_3) and y = Py - 174 -
            ' 10·Rt1_4.
            If Kazu0 >= 39 - 17 And Kazu0 <= 41 - 17 Then '3

                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 1 * 60 - 1 * 120 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) - 1.9 * ch_Teki1_1_Rt1_3(Kazu0) + 1 * 75 - 1 * 43
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 52 - 1 * 52 + 1 * 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 1 * 180 + 1 * 10
                End If

                If Kazu1 >= 20 And Kazu1 <= 39 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 1 * 60 + 1 * 120 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 1.9 * ch_Teki1_1_Rt1_3(Kazu0) + 1 * 75 + 1 * 43
                    ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 1 * 52 - 1 * 52 + 1 * 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 1 * 180 + 1 * 10
                End If
            End If

        End If

        ' A row with no layout above keeps whatever x and y the slot already held, such as the
        ' parked spot. The speed and start state below are set for every launched shot.
        If Kazu1 >= 0 And Kazu1 <= 39 Then
            ch_Teki1_1_BW_V2_Val1_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_BW_V2_Val1_0_0_dy(Kazu0, Kazu1) = 14
        End If

        ' A start heading of 3π/2 means the step in Move (cos 0, sin -1) carries the shot straight
        ' up, until Move_Ptn_No1 replaces the heading on its first tick.
        If Kazu1 >= 0 And Kazu1 <= 39 Then ch_Teki1_1_BW_V2_Val1_0_0_dr(Kazu0, Kazu1) = 3 * Math.PI / 2
        ' drt restarts at 0 so the shot's first Move_Ptn_No1 tick is 1, which sets the absolute
        ' start heading.
        ch_Teki1_1_BW_V2_Val1_0_0_drt(Kazu0, Kazu1) = 0
        ch_Teki1_1_BW_V2_Val1_0_0_acnt(Kazu0, Kazu1) = 0
        ch_Teki1_1_BW_V2_Val1_0_0_stf(Kazu0, Kazu1) = 1
        ch_Teki1_1_BW_V2_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
        ch_Teki1_1_BW_V2_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
        ' Activation comes last, after every field of the slot has been set.
        ch_Teki1_1_BW_V2_Val1_0_0_active(Kazu0, Kazu1) = 1
    End If
End Sub

''' <summary>
''' Launches the left and right shots of pair i once the row counter reaches 5·i, giving one pair
''' every 5 counts.
''' </summary>
Private Sub SetPtn5Teki1_1_BW_V2_Val1_0_0(ByVal Kazu0 As Integer, _
                                          ByVal i As Integer)

    If ch_Teki1_1_BW_V2_Val1_0_0_cnt(Kazu0) = 5 * i Then

        Call PutTeki1_1_BW_V2_Val1_0_0(Kazu0, i)
        Call PutTeki1_1_BW_V2_Val1_0_0(Kazu0, 20 + i)

    End If

End Sub

''' <summary>
''' Same pairing as SetPtn5 but on a 4-count spacing, reaching 4·i. SetTeki1_1_BW_V2_Val1_0_0 calls
''' only SetPtn5.
''' </summary>
Private Sub SetPtn4Teki1_1_BW_V2_Val1_0_0(ByVal Kazu0 As Integer, _
                                      ByVal i As Integer)

    If ch_Teki1_1_BW_V2_Val1_0_0_cnt(Kazu0) = 4 * i Then '400%

        Call PutTeki1_1_BW_V2_Val1_0_0(Kazu0, i) 'Kaijou
        Call PutTeki1_1_BW_V2_Val1_0_0(Kazu0, 20 + i) 'KaiJou2

    End If

End Sub

''' <summary>
''' Advances enemy row Kazu0's launch counter by one and fires any pair due at the new count, for
''' the rows each stage fires from.
''' </summary>
Private Sub SetTeki1_1_BW_V2_Val1_0_0(ByVal Kazu0 As Integer)

    ' The increment comes before the checks, so the counter seen by SetPtn5 runs from 1 upward and
    ' a match at 0 never occurs on this path.
    ch_Teki1_1_BW_V2_Val1_0_0_cnt(Kazu0) += 1

    If m_Back_No = 6 Then

        ' And binds tighter than Or, so this reads as rows 30 to 34, or row 37.
        If Kazu0 >= 30 And Kazu0 <= 34 Or Kazu0 = 37 Then 'Pipo

            ' Pairs 0 to 19 are checked each call, but only those with 5·i inside the cycle can
            ' match.
            For ie1 As Integer = 0 To 20 - 1
                Call SetPtn5Teki1_1_BW_V2_Val1_0_0(Kazu0, ie1)
            Next ie1

            ' The counter is cleared at 76. It therefore runs 1 to 76, launching pairs 1 to 15 at
            ' counts 5, 10, … 75, and the cycle repeats every 76 calls.
            If ch_Teki1_1_BW_V2_Val1_0_0_cnt(Kazu0) >= 15 * 5 + 1 Then
                ch_Teki1_1_BW_V2_Val1_0_0_cnt(Kazu0) = 0
            End If

        End If

    End If

    If m_Back_No = 7 Then

        ' Stage 7 fires rows 0 to 13 and 16 to 24 on the same 76-count cycle as stage 6.
        If Kazu0 >= 0 And Kazu0 <= 13 Or _
           Kazu0 >= 16 And Kazu0 <= 24 Then

            For ie1 As Integer = 0 To 20 - 1
                Call SetPtn5Teki1_1_BW_V2_Val1_0_0(Kazu0, ie1)
            Next ie1

            If ch_Teki1_1_BW_V2_Val1_0_0_cnt(Kazu0) >= 15 * 5 + 1 Then
                ch_Teki1_1_BW_V2_Val1_0_0_cnt(Kazu0) = 0
            End If

        End If

    End If

End Sub

''' <summary>
''' Turns one shot's heading over time with a private tick drt. Ticks 1 to 3 set the heading to
''' KakuDo0 degrees, ticks 4 to 23 add KakuDo1 degrees each, and ticks 24 to 400 add KakuDo2 degrees
''' each.
''' </summary>
Private Sub Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ByVal ie0 As Integer, _
                                 ByVal ie1 As Integer, _
                                 ByVal KakuDo0 As Integer, _
                                 ByVal KakuDo1 As Double, _
                                 ByVal KakuDo2 As Double)

    If True Then

        ' drt counts calls to this routine and is zeroed only by Put and by the wrap below.
        ch_Teki1_1_BW_V2_Val1_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_BW_V2_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_V2_Val1_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_BW_V2_Val1_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180 '1
        End If

        ' Twenty ticks of KakuDo1 make a sharp turn. For example, 250 with -8 reaches 250 - 160 =
        ' 90 degrees, where sin is 1, so the shot heads down the screen.
        If ch_Teki1_1_BW_V2_Val1_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_V2_Val1_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_BW_V2_Val1_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If

        ' After the sharp turn the shot keeps curving slowly; 377 ticks at 0.9 add about 339
        ' degrees.
        If ch_Teki1_1_BW_V2_Val1_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_V2_Val1_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_BW_V2_Val1_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If

        ' After tick 401 the timer wraps, so the next call is tick 1 again and the heading snaps
        ' back to KakuDo0.
        If ch_Teki1_1_BW_V2_Val1_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_BW_V2_Val1_0_0_drt(ie0, ie1) = 0 '2
        End If

    End If

End Sub

''' <summary>
''' Moves every live Val1 shot one tick: steers it by stage and row with Move_Ptn_No1, steps it along
''' its heading, frees it once it leaves the field and flags a hit on the ship.
''' </summary>
Private Sub MoveTeki1_1_BW_V2_Val1_0_0()

    For ie0 As Integer = 0 To 64

        For ie1 As Integer = 0 To 39

            If ch_Teki1_1_BW_V2_Val1_0_0_active(ie0, ie1) = 1 Then

                ' The rows are those SetTeki1_1_BW_V2_Val1_0_0 fires from, steered with the same
                ' start headings and turns as the Val0 shots of the same rows.
                If m_Back_No = 6 Then

                    ' Left shots start at 250° (20° left of straight up) and right shots at 290°.
                    ' Turning with -8 and +8 respectively, both reach 90° after the sharp turn,
                    ' curling outward and back down.
                    If ie0 = 30 Or ie0 = 33 Or ie0 = 34 Or ie0 = 37 Then
                        If ie1 >= 0 And ie1 <= 19 Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 180 + 70, -8, -0.9)
                        If ie1 >= 20 And ie1 <= 39 Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 180 + 110, 8, 0.9)
                    End If

                    ' Row 31 turns both shots the same way: the left one ends the sharp turn at
                    ' 250 + 160 = 410, that is 50°.
                    If ie0 = 31 Then
                        If ie1 >= 0 And ie1 <= 19 Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 180 + 70, 8, 0.9)
                        If ie1 >= 20 And ie1 <= 39 Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 180 + 110, 8, 0.9)
                    End If

                    ' Row 32 turns both shots the opposite way, so the right one ends at 290 - 160
                    ' = 130°.
                    If ie0 = 32 Then
                        If ie1 >= 0 And ie1 <= 19 Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 180 + 70, -8, -0.9)
                        If ie1 >= 20 And ie1 <= 39 Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 180 + 110, -8, -0.9)
                    End If

                End If

                If m_Back_No = 7 Then

                    ' And binds tighter than Or, so this is rows 0 to 9, 12, 13, 16, 19 and 22 to
                    ' 24, all with the mirrored outward curl used for stage 6's row 30.
                    If ie0 >= 0 And ie0 <= 9 Or ie0 = 12 Or ie0 = 13 Or ie0 = 16 Or ie0 = 19 Or _
                       ie0 >= 22 And ie0 <= 24 Then
                        If ie1 >= 0 And ie1 <= 19 Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 180 + 70, -8, -0.9)
                        If ie1 >= 20 And ie1 <= 39 Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 180 + 110, 8, 0.9)
                    End If

                    ' Rows 10, 17 and 20 copy stage 6's row 31, and the next branch copies row 32.
                    If ie0 = 10 Or ie0 = 17 Or ie0 = 20 Then
                        If ie1 >= 0 And ie1 <= 19 Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 180 + 70, 8, 0.9)
                        If ie1 >= 20 And ie1 <= 39 Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 180 + 110, 8, 0.9)
                    End If

                    If ie0 = 11 Or ie0 = 18 Or ie0 = 21 Then
                        If ie1 >= 0 And ie1 <= 19 Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 180 + 70, -8, -0.9)
                        If ie1 >= 20 And ie1 <= 39 Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 180 + 110, -8, -0.9)
                    End If

                End If

                ' dx and dy are both 14, so each tick moves the shot 14 pixels along dr.
                ch_Teki1_1_BW_V2_Val1_0_0_x(ie0, ie1) += ch_Teki1_1_BW_V2_Val1_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_BW_V2_Val1_0_0_dr(ie0, ie1))
                ch_Teki1_1_BW_V2_Val1_0_0_y(ie0, ie1) += ch_Teki1_1_BW_V2_Val1_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_BW_V2_Val1_0_0_dr(ie0, ie1))

                ' Past the same margins as Val0 and Val2 the shot is parked at the spot the Init
                ' routine uses and its slot is freed.
                If ch_Teki1_1_BW_V2_Val1_0_0_x(ie0, ie1) <= -330 + WG Or ch_Teki1_1_BW_V2_Val1_0_0_x(ie0, ie1) >= B270 + WG + 330 Or _
                   ch_Teki1_1_BW_V2_Val1_0_0_y(ie0, ie1) <= -60 Or ch_Teki1_1_BW_V2_Val1_0_0_y(ie0, ie1) >= B480 + 60 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_x(ie0, ie1) = B270 + 2550
                    ch_Teki1_1_BW_V2_Val1_0_0_y(ie0, ie1) = (B480 - 10) / 2
                    ch_Teki1_1_BW_V2_Val1_0_0_dx(ie0, ie1) = 0
                    ch_Teki1_1_BW_V2_Val1_0_0_dy(ie0, ie1) = 0
                    ch_Teki1_1_BW_V2_Val1_0_0_active(ie0, ie1) = 0
                End If

                ' The ship's hit box is Px+20..Px+50 across and Py+30..Py+70 down.
                If ch_Teki1_1_BW_V2_Val1_0_0_x(ie0, ie1) > 0 Then
                    ' A hit is registered while the ship is active or not yet hit; once
                    ' registered, the shot is not freed and flies on.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If ch_Teki1_1_BW_V2_Val1_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_BW_V2_Val1_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50 Then
                            If ch_Teki1_1_BW_V2_Val1_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_BW_V2_Val1_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70 Then
                                ' Only the flag is set here; a later hit on an already-flagged
                                ' ship changes nothing.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If

        Next ie1

    Next ie0

End Sub

''' <summary>
''' Draws every active Val1 shot of stage 6 (rows 30 to 34 and 37) and stage 7 (rows 0 to 13 and 16
''' to 24), each turned to its heading and centred on its position.
''' </summary>
Private Sub DrawTeki1_1_BW_V2_Val1_0_0(ByVal CanvasWork As Bitmap)

    ' Rows 38 to 64 of the 65-row pool are never drawn by this loop.
    For ie0 As Integer = 0 To 37

        For ie1 As Integer = 0 To 39

            If ch_Teki1_1_BW_V2_Val1_0_0_active(ie0, ie1) = 1 Then

                ' Each row gets the Val1 sprite of the enemy it fires from; the Val0 and Val2 waves
                ' of the same enemies use its other sprites.
                Dim img As Image = Nothing
                ' Rows with no sprite for the current stage, such as stage 7's rows 14 and 15,
                ' leave img as Nothing and are skipped.
                If m_Back_No = 6 Then
                    If ie0 >= 30 And ie0 <= 33 Then img = Me.PicSt6_Sfs4_4_Val02.Image
                    If ie0 = 34 Then img = Me.PicSt6_Sfs5_4_Val01.Image
                    If ie0 = 37 Then img = Me.PicSt6_Sfs6_2_Val03.Image
                End If
                If m_Back_No = 7 Then
                    If ie0 >= 0 And ie0 <= 7 Then img = Me.PicSt7_Sfs7_1_Val00.Image
                    If ie0 >= 8 And ie0 <= 11 Then img = Me.PicSt7_Sfs1_1_Val04.Image
                    If ie0 = 12 Or ie0 = 13 Then img = Me.PicSt7_Sfs2_1_Val03.Image
                    If ie0 >= 16 And ie0 <= 18 Then img = Me.PicSt7_Sfs3_0_Val03.Image
                    If ie0 >= 19 And ie0 <= 21 Then img = Me.PicSt7_Sfs4_0_Val05.Image
                    If ie0 >= 22 And ie0 <= 24 Then img = Me.PicSt7_Sfs5_3_Val02.Image
                End If

                ' The rotation and Graphics are built only when a sprite exists, so unmatched rows
                ' cost nothing.
                If img IsNot Nothing Then
                    Dim img_mat As New System.Drawing.Drawing2D.Matrix
                    ' As for Val0: the heading in degrees less 90, turned about the shot itself.
                    img_mat.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val1_0_0_dr(ie0, ie1) * 180 / Math.PI), _
                                     New Point(CInt(ch_Teki1_1_BW_V2_Val1_0_0_x(ie0, ie1)), _
                                               CInt(ch_Teki1_1_BW_V2_Val1_0_0_y(ie0, ie1))))
                    Dim g2 As Graphics = Graphics.FromImage(CanvasWork)
                    g2.Transform = img_mat
                    ' A 16 by 44 sprite, offset by half its size so that it is centred on (x, y).
                    g2.DrawImage(img, _
                                 New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val1_0_0_x(ie0, ie1) - 8), _
                                                         CInt(ch_Teki1_1_BW_V2_Val1_0_0_y(ie0, ie1) - 22)), New Size(16, 44)), _
                                 New Rectangle(New Point(0, 0), New Size(16, 44)), GraphicsUnit.Pixel)
                    ' Both objects are released before the next slot, matching the per-shot
                    ' pattern of the Val0 drawing.
                    img_mat.Dispose()
                    g2.Dispose()
                End If

            End If

        Next ie1

    Next ie0

End Sub

End Class
