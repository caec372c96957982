' Three particle effects and one shot scheduler are added to the form, all working on shared
' arrays indexed by enemy number. The two explosion effects follow an Init, Move, Display
' sequence. Init parks every slot and clears its active flag. Move fills free slots while an
' enemy's ch_Teki1_1_BonBon_Cnt is inside a window, then advances each active slot and frees it
' once it leaves the playfield. Display draws the active slots onto a bitmap from cells of the
' PicZbak5b sprite sheets. The last region arms aimed shots for an enemy on set values of a
' per-enemy frame counter, choosing the pattern from m_Back_No; it only seeds position, speed and
' angle, and moves nothing.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " 敵1_1 爆発円 00版 "
    '*******************************************************************************
    'Teki1_1_Bakuhatuen1_1_0 爆発円 00版
    '*******************************************************************************
    Private Sub InitTeki1_1_Bakuhatuen1_1_0()
        ' Both loops run from 0 to 64, so the pool holds 65 fragment slots for each of 65 enemy
        ' indices.
        Dim i As Integer
        Dim j As Integer
        For i = 0 To 64
            For j = 0 To 64
                ' These parking coordinates are far below the -130 and -100 limits tested in
                ' MoveTeki1_1_Bakuhatuen1_1_0, so a parked slot that was somehow marked active
                ' would be freed on its first move.
                ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = -2550
                ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = -3550
                ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = 0
                ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = 0
                ch_Teki1_1_Bakuhatuen1_1_0_bonbon(i, j) = 0
                ' An active flag of 0 is what lets Move's startup branch fill this slot the next
                ' time the enemy's window opens.
                ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 0
            Next j
            ' Resets the per-enemy count, which none of the explosion code here reads.
            ch_Teki1_1_Bakuhatuen1_1_0_cnt(i) = 0
        Next i
    End Sub
    ''' <summary>
    ''' Called once per frame for every enemy i and fragment j. It first spawns fragments into free
    ''' slots, then moves and bounds-checks every active slot.
    ''' </summary>
    Private Sub MoveTeki1_1_Bakuhatuen1_1_0()
        Dim i, j As Integer

        For i = 0 To 64
            For j = 0 To 64
                ' While BonBon_Cnt is between 1 and 22, any free slot is refilled at once. A
                ' fragment that leaves the screen is therefore respawned from the enemy for the
                ' whole window, rather than the explosion being a single burst.
                If ch_Teki1_1_BonBon_Cnt(i) >= 1 And ch_Teki1_1_BonBon_Cnt(i) <= 22 Then
                    ' Spawning also needs the enemy's own active flag to be 1. Fragments already
                    ' in flight keep moving after the enemy or its window ends.
                    If ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 0 And ch_Teki1_1_Active(i) = 1 Then
                        'Startup Setting
                        If m_Back_No = 2 Then
                            ' On background 2, enemies 0–9 and 20–24 start shifted right by
                            ' ch_Back1_0_0_Obj00_Rt1_2, and enemies 10–19 and 25–29 start shifted
                            ' left by it. Enemies 30–56 use no shift. Enemies 57–64 match no
                            ' branch, keep their parked coordinates, and are freed again by the
                            ' bounds test in the same call.
                            If (i >= 0 And i <= 4) Or (i >= 20 And i <= 24) Then
                                ' The +15 is half of 30, the same offset PutTeki1_1_V_Val1_1_0
                                ' writes as 30.0/2.0 when it places a shot at an enemy.
                                ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15 + ch_Back1_0_0_Obj00_Rt1_2
                                ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
                            End If
                            If i >= 5 And i <= 9 Then
                                ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15 + ch_Back1_0_0_Obj00_Rt1_2
                                ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
                            End If
                            If (i >= 10 And i <= 14) Or (i >= 25 And i <= 29) Then
                                ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15 - ch_Back1_0_0_Obj00_Rt1_2
                                ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
                            End If
                            If i >= 15 And i <= 19 Then
                                ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15 - ch_Back1_0_0_Obj00_Rt1_2
                                ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
                            End If
                            If i >= 30 And i <= 56 Then
                                ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15
                                ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
                            End If
                        ElseIf m_Back_No = 3 Then
                            ' On background 3, enemies 10–19 are shifted right and 20–29 are
                            ' shifted left. Enemies 0–9 and 30–56 are not shifted, and 57–64 again
                            ' keep their parked position.
                            If i >= 10 And i <= 19 Then
                                ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15 + ch_Back1_0_0_Obj00_Rt1_2
                                ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
                            End If
                            If i >= 20 And i <= 29 Then
                                ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15 - ch_Back1_0_0_Obj00_Rt1_2
                                ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
                            End If
                            If (i >= 0 And i <= 9) Or (i >= 30 And i <= 56) Then
                                ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15
                                ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
                            End If
                        Else
                            ' On every other background, all enemies spawn fragments at the plain
                            ' +15 point.
                            ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15
                            ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
                        End If
                        ' With Next(n) giving 0 to n-1, as on System.Random, dx falls between -22
                        ' and 24. For example, 5 - 12 + 1 = -6.
                        ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = Rnd.Next(24) - Rnd.Next(24) + 1
                        ' dy falls between -64 and 10, so most fragments fly upward. For example,
                        ' -40 + 3 - 1 = -38.
                        ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = -Rnd.Next(64) + Rnd.Next(12) - 1

                        ' Cleared on spawn but not read by any code shown here.
                        ch_Teki1_1_Bakuhatuen1_1_0_bonbon(i, j) = 0
                        ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 1
                    End If
                End If

                ' Motion does not depend on the spawn window, so fragments launched during it keep
                ' flying after it closes.
                If ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 1 Then
                    'Move
                    ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) += ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j)
                    ' The position moves by the old velocity before the zero check below. A
                    ' fragment spawned with dx = 0 therefore stays put for one frame and then
                    ' travels 20 per frame.
                    ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) += ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j)

                    'Set Up
                    If ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = 0 Then ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = 20
                    ' dy is 0 only when the two random draws cancel. Forcing -20 keeps every
                    ' fragment moving, so each one eventually crosses a bound and frees its slot.
                    If ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = 0 Then ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = -20

                    'In Screen
                    If ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) <= -130 _
                    Or ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) >= B270 + WG * 2 + 130 _
                    Or ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) <= -100 _
                    Or ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) >= B480 + 100 Then
                        ' The slot is freed once x is at or beyond -130 or B270 + WG*2 + 130, or y
                        ' is at or beyond -100 or B480 + 100. If the enemy's window is still open,
                        ' the next call respawns it.
                        ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = -2550
                        ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = -3550
                        ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 0
                    End If
                End If
            Next j
        Next i
    End Sub
    ''' <summary>
    ''' Draws every active fragment of enemies 0–56 onto CanvasWork. The fragment index j sets the
    ''' sprite size, and BonBon_Cnt sets whether it is drawn at full size or shrinking.
    ''' </summary>
    Private Sub DisplayTeki1_1_Bakuhatuen1_1_0(ByVal CanvasWork As Bitmap)
        '**********************************************************************************
        'Display Teki1_1_Bakuhatuen1_1_0 
        '**********************************************************************************
        Dim i, j As Integer
        ' A Graphics object is made for each call and released by the Dispose at the end of the
        ' method.
        Dim g As Graphics = Graphics.FromImage(CanvasWork)
        For i = 0 To 64
            For j = 0 To 64
                If ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 1 Then

                    ' Fragments of enemies 57–64 are moved but never drawn.
                    If i >= 0 And i <= 56 Then
                        ' For counts 1 to 11, j picks a full-size sprite: 0–15 draw at 20 px,
                        ' 16–31 at 40, 32–47 at 60, and 48–64 at 80. Each cell is an 80×80 source
                        ' square, and each destination is centred on x,y by subtracting half its
                        ' size.
                        If ch_Teki1_1_BonBon_Cnt(i) >= 1 And ch_Teki1_1_BonBon_Cnt(i) <= 11 Then
                            If j >= 0 And j <= 15 Then
                                'Draw
                                g.DrawImage(
                                    PicZbak5b_y.Image,
                                    New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 10, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 10), New Size(20, 20)),
                                    New Rectangle(New Point(80, 0), New Size(80, 80)),
                                    GraphicsUnit.Pixel)
                            End If

                            If j >= 16 And j <= 31 Then
                                'Draw
                                g.DrawImage(
                                    PicZbak5b_y.Image,
                                    New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 20, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 20), New Size(40, 40)),
                                    New Rectangle(New Point(160, 0), New Size(80, 80)),
                                    GraphicsUnit.Pixel)
                            End If

                            If j >= 32 And j <= 47 Then
                                'Draw
                                g.DrawImage(
                                    PicZbak5b.Image,
                                    New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 30, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 30), New Size(60, 60)),
                                    New Rectangle(New Point(240, 0), New Size(80, 80)),
                                    GraphicsUnit.Pixel)
                            End If

                            If j >= 48 And j <= 55 Then
                                'Draw
                                g.DrawImage(
                                    PicZbak5b_y.Image,
                                    New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 40, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 40), New Size(80, 80)),
                                    New Rectangle(New Point(400, 0), New Size(80, 80)),
                                    GraphicsUnit.Pixel)
                            End If

                            ' Slots 56–64 use the same 400,0 cell and size as 48–55, but from
                            ' PicZbak5b instead of PicZbak5b_y.
                            If j >= 56 And j <= 64 Then
                                'Draw
                                g.DrawImage(
                                    PicZbak5b.Image,
                                    New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 40, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 40), New Size(80, 80)),
                                    New Rectangle(New Point(400, 0), New Size(80, 80)),
                                    GraphicsUnit.Pixel)
                            End If
                        End If    'Serizing1
                        ' For counts 12 to 22, let k = count - 12 (0 to 10). Each band shrinks by
                        ' 2k, 4k, 6k or 8k while its corner moves inward by half of that, so the
                        ' sprite stays centred. For example, the 20 px band at count 17 gives k =
                        ' 5, size 10 and corner x - 5. At count 22 every band reaches size 0.
                        If ch_Teki1_1_BonBon_Cnt(i) >= 12 And ch_Teki1_1_BonBon_Cnt(i) <= 22 Then
                            If j >= 0 And j <= 15 Then
                                'Draw
                                g.DrawImage(
                                    PicZbak5b_y.Image,
                                    New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 10 + (ch_Teki1_1_BonBon_Cnt(i) - 12), ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 10 + (ch_Teki1_1_BonBon_Cnt(i) - 12)),
                                    New Size(20 - 2 * (ch_Teki1_1_BonBon_Cnt(i) - 12), 20 - 2 * (ch_Teki1_1_BonBon_Cnt(i) - 12))),
                                    New Rectangle(New Point(80, 0), New Size(80, 80)),
                                    GraphicsUnit.Pixel)
                            End If

                            ' The 40 px band loses 4 px per count, so at count 20 (k = 8) it is 8
                            ' px wide with its corner at x - 4.
                            If j >= 16 And j <= 31 Then
                                'Draw
                                g.DrawImage(
                                    PicZbak5b_y.Image,
                                    New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 20 + 2 * (ch_Teki1_1_BonBon_Cnt(i) - 12), ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 20 + 2 * (ch_Teki1_1_BonBon_Cnt(i) - 12)),
                                    New Size(40 - 4 * (ch_Teki1_1_BonBon_Cnt(i) - 12), 40 - 4 * (ch_Teki1_1_BonBon_Cnt(i) - 12))),
                                    New Rectangle(New Point(160, 0), New Size(80, 80)),
                                    GraphicsUnit.Pixel)
                            End If

                            If j >= 32 And j <= 47 Then
                                'Draw
                                g.DrawImage(
                                    PicZbak5b.Image,
                                    New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 30 + 3 * (ch_Teki1_1_BonBon_Cnt(i) - 12), ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 30 + 3 * (ch_Teki1_1_BonBon_Cnt(i) - 12)),
                                    New Size(60 - 6 * (ch_Teki1_1_BonBon_Cnt(i) - 12), 60 - 6 * (ch_Teki1_1_BonBon_Cnt(i) - 12))),
                                    New Rectangle(New Point(240, 0), New Size(80, 80)),
                                    GraphicsUnit.Pixel)
                            End If

                            If j >= 48 And j <= 55 Then
                                'Draw
                                g.DrawImage(
                                    PicZbak5b_y.Image,
                                    New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 40 + 4 * (ch_Teki1_1_BonBon_Cnt(i) - 12), ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 40 + 4 * (ch_Teki1_1_BonBon_Cnt(i) - 12)),
                                    New Size(80 - 8 * (ch_Teki1_1_BonBon_Cnt(i) - 12), 80 - 8 * (ch_Teki1_1_BonBon_Cnt(i) - 12))),
                                    New Rectangle(New Point(400, 0), New Size(80, 80)),
                                    GraphicsUnit.Pixel)
                            End If

                            If j >= 56 And j <= 64 Then
                                'Draw
                                g.DrawImage(
                                    PicZbak5b.Image,
                                    New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 40 + 4 * (ch_Teki1_1_BonBon_Cnt(i) - 12), ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 40 + 4 * (ch_Teki1_1_BonBon_Cnt(i) - 12)),
                                    New Size(80 - 8 * (ch_Teki1_1_BonBon_Cnt(i) - 12), 80 - 8 * (ch_Teki1_1_BonBon_Cnt(i) - 12))),
                                    New Rectangle(New Point(400, 0), New Size(80, 80)),
                                    GraphicsUnit.Pixel)
                            End If
                        End If    'Serizing2

                    End If
                End If

            Next j
        Next i
        ' Releases the Graphics made from CanvasWork at the start of this call.
        g.Dispose()
    End Sub
#End Region

#Region " 敵1_1_54 爆発円 00版 "
    '*******************************************************************************
    'Teki1_1_Bakuhatuen1_1_0 爆発円 00版
    '*******************************************************************************
    Private Sub InitTeki1_1_54_Bakuhatuen1_1_0()
        ' Sets up the single pool of fragments that belongs to enemy 54 alone, indexed 0 to
        ' ch_Teki1_1_54_Bakuhatuen1_1_0_MAX.
        Dim i As Integer
        For i = 0 To ch_Teki1_1_54_Bakuhatuen1_1_0_MAX
            ch_Teki1_1_54_Bakuhatuen1_1_0_x(i) = -2550
            ch_Teki1_1_54_Bakuhatuen1_1_0_y(i) = -3550
            ch_Teki1_1_54_Bakuhatuen1_1_0_dx(i) = 0
            ch_Teki1_1_54_Bakuhatuen1_1_0_dy(i) = 0
            ch_Teki1_1_54_Bakuhatuen1_1_0_bonbon(i) = 0
            ch_Teki1_1_54_Bakuhatuen1_1_0_active(i) = 0
        Next i
        ' Of the count array, only index 56 is reset here.
        ch_Teki1_1_54_Bakuhatuen1_1_0_cnt(56) = 0
    End Sub
    ''' <summary>
    ''' Works like MoveTeki1_1_Bakuhatuen1_1_0, but only for enemy 54. Its window is BonBon_Cnt(54)
    ''' from 10 to 22, and it has no background-dependent offset.
    ''' </summary>
    Private Sub MoveTeki1_1_54_Bakuhatuen1_1_0()
        Dim i As Integer
        For i = 0 To ch_Teki1_1_54_Bakuhatuen1_1_0_MAX
            'BonBon Pattern
            If ch_Teki1_1_BonBon_Cnt(54) >= 10 And ch_Teki1_1_BonBon_Cnt(54) <= 22 Then
                'Active
                If ch_Teki1_1_54_Bakuhatuen1_1_0_active(i) = 0 And ch_Teki1_1_Active(54) = 1 Then
                    'Startup Setting
                    ch_Teki1_1_54_Bakuhatuen1_1_0_x(i) = ch_Teki1_1_Px(54) + 15
                    ch_Teki1_1_54_Bakuhatuen1_1_0_y(i) = ch_Teki1_1_Py(54) + 15
                    ' dx falls between -62 and 64 and dy between -64 and 62. The spray is roughly
                    ' even in every direction, unlike the upward-biased fragments of the general
                    ' effect.
                    ch_Teki1_1_54_Bakuhatuen1_1_0_dx(i) = Rnd.Next(64) - Rnd.Next(64) + 1
                    ch_Teki1_1_54_Bakuhatuen1_1_0_dy(i) = Rnd.Next(64) - Rnd.Next(64) - 1
                    ch_Teki1_1_54_Bakuhatuen1_1_0_bonbon(i) = 0
                    ch_Teki1_1_54_Bakuhatuen1_1_0_active(i) = 1
                End If
            End If
            If ch_Teki1_1_54_Bakuhatuen1_1_0_active(i) = 1 Then
                'Move
                ch_Teki1_1_54_Bakuhatuen1_1_0_x(i) += ch_Teki1_1_54_Bakuhatuen1_1_0_dx(i)
                ch_Teki1_1_54_Bakuhatuen1_1_0_y(i) += ch_Teki1_1_54_Bakuhatuen1_1_0_dy(i)

                'Set Up
                If ch_Teki1_1_54_Bakuhatuen1_1_0_dx(i) = 0 Then ch_Teki1_1_54_Bakuhatuen1_1_0_dx(i) = 20
                ' A zero velocity becomes 20 or -20 from the next frame, as in the general effect,
                ' so every fragment keeps moving until it leaves the bounds.
                If ch_Teki1_1_54_Bakuhatuen1_1_0_dy(i) = 0 Then ch_Teki1_1_54_Bakuhatuen1_1_0_dy(i) = -20

                'In Screen
                If ch_Teki1_1_54_Bakuhatuen1_1_0_x(i) <= -130 _
                    Or ch_Teki1_1_54_Bakuhatuen1_1_0_x(i) >= B270 + WG * 2 + 130 _
                    Or ch_Teki1_1_54_Bakuhatuen1_1_0_y(i) <= -100 _
                    Or ch_Teki1_1_54_Bakuhatuen1_1_0_y(i) >= B480 + 100 Then
                    ch_Teki1_1_54_Bakuhatuen1_1_0_x(i) = -2550
                    ch_Teki1_1_54_Bakuhatuen1_1_0_y(i) = -3550
                    ' Freeing the slot lets it respawn at enemy 54 on the next call while the
                    ' window is still open.
                    ch_Teki1_1_54_Bakuhatuen1_1_0_active(i) = 0
                End If
            End If
        Next i
    End Sub
    Private Sub DisplayTeki1_1_54_Bakuhatuen1_1_0(ByVal CanvasWork As Bitmap)
        '**********************************************************************************
        'Display Teki1_1 
        '**********************************************************************************
        Dim i As Integer
        ' Nothing is drawn while m_GameTime is below 3400, but Move still runs, so fragments keep
        ' moving and recycling unseen.
        If m_GameTime < 3400 Then Exit Sub
        Dim g As Graphics = Graphics.FromImage(CanvasWork)
        For i = 0 To ch_Teki1_1_54_Bakuhatuen1_1_0_MAX
            If ch_Teki1_1_54_Bakuhatuen1_1_0_active(i) = 1 Then
                ' The slot index i picks the size: 0–31 draw at 20 px, 32–63 at 40, 64–95 at 60,
                ' and 96 up to MAX at 80. There is no shrinking phase here.
                If i >= 0 And i <= 31 Then
                    'Draw
                    g.DrawImage(
                        PicZbak5b_y.Image,
                        New Rectangle(New Point(ch_Teki1_1_54_Bakuhatuen1_1_0_x(i) - 10, ch_Teki1_1_54_Bakuhatuen1_1_0_y(i) - 10), New Size(20, 20)),
                        New Rectangle(New Point(80, 0), New Size(80, 80)),
                        GraphicsUnit.Pixel)
                End If
                If i >= 32 And i <= 63 Then
                    'Draw
                    g.DrawImage(
                        PicZbak5b_y.Image,
                        New Rectangle(New Point(ch_Teki1_1_54_Bakuhatuen1_1_0_x(i) - 20, ch_Teki1_1_54_Bakuhatuen1_1_0_y(i) - 20), New Size(40, 40)),
                        New Rectangle(New Point(160, 0), New Size(80, 80)),
                        GraphicsUnit.Pixel)
                End If
                If i >= 64 And i <= 95 Then
                    'Draw
                    g.DrawImage(
                        PicZbak5b.Image,
                        New Rectangle(New Point(ch_Teki1_1_54_Bakuhatuen1_1_0_x(i) - 30, ch_Teki1_1_54_Bakuhatuen1_1_0_y(i) - 30), New Size(60, 60)),
                        New Rectangle(New Point(240, 0), New Size(80, 80)),
                        GraphicsUnit.Pixel)
                End If
                ' Bounding by MAX puts every slot from 96 upward in the 80 px band, whatever the
                ' pool size.
                If i >= 96 And i <= ch_Teki1_1_54_Bakuhatuen1_1_0_MAX Then
                    'Draw
                    g.DrawImage(
                        PicZbak5b_y.Image,
                        New Rectangle(New Point(ch_Teki1_1_54_Bakuhatuen1_1_0_x(i) - 40, ch_Teki1_1_54_Bakuhatuen1_1_0_y(i) - 40), New Size(80, 80)),
                        New Rectangle(New Point(400, 0), New Size(80, 80)),
                        GraphicsUnit.Pixel)
                End If
            End If
        Next i
        g.Dispose()
    End Sub
#End Region

#Region " 敵1_1_V Val1_1_0"
    '*******************************************************************************
    'Teki1_1_V Val1_1_0 
    '*******************************************************************************
    Private Sub InitTeki1_1_V_Val1_1_0()
        ' Kazu1 ranges over 0 to ch_Teki1_1_V_Val1_1_0_MAX shot slots for each of 65 enemies.
        Dim i, j As Integer
        For i = 0 To 64
            For j = 0 To ch_Teki1_1_V_Val1_1_0_MAX
                ' Parked slots sit at B270 + 2550 horizontally and halfway down (B480 - 10)
                ' vertically, with direction 0.0 and every flag cleared.
                ch_Teki1_1_V_Val1_1_0_x(i, j) = B270 + 2550
                ch_Teki1_1_V_Val1_1_0_y(i, j) = (B480 - 10) / 2
                ch_Teki1_1_V_Val1_1_0_dx(i, j) = 0
                ch_Teki1_1_V_Val1_1_0_dy(i, j) = 0
                ch_Teki1_1_V_Val1_1_0_dr(i, j) = 0.0#
                ch_Teki1_1_V_Val1_1_0_drt(i, j) = 0
                ch_Teki1_1_V_Val1_1_0_acnt(i, j) = 0
                ch_Teki1_1_V_Val1_1_0_bonbon(i, j) = 0
                ch_Teki1_1_V_Val1_1_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V_Val1_1_0_active(i, j) = 0
            Next j
            ch_Teki1_1_V_Val1_1_0_cnt(i) = 0
        Next i
    End Sub
    ''' <summary>
    ''' Arms shot slot Kazu1 of enemy Kazu0. A slot that is already active ignores the call, so
    ''' repeating a Put leaves a live shot untouched until other code clears its active flag.
    ''' </summary>
    Private Sub PutTeki1_1_V_Val1_1_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V_Val1_1_0_active(Kazu0, Kazu1) = 0 Then
            ch_Teki1_1_V_Val1_1_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 30.0# / 2.0#
            ch_Teki1_1_V_Val1_1_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 30.0# / 2.0#
            ' Only slots 0–47 get the speed of 10. Higher slots keep whatever dx and dy they last
            ' had.
            If (Kazu1 >= 0) And (Kazu1 <= 47) Then
                ch_Teki1_1_V_Val1_1_0_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_V_Val1_1_0_dy(Kazu0, Kazu1) = 10
            End If
            '自機狙い
            If Kazu1 >= 0 And Kazu1 <= 4 Then ch_Teki1_1_V_Val1_1_0_dr(Kazu0, Kazu1) = 10 * Kazu1 * Math.PI / 180.0# - 20 * Math.PI / 180.0# + Math.PI + Math.Atan2(ch_Teki1_1_V_Val1_1_0_y(Kazu0, Kazu1) - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_Val1_1_0_x(Kazu0, Kazu1) - (ch_Jiki1_1_Px + 30))
            ' Slots 5–9 aim 18, 14, 10, 6 and 2 degrees off the player line.
            If Kazu1 >= 5 And Kazu1 <= 9 Then ch_Teki1_1_V_Val1_1_0_dr(Kazu0, Kazu1) = 4 * (9 - Kazu1) * Math.PI / 180.0# + 2 * Math.PI / 180.0# + Math.PI + Math.Atan2(ch_Teki1_1_V_Val1_1_0_y(Kazu0, Kazu1) - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_Val1_1_0_x(Kazu0, Kazu1) - (ch_Jiki1_1_Px + 30))
            ' Slots 10–14 mirror slots 5–9 at -18, -14, -10, -6 and -2 degrees.
            If Kazu1 >= 10 And Kazu1 <= 14 Then ch_Teki1_1_V_Val1_1_0_dr(Kazu0, Kazu1) = -4 * (14 - Kazu1) * Math.PI / 180.0# - 2 * Math.PI / 180.0# + Math.PI + Math.Atan2(ch_Teki1_1_V_Val1_1_0_y(Kazu0, Kazu1) - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_Val1_1_0_x(Kazu0, Kazu1) - (ch_Jiki1_1_Px + 30))
            ' Slots 15–32 give 20*(32-k) - 10 degrees, so slot 15 is 330°, slot 16 is 310°, down
            ' to slot 32 at -10°. That is 18 directions 20° apart, a full ring around the aim
            ' line.
            If Kazu1 >= 15 And Kazu1 <= 32 Then ch_Teki1_1_V_Val1_1_0_dr(Kazu0, Kazu1) = 20 * (32 - Kazu1) * Math.PI / 180.0# - 10 * Math.PI / 180.0# + Math.PI + Math.Atan2(ch_Teki1_1_V_Val1_1_0_y(Kazu0, Kazu1) - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_Val1_1_0_x(Kazu0, Kazu1) - (ch_Jiki1_1_Px + 30))
            ' Slots 33–47 give 6*(47-k) - 45 degrees, from 39° at slot 33 down to -45° at slot 47
            ' in 6° steps. Slots above 47 get no new angle.
            If Kazu1 >= 33 And Kazu1 <= 47 Then ch_Teki1_1_V_Val1_1_0_dr(Kazu0, Kazu1) = 6 * (47 - Kazu1) * Math.PI / 180.0# - 45 * Math.PI / 180.0# + Math.PI + Math.Atan2(ch_Teki1_1_V_Val1_1_0_y(Kazu0, Kazu1) - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_Val1_1_0_x(Kazu0, Kazu1) - (ch_Jiki1_1_Px + 30))
            ch_Teki1_1_V_Val1_1_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V_Val1_1_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V_Val1_1_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V_Val1_1_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The active flag is set last, after all fields are written, and it is what blocks
            ' re-arming this slot.
            ch_Teki1_1_V_Val1_1_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Call once per frame for enemy Kazu0. The counter is raised first, so the first call sees 1
    ''' and the count-2 shots fire on the second call.
    ''' </summary>
    Private Sub SetTeki1_1_V_Val1_1_0(ByVal Kazu0 As Integer)
        'Up Cnt
        ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) += 1
        'Normal Enemy Set ******************************************************************
        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
            'Put Start
            If ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) = 2 Then      'Set Time
                ' At count 2, background 1 fires only slot 2, the straight aimed shot. Background
                ' 3 fires slots 0 and 4 at ±20°, and backgrounds 5 and 7 fire all three.
                If m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then PutTeki1_1_V_Val1_1_0(Kazu0, 0)
                If m_Back_No = 1 Or m_Back_No = 5 Or m_Back_No = 7 Then PutTeki1_1_V_Val1_1_0(Kazu0, 2)
                If m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then PutTeki1_1_V_Val1_1_0(Kazu0, 4)
            End If    'Put End
        End If
        If m_Back_No = 2 Then
            'Put Start
            If ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) = 10 Then      'Set Time
                ' At count 10 on background 2, shots fire at +18° and -18°. At count 15, slots 6
                ' and 11 follow at ±14°.
                PutTeki1_1_V_Val1_1_0(Kazu0, 5)
                PutTeki1_1_V_Val1_1_0(Kazu0, 10)
            End If    'Put End
            'Put Start
            If ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) = 15 Then      'Set Time
                PutTeki1_1_V_Val1_1_0(Kazu0, 6)
                PutTeki1_1_V_Val1_1_0(Kazu0, 11)
            End If    'Put End
        End If
        If m_Back_No = 3 Then
            'Put Start
            If ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) = 15 Then      'Set Time
                ' The odd slots 15 to 31 give 9 shots 40° apart, from 330° at slot 15 to 10° at
                ' slot 31.
                PutTeki1_1_V_Val1_1_0(Kazu0, 15)
                PutTeki1_1_V_Val1_1_0(Kazu0, 17)
                PutTeki1_1_V_Val1_1_0(Kazu0, 19)
                PutTeki1_1_V_Val1_1_0(Kazu0, 21)
                PutTeki1_1_V_Val1_1_0(Kazu0, 23)
                PutTeki1_1_V_Val1_1_0(Kazu0, 25)
                PutTeki1_1_V_Val1_1_0(Kazu0, 27)
                PutTeki1_1_V_Val1_1_0(Kazu0, 29)
                PutTeki1_1_V_Val1_1_0(Kazu0, 31)
            End If    'Put End
        End If
        ' Backgrounds 4 and up fire slots 15–32 at count 15, the full 18-shot ring. Backgrounds 5
        ' and 7 also fire the three-way shot at count 2.
        If m_Back_No >= 4 Then
            'Put Start
            If ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) = 15 Then      'Set Time
                PutTeki1_1_V_Val1_1_0(Kazu0, 15)
                PutTeki1_1_V_Val1_1_0(Kazu0, 16)
                PutTeki1_1_V_Val1_1_0(Kazu0, 17)
                PutTeki1_1_V_Val1_1_0(Kazu0, 18)
                PutTeki1_1_V_Val1_1_0(Kazu0, 19)
                PutTeki1_1_V_Val1_1_0(Kazu0, 20)
                PutTeki1_1_V_Val1_1_0(Kazu0, 21)
                PutTeki1_1_V_Val1_1_0(Kazu0, 22)
                PutTeki1_1_V_Val1_1_0(Kazu0, 23)
                PutTeki1_1_V_Val1_1_0(Kazu0, 24)
                PutTeki1_1_V_Val1_1_0(Kazu0, 25)
                PutTeki1_1_V_Val1_1_0(Kazu0, 26)
                PutTeki1_1_V_Val1_1_0(Kazu0, 27)
                PutTeki1_1_V_Val1_1_0(Kazu0, 28)
                PutTeki1_1_V_Val1_1_0(Kazu0, 29)
                PutTeki1_1_V_Val1_1_0(Kazu0, 30)
                PutTeki1_1_V_Val1_1_0(Kazu0, 31)
                PutTeki1_1_V_Val1_1_0(Kazu0, 32)
            End If    'Put End
        End If
        'Boss Set---------------------------------------------------------------------------------------------
        If ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) = 166 Then
        End If
        'Normal Start------------------------------------------------------------------------------------------
        'Normal Set Time
        If Kazu0 = 54 Or Kazu0 = 55 Then
            ' Enemies 54 and 55 wrap from 2080 back to 0, so their schedule repeats.
            If ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) >= 2080 Then ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) = 0
        Else
            ' Every other enemy is pushed to 2090, past all trigger values. Each later call raises
            ' it to 2091 and resets it to 2090, so its shots never fire again.
            If ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) >= 2080 Then ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) = 2090
        End If
    End Sub


#End Region

End Class
