Option Strict On
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    '背景番号１の場合、雑魚キャラ（１：１（V36）：０（value） - (0)(0)）画像の描画
    Private Sub DrawTeki1_1_V36_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)

        ' Draws every active enemy of the current stage onto the bitmap passed in, which hides the
        ' CanvasWork field of the same name. The first array index is the slot number and picks
        ' the sprite and its size. The second index runs 0 to 35 for every slot. The arrays must
        ' reach index 56 in the first dimension and 35 in the second, or the read throws
        ' IndexOutOfRangeException. Stage numbers other than 1 to 5 draw nothing.
        If Me.m_Back_No = 1 Then

            ' Slots are drawn in ascending order, and each later sprite paints over earlier ones
            ' where they overlap. In stage 1, slots 39 to 54 therefore cover slots 12 to 15 and 22
            ' to 27.
            For int_i As Integer = 12 To 15

                For int_j As Integer = 0 To 35

                    ' Only the value 1 draws; 0 or any other value skips the entry.
                    If Me.ch_Teki1_1_V36_Val0_0_0_active(int_i, int_j) = 1 Then

                        ' Graphics.FromImage throws for a bitmap with an indexed pixel format, so
                        ' CanvasWork has to use a non-indexed format before any enemy can be drawn
                        ' on it.
                        Dim buf_graphics As System.Drawing.Graphics
                        ' A new Matrix starts as the identity, so after RotateAt it holds only the
                        ' turn about the enemy centre, with no scale or shift left from an earlier
                        ' enemy.
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        ' The angle in degrees is dr × 180 / π − 90. So dr = 0 (up) gives −90°, dr
                        ' = π/2 gives 0° (the sprite is drawn as stored), and dr = π gives 90°.
                        ' CInt rounds to the nearest whole degree, so headings turn in 1° steps.
                        ' Positive angles turn clockwise on screen because the y axis points down.
                        ' The pivot is the enemy centre rounded to whole pixels. A coordinate
                        ' outside the Integer range throws OverflowException here.
                        m.RotateAt(CInt(-90 + Me.ch_Teki1_1_V36_Val0_0_0_dr(int_i, int_j) * 180 / Math.PI), New System.Drawing.Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j)), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j))))
                        ' Each drawn enemy gets its own Graphics and Matrix, so one enemy's
                        ' rotation never carries over to the next.
                        buf_graphics = Graphics.FromImage(CanvasWork)
                        ' The transform is set before DrawImage, so the destination rectangle
                        ' below is given in plain canvas coordinates. GDI+ then turns the whole
                        ' rectangle about the pivot as it draws. Without this line the sprite
                        ' would be drawn upright at its corner.
                        buf_graphics.Transform = m

                        If int_i >= 12 And int_i <= 15 Then  '状態

                            ' The destination rectangle starts half the sprite's width and height
                            ' left of and above the centre (14 × 42 gives −7, −21). This centres
                            ' the sprite on the rotation pivot, so it spins in place. If a size
                            ' changes and the offset does not stay at half of it, the sprite
                            ' swings around the centre instead of turning on it.
                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 7), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 21)), New Size(14, 42))
                            ' Source and destination have the same size, so the sprite is copied
                            ' 1:1 from the image's top-left corner with no scaling. An image
                            ' larger than this rectangle shows only that corner.
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(14, 42))
                            ' With GraphicsUnit.Pixel both rectangles count in image pixels, so
                            ' pic_rect_bef picks exactly the first 14 × 42 pixels of the picture
                            ' held by PicSt1_Sfs0_2_Val02.
                            buf_graphics.DrawImage(Me.PicSt1_Sfs0_2_Val02.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If
                        ' Each active entry creates and releases its own Graphics. The work per
                        ' call therefore grows with the number of active entries, up to 36 for
                        ' each slot in range.
                        buf_graphics.Dispose()
                        ' The matrix is released only after the Graphics that used it as its
                        ' transform has been disposed.
                        m.Dispose()

                    End If

                Next

            Next

            ' Slots 22 to 27 draw the same image at the same 14 × 42 size and offset as slots 12
            ' to 15. A change to that sprite's size therefore belongs in both loops, or the two
            ' groups stop matching.
            For int_i As Integer = 22 To 27

                ' For each slot the entries run in order, so within one slot a higher entry is
                ' painted later and covers a lower one where they overlap.
                For int_j As Integer = 0 To 35

                    If Me.ch_Teki1_1_V36_Val0_0_0_active(int_i, int_j) = 1 Then

                        ' The variables are declared inside the If, so an entry whose value is not
                        ' 1 creates no Graphics or Matrix at all.
                        Dim buf_graphics As System.Drawing.Graphics
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        ' Example: dr = π/4 gives 45 − 90 = −45, a 45° counterclockwise turn on
                        ' screen. dr = 0.01 gives about −89.43, which CInt rounds to −89.
                        m.RotateAt(CInt(-90 + Me.ch_Teki1_1_V36_Val0_0_0_dr(int_i, int_j) * 180 / Math.PI), New System.Drawing.Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j)), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j))))
                        buf_graphics = Graphics.FromImage(CanvasWork)
                        buf_graphics.Transform = m

                        If int_i >= 22 And int_i <= 27 Then  '状態

                            ' Corner and pivot are rounded separately. For x = 100.4 and y = 200.6
                            ' the pivot is (100, 201) and the corner is (93, 180), exactly 7 and
                            ' 21 from it. At an exact half they can differ by one pixel: x = 0.5
                            ' gives a pivot of 0 but CInt(−6.5) = −6, because CInt rounds halves
                            ' to the even integer.
                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 7), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 21)), New Size(14, 42))
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(14, 42))
                            buf_graphics.DrawImage(Me.PicSt1_Sfs0_2_Val02.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If
                        buf_graphics.Dispose()
                        m.Dispose()

                    End If

                Next

            Next

            ' Stage 1's third group covers 16 slots with one sprite and needs no range test, since
            ' every slot from 39 to 54 draws the same image.
            For int_i As Integer = 39 To 54

                For int_j As Integer = 0 To 35

                    If Me.ch_Teki1_1_V36_Val0_0_0_active(int_i, int_j) = 1 Then

                        Dim buf_graphics As System.Drawing.Graphics
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        ' The rotation is the same as in the other loops, so the smaller sprite
                        ' also points along dr. With dr = π/2 it is drawn as stored.
                        m.RotateAt(CInt(-90 + Me.ch_Teki1_1_V36_Val0_0_0_dr(int_i, int_j) * 180 / Math.PI), New System.Drawing.Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j)), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j))))
                        buf_graphics = Graphics.FromImage(CanvasWork)
                        buf_graphics.Transform = m

                        ' Slots 39 to 54 use a smaller 10 × 34 sprite, offset by −5, −17 to stay
                        ' centred on the pivot.
                        Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 5), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 17)), New Size(10, 34))
                        ' The source must match the 10 × 34 destination, so PicSt1_Jfs0_0_Val01 is
                        ' copied without scaling. With a larger source the picture would be
                        ' squeezed into the same screen area.
                        Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(10, 34))
                        buf_graphics.DrawImage(Me.PicSt1_Jfs0_0_Val01.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)
                        buf_graphics.Dispose()
                        m.Dispose()

                    End If

                Next

            Next

        End If

        '背景番号２の場合、雑魚キャラ（１：１（V36）：０（value） - (0)(0)）画像の描画
        If Me.m_Back_No = 2 Then

            ' Stage 2 covers slots 33 to 55. Each sub-range below picks its own sprite and
            ' centring offset, and together they cover every slot in the loop.
            For int_i As Integer = 33 To 55

                ' Slots 33 to 55 all go through this one loop. The Graphics and Matrix are made
                ' before the range tests. The five ranges below, 33–36, 37–44, 45–48, 49–52 and
                ' 53–55, are disjoint and cover the loop, so each active entry draws through
                ' exactly one branch.
                For int_j As Integer = 0 To 35

                    If Me.ch_Teki1_1_V36_Val0_0_0_active(int_i, int_j) = 1 Then

                        Dim buf_graphics As System.Drawing.Graphics
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        ' The pivot and angle are computed once per entry and shared by whichever
                        ' branch then draws.
                        m.RotateAt(CInt(-90 + Me.ch_Teki1_1_V36_Val0_0_0_dr(int_i, int_j) * 180 / Math.PI), New System.Drawing.Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j)), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j))))
                        buf_graphics = Graphics.FromImage(CanvasWork)
                        buf_graphics.Transform = m

                        ' Slots 33 to 36 use a 16 × 38 sprite. The offsets −8 and −19 are half of
                        ' that, which keeps the pivot at its centre.
                        If int_i >= 33 And int_i <= 36 Then  '触手

                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 8), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 19)), New Size(16, 38))
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(16, 38))
                            buf_graphics.DrawImage(Me.PicSt2_Hou0_0_Val01.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If

                        ' Slots 37 to 44 use a taller 14 × 44 sprite, centred by −7 and −22.
                        If int_i >= 37 And int_i <= 44 Then  '触手チップ

                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 7), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 22)), New Size(14, 44))
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(14, 44))
                            buf_graphics.DrawImage(Me.PicSt2_Hou1_0_Val01.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If

                        ' Slots 45 to 48 and 49 to 52 draw the same image with the same size and
                        ' offset. On the canvas the two ranges look alike, and only the slot
                        ' number sets them apart.
                        If int_i >= 45 And int_i <= 48 Then  '触手吸収突進膨張

                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 8), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 17)), New Size(16, 34))
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(16, 34))
                            buf_graphics.DrawImage(Me.PicSt2_Sfs0_6_Val01.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If

                        ' This branch repeats the numbers of the one above. Editing only one of
                        ' them makes the two ranges look different.
                        If int_i >= 49 And int_i <= 52 Then  '触手吸収突進縮小

                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 8), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 17)), New Size(16, 34))
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(16, 34))
                            buf_graphics.DrawImage(Me.PicSt2_Sfs0_6_Val01.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If

                        ' Slots 53 to 55 use the 14 × 42 size and −7, −21 offset that stage 1
                        ' uses, but read from PicSt2_Sfs1_3_Val00.
                        If int_i >= 53 And int_i <= 55 Then  '触手吸収目閉じ

                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 7), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 21)), New Size(14, 42))
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(14, 42))
                            buf_graphics.DrawImage(Me.PicSt2_Sfs1_3_Val00.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If
                        ' Both objects are released here whichever branch drew, so no branch needs
                        ' its own cleanup.
                        buf_graphics.Dispose()
                        m.Dispose()

                    End If

                Next

            Next

        End If

        '背景番号３の場合、雑魚キャラ（１：１（V36）：０（value） - (0)(0)）画像の描画
        If Me.m_Back_No = 3 Then

            ' Stage 3 splits slots 30 to 43 into three disjoint ranges, each with its own image,
            ' and every slot in this loop falls into one of them.
            For int_i As Integer = 30 To 43

                For int_j As Integer = 0 To 35

                    If Me.ch_Teki1_1_V36_Val0_0_0_active(int_i, int_j) = 1 Then

                        Dim buf_graphics As System.Drawing.Graphics
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(-90 + Me.ch_Teki1_1_V36_Val0_0_0_dr(int_i, int_j) * 180 / Math.PI), New System.Drawing.Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j)), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j))))
                        buf_graphics = Graphics.FromImage(CanvasWork)
                        buf_graphics.Transform = m

                        ' Slots 30 to 36 use 22 × 46, so the corner sits 11 pixels left of and 23
                        ' above the centre.
                        If int_i >= 30 And int_i <= 36 Then  '状態

                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 11), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 23)), New Size(22, 46))
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(22, 46))
                            buf_graphics.DrawImage(Me.PicSt3_Sfs0_4_Val00.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If

                        If int_i >= 37 And int_i <= 40 Then  '状態

                            ' Slots 37 to 40 use the widest sprite, 34 × 46, offset by −17, −23 to
                            ' stay centred.
                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 17), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 23)), New Size(34, 46))
                            ' The source is 34 wide to match the destination. A narrower source
                            ' would stretch the picture across the 34-pixel destination.
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(34, 46))
                            buf_graphics.DrawImage(Me.PicSt3_Sfs1_6_Val01.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If

                        ' Slots 41 to 43 use 20 × 44, centred by −10 and −22.
                        If int_i >= 41 And int_i <= 43 Then  '状態

                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 10), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 22)), New Size(20, 44))
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(20, 44))
                            buf_graphics.DrawImage(Me.PicSt3_Sfs2_13_Val01.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If
                        ' The objects are released after all three range tests, including for
                        ' entries drawn by the first two branches.
                        buf_graphics.Dispose()
                        m.Dispose()

                    End If

                Next

            Next

            ' Slot 56 draws the same sprite with the same 20 × 44 rectangle as slots 41 to 43.
            For int_i As Integer = 56 To 56

                ' Even as a one-slot loop it still walks all 36 entries of slot 56.
                For int_j As Integer = 0 To 35

                    If Me.ch_Teki1_1_V36_Val0_0_0_active(int_i, int_j) = 1 Then

                        Dim buf_graphics As System.Drawing.Graphics
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        ' Slot 56 draws the same sprite and rectangle as slots 41 to 43. An entry
                        ' here and an entry in those slots with equal x, y and dr therefore
                        ' produce identical pixels.
                        m.RotateAt(CInt(-90 + Me.ch_Teki1_1_V36_Val0_0_0_dr(int_i, int_j) * 180 / Math.PI), New System.Drawing.Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j)), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j))))
                        buf_graphics = Graphics.FromImage(CanvasWork)
                        buf_graphics.Transform = m

                        Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 10), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 22)), New Size(20, 44))
                        Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(20, 44))
                        buf_graphics.DrawImage(Me.PicSt3_Sfs2_13_Val01.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)
                        ' The objects are released per entry, as in every other loop.
                        buf_graphics.Dispose()
                        m.Dispose()

                    End If

                Next

            Next

        End If

        '背景番号４の場合、雑魚キャラ（１：１（V36）：０（value） - (0)(0)）画像の描画
        If Me.m_Back_No = 4 Then

            ' In stage 4 slots 0 to 19 share one 18 × 38 sprite, 20 to 24 share another, and slots
            ' 25, 26 and 27 each have their own.
            For int_i As Integer = 0 To 27

                For int_j As Integer = 0 To 35

                    ' Only entries set to exactly 1 reach the rotation and drawing below. Entries
                    ' of a slot that was never set are skipped.
                    If Me.ch_Teki1_1_V36_Val0_0_0_active(int_i, int_j) = 1 Then

                        Dim buf_graphics As System.Drawing.Graphics
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        ' The rotation comes before the range tests, so every stage 4 sprite
                        ' shares the −90° shift. An enemy with dr = π/2 is drawn unrotated
                        ' whatever its slot.
                        m.RotateAt(CInt(-90 + Me.ch_Teki1_1_V36_Val0_0_0_dr(int_i, int_j) * 180 / Math.PI), New System.Drawing.Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j)), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j))))
                        buf_graphics = Graphics.FromImage(CanvasWork)
                        buf_graphics.Transform = m

                        ' Twenty slots, 0 to 19, share an 18 × 38 sprite, centred by −9 and −19.
                        If int_i >= 0 And int_i <= 19 Then  '触手

                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 9), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 19)), New Size(18, 38))
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(18, 38))
                            buf_graphics.DrawImage(Me.PicSt4_HouTuno0_0_Val01.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If

                        ' Slots 20 to 24 use 14 × 40, and the offset −7, −20 is half of that.
                        If int_i >= 20 And int_i <= 24 Then  '状態

                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 7), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 20)), New Size(14, 40))
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(14, 40))
                            buf_graphics.DrawImage(Me.PicSt4_Sfs0_3_Val00.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If

                        ' Slot 25 alone uses 16 × 36, centred by −8 and −18.
                        If int_i = 25 Then  '状態

                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 8), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 18)), New Size(16, 36))
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(16, 36))
                            buf_graphics.DrawImage(Me.PicSt4_Sfs1_3_Val00.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If

                        ' Slot 26 uses 20 × 42, centred by −10 and −21.
                        If int_i = 26 Then  '状態

                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 10), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 21)), New Size(20, 42))
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(20, 42))
                            buf_graphics.DrawImage(Me.PicSt4_Sfs2_4_Val00.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If

                        ' Slot 27 uses 14 × 38. The offset −19 is half its height, like −7 for its
                        ' width.
                        If int_i = 27 Then  '状態

                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 7), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 19)), New Size(14, 38))
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(14, 38))
                            buf_graphics.DrawImage(Me.PicSt4_Sfs3_7_Val00.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If
                        ' With the five tests above covering 0 to 27 without overlap, each active
                        ' entry in stage 4 draws exactly once before this cleanup.
                        buf_graphics.Dispose()
                        m.Dispose()

                    End If

                Next

            Next

        End If

        '背景番号５の場合、雑魚キャラ（１：１（V36）：０（value） - (0)(0)）画像の描画
        If Me.m_Back_No = 5 Then

            ' Stage 5's first loop covers slots 0 to 17 with three disjoint ranges, so each active
            ' entry here draws exactly once.
            For int_i As Integer = 0 To 17

                For int_j As Integer = 0 To 35

                    If Me.ch_Teki1_1_V36_Val0_0_0_active(int_i, int_j) = 1 Then

                        Dim buf_graphics As System.Drawing.Graphics
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        ' Stage 5 uses the same angle formula and pivot as every other stage. A
                        ' sprite stored pointing one way is turned the same way in every stage.
                        m.RotateAt(CInt(-90 + Me.ch_Teki1_1_V36_Val0_0_0_dr(int_i, int_j) * 180 / Math.PI), New System.Drawing.Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j)), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j))))
                        buf_graphics = Graphics.FromImage(CanvasWork)
                        buf_graphics.Transform = m

                        If int_i >= 0 And int_i <= 9 Then  '触手

                            ' The offset −9, −19 is half of 18 × 38, the same centring that stage
                            ' 4 uses for this image.
                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 9), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 19)), New Size(18, 38))
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(18, 38))
                            ' Slots 0 to 9 reuse the stage 4 image PicSt4_HouTuno0_0_Val01 with
                            ' the same 18 × 38 rectangle and offset.
                            buf_graphics.DrawImage(Me.PicSt4_HouTuno0_0_Val01.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If

                        ' Slots 10 to 13 use 14 × 42 centred by −7 and −21, drawn from
                        ' PicSt5_Sfs0_7_Val02.
                        If int_i >= 10 And int_i <= 13 Then  '状態

                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 7), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 21)), New Size(14, 42))
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(14, 42))
                            buf_graphics.DrawImage(Me.PicSt5_Sfs0_7_Val02.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If

                        ' Slots 14 to 17 use 20 × 42 centred by −10 and −21.
                        If int_i >= 14 And int_i <= 17 Then  '状態

                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 10), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 21)), New Size(20, 42))
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(20, 42))
                            buf_graphics.DrawImage(Me.PicSt5_Sfs1_6_Val02.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If
                        ' The objects are released after the three range tests, whichever of them
                        ' drew.
                        buf_graphics.Dispose()
                        m.Dispose()

                    End If

                Next

            Next

            ' In stage 5 slots 18 to 32 are never drawn; only slots 33 and 34 follow, each with a
            ' sprite of its own.
            For int_i As Integer = 33 To 34

                ' Each of the two slots is checked across all 36 entries, as in the loops above.
                For int_j As Integer = 0 To 35

                    If Me.ch_Teki1_1_V36_Val0_0_0_active(int_i, int_j) = 1 Then

                        Dim buf_graphics As System.Drawing.Graphics
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(-90 + Me.ch_Teki1_1_V36_Val0_0_0_dr(int_i, int_j) * 180 / Math.PI), New System.Drawing.Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j)), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j))))
                        buf_graphics = Graphics.FromImage(CanvasWork)
                        buf_graphics.Transform = m

                        ' Slot 33 uses 14 × 44, centred by −7 and −22.
                        If int_i = 33 Then  '状態

                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 7), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 22)), New Size(14, 44))
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(14, 44))
                            buf_graphics.DrawImage(Me.PicSt5_Sfs2_6_Val01.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If

                        ' Slot 34 uses 16 × 42, centred by −8 and −21.
                        If int_i = 34 Then  '状態

                            Dim pic_rect_aft As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(CInt(Me.ch_Teki1_1_V36_Val0_0_0_x(int_i, int_j) - 8), CInt(Me.ch_Teki1_1_V36_Val0_0_0_y(int_i, int_j) - 21)), New Size(16, 42))
                            Dim pic_rect_bef As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New Size(16, 42))
                            buf_graphics.DrawImage(Me.PicSt5_Sfs3_1_Val01.Image, pic_rect_aft, pic_rect_bef, System.Drawing.GraphicsUnit.Pixel)

                        End If
                        ' This is the last cleanup in the method. Every Graphics and Matrix
                        ' created in any stage is released within the same entry that created it.
                        buf_graphics.Dispose()
                        m.Dispose()

                    End If

                Next

            Next

        End If

    End Sub


#Region "フィールド"

    ''' <summary>
    ''' This control supplies the image for stage 5 slots 10 to 13. The draw method reads only its
    ''' Image property, so the control's own visibility or position on the form does not change what
    ''' is painted on CanvasWork.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs0_7_Val02 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' This control supplies the image for stage 5 slots 14 to 17. Only its top-left 20 × 42 pixels
    ''' are copied.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs1_6_Val02 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' This control supplies the image for stage 5 slot 33, read from its top-left 14 × 44 pixels.
    ''' WithEvents lets a Handles clause attach to it, but the drawing uses none of its events.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs2_6_Val01 As System.Windows.Forms.PictureBox

#End Region

End Class
