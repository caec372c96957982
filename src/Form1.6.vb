' Draws a timed results screen onto a bitmap the caller passes in, driven only by the frame
' counter m_GameTime between 3381 and 3820. Six horizontal bands copied from PicKiroku0_1.Image
' wipe in one after another, shake while held, and wipe out in reverse order. A second pass then
' writes yellow labels and score values over them. Each value has its own frame window, and the
' last one also stores its total in m_Totalsuu. With Option Strict Off, the Double coordinates
' handed to Point and Size are narrowed to Integer implicitly.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called once per frame with that frame's canvas. Bands are drawn before text so the text
    ''' lands on top. Band n (counting from 0) starts entering 20n frames after band 0 and finishes
    ''' leaving 20n frames before it, so all six are fully held only from 3501 to 3700.
    ''' </summary>
    Private Sub Draw_Kiroku_Hyou1_1(ByVal CanvasWork As Bitmap)
        Dim i3, j3, i31, j31, i32, j32, i33, j33, i34, j34, i35, j35 As Integer

        ' This window runs from the start of band 0's entry to the end of its exit, which contains
        ' every other band's timeline.
        If m_GameTime >= 3381 And m_GameTime <= 3820 Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            ' Fresh offsets are taken on each call, so held bands shake from frame to frame. Each
            ' band has its own pair, so the bands move independently. Each offset is a difference
            ' of two draws, so it can go either way.
            i3 = Rnd.Next(10) - Rnd.Next(10)
            j3 = Rnd.Next(10) - Rnd.Next(10)
            i31 = Rnd.Next(10) - Rnd.Next(10)
            j31 = Rnd.Next(10) - Rnd.Next(10)
            i32 = Rnd.Next(10) - Rnd.Next(10)
            j32 = Rnd.Next(10) - Rnd.Next(10)
            i33 = Rnd.Next(10) - Rnd.Next(10)
            j33 = Rnd.Next(10) - Rnd.Next(10)
            i34 = Rnd.Next(10) - Rnd.Next(10)
            j34 = Rnd.Next(10) - Rnd.Next(10)
            i35 = Rnd.Next(10) - Rnd.Next(10)
            j35 = Rnd.Next(10) - Rnd.Next(10)

            ' The same factor scales both source and destination band coordinates. For example,
            ' 42*0.66=27.72 becomes 28, 520*0.66=343.2 becomes 343, and 94*0.66=62.04 becomes 62
            ' when narrowed to Integer.
            Dim k3 As Double = 0.66

            If m_GameTime >= 3381 And m_GameTime <= 3400 Then
                ' Wipe-in from the right: the width grows 27.5 units per frame while the left edge
                ' moves left by the same amount. The whole source band is stretched into the
                ' destination rather than cropped. At 3381 the width is zero; at 3391 it is
                ' 0.66*275=181.5 and x is WG plus 0.66*245=161.7.
                g.DrawImage(PicKiroku0_1.Image, New Rectangle(New Point(WG + k3 * (520 - 27.5 * (m_GameTime - 3381)), 42 * k3), New Size(k3 * (27.5 * (m_GameTime - 3381)), 94 * k3)), New Rectangle(New Point(0, 42 * k3), New Size(520 * k3, 94 * k3)), GraphicsUnit.Pixel)
            End If

            ' Held phase: full size, shifted by the jitter pair.
            If m_GameTime >= 3401 And m_GameTime <= 3800 Then
                'KIROKU01_0
                g.DrawImage(PicKiroku0_1.Image, New Rectangle(New Point(WG + 0 + i3, 42 * k3 + j3), New Size(520 * k3, 94 * k3)), New Rectangle(New Point(0, 42 * k3), New Size(520 * k3, 94 * k3)), GraphicsUnit.Pixel)
            End If

            If m_GameTime >= 3801 And m_GameTime <= 3820 Then
                ' Wipe-out mirrors the entry: the left edge moves right and the width shrinks by
                ' 27.5 units per frame, so the band vanishes toward the right.
                g.DrawImage(PicKiroku0_1.Image, New Rectangle(New Point(WG + k3 * (0 + 27.5 * (m_GameTime - 3801)), 42 * k3), New Size(k3 * (520 - 27.5 * (m_GameTime - 3801)), 94 * k3)), New Rectangle(New Point(0, 42 * k3), New Size(520 * k3, 94 * k3)), GraphicsUnit.Pixel)
            End If

            If m_GameTime >= 3401 And m_GameTime <= 3420 Then
                ' The second band grows from a fixed left edge at WG instead of from the right, so
                ' entry direction alternates from band to band.
                g.DrawImage(PicKiroku0_1.Image, New Rectangle(New Point(WG + 0, 142 * k3), New Size(k3 * (27.5 * (m_GameTime - 3401)), 94 * k3)), New Rectangle(New Point(0, 142 * k3), New Size(520 * k3, 94 * k3)), GraphicsUnit.Pixel)
            End If

            ' Holds 20 frames fewer on each end than band 0, nesting inside its timeline.
            If m_GameTime >= 3421 And m_GameTime <= 3780 Then
                g.DrawImage(PicKiroku0_1.Image, New Rectangle(New Point(WG + 0 + i31, 142 * k3 + j31), New Size(520 * k3, 94 * k3)), New Rectangle(New Point(0, 142 * k3), New Size(520 * k3, 94 * k3)), GraphicsUnit.Pixel)
            End If

            If m_GameTime >= 3781 And m_GameTime <= 3800 Then
                ' Shrinks toward the fixed left edge, the reverse of its own entry.
                g.DrawImage(PicKiroku0_1.Image, New Rectangle(New Point(WG + 0, 142 * k3), New Size(k3 * (520 - 27.5 * (m_GameTime - 3781)), 94 * k3)), New Rectangle(New Point(0, 142 * k3), New Size(520 * k3, 94 * k3)), GraphicsUnit.Pixel)
            End If
            'KIROKU03
            If m_GameTime >= 3421 And m_GameTime <= 3440 Then
                ' Third band, same right-side wipe as band 0, offset by 40 frames.
                g.DrawImage(PicKiroku0_1.Image, New Rectangle(New Point(WG + k3 * (520 - 27.5 * (m_GameTime - 3421)), 241 * k3), New Size(k3 * (27.5 * (m_GameTime - 3421)), 94 * k3)), New Rectangle(New Point(0, 241 * k3), New Size(520 * k3, 94 * k3)), GraphicsUnit.Pixel)
            End If

            ' Held 3441 to 3760 with its own jitter pair.
            If m_GameTime >= 3441 And m_GameTime <= 3760 Then
                g.DrawImage(PicKiroku0_1.Image, New Rectangle(New Point(WG + 0 + i32, 241 * k3 + j32), New Size(520 * k3, 94 * k3)), New Rectangle(New Point(0, 241 * k3), New Size(520 * k3, 94 * k3)), GraphicsUnit.Pixel)
            End If

            If m_GameTime >= 3761 And m_GameTime <= 3780 Then
                ' Exits toward the right, 40 frames before band 0 does.
                g.DrawImage(PicKiroku0_1.Image, New Rectangle(New Point(WG + k3 * (0 + 27.5 * (m_GameTime - 3761)), 241 * k3), New Size(k3 * (520 - 27.5 * (m_GameTime - 3761)), 94 * k3)), New Rectangle(New Point(0, 241 * k3), New Size(520 * k3, 94 * k3)), GraphicsUnit.Pixel)
            End If

            If m_GameTime >= 3441 And m_GameTime <= 3460 Then
                ' Fourth band grows from WG like band 1.
                g.DrawImage(PicKiroku0_1.Image, New Rectangle(New Point(WG + 0, 340 * k3), New Size(k3 * (27.5 * (m_GameTime - 3441)), 94 * k3)), New Rectangle(New Point(0, 340 * k3), New Size(520 * k3, 94 * k3)), GraphicsUnit.Pixel)
            End If

            If m_GameTime >= 3461 And m_GameTime <= 3740 Then
                g.DrawImage(PicKiroku0_1.Image, New Rectangle(New Point(WG + 0 + i33, 340 * k3 + j33), New Size(520 * k3, 94 * k3)), New Rectangle(New Point(0, 340 * k3), New Size(520 * k3, 94 * k3)), GraphicsUnit.Pixel)
            End If

            If m_GameTime >= 3741 And m_GameTime <= 3760 Then
                ' Shrinks toward WG, finishing at 3760.
                g.DrawImage(PicKiroku0_1.Image, New Rectangle(New Point(WG + 0, 340 * k3), New Size(k3 * (520 - 27.5 * (m_GameTime - 3741)), 94 * k3)), New Rectangle(New Point(0, 340 * k3), New Size(520 * k3, 94 * k3)), GraphicsUnit.Pixel)
            End If

            If m_GameTime >= 3461 And m_GameTime <= 3480 Then
                ' Fifth band enters from the right, starting at 3461.
                g.DrawImage(PicKiroku0_1.Image, New Rectangle(New Point(WG + k3 * (520 - 27.5 * (m_GameTime - 3461)), 440 * k3), New Size(k3 * (27.5 * (m_GameTime - 3461)), 94 * k3)), New Rectangle(New Point(0, 440 * k3), New Size(520 * k3, 94 * k3)), GraphicsUnit.Pixel)
            End If

            If m_GameTime >= 3481 And m_GameTime <= 3720 Then
                g.DrawImage(PicKiroku0_1.Image, New Rectangle(New Point(WG + 0 + i34, 440 * k3 + j34), New Size(520 * k3, 94 * k3)), New Rectangle(New Point(0, 440 * k3), New Size(520 * k3, 94 * k3)), GraphicsUnit.Pixel)
            End If

            If m_GameTime >= 3721 And m_GameTime <= 3740 Then
                ' Leaves toward the right between 3721 and 3740.
                g.DrawImage(PicKiroku0_1.Image, New Rectangle(New Point(WG + k3 * (0 + 27.5 * (m_GameTime - 3721)), 440 * k3), New Size(k3 * (520 - 27.5 * (m_GameTime - 3721)), 94 * k3)), New Rectangle(New Point(0, 440 * k3), New Size(520 * k3, 94 * k3)), GraphicsUnit.Pixel)
            End If

            If m_GameTime >= 3481 And m_GameTime <= 3500 Then
                ' Sixth band is the last to enter and the first to leave.
                g.DrawImage(PicKiroku0_1.Image, New Rectangle(New Point(WG + 0, 543 * k3), New Size(k3 * (27.5 * (m_GameTime - 3481)), 94 * k3)), New Rectangle(New Point(0, 543 * k3), New Size(520 * k3, 94 * k3)), GraphicsUnit.Pixel)
            End If

            If m_GameTime >= 3501 And m_GameTime <= 3700 Then
                ' This hold window, 3501 to 3700, is the only stretch where all six bands are held
                ' at once.
                g.DrawImage(PicKiroku0_1.Image, New Rectangle(New Point(WG + 0 + i35, 543 * k3 + j35), New Size(520 * k3, 94 * k3)), New Rectangle(New Point(0, 543 * k3), New Size(520 * k3, 94 * k3)), GraphicsUnit.Pixel)
            End If

            If m_GameTime >= 3701 And m_GameTime <= 3720 Then
                g.DrawImage(PicKiroku0_1.Image, New Rectangle(New Point(WG + 0, 543 * k3), New Size(k3 * (520 - 27.5 * (m_GameTime - 3701)), 94 * k3)), New Rectangle(New Point(0, 543 * k3), New Size(520 * k3, 94 * k3)), GraphicsUnit.Pixel)
            End If
            ' Released before the text pass creates its own Graphics on the same canvas.
            g.Dispose()
        End If

        ' Text positions are raw pixels, not scaled by k3 and not offset by jitter, so the text
        ' stays still while the bands under it shake.
        If m_GameTime >= 3400 And m_GameTime <= 3800 Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            Dim Font1 As New Font("Geneva", 10, FontStyle.Bold)
            Dim Brush1 As New SolidBrush(Color.Yellow)
            Dim Addr1 As New Point(WG + 18, 35)
            ' Each label shows while its band is held: label windows start about when the band
            ' finishes entering and end when it starts leaving.
            If m_GameTime >= 3401 And m_GameTime <= 3800 Then
                g.DrawString("1P SCORE", Font1, Brush1, Addr1)
            End If

            Dim Font2 As New Font("Geneva", 10, FontStyle.Bold)
            Dim Brush2 As New SolidBrush(Color.Yellow)
            Dim Addr2 As New Point(WG + 18, 102)
            If m_GameTime >= 3421 And m_GameTime <= 3780 Then
                g.DrawString("GEKITUI SUU", Font2, Brush2, Addr2)
            End If

            Dim Font3 As New Font("Geneva", 10, FontStyle.Bold)
            Dim Brush3 As New SolidBrush(Color.Yellow)
            Dim Addr3 As New Point(WG + 18, 168)
            If m_GameTime >= 3440 And m_GameTime <= 3760 Then
                g.DrawString("SC+GEKITUI SUU ", Font3, Brush3, Addr3)
            End If

            Dim Font4 As New Font("Geneva", 10, FontStyle.Bold)
            Dim Brush4 As New SolidBrush(Color.Yellow)
            Dim Addr4 As New Point(WG + 18, 234)
            If m_GameTime >= 3460 And m_GameTime <= 3740 Then
                g.DrawString("ITEM SUU ", Font4, Brush4, Addr4)
            End If


            Dim Font5 As New Font("Geneva", 10, FontStyle.Bold)
            Dim Brush5 As New SolidBrush(Color.Yellow)
            Dim Addr5 As New Point(WG + 18, 301)
            If m_GameTime >= 3480 And m_GameTime <= 3720 Then
                g.DrawString("GAME COUNT SUU ", Font5, Brush5, Addr5)
            End If

            Dim Font6 As New Font("Geneva", 10, FontStyle.Bold)
            Dim Brush6 As New SolidBrush(Color.Yellow)
            Dim Addr6 As New Point(WG + 18, 368)
            If m_GameTime >= 3500 And m_GameTime <= 3700 Then
                g.DrawString("TOTAL SUU ", Font6, Brush6, Addr6)
            End If

            Dim Font7 As New Font("Geneva", 8, FontStyle.Bold)
            Dim Font71 As New Font("Geneva", 12, FontStyle.Bold)
            Dim Brush7 As New SolidBrush(Color.Yellow)
            Dim Addr7 As New Point(WG + 18, 66)
            Dim Addr8 As New Point(WG + 18, 132)
            Dim Addr9 As New Point(WG + 18, 198)
            Dim Addr10 As New Point(WG + 18, 265)
            Dim Addr11 As New Point(WG + 18, 332)
            Dim Addr12 As New Point(WG + 18, 400)

            ' Values appear 10 frames after their label and disappear 10 frames before it. Str
            ' puts a leading space before a non-negative number, so 1000 reads as "Kiroku01 :
            ' 1000".
            If m_GameTime >= 3410 And m_GameTime <= 3790 Then
                g.DrawString("Kiroku01 : " & Str(m_Score), Font7, Brush7, Addr7)
            End If

            If m_GameTime >= 3430 And m_GameTime <= 3770 Then
                g.DrawString("Kiroku02 : " & Str(m_Gekituisuu), Font7, Brush7, Addr8)
            End If

            If m_GameTime >= 3450 And m_GameTime <= 3750 Then
                ' Includes m_GameTime, so this value rises by one each frame while it is shown.
                g.DrawString("Kiroku03 : " & Str(m_Score + m_Gekituisuu + m_GameTime), Font7, Brush7, Addr9)
            End If

            If m_GameTime >= 3470 And m_GameTime <= 3730 Then
                g.DrawString("Kiroku04 : " & Str(m_Itemusuu), Font7, Brush7, Addr10)
            End If

            If m_GameTime >= 3490 And m_GameTime <= 3710 Then
                ' Also tied to m_GameTime, so it rises by m_Back_No each frame.
                g.DrawString("Kiroku05 : " & Str(m_GameTime * m_Back_No), Font7, Brush7, Addr11)
            End If

            If m_GameTime >= 3510 And m_GameTime <= 3690 Then
                ' The sum of the five values above. With score 1000, Gekituisuu 20, time 3600,
                ' Itemusuu 5 and Back_No 2, it is 1000+20+4620+5+7200=12845. It is rewritten on
                ' every frame of the window, so it holds the 3690 frame's figure afterward.
                m_Totalsuu = m_Score + m_Gekituisuu + (m_Score + m_Gekituisuu + m_GameTime) + m_Itemusuu + m_GameTime * m_Back_No
                g.DrawString("Kiroku06 : " & Str(m_Totalsuu), Font7, Brush7, Addr12)
            End If
            ' Each GDI+ font, brush and the Graphics are released every call, because this block
            ' runs once per frame.
            Font1.Dispose()
            Brush1.Dispose()
            Font2.Dispose()
            Brush2.Dispose()
            Font3.Dispose()
            Brush3.Dispose()
            Font4.Dispose()
            Brush4.Dispose()
            Font5.Dispose()
            Brush5.Dispose()
            Font6.Dispose()
            Brush6.Dispose()
            Font7.Dispose()
            Font71.Dispose()
            Brush7.Dispose()
            g.Dispose()
        End If

    End Sub

End Class
