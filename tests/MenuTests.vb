Imports LayerRayVer4VB01

''' <summary>
''' The right-click menu, clicked item by item as a user's click does: PerformClick on an item
''' that is CheckOnClick checks it before its handler runs.
''' </summary>
Public Class MenuTests

    ''' <summary>
    ''' Drives the game's right-click menu in the real window, clicking each item through Game and
    ''' checking the fields, timer and canvas that the click changes. Mark and Marked share index 60
    ''' of the BW_V2 Val0 counter array: a test writes 7 there, then reads it back after a tick or a
    ''' click, so 0 shows that a stage's set-up ran and 7 shows that nothing cleared it. The stage
    ''' test needs the order click, mark, tick, because the click only picks the stage and the
    ''' set-up waits for the next tick. Where a group lets one item stay checked, the tests assert
    ''' that the item clicked before has lost its check.
    ''' </summary>
    Private Shared Function Marked(f As Form1) As Integer
        Return CInt(Game.Arr(f, "ch_Teki1_1_BW_V2_Val0_0_0_cnt").GetValue(60))
    End Function

    ''' <summary>Leaves a value that only InitData1_1 clears, to see whether a stage's set-up ran.</summary>
    Private Shared Sub Mark(f As Form1)
        ' Any value but 0 would do: it differs from what the set-up leaves there.
        Game.Arr(f, "ch_Teki1_1_BW_V2_Val0_0_0_cnt").SetValue(7, 60)
    End Sub

    <Fact>
    Public Sub TheMenuIsAttachedToTheGameWindow()
        Using f As Form1 = Game.Start()
            Assert.NotNull(f.ContextMenuStrip)
            ' Same compares references, so the window's menu must be the very ContextMenuStrip1
            ' field and not another strip.
            Assert.Same(Game.Get(f, "ContextMenuStrip1"), f.ContextMenuStrip)
        End Using
    End Sub

    <Fact>
    Public Sub StageItemsPickTheStageRestartItsClockAndRunItsSetUp()
        Using f As Form1 = Game.Start()
            ' before names the item that should lose its check at the next click; clicking stage 1
            ' first gives the loop a checked item to start from.
            Dim before As String = "Stage1ToolStripMenuItem"
            Game.Click(f, before)
            ' StageCd gives m_Back_No 8, one past stage 7.
            For Each pick In {Tuple.Create("Stage3ToolStripMenuItem", 3), Tuple.Create("Stage6ToolStripMenuItem", 6),
                              Tuple.Create("Stage7ToolStripMenuItem", 7), Tuple.Create("StageCdToolStripMenuItem", 8)}
                ' 1234 is far from 200, so reading 200 afterwards proves that the click reset the
                ' clock.
                Game.Set(f, "m_GameTime", 1234)
                Game.Click(f, pick.Item1)
                Assert.True(Game.Item(f, pick.Item1).Checked)
                Assert.False(Game.Item(f, before).Checked)
                Assert.Equal(pick.Item2, Game.Int(f, "m_Back_No"))
                Assert.Equal(200, Game.Int(f, "m_GameTime"))
                Mark(f)
                ' The set-up runs on this tick, which also moves the clock from 200 to 201.
                Game.Tick(f)
                Assert.Equal(0, Marked(f))
                Assert.Equal(201, Game.Int(f, "m_GameTime"))
                before = pick.Item1
            Next

            ' StageAll leads to the title: back number 0 and clock -1200, as the title return in
            ' the play tests.
            Game.Click(f, "StageAllToolStripMenuItem")
            Assert.Equal(0, Game.Int(f, "m_Back_No"))
            Assert.Equal(-1200, Game.Int(f, "m_GameTime"))
            Assert.False(Game.Item(f, before).Checked)

            ' A second click unchecks the item and leaves the game as it is.
            Game.Set(f, "m_GameTime", -500)
            ' No tick follows, so a 7 afterwards shows that the unchecking click ran no set-up.
            Mark(f)
            Game.Click(f, "StageAllToolStripMenuItem")
            Assert.False(Game.Item(f, "StageAllToolStripMenuItem").Checked)
            Assert.Equal(-500, Game.Int(f, "m_GameTime"))
            Assert.Equal(7, Marked(f))
        End Using
    End Sub

    <Fact>
    Public Sub TimerItemsSetTheIntervalAndStopHaltsTheTicks()
        Using f As Form1 = Game.Start()
            Dim timer = DirectCast(Game.Get(f, "Timer1"), Timer)
            ' The item's number goes straight into Timer1.Interval, here 50.
            Game.Click(f, "Timer50ToolStripMenuItem")
            Assert.Equal(50, timer.Interval)
            Game.Click(f, "Timer10ToolStripMenuItem")
            Assert.Equal(10, timer.Interval)
            ' Only the interval just picked stays checked.
            Assert.False(Game.Item(f, "Timer50ToolStripMenuItem").Checked)

            ' StopOn disables Timer1 and StopOff enables it again.
            Game.Click(f, "StopOnToolStripMenuItem")
            Assert.False(timer.Enabled)
            Game.Click(f, "StopOffToolStripMenuItem")
            Assert.True(timer.Enabled)
            Assert.False(Game.Item(f, "StopOnToolStripMenuItem").Checked)
        End Using
    End Sub

    <Fact>
    Public Sub PlayerItemsSetTheShipsAndShotItemsPickShipAndShot()
        Using f As Form1 = Game.Start()
            Game.Click(f, "JikiSuu3ToolStripMenuItem")
            Assert.Equal(3, Game.Int(f, "m_Jiki_Suu"))
            Game.Click(f, "JIkiSuu100ToolStripMenuItem")
            Assert.Equal(100, Game.Int(f, "m_Jiki_Suu"))
            Assert.False(Game.Item(f, "JikiSuu3ToolStripMenuItem").Checked)

            ' Zeroing the flag first lets the 1 read after the click prove that ShotNo3 set it;
            ' the item picks ship 3 but shot number 1.
            Game.Set(f, "ch_Jiki1_1_Shot1_1_Py_Ft", 0)
            Game.Click(f, "ShotNo3ToolStripMenuItem")
            Assert.Equal(3, Game.Int(f, "m_Jiki_No"))
            Assert.Equal(1, Game.Int(f, "ch_Jiki1_1_Shot1_1_No"))
            Assert.Equal(1, Game.Int(f, "ch_Jiki1_1_Shot1_1_Py_Ft"))
        End Using
    End Sub

    <Fact>
    Public Sub SettingItemsSetTheirFlagsAndTheNextTickFollowsThem()
        Using f As Form1 = Game.Start()
            Game.Click(f, "MousePlayOffToolStripMenuItem")
            Assert.Equal(0, Game.Int(f, "m_Mouse_On"))
            Game.Click(f, "SFWideScreenToolStripMenuItem")
            Assert.Equal(1, Game.Int(f, "m_Screen_No"))
            Game.Click(f, "NormalScreenToolStripMenuItem")
            Assert.Equal(0, Game.Int(f, "m_Screen_No"))
            Game.Click(f, "KabegamiOffToolStripMenuItem")
            Assert.Equal(0, Game.Int(f, "m_Kabegami00_On"))
            Game.Click(f, "JikiTenmetuToolStripMenuItem")
            Assert.Equal(1, Game.Int(f, "m_Jiki1_1_Tenmetu1_1"))
            Game.Click(f, "MutekiModeToolStripMenuItem")
            Assert.Equal(1, Game.Int(f, "m_Muteki_Mode"))
            Game.Click(f, "CircleLineGageToolStripMenuItem")
            Assert.Equal(1, Game.Int(f, "m_Gage_On"))

            ' The score text of the play screen goes when Display → Score is unchecked.
            Game.PlayStage(f, "Stage1ToolStripMenuItem")
            ' A 150 by 25 box at (372, 10) of the canvas, where the score text is drawn.
            Dim scoreBox As New Rectangle(52 + 320, 10, 150, 25)
            Game.ClearCanvas(f)
            Game.Tick(f)
            Assert.True(Game.YellowPixels(f, scoreBox) > 0)
            ' The second click is the one that leaves the item unchecked, and the flag is read
            ' after it.
            Game.Click(f, "ScoreToolStripMenuItem")
            Game.Click(f, "ScoreToolStripMenuItem")
            Assert.Equal(0, Game.Int(f, "m_Score_On"))
            Game.ClearCanvas(f)
            Game.Tick(f)
            Assert.Equal(0, Game.YellowPixels(f, scoreBox))
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        ' No Using: Exit disposes the window itself, which is what the test asserts.
        Dim f As Form1 = Game.Start()
        Game.Click(f, "ExitToolStripMenuItem")
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub AboutVersionOpensTheVersionWindowAgainAndAgain()
        Using f As Form1 = Game.Start()
            ' Two rounds show that after a close the item opens the window again; Single asserts
            ' that just one version window is open each time.
            For round As Integer = 1 To 2
                Game.Click(f, "VersionNoToolStripMenuItem")
                Dim v As Version1 = Application.OpenForms.OfType(Of Version1)().Single()
                Assert.True(v.Visible)
                Assert.Contains(v.Controls.OfType(Of Label)(), Function(l) l.Text.Contains("Trial Edition Version 0.009"))
                v.Close()
                Assert.True(v.IsDisposed)
            Next
        End Using
    End Sub

End Class
