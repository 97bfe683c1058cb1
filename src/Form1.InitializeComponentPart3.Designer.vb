Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "InitializeComponent"

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'PicJikiSelect01
        '
        Me.PicJikiSelect01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJikiSelect01.TabIndex = 2
        Me.PicJikiSelect01.TabStop = False
        Me.PicJikiSelect01.Visible = False
        '
        'PicBack0_0_0
        '
        Me.PicBack0_0_0.Location = New System.Drawing.Point(81, 34)
        Me.PicBack0_0_0.Name = "PicBack0_0_0"
        Me.PicBack0_0_0.Size = New System.Drawing.Size(20, 18)
        Me.PicBack0_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack0_0_0.TabIndex = 3
        Me.PicBack0_0_0.TabStop = False
        Me.PicBack0_0_0.Visible = False
        '
        'PicJiki1
        '
        Me.PicJiki1.Location = New System.Drawing.Point(107, 34)
        Me.PicJiki1.Name = "PicJiki1"
        Me.PicJiki1.Size = New System.Drawing.Size(20, 18)
        Me.PicJiki1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1.TabIndex = 4
        Me.PicJiki1.TabStop = False
        Me.PicJiki1.Visible = False
        '
        'PicJiki1_Bkf00
        '
        Me.PicJiki1_Bkf00.Location = New System.Drawing.Point(133, 34)
        Me.PicJiki1_Bkf00.Name = "PicJiki1_Bkf00"
        Me.PicJiki1_Bkf00.Size = New System.Drawing.Size(17, 18)
        Me.PicJiki1_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_Bkf00.TabIndex = 5
        Me.PicJiki1_Bkf00.TabStop = False
        Me.PicJiki1_Bkf00.Visible = False
        '
        'PicJiki2
        '
        Me.PicJiki2.Location = New System.Drawing.Point(156, 34)
        Me.PicJiki2.Name = "PicJiki2"
        Me.PicJiki2.Size = New System.Drawing.Size(17, 18)
        Me.PicJiki2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki2.TabIndex = 6
        Me.PicJiki2.TabStop = False
        Me.PicJiki2.Visible = False
        '
        'PicJiki2_Bkf00
        '
        Me.PicJiki2_Bkf00.Location = New System.Drawing.Point(179, 34)
        Me.PicJiki2_Bkf00.Name = "PicJiki2_Bkf00"
        Me.PicJiki2_Bkf00.Size = New System.Drawing.Size(21, 18)
        Me.PicJiki2_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki2_Bkf00.TabIndex = 7
        Me.PicJiki2_Bkf00.TabStop = False
        Me.PicJiki2_Bkf00.Visible = False
        '
        'PicJiki3
        '
        Me.PicJiki3.Location = New System.Drawing.Point(206, 34)
        Me.PicJiki3.Name = "PicJiki3"
        Me.PicJiki3.Size = New System.Drawing.Size(17, 18)
        Me.PicJiki3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki3.TabIndex = 8
        Me.PicJiki3.TabStop = False
        Me.PicJiki3.Visible = False
        '
        'PicJiki3_Bkf00
        '
        Me.PicJiki3_Bkf00.Location = New System.Drawing.Point(229, 34)
        Me.PicJiki3_Bkf00.Name = "PicJiki3_Bkf00"
        Me.PicJiki3_Bkf00.Size = New System.Drawing.Size(18, 18)
        Me.PicJiki3_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki3_Bkf00.TabIndex = 9
        Me.PicJiki3_Bkf00.TabStop = False
        Me.PicJiki3_Bkf00.Visible = False
        '
        'PicJiki4
        '
        Me.PicJiki4.Location = New System.Drawing.Point(253, 34)
        Me.PicJiki4.Name = "PicJiki4"
        Me.PicJiki4.Size = New System.Drawing.Size(16, 18)
        Me.PicJiki4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki4.TabIndex = 10
        Me.PicJiki4.TabStop = False
        Me.PicJiki4.Visible = False
        '
        'PicJiki4_Bkf00
        '
        Me.PicJiki4_Bkf00.Location = New System.Drawing.Point(275, 34)
        Me.PicJiki4_Bkf00.Name = "PicJiki4_Bkf00"
        Me.PicJiki4_Bkf00.Size = New System.Drawing.Size(17, 18)
        Me.PicJiki4_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki4_Bkf00.TabIndex = 11
        Me.PicJiki4_Bkf00.TabStop = False
        Me.PicJiki4_Bkf00.Visible = False
        '
        'PicShot1_0
        '
        Me.PicShot1_0.Location = New System.Drawing.Point(298, 34)
        Me.PicShot1_0.Name = "PicShot1_0"
        Me.PicShot1_0.Size = New System.Drawing.Size(17, 18)
        Me.PicShot1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicShot1_0.TabIndex = 12
        Me.PicShot1_0.TabStop = False
        Me.PicShot1_0.Visible = False
        '
        'PicShot1_0_Stf00
        '
        Me.PicShot1_0_Stf00.Location = New System.Drawing.Point(321, 34)
        Me.PicShot1_0_Stf00.Name = "PicShot1_0_Stf00"
        Me.PicShot1_0_Stf00.Size = New System.Drawing.Size(18, 18)
        Me.PicShot1_0_Stf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicShot1_0_Stf00.TabIndex = 13
        Me.PicShot1_0_Stf00.TabStop = False
        Me.PicShot1_0_Stf00.Visible = False
        '
        'PicMyshot1ygy
        '
        Me.PicMyshot1ygy.Location = New System.Drawing.Point(345, 34)
        Me.PicMyshot1ygy.Name = "PicMyshot1ygy"
        Me.PicMyshot1ygy.Size = New System.Drawing.Size(17, 18)
        Me.PicMyshot1ygy.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyshot1ygy.TabIndex = 14
        Me.PicMyshot1ygy.TabStop = False
        Me.PicMyshot1ygy.Visible = False
        '
        'PicHahenen_0_7
        '
        Me.PicHahenen_0_7.Location = New System.Drawing.Point(368, 34)
        Me.PicHahenen_0_7.Name = "PicHahenen_0_7"
        Me.PicHahenen_0_7.Size = New System.Drawing.Size(17, 18)
        Me.PicHahenen_0_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicHahenen_0_7.TabIndex = 15
        Me.PicHahenen_0_7.TabStop = False
        Me.PicHahenen_0_7.Visible = False
        '
        'PicShot2_0
        '
        Me.PicShot2_0.Location = New System.Drawing.Point(391, 34)
        Me.PicShot2_0.Name = "PicShot2_0"
        Me.PicShot2_0.Size = New System.Drawing.Size(17, 18)
        Me.PicShot2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicShot2_0.TabIndex = 16
        Me.PicShot2_0.TabStop = False
        Me.PicShot2_0.Visible = False
        '
        'PicShot2_0_Stf00
        '
        Me.PicShot2_0_Stf00.Location = New System.Drawing.Point(414, 34)
        Me.PicShot2_0_Stf00.Name = "PicShot2_0_Stf00"
        Me.PicShot2_0_Stf00.Size = New System.Drawing.Size(17, 18)
        Me.PicShot2_0_Stf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicShot2_0_Stf00.TabIndex = 17
        Me.PicShot2_0_Stf00.TabStop = False
        Me.PicShot2_0_Stf00.Visible = False
        '
        'PicShot3_0
        '
        Me.PicShot3_0.Location = New System.Drawing.Point(437, 34)
        Me.PicShot3_0.Name = "PicShot3_0"
        Me.PicShot3_0.Size = New System.Drawing.Size(18, 18)
        Me.PicShot3_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicShot3_0.TabIndex = 18
        Me.PicShot3_0.TabStop = False
        Me.PicShot3_0.Visible = False
        '
        'PicShot3_0_Stf00
        '
        Me.PicShot3_0_Stf00.Location = New System.Drawing.Point(461, 34)
        Me.PicShot3_0_Stf00.Name = "PicShot3_0_Stf00"
        Me.PicShot3_0_Stf00.Size = New System.Drawing.Size(17, 18)
        Me.PicShot3_0_Stf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicShot3_0_Stf00.TabIndex = 19
        Me.PicShot3_0_Stf00.TabStop = False
        Me.PicShot3_0_Stf00.Visible = False
        '
        'PicShot4_0
        '
        Me.PicShot4_0.Location = New System.Drawing.Point(484, 34)
        Me.PicShot4_0.Name = "PicShot4_0"
        Me.PicShot4_0.Size = New System.Drawing.Size(16, 18)
        Me.PicShot4_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicShot4_0.TabIndex = 20
        Me.PicShot4_0.TabStop = False
        Me.PicShot4_0.Visible = False
        '
        'PicShot4_0_Stf00
        '
        Me.PicShot4_0_Stf00.Location = New System.Drawing.Point(506, 34)
        Me.PicShot4_0_Stf00.Name = "PicShot4_0_Stf00"
        Me.PicShot4_0_Stf00.Size = New System.Drawing.Size(17, 18)
        Me.PicShot4_0_Stf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicShot4_0_Stf00.TabIndex = 21
        Me.PicShot4_0_Stf00.TabStop = False
        Me.PicShot4_0_Stf00.Visible = False
        '
        'PicJiki2_Bfr00
        '
        Me.PicJiki2_Bfr00.Location = New System.Drawing.Point(529, 34)
        Me.PicJiki2_Bfr00.Name = "PicJiki2_Bfr00"
        Me.PicJiki2_Bfr00.Size = New System.Drawing.Size(18, 18)
        Me.PicJiki2_Bfr00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki2_Bfr00.TabIndex = 22
        Me.PicJiki2_Bfr00.TabStop = False
        Me.PicJiki2_Bfr00.Visible = False
        '
        'PicJiki2_Bfr00_Bkf00
        '
        Me.PicJiki2_Bfr00_Bkf00.Location = New System.Drawing.Point(553, 34)
        Me.PicJiki2_Bfr00_Bkf00.Name = "PicJiki2_Bfr00_Bkf00"
        Me.PicJiki2_Bfr00_Bkf00.Size = New System.Drawing.Size(19, 18)
        Me.PicJiki2_Bfr00_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki2_Bfr00_Bkf00.TabIndex = 23
        Me.PicJiki2_Bfr00_Bkf00.TabStop = False
        Me.PicJiki2_Bfr00_Bkf00.Visible = False
        '
        'PicJiki3_Bfr00
        '
        Me.PicJiki3_Bfr00.Location = New System.Drawing.Point(578, 34)
        Me.PicJiki3_Bfr00.Name = "PicJiki3_Bfr00"
        Me.PicJiki3_Bfr00.Size = New System.Drawing.Size(17, 18)
        Me.PicJiki3_Bfr00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki3_Bfr00.TabIndex = 24
        Me.PicJiki3_Bfr00.TabStop = False
        Me.PicJiki3_Bfr00.Visible = False
        '
        'PicJiki3_Bfr00_Bkf00
        '
        Me.PicJiki3_Bfr00_Bkf00.Location = New System.Drawing.Point(601, 34)
        Me.PicJiki3_Bfr00_Bkf00.Name = "PicJiki3_Bfr00_Bkf00"
        Me.PicJiki3_Bfr00_Bkf00.Size = New System.Drawing.Size(18, 18)
        Me.PicJiki3_Bfr00_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki3_Bfr00_Bkf00.TabIndex = 25
        Me.PicJiki3_Bfr00_Bkf00.TabStop = False
        Me.PicJiki3_Bfr00_Bkf00.Visible = False
        '
        'PicJiki2_Bfr00_Shot00
        '
        Me.PicJiki2_Bfr00_Shot00.Location = New System.Drawing.Point(625, 34)
        Me.PicJiki2_Bfr00_Shot00.Name = "PicJiki2_Bfr00_Shot00"
        Me.PicJiki2_Bfr00_Shot00.Size = New System.Drawing.Size(17, 18)
        Me.PicJiki2_Bfr00_Shot00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki2_Bfr00_Shot00.TabIndex = 26
        Me.PicJiki2_Bfr00_Shot00.TabStop = False
        Me.PicJiki2_Bfr00_Shot00.Visible = False
        '
        'PicJiki2_Bfr00_Shot01
        '
        Me.PicJiki2_Bfr00_Shot01.Location = New System.Drawing.Point(648, 34)
        Me.PicJiki2_Bfr00_Shot01.Name = "PicJiki2_Bfr00_Shot01"
        Me.PicJiki2_Bfr00_Shot01.Size = New System.Drawing.Size(17, 18)
        Me.PicJiki2_Bfr00_Shot01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki2_Bfr00_Shot01.TabIndex = 27
        Me.PicJiki2_Bfr00_Shot01.TabStop = False
        Me.PicJiki2_Bfr00_Shot01.Visible = False
        '
        'PicJiki3_Bfr00_Shot00
        '
        Me.PicJiki3_Bfr00_Shot00.Location = New System.Drawing.Point(671, 34)
        Me.PicJiki3_Bfr00_Shot00.Name = "PicJiki3_Bfr00_Shot00"
        Me.PicJiki3_Bfr00_Shot00.Size = New System.Drawing.Size(17, 18)
        Me.PicJiki3_Bfr00_Shot00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki3_Bfr00_Shot00.TabIndex = 28
        Me.PicJiki3_Bfr00_Shot00.TabStop = False
        Me.PicJiki3_Bfr00_Shot00.Visible = False
        '
        'PicJiki3_Bfr00_Shot01
        '
        Me.PicJiki3_Bfr00_Shot01.Location = New System.Drawing.Point(694, 34)
        Me.PicJiki3_Bfr00_Shot01.Name = "PicJiki3_Bfr00_Shot01"
        Me.PicJiki3_Bfr00_Shot01.Size = New System.Drawing.Size(16, 18)
        Me.PicJiki3_Bfr00_Shot01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki3_Bfr00_Shot01.TabIndex = 29
        Me.PicJiki3_Bfr00_Shot01.TabStop = False
        Me.PicJiki3_Bfr00_Shot01.Visible = False
        '
        'PicJiki3_Bfr00_Shot02
        '
        Me.PicJiki3_Bfr00_Shot02.Location = New System.Drawing.Point(716, 34)
        Me.PicJiki3_Bfr00_Shot02.Name = "PicJiki3_Bfr00_Shot02"
        Me.PicJiki3_Bfr00_Shot02.Size = New System.Drawing.Size(18, 18)
        Me.PicJiki3_Bfr00_Shot02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki3_Bfr00_Shot02.TabIndex = 30
        Me.PicJiki3_Bfr00_Shot02.TabStop = False
        Me.PicJiki3_Bfr00_Shot02.Visible = False
        '
        'PicZak1
        '
        Me.PicZak1.Location = New System.Drawing.Point(740, 34)
        Me.PicZak1.Name = "PicZak1"
        Me.PicZak1.Size = New System.Drawing.Size(18, 18)
        Me.PicZak1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1.TabIndex = 31
        Me.PicZak1.TabStop = False
        Me.PicZak1.Visible = False
        '
        'PicZbak5b
        '
        Me.PicZbak5b.Location = New System.Drawing.Point(764, 34)
        Me.PicZbak5b.Name = "PicZbak5b"
        Me.PicZbak5b.Size = New System.Drawing.Size(18, 18)
        Me.PicZbak5b.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZbak5b.TabIndex = 32
        Me.PicZbak5b.TabStop = False
        Me.PicZbak5b.Visible = False
        '
        'PicZbak5b_y
        '
        Me.PicZbak5b_y.Location = New System.Drawing.Point(788, 34)
        Me.PicZbak5b_y.Name = "PicZbak5b_y"
        Me.PicZbak5b_y.Size = New System.Drawing.Size(17, 18)
        Me.PicZbak5b_y.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZbak5b_y.TabIndex = 33
        Me.PicZbak5b_y.TabStop = False
        Me.PicZbak5b_y.Visible = False
        '
        'PicZbak5bb
        '
        Me.PicZbak5bb.Location = New System.Drawing.Point(811, 34)
        Me.PicZbak5bb.Name = "PicZbak5bb"
        Me.PicZbak5bb.Size = New System.Drawing.Size(17, 18)
        Me.PicZbak5bb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZbak5bb.TabIndex = 34
        Me.PicZbak5bb.TabStop = False
        Me.PicZbak5bb.Visible = False
        '
        'PicZak1_Bkf00
        '
        Me.PicZak1_Bkf00.Location = New System.Drawing.Point(834, 34)
        Me.PicZak1_Bkf00.Name = "PicZak1_Bkf00"
        Me.PicZak1_Bkf00.Size = New System.Drawing.Size(16, 18)
        Me.PicZak1_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_Bkf00.TabIndex = 35
        Me.PicZak1_Bkf00.TabStop = False
        Me.PicZak1_Bkf00.Visible = False
        '
        'PicZak1_Val00
        '
        Me.PicZak1_Val00.Location = New System.Drawing.Point(856, 34)
        Me.PicZak1_Val00.Name = "PicZak1_Val00"
        Me.PicZak1_Val00.Size = New System.Drawing.Size(17, 18)
        Me.PicZak1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_Val00.TabIndex = 36
        Me.PicZak1_Val00.TabStop = False
        Me.PicZak1_Val00.Visible = False
        '
        'PicZak1_Val01
        '
        Me.PicZak1_Val01.Location = New System.Drawing.Point(879, 34)
        Me.PicZak1_Val01.Name = "PicZak1_Val01"
        Me.PicZak1_Val01.Size = New System.Drawing.Size(16, 18)
        Me.PicZak1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_Val01.TabIndex = 37
        Me.PicZak1_Val01.TabStop = False
        Me.PicZak1_Val01.Visible = False
        '
        'PicSt1_Sfs0_0
        '
        Me.PicSt1_Sfs0_0.Location = New System.Drawing.Point(901, 34)
        Me.PicSt1_Sfs0_0.Name = "PicSt1_Sfs0_0"
        Me.PicSt1_Sfs0_0.Size = New System.Drawing.Size(16, 18)
        Me.PicSt1_Sfs0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs0_0.TabIndex = 38
        Me.PicSt1_Sfs0_0.TabStop = False
        Me.PicSt1_Sfs0_0.Visible = False
        '
        'PicSt1_Sfs0_1
        '
        Me.PicSt1_Sfs0_1.Location = New System.Drawing.Point(923, 34)
        Me.PicSt1_Sfs0_1.Name = "PicSt1_Sfs0_1"
        Me.PicSt1_Sfs0_1.Size = New System.Drawing.Size(18, 18)
        Me.PicSt1_Sfs0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs0_1.TabIndex = 39
        Me.PicSt1_Sfs0_1.TabStop = False
        Me.PicSt1_Sfs0_1.Visible = False
        '
        'PicSt1_Sfs0_2
        '
        Me.PicSt1_Sfs0_2.Location = New System.Drawing.Point(947, 34)
        Me.PicSt1_Sfs0_2.Name = "PicSt1_Sfs0_2"
        Me.PicSt1_Sfs0_2.Size = New System.Drawing.Size(17, 18)
        Me.PicSt1_Sfs0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs0_2.TabIndex = 40
        Me.PicSt1_Sfs0_2.TabStop = False
        Me.PicSt1_Sfs0_2.Visible = False
        '
        'PicSt1_Sfs0_0_Bkf00
        '
        Me.PicSt1_Sfs0_0_Bkf00.Location = New System.Drawing.Point(970, 34)
        Me.PicSt1_Sfs0_0_Bkf00.Name = "PicSt1_Sfs0_0_Bkf00"
        Me.PicSt1_Sfs0_0_Bkf00.Size = New System.Drawing.Size(16, 18)
        Me.PicSt1_Sfs0_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs0_0_Bkf00.TabIndex = 41
        Me.PicSt1_Sfs0_0_Bkf00.TabStop = False
        Me.PicSt1_Sfs0_0_Bkf00.Visible = False
        '
        'PicSt1_Sfs0_0_Bkf01
        '
        Me.PicSt1_Sfs0_0_Bkf01.Location = New System.Drawing.Point(992, 34)
        Me.PicSt1_Sfs0_0_Bkf01.Name = "PicSt1_Sfs0_0_Bkf01"
        Me.PicSt1_Sfs0_0_Bkf01.Size = New System.Drawing.Size(18, 18)
        Me.PicSt1_Sfs0_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs0_0_Bkf01.TabIndex = 42
        Me.PicSt1_Sfs0_0_Bkf01.TabStop = False
        Me.PicSt1_Sfs0_0_Bkf01.Visible = False
        '
        'PicSt1_Sfs0_0_Val00
        '
        Me.PicSt1_Sfs0_0_Val00.Location = New System.Drawing.Point(1016, 34)
        Me.PicSt1_Sfs0_0_Val00.Name = "PicSt1_Sfs0_0_Val00"
        Me.PicSt1_Sfs0_0_Val00.Size = New System.Drawing.Size(16, 18)
        Me.PicSt1_Sfs0_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs0_0_Val00.TabIndex = 43
        Me.PicSt1_Sfs0_0_Val00.TabStop = False
        Me.PicSt1_Sfs0_0_Val00.Visible = False
        '
        'PicSt1_Sfs0_0_Val01
        '
        Me.PicSt1_Sfs0_0_Val01.Location = New System.Drawing.Point(1038, 34)
        Me.PicSt1_Sfs0_0_Val01.Name = "PicSt1_Sfs0_0_Val01"
        Me.PicSt1_Sfs0_0_Val01.Size = New System.Drawing.Size(18, 18)
        Me.PicSt1_Sfs0_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs0_0_Val01.TabIndex = 44
        Me.PicSt1_Sfs0_0_Val01.TabStop = False
        Me.PicSt1_Sfs0_0_Val01.Visible = False
        '
        'PicSt1_Sfs0_2_Bkf00
        '
        Me.PicSt1_Sfs0_2_Bkf00.Location = New System.Drawing.Point(1062, 34)
        Me.PicSt1_Sfs0_2_Bkf00.Name = "PicSt1_Sfs0_2_Bkf00"
        Me.PicSt1_Sfs0_2_Bkf00.Size = New System.Drawing.Size(17, 18)
        Me.PicSt1_Sfs0_2_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs0_2_Bkf00.TabIndex = 45
        Me.PicSt1_Sfs0_2_Bkf00.TabStop = False
        Me.PicSt1_Sfs0_2_Bkf00.Visible = False
        '
        'PicSt1_Sfs0_0_Val02
        '
        Me.PicSt1_Sfs0_0_Val02.Location = New System.Drawing.Point(1085, 34)
        Me.PicSt1_Sfs0_0_Val02.Name = "PicSt1_Sfs0_0_Val02"
        Me.PicSt1_Sfs0_0_Val02.Size = New System.Drawing.Size(18, 18)
        Me.PicSt1_Sfs0_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs0_0_Val02.TabIndex = 46
        Me.PicSt1_Sfs0_0_Val02.TabStop = False
        Me.PicSt1_Sfs0_0_Val02.Visible = False
        '
        'PicSt1_Sfs0_1_Val00
        '
        Me.PicSt1_Sfs0_1_Val00.Location = New System.Drawing.Point(1109, 34)
        Me.PicSt1_Sfs0_1_Val00.Name = "PicSt1_Sfs0_1_Val00"
        Me.PicSt1_Sfs0_1_Val00.Size = New System.Drawing.Size(18, 18)
        Me.PicSt1_Sfs0_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs0_1_Val00.TabIndex = 47
        Me.PicSt1_Sfs0_1_Val00.TabStop = False
        Me.PicSt1_Sfs0_1_Val00.Visible = False
        '
        'PicSt1_Sfs0_2_Val00
        '
        Me.PicSt1_Sfs0_2_Val00.Location = New System.Drawing.Point(1133, 34)
        Me.PicSt1_Sfs0_2_Val00.Name = "PicSt1_Sfs0_2_Val00"
        Me.PicSt1_Sfs0_2_Val00.Size = New System.Drawing.Size(18, 18)
        Me.PicSt1_Sfs0_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs0_2_Val00.TabIndex = 48
        Me.PicSt1_Sfs0_2_Val00.TabStop = False
        Me.PicSt1_Sfs0_2_Val00.Visible = False
        '
        'PicSt1_Sfs0_2_Val01
        '
        Me.PicSt1_Sfs0_2_Val01.Location = New System.Drawing.Point(1157, 34)
        Me.PicSt1_Sfs0_2_Val01.Name = "PicSt1_Sfs0_2_Val01"
        Me.PicSt1_Sfs0_2_Val01.Size = New System.Drawing.Size(18, 18)
        Me.PicSt1_Sfs0_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs0_2_Val01.TabIndex = 49
        Me.PicSt1_Sfs0_2_Val01.TabStop = False
        Me.PicSt1_Sfs0_2_Val01.Visible = False
        '
        'PicSt1_Sfs0_2_Val02
        '
        Me.PicSt1_Sfs0_2_Val02.Location = New System.Drawing.Point(1181, 34)
        Me.PicSt1_Sfs0_2_Val02.Name = "PicSt1_Sfs0_2_Val02"
        Me.PicSt1_Sfs0_2_Val02.Size = New System.Drawing.Size(18, 18)
        Me.PicSt1_Sfs0_2_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs0_2_Val02.TabIndex = 50
        Me.PicSt1_Sfs0_2_Val02.TabStop = False
        Me.PicSt1_Sfs0_2_Val02.Visible = False
        '
        'PicSt1_Sfs2_1
        '
        Me.PicSt1_Sfs2_1.Location = New System.Drawing.Point(1205, 34)
        Me.PicSt1_Sfs2_1.Name = "PicSt1_Sfs2_1"
        Me.PicSt1_Sfs2_1.Size = New System.Drawing.Size(18, 18)
        Me.PicSt1_Sfs2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs2_1.TabIndex = 51
        Me.PicSt1_Sfs2_1.TabStop = False
        Me.PicSt1_Sfs2_1.Visible = False
        '
        'PicSt1_Sfs2_2
        '
        Me.PicSt1_Sfs2_2.Location = New System.Drawing.Point(1229, 34)
        Me.PicSt1_Sfs2_2.Name = "PicSt1_Sfs2_2"
        Me.PicSt1_Sfs2_2.Size = New System.Drawing.Size(21, 18)
        Me.PicSt1_Sfs2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs2_2.TabIndex = 52
        Me.PicSt1_Sfs2_2.TabStop = False
        Me.PicSt1_Sfs2_2.Visible = False
        '
        'PicSt1_Sfs2_3
        '
        Me.PicSt1_Sfs2_3.Location = New System.Drawing.Point(0, 58)
        Me.PicSt1_Sfs2_3.Name = "PicSt1_Sfs2_3"
        Me.PicSt1_Sfs2_3.Size = New System.Drawing.Size(21, 19)
        Me.PicSt1_Sfs2_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs2_3.TabIndex = 53
        Me.PicSt1_Sfs2_3.TabStop = False
        Me.PicSt1_Sfs2_3.Visible = False
        '
        'PicSt1_Sfs2_4
        '
        Me.PicSt1_Sfs2_4.Location = New System.Drawing.Point(27, 58)
        Me.PicSt1_Sfs2_4.Name = "PicSt1_Sfs2_4"
        Me.PicSt1_Sfs2_4.Size = New System.Drawing.Size(21, 19)
        Me.PicSt1_Sfs2_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs2_4.TabIndex = 54
        Me.PicSt1_Sfs2_4.TabStop = False
        Me.PicSt1_Sfs2_4.Visible = False
        '
        'PicSt1_Sfs2_5
        '
        Me.PicSt1_Sfs2_5.Location = New System.Drawing.Point(54, 58)
        Me.PicSt1_Sfs2_5.Name = "PicSt1_Sfs2_5"
        Me.PicSt1_Sfs2_5.Size = New System.Drawing.Size(21, 19)
        Me.PicSt1_Sfs2_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs2_5.TabIndex = 55
        Me.PicSt1_Sfs2_5.TabStop = False
        Me.PicSt1_Sfs2_5.Visible = False
        '
        'PicSt1_Sfs2_6
        '
        Me.PicSt1_Sfs2_6.Location = New System.Drawing.Point(81, 58)
        Me.PicSt1_Sfs2_6.Name = "PicSt1_Sfs2_6"
        Me.PicSt1_Sfs2_6.Size = New System.Drawing.Size(20, 19)
        Me.PicSt1_Sfs2_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs2_6.TabIndex = 56
        Me.PicSt1_Sfs2_6.TabStop = False
        Me.PicSt1_Sfs2_6.Visible = False
        '
        'PicSt1_Sfs2_7
        '
        Me.PicSt1_Sfs2_7.Location = New System.Drawing.Point(107, 58)
        Me.PicSt1_Sfs2_7.Name = "PicSt1_Sfs2_7"
        Me.PicSt1_Sfs2_7.Size = New System.Drawing.Size(20, 19)
        Me.PicSt1_Sfs2_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs2_7.TabIndex = 57
        Me.PicSt1_Sfs2_7.TabStop = False
        Me.PicSt1_Sfs2_7.Visible = False
        '
        'PicSt1_Sfs2_8
        '
        Me.PicSt1_Sfs2_8.Location = New System.Drawing.Point(133, 58)
        Me.PicSt1_Sfs2_8.Name = "PicSt1_Sfs2_8"
        Me.PicSt1_Sfs2_8.Size = New System.Drawing.Size(17, 19)
        Me.PicSt1_Sfs2_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs2_8.TabIndex = 58
        Me.PicSt1_Sfs2_8.TabStop = False
        Me.PicSt1_Sfs2_8.Visible = False
        '
        'PicSt1_Sfs2_9
        '
        Me.PicSt1_Sfs2_9.Location = New System.Drawing.Point(156, 58)
        Me.PicSt1_Sfs2_9.Name = "PicSt1_Sfs2_9"
        Me.PicSt1_Sfs2_9.Size = New System.Drawing.Size(17, 19)
        Me.PicSt1_Sfs2_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs2_9.TabIndex = 59
        Me.PicSt1_Sfs2_9.TabStop = False
        Me.PicSt1_Sfs2_9.Visible = False
        '
        'PicSt1_Sfs2_11
        '
        Me.PicSt1_Sfs2_11.Location = New System.Drawing.Point(179, 58)
        Me.PicSt1_Sfs2_11.Name = "PicSt1_Sfs2_11"
        Me.PicSt1_Sfs2_11.Size = New System.Drawing.Size(21, 19)
        Me.PicSt1_Sfs2_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs2_11.TabIndex = 60
        Me.PicSt1_Sfs2_11.TabStop = False
        Me.PicSt1_Sfs2_11.Visible = False
        '
        'PicSt1_Sfs2_10
        '
        Me.PicSt1_Sfs2_10.Location = New System.Drawing.Point(206, 58)
        Me.PicSt1_Sfs2_10.Name = "PicSt1_Sfs2_10"
        Me.PicSt1_Sfs2_10.Size = New System.Drawing.Size(17, 19)
        Me.PicSt1_Sfs2_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs2_10.TabIndex = 61
        Me.PicSt1_Sfs2_10.TabStop = False
        Me.PicSt1_Sfs2_10.Visible = False
        '
        'PicSt1_Sfs2_8_Bkf00
        '
        Me.PicSt1_Sfs2_8_Bkf00.Location = New System.Drawing.Point(229, 58)
        Me.PicSt1_Sfs2_8_Bkf00.Name = "PicSt1_Sfs2_8_Bkf00"
        Me.PicSt1_Sfs2_8_Bkf00.Size = New System.Drawing.Size(18, 19)
        Me.PicSt1_Sfs2_8_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs2_8_Bkf00.TabIndex = 62
        Me.PicSt1_Sfs2_8_Bkf00.TabStop = False
        Me.PicSt1_Sfs2_8_Bkf00.Visible = False
        '
        'PicSt1_Sfs2_7_Bkf00
        '
        Me.PicSt1_Sfs2_7_Bkf00.Location = New System.Drawing.Point(253, 58)
        Me.PicSt1_Sfs2_7_Bkf00.Name = "PicSt1_Sfs2_7_Bkf00"
        Me.PicSt1_Sfs2_7_Bkf00.Size = New System.Drawing.Size(16, 19)
        Me.PicSt1_Sfs2_7_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs2_7_Bkf00.TabIndex = 63
        Me.PicSt1_Sfs2_7_Bkf00.TabStop = False
        Me.PicSt1_Sfs2_7_Bkf00.Visible = False
        '
        'PicSt1_Sfs2_11_Val00
        '
        Me.PicSt1_Sfs2_11_Val00.Location = New System.Drawing.Point(275, 58)
        Me.PicSt1_Sfs2_11_Val00.Name = "PicSt1_Sfs2_11_Val00"
        Me.PicSt1_Sfs2_11_Val00.Size = New System.Drawing.Size(17, 19)
        Me.PicSt1_Sfs2_11_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs2_11_Val00.TabIndex = 64
        Me.PicSt1_Sfs2_11_Val00.TabStop = False
        Me.PicSt1_Sfs2_11_Val00.Visible = False
        '
        'PicSt1_Sfs2_7_Val00
        '
        Me.PicSt1_Sfs2_7_Val00.Location = New System.Drawing.Point(298, 58)
        Me.PicSt1_Sfs2_7_Val00.Name = "PicSt1_Sfs2_7_Val00"
        Me.PicSt1_Sfs2_7_Val00.Size = New System.Drawing.Size(17, 19)
        Me.PicSt1_Sfs2_7_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs2_7_Val00.TabIndex = 65
        Me.PicSt1_Sfs2_7_Val00.TabStop = False
        Me.PicSt1_Sfs2_7_Val00.Visible = False
        '
        'PicSt1_Sfs2_7_Val01
        '
        Me.PicSt1_Sfs2_7_Val01.Location = New System.Drawing.Point(321, 58)
        Me.PicSt1_Sfs2_7_Val01.Name = "PicSt1_Sfs2_7_Val01"
        Me.PicSt1_Sfs2_7_Val01.Size = New System.Drawing.Size(18, 19)
        Me.PicSt1_Sfs2_7_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs2_7_Val01.TabIndex = 66
        Me.PicSt1_Sfs2_7_Val01.TabStop = False
        Me.PicSt1_Sfs2_7_Val01.Visible = False
        '
        'PicSt1_Sfs2_5_Val00
        '
        Me.PicSt1_Sfs2_5_Val00.Location = New System.Drawing.Point(345, 58)
        Me.PicSt1_Sfs2_5_Val00.Name = "PicSt1_Sfs2_5_Val00"
        Me.PicSt1_Sfs2_5_Val00.Size = New System.Drawing.Size(17, 19)
        Me.PicSt1_Sfs2_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs2_5_Val00.TabIndex = 67
        Me.PicSt1_Sfs2_5_Val00.TabStop = False
        Me.PicSt1_Sfs2_5_Val00.Visible = False
        '
        'PicSt1_Sfs2_5_Val01
        '
        Me.PicSt1_Sfs2_5_Val01.Location = New System.Drawing.Point(368, 58)
        Me.PicSt1_Sfs2_5_Val01.Name = "PicSt1_Sfs2_5_Val01"
        Me.PicSt1_Sfs2_5_Val01.Size = New System.Drawing.Size(17, 19)
        Me.PicSt1_Sfs2_5_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs2_5_Val01.TabIndex = 68
        Me.PicSt1_Sfs2_5_Val01.TabStop = False
        Me.PicSt1_Sfs2_5_Val01.Visible = False
        '
        'PicJikiSuu1234
        '
        Me.PicJikiSuu1234.Location = New System.Drawing.Point(391, 58)
        Me.PicJikiSuu1234.Name = "PicJikiSuu1234"
        Me.PicJikiSuu1234.Size = New System.Drawing.Size(17, 19)
        Me.PicJikiSuu1234.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJikiSuu1234.TabIndex = 69
        Me.PicJikiSuu1234.TabStop = False
        Me.PicJikiSuu1234.Visible = False
        '
        'PicKabegami00
        '
        Me.PicKabegami00.Location = New System.Drawing.Point(414, 58)
        Me.PicKabegami00.Name = "PicKabegami00"
        Me.PicKabegami00.Size = New System.Drawing.Size(17, 19)
        Me.PicKabegami00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKabegami00.TabIndex = 70
        Me.PicKabegami00.TabStop = False
        Me.PicKabegami00.Visible = False
        '
        'PicSt1_Sfs3_1
        '
        Me.PicSt1_Sfs3_1.Location = New System.Drawing.Point(437, 58)
        Me.PicSt1_Sfs3_1.Name = "PicSt1_Sfs3_1"
        Me.PicSt1_Sfs3_1.Size = New System.Drawing.Size(18, 19)
        Me.PicSt1_Sfs3_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs3_1.TabIndex = 71
        Me.PicSt1_Sfs3_1.TabStop = False
        Me.PicSt1_Sfs3_1.Visible = False
        '
        'PicSt1_Sfs3_2
        '
        Me.PicSt1_Sfs3_2.Location = New System.Drawing.Point(461, 58)
        Me.PicSt1_Sfs3_2.Name = "PicSt1_Sfs3_2"
        Me.PicSt1_Sfs3_2.Size = New System.Drawing.Size(17, 19)
        Me.PicSt1_Sfs3_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs3_2.TabIndex = 72
        Me.PicSt1_Sfs3_2.TabStop = False
        Me.PicSt1_Sfs3_2.Visible = False
        '
        'PicSt1_Sfs3_3
        '
        Me.PicSt1_Sfs3_3.Location = New System.Drawing.Point(484, 58)
        Me.PicSt1_Sfs3_3.Name = "PicSt1_Sfs3_3"
        Me.PicSt1_Sfs3_3.Size = New System.Drawing.Size(16, 19)
        Me.PicSt1_Sfs3_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs3_3.TabIndex = 73
        Me.PicSt1_Sfs3_3.TabStop = False
        Me.PicSt1_Sfs3_3.Visible = False
        '
        'PicSt1_Sfs3_4
        '
        Me.PicSt1_Sfs3_4.Location = New System.Drawing.Point(506, 58)
        Me.PicSt1_Sfs3_4.Name = "PicSt1_Sfs3_4"
        Me.PicSt1_Sfs3_4.Size = New System.Drawing.Size(17, 19)
        Me.PicSt1_Sfs3_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs3_4.TabIndex = 74
        Me.PicSt1_Sfs3_4.TabStop = False
        Me.PicSt1_Sfs3_4.Visible = False
        '
        'PicSt1_Sfs3_5
        '
        Me.PicSt1_Sfs3_5.Location = New System.Drawing.Point(529, 58)
        Me.PicSt1_Sfs3_5.Name = "PicSt1_Sfs3_5"
        Me.PicSt1_Sfs3_5.Size = New System.Drawing.Size(18, 19)
        Me.PicSt1_Sfs3_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs3_5.TabIndex = 75
        Me.PicSt1_Sfs3_5.TabStop = False
        Me.PicSt1_Sfs3_5.Visible = False
        '
        'PicSt1_Sfs3_1_Bkf00
        '
        Me.PicSt1_Sfs3_1_Bkf00.Location = New System.Drawing.Point(553, 58)
        Me.PicSt1_Sfs3_1_Bkf00.Name = "PicSt1_Sfs3_1_Bkf00"
        Me.PicSt1_Sfs3_1_Bkf00.Size = New System.Drawing.Size(19, 19)
        Me.PicSt1_Sfs3_1_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs3_1_Bkf00.TabIndex = 76
        Me.PicSt1_Sfs3_1_Bkf00.TabStop = False
        Me.PicSt1_Sfs3_1_Bkf00.Visible = False
        '
        'PicSt1_Sfs3_0_Val00
        '
        Me.PicSt1_Sfs3_0_Val00.Location = New System.Drawing.Point(578, 58)
        Me.PicSt1_Sfs3_0_Val00.Name = "PicSt1_Sfs3_0_Val00"
        Me.PicSt1_Sfs3_0_Val00.Size = New System.Drawing.Size(17, 19)
        Me.PicSt1_Sfs3_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs3_0_Val00.TabIndex = 77
        Me.PicSt1_Sfs3_0_Val00.TabStop = False
        Me.PicSt1_Sfs3_0_Val00.Visible = False
        '
        'PicSt1_Sfs3_1_Val00
        '
        Me.PicSt1_Sfs3_1_Val00.Location = New System.Drawing.Point(601, 58)
        Me.PicSt1_Sfs3_1_Val00.Name = "PicSt1_Sfs3_1_Val00"
        Me.PicSt1_Sfs3_1_Val00.Size = New System.Drawing.Size(18, 19)
        Me.PicSt1_Sfs3_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs3_1_Val00.TabIndex = 78
        Me.PicSt1_Sfs3_1_Val00.TabStop = False
        Me.PicSt1_Sfs3_1_Val00.Visible = False
        '
        'PicSt1_Sfs3_1_Val01
        '
        Me.PicSt1_Sfs3_1_Val01.Location = New System.Drawing.Point(625, 58)
        Me.PicSt1_Sfs3_1_Val01.Name = "PicSt1_Sfs3_1_Val01"
        Me.PicSt1_Sfs3_1_Val01.Size = New System.Drawing.Size(17, 19)
        Me.PicSt1_Sfs3_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs3_1_Val01.TabIndex = 79
        Me.PicSt1_Sfs3_1_Val01.TabStop = False
        Me.PicSt1_Sfs3_1_Val01.Visible = False
        '
        'PicSt1_Sfs3_2_Val00
        '
        Me.PicSt1_Sfs3_2_Val00.Location = New System.Drawing.Point(648, 58)
        Me.PicSt1_Sfs3_2_Val00.Name = "PicSt1_Sfs3_2_Val00"
        Me.PicSt1_Sfs3_2_Val00.Size = New System.Drawing.Size(17, 19)
        Me.PicSt1_Sfs3_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs3_2_Val00.TabIndex = 80
        Me.PicSt1_Sfs3_2_Val00.TabStop = False
        Me.PicSt1_Sfs3_2_Val00.Visible = False
        '
        'PicSt1_Sfs3_5_Val00
        '
        Me.PicSt1_Sfs3_5_Val00.Location = New System.Drawing.Point(671, 58)
        Me.PicSt1_Sfs3_5_Val00.Name = "PicSt1_Sfs3_5_Val00"
        Me.PicSt1_Sfs3_5_Val00.Size = New System.Drawing.Size(17, 19)
        Me.PicSt1_Sfs3_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs3_5_Val00.TabIndex = 81
        Me.PicSt1_Sfs3_5_Val00.TabStop = False
        Me.PicSt1_Sfs3_5_Val00.Visible = False
        '
        'PicSt1_Sfs4_6
        '
        Me.PicSt1_Sfs4_6.Location = New System.Drawing.Point(694, 58)
        Me.PicSt1_Sfs4_6.Name = "PicSt1_Sfs4_6"
        Me.PicSt1_Sfs4_6.Size = New System.Drawing.Size(16, 19)
        Me.PicSt1_Sfs4_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs4_6.TabIndex = 82
        Me.PicSt1_Sfs4_6.TabStop = False
        Me.PicSt1_Sfs4_6.Visible = False
        '
        'PicSt1_Sfs4_7
        '
        Me.PicSt1_Sfs4_7.Location = New System.Drawing.Point(716, 58)
        Me.PicSt1_Sfs4_7.Name = "PicSt1_Sfs4_7"
        Me.PicSt1_Sfs4_7.Size = New System.Drawing.Size(18, 19)
        Me.PicSt1_Sfs4_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs4_7.TabIndex = 83
        Me.PicSt1_Sfs4_7.TabStop = False
        Me.PicSt1_Sfs4_7.Visible = False
        '
        'PicSt1_Sfs4_8
        '
        Me.PicSt1_Sfs4_8.Location = New System.Drawing.Point(740, 58)
        Me.PicSt1_Sfs4_8.Name = "PicSt1_Sfs4_8"
        Me.PicSt1_Sfs4_8.Size = New System.Drawing.Size(18, 19)
        Me.PicSt1_Sfs4_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs4_8.TabIndex = 84
        Me.PicSt1_Sfs4_8.TabStop = False
        Me.PicSt1_Sfs4_8.Visible = False
        '
        'PicSt1_Sfs4_9
        '
        Me.PicSt1_Sfs4_9.Location = New System.Drawing.Point(764, 58)
        Me.PicSt1_Sfs4_9.Name = "PicSt1_Sfs4_9"
        Me.PicSt1_Sfs4_9.Size = New System.Drawing.Size(18, 19)
        Me.PicSt1_Sfs4_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs4_9.TabIndex = 85
        Me.PicSt1_Sfs4_9.TabStop = False
        Me.PicSt1_Sfs4_9.Visible = False
        '
        'PicSt1_Sfs4_6_Bkf00
        '
        Me.PicSt1_Sfs4_6_Bkf00.Location = New System.Drawing.Point(788, 58)
        Me.PicSt1_Sfs4_6_Bkf00.Name = "PicSt1_Sfs4_6_Bkf00"
        Me.PicSt1_Sfs4_6_Bkf00.Size = New System.Drawing.Size(17, 19)
        Me.PicSt1_Sfs4_6_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs4_6_Bkf00.TabIndex = 86
        Me.PicSt1_Sfs4_6_Bkf00.TabStop = False
        Me.PicSt1_Sfs4_6_Bkf00.Visible = False
        '
        'PicSt1_Sfs4_9_Bkf00
        '
        Me.PicSt1_Sfs4_9_Bkf00.Location = New System.Drawing.Point(811, 58)
        Me.PicSt1_Sfs4_9_Bkf00.Name = "PicSt1_Sfs4_9_Bkf00"
        Me.PicSt1_Sfs4_9_Bkf00.Size = New System.Drawing.Size(17, 19)
        Me.PicSt1_Sfs4_9_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs4_9_Bkf00.TabIndex = 87
        Me.PicSt1_Sfs4_9_Bkf00.TabStop = False
        Me.PicSt1_Sfs4_9_Bkf00.Visible = False
        '
        'PicSt1_Sfs3_0_Val01
        '
        Me.PicSt1_Sfs3_0_Val01.Location = New System.Drawing.Point(834, 58)
        Me.PicSt1_Sfs3_0_Val01.Name = "PicSt1_Sfs3_0_Val01"
        Me.PicSt1_Sfs3_0_Val01.Size = New System.Drawing.Size(16, 19)
        Me.PicSt1_Sfs3_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs3_0_Val01.TabIndex = 88
        Me.PicSt1_Sfs3_0_Val01.TabStop = False
        Me.PicSt1_Sfs3_0_Val01.Visible = False
        '
        'PicSt1_Sfs4_6_Val00
        '
        Me.PicSt1_Sfs4_6_Val00.Location = New System.Drawing.Point(856, 58)
        Me.PicSt1_Sfs4_6_Val00.Name = "PicSt1_Sfs4_6_Val00"
        Me.PicSt1_Sfs4_6_Val00.Size = New System.Drawing.Size(17, 19)
        Me.PicSt1_Sfs4_6_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs4_6_Val00.TabIndex = 89
        Me.PicSt1_Sfs4_6_Val00.TabStop = False
        Me.PicSt1_Sfs4_6_Val00.Visible = False
        '
        'PicSt1_Sfs3_5_Val01
        '
        Me.PicSt1_Sfs3_5_Val01.Location = New System.Drawing.Point(879, 58)
        Me.PicSt1_Sfs3_5_Val01.Name = "PicSt1_Sfs3_5_Val01"
        Me.PicSt1_Sfs3_5_Val01.Size = New System.Drawing.Size(16, 19)
        Me.PicSt1_Sfs3_5_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs3_5_Val01.TabIndex = 90
        Me.PicSt1_Sfs3_5_Val01.TabStop = False
        Me.PicSt1_Sfs3_5_Val01.Visible = False
        '
        'PicSt1_Sfs4_9_Val00
        '
        Me.PicSt1_Sfs4_9_Val00.Location = New System.Drawing.Point(901, 58)
        Me.PicSt1_Sfs4_9_Val00.Name = "PicSt1_Sfs4_9_Val00"
        Me.PicSt1_Sfs4_9_Val00.Size = New System.Drawing.Size(16, 19)
        Me.PicSt1_Sfs4_9_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs4_9_Val00.TabIndex = 91
        Me.PicSt1_Sfs4_9_Val00.TabStop = False
        Me.PicSt1_Sfs4_9_Val00.Visible = False
        '
        'PicSt1_Sfs4_7_Val00
        '
        Me.PicSt1_Sfs4_7_Val00.Location = New System.Drawing.Point(923, 58)
        Me.PicSt1_Sfs4_7_Val00.Name = "PicSt1_Sfs4_7_Val00"
        Me.PicSt1_Sfs4_7_Val00.Size = New System.Drawing.Size(18, 19)
        Me.PicSt1_Sfs4_7_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Sfs4_7_Val00.TabIndex = 92
        Me.PicSt1_Sfs4_7_Val00.TabStop = False
        Me.PicSt1_Sfs4_7_Val00.Visible = False
        '
        'PicSt1_Fbs0_1
        '
        Me.PicSt1_Fbs0_1.Location = New System.Drawing.Point(947, 58)
        Me.PicSt1_Fbs0_1.Name = "PicSt1_Fbs0_1"
        Me.PicSt1_Fbs0_1.Size = New System.Drawing.Size(17, 19)
        Me.PicSt1_Fbs0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_1.TabIndex = 93
        Me.PicSt1_Fbs0_1.TabStop = False
        Me.PicSt1_Fbs0_1.Visible = False
        '
        'PicSt1_Fbs0_2
        '
        Me.PicSt1_Fbs0_2.Location = New System.Drawing.Point(970, 58)
        Me.PicSt1_Fbs0_2.Name = "PicSt1_Fbs0_2"
        Me.PicSt1_Fbs0_2.Size = New System.Drawing.Size(16, 19)
        Me.PicSt1_Fbs0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_2.TabIndex = 94
        Me.PicSt1_Fbs0_2.TabStop = False
        Me.PicSt1_Fbs0_2.Visible = False
        '
        'PicSt1_Fbs0_3
        '
        Me.PicSt1_Fbs0_3.Location = New System.Drawing.Point(992, 58)
        Me.PicSt1_Fbs0_3.Name = "PicSt1_Fbs0_3"
        Me.PicSt1_Fbs0_3.Size = New System.Drawing.Size(18, 19)
        Me.PicSt1_Fbs0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_3.TabIndex = 95
        Me.PicSt1_Fbs0_3.TabStop = False
        Me.PicSt1_Fbs0_3.Visible = False
        '
        'PicSt1_Fbs0_4
        '
        Me.PicSt1_Fbs0_4.Location = New System.Drawing.Point(1016, 58)
        Me.PicSt1_Fbs0_4.Name = "PicSt1_Fbs0_4"
        Me.PicSt1_Fbs0_4.Size = New System.Drawing.Size(16, 19)
        Me.PicSt1_Fbs0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_4.TabIndex = 96
        Me.PicSt1_Fbs0_4.TabStop = False
        Me.PicSt1_Fbs0_4.Visible = False
        '
        'PicSt1_Fbs0_5
        '
        Me.PicSt1_Fbs0_5.Location = New System.Drawing.Point(1038, 58)
        Me.PicSt1_Fbs0_5.Name = "PicSt1_Fbs0_5"
        Me.PicSt1_Fbs0_5.Size = New System.Drawing.Size(18, 19)
        Me.PicSt1_Fbs0_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_5.TabIndex = 97
        Me.PicSt1_Fbs0_5.TabStop = False
        Me.PicSt1_Fbs0_5.Visible = False
        '
        'PicSt1_Fbs0_6
        '
        Me.PicSt1_Fbs0_6.Location = New System.Drawing.Point(1062, 58)
        Me.PicSt1_Fbs0_6.Name = "PicSt1_Fbs0_6"
        Me.PicSt1_Fbs0_6.Size = New System.Drawing.Size(17, 19)
        Me.PicSt1_Fbs0_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_6.TabIndex = 98
        Me.PicSt1_Fbs0_6.TabStop = False
        Me.PicSt1_Fbs0_6.Visible = False
        '
        'PicSt1_Fbs0_7
        '
        Me.PicSt1_Fbs0_7.Location = New System.Drawing.Point(1085, 58)
        Me.PicSt1_Fbs0_7.Name = "PicSt1_Fbs0_7"
        Me.PicSt1_Fbs0_7.Size = New System.Drawing.Size(18, 19)
        Me.PicSt1_Fbs0_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_7.TabIndex = 99
        Me.PicSt1_Fbs0_7.TabStop = False
        Me.PicSt1_Fbs0_7.Visible = False
        '
        'PicSt1_Fbs0_8
        '
        Me.PicSt1_Fbs0_8.Location = New System.Drawing.Point(1109, 58)
        Me.PicSt1_Fbs0_8.Name = "PicSt1_Fbs0_8"
        Me.PicSt1_Fbs0_8.Size = New System.Drawing.Size(18, 19)
        Me.PicSt1_Fbs0_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_8.TabIndex = 100
        Me.PicSt1_Fbs0_8.TabStop = False
        Me.PicSt1_Fbs0_8.Visible = False
        '
        'PicSt1_Fbs0_9
        '
        Me.PicSt1_Fbs0_9.Location = New System.Drawing.Point(1133, 58)
        Me.PicSt1_Fbs0_9.Name = "PicSt1_Fbs0_9"
        Me.PicSt1_Fbs0_9.Size = New System.Drawing.Size(18, 19)
        Me.PicSt1_Fbs0_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_9.TabIndex = 101
        Me.PicSt1_Fbs0_9.TabStop = False
        Me.PicSt1_Fbs0_9.Visible = False
        '
        'PicSt1_Fbs0_10
        '
        Me.PicSt1_Fbs0_10.Location = New System.Drawing.Point(1157, 58)
        Me.PicSt1_Fbs0_10.Name = "PicSt1_Fbs0_10"
        Me.PicSt1_Fbs0_10.Size = New System.Drawing.Size(18, 19)
        Me.PicSt1_Fbs0_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_10.TabIndex = 102
        Me.PicSt1_Fbs0_10.TabStop = False
        Me.PicSt1_Fbs0_10.Visible = False
        '
        'PicSt1_Fbs0_11
        '
        Me.PicSt1_Fbs0_11.Location = New System.Drawing.Point(1181, 58)
        Me.PicSt1_Fbs0_11.Name = "PicSt1_Fbs0_11"
        Me.PicSt1_Fbs0_11.Size = New System.Drawing.Size(18, 19)
        Me.PicSt1_Fbs0_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_11.TabIndex = 103
        Me.PicSt1_Fbs0_11.TabStop = False
        Me.PicSt1_Fbs0_11.Visible = False
        '
        'PicSt1_Fbs0_7_Bkf00
        '
        Me.PicSt1_Fbs0_7_Bkf00.Location = New System.Drawing.Point(1205, 58)
        Me.PicSt1_Fbs0_7_Bkf00.Name = "PicSt1_Fbs0_7_Bkf00"
        Me.PicSt1_Fbs0_7_Bkf00.Size = New System.Drawing.Size(18, 19)
        Me.PicSt1_Fbs0_7_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_7_Bkf00.TabIndex = 104
        Me.PicSt1_Fbs0_7_Bkf00.TabStop = False
        Me.PicSt1_Fbs0_7_Bkf00.Visible = False
        '
        'PicSt1_Fbs0_8_Bkf00
        '
        Me.PicSt1_Fbs0_8_Bkf00.Location = New System.Drawing.Point(1229, 58)
        Me.PicSt1_Fbs0_8_Bkf00.Name = "PicSt1_Fbs0_8_Bkf00"
        Me.PicSt1_Fbs0_8_Bkf00.Size = New System.Drawing.Size(21, 19)
        Me.PicSt1_Fbs0_8_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_8_Bkf00.TabIndex = 105
        Me.PicSt1_Fbs0_8_Bkf00.TabStop = False
        Me.PicSt1_Fbs0_8_Bkf00.Visible = False
        '
        'PicSt1_Fbs0_11_Val00
        '
        Me.PicSt1_Fbs0_11_Val00.Location = New System.Drawing.Point(0, 83)
        Me.PicSt1_Fbs0_11_Val00.Name = "PicSt1_Fbs0_11_Val00"
        Me.PicSt1_Fbs0_11_Val00.Size = New System.Drawing.Size(21, 17)
        Me.PicSt1_Fbs0_11_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_11_Val00.TabIndex = 106
        Me.PicSt1_Fbs0_11_Val00.TabStop = False
        Me.PicSt1_Fbs0_11_Val00.Visible = False
        '
        'PicSt1_Fbs0_8_Val00
        '
        Me.PicSt1_Fbs0_8_Val00.Location = New System.Drawing.Point(27, 83)
        Me.PicSt1_Fbs0_8_Val00.Name = "PicSt1_Fbs0_8_Val00"
        Me.PicSt1_Fbs0_8_Val00.Size = New System.Drawing.Size(21, 17)
        Me.PicSt1_Fbs0_8_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_8_Val00.TabIndex = 107
        Me.PicSt1_Fbs0_8_Val00.TabStop = False
        Me.PicSt1_Fbs0_8_Val00.Visible = False
        '
        'PicSt1_Fbs0_5_Val00
        '
        Me.PicSt1_Fbs0_5_Val00.Location = New System.Drawing.Point(54, 82)
        Me.PicSt1_Fbs0_5_Val00.Name = "PicSt1_Fbs0_5_Val00"
        Me.PicSt1_Fbs0_5_Val00.Size = New System.Drawing.Size(21, 18)
        Me.PicSt1_Fbs0_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_5_Val00.TabIndex = 108
        Me.PicSt1_Fbs0_5_Val00.TabStop = False
        Me.PicSt1_Fbs0_5_Val00.Visible = False
        '
        'PicSt1_Fbs0_5_Val01
        '
        Me.PicSt1_Fbs0_5_Val01.Location = New System.Drawing.Point(81, 83)
        Me.PicSt1_Fbs0_5_Val01.Name = "PicSt1_Fbs0_5_Val01"
        Me.PicSt1_Fbs0_5_Val01.Size = New System.Drawing.Size(20, 17)
        Me.PicSt1_Fbs0_5_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_5_Val01.TabIndex = 109
        Me.PicSt1_Fbs0_5_Val01.TabStop = False
        Me.PicSt1_Fbs0_5_Val01.Visible = False
        '
        'PicSt1_Fbs0_8_Val01
        '
        Me.PicSt1_Fbs0_8_Val01.Location = New System.Drawing.Point(107, 83)
        Me.PicSt1_Fbs0_8_Val01.Name = "PicSt1_Fbs0_8_Val01"
        Me.PicSt1_Fbs0_8_Val01.Size = New System.Drawing.Size(20, 17)
        Me.PicSt1_Fbs0_8_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_8_Val01.TabIndex = 110
        Me.PicSt1_Fbs0_8_Val01.TabStop = False
        Me.PicSt1_Fbs0_8_Val01.Visible = False
        '
        'PicSt1_Fbs0_8_Val02
        '
        Me.PicSt1_Fbs0_8_Val02.Location = New System.Drawing.Point(133, 83)
        Me.PicSt1_Fbs0_8_Val02.Name = "PicSt1_Fbs0_8_Val02"
        Me.PicSt1_Fbs0_8_Val02.Size = New System.Drawing.Size(17, 17)
        Me.PicSt1_Fbs0_8_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_8_Val02.TabIndex = 111
        Me.PicSt1_Fbs0_8_Val02.TabStop = False
        Me.PicSt1_Fbs0_8_Val02.Visible = False
        '
        'PicSt1_Fbs0_8_Val03
        '
        Me.PicSt1_Fbs0_8_Val03.Location = New System.Drawing.Point(156, 83)
        Me.PicSt1_Fbs0_8_Val03.Name = "PicSt1_Fbs0_8_Val03"
        Me.PicSt1_Fbs0_8_Val03.Size = New System.Drawing.Size(17, 17)
        Me.PicSt1_Fbs0_8_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_8_Val03.TabIndex = 112
        Me.PicSt1_Fbs0_8_Val03.TabStop = False
        Me.PicSt1_Fbs0_8_Val03.Visible = False
        '
        'PicSt1_Fbs0_11_Val01
        '
        Me.PicSt1_Fbs0_11_Val01.Location = New System.Drawing.Point(179, 83)
        Me.PicSt1_Fbs0_11_Val01.Name = "PicSt1_Fbs0_11_Val01"
        Me.PicSt1_Fbs0_11_Val01.Size = New System.Drawing.Size(21, 17)
        Me.PicSt1_Fbs0_11_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_11_Val01.TabIndex = 113
        Me.PicSt1_Fbs0_11_Val01.TabStop = False
        Me.PicSt1_Fbs0_11_Val01.Visible = False
        '
        'PicSt1_Fbs0_11_Val02
        '
        Me.PicSt1_Fbs0_11_Val02.Location = New System.Drawing.Point(206, 83)
        Me.PicSt1_Fbs0_11_Val02.Name = "PicSt1_Fbs0_11_Val02"
        Me.PicSt1_Fbs0_11_Val02.Size = New System.Drawing.Size(17, 17)
        Me.PicSt1_Fbs0_11_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt1_Fbs0_11_Val02.TabIndex = 114
        Me.PicSt1_Fbs0_11_Val02.TabStop = False
        Me.PicSt1_Fbs0_11_Val02.Visible = False
        '
        'PicItem0_0
        '
        Me.PicItem0_0.Location = New System.Drawing.Point(229, 83)
        Me.PicItem0_0.Name = "PicItem0_0"
        Me.PicItem0_0.Size = New System.Drawing.Size(18, 17)
        Me.PicItem0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicItem0_0.TabIndex = 115
        Me.PicItem0_0.TabStop = False
        Me.PicItem0_0.Visible = False
        '
        'PicBack1_0_0
        '
        Me.PicBack1_0_0.Location = New System.Drawing.Point(253, 83)
        Me.PicBack1_0_0.Name = "PicBack1_0_0"
        Me.PicBack1_0_0.Size = New System.Drawing.Size(16, 17)
        Me.PicBack1_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack1_0_0.TabIndex = 116
        Me.PicBack1_0_0.TabStop = False
        Me.PicBack1_0_0.Visible = False
        '
        'PicCdCg00
        '
        Me.PicCdCg00.Location = New System.Drawing.Point(275, 82)
        Me.PicCdCg00.Name = "PicCdCg00"
        Me.PicCdCg00.Size = New System.Drawing.Size(17, 18)
        Me.PicCdCg00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg00.TabIndex = 117
        Me.PicCdCg00.TabStop = False
        Me.PicCdCg00.Visible = False
        '
        'PicCdCg01
        '
        Me.PicCdCg01.Location = New System.Drawing.Point(298, 83)
        Me.PicCdCg01.Name = "PicCdCg01"
        Me.PicCdCg01.Size = New System.Drawing.Size(17, 17)
        Me.PicCdCg01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg01.TabIndex = 118
        Me.PicCdCg01.TabStop = False
        Me.PicCdCg01.Visible = False
        '
        'PicCdCg02
        '
        Me.PicCdCg02.Location = New System.Drawing.Point(321, 83)
        Me.PicCdCg02.Name = "PicCdCg02"
        Me.PicCdCg02.Size = New System.Drawing.Size(18, 17)
        Me.PicCdCg02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg02.TabIndex = 119
        Me.PicCdCg02.TabStop = False
        Me.PicCdCg02.Visible = False
        '
        'PicCdCg03
        '
        Me.PicCdCg03.Location = New System.Drawing.Point(345, 83)
        Me.PicCdCg03.Name = "PicCdCg03"
        Me.PicCdCg03.Size = New System.Drawing.Size(17, 17)
        Me.PicCdCg03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg03.TabIndex = 120
        Me.PicCdCg03.TabStop = False
        Me.PicCdCg03.Visible = False
        '
        'PicCdCg04
        '
        Me.PicCdCg04.Location = New System.Drawing.Point(368, 83)
        Me.PicCdCg04.Name = "PicCdCg04"
        Me.PicCdCg04.Size = New System.Drawing.Size(17, 17)
        Me.PicCdCg04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg04.TabIndex = 121
        Me.PicCdCg04.TabStop = False
        Me.PicCdCg04.Visible = False
        '
        'PicCdCg05
        '
        Me.PicCdCg05.Location = New System.Drawing.Point(391, 83)
        Me.PicCdCg05.Name = "PicCdCg05"
        Me.PicCdCg05.Size = New System.Drawing.Size(17, 17)
        Me.PicCdCg05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg05.TabIndex = 122
        Me.PicCdCg05.TabStop = False
        Me.PicCdCg05.Visible = False
        '
        'PicCdCg06
        '
        Me.PicCdCg06.Location = New System.Drawing.Point(414, 83)
        Me.PicCdCg06.Name = "PicCdCg06"
        Me.PicCdCg06.Size = New System.Drawing.Size(17, 17)
        Me.PicCdCg06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg06.TabIndex = 123
        Me.PicCdCg06.TabStop = False
        Me.PicCdCg06.Visible = False
        '
        'PicCdCg07
        '
        Me.PicCdCg07.Location = New System.Drawing.Point(437, 83)
        Me.PicCdCg07.Name = "PicCdCg07"
        Me.PicCdCg07.Size = New System.Drawing.Size(18, 17)
        Me.PicCdCg07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg07.TabIndex = 124
        Me.PicCdCg07.TabStop = False
        Me.PicCdCg07.Visible = False
        '
        'PicCdCg08
        '
        Me.PicCdCg08.Location = New System.Drawing.Point(461, 83)
        Me.PicCdCg08.Name = "PicCdCg08"
        Me.PicCdCg08.Size = New System.Drawing.Size(17, 17)
        Me.PicCdCg08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg08.TabIndex = 125
        Me.PicCdCg08.TabStop = False
        Me.PicCdCg08.Visible = False
        '
        'PicCdCg09
        '
        Me.PicCdCg09.Location = New System.Drawing.Point(484, 83)
        Me.PicCdCg09.Name = "PicCdCg09"
        Me.PicCdCg09.Size = New System.Drawing.Size(16, 17)
        Me.PicCdCg09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg09.TabIndex = 126
        Me.PicCdCg09.TabStop = False
        Me.PicCdCg09.Visible = False
        '
        'PicCdCg10
        '
        Me.PicCdCg10.Location = New System.Drawing.Point(506, 83)
        Me.PicCdCg10.Name = "PicCdCg10"
        Me.PicCdCg10.Size = New System.Drawing.Size(17, 17)
        Me.PicCdCg10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg10.TabIndex = 127
        Me.PicCdCg10.TabStop = False
        Me.PicCdCg10.Visible = False
        '
        'PicCdCg11
        '
        Me.PicCdCg11.Location = New System.Drawing.Point(529, 83)
        Me.PicCdCg11.Name = "PicCdCg11"
        Me.PicCdCg11.Size = New System.Drawing.Size(18, 17)
        Me.PicCdCg11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg11.TabIndex = ch_Jiki1_1_Bakuhatuen1_1_0_MAX
    End Sub

#End Region

End Class
