' Draws the player's shots onto a work bitmap, tests them against enemies, and runs two particle
' effects: fragments thrown from enemies that shots hit, and an explosion spray around the player.
' It also resets an item table. The shot display and the fragment mover share the pair flag
' ch_Jiki1_1_Shot1_1_Stb, indexed (shot, enemy). The display clears a pair's flag when its hit box
' matches. The fragment mover spawns fragments while the flag is set and clears it once a fragment
' leaves the screen. Each effect has an Init sub that parks every slot off-screen, a Move sub that
' advances it one frame, and a draw sub.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' For each active shot, the sprite is picked from the player type m_Jiki_No (1 to 4) and from
	''' the shot's slot range, so different slot ranges of one array look different. Sprites are
	''' only drawn when ch_Jiki1_1_Shot1_1_No is 1. The hit test further down runs for every active
	''' shot, whatever the player type.
	''' </summary>
	Private Sub DisplayJiki1_1Shot1_1(ByVal CanvasWork As Bitmap)
		Dim g As Graphics
		Dim m As System.Drawing.Drawing2D.Matrix
		Dim i, j As Integer

		For i = 0 To ch_Jiki1_1_Shot1_1_MAX
			If ch_Jiki1_1_Shot1_1_Active(i) = 1 Then

				If m_Jiki_No = 1 Then

					m = New System.Drawing.Drawing2D.Matrix
					' Rotation is Dr converted from radians to degrees plus 90, about the shot's
					' own position. For example, Dr = 0 gives 90°, and Dr = π/2 gives 180°. The
					' transform rotates the sprite in place rather than moving it.
					m.RotateAt(90 + ch_Jiki1_1_Shot1_1_Dr(i) * 180 / Math.PI, New Point(ch_Jiki1_1_Shot1_1_Px(i), ch_Jiki1_1_Shot1_1_Py(i)))
					g = System.Drawing.Graphics.FromImage(CanvasWork)
					g.Transform = m

					If ch_Jiki1_1_Shot1_1_No = 1 Then
						' Slots 0–19 draw the whole image scaled to 18x42, centred on the shot.
						' Slots 20–179 draw only the left 8x42 strip of the same image, giving a
						' narrower shot.
						If i >= 0 And i <= 19 Then
							g.DrawImage(PicShot1_0.Image, CInt(ch_Jiki1_1_Shot1_1_Px(i) - 18 / 2), CInt(ch_Jiki1_1_Shot1_1_Py(i) - 42 / 2), 18, 42)
						End If
						If i >= 20 And i <= 179 Then
							' Under Option Strict Off, Px - 8 / 2 is a Double that is rounded
							' implicitly into the Integer Point. For example, Px = 100 gives x =
							' 96.
							g.DrawImage(PicShot1_0.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(i) - 8 / 2, ch_Jiki1_1_Shot1_1_Py(i) - 42 / 2), New Size(8, 42)), New Rectangle(New Point(0, 0), New Size(8, 42)), GraphicsUnit.Pixel)
						End If

						' Stf is a one-frame flash flag. It is drawn with a separate untransformed
						' Graphics, so it is not rotated, and it is placed relative to the player
						' position rather than the shot. Clearing it straight away means it shows
						' for exactly one frame.
						If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
							Dim gw As Graphics
							gw = Graphics.FromImage(CanvasWork)
							gw.DrawImage(PicShot1_0_Stf00.Image, ch_Jiki1_1_Px - 2 * 3, ch_Jiki1_1_Py - 29, 62, 38)
							gw.Dispose()
							ch_Jiki1_1_Shot1_1_Stf(i) = 0
						End If
					End If
					g.Dispose()
					m.Dispose()

				End If

				' Player type 2 adds two extra slot ranges, 180–219 and 220–259, each drawn with
				' its own sprite.
				If m_Jiki_No = 2 Then

					m = New System.Drawing.Drawing2D.Matrix
					m.RotateAt(90 + ch_Jiki1_1_Shot1_1_Dr(i) * 180 / Math.PI, New Point(ch_Jiki1_1_Shot1_1_Px(i), ch_Jiki1_1_Shot1_1_Py(i)))
					g = System.Drawing.Graphics.FromImage(CanvasWork)
					g.Transform = m

					If ch_Jiki1_1_Shot1_1_No = 1 Then
						If i >= 0 And i <= 19 Then
							g.DrawImage(PicShot2_0.Image, CInt(ch_Jiki1_1_Shot1_1_Px(i) - 24 / 2), CInt(ch_Jiki1_1_Shot1_1_Py(i) - 36 / 2), 24, 36)
						End If

						If i >= 20 And i <= 179 Then
							g.DrawImage(PicShot2_0.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(i) - 10 / 2, ch_Jiki1_1_Shot1_1_Py(i) - 36 / 2), New Size(10, 36)), New Rectangle(New Point(0, 0), New Size(10, 36)), GraphicsUnit.Pixel)
						End If

						If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
							Dim gw As Graphics
							gw = Graphics.FromImage(CanvasWork)
							gw.DrawImage(PicShot2_0_Stf00.Image, CInt(ch_Jiki1_1_Px - 8 / 2), ch_Jiki1_1_Py - 28, 58, 36)
							gw.Dispose()
							ch_Jiki1_1_Shot1_1_Stf(i) = 0
						End If

						If i >= 180 And i <= 219 Then
							g.DrawImage(PicJiki2_Bfr00_Shot00.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(i) - 16 / 2, ch_Jiki1_1_Shot1_1_Py(i) - 40 / 2), New Size(16, 40)), New Rectangle(New Point(0, 0), New Size(16, 40)), GraphicsUnit.Pixel)
						End If

						If i >= 220 And i <= 259 Then
							g.DrawImage(PicJiki2_Bfr00_Shot01.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(i) - 12 / 2, ch_Jiki1_1_Shot1_1_Py(i) - 44 / 2), New Size(12, 44)), New Rectangle(New Point(0, 0), New Size(12, 44)), GraphicsUnit.Pixel)
						End If

					End If
					g.Dispose()
					m.Dispose()

				End If

				' Player type 3 splits slots into five ranges. The first three crop the same image
				' differently: full 38x42, then 20x34 from source x = 9, then 8x34 from source x =
				' 9. The later ranges use separate sprites, up to ch_Jiki1_1_Shot1_1_MAX.
				If m_Jiki_No = 3 Then

					m = New System.Drawing.Drawing2D.Matrix
					m.RotateAt(90 + ch_Jiki1_1_Shot1_1_Dr(i) * 180 / Math.PI, New Point(ch_Jiki1_1_Shot1_1_Px(i), ch_Jiki1_1_Shot1_1_Py(i)))
					g = System.Drawing.Graphics.FromImage(CanvasWork)
					g.Transform = m

					If ch_Jiki1_1_Shot1_1_No = 1 Then

						If i >= 0 And i <= 19 Then
							g.DrawImage(PicShot3_0.Image, CInt(ch_Jiki1_1_Shot1_1_Px(i) - 38 / 2), CInt(ch_Jiki1_1_Shot1_1_Py(i) - 42 / 2), 38, 42)
						End If

						If i >= 20 And i <= 59 Then
							g.DrawImage(PicShot3_0.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(i) - 20 / 2, ch_Jiki1_1_Shot1_1_Py(i) - 34 / 2), New Size(20, 34)), New Rectangle(New Point(9, 0), New Size(20, 34)), GraphicsUnit.Pixel)
						End If

						If i >= 60 And i <= 179 Then
							g.DrawImage(PicShot3_0.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(i) - 8 / 2, ch_Jiki1_1_Shot1_1_Py(i) - 34 / 2), New Size(8, 34)), New Rectangle(New Point(9, 0), New Size(8, 34)), GraphicsUnit.Pixel)
						End If

						If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
							Dim gw As Graphics
							gw = Graphics.FromImage(CanvasWork)
							gw.DrawImage(PicShot3_0_Stf00.Image, CInt(ch_Jiki1_1_Px - 14 / 2), ch_Jiki1_1_Py - 29, 64, 38)
							gw.Dispose()
							ch_Jiki1_1_Shot1_1_Stf(i) = 0
						End If

						If i >= 180 And i <= 219 Then
							g.DrawImage(PicJiki3_Bfr00_Shot00.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(i) - 14 / 2, ch_Jiki1_1_Shot1_1_Py(i) - 44 / 2), New Size(14, 44)), New Rectangle(New Point(0, 0), New Size(14, 44)), GraphicsUnit.Pixel)
						End If

						If i >= 220 And i <= 259 Then
							g.DrawImage(PicJiki3_Bfr00_Shot01.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(i) - 14 / 2, ch_Jiki1_1_Shot1_1_Py(i) - 44 / 2), New Size(14, 44)), New Rectangle(New Point(0, 0), New Size(14, 44)), GraphicsUnit.Pixel)
						End If

						If i >= 260 And i <= ch_Jiki1_1_Shot1_1_MAX Then
							g.DrawImage(PicJiki3_Bfr00_Shot02.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(i) - 20 / 2, ch_Jiki1_1_Shot1_1_Py(i) - 52 / 2), New Size(20, 52)), New Rectangle(New Point(0, 0), New Size(20, 52)), GraphicsUnit.Pixel)
						End If

					End If
					g.Dispose()
					m.Dispose()

				End If

				' Player type 4 draws one sprite for all slots 0–179.
				If m_Jiki_No = 4 Then

					m = New System.Drawing.Drawing2D.Matrix
					m.RotateAt(90 + ch_Jiki1_1_Shot1_1_Dr(i) * 180 / Math.PI, New Point(ch_Jiki1_1_Shot1_1_Px(i), ch_Jiki1_1_Shot1_1_Py(i)))
					g = System.Drawing.Graphics.FromImage(CanvasWork)
					g.Transform = m

					If ch_Jiki1_1_Shot1_1_No = 1 Then

						If i >= 0 And i <= 179 Then
							g.DrawImage(PicShot4_0.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(i) - 18 / 2, ch_Jiki1_1_Shot1_1_Py(i) - 38 / 2), New Size(18, 38)), New Rectangle(New Point(0, 0), New Size(18, 38)), GraphicsUnit.Pixel)
						End If

						If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
							Dim gw As Graphics
							gw = Graphics.FromImage(CanvasWork)
							gw.DrawImage(PicShot4_0_Stf00.Image, CInt(ch_Jiki1_1_Px - 28 / 2), ch_Jiki1_1_Py - 29, 78, 68)
							gw.Dispose()
							ch_Jiki1_1_Shot1_1_Stf(i) = 0
						End If

					End If
					g.Dispose()
					m.Dispose()

				End If

				' j runs over 65 enemy slots (0–64). Only pairs whose Stb flag is 1 are tested, so
				' unflagged enemies can never be hit by this shot here.
				For j = 0 To 64
					If ch_Jiki1_1_Shot1_1_Stb(i, j) = 1 Then
						' Hits count only for enemies at Py >= -120 with BonBon = 0. The box spans
						' 30 px either side of the enemy's x, and from 30 px above its y to 60 px below.
						If ch_Teki1_1_Py(j) >= -120 And ch_Teki1_1_BonBon(j) = 0 And ch_Jiki1_1_Shot1_1_Px(i) + 60 / 2 >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 60 / 2 And ch_Jiki1_1_Shot1_1_Py(i) + 60 / 2 >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 60 Then

							' The hit effect is drawn in the shot's rotated frame. It draws four
							' copies at x offsets Px-36, Px+12, Px-24 and Px from the shot. The
							' first two are at the enemy's y + 30 and the other two at y + 20.
							Dim g1 As Graphics
							Dim m1 As System.Drawing.Drawing2D.Matrix

							m1 = New System.Drawing.Drawing2D.Matrix
							m1.RotateAt(90 + ch_Jiki1_1_Shot1_1_Dr(i) * 180 / Math.PI, New Point(ch_Jiki1_1_Shot1_1_Px(i), ch_Jiki1_1_Shot1_1_Py(i)))
							g1 = System.Drawing.Graphics.FromImage(CanvasWork)
							g1.Transform = m1

							g1.DrawImage(PicMyshot1ygy.Image, CInt(ch_Jiki1_1_Shot1_1_Px(i) - 24 - 24 / 2), CInt(ch_Teki1_1_Py(j) + 60 / 2), 24, 38)
							g1.DrawImage(PicMyshot1ygy.Image, CInt(ch_Jiki1_1_Shot1_1_Px(i) + 24 - 24 / 2), CInt(ch_Teki1_1_Py(j) + 60 / 2), 24, 38)
							g1.DrawImage(PicMyshot1ygy.Image, CInt(ch_Jiki1_1_Shot1_1_Px(i) - 24 / 2 - 24 / 2), CInt(ch_Teki1_1_Py(j) + 60 / 3), 24, 38)
							g1.DrawImage(PicMyshot1ygy.Image, CInt(ch_Jiki1_1_Shot1_1_Px(i) + 24 / 2 - 24 / 2), CInt(ch_Teki1_1_Py(j) + 60 / 3), 24, 38)
							g1.Dispose()
							m1.Dispose()

							' Deactivating the shot does not exit the j loop. Later enemies
							' flagged for this shot are still tested in the same frame, so one
							' shot can register several hits.
							ch_Jiki1_1_Shot1_1_Active(i) = 0
							ch_Jiki1_1_Shot1_1_Stb(i, j) = 0
						End If
					End If
				Next j

			End If
		Next i

	End Sub
	
	''' <summary>
	''' Parks every fragment, 65 enemies × (MAX+1) shots × 8, at (-2550, -3550), well outside the
	''' drawn area. Velocity, active flag and counter are all cleared.
	''' </summary>
	Private Sub InitJiki1_1_Stb1_1_Shot1_1()
		Dim i, j, k As Integer
		'InitSub
		For i = 0 To 64
			For j = 0 To ch_Jiki1_1_Shot1_1_MAX
				For k = 0 To 7
					ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) = -2550
					ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) = -3550
					ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k) = 0
					ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k) = 0
					ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 0
					ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(i, j, k) = 0
				Next k
			Next j
		Next i
	End Sub
	
	''' <summary>
	''' The array is indexed (enemy i, shot j, fragment k), but the pair flag is read as Stb(j, i),
	''' because that array is shot-major. While a pair is flagged, every inactive fragment of it
	''' respawns each frame.
	''' </summary>
	Private Sub MoveJiki1_1_Stb1_1_Shot1_1()
		Dim i, j, k As Integer
		'MoveSub
		For i = 0 To 64
			For j = 0 To ch_Jiki1_1_Shot1_1_MAX
				For k = 0 To 7

					If ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 0 And ch_Jiki1_1_Shot1_1_Stb(j, i) = 1 Then
						' Fragments start 15 px (60 / 4) right of and below the enemy's position.
						ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) = ch_Teki1_1_Px(i) + 60 / 4
						ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) = ch_Teki1_1_Py(i) + 60 / 4
						' Rnd.Next(20) returns 0–19. The difference of two calls minus 4 therefore
						' ranges from -23 to 15, giving a slight bias up and left.
						ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k) = Rnd.Next(20) - Rnd.Next(20) - 4
						ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k) = Rnd.Next(20) - Rnd.Next(20) - 4
						ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 1
						ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(i, j, k) = 0
					End If

					If ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 1 Then

						ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) = ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) + ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k)
						ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) = ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) + ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k)

						' The zero check comes after the move. A zero component stays still for
						' one frame, then moves at -20 per frame from then on.
						If ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k) = 0 Then ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k) = -20
						If ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k) = 0 Then ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k) = -20

						' A fragment counts as gone once it is 100 px beyond the WG1366 × HG768
						' area. Clearing Stb(j, i) there stops respawning for the whole pair. The
						' pair's other fragments keep moving until they too leave.
						If ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) <= -100 Or ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) >= WG1366 + 100 Or ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) <= -100 Or ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) >= HG768 + 100 Then
							ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) = -2550
							ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) = -3550
							ch_Jiki1_1_Shot1_1_Stb(j, i) = 0
							ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 0
						End If

					End If

				Next k
			Next j
		Next i
	End Sub
	
	''' <summary>
	''' Drawing only happens while m_Teki_Bakuen_On is 1. Fragments still move while it is off,
	''' because that happens in the Move sub.
	''' </summary>
	Private Sub Display_Jiki1_1_Stb1_1_Shot1_1(ByVal CanvasWork As Bitmap)
		Dim i, j, k As Integer
		If m_Teki_Bakuen_On = 1 Then
			For i = 0 To 64
				For j = 0 To ch_Jiki1_1_Shot1_1_MAX
					For k = 0 To 7
						If ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 1 Then
							Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
								' Fragment k uses the 8x8 cell at source x = 8*k, so each of the 8
								' fragments of a pair shows a different cell. For example, k = 3
								' uses x 24–31. It is drawn centred, 8x8, on its position.
								gCanvas.DrawImage(PicHahenen_0_7.Image, New Rectangle(New Point(ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) - 8 / 2, ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) - 8 / 2), New Size(8, 8)), New Rectangle(New Point(8 * k, 0), New Size(8, 8)), GraphicsUnit.Pixel)
							End Using
						End If
					Next k
				Next j
			Next i
		End If
	End Sub
	
	''' <summary>
	''' Parks every explosion slot at (-2550, -3550), inactive with zero velocity, and resets the
	''' shared counter.
	''' </summary>
	Private Sub InitJiki1_1_Bakuhatuen1_1_0()
		Dim j As Integer
		'InitSub
		For j = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX
			ch_Jiki1_1_Bakuhatuen1_1_0_x(j) = -2550
			ch_Jiki1_1_Bakuhatuen1_1_0_y(j) = -3550
			ch_Jiki1_1_Bakuhatuen1_1_0_dx(j) = 0
			ch_Jiki1_1_Bakuhatuen1_1_0_dy(j) = 0
			ch_Jiki1_1_Bakuhatuen1_1_0_active(j) = 0
		Next j
		ch_Jiki1_1_Bakuhatuen1_1_0_cnt = 0
	End Sub
	
	''' <summary>
	''' Spawning is allowed only while ch_Jiki1_1_BonBon_Cnt is between 10 and 40 and
	''' ch_Jiki1_1_Active is at least 2. During that window, each slot that has gone inactive is
	''' refilled at once, which keeps the spray dense.
	''' </summary>
	Private Sub MoveJiki1_1_Bakuhatuen1_1_0()
		Dim j As Integer
		'MoveSub
		For j = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX

			'Yakudouyou Bakuhatsumono
			If ch_Jiki1_1_BonBon_Cnt >= 10 And ch_Jiki1_1_BonBon_Cnt <= 40 Then
				If ch_Jiki1_1_Bakuhatuen1_1_0_active(j) = 0 And ch_Jiki1_1_Active >= 2 Then

					' The spawn point is 25 px right of and 30 px below the player position.
					ch_Jiki1_1_Bakuhatuen1_1_0_x(j) = ch_Jiki1_1_Px + 25
					ch_Jiki1_1_Bakuhatuen1_1_0_y(j) = ch_Jiki1_1_Py + 60 / 2
					'XSpeed
					ch_Jiki1_1_Bakuhatuen1_1_0_dx(j) = Rnd.Next(64) - Rnd.Next(64) - 1
					'YSpeed
					ch_Jiki1_1_Bakuhatuen1_1_0_dy(j) = Rnd.Next(64) - Rnd.Next(64) - 1
					ch_Jiki1_1_Bakuhatuen1_1_0_active(j) = 1

				End If
			End If

			If ch_Jiki1_1_Bakuhatuen1_1_0_active(j) = 1 Then

				'Idou
				ch_Jiki1_1_Bakuhatuen1_1_0_x(j) = ch_Jiki1_1_Bakuhatuen1_1_0_x(j) + ch_Jiki1_1_Bakuhatuen1_1_0_dx(j) + Rnd.Next(20) - Rnd.Next(20)
				' Every frame adds jitter of -19 to 19 on top of the fixed velocity, so paths
				' wander rather than run straight.
				ch_Jiki1_1_Bakuhatuen1_1_0_y(j) = ch_Jiki1_1_Bakuhatuen1_1_0_y(j) + ch_Jiki1_1_Bakuhatuen1_1_0_dy(j) + Rnd.Next(20) - Rnd.Next(20)

				' As with fragments, a zero speed is replaced after the move. Here x becomes -10
				' and y becomes -20.
				If ch_Jiki1_1_Bakuhatuen1_1_0_dx(j) = 0 Then ch_Jiki1_1_Bakuhatuen1_1_0_dx(j) = -10
				If ch_Jiki1_1_Bakuhatuen1_1_0_dy(j) = 0 Then ch_Jiki1_1_Bakuhatuen1_1_0_dy(j) = -20

				' The horizontal bound uses B640 + WG * 2 with a 130 px margin, and the vertical
				' bound uses B720 with a 100 px margin. Outside them, a slot is parked and freed
				' for respawn.
				If ch_Jiki1_1_Bakuhatuen1_1_0_x(j) <= -130 Or ch_Jiki1_1_Bakuhatuen1_1_0_x(j) >= B640 + WG * 2 + 130 Or ch_Jiki1_1_Bakuhatuen1_1_0_y(j) <= -100 Or ch_Jiki1_1_Bakuhatuen1_1_0_y(j) >= B720 + 100 Then
					ch_Jiki1_1_Bakuhatuen1_1_0_x(j) = -2550
					ch_Jiki1_1_Bakuhatuen1_1_0_y(j) = -3550
					ch_Jiki1_1_Bakuhatuen1_1_0_active(j) = 0
				End If

			End If

		Next j
	End Sub
	
	''' <summary>
	''' Slots draw only when active, their bonbon flag is 0, and m_Back_No is at least 1. The slot
	''' number picks the size. Each size scales an 80x80 source cell from PicZbak5bb, so low slots
	''' are small and high slots are large.
	''' </summary>
	Private Sub DrawJiki1_1_Bakuhatuen1_1_0(ByVal CanvasWork As Bitmap)
		Dim j As Integer
		'DrawSub
		For j = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX
			If ch_Jiki1_1_Bakuhatuen1_1_0_active(j) = 1 Then
				If ch_Jiki1_1_Bakuhatuen1_1_0_bonbon(j) = 0 Then
					If m_Back_No >= 1 Then
						'Kakudathanha
						If j >= 0 And j <= 15 Then
							Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
								gCanvas.DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(j) - 20 / 2, ch_Jiki1_1_Bakuhatuen1_1_0_y(j) - 20 / 2), New Size(20, 20)), New Rectangle(New Point(80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							End Using
						End If
						If j >= 16 And j <= 31 Then
							Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
								gCanvas.DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(j) - 40 / 2, ch_Jiki1_1_Bakuhatuen1_1_0_y(j) - 40 / 2), New Size(40, 40)), New Rectangle(New Point(160, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							End Using
						End If
						If j >= 32 And j <= 47 Then
							Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
								gCanvas.DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(j) - 60 / 2, ch_Jiki1_1_Bakuhatuen1_1_0_y(j) - 60 / 2), New Size(60, 60)), New Rectangle(New Point(240, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							End Using
						End If
						If j >= 48 And j <= 64 Then
							Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
								gCanvas.DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(j) - 80 / 2, ch_Jiki1_1_Bakuhatuen1_1_0_y(j) - 80 / 2), New Size(80, 80)), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							End Using
						End If

						' From slot 65 the same four sizes repeat in the same order. The spray
						' therefore has two groups that each run from small to large.
						If j >= 65 And j <= 79 Then
							Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
								gCanvas.DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(j) - 20 / 2, ch_Jiki1_1_Bakuhatuen1_1_0_y(j) - 20 / 2), New Size(20, 20)), New Rectangle(New Point(80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							End Using
						End If
						If j >= 80 And j <= 96 Then
							Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
								gCanvas.DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(j) - 40 / 2, ch_Jiki1_1_Bakuhatuen1_1_0_y(j) - 40 / 2), New Size(40, 40)), New Rectangle(New Point(160, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							End Using
						End If
						If j >= 98 And j <= 109 Then
							Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
								gCanvas.DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(j) - 60 / 2, ch_Jiki1_1_Bakuhatuen1_1_0_y(j) - 60 / 2), New Size(60, 60)), New Rectangle(New Point(240, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							End Using
						End If
						If j >= 110 And j <= ch_Jiki1_1_Bakuhatuen1_1_0_MAX Then
							Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
								gCanvas.DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(j) - 80 / 2, ch_Jiki1_1_Bakuhatuen1_1_0_y(j) - 80 / 2), New Size(80, 80)), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							End Using
						End If

					End If
				End If
			End If
		Next j

	End Sub
	
	''' <summary>
	''' Parks all 65 × 9 item slots at (-5550, 5550), clears their motion, counter, direction and
	''' active fields, and resets the shared item speed.
	''' </summary>
	Private Sub InitItem1_1()
		Dim i, j As Integer
		For i = 0 To 64
			For j = 0 To 8
				ch_Item1_1_x(i, j) = -5550
				ch_Item1_1_y(i, j) = 5550
				ch_Item1_1_dx(i, j) = 0
				ch_Item1_1_dy(i, j) = 0
				ch_Item1_1_cnt1_1(i, j) = 0
				ch_Item1_1_cn1_1(i, j) = 0
				ch_Item1_1_drt1_1(i, j) = 0
				ch_Item1_1_dr1_1(i, j) = 0
				ch_Item1_1_acnt(i, j) = 0
				ch_Item1_1_acn(i, j) = 0
				ch_Item1_1_Active(i, j) = 0
				ch_Item1_1_Active2(i, j) = 0
			Next j
		Next i
		ch_Item1_1_Jiki1_1_Speed = 0
	End Sub
End Class
