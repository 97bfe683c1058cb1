' Draws, resets and launches a set of sprites kept in 2-D arrays indexed by a row j and a slot i
' (slots 0 to 107), as part of Form1. The initializer clears every slot of the Val1 arrays and
' each row's counter. Each call to the scheduler advances one row's counter when the current
' m_Back_No allows that row, and at fixed counts it calls the placement routine for a block of 18
' slots. Placement fills only inactive slots, giving each a speed, a heading fanned in 20-degree
' steps around the line toward ch_Jiki1_1, and the active flag. The draw routine reads a separate
' group of arrays named Val0, picks rows and an image by m_Back_No, and paints each active slot
' rotated about its own position onto the bitmap passed in.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '定数の宣言

    'ゲーム動作中に変化する変数の宣言

    'キャラの配列
    '配列ch_Teki1の0番目
    '配列ch_Teki1の1番目

    Friend WithEvents PicSt5_Sfs0_7_Val01 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Image source for m_Back_No 5, rows 14 to 17; the draw routine copies only its top-left 16 by
    ''' 50 pixels, so a larger image is cropped rather than scaled.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs1_6_Val01 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Image source for m_Back_No 5, row 33; only its top-left 16 by 40 pixels are used.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs2_8_Val01 As System.Windows.Forms.PictureBox



    '====================================================================================================
    '各ロボットの描画
    '====================================================================================================
    Private Sub DrawTeki1_1_V18_108_En_L_Val0_0_0(ByVal CanvasWork As Bitmap)

        '面0
        If m_Back_No = 1 Then

            ' The five m_Back_No tests are separate Ifs but check the distinct values 1 to 5, so
            ' at most one block runs per call and any other value draws nothing. For value 1 only
            ' row 56 is scanned, and a slot is painted only when its active flag is 1.
            For j = 56 To 56
                For i = 0 To 107
                    If ch_Teki1_1_V18_108_En_L_Val0_0_0_active(j, i) = 1 Then
                        '描画
                        Dim D00 As New System.Drawing.Drawing2D.Matrix()
                        ' Angle in degrees for RotateAt: dr is in radians, converted to degrees,
                        ' shifted by -90, then rounded by CInt to a whole degree. For dr = π/2 the
                        ' result is 0 and the image is drawn as stored; for dr = π it is 90.
                        ' Rotating about (x, y) turns the sprite in place.
                        D00.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(j, i) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i)), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i))))
                        Dim gr As System.Drawing.Graphics
                        ' A new Graphics is created for each slot because each slot needs its own
                        ' Transform. Both the Graphics and the matrix are disposed right after the
                        ' draw, so none stay open across the loop.
                        gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = D00
                        ' The destination is offset by half the image size (6 and 22 for 12 by
                        ' 44), which puts the sprite's center on (x, y), the same point the
                        ' rotation turns around. Source and destination have the same size, so
                        ' nothing is scaled.
                        gr.DrawImage(PicSt1_Fbs0_11_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i) - 6), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i) - 22)), New Size(12, 44)), New Rectangle(New Point(0, 0), New Size(12, 44)), GraphicsUnit.Pixel)
                        gr.Dispose()
                        D00.Dispose()
                    End If
                Next
            Next


        End If


        '面1
        If m_Back_No = 2 Then


            ' m_Back_No 2 draws two row ranges: 45 to 48 with one image, and 53 to 56, which the
            ' next loop splits by row.
            For j = 45 To 48
                For i = 0 To 107
                    If ch_Teki1_1_V18_108_En_L_Val0_0_0_active(j, i) = 1 Then
                        '描画
                        Dim D00 As New System.Drawing.Drawing2D.Matrix()
                        D00.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(j, i) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i)), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i))))
                        Dim gr As System.Drawing.Graphics
                        gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = D00
                        gr.DrawImage(PicSt2_Sfs0_6_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i) - 9), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i) - 21)), New Size(18, 42)), New Rectangle(New Point(0, 0), New Size(18, 42)), GraphicsUnit.Pixel)
                        gr.Dispose()
                        D00.Dispose()
                    End If
                Next
            Next


            For j = 53 To 56
                For i = 0 To 107
                    If ch_Teki1_1_V18_108_En_L_Val0_0_0_active(j, i) = 1 Then
                        '描画
                        Dim D00 As New System.Drawing.Drawing2D.Matrix()
                        D00.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(j, i) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i)), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i))))
                        Dim gr As System.Drawing.Graphics
                        gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = D00
                        ' Rows 53 to 55 and row 56 use different images and sizes. Both are still
                        ' centered on (x, y) by half-size offsets.
                        If j >= 53 And j <= 55 Then
                            gr.DrawImage(PicSt2_Sfs1_5_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i) - 10), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i) - 22)), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                        End If
                        If j = 56 Then
                            gr.DrawImage(PicSt2_Fbs1_11_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i) - 8), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i) - 24)), New Size(16, 48)), New Rectangle(New Point(0, 0), New Size(16, 48)), GraphicsUnit.Pixel)
                        End If
                        gr.Dispose()
                        D00.Dispose()
                    End If
                Next
            Next


        End If


        '面2
        If m_Back_No = 3 Then


            ' m_Back_No 3 uses one image, 16 by 48, for rows 30 to 43 and again for row 56 in the
            ' next loop.
            For j = 30 To 43
                For i = 0 To 107
                    If ch_Teki1_1_V18_108_En_L_Val0_0_0_active(j, i) = 1 Then
                        '描画
                        Dim D00 As New System.Drawing.Drawing2D.Matrix()
                        D00.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(j, i) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i)), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i))))
                        Dim gr As System.Drawing.Graphics
                        gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = D00
                        gr.DrawImage(PicSt3_Sfs0_5_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i) - 8), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i) - 24)), New Size(16, 48)), New Rectangle(New Point(0, 0), New Size(16, 48)), GraphicsUnit.Pixel)
                        gr.Dispose()
                        D00.Dispose()
                    End If
                Next
            Next


            For j = 56 To 56
                For i = 0 To 107
                    If ch_Teki1_1_V18_108_En_L_Val0_0_0_active(j, i) = 1 Then
                        '描画
                        Dim D00 As New System.Drawing.Drawing2D.Matrix()
                        D00.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(j, i) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i)), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i))))
                        Dim gr As System.Drawing.Graphics
                        gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = D00
                        gr.DrawImage(PicSt3_Sfs0_5_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i) - 8), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i) - 24)), New Size(16, 48)), New Rectangle(New Point(0, 0), New Size(16, 48)), GraphicsUnit.Pixel)
                        gr.Dispose()
                        D00.Dispose()
                    End If
                Next
            Next


        End If


        '面3
        If m_Back_No = 4 Then


            ' Rows 20 to 27 pick one of four images by row (20 to 24, 25, 26 and 27). Each image
            ' has its own size, so each has its own pair of centering offsets.
            For j = 20 To 27
                For i = 0 To 107
                    If ch_Teki1_1_V18_108_En_L_Val0_0_0_active(j, i) = 1 Then
                        '描画
                        Dim D00 As New System.Drawing.Drawing2D.Matrix()
                        D00.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(j, i) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i)), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i))))
                        Dim gr As System.Drawing.Graphics
                        gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = D00
                        If j >= 20 And j <= 24 Then
                            gr.DrawImage(PicSt4_Sfs0_3_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i) - 7), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i) - 20)), New Size(14, 40)), New Rectangle(New Point(0, 0), New Size(14, 40)), GraphicsUnit.Pixel)
                        End If
                        If j = 25 Then
                            gr.DrawImage(PicSt4_Sfs1_5_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i) - 9), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i) - 22)), New Size(18, 44)), New Rectangle(New Point(0, 0), New Size(18, 44)), GraphicsUnit.Pixel)
                        End If
                        If j = 26 Then
                            gr.DrawImage(PicSt4_Sfs2_6_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i) - 7), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i) - 21)), New Size(14, 42)), New Rectangle(New Point(0, 0), New Size(14, 42)), GraphicsUnit.Pixel)
                        End If
                        If j = 27 Then
                            gr.DrawImage(PicSt4_Sfs3_8_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i) - 9), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i) - 18)), New Size(18, 36)), New Rectangle(New Point(0, 0), New Size(18, 36)), GraphicsUnit.Pixel)
                        End If
                        gr.Dispose()
                        D00.Dispose()
                    End If
                Next
            Next


        End If


        '面4
        If m_Back_No = 5 Then


            ' m_Back_No 5 draws three groups, each with its own images: rows 10 to 17, rows 33 to
            ' 34, and row 56.
            For j = 10 To 17
                For i = 0 To 107
                    If ch_Teki1_1_V18_108_En_L_Val0_0_0_active(j, i) = 1 Then
                        '描画
                        Dim D00 As New System.Drawing.Drawing2D.Matrix()
                        D00.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(j, i) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i)), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i))))
                        Dim gr As System.Drawing.Graphics
                        gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = D00
                        If j >= 10 And j <= 13 Then
                            gr.DrawImage(PicSt5_Sfs0_7_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i) - 8), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i) - 19)), New Size(16, 38)), New Rectangle(New Point(0, 0), New Size(16, 38)), GraphicsUnit.Pixel)
                        End If
                        If j >= 14 And j <= 17 Then
                            gr.DrawImage(PicSt5_Sfs1_6_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i) - 8), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i) - 25)), New Size(16, 50)), New Rectangle(New Point(0, 0), New Size(16, 50)), GraphicsUnit.Pixel)
                        End If
                        gr.Dispose()
                        D00.Dispose()
                    End If
                Next
            Next


            For j = 33 To 34
                For i = 0 To 107
                    If ch_Teki1_1_V18_108_En_L_Val0_0_0_active(j, i) = 1 Then
                        '描画
                        Dim D00 As New System.Drawing.Drawing2D.Matrix()
                        D00.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(j, i) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i)), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i))))
                        Dim gr As System.Drawing.Graphics
                        gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = D00
                        If j = 33 Then
                            gr.DrawImage(PicSt5_Sfs2_8_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i) - 8), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i) - 20)), New Size(16, 40)), New Rectangle(New Point(0, 0), New Size(16, 40)), GraphicsUnit.Pixel)
                        End If
                        If j = 34 Then
                            gr.DrawImage(PicSt5_Sfs3_6_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i) - 9), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i) - 19)), New Size(18, 38)), New Rectangle(New Point(0, 0), New Size(18, 38)), GraphicsUnit.Pixel)
                        End If
                        gr.Dispose()
                        D00.Dispose()
                    End If
                Next
            Next


            For j = 56 To 56
                For i = 0 To 107
                    If ch_Teki1_1_V18_108_En_L_Val0_0_0_active(j, i) = 1 Then
                        '描画
                        Dim D00 As New System.Drawing.Drawing2D.Matrix()
                        D00.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(j, i) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i)), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i))))
                        Dim gr As System.Drawing.Graphics
                        gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = D00
                        ' Row 56 here uses a 26 by 40 image, the widest in this routine. The
                        ' offsets 13 and 20 keep it centered.
                        gr.DrawImage(PicSt5_Fbs4_14_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_x(j, i) - 13), CInt(ch_Teki1_1_V18_108_En_L_Val0_0_0_y(j, i) - 20)), New Size(26, 40)), New Rectangle(New Point(0, 0), New Size(26, 40)), GraphicsUnit.Pixel)
                        gr.Dispose()
                        D00.Dispose()
                    End If
                Next
            Next


        End If


    End Sub

    '各ロボットの初期化
    Private Sub InitTeki1_1_V18_108_En_L_Val1_0_0()
        ' Resets the Val1 arrays for rows 0 to 64 and slots 0 to 107, leaving every slot inactive
        ' so that the placement routine will accept it.
        For j = 0 To 64
            For i = 0 To 107
                ' x is set 2550 past B640, and y to (B720 - 10) / 2. The "/" operator gives a
                ' Double, so an odd difference keeps its half; for example, a B720 of 721 would
                ' give 355.5.
                ch_Teki1_1_V18_108_En_L_Val1_0_0_x(j, i) = B640 + 2550
                ch_Teki1_1_V18_108_En_L_Val1_0_0_y(j, i) = (B720 - 10) / 2
                ' Speeds, heading, and the other per-slot counters and flags all start at 0.
                ch_Teki1_1_V18_108_En_L_Val1_0_0_dx(j, i) = 0
                ch_Teki1_1_V18_108_En_L_Val1_0_0_dy(j, i) = 0
                ch_Teki1_1_V18_108_En_L_Val1_0_0_dr(j, i) = 0
                ch_Teki1_1_V18_108_En_L_Val1_0_0_drt(j, i) = 0
                ch_Teki1_1_V18_108_En_L_Val1_0_0_acnt(j, i) = 0
                ch_Teki1_1_V18_108_En_L_Val1_0_0_stf(j, i) = 0
                ch_Teki1_1_V18_108_En_L_Val1_0_0_bonbon(j, i) = 0
                ch_Teki1_1_V18_108_En_L_Val1_0_0_bonbon_cnt(j, i) = 0
                ch_Teki1_1_V18_108_En_L_Val1_0_0_active(j, i) = 0
            Next
            ' Each row's counter is cleared after its slots, so the scheduler's volley timing for
            ' that row starts again from its first call.
            ch_Teki1_1_V18_108_En_L_Val1_0_0_cnt(j) = 0
        Next
    End Sub

    'ある敵の配置
    Private Sub PutTeki1_1_V18_108_En_L_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' A slot is filled only when it is inactive. A slot that is still active keeps its
        ' position and heading, and the call does nothing.
        If ch_Teki1_1_V18_108_En_L_Val1_0_0_active(Kazu0, Kazu1) = 0 Then

            ' Only m_Back_No 4 with rows 20 to 24 sets a launch position here. In every other case
            ' x and y keep what the arrays already hold, such as the values the initializer wrote.
            If m_Back_No = 4 Then
                If Kazu0 >= 20 And Kazu0 <= 24 Then
                    ' x starts from this row's ch_Teki1_1_Px, minus a fixed 142 (45 + 60 + 37),
                    ' minus weighted ch_Teki1_1_Rt1_2 to ch_Teki1_1_Rt1_5 values of the same row.
                    ch_Teki1_1_V18_108_En_L_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 - 60 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) - 3.8 * ch_Teki1_1_Rt1_4(Kazu0) - 1.8 * ch_Teki1_1_Rt1_5(Kazu0) - 37
                    ' The constants sum to -257, so y is this row's ch_Teki1_1_Py minus 257.
                    ch_Teki1_1_V18_108_En_L_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 32 - 53 - 79 + 101 - 174
                End If
            End If

            ' Every slot in 0 to 107 gets the same dx and dy of 16, so slots launched together
            ' from one position differ only in heading.
            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_L_Val1_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_L_Val1_0_0_dy(Kazu0, Kazu1) = 16
            End If

            '角度1
            If Kazu1 >= 0 And Kazu1 <= 17 Then
                ' Heading in radians. Atan2 of (slot minus ch_Jiki1_1) gives the direction from
                ' ch_Jiki1_1 to the slot, and adding π reverses it, so offset 0 points from (x +
                ' 5, y + 5) toward (ch_Jiki1_1_Px + 30, ch_Jiki1_1_Py + 30). For example, with the
                ' slot at (100, 100) and ch_Jiki1_1 at (170, 75), Atan2(0, -95) = π, and adding π
                ' gives 2π, which points along +x toward it.
                ch_Teki1_1_V18_108_En_L_Val1_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 0) * Math.PI / 180 + Math.PI + System.Math.Atan2(ch_Teki1_1_V18_108_En_L_Val1_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_L_Val1_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            End If
            ' The six If blocks split the 108 slots into six blocks of 18. Each block subtracts
            ' its own first index, so offsets 0 to 17 give 0 to 340 degrees, and the 18 headings
            ' cover a full circle in 20-degree steps.
            If Kazu1 >= 18 And Kazu1 <= 35 Then
                ch_Teki1_1_V18_108_En_L_Val1_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 18) * Math.PI / 180 + Math.PI + System.Math.Atan2(ch_Teki1_1_V18_108_En_L_Val1_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_L_Val1_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            End If
            If Kazu1 >= 36 And Kazu1 <= 53 Then
                ch_Teki1_1_V18_108_En_L_Val1_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 36) * Math.PI / 180 + Math.PI + System.Math.Atan2(ch_Teki1_1_V18_108_En_L_Val1_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_L_Val1_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            End If
            If Kazu1 >= 54 And Kazu1 <= 71 Then
                ch_Teki1_1_V18_108_En_L_Val1_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 54) * Math.PI / 180 + Math.PI + System.Math.Atan2(ch_Teki1_1_V18_108_En_L_Val1_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_L_Val1_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            End If
            If Kazu1 >= 72 And Kazu1 <= 89 Then
                ch_Teki1_1_V18_108_En_L_Val1_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 72) * Math.PI / 180 + Math.PI + System.Math.Atan2(ch_Teki1_1_V18_108_En_L_Val1_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_L_Val1_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            End If
            If Kazu1 >= 90 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_L_Val1_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 90) * Math.PI / 180 + Math.PI + System.Math.Atan2(ch_Teki1_1_V18_108_En_L_Val1_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_L_Val1_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            End If

            ' The remaining state is reset and stf is set to 1 before active becomes 1. Once the
            ' slot is active, later calls for it are ignored until active is set back to 0.
            ch_Teki1_1_V18_108_En_L_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_L_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_L_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_L_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_L_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_L_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    '敵の配置
    Private Sub SetTeki1_1_V18_108_En_L_Val1_0_0(ByVal Kazu0 As Integer)

        ' In VB, And binds tighter than Or, so this reads as four alternatives, one for each
        ' m_Back_No from 1 to 4, each with its own rows: 56; 45 to 48 or 53 to 56; 30 to 43 or 56;
        ' 20 to 24. Any other m_Back_No or row leaves the counter unchanged, including every row
        ' when m_Back_No is 5.
        If m_Back_No = 1 And Kazu0 = 56 Or m_Back_No = 2 And (Kazu0 >= 45 And Kazu0 <= 48 Or Kazu0 >= 53 And Kazu0 <= 56) Or m_Back_No = 3 And (Kazu0 >= 30 And Kazu0 <= 43 Or Kazu0 = 56) Or m_Back_No = 4 And (Kazu0 >= 20 And Kazu0 <= 24) Then

            ' Each accepted call adds 1 to the counter, and six fixed counts below each launch one
            ' block of 18 slots.
            ch_Teki1_1_V18_108_En_L_Val1_0_0_cnt(Kazu0) += 1
            ' Counts 10, 15, 30, 35, 50 and 55 launch blocks 0–17, 18–35, 36–53, 54–71, 72–89 and
            ' 90–107. This gives pairs of volleys 5 calls apart, with 15 calls between pairs. A
            ' slot that is still active at its count is skipped by the placement routine, so that
            ' volley comes out with fewer than 18.
            If ch_Teki1_1_V18_108_En_L_Val1_0_0_cnt(Kazu0) = 10 Then
                For i = 0 To 17
                    PutTeki1_1_V18_108_En_L_Val1_0_0(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V18_108_En_L_Val1_0_0_cnt(Kazu0) = 15 Then
                For i = 18 To 35
                    PutTeki1_1_V18_108_En_L_Val1_0_0(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V18_108_En_L_Val1_0_0_cnt(Kazu0) = 30 Then
                For i = 36 To 53
                    PutTeki1_1_V18_108_En_L_Val1_0_0(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V18_108_En_L_Val1_0_0_cnt(Kazu0) = 35 Then
                For i = 54 To 71
                    PutTeki1_1_V18_108_En_L_Val1_0_0(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V18_108_En_L_Val1_0_0_cnt(Kazu0) = 50 Then
                For i = 72 To 89
                    PutTeki1_1_V18_108_En_L_Val1_0_0(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V18_108_En_L_Val1_0_0_cnt(Kazu0) = 55 Then
                For i = 90 To 107
                    PutTeki1_1_V18_108_En_L_Val1_0_0(Kazu0, i)
                Next
            End If

            ' Both branches reset the count to 0 at 200, so the next call makes it 1 and the six
            ' volleys repeat every 200 calls.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V18_108_En_L_Val1_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_V18_108_En_L_Val1_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V18_108_En_L_Val1_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_V18_108_En_L_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub

End Class
