' Draws the on-canvas HUD rows (score, hiscore and remaining count) and two side strips of a
' background image onto an off-screen bitmap, and resets and advances the ch_Jiki1_1 craft.
' DisplayScore1_1_1 sets the shared horizontal offset S_WG from m_Screen_No. DisplayJikiSuu1_1_1
' and Display_Ptn_JikiSuu1_1_1 add S_WG to every x coordinate, so running DisplayScore1_1_1 first
' in a frame keeps the rows aligned; otherwise they use whatever S_WG last held. InitJiki1_1 parks
' the craft far off the canvas and marks it active. MoveJiki1_1 then drives a scripted entry keyed
' on m_GameTime, applies velocity, clamps the position to the play area and steps several
' countdown and oscillation counters. All state lives in form fields, and every method is a Sub.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the text form of the remaining-count row: a label, the ▲ marker and the count. Text
    ''' colour follows m_Jiki_No (1 yellow, 2 orange-red, 3 cyan, 4 light blue), and any other value
    ''' draws nothing. The four blocks differ only in brush colour and exclude one another, so at
    ''' most one string is drawn per call.
    ''' </summary>
    Private Sub Display_Ptn_JikiSuu1_1_1(ByVal CanvasWork As Bitmap)
        If m_Jiki_No = 1 Then
            ' Each block creates its own Font, brush and Graphics and disposes all three before it
            ' ends, so no GDI objects are held between frames. If the Geneva family is not
            ' installed, the Font constructor substitutes a default family rather than failing.
            Dim fnt As Font = New Font("Geneva", 6, FontStyle.Bold)
            Dim brh As SolidBrush = New SolidBrush(Color.Yellow)
            ' y = 41 puts this row under the score and hiscore lines that DisplayScore1_1_1 draws
            ' at y = 13 and 22. S_WG shifts the whole HUD column sideways.
            Dim pp As Point = New Point(52 + S_WG, 41)
            Dim g1 As Graphics
            g1 = Graphics.FromImage(CanvasWork)
            ' Str reserves a leading space for the sign of non-negative numbers, so a count of 12
            ' renders as "▲ *  12" with two spaces before the digits.
            g1.DrawString("JIKI SUU : ▲ * " & Str(m_Jiki_Suu), fnt, brh, pp)
            g1.Dispose()
            brh.Dispose()
            fnt.Dispose()
        End If

        If m_Jiki_No = 2 Then
            Dim fnt As Font = New Font("Geneva", 6, FontStyle.Bold)
            Dim brh As SolidBrush = New SolidBrush(Color.OrangeRed)
            Dim pp As Point = New Point(52 + S_WG, 41)
            Dim g1 As Graphics
            g1 = Graphics.FromImage(CanvasWork)
            g1.DrawString("JIKI SUU : ▲ * " & Str(m_Jiki_Suu), fnt, brh, pp)
            g1.Dispose()
            brh.Dispose()
            fnt.Dispose()
        End If

        If m_Jiki_No = 3 Then
            Dim fnt As Font = New Font("Geneva", 6, FontStyle.Bold)
            Dim brh As SolidBrush = New SolidBrush(Color.Cyan)
            Dim pp As Point = New Point(52 + S_WG, 41)
            Dim g1 As Graphics
            g1 = Graphics.FromImage(CanvasWork)
            g1.DrawString("JIKI SUU : ▲ * " & Str(m_Jiki_Suu), fnt, brh, pp)
            g1.Dispose()
            brh.Dispose()
            fnt.Dispose()
        End If

        If m_Jiki_No = 4 Then
            Dim fnt As Font = New Font("Geneva", 6, FontStyle.Bold)
            Dim brh As SolidBrush = New SolidBrush(Color.LightBlue)
            Dim pp As Point = New Point(52 + S_WG, 41)
            Dim g1 As Graphics
            g1 = Graphics.FromImage(CanvasWork)
            g1.DrawString("JIKI SUU : ▲ * " & Str(m_Jiki_Suu), fnt, brh, pp)
            g1.Dispose()
            brh.Dispose()
            fnt.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Draws the remaining-count row behind three gates: m_Jiki_Suu_Gage_On must be 1, m_Back_No
    ''' must be 1 to 7, and m_GameTime must be at least 201. Counts 7 to 1000 go to the text form in
    ''' Display_Ptn_JikiSuu1_1_1. Counts 1 to 6 are drawn as that many icons, and counts 0 to 6 also
    ''' get the plain label. Negative counts and counts above 1000 draw nothing.
    ''' </summary>
    Private Sub DisplayJikiSuu1_1_1(ByVal CanvasWork As Bitmap)
        If m_Jiki_Suu_Gage_On = 1 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If m_GameTime >= 201 Then
                    '敵のバックで自機（インビトルモード時以外）描画
                    If m_Jiki_Suu >= 7 And m_Jiki_Suu <= 1000 Then
                        ' The text form and the icon form never overlap, because this range starts
                        ' at 7 and the icon blocks below test only 1 to 6.
                        Display_Ptn_JikiSuu1_1_1(CanvasWork) 'JikiSuuパターン（画面数字のJikiSuu描画）
                    End If
                    'JikiNoパターン（画面に表示しているｶｸｶｸJikiSuu描画）
                    If m_Jiki_Suu = 6 Then
                        ' For a count of 6, the six blocks place icons at x = 100, 120, 140, 160,
                        ' 180 and 200 (each plus S_WG). Every smaller count reuses the same
                        ' positions starting at 100, so the row always grows rightward in 20-pixel
                        ' steps: 16-pixel icons with 4 pixels between them.
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        ' The source rectangle selects one 16×16 cell from a horizontal strip in
                        ' PicJikiSuu1234's image. The cell x is 16 × (m_Jiki_No − 1), so m_Jiki_No
                        ' = 3 reads pixels 32–47. Source and destination are both 16×16, so the
                        ' icon is copied without scaling.
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(100 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If
                    If m_Jiki_Suu = 6 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(120 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If
                    If m_Jiki_Suu = 6 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(140 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If
                    If m_Jiki_Suu = 6 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(160 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If
                    If m_Jiki_Suu = 6 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(180 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If
                    If m_Jiki_Suu = 6 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(200 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If

                    ' Count 5 draws five icons, at x = 100 through 180.
                    If m_Jiki_Suu = 5 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(100 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If
                    If m_Jiki_Suu = 5 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(120 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If
                    If m_Jiki_Suu = 5 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(140 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If
                    If m_Jiki_Suu = 5 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(160 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If
                    If m_Jiki_Suu = 5 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(180 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If

                    ' Count 4 draws four icons, at x = 100, 120, 140 and 160.
                    If m_Jiki_Suu = 4 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(100 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If
                    If m_Jiki_Suu = 4 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(120 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If
                    If m_Jiki_Suu = 4 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(140 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If
                    If m_Jiki_Suu = 4 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(160 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If

                    ' Count 3 draws three icons at 100, 120 and 140; the groups for 2 and 1 below
                    ' follow the same pattern.
                    If m_Jiki_Suu = 3 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(100 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If
                    If m_Jiki_Suu = 3 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(120 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If
                    If m_Jiki_Suu = 3 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(140 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If

                    If m_Jiki_Suu = 2 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(100 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If
                    If m_Jiki_Suu = 2 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(120 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If

                    ' Count 1 draws the single icon at x = 100. Count 0 matches no icon block and
                    ' shows the label alone.
                    If m_Jiki_Suu = 1 Then
                        Dim G As Graphics
                        G = Graphics.FromImage(CanvasWork)
                        G.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(100 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        G.Dispose()
                    End If


                    ' For counts 0 to 6, the label is drawn at x = 52, left of the icons, in the
                    ' same per-m_Jiki_No colour as the text form. Values of m_Jiki_No other than 1
                    ' to 4 skip the label.
                    If m_Jiki_No = 1 Then
                        Dim fnt As Font = New Font("Geneva", 6, FontStyle.Bold)
                        Dim brh As SolidBrush = New SolidBrush(Color.Yellow)
                        Dim pp As Point = New Point(52 + S_WG, 41)
                        Dim g1 As Graphics
                        g1 = Graphics.FromImage(CanvasWork)
                        ' The Graphics is created before this range test. For counts above 6, it
                        ' is therefore opened and disposed without drawing, and the text form
                        ' supplies the label instead.
                        If m_Jiki_Suu >= 0 And m_Jiki_Suu <= 6 Then
                            g1.DrawString("JIKI SUU : ", fnt, brh, pp)
                        End If
                        g1.Dispose()
                        brh.Dispose()
                        fnt.Dispose()
                    End If

                    If m_Jiki_No = 2 Then
                        Dim fnt As Font = New Font("Geneva", 6, FontStyle.Bold)
                        Dim brh As SolidBrush = New SolidBrush(Color.OrangeRed)
                        Dim pp As Point = New Point(52 + S_WG, 41)
                        Dim g1 As Graphics
                        g1 = Graphics.FromImage(CanvasWork)
                        If m_Jiki_Suu >= 0 And m_Jiki_Suu <= 6 Then
                            g1.DrawString("JIKI SUU : ", fnt, brh, pp)
                        End If
                        g1.Dispose()
                        brh.Dispose()
                        fnt.Dispose()
                    End If

                    If m_Jiki_No = 3 Then
                        Dim fnt As Font = New Font("Geneva", 6, FontStyle.Bold)
                        Dim brh As SolidBrush = New SolidBrush(Color.Cyan)
                        Dim pp As Point = New Point(52 + S_WG, 41)
                        Dim g1 As Graphics
                        g1 = Graphics.FromImage(CanvasWork)
                        If m_Jiki_Suu >= 0 And m_Jiki_Suu <= 6 Then
                            g1.DrawString("JIKI SUU : ", fnt, brh, pp)
                        End If
                        g1.Dispose()
                        brh.Dispose()
                        fnt.Dispose()
                    End If

                    If m_Jiki_No = 4 Then
                        Dim fnt As Font = New Font("Geneva", 6, FontStyle.Bold)
                        Dim brh As SolidBrush = New SolidBrush(Color.LightBlue)
                        Dim pp As Point = New Point(52 + S_WG, 41)
                        Dim g1 As Graphics
                        g1 = Graphics.FromImage(CanvasWork)
                        If m_Jiki_Suu >= 0 And m_Jiki_Suu <= 6 Then
                            g1.DrawString("JIKI SUU : ", fnt, brh, pp)
                        End If
                        g1.Dispose()
                        brh.Dispose()
                        fnt.Dispose()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets S_WG before any drawing: m_Screen_No = 0 gives 320, m_Screen_No = 1 gives 0, and any
    ''' other value leaves S_WG unchanged. The offset is written even when the score display is off,
    ''' so the other HUD methods still get the current value. The method then draws the 1P score and
    ''' hiscore lines.
    ''' </summary>
    Private Sub DisplayScore1_1_1(ByVal CanvasWork As Bitmap)
        If m_Screen_No = 0 Then
            S_WG = 320
        End If
        If m_Screen_No = 1 Then
            S_WG = 0
        End If

        ' These are the same gates as the remaining-count row: m_Score_On = 1, m_Back_No from 1 to
        ' 7, and m_GameTime at least 201.
        If m_Score_On = 1 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If m_GameTime >= 201 Then
                    Dim fnt As Font = New Font("Geneva", 6, FontStyle.Bold)
                    Dim brh As SolidBrush = New SolidBrush(Color.Yellow)
                    ' The score sits at y = 13 and the hiscore at y = 22, 9 pixels apart. With the
                    ' count row at 41, this stacks the three HUD lines at the same x = 52 + S_WG.
                    Dim pp As Point = New Point(52 + S_WG, 13)
                    Dim g1 As Graphics
                    g1 = Graphics.FromImage(CanvasWork)
                    g1.DrawString("1P SCORE : " & Str(m_Score_p1), fnt, brh, pp)

                    ' The second line reuses the Font but gets its own brush and Graphics. All of
                    ' them, along with the first Graphics and brush, are disposed after both
                    ' strings are drawn.
                    Dim brh1 As SolidBrush = New SolidBrush(Color.Yellow)
                    Dim pp1 As Point = New Point(52 + S_WG, 22)
                    Dim g2 As Graphics
                    g2 = Graphics.FromImage(CanvasWork)
                    g2.DrawString("1P HISCORE : " & Str(m_HiScore_p1), fnt, brh1, pp1)
                    g2.Dispose()
                    brh1.Dispose()
                    g1.Dispose()
                    brh.Dispose()
                    fnt.Dispose()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies two vertical strips of Img00 onto the canvas at the coordinates they occupy in the
    ''' image: x from 0 to WG, and x from WG + B270 to 2·WG + B270, each B480 tall. The band between
    ''' WG and WG + B270 is not touched, so whatever was drawn there before this call stays visible.
    ''' </summary>
    Private Sub DisplayTitle00_Kabegami00(ByVal CanvasWork As Bitmap, ByVal Img00 As Image)
        Dim BackW As Graphics
        BackW = Graphics.FromImage(CanvasWork)
        ' Identical source and destination rectangles give a 1:1 pixel copy with no scaling or
        ' shift.
        BackW.DrawImage(Img00, New Rectangle(New Point(0, 0), New Size(WG, B480)),
                            New Rectangle(New Point(0, 0), New Size(WG, B480)), GraphicsUnit.Pixel)

        Dim BackW1 As Graphics
        BackW1 = Graphics.FromImage(CanvasWork)
        BackW1.DrawImage(Img00, New Rectangle(New Point(WG + B270, 0), New Size(WG, B480)),
                            New Rectangle(New Point(WG + B270, 0), New Size(WG, B480)), GraphicsUnit.Pixel)
        BackW1.Dispose()
        BackW.Dispose()
    End Sub

    ''' <summary>
    ''' Resets the craft. It moves to (−5550, −6550), far outside any drawn area, and its velocity,
    ''' beam timers, animation counters, oscillator and game-over counter are zeroed.
    ''' </summary>
    Private Sub InitJiki1_1()
        ch_Jiki1_1_Px = -5550
        ch_Jiki1_1_Py = -6550
        ch_Jiki1_1_Dx = 0
        ch_Jiki1_1_Dy = 0
        ch_Jiki1_1_Sx1_1 = 0
        ch_Jiki1_1_Sx1_2 = 0
        ch_Jiki1_1_Sy1_1 = 0
        ch_Jiki1_1_Sy1_2 = 0
        ch_Jiki1_1_Acnt = 0
        ch_Jiki1_1_Acn = 0
        ch_Jiki1_1_BkfCt1_1 = 0
        ch_Jiki1_1_BkfCnt1_1 = 0
        ch_Jiki1_1_BonBon = 0
        ch_Jiki1_1_BonBon_Cnt = 0
        ' Active = 1 is one of the two values (1 or 2) for which MoveJiki1_1 runs the timed entry
        ' sequence.
        ch_Jiki1_1_Active = 1
        ch_Jiki1_1_GameOver_Cnt = 0
    End Sub

    ''' <summary>
    ''' Advances the craft one step and does nothing while m_Back_No is negative. The order is:
    ''' scripted entry keyed on m_GameTime, the general velocity step, the countdown of the four
    ''' Sx/Sy timers, clamping to the play area, then the BkfCt/BkfCnt oscillator. Because clamping
    ''' comes after movement, each call ends with the position inside the bounds that apply at that
    ''' m_GameTime.
    ''' </summary>
    Private Sub MoveJiki1_1()
        If m_Back_No >= 0 Then
            'Game UP Jiki1_1 Position
            If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_Active = 2 Then
                ' From m_GameTime −201 through 180, the craft is pinned at x = (B270 − 50)/2 + WG
                ' and y = B480 − 540. That x centres a 50-wide body, the same width the clamps
                ' subtract, in the band that starts at WG and is B270 wide.
                If m_GameTime >= -(200 + 1) And m_GameTime <= 0 + 180 Then
                    ch_Jiki1_1_Px = (B270 - 50) / 2 + WG
                    ch_Jiki1_1_Py = B480 - 540
                End If
                If m_GameTime >= 0 + 180 + 1 And m_GameTime <= 0 + 180 + 20 Then
                    ch_Jiki1_1_Px = (B270 - 50) / 2 + WG
                    ' From 181 to 200, y falls by 5 × (m_GameTime − 181) on each call: 0 at 181, 5
                    ' at 182, up to 95 at 200. With one call per value, that totals 950 in an
                    ' accelerating climb, taking y from B480 − 540 to B480 − 1490.
                    ch_Jiki1_1_Py -= 5 * (m_GameTime - (0 + 180 + 1))
                End If

                ' From 201 to 220, the craft is snapped to y = B480 + 280, below the bottom edge,
                ' ready to fly in. Clamping starts at 221, so this position is not limited.
                If m_GameTime >= 0 + 180 + 20 + 1 And m_GameTime <= 0 + 180 + 20 + 20 Then
                    ch_Jiki1_1_Px = (B270 - 50) / 2 + WG
                    ch_Jiki1_1_Py = B480 + 280
                End If

                ' From 221 to 290, x stays fixed and y falls 6 per call. Seventy values × 6 = 420,
                ' so y goes from B480 + 280 to B480 − 140 unless the floor of 260 stops it first.
                ' Both m_Back_No branches set −6; for values outside 1 to 8, Dy keeps whatever it
                ' held.
                If m_GameTime >= 0 + 180 + 20 + 20 + 1 And m_GameTime <= 0 + 180 + 20 + 20 + 70 Then
                    ch_Jiki1_1_Dx = 0
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
                        ch_Jiki1_1_Dy = -6
                    End If
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                        ch_Jiki1_1_Dy = -6
                    End If
                    ch_Jiki1_1_Px += ch_Jiki1_1_Dx
                    ch_Jiki1_1_Py += ch_Jiki1_1_Dy
                End If
                If m_GameTime = 0 + 180 + 20 + 20 + 70 Then
                    ' Dy is cleared at 290, the last entry value, so the general velocity step
                    ' that starts at 291 does not inherit the −6 climb.
                    ch_Jiki1_1_Dy = 0
                End If
            End If

            'Move
            If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 5 Or m_Back_No = 6 Then
                ' On backgrounds 1 to 6, every call from 4701 to 5000 forces Dy to −10, driving
                ' the craft upward. The top floor of 260 stops applying after 3900, so nothing
                ' holds the craft back.
                If m_GameTime >= 4701 And m_GameTime <= 5000 Then
                    ch_Jiki1_1_Dy = -10
                End If
            End If
            If m_Back_No >= 1 Then
                ' The general step starts at 291, one past the last entry step at 290, so Dx and
                ' Dy are never added twice in one call. It needs m_Back_No ≥ 1, so on background 0
                ' only the entry phase moves the craft.
                If m_GameTime >= 0 + 180 + 20 + 20 + 71 Then
                    ch_Jiki1_1_Px += ch_Jiki1_1_Dx
                    ch_Jiki1_1_Py += ch_Jiki1_1_Dy
                End If
            End If

            'Screen Out Jiki Sx1_1 Settei : ３角ビーム、２、３、４、５WAY ビーム系統のTime減らし
            ch_Jiki1_1_Sx1_1 -= 1
            ' Each call lowers the four timers by 1 and floors them at 0. A timer holding n
            ' reaches 0 after n calls and then stays there.
            If ch_Jiki1_1_Sx1_1 <= 0 Then
                ch_Jiki1_1_Sx1_1 = 0
            End If
            ch_Jiki1_1_Sy1_1 -= 1
            If ch_Jiki1_1_Sy1_1 <= 0 Then
                ch_Jiki1_1_Sy1_1 = 0
            End If
            ch_Jiki1_1_Sx1_2 -= 1
            If ch_Jiki1_1_Sx1_2 <= 0 Then
                ch_Jiki1_1_Sx1_2 = 0
            End If
            ch_Jiki1_1_Sy1_2 -= 1
            If ch_Jiki1_1_Sy1_2 <= 0 Then
                ch_Jiki1_1_Sy1_2 = 0
            End If

            'Keep Screen
            If m_Screen_No = 0 Then
                'Keep Screen
                If m_Jiki_No = 1 Then
                    ' With m_Screen_No = 0, x is held in [WG, WG + B270 − 50], the band the craft
                    ' was centred in. The four m_Jiki_No blocks are identical, and values outside
                    ' 1 to 4 get no clamping. Clamping starts at 221, after the craft has been
                    ' placed below the screen.
                    If m_GameTime >= 0 + 180 + 20 + 20 + 1 Then
                        If ch_Jiki1_1_Px <= WG Then
                            ch_Jiki1_1_Px = WG 'Screen ShockWave
                        End If
                        If ch_Jiki1_1_Px >= WG + B270 - 50 Then
                            ch_Jiki1_1_Px = WG + B270 - 50 'Screen ShockWave
                        End If
                        ' From 221 through 3900, y cannot go above 260. After that the floor is
                        ' lifted, so the craft can leave upward.
                        If m_GameTime >= 0 + 180 + 20 + 20 + 1 And m_GameTime <= 4000 - 100 Then
                            If ch_Jiki1_1_Py <= 260 Then
                                ch_Jiki1_1_Py = 260 'Screen ShockWave
                            End If
                        End If
                        ' During entry (221 to 290), the bottom limit is loose: B480 + 320 is 40
                        ' below the B480 + 280 start, so the fly-in is not cut off. From 291, the
                        ' limit tightens to B480 − 60. At 290, an unblocked climb has y at B480 −
                        ' 140, already inside, so the craft does not jump.
                        If m_GameTime >= 0 And m_GameTime <= 0 + 180 + 20 + 20 + 70 Then
                            If ch_Jiki1_1_Py >= B480 + 320 Then
                                ch_Jiki1_1_Py = B480 + 320 '(3777*2/300) / 2 + 228=501 画面の外からＧＯ！
                            End If
                        End If
                        If m_GameTime >= 0 + 180 + 20 + 20 + 70 + 1 Then
                            If ch_Jiki1_1_Py >= B480 - 60 Then
                                ch_Jiki1_1_Py = B480 - 60 '(3777*2/300) / 2 + 228=501 画面の外からＧＯ！
                            End If
                        End If
                    End If
                End If
                If m_Jiki_No = 2 Then
                    If m_GameTime >= 0 + 180 + 20 + 20 + 1 Then
                        If ch_Jiki1_1_Px <= WG Then
                            ch_Jiki1_1_Px = WG 'Screen ShockWave
                        End If
                        If ch_Jiki1_1_Px >= WG + B270 - 50 Then
                            ch_Jiki1_1_Px = WG + B270 - 50 'Screen ShockWave
                        End If
                        If m_GameTime >= 0 + 180 + 20 + 20 + 1 And m_GameTime <= 4000 - 100 Then
                            If ch_Jiki1_1_Py <= 260 Then
                                ch_Jiki1_1_Py = 260 'Screen ShockWave
                            End If
                        End If
                        If m_GameTime >= 0 And m_GameTime <= 0 + 180 + 20 + 20 + 70 Then
                            If ch_Jiki1_1_Py >= B480 + 320 Then
                                ch_Jiki1_1_Py = B480 + 320 '(3777*2/300) / 2 + 228=501 画面の外からＧＯ！
                            End If
                        End If
                        If m_GameTime >= 0 + 180 + 20 + 20 + 70 + 1 Then
                            If ch_Jiki1_1_Py >= B480 - 60 Then
                                ch_Jiki1_1_Py = B480 - 60 '(3777*2/300) / 2 + 228=501 画面の外からＧＯ！
                            End If
                        End If
                    End If
                End If
                If m_Jiki_No = 3 Then
                    If m_GameTime >= 0 + 180 + 20 + 20 + 1 Then
                        If ch_Jiki1_1_Px <= WG Then
                            ch_Jiki1_1_Px = WG 'Screen ShockWave
                        End If
                        If ch_Jiki1_1_Px >= WG + B270 - 50 Then
                            ch_Jiki1_1_Px = WG + B270 - 50 'Screen ShockWave
                        End If
                        If m_GameTime >= 0 + 180 + 20 + 20 + 1 And m_GameTime <= 4000 - 100 Then
                            If ch_Jiki1_1_Py <= 260 Then
                                ch_Jiki1_1_Py = 260 'Screen ShockWave
                            End If
                        End If
                        If m_GameTime >= 0 And m_GameTime <= 0 + 180 + 20 + 20 + 70 Then
                            If ch_Jiki1_1_Py >= B480 + 320 Then
                                ch_Jiki1_1_Py = B480 + 320 '(3777*2/300) / 2 + 228=501 画面の外からＧＯ！
                            End If
                        End If
                        If m_GameTime >= 0 + 180 + 20 + 20 + 70 + 1 Then
                            If ch_Jiki1_1_Py >= B480 - 60 Then
                                ch_Jiki1_1_Py = B480 - 60 '(3777*2/300) / 2 + 228=501 画面の外からＧＯ！
                            End If
                        End If
                    End If
                End If
                If m_Jiki_No = 4 Then
                    If m_GameTime >= 0 + 180 + 20 + 20 + 1 Then
                        If ch_Jiki1_1_Px <= WG Then
                            ch_Jiki1_1_Px = WG 'Screen ShockWave
                        End If
                        If ch_Jiki1_1_Px >= WG + B270 - 50 Then
                            ch_Jiki1_1_Px = WG + B270 - 50 'Screen ShockWave
                        End If
                        If m_GameTime >= 0 + 180 + 20 + 20 + 1 And m_GameTime <= 4000 - 100 Then
                            If ch_Jiki1_1_Py <= 260 Then
                                ch_Jiki1_1_Py = 260 'Screen ShockWave
                            End If
                        End If
                        If m_GameTime >= 0 And m_GameTime <= 0 + 180 + 20 + 20 + 70 Then
                            If ch_Jiki1_1_Py >= B480 + 320 Then
                                ch_Jiki1_1_Py = B480 + 320 '(3777*2/300) / 2 + 228=501 画面の外からＧＯ！
                            End If
                        End If
                        If m_GameTime >= 0 + 180 + 20 + 20 + 70 + 1 Then
                            If ch_Jiki1_1_Py >= B480 - 60 Then
                                ch_Jiki1_1_Py = B480 - 60 '(3777*2/300) / 2 + 228=501 画面の外からＧＯ！
                            End If
                        End If
                    End If
                End If
            End If

            ' With m_Screen_No = 1, the x range widens to [0, B1280 − 50]. The vertical rules and
            ' their m_GameTime windows are the same as for screen 0.
            If m_Screen_No = 1 Then
                'Keep Screen
                If m_Jiki_No = 1 Then
                    If m_GameTime >= 0 + 180 + 20 + 20 + 1 Then
                        If ch_Jiki1_1_Px <= 0 Then
                            ch_Jiki1_1_Px = 0 'Screen ShockWave
                        End If
                        If ch_Jiki1_1_Px >= B1280 - 50 Then
                            ch_Jiki1_1_Px = B1280 - 50 'Screen ShockWave
                        End If
                        If m_GameTime >= 0 + 180 + 20 + 20 + 1 And m_GameTime <= 4000 - 100 Then
                            ' The floor of 260 applies only through m_GameTime 3900, as on screen
                            ' 0.
                            If ch_Jiki1_1_Py <= 260 Then
                                ch_Jiki1_1_Py = 260 'Screen ShockWave
                            End If
                        End If
                        If m_GameTime >= 0 And m_GameTime <= 0 + 180 + 20 + 20 + 70 Then
                            If ch_Jiki1_1_Py >= B480 + 320 Then
                                ch_Jiki1_1_Py = B480 + 320 '(3777*2/300) / 2 + 228=501 画面の外からＧＯ！
                            End If
                        End If
                        If m_GameTime >= 0 + 180 + 20 + 20 + 70 + 1 Then
                            If ch_Jiki1_1_Py >= B480 - 60 Then
                                ch_Jiki1_1_Py = B480 - 60 '(3777*2/300) / 2 + 228=501 画面の外からＧＯ！
                            End If
                        End If
                    End If
                End If
                If m_Jiki_No = 2 Then
                    If m_GameTime >= 0 + 180 + 20 + 20 + 1 Then
                        If ch_Jiki1_1_Px <= 0 Then
                            ch_Jiki1_1_Px = 0 'Screen ShockWave
                        End If
                        If ch_Jiki1_1_Px >= B1280 - 50 Then
                            ch_Jiki1_1_Px = B1280 - 50 'Screen ShockWave
                        End If
                        If m_GameTime >= 0 + 180 + 20 + 20 + 1 And m_GameTime <= 4000 - 100 Then
                            If ch_Jiki1_1_Py <= 260 Then
                                ch_Jiki1_1_Py = 260 'Screen ShockWave
                            End If
                        End If
                        If m_GameTime >= 0 And m_GameTime <= 0 + 180 + 20 + 20 + 70 Then
                            If ch_Jiki1_1_Py >= B480 + 320 Then
                                ch_Jiki1_1_Py = B480 + 320 '(3777*2/300) / 2 + 228=501 画面の外からＧＯ！
                            End If
                        End If
                        If m_GameTime >= 0 + 180 + 20 + 20 + 70 + 1 Then
                            If ch_Jiki1_1_Py >= B480 - 60 Then
                                ch_Jiki1_1_Py = B480 - 60 '(3777*2/300) / 2 + 228=501 画面の外からＧＯ！
                            End If
                        End If
                    End If
                End If
                If m_Jiki_No = 3 Then
                    If m_GameTime >= 0 + 180 + 20 + 20 + 1 Then
                        If ch_Jiki1_1_Px <= 0 Then
                            ch_Jiki1_1_Px = 0 'Screen ShockWave
                        End If
                        If ch_Jiki1_1_Px >= B1280 - 50 Then
                            ch_Jiki1_1_Px = B1280 - 50 'Screen ShockWave
                        End If
                        If m_GameTime >= 0 + 180 + 20 + 20 + 1 And m_GameTime <= 4000 - 100 Then
                            If ch_Jiki1_1_Py <= 260 Then
                                ch_Jiki1_1_Py = 260 'Screen ShockWave
                            End If
                        End If
                        If m_GameTime >= 0 And m_GameTime <= 0 + 180 + 20 + 20 + 70 Then
                            If ch_Jiki1_1_Py >= B480 + 320 Then
                                ch_Jiki1_1_Py = B480 + 320 '(3777*2/300) / 2 + 228=501 画面の外からＧＯ！
                            End If
                        End If
                        If m_GameTime >= 0 + 180 + 20 + 20 + 70 + 1 Then
                            If ch_Jiki1_1_Py >= B480 - 60 Then
                                ch_Jiki1_1_Py = B480 - 60 '(3777*2/300) / 2 + 228=501 画面の外からＧＯ！
                            End If
                        End If
                    End If
                End If
                If m_Jiki_No = 4 Then
                    If m_GameTime >= 0 + 180 + 20 + 20 + 1 Then
                        If ch_Jiki1_1_Px <= 0 Then
                            ch_Jiki1_1_Px = 0 'Screen ShockWave
                        End If
                        If ch_Jiki1_1_Px >= B1280 - 50 Then
                            ch_Jiki1_1_Px = B1280 - 50 'Screen ShockWave
                        End If
                        If m_GameTime >= 0 + 180 + 20 + 20 + 1 And m_GameTime <= 4000 - 100 Then
                            If ch_Jiki1_1_Py <= 260 Then
                                ch_Jiki1_1_Py = 260 'Screen ShockWave
                            End If
                        End If
                        If m_GameTime >= 0 And m_GameTime <= 0 + 180 + 20 + 20 + 70 Then
                            If ch_Jiki1_1_Py >= B480 + 320 Then
                                ch_Jiki1_1_Py = B480 + 320 '(3777*2/300) / 2 + 228=501 画面の外からＧＯ！
                            End If
                        End If
                        If m_GameTime >= 0 + 180 + 20 + 20 + 70 + 1 Then
                            If ch_Jiki1_1_Py >= B480 - 60 Then
                                ch_Jiki1_1_Py = B480 - 60 '(3777*2/300) / 2 + 228=501 画面の外からＧＯ！
                            End If
                        End If
                    End If
                End If
            End If

            '４方撃ちシューティング系のTime用
            If m_Back_No = 0 And (m_GameTime >= 150 + 1 And m_GameTime <= 150 + 50) Or m_Back_No >= 1 And m_GameTime >= ch_Teki1_1_V_Val1_1_0_MAX Then
                ' In the enclosing test, And binds tighter than Or. It runs on background 0 while
                ' m_GameTime is 151 to 200, or on any background ≥ 1 once m_GameTime reaches
                ' ch_Teki1_1_V_Val1_1_0_MAX. BkfCt counts up to 20 and wraps. BkfCnt rises by 1
                ' while BkfCt is 1–10 and falls by 1 while it is 11–20, a triangle wave that
                ' returns to its starting value every 20 calls.
                If ch_Jiki1_1_BkfCt1_1 >= 0 And ch_Jiki1_1_BkfCt1_1 <= 10 * 2 Then
                    ch_Jiki1_1_BkfCt1_1 += 1
                End If
                ' Starting from BkfCt = 0 after InitJiki1_1, the first call increments to 1 and
                ' raises BkfCnt. Ten rises take BkfCnt from 0 to 10.
                If ch_Jiki1_1_BkfCt1_1 >= 0 + 1 And ch_Jiki1_1_BkfCt1_1 <= 10 Then
                    ch_Jiki1_1_BkfCnt1_1 += 1
                End If
                ' When BkfCt reaches 20, the decrement still runs before the reset below. This
                ' gives ten falls to match the ten rises, so BkfCnt comes back to 0.
                If ch_Jiki1_1_BkfCt1_1 >= 10 + 1 And ch_Jiki1_1_BkfCt1_1 <= 10 * 2 Then
                    ch_Jiki1_1_BkfCnt1_1 -= 1
                End If
                ' Resetting to 0 makes the next call increment to 1 and start another rise.
                If ch_Jiki1_1_BkfCt1_1 >= 10 * 2 Then
                    ch_Jiki1_1_BkfCt1_1 = 0
                End If
            End If
        End If
    End Sub
End Class
