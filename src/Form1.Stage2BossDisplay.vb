' Builds a multi-part stage-two boss sprite on a work bitmap, placing each part from per-enemy
' arrays indexed by the enemy slot. Mirrored pairs are offset evenly about the vertical line X+15,
' so the spread values widen the figure without moving its centre. Parts that swing are drawn
' through a Graphics whose transform rotates about a pivot taken from that part's own rectangle.
' Each DrawImage paints straight onto the bitmap, so the call order sets the stacking order: legs
' first, then the body, then the big limbs on top.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Draws enemy slot ti1_1 onto CanvasWork. Rt1_10 is passed to RotateAt as degrees, and Rt1_2
	''' and Rt1_3 are spread amounts scaled differently for each part. BkfCnt1_1 trims the overlay
	''' heights. With all of them at zero, every part sits at its base layout and nothing rotates.
	''' </summary>
	Private Sub DisplayTeki_0_56_St2_Fbs_No2(ByVal CanvasWork As System.Drawing.Bitmap, ByVal ti1_1 As Integer)
		Dim MyMatrix3 As New System.Drawing.Drawing2D.Matrix()
		' The pivot is the image's left edge plus 35 (half its 70-pixel width), at its top edge,
		' so the piece swings about its top centre. Option Strict Off rounds the Double
		' coordinates into Point's Integer fields.
		MyMatrix3.RotateAt(-ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 20 - 35 - 1.2 * ch_Teki1_1_Rt1_2(ti1_1) + 35, ch_Teki1_1_Py(ti1_1) - 15 + 33 + 24 + 43 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1)))
		Dim MyGraphics3 As Graphics = Graphics.FromImage(CanvasWork)
		MyGraphics3.Transform = MyMatrix3
		MyGraphics3.DrawImage(PicSt2_Fbs1_2.Image, CInt(ch_Teki1_1_Px(ti1_1) - 20 - 35 - 1.2 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 + 33 + 24 + 43 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1), 70, 80)

		Dim MyMatrix4 As New System.Drawing.Drawing2D.Matrix()
		MyMatrix4.RotateAt(-ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 20 + 35 + 1.2 * ch_Teki1_1_Rt1_2(ti1_1) + 35, ch_Teki1_1_Py(ti1_1) - 15 + 33 + 24 + 43 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1)))
		Dim MyGraphics4 As Graphics = Graphics.FromImage(CanvasWork)
		MyGraphics4.Transform = MyMatrix4
		MyGraphics4.DrawImage(PicSt2_Fbs1_3.Image, CInt(ch_Teki1_1_Px(ti1_1) - 20 + 35 + 1.2 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 + 33 + 24 + 43 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1), 70, 80)

		Dim MyMatrix5 As New System.Drawing.Drawing2D.Matrix()
		' These pieces use half the angle and a 0.5 spread factor, so they swing and spread less
		' than the pair above. The pivot is again the top centre of the 50-pixel-wide image.
		MyMatrix5.RotateAt(-0.5 * ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 10 - 25 - 0.5 * ch_Teki1_1_Rt1_2(ti1_1) + 25, ch_Teki1_1_Py(ti1_1) - 15 + 33 + 24 - 20 + 2 * ch_Teki1_1_Rt1_3(ti1_1)))
		Dim MyGraphics5 As Graphics = Graphics.FromImage(CanvasWork)
		MyGraphics5.Transform = MyMatrix5
		'' 左足
		MyGraphics5.DrawImage(PicSt2_Fbs1_1.Image, CInt(ch_Teki1_1_Px(ti1_1) - 10 - 25 - 0.5 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 + 33 + 24 - 20 + 2 * ch_Teki1_1_Rt1_3(ti1_1), 50, 60)

		Dim MyMatrix6 As New System.Drawing.Drawing2D.Matrix()
		MyMatrix6.RotateAt(-0.5 * ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 10 + 25 + 0.5 * ch_Teki1_1_Rt1_2(ti1_1) + 25, ch_Teki1_1_Py(ti1_1) - 15 + 33 + 24 - 20 + 2 * ch_Teki1_1_Rt1_3(ti1_1)))
		Dim MyGraphics6 As Graphics = Graphics.FromImage(CanvasWork)
		MyGraphics6.Transform = MyMatrix6
		'' 右足
		MyGraphics6.DrawImage(PicSt2_Fbs1_1.Image, CInt(ch_Teki1_1_Px(ti1_1) - 10 + 25 + 0.5 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 + 33 + 24 - 20 + 2 * ch_Teki1_1_Rt1_3(ti1_1), 50, 60)

		Dim g02 As Graphics = Graphics.FromImage(CanvasWork)
		g02.DrawImage(PicSt2_Fbs1_1.Image, ch_Teki1_1_Px(ti1_1) - 10, ch_Teki1_1_Py(ti1_1) - 15 + 33, 50, 60) ''通常

		''通常
		Dim g01 As Graphics = Graphics.FromImage(CanvasWork)
		g01.DrawImage(PicSt2_Fbs1_0.Image, ch_Teki1_1_Px(ti1_1) - 35, ch_Teki1_1_Py(ti1_1) - 15, 100, 60)

		'描写
		Dim g03 As Graphics = Graphics.FromImage(CanvasWork)
		' The gap in this 60×100 pair grows by 2.8 pixels per unit of Rt1_2 on each side. For
		' example, Rt1_2 = 10 puts the left piece at X-73 and the right one at X+43.
		g03.DrawImage(PicSt2_Fbs1_5.Image, CInt(ch_Teki1_1_Px(ti1_1) - 15 - 30 - 2.8 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 30, 60, 100) ''通常

		'描写
		Dim g04 As Graphics = Graphics.FromImage(CanvasWork)
		g04.DrawImage(PicSt2_Fbs1_5.Image, CInt(ch_Teki1_1_Px(ti1_1) - 15 + 30 + 2.8 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 30, 60, 100) ''通常

		''画像 ：PicSt2_Fbs1_4
		Dim MyMatrix7 As New System.Drawing.Drawing2D.Matrix()
		' The pivot X+15, Y-27 is the horizontal centre of both images drawn through this
		' Graphics, so the overlay and the piece over it rotate as one unit.
		MyMatrix7.RotateAt(-ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 10 + 25, ch_Teki1_1_Py(ti1_1) - 15 - 32 + 20))
		Dim MyGraphics7 As Graphics = Graphics.FromImage(CanvasWork)
		MyGraphics7.Transform = MyMatrix7
		' The bottom edge stays fixed at Y-36 while the top moves down 8 pixels per count. Count 0
		' gives height 80, count 5 gives height 40, and count 10 gives zero.
		MyGraphics7.DrawImage(PicSt2_Fbs1_4_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 2, ch_Teki1_1_Py(ti1_1) - 15 - 32 - 80 + 11 + 8 * ch_Teki1_1_BkfCnt1_1(ti1_1), 34, 80 - 8 * ch_Teki1_1_BkfCnt1_1(ti1_1))

		''通常
		MyGraphics7.DrawImage(PicSt2_Fbs1_4.Image, ch_Teki1_1_Px(ti1_1) - 10, ch_Teki1_1_Py(ti1_1) - 15 - 32, 50, 60)

		''通常
		Dim g07 As Graphics = Graphics.FromImage(CanvasWork)
		' This pair is offset by both spreads: 2.8 per unit of Rt1_2 plus 2 per unit of Rt1_3, on
		' each side.
		g07.DrawImage(PicSt2_Fbs1_9.Image, CInt(ch_Teki1_1_Px(ti1_1) - 17 - 32 - 2.8 * ch_Teki1_1_Rt1_2(ti1_1) - 2 * ch_Teki1_1_Rt1_3(ti1_1) - 55), ch_Teki1_1_Py(ti1_1) - 15 - 30 - 37 + 54, 64, 120)

		''通常
		Dim g08 As Graphics = Graphics.FromImage(CanvasWork)
		g08.DrawImage(PicSt2_Fbs1_10.Image, CInt(ch_Teki1_1_Px(ti1_1) - 17 + 32 + 2.8 * ch_Teki1_1_Rt1_2(ti1_1) + 2 * ch_Teki1_1_Rt1_3(ti1_1) + 55), ch_Teki1_1_Py(ti1_1) - 15 - 30 - 37 + 54, 64, 120)

		''描写
		Dim MyMatrix8 As New System.Drawing.Drawing2D.Matrix()
		' The pivot is the top centre of the 60×180 image, so these long pieces swing from their
		' upper ends.
		MyMatrix8.RotateAt(-ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 15 - 30 - 2.8 * ch_Teki1_1_Rt1_2(ti1_1) - 2 * ch_Teki1_1_Rt1_3(ti1_1) - 76 + 30, ch_Teki1_1_Py(ti1_1) - 15 - 30 - 37 + 54 + 100))
		Dim MyGraphics8 As Graphics = Graphics.FromImage(CanvasWork)
		MyGraphics8.Transform = MyMatrix8
		MyGraphics8.DrawImage(PicSt2_Fbs1_11.Image, CInt(ch_Teki1_1_Px(ti1_1) - 15 - 30 - 2.8 * ch_Teki1_1_Rt1_2(ti1_1) - 2 * ch_Teki1_1_Rt1_3(ti1_1) - 76), ch_Teki1_1_Py(ti1_1) - 15 - 30 - 37 + 54 + 100, 60, 180)
		''描写
		Dim MyMatrix9 As New System.Drawing.Drawing2D.Matrix()
		MyMatrix9.RotateAt(-ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 15 + 30 + 2.8 * ch_Teki1_1_Rt1_2(ti1_1) + 2 * ch_Teki1_1_Rt1_3(ti1_1) + 76 + 30, ch_Teki1_1_Py(ti1_1) - 15 - 30 - 37 + 54 + 100))
		Dim MyGraphics9 As Graphics = Graphics.FromImage(CanvasWork)
		MyGraphics9.Transform = MyMatrix9
		MyGraphics9.DrawImage(PicSt2_Fbs1_11.Image, CInt(ch_Teki1_1_Px(ti1_1) - 15 + 30 + 2.8 * ch_Teki1_1_Rt1_2(ti1_1) + 2 * ch_Teki1_1_Rt1_3(ti1_1) + 76), ch_Teki1_1_Py(ti1_1) - 15 - 30 - 37 + 54 + 100, 60, 180)

		''通常
		Dim MyMatrix10 As New System.Drawing.Drawing2D.Matrix()
		' This pivot is the image's right edge at mid-height, and the angle is not negated. With
		' zero spreads that edge sits on X+15.
		MyMatrix10.RotateAt(ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 105 - 120 - 2.8 * ch_Teki1_1_Rt1_2(ti1_1) - 2 * ch_Teki1_1_Rt1_3(ti1_1) + 240, ch_Teki1_1_Py(ti1_1) - 15 - 30 - 37 + 45))
		Dim MyGraphics10 As Graphics = Graphics.FromImage(CanvasWork)
		MyGraphics10.Transform = MyMatrix10
		MyGraphics10.DrawImage(PicSt2_Fbs1_6.Image, CInt(ch_Teki1_1_Px(ti1_1) - 105 - 120 - 2.8 * ch_Teki1_1_Rt1_2(ti1_1) - 2 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 30 - 37, 240, 90)

		''通常
		Dim MyMatrix11 As New System.Drawing.Drawing2D.Matrix()
		' The mirror pivots at its own left edge, also at mid-height. It rotates by the same angle
		' as its partner.
		MyMatrix11.RotateAt(ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 105 + 120 + 2.8 * ch_Teki1_1_Rt1_2(ti1_1) + 2 * ch_Teki1_1_Rt1_3(ti1_1), ch_Teki1_1_Py(ti1_1) - 15 - 30 - 37 + 45))
		Dim MyGraphics11 As Graphics = Graphics.FromImage(CanvasWork)
		MyGraphics11.Transform = MyMatrix11
		MyGraphics11.DrawImage(PicSt2_Fbs1_7.Image, CInt(ch_Teki1_1_Px(ti1_1) - 105 + 120 + 2.8 * ch_Teki1_1_Rt1_2(ti1_1) + 2 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 30 - 37, 240, 90)

		Dim g12 As Graphics = Graphics.FromImage(CanvasWork)
		' This unrotated pair is drawn before the large limbs so that they cover it.
		g12.DrawImage(PicSt2_Fbs1_12.Image, CInt(ch_Teki1_1_Px(ti1_1) - 32 - 47 - 2.8 * ch_Teki1_1_Rt1_2(ti1_1) - 2 * ch_Teki1_1_Rt1_3(ti1_1) - 49), ch_Teki1_1_Py(ti1_1) - 15 - 30 - 37 - 195, 94, 212)

		Dim g13 As Graphics = Graphics.FromImage(CanvasWork)
		g13.DrawImage(PicSt2_Fbs1_13.Image, CInt(ch_Teki1_1_Px(ti1_1) - 32 + 47 + 2.8 * ch_Teki1_1_Rt1_2(ti1_1) + 2 * ch_Teki1_1_Rt1_3(ti1_1) + 49), ch_Teki1_1_Py(ti1_1) - 15 - 30 - 37 - 195, 94, 212)

		Dim MyMatrix16 As New System.Drawing.Drawing2D.Matrix()
		' The pivot is the horizontal centre of the 100×250 image, 141 pixels below its top. The
		' 1.1 factor makes these limbs swing a little further than the other rotated parts.
		MyMatrix16.RotateAt(1.1 * ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 35 - 50 - 2.8 * ch_Teki1_1_Rt1_2(ti1_1) - 1.2 * ch_Teki1_1_Rt1_3(ti1_1) + 50, ch_Teki1_1_Py(ti1_1) - 15 - 30 - 37 - 97 + 141))
		Dim MyGraphics16 As Graphics = Graphics.FromImage(CanvasWork)
		MyGraphics16.Transform = MyMatrix16

		''通常
		MyGraphics16.DrawImage(PicSt2_Fbs1_8_Bkf00.Image, CInt(ch_Teki1_1_Px(ti1_1) - 35 - 50 - 2.8 * ch_Teki1_1_Rt1_2(ti1_1) - 1.2 * ch_Teki1_1_Rt1_3(ti1_1) + 13), ch_Teki1_1_Py(ti1_1) - 15 - 30 - 37 - 97 + 35 - 180 + 18 * ch_Teki1_1_BkfCnt1_1(ti1_1), 74, 180 - 18 * ch_Teki1_1_BkfCnt1_1(ti1_1))
		MyGraphics16.DrawImage(PicSt2_Fbs1_8.Image, CInt(ch_Teki1_1_Px(ti1_1) - 35 - 50 - 2.8 * ch_Teki1_1_Rt1_2(ti1_1) - 1.2 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 30 - 37 - 97, 100, 250)

		''別の腕
		Dim MyMatrix21 As New System.Drawing.Drawing2D.Matrix()
		MyMatrix21.RotateAt(1.1 * ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 35 + 50 + 2.8 * ch_Teki1_1_Rt1_2(ti1_1) + 1.2 * ch_Teki1_1_Rt1_3(ti1_1) + 50, ch_Teki1_1_Py(ti1_1) - 15 - 30 - 37 - 97 + 141))
		Dim MyGraphics21 As Graphics = Graphics.FromImage(CanvasWork)
		MyGraphics21.Transform = MyMatrix21
		' The mirrored limb uses a different overlay image but the same trimming and pivot
		' offsets.
		MyGraphics21.DrawImage(PicSt2_Fbs1_8_Bkf01.Image, CInt(ch_Teki1_1_Px(ti1_1) - 35 + 50 + 2.8 * ch_Teki1_1_Rt1_2(ti1_1) + 1.2 * ch_Teki1_1_Rt1_3(ti1_1) + 13), ch_Teki1_1_Py(ti1_1) - 15 - 30 - 37 - 97 + 35 - 180 + 18 * ch_Teki1_1_BkfCnt1_1(ti1_1), 74, 180 - 18 * ch_Teki1_1_BkfCnt1_1(ti1_1))
		MyGraphics21.DrawImage(PicSt2_Fbs1_8.Image, CInt(ch_Teki1_1_Px(ti1_1) - 35 + 50 + 2.8 * ch_Teki1_1_Rt1_2(ti1_1) + 1.2 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 30 - 37 - 97, 100, 250)

		' All Graphics objects on CanvasWork stay open until every part is drawn and are disposed
		' before the matrices.
		MyGraphics3.Dispose() : MyGraphics4.Dispose() : MyGraphics5.Dispose() : MyGraphics6.Dispose() : MyGraphics7.Dispose() : MyGraphics8.Dispose() : MyGraphics9.Dispose()
		MyGraphics10.Dispose() : MyGraphics11.Dispose() : MyGraphics16.Dispose() : MyGraphics21.Dispose()
		g01.Dispose() : g02.Dispose() : g03.Dispose() : g04.Dispose() : g07.Dispose() : g08.Dispose() : g12.Dispose() : g13.Dispose()
		MyMatrix3.Dispose() : MyMatrix4.Dispose() : MyMatrix5.Dispose() : MyMatrix6.Dispose() : MyMatrix7.Dispose() : MyMatrix8.Dispose() : MyMatrix9.Dispose()
		MyMatrix10.Dispose() : MyMatrix11.Dispose() : MyMatrix16.Dispose() : MyMatrix21.Dispose()
	End Sub
End Class
