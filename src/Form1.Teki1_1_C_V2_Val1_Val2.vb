' Manages two banks of enemy shots, each a grid indexed by enemy number (0–64) and slot (0–39),
' for backgrounds 4 and 5. For Val1, SetTeki1_1_C_V2_Val1_0_0 advances a per-enemy counter and
' launches a mirrored pair of shots every 5 counts through PutTeki1_1_C_V2_Val1_0_0. That routine
' places slot i left and slot 20 + i right of the enemy, symmetric about ch_Teki1_1_Px + 15,
' heading straight down. Each frame MoveTeki1_1_C_V2_Val1_0_0 turns every active shot through
' Move_Ptn_No1, steps it 10 px along its heading, retires it once off screen and tests it against
' the player; DrawTeki1_1_C_V2_Val1_0_0 then paints it rotated to its heading. Val2 has its own
' init and placement routines over parallel arrays.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills only an inactive slot, so a pair whose earlier shots are still flying is skipped until
    ''' they retire. Slots 0–19 sit left of enemy Kazu0 and 20–39 right, offset by that enemy's
    ''' Rt1_2/Rt1_3 values. All start at heading PI / 2, which with cos/sin and y growing downward
    ''' means straight down.
    ''' </summary>
    Private Sub PutTeki1_1_C_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_C_V2_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 4 Then
                If Kazu0 = 25 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The constants fold to Px − 30 − Rt1_2 on the left and Px + 60 + Rt1_2 on
                        ' the right, both at Py − 7. For example, Px = 300 and Rt1_2 = 10 give x =
                        ' 260 and 370, each 55 px either side of 315.
                        ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 - 45 - ch_Teki1_1_Rt1_2(Kazu0) + 45
                        ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 - 96 + 190
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 + 45 + ch_Teki1_1_Rt1_2(Kazu0) + 45
                        ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 - 96 + 190
                    End If
                    ch_Teki1_1_C_V2_Val1_0_0_dr(Kazu0, Kazu1) = PI / 2
                End If
                If Kazu0 = 26 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Net left x = Px − 35 − 0.5·Rt1_2, right x = Px + 65 + 0.5·Rt1_2, y = Py
                        ' − 7.
                        ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 50
                        ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 34 - 223 + 270
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 50
                        ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 34 - 223 + 270
                    End If
                    ch_Teki1_1_C_V2_Val1_0_0_dr(Kazu0, Kazu1) = PI / 2
                End If
                If Kazu0 = 27 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Net left x = Px − 25 − Rt1_2 − 0.2·Rt1_3, right x = Px + 55 plus the
                        ' same terms, y = Py − 13.
                        ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - ch_Teki1_1_Rt1_2(Kazu0) - 0.2 * ch_Teki1_1_Rt1_3(Kazu0) + 40
                        ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 - 93 + 170
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + ch_Teki1_1_Rt1_2(Kazu0) + 0.2 * ch_Teki1_1_Rt1_3(Kazu0) + 40
                        ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 - 93 + 170
                    End If
                    ch_Teki1_1_C_V2_Val1_0_0_dr(Kazu0, Kazu1) = PI / 2
                End If
            End If

            If m_Back_No = 5 Then
                If Kazu0 >= 10 And Kazu0 <= 13 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' For enemies 10–13, net left x = Px − 25 − 0.9·Rt1_2 − 3.1·Rt1_3, right x
                        ' = Px + 55 plus the same terms, y = Py + 51.
                        ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.1 * ch_Teki1_1_Rt1_3(Kazu0) + 40
                        ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 36 - 53 + 160
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.1 * ch_Teki1_1_Rt1_3(Kazu0) + 40
                        ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 36 - 53 + 160
                    End If
                    ch_Teki1_1_C_V2_Val1_0_0_dr(Kazu0, Kazu1) = PI / 2
                End If
                If Kazu0 = 34 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Net left x = Px − 20 − 0.9·Rt1_2, right x = Px + 50 + 0.9·Rt1_2, y = Py
                        ' + 73.
                        ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 35
                        ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 47 + 140
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 35
                        ch_Teki1_1_C_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 47 + 140
                    End If
                    ch_Teki1_1_C_V2_Val1_0_0_dr(Kazu0, Kazu1) = PI / 2
                End If
            End If

            ' Both axes get speed 10, so the mover advances each shot 10 px per tick along its
            ' heading (dx·cos, dy·sin).
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_C_V2_Val1_0_0_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_C_V2_Val1_0_0_dy(Kazu0, Kazu1) = 10
            End If

            ' Clearing drt restarts the turn schedule in Move_Ptn_No1 at its fixed-heading phase.
            ' Setting active = 1 last makes the slot live for the move, draw and spawn checks.
            ch_Teki1_1_C_V2_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V2_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V2_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V2_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V2_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V2_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Launches only slot i when the enemy's counter reaches 5·i. SetPtn5 below does the same for a
    ''' left/right pair, and SetPtn3 uses 3-count spacing.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_C_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_C_V2_Val1_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_C_V2_Val1_0_0(Kazu0, i)
        End If

    End Sub

    Private Sub SetPtn5Teki1_1_C_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_C_V2_Val1_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_C_V2_Val1_0_0(Kazu0, i)
            PutTeki1_1_C_V2_Val1_0_0(Kazu0, 20 + i)
        End If

    End Sub

    Private Sub SetPtn3Teki1_1_C_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_C_V2_Val1_0_0_cnt(Kazu0) = 3 * i Then
            PutTeki1_1_C_V2_Val1_0_0(Kazu0, i)
            PutTeki1_1_C_V2_Val1_0_0(Kazu0, 20 + i)
        End If

    End Sub

	''' <summary>
	''' Called per enemy. The counter increments before the checks, so from 0 the compared values
	''' run 1–95: pair 1/21 launches at 5, 2/22 at 10, and so on up to 19/39 at 95. The reset to 0
	''' then starts a new 95-call cycle. Enemies outside the listed ranges keep counting up here but
	''' never launch or wrap.
	''' </summary>
	Private Sub SetTeki1_1_C_V2_Val1_0_0(ByVal Kazu0 As Integer)

		Dim i As Integer

		ch_Teki1_1_C_V2_Val1_0_0_cnt(Kazu0) = ch_Teki1_1_C_V2_Val1_0_0_cnt(Kazu0) + 1

		If m_Back_No = 4 Then

            If Kazu0 >= 25 And Kazu0 <= 27 Then

                For i = 0 To 19
                    SetPtn5Teki1_1_C_V2_Val1_0_0(Kazu0, i)
                Next i

                If ch_Teki1_1_C_V2_Val1_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_C_V2_Val1_0_0_cnt(Kazu0) = 0

			End If

		End If

		If m_Back_No = 5 Then

            ' Enemy 34 follows the same five-count pair schedule as enemies 10–13.
            If (Kazu0 >= 10 And Kazu0 <= 13) Or (Kazu0 = 34) Then

                For i = 0 To 19
                    SetPtn5Teki1_1_C_V2_Val1_0_0(Kazu0, i)
                Next i

                If ch_Teki1_1_C_V2_Val1_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_C_V2_Val1_0_0_cnt(Kazu0) = 0

            End If

        End If

    End Sub

	''' <summary>
	''' Steers one shot by its tick count drt. Ticks 1–11 hold heading KakuDo0 degrees, 12–74 add
	''' KakuDo1 degrees per tick, and 75–400 add KakuDo2. At 401 the count resets without turning,
	''' so the next tick snaps back to KakuDo0. With 90, 0.8, 0.8 the heading is 90° through tick
	''' 11, 90 + 63·0.8 = 140.4° at tick 74, and 401.2° at tick 400.
	''' </summary>
	Private Sub Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

		ch_Teki1_1_C_V2_Val1_0_0_drt(ie0, ie1) = ch_Teki1_1_C_V2_Val1_0_0_drt(ie0, ie1) + 1

		If ch_Teki1_1_C_V2_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V2_Val1_0_0_drt(ie0, ie1) <= 11 Then ch_Teki1_1_C_V2_Val1_0_0_dr(ie0, ie1) = KakuDo0 * PI / 180

		If ch_Teki1_1_C_V2_Val1_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_V2_Val1_0_0_drt(ie0, ie1) <= 74 Then ch_Teki1_1_C_V2_Val1_0_0_dr(ie0, ie1) = ch_Teki1_1_C_V2_Val1_0_0_dr(ie0, ie1) + KakuDo1 * PI / 180

		If ch_Teki1_1_C_V2_Val1_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_V2_Val1_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_C_V2_Val1_0_0_dr(ie0, ie1) = ch_Teki1_1_C_V2_Val1_0_0_dr(ie0, ie1) + KakuDo2 * PI / 180

		If ch_Teki1_1_C_V2_Val1_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_C_V2_Val1_0_0_drt(ie0, ie1) = 0

	End Sub

	''' <summary>
	''' Scans every enemy and slot once per call. Because y grows downward, a positive turn rate
	''' swings a shot from straight down toward the left (cos &lt; 0) and a negative one toward the
	''' right. Active slots with no matching stage/enemy branch fly straight at their current
	''' heading.
	''' </summary>
	Private Sub MoveTeki1_1_C_V2_Val1_0_0()

		Dim i0 As Integer
		Dim i1 As Integer

		For i0 = 0 To 64
			For i1 = 0 To 39
                If ch_Teki1_1_C_V2_Val1_0_0_active(i0, i1) = 1 Then

                    If m_Back_No = 4 Then

                        If i0 = 25 Then
                            ' Enemy 25 turns its left slots left and its right slots right,
                            ' fanning outward. Enemies 26 and 27 below reverse the signs, so their
                            ' pairs curve toward each other.
                            If i1 >= 0 And i1 <= 19 Then Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(i0, i1, 90, 0.8, 0.8)
                            If i1 >= 20 And i1 <= 39 Then Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(i0, i1, 90, -0.8, -0.8)
                        End If

                        If i0 = 26 Or i0 = 27 Then
                            If i1 >= 0 And i1 <= 19 Then Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(i0, i1, 90, -0.8, -0.8)
                            If i1 >= 20 And i1 <= 39 Then Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(i0, i1, 90, 0.8, 0.8)
                        End If

                    End If

                    If m_Back_No = 5 Then

                        If i0 >= 10 And i0 <= 13 Then
                            ' Enemies 10–13 start 8° off vertical, left slots at 98° and right
                            ' slots at 82°, and keep turning outward.
                            If i1 >= 0 And i1 <= 19 Then Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(i0, i1, 98, 0.8, 0.8)
                            If i1 >= 20 And i1 <= 39 Then Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(i0, i1, 82, -0.8, -0.8)
                        End If

                        If i0 = 34 Then
                            ' Enemy 34 pairs curve inward, like those of 26 and 27.
                            If i1 >= 0 And i1 <= 19 Then Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(i0, i1, 90, -0.8, -0.8)
                            If i1 >= 20 And i1 <= 39 Then Move_Ptn_No1_Teki1_1_C_V2_Val1_0_0(i0, i1, 90, 0.8, 0.8)
                        End If

                    End If

                    ' Heading dr is in radians; at PI / 2, cos is 0 and sin is 1, so a fresh shot
                    ' moves 10 px straight down.
                    ch_Teki1_1_C_V2_Val1_0_0_x(i0, i1) = ch_Teki1_1_C_V2_Val1_0_0_x(i0, i1) + ch_Teki1_1_C_V2_Val1_0_0_dx(i0, i1) * System.Math.Cos(ch_Teki1_1_C_V2_Val1_0_0_dr(i0, i1))
                    ch_Teki1_1_C_V2_Val1_0_0_y(i0, i1) = ch_Teki1_1_C_V2_Val1_0_0_y(i0, i1) + ch_Teki1_1_C_V2_Val1_0_0_dy(i0, i1) * System.Math.Sin(ch_Teki1_1_C_V2_Val1_0_0_dr(i0, i1))

                    ' A shot is removed only once it is 130 px beyond either side, or 60 px above
                    ' or below the area B640 + WG * 2 wide and B720 high.
                    If ch_Teki1_1_C_V2_Val1_0_0_x(i0, i1) <= -130 Or ch_Teki1_1_C_V2_Val1_0_0_x(i0, i1) >= B640 + WG * 2 + 130 Or ch_Teki1_1_C_V2_Val1_0_0_y(i0, i1) <= -60 Or ch_Teki1_1_C_V2_Val1_0_0_y(i0, i1) >= B720 + 60 Then
                        ' Parks the retired shot far to the right at speed 0, the same state the
                        ' Val2 init gives, and frees the slot for the placer.
                        ch_Teki1_1_C_V2_Val1_0_0_x(i0, i1) = B640 + 2550
                        ch_Teki1_1_C_V2_Val1_0_0_y(i0, i1) = (B720 - 10) / 2
                        ch_Teki1_1_C_V2_Val1_0_0_dx(i0, i1) = 0
                        ch_Teki1_1_C_V2_Val1_0_0_dy(i0, i1) = 0
                        ch_Teki1_1_C_V2_Val1_0_0_active(i0, i1) = 0
                    End If

                    ' The hit test runs only for x > 0 while the player is live and not already
                    ' hit. A shot inside the box Px + 20…50 by Py + 30…70 sets ch_Jiki1_1_BonBon =
                    ' 1, which also stops later shots from testing this frame. The shot itself
                    ' stays active.
                    If ch_Teki1_1_C_V2_Val1_0_0_x(i0, i1) > 0 Then
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_C_V2_Val1_0_0_x(i0, i1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_V2_Val1_0_0_x(i0, i1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_V2_Val1_0_0_y(i0, i1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_V2_Val1_0_0_y(i0, i1) <= ch_Jiki1_1_Py + 70 Then ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If

                End If
            Next i1
        Next i0

	End Sub

	''' <summary>
	''' Paints shots onto CanvasWork only for enemies 25–27 on stage 4, and 10–13 and 34 on stage 5.
	''' Shots of other enemies are moved but not drawn here.
	''' </summary>
	Private Sub DrawTeki1_1_C_V2_Val1_0_0(ByVal CanvasWork As Bitmap)

        Dim ie0 As Integer
        Dim ie1 As Integer
        Dim objMatrix As System.Drawing.Drawing2D.Matrix
        Dim objGraphics As Graphics

        If m_Back_No = 4 Then

            For ie0 = 25 To 27

                For ie1 = 0 To 39
                    If ch_Teki1_1_C_V2_Val1_0_0_active(ie0, ie1) = 1 Then

                        objMatrix = New System.Drawing.Drawing2D.Matrix()

                        ' The rotation is the heading in degrees minus 90, so a shot at PI / 2 is
                        ' drawn unrotated and one at 140.4° turns 50° after CInt rounds. The pivot
                        ' is the shot's own position; Option Strict Off lets those Double values
                        ' pass into the Integer Point.
                        objMatrix.RotateAt(CInt(-90 + ch_Teki1_1_C_V2_Val1_0_0_dr(ie0, ie1) * 180 / PI), New Point(ch_Teki1_1_C_V2_Val1_0_0_x(ie0, ie1), ch_Teki1_1_C_V2_Val1_0_0_y(ie0, ie1)))

                        ' A fresh Graphics per shot carries only this shot's transform. Disposing
                        ' it and the matrix after each draw keeps one rotation from carrying into
                        ' the next shot.
                        objGraphics = Graphics.FromImage(CanvasWork)
                        objGraphics.Transform = objMatrix

                        ' Destination rectangles are offset by half the sprite size (10 and 21 for
                        ' 20 × 42) so the image centres on the shot. The source rectangle takes
                        ' the same size from the image's top-left corner.
                        If ie0 = 25 Then objGraphics.DrawImage(PicSt4_Sfs1_2_Val01.Image, New Rectangle(New Point(ch_Teki1_1_C_V2_Val1_0_0_x(ie0, ie1) - 10, ch_Teki1_1_C_V2_Val1_0_0_y(ie0, ie1) - 21), New Size(20, 42)), New Rectangle(New Point(0, 0), New Size(20, 42)), GraphicsUnit.Pixel)
                        If ie0 = 26 Then objGraphics.DrawImage(PicSt4_Sfs2_3_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V2_Val1_0_0_x(ie0, ie1) - 9, ch_Teki1_1_C_V2_Val1_0_0_y(ie0, ie1) - 21), New Size(18, 42)), New Rectangle(New Point(0, 0), New Size(18, 42)), GraphicsUnit.Pixel)
                        If ie0 = 27 Then objGraphics.DrawImage(PicSt4_Sfs3_3_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V2_Val1_0_0_x(ie0, ie1) - 8, ch_Teki1_1_C_V2_Val1_0_0_y(ie0, ie1) - 19), New Size(16, 38)), New Rectangle(New Point(0, 0), New Size(16, 38)), GraphicsUnit.Pixel)
                        objGraphics.Dispose()
                        objMatrix.Dispose()

                    End If
                Next ie1

            Next ie0

        End If

        If m_Back_No = 5 Then

            For ie0 = 10 To 13
                For ie1 = 0 To 39
                    If ch_Teki1_1_C_V2_Val1_0_0_active(ie0, ie1) = 1 Then

                        objMatrix = New System.Drawing.Drawing2D.Matrix()

                        objMatrix.RotateAt(CInt(-90 + ch_Teki1_1_C_V2_Val1_0_0_dr(ie0, ie1) * 180 / PI), New Point(ch_Teki1_1_C_V2_Val1_0_0_x(ie0, ie1), ch_Teki1_1_C_V2_Val1_0_0_y(ie0, ie1)))

                        objGraphics = Graphics.FromImage(CanvasWork)
                        objGraphics.Transform = objMatrix

                        ' Enemies 10–13 share one 12 × 36 sprite, centred the same way.
                        If ie0 >= 10 And ie0 <= 13 Then objGraphics.DrawImage(PicSt5_Sfs0_5_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V2_Val1_0_0_x(ie0, ie1) - 6, ch_Teki1_1_C_V2_Val1_0_0_y(ie0, ie1) - 18), New Size(12, 36)), New Rectangle(New Point(0, 0), New Size(12, 36)), GraphicsUnit.Pixel)
                        objGraphics.Dispose()
                        objMatrix.Dispose()

                    End If
                Next ie1
            Next ie0


            For ie0 = 34 To 34
                For ie1 = 0 To 39
                    If ch_Teki1_1_C_V2_Val1_0_0_active(ie0, ie1) = 1 Then

                        objMatrix = New System.Drawing.Drawing2D.Matrix()

                        objMatrix.RotateAt(CInt(-90 + ch_Teki1_1_C_V2_Val1_0_0_dr(ie0, ie1) * 180 / PI), New Point(ch_Teki1_1_C_V2_Val1_0_0_x(ie0, ie1), ch_Teki1_1_C_V2_Val1_0_0_y(ie0, ie1)))

                        objGraphics = Graphics.FromImage(CanvasWork)
                        objGraphics.Transform = objMatrix

                        ' Enemy 34 uses a 16 × 40 sprite, offset 8 and 20 to centre it.
                        If ie0 = 34 Then objGraphics.DrawImage(PicSt5_Sfs3_2_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V2_Val1_0_0_x(ie0, ie1) - 8, ch_Teki1_1_C_V2_Val1_0_0_y(ie0, ie1) - 20), New Size(16, 40)), New Rectangle(New Point(0, 0), New Size(16, 40)), GraphicsUnit.Pixel)
                        objGraphics.Dispose()
                        objMatrix.Dispose()

                    End If
                Next ie1
            Next ie0

        End If

    End Sub

    ''' <summary>
    ''' Resets every Val2 slot to inactive, parked off screen at B640 + 2550 with zero speed, and
    ''' sets each enemy's counter to 0.
    ''' </summary>
    Private Sub InitTeki1_1_C_V2_Val2_0_0()

        Dim ie0 As Integer
        Dim ie1 As Integer

        ' The bounds 0–64 and 0–39 match the enemy and slot ranges that the mover scans.
        For ie0 = 0 To 64

            For ie1 = 0 To 39

                ch_Teki1_1_C_V2_Val2_0_0_x(ie0, ie1) = B640 + 2550
                ch_Teki1_1_C_V2_Val2_0_0_y(ie0, ie1) = (B720 - 10) / 2
                ch_Teki1_1_C_V2_Val2_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_C_V2_Val2_0_0_dy(ie0, ie1) = 0

                ch_Teki1_1_C_V2_Val2_0_0_dr(ie0, ie1) = 0

                ch_Teki1_1_C_V2_Val2_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_C_V2_Val2_0_0_acnt(ie0, ie1) = 0
                ' stf is cleared here, while PutTeki1_1_C_V2_Val2_0_0 sets it to 1 on launch.
                ch_Teki1_1_C_V2_Val2_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_C_V2_Val2_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_C_V2_Val2_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_C_V2_Val2_0_0_active(ie0, ie1) = 0

            Next ie1

            ch_Teki1_1_C_V2_Val2_0_0_cnt(ie0) = 0

        Next ie0

    End Sub

    ''' <summary>
    ''' Works like the Val1 placer, on the Val2 arrays. It fills only an inactive slot and mirrors
    ''' left slots 0–19 and right slots 20–39 about Px + 15. Heading starts at PI / 2 and speed at
    ''' 10.
    ''' </summary>
    Private Sub PutTeki1_1_C_V2_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_C_V2_Val2_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 4 Then
                If Kazu0 = 27 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Net left x = Px − 55 − Rt1_2 − 0.2·Rt1_3 − 2.3·Rt1_4, right x = Px + 85
                        ' plus the same terms, y = Py − 88. With every Rt term 0 and Px = 300, the
                        ' pair sits at 245 and 385, 70 px each side of 315.
                        ch_Teki1_1_C_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 - 70 - ch_Teki1_1_Rt1_2(Kazu0) - 0.2 * ch_Teki1_1_Rt1_3(Kazu0) - 2.3 * ch_Teki1_1_Rt1_4(Kazu0) + 70
                        ch_Teki1_1_C_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 - 93 - 125 + 220
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 70 + ch_Teki1_1_Rt1_2(Kazu0) + 0.2 * ch_Teki1_1_Rt1_3(Kazu0) + 2.3 * ch_Teki1_1_Rt1_4(Kazu0) + 70
                        ch_Teki1_1_C_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 - 93 - 125 + 220
                    End If
                    ch_Teki1_1_C_V2_Val2_0_0_dr(Kazu0, Kazu1) = PI / 2
                End If
            End If

            If m_Back_No = 5 Then
                If Kazu0 >= 10 And Kazu0 <= 13 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Net left x = Px − 25 − 0.4·Rt1_2, right x = Px + 55 + 0.4·Rt1_2, y = Py
                        ' − 98.
                        ch_Teki1_1_C_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 40
                        ch_Teki1_1_C_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 123 - 111 + 156
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 40
                        ch_Teki1_1_C_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 123 - 111 + 156
                    End If
                    ch_Teki1_1_C_V2_Val2_0_0_dr(Kazu0, Kazu1) = PI / 2
                End If
                If Kazu0 >= 14 And Kazu0 <= 17 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Net left x = Px − 55 − Rt1_2, right x = Px + 85 + Rt1_2, y = Py + 27 −
                        ' 7·Rt1_3, so a larger Rt1_3 raises the spawn point.
                        ch_Teki1_1_C_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 - 70 - ch_Teki1_1_Rt1_2(Kazu0) + 70
                        ch_Teki1_1_C_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 193 - 110 + 70 - 7 * ch_Teki1_1_Rt1_3(Kazu0) + 280
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 70 + ch_Teki1_1_Rt1_2(Kazu0) + 70
                        ch_Teki1_1_C_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 193 - 110 + 70 - 7 * ch_Teki1_1_Rt1_3(Kazu0) + 280
                    End If
                    ch_Teki1_1_C_V2_Val2_0_0_dr(Kazu0, Kazu1) = PI / 2
                End If
                If Kazu0 = 33 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The +33 and −33 tails pull both sides inward, giving net left Px − 27
                        ' and right Px + 57 before the Rt terms, with y = Py + 69.
                        ch_Teki1_1_C_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 75 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 5 * ch_Teki1_1_Rt1_3(Kazu0) - 5.4 * ch_Teki1_1_Rt1_4(Kazu0) + 75 + 33
                        ch_Teki1_1_C_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 - 65 - 93 + 300
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 75 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 5 * ch_Teki1_1_Rt1_3(Kazu0) + 5.4 * ch_Teki1_1_Rt1_4(Kazu0) + 75 - 33
                        ch_Teki1_1_C_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 - 65 - 93 + 300
                    End If
                    ch_Teki1_1_C_V2_Val2_0_0_dr(Kazu0, Kazu1) = PI / 2
                End If
                If Kazu0 = 34 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Net left x = Px − 55 − 0.2·Rt1_2, right x = Px + 85 + 0.2·Rt1_2, y = Py
                        ' + 26 − 3·Rt1_3.
                        ch_Teki1_1_C_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 - 70 - 0.2 * ch_Teki1_1_Rt1_2(Kazu0) + 70
                        ch_Teki1_1_C_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 47 - 157 + 30 - 3 * ch_Teki1_1_Rt1_3(Kazu0) + 220
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 70 + 0.2 * ch_Teki1_1_Rt1_2(Kazu0) + 70
                        ch_Teki1_1_C_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 47 - 157 + 30 - 3 * ch_Teki1_1_Rt1_3(Kazu0) + 220
                    End If
                    ch_Teki1_1_C_V2_Val2_0_0_dr(Kazu0, Kazu1) = PI / 2
                End If
            End If

            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_C_V2_Val2_0_0_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_C_V2_Val2_0_0_dy(Kazu0, Kazu1) = 10
            End If

            ' Resets the turn clock and per-shot flags as the Val1 placer does, setting the slot
            ' active last.
            ch_Teki1_1_C_V2_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V2_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V2_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V2_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V2_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V2_Val2_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

End Class
