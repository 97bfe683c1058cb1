' Draws every active member of one pool of rows and slots onto a work bitmap, and resets a second,
' larger pool to a common start state. The draw routine reads only the x, y, dr and active arrays
' of the first pool and changes none of them; m_Back_No picks which rows are scanned and which
' sprite and size each row uses. Each sprite is rotated about its own (x, y) by its stored angle
' and drawn centred there. The init routine writes every per-slot array of the second pool over
' rows 0 to 64 and slots 0 to 107, and then that row's count.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "ch_Teki1_1_V36_Val0_0_1"

    ''' <summary>
    ''' Each value of m_Back_No from 1 to 5 has its own If block, so exactly one block runs and any
    ''' other value draws nothing. Only the listed row ranges are scanned, each over slots 0 to 35,
    ''' so an active member in any other row or slot is never drawn. Every draw repeats the same
    ''' pattern: build a rotation, make a Graphics on the bitmap, draw, and dispose both.
    ''' </summary>
    Private Sub DrawTeki1_1_V36_Val0_0_1(ByVal CanvasWork As Bitmap)
        Dim i, j As Integer

        ' Rows 12-15 and 22-27 use the 14x42 sprite, and rows 39-54 use a narrower 10x34 one. Rows
        ' 16-21 and 28-38 are not drawn.
        If m_Back_No = 1 Then
            'Tekiの描画
            For j = 12 To 15
                For i = 0 To 35
                    ' Only a value of exactly 1 counts as active. Zero or any other value skips
                    ' the slot.
                    If ch_Teki1_1_V36_Val0_0_1_active(j, i) = 1 Then
                        Dim matrix As New Drawing2D.Matrix()
                        ' dr is in radians and is turned into degrees before 90 is taken off. For
                        ' example, dr = π/2 gives -90 + 90 = 0 and an upright sprite, while dr = 0
                        ' gives -90. CInt rounds to whole degrees, with .5 going to the even
                        ' number, so the drawn angle moves in 1-degree steps. The pivot is the
                        ' same (x, y) that the destination rectangle is centred on, so the sprite
                        ' spins in place.
                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(j, i) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i), ch_Teki1_1_V36_Val0_0_1_y(j, i)))
                        ' A fresh Graphics for each member means no member's rotation carries over
                        ' to the next. Disposing the Graphics and the matrix right after the draw
                        ' frees their GDI+ resources on every pass.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        ' The destination is shifted left and up by half its size (7 and 21 for
                        ' 14x42), which puts the sprite's centre on (x, y). The source rectangle
                        ' has the same size and starts at (0,0), so the image is drawn at 1:1
                        ' scale and only its top-left 14x42 pixels are used.
                        g.DrawImage(PicSt1_Sfs0_2_Val02.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 7, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 21), New Size(14, 42)), New Rectangle(New Point(0, 0), New Size(14, 42)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next
            Next j
            For j = 22 To 27
                For i = 0 To 35
                    If ch_Teki1_1_V36_Val0_0_1_active(j, i) = 1 Then
                        Dim matrix As New Drawing2D.Matrix()
                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(j, i) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i), ch_Teki1_1_V36_Val0_0_1_y(j, i)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        ' Inside this loop j is always between 22 and 27, so the test always
                        ' passes and every active member is drawn.
                        If j >= 22 And j <= 27 Then
                            g.DrawImage(PicSt1_Sfs0_2_Val02.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 7, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 21), New Size(14, 42)), New Rectangle(New Point(0, 0), New Size(14, 42)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next
            Next j
            For j = 39 To 54
                For i = 0 To 35
                    If ch_Teki1_1_V36_Val0_0_1_active(j, i) = 1 Then
                        Dim matrix As New Drawing2D.Matrix()
                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(j, i) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i), ch_Teki1_1_V36_Val0_0_1_y(j, i)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        ' The 10x34 sprite is centred with offsets of 5 and 17, half its width and
                        ' height.
                        g.DrawImage(PicSt1_Jfs0_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 5, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 17), New Size(10, 34)), New Rectangle(New Point(0, 0), New Size(10, 34)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next
            Next j
        End If

        ' A single loop covers rows 33-55 and the sprite is picked by sub-range. The five ranges
        ' touch but do not overlap and together cover every row, so each active member gets
        ' exactly one DrawImage call. Rows 45-48 and 49-52 use the same image at the same size.
        If m_Back_No = 2 Then
            For j = 33 To 55
                For i = 0 To 35
                    If ch_Teki1_1_V36_Val0_0_1_active(j, i) = 1 Then
                        Dim matrix As New Drawing2D.Matrix()
                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(j, i) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i), ch_Teki1_1_V36_Val0_0_1_y(j, i)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        If j >= 33 And j <= 36 Then
                            ' A 16x38 sprite, centred with offsets of 8 and 19.
                            g.DrawImage(PicSt2_Hou0_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 8, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 19), New Size(16, 38)), New Rectangle(New Point(0, 0), New Size(16, 38)), GraphicsUnit.Pixel)
                        End If
                        If j >= 37 And j <= 44 Then
                            g.DrawImage(PicSt2_Hou1_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 7, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 22), New Size(14, 44)), New Rectangle(New Point(0, 0), New Size(14, 44)), GraphicsUnit.Pixel)
                        End If
                        If j >= 45 And j <= 48 Then
                            g.DrawImage(PicSt2_Sfs0_6_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 8, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 17), New Size(16, 34)), New Rectangle(New Point(0, 0), New Size(16, 34)), GraphicsUnit.Pixel)
                        End If
                        If j >= 49 And j <= 52 Then
                            g.DrawImage(PicSt2_Sfs0_6_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 8, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 17), New Size(16, 34)), New Rectangle(New Point(0, 0), New Size(16, 34)), GraphicsUnit.Pixel)
                        End If
                        If j >= 53 And j <= 55 Then
                            g.DrawImage(PicSt2_Sfs1_3_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 7, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 21), New Size(14, 42)), New Rectangle(New Point(0, 0), New Size(14, 42)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next
            Next j
        End If

        ' Rows 30-43 are split into three sprite ranges. Row 56 is drawn on its own with the same
        ' sprite as rows 41-43, and rows 44-55 are skipped.
        If m_Back_No = 3 Then
            For j = 30 To 43
                For i = 0 To 35
                    If ch_Teki1_1_V36_Val0_0_1_active(j, i) = 1 Then
                        Dim matrix As New Drawing2D.Matrix()
                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(j, i) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i), ch_Teki1_1_V36_Val0_0_1_y(j, i)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        If j >= 30 And j <= 36 Then
                            g.DrawImage(PicSt3_Sfs0_4_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 11, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 23), New Size(22, 46)), New Rectangle(New Point(0, 0), New Size(22, 46)), GraphicsUnit.Pixel)
                        End If
                        If j >= 37 And j <= 40 Then
                            ' At 34x46 this is the widest sprite in the routine, so the x offset
                            ' is 17 and the y offset is 23.
                            g.DrawImage(PicSt3_Sfs1_6_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 17, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 23), New Size(34, 46)), New Rectangle(New Point(0, 0), New Size(34, 46)), GraphicsUnit.Pixel)
                        End If
                        If j >= 41 And j <= 43 Then
                            g.DrawImage(PicSt3_Sfs2_13_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 10, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 22), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next
            Next j
            ' This loop runs once, for row 56 only. It repeats the 20x44 draw used for rows 41-43,
            ' with the same offsets of 10 and 22.
            For j = 56 To 56
                For i = 0 To 35
                    If ch_Teki1_1_V36_Val0_0_1_active(j, i) = 1 Then
                        Dim matrix As New Drawing2D.Matrix()
                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(j, i) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i), ch_Teki1_1_V36_Val0_0_1_y(j, i)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        g.DrawImage(PicSt3_Sfs2_13_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 10, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 22), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next
            Next j
        End If

        ' Rows 0-19 all share one sprite, rows 20-24 share another, and rows 25, 26 and 27 each
        ' have their own image and size.
        If m_Back_No = 4 Then
            For j = 0 To 27
                For i = 0 To 35
                    If ch_Teki1_1_V36_Val0_0_1_active(j, i) = 1 Then
                        Dim matrix As New Drawing2D.Matrix()
                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(j, i) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i), ch_Teki1_1_V36_Val0_0_1_y(j, i)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        If j >= 0 And j <= 19 Then
                            g.DrawImage(PicSt4_HouTuno0_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 9, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 19), New Size(18, 38)), New Rectangle(New Point(0, 0), New Size(18, 38)), GraphicsUnit.Pixel)
                        End If
                        If j >= 20 And j <= 24 Then
                            g.DrawImage(PicSt4_Sfs0_3_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 7, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 20), New Size(14, 40)), New Rectangle(New Point(0, 0), New Size(14, 40)), GraphicsUnit.Pixel)
                        End If
                        ' Single-row tests work the same way as range tests here: at most one of
                        ' the five conditions is true for any j.
                        If j = 25 Then
                            g.DrawImage(PicSt4_Sfs1_3_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 8, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 18), New Size(16, 36)), New Rectangle(New Point(0, 0), New Size(16, 36)), GraphicsUnit.Pixel)
                        End If
                        If j = 26 Then
                            g.DrawImage(PicSt4_Sfs2_4_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 10, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 21), New Size(20, 42)), New Rectangle(New Point(0, 0), New Size(20, 42)), GraphicsUnit.Pixel)
                        End If
                        If j = 27 Then
                            g.DrawImage(PicSt4_Sfs3_7_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 7, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 19), New Size(14, 38)), New Rectangle(New Point(0, 0), New Size(14, 38)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next
            Next j
        End If

        ' Rows 0-9 reuse the stage-4 image with the same 18x38 size and 9/19 offsets. Rows 10-13
        ' and 14-17 each get a stage-5 sprite, rows 33 and 34 are drawn in the next loop, and rows
        ' 18-32 are skipped.
        If m_Back_No = 5 Then
            For j = 0 To 17
                For i = 0 To 35
                    If ch_Teki1_1_V36_Val0_0_1_active(j, i) = 1 Then
                        Dim matrix As New Drawing2D.Matrix()
                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(j, i) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i), ch_Teki1_1_V36_Val0_0_1_y(j, i)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        If j >= 0 And j <= 9 Then
                            g.DrawImage(PicSt4_HouTuno0_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 9, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 19), New Size(18, 38)), New Rectangle(New Point(0, 0), New Size(18, 38)), GraphicsUnit.Pixel)
                        End If
                        If j >= 10 And j <= 13 Then
                            g.DrawImage(PicSt5_Sfs0_7_Val02.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 7, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 21), New Size(14, 42)), New Rectangle(New Point(0, 0), New Size(14, 42)), GraphicsUnit.Pixel)
                        End If
                        If j >= 14 And j <= 17 Then
                            g.DrawImage(PicSt5_Sfs1_6_Val02.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 10, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 21), New Size(20, 42)), New Rectangle(New Point(0, 0), New Size(20, 42)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next
            Next j
            ' Rows 33 and 34 each pick their own sprite. Because the row tests are equalities,
            ' nothing else in this loop can draw.
            For j = 33 To 34
                For i = 0 To 35
                    If ch_Teki1_1_V36_Val0_0_1_active(j, i) = 1 Then
                        Dim matrix As New Drawing2D.Matrix()
                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(j, i) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i), ch_Teki1_1_V36_Val0_0_1_y(j, i)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        If j = 33 Then
                            g.DrawImage(PicSt5_Sfs2_6_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 7, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 22), New Size(14, 44)), New Rectangle(New Point(0, 0), New Size(14, 44)), GraphicsUnit.Pixel)
                        End If
                        If j = 34 Then
                            ' A 16x42 sprite, centred with offsets of 8 and 21.
                            g.DrawImage(PicSt5_Sfs3_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(j, i) - 8, ch_Teki1_1_V36_Val0_0_1_y(j, i) - 21), New Size(16, 42)), New Rectangle(New Point(0, 0), New Size(16, 42)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next
            Next j

        End If

    End Sub

#End Region

#Region "ch_Teki1_1_V18_108_En_C_Val0_0_0"

    ''' <summary>
    ''' Resets all 65 rows by 108 slots of the second pool, so every array written here needs upper
    ''' bounds of at least 64 and 107, or the loop throws an IndexOutOfRangeException. Afterwards
    ''' every slot shares one start point and has no velocity, no angle and a zero active flag.
    ''' </summary>
    Private Sub InitTeki1_1_V18_108_En_C_Val0_0_0()
        Dim i, j As Integer
        For j = 0 To 64
            For i = 0 To 107
                ' Every member starts at the same x, 2550 past B640, whatever its row or index.
                ch_Teki1_1_V18_108_En_C_Val0_0_0_x(j, i) = B640 + 2550
                ' VB "/" is floating division, so the result keeps its fraction. For example, B720
                ' = 720 gives y = 355, and were it 721 it would give 355.5.
                ch_Teki1_1_V18_108_En_C_Val0_0_0_y(j, i) = (B720 - 10) / 2
                ' Zero dx and dy mean a slot will not move until something assigns it a velocity.
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(j, i) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(j, i) = 0
                ' Both the angle dr and drt are reset, so a reused slot does not keep the rotation
                ' of its earlier use.
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(j, i) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_drt(j, i) = 0
                ' The acnt, stf, bonbon and bonbon_cnt values are all cleared here, so no counter
                ' or flag survives from an earlier run.
                ch_Teki1_1_V18_108_En_C_Val0_0_0_acnt(j, i) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_stf(j, i) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon(j, i) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon_cnt(j, i) = 0
                ' Active is set to 0, not 1, so after the reset a test for active = 1 finds no
                ' slot in any row.
                ch_Teki1_1_V18_108_En_C_Val0_0_0_active(j, i) = 0
            Next
            ' cnt has one entry per row, not per slot, and is cleared only after all 108 slots of
            ' that row have been reset.
            ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(j) = 0
        Next j
    End Sub
#End Region

End Class
