Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーで、これを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        '
        'PicSt4_Sfs2_9
        '
        Me.PicSt4_Sfs2_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_9.TabIndex = 440
        Me.PicSt4_Sfs2_9.TabStop = False
        Me.PicSt4_Sfs2_9.Visible = False
        '
        'PicSt4_Sfs2_0_Bkf00
        '
        Me.PicSt4_Sfs2_0_Bkf00.Location = New System.Drawing.Point(414, 209)
        Me.PicSt4_Sfs2_0_Bkf00.Name = "PicSt4_Sfs2_0_Bkf00"
        Me.PicSt4_Sfs2_0_Bkf00.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Sfs2_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_0_Bkf00.TabIndex = 441
        Me.PicSt4_Sfs2_0_Bkf00.TabStop = False
        Me.PicSt4_Sfs2_0_Bkf00.Visible = False
        '
        'PicSt4_Sfs2_3_Bkf00
        '
        Me.PicSt4_Sfs2_3_Bkf00.Location = New System.Drawing.Point(437, 209)
        Me.PicSt4_Sfs2_3_Bkf00.Name = "PicSt4_Sfs2_3_Bkf00"
        Me.PicSt4_Sfs2_3_Bkf00.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Sfs2_3_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_3_Bkf00.TabIndex = 442
        Me.PicSt4_Sfs2_3_Bkf00.TabStop = False
        Me.PicSt4_Sfs2_3_Bkf00.Visible = False
        '
        'PicSt4_Sfs2_3_Bkf01
        '
        Me.PicSt4_Sfs2_3_Bkf01.Location = New System.Drawing.Point(461, 209)
        Me.PicSt4_Sfs2_3_Bkf01.Name = "PicSt4_Sfs2_3_Bkf01"
        Me.PicSt4_Sfs2_3_Bkf01.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Sfs2_3_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_3_Bkf01.TabIndex = 443
        Me.PicSt4_Sfs2_3_Bkf01.TabStop = False
        Me.PicSt4_Sfs2_3_Bkf01.Visible = False
        '
        'PicSt4_Sfs2_0_Val00
        '
        Me.PicSt4_Sfs2_0_Val00.Location = New System.Drawing.Point(484, 209)
        Me.PicSt4_Sfs2_0_Val00.Name = "PicSt4_Sfs2_0_Val00"
        Me.PicSt4_Sfs2_0_Val00.Size = New System.Drawing.Size(16, 16)
        Me.PicSt4_Sfs2_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_0_Val00.TabIndex = 444
        Me.PicSt4_Sfs2_0_Val00.TabStop = False
        Me.PicSt4_Sfs2_0_Val00.Visible = False
        '
        'PicSt4_Sfs2_1_Val00
        '
        Me.PicSt4_Sfs2_1_Val00.Location = New System.Drawing.Point(506, 209)
        Me.PicSt4_Sfs2_1_Val00.Name = "PicSt4_Sfs2_1_Val00"
        Me.PicSt4_Sfs2_1_Val00.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Sfs2_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_1_Val00.TabIndex = 445
        Me.PicSt4_Sfs2_1_Val00.TabStop = False
        Me.PicSt4_Sfs2_1_Val00.Visible = False
        '
        'PicSt4_Sfs2_2_Val00
        '
        Me.PicSt4_Sfs2_2_Val00.Location = New System.Drawing.Point(529, 209)
        Me.PicSt4_Sfs2_2_Val00.Name = "PicSt4_Sfs2_2_Val00"
        Me.PicSt4_Sfs2_2_Val00.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Sfs2_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_2_Val00.TabIndex = 446
        Me.PicSt4_Sfs2_2_Val00.TabStop = False
        Me.PicSt4_Sfs2_2_Val00.Visible = False
        '
        'PicSt4_Sfs2_3_Val00
        '
        Me.PicSt4_Sfs2_3_Val00.Location = New System.Drawing.Point(553, 209)
        Me.PicSt4_Sfs2_3_Val00.Name = "PicSt4_Sfs2_3_Val00"
        Me.PicSt4_Sfs2_3_Val00.Size = New System.Drawing.Size(19, 16)
        Me.PicSt4_Sfs2_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_3_Val00.TabIndex = 447
        Me.PicSt4_Sfs2_3_Val00.TabStop = False
        Me.PicSt4_Sfs2_3_Val00.Visible = False
        '
        'PicSt4_Sfs2_4_Val00
        '
        Me.PicSt4_Sfs2_4_Val00.Location = New System.Drawing.Point(578, 209)
        Me.PicSt4_Sfs2_4_Val00.Name = "PicSt4_Sfs2_4_Val00"
        Me.PicSt4_Sfs2_4_Val00.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Sfs2_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_4_Val00.TabIndex = 448
        Me.PicSt4_Sfs2_4_Val00.TabStop = False
        Me.PicSt4_Sfs2_4_Val00.Visible = False
        '
        'PicSt4_Sfs2_3_Val01
        '
        Me.PicSt4_Sfs2_3_Val01.Location = New System.Drawing.Point(601, 209)
        Me.PicSt4_Sfs2_3_Val01.Name = "PicSt4_Sfs2_3_Val01"
        Me.PicSt4_Sfs2_3_Val01.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Sfs2_3_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_3_Val01.TabIndex = 449
        Me.PicSt4_Sfs2_3_Val01.TabStop = False
        Me.PicSt4_Sfs2_3_Val01.Visible = False
        '
        'PicSt4_Sfs2_9_Val00
        '
        Me.PicSt4_Sfs2_9_Val00.Location = New System.Drawing.Point(625, 209)
        Me.PicSt4_Sfs2_9_Val00.Name = "PicSt4_Sfs2_9_Val00"
        Me.PicSt4_Sfs2_9_Val00.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Sfs2_9_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_9_Val00.TabIndex = 450
        Me.PicSt4_Sfs2_9_Val00.TabStop = False
        Me.PicSt4_Sfs2_9_Val00.Visible = False
        '
        'PicSt4_Sfs2_6_Val00
        '
        Me.PicSt4_Sfs2_6_Val00.Location = New System.Drawing.Point(648, 209)
        Me.PicSt4_Sfs2_6_Val00.Name = "PicSt4_Sfs2_6_Val00"
        Me.PicSt4_Sfs2_6_Val00.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Sfs2_6_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_6_Val00.TabIndex = 451
        Me.PicSt4_Sfs2_6_Val00.TabStop = False
        Me.PicSt4_Sfs2_6_Val00.Visible = False
        '
        'PicSt4_Sfs2_6_Val01
        '
        Me.PicSt4_Sfs2_6_Val01.Location = New System.Drawing.Point(671, 209)
        Me.PicSt4_Sfs2_6_Val01.Name = "PicSt4_Sfs2_6_Val01"
        Me.PicSt4_Sfs2_6_Val01.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Sfs2_6_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_6_Val01.TabIndex = 452
        Me.PicSt4_Sfs2_6_Val01.TabStop = False
        Me.PicSt4_Sfs2_6_Val01.Visible = False
        '
        'PicSt4_Sfs2_4_Val01
        '
        Me.PicSt4_Sfs2_4_Val01.Location = New System.Drawing.Point(694, 209)
        Me.PicSt4_Sfs2_4_Val01.Name = "PicSt4_Sfs2_4_Val01"
        Me.PicSt4_Sfs2_4_Val01.Size = New System.Drawing.Size(16, 16)
        Me.PicSt4_Sfs2_4_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_4_Val01.TabIndex = 453
        Me.PicSt4_Sfs2_4_Val01.TabStop = False
        Me.PicSt4_Sfs2_4_Val01.Visible = False
        '
        'PicSt4_Sfs2_3_Val02
        '
        Me.PicSt4_Sfs2_3_Val02.Location = New System.Drawing.Point(716, 209)
        Me.PicSt4_Sfs2_3_Val02.Name = "PicSt4_Sfs2_3_Val02"
        Me.PicSt4_Sfs2_3_Val02.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Sfs2_3_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_3_Val02.TabIndex = 454
        Me.PicSt4_Sfs2_3_Val02.TabStop = False
        Me.PicSt4_Sfs2_3_Val02.Visible = False
        '
        'PicSt4_Sfs2_3_Val03
        '
        Me.PicSt4_Sfs2_3_Val03.Location = New System.Drawing.Point(740, 209)
        Me.PicSt4_Sfs2_3_Val03.Name = "PicSt4_Sfs2_3_Val03"
        Me.PicSt4_Sfs2_3_Val03.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Sfs2_3_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_3_Val03.TabIndex = 455
        Me.PicSt4_Sfs2_3_Val03.TabStop = False
        Me.PicSt4_Sfs2_3_Val03.Visible = False
        '
        'PicSt4_Sfs3_1
        '
        Me.PicSt4_Sfs3_1.Location = New System.Drawing.Point(764, 209)
        Me.PicSt4_Sfs3_1.Name = "PicSt4_Sfs3_1"
        Me.PicSt4_Sfs3_1.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Sfs3_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_1.TabIndex = 456
        Me.PicSt4_Sfs3_1.TabStop = False
        Me.PicSt4_Sfs3_1.Visible = False
        '
        'PicSt4_Sfs3_2
        '
        Me.PicSt4_Sfs3_2.Location = New System.Drawing.Point(788, 209)
        Me.PicSt4_Sfs3_2.Name = "PicSt4_Sfs3_2"
        Me.PicSt4_Sfs3_2.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Sfs3_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_2.TabIndex = 457
        Me.PicSt4_Sfs3_2.TabStop = False
        Me.PicSt4_Sfs3_2.Visible = False
        '
        'PicSt4_Sfs3_3
        '
        Me.PicSt4_Sfs3_3.Location = New System.Drawing.Point(811, 209)
        Me.PicSt4_Sfs3_3.Name = "PicSt4_Sfs3_3"
        Me.PicSt4_Sfs3_3.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Sfs3_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_3.TabIndex = 458
        Me.PicSt4_Sfs3_3.TabStop = False
        Me.PicSt4_Sfs3_3.Visible = False
        '
        'PicSt4_Sfs3_4
        '
        Me.PicSt4_Sfs3_4.Location = New System.Drawing.Point(834, 209)
        Me.PicSt4_Sfs3_4.Name = "PicSt4_Sfs3_4"
        Me.PicSt4_Sfs3_4.Size = New System.Drawing.Size(16, 16)
        Me.PicSt4_Sfs3_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_4.TabIndex = 459
        Me.PicSt4_Sfs3_4.TabStop = False
        Me.PicSt4_Sfs3_4.Visible = False
        '
        'PicSt4_Sfs3_5
        '
        Me.PicSt4_Sfs3_5.Location = New System.Drawing.Point(856, 209)
        Me.PicSt4_Sfs3_5.Name = "PicSt4_Sfs3_5"
        Me.PicSt4_Sfs3_5.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Sfs3_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_5.TabIndex = 460
        Me.PicSt4_Sfs3_5.TabStop = False
        Me.PicSt4_Sfs3_5.Visible = False
        '
        'PicSt4_Sfs3_6
        '
        Me.PicSt4_Sfs3_6.Location = New System.Drawing.Point(879, 209)
        Me.PicSt4_Sfs3_6.Name = "PicSt4_Sfs3_6"
        Me.PicSt4_Sfs3_6.Size = New System.Drawing.Size(16, 16)
        Me.PicSt4_Sfs3_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_6.TabIndex = 461
        Me.PicSt4_Sfs3_6.TabStop = False
        Me.PicSt4_Sfs3_6.Visible = False
        '
        'PicSt4_Sfs3_7
        '
        Me.PicSt4_Sfs3_7.Location = New System.Drawing.Point(901, 209)
        Me.PicSt4_Sfs3_7.Name = "PicSt4_Sfs3_7"
        Me.PicSt4_Sfs3_7.Size = New System.Drawing.Size(16, 16)
        Me.PicSt4_Sfs3_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_7.TabIndex = 462
        Me.PicSt4_Sfs3_7.TabStop = False
        Me.PicSt4_Sfs3_7.Visible = False
        '
        'PicSt4_Sfs3_8
        '
        Me.PicSt4_Sfs3_8.Location = New System.Drawing.Point(923, 209)
        Me.PicSt4_Sfs3_8.Name = "PicSt4_Sfs3_8"
        Me.PicSt4_Sfs3_8.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Sfs3_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_8.TabIndex = 463
        Me.PicSt4_Sfs3_8.TabStop = False
        Me.PicSt4_Sfs3_8.Visible = False
        '
        'PicSt4_Sfs3_9
        '
        Me.PicSt4_Sfs3_9.Location = New System.Drawing.Point(947, 209)
        Me.PicSt4_Sfs3_9.Name = "PicSt4_Sfs3_9"
        Me.PicSt4_Sfs3_9.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Sfs3_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_9.TabIndex = 464
        Me.PicSt4_Sfs3_9.TabStop = False
        Me.PicSt4_Sfs3_9.Visible = False
        '
        'PicSt4_Sfs3_10
        '
        Me.PicSt4_Sfs3_10.Location = New System.Drawing.Point(970, 209)
        Me.PicSt4_Sfs3_10.Name = "PicSt4_Sfs3_10"
        Me.PicSt4_Sfs3_10.Size = New System.Drawing.Size(16, 16)
        Me.PicSt4_Sfs3_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_10.TabIndex = 465
        Me.PicSt4_Sfs3_10.TabStop = False
        Me.PicSt4_Sfs3_10.Visible = False
        '
        'PicSt4_Sfs3_0_Bkf00
        '
        Me.PicSt4_Sfs3_0_Bkf00.Location = New System.Drawing.Point(992, 209)
        Me.PicSt4_Sfs3_0_Bkf00.Name = "PicSt4_Sfs3_0_Bkf00"
        Me.PicSt4_Sfs3_0_Bkf00.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Sfs3_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_0_Bkf00.TabIndex = 466
        Me.PicSt4_Sfs3_0_Bkf00.TabStop = False
        Me.PicSt4_Sfs3_0_Bkf00.Visible = False
        '
        'PicSt4_Sfs3_7_Bkf00
        '
        Me.PicSt4_Sfs3_7_Bkf00.Location = New System.Drawing.Point(1016, 209)
        Me.PicSt4_Sfs3_7_Bkf00.Name = "PicSt4_Sfs3_7_Bkf00"
        Me.PicSt4_Sfs3_7_Bkf00.Size = New System.Drawing.Size(16, 16)
        Me.PicSt4_Sfs3_7_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_7_Bkf00.TabIndex = 467
        Me.PicSt4_Sfs3_7_Bkf00.TabStop = False
        Me.PicSt4_Sfs3_7_Bkf00.Visible = False
        '
        'PicSt4_Sfs3_4_Bkf00
        '
        Me.PicSt4_Sfs3_4_Bkf00.Location = New System.Drawing.Point(1038, 209)
        Me.PicSt4_Sfs3_4_Bkf00.Name = "PicSt4_Sfs3_4_Bkf00"
        Me.PicSt4_Sfs3_4_Bkf00.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Sfs3_4_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_4_Bkf00.TabIndex = 468
        Me.PicSt4_Sfs3_4_Bkf00.TabStop = False
        Me.PicSt4_Sfs3_4_Bkf00.Visible = False
        '
        'PicSt4_Sfs3_0_Val00
        '
        Me.PicSt4_Sfs3_0_Val00.Location = New System.Drawing.Point(1062, 209)
        Me.PicSt4_Sfs3_0_Val00.Name = "PicSt4_Sfs3_0_Val00"
        Me.PicSt4_Sfs3_0_Val00.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Sfs3_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_0_Val00.TabIndex = 469
        Me.PicSt4_Sfs3_0_Val00.TabStop = False
        Me.PicSt4_Sfs3_0_Val00.Visible = False
        '
        'PicSt4_Sfs3_1_Val00
        '
        Me.PicSt4_Sfs3_1_Val00.Location = New System.Drawing.Point(1085, 209)
        Me.PicSt4_Sfs3_1_Val00.Name = "PicSt4_Sfs3_1_Val00"
        Me.PicSt4_Sfs3_1_Val00.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Sfs3_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_1_Val00.TabIndex = 470
        Me.PicSt4_Sfs3_1_Val00.TabStop = False
        Me.PicSt4_Sfs3_1_Val00.Visible = False
        '
        'PicSt4_Sfs3_2_Val00
        '
        Me.PicSt4_Sfs3_2_Val00.Location = New System.Drawing.Point(1109, 209)
        Me.PicSt4_Sfs3_2_Val00.Name = "PicSt4_Sfs3_2_Val00"
        Me.PicSt4_Sfs3_2_Val00.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Sfs3_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_2_Val00.TabIndex = 471
        Me.PicSt4_Sfs3_2_Val00.TabStop = False
        Me.PicSt4_Sfs3_2_Val00.Visible = False
        '
        'PicSt4_Sfs3_3_Val00
        '
        Me.PicSt4_Sfs3_3_Val00.Location = New System.Drawing.Point(1133, 209)
        Me.PicSt4_Sfs3_3_Val00.Name = "PicSt4_Sfs3_3_Val00"
        Me.PicSt4_Sfs3_3_Val00.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Sfs3_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_3_Val00.TabIndex = 472
        Me.PicSt4_Sfs3_3_Val00.TabStop = False
        Me.PicSt4_Sfs3_3_Val00.Visible = False
        '
        'PicSt4_Sfs3_8_Val00
        '
        Me.PicSt4_Sfs3_8_Val00.Location = New System.Drawing.Point(1157, 209)
        Me.PicSt4_Sfs3_8_Val00.Name = "PicSt4_Sfs3_8_Val00"
        Me.PicSt4_Sfs3_8_Val00.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Sfs3_8_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_8_Val00.TabIndex = 473
        Me.PicSt4_Sfs3_8_Val00.TabStop = False
        Me.PicSt4_Sfs3_8_Val00.Visible = False
        '
        'PicSt4_Sfs3_8_Val01
        '
        Me.PicSt4_Sfs3_8_Val01.Location = New System.Drawing.Point(1181, 209)
        Me.PicSt4_Sfs3_8_Val01.Name = "PicSt4_Sfs3_8_Val01"
        Me.PicSt4_Sfs3_8_Val01.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Sfs3_8_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_8_Val01.TabIndex = 474
        Me.PicSt4_Sfs3_8_Val01.TabStop = False
        Me.PicSt4_Sfs3_8_Val01.Visible = False
        '
        'PicSt4_Sfs3_7_Val00
        '
        Me.PicSt4_Sfs3_7_Val00.Location = New System.Drawing.Point(1205, 209)
        Me.PicSt4_Sfs3_7_Val00.Name = "PicSt4_Sfs3_7_Val00"
        Me.PicSt4_Sfs3_7_Val00.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Sfs3_7_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_7_Val00.TabIndex = 475
        Me.PicSt4_Sfs3_7_Val00.TabStop = False
        Me.PicSt4_Sfs3_7_Val00.Visible = False
        '
        'PicSt4_Sfs3_4_Val00
        '
        Me.PicSt4_Sfs3_4_Val00.Location = New System.Drawing.Point(1229, 209)
        Me.PicSt4_Sfs3_4_Val00.Name = "PicSt4_Sfs3_4_Val00"
        Me.PicSt4_Sfs3_4_Val00.Size = New System.Drawing.Size(21, 16)
        Me.PicSt4_Sfs3_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_4_Val00.TabIndex = 476
        Me.PicSt4_Sfs3_4_Val00.TabStop = False
        Me.PicSt4_Sfs3_4_Val00.Visible = False
        '
        'PicSt4_Sfs3_10_Val00
        '
        Me.PicSt4_Sfs3_10_Val00.Location = New System.Drawing.Point(0, 231)
        Me.PicSt4_Sfs3_10_Val00.Name = "PicSt4_Sfs3_10_Val00"
        Me.PicSt4_Sfs3_10_Val00.Size = New System.Drawing.Size(21, 14)
        Me.PicSt4_Sfs3_10_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_10_Val00.TabIndex = 477
        Me.PicSt4_Sfs3_10_Val00.TabStop = False
        Me.PicSt4_Sfs3_10_Val00.Visible = False
        '
        'PicSt4_Sfs3_7_Val01
        '
        Me.PicSt4_Sfs3_7_Val01.Location = New System.Drawing.Point(27, 231)
        Me.PicSt4_Sfs3_7_Val01.Name = "PicSt4_Sfs3_7_Val01"
        Me.PicSt4_Sfs3_7_Val01.Size = New System.Drawing.Size(21, 14)
        Me.PicSt4_Sfs3_7_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_7_Val01.TabIndex = 478
        Me.PicSt4_Sfs3_7_Val01.TabStop = False
        Me.PicSt4_Sfs3_7_Val01.Visible = False
        '
        'PicSt4_Sfs3_4_Val01
        '
        Me.PicSt4_Sfs3_4_Val01.Location = New System.Drawing.Point(54, 231)
        Me.PicSt4_Sfs3_4_Val01.Name = "PicSt4_Sfs3_4_Val01"
        Me.PicSt4_Sfs3_4_Val01.Size = New System.Drawing.Size(21, 14)
        Me.PicSt4_Sfs3_4_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_4_Val01.TabIndex = 479
        Me.PicSt4_Sfs3_4_Val01.TabStop = False
        Me.PicSt4_Sfs3_4_Val01.Visible = False
        '
        'PicSt4_Sfs3_7_Val02
        '
        Me.PicSt4_Sfs3_7_Val02.Location = New System.Drawing.Point(81, 231)
        Me.PicSt4_Sfs3_7_Val02.Name = "PicSt4_Sfs3_7_Val02"
        Me.PicSt4_Sfs3_7_Val02.Size = New System.Drawing.Size(20, 14)
        Me.PicSt4_Sfs3_7_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_7_Val02.TabIndex = 480
        Me.PicSt4_Sfs3_7_Val02.TabStop = False
        Me.PicSt4_Sfs3_7_Val02.Visible = False
        '
        'PicSt4_Sfs3_7_Val03
        '
        Me.PicSt4_Sfs3_7_Val03.Location = New System.Drawing.Point(107, 231)
        Me.PicSt4_Sfs3_7_Val03.Name = "PicSt4_Sfs3_7_Val03"
        Me.PicSt4_Sfs3_7_Val03.Size = New System.Drawing.Size(20, 14)
        Me.PicSt4_Sfs3_7_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_7_Val03.TabIndex = 481
        Me.PicSt4_Sfs3_7_Val03.TabStop = False
        Me.PicSt4_Sfs3_7_Val03.Visible = False
        '
        'PicSt4_Sfs3_4_Val02
        '
        Me.PicSt4_Sfs3_4_Val02.Location = New System.Drawing.Point(133, 231)
        Me.PicSt4_Sfs3_4_Val02.Name = "PicSt4_Sfs3_4_Val02"
        Me.PicSt4_Sfs3_4_Val02.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Sfs3_4_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs3_4_Val02.TabIndex = 482
        Me.PicSt4_Sfs3_4_Val02.TabStop = False
        Me.PicSt4_Sfs3_4_Val02.Visible = False
        '
        'PicSt4_HouTuno1_0
        '
        Me.PicSt4_HouTuno1_0.Location = New System.Drawing.Point(156, 231)
        Me.PicSt4_HouTuno1_0.Name = "PicSt4_HouTuno1_0"
        Me.PicSt4_HouTuno1_0.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_HouTuno1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_HouTuno1_0.TabIndex = 483
        Me.PicSt4_HouTuno1_0.TabStop = False
        Me.PicSt4_HouTuno1_0.Visible = False
        '
        'PicSt4_HouTuno1_1
        '
        Me.PicSt4_HouTuno1_1.Location = New System.Drawing.Point(179, 231)
        Me.PicSt4_HouTuno1_1.Name = "PicSt4_HouTuno1_1"
        Me.PicSt4_HouTuno1_1.Size = New System.Drawing.Size(21, 14)
        Me.PicSt4_HouTuno1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_HouTuno1_1.TabIndex = 484
        Me.PicSt4_HouTuno1_1.TabStop = False
        Me.PicSt4_HouTuno1_1.Visible = False
        '
        'PicSt4_HouTuno1_2
        '
        Me.PicSt4_HouTuno1_2.Location = New System.Drawing.Point(206, 231)
        Me.PicSt4_HouTuno1_2.Name = "PicSt4_HouTuno1_2"
        Me.PicSt4_HouTuno1_2.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_HouTuno1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_HouTuno1_2.TabIndex = 485
        Me.PicSt4_HouTuno1_2.TabStop = False
        Me.PicSt4_HouTuno1_2.Visible = False
        '
        'PicSt4_HouTuno1_3
        '
        Me.PicSt4_HouTuno1_3.Location = New System.Drawing.Point(229, 231)
        Me.PicSt4_HouTuno1_3.Name = "PicSt4_HouTuno1_3"
        Me.PicSt4_HouTuno1_3.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_HouTuno1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_HouTuno1_3.TabIndex = 486
        Me.PicSt4_HouTuno1_3.TabStop = False
        Me.PicSt4_HouTuno1_3.Visible = False
        '
        'PicSt4_HouTuno1_4
        '
        Me.PicSt4_HouTuno1_4.Location = New System.Drawing.Point(253, 231)
        Me.PicSt4_HouTuno1_4.Name = "PicSt4_HouTuno1_4"
        Me.PicSt4_HouTuno1_4.Size = New System.Drawing.Size(16, 14)
        Me.PicSt4_HouTuno1_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_HouTuno1_4.TabIndex = 487
        Me.PicSt4_HouTuno1_4.TabStop = False
        Me.PicSt4_HouTuno1_4.Visible = False
        '
        'PicSt4_HouTuno1_0_Bkf00
        '
        Me.PicSt4_HouTuno1_0_Bkf00.Location = New System.Drawing.Point(275, 231)
        Me.PicSt4_HouTuno1_0_Bkf00.Name = "PicSt4_HouTuno1_0_Bkf00"
        Me.PicSt4_HouTuno1_0_Bkf00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_HouTuno1_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_HouTuno1_0_Bkf00.TabIndex = 488
        Me.PicSt4_HouTuno1_0_Bkf00.TabStop = False
        Me.PicSt4_HouTuno1_0_Bkf00.Visible = False
        '
        'PicSt4_HouTuno1_0_Bkf01
        '
        Me.PicSt4_HouTuno1_0_Bkf01.Location = New System.Drawing.Point(298, 231)
        Me.PicSt4_HouTuno1_0_Bkf01.Name = "PicSt4_HouTuno1_0_Bkf01"
        Me.PicSt4_HouTuno1_0_Bkf01.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_HouTuno1_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_HouTuno1_0_Bkf01.TabIndex = 489
        Me.PicSt4_HouTuno1_0_Bkf01.TabStop = False
        Me.PicSt4_HouTuno1_0_Bkf01.Visible = False
        '
        'PicSt4_HouTuno1_0_Val00
        '
        Me.PicSt4_HouTuno1_0_Val00.Location = New System.Drawing.Point(321, 231)
        Me.PicSt4_HouTuno1_0_Val00.Name = "PicSt4_HouTuno1_0_Val00"
        Me.PicSt4_HouTuno1_0_Val00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_HouTuno1_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_HouTuno1_0_Val00.TabIndex = 490
        Me.PicSt4_HouTuno1_0_Val00.TabStop = False
        Me.PicSt4_HouTuno1_0_Val00.Visible = False
        '
        'PicSt4_HouTuno1_1_Val00
        '
        Me.PicSt4_HouTuno1_1_Val00.Location = New System.Drawing.Point(345, 231)
        Me.PicSt4_HouTuno1_1_Val00.Name = "PicSt4_HouTuno1_1_Val00"
        Me.PicSt4_HouTuno1_1_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_HouTuno1_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_HouTuno1_1_Val00.TabIndex = 491
        Me.PicSt4_HouTuno1_1_Val00.TabStop = False
        Me.PicSt4_HouTuno1_1_Val00.Visible = False
        '
        'PicSt5_HouTuno0_0
        '
        Me.PicSt5_HouTuno0_0.Location = New System.Drawing.Point(368, 231)
        Me.PicSt5_HouTuno0_0.Name = "PicSt5_HouTuno0_0"
        Me.PicSt5_HouTuno0_0.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_HouTuno0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_HouTuno0_0.TabIndex = 492
        Me.PicSt5_HouTuno0_0.TabStop = False
        Me.PicSt5_HouTuno0_0.Visible = False
        '
        'PicSt5_HouTuno0_1
        '
        Me.PicSt5_HouTuno0_1.Location = New System.Drawing.Point(391, 231)
        Me.PicSt5_HouTuno0_1.Name = "PicSt5_HouTuno0_1"
        Me.PicSt5_HouTuno0_1.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_HouTuno0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_HouTuno0_1.TabIndex = 493
        Me.PicSt5_HouTuno0_1.TabStop = False
        Me.PicSt5_HouTuno0_1.Visible = False
        '
        'PicSt5_HouTuno0_0_Bkf00
        '
        Me.PicSt5_HouTuno0_0_Bkf00.Location = New System.Drawing.Point(414, 231)
        Me.PicSt5_HouTuno0_0_Bkf00.Name = "PicSt5_HouTuno0_0_Bkf00"
        Me.PicSt5_HouTuno0_0_Bkf00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_HouTuno0_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_HouTuno0_0_Bkf00.TabIndex = 494
        Me.PicSt5_HouTuno0_0_Bkf00.TabStop = False
        Me.PicSt5_HouTuno0_0_Bkf00.Visible = False
        '
        'PicSt5_HouTuno0_1_Val00
        '
        Me.PicSt5_HouTuno0_1_Val00.Location = New System.Drawing.Point(437, 231)
        Me.PicSt5_HouTuno0_1_Val00.Name = "PicSt5_HouTuno0_1_Val00"
        Me.PicSt5_HouTuno0_1_Val00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_HouTuno0_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_HouTuno0_1_Val00.TabIndex = 495
        Me.PicSt5_HouTuno0_1_Val00.TabStop = False
        Me.PicSt5_HouTuno0_1_Val00.Visible = False
        '
        'PicSt5_Sfs0_1
        '
        Me.PicSt5_Sfs0_1.Location = New System.Drawing.Point(461, 231)
        Me.PicSt5_Sfs0_1.Name = "PicSt5_Sfs0_1"
        Me.PicSt5_Sfs0_1.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_1.TabIndex = 496
        Me.PicSt5_Sfs0_1.TabStop = False
        Me.PicSt5_Sfs0_1.Visible = False
        '
        'PicSt5_Sfs0_2
        '
        Me.PicSt5_Sfs0_2.Location = New System.Drawing.Point(484, 231)
        Me.PicSt5_Sfs0_2.Name = "PicSt5_Sfs0_2"
        Me.PicSt5_Sfs0_2.Size = New System.Drawing.Size(16, 14)
        Me.PicSt5_Sfs0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_2.TabIndex = 497
        Me.PicSt5_Sfs0_2.TabStop = False
        Me.PicSt5_Sfs0_2.Visible = False
        '
        'PicSt5_Sfs0_3
        '
        Me.PicSt5_Sfs0_3.Location = New System.Drawing.Point(506, 231)
        Me.PicSt5_Sfs0_3.Name = "PicSt5_Sfs0_3"
        Me.PicSt5_Sfs0_3.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_3.TabIndex = 498
        Me.PicSt5_Sfs0_3.TabStop = False
        Me.PicSt5_Sfs0_3.Visible = False
        '
        'PicSt5_Sfs0_4
        '
        Me.PicSt5_Sfs0_4.Location = New System.Drawing.Point(529, 231)
        Me.PicSt5_Sfs0_4.Name = "PicSt5_Sfs0_4"
        Me.PicSt5_Sfs0_4.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_4.TabIndex = 499
        Me.PicSt5_Sfs0_4.TabStop = False
        Me.PicSt5_Sfs0_4.Visible = False
        '
        'PicSt5_Sfs0_5
        '
        Me.PicSt5_Sfs0_5.Location = New System.Drawing.Point(553, 231)
        Me.PicSt5_Sfs0_5.Name = "PicSt5_Sfs0_5"
        Me.PicSt5_Sfs0_5.Size = New System.Drawing.Size(19, 14)
        Me.PicSt5_Sfs0_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_5.TabIndex = 500
        Me.PicSt5_Sfs0_5.TabStop = False
        Me.PicSt5_Sfs0_5.Visible = False
        '
        'PicSt5_Sfs0_6
        '
        Me.PicSt5_Sfs0_6.Location = New System.Drawing.Point(578, 231)
        Me.PicSt5_Sfs0_6.Name = "PicSt5_Sfs0_6"
        Me.PicSt5_Sfs0_6.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs0_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_6.TabIndex = 501
        Me.PicSt5_Sfs0_6.TabStop = False
        Me.PicSt5_Sfs0_6.Visible = False
        '
        'PicSt5_Sfs0_7
        '
        Me.PicSt5_Sfs0_7.Location = New System.Drawing.Point(601, 231)
        Me.PicSt5_Sfs0_7.Name = "PicSt5_Sfs0_7"
        Me.PicSt5_Sfs0_7.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs0_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_7.TabIndex = 502
        Me.PicSt5_Sfs0_7.TabStop = False
        Me.PicSt5_Sfs0_7.Visible = False
        '
        'PicSt5_Sfs0_8
        '
        Me.PicSt5_Sfs0_8.Location = New System.Drawing.Point(625, 231)
        Me.PicSt5_Sfs0_8.Name = "PicSt5_Sfs0_8"
        Me.PicSt5_Sfs0_8.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs0_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_8.TabIndex = 503
        Me.PicSt5_Sfs0_8.TabStop = False
        Me.PicSt5_Sfs0_8.Visible = False
        '
        'PicSt5_Sfs0_9
        '
        Me.PicSt5_Sfs0_9.Location = New System.Drawing.Point(648, 231)
        Me.PicSt5_Sfs0_9.Name = "PicSt5_Sfs0_9"
        Me.PicSt5_Sfs0_9.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs0_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_9.TabIndex = 504
        Me.PicSt5_Sfs0_9.TabStop = False
        Me.PicSt5_Sfs0_9.Visible = False
        '
        'PicSt5_Sfs0_6_Bkf00
        '
        Me.PicSt5_Sfs0_6_Bkf00.Location = New System.Drawing.Point(671, 231)
        Me.PicSt5_Sfs0_6_Bkf00.Name = "PicSt5_Sfs0_6_Bkf00"
        Me.PicSt5_Sfs0_6_Bkf00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs0_6_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_6_Bkf00.TabIndex = 505
        Me.PicSt5_Sfs0_6_Bkf00.TabStop = False
        Me.PicSt5_Sfs0_6_Bkf00.Visible = False
        '
        'PicSt5_Sfs0_1_Bkf00
        '
        Me.PicSt5_Sfs0_1_Bkf00.Location = New System.Drawing.Point(694, 231)
        Me.PicSt5_Sfs0_1_Bkf00.Name = "PicSt5_Sfs0_1_Bkf00"
        Me.PicSt5_Sfs0_1_Bkf00.Size = New System.Drawing.Size(16, 14)
        Me.PicSt5_Sfs0_1_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_1_Bkf00.TabIndex = 506
        Me.PicSt5_Sfs0_1_Bkf00.TabStop = False
        Me.PicSt5_Sfs0_1_Bkf00.Visible = False
        '
        'PicSt5_Sfs0_0_Val00
        '
        Me.PicSt5_Sfs0_0_Val00.Location = New System.Drawing.Point(716, 231)
        Me.PicSt5_Sfs0_0_Val00.Name = "PicSt5_Sfs0_0_Val00"
        Me.PicSt5_Sfs0_0_Val00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs0_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_0_Val00.TabIndex = 507
        Me.PicSt5_Sfs0_0_Val00.TabStop = False
        Me.PicSt5_Sfs0_0_Val00.Visible = False
        '
        'PicSt5_Sfs0_1_Val00
        '
        Me.PicSt5_Sfs0_1_Val00.Location = New System.Drawing.Point(740, 231)
        Me.PicSt5_Sfs0_1_Val00.Name = "PicSt5_Sfs0_1_Val00"
        Me.PicSt5_Sfs0_1_Val00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs0_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_1_Val00.TabIndex = 508
        Me.PicSt5_Sfs0_1_Val00.TabStop = False
        Me.PicSt5_Sfs0_1_Val00.Visible = False
        '
        'PicSt5_Sfs0_5_Val00
        '
        Me.PicSt5_Sfs0_5_Val00.Location = New System.Drawing.Point(764, 231)
        Me.PicSt5_Sfs0_5_Val00.Name = "PicSt5_Sfs0_5_Val00"
        Me.PicSt5_Sfs0_5_Val00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs0_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_5_Val00.TabIndex = 509
        Me.PicSt5_Sfs0_5_Val00.TabStop = False
        Me.PicSt5_Sfs0_5_Val00.Visible = False
        '
        'PicSt5_Sfs0_1_Val01
        '
        Me.PicSt5_Sfs0_1_Val01.Location = New System.Drawing.Point(788, 231)
        Me.PicSt5_Sfs0_1_Val01.Name = "PicSt5_Sfs0_1_Val01"
        Me.PicSt5_Sfs0_1_Val01.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs0_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_1_Val01.TabIndex = 510
        Me.PicSt5_Sfs0_1_Val01.TabStop = False
        Me.PicSt5_Sfs0_1_Val01.Visible = False
        '
        'PicSt5_Sfs0_7_Val00
        '
        Me.PicSt5_Sfs0_7_Val00.Location = New System.Drawing.Point(811, 231)
        Me.PicSt5_Sfs0_7_Val00.Name = "PicSt5_Sfs0_7_Val00"
        Me.PicSt5_Sfs0_7_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs0_7_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_7_Val00.TabIndex = 511
        Me.PicSt5_Sfs0_7_Val00.TabStop = False
        Me.PicSt5_Sfs0_7_Val00.Visible = False
        '
        'PicSt5_Sfs0_7_Val01
        '
        Me.PicSt5_Sfs0_7_Val01.Location = New System.Drawing.Point(834, 231)
        Me.PicSt5_Sfs0_7_Val01.Name = "PicSt5_Sfs0_7_Val01"
        Me.PicSt5_Sfs0_7_Val01.Size = New System.Drawing.Size(16, 14)
        Me.PicSt5_Sfs0_7_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_7_Val01.TabIndex = 512
        Me.PicSt5_Sfs0_7_Val01.TabStop = False
        Me.PicSt5_Sfs0_7_Val01.Visible = False
        '
        'PicSt5_Sfs0_9_Val00
        '
        Me.PicSt5_Sfs0_9_Val00.Location = New System.Drawing.Point(856, 231)
        Me.PicSt5_Sfs0_9_Val00.Name = "PicSt5_Sfs0_9_Val00"
        Me.PicSt5_Sfs0_9_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs0_9_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_9_Val00.TabIndex = 513
        Me.PicSt5_Sfs0_9_Val00.TabStop = False
        Me.PicSt5_Sfs0_9_Val00.Visible = False
        '
        'PicSt5_Sfs0_7_Val02
        '
        Me.PicSt5_Sfs0_7_Val02.Location = New System.Drawing.Point(879, 231)
        Me.PicSt5_Sfs0_7_Val02.Name = "PicSt5_Sfs0_7_Val02"
        Me.PicSt5_Sfs0_7_Val02.Size = New System.Drawing.Size(16, 14)
        Me.PicSt5_Sfs0_7_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_7_Val02.TabIndex = 514
        Me.PicSt5_Sfs0_7_Val02.TabStop = False
        Me.PicSt5_Sfs0_7_Val02.Visible = False
        '
        'PicSt5_Sfs0_1_Val02
        '
        Me.PicSt5_Sfs0_1_Val02.Location = New System.Drawing.Point(901, 231)
        Me.PicSt5_Sfs0_1_Val02.Name = "PicSt5_Sfs0_1_Val02"
        Me.PicSt5_Sfs0_1_Val02.Size = New System.Drawing.Size(16, 14)
        Me.PicSt5_Sfs0_1_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_1_Val02.TabIndex = 515
        Me.PicSt5_Sfs0_1_Val02.TabStop = False
        Me.PicSt5_Sfs0_1_Val02.Visible = False
        '
        'PicSt5_Sfs0_3_Val00
        '
        Me.PicSt5_Sfs0_3_Val00.Location = New System.Drawing.Point(923, 231)
        Me.PicSt5_Sfs0_3_Val00.Name = "PicSt5_Sfs0_3_Val00"
        Me.PicSt5_Sfs0_3_Val00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs0_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_3_Val00.TabIndex = 516
        Me.PicSt5_Sfs0_3_Val00.TabStop = False
        Me.PicSt5_Sfs0_3_Val00.Visible = False
        '
        'PicSt5_Sfs0_6_Val00
        '
        Me.PicSt5_Sfs0_6_Val00.Location = New System.Drawing.Point(947, 231)
        Me.PicSt5_Sfs0_6_Val00.Name = "PicSt5_Sfs0_6_Val00"
        Me.PicSt5_Sfs0_6_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs0_6_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_6_Val00.TabIndex = 517
        Me.PicSt5_Sfs0_6_Val00.TabStop = False
        Me.PicSt5_Sfs0_6_Val00.Visible = False
        '
        'PicSt5_Sfs0_7_Val03
        '
        Me.PicSt5_Sfs0_7_Val03.Location = New System.Drawing.Point(970, 231)
        Me.PicSt5_Sfs0_7_Val03.Name = "PicSt5_Sfs0_7_Val03"
        Me.PicSt5_Sfs0_7_Val03.Size = New System.Drawing.Size(16, 14)
        Me.PicSt5_Sfs0_7_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs0_7_Val03.TabIndex = 518
        Me.PicSt5_Sfs0_7_Val03.TabStop = False
        Me.PicSt5_Sfs0_7_Val03.Visible = False
        '
        'PicSt5_Sfs1_1
        '
        Me.PicSt5_Sfs1_1.Location = New System.Drawing.Point(992, 231)
        Me.PicSt5_Sfs1_1.Name = "PicSt5_Sfs1_1"
        Me.PicSt5_Sfs1_1.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_1.TabIndex = 519
        Me.PicSt5_Sfs1_1.TabStop = False
        Me.PicSt5_Sfs1_1.Visible = False
        '
        'PicSt5_Sfs1_2
        '
        Me.PicSt5_Sfs1_2.Location = New System.Drawing.Point(1016, 231)
        Me.PicSt5_Sfs1_2.Name = "PicSt5_Sfs1_2"
        Me.PicSt5_Sfs1_2.Size = New System.Drawing.Size(16, 14)
        Me.PicSt5_Sfs1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_2.TabIndex = 520
        Me.PicSt5_Sfs1_2.TabStop = False
        Me.PicSt5_Sfs1_2.Visible = False
        '
        'PicSt5_Sfs1_3
        '
        Me.PicSt5_Sfs1_3.Location = New System.Drawing.Point(1038, 231)
        Me.PicSt5_Sfs1_3.Name = "PicSt5_Sfs1_3"
        Me.PicSt5_Sfs1_3.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_3.TabIndex = 521
        Me.PicSt5_Sfs1_3.TabStop = False
        Me.PicSt5_Sfs1_3.Visible = False
        '
        'PicSt5_Sfs1_4
        '
        Me.PicSt5_Sfs1_4.Location = New System.Drawing.Point(1062, 231)
        Me.PicSt5_Sfs1_4.Name = "PicSt5_Sfs1_4"
        Me.PicSt5_Sfs1_4.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs1_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_4.TabIndex = 522
        Me.PicSt5_Sfs1_4.TabStop = False
        Me.PicSt5_Sfs1_4.Visible = False
        '
        'PicSt5_Sfs1_5
        '
        Me.PicSt5_Sfs1_5.Location = New System.Drawing.Point(1085, 231)
        Me.PicSt5_Sfs1_5.Name = "PicSt5_Sfs1_5"
        Me.PicSt5_Sfs1_5.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs1_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_5.TabIndex = 523
        Me.PicSt5_Sfs1_5.TabStop = False
        Me.PicSt5_Sfs1_5.Visible = False
        '
        'PicSt5_Sfs1_6
        '
        Me.PicSt5_Sfs1_6.Location = New System.Drawing.Point(1109, 231)
        Me.PicSt5_Sfs1_6.Name = "PicSt5_Sfs1_6"
        Me.PicSt5_Sfs1_6.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs1_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_6.TabIndex = 524
        Me.PicSt5_Sfs1_6.TabStop = False
        Me.PicSt5_Sfs1_6.Visible = False
        '
        'PicSt5_Sfs1_7
        '
        Me.PicSt5_Sfs1_7.Location = New System.Drawing.Point(1133, 231)
        Me.PicSt5_Sfs1_7.Name = "PicSt5_Sfs1_7"
        Me.PicSt5_Sfs1_7.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs1_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_7.TabIndex = 525
        Me.PicSt5_Sfs1_7.TabStop = False
        Me.PicSt5_Sfs1_7.Visible = False
        '
        'PicSt5_Sfs1_8
        '
        Me.PicSt5_Sfs1_8.Location = New System.Drawing.Point(1157, 231)
        Me.PicSt5_Sfs1_8.Name = "PicSt5_Sfs1_8"
        Me.PicSt5_Sfs1_8.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs1_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_8.TabIndex = 526
        Me.PicSt5_Sfs1_8.TabStop = False
        Me.PicSt5_Sfs1_8.Visible = False
        '
        'PicSt5_Sfs1_9
        '
        Me.PicSt5_Sfs1_9.Location = New System.Drawing.Point(1181, 231)
        Me.PicSt5_Sfs1_9.Name = "PicSt5_Sfs1_9"
        Me.PicSt5_Sfs1_9.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs1_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_9.TabIndex = 527
        Me.PicSt5_Sfs1_9.TabStop = False
        Me.PicSt5_Sfs1_9.Visible = False
        '
        'PicSt5_Sfs1_10
        '
        Me.PicSt5_Sfs1_10.Location = New System.Drawing.Point(1205, 231)
        Me.PicSt5_Sfs1_10.Name = "PicSt5_Sfs1_10"
        Me.PicSt5_Sfs1_10.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs1_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_10.TabIndex = 528
        Me.PicSt5_Sfs1_10.TabStop = False
        Me.PicSt5_Sfs1_10.Visible = False
        '
        'PicSt5_Sfs1_11
        '
        Me.PicSt5_Sfs1_11.Location = New System.Drawing.Point(1229, 231)
        Me.PicSt5_Sfs1_11.Name = "PicSt5_Sfs1_11"
        Me.PicSt5_Sfs1_11.Size = New System.Drawing.Size(21, 14)
        Me.PicSt5_Sfs1_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_11.TabIndex = 529
        Me.PicSt5_Sfs1_11.TabStop = False
        Me.PicSt5_Sfs1_11.Visible = False
        '
        'PicSt5_Sfs1_12
        '
        Me.PicSt5_Sfs1_12.Location = New System.Drawing.Point(0, 251)
        Me.PicSt5_Sfs1_12.Name = "PicSt5_Sfs1_12"
        Me.PicSt5_Sfs1_12.Size = New System.Drawing.Size(21, 14)
        Me.PicSt5_Sfs1_12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_12.TabIndex = 530
        Me.PicSt5_Sfs1_12.TabStop = False
        Me.PicSt5_Sfs1_12.Visible = False
        '
        'PicSt5_Sfs1_13
        '
        Me.PicSt5_Sfs1_13.Location = New System.Drawing.Point(27, 251)
        Me.PicSt5_Sfs1_13.Name = "PicSt5_Sfs1_13"
        Me.PicSt5_Sfs1_13.Size = New System.Drawing.Size(21, 14)
        Me.PicSt5_Sfs1_13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_13.TabIndex = 531
        Me.PicSt5_Sfs1_13.TabStop = False
        Me.PicSt5_Sfs1_13.Visible = False
        '
        'PicSt5_Sfs1_14
        '
        Me.PicSt5_Sfs1_14.Location = New System.Drawing.Point(54, 251)
        Me.PicSt5_Sfs1_14.Name = "PicSt5_Sfs1_14"
        Me.PicSt5_Sfs1_14.Size = New System.Drawing.Size(21, 14)
        Me.PicSt5_Sfs1_14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_14.TabIndex = 532
        Me.PicSt5_Sfs1_14.TabStop = False
        Me.PicSt5_Sfs1_14.Visible = False
        '
        'PicSt5_Sfs1_6_Bkf00
        '
        Me.PicSt5_Sfs1_6_Bkf00.Location = New System.Drawing.Point(81, 251)
        Me.PicSt5_Sfs1_6_Bkf00.Name = "PicSt5_Sfs1_6_Bkf00"
        Me.PicSt5_Sfs1_6_Bkf00.Size = New System.Drawing.Size(20, 14)
        Me.PicSt5_Sfs1_6_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_6_Bkf00.TabIndex = 533
        Me.PicSt5_Sfs1_6_Bkf00.TabStop = False
        Me.PicSt5_Sfs1_6_Bkf00.Visible = False
        '
        'PicSt5_Sfs1_10_Bkf00
        '
        Me.PicSt5_Sfs1_10_Bkf00.Location = New System.Drawing.Point(107, 251)
        Me.PicSt5_Sfs1_10_Bkf00.Name = "PicSt5_Sfs1_10_Bkf00"
        Me.PicSt5_Sfs1_10_Bkf00.Size = New System.Drawing.Size(20, 14)
        Me.PicSt5_Sfs1_10_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_10_Bkf00.TabIndex = 534
        Me.PicSt5_Sfs1_10_Bkf00.TabStop = False
        Me.PicSt5_Sfs1_10_Bkf00.Visible = False
        '
        'PicSt5_Sfs1_1_Val00
        '
        Me.PicSt5_Sfs1_1_Val00.Location = New System.Drawing.Point(133, 251)
        Me.PicSt5_Sfs1_1_Val00.Name = "PicSt5_Sfs1_1_Val00"
        Me.PicSt5_Sfs1_1_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs1_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_1_Val00.TabIndex = 535
        Me.PicSt5_Sfs1_1_Val00.TabStop = False
        Me.PicSt5_Sfs1_1_Val00.Visible = False
        '
        'PicSt5_Sfs1_3_Val00
        '
        Me.PicSt5_Sfs1_3_Val00.Location = New System.Drawing.Point(156, 251)
        Me.PicSt5_Sfs1_3_Val00.Name = "PicSt5_Sfs1_3_Val00"
        Me.PicSt5_Sfs1_3_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs1_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_3_Val00.TabIndex = 536
        Me.PicSt5_Sfs1_3_Val00.TabStop = False
        Me.PicSt5_Sfs1_3_Val00.Visible = False
        '
        'PicSt5_Sfs1_6_Val00
        '
        Me.PicSt5_Sfs1_6_Val00.Location = New System.Drawing.Point(179, 251)
        Me.PicSt5_Sfs1_6_Val00.Name = "PicSt5_Sfs1_6_Val00"
        Me.PicSt5_Sfs1_6_Val00.Size = New System.Drawing.Size(21, 14)
        Me.PicSt5_Sfs1_6_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_6_Val00.TabIndex = 537
        Me.PicSt5_Sfs1_6_Val00.TabStop = False
        Me.PicSt5_Sfs1_6_Val00.Visible = False
        '
        'PicSt5_Sfs1_6_Val01
        '
        Me.PicSt5_Sfs1_6_Val01.Location = New System.Drawing.Point(206, 251)
        Me.PicSt5_Sfs1_6_Val01.Name = "PicSt5_Sfs1_6_Val01"
        Me.PicSt5_Sfs1_6_Val01.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs1_6_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_6_Val01.TabIndex = 538
        Me.PicSt5_Sfs1_6_Val01.TabStop = False
        Me.PicSt5_Sfs1_6_Val01.Visible = False
        '
        'PicSt5_Sfs1_2_Val00
        '
        Me.PicSt5_Sfs1_2_Val00.Location = New System.Drawing.Point(229, 251)
        Me.PicSt5_Sfs1_2_Val00.Name = "PicSt5_Sfs1_2_Val00"
        Me.PicSt5_Sfs1_2_Val00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs1_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_2_Val00.TabIndex = 539
        Me.PicSt5_Sfs1_2_Val00.TabStop = False
        Me.PicSt5_Sfs1_2_Val00.Visible = False
        '
        'PicSt5_Sfs1_10_Val00
        '
        Me.PicSt5_Sfs1_10_Val00.Location = New System.Drawing.Point(253, 251)
        Me.PicSt5_Sfs1_10_Val00.Name = "PicSt5_Sfs1_10_Val00"
        Me.PicSt5_Sfs1_10_Val00.Size = New System.Drawing.Size(16, 14)
        Me.PicSt5_Sfs1_10_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_10_Val00.TabIndex = 540
        Me.PicSt5_Sfs1_10_Val00.TabStop = False
        Me.PicSt5_Sfs1_10_Val00.Visible = False
        '
        'PicSt5_Sfs1_6_Val02
        '
        Me.PicSt5_Sfs1_6_Val02.Location = New System.Drawing.Point(275, 251)
        Me.PicSt5_Sfs1_6_Val02.Name = "PicSt5_Sfs1_6_Val02"
        Me.PicSt5_Sfs1_6_Val02.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs1_6_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_6_Val02.TabIndex = 541
        Me.PicSt5_Sfs1_6_Val02.TabStop = False
        Me.PicSt5_Sfs1_6_Val02.Visible = False
        '
        'PicSt5_Sfs1_12_Val00
        '
        Me.PicSt5_Sfs1_12_Val00.Location = New System.Drawing.Point(298, 251)
        Me.PicSt5_Sfs1_12_Val00.Name = "PicSt5_Sfs1_12_Val00"
        Me.PicSt5_Sfs1_12_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs1_12_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_12_Val00.TabIndex = 542
        Me.PicSt5_Sfs1_12_Val00.TabStop = False
        Me.PicSt5_Sfs1_12_Val00.Visible = False
        '
        'PicSt5_Sfs1_13_Val00
        '
        Me.PicSt5_Sfs1_13_Val00.Location = New System.Drawing.Point(321, 251)
        Me.PicSt5_Sfs1_13_Val00.Name = "PicSt5_Sfs1_13_Val00"
        Me.PicSt5_Sfs1_13_Val00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs1_13_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_13_Val00.TabIndex = 543
        Me.PicSt5_Sfs1_13_Val00.TabStop = False
        Me.PicSt5_Sfs1_13_Val00.Visible = False
        '
        'PicSt5_Sfs1_14_Val00
        '
        Me.PicSt5_Sfs1_14_Val00.Location = New System.Drawing.Point(345, 251)
        Me.PicSt5_Sfs1_14_Val00.Name = "PicSt5_Sfs1_14_Val00"
        Me.PicSt5_Sfs1_14_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs1_14_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_14_Val00.TabIndex = 544
        Me.PicSt5_Sfs1_14_Val00.TabStop = False
        Me.PicSt5_Sfs1_14_Val00.Visible = False
        '
        'PicSt5_Sfs1_10_Val01
        '
        Me.PicSt5_Sfs1_10_Val01.Location = New System.Drawing.Point(368, 251)
        Me.PicSt5_Sfs1_10_Val01.Name = "PicSt5_Sfs1_10_Val01"
        Me.PicSt5_Sfs1_10_Val01.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs1_10_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_10_Val01.TabIndex = 545
        Me.PicSt5_Sfs1_10_Val01.TabStop = False
        Me.PicSt5_Sfs1_10_Val01.Visible = False
        '
        'PicSt5_Sfs1_7_Val00
        '
        Me.PicSt5_Sfs1_7_Val00.Location = New System.Drawing.Point(391, 251)
        Me.PicSt5_Sfs1_7_Val00.Name = "PicSt5_Sfs1_7_Val00"
        Me.PicSt5_Sfs1_7_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs1_7_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_7_Val00.TabIndex = 546
        Me.PicSt5_Sfs1_7_Val00.TabStop = False
        Me.PicSt5_Sfs1_7_Val00.Visible = False
        '
        'PicSt5_Sfs1_6_Val03
        '
        Me.PicSt5_Sfs1_6_Val03.Location = New System.Drawing.Point(414, 251)
        Me.PicSt5_Sfs1_6_Val03.Name = "PicSt5_Sfs1_6_Val03"
        Me.PicSt5_Sfs1_6_Val03.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs1_6_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs1_6_Val03.TabIndex = 547
        Me.PicSt5_Sfs1_6_Val03.TabStop = False
        Me.PicSt5_Sfs1_6_Val03.Visible = False
        '
        'PicSt5_Sfs2_0
        '
        Me.PicSt5_Sfs2_0.Location = New System.Drawing.Point(437, 251)
        Me.PicSt5_Sfs2_0.Name = "PicSt5_Sfs2_0"
        Me.PicSt5_Sfs2_0.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_0.TabIndex = 548
        Me.PicSt5_Sfs2_0.TabStop = False
        Me.PicSt5_Sfs2_0.Visible = False
        '
        'PicSt5_Sfs2_1
        '
        Me.PicSt5_Sfs2_1.Location = New System.Drawing.Point(461, 251)
        Me.PicSt5_Sfs2_1.Name = "PicSt5_Sfs2_1"
        Me.PicSt5_Sfs2_1.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_1.TabIndex = 549
        Me.PicSt5_Sfs2_1.TabStop = False
        Me.PicSt5_Sfs2_1.Visible = False
        '
        'PicSt5_Sfs2_2
        '
        Me.PicSt5_Sfs2_2.Location = New System.Drawing.Point(484, 251)
        Me.PicSt5_Sfs2_2.Name = "PicSt5_Sfs2_2"
        Me.PicSt5_Sfs2_2.Size = New System.Drawing.Size(16, 14)
        Me.PicSt5_Sfs2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_2.TabIndex = 550
        Me.PicSt5_Sfs2_2.TabStop = False
        Me.PicSt5_Sfs2_2.Visible = False
        '
        'PicSt5_Sfs2_3
        '
        Me.PicSt5_Sfs2_3.Location = New System.Drawing.Point(506, 251)
        Me.PicSt5_Sfs2_3.Name = "PicSt5_Sfs2_3"
        Me.PicSt5_Sfs2_3.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs2_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_3.TabIndex = 551
        Me.PicSt5_Sfs2_3.TabStop = False
        Me.PicSt5_Sfs2_3.Visible = False
        '
        'PicSt5_Sfs2_4
        '
        Me.PicSt5_Sfs2_4.Location = New System.Drawing.Point(529, 251)
        Me.PicSt5_Sfs2_4.Name = "PicSt5_Sfs2_4"
        Me.PicSt5_Sfs2_4.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs2_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_4.TabIndex = 552
        Me.PicSt5_Sfs2_4.TabStop = False
        Me.PicSt5_Sfs2_4.Visible = False
        '
        'PicSt5_Sfs2_5
        '
        Me.PicSt5_Sfs2_5.Location = New System.Drawing.Point(553, 251)
        Me.PicSt5_Sfs2_5.Name = "PicSt5_Sfs2_5"
        Me.PicSt5_Sfs2_5.Size = New System.Drawing.Size(19, 14)
        Me.PicSt5_Sfs2_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_5.TabIndex = 553
        Me.PicSt5_Sfs2_5.TabStop = False
        Me.PicSt5_Sfs2_5.Visible = False
        '
        'PicSt5_Sfs2_6
        '
        Me.PicSt5_Sfs2_6.Location = New System.Drawing.Point(578, 251)
        Me.PicSt5_Sfs2_6.Name = "PicSt5_Sfs2_6"
        Me.PicSt5_Sfs2_6.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs2_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_6.TabIndex = 554
        Me.PicSt5_Sfs2_6.TabStop = False
        Me.PicSt5_Sfs2_6.Visible = False
        '
        'PicSt5_Sfs2_7
        '
        Me.PicSt5_Sfs2_7.Location = New System.Drawing.Point(601, 251)
        Me.PicSt5_Sfs2_7.Name = "PicSt5_Sfs2_7"
        Me.PicSt5_Sfs2_7.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs2_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_7.TabIndex = 555
        Me.PicSt5_Sfs2_7.TabStop = False
        Me.PicSt5_Sfs2_7.Visible = False
        '
        'PicSt5_Sfs2_8
        '
        Me.PicSt5_Sfs2_8.Location = New System.Drawing.Point(625, 251)
        Me.PicSt5_Sfs2_8.Name = "PicSt5_Sfs2_8"
        Me.PicSt5_Sfs2_8.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs2_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_8.TabIndex = 556
        Me.PicSt5_Sfs2_8.TabStop = False
        Me.PicSt5_Sfs2_8.Visible = False
        '
        'PicSt5_Sfs2_9
        '
        Me.PicSt5_Sfs2_9.Location = New System.Drawing.Point(648, 251)
        Me.PicSt5_Sfs2_9.Name = "PicSt5_Sfs2_9"
        Me.PicSt5_Sfs2_9.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs2_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_9.TabIndex = 557
        Me.PicSt5_Sfs2_9.TabStop = False
        Me.PicSt5_Sfs2_9.Visible = False
        '
        'PicSt5_Sfs2_10
        '
        Me.PicSt5_Sfs2_10.Location = New System.Drawing.Point(671, 251)
        Me.PicSt5_Sfs2_10.Name = "PicSt5_Sfs2_10"
        Me.PicSt5_Sfs2_10.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs2_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_10.TabIndex = 558
        Me.PicSt5_Sfs2_10.TabStop = False
        Me.PicSt5_Sfs2_10.Visible = False
        '
        'PicSt5_Sfs2_11
        '
        Me.PicSt5_Sfs2_11.Location = New System.Drawing.Point(694, 251)
        Me.PicSt5_Sfs2_11.Name = "PicSt5_Sfs2_11"
        Me.PicSt5_Sfs2_11.Size = New System.Drawing.Size(16, 14)
        Me.PicSt5_Sfs2_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_11.TabIndex = 559
        Me.PicSt5_Sfs2_11.TabStop = False
        Me.PicSt5_Sfs2_11.Visible = False
        '
        'PicSt5_Sfs2_1_Bkf00
        '
        Me.PicSt5_Sfs2_1_Bkf00.Location = New System.Drawing.Point(716, 251)
        Me.PicSt5_Sfs2_1_Bkf00.Name = "PicSt5_Sfs2_1_Bkf00"
        Me.PicSt5_Sfs2_1_Bkf00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs2_1_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_1_Bkf00.TabIndex = 560
        Me.PicSt5_Sfs2_1_Bkf00.TabStop = False
        Me.PicSt5_Sfs2_1_Bkf00.Visible = False
        '
        'PicSt5_Sfs2_0_Val00
        '
        Me.PicSt5_Sfs2_0_Val00.Location = New System.Drawing.Point(740, 251)
        Me.PicSt5_Sfs2_0_Val00.Name = "PicSt5_Sfs2_0_Val00"
        Me.PicSt5_Sfs2_0_Val00.Size = New System.Drawing.Size(18, 14)
    End Sub

End Class
