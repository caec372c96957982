' Runs groups of moving, rotated sprites kept in parallel two-dimensional arrays. The first index
' (0 to 64) picks a row whose anchor comes from ch_Teki1_1_Px, ch_Teki1_1_Py and the
' ch_Teki1_1_Rt1_* values, and the second index (0 to 19) picks a slot in that row. Init parks
' every slot as inactive. Put activates a free slot on a circle around its row's anchor and aims
' it outward along the same angle. The SetPtn routines pick which slot to Put from a per-row
' counter, Move advances active slots, retires those that leave the area and tests them against
' ch_Jiki1_1_Px/Py, and Draw renders each active slot turned to its heading. Which rows and
' sprites are used depends on m_Back_No (6 or 7 here), and a slot can only fire again after Move
' has retired it, because Put skips active slots.
Option Strict On
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.IO.Ports


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Sub DrowTeki1_1_Hou_L_V1_Val0_0_0============================================================================
    Private Sub DrawTeki1_1_Hou_L_V1_Val0_0_0(ByVal CanvasWork As Bitmap)

        'ステージ0
        If m_Back_No = 6 Then
            ' For m_Back_No 6, only rows 30 to 34 are drawn, and all 20 slots of each row are
            ' checked.
            For i As Integer = 30 To 34
                For j As Integer = 0 To 19
                    If ch_Teki1_1_Hou_L_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim mat As New System.Drawing.Drawing2D.Matrix()
                        ' The heading dr is stored in radians, so it is turned into degrees,
                        ' offset by -90 and rounded by CInt to whole degrees; for example dr = π/3
                        ' gives -90 + 60 = -30 degrees, with the pivot at the slot's rounded
                        ' position.
                        mat.RotateAt(CInt(-90 + ((ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(i, j) * 180) / Math.PI)),
                                         New PointF(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(i, j))))
                        ' Each active slot gets its own Graphics and Matrix because the transform
                        ' differs per slot; both wrap unmanaged GDI+ resources and are disposed at
                        ' the end of the pass.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        If i >= 30 And i <= 33 Then
                            ' The destination is shifted by half the sprite size (23 and 28 for
                            ' 46x56), which centres the image on the pivot so it turns in place;
                            ' the whole 46x56 source is copied from the top-left of the picture's
                            ' image.
                            g.DrawImage(PicSt6_Sfs4_8_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(i, j) - 23), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(i, j) - 28)), New Size(46, 56)), New Rectangle(New Point(0, 0), New Size(46, 56)), GraphicsUnit.Pixel)
                        End If
                        ' Row 34 uses its own 54x54 sprite, centred with a 27-pixel shift on each
                        ' axis, while rows 30 to 33 share one sprite.
                        If i = 34 Then
                            g.DrawImage(PicSt6_Sfs5_8_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(i, j) - 27), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(i, j) - 27)), New Size(54, 54)), New Rectangle(New Point(0, 0), New Size(54, 54)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If

        'ステージ1
        If m_Back_No = 7 Then
            ' For m_Back_No 7, rows 19 to 26 are drawn with four sprite choices here, and row 54
            ' is drawn by the next loop.
            For i As Integer = 19 To 26
                For j As Integer = 0 To 19
                    If ch_Teki1_1_Hou_L_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim mat As New System.Drawing.Drawing2D.Matrix()
                        mat.RotateAt(CInt(-90 + ((ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(i, j) * 180) / Math.PI)),
                                         New PointF(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        ' Each branch centres its sprite by half its size: 52x54 is shifted by
                        ' 26,27, then 70x58 by 35,29, 44x48 by 22,24 and 36x52 by 18,26.
                        If i >= 19 And i <= 21 Then
                            g.DrawImage(PicSt7_Sfs4_3_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(i, j) - 26), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(i, j) - 27)), New Size(52, 54)), New Rectangle(New Point(0, 0), New Size(52, 54)), GraphicsUnit.Pixel)
                        End If
                        If i >= 22 And i <= 24 Then
                            g.DrawImage(PicSt7_Sfs5_5_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(i, j) - 35), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(i, j) - 29)), New Size(70, 58)), New Rectangle(New Point(0, 0), New Size(70, 58)), GraphicsUnit.Pixel)
                        End If
                        If i = 25 Then
                            g.DrawImage(PicSt7_Sfs6_6_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(i, j) - 22), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(i, j) - 24)), New Size(44, 48)), New Rectangle(New Point(0, 0), New Size(44, 48)), GraphicsUnit.Pixel)
                        End If
                        If i = 26 Then
                            g.DrawImage(PicSt7_Sfs7_9_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(i, j) - 18), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(i, j) - 26)), New Size(36, 52)), New Rectangle(New Point(0, 0), New Size(36, 52)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
            ' A one-row loop handles row 54 alone with the same rotation, centring its 64x58
            ' sprite with a 32,29 shift.
            For i As Integer = 54 To 54
                For j As Integer = 0 To 19
                    If ch_Teki1_1_Hou_L_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim mat As New System.Drawing.Drawing2D.Matrix()
                        mat.RotateAt(CInt(-90 + ((ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(i, j) * 180) / Math.PI)),
                                     New PointF(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt7_Fbs0_12_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(i, j) - 32), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(i, j) - 29)), New Size(64, 58)), New Rectangle(New Point(0, 0), New Size(64, 58)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If
    End Sub
    'Sub End =============================================================================================================


    'Sub DrowTeki1_1_Hou_L_V1_Val1_0_0====================================================================================
    Private Sub InitTeki1_1_Hou_L_V1_Val1_0_0()
        ' All 65 rows × 20 slots are reset, along with each row's launch counter.
        For Kazu0 As Integer = 0 To 64
            For Kazu1 As Integer = 0 To 19
                ' This parking spot is the same one Move writes when it retires a slot, so an
                ' inactive slot always holds these coordinates.
                ch_Teki1_1_Hou_L_V1_Val1_0_0_x(Kazu0, Kazu1) = B270 + 2550
                ch_Teki1_1_Hou_L_V1_Val1_0_0_y(Kazu0, Kazu1) = (B480 - 10) / 2
                ch_Teki1_1_Hou_L_V1_Val1_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_L_V1_Val1_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_L_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_L_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_L_V1_Val1_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_L_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_L_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_L_V1_Val1_0_0_active(Kazu0, Kazu1) = 0
            Next
            ' Resetting the counter restarts the launch schedule, and the first Set call
            ' afterwards sees a count of 1.
            ch_Teki1_1_Hou_L_V1_Val1_0_0_cnt(Kazu0) = 0
        Next
    End Sub
    '-----------------------------------------------------------------------------------------------------------------
    Private Sub PutTeki1_1_Hou_L_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' Put does nothing to a slot that is already active, so a repeated trigger cannot restart
        ' a shot in flight.
        If ch_Teki1_1_Hou_L_V1_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
            ' Position and heading are set only for rows 25 and 26 when m_Back_No is 7; in any
            ' other case x, y and dr keep their last values, and the slot is still activated
            ' below.
            If m_Back_No = 7 Then
                If Kazu0 = 25 Then
                    ' The constants add up to -105 for x and -127 for y, and the spawn point lies
                    ' at radius 98 and angle a = 90 − 1.5·Rt1_10 degrees. With Rt1_10 = 0, a =
                    ' 90°, cos = 0 and sin = 1, so x = Px − 105 − 1.7·Rt1_2 − 1.9·Rt1_3 −
                    ' 12.2·Rt1_4 and y = Py − 29 − 10·Rt1_4.
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 120 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) - 1.9 * ch_Teki1_1_Rt1_3(Kazu0) - 12.2 * ch_Teki1_1_Rt1_4(Kazu0) + 25 + 50 + 98 * Math.Cos((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180 - 117 + 124 + 50 + 98 * Math.Sin((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The heading uses the same angle as the spawn offset, so the shot moves
                        ' straight out from the circle's centre; for example Rt1_10 = 20 gives
                        ' 60°, about 1.047 radians.
                        ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(Kazu0, Kazu1) = (90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
                If Kazu0 = 26 Then
                    ' Row 26 uses the same x terms with a radius of 119, and its y constants add
                    ' up to -83 instead of -127.
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 120 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) - 1.9 * ch_Teki1_1_Rt1_3(Kazu0) - 12.2 * ch_Teki1_1_Rt1_4(Kazu0) + 16 + 59 + 119 * Math.Cos((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180 - 117 + 124 + 94 + 119 * Math.Sin((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(Kazu0, Kazu1) = (90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If
            ' With dx and dy both 9, each Move call steps 9 units along dr.
            ch_Teki1_1_Hou_L_V1_Val1_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Hou_L_V1_Val1_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Hou_L_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_L_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_L_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Hou_L_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_L_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The active flag is set last; Move and Draw only handle slots where it is 1.
            ch_Teki1_1_Hou_L_V1_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------------------
    Private Sub SetPtn1Teki1_1_Hou_L_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        ' Slot i fires when the row's counter equals 4·i; for example slot 3 fires at count 12.
        If ch_Teki1_1_Hou_L_V1_Val1_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_Hou_L_V1_Val1_0_0(Kazu0, i)
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------------------
    Private Sub SetPtn5Teki1_1_Hou_L_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        ' Slot i fires when the row's counter equals 5·i; for example slot 4 fires at count 20.
        If ch_Teki1_1_Hou_L_V1_Val1_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Hou_L_V1_Val1_0_0(Kazu0, i)
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------------------
    Private Sub SetTeki1_1_Hou_L_V1_Val1_0_0(ByVal Kazu0 As Integer)
        ' The counter goes up before any check, so it runs from 1 upward after each reset.
        ch_Teki1_1_Hou_L_V1_Val1_0_0_cnt(Kazu0) += 1
        If m_Back_No = 7 Then
            'ステージ１
            If Kazu0 = 25 Or Kazu0 = 26 Then
                ' All 20 slots are checked on each call, but each count 5·i belongs to one slot,
                ' so at most one Put happens per call; slots 1 to 19 launch at counts 5, 10, …,
                ' 95.
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_Hou_L_V1_Val1_0_0(Kazu0, i)
                Next
                ' Slot 19 launches at count 95 in this same call, and the reset then makes the
                ' pattern repeat every 95 calls.
                If ch_Teki1_1_Hou_L_V1_Val1_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------------------
    Private Sub MoveTeki1_1_Hou_L_V1_Val1_0_0()
        ' Move scans every row and slot whatever the value of m_Back_No, so retired slots from any
        ' stage still get cleaned up.
        For Kazu0 As Integer = 0 To 64
            For Kazu1 As Integer = 0 To 19
                If ch_Teki1_1_Hou_L_V1_Val1_0_0_active(Kazu0, Kazu1) = 1 Then
                    ' Each step is a polar move: with dr = 60°, x grows by 9·0.5 = 4.5 and y by
                    ' about 7.79. Bitmap y grows downward, so a positive sine moves the slot down
                    ' the screen.
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_Hou_L_V1_Val1_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_Hou_L_V1_Val1_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(Kazu0, Kazu1))
                    ' The area extends 130 units past the horizontal edges (shifted by WG) and 60
                    ' units above 0 and below B480, which lets a sprite leave view before it is
                    ' retired.
                    If ch_Teki1_1_Hou_L_V1_Val1_0_0_x(Kazu0, Kazu1) <= -130 + WG Or ch_Teki1_1_Hou_L_V1_Val1_0_0_x(Kazu0, Kazu1) >= B270 + WG + 130 _
                    Or ch_Teki1_1_Hou_L_V1_Val1_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_Hou_L_V1_Val1_0_0_y(Kazu0, Kazu1) >= B480 + 60 Then
                        ' A retired slot goes back to the same parking spot and zero speed that
                        ' Init uses.
                        ch_Teki1_1_Hou_L_V1_Val1_0_0_x(Kazu0, Kazu1) = B270 + 2550
                        ch_Teki1_1_Hou_L_V1_Val1_0_0_y(Kazu0, Kazu1) = (B480 - 10) / 2
                        ch_Teki1_1_Hou_L_V1_Val1_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Hou_L_V1_Val1_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Hou_L_V1_Val1_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    ' The hit test runs only while x is positive, and it runs in the same pass as
                    ' the bounds check above.
                    If ch_Teki1_1_Hou_L_V1_Val1_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' Either condition is enough for the test to go ahead, because the two are
                        ' joined with Or.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 30 wide and 40 tall, with inclusive edges; with Px =
                            ' 100 and Py = 200 it covers x 120 to 150 and y 230 to 270. A hit sets
                            ' ch_Jiki1_1_BonBon to 1, and the slot stays active and keeps moving.
                            If ch_Teki1_1_Hou_L_V1_Val1_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Hou_L_V1_Val1_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Hou_L_V1_Val1_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Hou_L_V1_Val1_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    '-----------------------------------------------------------------------------------------------------------------
    Private Sub DrawTeki1_1_Hou_L_V1_Val1_0_0(ByVal CanvasWork As Bitmap)

        'ステージ１
        If m_Back_No = 7 Then
            ' Only rows 25 and 26 are drawn, the same rows whose spawn point Put sets for
            ' m_Back_No 7.
            For i As Integer = 25 To 26
                For j As Integer = 0 To 19
                    If ch_Teki1_1_Hou_L_V1_Val1_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim mat As New System.Drawing.Drawing2D.Matrix()
                        ' The rotation matches the other draw routine: heading in degrees minus
                        ' 90, pivoting on the slot's rounded position.
                        mat.RotateAt(CInt(-90 + ((ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(i, j) * 180) / Math.PI)),
                                     New PointF(CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j)), CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        If i = 25 Then
                            ' Row 25's 74x58 sprite is centred with a 37,29 shift, and row 26's
                            ' 90x70 sprite with a 45,35 shift.
                            g.DrawImage(PicSt7_Sfs6_8_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j) - 37), CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_y(i, j) - 29)), New Size(74, 58)), New Rectangle(New Point(0, 0), New Size(74, 58)), GraphicsUnit.Pixel)
                        End If
                        If i = 26 Then
                            g.DrawImage(PicSt7_Sfs7_11_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j) - 45), CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_y(i, j) - 35)), New Size(90, 70)), New Rectangle(New Point(0, 0), New Size(90, 70)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If
    End Sub
    'End Sub==============================================================================================================

    'Sub DrowTeki1_1_Hou_R_V1_Val0_0_0=================================================================================================
    Private Sub InitTeki1_1_Hou_R_V1_Val0_0_0()
        ' Resets this family the same way as the other Init: parked, zero speed, inactive, counter
        ' 0.
        For Kazu0 As Integer = 0 To 64
            For Kazu1 As Integer = 0 To 19
                ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = B270 + 2550
                ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = (B480 - 10) / 2
                ch_Teki1_1_Hou_R_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_R_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_R_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_R_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_R_V1_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_R_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_R_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_R_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) = 0
        Next
    End Sub
    '-----------------------------------------------------------------------------------------------------------------
    Private Sub PutTeki1_1_Hou_R_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' Active slots are skipped here too, so a slot is reused only after Move has retired it.
        If ch_Teki1_1_Hou_R_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            'ステージ0
            If m_Back_No = 6 Then
                ' For rows 30 to 33 the constants add up to +74 for x and +23 for y: x = Px + 74 +
                ' 0.5·Rt1_2 + 7.9·Rt1_3 + 69·cos a and y = Py + 23 + 69·sin a.
                If Kazu0 >= 30 And Kazu0 <= 33 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 44 + 59 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 7.9 * ch_Teki1_1_Rt1_3(Kazu0) + 29 + 30 + 69 * Math.Cos((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 125 + 43 + 70 + 35 + 69 * Math.Sin((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
                ' Every row from 34 up to 64 takes this branch: x = Px + 115 + 1.5·Rt1_2 + 70·cos
                ' a and y = Py − 87 + 70·sin a.
                If Kazu0 >= 34 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + 1.5 * ch_Teki1_1_Rt1_2(Kazu0) + 65 + 35 + 70 * Math.Cos((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 100 + 19 - 151 + 162 + 35 + 70 * Math.Sin((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If

            'ステージ1
            If m_Back_No = 7 Then
                ' Rows 19 to 21: x = Px + 124 + 1.7·Rt1_2 + 84·cos a and y = Py + 53 − 10·Rt1_4 +
                ' 84·sin a.
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 + 109 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 74 + 35 + 84 * Math.Cos((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 22 + 35 + 84 * Math.Sin((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
                ' Rows 22 to 24 add the Rt1_3 term: x = Px + 135 + 1.7·Rt1_2 + 1.9·Rt1_3 + 103·cos
                ' a and y = Py − 59 − 10·Rt1_4 + 103·sin a.
                If Kazu0 >= 22 And Kazu0 <= 24 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 120 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 1.9 * ch_Teki1_1_Rt1_3(Kazu0) + 30 + 45 + 103 * Math.Cos((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180 + 80 + 45 + 103 * Math.Sin((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
                ' Row 25 shares the x constant +135 with rows 22 to 24 but has y constant -63 and
                ' radius 77.
                If Kazu0 = 25 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 120 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 1.9 * ch_Teki1_1_Rt1_3(Kazu0) + 35 + 40 + 77 * Math.Cos((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180 + 81 + 40 + 77 * Math.Sin((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
                ' Row 26 has the same offsets as row 25 but a larger radius of 86.
                If Kazu0 = 26 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 120 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 1.9 * ch_Teki1_1_Rt1_3(Kazu0) + 35 + 40 + 86 * Math.Cos((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180 + 81 + 40 + 86 * Math.Sin((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
                ' Row 54 scales Rt1_10 by 1.1 instead of 1.5, so its angle turns more slowly; with
                ' Rt1_10 = 20, a = 68°. Here x = Px + 105 + 1.1·Rt1_2 + 110·cos a and y = Py − 63
                ' + 110·sin a.
                If Kazu0 = 54 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 + 90 + 1.1 * ch_Teki1_1_Rt1_2(Kazu0) + 90 + 110 * Math.Cos((90 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 46 - 31 - 67 - 115 + 196 + 110 * Math.Sin((90 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If
            ' Every launched slot moves at 9 units per Move call along its heading, whatever its
            ' row.
            ch_Teki1_1_Hou_R_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Hou_R_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Hou_R_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_R_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_R_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Hou_R_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_R_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_R_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------------------
    Private Sub SetPtn1Teki1_1_Hou_R_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        ' Same schedule as the other SetPtn1: slot i fires at count 4·i.
        If ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_Hou_R_V1_Val0_0_0(Kazu0, i)
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------------------
    Private Sub SetPtn5Teki1_1_Hou_R_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        ' Same schedule as the other SetPtn5: slot i fires at count 5·i.
        If ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Hou_R_V1_Val0_0_0(Kazu0, i)
        End If
    End Sub

    'End=======================================================================================================================================

End Class
