' Fires and animates enemy shots held in parallel arrays of 65 rows by 20 slots, as two families
' that work the same way. Each Set routine bumps a per-row counter, and the pattern routines
' launch a slot when that counter hits that slot's step. Each Move routine advances every active
' slot along its heading, frees slots that leave the play area and tests each shot against the
' player's hit box. Each Draw routine paints the active slots of the rows used by the current
' background number. Init routines return every slot, including a third family with 108 slots per
' row, to a parked, inactive state that launching and removal share. For the second family, a
' launched shot takes its start point and heading from its row's shooter.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Advances row Kazu0's launch counter once per call. Only on background 6 (rows 30–34) or
    ''' background 7 (rows 19–26 and 54) does it offer each of the 20 slots to
    ''' SetPtn5Teki1_1_Hou_R_V1_Val0_0_0.
    ''' </summary>
    Private Sub SetTeki1_1_Hou_R_V1_Val0_0_0(ByVal Kazu0 As Integer)


        ' The counter rises even when the row is not handled below, so rows outside the listed
        ' ranges keep counting without being wrapped here.
        ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 6 Then
            If Kazu0 >= 30 And Kazu0 <= 34 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Hou_R_V1_Val0_0_0(Kazu0, i)
                Next i
                ' Wrapping at 95 makes the row's sequence repeat. The check runs after the slot
                ' loop, so the pattern routine sees the value 95 once before the counter returns
                ' to 0.
                If ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        ' The two background numbers cannot both match, so at most one of these blocks runs per
        ' call.
        If m_Back_No = 7 Then
            ' Row 54 shares this counter-driven launching with rows 19–26 on background 7.
            If (Kazu0 >= 19 And Kazu0 <= 26) Or (Kazu0 = 54) Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Hou_R_V1_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub
    Private Sub MoveTeki1_1_Hou_R_V1_Val0_0_0()


        For i = 0 To 64
            For j = 0 To 19

                If ch_Teki1_1_Hou_R_V1_Val0_0_0_active(i, j) = 1 Then

                    ' Velocity is split by heading dr in radians. With dx = dy = 9 and dr = π/2, x
                    ' gains 9·cos(π/2) = 0 and y gains 9, so the shot moves straight down the
                    ' screen.
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) += ch_Teki1_1_Hou_R_V1_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(i, j))
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) += ch_Teki1_1_Hou_R_V1_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(i, j))

                    ' Margins of 130 horizontally (shifted by WG) and 60 vertically let a sprite
                    ' move fully out of view before its slot is freed.
                    If ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) <= -130 + WG Or ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) >= B270 + WG + 130 Or _
                       ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) >= B480 + 60 Then
                        ' Parks the slot at the same off-screen point Init uses and clears its
                        ' speed and active flag, so a later launch can reuse it.
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) = B270 + 2550
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) = (B480 - 10) / 2
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_active(i, j) = 0
                    End If

                    ' The hit test still runs for a slot parked earlier in this pass, and it uses
                    ' the parked coordinates, not the last on-screen position.
                    If ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) > 0 Then
                        ' The player can be hit while active or while BonBon is 0. A hit only sets
                        ' BonBon to 1 and leaves the response to code that reads that flag.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 30 wide and 40 tall, offset from the player's Px,Py.
                            ' A shot at Px+35, Py+50 hits; one at Px+51 does not.
                            If ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next j
        Next i


    End Sub
    ''' <summary>
    ''' Paints the active slots onto CanvasWork, choosing rows and sprite by background number. Rows
    ''' that Move advances but that are not listed here are never drawn.
    ''' </summary>
    Private Sub DrawTeki1_1_Hou_R_V1_Val0_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 6 Then
            For i = 30 To 34
                For j = 0 To 19
                    If ch_Teki1_1_Hou_R_V1_Val0_0_0_active(i, j) = 1 Then

                        Dim m As New System.Drawing.Drawing2D.Matrix
                        ' Rotation is in degrees about the shot's rounded centre. Subtracting 90
                        ' means heading π/2 (straight down) draws the image unrotated, and heading
                        ' π rotates it 90°.
                        m.RotateAt(
                           CInt(-90 + ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(i, j) * 180 / Math.PI),
                           New Point(CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j)),
                                     CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j))))
                        ' A new Graphics per slot carries that slot's own transform. Both it and
                        ' the matrix are disposed at the end of the same iteration.
                        Dim gh As Graphics = Graphics.FromImage(CanvasWork)
                        gh.Transform = m

                        If i >= 30 And i <= 33 Then
                            ' The destination is offset by half the sprite size (23 and 28 for
                            ' 46×56), which centres the image on x,y, the same point used for
                            ' rotation. The source rectangle takes the whole image at one pixel
                            ' per pixel.
                            gh.DrawImage(Me.PicSt6_Sfs4_8_Val00.Image,
                         New Rectangle(New Point(CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 23),
                                                 CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 28)), New System.Drawing.Size(46, 56)),
                                                 New Rectangle(New Point(0, 0), New Size(46, 56)), GraphicsUnit.Pixel)
                        End If

                        ' Row 34 on background 6 uses a different, square 54×54 image, centred by
                        ' subtracting 27 on both axes.
                        If i = 34 Then
                            gh.DrawImage(Me.PicSt6_Sfs5_8_Val00.Image,
                         New Rectangle(New Point(CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 27),
                                                 CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 27)), New System.Drawing.Size(54, 54)),
                                                 New Rectangle(New Point(0, 0), New Size(54, 54)), GraphicsUnit.Pixel)
                        End If
                        gh.Dispose()
                        m.Dispose()


                    End If
                Next j
            Next i
        End If

        ' Background 7 draws rows 19–26 and row 54, the same rows Set launches on that background.
        If m_Back_No = 7 Then


            For i = 19 To 26
                For j = 0 To 19
                    If ch_Teki1_1_Hou_R_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        m.RotateAt(
                          CInt(-90 + ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(i, j) * 180 / Math.PI),
                          New Point(CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j)),
                                    CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j))))
                        Dim gh As Graphics = Graphics.FromImage(CanvasWork)
                        gh.Transform = m


                        ' Rows 19–21 share one image and rows 22–24 another, while rows 25 and 26
                        ' each have their own. Every image is centred by subtracting half its
                        ' size.
                        If i >= 19 And i <= 21 Then
                            gh.DrawImage(Me.PicSt7_Sfs4_3_Val00.Image,
                         New Rectangle(New Point(CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 26),
                                                 CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 27)), New System.Drawing.Size(52, 54)),
                                                 New Rectangle(New Point(0, 0), New Size(52, 54)), GraphicsUnit.Pixel)
                        End If


                        If i >= 22 And i <= 24 Then
                            gh.DrawImage(Me.PicSt7_Sfs5_5_Val00.Image,
                         New Rectangle(New Point(CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 35),
                                                 CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 29)), New System.Drawing.Size(70, 58)),
                                                 New Rectangle(New Point(0, 0), New Size(70, 58)), GraphicsUnit.Pixel)
                        End If

                        If i = 25 Then
                            gh.DrawImage(Me.PicSt7_Sfs6_6_Val00.Image,
                         New Rectangle(New Point(CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 22),
                                                 CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 24)), New System.Drawing.Size(44, 48)),
                                                 New Rectangle(New Point(0, 0), New Size(44, 48)), GraphicsUnit.Pixel)
                        End If

                        If i = 26 Then
                            gh.DrawImage(Me.PicSt7_Sfs7_9_Val00.Image,
                         New Rectangle(New Point(CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 18),
                                                 CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 26)), New System.Drawing.Size(36, 52)),
                                                 New Rectangle(New Point(0, 0), New Size(36, 52)), GraphicsUnit.Pixel)
                        End If
                        gh.Dispose()
                        m.Dispose()


                    End If


                Next j


            Next i


            ' This single-row loop draws row 54 with its own 64×58 image, after rows 19–26.
            For i = 54 To 54
                For j = 0 To 19
                    If ch_Teki1_1_Hou_R_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        m.RotateAt(
                           CInt(-90 + ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(i, j) * 180 / Math.PI),
                           New Point(CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j)),
                                     CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j))))
                        Dim gh As Graphics = Graphics.FromImage(CanvasWork)
                        gh.Transform = m


                        gh.DrawImage(Me.PicSt7_Fbs0_12_Val00.Image,
                           New Rectangle(New Point(CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 32),
                                                   CInt(ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 29)), New System.Drawing.Size(64, 58)),
                                               New Rectangle(New Point(0, 0), New Size(64, 58)), GraphicsUnit.Pixel)
                        gh.Dispose()
                        m.Dispose()


                    End If
                Next j
            Next i
        End If


    End Sub
    ''' <summary>
    ''' Returns every slot of the second family, 65 rows by 20, to the parked state and zeroes each
    ''' row counter. Put only launches a slot whose active flag is 0.
    ''' </summary>
    Private Sub InitTeki1_1_Hou_R_V1_Val1_0_0()

        For i = 0 To 64
            For j = 0 To 19

                ' The parked x lies 2550 to the right of B270, and the parked y is centred on B480
                ' less 10.
                ch_Teki1_1_Hou_R_V1_Val1_0_0_x(i, j) = B270 + 2550
                ch_Teki1_1_Hou_R_V1_Val1_0_0_y(i, j) = (B480 - 10) / 2
                ch_Teki1_1_Hou_R_V1_Val1_0_0_dx(i, j) = 0
                ch_Teki1_1_Hou_R_V1_Val1_0_0_dy(i, j) = 0
                ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(i, j) = 0
                ch_Teki1_1_Hou_R_V1_Val1_0_0_drt(i, j) = 0
                ch_Teki1_1_Hou_R_V1_Val1_0_0_acnt(i, j) = 0
                ch_Teki1_1_Hou_R_V1_Val1_0_0_stf(i, j) = 0
                ch_Teki1_1_Hou_R_V1_Val1_0_0_bonbon(i, j) = 0
                ch_Teki1_1_Hou_R_V1_Val1_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_Hou_R_V1_Val1_0_0_active(i, j) = 0

            Next j
            ch_Teki1_1_Hou_R_V1_Val1_0_0_cnt(i) = 0
        Next i

    End Sub
    ''' <summary>
    ''' Launches slot Kazu1 of row Kazu0 only if it is idle, so a later counter match never restarts
    ''' a shot still in flight.
    ''' </summary>
    Private Sub PutTeki1_1_Hou_R_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_Hou_R_V1_Val1_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 7 Then

                ' Row 25's start point lies 98 pixels from a pivot, along the heading angle. The
                ' pivot comes from the shooter's Px,Py and its Rt1_2, Rt1_3 and Rt1_4 values. The
                ' constants add up to +75 in x, after rounding Px+60, and −127 in y.
                If Kazu0 = 25 Then
                    ' Example: with every Rt1 value 0 the angle is 90°, cos is 0 and sin is 1, so
                    ' x = CInt(Px+60)+75 and y = Py−127+98 = Py−29. Only the Px term is rounded;
                    ' the Rt terms keep their fractions.
                    ch_Teki1_1_Hou_R_V1_Val1_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) - 60 + 120) + _
                                                                  1.7 * ch_Teki1_1_Rt1_2(Kazu0) + _
                                                                  1.9 * ch_Teki1_1_Rt1_3(Kazu0) + _
                                                                  12.2 * ch_Teki1_1_Rt1_4(Kazu0) + _
                                                                  25 + _
                                                                  50 + _
                                                                  98 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ' Each unit of Rt1_4 moves the pivot 12.2 right and 10 up.
                    ch_Teki1_1_Hou_R_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180 - 117 + 124 + 50 + _
                                                                                            98 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    If 0 <= Kazu1 And Kazu1 <= 19 Then
                        ' The heading uses the same angle as the offset, so the shot leaves along
                        ' the line from pivot to start point. Each unit of Rt1_10 turns it 1.5°;
                        ' for example, Rt1_10 = 20 gives 120°.
                        ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If

                ' Row 26 uses radius 119 and a y constant of −83 instead of −127, with the same
                ' +75 in x. Its shot therefore starts further from the pivot and 44 pixels lower.
                If Kazu0 = 26 Then
                    ch_Teki1_1_Hou_R_V1_Val1_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) - 60 + 120) + _
                                                                  1.7 * ch_Teki1_1_Rt1_2(Kazu0) + _
                                                                  1.9 * ch_Teki1_1_Rt1_3(Kazu0) + _
                                                                  12.2 * ch_Teki1_1_Rt1_4(Kazu0) + _
                                                                  16 + _
                                                                  59 + _
                                                                  119 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_R_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180 - 117 + 124 + 94 + _
                                                                   119 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    If 0 <= Kazu1 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If

            ' Speed 9 on both axes is set for any launch. Outside background 7 or rows 25–26,
            ' position and heading keep whatever the slot already held, such as the parked values
            ' from Init or Move.
            ch_Teki1_1_Hou_R_V1_Val1_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Hou_R_V1_Val1_0_0_dy(Kazu0, Kazu1) = 9

            ch_Teki1_1_Hou_R_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0

            ch_Teki1_1_Hou_R_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ' stf, acnt, drt and the two bonbon fields are reset on each launch, though Move here
            ' does not read them.
            ch_Teki1_1_Hou_R_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1

            ch_Teki1_1_Hou_R_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_R_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0


            ' The slot is flagged active only after all its fields are set, so Move and Draw pick
            ' it up on their next pass.
            ch_Teki1_1_Hou_R_V1_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub
    ''' <summary>
    ''' Launches slot i when the row counter equals 4·i (written i + 3·i); for example, slot 3 fires
    ''' at count 12.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Hou_R_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_Hou_R_V1_Val1_0_0_cnt(Kazu0) = i + (3 * i) Then
            PutTeki1_1_Hou_R_V1_Val1_0_0(Kazu0, i)
        End If

    End Sub
    ''' <summary>
    ''' Launches slot i when the counter equals 5·i, so slots fire five counter steps apart: slot 1
    ''' at 5 and slot 19 at 95.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_Hou_R_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_Hou_R_V1_Val1_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Hou_R_V1_Val1_0_0(Kazu0, i)
        End If

    End Sub
    ''' <summary>
    ''' Only rows 25 and 26 on background 7 launch from this family. The counter is incremented
    ''' first, so the first call after a reset sees 1.
    ''' </summary>
    Private Sub SetTeki1_1_Hou_R_V1_Val1_0_0(ByVal Kazu0 As Integer)

        ch_Teki1_1_Hou_R_V1_Val1_0_0_cnt(Kazu0) += 1
        If m_Back_No = 7 Then

            If Kazu0 = 25 Or Kazu0 = 26 Then

                For i = 0 To 19


                    SetPtn5Teki1_1_Hou_R_V1_Val1_0_0(Kazu0, i)
                Next i
                ' After 95 the counter returns to 0 and the next call brings it to 1. The sequence
                ' thus repeats every 95 calls, though each slot launches again only once it has
                ' been freed.
                If ch_Teki1_1_Hou_R_V1_Val1_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Hou_R_V1_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Applies the same movement, off-screen removal and player hit test as the first family, using
    ''' the second family's arrays.
    ''' </summary>
    Private Sub MoveTeki1_1_Hou_R_V1_Val1_0_0()


        For i = 0 To 64
            For j = 0 To 19

                If ch_Teki1_1_Hou_R_V1_Val1_0_0_active(i, j) = 1 Then

                    ch_Teki1_1_Hou_R_V1_Val1_0_0_x(i, j) += ch_Teki1_1_Hou_R_V1_Val1_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(i, j))
                    ch_Teki1_1_Hou_R_V1_Val1_0_0_y(i, j) += ch_Teki1_1_Hou_R_V1_Val1_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(i, j))

                    If ch_Teki1_1_Hou_R_V1_Val1_0_0_x(i, j) <= -130 + WG Or ch_Teki1_1_Hou_R_V1_Val1_0_0_x(i, j) >= B270 + WG + 130 Or _
                       ch_Teki1_1_Hou_R_V1_Val1_0_0_y(i, j) <= -60 Or ch_Teki1_1_Hou_R_V1_Val1_0_0_y(i, j) >= B480 + 60 Then
                        ch_Teki1_1_Hou_R_V1_Val1_0_0_x(i, j) = B270 + 2550
                        ch_Teki1_1_Hou_R_V1_Val1_0_0_y(i, j) = (B480 - 10) / 2
                        ch_Teki1_1_Hou_R_V1_Val1_0_0_dx(i, j) = 0
                        ch_Teki1_1_Hou_R_V1_Val1_0_0_dy(i, j) = 0
                        ch_Teki1_1_Hou_R_V1_Val1_0_0_active(i, j) = 0
                    End If

                    If ch_Teki1_1_Hou_R_V1_Val1_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then

                            If ch_Teki1_1_Hou_R_V1_Val1_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Hou_R_V1_Val1_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then

                                If ch_Teki1_1_Hou_R_V1_Val1_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Hou_R_V1_Val1_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If

                            End If
                        End If
                    End If
                End If
            Next j
        Next i


    End Sub
    ''' <summary>
    ''' Draws only rows 25 and 26 on background 7, the rows Set and Put handle. Each row has its own
    ''' image, centred on the shot by subtracting half its size.
    ''' </summary>
    Private Sub DrawTeki1_1_Hou_R_V1_Val1_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 7 Then

            For i = 25 To 26

                For j = 0 To 19


                    If ch_Teki1_1_Hou_R_V1_Val1_0_0_active(i, j) = 1 Then
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        m.RotateAt(
                         CInt(-90 + ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(i, j) * 180 / Math.PI),
                         New Point(CInt(ch_Teki1_1_Hou_R_V1_Val1_0_0_x(i, j)),
                                   CInt(ch_Teki1_1_Hou_R_V1_Val1_0_0_y(i, j))))
                        Dim gh As Graphics = Graphics.FromImage(CanvasWork)
                        gh.Transform = m


                        If i = 25 Then
                            gh.DrawImage(Me.PicSt7_Sfs6_8_Val00.Image,
                         New Rectangle(New Point(CInt(ch_Teki1_1_Hou_R_V1_Val1_0_0_x(i, j) - 37),
                                                 CInt(ch_Teki1_1_Hou_R_V1_Val1_0_0_y(i, j) - 29)), New System.Drawing.Size(74, 58)),
                                                 New Rectangle(New Point(0, 0), New Size(74, 58)), GraphicsUnit.Pixel)
                        End If

                        If i = 26 Then
                            gh.DrawImage(Me.PicSt7_Sfs7_11_Val00.Image,
                         New Rectangle(New Point(CInt(ch_Teki1_1_Hou_R_V1_Val1_0_0_x(i, j) - 45),
                                                 CInt(ch_Teki1_1_Hou_R_V1_Val1_0_0_y(i, j) - 35)), New System.Drawing.Size(90, 70)),
                                                 New Rectangle(New Point(0, 0), New Size(90, 70)), GraphicsUnit.Pixel)
                        End If
                        gh.Dispose()
                        m.Dispose()


                    End If
                Next j
            Next i
        End If

    End Sub
    ''' <summary>
    ''' Resets the third family, whose rows hold 108 slots instead of 20, to the same parked,
    ''' inactive, zero-speed state.
    ''' </summary>
    Private Sub InitTeki1_1_V18_108_En_C_Val0_0_0()

        For i = 0 To 64
            For j = 0 To 107

                ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) = B270 + 2550
                ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) = (B480 - 10) / 2
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_active(i, j) = 0

            Next j
            ' The row counter is cleared once per row, after all of its slots.
            ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(i) = 0
        Next i

    End Sub

End Class
