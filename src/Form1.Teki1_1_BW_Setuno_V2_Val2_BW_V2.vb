' Spawns, steers, hit-tests and draws projectiles belonging to enemy slot 56 while background 1 is
' active, keeping their state in parallel arrays indexed by (enemy slot, projectile index 0-39).
' Set advances a per-slot counter and, at fixed counter values, has Put activate projectile i and
' its mirror 20+i on a radius-95 circle around the enemy. Move turns each active projectile
' through three phases, advances it, parks it when it leaves the screen and flags the player hit
' on overlap. Draw renders active projectiles rotated to their heading. The Init routine resets
' the separate V2_Val0 array family.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Acts only when the projectile is inactive, so a repeated call for a live one changes
	''' nothing. Indices 0-19 start at 240+1.1*Rt1_10 degrees and 20-39 at 300+1.1*Rt1_10, with the
	''' x offset ±(55+Rt1_2+0.7*Rt1_3) mirrored between the two halves.
	''' </summary>
	Private Sub PutTeki1_1_BW_Setuno_V2_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		If ch_Teki1_1_BW_Setuno_V2_Val2_0_0_active(Kazu0, Kazu1) = 0 Then
			If m_Back_No = 1 Then
				If Kazu0 = 56 Then
					If 0 <= Kazu1 And Kazu1 <= 19 Then
						ch_Teki1_1_BW_Setuno_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 - 55 - ch_Teki1_1_Rt1_2(Kazu0) - 0.7 * ch_Teki1_1_Rt1_3(Kazu0) + 55 + 95 * System.Math.Cos((240 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * 3.141592653589793 / 180)
						' The y constants sum to -78. With Rt1_10=0, sin(240°)≈-0.866, so y ≈
						' Py-78-82.3 = Py-160.3.
						ch_Teki1_1_BW_Setuno_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 32 - 22 - 47 - 124 + 162 + 95 * System.Math.Sin((240 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * 3.141592653589793 / 180)
					End If
					If 20 <= Kazu1 And Kazu1 <= 39 Then
						ch_Teki1_1_BW_Setuno_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 + 55 + ch_Teki1_1_Rt1_2(Kazu0) + 0.7 * ch_Teki1_1_Rt1_3(Kazu0) + 55 + 95 * System.Math.Cos((300 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * 3.141592653589793 / 180)
						ch_Teki1_1_BW_Setuno_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 32 - 22 - 47 - 124 + 162 + 95 * System.Math.Sin((300 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * 3.141592653589793 / 180)
					End If
				End If
			End If
			' Speed is 14 on both axes. A heading of 270 degrees gives sin=-1, so y decreases on
			' each step.
			If 0 <= Kazu1 And Kazu1 <= 39 Then
				ch_Teki1_1_BW_Setuno_V2_Val2_0_0_dx(Kazu0, Kazu1) = 14
				ch_Teki1_1_BW_Setuno_V2_Val2_0_0_dy(Kazu0, Kazu1) = 14
			End If
			If 0 <= Kazu1 And Kazu1 <= 39 Then
				ch_Teki1_1_BW_Setuno_V2_Val2_0_0_dr(Kazu0, Kazu1) = 270 * System.Math.PI / 180
			End If
			' Clearing drt makes Move_Ptn start again from its first phase.
			ch_Teki1_1_BW_Setuno_V2_Val2_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_BW_Setuno_V2_Val2_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_BW_Setuno_V2_Val2_0_0_stf(Kazu0, Kazu1) = 1
			ch_Teki1_1_BW_Setuno_V2_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_BW_Setuno_V2_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_BW_Setuno_V2_Val2_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	
	''' <summary>
	''' Within a cycle Set presents counts 1 to 76, so with i from 0 to 19 only pairs 1-15 fire, at
	''' counts 5, 10, …, 75.
	''' </summary>
	Private Sub SetPtn5Teki1_1_BW_Setuno_V2_Val2_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
'同時に5回まで
		If ch_Teki1_1_BW_Setuno_V2_Val2_0_0_cnt(Kazu0) = 5 * i Then
			PutTeki1_1_BW_Setuno_V2_Val2_0_0(Kazu0, i)
			PutTeki1_1_BW_Setuno_V2_Val2_0_0(Kazu0, 20 + i)
		End If
	End Sub
	
	''' <summary>
	''' Same as the 5-step variant, with pairs released every 4 counts.
	''' </summary>
	Private Sub SetPtn4Teki1_1_BW_Setuno_V2_Val2_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
'同時に4回まで
		If ch_Teki1_1_BW_Setuno_V2_Val2_0_0_cnt(Kazu0) = 4 * i Then
			PutTeki1_1_BW_Setuno_V2_Val2_0_0(Kazu0, i)
			PutTeki1_1_BW_Setuno_V2_Val2_0_0(Kazu0, 20 + i)
		End If
	End Sub
	
	Private Sub SetTeki1_1_BW_Setuno_V2_Val2_0_0(ByVal Kazu0 As Integer)
		Dim i As Integer
		
		' Incremented before the checks, so a count of 0 is never tested here.
		ch_Teki1_1_BW_Setuno_V2_Val2_0_0_cnt(Kazu0) += 1
		
		If m_Back_No = 1 Then
			If Kazu0 = 56 Then
				For i = 0 To 19
					SetPtn5Teki1_1_BW_Setuno_V2_Val2_0_0(Kazu0, i)
				Next 
				' After count 76 the count returns to 0, and the next call makes it 1, which
				' starts a new volley.
				If ch_Teki1_1_BW_Setuno_V2_Val2_0_0_cnt(Kazu0) >= 76 Then
					ch_Teki1_1_BW_Setuno_V2_Val2_0_0_cnt(Kazu0) = 0
				End If
			End If
		End If
	End Sub
	
	
	''' <summary>
	''' Phase by drt: ticks 1-3 set the heading to KakuDo0, ticks 4-23 add KakuDo1 per tick, and
	''' ticks 24-400 add KakuDo2. Example for the left group: 250° minus 20×8 = 90° at tick 23, then
	''' 0.9° less per tick. At 401 drt wraps to 0, so the heading snaps back on the next tick.
	''' </summary>
	Private Sub Move_Ptn_No1_Teki1_1_BW_Setuno_V2_Val2_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
		ch_Teki1_1_BW_Setuno_V2_Val2_0_0_drt(ie0, ie1) += 1
		If 1 <= ch_Teki1_1_BW_Setuno_V2_Val2_0_0_drt(ie0, ie1) And ch_Teki1_1_BW_Setuno_V2_Val2_0_0_drt(ie0, ie1) <= 3 Then
			ch_Teki1_1_BW_Setuno_V2_Val2_0_0_dr(ie0, ie1) = KakuDo0 * System.Math.PI / 180
		End If
		If 4 <= ch_Teki1_1_BW_Setuno_V2_Val2_0_0_drt(ie0, ie1) And ch_Teki1_1_BW_Setuno_V2_Val2_0_0_drt(ie0, ie1) <= 23 Then
			ch_Teki1_1_BW_Setuno_V2_Val2_0_0_dr(ie0, ie1) += KakuDo1 * System.Math.PI / 180
		End If
		If 24 <= ch_Teki1_1_BW_Setuno_V2_Val2_0_0_drt(ie0, ie1) And ch_Teki1_1_BW_Setuno_V2_Val2_0_0_drt(ie0, ie1) <= 400 Then
			ch_Teki1_1_BW_Setuno_V2_Val2_0_0_dr(ie0, ie1) += KakuDo2 * System.Math.PI / 180
		End If
		If ch_Teki1_1_BW_Setuno_V2_Val2_0_0_drt(ie0, ie1) >= 401 Then
			ch_Teki1_1_BW_Setuno_V2_Val2_0_0_drt(ie0, ie1) = 0
		End If
	End Sub
	
	
	Private Sub MoveTeki1_1_BW_Setuno_V2_Val2_0_0()
		Dim j As Integer, j1 As Integer
		
		' Every slot is advanced, but only slot 56 under background 1 is steered. Others keep
		' their last heading.
		For j = 0 To 64
			For j1 = 0 To 39
				If ch_Teki1_1_BW_Setuno_V2_Val2_0_0_active(j, j1) = 1 Then
					If m_Back_No = 1 Then
						If j = 56 Then
							If 0 <= j1 And j1 <= 19 Then
								Move_Ptn_No1_Teki1_1_BW_Setuno_V2_Val2_0_0(j, j1, 250, -8, -0.9)
							End If
							If 20 <= j1 And j1 <= 39 Then
								Move_Ptn_No1_Teki1_1_BW_Setuno_V2_Val2_0_0(j, j1, 290, 8, 0.9)
							End If
						End If
					End If
					ch_Teki1_1_BW_Setuno_V2_Val2_0_0_x(j, j1) += ch_Teki1_1_BW_Setuno_V2_Val2_0_0_dx(j, j1) * System.Math.Cos(ch_Teki1_1_BW_Setuno_V2_Val2_0_0_dr(j, j1))
					ch_Teki1_1_BW_Setuno_V2_Val2_0_0_y(j, j1) += ch_Teki1_1_BW_Setuno_V2_Val2_0_0_dy(j, j1) * System.Math.Sin(ch_Teki1_1_BW_Setuno_V2_Val2_0_0_dr(j, j1))
					' Leaving these bounds retires the projectile. It is parked far right with
					' zero speed and marked inactive so Put can reuse it.
					If ch_Teki1_1_BW_Setuno_V2_Val2_0_0_x(j, j1) <= -330 Or ch_Teki1_1_BW_Setuno_V2_Val2_0_0_x(j, j1) >= B640 + WG * 2 + 330 Or ch_Teki1_1_BW_Setuno_V2_Val2_0_0_y(j, j1) <= -60 Or ch_Teki1_1_BW_Setuno_V2_Val2_0_0_y(j, j1) >= B720 + 60 Then
						ch_Teki1_1_BW_Setuno_V2_Val2_0_0_x(j, j1) = B640 + 2550
						ch_Teki1_1_BW_Setuno_V2_Val2_0_0_y(j, j1) = (B720 - 10) / 2
						ch_Teki1_1_BW_Setuno_V2_Val2_0_0_dx(j, j1) = 0
						ch_Teki1_1_BW_Setuno_V2_Val2_0_0_dy(j, j1) = 0
						ch_Teki1_1_BW_Setuno_V2_Val2_0_0_active(j, j1) = 0
					End If
					
					' The player stays hit-testable while active and not yet marked hit.
					If ch_Teki1_1_BW_Setuno_V2_Val2_0_0_x(j, j1) > 0 Then
						If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
							' The hit box is 30 px wide (Px+20 to Px+50) and 40 px tall (Py+30 to
							' Py+70), tested against the projectile centre point.
							If ch_Teki1_1_BW_Setuno_V2_Val2_0_0_x(j, j1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_BW_Setuno_V2_Val2_0_0_x(j, j1) <= ch_Jiki1_1_Px + 50 Then
								If ch_Teki1_1_BW_Setuno_V2_Val2_0_0_y(j, j1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_BW_Setuno_V2_Val2_0_0_y(j, j1) <= ch_Jiki1_1_Py + 70 Then
									ch_Jiki1_1_BonBon = 1
								End If
							End If
						End If
					End If
					
				End If
			Next 
		Next 
		
	End Sub
		
	
	
	Private Sub DrawTeki1_1_BW_Setuno_V2_Val2_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
		Dim j As Integer, j1 As Integer, grph As System.Drawing.Graphics
		
		If m_Back_No = 1 Then
			For j = 56 To 56
				For j1 = 0 To 39
					If ch_Teki1_1_BW_Setuno_V2_Val2_0_0_active(j, j1) = 1 Then
						Dim matrix As New System.Drawing.Drawing2D.Matrix
						' Rotation is about the projectile centre. The -90 offset turns the
						' vertical 16×48 sprite so its long axis follows the heading, and CInt
						' rounds the angle to whole degrees.
						matrix.RotateAt(CInt(-90 + ch_Teki1_1_BW_Setuno_V2_Val2_0_0_dr(j, j1) * 180 / System.Math.PI), New Point(ch_Teki1_1_BW_Setuno_V2_Val2_0_0_x(j, j1), ch_Teki1_1_BW_Setuno_V2_Val2_0_0_y(j, j1)))
						' A fresh Graphics is created and disposed per projectile, so each
						' transform applies to one sprite only.
						grph = System.Drawing.Graphics.FromImage(CanvasWork)
						grph.Transform = matrix
						' Offsets of 8 and 24 centre the 16×48 source rectangle on (x, y).
						grph.DrawImage(Me.PicSt1_Fbs0_8_Val03.Image, New System.Drawing.Rectangle(New Point(CInt(ch_Teki1_1_BW_Setuno_V2_Val2_0_0_x(j, j1) - 8), CInt(ch_Teki1_1_BW_Setuno_V2_Val2_0_0_y(j, j1) - 24)), New Size(16, 48)), New Rectangle(New Point(0, 0), New Size(16, 48)), GraphicsUnit.Pixel)
						grph.Dispose()
						matrix.Dispose()
					End If
				Next 
			Next 
		End If
		
	End Sub
	
	
	''' <summary>
	''' Resets the V2_Val0 arrays, not the Setuno ones used above, to the parked, inactive state,
	''' and clears each slot's counter.
	''' </summary>
	Private Sub InitTeki1_1_BW_V2_Val0_0_0()
		Dim j As Integer, j1 As Integer
		For j = 0 To 64
			For j1 = 0 To 39
				ch_Teki1_1_BW_V2_Val0_0_0_x(j, j1) = B640 + 2550
				ch_Teki1_1_BW_V2_Val0_0_0_y(j, j1) = (B720 - 10) / 2
				ch_Teki1_1_BW_V2_Val0_0_0_dx(j, j1) = 0
				ch_Teki1_1_BW_V2_Val0_0_0_dy(j, j1) = 0
				ch_Teki1_1_BW_V2_Val0_0_0_dr(j, j1) = 0
				ch_Teki1_1_BW_V2_Val0_0_0_drt(j, j1) = 0
				ch_Teki1_1_BW_V2_Val0_0_0_acnt(j, j1) = 0
				ch_Teki1_1_BW_V2_Val0_0_0_stf(j, j1) = 0
				ch_Teki1_1_BW_V2_Val0_0_0_bonbon(j, j1) = 0
				ch_Teki1_1_BW_V2_Val0_0_0_bonbon_cnt(j, j1) = 0
				ch_Teki1_1_BW_V2_Val0_0_0_active(j, j1) = 0
			Next 
			ch_Teki1_1_BW_V2_Val0_0_0_cnt(j) = 0
		Next 
	End Sub
End Class
