Option Explicit On

Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'PicSt6_Sfs5_5
        '
        Me.PicSt6_Sfs5_5.Location = New System.Drawing.Point(758, 69)
        Me.PicSt6_Sfs5_5.Name = "PicSt6_Sfs5_5"
        Me.PicSt6_Sfs5_5.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Sfs5_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_5.TabIndex = 170
        Me.PicSt6_Sfs5_5.TabStop = False
        Me.PicSt6_Sfs5_5.Visible = False
        '
        'PicSt6_Sfs5_6
        '
        Me.PicSt6_Sfs5_6.Location = New System.Drawing.Point(778, 69)
        Me.PicSt6_Sfs5_6.Name = "PicSt6_Sfs5_6"
        Me.PicSt6_Sfs5_6.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Sfs5_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_6.TabIndex = 171
        Me.PicSt6_Sfs5_6.TabStop = False
        Me.PicSt6_Sfs5_6.Visible = False
        '
        'PicSt6_Sfs5_7
        '
        Me.PicSt6_Sfs5_7.Location = New System.Drawing.Point(797, 69)
        Me.PicSt6_Sfs5_7.Name = "PicSt6_Sfs5_7"
        Me.PicSt6_Sfs5_7.Size = New System.Drawing.Size(15, 14)
        Me.PicSt6_Sfs5_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_7.TabIndex = 172
        Me.PicSt6_Sfs5_7.TabStop = False
        Me.PicSt6_Sfs5_7.Visible = False
        '
        'PicSt6_Sfs5_8
        '
        Me.PicSt6_Sfs5_8.Location = New System.Drawing.Point(818, 69)
        Me.PicSt6_Sfs5_8.Name = "PicSt6_Sfs5_8"
        Me.PicSt6_Sfs5_8.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Sfs5_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_8.TabIndex = 173
        Me.PicSt6_Sfs5_8.TabStop = False
        Me.PicSt6_Sfs5_8.Visible = False
        '
        'PicSt6_Sfs5_1_Bkf00
        '
        Me.PicSt6_Sfs5_1_Bkf00.Location = New System.Drawing.Point(838, 69)
        Me.PicSt6_Sfs5_1_Bkf00.Name = "PicSt6_Sfs5_1_Bkf00"
        Me.PicSt6_Sfs5_1_Bkf00.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Sfs5_1_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_1_Bkf00.TabIndex = 174
        Me.PicSt6_Sfs5_1_Bkf00.TabStop = False
        Me.PicSt6_Sfs5_1_Bkf00.Visible = False
        '
        'PicSt6_Sfs5_4_Bkf00
        '
        Me.PicSt6_Sfs5_4_Bkf00.Location = New System.Drawing.Point(857, 69)
        Me.PicSt6_Sfs5_4_Bkf00.Name = "PicSt6_Sfs5_4_Bkf00"
        Me.PicSt6_Sfs5_4_Bkf00.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Sfs5_4_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_4_Bkf00.TabIndex = 175
        Me.PicSt6_Sfs5_4_Bkf00.TabStop = False
        Me.PicSt6_Sfs5_4_Bkf00.Visible = False
        '
        'PicSt6_Sfs6_0
        '
        Me.PicSt6_Sfs6_0.Location = New System.Drawing.Point(877, 69)
        Me.PicSt6_Sfs6_0.Name = "PicSt6_Sfs6_0"
        Me.PicSt6_Sfs6_0.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Sfs6_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_0.TabIndex = 176
        Me.PicSt6_Sfs6_0.TabStop = False
        Me.PicSt6_Sfs6_0.Visible = False
        '
        'PicSt6_Sfs6_1
        '
        Me.PicSt6_Sfs6_1.Location = New System.Drawing.Point(897, 69)
        Me.PicSt6_Sfs6_1.Name = "PicSt6_Sfs6_1"
        Me.PicSt6_Sfs6_1.Size = New System.Drawing.Size(15, 14)
        Me.PicSt6_Sfs6_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_1.TabIndex = 177
        Me.PicSt6_Sfs6_1.TabStop = False
        Me.PicSt6_Sfs6_1.Visible = False
        '
        'PicSt6_Sfs6_2
        '
        Me.PicSt6_Sfs6_2.Location = New System.Drawing.Point(918, 69)
        Me.PicSt6_Sfs6_2.Name = "PicSt6_Sfs6_2"
        Me.PicSt6_Sfs6_2.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Sfs6_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_2.TabIndex = 178
        Me.PicSt6_Sfs6_2.TabStop = False
        Me.PicSt6_Sfs6_2.Visible = False
        '
        'PicSt6_Sfs6_3o
        '
        Me.PicSt6_Sfs6_3o.Location = New System.Drawing.Point(938, 69)
        Me.PicSt6_Sfs6_3o.Name = "PicSt6_Sfs6_3o"
        Me.PicSt6_Sfs6_3o.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Sfs6_3o.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_3o.TabIndex = 179
        Me.PicSt6_Sfs6_3o.TabStop = False
        Me.PicSt6_Sfs6_3o.Visible = False
        '
        'PicSt6_Sfs6_4o
        '
        Me.PicSt6_Sfs6_4o.Location = New System.Drawing.Point(958, 69)
        Me.PicSt6_Sfs6_4o.Name = "PicSt6_Sfs6_4o"
        Me.PicSt6_Sfs6_4o.Size = New System.Drawing.Size(12, 14)
        Me.PicSt6_Sfs6_4o.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_4o.TabIndex = 180
        Me.PicSt6_Sfs6_4o.TabStop = False
        Me.PicSt6_Sfs6_4o.Visible = False
        '
        'PicSt6_Sfs6_5o
        '
        Me.PicSt6_Sfs6_5o.Location = New System.Drawing.Point(976, 69)
        Me.PicSt6_Sfs6_5o.Name = "PicSt6_Sfs6_5o"
        Me.PicSt6_Sfs6_5o.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Sfs6_5o.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_5o.TabIndex = 181
        Me.PicSt6_Sfs6_5o.TabStop = False
        Me.PicSt6_Sfs6_5o.Visible = False
        '
        'PicSt6_Sfs6_0_Bkf00
        '
        Me.PicSt6_Sfs6_0_Bkf00.Location = New System.Drawing.Point(995, 69)
        Me.PicSt6_Sfs6_0_Bkf00.Name = "PicSt6_Sfs6_0_Bkf00"
        Me.PicSt6_Sfs6_0_Bkf00.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Sfs6_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_0_Bkf00.TabIndex = 182
        Me.PicSt6_Sfs6_0_Bkf00.TabStop = False
        Me.PicSt6_Sfs6_0_Bkf00.Visible = False
        '
        'PicSt6_Sfs6_0_Bkf01
        '
        Me.PicSt6_Sfs6_0_Bkf01.Location = New System.Drawing.Point(1015, 69)
        Me.PicSt6_Sfs6_0_Bkf01.Name = "PicSt6_Sfs6_0_Bkf01"
        Me.PicSt6_Sfs6_0_Bkf01.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Sfs6_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_0_Bkf01.TabIndex = 183
        Me.PicSt6_Sfs6_0_Bkf01.TabStop = False
        Me.PicSt6_Sfs6_0_Bkf01.Visible = False
        '
        'PicSt6_Sfs5_1_Val00
        '
        Me.PicSt6_Sfs5_1_Val00.Location = New System.Drawing.Point(1035, 69)
        Me.PicSt6_Sfs5_1_Val00.Name = "PicSt6_Sfs5_1_Val00"
        Me.PicSt6_Sfs5_1_Val00.Size = New System.Drawing.Size(15, 14)
        Me.PicSt6_Sfs5_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_1_Val00.TabIndex = 184
        Me.PicSt6_Sfs5_1_Val00.TabStop = False
        Me.PicSt6_Sfs5_1_Val00.Visible = False
        '
        'PicSt6_Sfs6_1_Val00
        '
        Me.PicSt6_Sfs6_1_Val00.Location = New System.Drawing.Point(1056, 69)
        Me.PicSt6_Sfs6_1_Val00.Name = "PicSt6_Sfs6_1_Val00"
        Me.PicSt6_Sfs6_1_Val00.Size = New System.Drawing.Size(15, 14)
        Me.PicSt6_Sfs6_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_1_Val00.TabIndex = 185
        Me.PicSt6_Sfs6_1_Val00.TabStop = False
        Me.PicSt6_Sfs6_1_Val00.Visible = False
        '
        'PicSt6_Sfs6_3o_Val00
        '
        Me.PicSt6_Sfs6_3o_Val00.Location = New System.Drawing.Point(1077, 69)
        Me.PicSt6_Sfs6_3o_Val00.Name = "PicSt6_Sfs6_3o_Val00"
        Me.PicSt6_Sfs6_3o_Val00.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Sfs6_3o_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_3o_Val00.TabIndex = 186
        Me.PicSt6_Sfs6_3o_Val00.TabStop = False
        Me.PicSt6_Sfs6_3o_Val00.Visible = False
        '
        'PicSt6_Sfs5_1_Val01
        '
        Me.PicSt6_Sfs5_1_Val01.Location = New System.Drawing.Point(1096, 69)
        Me.PicSt6_Sfs5_1_Val01.Name = "PicSt6_Sfs5_1_Val01"
        Me.PicSt6_Sfs5_1_Val01.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Sfs5_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_1_Val01.TabIndex = 187
        Me.PicSt6_Sfs5_1_Val01.TabStop = False
        Me.PicSt6_Sfs5_1_Val01.Visible = False
        '
        'PicSt6_Sfs6_2_Val02
        '
        Me.PicSt6_Sfs6_2_Val02.Location = New System.Drawing.Point(1116, 69)
        Me.PicSt6_Sfs6_2_Val02.Name = "PicSt6_Sfs6_2_Val02"
        Me.PicSt6_Sfs6_2_Val02.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Sfs6_2_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_2_Val02.TabIndex = 188
        Me.PicSt6_Sfs6_2_Val02.TabStop = False
        Me.PicSt6_Sfs6_2_Val02.Visible = False
        '
        'PicSt6_Sfs6_4o_Val01
        '
        Me.PicSt6_Sfs6_4o_Val01.Location = New System.Drawing.Point(1136, 69)
        Me.PicSt6_Sfs6_4o_Val01.Name = "PicSt6_Sfs6_4o_Val01"
        Me.PicSt6_Sfs6_4o_Val01.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Sfs6_4o_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_4o_Val01.TabIndex = 189
        Me.PicSt6_Sfs6_4o_Val01.TabStop = False
        Me.PicSt6_Sfs6_4o_Val01.Visible = False
        '
        'PicSt6_Sfs5_3_Val03
        '
        Me.PicSt6_Sfs5_3_Val03.Location = New System.Drawing.Point(1156, 69)
        Me.PicSt6_Sfs5_3_Val03.Name = "PicSt6_Sfs5_3_Val03"
        Me.PicSt6_Sfs5_3_Val03.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Sfs5_3_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_3_Val03.TabIndex = 190
        Me.PicSt6_Sfs5_3_Val03.TabStop = False
        Me.PicSt6_Sfs5_3_Val03.Visible = False
        '
        'PicSt6_Sfs6_1_Val03
        '
        Me.PicSt6_Sfs6_1_Val03.Location = New System.Drawing.Point(1176, 69)
        Me.PicSt6_Sfs6_1_Val03.Name = "PicSt6_Sfs6_1_Val03"
        Me.PicSt6_Sfs6_1_Val03.Size = New System.Drawing.Size(13, 14)
        Me.PicSt6_Sfs6_1_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_1_Val03.TabIndex = 191
        Me.PicSt6_Sfs6_1_Val03.TabStop = False
        Me.PicSt6_Sfs6_1_Val03.Visible = False
        '
        'PicSt6_Sfs5_3_Val01
        '
        Me.PicSt6_Sfs5_3_Val01.Location = New System.Drawing.Point(1195, 69)
        Me.PicSt6_Sfs5_3_Val01.Name = "PicSt6_Sfs5_3_Val01"
        Me.PicSt6_Sfs5_3_Val01.Size = New System.Drawing.Size(12, 14)
        Me.PicSt6_Sfs5_3_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_3_Val01.TabIndex = 192
        Me.PicSt6_Sfs5_3_Val01.TabStop = False
        Me.PicSt6_Sfs5_3_Val01.Visible = False
        '
        'PicSt6_Sfs4_3_Val00
        '
        Me.PicSt6_Sfs4_3_Val00.Location = New System.Drawing.Point(1213, 69)
        Me.PicSt6_Sfs4_3_Val00.Name = "PicSt6_Sfs4_3_Val00"
        Me.PicSt6_Sfs4_3_Val00.Size = New System.Drawing.Size(14, 14)
        Me.PicSt6_Sfs4_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_3_Val00.TabIndex = 193
        Me.PicSt6_Sfs4_3_Val00.TabStop = False
        Me.PicSt6_Sfs4_3_Val00.Visible = False
        '
        'PicSt6_Sfs6_2_Val01
        '
        Me.PicSt6_Sfs6_2_Val01.Location = New System.Drawing.Point(1233, 69)
        Me.PicSt6_Sfs6_2_Val01.Name = "PicSt6_Sfs6_2_Val01"
        Me.PicSt6_Sfs6_2_Val01.Size = New System.Drawing.Size(17, 14)
        Me.PicSt6_Sfs6_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_2_Val01.TabIndex = 194
        Me.PicSt6_Sfs6_2_Val01.TabStop = False
        Me.PicSt6_Sfs6_2_Val01.Visible = False
        '
        'PicSt6_Sfs4_3_Val02
        '
        Me.PicSt6_Sfs4_3_Val02.Location = New System.Drawing.Point(0, 89)
        Me.PicSt6_Sfs4_3_Val02.Name = "PicSt6_Sfs4_3_Val02"
        Me.PicSt6_Sfs4_3_Val02.Size = New System.Drawing.Size(14, 12)
        Me.PicSt6_Sfs4_3_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_3_Val02.TabIndex = 195
        Me.PicSt6_Sfs4_3_Val02.TabStop = False
        Me.PicSt6_Sfs4_3_Val02.Visible = False
        '
        'PicSt6_Sfs5_3_Val00
        '
        Me.PicSt6_Sfs5_3_Val00.Location = New System.Drawing.Point(20, 89)
        Me.PicSt6_Sfs5_3_Val00.Name = "PicSt6_Sfs5_3_Val00"
        Me.PicSt6_Sfs5_3_Val00.Size = New System.Drawing.Size(14, 12)
        Me.PicSt6_Sfs5_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_3_Val00.TabIndex = 196
        Me.PicSt6_Sfs5_3_Val00.TabStop = False
        Me.PicSt6_Sfs5_3_Val00.Visible = False
        '
        'PicSt6_Sfs6_2_Val00
        '
        Me.PicSt6_Sfs6_2_Val00.Location = New System.Drawing.Point(40, 89)
        Me.PicSt6_Sfs6_2_Val00.Name = "PicSt6_Sfs6_2_Val00"
        Me.PicSt6_Sfs6_2_Val00.Size = New System.Drawing.Size(14, 12)
        Me.PicSt6_Sfs6_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_2_Val00.TabIndex = 197
        Me.PicSt6_Sfs6_2_Val00.TabStop = False
        Me.PicSt6_Sfs6_2_Val00.Visible = False
        '
        'PicSt6_Sfs6_4o_Val00
        '
        Me.PicSt6_Sfs6_4o_Val00.Location = New System.Drawing.Point(60, 89)
        Me.PicSt6_Sfs6_4o_Val00.Name = "PicSt6_Sfs6_4o_Val00"
        Me.PicSt6_Sfs6_4o_Val00.Size = New System.Drawing.Size(13, 12)
        Me.PicSt6_Sfs6_4o_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_4o_Val00.TabIndex = 198
        Me.PicSt6_Sfs6_4o_Val00.TabStop = False
        Me.PicSt6_Sfs6_4o_Val00.Visible = False
        '
        'PicSt6_Sfs6_3o_Val01
        '
        Me.PicSt6_Sfs6_3o_Val01.Location = New System.Drawing.Point(79, 89)
        Me.PicSt6_Sfs6_3o_Val01.Name = "PicSt6_Sfs6_3o_Val01"
        Me.PicSt6_Sfs6_3o_Val01.Size = New System.Drawing.Size(14, 12)
        Me.PicSt6_Sfs6_3o_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_3o_Val01.TabIndex = 199
        Me.PicSt6_Sfs6_3o_Val01.TabStop = False
        Me.PicSt6_Sfs6_3o_Val01.Visible = False
        '
        'PicSt6_Sfs4_8_Val00
        '
        Me.PicSt6_Sfs4_8_Val00.Location = New System.Drawing.Point(99, 89)
        Me.PicSt6_Sfs4_8_Val00.Name = "PicSt6_Sfs4_8_Val00"
        Me.PicSt6_Sfs4_8_Val00.Size = New System.Drawing.Size(14, 12)
        Me.PicSt6_Sfs4_8_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_8_Val00.TabIndex = 200
        Me.PicSt6_Sfs4_8_Val00.TabStop = False
        Me.PicSt6_Sfs4_8_Val00.Visible = False
        '
        'PicSt6_Sfs5_8_Val00
        '
        Me.PicSt6_Sfs5_8_Val00.Location = New System.Drawing.Point(119, 89)
        Me.PicSt6_Sfs5_8_Val00.Name = "PicSt6_Sfs5_8_Val00"
        Me.PicSt6_Sfs5_8_Val00.Size = New System.Drawing.Size(14, 12)
        Me.PicSt6_Sfs5_8_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_8_Val00.TabIndex = 201
        Me.PicSt6_Sfs5_8_Val00.TabStop = False
        Me.PicSt6_Sfs5_8_Val00.Visible = False
        '
        'PicSt6_Sfs4_3_Val01
        '
        Me.PicSt6_Sfs4_3_Val01.Location = New System.Drawing.Point(139, 89)
        Me.PicSt6_Sfs4_3_Val01.Name = "PicSt6_Sfs4_3_Val01"
        Me.PicSt6_Sfs4_3_Val01.Size = New System.Drawing.Size(13, 12)
        Me.PicSt6_Sfs4_3_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_3_Val01.TabIndex = 202
        Me.PicSt6_Sfs4_3_Val01.TabStop = False
        Me.PicSt6_Sfs4_3_Val01.Visible = False
        '
        'PicSt6_Sfs5_3_Val02
        '
        Me.PicSt6_Sfs5_3_Val02.Location = New System.Drawing.Point(158, 89)
        Me.PicSt6_Sfs5_3_Val02.Name = "PicSt6_Sfs5_3_Val02"
        Me.PicSt6_Sfs5_3_Val02.Size = New System.Drawing.Size(13, 12)
        Me.PicSt6_Sfs5_3_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_3_Val02.TabIndex = 203
        Me.PicSt6_Sfs5_3_Val02.TabStop = False
        Me.PicSt6_Sfs5_3_Val02.Visible = False
        '
        'PicSt6_Sfs4_4_Val01
        '
        Me.PicSt6_Sfs4_4_Val01.Location = New System.Drawing.Point(177, 89)
        Me.PicSt6_Sfs4_4_Val01.Name = "PicSt6_Sfs4_4_Val01"
        Me.PicSt6_Sfs4_4_Val01.Size = New System.Drawing.Size(13, 12)
        Me.PicSt6_Sfs4_4_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_4_Val01.TabIndex = 204
        Me.PicSt6_Sfs4_4_Val01.TabStop = False
        Me.PicSt6_Sfs4_4_Val01.Visible = False
        '
        'PicSt6_Sfs4_4_Val02
        '
        Me.PicSt6_Sfs4_4_Val02.Location = New System.Drawing.Point(196, 89)
        Me.PicSt6_Sfs4_4_Val02.Name = "PicSt6_Sfs4_4_Val02"
        Me.PicSt6_Sfs4_4_Val02.Size = New System.Drawing.Size(12, 12)
        Me.PicSt6_Sfs4_4_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_4_Val02.TabIndex = 205
        Me.PicSt6_Sfs4_4_Val02.TabStop = False
        Me.PicSt6_Sfs4_4_Val02.Visible = False
        '
        'PicSt6_Sfs4_5_Val00
        '
        Me.PicSt6_Sfs4_5_Val00.Location = New System.Drawing.Point(214, 89)
        Me.PicSt6_Sfs4_5_Val00.Name = "PicSt6_Sfs4_5_Val00"
        Me.PicSt6_Sfs4_5_Val00.Size = New System.Drawing.Size(14, 12)
        Me.PicSt6_Sfs4_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs4_5_Val00.TabIndex = 206
        Me.PicSt6_Sfs4_5_Val00.TabStop = False
        Me.PicSt6_Sfs4_5_Val00.Visible = False
        '
        'PicSt6_Sfs5_4_Val00
        '
        Me.PicSt6_Sfs5_4_Val00.Location = New System.Drawing.Point(234, 89)
        Me.PicSt6_Sfs5_4_Val00.Name = "PicSt6_Sfs5_4_Val00"
        Me.PicSt6_Sfs5_4_Val00.Size = New System.Drawing.Size(13, 12)
        Me.PicSt6_Sfs5_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_4_Val00.TabIndex = 207
        Me.PicSt6_Sfs5_4_Val00.TabStop = False
        Me.PicSt6_Sfs5_4_Val00.Visible = False
        '
        'PicSt6_Sfs5_4_Val01
        '
        Me.PicSt6_Sfs5_4_Val01.Location = New System.Drawing.Point(253, 89)
        Me.PicSt6_Sfs5_4_Val01.Name = "PicSt6_Sfs5_4_Val01"
        Me.PicSt6_Sfs5_4_Val01.Size = New System.Drawing.Size(13, 12)
        Me.PicSt6_Sfs5_4_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_4_Val01.TabIndex = 208
        Me.PicSt6_Sfs5_4_Val01.TabStop = False
        Me.PicSt6_Sfs5_4_Val01.Visible = False
        '
        'PicSt6_Sfs5_5_Val00
        '
        Me.PicSt6_Sfs5_5_Val00.Location = New System.Drawing.Point(272, 89)
        Me.PicSt6_Sfs5_5_Val00.Name = "PicSt6_Sfs5_5_Val00"
        Me.PicSt6_Sfs5_5_Val00.Size = New System.Drawing.Size(12, 12)
        Me.PicSt6_Sfs5_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs5_5_Val00.TabIndex = 209
        Me.PicSt6_Sfs5_5_Val00.TabStop = False
        Me.PicSt6_Sfs5_5_Val00.Visible = False
        '
        'PicSt6_Sfs6_0_Val00
        '
        Me.PicSt6_Sfs6_0_Val00.Location = New System.Drawing.Point(290, 89)
        Me.PicSt6_Sfs6_0_Val00.Name = "PicSt6_Sfs6_0_Val00"
        Me.PicSt6_Sfs6_0_Val00.Size = New System.Drawing.Size(12, 12)
        Me.PicSt6_Sfs6_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_0_Val00.TabIndex = 210
        Me.PicSt6_Sfs6_0_Val00.TabStop = False
        Me.PicSt6_Sfs6_0_Val00.Visible = False
        '
        'PicSt6_Sfs6_2_Val03
        '
        Me.PicSt6_Sfs6_2_Val03.Location = New System.Drawing.Point(308, 89)
        Me.PicSt6_Sfs6_2_Val03.Name = "PicSt6_Sfs6_2_Val03"
        Me.PicSt6_Sfs6_2_Val03.Size = New System.Drawing.Size(13, 12)
        Me.PicSt6_Sfs6_2_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_2_Val03.TabIndex = 211
        Me.PicSt6_Sfs6_2_Val03.TabStop = False
        Me.PicSt6_Sfs6_2_Val03.Visible = False
        '
        'PicSt6_Sfs6_2_Val04
        '
        Me.PicSt6_Sfs6_2_Val04.Location = New System.Drawing.Point(327, 89)
        Me.PicSt6_Sfs6_2_Val04.Name = "PicSt6_Sfs6_2_Val04"
        Me.PicSt6_Sfs6_2_Val04.Size = New System.Drawing.Size(11, 12)
        Me.PicSt6_Sfs6_2_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_2_Val04.TabIndex = 212
        Me.PicSt6_Sfs6_2_Val04.TabStop = False
        Me.PicSt6_Sfs6_2_Val04.Visible = False
        '
        'PicSt6_Sfs6_3o_Val02
        '
        Me.PicSt6_Sfs6_3o_Val02.Location = New System.Drawing.Point(344, 89)
        Me.PicSt6_Sfs6_3o_Val02.Name = "PicSt6_Sfs6_3o_Val02"
        Me.PicSt6_Sfs6_3o_Val02.Size = New System.Drawing.Size(12, 12)
        Me.PicSt6_Sfs6_3o_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs6_3o_Val02.TabIndex = 213
        Me.PicSt6_Sfs6_3o_Val02.TabStop = False
        Me.PicSt6_Sfs6_3o_Val02.Visible = False
        '
        'PicSt6_Sfs7_0
        '
        Me.PicSt6_Sfs7_0.Location = New System.Drawing.Point(362, 89)
        Me.PicSt6_Sfs7_0.Name = "PicSt6_Sfs7_0"
        Me.PicSt6_Sfs7_0.Size = New System.Drawing.Size(11, 12)
        Me.PicSt6_Sfs7_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs7_0.TabIndex = 214
        Me.PicSt6_Sfs7_0.TabStop = False
        Me.PicSt6_Sfs7_0.Visible = False
        '
        'PicSt6_Sfs7_1
        '
        Me.PicSt6_Sfs7_1.Location = New System.Drawing.Point(379, 89)
        Me.PicSt6_Sfs7_1.Name = "PicSt6_Sfs7_1"
        Me.PicSt6_Sfs7_1.Size = New System.Drawing.Size(12, 12)
        Me.PicSt6_Sfs7_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs7_1.TabIndex = 215
        Me.PicSt6_Sfs7_1.TabStop = False
        Me.PicSt6_Sfs7_1.Visible = False
        '
        'PicSt6_Sfs7_2o
        '
        Me.PicSt6_Sfs7_2o.Location = New System.Drawing.Point(397, 89)
        Me.PicSt6_Sfs7_2o.Name = "PicSt6_Sfs7_2o"
        Me.PicSt6_Sfs7_2o.Size = New System.Drawing.Size(11, 12)
        Me.PicSt6_Sfs7_2o.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs7_2o.TabIndex = 216
        Me.PicSt6_Sfs7_2o.TabStop = False
        Me.PicSt6_Sfs7_2o.Visible = False
        '
        'PicSt6_Sfs7_3o
        '
        Me.PicSt6_Sfs7_3o.Location = New System.Drawing.Point(414, 89)
        Me.PicSt6_Sfs7_3o.Name = "PicSt6_Sfs7_3o"
        Me.PicSt6_Sfs7_3o.Size = New System.Drawing.Size(13, 12)
        Me.PicSt6_Sfs7_3o.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs7_3o.TabIndex = 217
        Me.PicSt6_Sfs7_3o.TabStop = False
        Me.PicSt6_Sfs7_3o.Visible = False
        '
        'PicSt6_Sfs7_0_Bkf00
        '
        Me.PicSt6_Sfs7_0_Bkf00.Location = New System.Drawing.Point(433, 89)
        Me.PicSt6_Sfs7_0_Bkf00.Name = "PicSt6_Sfs7_0_Bkf00"
        Me.PicSt6_Sfs7_0_Bkf00.Size = New System.Drawing.Size(14, 12)
        Me.PicSt6_Sfs7_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs7_0_Bkf00.TabIndex = 218
        Me.PicSt6_Sfs7_0_Bkf00.TabStop = False
        Me.PicSt6_Sfs7_0_Bkf00.Visible = False
        '
        'PicSt6_Sfs7_0_Bkf01
        '
        Me.PicSt6_Sfs7_0_Bkf01.Location = New System.Drawing.Point(453, 89)
        Me.PicSt6_Sfs7_0_Bkf01.Name = "PicSt6_Sfs7_0_Bkf01"
        Me.PicSt6_Sfs7_0_Bkf01.Size = New System.Drawing.Size(13, 12)
        Me.PicSt6_Sfs7_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs7_0_Bkf01.TabIndex = 219
        Me.PicSt6_Sfs7_0_Bkf01.TabStop = False
        Me.PicSt6_Sfs7_0_Bkf01.Visible = False
        '
        'PicSt6_Sfs7_2o_Val00
        '
        Me.PicSt6_Sfs7_2o_Val00.Location = New System.Drawing.Point(472, 89)
        Me.PicSt6_Sfs7_2o_Val00.Name = "PicSt6_Sfs7_2o_Val00"
        Me.PicSt6_Sfs7_2o_Val00.Size = New System.Drawing.Size(14, 12)
        Me.PicSt6_Sfs7_2o_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs7_2o_Val00.TabIndex = 220
        Me.PicSt6_Sfs7_2o_Val00.TabStop = False
        Me.PicSt6_Sfs7_2o_Val00.Visible = False
        '
        'PicSt6_Sfs7_0_Val01
        '
        Me.PicSt6_Sfs7_0_Val01.Location = New System.Drawing.Point(492, 89)
        Me.PicSt6_Sfs7_0_Val01.Name = "PicSt6_Sfs7_0_Val01"
        Me.PicSt6_Sfs7_0_Val01.Size = New System.Drawing.Size(14, 12)
        Me.PicSt6_Sfs7_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs7_0_Val01.TabIndex = 221
        Me.PicSt6_Sfs7_0_Val01.TabStop = False
        Me.PicSt6_Sfs7_0_Val01.Visible = False
        '
        'PicSt6_Sfs7_2o_Val01
        '
        Me.PicSt6_Sfs7_2o_Val01.Location = New System.Drawing.Point(512, 89)
        Me.PicSt6_Sfs7_2o_Val01.Name = "PicSt6_Sfs7_2o_Val01"
        Me.PicSt6_Sfs7_2o_Val01.Size = New System.Drawing.Size(13, 12)
        Me.PicSt6_Sfs7_2o_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs7_2o_Val01.TabIndex = 222
        Me.PicSt6_Sfs7_2o_Val01.TabStop = False
        Me.PicSt6_Sfs7_2o_Val01.Visible = False
        '
        'PicSt6_Sfs7_1_Val02
        '
        Me.PicSt6_Sfs7_1_Val02.Location = New System.Drawing.Point(531, 89)
        Me.PicSt6_Sfs7_1_Val02.Name = "PicSt6_Sfs7_1_Val02"
        Me.PicSt6_Sfs7_1_Val02.Size = New System.Drawing.Size(12, 12)
        Me.PicSt6_Sfs7_1_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs7_1_Val02.TabIndex = 223
        Me.PicSt6_Sfs7_1_Val02.TabStop = False
        Me.PicSt6_Sfs7_1_Val02.Visible = False
        '
        'PicSt6_Sfs7_2o_Bkf00
        '
        Me.PicSt6_Sfs7_2o_Bkf00.Location = New System.Drawing.Point(549, 89)
        Me.PicSt6_Sfs7_2o_Bkf00.Name = "PicSt6_Sfs7_2o_Bkf00"
        Me.PicSt6_Sfs7_2o_Bkf00.Size = New System.Drawing.Size(13, 12)
        Me.PicSt6_Sfs7_2o_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs7_2o_Bkf00.TabIndex = 224
        Me.PicSt6_Sfs7_2o_Bkf00.TabStop = False
        Me.PicSt6_Sfs7_2o_Bkf00.Visible = False
        '
        'PicSt6_Sfs7_3o_Val00
        '
        Me.PicSt6_Sfs7_3o_Val00.Location = New System.Drawing.Point(568, 89)
        Me.PicSt6_Sfs7_3o_Val00.Name = "PicSt6_Sfs7_3o_Val00"
        Me.PicSt6_Sfs7_3o_Val00.Size = New System.Drawing.Size(13, 12)
        Me.PicSt6_Sfs7_3o_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt6_Sfs7_3o_Val00.TabIndex = 225
        Me.PicSt6_Sfs7_3o_Val00.TabStop = False
        Me.PicSt6_Sfs7_3o_Val00.Visible = False
        '
        'PicK_Hou_0_000_Val00
        '
        Me.PicK_Hou_0_000_Val00.Location = New System.Drawing.Point(587, 89)
        Me.PicK_Hou_0_000_Val00.Name = "PicK_Hou_0_000_Val00"
        Me.PicK_Hou_0_000_Val00.Size = New System.Drawing.Size(14, 12)
        Me.PicK_Hou_0_000_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicK_Hou_0_000_Val00.TabIndex = 226
        Me.PicK_Hou_0_000_Val00.TabStop = False
        Me.PicK_Hou_0_000_Val00.Visible = False
        '
        'PicJiki1_1_Shot10
        '
        Me.PicJiki1_1_Shot10.Location = New System.Drawing.Point(607, 89)
        Me.PicJiki1_1_Shot10.Name = "PicJiki1_1_Shot10"
        Me.PicJiki1_1_Shot10.Size = New System.Drawing.Size(12, 12)
        Me.PicJiki1_1_Shot10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1_Shot10.TabIndex = 227
        Me.PicJiki1_1_Shot10.TabStop = False
        Me.PicJiki1_1_Shot10.Visible = False
        '
        'PicJiki1_1_Shot10_Stf00
        '
        Me.PicJiki1_1_Shot10_Stf00.Location = New System.Drawing.Point(625, 89)
        Me.PicJiki1_1_Shot10_Stf00.Name = "PicJiki1_1_Shot10_Stf00"
        Me.PicJiki1_1_Shot10_Stf00.Size = New System.Drawing.Size(12, 12)
        Me.PicJiki1_1_Shot10_Stf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1_Shot10_Stf00.TabIndex = 228
        Me.PicJiki1_1_Shot10_Stf00.TabStop = False
        Me.PicJiki1_1_Shot10_Stf00.Visible = False
        '
        'PicJiki1_1_Shot20
        '
        Me.PicJiki1_1_Shot20.Location = New System.Drawing.Point(643, 89)
        Me.PicJiki1_1_Shot20.Name = "PicJiki1_1_Shot20"
        Me.PicJiki1_1_Shot20.Size = New System.Drawing.Size(13, 12)
        Me.PicJiki1_1_Shot20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1_Shot20.TabIndex = 229
        Me.PicJiki1_1_Shot20.TabStop = False
        Me.PicJiki1_1_Shot20.Visible = False
        '
        'PicJiki1_1_Shot20_Stf00
        '
        Me.PicJiki1_1_Shot20_Stf00.Location = New System.Drawing.Point(662, 89)
        Me.PicJiki1_1_Shot20_Stf00.Name = "PicJiki1_1_Shot20_Stf00"
        Me.PicJiki1_1_Shot20_Stf00.Size = New System.Drawing.Size(14, 12)
        Me.PicJiki1_1_Shot20_Stf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1_Shot20_Stf00.TabIndex = 230
        Me.PicJiki1_1_Shot20_Stf00.TabStop = False
        Me.PicJiki1_1_Shot20_Stf00.Visible = False
        '
        'PicJiki1_1_Shot30
        '
        Me.PicJiki1_1_Shot30.Location = New System.Drawing.Point(682, 89)
        Me.PicJiki1_1_Shot30.Name = "PicJiki1_1_Shot30"
        Me.PicJiki1_1_Shot30.Size = New System.Drawing.Size(13, 12)
        Me.PicJiki1_1_Shot30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1_Shot30.TabIndex = 231
        Me.PicJiki1_1_Shot30.TabStop = False
        Me.PicJiki1_1_Shot30.Visible = False
        '
        'PicJiki1_1_Shot30_Stf00
        '
        Me.PicJiki1_1_Shot30_Stf00.Location = New System.Drawing.Point(701, 89)
        Me.PicJiki1_1_Shot30_Stf00.Name = "PicJiki1_1_Shot30_Stf00"
        Me.PicJiki1_1_Shot30_Stf00.Size = New System.Drawing.Size(13, 12)
        Me.PicJiki1_1_Shot30_Stf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1_Shot30_Stf00.TabIndex = 232
        Me.PicJiki1_1_Shot30_Stf00.TabStop = False
        Me.PicJiki1_1_Shot30_Stf00.Visible = False
        '
        'PicTeki1_0_1_Bkf00
        '
        Me.PicTeki1_0_1_Bkf00.Location = New System.Drawing.Point(720, 89)
        Me.PicTeki1_0_1_Bkf00.Name = "PicTeki1_0_1_Bkf00"
        Me.PicTeki1_0_1_Bkf00.Size = New System.Drawing.Size(13, 12)
        Me.PicTeki1_0_1_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_1_Bkf00.TabIndex = 233
        Me.PicTeki1_0_1_Bkf00.TabStop = False
        Me.PicTeki1_0_1_Bkf00.Visible = False
        '
        'PicTeki1_0_1_Bkf01
        '
        Me.PicTeki1_0_1_Bkf01.Location = New System.Drawing.Point(739, 89)
        Me.PicTeki1_0_1_Bkf01.Name = "PicTeki1_0_1_Bkf01"
        Me.PicTeki1_0_1_Bkf01.Size = New System.Drawing.Size(13, 12)
        Me.PicTeki1_0_1_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_1_Bkf01.TabIndex = 234
        Me.PicTeki1_0_1_Bkf01.TabStop = False
        Me.PicTeki1_0_1_Bkf01.Visible = False
        '
        'PicTeki1_0_3_Bkf00
        '
        Me.PicTeki1_0_3_Bkf00.Location = New System.Drawing.Point(758, 89)
        Me.PicTeki1_0_3_Bkf00.Name = "PicTeki1_0_3_Bkf00"
        Me.PicTeki1_0_3_Bkf00.Size = New System.Drawing.Size(14, 12)
        Me.PicTeki1_0_3_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_3_Bkf00.TabIndex = 235
        Me.PicTeki1_0_3_Bkf00.TabStop = False
        Me.PicTeki1_0_3_Bkf00.Visible = False
        '
        'PicTeki1_0_3_Bkf01
        '
        Me.PicTeki1_0_3_Bkf01.Location = New System.Drawing.Point(778, 89)
        Me.PicTeki1_0_3_Bkf01.Name = "PicTeki1_0_3_Bkf01"
        Me.PicTeki1_0_3_Bkf01.Size = New System.Drawing.Size(13, 12)
        Me.PicTeki1_0_3_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_3_Bkf01.TabIndex = 237
        Me.PicTeki1_0_3_Bkf01.TabStop = False
        Me.PicTeki1_0_3_Bkf01.Visible = False
        '
        'PicTeki1_0_7_Bkf00
        '
        Me.PicTeki1_0_7_Bkf00.Location = New System.Drawing.Point(797, 89)
        Me.PicTeki1_0_7_Bkf00.Name = "PicTeki1_0_7_Bkf00"
        Me.PicTeki1_0_7_Bkf00.Size = New System.Drawing.Size(15, 12)
        Me.PicTeki1_0_7_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_7_Bkf00.TabIndex = 239
        Me.PicTeki1_0_7_Bkf00.TabStop = False
        Me.PicTeki1_0_7_Bkf00.Visible = False
        '
        'PicTeki1_0_8_Bkf00
        '
        Me.PicTeki1_0_8_Bkf00.Location = New System.Drawing.Point(818, 89)
        Me.PicTeki1_0_8_Bkf00.Name = "PicTeki1_0_8_Bkf00"
        Me.PicTeki1_0_8_Bkf00.Size = New System.Drawing.Size(14, 12)
        Me.PicTeki1_0_8_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_8_Bkf00.TabIndex = 240
        Me.PicTeki1_0_8_Bkf00.TabStop = False
        Me.PicTeki1_0_8_Bkf00.Visible = False
        '
        'PicTeki1_0_8o_Bkf00
        '
        Me.PicTeki1_0_8o_Bkf00.Location = New System.Drawing.Point(838, 89)
        Me.PicTeki1_0_8o_Bkf00.Name = "PicTeki1_0_8o_Bkf00"
        Me.PicTeki1_0_8o_Bkf00.Size = New System.Drawing.Size(13, 12)
        Me.PicTeki1_0_8o_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_8o_Bkf00.TabIndex = 241
        Me.PicTeki1_0_8o_Bkf00.TabStop = False
        Me.PicTeki1_0_8o_Bkf00.Visible = False
        '
        'PicTeki1_0_8o_Bkf01
        '
        Me.PicTeki1_0_8o_Bkf01.Location = New System.Drawing.Point(857, 89)
        Me.PicTeki1_0_8o_Bkf01.Name = "PicTeki1_0_8o_Bkf01"
        Me.PicTeki1_0_8o_Bkf01.Size = New System.Drawing.Size(14, 12)
        Me.PicTeki1_0_8o_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_8o_Bkf01.TabIndex = 242
        Me.PicTeki1_0_8o_Bkf01.TabStop = False
        Me.PicTeki1_0_8o_Bkf01.Visible = False
        '
        'PicTeki1_0_9_Bkf00
        '
        Me.PicTeki1_0_9_Bkf00.Location = New System.Drawing.Point(877, 89)
        Me.PicTeki1_0_9_Bkf00.Name = "PicTeki1_0_9_Bkf00"
        Me.PicTeki1_0_9_Bkf00.Size = New System.Drawing.Size(14, 12)
        Me.PicTeki1_0_9_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_9_Bkf00.TabIndex = 243
        Me.PicTeki1_0_9_Bkf00.TabStop = False
        Me.PicTeki1_0_9_Bkf00.Visible = False
        '
        'PicTeki1_0_9_Bkf01
        '
        Me.PicTeki1_0_9_Bkf01.Location = New System.Drawing.Point(897, 89)
        Me.PicTeki1_0_9_Bkf01.Name = "PicTeki1_0_9_Bkf01"
        Me.PicTeki1_0_9_Bkf01.Size = New System.Drawing.Size(15, 12)
        Me.PicTeki1_0_9_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_9_Bkf01.TabIndex = 244
        Me.PicTeki1_0_9_Bkf01.TabStop = False
        Me.PicTeki1_0_9_Bkf01.Visible = False
        '
        'PicTeki1_0_9_Bkf02
        '
        Me.PicTeki1_0_9_Bkf02.Location = New System.Drawing.Point(918, 89)
        Me.PicTeki1_0_9_Bkf02.Name = "PicTeki1_0_9_Bkf02"
        Me.PicTeki1_0_9_Bkf02.Size = New System.Drawing.Size(14, 12)
        Me.PicTeki1_0_9_Bkf02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_9_Bkf02.TabIndex = 245
        Me.PicTeki1_0_9_Bkf02.TabStop = False
        Me.PicTeki1_0_9_Bkf02.Visible = False
        '
        'PicTeki1_0_10_Bkf00
        '
        Me.PicTeki1_0_10_Bkf00.Location = New System.Drawing.Point(938, 89)
        Me.PicTeki1_0_10_Bkf00.Name = "PicTeki1_0_10_Bkf00"
        Me.PicTeki1_0_10_Bkf00.Size = New System.Drawing.Size(14, 12)
        Me.PicTeki1_0_10_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_10_Bkf00.TabIndex = 246
        Me.PicTeki1_0_10_Bkf00.TabStop = False
        Me.PicTeki1_0_10_Bkf00.Visible = False
        '
        'PicTeki1_0_10_Bkf01
        '
        Me.PicTeki1_0_10_Bkf01.Location = New System.Drawing.Point(958, 89)
        Me.PicTeki1_0_10_Bkf01.Name = "PicTeki1_0_10_Bkf01"
        Me.PicTeki1_0_10_Bkf01.Size = New System.Drawing.Size(12, 12)
        Me.PicTeki1_0_10_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_10_Bkf01.TabIndex = 247
        Me.PicTeki1_0_10_Bkf01.TabStop = False
        Me.PicTeki1_0_10_Bkf01.Visible = False
        '
        'PicTeki1_0_12_Bkf00
        '
        Me.PicTeki1_0_12_Bkf00.Location = New System.Drawing.Point(976, 89)
        Me.PicTeki1_0_12_Bkf00.Name = "PicTeki1_0_12_Bkf00"
        Me.PicTeki1_0_12_Bkf00.Size = New System.Drawing.Size(13, 12)
        Me.PicTeki1_0_12_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_12_Bkf00.TabIndex = 248
        Me.PicTeki1_0_12_Bkf00.TabStop = False
        Me.PicTeki1_0_12_Bkf00.Visible = False
        '
        'PicTeki1_0_12_Bkf01
        '
        Me.PicTeki1_0_12_Bkf01.Location = New System.Drawing.Point(995, 89)
        Me.PicTeki1_0_12_Bkf01.Name = "PicTeki1_0_12_Bkf01"
        Me.PicTeki1_0_12_Bkf01.Size = New System.Drawing.Size(14, 12)
        Me.PicTeki1_0_12_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_12_Bkf01.TabIndex = 250
        Me.PicTeki1_0_12_Bkf01.TabStop = False
        Me.PicTeki1_0_12_Bkf01.Visible = False
        '
        'PicTeki1_0_12_Bkf02
        '
        Me.PicTeki1_0_12_Bkf02.Location = New System.Drawing.Point(1015, 89)
        Me.PicTeki1_0_12_Bkf02.Name = "PicTeki1_0_12_Bkf02"
        Me.PicTeki1_0_12_Bkf02.Size = New System.Drawing.Size(14, 12)
        Me.PicTeki1_0_12_Bkf02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_12_Bkf02.TabIndex = 251
        Me.PicTeki1_0_12_Bkf02.TabStop = False
        Me.PicTeki1_0_12_Bkf02.Visible = False
        '
        'PicTeki1_0_11_Bkf00
        '
        Me.PicTeki1_0_11_Bkf00.Location = New System.Drawing.Point(1035, 89)
        Me.PicTeki1_0_11_Bkf00.Name = "PicTeki1_0_11_Bkf00"
        Me.PicTeki1_0_11_Bkf00.Size = New System.Drawing.Size(15, 12)
        Me.PicTeki1_0_11_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_11_Bkf00.TabIndex = 252
        Me.PicTeki1_0_11_Bkf00.TabStop = False
        Me.PicTeki1_0_11_Bkf00.Visible = False
        '
        'PicSt7_Sfs0_0
        '
        Me.PicSt7_Sfs0_0.Location = New System.Drawing.Point(1056, 89)
        Me.PicSt7_Sfs0_0.Name = "PicSt7_Sfs0_0"
        Me.PicSt7_Sfs0_0.Size = New System.Drawing.Size(15, 12)
        Me.PicSt7_Sfs0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs0_0.TabIndex = 254
        Me.PicSt7_Sfs0_0.TabStop = False
        Me.PicSt7_Sfs0_0.Visible = False
        '
        'PicSt7_Sfs0_1
        '
        Me.PicSt7_Sfs0_1.Location = New System.Drawing.Point(1077, 89)
        Me.PicSt7_Sfs0_1.Name = "PicSt7_Sfs0_1"
        Me.PicSt7_Sfs0_1.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs0_1.TabIndex = 255
        Me.PicSt7_Sfs0_1.TabStop = False
        Me.PicSt7_Sfs0_1.Visible = False
        '
        'PicSt7_Sfs0_2
        '
        Me.PicSt7_Sfs0_2.Location = New System.Drawing.Point(1096, 89)
        Me.PicSt7_Sfs0_2.Name = "PicSt7_Sfs0_2"
        Me.PicSt7_Sfs0_2.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs0_2.TabIndex = 256
        Me.PicSt7_Sfs0_2.TabStop = False
        Me.PicSt7_Sfs0_2.Visible = False
        '
        'PicSt7_Sfs0_3
        '
        Me.PicSt7_Sfs0_3.Location = New System.Drawing.Point(1116, 89)
        Me.PicSt7_Sfs0_3.Name = "PicSt7_Sfs0_3"
        Me.PicSt7_Sfs0_3.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs0_3.TabIndex = 257
        Me.PicSt7_Sfs0_3.TabStop = False
        Me.PicSt7_Sfs0_3.Visible = False
        '
        'PicSt7_Sfs0_3_Bkf00
        '
        Me.PicSt7_Sfs0_3_Bkf00.Location = New System.Drawing.Point(1136, 89)
        Me.PicSt7_Sfs0_3_Bkf00.Name = "PicSt7_Sfs0_3_Bkf00"
        Me.PicSt7_Sfs0_3_Bkf00.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs0_3_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs0_3_Bkf00.TabIndex = 258
        Me.PicSt7_Sfs0_3_Bkf00.TabStop = False
        Me.PicSt7_Sfs0_3_Bkf00.Visible = False
        '
        'PicSt7_Sfs1_0
        '
        Me.PicSt7_Sfs1_0.Location = New System.Drawing.Point(1156, 89)
        Me.PicSt7_Sfs1_0.Name = "PicSt7_Sfs1_0"
        Me.PicSt7_Sfs1_0.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs1_0.TabIndex = 260
        Me.PicSt7_Sfs1_0.TabStop = False
        Me.PicSt7_Sfs1_0.Visible = False
        '
        'PicSt7_Sfs1_1
        '
        Me.PicSt7_Sfs1_1.Location = New System.Drawing.Point(1176, 89)
        Me.PicSt7_Sfs1_1.Name = "PicSt7_Sfs1_1"
        Me.PicSt7_Sfs1_1.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs1_1.TabIndex = 261
        Me.PicSt7_Sfs1_1.TabStop = False
        Me.PicSt7_Sfs1_1.Visible = False
        '
        'PicSt7_Sfs1_0_Bkf00
        '
        Me.PicSt7_Sfs1_0_Bkf00.Location = New System.Drawing.Point(1195, 89)
        Me.PicSt7_Sfs1_0_Bkf00.Name = "PicSt7_Sfs1_0_Bkf00"
        Me.PicSt7_Sfs1_0_Bkf00.Size = New System.Drawing.Size(12, 12)
        Me.PicSt7_Sfs1_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs1_0_Bkf00.TabIndex = 262
        Me.PicSt7_Sfs1_0_Bkf00.TabStop = False
        Me.PicSt7_Sfs1_0_Bkf00.Visible = False
        '
        'PicSt7_Sfs2_1
        '
        Me.PicSt7_Sfs2_1.Location = New System.Drawing.Point(1213, 89)
        Me.PicSt7_Sfs2_1.Name = "PicSt7_Sfs2_1"
        Me.PicSt7_Sfs2_1.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs2_1.TabIndex = 264
        Me.PicSt7_Sfs2_1.TabStop = False
        Me.PicSt7_Sfs2_1.Visible = False
        '
        'PicSt7_Sfs2_2
        '
        Me.PicSt7_Sfs2_2.Location = New System.Drawing.Point(1233, 89)
        Me.PicSt7_Sfs2_2.Name = "PicSt7_Sfs2_2"
        Me.PicSt7_Sfs2_2.Size = New System.Drawing.Size(17, 12)
        Me.PicSt7_Sfs2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs2_2.TabIndex = 265
        Me.PicSt7_Sfs2_2.TabStop = False
        Me.PicSt7_Sfs2_2.Visible = False
        '
        'PicSt7_Sfs2_0_Bkf00
        '
        Me.PicSt7_Sfs2_0_Bkf00.Location = New System.Drawing.Point(0, 107)
        Me.PicSt7_Sfs2_0_Bkf00.Name = "PicSt7_Sfs2_0_Bkf00"
        Me.PicSt7_Sfs2_0_Bkf00.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs2_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs2_0_Bkf00.TabIndex = 266
        Me.PicSt7_Sfs2_0_Bkf00.TabStop = False
        Me.PicSt7_Sfs2_0_Bkf00.Visible = False
        '
        'PicSt7_Sfs2_0_Bkf01
        '
        Me.PicSt7_Sfs2_0_Bkf01.Location = New System.Drawing.Point(20, 107)
        Me.PicSt7_Sfs2_0_Bkf01.Name = "PicSt7_Sfs2_0_Bkf01"
        Me.PicSt7_Sfs2_0_Bkf01.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs2_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs2_0_Bkf01.TabIndex = 267
        Me.PicSt7_Sfs2_0_Bkf01.TabStop = False
        Me.PicSt7_Sfs2_0_Bkf01.Visible = False
        '
        'PicSt7_Sfs3_0
        '
        Me.PicSt7_Sfs3_0.Location = New System.Drawing.Point(40, 107)
        Me.PicSt7_Sfs3_0.Name = "PicSt7_Sfs3_0"
        Me.PicSt7_Sfs3_0.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs3_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs3_0.TabIndex = 269
        Me.PicSt7_Sfs3_0.TabStop = False
        Me.PicSt7_Sfs3_0.Visible = False
        '
        'PicSt7_Sfs3_1
        '
        Me.PicSt7_Sfs3_1.Location = New System.Drawing.Point(60, 107)
        Me.PicSt7_Sfs3_1.Name = "PicSt7_Sfs3_1"
        Me.PicSt7_Sfs3_1.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs3_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs3_1.TabIndex = 270
        Me.PicSt7_Sfs3_1.TabStop = False
        Me.PicSt7_Sfs3_1.Visible = False
        '
        'PicSt7_Sfs3_0_Bkf00
        '
        Me.PicSt7_Sfs3_0_Bkf00.Location = New System.Drawing.Point(79, 107)
        Me.PicSt7_Sfs3_0_Bkf00.Name = "PicSt7_Sfs3_0_Bkf00"
        Me.PicSt7_Sfs3_0_Bkf00.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs3_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs3_0_Bkf00.TabIndex = 271
        Me.PicSt7_Sfs3_0_Bkf00.TabStop = False
        Me.PicSt7_Sfs3_0_Bkf00.Visible = False
        '
        'PicSt7_Sfs0_1_Val00
        '
        Me.PicSt7_Sfs0_1_Val00.Location = New System.Drawing.Point(99, 107)
        Me.PicSt7_Sfs0_1_Val00.Name = "PicSt7_Sfs0_1_Val00"
        Me.PicSt7_Sfs0_1_Val00.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs0_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs0_1_Val00.TabIndex = 273
        Me.PicSt7_Sfs0_1_Val00.TabStop = False
        Me.PicSt7_Sfs0_1_Val00.Visible = False
        '
        'PicSt7_Sfs0_0_Val00
        '
        Me.PicSt7_Sfs0_0_Val00.Location = New System.Drawing.Point(119, 107)
        Me.PicSt7_Sfs0_0_Val00.Name = "PicSt7_Sfs0_0_Val00"
        Me.PicSt7_Sfs0_0_Val00.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs0_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs0_0_Val00.TabIndex = 275
        Me.PicSt7_Sfs0_0_Val00.TabStop = False
        Me.PicSt7_Sfs0_0_Val00.Visible = False
        '
        'PicSt7_Sfs0_0_Val01
        '
        Me.PicSt7_Sfs0_0_Val01.Location = New System.Drawing.Point(139, 107)
        Me.PicSt7_Sfs0_0_Val01.Name = "PicSt7_Sfs0_0_Val01"
        Me.PicSt7_Sfs0_0_Val01.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs0_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs0_0_Val01.TabIndex = 277
        Me.PicSt7_Sfs0_0_Val01.TabStop = False
        Me.PicSt7_Sfs0_0_Val01.Visible = False
        '
        'PicSt7_Sfs0_0_Val02
        '
        Me.PicSt7_Sfs0_0_Val02.Location = New System.Drawing.Point(158, 107)
        Me.PicSt7_Sfs0_0_Val02.Name = "PicSt7_Sfs0_0_Val02"
        Me.PicSt7_Sfs0_0_Val02.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs0_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs0_0_Val02.TabIndex = 279
        Me.PicSt7_Sfs0_0_Val02.TabStop = False
        Me.PicSt7_Sfs0_0_Val02.Visible = False
        '
        'PicSt7_Sfs0_2_Val00
        '
        Me.PicSt7_Sfs0_2_Val00.Location = New System.Drawing.Point(177, 107)
        Me.PicSt7_Sfs0_2_Val00.Name = "PicSt7_Sfs0_2_Val00"
        Me.PicSt7_Sfs0_2_Val00.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs0_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs0_2_Val00.TabIndex = 280
        Me.PicSt7_Sfs0_2_Val00.TabStop = False
        Me.PicSt7_Sfs0_2_Val00.Visible = False
        '
        'PicSt7_Sfs1_1_Val00
        '
        Me.PicSt7_Sfs1_1_Val00.Location = New System.Drawing.Point(196, 107)
        Me.PicSt7_Sfs1_1_Val00.Name = "PicSt7_Sfs1_1_Val00"
        Me.PicSt7_Sfs1_1_Val00.Size = New System.Drawing.Size(12, 12)
        Me.PicSt7_Sfs1_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs1_1_Val00.TabIndex = 281
        Me.PicSt7_Sfs1_1_Val00.TabStop = False
        Me.PicSt7_Sfs1_1_Val00.Visible = False
        '
        'PicSt7_Sfs1_1_Val02
        '
        Me.PicSt7_Sfs1_1_Val02.Location = New System.Drawing.Point(214, 107)
        Me.PicSt7_Sfs1_1_Val02.Name = "PicSt7_Sfs1_1_Val02"
        Me.PicSt7_Sfs1_1_Val02.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs1_1_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs1_1_Val02.TabIndex = 282
        Me.PicSt7_Sfs1_1_Val02.TabStop = False
        Me.PicSt7_Sfs1_1_Val02.Visible = False
        '
        'PicSt7_Sfs1_1_Val03
        '
        Me.PicSt7_Sfs1_1_Val03.Location = New System.Drawing.Point(234, 107)
        Me.PicSt7_Sfs1_1_Val03.Name = "PicSt7_Sfs1_1_Val03"
        Me.PicSt7_Sfs1_1_Val03.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs1_1_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs1_1_Val03.TabIndex = 283
        Me.PicSt7_Sfs1_1_Val03.TabStop = False
        Me.PicSt7_Sfs1_1_Val03.Visible = False
        '
        'PicSt7_Sfs1_1_Val01
        '
        Me.PicSt7_Sfs1_1_Val01.Location = New System.Drawing.Point(253, 107)
        Me.PicSt7_Sfs1_1_Val01.Name = "PicSt7_Sfs1_1_Val01"
        Me.PicSt7_Sfs1_1_Val01.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs1_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs1_1_Val01.TabIndex = 284
        Me.PicSt7_Sfs1_1_Val01.TabStop = False
        Me.PicSt7_Sfs1_1_Val01.Visible = False
        '
        'PicSt7_Sfs1_0_Val00
        '
        Me.PicSt7_Sfs1_0_Val00.Location = New System.Drawing.Point(272, 107)
        Me.PicSt7_Sfs1_0_Val00.Name = "PicSt7_Sfs1_0_Val00"
        Me.PicSt7_Sfs1_0_Val00.Size = New System.Drawing.Size(12, 12)
        Me.PicSt7_Sfs1_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs1_0_Val00.TabIndex = 285
        Me.PicSt7_Sfs1_0_Val00.TabStop = False
        Me.PicSt7_Sfs1_0_Val00.Visible = False
        '
        'PicSt7_Sfs2_0_Val02
        '
        Me.PicSt7_Sfs2_0_Val02.Location = New System.Drawing.Point(290, 107)
        Me.PicSt7_Sfs2_0_Val02.Name = "PicSt7_Sfs2_0_Val02"
        Me.PicSt7_Sfs2_0_Val02.Size = New System.Drawing.Size(12, 12)
        Me.PicSt7_Sfs2_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs2_0_Val02.TabIndex = 286
        Me.PicSt7_Sfs2_0_Val02.TabStop = False
        Me.PicSt7_Sfs2_0_Val02.Visible = False
        '
        'PicSt7_Sfs2_1_Val01
        '
        Me.PicSt7_Sfs2_1_Val01.Location = New System.Drawing.Point(308, 107)
        Me.PicSt7_Sfs2_1_Val01.Name = "PicSt7_Sfs2_1_Val01"
        Me.PicSt7_Sfs2_1_Val01.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs2_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs2_1_Val01.TabIndex = 287
        Me.PicSt7_Sfs2_1_Val01.TabStop = False
        Me.PicSt7_Sfs2_1_Val01.Visible = False
        '
        'PicSt7_Sfs2_1_Val02
        '
        Me.PicSt7_Sfs2_1_Val02.Location = New System.Drawing.Point(327, 107)
        Me.PicSt7_Sfs2_1_Val02.Name = "PicSt7_Sfs2_1_Val02"
        Me.PicSt7_Sfs2_1_Val02.Size = New System.Drawing.Size(11, 12)
        Me.PicSt7_Sfs2_1_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs2_1_Val02.TabIndex = 289
        Me.PicSt7_Sfs2_1_Val02.TabStop = False
        Me.PicSt7_Sfs2_1_Val02.Visible = False
        '
        'PicSt7_Sfs2_1_Val00
        '
        Me.PicSt7_Sfs2_1_Val00.Location = New System.Drawing.Point(344, 107)
        Me.PicSt7_Sfs2_1_Val00.Name = "PicSt7_Sfs2_1_Val00"
        Me.PicSt7_Sfs2_1_Val00.Size = New System.Drawing.Size(12, 12)
        Me.PicSt7_Sfs2_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs2_1_Val00.TabIndex = 290
        Me.PicSt7_Sfs2_1_Val00.TabStop = False
        Me.PicSt7_Sfs2_1_Val00.Visible = False
        '
        'PicSt7_Sfs2_0_Val00
        '
        Me.PicSt7_Sfs2_0_Val00.Location = New System.Drawing.Point(362, 107)
        Me.PicSt7_Sfs2_0_Val00.Name = "PicSt7_Sfs2_0_Val00"
        Me.PicSt7_Sfs2_0_Val00.Size = New System.Drawing.Size(11, 12)
        Me.PicSt7_Sfs2_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs2_0_Val00.TabIndex = 292
        Me.PicSt7_Sfs2_0_Val00.TabStop = False
        Me.PicSt7_Sfs2_0_Val00.Visible = False
        '
        'PicSt7_Sfs2_0_Val01
        '
        Me.PicSt7_Sfs2_0_Val01.Location = New System.Drawing.Point(379, 107)
        Me.PicSt7_Sfs2_0_Val01.Name = "PicSt7_Sfs2_0_Val01"
        Me.PicSt7_Sfs2_0_Val01.Size = New System.Drawing.Size(12, 12)
        Me.PicSt7_Sfs2_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs2_0_Val01.TabIndex = 293
        Me.PicSt7_Sfs2_0_Val01.TabStop = False
        Me.PicSt7_Sfs2_0_Val01.Visible = False
        '
        'PicSt7_Sfs2_0_Val03
        '
        Me.PicSt7_Sfs2_0_Val03.Location = New System.Drawing.Point(397, 107)
        Me.PicSt7_Sfs2_0_Val03.Name = "PicSt7_Sfs2_0_Val03"
        Me.PicSt7_Sfs2_0_Val03.Size = New System.Drawing.Size(11, 12)
        Me.PicSt7_Sfs2_0_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs2_0_Val03.TabIndex = 294
        Me.PicSt7_Sfs2_0_Val03.TabStop = False
        Me.PicSt7_Sfs2_0_Val03.Visible = False
        '
        'PicSt7_Sfs2_2_Val00
        '
        Me.PicSt7_Sfs2_2_Val00.Location = New System.Drawing.Point(414, 107)
        Me.PicSt7_Sfs2_2_Val00.Name = "PicSt7_Sfs2_2_Val00"
        Me.PicSt7_Sfs2_2_Val00.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs2_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs2_2_Val00.TabIndex = 295
        Me.PicSt7_Sfs2_2_Val00.TabStop = False
        Me.PicSt7_Sfs2_2_Val00.Visible = False
        '
        'PicSt7_Sfs2_2_Val01
        '
        Me.PicSt7_Sfs2_2_Val01.Location = New System.Drawing.Point(433, 107)
        Me.PicSt7_Sfs2_2_Val01.Name = "PicSt7_Sfs2_2_Val01"
        Me.PicSt7_Sfs2_2_Val01.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs2_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs2_2_Val01.TabIndex = 296
        Me.PicSt7_Sfs2_2_Val01.TabStop = False
        Me.PicSt7_Sfs2_2_Val01.Visible = False
        '
        'PicSt7_Sfs2_1_Val03
        '
        Me.PicSt7_Sfs2_1_Val03.Location = New System.Drawing.Point(453, 107)
        Me.PicSt7_Sfs2_1_Val03.Name = "PicSt7_Sfs2_1_Val03"
        Me.PicSt7_Sfs2_1_Val03.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs2_1_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs2_1_Val03.TabIndex = 297
        Me.PicSt7_Sfs2_1_Val03.TabStop = False
        Me.PicSt7_Sfs2_1_Val03.Visible = False
        '
        'PicSt7_Sfs1_1_Val04
        '
        Me.PicSt7_Sfs1_1_Val04.Location = New System.Drawing.Point(472, 107)
        Me.PicSt7_Sfs1_1_Val04.Name = "PicSt7_Sfs1_1_Val04"
        Me.PicSt7_Sfs1_1_Val04.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs1_1_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs1_1_Val04.TabIndex = 298
        Me.PicSt7_Sfs1_1_Val04.TabStop = False
        Me.PicSt7_Sfs1_1_Val04.Visible = False
        '
        'PicSt7_Sfs1_1_Val05
        '
        Me.PicSt7_Sfs1_1_Val05.Location = New System.Drawing.Point(492, 107)
        Me.PicSt7_Sfs1_1_Val05.Name = "PicSt7_Sfs1_1_Val05"
        Me.PicSt7_Sfs1_1_Val05.Size = New System.Drawing.Size(14, 12)
        Me.PicSt7_Sfs1_1_Val05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs1_1_Val05.TabIndex = ch_Jiki1_1_Shot1_1_MAX
        Me.PicSt7_Sfs1_1_Val05.TabStop = False
        Me.PicSt7_Sfs1_1_Val05.Visible = False
        '
        'PicSt7_Sfs2_1_Val04
        '
        Me.PicSt7_Sfs2_1_Val04.Location = New System.Drawing.Point(512, 107)
        Me.PicSt7_Sfs2_1_Val04.Name = "PicSt7_Sfs2_1_Val04"
        Me.PicSt7_Sfs2_1_Val04.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs2_1_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs2_1_Val04.TabIndex = 300
        Me.PicSt7_Sfs2_1_Val04.TabStop = False
        Me.PicSt7_Sfs2_1_Val04.Visible = False
        '
        'PicSt7_Sfs3_0_Val01
        '
        Me.PicSt7_Sfs3_0_Val01.Location = New System.Drawing.Point(531, 107)
        Me.PicSt7_Sfs3_0_Val01.Name = "PicSt7_Sfs3_0_Val01"
        Me.PicSt7_Sfs3_0_Val01.Size = New System.Drawing.Size(12, 12)
        Me.PicSt7_Sfs3_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs3_0_Val01.TabIndex = 302
        Me.PicSt7_Sfs3_0_Val01.TabStop = False
        Me.PicSt7_Sfs3_0_Val01.Visible = False
        '
        'PicSt7_Sfs3_0_Val00
        '
        Me.PicSt7_Sfs3_0_Val00.Location = New System.Drawing.Point(549, 107)
        Me.PicSt7_Sfs3_0_Val00.Name = "PicSt7_Sfs3_0_Val00"
        Me.PicSt7_Sfs3_0_Val00.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs3_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs3_0_Val00.TabIndex = 303
        Me.PicSt7_Sfs3_0_Val00.TabStop = False
        Me.PicSt7_Sfs3_0_Val00.Visible = False
        '
        'PicSt7_Sfs3_0_Val02
        '
        Me.PicSt7_Sfs3_0_Val02.Location = New System.Drawing.Point(568, 107)
        Me.PicSt7_Sfs3_0_Val02.Name = "PicSt7_Sfs3_0_Val02"
        Me.PicSt7_Sfs3_0_Val02.Size = New System.Drawing.Size(13, 12)
        Me.PicSt7_Sfs3_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt7_Sfs3_0_Val02.TabIndex = 304
        Me.PicSt7_Sfs3_0_Val02.TabStop = False
        Me.PicSt7_Sfs3_0_Val02.Visible = False
        '
        'PicSt7_Sfs3_0_Val03
        '
        Me.PicSt7_Sfs3_0_Val03.Location = New System.Drawing.Point(587, 107)
        Me.PicSt7_Sfs3_0_Val03.Name = "PicSt7_Sfs3_0_Val03"
        Me.PicSt7_Sfs3_0_Val03.Size = New System.Drawing.Size(14, 12)
    End Sub

End Class
