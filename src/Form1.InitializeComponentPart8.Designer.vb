Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        '
        'PicSt5_Sfs2_0_Val00
        '
        Me.PicSt5_Sfs2_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_0_Val00.TabIndex = 561
        Me.PicSt5_Sfs2_0_Val00.TabStop = False
        Me.PicSt5_Sfs2_0_Val00.Visible = False
        '
        'PicSt5_Sfs2_1_Val00
        '
        Me.PicSt5_Sfs2_1_Val00.Location = New System.Drawing.Point(764, 251)
        Me.PicSt5_Sfs2_1_Val00.Name = "PicSt5_Sfs2_1_Val00"
        Me.PicSt5_Sfs2_1_Val00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs2_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_1_Val00.TabIndex = 562
        Me.PicSt5_Sfs2_1_Val00.TabStop = False
        Me.PicSt5_Sfs2_1_Val00.Visible = False
        '
        'PicSt5_Sfs2_6_Val00
        '
        Me.PicSt5_Sfs2_6_Val00.Location = New System.Drawing.Point(788, 251)
        Me.PicSt5_Sfs2_6_Val00.Name = "PicSt5_Sfs2_6_Val00"
        Me.PicSt5_Sfs2_6_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs2_6_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_6_Val00.TabIndex = 563
        Me.PicSt5_Sfs2_6_Val00.TabStop = False
        Me.PicSt5_Sfs2_6_Val00.Visible = False
        '
        'PicSt5_Sfs2_6_Val01
        '
        Me.PicSt5_Sfs2_6_Val01.Location = New System.Drawing.Point(811, 251)
        Me.PicSt5_Sfs2_6_Val01.Name = "PicSt5_Sfs2_6_Val01"
        Me.PicSt5_Sfs2_6_Val01.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs2_6_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_6_Val01.TabIndex = 564
        Me.PicSt5_Sfs2_6_Val01.TabStop = False
        Me.PicSt5_Sfs2_6_Val01.Visible = False
        '
        'PicSt5_Sfs2_8_Val00
        '
        Me.PicSt5_Sfs2_8_Val00.Location = New System.Drawing.Point(834, 251)
        Me.PicSt5_Sfs2_8_Val00.Name = "PicSt5_Sfs2_8_Val00"
        Me.PicSt5_Sfs2_8_Val00.Size = New System.Drawing.Size(16, 14)
        Me.PicSt5_Sfs2_8_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_8_Val00.TabIndex = 565
        Me.PicSt5_Sfs2_8_Val00.TabStop = False
        Me.PicSt5_Sfs2_8_Val00.Visible = False
        '
        'PicSt5_Sfs2_8_Val01
        '
        Me.PicSt5_Sfs2_8_Val01.Location = New System.Drawing.Point(856, 251)
        Me.PicSt5_Sfs2_8_Val01.Name = "PicSt5_Sfs2_8_Val01"
        Me.PicSt5_Sfs2_8_Val01.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs2_8_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_8_Val01.TabIndex = 566
        Me.PicSt5_Sfs2_8_Val01.TabStop = False
        Me.PicSt5_Sfs2_8_Val01.Visible = False
        '
        'PicSt5_Sfs2_3_Val00
        '
        Me.PicSt5_Sfs2_3_Val00.Location = New System.Drawing.Point(879, 251)
        Me.PicSt5_Sfs2_3_Val00.Name = "PicSt5_Sfs2_3_Val00"
        Me.PicSt5_Sfs2_3_Val00.Size = New System.Drawing.Size(16, 14)
        Me.PicSt5_Sfs2_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_3_Val00.TabIndex = 567
        Me.PicSt5_Sfs2_3_Val00.TabStop = False
        Me.PicSt5_Sfs2_3_Val00.Visible = False
        '
        'PicSt5_Sfs2_4_Val00
        '
        Me.PicSt5_Sfs2_4_Val00.Location = New System.Drawing.Point(901, 251)
        Me.PicSt5_Sfs2_4_Val00.Name = "PicSt5_Sfs2_4_Val00"
        Me.PicSt5_Sfs2_4_Val00.Size = New System.Drawing.Size(16, 14)
        Me.PicSt5_Sfs2_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_4_Val00.TabIndex = 568
        Me.PicSt5_Sfs2_4_Val00.TabStop = False
        Me.PicSt5_Sfs2_4_Val00.Visible = False
        '
        'PicSt5_Sfs2_6_Val02
        '
        Me.PicSt5_Sfs2_6_Val02.Location = New System.Drawing.Point(923, 251)
        Me.PicSt5_Sfs2_6_Val02.Name = "PicSt5_Sfs2_6_Val02"
        Me.PicSt5_Sfs2_6_Val02.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs2_6_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_6_Val02.TabIndex = 569
        Me.PicSt5_Sfs2_6_Val02.TabStop = False
        Me.PicSt5_Sfs2_6_Val02.Visible = False
        '
        'PicSt5_Sfs2_11_Val00
        '
        Me.PicSt5_Sfs2_11_Val00.Location = New System.Drawing.Point(947, 251)
        Me.PicSt5_Sfs2_11_Val00.Name = "PicSt5_Sfs2_11_Val00"
        Me.PicSt5_Sfs2_11_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs2_11_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_11_Val00.TabIndex = 570
        Me.PicSt5_Sfs2_11_Val00.TabStop = False
        Me.PicSt5_Sfs2_11_Val00.Visible = False
        '
        'PicSt5_Sfs2_6_Val03
        '
        Me.PicSt5_Sfs2_6_Val03.Location = New System.Drawing.Point(970, 251)
        Me.PicSt5_Sfs2_6_Val03.Name = "PicSt5_Sfs2_6_Val03"
        Me.PicSt5_Sfs2_6_Val03.Size = New System.Drawing.Size(16, 14)
        Me.PicSt5_Sfs2_6_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_6_Val03.TabIndex = 571
        Me.PicSt5_Sfs2_6_Val03.TabStop = False
        Me.PicSt5_Sfs2_6_Val03.Visible = False
        '
        'PicSt5_Sfs2_6_Val04
        '
        Me.PicSt5_Sfs2_6_Val04.Location = New System.Drawing.Point(992, 251)
        Me.PicSt5_Sfs2_6_Val04.Name = "PicSt5_Sfs2_6_Val04"
        Me.PicSt5_Sfs2_6_Val04.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs2_6_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs2_6_Val04.TabIndex = 572
        Me.PicSt5_Sfs2_6_Val04.TabStop = False
        Me.PicSt5_Sfs2_6_Val04.Visible = False
        '
        'PicSt5_Sfs3_1
        '
        Me.PicSt5_Sfs3_1.Location = New System.Drawing.Point(1016, 251)
        Me.PicSt5_Sfs3_1.Name = "PicSt5_Sfs3_1"
        Me.PicSt5_Sfs3_1.Size = New System.Drawing.Size(16, 14)
        Me.PicSt5_Sfs3_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_1.TabIndex = 573
        Me.PicSt5_Sfs3_1.TabStop = False
        Me.PicSt5_Sfs3_1.Visible = False
        '
        'PicSt5_Sfs3_2
        '
        Me.PicSt5_Sfs3_2.Location = New System.Drawing.Point(1038, 251)
        Me.PicSt5_Sfs3_2.Name = "PicSt5_Sfs3_2"
        Me.PicSt5_Sfs3_2.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs3_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_2.TabIndex = 574
        Me.PicSt5_Sfs3_2.TabStop = False
        Me.PicSt5_Sfs3_2.Visible = False
        '
        'PicSt5_Sfs3_3
        '
        Me.PicSt5_Sfs3_3.Location = New System.Drawing.Point(1062, 251)
        Me.PicSt5_Sfs3_3.Name = "PicSt5_Sfs3_3"
        Me.PicSt5_Sfs3_3.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_Sfs3_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_3.TabIndex = 575
        Me.PicSt5_Sfs3_3.TabStop = False
        Me.PicSt5_Sfs3_3.Visible = False
        '
        'PicSt5_Sfs3_4
        '
        Me.PicSt5_Sfs3_4.Location = New System.Drawing.Point(1085, 251)
        Me.PicSt5_Sfs3_4.Name = "PicSt5_Sfs3_4"
        Me.PicSt5_Sfs3_4.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs3_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_4.TabIndex = 576
        Me.PicSt5_Sfs3_4.TabStop = False
        Me.PicSt5_Sfs3_4.Visible = False
        '
        'PicSt5_Sfs3_5
        '
        Me.PicSt5_Sfs3_5.Location = New System.Drawing.Point(1109, 251)
        Me.PicSt5_Sfs3_5.Name = "PicSt5_Sfs3_5"
        Me.PicSt5_Sfs3_5.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs3_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_5.TabIndex = 577
        Me.PicSt5_Sfs3_5.TabStop = False
        Me.PicSt5_Sfs3_5.Visible = False
        '
        'PicSt5_Sfs3_6
        '
        Me.PicSt5_Sfs3_6.Location = New System.Drawing.Point(1133, 251)
        Me.PicSt5_Sfs3_6.Name = "PicSt5_Sfs3_6"
        Me.PicSt5_Sfs3_6.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs3_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_6.TabIndex = 578
        Me.PicSt5_Sfs3_6.TabStop = False
        Me.PicSt5_Sfs3_6.Visible = False
        '
        'PicSt5_Sfs3_7
        '
        Me.PicSt5_Sfs3_7.Location = New System.Drawing.Point(1157, 251)
        Me.PicSt5_Sfs3_7.Name = "PicSt5_Sfs3_7"
        Me.PicSt5_Sfs3_7.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs3_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_7.TabIndex = 579
        Me.PicSt5_Sfs3_7.TabStop = False
        Me.PicSt5_Sfs3_7.Visible = False
        '
        'PicSt5_Sfs3_8
        '
        Me.PicSt5_Sfs3_8.Location = New System.Drawing.Point(1181, 251)
        Me.PicSt5_Sfs3_8.Name = "PicSt5_Sfs3_8"
        Me.PicSt5_Sfs3_8.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs3_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_8.TabIndex = 580
        Me.PicSt5_Sfs3_8.TabStop = False
        Me.PicSt5_Sfs3_8.Visible = False
        '
        'PicSt5_Sfs3_9
        '
        Me.PicSt5_Sfs3_9.Location = New System.Drawing.Point(1205, 251)
        Me.PicSt5_Sfs3_9.Name = "PicSt5_Sfs3_9"
        Me.PicSt5_Sfs3_9.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_Sfs3_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_9.TabIndex = 581
        Me.PicSt5_Sfs3_9.TabStop = False
        Me.PicSt5_Sfs3_9.Visible = False
        '
        'PicSt5_Sfs3_10
        '
        Me.PicSt5_Sfs3_10.Location = New System.Drawing.Point(1229, 251)
        Me.PicSt5_Sfs3_10.Name = "PicSt5_Sfs3_10"
        Me.PicSt5_Sfs3_10.Size = New System.Drawing.Size(21, 14)
        Me.PicSt5_Sfs3_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_10.TabIndex = 582
        Me.PicSt5_Sfs3_10.TabStop = False
        Me.PicSt5_Sfs3_10.Visible = False
        '
        'PicSt5_Sfs3_0_Bkf00
        '
        Me.PicSt5_Sfs3_0_Bkf00.Location = New System.Drawing.Point(0, 271)
        Me.PicSt5_Sfs3_0_Bkf00.Name = "PicSt5_Sfs3_0_Bkf00"
        Me.PicSt5_Sfs3_0_Bkf00.Size = New System.Drawing.Size(21, 15)
        Me.PicSt5_Sfs3_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_0_Bkf00.TabIndex = 583
        Me.PicSt5_Sfs3_0_Bkf00.TabStop = False
        Me.PicSt5_Sfs3_0_Bkf00.Visible = False
        '
        'PicSt5_Sfs3_1_Bkf00
        '
        Me.PicSt5_Sfs3_1_Bkf00.Location = New System.Drawing.Point(27, 271)
        Me.PicSt5_Sfs3_1_Bkf00.Name = "PicSt5_Sfs3_1_Bkf00"
        Me.PicSt5_Sfs3_1_Bkf00.Size = New System.Drawing.Size(21, 15)
        Me.PicSt5_Sfs3_1_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_1_Bkf00.TabIndex = 584
        Me.PicSt5_Sfs3_1_Bkf00.TabStop = False
        Me.PicSt5_Sfs3_1_Bkf00.Visible = False
        '
        'PicSt5_Sfs3_3_Bkf00
        '
        Me.PicSt5_Sfs3_3_Bkf00.Location = New System.Drawing.Point(54, 271)
        Me.PicSt5_Sfs3_3_Bkf00.Name = "PicSt5_Sfs3_3_Bkf00"
        Me.PicSt5_Sfs3_3_Bkf00.Size = New System.Drawing.Size(21, 15)
        Me.PicSt5_Sfs3_3_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_3_Bkf00.TabIndex = 585
        Me.PicSt5_Sfs3_3_Bkf00.TabStop = False
        Me.PicSt5_Sfs3_3_Bkf00.Visible = False
        '
        'PicSt5_Sfs3_0_Val00
        '
        Me.PicSt5_Sfs3_0_Val00.Location = New System.Drawing.Point(81, 271)
        Me.PicSt5_Sfs3_0_Val00.Name = "PicSt5_Sfs3_0_Val00"
        Me.PicSt5_Sfs3_0_Val00.Size = New System.Drawing.Size(20, 15)
        Me.PicSt5_Sfs3_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_0_Val00.TabIndex = 586
        Me.PicSt5_Sfs3_0_Val00.TabStop = False
        Me.PicSt5_Sfs3_0_Val00.Visible = False
        '
        'PicSt5_Sfs3_1_Val00
        '
        Me.PicSt5_Sfs3_1_Val00.Location = New System.Drawing.Point(107, 271)
        Me.PicSt5_Sfs3_1_Val00.Name = "PicSt5_Sfs3_1_Val00"
        Me.PicSt5_Sfs3_1_Val00.Size = New System.Drawing.Size(20, 15)
        Me.PicSt5_Sfs3_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_1_Val00.TabIndex = 587
        Me.PicSt5_Sfs3_1_Val00.TabStop = False
        Me.PicSt5_Sfs3_1_Val00.Visible = False
        '
        'PicSt5_Sfs3_2_Val00
        '
        Me.PicSt5_Sfs3_2_Val00.Location = New System.Drawing.Point(133, 271)
        Me.PicSt5_Sfs3_2_Val00.Name = "PicSt5_Sfs3_2_Val00"
        Me.PicSt5_Sfs3_2_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_Sfs3_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_2_Val00.TabIndex = 588
        Me.PicSt5_Sfs3_2_Val00.TabStop = False
        Me.PicSt5_Sfs3_2_Val00.Visible = False
        '
        'PicSt5_Sfs3_3_Val00
        '
        Me.PicSt5_Sfs3_3_Val00.Location = New System.Drawing.Point(156, 271)
        Me.PicSt5_Sfs3_3_Val00.Name = "PicSt5_Sfs3_3_Val00"
        Me.PicSt5_Sfs3_3_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_Sfs3_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_3_Val00.TabIndex = 589
        Me.PicSt5_Sfs3_3_Val00.TabStop = False
        Me.PicSt5_Sfs3_3_Val00.Visible = False
        '
        'PicSt5_Sfs3_6_Val00
        '
        Me.PicSt5_Sfs3_6_Val00.Location = New System.Drawing.Point(179, 271)
        Me.PicSt5_Sfs3_6_Val00.Name = "PicSt5_Sfs3_6_Val00"
        Me.PicSt5_Sfs3_6_Val00.Size = New System.Drawing.Size(21, 15)
        Me.PicSt5_Sfs3_6_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_6_Val00.TabIndex = 590
        Me.PicSt5_Sfs3_6_Val00.TabStop = False
        Me.PicSt5_Sfs3_6_Val00.Visible = False
        '
        'PicSt5_Sfs3_6_Val01
        '
        Me.PicSt5_Sfs3_6_Val01.Location = New System.Drawing.Point(206, 271)
        Me.PicSt5_Sfs3_6_Val01.Name = "PicSt5_Sfs3_6_Val01"
        Me.PicSt5_Sfs3_6_Val01.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_Sfs3_6_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_6_Val01.TabIndex = 591
        Me.PicSt5_Sfs3_6_Val01.TabStop = False
        Me.PicSt5_Sfs3_6_Val01.Visible = False
        '
        'PicSt5_Sfs3_10_Val00
        '
        Me.PicSt5_Sfs3_10_Val00.Location = New System.Drawing.Point(229, 271)
        Me.PicSt5_Sfs3_10_Val00.Name = "PicSt5_Sfs3_10_Val00"
        Me.PicSt5_Sfs3_10_Val00.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_Sfs3_10_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_10_Val00.TabIndex = 592
        Me.PicSt5_Sfs3_10_Val00.TabStop = False
        Me.PicSt5_Sfs3_10_Val00.Visible = False
        '
        'PicSt5_Sfs3_1_Val01
        '
        Me.PicSt5_Sfs3_1_Val01.Location = New System.Drawing.Point(253, 271)
        Me.PicSt5_Sfs3_1_Val01.Name = "PicSt5_Sfs3_1_Val01"
        Me.PicSt5_Sfs3_1_Val01.Size = New System.Drawing.Size(16, 15)
        Me.PicSt5_Sfs3_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_1_Val01.TabIndex = 593
        Me.PicSt5_Sfs3_1_Val01.TabStop = False
        Me.PicSt5_Sfs3_1_Val01.Visible = False
        '
        'PicSt5_Sfs3_9_Val00
        '
        Me.PicSt5_Sfs3_9_Val00.Location = New System.Drawing.Point(275, 271)
        Me.PicSt5_Sfs3_9_Val00.Name = "PicSt5_Sfs3_9_Val00"
        Me.PicSt5_Sfs3_9_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_Sfs3_9_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_9_Val00.TabIndex = 594
        Me.PicSt5_Sfs3_9_Val00.TabStop = False
        Me.PicSt5_Sfs3_9_Val00.Visible = False
        '
        'PicSt5_Sfs3_0_Val01
        '
        Me.PicSt5_Sfs3_0_Val01.Location = New System.Drawing.Point(298, 271)
        Me.PicSt5_Sfs3_0_Val01.Name = "PicSt5_Sfs3_0_Val01"
        Me.PicSt5_Sfs3_0_Val01.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_Sfs3_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_0_Val01.TabIndex = 595
        Me.PicSt5_Sfs3_0_Val01.TabStop = False
        Me.PicSt5_Sfs3_0_Val01.Visible = False
        '
        'PicSt5_Sfs3_3_Val01
        '
        Me.PicSt5_Sfs3_3_Val01.Location = New System.Drawing.Point(321, 271)
        Me.PicSt5_Sfs3_3_Val01.Name = "PicSt5_Sfs3_3_Val01"
        Me.PicSt5_Sfs3_3_Val01.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_Sfs3_3_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_3_Val01.TabIndex = 596
        Me.PicSt5_Sfs3_3_Val01.TabStop = False
        Me.PicSt5_Sfs3_3_Val01.Visible = False
        '
        'PicSt5_Sfs3_7_Val00
        '
        Me.PicSt5_Sfs3_7_Val00.Location = New System.Drawing.Point(345, 271)
        Me.PicSt5_Sfs3_7_Val00.Name = "PicSt5_Sfs3_7_Val00"
        Me.PicSt5_Sfs3_7_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_Sfs3_7_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Sfs3_7_Val00.TabIndex = 597
        Me.PicSt5_Sfs3_7_Val00.TabStop = False
        Me.PicSt5_Sfs3_7_Val00.Visible = False
        '
        'PicSt5_Fbs4_1
        '
        Me.PicSt5_Fbs4_1.Location = New System.Drawing.Point(368, 271)
        Me.PicSt5_Fbs4_1.Name = "PicSt5_Fbs4_1"
        Me.PicSt5_Fbs4_1.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_Fbs4_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_1.TabIndex = 598
        Me.PicSt5_Fbs4_1.TabStop = False
        Me.PicSt5_Fbs4_1.Visible = False
        '
        'PicSt5_Fbs4_2
        '
        Me.PicSt5_Fbs4_2.Location = New System.Drawing.Point(391, 271)
        Me.PicSt5_Fbs4_2.Name = "PicSt5_Fbs4_2"
        Me.PicSt5_Fbs4_2.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_Fbs4_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_2.TabIndex = 599
        Me.PicSt5_Fbs4_2.TabStop = False
        Me.PicSt5_Fbs4_2.Visible = False
        '
        'PicSt5_Fbs4_3
        '
        Me.PicSt5_Fbs4_3.Location = New System.Drawing.Point(414, 271)
        Me.PicSt5_Fbs4_3.Name = "PicSt5_Fbs4_3"
        Me.PicSt5_Fbs4_3.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_Fbs4_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_3.TabIndex = 600
        Me.PicSt5_Fbs4_3.TabStop = False
        Me.PicSt5_Fbs4_3.Visible = False
        '
        'PicSt5_Fbs4_4
        '
        Me.PicSt5_Fbs4_4.Location = New System.Drawing.Point(437, 271)
        Me.PicSt5_Fbs4_4.Name = "PicSt5_Fbs4_4"
        Me.PicSt5_Fbs4_4.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_Fbs4_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_4.TabIndex = 601
        Me.PicSt5_Fbs4_4.TabStop = False
        Me.PicSt5_Fbs4_4.Visible = False
        '
        'PicSt5_Fbs4_5
        '
        Me.PicSt5_Fbs4_5.Location = New System.Drawing.Point(461, 271)
        Me.PicSt5_Fbs4_5.Name = "PicSt5_Fbs4_5"
        Me.PicSt5_Fbs4_5.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_Fbs4_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_5.TabIndex = 602
        Me.PicSt5_Fbs4_5.TabStop = False
        Me.PicSt5_Fbs4_5.Visible = False
        '
        'PicSt5_Fbs4_6
        '
        Me.PicSt5_Fbs4_6.Location = New System.Drawing.Point(484, 271)
        Me.PicSt5_Fbs4_6.Name = "PicSt5_Fbs4_6"
        Me.PicSt5_Fbs4_6.Size = New System.Drawing.Size(16, 15)
        Me.PicSt5_Fbs4_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_6.TabIndex = 603
        Me.PicSt5_Fbs4_6.TabStop = False
        Me.PicSt5_Fbs4_6.Visible = False
        '
        'PicSt5_Fbs4_7
        '
        Me.PicSt5_Fbs4_7.Location = New System.Drawing.Point(506, 271)
        Me.PicSt5_Fbs4_7.Name = "PicSt5_Fbs4_7"
        Me.PicSt5_Fbs4_7.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_Fbs4_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_7.TabIndex = 604
        Me.PicSt5_Fbs4_7.TabStop = False
        Me.PicSt5_Fbs4_7.Visible = False
        '
        'PicSt5_Fbs4_8
        '
        Me.PicSt5_Fbs4_8.Location = New System.Drawing.Point(529, 271)
        Me.PicSt5_Fbs4_8.Name = "PicSt5_Fbs4_8"
        Me.PicSt5_Fbs4_8.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_Fbs4_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_8.TabIndex = 605
        Me.PicSt5_Fbs4_8.TabStop = False
        Me.PicSt5_Fbs4_8.Visible = False
        '
        'PicSt5_Fbs4_9
        '
        Me.PicSt5_Fbs4_9.Location = New System.Drawing.Point(553, 271)
        Me.PicSt5_Fbs4_9.Name = "PicSt5_Fbs4_9"
        Me.PicSt5_Fbs4_9.Size = New System.Drawing.Size(19, 15)
        Me.PicSt5_Fbs4_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_9.TabIndex = 606
        Me.PicSt5_Fbs4_9.TabStop = False
        Me.PicSt5_Fbs4_9.Visible = False
        '
        'PicSt5_Fbs4_10
        '
        Me.PicSt5_Fbs4_10.Location = New System.Drawing.Point(578, 271)
        Me.PicSt5_Fbs4_10.Name = "PicSt5_Fbs4_10"
        Me.PicSt5_Fbs4_10.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_Fbs4_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_10.TabIndex = 607
        Me.PicSt5_Fbs4_10.TabStop = False
        Me.PicSt5_Fbs4_10.Visible = False
        '
        'PicSt5_Fbs4_11
        '
        Me.PicSt5_Fbs4_11.Location = New System.Drawing.Point(601, 271)
        Me.PicSt5_Fbs4_11.Name = "PicSt5_Fbs4_11"
        Me.PicSt5_Fbs4_11.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_Fbs4_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_11.TabIndex = 608
        Me.PicSt5_Fbs4_11.TabStop = False
        Me.PicSt5_Fbs4_11.Visible = False
        '
        'PicSt5_Fbs4_12
        '
        Me.PicSt5_Fbs4_12.Location = New System.Drawing.Point(625, 271)
        Me.PicSt5_Fbs4_12.Name = "PicSt5_Fbs4_12"
        Me.PicSt5_Fbs4_12.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_Fbs4_12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_12.TabIndex = 609
        Me.PicSt5_Fbs4_12.TabStop = False
        Me.PicSt5_Fbs4_12.Visible = False
        '
        'PicSt5_Fbs4_13
        '
        Me.PicSt5_Fbs4_13.Location = New System.Drawing.Point(648, 271)
        Me.PicSt5_Fbs4_13.Name = "PicSt5_Fbs4_13"
        Me.PicSt5_Fbs4_13.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_Fbs4_13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_13.TabIndex = 610
        Me.PicSt5_Fbs4_13.TabStop = False
        Me.PicSt5_Fbs4_13.Visible = False
        '
        'PicSt5_Fbs4_14
        '
        Me.PicSt5_Fbs4_14.Location = New System.Drawing.Point(671, 271)
        Me.PicSt5_Fbs4_14.Name = "PicSt5_Fbs4_14"
        Me.PicSt5_Fbs4_14.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_Fbs4_14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_14.TabIndex = 611
        Me.PicSt5_Fbs4_14.TabStop = False
        Me.PicSt5_Fbs4_14.Visible = False
        '
        'PicSt5_Fbs4_6_Bkf00
        '
        Me.PicSt5_Fbs4_6_Bkf00.Location = New System.Drawing.Point(694, 271)
        Me.PicSt5_Fbs4_6_Bkf00.Name = "PicSt5_Fbs4_6_Bkf00"
        Me.PicSt5_Fbs4_6_Bkf00.Size = New System.Drawing.Size(16, 15)
        Me.PicSt5_Fbs4_6_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_6_Bkf00.TabIndex = 612
        Me.PicSt5_Fbs4_6_Bkf00.TabStop = False
        Me.PicSt5_Fbs4_6_Bkf00.Visible = False
        '
        'PicSt5_Fbs4_7_Bkf00
        '
        Me.PicSt5_Fbs4_7_Bkf00.Location = New System.Drawing.Point(716, 271)
        Me.PicSt5_Fbs4_7_Bkf00.Name = "PicSt5_Fbs4_7_Bkf00"
        Me.PicSt5_Fbs4_7_Bkf00.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_Fbs4_7_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_7_Bkf00.TabIndex = 613
        Me.PicSt5_Fbs4_7_Bkf00.TabStop = False
        Me.PicSt5_Fbs4_7_Bkf00.Visible = False
        '
        'PicSt5_Fbs4_14_Val00
        '
        Me.PicSt5_Fbs4_14_Val00.Location = New System.Drawing.Point(740, 271)
        Me.PicSt5_Fbs4_14_Val00.Name = "PicSt5_Fbs4_14_Val00"
        Me.PicSt5_Fbs4_14_Val00.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_Fbs4_14_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_14_Val00.TabIndex = 614
        Me.PicSt5_Fbs4_14_Val00.TabStop = False
        Me.PicSt5_Fbs4_14_Val00.Visible = False
        '
        'PicSt5_Fbs4_14_Val01
        '
        Me.PicSt5_Fbs4_14_Val01.Location = New System.Drawing.Point(764, 271)
        Me.PicSt5_Fbs4_14_Val01.Name = "PicSt5_Fbs4_14_Val01"
        Me.PicSt5_Fbs4_14_Val01.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_Fbs4_14_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_14_Val01.TabIndex = 615
        Me.PicSt5_Fbs4_14_Val01.TabStop = False
        Me.PicSt5_Fbs4_14_Val01.Visible = False
        '
        'PicSt5_Fbs4_7_Val00
        '
        Me.PicSt5_Fbs4_7_Val00.Location = New System.Drawing.Point(788, 271)
        Me.PicSt5_Fbs4_7_Val00.Name = "PicSt5_Fbs4_7_Val00"
        Me.PicSt5_Fbs4_7_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_Fbs4_7_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_7_Val00.TabIndex = 616
        Me.PicSt5_Fbs4_7_Val00.TabStop = False
        Me.PicSt5_Fbs4_7_Val00.Visible = False
        '
        'PicSt5_Fbs4_5_Val00
        '
        Me.PicSt5_Fbs4_5_Val00.Location = New System.Drawing.Point(811, 271)
        Me.PicSt5_Fbs4_5_Val00.Name = "PicSt5_Fbs4_5_Val00"
        Me.PicSt5_Fbs4_5_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_Fbs4_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_5_Val00.TabIndex = 617
        Me.PicSt5_Fbs4_5_Val00.TabStop = False
        Me.PicSt5_Fbs4_5_Val00.Visible = False
        '
        'PicSt5_Fbs4_4_Val00
        '
        Me.PicSt5_Fbs4_4_Val00.Location = New System.Drawing.Point(834, 271)
        Me.PicSt5_Fbs4_4_Val00.Name = "PicSt5_Fbs4_4_Val00"
        Me.PicSt5_Fbs4_4_Val00.Size = New System.Drawing.Size(16, 15)
        Me.PicSt5_Fbs4_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_4_Val00.TabIndex = 618
        Me.PicSt5_Fbs4_4_Val00.TabStop = False
        Me.PicSt5_Fbs4_4_Val00.Visible = False
        '
        'PicSt5_Fbs4_10_Val00
        '
        Me.PicSt5_Fbs4_10_Val00.Location = New System.Drawing.Point(856, 271)
        Me.PicSt5_Fbs4_10_Val00.Name = "PicSt5_Fbs4_10_Val00"
        Me.PicSt5_Fbs4_10_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_Fbs4_10_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_10_Val00.TabIndex = 619
        Me.PicSt5_Fbs4_10_Val00.TabStop = False
        Me.PicSt5_Fbs4_10_Val00.Visible = False
        '
        'PicSt5_Fbs4_8_Val00
        '
        Me.PicSt5_Fbs4_8_Val00.Location = New System.Drawing.Point(879, 271)
        Me.PicSt5_Fbs4_8_Val00.Name = "PicSt5_Fbs4_8_Val00"
        Me.PicSt5_Fbs4_8_Val00.Size = New System.Drawing.Size(16, 15)
        Me.PicSt5_Fbs4_8_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_Fbs4_8_Val00.TabIndex = 620
        Me.PicSt5_Fbs4_8_Val00.TabStop = False
        Me.PicSt5_Fbs4_8_Val00.Visible = False
        '
        'PicBack4_0_0
        '
        Me.PicBack4_0_0.Location = New System.Drawing.Point(901, 271)
        Me.PicBack4_0_0.Name = "PicBack4_0_0"
        Me.PicBack4_0_0.Size = New System.Drawing.Size(16, 15)
        Me.PicBack4_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack4_0_0.TabIndex = 621
        Me.PicBack4_0_0.TabStop = False
        Me.PicBack4_0_0.Visible = False
        '
        'PicStart_Text_0_0
        '
        Me.PicStart_Text_0_0.Location = New System.Drawing.Point(923, 271)
        Me.PicStart_Text_0_0.Name = "PicStart_Text_0_0"
        Me.PicStart_Text_0_0.Size = New System.Drawing.Size(18, 15)
        Me.PicStart_Text_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStart_Text_0_0.TabIndex = 622
        Me.PicStart_Text_0_0.TabStop = False
        Me.PicStart_Text_0_0.Visible = False
        '
        'PicStart_Text_0_1
        '
        Me.PicStart_Text_0_1.Location = New System.Drawing.Point(947, 271)
        Me.PicStart_Text_0_1.Name = "PicStart_Text_0_1"
        Me.PicStart_Text_0_1.Size = New System.Drawing.Size(17, 15)
        Me.PicStart_Text_0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStart_Text_0_1.TabIndex = 623
        Me.PicStart_Text_0_1.TabStop = False
        Me.PicStart_Text_0_1.Visible = False
        '
        'PicPlay_Text_0_0
        '
        Me.PicPlay_Text_0_0.Location = New System.Drawing.Point(970, 271)
        Me.PicPlay_Text_0_0.Name = "PicPlay_Text_0_0"
        Me.PicPlay_Text_0_0.Size = New System.Drawing.Size(16, 15)
        Me.PicPlay_Text_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPlay_Text_0_0.TabIndex = 624
        Me.PicPlay_Text_0_0.TabStop = False
        Me.PicPlay_Text_0_0.Visible = False
        '
        'PicPlay_Text_0_1
        '
        Me.PicPlay_Text_0_1.Location = New System.Drawing.Point(992, 271)
        Me.PicPlay_Text_0_1.Name = "PicPlay_Text_0_1"
        Me.PicPlay_Text_0_1.Size = New System.Drawing.Size(18, 15)
        Me.PicPlay_Text_0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPlay_Text_0_1.TabIndex = 625
        Me.PicPlay_Text_0_1.TabStop = False
        Me.PicPlay_Text_0_1.Visible = False
        '
        'PicBack_Wide_0_0_0
        '
        Me.PicBack_Wide_0_0_0.Location = New System.Drawing.Point(1016, 271)
        Me.PicBack_Wide_0_0_0.Name = "PicBack_Wide_0_0_0"
        Me.PicBack_Wide_0_0_0.Size = New System.Drawing.Size(16, 15)
        Me.PicBack_Wide_0_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack_Wide_0_0_0.TabIndex = 626
        Me.PicBack_Wide_0_0_0.TabStop = False
        Me.PicBack_Wide_0_0_0.Visible = False
        '
        'PicBack_Wide_1_0_0
        '
        Me.PicBack_Wide_1_0_0.Location = New System.Drawing.Point(1038, 271)
        Me.PicBack_Wide_1_0_0.Name = "PicBack_Wide_1_0_0"
        Me.PicBack_Wide_1_0_0.Size = New System.Drawing.Size(18, 15)
        Me.PicBack_Wide_1_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack_Wide_1_0_0.TabIndex = 627
        Me.PicBack_Wide_1_0_0.TabStop = False
        Me.PicBack_Wide_1_0_0.Visible = False
        '
        'PicBack_Wide_2_0_0
        '
        Me.PicBack_Wide_2_0_0.Location = New System.Drawing.Point(1062, 271)
        Me.PicBack_Wide_2_0_0.Name = "PicBack_Wide_2_0_0"
        Me.PicBack_Wide_2_0_0.Size = New System.Drawing.Size(17, 15)
        Me.PicBack_Wide_2_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicBack_Wide_2_0_0.TabIndex = 628
        Me.PicBack_Wide_2_0_0.TabStop = False
        Me.PicBack_Wide_2_0_0.Visible = False
        '
        'PicBack_Wide_3_0_0
        '
        Me.PicBack_Wide_3_0_0.Location = New System.Drawing.Point(1085, 271)
        Me.PicBack_Wide_3_0_0.Name = "PicBack_Wide_3_0_0"
        Me.PicBack_Wide_3_0_0.Size = New System.Drawing.Size(18, 15)
        Me.PicBack_Wide_3_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack_Wide_3_0_0.TabIndex = 629
        Me.PicBack_Wide_3_0_0.TabStop = False
        Me.PicBack_Wide_3_0_0.Visible = False
        '
        'PicBack_Wide_4_0_0
        '
        Me.PicBack_Wide_4_0_0.Location = New System.Drawing.Point(1109, 271)
        Me.PicBack_Wide_4_0_0.Name = "PicBack_Wide_4_0_0"
        Me.PicBack_Wide_4_0_0.Size = New System.Drawing.Size(18, 15)
        Me.PicBack_Wide_4_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack_Wide_4_0_0.TabIndex = 630
        Me.PicBack_Wide_4_0_0.TabStop = False
        Me.PicBack_Wide_4_0_0.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1262, 673)
        Me.Controls.Add(Me.PicBack_Wide_4_0_0)
        Me.Controls.Add(Me.PicBack_Wide_3_0_0)
        Me.Controls.Add(Me.PicBack_Wide_2_0_0)
        Me.Controls.Add(Me.PicBack_Wide_1_0_0)
        Me.Controls.Add(Me.PicBack_Wide_0_0_0)
        Me.Controls.Add(Me.PicPlay_Text_0_1)
        Me.Controls.Add(Me.PicPlay_Text_0_0)
        Me.Controls.Add(Me.PicStart_Text_0_1)
        Me.Controls.Add(Me.PicStart_Text_0_0)
        Me.Controls.Add(Me.PicBack4_0_0)
        Me.Controls.Add(Me.PicSt5_Fbs4_8_Val00)
        Me.Controls.Add(Me.PicSt5_Fbs4_10_Val00)
        Me.Controls.Add(Me.PicSt5_Fbs4_4_Val00)
        Me.Controls.Add(Me.PicSt5_Fbs4_5_Val00)
        Me.Controls.Add(Me.PicSt5_Fbs4_7_Val00)
        Me.Controls.Add(Me.PicSt5_Fbs4_14_Val01)
        Me.Controls.Add(Me.PicSt5_Fbs4_14_Val00)
        Me.Controls.Add(Me.PicSt5_Fbs4_7_Bkf00)
        Me.Controls.Add(Me.PicSt5_Fbs4_6_Bkf00)
        Me.Controls.Add(Me.PicSt5_Fbs4_14)
        Me.Controls.Add(Me.PicSt5_Fbs4_13)
        Me.Controls.Add(Me.PicSt5_Fbs4_12)
        Me.Controls.Add(Me.PicSt5_Fbs4_11)
        Me.Controls.Add(Me.PicSt5_Fbs4_10)
        Me.Controls.Add(Me.PicSt5_Fbs4_9)
        Me.Controls.Add(Me.PicSt5_Fbs4_8)
        Me.Controls.Add(Me.PicSt5_Fbs4_7)
        Me.Controls.Add(Me.PicSt5_Fbs4_6)
        Me.Controls.Add(Me.PicSt5_Fbs4_5)
        Me.Controls.Add(Me.PicSt5_Fbs4_4)
        Me.Controls.Add(Me.PicSt5_Fbs4_3)
        Me.Controls.Add(Me.PicSt5_Fbs4_2)
        Me.Controls.Add(Me.PicSt5_Fbs4_1)
        Me.Controls.Add(Me.PicSt5_Sfs3_7_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs3_3_Val01)
        Me.Controls.Add(Me.PicSt5_Sfs3_0_Val01)
        Me.Controls.Add(Me.PicSt5_Sfs3_9_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs3_1_Val01)
        Me.Controls.Add(Me.PicSt5_Sfs3_10_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs3_6_Val01)
        Me.Controls.Add(Me.PicSt5_Sfs3_6_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs3_3_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs3_2_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs3_1_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs3_0_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs3_3_Bkf00)
        Me.Controls.Add(Me.PicSt5_Sfs3_1_Bkf00)
        Me.Controls.Add(Me.PicSt5_Sfs3_0_Bkf00)
        Me.Controls.Add(Me.PicSt5_Sfs3_10)
        Me.Controls.Add(Me.PicSt5_Sfs3_9)
        Me.Controls.Add(Me.PicSt5_Sfs3_8)
        Me.Controls.Add(Me.PicSt5_Sfs3_7)
        Me.Controls.Add(Me.PicSt5_Sfs3_6)
        Me.Controls.Add(Me.PicSt5_Sfs3_5)
        Me.Controls.Add(Me.PicSt5_Sfs3_4)
        Me.Controls.Add(Me.PicSt5_Sfs3_3)
        Me.Controls.Add(Me.PicSt5_Sfs3_2)
        Me.Controls.Add(Me.PicSt5_Sfs3_1)
        Me.Controls.Add(Me.PicSt5_Sfs2_6_Val04)
        Me.Controls.Add(Me.PicSt5_Sfs2_6_Val03)
        Me.Controls.Add(Me.PicSt5_Sfs2_11_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs2_6_Val02)
        Me.Controls.Add(Me.PicSt5_Sfs2_4_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs2_3_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs2_8_Val01)
        Me.Controls.Add(Me.PicSt5_Sfs2_8_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs2_6_Val01)
        Me.Controls.Add(Me.PicSt5_Sfs2_6_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs2_1_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs2_0_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs2_1_Bkf00)
        Me.Controls.Add(Me.PicSt5_Sfs2_11)
        Me.Controls.Add(Me.PicSt5_Sfs2_10)
        Me.Controls.Add(Me.PicSt5_Sfs2_9)
        Me.Controls.Add(Me.PicSt5_Sfs2_8)
        Me.Controls.Add(Me.PicSt5_Sfs2_7)
        Me.Controls.Add(Me.PicSt5_Sfs2_6)
        Me.Controls.Add(Me.PicSt5_Sfs2_5)
        Me.Controls.Add(Me.PicSt5_Sfs2_4)
        Me.Controls.Add(Me.PicSt5_Sfs2_3)
        Me.Controls.Add(Me.PicSt5_Sfs2_2)
        Me.Controls.Add(Me.PicSt5_Sfs2_1)
        Me.Controls.Add(Me.PicSt5_Sfs2_0)
        Me.Controls.Add(Me.PicSt5_Sfs1_6_Val03)
        Me.Controls.Add(Me.PicSt5_Sfs1_7_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs1_10_Val01)
        Me.Controls.Add(Me.PicSt5_Sfs1_14_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs1_13_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs1_12_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs1_6_Val02)
        Me.Controls.Add(Me.PicSt5_Sfs1_10_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs1_2_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs1_6_Val01)
        Me.Controls.Add(Me.PicSt5_Sfs1_6_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs1_3_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs1_1_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs1_10_Bkf00)
        Me.Controls.Add(Me.PicSt5_Sfs1_6_Bkf00)
        Me.Controls.Add(Me.PicSt5_Sfs1_14)
        Me.Controls.Add(Me.PicSt5_Sfs1_13)
        Me.Controls.Add(Me.PicSt5_Sfs1_12)
        Me.Controls.Add(Me.PicSt5_Sfs1_11)
        Me.Controls.Add(Me.PicSt5_Sfs1_10)
        Me.Controls.Add(Me.PicSt5_Sfs1_9)
        Me.Controls.Add(Me.PicSt5_Sfs1_8)
        Me.Controls.Add(Me.PicSt5_Sfs1_7)
        Me.Controls.Add(Me.PicSt5_Sfs1_6)
        Me.Controls.Add(Me.PicSt5_Sfs1_5)
        Me.Controls.Add(Me.PicSt5_Sfs1_4)
        Me.Controls.Add(Me.PicSt5_Sfs1_3)
        Me.Controls.Add(Me.PicSt5_Sfs1_2)
        Me.Controls.Add(Me.PicSt5_Sfs1_1)
        Me.Controls.Add(Me.PicSt5_Sfs0_7_Val03)
        Me.Controls.Add(Me.PicSt5_Sfs0_6_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs0_3_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs0_1_Val02)
        Me.Controls.Add(Me.PicSt5_Sfs0_7_Val02)
        Me.Controls.Add(Me.PicSt5_Sfs0_9_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs0_7_Val01)
        Me.Controls.Add(Me.PicSt5_Sfs0_7_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs0_1_Val01)
        Me.Controls.Add(Me.PicSt5_Sfs0_5_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs0_1_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs0_0_Val00)
        Me.Controls.Add(Me.PicSt5_Sfs0_1_Bkf00)
        Me.Controls.Add(Me.PicSt5_Sfs0_6_Bkf00)
        Me.Controls.Add(Me.PicSt5_Sfs0_9)
        Me.Controls.Add(Me.PicSt5_Sfs0_8)
        Me.Controls.Add(Me.PicSt5_Sfs0_7)
        Me.Controls.Add(Me.PicSt5_Sfs0_6)
        Me.Controls.Add(Me.PicSt5_Sfs0_5)
        Me.Controls.Add(Me.PicSt5_Sfs0_4)
        Me.Controls.Add(Me.PicSt5_Sfs0_3)
        Me.Controls.Add(Me.PicSt5_Sfs0_2)
        Me.Controls.Add(Me.PicSt5_Sfs0_1)
        Me.Controls.Add(Me.PicSt5_HouTuno0_1_Val00)
        Me.Controls.Add(Me.PicSt5_HouTuno0_0_Bkf00)
        Me.Controls.Add(Me.PicSt5_HouTuno0_1)
        Me.Controls.Add(Me.PicSt5_HouTuno0_0)
        Me.Controls.Add(Me.PicSt4_HouTuno1_1_Val00)
        Me.Controls.Add(Me.PicSt4_HouTuno1_0_Val00)
        Me.Controls.Add(Me.PicSt4_HouTuno1_0_Bkf01)
        Me.Controls.Add(Me.PicSt4_HouTuno1_0_Bkf00)
        Me.Controls.Add(Me.PicSt4_HouTuno1_4)
        Me.Controls.Add(Me.PicSt4_HouTuno1_3)
        Me.Controls.Add(Me.PicSt4_HouTuno1_2)
        Me.Controls.Add(Me.PicSt4_HouTuno1_1)
        Me.Controls.Add(Me.PicSt4_HouTuno1_0)
        Me.Controls.Add(Me.PicSt4_Sfs3_4_Val02)
        Me.Controls.Add(Me.PicSt4_Sfs3_7_Val03)
        Me.Controls.Add(Me.PicSt4_Sfs3_7_Val02)
        Me.Controls.Add(Me.PicSt4_Sfs3_4_Val01)
        Me.Controls.Add(Me.PicSt4_Sfs3_7_Val01)
        Me.Controls.Add(Me.PicSt4_Sfs3_10_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs3_4_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs3_7_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs3_8_Val01)
        Me.Controls.Add(Me.PicSt4_Sfs3_8_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs3_3_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs3_2_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs3_1_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs3_0_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs3_4_Bkf00)
        Me.Controls.Add(Me.PicSt4_Sfs3_7_Bkf00)
        Me.Controls.Add(Me.PicSt4_Sfs3_0_Bkf00)
        Me.Controls.Add(Me.PicSt4_Sfs3_10)
        Me.Controls.Add(Me.PicSt4_Sfs3_9)
        Me.Controls.Add(Me.PicSt4_Sfs3_8)
        Me.Controls.Add(Me.PicSt4_Sfs3_7)
        Me.Controls.Add(Me.PicSt4_Sfs3_6)
        Me.Controls.Add(Me.PicSt4_Sfs3_5)
        Me.Controls.Add(Me.PicSt4_Sfs3_4)
        Me.Controls.Add(Me.PicSt4_Sfs3_3)
        Me.Controls.Add(Me.PicSt4_Sfs3_2)
        Me.Controls.Add(Me.PicSt4_Sfs3_1)
        Me.Controls.Add(Me.PicSt4_Sfs2_3_Val03)
        Me.Controls.Add(Me.PicSt4_Sfs2_3_Val02)
        Me.Controls.Add(Me.PicSt4_Sfs2_4_Val01)
        Me.Controls.Add(Me.PicSt4_Sfs2_6_Val01)
        Me.Controls.Add(Me.PicSt4_Sfs2_6_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs2_9_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs2_3_Val01)
        Me.Controls.Add(Me.PicSt4_Sfs2_4_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs2_3_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs2_2_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs2_1_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs2_0_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs2_3_Bkf01)
        Me.Controls.Add(Me.PicSt4_Sfs2_3_Bkf00)
        Me.Controls.Add(Me.PicSt4_Sfs2_0_Bkf00)
        Me.Controls.Add(Me.PicSt4_Sfs2_9)
        Me.Controls.Add(Me.PicSt4_Sfs2_8)
        Me.Controls.Add(Me.PicSt4_Sfs2_7)
        Me.Controls.Add(Me.PicSt4_Sfs2_6)
        Me.Controls.Add(Me.PicSt4_Sfs2_5)
        Me.Controls.Add(Me.PicSt4_Sfs2_4)
        Me.Controls.Add(Me.PicSt4_Sfs2_3)
        Me.Controls.Add(Me.PicSt4_Sfs2_2)
        Me.Controls.Add(Me.PicSt4_Sfs2_1)
        Me.Controls.Add(Me.PicSt4_Sfs1_4_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs1_2_Val01)
        Me.Controls.Add(Me.PicSt4_Sfs1_3_Val01)
        Me.Controls.Add(Me.PicSt4_Sfs1_5_Val01)
        Me.Controls.Add(Me.PicSt4_Sfs1_5_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs1_8_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs1_3_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs1_2_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs1_1_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs1_0_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs1_2_Bkf00)
        Me.Controls.Add(Me.PicSt4_Sfs1_3_Bkf00)
        Me.Controls.Add(Me.PicSt4_Sfs1_0_Bkf00)
        Me.Controls.Add(Me.PicSt4_Sfs1_8)
        Me.Controls.Add(Me.PicSt4_Sfs1_7)
        Me.Controls.Add(Me.PicSt4_Sfs1_6)
        Me.Controls.Add(Me.PicSt4_Sfs1_5)
        Me.Controls.Add(Me.PicSt4_Sfs1_4)
        Me.Controls.Add(Me.PicSt4_Sfs1_3)
        Me.Controls.Add(Me.PicSt4_Sfs1_2)
        Me.Controls.Add(Me.PicSt4_Sfs1_1)
        Me.Controls.Add(Me.PicSt4_Sfs0_4_Val01)
        Me.Controls.Add(Me.PicSt4_Sfs0_2_Val02)
        Me.Controls.Add(Me.PicSt4_Sfs0_2_Val01)
        Me.Controls.Add(Me.PicSt4_Sfs0_4_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs0_7_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs0_3_Val02)
        Me.Controls.Add(Me.PicSt4_Sfs0_3_Val01)
        Me.Controls.Add(Me.PicSt4_Sfs0_3_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs0_2_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs0_1_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs0_0_Val01)
        Me.Controls.Add(Me.PicSt4_Sfs0_0_Val00)
        Me.Controls.Add(Me.PicSt4_Sfs0_2_Bkf00)
        Me.Controls.Add(Me.PicSt4_Sfs0_0_Bkf01)
        Me.Controls.Add(Me.PicSt4_Sfs0_0_Bkf00)
        Me.Controls.Add(Me.PicSt4_Sfs0_7)
        Me.Controls.Add(Me.PicSt4_Sfs0_6)
        Me.Controls.Add(Me.PicSt4_Sfs0_5)
        Me.Controls.Add(Me.PicSt4_Sfs0_4)
        Me.Controls.Add(Me.PicSt4_Sfs0_3)
        Me.Controls.Add(Me.PicSt4_Sfs0_2)
        Me.Controls.Add(Me.PicSt4_Sfs0_1)
        Me.Controls.Add(Me.PicSt4_HouTuno0_0_Val03)
        Me.Controls.Add(Me.PicSt4_HouTuno0_0_Val02)
        Me.Controls.Add(Me.PicSt4_HouTuno0_0_Val01)
        Me.Controls.Add(Me.PicSt4_HouTuno0_0_Val00)
        Me.Controls.Add(Me.PicSt4_HouTuno0_1_Val00)
        Me.Controls.Add(Me.PicSt4_HouTuno0_0_Bkf00)
        Me.Controls.Add(Me.PicSt4_HouTuno0_1)
        Me.Controls.Add(Me.PicSt4_HouTuno0_0)
        Me.Controls.Add(Me.PicGameSelect01)
        Me.Controls.Add(Me.PicGameSelect00)
        Me.Controls.Add(Me.PicSt4_Fbs3_11_Val01)
        Me.Controls.Add(Me.PicSt4_Fbs3_4_Val00)
        Me.Controls.Add(Me.PicSt4_Fbs3_11_Val00)
        Me.Controls.Add(Me.PicSt4_Fbs3_10_Val00)
        Me.Controls.Add(Me.PicSt4_Fbs3_9_Val00)
        Me.Controls.Add(Me.PicSt4_Fbs3_11_Bkf00)
        Me.Controls.Add(Me.PicSt4_Fbs3_6_Bkf00)
        Me.Controls.Add(Me.PicSt4_Fbs3_11)
        Me.Controls.Add(Me.PicSt4_Fbs3_10)
        Me.Controls.Add(Me.PicSt4_Fbs3_9)
        Me.Controls.Add(Me.PicSt4_Fbs3_8)
        Me.Controls.Add(Me.PicSt4_Fbs3_7)
        Me.Controls.Add(Me.PicSt4_Fbs3_6)
        Me.Controls.Add(Me.PicSt4_Fbs3_5)
        Me.Controls.Add(Me.PicSt4_Fbs3_4)
        Me.Controls.Add(Me.PicSt4_Fbs3_3)
        Me.Controls.Add(Me.PicSt4_Fbs3_2)
        Me.Controls.Add(Me.PicSt4_Fbs3_1)
        Me.Controls.Add(Me.PicSt4_Fbs3_0)
        Me.Controls.Add(Me.PicBack4_0_0_Obj00)
        Me.Controls.Add(Me.PicSt3_Fbs2_3_Val00)
        Me.Controls.Add(Me.PicSt3_Fbs2_22_Val00)
        Me.Controls.Add(Me.PicSt3_Fbs2_22)
        Me.Controls.Add(Me.PicSt3_Fbs2_21)
        Me.Controls.Add(Me.PicSt3_Fbs2_20)
        Me.Controls.Add(Me.PicSt3_Fbs2_19)
        Me.Controls.Add(Me.PicSt3_Fbs2_18)
        Me.Controls.Add(Me.PicSt3_Fbs2_17)
        Me.Controls.Add(Me.PicSt3_Fbs2_16)

    End Sub

End Class
