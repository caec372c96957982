Imports LayerRayVer4VB01

''' <summary>
''' The BW_V2 Val1 and Val2 shot waves of stages 6 and 7, fired by the stage scripts from the
''' enemies that Put_Ptn_Teki_No_06/07 put up.
''' </summary>
Public Class ShotWaveTests

    Private Shared Function ActiveCount(f As Form1, family As String, row As Integer) As Integer
        Dim active = Game.Arr(f, "ch_Teki1_1_BW_V2_" & family & "_0_0_active")
        Dim n As Integer = 0
        For j As Integer = 0 To 39
            If CInt(active.GetValue(row, j)) = 1 Then n += 1
        Next
        Return n
    End Function

    <Fact>
    Public Sub Stage6ScriptFiresVal1AndVal2FromEnemy30()
        Using f As Form1 = Game.Start()
            Game.PlayStage(f, "Stage6ToolStripMenuItem")
            Game.Set(f, "m_Muteki_Mode", 1)
            Game.Set(f, "m_GameTime", 1949)
            Dim sw = Diagnostics.Stopwatch.StartNew()
            Dim ticks As Integer = 0
            Do While ActiveCount(f, "Val1", 30) = 0 And ticks < 400
                Game.Tick(f)
                ticks += 1
            Loop
            Console.WriteLine("ticks " & ticks & " in " & sw.ElapsedMilliseconds)
            Assert.True(ActiveCount(f, "Val1", 30) > 0)
            For t As Integer = 1 To 6
                Game.Tick(f)
                Console.WriteLine("py " & CInt(Game.Arr(f, "ch_Teki1_1_Py").GetValue(30)) & " c1 " & CInt(Game.Arr(f, "ch_Teki1_1_BW_V2_Val1_0_0_cnt").GetValue(30)) & " c2 " & CInt(Game.Arr(f, "ch_Teki1_1_BW_V2_Val2_0_0_cnt").GetValue(30)) & " n1 " & ActiveCount(f, "Val1", 30) & " n2 " & ActiveCount(f, "Val2", 30))
            Next
            Assert.True(ActiveCount(f, "Val2", 30) > 0)
        End Using
    End Sub

End Class
