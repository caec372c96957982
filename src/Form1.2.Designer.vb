Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'PicTeki2_0_14_Val01
        '
        Me.PicTeki2_0_14_Val01.Visible = False
        '
        'PicTeki1_0_8_Val00
        '
        Me.PicTeki1_0_8_Val00.Location = New System.Drawing.Point(568, 49)
        Me.PicTeki1_0_8_Val00.Name = "PicTeki1_0_8_Val00"
        Me.PicTeki1_0_8_Val00.Size = New System.Drawing.Size(13, 14)
        Me.PicTeki1_0_8_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_8_Val00.TabIndex = 95
        Me.PicTeki1_0_8_Val00.TabStop = False
        Me.PicTeki1_0_8_Val00.Visible = False
        '
        'PicTeki1_0_8_Val01
        '
        Me.PicTeki1_0_8_Val01.Location = New System.Drawing.Point(587, 50)
        Me.PicTeki1_0_8_Val01.Name = "PicTeki1_0_8_Val01"
        Me.PicTeki1_0_8_Val01.Size = New System.Drawing.Size(14, 13)
        Me.PicTeki1_0_8_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_8_Val01.TabIndex = 96
        Me.PicTeki1_0_8_Val01.TabStop = False
        Me.PicTeki1_0_8_Val01.Visible = False
        '
        'PicTeki1_0_8_Val02
        '
        Me.PicTeki1_0_8_Val02.Location = New System.Drawing.Point(607, 50)
        Me.PicTeki1_0_8_Val02.Name = "PicTeki1_0_8_Val02"
        Me.PicTeki1_0_8_Val02.Size = New System.Drawing.Size(12, 13)
        Me.PicTeki1_0_8_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_8_Val02.TabIndex = 97
        Me.PicTeki1_0_8_Val02.TabStop = False
        Me.PicTeki1_0_8_Val02.Visible = False
        '
        'PicTeki2_0_15_Val00
        '
        Me.PicTeki2_0_15_Val00.Location = New System.Drawing.Point(625, 49)
        Me.PicTeki2_0_15_Val00.Name = "PicTeki2_0_15_Val00"
        Me.PicTeki2_0_15_Val00.Size = New System.Drawing.Size(12, 14)
        Me.PicTeki2_0_15_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_15_Val00.TabIndex = 98
        Me.PicTeki2_0_15_Val00.TabStop = False
        Me.PicTeki2_0_15_Val00.Visible = False
        '
        'PicTeki2_0_15_Val01
        '
        Me.PicTeki2_0_15_Val01.Location = New System.Drawing.Point(643, 50)
        Me.PicTeki2_0_15_Val01.Name = "PicTeki2_0_15_Val01"
        Me.PicTeki2_0_15_Val01.Size = New System.Drawing.Size(13, 13)
        Me.PicTeki2_0_15_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_15_Val01.TabIndex = 99
        Me.PicTeki2_0_15_Val01.TabStop = False
        Me.PicTeki2_0_15_Val01.Visible = False
        '
        'PicTeki1_0_7_Val00
        '
        Me.PicTeki1_0_7_Val00.Location = New System.Drawing.Point(662, 50)
        Me.PicTeki1_0_7_Val00.Name = "PicTeki1_0_7_Val00"
        Me.PicTeki1_0_7_Val00.Size = New System.Drawing.Size(14, 13)
        Me.PicTeki1_0_7_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_7_Val00.TabIndex = 100
        Me.PicTeki1_0_7_Val00.TabStop = False
        Me.PicTeki1_0_7_Val00.Visible = False
        '
        'PicTeki1_0_7_Val01
        '
        Me.PicTeki1_0_7_Val01.Location = New System.Drawing.Point(682, 50)
        Me.PicTeki1_0_7_Val01.Name = "PicTeki1_0_7_Val01"
        Me.PicTeki1_0_7_Val01.Size = New System.Drawing.Size(13, 13)
        Me.PicTeki1_0_7_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_7_Val01.TabIndex = 101
        Me.PicTeki1_0_7_Val01.TabStop = False
        Me.PicTeki1_0_7_Val01.Visible = False
        '
        'PicTeki1_0_7_Val02
        '
        Me.PicTeki1_0_7_Val02.Location = New System.Drawing.Point(701, 50)
        Me.PicTeki1_0_7_Val02.Name = "PicTeki1_0_7_Val02"
        Me.PicTeki1_0_7_Val02.Size = New System.Drawing.Size(13, 13)
        Me.PicTeki1_0_7_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_7_Val02.TabIndex = 102
        Me.PicTeki1_0_7_Val02.TabStop = False
        Me.PicTeki1_0_7_Val02.Visible = False
        '
        'PicTeki2_0_15_Val02
        '
        Me.PicTeki2_0_15_Val02.Location = New System.Drawing.Point(720, 50)
        Me.PicTeki2_0_15_Val02.Name = "PicTeki2_0_15_Val02"
        Me.PicTeki2_0_15_Val02.Size = New System.Drawing.Size(13, 13)
        Me.PicTeki2_0_15_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_15_Val02.TabIndex = 103
        Me.PicTeki2_0_15_Val02.TabStop = False
        Me.PicTeki2_0_15_Val02.Visible = False
        '
        'PicKiroku0_1
        '
        Me.PicKiroku0_1.Location = New System.Drawing.Point(739, 50)
        Me.PicKiroku0_1.Name = "PicKiroku0_1"
        Me.PicKiroku0_1.Size = New System.Drawing.Size(13, 13)
        Me.PicKiroku0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKiroku0_1.TabIndex = 104
        Me.PicKiroku0_1.TabStop = False
        Me.PicKiroku0_1.Visible = False
        '
        'PicItem0_0
        '
        Me.PicItem0_0.Location = New System.Drawing.Point(758, 50)
        Me.PicItem0_0.Name = "PicItem0_0"
        Me.PicItem0_0.Size = New System.Drawing.Size(14, 13)
        Me.PicItem0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicItem0_0.TabIndex = 105
        Me.PicItem0_0.TabStop = False
        Me.PicItem0_0.Visible = False
        '
        'PicJiki1_1_Kou1_1_1
        '
        Me.PicJiki1_1_Kou1_1_1.Location = New System.Drawing.Point(778, 50)
        Me.PicJiki1_1_Kou1_1_1.Name = "PicJiki1_1_Kou1_1_1"
        Me.PicJiki1_1_Kou1_1_1.Size = New System.Drawing.Size(13, 13)
        Me.PicJiki1_1_Kou1_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1_Kou1_1_1.TabIndex = 106
        Me.PicJiki1_1_Kou1_1_1.TabStop = False
        Me.PicJiki1_1_Kou1_1_1.Visible = False
        '
        'PicZsBon_h14
        '
        Me.PicZsBon_h14.Location = New System.Drawing.Point(797, 50)
        Me.PicZsBon_h14.Name = "PicZsBon_h14"
        Me.PicZsBon_h14.Size = New System.Drawing.Size(15, 13)
        Me.PicZsBon_h14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZsBon_h14.TabIndex = 107
        Me.PicZsBon_h14.TabStop = False
        Me.PicZsBon_h14.Visible = False
        '
        'PicGameOver1_1
        '
        Me.PicGameOver1_1.Location = New System.Drawing.Point(818, 50)
        Me.PicGameOver1_1.Name = "PicGameOver1_1"
        Me.PicGameOver1_1.Size = New System.Drawing.Size(14, 13)
        Me.PicGameOver1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGameOver1_1.TabIndex = 108
        Me.PicGameOver1_1.TabStop = False
        Me.PicGameOver1_1.Visible = False
        '
        'PicKz_Staff_00
        '
        Me.PicKz_Staff_00.Location = New System.Drawing.Point(838, 50)
        Me.PicKz_Staff_00.Name = "PicKz_Staff_00"
        Me.PicKz_Staff_00.Size = New System.Drawing.Size(13, 13)
        Me.PicKz_Staff_00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKz_Staff_00.TabIndex = 109
        Me.PicKz_Staff_00.TabStop = False
        Me.PicKz_Staff_00.Visible = False
        '
        'PicRanking0_1
        '
        Me.PicRanking0_1.Location = New System.Drawing.Point(857, 50)
        Me.PicRanking0_1.Name = "PicRanking0_1"
        Me.PicRanking0_1.Size = New System.Drawing.Size(14, 13)
        Me.PicRanking0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicRanking0_1.TabIndex = 110
        Me.PicRanking0_1.TabStop = False
        Me.PicRanking0_1.Visible = False
        '
        'PicLayerImage1_1
        '
        Me.PicLayerImage1_1.Location = New System.Drawing.Point(877, 50)
        Me.PicLayerImage1_1.Name = "PicLayerImage1_1"
        Me.PicLayerImage1_1.Size = New System.Drawing.Size(14, 13)
        Me.PicLayerImage1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLayerImage1_1.TabIndex = 111
        Me.PicLayerImage1_1.TabStop = False
        Me.PicLayerImage1_1.Visible = False
        '
        'PicCd_Im_0_1
        '
        Me.PicCd_Im_0_1.Location = New System.Drawing.Point(897, 50)
        Me.PicCd_Im_0_1.Name = "PicCd_Im_0_1"
        Me.PicCd_Im_0_1.Size = New System.Drawing.Size(15, 13)
        Me.PicCd_Im_0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCd_Im_0_1.TabIndex = 112
        Me.PicCd_Im_0_1.TabStop = False
        Me.PicCd_Im_0_1.Visible = False
        '
        'PicCd_Im_0_2
        '
        Me.PicCd_Im_0_2.Location = New System.Drawing.Point(918, 50)
        Me.PicCd_Im_0_2.Name = "PicCd_Im_0_2"
        Me.PicCd_Im_0_2.Size = New System.Drawing.Size(14, 13)
        Me.PicCd_Im_0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCd_Im_0_2.TabIndex = 113
        Me.PicCd_Im_0_2.TabStop = False
        Me.PicCd_Im_0_2.Visible = False
        '
        'PicCd_Im_0_3
        '
        Me.PicCd_Im_0_3.Location = New System.Drawing.Point(938, 50)
        Me.PicCd_Im_0_3.Name = "PicCd_Im_0_3"
        Me.PicCd_Im_0_3.Size = New System.Drawing.Size(14, 13)
        Me.PicCd_Im_0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCd_Im_0_3.TabIndex = 114
        Me.PicCd_Im_0_3.TabStop = False
        Me.PicCd_Im_0_3.Visible = False
        '
        'PicCd_Im_0_4
        '
        Me.PicCd_Im_0_4.Location = New System.Drawing.Point(958, 50)
        Me.PicCd_Im_0_4.Name = "PicCd_Im_0_4"
        Me.PicCd_Im_0_4.Size = New System.Drawing.Size(12, 13)
        Me.PicCd_Im_0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCd_Im_0_4.TabIndex = 115
        Me.PicCd_Im_0_4.TabStop = False
        Me.PicCd_Im_0_4.Visible = False
        '
        'PicEndText0_1
        '
        Me.PicEndText0_1.Location = New System.Drawing.Point(976, 50)
        Me.PicEndText0_1.Name = "PicEndText0_1"
        Me.PicEndText0_1.Size = New System.Drawing.Size(13, 13)
        Me.PicEndText0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndText0_1.TabIndex = 116
        Me.PicEndText0_1.TabStop = False
        Me.PicEndText0_1.Visible = False
        '
        'PicEndText0_2
        '
        Me.PicEndText0_2.Location = New System.Drawing.Point(995, 50)
        Me.PicEndText0_2.Name = "PicEndText0_2"
        Me.PicEndText0_2.Size = New System.Drawing.Size(14, 13)
        Me.PicEndText0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndText0_2.TabIndex = 117
        Me.PicEndText0_2.TabStop = False
        Me.PicEndText0_2.Visible = False
        '
        'PicEndText0_3
        '
        Me.PicEndText0_3.Location = New System.Drawing.Point(1015, 50)
        Me.PicEndText0_3.Name = "PicEndText0_3"
        Me.PicEndText0_3.Size = New System.Drawing.Size(14, 13)
        Me.PicEndText0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndText0_3.TabIndex = 118
        Me.PicEndText0_3.TabStop = False
        Me.PicEndText0_3.Visible = False
        '
        'PicJiki1_1_t1_1
        '
        Me.PicJiki1_1_t1_1.Location = New System.Drawing.Point(1035, 50)
        Me.PicJiki1_1_t1_1.Name = "PicJiki1_1_t1_1"
        Me.PicJiki1_1_t1_1.Size = New System.Drawing.Size(15, 13)
        Me.PicJiki1_1_t1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1_t1_1.TabIndex = 119
        Me.PicJiki1_1_t1_1.TabStop = False
        Me.PicJiki1_1_t1_1.Visible = False
        '
        'PicGameOver_J01
        '
        Me.PicGameOver_J01.Location = New System.Drawing.Point(1056, 50)
        Me.PicGameOver_J01.Name = "PicGameOver_J01"
        Me.PicGameOver_J01.Size = New System.Drawing.Size(15, 13)
        Me.PicGameOver_J01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGameOver_J01.TabIndex = 120
        Me.PicGameOver_J01.TabStop = False
        Me.PicGameOver_J01.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.FormToolStripMenuItem, Me.JikiToolStripMenuItem, Me.PlayerToolStripMenuItem, Me.ShotToolStripMenuItem, Me.TimerToolStripMenuItem, Me.MouseToolStripMenuItem, Me.ScreenToolStripMenuItem, Me.KabegamiToolStripMenuItem, Me.DisplayToolStripMenuItem, Me.StopToolStripMenuItem, Me.OptionToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(147, 316)
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Stage1ToolStripMenuItem, Me.Stage2ToolStripMenuItem, Me.Stage3ToolStripMenuItem, Me.Stage4ToolStripMenuItem, Me.Stage5ToolStripMenuItem, Me.Stage6ToolStripMenuItem, Me.Stage7ToolStripMenuItem, Me.StageCdToolStripMenuItem, Me.StageAllToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'Stage1ToolStripMenuItem
        '
        Me.Stage1ToolStripMenuItem.CheckOnClick = True
        Me.Stage1ToolStripMenuItem.Name = "Stage1ToolStripMenuItem"
        Me.Stage1ToolStripMenuItem.Size = New System.Drawing.Size(152, 26)
        Me.Stage1ToolStripMenuItem.Text = "Stage 1"
        '
        'Stage2ToolStripMenuItem
        '
        Me.Stage2ToolStripMenuItem.CheckOnClick = True
        Me.Stage2ToolStripMenuItem.Name = "Stage2ToolStripMenuItem"
        Me.Stage2ToolStripMenuItem.Size = New System.Drawing.Size(152, 26)
        Me.Stage2ToolStripMenuItem.Text = "Stage 2"
        '
        'Stage3ToolStripMenuItem
        '
        Me.Stage3ToolStripMenuItem.CheckOnClick = True
        Me.Stage3ToolStripMenuItem.Name = "Stage3ToolStripMenuItem"
        Me.Stage3ToolStripMenuItem.Size = New System.Drawing.Size(152, 26)
        Me.Stage3ToolStripMenuItem.Text = "Stage 3"
        '
        'Stage4ToolStripMenuItem
        '
        Me.Stage4ToolStripMenuItem.CheckOnClick = True
        Me.Stage4ToolStripMenuItem.Name = "Stage4ToolStripMenuItem"
        Me.Stage4ToolStripMenuItem.Size = New System.Drawing.Size(152, 26)
        Me.Stage4ToolStripMenuItem.Text = "Stage 4"
        '
        'Stage5ToolStripMenuItem
        '
        Me.Stage5ToolStripMenuItem.CheckOnClick = True
        Me.Stage5ToolStripMenuItem.Name = "Stage5ToolStripMenuItem"
        Me.Stage5ToolStripMenuItem.Size = New System.Drawing.Size(152, 26)
        Me.Stage5ToolStripMenuItem.Text = "Stage 5"
        '
        'Stage6ToolStripMenuItem
        '
        Me.Stage6ToolStripMenuItem.CheckOnClick = True
        Me.Stage6ToolStripMenuItem.Name = "Stage6ToolStripMenuItem"
        Me.Stage6ToolStripMenuItem.Size = New System.Drawing.Size(152, 26)
        Me.Stage6ToolStripMenuItem.Text = "Stage 6"
        '
        'Stage7ToolStripMenuItem
        '
        Me.Stage7ToolStripMenuItem.CheckOnClick = True
        Me.Stage7ToolStripMenuItem.Name = "Stage7ToolStripMenuItem"
        Me.Stage7ToolStripMenuItem.Size = New System.Drawing.Size(152, 26)
        Me.Stage7ToolStripMenuItem.Text = "Stage 7"
        '
        'StageCdToolStripMenuItem
        '
        Me.StageCdToolStripMenuItem.CheckOnClick = True
        Me.StageCdToolStripMenuItem.Name = "StageCdToolStripMenuItem"
        Me.StageCdToolStripMenuItem.Size = New System.Drawing.Size(152, 26)
        Me.StageCdToolStripMenuItem.Text = "Stage Cd"
        '
        'StageAllToolStripMenuItem
        '
        Me.StageAllToolStripMenuItem.CheckOnClick = True
        Me.StageAllToolStripMenuItem.Name = "StageAllToolStripMenuItem"
        Me.StageAllToolStripMenuItem.Size = New System.Drawing.Size(152, 26)
        Me.StageAllToolStripMenuItem.Text = "Stage All"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 26)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'FormToolStripMenuItem
        '
        Me.FormToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TitleBarOnToolStripMenuItem, Me.TitleBarOffToolStripMenuItem})
        Me.FormToolStripMenuItem.Name = "FormToolStripMenuItem"
        Me.FormToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        Me.FormToolStripMenuItem.Text = "Form"
        '
        'TitleBarOnToolStripMenuItem
        '
        Me.TitleBarOnToolStripMenuItem.CheckOnClick = True
        Me.TitleBarOnToolStripMenuItem.Name = "TitleBarOnToolStripMenuItem"
        Me.TitleBarOnToolStripMenuItem.Size = New System.Drawing.Size(171, 26)
        Me.TitleBarOnToolStripMenuItem.Text = "Title Bar On"
        '
        'TitleBarOffToolStripMenuItem
        '
        Me.TitleBarOffToolStripMenuItem.CheckOnClick = True
        Me.TitleBarOffToolStripMenuItem.Name = "TitleBarOffToolStripMenuItem"
        Me.TitleBarOffToolStripMenuItem.Size = New System.Drawing.Size(171, 26)
        Me.TitleBarOffToolStripMenuItem.Text = "Title Bar Off"
        '
        'JikiToolStripMenuItem
        '
        Me.JikiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JikiNormalToolStripMenuItem, Me.JikiTenmetuToolStripMenuItem})
        Me.JikiToolStripMenuItem.Name = "JikiToolStripMenuItem"
        Me.JikiToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        Me.JikiToolStripMenuItem.Text = "Jiki"
        '
        'JikiNormalToolStripMenuItem
        '
        Me.JikiNormalToolStripMenuItem.CheckOnClick = True
        Me.JikiNormalToolStripMenuItem.Name = "JikiNormalToolStripMenuItem"
        Me.JikiNormalToolStripMenuItem.Size = New System.Drawing.Size(172, 26)
        Me.JikiNormalToolStripMenuItem.Text = "Jiki Normal"
        '
        'JikiTenmetuToolStripMenuItem
        '
        Me.JikiTenmetuToolStripMenuItem.CheckOnClick = True
        Me.JikiTenmetuToolStripMenuItem.Name = "JikiTenmetuToolStripMenuItem"
        Me.JikiTenmetuToolStripMenuItem.Size = New System.Drawing.Size(172, 26)
        Me.JikiTenmetuToolStripMenuItem.Text = "Jiki Tenmetu"
        '
        'PlayerToolStripMenuItem
        '
        Me.PlayerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JikiSuu0ToolStripMenuItem, Me.JikiSuu1ToolStripMenuItem, Me.JikiSuu2ToolStripMenuItem, Me.JikiSuu3ToolStripMenuItem, Me.JikiSuu4ToolStripMenuItem, Me.JikiSuu5ToolStripMenuItem, Me.JikiSuu6ToolStripMenuItem, Me.JikiSuu7ToolStripMenuItem, Me.JikiSuu8ToolStripMenuItem, Me.JikiSuu9ToolStripMenuItem, Me.JikiSuu10ToolStripMenuItem, Me.JikiSuu20ToolStripMenuItem, Me.JikiSuu50ToolStripMenuItem, Me.JIkiSuu100ToolStripMenuItem, Me.JikiSuu500ToolStripMenuItem, Me.JikiSuu1000ToolStripMenuItem})
        Me.PlayerToolStripMenuItem.Name = "PlayerToolStripMenuItem"
        Me.PlayerToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        Me.PlayerToolStripMenuItem.Text = "Player"
        '
        'JikiSuu0ToolStripMenuItem
        '
        Me.JikiSuu0ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu0ToolStripMenuItem.Name = "JikiSuu0ToolStripMenuItem"
        Me.JikiSuu0ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu0ToolStripMenuItem.Text = "Jiki Suu 0"
        '
        'JikiSuu1ToolStripMenuItem
        '
        Me.JikiSuu1ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu1ToolStripMenuItem.Name = "JikiSuu1ToolStripMenuItem"
        Me.JikiSuu1ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu1ToolStripMenuItem.Text = "Jiki Suu 1"
        '
        'JikiSuu2ToolStripMenuItem
        '
        Me.JikiSuu2ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu2ToolStripMenuItem.Name = "JikiSuu2ToolStripMenuItem"
        Me.JikiSuu2ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu2ToolStripMenuItem.Text = "Jiki Suu 2"
        '
        'JikiSuu3ToolStripMenuItem
        '
        Me.JikiSuu3ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu3ToolStripMenuItem.Name = "JikiSuu3ToolStripMenuItem"
        Me.JikiSuu3ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu3ToolStripMenuItem.Text = "Jiki Suu 3"
        '
        'JikiSuu4ToolStripMenuItem
        '
        Me.JikiSuu4ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu4ToolStripMenuItem.Name = "JikiSuu4ToolStripMenuItem"
        Me.JikiSuu4ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu4ToolStripMenuItem.Text = "Jiki Suu 4"
        '
        'JikiSuu5ToolStripMenuItem
        '
        Me.JikiSuu5ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu5ToolStripMenuItem.Name = "JikiSuu5ToolStripMenuItem"
        Me.JikiSuu5ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu5ToolStripMenuItem.Text = "Jiki Suu 5"
        '
        'JikiSuu6ToolStripMenuItem
        '
        Me.JikiSuu6ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu6ToolStripMenuItem.Name = "JikiSuu6ToolStripMenuItem"
        Me.JikiSuu6ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu6ToolStripMenuItem.Text = "Jiki Suu 6"
        '
        'JikiSuu7ToolStripMenuItem
        '
        Me.JikiSuu7ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu7ToolStripMenuItem.Name = "JikiSuu7ToolStripMenuItem"
        Me.JikiSuu7ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu7ToolStripMenuItem.Text = "Jiki Suu 7"
        '
        'JikiSuu8ToolStripMenuItem
        '
        Me.JikiSuu8ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu8ToolStripMenuItem.Name = "JikiSuu8ToolStripMenuItem"
        Me.JikiSuu8ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu8ToolStripMenuItem.Text = "Jiki Suu 8"
        '
        'JikiSuu9ToolStripMenuItem
        '
        Me.JikiSuu9ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu9ToolStripMenuItem.Name = "JikiSuu9ToolStripMenuItem"
        Me.JikiSuu9ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu9ToolStripMenuItem.Text = "Jiki Suu 9"
        '
        'JikiSuu10ToolStripMenuItem
        '
        Me.JikiSuu10ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu10ToolStripMenuItem.Name = "JikiSuu10ToolStripMenuItem"
        Me.JikiSuu10ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu10ToolStripMenuItem.Text = "Jiki Suu 10"
        '
        'JikiSuu20ToolStripMenuItem
        '
        Me.JikiSuu20ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu20ToolStripMenuItem.Name = "JikiSuu20ToolStripMenuItem"
        Me.JikiSuu20ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu20ToolStripMenuItem.Text = "Jiki Suu 20"
        '
        'JikiSuu50ToolStripMenuItem
        '
        Me.JikiSuu50ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu50ToolStripMenuItem.Name = "JikiSuu50ToolStripMenuItem"
        Me.JikiSuu50ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu50ToolStripMenuItem.Text = "Jiki Suu 50"
        '
        'JIkiSuu100ToolStripMenuItem
        '
        Me.JIkiSuu100ToolStripMenuItem.CheckOnClick = True
        Me.JIkiSuu100ToolStripMenuItem.Name = "JIkiSuu100ToolStripMenuItem"
        Me.JIkiSuu100ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JIkiSuu100ToolStripMenuItem.Text = "JIki Suu 100"
        '
        'JikiSuu500ToolStripMenuItem
        '
        Me.JikiSuu500ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu500ToolStripMenuItem.Name = "JikiSuu500ToolStripMenuItem"
        Me.JikiSuu500ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu500ToolStripMenuItem.Text = "Jiki Suu 500"
        '
        'JikiSuu1000ToolStripMenuItem
        '
        Me.JikiSuu1000ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu1000ToolStripMenuItem.Name = "JikiSuu1000ToolStripMenuItem"
        Me.JikiSuu1000ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu1000ToolStripMenuItem.Text = "Jiki Suu 1000"
        '
        'ShotToolStripMenuItem
        '
        Me.ShotToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShotNo1ToolStripMenuItem, Me.ShotNo2ToolStripMenuItem, Me.ShotNo3ToolStripMenuItem, Me.ShotNo4ToolStripMenuItem})
        Me.ShotToolStripMenuItem.Name = "ShotToolStripMenuItem"
        Me.ShotToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        Me.ShotToolStripMenuItem.Text = "Shot"
        '
        'ShotNo1ToolStripMenuItem
        '
        Me.ShotNo1ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo1ToolStripMenuItem.Name = "ShotNo1ToolStripMenuItem"
        Me.ShotNo1ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.ShotNo1ToolStripMenuItem.Text = "Shot No 1"
        '
        'ShotNo2ToolStripMenuItem
        '
        Me.ShotNo2ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo2ToolStripMenuItem.Name = "ShotNo2ToolStripMenuItem"
        Me.ShotNo2ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.ShotNo2ToolStripMenuItem.Text = "Shot No 2"
        '
        'ShotNo3ToolStripMenuItem
        '
        Me.ShotNo3ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo3ToolStripMenuItem.Name = "ShotNo3ToolStripMenuItem"
        Me.ShotNo3ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.ShotNo3ToolStripMenuItem.Text = "Shot No 3"
        '
        'ShotNo4ToolStripMenuItem
        '
        Me.ShotNo4ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo4ToolStripMenuItem.Name = "ShotNo4ToolStripMenuItem"
        Me.ShotNo4ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.ShotNo4ToolStripMenuItem.Text = "Shot No 4"
        '
        'TimerToolStripMenuItem
        '
        Me.TimerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Timer5ToolStripMenuItem, Me.Timer10ToolStripMenuItem, Me.Timer15ToolStripMenuItem, Me.Timer20ToolStripMenuItem, Me.Timer25ToolStripMenuItem, Me.Timer30ToolStripMenuItem, Me.Timer35ToolStripMenuItem, Me.Timer40ToolStripMenuItem, Me.Timer45ToolStripMenuItem, Me.Timer50ToolStripMenuItem})
        Me.TimerToolStripMenuItem.Name = "TimerToolStripMenuItem"
        Me.TimerToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        Me.TimerToolStripMenuItem.Text = "Timer"
        '
        'Timer5ToolStripMenuItem
        '
        Me.Timer5ToolStripMenuItem.CheckOnClick = True
        Me.Timer5ToolStripMenuItem.Name = "Timer5ToolStripMenuItem"
        Me.Timer5ToolStripMenuItem.Size = New System.Drawing.Size(150, 26)
        Me.Timer5ToolStripMenuItem.Text = "Timer 5"
        '
        'Timer10ToolStripMenuItem
        '
        Me.Timer10ToolStripMenuItem.CheckOnClick = True
        Me.Timer10ToolStripMenuItem.Name = "Timer10ToolStripMenuItem"
        Me.Timer10ToolStripMenuItem.Size = New System.Drawing.Size(150, 26)
        Me.Timer10ToolStripMenuItem.Text = "Timer 10"
        '
        'Timer15ToolStripMenuItem
        '
        Me.Timer15ToolStripMenuItem.CheckOnClick = True
        Me.Timer15ToolStripMenuItem.Name = "Timer15ToolStripMenuItem"
        Me.Timer15ToolStripMenuItem.Size = New System.Drawing.Size(150, 26)
        Me.Timer15ToolStripMenuItem.Text = "Timer 15"
        '
        'Timer20ToolStripMenuItem
        '
        Me.Timer20ToolStripMenuItem.CheckOnClick = True
        Me.Timer20ToolStripMenuItem.Name = "Timer20ToolStripMenuItem"
        Me.Timer20ToolStripMenuItem.Size = New System.Drawing.Size(150, 26)
        Me.Timer20ToolStripMenuItem.Text = "Timer 20"
        '
        'Timer25ToolStripMenuItem
        '
        Me.Timer25ToolStripMenuItem.CheckOnClick = True
        Me.Timer25ToolStripMenuItem.Name = "Timer25ToolStripMenuItem"
        Me.Timer25ToolStripMenuItem.Size = New System.Drawing.Size(150, 26)
        Me.Timer25ToolStripMenuItem.Text = "Timer 25"
        '
        'Timer30ToolStripMenuItem
        '
        Me.Timer30ToolStripMenuItem.CheckOnClick = True
        Me.Timer30ToolStripMenuItem.Name = "Timer30ToolStripMenuItem"
        Me.Timer30ToolStripMenuItem.Size = New System.Drawing.Size(150, 26)
        Me.Timer30ToolStripMenuItem.Text = "Timer 30"
        '
        'Timer35ToolStripMenuItem
        '
        Me.Timer35ToolStripMenuItem.CheckOnClick = True
        Me.Timer35ToolStripMenuItem.Name = "Timer35ToolStripMenuItem"
        Me.Timer35ToolStripMenuItem.Size = New System.Drawing.Size(150, 26)
        Me.Timer35ToolStripMenuItem.Text = "Timer 35"
        '
        'Timer40ToolStripMenuItem
        '
        Me.Timer40ToolStripMenuItem.CheckOnClick = True
        Me.Timer40ToolStripMenuItem.Name = "Timer40ToolStripMenuItem"
        Me.Timer40ToolStripMenuItem.Size = New System.Drawing.Size(150, 26)
        Me.Timer40ToolStripMenuItem.Text = "Timer 40"
        '
        'Timer45ToolStripMenuItem
        '
        Me.Timer45ToolStripMenuItem.CheckOnClick = True
        Me.Timer45ToolStripMenuItem.Name = "Timer45ToolStripMenuItem"
        Me.Timer45ToolStripMenuItem.Size = New System.Drawing.Size(150, 26)
        Me.Timer45ToolStripMenuItem.Text = "Timer 45"
        '
        'Timer50ToolStripMenuItem
        '
        Me.Timer50ToolStripMenuItem.CheckOnClick = True
        Me.Timer50ToolStripMenuItem.Name = "Timer50ToolStripMenuItem"
        Me.Timer50ToolStripMenuItem.Size = New System.Drawing.Size(150, 26)
        Me.Timer50ToolStripMenuItem.Text = "Timer 50"
        '
        'MouseToolStripMenuItem
        '
        Me.MouseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MousePlayOnToolStripMenuItem, Me.MousePlayOffToolStripMenuItem})
        Me.MouseToolStripMenuItem.Name = "MouseToolStripMenuItem"
        Me.MouseToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        Me.MouseToolStripMenuItem.Text = "Mouse"
        '
        'MousePlayOnToolStripMenuItem
        '
        Me.MousePlayOnToolStripMenuItem.CheckOnClick = True
        Me.MousePlayOnToolStripMenuItem.Name = "MousePlayOnToolStripMenuItem"
        Me.MousePlayOnToolStripMenuItem.Size = New System.Drawing.Size(191, 26)
        Me.MousePlayOnToolStripMenuItem.Text = "Mouse Play On"
        '
        'MousePlayOffToolStripMenuItem
        '
        Me.MousePlayOffToolStripMenuItem.CheckOnClick = True
        Me.MousePlayOffToolStripMenuItem.Name = "MousePlayOffToolStripMenuItem"
        Me.MousePlayOffToolStripMenuItem.Size = New System.Drawing.Size(191, 26)
        Me.MousePlayOffToolStripMenuItem.Text = "Mouse Play Off"
        '
        'ScreenToolStripMenuItem
        '
        Me.ScreenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NormalScreenToolStripMenuItem, Me.SFWideScreenToolStripMenuItem})
        Me.ScreenToolStripMenuItem.Name = "ScreenToolStripMenuItem"
        Me.ScreenToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        Me.ScreenToolStripMenuItem.Text = "Screen"
        '
        'NormalScreenToolStripMenuItem
        '
        Me.NormalScreenToolStripMenuItem.CheckOnClick = True
        Me.NormalScreenToolStripMenuItem.Name = "NormalScreenToolStripMenuItem"
        Me.NormalScreenToolStripMenuItem.Size = New System.Drawing.Size(194, 26)
        Me.NormalScreenToolStripMenuItem.Text = "Normal Screen"
        '
        'SFWideScreenToolStripMenuItem
        '
        Me.SFWideScreenToolStripMenuItem.CheckOnClick = True
        Me.SFWideScreenToolStripMenuItem.Name = "SFWideScreenToolStripMenuItem"
        Me.SFWideScreenToolStripMenuItem.Size = New System.Drawing.Size(194, 26)
        Me.SFWideScreenToolStripMenuItem.Text = "SF Wide Screen"
        '
        'KabegamiToolStripMenuItem
        '
        Me.KabegamiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KabegamiOnToolStripMenuItem, Me.KabegamiOffToolStripMenuItem})
        Me.KabegamiToolStripMenuItem.Name = "KabegamiToolStripMenuItem"
        Me.KabegamiToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        Me.KabegamiToolStripMenuItem.Text = "Kabegami"
        '
        'KabegamiOnToolStripMenuItem
        '
        Me.KabegamiOnToolStripMenuItem.CheckOnClick = True
        Me.KabegamiOnToolStripMenuItem.Name = "KabegamiOnToolStripMenuItem"
        Me.KabegamiOnToolStripMenuItem.Size = New System.Drawing.Size(184, 26)
        Me.KabegamiOnToolStripMenuItem.Text = "Kabegami On"
        '
        'KabegamiOffToolStripMenuItem
        '
        Me.KabegamiOffToolStripMenuItem.CheckOnClick = True
        Me.KabegamiOffToolStripMenuItem.Name = "KabegamiOffToolStripMenuItem"
        Me.KabegamiOffToolStripMenuItem.Size = New System.Drawing.Size(184, 26)
        Me.KabegamiOffToolStripMenuItem.Text = "Kabegami Off"
        '
        'DisplayToolStripMenuItem
        '
        Me.DisplayToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ScoreToolStripMenuItem, Me.JikiSuuGageToolStripMenuItem, Me.CircleLineGageToolStripMenuItem})
        Me.DisplayToolStripMenuItem.Name = "DisplayToolStripMenuItem"
        Me.DisplayToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        Me.DisplayToolStripMenuItem.Text = "Display"
        '
        'ScoreToolStripMenuItem
        '
        Me.ScoreToolStripMenuItem.CheckOnClick = True
        Me.ScoreToolStripMenuItem.Name = "ScoreToolStripMenuItem"
        Me.ScoreToolStripMenuItem.Size = New System.Drawing.Size(199, 26)
        Me.ScoreToolStripMenuItem.Text = "Score"
        '
        'JikiSuuGageToolStripMenuItem
        '
        Me.JikiSuuGageToolStripMenuItem.CheckOnClick = True
        Me.JikiSuuGageToolStripMenuItem.Name = "JikiSuuGageToolStripMenuItem"
        Me.JikiSuuGageToolStripMenuItem.Size = New System.Drawing.Size(199, 26)
        Me.JikiSuuGageToolStripMenuItem.Text = "Jiki Suu Gage"
        '
        'CircleLineGageToolStripMenuItem
        '
        Me.CircleLineGageToolStripMenuItem.CheckOnClick = True
        Me.CircleLineGageToolStripMenuItem.Name = "CircleLineGageToolStripMenuItem"
        Me.CircleLineGageToolStripMenuItem.Size = New System.Drawing.Size(199, 26)
        Me.CircleLineGageToolStripMenuItem.Text = "Circle Line Gage"
        '
        'StopToolStripMenuItem
        '
        Me.StopToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StopOnToolStripMenuItem, Me.StopOffToolStripMenuItem})
        Me.StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        Me.StopToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        Me.StopToolStripMenuItem.Text = "Stop"
        '
        'StopOnToolStripMenuItem
        '
        Me.StopOnToolStripMenuItem.CheckOnClick = True
        Me.StopOnToolStripMenuItem.Name = "StopOnToolStripMenuItem"
        Me.StopOnToolStripMenuItem.Size = New System.Drawing.Size(147, 26)
        Me.StopOnToolStripMenuItem.Text = "Stop On"
        '
        'StopOffToolStripMenuItem
        '
        Me.StopOffToolStripMenuItem.CheckOnClick = True
        Me.StopOffToolStripMenuItem.Name = "StopOffToolStripMenuItem"
        Me.StopOffToolStripMenuItem.Size = New System.Drawing.Size(147, 26)
        Me.StopOffToolStripMenuItem.Text = "Stop Off"
        '
        'OptionToolStripMenuItem
        '
        Me.OptionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HahenenToolStripMenuItem, Me.MutekiModeToolStripMenuItem, Me.SpeedUpToolStripMenuItem, Me.ItemToolStripMenuItem})
        Me.OptionToolStripMenuItem.Name = "OptionToolStripMenuItem"
        Me.OptionToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        Me.OptionToolStripMenuItem.Text = "Option"
        '
        'HahenenToolStripMenuItem
        '
        Me.HahenenToolStripMenuItem.CheckOnClick = True
        Me.HahenenToolStripMenuItem.Name = "HahenenToolStripMenuItem"
        Me.HahenenToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.HahenenToolStripMenuItem.Text = "Hahenen"
        '
        'MutekiModeToolStripMenuItem
        '
        Me.MutekiModeToolStripMenuItem.CheckOnClick = True
        Me.MutekiModeToolStripMenuItem.Name = "MutekiModeToolStripMenuItem"
        Me.MutekiModeToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.MutekiModeToolStripMenuItem.Text = "Muteki Mode"
        '
        'SpeedUpToolStripMenuItem
        '
        Me.SpeedUpToolStripMenuItem.CheckOnClick = True
        Me.SpeedUpToolStripMenuItem.Name = "SpeedUpToolStripMenuItem"
        Me.SpeedUpToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.SpeedUpToolStripMenuItem.Text = "Speed Up"
        '
        'ItemToolStripMenuItem
        '
        Me.ItemToolStripMenuItem.CheckOnClick = True
        Me.ItemToolStripMenuItem.Name = "ItemToolStripMenuItem"
        Me.ItemToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.ItemToolStripMenuItem.Text = "Item"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VersionNoToolStripMenuItem})
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'VersionNoToolStripMenuItem
        '
        Me.VersionNoToolStripMenuItem.Name = "VersionNoToolStripMenuItem"
        Me.VersionNoToolStripMenuItem.Size = New System.Drawing.Size(164, 26)
        Me.VersionNoToolStripMenuItem.Text = "Version No"
        '
        'PicPlayText00
        '
        Me.PicPlayText00.Location = New System.Drawing.Point(1077, 50)
        Me.PicPlayText00.Name = "PicPlayText00"
        Me.PicPlayText00.Size = New System.Drawing.Size(13, 13)
        Me.PicPlayText00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPlayText00.TabIndex = 121
        Me.PicPlayText00.TabStop = False
        Me.PicPlayText00.Visible = False
        '
        'PicPlayText01
        '
        Me.PicPlayText01.Location = New System.Drawing.Point(1096, 50)
        Me.PicPlayText01.Name = "PicPlayText01"
        Me.PicPlayText01.Size = New System.Drawing.Size(14, 13)
        Me.PicPlayText01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPlayText01.TabIndex = 122
        Me.PicPlayText01.TabStop = False
        Me.PicPlayText01.Visible = False
        '
        'PicPlayText02
        '
        Me.PicPlayText02.Location = New System.Drawing.Point(1116, 50)
        Me.PicPlayText02.Name = "PicPlayText02"
        Me.PicPlayText02.Size = New System.Drawing.Size(14, 13)
        Me.PicPlayText02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPlayText02.TabIndex = 123
        Me.PicPlayText02.TabStop = False
        Me.PicPlayText02.Visible = False
        '
        'PicPlayText03
        '
        Me.PicPlayText03.Location = New System.Drawing.Point(1136, 50)
        Me.PicPlayText03.Name = "PicPlayText03"
        Me.PicPlayText03.Size = New System.Drawing.Size(14, 13)
        Me.PicPlayText03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPlayText03.TabIndex = 124
        Me.PicPlayText03.TabStop = False
        Me.PicPlayText03.Visible = False
        '
        'PicPlayText04
        '
        Me.PicPlayText04.Location = New System.Drawing.Point(1156, 50)
        Me.PicPlayText04.Name = "PicPlayText04"
        Me.PicPlayText04.Size = New System.Drawing.Size(14, 13)
        Me.PicPlayText04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPlayText04.TabIndex = 125
        Me.PicPlayText04.TabStop = False
        Me.PicPlayText04.Visible = False
        '
        'PicPlayText05
        '
        Me.PicPlayText05.Location = New System.Drawing.Point(1176, 50)
        Me.PicPlayText05.Name = "PicPlayText05"
        Me.PicPlayText05.Size = New System.Drawing.Size(13, 13)
        Me.PicPlayText05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPlayText05.TabIndex = 126
        Me.PicPlayText05.TabStop = False
        Me.PicPlayText05.Visible = False
        '
        'PicPlayText06
        '
        Me.PicPlayText06.Location = New System.Drawing.Point(1195, 50)
        Me.PicPlayText06.Name = "PicPlayText06"
        Me.PicPlayText06.Size = New System.Drawing.Size(12, 13)
        Me.PicPlayText06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPlayText06.TabIndex = 127
        Me.PicPlayText06.TabStop = False
        Me.PicPlayText06.Visible = False
        '
        'PicPlayText07
        '
        Me.PicPlayText07.Location = New System.Drawing.Point(1213, 50)
        Me.PicPlayText07.Name = "PicPlayText07"
        Me.PicPlayText07.Size = New System.Drawing.Size(14, 13)
        Me.PicPlayText07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPlayText07.TabIndex = ch_Teki1_1_54_Bakuhatuen1_1_0_MAX
        Me.PicPlayText07.TabStop = False
        Me.PicPlayText07.Visible = False
        '
        'PicStartText00
        '
        Me.PicStartText00.Location = New System.Drawing.Point(1233, 50)
        Me.PicStartText00.Name = "PicStartText00"
        Me.PicStartText00.Size = New System.Drawing.Size(17, 13)
        Me.PicStartText00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStartText00.TabIndex = 129
        Me.PicStartText00.TabStop = False
        Me.PicStartText00.Visible = False
        '
        'PicStartText01
        '
        Me.PicStartText01.Location = New System.Drawing.Point(0, 69)
        Me.PicStartText01.Name = "PicStartText01"
        Me.PicStartText01.Size = New System.Drawing.Size(14, 14)
        Me.PicStartText01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStartText01.TabIndex = 130
        Me.PicStartText01.TabStop = False
        Me.PicStartText01.Visible = False
        '
        'PicText_GoodLuck_1_1
        '
        Me.PicText_GoodLuck_1_1.Location = New System.Drawing.Point(20, 69)
        Me.PicText_GoodLuck_1_1.Name = "PicText_GoodLuck_1_1"
        Me.PicText_GoodLuck_1_1.Size = New System.Drawing.Size(14, 14)
        Me.PicText_GoodLuck_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicText_GoodLuck_1_1.TabIndex = 131
        Me.PicText_GoodLuck_1_1.TabStop = False
        Me.PicText_GoodLuck_1_1.Visible = False
        '
        'PicText_ThankYou_1_1
        '
        Me.PicText_ThankYou_1_1.Location = New System.Drawing.Point(40, 69)
        Me.PicText_ThankYou_1_1.Name = "PicText_ThankYou_1_1"
        Me.PicText_ThankYou_1_1.Size = New System.Drawing.Size(14, 14)
        Me.PicText_ThankYou_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicText_ThankYou_1_1.TabIndex = 132
        Me.PicText_ThankYou_1_1.TabStop = False
        Me.PicText_ThankYou_1_1.Visible = False
        '
        'PicText_GoodShooter_1_1
        '
        Me.PicText_GoodShooter_1_1.Location = New System.Drawing.Point(60, 69)
        Me.PicText_GoodShooter_1_1.Name = "PicText_GoodShooter_1_1"
        Me.PicText_GoodShooter_1_1.Size = New System.Drawing.Size(13, 14)
        Me.PicText_GoodShooter_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicText_GoodShooter_1_1.TabIndex = 133
        Me.PicText_GoodShooter_1_1.TabStop = False
        Me.PicText_GoodShooter_1_1.Visible = False
        '
        'PicText_CGCA_1_1
        '
        Me.PicText_CGCA_1_1.Location = New System.Drawing.Point(79, 69)
        Me.PicText_CGCA_1_1.Name = "PicText_CGCA_1_1"
        Me.PicText_CGCA_1_1.Size = New System.Drawing.Size(14, 14)
        Me.PicText_CGCA_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicText_CGCA_1_1.TabIndex = 134
        Me.PicText_CGCA_1_1.TabStop = False
        Me.PicText_CGCA_1_1.Visible = False
        '
        'PicSt6_Hou0_0_0
        '
        Me.PicSt6_Hou0_0_0.Location = New System.Drawing.Point(99, 69)
        Me.PicSt6_Hou0_0_0.Name = "PicSt6_Hou0_0_0"
        Me.PicSt6_Hou0_0_0.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Hou0_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Hou0_0_0.TabIndex = 135
        Me.PicSt6_Hou0_0_0.TabStop = False
        Me.PicSt6_Hou0_0_0.Visible = False
        '
        'PicSt6_Hou0_0
        '
        Me.PicSt6_Hou0_0.Location = New System.Drawing.Point(119, 69)
        Me.PicSt6_Hou0_0.Name = "PicSt6_Hou0_0"
        Me.PicSt6_Hou0_0.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Hou0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Hou0_0.TabIndex = 136
        Me.PicSt6_Hou0_0.TabStop = False
        Me.PicSt6_Hou0_0.Visible = False
        '
        'PicSt6_Hou0_1
        '
        Me.PicSt6_Hou0_1.Location = New System.Drawing.Point(139, 69)
        Me.PicSt6_Hou0_1.Name = "PicSt6_Hou0_1"
        Me.PicSt6_Hou0_1.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Hou0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Hou0_1.TabIndex = 137
        Me.PicSt6_Hou0_1.TabStop = False
        Me.PicSt6_Hou0_1.Visible = False
        '
        'PicSt6_Hou0_0_Bkf00
        '
        Me.PicSt6_Hou0_0_Bkf00.Location = New System.Drawing.Point(158, 69)
        Me.PicSt6_Hou0_0_Bkf00.Name = "PicSt6_Hou0_0_Bkf00"
        Me.PicSt6_Hou0_0_Bkf00.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Hou0_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Hou0_0_Bkf00.TabIndex = 138
        Me.PicSt6_Hou0_0_Bkf00.TabStop = False
        Me.PicSt6_Hou0_0_Bkf00.Visible = False
        '
        'PicSt6_Hou0_1_Val00
        '
        Me.PicSt6_Hou0_1_Val00.Location = New System.Drawing.Point(177, 69)
        Me.PicSt6_Hou0_1_Val00.Name = "PicSt6_Hou0_1_Val00"
        Me.PicSt6_Hou0_1_Val00.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Hou0_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Hou0_1_Val00.TabIndex = 139
        Me.PicSt6_Hou0_1_Val00.TabStop = False
        Me.PicSt6_Hou0_1_Val00.Visible = False
        '
        'PicSt6_Hou0_0_Val00
        '
        Me.PicSt6_Hou0_0_Val00.Location = New System.Drawing.Point(196, 69)
        Me.PicSt6_Hou0_0_Val00.Name = "PicSt6_Hou0_0_Val00"
        Me.PicSt6_Hou0_0_Val00.Size = New System.Drawing.Size(12, 14)
        Me.PicSt6_Hou0_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Hou0_0_Val00.TabIndex = 140
        Me.PicSt6_Hou0_0_Val00.TabStop = False
        Me.PicSt6_Hou0_0_Val00.Visible = False
        '
        'PicSt6_Sfs0_1
        '
        Me.PicSt6_Sfs0_1.Location = New System.Drawing.Point(214, 69)
        Me.PicSt6_Sfs0_1.Name = "PicSt6_Sfs0_1"
        Me.PicSt6_Sfs0_1.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Sfs0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs0_1.TabIndex = 141
        Me.PicSt6_Sfs0_1.TabStop = False
        Me.PicSt6_Sfs0_1.Visible = False
        '
        'PicSt6_Sfs0_2
        '
        Me.PicSt6_Sfs0_2.Location = New System.Drawing.Point(234, 69)
        Me.PicSt6_Sfs0_2.Name = "PicSt6_Sfs0_2"
        Me.PicSt6_Sfs0_2.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Sfs0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs0_2.TabIndex = 142
        Me.PicSt6_Sfs0_2.TabStop = False
        Me.PicSt6_Sfs0_2.Visible = False
        '
        'PicSt6_Sfs0_3
        '
        Me.PicSt6_Sfs0_3.Location = New System.Drawing.Point(253, 69)
        Me.PicSt6_Sfs0_3.Name = "PicSt6_Sfs0_3"
        Me.PicSt6_Sfs0_3.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Sfs0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs0_3.TabIndex = 143
        Me.PicSt6_Sfs0_3.TabStop = False
        Me.PicSt6_Sfs0_3.Visible = False
        '
        'PicSt6_Sfs0_0_Bkf00
        '
        Me.PicSt6_Sfs0_0_Bkf00.Location = New System.Drawing.Point(272, 69)
        Me.PicSt6_Sfs0_0_Bkf00.Name = "PicSt6_Sfs0_0_Bkf00"
        Me.PicSt6_Sfs0_0_Bkf00.Size = New System.Drawing.Size(12, 14)
        Me.PicSt6_Sfs0_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs0_0_Bkf00.TabIndex = 144
        Me.PicSt6_Sfs0_0_Bkf00.TabStop = False
        Me.PicSt6_Sfs0_0_Bkf00.Visible = False
        '
        'PicSt6_Sfs0_2_Bkf00
        '
        Me.PicSt6_Sfs0_2_Bkf00.Location = New System.Drawing.Point(290, 69)
        Me.PicSt6_Sfs0_2_Bkf00.Name = "PicSt6_Sfs0_2_Bkf00"
        Me.PicSt6_Sfs0_2_Bkf00.Size = New System.Drawing.Size(12, 14)
        Me.PicSt6_Sfs0_2_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs0_2_Bkf00.TabIndex = 145
        Me.PicSt6_Sfs0_2_Bkf00.TabStop = False
        Me.PicSt6_Sfs0_2_Bkf00.Visible = False
        '
        'PicSt6_Sfs0_1_Val00
        '
        Me.PicSt6_Sfs0_1_Val00.Location = New System.Drawing.Point(308, 69)
        Me.PicSt6_Sfs0_1_Val00.Name = "PicSt6_Sfs0_1_Val00"
        Me.PicSt6_Sfs0_1_Val00.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Sfs0_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs0_1_Val00.TabIndex = 146
        Me.PicSt6_Sfs0_1_Val00.TabStop = False
        Me.PicSt6_Sfs0_1_Val00.Visible = False
        '
        'PicSt6_Sfs0_2_Val00
        '
        Me.PicSt6_Sfs0_2_Val00.Location = New System.Drawing.Point(327, 69)
        Me.PicSt6_Sfs0_2_Val00.Name = "PicSt6_Sfs0_2_Val00"
        Me.PicSt6_Sfs0_2_Val00.Size = New System.Drawing.Size(11, 14)
        Me.PicSt6_Sfs0_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs0_2_Val00.TabIndex = 147
        Me.PicSt6_Sfs0_2_Val00.TabStop = False
        Me.PicSt6_Sfs0_2_Val00.Visible = False
        '
        'PicSt6_Sfs0_0_Val00
        '
        Me.PicSt6_Sfs0_0_Val00.Location = New System.Drawing.Point(344, 69)
        Me.PicSt6_Sfs0_0_Val00.Name = "PicSt6_Sfs0_0_Val00"
        Me.PicSt6_Sfs0_0_Val00.Size = New System.Drawing.Size(12, 14)
        Me.PicSt6_Sfs0_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs0_0_Val00.TabIndex = 148
        Me.PicSt6_Sfs0_0_Val00.TabStop = False
        Me.PicSt6_Sfs0_0_Val00.Visible = False
        '
        'PicSt6_Hou0_1_Val01
        '
        Me.PicSt6_Hou0_1_Val01.Location = New System.Drawing.Point(362, 69)
        Me.PicSt6_Hou0_1_Val01.Name = "PicSt6_Hou0_1_Val01"
        Me.PicSt6_Hou0_1_Val01.Size = New System.Drawing.Size(11, 14)
        Me.PicSt6_Hou0_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Hou0_1_Val01.TabIndex = 149
        Me.PicSt6_Hou0_1_Val01.TabStop = False
        Me.PicSt6_Hou0_1_Val01.Visible = False
        '
        'PicSt6_Hou0_0_Val01
        '
        Me.PicSt6_Hou0_0_Val01.Location = New System.Drawing.Point(379, 69)
        Me.PicSt6_Hou0_0_Val01.Name = "PicSt6_Hou0_0_Val01"
        Me.PicSt6_Hou0_0_Val01.Size = New System.Drawing.Size(12, 14)
        Me.PicSt6_Hou0_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Hou0_0_Val01.TabIndex = 150
        Me.PicSt6_Hou0_0_Val01.TabStop = False
        Me.PicSt6_Hou0_0_Val01.Visible = False
        '
        'PicSt6_Sfs4_0
        '
        Me.PicSt6_Sfs4_0.Location = New System.Drawing.Point(397, 69)
        Me.PicSt6_Sfs4_0.Name = "PicSt6_Sfs4_0"
        Me.PicSt6_Sfs4_0.Size = New System.Drawing.Size(11, 14)
        Me.PicSt6_Sfs4_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_0.TabIndex = 151
        Me.PicSt6_Sfs4_0.TabStop = False
        Me.PicSt6_Sfs4_0.Visible = False
        '
        'PicSt6_Sfs4_1
        '
        Me.PicSt6_Sfs4_1.Location = New System.Drawing.Point(414, 69)
        Me.PicSt6_Sfs4_1.Name = "PicSt6_Sfs4_1"
        Me.PicSt6_Sfs4_1.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Sfs4_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_1.TabIndex = 152
        Me.PicSt6_Sfs4_1.TabStop = False
        Me.PicSt6_Sfs4_1.Visible = False
        '
        'PicSt6_Sfs4_2
        '
        Me.PicSt6_Sfs4_2.Location = New System.Drawing.Point(433, 69)
        Me.PicSt6_Sfs4_2.Name = "PicSt6_Sfs4_2"
        Me.PicSt6_Sfs4_2.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Sfs4_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_2.TabIndex = 153
        Me.PicSt6_Sfs4_2.TabStop = False
        Me.PicSt6_Sfs4_2.Visible = False
        '
        'PicSt6_Sfs4_3
        '
        Me.PicSt6_Sfs4_3.Location = New System.Drawing.Point(453, 69)
        Me.PicSt6_Sfs4_3.Name = "PicSt6_Sfs4_3"
        Me.PicSt6_Sfs4_3.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Sfs4_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_3.TabIndex = 154
        Me.PicSt6_Sfs4_3.TabStop = False
        Me.PicSt6_Sfs4_3.Visible = False
        '
        'PicSt6_Sfs4_4
        '
        Me.PicSt6_Sfs4_4.Location = New System.Drawing.Point(472, 69)
        Me.PicSt6_Sfs4_4.Name = "PicSt6_Sfs4_4"
        Me.PicSt6_Sfs4_4.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Sfs4_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_4.TabIndex = 155
        Me.PicSt6_Sfs4_4.TabStop = False
        Me.PicSt6_Sfs4_4.Visible = False
        '
        'PicSt6_Sfs4_5
        '
        Me.PicSt6_Sfs4_5.Location = New System.Drawing.Point(492, 69)
        Me.PicSt6_Sfs4_5.Name = "PicSt6_Sfs4_5"
        Me.PicSt6_Sfs4_5.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Sfs4_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_5.TabIndex = 156
        Me.PicSt6_Sfs4_5.TabStop = False
        Me.PicSt6_Sfs4_5.Visible = False
        '
        'PicSt6_Sfs4_6
        '
        Me.PicSt6_Sfs4_6.Location = New System.Drawing.Point(512, 69)
        Me.PicSt6_Sfs4_6.Name = "PicSt6_Sfs4_6"
        Me.PicSt6_Sfs4_6.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Sfs4_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_6.TabIndex = 157
        Me.PicSt6_Sfs4_6.TabStop = False
        Me.PicSt6_Sfs4_6.Visible = False
        '
        'PicSt6_Sfs4_7
        '
        Me.PicSt6_Sfs4_7.Location = New System.Drawing.Point(531, 69)
        Me.PicSt6_Sfs4_7.Name = "PicSt6_Sfs4_7"
        Me.PicSt6_Sfs4_7.Size = New System.Drawing.Size(12, 14)
        Me.PicSt6_Sfs4_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_7.TabIndex = 158
        Me.PicSt6_Sfs4_7.TabStop = False
        Me.PicSt6_Sfs4_7.Visible = False
        '
        'PicSt6_Sfs4_8
        '
        Me.PicSt6_Sfs4_8.Location = New System.Drawing.Point(549, 69)
        Me.PicSt6_Sfs4_8.Name = "PicSt6_Sfs4_8"
        Me.PicSt6_Sfs4_8.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Sfs4_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_8.TabIndex = 159
        Me.PicSt6_Sfs4_8.TabStop = False
        Me.PicSt6_Sfs4_8.Visible = False
        '
        'PicSt6_Sfs4_0_Bkf00
        '
        Me.PicSt6_Sfs4_0_Bkf00.Location = New System.Drawing.Point(568, 69)
        Me.PicSt6_Sfs4_0_Bkf00.Name = "PicSt6_Sfs4_0_Bkf00"
        Me.PicSt6_Sfs4_0_Bkf00.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Sfs4_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_0_Bkf00.TabIndex = 160
        Me.PicSt6_Sfs4_0_Bkf00.TabStop = False
        Me.PicSt6_Sfs4_0_Bkf00.Visible = False
        '
        'PicSt6_Sfs4_4_Bkf00
        '
        Me.PicSt6_Sfs4_4_Bkf00.Location = New System.Drawing.Point(587, 69)
        Me.PicSt6_Sfs4_4_Bkf00.Name = "PicSt6_Sfs4_4_Bkf00"
        Me.PicSt6_Sfs4_4_Bkf00.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Sfs4_4_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_4_Bkf00.TabIndex = 161
        Me.PicSt6_Sfs4_4_Bkf00.TabStop = False
        Me.PicSt6_Sfs4_4_Bkf00.Visible = False
        '
        'PicSt6_Sfs4_0_Val00
        '
        Me.PicSt6_Sfs4_0_Val00.Location = New System.Drawing.Point(607, 69)
        Me.PicSt6_Sfs4_0_Val00.Name = "PicSt6_Sfs4_0_Val00"
        Me.PicSt6_Sfs4_0_Val00.Size = New System.Drawing.Size(12, 14)
        Me.PicSt6_Sfs4_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_0_Val00.TabIndex = 162
        Me.PicSt6_Sfs4_0_Val00.TabStop = False
        Me.PicSt6_Sfs4_0_Val00.Visible = False
        '
        'PicSt6_Sfs4_1_Val00
        '
        Me.PicSt6_Sfs4_1_Val00.Location = New System.Drawing.Point(625, 69)
        Me.PicSt6_Sfs4_1_Val00.Name = "PicSt6_Sfs4_1_Val00"
        Me.PicSt6_Sfs4_1_Val00.Size = New System.Drawing.Size(12, 14)
        Me.PicSt6_Sfs4_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_1_Val00.TabIndex = 163
        Me.PicSt6_Sfs4_1_Val00.TabStop = False
        Me.PicSt6_Sfs4_1_Val00.Visible = False
        '
        'PicSt6_Sfs4_4_Val00
        '
        Me.PicSt6_Sfs4_4_Val00.Location = New System.Drawing.Point(643, 69)
        Me.PicSt6_Sfs4_4_Val00.Name = "PicSt6_Sfs4_4_Val00"
        Me.PicSt6_Sfs4_4_Val00.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Sfs4_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_4_Val00.TabIndex = 164
        Me.PicSt6_Sfs4_4_Val00.TabStop = False
        Me.PicSt6_Sfs4_4_Val00.Visible = False
        '
        'PicSt6_Sfs5_0
        '
        Me.PicSt6_Sfs5_0.Location = New System.Drawing.Point(662, 69)
        Me.PicSt6_Sfs5_0.Name = "PicSt6_Sfs5_0"
        Me.PicSt6_Sfs5_0.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Sfs5_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_0.TabIndex = 165
        Me.PicSt6_Sfs5_0.TabStop = False
        Me.PicSt6_Sfs5_0.Visible = False
        '
        'PicSt6_Sfs5_1
        '
        Me.PicSt6_Sfs5_1.Location = New System.Drawing.Point(682, 69)
        Me.PicSt6_Sfs5_1.Name = "PicSt6_Sfs5_1"
        Me.PicSt6_Sfs5_1.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Sfs5_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_1.TabIndex = 166
        Me.PicSt6_Sfs5_1.TabStop = False
        Me.PicSt6_Sfs5_1.Visible = False
        '
        'PicSt6_Sfs5_2
        '
        Me.PicSt6_Sfs5_2.Location = New System.Drawing.Point(701, 69)
        Me.PicSt6_Sfs5_2.Name = "PicSt6_Sfs5_2"
        Me.PicSt6_Sfs5_2.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Sfs5_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_2.TabIndex = 167
        Me.PicSt6_Sfs5_2.TabStop = False
        Me.PicSt6_Sfs5_2.Visible = False
        '
        'PicSt6_Sfs5_3
        '
        Me.PicSt6_Sfs5_3.Location = New System.Drawing.Point(720, 69)
        Me.PicSt6_Sfs5_3.Name = "PicSt6_Sfs5_3"
        Me.PicSt6_Sfs5_3.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Sfs5_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_3.TabIndex = 168
        Me.PicSt6_Sfs5_3.TabStop = False
        Me.PicSt6_Sfs5_3.Visible = False
        '
        'PicSt6_Sfs5_4
        '
        Me.PicSt6_Sfs5_4.Location = New System.Drawing.Point(739, 69)
        Me.PicSt6_Sfs5_4.Name = "PicSt6_Sfs5_4"
        Me.PicSt6_Sfs5_4.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Sfs5_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_4.TabIndex = 169
        Me.PicSt6_Sfs5_4.TabStop = False
        Me.PicSt6_Sfs5_4.Visible = False
    End Sub

End Class
