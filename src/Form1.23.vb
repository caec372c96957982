' Runs pools of moving sprites, each picked by a source index (0–64) and a slot index (0–39, or
' 0–59 for the C_V3 set), with every property kept in its own parallel 2D array. Init parks every
' slot off to the right and clears it. Put activates only an inactive slot, placing it from the
' source's ch_Teki1_1_Px/Py by stage (m_Back_No). Set and the SetPtn routines step a per-source
' counter and fire slots at fixed counts. Move steers, advances, retires out-of-bounds slots and
' raises ch_Jiki1_1_BonBon on overlap; Draw renders active slots rotated to their heading, so Init
' must come before any Set, Move or Draw.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Visits every slot of all 65 sources but steers only active ones, and only in stages 6 and 7.
    ''' Within a source, slots 0–19 and 20–39 get turn rates of equal size and opposite sign, so the
    ''' two halves curve as mirror images. After steering, every active slot is advanced,
    ''' bounds-checked and hit-tested, whatever its stage or source.
    ''' </summary>
    Private Sub MoveTeki1_1_C_V2_Val1_0_0()
        For ci As Integer = 0 To 64
            For cj As Integer = 0 To 39
                If (ch_Teki1_1_C_V2_Val1_0_0_active(ci, cj) = 1) Then
                    If (m_Back_No = 6) Then
                        ' Stage 6, sources 7–12: the left half turns +1.2 and the right half −1.2
                        ' per call, after starting from a 90 heading.
                        If (ci >= 7 And ci <= 12) Then
                            If (cj >= 0 And cj <= 19) Then
                                Call Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(ci, cj, 90, 1.2, 1.2)
                            End If
                            If (cj >= 20 And cj <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(ci, cj, 90, -1.2, -1.2)
                            End If
                        End If
                        ' Sources 30–33 turn the opposite way to 34–36 and 37, with smaller rates
                        ' (0.4, 0.6, 0.1), so each group fans out by a different amount.
                        If (ci >= 30 And ci <= 33) Then
                            If (cj >= 0 And cj <= 19) Then
                                Call Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(ci, cj, 90, -0.4, -0.4)
                            End If
                            If (cj >= 20 And cj <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(ci, cj, 90, 0.4, 0.4)
                            End If
                        End If
                        If (ci = 34 Or ci = 35 Or ci = 36) Then
                            If (cj >= 0 And cj <= 19) Then
                                Call Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(ci, cj, 90, 0.6, 0.6)
                            End If
                            If (cj >= 20 And cj <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(ci, cj, 90, -0.6, -0.6)
                            End If
                        End If
                        If (ci = 37) Then
                            If (cj >= 0 And cj <= 19) Then
                                Call Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(ci, cj, 90, -0.1, -0.1)
                            End If
                            If (cj >= 20 And cj <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(ci, cj, 90, 0.1, 0.1)
                            End If
                        End If
                    End If
                    ' Stage 7 gives the two halves different start headings, 10 and 6 either side
                    ' of 90 (100/80, 96/84). They begin apart and then bend in opposite
                    ' directions.
                    If (m_Back_No = 7) Then
                        If (ci = 14 Or ci = 15) Then
                            If (cj >= 0 And cj <= 19) Then
                                Call Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(ci, cj, 100, 0.4, 0.4)
                            End If
                            If (cj >= 20 And cj <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(ci, cj, 80, -0.4, -0.4)
                            End If
                        End If
                        If (ci = 26) Then
                            If (cj >= 0 And cj <= 19) Then
                                Call Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(ci, cj, 96, 0.6, 0.6)
                            End If
                            If (cj >= 20 And cj <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(ci, cj, 84, -0.6, -0.6)
                            End If
                        End If
                    End If
                    ' dr is in radians, and x and y advance by separate speeds dx and dy along it.
                    ' For example, with dr = π/2, cos is about 0 and sin is 1, so x barely moves
                    ' and y grows by dy each call.
                    ch_Teki1_1_C_V2_Val1_0_0_x(ci, cj) += ch_Teki1_1_C_V2_Val1_0_0_dx(ci, cj) * Math.Cos(ch_Teki1_1_C_V2_Val1_0_0_dr(ci, cj))
                    ch_Teki1_1_C_V2_Val1_0_0_y(ci, cj) += ch_Teki1_1_C_V2_Val1_0_0_dy(ci, cj) * Math.Sin(ch_Teki1_1_C_V2_Val1_0_0_dr(ci, cj))
                    ' A slot is retired once it passes 130 beyond the horizontal range WG to
                    ' B270+WG, or 60 beyond 0 to B480 vertically.
                    If (ch_Teki1_1_C_V2_Val1_0_0_x(ci, cj) <= (-130 + WG) Or _
                        ch_Teki1_1_C_V2_Val1_0_0_x(ci, cj) >= (B270 + WG + 130) Or _
                        ch_Teki1_1_C_V2_Val1_0_0_y(ci, cj) <= -60 Or _
                        ch_Teki1_1_C_V2_Val1_0_0_y(ci, cj) >= (B480 + 60)) Then
                        ' Retiring puts the slot back in the same parked state Init uses and
                        ' zeroes its speed, so Put can reuse it.
                        ch_Teki1_1_C_V2_Val1_0_0_x(ci, cj) = B270 + 2550
                        ch_Teki1_1_C_V2_Val1_0_0_y(ci, cj) = (B480 - 10) / 2
                        ch_Teki1_1_C_V2_Val1_0_0_dx(ci, cj) = 0
                        ch_Teki1_1_C_V2_Val1_0_0_dy(ci, cj) = 0
                        ch_Teki1_1_C_V2_Val1_0_0_active(ci, cj) = 0
                    End If
                    ' The hit box spans x from Px+20 to Px+50 and y from Py+30 to Py+70, a 30×40
                    ' area. For example, with Px = 100 and Py = 200, a slot at (130, 250) sets
                    ' ch_Jiki1_1_BonBon to 1. This code only ever sets the flag to 1 and never
                    ' clears it.
                    If (ch_Teki1_1_C_V2_Val1_0_0_x(ci, cj) > 0) Then
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_C_V2_Val1_0_0_x(ci, cj) >= ch_Jiki1_1_Px + 20 And _
                                ch_Teki1_1_C_V2_Val1_0_0_x(ci, cj) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_C_V2_Val1_0_0_y(ci, cj) >= ch_Jiki1_1_Py + 30 And _
                                    ch_Teki1_1_C_V2_Val1_0_0_y(ci, cj) <= ch_Jiki1_1_Py + 70) Then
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
    ''' Draws only the source groups listed per stage, so active slots of any other source still
    ''' move but are not drawn here. For each active slot, a new Graphics on the canvas is rotated
    ''' about the slot's position. The sprite rectangle is centred on that position using half its
    ''' width and height.
    ''' </summary>
    Private Sub DrawTeki1_1_C_V2_Val1_0_0(ByVal CanvasWork As Bitmap)
        Dim G_CH As Graphics
        Dim M_CH As System.Drawing.Drawing2D.Matrix
        If (m_Back_No = 6) Then
            For ci As Integer = 7 To 12
                For cj As Integer = 0 To 39
                    If (ch_Teki1_1_C_V2_Val1_0_0_active(ci, cj) = 1) Then
                        ' ﾑｰﾋﾞﾝｸﾞ座標ﾏｯﾋﾟﾝｸﾞ&ｷｬﾝﾊﾞｽ座標定義
                        M_CH = New System.Drawing.Drawing2D.Matrix
                        ' The rotation is the heading in degrees minus 90, made into an Integer. A
                        ' heading of π/2 (90°) therefore gives 0, and the sprite is drawn
                        ' unrotated.
                        M_CH.RotateAt(CType((-90 + (ch_Teki1_1_C_V2_Val1_0_0_dr(ci, cj) * 180 / Math.PI)), Integer), _
                            New Point(ch_Teki1_1_C_V2_Val1_0_0_x(ci, cj), ch_Teki1_1_C_V2_Val1_0_0_y(ci, cj)))
                        ' A separate Graphics and Matrix are created per slot and disposed right
                        ' after drawing, so one slot's transform never carries over to the next.
                        G_CH = Graphics.FromImage(CanvasWork)
                        G_CH.Transform = M_CH
                        If (ci >= 7 And ci <= 12) Then
                            ' The destination rectangle's corner is the slot position minus half
                            ' the size, using integer division. For this 32×42 image the corner is
                            ' (x − 16, y − 21), which puts the image's centre on the slot.
                            G_CH.DrawImage(PicSt6_Sfs0_2_Val00.Image, _
                                New Rectangle( _
                                    (New Point(ch_Teki1_1_C_V2_Val1_0_0_x(ci, cj) - (32 \ 2), ch_Teki1_1_C_V2_Val1_0_0_y(ci, cj) - (42 \ 2))), (New Size(32, 42))), _
                                New Rectangle((New Point(0, 0)), (New Size(32, 42))), _
                                GraphicsUnit.Pixel)
                        End If
                        G_CH.Dispose()
                        M_CH.Dispose()
                    End If
                Next
            Next
            ' Each source in 30–37 has its own image and size, chosen by the checks below: 30–33,
            ' 34, 35–36 and 37.
            For ci As Integer = 30 To 37
                For cj As Integer = 0 To 39
                    If (ch_Teki1_1_C_V2_Val1_0_0_active(ci, cj) = 1) Then
                        ' ﾑｰﾋﾞﾝｸﾞ座標ﾏｯﾋﾟﾝｸﾞ&ｷｬﾝﾊﾞｽ座標定義
                        M_CH = New System.Drawing.Drawing2D.Matrix
                        M_CH.RotateAt(CType((-90 + (ch_Teki1_1_C_V2_Val1_0_0_dr(ci, cj) * 180 / Math.PI)), Integer), _
                            New Point(ch_Teki1_1_C_V2_Val1_0_0_x(ci, cj), ch_Teki1_1_C_V2_Val1_0_0_y(ci, cj)))
                        G_CH = Graphics.FromImage(CanvasWork)
                        G_CH.Transform = M_CH
                        If (ci >= 30 And ci <= 33) Then
                            G_CH.DrawImage(PicSt6_Sfs4_4_Val00.Image, _
                                New Rectangle( _
                                    (New Point(ch_Teki1_1_C_V2_Val1_0_0_x(ci, cj) - (16 \ 2), ch_Teki1_1_C_V2_Val1_0_0_y(ci, cj) - (50 \ 2))), (New Size(16, 50))), _
                                New Rectangle((New Point(0, 0)), (New Size(16, 50))), _
                                GraphicsUnit.Pixel)
                        End If
                        If (ci = 34) Then
                            G_CH.DrawImage(PicSt6_Sfs5_3_Val03.Image, _
                                New Rectangle( _
                                    (New Point(ch_Teki1_1_C_V2_Val1_0_0_x(ci, cj) - (18 \ 2), ch_Teki1_1_C_V2_Val1_0_0_y(ci, cj) - (44 \ 2))), (New Size(18, 44))), _
                                New Rectangle((New Point(0, 0)), (New Size(18, 44))), _
                                GraphicsUnit.Pixel)
                        End If
                        If (ci = 35 Or ci = 36) Then
                            G_CH.DrawImage(PicSt6_Sfs6_4o_Val01.Image, _
                                New Rectangle( _
                                    (New Point(ch_Teki1_1_C_V2_Val1_0_0_x(ci, cj) - (14 \ 2), ch_Teki1_1_C_V2_Val1_0_0_y(ci, cj) - (40 \ 2))), (New Size(14, 40))), _
                                New Rectangle((New Point(0, 0)), (New Size(14, 40))), _
                                GraphicsUnit.Pixel)
                        End If
                        If (ci = 37) Then
                            G_CH.DrawImage(PicSt6_Sfs6_1_Val03.Image, _
                                New Rectangle( _
                                    (New Point(ch_Teki1_1_C_V2_Val1_0_0_x(ci, cj) - (10 \ 2), ch_Teki1_1_C_V2_Val1_0_0_y(ci, cj) - (36 \ 2))), (New Size(10, 36))), _
                                New Rectangle((New Point(0, 0)), (New Size(10, 36))), _
                                GraphicsUnit.Pixel)
                        End If
                        G_CH.Dispose()
                        M_CH.Dispose()
                    End If
                Next
            Next
        End If
        ' Stage 7 draws sources 14–15 and 26, the same ones MoveTeki1_1_C_V2_Val1_0_0 steers in
        ' that stage.
        If (m_Back_No = 7) Then
            For ci As Integer = 14 To 15
                For cj As Integer = 0 To 39
                    If (ch_Teki1_1_C_V2_Val1_0_0_active(ci, cj) = 1) Then
                        ' ﾑｰﾋﾞﾝｸﾞ座標ﾏｯﾋﾟﾝｸﾞ&ｷｬﾝﾊﾞｽ座標定義
                        M_CH = New System.Drawing.Drawing2D.Matrix
                        M_CH.RotateAt(CType((-90 + (ch_Teki1_1_C_V2_Val1_0_0_dr(ci, cj) * 180 / Math.PI)), Integer), _
                            New Point(ch_Teki1_1_C_V2_Val1_0_0_x(ci, cj), ch_Teki1_1_C_V2_Val1_0_0_y(ci, cj)))
                        G_CH = Graphics.FromImage(CanvasWork)
                        G_CH.Transform = M_CH
                        If (ci = 14 Or ci = 15) Then
                            G_CH.DrawImage(PicSt7_Sfs2_2_Val00.Image, _
                                New Rectangle( _
                                    (New Point(ch_Teki1_1_C_V2_Val1_0_0_x(ci, cj) - (16 \ 2), ch_Teki1_1_C_V2_Val1_0_0_y(ci, cj) - (46 \ 2))), (New Size(16, 46))), _
                                New Rectangle((New Point(0, 0)), (New Size(16, 46))), _
                                GraphicsUnit.Pixel)
                        End If
                        G_CH.Dispose()
                        M_CH.Dispose()
                    End If
                Next
            Next
            For ci As Integer = 26 To 26
                For cj As Integer = 0 To 39
                    If (ch_Teki1_1_C_V2_Val1_0_0_active(ci, cj) = 1) Then
                        ' ﾑｰﾋﾞﾝｸﾞ座標ﾏｯﾋﾟﾝｸﾞ&ｷｬﾝﾊﾞｽ座標定義
                        M_CH = New System.Drawing.Drawing2D.Matrix
                        M_CH.RotateAt(CType((-90 + (ch_Teki1_1_C_V2_Val1_0_0_dr(ci, cj) * 180 / Math.PI)), Integer), _
                            New Point(ch_Teki1_1_C_V2_Val1_0_0_x(ci, cj), ch_Teki1_1_C_V2_Val1_0_0_y(ci, cj)))
                        G_CH = Graphics.FromImage(CanvasWork)
                        G_CH.Transform = M_CH
                        If (ci = 26) Then
                            G_CH.DrawImage(PicSt7_Sfs7_0_Val03.Image, _
                                New Rectangle( _
                                    (New Point(ch_Teki1_1_C_V2_Val1_0_0_x(ci, cj) - (16 \ 2), ch_Teki1_1_C_V2_Val1_0_0_y(ci, cj) - (42 \ 2))), (New Size(16, 42))), _
                                New Rectangle((New Point(0, 0)), (New Size(16, 42))), _
                                GraphicsUnit.Pixel)
                        End If
                        G_CH.Dispose()
                        M_CH.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Resets all 65×40 slots of the C_V2_Val2 set and each source's spawn counter. Without this
    ''' run first, Put could skip slots still flagged active and Set would count from a stale value.
    ''' </summary>
    Private Sub InitTeki1_1_C_V2_Val2_0_0()
        For ci As Integer = 0 To 64
            For cj As Integer = 0 To 39
                ' The parked x of B270+2550 lies past the right retire bound that Move checks.
                ch_Teki1_1_C_V2_Val2_0_0_x(ci, cj) = B270 + 2550
                ch_Teki1_1_C_V2_Val2_0_0_y(ci, cj) = (B480 - 10) / 2
                ch_Teki1_1_C_V2_Val2_0_0_dx(ci, cj) = 0
                ch_Teki1_1_C_V2_Val2_0_0_dy(ci, cj) = 0
                ch_Teki1_1_C_V2_Val2_0_0_dr(ci, cj) = 0
                ch_Teki1_1_C_V2_Val2_0_0_drt(ci, cj) = 0
                ch_Teki1_1_C_V2_Val2_0_0_acnt(ci, cj) = 0
                ch_Teki1_1_C_V2_Val2_0_0_stf(ci, cj) = 0
                ch_Teki1_1_C_V2_Val2_0_0_bonbon(ci, cj) = 0
                ch_Teki1_1_C_V2_Val2_0_0_bonbon_cnt(ci, cj) = 0
                ch_Teki1_1_C_V2_Val2_0_0_active(ci, cj) = 0
            Next
            ch_Teki1_1_C_V2_Val2_0_0_cnt(ci) = 0
        Next
    End Sub

    ''' <summary>
    ''' Activates slot Kazu1 of source Kazu0 only if it is inactive, so repeated calls for a slot
    ''' already in flight do nothing. A position is set only in stage 6 for source 34. In every
    ''' other case the slot keeps its previous coordinates, normally the parked spot.
    ''' </summary>
    Private Sub PutTeki1_1_C_V2_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_C_V2_Val2_0_0_active(Kazu0, Kazu1) = 0) Then
            If (m_Back_No = 6) Then
                If (Kazu0 = 34) Then
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ' Reduced, the left-half x is Px − 44 − 3·Rt1_2. For example, with Rt1_2 =
                        ' 2 the slot starts at Px − 50.
                        ch_Teki1_1_C_V2_Val2_0_0_x(Kazu0, Kazu1) = _
                            ch_Teki1_1_Px(Kazu0) - 70 - 85 _
                                                 - (3 * ch_Teki1_1_Rt1_2(Kazu0)) + 85 + 26
                        ' Both halves start at the same height, which reduces to Py + 226.
                        ch_Teki1_1_C_V2_Val2_0_0_y(Kazu0, Kazu1) = _
                            ch_Teki1_1_Py(Kazu0) - 52 - 100 + 19 + 460 - 101
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ' Reduced, the right-half x is Px + 74 + 3·Rt1_2, mirroring the left half
                        ' about Px + 15. With Rt1_2 = 2 it starts at Px + 80.
                        ch_Teki1_1_C_V2_Val2_0_0_x(Kazu0, Kazu1) = _
                            ch_Teki1_1_Px(Kazu0) - 70 + 85 _
                                                 + (3 * ch_Teki1_1_Rt1_2(Kazu0)) + 85 - 26
                        ch_Teki1_1_C_V2_Val2_0_0_y(Kazu0, Kazu1) = _
                            ch_Teki1_1_Py(Kazu0) - 52 - 100 + 19 + 460 - 101
                    End If
                End If
            End If
            ' Every slot leaves at speed 10 on a heading of 90° (π/2 radians), moving along +y
            ' until Move_Ptn_No1 starts to turn it.
            If (Kazu1 >= 0 And Kazu1 <= 39) Then
                ch_Teki1_1_C_V2_Val2_0_0_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_C_V2_Val2_0_0_dy(Kazu0, Kazu1) = 10
                ch_Teki1_1_C_V2_Val2_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
            End If
            ' Resetting drt makes the slot's steering run from its first phase again on reuse.
            ch_Teki1_1_C_V2_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V2_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V2_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V2_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V2_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V2_Val2_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Fires slot i when the source's counter equals 5·i, so slot 3 fires at count 15.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_C_V2_Val2_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_C_V2_Val2_0_0_cnt(Kazu0) = _
            (5 * i)) Then
            Call PutTeki1_1_C_V2_Val2_0_0(Kazu0, i)
        End If
    End Sub

    ''' <summary>
    ''' Fires slot i and its mirror slot 20+i together at count 5·i, so each pair launches as one
    ''' symmetric shot.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_V2_Val2_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_C_V2_Val2_0_0_cnt(Kazu0) = _
            (5 * i)) Then
            Call PutTeki1_1_C_V2_Val2_0_0(Kazu0, 0 + i)
            Call PutTeki1_1_C_V2_Val2_0_0(Kazu0, 20 + i)
        End If
    End Sub

    ''' <summary>
    ''' Same pairing as SetPtn5, but on a 3-count spacing: pair i fires at count 3·i.
    ''' </summary>
    Private Sub SetPtn3Teki1_1_C_V2_Val2_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_C_V2_Val2_0_0_cnt(Kazu0) = _
            (3 * i)) Then
            Call PutTeki1_1_C_V2_Val2_0_0(Kazu0, 0 + i)
            Call PutTeki1_1_C_V2_Val2_0_0(Kazu0, 20 + i)
        End If
    End Sub

    ''' <summary>
    ''' Called once per step for source Kazu0. The counter is raised before matching, so after Init
    ''' or a wrap the values tested are 1 to 95. This means pairs 1 to 19 fire at counts 5, 10, …,
    ''' 95, and pair 0 (count 0) never matches.
    ''' </summary>
    Private Sub SetTeki1_1_C_V2_Val2_0_0(ByVal Kazu0 As Integer)
        ch_Teki1_1_C_V2_Val2_0_0_cnt(Kazu0) += 1
        If (m_Back_No = 6) Then
            ' Sources 7–12 and 30–34 are counted and fired here. Yet PutTeki1_1_C_V2_Val2_0_0 sets
            ' a start position only for source 34, and Draw shows only 34.
            If ((Kazu0 >= 7 And Kazu0 <= 12) Or _
                (Kazu0 >= 30 And Kazu0 <= 34)) Then
                For i As Integer = 0 To 20 - 1
                    Call SetPtn5Teki1_1_C_V2_Val2_0_0(Kazu0, i)
                Next
                ' Wrapping at 95 gives a 95-call cycle. The wrap comes after the pair-19 check, so
                ' count 95 still fires before the reset.
                If (ch_Teki1_1_C_V2_Val2_0_0_cnt(Kazu0) >= 95) Then
                    ch_Teki1_1_C_V2_Val2_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' drt counts calls per slot and picks a steering phase. Calls 1–11 hold the heading at KakuDo0
    ''' degrees. Calls 12–74 add KakuDo1 degrees each (63 times), and calls 75–400 add KakuDo2
    ''' degrees each (326 times). At 401 drt returns to 0, so the next call snaps the heading back
    ''' to KakuDo0.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_V2_Val2_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_C_V2_Val2_0_0_drt(ie0, ie1) += 1
        If (ch_Teki1_1_C_V2_Val2_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V2_Val2_0_0_drt(ie0, ie1) <= 11) Then
            ch_Teki1_1_C_V2_Val2_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        ' For example, with KakuDo0 = 90 and KakuDo1 = −0.6, the heading after call 74 is 90 −
        ' 63·0.6 = 52.2 degrees.
        If (ch_Teki1_1_C_V2_Val2_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_V2_Val2_0_0_drt(ie0, ie1) <= 74) Then
            ch_Teki1_1_C_V2_Val2_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If (ch_Teki1_1_C_V2_Val2_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_V2_Val2_0_0_drt(ie0, ie1) <= 400) Then
            ch_Teki1_1_C_V2_Val2_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        If (ch_Teki1_1_C_V2_Val2_0_0_drt(ie0, ie1) >= 401) Then
            ch_Teki1_1_C_V2_Val2_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Same step as MoveTeki1_1_C_V2_Val1_0_0 for the C_V2_Val2 set. Only stage 6, source 34 is
    ''' steered: −0.6 for the left half and +0.6 for the right. Other active slots keep their
    ''' heading but still move, retire and hit-test.
    ''' </summary>
    Private Sub MoveTeki1_1_C_V2_Val2_0_0()
        For ci As Integer = 0 To 64
            For cj As Integer = 0 To 39
                If (ch_Teki1_1_C_V2_Val2_0_0_active(ci, cj) = 1) Then
                    If (m_Back_No = 6) Then
                        If (ci = 34) Then
                            If (cj >= 0 And cj <= 19) Then
                                Call Move_Ptn_No1_Teki1_1_C_V2_Val2_0_0(ci, cj, 90, -0.6, -0.6)
                            End If
                            If (cj >= 20 And cj <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_C_V2_Val2_0_0(ci, cj, 90, 0.6, 0.6)
                            End If
                        End If
                    End If
                    ch_Teki1_1_C_V2_Val2_0_0_x(ci, cj) += ch_Teki1_1_C_V2_Val2_0_0_dx(ci, cj) * Math.Cos(ch_Teki1_1_C_V2_Val2_0_0_dr(ci, cj))
                    ch_Teki1_1_C_V2_Val2_0_0_y(ci, cj) += ch_Teki1_1_C_V2_Val2_0_0_dy(ci, cj) * Math.Sin(ch_Teki1_1_C_V2_Val2_0_0_dr(ci, cj))
                    ' The retire bounds and parked state match the Val1 set, so a retired slot is
                    ' ready for PutTeki1_1_C_V2_Val2_0_0 again.
                    If (ch_Teki1_1_C_V2_Val2_0_0_x(ci, cj) <= (-130 + WG) Or _
                        ch_Teki1_1_C_V2_Val2_0_0_x(ci, cj) >= (B270 + WG + 130) Or _
                        ch_Teki1_1_C_V2_Val2_0_0_y(ci, cj) <= -60 Or _
                        ch_Teki1_1_C_V2_Val2_0_0_y(ci, cj) >= (B480 + 60)) Then
                        ch_Teki1_1_C_V2_Val2_0_0_x(ci, cj) = B270 + 2550
                        ch_Teki1_1_C_V2_Val2_0_0_y(ci, cj) = (B480 - 10) / 2
                        ch_Teki1_1_C_V2_Val2_0_0_dx(ci, cj) = 0
                        ch_Teki1_1_C_V2_Val2_0_0_dy(ci, cj) = 0
                        ch_Teki1_1_C_V2_Val2_0_0_active(ci, cj) = 0
                    End If
                    ' Uses the same 30×40 hit box around ch_Jiki1_1_Px/Py as the Val1 set. It only
                    ' ever sets ch_Jiki1_1_BonBon to 1.
                    If (ch_Teki1_1_C_V2_Val2_0_0_x(ci, cj) > 0) Then
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_C_V2_Val2_0_0_x(ci, cj) >= ch_Jiki1_1_Px + 20 And _
                                ch_Teki1_1_C_V2_Val2_0_0_x(ci, cj) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_C_V2_Val2_0_0_y(ci, cj) >= ch_Jiki1_1_Py + 30 And _
                                    ch_Teki1_1_C_V2_Val2_0_0_y(ci, cj) <= ch_Jiki1_1_Py + 70) Then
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
    ''' Draws only stage 6, source 34, with the same 18×44 image the Val1 set uses for that source.
    ''' It follows the same rotate-then-centre steps as DrawTeki1_1_C_V2_Val1_0_0.
    ''' </summary>
    Private Sub DrawTeki1_1_C_V2_Val2_0_0(ByVal CanvasWork As Bitmap)
        Dim G_CH As Graphics
        Dim M_CH As System.Drawing.Drawing2D.Matrix
        If (m_Back_No = 6) Then
            For ci As Integer = 34 To 34
                For cj As Integer = 0 To 39
                    If (ch_Teki1_1_C_V2_Val2_0_0_active(ci, cj) = 1) Then
                        ' ﾑｰﾋﾞﾝｸﾞ座標ﾏｯﾋﾟﾝｸﾞ&ｷｬﾝﾊﾞｽ座標定義
                        M_CH = New System.Drawing.Drawing2D.Matrix
                        M_CH.RotateAt(CType((-90 + (ch_Teki1_1_C_V2_Val2_0_0_dr(ci, cj) * 180 / Math.PI)), Integer), _
                            New Point(ch_Teki1_1_C_V2_Val2_0_0_x(ci, cj), ch_Teki1_1_C_V2_Val2_0_0_y(ci, cj)))
                        G_CH = Graphics.FromImage(CanvasWork)
                        G_CH.Transform = M_CH
                        If (ci = 34) Then
                            G_CH.DrawImage(PicSt6_Sfs5_3_Val03.Image, _
                                New Rectangle( _
                                    (New Point(ch_Teki1_1_C_V2_Val2_0_0_x(ci, cj) - (18 \ 2), ch_Teki1_1_C_V2_Val2_0_0_y(ci, cj) - (44 \ 2))), (New Size(18, 44))), _
                                New Rectangle((New Point(0, 0)), (New Size(18, 44))), _
                                GraphicsUnit.Pixel)
                        End If
                        G_CH.Dispose()
                        M_CH.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Resets all 65×60 slots of the C_V3_Val0 set and each source's counter. The 60 slots form
    ''' three groups of 20 that Put aims differently.
    ''' </summary>
    Private Sub InitTeki1_1_C_V3_Val0_0_0()
        For ci As Integer = 0 To 64
            For cj As Integer = 0 To 59
                ch_Teki1_1_C_V3_Val0_0_0_x(ci, cj) = B270 + 2550
                ch_Teki1_1_C_V3_Val0_0_0_y(ci, cj) = (B480 - 10) / 2
                ch_Teki1_1_C_V3_Val0_0_0_dx(ci, cj) = 0
                ch_Teki1_1_C_V3_Val0_0_0_dy(ci, cj) = 0
                ch_Teki1_1_C_V3_Val0_0_0_dr(ci, cj) = 0
                ch_Teki1_1_C_V3_Val0_0_0_drt(ci, cj) = 0
                ch_Teki1_1_C_V3_Val0_0_0_acnt(ci, cj) = 0
                ch_Teki1_1_C_V3_Val0_0_0_stf(ci, cj) = 0
                ch_Teki1_1_C_V3_Val0_0_0_bonbon(ci, cj) = 0
                ch_Teki1_1_C_V3_Val0_0_0_bonbon_cnt(ci, cj) = 0
                ch_Teki1_1_C_V3_Val0_0_0_active(ci, cj) = 0
            Next
            ch_Teki1_1_C_V3_Val0_0_0_cnt(ci) = 0
        Next
    End Sub

    ''' <summary>
    ''' Activates an inactive slot and places it by stage. Stages 1 and 2 spawn it on a circle
    ''' around (Px+15, Py+15) at the angle Mr1_1 (offset by 180 in stage 2), then aim the three
    ''' 20-slot groups at that angle, +8 and −8 degrees. Stage 6 only sets a position and leaves dr
    ''' as it was, which is 0 right after Init.
    ''' </summary>
    Private Sub PutTeki1_1_C_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_C_V3_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            If (m_Back_No = 1) Then
                If (Kazu0 = 54) Then
                    If (Kazu1 >= 0 And Kazu1 <= 59) Then
                        ' Stage 1, source 54, radius 34. For example, with Mr1_1 = 90 the slot
                        ' starts at (Px+15, Py+49).
                        ch_Teki1_1_C_V3_Val0_0_0_x(Kazu0, Kazu1) = _
                            ch_Teki1_1_Px(Kazu0) + 15 _
                                                 + (34 * Math.Cos(((0) + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180))
                        ch_Teki1_1_C_V3_Val0_0_0_y(Kazu0, Kazu1) = _
                            ch_Teki1_1_Py(Kazu0) + 15 _
                                                 + (34 * Math.Sin(((0) + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180))
                    End If
                    ' In this example, group 0–19 heads 90°, group 20–39 heads 98° and group 40–59
                    ' heads 82°, a three-way spread.
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ch_Teki1_1_C_V3_Val0_0_0_dr(Kazu0, Kazu1) = ((0) + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_C_V3_Val0_0_0_dr(Kazu0, Kazu1) = ((8) + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 40 And Kazu1 <= 59) Then
                        ch_Teki1_1_C_V3_Val0_0_0_dr(Kazu0, Kazu1) = ((-8) + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If
            If (m_Back_No = 2) Then
                If (Kazu0 = 40 Or Kazu0 = 41) Then
                    If (Kazu1 >= 0 And Kazu1 <= 59) Then
                        ' Stage 2, sources 40 and 41, radius 91 on the far side (180 + Mr1_1). For
                        ' example, with Mr1_1 = 0 the slot starts at (Px − 76, Py + 15) and heads
                        ' 180°, toward −x, with the other groups at 188° and 172°.
                        ch_Teki1_1_C_V3_Val0_0_0_x(Kazu0, Kazu1) = _
                            ch_Teki1_1_Px(Kazu0) + 15 _
                                                 + (91 * Math.Cos(((180) + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180))
                        ch_Teki1_1_C_V3_Val0_0_0_y(Kazu0, Kazu1) = _
                            ch_Teki1_1_Py(Kazu0) + 15 _
                                                 + (91 * Math.Sin(((180) + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180))
                    End If
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ch_Teki1_1_C_V3_Val0_0_0_dr(Kazu0, Kazu1) = ((180) + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_C_V3_Val0_0_0_dr(Kazu0, Kazu1) = ((188) + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If (Kazu1 >= 40 And Kazu1 <= 59) Then
                        ch_Teki1_1_C_V3_Val0_0_0_dr(Kazu0, Kazu1) = ((172) + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If
            ' Stage 6, sources 0–6 start 24 below (Px+15, Py+15), with no heading set here.
            If (m_Back_No = 6) Then
                If (Kazu0 >= 0 And Kazu0 <= 6) Then
                    If (Kazu1 >= 0 And Kazu1 <= 59) Then
                        ch_Teki1_1_C_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                        ch_Teki1_1_C_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 24
                    End If
                End If
            End If
            ' All three groups launch at speed 15, faster than the C_V2 sets' 10.
            If (Kazu1 >= 0 And Kazu1 <= 59) Then
                ch_Teki1_1_C_V3_Val0_0_0_dx(Kazu0, Kazu1) = 15
                ch_Teki1_1_C_V3_Val0_0_0_dy(Kazu0, Kazu1) = 15
            End If
            ' Resets the slot's turn timer and flags on every launch, so a reused slot starts
            ' fresh.
            ch_Teki1_1_C_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Fires slot i of all three groups (i, 20+i, 40+i) together when the counter equals 5·i, so
    ''' each shot is a full three-way spread.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) = _
            (5 * (i))) Then
            Call PutTeki1_1_C_V3_Val0_0_0(Kazu0, 0 + (i))
            Call PutTeki1_1_C_V3_Val0_0_0(Kazu0, 20 + (i))
            Call PutTeki1_1_C_V3_Val0_0_0(Kazu0, 40 + (i))
        End If
    End Sub

    ''' <summary>
    ''' Same three-slot launch as SetPtn5, but spaced 3 counts apart. The multiplier 3·1·1 equals 3,
    ''' so slot 4 fires at count 12.
    ''' </summary>
    Private Sub SetPtn3Teki1_1_C_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) = _
            (3 * 1 * 1 * (i))) Then
            Call PutTeki1_1_C_V3_Val0_0_0(Kazu0, 0 + (i))
            Call PutTeki1_1_C_V3_Val0_0_0(Kazu0, 20 + (i))
            Call PutTeki1_1_C_V3_Val0_0_0(Kazu0, 40 + (i))
        End If
    End Sub

End Class
