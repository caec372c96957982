Option Strict Off
Option Explicit On

Imports System
Imports System.Media
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
	Private Sub Put_Ptn_Teki1_1_Tama_St7()
		
		' On any stage other than seven this routine does nothing, including the Move calls.
		If (m_Back_No = 7) Then
			
			Dim i_Buki0 As Integer
			
			' i_Buki0 only holds a loop's first slot; the last slot is the literal in the For
			' line. Single-slot loops such as 26 To 26 run once.
			i_Buki0 = 8
			Dim Num200 As Integer
			For Num200 = i_Buki0 To 26
				' VB's And does not short-circuit. Every array read in this test runs even when
				' the clock is outside the window. So every slot index used in this routine, up to
				' 54, must be inside both ch_Teki1_1_Px and ch_Teki1_1_Py on every stage-seven
				' frame.
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num200) >= 50) And (ch_Teki1_1_Py(Num200) <= B480 - 100) Then
					SetTeki1_1_C_V1_Val0_0_0(Num200)
				End If
			Next 
			' Each Move call sits outside its loops and outside the window test. Shots already
			' fired keep moving after the clock passes 5200 or the enemy leaves the area; the
			' tests only gate new shots. As everywhere in this routine, Set blocks for a pattern
			' go above that pattern's single Move.
			MoveTeki1_1_C_V1_Val0_0_0()
			
			i_Buki0 = 14
			Dim Num201 As Integer
			For Num201 = i_Buki0 To 15
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num201) >= 50) And (ch_Teki1_1_Py(Num201) <= B480 - 100) Then
					SetTeki1_1_C_V2_Val0_0_0(Num201)
				End If
			Next 
			
			i_Buki0 = 26
			Dim Num202 As Integer
			For Num202 = i_Buki0 To 26
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num202) >= 50) And (ch_Teki1_1_Py(Num202) <= B480 - 100) Then
					SetTeki1_1_C_V2_Val0_0_0(Num202)
				End If
			Next 
			' V2_Val0 is fired by slots 14 and 15 and by slot 26 in two separate loops, then moved
			' once here.
			MoveTeki1_1_C_V2_Val0_0_0()
			
			i_Buki0 = 14
			Dim Num203 As Integer
			For Num203 = i_Buki0 To 15
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num203) >= 50) And (ch_Teki1_1_Py(Num203) <= B480 - 100) Then
					SetTeki1_1_C_V2_Val1_0_0(Num203)
				End If
			Next 
			
			i_Buki0 = 26
			Dim Num204 As Integer
			For Num204 = i_Buki0 To 26
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num204) >= 50) And (ch_Teki1_1_Py(Num204) <= B480 - 100) Then
					SetTeki1_1_C_V2_Val1_0_0(Num204)
				End If
			Next 
			MoveTeki1_1_C_V2_Val1_0_0()
			
			i_Buki0 = 0
			Dim Num205 As Integer
			For Num205 = i_Buki0 To 13
				' Slots 0 to 13 and 16 to 18 keep firing V3 down to Py = B480 + 100. Slot 25 below
				' stops at B480 - 100, 200 earlier.
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num205) >= 50) And (ch_Teki1_1_Py(Num205) <= B480 + 100) Then
					' The L and R calls share one test so the pair always fires together. The same
					' holds for every L/R pair here.
					SetTeki1_1_C_L_V3_Val0_0_0(Num205)
					SetTeki1_1_C_R_V3_Val0_0_0(Num205)
				End If
			Next 
			
			i_Buki0 = 16
			Dim Num206 As Integer
			For Num206 = i_Buki0 To 18
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num206) >= 50) And (ch_Teki1_1_Py(Num206) <= B480 + 100) Then
					SetTeki1_1_C_L_V3_Val0_0_0(Num206)
					SetTeki1_1_C_R_V3_Val0_0_0(Num206)
				End If
			Next 
			
			i_Buki0 = 25
			Dim Num207 As Integer
			For Num207 = i_Buki0 To 25
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num207) >= 50) And (ch_Teki1_1_Py(Num207) <= B480 - 100) Then
					SetTeki1_1_C_L_V3_Val0_0_0(Num207)
					SetTeki1_1_C_R_V3_Val0_0_0(Num207)
				End If
			Next 
			MoveTeki1_1_C_L_V3_Val0_0_0()
			MoveTeki1_1_C_R_V3_Val0_0_0()
			
			i_Buki0 = 19
			Dim Num208 As Integer
			For Num208 = i_Buki0 To 21
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num208) >= 50) And (ch_Teki1_1_Py(Num208) <= B480 - 100) Then
					SetTeki1_1_C_L_V4_Val0_0_0(Num208)
					SetTeki1_1_C_R_V4_Val0_0_0(Num208)
				End If
			Next 
			MoveTeki1_1_C_L_V4_Val0_0_0()
			MoveTeki1_1_C_R_V4_Val0_0_0()
			
			i_Buki0 = 26
			Dim Num209 As Integer
			For Num209 = i_Buki0 To 26
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num209) >= 50) And (ch_Teki1_1_Py(Num209) <= B480 - 100) Then
					SetTeki1_1_C_V5_Val0_0_0(Num209)
				End If
			Next 
			MoveTeki1_1_C_V5_Val0_0_0()
			
			i_Buki0 = 22
			Dim Num210 As Integer
			For Num210 = i_Buki0 To 25
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num210) >= 50) And (ch_Teki1_1_Py(Num210) <= B480 - 100) Then
					SetTeki1_1_C_L_V5_Val0_0_0(Num210)
					SetTeki1_1_C_R_V5_Val0_0_0(Num210)
				End If
			Next 
			MoveTeki1_1_C_L_V5_Val0_0_0()
			MoveTeki1_1_C_R_V5_Val0_0_0()
			
			i_Buki0 = 26
			Dim Num211 As Integer
			For Num211 = i_Buki0 To 26
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num211) >= 50) And (ch_Teki1_1_Py(Num211) <= B480 - 100) Then
				End If
			Next 
			
			' Slot 54 is outside the 0 to 26 range the other loops walk, so it gets its own
			' single-slot loops.
			i_Buki0 = 54
			Dim Num212 As Integer
			For Num212 = i_Buki0 To 54
				' The arm patterns open at clock 200, earlier than the 400 and 500 starts
				' elsewhere. Every window closes at 5200 inclusive.
				If (m_GameTime >= 200) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num212) >= 50) And (ch_Teki1_1_Py(Num212) <= B480 - 100) Then
					SetTeki1_1_Arm_L_V5_Val0_0_0(Num212)
					SetTeki1_1_Arm_R_V5_Val0_0_0(Num212)
				End If
			Next 
			MoveTeki1_1_Arm_L_V5_Val0_0_0()
			MoveTeki1_1_Arm_R_V5_Val0_0_0()
			
			i_Buki0 = 25
			Dim Num213 As Integer
			For Num213 = i_Buki0 To 26
				If (m_GameTime >= 200) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num213) >= 50) And (ch_Teki1_1_Py(Num213) <= B480 - 100) Then
					SetTeki1_1_Arm_L_V7_Val0_0_0(Num213)
					SetTeki1_1_Arm_R_V7_Val0_0_0(Num213)
				End If
			Next 
			MoveTeki1_1_Arm_L_V7_Val0_0_0()
			MoveTeki1_1_Arm_R_V7_Val0_0_0()
			
			i_Buki0 = 8
			Dim Num214 As Integer
			For Num214 = i_Buki0 To 11
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num214) >= 10 + WG) And (ch_Teki1_1_Px(Num214) <= B270 - 10 + WG) And (ch_Teki1_1_Py(Num214) >= 120) And (ch_Teki1_1_Py(Num214) <= B480 + 100) Then
				End If
			Next 
			
			i_Buki0 = 54
			Dim Num215 As Integer
			For Num215 = i_Buki0 To 54
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num215) >= 10 + WG) And (ch_Teki1_1_Px(Num215) <= B270 - 10 + WG) And (ch_Teki1_1_Py(Num215) >= 120) And (ch_Teki1_1_Py(Num215) <= B480 + 100) Then
					SetTeki1_1_YW_V2_Val0_0_0(Num215)
					SetTeki1_1_YW_V2_Val1_0_0(Num215)
					SetTeki1_1_YW_V2_Val2_0_0(Num215)
				End If
			Next 
			MoveTeki1_1_YW_V2_Val0_0_0()
			MoveTeki1_1_YW_V2_Val1_0_0()
			MoveTeki1_1_YW_V2_Val2_0_0()
			
			i_Buki0 = 0
			Dim Num216 As Integer
			For Num216 = i_Buki0 To 7
				' Hou and V36 patterns require Py of at least 100, not 50.
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num216) >= 100) And (ch_Teki1_1_Py(Num216) <= B480 - 100) Then
					SetTeki1_1_Hou_C_V1_Val0_0_0(Num216)
				End If
			Next 
			MoveTeki1_1_Hou_C_V1_Val0_0_0()
			
			i_Buki0 = 19
			Dim Num217 As Integer
			For Num217 = i_Buki0 To 26
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num217) >= 100) And (ch_Teki1_1_Py(Num217) <= B480 - 100) Then
					' Hou_L/R_V1_Val0 is fired by slots 19 to 26 here and by slot 54 below, then
					' moved once after both loops.
					SetTeki1_1_Hou_L_V1_Val0_0_0(Num217)
					SetTeki1_1_Hou_R_V1_Val0_0_0(Num217)
				End If
			Next 
			
			i_Buki0 = 54
			Dim Num218 As Integer
			For Num218 = i_Buki0 To 54
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num218) >= 100) And (ch_Teki1_1_Py(Num218) <= B480 - 100) Then
					SetTeki1_1_Hou_L_V1_Val0_0_0(Num218)
					SetTeki1_1_Hou_R_V1_Val0_0_0(Num218)
				End If
			Next 
			MoveTeki1_1_Hou_L_V1_Val0_0_0()
			MoveTeki1_1_Hou_R_V1_Val0_0_0()
			
			i_Buki0 = 25
			Dim Num219 As Integer
			For Num219 = i_Buki0 To 26
				If (m_GameTime >= 400) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num219) >= 100) And (ch_Teki1_1_Py(Num219) <= B480 - 100) Then
					SetTeki1_1_Hou_L_V1_Val1_0_0(Num219)
					SetTeki1_1_Hou_R_V1_Val1_0_0(Num219)
				End If
			Next 
			MoveTeki1_1_Hou_L_V1_Val1_0_0()
			MoveTeki1_1_Hou_R_V1_Val1_0_0()
			
			i_Buki0 = 0
			Dim Num220 As Integer
			For Num220 = i_Buki0 To 21
				If (m_GameTime >= 200) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num220) >= 100) And (ch_Teki1_1_Py(Num220) <= B480 - 100) Then
					' V36 is fired by slots 0 to 21 and 25 to 26; slots 22 to 24 fire nothing from
					' this pattern.
					SetTeki1_1_V36_Val0_0_0(Num220)
				End If
			Next 
			
			i_Buki0 = 25
			Dim Num221 As Integer
			For Num221 = i_Buki0 To 26
				If (m_GameTime >= 200) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num221) >= 100) And (ch_Teki1_1_Py(Num221) <= B480 - 100) Then
					SetTeki1_1_V36_Val0_0_0(Num221)
				End If
			Next 
			MoveTeki1_1_V36_Val0_0_0()
			MoveTeki1_1_V36_Val0_0_1()
			
			' If m_Screen_No is neither 0 nor 1, neither mode block fires this pattern. The Move
			' call after the mode blocks still runs.
			If (m_Screen_No = 0) Then
				
				i_Buki0 = 0
				Dim Num222 As Integer
				For Num222 = i_Buki0 To 26
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num222) >= 10 + WG) And (ch_Teki1_1_Px(Num222) <= B270 - 10 + WG) And (ch_Teki1_1_Py(Num222) >= 60) And (ch_Teki1_1_Py(Num222) <= B480 - 100) Then
						SetTeki1_1_V18_108_En_C_Val0_0_0(Num222)
					End If
				Next 
			End If
			
			If (m_Screen_No = 1) Then
				
				i_Buki0 = 0
				Dim Num223 As Integer
				For Num223 = i_Buki0 To 26
					' Screen mode 1 lowers the left limit from 10 + WG to 10 and raises the right
					' limit from B270 - 10 + WG to B270 - 10 + 2 * WG. With WG = 0, both modes
					' give the same range, 10 to B270 - 10.
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num223) >= 10) And (ch_Teki1_1_Px(Num223) <= B270 - 10 + (WG * 2)) And (ch_Teki1_1_Py(Num223) >= 60) And (ch_Teki1_1_Py(Num223) <= B480 - 100) Then
						SetTeki1_1_V18_108_En_C_Val0_0_0(Num223)
					End If
				Next 
			End If
			MoveTeki1_1_V18_108_En_C_Val0_0_0()
			
			i_Buki0 = 19
			Dim Num224 As Integer
			For Num224 = i_Buki0 To 24
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num224) >= 10 + WG) And (ch_Teki1_1_Px(Num224) <= B270 - 10 + WG) And (ch_Teki1_1_Py(Num224) >= 60) And (ch_Teki1_1_Py(Num224) <= B480 - 100) Then
					SetTeki1_1_V18_108_En_L_Val0_0_0(Num224)
					SetTeki1_1_V18_108_En_R_Val0_0_0(Num224)
				End If
			Next 
			
			i_Buki0 = 25
			Dim Num225 As Integer
			For Num225 = i_Buki0 To 25
				' Slot 25 fires En_L/R only from Py 320 on; slot 26 needs 100 and the others 60.
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num225) >= 10 + WG) And (ch_Teki1_1_Px(Num225) <= B270 - 10 + WG) And (ch_Teki1_1_Py(Num225) >= 320) And (ch_Teki1_1_Py(Num225) <= B480 - 100) Then
					SetTeki1_1_V18_108_En_L_Val0_0_0(Num225)
					SetTeki1_1_V18_108_En_R_Val0_0_0(Num225)
				End If
			Next 
			
			i_Buki0 = 26
			Dim Num226 As Integer
			For Num226 = i_Buki0 To 26
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num226) >= 10 + WG) And (ch_Teki1_1_Px(Num226) <= B270 - 10 + WG) And (ch_Teki1_1_Py(Num226) >= 100) And (ch_Teki1_1_Py(Num226) <= B480 - 100) Then
					SetTeki1_1_V18_108_En_L_Val0_0_0(Num226)
					SetTeki1_1_V18_108_En_R_Val0_0_0(Num226)
				End If
			Next 
			
			i_Buki0 = 54
			Dim Num227 As Integer
			For Num227 = i_Buki0 To 54
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num227) >= 10 + WG) And (ch_Teki1_1_Px(Num227) <= B270 - 10 + WG) And (ch_Teki1_1_Py(Num227) >= 60) And (ch_Teki1_1_Py(Num227) <= B480 - 100) Then
					SetTeki1_1_V18_108_En_L_Val0_0_0(Num227)
					SetTeki1_1_V18_108_En_R_Val0_0_0(Num227)
				End If
			Next 
			MoveTeki1_1_V18_108_En_L_Val0_0_0()
			MoveTeki1_1_V18_108_En_R_Val0_0_0()
			
			i_Buki0 = 54
			Dim Num228 As Integer
			For Num228 = i_Buki0 To 54
				If (m_GameTime >= 200) And (m_GameTime <= 5200) And (ch_Teki1_1_Py(Num228) >= 50) And (ch_Teki1_1_Py(Num228) <= B480 - 100) Then
					SetTeki1_1_Setuno_L_V3_Val0_0_0(Num228)
					SetTeki1_1_Setuno_R_V3_Val0_0_0(Num228)
				End If
			Next 
			MoveTeki1_1_Setuno_L_V3_Val0_0_0()
			MoveTeki1_1_Setuno_R_V3_Val0_0_0()
			
			If (m_Screen_No = 0) Then
				
				i_Buki0 = 0
				Dim Num229 As Integer
				For Num229 = i_Buki0 To 13
					' BW patterns use a Py range of 120 to B480 + 100, unlike the B480 - 100 limit
					' of the front-facing patterns.
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num229) >= 10 + WG) And (ch_Teki1_1_Px(Num229) <= B270 - 10 + WG) And (ch_Teki1_1_Py(Num229) >= 120) And (ch_Teki1_1_Py(Num229) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val0_0_0(Num229)
					End If
				Next 
				
				i_Buki0 = 16
				Dim Num230 As Integer
				For Num230 = i_Buki0 To 18
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num230) >= 10 + WG) And (ch_Teki1_1_Px(Num230) <= B270 - 10 + WG) And (ch_Teki1_1_Py(Num230) >= 120) And (ch_Teki1_1_Py(Num230) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val0_0_0(Num230)
					End If
				Next 
			End If
			
			If (m_Screen_No = 1) Then
				
				i_Buki0 = 0
				Dim Num231 As Integer
				For Num231 = i_Buki0 To 13
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num231) >= 10) And (ch_Teki1_1_Px(Num231) <= B270 - 10 + (WG * 2)) And (ch_Teki1_1_Py(Num231) >= 120) And (ch_Teki1_1_Py(Num231) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val0_0_0(Num231)
					End If
				Next 
				
				i_Buki0 = 16
				Dim Num232 As Integer
				For Num232 = i_Buki0 To 18
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num232) >= 10) And (ch_Teki1_1_Px(Num232) <= B270 - 10 + (WG * 2)) And (ch_Teki1_1_Py(Num232) >= 120) And (ch_Teki1_1_Py(Num232) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val0_0_0(Num232)
					End If
				Next 
			End If
			
			i_Buki0 = 19
			Dim Num233 As Integer
			For Num233 = i_Buki0 To 21
				' Slots 19 to 21 use the same Px range as slots 22 to 24. They fire BW_V2_Val0
				' only inside that range in either screen mode, as slots 22 to 24 do.
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num233) >= 10 + WG) And (ch_Teki1_1_Px(Num233) <= B270 - 10 + WG) And (ch_Teki1_1_Py(Num233) >= 120) And (ch_Teki1_1_Py(Num233) <= B480 + 100) Then
					
					SetTeki1_1_BW_V2_Val0_0_0(Num233)
					
				End If
			Next 
			
			i_Buki0 = 22
			Dim Num234 As Integer
			For Num234 = i_Buki0 To 24
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num234) >= 10 + WG) And (ch_Teki1_1_Px(Num234) <= B270 - 10 + WG) And (ch_Teki1_1_Py(Num234) >= 120) And (ch_Teki1_1_Py(Num234) <= B480 + 100) Then
					SetTeki1_1_BW_V2_Val0_0_0(Num234)
				End If
			Next 
			
			MoveTeki1_1_BW_V2_Val0_0_0()
			
			If (m_Screen_No = 0) Then
				
				i_Buki0 = 0
				Dim Num235 As Integer
				For Num235 = i_Buki0 To 13
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num235) >= 10 + WG) And (ch_Teki1_1_Px(Num235) <= B270 - 10 + WG) And (ch_Teki1_1_Py(Num235) >= 120) And (ch_Teki1_1_Py(Num235) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val1_0_0(Num235)
					End If
				Next 
				
				i_Buki0 = 16
				Dim Num236 As Integer
				For Num236 = i_Buki0 To 18
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num236) >= 10 + WG) And (ch_Teki1_1_Px(Num236) <= B270 - 10 + WG) And (ch_Teki1_1_Py(Num236) >= 120) And (ch_Teki1_1_Py(Num236) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val1_0_0(Num236)
					End If
				Next 
			End If
			
			If (m_Screen_No = 1) Then
				
				i_Buki0 = 0
				Dim Num237 As Integer
				For Num237 = i_Buki0 To 13
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num237) >= 10) And (ch_Teki1_1_Px(Num237) <= B270 - 10 + (WG * 2)) And (ch_Teki1_1_Py(Num237) >= 120) And (ch_Teki1_1_Py(Num237) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val1_0_0(Num237)
					End If
				Next 
				
				i_Buki0 = 16
				Dim Num238 As Integer
				For Num238 = i_Buki0 To 18
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num238) >= 10) And (ch_Teki1_1_Px(Num238) <= B270 - 10 + (WG * 2)) And (ch_Teki1_1_Py(Num238) >= 120) And (ch_Teki1_1_Py(Num238) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val1_0_0(Num238)
					End If
				Next 
			End If
			
			i_Buki0 = 19
			Dim Num239 As Integer
			For Num239 = i_Buki0 To 21
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num239) >= 10 + WG) And (ch_Teki1_1_Px(Num239) <= B270 - 10 + WG) And (ch_Teki1_1_Py(Num239) >= 120) And (ch_Teki1_1_Py(Num239) <= B480 + 100) Then
					SetTeki1_1_BW_V2_Val1_0_0(Num239)
				End If
			Next 
			
			i_Buki0 = 22
			Dim Num240 As Integer
			For Num240 = i_Buki0 To 24
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num240) >= 10 + WG) And (ch_Teki1_1_Px(Num240) <= B270 - 10 + WG) And (ch_Teki1_1_Py(Num240) >= 120) And (ch_Teki1_1_Py(Num240) <= B480 + 100) Then
					SetTeki1_1_BW_V2_Val1_0_0(Num240)
				End If
			Next 
			MoveTeki1_1_BW_V2_Val1_0_0()
			
			If (m_Screen_No = 0) Then
				
				i_Buki0 = 8
				Dim Num241 As Integer
				For Num241 = i_Buki0 To 13
					' BW_V2_Val2 starts at Py 150. It skips slots 0 to 7 and 16 to 18, which do
					' fire Val0 and Val1.
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num241) >= 10 + WG) And (ch_Teki1_1_Px(Num241) <= B270 - 10 + WG) And (ch_Teki1_1_Py(Num241) >= 150) And (ch_Teki1_1_Py(Num241) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val2_0_0(Num241)
					End If
				Next 
				
			End If
			
			If (m_Screen_No = 1) Then
				
				i_Buki0 = 8
				Dim Num242 As Integer
				For Num242 = i_Buki0 To 13
					If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num242) >= 10) And (ch_Teki1_1_Px(Num242) <= B270 - 10 + (WG * 2)) And (ch_Teki1_1_Py(Num242) >= 150) And (ch_Teki1_1_Py(Num242) <= B480 + 100) Then
						SetTeki1_1_BW_V2_Val2_0_0(Num242)
					End If
				Next 
				
			End If
			
			i_Buki0 = 19
			Dim Num243 As Integer
			For Num243 = i_Buki0 To 21
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num243) >= 10 + WG) And (ch_Teki1_1_Px(Num243) <= B270 - 10 + WG) And (ch_Teki1_1_Py(Num243) >= 150) And (ch_Teki1_1_Py(Num243) <= B480 + 100) Then
					SetTeki1_1_BW_V2_Val2_0_0(Num243)
				End If
			Next 
			
			i_Buki0 = 22
			Dim Num244 As Integer
			For Num244 = i_Buki0 To 24
				If (m_GameTime >= 500) And (m_GameTime <= 5200) And (ch_Teki1_1_Px(Num244) >= 10 + WG) And (ch_Teki1_1_Px(Num244) <= B270 - 10 + WG) And (ch_Teki1_1_Py(Num244) >= 150) And (ch_Teki1_1_Py(Num244) <= B480 + 100) Then
					SetTeki1_1_BW_V2_Val2_0_0(Num244)
				End If
			Next 
			MoveTeki1_1_BW_V2_Val2_0_0()
			
		End If
		
	End Sub
End Class
