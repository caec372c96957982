' Draws the Jiki1_1 sprite onto a work bitmap and manages a pool of Jiki1_1 shot slots held in
' parallel ch_Jiki1_1_Shot1_1_* arrays. InitJiki1_1Shot1_1 parks and disarms every slot and clears
' the Py_Ft and Py_St volley counters. SetJiki1_1Shot1_1 advances Py_St on each call and passes it
' to Set_Ptn1_Jiki_No_1_Shot1_1. That method arms a column of slots through PutJiki1_1Shot1_1,
' which places each shot relative to the sprite's ch_Jiki1_1_Px/Py. Here only InitJiki1_1Shot1_1
' sets Active back to 0.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Has two states chosen by m_Jiki1_1_Tenmetu1_1. At 1 it cycles animation cells from
    ''' PicJiki1_1_t1_1. At 0 it draws PicJiki1_1 at cell 0. Both states draw two stretched Bkf00
    ''' pieces first and then the sprite's left and right halves.
    ''' </summary>
    Private Sub Draw_Jiki1_1(ByVal CanvasWork As Bitmap)
        If m_Jiki_No >= 1 Then
            ' The Graphics is created on each call and disposed at the end of the method.
            Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
            If m_Jiki1_1_Tenmetu1_1 = 1 Then
                ' Acnt 1..9 raises Acn to 1..9, and Acnt 10..17 lowers it back to 1. Acn therefore
                ' stays within 0..9, so the sheet needs cells up to x = 540 + 60.
                ch_Jiki1_1_Acnt += 1
                If (ch_Jiki1_1_Acnt >= 1 And ch_Jiki1_1_Acnt <= 9) Then
                    ch_Jiki1_1_Acn += 1
                End If
                If (ch_Jiki1_1_Acnt >= 10 And ch_Jiki1_1_Acnt <= 18) Then
                    ch_Jiki1_1_Acn -= 1
                End If
                ' At Acnt 18 the block above has already dropped Acn to 0, and this step also
                ' restarts the counter.
                If (ch_Jiki1_1_Acnt >= 18) Then
                    ch_Jiki1_1_Acn = 0
                    ch_Jiki1_1_Acnt = 0
                End If
                ' The 12x54 source is stretched to width 12+Sx1_1 and height 8+Sy1_1+9*BkfCnt1_1.
                ' The sum with 6.5 is narrowed to Integer with Option Strict Off, and halves round
                ' to even: Px-Sx1_1 = 100 gives 111.5 → 112, while 101 gives 112.5 → 112.
                g.DrawImage(PicJiki1_1_Bkf00.Image, _
                    New Rectangle(New Point(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1 + 6.5 + +1 + 4, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_1 / 2 + 48 + 10), New Size(12 + ch_Jiki1_1_Sx1_1, 8 + ch_Jiki1_1_Sy1_1 + 9 * ch_Jiki1_1_BkfCnt1_1)), _
                    New Rectangle(New Point(0, 0), New Size(12, 54)), _
                    GraphicsUnit.Pixel)
                ' The right piece starts at Px+28.5 (the "+ +1" is a unary plus), so Sx1_2 widens
                ' it to the right.
                g.DrawImage(PicJiki1_1_Bkf00.Image, _
                    New Rectangle(New Point(ch_Jiki1_1_Px + 25 + 6.5 + +1 - 4, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_2 / 2 + 48 + 10), New Size(12 + ch_Jiki1_1_Sx1_2, 8 + ch_Jiki1_1_Sy1_2 + 9 * ch_Jiki1_1_BkfCnt1_1)), _
                    New Rectangle(New Point(0, 0), New Size(12, 54)), _
                    GraphicsUnit.Pixel)
                ' The left half keeps its right edge at Px+25, so Sx1_1 widens it leftward.
                ' Subtracting Sy1_1/2 keeps the taller image vertically centred. The source cell
                ' starts at 60*Acn; for example, Acn 3 reads x 180..209.
                g.DrawImage(PicJiki1_1_t1_1.Image, _
                    New Rectangle(New Point(ch_Jiki1_1_Px - 5 - ch_Jiki1_1_Sx1_1, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_1 / 2 - 23), New Size(30 + ch_Jiki1_1_Sx1_1, 96 + ch_Jiki1_1_Sy1_1)), _
                    New Rectangle(New Point(60 * ch_Jiki1_1_Acn, 0), New Size(30, 96)), _
                    GraphicsUnit.Pixel)
                ' The right half starts at the seam Px+25 and reads the other 30 px of the same 60
                ' px cell.
                g.DrawImage(PicJiki1_1_t1_1.Image, _
                    New Rectangle(New Point(ch_Jiki1_1_Px - 5 + 30, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_2 / 2 - 23), New Size(30 + ch_Jiki1_1_Sx1_2, 96 + ch_Jiki1_1_Sy1_2)), _
                    New Rectangle(New Point(30 + 60 * ch_Jiki1_1_Acn, 0), New Size(30, 96)), _
                    GraphicsUnit.Pixel)
            End If
            ' Resetting the counters makes the static image use cell 0 and makes the next blinking
            ' phase start from frame 0.
            If m_Jiki1_1_Tenmetu1_1 = 0 Then
                ch_Jiki1_1_Acnt = 0
                ch_Jiki1_1_Acn = 0
                g.DrawImage(PicJiki1_1_Bkf00.Image, _
                    New Rectangle(New Point(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1 + 6.5 + +1 + 4, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_1 / 2 + 48 + 10), New Size(12 + ch_Jiki1_1_Sx1_1, 8 + ch_Jiki1_1_Sy1_1 + 9 * ch_Jiki1_1_BkfCnt1_1)), _
                    New Rectangle(New Point(0, 0), New Size(12, 54)), _
                    GraphicsUnit.Pixel)
                g.DrawImage(PicJiki1_1_Bkf00.Image, _
                    New Rectangle(New Point(ch_Jiki1_1_Px + 25 + 6.5 + +1 - 4, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_2 / 2 + 48 + 10), New Size(12 + ch_Jiki1_1_Sx1_2, 8 + ch_Jiki1_1_Sy1_2 + 9 * ch_Jiki1_1_BkfCnt1_1)), _
                    New Rectangle(New Point(0, 0), New Size(12, 54)), _
                    GraphicsUnit.Pixel)
                ' Same geometry as the blinking branch, but it draws from PicJiki1_1.
                g.DrawImage(PicJiki1_1.Image, _
                    New Rectangle(New Point(ch_Jiki1_1_Px - 5 - ch_Jiki1_1_Sx1_1, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_1 / 2 - 23), New Size(30 + ch_Jiki1_1_Sx1_1, 96 + ch_Jiki1_1_Sy1_1)), _
                    New Rectangle(New Point(60 * ch_Jiki1_1_Acn, 0), New Size(30, 96)), _
                    GraphicsUnit.Pixel)
                g.DrawImage(PicJiki1_1.Image, _
                    New Rectangle(New Point(ch_Jiki1_1_Px - 5 + 30, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_2 / 2 - 23), New Size(30 + ch_Jiki1_1_Sx1_2, 96 + ch_Jiki1_1_Sy1_2)), _
                    New Rectangle(New Point(30 + 60 * ch_Jiki1_1_Acn, 0), New Size(30, 96)), _
                    GraphicsUnit.Pixel)
            End If
            g.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Parks every slot at (-5550, -5550) with zero motion and no Active flag. The loop includes
    ''' ch_Jiki1_1_Shot1_1_MAX, and Stb is cleared for indexes 0..64.
    ''' </summary>
    Private Sub InitJiki1_1Shot1_1()
        Dim I As Integer
        Dim t As Integer
        For I = 0 To ch_Jiki1_1_Shot1_1_MAX
            ch_Jiki1_1_Shot1_1_Px(I) = -5550
            ch_Jiki1_1_Shot1_1_Py(I) = -5550
            ch_Jiki1_1_Shot1_1_Dx(I) = 0
            ch_Jiki1_1_Shot1_1_Dy(I) = 0
            ch_Jiki1_1_Shot1_1_Drt(I) = 0
            ch_Jiki1_1_Shot1_1_Dr(I) = 0
            ch_Jiki1_1_Shot1_1_Drt2(I) = 0
            ch_Jiki1_1_Shot1_1_Dr2(I) = 0
            ch_Jiki1_1_Shot1_1_Active(I) = 0
            ch_Jiki1_1_Shot1_1_Acnt(I) = 0
            ch_Jiki1_1_Shot1_1_Stf(I) = 0
            For t = 0 To 64
                ch_Jiki1_1_Shot1_1_Stb(I, t) = 0
            Next t
        Next I

        ' With Py_Ft at 0, SetJiki1_1Shot1_1 arms nothing until Py_Ft becomes 1. Py_St at 0
        ' restarts the volley cycle.
        ch_Jiki1_1_Shot1_1_Py_Ft = 0
        ch_Jiki1_1_Shot1_1_Py_St = 0

    End Sub

    ''' <summary>
    ''' Arms one slot only if it is inactive. A shot already active is left untouched, so a repeated
    ''' volley never moves it.
    ''' </summary>
    Private Sub PutJiki1_1Shot1_1(ByVal m_Suu As Integer)
        If m_Jiki_No >= 1 And m_Jiki_No <= 4 Then
            If ch_Jiki1_1_Shot1_1_Active(m_Suu) = 0 Then
                If m_Jiki_No >= 1 And m_Jiki_No <= 4 Then
                    ' Slots come in bands of 20 that set the x offset from Px+25: 0 for 0-19 and
                    ' 180-199, alternating -6/+6 for 20-179, and alternating +16/-16 for 200-279.
                    ' For example, slot 45 falls in 40-59 and gets Px+31. Each band sets y to
                    ' Py-2.
                    If m_Suu >= 0 And m_Suu <= 19 Then
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                    End If
                    If m_Suu >= 20 And m_Suu <= 39 Then
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 - 6
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                    End If
                    If m_Suu >= 40 And m_Suu <= 59 Then
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 + 6
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                    End If
                    If m_Suu >= 60 And m_Suu <= 79 Then
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 - 6
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                    End If
                    If m_Suu >= 80 And m_Suu <= 99 Then
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 + 6
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                    End If
                    If m_Suu >= 100 And m_Suu <= 119 Then
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 - 6
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                    End If
                    If m_Suu >= 120 And m_Suu <= 139 Then
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 + 6
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                    End If
                    If m_Suu >= 140 And m_Suu <= 159 Then
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 - 6
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                    End If
                    If m_Suu >= 160 And m_Suu <= 179 Then
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 + 6
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                    End If
                    If m_Suu >= 180 And m_Suu <= 199 Then
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                    End If
                    If m_Suu >= 200 And m_Suu <= 219 Then
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 + 16
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                    End If
                    If m_Suu >= 220 And m_Suu <= 239 Then
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 - 16
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                    End If
                    If m_Suu >= 240 And m_Suu <= 259 Then
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 + 16
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                    End If
                    If m_Suu >= 260 And m_Suu <= 279 Then
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 - 16
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                    End If
                End If
                ' Slots from 280 on match no band, so they keep whatever position they held
                ' before.
                ch_Jiki1_1_Shot1_1_Dx(m_Suu) = 0
                ch_Jiki1_1_Shot1_1_Dy(m_Suu) = 0
                ch_Jiki1_1_Shot1_1_Drt(m_Suu) = 0
                ' The heading is 3π/2 radians (270 degrees), and the velocity and rate fields
                ' start at zero.
                ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 4.71238898038469
                ch_Jiki1_1_Shot1_1_Drt2(m_Suu) = 0
                ch_Jiki1_1_Shot1_1_Dr2(m_Suu) = 0
                ch_Jiki1_1_Shot1_1_Stf(m_Suu) = 1
                ch_Jiki1_1_Shot1_1_Acnt(m_Suu) = 0
                ' Active is set only after every other field of the slot is written.
                ch_Jiki1_1_Shot1_1_Active(m_Suu) = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fires only when Py_St equals 1+3*Jst001, arming 14 slots Jst001+20k for k = 0..13. For
    ''' example, Jst001 2 fires at Py_St 7 and arms slots 2, 22, …, 262, one per offset band.
    ''' </summary>
    Private Sub Set_Ptn1_Jiki_No_1_Shot1_1(ByVal Jst001 As Integer)
        If (ch_Jiki1_1_Shot1_1_Py_St = 1 + Jst001 * 3) Then
            PutJiki1_1Shot1_1(Jst001)
            PutJiki1_1Shot1_1(Jst001 + 20)
            PutJiki1_1Shot1_1(Jst001 + 40)
            PutJiki1_1Shot1_1(Jst001 + 60)
            PutJiki1_1Shot1_1(Jst001 + 80)

            PutJiki1_1Shot1_1(Jst001 + 100)
            PutJiki1_1Shot1_1(Jst001 + 120)
            PutJiki1_1Shot1_1(Jst001 + 140)
            PutJiki1_1Shot1_1(Jst001 + 160)
            PutJiki1_1Shot1_1(Jst001 + 180)

            PutJiki1_1Shot1_1(Jst001 + 200)
            PutJiki1_1Shot1_1(Jst001 + 220)
            PutJiki1_1Shot1_1(Jst001 + 240)
            PutJiki1_1Shot1_1(Jst001 + 260)
        End If
    End Sub

    ''' <summary>
    ''' Same trigger, but arms 13 slots: it stops at +240 and so leaves out the 260-279 band.
    ''' </summary>
    Private Sub Set_Ptn1_Jiki_No_2_Shot1_1(ByVal Jst001 As Integer)
        If (ch_Jiki1_1_Shot1_1_Py_St = 1 + Jst001 * 3) Then
            PutJiki1_1Shot1_1(Jst001)
            PutJiki1_1Shot1_1(Jst001 + 20)
            PutJiki1_1Shot1_1(Jst001 + 40)
            PutJiki1_1Shot1_1(Jst001 + 60)
            PutJiki1_1Shot1_1(Jst001 + 80)

            PutJiki1_1Shot1_1(Jst001 + 100)
            PutJiki1_1Shot1_1(Jst001 + 120)
            PutJiki1_1Shot1_1(Jst001 + 140)
            PutJiki1_1Shot1_1(Jst001 + 160)
            PutJiki1_1Shot1_1(Jst001 + 180)

            PutJiki1_1Shot1_1(Jst001 + 200)
            PutJiki1_1Shot1_1(Jst001 + 220)
            PutJiki1_1Shot1_1(Jst001 + 240)
        End If
    End Sub

    ''' <summary>
    ''' Same trigger with 15 slots, adding +260 and +280. The +280 slot lies past the positioned
    ''' bands.
    ''' </summary>
    Private Sub Set_Ptn1_Jiki_No_3_Shot1_1(ByVal Jst001 As Integer)
        If (ch_Jiki1_1_Shot1_1_Py_St = 1 + Jst001 * 3) Then
            PutJiki1_1Shot1_1(Jst001)
            PutJiki1_1Shot1_1(Jst001 + 20)
            PutJiki1_1Shot1_1(Jst001 + 40)
            PutJiki1_1Shot1_1(Jst001 + 60)
            PutJiki1_1Shot1_1(Jst001 + 80)

            PutJiki1_1Shot1_1(Jst001 + 100)
            PutJiki1_1Shot1_1(Jst001 + 120)
            PutJiki1_1Shot1_1(Jst001 + 140)
            PutJiki1_1Shot1_1(Jst001 + 160)
            PutJiki1_1Shot1_1(Jst001 + 180)

            PutJiki1_1Shot1_1(Jst001 + 200)
            PutJiki1_1Shot1_1(Jst001 + 220)
            PutJiki1_1Shot1_1(Jst001 + 240)
            PutJiki1_1Shot1_1(Jst001 + 260)
            PutJiki1_1Shot1_1(Jst001 + 280)
        End If
    End Sub

    ''' <summary>
    ''' Acts only when Py_Ft is 1 and ch_Jiki1_1_Shot1_1_No is 1..12. Each call advances Py_St once
    ''' and tests all 20 columns, but only the column with 1+3t = Py_St fires.
    ''' </summary>
    Private Sub SetJiki1_1Shot1_1()
        Dim t As Integer
        If m_Jiki_No >= 1 Then
            If ch_Jiki1_1_Shot1_1_Py_Ft = 1 Then
                If (ch_Jiki1_1_Shot1_1_No >= 1 And ch_Jiki1_1_Shot1_1_No <= 12) Then
                    ch_Jiki1_1_Shot1_1_Py_St += 1
                    For t = 0 To 19
                        Call Set_Ptn1_Jiki_No_1_Shot1_1(t)
                    Next t
                    ' Py_St values 1, 4, …, 58 fire columns 0..19, and other values fire nothing.
                    ' Reaching 60 resets it to 0, so the next call makes it 1 again: a 60-call
                    ' cycle with a volley on every third call.
                    If ch_Jiki1_1_Shot1_1_Py_St >= 60 Then
                        ch_Jiki1_1_Shot1_1_Py_St = 0
                    End If
                End If
            End If
        End If
    End Sub
End Class
