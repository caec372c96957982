' Moves, draws, spawns and schedules enemy projectiles. Each projectile lives in a set of parallel
' 2-D arrays indexed by an emitter index (0 to 64) and a slot number within that emitter. Three
' families are handled: one active when m_Back_No is 1 to 4 (only its move and draw steps appear
' here), one for m_Back_No 5, and one for m_Back_No 6 and 7. Init parks every slot and zeroes the
' per-emitter counter. A per-frame Set call advances that counter and, at chosen counts, calls
' Put, which fills an inactive slot from the emitter position ch_Teki1_1_Px/Py. Move then steps
' each active slot along its angle, retires it outside the play area, and raises ch_Jiki1_1_BonBon
' on contact with the player box, and Draw blits a rotated cell of PicVal15.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Drawing.Drawing2D
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
	
    ''' <summary>
    ''' Each active slot advances by dx*cos(dr) and dy*sin(dr). CInt rounds each step to a whole
    ''' pixel, so a shallow component is lost every frame: with dx 16 and dr at 89 degrees, 16*cos =
    ''' 0.28 rounds to 0 and x never changes.
    ''' </summary>
    Private Sub MoveTeki1_1_V_Val1_1_0()
        ' Outside stages 1 to 4 nothing moves, and every slot keeps its state until the stage
        ' number comes back into range.
        If m_Back_No >= 1 And m_Back_No <= 4 Then
            For i0 As Integer = 0 To 64
                ' The slot bound is inclusive, so the arrays need MAX+1 columns for each of the 65
                ' emitters.
                For i1 As Integer = 0 To ch_Teki1_1_V_Val1_1_0_MAX
                    If ch_Teki1_1_V_Val1_1_0_active(i0, i1) = 1 Then

                        ch_Teki1_1_V_Val1_1_0_x(i0, i1) += CInt(ch_Teki1_1_V_Val1_1_0_dx(i0, i1) * Math.Cos(ch_Teki1_1_V_Val1_1_0_dr(i0, i1)))
                        ch_Teki1_1_V_Val1_1_0_y(i0, i1) += CInt(ch_Teki1_1_V_Val1_1_0_dy(i0, i1) * Math.Sin(ch_Teki1_1_V_Val1_1_0_dr(i0, i1)))

                        ' The play area has margins of 130 horizontally and 60 vertically. A slot
                        ' at or past any edge is parked at x = B270+2550, far beyond the right
                        ' limit, with zero speed and active cleared. The hit test below still runs
                        ' once more this pass, using the parked coordinates.
                        If ch_Teki1_1_V_Val1_1_0_x(i0, i1) <= -130 Or ch_Teki1_1_V_Val1_1_0_x(i0, i1) >= B270 + WG * 2 + 130 Or ch_Teki1_1_V_Val1_1_0_y(i0, i1) <= -60 Or ch_Teki1_1_V_Val1_1_0_y(i0, i1) >= B480 + 60 Then
                            ch_Teki1_1_V_Val1_1_0_x(i0, i1) = B270 + 2550
                            ' The / operator yields a Double here, and with Option Strict Off it
                            ' is converted implicitly when stored.
                            ch_Teki1_1_V_Val1_1_0_y(i0, i1) = (B480 - 10) / 2
                            ch_Teki1_1_V_Val1_1_0_dx(i0, i1) = 0
                            ch_Teki1_1_V_Val1_1_0_dy(i0, i1) = 0
                            ch_Teki1_1_V_Val1_1_0_active(i0, i1) = 0
                        End If

                        '自機に当たったら
                        If ch_Teki1_1_V_Val1_1_0_x(i0, i1) > 0 Then
                            ' The test passes when either the player is active or
                            ' ch_Jiki1_1_BonBon is still 0. The hit box spans offsets 20 to 40
                            ' inclusive from the player's Px/Py on both axes. Example: with the
                            ' player at (100,200), a projectile at (125,230) sets BonBon. The
                            ' projectile itself stays active after a hit.
                            If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                                If ch_Teki1_1_V_Val1_1_0_x(i0, i1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V_Val1_1_0_x(i0, i1) <= ch_Jiki1_1_Px + 40 Then
                                    If ch_Teki1_1_V_Val1_1_0_y(i0, i1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V_Val1_1_0_y(i0, i1) <= ch_Jiki1_1_Py + 40 Then
                                        ch_Jiki1_1_BonBon = 1
                                    End If
                                End If
                            End If
                        End If

                    End If
                Next i1
            Next i0
        End If
    End Sub

    ''' <summary>
    ''' Only slots that are active and whose bonbon flag is 0 are drawn. The stage number picks the
    ''' source cell in PicVal15: columns 0, 16, 32 and 48 for stages 1 to 4.
    ''' </summary>
    Private Sub Draw_Teki1_1_V_Val1_1_0(ByVal CanvasWork As System.Drawing.Bitmap)
        If m_Back_No >= 1 And m_Back_No <= 4 Then
            For i0 As Integer = 0 To 64
                For i1 As Integer = 0 To ch_Teki1_1_V_Val1_1_0_MAX
                    If ch_Teki1_1_V_Val1_1_0_active(i0, i1) = 1 Then
                        If ch_Teki1_1_V_Val1_1_0_bonbon(i0, i1) = 0 Then
                            If m_Back_No = 1 Then
                                Dim m2 As New Matrix
                                ' dr is converted from radians to whole degrees, minus 90, and the
                                ' rotation is taken about the projectile's own point. Example: dr
                                ' = pi/2, which moves the shot toward larger y, gives 0 degrees,
                                ' so the cell is drawn unrotated. The destination rectangle spans
                                ' x-8..x+8 and y-15..y+15, so the sprite turns about its centre.
                                m2.RotateAt(CInt(-90 + ch_Teki1_1_V_Val1_1_0_dr(i0, i1) * 180 / Math.PI), New Point(ch_Teki1_1_V_Val1_1_0_x(i0, i1), ch_Teki1_1_V_Val1_1_0_y(i0, i1)))
                                ' A fresh Graphics is created on the canvas for each projectile.
                                ' Its Transform must be set before DrawImage for the rotation to
                                ' take effect. Both objects are disposed at once so GDI handles do
                                ' not pile up across 65 by MAX+1 draws per frame.
                                Dim g2 As Graphics = Graphics.FromImage(CanvasWork)
                                g2.Transform = m2
                                g2.DrawImage(PicVal15.Image, New Rectangle(New Point(ch_Teki1_1_V_Val1_1_0_x(i0, i1) - 8, ch_Teki1_1_V_Val1_1_0_y(i0, i1) - 15), New Size(16, 30)), New Rectangle(New Point(0, 0), New Size(15, 30)), GraphicsUnit.Pixel)
                                g2.Dispose()
                                m2.Dispose()
                            End If
                            If m_Back_No = 2 Then
                                Dim m2 As New Matrix
                                m2.RotateAt(CInt(-90 + ch_Teki1_1_V_Val1_1_0_dr(i0, i1) * 180 / Math.PI), New Point(ch_Teki1_1_V_Val1_1_0_x(i0, i1), ch_Teki1_1_V_Val1_1_0_y(i0, i1)))
                                Dim g2 As Graphics = Graphics.FromImage(CanvasWork)
                                g2.Transform = m2
                                g2.DrawImage(PicVal15.Image, New Rectangle(New Point(ch_Teki1_1_V_Val1_1_0_x(i0, i1) - 8, ch_Teki1_1_V_Val1_1_0_y(i0, i1) - 15), New Size(16, 30)), New Rectangle(New Point(16 * 1, 0), New Size(16, 30)), GraphicsUnit.Pixel)
                                g2.Dispose()
                                m2.Dispose()
                            End If
                            If m_Back_No = 3 Then
                                Dim m2 As New Matrix
                                m2.RotateAt(CInt(-90 + ch_Teki1_1_V_Val1_1_0_dr(i0, i1) * 180 / Math.PI), New Point(ch_Teki1_1_V_Val1_1_0_x(i0, i1), ch_Teki1_1_V_Val1_1_0_y(i0, i1)))
                                Dim g2 As Graphics = Graphics.FromImage(CanvasWork)
                                g2.Transform = m2
                                g2.DrawImage(PicVal15.Image, New Rectangle(New Point(ch_Teki1_1_V_Val1_1_0_x(i0, i1) - 8, ch_Teki1_1_V_Val1_1_0_y(i0, i1) - 15), New Size(16, 30)), New Rectangle(New Point(16 * 2, 0), New Size(16, 30)), GraphicsUnit.Pixel)
                                g2.Dispose()
                                m2.Dispose()
                            End If
                            If m_Back_No = 4 Then
                                Dim m2 As New Matrix
                                m2.RotateAt(CInt(-90 + ch_Teki1_1_V_Val1_1_0_dr(i0, i1) * 180 / Math.PI), New Point(ch_Teki1_1_V_Val1_1_0_x(i0, i1), ch_Teki1_1_V_Val1_1_0_y(i0, i1)))
                                Dim g2 As Graphics = Graphics.FromImage(CanvasWork)
                                g2.Transform = m2
                                g2.DrawImage(PicVal15.Image, New Rectangle(New Point(ch_Teki1_1_V_Val1_1_0_x(i0, i1) - 8, ch_Teki1_1_V_Val1_1_0_y(i0, i1) - 15), New Size(16, 30)), New Rectangle(New Point(16 * 3, 0), New Size(16, 30)), GraphicsUnit.Pixel)
                                g2.Dispose()
                                m2.Dispose()
                            End If
                        End If
                    End If
                Next i1
            Next i0
        End If
    End Sub

    ''' <summary>
    ''' Ten slots per emitter, 0 to 9, are parked off-screen with all motion and hit fields cleared.
    ''' The emitter counter is zeroed so the count schedule in SetTeki1_1_V4_1_Val0_0_0 starts from
    ''' the beginning.
    ''' </summary>
    Private Sub InitTeki1_1_V4_1_Val0_0_0()
        For i0 As Integer = 0 To 64
            For i1 As Integer = 0 To 9
                ch_Teki1_1_V4_1_Val0_0_0_x(i0, i1) = B270 + 2550
                ch_Teki1_1_V4_1_Val0_0_0_y(i0, i1) = (B480 - 10) / 2
                ch_Teki1_1_V4_1_Val0_0_0_dx(i0, i1) = 0
                ch_Teki1_1_V4_1_Val0_0_0_dy(i0, i1) = 0
                ch_Teki1_1_V4_1_Val0_0_0_dr(i0, i1) = 0
                ch_Teki1_1_V4_1_Val0_0_0_drt(i0, i1) = 0
                ch_Teki1_1_V4_1_Val0_0_0_acnt(i0, i1) = 0
                ch_Teki1_1_V4_1_Val0_0_0_bonbon(i0, i1) = 0
                ch_Teki1_1_V4_1_Val0_0_0_bonbon_cnt(i0, i1) = 0
                ch_Teki1_1_V4_1_Val0_0_0_active(i0, i1) = 0
            Next i1
            ch_Teki1_1_V4_1_Val0_0_0_cnt(i0) = 0
        Next i0
    End Sub
    ''' <summary>
    ''' Put does nothing if the slot is still in flight, so that shot of the volley is skipped.
    ''' Otherwise the shot spawns 15 px right of and below the emitter, with speed 16 on both axes.
    ''' </summary>
    Private Sub PutTeki1_1_V4_1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V4_1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ch_Teki1_1_V4_1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
            ch_Teki1_1_V4_1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15

            If Kazu1 >= 0 And Kazu1 <= 9 Then
                ch_Teki1_1_V4_1_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V4_1_Val0_0_0_dy(Kazu0, Kazu1) = 16
            End If

            ' Atan2 of spawn minus (player+30), plus pi, points from the spawn toward the player's
            ' box centre. Example: from (115,115) toward a target at (115,315), Atan2(-200,0) =
            ' -pi/2, which becomes pi/2 (straight toward larger y). On top of that aim, slots 0 to
            ' 3 are offset by -15, -5, 5 and 15 degrees.
            If Kazu1 >= 0 And Kazu1 <= 3 Then ch_Teki1_1_V4_1_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 0) * Math.PI / 180 - 15 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V4_1_Val0_0_0_y(Kazu0, Kazu1) - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_1_Val0_0_0_x(Kazu0, Kazu1) - (ch_Jiki1_1_Px + 30))
            ' Slots 4 to 6 are offset by -10, 0 and 10 degrees, one shot fewer than the previous
            ' row.
            If Kazu1 >= 4 And Kazu1 <= 6 Then ch_Teki1_1_V4_1_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 4) * Math.PI / 180 - 10 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V4_1_Val0_0_0_y(Kazu0, Kazu1) - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_1_Val0_0_0_x(Kazu0, Kazu1) - (ch_Jiki1_1_Px + 30))
            ' Slots 7 and 8 are offset by -5 and 5 degrees.
            If Kazu1 >= 7 And Kazu1 <= 8 Then ch_Teki1_1_V4_1_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 7) * Math.PI / 180 - 5 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V4_1_Val0_0_0_y(Kazu0, Kazu1) - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_1_Val0_0_0_x(Kazu0, Kazu1) - (ch_Jiki1_1_Px + 30))
            ' Slot 9 flies straight at the aim point, which is computed from the player position
            ' at this call, not at the first row.
            If Kazu1 = 9 Then ch_Teki1_1_V4_1_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 9) * Math.PI / 180 - 0 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V4_1_Val0_0_0_y(Kazu0, Kazu1) - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_1_Val0_0_0_x(Kazu0, Kazu1) - (ch_Jiki1_1_Px + 30))

            ch_Teki1_1_V4_1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V4_1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V4_1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V4_1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The flag is set last, after every field is filled, so Move and Draw see a fully
            ' initialised slot.
            ch_Teki1_1_V4_1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Only stage 5 counts. The counter rises once per call, and rows of 4, 3, 2 and 1 aimed shots
    ''' fire at counts 4, 8, 12 and 16.
    ''' </summary>
    Private Sub SetTeki1_1_V4_1_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No = 5 Then
            ch_Teki1_1_V4_1_Val0_0_0_cnt(Kazu0) += 1
            If ch_Teki1_1_V4_1_Val0_0_0_cnt(Kazu0) = 4 Then
                PutTeki1_1_V4_1_Val0_0_0(Kazu0, 0)
                PutTeki1_1_V4_1_Val0_0_0(Kazu0, 1)
                PutTeki1_1_V4_1_Val0_0_0(Kazu0, 2)
                PutTeki1_1_V4_1_Val0_0_0(Kazu0, 3)
            End If
            If ch_Teki1_1_V4_1_Val0_0_0_cnt(Kazu0) = 8 Then
                PutTeki1_1_V4_1_Val0_0_0(Kazu0, 4)
                PutTeki1_1_V4_1_Val0_0_0(Kazu0, 5)
                PutTeki1_1_V4_1_Val0_0_0(Kazu0, 6)
            End If
            If ch_Teki1_1_V4_1_Val0_0_0_cnt(Kazu0) = 12 Then
                PutTeki1_1_V4_1_Val0_0_0(Kazu0, 7)
                PutTeki1_1_V4_1_Val0_0_0(Kazu0, 8)
            End If
            If ch_Teki1_1_V4_1_Val0_0_0_cnt(Kazu0) = 16 Then
                PutTeki1_1_V4_1_Val0_0_0(Kazu0, 9)
            End If

            ' Emitters 54 and 55 return to 0 at 2080, so their volley repeats every 2080 calls.
            ' Every other emitter is forced to 2090, and each later call goes to 2091 and back to
            ' 2090. Those counts never again match 4 to 16, so the volley fires once.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V4_1_Val0_0_0_cnt(Kazu0) >= 2080 Then
                    ch_Teki1_1_V4_1_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V4_1_Val0_0_0_cnt(Kazu0) >= 2080 Then
                    ch_Teki1_1_V4_1_Val0_0_0_cnt(Kazu0) = 2090
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same stepping, bounds and hit rules as the stage 1 to 4 family, but for ten fixed slots and
    ''' only while m_Back_No is 5.
    ''' </summary>
    Private Sub MoveTeki1_1_V4_1_Val0_0_0()
        If m_Back_No = 5 Then
            For i0 As Integer = 0 To 64
                For i1 As Integer = 0 To 9
                    If ch_Teki1_1_V4_1_Val0_0_0_active(i0, i1) = 1 Then
                        ch_Teki1_1_V4_1_Val0_0_0_x(i0, i1) += CInt(ch_Teki1_1_V4_1_Val0_0_0_dx(i0, i1) * Math.Cos(ch_Teki1_1_V4_1_Val0_0_0_dr(i0, i1)))
                        ch_Teki1_1_V4_1_Val0_0_0_y(i0, i1) += CInt(ch_Teki1_1_V4_1_Val0_0_0_dy(i0, i1) * Math.Sin(ch_Teki1_1_V4_1_Val0_0_0_dr(i0, i1)))
                        ' This retire test uses the same margins as the other family, and the slot
                        ' is reused by the next Put for its index.
                        If ch_Teki1_1_V4_1_Val0_0_0_x(i0, i1) <= -130 Or ch_Teki1_1_V4_1_Val0_0_0_x(i0, i1) >= B270 + WG * 2 + 130 Or ch_Teki1_1_V4_1_Val0_0_0_y(i0, i1) <= -60 Or ch_Teki1_1_V4_1_Val0_0_0_y(i0, i1) >= B480 + 60 Then
                            ch_Teki1_1_V4_1_Val0_0_0_x(i0, i1) = B270 + 2550
                            ch_Teki1_1_V4_1_Val0_0_0_y(i0, i1) = (B480 - 10) / 2
                            ch_Teki1_1_V4_1_Val0_0_0_dx(i0, i1) = 0
                            ch_Teki1_1_V4_1_Val0_0_0_dy(i0, i1) = 0
                            ch_Teki1_1_V4_1_Val0_0_0_active(i0, i1) = 0
                        End If
                        '自機に当たったら
                        If ch_Teki1_1_V4_1_Val0_0_0_x(i0, i1) > 0 Then
                            ' Contact sets ch_Jiki1_1_BonBon but leaves the projectile active, so
                            ' it can match again on later frames while it overlaps the box.
                            If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                                If ch_Teki1_1_V4_1_Val0_0_0_x(i0, i1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V4_1_Val0_0_0_x(i0, i1) <= ch_Jiki1_1_Px + 40 Then
                                    If ch_Teki1_1_V4_1_Val0_0_0_y(i0, i1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V4_1_Val0_0_0_y(i0, i1) <= ch_Jiki1_1_Py + 40 Then
                                        ch_Jiki1_1_BonBon = 1
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next i1
            Next i0
        End If
    End Sub
    ''' <summary>
    ''' Draws active slots whose bonbon is 0, using the fifth 16-px cell (x = 64) of PicVal15.
    ''' </summary>
    Private Sub Draw_Teki1_1_V4_1_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        If m_Back_No = 5 Then
            For i0 As Integer = 0 To 64
                For i1 As Integer = 0 To 9
                    If ch_Teki1_1_V4_1_Val0_0_0_active(i0, i1) = 1 Then
                        If ch_Teki1_1_V4_1_Val0_0_0_bonbon(i0, i1) = 0 Then
                            ' This repeats the outer stage check, so it is always true at this
                            ' point.
                            If m_Back_No = 5 Then
                                Dim m2 As New Matrix
                                m2.RotateAt(CInt(-90 + ch_Teki1_1_V4_1_Val0_0_0_dr(i0, i1) * 180 / Math.PI), New Point(ch_Teki1_1_V4_1_Val0_0_0_x(i0, i1), ch_Teki1_1_V4_1_Val0_0_0_y(i0, i1)))
                                Dim g2 As Graphics = Graphics.FromImage(CanvasWork)
                                g2.Transform = m2
                                g2.DrawImage(PicVal15.Image, New Rectangle(New Point(ch_Teki1_1_V4_1_Val0_0_0_x(i0, i1) - 8, ch_Teki1_1_V4_1_Val0_0_0_y(i0, i1) - 15), New Size(16, 30)), New Rectangle(New Point(16 * 4, 0), New Size(16, 30)), GraphicsUnit.Pixel)
                                g2.Dispose()
                                m2.Dispose()
                            End If
                        End If
                    End If
                Next i1
            Next i0
        End If
    End Sub

    ''' <summary>
    ''' Twenty slots per emitter are parked and cleared, including the stf flag, and the emitter
    ''' counter is reset.
    ''' </summary>
    Private Sub InitTeki1_1_C_V1_Val0_0_0()
        For i0 As Integer = 0 To 64
            For i1 As Integer = 0 To 19
                ch_Teki1_1_C_V1_Val0_0_0_x(i0, i1) = B270 + 2550
                ch_Teki1_1_C_V1_Val0_0_0_y(i0, i1) = (B480 - 10) / 2
                ch_Teki1_1_C_V1_Val0_0_0_dx(i0, i1) = 0
                ch_Teki1_1_C_V1_Val0_0_0_dy(i0, i1) = 0
                ch_Teki1_1_C_V1_Val0_0_0_dr(i0, i1) = 0
                ch_Teki1_1_C_V1_Val0_0_0_drt(i0, i1) = 0
                ch_Teki1_1_C_V1_Val0_0_0_acnt(i0, i1) = 0
                ch_Teki1_1_C_V1_Val0_0_0_stf(i0, i1) = 0

                ch_Teki1_1_C_V1_Val0_0_0_bonbon(i0, i1) = 0
                ch_Teki1_1_C_V1_Val0_0_0_bonbon_cnt(i0, i1) = 0
                ch_Teki1_1_C_V1_Val0_0_0_active(i0, i1) = 0
            Next i1
            ch_Teki1_1_C_V1_Val0_0_0_cnt(i0) = 0
        Next i0
    End Sub
    ''' <summary>
    ''' Put again skips a slot that is still active. The spawn point depends on the stage and
    ''' emitter index. Emitters not listed for the current stage keep whatever x and y the slot
    ''' already held.
    ''' </summary>
    Private Sub PutTeki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 6 Then
                If Kazu0 >= 30 And Kazu0 <= 33 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Example: this works out to x = Px+15 and y = Py+155.
                        ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 + 120
                        ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 125 + 280
                    End If
                End If
                '貨物A
                If Kazu0 = 34 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 + 120
                        ' This gives x = Px+15 and y = Py+105.
                        ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 125 + 230
                    End If
                End If
                If Kazu0 = 35 Or Kazu0 = 36 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                        ' This gives y = Py+114.
                        ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 84 + 198
                    End If
                End If
                '小貨物B
                If Kazu0 = 37 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                        ' This gives y = Py+169.
                        ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 134 + 150 + 153
                    End If
                End If
            End If

            If m_Back_No = 7 Then
                ' And binds tighter than Or, so the test reads (8 to 11) or 14 or 15. For these
                ' emitters y = Py+109.
                If Kazu0 >= 8 And Kazu0 <= 11 Or Kazu0 = 14 Or Kazu0 = 15 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                        ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 188
                    End If
                End If
                If Kazu0 = 12 Or Kazu0 = 13 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                        ' This sums to y = Py+121.
                        ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 64 + 72 + 64
                    End If
                End If
                If Kazu0 >= 16 And Kazu0 <= 26 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                        ' This gives y = Py+82.
                        ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 + 134
                    End If
                End If
            End If

            ' Every slot in range gets speed 10 and an angle of 90 degrees, pi/2, whatever its
            ' spawn point.
            If Kazu1 >= 0 And Kazu1 <= 19 Then
                ch_Teki1_1_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 10
                ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
            End If

            ch_Teki1_1_C_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ' stf is set to 1 here and cleared only by Init.
            ch_Teki1_1_C_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1

            ch_Teki1_1_C_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Slot i fires when the counter equals 5*i. This has the same rule as
    ''' SetPtn5Teki1_1_C_V1_Val0_0_0.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = 5 * i Then PutTeki1_1_C_V1_Val0_0_0(Kazu0, i)
    End Sub
    ''' <summary>
    ''' Slot i fires when the counter equals 5*i, giving one shot every five calls.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = 5 * i Then PutTeki1_1_C_V1_Val0_0_0(Kazu0, i)
    End Sub
    ''' <summary>
    ''' Slot i fires when the counter equals 3*i, a denser spacing than the 5-step patterns.
    ''' </summary>
    Private Sub SetPtn3Teki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = 3 * i Then PutTeki1_1_C_V1_Val0_0_0(Kazu0, i)
    End Sub
    ''' <summary>
    ''' The counter rises on every call, even outside stages 6 and 7. The stage and emitter ranges
    ''' then decide whether any shot is scheduled.
    ''' </summary>
    Private Sub SetTeki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer)
        ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 6 Then
            If Kazu0 >= 30 And Kazu0 <= 37 Then
                For i As Integer = 0 To 19
                    ' The counter is already at least 1 when checked, so within each cycle slots 1
                    ' to 19 fire at counts 5, 10, up to 95.
                    SetPtn5Teki1_1_C_V1_Val0_0_0(Kazu0, i)
                Next i
                ' The reset comes after the loop, so slot 19 still fires at count 95 before the
                ' cycle restarts. The next call counts from 1 again.
                If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 7 Then
            If Kazu0 >= 8 And Kazu0 <= 26 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_C_V1_Val0_0_0(Kazu0, i)
                Next i
                ' Stage 7 uses the same 95-call cycle for emitters 8 to 26.
                If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' This sets the heading directly from a whole-degree angle, replacing any turning in progress.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_V1_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer)
        ch_Teki1_1_C_V1_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
    End Sub
    ''' <summary>
    ''' drt counts calls for this slot. Calls 1 to 11 hold the heading at KakuDo0. Calls 12 to 74
    ''' (63 calls) add KakuDo1 degrees each, and calls 75 to 400 add KakuDo2 each. Example: KakuDo0
    ''' 90 with KakuDo1 1 reaches 153 degrees after call 74.
    ''' </summary>
    Private Sub Move_Ptn_No2_Teki1_1_C_V1_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

        ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) <= 11 Then
            ch_Teki1_1_C_V1_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) <= 74 Then
            ch_Teki1_1_C_V1_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_C_V1_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        ' On call 401 the heading is left unchanged and drt returns to 0. The next call then snaps
        ' the heading back to KakuDo0 and the turn sequence repeats.
        If ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

End Class
