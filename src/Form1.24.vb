' Two groups of enemy bullets follow one pattern. Each group keeps parallel 65-by-60 arrays
' indexed by emitter (first index) and slot (second), plus a tick counter per emitter. Each slot
' has a position, speeds, a heading in radians, a turn timer and an active flag. A Set routine,
' called with one emitter, advances that emitter's counter; for emitters listed for the current
' stage (m_Back_No) it tries 20 spawn steps, and the second group's steps fill the three 20-slot
' lanes 0-19, 20-39 and 40-59. A Move routine steers active slots by stage and emitter, advances
' them along their heading, parks those that leave the field, and sets ch_Jiki1_1_BonBon when one
' enters the player's hit box. Draw renders the first group with sprites rotated to their heading,
' and Init resets every slot of the second group to the parked, inactive state.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
#Region "Teki1_1_C_V3_Val0_0_0"
    ''' <summary>
    ''' Advances this emitter's counter first. Only the listed stage and emitter pairs then pass
    ''' each step index 0 to 19, with the current count, to SetPtn5Teki1_1_C_V3_Val0_0_0: stage 1
    ''' emitter 54, stage 2 emitters 40 and 41, stage 6 emitters 0 to 6. Any other emitter still
    ''' counts up but is never reset by this routine.
    ''' </summary>
    Private Sub SetTeki1_1_C_V3_Val0_0_0(ByVal Kazu0 As Integer)
        ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 1 Then
            If Kazu0 = 54 Then
                Dim i As Integer
                For i = 0 To 19
                    SetPtn5Teki1_1_C_V3_Val0_0_0(Kazu0, i)
                Next
                ' The increment runs before the checks and the reset writes 0, so the count seen
                ' by the step calls cycles 1, 2, ... 95 and then 1 again, a 95-tick period.
                If ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        If m_Back_No = 2 Then
            If Kazu0 = 40 Or Kazu0 = 41 Then
                Dim i As Integer
                For i = 0 To 19
                    SetPtn5Teki1_1_C_V3_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        If m_Back_No = 6 Then
            If Kazu0 >= 0 And Kazu0 <= 6 Then
                Dim i As Integer
                For i = 0 To 19
                    SetPtn5Teki1_1_C_V3_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets the heading outright from whole degrees, with no timer; for example 98 gives about
    ''' 1.710 radians.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_V3_1_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer)
        ch_Teki1_1_C_V3_Val0_0_0_dr(ie0, ie1) = KakuDo0 * PI / 180
    End Sub
    ''' <summary>
    ''' Three-phase turn driven by the slot's own drt timer. Ticks 1 to 11 hold the heading at
    ''' KakuDo0, ticks 12 to 74 add KakuDo1 degrees per tick, and ticks 75 to 400 add KakuDo2 per
    ''' tick. With 90, 0.4 and 0.4 the heading reaches 90 + 63 × 0.4 = 115.2 degrees after tick 74,
    ''' and 115.2 + 326 × 0.4 = 245.6 after tick 400.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_V3_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) <= 11 Then
            ch_Teki1_1_C_V3_Val0_0_0_dr(ie0, ie1) = KakuDo0 * PI / 180
        End If
        If ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) <= 74 Then
            ch_Teki1_1_C_V3_Val0_0_0_dr(ie0, ie1) += KakuDo1 * PI / 180
        End If
        If ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_C_V3_Val0_0_0_dr(ie0, ie1) += KakuDo2 * PI / 180
        End If
        ' At 401 the timer goes back to 0, so the next call counts 1, snaps the heading back to
        ' KakuDo0 and restarts the cycle.
        If ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    ''' <summary>
    ''' Visits all 65 emitters × 60 slots each call and touches only active ones. In stage 6,
    ''' emitters 0 to 6 have their lanes pinned to 90, 98 and 82 degrees, a three-way fan of ±8
    ''' degrees around straight down.
    ''' </summary>
    Private Sub MoveTeki1_1_C_V3_Val0_0_0()
        Dim i, j As Integer
        For i = 0 To 64
            For j = 0 To 59
                If ch_Teki1_1_C_V3_Val0_0_0_active(i, j) = 1 Then
                    If m_Back_No = 6 Then
                        If i >= 0 And i <= 6 Then
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_V3_1_Val0_0_0(i, j, 90)
                            End If
                            If j >= 20 And j <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_V3_1_Val0_0_0(i, j, 98)
                            End If
                            If j >= 40 And j <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_V3_1_Val0_0_0(i, j, 82)
                            End If
                        End If
                    End If
                    ' Steering runs before this step, so a changed heading moves the bullet on the
                    ' same tick. dx scales the cosine and dy the sine. At 98 degrees with both
                    ' speeds 13, the step is about -1.81 in x and 12.87 in y, and y grows downward
                    ' on a bitmap.
                    ch_Teki1_1_C_V3_Val0_0_0_x(i, j) += ch_Teki1_1_C_V3_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_C_V3_Val0_0_0_dr(i, j))
                    ch_Teki1_1_C_V3_Val0_0_0_y(i, j) += ch_Teki1_1_C_V3_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_C_V3_Val0_0_0_dr(i, j))
                    ' A slot that leaves the box from -130 to B270 + WG*2 + 130 horizontally, or
                    ' from -60 to B480 + 60 vertically, is sent to x = B270 + 2550 at y = (B480 -
                    ' 10) / 2, given zero speed and deactivated.
                    If ch_Teki1_1_C_V3_Val0_0_0_x(i, j) <= -130 Or ch_Teki1_1_C_V3_Val0_0_0_x(i, j) >= B270 + WG * 2 + 130 Or ch_Teki1_1_C_V3_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_C_V3_Val0_0_0_y(i, j) >= B480 + 60 Then
                        ch_Teki1_1_C_V3_Val0_0_0_x(i, j) = B270 + 2550
                        ch_Teki1_1_C_V3_Val0_0_0_y(i, j) = (B480 - 10) / 2
                        ch_Teki1_1_C_V3_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_C_V3_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_C_V3_Val0_0_0_active(i, j) = 0
                    End If
                    ' The hit box is 30 by 40, offset (20, 30) from the player's ch_Jiki1_1_Px and
                    ' ch_Jiki1_1_Py. The test runs only while ch_Jiki1_1_Active is 1 or
                    ' ch_Jiki1_1_BonBon is still 0, and skips bullets at x 0 or less. A hit only
                    ' sets ch_Jiki1_1_BonBon to 1; the bullet stays active.
                    If ch_Teki1_1_C_V3_Val0_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_C_V3_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_V3_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_V3_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_V3_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Draws only the emitters the current stage spawns in SetTeki1_1_C_V3_Val0_0_0, each stage
    ''' with its own sprite and size. Each active slot gets a new Graphics on CanvasWork and a new
    ''' Matrix, and both are disposed after one DrawImage, so a rotation never carries over to the
    ''' next bullet.
    ''' </summary>
    Private Sub DrawTeki1_1_C_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No = 1 Then
            For i = 54 To 54
                For j = 0 To 59
                    If ch_Teki1_1_C_V3_Val0_0_0_active(i, j) = 1 Then
                        Dim m As New System.Drawing.Drawing2D.Matrix()
                        ' A heading of 90 degrees draws the sprite unrotated, so the angle is
                        ' heading minus 90, rounded to whole degrees by CInt, about the bullet's
                        ' position. A heading of 98 tilts it by 8 degrees.
                        m.RotateAt(CInt(-90 + ch_Teki1_1_C_V3_Val0_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_C_V3_Val0_0_0_x(i, j), ch_Teki1_1_C_V3_Val0_0_0_y(i, j)))
                        With Graphics.FromImage(CanvasWork)
                            .Transform = m
                            ' The destination is the full 20-by-44 source, shifted by (-10, -22)
                            ' so its centre sits on the bullet position.
                            .DrawImage(PicTeki2_0_11_Val01.Image, New Rectangle(New Point(ch_Teki1_1_C_V3_Val0_0_0_x(i, j) - 10, ch_Teki1_1_C_V3_Val0_0_0_y(i, j) - 22), New System.Drawing.Size(20, 44)), New Rectangle(New Point(0, 0), New System.Drawing.Size(20, 44)), GraphicsUnit.Pixel)
                            .Dispose()
                        End With
                        m.Dispose()
                    End If
                Next
            Next
        End If
        If m_Back_No = 2 Then
            For i = 40 To 41
                For j = 0 To 59
                    If ch_Teki1_1_C_V3_Val0_0_0_active(i, j) = 1 Then
                        Dim m As New System.Drawing.Drawing2D.Matrix()
                        m.RotateAt(CInt(-90 + ch_Teki1_1_C_V3_Val0_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_C_V3_Val0_0_0_x(i, j), ch_Teki1_1_C_V3_Val0_0_0_y(i, j)))
                        With Graphics.FromImage(CanvasWork)
                            .Transform = m
                            ' Same scheme with the 28-by-40 sprite, centred by offsets 14 and 20.
                            .DrawImage(PicTeki1_0_11_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V3_Val0_0_0_x(i, j) - 14, ch_Teki1_1_C_V3_Val0_0_0_y(i, j) - 20), New System.Drawing.Size(28, 40)), New Rectangle(New Point(0, 0), New System.Drawing.Size(28, 40)), GraphicsUnit.Pixel)
                            .Dispose()
                        End With
                        m.Dispose()
                    End If
                Next
            Next
        End If
        If m_Back_No = 6 Then
            For i = 0 To 6
                For j = 0 To 59
                    If ch_Teki1_1_C_V3_Val0_0_0_active(i, j) = 1 Then
                        Dim m As New System.Drawing.Drawing2D.Matrix()
                        m.RotateAt(CInt(-90 + ch_Teki1_1_C_V3_Val0_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_C_V3_Val0_0_0_x(i, j), ch_Teki1_1_C_V3_Val0_0_0_y(i, j)))
                        With Graphics.FromImage(CanvasWork)
                            .Transform = m
                            ' The stage 6 sprite is 36 by 34, centred by offsets 18 and 17.
                            .DrawImage(PicSt6_Hou0_1_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V3_Val0_0_0_x(i, j) - 18, ch_Teki1_1_C_V3_Val0_0_0_y(i, j) - 17), New System.Drawing.Size(36, 34)), New Rectangle(New Point(0, 0), New System.Drawing.Size(36, 34)), GraphicsUnit.Pixel)
                            .Dispose()
                        End With
                        m.Dispose()
                    End If
                Next
            Next
        End If
    End Sub
#End Region
#Region "Teki1_1_C_L_V3_Val0_0_0"
    ''' <summary>
    ''' Resets all 65 × 60 slots: parked at x = B270 + 2550 and mid-height, no speed, heading 0,
    ''' timers and flags cleared, inactive. It also zeroes each emitter's spawn counter.
    ''' </summary>
    Private Sub InitTeki1_1_C_L_V3_Val0_0_0()
        Dim i, j As Integer
        For i = 0 To 64
            For j = 0 To 59
                ch_Teki1_1_C_L_V3_Val0_0_0_x(i, j) = B270 + 2550
                ch_Teki1_1_C_L_V3_Val0_0_0_y(i, j) = (B480 - 10) / 2
                ch_Teki1_1_C_L_V3_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_C_L_V3_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_C_L_V3_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_C_L_V3_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_C_L_V3_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_C_L_V3_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_C_L_V3_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_C_L_V3_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_C_L_V3_Val0_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_C_L_V3_Val0_0_0_cnt(i) = 0
        Next
    End Sub
    ''' <summary>
    ''' Spawns one bullet in slot Kazu1 of emitter Kazu0, but only if that slot is inactive, so
    ''' repeat calls for a live slot do nothing. The stage and emitter cases below set the position
    ''' and starting heading. A pair that no case matches keeps its previous position and heading,
    ''' yet it still gets speed and is activated.
    ''' </summary>
    Private Sub PutTeki1_1_C_L_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_C_L_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            if m_Back_no = 6 Then
			    if kazu0 = 37 then
	                If Kazu1 >= 0 And Kazu1 <= 59 Then
		                ' Stage 6 emitter 37: the sums fold to a spawn point of (Px - 32, Py +
		                ' 325), with the heading straight down at π/2.
		                ch_Teki1_1_C_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 47
		                ch_Teki1_1_C_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 134 + 99 + 360
		                ch_Teki1_1_C_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
	                End If
	            End If
                If Kazu0 = 40 Or Kazu0 = 41 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        ' Emitters 40 and 41 spawn on a circle of radius 137 around (Px + 15, Py +
                        ' 15), at 14 degrees past the emitter's rotation ch_Teki1_1_Mr1_1. With
                        ' Mr1_1 = 0 the point is about (Px + 148, Py + 48).
                        ch_Teki1_1_C_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 137 * Math.Cos((14 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                        ch_Teki1_1_C_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 137 * Math.Sin((14 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    End If
                    ' The three lanes start at the emitter's rotation plus 0, +8 and -8 degrees.
                    ' MoveTeki1_1_C_L_V3_Val0_0_0 does not steer stage 6 emitters 40 and 41, so
                    ' they keep this heading.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (0 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (8 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_C_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (-8 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180
                    End If
                End If
            End If
            ' Stage 7 spawn points after the cancelling terms fold away, all heading straight
            ' down. Emitters 0-7 start at (Px - 13 - 0.3 × Rt1_2, Py + 118), 8-11 at (Px - 13, Py
            ' + 383), and 12-13 at (Px - 32, Py + 365). Emitters 16-18 start at (Px - 44 - 0.9 ×
            ' Rt1_2, Py + 182), and 25 at (Px - 94 - 1.7 × Rt1_2, Py + 130 - 10 × Rt1_4).
            if m_Back_no = 7 then
            If Kazu0 >= 0 And Kazu0 <= 7 Then
                If Kazu1 >= 0 And Kazu1 <= 59 Then
                    ch_Teki1_1_C_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 13 - 28 - 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 28
                    ch_Teki1_1_C_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 44 + 42 + 120
                    ch_Teki1_1_C_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If
            End If
            If Kazu0 >= 8 And Kazu0 <= 11 Then
                If Kazu1 >= 0 And Kazu1 <= 59 Then
                    ch_Teki1_1_C_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 28
                    ch_Teki1_1_C_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 38 + 424
                    ch_Teki1_1_C_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If
            End If
            If Kazu0 = 12 Or Kazu0 = 13 Then
                If Kazu1 >= 0 And Kazu1 <= 59 Then
                    ch_Teki1_1_C_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 47
                    ch_Teki1_1_C_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 64 + 380
                    ch_Teki1_1_C_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If
            End If
            If Kazu0 >= 16 And Kazu0 <= 18 Then
                If Kazu1 >= 0 And Kazu1 <= 59 Then
                    ch_Teki1_1_C_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 44 - 59 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 59
                    ch_Teki1_1_C_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 + 54 + 180
                    ch_Teki1_1_C_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If
            End If
            If Kazu0 = 25 Then
                If Kazu1 >= 0 And Kazu1 <= 59 Then
                    ch_Teki1_1_C_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 - 109 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 109
                    ch_Teki1_1_C_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 134
                    ch_Teki1_1_C_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If
            End If
            End If
            ' Every spawn gets speed 13 on both axes. The turn timer restarts so a steered slot
            ' begins its three-phase turn at tick 1.
            If Kazu1 >= 0 And Kazu1 <= 59 Then
                ch_Teki1_1_C_L_V3_Val0_0_0_dx(Kazu0, Kazu1) = 13
                ch_Teki1_1_C_L_V3_Val0_0_0_dy(Kazu0, Kazu1) = 13
            End If
            ch_Teki1_1_C_L_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_L_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Fires when the emitter's counter equals 5 × i and puts one bullet in each lane at the same
    ''' offset: slots i, 20 + i and 40 + i. For example, count 10 matches i = 2 and fills slots 2,
    ''' 22 and 42.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_L_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_L_V3_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_C_L_V3_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_L_V3_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_L_V3_Val0_0_0(Kazu0, 40 + i)
        End If
    End Sub
    ''' <summary>
    ''' Same three-lane spawn, spaced 3 ticks apart (count 3 × i) instead of 5.
    ''' </summary>
    Private Sub SetPtn3Teki1_1_C_L_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_L_V3_Val0_0_0_cnt(Kazu0) = 3 * i Then
            PutTeki1_1_C_L_V3_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_L_V3_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_L_V3_Val0_0_0(Kazu0, 40 + i)
        End If
    End Sub
    ''' <summary>
    ''' Only stage 6 emitters 37, 40 and 41, and stage 7 emitters 0-13, 16-18 and 25, run the 20
    ''' steps. These are the emitters that PutTeki1_1_C_L_V3_Val0_0_0 gives spawn points for; other
    ''' emitters only count.
    ''' </summary>
    Private Sub SetTeki1_1_C_L_V3_Val0_0_0(ByVal Kazu0 As Integer)
        ch_Teki1_1_C_L_V3_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 6 Then
            If Kazu0 = 37 Or Kazu0 = 40 Or Kazu0 = 41 Then
                Dim i As Integer
                For i = 0 To 19
                    SetPtn5Teki1_1_C_L_V3_Val0_0_0(Kazu0, i)
                Next
                ' The count runs 1 to 95 and back to 1, so steps 1 to 19 each fire once per
                ' 95-tick cycle, one every 5 ticks. A step whose slots are still live is skipped
                ' by the Put routine.
                If ch_Teki1_1_C_L_V3_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_C_L_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        If m_Back_No = 7 Then
            ' VB's And binds tighter than Or, so this reads as emitters 0-13, or 16-18, or 25.
            If Kazu0 >= 0 And Kazu0 <= 13 Or Kazu0 >= 16 And Kazu0 <= 18 Or Kazu0 = 25 Then
                Dim i As Integer
                For i = 0 To 19
                    SetPtn5Teki1_1_C_L_V3_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_L_V3_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_C_L_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets this group's heading directly from whole degrees, with no timer.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_L_V3_0_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer)
        ch_Teki1_1_C_L_V3_Val0_0_0_dr(ie0, ie1) = KakuDo0 * PI / 180
    End Sub
    ''' <summary>
    ''' Same three-phase turn as the first group's timed version, applied to this group's own drt
    ''' and dr arrays.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_L_V3_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_C_L_V3_Val0_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_C_L_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_L_V3_Val0_0_0_drt(ie0, ie1) <= 11 Then
            ch_Teki1_1_C_L_V3_Val0_0_0_dr(ie0, ie1) = KakuDo0 * PI / 180
        End If
        If ch_Teki1_1_C_L_V3_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_L_V3_Val0_0_0_drt(ie0, ie1) <= 74 Then
            ch_Teki1_1_C_L_V3_Val0_0_0_dr(ie0, ie1) += KakuDo1 * PI / 180
        End If
        If ch_Teki1_1_C_L_V3_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_L_V3_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_C_L_V3_Val0_0_0_dr(ie0, ie1) += KakuDo2 * PI / 180
        End If
        If ch_Teki1_1_C_L_V3_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_C_L_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    ''' <summary>
    ''' Stage 6 emitter 37 and stage 7 emitters 0-7 and 16-18 fan their lanes at 90, 98 and 82
    ''' degrees. Emitters 8-13 and 25 use 90, 98 and 106, a fan opening to one side. All three lanes
    ''' then turn by the same 0.4 degrees per tick from tick 12 (0.6 for emitter 25), so the fan
    ''' keeps its shape as it bends. Tick 1 overwrites the π/2 spawn heading, so the lane offsets
    ''' apply from the first move.
    ''' </summary>
    Private Sub MoveTeki1_1_C_L_V3_Val0_0_0()
        Dim i, j As Integer
        For i = 0 To 64
            For j = 0 To 59
                If ch_Teki1_1_C_L_V3_Val0_0_0_active(i, j) = 1 Then
                    If m_Back_No = 6 Then
                        If i = 37 Then
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_Val0_0_0(i, j, 90, 0.4, 0.4)
                            End If
                            If j >= 20 And j <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_Val0_0_0(i, j, 90 + 2 * 4, 0.4, 0.4)
                            End If
                            If j >= 40 And j <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_Val0_0_0(i, j, 90 - 2 * 4, 0.4, 0.4)
                            End If
                        End If
                    End If
                    If m_Back_No = 7 Then
                        If i >= 0 And i <= 7 Or i >= 16 And i <= 18 Then
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_Val0_0_0(i, j, 90, 0.4, 0.4)
                            End If
                            If j >= 20 And j <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_Val0_0_0(i, j, 90 + 2 * 4, 0.4, 0.4)
                            End If
                            If j >= 40 And j <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_Val0_0_0(i, j, 90 - 2 * 4, 0.4, 0.4)
                            End If
                        End If
                        If i >= 8 And i <= 11 Or i = 12 Or i = 13 Then
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_Val0_0_0(i, j, 90, 0.4, 0.4)
                            End If
                            If j >= 20 And j <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_Val0_0_0(i, j, 90 + 2 * 4, 0.4, 0.4)
                            End If
                            If j >= 40 And j <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_Val0_0_0(i, j, 90 + 2 * 8, 0.4, 0.4)
                            End If
                        End If
                        If i = 25 Then
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_Val0_0_0(i, j, 90, 0.6, 0.6)
                            End If
                            If j >= 20 And j <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_Val0_0_0(i, j, 90 + 2 * 4, 0.6, 0.6)
                            End If
                            If j >= 40 And j <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_Val0_0_0(i, j, 90 + 2 * 8, 0.6, 0.6)
                            End If
                        End If
                    End If
                    ch_Teki1_1_C_L_V3_Val0_0_0_x(i, j) += ch_Teki1_1_C_L_V3_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_C_L_V3_Val0_0_0_dr(i, j))
                    ch_Teki1_1_C_L_V3_Val0_0_0_y(i, j) += ch_Teki1_1_C_L_V3_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_C_L_V3_Val0_0_0_dr(i, j))
                    ' This group's horizontal bounds run from -130 + WG to B270 + WG + 130, and
                    ' the vertical bounds match the first group's. A slot outside them is parked
                    ' at the Init spot, stopped and deactivated, which lets
                    ' PutTeki1_1_C_L_V3_Val0_0_0 reuse it.
                    If ch_Teki1_1_C_L_V3_Val0_0_0_x(i, j) <= -130 + WG Or ch_Teki1_1_C_L_V3_Val0_0_0_x(i, j) >= B270 + WG + 130 Or ch_Teki1_1_C_L_V3_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_C_L_V3_Val0_0_0_y(i, j) >= B480 + 60 Then
                        ch_Teki1_1_C_L_V3_Val0_0_0_x(i, j) = B270 + 2550
                        ch_Teki1_1_C_L_V3_Val0_0_0_y(i, j) = (B480 - 10) / 2
                        ch_Teki1_1_C_L_V3_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_C_L_V3_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_C_L_V3_Val0_0_0_active(i, j) = 0
                    End If
                    ' Same player hit box and gating flags as the first group; a hit sets
                    ' ch_Jiki1_1_BonBon and leaves the bullet active.
                    If ch_Teki1_1_C_L_V3_Val0_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_C_L_V3_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_L_V3_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_L_V3_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_L_V3_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
#End Region
End Class
