Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Me.PicSt3_Sfs1_11.Size = New System.Drawing.Size(21, 15)
        Me.PicSt3_Sfs1_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_11.TabIndex = 318
        Me.PicSt3_Sfs1_11.TabStop = False
        Me.PicSt3_Sfs1_11.Visible = False
        '
        'PicSt3_Sfs1_5_Bkf00
        '
        Me.PicSt3_Sfs1_5_Bkf00.Location = New System.Drawing.Point(27, 168)
        Me.PicSt3_Sfs1_5_Bkf00.Name = "PicSt3_Sfs1_5_Bkf00"
        Me.PicSt3_Sfs1_5_Bkf00.Size = New System.Drawing.Size(21, 15)
        Me.PicSt3_Sfs1_5_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_5_Bkf00.TabIndex = 319
        Me.PicSt3_Sfs1_5_Bkf00.TabStop = False
        Me.PicSt3_Sfs1_5_Bkf00.Visible = False
        '
        'PicSt3_Sfs1_1_Val00
        '
        Me.PicSt3_Sfs1_1_Val00.Location = New System.Drawing.Point(54, 168)
        Me.PicSt3_Sfs1_1_Val00.Name = "PicSt3_Sfs1_1_Val00"
        Me.PicSt3_Sfs1_1_Val00.Size = New System.Drawing.Size(21, 15)
        Me.PicSt3_Sfs1_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_1_Val00.TabIndex = 320
        Me.PicSt3_Sfs1_1_Val00.TabStop = False
        Me.PicSt3_Sfs1_1_Val00.Visible = False
        '
        'PicSt3_Sfs1_4_Val00
        '
        Me.PicSt3_Sfs1_4_Val00.Location = New System.Drawing.Point(81, 168)
        Me.PicSt3_Sfs1_4_Val00.Name = "PicSt3_Sfs1_4_Val00"
        Me.PicSt3_Sfs1_4_Val00.Size = New System.Drawing.Size(20, 15)
        Me.PicSt3_Sfs1_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_4_Val00.TabIndex = 321
        Me.PicSt3_Sfs1_4_Val00.TabStop = False
        Me.PicSt3_Sfs1_4_Val00.Visible = False
        '
        'PicSt3_Sfs1_11_Val00
        '
        Me.PicSt3_Sfs1_11_Val00.Location = New System.Drawing.Point(107, 168)
        Me.PicSt3_Sfs1_11_Val00.Name = "PicSt3_Sfs1_11_Val00"
        Me.PicSt3_Sfs1_11_Val00.Size = New System.Drawing.Size(20, 15)
        Me.PicSt3_Sfs1_11_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_11_Val00.TabIndex = 322
        Me.PicSt3_Sfs1_11_Val00.TabStop = False
        Me.PicSt3_Sfs1_11_Val00.Visible = False
        '
        'PicSt3_Sfs1_6_Val00
        '
        Me.PicSt3_Sfs1_6_Val00.Location = New System.Drawing.Point(133, 168)
        Me.PicSt3_Sfs1_6_Val00.Name = "PicSt3_Sfs1_6_Val00"
        Me.PicSt3_Sfs1_6_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Sfs1_6_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_6_Val00.TabIndex = 323
        Me.PicSt3_Sfs1_6_Val00.TabStop = False
        Me.PicSt3_Sfs1_6_Val00.Visible = False
        '
        'PicSt3_Sfs1_5_Val00
        '
        Me.PicSt3_Sfs1_5_Val00.Location = New System.Drawing.Point(156, 168)
        Me.PicSt3_Sfs1_5_Val00.Name = "PicSt3_Sfs1_5_Val00"
        Me.PicSt3_Sfs1_5_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Sfs1_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_5_Val00.TabIndex = 324
        Me.PicSt3_Sfs1_5_Val00.TabStop = False
        Me.PicSt3_Sfs1_5_Val00.Visible = False
        '
        'PicSt3_Sfs1_8_Val00
        '
        Me.PicSt3_Sfs1_8_Val00.Location = New System.Drawing.Point(179, 168)
        Me.PicSt3_Sfs1_8_Val00.Name = "PicSt3_Sfs1_8_Val00"
        Me.PicSt3_Sfs1_8_Val00.Size = New System.Drawing.Size(21, 15)
        Me.PicSt3_Sfs1_8_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_8_Val00.TabIndex = 325
        Me.PicSt3_Sfs1_8_Val00.TabStop = False
        Me.PicSt3_Sfs1_8_Val00.Visible = False
        '
        'PicSt3_Sfs1_6_Val01
        '
        Me.PicSt3_Sfs1_6_Val01.Location = New System.Drawing.Point(206, 168)
        Me.PicSt3_Sfs1_6_Val01.Name = "PicSt3_Sfs1_6_Val01"
        Me.PicSt3_Sfs1_6_Val01.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Sfs1_6_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_6_Val01.TabIndex = 326
        Me.PicSt3_Sfs1_6_Val01.TabStop = False
        Me.PicSt3_Sfs1_6_Val01.Visible = False
        '
        'PicSt3_Sfs2_1
        '
        Me.PicSt3_Sfs2_1.Location = New System.Drawing.Point(229, 168)
        Me.PicSt3_Sfs2_1.Name = "PicSt3_Sfs2_1"
        Me.PicSt3_Sfs2_1.Size = New System.Drawing.Size(18, 15)
        Me.PicSt3_Sfs2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_1.TabIndex = 327
        Me.PicSt3_Sfs2_1.TabStop = False
        Me.PicSt3_Sfs2_1.Visible = False
        '
        'PicSt3_Sfs2_2
        '
        Me.PicSt3_Sfs2_2.Location = New System.Drawing.Point(253, 168)
        Me.PicSt3_Sfs2_2.Name = "PicSt3_Sfs2_2"
        Me.PicSt3_Sfs2_2.Size = New System.Drawing.Size(16, 15)
        Me.PicSt3_Sfs2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_2.TabIndex = 328
        Me.PicSt3_Sfs2_2.TabStop = False
        Me.PicSt3_Sfs2_2.Visible = False
        '
        'PicSt3_Sfs2_3
        '
        Me.PicSt3_Sfs2_3.Location = New System.Drawing.Point(275, 168)
        Me.PicSt3_Sfs2_3.Name = "PicSt3_Sfs2_3"
        Me.PicSt3_Sfs2_3.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Sfs2_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_3.TabIndex = 329
        Me.PicSt3_Sfs2_3.TabStop = False
        Me.PicSt3_Sfs2_3.Visible = False
        '
        'PicSt3_Sfs2_4
        '
        Me.PicSt3_Sfs2_4.Location = New System.Drawing.Point(298, 168)
        Me.PicSt3_Sfs2_4.Name = "PicSt3_Sfs2_4"
        Me.PicSt3_Sfs2_4.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Sfs2_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_4.TabIndex = 330
        Me.PicSt3_Sfs2_4.TabStop = False
        Me.PicSt3_Sfs2_4.Visible = False
        '
        'PicSt3_Sfs2_5
        '
        Me.PicSt3_Sfs2_5.Location = New System.Drawing.Point(321, 168)
        Me.PicSt3_Sfs2_5.Name = "PicSt3_Sfs2_5"
        Me.PicSt3_Sfs2_5.Size = New System.Drawing.Size(18, 15)
        Me.PicSt3_Sfs2_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_5.TabIndex = 331
        Me.PicSt3_Sfs2_5.TabStop = False
        Me.PicSt3_Sfs2_5.Visible = False
        '
        'PicSt3_Sfs2_6
        '
        Me.PicSt3_Sfs2_6.Location = New System.Drawing.Point(345, 168)
        Me.PicSt3_Sfs2_6.Name = "PicSt3_Sfs2_6"
        Me.PicSt3_Sfs2_6.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Sfs2_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_6.TabIndex = 332
        Me.PicSt3_Sfs2_6.TabStop = False
        Me.PicSt3_Sfs2_6.Visible = False
        '
        'PicSt3_Sfs2_7
        '
        Me.PicSt3_Sfs2_7.Location = New System.Drawing.Point(368, 168)
        Me.PicSt3_Sfs2_7.Name = "PicSt3_Sfs2_7"
        Me.PicSt3_Sfs2_7.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Sfs2_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_7.TabIndex = 333
        Me.PicSt3_Sfs2_7.TabStop = False
        Me.PicSt3_Sfs2_7.Visible = False
        '
        'PicSt3_Sfs2_8
        '
        Me.PicSt3_Sfs2_8.Location = New System.Drawing.Point(391, 168)
        Me.PicSt3_Sfs2_8.Name = "PicSt3_Sfs2_8"
        Me.PicSt3_Sfs2_8.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Sfs2_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_8.TabIndex = 334
        Me.PicSt3_Sfs2_8.TabStop = False
        Me.PicSt3_Sfs2_8.Visible = False
        '
        'PicSt3_Sfs2_9
        '
        Me.PicSt3_Sfs2_9.Location = New System.Drawing.Point(414, 168)
        Me.PicSt3_Sfs2_9.Name = "PicSt3_Sfs2_9"
        Me.PicSt3_Sfs2_9.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Sfs2_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_9.TabIndex = 335
        Me.PicSt3_Sfs2_9.TabStop = False
        Me.PicSt3_Sfs2_9.Visible = False
        '
        'PicSt3_Sfs2_10
        '
        Me.PicSt3_Sfs2_10.Location = New System.Drawing.Point(437, 168)
        Me.PicSt3_Sfs2_10.Name = "PicSt3_Sfs2_10"
        Me.PicSt3_Sfs2_10.Size = New System.Drawing.Size(18, 15)
        Me.PicSt3_Sfs2_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_10.TabIndex = 336
        Me.PicSt3_Sfs2_10.TabStop = False
        Me.PicSt3_Sfs2_10.Visible = False
        '
        'PicSt3_Sfs2_11
        '
        Me.PicSt3_Sfs2_11.Location = New System.Drawing.Point(461, 168)
        Me.PicSt3_Sfs2_11.Name = "PicSt3_Sfs2_11"
        Me.PicSt3_Sfs2_11.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Sfs2_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_11.TabIndex = 337
        Me.PicSt3_Sfs2_11.TabStop = False
        Me.PicSt3_Sfs2_11.Visible = False
        '
        'PicSt3_Sfs2_12
        '
        Me.PicSt3_Sfs2_12.Location = New System.Drawing.Point(484, 168)
        Me.PicSt3_Sfs2_12.Name = "PicSt3_Sfs2_12"
        Me.PicSt3_Sfs2_12.Size = New System.Drawing.Size(16, 15)
        Me.PicSt3_Sfs2_12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_12.TabIndex = 338
        Me.PicSt3_Sfs2_12.TabStop = False
        Me.PicSt3_Sfs2_12.Visible = False
        '
        'PicSt3_Sfs2_13
        '
        Me.PicSt3_Sfs2_13.Location = New System.Drawing.Point(506, 168)
        Me.PicSt3_Sfs2_13.Name = "PicSt3_Sfs2_13"
        Me.PicSt3_Sfs2_13.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Sfs2_13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_13.TabIndex = 339
        Me.PicSt3_Sfs2_13.TabStop = False
        Me.PicSt3_Sfs2_13.Visible = False
        '
        'PicSt3_Sfs2_3_Bkf00
        '
        Me.PicSt3_Sfs2_3_Bkf00.Location = New System.Drawing.Point(529, 168)
        Me.PicSt3_Sfs2_3_Bkf00.Name = "PicSt3_Sfs2_3_Bkf00"
        Me.PicSt3_Sfs2_3_Bkf00.Size = New System.Drawing.Size(18, 15)
        Me.PicSt3_Sfs2_3_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_3_Bkf00.TabIndex = 340
        Me.PicSt3_Sfs2_3_Bkf00.TabStop = False
        Me.PicSt3_Sfs2_3_Bkf00.Visible = False
        '
        'PicSt3_Sfs2_1_Val00
        '
        Me.PicSt3_Sfs2_1_Val00.Location = New System.Drawing.Point(553, 168)
        Me.PicSt3_Sfs2_1_Val00.Name = "PicSt3_Sfs2_1_Val00"
        Me.PicSt3_Sfs2_1_Val00.Size = New System.Drawing.Size(19, 15)
        Me.PicSt3_Sfs2_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_1_Val00.TabIndex = 341
        Me.PicSt3_Sfs2_1_Val00.TabStop = False
        Me.PicSt3_Sfs2_1_Val00.Visible = False
        '
        'PicSt3_Sfs2_3_Val00
        '
        Me.PicSt3_Sfs2_3_Val00.Location = New System.Drawing.Point(578, 168)
        Me.PicSt3_Sfs2_3_Val00.Name = "PicSt3_Sfs2_3_Val00"
        Me.PicSt3_Sfs2_3_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Sfs2_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_3_Val00.TabIndex = 342
        Me.PicSt3_Sfs2_3_Val00.TabStop = False
        Me.PicSt3_Sfs2_3_Val00.Visible = False
        '
        'PicSt3_Sfs2_11_Val00
        '
        Me.PicSt3_Sfs2_11_Val00.Location = New System.Drawing.Point(601, 168)
        Me.PicSt3_Sfs2_11_Val00.Name = "PicSt3_Sfs2_11_Val00"
        Me.PicSt3_Sfs2_11_Val00.Size = New System.Drawing.Size(18, 15)
        Me.PicSt3_Sfs2_11_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_11_Val00.TabIndex = 343
        Me.PicSt3_Sfs2_11_Val00.TabStop = False
        Me.PicSt3_Sfs2_11_Val00.Visible = False
        '
        'PicSt3_Sfs2_7_Val00
        '
        Me.PicSt3_Sfs2_7_Val00.Location = New System.Drawing.Point(625, 168)
        Me.PicSt3_Sfs2_7_Val00.Name = "PicSt3_Sfs2_7_Val00"
        Me.PicSt3_Sfs2_7_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Sfs2_7_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_7_Val00.TabIndex = 344
        Me.PicSt3_Sfs2_7_Val00.TabStop = False
        Me.PicSt3_Sfs2_7_Val00.Visible = False
        '
        'PicSt3_Sfs2_2_Val00
        '
        Me.PicSt3_Sfs2_2_Val00.Location = New System.Drawing.Point(648, 168)
        Me.PicSt3_Sfs2_2_Val00.Name = "PicSt3_Sfs2_2_Val00"
        Me.PicSt3_Sfs2_2_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Sfs2_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_2_Val00.TabIndex = 345
        Me.PicSt3_Sfs2_2_Val00.TabStop = False
        Me.PicSt3_Sfs2_2_Val00.Visible = False
        '
        'PicSt3_Sfs2_13_Val00
        '
        Me.PicSt3_Sfs2_13_Val00.Location = New System.Drawing.Point(671, 168)
        Me.PicSt3_Sfs2_13_Val00.Name = "PicSt3_Sfs2_13_Val00"
        Me.PicSt3_Sfs2_13_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Sfs2_13_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_13_Val00.TabIndex = 346
        Me.PicSt3_Sfs2_13_Val00.TabStop = False
        Me.PicSt3_Sfs2_13_Val00.Visible = False
        '
        'PicSt3_Sfs2_13_Val01
        '
        Me.PicSt3_Sfs2_13_Val01.Location = New System.Drawing.Point(694, 168)
        Me.PicSt3_Sfs2_13_Val01.Name = "PicSt3_Sfs2_13_Val01"
        Me.PicSt3_Sfs2_13_Val01.Size = New System.Drawing.Size(16, 15)
        Me.PicSt3_Sfs2_13_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_13_Val01.TabIndex = 347
        Me.PicSt3_Sfs2_13_Val01.TabStop = False
        Me.PicSt3_Sfs2_13_Val01.Visible = False
        '
        'PicSt3_Fbs2_14
        '
        Me.PicSt3_Fbs2_14.Location = New System.Drawing.Point(716, 168)
        Me.PicSt3_Fbs2_14.Name = "PicSt3_Fbs2_14"
        Me.PicSt3_Fbs2_14.Size = New System.Drawing.Size(18, 15)
        Me.PicSt3_Fbs2_14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs2_14.TabIndex = 348
        Me.PicSt3_Fbs2_14.TabStop = False
        Me.PicSt3_Fbs2_14.Visible = False
        '
        'PicSt3_Fbs2_15
        '
        Me.PicSt3_Fbs2_15.Location = New System.Drawing.Point(740, 168)
        Me.PicSt3_Fbs2_15.Name = "PicSt3_Fbs2_15"
        Me.PicSt3_Fbs2_15.Size = New System.Drawing.Size(18, 15)
        Me.PicSt3_Fbs2_15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs2_15.TabIndex = 349
        Me.PicSt3_Fbs2_15.TabStop = False
        Me.PicSt3_Fbs2_15.Visible = False
        '
        'PicSt3_Fbs2_16
        '
        Me.PicSt3_Fbs2_16.Location = New System.Drawing.Point(764, 168)
        Me.PicSt3_Fbs2_16.Name = "PicSt3_Fbs2_16"
        Me.PicSt3_Fbs2_16.Size = New System.Drawing.Size(18, 15)
        Me.PicSt3_Fbs2_16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs2_16.TabIndex = 350
        Me.PicSt3_Fbs2_16.TabStop = False
        Me.PicSt3_Fbs2_16.Visible = False
        '
        'PicSt3_Fbs2_17
        '
        Me.PicSt3_Fbs2_17.Location = New System.Drawing.Point(788, 168)
        Me.PicSt3_Fbs2_17.Name = "PicSt3_Fbs2_17"
        Me.PicSt3_Fbs2_17.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Fbs2_17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs2_17.TabIndex = 351
        Me.PicSt3_Fbs2_17.TabStop = False
        Me.PicSt3_Fbs2_17.Visible = False
        '
        'PicSt3_Fbs2_18
        '
        Me.PicSt3_Fbs2_18.Location = New System.Drawing.Point(811, 168)
        Me.PicSt3_Fbs2_18.Name = "PicSt3_Fbs2_18"
        Me.PicSt3_Fbs2_18.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Fbs2_18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs2_18.TabIndex = 352
        Me.PicSt3_Fbs2_18.TabStop = False
        Me.PicSt3_Fbs2_18.Visible = False
        '
        'PicSt3_Fbs2_19
        '
        Me.PicSt3_Fbs2_19.Location = New System.Drawing.Point(834, 168)
        Me.PicSt3_Fbs2_19.Name = "PicSt3_Fbs2_19"
        Me.PicSt3_Fbs2_19.Size = New System.Drawing.Size(16, 15)
        Me.PicSt3_Fbs2_19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs2_19.TabIndex = 353
        Me.PicSt3_Fbs2_19.TabStop = False
        Me.PicSt3_Fbs2_19.Visible = False
        '
        'PicSt3_Fbs2_20
        '
        Me.PicSt3_Fbs2_20.Location = New System.Drawing.Point(856, 168)
        Me.PicSt3_Fbs2_20.Name = "PicSt3_Fbs2_20"
        Me.PicSt3_Fbs2_20.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Fbs2_20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs2_20.TabIndex = 354
        Me.PicSt3_Fbs2_20.TabStop = False
        Me.PicSt3_Fbs2_20.Visible = False
        '
        'PicSt3_Fbs2_21
        '
        Me.PicSt3_Fbs2_21.Location = New System.Drawing.Point(879, 168)
        Me.PicSt3_Fbs2_21.Name = "PicSt3_Fbs2_21"
        Me.PicSt3_Fbs2_21.Size = New System.Drawing.Size(16, 15)
        Me.PicSt3_Fbs2_21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs2_21.TabIndex = 355
        Me.PicSt3_Fbs2_21.TabStop = False
        Me.PicSt3_Fbs2_21.Visible = False
        '
        'PicSt3_Fbs2_22
        '
        Me.PicSt3_Fbs2_22.Location = New System.Drawing.Point(901, 168)
        Me.PicSt3_Fbs2_22.Name = "PicSt3_Fbs2_22"
        Me.PicSt3_Fbs2_22.Size = New System.Drawing.Size(16, 15)
        Me.PicSt3_Fbs2_22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs2_22.TabIndex = 356
        Me.PicSt3_Fbs2_22.TabStop = False
        Me.PicSt3_Fbs2_22.Visible = False
        '
        'PicSt3_Fbs2_22_Val00
        '
        Me.PicSt3_Fbs2_22_Val00.Location = New System.Drawing.Point(923, 168)
        Me.PicSt3_Fbs2_22_Val00.Name = "PicSt3_Fbs2_22_Val00"
        Me.PicSt3_Fbs2_22_Val00.Size = New System.Drawing.Size(18, 15)
        Me.PicSt3_Fbs2_22_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs2_22_Val00.TabIndex = 357
        Me.PicSt3_Fbs2_22_Val00.TabStop = False
        Me.PicSt3_Fbs2_22_Val00.Visible = False
        '
        'PicSt3_Fbs2_3_Val00
        '
        Me.PicSt3_Fbs2_3_Val00.Location = New System.Drawing.Point(947, 168)
        Me.PicSt3_Fbs2_3_Val00.Name = "PicSt3_Fbs2_3_Val00"
        Me.PicSt3_Fbs2_3_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Fbs2_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs2_3_Val00.TabIndex = 358
        Me.PicSt3_Fbs2_3_Val00.TabStop = False
        Me.PicSt3_Fbs2_3_Val00.Visible = False
        '
        'PicBack4_0_0_Obj00
        '
        Me.PicBack4_0_0_Obj00.Location = New System.Drawing.Point(970, 168)
        Me.PicBack4_0_0_Obj00.Name = "PicBack4_0_0_Obj00"
        Me.PicBack4_0_0_Obj00.Size = New System.Drawing.Size(16, 15)
        Me.PicBack4_0_0_Obj00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack4_0_0_Obj00.TabIndex = 359
        Me.PicBack4_0_0_Obj00.TabStop = False
        Me.PicBack4_0_0_Obj00.Visible = False
        '
        'PicSt4_Fbs3_0
        '
        Me.PicSt4_Fbs3_0.Location = New System.Drawing.Point(992, 168)
        Me.PicSt4_Fbs3_0.Name = "PicSt4_Fbs3_0"
        Me.PicSt4_Fbs3_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt4_Fbs3_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Fbs3_0.TabIndex = 360
        Me.PicSt4_Fbs3_0.TabStop = False
        Me.PicSt4_Fbs3_0.Visible = False
        '
        'PicSt4_Fbs3_1
        '
        Me.PicSt4_Fbs3_1.Location = New System.Drawing.Point(1016, 168)
        Me.PicSt4_Fbs3_1.Name = "PicSt4_Fbs3_1"
        Me.PicSt4_Fbs3_1.Size = New System.Drawing.Size(16, 15)
        Me.PicSt4_Fbs3_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Fbs3_1.TabIndex = 361
        Me.PicSt4_Fbs3_1.TabStop = False
        Me.PicSt4_Fbs3_1.Visible = False
        '
        'PicSt4_Fbs3_2
        '
        Me.PicSt4_Fbs3_2.Location = New System.Drawing.Point(1038, 168)
        Me.PicSt4_Fbs3_2.Name = "PicSt4_Fbs3_2"
        Me.PicSt4_Fbs3_2.Size = New System.Drawing.Size(18, 15)
        Me.PicSt4_Fbs3_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Fbs3_2.TabIndex = 362
        Me.PicSt4_Fbs3_2.TabStop = False
        Me.PicSt4_Fbs3_2.Visible = False
        '
        'PicSt4_Fbs3_3
        '
        Me.PicSt4_Fbs3_3.Location = New System.Drawing.Point(1062, 168)
        Me.PicSt4_Fbs3_3.Name = "PicSt4_Fbs3_3"
        Me.PicSt4_Fbs3_3.Size = New System.Drawing.Size(17, 15)
        Me.PicSt4_Fbs3_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Fbs3_3.TabIndex = 363
        Me.PicSt4_Fbs3_3.TabStop = False
        Me.PicSt4_Fbs3_3.Visible = False
        '
        'PicSt4_Fbs3_4
        '
        Me.PicSt4_Fbs3_4.Location = New System.Drawing.Point(1085, 168)
        Me.PicSt4_Fbs3_4.Name = "PicSt4_Fbs3_4"
        Me.PicSt4_Fbs3_4.Size = New System.Drawing.Size(18, 15)
        Me.PicSt4_Fbs3_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Fbs3_4.TabIndex = 364
        Me.PicSt4_Fbs3_4.TabStop = False
        Me.PicSt4_Fbs3_4.Visible = False
        '
        'PicSt4_Fbs3_5
        '
        Me.PicSt4_Fbs3_5.Location = New System.Drawing.Point(1109, 168)
        Me.PicSt4_Fbs3_5.Name = "PicSt4_Fbs3_5"
        Me.PicSt4_Fbs3_5.Size = New System.Drawing.Size(18, 15)
        Me.PicSt4_Fbs3_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Fbs3_5.TabIndex = 365
        Me.PicSt4_Fbs3_5.TabStop = False
        Me.PicSt4_Fbs3_5.Visible = False
        '
        'PicSt4_Fbs3_6
        '
        Me.PicSt4_Fbs3_6.Location = New System.Drawing.Point(1133, 168)
        Me.PicSt4_Fbs3_6.Name = "PicSt4_Fbs3_6"
        Me.PicSt4_Fbs3_6.Size = New System.Drawing.Size(18, 15)
        Me.PicSt4_Fbs3_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Fbs3_6.TabIndex = 366
        Me.PicSt4_Fbs3_6.TabStop = False
        Me.PicSt4_Fbs3_6.Visible = False
        '
        'PicSt4_Fbs3_7
        '
        Me.PicSt4_Fbs3_7.Location = New System.Drawing.Point(1157, 168)
        Me.PicSt4_Fbs3_7.Name = "PicSt4_Fbs3_7"
        Me.PicSt4_Fbs3_7.Size = New System.Drawing.Size(18, 15)
        Me.PicSt4_Fbs3_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Fbs3_7.TabIndex = 367
        Me.PicSt4_Fbs3_7.TabStop = False
        Me.PicSt4_Fbs3_7.Visible = False
        '
        'PicSt4_Fbs3_8
        '
        Me.PicSt4_Fbs3_8.Location = New System.Drawing.Point(1181, 168)
        Me.PicSt4_Fbs3_8.Name = "PicSt4_Fbs3_8"
        Me.PicSt4_Fbs3_8.Size = New System.Drawing.Size(18, 15)
        Me.PicSt4_Fbs3_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Fbs3_8.TabIndex = 368
        Me.PicSt4_Fbs3_8.TabStop = False
        Me.PicSt4_Fbs3_8.Visible = False
        '
        'PicSt4_Fbs3_9
        '
        Me.PicSt4_Fbs3_9.Location = New System.Drawing.Point(1205, 168)
        Me.PicSt4_Fbs3_9.Name = "PicSt4_Fbs3_9"
        Me.PicSt4_Fbs3_9.Size = New System.Drawing.Size(18, 15)
        Me.PicSt4_Fbs3_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Fbs3_9.TabIndex = 369
        Me.PicSt4_Fbs3_9.TabStop = False
        Me.PicSt4_Fbs3_9.Visible = False
        '
        'PicSt4_Fbs3_10
        '
        Me.PicSt4_Fbs3_10.Location = New System.Drawing.Point(1229, 168)
        Me.PicSt4_Fbs3_10.Name = "PicSt4_Fbs3_10"
        Me.PicSt4_Fbs3_10.Size = New System.Drawing.Size(21, 15)
        Me.PicSt4_Fbs3_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Fbs3_10.TabIndex = 370
        Me.PicSt4_Fbs3_10.TabStop = False
        Me.PicSt4_Fbs3_10.Visible = False
        '
        'PicSt4_Fbs3_11
        '
        Me.PicSt4_Fbs3_11.Location = New System.Drawing.Point(0, 189)
        Me.PicSt4_Fbs3_11.Name = "PicSt4_Fbs3_11"
        Me.PicSt4_Fbs3_11.Size = New System.Drawing.Size(21, 14)
        Me.PicSt4_Fbs3_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Fbs3_11.TabIndex = 371
        Me.PicSt4_Fbs3_11.TabStop = False
        Me.PicSt4_Fbs3_11.Visible = False
        '
        'PicSt4_Fbs3_6_Bkf00
        '
        Me.PicSt4_Fbs3_6_Bkf00.Location = New System.Drawing.Point(27, 189)
        Me.PicSt4_Fbs3_6_Bkf00.Name = "PicSt4_Fbs3_6_Bkf00"
        Me.PicSt4_Fbs3_6_Bkf00.Size = New System.Drawing.Size(21, 14)
        Me.PicSt4_Fbs3_6_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Fbs3_6_Bkf00.TabIndex = 372
        Me.PicSt4_Fbs3_6_Bkf00.TabStop = False
        Me.PicSt4_Fbs3_6_Bkf00.Visible = False
        '
        'PicSt4_Fbs3_11_Bkf00
        '
        Me.PicSt4_Fbs3_11_Bkf00.Location = New System.Drawing.Point(54, 189)
        Me.PicSt4_Fbs3_11_Bkf00.Name = "PicSt4_Fbs3_11_Bkf00"
        Me.PicSt4_Fbs3_11_Bkf00.Size = New System.Drawing.Size(21, 14)
        Me.PicSt4_Fbs3_11_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Fbs3_11_Bkf00.TabIndex = 373
        Me.PicSt4_Fbs3_11_Bkf00.TabStop = False
        Me.PicSt4_Fbs3_11_Bkf00.Visible = False
        '
        'PicSt4_Fbs3_9_Val00
        '
        Me.PicSt4_Fbs3_9_Val00.Location = New System.Drawing.Point(81, 189)
        Me.PicSt4_Fbs3_9_Val00.Name = "PicSt4_Fbs3_9_Val00"
        Me.PicSt4_Fbs3_9_Val00.Size = New System.Drawing.Size(20, 14)
        Me.PicSt4_Fbs3_9_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Fbs3_9_Val00.TabIndex = 374
        Me.PicSt4_Fbs3_9_Val00.TabStop = False
        Me.PicSt4_Fbs3_9_Val00.Visible = False
        '
        'PicSt4_Fbs3_10_Val00
        '
        Me.PicSt4_Fbs3_10_Val00.Location = New System.Drawing.Point(107, 189)
        Me.PicSt4_Fbs3_10_Val00.Name = "PicSt4_Fbs3_10_Val00"
        Me.PicSt4_Fbs3_10_Val00.Size = New System.Drawing.Size(20, 14)
        Me.PicSt4_Fbs3_10_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Fbs3_10_Val00.TabIndex = 375
        Me.PicSt4_Fbs3_10_Val00.TabStop = False
        Me.PicSt4_Fbs3_10_Val00.Visible = False
        '
        'PicSt4_Fbs3_11_Val00
        '
        Me.PicSt4_Fbs3_11_Val00.Location = New System.Drawing.Point(133, 189)
        Me.PicSt4_Fbs3_11_Val00.Name = "PicSt4_Fbs3_11_Val00"
        Me.PicSt4_Fbs3_11_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Fbs3_11_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Fbs3_11_Val00.TabIndex = 376
        Me.PicSt4_Fbs3_11_Val00.TabStop = False
        Me.PicSt4_Fbs3_11_Val00.Visible = False
        '
        'PicSt4_Fbs3_4_Val00
        '
        Me.PicSt4_Fbs3_4_Val00.Location = New System.Drawing.Point(156, 189)
        Me.PicSt4_Fbs3_4_Val00.Name = "PicSt4_Fbs3_4_Val00"
        Me.PicSt4_Fbs3_4_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Fbs3_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Fbs3_4_Val00.TabIndex = 377
        Me.PicSt4_Fbs3_4_Val00.TabStop = False
        Me.PicSt4_Fbs3_4_Val00.Visible = False
        '
        'PicSt4_Fbs3_11_Val01
        '
        Me.PicSt4_Fbs3_11_Val01.Location = New System.Drawing.Point(179, 189)
        Me.PicSt4_Fbs3_11_Val01.Name = "PicSt4_Fbs3_11_Val01"
        Me.PicSt4_Fbs3_11_Val01.Size = New System.Drawing.Size(21, 14)
        Me.PicSt4_Fbs3_11_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Fbs3_11_Val01.TabIndex = 378
        Me.PicSt4_Fbs3_11_Val01.TabStop = False
        Me.PicSt4_Fbs3_11_Val01.Visible = False
        '
        'PicGameSelect00
        '
        Me.PicGameSelect00.Location = New System.Drawing.Point(206, 189)
        Me.PicGameSelect00.Name = "PicGameSelect00"
        Me.PicGameSelect00.Size = New System.Drawing.Size(17, 14)
        Me.PicGameSelect00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGameSelect00.TabIndex = 379
        Me.PicGameSelect00.TabStop = False
        Me.PicGameSelect00.Visible = False
        '
        'PicGameSelect01
        '
        Me.PicGameSelect01.Location = New System.Drawing.Point(229, 189)
        Me.PicGameSelect01.Name = "PicGameSelect01"
        Me.PicGameSelect01.Size = New System.Drawing.Size(18, 14)
        Me.PicGameSelect01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGameSelect01.TabIndex = 380
        Me.PicGameSelect01.TabStop = False
        Me.PicGameSelect01.Visible = False
        '
        'PicSt4_HouTuno0_0
        '
        Me.PicSt4_HouTuno0_0.Location = New System.Drawing.Point(253, 189)
        Me.PicSt4_HouTuno0_0.Name = "PicSt4_HouTuno0_0"
        Me.PicSt4_HouTuno0_0.Size = New System.Drawing.Size(16, 14)
        Me.PicSt4_HouTuno0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_HouTuno0_0.TabIndex = 381
        Me.PicSt4_HouTuno0_0.TabStop = False
        Me.PicSt4_HouTuno0_0.Visible = False
        '
        'PicSt4_HouTuno0_1
        '
        Me.PicSt4_HouTuno0_1.Location = New System.Drawing.Point(275, 189)
        Me.PicSt4_HouTuno0_1.Name = "PicSt4_HouTuno0_1"
        Me.PicSt4_HouTuno0_1.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_HouTuno0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_HouTuno0_1.TabIndex = 382
        Me.PicSt4_HouTuno0_1.TabStop = False
        Me.PicSt4_HouTuno0_1.Visible = False
        '
        'PicSt4_HouTuno0_0_Bkf00
        '
        Me.PicSt4_HouTuno0_0_Bkf00.Location = New System.Drawing.Point(298, 189)
        Me.PicSt4_HouTuno0_0_Bkf00.Name = "PicSt4_HouTuno0_0_Bkf00"
        Me.PicSt4_HouTuno0_0_Bkf00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_HouTuno0_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_HouTuno0_0_Bkf00.TabIndex = 383
        Me.PicSt4_HouTuno0_0_Bkf00.TabStop = False
        Me.PicSt4_HouTuno0_0_Bkf00.Visible = False
        '
        'PicSt4_HouTuno0_1_Val00
        '
        Me.PicSt4_HouTuno0_1_Val00.Location = New System.Drawing.Point(321, 189)
        Me.PicSt4_HouTuno0_1_Val00.Name = "PicSt4_HouTuno0_1_Val00"
        Me.PicSt4_HouTuno0_1_Val00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_HouTuno0_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_HouTuno0_1_Val00.TabIndex = 384
        Me.PicSt4_HouTuno0_1_Val00.TabStop = False
        Me.PicSt4_HouTuno0_1_Val00.Visible = False
        '
        'PicSt4_HouTuno0_0_Val00
        '
        Me.PicSt4_HouTuno0_0_Val00.Location = New System.Drawing.Point(345, 189)
        Me.PicSt4_HouTuno0_0_Val00.Name = "PicSt4_HouTuno0_0_Val00"
        Me.PicSt4_HouTuno0_0_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_HouTuno0_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_HouTuno0_0_Val00.TabIndex = 385
        Me.PicSt4_HouTuno0_0_Val00.TabStop = False
        Me.PicSt4_HouTuno0_0_Val00.Visible = False
        '
        'PicSt4_HouTuno0_0_Val01
        '
        Me.PicSt4_HouTuno0_0_Val01.Location = New System.Drawing.Point(368, 189)
        Me.PicSt4_HouTuno0_0_Val01.Name = "PicSt4_HouTuno0_0_Val01"
        Me.PicSt4_HouTuno0_0_Val01.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_HouTuno0_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_HouTuno0_0_Val01.TabIndex = 386
        Me.PicSt4_HouTuno0_0_Val01.TabStop = False
        Me.PicSt4_HouTuno0_0_Val01.Visible = False
        '
        'PicSt4_HouTuno0_0_Val02
        '
        Me.PicSt4_HouTuno0_0_Val02.Location = New System.Drawing.Point(391, 189)
        Me.PicSt4_HouTuno0_0_Val02.Name = "PicSt4_HouTuno0_0_Val02"
        Me.PicSt4_HouTuno0_0_Val02.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_HouTuno0_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_HouTuno0_0_Val02.TabIndex = 387
        Me.PicSt4_HouTuno0_0_Val02.TabStop = False
        Me.PicSt4_HouTuno0_0_Val02.Visible = False
        '
        'PicSt4_HouTuno0_0_Val03
        '
        Me.PicSt4_HouTuno0_0_Val03.Location = New System.Drawing.Point(414, 189)
        Me.PicSt4_HouTuno0_0_Val03.Name = "PicSt4_HouTuno0_0_Val03"
        Me.PicSt4_HouTuno0_0_Val03.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_HouTuno0_0_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_HouTuno0_0_Val03.TabIndex = 388
        Me.PicSt4_HouTuno0_0_Val03.TabStop = False
        Me.PicSt4_HouTuno0_0_Val03.Visible = False
        '
        'PicSt4_Sfs0_1
        '
        Me.PicSt4_Sfs0_1.Location = New System.Drawing.Point(437, 189)
        Me.PicSt4_Sfs0_1.Name = "PicSt4_Sfs0_1"
        Me.PicSt4_Sfs0_1.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Sfs0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_1.TabIndex = 389
        Me.PicSt4_Sfs0_1.TabStop = False
        Me.PicSt4_Sfs0_1.Visible = False
        '
        'PicSt4_Sfs0_2
        '
        Me.PicSt4_Sfs0_2.Location = New System.Drawing.Point(461, 189)
        Me.PicSt4_Sfs0_2.Name = "PicSt4_Sfs0_2"
        Me.PicSt4_Sfs0_2.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Sfs0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_2.TabIndex = 390
        Me.PicSt4_Sfs0_2.TabStop = False
        Me.PicSt4_Sfs0_2.Visible = False
        '
        'PicSt4_Sfs0_3
        '
        Me.PicSt4_Sfs0_3.Location = New System.Drawing.Point(484, 189)
        Me.PicSt4_Sfs0_3.Name = "PicSt4_Sfs0_3"
        Me.PicSt4_Sfs0_3.Size = New System.Drawing.Size(16, 14)
        Me.PicSt4_Sfs0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_3.TabIndex = 391
        Me.PicSt4_Sfs0_3.TabStop = False
        Me.PicSt4_Sfs0_3.Visible = False
        '
        'PicSt4_Sfs0_4
        '
        Me.PicSt4_Sfs0_4.Location = New System.Drawing.Point(506, 189)
        Me.PicSt4_Sfs0_4.Name = "PicSt4_Sfs0_4"
        Me.PicSt4_Sfs0_4.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Sfs0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_4.TabIndex = 392
        Me.PicSt4_Sfs0_4.TabStop = False
        Me.PicSt4_Sfs0_4.Visible = False
        '
        'PicSt4_Sfs0_5
        '
        Me.PicSt4_Sfs0_5.Location = New System.Drawing.Point(529, 189)
        Me.PicSt4_Sfs0_5.Name = "PicSt4_Sfs0_5"
        Me.PicSt4_Sfs0_5.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Sfs0_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_5.TabIndex = 393
        Me.PicSt4_Sfs0_5.TabStop = False
        Me.PicSt4_Sfs0_5.Visible = False
        '
        'PicSt4_Sfs0_6
        '
        Me.PicSt4_Sfs0_6.Location = New System.Drawing.Point(553, 189)
        Me.PicSt4_Sfs0_6.Name = "PicSt4_Sfs0_6"
        Me.PicSt4_Sfs0_6.Size = New System.Drawing.Size(19, 14)
        Me.PicSt4_Sfs0_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_6.TabIndex = 394
        Me.PicSt4_Sfs0_6.TabStop = False
        Me.PicSt4_Sfs0_6.Visible = False
        '
        'PicSt4_Sfs0_7
        '
        Me.PicSt4_Sfs0_7.Location = New System.Drawing.Point(578, 189)
        Me.PicSt4_Sfs0_7.Name = "PicSt4_Sfs0_7"
        Me.PicSt4_Sfs0_7.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Sfs0_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_7.TabIndex = 395
        Me.PicSt4_Sfs0_7.TabStop = False
        Me.PicSt4_Sfs0_7.Visible = False
        '
        'PicSt4_Sfs0_0_Bkf00
        '
        Me.PicSt4_Sfs0_0_Bkf00.Location = New System.Drawing.Point(601, 189)
        Me.PicSt4_Sfs0_0_Bkf00.Name = "PicSt4_Sfs0_0_Bkf00"
        Me.PicSt4_Sfs0_0_Bkf00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Sfs0_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_0_Bkf00.TabIndex = 396
        Me.PicSt4_Sfs0_0_Bkf00.TabStop = False
        Me.PicSt4_Sfs0_0_Bkf00.Visible = False
        '
        'PicSt4_Sfs0_0_Bkf01
        '
        Me.PicSt4_Sfs0_0_Bkf01.Location = New System.Drawing.Point(625, 189)
        Me.PicSt4_Sfs0_0_Bkf01.Name = "PicSt4_Sfs0_0_Bkf01"
        Me.PicSt4_Sfs0_0_Bkf01.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Sfs0_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_0_Bkf01.TabIndex = 397
        Me.PicSt4_Sfs0_0_Bkf01.TabStop = False
        Me.PicSt4_Sfs0_0_Bkf01.Visible = False
        '
        'PicSt4_Sfs0_2_Bkf00
        '
        Me.PicSt4_Sfs0_2_Bkf00.Location = New System.Drawing.Point(648, 189)
        Me.PicSt4_Sfs0_2_Bkf00.Name = "PicSt4_Sfs0_2_Bkf00"
        Me.PicSt4_Sfs0_2_Bkf00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Sfs0_2_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_2_Bkf00.TabIndex = 398
        Me.PicSt4_Sfs0_2_Bkf00.TabStop = False
        Me.PicSt4_Sfs0_2_Bkf00.Visible = False
        '
        'PicSt4_Sfs0_0_Val00
        '
        Me.PicSt4_Sfs0_0_Val00.Location = New System.Drawing.Point(671, 189)
        Me.PicSt4_Sfs0_0_Val00.Name = "PicSt4_Sfs0_0_Val00"
        Me.PicSt4_Sfs0_0_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Sfs0_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_0_Val00.TabIndex = 399
        Me.PicSt4_Sfs0_0_Val00.TabStop = False
        Me.PicSt4_Sfs0_0_Val00.Visible = False
        '
        'PicSt4_Sfs0_0_Val01
        '
        Me.PicSt4_Sfs0_0_Val01.Location = New System.Drawing.Point(694, 189)
        Me.PicSt4_Sfs0_0_Val01.Name = "PicSt4_Sfs0_0_Val01"
        Me.PicSt4_Sfs0_0_Val01.Size = New System.Drawing.Size(16, 14)
        Me.PicSt4_Sfs0_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_0_Val01.TabIndex = 400
        Me.PicSt4_Sfs0_0_Val01.TabStop = False
        Me.PicSt4_Sfs0_0_Val01.Visible = False
        '
        'PicSt4_Sfs0_1_Val00
        '
        Me.PicSt4_Sfs0_1_Val00.Location = New System.Drawing.Point(716, 189)
        Me.PicSt4_Sfs0_1_Val00.Name = "PicSt4_Sfs0_1_Val00"
        Me.PicSt4_Sfs0_1_Val00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Sfs0_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_1_Val00.TabIndex = 401
        Me.PicSt4_Sfs0_1_Val00.TabStop = False
        Me.PicSt4_Sfs0_1_Val00.Visible = False
        '
        'PicSt4_Sfs0_2_Val00
        '
        Me.PicSt4_Sfs0_2_Val00.Location = New System.Drawing.Point(740, 189)
        Me.PicSt4_Sfs0_2_Val00.Name = "PicSt4_Sfs0_2_Val00"
        Me.PicSt4_Sfs0_2_Val00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Sfs0_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_2_Val00.TabIndex = 402
        Me.PicSt4_Sfs0_2_Val00.TabStop = False
        Me.PicSt4_Sfs0_2_Val00.Visible = False
        '
        'PicSt4_Sfs0_3_Val00
        '
        Me.PicSt4_Sfs0_3_Val00.Location = New System.Drawing.Point(764, 189)
        Me.PicSt4_Sfs0_3_Val00.Name = "PicSt4_Sfs0_3_Val00"
        Me.PicSt4_Sfs0_3_Val00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Sfs0_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_3_Val00.TabIndex = 403
        Me.PicSt4_Sfs0_3_Val00.TabStop = False
        Me.PicSt4_Sfs0_3_Val00.Visible = False
        '
        'PicSt4_Sfs0_3_Val01
        '
        Me.PicSt4_Sfs0_3_Val01.Location = New System.Drawing.Point(788, 189)
        Me.PicSt4_Sfs0_3_Val01.Name = "PicSt4_Sfs0_3_Val01"
        Me.PicSt4_Sfs0_3_Val01.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Sfs0_3_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_3_Val01.TabIndex = 404
        Me.PicSt4_Sfs0_3_Val01.TabStop = False
        Me.PicSt4_Sfs0_3_Val01.Visible = False
        '
        'PicSt4_Sfs0_3_Val02
        '
        Me.PicSt4_Sfs0_3_Val02.Location = New System.Drawing.Point(811, 189)
        Me.PicSt4_Sfs0_3_Val02.Name = "PicSt4_Sfs0_3_Val02"
        Me.PicSt4_Sfs0_3_Val02.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Sfs0_3_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_3_Val02.TabIndex = 405
        Me.PicSt4_Sfs0_3_Val02.TabStop = False
        Me.PicSt4_Sfs0_3_Val02.Visible = False
        '
        'PicSt4_Sfs0_7_Val00
        '
        Me.PicSt4_Sfs0_7_Val00.Location = New System.Drawing.Point(834, 189)
        Me.PicSt4_Sfs0_7_Val00.Name = "PicSt4_Sfs0_7_Val00"
        Me.PicSt4_Sfs0_7_Val00.Size = New System.Drawing.Size(16, 14)
        Me.PicSt4_Sfs0_7_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_7_Val00.TabIndex = 406
        Me.PicSt4_Sfs0_7_Val00.TabStop = False
        Me.PicSt4_Sfs0_7_Val00.Visible = False
        '
        'PicSt4_Sfs0_4_Val00
        '
        Me.PicSt4_Sfs0_4_Val00.Location = New System.Drawing.Point(856, 189)
        Me.PicSt4_Sfs0_4_Val00.Name = "PicSt4_Sfs0_4_Val00"
        Me.PicSt4_Sfs0_4_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Sfs0_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_4_Val00.TabIndex = 407
        Me.PicSt4_Sfs0_4_Val00.TabStop = False
        Me.PicSt4_Sfs0_4_Val00.Visible = False
        '
        'PicSt4_Sfs0_2_Val01
        '
        Me.PicSt4_Sfs0_2_Val01.Location = New System.Drawing.Point(879, 189)
        Me.PicSt4_Sfs0_2_Val01.Name = "PicSt4_Sfs0_2_Val01"
        Me.PicSt4_Sfs0_2_Val01.Size = New System.Drawing.Size(16, 14)
        Me.PicSt4_Sfs0_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_2_Val01.TabIndex = 408
        Me.PicSt4_Sfs0_2_Val01.TabStop = False
        Me.PicSt4_Sfs0_2_Val01.Visible = False
        '
        'PicSt4_Sfs0_2_Val02
        '
        Me.PicSt4_Sfs0_2_Val02.Location = New System.Drawing.Point(901, 189)
        Me.PicSt4_Sfs0_2_Val02.Name = "PicSt4_Sfs0_2_Val02"
        Me.PicSt4_Sfs0_2_Val02.Size = New System.Drawing.Size(16, 14)
        Me.PicSt4_Sfs0_2_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_2_Val02.TabIndex = 409
        Me.PicSt4_Sfs0_2_Val02.TabStop = False
        Me.PicSt4_Sfs0_2_Val02.Visible = False
        '
        'PicSt4_Sfs0_4_Val01
        '
        Me.PicSt4_Sfs0_4_Val01.Location = New System.Drawing.Point(923, 189)
        Me.PicSt4_Sfs0_4_Val01.Name = "PicSt4_Sfs0_4_Val01"
        Me.PicSt4_Sfs0_4_Val01.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Sfs0_4_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs0_4_Val01.TabIndex = 410
        Me.PicSt4_Sfs0_4_Val01.TabStop = False
        Me.PicSt4_Sfs0_4_Val01.Visible = False
        '
        'PicSt4_Sfs1_1
        '
        Me.PicSt4_Sfs1_1.Location = New System.Drawing.Point(947, 189)
        Me.PicSt4_Sfs1_1.Name = "PicSt4_Sfs1_1"
        Me.PicSt4_Sfs1_1.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Sfs1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_1.TabIndex = 411
        Me.PicSt4_Sfs1_1.TabStop = False
        Me.PicSt4_Sfs1_1.Visible = False
        '
        'PicSt4_Sfs1_2
        '
        Me.PicSt4_Sfs1_2.Location = New System.Drawing.Point(970, 189)
        Me.PicSt4_Sfs1_2.Name = "PicSt4_Sfs1_2"
        Me.PicSt4_Sfs1_2.Size = New System.Drawing.Size(16, 14)
        Me.PicSt4_Sfs1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_2.TabIndex = 412
        Me.PicSt4_Sfs1_2.TabStop = False
        Me.PicSt4_Sfs1_2.Visible = False
        '
        'PicSt4_Sfs1_3
        '
        Me.PicSt4_Sfs1_3.Location = New System.Drawing.Point(992, 189)
        Me.PicSt4_Sfs1_3.Name = "PicSt4_Sfs1_3"
        Me.PicSt4_Sfs1_3.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Sfs1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_3.TabIndex = 413
        Me.PicSt4_Sfs1_3.TabStop = False
        Me.PicSt4_Sfs1_3.Visible = False
        '
        'PicSt4_Sfs1_4
        '
        Me.PicSt4_Sfs1_4.Location = New System.Drawing.Point(1016, 189)
        Me.PicSt4_Sfs1_4.Name = "PicSt4_Sfs1_4"
        Me.PicSt4_Sfs1_4.Size = New System.Drawing.Size(16, 14)
        Me.PicSt4_Sfs1_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_4.TabIndex = 414
        Me.PicSt4_Sfs1_4.TabStop = False
        Me.PicSt4_Sfs1_4.Visible = False
        '
        'PicSt4_Sfs1_5
        '
        Me.PicSt4_Sfs1_5.Location = New System.Drawing.Point(1038, 189)
        Me.PicSt4_Sfs1_5.Name = "PicSt4_Sfs1_5"
        Me.PicSt4_Sfs1_5.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Sfs1_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_5.TabIndex = 415
        Me.PicSt4_Sfs1_5.TabStop = False
        Me.PicSt4_Sfs1_5.Visible = False
        '
        'PicSt4_Sfs1_6
        '
        Me.PicSt4_Sfs1_6.Location = New System.Drawing.Point(1062, 189)
        Me.PicSt4_Sfs1_6.Name = "PicSt4_Sfs1_6"
        Me.PicSt4_Sfs1_6.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Sfs1_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_6.TabIndex = 416
        Me.PicSt4_Sfs1_6.TabStop = False
        Me.PicSt4_Sfs1_6.Visible = False
        '
        'PicSt4_Sfs1_7
        '
        Me.PicSt4_Sfs1_7.Location = New System.Drawing.Point(1085, 189)
        Me.PicSt4_Sfs1_7.Name = "PicSt4_Sfs1_7"
        Me.PicSt4_Sfs1_7.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Sfs1_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_7.TabIndex = 417
        Me.PicSt4_Sfs1_7.TabStop = False
        Me.PicSt4_Sfs1_7.Visible = False
        '
        'PicSt4_Sfs1_8
        '
        Me.PicSt4_Sfs1_8.Location = New System.Drawing.Point(1109, 189)
        Me.PicSt4_Sfs1_8.Name = "PicSt4_Sfs1_8"
        Me.PicSt4_Sfs1_8.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Sfs1_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_8.TabIndex = 418
        Me.PicSt4_Sfs1_8.TabStop = False
        Me.PicSt4_Sfs1_8.Visible = False
        '
        'PicSt4_Sfs1_0_Bkf00
        '
        Me.PicSt4_Sfs1_0_Bkf00.Location = New System.Drawing.Point(1133, 189)
        Me.PicSt4_Sfs1_0_Bkf00.Name = "PicSt4_Sfs1_0_Bkf00"
        Me.PicSt4_Sfs1_0_Bkf00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Sfs1_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_0_Bkf00.TabIndex = 419
        Me.PicSt4_Sfs1_0_Bkf00.TabStop = False
        Me.PicSt4_Sfs1_0_Bkf00.Visible = False
        '
        'PicSt4_Sfs1_3_Bkf00
        '
        Me.PicSt4_Sfs1_3_Bkf00.Location = New System.Drawing.Point(1157, 189)
        Me.PicSt4_Sfs1_3_Bkf00.Name = "PicSt4_Sfs1_3_Bkf00"
        Me.PicSt4_Sfs1_3_Bkf00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Sfs1_3_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_3_Bkf00.TabIndex = 420
        Me.PicSt4_Sfs1_3_Bkf00.TabStop = False
        Me.PicSt4_Sfs1_3_Bkf00.Visible = False
        '
        'PicSt4_Sfs1_2_Bkf00
        '
        Me.PicSt4_Sfs1_2_Bkf00.Location = New System.Drawing.Point(1181, 189)
        Me.PicSt4_Sfs1_2_Bkf00.Name = "PicSt4_Sfs1_2_Bkf00"
        Me.PicSt4_Sfs1_2_Bkf00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Sfs1_2_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_2_Bkf00.TabIndex = 421
        Me.PicSt4_Sfs1_2_Bkf00.TabStop = False
        Me.PicSt4_Sfs1_2_Bkf00.Visible = False
        '
        'PicSt4_Sfs1_0_Val00
        '
        Me.PicSt4_Sfs1_0_Val00.Location = New System.Drawing.Point(1205, 189)
        Me.PicSt4_Sfs1_0_Val00.Name = "PicSt4_Sfs1_0_Val00"
        Me.PicSt4_Sfs1_0_Val00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Sfs1_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_0_Val00.TabIndex = 422
        Me.PicSt4_Sfs1_0_Val00.TabStop = False
        Me.PicSt4_Sfs1_0_Val00.Visible = False
        '
        'PicSt4_Sfs1_1_Val00
        '
        Me.PicSt4_Sfs1_1_Val00.Location = New System.Drawing.Point(1229, 189)
        Me.PicSt4_Sfs1_1_Val00.Name = "PicSt4_Sfs1_1_Val00"
        Me.PicSt4_Sfs1_1_Val00.Size = New System.Drawing.Size(21, 14)
        Me.PicSt4_Sfs1_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_1_Val00.TabIndex = 423
        Me.PicSt4_Sfs1_1_Val00.TabStop = False
        Me.PicSt4_Sfs1_1_Val00.Visible = False
        '
        'PicSt4_Sfs1_2_Val00
        '
        Me.PicSt4_Sfs1_2_Val00.Location = New System.Drawing.Point(0, 209)
        Me.PicSt4_Sfs1_2_Val00.Name = "PicSt4_Sfs1_2_Val00"
        Me.PicSt4_Sfs1_2_Val00.Size = New System.Drawing.Size(21, 16)
        Me.PicSt4_Sfs1_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_2_Val00.TabIndex = 424
        Me.PicSt4_Sfs1_2_Val00.TabStop = False
        Me.PicSt4_Sfs1_2_Val00.Visible = False
        '
        'PicSt4_Sfs1_3_Val00
        '
        Me.PicSt4_Sfs1_3_Val00.Location = New System.Drawing.Point(27, 209)
        Me.PicSt4_Sfs1_3_Val00.Name = "PicSt4_Sfs1_3_Val00"
        Me.PicSt4_Sfs1_3_Val00.Size = New System.Drawing.Size(21, 16)
        Me.PicSt4_Sfs1_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_3_Val00.TabIndex = 425
        Me.PicSt4_Sfs1_3_Val00.TabStop = False
        Me.PicSt4_Sfs1_3_Val00.Visible = False
        '
        'PicSt4_Sfs1_8_Val00
        '
        Me.PicSt4_Sfs1_8_Val00.Location = New System.Drawing.Point(54, 209)
        Me.PicSt4_Sfs1_8_Val00.Name = "PicSt4_Sfs1_8_Val00"
        Me.PicSt4_Sfs1_8_Val00.Size = New System.Drawing.Size(21, 16)
        Me.PicSt4_Sfs1_8_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_8_Val00.TabIndex = 426
        Me.PicSt4_Sfs1_8_Val00.TabStop = False
        Me.PicSt4_Sfs1_8_Val00.Visible = False
        '
        'PicSt4_Sfs1_5_Val00
        '
        Me.PicSt4_Sfs1_5_Val00.Location = New System.Drawing.Point(81, 209)
        Me.PicSt4_Sfs1_5_Val00.Name = "PicSt4_Sfs1_5_Val00"
        Me.PicSt4_Sfs1_5_Val00.Size = New System.Drawing.Size(20, 16)
        Me.PicSt4_Sfs1_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_5_Val00.TabIndex = 427
        Me.PicSt4_Sfs1_5_Val00.TabStop = False
        Me.PicSt4_Sfs1_5_Val00.Visible = False
        '
        'PicSt4_Sfs1_5_Val01
        '
        Me.PicSt4_Sfs1_5_Val01.Location = New System.Drawing.Point(107, 209)
        Me.PicSt4_Sfs1_5_Val01.Name = "PicSt4_Sfs1_5_Val01"
        Me.PicSt4_Sfs1_5_Val01.Size = New System.Drawing.Size(20, 16)
        Me.PicSt4_Sfs1_5_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_5_Val01.TabIndex = 428
        Me.PicSt4_Sfs1_5_Val01.TabStop = False
        Me.PicSt4_Sfs1_5_Val01.Visible = False
        '
        'PicSt4_Sfs1_3_Val01
        '
        Me.PicSt4_Sfs1_3_Val01.Location = New System.Drawing.Point(133, 209)
        Me.PicSt4_Sfs1_3_Val01.Name = "PicSt4_Sfs1_3_Val01"
        Me.PicSt4_Sfs1_3_Val01.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Sfs1_3_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_3_Val01.TabIndex = 429
        Me.PicSt4_Sfs1_3_Val01.TabStop = False
        Me.PicSt4_Sfs1_3_Val01.Visible = False
        '
        'PicSt4_Sfs1_2_Val01
        '
        Me.PicSt4_Sfs1_2_Val01.Location = New System.Drawing.Point(156, 209)
        Me.PicSt4_Sfs1_2_Val01.Name = "PicSt4_Sfs1_2_Val01"
        Me.PicSt4_Sfs1_2_Val01.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Sfs1_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_2_Val01.TabIndex = 430
        Me.PicSt4_Sfs1_2_Val01.TabStop = False
        Me.PicSt4_Sfs1_2_Val01.Visible = False
        '
        'PicSt4_Sfs1_4_Val00
        '
        Me.PicSt4_Sfs1_4_Val00.Location = New System.Drawing.Point(179, 209)
        Me.PicSt4_Sfs1_4_Val00.Name = "PicSt4_Sfs1_4_Val00"
        Me.PicSt4_Sfs1_4_Val00.Size = New System.Drawing.Size(21, 16)
        Me.PicSt4_Sfs1_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs1_4_Val00.TabIndex = 431
        Me.PicSt4_Sfs1_4_Val00.TabStop = False
        Me.PicSt4_Sfs1_4_Val00.Visible = False
        '
        'PicSt4_Sfs2_1
        '
        Me.PicSt4_Sfs2_1.Location = New System.Drawing.Point(206, 209)
        Me.PicSt4_Sfs2_1.Name = "PicSt4_Sfs2_1"
        Me.PicSt4_Sfs2_1.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Sfs2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_1.TabIndex = 432
        Me.PicSt4_Sfs2_1.TabStop = False
        Me.PicSt4_Sfs2_1.Visible = False
        '
        'PicSt4_Sfs2_2
        '
        Me.PicSt4_Sfs2_2.Location = New System.Drawing.Point(229, 209)
        Me.PicSt4_Sfs2_2.Name = "PicSt4_Sfs2_2"
        Me.PicSt4_Sfs2_2.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Sfs2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_2.TabIndex = 433
        Me.PicSt4_Sfs2_2.TabStop = False
        Me.PicSt4_Sfs2_2.Visible = False
        '
        'PicSt4_Sfs2_3
        '
        Me.PicSt4_Sfs2_3.Location = New System.Drawing.Point(253, 209)
        Me.PicSt4_Sfs2_3.Name = "PicSt4_Sfs2_3"
        Me.PicSt4_Sfs2_3.Size = New System.Drawing.Size(16, 16)
        Me.PicSt4_Sfs2_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_3.TabIndex = 434
        Me.PicSt4_Sfs2_3.TabStop = False
        Me.PicSt4_Sfs2_3.Visible = False
        '
        'PicSt4_Sfs2_4
        '
        Me.PicSt4_Sfs2_4.Location = New System.Drawing.Point(275, 209)
        Me.PicSt4_Sfs2_4.Name = "PicSt4_Sfs2_4"
        Me.PicSt4_Sfs2_4.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Sfs2_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_4.TabIndex = 435
        Me.PicSt4_Sfs2_4.TabStop = False
        Me.PicSt4_Sfs2_4.Visible = False
        '
        'PicSt4_Sfs2_5
        '
        Me.PicSt4_Sfs2_5.Location = New System.Drawing.Point(298, 209)
        Me.PicSt4_Sfs2_5.Name = "PicSt4_Sfs2_5"
        Me.PicSt4_Sfs2_5.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Sfs2_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_5.TabIndex = 436
        Me.PicSt4_Sfs2_5.TabStop = False
        Me.PicSt4_Sfs2_5.Visible = False
        '
        'PicSt4_Sfs2_6
        '
        Me.PicSt4_Sfs2_6.Location = New System.Drawing.Point(321, 209)
        Me.PicSt4_Sfs2_6.Name = "PicSt4_Sfs2_6"
        Me.PicSt4_Sfs2_6.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Sfs2_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_6.TabIndex = 437
        Me.PicSt4_Sfs2_6.TabStop = False
        Me.PicSt4_Sfs2_6.Visible = False
        '
        'PicSt4_Sfs2_7
        '
        Me.PicSt4_Sfs2_7.Location = New System.Drawing.Point(345, 209)
        Me.PicSt4_Sfs2_7.Name = "PicSt4_Sfs2_7"
        Me.PicSt4_Sfs2_7.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Sfs2_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_7.TabIndex = 438
        Me.PicSt4_Sfs2_7.TabStop = False
        Me.PicSt4_Sfs2_7.Visible = False
        '
        'PicSt4_Sfs2_8
        '
        Me.PicSt4_Sfs2_8.Location = New System.Drawing.Point(368, 209)
        Me.PicSt4_Sfs2_8.Name = "PicSt4_Sfs2_8"
        Me.PicSt4_Sfs2_8.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Sfs2_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Sfs2_8.TabIndex = 439
        Me.PicSt4_Sfs2_8.TabStop = False
        Me.PicSt4_Sfs2_8.Visible = False
        '
        'PicSt4_Sfs2_9
        '
        Me.PicSt4_Sfs2_9.Location = New System.Drawing.Point(391, 209)
        Me.PicSt4_Sfs2_9.Name = "PicSt4_Sfs2_9"
        Me.PicSt4_Sfs2_9.Size = New System.Drawing.Size(17, 16)

    End Sub
End Class
