' Places, times, steers and draws rows of paired sprites for the stage selected by m_Back_No (2 to
' 5). Each sprite is one slot of two-dimensional arrays indexed by a row (0 to 64) and a column (0
' to 39); columns 0 to 19 form a left side and columns 20 to 39 mirror them on the right.
' InitTeki1_1_BW_V2_Val2_0_0 clears every Val2 slot. SetTeki1_1_BW_V2_Val2_0_0 advances a per-row
' counter and, through SetPtn5, has PutTeki1_1_BW_V2_Val2_0_0 place and activate column pairs
' relative to ch_Teki1_1_Px and ch_Teki1_1_Py, and Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0 changes a
' slot's angle tick by tick. DrawTeki1_1_BW_V2_Val1_0_0 paints the active slots of the Val1 arrays
' onto a bitmap, picking the image by stage and row and rotating each sprite about its own centre.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'BackNumとtekiNum
    '*************************************************************************************************
    'Val1[0,0]は、配列1個表し、  Val1_0_0.x は配列の８つの要素１つ１つを表す
    'Val2[0,0]は、配列400個表し、Val2_0_0.x は配列の８つの要素１つ１つを表す
    'チーフ１－１敵
    '1_0_0_x は配列の要素が9個(0 to 8)
    '**************************************************************************************************

    Friend WithEvents PicSt5_Sfs0_3_Val00 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' This PictureBox and the one above it are read only for their Image, which serves as the
    ''' DrawImage source for stage 5, rows 10 to 13 and 14 to 17.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs1_7_Val00 As System.Windows.Forms.PictureBox

    'チーフ１－３敵
    Private Sub DrawTeki1_1_BW_V2_Val1_0_0(ByVal CanvasWork As Bitmap)

        ' Each stage has its own block, and only rows in that block's loops are drawn; any other
        ' m_Back_No draws nothing. Every active slot gets a fresh Graphics and Matrix, because
        ' each sprite needs its own rotation centre and angle. Both are disposed before the next
        ' slot so that no transform carries over.
        If m_Back_No = 2 Then
            ' Rows 33 to 36 all use the same 26 by 40 image.
            For i = 33 To 36

                For j = 0 To 39
                    ' A slot is drawn only when its active flag is exactly 1; the Put routine sets
                    ' that flag and nothing here clears it.
                    If ch_Teki1_1_BW_V2_Val1_0_0_active(i, j) = 1 Then

                        '座標を原点に移動
                        '中心座標を指定して描画
                        Dim m2 As New System.Drawing.Drawing2D.Matrix()
                        ' The rotation is dr (radians) converted to degrees, minus 90, then
                        ' rounded by CInt. It turns about the sprite's own (x, y). Example: dr =
                        ' 4.71238898038469 (3π/2, as set by Put) gives -90 + 270 = 180, so the
                        ' sprite is drawn upside down.
                        Dim g As Graphics

                        '-90度回転
                        m2.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val1_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_BW_V2_Val1_0_0_x(i, j), ch_Teki1_1_BW_V2_Val1_0_0_y(i, j)))

                        ' Graphics.FromImage draws straight into CanvasWork, so the caller's
                        ' bitmap is changed in place.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m2


                        'FBS1-2
                        g.DrawImage(PicSt2_Hou0_1_Val00.Image, New Rectangle(New Point(ch_Teki1_1_BW_V2_Val1_0_0_x(i, j) - 13, ch_Teki1_1_BW_V2_Val1_0_0_y(i, j) - 20), New Size(26, 40)), New Rectangle(New Point(0, 0), New Size(26, 40)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m2.Dispose()


                    End If
                Next
            Next

            'FBS1-8
            For i = 45 To 48

                ' Rows 45 to 48 use a 20 by 44 image centred on (x, y).
                For j = 0 To 39
                    If ch_Teki1_1_BW_V2_Val1_0_0_active(i, j) = 1 Then

                        '座標を原点に移動
                        '中心座標を指定して描画
                        Dim m2 As New System.Drawing.Drawing2D.Matrix()
                        Dim g As Graphics

                        '-90度回転
                        m2.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val1_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_BW_V2_Val1_0_0_x(i, j), ch_Teki1_1_BW_V2_Val1_0_0_y(i, j)))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m2

                        'FBS1-2
                        g.DrawImage(PicSt2_Sfs0_8_Val00.Image, New Rectangle(New Point(ch_Teki1_1_BW_V2_Val1_0_0_x(i, j) - 10, ch_Teki1_1_BW_V2_Val1_0_0_y(i, j) - 22), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m2.Dispose()


                    End If
                Next
            Next

            'FBS1-2
            For i = 53 To 56

                ' Rows 53 to 56 share one loop, and the image inside is chosen by row: 53 to 55
                ' get a 22 by 42 image and 56 gets a 22 by 50 one.
                For j = 0 To 39
                    If ch_Teki1_1_BW_V2_Val1_0_0_active(i, j) = 1 Then

                        '座標を原点に移動
                        '中心座標を指定して描画
                        Dim m2 As New System.Drawing.Drawing2D.Matrix()
                        Dim g As Graphics

                        '-90度回転
                        m2.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val1_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_BW_V2_Val1_0_0_x(i, j), ch_Teki1_1_BW_V2_Val1_0_0_y(i, j)))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m2

                        'FBS2
                        If i >= 53 And i <= 55 Then
                            g.DrawImage(PicSt2_Sfs1_2_Val02.Image, New Rectangle(New Point(ch_Teki1_1_BW_V2_Val1_0_0_x(i, j) - 11, ch_Teki1_1_BW_V2_Val1_0_0_y(i, j) - 21), New Size(22, 42)), New Rectangle(New Point(0, 0), New Size(22, 42)), GraphicsUnit.Pixel)
                        End If

                        'FBS2
                        If i = 56 Then
                            g.DrawImage(PicSt2_Fbs1_12_Val00.Image, New Rectangle(New Point(ch_Teki1_1_BW_V2_Val1_0_0_x(i, j) - 11, ch_Teki1_1_BW_V2_Val1_0_0_y(i, j) - 25), New Size(22, 50)), New Rectangle(New Point(0, 0), New Size(22, 50)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        m2.Dispose()

                    End If
                Next
            Next
        End If

        ' Stage 3 covers rows 30 to 40: rows 30 to 36 draw a 20 by 48 image and rows 37 to 40 a
        ' larger 46 by 58 one, each centred on (x, y).
        If m_Back_No = 3 Then

            'sfs0-4、ｓｆｓ1-8
            For i = 30 To 40

                For j = 0 To 39
                    If ch_Teki1_1_BW_V2_Val1_0_0_active(i, j) = 1 Then

                        '座標を原点に移動
                        '中心座標を指定して描画
                        Dim m2 As New System.Drawing.Drawing2D.Matrix()
                        Dim g As Graphics

                        '-90度回転
                        m2.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val1_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_BW_V2_Val1_0_0_x(i, j), ch_Teki1_1_BW_V2_Val1_0_0_y(i, j)))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m2

                        'SFS
                        If i >= 30 And i <= 36 Then
                            g.DrawImage(PicSt3_Sfs0_4_Val02.Image, New Rectangle(New Point(ch_Teki1_1_BW_V2_Val1_0_0_x(i, j) - 10, ch_Teki1_1_BW_V2_Val1_0_0_y(i, j) - 24), New Size(20, 48)), New Rectangle(New Point(0, 0), New Size(20, 48)), GraphicsUnit.Pixel)
                        End If
                        If i >= 37 And i <= 40 Then
                            g.DrawImage(PicSt3_Sfs1_8_Val00.Image, New Rectangle(New Point(ch_Teki1_1_BW_V2_Val1_0_0_x(i, j) - 23, ch_Teki1_1_BW_V2_Val1_0_0_y(i, j) - 29), New Size(46, 58)), New Rectangle(New Point(0, 0), New Size(46, 58)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        m2.Dispose()

                    End If
                Next
            Next
        End If

        ' Stage 4 draws rows 20 to 24, then rows 26 and 27, each with its own image. Row 25 is not
        ' drawn in either loop.
        If m_Back_No = 4 Then

            'sfs1-1
            For i = 20 To 24

                For j = 0 To 39
                    If ch_Teki1_1_BW_V2_Val1_0_0_active(i, j) = 1 Then

                        '座標を原点に移動
                        '中心座標を指定して描画
                        Dim m2 As New System.Drawing.Drawing2D.Matrix()
                        Dim g As Graphics

                        '-90度回転
                        m2.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val1_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_BW_V2_Val1_0_0_x(i, j), ch_Teki1_1_BW_V2_Val1_0_0_y(i, j)))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m2

                        'sfs1-2
                        g.DrawImage(PicSt4_Sfs0_2_Val02.Image, New Rectangle(New Point(ch_Teki1_1_BW_V2_Val1_0_0_x(i, j) - 8, ch_Teki1_1_BW_V2_Val1_0_0_y(i, j) - 21), New Size(16, 42)), New Rectangle(New Point(0, 0), New Size(16, 42)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m2.Dispose()

                    End If
                Next
            Next

            'sfs2-3、ｓｆｓ3-7
            For i = 26 To 27

                ' Inside this loop, row 26 and row 27 each select a different 16-pixel-wide image
                ' that differs only in height.
                For j = 0 To 39
                    If ch_Teki1_1_BW_V2_Val1_0_0_active(i, j) = 1 Then

                        '座標を原点に移動
                        '中心座標を指定して描画
                        Dim m2 As New System.Drawing.Drawing2D.Matrix()
                        Dim g As Graphics

                        '-90度回転
                        m2.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val1_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_BW_V2_Val1_0_0_x(i, j), ch_Teki1_1_BW_V2_Val1_0_0_y(i, j)))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m2

                        'sfs2-3
                        If i = 26 Then
                            g.DrawImage(PicSt4_Sfs2_3_Val03.Image, New Rectangle(New Point(ch_Teki1_1_BW_V2_Val1_0_0_x(i, j) - 8, ch_Teki1_1_BW_V2_Val1_0_0_y(i, j) - 22), New Size(16, 44)), New Rectangle(New Point(0, 0), New Size(16, 44)), GraphicsUnit.Pixel)
                        End If

                        'sfs3-7
                        If i = 27 Then
                            g.DrawImage(PicSt4_Sfs3_7_Val02.Image, New Rectangle(New Point(ch_Teki1_1_BW_V2_Val1_0_0_x(i, j) - 8, ch_Teki1_1_BW_V2_Val1_0_0_y(i, j) - 20), New Size(16, 40)), New Rectangle(New Point(0, 0), New Size(16, 40)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        m2.Dispose()

                    End If
                Next
            Next
        End If

        ' Stage 5 splits rows 10 to 17 into two image groups, 10 to 13 and 14 to 17. These match
        ' the row ranges that Put positions for this stage.
        If m_Back_No = 5 Then

            'ｓｆｓ0-3,ｓｆｓ1-4
            For i = 10 To 17

                For j = 0 To 39
                    If ch_Teki1_1_BW_V2_Val1_0_0_active(i, j) = 1 Then

                        '座標を原点に移動
                        '中心座標を指定して描画
                        Dim m2 As New System.Drawing.Drawing2D.Matrix()
                        Dim g As Graphics

                        '-90度回転
                        m2.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val1_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_BW_V2_Val1_0_0_x(i, j), ch_Teki1_1_BW_V2_Val1_0_0_y(i, j)))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m2

                        'ｓｆｓ0-3
                        If i >= 10 And i <= 13 Then
                            g.DrawImage(PicSt5_Sfs0_3_Val00.Image, New Rectangle(New Point(ch_Teki1_1_BW_V2_Val1_0_0_x(i, j) - 10, ch_Teki1_1_BW_V2_Val1_0_0_y(i, j) - 22), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                        End If

                        'ｓｆｓ1-4
                        If i >= 14 And i <= 17 Then
                            g.DrawImage(PicSt5_Sfs1_7_Val00.Image, New Rectangle(New Point(ch_Teki1_1_BW_V2_Val1_0_0_x(i, j) - 11, ch_Teki1_1_BW_V2_Val1_0_0_y(i, j) - 23), New Size(22, 46)), New Rectangle(New Point(0, 0), New Size(22, 46)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        m2.Dispose()

                    End If
                Next
            Next

        End If

    End Sub

    'チーフ１－１敵
    Private Sub InitTeki1_1_BW_V2_Val2_0_0()
        ' Every slot in rows 0 to 64 and columns 0 to 39 is set to the same start state. x is
        ' moved to B640 + 2550, and the active flag is cleared so that Draw and Put treat the slot
        ' as free.
        For i = 0 To 64
            For j = 0 To 39
                ch_Teki1_1_BW_V2_Val2_0_0_x(i, j) = B640 + 2550
                ' The y start is (B720 - 10) / 2. For example, B720 = 720 gives 355.
                ch_Teki1_1_BW_V2_Val2_0_0_y(i, j) = CDbl(B720 - 10) / 2  '240 '画面の中心点
                ' Velocity, angle, the angle-step counter and the remaining per-slot counters and
                ' flags all start at zero; Put later gives them their launch values.
                ch_Teki1_1_BW_V2_Val2_0_0_dx(i, j) = 0
                ch_Teki1_1_BW_V2_Val2_0_0_dy(i, j) = 0
                ch_Teki1_1_BW_V2_Val2_0_0_dr(i, j) = 0.0 'ラジアン
                ch_Teki1_1_BW_V2_Val2_0_0_drt(i, j) = 0
                ch_Teki1_1_BW_V2_Val2_0_0_acnt(i, j) = 0
                ch_Teki1_1_BW_V2_Val2_0_0_stf(i, j) = 0
                ch_Teki1_1_BW_V2_Val2_0_0_bonbon(i, j) = 0
                ch_Teki1_1_BW_V2_Val2_0_0_bonbon_cnt(i, j) = 0

                ch_Teki1_1_BW_V2_Val2_0_0_active(i, j) = 0
            Next
            ' The per-row counter is reset here as well, so the SetTeki launch cycle restarts from
            ' its first step.
            ch_Teki1_1_BW_V2_Val2_0_0_cnt(i) = 0  '0betu
        Next
    End Sub
    'Kazu0:何番目の配列か  1,2,3  Kazu1:8個の配列のどれか
    Private Sub PutTeki1_1_BW_V2_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' Only a free slot is placed. Calling Put again for a slot that is still active changes
        ' nothing, so repeated triggers do not restart a sprite.
        If ch_Teki1_1_BW_V2_Val2_0_0_active(Kazu0, Kazu1) = 0 Then
            ' In every stage block, the left (0 to 19) and right (20 to 39) formulas mirror each
            ' other about Px + 15 and share one y. The offset terms are subtracted on the left and
            ' added on the right, so the pair stays symmetric whatever the Rt values are.
            If m_Back_No = 2 Then
                'fbs1-2
                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    ' Example with all Rt values at 0: the left side gets x = Px - 41 and the
                    ' right gets x = Px - 13 + 28 + 56 = Px + 71. Both are 56 from Px + 15, and y
                    ' = Py - 133.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 13 - 28 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) - 7 * ch_Teki1_1_Rt1_4(Kazu0)
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 - 67
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 13 + 28 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 7 * ch_Teki1_1_Rt1_4(Kazu0) + 56
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 - 67
                    End If
                End If

                'fbs2
                If Kazu0 >= 53 And Kazu0 <= 55 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' With the Rt values at 0, rows 53 to 55 place the left sprite at Px - 61
                        ' and the right at Px + 91, both at y = Py - 187.
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 18 - 33 - 1.4 * ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) - 10
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 - 26 - 114
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 18 + 33 + 1.4 * ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 10 + 66
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 - 26 - 114
                    End If
                End If

                'fbs1-12
                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Row 56 uses the widest spread: with the Rt values at 0, x is Px - 128 on
                        ' the left and Px + 158 on the right, and y = Py - 277.
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 32 - 47 - 2.8 * ch_Teki1_1_Rt1_2(Kazu0) - 2 * ch_Teki1_1_Rt1_3(Kazu0) - 49
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - 195
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 32 + 47 + 2.8 * ch_Teki1_1_Rt1_2(Kazu0) + 2 * ch_Teki1_1_Rt1_3(Kazu0) + 49 + 94
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - 195
                    End If
                End If
            End If

            ' Stage 4 is the only one that also uses ch_Teki1_1_Rt1_5. With all Rt values at 0,
            ' the pair is at Px - 142 and Px + 172, with y = Py - 257.
            If m_Back_No = 4 Then
                'sfs1-1
                If Kazu0 >= 20 And Kazu0 <= 24 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 - 60 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) - 3.8 * ch_Teki1_1_Rt1_4(Kazu0) - 1.8 * ch_Teki1_1_Rt1_5(Kazu0) - 37
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 32 - 53 - 79 + 101 - 174
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 3.8 * ch_Teki1_1_Rt1_4(Kazu0) + 1.8 * ch_Teki1_1_Rt1_5(Kazu0) + 37 + 120
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 32 - 53 - 79 + 101 - 174
                    End If
                End If
            End If

            ' When m_Back_No is not 2, 4 or 5, or the row is outside these ranges, x and y keep
            ' whatever they held before (the Init values or a previous launch). The slot is still
            ' activated below.
            If m_Back_No = 5 Then
                'ｓｆｓ0-3の雑魚
                If Kazu0 >= 10 And Kazu0 <= 13 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' With the Rt values at 0, rows 10 to 13 resolve to x = Px - 77 and Px +
                        ' 107, and y = Py - 139.
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 - 60 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.1 * ch_Teki1_1_Rt1_3(Kazu0) - 3.6 * ch_Teki1_1_Rt1_4(Kazu0) + 60 - 32
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 36 - 53 - 30
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.1 * ch_Teki1_1_Rt1_3(Kazu0) + 3.6 * ch_Teki1_1_Rt1_4(Kazu0) + 60 + 32
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 36 - 53 - 30
                    End If
                End If
                'ｓｆｓ1-4の雑魚
                If Kazu0 >= 14 And Kazu0 <= 17 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' With the Rt values at 0, rows 14 to 17 resolve to x = Px - 144 and Px +
                        ' 174, and y = Py - 106.
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) - 4 * ch_Teki1_1_Rt1_3(Kazu0) - 49 - 25 + 50 - 35
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 39 - 54 + 28 - 99
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0) + 49 + 25 + 50 + 35
                        ch_Teki1_1_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 39 - 54 + 28 - 99
                    End If
                End If
            End If

            ' Every launched slot starts with the same speed components of 14, whatever the stage
            ' or row.
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_BW_V2_Val2_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_BW_V2_Val2_0_0_dy(Kazu0, Kazu1) = 14
            End If

            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ' The start angle is 3π/2 radians (270 degrees). Draw turns it into a 180-degree
                ' rotation.
                ch_Teki1_1_BW_V2_Val2_0_0_dr(Kazu0, Kazu1) = 4.71238898038469  '270度
            End If
            ' drt is reset so that Move_Ptn_No1 begins again from its first phase for this slot.
            ch_Teki1_1_BW_V2_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_V2_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ' The active flag is set last, after position and motion are filled in, and from then
            ' on Draw shows the slot.
            ch_Teki1_1_BW_V2_Val2_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' The column pair i and 20 + i is launched when the row counter equals 5 × i, so pairs go out
    ''' five counter steps apart.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_BW_V2_Val2_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_BW_V2_Val2_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_BW_V2_Val2_0_0(Kazu0, i)
            PutTeki1_1_BW_V2_Val2_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Same as the 5-step version, but the pair is launched when the row counter equals 4 × i, so
    ''' pairs go out four steps apart.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_BW_V2_Val2_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_BW_V2_Val2_0_0_cnt(Kazu0) = 4 * i Then
            PutTeki1_1_BW_V2_Val2_0_0(Kazu0, i)
            PutTeki1_1_BW_V2_Val2_0_0(Kazu0, 20 + i)
        End If
    End Sub

    ''' <summary>
    ''' Each call advances the row's counter by one before the launch check, so the counter the
    ''' SetPtn helper sees is at least 1.
    ''' </summary>
    Private Sub SetTeki1_1_BW_V2_Val2_0_0(ByVal Kazu0 As Integer)
        '0Betu
        ch_Teki1_1_BW_V2_Val2_0_0_cnt(Kazu0) += 1


        ' Counter trace within a 76-step cycle: at counts 5, 10, …, 75 the pairs for i = 1 to 15
        ' are passed to Put. When the count reaches 76 it returns to 0, and the next call makes it
        ' 1.
        If m_Back_No = 2 Then
            'FBS1-2
            If Kazu0 >= 45 And Kazu0 <= 48 Or Kazu0 >= 53 And Kazu0 <= 56 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_BW_V2_Val2_0_0(Kazu0, i)
                Next
                ' The check comes after the launch loop, so count 76 launches nothing and only
                ' resets the counter.
                If ch_Teki1_1_BW_V2_Val2_0_0_cnt(Kazu0) >= 76 Then ch_Teki1_1_BW_V2_Val2_0_0_cnt(Kazu0) = 0
            End If
        End If

        ' Stage 4 runs the same 5-step cycle for rows 20 to 24, which are the rows Put positions
        ' for this stage.
        If m_Back_No = 4 Then
            'ｓｆｓ1-1
            If Kazu0 >= 20 And Kazu0 <= 24 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_BW_V2_Val2_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_BW_V2_Val2_0_0_cnt(Kazu0) >= 76 Then ch_Teki1_1_BW_V2_Val2_0_0_cnt(Kazu0) = 0
            End If
        End If

        ' Stage 5 runs the same cycle for rows 10 to 17, which covers both of Put's stage-5 row
        ' groups.
        If m_Back_No = 5 Then
            'ｓｆｓ2-1
            If Kazu0 >= 10 And Kazu0 <= 17 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_BW_V2_Val2_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_BW_V2_Val2_0_0_cnt(Kazu0) >= 76 Then ch_Teki1_1_BW_V2_Val2_0_0_cnt(Kazu0) = 0
            End If
        End If


    End Sub
    ''' <summary>
    ''' Only the angle dr changes here; x, y, dx and dy are untouched. drt counts calls in a
    ''' 401-tick cycle. Ticks 1 to 3 set dr to KakuDo0 degrees, ticks 4 to 23 add KakuDo1 degrees
    ''' per tick, and ticks 24 to 400 add KakuDo2 degrees per tick. Example: KakuDo0 = 270 and
    ''' KakuDo1 = 2 give 270 + 20 × 2 = 310 degrees after tick 23.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        '1.最初が重要  KakuDo0度で進む  ie0Ban_ie1Hen
        '2.その後   KakuDo1を追加する　３～以降　最後まで　
        ch_Teki1_1_BW_V2_Val2_0_0_drt(ie0, ie1) += 1
        ' Because this phase assigns rather than adds, each new cycle snaps the angle back to
        ' KakuDo0, no matter how far it has turned.
        If ch_Teki1_1_BW_V2_Val2_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_V2_Val2_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_BW_V2_Val2_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180 '1.6236
        End If
        If ch_Teki1_1_BW_V2_Val2_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_V2_Val2_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_BW_V2_Val2_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180 '1.6236 
        End If
        ' dr is not wrapped to 0 to 2π and may keep growing. Draw only uses it as a rotation
        ' angle, so any value works there.
        If ch_Teki1_1_BW_V2_Val2_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_V2_Val2_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_BW_V2_Val2_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180 '1.6236 
        End If
        ' Setting drt to 0 here means the next call increments it to 1, which restarts the first
        ' phase.
        If ch_Teki1_1_BW_V2_Val2_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_BW_V2_Val2_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

End Class
