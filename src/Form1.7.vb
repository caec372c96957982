' Draws the animated end-of-game screens onto a bitmap the caller passes in. Each method builds
' its own Graphics from that bitmap and disposes it on exit, so an animation only appears when the
' method is called again with a counter that has changed. The score ranking and the spinning Game
' Over effect are keyed to m_GameTime and run only when m_Back_No is 5. The zoomed Game Over
' picture is keyed to ch_GameOver_Scnt, which DisplayGameOver1_1_1 advances on each call before
' drawing. Draw_ComplateGameOverAll1_1 sets its position and velocity fields only at m_GameTime
' 201, so that tick must come before its 261–960 window reads them.
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws a header bar and then twelve score rows as a timeline keyed to m_GameTime. Each bar
    ''' opens over 10 ticks, stays at its full 200-pixel width, then closes over 10 ticks. Its text
    ''' is drawn only while the bar is at full width. Row n starts opening at 241 + 20·(n−1) and
    ''' finishes closing 10 ticks earlier than row n−1, so rows appear top-down and vanish
    ''' bottom-up, and the header closes last, at 1121–1130.
    ''' </summary>
    Private Sub Draw_Score_Ranking1_1(CanvasWork As Bitmap)
        If m_Back_No = 5 Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            Dim Font_Str As New Font(
      "Geneva",
      10,
      FontStyle.Bold)
            Dim Brush_Str As New SolidBrush(Color.Yellow)
            Dim Point_Str As New Point(95, 30)
            ' Opening width is 20·(t−211), so at t=215 the header bar is 80 pixels wide and at
            ' t=220 it is 180, one step short of full.
            If m_GameTime >= 211 And m_GameTime <= 220 Then
                g.DrawImage(PicRanking0_1.Image, 75, 27, 20 * (m_GameTime - 211), 22)
            End If
            If m_GameTime >= 221 And m_GameTime <= 1120 Then
                g.DrawImage(PicRanking0_1.Image, 75, 27, 200, 22)
            End If
            If m_GameTime >= 1121 And m_GameTime <= 1130 Then
                g.DrawImage(PicRanking0_1.Image, 75, 27, 200 - 20 * (m_GameTime - 1121), 22)
            End If
            ' Same window as the full-width header bar, so the title never sits over a partly
            ' drawn bar.
            If m_GameTime >= 221 And m_GameTime <= 1120 Then
                g.DrawString("SCORE RANKING", Font_Str, Brush_Str, Point_Str)
            End If
            'SC_NO_01
            Dim Font_Str_12 As New Font(
      "Geneva",
      8,
      FontStyle.Bold)
            Dim Font_Str_20 As New Font(
      "Geneva",
      20,
      FontStyle.Bold)
            Dim Brush_Str_Red As New SolidBrush(Color.Cyan)
            ' Each row moves 5 pixels right and 20 down from the one above, which lays the rows
            ' out as a staircase; the bar rectangles below use the same steps, with y 4 pixels
            ' higher and x 10 pixels left.
            Dim Point_SC_NO_01 As New Point(WG + 20 + 5, 60)
            Dim Point_SC_NO_02 As New Point(WG + 20 + 10, 80)
            Dim Point_SC_NO_03 As New Point(WG + 20 + 15, 100)
            Dim Point_SC_NO_04 As New Point(WG + 20 + 20, 120)
            Dim Point_SC_NO_05 As New Point(WG + 20 + 25, 140)
            Dim Point_SC_NO_06 As New Point(WG + 20 + 30, 160)
            Dim Point_SC_NO_07 As New Point(WG + 20 + 35, 180)
            Dim Point_SC_NO_08 As New Point(WG + 20 + 40, 200)
            Dim Point_SC_NO_09 As New Point(WG + 20 + 45, 220)
            Dim Point_SC_NO_10 As New Point(WG + 20 + 50, 240)
            Dim Point_SC_NO_11 As New Point(WG + 20 + 55, 260)
            Dim Point_SC_NO_12 As New Point(WG + 20 + 60, 280)
            Dim Point_GAME_OVER As New Point(ch_GameOver1_1_Px, ch_GameOver1_1_Py)
            ' Odd-numbered rows wipe in from the right: x = WG+215−20k with width 20k keeps the
            ' right edge fixed at WG+215. At k=9 that is x=WG+35 and width 180, and at full width
            ' the bar spans WG+15 to WG+215.
            If m_GameTime >= 231 And m_GameTime <= 240 Then
                g.DrawImage(PicRanking0_1.Image, WG + 210 + 5 - 20 * (m_GameTime - 231), 56, 20 * (m_GameTime - 231), 22)
            End If
            If m_GameTime >= 241 And m_GameTime <= 1110 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 5, 56, 200, 22)
            End If
            ' The closing wipe mirrors the opening one: x moves right by 20 per tick while the
            ' width falls by 20, so the bar shrinks toward its fixed right edge.
            If m_GameTime >= 1111 And m_GameTime <= 1120 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 5 + 20 * (m_GameTime - 1111), 56, 200 - 20 * (m_GameTime - 1111), 22)
            End If
            If m_GameTime >= 241 And m_GameTime <= 1110 Then
                ' Str gives a leading space for non-negative values and a minus sign for negative
                ' ones, so the score text is not trimmed. Row 1 shows m_Score unchanged.
                g.DrawString("SC_NO_01 : " + Str(m_Score), Font_Str_12, Brush_Str_Red, Point_SC_NO_01)
            End If
            ' Even-numbered rows open from a fixed left edge, with the width growing 20 pixels per
            ' tick, instead of wiping in from the right.
            If m_GameTime >= 251 And m_GameTime <= 260 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 10, 76, 20 * (m_GameTime - 251), 22)
            End If
            If m_GameTime >= 261 And m_GameTime <= 1100 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 10, 76, 200, 22)
            End If
            If m_GameTime >= 1101 And m_GameTime <= 1110 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 10, 76, 200 - 20 * (m_GameTime - 1101), 22)
            End If
            If m_GameTime >= 261 And m_GameTime <= 1100 Then
                ' Each row shows m_Score minus 322·(n−1): row 2 subtracts 322, row 5 subtracts
                ' 1288 and row 12 subtracts 3542. With a small m_Score the lower rows can show
                ' negative values.
                g.DrawString("SC_NO_02 : " + Str(m_Score - 322), Font_Str_12, Brush_Str_Red, Point_SC_NO_02)
            End If
            If m_GameTime >= 271 And m_GameTime <= 280 Then
                g.DrawImage(PicRanking0_1.Image, WG + 210 + 15 - 20 * (m_GameTime - 271), 96, 20 * (m_GameTime - 271), 22)
            End If
            If m_GameTime >= 281 And m_GameTime <= 1090 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 15, 96, 200, 22)
            End If
            If m_GameTime >= 1091 And m_GameTime <= 1100 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 15 + 20 * (m_GameTime - 1091), 96, 200 - 20 * (m_GameTime - 1091), 22)
            End If
            If m_GameTime >= 281 And m_GameTime <= 1090 Then
                g.DrawString("SC_NO_03 : " + Str(m_Score - 644), Font_Str_12, Brush_Str_Red, Point_SC_NO_03)
            End If
            If m_GameTime >= 291 And m_GameTime <= 300 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 20, 116, 20 * (m_GameTime - 291), 22)
            End If
            If m_GameTime >= 301 And m_GameTime <= 1080 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 20, 116, 200, 22)
            End If
            If m_GameTime >= 1081 And m_GameTime <= 1090 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 20, 116, 200 - 20 * (m_GameTime - 1081), 22)
            End If
            If m_GameTime >= 301 And m_GameTime <= 1080 Then
                g.DrawString("SC_NO_04 : " + Str(m_Score - 966), Font_Str_12, Brush_Str_Red, Point_SC_NO_04)
            End If
            If m_GameTime >= 311 And m_GameTime <= 320 Then
                g.DrawImage(PicRanking0_1.Image, WG + 210 + 25 - 20 * (m_GameTime - 311), 136, 20 * (m_GameTime - 311), 22)
            End If
            If m_GameTime >= 321 And m_GameTime <= 1070 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 25, 136, 200, 22)
            End If
            If m_GameTime >= 1071 And m_GameTime <= 1080 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 25 + 20 * (m_GameTime - 1071), 136, 200 - 20 * (m_GameTime - 1071), 22)
            End If
            If m_GameTime >= 321 And m_GameTime <= 1070 Then
                g.DrawString("SC_NO_05 : " + Str(m_Score - 1288), Font_Str_12, Brush_Str_Red, Point_SC_NO_05)
            End If
            If m_GameTime >= 331 And m_GameTime <= 340 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 30, 156, 20 * (m_GameTime - 331), 22)
            End If
            If m_GameTime >= 341 And m_GameTime <= 1060 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 30, 156, 200, 22)
            End If
            If m_GameTime >= 1061 And m_GameTime <= 1070 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 30, 156, 200 - 20 * (m_GameTime - 1061), 22)
            End If
            If m_GameTime >= 341 And m_GameTime <= 1060 Then
                g.DrawString("SC_NO_06 : " + Str(m_Score - 1610), Font_Str_12, Brush_Str_Red, Point_SC_NO_06)
            End If
            If m_GameTime >= 351 And m_GameTime <= 360 Then
                g.DrawImage(PicRanking0_1.Image, WG + 210 + 35 - 20 * (m_GameTime - 351), 176, 20 * (m_GameTime - 351), 22)
            End If
            If m_GameTime >= 361 And m_GameTime <= 1050 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 35, 176, 200, 22)
            End If
            If m_GameTime >= 1051 And m_GameTime <= 1060 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 35 + 20 * (m_GameTime - 1051), 176, 200 - 20 * (m_GameTime - 1051), 22)
            End If
            If m_GameTime >= 361 And m_GameTime <= 1050 Then
                g.DrawString("SC_NO_07 : " + Str(m_Score - 1932), Font_Str_12, Brush_Str_Red, Point_SC_NO_07)
            End If
            If m_GameTime >= 371 And m_GameTime <= 380 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 40, 196, 20 * (m_GameTime - 371), 22)
            End If
            If m_GameTime >= 381 And m_GameTime <= 1040 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 40, 196, 200, 22)
            End If
            If m_GameTime >= 1041 And m_GameTime <= 1050 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 40, 196, 200 - 20 * (m_GameTime - 1041), 22)
            End If
            If m_GameTime >= 381 And m_GameTime <= 1040 Then
                g.DrawString("SC_NO_08 : " + Str(m_Score - 2254), Font_Str_12, Brush_Str_Red, Point_SC_NO_08)
            End If
            If m_GameTime >= 391 And m_GameTime <= 400 Then
                g.DrawImage(PicRanking0_1.Image, WG + 210 + 45 - 20 * (m_GameTime - 391), 216, 20 * (m_GameTime - 391), 22)
            End If
            If m_GameTime >= 401 And m_GameTime <= 1030 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 45, 216, 200, 22)
            End If
            If m_GameTime >= 1031 And m_GameTime <= 1040 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 45 + 20 * (m_GameTime - 1031), 216, 200 - 20 * (m_GameTime - 1031), 22)
            End If
            If m_GameTime >= 401 And m_GameTime <= 1030 Then
                g.DrawString("SC_NO_09 : " + Str(m_Score - 2576), Font_Str_12, Brush_Str_Red, Point_SC_NO_09)
            End If
            If m_GameTime >= 411 And m_GameTime <= 420 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 50, 236, 20 * (m_GameTime - 411), 22)
            End If
            If m_GameTime >= 421 And m_GameTime <= 1020 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 50, 236, 200, 22)
            End If
            If m_GameTime >= 1021 And m_GameTime <= 1030 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 50, 236, 200 - 20 * (m_GameTime - 1021), 22)
            End If
            If m_GameTime >= 421 And m_GameTime <= 1020 Then
                g.DrawString("SC_NO_10 : " + Str(m_Score - 2898), Font_Str_12, Brush_Str_Red, Point_SC_NO_10)
            End If
            If m_GameTime >= 431 And m_GameTime <= 440 Then
                g.DrawImage(PicRanking0_1.Image, WG + 210 + 55 - 20 * (m_GameTime - 431), 256, 20 * (m_GameTime - 431), 22)
            End If
            If m_GameTime >= 441 And m_GameTime <= 1010 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 55, 256, 200, 22)
            End If
            If m_GameTime >= 1011 And m_GameTime <= 1020 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 55 + 20 * (m_GameTime - 1011), 256, 200 - 20 * (m_GameTime - 1011), 22)
            End If
            If m_GameTime >= 441 And m_GameTime <= 1010 Then
                g.DrawString("SC_NO_11 : " + Str(m_Score - 3220), Font_Str_12, Brush_Str_Red, Point_SC_NO_11)
            End If
            If m_GameTime >= 451 And m_GameTime <= 460 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 60, 276, 20 * (m_GameTime - 451), 22)
            End If
            If m_GameTime >= 461 And m_GameTime <= 1000 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 60, 276, 200, 22)
            End If
            If m_GameTime >= 1001 And m_GameTime <= 1010 Then
                g.DrawImage(PicRanking0_1.Image, WG + 10 + 60, 276, 200 - 20 * (m_GameTime - 1001), 22)
            End If
            If m_GameTime >= 461 And m_GameTime <= 1000 Then
                g.DrawString("SC_NO_12 : " + Str(m_Score - 3542), Font_Str_12, Brush_Str_Red, Point_SC_NO_12)
            End If
            ' Every Font, Brush and the Graphics built in this call are disposed here, whatever
            ' m_GameTime was, because the method creates new ones on each call.
            Font_Str.Dispose()
            Brush_Str.Dispose()
            Font_Str_12.Dispose()
            Font_Str_20.Dispose()
            Brush_Str_Red.Dispose()
            g.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Shows Img in four stages keyed to ch_GameOver_Scnt. From 1 to 40 nothing is drawn; from 41
    ''' to 80 it zooms in; from 81 to 140 it holds at 400×200; from 141 to 180 it zooms out. At 181
    ''' it resets the counter and the state fields. In every stage the whole 400×200 source region
    ''' is scaled into the destination rectangle.
    ''' </summary>
    Private Sub DisplayGameOverCG_Ptn1_1_1(CanvasWork As Bitmap, Img As Image)
        Dim g As Graphics = Graphics.FromImage(CanvasWork)
        'PicGameOver_J01
        '*****************************************************************************
        '表示処理
        '*****************************************************************************
        '横幅400
        If ch_GameOver_Scnt >= 41 And ch_GameOver_Scnt <= 80 Then
            ' The destination is 10k by 5k, with k = ch_GameOver_Scnt−41, and its corner is pulled
            ' back by 5k and 2.5k. This keeps its centre fixed at the centre of the 400×200 box,
            ' so at k=39 a 390×195 image is drawn centred. The Double results of "/" and 2.5·k are
            ' converted to Integer for Point.
            Dim Rc10_5 As New Rectangle(
          New Point(
          (B270 - 400) / 2 + WG + 200 - 5 * (ch_GameOver_Scnt - 41), (B480 - 200) / 2 + 100 - 2.5 * (ch_GameOver_Scnt - 41)),
          New Size(10 * (ch_GameOver_Scnt - 41), 5 * (ch_GameOver_Scnt - 41)))
            Dim Rc0_0 As New Rectangle(
      New Point(0, 0),
      New Size(400, 200))
            g.DrawImage(Img, Rc10_5,
                  Rc0_0, GraphicsUnit.Pixel)
        End If
        ' The centred rectangle placed at (B270−400)/2+WG, (B480−200)/2 is the box that both zooms
        ' are centred on.
        If ch_GameOver_Scnt >= 81 And ch_GameOver_Scnt <= 140 Then
            Dim Rc400_200_2 As New Rectangle(
          New Point(
          (B270 - 400) / 2 + WG, (B480 - 200) / 2),
          New Size(400, 200))
            Dim Rc0_0_2 As New Rectangle(
      New Point(0, 0),
      New Size(400, 200))
            g.DrawImage(Img, Rc400_200_2,
                  Rc0_0_2, GraphicsUnit.Pixel)
        End If
        ' Zoom out mirrors the zoom in. The corner moves in by 5k and 2.5k while the size shrinks
        ' by 10k and 5k, so at k=39 only a 10×5 rectangle remains, still centred.
        If ch_GameOver_Scnt >= 141 And ch_GameOver_Scnt <= 180 Then
            Dim Rc10_5_2 As New Rectangle(
          New Point(
          (B270 - 400) / 2 + WG + 5 * (ch_GameOver_Scnt - 141), (B480 - 200) / 2 + 2.5 * (ch_GameOver_Scnt - 141)),
          New Size(400 - 10 * (ch_GameOver_Scnt - 141), 200 - 5 * (ch_GameOver_Scnt - 141)))
            Dim Rc0_0_3 As New Rectangle(
      New Point(0, 0),
      New Size(400, 200))
            g.DrawImage(Img, Rc10_5_2,
                  Rc0_0_3, GraphicsUnit.Pixel)
        End If
        ' Setting ch_Jiki1_1_Active to 1 makes DisplayGameOver1_1_1 stop advancing the counter, so
        ' the sequence ends after this tick. The counter is reset to 0 so the next sequence starts
        ' again at the blank 1–40 stage.
        If ch_GameOver_Scnt >= 181 Then
            '何もしては駄目です ＥＸＩＴ
            ch_GameOver_Scnt = 0
            ch_Jiki1_1_Active = 1
            '自機の表示数を戻す
            m_Jiki_Suu = 5
        End If
        g.Dispose()
    End Sub
    ''' <summary>
    ''' Advances ch_GameOver_Scnt only while ch_Jiki1_1_Active is at least 2. The counter still
    ''' advances when m_Jiki_No is below 1, but the reset at 181 lives in the drawing method and so
    ''' runs only when m_Jiki_No is at least 1.
    ''' </summary>
    Private Sub DisplayGameOver1_1_1(CanvasWork As Bitmap)
        If ch_Jiki1_1_Active < 2 Then
        Else
            ch_GameOver_Scnt += 1
            If m_Jiki_No >= 1 Then
                Call DisplayGameOverCG_Ptn1_1_1(CanvasWork, PicGameOver_J01.Image)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Animates PicGameOver1_1 between m_GameTime 261 and 960. The image is split into its left
    ''' 80×80 square and its right 160×80 strip, and both are carried by one bouncing position
    ''' (ch_GameOver1_1_Px, Py). The square grows, spins, then shrinks around its centre. The strip
    ''' sits 80 pixels to its right, grows from its corner, shakes by a random offset each frame,
    ''' then shrinks toward its centre.
    ''' </summary>
    Private Sub Draw_ComplateGameOverAll1_1(CanvasWork As Bitmap)
        If m_Back_No = 5 Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            ' The start point is the centre of a 240×80 area, shifted 1 pixel up and left and 110
            ' down. The velocity starts at +2 on both axes.
            If m_GameTime = 201 Then
                ch_GameOver1_1_Px = CInt(WG + (B270 - 240) / 2 - 1)

                ch_GameOver1_1_Py = CInt((B480 - 80) / 2 - 1 + 110)
                ch_GameOver1_1_Dx = 2
                ch_GameOver1_1_Dy = 2
            End If
            ' Acn climbs while Acnt is 1–9 and falls while Acnt is 10–18. At 18 the counter drops
            ' to 0 and is then raised to 1, so Acn repeats an 18-tick up-and-down cycle with no
            ' net change.
            If m_GameTime >= 261 And m_GameTime <= 960 Then

                If ch_GameOver1_1_Acnt >= 1 And ch_GameOver1_1_Acnt <=
          9 Then
                    ch_GameOver1_1_Acn += 1
                End If
                If ch_GameOver1_1_Acnt >= 10 And ch_GameOver1_1_Acnt <=
          18 Then
                    ch_GameOver1_1_Acn -= 1
                End If
                If ch_GameOver1_1_Acnt >= 18 Then
                    ch_GameOver1_1_Acnt = 0
                End If
                ch_GameOver1_1_Acnt += 1
                ' Velocity is reversed before the move, so with a 2-pixel step the position can
                ' pass a bound by one step. Px therefore swings about ±51 around WG+(B270−240)/2.
                If ch_GameOver1_1_Px <= WG + (B270 - 240) / 2 - 50 Then
                    ch_GameOver1_1_Dx = 2
                End If
                If ch_GameOver1_1_Px >= WG + (B270 - 240) / 2 + 50 Then
                    ch_GameOver1_1_Dx = -2
                End If
                ' The vertical bounds are not symmetric about the start point: the lower bound
                ' sits 10 above the base, and the upper one 70 below it plus 100, not 110.
                If ch_GameOver1_1_Py <= (B480 - 80) / 2 - 10 + 110 Then
                    ch_GameOver1_1_Dy = 2
                End If
                If ch_GameOver1_1_Py >= (B480 - 80) / 2 + 70 + 100 Then
                    ch_GameOver1_1_Dy = -2
                End If
                ch_GameOver1_1_Px += ch_GameOver1_1_Dx
                ch_GameOver1_1_Py += ch_GameOver1_1_Dy
                ' Growing phase: with k = m_GameTime−261 the square is k pixels wide and is offset
                ' by 40−0.5k, so it expands from the centre of the 80×80 box. At k=79 it is 79×79.
                If m_GameTime >= 261 And m_GameTime <= 340 Then

                    Dim Rc80_80 As New Rectangle(
            New Point(ch_GameOver1_1_Px + 40 - 0.5 * (m_GameTime - 261), ch_GameOver1_1_Py + 40 - 0.5 * (m_GameTime - 261)),
            New Size(1 * (m_GameTime - 261), 1 * (m_GameTime - 261)))
                    Dim Rc0_0 As New Rectangle(
          New Point(0, 0),
          New Size(80, 80))
                    g.DrawImage(PicGameOver1_1.Image, Rc80_80,
                    Rc0_0, GraphicsUnit.Pixel)
                End If

                '回転する
                If m_GameTime >= 341 And m_GameTime <= 880 Then
                    Dim gcMsg As Graphics
                    Dim rtMsg As Matrix
                    Dim Point_Ch As New Point(CInt(ch_GameOver1_1_Px + 40),
                    CInt(ch_GameOver1_1_Py + 40))
                    '回転処理
                    rtMsg = New Matrix()
                    ' The π/180 and 180/π factors cancel, so the angle is 6.6° per tick after 341,
                    ' rounded to a whole degree. At t=395 it is 356.4, which becomes 356. The
                    ' rotation is about the box centre, so the square spins in place while it
                    ' bounces.
                    rtMsg.RotateAt(
                CInt(6.6 * (m_GameTime - 341) * Math.PI / 180 * 180 / Math.PI),
                Point_Ch)

                    ' A separate Graphics carries the rotation transform, so the unrotated drawing
                    ' through g is unaffected. Both the matrix and this Graphics are disposed
                    ' before the next frame.
                    gcMsg = Graphics.FromImage(CanvasWork)
                    gcMsg.Transform = rtMsg

                    Dim Rc80_80_2 As New Rectangle(
            New Point(ch_GameOver1_1_Px, ch_GameOver1_1_Py),
            New Size(80, 80))
                    Dim Rc0_0_2 As New Rectangle(
          New Point(0, 0),
          New Size(80, 80))
                    gcMsg.DrawImage(PicGameOver1_1.Image, Rc80_80_2,
                Rc0_0_2, GraphicsUnit.Pixel)
                    rtMsg.Dispose()
                    gcMsg.Dispose()
                End If

                '1/2ずつ小さくなる
                If m_GameTime >= 881 And m_GameTime <= 960 Then

                    ' Shrinking phase: the size drops by 1 per tick and the corner moves in by
                    ' half that, so the square collapses toward its centre. At t=960 only 1×1
                    ' remains.
                    Dim Rc80_80 As New Rectangle(
            New Point(ch_GameOver1_1_Px + 0.5 * (m_GameTime - 881), ch_GameOver1_1_Py + 0.5 * (m_GameTime - 881)),
            New Size(80 - 1 * (m_GameTime - 881), 80 - 1 * (m_GameTime - 881)))
                    Dim Rc0_0 As New Rectangle(
          New Point(0, 0),
          New Size(80, 80))
                    g.DrawImage(PicGameOver1_1.Image, Rc80_80,
                    Rc0_0, GraphicsUnit.Pixel)
                End If


                'ちかちかと点滅
                If m_GameTime >= 261 And m_GameTime <= 340 Then

                    ' The jitter is the difference of two Rnd.Next(10) values per axis, chosen
                    ' again each frame, which makes the strip flicker around Px+80, Py. Its size
                    ' grows as 2k by k from the jittered corner, not from the centre.
                    Dim Rc160_80 As New Rectangle(
            New Point(ch_GameOver1_1_Px + 80 + CInt(Rnd.Next(10)) - CInt(Rnd.Next(10)),
            ch_GameOver1_1_Py + CInt(Rnd.Next(10)) - CInt(Rnd.Next(10))),
            New Size(2 * (m_GameTime - 261), 1 * (m_GameTime - 261)))
                    Dim Rc80_0_160_80 As New Rectangle(
          New Point(80, 0),
          New Size(160, 80))
                    g.DrawImage(PicGameOver1_1.Image, Rc160_80,
                    Rc80_0_160_80, GraphicsUnit.Pixel)
                End If
                If m_GameTime >= 341 And m_GameTime <= 880 Then


                    Dim Rc160_80_2 As New Rectangle(
            New Point(ch_GameOver1_1_Px + 80 + CInt(Rnd.Next(10)) - CInt(Rnd.Next(10)),
            ch_GameOver1_1_Py + CInt(Rnd.Next(10)) - CInt(Rnd.Next(10))),
            New Size(160, 80))
                    Dim Rc80_0_160_80_2 As New Rectangle(
          New Point(80, 0),
          New Size(160, 80))
                    g.DrawImage(PicGameOver1_1.Image, Rc160_80_2,
                    Rc80_0_160_80_2, GraphicsUnit.Pixel)
                End If
                '小さくなる
                If m_GameTime >= 881 And m_GameTime <= 960 Then


                    ' The corner moves by k horizontally and k/2 vertically while the size drops
                    ' by 2k and k, so the strip shrinks toward its centre, still with jitter. CInt
                    ' rounds the half-pixel vertical step.
                    Dim Rc160_80_3 As New Rectangle(
            New Point(CInt(ch_GameOver1_1_Px + 80 + 2 * (m_GameTime - 881) / 2) + CInt(Rnd.Next(10)) - CInt(Rnd.Next(10)),
            CInt(ch_GameOver1_1_Py + 1 * (m_GameTime - 881) / 2) + CInt(Rnd.Next(10)) - CInt(Rnd.Next(10))),
            New Size(160 - 2 * (m_GameTime - 881), 80 - 1 * (m_GameTime - 881)))
                    Dim Rc80_0_160_80_3 As New Rectangle(
          New Point(80, 0),
          New Size(160, 80))
                    g.DrawImage(PicGameOver1_1.Image, Rc160_80_3,
                    Rc80_0_160_80_3, GraphicsUnit.Pixel)
                End If
            End If
            ' Disposed only inside the m_Back_No=5 branch, the same branch that created it.
            g.Dispose()
        End If
    End Sub
End Class
