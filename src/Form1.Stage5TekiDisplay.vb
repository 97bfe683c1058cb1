' Draws the Stage 5 enemy slots 0 to 56 onto the caller's CanvasWork bitmap, but only while
' m_Back_No is 5. For each active slot whose BonBon value is zero, the slot index picks a fixed
' sprite layout. Per-slot arrays (Px, Py, Rt1_2 to Rt1_4, Rt1_10, BkfCnt1_1) then place, spread
' and rotate that layout's parts. Slots with a positive BonBon value are passed to
' Ptn_ch_Teki1_1_BonBon_Cnt instead. Teki1_1_Kaihei2_8 and Teki1_1_Kaihei9_10 run before a layout
' reads its coordinates, and slot 56 hands its drawing to DisplayTeki_0_56_St5_Fbs_No5. Later
' DrawImage calls paint over earlier ones, so the order of the calls sets the layering.
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------
    '　敵表示処理
    '------------------------------------------------------------------------
    Private Sub DisplayTeki_0_56_St5(CanvasWork As Bitmap)
        ' The whole pass is skipped unless m_Back_No is 5: no slot is drawn and
        ' Ptn_ch_Teki1_1_BonBon_Cnt is not called. Slots are visited in index order, so a
        ' higher-indexed slot paints over any lower-indexed slot it overlaps.
        If m_Back_No = 5 Then
            ' The upper bound 56 is inclusive, so each ch_Teki1_1 array read here must hold at
            ' least 57 elements or the loop throws IndexOutOfRangeException.
            For i As Integer = 0 To 56
                ' Only an Active value of exactly 1 counts; any other value skips the slot
                ' entirely, including its BonBon handling further down.
                If ch_Teki1_1_Active(i) = 1 Then
                    ' A BonBon value of zero selects normal drawing, and the block at the end of
                    ' the loop body handles positive values, so a negative value neither draws nor
                    ' calls anything. The range tests below are separate Ifs rather than ElseIf,
                    ' but their ranges do not overlap, so at most one layout runs per slot;
                    ' indexes 35 to 55 match none of them.
                    If ch_Teki1_1_BonBon(i) = 0 Then
                        ' Slots 0 to 9 are one base sprite with two halves of PicSt5_HouTuno0_1
                        ' fanned out by Rt1_2. Only Teki1_1_Kaihei2_8 runs for these slots, before
                        ' any coordinate is read, so the draws see state as that call leaves it.
                        If i >= 0 And i <= 9 Then
                            Call Teki1_1_Kaihei2_8(i)
                            ' One Graphics draws the unrotated parts and is disposed before the
                            ' rotated ones. Each rotated part needs its own Graphics because
                            ' Transform applies to every later draw made on that object.
                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            ' The strip is drawn first so the base covers it. Its height is 12 *
                            ' BkfCnt1_1 and its top rises by the same amount, so its bottom stays
                            ' at Py - 2 while it grows upward. With BkfCnt1_1 = 3 it spans Py - 38
                            ' to Py - 2, and with 0 it has zero height. Its x range Px - 12 plus
                            ' 54 puts its center at Px + 15.
                            g.DrawImage(PicSt5_HouTuno0_0_Bkf00.Image, ch_Teki1_1_Px(i) - 12, ch_Teki1_1_Py(i) - 20 + 18 - 12 * ch_Teki1_1_BkfCnt1_1(i), 54, 12 * ch_Teki1_1_BkfCnt1_1(i))
                            ' The 70 by 70 base at (Px - 20, Py - 20) has its center at (Px + 15,
                            ' Py + 15). The rotated groups further down pivot on exactly this
                            ' point.
                            g.DrawImage(PicSt5_HouTuno0_0.Image, ch_Teki1_1_Px(i) - 20, ch_Teki1_1_Py(i) - 20, 70, 70)
                            g.Dispose()
                            ' Flames flicker only while Py is between 80 and B720 - 100 inclusive.
                            ' Outside that band the same parts are drawn at their resting offset
                            ' with no random lift.
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                                Dim g1 As Graphics
                                Dim mx1 As New System.Drawing.Drawing2D.Matrix
                                ' The left half turns by 130 - 13 * Rt1_2 degrees about (Px + 6,
                                ' Py + 38), which is the top edge of its destination rectangle, so
                                ' it swings from its top. Rt1_2 = 0 gives 130 degrees, Rt1_2 = 5
                                ' gives 65, and Rt1_2 = 10 leaves the half unturned.
                                mx1.RotateAt(130 - 13 * ch_Teki1_1_Rt1_2(i), New Point(ch_Teki1_1_Px(i) - 4 + 10, ch_Teki1_1_Py(i) - 20 + 58))
                                g1 = System.Drawing.Graphics.FromImage(CanvasWork)
                                g1.Transform = mx1
                                ' The source rectangle (0, 0, 20, 102) takes only the left 20
                                ' columns of PicSt5_HouTuno0_1, and GraphicsUnit.Pixel makes those
                                ' numbers count image pixels. The destination top is raised by
                                ' Rnd.Next(12), 0 to 11 pixels, drawn fresh each frame, so the
                                ' part jitters upward from its resting top at Py + 38.
                                g1.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 5, ch_Teki1_1_Py(i) - 20 + 58 - Rnd.Next(12)), New Size(20, 102)), New Rectangle(New Point(0, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                                ' Disposing the Graphics and the Matrix after each part releases
                                ' their GDI+ resources every frame instead of leaving them to
                                ' finalization.
                                g1.Dispose()
                                mx1.Dispose()
                                Dim g1b As Graphics
                                Dim mxb As New System.Drawing.Drawing2D.Matrix
                                ' The right half mirrors the left: the angle -130 + 13 * Rt1_2 is
                                ' the exact negative, and the pivot (Px + 26, Py + 38) sits 20
                                ' pixels to the right. The two halves therefore open symmetrically
                                ' and close together as Rt1_2 rises toward 10.
                                mxb.RotateAt(-130 + 13 * ch_Teki1_1_Rt1_2(i), New Point(ch_Teki1_1_Px(i) - 4 + 20 + 10, ch_Teki1_1_Py(i) - 20 + 58))
                                g1b = System.Drawing.Graphics.FromImage(CanvasWork)
                                g1b.Transform = mxb
                                ' The source rectangle (20, 0, 20, 102) takes the next 20 columns,
                                ' so the two halves together read a 40-pixel-wide region of the
                                ' image. Rnd.Next(12) is called again here, so each half gets its
                                ' own random lift.
                                g1b.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 4 + 20, ch_Teki1_1_Py(i) - 20 + 58 - Rnd.Next(12)), New Size(20, 102)), New Rectangle(New Point(20, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                                g1b.Dispose()
                                mxb.Dispose()
                            Else
                                ' Outside the Py band the same rotations and pivots are applied,
                                ' but both destinations start at the resting top Py + 38 with no
                                ' random lift.
                                Dim g1 As Graphics
                                Dim mx1 As New System.Drawing.Drawing2D.Matrix
                                mx1.RotateAt(130 - 13 * ch_Teki1_1_Rt1_2(i), New Point(ch_Teki1_1_Px(i) - 4 + 10, ch_Teki1_1_Py(i) - 20 + 58))
                                g1 = System.Drawing.Graphics.FromImage(CanvasWork)
                                g1.Transform = mx1
                                g1.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 4, ch_Teki1_1_Py(i) - 20 + 58), New Size(20, 102)), New Rectangle(New Point(0, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                                g1.Dispose()
                                mx1.Dispose()
                                Dim g1b As Graphics
                                Dim mxb As New System.Drawing.Drawing2D.Matrix
                                mxb.RotateAt(-130 + 13 * ch_Teki1_1_Rt1_2(i), New Point(ch_Teki1_1_Px(i) - 4 + 20 + 10, ch_Teki1_1_Py(i) - 20 + 58))
                                g1b = System.Drawing.Graphics.FromImage(CanvasWork)
                                g1b.Transform = mxb
                                g1b.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 4 + 20, ch_Teki1_1_Py(i) - 20 + 58), New Size(20, 102)), New Rectangle(New Point(20, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                                g1b.Dispose()
                                mxb.Dispose()
                            End If
                        End If
                        ' Slots 10 to 13 are a larger layout of paired side parts that Rt1_2,
                        ' Rt1_3 and Rt1_4 push outward, plus two assemblies that Rt1_10 turns.
                        ' Teki1_1_Kaihei2_8 and then Teki1_1_Kaihei9_10 run before any coordinate
                        ' is read.
                        If i >= 10 And i <= 13 Then '10～13
                            Call Teki1_1_Kaihei2_8(i)
                            Call Teki1_1_Kaihei9_10(i)
                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            ' CInt is needed because multipliers such as 0.4 make the X expression
                            ' a Double; CInt rounds to the nearest integer, sending halves to the
                            ' even neighbour. Y moves down by 3 * Rt1_3. With Rt1_2 = 5 the left
                            ' copy starts at Px - 67 and the right copy on the next line at Px +
                            ' 17. Each is 80 wide, so their centers Px - 27 and Px + 57 sit evenly
                            ' around Px + 15, the base's center column.
                            g.DrawImage(PicSt5_Sfs0_1.Image, CInt(ch_Teki1_1_Px(i) - 25 - 40 - 0.4 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 20 - 9 - 30 + 3 * ch_Teki1_1_Rt1_3(i), 80, 156)
                            g.DrawImage(PicSt5_Sfs0_1.Image, CInt(ch_Teki1_1_Px(i) - 25 + 40 + 0.4 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 20 - 9 - 30 + 3 * ch_Teki1_1_Rt1_3(i), 80, 156)
                            g.DrawImage(PicSt5_HouTuno0_0.Image, ch_Teki1_1_Px(i) - 20, ch_Teki1_1_Py(i) - 20, 70, 70)
                            ' These two extra base copies move outward by 0.9 * Rt1_2 each, more
                            ' than twice the 0.4 * Rt1_2 of the pair above, and sit 36 pixels
                            ' higher than the central base.
                            g.DrawImage(PicSt5_HouTuno0_0.Image, CInt(ch_Teki1_1_Px(i) - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 20 - 36, 70, 70)
                            g.DrawImage(PicSt5_HouTuno0_0.Image, CInt(ch_Teki1_1_Px(i) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 20 - 36, 70, 70)
                            g.DrawImage(PicSt5_Sfs0_2.Image, ch_Teki1_1_Px(i) - 20, ch_Teki1_1_Py(i) - 20 - 123, 70, 160)
                            ' Sfs0_3 and Sfs0_4 are separate left and right images. Their Y works
                            ' out to Py - 297 and reads no Rt value, so Rt1_2 only moves them
                            ' sideways.
                            g.DrawImage(PicSt5_Sfs0_3.Image, CInt(ch_Teki1_1_Px(i) - 22 - 37 - 0.4 * ch_Teki1_1_Rt1_2(i) - 53), ch_Teki1_1_Py(i) - 20 - 123 - 111 - 43, 74, 158)
                            g.DrawImage(PicSt5_Sfs0_4.Image, CInt(ch_Teki1_1_Px(i) - 22 + 37 + 0.4 * ch_Teki1_1_Rt1_2(i) + 53), ch_Teki1_1_Py(i) - 20 - 123 - 111 - 43, 74, 158)
                            ' The strip is drawn before the Sfs0_1 copy that follows, so the copy
                            ' covers it. Width 5.4 * BkfCnt1_1 at X offset 40 - 2.7 * BkfCnt1_1
                            ' keeps it centered on column 40 of the 80-wide copy. Its height 15 *
                            ' BkfCnt1_1 grows upward from a fixed bottom 46 pixels below the
                            ' copy's top, so with BkfCnt1_1 = 2 the strip is about 11 by 30.
                            g.DrawImage(PicSt5_Sfs0_1_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 25 - 40 - 0.4 * ch_Teki1_1_Rt1_2(i) + 13 + 27 - (2.7 * ch_Teki1_1_BkfCnt1_1(i))), ch_Teki1_1_Py(i) - 20 - 123 - 111 + 46 - (15 * ch_Teki1_1_BkfCnt1_1(i)), CInt(5.4 * ch_Teki1_1_BkfCnt1_1(i)), 15 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_Sfs0_1.Image, CInt(ch_Teki1_1_Px(i) - 25 - 40 - 0.4 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 20 - 123 - 111, 80, 156)
                            g.DrawImage(PicSt5_Sfs0_1_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 25 + 40 + 0.4 * ch_Teki1_1_Rt1_2(i) + 13 + 27 - (2.7 * ch_Teki1_1_BkfCnt1_1(i))), ch_Teki1_1_Py(i) - 20 - 123 - 111 + 46 - (15 * ch_Teki1_1_BkfCnt1_1(i)), CInt(5.4 * ch_Teki1_1_BkfCnt1_1(i)), 15 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_Sfs0_1.Image, CInt(ch_Teki1_1_Px(i) - 25 + 40 + 0.4 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 20 - 123 - 111, 80, 156)
                            ' Sfs0_5 spreads outward by 0.9 * Rt1_2 + 3.1 * Rt1_3. Sfs0_7 and
                            ' Sfs0_6 add 3.6 * Rt1_4 to that same sum, so they keep their spacing
                            ' from Sfs0_5 while Rt1_4 pushes them farther out.
                            g.DrawImage(PicSt5_Sfs0_5.Image, CInt(ch_Teki1_1_Px(i) - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(i) - 3.1 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 20 - 36 - 53, 80, 160)
                            g.DrawImage(PicSt5_Sfs0_5.Image, CInt(ch_Teki1_1_Px(i) - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(i) + 3.1 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 20 - 36 - 53, 80, 160)
                            g.DrawImage(PicSt5_Sfs0_7.Image, CInt(ch_Teki1_1_Px(i) - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(i) - 3.1 * ch_Teki1_1_Rt1_3(i) - 3.6 * ch_Teki1_1_Rt1_4(i) - 74), ch_Teki1_1_Py(i) - 20 - 36 - 53 - 30 + 84, 70, 260)
                            g.DrawImage(PicSt5_Sfs0_7.Image, CInt(ch_Teki1_1_Px(i) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(i) + 3.1 * ch_Teki1_1_Rt1_3(i) + 3.6 * ch_Teki1_1_Rt1_4(i) + 74), ch_Teki1_1_Py(i) - 20 - 36 - 53 - 30 + 84, 70, 260)
                            ' This strip is a fixed 22 pixels wide, placed 49 pixels into the
                            ' 120-wide Sfs0_6. Its height 15 * BkfCnt1_1 grows upward from a
                            ' bottom 49 pixels below Sfs0_6's top, and it is drawn first so Sfs0_6
                            ' covers it.
                            g.DrawImage(PicSt5_Sfs0_6_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 45 - 60 - 0.9 * ch_Teki1_1_Rt1_2(i) - 3.1 * ch_Teki1_1_Rt1_3(i) - 3.6 * ch_Teki1_1_Rt1_4(i) + 49), ch_Teki1_1_Py(i) - 20 - 36 - 53 - 30 + 49 - (15 * ch_Teki1_1_BkfCnt1_1(i)), 22, 15 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_Sfs0_6.Image, CInt(ch_Teki1_1_Px(i) - 45 - 60 - 0.9 * ch_Teki1_1_Rt1_2(i) - 3.1 * ch_Teki1_1_Rt1_3(i) - 3.6 * ch_Teki1_1_Rt1_4(i)), ch_Teki1_1_Py(i) - 20 - 36 - 53 - 30, 120, 160)
                            g.DrawImage(PicSt5_Sfs0_6_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(i) + 3.1 * ch_Teki1_1_Rt1_3(i) + 3.6 * ch_Teki1_1_Rt1_4(i) + 49), ch_Teki1_1_Py(i) - 20 - 36 - 53 - 30 + 49 - (15 * ch_Teki1_1_BkfCnt1_1(i)), 22, 15 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_Sfs0_6.Image, CInt(ch_Teki1_1_Px(i) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(i) + 3.1 * ch_Teki1_1_Rt1_3(i) + 3.6 * ch_Teki1_1_Rt1_4(i)), ch_Teki1_1_Py(i) - 20 - 36 - 53 - 30, 120, 160)
                            ' The static layers are finished and disposed here, so the rotating
                            ' parts, drawn afterwards on fresh Graphics objects, land on top of
                            ' them.
                            g.Dispose()
                            Dim g1 As Graphics
                            Dim mx1 As New System.Drawing.Drawing2D.Matrix
                            ' The pivot is the center of the 70 by 70 Sfs0_8, which is drawn at
                            ' offset (25, 36) inside the outer left Sfs0_6, so Sfs0_8 turns in
                            ' place by 1.5 * Rt1_10 degrees; Rt1_10 = 20 gives 30 degrees. Sfs0_9
                            ' is drawn on the same turned Graphics, so it swings with Sfs0_8 about
                            ' that point.
                            mx1.RotateAt((1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 45 - 60 - 0.9 * ch_Teki1_1_Rt1_2(i) - 3.1 * ch_Teki1_1_Rt1_3(i) - 3.6 * ch_Teki1_1_Rt1_4(i) + 25 + 35, ch_Teki1_1_Py(i) - 20 - 36 - 53 - 30 + 36 + 35))
                            g1 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g1.Transform = mx1
                            g1.DrawImage(PicSt5_Sfs0_8.Image, CInt(ch_Teki1_1_Px(i) - 45 - 60 - 0.9 * ch_Teki1_1_Rt1_2(i) - 3.1 * ch_Teki1_1_Rt1_3(i) - 3.6 * ch_Teki1_1_Rt1_4(i) + 25), ch_Teki1_1_Py(i) - 20 - 36 - 53 - 30 + 36, 70, 70)
                            ' Inside the Py band Sfs0_9 gets a random upward lift from
                            ' Rnd.Next(12). Outside it, Sfs0_9 sits at its resting offset, 53
                            ' pixels below Sfs0_8's top.
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                                g1.DrawImage(PicSt5_Sfs0_9.Image, CInt(ch_Teki1_1_Px(i) - 45 - 60 - 0.9 * ch_Teki1_1_Rt1_2(i) - 3.1 * ch_Teki1_1_Rt1_3(i) - 3.6 * ch_Teki1_1_Rt1_4(i) + 25 + 12), ch_Teki1_1_Py(i) - 20 - 36 - 53 - 30 + 36 + 53 - Rnd.Next(12), 46, 62)
                            Else
                                g1.DrawImage(PicSt5_Sfs0_9.Image, CInt(ch_Teki1_1_Px(i) - 45 - 60 - 0.9 * ch_Teki1_1_Rt1_2(i) - 3.1 * ch_Teki1_1_Rt1_3(i) - 3.6 * ch_Teki1_1_Rt1_4(i) + 25 + 12), ch_Teki1_1_Py(i) - 20 - 36 - 53 - 30 + 36 + 53, 46, 62)
                            End If
                            g1.Dispose()
                            mx1.Dispose()
                            Dim g1b As Graphics
                            Dim mxb As New System.Drawing.Drawing2D.Matrix
                            ' The right assembly mirrors the left one on the opposite Sfs0_6. Its
                            ' angle is negated, so for the same Rt1_10 the two assemblies turn in
                            ' opposite directions.
                            mxb.RotateAt(-(1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(i) + 3.1 * ch_Teki1_1_Rt1_3(i) + 3.6 * ch_Teki1_1_Rt1_4(i) + 25 + 35, ch_Teki1_1_Py(i) - 20 - 36 - 53 - 30 + 36 + 35))
                            g1b = System.Drawing.Graphics.FromImage(CanvasWork)
                            g1b.Transform = mxb
                            g1b.DrawImage(PicSt5_Sfs0_8.Image, CInt(ch_Teki1_1_Px(i) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(i) + 3.1 * ch_Teki1_1_Rt1_3(i) + 3.6 * ch_Teki1_1_Rt1_4(i) + 25), ch_Teki1_1_Py(i) - 20 - 36 - 53 - 30 + 36, 70, 70)
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                                g1b.DrawImage(PicSt5_Sfs0_9.Image, CInt(ch_Teki1_1_Px(i) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(i) + 3.1 * ch_Teki1_1_Rt1_3(i) + 3.6 * ch_Teki1_1_Rt1_4(i) + 25 + 12), ch_Teki1_1_Py(i) - 20 - 36 - 53 - 30 + 36 + 53 - Rnd.Next(12), 46, 62)
                            Else
                                g1b.DrawImage(PicSt5_Sfs0_9.Image, CInt(ch_Teki1_1_Px(i) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(i) + 3.1 * ch_Teki1_1_Rt1_3(i) + 3.6 * ch_Teki1_1_Rt1_4(i) + 25 + 12), ch_Teki1_1_Py(i) - 20 - 36 - 53 - 30 + 36 + 53, 46, 62)
                            End If
                            g1b.Dispose()
                            mxb.Dispose()
                        End If
                        ' Slots 14 to 17 use the Sfs1 images with four turning assemblies. Like
                        ' slots 10 to 13, they run Teki1_1_Kaihei2_8 and then Teki1_1_Kaihei9_10
                        ' before reading any coordinate.
                        If i >= 14 And i <= 17 Then '14～17
                            Call Teki1_1_Kaihei2_8(i)
                            Call Teki1_1_Kaihei9_10(i)
                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            ' Sfs1_9 is drawn first and reads no Rt value, so the rest of this
                            ' layout is layered over it.
                            g.DrawImage(PicSt5_Sfs1_9.Image, ch_Teki1_1_Px(i) - 55, ch_Teki1_1_Py(i) - 20 - 193, 140, 280)
                            ' Sfs1_1 and Sfs1_2 slide down together by 3 * Rt1_2. Here Rt1_2
                            ' drives a vertical shift, while in the pairs that follow it spreads
                            ' parts sideways by 0.6 * Rt1_2.
                            g.DrawImage(PicSt5_Sfs1_1.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 20 - 30 + 3 * ch_Teki1_1_Rt1_2(i), 60, 270)
                            g.DrawImage(PicSt5_Sfs1_2.Image, ch_Teki1_1_Px(i) - 45, ch_Teki1_1_Py(i) - 20 + 121 - 30 + 3 * ch_Teki1_1_Rt1_2(i), 120, 50)
                            g.DrawImage(PicSt5_HouTuno0_0.Image, ch_Teki1_1_Px(i) - 20, ch_Teki1_1_Py(i) - 20, 70, 70)
                            g.DrawImage(PicSt5_HouTuno0_0.Image, CInt(ch_Teki1_1_Px(i) - 20 - 35 - 0.6 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 20 + 39, 70, 70)
                            g.DrawImage(PicSt5_HouTuno0_0.Image, CInt(ch_Teki1_1_Px(i) - 20 + 35 + 0.6 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 20 + 39, 70, 70)
                            ' Sfs1_4 and Sfs1_5 add 4 * Rt1_3 plus a fixed 49 pixels to the
                            ' sideways spread. Their Y, Py - 20 + 39 - 54 + 28, comes to Py - 7.
                            g.DrawImage(PicSt5_Sfs1_4.Image, CInt(ch_Teki1_1_Px(i) - 20 - 35 - 0.6 * ch_Teki1_1_Rt1_2(i) - 4 * ch_Teki1_1_Rt1_3(i) - 49), ch_Teki1_1_Py(i) - 20 + 39 - 54 + 28, 70, 70)
                            g.DrawImage(PicSt5_Sfs1_5.Image, CInt(ch_Teki1_1_Px(i) - 20 + 35 + 0.6 * ch_Teki1_1_Rt1_2(i) + 4 * ch_Teki1_1_Rt1_3(i) + 49), ch_Teki1_1_Py(i) - 20 + 39 - 54 + 28, 70, 70)
                            g.DrawImage(PicSt5_Sfs1_3.Image, CInt(ch_Teki1_1_Px(i) - 20 - 35 - 0.6 * ch_Teki1_1_Rt1_2(i) - 4 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 20 + 39 - 54, 70, 170)
                            g.DrawImage(PicSt5_Sfs1_3.Image, CInt(ch_Teki1_1_Px(i) - 20 + 35 + 0.6 * ch_Teki1_1_Rt1_2(i) + 4 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 20 + 39 - 54, 70, 170)
                            ' The strip is 22 wide and starts 39 pixels into the 100-wide Sfs1_6.
                            ' Its height 17 * BkfCnt1_1 grows upward from a bottom 60 pixels below
                            ' Sfs1_6's top, so BkfCnt1_1 = 4 makes it 68 tall.
                            g.DrawImage(PicSt5_Sfs1_6_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 35 - 50 - 0.6 * ch_Teki1_1_Rt1_2(i) - 4 * ch_Teki1_1_Rt1_3(i) - 49 - 25 + 39), ch_Teki1_1_Py(i) - 20 + 39 - 54 + 28 - 99 + 60 - (17 * ch_Teki1_1_BkfCnt1_1(i)), 22, 17 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_Sfs1_6.Image, CInt(ch_Teki1_1_Px(i) - 35 - 50 - 0.6 * ch_Teki1_1_Rt1_2(i) - 4 * ch_Teki1_1_Rt1_3(i) - 49 - 25), ch_Teki1_1_Py(i) - 20 + 39 - 54 + 28 - 99, 100, 290)
                            g.DrawImage(PicSt5_Sfs1_6_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 35 + 50 + 0.6 * ch_Teki1_1_Rt1_2(i) + 4 * ch_Teki1_1_Rt1_3(i) + 49 + 25 + 39), ch_Teki1_1_Py(i) - 20 + 39 - 54 + 28 - 99 + 60 - (17 * ch_Teki1_1_BkfCnt1_1(i)), 22, 17 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_Sfs1_6.Image, CInt(ch_Teki1_1_Px(i) - 35 + 50 + 0.6 * ch_Teki1_1_Rt1_2(i) + 4 * ch_Teki1_1_Rt1_3(i) + 49 + 25), ch_Teki1_1_Py(i) - 20 + 39 - 54 + 28 - 99, 100, 290)
                            ' Sfs1_7 and Sfs1_8 sit at Py - 222 whatever the Rt values, so they
                            ' only move sideways.
                            g.DrawImage(PicSt5_Sfs1_7.Image, CInt(ch_Teki1_1_Px(i) - 38 - 53 - 0.6 * ch_Teki1_1_Rt1_2(i) - 4 * ch_Teki1_1_Rt1_3(i) - 49 - 21), ch_Teki1_1_Py(i) - 20 + 39 - 54 + 28 - 215, 106, 256)
                            g.DrawImage(PicSt5_Sfs1_8.Image, CInt(ch_Teki1_1_Px(i) - 38 + 53 + 0.6 * ch_Teki1_1_Rt1_2(i) + 4 * ch_Teki1_1_Rt1_3(i) + 49 + 21), ch_Teki1_1_Py(i) - 20 + 39 - 54 + 28 - 215, 106, 256)
                            ' Rt1_2 moves this layer sideways with no multiplier, and 7 * Rt1_3
                            ' lifts it. The strip's width 8 * BkfCnt1_1 at X offset 70 - 4 *
                            ' BkfCnt1_1 keeps it centered on column 70 of the 140-wide Sfs1_10.
                            ' Its height 22 * BkfCnt1_1 grows upward from 44 pixels below
                            ' Sfs1_10's top.
                            g.DrawImage(PicSt5_Sfs1_10_Bkf00.Image, ch_Teki1_1_Px(i) - 55 - 70 - ch_Teki1_1_Rt1_2(i) + 30 + 40 - (4 * ch_Teki1_1_BkfCnt1_1(i)), ch_Teki1_1_Py(i) - 20 - 193 - 110 + 70 - (7 * ch_Teki1_1_Rt1_3(i)) + 44 - (22 * ch_Teki1_1_BkfCnt1_1(i)), 8 * ch_Teki1_1_BkfCnt1_1(i), 22 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_Sfs1_10.Image, ch_Teki1_1_Px(i) - 55 - 70 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 20 - 193 - 110 + 70 - (7 * ch_Teki1_1_Rt1_3(i)), 140, 280)
                            g.DrawImage(PicSt5_Sfs1_10_Bkf00.Image, ch_Teki1_1_Px(i) - 55 + 70 + ch_Teki1_1_Rt1_2(i) + 30 + 40 - (4 * ch_Teki1_1_BkfCnt1_1(i)), ch_Teki1_1_Py(i) - 20 - 193 - 110 + 70 - (7 * ch_Teki1_1_Rt1_3(i)) + 44 - (22 * ch_Teki1_1_BkfCnt1_1(i)), 8 * ch_Teki1_1_BkfCnt1_1(i), 22 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_Sfs1_10.Image, ch_Teki1_1_Px(i) - 55 + 70 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 20 - 193 - 110 + 70 - (7 * ch_Teki1_1_Rt1_3(i)), 140, 280)
                            g.Dispose()
                            Dim g1 As Graphics
                            Dim mx1 As New System.Drawing.Drawing2D.Matrix
                            ' The pivot is the center of the 70 by 70 Sfs1_11, drawn 15 across and
                            ' 137 down from the left Sfs1_6. Sfs1_11 therefore turns in place by
                            ' 1.5 * Rt1_10 degrees and carries Sfs1_12 with it.
                            mx1.RotateAt((1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 35 - 50 - 0.6 * ch_Teki1_1_Rt1_2(i) - 4 * ch_Teki1_1_Rt1_3(i) - 49 - 25 + 15 + 35, ch_Teki1_1_Py(i) - 20 + 39 - 54 + 28 - 99 + 137 + 35))
                            g1 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g1.Transform = mx1
                            g1.DrawImage(PicSt5_Sfs1_11.Image, CInt(ch_Teki1_1_Px(i) - 35 - 50 - 0.6 * ch_Teki1_1_Rt1_2(i) - 4 * ch_Teki1_1_Rt1_3(i) - 49 - 25 + 15), ch_Teki1_1_Py(i) - 20 + 39 - 54 + 28 - 99 + 137, 70, 70)
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                                g1.DrawImage(PicSt5_Sfs1_12.Image, CInt(ch_Teki1_1_Px(i) - 35 - 50 - 0.6 * ch_Teki1_1_Rt1_2(i) - 4 * ch_Teki1_1_Rt1_3(i) - 49 - 25 + 15 + 19), ch_Teki1_1_Py(i) - 20 + 39 - 54 + 28 - 99 + 137 + 49 - Rnd.Next(12), 32, 66)
                            Else
                                g1.DrawImage(PicSt5_Sfs1_12.Image, CInt(ch_Teki1_1_Px(i) - 35 - 50 - 0.6 * ch_Teki1_1_Rt1_2(i) - 4 * ch_Teki1_1_Rt1_3(i) - 49 - 25 + 15 + 19), ch_Teki1_1_Py(i) - 20 + 39 - 54 + 28 - 99 + 137 + 49, 32, 66)
                            End If
                            g1.Dispose()
                            mx1.Dispose()
                            Dim g1b As Graphics
                            Dim mxb As New System.Drawing.Drawing2D.Matrix
                            ' The right copy sits on the right Sfs1_6, with the angle negated so
                            ' it turns opposite to the left one.
                            mxb.RotateAt(-(1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 35 + 50 + 0.6 * ch_Teki1_1_Rt1_2(i) + 4 * ch_Teki1_1_Rt1_3(i) + 49 + 25 + 15 + 35, ch_Teki1_1_Py(i) - 20 + 39 - 54 + 28 - 99 + 137 + 35))
                            g1b = System.Drawing.Graphics.FromImage(CanvasWork)
                            g1b.Transform = mxb
                            g1b.DrawImage(PicSt5_Sfs1_11.Image, CInt(ch_Teki1_1_Px(i) - 35 + 50 + 0.6 * ch_Teki1_1_Rt1_2(i) + 4 * ch_Teki1_1_Rt1_3(i) + 49 + 25 + 15), ch_Teki1_1_Py(i) - 20 + 39 - 54 + 28 - 99 + 137, 70, 70)
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                                g1b.DrawImage(PicSt5_Sfs1_12.Image, CInt(ch_Teki1_1_Px(i) - 35 + 50 + 0.6 * ch_Teki1_1_Rt1_2(i) + 4 * ch_Teki1_1_Rt1_3(i) + 49 + 25 + 15 + 19), ch_Teki1_1_Py(i) - 20 + 39 - 54 + 28 - 99 + 137 + 49 - Rnd.Next(12), 32, 66)
                            Else
                                g1b.DrawImage(PicSt5_Sfs1_12.Image, CInt(ch_Teki1_1_Px(i) - 35 + 50 + 0.6 * ch_Teki1_1_Rt1_2(i) + 4 * ch_Teki1_1_Rt1_3(i) + 49 + 25 + 15 + 19), ch_Teki1_1_Py(i) - 20 + 39 - 54 + 28 - 99 + 137 + 49, 32, 66)
                            End If
                            g1b.Dispose()
                            mxb.Dispose()
                            Dim g2 As Graphics
                            Dim mx2 As New System.Drawing.Drawing2D.Matrix
                            ' This assembly sits on the base column. The pivot (Px + 15, Py - 72)
                            ' is the center of the Sfs1_11 drawn at (Px - 20, Py - 107); it turns
                            ' by +1.5 * Rt1_10 degrees, with Sfs1_13 attached 39 pixels below that
                            ' part's top.
                            mx2.RotateAt((1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 20 + 35, ch_Teki1_1_Py(i) - 20 - 193 + 106 + 35))
                            g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g2.Transform = mx2
                            g2.DrawImage(PicSt5_Sfs1_11.Image, ch_Teki1_1_Px(i) - 20, ch_Teki1_1_Py(i) - 20 - 193 + 106, 70, 70)
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                                g2.DrawImage(PicSt5_Sfs1_13.Image, ch_Teki1_1_Px(i) - 20 + 11, ch_Teki1_1_Py(i) - 20 - 193 + 106 + 39 - Rnd.Next(12), 48, 84)
                            Else
                                g2.DrawImage(PicSt5_Sfs1_13.Image, ch_Teki1_1_Px(i) - 20 + 11, ch_Teki1_1_Py(i) - 20 - 193 + 106 + 39, 48, 84)
                            End If
                            g2.Dispose()
                            mx2.Dispose()
                            Dim g2b As Graphics
                            Dim mx2b As New System.Drawing.Drawing2D.Matrix
                            ' This pair sits on the two Sfs1_10 layers, with Sfs1_11 drawn 35
                            ' across and 109 down from each layer's top. The left copy turns by
                            ' -1.5 * Rt1_10 and the right copy (g3) by +1.5 * Rt1_10, which
                            ' reverses the sign pattern of the Sfs1_6 pair above.
                            mx2b.RotateAt(-(1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 55 - 70 - ch_Teki1_1_Rt1_2(i) + 35 + 35, ch_Teki1_1_Py(i) - 20 - 193 - 110 + 70 - (7 * ch_Teki1_1_Rt1_3(i)) + 109 + 35))
                            g2b = System.Drawing.Graphics.FromImage(CanvasWork)
                            g2b.Transform = mx2b
                            g2b.DrawImage(PicSt5_Sfs1_11.Image, ch_Teki1_1_Px(i) - 55 - 70 - ch_Teki1_1_Rt1_2(i) + 35, ch_Teki1_1_Py(i) - 20 - 193 - 110 + 70 - (7 * ch_Teki1_1_Rt1_3(i)) + 109, 70, 70)
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                                g2b.DrawImage(PicSt5_Sfs1_14.Image, ch_Teki1_1_Px(i) - 55 - 70 - ch_Teki1_1_Rt1_2(i) + 35 + 10, ch_Teki1_1_Py(i) - 20 - 193 - 110 + 70 - (7 * ch_Teki1_1_Rt1_3(i)) + 109 + 43 - Rnd.Next(12), 50, 72)
                            Else
                                g2b.DrawImage(PicSt5_Sfs1_14.Image, ch_Teki1_1_Px(i) - 55 - 70 - ch_Teki1_1_Rt1_2(i) + 35 + 10, ch_Teki1_1_Py(i) - 20 - 193 - 110 + 70 - (7 * ch_Teki1_1_Rt1_3(i)) + 109 + 43, 50, 72)
                            End If
                            g2b.Dispose()
                            mx2b.Dispose()
                            Dim g3 As Graphics
                            Dim mx3 As New System.Drawing.Drawing2D.Matrix
                            ' The right copy sits on the right Sfs1_10 and turns the opposite way
                            ' to the left copy for the same Rt1_10.
                            mx3.RotateAt((1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 55 + 70 + ch_Teki1_1_Rt1_2(i) + 35 + 35, ch_Teki1_1_Py(i) - 20 - 193 - 110 + 70 - (7 * ch_Teki1_1_Rt1_3(i)) + 109 + 35))
                            g3 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g3.Transform = mx3
                            g3.DrawImage(PicSt5_Sfs1_11.Image, ch_Teki1_1_Px(i) - 55 + 70 + ch_Teki1_1_Rt1_2(i) + 35, ch_Teki1_1_Py(i) - 20 - 193 - 110 + 70 - (7 * ch_Teki1_1_Rt1_3(i)) + 109, 70, 70)
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                                g3.DrawImage(PicSt5_Sfs1_14.Image, ch_Teki1_1_Px(i) - 55 + 70 + ch_Teki1_1_Rt1_2(i) + 35 + 10, ch_Teki1_1_Py(i) - 20 - 193 - 110 + 70 - (7 * ch_Teki1_1_Rt1_3(i)) + 109 + 43 - Rnd.Next(12), 50, 72)
                            Else
                                g3.DrawImage(PicSt5_Sfs1_14.Image, ch_Teki1_1_Px(i) - 55 + 70 + ch_Teki1_1_Rt1_2(i) + 35 + 10, ch_Teki1_1_Py(i) - 20 - 193 - 110 + 70 - (7 * ch_Teki1_1_Rt1_3(i)) + 109 + 43, 50, 72)
                            End If
                            g3.Dispose()
                            mx3.Dispose()
                        End If
                        ' Slots 18 to 20 repeat the drawing for slots 0 to 9 step for step: same
                        ' images, same offsets, same Rt1_2 fan. Only Teki1_1_Kaihei2_8 runs
                        ' beforehand.
                        If i >= 18 And i <= 20 Then '18～20
                            Call Teki1_1_Kaihei2_8(i)
                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt5_HouTuno0_0_Bkf00.Image, ch_Teki1_1_Px(i) - 12, ch_Teki1_1_Py(i) - 20 + 18 - 12 * ch_Teki1_1_BkfCnt1_1(i), 54, 12 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_HouTuno0_0.Image, ch_Teki1_1_Px(i) - 20, ch_Teki1_1_Py(i) - 20, 70, 70)
                            g.Dispose()
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                                Dim g1 As Graphics
                                Dim mx1 As New System.Drawing.Drawing2D.Matrix
                                mx1.RotateAt(130 - 13 * ch_Teki1_1_Rt1_2(i), New Point(ch_Teki1_1_Px(i) - 4 + 10, ch_Teki1_1_Py(i) - 20 + 58))
                                g1 = System.Drawing.Graphics.FromImage(CanvasWork)
                                g1.Transform = mx1
                                g1.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 5, ch_Teki1_1_Py(i) - 20 + 58 - Rnd.Next(12)), New Size(20, 102)), New Rectangle(New Point(0, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                                g1.Dispose()
                                mx1.Dispose()
                                Dim g1b As Graphics
                                Dim mxb As New System.Drawing.Drawing2D.Matrix
                                mxb.RotateAt(-130 + 13 * ch_Teki1_1_Rt1_2(i), New Point(ch_Teki1_1_Px(i) - 4 + 20 + 10, ch_Teki1_1_Py(i) - 20 + 58))
                                g1b = System.Drawing.Graphics.FromImage(CanvasWork)
                                g1b.Transform = mxb
                                g1b.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 4 + 20, ch_Teki1_1_Py(i) - 20 + 58 - Rnd.Next(12)), New Size(20, 102)), New Rectangle(New Point(20, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                                g1b.Dispose()
                                mxb.Dispose()
                            Else
                                Dim g1 As Graphics
                                Dim mx1 As New System.Drawing.Drawing2D.Matrix
                                mx1.RotateAt(130 - 13 * ch_Teki1_1_Rt1_2(i), New Point(ch_Teki1_1_Px(i) - 4 + 10, ch_Teki1_1_Py(i) - 20 + 58))
                                g1 = System.Drawing.Graphics.FromImage(CanvasWork)
                                g1.Transform = mx1
                                g1.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 4, ch_Teki1_1_Py(i) - 20 + 58), New Size(20, 102)), New Rectangle(New Point(0, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                                g1.Dispose()
                                mx1.Dispose()
                                Dim g1b As Graphics
                                Dim mxb As New System.Drawing.Drawing2D.Matrix
                                mxb.RotateAt(-130 + 13 * ch_Teki1_1_Rt1_2(i), New Point(ch_Teki1_1_Px(i) - 4 + 20 + 10, ch_Teki1_1_Py(i) - 20 + 58))
                                g1b = System.Drawing.Graphics.FromImage(CanvasWork)
                                g1b.Transform = mxb
                                g1b.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 4 + 20, ch_Teki1_1_Py(i) - 20 + 58), New Size(20, 102)), New Rectangle(New Point(20, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                                g1b.Dispose()
                                mxb.Dispose()
                            End If
                        End If
                        ' Slots 21 to 32 draw the same strip, base and two halves as slots 0 to 9,
                        ' but on one Graphics whose Transform turns them all by a fixed angle
                        ' about the base center (Px + 15, Py + 15). Neither Kaihei call runs and
                        ' Rt1_2 is not read, so the halves stay parallel instead of fanning out.
                        ' GDI+ turns positive angles clockwise on screen because Y grows downward,
                        ' so -45 here turns counter-clockwise.
                        If i >= 21 And i <= 23 Then '21～23
                            Dim g As Graphics
                            Dim mx As New System.Drawing.Drawing2D.Matrix
                            mx.RotateAt(-45, New Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                            g = System.Drawing.Graphics.FromImage(CanvasWork)
                            g.Transform = mx
                            ' Coordinates are given in the unturned layout and the Transform maps
                            ' them, so the offsets match those of slots 0 to 9 exactly.
                            g.DrawImage(PicSt5_HouTuno0_0_Bkf00.Image, ch_Teki1_1_Px(i) - 12, ch_Teki1_1_Py(i) - 20 + 18 - 12 * ch_Teki1_1_BkfCnt1_1(i), 54, 12 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_HouTuno0_0.Image, ch_Teki1_1_Px(i) - 20, ch_Teki1_1_Py(i) - 20, 70, 70)
                            ' The band test uses the unturned Py, so whether the lift applies
                            ' depends on the slot's vertical position, while the lift itself runs
                            ' along the turned axis.
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                                g.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 5, ch_Teki1_1_Py(i) - 20 + 58 - Rnd.Next(12)), New Size(20, 102)), New Rectangle(New Point(0, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                                g.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 4 + 20, ch_Teki1_1_Py(i) - 20 + 58 - Rnd.Next(12)), New Size(20, 102)), New Rectangle(New Point(20, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                            Else
                                ' Without the lift, both halves start at the resting top Py + 38,
                                ' still under this group's fixed turn.
                                g.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 4, ch_Teki1_1_Py(i) - 20 + 58), New Size(20, 102)), New Rectangle(New Point(0, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                                g.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 4 + 20, ch_Teki1_1_Py(i) - 20 + 58), New Size(20, 102)), New Rectangle(New Point(20, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                            End If
                            g.Dispose()
                            mx.Dispose()
                        End If
                        ' This group is the same as slots 21 to 23, with the turn reversed to +45
                        ' degrees, clockwise on screen.
                        If i >= 24 And i <= 26 Then '24～26
                            Dim g As Graphics
                            Dim mx As New System.Drawing.Drawing2D.Matrix
                            mx.RotateAt(+45, New Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                            g = System.Drawing.Graphics.FromImage(CanvasWork)
                            g.Transform = mx
                            g.DrawImage(PicSt5_HouTuno0_0_Bkf00.Image, ch_Teki1_1_Px(i) - 12, ch_Teki1_1_Py(i) - 20 + 18 - 12 * ch_Teki1_1_BkfCnt1_1(i), 54, 12 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_HouTuno0_0.Image, ch_Teki1_1_Px(i) - 20, ch_Teki1_1_Py(i) - 20, 70, 70)
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                                g.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 5, ch_Teki1_1_Py(i) - 20 + 58 - Rnd.Next(12)), New Size(20, 102)), New Rectangle(New Point(0, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                                g.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 4 + 20, ch_Teki1_1_Py(i) - 20 + 58 - Rnd.Next(12)), New Size(20, 102)), New Rectangle(New Point(20, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                            Else
                                g.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 4, ch_Teki1_1_Py(i) - 20 + 58), New Size(20, 102)), New Rectangle(New Point(0, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                                g.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 4 + 20, ch_Teki1_1_Py(i) - 20 + 58), New Size(20, 102)), New Rectangle(New Point(20, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                            End If
                            g.Dispose()
                            mx.Dispose()
                        End If
                        ' This group's parts are turned 135 degrees.
                        If i >= 27 And i <= 29 Then
                            Dim g As Graphics
                            Dim mx As New System.Drawing.Drawing2D.Matrix
                            mx.RotateAt(135, New Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                            g = System.Drawing.Graphics.FromImage(CanvasWork)
                            g.Transform = mx
                            g.DrawImage(PicSt5_HouTuno0_0_Bkf00.Image, ch_Teki1_1_Px(i) - 12, ch_Teki1_1_Py(i) - 20 + 18 - 12 * ch_Teki1_1_BkfCnt1_1(i), 54, 12 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_HouTuno0_0.Image, ch_Teki1_1_Px(i) - 20, ch_Teki1_1_Py(i) - 20, 70, 70)
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                                g.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 5, ch_Teki1_1_Py(i) - 20 + 58 - Rnd.Next(12)), New Size(20, 102)), New Rectangle(New Point(0, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                                g.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 4 + 20, ch_Teki1_1_Py(i) - 20 + 58 - Rnd.Next(12)), New Size(20, 102)), New Rectangle(New Point(20, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                            Else
                                g.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 4, ch_Teki1_1_Py(i) - 20 + 58), New Size(20, 102)), New Rectangle(New Point(0, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                                g.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 4 + 20, ch_Teki1_1_Py(i) - 20 + 58), New Size(20, 102)), New Rectangle(New Point(20, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                            End If
                            g.Dispose()
                            mx.Dispose()
                        End If
                        ' 135 + 90 = 225 degrees equals -135, so the four three-slot groups from
                        ' 21 to 32 face -45, 45, 135 and -135 degrees in turn.
                        If i >= 30 And i <= 32 Then '30～32
                            Dim g As Graphics
                            Dim mx As New System.Drawing.Drawing2D.Matrix
                            mx.RotateAt(135 + 90, New Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                            g = System.Drawing.Graphics.FromImage(CanvasWork)
                            g.Transform = mx
                            g.DrawImage(PicSt5_HouTuno0_0_Bkf00.Image, ch_Teki1_1_Px(i) - 12, ch_Teki1_1_Py(i) - 20 + 18 - 12 * ch_Teki1_1_BkfCnt1_1(i), 54, 12 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_HouTuno0_0.Image, ch_Teki1_1_Px(i) - 20, ch_Teki1_1_Py(i) - 20, 70, 70)
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                                g.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 5, ch_Teki1_1_Py(i) - 20 + 58 - Rnd.Next(12)), New Size(20, 102)), New Rectangle(New Point(0, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                                g.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 4 + 20, ch_Teki1_1_Py(i) - 20 + 58 - Rnd.Next(12)), New Size(20, 102)), New Rectangle(New Point(20, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                            Else
                                g.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 4, ch_Teki1_1_Py(i) - 20 + 58), New Size(20, 102)), New Rectangle(New Point(0, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                                g.DrawImage(PicSt5_HouTuno0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 4 + 20, ch_Teki1_1_Py(i) - 20 + 58), New Size(20, 102)), New Rectangle(New Point(20, 0), New Size(20, 102)), GraphicsUnit.Pixel)
                            End If
                            g.Dispose()
                            mx.Dispose()
                        End If
                        ' Only slot 33 uses the Sfs2 images. Both Kaihei calls run before any
                        ' coordinate is read.
                        If i = 33 Then
                            Call Teki1_1_Kaihei2_8(i)
                            Call Teki1_1_Kaihei9_10(i)
                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            ' Sfs2_8 and Sfs2_9 are the rearmost layer. They spread by 0.9 * Rt1_2
                            ' plus a fixed 50 pixels and stay at Py - 66 whatever the Rt values.
                            g.DrawImage(PicSt5_Sfs2_8.Image, CInt(ch_Teki1_1_Px(i) - 57 - 72 - 0.9 * ch_Teki1_1_Rt1_2(i) - 50), ch_Teki1_1_Py(i) - 55 - 18 + 7, 144, 362)
                            g.DrawImage(PicSt5_Sfs2_9.Image, CInt(ch_Teki1_1_Px(i) - 57 + 72 + 0.9 * ch_Teki1_1_Rt1_2(i) + 50), ch_Teki1_1_Py(i) - 55 - 18 + 7, 144, 362)
                            ' Unlike the other strips, this one keeps its top fixed 120 pixels
                            ' below the Sfs2_1 copy's top and grows downward by 28 * BkfCnt1_1.
                            ' Width 9.2 * BkfCnt1_1 at X offset 50 - 4.6 * BkfCnt1_1 keeps it
                            ' centered on column 50 of the 100-wide copy, so BkfCnt1_1 = 1 gives a
                            ' 9 by 28 strip. It also follows the copy's 3 * Rt1_3 shift.
                            g.DrawImage(PicSt5_Sfs2_1_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 35 - 50 - 0.5 * ch_Teki1_1_Rt1_2(i) + 4 + 46 - (4.6 * ch_Teki1_1_BkfCnt1_1(i))), ch_Teki1_1_Py(i) - 55 + 73 - 30 + 3 * ch_Teki1_1_Rt1_3(i) + 120, CInt(9.2 * ch_Teki1_1_BkfCnt1_1(i)), 28 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_Sfs2_1.Image, CInt(ch_Teki1_1_Px(i) - 35 - 50 - 0.5 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 55 + 73 - 30 + 3 * ch_Teki1_1_Rt1_3(i), 100, 150)
                            g.DrawImage(PicSt5_Sfs2_1_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 35 + 50 + 0.5 * ch_Teki1_1_Rt1_2(i) + 4 + 46 - (4.6 * ch_Teki1_1_BkfCnt1_1(i))), ch_Teki1_1_Py(i) - 55 + 73 - 30 + 3 * ch_Teki1_1_Rt1_3(i) + 120, CInt(9.2 * ch_Teki1_1_BkfCnt1_1(i)), 28 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_Sfs2_1.Image, CInt(ch_Teki1_1_Px(i) - 35 + 50 + 0.5 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 55 + 73 - 30 + 3 * ch_Teki1_1_Rt1_3(i), 100, 150)
                            ' Sfs2_2 is drawn before the Sfs2_0 copies, so they paint over the
                            ' part of it they overlap; its top is 119 pixels above the central
                            ' Sfs2_0.
                            g.DrawImage(PicSt5_Sfs2_2.Image, ch_Teki1_1_Px(i) - 20, ch_Teki1_1_Py(i) - 55 - 119, 70, 190)
                            g.DrawImage(PicSt5_Sfs2_0.Image, ch_Teki1_1_Px(i) - 20, ch_Teki1_1_Py(i) - 55, 70, 140)
                            g.DrawImage(PicSt5_Sfs2_0.Image, CInt(ch_Teki1_1_Px(i) - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 55 - 18, 70, 140)
                            g.DrawImage(PicSt5_Sfs2_0.Image, CInt(ch_Teki1_1_Px(i) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 55 - 18, 70, 140)
                            ' Graphics g stays open while g1 and g1b draw the turning parts, and
                            ' drawing resumes on g afterwards. All three target the same bitmap,
                            ' so the later g calls land on top of Sfs2_10 and Sfs2_11.
                            Dim g1 As Graphics
                            Dim mx1 As New System.Drawing.Drawing2D.Matrix
                            ' The pivot is 20 across and 25 down from the Sfs2_10 origin, which is
                            ' the center of that 40 by 50 image, so Sfs2_10 turns in place by 1.5
                            ' * Rt1_10 degrees. Sfs2_11 is drawn on the same turned Graphics 7
                            ' across and 35 down, so it swings with it.
                            mx1.RotateAt((1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(i) + 15 + 20, ch_Teki1_1_Py(i) - 55 - 18 + 80 + 25))
                            g1 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g1.Transform = mx1
                            g1.DrawImage(PicSt5_Sfs2_10.Image, CInt(ch_Teki1_1_Px(i) - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(i) + 15), ch_Teki1_1_Py(i) - 55 - 18 + 80, 40, 50)
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                                g1.DrawImage(PicSt5_Sfs2_11.Image, CInt(ch_Teki1_1_Px(i) - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(i) + 15 + 7), ch_Teki1_1_Py(i) - 55 - 18 + 80 + 35 - Rnd.Next(12), 26, 56)
                            Else
                                g1.DrawImage(PicSt5_Sfs2_11.Image, CInt(ch_Teki1_1_Px(i) - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(i) + 15 + 7), ch_Teki1_1_Py(i) - 55 - 18 + 80 + 35, 26, 56)
                            End If
                            g1.Dispose()
                            mx1.Dispose()
                            Dim g1b As Graphics
                            Dim mxb As New System.Drawing.Drawing2D.Matrix
                            ' The right copy turns by the negated angle about the matching point
                            ' on the right Sfs2_0.
                            mxb.RotateAt(-(1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(i) + 15 + 20, ch_Teki1_1_Py(i) - 55 - 18 + 80 + 25))
                            g1b = System.Drawing.Graphics.FromImage(CanvasWork)
                            g1b.Transform = mxb
                            g1b.DrawImage(PicSt5_Sfs2_10.Image, CInt(ch_Teki1_1_Px(i) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(i) + 15), ch_Teki1_1_Py(i) - 55 - 18 + 80, 40, 50)
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                                g1b.DrawImage(PicSt5_Sfs2_11.Image, CInt(ch_Teki1_1_Px(i) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(i) + 15 + 7), ch_Teki1_1_Py(i) - 55 - 18 + 80 + 35 - Rnd.Next(12), 26, 56)
                            Else
                                g1b.DrawImage(PicSt5_Sfs2_11.Image, CInt(ch_Teki1_1_Px(i) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(i) + 15 + 7), ch_Teki1_1_Py(i) - 55 - 18 + 80 + 35, 26, 56)
                            End If
                            g1b.Dispose()
                            mxb.Dispose()
                            ' These last five layers cover the turning parts. Sfs2_3 rises by 5 *
                            ' Rt1_3, Sfs2_4 and Sfs2_5 spread by 0.9 * Rt1_2 plus the same 5 *
                            ' Rt1_3, and Sfs2_6 and Sfs2_7 add a further 5.4 * Rt1_4 of spread.
                            g.DrawImage(PicSt5_Sfs2_3.Image, ch_Teki1_1_Px(i) - 45, ch_Teki1_1_Py(i) - 55 - 119 - 95 + 50 - (5 * ch_Teki1_1_Rt1_3(i)), 120, 190)
                            g.DrawImage(PicSt5_Sfs2_4.Image, CInt(ch_Teki1_1_Px(i) - 30 - 45 - 0.9 * ch_Teki1_1_Rt1_2(i) - (5 * ch_Teki1_1_Rt1_3(i))), ch_Teki1_1_Py(i) - 55 - 18 - 65, 90, 160)
                            g.DrawImage(PicSt5_Sfs2_5.Image, CInt(ch_Teki1_1_Px(i) - 30 + 45 + 0.9 * ch_Teki1_1_Rt1_2(i) + (5 * ch_Teki1_1_Rt1_3(i))), ch_Teki1_1_Py(i) - 55 - 18 - 65, 90, 160)
                            g.DrawImage(PicSt5_Sfs2_6.Image, CInt(ch_Teki1_1_Px(i) - 60 - 75 - 0.9 * ch_Teki1_1_Rt1_2(i) - (5 * ch_Teki1_1_Rt1_3(i)) - (5.4 * ch_Teki1_1_Rt1_4(i))), ch_Teki1_1_Py(i) - 55 - 18 - 65 - 93, 150, 300)
                            g.DrawImage(PicSt5_Sfs2_7.Image, CInt(ch_Teki1_1_Px(i) - 60 + 75 + 0.9 * ch_Teki1_1_Rt1_2(i) + (5 * ch_Teki1_1_Rt1_3(i)) + (5.4 * ch_Teki1_1_Rt1_4(i))), ch_Teki1_1_Py(i) - 55 - 18 - 65 - 93, 150, 300)
                            ' g is disposed only here, after the last layer, because the same
                            ' Graphics drew both the first and the last layers of slot 33.
                            g.Dispose()
                        End If
                        ' Only slot 34 uses the Sfs3 images, and both Kaihei calls run first.
                        ' Besides an inner mirrored Rt1_10 pair, it has a second, outer pair that
                        ' turns the opposite way.
                        If i = 34 Then
                            Call Teki1_1_Kaihei2_8(i)
                            Call Teki1_1_Kaihei9_10(i)
                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            ' The Sfs3_1 copies spread by 0.6 * Rt1_2 and move down by 3 * Rt1_3.
                            ' The inner turning Sfs3_8 pair below is placed from these same
                            ' expressions, so it follows them.
                            g.DrawImage(PicSt5_Sfs3_1.Image, CInt(ch_Teki1_1_Px(i) - 40 - 55 - 0.6 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 20 - 21 - 30 + 3 * ch_Teki1_1_Rt1_3(i), 110, 220)
                            g.DrawImage(PicSt5_Sfs3_1.Image, CInt(ch_Teki1_1_Px(i) - 40 + 55 + 0.6 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 20 - 21 - 30 + 3 * ch_Teki1_1_Rt1_3(i), 110, 220)
                            g.DrawImage(PicSt5_Sfs3_4.Image, CInt(ch_Teki1_1_Px(i) - 56 - 71 - 0.9 * ch_Teki1_1_Rt1_2(i) - (2.9 * ch_Teki1_1_Rt1_3(i))), ch_Teki1_1_Py(i) - 20 - 47 + 12, 142, 84)
                            g.DrawImage(PicSt5_Sfs3_5.Image, CInt(ch_Teki1_1_Px(i) - 56 + 71 + 0.9 * ch_Teki1_1_Rt1_2(i) + (2.9 * ch_Teki1_1_Rt1_3(i))), ch_Teki1_1_Py(i) - 20 - 47 + 12, 142, 84)
                            ' This 14-wide strip at Px + 8 is centered on the base column Px + 15
                            ' and grows upward by 8 * BkfCnt1_1 from a bottom at Py - 11. It is
                            ' drawn before the base, so the base covers its lowest 9 pixels.
                            g.DrawImage(PicSt5_Sfs3_0_Bkf00.Image, ch_Teki1_1_Px(i) + 8, ch_Teki1_1_Py(i) - 20 + 9 - (8 * ch_Teki1_1_BkfCnt1_1(i)), 14, 8 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_HouTuno0_0.Image, ch_Teki1_1_Px(i) - 20, ch_Teki1_1_Py(i) - 20, 70, 70)
                            g.DrawImage(PicSt5_Sfs3_2.Image, CInt(ch_Teki1_1_Px(i) - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 20 - 47, 70, 140)
                            g.DrawImage(PicSt5_Sfs3_2.Image, CInt(ch_Teki1_1_Px(i) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 20 - 47, 70, 140)
                            ' The strip is centered on column 70 of the 140-wide Sfs3_3: X offset
                            ' 70 - 3.1 * BkfCnt1_1, width 6.2 * BkfCnt1_1. It grows upward from 43
                            ' pixels below Sfs3_3's top. Sfs3_3 itself rises by 3 * Rt1_3 and
                            ' spreads by only 0.2 * Rt1_2.
                            g.DrawImage(PicSt5_Sfs3_3_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 55 - 70 - 0.2 * ch_Teki1_1_Rt1_2(i) + 39 + 31 - (3.1 * ch_Teki1_1_BkfCnt1_1(i))), ch_Teki1_1_Py(i) - 20 - 47 - 157 + 30 - (3 * ch_Teki1_1_Rt1_3(i)) + 43 - (19 * ch_Teki1_1_BkfCnt1_1(i)), CInt(6.2 * ch_Teki1_1_BkfCnt1_1(i)), 19 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_Sfs3_3.Image, CInt(ch_Teki1_1_Px(i) - 55 - 70 - 0.2 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 20 - 47 - 157 + 30 - (3 * ch_Teki1_1_Rt1_3(i)), 140, 220)
                            g.DrawImage(PicSt5_Sfs3_3_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 55 + 70 + 0.2 * ch_Teki1_1_Rt1_2(i) + 39 + 31 - (3.1 * ch_Teki1_1_BkfCnt1_1(i))), ch_Teki1_1_Py(i) - 20 - 47 - 157 + 30 - (3 * ch_Teki1_1_Rt1_3(i)) + 43 - (19 * ch_Teki1_1_BkfCnt1_1(i)), CInt(6.2 * ch_Teki1_1_BkfCnt1_1(i)), 19 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_Sfs3_3.Image, CInt(ch_Teki1_1_Px(i) - 55 + 70 + 0.2 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 20 - 47 - 157 + 30 - (3 * ch_Teki1_1_Rt1_3(i)), 140, 220)
                            ' Sfs3_6 and the Sfs3_1 copies after it share the spread 0.9 * Rt1_2 +
                            ' 2.9 * Rt1_3 + 8 * Rt1_4. That makes Rt1_4 the fastest-moving spread
                            ' term in this slot.
                            g.DrawImage(PicSt5_Sfs3_6.Image, CInt(ch_Teki1_1_Px(i) - 40 - 55 - 0.9 * ch_Teki1_1_Rt1_2(i) - (2.9 * ch_Teki1_1_Rt1_3(i)) - (8 * ch_Teki1_1_Rt1_4(i)) + 25), ch_Teki1_1_Py(i) - 20 - 47 + 12 - 81 + 179, 60, 240)
                            g.DrawImage(PicSt5_Sfs3_6.Image, CInt(ch_Teki1_1_Px(i) - 40 + 55 + 0.9 * ch_Teki1_1_Rt1_2(i) + (2.9 * ch_Teki1_1_Rt1_3(i)) + (8 * ch_Teki1_1_Rt1_4(i)) + 25), ch_Teki1_1_Py(i) - 20 - 47 + 12 - 81 + 179, 60, 240)
                            ' This strip is a fixed 28 pixels wide, 42 pixels into the Sfs3_1
                            ' copy. Its height 19 * BkfCnt1_1 grows upward from 37 pixels below
                            ' the copy's top, and it is drawn first so the copy covers it.
                            g.DrawImage(PicSt5_Sfs3_1_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 40 - 55 - 0.9 * ch_Teki1_1_Rt1_2(i) - (2.9 * ch_Teki1_1_Rt1_3(i)) - (8 * ch_Teki1_1_Rt1_4(i)) + 14 + 28), ch_Teki1_1_Py(i) - 20 - 47 + 12 - 81 + 37 - (19 * ch_Teki1_1_BkfCnt1_1(i)), 28, 19 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_Sfs3_1.Image, CInt(ch_Teki1_1_Px(i) - 40 - 55 - 0.9 * ch_Teki1_1_Rt1_2(i) - (2.9 * ch_Teki1_1_Rt1_3(i)) - (8 * ch_Teki1_1_Rt1_4(i))), ch_Teki1_1_Py(i) - 20 - 47 + 12 - 81, 110, 220)
                            g.DrawImage(PicSt5_Sfs3_1_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 40 + 55 + 0.9 * ch_Teki1_1_Rt1_2(i) + (2.9 * ch_Teki1_1_Rt1_3(i)) + (8 * ch_Teki1_1_Rt1_4(i)) + 14 + 28), ch_Teki1_1_Py(i) - 20 - 47 + 12 - 81 + 37 - (19 * ch_Teki1_1_BkfCnt1_1(i)), 28, 19 * ch_Teki1_1_BkfCnt1_1(i))
                            g.DrawImage(PicSt5_Sfs3_1.Image, CInt(ch_Teki1_1_Px(i) - 40 + 55 + 0.9 * ch_Teki1_1_Rt1_2(i) + (2.9 * ch_Teki1_1_Rt1_3(i)) + (8 * ch_Teki1_1_Rt1_4(i))), ch_Teki1_1_Py(i) - 20 - 47 + 12 - 81, 110, 220)
                            ' Sfs3_7 is the outermost 200 by 100 pair. It takes 3.4 * Rt1_4
                            ' against 8 for Sfs3_6, so the two layers slide against each other as
                            ' Rt1_4 changes.
                            g.DrawImage(PicSt5_Sfs3_7.Image, CInt(ch_Teki1_1_Px(i) - 85 - 100 - 0.9 * ch_Teki1_1_Rt1_2(i) - (2.9 * ch_Teki1_1_Rt1_3(i)) - (3.4 * ch_Teki1_1_Rt1_4(i))), ch_Teki1_1_Py(i) - 20 - 47 + 12 - 81 + 22, 200, 100)
                            g.DrawImage(PicSt5_Sfs3_7.Image, CInt(ch_Teki1_1_Px(i) - 85 + 100 + 0.9 * ch_Teki1_1_Rt1_2(i) + (2.9 * ch_Teki1_1_Rt1_3(i)) + (3.4 * ch_Teki1_1_Rt1_4(i))), ch_Teki1_1_Py(i) - 20 - 47 + 12 - 81 + 22, 200, 100)
                            g.Dispose()
                            Dim g1 As Graphics
                            Dim mx1 As New System.Drawing.Drawing2D.Matrix
                            ' The pivot is the center of the 70 by 70 Sfs3_8, placed 20 across and
                            ' 124 down from the inner Sfs3_1 copy. Sfs3_8 turns in place by 1.5 *
                            ' Rt1_10 degrees and carries Sfs3_10 with it.
                            mx1.RotateAt((1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 40 - 55 - 0.6 * ch_Teki1_1_Rt1_2(i) + 20 + 35, ch_Teki1_1_Py(i) - 20 - 21 - 30 + 3 * ch_Teki1_1_Rt1_3(i) + 124 + 35))
                            g1 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g1.Transform = mx1
                            g1.DrawImage(PicSt5_Sfs3_8.Image, CInt(ch_Teki1_1_Px(i) - 40 - 55 - 0.6 * ch_Teki1_1_Rt1_2(i) + 20), ch_Teki1_1_Py(i) - 20 - 21 - 30 + 3 * ch_Teki1_1_Rt1_3(i) + 124, 70, 70)
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                                g1.DrawImage(PicSt5_Sfs3_10.Image, CInt(ch_Teki1_1_Px(i) - 40 - 55 - 0.6 * ch_Teki1_1_Rt1_2(i) + 20 + 13), ch_Teki1_1_Py(i) - 20 - 21 - 30 + 3 * ch_Teki1_1_Rt1_3(i) + 124 + 43 - Rnd.Next(12), 44, 62)
                            Else
                                g1.DrawImage(PicSt5_Sfs3_10.Image, CInt(ch_Teki1_1_Px(i) - 40 - 55 - 0.6 * ch_Teki1_1_Rt1_2(i) + 20 + 13), ch_Teki1_1_Py(i) - 20 - 21 - 30 + 3 * ch_Teki1_1_Rt1_3(i) + 124 + 43, 44, 62)
                            End If
                            g1.Dispose()
                            mx1.Dispose()
                            Dim g1b As Graphics
                            Dim mxb As New System.Drawing.Drawing2D.Matrix
                            mxb.RotateAt(-(1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 40 + 55 + 0.6 * ch_Teki1_1_Rt1_2(i) + 20 + 35, ch_Teki1_1_Py(i) - 20 - 21 - 30 + 3 * ch_Teki1_1_Rt1_3(i) + 124 + 35))
                            g1b = System.Drawing.Graphics.FromImage(CanvasWork)
                            g1b.Transform = mxb
                            g1b.DrawImage(PicSt5_Sfs3_8.Image, CInt(ch_Teki1_1_Px(i) - 40 + 55 + 0.6 * ch_Teki1_1_Rt1_2(i) + 20), ch_Teki1_1_Py(i) - 20 - 21 - 30 + 3 * ch_Teki1_1_Rt1_3(i) + 124, 70, 70)
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                                g1b.DrawImage(PicSt5_Sfs3_10.Image, CInt(ch_Teki1_1_Px(i) - 40 + 55 + 0.6 * ch_Teki1_1_Rt1_2(i) + 20 + 13), ch_Teki1_1_Py(i) - 20 - 21 - 30 + 3 * ch_Teki1_1_Rt1_3(i) + 124 + 43 - Rnd.Next(12), 44, 62)
                            Else
                                g1b.DrawImage(PicSt5_Sfs3_10.Image, CInt(ch_Teki1_1_Px(i) - 40 + 55 + 0.6 * ch_Teki1_1_Rt1_2(i) + 20 + 13), ch_Teki1_1_Py(i) - 20 - 21 - 30 + 3 * ch_Teki1_1_Rt1_3(i) + 124 + 43, 44, 62)
                            End If
                            g1b.Dispose()
                            mxb.Dispose()
                            Dim g2 As Graphics
                            Dim mx2 As New System.Drawing.Drawing2D.Matrix
                            ' The outer pair sits on Sfs3_7, with Sfs3_8 drawn 65 across and 29
                            ' down, and turns opposite to the inner pair: the left copy by -1.5 *
                            ' Rt1_10, the right copy by +1.5 * Rt1_10.
                            mx2.RotateAt(-(1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 85 - 100 - 0.9 * ch_Teki1_1_Rt1_2(i) - (2.9 * ch_Teki1_1_Rt1_3(i)) - (3.4 * ch_Teki1_1_Rt1_4(i)) + 65 + 35, ch_Teki1_1_Py(i) - 20 - 47 + 12 - 81 + 22 + 29 + 35))
                            g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g2.Transform = mx2
                            g2.DrawImage(PicSt5_Sfs3_8.Image, CInt(ch_Teki1_1_Px(i) - 85 - 100 - 0.9 * ch_Teki1_1_Rt1_2(i) - (2.9 * ch_Teki1_1_Rt1_3(i)) - (3.4 * ch_Teki1_1_Rt1_4(i)) + 65), ch_Teki1_1_Py(i) - 20 - 47 + 12 - 81 + 22 + 29, 70, 70)
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                                ' Sfs3_9 hangs 48 pixels below the outer Sfs3_8's top, whereas the
                                ' inner Sfs3_10 hangs 43 below. Both get the same Py-band random
                                ' lift.
                                g2.DrawImage(PicSt5_Sfs3_9.Image, CInt(ch_Teki1_1_Px(i) - 85 - 100 - 0.9 * ch_Teki1_1_Rt1_2(i) - (2.9 * ch_Teki1_1_Rt1_3(i)) - (3.4 * ch_Teki1_1_Rt1_4(i)) + 65 + 13), ch_Teki1_1_Py(i) - 20 - 47 + 12 - 81 + 22 + 29 + 48 - Rnd.Next(12), 44, 66)
                            Else
                                g2.DrawImage(PicSt5_Sfs3_9.Image, CInt(ch_Teki1_1_Px(i) - 85 - 100 - 0.9 * ch_Teki1_1_Rt1_2(i) - (2.9 * ch_Teki1_1_Rt1_3(i)) - (3.4 * ch_Teki1_1_Rt1_4(i)) + 65 + 13), ch_Teki1_1_Py(i) - 20 - 47 + 12 - 81 + 22 + 29 + 48, 44, 66)
                            End If
                            g2.Dispose()
                            mx2.Dispose()
                            Dim g2b As Graphics
                            Dim mx2b As New System.Drawing.Drawing2D.Matrix
                            mx2b.RotateAt((1.5 * ch_Teki1_1_Rt1_10(i)), New Point(ch_Teki1_1_Px(i) - 85 + 100 + 0.9 * ch_Teki1_1_Rt1_2(i) + (2.9 * ch_Teki1_1_Rt1_3(i)) + (3.4 * ch_Teki1_1_Rt1_4(i)) + 65 + 35, ch_Teki1_1_Py(i) - 20 - 47 + 12 - 81 + 22 + 29 + 35))
                            g2b = System.Drawing.Graphics.FromImage(CanvasWork)
                            g2b.Transform = mx2b
                            g2b.DrawImage(PicSt5_Sfs3_8.Image, CInt(ch_Teki1_1_Px(i) - 85 + 100 + 0.9 * ch_Teki1_1_Rt1_2(i) + (2.9 * ch_Teki1_1_Rt1_3(i)) + (3.4 * ch_Teki1_1_Rt1_4(i)) + 65), ch_Teki1_1_Py(i) - 20 - 47 + 12 - 81 + 22 + 29, 70, 70)
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                                g2b.DrawImage(PicSt5_Sfs3_9.Image, CInt(ch_Teki1_1_Px(i) - 85 + 100 + 0.9 * ch_Teki1_1_Rt1_2(i) + (2.9 * ch_Teki1_1_Rt1_3(i)) + (3.4 * ch_Teki1_1_Rt1_4(i)) + 65 + 13), ch_Teki1_1_Py(i) - 20 - 47 + 12 - 81 + 22 + 29 + 48 - Rnd.Next(12), 44, 66)
                            Else
                                g2b.DrawImage(PicSt5_Sfs3_9.Image, CInt(ch_Teki1_1_Px(i) - 85 + 100 + 0.9 * ch_Teki1_1_Rt1_2(i) + (2.9 * ch_Teki1_1_Rt1_3(i)) + (3.4 * ch_Teki1_1_Rt1_4(i)) + 65 + 13), ch_Teki1_1_Py(i) - 20 - 47 + 12 - 81 + 22 + 29 + 48, 44, 66)
                            End If
                            g2b.Dispose()
                            mx2b.Dispose()
                        End If
                        ' Slot 56 runs both Kaihei calls, as the other large layouts do, then
                        ' passes CanvasWork and the index to DisplayTeki_0_56_St5_Fbs_No5, which
                        ' does all of its drawing.
                        If i = 56 Then
                            Call Teki1_1_Kaihei2_8(i)
                            Call Teki1_1_Kaihei9_10(i)
                            Call DisplayTeki_0_56_St5_Fbs_No5(CanvasWork, i)
                        End If
                    End If

                    ' This test comes after the drawing block rather than serving as its Else. It
                    ' therefore applies to any active slot with a positive BonBon value, including
                    ' indexes 35 to 55, which have no layout above.
                    If ch_Teki1_1_BonBon(i) > 0 Then
                        Call Ptn_ch_Teki1_1_BonBon_Cnt(i)
                    End If

                End If
            Next
        End If

    End Sub
End Class
