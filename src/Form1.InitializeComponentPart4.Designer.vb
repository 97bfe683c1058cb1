Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        PicCdCg11.TabStop = False
        PicCdCg11.Visible = False
        '
        'PicCdCg12
        '
        PicCdCg12.Location = New System.Drawing.Point(553, 83)
        PicCdCg12.Name = "PicCdCg12"
        PicCdCg12.Size = New System.Drawing.Size(19, 17)
        PicCdCg12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicCdCg12.TabIndex = 129
        PicCdCg12.TabStop = False
        PicCdCg12.Visible = False
        '
        'PicCdCg13
        '
        PicCdCg13.Location = New System.Drawing.Point(578, 83)
        PicCdCg13.Name = "PicCdCg13"
        PicCdCg13.Size = New System.Drawing.Size(17, 17)
        PicCdCg13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicCdCg13.TabIndex = 130
        PicCdCg13.TabStop = False
        PicCdCg13.Visible = False
        '
        'PicCdCg14
        '
        PicCdCg14.Location = New System.Drawing.Point(601, 83)
        PicCdCg14.Name = "PicCdCg14"
        PicCdCg14.Size = New System.Drawing.Size(18, 17)
        PicCdCg14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicCdCg14.TabIndex = 131
        PicCdCg14.TabStop = False
        PicCdCg14.Visible = False
        '
        'PicCdCg15
        '
        PicCdCg15.Location = New System.Drawing.Point(625, 83)
        PicCdCg15.Name = "PicCdCg15"
        PicCdCg15.Size = New System.Drawing.Size(17, 17)
        PicCdCg15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicCdCg15.TabIndex = 132
        PicCdCg15.TabStop = False
        PicCdCg15.Visible = False
        '
        'PicText_GameStart_1_1
        '
        PicText_GameStart_1_1.Location = New System.Drawing.Point(648, 83)
        PicText_GameStart_1_1.Name = "PicText_GameStart_1_1"
        PicText_GameStart_1_1.Size = New System.Drawing.Size(17, 17)
        PicText_GameStart_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicText_GameStart_1_1.TabIndex = 133
        PicText_GameStart_1_1.TabStop = False
        PicText_GameStart_1_1.Visible = False
        '
        'PicText_Warning_1_1
        '
        PicText_Warning_1_1.Location = New System.Drawing.Point(671, 83)
        PicText_Warning_1_1.Name = "PicText_Warning_1_1"
        PicText_Warning_1_1.Size = New System.Drawing.Size(17, 17)
        PicText_Warning_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicText_Warning_1_1.TabIndex = 134
        PicText_Warning_1_1.TabStop = False
        PicText_Warning_1_1.Visible = False
        '
        'PicText_GameClear_1_1
        '
        PicText_GameClear_1_1.Location = New System.Drawing.Point(694, 83)
        PicText_GameClear_1_1.Name = "PicText_GameClear_1_1"
        PicText_GameClear_1_1.Size = New System.Drawing.Size(16, 17)
        PicText_GameClear_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicText_GameClear_1_1.TabIndex = 135
        PicText_GameClear_1_1.TabStop = False
        PicText_GameClear_1_1.Visible = False
        '
        'PicText_GoodLuck_1_1
        '
        PicText_GoodLuck_1_1.Location = New System.Drawing.Point(716, 83)
        PicText_GoodLuck_1_1.Name = "PicText_GoodLuck_1_1"
        PicText_GoodLuck_1_1.Size = New System.Drawing.Size(18, 17)
        PicText_GoodLuck_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicText_GoodLuck_1_1.TabIndex = 136
        PicText_GoodLuck_1_1.TabStop = False
        PicText_GoodLuck_1_1.Visible = False
        '
        'PicText_NextStage_1_1
        '
        PicText_NextStage_1_1.Location = New System.Drawing.Point(740, 83)
        PicText_NextStage_1_1.Name = "PicText_NextStage_1_1"
        PicText_NextStage_1_1.Size = New System.Drawing.Size(18, 17)
        PicText_NextStage_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicText_NextStage_1_1.TabIndex = 137
        PicText_NextStage_1_1.TabStop = False
        PicText_NextStage_1_1.Visible = False
        '
        'PicText_CdCg00
        '
        PicText_CdCg00.Location = New System.Drawing.Point(764, 83)
        PicText_CdCg00.Name = "PicText_CdCg00"
        PicText_CdCg00.Size = New System.Drawing.Size(18, 17)
        PicText_CdCg00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicText_CdCg00.TabIndex = 138
        PicText_CdCg00.TabStop = False
        PicText_CdCg00.Visible = False
        '
        'PicText_EndCd00
        '
        PicText_EndCd00.Location = New System.Drawing.Point(788, 83)
        PicText_EndCd00.Name = "PicText_EndCd00"
        PicText_EndCd00.Size = New System.Drawing.Size(17, 17)
        PicText_EndCd00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicText_EndCd00.TabIndex = 139
        PicText_EndCd00.TabStop = False
        PicText_EndCd00.Visible = False
        '
        'PicText_StageNo_1_1
        '
        PicText_StageNo_1_1.Location = New System.Drawing.Point(811, 83)
        PicText_StageNo_1_1.Name = "PicText_StageNo_1_1"
        PicText_StageNo_1_1.Size = New System.Drawing.Size(17, 17)
        PicText_StageNo_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicText_StageNo_1_1.TabIndex = 140
        PicText_StageNo_1_1.TabStop = False
        PicText_StageNo_1_1.Visible = False
        '
        'PicGameOver_J01
        '
        PicGameOver_J01.Location = New System.Drawing.Point(834, 83)
        PicGameOver_J01.Name = "PicGameOver_J01"
        PicGameOver_J01.Size = New System.Drawing.Size(16, 17)
        PicGameOver_J01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicGameOver_J01.TabIndex = 141
        PicGameOver_J01.TabStop = False
        PicGameOver_J01.Visible = False
        '
        'PicGameOver_J02
        '
        PicGameOver_J02.Location = New System.Drawing.Point(856, 83)
        PicGameOver_J02.Name = "PicGameOver_J02"
        PicGameOver_J02.Size = New System.Drawing.Size(17, 17)
        PicGameOver_J02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicGameOver_J02.TabIndex = 142
        PicGameOver_J02.TabStop = False
        PicGameOver_J02.Visible = False
        '
        'PicGameOver_J03
        '
        PicGameOver_J03.Location = New System.Drawing.Point(879, 83)
        PicGameOver_J03.Name = "PicGameOver_J03"
        PicGameOver_J03.Size = New System.Drawing.Size(16, 17)
        PicGameOver_J03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicGameOver_J03.TabIndex = 143
        PicGameOver_J03.TabStop = False
        PicGameOver_J03.Visible = False
        '
        'PicGameOver_J04
        '
        PicGameOver_J04.Location = New System.Drawing.Point(901, 83)
        PicGameOver_J04.Name = "PicGameOver_J04"
        PicGameOver_J04.Size = New System.Drawing.Size(16, 17)
        PicGameOver_J04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicGameOver_J04.TabIndex = 144
        PicGameOver_J04.TabStop = False
        PicGameOver_J04.Visible = False
        '
        'PicSt1_Jfs0_1
        '
        PicSt1_Jfs0_1.Location = New System.Drawing.Point(923, 82)
        PicSt1_Jfs0_1.Name = "PicSt1_Jfs0_1"
        PicSt1_Jfs0_1.Size = New System.Drawing.Size(18, 18)
        PicSt1_Jfs0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt1_Jfs0_1.TabIndex = 145
        PicSt1_Jfs0_1.TabStop = False
        PicSt1_Jfs0_1.Visible = False
        '
        'PicSt1_Jfs0_0_Bkf00
        '
        PicSt1_Jfs0_0_Bkf00.Location = New System.Drawing.Point(947, 83)
        PicSt1_Jfs0_0_Bkf00.Name = "PicSt1_Jfs0_0_Bkf00"
        PicSt1_Jfs0_0_Bkf00.Size = New System.Drawing.Size(17, 17)
        PicSt1_Jfs0_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt1_Jfs0_0_Bkf00.TabIndex = 146
        PicSt1_Jfs0_0_Bkf00.TabStop = False
        PicSt1_Jfs0_0_Bkf00.Visible = False
        '
        'PicSt1_Jfs0_1_Val00
        '
        PicSt1_Jfs0_1_Val00.Location = New System.Drawing.Point(970, 83)
        PicSt1_Jfs0_1_Val00.Name = "PicSt1_Jfs0_1_Val00"
        PicSt1_Jfs0_1_Val00.Size = New System.Drawing.Size(16, 17)
        PicSt1_Jfs0_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt1_Jfs0_1_Val00.TabIndex = 147
        PicSt1_Jfs0_1_Val00.TabStop = False
        PicSt1_Jfs0_1_Val00.Visible = False
        '
        'PicSt1_Jfs0_0_Val00
        '
        PicSt1_Jfs0_0_Val00.Location = New System.Drawing.Point(992, 83)
        PicSt1_Jfs0_0_Val00.Name = "PicSt1_Jfs0_0_Val00"
        PicSt1_Jfs0_0_Val00.Size = New System.Drawing.Size(18, 17)
        PicSt1_Jfs0_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt1_Jfs0_0_Val00.TabIndex = 148
        PicSt1_Jfs0_0_Val00.TabStop = False
        PicSt1_Jfs0_0_Val00.Visible = False
        '
        'PicSt1_Jfs0_0_Val01
        '
        PicSt1_Jfs0_0_Val01.Location = New System.Drawing.Point(1016, 83)
        PicSt1_Jfs0_0_Val01.Name = "PicSt1_Jfs0_0_Val01"
        PicSt1_Jfs0_0_Val01.Size = New System.Drawing.Size(16, 17)
        PicSt1_Jfs0_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt1_Jfs0_0_Val01.TabIndex = 149
        PicSt1_Jfs0_0_Val01.TabStop = False
        PicSt1_Jfs0_0_Val01.Visible = False
        '
        'PicSt1_Jfs0_0_Val02
        '
        PicSt1_Jfs0_0_Val02.Location = New System.Drawing.Point(1038, 83)
        PicSt1_Jfs0_0_Val02.Name = "PicSt1_Jfs0_0_Val02"
        PicSt1_Jfs0_0_Val02.Size = New System.Drawing.Size(18, 17)
        PicSt1_Jfs0_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt1_Jfs0_0_Val02.TabIndex = 150
        PicSt1_Jfs0_0_Val02.TabStop = False
        PicSt1_Jfs0_0_Val02.Visible = False
        '
        'PicSt1_Jfs0_2
        '
        PicSt1_Jfs0_2.Location = New System.Drawing.Point(1062, 83)
        PicSt1_Jfs0_2.Name = "PicSt1_Jfs0_2"
        PicSt1_Jfs0_2.Size = New System.Drawing.Size(17, 17)
        PicSt1_Jfs0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt1_Jfs0_2.TabIndex = 151
        PicSt1_Jfs0_2.TabStop = False
        PicSt1_Jfs0_2.Visible = False
        '
        'PicSt1_Jfs0_2_Bkf00
        '
        PicSt1_Jfs0_2_Bkf00.Location = New System.Drawing.Point(1085, 83)
        PicSt1_Jfs0_2_Bkf00.Name = "PicSt1_Jfs0_2_Bkf00"
        PicSt1_Jfs0_2_Bkf00.Size = New System.Drawing.Size(18, 17)
        PicSt1_Jfs0_2_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt1_Jfs0_2_Bkf00.TabIndex = 152
        PicSt1_Jfs0_2_Bkf00.TabStop = False
        PicSt1_Jfs0_2_Bkf00.Visible = False
        '
        'PicText_AllClear_1_1
        '
        PicText_AllClear_1_1.Location = New System.Drawing.Point(1109, 83)
        PicText_AllClear_1_1.Name = "PicText_AllClear_1_1"
        PicText_AllClear_1_1.Size = New System.Drawing.Size(18, 17)
        PicText_AllClear_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicText_AllClear_1_1.TabIndex = 153
        PicText_AllClear_1_1.TabStop = False
        PicText_AllClear_1_1.Visible = False
        '
        'PicText_GoodShooter_1_1
        '
        PicText_GoodShooter_1_1.Location = New System.Drawing.Point(1133, 83)
        PicText_GoodShooter_1_1.Name = "PicText_GoodShooter_1_1"
        PicText_GoodShooter_1_1.Size = New System.Drawing.Size(18, 17)
        PicText_GoodShooter_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicText_GoodShooter_1_1.TabIndex = 154
        PicText_GoodShooter_1_1.TabStop = False
        PicText_GoodShooter_1_1.Visible = False
        '
        'PicText_ThankYou_1_1
        '
        PicText_ThankYou_1_1.Location = New System.Drawing.Point(1157, 83)
        PicText_ThankYou_1_1.Name = "PicText_ThankYou_1_1"
        PicText_ThankYou_1_1.Size = New System.Drawing.Size(18, 17)
        PicText_ThankYou_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicText_ThankYou_1_1.TabIndex = 155
        PicText_ThankYou_1_1.TabStop = False
        PicText_ThankYou_1_1.Visible = False
        '
        'PicText_SRSG_1_1
        '
        PicText_SRSG_1_1.Location = New System.Drawing.Point(1181, 83)
        PicText_SRSG_1_1.Name = "PicText_SRSG_1_1"
        PicText_SRSG_1_1.Size = New System.Drawing.Size(18, 17)
        PicText_SRSG_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicText_SRSG_1_1.TabIndex = 156
        PicText_SRSG_1_1.TabStop = False
        PicText_SRSG_1_1.Visible = False
        '
        'PicText_SytarixForce_1_1
        '
        PicText_SytarixForce_1_1.Location = New System.Drawing.Point(1205, 83)
        PicText_SytarixForce_1_1.Name = "PicText_SytarixForce_1_1"
        PicText_SytarixForce_1_1.Size = New System.Drawing.Size(18, 17)
        PicText_SytarixForce_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicText_SytarixForce_1_1.TabIndex = 157
        PicText_SytarixForce_1_1.TabStop = False
        PicText_SytarixForce_1_1.Visible = False
        '
        'PicText_CGOA_1_1
        '
        PicText_CGOA_1_1.Location = New System.Drawing.Point(1229, 83)
        PicText_CGOA_1_1.Name = "PicText_CGOA_1_1"
        PicText_CGOA_1_1.Size = New System.Drawing.Size(21, 17)
        PicText_CGOA_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicText_CGOA_1_1.TabIndex = 158
        PicText_CGOA_1_1.TabStop = False
        PicText_CGOA_1_1.Visible = False
        '
        'PicBack1_0_0_Obj00
        '
        PicBack1_0_0_Obj00.Location = New System.Drawing.Point(0, 106)
        PicBack1_0_0_Obj00.Name = "PicBack1_0_0_Obj00"
        PicBack1_0_0_Obj00.Size = New System.Drawing.Size(21, 16)
        PicBack1_0_0_Obj00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicBack1_0_0_Obj00.TabIndex = 159
        PicBack1_0_0_Obj00.TabStop = False
        PicBack1_0_0_Obj00.Visible = False
        '
        'PicBack1_0_0_Obj01
        '
        PicBack1_0_0_Obj01.Location = New System.Drawing.Point(27, 106)
        PicBack1_0_0_Obj01.Name = "PicBack1_0_0_Obj01"
        PicBack1_0_0_Obj01.Size = New System.Drawing.Size(21, 16)
        PicBack1_0_0_Obj01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicBack1_0_0_Obj01.TabIndex = 160
        PicBack1_0_0_Obj01.TabStop = False
        PicBack1_0_0_Obj01.Visible = False
        '
        'PicText_CGCA_1_1
        '
        PicText_CGCA_1_1.Location = New System.Drawing.Point(54, 106)
        PicText_CGCA_1_1.Name = "PicText_CGCA_1_1"
        PicText_CGCA_1_1.Size = New System.Drawing.Size(21, 16)
        PicText_CGCA_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicText_CGCA_1_1.TabIndex = 161
        PicText_CGCA_1_1.TabStop = False
        PicText_CGCA_1_1.Visible = False
        '
        'PicText_EiroStage_1_1
        '
        PicText_EiroStage_1_1.Location = New System.Drawing.Point(81, 106)
        PicText_EiroStage_1_1.Name = "PicText_EiroStage_1_1"
        PicText_EiroStage_1_1.Size = New System.Drawing.Size(20, 16)
        PicText_EiroStage_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicText_EiroStage_1_1.TabIndex = 162
        PicText_EiroStage_1_1.TabStop = False
        PicText_EiroStage_1_1.Visible = False
        '
        'PicText_EnemyRoll_1_1
        '
        PicText_EnemyRoll_1_1.Location = New System.Drawing.Point(107, 106)
        PicText_EnemyRoll_1_1.Name = "PicText_EnemyRoll_1_1"
        PicText_EnemyRoll_1_1.Size = New System.Drawing.Size(20, 16)
        PicText_EnemyRoll_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicText_EnemyRoll_1_1.TabIndex = 163
        PicText_EnemyRoll_1_1.TabStop = False
        PicText_EnemyRoll_1_1.Visible = False
        '
        'PicText_FinalEnemy_1_1
        '
        PicText_FinalEnemy_1_1.Location = New System.Drawing.Point(133, 106)
        PicText_FinalEnemy_1_1.Name = "PicText_FinalEnemy_1_1"
        PicText_FinalEnemy_1_1.Size = New System.Drawing.Size(17, 16)
        PicText_FinalEnemy_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicText_FinalEnemy_1_1.TabIndex = 164
        PicText_FinalEnemy_1_1.TabStop = False
        PicText_FinalEnemy_1_1.Visible = False
        '
        'PicText_EndEnemyRoll_1_1
        '
        PicText_EndEnemyRoll_1_1.Location = New System.Drawing.Point(156, 106)
        PicText_EndEnemyRoll_1_1.Name = "PicText_EndEnemyRoll_1_1"
        PicText_EndEnemyRoll_1_1.Size = New System.Drawing.Size(17, 16)
        PicText_EndEnemyRoll_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicText_EndEnemyRoll_1_1.TabIndex = 165
        PicText_EndEnemyRoll_1_1.TabStop = False
        PicText_EndEnemyRoll_1_1.Visible = False
        '
        'PicLayerCg14_01
        '
        PicLayerCg14_01.Location = New System.Drawing.Point(179, 106)
        PicLayerCg14_01.Name = "PicLayerCg14_01"
        PicLayerCg14_01.Size = New System.Drawing.Size(21, 16)
        PicLayerCg14_01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicLayerCg14_01.TabIndex = 166
        PicLayerCg14_01.TabStop = False
        PicLayerCg14_01.Visible = False
        '
        'PicLayerCg14_02
        '
        PicLayerCg14_02.Location = New System.Drawing.Point(206, 106)
        PicLayerCg14_02.Name = "PicLayerCg14_02"
        PicLayerCg14_02.Size = New System.Drawing.Size(17, 16)
        PicLayerCg14_02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicLayerCg14_02.TabIndex = 167
        PicLayerCg14_02.TabStop = False
        PicLayerCg14_02.Visible = False
        '
        'PicLayerCg14_03
        '
        PicLayerCg14_03.Location = New System.Drawing.Point(229, 106)
        PicLayerCg14_03.Name = "PicLayerCg14_03"
        PicLayerCg14_03.Size = New System.Drawing.Size(18, 16)
        PicLayerCg14_03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicLayerCg14_03.TabIndex = 168
        PicLayerCg14_03.TabStop = False
        PicLayerCg14_03.Visible = False
        '
        'PicLayerCg14_04
        '
        PicLayerCg14_04.Location = New System.Drawing.Point(253, 106)
        PicLayerCg14_04.Name = "PicLayerCg14_04"
        PicLayerCg14_04.Size = New System.Drawing.Size(16, 16)
        PicLayerCg14_04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicLayerCg14_04.TabIndex = 169
        PicLayerCg14_04.TabStop = False
        PicLayerCg14_04.Visible = False
        '
        'ContextMenuStrip1
        '
        ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {FileToolStripMenuItem, FormToolStripMenuItem, JikiToolStripMenuItem, ShotToolStripMenuItem, MouseToolStripMenuItem, DisplayToolStripMenuItem, TimerToolStripMenuItem, PlayerToolStripMenuItem, OptionToolStripMenuItem, BackToolStripMenuItem, KabegamiToolStripMenuItem, ScreenToolStripMenuItem, AboutToolStripMenuItem})
        ContextMenuStrip1.Name = "ContextMenuStrip1"
        ContextMenuStrip1.Size = New System.Drawing.Size(147, 316)
        '
        'FileToolStripMenuItem
        '
        FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Stage1ToolStripMenuItem, Stage2ToolStripMenuItem, Stage3ToolStripMenuItem, Stage4ToolStripMenuItem, Stage5ToolStripMenuItem, StageBossToolStripMenuItem, StageEiroToolStripMenuItem, StageAllToolStripMenuItem, ExitToolStripMenuItem})
        FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        FileToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        FileToolStripMenuItem.Text = "File"
        '
        'Stage1ToolStripMenuItem
        '
        Stage1ToolStripMenuItem.CheckOnClick = True
        Stage1ToolStripMenuItem.Name = "Stage1ToolStripMenuItem"
        Stage1ToolStripMenuItem.Size = New System.Drawing.Size(164, 26)
        Stage1ToolStripMenuItem.Text = "Stage 1"
        '
        'Stage2ToolStripMenuItem
        '
        Stage2ToolStripMenuItem.CheckOnClick = True
        Stage2ToolStripMenuItem.Name = "Stage2ToolStripMenuItem"
        Stage2ToolStripMenuItem.Size = New System.Drawing.Size(164, 26)
        Stage2ToolStripMenuItem.Text = "Stage 2"
        '
        'Stage3ToolStripMenuItem
        '
        Stage3ToolStripMenuItem.CheckOnClick = True
        Stage3ToolStripMenuItem.Name = "Stage3ToolStripMenuItem"
        Stage3ToolStripMenuItem.Size = New System.Drawing.Size(164, 26)
        Stage3ToolStripMenuItem.Text = "Stage 3"
        '
        'Stage4ToolStripMenuItem
        '
        Stage4ToolStripMenuItem.CheckOnClick = True
        Stage4ToolStripMenuItem.Name = "Stage4ToolStripMenuItem"
        Stage4ToolStripMenuItem.Size = New System.Drawing.Size(164, 26)
        Stage4ToolStripMenuItem.Text = "Stage 4"
        '
        'Stage5ToolStripMenuItem
        '
        Stage5ToolStripMenuItem.CheckOnClick = True
        Stage5ToolStripMenuItem.Name = "Stage5ToolStripMenuItem"
        Stage5ToolStripMenuItem.Size = New System.Drawing.Size(164, 26)
        Stage5ToolStripMenuItem.Text = "Stage 5"
        '
        'StageBossToolStripMenuItem
        '
        StageBossToolStripMenuItem.CheckOnClick = True
        StageBossToolStripMenuItem.Name = "StageBossToolStripMenuItem"
        StageBossToolStripMenuItem.Size = New System.Drawing.Size(164, 26)
        StageBossToolStripMenuItem.Text = "Stage Boss"
        '
        'StageEiroToolStripMenuItem
        '
        StageEiroToolStripMenuItem.CheckOnClick = True
        StageEiroToolStripMenuItem.Name = "StageEiroToolStripMenuItem"
        StageEiroToolStripMenuItem.Size = New System.Drawing.Size(164, 26)
        StageEiroToolStripMenuItem.Text = "Stage Eiro"
        '
        'StageAllToolStripMenuItem
        '
        StageAllToolStripMenuItem.CheckOnClick = True
        StageAllToolStripMenuItem.Name = "StageAllToolStripMenuItem"
        StageAllToolStripMenuItem.Size = New System.Drawing.Size(164, 26)
        StageAllToolStripMenuItem.Text = "Stage All"
        '
        'ExitToolStripMenuItem
        '
        ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        ExitToolStripMenuItem.Size = New System.Drawing.Size(164, 26)
        ExitToolStripMenuItem.Text = "Exit"
        '
        'FormToolStripMenuItem
        '
        FormToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {TitleBarOnToolStripMenuItem, TitleBarOffToolStripMenuItem})
        FormToolStripMenuItem.Name = "FormToolStripMenuItem"
        FormToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        FormToolStripMenuItem.Text = "Form"
        '
        'TitleBarOnToolStripMenuItem
        '
        TitleBarOnToolStripMenuItem.CheckOnClick = True
        TitleBarOnToolStripMenuItem.Name = "TitleBarOnToolStripMenuItem"
        TitleBarOnToolStripMenuItem.Size = New System.Drawing.Size(171, 26)
        TitleBarOnToolStripMenuItem.Text = "Title Bar On"
        '
        'TitleBarOffToolStripMenuItem
        '
        TitleBarOffToolStripMenuItem.CheckOnClick = True
        TitleBarOffToolStripMenuItem.Name = "TitleBarOffToolStripMenuItem"
        TitleBarOffToolStripMenuItem.Size = New System.Drawing.Size(171, 26)
        TitleBarOffToolStripMenuItem.Text = "Title Bar Off"
        '
        'JikiToolStripMenuItem
        '
        JikiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {JikiType1ToolStripMenuItem, JikiType2ToolStripMenuItem, JikiType3ToolStripMenuItem, JikiType4ToolStripMenuItem})
        JikiToolStripMenuItem.Name = "JikiToolStripMenuItem"
        JikiToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        JikiToolStripMenuItem.Text = "Jiki"
        '
        'JikiType1ToolStripMenuItem
        '
        JikiType1ToolStripMenuItem.CheckOnClick = True
        JikiType1ToolStripMenuItem.Name = "JikiType1ToolStripMenuItem"
        JikiType1ToolStripMenuItem.Size = New System.Drawing.Size(161, 26)
        JikiType1ToolStripMenuItem.Text = "Jiki Type-1"
        '
        'JikiType2ToolStripMenuItem
        '
        JikiType2ToolStripMenuItem.CheckOnClick = True
        JikiType2ToolStripMenuItem.Name = "JikiType2ToolStripMenuItem"
        JikiType2ToolStripMenuItem.Size = New System.Drawing.Size(161, 26)
        JikiType2ToolStripMenuItem.Text = "Jiki Type-2"
        '
        'JikiType3ToolStripMenuItem
        '
        JikiType3ToolStripMenuItem.CheckOnClick = True
        JikiType3ToolStripMenuItem.Name = "JikiType3ToolStripMenuItem"
        JikiType3ToolStripMenuItem.Size = New System.Drawing.Size(161, 26)
        JikiType3ToolStripMenuItem.Text = "Jiki Type-3"
        '
        'JikiType4ToolStripMenuItem
        '
        JikiType4ToolStripMenuItem.CheckOnClick = True
        JikiType4ToolStripMenuItem.Name = "JikiType4ToolStripMenuItem"
        JikiType4ToolStripMenuItem.Size = New System.Drawing.Size(161, 26)
        JikiType4ToolStripMenuItem.Text = "Jiki Type-4"
        '
        'ShotToolStripMenuItem
        '
        ShotToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {ShotOnToolStripMenuItem, ShotOffToolStripMenuItem})
        ShotToolStripMenuItem.Name = "ShotToolStripMenuItem"
        ShotToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        ShotToolStripMenuItem.Text = "Shot"
        '
        'ShotOnToolStripMenuItem
        '
        ShotOnToolStripMenuItem.CheckOnClick = True
        ShotOnToolStripMenuItem.Name = "ShotOnToolStripMenuItem"
        ShotOnToolStripMenuItem.Size = New System.Drawing.Size(146, 26)
        ShotOnToolStripMenuItem.Text = "Shot On"
        '
        'ShotOffToolStripMenuItem
        '
        ShotOffToolStripMenuItem.CheckOnClick = True
        ShotOffToolStripMenuItem.Name = "ShotOffToolStripMenuItem"
        ShotOffToolStripMenuItem.Size = New System.Drawing.Size(146, 26)
        ShotOffToolStripMenuItem.Text = "Shot Off"
        '
        'MouseToolStripMenuItem
        '
        MouseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {MousePlayOnToolStripMenuItem, MousePlayOffToolStripMenuItem})
        MouseToolStripMenuItem.Name = "MouseToolStripMenuItem"
        MouseToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        MouseToolStripMenuItem.Text = "Mouse"
        '
        'MousePlayOnToolStripMenuItem
        '
        MousePlayOnToolStripMenuItem.CheckOnClick = True
        MousePlayOnToolStripMenuItem.Name = "MousePlayOnToolStripMenuItem"
        MousePlayOnToolStripMenuItem.Size = New System.Drawing.Size(191, 26)
        MousePlayOnToolStripMenuItem.Text = "Mouse Play On"
        '
        'MousePlayOffToolStripMenuItem
        '
        MousePlayOffToolStripMenuItem.CheckOnClick = True
        MousePlayOffToolStripMenuItem.Name = "MousePlayOffToolStripMenuItem"
        MousePlayOffToolStripMenuItem.Size = New System.Drawing.Size(191, 26)
        MousePlayOffToolStripMenuItem.Text = "Mouse Play Off"
        '
        'DisplayToolStripMenuItem
        '
        DisplayToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {ScoreToolStripMenuItem, JikiSuuGageToolStripMenuItem, CircleLineGageToolStripMenuItem, StopToolStripMenuItem})
        DisplayToolStripMenuItem.Name = "DisplayToolStripMenuItem"
        DisplayToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        DisplayToolStripMenuItem.Text = "Display"
        '
        'ScoreToolStripMenuItem
        '
        ScoreToolStripMenuItem.CheckOnClick = True
        ScoreToolStripMenuItem.Name = "ScoreToolStripMenuItem"
        ScoreToolStripMenuItem.Size = New System.Drawing.Size(199, 26)
        ScoreToolStripMenuItem.Text = "Score"
        '
        'JikiSuuGageToolStripMenuItem
        '
        JikiSuuGageToolStripMenuItem.CheckOnClick = True
        JikiSuuGageToolStripMenuItem.Name = "JikiSuuGageToolStripMenuItem"
        JikiSuuGageToolStripMenuItem.Size = New System.Drawing.Size(199, 26)
        JikiSuuGageToolStripMenuItem.Text = "Jiki Suu Gage"
        '
        'CircleLineGageToolStripMenuItem
        '
        CircleLineGageToolStripMenuItem.CheckOnClick = True
        CircleLineGageToolStripMenuItem.Name = "CircleLineGageToolStripMenuItem"
        CircleLineGageToolStripMenuItem.Size = New System.Drawing.Size(199, 26)
        CircleLineGageToolStripMenuItem.Text = "Circle Line Gage"
        '
        'StopToolStripMenuItem
        '
        StopToolStripMenuItem.CheckOnClick = True
        StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        StopToolStripMenuItem.Size = New System.Drawing.Size(199, 26)
        StopToolStripMenuItem.Text = "Stop"
        '
        'TimerToolStripMenuItem
        '
        TimerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Timer5ToolStripMenuItem, Timer10ToolStripMenuItem, Timer15ToolStripMenuItem, Timer20ToolStripMenuItem, Timer25ToolStripMenuItem, Timer30ToolStripMenuItem, Timer35ToolStripMenuItem, Timer40ToolStripMenuItem, Timer45ToolStripMenuItem, Timer50ToolStripMenuItem, Timer60ToolStripMenuItem, Timer70ToolStripMenuItem, Timer80ToolStripMenuItem, Timer90ToolStripMenuItem, Timer100ToolStripMenuItem})
        TimerToolStripMenuItem.Name = "TimerToolStripMenuItem"
        TimerToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        TimerToolStripMenuItem.Text = "Timer"
        '
        'Timer5ToolStripMenuItem
        '
        Timer5ToolStripMenuItem.CheckOnClick = True
        Timer5ToolStripMenuItem.Name = "Timer5ToolStripMenuItem"
        Timer5ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Timer5ToolStripMenuItem.Text = "Timer 5"
        '
        'Timer10ToolStripMenuItem
        '
        Timer10ToolStripMenuItem.CheckOnClick = True
        Timer10ToolStripMenuItem.Name = "Timer10ToolStripMenuItem"
        Timer10ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Timer10ToolStripMenuItem.Text = "Timer 10"
        '
        'Timer15ToolStripMenuItem
        '
        Timer15ToolStripMenuItem.CheckOnClick = True
        Timer15ToolStripMenuItem.Name = "Timer15ToolStripMenuItem"
        Timer15ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Timer15ToolStripMenuItem.Text = "Timer 15"
        '
        'Timer20ToolStripMenuItem
        '
        Timer20ToolStripMenuItem.CheckOnClick = True
        Timer20ToolStripMenuItem.Name = "Timer20ToolStripMenuItem"
        Timer20ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Timer20ToolStripMenuItem.Text = "Timer 20"
        '
        'Timer25ToolStripMenuItem
        '
        Timer25ToolStripMenuItem.CheckOnClick = True
        Timer25ToolStripMenuItem.Name = "Timer25ToolStripMenuItem"
        Timer25ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Timer25ToolStripMenuItem.Text = "Timer 25"
        '
        'Timer30ToolStripMenuItem
        '
        Timer30ToolStripMenuItem.CheckOnClick = True
        Timer30ToolStripMenuItem.Name = "Timer30ToolStripMenuItem"
        Timer30ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Timer30ToolStripMenuItem.Text = "Timer 30"
        '
        'Timer35ToolStripMenuItem
        '
        Timer35ToolStripMenuItem.CheckOnClick = True
        Timer35ToolStripMenuItem.Name = "Timer35ToolStripMenuItem"
        Timer35ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Timer35ToolStripMenuItem.Text = "Timer 35"
        '
        'Timer40ToolStripMenuItem
        '
        Timer40ToolStripMenuItem.CheckOnClick = True
        Timer40ToolStripMenuItem.Name = "Timer40ToolStripMenuItem"
        Timer40ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Timer40ToolStripMenuItem.Text = "Timer 40"
        '
        'Timer45ToolStripMenuItem
        '
        Timer45ToolStripMenuItem.CheckOnClick = True
        Timer45ToolStripMenuItem.Name = "Timer45ToolStripMenuItem"
        Timer45ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Timer45ToolStripMenuItem.Text = "Timer 45"
        '
        'Timer50ToolStripMenuItem
        '
        Timer50ToolStripMenuItem.CheckOnClick = True
        Timer50ToolStripMenuItem.Name = "Timer50ToolStripMenuItem"
        Timer50ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Timer50ToolStripMenuItem.Text = "Timer 50"
        '
        'Timer60ToolStripMenuItem
        '
        Timer60ToolStripMenuItem.CheckOnClick = True
        Timer60ToolStripMenuItem.Name = "Timer60ToolStripMenuItem"
        Timer60ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Timer60ToolStripMenuItem.Text = "Timer 60"
        '
        'Timer70ToolStripMenuItem
        '
        Timer70ToolStripMenuItem.CheckOnClick = True
        Timer70ToolStripMenuItem.Name = "Timer70ToolStripMenuItem"
        Timer70ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Timer70ToolStripMenuItem.Text = "Timer 70"
        '
        'Timer80ToolStripMenuItem
        '
        Timer80ToolStripMenuItem.CheckOnClick = True
        Timer80ToolStripMenuItem.Name = "Timer80ToolStripMenuItem"
        Timer80ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Timer80ToolStripMenuItem.Text = "Timer 80"
        '
        'Timer90ToolStripMenuItem
        '
        Timer90ToolStripMenuItem.CheckOnClick = True
        Timer90ToolStripMenuItem.Name = "Timer90ToolStripMenuItem"
        Timer90ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Timer90ToolStripMenuItem.Text = "Timer 90"
        '
        'Timer100ToolStripMenuItem
        '
        Timer100ToolStripMenuItem.CheckOnClick = True
        Timer100ToolStripMenuItem.Name = "Timer100ToolStripMenuItem"
        Timer100ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Timer100ToolStripMenuItem.Text = "Timer 100"
        '
        'PlayerToolStripMenuItem
        '
        PlayerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {JikiSuu1ToolStripMenuItem, JikiSuu2ToolStripMenuItem, JikiSuu3ToolStripMenuItem, JikiSuu4ToolStripMenuItem, JikiSuu5ToolStripMenuItem, JikiSuu6ToolStripMenuItem, JikiSuu7ToolStripMenuItem, JikiSuu8ToolStripMenuItem, JikiSuu9ToolStripMenuItem, JikiSuu10ToolStripMenuItem, JikiSuu50ToolStripMenuItem, JikiSuu100ToolStripMenuItem, JikiSuu1000ToolStripMenuItem})
        PlayerToolStripMenuItem.Name = "PlayerToolStripMenuItem"
        PlayerToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        PlayerToolStripMenuItem.Text = "Player"
        '
        'JikiSuu1ToolStripMenuItem
        '
        JikiSuu1ToolStripMenuItem.CheckOnClick = True
        JikiSuu1ToolStripMenuItem.Name = "JikiSuu1ToolStripMenuItem"
        JikiSuu1ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        JikiSuu1ToolStripMenuItem.Text = "Jiki Suu 1"
        '
        'JikiSuu2ToolStripMenuItem
        '
        JikiSuu2ToolStripMenuItem.CheckOnClick = True
        JikiSuu2ToolStripMenuItem.Name = "JikiSuu2ToolStripMenuItem"
        JikiSuu2ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        JikiSuu2ToolStripMenuItem.Text = "Jiki Suu 2"
        '
        'JikiSuu3ToolStripMenuItem
        '
        JikiSuu3ToolStripMenuItem.CheckOnClick = True
        JikiSuu3ToolStripMenuItem.Name = "JikiSuu3ToolStripMenuItem"
        JikiSuu3ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        JikiSuu3ToolStripMenuItem.Text = "Jiki Suu 3"
        '
        'JikiSuu4ToolStripMenuItem
        '
        JikiSuu4ToolStripMenuItem.CheckOnClick = True
        JikiSuu4ToolStripMenuItem.Name = "JikiSuu4ToolStripMenuItem"
        JikiSuu4ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        JikiSuu4ToolStripMenuItem.Text = "Jiki Suu 4"
        '
        'JikiSuu5ToolStripMenuItem
        '
        JikiSuu5ToolStripMenuItem.CheckOnClick = True
        JikiSuu5ToolStripMenuItem.Name = "JikiSuu5ToolStripMenuItem"
        JikiSuu5ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        JikiSuu5ToolStripMenuItem.Text = "Jiki Suu 5"
        '
        'JikiSuu6ToolStripMenuItem
        '
        JikiSuu6ToolStripMenuItem.CheckOnClick = True
        JikiSuu6ToolStripMenuItem.Name = "JikiSuu6ToolStripMenuItem"
        JikiSuu6ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        JikiSuu6ToolStripMenuItem.Text = "Jiki Suu 6"
        '
        'JikiSuu7ToolStripMenuItem
        '
        JikiSuu7ToolStripMenuItem.CheckOnClick = True
        JikiSuu7ToolStripMenuItem.Name = "JikiSuu7ToolStripMenuItem"
        JikiSuu7ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        JikiSuu7ToolStripMenuItem.Text = "Jiki Suu 7"
        '
        'JikiSuu8ToolStripMenuItem
        '
        JikiSuu8ToolStripMenuItem.CheckOnClick = True
        JikiSuu8ToolStripMenuItem.Name = "JikiSuu8ToolStripMenuItem"
        JikiSuu8ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        JikiSuu8ToolStripMenuItem.Text = "Jiki Suu 8"
        '
        'JikiSuu9ToolStripMenuItem
        '
        JikiSuu9ToolStripMenuItem.CheckOnClick = True
        JikiSuu9ToolStripMenuItem.Name = "JikiSuu9ToolStripMenuItem"
        JikiSuu9ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        JikiSuu9ToolStripMenuItem.Text = "Jiki Suu 9"
        '
        'JikiSuu10ToolStripMenuItem
        '
        JikiSuu10ToolStripMenuItem.CheckOnClick = True
        JikiSuu10ToolStripMenuItem.Name = "JikiSuu10ToolStripMenuItem"
        JikiSuu10ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        JikiSuu10ToolStripMenuItem.Text = "Jiki Suu 10"
        '
        'JikiSuu50ToolStripMenuItem
        '
        JikiSuu50ToolStripMenuItem.CheckOnClick = True
        JikiSuu50ToolStripMenuItem.Name = "JikiSuu50ToolStripMenuItem"
        JikiSuu50ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        JikiSuu50ToolStripMenuItem.Text = "Jiki Suu 50"
        '
        'JikiSuu100ToolStripMenuItem
        '
        JikiSuu100ToolStripMenuItem.CheckOnClick = True
        JikiSuu100ToolStripMenuItem.Name = "JikiSuu100ToolStripMenuItem"
        JikiSuu100ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        JikiSuu100ToolStripMenuItem.Text = "Jiki Suu 100"
        '
        'JikiSuu1000ToolStripMenuItem
        '
        JikiSuu1000ToolStripMenuItem.CheckOnClick = True
        JikiSuu1000ToolStripMenuItem.Name = "JikiSuu1000ToolStripMenuItem"
        JikiSuu1000ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        JikiSuu1000ToolStripMenuItem.Text = "Jiki Suu 1000"
        '
        'OptionToolStripMenuItem
        '
        OptionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {ItemToolStripMenuItem, HahenenToolStripMenuItem, SpeedUpToolStripMenuItem, MutekiModeToolStripMenuItem})
        OptionToolStripMenuItem.Name = "OptionToolStripMenuItem"
        OptionToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        OptionToolStripMenuItem.Text = "Option"
        '
        'ItemToolStripMenuItem
        '
        ItemToolStripMenuItem.CheckOnClick = True
        ItemToolStripMenuItem.Name = "ItemToolStripMenuItem"
        ItemToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        ItemToolStripMenuItem.Text = "Item"
        '
        'HahenenToolStripMenuItem
        '
        HahenenToolStripMenuItem.CheckOnClick = True
        HahenenToolStripMenuItem.Name = "HahenenToolStripMenuItem"
        HahenenToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        HahenenToolStripMenuItem.Text = "Hahenen"
        '
        'SpeedUpToolStripMenuItem
        '
        SpeedUpToolStripMenuItem.CheckOnClick = True
        SpeedUpToolStripMenuItem.Name = "SpeedUpToolStripMenuItem"
        SpeedUpToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        SpeedUpToolStripMenuItem.Text = "Speed Up"
        '
        'MutekiModeToolStripMenuItem
        '
        MutekiModeToolStripMenuItem.CheckOnClick = True
        MutekiModeToolStripMenuItem.Name = "MutekiModeToolStripMenuItem"
        MutekiModeToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        MutekiModeToolStripMenuItem.Text = "Muteki Mode"
        '
        'BackToolStripMenuItem
        '
        BackToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {BackCGOnToolStripMenuItem, BackCGOffToolStripMenuItem})
        BackToolStripMenuItem.Name = "BackToolStripMenuItem"
        BackToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        BackToolStripMenuItem.Text = "Back"
        '
        'BackCGOnToolStripMenuItem
        '
        BackCGOnToolStripMenuItem.CheckOnClick = True
        BackCGOnToolStripMenuItem.Name = "BackCGOnToolStripMenuItem"
        BackCGOnToolStripMenuItem.Size = New System.Drawing.Size(170, 26)
        BackCGOnToolStripMenuItem.Text = "Back CG On"
        '
        'BackCGOffToolStripMenuItem
        '
        BackCGOffToolStripMenuItem.CheckOnClick = True
        BackCGOffToolStripMenuItem.Name = "BackCGOffToolStripMenuItem"
        BackCGOffToolStripMenuItem.Size = New System.Drawing.Size(170, 26)
        BackCGOffToolStripMenuItem.Text = "Back CG Off"
        '
        'KabegamiToolStripMenuItem
        '
        KabegamiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {KabegamiCGOnToolStripMenuItem, KabegamiCGOffToolStripMenuItem})
        KabegamiToolStripMenuItem.Name = "KabegamiToolStripMenuItem"
        KabegamiToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        KabegamiToolStripMenuItem.Text = "Kabegami"
        '
        'KabegamiCGOnToolStripMenuItem
        '
        KabegamiCGOnToolStripMenuItem.CheckOnClick = True
        KabegamiCGOnToolStripMenuItem.Name = "KabegamiCGOnToolStripMenuItem"
        KabegamiCGOnToolStripMenuItem.Size = New System.Drawing.Size(207, 26)
        KabegamiCGOnToolStripMenuItem.Text = "Kabegami CG On"
        '
        'KabegamiCGOffToolStripMenuItem
        '
        KabegamiCGOffToolStripMenuItem.CheckOnClick = True
        KabegamiCGOffToolStripMenuItem.Name = "KabegamiCGOffToolStripMenuItem"
        KabegamiCGOffToolStripMenuItem.Size = New System.Drawing.Size(207, 26)
        KabegamiCGOffToolStripMenuItem.Text = "Kabegami CG Off"
        '
        'ScreenToolStripMenuItem
        '
        ScreenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {TateScreenToolStripMenuItem, WideScreenToolStripMenuItem})
        ScreenToolStripMenuItem.Name = "ScreenToolStripMenuItem"
        ScreenToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        ScreenToolStripMenuItem.Text = "Screen"
        '
        'TateScreenToolStripMenuItem
        '
        TateScreenToolStripMenuItem.CheckOnClick = True
        TateScreenToolStripMenuItem.Name = "TateScreenToolStripMenuItem"
        TateScreenToolStripMenuItem.Size = New System.Drawing.Size(175, 26)
        TateScreenToolStripMenuItem.Text = "Tate Screen"
        '
        'WideScreenToolStripMenuItem
        '
        WideScreenToolStripMenuItem.CheckOnClick = True
        WideScreenToolStripMenuItem.Name = "WideScreenToolStripMenuItem"
        WideScreenToolStripMenuItem.Size = New System.Drawing.Size(175, 26)
        WideScreenToolStripMenuItem.Text = "Wide Screen"
        '
        'AboutToolStripMenuItem
        '
        AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {VersionNoToolStripMenuItem})
        AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        AboutToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        AboutToolStripMenuItem.Text = "About"
        '
        'VersionNoToolStripMenuItem
        '
        VersionNoToolStripMenuItem.Name = "VersionNoToolStripMenuItem"
        VersionNoToolStripMenuItem.Size = New System.Drawing.Size(164, 26)
        VersionNoToolStripMenuItem.Text = "Version No"
        '
        'PicBack2_0_0
        '
        PicBack2_0_0.Location = New System.Drawing.Point(275, 106)
        PicBack2_0_0.Name = "PicBack2_0_0"
        PicBack2_0_0.Size = New System.Drawing.Size(17, 16)
        PicBack2_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicBack2_0_0.TabIndex = 170
        PicBack2_0_0.TabStop = False
        PicBack2_0_0.Visible = False
        '
        'PicSt2_Hou0_0
        '
        PicSt2_Hou0_0.Location = New System.Drawing.Point(298, 106)
        PicSt2_Hou0_0.Name = "PicSt2_Hou0_0"
        PicSt2_Hou0_0.Size = New System.Drawing.Size(17, 16)
        PicSt2_Hou0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou0_0.TabIndex = 171
        PicSt2_Hou0_0.TabStop = False
        PicSt2_Hou0_0.Visible = False
        '
        'PicSt2_Hou0_1
        '
        PicSt2_Hou0_1.Location = New System.Drawing.Point(321, 106)
        PicSt2_Hou0_1.Name = "PicSt2_Hou0_1"
        PicSt2_Hou0_1.Size = New System.Drawing.Size(18, 16)
        PicSt2_Hou0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou0_1.TabIndex = 172
        PicSt2_Hou0_1.TabStop = False
        PicSt2_Hou0_1.Visible = False
        '
        'PicSt2_Hou0_2
        '
        PicSt2_Hou0_2.Location = New System.Drawing.Point(345, 106)
        PicSt2_Hou0_2.Name = "PicSt2_Hou0_2"
        PicSt2_Hou0_2.Size = New System.Drawing.Size(17, 16)
        PicSt2_Hou0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou0_2.TabIndex = 173
        PicSt2_Hou0_2.TabStop = False
        PicSt2_Hou0_2.Visible = False
        '
        'PicSt2_Hou0_4
        '
        PicSt2_Hou0_4.Location = New System.Drawing.Point(368, 106)
        PicSt2_Hou0_4.Name = "PicSt2_Hou0_4"
        PicSt2_Hou0_4.Size = New System.Drawing.Size(17, 16)
        PicSt2_Hou0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou0_4.TabIndex = 174
        PicSt2_Hou0_4.TabStop = False
        PicSt2_Hou0_4.Visible = False
        '
        'PicSt2_Hou0_5
        '
        PicSt2_Hou0_5.Location = New System.Drawing.Point(391, 106)
        PicSt2_Hou0_5.Name = "PicSt2_Hou0_5"
        PicSt2_Hou0_5.Size = New System.Drawing.Size(17, 16)
        PicSt2_Hou0_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou0_5.TabIndex = 175
        PicSt2_Hou0_5.TabStop = False
        PicSt2_Hou0_5.Visible = False
        '
        'PicSt2_Hou0_6_Bkf00
        '
        PicSt2_Hou0_6_Bkf00.Location = New System.Drawing.Point(414, 106)
        PicSt2_Hou0_6_Bkf00.Name = "PicSt2_Hou0_6_Bkf00"
        PicSt2_Hou0_6_Bkf00.Size = New System.Drawing.Size(17, 16)
        PicSt2_Hou0_6_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou0_6_Bkf00.TabIndex = 176
        PicSt2_Hou0_6_Bkf00.TabStop = False
        PicSt2_Hou0_6_Bkf00.Visible = False
        '
        'PicSt2_Hou0_6
        '
        PicSt2_Hou0_6.Location = New System.Drawing.Point(437, 106)
        PicSt2_Hou0_6.Name = "PicSt2_Hou0_6"
        PicSt2_Hou0_6.Size = New System.Drawing.Size(18, 16)
        PicSt2_Hou0_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou0_6.TabIndex = 177
        PicSt2_Hou0_6.TabStop = False
        PicSt2_Hou0_6.Visible = False
        '
        'PicSt2_Hou0_3
        '
        PicSt2_Hou0_3.Location = New System.Drawing.Point(461, 106)
        PicSt2_Hou0_3.Name = "PicSt2_Hou0_3"
        PicSt2_Hou0_3.Size = New System.Drawing.Size(17, 16)
        PicSt2_Hou0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou0_3.TabIndex = 178
        PicSt2_Hou0_3.TabStop = False
        PicSt2_Hou0_3.Visible = False
        '
        'PicSt2_Hou0_1_Val00
        '
        PicSt2_Hou0_1_Val00.Location = New System.Drawing.Point(484, 106)
        PicSt2_Hou0_1_Val00.Name = "PicSt2_Hou0_1_Val00"
        PicSt2_Hou0_1_Val00.Size = New System.Drawing.Size(16, 16)
        PicSt2_Hou0_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou0_1_Val00.TabIndex = 179
        PicSt2_Hou0_1_Val00.TabStop = False
        PicSt2_Hou0_1_Val00.Visible = False
        '
        'PicSt2_Hou0_1_Val01
        '
        PicSt2_Hou0_1_Val01.Location = New System.Drawing.Point(506, 106)
        PicSt2_Hou0_1_Val01.Name = "PicSt2_Hou0_1_Val01"
        PicSt2_Hou0_1_Val01.Size = New System.Drawing.Size(17, 16)
        PicSt2_Hou0_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou0_1_Val01.TabIndex = 180
        PicSt2_Hou0_1_Val01.TabStop = False
        PicSt2_Hou0_1_Val01.Visible = False
        '
        'PicSt2_Hou0_0_Val00
        '
        PicSt2_Hou0_0_Val00.Location = New System.Drawing.Point(529, 106)
        PicSt2_Hou0_0_Val00.Name = "PicSt2_Hou0_0_Val00"
        PicSt2_Hou0_0_Val00.Size = New System.Drawing.Size(18, 16)
        PicSt2_Hou0_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou0_0_Val00.TabIndex = 181
        PicSt2_Hou0_0_Val00.TabStop = False
        PicSt2_Hou0_0_Val00.Visible = False
        '
        'PicSt2_Hou0_5_Val00
        '
        PicSt2_Hou0_5_Val00.Location = New System.Drawing.Point(553, 106)
        PicSt2_Hou0_5_Val00.Name = "PicSt2_Hou0_5_Val00"
        PicSt2_Hou0_5_Val00.Size = New System.Drawing.Size(19, 16)
        PicSt2_Hou0_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou0_5_Val00.TabIndex = 182
        PicSt2_Hou0_5_Val00.TabStop = False
        PicSt2_Hou0_5_Val00.Visible = False
        '
        'PicSt2_Hou0_0_Val01
        '
        PicSt2_Hou0_0_Val01.Location = New System.Drawing.Point(578, 106)
        PicSt2_Hou0_0_Val01.Name = "PicSt2_Hou0_0_Val01"
        PicSt2_Hou0_0_Val01.Size = New System.Drawing.Size(17, 16)
        PicSt2_Hou0_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou0_0_Val01.TabIndex = 183
        PicSt2_Hou0_0_Val01.TabStop = False
        PicSt2_Hou0_0_Val01.Visible = False
        '
        'PicSt2_Hou0_0_Val02
        '
        PicSt2_Hou0_0_Val02.Location = New System.Drawing.Point(601, 106)
        PicSt2_Hou0_0_Val02.Name = "PicSt2_Hou0_0_Val02"
        PicSt2_Hou0_0_Val02.Size = New System.Drawing.Size(18, 16)
        PicSt2_Hou0_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou0_0_Val02.TabIndex = 184
        PicSt2_Hou0_0_Val02.TabStop = False
        PicSt2_Hou0_0_Val02.Visible = False
        '
        'PicSt2_Hou1_0
        '
        PicSt2_Hou1_0.Location = New System.Drawing.Point(625, 106)
        PicSt2_Hou1_0.Name = "PicSt2_Hou1_0"
        PicSt2_Hou1_0.Size = New System.Drawing.Size(17, 16)
        PicSt2_Hou1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou1_0.TabIndex = 185
        PicSt2_Hou1_0.TabStop = False
        PicSt2_Hou1_0.Visible = False
        '
        'PicSt2_Hou1_1
        '
        PicSt2_Hou1_1.Location = New System.Drawing.Point(648, 106)
        PicSt2_Hou1_1.Name = "PicSt2_Hou1_1"
        PicSt2_Hou1_1.Size = New System.Drawing.Size(17, 16)
        PicSt2_Hou1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou1_1.TabIndex = 186
        PicSt2_Hou1_1.TabStop = False
        PicSt2_Hou1_1.Visible = False
        '
        'PicSt2_Hou1_0_BKf00
        '
        PicSt2_Hou1_0_BKf00.Location = New System.Drawing.Point(671, 106)
        PicSt2_Hou1_0_BKf00.Name = "PicSt2_Hou1_0_BKf00"
        PicSt2_Hou1_0_BKf00.Size = New System.Drawing.Size(17, 16)
        PicSt2_Hou1_0_BKf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou1_0_BKf00.TabIndex = 187
        PicSt2_Hou1_0_BKf00.TabStop = False
        PicSt2_Hou1_0_BKf00.Visible = False
        '
        'PicSt2_Hou1_1_Val00
        '
        PicSt2_Hou1_1_Val00.Location = New System.Drawing.Point(694, 106)
        PicSt2_Hou1_1_Val00.Name = "PicSt2_Hou1_1_Val00"
        PicSt2_Hou1_1_Val00.Size = New System.Drawing.Size(16, 16)
        PicSt2_Hou1_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou1_1_Val00.TabIndex = 188
        PicSt2_Hou1_1_Val00.TabStop = False
        PicSt2_Hou1_1_Val00.Visible = False
        '
        'PicSt2_Hou1_0_Val00
        '
        PicSt2_Hou1_0_Val00.Location = New System.Drawing.Point(716, 106)
        PicSt2_Hou1_0_Val00.Name = "PicSt2_Hou1_0_Val00"
        PicSt2_Hou1_0_Val00.Size = New System.Drawing.Size(18, 16)
        PicSt2_Hou1_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou1_0_Val00.TabIndex = 189
        PicSt2_Hou1_0_Val00.TabStop = False
        PicSt2_Hou1_0_Val00.Visible = False
        '
        'PicSt2_Hou1_0_Val01
        '
        PicSt2_Hou1_0_Val01.Location = New System.Drawing.Point(740, 106)
        PicSt2_Hou1_0_Val01.Name = "PicSt2_Hou1_0_Val01"
        PicSt2_Hou1_0_Val01.Size = New System.Drawing.Size(18, 16)
        PicSt2_Hou1_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou1_0_Val01.TabIndex = 190
        PicSt2_Hou1_0_Val01.TabStop = False
        PicSt2_Hou1_0_Val01.Visible = False
        '
        'PicSt2_Hou1_0_Val02
        '
        PicSt2_Hou1_0_Val02.Location = New System.Drawing.Point(764, 106)
        PicSt2_Hou1_0_Val02.Name = "PicSt2_Hou1_0_Val02"
        PicSt2_Hou1_0_Val02.Size = New System.Drawing.Size(18, 16)
        PicSt2_Hou1_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Hou1_0_Val02.TabIndex = 191
        PicSt2_Hou1_0_Val02.TabStop = False
        PicSt2_Hou1_0_Val02.Visible = False
        '
        'PicSt2_Sfs0_0
        '
        PicSt2_Sfs0_0.Location = New System.Drawing.Point(788, 106)
        PicSt2_Sfs0_0.Name = "PicSt2_Sfs0_0"
        PicSt2_Sfs0_0.Size = New System.Drawing.Size(17, 16)
        PicSt2_Sfs0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Sfs0_0.TabIndex = 192
        PicSt2_Sfs0_0.TabStop = False
        PicSt2_Sfs0_0.Visible = False
        '
        'PicSt2_Sfs0_1
        '
        PicSt2_Sfs0_1.Location = New System.Drawing.Point(811, 106)
        PicSt2_Sfs0_1.Name = "PicSt2_Sfs0_1"
        PicSt2_Sfs0_1.Size = New System.Drawing.Size(17, 16)
        PicSt2_Sfs0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Sfs0_1.TabIndex = 193
        PicSt2_Sfs0_1.TabStop = False
        PicSt2_Sfs0_1.Visible = False
        '
        'PicSt2_Sfs0_2
        '
        PicSt2_Sfs0_2.Location = New System.Drawing.Point(834, 106)
        PicSt2_Sfs0_2.Name = "PicSt2_Sfs0_2"
        PicSt2_Sfs0_2.Size = New System.Drawing.Size(16, 16)
        PicSt2_Sfs0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Sfs0_2.TabIndex = 194
        PicSt2_Sfs0_2.TabStop = False
        PicSt2_Sfs0_2.Visible = False
        '
        'PicSt2_Sfs0_3
        '
        PicSt2_Sfs0_3.Location = New System.Drawing.Point(856, 106)
        PicSt2_Sfs0_3.Name = "PicSt2_Sfs0_3"
        PicSt2_Sfs0_3.Size = New System.Drawing.Size(17, 16)
        PicSt2_Sfs0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Sfs0_3.TabIndex = 195
        PicSt2_Sfs0_3.TabStop = False
        PicSt2_Sfs0_3.Visible = False
        '
        'PicSt2_Sfs0_4
        '
        PicSt2_Sfs0_4.Location = New System.Drawing.Point(879, 106)
        PicSt2_Sfs0_4.Name = "PicSt2_Sfs0_4"
        PicSt2_Sfs0_4.Size = New System.Drawing.Size(16, 16)
        PicSt2_Sfs0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Sfs0_4.TabIndex = 196
        PicSt2_Sfs0_4.TabStop = False
        PicSt2_Sfs0_4.Visible = False
        '
        'PicSt2_Sfs0_5
        '
        PicSt2_Sfs0_5.Location = New System.Drawing.Point(901, 106)
        PicSt2_Sfs0_5.Name = "PicSt2_Sfs0_5"
        PicSt2_Sfs0_5.Size = New System.Drawing.Size(16, 16)
        PicSt2_Sfs0_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PicSt2_Sfs0_5.TabIndex = 197
        PicSt2_Sfs0_5.TabStop = False
        PicSt2_Sfs0_5.Visible = False
        '
        'PicSt2_Sfs0_6
        '
        PicSt2_Sfs0_6.Location = New System.Drawing.Point(923, 106)
        PicSt2_Sfs0_6.Name = "PicSt2_Sfs0_6"
        PicSt2_Sfs0_6.Size = New System.Drawing.Size(18, 16)

    End Sub

End Class
