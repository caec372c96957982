' Runs per-frame pieces of a game loop on form-level state: drawing item sprites, and placing and
' moving enemy slots held in parallel arrays indexed by slot number. InitTeki1_1 and
' InitTeki1_1_Damy park slots inactive. PutTeki1_1, PutTeki1_1p and PutTeki1_1_Damy only claim an
' inactive slot and set Active to 1. MoveTeki1_1_Damy then moves the anchor and drags slots 22 to
' 24 around it until it leaves the field and is parked again.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	Private Sub DrawItem1_1(ByVal CanvasWork As Bitmap)
		Dim gxA As Graphics
		Dim mA As System.Drawing.Drawing2D.Matrix

		Dim gxB As Graphics
		Dim mB As System.Drawing.Drawing2D.Matrix

		Dim ti1_1 As Integer
		Dim tu1_1 As Integer

		' Items are drawn only while m_Itemu_On is 1 and m_GameTime has reached 201, so nothing
		' appears in the first 200 ticks.
		If m_Itemu_On = 1 Then

			If m_GameTime >= 201 Then

				For ti1_1 = 0 To 64
					For tu1_1 = 0 To 8
						' A slot counts as visible if either of its two active flags is 1; the
						' grid is 65 by 9 slots.
						If ch_Item1_1_Active(ti1_1, tu1_1) = 1 Or ch_Item1_1_Active2(ti1_1, tu1_1) = 1 Then
							' acnt loops through 1 to 10 and resets at 11, so the next call starts
							' again at 1. acn rises by 2 for five calls, then falls by 2 for five,
							' for a net change of 0 each cycle; this method does not read acn.
							ch_Item1_1_acnt(ti1_1, tu1_1) = ch_Item1_1_acnt(ti1_1, tu1_1) + 1
							If ch_Item1_1_acnt(ti1_1, tu1_1) >= 1 And ch_Item1_1_acnt(ti1_1, tu1_1) <= 5 Then ch_Item1_1_acn(ti1_1, tu1_1) += 2
							If ch_Item1_1_acnt(ti1_1, tu1_1) >= 6 And ch_Item1_1_acnt(ti1_1, tu1_1) <= 10 Then ch_Item1_1_acn(ti1_1, tu1_1) -= 2
							If ch_Item1_1_acnt(ti1_1, tu1_1) >= 11 Then ch_Item1_1_acnt(ti1_1, tu1_1) = 0

							' Odd background numbers draw the sprite upright; the zero-degree
							' RotateAt gives an identity matrix.
							If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
								mA = New System.Drawing.Drawing2D.Matrix
								mA.RotateAt(0, New System.Drawing.Point(ch_Item1_1_x(ti1_1, tu1_1), ch_Item1_1_y(ti1_1, tu1_1)))
								gxA = Graphics.FromImage(CanvasWork)
								gxA.Transform = mA
								' Copies the 48x24 top-left region of PicItem0_0 centred on the
								' item's point; for example, an item at (100, 50) fills x 76..123
								' and y 38..61.
								gxA.DrawImage(PicItem0_0.Image, New Rectangle(New Point(ch_Item1_1_x(ti1_1, tu1_1) - 24, ch_Item1_1_y(ti1_1, tu1_1) - 12), New Size(48, 24)), New Rectangle(New Point(0, 0), New Size(48, 24)), GraphicsUnit.Pixel)
								' A new Graphics and Matrix are created and disposed for every
								' item drawn, so nothing holds the bitmap between items.
								gxA.Dispose()
								mA.Dispose()
							End If

							' Even background numbers draw the same sprite turned 90 degrees about
							' its own centre. Any m_Back_No outside 1 to 8 draws no items but
							' still advances the counters.
							If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
								mB = New System.Drawing.Drawing2D.Matrix
								mB.RotateAt(90, New System.Drawing.Point(ch_Item1_1_x(ti1_1, tu1_1), ch_Item1_1_y(ti1_1, tu1_1)))
								gxB = Graphics.FromImage(CanvasWork)
								gxB.Transform = mB
								gxB.DrawImage(PicItem0_0.Image, New Rectangle(New Point(ch_Item1_1_x(ti1_1, tu1_1) - 24, ch_Item1_1_y(ti1_1, tu1_1) - 12), New Size(48, 24)), New Rectangle(New Point(0, 0), New Size(48, 24)), GraphicsUnit.Pixel)
								gxB.Dispose()
								mB.Dispose()
							End If
						End If
					Next tu1_1
				Next ti1_1
			End If
		End If
	End Sub



	Private Sub InitTeki1_1_Damy()
		' Parks the anchor far off-field and inactive, so only PutTeki1_1_Damy can bring it back.
		ch_Teki1_1_Damy_Px = -5000
		ch_Teki1_1_Damy_Py = 5000
		ch_Teki1_1_Damy_Dx = 0
		ch_Teki1_1_Damy_Dy = 0
		ch_Teki1_1_Damy_Active = 0
	End Sub

	Private Sub PutTeki1_1_Damy()
		' The anchor only exists on background 7, and a second call while it is active leaves it
		' where it is.
		If m_Back_No = 7 Then
			If ch_Teki1_1_Damy_Active = 0 Then
				' Starts horizontally centred in the play area, which is offset by WG, and 600
				' above the top edge.
				ch_Teki1_1_Damy_Px = CInt(B270 / 2 + WG)
				ch_Teki1_1_Damy_Py = -600
				ch_Teki1_1_Damy_Dx = 4
				ch_Teki1_1_Damy_Dy = 4
				ch_Teki1_1_Damy_Active = 1
			End If
		End If
	End Sub

	Private Sub MoveTeki1_1_Damy()
		If m_Back_No = 7 Then
			If ch_Teki1_1_Damy_Active = 1 Then
				' Cos(PI/2) is only about 6e-17, so the horizontal term is effectively zero.
				' Sin(PI/2) is 1, so the anchor drifts straight down by Dy each call.
				ch_Teki1_1_Damy_Px += ch_Teki1_1_Damy_Dx * System.Math.Cos(System.Math.PI / 2)
				ch_Teki1_1_Damy_Py += ch_Teki1_1_Damy_Dy * System.Math.Sin(System.Math.PI / 2)
				If ch_Teki1_1_Active(22) = 1 Then
					' Slots 22, 23 and 24 circle the anchor at radius 320, 120 degrees apart,
					' turning 3 degrees per tick. One revolution takes 120 ticks; at m_GameTime 30
					' slot 22 sits 320 directly below the anchor.
					ch_Teki1_1_Px(22) = CInt(ch_Teki1_1_Damy_Px + 320 * System.Math.Cos(3 * m_GameTime * System.Math.PI / 180))
					ch_Teki1_1_Py(22) = CInt(ch_Teki1_1_Damy_Py + 320 * System.Math.Sin(3 * m_GameTime * System.Math.PI / 180))
				End If

				If ch_Teki1_1_Active(23) = 1 Then
					ch_Teki1_1_Px(23) = CInt(ch_Teki1_1_Damy_Px + 320 * System.Math.Cos((120 + 3 * m_GameTime) * System.Math.PI / 180))
					ch_Teki1_1_Py(23) = CInt(ch_Teki1_1_Damy_Py + 320 * System.Math.Sin((120 + 3 * m_GameTime) * System.Math.PI / 180))
				End If

				If ch_Teki1_1_Active(24) = 1 Then
					ch_Teki1_1_Px(24) = CInt(ch_Teki1_1_Damy_Px + 320 * System.Math.Cos((240 + 3 * m_GameTime) * System.Math.PI / 180))
					ch_Teki1_1_Py(24) = CInt(ch_Teki1_1_Damy_Py + 320 * System.Math.Sin((240 + 3 * m_GameTime) * System.Math.PI / 180))
				End If

				' The bottom test ends the run: from y -600 at speed 4, the anchor parks after
				' about (B480 + 1400) / 4 calls. The orbiting slots stop following it but are not
				' deactivated here.
				If ch_Teki1_1_Damy_Px <= WG - 100 Or ch_Teki1_1_Damy_Px >= WG + B270 + 70 Or ch_Teki1_1_Damy_Py <= -800 Or ch_Teki1_1_Damy_Py >= B480 + 800 Then
					ch_Teki1_1_Damy_Px = -5000
					ch_Teki1_1_Damy_Py = 5000
					ch_Teki1_1_Damy_Active = 0
				End If

			End If
		End If
	End Sub


	Private Sub InitTeki1_1()
		Dim ti1_1 As Integer

		For ti1_1 = 0 To 64
			' Resets slots 0 to 64; the parked x has no WG offset and y uses Er6550, unlike the
			' spawn methods.
			ch_Teki1_1_Px(ti1_1) = CInt((B270 - 30) / 2)
			ch_Teki1_1_Py(ti1_1) = Er6550
			ch_Teki1_1_Dx(ti1_1) = 0
			ch_Teki1_1_Dy(ti1_1) = 0
			ch_Teki1_1_BonBon(ti1_1) = 0
			ch_Teki1_1_BonBon_Cnt(ti1_1) = 0
			ch_Teki1_1_Active(ti1_1) = 0

			ch_Teki1_1_Mrt1_1(ti1_1) = 0
			ch_Teki1_1_Mr1_1(ti1_1) = 0
			ch_Teki1_1_Drt1_1(ti1_1) = 0
			ch_Teki1_1_Dr1_1(ti1_1) = 0
			ch_Teki1_1_Drt1_1(ti1_1) = 0
			ch_Teki1_1_Dr1_1(ti1_1) = 0

			ch_Teki1_1_Rt1_1(ti1_1) = 0
			ch_Teki1_1_Rot1_1(ti1_1) = 0
			ch_Teki1_1_Rt1_2(ti1_1) = 0
			ch_Teki1_1_Rot1_2(ti1_1) = 0
			ch_Teki1_1_Rt1_3(ti1_1) = 0
			ch_Teki1_1_Rot1_3(ti1_1) = 0
			ch_Teki1_1_Rt1_4(ti1_1) = 0
			ch_Teki1_1_Rt1_5(ti1_1) = 0
			ch_Teki1_1_Rt1_6(ti1_1) = 0
			ch_Teki1_1_Rt1_7(ti1_1) = 0
			ch_Teki1_1_Rt1_8(ti1_1) = 0
			ch_Teki1_1_Rt1_9(ti1_1) = 0
			ch_Teki1_1_Rt1_10(ti1_1) = 0

			ch_Teki1_1_Sxyt1_1(ti1_1) = 0
			ch_Teki1_1_Sx1_1(ti1_1) = 0
			ch_Teki1_1_Sx1_2(ti1_1) = 0
			ch_Teki1_1_Sy1_1(ti1_1) = 0
			ch_Teki1_1_Sy1_2(ti1_1) = 0

			ch_Teki1_1_BkfCt1_1(ti1_1) = 0
			ch_Teki1_1_BkfCnt1_1(ti1_1) = 0
		Next ti1_1
	End Sub

	Private Sub PutTeki1_1(ByVal ti1_1 As Integer, ByVal ADD_DX As Integer, ByVal ADD_DY As Integer)
		' Spawning into a slot that is already active is silently ignored, so a live enemy is
		' never overwritten.
		If ch_Teki1_1_Active(ti1_1) = 0 Then
			' Rnd.Next(B270 - 30) gives 0 to B270 - 31, so x lands in WG to WG + B270 - 31. The
			' enemy starts 500 above the top edge.
			ch_Teki1_1_Px(ti1_1) = Rnd.Next(B270 - 30) + WG
			ch_Teki1_1_Py(ti1_1) = -500
			ch_Teki1_1_Dx(ti1_1) = ADD_DX
			ch_Teki1_1_Dy(ti1_1) = ADD_DY

			ch_Teki1_1_Mrt1_1(ti1_1) = 0
			ch_Teki1_1_Mr1_1(ti1_1) = 0
			ch_Teki1_1_Drt1_1(ti1_1) = 0
			ch_Teki1_1_Dr1_1(ti1_1) = 0
			ch_Teki1_1_Rt1_1(ti1_1) = 0
			ch_Teki1_1_Rot1_1(ti1_1) = 0
			ch_Teki1_1_Rt1_2(ti1_1) = 0
			ch_Teki1_1_Rot1_2(ti1_1) = 0
			ch_Teki1_1_Rt1_3(ti1_1) = 0
			ch_Teki1_1_Rot1_3(ti1_1) = 0
			ch_Teki1_1_Rt1_4(ti1_1) = 0
			ch_Teki1_1_Rt1_5(ti1_1) = 0
			ch_Teki1_1_Rt1_6(ti1_1) = 0
			ch_Teki1_1_Rt1_7(ti1_1) = 0
			ch_Teki1_1_Rt1_8(ti1_1) = 0
			ch_Teki1_1_Sxyt1_1(ti1_1) = 0
			ch_Teki1_1_Sx1_1(ti1_1) = 0
			ch_Teki1_1_Sx1_2(ti1_1) = 0
			ch_Teki1_1_Sy1_1(ti1_1) = 0
			ch_Teki1_1_Sy1_2(ti1_1) = 0

			ch_Teki1_1_BkfCt1_1(ti1_1) = 0
			ch_Teki1_1_BkfCnt1_1(ti1_1) = 0

			ch_Teki1_1_Acnt1_1(ti1_1) = 0
			ch_Teki1_1_Acn1_1(ti1_1) = 0
			ch_Teki1_1_BonBon(ti1_1) = 0
			ch_Teki1_1_BonBon_Cnt(ti1_1) = 0
			' Active is set last, after every counter for the slot has been cleared.
			ch_Teki1_1_Active(ti1_1) = 1
		End If
	End Sub

	Private Sub PutTeki1_1p(ByVal ti1_1 As Integer, ByVal PUT_PX As Integer, ByVal PUT_PY As Integer, ByVal ADD_DX As Integer, ByVal ADD_DY As Integer)
		If ch_Teki1_1_Active(ti1_1) = 0 Then
			' PUT_PX is relative to the play area; WG is added here, while PUT_PY is used as
			' given.
			ch_Teki1_1_Px(ti1_1) = PUT_PX + WG
			ch_Teki1_1_Py(ti1_1) = PUT_PY
			ch_Teki1_1_Dx(ti1_1) = ADD_DX
			ch_Teki1_1_Dy(ti1_1) = ADD_DY

			ch_Teki1_1_Mrt1_1(ti1_1) = 0
			ch_Teki1_1_Mr1_1(ti1_1) = 0
			ch_Teki1_1_Drt1_1(ti1_1) = 0
			ch_Teki1_1_Dr1_1(ti1_1) = 0
			ch_Teki1_1_Rt1_1(ti1_1) = 0
			ch_Teki1_1_Rot1_1(ti1_1) = 0
			ch_Teki1_1_Rt1_2(ti1_1) = 0
			ch_Teki1_1_Rot1_2(ti1_1) = 0
			ch_Teki1_1_Rt1_3(ti1_1) = 0
			ch_Teki1_1_Rot1_3(ti1_1) = 0
			ch_Teki1_1_Rt1_4(ti1_1) = 0
			ch_Teki1_1_Rt1_5(ti1_1) = 0
			ch_Teki1_1_Rt1_6(ti1_1) = 0
			ch_Teki1_1_Rt1_7(ti1_1) = 0
			ch_Teki1_1_Rt1_8(ti1_1) = 0
			ch_Teki1_1_Sxyt1_1(ti1_1) = 0
			ch_Teki1_1_Sx1_1(ti1_1) = 0
			ch_Teki1_1_Sx1_2(ti1_1) = 0
			ch_Teki1_1_Sy1_1(ti1_1) = 0
			ch_Teki1_1_Sy1_2(ti1_1) = 0

			ch_Teki1_1_BkfCt1_1(ti1_1) = 0
			ch_Teki1_1_BkfCnt1_1(ti1_1) = 0
			' Slots 126 to 165 start their Acn1_1 counter at 4 instead of 0.
			If ti1_1 >= 126 And ti1_1 <= 165 Then
				ch_Teki1_1_Acnt1_1(ti1_1) = 0
				ch_Teki1_1_Acn1_1(ti1_1) = 4
			Else
				ch_Teki1_1_Acnt1_1(ti1_1) = 0
				ch_Teki1_1_Acn1_1(ti1_1) = 0
			End If
			ch_Teki1_1_BonBon(ti1_1) = 0
			ch_Teki1_1_BonBon_Cnt(ti1_1) = 0
			ch_Teki1_1_Active(ti1_1) = 1
		End If
	End Sub

End Class
