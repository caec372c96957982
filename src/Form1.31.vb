' Moves, spawns and draws three families of projectiles. Each family keeps parallel
' two-dimensional Form1 arrays indexed by a spawner index (0 to 64) and a slot number (0 to 139,
' or 0 to 99 for Arm_L), holding position, speed, heading in radians, a timer and an active flag.
' Init parks every slot and clears each spawner's counter. Set is called once per tick for a
' spawner: it advances the counter, and its SetPtn helpers call Put to fill inactive slots when
' the counter reaches trigger values. Move advances active slots, retires those that leave the
' range and raises ch_Jiki1_1_BonBon on overlap, while Draw renders spawner 54's active slots onto
' a bitmap.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Drawing.Drawing2D
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps every active C_L slot by one tick: x grows by dx times the cosine of the heading and y
    ''' by dy times its sine, so with dx = dy = 16 and a heading of PI a slot moves 16 pixels toward
    ''' smaller x per call.
    ''' </summary>
    Private Sub MoveTeki1_1_C_L_V7_Val0_0_0()
        Dim i As Integer
        Dim k As Integer
        ' Scans all 65 spawner indices and 140 slots whatever m_Back_No is, so slots filled under
        ' any background keep moving until they are retired.
        For i = 0 To 64
            For k = 0 To 139
                If (ch_Teki1_1_C_L_V7_Val0_0_0_active(i, k) = 1) Then
                    ch_Teki1_1_C_L_V7_Val0_0_0_x(i, k) = ch_Teki1_1_C_L_V7_Val0_0_0_x(i, k) + ch_Teki1_1_C_L_V7_Val0_0_0_dx(i, k) * Cos(ch_Teki1_1_C_L_V7_Val0_0_0_dr(i, k))
                    ch_Teki1_1_C_L_V7_Val0_0_0_y(i, k) = ch_Teki1_1_C_L_V7_Val0_0_0_y(i, k) + ch_Teki1_1_C_L_V7_Val0_0_0_dy(i, k) * Sin(ch_Teki1_1_C_L_V7_Val0_0_0_dr(i, k))
                    ' A slot is retired once it is 130 pixels past either end of 0 to B270 + WG *
                    ' 2 horizontally or 60 pixels past 0 to B480 vertically; it is parked at the
                    ' same off-range point Init uses and its speeds are zeroed, so it cannot drift
                    ' back.
                    If (ch_Teki1_1_C_L_V7_Val0_0_0_x(i, k) <= -130 Or ch_Teki1_1_C_L_V7_Val0_0_0_x(i, k) >= B270 + WG * 2 + 130 Or ch_Teki1_1_C_L_V7_Val0_0_0_y(i, k) <= -60 Or ch_Teki1_1_C_L_V7_Val0_0_0_y(i, k) >= B480 + 60) Then
                        ch_Teki1_1_C_L_V7_Val0_0_0_x(i, k) = B270 + 2550
                        ch_Teki1_1_C_L_V7_Val0_0_0_y(i, k) = (B480 - 10) / 2
                        ch_Teki1_1_C_L_V7_Val0_0_0_dx(i, k) = 0
                        ch_Teki1_1_C_L_V7_Val0_0_0_dy(i, k) = 0
                        ch_Teki1_1_C_L_V7_Val0_0_0_active(i, k) = 0
                    End If
                    ' The hit test uses the post-move position, and only slots with x above 0 take
                    ' part.
                    If (ch_Teki1_1_C_L_V7_Val0_0_0_x(i, k) > 0) Then
                        ' A hit is recorded while ch_Jiki1_1_Active is 1 or while no hit is
                        ' pending (ch_Jiki1_1_BonBon = 0); this method only ever sets the flag to
                        ' 1 and never clears it.
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            ' The hit box is the 30-by-40 rectangle from (ch_Jiki1_1_Px + 20,
                            ' ch_Jiki1_1_Py + 30) to (Px + 50, Py + 70), inclusive on every edge;
                            ' with Px = 100 and Py = 200 a slot at (135, 250) sets the flag.
                            If (ch_Teki1_1_C_L_V7_Val0_0_0_x(i, k) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_L_V7_Val0_0_0_x(i, k) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_C_L_V7_Val0_0_0_y(i, k) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_L_V7_Val0_0_0_y(i, k) <= ch_Jiki1_1_Py + 70) Then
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
    ''' Renders only spawner 54's C_L slots, and only when m_Back_No is 4, each as the 20-by-48
    ''' top-left region of PicTeki2_0_11_Val04.Image rotated about the slot's position to follow its
    ''' heading.
    ''' </summary>
    Private Sub DrawTeki1_1_C_L_V7_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim myGraphics As Graphics
        Dim myMatrix As Matrix
        Dim i As Integer
        Dim k As Integer
        If (m_Back_No = 4) Then
            For i = 54 To 54
                For k = 0 To 139
                    If (ch_Teki1_1_C_L_V7_Val0_0_0_active(i, k) = 1) Then
                        myMatrix = New Matrix
                        ' The heading is converted to degrees, shifted by -90 (90 - 180) and
                        ' rounded to a whole degree by CInt; a heading of PI gives a 90-degree
                        ' rotation and a heading of 0 gives -90. The pivot is the same point the
                        ' sprite is centred on, so the sprite turns in place.
                        myMatrix.RotateAt(CInt(90 - 180 + ch_Teki1_1_C_L_V7_Val0_0_0_dr(i, k) * 180 / PI), New Point(ch_Teki1_1_C_L_V7_Val0_0_0_x(i, k), ch_Teki1_1_C_L_V7_Val0_0_0_y(i, k)))
                        ' A new Graphics object is created and disposed for each slot, so each
                        ' slot's rotation applies only to its own DrawImage call.
                        myGraphics = Graphics.FromImage(CanvasWork)
                        myGraphics.Transform = myMatrix
                        ' The destination rectangle is offset by half the sprite size (10, 24) so
                        ' the image is centred on the slot; the Double coordinates are narrowed to
                        ' Integer implicitly, which Option Strict Off permits.
                        myGraphics.DrawImage(PicTeki2_0_11_Val04.Image, New Rectangle(New Point((ch_Teki1_1_C_L_V7_Val0_0_0_x(i, k)) - 10, (ch_Teki1_1_C_L_V7_Val0_0_0_y(i, k)) - 24), New Size(20, 48)), New Rectangle(New Point(0, 0), New Size(20, 48)), GraphicsUnit.Pixel)
                        myGraphics.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Parks all 65 × 140 C_R slots at (B270 + 2550, (B480 - 10) / 2) with zero speed, heading and
    ''' timers, and clears every spawner's counter; it must run before the C_R Set method so that
    ''' slots start inactive and counting starts from 0.
    ''' </summary>
    Private Sub InitTeki1_1_C_R_V7_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To 64
            For j = 0 To 139
                ch_Teki1_1_C_R_V7_Val0_0_0_x(i, j) = B270 + 2550
                ch_Teki1_1_C_R_V7_Val0_0_0_y(i, j) = (B480 - 10) / 2
                ch_Teki1_1_C_R_V7_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_C_R_V7_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_C_R_V7_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_C_R_V7_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_C_R_V7_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_C_R_V7_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_C_R_V7_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_C_R_V7_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_C_R_V7_Val0_0_0_active(i, j) = 0
            Next
            ' The counter is kept per spawner index, so it is cleared once per outer iteration
            ' rather than once per slot.
            ch_Teki1_1_C_R_V7_Val0_0_0_cnt(i) = 0
        Next
    End Sub

    ''' <summary>
    ''' Fills one C_R slot and does nothing if the slot is already active, so a slot is reused only
    ''' after Move has retired it. For spawner 54 under m_Back_No 4, the slot is placed 201 pixels
    ''' from (ch_Teki1_1_Px + 15, ch_Teki1_1_Py + 15) at 149 + ch_Teki1_1_Mr1_1 degrees and aimed
    ''' according to its group of 20.
    ''' </summary>
    Private Sub PutTeki1_1_C_R_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_C_R_V7_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            If (m_Back_No = 4) Then
                If (Kazu0 = 54) Then
                    If (Kazu1 >= 0 And Kazu1 <= 139) Then
                        ' With ch_Teki1_1_Mr1_1 = 0 the start offset is 201·cos 149°, about -172
                        ' in x, and 201·sin 149°, about +104 in y.
                        ch_Teki1_1_C_R_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 201 * Cos((149 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                        ch_Teki1_1_C_R_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 201 * Sin((149 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180)
                    End If
                    If (Kazu1 >= 0 And Kazu1 <= 139) Then
                        ' Every slot first receives the base heading 180 + Mr1_1 degrees, and the
                        ' range checks below overwrite it for slots 20 to 139. Slots 0 to 19 keep
                        ' 180 and the later groups get 188, 172, 196, 164, 196 and 164: seven
                        ' shots in five directions, 8 and 16 degrees either side of the base, with
                        ' the ±16 pair doubled.
                        ch_Teki1_1_C_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (180 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_C_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (188 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180
                    End If
                    If (Kazu1 >= 40 And Kazu1 <= 59) Then
                        ch_Teki1_1_C_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (172 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180
                    End If
                    If (Kazu1 >= 60 And Kazu1 <= 79) Then
                        ch_Teki1_1_C_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (196 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180
                    End If
                    If (Kazu1 >= 80 And Kazu1 <= 99) Then
                        ch_Teki1_1_C_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (164 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180
                    End If
                    If (Kazu1 >= 100 And Kazu1 <= 119) Then
                        ch_Teki1_1_C_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (196 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180
                    End If
                    If (Kazu1 >= 120 And Kazu1 <= 139) Then
                        ch_Teki1_1_C_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (164 + ch_Teki1_1_Mr1_1(Kazu0)) * PI / 180
                    End If
                End If
            End If
            ' Equal speeds of 16 on both axes, multiplied by the cosine and sine of one heading,
            ' move the slot 16 pixels per tick in a straight line.
            If (Kazu1 >= 0 And Kazu1 <= 139) Then
                ch_Teki1_1_C_R_V7_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_C_R_V7_Val0_0_0_dy(Kazu0, Kazu1) = 16
            End If
            ch_Teki1_1_C_R_V7_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V7_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ' The timers and flags are reset so a reused slot starts fresh, and setting active to
            ' 1 last makes the slot visible to Move and Draw from their next call.
            ch_Teki1_1_C_R_V7_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_R_V7_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V7_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V7_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Fires one seven-shot volley, slot i of each group of 20, when the spawner's counter equals 5
    ''' * i, which spaces volleys 5 counts apart.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_R_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_C_R_V7_Val0_0_0_cnt(Kazu0) = 5 * i) Then
            PutTeki1_1_C_R_V7_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_R_V7_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_R_V7_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_C_R_V7_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_C_R_V7_Val0_0_0(Kazu0, 80 + i)
            PutTeki1_1_C_R_V7_Val0_0_0(Kazu0, 100 + i)
            PutTeki1_1_C_R_V7_Val0_0_0(Kazu0, 120 + i)
        End If
    End Sub

    ''' <summary>
    ''' Fires the same seven-shot volley as the 5-count helper, but at counter 3 * i, which spaces
    ''' volleys 3 counts apart.
    ''' </summary>
    Private Sub SetPtn3Teki1_1_C_R_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_C_R_V7_Val0_0_0_cnt(Kazu0) = 3 * i) Then
            PutTeki1_1_C_R_V7_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_R_V7_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_R_V7_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_C_R_V7_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_C_R_V7_Val0_0_0(Kazu0, 80 + i)
            PutTeki1_1_C_R_V7_Val0_0_0(Kazu0, 100 + i)
            PutTeki1_1_C_R_V7_Val0_0_0(Kazu0, 120 + i)
        End If
    End Sub

    ''' <summary>
    ''' Called once per tick for a spawner; the counter is incremented before any trigger is checked
    ''' and, for spawner 54 under m_Back_No 4, is wrapped to 0 at 95.
    ''' </summary>
    Private Sub SetTeki1_1_C_R_V7_Val0_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer
        ch_Teki1_1_C_R_V7_Val0_0_0_cnt(Kazu0) += 1
        If (m_Back_No = 4) Then
            If (Kazu0 = 54) Then
                ' After the increment the counter runs from 1 to 95, so i = 1 to 19 fire at counts
                ' 5, 10, …, 95, and count 0 does not occur at this check; each 95-tick cycle
                ' yields 19 volleys.
                For i = 0 To 19
                    SetPtn5Teki1_1_C_R_V7_Val0_0_0(Kazu0, i)
                Next
                ' The wrap is checked after the volley loop, so the count-95 volley (i = 19) fires
                ' before the counter returns to 0.
                If (ch_Teki1_1_C_R_V7_Val0_0_0_cnt(Kazu0) >= 95) Then
                    ch_Teki1_1_C_R_V7_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets a C_R slot's heading directly from whole degrees; 90 gives PI / 2, which Move turns
    ''' into pure +y motion.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_R_V7_1_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer)
        ch_Teki1_1_C_R_V7_Val0_0_0_dr(ie0, ie1) = (KakuDo0) * PI / 180
    End Sub

    ''' <summary>
    ''' Steers a slot in three phases driven by its drt timer: ticks 1 to 11 hold the heading at
    ''' KakuDo0 degrees, ticks 12 to 74 add KakuDo1 degrees per call, and ticks 75 to 400 add
    ''' KakuDo2 degrees per call. On tick 401 the timer returns to 0, so the next call restarts
    ''' phase one.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_R_V7_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_C_R_V7_Val0_0_0_drt(ie0, ie1) += 1
        If (ch_Teki1_1_C_R_V7_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_R_V7_Val0_0_0_drt(ie0, ie1) <= 11) Then
            ch_Teki1_1_C_R_V7_Val0_0_0_dr(ie0, ie1) = (KakuDo0) * PI / 180
        End If
        ' This phase lasts 63 ticks, so KakuDo1 = 2 turns the slot 126 degrees in total.
        If (ch_Teki1_1_C_R_V7_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_R_V7_Val0_0_0_drt(ie0, ie1) <= 74) Then
            ch_Teki1_1_C_R_V7_Val0_0_0_dr(ie0, ie1) += (KakuDo1) * PI / 180
        End If
        ' This phase lasts 326 ticks, so KakuDo2 = 0.5 adds 163 degrees in total.
        If (ch_Teki1_1_C_R_V7_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_R_V7_Val0_0_0_drt(ie0, ie1) <= 400) Then
            ch_Teki1_1_C_R_V7_Val0_0_0_dr(ie0, ie1) += (KakuDo2) * PI / 180
        End If
        If (ch_Teki1_1_C_R_V7_Val0_0_0_drt(ie0, ie1) >= 401) Then
            ch_Teki1_1_C_R_V7_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Applies the same stepping, retire bounds and hit test as the C_L mover to the C_R arrays.
    ''' </summary>
    Private Sub MoveTeki1_1_C_R_V7_Val0_0_0()
        Dim i As Integer
        Dim k As Integer
        For i = 0 To 64
            For k = 0 To 139
                If (ch_Teki1_1_C_R_V7_Val0_0_0_active(i, k) = 1) Then
                    ch_Teki1_1_C_R_V7_Val0_0_0_x(i, k) = ch_Teki1_1_C_R_V7_Val0_0_0_x(i, k) + ch_Teki1_1_C_R_V7_Val0_0_0_dx(i, k) * Cos(ch_Teki1_1_C_R_V7_Val0_0_0_dr(i, k))
                    ch_Teki1_1_C_R_V7_Val0_0_0_y(i, k) = ch_Teki1_1_C_R_V7_Val0_0_0_y(i, k) + ch_Teki1_1_C_R_V7_Val0_0_0_dy(i, k) * Sin(ch_Teki1_1_C_R_V7_Val0_0_0_dr(i, k))
                    If (ch_Teki1_1_C_R_V7_Val0_0_0_x(i, k) <= -130 Or ch_Teki1_1_C_R_V7_Val0_0_0_x(i, k) >= B270 + WG * 2 + 130 Or ch_Teki1_1_C_R_V7_Val0_0_0_y(i, k) <= -60 Or ch_Teki1_1_C_R_V7_Val0_0_0_y(i, k) >= B480 + 60) Then
                        ch_Teki1_1_C_R_V7_Val0_0_0_x(i, k) = B270 + 2550
                        ch_Teki1_1_C_R_V7_Val0_0_0_y(i, k) = (B480 - 10) / 2
                        ch_Teki1_1_C_R_V7_Val0_0_0_dx(i, k) = 0
                        ch_Teki1_1_C_R_V7_Val0_0_0_dy(i, k) = 0
                        ch_Teki1_1_C_R_V7_Val0_0_0_active(i, k) = 0
                    End If
                    If (ch_Teki1_1_C_R_V7_Val0_0_0_x(i, k) > 0) Then
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_C_R_V7_Val0_0_0_x(i, k) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_R_V7_Val0_0_0_x(i, k) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_C_R_V7_Val0_0_0_y(i, k) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_R_V7_Val0_0_0_y(i, k) <= ch_Jiki1_1_Py + 70) Then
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
    ''' Applies the same rendering as the C_L drawer, with the same sprite, to spawner 54's C_R
    ''' slots under m_Back_No 4 only.
    ''' </summary>
    Private Sub DrawTeki1_1_C_R_V7_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim myGraphics As Graphics
        Dim myMatrix As Matrix
        Dim i As Integer
        Dim k As Integer
        If (m_Back_No = 4) Then
            For i = 54 To 54
                For k = 0 To 139
                    If (ch_Teki1_1_C_R_V7_Val0_0_0_active(i, k) = 1) Then
                        myMatrix = New Matrix
                        myMatrix.RotateAt(CInt(90 - 180 + ch_Teki1_1_C_R_V7_Val0_0_0_dr(i, k) * 180 / PI), New Point(ch_Teki1_1_C_R_V7_Val0_0_0_x(i, k), ch_Teki1_1_C_R_V7_Val0_0_0_y(i, k)))
                        myGraphics = Graphics.FromImage(CanvasWork)
                        myGraphics.Transform = myMatrix
                        myGraphics.DrawImage(PicTeki2_0_11_Val04.Image, New Rectangle(New Point((ch_Teki1_1_C_R_V7_Val0_0_0_x(i, k)) - 10, (ch_Teki1_1_C_R_V7_Val0_0_0_y(i, k)) - 24), New Size(20, 48)), New Rectangle(New Point(0, 0), New Size(20, 48)), GraphicsUnit.Pixel)
                        myGraphics.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Parks all 65 × 100 Arm_L slots at the off-range point, clears their speeds, heading and
    ''' timers, and zeroes each spawner's counter; slots 0 to 99 form five groups of 20.
    ''' </summary>
    Private Sub InitTeki1_1_Arm_L_V5_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To 64
            For j = 0 To 99
                ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j) = B270 + 2550
                ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j) = (B480 - 10) / 2
                ch_Teki1_1_Arm_L_V5_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_Arm_L_V5_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_Arm_L_V5_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_Arm_L_V5_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_Arm_L_V5_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_Arm_L_V5_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_Arm_L_V5_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_Arm_L_V5_Val0_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(i) = 0
        Next
    End Sub

    ''' <summary>
    ''' Fills an inactive Arm_L slot. Placement and aim are set for spawner 34 under m_Back_No 6 and
    ''' for spawner 54 under m_Back_No 7; in both cases the five groups of 20 are aimed at a centre
    ''' heading offset by 0, +10, -10, +20 and -20 degrees.
    ''' </summary>
    Private Sub PutTeki1_1_Arm_L_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_Arm_L_V5_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            If (m_Back_No = 6) Then
                If (Kazu0 = 34) Then
                    ' The constants reduce to x = Px - 70 - 3 * Rt1_2 and y = Py + 327; for
                    ' example, Px = 300 and Rt1_2 = 10 give x = 200.
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 70 - 85 - 3 * ch_Teki1_1_Rt1_2(Kazu0) + 85
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 100 + 19 + 460
                    ' The centre heading is 90 - 1.4 * Rt1_10 degrees, so Rt1_10 = 0 aims along +y
                    ' and each unit of Rt1_10 turns the fan 1.4 degrees toward +x.
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (100 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                    If (Kazu1 >= 40 And Kazu1 <= 59) Then
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (80 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                    If (Kazu1 >= 60 And Kazu1 <= 79) Then
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (110 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                    If (Kazu1 >= 80 And Kazu1 <= 99) Then
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (70 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                End If
            End If
            If (m_Back_No = 7) Then
                If (Kazu0 = 54) Then
                    ' The constants reduce to x = Px - 82 - 2.9 * Rt1_2 - 3.3 * Rt1_3 and y = Py +
                    ' 20, plus 230 pixels along the centre heading 90 - 0.8 * Rt1_10 degrees.
                    ' Shots therefore start 230 pixels out in the direction they fly; with Rt1_10
                    ' = 0 that is 230 pixels along +y.
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 - 35 - 2.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.3 * ch_Teki1_1_Rt1_3(Kazu0) - 27 - 35 + 35 + 230 * Cos((90 - 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 46 - 31 - 67 + 76 + 88 + 230 * Sin((90 - 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (100 - 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                    If (Kazu1 >= 40 And Kazu1 <= 59) Then
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (80 - 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                    If (Kazu1 >= 60 And Kazu1 <= 79) Then
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (110 - 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                    If (Kazu1 >= 80 And Kazu1 <= 99) Then
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (70 - 0.8 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                End If
            End If
            ' Speed 9 on both axes moves each Arm_L shot 9 pixels per tick along its heading.
            ch_Teki1_1_Arm_L_V5_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Arm_L_V5_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Arm_L_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_L_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_L_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Arm_L_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_L_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_L_V5_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Fires the single slot i when the counter equals i + 3 * i, that is 4 * i.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Arm_L_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(Kazu0) = i + 3 * i) Then PutTeki1_1_Arm_L_V5_Val0_0_0(Kazu0, i)
    End Sub

    Private Sub SetPtn5Teki1_1_Arm_L_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(Kazu0) = 5 * i) Then
            PutTeki1_1_Arm_L_V5_Val0_0_0(Kazu0, i)
            PutTeki1_1_Arm_L_V5_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_Arm_L_V5_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_Arm_L_V5_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_Arm_L_V5_Val0_0_0(Kazu0, 80 + i)
        End If
    End Sub

    ''' <summary>
    ''' Increments the counter, then runs the five-shot volley check for i = 0 to 19 and wraps the
    ''' counter to 0 at 95. This happens under m_Back_No 6 for spawners 30 to 34 and under m_Back_No
    ''' 7 for spawner 54, giving the same 5-count rhythm as the C_R spawner.
    ''' </summary>
    Private Sub SetTeki1_1_Arm_L_V5_Val0_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer
        ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(Kazu0) += 1
        If (m_Back_No = 6) Then
            If (Kazu0 >= 30 And Kazu0 <= 34) Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_L_V5_Val0_0_0(Kazu0, i)
                Next
                If (ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(Kazu0) >= 95) Then ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        If (m_Back_No = 7) Then
            If (Kazu0 = 54) Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_L_V5_Val0_0_0(Kazu0, i)
                Next
                If (ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(Kazu0) >= 95) Then ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same stepping and hit test as the other movers over 100 slots, but the horizontal
    ''' retire limits are shifted: a slot is retired at x &lt;= WG - 130 or x &gt;= B270 + WG + 130.
    ''' </summary>
    Private Sub MoveTeki1_1_Arm_L_V5_Val0_0_0()
        Dim i As Integer
        Dim k As Integer
        For i = 0 To 64
            For k = 0 To 99
                If (ch_Teki1_1_Arm_L_V5_Val0_0_0_active(i, k) = 1) Then
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, k) = ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, k) + ch_Teki1_1_Arm_L_V5_Val0_0_0_dx(i, k) * Cos(ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(i, k))
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, k) = ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, k) + ch_Teki1_1_Arm_L_V5_Val0_0_0_dy(i, k) * Sin(ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(i, k))
                    If (ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, k) <= -130 + WG Or ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, k) >= B270 + WG + 130 Or ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, k) <= -60 Or ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, k) >= B480 + 60) Then
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, k) = B270 + 2550
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, k) = (B480 - 10) / 2
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_dx(i, k) = 0
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_dy(i, k) = 0
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_active(i, k) = 0
                    End If
                    If (ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, k) > 0) Then
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, k) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, k) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, k) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, k) <= ch_Jiki1_1_Py + 70) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub

End Class
