Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        CType(Me.PicTeki1_0_1_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTeki1_0_1_Bkf01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTeki1_0_3_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTeki1_0_3_Bkf01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTeki1_0_7_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTeki1_0_8_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTeki1_0_8o_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTeki1_0_8o_Bkf01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTeki1_0_9_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTeki1_0_9_Bkf01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTeki1_0_9_Bkf02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTeki1_0_10_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTeki1_0_10_Bkf01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTeki1_0_12_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTeki1_0_12_Bkf01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTeki1_0_12_Bkf02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTeki1_0_11_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs0_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs0_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs0_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs0_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs0_3_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs1_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs1_0_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs2_0_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs2_0_Bkf01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs3_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs3_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs3_0_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs0_1_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs0_0_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs0_0_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs0_0_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs0_2_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs1_1_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs1_1_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs1_1_Val03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs1_1_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs1_0_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs2_0_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs2_1_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs2_1_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs2_1_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs2_0_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs2_0_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs2_0_Val03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs2_2_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs2_2_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs2_1_Val03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs1_1_Val04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs1_1_Val05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs2_1_Val04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs3_0_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs3_0_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs3_0_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs3_0_Val03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs3_1_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs3_1_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs4_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs4_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs4_0_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs4_0_Bkf01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs4_1_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs4_0_Val03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs4_0_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs4_3_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs4_0_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs4_0_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs4_0_Val04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs4_0_Val05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs4_0_Val06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs5_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs5_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs5_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs5_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs5_2_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs5_3_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs5_0_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs5_1_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs5_5_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs5_0_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs5_3_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs5_3_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs5_3_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs5_0_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs6_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs6_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs6_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs6_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs6_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs6_2_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs6_3_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs6_4_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs6_0_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs6_1_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs6_0_Val03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs6_0_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs6_0_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs6_4_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs6_4_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs6_6_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs6_8_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs7_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs7_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs7_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs7_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs7_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs7_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs7_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs7_3_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs7_0_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs7_0_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs7_0_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs7_0_Val03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs7_1_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs7_4_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs7_4_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs7_5_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs7_9_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Sfs7_11_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Fbs0_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Fbs0_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Fbs0_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Fbs0_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Fbs0_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Fbs0_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Fbs0_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Fbs0_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Fbs0_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Fbs0_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Fbs0_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Fbs0_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Fbs0_12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Fbs0_6_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Fbs0_10_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Fbs0_10_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Fbs0_4_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Fbs0_7_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt7_Fbs0_12_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicText_CdCg00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicText_EndCd00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicText_StageNo_1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 40
        '
        'PicKabegami00
        '
        Me.PicKabegami00.Location = New System.Drawing.Point(0, 30)
        Me.PicKabegami00.Name = "PicKabegami00"
        Me.PicKabegami00.Size = New System.Drawing.Size(14, 13)
        Me.PicKabegami00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKabegami00.TabIndex = 0
        Me.PicKabegami00.TabStop = False
        Me.PicKabegami00.Visible = False
        '
        'PicBack0_0_0
        '
        Me.PicBack0_0_0.Location = New System.Drawing.Point(20, 30)
        Me.PicBack0_0_0.Name = "PicBack0_0_0"
        Me.PicBack0_0_0.Size = New System.Drawing.Size(14, 13)
        Me.PicBack0_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack0_0_0.TabIndex = 1
        Me.PicBack0_0_0.TabStop = False
        Me.PicBack0_0_0.Visible = False
        '
        'PicJiki1_1
        '
        Me.PicJiki1_1.Location = New System.Drawing.Point(40, 30)
        Me.PicJiki1_1.Name = "PicJiki1_1"
        Me.PicJiki1_1.Size = New System.Drawing.Size(14, 13)
        Me.PicJiki1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1.TabIndex = 2
        Me.PicJiki1_1.TabStop = False
        Me.PicJiki1_1.Visible = False
        '
        'PicJiki1_1_Bkf00
        '
        Me.PicJiki1_1_Bkf00.Location = New System.Drawing.Point(60, 30)
        Me.PicJiki1_1_Bkf00.Name = "PicJiki1_1_Bkf00"
        Me.PicJiki1_1_Bkf00.Size = New System.Drawing.Size(13, 13)
        Me.PicJiki1_1_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1_Bkf00.TabIndex = 3
        Me.PicJiki1_1_Bkf00.TabStop = False
        Me.PicJiki1_1_Bkf00.Visible = False
        '
        'PicJiki1_1_Shot00
        '
        Me.PicJiki1_1_Shot00.Location = New System.Drawing.Point(79, 30)
        Me.PicJiki1_1_Shot00.Name = "PicJiki1_1_Shot00"
        Me.PicJiki1_1_Shot00.Size = New System.Drawing.Size(14, 13)
        Me.PicJiki1_1_Shot00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1_Shot00.TabIndex = 4
        Me.PicJiki1_1_Shot00.TabStop = False
        Me.PicJiki1_1_Shot00.Visible = False
        '
        'PicJiki1_1_Shot00_Stf00
        '
        Me.PicJiki1_1_Shot00_Stf00.Location = New System.Drawing.Point(99, 30)
        Me.PicJiki1_1_Shot00_Stf00.Name = "PicJiki1_1_Shot00_Stf00"
        Me.PicJiki1_1_Shot00_Stf00.Size = New System.Drawing.Size(14, 13)
        Me.PicJiki1_1_Shot00_Stf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1_Shot00_Stf00.TabIndex = 5
        Me.PicJiki1_1_Shot00_Stf00.TabStop = False
        Me.PicJiki1_1_Shot00_Stf00.Visible = False
        '
        'PicBack1_0_0
        '
        Me.PicBack1_0_0.Location = New System.Drawing.Point(119, 30)
        Me.PicBack1_0_0.Name = "PicBack1_0_0"
        Me.PicBack1_0_0.Size = New System.Drawing.Size(14, 13)
        Me.PicBack1_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack1_0_0.TabIndex = 6
        Me.PicBack1_0_0.TabStop = False
        Me.PicBack1_0_0.Visible = False
        '
        'PicBack2_0_0
        '
        Me.PicBack2_0_0.Location = New System.Drawing.Point(139, 30)
        Me.PicBack2_0_0.Name = "PicBack2_0_0"
        Me.PicBack2_0_0.Size = New System.Drawing.Size(13, 13)
        Me.PicBack2_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack2_0_0.TabIndex = 7
        Me.PicBack2_0_0.TabStop = False
        Me.PicBack2_0_0.Visible = False
        '
        'PicBack3_0_0
        '
        Me.PicBack3_0_0.Location = New System.Drawing.Point(158, 30)
        Me.PicBack3_0_0.Name = "PicBack3_0_0"
        Me.PicBack3_0_0.Size = New System.Drawing.Size(13, 13)
        Me.PicBack3_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack3_0_0.TabIndex = 8
        Me.PicBack3_0_0.TabStop = False
        Me.PicBack3_0_0.Visible = False
        '
        'PicBack4_0_0
        '
        Me.PicBack4_0_0.Location = New System.Drawing.Point(177, 30)
        Me.PicBack4_0_0.Name = "PicBack4_0_0"
        Me.PicBack4_0_0.Size = New System.Drawing.Size(13, 13)
        Me.PicBack4_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack4_0_0.TabIndex = 9
        Me.PicBack4_0_0.TabStop = False
        Me.PicBack4_0_0.Visible = False
        '
        'PicBack5_0_0
        '
        Me.PicBack5_0_0.Location = New System.Drawing.Point(196, 30)
        Me.PicBack5_0_0.Name = "PicBack5_0_0"
        Me.PicBack5_0_0.Size = New System.Drawing.Size(12, 13)
        Me.PicBack5_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack5_0_0.TabIndex = 10
        Me.PicBack5_0_0.TabStop = False
        Me.PicBack5_0_0.Visible = False
        '
        'PicBack6_0_0
        '
        Me.PicBack6_0_0.Location = New System.Drawing.Point(214, 30)
        Me.PicBack6_0_0.Name = "PicBack6_0_0"
        Me.PicBack6_0_0.Size = New System.Drawing.Size(14, 13)
        Me.PicBack6_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack6_0_0.TabIndex = 11
        Me.PicBack6_0_0.TabStop = False
        Me.PicBack6_0_0.Visible = False
        '
        'PicBack6_0_1
        '
        Me.PicBack6_0_1.Location = New System.Drawing.Point(234, 30)
        Me.PicBack6_0_1.Name = "PicBack6_0_1"
        Me.PicBack6_0_1.Size = New System.Drawing.Size(13, 13)
        Me.PicBack6_0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack6_0_1.TabIndex = 12
        Me.PicBack6_0_1.TabStop = False
        Me.PicBack6_0_1.Visible = False
        '
        'PicBack_Wide_0_0_0
        '
        Me.PicBack_Wide_0_0_0.Location = New System.Drawing.Point(253, 30)
        Me.PicBack_Wide_0_0_0.Name = "PicBack_Wide_0_0_0"
        Me.PicBack_Wide_0_0_0.Size = New System.Drawing.Size(13, 13)
        Me.PicBack_Wide_0_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack_Wide_0_0_0.TabIndex = 13
        Me.PicBack_Wide_0_0_0.TabStop = False
        Me.PicBack_Wide_0_0_0.Visible = False
        '
        'PicBack_Wide_1_0_0
        '
        Me.PicBack_Wide_1_0_0.Location = New System.Drawing.Point(272, 30)
        Me.PicBack_Wide_1_0_0.Name = "PicBack_Wide_1_0_0"
        Me.PicBack_Wide_1_0_0.Size = New System.Drawing.Size(12, 13)
        Me.PicBack_Wide_1_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack_Wide_1_0_0.TabIndex = 14
        Me.PicBack_Wide_1_0_0.TabStop = False
        Me.PicBack_Wide_1_0_0.Visible = False
        '
        'PicBack_Wide_2_0_0
        '
        Me.PicBack_Wide_2_0_0.Location = New System.Drawing.Point(290, 30)
        Me.PicBack_Wide_2_0_0.Name = "PicBack_Wide_2_0_0"
        Me.PicBack_Wide_2_0_0.Size = New System.Drawing.Size(12, 13)
        Me.PicBack_Wide_2_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack_Wide_2_0_0.TabIndex = 15
        Me.PicBack_Wide_2_0_0.TabStop = False
        Me.PicBack_Wide_2_0_0.Visible = False
        '
        'PicBack_Wide_3_0_0
        '
        Me.PicBack_Wide_3_0_0.Location = New System.Drawing.Point(308, 30)
        Me.PicBack_Wide_3_0_0.Name = "PicBack_Wide_3_0_0"
        Me.PicBack_Wide_3_0_0.Size = New System.Drawing.Size(13, 13)
        Me.PicBack_Wide_3_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack_Wide_3_0_0.TabIndex = 16
        Me.PicBack_Wide_3_0_0.TabStop = False
        Me.PicBack_Wide_3_0_0.Visible = False
        '
        'PicBack_Wide_4_0_0
        '
        Me.PicBack_Wide_4_0_0.Location = New System.Drawing.Point(327, 30)
        Me.PicBack_Wide_4_0_0.Name = "PicBack_Wide_4_0_0"
        Me.PicBack_Wide_4_0_0.Size = New System.Drawing.Size(11, 13)
        Me.PicBack_Wide_4_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack_Wide_4_0_0.TabIndex = 17
        Me.PicBack_Wide_4_0_0.TabStop = False
        Me.PicBack_Wide_4_0_0.Visible = False
        '
        'PicBack_Wide_5_0_0
        '
        Me.PicBack_Wide_5_0_0.Location = New System.Drawing.Point(344, 30)
        Me.PicBack_Wide_5_0_0.Name = "PicBack_Wide_5_0_0"
        Me.PicBack_Wide_5_0_0.Size = New System.Drawing.Size(12, 13)
        Me.PicBack_Wide_5_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack_Wide_5_0_0.TabIndex = 18
        Me.PicBack_Wide_5_0_0.TabStop = False
        Me.PicBack_Wide_5_0_0.Visible = False
        '
        'PicBack_Wide_6_0_0
        '
        Me.PicBack_Wide_6_0_0.Location = New System.Drawing.Point(362, 30)
        Me.PicBack_Wide_6_0_0.Name = "PicBack_Wide_6_0_0"
        Me.PicBack_Wide_6_0_0.Size = New System.Drawing.Size(11, 13)
        Me.PicBack_Wide_6_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack_Wide_6_0_0.TabIndex = 19
        Me.PicBack_Wide_6_0_0.TabStop = False
        Me.PicBack_Wide_6_0_0.Visible = False
        '
        'PicGameStart1_1
        '
        Me.PicGameStart1_1.Location = New System.Drawing.Point(379, 30)
        Me.PicGameStart1_1.Name = "PicGameStart1_1"
        Me.PicGameStart1_1.Size = New System.Drawing.Size(12, 13)
        Me.PicGameStart1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGameStart1_1.TabIndex = 20
        Me.PicGameStart1_1.TabStop = False
        Me.PicGameStart1_1.Visible = False
        '
        'PicJikiSuu1234
        '
        Me.PicJikiSuu1234.Location = New System.Drawing.Point(397, 30)
        Me.PicJikiSuu1234.Name = "PicJikiSuu1234"
        Me.PicJikiSuu1234.Size = New System.Drawing.Size(11, 14)
        Me.PicJikiSuu1234.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJikiSuu1234.TabIndex = 21
        Me.PicJikiSuu1234.TabStop = False
        Me.PicJikiSuu1234.Visible = False
        '
        'PicTeki2_0_11
        '
        Me.PicTeki2_0_11.Location = New System.Drawing.Point(414, 30)
        Me.PicTeki2_0_11.Name = "PicTeki2_0_11"
        Me.PicTeki2_0_11.Size = New System.Drawing.Size(13, 14)
        Me.PicTeki2_0_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_11.TabIndex = 22
        Me.PicTeki2_0_11.TabStop = False
        Me.PicTeki2_0_11.Visible = False
        '
        'picMyshot1yg
        '
        Me.picMyshot1yg.Location = New System.Drawing.Point(433, 30)
        Me.picMyshot1yg.Name = "picMyshot1yg"
        Me.picMyshot1yg.Size = New System.Drawing.Size(14, 14)
        Me.picMyshot1yg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMyshot1yg.TabIndex = 23
        Me.picMyshot1yg.TabStop = False
        Me.picMyshot1yg.Visible = False
        '
        'PicMyshot1ygy
        '
        Me.PicMyshot1ygy.Location = New System.Drawing.Point(453, 30)
        Me.PicMyshot1ygy.Name = "PicMyshot1ygy"
        Me.PicMyshot1ygy.Size = New System.Drawing.Size(13, 14)
        Me.PicMyshot1ygy.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyshot1ygy.TabIndex = 24
        Me.PicMyshot1ygy.TabStop = False
        Me.PicMyshot1ygy.Visible = False
        '
        'PicTitle00
        '
        Me.PicTitle00.Location = New System.Drawing.Point(472, 30)
        Me.PicTitle00.Name = "PicTitle00"
        Me.PicTitle00.Size = New System.Drawing.Size(14, 14)
        Me.PicTitle00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTitle00.TabIndex = 25
        Me.PicTitle00.TabStop = False
        Me.PicTitle00.Visible = False
        '
        'PicZbak5b
        '
        Me.PicZbak5b.Location = New System.Drawing.Point(492, 30)
        Me.PicZbak5b.Name = "PicZbak5b"
        Me.PicZbak5b.Size = New System.Drawing.Size(14, 14)
        Me.PicZbak5b.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZbak5b.TabIndex = 26
        Me.PicZbak5b.TabStop = False
        Me.PicZbak5b.Visible = False
        '
        'PicZbak5b_y
        '
        Me.PicZbak5b_y.Location = New System.Drawing.Point(512, 30)
        Me.PicZbak5b_y.Name = "PicZbak5b_y"
        Me.PicZbak5b_y.Size = New System.Drawing.Size(13, 14)
        Me.PicZbak5b_y.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZbak5b_y.TabIndex = 27
        Me.PicZbak5b_y.TabStop = False
        Me.PicZbak5b_y.Visible = False
        '
        'PicZbak5bb
        '
        Me.PicZbak5bb.Location = New System.Drawing.Point(531, 30)
        Me.PicZbak5bb.Name = "PicZbak5bb"
        Me.PicZbak5bb.Size = New System.Drawing.Size(12, 14)
        Me.PicZbak5bb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZbak5bb.TabIndex = 28
        Me.PicZbak5bb.TabStop = False
        Me.PicZbak5bb.Visible = False
        '
        'PicTeki2_0_11_Val00
        '
        Me.PicTeki2_0_11_Val00.Location = New System.Drawing.Point(549, 30)
        Me.PicTeki2_0_11_Val00.Name = "PicTeki2_0_11_Val00"
        Me.PicTeki2_0_11_Val00.Size = New System.Drawing.Size(13, 14)
        Me.PicTeki2_0_11_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_11_Val00.TabIndex = 29
        Me.PicTeki2_0_11_Val00.TabStop = False
        Me.PicTeki2_0_11_Val00.Visible = False
        '
        'PicTeki2_0_11_Val01
        '
        Me.PicTeki2_0_11_Val01.Location = New System.Drawing.Point(568, 30)
        Me.PicTeki2_0_11_Val01.Name = "PicTeki2_0_11_Val01"
        Me.PicTeki2_0_11_Val01.Size = New System.Drawing.Size(13, 14)
        Me.PicTeki2_0_11_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_11_Val01.TabIndex = 30
        Me.PicTeki2_0_11_Val01.TabStop = False
        Me.PicTeki2_0_11_Val01.Visible = False
        '
        'PicTeki2_0_11_Val02
        '
        Me.PicTeki2_0_11_Val02.Location = New System.Drawing.Point(587, 30)
        Me.PicTeki2_0_11_Val02.Name = "PicTeki2_0_11_Val02"
        Me.PicTeki2_0_11_Val02.Size = New System.Drawing.Size(14, 14)
        Me.PicTeki2_0_11_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_11_Val02.TabIndex = 31
        Me.PicTeki2_0_11_Val02.TabStop = False
        Me.PicTeki2_0_11_Val02.Visible = False
        '
        'PicTeki2_0_11_Val04
        '
        Me.PicTeki2_0_11_Val04.Location = New System.Drawing.Point(607, 30)
        Me.PicTeki2_0_11_Val04.Name = "PicTeki2_0_11_Val04"
        Me.PicTeki2_0_11_Val04.Size = New System.Drawing.Size(12, 14)
        Me.PicTeki2_0_11_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_11_Val04.TabIndex = 32
        Me.PicTeki2_0_11_Val04.TabStop = False
        Me.PicTeki2_0_11_Val04.Visible = False
        '
        'PicTeki2_0_11_Bkf00
        '
        Me.PicTeki2_0_11_Bkf00.Location = New System.Drawing.Point(625, 30)
        Me.PicTeki2_0_11_Bkf00.Name = "PicTeki2_0_11_Bkf00"
        Me.PicTeki2_0_11_Bkf00.Size = New System.Drawing.Size(12, 14)
        Me.PicTeki2_0_11_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_11_Bkf00.TabIndex = 33
        Me.PicTeki2_0_11_Bkf00.TabStop = False
        Me.PicTeki2_0_11_Bkf00.Visible = False
        '
        'PicTeki1_0_1
        '
        Me.PicTeki1_0_1.Location = New System.Drawing.Point(643, 30)
        Me.PicTeki1_0_1.Name = "PicTeki1_0_1"
        Me.PicTeki1_0_1.Size = New System.Drawing.Size(13, 14)
        Me.PicTeki1_0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_1.TabIndex = 34
        Me.PicTeki1_0_1.TabStop = False
        Me.PicTeki1_0_1.Visible = False
        '
        'PicTeki1_0_2
        '
        Me.PicTeki1_0_2.Location = New System.Drawing.Point(662, 30)
        Me.PicTeki1_0_2.Name = "PicTeki1_0_2"
        Me.PicTeki1_0_2.Size = New System.Drawing.Size(14, 14)
        Me.PicTeki1_0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_2.TabIndex = 35
        Me.PicTeki1_0_2.TabStop = False
        Me.PicTeki1_0_2.Visible = False
        '
        'PicTeki1_0_3
        '
        Me.PicTeki1_0_3.Location = New System.Drawing.Point(682, 30)
        Me.PicTeki1_0_3.Name = "PicTeki1_0_3"
        Me.PicTeki1_0_3.Size = New System.Drawing.Size(13, 14)
        Me.PicTeki1_0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_3.TabIndex = 36
        Me.PicTeki1_0_3.TabStop = False
        Me.PicTeki1_0_3.Visible = False
        '
        'PicHahenen_0_7
        '
        Me.PicHahenen_0_7.Location = New System.Drawing.Point(701, 30)
        Me.PicHahenen_0_7.Name = "PicHahenen_0_7"
        Me.PicHahenen_0_7.Size = New System.Drawing.Size(13, 14)
        Me.PicHahenen_0_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicHahenen_0_7.TabIndex = 37
        Me.PicHahenen_0_7.TabStop = False
        Me.PicHahenen_0_7.Visible = False
        '
        'PicTeki1_0_4
        '
        Me.PicTeki1_0_4.Location = New System.Drawing.Point(720, 30)
        Me.PicTeki1_0_4.Name = "PicTeki1_0_4"
        Me.PicTeki1_0_4.Size = New System.Drawing.Size(13, 14)
        Me.PicTeki1_0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_4.TabIndex = 38
        Me.PicTeki1_0_4.TabStop = False
        Me.PicTeki1_0_4.Visible = False
        '
        'PicTeki1_0_5
        '
        Me.PicTeki1_0_5.Location = New System.Drawing.Point(739, 30)
        Me.PicTeki1_0_5.Name = "PicTeki1_0_5"
        Me.PicTeki1_0_5.Size = New System.Drawing.Size(13, 14)
        Me.PicTeki1_0_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_5.TabIndex = 39
        Me.PicTeki1_0_5.TabStop = False
        Me.PicTeki1_0_5.Visible = False
        '
        'PicTeki1_0_6
        '
        Me.PicTeki1_0_6.Location = New System.Drawing.Point(758, 30)
        Me.PicTeki1_0_6.Name = "PicTeki1_0_6"
        Me.PicTeki1_0_6.Size = New System.Drawing.Size(14, 14)
        Me.PicTeki1_0_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_6.TabIndex = 40
        Me.PicTeki1_0_6.TabStop = False
        Me.PicTeki1_0_6.Visible = False
        '
        'PicTeki1_0_7
        '
        Me.PicTeki1_0_7.Location = New System.Drawing.Point(778, 30)
        Me.PicTeki1_0_7.Name = "PicTeki1_0_7"
        Me.PicTeki1_0_7.Size = New System.Drawing.Size(13, 14)
        Me.PicTeki1_0_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_7.TabIndex = 41
        Me.PicTeki1_0_7.TabStop = False
        Me.PicTeki1_0_7.Visible = False
        '
        'PicTeki1_0_8
        '
        Me.PicTeki1_0_8.Location = New System.Drawing.Point(797, 30)
        Me.PicTeki1_0_8.Name = "PicTeki1_0_8"
        Me.PicTeki1_0_8.Size = New System.Drawing.Size(15, 14)
        Me.PicTeki1_0_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_8.TabIndex = 42
        Me.PicTeki1_0_8.TabStop = False
        Me.PicTeki1_0_8.Visible = False
        '
        'PicTeki1_0_8o
        '
        Me.PicTeki1_0_8o.Location = New System.Drawing.Point(818, 30)
        Me.PicTeki1_0_8o.Name = "PicTeki1_0_8o"
        Me.PicTeki1_0_8o.Size = New System.Drawing.Size(14, 14)
        Me.PicTeki1_0_8o.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_8o.TabIndex = 43
        Me.PicTeki1_0_8o.TabStop = False
        Me.PicTeki1_0_8o.Visible = False
        '
        'PicTeki1_0_9
        '
        Me.PicTeki1_0_9.Location = New System.Drawing.Point(838, 30)
        Me.PicTeki1_0_9.Name = "PicTeki1_0_9"
        Me.PicTeki1_0_9.Size = New System.Drawing.Size(13, 14)
        Me.PicTeki1_0_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_9.TabIndex = 44
        Me.PicTeki1_0_9.TabStop = False
        Me.PicTeki1_0_9.Visible = False
        '
        'PicTeki1_0_10
        '
        Me.PicTeki1_0_10.Location = New System.Drawing.Point(857, 30)
        Me.PicTeki1_0_10.Name = "PicTeki1_0_10"
        Me.PicTeki1_0_10.Size = New System.Drawing.Size(14, 14)
        Me.PicTeki1_0_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_10.TabIndex = 45
        Me.PicTeki1_0_10.TabStop = False
        Me.PicTeki1_0_10.Visible = False
        '
        'PicTeki1_0_11
        '
        Me.PicTeki1_0_11.Location = New System.Drawing.Point(877, 30)
        Me.PicTeki1_0_11.Name = "PicTeki1_0_11"
        Me.PicTeki1_0_11.Size = New System.Drawing.Size(14, 14)
        Me.PicTeki1_0_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_11.TabIndex = 46
        Me.PicTeki1_0_11.TabStop = False
        Me.PicTeki1_0_11.Visible = False
        '
        'PicTeki1_0_12
        '
        Me.PicTeki1_0_12.Location = New System.Drawing.Point(897, 30)
        Me.PicTeki1_0_12.Name = "PicTeki1_0_12"
        Me.PicTeki1_0_12.Size = New System.Drawing.Size(15, 14)
        Me.PicTeki1_0_12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_12.TabIndex = 47
        Me.PicTeki1_0_12.TabStop = False
        Me.PicTeki1_0_12.Visible = False
        '
        'PicWarning1_1
        '
        Me.PicWarning1_1.Location = New System.Drawing.Point(918, 30)
        Me.PicWarning1_1.Name = "PicWarning1_1"
        Me.PicWarning1_1.Size = New System.Drawing.Size(14, 14)
        Me.PicWarning1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicWarning1_1.TabIndex = 48
        Me.PicWarning1_1.TabStop = False
        Me.PicWarning1_1.Visible = False
        '
        'PicGameClear1_1
        '
        Me.PicGameClear1_1.Location = New System.Drawing.Point(938, 30)
        Me.PicGameClear1_1.Name = "PicGameClear1_1"
        Me.PicGameClear1_1.Size = New System.Drawing.Size(14, 14)
        Me.PicGameClear1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGameClear1_1.TabIndex = 49
        Me.PicGameClear1_1.TabStop = False
        Me.PicGameClear1_1.Visible = False
        '
        'PicNextStage1_1
        '
        Me.PicNextStage1_1.Location = New System.Drawing.Point(958, 30)
        Me.PicNextStage1_1.Name = "PicNextStage1_1"
        Me.PicNextStage1_1.Size = New System.Drawing.Size(12, 14)
        Me.PicNextStage1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicNextStage1_1.TabIndex = 50
        Me.PicNextStage1_1.TabStop = False
        Me.PicNextStage1_1.Visible = False
        '
        'PicNextStage1_2
        '
        Me.PicNextStage1_2.Location = New System.Drawing.Point(976, 30)
        Me.PicNextStage1_2.Name = "PicNextStage1_2"
        Me.PicNextStage1_2.Size = New System.Drawing.Size(13, 14)
        Me.PicNextStage1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicNextStage1_2.TabIndex = 51
        Me.PicNextStage1_2.TabStop = False
        Me.PicNextStage1_2.Visible = False
        '
        'PicMyshot1yg_h
        '
        Me.PicMyshot1yg_h.Location = New System.Drawing.Point(995, 30)
        Me.PicMyshot1yg_h.Name = "PicMyshot1yg_h"
        Me.PicMyshot1yg_h.Size = New System.Drawing.Size(14, 13)
        Me.PicMyshot1yg_h.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyshot1yg_h.TabIndex = 52
        Me.PicMyshot1yg_h.TabStop = False
        Me.PicMyshot1yg_h.Visible = False
        '
        'PicK_Hou_0_0000
        '
        Me.PicK_Hou_0_0000.Location = New System.Drawing.Point(1015, 30)
        Me.PicK_Hou_0_0000.Name = "PicK_Hou_0_0000"
        Me.PicK_Hou_0_0000.Size = New System.Drawing.Size(14, 14)
        Me.PicK_Hou_0_0000.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicK_Hou_0_0000.TabIndex = 53
        Me.PicK_Hou_0_0000.TabStop = False
        Me.PicK_Hou_0_0000.Visible = False
        '
        'PicK_Hou_0_000
        '
        Me.PicK_Hou_0_000.Location = New System.Drawing.Point(1035, 30)
        Me.PicK_Hou_0_000.Name = "PicK_Hou_0_000"
        Me.PicK_Hou_0_000.Size = New System.Drawing.Size(15, 14)
        Me.PicK_Hou_0_000.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicK_Hou_0_000.TabIndex = 54
        Me.PicK_Hou_0_000.TabStop = False
        Me.PicK_Hou_0_000.Visible = False
        '
        'PicK_Hou_0_00
        '
        Me.PicK_Hou_0_00.Location = New System.Drawing.Point(1056, 30)
        Me.PicK_Hou_0_00.Name = "PicK_Hou_0_00"
        Me.PicK_Hou_0_00.Size = New System.Drawing.Size(15, 14)
        Me.PicK_Hou_0_00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicK_Hou_0_00.TabIndex = 55
        Me.PicK_Hou_0_00.TabStop = False
        Me.PicK_Hou_0_00.Visible = False
        '
        'PicK_Hou_0_0
        '
        Me.PicK_Hou_0_0.Location = New System.Drawing.Point(1077, 30)
        Me.PicK_Hou_0_0.Name = "PicK_Hou_0_0"
        Me.PicK_Hou_0_0.Size = New System.Drawing.Size(13, 14)
        Me.PicK_Hou_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicK_Hou_0_0.TabIndex = 56
        Me.PicK_Hou_0_0.TabStop = False
        Me.PicK_Hou_0_0.Visible = False
        '
        'PicK_Hou_0_1
        '
        Me.PicK_Hou_0_1.Location = New System.Drawing.Point(1096, 30)
        Me.PicK_Hou_0_1.Name = "PicK_Hou_0_1"
        Me.PicK_Hou_0_1.Size = New System.Drawing.Size(14, 14)
        Me.PicK_Hou_0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicK_Hou_0_1.TabIndex = 57
        Me.PicK_Hou_0_1.TabStop = False
        Me.PicK_Hou_0_1.Visible = False
        '
        'PicK_Hou_0_2
        '
        Me.PicK_Hou_0_2.Location = New System.Drawing.Point(1116, 30)
        Me.PicK_Hou_0_2.Name = "PicK_Hou_0_2"
        Me.PicK_Hou_0_2.Size = New System.Drawing.Size(14, 14)
        Me.PicK_Hou_0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicK_Hou_0_2.TabIndex = 58
        Me.PicK_Hou_0_2.TabStop = False
        Me.PicK_Hou_0_2.Visible = False
        '
        'PicK_Hou_0_2_Val01
        '
        Me.PicK_Hou_0_2_Val01.Location = New System.Drawing.Point(1136, 30)
        Me.PicK_Hou_0_2_Val01.Name = "PicK_Hou_0_2_Val01"
        Me.PicK_Hou_0_2_Val01.Size = New System.Drawing.Size(14, 14)
        Me.PicK_Hou_0_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicK_Hou_0_2_Val01.TabIndex = 59
        Me.PicK_Hou_0_2_Val01.TabStop = False
        Me.PicK_Hou_0_2_Val01.Visible = False
        '
        'PicK_Hou_0_2_Val002
        '
        Me.PicK_Hou_0_2_Val002.Location = New System.Drawing.Point(1156, 30)
        Me.PicK_Hou_0_2_Val002.Name = "PicK_Hou_0_2_Val002"
        Me.PicK_Hou_0_2_Val002.Size = New System.Drawing.Size(14, 14)
        Me.PicK_Hou_0_2_Val002.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicK_Hou_0_2_Val002.TabIndex = 60
        Me.PicK_Hou_0_2_Val002.TabStop = False
        Me.PicK_Hou_0_2_Val002.Visible = False
        '
        'PicK_Hou_0_2_Val02
        '
        Me.PicK_Hou_0_2_Val02.Location = New System.Drawing.Point(1176, 30)
        Me.PicK_Hou_0_2_Val02.Name = "PicK_Hou_0_2_Val02"
        Me.PicK_Hou_0_2_Val02.Size = New System.Drawing.Size(13, 14)
        Me.PicK_Hou_0_2_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicK_Hou_0_2_Val02.TabIndex = 61
        Me.PicK_Hou_0_2_Val02.TabStop = False
        Me.PicK_Hou_0_2_Val02.Visible = False
        '
        'PicK_Hou_0_2_Val04
        '
        Me.PicK_Hou_0_2_Val04.Location = New System.Drawing.Point(1195, 30)
        Me.PicK_Hou_0_2_Val04.Name = "PicK_Hou_0_2_Val04"
        Me.PicK_Hou_0_2_Val04.Size = New System.Drawing.Size(12, 14)
        Me.PicK_Hou_0_2_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicK_Hou_0_2_Val04.TabIndex = 62
        Me.PicK_Hou_0_2_Val04.TabStop = False
        Me.PicK_Hou_0_2_Val04.Visible = False
        '
        'PicK_Hou_0_2_Val05
        '
        Me.PicK_Hou_0_2_Val05.Location = New System.Drawing.Point(1213, 30)
        Me.PicK_Hou_0_2_Val05.Name = "PicK_Hou_0_2_Val05"
        Me.PicK_Hou_0_2_Val05.Size = New System.Drawing.Size(14, 14)
        Me.PicK_Hou_0_2_Val05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicK_Hou_0_2_Val05.TabIndex = 63
        Me.PicK_Hou_0_2_Val05.TabStop = False
        Me.PicK_Hou_0_2_Val05.Visible = False
        '
        'PicK_Hou_0_2_Val06
        '
        Me.PicK_Hou_0_2_Val06.Location = New System.Drawing.Point(1233, 30)
        Me.PicK_Hou_0_2_Val06.Name = "PicK_Hou_0_2_Val06"
        Me.PicK_Hou_0_2_Val06.Size = New System.Drawing.Size(17, 14)
        Me.PicK_Hou_0_2_Val06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicK_Hou_0_2_Val06.TabIndex = 64
        Me.PicK_Hou_0_2_Val06.TabStop = False
        Me.PicK_Hou_0_2_Val06.Visible = False
        '
        'PicK_Hou_0_02
        '
        Me.PicK_Hou_0_02.Location = New System.Drawing.Point(0, 49)
        Me.PicK_Hou_0_02.Name = "PicK_Hou_0_02"
        Me.PicK_Hou_0_02.Size = New System.Drawing.Size(14, 14)
        Me.PicK_Hou_0_02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicK_Hou_0_02.TabIndex = 65
        Me.PicK_Hou_0_02.TabStop = False
        Me.PicK_Hou_0_02.Visible = False
        '
        'PicK_Hou_0_02_Val002
        '
        Me.PicK_Hou_0_02_Val002.Location = New System.Drawing.Point(20, 49)
        Me.PicK_Hou_0_02_Val002.Name = "PicK_Hou_0_02_Val002"
        Me.PicK_Hou_0_02_Val002.Size = New System.Drawing.Size(14, 14)
        Me.PicK_Hou_0_02_Val002.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicK_Hou_0_02_Val002.TabIndex = 66
        Me.PicK_Hou_0_02_Val002.TabStop = False
        Me.PicK_Hou_0_02_Val002.Visible = False
        '
        'PicK_Hou_0_02_Val02
        '
        Me.PicK_Hou_0_02_Val02.Location = New System.Drawing.Point(40, 49)
        Me.PicK_Hou_0_02_Val02.Name = "PicK_Hou_0_02_Val02"
        Me.PicK_Hou_0_02_Val02.Size = New System.Drawing.Size(14, 14)
        Me.PicK_Hou_0_02_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicK_Hou_0_02_Val02.TabIndex = 67
        Me.PicK_Hou_0_02_Val02.TabStop = False
        Me.PicK_Hou_0_02_Val02.Visible = False
        '
        'PicK_Hou_0_02_Val04
        '
        Me.PicK_Hou_0_02_Val04.Location = New System.Drawing.Point(60, 49)
        Me.PicK_Hou_0_02_Val04.Name = "PicK_Hou_0_02_Val04"
        Me.PicK_Hou_0_02_Val04.Size = New System.Drawing.Size(13, 14)
        Me.PicK_Hou_0_02_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicK_Hou_0_02_Val04.TabIndex = 68
        Me.PicK_Hou_0_02_Val04.TabStop = False
        Me.PicK_Hou_0_02_Val04.Visible = False
        '
        'PicK_Hou_0_02_Val05
        '
        Me.PicK_Hou_0_02_Val05.Location = New System.Drawing.Point(79, 49)
        Me.PicK_Hou_0_02_Val05.Name = "PicK_Hou_0_02_Val05"
        Me.PicK_Hou_0_02_Val05.Size = New System.Drawing.Size(14, 14)
        Me.PicK_Hou_0_02_Val05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicK_Hou_0_02_Val05.TabIndex = 69
        Me.PicK_Hou_0_02_Val05.TabStop = False
        Me.PicK_Hou_0_02_Val05.Visible = False
        '
        'PicK_Hou_0_02_Val06
        '
        Me.PicK_Hou_0_02_Val06.Location = New System.Drawing.Point(99, 49)
        Me.PicK_Hou_0_02_Val06.Name = "PicK_Hou_0_02_Val06"
        Me.PicK_Hou_0_02_Val06.Size = New System.Drawing.Size(14, 14)
        Me.PicK_Hou_0_02_Val06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicK_Hou_0_02_Val06.TabIndex = 70
        Me.PicK_Hou_0_02_Val06.TabStop = False
        Me.PicK_Hou_0_02_Val06.Visible = False
        '
        'picMyshot1ygg
        '
        Me.picMyshot1ygg.Location = New System.Drawing.Point(119, 49)
        Me.picMyshot1ygg.Name = "picMyshot1ygg"
        Me.picMyshot1ygg.Size = New System.Drawing.Size(14, 14)
        Me.picMyshot1ygg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMyshot1ygg.TabIndex = ch_Teki1_1_V_Val1_1_0_MAX
        Me.picMyshot1ygg.TabStop = False
        Me.picMyshot1ygg.Visible = False
        '
        'PicTeki2_0_12
        '
        Me.PicTeki2_0_12.Location = New System.Drawing.Point(139, 49)
        Me.PicTeki2_0_12.Name = "PicTeki2_0_12"
        Me.PicTeki2_0_12.Size = New System.Drawing.Size(13, 14)
        Me.PicTeki2_0_12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_12.TabIndex = 72
        Me.PicTeki2_0_12.TabStop = False
        Me.PicTeki2_0_12.Visible = False
        '
        'PicTeki2_0_13
        '
        Me.PicTeki2_0_13.Location = New System.Drawing.Point(158, 49)
        Me.PicTeki2_0_13.Name = "PicTeki2_0_13"
        Me.PicTeki2_0_13.Size = New System.Drawing.Size(13, 14)
        Me.PicTeki2_0_13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_13.TabIndex = 73
        Me.PicTeki2_0_13.TabStop = False
        Me.PicTeki2_0_13.Visible = False
        '
        'PicTeki2_0_14
        '
        Me.PicTeki2_0_14.Location = New System.Drawing.Point(177, 49)
        Me.PicTeki2_0_14.Name = "PicTeki2_0_14"
        Me.PicTeki2_0_14.Size = New System.Drawing.Size(13, 14)
        Me.PicTeki2_0_14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_14.TabIndex = 74
        Me.PicTeki2_0_14.TabStop = False
        Me.PicTeki2_0_14.Visible = False
        '
        'PicTeki2_0_15
        '
        Me.PicTeki2_0_15.Location = New System.Drawing.Point(196, 49)
        Me.PicTeki2_0_15.Name = "PicTeki2_0_15"
        Me.PicTeki2_0_15.Size = New System.Drawing.Size(12, 14)
        Me.PicTeki2_0_15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_15.TabIndex = 75
        Me.PicTeki2_0_15.TabStop = False
        Me.PicTeki2_0_15.Visible = False
        '
        'picMyshot1ygg_l
        '
        Me.picMyshot1ygg_l.Location = New System.Drawing.Point(214, 49)
        Me.picMyshot1ygg_l.Name = "picMyshot1ygg_l"
        Me.picMyshot1ygg_l.Size = New System.Drawing.Size(14, 14)
        Me.picMyshot1ygg_l.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMyshot1ygg_l.TabIndex = 76
        Me.picMyshot1ygg_l.TabStop = False
        Me.picMyshot1ygg_l.Visible = False
        '
        'PicVal15
        '
        Me.PicVal15.Location = New System.Drawing.Point(234, 49)
        Me.PicVal15.Name = "PicVal15"
        Me.PicVal15.Size = New System.Drawing.Size(13, 14)
        Me.PicVal15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicVal15.TabIndex = 77
        Me.PicVal15.TabStop = False
        Me.PicVal15.Visible = False
        '
        'PicTeki2_0_12_Val00
        '
        Me.PicTeki2_0_12_Val00.Location = New System.Drawing.Point(253, 49)
        Me.PicTeki2_0_12_Val00.Name = "PicTeki2_0_12_Val00"
        Me.PicTeki2_0_12_Val00.Size = New System.Drawing.Size(13, 14)
        Me.PicTeki2_0_12_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_12_Val00.TabIndex = 78
        Me.PicTeki2_0_12_Val00.TabStop = False
        Me.PicTeki2_0_12_Val00.Visible = False
        '
        'PicTeki2_0_12_Val01
        '
        Me.PicTeki2_0_12_Val01.Location = New System.Drawing.Point(272, 49)
        Me.PicTeki2_0_12_Val01.Name = "PicTeki2_0_12_Val01"
        Me.PicTeki2_0_12_Val01.Size = New System.Drawing.Size(12, 14)
        Me.PicTeki2_0_12_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_12_Val01.TabIndex = 79
        Me.PicTeki2_0_12_Val01.TabStop = False
        Me.PicTeki2_0_12_Val01.Visible = False
        '
        'PicTeki1_0_11_Val00
        '
        Me.PicTeki1_0_11_Val00.Location = New System.Drawing.Point(290, 49)
        Me.PicTeki1_0_11_Val00.Name = "PicTeki1_0_11_Val00"
        Me.PicTeki1_0_11_Val00.Size = New System.Drawing.Size(12, 14)
        Me.PicTeki1_0_11_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_11_Val00.TabIndex = 80
        Me.PicTeki1_0_11_Val00.TabStop = False
        Me.PicTeki1_0_11_Val00.Visible = False
        '
        'PicTeki1_0_11_Val01
        '
        Me.PicTeki1_0_11_Val01.Location = New System.Drawing.Point(308, 50)
        Me.PicTeki1_0_11_Val01.Name = "PicTeki1_0_11_Val01"
        Me.PicTeki1_0_11_Val01.Size = New System.Drawing.Size(13, 13)
        Me.PicTeki1_0_11_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_11_Val01.TabIndex = 81
        Me.PicTeki1_0_11_Val01.TabStop = False
        Me.PicTeki1_0_11_Val01.Visible = False
        '
        'PicTeki2_0_12_Val02
        '
        Me.PicTeki2_0_12_Val02.Location = New System.Drawing.Point(327, 50)
        Me.PicTeki2_0_12_Val02.Name = "PicTeki2_0_12_Val02"
        Me.PicTeki2_0_12_Val02.Size = New System.Drawing.Size(11, 13)
        Me.PicTeki2_0_12_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_12_Val02.TabIndex = 82
        Me.PicTeki2_0_12_Val02.TabStop = False
        Me.PicTeki2_0_12_Val02.Visible = False
        '
        'PicTeki1_0_11_Val02
        '
        Me.PicTeki1_0_11_Val02.Location = New System.Drawing.Point(344, 50)
        Me.PicTeki1_0_11_Val02.Name = "PicTeki1_0_11_Val02"
        Me.PicTeki1_0_11_Val02.Size = New System.Drawing.Size(12, 13)
        Me.PicTeki1_0_11_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_11_Val02.TabIndex = 83
        Me.PicTeki1_0_11_Val02.TabStop = False
        Me.PicTeki1_0_11_Val02.Visible = False
        '
        'PicTeki2_0_13_Val00
        '
        Me.PicTeki2_0_13_Val00.Location = New System.Drawing.Point(362, 50)
        Me.PicTeki2_0_13_Val00.Name = "PicTeki2_0_13_Val00"
        Me.PicTeki2_0_13_Val00.Size = New System.Drawing.Size(11, 13)
        Me.PicTeki2_0_13_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_13_Val00.TabIndex = 84
        Me.PicTeki2_0_13_Val00.TabStop = False
        Me.PicTeki2_0_13_Val00.Visible = False
        '
        'PicTeki2_0_13_Val01
        '
        Me.PicTeki2_0_13_Val01.Location = New System.Drawing.Point(379, 49)
        Me.PicTeki2_0_13_Val01.Name = "PicTeki2_0_13_Val01"
        Me.PicTeki2_0_13_Val01.Size = New System.Drawing.Size(12, 14)
        Me.PicTeki2_0_13_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_13_Val01.TabIndex = 85
        Me.PicTeki2_0_13_Val01.TabStop = False
        Me.PicTeki2_0_13_Val01.Visible = False
        '
        'PicTeki2_0_13_Val02
        '
        Me.PicTeki2_0_13_Val02.Location = New System.Drawing.Point(397, 50)
        Me.PicTeki2_0_13_Val02.Name = "PicTeki2_0_13_Val02"
        Me.PicTeki2_0_13_Val02.Size = New System.Drawing.Size(11, 13)
        Me.PicTeki2_0_13_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_13_Val02.TabIndex = 86
        Me.PicTeki2_0_13_Val02.TabStop = False
        Me.PicTeki2_0_13_Val02.Visible = False
        '
        'PicTeki1_0_10_Val00
        '
        Me.PicTeki1_0_10_Val00.Location = New System.Drawing.Point(414, 50)
        Me.PicTeki1_0_10_Val00.Name = "PicTeki1_0_10_Val00"
        Me.PicTeki1_0_10_Val00.Size = New System.Drawing.Size(13, 13)
        Me.PicTeki1_0_10_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_10_Val00.TabIndex = 87
        Me.PicTeki1_0_10_Val00.TabStop = False
        Me.PicTeki1_0_10_Val00.Visible = False
        '
        'PicTeki1_0_10_Val01
        '
        Me.PicTeki1_0_10_Val01.Location = New System.Drawing.Point(433, 50)
        Me.PicTeki1_0_10_Val01.Name = "PicTeki1_0_10_Val01"
        Me.PicTeki1_0_10_Val01.Size = New System.Drawing.Size(14, 13)
        Me.PicTeki1_0_10_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_10_Val01.TabIndex = 88
        Me.PicTeki1_0_10_Val01.TabStop = False
        Me.PicTeki1_0_10_Val01.Visible = False
        '
        'PicTeki1_0_10_Val02
        '
        Me.PicTeki1_0_10_Val02.Location = New System.Drawing.Point(453, 50)
        Me.PicTeki1_0_10_Val02.Name = "PicTeki1_0_10_Val02"
        Me.PicTeki1_0_10_Val02.Size = New System.Drawing.Size(13, 13)
        Me.PicTeki1_0_10_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_10_Val02.TabIndex = 89
        Me.PicTeki1_0_10_Val02.TabStop = False
        Me.PicTeki1_0_10_Val02.Visible = False
        '
        'PicTeki2_0_13_Bkf00
        '
        Me.PicTeki2_0_13_Bkf00.Location = New System.Drawing.Point(472, 50)
        Me.PicTeki2_0_13_Bkf00.Name = "PicTeki2_0_13_Bkf00"
        Me.PicTeki2_0_13_Bkf00.Size = New System.Drawing.Size(14, 13)
        Me.PicTeki2_0_13_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_13_Bkf00.TabIndex = 90
        Me.PicTeki2_0_13_Bkf00.TabStop = False
        Me.PicTeki2_0_13_Bkf00.Visible = False
        '
        'PicTeki2_0_14_Bkf00
        '
        Me.PicTeki2_0_14_Bkf00.Location = New System.Drawing.Point(492, 50)
        Me.PicTeki2_0_14_Bkf00.Name = "PicTeki2_0_14_Bkf00"
        Me.PicTeki2_0_14_Bkf00.Size = New System.Drawing.Size(14, 13)
        Me.PicTeki2_0_14_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_14_Bkf00.TabIndex = 91
        Me.PicTeki2_0_14_Bkf00.TabStop = False
        Me.PicTeki2_0_14_Bkf00.Visible = False
        '
        'PicTeki2_0_14_Val00
        '
        Me.PicTeki2_0_14_Val00.Location = New System.Drawing.Point(512, 50)
        Me.PicTeki2_0_14_Val00.Name = "PicTeki2_0_14_Val00"
        Me.PicTeki2_0_14_Val00.Size = New System.Drawing.Size(13, 13)
        Me.PicTeki2_0_14_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_14_Val00.TabIndex = 92
        Me.PicTeki2_0_14_Val00.TabStop = False
        Me.PicTeki2_0_14_Val00.Visible = False
        '
        'PicTeki2_0_14_Val02
        '
        Me.PicTeki2_0_14_Val02.Location = New System.Drawing.Point(531, 50)
        Me.PicTeki2_0_14_Val02.Name = "PicTeki2_0_14_Val02"
        Me.PicTeki2_0_14_Val02.Size = New System.Drawing.Size(12, 13)
        Me.PicTeki2_0_14_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_14_Val02.TabIndex = 93
        Me.PicTeki2_0_14_Val02.TabStop = False
        Me.PicTeki2_0_14_Val02.Visible = False
        '
        'PicTeki2_0_14_Val01
        '
        Me.PicTeki2_0_14_Val01.Location = New System.Drawing.Point(549, 50)
        Me.PicTeki2_0_14_Val01.Name = "PicTeki2_0_14_Val01"
        Me.PicTeki2_0_14_Val01.Size = New System.Drawing.Size(13, 13)
        Me.PicTeki2_0_14_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki2_0_14_Val01.TabIndex = 94
        Me.PicTeki2_0_14_Val01.TabStop = False
    End Sub
End Class
