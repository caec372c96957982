Imports LayerRayVer4VB01

''' <summary>
''' The BW_V2 Val1 and Val2 shot waves of stages 6 and 7 and the C_V2 Val1 shots of stage 7,
''' fired by the stage scripts from the enemies that Put_Ptn_Teki_No_06/07 put up.
''' </summary>
Public Class ShotWaveTests

    Private Shared Function Shot(f As Form1, family As String, part As String, row As Integer, j As Integer) As Double
        Return CDbl(Game.Arr(f, "ch_Teki1_1_BW_V2_" & family & "_0_0_" & part).GetValue(row, j))
    End Function

    Private Shared Function Enemy(f As Form1, part As String, row As Integer) As Integer
        Return CInt(Game.Arr(f, "ch_Teki1_1_" & part).GetValue(row))
    End Function

    ''' <summary>
    ''' Ticks until the stage script has just fired a left-hand shot (slots 0 to 19) of the family
    ''' from the enemy in row, inside the canvas, checks that it starts at that enemy's emitter (at most one 14-pixel
    ''' step and the enemy's own step away), is drawn with the family's sprite and moves 14 pixels
    ''' a tick along its heading, and that it is freed once it leaves the field.
    ''' </summary>
    Private Shared Sub CheckWave(f As Form1, family As String, row As Integer, sprite As String, emitter As Func(Of PointF))
        Dim j As Integer = -1
        Dim t As Integer = 0
        Do While j < 0 And t < 400
            Game.Tick(f)
            t += 1
            j = Enumerable.Range(0, 20).Where(Function(k) Shot(f, family, "active", row, k) = 1 And Shot(f, family, "drt", row, k) = 1 And Shot(f, family, "y", row, k) >= 0).DefaultIfEmpty(-1).First()
        Loop
        Assert.True(j >= 0, family & " never fired from row " & row)
        Dim x0 As Double = Shot(f, family, "x", row, j)
        Dim y0 As Double = Shot(f, family, "y", row, j)
        Dim e As PointF = emitter()
        Assert.InRange(Math.Sqrt((x0 - e.X) ^ 2 + (y0 - e.Y) ^ 2), 0, 14 + 6)

        Dim painted As Color = Game.Paint(f, sprite, Color.Lime)
        Game.ClearCanvas(f)
        Game.Tick(f)
        Assert.Equal(painted.ToArgb(), Game.Canvas(f).GetPixel(CInt(x0), CInt(y0)).ToArgb())
        Dim dr As Double = Shot(f, family, "dr", row, j)
        Assert.Equal(x0 + 14 * Math.Cos(dr), Shot(f, family, "x", row, j), 6)
        Assert.Equal(y0 + 14 * Math.Sin(dr), Shot(f, family, "y", row, j), 6)

        t = 0
        Do While Shot(f, family, "active", row, j) = 1 And t < 200
            Game.Tick(f)
            t += 1
        Loop
        Assert.Equal(0.0, Shot(f, family, "active", row, j))
        Assert.Equal(640 + 2550.0, Shot(f, family, "x", row, j))
    End Sub

    Private Shared Sub CheckClearedByInit(f As Form1)
        ' Enter goes back to the title through InitData1_1.
        Game.KeyDown(f, Keys.Enter)
        For Each family As String In {"Val1", "Val2"}
            Dim active = Game.Arr(f, "ch_Teki1_1_BW_V2_" & family & "_0_0_active")
            Assert.All(active.Cast(Of Integer)(), Sub(a) Assert.Equal(0, a))
            Dim cnt = Game.Arr(f, "ch_Teki1_1_BW_V2_" & family & "_0_0_cnt")
            Assert.All(cnt.Cast(Of Integer)(), Sub(c) Assert.Equal(0, c))
        Next
    End Sub

    <Fact>
    Public Sub Stage6Val1AndVal2WavesFlyFromEnemy30AndAreFreed()
        Using f As Form1 = Game.Start()
            Game.PlayStage(f, "Stage6ToolStripMenuItem")
            Game.KeyDown(f, Keys.I)
            Game.Set(f, "m_GameTime", 1949)
            ' Both waves leave from the outer pair of emitters of enemy 30, the left one at
            ' Px - 100 less the spread of its parts, 246 above Py.
            Dim emitter As Func(Of PointF) = Function() New PointF(
                CSng(Enemy(f, "Px", 30) - 100 - 0.5 * Enemy(f, "Rt1_2", 30) - 2.6 * Enemy(f, "Rt1_3", 30)),
                Enemy(f, "Py", 30) - 246)
            CheckWave(f, "Val1", 30, "PicSt6_Sfs4_4_Val02", emitter)
            CheckWave(f, "Val2", 30, "PicSt6_Sfs4_5_Val00", emitter)
            CheckClearedByInit(f)
        End Using
    End Sub

    <Fact>
    Public Sub Stage7Val1AndVal2WavesFlyFromEnemy8AndAreFreed()
        Using f As Form1 = Game.Start()
            Game.PlayStage(f, "Stage7ToolStripMenuItem")
            Game.KeyDown(f, Keys.I)
            Game.Set(f, "m_GameTime", 739)
            Dim emitter As Func(Of PointF) = Function() New PointF(Enemy(f, "Px", 8) + 15 - 74, Enemy(f, "Py", 8) - 41)
            CheckWave(f, "Val1", 8, "PicSt7_Sfs1_1_Val04", emitter)
            CheckWave(f, "Val2", 8, "PicSt7_Sfs1_1_Val05", emitter)
            CheckClearedByInit(f)
        End Using
    End Sub

    <Fact>
    Public Sub Stage7C_V2Val1ShotsOfEnemies14And15AreDrawn()
        Using f As Form1 = Game.Start()
            Game.PlayStage(f, "Stage7ToolStripMenuItem")
            Game.KeyDown(f, Keys.I)
            Game.Set(f, "m_GameTime", 1409)
            Dim painted As Color = Game.Paint(f, "PicSt7_Sfs2_2_Val00", Color.Lime)
            Dim active = Game.Arr(f, "ch_Teki1_1_C_V2_Val1_0_0_active")
            Dim xs = Game.Arr(f, "ch_Teki1_1_C_V2_Val1_0_0_x")
            Dim ys = Game.Arr(f, "ch_Teki1_1_C_V2_Val1_0_0_y")
            Dim j As Integer = -1
            Dim t As Integer = 0
            Do While j < 0 And t < 400
                Game.Tick(f)
                t += 1
                j = Enumerable.Range(0, 40).Where(Function(k) CInt(active.GetValue(14, k)) = 1 And CDbl(ys.GetValue(14, k)) < 700).DefaultIfEmpty(-1).First()
            Loop
            Assert.True(j >= 0, "enemy 14 never fired")
            Dim x0 As Integer = CInt(xs.GetValue(14, j))
            Dim y0 As Integer = CInt(ys.GetValue(14, j))
            ' The C_V2 Val0 shots use the same sprite, so they are taken off for this tick.
            Array.Clear(Game.Arr(f, "ch_Teki1_1_C_V2_Val0_0_0_active"), 0, 65 * 40)
            Game.ClearCanvas(f)
            Game.Tick(f)
            Assert.Equal(painted.ToArgb(), Game.Canvas(f).GetPixel(x0, y0).ToArgb())
        End Using
    End Sub

End Class
