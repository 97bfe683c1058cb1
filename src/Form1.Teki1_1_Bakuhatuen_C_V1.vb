' Runs two per-enemy effects for enemy 1.1 on the form: an explosion burst of up to 65 particles
' per enemy, and a CV1 set of up to 20 objects per enemy. The explosion spawns particles while the
' enemy's ch_Teki1_1_BonBon_Cnt is in 1..22, moves them each frame, retires them when they leave
' the play area, and draws them onto a work bitmap, shrinking them in the second half of that
' window. The CV1 set is driven per enemy by a tick counter that places one slot on a circle
' around the enemy every 5 ticks of a 95-tick cycle. The stage number m_Back_No and the enemy
' index choose the offsets. All state lives in form-level arrays indexed by enemy (0..64) and
' slot, and the Init routines set every slot to its parked, inactive state.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
	
	''' <summary>
	''' Resets every explosion particle of every enemy to the parked, inactive state that the move
	''' routine checks before it respawns a slot.
	''' </summary>
	Private Sub InitTeki1_1_Bakuhatuen1_1_0()
		Dim i As Integer
		Dim j As Integer
		
		For i = 0 To 64
			For j = 0 To 64
				'敵1.1 爆発1.1
				ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = -2550
				ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = -3550
				ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = 0
				ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = 0
				ch_Teki1_1_Bakuhatuen1_1_0_bonbon(i, j) = 0
				ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 0
			Next 
			ch_Teki1_1_Bakuhatuen1_1_0_cnt(i) = 0
		Next 
	End Sub
	
	''' <summary>
	''' Runs once per frame for every enemy/particle pair: it first respawns inactive particles
	''' while the enemy is exploding, then advances and retires active ones, so a particle spawned
	''' here already moves on the same call.
	''' </summary>
	Private Sub MoveTeki1_1_Bakuhatuen1_1_0()
		Dim i As Integer
		Dim j As Integer
		
		For i = 0 To 64
			For j = 0 To 64
				'敵1.1 爆発1.1
				If ch_Teki1_1_BonBon_Cnt(i) >= 1 And ch_Teki1_1_BonBon_Cnt(i) <= 22 Then
					If ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 0 And ch_Teki1_1_Active(i) = 1 Then
						' On stages 2 and 3 the spawn x is shifted by ch_Back1_0_0_Obj00_Rt1_2,
						' added for some index groups and subtracted for others, so the burst
						' follows the enemy's scrolled background. On other stages the particle
						' starts at the enemy centre (Px+15, Py+15).
						If m_Back_No = 2 Then
							If (i >= 0 And i <= 4) Or (i >= 20 And i <= 24) Then
								'(プレイヤーの位置 + プレイヤーの大きさ / 2) + 背景のズレ量
								ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15 + ch_Back1_0_0_Obj00_Rt1_2
								ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
							End If
							If (i >= 5 And i <= 9) Then
								'(プレイヤーの位置 + プレイヤーの大きさ / 2) + 背景のズレ量
								ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15 + ch_Back1_0_0_Obj00_Rt1_2
								ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
							End If
							If (i >= 10 And i <= 14) Or (i >= 25 And i <= 29) Then
								'(プレイヤーの位置 + プレイヤーの大きさ / 2) + 背景のズレ量
								ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15 - ch_Back1_0_0_Obj00_Rt1_2
								ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
							End If
							If (i >= 15 And i <= 19) Then
								'(プレイヤーの位置 + プレイヤーの大きさ / 2) + 背景のズレ量
								ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15 - ch_Back1_0_0_Obj00_Rt1_2
								ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
							End If
							If (i >= 30 And i <= 56) Then
								'(プレイヤーの位置 + プレイヤーの大きさ / 2) + 背景のズレ量
								ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15
								ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
							End If
						ElseIf m_Back_No = 3 Then 
							If (i >= 10 And i <= 19) Then
								'(プレイヤーの位置 + プレイヤーの大きさ / 2) + 背景のズレ量
								ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15 + ch_Back1_0_0_Obj00_Rt1_2
								ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
							End If
							If (i >= 20 And i <= 29) Then
								'(プレイヤーの位置 + プレイヤーの大きさ / 2) + 背景のズレ量
								ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15 - ch_Back1_0_0_Obj00_Rt1_2
								ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
							End If
							If (i >= 0 And i <= 9) Or (i >= 30 And i <= 56) Then
								'(プレイヤーの位置 + プレイヤーの大きさ / 2) + 背景のズレ量
								ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15
								ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
							End If
						Else
							'(プレイヤーの位置 + プレイヤーの大きさ / 2) + 背景のズレ量
							ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15
							ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
						End If
						' dx is 0..23 minus 0..23 plus 1, giving -22..24. dy is -(0..63) plus
						' 0..11 minus 1, giving -64..10, so most particles fly upward. For
						' example, draws of 5, 20, 63 and 4 give dx = -14 and dy = -60.
						ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = Rnd.Next(24) - Rnd.Next(24) + 1
						ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = -Rnd.Next(64) + Rnd.Next(12) - 1
						ch_Teki1_1_Bakuhatuen1_1_0_bonbon(i, j) = 0
						ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 1
					End If
				End If
				If ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 1 Then
					' Position moves by the current velocity before any zero velocity is replaced,
					' so a particle spawned with dx or dy = 0 stays still on that axis for one
					' frame.
					ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) + ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j)
					ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) + ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j)
					' A zero component is replaced with a fixed 20 (x) or -20 (y), so no particle
					' stays still on an axis after its first frame.
					If ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = 0 Then
						ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = 20
					End If
					If ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = 0 Then
						ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = -20
					End If
					' The area allows a margin of 130 horizontally and 100 vertically. The right
					' edge is B640 + WG*2 + 130, so with WG = 0 a particle is retired at x =
					' B640+130. A retired particle is parked and marked inactive, which makes it
					' eligible to respawn.
					If ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) <= -130 Or ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) >= B640 + WG * 2 + 130 Or ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) <= -100 Or ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) >= B720 + 100 Then
						ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = -2550
						ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = -3550
						ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 0
					End If
				End If
			Next 
		Next 
	End Sub
	
	''' <summary>
	''' Draws every active explosion particle onto CanvasWork. Its size comes from the particle
	''' index j, and it shrinks as the enemy's ch_Teki1_1_BonBon_Cnt goes from 12 to 22.
	''' </summary>
	Private Sub DisplayTeki1_1_Bakuhatuen1_1_0(ByVal CanvasWork As Bitmap)
		Dim i As Integer
		Dim j As Integer
		' The Using block disposes the Graphics after all draws, and the bitmap keeps the result.
		Using g As Graphics = Graphics.FromImage(CanvasWork)
		
		For i = 0 To 64
			For j = 0 To 64
				'敵1.1 爆発1.1
				If ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 1 Then
					' Only enemies 0..56 are drawn. Particles of enemies 57..64 are still moved
					' but produce no image.
					If i >= 0 And i <= 56 Then
						' In counts 1..11 each particle is drawn at full size, centred on its
						' position. j bands 0-15, 16-31, 32-47 and 48-64 give 20, 40, 60 and 80
						' pixel squares, each scaled from an 80x80 source cell taken at the shown
						' x offset of PicZbak5b_y or PicZbak5b.
						If ch_Teki1_1_BonBon_Cnt(i) >= 1 And ch_Teki1_1_BonBon_Cnt(i) <= 11 Then
							If j >= 0 And j <= 15 Then
								g.DrawImage(PicZbak5b_y.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 10, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 10), New Size(20, 20)), New Rectangle(New Point(80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							End If
							If j >= 16 And j <= 31 Then
								g.DrawImage(PicZbak5b_y.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 20, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 20), New Size(40, 40)), New Rectangle(New Point(160, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							End If
							If j >= 32 And j <= 47 Then
								g.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 30, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 30), New Size(60, 60)), New Rectangle(New Point(240, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							End If
							If j >= 48 And j <= 55 Then
								g.DrawImage(PicZbak5b_y.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 40, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 40), New Size(80, 80)), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							End If
							If j >= 56 And j <= 64 Then
								g.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 40, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 40), New Size(80, 80)), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							End If
						End If
						' With k = BonBon_Cnt - 12, each band's side shrinks by 2k, 4k, 6k or 8k,
						' and its corner moves in by half that, so the particle stays centred. For
						' example, count 17 gives k = 5 and a 10x10 square at x-5 in band 0. At
						' count 22, k = 10, and every band reaches size 0.
						If ch_Teki1_1_BonBon_Cnt(i) >= 12 And ch_Teki1_1_BonBon_Cnt(i) <= 22 Then
							If j >= 0 And j <= 15 Then
								g.DrawImage(PicZbak5b_y.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 10 + (ch_Teki1_1_BonBon_Cnt(i) - 12), ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 10 + (ch_Teki1_1_BonBon_Cnt(i) - 12)), New Size(20 - 2 * (ch_Teki1_1_BonBon_Cnt(i) - 12), 20 - 2 * (ch_Teki1_1_BonBon_Cnt(i) - 12))), New Rectangle(New Point(80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							End If
							If j >= 16 And j <= 31 Then
								g.DrawImage(PicZbak5b_y.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 20 + 2 * (ch_Teki1_1_BonBon_Cnt(i) - 12), ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 20 + 2 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), New Size(40 - 4 * (ch_Teki1_1_BonBon_Cnt(i) - 12), 40 - 4 * (ch_Teki1_1_BonBon_Cnt(i) - 12))), New Rectangle(New Point(160, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							End If
							If j >= 32 And j <= 47 Then
								g.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 30 + 3 * (ch_Teki1_1_BonBon_Cnt(i) - 12), ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 30 + 3 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), New Size(60 - 6 * (ch_Teki1_1_BonBon_Cnt(i) - 12), 60 - 6 * (ch_Teki1_1_BonBon_Cnt(i) - 12))), New Rectangle(New Point(240, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							End If
							If j >= 48 And j <= 55 Then
								g.DrawImage(PicZbak5b_y.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 40 + 4 * (ch_Teki1_1_BonBon_Cnt(i) - 12), ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 40 + 4 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), New Size(80 - 8 * (ch_Teki1_1_BonBon_Cnt(i) - 12), 80 - 8 * (ch_Teki1_1_BonBon_Cnt(i) - 12))), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							End If
							If j >= 56 And j <= 64 Then
								g.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 40 + 4 * (ch_Teki1_1_BonBon_Cnt(i) - 12), ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 40 + 4 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), New Size(80 - 8 * (ch_Teki1_1_BonBon_Cnt(i) - 12), 80 - 8 * (ch_Teki1_1_BonBon_Cnt(i) - 12))), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							End If
						End If
					End If
				End If
			Next 
		Next 
		End Using
	End Sub
	
	'敵1.1 CV1
	Private Sub InitTeki1_1_C_V1_Val0_0_0()
		' Resets all 20 CV1 slots of every enemy and each enemy's cycle counter. The counter is
		' what SetTeki1_1_C_V1_Val0_0_0 compares against slot ticks.
		Dim i As Integer
		Dim j As Integer
		
		For i = 0 To 64
			For j = 0 To 19
				'初期化
				'敵1.1 CV1 値0.0.0
				ch_Teki1_1_C_V1_Val0_0_0_x(i, j) = B640 + 2550
				ch_Teki1_1_C_V1_Val0_0_0_y(i, j) = (B720 - 10) / 2
				ch_Teki1_1_C_V1_Val0_0_0_dx(i, j) = 0
				ch_Teki1_1_C_V1_Val0_0_0_dy(i, j) = 0
				ch_Teki1_1_C_V1_Val0_0_0_dr(i, j) = 0
				ch_Teki1_1_C_V1_Val0_0_0_drt(i, j) = 0
				ch_Teki1_1_C_V1_Val0_0_0_acnt(i, j) = 0
				ch_Teki1_1_C_V1_Val0_0_0_stf(i, j) = 0
				ch_Teki1_1_C_V1_Val0_0_0_bonbon(i, j) = 0
				ch_Teki1_1_C_V1_Val0_0_0_bonbon_cnt(i, j) = 0
				ch_Teki1_1_C_V1_Val0_0_0_active(i, j) = 0
			Next 
			ch_Teki1_1_C_V1_Val0_0_0_cnt(i) = 0
		Next 
	End Sub
	
	''' <summary>
	''' Arms slot Kazu1 of enemy Kazu0. It places the slot at the enemy centre (Px+15, Py+15) plus a
	''' radius in the direction stored in dr. The radius and angle depend on m_Back_No and the enemy
	''' index.
	''' </summary>
	Private Sub PutTeki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		
		' A slot that is still active is left untouched, so a tick that falls due while its slot
		' is busy is skipped for that cycle.
		If ch_Teki1_1_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
			If m_Back_No = 1 Then
				If Kazu0 >= 0 And Kazu0 <= 2 Then
					' ch_Teki1_1_Mr1_1 is used as degrees and converted to radians. For example,
					' Mr1_1 = 0 gives x = Px+15+30 and y = Py+15. The same radian angle is stored
					' in dr.
					ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 30 * Math.Cos(ch_Teki1_1_Mr1_1(Kazu0) * Math.PI / 180) '半径30
					ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 30 * Math.Sin(ch_Teki1_1_Mr1_1(Kazu0) * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = ch_Teki1_1_Mr1_1(Kazu0) * Math.PI / 180
					End If
				End If
				If (Kazu0 >= 3 And Kazu0 <= 15) Or (Kazu0 >= 33 And Kazu0 <= 38) Then
					' A fixed 90 degrees makes the cosine effectively zero and the sine 1, so the
					' slot starts at the radius along +y from the centre, here (Px+15, Py+45).
					ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 30 * Math.Cos(90 * Math.PI / 180)
					ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 30 * Math.Sin(90 * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
					End If
				End If
				If Kazu0 >= 16 And Kazu0 <= 27 Then
					' Adding 270 turns the enemy's angle a quarter turn back. For example, Mr1_1 =
					' 90 gives 360 degrees, a point 30 to the right of the centre.
					ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 30 * Math.Cos((270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180) '半径30
					ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 30 * Math.Sin((270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
					End If
				End If
				If Kazu0 >= 39 And Kazu0 <= 48 Then
					' Same angle as the group above on a larger radius of 74, so these enemies
					' place their objects further out.
					ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 74 * Math.Cos((270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180) '半径74
					ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 74 * Math.Sin((270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
					End If
				End If
				If Kazu0 >= 49 And Kazu0 <= 54 Then
					ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 74 * Math.Cos((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180) '半径74
					ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 74 * Math.Sin((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
					End If
				End If
			End If
			If m_Back_No = 2 Then
				If Kazu0 >= 53 And Kazu0 <= 55 Then
					ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 115 * Math.Cos(90 * Math.PI / 180)
					ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 115 * Math.Sin(90 * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
					End If
				End If
			End If
			If m_Back_No = 3 Then
				If Kazu0 >= 30 And Kazu0 <= 36 Then
					ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 30 * Math.Cos(90 * Math.PI / 180)
					ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 30 * Math.Sin(90 * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
					End If
				End If
			End If
			If m_Back_No = 4 Then
				If Kazu0 >= 0 And Kazu0 <= 9 Then
					ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 125 * Math.Cos(90 * Math.PI / 180)
					ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 125 * Math.Sin(90 * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
					End If
				End If
				If Kazu0 >= 10 And Kazu0 <= 19 Then
					ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 125 * Math.Cos((270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180) '半径125
					ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 125 * Math.Sin((270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
					End If
				End If
				If Kazu0 >= 20 And Kazu0 <= 27 Then
					ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 35 * Math.Cos(90 * Math.PI / 180)
					ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 35 * Math.Sin(90 * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
					End If
				End If
			End If
			If m_Back_No = 5 Then
				If Kazu0 >= 0 And Kazu0 <= 9 Then
					ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 122 * Math.Cos(90 * Math.PI / 180)
					ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 122 * Math.Sin(90 * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
					End If
				End If
				If Kazu0 >= 10 And Kazu0 <= 13 Then
					ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 35 * Math.Cos(90 * Math.PI / 180)
					ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 35 * Math.Sin(90 * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
					End If
				End If
				If Kazu0 = 33 Or Kazu0 = 34 Then
					ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 70 * Math.Cos(90 * Math.PI / 180)
					ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 70 * Math.Sin(90 * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then
						ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
					End If
				End If
			End If
			'初期化
			ch_Teki1_1_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
			ch_Teki1_1_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
			ch_Teki1_1_C_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_C_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_C_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
			ch_Teki1_1_C_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_C_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	
	''' <summary>
	''' Arms slot i only on the tick where the enemy's counter equals 5*i, which spaces the 20 slots
	''' 5 ticks apart.
	''' </summary>
	Private Sub SetPtn5Teki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
		If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = 5 * (i) Then
			PutTeki1_1_C_V1_Val0_0_0(Kazu0, i)
		End If
	End Sub
	
	''' <summary>
	''' Called once per tick for enemy Kazu0. It advances that enemy's counter, then, for the index
	''' groups that fire on the current stage, tries every slot against the counter.
	''' </summary>
	Private Sub SetTeki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer)
		Dim i As Integer
		
		' The increment comes before any compare, so the counter is 1..95 when tested. Slots 1..19
		' fire at ticks 5, 10, ... 95, and slot 0 (tick 0) is never reached by this path.
		ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) + 1
		If m_Back_No = 1 Then
			If (Kazu0 >= 0 And Kazu0 <= 27) Or (Kazu0 >= 33 And Kazu0 <= 54) Then
				For i = 0 To 19
					SetPtn5Teki1_1_C_V1_Val0_0_0(Kazu0, (i))
				Next 
				' At 95, after slot 19 has fired, the counter goes back to 0 and the next call
				' makes it 1, so the cycle repeats every 95 calls. Enemies outside the listed
				' groups still advance their counter but are not wrapped here.
				If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
					ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = 0
				End If
			End If
		End If
		If m_Back_No = 2 Then
			If Kazu0 >= 53 And Kazu0 <= 55 Then
				For i = 0 To 19
					SetPtn5Teki1_1_C_V1_Val0_0_0(Kazu0, (i))
				Next 
				If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
					ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = 0
				End If
			End If
		End If
		If m_Back_No = 3 Then
			If Kazu0 >= 30 And Kazu0 <= 36 Then
				For i = 0 To 19
					SetPtn5Teki1_1_C_V1_Val0_0_0(Kazu0, (i))
				Next 
				If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
					ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = 0
				End If
			End If
		End If
		If m_Back_No = 4 Then
			If Kazu0 >= 0 And Kazu0 <= 27 Then
				For i = 0 To 19
					SetPtn5Teki1_1_C_V1_Val0_0_0(Kazu0, (i))
				Next 
				If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
					ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = 0
				End If
			End If
		End If
		If m_Back_No = 5 Then
			If (Kazu0 >= 0 And Kazu0 <= 13) Or (Kazu0 = 33 Or Kazu0 = 34) Then
				For i = 0 To 19
					SetPtn5Teki1_1_C_V1_Val0_0_0(Kazu0, (i))
				Next 
				If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
					ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = 0
				End If
			End If
		End If
	End Sub
	
End Class
