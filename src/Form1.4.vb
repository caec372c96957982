' Draws time-sequenced overlays onto a bitmap canvas for the end-of-game screens, with each
' routine gated by m_Back_No and by the frame counter m_GameTime. The ranking routine draws a
' three-column table whose rows appear one by one from the top and then vanish from the bottom up.
' The ending routine shows four stills, then three text images that spin and grow into place, then
' hands three more text images to Draw_Text_2dCg1_1_1. Another routine zooms a layer image in,
' holds it, and zooms it out. Each routine makes and disposes its own Graphics, so the caller
' keeps ownership of the bitmap and can call these every frame; WG shifts every x position.
Option Strict Off
Option Explicit On

Imports System

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	'+++++++++++++++263 to 457
	
	'+++++++++++++++263 to 457
	Private Sub DrawScoreRanking1_1_1(ByVal CanvasWork As System.Drawing.Bitmap)
		'+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
		'スコアランキングの表示（２）＃＃＃　＜＊＜＊＜＊＜＊＜＊＜＊＜＃＃＃
		'リザルト表示へ移行は実行しないのでここでスコアランキングの表示を行う。
		If m_Back_No = 8 Then
			' The Graphics is created only for background 8 and is disposed below whatever
			' m_GameTime is, so frames outside the window still cost one create and dispose.
			Dim g As Graphics = Graphics.FromImage(CanvasWork)
			' The outer window runs to 2600, but every row's own end time is at most 710 (1110 -
			' 400). From 711 to 2600 only the layer image is drawn.
			If m_GameTime >= 200 And m_GameTime <= 2600 Then
				If (m_Jiki_No >= 1 And m_Jiki_No <= 4) Then
					' The background is drawn first so the text drawn afterwards lands on top of
					' it.
					DisplayPtnLayerImage1_1_1(CanvasWork, PicLayerImage1_1.Image)
				End If
				' This overwrites the shared m_Score with the selected player's score. If
				' m_Jiki_No is outside 1 to 4, m_Score keeps whatever value it already had.
				If m_Jiki_No = 1 Then
					m_Score = m_Score_p1
				End If
				If m_Jiki_No = 2 Then
					m_Score = m_Score_p2
				End If
				If m_Jiki_No = 3 Then
					m_Score = m_Score_p3
				End If
				If m_Jiki_No = 4 Then
					m_Score = m_Score_p4
				End If
				' S1 pulls every end time 400 frames earlier, and S2 would shift both starts and
				' ends. With S2 = 0 the title shows from frame 221 to 720.
				Dim S1 As Integer = 400
				Dim S2 As Integer = 0
				Dim BPX As Integer = 10 + WG
				Dim BPY As Integer = 60
				Dim F1 As New Font("Geneva", 10, FontStyle.Bold)
				Dim Br1 As New SolidBrush(Color.Yellow) '251230
				Dim myPointf As Point
				' The title is placed at x = WG + 105, y = 60.
				myPointf = New Point(BPX + 110 - 15, BPY)
				If (m_GameTime >= 221 + S2 And m_GameTime <= 1120 - S1 + S2) Then
					If m_Jiki_No = 1 Then
						g.DrawString("1P SCORE RANKING", F1, Br1, myPointf)
					End If
					If m_Jiki_No = 2 Then
						g.DrawString("2P SCORE RANKING", F1, Br1, myPointf)
					End If
					If m_Jiki_No = 3 Then
						g.DrawString("3P SCORE RANKING", F1, Br1, myPointf)
					End If
					If m_Jiki_No = 4 Then
						g.DrawString("4P SCORE RANKING", F1, Br1, myPointf)
					End If
				End If
				Dim F2 As New Font("Geneva", 8, FontStyle.Bold)
				Dim F3 As New Font("Geneva", 20, FontStyle.Bold)
				Dim FB As New SolidBrush(Color.Yellow) '251230
				' Each row moves 50 px down and 5 px right, which slants the columns. P0 is (WG +
				' 35, 110) and P11 is (WG + 90, 660); the Q and R points sit 150 and 300 px
				' further right.
				Dim P0 As Point = New Point(BPX + 20 + 5, BPY + 50)
				Dim P1 As Point = New Point(BPX + 20 + 10, BPY + 100)
				Dim P2 As Point = New Point(BPX + 20 + 15, BPY + 150)
				Dim P3 As Point = New Point(BPX + 20 + 20, BPY + 200)
				Dim P4 As Point = New Point(BPX + 20 + 25, BPY + 250)
				Dim P5 As Point = New Point(BPX + 20 + 30, BPY + 300)
				Dim P6 As Point = New Point(BPX + 20 + 35, BPY + 350)
				Dim P7 As Point = New Point(BPX + 20 + 40, BPY + 400)
				Dim P8 As Point = New Point(BPX + 20 + 45, BPY + 450)
				Dim P9 As Point = New Point(BPX + 20 + 50, BPY + 500)
				Dim P10 As Point = New Point(BPX + 20 + 55, BPY + 550)
				Dim P11 As Point = New Point(BPX + 20 + 60, BPY + 600)
				Dim Q0 As Point = New Point(BPX + 20 + 5 + 150, BPY + 50)
				Dim Q1 As Point = New Point(BPX + 20 + 10 + 150, BPY + 100)
				Dim Q2 As Point = New Point(BPX + 20 + 15 + 150, BPY + 150)
				Dim Q3 As Point = New Point(BPX + 20 + 20 + 150, BPY + 200)
				Dim Q4 As Point = New Point(BPX + 20 + 25 + 150, BPY + 250)
				Dim Q5 As Point = New Point(BPX + 20 + 30 + 150, BPY + 300)
				Dim Q6 As Point = New Point(BPX + 20 + 35 + 150, BPY + 350)
				Dim Q7 As Point = New Point(BPX + 20 + 40 + 150, BPY + 400)
				Dim Q8 As Point = New Point(BPX + 20 + 45 + 150, BPY + 450)
				Dim Q9 As Point = New Point(BPX + 20 + 50 + 150, BPY + 500)
				Dim Q10 As Point = New Point(BPX + 20 + 55 + 150, BPY + 550)
				Dim Q11 As Point = New Point(BPX + 20 + 60 + 150, BPY + 600)
				Dim R0 As Point = New Point(BPX + 20 + 5 + 300, BPY + 50)
				Dim R1 As Point = New Point(BPX + 20 + 10 + 300, BPY + 100)
				Dim R2 As Point = New Point(BPX + 20 + 15 + 300, BPY + 150)
				Dim R3 As Point = New Point(BPX + 20 + 20 + 300, BPY + 200)
				Dim R4 As Point = New Point(BPX + 20 + 25 + 300, BPY + 250)
				Dim R5 As Point = New Point(BPX + 20 + 30 + 300, BPY + 300)
				Dim R6 As Point = New Point(BPX + 20 + 35 + 300, BPY + 350)
				Dim R7 As Point = New Point(BPX + 20 + 40 + 300, BPY + 400)
				Dim R8 As Point = New Point(BPX + 20 + 45 + 300, BPY + 450)
				Dim R9 As Point = New Point(BPX + 20 + 50 + 300, BPY + 500)
				Dim R10 As Point = New Point(BPX + 20 + 55 + 300, BPY + 550)
				Dim R11 As Point = New Point(BPX + 20 + 60 + 300, BPY + 600)
				' Row k (0 to 11) appears at 241 + 20k and disappears after 710 - 10k. Row 0 shows
				' from 241 to 710 and row 11 from 461 to 600, so rows enter top-down and leave
				' bottom-up. Each row shows m_Score - 322k; with m_Score = 5000, row 11 shows
				' 1458, and the value goes negative when the score is below 3542. Str puts a
				' leading space before non-negative numbers.
				If (m_GameTime >= 241 + S2 And m_GameTime <= 1110 - S1 + S2) Then
					g.DrawString("SC_NO_01 : " & Str(m_Score), F2, FB, P0)
				End If
				If (m_GameTime >= 261 + S2 And m_GameTime <= 1100 - S1 + S2) Then
					g.DrawString("SC_NO_02 : " & Str(m_Score - 322), F2, FB, P1)
				End If
				If (m_GameTime >= 281 + S2 And m_GameTime <= 1090 - S1 + S2) Then
					g.DrawString("SC_NO_03 : " & Str(m_Score - 644), F2, FB, P2)
				End If
				If (m_GameTime >= 301 + S2 And m_GameTime <= 1080 - S1 + S2) Then
					g.DrawString("SC_NO_04 : " & Str(m_Score - 966), F2, FB, P3)
				End If
				If (m_GameTime >= 321 + S2 And m_GameTime <= 1070 - S1 + S2) Then
					g.DrawString("SC_NO_05 : " & Str(m_Score - 1288), F2, FB, P4)
				End If
				If (m_GameTime >= 341 + S2 And m_GameTime <= 1060 - S1 + S2) Then
					g.DrawString("SC_NO_06 : " & Str(m_Score - 1610), F2, FB, P5)
				End If
				If (m_GameTime >= 361 + S2 And m_GameTime <= 1050 - S1 + S2) Then
					g.DrawString("SC_NO_07 : " & Str(m_Score - 1932), F2, FB, P6)
				End If
				If (m_GameTime >= 381 + S2 And m_GameTime <= 1040 - S1 + S2) Then
					g.DrawString("SC_NO_08 : " & Str(m_Score - 2254), F2, FB, P7)
				End If
				If (m_GameTime >= 401 + S2 And m_GameTime <= 1030 - S1 + S2) Then
					g.DrawString("SC_NO_09 : " & Str(m_Score - 2576), F2, FB, P8)
				End If
				If (m_GameTime >= 421 + S2 And m_GameTime <= 1020 - S1 + S2) Then
					g.DrawString("SC_NO_10 : " & Str(m_Score - 2898), F2, FB, P9)
				End If
				If (m_GameTime >= 441 + S2 And m_GameTime <= 1010 - S1 + S2) Then
					g.DrawString("SC_NO_11 : " & Str(m_Score - 3220), F2, FB, P10)
				End If
				If (m_GameTime >= 461 + S2 And m_GameTime <= 1000 - S1 + S2) Then
					g.DrawString("SC_NO_12 : " & Str(m_Score - 3542), F2, FB, P11)
				End If
				' The second column repeats the first column's values and timing, labelled 13 to
				' 24.
				If (m_GameTime >= 241 + S2 And m_GameTime <= 1110 - S1 + S2) Then
					g.DrawString("SC_NO_13 : " & Str(m_Score), F2, FB, Q0)
				End If
				If (m_GameTime >= 261 + S2 And m_GameTime <= 1100 - S1 + S2) Then
					g.DrawString("SC_NO_14 : " & Str(m_Score - 322), F2, FB, Q1)
				End If
				If (m_GameTime >= 281 + S2 And m_GameTime <= 1090 - S1 + S2) Then
					g.DrawString("SC_NO_15 : " & Str(m_Score - 644), F2, FB, Q2)
				End If
				If (m_GameTime >= 301 + S2 And m_GameTime <= 1080 - S1 + S2) Then
					g.DrawString("SC_NO_16 : " & Str(m_Score - 966), F2, FB, Q3)
				End If
				If (m_GameTime >= 321 + S2 And m_GameTime <= 1070 - S1 + S2) Then
					g.DrawString("SC_NO_17 : " & Str(m_Score - 1288), F2, FB, Q4)
				End If
				If (m_GameTime >= 341 + S2 And m_GameTime <= 1060 - S1 + S2) Then
					g.DrawString("SC_NO_18 : " & Str(m_Score - 1610), F2, FB, Q5)
				End If
				If (m_GameTime >= 361 + S2 And m_GameTime <= 1050 - S1 + S2) Then
					g.DrawString("SC_NO_19 : " & Str(m_Score - 1932), F2, FB, Q6)
				End If
				If (m_GameTime >= 381 + S2 And m_GameTime <= 1040 - S1 + S2) Then
					g.DrawString("SC_NO_20 : " & Str(m_Score - 2254), F2, FB, Q7)
				End If
				If (m_GameTime >= 401 + S2 And m_GameTime <= 1030 - S1 + S2) Then
					g.DrawString("SC_NO_21 : " & Str(m_Score - 2576), F2, FB, Q8)
				End If
				If (m_GameTime >= 421 + S2 And m_GameTime <= 1020 - S1 + S2) Then
					g.DrawString("SC_NO_22 : " & Str(m_Score - 2898), F2, FB, Q9)
				End If
				If (m_GameTime >= 441 + S2 And m_GameTime <= 1010 - S1 + S2) Then
					g.DrawString("SC_NO_23 : " & Str(m_Score - 3220), F2, FB, Q10)
				End If
				If (m_GameTime >= 461 + S2 And m_GameTime <= 1000 - S1 + S2) Then
					g.DrawString("SC_NO_24 : " & Str(m_Score - 3542), F2, FB, Q11)
				End If
				' The third column repeats them again, labelled 25 to 36.
				If (m_GameTime >= 241 + S2 And m_GameTime <= 1110 - S1 + S2) Then
					g.DrawString("SC_NO_25 : " & Str(m_Score), F2, FB, R0)
				End If
				If (m_GameTime >= 261 + S2 And m_GameTime <= 1100 - S1 + S2) Then
					g.DrawString("SC_NO_26 : " & Str(m_Score - 322), F2, FB, R1)
				End If
				If (m_GameTime >= 281 + S2 And m_GameTime <= 1090 - S1 + S2) Then
					g.DrawString("SC_NO_27 : " & Str(m_Score - 644), F2, FB, R2)
				End If
				If (m_GameTime >= 301 + S2 And m_GameTime <= 1080 - S1 + S2) Then
					g.DrawString("SC_NO_28 : " & Str(m_Score - 966), F2, FB, R3)
				End If
				If (m_GameTime >= 321 + S2 And m_GameTime <= 1070 - S1 + S2) Then
					g.DrawString("SC_NO_29 : " & Str(m_Score - 1288), F2, FB, R4)
				End If
				If (m_GameTime >= 341 + S2 And m_GameTime <= 1060 - S1 + S2) Then
					g.DrawString("SC_NO_30 : " & Str(m_Score - 1610), F2, FB, R5)
				End If
				If (m_GameTime >= 361 + S2 And m_GameTime <= 1050 - S1 + S2) Then
					g.DrawString("SC_NO_31 : " & Str(m_Score - 1932), F2, FB, R6)
				End If
				If (m_GameTime >= 381 + S2 And m_GameTime <= 1040 - S1 + S2) Then
					g.DrawString("SC_NO_32 : " & Str(m_Score - 2254), F2, FB, R7)
				End If
				If (m_GameTime >= 401 + S2 And m_GameTime <= 1030 - S1 + S2) Then
					g.DrawString("SC_NO_33 : " & Str(m_Score - 2576), F2, FB, R8)
				End If
				If (m_GameTime >= 421 + S2 And m_GameTime <= 1020 - S1 + S2) Then
					g.DrawString("SC_NO_34 : " & Str(m_Score - 2898), F2, FB, R9)
				End If
				If (m_GameTime >= 441 + S2 And m_GameTime <= 1010 - S1 + S2) Then
					g.DrawString("SC_NO_35 : " & Str(m_Score - 3220), F2, FB, R10)
				End If
				If (m_GameTime >= 461 + S2 And m_GameTime <= 1000 - S1 + S2) Then
					g.DrawString("SC_NO_36 : " & Str(m_Score - 3542), F2, FB, R11)
				End If
				' The fonts and brushes are disposed inside the time window because they are
				' created there.
				F1.Dispose()
				Br1.Dispose()
				F2.Dispose()
				F3.Dispose()
				FB.Dispose()
			End If
			g.Dispose()
		End If
	End Sub
	''' <summary>
	''' Plays the ending for background 5 as 100-frame stills from 4501 to 4900. Then come three
	''' 200-frame text segments that spin in, followed by three text images passed on with later
	''' frame numbers.
	''' </summary>
	Private Sub Draw_Cd_End_CG1_1(ByVal CanvasWork As System.Drawing.Bitmap) '251114
		If m_Back_No = 5 Then
			Dim g As Graphics = Graphics.FromImage(CanvasWork)
			If m_GameTime >= 4501 And m_GameTime <= 4600 Then
				' All four stills use the same 360x480 rectangle at (WG + 140, 120), so each one
				' replaces the last on a fresh canvas.
				g.DrawImage(PicCd_Im_0_1.Image, WG + 140, 120, 360, 480) '251102
			End If
			If m_GameTime >= 4601 And m_GameTime <= 4700 Then
				g.DrawImage(PicCd_Im_0_2.Image, WG + 140, 120, 360, 480) '251102
			End If
			If m_GameTime >= 4701 And m_GameTime <= 4800 Then
				g.DrawImage(PicCd_Im_0_3.Image, WG + 140, 120, 360, 480) '251102
			End If
			If m_GameTime >= 4801 And m_GameTime <= 4900 Then
				g.DrawImage(PicCd_Im_0_4.Image, WG + 140, 120, 360, 480) '251102
			End If
			If (m_GameTime >= 4901 And m_GameTime <= 5100) Then
				If (m_Back_No < 0) Then
				Else
					' During the first 36 frames the text turns 10 degrees per frame about
					' (B270/2, B480/2) and grows 10 px wide and 13.3 px tall per frame. Its
					' top-left moves back by half the size, so its centre stays at (WG + B270/2,
					' B480/2). At frame 4911 it is rotated 100 degrees and is 100x133.
					If (m_GameTime >= 4901 And m_GameTime <= 4936) Then
						Dim M1 As New System.Drawing.Drawing2D.Matrix()
						M1.RotateAt(10 * (m_GameTime - 4901), New Point(B270 / 2, B480 / 2))
						' A second Graphics carries the rotation so that g stays untransformed for
						' the other draws; it is disposed at once.
						With Graphics.FromImage(CanvasWork)
							.Transform = M1
							.DrawImage(PicEndText0_1.Image, CSng(WG + B270 / 2 - 5.0# * (m_GameTime - 4901)), CSng(B480 / 2 - 6.65 * (m_GameTime - 4901)), 10 * (m_GameTime - 4901), CSng(13.3 * (m_GameTime - 4901)))
							.Dispose()
						End With
						M1.Dispose()
					End If
					' At frame 35 the spinning image has reached 350 degrees and 350x465.5. From
					' the next frame it is drawn unrotated in the fixed 360x480 rectangle.
					If (m_GameTime >= 4937 And m_GameTime <= 5100) Then
						g.DrawImage(PicEndText0_1.Image, WG + 140, 120, 360, 480) '251102
					End If
				End If
			End If
			If (m_GameTime >= 5101 And m_GameTime <= 5300) Then
				If (m_Back_No < 0) Then
				Else
					If (m_GameTime >= 5101 And m_GameTime <= 5136) Then
						Dim M1 As New System.Drawing.Drawing2D.Matrix()
						' The second text turns with a negative angle, so it spins the other way
						' from the first and third.
						M1.RotateAt(-10 * (m_GameTime - 5101), New Point(B270 / 2, B480 / 2))
						With Graphics.FromImage(CanvasWork)
							.Transform = M1
							.DrawImage(PicEndText0_2.Image, CSng(WG + B270 / 2 - 5.0# * (m_GameTime - 5101)), CSng(B480 / 2 - 6.65 * (m_GameTime - 5101)), 10 * (m_GameTime - 5101), CSng(13.3 * (m_GameTime - 5101)))
							.Dispose()
						End With
						M1.Dispose()
					End If
					If (m_GameTime >= 5137 And m_GameTime <= 5300) Then
						g.DrawImage(PicEndText0_2.Image, WG + 140, 120, 360, 480) '251102
					End If
				End If
			End If
			If (m_GameTime >= 5301 And m_GameTime <= 5500) Then
				If (m_Back_No < 0) Then
				Else
					If (m_GameTime >= 5301 And m_GameTime <= 5336) Then
						Dim M1 As New System.Drawing.Drawing2D.Matrix()
						' The third segment repeats the first one's clockwise spin 400 frames
						' later.
						M1.RotateAt(10 * (m_GameTime - 5301), New Point(B270 / 2, B480 / 2))
						With Graphics.FromImage(CanvasWork)
							.Transform = M1
							.DrawImage(PicEndText0_3.Image, CSng(WG + B270 / 2 - 5.0# * (m_GameTime - 5301)), CSng(B480 / 2 - 6.65 * (m_GameTime - 5301)), 10 * (m_GameTime - 5301), CSng(13.3 * (m_GameTime - 5301)))
							.Dispose()
						End With
						M1.Dispose()
					End If
					If (m_GameTime >= 5337 And m_GameTime <= 5500) Then
						g.DrawImage(PicEndText0_3.Image, WG + 140, 120, 360, 480) '251102
					End If
				End If
			End If

			'+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
			'テキストのみ限定的に移動させる描画ルーチン
			Draw_Text_2dCg1_1_1(CanvasWork, PicText_ThankYou_1_1.Image, 5500) 'サンキューユーシューティングアンドハイスコアマスター
			' The frame arguments continue the 200-frame spacing used above (5500, 5700, 5900).
			' These calls run every frame for background 5 and do not depend on the windows in
			' this method.
			Draw_Text_2dCg1_1_1(CanvasWork, PicText_GoodShooter_1_1.Image, 5700)
			Draw_Text_2dCg1_1_1(CanvasWork, PicText_CGCA_1_1.Image, 5900)
			g.Dispose()
		End If
	End Sub
	''' <summary>
	''' Zooms the layer image in over frames 4001 to 4100, holds it at 360x800 until 4300, and zooms
	''' it out by 4400, always about the centre point (WG + (B270 - 360)/2 + 180, 440).
	''' </summary>
	Private Sub Draw_LayerImage1_1(ByVal CanvasWork As System.Drawing.Bitmap) '251102
		'Ｓノーマルタイプのアニメ
		If m_Back_No = 5 Then
			Dim g As Graphics = Graphics.FromImage(CanvasWork)
			If m_GameTime >= 4001 And m_GameTime <= 4100 Then
				' Width grows 3.6 px and height 8 px per frame, and x and y move back by half of
				' that. At frame 4100 (offset 99) the image is 356.4x792 with its top at y = 44.
				g.DrawImage(PicLayerImage1_1.Image, CSng(WG + (B270 - 360) / 2 + 180 - (9.0# / 5.0#) * (m_GameTime - 4001)), CSng(360 - 4.0# * (m_GameTime - 4001) + 80), CSng((18.0# / 5.0#) * (m_GameTime - 4001)), CSng(8.0# * (m_GameTime - 4001))) '251102
			End If
			If m_GameTime >= 4101 And m_GameTime <= 4300 Then
				g.DrawImage(PicLayerImage1_1.Image, CSng(WG + (B270 - 360) / 2), 40, 360, 800) '251102
			End If
			If m_GameTime >= 4301 And m_GameTime <= 4400 Then
				' This is the zoom-in run backwards. CInt rounds the growing offsets to whole
				' pixels, so the size can jump by one pixel between frames.
				g.DrawImage(PicLayerImage1_1.Image, CSng(WG + (B270 - 360) / 2 + (9.0# / 5.0#) * (m_GameTime - 4301)), 40 + CInt(4.0# * (m_GameTime - 4301)), 360 - CInt((18.0# / 5.0#) * (m_GameTime - 4301)), 800 - CInt(8.0# * (m_GameTime - 4301))) '251102
			End If
			If m_GameTime >= 4401 And m_GameTime <= 4500 Then
				' Width and height are 0 here, so this window paints nothing visible.
				g.DrawImage(PicLayerImage1_1.Image, CSng(WG + 180.0# + 180.0#), 40 + 400, 0, 0) '251102
			End If
			g.Dispose()
		End If

	End Sub
	''' <summary>
	''' Draws the staff image at a fixed 272x82 size wherever the caller places it. There is no time
	''' or background check, so any scrolling comes from the PX and PY the caller passes.
	''' </summary>
	Private Sub Kz_StaffRoll_01(ByVal CanvasWork As System.Drawing.Bitmap, ByVal PX As Integer, ByVal PY As Integer) '251102
		Dim g As Graphics = Graphics.FromImage(CanvasWork)
		g.DrawImage(PicKz_Staff_00.Image, PX, PY, 272, 82)
		g.Dispose()
	End Sub
End Class
