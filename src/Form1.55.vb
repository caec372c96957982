' Routes mouse and menu input on the game window into Form1 fields that other code reads, such as
' m_Jiki_No, ch_Jiki1_1_Shot1_1_No, m_Boss_Game_On, m_GameTime and a set of 0/1 display and rule
' flags. A plain click does different jobs depending on m_GameTime, and only while m_Mouse_On is
' 1: from -999 to 0 it flips m_Boss_Game_On, from 1 to 200 it cycles m_Jiki_No, and from 291 to
' 4900 it advances the shot counter. Most menu handlers belong to groups in which the clicked item
' writes one setting if it reads as checked, and the other items of the group are then unchecked,
' so the group acts like a set of radio buttons. Single on/off items instead copy their checked
' state straight into a 0/1 field. The stage items call InitData1_1 before they write m_Back_No
' and m_GameTime. The timer items change Timer1.Interval, or turn Timer1 on and off.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Click(sender As Object, e As EventArgs) Handles Me.Click

        If m_Mouse_On = 1 Then

            ' Only inside 291..4900 does the shot counter advance. Outside that range the blocks
            ' below still run and re-apply the setting for the counter's current value. For
            ' example, with the counter at 0 a click at time 150 writes shot 1 and m_Jiki_No 1
            ' before the ship-select block further down runs.
            If m_GameTime >= 291 And m_GameTime <= 4900 Then

                Click_Shot_No += 1
            End If


            ' Counter values 0 to 4 each pair shot number 1 with an m_Jiki_No. For 1 to 4,
            ' m_Jiki_No equals the counter, matching what the ShotNo1 to ShotNo4 menu items write.
            ' Value 0 is seen only when the counter did not advance on this click.
            If Click_Shot_No = 0 Then

                ' Every shot branch sets ch_Jiki1_1_Shot1_1_Py_Ft to 1 together with the shot
                ' number, exactly as the ShotNo menu handlers do.
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 1
                m_Jiki_No = 1

            End If

            If Click_Shot_No = 1 Then

                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 1
                m_Jiki_No = 1

            End If

            If Click_Shot_No = 2 Then

                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 1
                m_Jiki_No = 2

            End If

            If Click_Shot_No = 3 Then

                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 1
                m_Jiki_No = 3

            End If

            If Click_Shot_No = 4 Then

                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 1
                m_Jiki_No = 4

            End If


            If Click_Shot_No = 5 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 5
            End If

            If Click_Shot_No = 6 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 6
            End If


            If Click_Shot_No = 7 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 7
            End If

            If Click_Shot_No = 8 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 8
            End If

            If Click_Shot_No = 9 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 9
            End If

            If Click_Shot_No = 10 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 10
            End If

            If Click_Shot_No = 11 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 11
            End If

            If Click_Shot_No = 12 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 12
            End If

            ' When the counter has reached 5 or more, this block writes shot 1 and m_Jiki_No 1 and
            ' rewinds the counter. Traced from 0, clicks in the window give m_Jiki_No 1, 2, 3 and
            ' 4; the fifth click resets to 0 with 1; the sixth gives 1 again; then 2, 3, 4 follow.
            If Click_Shot_No >= 5 Then

                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 1
                m_Jiki_No = 1


                ' Rewinding to 0 keeps the counter between 0 and 4 from one click to the next.
                Click_Shot_No = 0

            End If

            ' This is the boss toggle window, from -999 to 0 inclusive. Counts 1 to 6 write 1, 0,
            ' 1, 0, 1, 0. At 6 the counter also rewinds to 0, so the seventh click lands on 1
            ' again. The effect is that each click flips m_Boss_Game_On, and the first click after
            ' a reset turns it on.
            If m_GameTime >= -999 And m_GameTime <= 0 Then

                Click_Boss_Game_On_No += 1

                If Click_Boss_Game_On_No = 0 Then
                    m_Boss_Game_On = 0
                End If

                If Click_Boss_Game_On_No = 1 Then
                    m_Boss_Game_On = 1
                End If

                If Click_Boss_Game_On_No = 2 Then
                    m_Boss_Game_On = 0
                End If

                If Click_Boss_Game_On_No = 3 Then
                    m_Boss_Game_On = 1
                End If

                If Click_Boss_Game_On_No = 4 Then
                    m_Boss_Game_On = 0
                End If

                If Click_Boss_Game_On_No = 5 Then
                    m_Boss_Game_On = 1
                End If

                If Click_Boss_Game_On_No = 6 Then
                    m_Boss_Game_On = 0
                End If

                ' Testing >= 6 rather than = 6 also pulls any larger stored value back to 0.
                If Click_Boss_Game_On_No >= 6 Then
                    Click_Boss_Game_On_No = 0
                End If

            End If

            ' This is the ship select window, from 1 to 200. It runs after the shot blocks, so in
            ' this window its m_Jiki_No is the value left at the end of the click. The Stage1 to
            ' Stage5 items set m_GameTime to 200, the top of this window.
            If m_GameTime >= 1 And m_GameTime <= 200 Then

                Click_Jiki_No += 1

                ' Counts 1 to 8 map to ships 1, 2, 3, 4, 1, 2, 3, 4.
                If Click_Jiki_No = 0 Then

                    m_Jiki_No = 1

                End If

                If Click_Jiki_No = 1 Then

                    m_Jiki_No = 1

                End If


                If Click_Jiki_No = 2 Then

                    m_Jiki_No = 2

                End If

                If Click_Jiki_No = 3 Then

                    m_Jiki_No = 3

                End If

                If Click_Jiki_No = 4 Then

                    m_Jiki_No = 4

                End If

                If Click_Jiki_No = 5 Then

                    m_Jiki_No = 1

                End If

                If Click_Jiki_No = 6 Then

                    m_Jiki_No = 2

                End If

                If Click_Jiki_No = 7 Then

                    m_Jiki_No = 3

                End If

                If Click_Jiki_No = 8 Then

                    m_Jiki_No = 4

                End If

                ' At the ninth click the counter is 9. None of the tests above match, so m_Jiki_No
                ' stays at 4 from the eighth click, and the counter rewinds to 0. The tenth click
                ' then gives count 1 and ship 1.
                If Click_Jiki_No >= 9 Then
                    Click_Jiki_No = 0
                End If

            End If


        End If

    End Sub

    ''' <summary>
    ''' Flips m_Jiki1_1_Tenmetu1_1 between 0 and 1. This is the same field that JikiNormal and
    ''' JikiTenmetu write, but this handler does not touch their check marks. Windows Forms raises
    ''' Click before DoubleClick for the same gesture, so Form1_Click has already run its counter
    ''' logic by the time this executes.
    ''' </summary>
    Private Sub Form1_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick

        If m_Mouse_On = 1 Then

            If m_Jiki1_1_Tenmetu1_1 = 0 Then

                m_Jiki1_1_Tenmetu1_1 = 1

            Else

                m_Jiki1_1_Tenmetu1_1 = 0

            End If

        End If

    End Sub

    ''' <summary>
    ''' Acts only if the item reads as checked. Calling InitData1_1 first means the m_Back_No and
    ''' m_GameTime written after it are the values that remain, whatever InitData1_1 sets itself.
    ''' </summary>
    Private Sub Stage1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage1ToolStripMenuItem.Click

        If Stage1ToolStripMenuItem.Checked = True Then

            InitData1_1()

            m_Back_No = 1
            ' 200 sits at the end of the 1..200 ship-select window in Form1_Click and below the
            ' 291 where shot cycling starts.
            m_GameTime = 200

        End If

        ' The other stage items are unchecked whether or not this one ended up checked, which
        ' keeps at most one stage item marked.
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        Stage6ToolStripMenuItem.Checked = False
        Stage7ToolStripMenuItem.Checked = False
        StageCdToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Same sequence as Stage1: InitData1_1, then background number 2 and m_GameTime 200.
    ''' </summary>
    Private Sub Stage2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage2ToolStripMenuItem.Click

        If Stage2ToolStripMenuItem.Checked = True Then

            InitData1_1()

            m_Back_No = 2
            m_GameTime = 200
        End If

        Stage1ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        Stage6ToolStripMenuItem.Checked = False
        Stage7ToolStripMenuItem.Checked = False
        StageCdToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Same sequence as Stage1, with background number 3.
    ''' </summary>
    Private Sub Stage3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage3ToolStripMenuItem.Click

        If Stage3ToolStripMenuItem.Checked = True Then

            InitData1_1()

            m_Back_No = 3
            m_GameTime = 200
        End If

        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        Stage6ToolStripMenuItem.Checked = False
        Stage7ToolStripMenuItem.Checked = False
        StageCdToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Same sequence as Stage1, with background number 4.
    ''' </summary>
    Private Sub Stage4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage4ToolStripMenuItem.Click

        If Stage4ToolStripMenuItem.Checked = True Then

            InitData1_1()

            m_Back_No = 4
            m_GameTime = 200
        End If

        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        Stage6ToolStripMenuItem.Checked = False
        Stage7ToolStripMenuItem.Checked = False
        StageCdToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Same sequence as Stage1, with background number 5.
    ''' </summary>
    Private Sub Stage5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage5ToolStripMenuItem.Click

        If Stage5ToolStripMenuItem.Checked = True Then

            InitData1_1()

            m_Back_No = 5
            m_GameTime = 200
        End If

        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage6ToolStripMenuItem.Checked = False
        Stage7ToolStripMenuItem.Checked = False
        StageCdToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Writes background number 0 and m_GameTime -1200. That value is below the -999..0 boss-toggle
    ''' window, so while m_GameTime stays under -999 a click falls in none of the three time windows
    ''' and only the shot blocks act.
    ''' </summary>
    Private Sub StageAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StageAllToolStripMenuItem.Click

        If StageAllToolStripMenuItem.Checked = True Then

            InitData1_1()

            m_Back_No = 0
            m_GameTime = -1200
        End If

        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        Stage6ToolStripMenuItem.Checked = False
        Stage7ToolStripMenuItem.Checked = False
        StageCdToolStripMenuItem.Checked = False

    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sizable restores the title bar and resizable border. The matching Off handler sets None,
    ''' which removes both.
    ''' </summary>
    Private Sub TitleBarOnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TitleBarOnToolStripMenuItem.Click

        If TitleBarOnToolStripMenuItem.Checked = True Then

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable

        End If

        ' Unchecking the opposite item keeps the On/Off pair exclusive.
        TitleBarOffToolStripMenuItem.Checked = False

    End Sub

    Private Sub TitleBarOffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TitleBarOffToolStripMenuItem.Click

        If TitleBarOffToolStripMenuItem.Checked = True Then

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None


        End If

        TitleBarOnToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Normal writes 0 and Tenmetu writes 1 to the same flag that a double-click on the form flips.
    ''' </summary>
    Private Sub JikiNormalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiNormalToolStripMenuItem.Click

        If JikiNormalToolStripMenuItem.Checked = True Then

            m_Jiki1_1_Tenmetu1_1 = 0

        End If

        JikiTenmetuToolStripMenuItem.Checked = False

    End Sub

    Private Sub JikiTenmetuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiTenmetuToolStripMenuItem.Click

        If JikiTenmetuToolStripMenuItem.Checked = True Then

            m_Jiki1_1_Tenmetu1_1 = 1
        End If

        Me.JikiNormalToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Writes the same values that Form1_Click writes for shot counter 1. Click_Shot_No is left
    ''' unchanged here, so the next click in the 291..4900 window continues from the counter's own
    ''' value and can replace this menu choice.
    ''' </summary>
    Private Sub ShotNo1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShotNo1ToolStripMenuItem.Click

        If ShotNo1ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_No = 1
            m_Jiki_No = 1

        End If

        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Same as ShotNo1, with m_Jiki_No 2, matching shot counter 2 in Form1_Click.
    ''' </summary>
    Private Sub ShotNo2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShotNo2ToolStripMenuItem.Click

        If ShotNo2ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_No = 1
            m_Jiki_No = 2

        End If

        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Same as ShotNo1, with m_Jiki_No 3.
    ''' </summary>
    Private Sub ShotNo3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShotNo3ToolStripMenuItem.Click


        If ShotNo3ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_No = 1
            m_Jiki_No = 3

        End If

        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Same as ShotNo1, with m_Jiki_No 4.
    ''' </summary>
    Private Sub ShotNo4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShotNo4ToolStripMenuItem.Click


        If ShotNo4ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_No = 1
            m_Jiki_No = 4

        End If


        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Timer1.Interval is in milliseconds, so a smaller value makes Timer1 tick more often. Windows
    ''' Forms timers are limited by the system timer resolution, so the shortest settings may run at
    ''' about the same rate.
    ''' </summary>
    Private Sub Timer5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer5ToolStripMenuItem.Click

        If Timer5ToolStripMenuItem.Checked = True Then

            Timer1.Interval = 5

        End If

        ' The other interval items are cleared so only one interval shows as selected.
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets a 10 ms interval, with the same exclusive unchecking as the 5 ms item.
    ''' </summary>
    Private Sub Timer10ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer10ToolStripMenuItem.Click

        If Timer10ToolStripMenuItem.Checked = True Then

            Timer1.Interval = 10

        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets a 15 ms interval.
    ''' </summary>
    Private Sub Timer15ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer15ToolStripMenuItem.Click

        If Timer15ToolStripMenuItem.Checked = True Then

            Timer1.Interval = 15

        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets a 20 ms interval.
    ''' </summary>
    Private Sub Timer20ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer20ToolStripMenuItem.Click

        If Timer20ToolStripMenuItem.Checked = True Then

            Timer1.Interval = 20

        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets a 25 ms interval.
    ''' </summary>
    Private Sub Timer25ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer25ToolStripMenuItem.Click


        If Timer25ToolStripMenuItem.Checked = True Then

            Timer1.Interval = 25

        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets a 30 ms interval.
    ''' </summary>
    Private Sub Timer30ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer30ToolStripMenuItem.Click

        If Timer30ToolStripMenuItem.Checked = True Then

            Timer1.Interval = 30

        End If


        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets a 35 ms interval.
    ''' </summary>
    Private Sub Timer35ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer35ToolStripMenuItem.Click

        If Timer35ToolStripMenuItem.Checked = True Then

            Timer1.Interval = 35

        End If


        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets a 40 ms interval.
    ''' </summary>
    Private Sub Timer40ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer40ToolStripMenuItem.Click

        If Timer40ToolStripMenuItem.Checked = True Then

            Timer1.Interval = 40

        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets a 45 ms interval.
    ''' </summary>
    Private Sub Timer45ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer45ToolStripMenuItem.Click

        If Timer45ToolStripMenuItem.Checked = True Then

            Timer1.Interval = 45

        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets a 50 ms interval, the longest of this group.
    ''' </summary>
    Private Sub Timer50ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer50ToolStripMenuItem.Click

        If Timer50ToolStripMenuItem.Checked = True Then

            Timer1.Interval = 50

        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' m_Mouse_On gates both Form1_Click and Form1_DoubleClick. With 0, clicks on the form change
    ''' nothing.
    ''' </summary>
    Private Sub MousePlayOnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MousePlayOnToolStripMenuItem.Click


        If MousePlayOnToolStripMenuItem.Checked = True Then

            m_Mouse_On = 1

        End If

        MousePlayOffToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Writing 0 turns off every mouse-driven change on the form, including the boss toggle and the
    ''' ship and shot cycling.
    ''' </summary>
    Private Sub MousePlayOffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MousePlayOffToolStripMenuItem.Click


        If MousePlayOffToolStripMenuItem.Checked = True Then

            m_Mouse_On = 0

        End If

        MousePlayOnToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Normal writes m_Screen_No 0 and SFWide writes 1. Each item unchecks the other.
    ''' </summary>
    Private Sub NormalScreenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NormalScreenToolStripMenuItem.Click

        If NormalScreenToolStripMenuItem.Checked = True Then

            m_Screen_No = 0

        End If

        SFWideScreenToolStripMenuItem.Checked = False

    End Sub

    Private Sub SFWideScreenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SFWideScreenToolStripMenuItem.Click

        If SFWideScreenToolStripMenuItem.Checked = True Then


            m_Screen_No = 1

        End If

        NormalScreenToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' On writes m_Kabegami00_On 1 and Off writes 0. The pair is kept exclusive the same way as the
    ''' title bar items.
    ''' </summary>
    Private Sub KabegamiOnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KabegamiOnToolStripMenuItem.Click

        If KabegamiOnToolStripMenuItem.Checked = True Then

            m_Kabegami00_On = 1

        End If

        KabegamiOffToolStripMenuItem.Checked = False

    End Sub

    Private Sub KabegamiOffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KabegamiOffToolStripMenuItem.Click

        If KabegamiOffToolStripMenuItem.Checked = True Then

            m_Kabegami00_On = 0

        End If

        KabegamiOnToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' The flag follows the item's checked state after each click: 1 when checked, 0 when not. The
    ''' two tests cover both states, so m_Score_On is always written.
    ''' </summary>
    Private Sub ScoreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ScoreToolStripMenuItem.Click


        If ScoreToolStripMenuItem.Checked = True Then

            m_Score_On = 1

        End If

        If ScoreToolStripMenuItem.Checked = False Then

            m_Score_On = 0

        End If


    End Sub

    ''' <summary>
    ''' Same checked-to-flag mapping, for m_Jiki_Suu_Gage_On.
    ''' </summary>
    Private Sub JikiSuuGageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuuGageToolStripMenuItem.Click

        If JikiSuuGageToolStripMenuItem.Checked = True Then

            m_Jiki_Suu_Gage_On = 1

        End If

        If JikiSuuGageToolStripMenuItem.Checked = False Then

            m_Jiki_Suu_Gage_On = 0

        End If

    End Sub

    ''' <summary>
    ''' Same mapping, for m_Gage_On.
    ''' </summary>
    Private Sub CircleLineGageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CircleLineGageToolStripMenuItem.Click

        If CircleLineGageToolStripMenuItem.Checked = True Then

            m_Gage_On = 1

        End If

        If CircleLineGageToolStripMenuItem.Checked = False Then

            m_Gage_On = 0

        End If

    End Sub

    ''' <summary>
    ''' Disabling Timer1 stops its Tick events. Interval is kept, so StopOff resumes at the last
    ''' chosen rate.
    ''' </summary>
    Private Sub StopOnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StopOnToolStripMenuItem.Click

        If StopOnToolStripMenuItem.Checked = True Then

            Timer1.Enabled = False

        End If

        StopOffToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Re-enables Timer1 and clears StopOn so the pair stays exclusive.
    ''' </summary>
    Private Sub StopOffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StopOffToolStripMenuItem.Click

        If StopOffToolStripMenuItem.Checked = True Then

            Timer1.Enabled = True

        End If

        StopOnToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Opens the My.Forms default Version1 instance modelessly. If that instance was closed and
    ''' disposed, My.Forms creates a fresh one.
    ''' </summary>
    Private Sub VersionNoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VersionNoToolStripMenuItem.Click

        My.Forms.Version1.Show()

    End Sub

    ''' <summary>
    ''' The checked state maps to m_Teki_Bakuen_On as 1 or 0.
    ''' </summary>
    Private Sub HahenenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HahenenToolStripMenuItem.Click

        If HahenenToolStripMenuItem.Checked = True Then

            m_Teki_Bakuen_On = 1

        End If

        If HahenenToolStripMenuItem.Checked = False Then

            m_Teki_Bakuen_On = 0

        End If

    End Sub

    ''' <summary>
    ''' The checked state maps to m_Muteki_Mode as 1 or 0.
    ''' </summary>
    Private Sub MutekiModeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MutekiModeToolStripMenuItem.Click

        If MutekiModeToolStripMenuItem.Checked = True Then

            m_Muteki_Mode = 1

        End If

        If MutekiModeToolStripMenuItem.Checked = False Then

            m_Muteki_Mode = 0

        End If


    End Sub

    ''' <summary>
    ''' The checked state maps to m_SpeedUp_On as 1 or 0.
    ''' </summary>
    Private Sub SpeedUpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpeedUpToolStripMenuItem.Click

        If SpeedUpToolStripMenuItem.Checked = True Then

            m_SpeedUp_On = 1

        End If

        If SpeedUpToolStripMenuItem.Checked = False Then

            m_SpeedUp_On = 0

        End If

    End Sub

    ''' <summary>
    ''' The checked state maps to m_Itemu_On as 1 or 0.
    ''' </summary>
    Private Sub ItemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ItemToolStripMenuItem.Click

        If ItemToolStripMenuItem.Checked = True Then

            m_Itemu_On = 1

        End If

        If ItemToolStripMenuItem.Checked = False Then

            m_Itemu_On = 0

        End If

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to 0 when checked. Every other count item is unchecked in either case, so at
    ''' most one count shows as selected.
    ''' </summary>
    Private Sub JikiSuu0ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu0ToolStripMenuItem.Click

        If JikiSuu0ToolStripMenuItem.Checked = True Then

            m_Jiki_Suu = 0

        End If

        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JIkiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to 1, with the same exclusive unchecking.
    ''' </summary>
    Private Sub JikiSuu1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu1ToolStripMenuItem.Click


        If JikiSuu1ToolStripMenuItem.Checked = True Then

            m_Jiki_Suu = 1

        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JIkiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to 2.
    ''' </summary>
    Private Sub JikiSuu2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu2ToolStripMenuItem.Click


        If JikiSuu2ToolStripMenuItem.Checked = True Then

            m_Jiki_Suu = 2

        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JIkiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to 3.
    ''' </summary>
    Private Sub JikiSuu3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu3ToolStripMenuItem.Click


        If JikiSuu3ToolStripMenuItem.Checked = True Then

            m_Jiki_Suu = 3

        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JIkiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to 4.
    ''' </summary>
    Private Sub JikiSuu4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu4ToolStripMenuItem.Click


        If JikiSuu4ToolStripMenuItem.Checked = True Then

            m_Jiki_Suu = 4

        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JIkiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to 5.
    ''' </summary>
    Private Sub JikiSuu5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu5ToolStripMenuItem.Click


        If JikiSuu5ToolStripMenuItem.Checked = True Then

            m_Jiki_Suu = 5

        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JIkiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to 6 and clears the remaining count items.
    ''' </summary>
    Private Sub JikiSuu6ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu6ToolStripMenuItem.Click


        If JikiSuu6ToolStripMenuItem.Checked = True Then

            m_Jiki_Suu = 6

        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JIkiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False

    End Sub

End Class
