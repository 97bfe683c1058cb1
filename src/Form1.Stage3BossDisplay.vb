' Draws one multi-part enemy onto a bitmap, picking its state by index from the ch_Teki1_1_
' arrays, by stacking many image draws in a fixed order. Later draws cover earlier ones. Px and Py
' anchor every part. Rt1_2, Rt1_3 and Rt1_4 push mirrored left and right parts outward or
' downward. Rt1_10 bends a segmented column and sets the angle of the rotated parts, and BkfCnt1_1
' shrinks two overlay pieces. Each part gets its own Graphics on the same bitmap, and rotated
' parts also get their own Matrix, so no transform carries over to the next part.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' CanvasWork is drawn on in place and nothing is returned. ti1_1 must be a valid index into
	''' every ch_Teki1_1_ array read here. Mirrored pairs all share the vertical axis x = Px + 15,
	''' which is the centre of the 56-wide body (Px - 13 + 28). For example, the 160-wide Fbs2_18
	''' and Fbs2_19 pieces have centres at Px - 65 and Px + 95, which average to Px + 15.
	''' </summary>
	Private Sub DisplayTeki_0_56_St3_Fbs_No3(ByVal CanvasWork As Bitmap, ByVal ti1_1 As Integer)
		Dim G As Graphics
		
		G = Graphics.FromImage(CanvasWork)
		
		' Six 20x30 segments stack upward, each 30 px above the last. Their x shift grows with
		' height (0.2, 0.5, 1.2, 2.4, 3.8 and 5.2 times Rt1_10), so the column curves. With Rt1_10
		' = 10 the shifts are 2, 5, 12, 24, 38 and 52 px, and CInt rounds each double to a pixel.
		G.DrawImage(PicSt3_Sfs2_12.Image, CInt(ch_Teki1_1_Px(ti1_1) + 5 + 0.2 * ch_Teki1_1_Rt1_10(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 91 - 12, 20, 30)
		G.DrawImage(PicSt3_Sfs2_12.Image, CInt(ch_Teki1_1_Px(ti1_1) + 5 + 0.5 * ch_Teki1_1_Rt1_10(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 91 - 12 - 30, 20, 30)
		G.DrawImage(PicSt3_Sfs2_12.Image, CInt(ch_Teki1_1_Px(ti1_1) + 5 + 1.2 * ch_Teki1_1_Rt1_10(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 91 - 12 - 60, 20, 30)
		G.DrawImage(PicSt3_Sfs2_12.Image, CInt(ch_Teki1_1_Px(ti1_1) + 5 + 2.4 * ch_Teki1_1_Rt1_10(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 91 - 12 - 90, 20, 30)
		G.DrawImage(PicSt3_Sfs2_12.Image, CInt(ch_Teki1_1_Px(ti1_1) + 5 + 3.8 * ch_Teki1_1_Rt1_10(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 91 - 12 - 120, 20, 30)
		G.DrawImage(PicSt3_Sfs2_12.Image, CInt(ch_Teki1_1_Px(ti1_1) + 5 + 5.2 * ch_Teki1_1_Rt1_10(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 91 - 12 - 150, 20, 30)
		' The 60x40 cap starts 20 px left of the segment x, so its centre (x + 10) lines up with
		' the 20-wide segments. Its top at -190 puts its bottom exactly on the top of the last
		' segment at -150.
		G.DrawImage(PicSt3_Sfs2_13.Image, CInt(ch_Teki1_1_Px(ti1_1) - 15 + 5.4 * ch_Teki1_1_Rt1_10(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 91 - 12 - 190, 60, 40)
		' The body is drawn after the column, so it covers the column's base. The lowest segment
		' spans Py - 118 to Py - 88, and the body starts at Py - 106.
		G.DrawImage(PicSt3_Sfs2_2.Image, ch_Teki1_1_Px(ti1_1) - 13, ch_Teki1_1_Py(ti1_1) - 15 - 91, 56, 120)
		G.Dispose()
		
		Dim G2 As Graphics
		Dim matrix2 As New System.Drawing.Drawing2D.Matrix
		' The pivot is the draw origin plus half of the 74 px width at the top edge, so the piece
		' swings about its top-centre. Each unit of Rt1_3 moves both the pivot and the image 5 px
		' down together.
		matrix2.RotateAt(-ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 22 - 37 - 1.4 * ch_Teki1_1_Rt1_2(ti1_1) + 37), CInt(ch_Teki1_1_Py(ti1_1) - 15 + 43 + 31 - 50 + 5 * ch_Teki1_1_Rt1_3(ti1_1))))
		G2 = Graphics.FromImage(CanvasWork)
		G2.Transform = matrix2
		G2.DrawImage(PicSt3_Fbs2_15.Image, CInt(ch_Teki1_1_Px(ti1_1) - 22 - 37 - 1.4 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 + 43 + 31 - 50 + 5 * ch_Teki1_1_Rt1_3(ti1_1), 74, 84)
		G2.Dispose()
		matrix2.Dispose()
		
		Dim G3 As Graphics
		Dim matrix3 As New System.Drawing.Drawing2D.Matrix
		' This is the mirror of the previous piece. The x offset is +37 + 1.4*Rt1_2 instead of -37
		' - 1.4*Rt1_2, and the angle is the same -Rt1_10.
		matrix3.RotateAt(-ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 22 + 37 + 1.4 * ch_Teki1_1_Rt1_2(ti1_1) + 37), CInt(ch_Teki1_1_Py(ti1_1) - 15 + 43 + 31 - 50 + 5 * ch_Teki1_1_Rt1_3(ti1_1))))
		G3 = Graphics.FromImage(CanvasWork)
		G3.Transform = matrix3
		G3.DrawImage(PicSt3_Fbs2_16.Image, CInt(ch_Teki1_1_Px(ti1_1) - 22 + 37 + 1.4 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 + 43 + 31 - 50 + 5 * ch_Teki1_1_Rt1_3(ti1_1), 74, 84)
		G3.Dispose()
		matrix3.Dispose()
		
		Dim G4 As Graphics
		Dim matrix4 As New System.Drawing.Drawing2D.Matrix
		' The pivot is the origin plus 25,25, which is the centre of the 50x50 image. It turns at
		' half the Rt1_10 angle, and each unit of Rt1_3 moves it 3 px down.
		matrix4.RotateAt(-0.5 * ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 10 - 25 - 0.4 * ch_Teki1_1_Rt1_2(ti1_1) + 25), ch_Teki1_1_Py(ti1_1) - 15 + 43 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1) + 25))
		G4 = Graphics.FromImage(CanvasWork)
		G4.Transform = matrix4
		G4.DrawImage(PicSt3_Fbs2_14.Image, CInt(ch_Teki1_1_Px(ti1_1) - 10 - 25 - 0.4 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 + 43 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1), 50, 50)
		G4.Dispose()
		matrix4.Dispose()
		
		Dim G5 As Graphics
		Dim matrix5 As New System.Drawing.Drawing2D.Matrix
		matrix5.RotateAt(-0.5 * ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 10 + 25 + 0.4 * ch_Teki1_1_Rt1_2(ti1_1) + 25), ch_Teki1_1_Py(ti1_1) - 15 + 43 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1) + 25))
		G5 = Graphics.FromImage(CanvasWork)
		G5.Transform = matrix5
		G5.DrawImage(PicSt3_Fbs2_14.Image, CInt(ch_Teki1_1_Px(ti1_1) - 10 + 25 + 0.4 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 + 43 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1), 50, 50)
		G5.Dispose()
		matrix5.Dispose()
		
		Dim G2_30_1 As Graphics
		G2_30_1 = Graphics.FromImage(CanvasWork)
		' Fbs2_20 and Fbs2_21 move apart by 2.7 px per unit of Rt1_2 on each side and do not
		' rotate.
		G2_30_1.DrawImage(PicSt3_Fbs2_20.Image, CInt(ch_Teki1_1_Px(ti1_1) - 11 - 26 - 2.7 * ch_Teki1_1_Rt1_2(ti1_1) - 43), ch_Teki1_1_Py(ti1_1) - 15 - 49 + 24, 52, 114)
		G2_30_1.Dispose()
		
		Dim G2_30_2 As Graphics
		G2_30_2 = Graphics.FromImage(CanvasWork)
		G2_30_2.DrawImage(PicSt3_Fbs2_21.Image, CInt(ch_Teki1_1_Px(ti1_1) - 11 + 26 + 2.7 * ch_Teki1_1_Rt1_2(ti1_1) + 43), ch_Teki1_1_Py(ti1_1) - 15 - 49 + 24, 52, 114)
		G2_30_2.Dispose()
		
		Dim G2_40_1 As Graphics
		Dim matrix2_40_1 As New System.Drawing.Drawing2D.Matrix
		' The pivot sits 20 px in from the left edge, at the top-centre of the 40x150 image. The
		' left piece turns by -Rt1_10 and the right piece by +Rt1_10, so the two swing as mirror
		' images.
		matrix2_40_1.RotateAt(-ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 5 - 20 - 2.7 * ch_Teki1_1_Rt1_2(ti1_1) - 43 - 21 + 20), ch_Teki1_1_Py(ti1_1) - 15 - 49 + 24 + 78))
		G2_40_1 = Graphics.FromImage(CanvasWork)
		G2_40_1.Transform = matrix2_40_1
		G2_40_1.DrawImage(PicSt3_Fbs2_22.Image, CInt(ch_Teki1_1_Px(ti1_1) - 5 - 20 - 2.7 * ch_Teki1_1_Rt1_2(ti1_1) - 43 - 21), ch_Teki1_1_Py(ti1_1) - 15 - 49 + 24 + 78, 40, 150)
		G2_40_1.Dispose()
		matrix2_40_1.Dispose()
		
		Dim G2_40_2 As Graphics
		Dim matrix2_40_2 As New System.Drawing.Drawing2D.Matrix
		matrix2_40_2.RotateAt(ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 5 + 20 + 2.7 * ch_Teki1_1_Rt1_2(ti1_1) + 43 + 21 + 20), ch_Teki1_1_Py(ti1_1) - 15 - 49 + 24 + 78))
		G2_40_2 = Graphics.FromImage(CanvasWork)
		G2_40_2.Transform = matrix2_40_2
		G2_40_2.DrawImage(PicSt3_Fbs2_22.Image, CInt(ch_Teki1_1_Px(ti1_1) - 5 + 20 + 2.7 * ch_Teki1_1_Rt1_2(ti1_1) + 43 + 21), ch_Teki1_1_Py(ti1_1) - 15 - 49 + 24 + 78, 40, 150)
		G2_40_2.Dispose()
		matrix2_40_2.Dispose()
		
		Dim G2_10_1 As Graphics
		G2_10_1 = Graphics.FromImage(CanvasWork)
		G2_10_1.DrawImage(PicSt3_Fbs2_18.Image, CInt(ch_Teki1_1_Px(ti1_1) - 65 - 80 - 2.7 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 49, 160, 60)
		G2_10_1.Dispose()
		
		Dim G2_10_2 As Graphics
		G2_10_2 = Graphics.FromImage(CanvasWork)
		G2_10_2.DrawImage(PicSt3_Fbs2_19.Image, CInt(ch_Teki1_1_Px(ti1_1) - 65 + 80 + 2.7 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 49, 160, 60)
		G2_10_2.Dispose()
		
		' The G2_10_2 variable is reused for three 60x60 Sfs0_0 draws: one centred on the axis,
		' and two 24 px higher that spread apart by 0.9 px per unit of Rt1_2.
		G2_10_2 = Graphics.FromImage(CanvasWork)
		G2_10_2.DrawImage(PicSt3_Sfs0_0.Image, ch_Teki1_1_Px(ti1_1) - 15, ch_Teki1_1_Py(ti1_1) - 15, 60, 60)
		G2_10_2.Dispose()
		
		G2_10_2 = Graphics.FromImage(CanvasWork)
		G2_10_2.DrawImage(PicSt3_Sfs0_0.Image, CInt(ch_Teki1_1_Px(ti1_1) - 15 - 30 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 24, 60, 60)
		G2_10_2.Dispose()
		
		G2_10_2 = Graphics.FromImage(CanvasWork)
		G2_10_2.DrawImage(PicSt3_Sfs0_0.Image, CInt(ch_Teki1_1_Px(ti1_1) - 15 + 30 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 24, 60, 60)
		G2_10_2.Dispose()
		
		Dim G2_20_1 As Graphics
		G2_20_1 = Graphics.FromImage(CanvasWork)
		' These repeat the Fbs2_18 and Fbs2_19 draws at the same positions, so they now lie over
		' the Sfs0_0 pieces where they overlap (Py - 64 to Py - 4 against Py - 39 and below).
		G2_20_1.DrawImage(PicSt3_Fbs2_18.Image, CInt(ch_Teki1_1_Px(ti1_1) - 65 - 80 - 2.7 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 49, 160, 60)
		G2_20_1.Dispose()
		
		G2_20_1 = Graphics.FromImage(CanvasWork)
		G2_20_1.DrawImage(PicSt3_Fbs2_19.Image, CInt(ch_Teki1_1_Px(ti1_1) - 65 + 80 + 2.7 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 49, 160, 60)
		G2_20_1.Dispose()
		
		Dim G2_20_6 As Graphics
		Dim matrix2_20_6 As New System.Drawing.Drawing2D.Matrix
		' The pivot is 20 px right of and 20 px below the top-left corner of the 40x50 image.
		matrix2_20_6.RotateAt(-ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 5 + 20, ch_Teki1_1_Py(ti1_1) - 15 - 43 + 20))
		G2_20_6 = Graphics.FromImage(CanvasWork)
		G2_20_6.Transform = matrix2_20_6
		G2_20_6.DrawImage(PicSt3_Fbs2_17.Image, ch_Teki1_1_Px(ti1_1) - 5, ch_Teki1_1_Py(ti1_1) - 15 - 43, 40, 50)
		G2_20_6.Dispose()
		matrix2_20_6.Dispose()
		
		G2_20_1 = Graphics.FromImage(CanvasWork)
		' These 40x200 pieces straddle the outer edges of the 178-wide Sfs2_5 and Sfs2_6 panels:
		' 20 px outside the left panel's left edge, and 20 px inside the right panel's right edge
		' (+178 - 20). They start 58 px higher and are drawn first, so the panels cover them.
		G2_20_1.DrawImage(PicSt3_Sfs2_7.Image, CInt(ch_Teki1_1_Px(ti1_1) - 74 - 89 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1) - 2.1 * ch_Teki1_1_Rt1_3(ti1_1) - 7.8 * ch_Teki1_1_Rt1_4(ti1_1) - 20), ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40 + 6 - 58, 40, 200)
		G2_20_1.Dispose()
		
		G2_20_1 = Graphics.FromImage(CanvasWork)
		G2_20_1.DrawImage(PicSt3_Sfs2_7.Image, CInt(ch_Teki1_1_Px(ti1_1) - 74 + 89 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1) + 2.1 * ch_Teki1_1_Rt1_3(ti1_1) + 7.8 * ch_Teki1_1_Rt1_4(ti1_1) + 178 - 20), ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40 + 6 - 58, 40, 200)
		G2_20_1.Dispose()
		
		G2_20_1 = Graphics.FromImage(CanvasWork)
		G2_20_1.DrawImage(PicSt3_Sfs2_5.Image, CInt(ch_Teki1_1_Px(ti1_1) - 74 - 89 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1) - 2.1 * ch_Teki1_1_Rt1_3(ti1_1) - 7.8 * ch_Teki1_1_Rt1_4(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40 + 6, 178, 102)
		G2_20_1.Dispose()
		
		G2_20_1 = Graphics.FromImage(CanvasWork)
		G2_20_1.DrawImage(PicSt3_Sfs2_6.Image, CInt(ch_Teki1_1_Px(ti1_1) - 74 + 89 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1) + 2.1 * ch_Teki1_1_Rt1_3(ti1_1) + 7.8 * ch_Teki1_1_Rt1_4(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40 + 6, 178, 102)
		G2_20_1.Dispose()
		
		Dim G2_20_8 As Graphics
		Dim matrix2_20_8 As New System.Drawing.Drawing2D.Matrix
		' The pivot is the top-centre of the 60x120 image (origin x + 30). Both the left piece
		' here and the right piece below turn by +1.1*Rt1_10.
		matrix2_20_8.RotateAt(1.1 * ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 15 - 30 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1) - 2.1 * ch_Teki1_1_Rt1_3(ti1_1) + (15 + 15)), ch_Teki1_1_Py(ti1_1) - 15 - 24 + 17 - 4 * ch_Teki1_1_Rt1_3(ti1_1)))
		G2_20_8 = Graphics.FromImage(CanvasWork)
		G2_20_8.Transform = matrix2_20_8
		G2_20_8.DrawImage(PicSt3_Sfs2_3.Image, CInt(ch_Teki1_1_Px(ti1_1) - 15 - 30 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1) - 2.1 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 24 + 17 - 4 * ch_Teki1_1_Rt1_3(ti1_1), 60, 120)
		G2_20_8.Dispose()
		matrix2_20_8.Dispose()
		
		Dim G2_20_7 As Graphics
		Dim matrix2_20_7 As New System.Drawing.Drawing2D.Matrix
		matrix2_20_7.RotateAt(1.1 * ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 15 + 30 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1) + 2.1 * ch_Teki1_1_Rt1_3(ti1_1) + (15 + 15)), ch_Teki1_1_Py(ti1_1) - 15 - 24 + 17 - 4 * ch_Teki1_1_Rt1_3(ti1_1)))
		G2_20_7 = Graphics.FromImage(CanvasWork)
		G2_20_7.Transform = matrix2_20_7
		G2_20_7.DrawImage(PicSt3_Sfs2_3.Image, CInt(ch_Teki1_1_Px(ti1_1) - 15 + 30 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1) + 2.1 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 24 + 17 - 4 * ch_Teki1_1_Rt1_3(ti1_1), 60, 120)
		G2_20_7.Dispose()
		matrix2_20_7.Dispose()
		
		G2_20_1 = Graphics.FromImage(CanvasWork)
		' As BkfCnt1_1 (B) grows, the width drops by 6 and x moves right by 3 per unit, so the
		' centre stays at origin + 30. The height drops by 20 and the top moves down by 20 per
		' unit, so the bottom stays at Py - 125, which is 38 px inside the Sfs2_3 drawn next. For
		' example, B = 5 gives 30x100, and B = 10 gives zero size.
		G2_20_1.DrawImage(PicSt3_Sfs2_3_Bkf00.Image, CInt(ch_Teki1_1_Px(ti1_1) - 45 - 60 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1) - 2.1 * ch_Teki1_1_Rt1_3(ti1_1) + 30 + 3 * ch_Teki1_1_BkfCnt1_1(ti1_1)), CInt(ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40 - 84 + 38 - 200 + 20 * ch_Teki1_1_BkfCnt1_1(ti1_1)), 60 - 6 * ch_Teki1_1_BkfCnt1_1(ti1_1), 200 - 20 * ch_Teki1_1_BkfCnt1_1(ti1_1))
		G2_20_1.Dispose()
		G2_20_1 = Graphics.FromImage(CanvasWork)
		' Sfs2_3 is drawn after its Bkf00 piece, so it covers the overlapping bottom 38 px.
		G2_20_1.DrawImage(PicSt3_Sfs2_3.Image, CInt(ch_Teki1_1_Px(ti1_1) - 45 - 60 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1) - 2.1 * ch_Teki1_1_Rt1_3(ti1_1) + 30), ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40 - 84, 60, 120)
		G2_20_1.Dispose()
		
		G2_20_1 = Graphics.FromImage(CanvasWork)
		G2_20_1.DrawImage(PicSt3_Sfs2_3_Bkf00.Image, CInt(ch_Teki1_1_Px(ti1_1) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1) + 2.1 * ch_Teki1_1_Rt1_3(ti1_1) + 30 + 3 * ch_Teki1_1_BkfCnt1_1(ti1_1)), CInt(ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40 - 84 + 38 - 200 + 20 * ch_Teki1_1_BkfCnt1_1(ti1_1)), 60 - 6 * ch_Teki1_1_BkfCnt1_1(ti1_1), 200 - 20 * ch_Teki1_1_BkfCnt1_1(ti1_1))
		G2_20_1.Dispose()
		G2_20_1 = Graphics.FromImage(CanvasWork)
		G2_20_1.DrawImage(PicSt3_Sfs2_3.Image, CInt(ch_Teki1_1_Px(ti1_1) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1) + 2.1 * ch_Teki1_1_Rt1_3(ti1_1) + 30), ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40 - 84, 60, 120)
		G2_20_1.Dispose()
		
		G2_20_1 = Graphics.FromImage(CanvasWork)
		' These pieces spread outward using 7.9 times Rt1_4. The Sfs2_5 and Sfs2_6 panels above
		' use 7.8.
		G2_20_1.DrawImage(PicSt3_Sfs2_8.Image, CInt(ch_Teki1_1_Px(ti1_1) - 23 - 38 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1) - 2.1 * ch_Teki1_1_Rt1_3(ti1_1) - 7.9 * ch_Teki1_1_Rt1_4(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40 - 163, 76, 192)
		G2_20_1.Dispose()
		
		G2_20_1 = Graphics.FromImage(CanvasWork)
		G2_20_1.DrawImage(PicSt3_Sfs2_9.Image, CInt(ch_Teki1_1_Px(ti1_1) - 23 + 38 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1) + 2.1 * ch_Teki1_1_Rt1_3(ti1_1) + 7.9 * ch_Teki1_1_Rt1_4(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40 - 163, 76, 192)
		G2_20_1.Dispose()
		
		G2_20_1 = Graphics.FromImage(CanvasWork)
		G2_20_1.DrawImage(PicSt3_Sfs2_4.Image, CInt(ch_Teki1_1_Px(ti1_1) - 45 - 60 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1) - 2.1 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40, 120, 60)
		G2_20_1.Dispose()
		
		G2_20_1 = Graphics.FromImage(CanvasWork)
		G2_20_1.DrawImage(PicSt3_Sfs2_4.Image, CInt(ch_Teki1_1_Px(ti1_1) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1) + 2.1 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40, 120, 60)
		G2_20_1.Dispose()
		
		Dim G2_20_11 As Graphics
		Dim matrix2_20_11 As New System.Drawing.Drawing2D.Matrix
		' The pivot is the origin plus 30,30, the centre of the 60x60 image. The left nozzle turns
		' by +1.5*Rt1_10 and the right one below by -1.5*Rt1_10.
		matrix2_20_11.RotateAt(1.5 * ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 74 - 89 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1) - 2.1 * ch_Teki1_1_Rt1_3(ti1_1) - 7.8 * ch_Teki1_1_Rt1_4(ti1_1) + 59 + (15 + 15)), ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40 + 6 + 25 + (15 + 15)))
		G2_20_11 = Graphics.FromImage(CanvasWork)
		G2_20_11.Transform = matrix2_20_11
		' The flame is drawn through the same transformed Graphics as this piece, so it turns with
		' the nozzle. That is why disposal waits until after the If block.
		G2_20_11.DrawImage(PicSt3_Sfs2_10.Image, CInt(ch_Teki1_1_Px(ti1_1) - 74 - 89 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1) - 2.1 * ch_Teki1_1_Rt1_3(ti1_1) - 7.8 * ch_Teki1_1_Rt1_4(ti1_1) + 59), ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40 + 6 + 25, 60, 60)
		
		' Flicker happens only while Py is between 80 and B720 - 100 inclusive. Elsewhere the
		' flame sits at its rest offset, 49 below the nozzle top.
		If ch_Teki1_1_Py(ti1_1) >= (80) And ch_Teki1_1_Py(ti1_1) <= (B720 - 100) Then
			' Rnd.Next(12) returns 0 to 11, so each frame the flame is drawn 0 to 11 px above its
			' rest offset.
			G2_20_11.DrawImage(PicSt3_Sfs2_11.Image, CInt(ch_Teki1_1_Px(ti1_1) - 74 - 89 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1) - 2.1 * ch_Teki1_1_Rt1_3(ti1_1) - 7.8 * ch_Teki1_1_Rt1_4(ti1_1) + 59 + 10), ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40 + 6 + 25 + 49 - Rnd.Next(12), 40, 66)
		Else
			G2_20_11.DrawImage(PicSt3_Sfs2_11.Image, CInt(ch_Teki1_1_Px(ti1_1) - 74 - 89 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1) - 2.1 * ch_Teki1_1_Rt1_3(ti1_1) - 7.8 * ch_Teki1_1_Rt1_4(ti1_1) + 59 + 10), ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40 + 6 + 25 + 49, 40, 66)
		End If
		G2_20_11.Dispose()
		matrix2_20_11.Dispose()
		
		Dim G2_20_112 As Graphics
		Dim matrix2_20_112 As New System.Drawing.Drawing2D.Matrix
		matrix2_20_112.RotateAt(-1.5 * ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 74 + 89 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1) + 2.1 * ch_Teki1_1_Rt1_3(ti1_1) + 7.8 * ch_Teki1_1_Rt1_4(ti1_1) + 59 + (15 + 15)), ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40 + 6 + 25 + (15 + 15)))
		G2_20_112 = Graphics.FromImage(CanvasWork)
		G2_20_112.Transform = matrix2_20_112
		G2_20_112.DrawImage(PicSt3_Sfs2_10.Image, CInt(ch_Teki1_1_Px(ti1_1) - 74 + 89 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1) + 2.1 * ch_Teki1_1_Rt1_3(ti1_1) + 7.8 * ch_Teki1_1_Rt1_4(ti1_1) + 59), ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40 + 6 + 25, 60, 60)
		
		' This uses the same Py range check and the same 0 to 11 px jitter as the left flame. Each
		' side calls Rnd.Next on its own, so the two flames flicker independently.
		If ch_Teki1_1_Py(ti1_1) >= (80) And ch_Teki1_1_Py(ti1_1) <= (B720 - 100) Then
			G2_20_112.DrawImage(PicSt3_Sfs2_11.Image, CInt(ch_Teki1_1_Px(ti1_1) - 74 + 89 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1) + 2.1 * ch_Teki1_1_Rt1_3(ti1_1) + 7.8 * ch_Teki1_1_Rt1_4(ti1_1) + 59 + 10), ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40 + 6 + 25 + 49 - Rnd.Next(12), 40, 66)
		Else
			G2_20_112.DrawImage(PicSt3_Sfs2_11.Image, CInt(ch_Teki1_1_Px(ti1_1) - 74 + 89 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1) + 2.1 * ch_Teki1_1_Rt1_3(ti1_1) + 7.8 * ch_Teki1_1_Rt1_4(ti1_1) + 59 + 10), ch_Teki1_1_Py(ti1_1) - 15 - 24 - 40 + 6 + 25 + 49, 40, 66)
		End If
		G2_20_112.Dispose()
		' The matrix is disposed only after the Graphics that uses it has been disposed. This
		' follows the same pattern as every other rotated part above.
		matrix2_20_112.Dispose()
	End Sub
	
End Class
