' Draws rotated sprites onto a bitmap for the slots of a two-dimensional state grid, and resets a
' second grid of the same layout to its starting values. The draw routine uses m_Back_No to choose
' which row ranges to draw and which sprite each range uses. For each slot whose active flag is 1,
' it rotates about the slot's x and y by its dr angle and draws a fixed-size sprite centered
' there. The reset routine writes the _En_L_ arrays, which the draw routine never reads, since it
' works only on the _En_C_ arrays. Option Strict Off allows the implicit Double and Integer
' conversions both routines rely on.
Option Strict Off
Option Explicit On

Imports System
Imports System.Math
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' N0 is the row and N1 the column, 0 to 107, of each _En_C_ array. Only m_Back_No values 1 to
    ''' 5 draw anything; any other value leaves CanvasWork untouched. Within a chosen value, rows
    ''' outside its listed ranges are never drawn, even when their active flag is 1.
    ''' </summary>
    Private Sub DrawTeki1_1_V18_108_En_C_Val0_0_0(ByVal CanvasWork As Bitmap)
        ' With m_Back_No 1, rows 0 to 27 use PicZak1_Val00 at 14x44 and rows 39 to 54 use
        ' PicSt1_Jfs0_0_Val00 at 20x38. Rows 28 to 38 and rows above 54 are not drawn.
        If m_Back_No = 1 Then
            For N0 As Integer = 0 To 27
                For N1 As Integer = 0 To 107
                    ' Only an exact 1 counts; a slot holding 0 or any other value is skipped with
                    ' no Graphics or Matrix created.
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(N0, N1) = 1 Then
                        Dim Mat2 As New Drawing2D.Matrix
                        ' dr is read as radians, converted to degrees and shifted by -90, then
                        ' CInt rounds it to a whole degree, with halves going to the even number.
                        ' For example, dr = PI/2 gives 0 degrees, so the sprite is drawn as
                        ' stored; dr = 0 gives -90 and dr = PI gives 90. The pivot is the rounded
                        ' slot position, the same point the destination rectangle is centered on,
                        ' so the sprite turns in place.
                        Mat2.RotateAt(CInt(-90 + (ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(N0, N1) * 180 / PI)), New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1)), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1))))
                        ' Each slot gets its own Graphics so that Transform applies to this one
                        ' sprite only. Disposing the Graphics before the Matrix it uses releases
                        ' both every iteration rather than holding them across the whole grid.
                        Dim gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = Mat2
                        ' The destination corner is the position minus half the width and half the
                        ' height, so the sprite is centered on x and y. For example, x = 100.4 and
                        ' y = 200.6 give CInt(93.4) = 93 and CInt(178.6) = 179, a rectangle from
                        ' (93, 179) to (107, 223). The source rectangle has the same size, so the
                        ' image's top-left 14x44 pixels are copied at 1:1 scale.
                        gr.DrawImage(PicZak1_Val00.Image,
                        New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1) - 7), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1) - 22)), New Size(14, 44)),
                New Rectangle(New Point(0, 0), New Size(14, 44)), GraphicsUnit.Pixel)
                        gr.Dispose()
                        Mat2.Dispose()
                    End If
                Next
            Next

            ' This range uses the 20x38 sprite, so the offsets change to 10 and 19 to keep it
            ' centered.
            For N0 As Integer = 39 To 54
                For N1 As Integer = 0 To 107
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(N0, N1) = 1 Then
                        Dim Mat2 As New Drawing2D.Matrix
                        Mat2.RotateAt(CInt(-90 + (ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(N0, N1) * 180 / PI)), New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1)), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1))))
                        Dim gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = Mat2
                        gr.DrawImage(PicSt1_Jfs0_0_Val00.Image,
                        New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1) - 10), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1) - 19)), New Size(20, 38)),
                New Rectangle(New Point(0, 0), New Size(20, 38)), GraphicsUnit.Pixel)
                        gr.Dispose()
                        Mat2.Dispose()
                    End If
                Next
            Next
        End If

        ' With m_Back_No 2, one loop covers rows 0 to 44, and the tests inside choose the sprite
        ' per row.
        If m_Back_No = 2 Then
            For N0 As Integer = 0 To 44
                For N1 As Integer = 0 To 107
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(N0, N1) = 1 Then
                        Dim Mat2 As New Drawing2D.Matrix
                        Mat2.RotateAt(CInt(-90 + (ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(N0, N1) * 180 / PI)), New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1)), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1))))
                        Dim gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = Mat2
                        ' The two row tests do not overlap, so each active row from 0 to 44 draws
                        ' exactly one sprite: 16x44 for rows 0 to 36 and 14x42 for rows 37 to 44.
                        If N0 >= 0 And N0 <= 36 Then
                            gr.DrawImage(PicSt2_Hou0_0_Val00.Image,
                            New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1) - 8), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1) - 22)), New Size(16, 44)),
                            New Rectangle(New Point(0, 0), New Size(16, 44)), GraphicsUnit.Pixel)
                        End If
                        If N0 >= 37 And N0 <= 44 Then
                            gr.DrawImage(PicSt2_Hou1_0_Val00.Image,
                            New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1) - 7), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1) - 21)), New Size(14, 42)),
                            New Rectangle(New Point(0, 0), New Size(14, 42)), GraphicsUnit.Pixel)
                        End If
                        gr.Dispose()
                        Mat2.Dispose()
                    End If
                Next
            Next

            ' Rows 45 to 48 fall between the two loops and are not drawn. Rows 49 and 50 draw
            ' 14x40 at offsets 7 and 20, and rows 51 and 52 draw 20x48 at offsets 10 and 24.
            For N0 As Integer = 49 To 52
                For N1 As Integer = 0 To 107
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(N0, N1) = 1 Then
                        Dim Mat2 As New Drawing2D.Matrix
                        Mat2.RotateAt(CInt(-90 + (ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(N0, N1) * 180 / PI)), New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1)), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1))))
                        Dim gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = Mat2
                        If N0 = 49 Or N0 = 50 Then
                            gr.DrawImage(PicSt2_Hou2_0_Val00.Image,
                                  New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1) - 7), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1) - 20)), New Size(14, 40)),
                                  New Rectangle(New Point(0, 0), New Size(14, 40)), GraphicsUnit.Pixel)
                        End If

                        If N0 = 51 Or N0 = 52 Then
                            gr.DrawImage(PicSt2_Hou3_2_Val00.Image,
                                  New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1) - 10), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1) - 24)), New Size(20, 48)),
                                  New Rectangle(New Point(0, 0), New Size(20, 48)), GraphicsUnit.Pixel)
                        End If
                        gr.Dispose()
                        Mat2.Dispose()
                    End If
                Next
            Next
        End If

        If m_Back_No = 3 Then
            ' Stage 3 uses the same sprite for all three of its row ranges: 0 to
            ' 29, 36 to 43, and row 56 alone.
            For N0 As Integer = 0 To 29
                For N1 As Integer = 0 To 107
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(N0, N1) = 1 Then
                        Dim Mat2 As New Drawing2D.Matrix
                        Mat2.RotateAt(CInt(-90 + (ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(N0, N1) * 180 / PI)), New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1)), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1))))
                        Dim gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = Mat2
                        gr.DrawImage(PicSt3_Hou0_0_Val00.Image,
                        New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1) - 10), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1) - 19)), New Size(20, 38)),
                New Rectangle(New Point(0, 0), New Size(20, 38)), GraphicsUnit.Pixel)
                        gr.Dispose()
                        Mat2.Dispose()
                    End If
                Next
            Next

            For N0 As Integer = 36 To 43
                For N1 As Integer = 0 To 107
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(N0, N1) = 1 Then
                        Dim Mat2 As New Drawing2D.Matrix
                        Mat2.RotateAt(CInt(-90 + (ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(N0, N1) * 180 / PI)), New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1)), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1))))
                        Dim gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = Mat2
                        gr.DrawImage(PicSt3_Hou0_0_Val00.Image,
                        New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1) - 10), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1) - 19)), New Size(20, 38)),
                New Rectangle(New Point(0, 0), New Size(20, 38)), GraphicsUnit.Pixel)
                        gr.Dispose()
                        Mat2.Dispose()
                    End If
                Next
            Next

            ' The range 56 To 56 runs the body once, with N0 = 56.
            For N0 As Integer = 56 To 56
                For N1 As Integer = 0 To 107
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(N0, N1) = 1 Then
                        Dim Mat2 As New Drawing2D.Matrix
                        Mat2.RotateAt(CInt(-90 + (ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(N0, N1) * 180 / PI)), New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1)), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1))))
                        Dim gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = Mat2
                        gr.DrawImage(PicSt3_Hou0_0_Val00.Image,
                        New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1) - 10), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1) - 19)), New Size(20, 38)),
                New Rectangle(New Point(0, 0), New Size(20, 38)), GraphicsUnit.Pixel)
                        gr.Dispose()
                        Mat2.Dispose()
                    End If
                Next
            Next
        End If


        ' With m_Back_No 4, rows 0 to 24 are split between two sprites inside one loop. Rows 25 to
        ' 27 and rows above 55 are not drawn.
        If m_Back_No = 4 Then
            For N0 As Integer = 0 To 24
                For N1 As Integer = 0 To 107
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(N0, N1) = 1 Then
                        Dim Mat2 As New Drawing2D.Matrix
                        Mat2.RotateAt(CInt(-90 + (ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(N0, N1) * 180 / PI)), New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1)), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1))))
                        Dim gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = Mat2
                        If N0 >= 0 And N0 <= 19 Then
                            gr.DrawImage(PicSt4_HouTuno0_0_Val00.Image,
                            New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1) - 10), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1) - 19)), New Size(20, 38)),
                    New Rectangle(New Point(0, 0), New Size(20, 38)), GraphicsUnit.Pixel)
                        End If
                        ' Rows 20 to 24 use PicSt4_Sfs0_0_Val01, which is 14 wide, so x shifts by
                        ' 7. A height of 40 gives a y shift of 20.
                        If N0 >= 20 And N0 <= 24 Then
                            gr.DrawImage(PicSt4_Sfs0_0_Val01.Image,
                            New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1) - 7), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1) - 20)), New Size(14, 40)),
                    New Rectangle(New Point(0, 0), New Size(14, 40)), GraphicsUnit.Pixel)
                        End If
                        gr.Dispose()
                        Mat2.Dispose()
                    End If
                Next
            Next


            ' Rows 28 to 55 draw their own bullet at 14x42 with a y offset of 21. The source
            ' rectangle is 42 pixels high here, not 40.
            For N0 As Integer = 28 To 55
                For N1 As Integer = 0 To 107
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(N0, N1) = 1 Then
                        Dim Mat2 As New Drawing2D.Matrix
                        Mat2.RotateAt(CInt(-90 + (ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(N0, N1) * 180 / PI)), New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1)), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1))))
                        Dim gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = Mat2
                        gr.DrawImage(PicSt4_HouTuno1_0_Val00.Image,
                        New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1) - 7), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1) - 21)), New Size(14, 42)),
                    New Rectangle(New Point(0, 0), New Size(14, 42)), GraphicsUnit.Pixel)
                        gr.Dispose()
                        Mat2.Dispose()
                    End If
                Next
            Next
        End If

        ' With m_Back_No 5, rows 0 to 9 and 18 to 32 reuse the PicSt4_HouTuno0_0 sprite at 20x38,
        ' and row 34 uses PicSt5_Sfs3_0_Val01. Rows 10 to 17, row 33 and rows above 34 are not
        ' drawn.
        If m_Back_No = 5 Then
            For N0 As Integer = 0 To 9
                For N1 As Integer = 0 To 107
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(N0, N1) = 1 Then
                        Dim Mat2 As New Drawing2D.Matrix
                        Mat2.RotateAt(CInt(-90 + (ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(N0, N1) * 180 / PI)), New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1)), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1))))
                        Dim gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = Mat2
                        ' The range test matches the loop bounds, so every active row of this loop
                        ' reaches DrawImage.
                        If N0 >= 0 And N0 <= 9 Then
                            gr.DrawImage(PicSt4_HouTuno0_0_Val00.Image,
                            New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1) - 10), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1) - 19)), New Size(20, 38)),
                    New Rectangle(New Point(0, 0), New Size(20, 38)), GraphicsUnit.Pixel)
                        End If
                        gr.Dispose()
                        Mat2.Dispose()
                    End If
                Next
            Next

            For N0 As Integer = 18 To 32
                For N1 As Integer = 0 To 107
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(N0, N1) = 1 Then
                        Dim Mat2 As New Drawing2D.Matrix
                        Mat2.RotateAt(CInt(-90 + (ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(N0, N1) * 180 / PI)), New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1)), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1))))
                        Dim gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = Mat2
                        ' The range test again equals the loop's 18 to 32, so no active row here
                        ' is filtered out.
                        If N0 >= 18 And N0 <= 32 Then
                            gr.DrawImage(PicSt4_HouTuno0_0_Val00.Image,
                            New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1) - 10), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1) - 19)), New Size(20, 38)),
                    New Rectangle(New Point(0, 0), New Size(20, 38)), GraphicsUnit.Pixel)
                        End If
                        gr.Dispose()
                        Mat2.Dispose()
                    End If
                Next
            Next

            ' The loop runs once, for row 34. Its 16x38 sprite is centered with offsets 8 and 19.
            For N0 As Integer = 34 To 34
                For N1 As Integer = 0 To 107
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(N0, N1) = 1 Then
                        Dim Mat2 As New Drawing2D.Matrix
                        Mat2.RotateAt(CInt(-90 + (ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(N0, N1) * 180 / PI)), New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1)), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1))))
                        Dim gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = Mat2
                        If N0 = 34 Then
                            gr.DrawImage(PicSt5_Sfs3_0_Val01.Image,
                            New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(N0, N1) - 8), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(N0, N1) - 19)), New Size(16, 38)),
                    New Rectangle(New Point(0, 0), New Size(16, 38)), GraphicsUnit.Pixel)
                        End If
                        gr.Dispose()
                        Mat2.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Each of the 65 x 108 = 7020 slots of the _En_L_ arrays is reset, over rows 0 to 64 and
    ''' columns 0 to 107. B640 and B720 are read on each pass, so their values at call time set the
    ''' shared start point.
    ''' </summary>
    Private Sub InitTeki1_1_V18_108_En_L_Val0_0_0()
        For N0 As Integer = 0 To 64
            For N1 As Integer = 0 To 107
                ' Every enemy starts at the same point, 2550 past B640. For example, if B640 is
                ' 270, x is 2820.
                ch_Teki1_1_V18_108_En_L_Val0_0_0_x(N0, N1) = B640 + 2550 '初期化x初期位置
                ' This is floating division stored as Double. For example, if B720 is 720, y is
                ' (720 - 10) / 2 = 355.
                ch_Teki1_1_V18_108_En_L_Val0_0_0_y(N0, N1) = (B720 - 10) / 2 '初期化y初期位置
                ' The velocities, angle, direction, animation count, state flag and both firing
                ' counters are all set to zero, so no slot keeps values from an earlier run.
                ch_Teki1_1_V18_108_En_L_Val0_0_0_dx(N0, N1) = 0 '初期化dx速度x軸
                ch_Teki1_1_V18_108_En_L_Val0_0_0_dy(N0, N1) = 0 '初期化dy速度y軸
                ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(N0, N1) = 0 '初期化角度
                ch_Teki1_1_V18_108_En_L_Val0_0_0_drt(N0, N1) = 0 '初期化方向
                ch_Teki1_1_V18_108_En_L_Val0_0_0_acnt(N0, N1) = 0 '初期化アニメカウント
                ch_Teki1_1_V18_108_En_L_Val0_0_0_stf(N0, N1) = 0 '初期化状態フラグ
                ch_Teki1_1_V18_108_En_L_Val0_0_0_bonbon(N0, N1) = 0 '初期化弾発射カウント
                ch_Teki1_1_V18_108_En_L_Val0_0_0_bonbon_cnt(N0, N1) = 0 '初期化弾発射カウント
                ' A zero here means that a test for an exact 1, like the one the draw routine
                ' applies to its own active array, skips the slot.
                ch_Teki1_1_V18_108_En_L_Val0_0_0_active(N0, N1) = 0 '初期化有効フラグ
            Next
            ' cnt is one-dimensional, with one entry per row. It is cleared once per N0 after all
            ' 108 columns of that row are reset.
            ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(N0) = 0 '初期化カウント
        Next
    End Sub

End Class
