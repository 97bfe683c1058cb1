' Draws a composite figure made of many sprite parts onto CanvasWork, taking its position and pose
' from index ti1_1 of the shared ch_Teki1_1_* arrays. Most parts come in left and right pairs
' placed symmetrically about Px, and Rt1_2 and Rt1_3 push each pair further apart. Rt1_10 sets
' rotation angles in degrees, each scaled per part and applied about that part's own pivot. Each
' part gets its own Graphics, so one part's Transform never carries over to the next. Parts are
' layered in the order drawn: later parts cover earlier ones.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' ti1_1 selects the slot in the ch_Teki1_1_* arrays. Px, Py, Rt1_2, Rt1_3, Rt1_10 and
	''' BkfCnt1_1 are read at that index and never written here.
	''' </summary>
	Private Sub DisplayTeki_0_56_St4_Fbs_No4(ByVal CanvasWork As Bitmap, ByVal ti1_1 As Integer)
		
		Dim matrix_A As New System.Drawing.Drawing2D.Matrix
		Dim g_A As Graphics
		
		Dim matrix_B As New System.Drawing.Drawing2D.Matrix
		Dim g_B As Graphics
		
		
		' The pivot is this part's top-right corner: the draw x plus the 68-pixel width, and the
		' draw y. Example with Px=100, Py=200, Rt1_2=0, Rt1_3=0: the draw x is 47 and the pivot is
		' (115, 202). The fractional factors make the expression floating-point, so CInt rounds
		' it, with halves going to even.
		matrix_A.RotateAt(0 - ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 19 - 34 - 0.5 * ch_Teki1_1_Rt1_2(ti1_1) - 1.2 * ch_Teki1_1_Rt1_3(ti1_1) + 68), ch_Teki1_1_Py(ti1_1) - 10 + 27 + 35 - 50 + 5 * ch_Teki1_1_Rt1_3(ti1_1)))
		g_A = Graphics.FromImage(CanvasWork)
		g_A.Transform = matrix_A
		g_A.DrawImage(PicSt4_Fbs3_2.Image, CInt(ch_Teki1_1_Px(ti1_1) - 19 - 34 - 0.5 * ch_Teki1_1_Rt1_2(ti1_1) - 1.2 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 + 27 + 35 - 50 + 5 * ch_Teki1_1_Rt1_3(ti1_1), 68, 78)
		
		' The mirror part pivots on its top-left corner, which is the same (115, 202) in the
		' example above. Both parts turn by the same -Rt1_10 rather than opposite angles. Rt1_3
		' moves both down by 5 pixels per unit.
		matrix_B.RotateAt(0 - ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 19 + 34 + 0.5 * ch_Teki1_1_Rt1_2(ti1_1) + 1.2 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 + 27 + 35 - 50 + 5 * ch_Teki1_1_Rt1_3(ti1_1)))
		g_B = Graphics.FromImage(CanvasWork)
		g_B.Transform = matrix_B
		g_B.DrawImage(PicSt4_Fbs3_3.Image, CInt(ch_Teki1_1_Px(ti1_1) - 19 + 34 + 0.5 * ch_Teki1_1_Rt1_2(ti1_1) + 1.2 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 + 27 + 35 - 50 + 5 * ch_Teki1_1_Rt1_3(ti1_1), 68, 78)
		'脚W忁@忁@着地忁i忁B忁j
		
		Dim matrix_C As New System.Drawing.Drawing2D.Matrix
		Dim g_C As Graphics
		
		Dim matrix_D As New System.Drawing.Drawing2D.Matrix
		Dim g_D As Graphics
		
		
		' The pivot is the horizontal centre of the 50-wide image (+25) at its top edge. The part
		' turns by half of -Rt1_10, so it swings less than the parts drawn first.
		matrix_C.RotateAt(-0.5 * ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 10 - 25 - 0.5 * ch_Teki1_1_Rt1_2(ti1_1) + 25), ch_Teki1_1_Py(ti1_1) - 10 + 27 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1)))
		g_C = Graphics.FromImage(CanvasWork)
		g_C.Transform = matrix_C
		g_C.DrawImage(PicSt4_Fbs3_1.Image, CInt(ch_Teki1_1_Px(ti1_1) - 10 - 25 - 0.5 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 + 27 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1), 50, 50)
		
		matrix_D.RotateAt(-0.5 * ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 10 + 25 + 0.5 * ch_Teki1_1_Rt1_2(ti1_1) + 25), ch_Teki1_1_Py(ti1_1) - 10 + 27 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1)))
		g_D = Graphics.FromImage(CanvasWork)
		g_D.Transform = matrix_D
		g_D.DrawImage(PicSt4_Fbs3_1.Image, CInt(ch_Teki1_1_Px(ti1_1) - 10 + 25 + 0.5 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 + 27 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1), 50, 50)
		'翼SS
		
		Dim g_E As Graphics
		' This part has no Transform, so it is never rotated. It sits 10 pixels up and left of Px,
		' Py.
		g_E = Graphics.FromImage(CanvasWork)
		
		g_E.DrawImage(PicSt4_Fbs3_0.Image, ch_Teki1_1_Px(ti1_1) - 10, ch_Teki1_1_Py(ti1_1) - 10, 50, 50)
		'頭SS
		
		Dim g_F As Graphics
		
		g_F = Graphics.FromImage(CanvasWork)
		
		' The same image is drawn twice here, 25 pixels either side of the one above, 23 pixels
		' higher. Each copy moves one full Rt1_2 outward, where the earlier pairs move only half
		' of Rt1_2.
		g_F.DrawImage(PicSt4_Fbs3_0.Image, ch_Teki1_1_Px(ti1_1) - 10 - 25 - ch_Teki1_1_Rt1_2(ti1_1), ch_Teki1_1_Py(ti1_1) - 10 - 23, 50, 50)
		'左肩ミサイルポッド
		
		Dim g_G As Graphics
		
		g_G = Graphics.FromImage(CanvasWork)
		
		g_G.DrawImage(PicSt4_Fbs3_0.Image, ch_Teki1_1_Px(ti1_1) - 10 + 25 + ch_Teki1_1_Rt1_2(ti1_1), ch_Teki1_1_Py(ti1_1) - 10 - 23, 50, 50)
		'右肩ミサイルポッド
		
		Dim g_H As Graphics
		
		g_H = Graphics.FromImage(CanvasWork)
		' This pair has no rotation. The left copy starts at Px-87 less Rt1_2 and 2.3·Rt1_3. The
		' right copy starts at Px+43 plus the same amounts. Both are 63 pixels above Py.
		g_H.DrawImage(PicSt4_Fbs3_7.Image, CInt(ch_Teki1_1_Px(ti1_1) - 22 - 37 - ch_Teki1_1_Rt1_2(ti1_1) - 2.3 * ch_Teki1_1_Rt1_3(ti1_1) - 28), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43 + 13, 74, 148)
		
		Dim g_H2 As Graphics
		
		g_H2 = Graphics.FromImage(CanvasWork)
		g_H2.DrawImage(PicSt4_Fbs3_8.Image, CInt(ch_Teki1_1_Px(ti1_1) - 22 + 37 + ch_Teki1_1_Rt1_2(ti1_1) + 2.3 * ch_Teki1_1_Rt1_3(ti1_1) + 28), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43 + 13, 74, 148)
		
		Dim g_I As Graphics
		Dim matrix_I As New System.Drawing.Drawing2D.Matrix
		
		g_I = Graphics.FromImage(CanvasWork)
		' The pivot is the top centre of the 60x240 image, with the top at Py+41. The left part
		' turns by -1.4·Rt1_10 and the right part by +1.4·Rt1_10, so the pair swings in mirror.
		matrix_I.RotateAt(-1.4 * ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 15 - 30 - ch_Teki1_1_Rt1_2(ti1_1) - 2.3 * ch_Teki1_1_Rt1_3(ti1_1) - 28 - 31 + 30), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43 + 13 + 104))
		g_I.Transform = matrix_I
		g_I.DrawImage(PicSt4_Fbs3_9.Image, CInt(ch_Teki1_1_Px(ti1_1) - 15 - 30 - ch_Teki1_1_Rt1_2(ti1_1) - 2.3 * ch_Teki1_1_Rt1_3(ti1_1) - 28 - 31), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43 + 13 + 104, 60, 240)
		
		Dim g_J As Graphics
		Dim matrix_J As New System.Drawing.Drawing2D.Matrix
		
		g_J = Graphics.FromImage(CanvasWork)
		matrix_J.RotateAt(1.4 * ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 15 + 30 + ch_Teki1_1_Rt1_2(ti1_1) + 2.3 * ch_Teki1_1_Rt1_3(ti1_1) + 28 + 31 + 30), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43 + 13 + 104))
		g_J.Transform = matrix_J
		g_J.DrawImage(PicSt4_Fbs3_9.Image, CInt(ch_Teki1_1_Px(ti1_1) - 15 + 30 + ch_Teki1_1_Rt1_2(ti1_1) + 2.3 * ch_Teki1_1_Rt1_3(ti1_1) + 28 + 31), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43 + 13 + 104, 60, 240)
		
		
		Dim g_K As Graphics
		Dim matrix_K As New System.Drawing.Drawing2D.Matrix
		g_K = Graphics.FromImage(CanvasWork)
		
		' The 200x70 image pivots on its right edge at mid-height: x plus 200, and Py-76 plus 35.
		' With all offsets zero the pivot is Px+15, the same point the mirror part below uses as
		' its left edge.
		matrix_K.RotateAt(ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 85 - 100 - ch_Teki1_1_Rt1_2(ti1_1) - 2.3 * ch_Teki1_1_Rt1_3(ti1_1) + 200), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43 + 35))
		g_K.Transform = matrix_K
		g_K.DrawImage(PicSt4_Fbs3_4.Image, CInt(ch_Teki1_1_Px(ti1_1) - 85 - 100 - ch_Teki1_1_Rt1_2(ti1_1) - 2.3 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43, 200, 70)
		
		
		Dim g_L As Graphics
		Dim matrix_L As New System.Drawing.Drawing2D.Matrix
		
		g_L = Graphics.FromImage(CanvasWork)
		' Unlike most pairs, both of these rotate by +Rt1_10 in the same direction.
		matrix_L.RotateAt(ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 85 + 100 + ch_Teki1_1_Rt1_2(ti1_1) + 2.3 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43 + 35))
		g_L.Transform = matrix_L
		g_L.DrawImage(PicSt4_Fbs3_5.Image, CInt(ch_Teki1_1_Px(ti1_1) - 85 + 100 + ch_Teki1_1_Rt1_2(ti1_1) + 2.3 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43, 200, 70)
		
		
		Dim g_M As Graphics
		Dim matrix_M As New System.Drawing.Drawing2D.Matrix
		
		' The pivot (Px+15, Py-27) is the horizontal centre of the 40x50 image drawn last, 16
		' pixels below its top. Both images below share this rotation.
		matrix_M.RotateAt(0 - ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 5 + 20, ch_Teki1_1_Py(ti1_1) - 10 - 33 + 16))
		g_M = Graphics.FromImage(CanvasWork)
		g_M.Transform = matrix_M
		' The top edge and the height both shift by 6·BkfCnt1_1, so the bottom stays fixed at
		' Py-34 while the strip shrinks from the top. At 0 it is 60 pixels tall; at 10 its height
		' is zero.
		g_M.DrawImage(PicSt4_Fbs3_6_Bkf00.Image, ch_Teki1_1_Px(ti1_1) + 1, ch_Teki1_1_Py(ti1_1) - 10 - 33 + 9 - 60 + 6 * ch_Teki1_1_BkfCnt1_1(ti1_1), 28, 60 - 6 * ch_Teki1_1_BkfCnt1_1(ti1_1))
		
		' This is drawn after the strip so that it covers the strip's lower part.
		g_M.DrawImage(PicSt4_Fbs3_6.Image, ch_Teki1_1_Px(ti1_1) - 5, ch_Teki1_1_Py(ti1_1) - 10 - 33, 40, 50)
		
		
		Dim g_N As Graphics
		Dim matrix_N As New System.Drawing.Drawing2D.Matrix
		
		g_N = Graphics.FromImage(CanvasWork)
		' The pivot sits at the horizontal centre of the 80x160 image, 104 pixels below its top
		' (Py-22). Both copies rotate by +1.1·Rt1_10.
		matrix_N.RotateAt(1.1 * ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 25 - 40 - ch_Teki1_1_Rt1_2(ti1_1) - 2.3 * ch_Teki1_1_Rt1_3(ti1_1) + 40), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43 - 50 + 104))
		g_N.Transform = matrix_N
		g_N.DrawImage(PicSt4_Fbs3_10.Image, CInt(ch_Teki1_1_Px(ti1_1) - 25 - 40 - ch_Teki1_1_Rt1_2(ti1_1) - 2.3 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43 - 50, 80, 160)
		'脚W忁@忁@着地忁i忁B忁j
		
		Dim g_O As Graphics
		Dim matrix_O As New System.Drawing.Drawing2D.Matrix
		
		g_O = Graphics.FromImage(CanvasWork)
		matrix_O.RotateAt(1.1 * ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 25 + 40 + ch_Teki1_1_Rt1_2(ti1_1) + 2.3 * ch_Teki1_1_Rt1_3(ti1_1) + 40), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43 - 50 + 104))
		g_O.Transform = matrix_O
		g_O.DrawImage(PicSt4_Fbs3_10.Image, CInt(ch_Teki1_1_Px(ti1_1) - 25 + 40 + ch_Teki1_1_Rt1_2(ti1_1) + 2.3 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43 - 50, 80, 160)
		'脚W忁@忁@着地忁i忁B忁j
		
		Dim g_P As Graphics
		Dim matrix_P As New System.Drawing.Drawing2D.Matrix
		
		g_P = Graphics.FromImage(CanvasWork)
		' The pivot is the horizontal centre of the 180x228 image, 194 pixels below its top at
		' Py-241. This pair is drawn last, so it covers everything drawn earlier.
		matrix_P.RotateAt(-1.1 * ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 75 - 90 - ch_Teki1_1_Rt1_2(ti1_1) - 1.7 * ch_Teki1_1_Rt1_3(ti1_1) + 90), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43 - 50 - 115 + 194))
		g_P.Transform = matrix_P
		' The strip is sized by BkfCnt1_1 while staying centred on the pivot x. The left edge
		' moves +3 per unit and the width shrinks 6 per unit, so centre = x-30+3B+(60-6B)/2 = x.
		' Its bottom is fixed 30 pixels below the main image's top. Example: at BkfCnt1_1=5 it is
		' 30x80.
		g_P.DrawImage(PicSt4_Fbs3_11_Bkf00.Image, CInt(ch_Teki1_1_Px(ti1_1) - 75 - 90 - ch_Teki1_1_Rt1_2(ti1_1) - 1.7 * ch_Teki1_1_Rt1_3(ti1_1) + 90 - 30 + 3 * ch_Teki1_1_BkfCnt1_1(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43 - 50 - 115 + 30 - 160 + 16 * ch_Teki1_1_BkfCnt1_1(ti1_1), 60 - 6 * ch_Teki1_1_BkfCnt1_1(ti1_1), 160 - 16 * ch_Teki1_1_BkfCnt1_1(ti1_1))
		' The main image is drawn second, so it covers the strip's lower end.
		g_P.DrawImage(PicSt4_Fbs3_11.Image, CInt(ch_Teki1_1_Px(ti1_1) - 75 - 90 - ch_Teki1_1_Rt1_2(ti1_1) - 1.7 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43 - 50 - 115, 180, 228)
		
		Dim g_Q As Graphics
		Dim matrix_Q As New System.Drawing.Drawing2D.Matrix
		
		g_Q = Graphics.FromImage(CanvasWork)
		matrix_Q.RotateAt(-1.1 * ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 75 + 90 + ch_Teki1_1_Rt1_2(ti1_1) + 1.7 * ch_Teki1_1_Rt1_3(ti1_1) + 90), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43 - 50 - 115 + 194))
		g_Q.Transform = matrix_Q
		g_Q.DrawImage(PicSt4_Fbs3_11_Bkf00.Image, CInt(ch_Teki1_1_Px(ti1_1) - 75 + 90 + ch_Teki1_1_Rt1_2(ti1_1) + 1.7 * ch_Teki1_1_Rt1_3(ti1_1) + 90 - 30 + 3 * ch_Teki1_1_BkfCnt1_1(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43 - 50 - 115 + 30 - 160 + 16 * ch_Teki1_1_BkfCnt1_1(ti1_1), 60 - 6 * ch_Teki1_1_BkfCnt1_1(ti1_1), 160 - 16 * ch_Teki1_1_BkfCnt1_1(ti1_1))
		g_Q.DrawImage(PicSt4_Fbs3_11.Image, CInt(ch_Teki1_1_Px(ti1_1) - 75 + 90 + ch_Teki1_1_Rt1_2(ti1_1) + 1.7 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 23 - 43 - 50 - 115, 180, 228)
		' All drawing has finished by this point, so each Graphics can be released. Every object
		' created by FromImage and every Matrix is disposed to free its GDI+ resources.
		g_A.Dispose() : g_B.Dispose() : g_C.Dispose() : g_D.Dispose() : g_E.Dispose() : g_F.Dispose() : g_G.Dispose() : g_H.Dispose() : g_H2.Dispose() : g_I.Dispose() : g_J.Dispose() : g_K.Dispose() : g_L.Dispose() : g_M.Dispose() : g_N.Dispose() : g_O.Dispose() : g_P.Dispose() : g_Q.Dispose()
		matrix_A.Dispose() : matrix_B.Dispose() : matrix_C.Dispose() : matrix_D.Dispose() : matrix_I.Dispose() : matrix_J.Dispose() : matrix_K.Dispose() : matrix_L.Dispose() : matrix_M.Dispose() : matrix_N.Dispose() : matrix_O.Dispose() : matrix_P.Dispose() : matrix_Q.Dispose()
		
	End Sub
	
End Class
