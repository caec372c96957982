' Spawns, moves and draws rings of enemy sprites held in parallel two-dimensional arrays indexed
' by group and slot, each slot keeping position, per-axis speed, heading in radians, a turn timer,
' flags and an active marker. Init routines park every slot and zero the per-group counters, so
' they must run first. Set routines bump a group's counter each call and, via the SetPtn helpers,
' pass matching slots to Put, which places only idle slots. The move routine steps, retires and
' hit-tests active slots, and the Draw routines paint them onto the given bitmap. m_Back_No picks
' which stage's groups, geometry and images apply.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '***************************************************************
    '　敵データ　クラス１　共通サブルーチン
    '***************************************************************
    Private Sub DrawTeki1_1_C_R_V5_Val0_0_0(ByVal CanvasWork As Bitmap)
        '敵機を描く

        'ステージで指定して敵機を描く
        If (m_Back_No = 1) Then

            ' Stage 1 draws only group 54, slots 0 to 99, and a slot is painted only while its
            ' active marker is 1.
            For ie0 As Integer = 54 To 54
                For ie1 As Integer = 0 To 99

                    If (ch_Teki1_1_C_R_V5_Val0_0_0_active(ie0, ie1) = 1) Then

                        ' The heading is stored in radians and converted to degrees minus 90,
                        ' which CType then rounds to a whole degree; the enemy's own point is the
                        ' pivot. A heading of π/2 (90°, straight down, since screen y grows
                        ' downward) gives 0, so the image is drawn as stored, and a heading of π
                        ' (moving left) gives 90.
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        '座標変換行列を作る
                        myMatrix.RotateAt(CType((-90 + ch_Teki1_1_C_R_V5_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), Integer), New Point(CType(ch_Teki1_1_C_R_V5_Val0_0_0_x(ie0, ie1), Integer), CType(ch_Teki1_1_C_R_V5_Val0_0_0_y(ie0, ie1), Integer)))

                        Dim Gra1 As Graphics
                        Gra1 = Graphics.FromImage(CanvasWork)

                        ' The transform makes the DrawImage below rotate about the point it is
                        ' centred on. The destination rectangle starts half the sprite size up and
                        ' left of (x, y), here 10 and 24 for a 20 by 48 image. The source
                        ' rectangle copies the image's top-left 20 by 48 pixels at 1:1.
                        Gra1.Transform = myMatrix

                        '横20,縦48のキャラを縮小なしで描く
                        Gra1.DrawImage( _
                                PicTeki2_0_11_Val04.Image, _
                                New Rectangle( _
                                    New Point(CType(ch_Teki1_1_C_R_V5_Val0_0_0_x(ie0, ie1) - 10, Integer), _
                                    CType(ch_Teki1_1_C_R_V5_Val0_0_0_y(ie0, ie1) - 24, Integer)), New Size(20, 48)), _
                                    New Rectangle(New Point(0, 0), New Size(20, 48)), _
                                    GraphicsUnit.Pixel _
                                )
                        ' A new Graphics and Matrix are made for every active enemy and released
                        ' here, before the next slot is visited.
                        Gra1.Dispose()
                        myMatrix.Dispose()

                    End If

                Next
            Next

        End If

        'ステージで指定して敵機を描く
        If (m_Back_No = 5) Then

            ' Stage 5 uses the same group 54 and slot range with a 24 by 56 image, so the offsets
            ' become 12 and 28 to keep it centred on the pivot.
            For ie0 As Integer = 54 To 54
                For ie1 As Integer = 0 To 99

                    If (ch_Teki1_1_C_R_V5_Val0_0_0_active(ie0, ie1) = 1) Then

                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        '座標変換行列を作る
                        myMatrix.RotateAt(CType((-90 + ch_Teki1_1_C_R_V5_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), Integer), New Point(CType(ch_Teki1_1_C_R_V5_Val0_0_0_x(ie0, ie1), Integer), CType(ch_Teki1_1_C_R_V5_Val0_0_0_y(ie0, ie1), Integer)))

                        Dim Gra1 As Graphics
                        Gra1 = Graphics.FromImage(CanvasWork)

                        Gra1.Transform = myMatrix

                        Gra1.DrawImage( _
                                PicTeki2_0_15_Val02.Image, _
                                New Rectangle( _
                                    New Point(CType(ch_Teki1_1_C_R_V5_Val0_0_0_x(ie0, ie1) - 12, Integer), _
                                    CType(ch_Teki1_1_C_R_V5_Val0_0_0_y(ie0, ie1) - 28, Integer)), New Size(24, 56)), _
                                    New Rectangle(New Point(0, 0), New Size(24, 56)), _
                                    GraphicsUnit.Pixel _
                                )
                        Gra1.Dispose()
                        myMatrix.Dispose()

                    End If

                Next
            Next

        End If

        'ステージで指定して敵機を描く
        If (m_Back_No = 6) Then

            ' Stage 6 again draws group 54, this time with a 16 by 42 image offset by 8 and 21.
            For ie0 As Integer = 54 To 54
                For ie1 As Integer = 0 To 99

                    If (ch_Teki1_1_C_R_V5_Val0_0_0_active(ie0, ie1) = 1) Then

                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        '座標変換行列を作る
                        myMatrix.RotateAt(CType((-90 + ch_Teki1_1_C_R_V5_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), Integer), New Point(CType(ch_Teki1_1_C_R_V5_Val0_0_0_x(ie0, ie1), Integer), CType(ch_Teki1_1_C_R_V5_Val0_0_0_y(ie0, ie1), Integer)))

                        Dim Gra1 As Graphics
                        Gra1 = Graphics.FromImage(CanvasWork)

                        Gra1.Transform = myMatrix

                        Gra1.DrawImage( _
                                PicSt6_Sfs7_1_Val02.Image, _
                                New Rectangle( _
                                    New Point(CType(ch_Teki1_1_C_R_V5_Val0_0_0_x(ie0, ie1) - 8, Integer), _
                                    CType(ch_Teki1_1_C_R_V5_Val0_0_0_y(ie0, ie1) - 21, Integer)), New Size(16, 42)), _
                                    New Rectangle(New Point(0, 0), New Size(16, 42)), _
                                    GraphicsUnit.Pixel _
                                )
                        Gra1.Dispose()
                        myMatrix.Dispose()

                    End If

                Next
            Next

        End If

        'ステージで指定して敵機を描く
        If (m_Back_No = 7) Then

            ' Stage 7 walks groups 22 to 25. The matrix and Graphics are set up once per active
            ' enemy, and the image is then chosen by group.
            For ie0 As Integer = 22 To 25
                For ie1 As Integer = 0 To 99

                    If (ch_Teki1_1_C_R_V5_Val0_0_0_active(ie0, ie1) = 1) Then

                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        '座標変換行列を作る
                        myMatrix.RotateAt(CType((-90 + ch_Teki1_1_C_R_V5_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), Integer), New Point(CType(ch_Teki1_1_C_R_V5_Val0_0_0_x(ie0, ie1), Integer), CType(ch_Teki1_1_C_R_V5_Val0_0_0_y(ie0, ie1), Integer)))

                        Dim Gra1 As Graphics
                        Gra1 = Graphics.FromImage(CanvasWork)


                        Gra1.Transform = myMatrix

                        ' Groups 22, 23 and 24 share an 18 by 46 image centred with offsets 9 and
                        ' 23.
                        If (ie0 >= 22 And ie0 <= 24) Then

                            Gra1.DrawImage( _
                                PicSt7_Sfs5_1_Val00.Image, _
                                New Rectangle( _
                                    New Point(CType(ch_Teki1_1_C_R_V5_Val0_0_0_x(ie0, ie1) - 9, Integer), _
                                    CType(ch_Teki1_1_C_R_V5_Val0_0_0_y(ie0, ie1) - 23, Integer)), New Size(18, 46)), _
                                    New Rectangle(New Point(0, 0), New Size(18, 46)), _
                                    GraphicsUnit.Pixel _
                                )

                        End If

                        ' Group 25 uses a 16 by 42 image centred with offsets 8 and 21. The two
                        ' group tests do not overlap, so exactly one image is drawn per enemy.
                        If (ie0 = 25) Then

                            Gra1.DrawImage( _
                                PicSt7_Sfs6_1_Val00.Image, _
                                New Rectangle( _
                                    New Point(CType(ch_Teki1_1_C_R_V5_Val0_0_0_x(ie0, ie1) - 8, Integer), _
                                    CType(ch_Teki1_1_C_R_V5_Val0_0_0_y(ie0, ie1) - 21, Integer)), New Size(16, 42)), _
                                    New Rectangle(New Point(0, 0), New Size(16, 42)), _
                                    GraphicsUnit.Pixel _
                                )

                        End If
                        Gra1.Dispose()
                        myMatrix.Dispose()


                    End If

                Next
            Next

        End If

    End Sub

    '***************************************************************
    '　敵データ　クラス１　共通サブルーチン
    '***************************************************************
    Private Sub InitTeki1_1_C_V7_Val0_0_0()
        '全ての敵データを初期化する

        For ib0 As Integer = 0 To 64
            For ib1 As Integer = 0 To 139

                ' Every slot of groups 0 to 64 is parked at x = B270 + 2550 and y = (B480 - 10) /
                ' 2, the same values the move routine writes when it retires a slot. Speeds,
                ' heading, timer and flags are cleared, and the active marker is set to 0 so Put
                ' may reuse the slot.
                ch_Teki1_1_C_V7_Val0_0_0_x(ib0, ib1) = B270 + 2550
                ch_Teki1_1_C_V7_Val0_0_0_y(ib0, ib1) = (B480 - 10) / 2
                ch_Teki1_1_C_V7_Val0_0_0_dx(ib0, ib1) = 0
                ch_Teki1_1_C_V7_Val0_0_0_dy(ib0, ib1) = 0
                ch_Teki1_1_C_V7_Val0_0_0_dr(ib0, ib1) = 0
                ch_Teki1_1_C_V7_Val0_0_0_drt(ib0, ib1) = 0
                ch_Teki1_1_C_V7_Val0_0_0_acnt(ib0, ib1) = 0
                ch_Teki1_1_C_V7_Val0_0_0_stf(ib0, ib1) = 0
                ch_Teki1_1_C_V7_Val0_0_0_bonbon(ib0, ib1) = 0
                ch_Teki1_1_C_V7_Val0_0_0_bonbon_cnt(ib0, ib1) = 0
                ch_Teki1_1_C_V7_Val0_0_0_active(ib0, ib1) = 0

            Next
            ' Resetting the per-group counter restarts the spawn cycle that
            ' SetTeki1_1_C_V7_Val0_0_0 drives.
            ch_Teki1_1_C_V7_Val0_0_0_cnt(ib0) = 0

        Next

    End Sub

    ''' <summary>
    ''' Places and activates one slot, but only when its active marker is 0, so repeated calls on a
    ''' slot still in flight change nothing. Position and heading are set only on stage 5 for groups
    ''' 40 and 41. Elsewhere the slot keeps whatever position and heading it already holds, while
    ''' its speed, timer and flags are still reset.
    ''' </summary>
    Private Sub PutTeki1_1_C_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        '敵をセット

        If (ch_Teki1_1_C_V7_Val0_0_0_active(Kazu0, Kazu1) = 0) Then

            'ステージで指定して敵機を描く
            If (m_Back_No = 5) Then

                'ステージで指定して敵機を描く
                If ((Kazu0 = 40 Or Kazu0 = 41)) Then

                    ' The start point lies on a circle of radius 95 around the group's (Px + 15,
                    ' Py + 15), at the group's Mr1_1 angle in degrees. For example, Mr1_1 = 90
                    ' gives cos 0 and sin 1, so the slot starts at (Px + 15, Py + 110).
                    If (Kazu1 >= 0 And Kazu1 <= 139) Then
                        '基準座標を得る
                        ch_Teki1_1_C_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 95.00 * Math.Cos(((0 + ch_Teki1_1_Mr1_1(Kazu0))) * Math.PI / 180)
                        ch_Teki1_1_C_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 95.00 * Math.Sin(((0 + ch_Teki1_1_Mr1_1(Kazu0))) * Math.PI / 180)
                    End If
                    ' Slots are split into seven bands of 20. Each band's heading is Mr1_1 plus 0,
                    ' +8, -8, +16, -16, +24 or -24 degrees, converted to radians, giving a fan
                    ' that opens symmetrically around the group's angle. Slot 65, for example,
                    ' falls in band 60 to 79 and heads at Mr1_1 + 16 degrees.
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ch_Teki1_1_C_V7_Val0_0_0_dr(Kazu0, Kazu1) = ((0 + ch_Teki1_1_Mr1_1(Kazu0))) * Math.PI / 180
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_C_V7_Val0_0_0_dr(Kazu0, Kazu1) = ((8 + ch_Teki1_1_Mr1_1(Kazu0))) * Math.PI / 180
                    End If
                    If (Kazu1 >= 40 And Kazu1 <= 59) Then
                        ch_Teki1_1_C_V7_Val0_0_0_dr(Kazu0, Kazu1) = (((-8 + ch_Teki1_1_Mr1_1(Kazu0)))) * Math.PI / 180
                    End If
                    If (Kazu1 >= 60 And Kazu1 <= 79) Then
                        ch_Teki1_1_C_V7_Val0_0_0_dr(Kazu0, Kazu1) = ((16 + ch_Teki1_1_Mr1_1(Kazu0))) * Math.PI / 180
                    End If
                    If (Kazu1 >= 80 And Kazu1 <= 99) Then
                        ch_Teki1_1_C_V7_Val0_0_0_dr(Kazu0, Kazu1) = (((-16 + ch_Teki1_1_Mr1_1(Kazu0)))) * Math.PI / 180
                    End If
                    If (Kazu1 >= 100 And Kazu1 <= 119) Then
                        ch_Teki1_1_C_V7_Val0_0_0_dr(Kazu0, Kazu1) = ((24 + ch_Teki1_1_Mr1_1(Kazu0))) * Math.PI / 180
                    End If
                    If (Kazu1 >= 120 And Kazu1 <= 139) Then
                        ch_Teki1_1_C_V7_Val0_0_0_dr(Kazu0, Kazu1) = (((-24 + ch_Teki1_1_Mr1_1(Kazu0)))) * Math.PI / 180
                    End If

                End If

            End If

            ' Both axis speeds are 15, so the move routine advances the slot 15 pixels per call
            ' along its heading.
            If (Kazu1 >= 0 And Kazu1 <= 139) Then
                ch_Teki1_1_C_V7_Val0_0_0_dx(Kazu0, Kazu1) = 15
                ch_Teki1_1_C_V7_Val0_0_0_dy(Kazu0, Kazu1) = 15

            End If
            ch_Teki1_1_C_V7_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V7_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V7_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V7_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V7_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The active marker is set last; from the next move or draw pass on, the slot is
            ' stepped, hit-tested and painted.
            ch_Teki1_1_C_V7_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

    ''' <summary>
    ''' Fires one wave: when the group counter equals 5 × i, it places slot i of each of the seven
    ''' bands (i, 20 + i, up to 120 + i), so all seven directions of the fan launch together. With i
    ''' = 4 the wave goes out when the counter reads 20.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If (ch_Teki1_1_C_V7_Val0_0_0_cnt(Kazu0) = (5 * i)) Then

            PutTeki1_1_C_V7_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_V7_Val0_0_0(Kazu0, (20 + i))
            PutTeki1_1_C_V7_Val0_0_0(Kazu0, (40 + i))
            PutTeki1_1_C_V7_Val0_0_0(Kazu0, (60 + i))
            PutTeki1_1_C_V7_Val0_0_0(Kazu0, (80 + i))
            PutTeki1_1_C_V7_Val0_0_0(Kazu0, (100 + i))
            PutTeki1_1_C_V7_Val0_0_0(Kazu0, (120 + i))

        End If

    End Sub

    ''' <summary>
    ''' Launches the same seven-slot wave as the 5 × i version but spaced three counts apart, so i =
    ''' 10 launches at a count of 30.
    ''' </summary>
    Private Sub SetPtn3Teki1_1_C_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If (ch_Teki1_1_C_V7_Val0_0_0_cnt(Kazu0) = (3 * i)) Then

            PutTeki1_1_C_V7_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_V7_Val0_0_0(Kazu0, (20 + i))
            PutTeki1_1_C_V7_Val0_0_0(Kazu0, (40 + i))
            PutTeki1_1_C_V7_Val0_0_0(Kazu0, (60 + i))
            PutTeki1_1_C_V7_Val0_0_0(Kazu0, (80 + i))
            PutTeki1_1_C_V7_Val0_0_0(Kazu0, (100 + i))
            PutTeki1_1_C_V7_Val0_0_0(Kazu0, (120 + i))

        End If

    End Sub

    ''' <summary>
    ''' The counter is incremented before the checks, so the value compared is at least 1.
    ''' </summary>
    Private Sub SetTeki1_1_C_V7_Val0_0_0(ByVal Kazu0 As Integer)
        'フレーム数カウンタセット
        ch_Teki1_1_C_V7_Val0_0_0_cnt(Kazu0) += 1

        'ステージで指定して敵機を描く
        If (m_Back_No = 5) Then

            'ステージで指定して敵機を描く
            If ((Kazu0 = 40 Or Kazu0 = 41)) Then

                ' Every i from 0 to 19 is tried on each call, but at most one i can match the
                ' counter, so one wave of seven enemies leaves every fifth count.
                For i As Integer = 0 To 19

                    SetPtn5Teki1_1_C_V7_Val0_0_0(Kazu0, i)

                Next

                ' 125 - 30 is 95, the count at which i = 19 fires. The reset comes after that wave
                ' is placed, so the next call sees 1 and the cycle repeats every 95 calls.
                If (ch_Teki1_1_C_V7_Val0_0_0_cnt(Kazu0) >= 125 - 30) Then
                    ch_Teki1_1_C_V7_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Sets a slot's heading outright from whole degrees, with no timer involved.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_V5_1_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer)

        ch_Teki1_1_C_V7_Val0_0_0_dr(ie0, ie1) = ((KakuDo0)) * Math.PI / 180

    End Sub
    ''' <summary>
    ''' Turns a slot on a 401-call timer counted in drt. Calls 1 to 11 hold the heading at KakuDo0,
    ''' calls 12 to 74 add KakuDo1 degrees each, and calls 75 to 400 add KakuDo2 degrees each. Call
    ''' 401 only clears the timer, so the next call snaps the heading back to KakuDo0.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_V7_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

        ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) += 1
        If (ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) <= 11) Then
            ch_Teki1_1_C_V7_Val0_0_0_dr(ie0, ie1) = ((KakuDo0)) * Math.PI / 180
        End If
        If (ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) <= 74) Then
            ' 63 calls fall in this range; with KakuDo0 = 90 and KakuDo1 = 2, the heading reaches
            ' 90 + 126 = 216 degrees by call 74.
            ch_Teki1_1_C_V7_Val0_0_0_dr(ie0, ie1) += (KakuDo1) * Math.PI / 180
        End If

        If (ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) <= 400) Then
            ' 326 calls fall in this range, so KakuDo2 = 0.5 adds another 163 degrees before the
            ' timer wraps.
            ch_Teki1_1_C_V7_Val0_0_0_dr(ie0, ie1) += (KakuDo2) * Math.PI / 180


        End If
        If (ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) >= 401) Then
            ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub

    ''' <summary>
    ''' Runs over all groups 0 to 64 and slots 0 to 139 on each call; only active slots are touched.
    ''' </summary>
    Private Sub MoveTeki1_1_C_V7_Val0_0_0()

        '敵機を動かす
        For ie0 As Integer = 0 To 64
            For ie1 As Integer = 0 To 139

                If (ch_Teki1_1_C_V7_Val0_0_0_active(ie0, ie1) = 1) Then
                    ' Position moves by speed times the cosine and sine of the heading. With dx =
                    ' dy = 15 and a heading of π (180°), x drops by 15 and y stays put.
                    ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_C_V7_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_C_V7_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_C_V7_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_C_V7_Val0_0_0_dr(ie0, ie1))

                    ' A slot is retired once it reaches -130 or B270 + (WG * 2) + 130
                    ' horizontally, or -60 or B480 + 60 vertically.
                    If (ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) <= -130 _
                            Or ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) >= B270 + (WG * 2) + 130 _
                            Or ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) <= -60 _
                            Or ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) >= B480 + 60) Then

                        ' Retiring parks the slot at the Init coordinates, stops it and clears the
                        ' active marker so Put may reuse it. Its heading and timer stay as they
                        ' were until Put or Init resets them.
                        ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) = B270 + 2550
                        ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) = (B480 - 10) / 2
                        ch_Teki1_1_C_V7_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_C_V7_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_C_V7_Val0_0_0_active(ie0, ie1) = 0

                    End If

                    '敵がステージに出現しているならば
                    If (ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) > 0) Then

                        '敵機と自機がぶつかったかを調べる

                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then

                            ' The hit test uses only the enemy's point, which must lie from Px +
                            ' 20 to Px + 50 across and from Py + 30 to Py + 70 down of the
                            ' player's position, a 30 by 40 box. For a player at (100, 200), an
                            ' enemy at (130, 250) hits.
                            If (ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And _
                                    ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50) Then

                                If (ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And _
                                        ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70) Then

                                    ' A hit only sets the player's ch_Jiki1_1_BonBon flag; the
                                    ' enemy stays active and keeps moving.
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
    ''' Stage 5 draws groups 40 and 41, slots 0 to 139, the same groups that the V7 Put routine
    ''' positions on that stage.
    ''' </summary>
    Private Sub DrawTeki1_1_C_V7_Val0_0_0(ByVal CanvasWork As Bitmap)
        '敵機を描く
        If (m_Back_No = 5) Then

            For ie0 As Integer = 40 To 41
                For ie1 As Integer = 0 To 139

                    If (ch_Teki1_1_C_V7_Val0_0_0_active(ie0, ie1) = 1) Then

                        ' Uses the same rotation as the other draw routines: heading in degrees
                        ' minus 90, rounded, pivoting on the enemy's point.
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        '座標変換行列を作る
                        myMatrix.RotateAt(CType((-90 + ch_Teki1_1_C_V7_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), Integer), New Point(CType(ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1), Integer), CType(ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1), Integer)))

                        Dim Gra1 As Graphics
                        Gra1 = Graphics.FromImage(CanvasWork)


                        Gra1.Transform = myMatrix

                        ' The 26 by 50 image is offset by 13 and 25 so its centre sits on the
                        ' pivot.
                        Gra1.DrawImage( _
                            PicTeki1_0_7_Val02.Image, _
                                New Rectangle( _
                                New Point(CType(ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) - 13, Integer), _
                                    CType(ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) - 25, Integer)), _
                                    New Size(26, 50) _
                                ), _
                            New Rectangle(New Point(0, 0), New Size(26, 50)), _
                                GraphicsUnit.Pixel _
                                )
                        Gra1.Dispose()
                        myMatrix.Dispose()


                    End If

                Next
            Next

        End If

    End Sub

    '***************************************************************
    '　敵データ　クラス１　共通サブルーチン
    '***************************************************************
    Private Sub InitTeki1_1_C_L_V7_Val0_0_0()
        '全ての敵データを初期化する

        For ib0 As Integer = 0 To 64
            ' Parks slots exactly as the V7 init does, but on the separate C_L arrays with their
            ' own per-group counters.
            For ib1 As Integer = 0 To 139

                ch_Teki1_1_C_L_V7_Val0_0_0_x(ib0, ib1) = B270 + 2550
                ch_Teki1_1_C_L_V7_Val0_0_0_y(ib0, ib1) = (B480 - 10) / 2
                ch_Teki1_1_C_L_V7_Val0_0_0_dx(ib0, ib1) = 0
                ch_Teki1_1_C_L_V7_Val0_0_0_dy(ib0, ib1) = 0
                ch_Teki1_1_C_L_V7_Val0_0_0_dr(ib0, ib1) = 0
                ch_Teki1_1_C_L_V7_Val0_0_0_drt(ib0, ib1) = 0
                ch_Teki1_1_C_L_V7_Val0_0_0_acnt(ib0, ib1) = 0
                ch_Teki1_1_C_L_V7_Val0_0_0_stf(ib0, ib1) = 0
                ch_Teki1_1_C_L_V7_Val0_0_0_bonbon(ib0, ib1) = 0
                ch_Teki1_1_C_L_V7_Val0_0_0_bonbon_cnt(ib0, ib1) = 0
                ch_Teki1_1_C_L_V7_Val0_0_0_active(ib0, ib1) = 0

            Next
            ch_Teki1_1_C_L_V7_Val0_0_0_cnt(ib0) = 0

        Next

    End Sub
    ''' <summary>
    ''' Works like the V7 placement, but on stage 4 for group 54 only, with radius 201, a start
    ''' angle turned by 216 degrees, headings turned by 180 degrees and speed 16.
    ''' </summary>
    Private Sub PutTeki1_1_C_L_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        '敵をセット

        If (ch_Teki1_1_C_L_V7_Val0_0_0_active(Kazu0, Kazu1) = 0) Then

            'ステージで指定して敵機を描く
            If (m_Back_No = 4) Then

                'ステージで指定して敵機を描く
                If ((Kazu0 = 54)) Then

                    ' With Mr1_1 = 0 the start angle is 216 degrees, where cos ≈ -0.809 and sin ≈
                    ' -0.588. The slot therefore starts about 162.6 left of and 118.1 above (Px +
                    ' 15, Py + 15).
                    If (Kazu1 >= 0 And Kazu1 <= 139) Then
                        '基準座標を得る
                        '216を プラス 
                        ch_Teki1_1_C_L_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 201.00 * Math.Cos(((216 + ch_Teki1_1_Mr1_1(Kazu0))) * Math.PI / 180)
                        '216を プラス 
                        ch_Teki1_1_C_L_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 201.00 * Math.Sin(((216 + ch_Teki1_1_Mr1_1(Kazu0))) * Math.PI / 180)

                    End If

                    ' Bands of 20 slots get headings of 180 + Mr1_1 plus 0, +8, -8, +16, -16, +24
                    ' or -24 degrees. With Mr1_1 = 0 the centre band moves straight left, since
                    ' cos 180° is -1 and sin 180° is 0.
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        '180を プラス
                        ch_Teki1_1_C_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + ch_Teki1_1_Mr1_1(Kazu0))) * Math.PI / 180
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        '180を プラス
                        ch_Teki1_1_C_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 8 + ch_Teki1_1_Mr1_1(Kazu0))) * Math.PI / 180
                    End If
                    If (Kazu1 >= 40 And Kazu1 <= 59) Then
                        '180を プラス
                        ch_Teki1_1_C_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (180 - 8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If

                    If (Kazu1 >= 60 And Kazu1 <= 79) Then
                        '180を プラス
                        ch_Teki1_1_C_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 16 + ch_Teki1_1_Mr1_1(Kazu0))) * Math.PI / 180
                    End If
                    If (Kazu1 >= 80 And Kazu1 <= 99) Then
                        '180を プラス
                        ch_Teki1_1_C_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = ((180 - 16 + ch_Teki1_1_Mr1_1(Kazu0))) * Math.PI / 180
                    End If
                    If (Kazu1 >= 100 And Kazu1 <= 119) Then
                        '180を プラス
                        ch_Teki1_1_C_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + 24 + ch_Teki1_1_Mr1_1(Kazu0))) * Math.PI / 180
                    End If

                    If (Kazu1 >= 120 And Kazu1 <= 139) Then
                        '180を プラス
                        ch_Teki1_1_C_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = ((180 - 24 + ch_Teki1_1_Mr1_1(Kazu0))) * Math.PI / 180
                    End If

                End If

            End If


            ' Both speeds are 16, so these slots travel 16 pixels per move step.
            If (Kazu1 >= 0 And Kazu1 <= 139) Then
                ch_Teki1_1_C_L_V7_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_C_L_V7_Val0_0_0_dy(Kazu0, Kazu1) = 16

            End If
            ch_Teki1_1_C_L_V7_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V7_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V7_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_L_V7_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V7_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V7_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub
    ''' <summary>
    ''' Launches slot i of all seven C_L bands at once when the counter equals 5 × i.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_L_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If (ch_Teki1_1_C_L_V7_Val0_0_0_cnt(Kazu0) = (5 * i)) Then

            PutTeki1_1_C_L_V7_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_L_V7_Val0_0_0(Kazu0, (20 + i))
            PutTeki1_1_C_L_V7_Val0_0_0(Kazu0, (40 + i))
            PutTeki1_1_C_L_V7_Val0_0_0(Kazu0, (60 + i))
            PutTeki1_1_C_L_V7_Val0_0_0(Kazu0, (80 + i))
            PutTeki1_1_C_L_V7_Val0_0_0(Kazu0, (100 + i))
            PutTeki1_1_C_L_V7_Val0_0_0(Kazu0, (120 + i))

        End If

    End Sub
    ''' <summary>
    ''' Launches the same seven-slot wave with three-count spacing, so slot i goes out when the
    ''' counter equals 3 × i.
    ''' </summary>
    Private Sub SetPtn3Teki1_1_C_L_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If (ch_Teki1_1_C_L_V7_Val0_0_0_cnt(Kazu0) = (3 * i)) Then

            PutTeki1_1_C_L_V7_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_L_V7_Val0_0_0(Kazu0, (20 + i))
            PutTeki1_1_C_L_V7_Val0_0_0(Kazu0, (40 + i))
            PutTeki1_1_C_L_V7_Val0_0_0(Kazu0, (60 + i))
            PutTeki1_1_C_L_V7_Val0_0_0(Kazu0, (80 + i))
            PutTeki1_1_C_L_V7_Val0_0_0(Kazu0, (100 + i))
            PutTeki1_1_C_L_V7_Val0_0_0(Kazu0, (120 + i))

        End If

    End Sub
    ''' <summary>
    ''' Runs the same 95-call cycle as the V7 version, counted on the C_L counter and only on stage
    ''' 4 for group 54.
    ''' </summary>
    Private Sub SetTeki1_1_C_L_V7_Val0_0_0(ByVal Kazu0 As Integer)

        'フレーム数カウンタセット
        ch_Teki1_1_C_L_V7_Val0_0_0_cnt(Kazu0) += 1

        'ステージで指定して敵機を描く
        If (m_Back_No = 4) Then

            'ステージで指定して敵機を描く
            If ((Kazu0 = 54)) Then

                For i As Integer = 0 To 19

                    SetPtn5Teki1_1_C_L_V7_Val0_0_0(Kazu0, i)

                Next

                If (ch_Teki1_1_C_L_V7_Val0_0_0_cnt(Kazu0) >= 125 - 30) Then
                    ch_Teki1_1_C_L_V7_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If


        End If

    End Sub

    ''' <summary>
    ''' Sets a C_L slot's heading directly from whole degrees.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_L_V7_1_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer)

        ch_Teki1_1_C_L_V7_Val0_0_0_dr(ie0, ie1) = ((KakuDo0)) * Math.PI / 180

    End Sub

    ''' <summary>
    ''' Uses the same 401-call turn timer as the V7 version, on the C_L heading and timer arrays.
    ''' The heading is fixed at KakuDo0 for calls 1 to 11, turns KakuDo1 degrees per call through
    ''' call 74 and KakuDo2 per call through call 400, and then the timer clears.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_L_V7_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

        ch_Teki1_1_C_L_V7_Val0_0_0_drt(ie0, ie1) += 1
        If (ch_Teki1_1_C_L_V7_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_L_V7_Val0_0_0_drt(ie0, ie1) <= 11) Then
            ch_Teki1_1_C_L_V7_Val0_0_0_dr(ie0, ie1) = ((KakuDo0)) * Math.PI / 180
        End If
        If (ch_Teki1_1_C_L_V7_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_L_V7_Val0_0_0_drt(ie0, ie1) <= 74) Then
            ch_Teki1_1_C_L_V7_Val0_0_0_dr(ie0, ie1) += (KakuDo1) * Math.PI / 180
        End If

        If (ch_Teki1_1_C_L_V7_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_L_V7_Val0_0_0_drt(ie0, ie1) <= 400) Then
            ch_Teki1_1_C_L_V7_Val0_0_0_dr(ie0, ie1) += (KakuDo2) * Math.PI / 180


        End If
        If (ch_Teki1_1_C_L_V7_Val0_0_0_drt(ie0, ie1) >= 401) Then
            ch_Teki1_1_C_L_V7_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub

End Class
