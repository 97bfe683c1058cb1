' Draws one multi-part figure onto the caller's bitmap, taking position and pose from element
' ti1_1 of the ch_Teki1_1_* arrays. Each part is placed relative to (Px, Py), pushed sideways by
' multiples of Rt1_2, Rt1_3 and Rt1_4, and turned by a multiple of Rt1_10 around a pivot on that
' part. BkfCnt1_1 shrinks two kinds of bar images. Every draw paints over earlier ones, so the
' call order sets the stacking. Each rotated part gets its own Graphics on the same bitmap, so one
' part's transform never reaches another, and all of them are disposed at the end.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' IxvoVik  Form1.vb

    '-------------------------------------------------------------
    Private Sub DisplayTeki_0_56_St5_Fbs_No5(ByVal CanvasWork As Bitmap, _
                                             ByVal ti1_1 As Integer)
        '-------------------------------------------------------------


        '【Ｆｂｓ５】の描画　No5

        '--------------------------------------------------------------------------------------------------------------------------------

        Dim myMat2 As New System.Drawing.Drawing2D.Matrix()

        ' RotateAt takes degrees, and on a y-down bitmap a negative angle turns the part
        ' counter-clockwise. The pivot x is the draw x plus the image width of 72, and the pivot y
        ' equals the draw y, so this piece swings about its top-right corner. With Option Strict
        ' Off, the Double sums passed to New Point are narrowed to Integer by rounding.
        myMat2.RotateAt(-ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 21 - 36 - 0.2 * ch_Teki1_1_Rt1_2(ti1_1) - 0.9 * ch_Teki1_1_Rt1_3(ti1_1) + 72, ch_Teki1_1_Py(ti1_1) - 20 + 45 + 33 - 50 + 5 * ch_Teki1_1_Rt1_3(ti1_1)))

        ' A separate Graphics per rotated part means each Transform stays set only for the draws
        ' made through that object.
        Dim GrW2 As Graphics
        GrW2 = Graphics.FromImage(CanvasWork)

        ' The transform must be set before DrawImage, because it applies only to drawing done
        ' after it is assigned.
        GrW2.Transform = myMat2
        GrW2.DrawImage(PicSt5_Fbs4_2.Image, CSng(ch_Teki1_1_Px(ti1_1) - 21 - 36 - 0.2 * ch_Teki1_1_Rt1_2(ti1_1) - 0.9 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 20 + 45 + 33 - 50 + 5 * ch_Teki1_1_Rt1_3(ti1_1), 72, 110)

        '--------------------------------------------------------------------------------------------------------------------------------

        Dim myMat2_3 As New System.Drawing.Drawing2D.Matrix()

        ' This is the mirror of the piece above. Its pivot is its top-left corner, so both pieces
        ' turn about the shared inner edge. With Rt1_2 = Rt1_3 = 0, the left piece spans Px-57 to
        ' Px+15 and this one spans Px+15 to Px+87.
        myMat2_3.RotateAt(-ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 21 + 36 + 0.2 * ch_Teki1_1_Rt1_2(ti1_1) + 0.9 * ch_Teki1_1_Rt1_3(ti1_1), ch_Teki1_1_Py(ti1_1) - 20 + 45 + 33 - 50 + 5 * ch_Teki1_1_Rt1_3(ti1_1)))

        Dim GrW2_3 As Graphics
        GrW2_3 = Graphics.FromImage(CanvasWork)

        GrW2_3.Transform = myMat2_3
        GrW2_3.DrawImage(PicSt5_Fbs4_3.Image, CSng(ch_Teki1_1_Px(ti1_1) - 21 + 36 + 0.2 * ch_Teki1_1_Rt1_2(ti1_1) + 0.9 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 20 + 45 + 33 - 50 + 5 * ch_Teki1_1_Rt1_3(ti1_1), 72, 110)

        '--------------------------------------------------------------------------------------------------------------------------------

        Dim myMat2_3_take As New System.Drawing.Drawing2D.Matrix()

        ' Pivot is the centre of the 60x60 image (draw x + 30, draw y + 30), and the part turns at
        ' half the Rt1_10 angle. Rt1_3 moves this pair down by 3 per unit, while the pair above
        ' moves by 5 per unit.
        myMat2_3_take.RotateAt(-0.5 * ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 15 - 30 - 0.2 * ch_Teki1_1_Rt1_2(ti1_1) + 30, ch_Teki1_1_Py(ti1_1) - 20 + 45 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1) + 30))

        Dim GrW2_3_take As Graphics
        GrW2_3_take = Graphics.FromImage(CanvasWork)

        GrW2_3_take.Transform = myMat2_3_take
        GrW2_3_take.DrawImage(PicSt5_Fbs4_1.Image, CSng(ch_Teki1_1_Px(ti1_1) - 15 - 30 - 0.2 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 20 + 45 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1), 60, 60)

        '-------------------------------------------------------------------------------------------------------------

        Dim myMat2_3_take2 As New System.Drawing.Drawing2D.Matrix()

        ' Right copy of the same image. At Rt1_2 = 0 it spans Px+15 to Px+75 and the left copy
        ' spans Px-45 to Px+15, so they meet at x = Px+15.
        myMat2_3_take2.RotateAt(-0.5 * ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 15 + 30 + 0.2 * ch_Teki1_1_Rt1_2(ti1_1) + 30, ch_Teki1_1_Py(ti1_1) - 20 + 45 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1) + 30))

        Dim GrW2_3_take2 As Graphics
        GrW2_3_take2 = Graphics.FromImage(CanvasWork)

        GrW2_3_take2.Transform = myMat2_3_take2
        GrW2_3_take2.DrawImage(PicSt5_Fbs4_1.Image, CSng(ch_Teki1_1_Px(ti1_1) - 15 + 30 + 0.2 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 20 + 45 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1), 60, 60)
        '-------------------------------------------------------------------------------------------------------------

        Dim GrW_houtuno As Graphics
        '-------------------------------------------------------------------------------------------------------------

        GrW_houtuno = Graphics.FromImage(CanvasWork)
        ' These three 70x70 copies have no transform, so they are drawn axis-aligned. The centre
        ' copy spans Px-20 to Px+50, which puts its middle at Px+15, the axis that every
        ' left/right pair in this method is balanced about.
        GrW_houtuno.DrawImage(PicSt5_HouTuno0_0.Image, ch_Teki1_1_Px(ti1_1) - 20, ch_Teki1_1_Py(ti1_1) - 20, 70, 70)
        ' The side copies sit 24 higher than the centre one and move outward by 1.1 per unit of
        ' Rt1_2. For example, Rt1_2 = 10 puts the left copy at x = Px-66 and the right one at
        ' Px+26.
        GrW_houtuno.DrawImage(PicSt5_HouTuno0_0.Image, CSng(ch_Teki1_1_Px(ti1_1) - 20 - 35 - 1.1 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 20 - 24, 70, 70)
        GrW_houtuno.DrawImage(PicSt5_HouTuno0_0.Image, CSng(ch_Teki1_1_Px(ti1_1) - 20 + 35 + 1.1 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 20 - 24, 70, 70)
        '-------------------------------------------------------------------------------------------------------------

        Dim myMat2_3_4 As New System.Drawing.Drawing2D.Matrix()

        ' Pivot is the centre of the 70x140 image, and the part turns at +0.5 times Rt1_10. The
        ' Rt1_3 term (3.4 per unit) widens the gap between this pair far more than it widens the
        ' inner pieces (0.9 per unit).
        myMat2_3_4.RotateAt(+0.5 * ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 20 - 35 - 1.1 * ch_Teki1_1_Rt1_2(ti1_1) - 3.4 * ch_Teki1_1_Rt1_3(ti1_1) + 35, ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 + 70))

        Dim GrW2_3_4 As Graphics
        GrW2_3_4 = Graphics.FromImage(CanvasWork)

        GrW2_3_4.Transform = myMat2_3_4
        GrW2_3_4.DrawImage(PicSt5_Fbs4_4.Image, CSng(ch_Teki1_1_Px(ti1_1) - 20 - 35 - 1.1 * ch_Teki1_1_Rt1_2(ti1_1) - 3.4 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84, 70, 140)

        '--------------------------------------------------------------------------------------------------------------------------------

        Dim myMat2_3_5 As New System.Drawing.Drawing2D.Matrix()

        ' Right counterpart. Its pivot is also the image centre, so both copies of PicSt5_Fbs4_4
        ' spin in place by the same angle rather than mirroring each other's rotation.
        myMat2_3_5.RotateAt(+0.5 * ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 20 + 35 + 1.1 * ch_Teki1_1_Rt1_2(ti1_1) + 3.4 * ch_Teki1_1_Rt1_3(ti1_1) + 35, ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 + 70))

        Dim GrW2_3_5 As Graphics
        GrW2_3_5 = Graphics.FromImage(CanvasWork)

        GrW2_3_5.Transform = myMat2_3_5
        GrW2_3_5.DrawImage(PicSt5_Fbs4_4.Image, CSng(ch_Teki1_1_Px(ti1_1) - 20 + 35 + 1.1 * ch_Teki1_1_Rt1_2(ti1_1) + 3.4 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84, 70, 140)

        '-------------------------------------------------------------------------------------------------------------

        Dim GrW__PicSt5_Fbs4_12 As Graphics
        '-------------------------------------------------------------------------------------------------------------

        GrW__PicSt5_Fbs4_12 = Graphics.FromImage(CanvasWork)
        ' No transform on this one. The x sum reduces to Px-96 minus the spread terms, which puts
        ' the centre of the 80-wide image at Px-56 minus the spread, the mirror of the right
        ' copy's centre about Px+15.
        GrW__PicSt5_Fbs4_12.DrawImage(PicSt5_Fbs4_12.Image, CSng(ch_Teki1_1_Px(ti1_1) - 25 - 40 - 1.1 * ch_Teki1_1_Rt1_2(ti1_1) - 3.4 * ch_Teki1_1_Rt1_3(ti1_1) - 2.6 * ch_Teki1_1_Rt1_4(ti1_1) - 31), ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 + 15 + 38, 80, 158)
        '-------------------------------------------------------------------------------------------------------------
        'GrW__PicSt5_Fbs4_13

        Dim GrW__PicSt5_Fbs4_13 As Graphics
        '-------------------------------------------------------------------------------------------------------------

        GrW__PicSt5_Fbs4_13 = Graphics.FromImage(CanvasWork)
        ' Right counterpart at Px+46 plus the same spread terms. Rt1_4 adds 2.6 per unit to each
        ' side.
        GrW__PicSt5_Fbs4_13.DrawImage(PicSt5_Fbs4_13.Image, CSng(ch_Teki1_1_Px(ti1_1) - 25 + 40 + 1.1 * ch_Teki1_1_Rt1_2(ti1_1) + 3.4 * ch_Teki1_1_Rt1_3(ti1_1) + 2.6 * ch_Teki1_1_Rt1_4(ti1_1) + 31), ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 + 15 + 38, 80, 158)

        '-------------------------------------------------------------------------------------------------------------

        Dim myMatPic_Fbs4_14 As New System.Drawing.Drawing2D.Matrix()

        ' The y sum reduces to Py+33. The pivot is the top-centre of the 60x200 image (draw x +
        ' 30, same y), so the part hangs from its top edge and turns at 1.4 times Rt1_10, the
        ' largest factor in this method.
        myMatPic_Fbs4_14.RotateAt(+1.4 * ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 15 - 30 - 1.1 * ch_Teki1_1_Rt1_2(ti1_1) - 3.4 * ch_Teki1_1_Rt1_3(ti1_1) - 2.6 * ch_Teki1_1_Rt1_4(ti1_1) - 31 - 35 + 30, ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 + 15 + 38 + 108))

        Dim GrWPic_Fbs4_14 As Graphics
        GrWPic_Fbs4_14 = Graphics.FromImage(CanvasWork)

        GrWPic_Fbs4_14.Transform = myMatPic_Fbs4_14
        GrWPic_Fbs4_14.DrawImage(PicSt5_Fbs4_14.Image, CSng(ch_Teki1_1_Px(ti1_1) - 15 - 30 - 1.1 * ch_Teki1_1_Rt1_2(ti1_1) - 3.4 * ch_Teki1_1_Rt1_3(ti1_1) - 2.6 * ch_Teki1_1_Rt1_4(ti1_1) - 31 - 35), ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 + 15 + 38 + 108, 60, 200)

        '-------------------------------------------------------------------------------------------------------------

        Dim myMatPic_Fbs4_14_1 As New System.Drawing.Drawing2D.Matrix()

        ' Right copy of PicSt5_Fbs4_14. It also hangs from its top-centre and turns by the same
        ' signed angle as the left copy.
        myMatPic_Fbs4_14_1.RotateAt(+1.4 * ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 15 + 30 + 1.1 * ch_Teki1_1_Rt1_2(ti1_1) + 3.4 * ch_Teki1_1_Rt1_3(ti1_1) + 2.6 * ch_Teki1_1_Rt1_4(ti1_1) + 31 + 35 + 30, ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 + 15 + 38 + 108))

        Dim GrWPic_Fbs4_14_1 As Graphics
        GrWPic_Fbs4_14_1 = Graphics.FromImage(CanvasWork)

        GrWPic_Fbs4_14_1.Transform = myMatPic_Fbs4_14_1
        GrWPic_Fbs4_14_1.DrawImage(PicSt5_Fbs4_14.Image, CSng(ch_Teki1_1_Px(ti1_1) - 15 + 30 + 1.1 * ch_Teki1_1_Rt1_2(ti1_1) + 3.4 * ch_Teki1_1_Rt1_3(ti1_1) + 2.6 * ch_Teki1_1_Rt1_4(ti1_1) + 31 + 35), ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 + 15 + 38 + 108, 60, 200)
        '-------------------------------------------------------------------------------------------------------------


        Dim myMatPic_Fbs4_10 As New System.Drawing.Drawing2D.Matrix()

        ' Pivot x is the draw x plus 240, the full width, so this 240x90 image turns about its
        ' right edge. The pivot y is 45 below its top, its vertical middle. It turns by exactly
        ' Rt1_10.
        myMatPic_Fbs4_10.RotateAt(ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 105 - 120 - 1.1 * ch_Teki1_1_Rt1_2(ti1_1) - 3.4 * ch_Teki1_1_Rt1_3(ti1_1) - 2.6 * ch_Teki1_1_Rt1_4(ti1_1) + 240, ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 + 15 + 45))

        Dim GrWPic_Fbs4_10 As Graphics
        GrWPic_Fbs4_10 = Graphics.FromImage(CanvasWork)

        GrWPic_Fbs4_10.Transform = myMatPic_Fbs4_10
        ' The y sum reduces to Py-113.
        GrWPic_Fbs4_10.DrawImage(PicSt5_Fbs4_10.Image, CSng(ch_Teki1_1_Px(ti1_1) - 105 - 120 - 1.1 * ch_Teki1_1_Rt1_2(ti1_1) - 3.4 * ch_Teki1_1_Rt1_3(ti1_1) - 2.6 * ch_Teki1_1_Rt1_4(ti1_1)), ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 + 15, 240, 90)


        '-------------------------------------------------------------------------------------------------------------

        Dim myMatPic_Fbs4_11 As New System.Drawing.Drawing2D.Matrix()

        ' Pivot x equals this image's own draw x, so the right copy turns about its left edge.
        ' Both copies pivot on their inner edges and turn by the same positive angle.
        myMatPic_Fbs4_11.RotateAt(ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 105 + 120 + 1.1 * ch_Teki1_1_Rt1_2(ti1_1) + 3.4 * ch_Teki1_1_Rt1_3(ti1_1) + 2.6 * ch_Teki1_1_Rt1_4(ti1_1), ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 + 15 + 45))

        Dim GrWPic_Fbs4_11 As Graphics
        GrWPic_Fbs4_11 = Graphics.FromImage(CanvasWork)

        GrWPic_Fbs4_11.Transform = myMatPic_Fbs4_11
        GrWPic_Fbs4_11.DrawImage(PicSt5_Fbs4_11.Image, CSng(ch_Teki1_1_Px(ti1_1) - 105 + 120 + 1.1 * ch_Teki1_1_Rt1_2(ti1_1) + 3.4 * ch_Teki1_1_Rt1_3(ti1_1) + 2.6 * ch_Teki1_1_Rt1_4(ti1_1)), ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 + 15, 240, 90)
        '-------------------------------------------------------------------------------------------------------------

        Dim myMat2_3_7_000 As New System.Drawing.Drawing2D.Matrix()

        ' Pivot (Px+15, Py-46) is on the shared centre axis and lies 20 below the top of the 50x60
        ' image drawn through this Graphics.
        myMat2_3_7_000.RotateAt(-ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 10 + 25, ch_Teki1_1_Py(ti1_1) - 20 - 46 + 20))


        Dim GrW2_3_7_000 As Graphics
        GrW2_3_7_000 = Graphics.FromImage(CanvasWork)

        GrW2_3_7_000.Transform = myMat2_3_7_000
        ' The bar's bottom stays fixed at Py-56 while its height, 80 - 8 * BkfCnt1_1, shrinks from
        ' the top. For example, BkfCnt1_1 = 5 gives y = Py-96 and height 40, and 10 gives height
        ' 0. The x of Px+1 and width 28 centre the bar on Px+15.
        GrW2_3_7_000.DrawImage(PicSt5_Fbs4_6_Bkf00.Image, ch_Teki1_1_Px(ti1_1) + 1, ch_Teki1_1_Py(ti1_1) - 20 - 46 + 10 - 80 + 8 * ch_Teki1_1_BkfCnt1_1(ti1_1), 28, 80 - 8 * ch_Teki1_1_BkfCnt1_1(ti1_1)) ' Bkf00
        ' Drawn after the bar so that it covers the bar's lower end, since the bar ends 10 below
        ' this image's top at Py-66.
        GrW2_3_7_000.DrawImage(PicSt5_Fbs4_6.Image, ch_Teki1_1_Px(ti1_1) - 10, ch_Teki1_1_Py(ti1_1) - 20 - 46, 50, 60)

        '--------------------------------------------------------------------------------------------------------------------------------
        Dim myMat2_3_7 As New System.Drawing.Drawing2D.Matrix()

        ' The y sum reduces to Py-153. The pivot is the centre of the 70x160 image, and this pair
        ' spreads by 1.5 per unit of Rt1_3, less than PicSt5_Fbs4_4 does.
        myMat2_3_7.RotateAt(+1.1 * ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 20 - 35 - 1.1 * ch_Teki1_1_Rt1_2(ti1_1) - 1.5 * ch_Teki1_1_Rt1_3(ti1_1) + 35, ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 - 25 + 80))

        Dim GrW2_3_7 As Graphics
        GrW2_3_7 = Graphics.FromImage(CanvasWork)

        GrW2_3_7.Transform = myMat2_3_7
        GrW2_3_7.DrawImage(PicSt5_Fbs4_5.Image, CSng(ch_Teki1_1_Px(ti1_1) - 20 - 35 - 1.1 * ch_Teki1_1_Rt1_2(ti1_1) - 1.5 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 - 25, 70, 160)

        '--------------------------------------------------------------------------------------------------------------------------------
        Dim myMat2_3_7_2 As New System.Drawing.Drawing2D.Matrix()

        ' Right copy. It uses the same +1.1 angle and the same centre-pivot rule.
        myMat2_3_7_2.RotateAt(+1.1 * ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 20 + 35 + 1.1 * ch_Teki1_1_Rt1_2(ti1_1) + 1.5 * ch_Teki1_1_Rt1_3(ti1_1) + 35, ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 - 25 + 80))

        Dim GrW2_3_7_2 As Graphics
        GrW2_3_7_2 = Graphics.FromImage(CanvasWork)

        GrW2_3_7_2.Transform = myMat2_3_7_2
        GrW2_3_7_2.DrawImage(PicSt5_Fbs4_5.Image, CSng(ch_Teki1_1_Px(ti1_1) - 20 + 35 + 1.1 * ch_Teki1_1_Rt1_2(ti1_1) + 1.5 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 - 25, 70, 160)
        '--------------------------------------------------------------------------------------------------------------------------------
        Dim myMat2_3_7_2_1 As New System.Drawing.Drawing2D.Matrix()

        ' Pivot x is the image's horizontal centre (draw x + 60 of 120), and pivot y is 160 below
        ' its top at Py-248. The part turns at -1.1 times Rt1_10, opposite in sign to the pair
        ' above it.
        myMat2_3_7_2_1.RotateAt(-1.1 * ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 45 - 60 - 1.1 * ch_Teki1_1_Rt1_2(ti1_1) - 1.5 * ch_Teki1_1_Rt1_3(ti1_1) - 3.2 * ch_Teki1_1_Rt1_4(ti1_1) + 60, ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 - 25 - 95 + 160))

        Dim GrW2_3_7_2_1 As Graphics
        GrW2_3_7_2_1 = Graphics.FromImage(CanvasWork)

        GrW2_3_7_2_1.Transform = myMat2_3_7_2_1
        ' The bar stays centred on the pivot x, because its left edge moves in by 2.2 per unit of
        ' BkfCnt1_1 while its width of 44 - 4.4 * BkfCnt1_1 shrinks by twice that. Its bottom
        ' stays at Py-222, 26 below the arm image's top. For example, BkfCnt1_1 = 5 gives width
        ' 22, height 70 and top Py-292.
        GrW2_3_7_2_1.DrawImage(PicSt5_Fbs4_7_Bkf00.Image, CSng(ch_Teki1_1_Px(ti1_1) - 45 - 60 - 1.1 * ch_Teki1_1_Rt1_2(ti1_1) - 1.5 * ch_Teki1_1_Rt1_3(ti1_1) - 3.2 * ch_Teki1_1_Rt1_4(ti1_1) + 60 - 22 + 2.2 * ch_Teki1_1_BkfCnt1_1(ti1_1)), ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 - 25 - 95 + 26 - 140 + 14 * ch_Teki1_1_BkfCnt1_1(ti1_1), CSng(44 - 4.4 * ch_Teki1_1_BkfCnt1_1(ti1_1)), 140 - 14 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        ' Drawn after the bar through the same transform, so the 120x280 image covers the bar
        ' where they overlap. This Graphics is used again below to draw PicSt5_Fbs4_8, so that
        ' piece turns with this part.
        GrW2_3_7_2_1.DrawImage(PicSt5_Fbs4_7.Image, CSng(ch_Teki1_1_Px(ti1_1) - 45 - 60 - 1.1 * ch_Teki1_1_Rt1_2(ti1_1) - 1.5 * ch_Teki1_1_Rt1_3(ti1_1) - 3.2 * ch_Teki1_1_Rt1_4(ti1_1)), ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 - 25 - 95, 120, 280)
        '--------------------------------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------------------
        Dim myMat2_3_7_2_1_2 As New System.Drawing.Drawing2D.Matrix()

        ' Right counterpart. Its pivot is the centre x of its own 120-wide image, Px+75 plus the
        ' spread, and it uses the same -1.1 angle.
        myMat2_3_7_2_1_2.RotateAt(-1.1 * ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 45 + 60 + 1.1 * ch_Teki1_1_Rt1_2(ti1_1) + 1.5 * ch_Teki1_1_Rt1_3(ti1_1) + 3.2 * ch_Teki1_1_Rt1_4(ti1_1) + 60, ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 - 25 - 95 + 160))

        Dim GrW2_3_7_2_1_2 As Graphics
        GrW2_3_7_2_1_2 = Graphics.FromImage(CanvasWork)

        GrW2_3_7_2_1_2.Transform = myMat2_3_7_2_1_2
        ' Same shrinking-bar arithmetic as the left side, anchored to the right image's centre x.
        GrW2_3_7_2_1_2.DrawImage(PicSt5_Fbs4_7_Bkf00.Image, CSng(ch_Teki1_1_Px(ti1_1) - 45 + 60 + 1.1 * ch_Teki1_1_Rt1_2(ti1_1) + 1.5 * ch_Teki1_1_Rt1_3(ti1_1) + 3.2 * ch_Teki1_1_Rt1_4(ti1_1) + 60 - 22 + 2.2 * ch_Teki1_1_BkfCnt1_1(ti1_1)), ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 - 25 - 95 + 26 - 140 + 14 * ch_Teki1_1_BkfCnt1_1(ti1_1), CSng(44 - 4.4 * ch_Teki1_1_BkfCnt1_1(ti1_1)), 140 - 14 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        ' This Graphics is reused after this for PicSt5_Fbs4_9. Those last two draws (left
        ' PicSt5_Fbs4_8 and right PicSt5_Fbs4_9, each 90x200 at Py-314) come after every other
        ' part, so they sit on top. They share the -1.1 rotation and pivot of the parts drawn
        ' here.
        GrW2_3_7_2_1_2.DrawImage(PicSt5_Fbs4_7.Image, CSng(ch_Teki1_1_Px(ti1_1) - 45 + 60 + 1.1 * ch_Teki1_1_Rt1_2(ti1_1) + 1.5 * ch_Teki1_1_Rt1_3(ti1_1) + 3.2 * ch_Teki1_1_Rt1_4(ti1_1)), ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 - 25 - 95, 120, 280)

        '--------------------------------------------------------------------------------------------------------------------------------
        '-------------------------------------------------------------------------------------------------------------

        GrW2_3_7_2_1.DrawImage(PicSt5_Fbs4_8.Image, CSng(ch_Teki1_1_Px(ti1_1) - 30 - 45 - 1.1 * ch_Teki1_1_Rt1_2(ti1_1) - 1.5 * ch_Teki1_1_Rt1_3(ti1_1) - 3.2 * ch_Teki1_1_Rt1_4(ti1_1) - 94), ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 - 25 - 95 - 66, 90, 200)
        '-------------------------------------------------------------------------------------------------------------

        GrW2_3_7_2_1_2.DrawImage(PicSt5_Fbs4_9.Image, CSng(ch_Teki1_1_Px(ti1_1) - 30 + 45 + 1.1 * ch_Teki1_1_Rt1_2(ti1_1) + 1.5 * ch_Teki1_1_Rt1_3(ti1_1) + 3.2 * ch_Teki1_1_Rt1_4(ti1_1) + 94), ch_Teki1_1_Py(ti1_1) - 20 - 24 - 84 - 25 - 95 - 66, 90, 200)

        ' Disposal comes only after every draw, because two of these Graphics objects are still
        ' used by the final draws above.
        GrW2.Dispose()
        GrW2_3.Dispose()
        GrW2_3_take.Dispose()
        GrW2_3_take2.Dispose()
        GrW_houtuno.Dispose()
        GrW2_3_4.Dispose()
        GrW2_3_5.Dispose()
        GrW__PicSt5_Fbs4_12.Dispose()
        GrW__PicSt5_Fbs4_13.Dispose()
        GrWPic_Fbs4_14.Dispose()
        GrWPic_Fbs4_14_1.Dispose()
        GrWPic_Fbs4_10.Dispose()
        GrWPic_Fbs4_11.Dispose()
        GrW2_3_7_000.Dispose()
        GrW2_3_7.Dispose()
        GrW2_3_7_2.Dispose()
        GrW2_3_7_2_1.Dispose()
        GrW2_3_7_2_1_2.Dispose()

        ' Fifteen matrices are disposed here. Three of the eighteen Graphics objects never had
        ' one, because they draw without rotation.
        myMat2.Dispose()
        myMat2_3.Dispose()
        myMat2_3_take.Dispose()
        myMat2_3_take2.Dispose()
        myMat2_3_4.Dispose()
        myMat2_3_5.Dispose()
        myMatPic_Fbs4_14.Dispose()
        myMatPic_Fbs4_14_1.Dispose()
        myMatPic_Fbs4_10.Dispose()
        myMatPic_Fbs4_11.Dispose()
        myMat2_3_7_000.Dispose()
        myMat2_3_7.Dispose()
        myMat2_3_7_2.Dispose()
        myMat2_3_7_2_1.Dispose()
        myMat2_3_7_2_1_2.Dispose()
    End Sub
End Class
