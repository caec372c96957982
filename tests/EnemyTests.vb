Imports LayerRayVer4VB01

''' <summary>
''' The enemies of stages 1 to 5, drawn and exploded by DisplayEnemy55_St1_5, and those of stages
''' 6 and 7, drawn and exploded by DisplayEnemy0_55_St6/St7.
''' </summary>
Public Class EnemyTests

    Private Shared Function Slot(f As Form1, name As String, i As Integer) As Integer
        Return CInt(Game.Arr(f, name).GetValue(i))
    End Function

    ''' <summary>Ticks until the enemy in slot i has come down to Py 200.</summary>
    Private Shared Sub ComeDown(f As Form1, i As Integer)
        Dim t As Integer = 0
        Do While Slot(f, "ch_Teki1_1_Py", i) < 200 And t < 300
            Game.Tick(f)
            t += 1
        Loop
        Assert.Equal(1, Slot(f, "ch_Teki1_1_Active", i))
    End Sub

    ''' <summary>Puts one of the player's shots just under enemy i and runs the tick that moves it.</summary>
    Private Shared Sub Shoot(f As Form1, i As Integer)
        Game.Arr(f, "ch_Jiki1_1_Shot1_1_Px").SetValue(CDbl(Slot(f, "ch_Teki1_1_Px", i)), 0)
        Game.Arr(f, "ch_Jiki1_1_Shot1_1_Py").SetValue(CDbl(Slot(f, "ch_Teki1_1_Py", i) + 40), 0)
        Game.Arr(f, "ch_Jiki1_1_Shot1_1_Active").SetValue(1, 0)
        Game.Tick(f)
    End Sub

    <Fact>
    Public Sub Stage1EnemyIsDrawnWhereItStandsThenExplodesScoresAndLeaves()
        Using f As Form1 = Game.Start()
            Dim red As Color = Game.Paint(f, "PicTeki1_0_1", Color.Red)
            Game.PlayStage(f, "Stage1ToolStripMenuItem")
            Game.Set(f, "m_GameTime", 339)
            Game.Tick(f)
            Assert.Equal(1, Slot(f, "ch_Teki1_1_Active", 2))
            ComeDown(f, 2)
            Dim x As Integer = Slot(f, "ch_Teki1_1_Px", 2) + 15
            Dim y As Integer = Slot(f, "ch_Teki1_1_Py", 2) + 15
            Game.ClearCanvas(f)
            Game.Tick(f)
            Assert.Equal(red.ToArgb(), Game.Canvas(f).GetPixel(x, y).ToArgb())

            ' A shot of the player's that reaches the enemy marks it; its explosion step then runs
            ' once a tick until the slot is freed and the enemy scored.
            Shoot(f, 2)
            Assert.Equal(1, Slot(f, "ch_Teki1_1_BonBon", 2))
            Dim score As Integer = Game.Int(f, "m_Score_p1")
            Dim kills As Integer = Game.Int(f, "m_Gekituisuu")
            Dim t As Integer = 0
            Do While Slot(f, "ch_Teki1_1_Active", 2) = 1 And t < 40
                Game.Tick(f)
                t += 1
            Loop
            Assert.Equal(0, Slot(f, "ch_Teki1_1_Active", 2))
            Assert.Equal(23, Slot(f, "ch_Teki1_1_BonBon_Cnt", 2))
            ' (32 + (2 + slot) * 2) * ship 1 * stage 1
            Assert.Equal(score + 40, Game.Int(f, "m_Score_p1"))
            Assert.Equal(kills + 1, Game.Int(f, "m_Gekituisuu"))
        End Using
    End Sub

    <Fact>
    Public Sub Stage6EnemyIsDrawnAndExplodedByItsOwnRoutineOnly()
        Using f As Form1 = Game.Start()
            Dim red As Color = Game.Paint(f, "PicSt6_Hou0_0", Color.Red)
            Game.Paint(f, "PicTeki1_0_1", Color.Blue)
            Game.PlayStage(f, "Stage6ToolStripMenuItem")
            Game.Set(f, "m_GameTime", 339)
            Game.Tick(f)
            ComeDown(f, 2)
            Dim x As Integer = Slot(f, "ch_Teki1_1_Px", 2) + 15
            Dim y As Integer = Slot(f, "ch_Teki1_1_Py", 2) + 15
            Game.ClearCanvas(f)
            Game.Tick(f)
            ' The stage 6 routine draws slot 2; the stage 1-5 routine, which would draw Szak1
            ' there, draws nothing on this stage.
            Assert.Equal(red.ToArgb(), Game.Canvas(f).GetPixel(x, y).ToArgb())

            Shoot(f, 2)
            Assert.Equal(1, Slot(f, "ch_Teki1_1_BonBon", 2))
            Dim score As Integer = Game.Int(f, "m_Score_p1")
            ' One explosion step a tick: had a second routine run it too, the slot would be
            ' freed in half the ticks.
            Game.Tick(f, 10)
            Assert.Equal(1, Slot(f, "ch_Teki1_1_Active", 2))
            Game.Tick(f, 12)
            Assert.Equal(0, Slot(f, "ch_Teki1_1_Active", 2))
            Assert.Equal(score + 40 * 6, Game.Int(f, "m_Score_p1"))
        End Using
    End Sub

    <Fact>
    Public Sub Stage7EnemyFiresItsWaveAndIsDrawnThenExplodesAndScores()
        Using f As Form1 = Game.Start()
            Dim red As Color = Game.Paint(f, "PicSt7_Sfs0_0", Color.Red)
            Dim green As Color = Game.Paint(f, "PicSt7_Sfs0_0_Val02", Color.Lime)
            Game.PlayStage(f, "Stage7ToolStripMenuItem")
            Game.Set(f, "m_GameTime", 339)
            Game.Tick(f)
            ComeDown(f, 0)
            ' From tick 500 the stage 7 script fires the BW_V2 Val0 wave from slot 0.
            Dim active = Game.Arr(f, "ch_Teki1_1_BW_V2_Val0_0_0_active")
            Dim xs = Game.Arr(f, "ch_Teki1_1_BW_V2_Val0_0_0_x")
            Dim ys = Game.Arr(f, "ch_Teki1_1_BW_V2_Val0_0_0_y")
            Dim j As Integer = -1
            Do While j < 0 And Game.Int(f, "m_GameTime") < 700
                Game.Tick(f)
                j = Enumerable.Range(0, 40).Where(Function(k) CInt(active.GetValue(0, k)) = 1 And CDbl(ys.GetValue(0, k)) > 30).DefaultIfEmpty(-1).First()
            Loop
            Dim sx As Integer = CInt(xs.GetValue(0, j))
            Dim sy As Integer = CInt(ys.GetValue(0, j))
            Dim x As Integer = Slot(f, "ch_Teki1_1_Px", 0) + 15
            Dim y As Integer = Slot(f, "ch_Teki1_1_Py", 0) + 15
            Game.ClearCanvas(f)
            Game.Tick(f)
            Assert.Equal(green.ToArgb(), Game.Canvas(f).GetPixel(sx, sy).ToArgb())
            Assert.Equal(red.ToArgb(), Game.Canvas(f).GetPixel(x, y).ToArgb())

            Shoot(f, 0)
            Dim score As Integer = Game.Int(f, "m_Score_p1")
            Game.Tick(f, 22)
            Assert.Equal(0, Slot(f, "ch_Teki1_1_Active", 0))
            ' (32 + (2 + 0) * 2) * ship 1 * stage 7
            Assert.Equal(score + 36 * 7, Game.Int(f, "m_Score_p1"))
        End Using
    End Sub

    <Fact>
    Public Sub Stage7ShooterBesideThePlayAreaHoldsItsFire()
        Using f As Form1 = Game.Start()
            Game.PlayStage(f, "Stage7ToolStripMenuItem")
            Game.Set(f, "m_GameTime", 600)
            ' Slot 19 stands left of the play area, which starts at x = WG + 10.
            For t As Integer = 1 To 80
                Game.Arr(f, "ch_Teki1_1_Px").SetValue(200, 19)
                Game.Arr(f, "ch_Teki1_1_Py").SetValue(300, 19)
                Game.Call(f, "Put_Ptn_Teki1_1_Tama_St7")
            Next
            Dim active = Game.Arr(f, "ch_Teki1_1_BW_V2_Val0_0_0_active")
            Assert.All(Enumerable.Range(0, 40), Sub(k) Assert.Equal(0, CInt(active.GetValue(19, k))))
        End Using
    End Sub

End Class
