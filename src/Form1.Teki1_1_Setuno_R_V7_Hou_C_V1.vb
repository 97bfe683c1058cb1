' Drives two families of enemy shots whose state sits in parallel 2-D arrays indexed by group
' (0–64) and slot: Setuno_R_V7 with 140 slots per group and Hou_C_V1 with 20. Each frame a Set…
' method advances a group's counter in the _cnt array, and the SetPtn helpers launch a slot
' whenever that counter matches the slot's scheduled tick. PutTeki1_1_Hou_C_V1 places a shot on a
' circle around the group's ch_Teki1_1_Px/Py position, aims it outward and marks it active. The
' Move… methods advance active shots along their angle dr, park shots that leave the play area and
' set ch_Jiki1_1_BonBon when a shot enters the ship's hit box. DrawTeki1_1_Setuno_R_V7 paints the
' active shots rotated to their heading, and m_Back_No decides which groups, geometry and image
' apply.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Only group 56 is drawn, across slots 0–139, and only while m_Back_No is 2 or 3. Each active
	''' shot gets its own transform, so rotations do not build up from one shot to the next.
	''' </summary>
	Private Sub DrawTeki1_1_Setuno_R_V7_Val0_0_0(ByVal CanvasWork As Bitmap)
		Dim i As Integer
		Dim j As Integer
		Dim objPenGraphFromImg As System.Drawing.Graphics
		Dim Center As PointF
		Dim TransMatrix As System.Drawing.Drawing2D.Matrix
		
		If m_Back_No = 2 Then
			i = 56
			Do While i <= 56
				j = 0
				Do While j <= 139
					If ch_Teki1_1_Setuno_R_V7_Val0_0_0_active(i, j) = 1 Then
						''敵を描画する
						'敵の現在位置を中心点にセット
						Center = New Point(ch_Teki1_1_Setuno_R_V7_Val0_0_0_x(i, j), ch_Teki1_1_Setuno_R_V7_Val0_0_0_y(i, j))
						'回転と拡大縮小の処理を行うMatrixの作成
						TransMatrix = New System.Drawing.Drawing2D.Matrix()
						' The heading dr is in radians and is converted to degrees, less 90,
						' because the sprite is drawn pointing down. For example, dr = π/2 (moving
						' straight down) gives 0°, so no rotation is applied, while dr = 0 (moving
						' right) gives −90°. CInt rounds the angle to a whole degree.
						TransMatrix.RotateAt(CInt(-90 + ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(i, j) * 180 / System.Math.PI), Center)
						'描画先とするImageオブジェクトのGraphicsオブジェクトを作成
						objPenGraphFromImg = System.Drawing.Graphics.FromImage(CanvasWork)
						'Graphicsオブジェクトにmatrixオブジェクトを設定する
						objPenGraphFromImg.Transform = TransMatrix
						'Graphicsオブジェクトを回転・拡大縮小した状態で描画する
						'Graphicsオブジェクトを現在設定されているMatrixオブジェクトの情報を使って描画するには
						'DrawString(),DrawImage()などのDraw????()メソッドを使用する
						objPenGraphFromImg.DrawImage(Me.PicSt2_Fbs1_8_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Setuno_R_V7_Val0_0_0_x(i, j) - 19), CInt(ch_Teki1_1_Setuno_R_V7_Val0_0_0_y(i, j) - 32)), New Size(38, 64)), New Rectangle(New Point(0, 0), New Size(38, 64)), GraphicsUnit.Pixel)
						' The Graphics and the Matrix are created and disposed once per shot, so
						' up to 140 GDI+ objects per frame are released at once instead of waiting
						' for finalization.
						objPenGraphFromImg.Dispose()
						TransMatrix.Dispose()
					End If
					j = j + 1
				Loop 
				i = i + 1
			Loop 
		End If
		
		' On m_Back_No 3 the sprite comes from a different picture box and is 18×48, so the
		' offsets that center it become 9 and 24.
		If m_Back_No = 3 Then
			i = 56
			Do While i <= 56
				j = 0
				Do While j <= 139
					If ch_Teki1_1_Setuno_R_V7_Val0_0_0_active(i, j) = 1 Then
						''敵を描画する
						'敵の現在位置を中心点にセット
						Center = New Point(ch_Teki1_1_Setuno_R_V7_Val0_0_0_x(i, j), ch_Teki1_1_Setuno_R_V7_Val0_0_0_y(i, j))
						'回転と拡大縮小の処理を行うMatrixの作成
						TransMatrix = New System.Drawing.Drawing2D.Matrix()
						TransMatrix.RotateAt(CInt(-90 + ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(i, j) * 180 / System.Math.PI), Center)
						'描画先とするImageオブジェクトのGraphicsオブジェクトを作成
						objPenGraphFromImg = System.Drawing.Graphics.FromImage(CanvasWork)
						'Graphicsオブジェクトにmatrixオブジェクトを設定する
						objPenGraphFromImg.Transform = TransMatrix
						'Graphicsオブジェクトを回転・拡大縮小した状態で描画する
						'Graphicsオブジェクトを現在設定されているMatrixオブジェクトの情報を使って描画するには
						'DrawString(),DrawImage()などのDraw????()メソッドを使用する
						objPenGraphFromImg.DrawImage(Me.PicSt3_Fbs2_3_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Setuno_R_V7_Val0_0_0_x(i, j) - 9), CInt(ch_Teki1_1_Setuno_R_V7_Val0_0_0_y(i, j) - 24)), New Size(18, 48)), New Rectangle(New Point(0, 0), New Size(18, 48)), GraphicsUnit.Pixel)
						objPenGraphFromImg.Dispose()
						TransMatrix.Dispose()
					End If
					j = j + 1
				Loop 
				i = i + 1
			Loop 
		End If
	End Sub
	''' <summary>
	''' Resets every Hou_C_V1 slot (65 groups × 20) to inactive and parks it far to the right at
	''' B640 + 2550, halfway down the screen. Each group's counter is set to 0, so the Set… schedule
	''' starts from the beginning.
	''' </summary>
	Private Sub InitTeki1_1_Hou_C_V1_Val0_0_0()
		Dim i As Integer
		Dim j As Integer
		i = 0
		Do While i <= 64
			j = 0
			Do While j <= 19
				' 更新
				ch_Teki1_1_Hou_C_V1_Val0_0_0_x(i, j) = B640 + 2550
				' (B720 - 10) / 2 is a floating division, and the result is kept as Double.
				ch_Teki1_1_Hou_C_V1_Val0_0_0_y(i, j) = (B720 - 10) / 2
				ch_Teki1_1_Hou_C_V1_Val0_0_0_dx(i, j) = 0
				ch_Teki1_1_Hou_C_V1_Val0_0_0_dy(i, j) = 0
				ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(i, j) = 0
				ch_Teki1_1_Hou_C_V1_Val0_0_0_drt(i, j) = 0
				ch_Teki1_1_Hou_C_V1_Val0_0_0_acnt(i, j) = 0
				ch_Teki1_1_Hou_C_V1_Val0_0_0_stf(i, j) = 0
				ch_Teki1_1_Hou_C_V1_Val0_0_0_bonbon(i, j) = 0
				ch_Teki1_1_Hou_C_V1_Val0_0_0_bonbon_cnt(i, j) = 0
				ch_Teki1_1_Hou_C_V1_Val0_0_0_active(i, j) = 0
				
				j = j + 1
			Loop 
			' カウント
			ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(i) = 0
			i = i + 1
		Loop 
	End Sub
	
	''' <summary>
	''' Fires seven shots at once when the group counter equals 5 × i, into slots i, i+20, … i+120.
	''' As i runs 0–19 from the caller, these bands cover slots 0–139. For example, i = 3 fires at
	''' count 15 into slots 3, 23, 43, 63, 83, 103 and 123.
	''' </summary>
	Private Sub SetPtn5Teki1_1_Setuno_R_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
		
		
		
		If ch_Teki1_1_Setuno_R_V7_Val0_0_0_cnt(Kazu0) = 5 * i Then
			Call PutTeki1_1_Setuno_R_V7_Val0_0_0(Kazu0, i)
			Call PutTeki1_1_Setuno_R_V7_Val0_0_0(Kazu0, 20 + i)
			Call PutTeki1_1_Setuno_R_V7_Val0_0_0(Kazu0, 40 + i)
			Call PutTeki1_1_Setuno_R_V7_Val0_0_0(Kazu0, 60 + i)
			Call PutTeki1_1_Setuno_R_V7_Val0_0_0(Kazu0, 80 + i)
			Call PutTeki1_1_Setuno_R_V7_Val0_0_0(Kazu0, 100 + i)
			Call PutTeki1_1_Setuno_R_V7_Val0_0_0(Kazu0, 120 + i)
			
		End If
	End Sub
	
	''' <summary>
	''' Acts only on an inactive slot, so a repeated call for a slot that is already flying changes
	''' nothing. The position is the group origin plus 15, optionally shifted sideways by
	''' ch_Back1_0_0_Obj00_Rt1_2, plus a point on a circle of radius 92, 98 or 90 depending on
	''' m_Back_No. dr is set to the same angle, so the shot flies straight outward from that circle.
	''' A group matched by no branch keeps the slot's existing x, y and dr but is still activated
	''' below.
	''' </summary>
	Private Sub PutTeki1_1_Hou_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		
		
		
		' 表示されていない時
		If ch_Teki1_1_Hou_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
			If m_Back_No = 2 Then
				' 玉を配置(1)
				If (Kazu0 >= 0 And Kazu0 <= 4) Or (Kazu0 >= 20 And Kazu0 <= 24) Then
					' Example: with Rt1_10 = 20 the angle is 90 + 30 = 120°. Here cos is −0.5 and
					' sin is about 0.866, so x = Px + 15 + offset − 46 and y ≈ Py + 15 + 79.7, and
					' dr ≈ 2.094 rad.
					ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + ch_Back1_0_0_Obj00_Rt1_2 + 92 * System.Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 92 * System.Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					' This range check matches the 20 slots per group that the Hou_C_V1 arrays are
					' reset over in the init loop.
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
					End If
				End If
				
				' 玉を配置(2)
				If Kazu0 >= 5 And Kazu0 <= 9 Then
					' Groups 5–9 drop the +90, so their ring and heading are a quarter turn
					' counterclockwise on screen from groups 0–4 for the same Rt1_10.
					ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + ch_Back1_0_0_Obj00_Rt1_2 + 92 * System.Math.Cos((1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 92 * System.Math.Sin((1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
					End If
				End If
				
				' 玉を配置(3)
				If (Kazu0 >= 10 And Kazu0 <= 14) Or (Kazu0 >= 25 And Kazu0 <= 29) Then
					' Using 90 − angle and subtracting the sideways offset mirrors the placement
					' of groups 0–4 across a vertical line, since cos(90 − a) = −cos(90 + a) while
					' the sine is unchanged.
					ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - ch_Back1_0_0_Obj00_Rt1_2 + 92 * System.Math.Cos((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 92 * System.Math.Sin((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
					End If
				End If
				
				' 玉を配置(4)
				If Kazu0 >= 15 And Kazu0 <= 19 Then
					' The 180 − angle form mirrors groups 5–9 in the same way, because cos(180 −
					' a) = −cos a and sin(180 − a) = sin a.
					ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - ch_Back1_0_0_Obj00_Rt1_2 + 92 * System.Math.Cos((180 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 92 * System.Math.Sin((180 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (180 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
					End If
				End If
				
				'ken
				If Kazu0 >= 30 And Kazu0 <= 32 Then
					' These groups take their angle from ch_Teki1_1_Mr1_1 in degrees, unscaled by
					' 1.5, and have no sideways offset.
					ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 92 * System.Math.Cos((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
					ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 92 * System.Math.Sin((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
					End If
				End If
				
				'en
				If Kazu0 >= 33 And Kazu0 <= 36 Then
					ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 92 * System.Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 92 * System.Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
					End If
				End If
				
				'j_b3ensemid
				If Kazu0 = 51 Then
					' The constant terms shift the circle's center to Px + 15 in x (−35 + 50) and
					' Py − 21 in y (−10 − 41 + 30).
					ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 92 * System.Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 41 + 30 + 92 * System.Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
					End If
				End If
				
				'j_b3ensemid
				If Kazu0 = 52 Then
					' Group 52 uses the same center as 51 but 90 − angle, so its ring turns the
					' opposite way.
					ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 92 * System.Math.Cos((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 41 + 30 + 92 * System.Math.Sin((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
					End If
				End If
				
			End If
			' On m_Back_No 3 the radius is 98. Groups 0–9 have no sideways shift, groups 10–19 are
			' shifted right, and groups 20–39 are shifted left with a mirrored angle.
			If m_Back_No = 3 Then
				
				If Kazu0 >= 0 And Kazu0 <= 9 Then
					ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 98 * System.Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 98 * System.Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
					End If
				End If
				
				If Kazu0 >= 10 And Kazu0 <= 19 Then
					ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + ch_Back1_0_0_Obj00_Rt1_2 + 98 * System.Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 98 * System.Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
					End If
				End If
				
				If Kazu0 >= 20 And Kazu0 <= 39 Then
					ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - ch_Back1_0_0_Obj00_Rt1_2 + 98 * System.Math.Cos((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 98 * System.Math.Sin((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
					End If
				End If
				
			End If
			
			
			If m_Back_No = 5 Then
				If Kazu0 >= 14 And Kazu0 <= 17 Then
					' The center works out to Px + 15 in x (−20 + 35) and Py − 72 in y (−20 − 193
					' + 106 + 35), on a circle of radius 90.
					ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + 90 * System.Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 193 + 106 + 35 + 90 * System.Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
					End If
				End If
			End If
			
			' スピードをセット
			ch_Teki1_1_Hou_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
			' With dx and dy both 9, Move advances the shot 9 pixels per call along dr, since it
			' multiplies cos and sin of the same angle.
			ch_Teki1_1_Hou_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
			
			ch_Teki1_1_Hou_C_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_Hou_C_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_Hou_C_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
			ch_Teki1_1_Hou_C_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_Hou_C_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			' Active is set last, and from the next Move call onward the shot is moved, tested for
			' hits and drawn.
			ch_Teki1_1_Hou_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	
	Private Sub SetPtn1Teki1_1_Hou_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
		' i + 3 × i is 4 × i, so slot i fires when the counter reaches 4i. For example, slot 5
		' fires at count 20.
		If ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
			Call PutTeki1_1_Hou_C_V1_Val0_0_0(Kazu0, i)
		End If
	End Sub
	Private Sub SetPtn5Teki1_1_Hou_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
		' Slot i fires at count 5i. For example, slot 7 fires at 35, and slot 19 fires at 95,
		' after which the caller resets the counter.
		If ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) = 5 * i Then
			Call PutTeki1_1_Hou_C_V1_Val0_0_0(Kazu0, i)
		End If
	End Sub
	
	''' <summary>
	''' Scans all 65 × 140 Setuno_R_V7 slots. Each active shot moves by (dx·cos dr, dy·sin dr), so
	''' dr = π/2 moves it straight down the screen, because y grows downward.
	''' </summary>
	Private Sub MoveTeki1_1_Setuno_R_V7_Val0_0_0()
		
		Dim i As Integer
		Dim j As Integer
		
		
		i = 0
		Do While i <= 64
			
			j = 0
			Do While j <= 139
				
				' 表示されている時
				If ch_Teki1_1_Setuno_R_V7_Val0_0_0_active(i, j) = 1 Then
					' 移動
					ch_Teki1_1_Setuno_R_V7_Val0_0_0_x(i, j) += ch_Teki1_1_Setuno_R_V7_Val0_0_0_dx(i, j) * System.Math.Cos(ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(i, j))
					ch_Teki1_1_Setuno_R_V7_Val0_0_0_y(i, j) += ch_Teki1_1_Setuno_R_V7_Val0_0_0_dy(i, j) * System.Math.Sin(ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(i, j))
					
					' 画面外なら初期化
					If (ch_Teki1_1_Setuno_R_V7_Val0_0_0_x(i, j) <= -130 Or ch_Teki1_1_Setuno_R_V7_Val0_0_0_x(i, j) >= B640 + WG * 2 + 130) Or ch_Teki1_1_Setuno_R_V7_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_Setuno_R_V7_Val0_0_0_y(i, j) >= B720 + 60 Then
						ch_Teki1_1_Setuno_R_V7_Val0_0_0_x(i, j) = B640 + 2550
						ch_Teki1_1_Setuno_R_V7_Val0_0_0_y(i, j) = (B720 - 10) / 2
						ch_Teki1_1_Setuno_R_V7_Val0_0_0_dx(i, j) = 0
						ch_Teki1_1_Setuno_R_V7_Val0_0_0_dy(i, j) = 0
						ch_Teki1_1_Setuno_R_V7_Val0_0_0_active(i, j) = 0
					End If
					
					' 当たり判定
					If ch_Teki1_1_Setuno_R_V7_Val0_0_0_x(i, j) > 0 Then
						' The ship is tested only while Active is 1 and it is not yet hit (BonBon
						' = 0).
						If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
							' The hit box spans Px+20 to Px+50 and Py+30 to Py+70, which is 30 ×
							' 40 px. For example, a ship at (100, 200) is hit by a shot at any
							' point from (120, 230) to (150, 270) inclusive.
							If ch_Teki1_1_Setuno_R_V7_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Setuno_R_V7_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
								If ch_Teki1_1_Setuno_R_V7_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Setuno_R_V7_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
									' Only the flag is set here. Once it is 1, the
									' ch_Jiki1_1_BonBon = 0 condition above stops any further shot
									' from registering a hit.
									ch_Jiki1_1_BonBon = 1
								End If
							End If
						End If
					End If
					
				End If
				j = j + 1
			Loop 
			
			i = i + 1
		Loop 
	End Sub
	
	''' <summary>
	''' Works the same way as the Setuno_R_V7 mover, but over the 20 Hou_C_V1 slots per group, with
	''' the same bounds, parking position and hit box.
	''' </summary>
	Private Sub MoveTeki1_1_Hou_C_V1_Val0_0_0()
		Dim i As Integer
		Dim j As Integer
		
		
		i = 0
		Do While i <= 64
			
			j = 0
			Do While j <= 19
				
				' 表示されている時
				If ch_Teki1_1_Hou_C_V1_Val0_0_0_active(i, j) = 1 Then
					' 移動
					ch_Teki1_1_Hou_C_V1_Val0_0_0_x(i, j) += ch_Teki1_1_Hou_C_V1_Val0_0_0_dx(i, j) * System.Math.Cos(ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(i, j))
					ch_Teki1_1_Hou_C_V1_Val0_0_0_y(i, j) += ch_Teki1_1_Hou_C_V1_Val0_0_0_dy(i, j) * System.Math.Sin(ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(i, j))
					
					' 画面外なら初期化
					If (ch_Teki1_1_Hou_C_V1_Val0_0_0_x(i, j) <= -130 Or ch_Teki1_1_Hou_C_V1_Val0_0_0_x(i, j) >= B640 + WG * 2 + 130) Or ch_Teki1_1_Hou_C_V1_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_Hou_C_V1_Val0_0_0_y(i, j) >= B720 + 60 Then
						ch_Teki1_1_Hou_C_V1_Val0_0_0_x(i, j) = B640 + 2550
						ch_Teki1_1_Hou_C_V1_Val0_0_0_y(i, j) = (B720 - 10) / 2
						ch_Teki1_1_Hou_C_V1_Val0_0_0_dx(i, j) = 0
						ch_Teki1_1_Hou_C_V1_Val0_0_0_dy(i, j) = 0
						ch_Teki1_1_Hou_C_V1_Val0_0_0_active(i, j) = 0
					End If
					
					' 当たり判定
					If ch_Teki1_1_Hou_C_V1_Val0_0_0_x(i, j) > 0 Then
						If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
							If ch_Teki1_1_Hou_C_V1_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Hou_C_V1_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
								If ch_Teki1_1_Hou_C_V1_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Hou_C_V1_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
									ch_Jiki1_1_BonBon = 1
								End If
							End If
						End If
					End If
					
				End If
				j = j + 1
			Loop 
			
			i = i + 1
		Loop 
	End Sub
	
	''' <summary>
	''' The counter is incremented for every group before any test. Only the groups listed for the
	''' current m_Back_No launch shots and have their counter wrapped at 95.
	''' </summary>
	Private Sub SetTeki1_1_Hou_C_V1_Val0_0_0(ByVal Kazu0 As Integer)
		'*** 1以外の移動
		ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) += 1
		
		'本編2面
		If m_Back_No = 2 Then
			'A
			'去ね去ね星人、お邪魔のセット
			If (Kazu0 >= 0 And Kazu0 <= 36) Or (Kazu0 = 51 Or Kazu0 = 52) Then
				Dim i As Integer
				' All 20 slots are checked on each call. Because 5i is distinct for each i, at
				' most one slot fires per call.
				For i = 0 To 19
					Call SetPtn5Teki1_1_Hou_C_V1_Val0_0_0(Kazu0, i)
				Next 
				' The wrap runs after the loop, so the count of 95 first fires slot 19. The next
				' call then increments from 0 to 1, which makes the pattern repeat every 95 calls.
				If ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) = 0
			End If
			'B
			'去ね去ね星人、お邪魔のセット
		End If
		
		'東京1_2
		If m_Back_No = 3 Then
			'A
			'去ね去ね星人、お邪魔のセット
			If Kazu0 >= 0 And Kazu0 <= 29 Then
				Dim i As Integer
				For i = 0 To 19
					Call SetPtn5Teki1_1_Hou_C_V1_Val0_0_0(Kazu0, i)
				Next 
				If ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) = 0
			End If
			'B
			'去ね去ね星人、お邪魔のセット
		End If
		
		'東京1_1_TD
		If m_Back_No = 5 Then
			'TD
			'A
			'去ね去ね星人、お邪魔のセット
			If Kazu0 >= 14 And Kazu0 <= 17 Then
				Dim i As Integer
				For i = 0 To 19
					Call SetPtn5Teki1_1_Hou_C_V1_Val0_0_0(Kazu0, i)
				Next 
				If ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) = 0
			End If
			'B
			'去ね去ね星人、お邪魔のセット
		End If
	End Sub
	
	''' <summary>
	''' Only group 56 fires, and only on m_Back_No 2 or 3. Each scheduled count launches seven shots
	''' through SetPtn5Teki1_1_Setuno_R_V7, and the counter wraps at 95 just as it does for
	''' Hou_C_V1.
	''' </summary>
	Private Sub SetTeki1_1_Setuno_R_V7_Val0_0_0(ByVal Kazu0 As Integer)
		'去ね去ね星人、お邪魔のセット
		'1以外
		ch_Teki1_1_Setuno_R_V7_Val0_0_0_cnt(Kazu0) += 1
		'本編2面
		If m_Back_No = 2 Then
			'A　歯車、事実
			If Kazu0 = 56 Then
				Dim i As Integer
				For i = 0 To 19
					' For each i from 0 to 19, the helper checks whether the counter equals 5i, so
					' a burst of seven goes out every 5 ticks.
					Call SetPtn5Teki1_1_Setuno_R_V7_Val0_0_0(Kazu0, i)
				Next 
				If ch_Teki1_1_Setuno_R_V7_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Setuno_R_V7_Val0_0_0_cnt(Kazu0) = 0
			End If
			'B　歯車、事実
		End If
		
		'東京1_2
		If m_Back_No = 3 Then
			'A
			'去ね去ね星人、お邪魔のセット
			If Kazu0 = 56 Then
				Dim i As Integer
				For i = 0 To 19
					Call SetPtn5Teki1_1_Setuno_R_V7_Val0_0_0(Kazu0, i)
				Next 
				' On m_Back_No 3 this matches the branch for m_Back_No 2, so both backgrounds
				' share the same firing rhythm for group 56.
				If ch_Teki1_1_Setuno_R_V7_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Setuno_R_V7_Val0_0_0_cnt(Kazu0) = 0
			End If
			'B
			'去ね去ね星人、お邪魔のセット
		End If
		
	End Sub
End Class
