' Runs two banks of bullets, the Arm_L and Arm_R sets. Each bank is kept in parallel arrays
' indexed by an emitter row (0 to 64) and a slot (0 to 139), plus one volley counter per row.
' InitTeki1_1_Arm_R parks every slot. Set, called per row, raises that row's counter and lets the
' pattern routines fire volleys through Put, which gives an inactive slot its start point and
' heading and marks it active. Move steps every active slot, parks slots that leave the margin and
' sets ch_Jiki1_1_BonBon on a hit. Draw paints the rows used by stage 4 or 5 of m_Back_No.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	'------------------------------------------------------------------------------------------------------------------------
	'-------------------------------------------------------------------------------------------------------------
	'-------------------------------------------------------------------------------------------------------------------------------------------------------
	'------------------------------------------------------------------------------------------------------------------------
	'-------------------------------------------------------------------------------------------------------------------------------------------------------
	Friend WithEvents PicSt5_Sfs1_6_Val00 As System.Windows.Forms.PictureBox
	'-------------------------------------------------------------------------------------------------------------------------------------------------------
	'2010/07/11
	Private Sub SetTeki1_1_Arm_L_V7_Val0_0_0(ByVal Kazu0 As Integer)
		'----------------------------------------------------------------------
		ch_Teki1_1_Arm_L_V7_Val0_0_0_cnt(Kazu0) += 1
		'----------------------------------------------------------------------
		If m_Back_No = 4 Then
			' Only rows 20 to 24 and 27 on stage 4, and rows 14 to 17 and 56 on stage 5, reach the
			' pattern routine. Draw paints these same rows. Any other row still has its counter
			' raised but launches nothing here.
			If (Kazu0 >= 20 And Kazu0 <= 24) Or Kazu0 = 27 Then
				Dim i As Integer
				For i = 0 To 19
					SetPtn5Teki1_1_Arm_L_V7_Val0_0_0(Kazu0, i)
				Next i
				' The counter wraps to 0 once it reaches 95, so this row's pattern repeats every
				' 95 calls, and the next call raises it to 1 again.
				If ch_Teki1_1_Arm_L_V7_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Arm_L_V7_Val0_0_0_cnt(Kazu0) = 0
			End If
		End If
		If m_Back_No = 5 Then
			If (Kazu0 >= 14 And Kazu0 <= 17) Or Kazu0 = 56 Then
				Dim i As Integer
				For i = 0 To 19
					SetPtn5Teki1_1_Arm_L_V7_Val0_0_0(Kazu0, i)
				Next i
				If ch_Teki1_1_Arm_L_V7_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Arm_L_V7_Val0_0_0_cnt(Kazu0) = 0
			End If
		End If
	End Sub
	''' <summary>
	''' Steps every active Arm_L slot in all 65 rows, whatever the stage, by dx times the cosine and
	''' dy times the sine of heading dr. For example, dx = dy = 9 with dr = pi/2 moves 9 px down the
	''' y axis and 0 px across.
	''' </summary>
	Private Sub MoveTeki1_1_Arm_L_V7_Val0_0_0()
		'----------------------------------------------------------------------------------------------
		Dim i As Integer
		Dim j As Integer
		'----------------------------------------------------------------------------------------------------------------
		For i = 0 To 64
			For j = 0 To 139
				' Inactive slots are skipped entirely, so parked bullets are neither moved nor
				' hit-tested.
				If ch_Teki1_1_Arm_L_V7_Val0_0_0_active(i, j) = 1 Then                                                                                                      'Jiki
					ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) += ch_Teki1_1_Arm_L_V7_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(i, j))                                'Jiki
					ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) += ch_Teki1_1_Arm_L_V7_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(i, j))                                'Jiki
					' A bullet is culled only once it passes 130 px beyond the x range 0 to B640 +
					' WG + WG, or 60 px beyond the y range 0 to B720.
					If ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) <= -130 Or ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) >= B640 + WG + WG + 130 Or ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) >= B720 + 60 Then     'Jiki'Zanzou
						' Parking writes the same position that InitTeki1_1_Arm_R uses and zeroes
						' the speed. Clearing active frees the slot, because Put only refills
						' slots whose flag is 0.
						ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) = B640 + 2550
						ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) = (B720 - 10) / 2
						ch_Teki1_1_Arm_L_V7_Val0_0_0_dx(i, j) = 0
						ch_Teki1_1_Arm_L_V7_Val0_0_0_dy(i, j) = 0
						ch_Teki1_1_Arm_L_V7_Val0_0_0_active(i, j) = 0
					End If: If ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) > 0 Then                                                    'Jiki
						' Besides the positive-x guard above, the hit test runs only while
						' ch_Jiki1_1_Active is 1 and ch_Jiki1_1_BonBon is still 0. The first hit
						' in a pass sets the flag, and later bullets then skip the test.
						If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then                                                 'Jiki
							' The hit box is 30 px wide (Px + 20 to Px + 50) and 40 px tall (Py +
							' 30 to Py + 70), with both ends inclusive. For example, with Px = 100
							' a bullet at x = 120 or x = 150 counts, and x = 151 does not.
							If ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then                 'Jiki
								If ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then              'Jiki
									' The bullet itself stays active after a hit; only the flag
									' changes.
									ch_Jiki1_1_BonBon = 1                                                                              'Jiki
								End If                                                                                    'Jiki
							End If                                                                                   'Jiki
						End If                                                                                   'Jiki
					End If
				End If                                                                                     'Jiki
			Next j
		Next i
	End Sub
	''' <summary>
	''' Paints only the rows that match the current stage, each row group with its own sprite image
	''' and size. A slot active in another row is moved by Move but not drawn here. A fresh Matrix
	''' and Graphics are built and disposed for each bullet, since each needs its own rotation.
	''' </summary>
	Private Sub DrawTeki1_1_Arm_L_V7_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
		If m_Back_No = 4 Then
			Dim i, j As Integer
			For i = 20 To 24
				For j = 0 To 139
					If ch_Teki1_1_Arm_L_V7_Val0_0_0_active(i, j) = 1 Then
						Dim aMatrix5 As New System.Drawing.Drawing2D.Matrix
						' Rotation is in degrees about the bullet's own point: -90 plus dr
						' converted from radians, rounded to an Integer by CInt. A heading of pi/2
						' gives 0, so the sprite is drawn unrotated when moving straight down; a
						' heading of pi gives 90.
						aMatrix5.RotateAt(CInt(-90 + (ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(i, j) * 180 / Math.PI)), New System.Drawing.Point(CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j))))
						Dim fg5 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
						fg5.Transform = aMatrix5
						' The 18 x 40 source is placed at x - 9 and y - 20, half its size, so it
						' is centred on (x, y) and turns about its own centre.
						fg5.DrawImage(Me.PicSt4_Sfs0_3_Val01.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) - 9), CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) - 20)), New System.Drawing.Size(18, 40)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(18, 40)), System.Drawing.GraphicsUnit.Pixel)
						fg5.Dispose()
						aMatrix5.Dispose()
					End If
				Next j
			Next i
			' Row 27 gets a separate 14 x 42 sprite, again centred by half its size.
			For i = 27 To 27
				For j = 0 To 139
					If ch_Teki1_1_Arm_L_V7_Val0_0_0_active(i, j) = 1 Then
						Dim aMatrix5 As New System.Drawing.Drawing2D.Matrix
						aMatrix5.RotateAt(CInt(-90 + (ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(i, j) * 180 / Math.PI)), New System.Drawing.Point(CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j))))
						Dim fg5 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
						fg5.Transform = aMatrix5
						fg5.DrawImage(Me.PicSt4_Sfs3_8_Val00.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) - 7), CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) - 21)), New System.Drawing.Size(14, 42)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(14, 42)), System.Drawing.GraphicsUnit.Pixel)
						fg5.Dispose()
						aMatrix5.Dispose()
					End If
				Next j
			Next i

		End If
		If m_Back_No = 5 Then
			Dim i, j As Integer
			' Stage 5 rows 14 to 17 use a 16 x 44 sprite placed at (x - 8, y - 22).
			For i = 14 To 17
				For j = 0 To 139
					If ch_Teki1_1_Arm_L_V7_Val0_0_0_active(i, j) = 1 Then
						Dim aMatrix5 As New System.Drawing.Drawing2D.Matrix
						aMatrix5.RotateAt(CInt(-90 + (ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(i, j) * 180 / Math.PI)), New System.Drawing.Point(CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j))))
						Dim fg5 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
						fg5.Transform = aMatrix5
						fg5.DrawImage(Me.PicSt5_Sfs1_6_Val00.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) - 8), CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) - 22)), New System.Drawing.Size(16, 44)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(16, 44)), System.Drawing.GraphicsUnit.Pixel)
						fg5.Dispose()
						aMatrix5.Dispose()
					End If
				Next j
			Next i
			' Row 56 uses the larger 38 x 52 sprite, offset by 19 and 26 px to centre it.
			For i = 56 To 56
				For j = 0 To 139
					If ch_Teki1_1_Arm_L_V7_Val0_0_0_active(i, j) = 1 Then
						Dim aMatrix5 As New System.Drawing.Drawing2D.Matrix
						aMatrix5.RotateAt(CInt(-90 + (ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(i, j) * 180 / Math.PI)), New System.Drawing.Point(CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j))))
						Dim fg5 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
						fg5.Transform = aMatrix5
						fg5.DrawImage(Me.PicSt5_Fbs4_14_Val00.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) - 19), CInt(ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) - 26)), New System.Drawing.Size(38, 52)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(38, 52)), System.Drawing.GraphicsUnit.Pixel)
						fg5.Dispose()
						aMatrix5.Dispose()
					End If
				Next j
			Next i
		End If
	End Sub
	''' <summary>
	''' Returns all 65 x 140 Arm_R slots to the parked state that Move also writes for culled
	''' bullets: x = B640 + 2550, zero speed and heading, and the flag cleared. It also resets each
	''' row's counter, so the next Set call tests 1.
	''' </summary>
	Private Sub InitTeki1_1_Arm_R_V7_Val0_0_0()
		'----------------------------------------------------------------------------------------------
		Dim i As Integer
		Dim j As Integer
		'----------------------------------------------------------------------------------------------------------------
		For i = 0 To 64
			For j = 0 To 139
				ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) = B640 + 2550
				' (B720 - 10) / 2 is floating division into a Double; for example, B720 = 720
				' gives 355.
				ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) = (B720 - 10) / 2
				ch_Teki1_1_Arm_R_V7_Val0_0_0_dx(i, j) = 0
				ch_Teki1_1_Arm_R_V7_Val0_0_0_dy(i, j) = 0
				ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(i, j) = 0
				ch_Teki1_1_Arm_R_V7_Val0_0_0_drt(i, j) = 0
				ch_Teki1_1_Arm_R_V7_Val0_0_0_acnt(i, j) = 0
				ch_Teki1_1_Arm_R_V7_Val0_0_0_stf(i, j) = 0
				ch_Teki1_1_Arm_R_V7_Val0_0_0_bonbon(i, j) = 0
				ch_Teki1_1_Arm_R_V7_Val0_0_0_bonbon_cnt(i, j) = 0
				ch_Teki1_1_Arm_R_V7_Val0_0_0_active(i, j) = 0
			Next j
			ch_Teki1_1_Arm_R_V7_Val0_0_0_cnt(i) = 0
		Next i
	End Sub
	''' <summary>
	''' Launches one Arm_R bullet into slot Kazu1 of row Kazu0, but only if that slot is inactive; a
	''' bullet still in flight keeps its slot and that launch is skipped. The start point is the
	''' row's ch_Teki1_1_Px/Py plus fixed offsets and weighted ch_Teki1_1_Rt1_* terms, chosen by
	''' stage and row. For any other stage or row, the slot keeps its earlier position and heading
	''' but is still set active.
	''' </summary>
	Private Sub PutTeki1_1_Arm_R_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		'----------------------------------------------------------------------------------------------
		If ch_Teki1_1_Arm_R_V7_Val0_0_0_active(Kazu0, Kazu1) = 0 Then                                'Total 0 Jiki1
			If m_Back_No = 4 Then
				If Kazu0 >= 20 And Kazu0 <= 24 Then
					' The constants fold to +65 on x and to +217 on y. For example, Py = 100
					' starts the bullet at y = 317.
					ch_Teki1_1_Arm_R_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 3.8 * ch_Teki1_1_Rt1_4(Kazu0) + 1.8 * ch_Teki1_1_Rt1_5(Kazu0) + 50
					ch_Teki1_1_Arm_R_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 32 - 53 - 79 + 101 + 300
					'--------------------------------------------------------------------------------------------------------------
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						' The 140 slots form seven groups of 20, aimed at 90, 100, 80, 110, 70,
						' 120 and 60 degrees plus 1.4 * Rt1_10. This makes a 60-degree fan in
						' 10-degree steps. With Rt1_10 = 0 the first group heads straight down
						' (pi/2).
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180  'Rad
					ElseIf Kazu1 >= 20 And Kazu1 <= 39 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (100 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'Rad
					ElseIf Kazu1 >= 40 And Kazu1 <= 59 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (80 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180  'Rad
					ElseIf Kazu1 >= 60 And Kazu1 <= 79 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (110 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'Rad
					ElseIf Kazu1 >= 80 And Kazu1 <= 99 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (70 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180  'Rad
					ElseIf Kazu1 >= 100 And Kazu1 <= 119 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (120 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'Rad
					ElseIf Kazu1 >= 120 And Kazu1 <= 139 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (60 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180  'Rad
					End If
					'--------------------------------------------------------------------------------------------------------------
				End If
				If Kazu0 = 27 Then
					' Row 27 folds to x = Px + 90 plus its Rt1 terms, and to y = Py + 191.
					ch_Teki1_1_Arm_R_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 4.1 * ch_Teki1_1_Rt1_4(Kazu0) + 50 + 25
					ch_Teki1_1_Arm_R_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 + 4 - 60 + 77 + 260
					'--------------------------------------------------------------------------------------------------------------
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'Rad
					ElseIf Kazu1 >= 20 And Kazu1 <= 39 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (100 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'Rad
					ElseIf Kazu1 >= 40 And Kazu1 <= 59 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (80 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'Rad
					ElseIf Kazu1 >= 60 And Kazu1 <= 79 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (110 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'Rad
					ElseIf Kazu1 >= 80 And Kazu1 <= 99 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (70 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'Rad
					ElseIf Kazu1 >= 100 And Kazu1 <= 119 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (120 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'Rad
					ElseIf Kazu1 >= 120 And Kazu1 <= 139 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (60 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180  'Rad
					End If
					'--------------------------------------------------------------------------------------------------------------
				End If
			End If
			If m_Back_No = 5 Then
				If Kazu0 >= 14 And Kazu0 <= 17 Then
					' Rows 14 to 17 fold to x = Px + 139 plus their Rt1 terms, and to y = Py +
					' 184.
					ch_Teki1_1_Arm_R_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0) + 49 + 25 + 50
					ch_Teki1_1_Arm_R_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 39 - 54 + 28 - 99 + 290
					'--------------------------------------------------------------------------------------------------------------
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'Rad
					ElseIf Kazu1 >= 20 And Kazu1 <= 39 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (100 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'Rad
					ElseIf Kazu1 >= 40 And Kazu1 <= 59 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (80 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'Rad
					ElseIf Kazu1 >= 60 And Kazu1 <= 79 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (110 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'Rad
					ElseIf Kazu1 >= 80 And Kazu1 <= 99 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (70 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'Rad
					ElseIf Kazu1 >= 100 And Kazu1 <= 119 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (120 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180 'Rad
					ElseIf Kazu1 >= 120 And Kazu1 <= 139 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (60 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180  'Rad
					End If
					'--------------------------------------------------------------------------------------------------------------
				End If
				If Kazu0 = 56 Then
					' Row 56 folds to x = Px + 111 and y = Py + 33, plus the Rt1 terms, then moves
					' 200 px further along the base heading. With Rt1_10 = 0 that heading is 90
					' degrees, so y becomes Py + 233 and x gains almost nothing.
					ch_Teki1_1_Arm_R_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 1.1 * ch_Teki1_1_Rt1_2(Kazu0) + 3.4 * ch_Teki1_1_Rt1_3(Kazu0) + 2.6 * ch_Teki1_1_Rt1_4(Kazu0) + 31 + 35 + 30 + 200 * Math.Cos((90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					ch_Teki1_1_Arm_R_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 24 - 84 + 15 + 38 + 108 + 200 * Math.Sin((90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					'--------------------------------------------------------------------------------------------------------------
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180   'Rad
					ElseIf Kazu1 >= 20 And Kazu1 <= 39 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (100 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180         'Rad
					ElseIf Kazu1 >= 40 And Kazu1 <= 59 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (80 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180         'Rad
					ElseIf Kazu1 >= 60 And Kazu1 <= 79 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (110 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180         'Rad
					ElseIf Kazu1 >= 80 And Kazu1 <= 99 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (70 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180            'Rad
					ElseIf Kazu1 >= 100 And Kazu1 <= 119 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (120 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180          'Rad
					ElseIf Kazu1 >= 120 And Kazu1 <= 139 Then
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (60 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180            'Rad
					End If
					'--------------------------------------------------------------------------------------------------------------
				End If

			End If
			' With dx and dy both 9 scaling the cosine and sine of one angle, each Move step is 9
			' px long along the heading.
			ch_Teki1_1_Arm_R_V7_Val0_0_0_dx(Kazu0, Kazu1) = 9
			ch_Teki1_1_Arm_R_V7_Val0_0_0_dy(Kazu0, Kazu1) = 9
			ch_Teki1_1_Arm_R_V7_Val0_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_Arm_R_V7_Val0_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_Arm_R_V7_Val0_0_0_stf(Kazu0, Kazu1) = 1
			ch_Teki1_1_Arm_R_V7_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_Arm_R_V7_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			' Once active, the slot is stepped by every Move pass until it leaves the margin and
			' is parked.
			ch_Teki1_1_Arm_R_V7_Val0_0_0_active(Kazu0, Kazu1) = 1
		End If                                                      'Total 0 Jiki1
	End Sub
	''' <summary>
	''' Fires the single slot i when the row counter equals i + 3 * i, that is 4 * i. For example, i
	''' = 5 fires at count 20. The Set routine here uses SetPtn5 instead.
	''' </summary>
	Private Sub SetPtn1Teki1_1_Arm_R_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
		If ch_Teki1_1_Arm_R_V7_Val0_0_0_cnt(Kazu0) = i + 3 * i Then PutTeki1_1_Arm_R_V7_Val0_0_0(Kazu0, i)
	End Sub
	''' <summary>
	''' Fires volley i when the row counter equals 5 * i, filling slot i of each of the seven
	''' 20-slot direction groups, so one volley is a seven-bullet fan. For example, i = 3 fires at
	''' count 15 into slots 3, 23, 43, 63, 83, 103 and 123. Each counter value matches at most one
	''' i.
	''' </summary>
	Private Sub SetPtn5Teki1_1_Arm_R_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
		If ch_Teki1_1_Arm_R_V7_Val0_0_0_cnt(Kazu0) = 5 * i Then
			PutTeki1_1_Arm_R_V7_Val0_0_0(Kazu0, i)
			PutTeki1_1_Arm_R_V7_Val0_0_0(Kazu0, 20 + i)
			PutTeki1_1_Arm_R_V7_Val0_0_0(Kazu0, 40 + i)
			PutTeki1_1_Arm_R_V7_Val0_0_0(Kazu0, 60 + i)
			PutTeki1_1_Arm_R_V7_Val0_0_0(Kazu0, 80 + i)
			PutTeki1_1_Arm_R_V7_Val0_0_0(Kazu0, 100 + i)
			PutTeki1_1_Arm_R_V7_Val0_0_0(Kazu0, 120 + i)
		End If
	End Sub
	''' <summary>
	''' Raises the row's counter before testing it, so after a wrap to 0 the first value tested is
	''' 1. Only the rows for which Put knows a start point offer indices 0 to 19 to SetPtn5.
	''' </summary>
	Private Sub SetTeki1_1_Arm_R_V7_Val0_0_0(ByVal Kazu0 As Integer)
		'----------------------------------------------------------------------
		ch_Teki1_1_Arm_R_V7_Val0_0_0_cnt(Kazu0) += 1
		'----------------------------------------------------------------------
		If m_Back_No = 4 Then
			If (Kazu0 >= 20 And Kazu0 <= 24) Or Kazu0 = 27 Then
				Dim i As Integer
				For i = 0 To 19
					SetPtn5Teki1_1_Arm_R_V7_Val0_0_0(Kazu0, i)
				Next i
				' A count of 95 has just matched i = 19 (5 * 19), so one cycle runs 95 calls with
				' a volley on every fifth. A volley whose slots are still in flight launches
				' nothing into those slots.
				If ch_Teki1_1_Arm_R_V7_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Arm_R_V7_Val0_0_0_cnt(Kazu0) = 0
			End If
		End If
		If m_Back_No = 5 Then
			If (Kazu0 >= 14 And Kazu0 <= 17) Or Kazu0 = 56 Then
				Dim i As Integer
				For i = 0 To 19
					SetPtn5Teki1_1_Arm_R_V7_Val0_0_0(Kazu0, i)
				Next i
				If ch_Teki1_1_Arm_R_V7_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Arm_R_V7_Val0_0_0_cnt(Kazu0) = 0
			End If
		End If
	End Sub
	''' <summary>
	''' Performs the same stepping, culling and hit test as the Arm_L version, on the Arm_R arrays
	''' for all 65 rows regardless of stage.
	''' </summary>
	Private Sub MoveTeki1_1_Arm_R_V7_Val0_0_0()
		'----------------------------------------------------------------------------------------------
		Dim i As Integer
		Dim j As Integer
		'----------------------------------------------------------------------------------------------------------------
		For i = 0 To 64
			For j = 0 To 139
				If ch_Teki1_1_Arm_R_V7_Val0_0_0_active(i, j) = 1 Then                                                                                                      'Jiki
					ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) += ch_Teki1_1_Arm_R_V7_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(i, j))                                'Jiki
					ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) += ch_Teki1_1_Arm_R_V7_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(i, j))                                'Jiki
					' A bullet past the margin is parked at Init's position with zero speed, which
					' frees its slot for the next Put.
					If ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) <= -130 Or ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) >= B640 + WG + WG + 130 Or ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) >= B720 + 60 Then     'Jiki'Zanzou
						ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) = B640 + 2550
						ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) = (B720 - 10) / 2
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dx(i, j) = 0
						ch_Teki1_1_Arm_R_V7_Val0_0_0_dy(i, j) = 0
						ch_Teki1_1_Arm_R_V7_Val0_0_0_active(i, j) = 0
					End If: If ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) > 0 Then                                                    'Jiki
						If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then                                                 'Jiki
							' Uses the same inclusive 30 x 40 box around ch_Jiki1_1_Px/Py as the
							' Arm_L test.
							If ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then                 'Jiki
								If ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then              'Jiki
									ch_Jiki1_1_BonBon = 1                                                                              'Jiki
								End If                                                                                    'Jiki
							End If                                                                                   'Jiki
						End If                                                                                   'Jiki
					End If
				End If                                                                                     'Jiki
			Next j
		Next i
	End Sub
End Class
