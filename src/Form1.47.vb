' Runs a stage-specific enemy shot pattern for the form: SetTeki1_1_V18_108_En_R_Val0_0_0 counts
' calls per enemy and, at fixed counts, has PutTeki1_1_V18_108_En_R_Val0_0_0 launch rings of 18
' shots. MoveTeki1_1_V18_108_En_R_Val0_0_0 advances active shots, parks those that leave the field
' and flags a player hit, and DrawTeki1_1_V18_108_En_R_Val0_0_0 paints each shot rotated to its
' heading. All of them share per-shot arrays indexed by enemy (0..64) and slot (0..107), with
' m_Back_No choosing which enemies and spawn offsets apply. Put only fills inactive slots and Move
' is what frees them again. InitTeki1_1_BW_V2_Val0_0_0 resets a separate 65 by 40 shot family to
' the same parked state.
Option Strict On
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナーで生成されたコード "

#End Region

    ''' <summary>
    ''' Launches one shot for enemy Kazu0 into slot Kazu1, spawning it at an offset from the enemy's
    ''' Px/Py and aiming it relative to the player. The Rt1_n arrays are scaled and added to the
    ''' spawn point, so their current values shift where the shot appears.
    ''' </summary>
    Private Sub PutTeki1_1_V18_108_En_R_Val0_0_0(Kazu0 As Int32, Kazu1 As Int32)
        ' A slot that is still flying is left untouched, so a volley fired before the previous one
        ' in the same slots has cleared is partly skipped. When m_Back_No or Kazu0 match none of
        ' the cases below, x and y keep whatever values the slot last held.
        If ch_Teki1_1_V18_108_En_R_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 6 Then
                If Kazu0 >= 30 And Kazu0 <= 33 Then
                    ' The constants sum to Px + 45. For example, with every Rt1 value at 0 the
                    ' shot spawns at (Px + 45, Py + 272).
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 0.5R * ch_Teki1_1_Rt1_2(Kazu0) + 7.9R * ch_Teki1_1_Rt1_3(Kazu0) + 7.5R * ch_Teki1_1_Rt1_4(Kazu0) + 30R
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 125 + 43 + 54 + 300
                End If
                If Kazu0 = 34 Then
                    ' x works out to Px + 100 + 3 * Rt1_2. y works out to Py + 327.
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 70 + 85 + 3 * ch_Teki1_1_Rt1_2(Kazu0) + 85
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 100 + 19 + 460
                End If
            End If
            If m_Back_No = 7 Then
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    ' x is Px + 233 + 1.7 * Rt1_2. y is Py + 19 - 10 * Rt1_4, so a larger Rt1_4
                    ' raises the spawn point.
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 + 109 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 218
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 23
                End If
                If Kazu0 >= 22 And Kazu0 <= 24 Then
                    ' x is Px + 191 plus the Rt1_2 and Rt1_3 terms. y is Py - 184 - 10 * Rt1_4.
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 120 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 1.9 * ch_Teki1_1_Rt1_3(Kazu0) + 150R - 19R
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180
                End If
                If Kazu0 = 25 Then
                    ' x is Px + 135 plus the Rt1_2, Rt1_3 and Rt1_4 terms. y is Py - 301 - 10 *
                    ' Rt1_4.
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 120 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 1.9 * ch_Teki1_1_Rt1_3(Kazu0) + 12.2 * ch_Teki1_1_Rt1_4(Kazu0) + 75R
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180 - 117
                End If

                If Kazu0 = 26 Then
                    ' Enemy 26 uses the same x as enemy 25, but its y is shifted 520 lower, to Py
                    ' + 219 - 10 * Rt1_4.
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 120 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 1.9 * ch_Teki1_1_Rt1_3(Kazu0) + 12.2 * ch_Teki1_1_Rt1_4(Kazu0) + 75R
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180 - 117 + 520
                End If

                If Kazu0 = 54 Then
                    ' Places the spawn on a circle of radius 230 around (Px + 112 + terms, Py +
                    ' 20), at angle 90 - 0.8 * Rt1_10 degrees. For example, Rt1_10 = 0 gives cos 0
                    ' and sin 1, so the shot appears 230 px below that centre. Rt1_10 = 112.5
                    ' gives 0 degrees, placing it 230 px to the right.
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + 2.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.3 * ch_Teki1_1_Rt1_3(Kazu0) + 27R + 35R + 35R + 230R * Math.Cos((90R - 0.8R * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180R)
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 46 - 31 - 67 + 76 + 88 + 230R * Math.Sin((90R - 0.8R * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180R)
                End If

            End If

            ' Each group of 18 slots forms a full ring in 20-degree steps (18 × 20 = 360). Atan2
            ' gives the angle from the player's centre (Px + 30, Py + 30) to the shot's centre (x
            ' + 5, y + 5), and adding π turns it toward the player. The first slot of a group
            ' therefore heads straight at the player. Slot 20 is offset 2 × 20 = 40 degrees from
            ' that line.
            If (Kazu1 >= 0 And Kazu1 <= 17) Then
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 0) * Math.PI / 180R + Math.PI + Math.Atan2(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) + 5R - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) + 5R - (ch_Jiki1_1_Px + 30))
            End If
            If (Kazu1 >= 18 And Kazu1 <= 35) Then
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 18) * Math.PI / 180R + Math.PI + Math.Atan2(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) + 5R - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) + 5R - (ch_Jiki1_1_Px + 30))
            End If
            If (Kazu1 >= 36 And Kazu1 <= 53) Then
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 36) * Math.PI / 180R + Math.PI + Math.Atan2(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) + 5R - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) + 5R - (ch_Jiki1_1_Px + 30))
            End If
            ' The top of this group comes from ch_Teki1_1_V_Val1_1_0_MAX rather than a fixed 71. A
            ' slot that falls in no range keeps its previous heading.
            If (Kazu1 >= 54 And Kazu1 <= ch_Teki1_1_V_Val1_1_0_MAX) Then
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 54) * Math.PI / 180R + Math.PI + Math.Atan2(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) + 5R - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) + 5R - (ch_Jiki1_1_Px + 30))
            End If
            If (Kazu1 >= 72 And Kazu1 <= 89) Then
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 72) * Math.PI / 180R + Math.PI + Math.Atan2(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) + 5R - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) + 5R - (ch_Jiki1_1_Px + 30))
            End If
            If (Kazu1 >= 90 And Kazu1 <= 107) Then
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 90) * Math.PI / 180R + Math.PI + Math.Atan2(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) + 5R - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) + 5R - (ch_Jiki1_1_Px + 30))
            End If

            ' Speed is 12 px per Move call along the heading. Move multiplies dx by cos and dy by
            ' sin, so equal values give straight-line travel.
            ch_Teki1_1_V18_108_En_R_Val0_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_V18_108_En_R_Val0_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_V18_108_En_R_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_R_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_R_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_R_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_R_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active last marks the slot live for Move and Draw, and blocks this slot from
            ' being refilled until Move parks it.
            ch_Teki1_1_V18_108_En_R_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Per-enemy fire timer, meant to be called repeatedly for enemy Kazu0. Each call advances that
    ''' enemy's counter, and specific counter values release one 18-shot group.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_R_Val0_0_0(Kazu0 As Int32)
        ' Only enemies 30-34 on background 6 and enemies 19-26 and 54 on background 7 fire this
        ' pattern. For any other enemy the counter is not touched.
        If (m_Back_No = 6 And (Kazu0 >= 30 And Kazu0 <= 34)) Or (m_Back_No = 7 And ((Kazu0 >= 19 And Kazu0 <= 26) Or (Kazu0 = 54))) Then
            ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) += 1

            ' The schedule fires groups at counts 10, 15, 30, 35, 50 and 55. Each count uses its
            ' own block of slots, so the six rings never share a slot within one cycle.
            If ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) = 10 Then
                For i1 As Int32 = 0 To 17
                    PutTeki1_1_V18_108_En_R_Val0_0_0(Kazu0, i1)
                Next
            End If
            If ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) = 15 Then
                For i1 As Int32 = 18 To 35
                    PutTeki1_1_V18_108_En_R_Val0_0_0(Kazu0, i1)
                Next
            End If
            If ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) = 30 Then
                For i1 As Int32 = 36 To 53
                    PutTeki1_1_V18_108_En_R_Val0_0_0(Kazu0, i1)
                Next
            End If
            If ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) = 35 Then
                ' This group's upper slot comes from ch_Teki1_1_V_Val1_1_0_MAX, matching the range
                ' test in Put.
                For i1 As Int32 = 54 To ch_Teki1_1_V_Val1_1_0_MAX
                    PutTeki1_1_V18_108_En_R_Val0_0_0(Kazu0, i1)
                Next
            End If
            If ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) = 50 Then
                For i1 As Int32 = 72 To 89
                    PutTeki1_1_V18_108_En_R_Val0_0_0(Kazu0, i1)
                Next
            End If
            If ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) = 55 Then
                For i1 As Int32 = 90 To 107
                    PutTeki1_1_V18_108_En_R_Val0_0_0(Kazu0, i1)
                Next
            End If

            ' Both branches reset the counter once it reaches 200, so the six-volley cycle repeats
            ' every 200 calls. Counts 56 to 199 produce no shots.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steps every active shot of every enemy once, parks shots that leave the play area, and
    ''' raises the player's hit flag. Draw relies on these positions and headings.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_R_Val0_0_0()
        For i As Int32 = 0 To 64
            For i1 As Int32 = 0 To 107
                If ch_Teki1_1_V18_108_En_R_Val0_0_0_active(i, i1) = 1 Then

                    ' Heading dr is in radians. A shot heading at π moves 12 px left per call, and
                    ' one at π/2 moves 12 px down, since screen y grows downward.
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, i1) += ch_Teki1_1_V18_108_En_R_Val0_0_0_dx(i, i1) * Math.Cos(ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(i, i1))
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, i1) += ch_Teki1_1_V18_108_En_R_Val0_0_0_dy(i, i1) * Math.Sin(ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(i, i1))

                    ' The play area spans x from WG - 60 to WG + B270 + 60 and y from -60 to B480
                    ' + 60. The 60 px margin lets a shot fully leave view before it is removed.
                    If ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, i1) <= -60 + WG Or ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, i1) >= B270 + 60 + WG Or ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, i1) <= -60R Or ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, i1) >= B480 + 60 Then
                        ' Parks the shot far to the right with zero speed and clears active, which
                        ' is the same idle state that InitTeki1_1_BW_V2_Val0_0_0 uses for its own
                        ' family. Put can then reuse this slot.
                        ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, i1) = B270 + 2550
                        ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, i1) = (B480 - 10) / 2R
                        ch_Teki1_1_V18_108_En_R_Val0_0_0_dx(i, i1) = 0
                        ch_Teki1_1_V18_108_En_R_Val0_0_0_dy(i, i1) = 0
                        ch_Teki1_1_V18_108_En_R_Val0_0_0_active(i, i1) = 0
                    End If

                    ' The hit test is only done while x is positive.
                    If ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, i1) > 0R Then
                        ' The test runs when the player is active or not already flagged as hit.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The shot's centre (x + 5, y + 5) must lie within x Px + 20 to Px +
                            ' 50 and y Py + 30 to Py + 70. For example, with Px = 100 and Py =
                            ' 200, a shot at (130, 250) has centre (135, 255) and counts as a hit.
                            ' The shot itself stays active after the hit.
                            If ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, i1) + 5R >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, i1) + 5R <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, i1) + 5R >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, i1) + 5R <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If

                    End If

                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Paints every active shot of the firing enemies onto CanvasWork, choosing a sprite by
    ''' background and enemy index.
    ''' </summary>
    Private Sub DrawTeki1_1_V18_108_En_R_Val0_0_0(ByVal CanvasWork As Bitmap)
        'CanvasWork: 描画対象Bitmap
        If m_Back_No = 6 Then
            For i As Int32 = 30 To 34
                For i1 As Int32 = 0 To 107
                    If ch_Teki1_1_V18_108_En_R_Val0_0_0_active(i, i1) = 1 Then
                        Dim df As New System.Drawing.Drawing2D.Matrix()
                        ' Sprites are drawn upright, so rotating by the heading in degrees minus
                        ' 90 lines their long axis up with the direction of travel. The pivot is
                        ' the shot's (x, y). For example, dr = π gives 180 - 90 = 90 degrees. The
                        ' angle is converted to a whole number of degrees.
                        df.RotateAt(CType(-90 + ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(i, i1) * 180R / Math.PI, Int32), _
                        New Point(CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, i1), Int32), CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, i1), Int32)))
                        ' A fresh Graphics is made per shot so that each one gets its own
                        ' transform. It and the matrix are disposed right after the draw, before
                        ' the next shot.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = df

                        If i >= 30 And i <= 33 Then
                            ' The destination rectangle is centred on (x, y) by subtracting half
                            ' the sprite size, 7 and 21 for a 14 × 42 image, so the rotation pivot
                            ' is the sprite's middle. The source rectangle takes the same size
                            ' from the image's top-left corner.
                            g.DrawImage(PicSt6_Sfs4_3_Val01.Image, _
                                                New Rectangle(New Point(CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, i1) - 7, Int32), _
                                                CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, i1) - 21, Int32)), New System.Drawing.Size(14, 42)), _
                                                New Rectangle(New Point(0, 0), New System.Drawing.Size(14, 42)), GraphicsUnit.Pixel)
                        End If
                        If i = 34 Then
                            g.DrawImage(PicSt6_Sfs5_3_Val02.Image, _
                                                New Rectangle(New Point(CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, i1) - 8, Int32), _
                                                CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, i1) - 21, Int32)), New System.Drawing.Size(16, 42)), _
                                                New Rectangle(New Point(0, 0), New System.Drawing.Size(16, 42)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        df.Dispose()

                    End If
                Next
            Next
        End If
        If m_Back_No = 7 Then
            For i As Int32 = 19 To 26
                For i1 As Int32 = 0 To 107
                    If ch_Teki1_1_V18_108_En_R_Val0_0_0_active(i, i1) = 1 Then
                        Dim df As New System.Drawing.Drawing2D.Matrix()
                        df.RotateAt(CType(-90 + ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(i, i1) * 180R / Math.PI, Int32), _
                        New Point(CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, i1), Int32), CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, i1), Int32)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = df

                        ' Enemies 19-21, 22-24, 25 and 26 each use a different sprite. The offsets
                        ' are always half of that sprite's width and height.
                        If i >= 19 And i <= 21 Then
                            g.DrawImage(PicSt7_Sfs4_0_Val01.Image, _
                                                New Rectangle(New Point(CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, i1) - 9, Int32), _
                                                CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, i1) - 21, Int32)), New System.Drawing.Size(18, 42)), _
                                                New Rectangle(New Point(0, 0), New System.Drawing.Size(18, 42)), GraphicsUnit.Pixel)
                        End If
                        If i >= 22 And i <= 24 Then
                            g.DrawImage(PicSt7_Sfs5_3_Val00.Image, _
                                                New Rectangle(New Point(CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, i1) - 10, Int32), _
                                                CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, i1) - 23, Int32)), New System.Drawing.Size(20, 46)), _
                                                New Rectangle(New Point(0, 0), New System.Drawing.Size(20, 46)), GraphicsUnit.Pixel)
                        End If
                        If i = 25 Then
                            g.DrawImage(PicSt7_Sfs6_4_Val02.Image, _
                                                New Rectangle(New Point(CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, i1) - 11, Int32), _
                                                CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, i1) - 25, Int32)), New System.Drawing.Size(22, 50)), _
                                                New Rectangle(New Point(0, 0), New System.Drawing.Size(22, 50)), GraphicsUnit.Pixel)
                        End If
                        If i = 26 Then
                            g.DrawImage(PicSt7_Sfs7_4_Val01.Image, _
                                                New Rectangle(New Point(CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, i1) - 7, Int32), _
                                                CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, i1) - 23, Int32)), New System.Drawing.Size(14, 46)), _
                                                New Rectangle(New Point(0, 0), New System.Drawing.Size(14, 46)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        df.Dispose()

                    End If
                Next
            Next

            ' Enemy 54 is drawn in its own loop with a 14 × 40 sprite centred the same way.
            For i As Int32 = 54 To 54
                For i1 As Int32 = 0 To 107
                    If ch_Teki1_1_V18_108_En_R_Val0_0_0_active(i, i1) = 1 Then
                        Dim df As New System.Drawing.Drawing2D.Matrix()
                        df.RotateAt(CType(-90 + ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(i, i1) * 180R / Math.PI, Int32), _
                        New Point(CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, i1), Int32), CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, i1), Int32)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = df

                        g.DrawImage(PicSt7_Fbs0_10_Val01.Image, _
                                            New Rectangle(New Point(CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, i1) - 7, Int32), _
                                            CType(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, i1) - 20, Int32)), New System.Drawing.Size(14, 40)), _
                                            New Rectangle(New Point(0, 0), New System.Drawing.Size(14, 40)), GraphicsUnit.Pixel)
                        g.Dispose()
                        df.Dispose()

                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Resets the separate shot family (65 enemies by 40 slots) to the idle state: parked at B270 +
    ''' 2550 and mid-height, with zero speed, heading, flags and counters, and inactive.
    ''' </summary>
    Private Sub InitTeki1_1_BW_V2_Val0_0_0()
        For i As Int32 = 0 To 64
            For i1 As Int32 = 0 To 39
                ch_Teki1_1_BW_V2_Val0_0_0_x(i, i1) = B270 + 2550
                ch_Teki1_1_BW_V2_Val0_0_0_y(i, i1) = (B480 - 10) / 2R
                ch_Teki1_1_BW_V2_Val0_0_0_dx(i, i1) = 0
                ch_Teki1_1_BW_V2_Val0_0_0_dy(i, i1) = 0
                ch_Teki1_1_BW_V2_Val0_0_0_dr(i, i1) = 0R
                ch_Teki1_1_BW_V2_Val0_0_0_drt(i, i1) = 0
                ch_Teki1_1_BW_V2_Val0_0_0_acnt(i, i1) = 0
                ch_Teki1_1_BW_V2_Val0_0_0_stf(i, i1) = 0
                ch_Teki1_1_BW_V2_Val0_0_0_bonbon(i, i1) = 0
                ch_Teki1_1_BW_V2_Val0_0_0_bonbon_cnt(i, i1) = 0
                ch_Teki1_1_BW_V2_Val0_0_0_active(i, i1) = 0
            Next
            ' Each enemy's fire counter for this family restarts at 0, so its schedule begins from
            ' the first count.
            ch_Teki1_1_BW_V2_Val0_0_0_cnt(i) = 0
        Next
    End Sub

End Class
