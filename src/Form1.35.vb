' Advances and draws one group of enemy shots kept in two-dimensional arrays of 65 rows by 40
' slots, and resets a second group of 65 rows by 36 slots. The move routine runs over every active
' slot, applies pattern steering only when background 7 is showing and only on row 54, steps the
' position, retires slots that leave the margin box and flags the player as hit on overlap. The
' draw routine reads the same position and angle arrays, so it shows whatever state the last move
' left. The init routine parks every slot of the second group and clears its per-row counters.
Imports System
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Image
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Windows.Forms

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub MoveTeki1_1_YW_V2_Val2_0_0()

        For i1 As Integer = 0 To 64
            For i2 As Integer = 0 To 39
                If ch_Teki1_1_YW_V2_Val2_0_0_active(i1, i2) = 1 Then
                    If m_Back_No = 7 Then
                        If i1 = 54 Then
                            ' On row 54, slots 0 to 19 get arguments 180, -4.5, -1 and slots 20 to
                            ' 39 get 0, 4.5, 1, splitting the row into two mirrored halves.
                            If i2 >= 0 And i2 <= 19 Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(i1, i2, 180, -4.5, -1)
                            End If
                            If i2 >= 20 And i2 <= 39 Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(i1, i2, 0, 4.5, 1)
                            End If
                        End If
                    End If
                    ' x and y use separate speeds over one angle in radians; with dx = 3 and dr =
                    ' 0, x grows by 3 and y by 0.
                    ch_Teki1_1_YW_V2_Val2_0_0_x(i1, i2) += ch_Teki1_1_YW_V2_Val2_0_0_dx(i1, i2) * Cos(ch_Teki1_1_YW_V2_Val2_0_0_dr(i1, i2))
                    ch_Teki1_1_YW_V2_Val2_0_0_y(i1, i2) += ch_Teki1_1_YW_V2_Val2_0_0_dy(i1, i2) * Sin(ch_Teki1_1_YW_V2_Val2_0_0_dr(i1, i2))
                    ' The box extends 330 pixels past each side and 60 past the top and bottom, so
                    ' sprites leave view fully before being retired.
                    If ch_Teki1_1_YW_V2_Val2_0_0_x(i1, i2) <= -330 + WG Or ch_Teki1_1_YW_V2_Val2_0_0_x(i1, i2) >= B270 + WG + 330 Or
                    ch_Teki1_1_YW_V2_Val2_0_0_y(i1, i2) <= -60 Or ch_Teki1_1_YW_V2_Val2_0_0_y(i1, i2) >= B480 + 60 Then
                        ' The retired slot is parked at a fixed point with zero speed, and its
                        ' flag is cleared, so later frames skip it until it is activated again.
                        ch_Teki1_1_YW_V2_Val2_0_0_x(i1, i2) = B270 + 2550
                        ch_Teki1_1_YW_V2_Val2_0_0_y(i1, i2) = (B480 - 10) / 2
                        ch_Teki1_1_YW_V2_Val2_0_0_dx(i1, i2) = 0
                        ch_Teki1_1_YW_V2_Val2_0_0_dy(i1, i2) = 0
                        ch_Teki1_1_YW_V2_Val2_0_0_active(i1, i2) = 0
                    End If
                    If ch_Teki1_1_YW_V2_Val2_0_0_x(i1, i2) > 0 Then
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            ' The hit box is offset from the player's origin; with Px = 100 a shot
                            ' counts only for x from 120 to 150, and likewise y must lie from Py +
                            ' 30 to Py + 70.
                            If (ch_Teki1_1_YW_V2_Val2_0_0_x(i1, i2) >= ch_Jiki1_1_Px + 20 And
                            ch_Teki1_1_YW_V2_Val2_0_0_x(i1, i2) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_YW_V2_Val2_0_0_y(i1, i2) >= ch_Jiki1_1_Py + 30 And
                                ch_Teki1_1_YW_V2_Val2_0_0_y(i1, i2) <= ch_Jiki1_1_Py + 70) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next

    End Sub

    Private Sub DrawTeki1_1_YW_V2_Val2_0_0(CanvasWork As Bitmap)

        Dim myeg As Graphics
        Dim myMatrix As Matrix

        If m_Back_No = 7 Then
            For i1 As Integer = 54 To 54
                For i2 As Integer = 0 To 39
                    If ch_Teki1_1_YW_V2_Val2_0_0_active(i1, i2) = 1 Then
                        myMatrix = New Matrix
                        ' The angle is turned into degrees and shifted by -90, so dr = 0 draws at
                        ' -90 degrees, rotating about the shot's centre.
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_YW_V2_Val2_0_0_dr(i1, i2) * 180 / PI),
                        New Point(CInt(ch_Teki1_1_YW_V2_Val2_0_0_x(i1, i2)), CInt(ch_Teki1_1_YW_V2_Val2_0_0_y(i1, i2))))
                        myeg = System.Drawing.Graphics.FromImage(CanvasWork)
                        myeg.Transform = myMatrix
                        ' The 40 by 38 source is placed with offsets of 20 and 19 so its centre
                        ' sits on the shot's position.
                        myeg.DrawImage(PicSt7_Fbs0_4_Val00.Image,
                        New Rectangle(New Point(CInt(ch_Teki1_1_YW_V2_Val2_0_0_x(i1, i2) - 20), CInt(ch_Teki1_1_YW_V2_Val2_0_0_y(i1, i2) - 19)), New Size(40, 38)),
                        New Rectangle(0, 0, 40, 38),
                        GraphicsUnit.Pixel)
                        myeg.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
        End If

    End Sub

    Private Sub InitTeki1_1_V36_Val0_0_0()

        For i1 As Integer = 0 To 64
            For i2 As Integer = 0 To 35
                ' Parked slots wait at the same off-screen x used when shots are retired, with
                ' every speed, counter and flag zeroed.
                ch_Teki1_1_V36_Val0_0_0_x(i1, i2) = B270 + 2550
                ch_Teki1_1_V36_Val0_0_0_y(i1, i2) = B480 / 2
                ch_Teki1_1_V36_Val0_0_0_dx(i1, i2) = 0
                ch_Teki1_1_V36_Val0_0_0_dy(i1, i2) = 0
                ch_Teki1_1_V36_Val0_0_0_dr(i1, i2) = 0
                ch_Teki1_1_V36_Val0_0_0_drt(i1, i2) = 0
                ch_Teki1_1_V36_Val0_0_0_acnt(i1, i2) = 0
                ch_Teki1_1_V36_Val0_0_0_bonbon(i1, i2) = 0
                ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(i1, i2) = 0
                ch_Teki1_1_V36_Val0_0_0_active(i1, i2) = 0
            Next
            ' Each row's counter is reset once after all 36 of its slots.
            ch_Teki1_1_V36_Val0_0_0_cnt(i1) = 0
        Next

    End Sub

End Class
