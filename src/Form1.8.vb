' Draws timed on-screen overlays onto the supplied CanvasWork bitmap: banners for game start,
' warning, game clear, next stage and the stage number, plus the HUD gauge panel. Each banner
' method reads the shared m_GameTime counter and m_Back_No, and draws only inside fixed tick
' windows, so an animation advances only as m_GameTime changes between calls. Banners sit in a
' 240x80 box at ((B270-240)/2+WG, (B480-80)/2). The left 80x80 source square grows, spins and
' shrinks, while the right 160x80 source area only scales. Every method makes its own Graphics on
' the bitmap and disposes it before returning.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports Microsoft.Win32
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Math

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
#Region "Common"

#End Region

	'************************************************** NextStage1_1 () ==>
	Private Sub Draw_NextStage1_1(ByVal CanvasWork As Bitmap)
		' Plays only for background numbers 1 to 4 and 6, over ticks 3961 to 4100. Ticks up to
		' 4000 grow both parts of the banner from their centres; from 4001 on, the left square
		' spins and a second text strip is revealed.
		If ((m_Back_No >= 1 And m_Back_No <= 4) Or (m_Back_No = 6)) And (m_GameTime >= 3961 And m_GameTime <= 4100) Then
			Dim g As Graphics = Graphics.FromImage(CanvasWork)

			If m_GameTime >= 3961 And m_GameTime <= 4000 Then
				' Left square grows about its centre at (base x + 40, base y + 40): side =
				' 2*(t-3961), offset = half that. At t=3981 the side is 40 and the top-left is 20
				' px up and left of that centre; it reaches 78 at t=4000.
				g.DrawImage(PicNextStage1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 40 - 1 * (m_GameTime - 3961) + WG), CInt((B480 - 80) / 2 + 40 - 1 * (m_GameTime - 3961))), New Size(2 * (m_GameTime - 3961), 2 * (m_GameTime - 3961))), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
			End If
			If m_GameTime >= 4001 And m_GameTime <= 4100 Then
				Dim matrix As New System.Drawing.Drawing2D.Matrix
				' The PI/180*180/PI factors cancel, so RotateAt gets 10.8 degrees per tick,
				' rounded by CInt. At t=4100 that is 1069 degrees, close to three full turns,
				' pivoting on the left square's centre.
				matrix.RotateAt(CInt(10.8 * (m_GameTime - 4001) * PI / 180 * 180 / PI), New Point(CInt((B270 - 240) / 2 + 40 + WG), CInt((B480 - 80) / 2 + 40)))
				' The rotation is applied on a second Graphics so that the transform does not
				' carry over to the untransformed draws still made through g.
				Dim gra As Graphics = Graphics.FromImage(CanvasWork)
				gra.Transform = matrix
				gra.DrawImage(PicNextStage1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + WG), CInt((B480 - 80) / 2)), New Size(80, 80)), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
				matrix.Dispose()
				gra.Dispose()
			End If

			' Reveals the 120x18 PicNextStage1_2 strip by stretching its width from 0 toward 120
			' at 1.2 px per tick. At t=4051 it is 60 px wide; it is drawn at base x + 88, base y +
			' 31.
			If m_GameTime >= 4001 And m_GameTime <= 4100 Then
				'120×18サイズで描画
				g.DrawImage(PicNextStage1_2.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 88 + WG), CInt((B480 - 80) / 2 + 31)), New Size(CInt(1.2 * (m_GameTime - 4001)), 18)), New Rectangle(New Point(0, 0), New Size(120, 18)), GraphicsUnit.Pixel)
			End If

			If m_GameTime >= 3961 And m_GameTime <= 4000 Then
				' Right 160x80 source area grows about the centre (base x + 160, base y + 40).
				' Width is 4*(t-3961) and height is 2*(t-3961), so at t=4000 it is 156x78 before
				' it snaps to full size.
				g.DrawImage(PicNextStage1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80 + 80 - 2 * (m_GameTime - 3961) + WG), CInt((B480 - 80) / 2 + 40 - 1 * (m_GameTime - 3961))), New Size(4 * (m_GameTime - 3961), 2 * (m_GameTime - 3961))), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
			End If
			If m_GameTime >= 4001 And m_GameTime <= 4100 Then
				' From tick 4001 the right part is drawn at full 160x80 size without rotation.
				g.DrawImage(PicNextStage1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80 + WG), CInt((B480 - 80) / 2)), New Size(160, 80)), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
			End If
			g.Dispose()
		End If
	End Sub
	'************************************************** NextStage1_1 () <==
	'************************************************** GameClear1_1 () ==>
	Private Sub Draw_GameClear1_1(ByVal CanvasWork As Bitmap)
		' Timeline for game-clear (background numbers 1 to 7): grow over ticks 3210 to 3229, spin
		' from 3229 to 3410, shrink from 3411 to 3430.
		If (m_Back_No >= 1 And m_Back_No <= 7) Then
			Dim g As Graphics = Graphics.FromImage(CanvasWork)
			If m_GameTime >= 3210 And m_GameTime <= 3229 Then
				' Left square side is 4*(t-3210), centred on (base x + 40, base y + 40); at t=3220
				' it is 40 px.
				g.DrawImage(PicGameClear1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 40 + WG - 2 * (m_GameTime - 3210)), CInt((B480 - 80) / 2 + 40 - 2 * (m_GameTime - 3210))), New Size(4 * (m_GameTime - 3210), 4 * (m_GameTime - 3210))), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
			End If
			' Tick 3229 falls in both the grow window and this one, so at that tick the square is
			' drawn twice, here at -4 degrees. At 4 degrees per tick the square makes two full
			' turns by t=3410 (720 degrees).
			If m_GameTime >= 3229 And m_GameTime <= 3410 Then
				Dim matrix As New System.Drawing.Drawing2D.Matrix
				matrix.RotateAt(CInt(4 * (m_GameTime - 3230) * PI / 180 * 180 / PI), New Point(CInt((B270 - 240) / 2 + 40 + WG), CInt((B480 - 80) / 2 + 40)))
				Dim gra As Graphics = Graphics.FromImage(CanvasWork)
				gra.Transform = matrix
				gra.DrawImage(PicGameClear1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + WG), CInt((B480 - 80) / 2)), New Size(80, 80)), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
				matrix.Dispose()
				gra.Dispose()
			End If

			' Shrink mirrors the growth: side 80-4d with the corner moved 2d inward, so the centre
			' stays fixed; at d=19 (t=3430) the side is 4 px.
			If m_GameTime >= 3411 And m_GameTime <= 3430 Then
				g.DrawImage(PicGameClear1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 2 * (m_GameTime - 3411) + WG), CInt((B480 - 80) / 2 + 2 * (m_GameTime - 3411))), New Size(80 - 4 * (m_GameTime - 3411), 80 - 4 * (m_GameTime - 3411))), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
			End If

			If m_GameTime >= 3210 And m_GameTime <= 3230 Then
				' Right part grows at 8d x 4d around (base x + 160, base y + 40). At d=20 (t=3230)
				' it reaches exactly 160x80, matching the static draw that starts on the same
				' tick.
				g.DrawImage(PicGameClear1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80 + 80 - 4 * (m_GameTime - 3210) + WG), CInt((B480 - 80) / 2 + 40 - 2 * (m_GameTime - 3210))), New Size(8 * (m_GameTime - 3210), 4 * (m_GameTime - 3210))), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
			End If

			If m_GameTime >= 3230 And m_GameTime <= 3410 Then
				g.DrawImage(PicGameClear1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80 + WG), CInt((B480 - 80) / 2)), New Size(160, 80)), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
			End If

			If m_GameTime >= 3411 And m_GameTime <= 3430 Then
				' Right part shrinks about the same centre: 160-8d by 80-4d, moving the corner by
				' 4d and 2d.
				g.DrawImage(PicGameClear1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80 + 4 * (m_GameTime - 3411) + WG), CInt((B480 - 80) / 2 + 2 * (m_GameTime - 3411))), New Size(160 - 8 * (m_GameTime - 3411), 80 - 4 * (m_GameTime - 3411))), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
			End If
			g.Dispose()
		End If
	End Sub
	'************************************************** GameClear1_1 () <==
	'************************************************** Warning1_1 () ==>
	Private Sub Draw_Warning1_1(ByVal CanvasWork As Bitmap)
		' Same grow, spin and shrink sequence as game-clear, shifted to ticks 2210 to 2229, 2230
		' to 2410 and 2411 to 2430.
		If (m_Back_No >= 1 And m_Back_No <= 7) Then
			Dim g As Graphics = Graphics.FromImage(CanvasWork)
			If m_GameTime >= 2210 And m_GameTime <= 2229 Then
				' Side 4*(t-2210), centred on the left square's midpoint; it is 76 px at t=2229.
				g.DrawImage(PicWarning1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 40 - 2 * (m_GameTime - 2210) + WG), CInt((B480 - 80) / 2 + 40 - 2 * (m_GameTime - 2210))), New Size(4 * (m_GameTime - 2210), 4 * (m_GameTime - 2210))), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
			End If
			If m_GameTime >= 2230 And m_GameTime <= 2410 Then
				Dim matrix As New System.Drawing.Drawing2D.Matrix
				' 4 degrees per tick from t=2230 gives 720 degrees, two full turns, at t=2410.
				matrix.RotateAt(CInt(4 * (m_GameTime - 2230) * PI / 180 * 180 / PI), New Point(CInt((B270 - 240) / 2 + 40 + WG), CInt((B480 - 80) / 2 + 40)))
				Dim gra As Graphics = Graphics.FromImage(CanvasWork)
				gra.Transform = matrix
				gra.DrawImage(PicWarning1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + WG), CInt((B480 - 80) / 2)), New Size(80, 80)), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
				matrix.Dispose()
				gra.Dispose()
			End If

			If m_GameTime >= 2411 And m_GameTime <= 2430 Then
				' Centre stays fixed while the side drops by 4 px per tick from 80.
				g.DrawImage(PicWarning1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 2 * (m_GameTime - 2411) + WG), CInt((B480 - 80) / 2 + 2 * (m_GameTime - 2411))), New Size(80 - 4 * (m_GameTime - 2411), 80 - 4 * (m_GameTime - 2411))), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
			End If

			If m_GameTime >= 2210 And m_GameTime <= 2229 Then
				' Right part grows to 152x76 by t=2229, then the static 160x80 draw takes over at
				' t=2230.
				g.DrawImage(PicWarning1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80 + 80 - 4 * (m_GameTime - 2210) + WG), CInt((B480 - 80) / 2 + 40 - 2 * (m_GameTime - 2210))), New Size(8 * (m_GameTime - 2210), 4 * (m_GameTime - 2210))), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
			End If

			If m_GameTime >= 2230 And m_GameTime <= 2410 Then
				g.DrawImage(PicWarning1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80 + WG), CInt((B480 - 80) / 2)), New Size(160, 80)), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
			End If

			If m_GameTime >= 2411 And m_GameTime <= 2430 Then
				g.DrawImage(PicWarning1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80 + 4 * (m_GameTime - 2411) + WG), CInt((B480 - 80) / 2 + 2 * (m_GameTime - 2411))), New Size(160 - 8 * (m_GameTime - 2411), 80 - 4 * (m_GameTime - 2411))), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
			End If
			g.Dispose()
		End If
	End Sub
	'************************************************** Warning1_1 () <==
	'*********************************************ローマ字をステージNoに変換 ==>
	Private Sub DisplayStageNo1_1_1(ByVal CanvasWork As Bitmap)
		' The source rectangle picks row m_Back_No-1 of an 80 px-high strip sheet, so background 3
		' reads y 160 to 240. This limits m_Back_No to 1 to 8.
		If (m_Back_No >= 1 And m_Back_No <= 8) Then
			Dim g As Graphics = Graphics.FromImage(CanvasWork)
			' Leading zeros in VB integer literals are still decimal, so 0461 is 461. The growth
			' is centred on the fixed point (320+WG, 360), not on the B270/B480 box: the size is
			' 6d x 2d and the corner offset is 3d x d.
			If m_GameTime >= 0461 And m_GameTime <= 0500 Then
				g.DrawImage(PicText_StageNo_1_1.Image, New Rectangle(New Point(CInt(320 + WG - 3 * (m_GameTime - 0461)), CInt(360 - 1 * (m_GameTime - 0461))), New Size(CInt(6 * (m_GameTime - 0461)), CInt(2 * (m_GameTime - 0461)))), New Rectangle(New Point(0, CInt(80 * (m_Back_No - 1))), New Size(240, 80)), GraphicsUnit.Pixel)
			End If
			If m_GameTime >= 0501 And m_GameTime <= 0570 Then
				' From tick 501 to 570 the stage label is held at full 240x80 size in the banner
				' box.
				g.DrawImage(PicText_StageNo_1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + WG), CInt((B480 - 80) / 2)), New Size(240, 80)), New Rectangle(New Point(0, CInt(80 * (m_Back_No - 1))), New Size(240, 80)), GraphicsUnit.Pixel)
			End If
			If m_GameTime >= 0571 And m_GameTime <= 0610 Then
				' Shrink keeps the box centre by moving the corner 3d and d while the size loses
				' 6d and 2d. At t=610 (d=39) it is 6x2 px.
				g.DrawImage(PicText_StageNo_1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + WG + 3 * (m_GameTime - 0571)), CInt((B480 - 80) / 2 + 1 * (m_GameTime - 0571))), New Size(CInt(240 - 6 * (m_GameTime - 0571)), CInt(80 - 2 * (m_GameTime - 0571)))), New Rectangle(New Point(0, CInt(80 * (m_Back_No - 1))), New Size(240, 80)), GraphicsUnit.Pixel)
			End If
			g.Dispose()
		End If
	End Sub
	'*********************************************ローマ字をステージNoに変換 <==
	'************************************************** GameStart1_1 () ==>
	Private Sub Draw_GameStart1_1(ByVal CanvasWork As Bitmap)
		' Game-start banner: grow over ticks 210 to 229, spin from 230 to 410, shrink from 411 to
		' 430, for background numbers 1 to 7.
		If (m_Back_No >= 1 And m_Back_No <= 7) Then
			Dim g As Graphics = Graphics.FromImage(CanvasWork)

			If m_GameTime >= 0210 And m_GameTime <= 0229 Then
				g.DrawImage(PicGameStart1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 40 - 2 * (m_GameTime - 0210) + WG), CInt((B480 - 80) / 2 + 40 - 2 * (m_GameTime - 0210))), New Size(4 * (m_GameTime - 0210), 4 * (m_GameTime - 0210))), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
			End If
			If m_GameTime >= 0230 And m_GameTime <= 0410 Then
				Dim matrix As New System.Drawing.Drawing2D.Matrix
				' Angle is 4*(t-230) degrees, so at t=320 the square is at 360 degrees; it ends at
				' 720 degrees at t=410.
				matrix.RotateAt(CInt(4 * (m_GameTime - 0230) * PI / 180 * 180 / PI), New Point(CInt((B270 - 240) / 2 + 40 + WG), CInt((B480 - 80) / 2 + 40)))
				Dim gra As Graphics = Graphics.FromImage(CanvasWork)
				gra.Transform = matrix
				gra.DrawImage(PicGameStart1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + WG), CInt((B480 - 80) / 2)), New Size(80, 80)), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
				matrix.Dispose()
				gra.Dispose()
			End If
			' At t=411 the side is back to 80 px and drops 4 px per tick about the fixed centre.
			If m_GameTime >= 411 And m_GameTime <= 430 Then
				g.DrawImage(PicGameStart1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 2 * (m_GameTime - 411) + WG), CInt((B480 - 80) / 2 + 2 * (m_GameTime - 411))), New Size(80 - 4 * (m_GameTime - 411), 80 - 4 * (m_GameTime - 411))), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
			End If
			If m_GameTime >= 0210 And m_GameTime <= 0229 Then
				' Right part grows until 152x76 at t=229; the static draw begins at t=230.
				g.DrawImage(PicGameStart1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80 + 80 - 4 * (m_GameTime - 210) + WG), CInt((B480 - 80) / 2 + 40 - 2 * (m_GameTime - 210))), New Size(8 * (m_GameTime - 210), 4 * (m_GameTime - 210))), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
			End If
			If m_GameTime >= 230 And m_GameTime <= 410 Then
				g.DrawImage(PicGameStart1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80 + WG), CInt((B480 - 80) / 2)), New Size(160, 80)), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
			End If
			If m_GameTime >= 411 And m_GameTime <= 430 Then
				g.DrawImage(PicGameStart1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80 + 4 * (m_GameTime - 411) + WG), CInt((B480 - 80) / 2 + 2 * (m_GameTime - 411))), New Size(160 - 8 * (m_GameTime - 411), 80 - 4 * (m_GameTime - 411))), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
			End If
			g.Dispose()
		End If
	End Sub
	'************************************************** GameStart1_1 () <==
	'************************************************** GoodLuck1_1 () ==>
	Private Sub Draw_GoodLuck1_1(ByVal CanvasWork As Bitmap)
		' Drawn only on background 1. Position, timing and drawing are left to Draw_Text_2dCg1_1_2
		' with the offsets -220 and 240.
		If (m_Back_No = 1) Then
			Draw_Text_2dCg1_1_2(CanvasWork, PicText_GoodLuck_1_1.Image, -220, 240)
		End If
	End Sub
	'************************************************** GoodLuck1_1 () <==
	'************************************************** Gage1_1_1 () ==>
	Private Sub Display_Ptn_Gage1_1_1(ByVal CanvasWork As Bitmap, ByVal Cl1 As System.Drawing.Color)
		' Every shape and label is drawn in Cl1 except the dark-orange life background and the
		' blue time track.
		Dim g As Graphics = Graphics.FromImage(CanvasWork)
		' Base1 shifts the whole upper panel down by 30 px.
		Dim Base1 As Integer = 30
		Dim P1 As New Pen(Cl1, 2)

		' All three rings share the centre (70+S_WG, 80+Base1): 15+55 = 70 and 25+55 = 80. The
		' same holds for the 100 px and 80 px circles.
		g.DrawEllipse(P1, 15 + S_WG, 25 + Base1, 110, 110)
		g.DrawEllipse(P1, 20 + S_WG, 30 + Base1, 100, 100)

		Dim p2 As New Pen(Cl1, 10)
		g.DrawEllipse(p2, 30 + S_WG, 40 + Base1, 80, 80)
		' Needle of length 50 from the ring centre. The angle is 270 + 3.6*count degrees converted
		' to radians; with screen y pointing down, 270 points up. Count 25 gives 360 degrees and
		' points right, and 100 counts make one turn.
		g.DrawLine(P1, 70 + S_WG, 80 + Base1, CInt(70 + S_WG + 50 * Cos((270 + 3.6 * ch_Jiki1_1_BonBon_Cnt) * 2 * PI / 360)), CInt(80 + Base1 + 50 * Sin((270 + 3.6 * ch_Jiki1_1_BonBon_Cnt) * 2 * PI / 360)))

		Dim DFont As New Drawing.Font("Geneva", 12, FontStyle.Bold)
		Dim DB As New SolidBrush(Cl1)
		Dim DP As New Point(130 + S_WG, 50 + Base1)
		g.DrawString("JIKI LIFE", DFont, DB, DP)

		' Fixed 120 px dark-orange track behind the life bar.
		Dim p3 As New Pen(Color.DarkOrange, 16)
		g.DrawLine(p3, 130 + S_WG, 80 + Base1, 130 + S_WG + 120, 80 + Base1)
		Dim p4 As New Pen(Cl1, 16)
		' For counts 0 to 100 the Cl1 bar shrinks from 120 px by 1.2 per count (count 50 gives 60
		' px). For counts 101 to 200 it regrows from 0 (count 151 gives 60 px). Any other count
		' draws no bar.
		If ch_Jiki1_1_BonBon_Cnt >= 0 And ch_Jiki1_1_BonBon_Cnt <= 100 Then
			g.DrawLine(p4, 130 + S_WG, 80 + Base1, CInt(130 + S_WG + 120 - 1.2 * ch_Jiki1_1_BonBon_Cnt), 80 + Base1)
		ElseIf ch_Jiki1_1_BonBon_Cnt >= 101 And ch_Jiki1_1_BonBon_Cnt <= 200 Then
			g.DrawLine(p4, 130 + S_WG, 80 + Base1, CInt(130 + S_WG + 1.2 * (ch_Jiki1_1_BonBon_Cnt - 101)), 80 + Base1)
		End If

		DFont.Dispose()
		' Each label re-creates the font and brush after disposing the previous ones, so exactly
		' one of each is live at the end for the final Dispose calls.
		DFont = New Drawing.Font("Geneva", 12, FontStyle.Bold)
		DB.Dispose()
		DB = New SolidBrush(Cl1)
		DP = New Point(330 + S_WG, 50 + Base1)
		g.DrawString("GAME TIME", DFont, DB, DP)

		Dim p5 As New Pen(Color.Blue, 12)
		g.DrawLine(p5, 320 + S_WG, 80 + Base1, 330 + S_WG + 200, 80 + Base1)
		Dim p6 As New Pen(Cl1, 4)
		' Progress line is 0.03 px per tick from x=330: m_GameTime 4000 gives 120 px. It reaches
		' the blue track's right end (200 px) at about tick 6667.
		g.DrawLine(p6, 330 + S_WG, 80 + Base1, CInt(330 + S_WG + 0.03 * m_GameTime), 80 + Base1)
		'*****************************************************************************
		DFont.Dispose()
		DFont = New Drawing.Font("Geneva", 10, FontStyle.Bold)
		DB.Dispose()
		DB = New SolidBrush(Cl1)
		DP = New Point(330 + S_WG, 90 + Base1)
		g.DrawString("PROCESS", DFont, DB, DP)
		'***************************************************************************** ==>
		DFont.Dispose()
		DFont = New Drawing.Font("Geneva", 10, FontStyle.Bold)
		DB.Dispose()
		DB = New SolidBrush(Cl1)
		DP = New Point(20 + S_WG, B480 - 70)
		' VB's Str puts a leading space before non-negative numbers, so the label reads "SHOT :
		' 12" with two spaces.
		g.DrawString("SHOT : " & Str(ch_Jiki1_1_Shot1_1_Py_St), DFont, DB, DP)

		Dim p41 As New Pen(Cl1, 16)
		' Shot bar rises 6 px per unit up to 180 px at 30. For 31 to 60 it falls from 180 px by 6
		' per unit, so 60 gives 6 px; other values draw nothing.
		If ch_Jiki1_1_Shot1_1_Py_St >= 0 And ch_Jiki1_1_Shot1_1_Py_St <= 30 Then
			g.DrawLine(p41, 20 + S_WG, B480 - 40, CInt(20 + S_WG + 6 * (ch_Jiki1_1_Shot1_1_Py_St)), B480 - 40)

		ElseIf ch_Jiki1_1_Shot1_1_Py_St >= 31 And ch_Jiki1_1_Shot1_1_Py_St <= 60 Then
			g.DrawLine(p41, 20 + S_WG, B480 - 40, CInt(20 + S_WG + 180 - 6 * (ch_Jiki1_1_Shot1_1_Py_St - 31)), B480 - 40)
		End If
		'***************************************************************************** <==
		'***************************************************************************** ==>
		DFont.Dispose()
		DFont = New Drawing.Font("Geneva", 12, FontStyle.Bold)
		DB.Dispose()
		DB = New SolidBrush(Cl1)
		DP = New Point(420 + S_WG, B480 - 70)
		Dim p42 As New Pen(Cl1, 16)
		' Walks indices 0 to 64, so ch_Teki1_1_BonBon_Cnt needs at least 65 entries. Every entry
		' draws onto the same line, so the longest bar shows. The label is redrawn at the same
		' point on each pass.
		For N1 As Integer = 0 To 64
			g.DrawString("BAKUHATU", DFont, DB, DP)
			' Per entry: counts 0 to 10 give 18 px per count up to 180. Counts 11 to 20 fall from
			' 180 by 18, so 20 gives 18 px.
			If ch_Teki1_1_BonBon_Cnt(N1) >= 0 And ch_Teki1_1_BonBon_Cnt(N1) <= 10 Then
				g.DrawLine(p42, 420 + S_WG, B480 - 40, CInt(420 + S_WG + 18 * (ch_Teki1_1_BonBon_Cnt(N1))), B480 - 40)
			ElseIf ch_Teki1_1_BonBon_Cnt(N1) >= 11 And ch_Teki1_1_BonBon_Cnt(N1) <= 20 Then
				g.DrawLine(p42, 420 + S_WG, B480 - 40, CInt(420 + S_WG + 180 - 18 * (ch_Teki1_1_BonBon_Cnt(N1) - 11)), B480 - 40)
			End If
		Next
		'***************************************************************************** <==
		g.Dispose()
		' All pens plus the last font and brush are released here, after g, which no longer uses
		' them.
		P1.Dispose()
		p2.Dispose()
		DB.Dispose()
		p3.Dispose()
		p4.Dispose()
		p5.Dispose()
		p6.Dispose()
		p41.Dispose()
		p42.Dispose()
		DFont.Dispose()
	End Sub
	Private Sub Display_Gage1_1_1(ByVal CanvasWork As Bitmap)
		' The gauge panel appears only when m_Gage_On is 1 and from tick 201 onward.
		If m_Gage_On = 1 Then
			If m_GameTime >= 0201 Then
				' m_Jiki_No picks the panel colour: 1 yellow, 2 orange-red, 3 cyan, 4 light blue.
				' Any other value draws no panel.
				If m_Jiki_No = 1 Then
					Display_Ptn_Gage1_1_1(CanvasWork, Color.Yellow)
				End If
				If m_Jiki_No = 2 Then
					Display_Ptn_Gage1_1_1(CanvasWork, Color.OrangeRed)
				End If
				If m_Jiki_No = 3 Then
					Display_Ptn_Gage1_1_1(CanvasWork, Color.Cyan)
				End If
				If m_Jiki_No = 4 Then
					Display_Ptn_Gage1_1_1(CanvasWork, Color.LightBlue)
				End If
			End If
		End If
	End Sub
	'************************************************** Gage1_1_1 () <==
End Class
