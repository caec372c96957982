' Runs enemy shot pools kept as parallel arrays indexed by enemy slot (0 to 64) and shot number (0
' to 19), with one counter per slot. Init parks every shot and zeroes the counters. Set is called
' once per tick for a slot and advances that slot's counter; when the counter hits a shot's turn,
' Put activates that shot at a muzzle point taken from the enemy's position and rotation values.
' Move advances active shots, retires those leaving the field and flags player hits; Draw paints
' them. Which slots fire, and which sprite is used, depends on m_Back_No being 6 or 7.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Paints each active Val0 shot, rotated to its heading. Background 6 covers slots 17 to 29
	''' with a 26x32 sprite, and background 7 covers slots 0 to 7 with a 36x48 sprite.
	''' </summary>
	Private Sub DrawTeki1_1_Hou_C_V1_Val0_0_0(ByVal CanvasWork As Bitmap)
		Dim kaz0 As Integer
		Dim kaz1 As Integer
		If m_Back_No = 6 Then
			For kaz0 = 17 To 29
				For kaz1 = 0 To 19
					If ch_Teki1_1_Hou_C_V1_Val0_0_0_active(kaz0, kaz1) = 1 Then
						Dim myPEx As New System.Drawing.Drawing2D.Matrix
						' RotateAt takes degrees, so dr is converted from radians and 90 is
						' subtracted; a heading of pi/2 (moving down-screen) gives 0, so the
						' bitmap is drawn unrotated. CInt rounds the angle to whole degrees and
						' the pivot to whole pixels.
						myPEx.RotateAt(CInt(-90 + ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(kaz0, kaz1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Hou_C_V1_Val0_0_0_x(kaz0, kaz1)), CInt(ch_Teki1_1_Hou_C_V1_Val0_0_0_y(kaz0, kaz1))))
						' A fresh Graphics is made for each shot and disposed right after, so one
						' shot's transform never carries over to the next.
						Dim g As Graphics = Graphics.FromImage(CanvasWork)
						g.Transform = myPEx
						' The destination is offset by half the sprite size (13, 16), so the image
						' is centred on the shot position, which is also the rotation pivot.
						g.DrawImage(PicSt6_Hou0_1_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_C_V1_Val0_0_0_x(kaz0, kaz1) - 13), CInt(ch_Teki1_1_Hou_C_V1_Val0_0_0_y(kaz0, kaz1) - 16)), New Size(26, 32)), New Rectangle(New Point(0, 0), New Size(26, 32)), GraphicsUnit.Pixel)
						g.Dispose()
						myPEx.Dispose()
					End If
				Next
			Next
		End If
		If m_Back_No = 7 Then
			For kaz0 = 0 To 7
				For kaz1 = 0 To 19
					If ch_Teki1_1_Hou_C_V1_Val0_0_0_active(kaz0, kaz1) = 1 Then
						Dim myPEx As New System.Drawing.Drawing2D.Matrix
						myPEx.RotateAt(CInt(-90 + ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(kaz0, kaz1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Hou_C_V1_Val0_0_0_x(kaz0, kaz1)), CInt(ch_Teki1_1_Hou_C_V1_Val0_0_0_y(kaz0, kaz1))))
						Dim g As Graphics = Graphics.FromImage(CanvasWork)
						g.Transform = myPEx
						' The offsets 18 and 24 are half of the 36x48 sprite, which keeps it
						' centred on the pivot.
						g.DrawImage(PicSt7_Sfs0_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_C_V1_Val0_0_0_x(kaz0, kaz1) - 18), CInt(ch_Teki1_1_Hou_C_V1_Val0_0_0_y(kaz0, kaz1) - 24)), New Size(36, 48)), New Rectangle(New Point(0, 0), New Size(36, 48)), GraphicsUnit.Pixel)
						g.Dispose()
						myPEx.Dispose()
					End If
				Next
			Next
		End If
	End Sub
	''' <summary>
	''' Must run before the Set routines, because the counters are only ever incremented from the
	''' value left here. Each shot is parked at one fixed point with zero speed and inactive.
	''' </summary>
	Private Sub InitTeki1_1_Hou_C_V1_Val1_0_0()
		Dim kaz0 As Integer
		Dim kaz1 As Integer
		For kaz0 = 0 To 64
			For kaz1 = 0 To 19
				ch_Teki1_1_Hou_C_V1_Val1_0_0_x(kaz0, kaz1) = B270 + 2550 'ex
				ch_Teki1_1_Hou_C_V1_Val1_0_0_y(kaz0, kaz1) = (B480 - 10) / 2 'ey
				ch_Teki1_1_Hou_C_V1_Val1_0_0_dx(kaz0, kaz1) = 0 'dx
				ch_Teki1_1_Hou_C_V1_Val1_0_0_dy(kaz0, kaz1) = 0 'dy
				ch_Teki1_1_Hou_C_V1_Val1_0_0_dr(kaz0, kaz1) = 0 'dr
				ch_Teki1_1_Hou_C_V1_Val1_0_0_drt(kaz0, kaz1) = 0 'drt
				ch_Teki1_1_Hou_C_V1_Val1_0_0_acnt(kaz0, kaz1) = 0 'acnt
				ch_Teki1_1_Hou_C_V1_Val1_0_0_stf(kaz0, kaz1) = 0 'stf
				ch_Teki1_1_Hou_C_V1_Val1_0_0_bonbon(kaz0, kaz1) = 0 'bonbon
				ch_Teki1_1_Hou_C_V1_Val1_0_0_bonbon_cnt(kaz0, kaz1) = 0 'bonbon_cnt
				ch_Teki1_1_Hou_C_V1_Val1_0_0_active(kaz0, kaz1) = 0 'active
			Next
			' This per-slot counter is the clock the SetPtn routines compare against.
			ch_Teki1_1_Hou_C_V1_Val1_0_0_cnt(kaz0) = 0 'cnt
		Next
	End Sub
	''' <summary>
	''' Does nothing while the shot is still active, so a shot in flight is never restarted. For
	''' background 6, slots 17 to 20, the muzzle sits on a 55-pixel circle around an offset from the
	''' enemy, at angle 90 - 1.5*Rt1_10 degrees, and the heading uses the same angle, so the shot
	''' flies outward along that radius.
	''' </summary>
	Private Sub PutTeki1_1_Hou_C_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		If ch_Teki1_1_Hou_C_V1_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
			If m_Back_No = 6 Then
				If Kazu0 >= 17 And Kazu0 <= 20 Then
					' Example: Rt1_10 = 0 gives 90 degrees, so cos is 0 and sin is 1. Then x = Px
					' + 15 and y = Py + 80 + 55 = Py + 135, and the shot heads straight down.
					ch_Teki1_1_Hou_C_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 11 + 26 + 55 * Math.Cos((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180) 'ex
					ch_Teki1_1_Hou_C_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 12 + 51 + 14 + 27 + 55 * Math.Sin((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180) 'ey
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_C_V1_Val1_0_0_dr(Kazu0, Kazu1) = (90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'dr
					End If
				End If
			End If
			' These lines run for every slot that gets here, but position and heading change only
			' inside the branches above. Speed 9 on both axes makes Move step 9 pixels per call
			' along dr.
			ch_Teki1_1_Hou_C_V1_Val1_0_0_dx(Kazu0, Kazu1) = 9
			ch_Teki1_1_Hou_C_V1_Val1_0_0_dy(Kazu0, Kazu1) = 9
			ch_Teki1_1_Hou_C_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_Hou_C_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_Hou_C_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1
			ch_Teki1_1_Hou_C_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_Hou_C_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_Hou_C_V1_Val1_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	''' <summary>
	''' Fires shot i when the counter equals 4*i, for example shot 3 at count 12.
	''' </summary>
	Private Sub SetPtn1Teki1_1_Hou_C_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
		If ch_Teki1_1_Hou_C_V1_Val1_0_0_cnt(Kazu0) = i + 3 * i Then
			PutTeki1_1_Hou_C_V1_Val1_0_0(Kazu0, i)
		End If
	End Sub
	''' <summary>
	''' Fires shot i when the counter equals 5*i, for example shot 3 at count 15.
	''' </summary>
	Private Sub SetPtn5Teki1_1_Hou_C_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
		If ch_Teki1_1_Hou_C_V1_Val1_0_0_cnt(Kazu0) = 5 * i Then
			PutTeki1_1_Hou_C_V1_Val1_0_0(Kazu0, i)
		End If
	End Sub
	''' <summary>
	''' The counter is incremented before the checks, so the values tested run from 1 to 95. Shots 1
	''' to 19 come out every 5 ticks, and shot 19 fires at 95, on the same call that wraps the
	''' counter.
	''' </summary>
	Private Sub SetTeki1_1_Hou_C_V1_Val1_0_0(ByVal Kazu0 As Integer)
		Dim i As Integer
		ch_Teki1_1_Hou_C_V1_Val1_0_0_cnt(Kazu0) += 1
		If m_Back_No = 6 Then
			If Kazu0 >= 17 And Kazu0 <= 20 Then
				For i = 0 To 19
					SetPtn5Teki1_1_Hou_C_V1_Val1_0_0(Kazu0, i)
				Next i
				' The wrap comes after the loop, so the tick that reaches 95 still fires, and the
				' next call starts again at 1.
				If ch_Teki1_1_Hou_C_V1_Val1_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Hou_C_V1_Val1_0_0_cnt(Kazu0) = 0
			End If
		End If
	End Sub
	''' <summary>
	''' Steps each active shot by dx*cos(dr), dy*sin(dr); with dr = pi/2 that is 0 in x and 9 in y.
	''' A shot that crosses x &lt;= WG - 130, x &gt;= B270 + WG + 130, y &lt;= -60 or y &gt;= B480 +
	''' 60 is parked and deactivated.
	''' </summary>
	Private Sub MoveTeki1_1_Hou_C_V1_Val1_0_0()
		Dim kaz0 As Integer
		Dim kaz1 As Integer
		For kaz0 = 0 To 64
			For kaz1 = 0 To 19
				If ch_Teki1_1_Hou_C_V1_Val1_0_0_active(kaz0, kaz1) = 1 Then
					ch_Teki1_1_Hou_C_V1_Val1_0_0_x(kaz0, kaz1) += ch_Teki1_1_Hou_C_V1_Val1_0_0_dx(kaz0, kaz1) * Math.Cos(ch_Teki1_1_Hou_C_V1_Val1_0_0_dr(kaz0, kaz1))
					ch_Teki1_1_Hou_C_V1_Val1_0_0_y(kaz0, kaz1) += ch_Teki1_1_Hou_C_V1_Val1_0_0_dy(kaz0, kaz1) * Math.Sin(ch_Teki1_1_Hou_C_V1_Val1_0_0_dr(kaz0, kaz1))
					If ch_Teki1_1_Hou_C_V1_Val1_0_0_x(kaz0, kaz1) <= -130 + WG Or ch_Teki1_1_Hou_C_V1_Val1_0_0_x(kaz0, kaz1) >= B270 + WG + 130 Or ch_Teki1_1_Hou_C_V1_Val1_0_0_y(kaz0, kaz1) <= -60 Or ch_Teki1_1_Hou_C_V1_Val1_0_0_y(kaz0, kaz1) >= B480 + 60 Then
						ch_Teki1_1_Hou_C_V1_Val1_0_0_x(kaz0, kaz1) = B270 + 2550 'ex
						ch_Teki1_1_Hou_C_V1_Val1_0_0_y(kaz0, kaz1) = (B480 - 10) / 2 'ey
						ch_Teki1_1_Hou_C_V1_Val1_0_0_dx(kaz0, kaz1) = 0 'dx
						ch_Teki1_1_Hou_C_V1_Val1_0_0_dy(kaz0, kaz1) = 0 'dy
						ch_Teki1_1_Hou_C_V1_Val1_0_0_active(kaz0, kaz1) = 0 'active
					End If
					' The hit test still runs in the same pass after a shot is parked, using the
					' parked coordinates. It needs x > 0, and the player must have Active = 1 or
					' BonBon = 0.
					If ch_Teki1_1_Hou_C_V1_Val1_0_0_x(kaz0, kaz1) > 0 Then
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							' The hit box is x from Px+20 to Px+50 and y from Py+30 to Py+70, both
							' ends included. A hit only sets the player's BonBon flag; the shot
							' stays active and keeps flying.
							If ch_Teki1_1_Hou_C_V1_Val1_0_0_x(kaz0, kaz1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Hou_C_V1_Val1_0_0_x(kaz0, kaz1) <= ch_Jiki1_1_Px + 50 Then
								If ch_Teki1_1_Hou_C_V1_Val1_0_0_y(kaz0, kaz1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Hou_C_V1_Val1_0_0_y(kaz0, kaz1) <= ch_Jiki1_1_Py + 70 Then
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
	''' Draws only background 6, slots 17 to 19... slots 17 to 20, with the same 26x32 sprite and
	''' centring as the Val0 background-6 shots.
	''' </summary>
	Private Sub DrawTeki1_1_Hou_C_V1_Val1_0_0(ByVal CanvasWork As Bitmap)
		Dim kaz0 As Integer
		Dim kaz1 As Integer
		If m_Back_No = 6 Then
			For kaz0 = 17 To 20
				For kaz1 = 0 To 19
					If ch_Teki1_1_Hou_C_V1_Val1_0_0_active(kaz0, kaz1) = 1 Then
						Dim myPEx As New System.Drawing.Drawing2D.Matrix
						myPEx.RotateAt(CInt(-90 + ch_Teki1_1_Hou_C_V1_Val1_0_0_dr(kaz0, kaz1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Hou_C_V1_Val1_0_0_x(kaz0, kaz1)), CInt(ch_Teki1_1_Hou_C_V1_Val1_0_0_y(kaz0, kaz1))))
						Dim g As Graphics = Graphics.FromImage(CanvasWork)
						g.Transform = myPEx
						g.DrawImage(PicSt6_Hou0_1_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_C_V1_Val1_0_0_x(kaz0, kaz1) - 13), CInt(ch_Teki1_1_Hou_C_V1_Val1_0_0_y(kaz0, kaz1) - 16)), New Size(26, 32)), New Rectangle(New Point(0, 0), New Size(26, 32)), GraphicsUnit.Pixel)
						g.Dispose()
						myPEx.Dispose()
					End If
				Next
			Next
		End If
	End Sub
	''' <summary>
	''' Same reset as the Val1 pool, applied to the L arrays, and it is needed before Set for the
	''' same reason.
	''' </summary>
	Private Sub InitTeki1_1_Hou_L_V1_Val0_0_0()
		Dim kaz0 As Integer
		Dim kaz1 As Integer
		For kaz0 = 0 To 64
			For kaz1 = 0 To 19
				ch_Teki1_1_Hou_L_V1_Val0_0_0_x(kaz0, kaz1) = B270 + 2550 'ex
				ch_Teki1_1_Hou_L_V1_Val0_0_0_y(kaz0, kaz1) = (B480 - 10) / 2 'ey
				ch_Teki1_1_Hou_L_V1_Val0_0_0_dx(kaz0, kaz1) = 0 'dx
				ch_Teki1_1_Hou_L_V1_Val0_0_0_dy(kaz0, kaz1) = 0 'dy
				ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(kaz0, kaz1) = 0 'dr
				ch_Teki1_1_Hou_L_V1_Val0_0_0_drt(kaz0, kaz1) = 0 'drt
				ch_Teki1_1_Hou_L_V1_Val0_0_0_acnt(kaz0, kaz1) = 0 'acnt
				ch_Teki1_1_Hou_L_V1_Val0_0_0_stf(kaz0, kaz1) = 0 'stf
				ch_Teki1_1_Hou_L_V1_Val0_0_0_bonbon(kaz0, kaz1) = 0 'bonbon
				ch_Teki1_1_Hou_L_V1_Val0_0_0_bonbon_cnt(kaz0, kaz1) = 0 'bonbon_cnt
				ch_Teki1_1_Hou_L_V1_Val0_0_0_active(kaz0, kaz1) = 0 'active
			Next
			ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(kaz0) = 0 'cnt
		Next
	End Sub
	''' <summary>
	''' L shots use 90 + 1.5*Rt1_10 degrees, the mirror of the C pool's 90 - 1.5*Rt1_10, so the same
	''' rotation value turns them the other way. Each slot range has its own muzzle offset and
	''' circle radius.
	''' </summary>
	Private Sub PutTeki1_1_Hou_L_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		If ch_Teki1_1_Hou_L_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
			If m_Back_No = 6 Then
				If Kazu0 >= 30 And Kazu0 <= 33 Then
					' Example: with Rt1_2, Rt1_3 and Rt1_10 all 0, x = Px - 44 + 0 = Px - 44 and y
					' = Py + 23 + 69 = Py + 92, and the shot heads straight down.
					ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 44 - 59 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0) - 7.9 * ch_Teki1_1_Rt1_3(Kazu0) + 29 + 30 + 69 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180) 'ex
					ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 125 + 43 + 70 + 35 + 69 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180) 'ey
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'dr
					End If
				End If
				' This test has no upper bound, but SetTeki1_1_Hou_L_V1_Val0_0_0 only passes slots
				' up to 34 on background 6.
				If Kazu0 >= 34 Then
					ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - 1.5 * ch_Teki1_1_Rt1_2(Kazu0) + 65 + 35 + 70 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180) 'ex
					ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 100 + 19 - 151 + 162 + 35 + 70 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180) 'ey
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'dr
					End If
				End If
			End If
			' The background-7 branches cover disjoint slot sets: 19-21, 22-24, 25, 26 and 54.
			' Radii are 84, 77, 77, 86 and 110.
			If m_Back_No = 7 Then
				If Kazu0 >= 19 And Kazu0 <= 21 Then
					ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 - 109 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 74 + 35 + 84 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180) 'ex
					ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 22 + 35 + 84 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180) 'ey
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'dr
					End If
				End If
				If Kazu0 >= 22 And Kazu0 <= 24 Then
					ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 120 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) - 1.9 * ch_Teki1_1_Rt1_3(Kazu0) + 30 + 45 + 77 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180) 'ex
					ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180 + 80 + 45 + 77 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180) 'ey
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'dr
					End If
				End If
				If Kazu0 = 25 Then
					ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 120 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) - 1.9 * ch_Teki1_1_Rt1_3(Kazu0) + 35 + 40 + 77 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180) 'ex
					ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180 + 81 + 40 + 77 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180) 'ey
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'dr
					End If
				End If
				If Kazu0 = 26 Then
					ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 120 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) - 1.9 * ch_Teki1_1_Rt1_3(Kazu0) + 35 + 40 + 86 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180) 'ex
					ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180 + 81 + 40 + 86 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180) 'ey
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'dr
					End If
				End If

				' Slot 54 turns at 1.1 degrees per unit of Rt1_10, in the same direction as the C
				' pool; for example Rt1_10 = 10 gives 79 degrees.
				If Kazu0 = 54 Then
					ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 90 - 1.1 * ch_Teki1_1_Rt1_2(Kazu0) + 90 + 110 * Math.Cos((90 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180) 'ex
					ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 46 - 31 - 67 - 115 + 196 + 110 * Math.Sin((90 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180) 'ey
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'dr
					End If
				End If
			End If

			' As in the C pool, speed 9 and active = 1 are set whether or not a branch above
			' placed the shot.
			ch_Teki1_1_Hou_L_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
			ch_Teki1_1_Hou_L_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
			ch_Teki1_1_Hou_L_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_Hou_L_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_Hou_L_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
			ch_Teki1_1_Hou_L_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_Hou_L_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_Hou_L_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	''' <summary>
	''' Fires shot i when the counter equals 4*i.
	''' </summary>
	Private Sub SetPtn1Teki1_1_Hou_L_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
		If ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
			PutTeki1_1_Hou_L_V1_Val0_0_0(Kazu0, i)
		End If
	End Sub
	''' <summary>
	''' Fires shot i when the counter equals 5*i; within a 95-tick cycle, shots 1 to 19 fire at 5
	''' through 95.
	''' </summary>
	Private Sub SetPtn5Teki1_1_Hou_L_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
		If ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) = 5 * i Then
			PutTeki1_1_Hou_L_V1_Val0_0_0(Kazu0, i)
		End If
	End Sub
	''' <summary>
	''' Advances the slot's counter once per call; on background 6, slots 30 to 34 fire, and on
	''' background 7, slots 19 to 26 and 54 fire.
	''' </summary>
	Private Sub SetTeki1_1_Hou_L_V1_Val0_0_0(ByVal Kazu0 As Integer)
		Dim i As Integer
		ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) += 1
		If m_Back_No = 6 Then
			If Kazu0 >= 30 And Kazu0 <= 34 Then
				For i = 0 To 19
					SetPtn5Teki1_1_Hou_L_V1_Val0_0_0(Kazu0, i)
				Next i
				If ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) = 0
			End If
		End If
		If m_Back_No = 7 Then
			' And binds tighter than Or, so this reads (19 <= Kazu0 <= 26) Or Kazu0 = 54.
			If Kazu0 >= 19 And Kazu0 <= 26 Or Kazu0 = 54 Then
				For i = 0 To 19
					SetPtn5Teki1_1_Hou_L_V1_Val0_0_0(Kazu0, i)
				Next i
				' The wrap comes after the loop, so shot 19 still fires on the tick that reaches
				' 95.
				If ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) = 0
			End If
		End If
	End Sub
	''' <summary>
	''' Follows the same step, retire and hit rules as MoveTeki1_1_Hou_C_V1_Val1_0_0, but walks all
	''' 65 slots of the L arrays.
	''' </summary>
	Private Sub MoveTeki1_1_Hou_L_V1_Val0_0_0()
		Dim kaz0 As Integer
		Dim kaz1 As Integer
		For kaz0 = 0 To 64
			For kaz1 = 0 To 19
				If ch_Teki1_1_Hou_L_V1_Val0_0_0_active(kaz0, kaz1) = 1 Then
					ch_Teki1_1_Hou_L_V1_Val0_0_0_x(kaz0, kaz1) += ch_Teki1_1_Hou_L_V1_Val0_0_0_dx(kaz0, kaz1) * Math.Cos(ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(kaz0, kaz1))
					ch_Teki1_1_Hou_L_V1_Val0_0_0_y(kaz0, kaz1) += ch_Teki1_1_Hou_L_V1_Val0_0_0_dy(kaz0, kaz1) * Math.Sin(ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(kaz0, kaz1))
					If ch_Teki1_1_Hou_L_V1_Val0_0_0_x(kaz0, kaz1) <= -130 + WG Or ch_Teki1_1_Hou_L_V1_Val0_0_0_x(kaz0, kaz1) >= B270 + WG + 130 Or ch_Teki1_1_Hou_L_V1_Val0_0_0_y(kaz0, kaz1) <= -60 Or ch_Teki1_1_Hou_L_V1_Val0_0_0_y(kaz0, kaz1) >= B480 + 60 Then
						ch_Teki1_1_Hou_L_V1_Val0_0_0_x(kaz0, kaz1) = B270 + 2550 'ex
						ch_Teki1_1_Hou_L_V1_Val0_0_0_y(kaz0, kaz1) = (B480 - 10) / 2 'ey
						ch_Teki1_1_Hou_L_V1_Val0_0_0_dx(kaz0, kaz1) = 0 'dx
						ch_Teki1_1_Hou_L_V1_Val0_0_0_dy(kaz0, kaz1) = 0 'dy
						ch_Teki1_1_Hou_L_V1_Val0_0_0_active(kaz0, kaz1) = 0 'active
					End If
					If ch_Teki1_1_Hou_L_V1_Val0_0_0_x(kaz0, kaz1) > 0 Then
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							If ch_Teki1_1_Hou_L_V1_Val0_0_0_x(kaz0, kaz1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Hou_L_V1_Val0_0_0_x(kaz0, kaz1) <= ch_Jiki1_1_Px + 50 Then
								If ch_Teki1_1_Hou_L_V1_Val0_0_0_y(kaz0, kaz1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Hou_L_V1_Val0_0_0_y(kaz0, kaz1) <= ch_Jiki1_1_Py + 70 Then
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
