' Emits mirrored pairs of moving points from anchor positions ch_Teki1_1_Px/Py, steers them along
' curved paths, retires them once they leave a bounded area, and sets ch_Jiki1_1_BonBon when one
' enters a box near ch_Jiki1_1_Px/Py. Every state array is indexed by (source, slot). The source
' index picks an anchor and a shape group. The 40 slots split into a left half 0–19 and a right
' half 20–39, so slot i and slot i + 20 form one pair. SetTeki1_1_BW_V2_Val0_0_0 is the per-source
' emitter: it advances a counter and, through SetPtn5/SetPtn4, calls PutTeki1_1_BW_V2_Val0_0_0 to
' place a pair on fixed counter values. MoveTeki1_1_BW_V2_Val0_0_0 advances every active slot on
' each call and uses Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0 to turn its heading; which sources emit,
' where they start and how they turn all depend on m_Back_No being 6 or 7.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Media

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Places one slot at its start point and arms it, but only if the slot is inactive, so a slot
	''' still in flight is never restarted. The start point is the anchor plus an offset chosen by
	''' m_Back_No and the source group. Left slots (0–19) and right slots (20–39) get mirrored x
	''' offsets. A source index outside every listed group keeps its old x and y but is still armed.
	''' </summary>
	Private Sub PutTeki1_1_BW_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_BW_V2_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 6 Then
                If Kazu0 = 23 Or Kazu0 = 26 Or Kazu0 = 29 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then '噴射部　エンジン　左                                                                頂点配置
                        ' With anchor Px = 100, Py = 200, the left slot starts at (47, 144) and
                        ' the right at (198, 144), each 68 either side of Px + 15.
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 68 : ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 84 + 28 '顔・鼻 ＝ヤマト
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then '噴射部　エンジン　右                                                                頂点配置
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 68 : ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 84 + 28 '顔・鼻 ＝ヤマト
                    End If
                End If
                If Kazu0 >= 30 And Kazu0 <= 33 Then '破片　右手、左足、左翼、前翼４
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Offsets reduce to Px − 10 − 0.5·Rt1_2 − 2.6·Rt1_3 on the left and Px +
                        ' 40 plus the same terms on the right, both at Py − 246, so the pair
                        ' spreads wider as Rt1_2 and Rt1_3 grow.
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 - 70 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0) - 2.6 * ch_Teki1_1_Rt1_3(Kazu0) + 115  '左翼　  左 
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 125 + 43 - 164 '左翼　  左 
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 70 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 2.6 * ch_Teki1_1_Rt1_3(Kazu0) + 25   '左翼　  右 
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 125 + 43 - 164 '左翼　  左 
                    End If
                End If
                If Kazu0 = 34 Then '破片　左手
                    If Kazu1 >= 0 And Kazu1 <= 19 Then '窓　右基本下部
                        ' Left x is Px − 26 − 1.5·Rt1_2, right x is Px + 56 + 1.5·Rt1_2, and both
                        ' sit at Py − 284.
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - 1.5 * ch_Teki1_1_Rt1_2(Kazu0) + 100 + 59 '：窓　右基本下部'：窓　左基本下部
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 100 + 19 - 151 '：窓　右基本下部'：窓　左基本下部
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then '窓　左基本下部
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + 1.5 * ch_Teki1_1_Rt1_2(Kazu0) + 100 - 59 '：窓　右基本下部'：窓　左基本下部
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 100 + 19 - 151 '：窓　右基本下部'：窓　左基本下部
                    End If
                End If
                If Kazu0 = 35 Or Kazu0 = 36 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then '噴射部　エンジン　左                                                                頂点配置
                        ' Left starts at Px − 68, right at Px + 98, both at Py − 65.
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 83 : ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 84 + 19 '顔・鼻 ＝ヤマト
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then '噴射部　エンジン　右                                                                頂点配置
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 83 : ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 84 + 19 '顔・鼻 ＝ヤマト
                    End If
                End If
                If Kazu0 = 37 Then '音波発射用レーダー
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Left starts at Px − 85, right at Px + 115, both at Py − 134.
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 100 : ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 134 'レーダー　左
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 100 : ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 134 'レーダー　右
                    End If
                End If
            End If
            If m_Back_No = 7 Then
                If Kazu0 >= 0 And Kazu0 <= 7 Then '効果範囲パーティクル　前
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The two halves sit at opposite ends of a diameter of a radius-30 circle
                        ' centred at (Px + 15, Py + 15), turned 1.5° per unit of Rt1_10. With
                        ' Rt1_10 = 60, the angle is 270° here and 90° below, so left starts at (Px
                        ' + 15, Py − 15) and right at (Px + 15, Py + 45).
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 30 * Math.Cos((180 + (ch_Teki1_1_Rt1_10(Kazu0) * 1.5)) * Math.PI / 180)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 44 + 59 + 30 * Math.Sin((180 + (ch_Teki1_1_Rt1_10(Kazu0) * 1.5)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 30 * Math.Cos((ch_Teki1_1_Rt1_10(Kazu0) * 1.5) * Math.PI / 180)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 44 + 59 + 30 * Math.Sin((ch_Teki1_1_Rt1_10(Kazu0) * 1.5) * Math.PI / 180)
                    End If
                End If
                If (Kazu0 >= 8 And Kazu0 <= 11) Or Kazu0 = 12 Or Kazu0 = 13 Then '効果範囲パーティクル　小世界選択
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Left starts at Px − 41, right at Px + 71, both at Py − 53.
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 56  '円形外周（四角形地図）　上２つ１山　下２つ１山　上下平坦　左右垂直
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 26
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 56
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 79 + 26
                    End If
                End If
                If Kazu0 >= 16 And Kazu0 <= 18 Then '効果範囲パーティクル　右縦長
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Left starts at Px − 34, right at Px + 64, both at Py − 58.
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 49
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 84 + 26
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 49
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 84 + 26
                    End If
                End If
                If Kazu0 >= 19 And Kazu0 <= 21 Then '効果範囲パーティクル　左横長
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Left x is Px − 42 − 1.7·Rt1_2 and right x is Px + 72 + 1.7·Rt1_2; both
                        ' use y = Py + 6 − 10·Rt1_4.
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 - 109 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 109 + 52
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 10
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 94 + 109 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 109 - 52
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) + 10
                    End If
                End If
                If Kazu0 >= 22 And Kazu0 <= 24 Then '効果範囲パーティクル　左三角
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Left x is Px − 62 − 1.7·Rt1_2 − 1.9·Rt1_3 and right x is Px + 92 plus
                        ' the same terms; both use y = Py − 174 − 10·Rt1_4.
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 120 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) - 1.9 * ch_Teki1_1_Rt1_3(Kazu0) + 75 + 43
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180 + 10
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 120 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 1.9 * ch_Teki1_1_Rt1_3(Kazu0) + 75 - 43
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 52 - 52 + 100 - 10 * ch_Teki1_1_Rt1_4(Kazu0) - 180 + 10
                    End If
                End If
            End If
            ' Speed is 14 on both axes. MoveTeki multiplies these by the cosine and sine of the
            ' heading, so each step is 14 units long.
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_BW_V2_Val0_0_0_dx(Kazu0, Kazu1) = 14  '進行方向速度     14
                ch_Teki1_1_BW_V2_Val0_0_0_dy(Kazu0, Kazu1) = 14  '進行方向速度     14
            End If
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ' The initial heading is 3π/2 (270°): cosine 0, sine −1, so it points toward
                ' smaller y. For steered groups, Move_Ptn_No1 replaces it on the first move,
                ' before any position change.
                ch_Teki1_1_BW_V2_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469
            End If
            ' Clearing the turn counter makes the next Move_Ptn_No1 call start its schedule at
            ' tick 1. The active flag is set last, so MoveTeki only sees the slot once every field
            ' is filled.
            ch_Teki1_1_BW_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
	''' <summary>
	''' Emits pair i (slots i and i + 20) when the source's counter equals 5·i, so pairs come out
	''' five counts apart. PutTeki skips a slot that is still active.
	''' </summary>
	Private Sub SetPtn5Teki1_1_BW_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
			If ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) = (5 * i) Then
				PutTeki1_1_BW_V2_Val0_0_0(Kazu0, i)
				PutTeki1_1_BW_V2_Val0_0_0(Kazu0, i + 20)
			End If
	End Sub
	''' <summary>
	''' Works like SetPtn5, but with four counts between pairs.
	''' </summary>
	Private Sub SetPtn4Teki1_1_BW_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
			If ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) = (4 * i) Then
				PutTeki1_1_BW_V2_Val0_0_0(Kazu0, i)
				PutTeki1_1_BW_V2_Val0_0_0(Kazu0, i + 20)
			End If
	End Sub
	''' <summary>
	''' Advances the source's counter, then lets each of the 20 pairs check whether this is its
	''' count. The increment comes before the checks and the counter wraps from 76 to 0, so after
	''' the first wrap the checked values run 1 to 76. With spacing 5 this emits pairs 1–15 (at
	''' counts 5 to 75); with spacing 4 it emits pairs 1–19 (at counts 4 to 76).
	''' </summary>
	Private Sub SetTeki1_1_BW_V2_Val0_0_0(ByVal Kazu0 As Integer)
		Dim i As Integer
		ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) + 1
		If m_Back_No = 6 Then
			If Kazu0 = 23 Or Kazu0 = 26 Or Kazu0 = 29 Or (Kazu0 >= 30 And Kazu0 <= 37) Then
				For i = 0 To 19
					SetPtn5Teki1_1_BW_V2_Val0_0_0(Kazu0, i)
				Next i
                ' The emission cycle repeats every 76 calls.
                If ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) >= 76 Then ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) = 0
            End If
		End If
		If m_Back_No = 7 Then
			If (Kazu0 >= 0 And Kazu0 <= 13) Or (Kazu0 >= 16 And Kazu0 <= 21) Or (Kazu0 >= 22 And Kazu0 <= 24) Then
				For i = 0 To 19
					SetPtn4Teki1_1_BW_V2_Val0_0_0(Kazu0, i)
				Next i
                ' The wrap test comes after the loop, so pair 19, due at count 76, still fires
                ' before the reset.
                If ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) >= 76 Then ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) = 0
			End If
		End If
    End Sub
	''' <summary>
	''' Steers one slot on a three-phase schedule held in its drt tick count. Ticks 1–3 set the
	''' heading to KakuDo0 degrees, ticks 4–23 add KakuDo1 degrees each, and ticks 24–400 add
	''' KakuDo2 degrees each. Tick 401 resets the count, so the next call fixes the heading at
	''' KakuDo0 again. With 250, −8 and −0.9, the heading reaches 250 − 20·8 = 90° after tick 23,
	''' then turns a further −0.9° per tick.
	''' </summary>
	Private Sub Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
		ch_Teki1_1_BW_V2_Val0_0_0_drt(ie0, ie1) = ch_Teki1_1_BW_V2_Val0_0_0_drt(ie0, ie1) + 1
        If (ch_Teki1_1_BW_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_V2_Val0_0_0_drt(ie0, ie1) <= 3) Then ch_Teki1_1_BW_V2_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180

        If (ch_Teki1_1_BW_V2_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_V2_Val0_0_0_drt(ie0, ie1) <= 23) Then ch_Teki1_1_BW_V2_Val0_0_0_dr(ie0, ie1) = ch_Teki1_1_BW_V2_Val0_0_0_dr(ie0, ie1) + KakuDo1 * Math.PI / 180
        If (ch_Teki1_1_BW_V2_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_V2_Val0_0_0_drt(ie0, ie1) <= 400) Then ch_Teki1_1_BW_V2_Val0_0_0_dr(ie0, ie1) = ch_Teki1_1_BW_V2_Val0_0_0_dr(ie0, ie1) + KakuDo2 * Math.PI / 180
        ' dr is never wrapped into 0–2π; it only feeds Cos and Sin, which accept any angle.
        If ch_Teki1_1_BW_V2_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_BW_V2_Val0_0_0_drt(ie0, ie1) = 0

    End Sub
	''' <summary>
	''' Walks all 65 × 40 slots. For each active slot it first updates the heading by group, then
	''' moves the slot, retires it if out of bounds, and finally tests it against the box near
	''' ch_Jiki1_1_Px/Py. Slots whose source matches no group for the current m_Back_No still move,
	''' on their last heading.
	''' </summary>
	Private Sub MoveTeki1_1_BW_V2_Val0_0_0()
        Dim ie0 As Integer
        Dim ie1 As Integer
        For ie0 = 0 To 64
            For ie1 = 0 To 39
                If ch_Teki1_1_BW_V2_Val0_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No = 6 Then
                        ' Sources 30 and 33 share this turn with 23, 26, 29 and 34, while 31 and
                        ' 32 get their own below. The left slot goes 250° → 90° and the right 290°
                        ' → 450° (also 90°), so both head toward larger y after tick 23, then bend
                        ' apart by 0.9° per tick.
                        If ie0 = 23 Or ie0 = 26 Or ie0 = 29 Or (ie0 = 30 Or ie0 = 33) Or ie0 = 34 Then  '吹上式焼夷弾
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 70, -8, -0.9)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 110, 8, 0.9)
                            '進行方向
                            '0: “ 180+70°
                            '20-39: “ 180+110°
                        End If
                        If ie0 = 31 Then
                            ' Both halves turn the same way here: left goes 250° → 410° (50°) and
                            ' right 290° → 450° (90°), and both then add 0.9° per tick.
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 70, 8, 0.9)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 110, 8, 0.9)
                        End If
                        If ie0 = 32 Then ' 進行  右下前窓でまっすぐ
                            ' Both halves turn negatively: left goes 250° → 90° and right 290° →
                            ' 130°.
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 70, -8, -0.9)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 110, -8, -0.9)
                        End If
                        If (ie0 = 35) Then ' 燃料
                            ' Left goes 210° → 340°, then adds 1.8° per tick; right goes 330° →
                            ' 460° (100°), then adds 0.9° per tick.
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 30, 6.5, 1.8)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 150, 6.5, 0.9)

                        End If
                        If (ie0 = 36) Then ' 燃料
                            ' Mirror of source 35: left goes 210° → 80°, then turns −0.9° per
                            ' tick; right goes 330° → 200°, then turns −1.8° per tick.
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 30, -6.5, -0.9)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 150, -6.5, -1.8)
                        End If
                        If ie0 = 37 Then '音波発射用レーダー
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 70, -8, -0.9)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 110, 8, 0.9)
                        End If
                    End If
                    If m_Back_No = 7 Then
                        ' Same turn pair as sources 23, 26 and 29 under m_Back_No 6.
                        If (ie0 >= 0 And ie0 <= 7) Or ie0 = 8 Or ie0 = 9 Or (ie0 = 12 Or ie0 = 13) Or ie0 = 16 Or ie0 = 19 Then
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 70, -8, -0.9)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 110, 8, 0.9)
                        End If
                        ' Same turn pair as source 31 above.
                        If ie0 = 10 Or ie0 = 17 Or ie0 = 20 Then
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 70, 8, 0.9)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 110, 8, 0.9)
                        End If
                        ' Same turn pair as source 32 above.
                        If (ie0 = 11) Or (ie0 = 18) Or (ie0 = 21) Then
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 70, -8, -0.9)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 110, -8, -0.9)
                        End If
                        If ie0 >= 22 And ie0 <= 24 Then
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 70, -8, -0.9) '追い抜け
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ie0, ie1, 180 + 110, 8, 0.9) '追い抜け
                        End If
                    End If
                    ' Polar step: dx and dy hold the speed and dr the heading. With speed 14 and
                    ' heading 90°, x stays the same and y grows by 14.
                    ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1) = ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1) + ch_Teki1_1_BW_V2_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_BW_V2_Val0_0_0_dr(ie0, ie1)) 'パーティクル画像から発射画像までのスプライト移動  爆発開始距離
                    ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1) = ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1) + ch_Teki1_1_BW_V2_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_BW_V2_Val0_0_0_dr(ie0, ie1)) 'パーティクル画像からスプライトの座標まで移動完了  爆発開始位置
                    ' A slot retires once x ≤ WG − 330, x ≥ B270 + WG + 330, y ≤ −60 or y ≥ B480 +
                    ' 60.
                    If ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1) <= (0 - 330) + WG Or ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1) >= B270 + WG + 330 Or ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1) <= 0 - 60 Or ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1) >= B480 + 60 Then
                        ' Retired slots are parked at a fixed point with zero speed. Setting
                        ' active to 0 lets PutTeki reuse the slot.
                        ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1) = (B270 + (255 * 10))
                        ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1) = (B480 - (2 * 5)) / 2
                        ch_Teki1_1_BW_V2_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_BW_V2_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_BW_V2_Val0_0_0_active(ie0, ie1) = 0
                    End If
                    ' The test runs when ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon is still 0. A
                    ' hit only sets ch_Jiki1_1_BonBon to 1; the slot stays active and keeps
                    ' moving.
                    If ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box spans x from Px + 20 to Px + 50 and y from Py + 30 to Py
                            ' + 70 of ch_Jiki1_1, edges included. For example, with Px = 100 and
                            ' Py = 200, a point at (120, 270) hits.
                            If ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_BW_V2_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_BW_V2_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70 Then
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
