' Spawns, moves into place and draws rotated projectile sprites kept in parallel two-dimensional
' arrays, indexed by an emitter row (first index) and a projectile slot of 0 to 107 (second
' index). The drawing routine reads the Val0 arrays, while the init, put and set routines write
' the Val1 arrays. The set routine is meant to be called repeatedly for a row and advances that
' row's counter on each call. At fixed counts it has the put routine fire a ring of 18 slots,
' giving six rings per cycle. The init routine clears every Val1 slot and counter before firing
' starts, and m_Back_No selects which rows each routine acts on.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Each active slot is drawn with its own rotation about its (x, y) point. The angle is dr
	''' converted from radians to degrees minus 90, then rounded by CInt to whole degrees. For
	''' example, dr = π/2 gives 0° (no rotation) and dr = π gives 90°.
	''' </summary>
	Private Sub DrawTeki1_1_V18_108_En_R_Val0_0_0(ByVal CanvasWork As Bitmap)
		
		' Stage 1 draws only row 56.
		If m_Back_No = 1 Then
			For i As Integer = 56 To 56
				For j As Integer = 0 To 107
					If ch_Teki1_1_V18_108_En_R_Val0_0_0_active(i, j) = 1 Then
						Dim m As New Matrix()
						m.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(i, j) * 180 / System.Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j)),CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j))))
						' A fresh Graphics is created and disposed for every sprite, so the
						' rotation applies to that single draw and never carries over to the next
						' slot.
						Dim gr As Graphics = Graphics.FromImage(CanvasWork)
	            gr.Transform = m
	            ' The destination is offset by half the sprite size (6, 22 for a 12×44 image), so
	            ' the sprite is centred on the rotation pivot. Because the source and destination
	            ' rectangles are the same size, no scaling occurs.
	            gr.DrawImage(PicSt1_Fbs0_11_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j) - 6), CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j) - 22)), New Size(12, 44)), New Rectangle(New Point(0, 0), New Size(12, 44)), GraphicsUnit.Pixel)
	            gr.Dispose() : m.Dispose()
	        End If
				Next
	    Next 
	  End If
		    
		' Stage 2 draws rows 45 to 48 with one image, then rows 53 to 56 in a second loop.
		If m_Back_No = 2 Then
			For i As Integer = 45 To 48
				For j As Integer = 0 To 107
					If ch_Teki1_1_V18_108_En_R_Val0_0_0_active(i, j) = 1 Then
						Dim m As New Matrix()
						m.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(i, j) * 180 / System.Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j)),CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j))))
						Dim gr As Graphics = Graphics.FromImage(CanvasWork)
	            gr.Transform = m
	            gr.DrawImage(PicSt2_Sfs0_6_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j) - 9), CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j) - 21)), New Size(18, 42)), New Rectangle(New Point(0, 0), New Size(18, 42)), GraphicsUnit.Pixel)
	            gr.Dispose() : m.Dispose()
	        End If
				Next
	    Next 
		
			For i As Integer = 53 To 56
				For j As Integer = 0 To 107
					If ch_Teki1_1_V18_108_En_R_Val0_0_0_active(i, j) = 1 Then
						Dim m As New Matrix()
						m.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(i, j) * 180 / System.Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j)),CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j))))
						Dim gr As Graphics = Graphics.FromImage(CanvasWork)
	            gr.Transform = m
	            ' Rows 53 to 55 and row 56 use different images. The two If tests are exclusive,
	            ' so each row is drawn once.
	            If i >= 53 And i <= 55 Then gr.DrawImage(PicSt2_Sfs1_5_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j) - 10), CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j) - 22)), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
              
	            If i = 56 Then gr.DrawImage(PicSt2_Fbs1_11_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j) - 8), CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j) - 24)), New Size(16, 48)), New Rectangle(New Point(0, 0), New Size(16, 48)), GraphicsUnit.Pixel)
	            gr.Dispose() : m.Dispose()
	        End If
				Next
	    Next 
		 
		End If
		    
		' Stage 3 draws rows 30 to 43 and row 56, both with the same 16×48 image.
		If m_Back_No = 3 Then
			For i As Integer = 30 To 43
				For j As Integer = 0 To 107
					If ch_Teki1_1_V18_108_En_R_Val0_0_0_active(i, j) = 1 Then
						Dim m As New Matrix()
						m.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(i, j) * 180 / System.Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j)),CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j))))
						Dim gr As Graphics = Graphics.FromImage(CanvasWork)
	            gr.Transform = m
	            gr.DrawImage(PicSt3_Sfs0_5_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j) - 8), CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j) - 24)), New Size(16, 48)), New Rectangle(New Point(0, 0), New Size(16, 48)), GraphicsUnit.Pixel)
	            gr.Dispose() : m.Dispose()
	        End If
				Next
	    Next 
		
			For i As Integer = 56 To 56
				For j As Integer = 0 To 107
					If ch_Teki1_1_V18_108_En_R_Val0_0_0_active(i, j) = 1 Then
						Dim m As New Matrix()
						m.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(i, j) * 180 / System.Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j)),CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j))))
						Dim gr As Graphics = Graphics.FromImage(CanvasWork)
	            gr.Transform = m
	            gr.DrawImage(PicSt3_Sfs0_5_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j) - 8), CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j) - 24)), New Size(16, 48)), New Rectangle(New Point(0, 0), New Size(16, 48)), GraphicsUnit.Pixel)
	            gr.Dispose() : m.Dispose()
	        End If
				Next
	    Next 
		 
		End If
		    
		' Stage 4 picks an image per row: rows 20 to 24 share one image, and rows 25, 26 and 27
		' each have their own size and centring offsets.
		If m_Back_No = 4 Then
			For i As Integer = 20 To 27
				For j As Integer = 0 To 107
					If ch_Teki1_1_V18_108_En_R_Val0_0_0_active(i, j) = 1 Then
						Dim m As New Matrix()
						m.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(i, j) * 180 / System.Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j)),CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j))))
						Dim gr As Graphics = Graphics.FromImage(CanvasWork)
	            gr.Transform = m
	            If i >= 20 And i <= 24 Then gr.DrawImage(PicSt4_Sfs0_3_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j) - 7), CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j) - 20)), New Size(14, 40)), New Rectangle(New Point(0, 0), New Size(14, 40)), GraphicsUnit.Pixel)
              
	            If i = 25 Then gr.DrawImage(PicSt4_Sfs1_5_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j) - 9), CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j) - 22)), New Size(18, 44)), New Rectangle(New Point(0, 0), New Size(18, 44)), GraphicsUnit.Pixel)
              
	            If i = 26 Then gr.DrawImage(PicSt4_Sfs2_6_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j) - 7), CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j) - 21)), New Size(14, 42)), New Rectangle(New Point(0, 0), New Size(14, 42)), GraphicsUnit.Pixel)
              
	            If i = 27 Then gr.DrawImage(PicSt4_Sfs3_8_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j) - 9), CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j) - 18)), New Size(18, 36)), New Rectangle(New Point(0, 0), New Size(18, 36)), GraphicsUnit.Pixel)
	            gr.Dispose() : m.Dispose()
	        End If
				Next
	    Next 
		 
		End If
		    
		' Stage 5 draws rows 10 to 17 split into two images, rows 33 and 34 with separate images,
		' and row 56 with a 26×40 image.
		If m_Back_No = 5 Then
			For i As Integer = 10 To 17
				For j As Integer = 0 To 107
					If ch_Teki1_1_V18_108_En_R_Val0_0_0_active(i, j) = 1 Then
						Dim m As New Matrix()
						m.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(i, j) * 180 / System.Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j)),CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j))))
						Dim gr As Graphics = Graphics.FromImage(CanvasWork)
	            gr.Transform = m
	            If i >= 10 And i <= 13 Then gr.DrawImage(PicSt5_Sfs0_7_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j) - 8), CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j) - 19)), New Size(16, 38)), New Rectangle(New Point(0, 0), New Size(16, 38)), GraphicsUnit.Pixel)
              
	            If i >= 14 And i <= 17 Then gr.DrawImage(PicSt5_Sfs1_6_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j) - 8), CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j) - 25)), New Size(16, 50)), New Rectangle(New Point(0, 0), New Size(16, 50)), GraphicsUnit.Pixel)
	            gr.Dispose() : m.Dispose()
	        End If
				Next
	    Next 
		
			For i As Integer = 33 To 34
				For j As Integer = 0 To 107
					If ch_Teki1_1_V18_108_En_R_Val0_0_0_active(i, j) = 1 Then
						Dim m As New Matrix()
						m.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(i, j) * 180 / System.Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j)),CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j))))
						Dim gr As Graphics = Graphics.FromImage(CanvasWork)
	            gr.Transform = m
	            If i = 33 Then gr.DrawImage(PicSt5_Sfs2_8_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j) - 8), CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j) - 20)), New Size(16, 40)), New Rectangle(New Point(0, 0), New Size(16, 40)), GraphicsUnit.Pixel)
              
	            If i = 34 Then gr.DrawImage(PicSt5_Sfs3_6_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j) - 9), CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j) - 19)), New Size(18, 38)), New Rectangle(New Point(0, 0), New Size(18, 38)), GraphicsUnit.Pixel)
	            gr.Dispose() : m.Dispose()
	        End If
				Next
	    Next 
		
			For i As Integer = 56 To 56
				For j As Integer = 0 To 107
					If ch_Teki1_1_V18_108_En_R_Val0_0_0_active(i, j) = 1 Then
						Dim m As New Matrix()
						m.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(i, j) * 180 / System.Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j)),CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j))))
						Dim gr As Graphics = Graphics.FromImage(CanvasWork)
	            gr.Transform = m
	            gr.DrawImage(PicSt5_Fbs4_14_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i, j) - 13), CInt(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i, j) - 20)), New Size(26, 40)), New Rectangle(New Point(0, 0), New Size(26, 40)), GraphicsUnit.Pixel)
	            gr.Dispose() : m.Dispose()
	        End If
				Next
	    Next 
		 
		End If
		    
	End Sub		
	''' <summary>
	''' Resets all 65 rows × 108 slots of the Val1 arrays to inactive with zero motion and angle.
	''' Each slot is parked at x = B640+2550 and y = (B720-10)/2.
	''' </summary>
	Private Sub InitTeki1_1_V18_108_En_R_Val1_0_0()
		
			For i As Integer = 0 To 64
	    For j As Integer = 0 To 107
	      ch_Teki1_1_V18_108_En_R_Val1_0_0_x(i, j) = B640+2550
	      ch_Teki1_1_V18_108_En_R_Val1_0_0_y(i, j) = (B720-10)/2
	      ch_Teki1_1_V18_108_En_R_Val1_0_0_dx(i, j) = 0
	      ch_Teki1_1_V18_108_En_R_Val1_0_0_dy(i, j) = 0
	      ch_Teki1_1_V18_108_En_R_Val1_0_0_dr(i, j) = 0
	      ch_Teki1_1_V18_108_En_R_Val1_0_0_drt(i, j) = 0
	      ch_Teki1_1_V18_108_En_R_Val1_0_0_acnt(i, j) = 0
	      ch_Teki1_1_V18_108_En_R_Val1_0_0_stf(i, j) = 0
	      ch_Teki1_1_V18_108_En_R_Val1_0_0_bonbon(i, j) = 0
	      ch_Teki1_1_V18_108_En_R_Val1_0_0_bonbon_cnt(i, j) = 0
	      ch_Teki1_1_V18_108_En_R_Val1_0_0_active(i, j) = 0
	      Next
	      ' The row counter is cleared once per row, after all of that row's slots.
	      ch_Teki1_1_V18_108_En_R_Val1_0_0_cnt(i) = 0
	      Next
	End Sub
	
	''' <summary>
	''' Fires a single slot. Nothing happens if the slot is already active, so a ring that is still
	''' alive is not restarted by a later trigger.
	''' </summary>
	Private Sub PutTeki1_1_V18_108_En_R_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		
		 
		If ch_Teki1_1_V18_108_En_R_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
		    ' A start position is assigned only on stage 4 for rows 20 to 24. Everywhere else, x
		    ' and y keep whatever values the slot already holds, such as the parked position from
		    ' init.
		    If m_Back_No = 4 Then
		      If Kazu0 >= 20 And Kazu0 <= 24 Then
		      ' The constant terms add to -45+60+37+120 = 172, plus the row's Px and the weighted
		      ' Rt1 terms.
		      ch_Teki1_1_V18_108_En_R_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 + 60 _
					+ 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 3.8 * ch_Teki1_1_Rt1_4(Kazu0) + 1.8 * ch_Teki1_1_Rt1_5(Kazu0) + 37+120
										' The constant terms add to -20-32-53-79+101-174 = -257
										' from the row's Py.
										ch_Teki1_1_V18_108_En_R_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 32 - 53 - 79 + 101 - 174
		      End If
	    End If
			' Every slot 0 to 107 gets dx = dy = 16.
			If Kazu1 >= 0 And Kazu1 <= 107 Then
		        ch_Teki1_1_V18_108_En_R_Val1_0_0_dx(Kazu0, Kazu1) = 16
		        ch_Teki1_1_V18_108_En_R_Val1_0_0_dy(Kazu0, Kazu1) = 16
	      End If
	      ' Slots form six rings of 18. Within a ring, slot k adds 20·k degrees, so 18 × 20°
	      ' covers a full 360°. The base angle is π plus atan2 of (projectile centre, offset +5)
	      ' minus (ch_Jiki1_1 centre, offset +30). Adding π turns that vector around, so ring
	      ' offset 0 points from the projectile toward that centre. For example, slot 20 is offset
	      ' (20-18)·20 = 40° from the aim line.
	      If Kazu1 >= 0 And Kazu1 <= 17 Then
		        ' The angle uses x and y as they stand after the position step above, so on stage
		        ' 4 it aims from the new start point.
		        ch_Teki1_1_V18_108_En_R_Val1_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 0) * System.math.PI / 180 + System.Math.PI + Math.Atan2((ch_Teki1_1_V18_108_En_R_Val1_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_R_Val1_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30)) 
	      End If
	      If Kazu1 >= 18 And Kazu1 <= 35 Then
		        ch_Teki1_1_V18_108_En_R_Val1_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 18) * System.math.PI / 180 + System.Math.PI + Math.Atan2((ch_Teki1_1_V18_108_En_R_Val1_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_R_Val1_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30)) 
	      End If
	      If Kazu1 >= 36 And Kazu1 <= 53 Then
		        ch_Teki1_1_V18_108_En_R_Val1_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 36) * System.math.PI / 180 + System.Math.PI + Math.Atan2((ch_Teki1_1_V18_108_En_R_Val1_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_R_Val1_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30)) 
	      End If
	      If Kazu1 >= 54 And Kazu1 <= 71 Then
		        ch_Teki1_1_V18_108_En_R_Val1_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 54) * System.math.PI / 180 + System.Math.PI + Math.Atan2((ch_Teki1_1_V18_108_En_R_Val1_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_R_Val1_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30)) 
	      End If
	      If Kazu1 >= 72 And Kazu1 <= 89 Then
		        ch_Teki1_1_V18_108_En_R_Val1_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 72) * System.math.PI / 180 + System.Math.PI + Math.Atan2((ch_Teki1_1_V18_108_En_R_Val1_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_R_Val1_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30)) 
	      End If
	      If Kazu1 >= 90 And Kazu1 <= 107 Then
		        ch_Teki1_1_V18_108_En_R_Val1_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 90) * System.math.PI / 180 + System.Math.PI + Math.Atan2((ch_Teki1_1_V18_108_En_R_Val1_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_R_Val1_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30)) 
	      End If
	      ' Activation is set last, after all other per-slot fields are reset and stf is set to 1.
	      ch_Teki1_1_V18_108_En_R_Val1_0_0_drt(Kazu0, Kazu1) = 0
	      ch_Teki1_1_V18_108_En_R_Val1_0_0_acnt(Kazu0, Kazu1) = 0
	      ch_Teki1_1_V18_108_En_R_Val1_0_0_stf(Kazu0, Kazu1) = 1
	      ch_Teki1_1_V18_108_En_R_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
	      ch_Teki1_1_V18_108_En_R_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
	      ch_Teki1_1_V18_108_En_R_Val1_0_0_active(Kazu0, Kazu1) = 1
	    End If
	End Sub
	''' <summary>
	''' Advances the row counter by one per call, but only for rows listed for the current stage.
	''' And binds tighter than Or, so each m_Back_No test pairs with its own row range. Stage 5 and
	''' stage 4 rows 25 to 27 are not listed, so their counters never move here.
	''' </summary>
	Private Sub SetTeki1_1_V18_108_En_R_Val1_0_0(ByVal Kazu0 As Integer)
	    
	    If m_Back_No = 1 And Kazu0 = 56 Or m_Back_No = 2 And ((Kazu0 >= 45 And Kazu0 <= 48) Or (Kazu0 >= 53 And Kazu0 <= 56)) Or m_Back_No = 3 And ((Kazu0 >= 30 And Kazu0 <= 43) Or Kazu0 = 56) Or m_Back_No = 4 And (Kazu0 >= 20 And Kazu0 <= 24) Then
		  ch_Teki1_1_V18_108_En_R_Val1_0_0_cnt(Kazu0) += 1
      ' Rings fire at counts 10, 15, 30, 35, 50 and 55, using slots 0–17, 18–35, 36–53, 54–71,
      ' 72–89 and 90–107 respectively. Each count is hit exactly once per cycle, so each ring is
      ' requested once.
      If ch_Teki1_1_V18_108_En_R_Val1_0_0_cnt(Kazu0) = 10 Then
	        For i As Integer = 0 To 17 : PutTeki1_1_V18_108_En_R_Val1_0_0(Kazu0, i) : Next
	      End If
	      If ch_Teki1_1_V18_108_En_R_Val1_0_0_cnt(Kazu0) = 15 Then
	        For i As Integer = 18 To 35 : PutTeki1_1_V18_108_En_R_Val1_0_0(Kazu0, i) : Next
	      End If
	      If ch_Teki1_1_V18_108_En_R_Val1_0_0_cnt(Kazu0) = 30 Then
	        For i As Integer = 36 To 53 : PutTeki1_1_V18_108_En_R_Val1_0_0(Kazu0, i) : Next
	      End If
	      If ch_Teki1_1_V18_108_En_R_Val1_0_0_cnt(Kazu0) = 35 Then
	        For i As Integer = 54 To 71 : PutTeki1_1_V18_108_En_R_Val1_0_0(Kazu0, i) : Next
	      End If
	      If ch_Teki1_1_V18_108_En_R_Val1_0_0_cnt(Kazu0) = 50 Then
	        For i As Integer = 72 To 89 : PutTeki1_1_V18_108_En_R_Val1_0_0(Kazu0, i) : Next
	      End If
	      If ch_Teki1_1_V18_108_En_R_Val1_0_0_cnt(Kazu0) = 55 Then
	        For i As Integer = 90 To 107 : PutTeki1_1_V18_108_En_R_Val1_0_0(Kazu0, i) : Next
	      End If
          ' Both branches use the same limit of 4·50 = 200. When the counter reaches 200 it is
          ' reset to 0, and the next call makes it 1, so the six-ring pattern repeats every 200
          ' calls.
          If Kazu0 = 54 Or Kazu0 = 55 Then
	        If ch_Teki1_1_V18_108_En_R_Val1_0_0_cnt(Kazu0) < 4 * 50 Then
	        Else
	          ch_Teki1_1_V18_108_En_R_Val1_0_0_cnt(Kazu0) = 0
	        End If
	    Else
	        If ch_Teki1_1_V18_108_En_R_Val1_0_0_cnt(Kazu0) < 4 * 50 Then
	        Else
	          ch_Teki1_1_V18_108_En_R_Val1_0_0_cnt(Kazu0) = 0
	        End If
	    End If
	  End If
	End Sub
End Class
