Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        '
        'PicSt2_Sfs0_6
        '
        Me.PicSt2_Sfs0_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_6.TabIndex = 198
        Me.PicSt2_Sfs0_6.TabStop = False
        Me.PicSt2_Sfs0_6.Visible = False
        '
        'PicSt2_Sfs0_7
        '
        Me.PicSt2_Sfs0_7.Location = New System.Drawing.Point(947, 106)
        Me.PicSt2_Sfs0_7.Name = "PicSt2_Sfs0_7"
        Me.PicSt2_Sfs0_7.Size = New System.Drawing.Size(17, 16)
        Me.PicSt2_Sfs0_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_7.TabIndex = 199
        Me.PicSt2_Sfs0_7.TabStop = False
        Me.PicSt2_Sfs0_7.Visible = False
        '
        'PicSt2_Sfs0_8
        '
        Me.PicSt2_Sfs0_8.Location = New System.Drawing.Point(970, 106)
        Me.PicSt2_Sfs0_8.Name = "PicSt2_Sfs0_8"
        Me.PicSt2_Sfs0_8.Size = New System.Drawing.Size(16, 16)
        Me.PicSt2_Sfs0_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_8.TabIndex = 200
        Me.PicSt2_Sfs0_8.TabStop = False
        Me.PicSt2_Sfs0_8.Visible = False
        '
        'PicSt2_Sfs0_9
        '
        Me.PicSt2_Sfs0_9.Location = New System.Drawing.Point(992, 106)
        Me.PicSt2_Sfs0_9.Name = "PicSt2_Sfs0_9"
        Me.PicSt2_Sfs0_9.Size = New System.Drawing.Size(18, 16)
        Me.PicSt2_Sfs0_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_9.TabIndex = 201
        Me.PicSt2_Sfs0_9.TabStop = False
        Me.PicSt2_Sfs0_9.Visible = False
        '
        'PicSt2_Sfs0_10
        '
        Me.PicSt2_Sfs0_10.Location = New System.Drawing.Point(1016, 106)
        Me.PicSt2_Sfs0_10.Name = "PicSt2_Sfs0_10"
        Me.PicSt2_Sfs0_10.Size = New System.Drawing.Size(16, 16)
        Me.PicSt2_Sfs0_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_10.TabIndex = 202
        Me.PicSt2_Sfs0_10.TabStop = False
        Me.PicSt2_Sfs0_10.Visible = False
        '
        'PicSt2_Sfs0_11
        '
        Me.PicSt2_Sfs0_11.Location = New System.Drawing.Point(1038, 106)
        Me.PicSt2_Sfs0_11.Name = "PicSt2_Sfs0_11"
        Me.PicSt2_Sfs0_11.Size = New System.Drawing.Size(18, 16)
        Me.PicSt2_Sfs0_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_11.TabIndex = 203
        Me.PicSt2_Sfs0_11.TabStop = False
        Me.PicSt2_Sfs0_11.Visible = False
        '
        'PicSt2_Sfs0_12
        '
        Me.PicSt2_Sfs0_12.Location = New System.Drawing.Point(1062, 106)
        Me.PicSt2_Sfs0_12.Name = "PicSt2_Sfs0_12"
        Me.PicSt2_Sfs0_12.Size = New System.Drawing.Size(17, 16)
        Me.PicSt2_Sfs0_12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_12.TabIndex = 204
        Me.PicSt2_Sfs0_12.TabStop = False
        Me.PicSt2_Sfs0_12.Visible = False
        '
        'PicSt2_Sfs0_13
        '
        Me.PicSt2_Sfs0_13.Location = New System.Drawing.Point(1085, 106)
        Me.PicSt2_Sfs0_13.Name = "PicSt2_Sfs0_13"
        Me.PicSt2_Sfs0_13.Size = New System.Drawing.Size(18, 16)
        Me.PicSt2_Sfs0_13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_13.TabIndex = 205
        Me.PicSt2_Sfs0_13.TabStop = False
        Me.PicSt2_Sfs0_13.Visible = False
        '
        'PicSt2_Sfs0_3_Bkf00
        '
        Me.PicSt2_Sfs0_3_Bkf00.Location = New System.Drawing.Point(1109, 106)
        Me.PicSt2_Sfs0_3_Bkf00.Name = "PicSt2_Sfs0_3_Bkf00"
        Me.PicSt2_Sfs0_3_Bkf00.Size = New System.Drawing.Size(18, 16)
        Me.PicSt2_Sfs0_3_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_3_Bkf00.TabIndex = 206
        Me.PicSt2_Sfs0_3_Bkf00.TabStop = False
        Me.PicSt2_Sfs0_3_Bkf00.Visible = False
        '
        'PicSt2_Sfs0_1_Val00
        '
        Me.PicSt2_Sfs0_1_Val00.Location = New System.Drawing.Point(1133, 106)
        Me.PicSt2_Sfs0_1_Val00.Name = "PicSt2_Sfs0_1_Val00"
        Me.PicSt2_Sfs0_1_Val00.Size = New System.Drawing.Size(18, 16)
        Me.PicSt2_Sfs0_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_1_Val00.TabIndex = 207
        Me.PicSt2_Sfs0_1_Val00.TabStop = False
        Me.PicSt2_Sfs0_1_Val00.Visible = False
        '
        'PicSt2_Sfs0_8_Val00
        '
        Me.PicSt2_Sfs0_8_Val00.Location = New System.Drawing.Point(1157, 106)
        Me.PicSt2_Sfs0_8_Val00.Name = "PicSt2_Sfs0_8_Val00"
        Me.PicSt2_Sfs0_8_Val00.Size = New System.Drawing.Size(18, 16)
        Me.PicSt2_Sfs0_8_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_8_Val00.TabIndex = 208
        Me.PicSt2_Sfs0_8_Val00.TabStop = False
        Me.PicSt2_Sfs0_8_Val00.Visible = False
        '
        'PicSt2_Sfs0_6_Val00
        '
        Me.PicSt2_Sfs0_6_Val00.Location = New System.Drawing.Point(1181, 106)
        Me.PicSt2_Sfs0_6_Val00.Name = "PicSt2_Sfs0_6_Val00"
        Me.PicSt2_Sfs0_6_Val00.Size = New System.Drawing.Size(18, 16)
        Me.PicSt2_Sfs0_6_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_6_Val00.TabIndex = 209
        Me.PicSt2_Sfs0_6_Val00.TabStop = False
        Me.PicSt2_Sfs0_6_Val00.Visible = False
        '
        'PicSt2_Sfs0_6_Val01
        '
        Me.PicSt2_Sfs0_6_Val01.Location = New System.Drawing.Point(1205, 106)
        Me.PicSt2_Sfs0_6_Val01.Name = "PicSt2_Sfs0_6_Val01"
        Me.PicSt2_Sfs0_6_Val01.Size = New System.Drawing.Size(18, 16)
        Me.PicSt2_Sfs0_6_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_6_Val01.TabIndex = 210
        Me.PicSt2_Sfs0_6_Val01.TabStop = False
        Me.PicSt2_Sfs0_6_Val01.Visible = False
        '
        'PicSt2_Sfs0_13_Val00
        '
        Me.PicSt2_Sfs0_13_Val00.Location = New System.Drawing.Point(1229, 106)
        Me.PicSt2_Sfs0_13_Val00.Name = "PicSt2_Sfs0_13_Val00"
        Me.PicSt2_Sfs0_13_Val00.Size = New System.Drawing.Size(21, 16)
        Me.PicSt2_Sfs0_13_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_13_Val00.TabIndex = 211
        Me.PicSt2_Sfs0_13_Val00.TabStop = False
        Me.PicSt2_Sfs0_13_Val00.Visible = False
        '
        'PicSt2_Sfs0_11_Val00
        '
        Me.PicSt2_Sfs0_11_Val00.Location = New System.Drawing.Point(0, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs0_11_Val00.Name = "PicSt2_Sfs0_11_Val00"
        Me.PicSt2_Sfs0_11_Val00.Size = New System.Drawing.Size(21, 14)
        Me.PicSt2_Sfs0_11_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_11_Val00.TabIndex = 212
        Me.PicSt2_Sfs0_11_Val00.TabStop = False
        Me.PicSt2_Sfs0_11_Val00.Visible = False
        '
        'PicSt2_Sfs0_6_Val02
        '
        Me.PicSt2_Sfs0_6_Val02.Location = New System.Drawing.Point(27, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs0_6_Val02.Name = "PicSt2_Sfs0_6_Val02"
        Me.PicSt2_Sfs0_6_Val02.Size = New System.Drawing.Size(21, 14)
        Me.PicSt2_Sfs0_6_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_6_Val02.TabIndex = 213
        Me.PicSt2_Sfs0_6_Val02.TabStop = False
        Me.PicSt2_Sfs0_6_Val02.Visible = False
        '
        'PicSt2_Sfs0_6_Val03
        '
        Me.PicSt2_Sfs0_6_Val03.Location = New System.Drawing.Point(54, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs0_6_Val03.Name = "PicSt2_Sfs0_6_Val03"
        Me.PicSt2_Sfs0_6_Val03.Size = New System.Drawing.Size(21, 14)
        Me.PicSt2_Sfs0_6_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_6_Val03.TabIndex = 214
        Me.PicSt2_Sfs0_6_Val03.TabStop = False
        Me.PicSt2_Sfs0_6_Val03.Visible = False
        '
        'PicSt2_Hou2_0
        '
        Me.PicSt2_Hou2_0.Location = New System.Drawing.Point(81, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Hou2_0.Name = "PicSt2_Hou2_0"
        Me.PicSt2_Hou2_0.Size = New System.Drawing.Size(20, 14)
        Me.PicSt2_Hou2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Hou2_0.TabIndex = 215
        Me.PicSt2_Hou2_0.TabStop = False
        Me.PicSt2_Hou2_0.Visible = False
        '
        'PicSt2_Hou2_1
        '
        Me.PicSt2_Hou2_1.Location = New System.Drawing.Point(107, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Hou2_1.Name = "PicSt2_Hou2_1"
        Me.PicSt2_Hou2_1.Size = New System.Drawing.Size(20, 14)
        Me.PicSt2_Hou2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Hou2_1.TabIndex = 216
        Me.PicSt2_Hou2_1.TabStop = False
        Me.PicSt2_Hou2_1.Visible = False
        '
        'PicSt2_Hou2_0_Bkf00
        '
        Me.PicSt2_Hou2_0_Bkf00.Location = New System.Drawing.Point(133, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Hou2_0_Bkf00.Name = "PicSt2_Hou2_0_Bkf00"
        Me.PicSt2_Hou2_0_Bkf00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Hou2_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Hou2_0_Bkf00.TabIndex = 217
        Me.PicSt2_Hou2_0_Bkf00.TabStop = False
        Me.PicSt2_Hou2_0_Bkf00.Visible = False
        '
        'PicSt2_Hou2_1_Val00
        '
        Me.PicSt2_Hou2_1_Val00.Location = New System.Drawing.Point(156, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Hou2_1_Val00.Name = "PicSt2_Hou2_1_Val00"
        Me.PicSt2_Hou2_1_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Hou2_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Hou2_1_Val00.TabIndex = 218
        Me.PicSt2_Hou2_1_Val00.TabStop = False
        Me.PicSt2_Hou2_1_Val00.Visible = False
        '
        'PicSt2_Hou2_0_Val00
        '
        Me.PicSt2_Hou2_0_Val00.Location = New System.Drawing.Point(179, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Hou2_0_Val00.Name = "PicSt2_Hou2_0_Val00"
        Me.PicSt2_Hou2_0_Val00.Size = New System.Drawing.Size(21, 14)
        Me.PicSt2_Hou2_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Hou2_0_Val00.TabIndex = 219
        Me.PicSt2_Hou2_0_Val00.TabStop = False
        Me.PicSt2_Hou2_0_Val00.Visible = False
        '
        'PicSt2_Hou3_1
        '
        Me.PicSt2_Hou3_1.Location = New System.Drawing.Point(206, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Hou3_1.Name = "PicSt2_Hou3_1"
        Me.PicSt2_Hou3_1.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Hou3_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Hou3_1.TabIndex = 220
        Me.PicSt2_Hou3_1.TabStop = False
        Me.PicSt2_Hou3_1.Visible = False
        '
        'PicSt2_Hou3_2
        '
        Me.PicSt2_Hou3_2.Location = New System.Drawing.Point(229, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Hou3_2.Name = "PicSt2_Hou3_2"
        Me.PicSt2_Hou3_2.Size = New System.Drawing.Size(18, 14)
        Me.PicSt2_Hou3_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Hou3_2.TabIndex = 221
        Me.PicSt2_Hou3_2.TabStop = False
        Me.PicSt2_Hou3_2.Visible = False
        '
        'PicSt2_Hou3_3
        '
        Me.PicSt2_Hou3_3.Location = New System.Drawing.Point(253, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Hou3_3.Name = "PicSt2_Hou3_3"
        Me.PicSt2_Hou3_3.Size = New System.Drawing.Size(16, 14)
        Me.PicSt2_Hou3_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Hou3_3.TabIndex = 222
        Me.PicSt2_Hou3_3.TabStop = False
        Me.PicSt2_Hou3_3.Visible = False
        '
        'PicSt2_Hou3_2_Bkf00
        '
        Me.PicSt2_Hou3_2_Bkf00.Location = New System.Drawing.Point(275, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Hou3_2_Bkf00.Name = "PicSt2_Hou3_2_Bkf00"
        Me.PicSt2_Hou3_2_Bkf00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Hou3_2_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Hou3_2_Bkf00.TabIndex = 223
        Me.PicSt2_Hou3_2_Bkf00.TabStop = False
        Me.PicSt2_Hou3_2_Bkf00.Visible = False
        '
        'PicSt2_Hou3_2_Val00
        '
        Me.PicSt2_Hou3_2_Val00.Location = New System.Drawing.Point(298, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Hou3_2_Val00.Name = "PicSt2_Hou3_2_Val00"
        Me.PicSt2_Hou3_2_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Hou3_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Hou3_2_Val00.TabIndex = 224
        Me.PicSt2_Hou3_2_Val00.TabStop = False
        Me.PicSt2_Hou3_2_Val00.Visible = False
        '
        'PicSt2_Hou3_3_Val00
        '
        Me.PicSt2_Hou3_3_Val00.Location = New System.Drawing.Point(321, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Hou3_3_Val00.Name = "PicSt2_Hou3_3_Val00"
        Me.PicSt2_Hou3_3_Val00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt2_Hou3_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Hou3_3_Val00.TabIndex = 225
        Me.PicSt2_Hou3_3_Val00.TabStop = False
        Me.PicSt2_Hou3_3_Val00.Visible = False
        '
        'PicSt2_Sfs1_0
        '
        Me.PicSt2_Sfs1_0.Location = New System.Drawing.Point(345, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_0.Name = "PicSt2_Sfs1_0"
        Me.PicSt2_Sfs1_0.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Sfs1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_0.TabIndex = 226
        Me.PicSt2_Sfs1_0.TabStop = False
        Me.PicSt2_Sfs1_0.Visible = False
        '
        'PicSt2_Sfs1_1
        '
        Me.PicSt2_Sfs1_1.Location = New System.Drawing.Point(368, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_1.Name = "PicSt2_Sfs1_1"
        Me.PicSt2_Sfs1_1.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Sfs1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_1.TabIndex = 227
        Me.PicSt2_Sfs1_1.TabStop = False
        Me.PicSt2_Sfs1_1.Visible = False
        '
        'PicSt2_Sfs1_2
        '
        Me.PicSt2_Sfs1_2.Location = New System.Drawing.Point(391, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_2.Name = "PicSt2_Sfs1_2"
        Me.PicSt2_Sfs1_2.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Sfs1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_2.TabIndex = 228
        Me.PicSt2_Sfs1_2.TabStop = False
        Me.PicSt2_Sfs1_2.Visible = False
        '
        'PicSt2_Sfs1_3
        '
        Me.PicSt2_Sfs1_3.Location = New System.Drawing.Point(414, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_3.Name = "PicSt2_Sfs1_3"
        Me.PicSt2_Sfs1_3.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Sfs1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_3.TabIndex = 229
        Me.PicSt2_Sfs1_3.TabStop = False
        Me.PicSt2_Sfs1_3.Visible = False
        '
        'PicSt2_Sfs1_4
        '
        Me.PicSt2_Sfs1_4.Location = New System.Drawing.Point(437, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_4.Name = "PicSt2_Sfs1_4"
        Me.PicSt2_Sfs1_4.Size = New System.Drawing.Size(18, 14)
        Me.PicSt2_Sfs1_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_4.TabIndex = 230
        Me.PicSt2_Sfs1_4.TabStop = False
        Me.PicSt2_Sfs1_4.Visible = False
        '
        'PicSt2_Sfs1_5
        '
        Me.PicSt2_Sfs1_5.Location = New System.Drawing.Point(461, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_5.Name = "PicSt2_Sfs1_5"
        Me.PicSt2_Sfs1_5.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Sfs1_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_5.TabIndex = 231
        Me.PicSt2_Sfs1_5.TabStop = False
        Me.PicSt2_Sfs1_5.Visible = False
        '
        'PicSt2_Sfs1_6
        '
        Me.PicSt2_Sfs1_6.Location = New System.Drawing.Point(484, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_6.Name = "PicSt2_Sfs1_6"
        Me.PicSt2_Sfs1_6.Size = New System.Drawing.Size(16, 14)
        Me.PicSt2_Sfs1_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_6.TabIndex = 232
        Me.PicSt2_Sfs1_6.TabStop = False
        Me.PicSt2_Sfs1_6.Visible = False
        '
        'PicSt2_Sfs1_7
        '
        Me.PicSt2_Sfs1_7.Location = New System.Drawing.Point(506, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_7.Name = "PicSt2_Sfs1_7"
        Me.PicSt2_Sfs1_7.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Sfs1_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_7.TabIndex = 233
        Me.PicSt2_Sfs1_7.TabStop = False
        Me.PicSt2_Sfs1_7.Visible = False
        '
        'PicSt2_Sfs1_8
        '
        Me.PicSt2_Sfs1_8.Location = New System.Drawing.Point(529, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_8.Name = "PicSt2_Sfs1_8"
        Me.PicSt2_Sfs1_8.Size = New System.Drawing.Size(18, 14)
        Me.PicSt2_Sfs1_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_8.TabIndex = 234
        Me.PicSt2_Sfs1_8.TabStop = False
        Me.PicSt2_Sfs1_8.Visible = False
        '
        'PicSt2_Sfs1_9
        '
        Me.PicSt2_Sfs1_9.Location = New System.Drawing.Point(553, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_9.Name = "PicSt2_Sfs1_9"
        Me.PicSt2_Sfs1_9.Size = New System.Drawing.Size(19, 14)
        Me.PicSt2_Sfs1_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_9.TabIndex = 235
        Me.PicSt2_Sfs1_9.TabStop = False
        Me.PicSt2_Sfs1_9.Visible = False
        '
        'PicSt2_Sfs1_10
        '
        Me.PicSt2_Sfs1_10.Location = New System.Drawing.Point(578, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_10.Name = "PicSt2_Sfs1_10"
        Me.PicSt2_Sfs1_10.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Sfs1_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_10.TabIndex = 236
        Me.PicSt2_Sfs1_10.TabStop = False
        Me.PicSt2_Sfs1_10.Visible = False
        '
        'PicSt2_Sfs1_2_Bkf00
        '
        Me.PicSt2_Sfs1_2_Bkf00.Location = New System.Drawing.Point(601, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_2_Bkf00.Name = "PicSt2_Sfs1_2_Bkf00"
        Me.PicSt2_Sfs1_2_Bkf00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt2_Sfs1_2_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_2_Bkf00.TabIndex = 237
        Me.PicSt2_Sfs1_2_Bkf00.TabStop = False
        Me.PicSt2_Sfs1_2_Bkf00.Visible = False
        '
        'PicSt2_Sfs1_1_Bkf00
        '
        Me.PicSt2_Sfs1_1_Bkf00.Location = New System.Drawing.Point(625, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_1_Bkf00.Name = "PicSt2_Sfs1_1_Bkf00"
        Me.PicSt2_Sfs1_1_Bkf00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Sfs1_1_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_1_Bkf00.TabIndex = 238
        Me.PicSt2_Sfs1_1_Bkf00.TabStop = False
        Me.PicSt2_Sfs1_1_Bkf00.Visible = False
        '
        'PicSt2_Sfs1_2_Val00
        '
        Me.PicSt2_Sfs1_2_Val00.Location = New System.Drawing.Point(648, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_2_Val00.Name = "PicSt2_Sfs1_2_Val00"
        Me.PicSt2_Sfs1_2_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Sfs1_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_2_Val00.TabIndex = 239
        Me.PicSt2_Sfs1_2_Val00.TabStop = False
        Me.PicSt2_Sfs1_2_Val00.Visible = False
        '
        'PicSt2_Sfs1_2_Val01
        '
        Me.PicSt2_Sfs1_2_Val01.Location = New System.Drawing.Point(671, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_2_Val01.Name = "PicSt2_Sfs1_2_Val01"
        Me.PicSt2_Sfs1_2_Val01.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Sfs1_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_2_Val01.TabIndex = 240
        Me.PicSt2_Sfs1_2_Val01.TabStop = False
        Me.PicSt2_Sfs1_2_Val01.Visible = False
        '
        'PicSt2_Sfs1_5_Val00
        '
        Me.PicSt2_Sfs1_5_Val00.Location = New System.Drawing.Point(694, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_5_Val00.Name = "PicSt2_Sfs1_5_Val00"
        Me.PicSt2_Sfs1_5_Val00.Size = New System.Drawing.Size(16, 14)
        Me.PicSt2_Sfs1_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_5_Val00.TabIndex = 241
        Me.PicSt2_Sfs1_5_Val00.TabStop = False
        Me.PicSt2_Sfs1_5_Val00.Visible = False
        '
        'PicSt2_Sfs1_3_Val00
        '
        Me.PicSt2_Sfs1_3_Val00.Location = New System.Drawing.Point(716, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_3_Val00.Name = "PicSt2_Sfs1_3_Val00"
        Me.PicSt2_Sfs1_3_Val00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt2_Sfs1_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_3_Val00.TabIndex = 242
        Me.PicSt2_Sfs1_3_Val00.TabStop = False
        Me.PicSt2_Sfs1_3_Val00.Visible = False
        '
        'PicSt2_Sfs1_2_Val02
        '
        Me.PicSt2_Sfs1_2_Val02.Location = New System.Drawing.Point(740, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_2_Val02.Name = "PicSt2_Sfs1_2_Val02"
        Me.PicSt2_Sfs1_2_Val02.Size = New System.Drawing.Size(18, 14)
        Me.PicSt2_Sfs1_2_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_2_Val02.TabIndex = 243
        Me.PicSt2_Sfs1_2_Val02.TabStop = False
        Me.PicSt2_Sfs1_2_Val02.Visible = False
        '
        'PicSt2_Sfs1_7_Val00
        '
        Me.PicSt2_Sfs1_7_Val00.Location = New System.Drawing.Point(764, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_7_Val00.Name = "PicSt2_Sfs1_7_Val00"
        Me.PicSt2_Sfs1_7_Val00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt2_Sfs1_7_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_7_Val00.TabIndex = 244
        Me.PicSt2_Sfs1_7_Val00.TabStop = False
        Me.PicSt2_Sfs1_7_Val00.Visible = False
        '
        'PicSt2_Sfs1_5_Val01
        '
        Me.PicSt2_Sfs1_5_Val01.Location = New System.Drawing.Point(788, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_5_Val01.Name = "PicSt2_Sfs1_5_Val01"
        Me.PicSt2_Sfs1_5_Val01.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Sfs1_5_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_5_Val01.TabIndex = 245
        Me.PicSt2_Sfs1_5_Val01.TabStop = False
        Me.PicSt2_Sfs1_5_Val01.Visible = False
        '
        'PicSt2_Sfs1_10_Val00
        '
        Me.PicSt2_Sfs1_10_Val00.Location = New System.Drawing.Point(811, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Sfs1_10_Val00.Name = "PicSt2_Sfs1_10_Val00"
        Me.PicSt2_Sfs1_10_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Sfs1_10_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_10_Val00.TabIndex = 246
        Me.PicSt2_Sfs1_10_Val00.TabStop = False
        Me.PicSt2_Sfs1_10_Val00.Visible = False
        '
        'PicSt2_Fbs1_0
        '
        Me.PicSt2_Fbs1_0.Location = New System.Drawing.Point(834, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Fbs1_0.Name = "PicSt2_Fbs1_0"
        Me.PicSt2_Fbs1_0.Size = New System.Drawing.Size(16, 14)
        Me.PicSt2_Fbs1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_0.TabIndex = 247
        Me.PicSt2_Fbs1_0.TabStop = False
        Me.PicSt2_Fbs1_0.Visible = False
        '
        'PicSt2_Fbs1_1
        '
        Me.PicSt2_Fbs1_1.Location = New System.Drawing.Point(856, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Fbs1_1.Name = "PicSt2_Fbs1_1"
        Me.PicSt2_Fbs1_1.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Fbs1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_1.TabIndex = 248
        Me.PicSt2_Fbs1_1.TabStop = False
        Me.PicSt2_Fbs1_1.Visible = False
        '
        'PicSt2_Fbs1_2
        '
        Me.PicSt2_Fbs1_2.Location = New System.Drawing.Point(879, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Fbs1_2.Name = "PicSt2_Fbs1_2"
        Me.PicSt2_Fbs1_2.Size = New System.Drawing.Size(16, 14)
        Me.PicSt2_Fbs1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_2.TabIndex = 249
        Me.PicSt2_Fbs1_2.TabStop = False
        Me.PicSt2_Fbs1_2.Visible = False
        '
        'PicSt2_Fbs1_4
        '
        Me.PicSt2_Fbs1_4.Location = New System.Drawing.Point(901, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Fbs1_4.Name = "PicSt2_Fbs1_4"
        Me.PicSt2_Fbs1_4.Size = New System.Drawing.Size(16, 14)
        Me.PicSt2_Fbs1_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_4.TabIndex = 250
        Me.PicSt2_Fbs1_4.TabStop = False
        Me.PicSt2_Fbs1_4.Visible = False
        '
        'PicSt2_Fbs1_3
        '
        Me.PicSt2_Fbs1_3.Location = New System.Drawing.Point(923, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Fbs1_3.Name = "PicSt2_Fbs1_3"
        Me.PicSt2_Fbs1_3.Size = New System.Drawing.Size(18, 14)
        Me.PicSt2_Fbs1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_3.TabIndex = 251
        Me.PicSt2_Fbs1_3.TabStop = False
        Me.PicSt2_Fbs1_3.Visible = False
        '
        'PicSt2_Fbs1_5
        '
        Me.PicSt2_Fbs1_5.Location = New System.Drawing.Point(947, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Fbs1_5.Name = "PicSt2_Fbs1_5"
        Me.PicSt2_Fbs1_5.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Fbs1_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_5.TabIndex = 252
        Me.PicSt2_Fbs1_5.TabStop = False
        Me.PicSt2_Fbs1_5.Visible = False
        '
        'PicSt2_Fbs1_6
        '
        Me.PicSt2_Fbs1_6.Location = New System.Drawing.Point(970, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Fbs1_6.Name = "PicSt2_Fbs1_6"
        Me.PicSt2_Fbs1_6.Size = New System.Drawing.Size(16, 14)
        Me.PicSt2_Fbs1_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_6.TabIndex = 253
        Me.PicSt2_Fbs1_6.TabStop = False
        Me.PicSt2_Fbs1_6.Visible = False
        '
        'PicSt2_Fbs1_7
        '
        Me.PicSt2_Fbs1_7.Location = New System.Drawing.Point(992, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Fbs1_7.Name = "PicSt2_Fbs1_7"
        Me.PicSt2_Fbs1_7.Size = New System.Drawing.Size(18, 14)
        Me.PicSt2_Fbs1_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_7.TabIndex = 254
        Me.PicSt2_Fbs1_7.TabStop = False
        Me.PicSt2_Fbs1_7.Visible = False
        '
        'PicSt2_Fbs1_8
        '
        Me.PicSt2_Fbs1_8.Location = New System.Drawing.Point(1016, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Fbs1_8.Name = "PicSt2_Fbs1_8"
        Me.PicSt2_Fbs1_8.Size = New System.Drawing.Size(16, 14)
        Me.PicSt2_Fbs1_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_8.TabIndex = 255
        Me.PicSt2_Fbs1_8.TabStop = False
        Me.PicSt2_Fbs1_8.Visible = False
        '
        'PicSt2_Fbs1_9
        '
        Me.PicSt2_Fbs1_9.Location = New System.Drawing.Point(1038, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Fbs1_9.Name = "PicSt2_Fbs1_9"
        Me.PicSt2_Fbs1_9.Size = New System.Drawing.Size(18, 14)
        Me.PicSt2_Fbs1_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_9.TabIndex = 256
        Me.PicSt2_Fbs1_9.TabStop = False
        Me.PicSt2_Fbs1_9.Visible = False
        '
        'PicSt2_Fbs1_10
        '
        Me.PicSt2_Fbs1_10.Location = New System.Drawing.Point(1062, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Fbs1_10.Name = "PicSt2_Fbs1_10"
        Me.PicSt2_Fbs1_10.Size = New System.Drawing.Size(17, 14)
        Me.PicSt2_Fbs1_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_10.TabIndex = 257
        Me.PicSt2_Fbs1_10.TabStop = False
        Me.PicSt2_Fbs1_10.Visible = False
        '
        'PicSt2_Fbs1_11
        '
        Me.PicSt2_Fbs1_11.Location = New System.Drawing.Point(1085, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Fbs1_11.Name = "PicSt2_Fbs1_11"
        Me.PicSt2_Fbs1_11.Size = New System.Drawing.Size(18, 14)
        Me.PicSt2_Fbs1_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_11.TabIndex = 258
        Me.PicSt2_Fbs1_11.TabStop = False
        Me.PicSt2_Fbs1_11.Visible = False
        '
        'PicSt2_Fbs1_12
        '
        Me.PicSt2_Fbs1_12.Location = New System.Drawing.Point(1109, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Fbs1_12.Name = "PicSt2_Fbs1_12"
        Me.PicSt2_Fbs1_12.Size = New System.Drawing.Size(18, 14)
        Me.PicSt2_Fbs1_12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_12.TabIndex = 259
        Me.PicSt2_Fbs1_12.TabStop = False
        Me.PicSt2_Fbs1_12.Visible = False
        '
        'PicSt2_Fbs1_13
        '
        Me.PicSt2_Fbs1_13.Location = New System.Drawing.Point(1133, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Fbs1_13.Name = "PicSt2_Fbs1_13"
        Me.PicSt2_Fbs1_13.Size = New System.Drawing.Size(18, 14)
        Me.PicSt2_Fbs1_13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_13.TabIndex = 260
        Me.PicSt2_Fbs1_13.TabStop = False
        Me.PicSt2_Fbs1_13.Visible = False
        '
        'PicSt2_Fbs1_4_Bkf00
        '
        Me.PicSt2_Fbs1_4_Bkf00.Location = New System.Drawing.Point(1157, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Fbs1_4_Bkf00.Name = "PicSt2_Fbs1_4_Bkf00"
        Me.PicSt2_Fbs1_4_Bkf00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt2_Fbs1_4_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_4_Bkf00.TabIndex = 261
        Me.PicSt2_Fbs1_4_Bkf00.TabStop = False
        Me.PicSt2_Fbs1_4_Bkf00.Visible = False
        '
        'PicSt2_Fbs1_8_Bkf00
        '
        Me.PicSt2_Fbs1_8_Bkf00.Location = New System.Drawing.Point(1181, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Fbs1_8_Bkf00.Name = "PicSt2_Fbs1_8_Bkf00"
        Me.PicSt2_Fbs1_8_Bkf00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt2_Fbs1_8_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_8_Bkf00.TabIndex = 262
        Me.PicSt2_Fbs1_8_Bkf00.TabStop = False
        Me.PicSt2_Fbs1_8_Bkf00.Visible = False
        '
        'PicSt2_Fbs1_8_Bkf01
        '
        Me.PicSt2_Fbs1_8_Bkf01.Location = New System.Drawing.Point(1205, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Fbs1_8_Bkf01.Name = "PicSt2_Fbs1_8_Bkf01"
        Me.PicSt2_Fbs1_8_Bkf01.Size = New System.Drawing.Size(18, 14)
        Me.PicSt2_Fbs1_8_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_8_Bkf01.TabIndex = 263
        Me.PicSt2_Fbs1_8_Bkf01.TabStop = False
        Me.PicSt2_Fbs1_8_Bkf01.Visible = False
        '
        'PicSt2_Fbs1_11_Val00
        '
        Me.PicSt2_Fbs1_11_Val00.Location = New System.Drawing.Point(1229, ch_Jiki1_1_Bakuhatuen1_1_0_MAX)
        Me.PicSt2_Fbs1_11_Val00.Name = "PicSt2_Fbs1_11_Val00"
        Me.PicSt2_Fbs1_11_Val00.Size = New System.Drawing.Size(21, 14)
        Me.PicSt2_Fbs1_11_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_11_Val00.TabIndex = 264
        Me.PicSt2_Fbs1_11_Val00.TabStop = False
        Me.PicSt2_Fbs1_11_Val00.Visible = False
        '
        'PicSt2_Fbs1_11_Val01
        '
        Me.PicSt2_Fbs1_11_Val01.Location = New System.Drawing.Point(0, 148)
        Me.PicSt2_Fbs1_11_Val01.Name = "PicSt2_Fbs1_11_Val01"
        Me.PicSt2_Fbs1_11_Val01.Size = New System.Drawing.Size(21, 14)
        Me.PicSt2_Fbs1_11_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_11_Val01.TabIndex = 265
        Me.PicSt2_Fbs1_11_Val01.TabStop = False
        Me.PicSt2_Fbs1_11_Val01.Visible = False
        '
        'PicSt2_Fbs1_8_Val00
        '
        Me.PicSt2_Fbs1_8_Val00.Location = New System.Drawing.Point(27, 148)
        Me.PicSt2_Fbs1_8_Val00.Name = "PicSt2_Fbs1_8_Val00"
        Me.PicSt2_Fbs1_8_Val00.Size = New System.Drawing.Size(21, 14)
        Me.PicSt2_Fbs1_8_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_8_Val00.TabIndex = 266
        Me.PicSt2_Fbs1_8_Val00.TabStop = False
        Me.PicSt2_Fbs1_8_Val00.Visible = False
        '
        'PicSt2_Fbs1_6_Val00
        '
        Me.PicSt2_Fbs1_6_Val00.Location = New System.Drawing.Point(54, 148)
        Me.PicSt2_Fbs1_6_Val00.Name = "PicSt2_Fbs1_6_Val00"
        Me.PicSt2_Fbs1_6_Val00.Size = New System.Drawing.Size(21, 14)
        Me.PicSt2_Fbs1_6_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_6_Val00.TabIndex = 267
        Me.PicSt2_Fbs1_6_Val00.TabStop = False
        Me.PicSt2_Fbs1_6_Val00.Visible = False
        '
        'PicSt2_Fbs1_12_Val00
        '
        Me.PicSt2_Fbs1_12_Val00.Location = New System.Drawing.Point(81, 148)
        Me.PicSt2_Fbs1_12_Val00.Name = "PicSt2_Fbs1_12_Val00"
        Me.PicSt2_Fbs1_12_Val00.Size = New System.Drawing.Size(20, 14)
        Me.PicSt2_Fbs1_12_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_12_Val00.TabIndex = 268
        Me.PicSt2_Fbs1_12_Val00.TabStop = False
        Me.PicSt2_Fbs1_12_Val00.Visible = False
        '
        'PicSt2_Fbs1_6_Val01
        '
        Me.PicSt2_Fbs1_6_Val01.Location = New System.Drawing.Point(107, 148)
        Me.PicSt2_Fbs1_6_Val01.Name = "PicSt2_Fbs1_6_Val01"
        Me.PicSt2_Fbs1_6_Val01.Size = New System.Drawing.Size(20, 14)
        Me.PicSt2_Fbs1_6_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Fbs1_6_Val01.TabIndex = 269
        Me.PicSt2_Fbs1_6_Val01.TabStop = False
        Me.PicSt2_Fbs1_6_Val01.Visible = False
        '
        'PicBack2_0_0_Obj00
        '
        Me.PicBack2_0_0_Obj00.Location = New System.Drawing.Point(133, 148)
        Me.PicBack2_0_0_Obj00.Name = "PicBack2_0_0_Obj00"
        Me.PicBack2_0_0_Obj00.Size = New System.Drawing.Size(17, 14)
        Me.PicBack2_0_0_Obj00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack2_0_0_Obj00.TabIndex = 270
        Me.PicBack2_0_0_Obj00.TabStop = False
        Me.PicBack2_0_0_Obj00.Visible = False
        '
        'PicBack2_0_0_Obj01_1
        '
        Me.PicBack2_0_0_Obj01_1.Location = New System.Drawing.Point(156, 148)
        Me.PicBack2_0_0_Obj01_1.Name = "PicBack2_0_0_Obj01_1"
        Me.PicBack2_0_0_Obj01_1.Size = New System.Drawing.Size(17, 14)
        Me.PicBack2_0_0_Obj01_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack2_0_0_Obj01_1.TabIndex = 271
        Me.PicBack2_0_0_Obj01_1.TabStop = False
        Me.PicBack2_0_0_Obj01_1.Visible = False
        '
        'PicBack2_0_0_Obj02
        '
        Me.PicBack2_0_0_Obj02.Location = New System.Drawing.Point(179, 148)
        Me.PicBack2_0_0_Obj02.Name = "PicBack2_0_0_Obj02"
        Me.PicBack2_0_0_Obj02.Size = New System.Drawing.Size(21, 14)
        Me.PicBack2_0_0_Obj02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack2_0_0_Obj02.TabIndex = 272
        Me.PicBack2_0_0_Obj02.TabStop = False
        Me.PicBack2_0_0_Obj02.Visible = False
        '
        'PicBack2_0_0_Obj01_2
        '
        Me.PicBack2_0_0_Obj01_2.Location = New System.Drawing.Point(206, 148)
        Me.PicBack2_0_0_Obj01_2.Name = "PicBack2_0_0_Obj01_2"
        Me.PicBack2_0_0_Obj01_2.Size = New System.Drawing.Size(17, 14)
        Me.PicBack2_0_0_Obj01_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack2_0_0_Obj01_2.TabIndex = 273
        Me.PicBack2_0_0_Obj01_2.TabStop = False
        Me.PicBack2_0_0_Obj01_2.Visible = False
        '
        'PicBack3_0_0
        '
        Me.PicBack3_0_0.Location = New System.Drawing.Point(229, 148)
        Me.PicBack3_0_0.Name = "PicBack3_0_0"
        Me.PicBack3_0_0.Size = New System.Drawing.Size(18, 14)
        Me.PicBack3_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack3_0_0.TabIndex = 274
        Me.PicBack3_0_0.TabStop = False
        Me.PicBack3_0_0.Visible = False
        '
        'PicBack3_0_0_Obj00
        '
        Me.PicBack3_0_0_Obj00.Location = New System.Drawing.Point(253, 148)
        Me.PicBack3_0_0_Obj00.Name = "PicBack3_0_0_Obj00"
        Me.PicBack3_0_0_Obj00.Size = New System.Drawing.Size(16, 14)
        Me.PicBack3_0_0_Obj00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack3_0_0_Obj00.TabIndex = 275
        Me.PicBack3_0_0_Obj00.TabStop = False
        Me.PicBack3_0_0_Obj00.Visible = False
        '
        'PicSt3_Hou0_0
        '
        Me.PicSt3_Hou0_0.Location = New System.Drawing.Point(275, 148)
        Me.PicSt3_Hou0_0.Name = "PicSt3_Hou0_0"
        Me.PicSt3_Hou0_0.Size = New System.Drawing.Size(17, 14)
        Me.PicSt3_Hou0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Hou0_0.TabIndex = 276
        Me.PicSt3_Hou0_0.TabStop = False
        Me.PicSt3_Hou0_0.Visible = False
        '
        'PicSt3_Hou0_1
        '
        Me.PicSt3_Hou0_1.Location = New System.Drawing.Point(298, 148)
        Me.PicSt3_Hou0_1.Name = "PicSt3_Hou0_1"
        Me.PicSt3_Hou0_1.Size = New System.Drawing.Size(17, 14)
        Me.PicSt3_Hou0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Hou0_1.TabIndex = 277
        Me.PicSt3_Hou0_1.TabStop = False
        Me.PicSt3_Hou0_1.Visible = False
        '
        'PicSt3_Hou0_2
        '
        Me.PicSt3_Hou0_2.Location = New System.Drawing.Point(321, 148)
        Me.PicSt3_Hou0_2.Name = "PicSt3_Hou0_2"
        Me.PicSt3_Hou0_2.Size = New System.Drawing.Size(18, 14)
        Me.PicSt3_Hou0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Hou0_2.TabIndex = 278
        Me.PicSt3_Hou0_2.TabStop = False
        Me.PicSt3_Hou0_2.Visible = False
        '
        'PicSt3_Hou0_0_Bkf00
        '
        Me.PicSt3_Hou0_0_Bkf00.Location = New System.Drawing.Point(345, 148)
        Me.PicSt3_Hou0_0_Bkf00.Name = "PicSt3_Hou0_0_Bkf00"
        Me.PicSt3_Hou0_0_Bkf00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt3_Hou0_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Hou0_0_Bkf00.TabIndex = 279
        Me.PicSt3_Hou0_0_Bkf00.TabStop = False
        Me.PicSt3_Hou0_0_Bkf00.Visible = False
        '
        'PicSt3_Hou0_2_Bkf00
        '
        Me.PicSt3_Hou0_2_Bkf00.Location = New System.Drawing.Point(368, 148)
        Me.PicSt3_Hou0_2_Bkf00.Name = "PicSt3_Hou0_2_Bkf00"
        Me.PicSt3_Hou0_2_Bkf00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt3_Hou0_2_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Hou0_2_Bkf00.TabIndex = 280
        Me.PicSt3_Hou0_2_Bkf00.TabStop = False
        Me.PicSt3_Hou0_2_Bkf00.Visible = False
        '
        'PicSt3_Hou0_3
        '
        Me.PicSt3_Hou0_3.Location = New System.Drawing.Point(391, 148)
        Me.PicSt3_Hou0_3.Name = "PicSt3_Hou0_3"
        Me.PicSt3_Hou0_3.Size = New System.Drawing.Size(17, 14)
        Me.PicSt3_Hou0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Hou0_3.TabIndex = 281
        Me.PicSt3_Hou0_3.TabStop = False
        Me.PicSt3_Hou0_3.Visible = False
        '
        'PicSt3_Hou0_4
        '
        Me.PicSt3_Hou0_4.Location = New System.Drawing.Point(414, 148)
        Me.PicSt3_Hou0_4.Name = "PicSt3_Hou0_4"
        Me.PicSt3_Hou0_4.Size = New System.Drawing.Size(17, 14)
        Me.PicSt3_Hou0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Hou0_4.TabIndex = 282
        Me.PicSt3_Hou0_4.TabStop = False
        Me.PicSt3_Hou0_4.Visible = False
        '
        'PicSt3_Hou0_5
        '
        Me.PicSt3_Hou0_5.Location = New System.Drawing.Point(437, 148)
        Me.PicSt3_Hou0_5.Name = "PicSt3_Hou0_5"
        Me.PicSt3_Hou0_5.Size = New System.Drawing.Size(18, 14)
        Me.PicSt3_Hou0_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Hou0_5.TabIndex = 283
        Me.PicSt3_Hou0_5.TabStop = False
        Me.PicSt3_Hou0_5.Visible = False
        '
        'PicSt3_Hou0_6
        '
        Me.PicSt3_Hou0_6.Location = New System.Drawing.Point(461, 148)
        Me.PicSt3_Hou0_6.Name = "PicSt3_Hou0_6"
        Me.PicSt3_Hou0_6.Size = New System.Drawing.Size(17, 14)
        Me.PicSt3_Hou0_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Hou0_6.TabIndex = 284
        Me.PicSt3_Hou0_6.TabStop = False
        Me.PicSt3_Hou0_6.Visible = False
        '
        'PicSt3_Hou0_0_Val00
        '
        Me.PicSt3_Hou0_0_Val00.Location = New System.Drawing.Point(484, 148)
        Me.PicSt3_Hou0_0_Val00.Name = "PicSt3_Hou0_0_Val00"
        Me.PicSt3_Hou0_0_Val00.Size = New System.Drawing.Size(16, 14)
        Me.PicSt3_Hou0_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Hou0_0_Val00.TabIndex = 285
        Me.PicSt3_Hou0_0_Val00.TabStop = False
        Me.PicSt3_Hou0_0_Val00.Visible = False
        '
        'PicSt3_Hou0_1_Val00
        '
        Me.PicSt3_Hou0_1_Val00.Location = New System.Drawing.Point(506, 148)
        Me.PicSt3_Hou0_1_Val00.Name = "PicSt3_Hou0_1_Val00"
        Me.PicSt3_Hou0_1_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt3_Hou0_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Hou0_1_Val00.TabIndex = 286
        Me.PicSt3_Hou0_1_Val00.TabStop = False
        Me.PicSt3_Hou0_1_Val00.Visible = False
        '
        'PicSt3_Hou0_5_Val00
        '
        Me.PicSt3_Hou0_5_Val00.Location = New System.Drawing.Point(529, 148)
        Me.PicSt3_Hou0_5_Val00.Name = "PicSt3_Hou0_5_Val00"
        Me.PicSt3_Hou0_5_Val00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt3_Hou0_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Hou0_5_Val00.TabIndex = 287
        Me.PicSt3_Hou0_5_Val00.TabStop = False
        Me.PicSt3_Hou0_5_Val00.Visible = False
        '
        'PicSt3_Sfs0_0
        '
        Me.PicSt3_Sfs0_0.Location = New System.Drawing.Point(553, 148)
        Me.PicSt3_Sfs0_0.Name = "PicSt3_Sfs0_0"
        Me.PicSt3_Sfs0_0.Size = New System.Drawing.Size(19, 14)
        Me.PicSt3_Sfs0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_0.TabIndex = 288
        Me.PicSt3_Sfs0_0.TabStop = False
        Me.PicSt3_Sfs0_0.Visible = False
        '
        'PicSt3_Sfs0_1
        '
        Me.PicSt3_Sfs0_1.Location = New System.Drawing.Point(578, 148)
        Me.PicSt3_Sfs0_1.Name = "PicSt3_Sfs0_1"
        Me.PicSt3_Sfs0_1.Size = New System.Drawing.Size(17, 14)
        Me.PicSt3_Sfs0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_1.TabIndex = 289
        Me.PicSt3_Sfs0_1.TabStop = False
        Me.PicSt3_Sfs0_1.Visible = False
        '
        'PicSt3_Sfs0_2
        '
        Me.PicSt3_Sfs0_2.Location = New System.Drawing.Point(601, 148)
        Me.PicSt3_Sfs0_2.Name = "PicSt3_Sfs0_2"
        Me.PicSt3_Sfs0_2.Size = New System.Drawing.Size(18, 14)
        Me.PicSt3_Sfs0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_2.TabIndex = 290
        Me.PicSt3_Sfs0_2.TabStop = False
        Me.PicSt3_Sfs0_2.Visible = False
        '
        'PicSt3_Sfs0_3
        '
        Me.PicSt3_Sfs0_3.Location = New System.Drawing.Point(625, 148)
        Me.PicSt3_Sfs0_3.Name = "PicSt3_Sfs0_3"
        Me.PicSt3_Sfs0_3.Size = New System.Drawing.Size(17, 14)
        Me.PicSt3_Sfs0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_3.TabIndex = 291
        Me.PicSt3_Sfs0_3.TabStop = False
        Me.PicSt3_Sfs0_3.Visible = False
        '
        'PicSt3_Sfs0_4
        '
        Me.PicSt3_Sfs0_4.Location = New System.Drawing.Point(648, 148)
        Me.PicSt3_Sfs0_4.Name = "PicSt3_Sfs0_4"
        Me.PicSt3_Sfs0_4.Size = New System.Drawing.Size(17, 14)
        Me.PicSt3_Sfs0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_4.TabIndex = 292
        Me.PicSt3_Sfs0_4.TabStop = False
        Me.PicSt3_Sfs0_4.Visible = False
        '
        'PicSt3_Sfs0_5
        '
        Me.PicSt3_Sfs0_5.Location = New System.Drawing.Point(671, 148)
        Me.PicSt3_Sfs0_5.Name = "PicSt3_Sfs0_5"
        Me.PicSt3_Sfs0_5.Size = New System.Drawing.Size(17, 14)
        Me.PicSt3_Sfs0_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_5.TabIndex = 293
        Me.PicSt3_Sfs0_5.TabStop = False
        Me.PicSt3_Sfs0_5.Visible = False
        '
        'PicSt3_Sfs0_6
        '
        Me.PicSt3_Sfs0_6.Location = New System.Drawing.Point(694, 148)
        Me.PicSt3_Sfs0_6.Name = "PicSt3_Sfs0_6"
        Me.PicSt3_Sfs0_6.Size = New System.Drawing.Size(16, 14)
        Me.PicSt3_Sfs0_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_6.TabIndex = 294
        Me.PicSt3_Sfs0_6.TabStop = False
        Me.PicSt3_Sfs0_6.Visible = False
        '
        'PicSt3_Sfs0_7
        '
        Me.PicSt3_Sfs0_7.Location = New System.Drawing.Point(716, 148)
        Me.PicSt3_Sfs0_7.Name = "PicSt3_Sfs0_7"
        Me.PicSt3_Sfs0_7.Size = New System.Drawing.Size(18, 14)
        Me.PicSt3_Sfs0_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_7.TabIndex = 295
        Me.PicSt3_Sfs0_7.TabStop = False
        Me.PicSt3_Sfs0_7.Visible = False
        '
        'PicSt3_Sfs0_0_Bkf00
        '
        Me.PicSt3_Sfs0_0_Bkf00.Location = New System.Drawing.Point(740, 148)
        Me.PicSt3_Sfs0_0_Bkf00.Name = "PicSt3_Sfs0_0_Bkf00"
        Me.PicSt3_Sfs0_0_Bkf00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt3_Sfs0_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_0_Bkf00.TabIndex = 296
        Me.PicSt3_Sfs0_0_Bkf00.TabStop = False
        Me.PicSt3_Sfs0_0_Bkf00.Visible = False
        '
        'PicSt3_Sfs0_0_Bkf01
        '
        Me.PicSt3_Sfs0_0_Bkf01.Location = New System.Drawing.Point(764, 148)
        Me.PicSt3_Sfs0_0_Bkf01.Name = "PicSt3_Sfs0_0_Bkf01"
        Me.PicSt3_Sfs0_0_Bkf01.Size = New System.Drawing.Size(18, 14)
        Me.PicSt3_Sfs0_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_0_Bkf01.TabIndex = 297
        Me.PicSt3_Sfs0_0_Bkf01.TabStop = False
        Me.PicSt3_Sfs0_0_Bkf01.Visible = False
        '
        'PicSt3_Sfs0_4_Bkf00
        '
        Me.PicSt3_Sfs0_4_Bkf00.Location = New System.Drawing.Point(788, 148)
        Me.PicSt3_Sfs0_4_Bkf00.Name = "PicSt3_Sfs0_4_Bkf00"
        Me.PicSt3_Sfs0_4_Bkf00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt3_Sfs0_4_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_4_Bkf00.TabIndex = 298
        Me.PicSt3_Sfs0_4_Bkf00.TabStop = False
        Me.PicSt3_Sfs0_4_Bkf00.Visible = False
        '
        'PicSt3_Sfs0_0_Val00
        '
        Me.PicSt3_Sfs0_0_Val00.Location = New System.Drawing.Point(811, 148)
        Me.PicSt3_Sfs0_0_Val00.Name = "PicSt3_Sfs0_0_Val00"
        Me.PicSt3_Sfs0_0_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt3_Sfs0_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_0_Val00.TabIndex = 299
        Me.PicSt3_Sfs0_0_Val00.TabStop = False
        Me.PicSt3_Sfs0_0_Val00.Visible = False
        '
        'PicSt3_Sfs0_1_Val00
        '
        Me.PicSt3_Sfs0_1_Val00.Location = New System.Drawing.Point(834, 148)
        Me.PicSt3_Sfs0_1_Val00.Name = "PicSt3_Sfs0_1_Val00"
        Me.PicSt3_Sfs0_1_Val00.Size = New System.Drawing.Size(16, 14)
        Me.PicSt3_Sfs0_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_1_Val00.TabIndex = 300
        Me.PicSt3_Sfs0_1_Val00.TabStop = False
        Me.PicSt3_Sfs0_1_Val00.Visible = False
        '
        'PicSt3_Sfs0_2_Val00
        '
        Me.PicSt3_Sfs0_2_Val00.Location = New System.Drawing.Point(856, 148)
        Me.PicSt3_Sfs0_2_Val00.Name = "PicSt3_Sfs0_2_Val00"
        Me.PicSt3_Sfs0_2_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt3_Sfs0_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_2_Val00.TabIndex = 301
        Me.PicSt3_Sfs0_2_Val00.TabStop = False
        Me.PicSt3_Sfs0_2_Val00.Visible = False
        '
        'PicSt3_Sfs0_5_Val00
        '
        Me.PicSt3_Sfs0_5_Val00.Location = New System.Drawing.Point(879, 148)
        Me.PicSt3_Sfs0_5_Val00.Name = "PicSt3_Sfs0_5_Val00"
        Me.PicSt3_Sfs0_5_Val00.Size = New System.Drawing.Size(16, 14)
        Me.PicSt3_Sfs0_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_5_Val00.TabIndex = 302
        Me.PicSt3_Sfs0_5_Val00.TabStop = False
        Me.PicSt3_Sfs0_5_Val00.Visible = False
        '
        'PicSt3_Sfs0_5_Val01
        '
        Me.PicSt3_Sfs0_5_Val01.Location = New System.Drawing.Point(901, 148)
        Me.PicSt3_Sfs0_5_Val01.Name = "PicSt3_Sfs0_5_Val01"
        Me.PicSt3_Sfs0_5_Val01.Size = New System.Drawing.Size(16, 14)
        Me.PicSt3_Sfs0_5_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_5_Val01.TabIndex = 303
        Me.PicSt3_Sfs0_5_Val01.TabStop = False
        Me.PicSt3_Sfs0_5_Val01.Visible = False
        '
        'PicSt3_Sfs0_7_Val00
        '
        Me.PicSt3_Sfs0_7_Val00.Location = New System.Drawing.Point(923, 148)
        Me.PicSt3_Sfs0_7_Val00.Name = "PicSt3_Sfs0_7_Val00"
        Me.PicSt3_Sfs0_7_Val00.Size = New System.Drawing.Size(18, 14)
        Me.PicSt3_Sfs0_7_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_7_Val00.TabIndex = 304
        Me.PicSt3_Sfs0_7_Val00.TabStop = False
        Me.PicSt3_Sfs0_7_Val00.Visible = False
        '
        'PicSt3_Sfs0_4_Val00
        '
        Me.PicSt3_Sfs0_4_Val00.Location = New System.Drawing.Point(947, 148)
        Me.PicSt3_Sfs0_4_Val00.Name = "PicSt3_Sfs0_4_Val00"
        Me.PicSt3_Sfs0_4_Val00.Size = New System.Drawing.Size(17, 14)
        Me.PicSt3_Sfs0_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_4_Val00.TabIndex = 305
        Me.PicSt3_Sfs0_4_Val00.TabStop = False
        Me.PicSt3_Sfs0_4_Val00.Visible = False
        '
        'PicSt3_Sfs0_4_Val01
        '
        Me.PicSt3_Sfs0_4_Val01.Location = New System.Drawing.Point(970, 148)
        Me.PicSt3_Sfs0_4_Val01.Name = "PicSt3_Sfs0_4_Val01"
        Me.PicSt3_Sfs0_4_Val01.Size = New System.Drawing.Size(16, 14)
        Me.PicSt3_Sfs0_4_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_4_Val01.TabIndex = 306
        Me.PicSt3_Sfs0_4_Val01.TabStop = False
        Me.PicSt3_Sfs0_4_Val01.Visible = False
        '
        'PicSt3_Sfs0_4_Val02
        '
        Me.PicSt3_Sfs0_4_Val02.Location = New System.Drawing.Point(992, 148)
        Me.PicSt3_Sfs0_4_Val02.Name = "PicSt3_Sfs0_4_Val02"
        Me.PicSt3_Sfs0_4_Val02.Size = New System.Drawing.Size(18, 14)
        Me.PicSt3_Sfs0_4_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs0_4_Val02.TabIndex = 307
        Me.PicSt3_Sfs0_4_Val02.TabStop = False
        Me.PicSt3_Sfs0_4_Val02.Visible = False
        '
        'PicSt3_Sfs1_1
        '
        Me.PicSt3_Sfs1_1.Location = New System.Drawing.Point(1016, 148)
        Me.PicSt3_Sfs1_1.Name = "PicSt3_Sfs1_1"
        Me.PicSt3_Sfs1_1.Size = New System.Drawing.Size(16, 14)
        Me.PicSt3_Sfs1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_1.TabIndex = 308
        Me.PicSt3_Sfs1_1.TabStop = False
        Me.PicSt3_Sfs1_1.Visible = False
        '
        'PicSt3_Sfs1_2
        '
        Me.PicSt3_Sfs1_2.Location = New System.Drawing.Point(1038, 148)
        Me.PicSt3_Sfs1_2.Name = "PicSt3_Sfs1_2"
        Me.PicSt3_Sfs1_2.Size = New System.Drawing.Size(18, 14)
        Me.PicSt3_Sfs1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_2.TabIndex = 309
        Me.PicSt3_Sfs1_2.TabStop = False
        Me.PicSt3_Sfs1_2.Visible = False
        '
        'PicSt3_Sfs1_3
        '
        Me.PicSt3_Sfs1_3.Location = New System.Drawing.Point(1062, 148)
        Me.PicSt3_Sfs1_3.Name = "PicSt3_Sfs1_3"
        Me.PicSt3_Sfs1_3.Size = New System.Drawing.Size(17, 14)
        Me.PicSt3_Sfs1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_3.TabIndex = 310
        Me.PicSt3_Sfs1_3.TabStop = False
        Me.PicSt3_Sfs1_3.Visible = False
        '
        'PicSt3_Sfs1_4
        '
        Me.PicSt3_Sfs1_4.Location = New System.Drawing.Point(1085, 148)
        Me.PicSt3_Sfs1_4.Name = "PicSt3_Sfs1_4"
        Me.PicSt3_Sfs1_4.Size = New System.Drawing.Size(18, 14)
        Me.PicSt3_Sfs1_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_4.TabIndex = 311
        Me.PicSt3_Sfs1_4.TabStop = False
        Me.PicSt3_Sfs1_4.Visible = False
        '
        'PicSt3_Sfs1_5
        '
        Me.PicSt3_Sfs1_5.Location = New System.Drawing.Point(1109, 148)
        Me.PicSt3_Sfs1_5.Name = "PicSt3_Sfs1_5"
        Me.PicSt3_Sfs1_5.Size = New System.Drawing.Size(18, 14)
        Me.PicSt3_Sfs1_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_5.TabIndex = 312
        Me.PicSt3_Sfs1_5.TabStop = False
        Me.PicSt3_Sfs1_5.Visible = False
        '
        'PicSt3_Sfs1_6
        '
        Me.PicSt3_Sfs1_6.Location = New System.Drawing.Point(1133, 148)
        Me.PicSt3_Sfs1_6.Name = "PicSt3_Sfs1_6"
        Me.PicSt3_Sfs1_6.Size = New System.Drawing.Size(18, 14)
        Me.PicSt3_Sfs1_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_6.TabIndex = 313
        Me.PicSt3_Sfs1_6.TabStop = False
        Me.PicSt3_Sfs1_6.Visible = False
        '
        'PicSt3_Sfs1_7
        '
        Me.PicSt3_Sfs1_7.Location = New System.Drawing.Point(1157, 148)
        Me.PicSt3_Sfs1_7.Name = "PicSt3_Sfs1_7"
        Me.PicSt3_Sfs1_7.Size = New System.Drawing.Size(18, 14)
        Me.PicSt3_Sfs1_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_7.TabIndex = 314
        Me.PicSt3_Sfs1_7.TabStop = False
        Me.PicSt3_Sfs1_7.Visible = False
        '
        'PicSt3_Sfs1_8
        '
        Me.PicSt3_Sfs1_8.Location = New System.Drawing.Point(1181, 148)
        Me.PicSt3_Sfs1_8.Name = "PicSt3_Sfs1_8"
        Me.PicSt3_Sfs1_8.Size = New System.Drawing.Size(18, 14)
        Me.PicSt3_Sfs1_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_8.TabIndex = 315
        Me.PicSt3_Sfs1_8.TabStop = False
        Me.PicSt3_Sfs1_8.Visible = False
        '
        'PicSt3_Sfs1_9
        '
        Me.PicSt3_Sfs1_9.Location = New System.Drawing.Point(1205, 148)
        Me.PicSt3_Sfs1_9.Name = "PicSt3_Sfs1_9"
        Me.PicSt3_Sfs1_9.Size = New System.Drawing.Size(18, 14)
        Me.PicSt3_Sfs1_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_9.TabIndex = 316
        Me.PicSt3_Sfs1_9.TabStop = False
        Me.PicSt3_Sfs1_9.Visible = False
        '
        'PicSt3_Sfs1_10
        '
        Me.PicSt3_Sfs1_10.Location = New System.Drawing.Point(1229, 148)
        Me.PicSt3_Sfs1_10.Name = "PicSt3_Sfs1_10"
        Me.PicSt3_Sfs1_10.Size = New System.Drawing.Size(21, 14)
        Me.PicSt3_Sfs1_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_10.TabIndex = 317
        Me.PicSt3_Sfs1_10.TabStop = False
        Me.PicSt3_Sfs1_10.Visible = False
        '
        'PicSt3_Sfs1_11
        '
        Me.PicSt3_Sfs1_11.Location = New System.Drawing.Point(0, 168)
        Me.PicSt3_Sfs1_11.Name = "PicSt3_Sfs1_11"

    End Sub

End Class
