' Each call, when m_Back_No is 7, walks fixed slot ranges of the ch_Teki1_1 Px and Py arrays. For
' each slot that passes its group's m_GameTime window and Px/Py bounds, it calls one or more Set
' routines with the slot index. After the Set loops for a pattern, that pattern's Move routine is
' called once with no argument, so it runs on every call even when no slot passed. Every time
' window ends at 5200 inclusive and starts at 200, 400 or 500. Some groups also bound Px, with the
' window chosen by m_Screen_No, WG and B270.
Option Strict Off
Option Explicit On

Imports System
Imports System.Media
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
	Private Sub Put_Ptn_Teki1_1_Tama_St7()
		
		' Everything below, the Move calls included, runs only when m_Back_No is 7; for any other
		' value the method does nothing.
		If (m_Back_No = 7) Then
			
			' i is reused as the slot index by every loop; the single-slot loops such as 26 To 26
			' run exactly once.
			Dim i As Integer
			
			' Slots 8 to 26 need m_GameTime in 500..5200 and Py in 50..B480 - 100. At m_GameTime
			' 450 no slot passes here, while the groups that start at 400 further down already
			' can.
			For i = 8 To 26
				' And does not short-circuit, so ch_Teki1_1_Py(i) is read even when the time test
				' fails; both arrays must reach index 54, the highest slot used below.
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 50) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_C_V1_Val0_0_0(i)
				End If
			Next 
			' Called once after the loop whether or not any slot passed, the same pattern as every
			' Move call below.
			MoveTeki1_1_C_V1_Val0_0_0()
			
			' Slots 14, 15 and 26 get both C_V2 variants; 14 and 15 are left out of the 0..13 and
			' 16..18 groups used later.
			For i = 14 To 15
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 50) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_C_V2_Val0_0_0(i)
				End If
			Next 
			
			For i = 26 To 26
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 50) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_C_V2_Val0_0_0(i)
				End If
			Next 
			MoveTeki1_1_C_V2_Val0_0_0()
			
			For i = 14 To 15
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 50) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_C_V2_Val1_0_0(i)
				End If
			Next 
			
			For i = 26 To 26
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 50) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_C_V2_Val1_0_0(i)
				End If
			Next 
			MoveTeki1_1_C_V2_Val1_0_0()
			
			' Slots 0..13 and 16..18 start at m_GameTime 400 and allow Py up to B480 + 100, while
			' slot 25 stops at B480 - 100; a slot with Py equal to B480 passes here but would fail
			' slot 25's test.
			For i = 0 To 13
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 50) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
					' Left and right routines get the same slot, so each passing slot feeds two
					' patterns.
					SetTeki1_1_C_L_V3_Val0_0_0(i)
					SetTeki1_1_C_R_V3_Val0_0_0(i)
				End If
			Next 
			
			For i = 16 To 18
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 50) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
					SetTeki1_1_C_L_V3_Val0_0_0(i)
					SetTeki1_1_C_R_V3_Val0_0_0(i)
				End If
			Next 
			
			For i = 25 To 25
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 50) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_C_L_V3_Val0_0_0(i)
					SetTeki1_1_C_R_V3_Val0_0_0(i)
				End If
			Next 
			MoveTeki1_1_C_L_V3_Val0_0_0()
			MoveTeki1_1_C_R_V3_Val0_0_0()
			
			' Slots 19..21 feed the V4 pair, 22..25 feed the V5 pair below, and slot 26 alone
			' feeds C_V5.
			For i = 19 To 21
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 50) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_C_L_V4_Val0_0_0(i)
					SetTeki1_1_C_R_V4_Val0_0_0(i)
				End If
			Next 
			MoveTeki1_1_C_L_V4_Val0_0_0()
			MoveTeki1_1_C_R_V4_Val0_0_0()
			
			For i = 26 To 26
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 50) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_C_V5_Val0_0_0(i)
				End If
			Next 
			MoveTeki1_1_C_V5_Val0_0_0()
			
			For i = 22 To 25
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 50) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_C_L_V5_Val0_0_0(i)
					SetTeki1_1_C_R_V5_Val0_0_0(i)
				End If
			Next 
			MoveTeki1_1_C_L_V5_Val0_0_0()
			MoveTeki1_1_C_R_V5_Val0_0_0()
			
			For i = 26 To 26
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 50) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
				End If
			Next 
			
			' Slot 54 is handled apart from the 0..26 range throughout the method, and here it
			' starts early, at m_GameTime 200.
			For i = 54 To 54
				If (m_GameTime >= 200) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 50) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_Arm_L_V5_Val0_0_0(i)
					SetTeki1_1_Arm_R_V5_Val0_0_0(i)
				End If
			Next 
			MoveTeki1_1_Arm_L_V5_Val0_0_0()
			MoveTeki1_1_Arm_R_V5_Val0_0_0()
			
			For i = 25 To 26
				If (m_GameTime >= 200) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 50) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_Arm_L_V7_Val0_0_0(i)
					SetTeki1_1_Arm_R_V7_Val0_0_0(i)
				End If
			Next 
			MoveTeki1_1_Arm_L_V7_Val0_0_0()
			MoveTeki1_1_Arm_R_V7_Val0_0_0()
			
			For i = 8 To 11
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10 + WG) And (ch_Teki1_1_Px(i) <= B270 - 10 + WG) And (ch_Teki1_1_Py(i) >= 120) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
				End If
			Next 
			
			' This check also bounds Px to 10 + WG..B270 - 10 + WG and needs Py of at least 120;
			' one passing check sets all three YW variants for slot 54.
			For i = 54 To 54
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10 + WG) And (ch_Teki1_1_Px(i) <= B270 - 10 + WG) And (ch_Teki1_1_Py(i) >= 120) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
					SetTeki1_1_YW_V2_Val0_0_0(i)
					SetTeki1_1_YW_V2_Val1_0_0(i)
					SetTeki1_1_YW_V2_Val2_0_0(i)
				End If
			Next 
			MoveTeki1_1_YW_V2_Val0_0_0()
			MoveTeki1_1_YW_V2_Val1_0_0()
			MoveTeki1_1_YW_V2_Val2_0_0()
			
			' The Hou groups raise the Py floor from 50 to 100.
			For i = 0 To 7
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 100) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_Hou_C_V1_Val0_0_0(i)
				End If
			Next 
			MoveTeki1_1_Hou_C_V1_Val0_0_0()
			
			' Slots 19..26 and 54 share Hou_L and Hou_R Val0; slots 25 and 26 also get Val1 below.
			For i = 19 To 26
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 100) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_Hou_L_V1_Val0_0_0(i)
					SetTeki1_1_Hou_R_V1_Val0_0_0(i)
				End If
			Next 
			
			For i = 54 To 54
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 100) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_Hou_L_V1_Val0_0_0(i)
					SetTeki1_1_Hou_R_V1_Val0_0_0(i)
				End If
			Next 
			MoveTeki1_1_Hou_L_V1_Val0_0_0()
			MoveTeki1_1_Hou_R_V1_Val0_0_0()
			
			For i = 25 To 26
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 100) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_Hou_L_V1_Val1_0_0(i)
					SetTeki1_1_Hou_R_V1_Val1_0_0(i)
				End If
			Next 
			MoveTeki1_1_Hou_L_V1_Val1_0_0()
			MoveTeki1_1_Hou_R_V1_Val1_0_0()
			
			' V36 covers slots 0..21 and 25..26, skipping 22..24, from m_GameTime 200.
			For i = 0 To 21
				If (m_GameTime >= 200) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 100) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_V36_Val0_0_0(i)
				End If
			Next 
			
			For i = 25 To 26
				If (m_GameTime >= 200) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 100) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_V36_Val0_0_0(i)
				End If
			Next 
			' Only Val0_0_0 is set in this method, yet both Val0_0_0 and Val0_0_1 are moved on
			' each call.
			MoveTeki1_1_V36_Val0_0_0()
			MoveTeki1_1_V36_Val0_0_1()
			
			' m_Screen_No picks the Px window. Mode 0 keeps 10 + WG..B270 - 10 + WG, and mode 1
			' widens it to 10..B270 - 10 + 2*WG. Px = 10 passes mode 1 but fails mode 0 whenever
			' WG is positive.
			If (m_Screen_No = 0) Then
				
				For i = 0 To 26
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10 + WG) And (ch_Teki1_1_Px(i) <= B270 - 10 + WG) And (ch_Teki1_1_Py(i) >= 60) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
						SetTeki1_1_V18_108_En_C_Val0_0_0(i)
					End If
				Next 
			End If
			
			' Any m_Screen_No other than 0 or 1 skips both loops, so no slot is set, but the Move
			' call below still runs.
			If (m_Screen_No = 1) Then
				
				For i = 0 To 26
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10) And (ch_Teki1_1_Px(i) <= B270 - 10 + (WG * 2)) And (ch_Teki1_1_Py(i) >= 60) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
						SetTeki1_1_V18_108_En_C_Val0_0_0(i)
					End If
				Next 
			End If
			MoveTeki1_1_V18_108_En_C_Val0_0_0()
			
			' The L and R En pair uses only the mode 0 Px window whatever m_Screen_No is. Slots
			' 19..24 and 54 need Py of at least 60, slot 25 needs 320 and slot 26 needs 100.
			For i = 19 To 24
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10 + WG) And (ch_Teki1_1_Px(i) <= B270 - 10 + WG) And (ch_Teki1_1_Py(i) >= 60) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_V18_108_En_L_Val0_0_0(i)
					SetTeki1_1_V18_108_En_R_Val0_0_0(i)
				End If
			Next 
			
			For i = 25 To 25
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10 + WG) And (ch_Teki1_1_Px(i) <= B270 - 10 + WG) And (ch_Teki1_1_Py(i) >= 320) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_V18_108_En_L_Val0_0_0(i)
					SetTeki1_1_V18_108_En_R_Val0_0_0(i)
				End If
			Next 
			
			For i = 26 To 26
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10 + WG) And (ch_Teki1_1_Px(i) <= B270 - 10 + WG) And (ch_Teki1_1_Py(i) >= 100) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_V18_108_En_L_Val0_0_0(i)
					SetTeki1_1_V18_108_En_R_Val0_0_0(i)
				End If
			Next 
			
			For i = 54 To 54
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10 + WG) And (ch_Teki1_1_Px(i) <= B270 - 10 + WG) And (ch_Teki1_1_Py(i) >= 60) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_V18_108_En_L_Val0_0_0(i)
					SetTeki1_1_V18_108_En_R_Val0_0_0(i)
				End If
			Next 
			MoveTeki1_1_V18_108_En_L_Val0_0_0()
			MoveTeki1_1_V18_108_En_R_Val0_0_0()
			
			' Setuno pair is only for slot 54, from m_GameTime 200, with no Px bound.
			For i = 54 To 54
				If (m_GameTime >= 200) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 50) And (ch_Teki1_1_Py(i) <= B480 - 100) Then
					SetTeki1_1_Setuno_L_V3_Val0_0_0(i)
					SetTeki1_1_Setuno_R_V3_Val0_0_0(i)
				End If
			Next 
			MoveTeki1_1_Setuno_L_V3_Val0_0_0()
			MoveTeki1_1_Setuno_R_V3_Val0_0_0()
			
			' BW_V2 Val0 for slots 0..13 and 16..18 uses the same mode-dependent Px windows as the
			' En_C block, with Py from 120 to B480 + 100.
			If (m_Screen_No = 0) Then
				
				For i = 0 To 13
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10 + WG) And (ch_Teki1_1_Px(i) <= B270 - 10 + WG) And (ch_Teki1_1_Py(i) >= 120) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val0_0_0(i)
					End If
				Next 
				
				For i = 16 To 18
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10 + WG) And (ch_Teki1_1_Px(i) <= B270 - 10 + WG) And (ch_Teki1_1_Py(i) >= 120) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val0_0_0(i)
					End If
				Next 
			End If
			
			If (m_Screen_No = 1) Then
				
				For i = 0 To 13
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10) And (ch_Teki1_1_Px(i) <= B270 - 10 + (WG * 2)) And (ch_Teki1_1_Py(i) >= 120) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val0_0_0(i)
					End If
				Next 
				
				For i = 16 To 18
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10) And (ch_Teki1_1_Px(i) <= B270 - 10 + (WG * 2)) And (ch_Teki1_1_Py(i) >= 120) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val0_0_0(i)
					End If
				Next 
			End If
			
			For i = 19 To 21
				' Slots 19 to 21 use the same Px range as slots 22 to 24. They fire BW_V2_Val0
				' only inside that range in either screen mode, as slots 22 to 24 do.
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10 + WG) And (ch_Teki1_1_Px(i) <= B270 - 10 + WG) And (ch_Teki1_1_Py(i) >= 120) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
					
					SetTeki1_1_BW_V2_Val0_0_0(i)
					
				End If
			Next 
			
			For i = 22 To 24
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10 + WG) And (ch_Teki1_1_Px(i) <= B270 - 10 + WG) And (ch_Teki1_1_Py(i) >= 120) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
					SetTeki1_1_BW_V2_Val0_0_0(i)
				End If
			Next 
			
			' Runs once, after all four Val0 slot groups have been offered.
			MoveTeki1_1_BW_V2_Val0_0_0()
			
			' Val1 repeats Val0's slot groups, mode windows and Py bounds exactly.
			If (m_Screen_No = 0) Then
				
				For i = 0 To 13
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10 + WG) And (ch_Teki1_1_Px(i) <= B270 - 10 + WG) And (ch_Teki1_1_Py(i) >= 120) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val1_0_0(i)
					End If
				Next 
				
				For i = 16 To 18
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10 + WG) And (ch_Teki1_1_Px(i) <= B270 - 10 + WG) And (ch_Teki1_1_Py(i) >= 120) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val1_0_0(i)
					End If
				Next 
			End If
			
			If (m_Screen_No = 1) Then
				
				For i = 0 To 13
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10) And (ch_Teki1_1_Px(i) <= B270 - 10 + (WG * 2)) And (ch_Teki1_1_Py(i) >= 120) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val1_0_0(i)
					End If
				Next 
				
				For i = 16 To 18
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10) And (ch_Teki1_1_Px(i) <= B270 - 10 + (WG * 2)) And (ch_Teki1_1_Py(i) >= 120) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val1_0_0(i)
					End If
				Next 
			End If
			
			For i = 19 To 21
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10 + WG) And (ch_Teki1_1_Px(i) <= B270 - 10 + WG) And (ch_Teki1_1_Py(i) >= 120) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
					SetTeki1_1_BW_V2_Val1_0_0(i)
				End If
			Next 
			
			For i = 22 To 24
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10 + WG) And (ch_Teki1_1_Px(i) <= B270 - 10 + WG) And (ch_Teki1_1_Py(i) >= 120) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
					SetTeki1_1_BW_V2_Val1_0_0(i)
				End If
			Next 
			MoveTeki1_1_BW_V2_Val1_0_0()
			
			' Val2 narrows to slots 8..13 (plus 19..24 below) and raises the Py floor to 150. A
			' slot at Py 130 inside the Px window can get Val0 and Val1 but not Val2.
			If (m_Screen_No = 0) Then
				
				For i = 8 To 13
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10 + WG) And (ch_Teki1_1_Px(i) <= B270 - 10 + WG) And (ch_Teki1_1_Py(i) >= 150) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val2_0_0(i)
					End If
				Next 
				
			End If
			
			If (m_Screen_No = 1) Then
				
				For i = 8 To 13
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10) And (ch_Teki1_1_Px(i) <= B270 - 10 + (WG * 2)) And (ch_Teki1_1_Py(i) >= 150) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val2_0_0(i)
					End If
				Next 
				
			End If
			
			' As in the Val0 and Val1 blocks, slots 19..24 use only the mode 0 Px window, here
			' with the higher Py floor of 150.
			For i = 19 To 21
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10 + WG) And (ch_Teki1_1_Px(i) <= B270 - 10 + WG) And (ch_Teki1_1_Py(i) >= 150) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
					SetTeki1_1_BW_V2_Val2_0_0(i)
				End If
			Next 
			
			For i = 22 To 24
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(i) >= 10 + WG) And (ch_Teki1_1_Px(i) <= B270 - 10 + WG) And (ch_Teki1_1_Py(i) >= 150) And (ch_Teki1_1_Py(i) <= B480 + 100) Then
					SetTeki1_1_BW_V2_Val2_0_0(i)
				End If
			Next 
			' This is the last Move in the m_Back_No = 7 branch, after every Val2 slot group.
			MoveTeki1_1_BW_V2_Val2_0_0()
			
		End If
		
	End Sub
End Class
