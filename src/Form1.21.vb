' Moves, culls, hit-tests and draws one set of sprite slots (V1), and resets, spawns and steers a
' second set (V2). Each set is held in parallel 2-D arrays indexed by a row from 0 to 64 and a
' slot within that row. Which rows take part and which images they use depend on m_Back_No, and
' only the values 6 and 7 are handled. For V2, Init parks every slot and clears every row counter.
' SetTeki then counts calls per row and hands slot pairs to Put on a fixed schedule, and Put
' places each pair mirror-wise around the row's ch_Teki1_1_Px + 15 and arms it with speed and
' heading, while Move_Ptn_No1 changes that heading over a repeating 401-call timeline.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '定数宣言

    '変数宣言

#Region "Teki設定 Val"

#Region "Move"
    ''' <summary>
    ''' Advances every active V1 slot by one step, parks any that leave the play area, and raises
    ''' ch_Jiki1_1_BonBon when one lands inside the ch_Jiki1_1 hit box. Rows 0 to 64 and slots 0 to
    ''' 19 are scanned, so the arrays must be at least that size.
    ''' </summary>
    Private Sub MoveTeki1_1_C_V1_Val0_0_0()
        Dim i0 As Integer, j0 As Integer, k As Integer, i As Integer, j As Integer

        For i = 0 To 64
            For j = 0 To 19
                If ch_Teki1_1_C_V1_Val0_0_0_active(i, j) = 1 Then

                    ' On stage value 6 only rows 30 to 37 get the steering call with a 90 degree
                    ' argument; other active rows are still moved along their stored heading
                    ' without it.
                    If m_Back_No = 6 Then
                        If i >= 30 And i <= 37 Then
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_V1_Val0_0_0(i, j, 90) '右
                            End If
                        End If
                    End If

                    If m_Back_No = 7 Then
                        If i >= 8 And i <= 26 Then
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_V1_Val0_0_0(i, j, 90) '左
                            End If
                        End If
                    End If

                    ' Position changes by the per-axis speeds scaled by cos and sin of the heading
                    ' in radians. Example: dr = π/2 with dx = dy = 10 gives x += 0 (within
                    ' rounding) and y += 10, straight down in GDI+'s y-down coordinates.
                    ch_Teki1_1_C_V1_Val0_0_0_x(i, j) += ch_Teki1_1_C_V1_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_C_V1_Val0_0_0_dr(i, j))
                    ch_Teki1_1_C_V1_Val0_0_0_y(i, j) += ch_Teki1_1_C_V1_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_C_V1_Val0_0_0_dr(i, j))

                    ' A slot is culled once it is 130 pixels past either side edge (both offset by
                    ' WG) or 60 past the top (0) or bottom (B480). It is then parked at the same
                    ' off-screen spot the V2 Init uses, its speed zeroed and its active flag
                    ' cleared, so the slot can be armed again.
                    If ch_Teki1_1_C_V1_Val0_0_0_x(i, j) <= -130 + WG Or ch_Teki1_1_C_V1_Val0_0_0_x(i, j) >= B270 + WG + 130 Or ch_Teki1_1_C_V1_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_C_V1_Val0_0_0_y(i, j) >= B480 + 60 Then
                        ch_Teki1_1_C_V1_Val0_0_0_x(i, j) = B270 + 2550
                        ch_Teki1_1_C_V1_Val0_0_0_y(i, j) = (B480 - 10) / 2
                        ch_Teki1_1_C_V1_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_C_V1_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_C_V1_Val0_0_0_active(i, j) = 0
                    End If

                    ' Only positive x is tested. The box spans x from ch_Jiki1_1_Px + 20 to + 50
                    ' and y from ch_Jiki1_1_Py + 30 to + 70, inclusive; e.g. with Px = 100 and Py
                    ' = 200 a slot at (130, 250) sets the flag. The flag is only ever set to 1
                    ' here, never cleared.
                    If ch_Teki1_1_C_V1_Val0_0_0_x(i, j) > 0 Then
                        ' The test proceeds when ch_Jiki1_1_Active is 1 or when ch_Jiki1_1_BonBon
                        ' is still 0; if both fail, no flag is set.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_C_V1_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_V1_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_V1_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_V1_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
            Next j
        Next i

    End Sub
#End Region

#Region "Draw"
    ''' <summary>
    ''' Draws the active V1 slots of the rows used by the current m_Back_No onto CanvasWork, each
    ''' rotated about its own position to match its heading. Rows outside 30 to 37 on stage 6, or 8
    ''' to 26 on stage 7, are moved by the move routine but never drawn here.
    ''' </summary>
    Private Sub DrawTeki1_1_C_V1_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim i0 As Integer, j0 As Integer, k As Integer, i As Integer, j As Integer
        Dim rt As Drawing2D.Matrix
        Dim g As Graphics

        If m_Back_No = 6 Then
            For i = 30 To 37
                For j = 0 To 19
                    If ch_Teki1_1_C_V1_Val0_0_0_active(i, j) = 1 Then
                        rt = New Drawing2D.Matrix '行列
                        ' The heading is turned from radians to degrees and shifted by -90, so a
                        ' slot heading at π/2 is drawn unrotated and one at π is turned 90
                        ' degrees. CInt rounds to whole degrees, and the Point gets x and y
                        ' converted to Integer.
                        rt.RotateAt(CInt(-90 + ch_Teki1_1_C_V1_Val0_0_0_dr(i, j) * 180 / Math.PI),
                                    New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i, j), ch_Teki1_1_C_V1_Val0_0_0_y(i, j))) '中心座標
                        ' A fresh Graphics per slot keeps each rotation from carrying over to the
                        ' next slot; it and the matrix are disposed once the image is drawn.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = rt
                        ' Each image is placed so its centre lands on (x, y): the destination
                        ' offset is half its width and height, e.g. a 10 by 32 image starts at x -
                        ' 5, y - 16, and the whole source image is copied at its own size.
                        If i >= 30 And i <= 33 Then
                            g.DrawImage(PicSt6_Sfs4_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i, j) - 5, ch_Teki1_1_C_V1_Val0_0_0_y(i, j) - 16), New Size(10, 32)), New Rectangle(New Point(0, 0), New Size(10, 32)), GraphicsUnit.Pixel)
                        End If
                        If i = 34 Then
                            g.DrawImage(PicSt6_Sfs5_1_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i, j) - 14, ch_Teki1_1_C_V1_Val0_0_0_y(i, j) - 20), New Size(28, 40)), New Rectangle(New Point(0, 0), New Size(28, 40)), GraphicsUnit.Pixel)
                        End If
                        If i = 35 Or i = 36 Then
                            g.DrawImage(PicSt6_Sfs6_3o_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i, j) - 8, ch_Teki1_1_C_V1_Val0_0_0_y(i, j) - 22), New Size(16, 44)), New Rectangle(New Point(0, 0), New Size(16, 44)), GraphicsUnit.Pixel)
                        End If
                        If i = 37 Then
                            g.DrawImage(PicSt6_Sfs6_1_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i, j) - 5, ch_Teki1_1_C_V1_Val0_0_0_y(i, j) - 17), New Size(10, 34)), New Rectangle(New Point(0, 0), New Size(10, 34)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        rt.Dispose()
                    End If
                Next j
            Next i
        End If

        ' Stage 7 draws rows 8 to 26, picking the image by row band, each again centred on the
        ' slot position.
        If m_Back_No = 7 Then
            For i = 8 To 26
                For j = 0 To 19
                    If ch_Teki1_1_C_V1_Val0_0_0_active(i, j) = 1 Then
                        rt = New Drawing2D.Matrix '行列
                        rt.RotateAt(CInt(-90 + ch_Teki1_1_C_V1_Val0_0_0_dr(i, j) * 180 / Math.PI),
                                    New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i, j), ch_Teki1_1_C_V1_Val0_0_0_y(i, j))) '中心座標
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = rt
                        If i >= 8 And i <= 11 Then
                            g.DrawImage(PicSt7_Sfs1_1_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i, j) - 6, ch_Teki1_1_C_V1_Val0_0_0_y(i, j) - 20), New Size(12, 40)), New Rectangle(New Point(0, 0), New Size(12, 40)), GraphicsUnit.Pixel)
                        End If
                        If i = 12 Or i = 13 Then
                            g.DrawImage(PicSt7_Sfs2_1_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i, j) - 23, ch_Teki1_1_C_V1_Val0_0_0_y(i, j) - 29), New Size(46, 58)), New Rectangle(New Point(0, 0), New Size(46, 58)), GraphicsUnit.Pixel)
                        End If
                        If i = 14 Or i = 15 Then
                            g.DrawImage(PicSt7_Sfs2_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i, j) - 9, ch_Teki1_1_C_V1_Val0_0_0_y(i, j) - 20), New Size(18, 40)), New Rectangle(New Point(0, 0), New Size(18, 40)), GraphicsUnit.Pixel)
                        End If
                        If i >= 16 And i <= 18 Then
                            g.DrawImage(PicSt7_Sfs3_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i, j) - 6, ch_Teki1_1_C_V1_Val0_0_0_y(i, j) - 19), New Size(12, 38)), New Rectangle(New Point(0, 0), New Size(12, 38)), GraphicsUnit.Pixel)
                        End If
                        If i >= 19 And i <= 21 Then
                            g.DrawImage(PicSt7_Sfs4_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i, j) - 6, ch_Teki1_1_C_V1_Val0_0_0_y(i, j) - 17), New Size(12, 34)), New Rectangle(New Point(0, 0), New Size(12, 34)), GraphicsUnit.Pixel)
                        End If
                        If i >= 22 And i <= 24 Then
                            g.DrawImage(PicSt7_Sfs5_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i, j) - 8, ch_Teki1_1_C_V1_Val0_0_0_y(i, j) - 21), New Size(16, 42)), New Rectangle(New Point(0, 0), New Size(16, 42)), GraphicsUnit.Pixel)
                        End If
                        If i = 25 Then
                            g.DrawImage(PicSt7_Sfs6_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i, j) - 6, ch_Teki1_1_C_V1_Val0_0_0_y(i, j) - 17), New Size(12, 34)), New Rectangle(New Point(0, 0), New Size(12, 34)), GraphicsUnit.Pixel)
                        End If
                        If i = 26 Then
                            g.DrawImage(PicSt7_Sfs7_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i, j) - 6, ch_Teki1_1_C_V1_Val0_0_0_y(i, j) - 18), New Size(12, 36)), New Rectangle(New Point(0, 0), New Size(12, 36)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        rt.Dispose()
                    End If
                Next j
            Next i
        End If

    End Sub
#End Region

#Region "Init"
    ''' <summary>
    ''' Resets every V2 slot (rows 0 to 64, slots 0 to 39) to the parked off-screen spot with zero
    ''' speed, heading, timers and flags, and clears each row's spawn counter. Put only fills a slot
    ''' whose active flag is 0, so after this every slot can be armed.
    ''' </summary>
    Private Sub InitTeki1_1_C_V2_Val0_0_0()
        Dim i0 As Integer, j0 As Integer, k As Integer, i As Integer, j As Integer

        For i = 0 To 64
            For j = 0 To 39
                ch_Teki1_1_C_V2_Val0_0_0_x(i, j) = B270 + 2550
                ch_Teki1_1_C_V2_Val0_0_0_y(i, j) = (B480 - 10) / 2
                ch_Teki1_1_C_V2_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_C_V2_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_C_V2_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_C_V2_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_C_V2_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_C_V2_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_C_V2_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_C_V2_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_C_V2_Val0_0_0_active(i, j) = 0
            Next j
            ' The counter is cleared once per row, outside the slot loop, because SetTeki keeps
            ' one counter for all 40 slots of a row.
            ch_Teki1_1_C_V2_Val0_0_0_cnt(i) = 0
        Next i

    End Sub
#End Region

#Region "Put"
    ''' <summary>
    ''' Arms one V2 slot, row Kazu0 and slot Kazu1, only if it is not active; a call for a slot
    ''' still in flight does nothing. Slots 0 to 19 take the left-hand spawn point of their row and
    ''' slots 20 to 39 the right-hand one.
    ''' </summary>
    Private Sub PutTeki1_1_C_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_C_V2_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            ' On stage 6 each row band's left and right points are mirror images around
            ' ch_Teki1_1_Px + 15. For rows 7 to 12 they reduce to Px - 5 - 0.2·Rt1_2 and Px + 35 +
            ' 0.2·Rt1_2, at y = Py + 49 + 2·Rt1_3; e.g. Px = 100, Rt1_2 = 10 gives x = 93 and 137.
            If m_Back_No = 6 Then
                'XY座標設定
                If Kazu0 >= 7 And Kazu0 <= 12 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 5 - 20 - 0.2 * ch_Teki1_1_Rt1_2(Kazu0) + 20
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 12 + 21 - 20 + 2 * ch_Teki1_1_Rt1_3(Kazu0) + 60
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 5 + 20 + 0.2 * ch_Teki1_1_Rt1_2(Kazu0) + 20
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 12 + 21 - 20 + 2 * ch_Teki1_1_Rt1_3(Kazu0) + 60
                    End If
                End If

                ' Rows 30 to 33 reduce to x = Px - 45 - 0.5·Rt1_2 or Px + 75 + 0.5·Rt1_2, with y =
                ' Py + 186, so a larger Rt1_2 spreads the pair further apart.
                If Kazu0 >= 30 And Kazu0 <= 33 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 - 60 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 60
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 125 + 141 + 170
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 + 60 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 60
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 125 + 141 + 170
                    End If
                End If
                ' Row 34 has fixed offsets: x = Px - 3 or Px + 33, y = Py + 24.
                If Kazu0 = 34 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 + 120 - 18
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 125 + 149
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 + 120 + 18
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 125 + 149
                    End If
                End If
                ' Rows 35 and 36 reduce to x = Px + 9 - 2.1·Rt1_2 or Px + 21 + 2.1·Rt1_2, with y =
                ' Py + 169.
                If Kazu0 = 35 Or Kazu0 = 36 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 9 - 24 - 2.1 * ch_Teki1_1_Rt1_2(Kazu0) + 24 + 18
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 84 + 63 + 190
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 9 + 24 + 2.1 * ch_Teki1_1_Rt1_2(Kazu0) + 24 - 18
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 84 + 63 + 190
                    End If
                End If
                ' Row 37 reduces to x = Px + 2 or Px + 28, y = Py + 217.
                If Kazu0 = 37 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 13
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 134 + 99 + 252
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 13
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 134 + 99 + 252
                    End If
                End If

            End If


            ' On stage 7 only rows 14, 15 and 26 get a position; a slot of any other row keeps its
            ' previous position, the parked spot after Init or a cull, yet is still armed below.
            If m_Back_No = 7 Then

                ' Rows 14 and 15 share x = Px - 36 - 0.3·Rt1_2 or Px + 66 + 0.3·Rt1_2 and differ
                ' only in y: Py + 191 for row 14 and Py + 67 for row 15.
                If Kazu0 = 14 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 36 - 51 - 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 51
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 82 + 188
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 36 + 51 + 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 51
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 82 + 188
                    End If
                End If
                If Kazu0 = 15 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 36 - 51 - 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 51
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 - 42 + 188
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 36 + 51 + 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 51
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 - 42 + 188
                    End If
                End If
                ' Row 26 reduces to x = Px - 94 - 1.7·Rt1_2 or Px + 124 + 1.7·Rt1_2, with y = Py +
                ' 130 - 10·Rt1_4, so a larger Rt1_4 raises the pair on screen.
                If Kazu0 = 26 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 - 109 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 109
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 134
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 + 109 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 109
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 134
                    End If
                End If

            End If

            ' Every armed slot starts with speed 10 on both axes and a heading of 90 degrees
            ' stored as π/2 radians.
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_C_V2_Val0_0_0_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_C_V2_Val0_0_0_dy(Kazu0, Kazu1) = 10
                ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) = 90 * (Math.PI) / 180 '初期値としての向き設定
            End If
            ' The steering timer is cleared so Move_Ptn_No1 starts from its first phase; active is
            ' set last, marking the slot as in use so Put skips it until it is culled.
            ch_Teki1_1_C_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V2_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub
#End Region

#Region "Set"
    ''' <summary>
    ''' Arms slot i alone when the row counter equals 5·i, e.g. slot 3 at count 15.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_C_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_C_V2_Val0_0_0(Kazu0, i) '右
        End If
    End Sub
    ''' <summary>
    ''' Arms slot i and its mirror 20 + i together when the row counter equals 5·i, so a row's left
    ''' and right points fire as a pair.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_C_V2_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_V2_Val0_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Same pairing as the 5-step variant but 3 counts apart, e.g. pair 4 fires at count 12.
    ''' </summary>
    Private Sub SetPtn3Teki1_1_C_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) = 3 * i Then
            PutTeki1_1_C_V2_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_V2_Val0_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Advances row Kazu0's spawn counter by one and, for the rows handled on the current stage,
    ''' arms the slot pairs that are due through the 5-step pattern.
    ''' </summary>
    Private Sub SetTeki1_1_C_V2_Val0_0_0(ByVal Kazu0 As Integer)
        Dim k As Integer, i As Integer, j As Integer
        ' The increment comes before the checks, so after Init or a wrap the first value tested is
        ' 1: counts run 1 to 95, pairs 1 to 19 fire at 5, 10, … 95, and the count of 0 that pair 0
        ' would need is not reached here.
        ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) += 1

        If m_Back_No = 6 Then
            ' And binds tighter than Or, so this reads as rows 7 to 12 or rows 30 to 37.
            If Kazu0 >= 7 And Kazu0 <= 12 Or Kazu0 >= 30 And Kazu0 <= 37 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_V2_Val0_0_0(Kazu0, i)
                Next i
                ' The wrap is checked after the loop, so pair 19 at count 95 fires before the
                ' counter returns to 0, giving a 95-call cycle.
                If ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        ' Stage 7 uses the same schedule for rows 14, 15 and 26 only.
        If m_Back_No = 7 Then
            If Kazu0 = 14 Or Kazu0 = 15 Or Kazu0 = 26 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_V2_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
#End Region

#Region "Move_Ptn_No1"
    ''' <summary>
    ''' Steers one V2 slot by its own timer drt, counted per call: calls 1 to 11 pin the heading to
    ''' KakuDo0 degrees, calls 12 to 74 add KakuDo1 degrees each, calls 75 to 400 add KakuDo2
    ''' degrees each, and the 401st call resets the timer. Example: KakuDo1 = 2 turns the heading
    ''' 126 degrees over the 63 calls of the second phase.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

        '向き制御(開始時の素早い動き)　　                2
        ch_Teki1_1_C_V2_Val0_0_0_drt(ie0, ie1) += 1
        ' Setting the heading outright on each call of this window replaces any earlier value,
        ' such as the π/2 given by Put.
        If ch_Teki1_1_C_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V2_Val0_0_0_drt(ie0, ie1) <= 11 Then
            ch_Teki1_1_C_V2_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180 '向き設定
        End If

        '向き制御(向きを徐々に変える動き)　　　　　　　　3
        If ch_Teki1_1_C_V2_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_V2_Val0_0_0_drt(ie0, ie1) <= 74 Then
            ' Turning is cumulative, so the final heading after this phase is KakuDo0 plus 63
            ' times KakuDo1 degrees.
            ch_Teki1_1_C_V2_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180 '向き回転
        End If

        '向き制御(向きを徐々に変える動き)　　　　　　　　3
        If ch_Teki1_1_C_V2_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_V2_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_C_V2_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180 '向き回転
        End If

        ' The reset call changes no heading, since 401 lies outside every phase; the next call
        ' makes the timer 1 and the fixed phase starts again.
        If ch_Teki1_1_C_V2_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_C_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub
#End Region

#End Region

#Region "デザイナから追加：画像 定義 Val"

#End Region

End Class
