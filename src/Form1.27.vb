' Advances, draws and spawns two families of enemy projectiles. Each family's state sits in
' parallel 2-D form arrays, with a firing-group index of 0–64 and a slot index (80 slots for R_V4,
' 100 for C_V5). Each move pass steps every active slot along its heading. A slot that leaves the
' play area is parked and freed, and one that lands inside the box around the player sets
' ch_Jiki1_1_BonBon. For C_V5, Init clears everything. Set then advances a per-group counter each
' call and, through SetPtn5, asks Put to fill five inactive slots as one fanned volley, with
' m_Back_No choosing which groups fire, where and which way.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Move_Draw"

    ''' <summary>
    ''' One pass over all 65×80 R_V4 slots, covering steering, movement, leaving the area and
    ''' hitting the player. It is meant to be called once per frame, so all speeds and turn rates
    ''' are per call.
    ''' </summary>
    Private Sub MoveTeki1_1_C_R_V4_Val0_0_0()
        Dim i0, i1 As Integer

        For i0 = 0 To 64
            For i1 = 0 To 79
                If ch_Teki1_1_C_R_V4_Val0_0_0_active(i0, i1) = 1 Then
                    ' Steering applies only in stage 7 and only to groups 19–21. Everything else
                    ' keeps the heading it was given and flies straight.
                    If m_Back_No = 7 Then
                        If i0 >= 19 And i0 <= 21 Then
                            ' Each block of 20 slots gets its own starting angle, 90, 82, 74 or 66
                            ' degrees, 8 degrees apart, with the same -0.4 turn arguments. The
                            ' four lanes therefore keep their spread as they curve.
                            If i1 >= 0 And i1 <= 19 Then Move_Ptn_No1_Teki1_1_C_R_V4_Val0_0_0(i0, i1, 90, -0.4, -0.4)
                            If i1 >= 20 And i1 <= 39 Then Move_Ptn_No1_Teki1_1_C_R_V4_Val0_0_0(i0, i1, 82, -0.4, -0.4)
                            If i1 >= 40 And i1 <= 59 Then Move_Ptn_No1_Teki1_1_C_R_V4_Val0_0_0(i0, i1, 74, -0.4, -0.4)
                            If i1 >= 60 And i1 <= 79 Then Move_Ptn_No1_Teki1_1_C_R_V4_Val0_0_0(i0, i1, 66, -0.4, -0.4)
                        End If
                    End If

                    ' Heading dr is in radians, and screen y grows downward. For example, with dr
                    ' = π/2 and dx = dy = 15, x gains 15·cos(π/2) = 0 and y gains 15, so the shot
                    ' moves 15 pixels down per call.
                    ch_Teki1_1_C_R_V4_Val0_0_0_x(i0, i1) += ch_Teki1_1_C_R_V4_Val0_0_0_dx(i0, i1) * Math.Cos(ch_Teki1_1_C_R_V4_Val0_0_0_dr(i0, i1))
                    ch_Teki1_1_C_R_V4_Val0_0_0_y(i0, i1) += ch_Teki1_1_C_R_V4_Val0_0_0_dy(i0, i1) * Math.Sin(ch_Teki1_1_C_R_V4_Val0_0_0_dr(i0, i1))

                    ' The bounds allow 130 pixels of slack horizontally and 60 vertically, with
                    ' the horizontal window shifted right by WG. Anything beyond them is retired.
                    If ch_Teki1_1_C_R_V4_Val0_0_0_x(i0, i1) <= -130 + WG Or
                        ch_Teki1_1_C_R_V4_Val0_0_0_x(i0, i1) >= B270 + WG + 130 Or
                        ch_Teki1_1_C_R_V4_Val0_0_0_y(i0, i1) <= -60 Or ch_Teki1_1_C_R_V4_Val0_0_0_y(i0, i1) >= B480 + 60 Then

                        ' Retiring parks the shot far to the right (B270 + 2550) at mid-height,
                        ' zeroes its speed and clears active. This is the same state the Init
                        ' routine writes, so the slot can be refilled later.
                        ch_Teki1_1_C_R_V4_Val0_0_0_x(i0, i1) = B270 + 2550
                        ch_Teki1_1_C_R_V4_Val0_0_0_y(i0, i1) = (B480 - 10) / 2
                        ch_Teki1_1_C_R_V4_Val0_0_0_dx(i0, i1) = 0
                        ch_Teki1_1_C_R_V4_Val0_0_0_dy(i0, i1) = 0
                        ch_Teki1_1_C_R_V4_Val0_0_0_active(i0, i1) = 0
                    End If

                    ' The hit test is skipped for shots at x ≤ 0. A shot retired just above was
                    ' moved to the parked x, which is positive, so it still goes through this test
                    ' at that position.
                    If ch_Teki1_1_C_R_V4_Val0_0_0_x(i0, i1) > 0 Then
                        ' The test runs while the player is active or not yet flagged. Once BonBon
                        ' is 1 and ch_Jiki1_1_Active is not 1, later shots no longer touch the
                        ' flag.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then

                            ' The hit box is 30 pixels wide and 40 tall, offset from the player's
                            ' origin. For Px = 100 and Py = 200, a shot hits when x is in 120..150
                            ' and y is in 230..270.
                            If ch_Teki1_1_C_R_V4_Val0_0_0_x(i0, i1) >= ch_Jiki1_1_Px + 20 And
                                                      ch_Teki1_1_C_R_V4_Val0_0_0_x(i0, i1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_R_V4_Val0_0_0_y(i0, i1) >= ch_Jiki1_1_Py + 30 And
                                                                           ch_Teki1_1_C_R_V4_Val0_0_0_y(i0, i1) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
            Next i1
        Next i0

    End Sub

    ''' <summary>
    ''' Draws R_V4 shots only in stage 7 and only for groups 19–21, the same groups the move pass
    ''' steers. Other groups and stages draw nothing here.
    ''' </summary>
    Private Sub DrawTeki1_1_C_R_V4_Val0_0_0(CanvasWork As Bitmap)
        Dim i0, i1 As Integer

        If m_Back_No = 7 Then
            For i0 = 19 To 21
                For i1 = 0 To 79
                    If ch_Teki1_1_C_R_V4_Val0_0_0_active(i0, i1) = 1 Then
                        ' A fresh matrix and Graphics are made for each shot, so one shot's
                        ' rotation never carries over to the next.
                        Dim sp As New System.Drawing.Drawing2D.Matrix
                        Dim g As Graphics

                        ' Rotates about the shot's own centre by the heading in degrees minus 90,
                        ' so the 16×40 image's long vertical axis follows the direction of travel.
                        ' At dr = π/2 (straight down) the angle is 0 and the image is drawn
                        ' unrotated. CInt rounds the angle to whole degrees.
                        sp.RotateAt(
                            CInt(-90 + ch_Teki1_1_C_R_V4_Val0_0_0_dr(i0, i1) * 180 / Math.PI),
                            New System.Drawing.Point(ch_Teki1_1_C_R_V4_Val0_0_0_x(i0, i1),
                                                    ch_Teki1_1_C_R_V4_Val0_0_0_y(i0, i1)))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = sp

                        If i0 >= 19 And i0 <= 21 Then
                            ' Copies the 16×40 pixel area at the image's top-left into a 16×40
                            ' rectangle centred on (x, y). The offsets are -8 and -20, half of
                            ' each side.
                            g.DrawImage(
                                PicSt7_Sfs4_1_Val00.Image,
                                New Rectangle(New Point(ch_Teki1_1_C_R_V4_Val0_0_0_x(i0, i1) - 8, ch_Teki1_1_C_R_V4_Val0_0_0_y(i0, i1) - 20),
                                              New Size(16, 40)),
                                New Rectangle(New Point(0, 0), New Size(16, 40)),
                                GraphicsUnit.Pixel)

                        End If

                        ' Both objects hold GDI+ resources and are released before the next shot
                        ' creates its own.
                        g.Dispose()
                        sp.Dispose()
                    End If
                Next i1
            Next i0
        End If
    End Sub

    ''' <summary>
    ''' Puts every C_V5 slot of all 65 groups into the parked, inactive state and zeroes each
    ''' group's volley counter. Put relies on active = 0 to accept a slot, and Set relies on the
    ''' counter starting from 0.
    ''' </summary>
    Private Sub InitTeki1_1_C_V5_Val0_0_0()
        Dim i0, i1 As Integer

        For i0 = 0 To 64
            For i1 = 0 To 99
                ch_Teki1_1_C_V5_Val0_0_0_x(i0, i1) = B270 + 2550
                ch_Teki1_1_C_V5_Val0_0_0_y(i0, i1) = (B480 - 10) / 2
                ch_Teki1_1_C_V5_Val0_0_0_dx(i0, i1) = 0
                ch_Teki1_1_C_V5_Val0_0_0_dy(i0, i1) = 0
                ch_Teki1_1_C_V5_Val0_0_0_dr(i0, i1) = 0.0
                ch_Teki1_1_C_V5_Val0_0_0_drt(i0, i1) = 0
                ch_Teki1_1_C_V5_Val0_0_0_acnt(i0, i1) = 0
                ch_Teki1_1_C_V5_Val0_0_0_stf(i0, i1) = 0
                ch_Teki1_1_C_V5_Val0_0_0_bonbon(i0, i1) = 0
                ch_Teki1_1_C_V5_Val0_0_0_bonbon_cnt(i0, i1) = 0
                ch_Teki1_1_C_V5_Val0_0_0_active(i0, i1) = 0
            Next i1
            ' The per-group counter is reset once per group, after all of that group's slots are
            ' cleared.
            ch_Teki1_1_C_V5_Val0_0_0_cnt(i0) = 0
        Next i0

    End Sub

    ''' <summary>
    ''' Fills one C_V5 slot, but only if it is inactive. A slot still in flight is left untouched,
    ''' so a volley can come out with fewer than five shots.
    ''' </summary>
    Private Sub PutTeki1_1_C_V5_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)
        If ch_Teki1_1_C_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 2 Then
                If Kazu0 = 54 Then
                    If Kazu1 >= 0 And Kazu1 <= 99 Then
                        ' Stage 2, group 54: the shot starts 150 pixels from the group's point (Px
                        ' + 15, Py + 15) at angle 180 + Mr1_1 degrees. With Mr1_1 = 10 the angle
                        ' is 190°, giving Px + 15 − 147.7 and Py + 15 − 26.0.
                        ch_Teki1_1_C_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 150 * Math.Cos((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 150 * Math.Sin((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                    ' The five blocks of 20 slots get headings at the spawn angle, +8, −8, +16 and
                    ' −16 degrees. Together they make a five-way fan 32 degrees wide centred on
                    ' that angle.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (188 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (172 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 60 And Kazu1 <= 79 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (196 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 80 And Kazu1 <= 99 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (164 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                End If
            End If

            If m_Back_No = 3 Then
                If Kazu0 = 40 Or Kazu0 = 41 Then
                    If Kazu1 >= 0 And Kazu1 <= 99 Then
                        ' Stage 3: groups 40 and 41 spawn 206 pixels out and group 54 spawns 132
                        ' pixels out, both at angle 0 + Mr1_1. These fire the opposite way to
                        ' stage 2, with the same 8-degree fan.
                        ch_Teki1_1_C_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 206 * Math.Cos((0 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 206 * Math.Sin((0 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (0 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (-8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 60 And Kazu1 <= 79 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (16 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 80 And Kazu1 <= 99 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (-16 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                End If
                If Kazu0 = 54 Then
                    If Kazu1 >= 0 And Kazu1 <= 99 Then
                        ch_Teki1_1_C_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 132 * Math.Cos((0 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 132 * Math.Sin((0 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (0 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (-8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 60 And Kazu1 <= 79 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (16 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 80 And Kazu1 <= 99 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (-16 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                End If
            End If

            If m_Back_No = 4 Then
                If Kazu0 = 40 Or Kazu0 = 41 Then
                    If Kazu1 >= 0 And Kazu1 <= 99 Then
                        ' Stage 4: groups 40 and 41 spawn 102 pixels out and group 54 spawns 180
                        ' pixels out, at 180 + Mr1_1 with the same fan offsets as stage 2.
                        ch_Teki1_1_C_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 102 * Math.Cos((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 102 * Math.Sin((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (188 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (172 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 60 And Kazu1 <= 79 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (196 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 80 And Kazu1 <= 99 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (164 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                End If

                If Kazu0 = 54 Then
                    If Kazu1 >= 0 And Kazu1 <= 99 Then
                        ch_Teki1_1_C_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 180 * Math.Cos((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 180 * Math.Sin((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (188 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (172 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 60 And Kazu1 <= 79 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (196 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 80 And Kazu1 <= 99 Then ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = (164 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                End If
            End If

            ' Every filled slot moves 15 pixels per call along its heading. For stage and group
            ' combinations not listed above, position and heading are left as they were.
            If Kazu1 >= 0 And Kazu1 <= 99 Then
                ch_Teki1_1_C_V5_Val0_0_0_dx(Kazu0, Kazu1) = 15
                ch_Teki1_1_C_V5_Val0_0_0_dy(Kazu0, Kazu1) = 15
            End If
            ch_Teki1_1_C_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ' stf is set to 1 and the drt, acnt and bonbon counters start from 0 for each new
            ' shot.
            ch_Teki1_1_C_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ' Active is set last. It marks the slot as taken for Put and as live for the move
            ' pass.
            ch_Teki1_1_C_V5_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Fires volley i when the group counter equals 5·i. The volley fills slot i in each of the
    ''' five 20-slot fan lanes, so at counter 25 (i = 5) it fills slots 5, 25, 45, 65 and 85.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_V5_Val0_0_0(Kazu0 As Integer, i As Integer)
        If ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, 80 + i)
        End If
    End Sub

    ''' <summary>
    ''' Same five-lane volley as the 5-step version, but it fires when the counter equals 3·i, so
    ''' volleys come every 3 calls instead of every 5.
    ''' </summary>
    Private Sub SetPtn3Teki1_1_C_V5_Val0_0_0(Kazu0 As Integer, i As Integer)
        If ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) = 3 * i Then
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, 80 + i)
        End If
    End Sub

    ''' <summary>
    ''' Drives C_V5 firing for one group and is meant to be called once per frame for that group.
    ''' Only group 54 fires in stage 2, groups 40, 41 and 54 fire in stages 3 and 4, and all other
    ''' cases only advance the counter.
    ''' </summary>
    Private Sub SetTeki1_1_C_V5_Val0_0_0(Kazu0 As Integer)
        Dim i0 As Integer

        ' The counter is incremented before the checks, so the first call after Init tests against
        ' 1.
        ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) += 1

        If m_Back_No = 2 Then
            If Kazu0 = 54 Then
                ' Trying all 20 lane indices each call means at most one matches the counter, 5·i.
                ' One five-shot volley is therefore attempted every fifth call.
                For i0 = 0 To 19
                    SetPtn5Teki1_1_C_V5_Val0_0_0(Kazu0, i0)
                Next i0
                ' At 95 the check for i = 19 has just fired. The counter then drops to 0, which
                ' gives a 95-call cycle.
                If ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

        If m_Back_No = 3 Then
            If Kazu0 = 40 Or Kazu0 = 41 Or Kazu0 = 54 Then
                For i0 = 0 To 19
                    SetPtn5Teki1_1_C_V5_Val0_0_0(Kazu0, i0)
                Next i0
                If ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

        If m_Back_No = 4 Then
            If Kazu0 = 40 Or Kazu0 = 41 Or Kazu0 = 54 Then
                For i0 = 0 To 19
                    SetPtn5Teki1_1_C_V5_Val0_0_0(Kazu0, i0)
                Next i0
                If ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets a fixed heading in degrees, converted to radians, with no timer.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_V5_n1_Val0_0_0(ie0 As Integer, ie1 As Integer, KakuDo0 As Integer)
        ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
    End Sub

    ''' <summary>
    ''' Runs a three-phase turn driven by the per-slot counter drt. On ticks 1–11 the heading is
    ''' held at KakuDo0. On ticks 12–74 it turns by KakuDo1 degrees per call, and on ticks 75–400 by
    ''' KakuDo2 per call.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0(ie0 As Integer, ie1 As Integer, KakuDo0 As Integer, KakuDo1 As Double, KakuDo2 As Double)
        ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) <= 11 Then ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        ' This phase lasts 63 ticks, so with KakuDo1 = −0.4 it turns −25.2 degrees in total. A
        ' negative value turns upward on screen, because y grows downward.
        If ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) <= 74 Then ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        If ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        ' Once drt passes 400 it goes back to 0. The next call makes it 1 again and snaps the
        ' heading back to KakuDo0.
        If ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) = 0
    End Sub

    ''' <summary>
    ''' Per-frame pass over all 65×100 C_V5 slots. These shots have no steering here and keep the
    ''' heading Put gave them.
    ''' </summary>
    Private Sub MoveTeki1_1_C_V5_Val0_0_0()
        Dim i0, i1 As Integer

        For i0 = 0 To 64
            For i1 = 0 To 99
                If ch_Teki1_1_C_V5_Val0_0_0_active(i0, i1) = 1 Then
                    ' Same straight-line step as for R_V4: speed 15 along dr gives up to 15 pixels
                    ' per call on each axis.
                    ch_Teki1_1_C_V5_Val0_0_0_x(i0, i1) += ch_Teki1_1_C_V5_Val0_0_0_dx(i0, i1) * Math.Cos(ch_Teki1_1_C_V5_Val0_0_0_dr(i0, i1))
                    ch_Teki1_1_C_V5_Val0_0_0_y(i0, i1) += ch_Teki1_1_C_V5_Val0_0_0_dy(i0, i1) * Math.Sin(ch_Teki1_1_C_V5_Val0_0_0_dr(i0, i1))

                    ' The right edge here is B270 + 2·WG + 130 and the left edge is fixed at −130.
                    ' The play window is therefore wider than R_V4's, which shifts both edges by
                    ' WG.
                    If ch_Teki1_1_C_V5_Val0_0_0_x(i0, i1) <= -130 Or
                        ch_Teki1_1_C_V5_Val0_0_0_x(i0, i1) >= B270 + WG * 2 + 130 Or
                        ch_Teki1_1_C_V5_Val0_0_0_y(i0, i1) <= -60 Or ch_Teki1_1_C_V5_Val0_0_0_y(i0, i1) >= B480 + 60 Then

                        ch_Teki1_1_C_V5_Val0_0_0_x(i0, i1) = B270 + 2550
                        ch_Teki1_1_C_V5_Val0_0_0_y(i0, i1) = (B480 - 10) / 2
                        ch_Teki1_1_C_V5_Val0_0_0_dx(i0, i1) = 0
                        ch_Teki1_1_C_V5_Val0_0_0_dy(i0, i1) = 0
                        ch_Teki1_1_C_V5_Val0_0_0_active(i0, i1) = 0
                    End If

                    ' Same 30×40 hit box and BonBon rule as the R_V4 pass, so both families flag
                    ' the player the same way.
                    If ch_Teki1_1_C_V5_Val0_0_0_x(i0, i1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then

                            If ch_Teki1_1_C_V5_Val0_0_0_x(i0, i1) >= ch_Jiki1_1_Px + 20 And
                                                      ch_Teki1_1_C_V5_Val0_0_0_x(i0, i1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_V5_Val0_0_0_y(i0, i1) >= ch_Jiki1_1_Py + 30 And
                                                                           ch_Teki1_1_C_V5_Val0_0_0_y(i0, i1) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
            Next i1
        Next i0
    End Sub

#End Region

End Class
