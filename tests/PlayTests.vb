Imports LayerRayVer4VB01

''' <summary>
''' The jobs that run through code that was already whole: the title and stage 1 loop, keyboard
''' and mouse play, hits, lives and items, and the closing screens.
''' </summary>
Public Class PlayTests

    ''' <summary>
    ''' Plays the real game window tick by tick through Game, steering it with keys, mouse events
    ''' and menu clicks, and reading the score, ship, clock and canvas fields that each step
    ''' changes. Timing rests on m_GameTime: a test sets the clock just before the moment a screen
    ''' or event begins and then runs the exact number of ticks needed, so the asserted values
    ''' follow from simple arithmetic on that clock. InPlay and ShotAtShip build the state that
    ''' later ticks act on: InPlay enters stage 1 and brings the ship under control, and ShotAtShip
    ''' plants an enemy shot on the ship or takes it away. Tests that close the window create it
    ''' without Using, because the close itself disposes it.
    ''' </summary>
    Private Shared Function ShotsInFlight(f As Form1) As Integer
        Return Game.Arr(f, "ch_Jiki1_1_Shot1_1_Active").Cast(Of Integer)().Count(Function(a) a = 1)
    End Function

    ''' <summary>Enters stage 1 from the menu and runs it until the ship is under control (tick 291).</summary>
    Private Shared Function InPlay() As Form1
        Dim f As Form1 = Game.Start()
        Game.PlayStage(f, "Stage1ToolStripMenuItem")
        ' Set after PlayStage, whose tick leaves the clock at 201; ten ticks from 285 end at 295,
        ' past the 291 where control starts.
        Game.Set(f, "m_GameTime", 285)
        Game.Tick(f, 10)
        Return f
    End Function

    <Fact>
    Public Sub TitleRunsIntoStage1AndStage1BackToTheTitle()
        Using f As Form1 = Game.Start()
            ' A score left from an earlier run becomes the high score on the title, and entering
            ' stage 1 clears the score but not the high score.
            Game.Set(f, "m_Score_p1", 500)
            Game.Set(f, "m_HiScore_p1", 300)
            ' -805 plus 5 ticks reaches 0, as asserted; 200 more ticks hand over to stage 1 at
            ' clock 200, where the left-over 500 has raised the high score from 300.
            Game.Set(f, "m_GameTime", -805)
            Game.Tick(f, 5)
            Assert.Equal(0, Game.Int(f, "m_GameTime"))
            Game.Tick(f, 200)
            Assert.Equal(1, Game.Int(f, "m_Back_No"))
            Assert.Equal(200, Game.Int(f, "m_GameTime"))
            Assert.Equal(500, Game.Int(f, "m_HiScore_p1"))
            ' The tick after the hand-over runs the stage's set-up, which clears the score.
            Game.Tick(f)
            Assert.Equal(0, Game.Int(f, "m_Score_p1"))
            Assert.Equal(500, Game.Int(f, "m_HiScore_p1"))

            ' 4095 plus 4 ticks is 4099, still stage 1; the fifth tick, at 4100, returns to the
            ' title with the clock at -1200.
            Game.Set(f, "m_GameTime", 4095)
            Game.Tick(f, 4)
            Assert.Equal(1, Game.Int(f, "m_Back_No"))
            Game.Tick(f)
            Assert.Equal(0, Game.Int(f, "m_Back_No"))
            Assert.Equal(-1200, Game.Int(f, "m_GameTime"))
        End Using
    End Sub

    <Fact>
    Public Sub KeyboardSteersShootsAndPicksTheShip()
        Using f As Form1 = InPlay()
            Dim px As Integer = Game.Int(f, "ch_Jiki1_1_Px")
            Game.KeyDown(f, Keys.Left)
            ' Left held for 2 ticks moves the ship 16 pixels, 8 a tick; after the key is released,
            ' a tick leaves it where it is.
            Game.Tick(f, 2)
            Assert.Equal(px - 16, Game.Int(f, "ch_Jiki1_1_Px"))
            Game.KeyUp(f, Keys.Left)
            Game.Tick(f)
            Assert.Equal(px - 16, Game.Int(f, "ch_Jiki1_1_Px"))

            Game.KeyDown(f, Keys.Space)
            Game.Tick(f, 3)
            Assert.True(ShotsInFlight(f) > 0)
            ' The first active shot slot; its Py falling on the next tick shows that shots travel
            ' up.
            Dim i As Integer = Array.IndexOf(Game.Arr(f, "ch_Jiki1_1_Shot1_1_Active").Cast(Of Integer)().ToArray(), 1)
            Dim y As Double = CDbl(Game.Arr(f, "ch_Jiki1_1_Shot1_1_Py").GetValue(i))
            Game.Tick(f)
            Assert.True(CDbl(Game.Arr(f, "ch_Jiki1_1_Shot1_1_Py").GetValue(i)) < y)
            ' M stops the firing: the shots in flight leave and no new ones come. N resumes it.
            Game.KeyDown(f, Keys.M)
            ' 80 ticks are enough for every shot already in flight to leave.
            Game.Tick(f, 80)
            Assert.Equal(0, ShotsInFlight(f))
            Game.KeyDown(f, Keys.N)
            Game.Tick(f, 3)
            Assert.True(ShotsInFlight(f) > 0)
            Game.KeyUp(f, Keys.Space)
            Assert.Equal(0, Game.Int(f, "ch_Jiki1_1_Shot1_1_Py_Ft"))

            ' X, C, V and Z pick ships 2, 3, 4 and 1 on key down, with no tick needed.
            For Each pick In {Tuple.Create(Keys.X, 2), Tuple.Create(Keys.C, 3), Tuple.Create(Keys.V, 4), Tuple.Create(Keys.Z, 1)}
                Game.KeyDown(f, pick.Item1)
                Assert.Equal(pick.Item2, Game.Int(f, "m_Jiki_No"))
            Next

            ' Enter goes back to the title, where the arrows pick the ship only in ticks 101-200.
            Game.KeyDown(f, Keys.Enter)
            Assert.Equal(0, Game.Int(f, "m_Back_No"))
            Assert.Equal(-1200, Game.Int(f, "m_GameTime"))
            ' At clock 50 Up leaves ship 1; at 150 Up turns ship 1 into 3, and then Right turns 3
            ' into 2.
            Game.Set(f, "m_GameTime", 50)
            Game.KeyDown(f, Keys.Up)
            Assert.Equal(1, Game.Int(f, "m_Jiki_No"))
            Game.Set(f, "m_GameTime", 150)
            Game.KeyDown(f, Keys.Up)
            Assert.Equal(3, Game.Int(f, "m_Jiki_No"))
            Game.KeyDown(f, Keys.Right)
            Assert.Equal(2, Game.Int(f, "m_Jiki_No"))
        End Using
    End Sub

    <Fact>
    Public Sub OtherKeysSetTheirFlagsPauseAndClose()
        ' No Using, because Escape disposes the window at the end of the test.
        Dim f As Form1 = Game.Start()
        Dim timer = DirectCast(Game.Get(f, "Timer1"), Timer)
        Game.KeyDown(f, Keys.S)
        Assert.False(timer.Enabled)
        Game.KeyDown(f, Keys.A)
        Assert.True(timer.Enabled)

        ' Each key sets its flag and the next one in the pair resets it; each assert reads only
        ' the value the key just set, so the pairs run in this order.
        For Each k In {Tuple.Create(Keys.W, "m_Screen_No", 1), Tuple.Create(Keys.Q, "m_Screen_No", 0),
                       Tuple.Create(Keys.E, "m_Back_On", 0), Tuple.Create(Keys.R, "m_Back_On", 1),
                       Tuple.Create(Keys.I, "m_Muteki_Mode", 1), Tuple.Create(Keys.U, "m_Muteki_Mode", 0),
                       Tuple.Create(Keys.P, "m_Boss_Game_On", 1), Tuple.Create(Keys.O, "m_Boss_Game_On", 0),
                       Tuple.Create(Keys.F2, "m_Gage_On", 1), Tuple.Create(Keys.F1, "m_Gage_On", 0),
                       Tuple.Create(Keys.F4, "m_Gage_Y", 450), Tuple.Create(Keys.F3, "m_Gage_Y", 0),
                       Tuple.Create(Keys.F11, "m_Kabegami00_On", 0), Tuple.Create(Keys.F12, "m_Kabegami00_On", 1),
                       Tuple.Create(Keys.Y, "m_Laser_On", 1), Tuple.Create(Keys.T, "m_Laser_On", 0)}
            Game.KeyDown(f, k.Item1)
            Assert.Equal(k.Item3, Game.Int(f, k.Item2))
        Next
        ' F10 takes the border off and F9 makes the window sizable again.
        Game.KeyDown(f, Keys.F10)
        Assert.Equal(FormBorderStyle.None, f.FormBorderStyle)
        Game.KeyDown(f, Keys.F9)
        Assert.Equal(FormBorderStyle.Sizable, f.FormBorderStyle)

        Game.KeyDown(f, Keys.Escape)
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub MouseSteersInThePlayWindowAndClicksCycleTheShip()
        Using f As Form1 = Game.Start()
            Game.PlayStage(f, "Stage1ToolStripMenuItem")
            Dim px As Integer = Game.Int(f, "ch_Jiki1_1_Px")
            ' At the set-up clock of 201 a mouse move leaves the ship alone; at 300 it moves the
            ' ship.
            Game.Call(f, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 500, 400, 0))
            Assert.Equal(px, Game.Int(f, "ch_Jiki1_1_Px"))
            Game.Set(f, "m_GameTime", 300)
            Game.Call(f, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 500, 400, 0))
            ' Px is mouse x less 15, plus half of what 1280 exceeds the window width by; a window
            ' 1280 wide gives 500 - 15 = 485.
            Assert.Equal(CInt(500 - 15 + (1280 - f.Width) / 2), Game.Int(f, "ch_Jiki1_1_Px"))

            ' Each click's ship number is checked right after it, so the list fixes the exact
            ' order the clicks give.
            For Each ship In {1, 2, 3, 4, 1, 1}
                Game.Call(f, "OnClick", EventArgs.Empty)
                Assert.Equal(ship, Game.Int(f, "m_Jiki_No"))
            Next
            Game.Call(f, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal(1, Game.Int(f, "m_Jiki1_1_Tenmetu1_1"))
            Game.Call(f, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal(0, Game.Int(f, "m_Jiki1_1_Tenmetu1_1"))

            ' With mouse play off, moves, clicks and double-clicks change nothing.
            Game.Click(f, "MousePlayOffToolStripMenuItem")
            ' The ship number stays 1, as the last click left it.
            px = Game.Int(f, "ch_Jiki1_1_Px")
            Game.Call(f, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 700, 300, 0))
            Game.Call(f, "OnClick", EventArgs.Empty)
            Game.Call(f, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal(px, Game.Int(f, "ch_Jiki1_1_Px"))
            Assert.Equal(1, Game.Int(f, "m_Jiki_No"))
            Assert.Equal(0, Game.Int(f, "m_Jiki1_1_Tenmetu1_1"))
        End Using
    End Sub

    ''' <summary>Puts a standing enemy shot (BW_V2 Val0, row 50) on the ship's hit box.</summary>
    Private Shared Sub ShotAtShip(f As Form1, active As Integer)
        ' Row 50, column 0, at Px + 30 and Py + 50 with no speed, so it stays on the ship; passing
        ' 0 for active takes it off again.
        Game.Arr(f, "ch_Teki1_1_BW_V2_Val0_0_0_x").SetValue(CDbl(Game.Int(f, "ch_Jiki1_1_Px") + 30), 50, 0)
        Game.Arr(f, "ch_Teki1_1_BW_V2_Val0_0_0_y").SetValue(CDbl(Game.Int(f, "ch_Jiki1_1_Py") + 50), 50, 0)
        Game.Arr(f, "ch_Teki1_1_BW_V2_Val0_0_0_dx").SetValue(0, 50, 0)
        Game.Arr(f, "ch_Teki1_1_BW_V2_Val0_0_0_dy").SetValue(0, 50, 0)
        Game.Arr(f, "ch_Teki1_1_BW_V2_Val0_0_0_active").SetValue(active, 50, 0)
    End Sub

    <Fact>
    Public Sub ItemsTakeEffectAndEnemyShotsCostShipsUntilGameOver()
        Using f As Form1 = Game.Start()
            ' Late in stage 6, when its script puts up no more enemies.
            Game.PlayStage(f, "Stage6ToolStripMenuItem")
            ' The stage's set-up tick runs first, then the clock jumps to 3500.
            Game.Set(f, "m_GameTime", 3500)
            Game.Tick(f)

            ' An item that reaches the ship is picked up: it scores 24 + ship and speeds the ship up.
            Dim score As Integer = Game.Int(f, "m_Score_p1")
            ' The item is placed at Px + 25 and Py + 30 in row 5, column 0; the score rises by 25,
            ' which is 24 plus ship 1, and the ship's Dx goes from 8 to 9.
            Game.Arr(f, "ch_Item1_1_x").SetValue(Game.Int(f, "ch_Jiki1_1_Px") + 25, 5, 0)
            Game.Arr(f, "ch_Item1_1_y").SetValue(Game.Int(f, "ch_Jiki1_1_Py") + 30, 5, 0)
            Game.Arr(f, "ch_Item1_1_Active").SetValue(1, 5, 0)
            Game.Tick(f, 25)
            Assert.Equal(score + 25, Game.Int(f, "m_Score_p1"))
            Assert.Equal(1, Game.Int(f, "m_Itemusuu"))
            Game.KeyDown(f, Keys.Right)
            Assert.Equal(8 + 1, Game.Int(f, "ch_Jiki1_1_Dx"))
            Game.KeyUp(f, Keys.Right)

            ' Invincible mode: a shot that reaches the ship costs nothing.
            Game.KeyDown(f, Keys.I)
            ShotAtShip(f, 1)
            Game.Tick(f, 25)
            Assert.Equal(5, Game.Int(f, "m_Jiki_Suu"))
            Game.KeyDown(f, Keys.U)
            ' U ends invincible mode, and clearing the ship's BonBon flag lets the shot still
            ' standing there cost one ship: 5 become 4.
            Game.Set(f, "ch_Jiki1_1_BonBon", 0)
            Game.Tick(f, 25)
            Assert.Equal(4, Game.Int(f, "m_Jiki_Suu"))
            ShotAtShip(f, 0)
            ' With the shot removed, 180 ticks pass before the test of the last ship.
            Game.Tick(f, 180)

            ' Losing the last ship leads to the game-over display, after which the ships return.
            Game.Click(f, "JikiSuu1ToolStripMenuItem")
            ' With 1 ship set from the menu, a single tick with the shot on the ship is enough;
            ' the shot is then taken away.
            ShotAtShip(f, 1)
            Game.Tick(f)
            ShotAtShip(f, 0)
            Dim banner As Color = Game.Paint(f, "PicGameOver_J01", Color.Red)
            ' 109 ticks later the ship's Active is 2 and the painted game-over banner is on the
            ' canvas; 100 more ticks bring Active back to 1 with 5 ships.
            Game.Tick(f, 19 + 90)
            Assert.Equal(2, Game.Int(f, "ch_Jiki1_1_Active"))
            Assert.True(Game.PixelsOf(f, banner) > 0)
            Game.Tick(f, 100)
            Assert.Equal(1, Game.Int(f, "ch_Jiki1_1_Active"))
            Assert.Equal(5, Game.Int(f, "m_Jiki_Suu"))
        End Using
    End Sub

    <Fact>
    Public Sub RecordAndRankingScreensRunOnTheirClock()
        Using f As Form1 = Game.Start()
            Game.PlayStage(f, "Stage5ToolStripMenuItem")
            ' One tick from 229 to 230 draws yellow text in the box at (95, 30).
            Game.Set(f, "m_GameTime", 229)
            Game.ClearCanvas(f)
            Game.Tick(f)
            Assert.True(Game.YellowPixels(f, New Rectangle(95, 30, 150, 20)) > 0)

            ' At 3450 the box at (338, 35) holds yellow text; at 3901 it holds none.
            Game.Set(f, "m_GameTime", 3449)
            Game.ClearCanvas(f)
            Game.Tick(f)
            Assert.True(Game.YellowPixels(f, New Rectangle(320 + 18, 35, 30, 15)) > 0)
            Game.Set(f, "m_GameTime", 3900)
            Game.ClearCanvas(f)
            Game.Tick(f)
            Assert.Equal(0, Game.YellowPixels(f, New Rectangle(320 + 18, 35, 30, 15)))
        End Using
    End Sub

    <Fact>
    Public Sub StageCdRunsItsPicturesAndStaffRollOnItsClock()
        Using f As Form1 = Game.Start()
            Dim first As Color = Game.Paint(f, "PicCdCg03", Color.Red)
            Dim last As Color = Game.Paint(f, "PicText_EndCd00", Color.Blue)
            Game.PlayStage(f, "StageCdToolStripMenuItem")
            ' Two ticks from 1197 reach 1199, with the staff roll at Py 820; it rises 2 pixels a
            ' tick, so 150 more ticks leave it at 520.
            Game.Set(f, "m_GameTime", 1197)
            Game.Tick(f, 2)
            Assert.Equal(720 + 100, Game.Int(f, "ch_StaffRoll1_1_Py"))
            Game.Tick(f, 150)
            Assert.Equal(720 + 100 - 2 * 150, Game.Int(f, "ch_StaffRoll1_1_Py"))
            Assert.True(Game.PixelsOf(f, first) > 0)
            Game.ClearCanvas(f)
            Game.Tick(f)
            ' Yellow staff-roll text in the 640 by 300 box at (320, 400).
            Assert.True(Game.YellowPixels(f, New Rectangle(320, 400, 640, 300)) > 0)

            ' One tick to 2900 draws the last picture.
            Game.Set(f, "m_GameTime", 2899)
            Game.Tick(f)
            Assert.True(Game.PixelsOf(f, last) > 0)
        End Using
    End Sub

End Class
