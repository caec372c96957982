Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.PicSt7_Sfs3_0_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs3_0_Val03.TabIndex = 305
        Me.PicSt7_Sfs3_0_Val03.TabStop = False
        Me.PicSt7_Sfs3_0_Val03.Visible = False
        '
        'PicSt7_Sfs3_1_Val00
        '
        Me.PicSt7_Sfs3_1_Val00.Location = New System.Drawing.Point(607, 107)
        Me.PicSt7_Sfs3_1_Val00.Name = "PicSt7_Sfs3_1_Val00"
        Me.PicSt7_Sfs3_1_Val00.Size = New System.Drawing.Size(12, 12)
        Me.PicSt7_Sfs3_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs3_1_Val00.TabIndex = 306
        Me.PicSt7_Sfs3_1_Val00.TabStop = False
        Me.PicSt7_Sfs3_1_Val00.Visible = False
        '
        'PicSt7_Sfs3_1_Val01
        '
        Me.PicSt7_Sfs3_1_Val01.Location = New System.Drawing.Point(625, 107)
        Me.PicSt7_Sfs3_1_Val01.Name = "PicSt7_Sfs3_1_Val01"
        Me.PicSt7_Sfs3_1_Val01.Size = New System.Drawing.Size(12, 12)
        Me.PicSt7_Sfs3_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs3_1_Val01.TabIndex = 307
        Me.PicSt7_Sfs3_1_Val01.TabStop = False
        Me.PicSt7_Sfs3_1_Val01.Visible = False
        '
        'PicSt7_Sfs4_2
        '
        Me.PicSt7_Sfs4_2.Location = New System.Drawing.Point(643, 107)
        Me.PicSt7_Sfs4_2.Name = "PicSt7_Sfs4_2"
        Me.PicSt7_Sfs4_2.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs4_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs4_2.TabIndex = 309
        Me.PicSt7_Sfs4_2.TabStop = False
        Me.PicSt7_Sfs4_2.Visible = False
        '
        'PicSt7_Sfs4_3
        '
        Me.PicSt7_Sfs4_3.Location = New System.Drawing.Point(662, 107)
        Me.PicSt7_Sfs4_3.Name = "PicSt7_Sfs4_3"
        Me.PicSt7_Sfs4_3.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs4_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs4_3.TabIndex = 310
        Me.PicSt7_Sfs4_3.TabStop = False
        Me.PicSt7_Sfs4_3.Visible = False
        '
        'PicSt7_Sfs4_0_Bkf00
        '
        Me.PicSt7_Sfs4_0_Bkf00.Location = New System.Drawing.Point(682, 107)
        Me.PicSt7_Sfs4_0_Bkf00.Name = "PicSt7_Sfs4_0_Bkf00"
        Me.PicSt7_Sfs4_0_Bkf00.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs4_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs4_0_Bkf00.TabIndex = 311
        Me.PicSt7_Sfs4_0_Bkf00.TabStop = False
        Me.PicSt7_Sfs4_0_Bkf00.Visible = False
        '
        'PicSt7_Sfs4_0_Bkf01
        '
        Me.PicSt7_Sfs4_0_Bkf01.Location = New System.Drawing.Point(701, 107)
        Me.PicSt7_Sfs4_0_Bkf01.Name = "PicSt7_Sfs4_0_Bkf01"
        Me.PicSt7_Sfs4_0_Bkf01.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs4_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs4_0_Bkf01.TabIndex = 312
        Me.PicSt7_Sfs4_0_Bkf01.TabStop = False
        Me.PicSt7_Sfs4_0_Bkf01.Visible = False
        '
        'PicSt7_Sfs4_1_Val00
        '
        Me.PicSt7_Sfs4_1_Val00.Location = New System.Drawing.Point(720, 107)
        Me.PicSt7_Sfs4_1_Val00.Name = "PicSt7_Sfs4_1_Val00"
        Me.PicSt7_Sfs4_1_Val00.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs4_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs4_1_Val00.TabIndex = 314
        Me.PicSt7_Sfs4_1_Val00.TabStop = False
        Me.PicSt7_Sfs4_1_Val00.Visible = False
        '
        'PicSt7_Sfs4_0_Val03
        '
        Me.PicSt7_Sfs4_0_Val03.Location = New System.Drawing.Point(739, 107)
        Me.PicSt7_Sfs4_0_Val03.Name = "PicSt7_Sfs4_0_Val03"
        Me.PicSt7_Sfs4_0_Val03.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs4_0_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs4_0_Val03.TabIndex = 315
        Me.PicSt7_Sfs4_0_Val03.TabStop = False
        Me.PicSt7_Sfs4_0_Val03.Visible = False
        '
        'PicSt7_Sfs4_0_Val00
        '
        Me.PicSt7_Sfs4_0_Val00.Location = New System.Drawing.Point(758, 107)
        Me.PicSt7_Sfs4_0_Val00.Name = "PicSt7_Sfs4_0_Val00"
        Me.PicSt7_Sfs4_0_Val00.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs4_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs4_0_Val00.TabIndex = 317
        Me.PicSt7_Sfs4_0_Val00.TabStop = False
        Me.PicSt7_Sfs4_0_Val00.Visible = False
        '
        'PicSt7_Sfs4_3_Val00
        '
        Me.PicSt7_Sfs4_3_Val00.Location = New System.Drawing.Point(778, 107)
        Me.PicSt7_Sfs4_3_Val00.Name = "PicSt7_Sfs4_3_Val00"
        Me.PicSt7_Sfs4_3_Val00.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs4_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs4_3_Val00.TabIndex = 318
        Me.PicSt7_Sfs4_3_Val00.TabStop = False
        Me.PicSt7_Sfs4_3_Val00.Visible = False
        '
        'PicSt7_Sfs4_0_Val02
        '
        Me.PicSt7_Sfs4_0_Val02.Location = New System.Drawing.Point(797, 107)
        Me.PicSt7_Sfs4_0_Val02.Name = "PicSt7_Sfs4_0_Val02"
        Me.PicSt7_Sfs4_0_Val02.Size = New System.Drawing.Size(15, 12)
        Me.PicSt7_Sfs4_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs4_0_Val02.TabIndex = 319
        Me.PicSt7_Sfs4_0_Val02.TabStop = False
        Me.PicSt7_Sfs4_0_Val02.Visible = False
        '
        'PicSt7_Sfs4_0_Val01
        '
        Me.PicSt7_Sfs4_0_Val01.Location = New System.Drawing.Point(818, 107)
        Me.PicSt7_Sfs4_0_Val01.Name = "PicSt7_Sfs4_0_Val01"
        Me.PicSt7_Sfs4_0_Val01.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs4_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs4_0_Val01.TabIndex = 320
        Me.PicSt7_Sfs4_0_Val01.TabStop = False
        Me.PicSt7_Sfs4_0_Val01.Visible = False
        '
        'PicSt7_Sfs4_0_Val04
        '
        Me.PicSt7_Sfs4_0_Val04.Location = New System.Drawing.Point(838, 107)
        Me.PicSt7_Sfs4_0_Val04.Name = "PicSt7_Sfs4_0_Val04"
        Me.PicSt7_Sfs4_0_Val04.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs4_0_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs4_0_Val04.TabIndex = 321
        Me.PicSt7_Sfs4_0_Val04.TabStop = False
        Me.PicSt7_Sfs4_0_Val04.Visible = False
        '
        'PicSt7_Sfs4_0_Val05
        '
        Me.PicSt7_Sfs4_0_Val05.Location = New System.Drawing.Point(857, 107)
        Me.PicSt7_Sfs4_0_Val05.Name = "PicSt7_Sfs4_0_Val05"
        Me.PicSt7_Sfs4_0_Val05.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs4_0_Val05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs4_0_Val05.TabIndex = 322
        Me.PicSt7_Sfs4_0_Val05.TabStop = False
        Me.PicSt7_Sfs4_0_Val05.Visible = False
        '
        'PicSt7_Sfs4_0_Val06
        '
        Me.PicSt7_Sfs4_0_Val06.Location = New System.Drawing.Point(877, 107)
        Me.PicSt7_Sfs4_0_Val06.Name = "PicSt7_Sfs4_0_Val06"
        Me.PicSt7_Sfs4_0_Val06.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs4_0_Val06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs4_0_Val06.TabIndex = 323
        Me.PicSt7_Sfs4_0_Val06.TabStop = False
        Me.PicSt7_Sfs4_0_Val06.Visible = False
        '
        'PicSt7_Sfs5_2
        '
        Me.PicSt7_Sfs5_2.Location = New System.Drawing.Point(897, 107)
        Me.PicSt7_Sfs5_2.Name = "PicSt7_Sfs5_2"
        Me.PicSt7_Sfs5_2.Size = New System.Drawing.Size(15, 12)
        Me.PicSt7_Sfs5_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs5_2.TabIndex = 325
        Me.PicSt7_Sfs5_2.TabStop = False
        Me.PicSt7_Sfs5_2.Visible = False
        '
        'PicSt7_Sfs5_3
        '
        Me.PicSt7_Sfs5_3.Location = New System.Drawing.Point(918, 107)
        Me.PicSt7_Sfs5_3.Name = "PicSt7_Sfs5_3"
        Me.PicSt7_Sfs5_3.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs5_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs5_3.TabIndex = 326
        Me.PicSt7_Sfs5_3.TabStop = False
        Me.PicSt7_Sfs5_3.Visible = False
        '
        'PicSt7_Sfs5_5
        '
        Me.PicSt7_Sfs5_5.Location = New System.Drawing.Point(938, 107)
        Me.PicSt7_Sfs5_5.Name = "PicSt7_Sfs5_5"
        Me.PicSt7_Sfs5_5.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs5_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs5_5.TabIndex = 327
        Me.PicSt7_Sfs5_5.TabStop = False
        Me.PicSt7_Sfs5_5.Visible = False
        '
        'PicSt7_Sfs5_4
        '
        Me.PicSt7_Sfs5_4.Location = New System.Drawing.Point(958, 107)
        Me.PicSt7_Sfs5_4.Name = "PicSt7_Sfs5_4"
        Me.PicSt7_Sfs5_4.Size = New System.Drawing.Size(12, 12)
        Me.PicSt7_Sfs5_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs5_4.TabIndex = 328
        Me.PicSt7_Sfs5_4.TabStop = False
        Me.PicSt7_Sfs5_4.Visible = False
        '
        'PicSt7_Sfs5_2_Bkf00
        '
        Me.PicSt7_Sfs5_2_Bkf00.Location = New System.Drawing.Point(976, 107)
        Me.PicSt7_Sfs5_2_Bkf00.Name = "PicSt7_Sfs5_2_Bkf00"
        Me.PicSt7_Sfs5_2_Bkf00.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs5_2_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs5_2_Bkf00.TabIndex = 329
        Me.PicSt7_Sfs5_2_Bkf00.TabStop = False
        Me.PicSt7_Sfs5_2_Bkf00.Visible = False
        '
        'PicSt7_Sfs5_3_Bkf00
        '
        Me.PicSt7_Sfs5_3_Bkf00.Location = New System.Drawing.Point(995, 107)
        Me.PicSt7_Sfs5_3_Bkf00.Name = "PicSt7_Sfs5_3_Bkf00"
        Me.PicSt7_Sfs5_3_Bkf00.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs5_3_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs5_3_Bkf00.TabIndex = 330
        Me.PicSt7_Sfs5_3_Bkf00.TabStop = False
        Me.PicSt7_Sfs5_3_Bkf00.Visible = False
        '
        'PicSt7_Sfs5_0_Val00
        '
        Me.PicSt7_Sfs5_0_Val00.Location = New System.Drawing.Point(1015, 107)
        Me.PicSt7_Sfs5_0_Val00.Name = "PicSt7_Sfs5_0_Val00"
        Me.PicSt7_Sfs5_0_Val00.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs5_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs5_0_Val00.TabIndex = 332
        Me.PicSt7_Sfs5_0_Val00.TabStop = False
        Me.PicSt7_Sfs5_0_Val00.Visible = False
        '
        'PicSt7_Sfs5_1_Val00
        '
        Me.PicSt7_Sfs5_1_Val00.Location = New System.Drawing.Point(1035, 107)
        Me.PicSt7_Sfs5_1_Val00.Name = "PicSt7_Sfs5_1_Val00"
        Me.PicSt7_Sfs5_1_Val00.Size = New System.Drawing.Size(15, 12)
        Me.PicSt7_Sfs5_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs5_1_Val00.TabIndex = 334
        Me.PicSt7_Sfs5_1_Val00.TabStop = False
        Me.PicSt7_Sfs5_1_Val00.Visible = False
        '
        'PicSt7_Sfs5_5_Val00
        '
        Me.PicSt7_Sfs5_5_Val00.Location = New System.Drawing.Point(1056, 107)
        Me.PicSt7_Sfs5_5_Val00.Name = "PicSt7_Sfs5_5_Val00"
        Me.PicSt7_Sfs5_5_Val00.Size = New System.Drawing.Size(15, 12)
        Me.PicSt7_Sfs5_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs5_5_Val00.TabIndex = 336
        Me.PicSt7_Sfs5_5_Val00.TabStop = False
        Me.PicSt7_Sfs5_5_Val00.Visible = False
        '
        'PicSt7_Sfs5_0_Val01
        '
        Me.PicSt7_Sfs5_0_Val01.Location = New System.Drawing.Point(1077, 107)
        Me.PicSt7_Sfs5_0_Val01.Name = "PicSt7_Sfs5_0_Val01"
        Me.PicSt7_Sfs5_0_Val01.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs5_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs5_0_Val01.TabIndex = 337
        Me.PicSt7_Sfs5_0_Val01.TabStop = False
        Me.PicSt7_Sfs5_0_Val01.Visible = False
        '
        'PicSt7_Sfs5_3_Val00
        '
        Me.PicSt7_Sfs5_3_Val00.Location = New System.Drawing.Point(1096, 107)
        Me.PicSt7_Sfs5_3_Val00.Name = "PicSt7_Sfs5_3_Val00"
        Me.PicSt7_Sfs5_3_Val00.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs5_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs5_3_Val00.TabIndex = 338
        Me.PicSt7_Sfs5_3_Val00.TabStop = False
        Me.PicSt7_Sfs5_3_Val00.Visible = False
        '
        'PicSt7_Sfs5_3_Val01
        '
        Me.PicSt7_Sfs5_3_Val01.Location = New System.Drawing.Point(1116, 107)
        Me.PicSt7_Sfs5_3_Val01.Name = "PicSt7_Sfs5_3_Val01"
        Me.PicSt7_Sfs5_3_Val01.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs5_3_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs5_3_Val01.TabIndex = 339
        Me.PicSt7_Sfs5_3_Val01.TabStop = False
        Me.PicSt7_Sfs5_3_Val01.Visible = False
        '
        'PicSt7_Sfs5_3_Val02
        '
        Me.PicSt7_Sfs5_3_Val02.Location = New System.Drawing.Point(1136, 107)
        Me.PicSt7_Sfs5_3_Val02.Name = "PicSt7_Sfs5_3_Val02"
        Me.PicSt7_Sfs5_3_Val02.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs5_3_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs5_3_Val02.TabIndex = 340
        Me.PicSt7_Sfs5_3_Val02.TabStop = False
        Me.PicSt7_Sfs5_3_Val02.Visible = False
        '
        'PicSt7_Sfs5_0_Val02
        '
        Me.PicSt7_Sfs5_0_Val02.Location = New System.Drawing.Point(1156, 107)
        Me.PicSt7_Sfs5_0_Val02.Name = "PicSt7_Sfs5_0_Val02"
        Me.PicSt7_Sfs5_0_Val02.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs5_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs5_0_Val02.TabIndex = 341
        Me.PicSt7_Sfs5_0_Val02.TabStop = False
        Me.PicSt7_Sfs5_0_Val02.Visible = False
        '
        'PicSt7_Sfs6_4
        '
        Me.PicSt7_Sfs6_4.Location = New System.Drawing.Point(1176, 107)
        Me.PicSt7_Sfs6_4.Name = "PicSt7_Sfs6_4"
        Me.PicSt7_Sfs6_4.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs6_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs6_4.TabIndex = 343
        Me.PicSt7_Sfs6_4.TabStop = False
        Me.PicSt7_Sfs6_4.Visible = False
        '
        'PicSt7_Sfs6_5
        '
        Me.PicSt7_Sfs6_5.Location = New System.Drawing.Point(1195, 107)
        Me.PicSt7_Sfs6_5.Name = "PicSt7_Sfs6_5"
        Me.PicSt7_Sfs6_5.Size = New System.Drawing.Size(12, 12)
        Me.PicSt7_Sfs6_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs6_5.TabIndex = 344
        Me.PicSt7_Sfs6_5.TabStop = False
        Me.PicSt7_Sfs6_5.Visible = False
        '
        'PicSt7_Sfs6_6
        '
        Me.PicSt7_Sfs6_6.Location = New System.Drawing.Point(1213, 107)
        Me.PicSt7_Sfs6_6.Name = "PicSt7_Sfs6_6"
        Me.PicSt7_Sfs6_6.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs6_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs6_6.TabIndex = 345
        Me.PicSt7_Sfs6_6.TabStop = False
        Me.PicSt7_Sfs6_6.Visible = False
        '
        'PicSt7_Sfs6_7
        '
        Me.PicSt7_Sfs6_7.Location = New System.Drawing.Point(1233, 107)
        Me.PicSt7_Sfs6_7.Name = "PicSt7_Sfs6_7"
        Me.PicSt7_Sfs6_7.Size = New System.Drawing.Size(17, 12)
        Me.PicSt7_Sfs6_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs6_7.TabIndex = 346
        Me.PicSt7_Sfs6_7.TabStop = False
        Me.PicSt7_Sfs6_7.Visible = False
        '
        'PicSt7_Sfs6_8
        '
        Me.PicSt7_Sfs6_8.Location = New System.Drawing.Point(0, 125)
        Me.PicSt7_Sfs6_8.Name = "PicSt7_Sfs6_8"
        Me.PicSt7_Sfs6_8.Size = New System.Drawing.Size(14, 11)
        Me.PicSt7_Sfs6_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs6_8.TabIndex = 347
        Me.PicSt7_Sfs6_8.TabStop = False
        Me.PicSt7_Sfs6_8.Visible = False
        '
        'PicSt7_Sfs6_2_Bkf00
        '
        Me.PicSt7_Sfs6_2_Bkf00.Location = New System.Drawing.Point(20, 125)
        Me.PicSt7_Sfs6_2_Bkf00.Name = "PicSt7_Sfs6_2_Bkf00"
        Me.PicSt7_Sfs6_2_Bkf00.Size = New System.Drawing.Size(14, 11)
        Me.PicSt7_Sfs6_2_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs6_2_Bkf00.TabIndex = 348
        Me.PicSt7_Sfs6_2_Bkf00.TabStop = False
        Me.PicSt7_Sfs6_2_Bkf00.Visible = False
        '
        'PicSt7_Sfs6_3_Bkf00
        '
        Me.PicSt7_Sfs6_3_Bkf00.Location = New System.Drawing.Point(40, 125)
        Me.PicSt7_Sfs6_3_Bkf00.Name = "PicSt7_Sfs6_3_Bkf00"
        Me.PicSt7_Sfs6_3_Bkf00.Size = New System.Drawing.Size(14, 11)
        Me.PicSt7_Sfs6_3_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs6_3_Bkf00.TabIndex = 349
        Me.PicSt7_Sfs6_3_Bkf00.TabStop = False
        Me.PicSt7_Sfs6_3_Bkf00.Visible = False
        '
        'PicSt7_Sfs6_4_Bkf00
        '
        Me.PicSt7_Sfs6_4_Bkf00.Location = New System.Drawing.Point(60, 125)
        Me.PicSt7_Sfs6_4_Bkf00.Name = "PicSt7_Sfs6_4_Bkf00"
        Me.PicSt7_Sfs6_4_Bkf00.Size = New System.Drawing.Size(13, 11)
        Me.PicSt7_Sfs6_4_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs6_4_Bkf00.TabIndex = 350
        Me.PicSt7_Sfs6_4_Bkf00.TabStop = False
        Me.PicSt7_Sfs6_4_Bkf00.Visible = False
        '
        'PicSt7_Sfs6_0_Val00
        '
        Me.PicSt7_Sfs6_0_Val00.Location = New System.Drawing.Point(79, 125)
        Me.PicSt7_Sfs6_0_Val00.Name = "PicSt7_Sfs6_0_Val00"
        Me.PicSt7_Sfs6_0_Val00.Size = New System.Drawing.Size(14, 11)
        Me.PicSt7_Sfs6_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs6_0_Val00.TabIndex = 351
        Me.PicSt7_Sfs6_0_Val00.TabStop = False
        Me.PicSt7_Sfs6_0_Val00.Visible = False
        '
        'PicSt7_Sfs6_1_Val00
        '
        Me.PicSt7_Sfs6_1_Val00.Location = New System.Drawing.Point(99, 125)
        Me.PicSt7_Sfs6_1_Val00.Name = "PicSt7_Sfs6_1_Val00"
        Me.PicSt7_Sfs6_1_Val00.Size = New System.Drawing.Size(14, 11)
        Me.PicSt7_Sfs6_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs6_1_Val00.TabIndex = 352
        Me.PicSt7_Sfs6_1_Val00.TabStop = False
        Me.PicSt7_Sfs6_1_Val00.Visible = False
        '
        'PicSt7_Sfs6_0_Val03
        '
        Me.PicSt7_Sfs6_0_Val03.Location = New System.Drawing.Point(119, 125)
        Me.PicSt7_Sfs6_0_Val03.Name = "PicSt7_Sfs6_0_Val03"
        Me.PicSt7_Sfs6_0_Val03.Size = New System.Drawing.Size(14, 11)
        Me.PicSt7_Sfs6_0_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs6_0_Val03.TabIndex = 354
        Me.PicSt7_Sfs6_0_Val03.TabStop = False
        Me.PicSt7_Sfs6_0_Val03.Visible = False
        '
        'PicSt7_Sfs6_0_Val02
        '
        Me.PicSt7_Sfs6_0_Val02.Location = New System.Drawing.Point(139, 125)
        Me.PicSt7_Sfs6_0_Val02.Name = "PicSt7_Sfs6_0_Val02"
        Me.PicSt7_Sfs6_0_Val02.Size = New System.Drawing.Size(13, 11)
        Me.PicSt7_Sfs6_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs6_0_Val02.TabIndex = 355
        Me.PicSt7_Sfs6_0_Val02.TabStop = False
        Me.PicSt7_Sfs6_0_Val02.Visible = False
        '
        'PicSt7_Sfs6_0_Val01
        '
        Me.PicSt7_Sfs6_0_Val01.Location = New System.Drawing.Point(158, 125)
        Me.PicSt7_Sfs6_0_Val01.Name = "PicSt7_Sfs6_0_Val01"
        Me.PicSt7_Sfs6_0_Val01.Size = New System.Drawing.Size(13, 11)
        Me.PicSt7_Sfs6_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs6_0_Val01.TabIndex = 356
        Me.PicSt7_Sfs6_0_Val01.TabStop = False
        Me.PicSt7_Sfs6_0_Val01.Visible = False
        '
        'PicSt7_Sfs6_4_Val02
        '
        Me.PicSt7_Sfs6_4_Val02.Location = New System.Drawing.Point(177, 125)
        Me.PicSt7_Sfs6_4_Val02.Name = "PicSt7_Sfs6_4_Val02"
        Me.PicSt7_Sfs6_4_Val02.Size = New System.Drawing.Size(13, 11)
        Me.PicSt7_Sfs6_4_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs6_4_Val02.TabIndex = 357
        Me.PicSt7_Sfs6_4_Val02.TabStop = False
        Me.PicSt7_Sfs6_4_Val02.Visible = False
        '
        'PicSt7_Sfs6_4_Val00
        '
        Me.PicSt7_Sfs6_4_Val00.Location = New System.Drawing.Point(196, 125)
        Me.PicSt7_Sfs6_4_Val00.Name = "PicSt7_Sfs6_4_Val00"
        Me.PicSt7_Sfs6_4_Val00.Size = New System.Drawing.Size(12, 11)
        Me.PicSt7_Sfs6_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs6_4_Val00.TabIndex = 358
        Me.PicSt7_Sfs6_4_Val00.TabStop = False
        Me.PicSt7_Sfs6_4_Val00.Visible = False
        '
        'PicSt7_Sfs6_6_Val00
        '
        Me.PicSt7_Sfs6_6_Val00.Location = New System.Drawing.Point(214, 125)
        Me.PicSt7_Sfs6_6_Val00.Name = "PicSt7_Sfs6_6_Val00"
        Me.PicSt7_Sfs6_6_Val00.Size = New System.Drawing.Size(14, 11)
        Me.PicSt7_Sfs6_6_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs6_6_Val00.TabIndex = 359
        Me.PicSt7_Sfs6_6_Val00.TabStop = False
        Me.PicSt7_Sfs6_6_Val00.Visible = False
        '
        'PicSt7_Sfs6_8_Val00
        '
        Me.PicSt7_Sfs6_8_Val00.Location = New System.Drawing.Point(234, 125)
        Me.PicSt7_Sfs6_8_Val00.Name = "PicSt7_Sfs6_8_Val00"
        Me.PicSt7_Sfs6_8_Val00.Size = New System.Drawing.Size(13, 11)
        Me.PicSt7_Sfs6_8_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs6_8_Val00.TabIndex = 360
        Me.PicSt7_Sfs6_8_Val00.TabStop = False
        Me.PicSt7_Sfs6_8_Val00.Visible = False
        '
        'PicSt7_Sfs7_5
        '
        Me.PicSt7_Sfs7_5.Location = New System.Drawing.Point(253, 125)
        Me.PicSt7_Sfs7_5.Name = "PicSt7_Sfs7_5"
        Me.PicSt7_Sfs7_5.Size = New System.Drawing.Size(13, 11)
        Me.PicSt7_Sfs7_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs7_5.TabIndex = 362
        Me.PicSt7_Sfs7_5.TabStop = False
        Me.PicSt7_Sfs7_5.Visible = False
        '
        'PicSt7_Sfs7_6
        '
        Me.PicSt7_Sfs7_6.Location = New System.Drawing.Point(272, 125)
        Me.PicSt7_Sfs7_6.Name = "PicSt7_Sfs7_6"
        Me.PicSt7_Sfs7_6.Size = New System.Drawing.Size(12, 11)
        Me.PicSt7_Sfs7_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs7_6.TabIndex = 363
        Me.PicSt7_Sfs7_6.TabStop = False
        Me.PicSt7_Sfs7_6.Visible = False
        '
        'PicSt7_Sfs7_7
        '
        Me.PicSt7_Sfs7_7.Location = New System.Drawing.Point(290, 125)
        Me.PicSt7_Sfs7_7.Name = "PicSt7_Sfs7_7"
        Me.PicSt7_Sfs7_7.Size = New System.Drawing.Size(12, 11)
        Me.PicSt7_Sfs7_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs7_7.TabIndex = 364
        Me.PicSt7_Sfs7_7.TabStop = False
        Me.PicSt7_Sfs7_7.Visible = False
        '
        'PicSt7_Sfs7_8
        '
        Me.PicSt7_Sfs7_8.Location = New System.Drawing.Point(308, 125)
        Me.PicSt7_Sfs7_8.Name = "PicSt7_Sfs7_8"
        Me.PicSt7_Sfs7_8.Size = New System.Drawing.Size(13, 11)
        Me.PicSt7_Sfs7_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs7_8.TabIndex = 365
        Me.PicSt7_Sfs7_8.TabStop = False
        Me.PicSt7_Sfs7_8.Visible = False
        '
        'PicSt7_Sfs7_9
        '
        Me.PicSt7_Sfs7_9.Location = New System.Drawing.Point(327, 125)
        Me.PicSt7_Sfs7_9.Name = "PicSt7_Sfs7_9"
        Me.PicSt7_Sfs7_9.Size = New System.Drawing.Size(11, 11)
        Me.PicSt7_Sfs7_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs7_9.TabIndex = 366
        Me.PicSt7_Sfs7_9.TabStop = False
        Me.PicSt7_Sfs7_9.Visible = False
        '
        'PicSt7_Sfs7_10
        '
        Me.PicSt7_Sfs7_10.Location = New System.Drawing.Point(344, 125)
        Me.PicSt7_Sfs7_10.Name = "PicSt7_Sfs7_10"
        Me.PicSt7_Sfs7_10.Size = New System.Drawing.Size(12, 11)
        Me.PicSt7_Sfs7_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs7_10.TabIndex = 367
        Me.PicSt7_Sfs7_10.TabStop = False
        Me.PicSt7_Sfs7_10.Visible = False
        '
        'PicSt7_Sfs7_11
        '
        Me.PicSt7_Sfs7_11.Location = New System.Drawing.Point(362, 125)
        Me.PicSt7_Sfs7_11.Name = "PicSt7_Sfs7_11"
        Me.PicSt7_Sfs7_11.Size = New System.Drawing.Size(11, 11)
        Me.PicSt7_Sfs7_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs7_11.TabIndex = 368
        Me.PicSt7_Sfs7_11.TabStop = False
        Me.PicSt7_Sfs7_11.Visible = False
        '
        'PicSt7_Sfs7_3_Bkf00
        '
        Me.PicSt7_Sfs7_3_Bkf00.Location = New System.Drawing.Point(379, 125)
        Me.PicSt7_Sfs7_3_Bkf00.Name = "PicSt7_Sfs7_3_Bkf00"
        Me.PicSt7_Sfs7_3_Bkf00.Size = New System.Drawing.Size(12, 11)
        Me.PicSt7_Sfs7_3_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs7_3_Bkf00.TabIndex = 369
        Me.PicSt7_Sfs7_3_Bkf00.TabStop = False
        Me.PicSt7_Sfs7_3_Bkf00.Visible = False
        '
        'PicSt7_Sfs7_0_Val00
        '
        Me.PicSt7_Sfs7_0_Val00.Location = New System.Drawing.Point(397, 125)
        Me.PicSt7_Sfs7_0_Val00.Name = "PicSt7_Sfs7_0_Val00"
        Me.PicSt7_Sfs7_0_Val00.Size = New System.Drawing.Size(11, 11)
        Me.PicSt7_Sfs7_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs7_0_Val00.TabIndex = 371
        Me.PicSt7_Sfs7_0_Val00.TabStop = False
        Me.PicSt7_Sfs7_0_Val00.Visible = False
        '
        'PicSt7_Sfs7_0_Val01
        '
        Me.PicSt7_Sfs7_0_Val01.Location = New System.Drawing.Point(414, 125)
        Me.PicSt7_Sfs7_0_Val01.Name = "PicSt7_Sfs7_0_Val01"
        Me.PicSt7_Sfs7_0_Val01.Size = New System.Drawing.Size(13, 11)
        Me.PicSt7_Sfs7_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs7_0_Val01.TabIndex = 372
        Me.PicSt7_Sfs7_0_Val01.TabStop = False
        Me.PicSt7_Sfs7_0_Val01.Visible = False
        '
        'PicSt7_Sfs7_0_Val02
        '
        Me.PicSt7_Sfs7_0_Val02.Location = New System.Drawing.Point(433, 125)
        Me.PicSt7_Sfs7_0_Val02.Name = "PicSt7_Sfs7_0_Val02"
        Me.PicSt7_Sfs7_0_Val02.Size = New System.Drawing.Size(14, 11)
        Me.PicSt7_Sfs7_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs7_0_Val02.TabIndex = 373
        Me.PicSt7_Sfs7_0_Val02.TabStop = False
        Me.PicSt7_Sfs7_0_Val02.Visible = False
        '
        'PicSt7_Sfs7_0_Val03
        '
        Me.PicSt7_Sfs7_0_Val03.Location = New System.Drawing.Point(453, 125)
        Me.PicSt7_Sfs7_0_Val03.Name = "PicSt7_Sfs7_0_Val03"
        Me.PicSt7_Sfs7_0_Val03.Size = New System.Drawing.Size(13, 11)
        Me.PicSt7_Sfs7_0_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs7_0_Val03.TabIndex = 374
        Me.PicSt7_Sfs7_0_Val03.TabStop = False
        Me.PicSt7_Sfs7_0_Val03.Visible = False
        '
        'PicSt7_Sfs7_1_Val00
        '
        Me.PicSt7_Sfs7_1_Val00.Location = New System.Drawing.Point(472, 125)
        Me.PicSt7_Sfs7_1_Val00.Name = "PicSt7_Sfs7_1_Val00"
        Me.PicSt7_Sfs7_1_Val00.Size = New System.Drawing.Size(14, 11)
        Me.PicSt7_Sfs7_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs7_1_Val00.TabIndex = 375
        Me.PicSt7_Sfs7_1_Val00.TabStop = False
        Me.PicSt7_Sfs7_1_Val00.Visible = False
        '
        'PicSt7_Sfs7_4_Val00
        '
        Me.PicSt7_Sfs7_4_Val00.Location = New System.Drawing.Point(492, 125)
        Me.PicSt7_Sfs7_4_Val00.Name = "PicSt7_Sfs7_4_Val00"
        Me.PicSt7_Sfs7_4_Val00.Size = New System.Drawing.Size(14, 11)
        Me.PicSt7_Sfs7_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs7_4_Val00.TabIndex = 376
        Me.PicSt7_Sfs7_4_Val00.TabStop = False
        Me.PicSt7_Sfs7_4_Val00.Visible = False
        '
        'PicSt7_Sfs7_4_Val01
        '
        Me.PicSt7_Sfs7_4_Val01.Location = New System.Drawing.Point(512, 125)
        Me.PicSt7_Sfs7_4_Val01.Name = "PicSt7_Sfs7_4_Val01"
        Me.PicSt7_Sfs7_4_Val01.Size = New System.Drawing.Size(13, 11)
        Me.PicSt7_Sfs7_4_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs7_4_Val01.TabIndex = 377
        Me.PicSt7_Sfs7_4_Val01.TabStop = False
        Me.PicSt7_Sfs7_4_Val01.Visible = False
        '
        'PicSt7_Sfs7_5_Val00
        '
        Me.PicSt7_Sfs7_5_Val00.Location = New System.Drawing.Point(531, 125)
        Me.PicSt7_Sfs7_5_Val00.Name = "PicSt7_Sfs7_5_Val00"
        Me.PicSt7_Sfs7_5_Val00.Size = New System.Drawing.Size(12, 11)
        Me.PicSt7_Sfs7_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs7_5_Val00.TabIndex = 378
        Me.PicSt7_Sfs7_5_Val00.TabStop = False
        Me.PicSt7_Sfs7_5_Val00.Visible = False
        '
        'PicSt7_Sfs7_9_Val00
        '
        Me.PicSt7_Sfs7_9_Val00.Location = New System.Drawing.Point(549, 125)
        Me.PicSt7_Sfs7_9_Val00.Name = "PicSt7_Sfs7_9_Val00"
        Me.PicSt7_Sfs7_9_Val00.Size = New System.Drawing.Size(13, 11)
        Me.PicSt7_Sfs7_9_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs7_9_Val00.TabIndex = 379
        Me.PicSt7_Sfs7_9_Val00.TabStop = False
        Me.PicSt7_Sfs7_9_Val00.Visible = False
        '
        'PicSt7_Sfs7_11_Val00
        '
        Me.PicSt7_Sfs7_11_Val00.Location = New System.Drawing.Point(568, 125)
        Me.PicSt7_Sfs7_11_Val00.Name = "PicSt7_Sfs7_11_Val00"
        Me.PicSt7_Sfs7_11_Val00.Size = New System.Drawing.Size(13, 11)
        Me.PicSt7_Sfs7_11_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs7_11_Val00.TabIndex = 380
        Me.PicSt7_Sfs7_11_Val00.TabStop = False
        Me.PicSt7_Sfs7_11_Val00.Visible = False
        '
        'PicSt7_Fbs0_0
        '
        Me.PicSt7_Fbs0_0.Location = New System.Drawing.Point(587, 125)
        Me.PicSt7_Fbs0_0.Name = "PicSt7_Fbs0_0"
        Me.PicSt7_Fbs0_0.Size = New System.Drawing.Size(14, 11)
        Me.PicSt7_Fbs0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Fbs0_0.TabIndex = 382
        Me.PicSt7_Fbs0_0.TabStop = False
        Me.PicSt7_Fbs0_0.Visible = False
        '
        'PicSt7_Fbs0_1
        '
        Me.PicSt7_Fbs0_1.Location = New System.Drawing.Point(607, 125)
        Me.PicSt7_Fbs0_1.Name = "PicSt7_Fbs0_1"
        Me.PicSt7_Fbs0_1.Size = New System.Drawing.Size(12, 11)
        Me.PicSt7_Fbs0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Fbs0_1.TabIndex = 383
        Me.PicSt7_Fbs0_1.TabStop = False
        Me.PicSt7_Fbs0_1.Visible = False
        '
        'PicSt7_Fbs0_2
        '
        Me.PicSt7_Fbs0_2.Location = New System.Drawing.Point(625, 125)
        Me.PicSt7_Fbs0_2.Name = "PicSt7_Fbs0_2"
        Me.PicSt7_Fbs0_2.Size = New System.Drawing.Size(12, 11)
        Me.PicSt7_Fbs0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Fbs0_2.TabIndex = 384
        Me.PicSt7_Fbs0_2.TabStop = False
        Me.PicSt7_Fbs0_2.Visible = False
        '
        'PicSt7_Fbs0_3
        '
        Me.PicSt7_Fbs0_3.Location = New System.Drawing.Point(643, 125)
        Me.PicSt7_Fbs0_3.Name = "PicSt7_Fbs0_3"
        Me.PicSt7_Fbs0_3.Size = New System.Drawing.Size(13, 11)
        Me.PicSt7_Fbs0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Fbs0_3.TabIndex = 385
        Me.PicSt7_Fbs0_3.TabStop = False
        Me.PicSt7_Fbs0_3.Visible = False
        '
        'PicSt7_Fbs0_4
        '
        Me.PicSt7_Fbs0_4.Location = New System.Drawing.Point(662, 125)
        Me.PicSt7_Fbs0_4.Name = "PicSt7_Fbs0_4"
        Me.PicSt7_Fbs0_4.Size = New System.Drawing.Size(14, 11)
        Me.PicSt7_Fbs0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Fbs0_4.TabIndex = 386
        Me.PicSt7_Fbs0_4.TabStop = False
        Me.PicSt7_Fbs0_4.Visible = False
        '
        'PicSt7_Fbs0_5
        '
        Me.PicSt7_Fbs0_5.Location = New System.Drawing.Point(682, 125)
        Me.PicSt7_Fbs0_5.Name = "PicSt7_Fbs0_5"
        Me.PicSt7_Fbs0_5.Size = New System.Drawing.Size(13, 11)
        Me.PicSt7_Fbs0_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Fbs0_5.TabIndex = 387
        Me.PicSt7_Fbs0_5.TabStop = False
        Me.PicSt7_Fbs0_5.Visible = False
        '
        'PicSt7_Fbs0_6
        '
        Me.PicSt7_Fbs0_6.Location = New System.Drawing.Point(701, 125)
        Me.PicSt7_Fbs0_6.Name = "PicSt7_Fbs0_6"
        Me.PicSt7_Fbs0_6.Size = New System.Drawing.Size(13, 11)
        Me.PicSt7_Fbs0_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Fbs0_6.TabIndex = 388
        Me.PicSt7_Fbs0_6.TabStop = False
        Me.PicSt7_Fbs0_6.Visible = False
        '
        'PicSt7_Fbs0_7
        '
        Me.PicSt7_Fbs0_7.Location = New System.Drawing.Point(720, 125)
        Me.PicSt7_Fbs0_7.Name = "PicSt7_Fbs0_7"
        Me.PicSt7_Fbs0_7.Size = New System.Drawing.Size(13, 11)
        Me.PicSt7_Fbs0_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Fbs0_7.TabIndex = 389
        Me.PicSt7_Fbs0_7.TabStop = False
        Me.PicSt7_Fbs0_7.Visible = False
        '
        'PicSt7_Fbs0_8
        '
        Me.PicSt7_Fbs0_8.Location = New System.Drawing.Point(739, 125)
        Me.PicSt7_Fbs0_8.Name = "PicSt7_Fbs0_8"
        Me.PicSt7_Fbs0_8.Size = New System.Drawing.Size(13, 11)
        Me.PicSt7_Fbs0_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Fbs0_8.TabIndex = 390
        Me.PicSt7_Fbs0_8.TabStop = False
        Me.PicSt7_Fbs0_8.Visible = False
        '
        'PicSt7_Fbs0_9
        '
        Me.PicSt7_Fbs0_9.Location = New System.Drawing.Point(758, 125)
        Me.PicSt7_Fbs0_9.Name = "PicSt7_Fbs0_9"
        Me.PicSt7_Fbs0_9.Size = New System.Drawing.Size(14, 11)
        Me.PicSt7_Fbs0_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Fbs0_9.TabIndex = 391
        Me.PicSt7_Fbs0_9.TabStop = False
        Me.PicSt7_Fbs0_9.Visible = False
        '
        'PicSt7_Fbs0_10
        '
        Me.PicSt7_Fbs0_10.Location = New System.Drawing.Point(778, 125)
        Me.PicSt7_Fbs0_10.Name = "PicSt7_Fbs0_10"
        Me.PicSt7_Fbs0_10.Size = New System.Drawing.Size(13, 11)
        Me.PicSt7_Fbs0_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Fbs0_10.TabIndex = 392
        Me.PicSt7_Fbs0_10.TabStop = False
        Me.PicSt7_Fbs0_10.Visible = False
        '
        'PicSt7_Fbs0_11
        '
        Me.PicSt7_Fbs0_11.Location = New System.Drawing.Point(797, 125)
        Me.PicSt7_Fbs0_11.Name = "PicSt7_Fbs0_11"
        Me.PicSt7_Fbs0_11.Size = New System.Drawing.Size(15, 11)
        Me.PicSt7_Fbs0_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Fbs0_11.TabIndex = 393
        Me.PicSt7_Fbs0_11.TabStop = False
        Me.PicSt7_Fbs0_11.Visible = False
        '
        'PicSt7_Fbs0_12
        '
        Me.PicSt7_Fbs0_12.Location = New System.Drawing.Point(818, 125)
        Me.PicSt7_Fbs0_12.Name = "PicSt7_Fbs0_12"
        Me.PicSt7_Fbs0_12.Size = New System.Drawing.Size(14, 11)
        Me.PicSt7_Fbs0_12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Fbs0_12.TabIndex = 394
        Me.PicSt7_Fbs0_12.TabStop = False
        Me.PicSt7_Fbs0_12.Visible = False
        '
        'PicSt7_Fbs0_6_Bkf00
        '
        Me.PicSt7_Fbs0_6_Bkf00.Location = New System.Drawing.Point(838, 125)
        Me.PicSt7_Fbs0_6_Bkf00.Name = "PicSt7_Fbs0_6_Bkf00"
        Me.PicSt7_Fbs0_6_Bkf00.Size = New System.Drawing.Size(13, 11)
        Me.PicSt7_Fbs0_6_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Fbs0_6_Bkf00.TabIndex = 395
        Me.PicSt7_Fbs0_6_Bkf00.TabStop = False
        Me.PicSt7_Fbs0_6_Bkf00.Visible = False
        '
        'PicSt7_Fbs0_10_Val00
        '
        Me.PicSt7_Fbs0_10_Val00.Location = New System.Drawing.Point(857, 125)
        Me.PicSt7_Fbs0_10_Val00.Name = "PicSt7_Fbs0_10_Val00"
        Me.PicSt7_Fbs0_10_Val00.Size = New System.Drawing.Size(14, 11)
        Me.PicSt7_Fbs0_10_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Fbs0_10_Val00.TabIndex = 396
        Me.PicSt7_Fbs0_10_Val00.TabStop = False
        Me.PicSt7_Fbs0_10_Val00.Visible = False
        '
        'PicSt7_Fbs0_10_Val01
        '
        Me.PicSt7_Fbs0_10_Val01.Location = New System.Drawing.Point(877, 125)
        Me.PicSt7_Fbs0_10_Val01.Name = "PicSt7_Fbs0_10_Val01"
        Me.PicSt7_Fbs0_10_Val01.Size = New System.Drawing.Size(14, 11)
        Me.PicSt7_Fbs0_10_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Fbs0_10_Val01.TabIndex = 397
        Me.PicSt7_Fbs0_10_Val01.TabStop = False
        Me.PicSt7_Fbs0_10_Val01.Visible = False
        '
        'PicSt7_Fbs0_4_Val00
        '
        Me.PicSt7_Fbs0_4_Val00.Location = New System.Drawing.Point(897, 125)
        Me.PicSt7_Fbs0_4_Val00.Name = "PicSt7_Fbs0_4_Val00"
        Me.PicSt7_Fbs0_4_Val00.Size = New System.Drawing.Size(15, 11)
        Me.PicSt7_Fbs0_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Fbs0_4_Val00.TabIndex = 399
        Me.PicSt7_Fbs0_4_Val00.TabStop = False
        Me.PicSt7_Fbs0_4_Val00.Visible = False
        '
        'PicSt7_Fbs0_7_Val00
        '
        Me.PicSt7_Fbs0_7_Val00.Location = New System.Drawing.Point(918, 125)
        Me.PicSt7_Fbs0_7_Val00.Name = "PicSt7_Fbs0_7_Val00"
        Me.PicSt7_Fbs0_7_Val00.Size = New System.Drawing.Size(14, 11)
        Me.PicSt7_Fbs0_7_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Fbs0_7_Val00.TabIndex = 400
        Me.PicSt7_Fbs0_7_Val00.TabStop = False
        Me.PicSt7_Fbs0_7_Val00.Visible = False
        '
        'PicSt7_Fbs0_12_Val00
        '
        Me.PicSt7_Fbs0_12_Val00.Location = New System.Drawing.Point(938, 125)
        Me.PicSt7_Fbs0_12_Val00.Name = "PicSt7_Fbs0_12_Val00"
        Me.PicSt7_Fbs0_12_Val00.Size = New System.Drawing.Size(14, 11)
        Me.PicSt7_Fbs0_12_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Fbs0_12_Val00.TabIndex = 401
        Me.PicSt7_Fbs0_12_Val00.TabStop = False
        Me.PicSt7_Fbs0_12_Val00.Visible = False
        '
        'PicCdCg00
        '
        Me.PicCdCg00.Location = New System.Drawing.Point(958, 125)
        Me.PicCdCg00.Name = "PicCdCg00"
        Me.PicCdCg00.Size = New System.Drawing.Size(12, 11)
        Me.PicCdCg00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg00.TabIndex = 403
        Me.PicCdCg00.TabStop = False
        Me.PicCdCg00.Visible = False
        '
        'PicCdCg01
        '
        Me.PicCdCg01.Location = New System.Drawing.Point(976, 125)
        Me.PicCdCg01.Name = "PicCdCg01"
        Me.PicCdCg01.Size = New System.Drawing.Size(13, 11)
        Me.PicCdCg01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg01.TabIndex = 404
        Me.PicCdCg01.TabStop = False
        Me.PicCdCg01.Visible = False
        '
        'PicCdCg02
        '
        Me.PicCdCg02.Location = New System.Drawing.Point(995, 125)
        Me.PicCdCg02.Name = "PicCdCg02"
        Me.PicCdCg02.Size = New System.Drawing.Size(14, 11)
        Me.PicCdCg02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg02.TabIndex = 405
        Me.PicCdCg02.TabStop = False
        Me.PicCdCg02.Visible = False
        '
        'PicCdCg03
        '
        Me.PicCdCg03.Location = New System.Drawing.Point(1015, 125)
        Me.PicCdCg03.Name = "PicCdCg03"
        Me.PicCdCg03.Size = New System.Drawing.Size(14, 11)
        Me.PicCdCg03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg03.TabIndex = 406
        Me.PicCdCg03.TabStop = False
        Me.PicCdCg03.Visible = False
        '
        'PicCdCg04
        '
        Me.PicCdCg04.Location = New System.Drawing.Point(1035, 125)
        Me.PicCdCg04.Name = "PicCdCg04"
        Me.PicCdCg04.Size = New System.Drawing.Size(15, 11)
        Me.PicCdCg04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg04.TabIndex = 407
        Me.PicCdCg04.TabStop = False
        Me.PicCdCg04.Visible = False
        '
        'PicCdCg05
        '
        Me.PicCdCg05.Location = New System.Drawing.Point(1056, 125)
        Me.PicCdCg05.Name = "PicCdCg05"
        Me.PicCdCg05.Size = New System.Drawing.Size(15, 11)
        Me.PicCdCg05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg05.TabIndex = 408
        Me.PicCdCg05.TabStop = False
        Me.PicCdCg05.Visible = False
        '
        'PicCdCg06
        '
        Me.PicCdCg06.Location = New System.Drawing.Point(1077, 125)
        Me.PicCdCg06.Name = "PicCdCg06"
        Me.PicCdCg06.Size = New System.Drawing.Size(13, 11)
        Me.PicCdCg06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg06.TabIndex = 409
        Me.PicCdCg06.TabStop = False
        Me.PicCdCg06.Visible = False
        '
        'PicCdCg07
        '
        Me.PicCdCg07.Location = New System.Drawing.Point(1096, 125)
        Me.PicCdCg07.Name = "PicCdCg07"
        Me.PicCdCg07.Size = New System.Drawing.Size(14, 11)
        Me.PicCdCg07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg07.TabIndex = 410
        Me.PicCdCg07.TabStop = False
        Me.PicCdCg07.Visible = False
        '
        'PicCdCg08
        '
        Me.PicCdCg08.Location = New System.Drawing.Point(1116, 125)
        Me.PicCdCg08.Name = "PicCdCg08"
        Me.PicCdCg08.Size = New System.Drawing.Size(14, 11)
        Me.PicCdCg08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg08.TabIndex = 411
        Me.PicCdCg08.TabStop = False
        Me.PicCdCg08.Visible = False
        '
        'PicCdCg09
        '
        Me.PicCdCg09.Location = New System.Drawing.Point(1136, 125)
        Me.PicCdCg09.Name = "PicCdCg09"
        Me.PicCdCg09.Size = New System.Drawing.Size(14, 11)
        Me.PicCdCg09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg09.TabIndex = 412
        Me.PicCdCg09.TabStop = False
        Me.PicCdCg09.Visible = False
        '
        'PicCdCg10
        '
        Me.PicCdCg10.Location = New System.Drawing.Point(1156, 125)
        Me.PicCdCg10.Name = "PicCdCg10"
        Me.PicCdCg10.Size = New System.Drawing.Size(14, 11)
        Me.PicCdCg10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg10.TabIndex = 413
        Me.PicCdCg10.TabStop = False
        Me.PicCdCg10.Visible = False
        '
        'PicCdCg11
        '
        Me.PicCdCg11.Location = New System.Drawing.Point(1176, 125)
        Me.PicCdCg11.Name = "PicCdCg11"
        Me.PicCdCg11.Size = New System.Drawing.Size(13, 11)
        Me.PicCdCg11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg11.TabIndex = 414
        Me.PicCdCg11.TabStop = False
        Me.PicCdCg11.Visible = False
        '
        'PicCdCg12
        '
        Me.PicCdCg12.Location = New System.Drawing.Point(1195, 125)
        Me.PicCdCg12.Name = "PicCdCg12"
        Me.PicCdCg12.Size = New System.Drawing.Size(12, 11)
        Me.PicCdCg12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg12.TabIndex = 415
        Me.PicCdCg12.TabStop = False
        Me.PicCdCg12.Visible = False
        '
        'PicCdCg13
        '
        Me.PicCdCg13.Location = New System.Drawing.Point(1213, 125)
        Me.PicCdCg13.Name = "PicCdCg13"
        Me.PicCdCg13.Size = New System.Drawing.Size(14, 11)
        Me.PicCdCg13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg13.TabIndex = 416
        Me.PicCdCg13.TabStop = False
        Me.PicCdCg13.Visible = False
        '
        'PicCdCg14
        '
        Me.PicCdCg14.Location = New System.Drawing.Point(1233, 125)
        Me.PicCdCg14.Name = "PicCdCg14"
        Me.PicCdCg14.Size = New System.Drawing.Size(17, 11)
        Me.PicCdCg14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg14.TabIndex = 417
        Me.PicCdCg14.TabStop = False
        Me.PicCdCg14.Visible = False
        '
        'PicCdCg15
        '
        Me.PicCdCg15.Location = New System.Drawing.Point(0, 142)
        Me.PicCdCg15.Name = "PicCdCg15"
        Me.PicCdCg15.Size = New System.Drawing.Size(14, 11)
        Me.PicCdCg15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg15.TabIndex = 418
        Me.PicCdCg15.TabStop = False
        Me.PicCdCg15.Visible = False
        '
        'PicText_CdCg00
        '
        Me.PicText_CdCg00.Location = New System.Drawing.Point(20, 142)
        Me.PicText_CdCg00.Name = "PicText_CdCg00"
        Me.PicText_CdCg00.Size = New System.Drawing.Size(14, 11)
        Me.PicText_CdCg00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicText_CdCg00.TabIndex = 419
        Me.PicText_CdCg00.TabStop = False
        Me.PicText_CdCg00.Visible = False
        '
        'PicText_EndCd00
        '
        Me.PicText_EndCd00.Location = New System.Drawing.Point(40, 142)
        Me.PicText_EndCd00.Name = "PicText_EndCd00"
        Me.PicText_EndCd00.Size = New System.Drawing.Size(14, 11)
        Me.PicText_EndCd00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicText_EndCd00.TabIndex = 420
        Me.PicText_EndCd00.TabStop = False
        Me.PicText_EndCd00.Visible = False
        '
        'PicText_StageNo_1_1
        '
        Me.PicText_StageNo_1_1.Location = New System.Drawing.Point(60, 142)
        Me.PicText_StageNo_1_1.Name = "PicText_StageNo_1_1"
        Me.PicText_StageNo_1_1.Size = New System.Drawing.Size(13, 11)
        Me.PicText_StageNo_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicText_StageNo_1_1.TabIndex = 422
        Me.PicText_StageNo_1_1.TabStop = False
        Me.PicText_StageNo_1_1.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1262, 673)
        Me.Controls.Add(Me.PicText_StageNo_1_1)
        Me.Controls.Add(Me.PicText_EndCd00)
        Me.Controls.Add(Me.PicText_CdCg00)
        Me.Controls.Add(Me.PicCdCg15)
        Me.Controls.Add(Me.PicCdCg14)
        Me.Controls.Add(Me.PicCdCg13)
        Me.Controls.Add(Me.PicCdCg12)
        Me.Controls.Add(Me.PicCdCg11)
        Me.Controls.Add(Me.PicCdCg10)
        Me.Controls.Add(Me.PicCdCg09)
        Me.Controls.Add(Me.PicCdCg08)
        Me.Controls.Add(Me.PicCdCg07)
        Me.Controls.Add(Me.PicCdCg06)
        Me.Controls.Add(Me.PicCdCg05)
        Me.Controls.Add(Me.PicCdCg04)
        Me.Controls.Add(Me.PicCdCg03)
        Me.Controls.Add(Me.PicCdCg02)
        Me.Controls.Add(Me.PicCdCg01)
        Me.Controls.Add(Me.PicCdCg00)
        Me.Controls.Add(Me.PicSt7_Fbs0_12_Val00)
        Me.Controls.Add(Me.PicSt7_Fbs0_7_Val00)
        Me.Controls.Add(Me.PicSt7_Fbs0_4_Val00)
        Me.Controls.Add(Me.PicSt7_Fbs0_10_Val01)
        Me.Controls.Add(Me.PicSt7_Fbs0_10_Val00)
        Me.Controls.Add(Me.PicSt7_Fbs0_6_Bkf00)
        Me.Controls.Add(Me.PicSt7_Fbs0_12)
        Me.Controls.Add(Me.PicSt7_Fbs0_11)
        Me.Controls.Add(Me.PicSt7_Fbs0_10)
        Me.Controls.Add(Me.PicSt7_Fbs0_9)
        Me.Controls.Add(Me.PicSt7_Fbs0_8)
        Me.Controls.Add(Me.PicSt7_Fbs0_7)
        Me.Controls.Add(Me.PicSt7_Fbs0_6)
        Me.Controls.Add(Me.PicSt7_Fbs0_5)
        Me.Controls.Add(Me.PicSt7_Fbs0_4)
        Me.Controls.Add(Me.PicSt7_Fbs0_3)
        Me.Controls.Add(Me.PicSt7_Fbs0_2)
        Me.Controls.Add(Me.PicSt7_Fbs0_1)
        Me.Controls.Add(Me.PicSt7_Fbs0_0)
        Me.Controls.Add(Me.PicSt7_Sfs7_11_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs7_9_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs7_5_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs7_4_Val01)
        Me.Controls.Add(Me.PicSt7_Sfs7_4_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs7_1_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs7_0_Val03)
        Me.Controls.Add(Me.PicSt7_Sfs7_0_Val02)
        Me.Controls.Add(Me.PicSt7_Sfs7_0_Val01)
        Me.Controls.Add(Me.PicSt7_Sfs7_0_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs7_3_Bkf00)
        Me.Controls.Add(Me.PicSt7_Sfs7_11)
        Me.Controls.Add(Me.PicSt7_Sfs7_10)
        Me.Controls.Add(Me.PicSt7_Sfs7_9)
        Me.Controls.Add(Me.PicSt7_Sfs7_8)
        Me.Controls.Add(Me.PicSt7_Sfs7_7)
        Me.Controls.Add(Me.PicSt7_Sfs7_6)
        Me.Controls.Add(Me.PicSt7_Sfs7_5)
        Me.Controls.Add(Me.PicSt7_Sfs6_8_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs6_6_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs6_4_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs6_4_Val02)
        Me.Controls.Add(Me.PicSt7_Sfs6_0_Val01)
        Me.Controls.Add(Me.PicSt7_Sfs6_0_Val02)
        Me.Controls.Add(Me.PicSt7_Sfs6_0_Val03)
        Me.Controls.Add(Me.PicSt7_Sfs6_1_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs6_0_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs6_4_Bkf00)
        Me.Controls.Add(Me.PicSt7_Sfs6_3_Bkf00)
        Me.Controls.Add(Me.PicSt7_Sfs6_2_Bkf00)
        Me.Controls.Add(Me.PicSt7_Sfs6_8)
        Me.Controls.Add(Me.PicSt7_Sfs6_7)
        Me.Controls.Add(Me.PicSt7_Sfs6_6)
        Me.Controls.Add(Me.PicSt7_Sfs6_5)
        Me.Controls.Add(Me.PicSt7_Sfs6_4)
        Me.Controls.Add(Me.PicSt7_Sfs5_0_Val02)
        Me.Controls.Add(Me.PicSt7_Sfs5_3_Val02)
        Me.Controls.Add(Me.PicSt7_Sfs5_3_Val01)
        Me.Controls.Add(Me.PicSt7_Sfs5_3_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs5_0_Val01)
        Me.Controls.Add(Me.PicSt7_Sfs5_5_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs5_1_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs5_0_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs5_3_Bkf00)
        Me.Controls.Add(Me.PicSt7_Sfs5_2_Bkf00)
        Me.Controls.Add(Me.PicSt7_Sfs5_4)
        Me.Controls.Add(Me.PicSt7_Sfs5_5)
        Me.Controls.Add(Me.PicSt7_Sfs5_3)
        Me.Controls.Add(Me.PicSt7_Sfs5_2)
        Me.Controls.Add(Me.PicSt7_Sfs4_0_Val06)
        Me.Controls.Add(Me.PicSt7_Sfs4_0_Val05)
        Me.Controls.Add(Me.PicSt7_Sfs4_0_Val04)
        Me.Controls.Add(Me.PicSt7_Sfs4_0_Val01)
        Me.Controls.Add(Me.PicSt7_Sfs4_0_Val02)
        Me.Controls.Add(Me.PicSt7_Sfs4_3_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs4_0_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs4_0_Val03)
        Me.Controls.Add(Me.PicSt7_Sfs4_1_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs4_0_Bkf01)
        Me.Controls.Add(Me.PicSt7_Sfs4_0_Bkf00)
        Me.Controls.Add(Me.PicSt7_Sfs4_3)
        Me.Controls.Add(Me.PicSt7_Sfs4_2)
        Me.Controls.Add(Me.PicSt7_Sfs3_1_Val01)
        Me.Controls.Add(Me.PicSt7_Sfs3_1_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs3_0_Val03)
        Me.Controls.Add(Me.PicSt7_Sfs3_0_Val02)
        Me.Controls.Add(Me.PicSt7_Sfs3_0_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs3_0_Val01)
        Me.Controls.Add(Me.PicSt7_Sfs2_1_Val04)
        Me.Controls.Add(Me.PicSt7_Sfs1_1_Val05)
        Me.Controls.Add(Me.PicSt7_Sfs1_1_Val04)
        Me.Controls.Add(Me.PicSt7_Sfs2_1_Val03)
        Me.Controls.Add(Me.PicSt7_Sfs2_2_Val01)
        Me.Controls.Add(Me.PicSt7_Sfs2_2_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs2_0_Val03)
        Me.Controls.Add(Me.PicSt7_Sfs2_0_Val01)
        Me.Controls.Add(Me.PicSt7_Sfs2_0_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs2_1_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs2_1_Val02)
        Me.Controls.Add(Me.PicSt7_Sfs2_1_Val01)
        Me.Controls.Add(Me.PicSt7_Sfs2_0_Val02)
        Me.Controls.Add(Me.PicSt7_Sfs1_0_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs1_1_Val01)
        Me.Controls.Add(Me.PicSt7_Sfs1_1_Val03)
        Me.Controls.Add(Me.PicSt7_Sfs1_1_Val02)
        Me.Controls.Add(Me.PicSt7_Sfs1_1_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs0_2_Val00)
        Me.Controls.Add(Me.PicSt7_Sfs0_0_Val02)

    End Sub

End Class
