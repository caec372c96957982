' Draws one family of rotated enemy sprites and runs a second family of straight-flying shots
' through reset, placement, per-tick emission, heading control and per-tick movement with a hit
' test. Both families keep their state in parallel two-dimensional arrays indexed by group (0 to
' 64) and slot (0 to 99), and active = 1 marks a live entry. The stage number m_Back_No decides
' which groups are used and with which shapes. The reset routine must run first so that every slot
' is parked and inactive. After that, the emitter bumps a per-group counter on each call and
' places five-shot fans through the placement routine, while the mover advances live shots, parks
' the ones that leave the field and sets ch_Jiki1_1_BonBon on contact.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '-----------------------
    ''' <summary>
    ''' Draws each active sprite of the stage's groups, rotated to its heading dr. Stages other than
    ''' 2, 3 and 4 draw nothing.
    ''' </summary>
    Private Sub DrawTeki1_1_C_V5_Val0_0_0(ByVal CanvasWork As Bitmap)
        ' A new Graphics and Matrix are built for each drawn sprite, so one sprite's rotation
        ' never carries over to the next.
        Dim mg As Graphics
        Dim mat As System.Drawing.Drawing2D.Matrix
        '--------------------------------------
        '群数
        '数
        If m_Back_No = 2 Then
            ' Only group 54 is scanned here. Slots in other groups are not drawn at this stage,
            ' even if they are active.
            For i1 = 54 To 54
                For i2 = 0 To 99
                    If ch_Teki1_1_C_V5_Val0_0_0_active(i1, i2) = 1 Then
                        mat = New System.Drawing.Drawing2D.Matrix()
                        ' dr is in radians. Converting it to degrees and subtracting 90 means a
                        ' heading of pi/2 (moving toward +y) gives 0, so the image is drawn as
                        ' stored. CInt rounds the angle to whole degrees, and the pivot is the
                        ' sprite's own x,y.
                        mat.RotateAt(CInt(-90 + ch_Teki1_1_C_V5_Val0_0_0_dr(i1, i2) * 180 / Math.PI), New Point(ch_Teki1_1_C_V5_Val0_0_0_x(i1, i2), ch_Teki1_1_C_V5_Val0_0_0_y(i1, i2)))
                        mg = Graphics.FromImage(CanvasWork)
                        mg.Transform = mat
                        ' The 32x42 destination rectangle starts at (x-16, y-21), which centres
                        ' the image on x,y. That keeps it aligned with the rotation pivot above.
                        mg.DrawImage(Me.PicTeki2_0_12_Val01.Image, New Rectangle(New Point(ch_Teki1_1_C_V5_Val0_0_0_x(i1, i2) - 16, ch_Teki1_1_C_V5_Val0_0_0_y(i1, i2) - 21), New Size(32, 42)), New Rectangle(New Point(0, 0), New Size(32, 42)), GraphicsUnit.Pixel)
                        ' Both objects are disposed inside the loop because a fresh pair is
                        ' created for every active slot.
                        mg.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If
        '-----------------------------------------
        If m_Back_No = 3 Then
            '40-41亀船
            For i1 = 40 To 41
                For i2 = 0 To 99
                    If ch_Teki1_1_C_V5_Val0_0_0_active(i1, i2) = 1 Then
                        mat = New System.Drawing.Drawing2D.Matrix()
                        mat.RotateAt(CInt(-90 + ch_Teki1_1_C_V5_Val0_0_0_dr(i1, i2) * 180 / Math.PI), New Point(ch_Teki1_1_C_V5_Val0_0_0_x(i1, i2), ch_Teki1_1_C_V5_Val0_0_0_y(i1, i2)))
                        mg = Graphics.FromImage(CanvasWork)
                        mg.Transform = mat
                        ' Groups 40 and 41 use a 50x44 image centred by the offsets 25 and 22. The
                        ' rotation rule is the same as for group 54.
                        mg.DrawImage(Me.PicTeki1_0_10_Val01.Image, New Rectangle(New Point(ch_Teki1_1_C_V5_Val0_0_0_x(i1, i2) - 25, ch_Teki1_1_C_V5_Val0_0_0_y(i1, i2) - 22), New Size(50, 44)), New Rectangle(New Point(0, 0), New Size(50, 44)), GraphicsUnit.Pixel)
                        mg.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
            For i1 = 54 To 54
                For i2 = 0 To 99
                    If ch_Teki1_1_C_V5_Val0_0_0_active(i1, i2) = 1 Then
                        mat = New System.Drawing.Drawing2D.Matrix()
                        mat.RotateAt(CInt(-90 + ch_Teki1_1_C_V5_Val0_0_0_dr(i1, i2) * 180 / Math.PI), New Point(ch_Teki1_1_C_V5_Val0_0_0_x(i1, i2), ch_Teki1_1_C_V5_Val0_0_0_y(i1, i2)))
                        mg = Graphics.FromImage(CanvasWork)
                        mg.Transform = mat
                        ' At this stage group 54 uses a narrower 22x44 image, centred by the
                        ' offsets 11 and 22.
                        mg.DrawImage(Me.PicTeki2_0_13_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V5_Val0_0_0_x(i1, i2) - 11, ch_Teki1_1_C_V5_Val0_0_0_y(i1, i2) - 22), New Size(22, 44)), New Rectangle(New Point(0, 0), New Size(22, 44)), GraphicsUnit.Pixel)
                        mg.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If
        '----------------------------------------
        If m_Back_No = 4 Then
            '40-41　小亀
            For i1 = 40 To 41
                For i2 = 0 To 99
                    If ch_Teki1_1_C_V5_Val0_0_0_active(i1, i2) = 1 Then
                        mat = New System.Drawing.Drawing2D.Matrix()
                        mat.RotateAt(CInt(-90 + ch_Teki1_1_C_V5_Val0_0_0_dr(i1, i2) * 180 / Math.PI), New Point(ch_Teki1_1_C_V5_Val0_0_0_x(i1, i2), ch_Teki1_1_C_V5_Val0_0_0_y(i1, i2)))
                        mg = Graphics.FromImage(CanvasWork)
                        mg.Transform = mat
                        ' Groups 40 and 41 here use a 40x44 image, centred by the offsets 20 and
                        ' 22.
                        mg.DrawImage(Me.PicTeki1_0_8_Val01.Image, New Rectangle(New Point(ch_Teki1_1_C_V5_Val0_0_0_x(i1, i2) - 20, ch_Teki1_1_C_V5_Val0_0_0_y(i1, i2) - 22), New Size(40, 44)), New Rectangle(New Point(0, 0), New Size(40, 44)), GraphicsUnit.Pixel)
                        mg.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
            For i1 = 54 To 54
                For i2 = 0 To 99
                    If ch_Teki1_1_C_V5_Val0_0_0_active(i1, i2) = 1 Then
                        mat = New System.Drawing.Drawing2D.Matrix()
                        mat.RotateAt(CInt(-90 + ch_Teki1_1_C_V5_Val0_0_0_dr(i1, i2) * 180 / Math.PI), New Point(ch_Teki1_1_C_V5_Val0_0_0_x(i1, i2), ch_Teki1_1_C_V5_Val0_0_0_y(i1, i2)))
                        mg = Graphics.FromImage(CanvasWork)
                        mg.Transform = mat
                        ' Group 54 here uses a 14x36 image, centred by the offsets 7 and 18.
                        mg.DrawImage(Me.PicTeki2_0_14_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V5_Val0_0_0_x(i1, i2) - 7, ch_Teki1_1_C_V5_Val0_0_0_y(i1, i2) - 18), New Size(14, 36)), New Rectangle(New Point(0, 0), New Size(14, 36)), GraphicsUnit.Pixel)
                        mg.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If

    End Sub
    '°°指向性レーザ１　ableton14_V00_Val02
    Private Sub InitTeki1_1_C_L_V5_Val0_0_0()
        ' Clears all 65 groups of 100 slots each. Every slot is parked at x = B270 + 2550, y =
        ' (B480 - 10) / 2 with zero speed and inactive, and each group's emission counter is
        ' zeroed. The mover uses the same parked values when a shot leaves the field.
        Dim i1, i2 As Integer
        For i1 = 0 To 64
            For i2 = 0 To 99
                ch_Teki1_1_C_L_V5_Val0_0_0_x(i1, i2) = B270 + 2550
                ch_Teki1_1_C_L_V5_Val0_0_0_y(i1, i2) = (B480 - 10) / 2
                ch_Teki1_1_C_L_V5_Val0_0_0_dx(i1, i2) = 0
                ch_Teki1_1_C_L_V5_Val0_0_0_dy(i1, i2) = 0
                ch_Teki1_1_C_L_V5_Val0_0_0_dr(i1, i2) = 0
                ch_Teki1_1_C_L_V5_Val0_0_0_drt(i1, i2) = 0
                ch_Teki1_1_C_L_V5_Val0_0_0_acnt(i1, i2) = 0
                ch_Teki1_1_C_L_V5_Val0_0_0_stf(i1, i2) = 0
                ch_Teki1_1_C_L_V5_Val0_0_0_bonbon(i1, i2) = 0
                ch_Teki1_1_C_L_V5_Val0_0_0_bonbon_cnt(i1, i2) = 0
                ch_Teki1_1_C_L_V5_Val0_0_0_active(i1, i2) = 0
            Next
            ' The per-group counter drives the volley timing in SetTeki1_1_C_L_V5_Val0_0_0, so
            ' resetting it restarts every group's cycle.
            ch_Teki1_1_C_L_V5_Val0_0_0_cnt(i1) = 0
        Next
    End Sub
    ''' <summary>
    ''' Places one shot in group Kazu0, slot Kazu1. A slot that is already active is left untouched,
    ''' so repeated calls never restart a live shot.
    ''' </summary>
    Private Sub PutTeki1_1_C_L_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_C_L_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            '群数 数
            If m_Back_No = 1 Then
                If Kazu0 = 54 Then
                    ' Stage 1, group 54: the shot starts 201 pixels from (Px+15, Py+15) at an
                    ' angle of 36 degrees plus Mr1_1. For example, with Px=100, Py=200 and
                    ' Mr1_1=0, x = 115 + 201*cos 36 ≈ 277.6 and y = 215 + 201*sin 36 ≈ 333.1.
                    If Kazu1 >= 0 And Kazu1 <= 99 Then
                        '201
                        ch_Teki1_1_C_L_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + (201) * Math.Cos(((36) + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_L_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + (201) * Math.Sin(((36) + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                    ' The 100 slots form five bands of 20. Each band gets a heading offset of 0,
                    ' +8, -8, +16 or -16 degrees from Mr1_1, so one slot from each band together
                    ' makes a five-way fan.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (0 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (-8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 60 And Kazu1 <= 79 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (16 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 80 And Kazu1 <= 99 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (-16 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If
            '-----------------------------------
            If m_Back_No = 5 Then
                If Kazu0 = 54 Then
                    If Kazu1 >= 0 And Kazu1 <= 99 Then
                        ' Stage 5 uses the same fan, but the start point is 192 pixels out at 16
                        ' degrees plus Mr1_1.
                        ch_Teki1_1_C_L_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + (192) * Math.Cos(((16) + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_L_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + (192) * Math.Sin(((16) + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (0 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (-8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 60 And Kazu1 <= 79 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (16 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 80 And Kazu1 <= 99 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (-16 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If
            '-----------------------------------------
            If m_Back_No = 6 Then
                If Kazu0 = 54 Then
                    If Kazu1 >= 0 And Kazu1 <= 99 Then
                        ' Stage 6 uses the same fan, but the start point is 344 pixels out at 7
                        ' degrees plus Mr1_1.
                        ch_Teki1_1_C_L_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + (344) * Math.Cos(((7) + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_L_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + (344) * Math.Sin(((7) + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (0 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (-8 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 60 And Kazu1 <= 79 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (16 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 80 And Kazu1 <= 99 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (-16 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If
            '=================================================================
            If m_Back_No = 7 Then
                ' Stage 7 uses groups 22 to 25 instead of 54. The start point does not depend on
                ' Kazu1, so all five shots of a volley start together.
                If Kazu0 >= 22 And Kazu0 <= 25 Then
                    ' The -59 and +59 cancel, so x = Px - 44 - 0.9*Rt1_2.
                    ch_Teki1_1_C_L_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 44 - 59 - (0.9 * ch_Teki1_1_Rt1_2(Kazu0)) + 59
                    ' The constants sum to +132, so y = Py + 132 + 5*Rt1_3.
                    ch_Teki1_1_C_L_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 + 54 - 50 + (5 * ch_Teki1_1_Rt1_3(Kazu0)) + 180
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The five bands head at 90, 100, 110, 120 and 130 degrees, each shifted
                        ' by -1.4*Rt1_10. For example, Rt1_10 = 10 gives 76, 86, 96, 106 and 116
                        ' degrees.
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 - (1.4 * ch_Teki1_1_Rt1_10(Kazu0))) * Math.PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (100 - (1.4 * ch_Teki1_1_Rt1_10(Kazu0))) * Math.PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (110 - (1.4 * ch_Teki1_1_Rt1_10(Kazu0))) * Math.PI / 180
                    End If
                    If Kazu1 >= 60 And Kazu1 <= 79 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (120 - (1.4 * ch_Teki1_1_Rt1_10(Kazu0))) * Math.PI / 180
                    End If
                    If Kazu1 >= 80 And Kazu1 <= 99 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (130 - (1.4 * ch_Teki1_1_Rt1_10(Kazu0))) * Math.PI / 180
                    End If
                End If
            End If
            '===================================
            If Kazu1 >= 0 And Kazu1 <= 99 Then
                ' dx and dy are equal, so the mover advances each shot 16 pixels per tick along
                ' dr.
                ch_Teki1_1_C_L_V5_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_C_L_V5_Val0_0_0_dy(Kazu0, Kazu1) = 16
            End If
            ' Zeroing drt restarts the heading timer in Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0 from
            ' its first phase.
            ch_Teki1_1_C_L_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_L_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The active flag is set last, after every field has been written. The mover only
            ' reads active slots.
            ch_Teki1_1_C_L_V5_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Places slot i of all five bands when the group counter equals 5*i, so volley i comes out on
    ''' count 5*i. Slot i of band k is 20*k + i.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_L_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) = (5 * i) Then
            PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, 80 + i)
        End If
    End Sub
    ''' <summary>
    ''' Works like the five-count version but spaces volleys 3 counts apart, so volley i comes out
    ''' on count 3*i.
    ''' </summary>
    Private Sub SetPtn3Teki1_1_C_L_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) = (3 * i) Then
            PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, 80 + i)
        End If
    End Sub
    ''' <summary>
    ''' Called once per tick for a group. The counter is incremented before any volley check, so the
    ''' first call after a reset sees 1. That means volleys i = 1 to 19 come out on counts 5 to 95,
    ''' and count 0, which would match i = 0, is never checked.
    ''' </summary>
    Private Sub SetTeki1_1_C_L_V5_Val0_0_0(ByVal Kazu0 As Integer)
        ' Each stage branch checks all 20 volley indices every call, but at most one of them
        ' matches the current count.
        Dim i As Integer
        '------------------------------
        ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) + 1
        '群数 数
        If m_Back_No = 1 Then
            If Kazu0 = 54 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_L_V5_Val0_0_0(Kazu0, i)
                Next
                ' The reset comes after the volley loop, so volley 19 on count 95 still fires
                ' before the cycle restarts. The next call then sees 1 again, giving a 95-call
                ' cycle.
                If ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        'Val0 '群数 数
        If m_Back_No = 5 Then
            If Kazu0 = 54 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_L_V5_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        '群数 数
        If m_Back_No = 6 Then
            If Kazu0 = 54 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_L_V5_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        '======================================================
        If m_Back_No = 7 Then
            ' Stage 7 runs the same 95-count cycle independently for each of groups 22 to 25,
            ' because each group has its own counter.
            If Kazu0 >= 22 And Kazu0 <= 25 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_L_V5_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        '================================================================
    End Sub
    ''' <summary>
    ''' Sets a shot's heading straight from an angle in whole degrees, converted to radians, with no
    ''' timer involved.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_L_V5_1_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer)
        ch_Teki1_1_C_L_V5_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
    End Sub
    ''' <summary>
    ''' Steers one shot in three phases, using drt as a per-call tick counter. KakuDo0 is the fixed
    ''' starting heading, and KakuDo1 and KakuDo2 are turn rates in degrees per call.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_C_L_V5_Val0_0_0_drt(ie0, ie1) = ch_Teki1_1_C_L_V5_Val0_0_0_drt(ie0, ie1) + 1
        ' On ticks 1 to 11 the heading is held at KakuDo0.
        If ch_Teki1_1_C_L_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_L_V5_Val0_0_0_drt(ie0, ie1) <= 11 Then ch_Teki1_1_C_L_V5_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        ' On ticks 12 to 74 (63 calls) the heading turns by KakuDo1 each call. For example,
        ' KakuDo1 = 1 adds 63 degrees over the phase.
        If ch_Teki1_1_C_L_V5_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_L_V5_Val0_0_0_drt(ie0, ie1) <= 74 Then ch_Teki1_1_C_L_V5_Val0_0_0_dr(ie0, ie1) = ch_Teki1_1_C_L_V5_Val0_0_0_dr(ie0, ie1) + KakuDo1 * Math.PI / 180
        ' On ticks 75 to 400 (326 calls) the heading turns by KakuDo2 each call.
        If ch_Teki1_1_C_L_V5_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_L_V5_Val0_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_C_L_V5_Val0_0_0_dr(ie0, ie1) = ch_Teki1_1_C_L_V5_Val0_0_0_dr(ie0, ie1) + KakuDo2 * Math.PI / 180
        ' Once the timer passes 400 it is set back to 0, so the next call counts as tick 1 and
        ' snaps the heading back to KakuDo0.
        If ch_Teki1_1_C_L_V5_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_C_L_V5_Val0_0_0_drt(ie0, ie1) = 0
    End Sub
    ''' <summary>
    ''' Advances every active shot by one tick, retires shots that leave the field and then tests
    ''' the player's hit box. This needs to be called once per frame after emission.
    ''' </summary>
    Private Sub MoveTeki1_1_C_L_V5_Val0_0_0()
        Dim i1, i2 As Integer
        For i1 = 0 To 64
            For i2 = 0 To 99
                If ch_Teki1_1_C_L_V5_Val0_0_0_active(i1, i2) = 1 Then
                    '-------------------------------------------------
                    ch_Teki1_1_C_L_V5_Val0_0_0_x(i1, i2) = ch_Teki1_1_C_L_V5_Val0_0_0_x(i1, i2) + ch_Teki1_1_C_L_V5_Val0_0_0_dx(i1, i2) * Math.Cos(ch_Teki1_1_C_L_V5_Val0_0_0_dr(i1, i2))
                    ' The step uses dx*cos(dr) and dy*sin(dr). With dx = dy = 16 and dr = pi/2, x
                    ' stays put and y grows by 16.
                    ch_Teki1_1_C_L_V5_Val0_0_0_y(i1, i2) = ch_Teki1_1_C_L_V5_Val0_0_0_y(i1, i2) + ch_Teki1_1_C_L_V5_Val0_0_0_dy(i1, i2) * Math.Sin(ch_Teki1_1_C_L_V5_Val0_0_0_dr(i1, i2))
                    ' The field reaches 130 pixels past each side horizontally (up to B270 + 2*WG)
                    ' and 60 pixels past each side vertically. Crossing any of these edges parks
                    ' the shot exactly as the reset routine does and frees the slot for reuse.
                    If ch_Teki1_1_C_L_V5_Val0_0_0_x(i1, i2) <= -130 Or ch_Teki1_1_C_L_V5_Val0_0_0_x(i1, i2) >= B270 + (WG * 2) + 130 Or ch_Teki1_1_C_L_V5_Val0_0_0_y(i1, i2) <= -60 Or ch_Teki1_1_C_L_V5_Val0_0_0_y(i1, i2) >= B480 + 60 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_x(i1, i2) = B270 + 2550
                        ch_Teki1_1_C_L_V5_Val0_0_0_y(i1, i2) = (B480 - 10) / 2
                        ch_Teki1_1_C_L_V5_Val0_0_0_dx(i1, i2) = 0
                        ch_Teki1_1_C_L_V5_Val0_0_0_dy(i1, i2) = 0
                        ch_Teki1_1_C_L_V5_Val0_0_0_active(i1, i2) = 0
                    End If
                    '------------------------------------------------------------------------
                    If ch_Teki1_1_C_L_V5_Val0_0_0_x(i1, i2) > 0 Then
                        ' The test runs on the position after the move, including a shot that was
                        ' parked just above. It only runs while ch_Jiki1_1_Active is 1 or no hit
                        ' has been recorded yet.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is x from Px+20 to Px+50 and y from Py+30 to Py+70,
                            ' inclusive. A shot inside it sets ch_Jiki1_1_BonBon to 1 but stays
                            ' active.
                            If ch_Teki1_1_C_L_V5_Val0_0_0_x(i1, i2) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_L_V5_Val0_0_0_x(i1, i2) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_L_V5_Val0_0_0_y(i1, i2) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_L_V5_Val0_0_0_y(i1, i2) <= ch_Jiki1_1_Py + 70 Then ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
End Class
