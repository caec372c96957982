' Runs two grids of moving objects, indexed by row (Kazu0 or ie0, 0 to 64) and slot (0 to 39).
' Slots 0–19 and 20–39 form mirrored left and right halves of a row. For the Val1 grid,
' InitTeki1_1_C_V2_Val1_0_0 parks every slot. SetTeki1_1_C_V2_Val1_0_0 counts ticks per row and
' launches slot pairs through PutTeki1_1_C_V2_Val1_0_0, at points offset from ch_Teki1_1_Px/Py,
' and Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0 bends a slot's heading on a 401-call cycle. For the Val0
' grid, MoveTeki1_1_C_V2_Val0_0_0 steers, advances, retires and hit-tests active slots, and
' DrawTeki1_1_C_V2_Val0_0_0 paints them rotated to their heading. m_Back_No selects the rows
' involved (7–12 and 30–37 for 6; 14, 15 and 26 for 7), and headings in dr are radians.
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Called once per tick for the Val0 grid. Each active slot is steered (listed rows only),
	''' moved one step, retired if out of bounds, then tested against the ch_Jiki1_1 box. Slots
	''' whose active flag is not 1 are skipped after the flag test.
	''' </summary>
	Private Sub MoveTeki1_1_C_V2_Val0_0_0()
		Dim ie0 As Integer
		Dim ie1 As Integer
		For ie0 = 0 To 64
			For ie1 = 0 To 39
				If ch_Teki1_1_C_V2_Val0_0_0_active(ie0, ie1) = 1 Then
					' Each m_Back_No value steers its own set of rows; an active slot in any other
					' row still moves in a straight line on its current dr.
					If m_Back_No = 6 Then
						If ie0 >= 7 And ie0 <= 12 Then
							' The two halves get turn rates of opposite sign, so a row's slots
							' 0–19 and 20–39 curve as mirror images; 90 is the start heading in
							' degrees.
							If ie1 >= 0 And ie1 <= 19 Then
								Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(ie0, ie1, 90, 0.3, 0.3)
							End If
							If ie1 >= 20 And ie1 <= 39 Then
								Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(ie0, ie1, 90, -0.3, -0.3)
							End If
						End If
						' Rows 30–33 turn twice as fast as rows 7–12, at 0.6 instead of 0.3
						' degrees per call.
						If ie0 >= 30 And ie0 <= 33 Then
							If ie1 >= 0 And ie1 <= 19 Then
								Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(ie0, ie1, 90, 0.6, 0.6)
							End If
							If ie1 >= 20 And ie1 <= 39 Then
								Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(ie0, ie1, 90, -0.6, -0.6)
							End If
						End If
						If ie0 = 34 Or ie0 = 35 Or ie0 = 36 Then
							If ie1 >= 0 And ie1 <= 19 Then
								Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(ie0, ie1, 90, 0.4, 0.4)
							End If
							If ie1 >= 20 And ie1 <= 39 Then
								Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(ie0, ie1, 90, -0.4, -0.4)
							End If
						End If
						' Row 37 reverses the sign pattern: its left half turns by −0.1 and its
						' right half by +0.1, so it bends the other way from the other rows, and
						' more gently.
						If ie0 = 37 Then
							If ie1 >= 0 And ie1 <= 19 Then
								Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(ie0, ie1, 90, -0.1, -0.1)
							End If
							If ie1 >= 20 And ie1 <= 39 Then
								Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(ie0, ie1, 90, 0.1, 0.1)
							End If
						End If
					End If
					
					If m_Back_No = 7 Then
						If ie0 = 14 Or ie0 = 15 Then
							If ie1 >= 0 And ie1 <= 19 Then
								Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(ie0, ie1, 90, 0.4, 0.4)
							End If
							If ie1 >= 20 And ie1 <= 39 Then
								Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(ie0, ie1, 90, -0.4, -0.4)
							End If
						End If
						If ie0 = 26 Then
							If ie1 >= 0 And ie1 <= 19 Then
								Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(ie0, ie1, 90, 0.6, 0.6)
							End If
							If ie1 >= 20 And ie1 <= 39 Then
								Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(ie0, ie1, 90, -0.6, -0.6)
							End If
						End If
					End If
					
					' x moves by dx·cos(dr) and y by dy·sin(dr), with dr in radians. At dr = π/2,
					' cos is about 0 and sin is 1, so a slot with dx = dy = 10 moves 10 units
					' along +y each tick and x barely changes.
					ch_Teki1_1_C_V2_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_C_V2_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_C_V2_Val0_0_0_dr(ie0, ie1))
					ch_Teki1_1_C_V2_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_C_V2_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_C_V2_Val0_0_0_dr(ie0, ie1))
					' A slot stays live only while x is strictly inside (−130 + WG, B270 + WG +
					' 130) and y is strictly inside (−60, B480 + 60); touching any of these edges
					' parks it.
					If ch_Teki1_1_C_V2_Val0_0_0_x(ie0, ie1) <= -130 + WG Or ch_Teki1_1_C_V2_Val0_0_0_x(ie0, ie1) >= B270 + WG + 130 Or ch_Teki1_1_C_V2_Val0_0_0_y(ie0, ie1) <= -60 Or ch_Teki1_1_C_V2_Val0_0_0_y(ie0, ie1) >= B480 + 60 Then
						' Parks the slot at the same position and zero speed used by
						' InitTeki1_1_C_V2_Val1_0_0; clearing active frees the slot for a later
						' launch.
						ch_Teki1_1_C_V2_Val0_0_0_x(ie0, ie1) = B270 + 2550
						ch_Teki1_1_C_V2_Val0_0_0_y(ie0, ie1) = (B480 - 10) / 2
						ch_Teki1_1_C_V2_Val0_0_0_dx(ie0, ie1) = 0
						ch_Teki1_1_C_V2_Val0_0_0_dy(ie0, ie1) = 0
						ch_Teki1_1_C_V2_Val0_0_0_active(ie0, ie1) = 0
					End If
					
					' Only slots with a positive x are hit-tested; this check still runs in the
					' same pass after a slot has just been parked.
					If ch_Teki1_1_C_V2_Val0_0_0_x(ie0, ie1) > 0 Then
						' The box test runs when either ch_Jiki1_1_Active is 1 or
						' ch_Jiki1_1_BonBon is still 0.
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							' The hit box is 30 wide and 40 tall, offset from ch_Jiki1_1_Px/Py,
							' with inclusive bounds. For example, with Px = 100 and Py = 200 a
							' slot hits when x is 120–150 and y is 230–270.
							If ch_Teki1_1_C_V2_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_V2_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50 Then
								If ch_Teki1_1_C_V2_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_V2_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70 Then
									' Only the flag is set; the slot stays active and keeps
									' moving, and further hits in the same pass just set it to 1
									' again.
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
	''' Paints each active Val0 slot onto CanvasWork with its own Graphics and Matrix, so every slot
	''' gets an independent rotation. Rows are drawn in loop order, so a later row covers an earlier
	''' one where they overlap.
	''' </summary>
	Private Sub DrawTeki1_1_C_V2_Val0_0_0(ByVal CanvasWork As Bitmap)
		Dim Kazu0 As Integer
		Dim Kazu1 As Integer
		Dim objGraphics As System.Drawing.Graphics
		Dim drawSp As System.Drawing.Point
		Dim drawSz As System.Drawing.Size
		Dim drawSrc As System.Drawing.Rectangle
		Dim mat As System.Drawing.Drawing2D.Matrix
		
		If m_Back_No = 6 Then
			For Kazu0 = 7 To 12
				For Kazu1 = 0 To 39
					If ch_Teki1_1_C_V2_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
						mat = New System.Drawing.Drawing2D.Matrix
						' The angle is dr in degrees minus 90, rounded by CInt, and the pivot is
						' the slot's own (x, y). At dr = 90° the sprite is unrotated; at dr =
						' 108.9° it is turned 19°.
						mat.RotateAt(CInt(-90 + ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) * 180 / System.Math.PI), New System.Drawing.Point(ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1)))
						objGraphics = System.Drawing.Graphics.FromImage(CanvasWork)
						objGraphics.Transform = mat
						If Kazu0 >= 7 And Kazu0 <= 12 Then
							' The destination is centred on (x, y): the 14 × 36 sprite starts at x
							' − 7, y − 18. The source rectangle has the same size, so the image's
							' top-left region is copied at 1:1.
							drawSp = New Point(ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) - 7, ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) - 18)
							drawSz = New Size(14, 36)
							drawSrc = New Rectangle(New Point(0, 0), New Size(14, 36))
							objGraphics.DrawImage(Me.PicSt6_Sfs0_1_Val00.Image, New Rectangle(drawSp, drawSz), drawSrc, GraphicsUnit.Pixel)
						End If
						' Both objects are disposed before the next slot, so no transform carries
						' over between sprites.
						objGraphics.Dispose()
						mat.Dispose()
					End If
					
				Next
			Next
			For Kazu0 = 30 To 37
				For Kazu1 = 0 To 39
					If ch_Teki1_1_C_V2_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
						mat = New System.Drawing.Drawing2D.Matrix
						mat.RotateAt(CInt(-90 + ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) * 180 / System.Math.PI), New System.Drawing.Point(ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1)))
						objGraphics = System.Drawing.Graphics.FromImage(CanvasWork)
						objGraphics.Transform = mat
						' In this loop each row chooses its own sprite and size. All are 40 tall
						' except row 37 at 38, and each is centred on (x, y) by subtracting half
						' its width and height.
						If Kazu0 >= 30 And Kazu0 <= 33 Then
							drawSp = New Point(ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) - 8, ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) - 20)
							drawSz = New Size(16, 40)
							drawSrc = New Rectangle(New Point(0, 0), New Size(16, 40))
							objGraphics.DrawImage(Me.PicSt6_Sfs4_1_Val00.Image, New Rectangle(drawSp, drawSz), drawSrc, GraphicsUnit.Pixel)
						End If
						
						If Kazu0 = 34 Then
							drawSp = New Point(ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) - 6, ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) - 20)
							drawSz = New Size(12, 40)
							drawSrc = New Rectangle(New Point(0, 0), New Size(12, 40))
							objGraphics.DrawImage(Me.PicSt6_Sfs5_1_Val01.Image, New Rectangle(drawSp, drawSz), drawSrc, GraphicsUnit.Pixel)
						End If
						
						If Kazu0 = 35 Or Kazu0 = 36 Then
							drawSp = New Point(ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) - 7, ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) - 20)
							drawSz = New Size(14, 40)
							drawSrc = New Rectangle(New Point(0, 0), New Size(14, 40))
							objGraphics.DrawImage(Me.PicSt6_Sfs6_4o_Val01.Image, New Rectangle(drawSp, drawSz), drawSrc, GraphicsUnit.Pixel)
						End If
						
						If Kazu0 = 37 Then
							drawSp = New Point(ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) - 4, ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) - 19)
							drawSz = New Size(8, 38)
							drawSrc = New Rectangle(New Point(0, 0), New Size(8, 38))
							objGraphics.DrawImage(Me.PicSt6_Sfs6_2_Val02.Image, New Rectangle(drawSp, drawSz), drawSrc, GraphicsUnit.Pixel)
						End If
						objGraphics.Dispose()
						mat.Dispose()
					End If
					
				Next
			Next
		End If
		
		' For m_Back_No = 7 only rows 14, 15 and 26 are painted, the same rows
		' MoveTeki1_1_C_V2_Val0_0_0 steers for that value.
		If m_Back_No = 7 Then
			For Kazu0 = 14 To 15
				For Kazu1 = 0 To 39
					If ch_Teki1_1_C_V2_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
						mat = New System.Drawing.Drawing2D.Matrix
						mat.RotateAt(CInt(-90 + ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) * 180 / System.Math.PI), New System.Drawing.Point(ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1)))
						objGraphics = System.Drawing.Graphics.FromImage(CanvasWork)
						objGraphics.Transform = mat
						If Kazu0 = 14 Or Kazu0 = 15 Then
							drawSp = New Point(ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) - 8, ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) - 23)
							drawSz = New Size(16, 46)
							drawSrc = New Rectangle(New Point(0, 0), New Size(16, 46))
							objGraphics.DrawImage(Me.PicSt7_Sfs2_2_Val00.Image, New Rectangle(drawSp, drawSz), drawSrc, GraphicsUnit.Pixel)
						End If
						mat.Dispose()
						objGraphics.Dispose()
					End If
					
				Next
			Next
			' A one-row loop for row 26. It runs after rows 14–15, so its sprites paint over
			' theirs.
			For Kazu0 = 26 To 26
				For Kazu1 = 0 To 39
					If ch_Teki1_1_C_V2_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
						mat = New System.Drawing.Drawing2D.Matrix
						mat.RotateAt(CInt(-90 + ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) * 180 / System.Math.PI), New System.Drawing.Point(ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1)))
						objGraphics = System.Drawing.Graphics.FromImage(CanvasWork)
						objGraphics.Transform = mat
						If Kazu0 = 26 Then
							drawSp = New Point(ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) - 8, ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) - 21)
							drawSz = New Size(16, 42)
							drawSrc = New Rectangle(New Point(0, 0), New Size(16, 42))
							objGraphics.DrawImage(Me.PicSt7_Sfs7_0_Val03.Image, New Rectangle(drawSp, drawSz), drawSrc, GraphicsUnit.Pixel)
						End If
						mat.Dispose()
						objGraphics.Dispose()
					End If
					
				Next
			Next
		End If
		
	End Sub
	
	''' <summary>
	''' Resets all 65 × 40 Val1 slots to the parked state: inactive, zero speed, heading and timers,
	''' at x = B270 + 2550 and y = (B480 − 10) / 2. It also zeroes each row's launch counter, so
	''' SetTeki1_1_C_V2_Val1_0_0 starts a fresh cycle.
	''' </summary>
	Private Sub InitTeki1_1_C_V2_Val1_0_0()
		Dim Kazu0 As Integer
		Dim Kazu1 As Integer
		For Kazu0 = 0 To 64
			For Kazu1 = 0 To 39
				ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = B270 + 2550
				ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = (B480 - 10) / 2
				ch_Teki1_1_C_V2_Val1_0_0_dx(Kazu0, Kazu1) = 0
				ch_Teki1_1_C_V2_Val1_0_0_dy(Kazu0, Kazu1) = 0
				ch_Teki1_1_C_V2_Val1_0_0_dr(Kazu0, Kazu1) = 0
				ch_Teki1_1_C_V2_Val1_0_0_drt(Kazu0, Kazu1) = 0
				ch_Teki1_1_C_V2_Val1_0_0_acnt(Kazu0, Kazu1) = 0
				ch_Teki1_1_C_V2_Val1_0_0_stf(Kazu0, Kazu1) = 0
				ch_Teki1_1_C_V2_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
				ch_Teki1_1_C_V2_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
				ch_Teki1_1_C_V2_Val1_0_0_active(Kazu0, Kazu1) = 0
				
			Next
			' There is one counter per row, cleared after that row's 40 slots.
			ch_Teki1_1_C_V2_Val1_0_0_cnt(Kazu0) = 0
		Next
	End Sub
	
	''' <summary>
	''' Launches one slot of a row. A slot that is already active is left untouched, so a repeated
	''' call cannot restart a slot in flight.
	''' </summary>
	Private Sub PutTeki1_1_C_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		If ch_Teki1_1_C_V2_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
			
			' The spawn point is an offset from row Kazu0's ch_Teki1_1_Px/Py, shifted by that
			' row's Rt1 values. The left half (0–19) and right half (20–39) are pushed outward in
			' opposite directions.
			If m_Back_No = 6 Then
				If Kazu0 >= 7 And Kazu0 <= 12 Then
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						' Net result: the left half spawns at x = Px − 20 − 0.4·Rt1_2 − 2.4·Rt1_3
						' and the right half at Px + 50 plus the same terms, both at y = Py + 64.
						' With both Rt terms 0 and Px = 100, that gives x = 80 and 150.
						ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 - 35 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) - 2.4 * ch_Teki1_1_Rt1_3(Kazu0) + 35
						ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 12 - 17 - 47 + 140
					End If
					
					If Kazu1 >= 20 And Kazu1 <= 39 Then
						ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 2.4 * ch_Teki1_1_Rt1_3(Kazu0) + 35
						ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 12 - 17 - 47 + 140
					End If
					
				End If
				If Kazu0 >= 30 And Kazu0 <= 33 Then
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						' Net offsets: left x = Px − 55 − 0.5·Rt1_2 − 2.6·Rt1_3, right x = Px + 85
						' plus the same terms, y = Py − 6.
						ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 - 70 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0) - 2.6 * ch_Teki1_1_Rt1_3(Kazu0) + 70
						ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 125 + 43 - 164 + 240
					End If
					
					If Kazu1 >= 20 And Kazu1 <= 39 Then
						ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 70 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 2.6 * ch_Teki1_1_Rt1_3(Kazu0) + 70
						ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 125 + 43 - 164 + 240
					End If
					
				End If
				If Kazu0 = 34 Then
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						' Net offsets: left x = Px − 96 − 3·Rt1_2, right x = Px + 126 + 3·Rt1_2, y
						' = Py + 226.
						ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 70 - 85 - 3 * ch_Teki1_1_Rt1_2(Kazu0) + 85 - 26
						ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 100 + 19 + 460 - 101
					End If
					
					If Kazu1 >= 20 And Kazu1 <= 39 Then
						ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 70 + 85 + 3 * ch_Teki1_1_Rt1_2(Kazu0) + 85 + 26
						ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 100 + 19 + 460 - 101
					End If
					
				End If
				If Kazu0 = 35 Or Kazu0 = 36 Then
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						' Net offsets: left x = Px + 9 − 2.1·Rt1_2, right x = Px + 21 + 2.1·Rt1_2,
						' y = Py + 169.
						ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 9 - 24 - 2.1 * ch_Teki1_1_Rt1_2(Kazu0) + 24 + 18
						ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 84 + 63 + 190
					End If
					
					If Kazu1 >= 20 And Kazu1 <= 39 Then
						ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 9 + 24 + 2.1 * ch_Teki1_1_Rt1_2(Kazu0) + 24 - 18
						ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 84 + 63 + 190
					End If
					
				End If
				
				If Kazu0 = 37 Then
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						' Row 37 has no Rt terms: left x = Px − 10, right x = Px + 40, y = Py +
						' 166.
						ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 25
						ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 134 + 150 + 150
					End If
					
					If Kazu1 >= 20 And Kazu1 <= 39 Then
						ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 25
						ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 134 + 150 + 150
					End If
					
				End If
			End If
			
			If m_Back_No = 7 Then
				If Kazu0 = 14 Then
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						' Rows 14 and 15 share x offsets: left Px − 36 − 0.3·Rt1_2, right Px + 66
						' + 0.3·Rt1_2. Row 14 spawns at y = Py + 191.
						ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 36 - 51 - 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 51
						ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 82 + 188
					End If
					
					If Kazu1 >= 20 And Kazu1 <= 39 Then
						ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 36 + 51 + 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 51
						ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 82 + 188
					End If
					
				End If
				If Kazu0 = 15 Then
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 36 - 51 - 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 51
						' Row 15 spawns at y = Py + 67, which is 124 less than row 14.
						ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 - 42 + 188
					End If
					
					If Kazu1 >= 20 And Kazu1 <= 39 Then
						ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 36 + 51 + 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 51
						ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 - 42 + 188
					End If
					
				End If
				
				If Kazu0 = 26 Then
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						' Row 26: left x = Px − 94 − 1.7·Rt1_2, right x = Px + 124 + 1.7·Rt1_2,
						' and y = Py + 130 − 10·Rt1_4. It is the only spawn point here that
						' depends on Rt1_4.
						ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 - 109 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 109
						ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 134
					End If
					
					If Kazu1 >= 20 And Kazu1 <= 39 Then
						ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 + 109 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 109
						ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 134
					End If
					
				End If
			End If
			
			' Each launched slot starts with dx = dy = 10 and a heading of 90° in radians, so
			' before any steering it moves only along y.
			If Kazu1 >= 0 And Kazu1 <= 39 Then
				ch_Teki1_1_C_V2_Val1_0_0_dx(Kazu0, Kazu1) = 10
				ch_Teki1_1_C_V2_Val1_0_0_dy(Kazu0, Kazu1) = 10
				ch_Teki1_1_C_V2_Val1_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
			End If
			
			' drt is cleared so the first Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0 call sees drt = 1 and
			' sets the start angle. active is set last, marking the slot live.
			ch_Teki1_1_C_V2_Val1_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_C_V2_Val1_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_C_V2_Val1_0_0_stf(Kazu0, Kazu1) = 1
			ch_Teki1_1_C_V2_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_C_V2_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_C_V2_Val1_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	
	''' <summary>
	''' Launches slot i of row Kazu0 on its own when the row counter equals 5·i; for example, slot 3
	''' launches at count 15.
	''' </summary>
	Private Sub SetPtn1Teki1_1_C_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
		If ch_Teki1_1_C_V2_Val1_0_0_cnt(Kazu0) = 5 * i Then
			PutTeki1_1_C_V2_Val1_0_0(Kazu0, i)
		End If
	End Sub
	
	''' <summary>
	''' Same timing as SetPtn1, but it launches the mirrored pair i and 20 + i together, so both
	''' halves of the row fire on the same call.
	''' </summary>
	Private Sub SetPtn5Teki1_1_C_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
		If ch_Teki1_1_C_V2_Val1_0_0_cnt(Kazu0) = 5 * i Then
			PutTeki1_1_C_V2_Val1_0_0(Kazu0, i)
			PutTeki1_1_C_V2_Val1_0_0(Kazu0, 20 + i)
		End If
	End Sub
	
	''' <summary>
	''' Uses three-call spacing instead of five; for example, pair 4 and 24 launches at count 12.
	''' </summary>
	Private Sub SetPtn3Teki1_1_C_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
		If ch_Teki1_1_C_V2_Val1_0_0_cnt(Kazu0) = 3 * i Then
			PutTeki1_1_C_V2_Val1_0_0(Kazu0, i)
			PutTeki1_1_C_V2_Val1_0_0(Kazu0, 20 + i)
		End If
	End Sub
	
	''' <summary>
	''' Called once per tick for a row. The counter is incremented before the checks, so the counts
	''' compared run from 1 to 95 and a pair launches every fifth call: count 5 launches slots 1 and
	''' 21, and count 95 launches slots 19 and 39.
	''' </summary>
	Private Sub SetTeki1_1_C_V2_Val1_0_0(ByVal Kazu0 As Integer)
		Dim i As Integer
		ch_Teki1_1_C_V2_Val1_0_0_cnt(Kazu0) += 1
		
		If m_Back_No = 6 Then
			If Kazu0 >= 7 And Kazu0 <= 12 Or Kazu0 >= 30 And Kazu0 <= 37 Then
				For i = 0 To 19
					SetPtn5Teki1_1_C_V2_Val1_0_0(Kazu0, i)
				Next
				' The wrap happens after the pass at 95, so the next call sees count 1 and the
				' 95-call cycle repeats. Rows outside these lists still have their counter
				' incremented at the top, but it is never wrapped here.
				If ch_Teki1_1_C_V2_Val1_0_0_cnt(Kazu0) >= 95 Then
					ch_Teki1_1_C_V2_Val1_0_0_cnt(Kazu0) = 0
				End If
			End If
		End If
		
		If m_Back_No = 7 Then
			If Kazu0 = 14 Or Kazu0 = 15 Or Kazu0 = 26 Then
				For i = 0 To 19
					SetPtn5Teki1_1_C_V2_Val1_0_0(Kazu0, i)
				Next
				If ch_Teki1_1_C_V2_Val1_0_0_cnt(Kazu0) >= 95 Then
					ch_Teki1_1_C_V2_Val1_0_0_cnt(Kazu0) = 0
				End If
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' Steers one Val1 slot on a cycle counted in drt. Calls 1–11 hold dr at KakuDo0 degrees, calls
	''' 12–74 add KakuDo1 degrees each, and calls 75–400 add KakuDo2 degrees each. With 90, 0.3 and
	''' 0.3, the heading goes from 90° to 108.9° after 63 turning calls, then to 206.7° after 326
	''' more.
	''' </summary>
	Private Sub Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
		ch_Teki1_1_C_V2_Val1_0_0_drt(ie0, ie1) += 1
		If ch_Teki1_1_C_V2_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V2_Val1_0_0_drt(ie0, ie1) <= 11 Then
			ch_Teki1_1_C_V2_Val1_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
		End If
		If ch_Teki1_1_C_V2_Val1_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_V2_Val1_0_0_drt(ie0, ie1) <= 74 Then
			ch_Teki1_1_C_V2_Val1_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
		End If
		If ch_Teki1_1_C_V2_Val1_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_V2_Val1_0_0_drt(ie0, ie1) <= 400 Then
			ch_Teki1_1_C_V2_Val1_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
		End If
		' At drt = 401 none of the branches above changes dr. drt drops to 0, so the next call
		' counts 1 and snaps dr back to KakuDo0, restarting the cycle.
		If ch_Teki1_1_C_V2_Val1_0_0_drt(ie0, ie1) >= 401 Then
			ch_Teki1_1_C_V2_Val1_0_0_drt(ie0, ie1) = 0
		End If
	End Sub

End Class
