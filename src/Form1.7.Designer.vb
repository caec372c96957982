Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents JikiTenmetuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TimerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer5ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer10ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer15ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer20ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer25ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer30ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer35ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer40ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer45ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer50ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MouseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MousePlayOnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MousePlayOffToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ScreenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NormalScreenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SFWideScreenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KabegamiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KabegamiOnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KabegamiOffToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DisplayToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ScoreToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuuGageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CircleLineGageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StopToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StopOnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StopOffToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VersionNoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OptionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HahenenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MutekiModeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SpeedUpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ItemToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PlayerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu0ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu2ToolStripMenuItem As ToolStripMenuItem
End Class
