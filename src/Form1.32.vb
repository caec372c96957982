' Fires, moves and draws fans of rotating sprites launched from fixed indices of the ch_Teki1_1
' arrays when m_Back_No is 6 or 7. Each fan kind keeps its slots in parallel two-dimensional
' arrays indexed by (tk, mk), with one tick counter per tk. Init parks every slot off-screen and
' clears the counters. Set advances a counter and, on every fifth tick, calls Put for one slot in
' each group of 20, which places the slot from the source's position and rotation fields and gives
' it a heading. Move steps active slots along their headings, parks those that leave the bounds
' and can set ch_Jiki1_1_BonBon, while Draw renders active slots turned to their heading.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Draws every active L_V5 slot of source 34 (m_Back_No 6) or source 54 (m_Back_No 7) onto
    ''' CanvasWork, each rotated about its own stored position so the sprite lines up with its
    ''' direction of travel.
    ''' </summary>
    Private Sub DrawTeki1_1_Arm_L_V5_Val0_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 6 Then
            '6面のとき
            For tk = 34 To 34
                For mk = 0 To 99
                    If ch_Teki1_1_Arm_L_V5_Val0_0_0_active(tk, mk) = 1 Then
                        '回転の中心位置
                        Dim rsx As Integer = ch_Teki1_1_Arm_L_V5_Val0_0_0_x(tk, mk)
                        Dim rsy As Integer = ch_Teki1_1_Arm_L_V5_Val0_0_0_y(tk, mk)

                        ' Converts the heading from radians to degrees and subtracts 90, so a slot
                        ' heading at 90 degrees is drawn unrotated and one heading at 100 degrees
                        ' is turned 10 degrees. CInt rounds to whole degrees, so the drawn angle
                        ' can be up to half a degree off the travel angle.
                        Dim ag As Integer = CInt(-90 + ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(tk, mk) * 180 / Math.PI)

                        ' A new Matrix and Graphics are made for each slot and disposed right
                        ' after its sprite is drawn, so one slot's rotation never carries over to
                        ' the next slot or to other drawing on CanvasWork.
                        Dim mt As New System.Drawing.Drawing2D.Matrix()
                        '回転の中心位置を指定
                        mt.RotateAt(ag, New Point(rsx, rsy))
                        ' Under Option Strict Off, rsx and rsy above take the stored coordinates
                        ' through implicit Integer conversion, so the pivot is the rounded
                        ' position.
                        Dim canvasG As Graphics = Graphics.FromImage(CanvasWork)
                        'appliy the Rotation to the canvas
                        canvasG.Transform = mt
                        '一部を描画
                        canvasG.DrawImage(PicSt6_Sfs5_3_Val01.Image,
                        New Rectangle(New Point(CInt(ch_Teki1_1_Arm_L_V5_Val0_0_0_x(tk, mk) - 8),
                        CInt(ch_Teki1_1_Arm_L_V5_Val0_0_0_y(tk, mk) - 24)), New Size(16, 48)),
                        New Rectangle(New Point(0, 0), New Size(16, 48)),
                        GraphicsUnit.Pixel)
                        canvasG.Dispose()
                        mt.Dispose()

                    End If
                Next
            Next

        End If

        ' The m_Back_No 7 branch repeats the same steps with a 14x40 region of a different image.
        ' The destination is offset by half that size (7, 20), so the sprite is centred on the
        ' slot's point, just as the 16x48 sprite is offset by (8, 24) above.
        If m_Back_No = 7 Then
            '7面のとき
            For tk = 54 To 54
                For mk = 0 To 99
                    If ch_Teki1_1_Arm_L_V5_Val0_0_0_active(tk, mk) = 1 Then
                        '回転の中心位置
                        Dim rsx As Integer = ch_Teki1_1_Arm_L_V5_Val0_0_0_x(tk, mk)
                        Dim rsy As Integer = ch_Teki1_1_Arm_L_V5_Val0_0_0_y(tk, mk)

                        Dim ag As Integer = CInt(-90 + ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(tk, mk) * 180 / Math.PI)

                        Dim mt As New System.Drawing.Drawing2D.Matrix()
                        '回転の中心位置を指定
                        mt.RotateAt(ag, New Point(rsx, rsy))
                        Dim canvasG As Graphics = Graphics.FromImage(CanvasWork)
                        'appliy the Rotation to the canvas
                        canvasG.Transform = mt
                        '一部を描画
                        canvasG.DrawImage(PicSt7_Fbs0_10_Val00.Image,
                        New Rectangle(New Point(CInt(ch_Teki1_1_Arm_L_V5_Val0_0_0_x(tk, mk) - 7),
                        CInt(ch_Teki1_1_Arm_L_V5_Val0_0_0_y(tk, mk) - 20)), New Size(14, 40)),
                        New Rectangle(New Point(0, 0), New Size(14, 40)),
                        GraphicsUnit.Pixel)
                        canvasG.Dispose()
                        mt.Dispose()
                    End If
                Next

            Next

        End If

    End Sub


    ''' <summary>
    ''' Resets all 65 x 100 R_V5 slots to the parked, inactive state and zeroes each per-tk tick
    ''' counter. It must run before Set so that Put finds slots free and counters start at zero.
    ''' </summary>
    Private Sub InitTeki1_1_Arm_R_V5_Val0_0_0()

        For tk = 0 To 64
            For mk = 0 To 99
                ' The parking point is the same one Move uses when a slot leaves the bounds, so a
                ' parked slot always sits at B270 + 2550, (B480 - 10) / 2.
                ch_Teki1_1_Arm_R_V5_Val0_0_0_x(tk, mk) = B270 + 2550
                ch_Teki1_1_Arm_R_V5_Val0_0_0_y(tk, mk) = (B480 - 10) / 2
                ch_Teki1_1_Arm_R_V5_Val0_0_0_dx(tk, mk) = 0
                ch_Teki1_1_Arm_R_V5_Val0_0_0_dy(tk, mk) = 0
                ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(tk, mk) = 0
                ch_Teki1_1_Arm_R_V5_Val0_0_0_drt(tk, mk) = 0
                ch_Teki1_1_Arm_R_V5_Val0_0_0_acnt(tk, mk) = 0
                ch_Teki1_1_Arm_R_V5_Val0_0_0_stf(tk, mk) = 0
                ch_Teki1_1_Arm_R_V5_Val0_0_0_bonbon(tk, mk) = 0
                ch_Teki1_1_Arm_R_V5_Val0_0_0_bonbon_cnt(tk, mk) = 0
                ch_Teki1_1_Arm_R_V5_Val0_0_0_active(tk, mk) = 0

            Next
            ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(tk) = 0
        Next
    End Sub

    ''' <summary>
    ''' Launches slot (Kazu0, Kazu1) only if it is inactive, so a volley never overwrites a slot
    ''' still in flight. The slot is filled only when Move has parked it again.
    ''' </summary>
    Private Sub PutTeki1_1_Arm_R_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_Arm_R_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 6 Then
                '6面のとき
                If Kazu0 = 34 Then
                    ' The constants reduce to x = Px + 100 + 3 * Rt1_2 and y = Py + 327 for the
                    ' source's current Px, Py and Rt1_2.
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 70 + 85 + 3 * ch_Teki1_1_Rt1_2(Kazu0) + 85
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 100 + 19 + 460
                    ' The 100 slots form five groups of 20, and each group gets its own base
                    ' heading (90, 100, 80, 110, 70 degrees) plus 1.4 times Rt1_10. For example,
                    ' Rt1_10 = 10 gives group 0 a heading of 104 degrees and group 3 a heading of
                    ' 124 degrees. The groups fan out 10 degrees apart around 90.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (100 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (80 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 60 And Kazu1 <= 79 Then
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (110 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 80 And Kazu1 <= 99 Then
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (70 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If

            If m_Back_No = 7 Then
                '7面のとき
                If Kazu0 = 54 Then
                    ' The constants sum to x = Px + 112 + 2.9 * Rt1_2 + 3.3 * Rt1_3 and y = Py +
                    ' 20, and the launch point lies 230 units from there along theta = 90 - 0.8 *
                    ' Rt1_10. With Rt1_10 = 0, cos is 0 and sin is 1, so the slot starts 230 units
                    ' straight below that point, at y = Py + 250.
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + 2.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.3 * ch_Teki1_1_Rt1_3(Kazu0) + 27 + 35 + 35 + 230 * Math.Cos((90 - 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 46 - 31 - 67 + 76 + 88 + 230 * Math.Sin((90 - 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ' Group 0's heading uses the same theta as the launch offset, so group 0 keeps
                    ' moving straight away from the pivot. The other groups spread 10 and 20
                    ' degrees to either side and turn the opposite way from the m_Back_No 6 fan as
                    ' Rt1_10 grows.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (100 - 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (80 - 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 60 And Kazu1 <= 79 Then
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (110 - 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 80 And Kazu1 <= 99 Then
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (70 - 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If

            ' These settings and the activation run whenever the slot was inactive, even if
            ' neither m_Back_No branch matched Kazu0. In that case x, y and dr keep whatever they
            ' held, such as the parked values and the zero heading from Init.
            ch_Teki1_1_Arm_R_V5_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ' Equal dx and dy of 9 make Move advance 9 units per call along the heading, because
            ' Move scales dx by cos and dy by sin.
            ch_Teki1_1_Arm_R_V5_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Arm_R_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_R_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_R_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Arm_R_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_R_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The active flag is set last, after every field is filled, so Move and Draw pick the
            ' slot up on their next pass.
            ch_Teki1_1_Arm_R_V5_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub


    ''' <summary>
    ''' Fires a single slot i when the tick counter equals 4 * i, written as i + 3 * i. For example,
    ''' i = 5 fires at tick 20, so successive slots follow four ticks apart.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Arm_R_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_Arm_R_V5_Val0_0_0(Kazu0, i)
        End If

    End Sub

    ''' <summary>
    ''' Fires one slot from each of the five heading groups when the counter equals 5 * i. For
    ''' example, i = 3 at tick 15 launches slots 3, 23, 43, 63 and 83 together as a five-way fan.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_Arm_R_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Arm_R_V5_Val0_0_0(Kazu0, i)
            PutTeki1_1_Arm_R_V5_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_Arm_R_V5_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_Arm_R_V5_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_Arm_R_V5_Val0_0_0(Kazu0, 80 + i)

        End If

    End Sub


    ''' <summary>
    ''' Advances the tick counter for source Kazu0 and tests all 20 volley indices against it. The
    ''' caller must invoke it once per tick for each source it wants firing, before Move and Draw.
    ''' </summary>
    Private Sub SetTeki1_1_Arm_R_V5_Val0_0_0(ByVal Kazu0 As Integer)

        ' The counter is incremented before the loop, so the loop sees values from 1 upward. It
        ' therefore fires at ticks 5, 10 and so on up to 95, which is i = 1 to 19.
        ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(Kazu0) += 1

        If m_Back_No = 6 Then
            '6面のとき
            If Kazu0 >= 30 And Kazu0 <= 34 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_R_V5_Val0_0_0(Kazu0, i)
                Next
                ' When the counter reaches 95, the i = 19 volley has already fired in the loop
                ' above. The counter is then reset to 0, so the next call sees 1 and each cycle
                ' lasts 95 calls with 19 volleys.
                If Not ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(Kazu0) < 5 * 19 Then
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        If m_Back_No = 7 Then
            '7面のとき
            If Kazu0 = 54 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_R_V5_Val0_0_0(Kazu0, i)
                Next
                If Not ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(Kazu0) < 5 * 19 Then
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Steps every active R_V5 slot of all 65 sources once per call, retires slots that leave the
    ''' play area and then tests each slot's point against a box around ch_Jiki1_1_Px,
    ''' ch_Jiki1_1_Py.
    ''' </summary>
    Private Sub MoveTeki1_1_Arm_R_V5_Val0_0_0()

        For tk = 0 To 64
            For mk = 0 To 99
                If ch_Teki1_1_Arm_R_V5_Val0_0_0_active(tk, mk) = 1 Then
                    ' Moves along the heading dr in radians, so 90 degrees moves +9 in y per call
                    ' and 100 degrees moves about -1.56 in x and +8.86 in y.
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_x(tk, mk) += ch_Teki1_1_Arm_R_V5_Val0_0_0_dx(tk, mk) * Math.Cos(ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(tk, mk))
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_y(tk, mk) += ch_Teki1_1_Arm_R_V5_Val0_0_0_dy(tk, mk) * Math.Sin(ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(tk, mk))

                    ' The horizontal bounds shift with WG and extend 130 past each side, while the
                    ' vertical bounds extend 60 beyond 0 and B480. Crossing any of them parks the
                    ' slot at the Init position and frees it for Put.
                    If ch_Teki1_1_Arm_R_V5_Val0_0_0_x(tk, mk) <= -130 + WG Or ch_Teki1_1_Arm_R_V5_Val0_0_0_x(tk, mk) >= B270 + WG + 130 _
                        Or ch_Teki1_1_Arm_R_V5_Val0_0_0_y(tk, mk) <= -60 Or ch_Teki1_1_Arm_R_V5_Val0_0_0_y(tk, mk) >= B480 + 60 Then
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_x(tk, mk) = B270 + 2550
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_y(tk, mk) = (B480 - 10) / 2
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_dx(tk, mk) = 0
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_dy(tk, mk) = 0
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_active(tk, mk) = 0
                    End If

                    ' The hit test still runs in the same pass after a slot was just parked, using
                    ' the parked coordinates.
                    If ch_Teki1_1_Arm_R_V5_Val0_0_0_x(tk, mk) > 0 Then
                        '自機が0ボンバー
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box spans 30 units in x (Px + 20 to Px + 50) and 40 units in
                            ' y (Py + 30 to Py + 70), inclusive. The flag is only set to 1 here,
                            ' never cleared.
                            If ch_Teki1_1_Arm_R_V5_Val0_0_0_x(tk, mk) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Arm_R_V5_Val0_0_0_x(tk, mk) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Arm_R_V5_Val0_0_0_y(tk, mk) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Arm_R_V5_Val0_0_0_y(tk, mk) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Renders R_V5 slots exactly as the L_V5 drawing does, with the same sources, images, sizes
    ''' and heading-to-angle rule, but reads the R_V5 arrays.
    ''' </summary>
    Private Sub DrawTeki1_1_Arm_R_V5_Val0_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 6 Then
            '6面のとき
            For tk = 34 To 34
                For mk = 0 To 99
                    If ch_Teki1_1_Arm_R_V5_Val0_0_0_active(tk, mk) = 1 Then
                        '回転の中心位置
                        Dim rsx As Integer = ch_Teki1_1_Arm_R_V5_Val0_0_0_x(tk, mk)
                        Dim rsy As Integer = ch_Teki1_1_Arm_R_V5_Val0_0_0_y(tk, mk)

                        Dim ag As Integer = CInt(-90 + ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(tk, mk) * 180 / Math.PI)

                        Dim mt As New System.Drawing.Drawing2D.Matrix()
                        '回転の中心位置を指定
                        mt.RotateAt(ag, New Point(rsx, rsy))
                        Dim canvasG As Graphics = Graphics.FromImage(CanvasWork)
                        'appliy the Rotation to the canvas
                        canvasG.Transform = mt
                        '一部を描画
                        canvasG.DrawImage(PicSt6_Sfs5_3_Val01.Image,
                        New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_x(tk, mk) - 8),
                        CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_y(tk, mk) - 24)), New Size(16, 48)),
                        New Rectangle(New Point(0, 0), New Size(16, 48)),
                        GraphicsUnit.Pixel)
                        canvasG.Dispose()
                        mt.Dispose()

                    End If
                Next
            Next

        End If

        If m_Back_No = 7 Then
            '7面のとき
            For tk = 54 To 54
                For mk = 0 To 99
                    If ch_Teki1_1_Arm_R_V5_Val0_0_0_active(tk, mk) = 1 Then
                        '回転の中心位置
                        Dim rsx As Integer = ch_Teki1_1_Arm_R_V5_Val0_0_0_x(tk, mk)
                        Dim rsy As Integer = ch_Teki1_1_Arm_R_V5_Val0_0_0_y(tk, mk)

                        Dim ag As Integer = CInt(-90 + ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(tk, mk) * 180 / Math.PI)

                        Dim mt As New System.Drawing.Drawing2D.Matrix()
                        '回転の中心位置を指定
                        mt.RotateAt(ag, New Point(rsx, rsy))
                        Dim canvasG As Graphics = Graphics.FromImage(CanvasWork)
                        'appliy the Rotation to the canvas
                        canvasG.Transform = mt
                        '一部を描画
                        canvasG.DrawImage(PicSt7_Fbs0_10_Val00.Image,
                        New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_x(tk, mk) - 7),
                        CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_y(tk, mk) - 20)), New Size(14, 40)),
                        New Rectangle(New Point(0, 0), New Size(14, 40)),
                        GraphicsUnit.Pixel)
                        canvasG.Dispose()
                        mt.Dispose()
                    End If
                Next

            Next

        End If

    End Sub


    ''' <summary>
    ''' Resets all 65 x 140 L_V7 slots to the same parked, inactive state used elsewhere and zeroes
    ''' each per-tk counter. The second dimension is 140 here because this fan has seven groups of
    ''' 20.
    ''' </summary>
    Private Sub InitTeki1_1_Arm_L_V7_Val0_0_0()

        For tk = 0 To 64
            For mk = 0 To 139
                ch_Teki1_1_Arm_L_V7_Val0_0_0_x(tk, mk) = B270 + 2550
                ch_Teki1_1_Arm_L_V7_Val0_0_0_y(tk, mk) = (B480 - 10) / 2
                ch_Teki1_1_Arm_L_V7_Val0_0_0_dx(tk, mk) = 0
                ch_Teki1_1_Arm_L_V7_Val0_0_0_dy(tk, mk) = 0
                ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(tk, mk) = 0
                ch_Teki1_1_Arm_L_V7_Val0_0_0_drt(tk, mk) = 0
                ch_Teki1_1_Arm_L_V7_Val0_0_0_acnt(tk, mk) = 0
                ch_Teki1_1_Arm_L_V7_Val0_0_0_stf(tk, mk) = 0
                ch_Teki1_1_Arm_L_V7_Val0_0_0_bonbon(tk, mk) = 0
                ch_Teki1_1_Arm_L_V7_Val0_0_0_bonbon_cnt(tk, mk) = 0
                ch_Teki1_1_Arm_L_V7_Val0_0_0_active(tk, mk) = 0

            Next
            ch_Teki1_1_Arm_L_V7_Val0_0_0_cnt(tk) = 0
        Next
    End Sub

    ''' <summary>
    ''' Launches an inactive L_V7 slot, using the same guard and launch settings as the R_V5 version
    ''' but with seven heading groups.
    ''' </summary>
    Private Sub PutTeki1_1_Arm_L_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_Arm_L_V7_Val0_0_0_active(Kazu0, Kazu1) = 0 Then


            If m_Back_No = 6 Then
                '6面のとき
                If Kazu0 >= 30 And Kazu0 <= 33 Then
                    ' The constants reduce to x = Px - 15 - 0.5 * Rt1_2 - 7.9 * Rt1_3 - 7.5 *
                    ' Rt1_4 and y = Py + 272. Sources 30 to 33 each launch from their own Px and
                    ' Py.
                    ch_Teki1_1_Arm_L_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 30 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0) - 7.9 * ch_Teki1_1_Rt1_3(Kazu0) - 7.5 * ch_Teki1_1_Rt1_4(Kazu0) + 30
                    ch_Teki1_1_Arm_L_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 125 + 43 + 54 + 300
                    ' The seven groups of 20 get base headings 90, 100, 80, 110, 70, 120 and 60
                    ' degrees, minus 1.4 times Rt1_10. This gives a fan 10 degrees apart from 60
                    ' to 120. For example, Rt1_10 = 10 gives group 5 a heading of 106 degrees.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (100 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (80 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 60 And Kazu1 <= 79 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (110 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 80 And Kazu1 <= 99 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (70 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 100 And Kazu1 <= 119 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (120 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 120 And Kazu1 <= 139 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (60 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If

            If m_Back_No = 7 Then
                '7面のとき
                If Kazu0 = 25 Or Kazu0 = 26 Then
                    ' The constants reduce to x = Px - 105 - 1.7 * Rt1_2 - 1.9 * Rt1_3 - 12.2 *
                    ' Rt1_4 and y = Py + 219 - 10 * Rt1_4, so Rt1_4 moves the launch point both
                    ' left and up.
                    ch_Teki1_1_Arm_L_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 120 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) - 1.9 * ch_Teki1_1_Rt1_3(Kazu0) - 12.2 * ch_Teki1_1_Rt1_4(Kazu0) + 75
                    ch_Teki1_1_Arm_L_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180 - 117 + 520
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (100 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (80 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 60 And Kazu1 <= 79 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (110 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 80 And Kazu1 <= 99 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (70 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 100 And Kazu1 <= 119 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (120 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 120 And Kazu1 <= 139 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (60 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If

            ' Launch speed, zeroed extras and activation match the R_V5 version. They also run
            ' when no branch matched Kazu0, leaving the slot's previous position and heading in
            ' place.
            ch_Teki1_1_Arm_L_V7_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Arm_L_V7_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Arm_L_V7_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_L_V7_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_L_V7_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Arm_L_V7_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_L_V7_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_L_V7_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub


    ''' <summary>
    ''' Fires single L_V7 slot i when the counter equals 4 * i. Only indices passed as i are
    ''' touched, so groups above the first are not filled by this pattern.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Arm_L_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_Arm_L_V7_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_Arm_L_V7_Val0_0_0(Kazu0, i)
        End If

    End Sub

    ''' <summary>
    ''' At tick 5 * i, launches slot i in each of the seven heading groups. For example, i = 2 at
    ''' tick 10 fills slots 2, 22, 42, 62, 82, 102 and 122.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_Arm_L_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_Arm_L_V7_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Arm_L_V7_Val0_0_0(Kazu0, i)
            PutTeki1_1_Arm_L_V7_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_Arm_L_V7_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_Arm_L_V7_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_Arm_L_V7_Val0_0_0(Kazu0, 80 + i)
            PutTeki1_1_Arm_L_V7_Val0_0_0(Kazu0, 100 + i)
            PutTeki1_1_Arm_L_V7_Val0_0_0(Kazu0, 120 + i)
        End If

    End Sub


    ''' <summary>
    ''' Drives the L_V7 fan for sources 30 to 33 when m_Back_No is 6 and for sources 25 and 26 when
    ''' it is 7. It follows the same 95-call cycle as the R_V5 version, with seven-way volleys at
    ''' ticks 5 to 95.
    ''' </summary>
    Private Sub SetTeki1_1_Arm_L_V7_Val0_0_0(ByVal Kazu0 As Integer)

        ch_Teki1_1_Arm_L_V7_Val0_0_0_cnt(Kazu0) += 1

        If m_Back_No = 6 Then
            '6面のとき
            If Kazu0 >= 30 And Kazu0 <= 33 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_L_V7_Val0_0_0(Kazu0, i)
                Next
                If Not ch_Teki1_1_Arm_L_V7_Val0_0_0_cnt(Kazu0) < 5 * 19 Then
                    ch_Teki1_1_Arm_L_V7_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        If m_Back_No = 7 Then
            '7面のとき
            If Kazu0 = 25 Or Kazu0 = 26 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_L_V7_Val0_0_0(Kazu0, i)
                Next
                ' The reset only happens inside a matching branch. For other values of Kazu0 or
                ' m_Back_No, the counter keeps rising with each call and never fires a volley.
                If Not ch_Teki1_1_Arm_L_V7_Val0_0_0_cnt(Kazu0) < 5 * 19 Then
                    ch_Teki1_1_Arm_L_V7_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If


    End Sub

End Class
