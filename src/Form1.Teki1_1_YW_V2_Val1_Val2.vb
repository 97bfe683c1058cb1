' Manages paired slots of Val2 arrays, indexed by row Kazu0 (0–64) and column (0–39), plus a
' per-row counter. Init parks and clears every slot. Each Set call advances a row's counter, and
' at counts that are multiples of five it calls Put for column i and its partner 20 + i. Put
' places the pair left and right of ch_Teki1_1_Px/Py by m_Back_No and marks them active.
' Move_Ptn_No1 turns one slot's heading dr on a 401-tick timetable, and the Draw routine renders
' the active Val1 slots rotated to their own dr. Backgrounds other than 2, 4 and 5 neither place
' nor draw anything here.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws each active Val1 slot in the rows used by the current m_Back_No, rotated about its own
    ''' x, y. Each destination rectangle is offset by exactly half its width and height, so the
    ''' sprite is centred on (x, y) and the rotation spins it in place. The source rectangle has the
    ''' same size and starts at (0, 0), so the top-left region of the picture-box image is copied
    ''' unscaled.
    ''' </summary>
    Private Sub DrawTeki1_1_YW_V2_Val1_0_0(ByVal CanvasWork As Bitmap)
        ' KakuDo0 is an Integer, so the drawn angle is always whole degrees.
        Dim ie0, ie1, KakuDo0 As Integer

        If (m_Back_No = 2) Then '沖縄
            For ie0 = 45 To 48
                For ie1 = 0 To 39
                    If (ch_Teki1_1_YW_V2_Val1_0_0_active(ie0, ie1) = 1) Then

                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                        ' dr is in radians; converting to degrees and subtracting 90 means a
                        ' heading of π/2 draws the image unrotated, and 3π/2 gives -90 + 270 = 180
                        ' degrees. CInt rounds to the nearest degree, so small heading changes
                        ' appear in one-degree steps.
                        KakuDo0 = CInt(-90 + ch_Teki1_1_YW_V2_Val1_0_0_dr(ie0, ie1) * 180 / Math.PI)
                        ' Pivoting at the slot's own position leaves the sprite where it is and
                        ' changes only its orientation.
                        myMatrix.RotateAt(KakuDo0, New Point(CInt(ch_Teki1_1_YW_V2_Val1_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_YW_V2_Val1_0_0_y(ie0, ie1))))
                        ' A new Graphics per slot, disposed right after drawing, keeps this slot's
                        ' rotation from carrying over to the next sprite.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix


                        ' A 20 x 44 rectangle offset by (-10, -22) is centred on (x, y).
                        g.DrawImage(PicSt2_Sfs0_6_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_YW_V2_Val1_0_0_x(ie0, ie1) - 10), CInt(ch_Teki1_1_YW_V2_Val1_0_0_y(ie0, ie1) - 22)), New Size(20, 20 * 2 + 4)), New Rectangle(New Point(0, 0), New Size(20, 20 * 2 + 4)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next ie1
            Next ie0

            ' Rows 53 to 56 share one loop but use two sprites, chosen by the row checks below.
            For ie0 = 53 To 56
                For ie1 = 0 To 39
                    If (ch_Teki1_1_YW_V2_Val1_0_0_active(ie0, ie1) = 1) Then
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                        KakuDo0 = CInt(-90 + ch_Teki1_1_YW_V2_Val1_0_0_dr(ie0, ie1) * 180 / Math.PI)
                        myMatrix.RotateAt(KakuDo0, New Point(CInt(ch_Teki1_1_YW_V2_Val1_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_YW_V2_Val1_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix

                        If (ie0 >= 53 And ie0 <= 55) Then
                            ' Rows 53–55: 16 x 48 offset by (-8, -24), centred.
                            g.DrawImage(PicSt2_Sfs1_5_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_YW_V2_Val1_0_0_x(ie0, ie1) - 8), CInt(ch_Teki1_1_YW_V2_Val1_0_0_y(ie0, ie1) - 24)), New Size(16, 24 * 2)), New Rectangle(New Point(0, 0), New Size(16, 24 * 2)), GraphicsUnit.Pixel)
                        End If
                        If (ie0 = 56) Then
                            ' Row 56 uses a wider 24 x 48 sprite offset by (-12, -24).
                            g.DrawImage(PicSt2_Fbs1_6_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_YW_V2_Val1_0_0_x(ie0, ie1) - 12), CInt(ch_Teki1_1_YW_V2_Val1_0_0_y(ie0, ie1) - 24)), New Size(24, 24 * 2)), New Rectangle(New Point(0, 0), New Size(24, 24 * 2)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next ie1
            Next ie0
        End If


        ' Background 4 draws only rows 27 and 56 of the Val1 arrays.
        If (m_Back_No = 4) Then '首都高速湾岸線
            For ie0 = 27 To 27
                For ie1 = 0 To 39
                    If (ch_Teki1_1_YW_V2_Val1_0_0_active(ie0, ie1) = 1) Then
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                        KakuDo0 = CInt(-90 + ch_Teki1_1_YW_V2_Val1_0_0_dr(ie0, ie1) * 180 / Math.PI)
                        myMatrix.RotateAt(KakuDo0, New Point(CInt(ch_Teki1_1_YW_V2_Val1_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_YW_V2_Val1_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix

                        g.DrawImage(PicSt4_Sfs3_7_Val03.Image, New Rectangle(New Point(CInt(ch_Teki1_1_YW_V2_Val1_0_0_x(ie0, ie1) - 8), CInt(ch_Teki1_1_YW_V2_Val1_0_0_y(ie0, ie1) - 21)), New Size(16, 21 * 2)), New Rectangle(New Point(0, 0), New Size(16, 21 * 2)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next ie1
            Next ie0


            For ie0 = 56 To 56
                For ie1 = 0 To 39
                    If (ch_Teki1_1_YW_V2_Val1_0_0_active(ie0, ie1) = 1) Then
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                        KakuDo0 = CInt(-90 + ch_Teki1_1_YW_V2_Val1_0_0_dr(ie0, ie1) * 180 / Math.PI)
                        myMatrix.RotateAt(KakuDo0, New Point(CInt(ch_Teki1_1_YW_V2_Val1_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_YW_V2_Val1_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix

                        ' 18 x 54 offset by (-9, -27), again half of each size.
                        g.DrawImage(PicSt4_Fbs3_4_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_YW_V2_Val1_0_0_x(ie0, ie1) - 9), CInt(ch_Teki1_1_YW_V2_Val1_0_0_y(ie0, ie1) - 27)), New Size(18, 27 * 2)), New Rectangle(New Point(0, 0), New Size(18, 27 * 2)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next ie1
            Next ie0
        End If


        ' Background 5 draws rows 33 and 56; both sprites are 26 pixels wide, offset by -13.
        If (m_Back_No = 5) Then '三宅島ライン
            For ie0 = 33 To 33
                For ie1 = 0 To 39
                    If (ch_Teki1_1_YW_V2_Val1_0_0_active(ie0, ie1) = 1) Then
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                        KakuDo0 = CInt(-90 + ch_Teki1_1_YW_V2_Val1_0_0_dr(ie0, ie1) * 180 / Math.PI)
                        myMatrix.RotateAt(KakuDo0, New Point(CInt(ch_Teki1_1_YW_V2_Val1_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_YW_V2_Val1_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix

                        g.DrawImage(PicSt5_Sfs2_6_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_YW_V2_Val1_0_0_x(ie0, ie1) - 13), CInt(ch_Teki1_1_YW_V2_Val1_0_0_y(ie0, ie1) - 22)), New Size(13 * 2, 22 * 2)), New Rectangle(New Point(0, 0), New Size(13 * 2, 22 * 2)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next ie1
            Next ie0


            For ie0 = 56 To 56
                For ie1 = 0 To 39
                    If (ch_Teki1_1_YW_V2_Val1_0_0_active(ie0, ie1) = 1) Then
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                        KakuDo0 = CInt(-90 + ch_Teki1_1_YW_V2_Val1_0_0_dr(ie0, ie1) * 180 / Math.PI)
                        myMatrix.RotateAt(KakuDo0, New Point(CInt(ch_Teki1_1_YW_V2_Val1_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_YW_V2_Val1_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix

                        g.DrawImage(PicSt5_Fbs4_8_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_YW_V2_Val1_0_0_x(ie0, ie1) - 13), CInt(ch_Teki1_1_YW_V2_Val1_0_0_y(ie0, ie1) - 28)), New Size(13 * 2, 28 * 2)), New Rectangle(New Point(0, 0), New Size(13 * 2, 28 * 2)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()

                    End If
                Next ie1
            Next ie0
        End If
    End Sub

    ''' <summary>
    ''' Clears all 65 x 40 Val2 slots and every row counter, so Put can claim any slot and each
    ''' row's Set cycle starts from zero.
    ''' </summary>
    Private Sub InitTeki1_1_YW_V2_Val2_0_0()
        Dim ie0, ie1 As Integer
        For ie0 = 0 To 64
            For ie1 = 0 To 39
                ' Idle shots are parked 2550 beyond B640 in x. For y, B720 = 720 gives
                ' 355.
                ch_Teki1_1_YW_V2_Val2_0_0_x(ie0, ie1) = B640 + 2550
                ch_Teki1_1_YW_V2_Val2_0_0_y(ie0, ie1) = (B720 - 10) / 2
                ch_Teki1_1_YW_V2_Val2_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_YW_V2_Val2_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_YW_V2_Val2_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_YW_V2_Val2_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_YW_V2_Val2_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_YW_V2_Val2_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_YW_V2_Val2_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_YW_V2_Val2_0_0_bonbon_cnt(ie0, ie1) = 0
                ' active = 0 is the only condition Put checks before reusing a slot.
                ch_Teki1_1_YW_V2_Val2_0_0_active(ie0, ie1) = 0
            Next ie1
            ' With the counter at 0, the next Set call tests count 1.
            ch_Teki1_1_YW_V2_Val2_0_0_cnt(ie0) = 0
        Next ie0
    End Sub

    ''' <summary>
    ''' Does nothing if the slot is already active, so a slot in flight is never moved or restarted.
    ''' Columns 0–19 go to the left and 20–39 to the right, and for every listed row the two x
    ''' values are mirrored about Px + 15. For example, for background 2, rows 45–48, left x = Px -
    ''' 231 - W and right x = Px + 261 + W, where W is that row's weighted sum of Rt1 terms. An
    ''' unlisted background or row keeps the slot's existing x and y but is still activated below.
    ''' </summary>
    Private Sub PutTeki1_1_YW_V2_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_YW_V2_Val2_0_0_active(Kazu0, Kazu1) = 0) Then
            If (m_Back_No = 2) Then '沖縄
                If (Kazu0 >= 45 And Kazu0 <= 48) Then
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) - 3.5 * ch_Teki1_1_Rt1_4(Kazu0) - 46
                        ' These terms sum to Py + 18 for both columns.
                        ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35 + 35
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 3.5 * ch_Teki1_1_Rt1_4(Kazu0) + 46 + 200
                        ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35 + 35
                    End If
                End If
                If (Kazu0 >= 53 And Kazu0 <= 55) Then
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ' Rows 53–55: left x = Px - 135 - W, right x = Px + 165 + W, and y = Py -
                        ' 115.
                        ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 53 - 68 - 1.4 * ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) - 14
                        ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 - 26 - 42
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 53 + 68 + 1.4 * ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 14 + 136
                        ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 - 26 - 42
                    End If
                End If
                If (Kazu0 = 56) Then
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ' Row 56 adds a 240-pixel arm at Rt1_10 degrees. Because cos(180 + a) =
                        ' -cos a, the left slot is at (Px + 15 - W - 240 cos a, Py - 37 - 240 sin
                        ' a) and the right at (Px + 15 + W + 240 cos a, Py - 37 + 240 sin a),
                        ' point-symmetric about (Px + 15, Py - 37). With a = 0 and W = 0 they
                        ' start at Px - 225 and Px + 255.
                        ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 - 120 - 2.8 * ch_Teki1_1_Rt1_2(Kazu0) - 2 * ch_Teki1_1_Rt1_3(Kazu0) + 240 + 240 * Math.Cos((180 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 + 45 + 240 * Math.Sin((180 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 + 120 + 2.8 * ch_Teki1_1_Rt1_2(Kazu0) + 2 * ch_Teki1_1_Rt1_3(Kazu0) + 240 * Math.Cos(ch_Teki1_1_Rt1_10(Kazu0) * Math.PI / 180)
                        ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 + 45 + 240 * Math.Sin(ch_Teki1_1_Rt1_10(Kazu0) * Math.PI / 180)
                    End If
                End If
            End If
            If (m_Back_No = 4) Then '首都高速湾岸線
                If (Kazu0 = 25) Then
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ' Row 25: left x = Px - 135 - W, right x = Px + 165 + W, and y = Py - 31.
                        ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 75 - 1.4 * ch_Teki1_1_Rt1_2(Kazu0) - 4.8 * ch_Teki1_1_Rt1_3(Kazu0) - 4.8 * ch_Teki1_1_Rt1_4(Kazu0)
                        ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 + 47 + 23
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 75 + 1.4 * ch_Teki1_1_Rt1_2(Kazu0) + 4.8 * ch_Teki1_1_Rt1_3(Kazu0) + 4.8 * ch_Teki1_1_Rt1_4(Kazu0) + 150
                        ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 + 47 + 23
                    End If
                End If
                If (Kazu0 = 27) Then
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ' Row 27: left x = Px - 125 - W, right x = Px + 155 + W, and y sums to Py
                        ' - 244.
                        ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 - 70 - ch_Teki1_1_Rt1_2(Kazu0) - 0.2 * ch_Teki1_1_Rt1_3(Kazu0) - 2.3 * ch_Teki1_1_Rt1_4(Kazu0)
                        ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 - 93 - 125 + 64
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 70 + ch_Teki1_1_Rt1_2(Kazu0) + 0.2 * ch_Teki1_1_Rt1_3(Kazu0) + 2.3 * ch_Teki1_1_Rt1_4(Kazu0) + 140
                        ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 - 93 - 125 + 64
                    End If
                End If
                If (Kazu0 = 56) Then
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ' Same point-symmetric arm as background 2's row 56, with radius 200 about
                        ' (Px + 15, Py - 41).
                        ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - ch_Teki1_1_Rt1_2(Kazu0) - 2.3 * ch_Teki1_1_Rt1_3(Kazu0) + 200 + 200 * Math.Cos((180 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 23 - 43 + 35 + 200 * Math.Sin((180 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + ch_Teki1_1_Rt1_2(Kazu0) + 2.3 * ch_Teki1_1_Rt1_3(Kazu0) + 200 * Math.Cos(ch_Teki1_1_Rt1_10(Kazu0) * Math.PI / 180)
                        ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 23 - 43 + 35 + 200 * Math.Sin(ch_Teki1_1_Rt1_10(Kazu0) * Math.PI / 180)
                    End If
                End If
            End If

            If (m_Back_No = 5) Then '三宅島ライン
                If (Kazu0 = 33) Then
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ' Row 33: left x = Px - 135 - W, right x = Px + 165 + W, and y = Py - 81.
                        ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 75 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 5 * ch_Teki1_1_Rt1_3(Kazu0) - 5.4 * ch_Teki1_1_Rt1_4(Kazu0)
                        ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 - 65 - 93 + 150
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 75 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 5 * ch_Teki1_1_Rt1_3(Kazu0) + 5.4 * ch_Teki1_1_Rt1_4(Kazu0) + 150
                        ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 - 65 - 93 + 150
                    End If
                End If
                If (Kazu0 = 56) Then
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ' Here both slots sit on 124-pixel circles whose angles start at 225 and
                        ' 315 degrees and both fall by 1.1 per unit of Rt1_10, so the pair turns
                        ' together rather than mirrored. With Rt1_10 = 0 and W = 0, the constants
                        ' give Px - 75 and Px + 105 about Py - 128, plus ±87.7 (124 × cos 45°).
                        ' That puts the left slot near (Px - 162.7, Py - 215.7) and the right near
                        ' (Px + 192.7, Py - 215.7).
                        ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 - 60 - 1.1 * ch_Teki1_1_Rt1_2(Kazu0) - 1.5 * ch_Teki1_1_Rt1_3(Kazu0) - 3.2 * ch_Teki1_1_Rt1_4(Kazu0) + 60 - 30 + 124 * Math.Cos((225 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 24 - 84 - 25 - 95 + 120 + 124 * Math.Sin((225 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 + 60 + 1.1 * ch_Teki1_1_Rt1_2(Kazu0) + 1.5 * ch_Teki1_1_Rt1_3(Kazu0) + 3.2 * ch_Teki1_1_Rt1_4(Kazu0) + 60 + 30 + 124 * Math.Cos((315 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 24 - 84 - 25 - 95 + 120 + 124 * Math.Sin((315 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                End If
            End If


            If (Kazu1 >= 0 And Kazu1 <= 39) Then
                ' Both speed components start at 14 whatever the row or background.
                ch_Teki1_1_YW_V2_Val2_0_0_dx(Kazu0, Kazu1) = 2 * 7
                ch_Teki1_1_YW_V2_Val2_0_0_dy(Kazu0, Kazu1) = 2 * 7
            End If
            If (Kazu1 >= 0 And Kazu1 <= 39) Then
                ' The starting heading is 3π/2 radians (270 degrees); Move_Ptn_No1 replaces it
                ' outright on its first three ticks.
                ch_Teki1_1_YW_V2_Val2_0_0_dr(Kazu0, Kazu1) = 3 * Math.PI / 2
            End If
            ' drt = 0 makes the next Move_Ptn_No1 call tick 1 of its timetable.
            ch_Teki1_1_YW_V2_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_YW_V2_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' From here on, further Put calls on this slot do nothing until active is cleared
            ' again, as Init does.
            ch_Teki1_1_YW_V2_Val2_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Fires column i and its mirror 20 + i when the row counter equals 5 × i. Either Put call
    ''' still does nothing if its slot is active.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_YW_V2_Val2_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_YW_V2_Val2_0_0_cnt(Kazu0) = (5 * i)) Then
            PutTeki1_1_YW_V2_Val2_0_0(Kazu0, i)
            PutTeki1_1_YW_V2_Val2_0_0(Kazu0, (20 + i))
        End If
    End Sub
    ''' <summary>
    ''' Same pair firing on a spacing of four: pair i matches at count 4 × i, so i = 0 to 19 covers
    ''' counts 0 to 76.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_YW_V2_Val2_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_YW_V2_Val2_0_0_cnt(Kazu0) = (4 * i)) Then
            PutTeki1_1_YW_V2_Val2_0_0(Kazu0, i)
            PutTeki1_1_YW_V2_Val2_0_0(Kazu0, (20 + i))
        End If
    End Sub
    ''' <summary>
    ''' Counts tested here run from 1 to 76, so through SetPtn5 only counts 5, 10, ..., 75 match.
    ''' That fires pairs i = 1 to 15 once per 76-call cycle, while i = 0 and 16–19 never match.
    ''' </summary>
    Private Sub SetTeki1_1_YW_V2_Val2_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer
        ' Incremented before any check and for every row; only the rows listed for the current
        ' background are wrapped back to 0.
        ch_Teki1_1_YW_V2_Val2_0_0_cnt(Kazu0) += 1
        If (m_Back_No = 2) Then '沖縄
            ' And binds tighter than Or, so this reads (45 to 48) or (53 to 56).
            If (Kazu0 >= 45 And Kazu0 <= 48 Or Kazu0 >= 53 And Kazu0 <= 56) Then
                For i = 0 To 19
                    SetPtn5Teki1_1_YW_V2_Val2_0_0(Kazu0, i)
                Next
                ' The wrap comes after this call's pair checks, so count 76 is tested once before
                ' the counter returns to 0.
                If (ch_Teki1_1_YW_V2_Val2_0_0_cnt(Kazu0) >= 76) Then
                    ch_Teki1_1_YW_V2_Val2_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If (m_Back_No = 4) Then '首都高速湾岸線
            If (Kazu0 = 25 Or Kazu0 = 27 Or Kazu0 = 56) Then
                For i = 0 To 19
                    SetPtn5Teki1_1_YW_V2_Val2_0_0(Kazu0, i)
                Next
                If (ch_Teki1_1_YW_V2_Val2_0_0_cnt(Kazu0) >= 76) Then
                    ch_Teki1_1_YW_V2_Val2_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        If (m_Back_No = 5) Then '三宅島ライン
            If (Kazu0 = 33 Or Kazu0 = 56) Then
                For i = 0 To 19
                    SetPtn5Teki1_1_YW_V2_Val2_0_0(Kazu0, i)
                Next
                If (ch_Teki1_1_YW_V2_Val2_0_0_cnt(Kazu0) >= 76) Then
                    ch_Teki1_1_YW_V2_Val2_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Changes only the heading dr of slot (ie0, ie1), on a timetable counted in drt. On ticks 1–3,
    ''' dr is set outright to KakuDo0 degrees; on ticks 4–23 it turns by KakuDo1 degrees per tick;
    ''' on ticks 24–400 it turns by KakuDo2 per tick. Example: KakuDo0 = 270 and KakuDo1 = 1.5 give
    ''' 270° after tick 3 and 270 + 20 × 1.5 = 300° after tick 23.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_YW_V2_Val2_0_0_drt(ie0, ie1) += 1
        If (ch_Teki1_1_YW_V2_Val2_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_YW_V2_Val2_0_0_drt(ie0, ie1) <= 3) Then
            ch_Teki1_1_YW_V2_Val2_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If (ch_Teki1_1_YW_V2_Val2_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_YW_V2_Val2_0_0_drt(ie0, ie1) <= 23) Then
            ' These 20 ticks add 20 × KakuDo1 degrees in all.
            ch_Teki1_1_YW_V2_Val2_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If (ch_Teki1_1_YW_V2_Val2_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_YW_V2_Val2_0_0_drt(ie0, ie1) <= 400) Then
            ' These 377 ticks add 377 × KakuDo2 degrees in all.
            ch_Teki1_1_YW_V2_Val2_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        ' On tick 401, dr is left as it is and drt goes to 0, so the next call is tick 1 again and
        ' resets dr to KakuDo0, restarting the pattern.
        If (ch_Teki1_1_YW_V2_Val2_0_0_drt(ie0, ie1) >= 401) Then
            ch_Teki1_1_YW_V2_Val2_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

End Class
