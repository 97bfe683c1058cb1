' Runs enemy shots that share one lifecycle, each kept in parallel per-slot arrays indexed by
' emitter (0 to 64) and shot slot. An init routine parks every slot off-screen and inactive. Each
' frame a set routine advances an emitter's counter and, on multiples of five, activates one slot
' per 20-slot group at a spawn point offset from that emitter's Px and Py. A move routine steers
' each active shot through a timed turn, advances it, retires it past the screen margins and flags
' the player on overlap, and a draw routine paints it rotated to its heading. m_Back_No picks the
' emitters: 41 to 43 when it is 3, 33 or 34 when it is 5.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Per-frame update of every active left-fan shot: steering runs first, so this frame's step
    ''' already uses the heading the pattern just set; then motion, retirement and the player hit
    ''' test.
    ''' </summary>
    Private Sub MoveTeki1_1_BW_L_V5_Val0_0_0()
        Dim i, j As Integer
        ' Scans all 65 emitters, but only 41 to 43 on stage 3 or 33 on stage 5 are steered; active
        ' shots of other emitters still move and are hit-tested.
        For i = 0 To 64
            For j = 0 To 99
                If ch_Teki1_1_BW_L_V5_Val0_0_0_active(i, j) = 1 Then
                    If m_Back_No = 3 Then
                        If i >= 41 And i <= 43 Then
                            ' Each 20-slot group gets its own base heading, 250 degrees at the
                            ' centre with 242/258 and 234/266 either side, so one volley fans out;
                            ' -8 per frame then turns it counterclockwise on screen from up-left
                            ' through 180 (left) toward 90 (down).
                            If j >= 0 And j <= 19 Then Call Move_Ptn_No1_Teki1_1_BW_L_V5_Val0_0_0(i, j, 250, -8.0#, -0.2)
                            If j >= 20 And j <= 39 Then Call Move_Ptn_No1_Teki1_1_BW_L_V5_Val0_0_0(i, j, 242, -8.0#, -0.2)
                            If j >= 40 And j <= 59 Then Call Move_Ptn_No1_Teki1_1_BW_L_V5_Val0_0_0(i, j, 258, -8.0#, -0.2)
                            If j >= 60 And j <= 79 Then Call Move_Ptn_No1_Teki1_1_BW_L_V5_Val0_0_0(i, j, 234, -8.0#, -0.2)
                            If j >= 80 And j <= 99 Then Call Move_Ptn_No1_Teki1_1_BW_L_V5_Val0_0_0(i, j, 266, -8.0#, -0.2)
                        End If
                    End If
                    If m_Back_No = 5 Then
                        If i = 33 Then
                            If j >= 0 And j <= 19 Then Call Move_Ptn_No1_Teki1_1_BW_L_V5_Val0_0_0(i, j, 250, -8.0#, -0.2)
                            If j >= 20 And j <= 39 Then Call Move_Ptn_No1_Teki1_1_BW_L_V5_Val0_0_0(i, j, 242, -8.0#, -0.2)
                            If j >= 40 And j <= 59 Then Call Move_Ptn_No1_Teki1_1_BW_L_V5_Val0_0_0(i, j, 258, -8.0#, -0.2)
                            If j >= 60 And j <= 79 Then Call Move_Ptn_No1_Teki1_1_BW_L_V5_Val0_0_0(i, j, 234, -8.0#, -0.2)
                            If j >= 80 And j <= 99 Then Call Move_Ptn_No1_Teki1_1_BW_L_V5_Val0_0_0(i, j, 266, -8.0#, -0.2)
                        End If
                    End If

                    ' dx and dy act as speed per axis and dr is the heading in radians; with y
                    ' growing downward, 270 degrees moves straight up, and 250 degrees at speed 10
                    ' steps about x -3.4, y -9.4 per frame.
                    ch_Teki1_1_BW_L_V5_Val0_0_0_x(i, j) += ch_Teki1_1_BW_L_V5_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_BW_L_V5_Val0_0_0_dr(i, j))
                    ch_Teki1_1_BW_L_V5_Val0_0_0_y(i, j) += ch_Teki1_1_BW_L_V5_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_BW_L_V5_Val0_0_0_dr(i, j))

                    ' Retires a shot once it is 130 px past either horizontal limit (0 or B640 +
                    ' WG * 2) or 60 px past the top or B720.
                    If ch_Teki1_1_BW_L_V5_Val0_0_0_x(i, j) <= -130.0# _
                        Or ch_Teki1_1_BW_L_V5_Val0_0_0_x(i, j) >= B640 + WG * 2 + 130 _
                        Or ch_Teki1_1_BW_L_V5_Val0_0_0_y(i, j) <= -60.0# _
                        Or ch_Teki1_1_BW_L_V5_Val0_0_0_y(i, j) >= B720 + 60 Then

                        ' Parked at the same spot the init routines use, with zero speed and
                        ' inactive, so Put can reuse the slot.
                        ch_Teki1_1_BW_L_V5_Val0_0_0_x(i, j) = B640 + 2550
                        ch_Teki1_1_BW_L_V5_Val0_0_0_y(i, j) = (B720 - 10) / 2
                        ch_Teki1_1_BW_L_V5_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_BW_L_V5_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_BW_L_V5_Val0_0_0_active(i, j) = 0
                    End If
                    ' The hit box spans x from Px + 20 to Px + 50 and y from Py + 30 to Py + 70, a
                    ' 30 by 40 area; only the shot's centre point is tested, and only while the
                    ' player is active and not already flagged.
                    If ch_Teki1_1_BW_L_V5_Val0_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_BW_L_V5_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_BW_L_V5_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_BW_L_V5_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_BW_L_V5_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ' The shot itself is not retired here; it stays active after a
                                    ' hit.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next j
        Next i
    End Sub

	''' <summary>
	''' Draws each active left-fan shot of the current stage onto CanvasWork: stage 3 uses a 20 by
	''' 58 sprite for emitters 41 to 43, stage 5 an 18 by 46 sprite for emitter 33.
	''' </summary>
	Private Sub DrawTeki1_1_BW_L_V5_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        Dim G2 As Drawing.Graphics
        Dim i, j As Integer

        If m_Back_No = 3 Then
            For i = 41 To 43
                For j = 0 To 99
                    If ch_Teki1_1_BW_L_V5_Val0_0_0_active(i, j) = 1 Then
                        Dim matrix As New Drawing2D.Matrix
                        ' The rotation is the heading in degrees minus 90, rounded by CInt, about
                        ' the shot's centre: heading 90 (straight down) draws the sprite as
                        ' stored, heading 270 (straight up) turns it 180.
                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_BW_L_V5_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_BW_L_V5_Val0_0_0_x(i, j), ch_Teki1_1_BW_L_V5_Val0_0_0_y(i, j)))
                        ' A fresh Graphics per shot keeps each rotation from carrying into the
                        ' next draw; both it and the matrix are disposed right after.
                        G2 = Drawing.Graphics.FromImage(CanvasWork)
                        G2.Transform = matrix
                        ' The destination is offset by half the sprite size (10, 29) so the
                        ' sprite's middle sits on the rotation centre.
                        G2.DrawImage(PicSt3_Sfs2_2_Val00.Image, _
                                     New Rectangle(New Point(ch_Teki1_1_BW_L_V5_Val0_0_0_x(i, j) - 10, ch_Teki1_1_BW_L_V5_Val0_0_0_y(i, j) - 29), New Size(20, 58)), _
                                     New Rectangle(New Point(0, 0), New Size(20, 58)), _
                                     GraphicsUnit.Pixel)
                        G2.Dispose()
                        matrix.Dispose()
                    End If
                Next j
            Next i
        End If

        If m_Back_No = 5 Then
            ' Stage 5 draws only emitter 33, with the same steps and a half size of 9 by 23.
            For i = 33 To 33
                For j = 0 To 99
                    If ch_Teki1_1_BW_L_V5_Val0_0_0_active(i, j) = 1 Then
                        Dim matrix As New Drawing2D.Matrix
                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_BW_L_V5_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_BW_L_V5_Val0_0_0_x(i, j), ch_Teki1_1_BW_L_V5_Val0_0_0_y(i, j)))
                        G2 = Drawing.Graphics.FromImage(CanvasWork)
                        G2.Transform = matrix
                        G2.DrawImage(PicSt5_Sfs2_6_Val03.Image, _
                                     New Rectangle(New Point(ch_Teki1_1_BW_L_V5_Val0_0_0_x(i, j) - 9, ch_Teki1_1_BW_L_V5_Val0_0_0_y(i, j) - 23), New Size(18, 46)), _
                                     New Rectangle(New Point(0, 0), New Size(18, 46)), _
                                     GraphicsUnit.Pixel)
                        G2.Dispose()
                        matrix.Dispose()
                    End If
                Next j
            Next i
        End If
    End Sub

	
	''' <summary>
	''' Resets all 65 by 100 right-fan slots to the parked position with zero motion and counters,
	''' inactive, and clears each emitter's spawn counter; it must run before Set or Move so
	''' counting starts at zero.
	''' </summary>
	Private Sub InitTeki1_1_BW_R_V5_Val0_0_0()
		Dim i As Integer
		Dim j As Integer
		
		For i = 0 To 64
			For j = 0 To 99
				ch_Teki1_1_BW_R_V5_Val0_0_0_x(i, j) = B640 + 2550
				ch_Teki1_1_BW_R_V5_Val0_0_0_y(i, j) = (B720 - 10) / 2
				ch_Teki1_1_BW_R_V5_Val0_0_0_dx(i, j) = 0
				ch_Teki1_1_BW_R_V5_Val0_0_0_dy(i, j) = 0
				ch_Teki1_1_BW_R_V5_Val0_0_0_dr(i, j) = 0
				ch_Teki1_1_BW_R_V5_Val0_0_0_drt(i, j) = 0
				ch_Teki1_1_BW_R_V5_Val0_0_0_acnt(i, j) = 0
				ch_Teki1_1_BW_R_V5_Val0_0_0_stf(i, j) = 0
				ch_Teki1_1_BW_R_V5_Val0_0_0_bonbon(i, j) = 0
				ch_Teki1_1_BW_R_V5_Val0_0_0_bonbon_cnt(i, j) = 0
				ch_Teki1_1_BW_R_V5_Val0_0_0_active(i, j) = 0
			Next j
			ch_Teki1_1_BW_R_V5_Val0_0_0_cnt(i) = 0
		Next i
	End Sub
	
	
	''' <summary>
	''' Activates one slot for the firing emitter; a slot still in flight is left alone, so a volley
	''' can fire fewer shots than its pattern lists.
	''' </summary>
	Private Sub PutTeki1_1_BW_R_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		If ch_Teki1_1_BW_R_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 3 Then
                If Kazu0 >= 41 And Kazu0 <= 43 Then
                    ' Stage 3 spawn: x = Px + 105 (-45+60+30+60) + 0.9 * Rt1_2 + 2.1 * Rt1_3, y =
                    ' Py - 163 (15+24+40+84). Only these emitters and stage 5 emitter 33 get a
                    ' fresh position; any other call keeps the slot's stored one.
                    ch_Teki1_1_BW_R_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 2.1 * ch_Teki1_1_Rt1_3(Kazu0) + 30 + 60
                    ch_Teki1_1_BW_R_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 40 - 84
                End If
            End If
            If m_Back_No = 5 Then
                If Kazu0 = 33 Then
                    ' Stage 5 spawn: the constants sum to Px + 57 (-60+75+75-33) and Py - 231
                    ' (-55-18-65-93).
                    ch_Teki1_1_BW_R_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 75 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 5 * ch_Teki1_1_Rt1_3(Kazu0) + 5.4 * ch_Teki1_1_Rt1_4(Kazu0) + 75 - 33
                    ch_Teki1_1_BW_R_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 - 65 - 93
                End If
            End If

            ' Speed 10 on both axes; the heading of 3 * PI / 2 (straight up) is replaced by the
            ' pattern's base angle on the first Move, before the first step.
            ch_Teki1_1_BW_R_V5_Val0_0_0_dx(Kazu0, Kazu1) = 10
			ch_Teki1_1_BW_R_V5_Val0_0_0_dy(Kazu0, Kazu1) = 10
			ch_Teki1_1_BW_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = 3 * Math.PI / 2
			ch_Teki1_1_BW_R_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_BW_R_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_BW_R_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
			ch_Teki1_1_BW_R_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_BW_R_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_BW_R_V5_Val0_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	
	
	''' <summary>
	''' Single-shot pattern: fires slot i when the counter equals 4 * i (i + 3 * i), for example
	''' slot 5 at count 20.
	''' </summary>
	Private Sub SetPtn1Teki1_1_BW_R_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
		If ch_Teki1_1_BW_R_V5_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
			Call PutTeki1_1_BW_R_V5_Val0_0_0(Kazu0, i)
		End If
	End Sub
	
	
	''' <summary>
	''' Five-shot volley: when the counter equals 5 * i, fires slot i in each 20-slot group, and
	''' Move gives each group its own base heading, so the five leave as a fan.
	''' </summary>
	Private Sub SetPtn5Teki1_1_BW_R_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
		If ch_Teki1_1_BW_R_V5_Val0_0_0_cnt(Kazu0) = 5 * i Then
			Call PutTeki1_1_BW_R_V5_Val0_0_0(Kazu0, i)
			Call PutTeki1_1_BW_R_V5_Val0_0_0(Kazu0, 20 + i)
			Call PutTeki1_1_BW_R_V5_Val0_0_0(Kazu0, 40 + i)
			Call PutTeki1_1_BW_R_V5_Val0_0_0(Kazu0, 60 + i)
			Call PutTeki1_1_BW_R_V5_Val0_0_0(Kazu0, 80 + i)
		End If
	End Sub
	
	
    ''' <summary>
    ''' Per-frame spawn driver for one emitter: it counts first, then tries every volley index.
    ''' </summary>
    Private Sub SetTeki1_1_BW_R_V5_Val0_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer

        ' Counting before the checks means the counter is never 0 when tested, so i = 0 never
        ' fires; with the reset at 90, i = 19 (count 95) never fires either, leaving volleys i = 1
        ' to 18 at counts 5, 10 ... 90.
        ch_Teki1_1_BW_R_V5_Val0_0_0_cnt(Kazu0) += 1

        If m_Back_No = 3 Then
            If Kazu0 >= 41 And Kazu0 <= 43 Then
                For i = 0 To 19
                    Call SetPtn5Teki1_1_BW_R_V5_Val0_0_0(Kazu0, i)
                Next i
                ' The reset comes after the checks, so count 90 still fires volley 18 before the
                ' 90-call cycle restarts.
                If ch_Teki1_1_BW_R_V5_Val0_0_0_cnt(Kazu0) >= 90 Then
                    ch_Teki1_1_BW_R_V5_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        If m_Back_No = 5 Then
            If Kazu0 = 33 Then
                For i = 0 To 19
                    Call SetPtn5Teki1_1_BW_R_V5_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_BW_R_V5_Val0_0_0_cnt(Kazu0) >= 90 Then
                    ch_Teki1_1_BW_R_V5_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

	
    ''' <summary>
    ''' Steers one shot by its own frame counter drt: frames 1 to 3 hold the base angle KakuDo0
    ''' (degrees), frames 4 to 23 add KakuDo1 each, frames 24 to 400 add KakuDo2 each.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_BW_R_V5_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_BW_R_V5_Val0_0_0_drt(ie0, ie1) += 1

        ' Example with 290, 8, 0.2: after frame 23 the heading is 290 + 20 * 8 = 450, that is 90
        ' degrees (straight down), then it drifts 0.2 per frame for 377 frames, 75.4 degrees in
        ' all.
        If ch_Teki1_1_BW_R_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_R_V5_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_BW_R_V5_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180.0
        End If
        If ch_Teki1_1_BW_R_V5_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_R_V5_Val0_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_BW_R_V5_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180.0
        End If
        If ch_Teki1_1_BW_R_V5_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_R_V5_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_BW_R_V5_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180.0
        End If

        ' After frame 400 drt wraps to 0, so the next call counts as frame 1 and snaps the heading
        ' back to the base angle.
        If ch_Teki1_1_BW_R_V5_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_BW_R_V5_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub

    ''' <summary>
    ''' Same update as the left-fan move, mirrored: base headings around 290 instead of 250 and
    ''' positive turn rates.
    ''' </summary>
    Private Sub MoveTeki1_1_BW_R_V5_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To 64
            For j = 0 To 99
                If ch_Teki1_1_BW_R_V5_Val0_0_0_active(i, j) = 1 Then
                    If m_Back_No = 3 Then
                        If i >= 41 And i <= 43 Then
                            ' Base headings 290 at the centre with 282/298 and 274/306 either
                            ' side; 290 points up and to the right, and +8 per frame curls the
                            ' shot clockwise on screen through 360 (right) until it heads down.
                            If j >= 0 And j <= 19 Then Call Move_Ptn_No1_Teki1_1_BW_R_V5_Val0_0_0(i, j, 290, 8.0#, 0.2)
                            If j >= 20 And j <= 39 Then Call Move_Ptn_No1_Teki1_1_BW_R_V5_Val0_0_0(i, j, 298, 8.0#, 0.2)
                            If j >= 40 And j <= 59 Then Call Move_Ptn_No1_Teki1_1_BW_R_V5_Val0_0_0(i, j, 282, 8.0#, 0.2)
                            If j >= 60 And j <= 79 Then Call Move_Ptn_No1_Teki1_1_BW_R_V5_Val0_0_0(i, j, 306, 8.0#, 0.2)
                            If j >= 80 And j <= 99 Then Call Move_Ptn_No1_Teki1_1_BW_R_V5_Val0_0_0(i, j, 274, 8.0#, 0.2)
                        End If
                    End If
                    If m_Back_No = 5 Then
                        If i = 33 Then
                            If j >= 0 And j <= 19 Then Call Move_Ptn_No1_Teki1_1_BW_R_V5_Val0_0_0(i, j, 290, 8.0#, 0.2)
                            If j >= 20 And j <= 39 Then Call Move_Ptn_No1_Teki1_1_BW_R_V5_Val0_0_0(i, j, 298, 8.0#, 0.2)
                            If j >= 40 And j <= 59 Then Call Move_Ptn_No1_Teki1_1_BW_R_V5_Val0_0_0(i, j, 282, 8.0#, 0.2)
                            If j >= 60 And j <= 79 Then Call Move_Ptn_No1_Teki1_1_BW_R_V5_Val0_0_0(i, j, 306, 8.0#, 0.2)
                            If j >= 80 And j <= 99 Then Call Move_Ptn_No1_Teki1_1_BW_R_V5_Val0_0_0(i, j, 274, 8.0#, 0.2)
                        End If
                    End If

                    ch_Teki1_1_BW_R_V5_Val0_0_0_x(i, j) += ch_Teki1_1_BW_R_V5_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_BW_R_V5_Val0_0_0_dr(i, j))
                    ch_Teki1_1_BW_R_V5_Val0_0_0_y(i, j) += ch_Teki1_1_BW_R_V5_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_BW_R_V5_Val0_0_0_dr(i, j))

                    If ch_Teki1_1_BW_R_V5_Val0_0_0_x(i, j) <= -130.0# _
                        Or ch_Teki1_1_BW_R_V5_Val0_0_0_x(i, j) >= B640 + WG * 2 + 130 _
                        Or ch_Teki1_1_BW_R_V5_Val0_0_0_y(i, j) <= -60.0# _
                        Or ch_Teki1_1_BW_R_V5_Val0_0_0_y(i, j) >= B720 + 60 Then

                        ch_Teki1_1_BW_R_V5_Val0_0_0_x(i, j) = B640 + 2550
                        ch_Teki1_1_BW_R_V5_Val0_0_0_y(i, j) = (B720 - 10) / 2
                        ch_Teki1_1_BW_R_V5_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_BW_R_V5_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_BW_R_V5_Val0_0_0_active(i, j) = 0
                    End If
                    If ch_Teki1_1_BW_R_V5_Val0_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_BW_R_V5_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_BW_R_V5_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_BW_R_V5_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_BW_R_V5_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Draws right-fan shots with the same sprites, rotation and emitter choice as the left-fan
    ''' draw.
    ''' </summary>
    Private Sub DrawTeki1_1_BW_R_V5_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        Dim G2 As Drawing.Graphics
        Dim i, j As Integer

        If m_Back_No = 3 Then
            For i = 41 To 43
                For j = 0 To 99
                    If ch_Teki1_1_BW_R_V5_Val0_0_0_active(i, j) = 1 Then
                        Dim matrix As New Drawing2D.Matrix
                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_BW_R_V5_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_BW_R_V5_Val0_0_0_x(i, j), ch_Teki1_1_BW_R_V5_Val0_0_0_y(i, j)))
                        G2 = Drawing.Graphics.FromImage(CanvasWork)
                        G2.Transform = matrix
                        G2.DrawImage(PicSt3_Sfs2_2_Val00.Image, _
                                     New Rectangle(New Point(ch_Teki1_1_BW_R_V5_Val0_0_0_x(i, j) - 10, ch_Teki1_1_BW_R_V5_Val0_0_0_y(i, j) - 29), New Size(20, 58)), _
                                     New Rectangle(New Point(0, 0), New Size(20, 58)), _
                                     GraphicsUnit.Pixel)
                        G2.Dispose()
                        matrix.Dispose()
                    End If
                Next j
            Next i
        End If

        If m_Back_No = 5 Then
            For i = 33 To 33
                For j = 0 To 99
                    If ch_Teki1_1_BW_R_V5_Val0_0_0_active(i, j) = 1 Then
                        Dim matrix As New Drawing2D.Matrix
                        matrix.RotateAt(CInt(-90 + ch_Teki1_1_BW_R_V5_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_BW_R_V5_Val0_0_0_x(i, j), ch_Teki1_1_BW_R_V5_Val0_0_0_y(i, j)))
                        G2 = Drawing.Graphics.FromImage(CanvasWork)
                        G2.Transform = matrix
                        G2.DrawImage(PicSt5_Sfs2_6_Val03.Image, _
                                     New Rectangle(New Point(ch_Teki1_1_BW_R_V5_Val0_0_0_x(i, j) - 9, ch_Teki1_1_BW_R_V5_Val0_0_0_y(i, j) - 23), New Size(18, 46)), _
                                     New Rectangle(New Point(0, 0), New Size(18, 46)), _
                                     GraphicsUnit.Pixel)
                        G2.Dispose()
                        matrix.Dispose()
                    End If
                Next j
            Next i
        End If

    End Sub

	
	''' <summary>
	''' Like the right-fan init but with 140 slots per emitter, room for seven 20-slot groups.
	''' </summary>
	Private Sub InitTeki1_1_BW_L_V7_Val0_0_0()
		Dim i As Integer
		Dim j As Integer
		
		For i = 0 To 64
			For j = 0 To 139
				ch_Teki1_1_BW_L_V7_Val0_0_0_x(i, j) = B640 + 2550
				ch_Teki1_1_BW_L_V7_Val0_0_0_y(i, j) = (B720 - 10) / 2
				ch_Teki1_1_BW_L_V7_Val0_0_0_dx(i, j) = 0
				ch_Teki1_1_BW_L_V7_Val0_0_0_dy(i, j) = 0
				ch_Teki1_1_BW_L_V7_Val0_0_0_dr(i, j) = 0
				ch_Teki1_1_BW_L_V7_Val0_0_0_drt(i, j) = 0
				ch_Teki1_1_BW_L_V7_Val0_0_0_acnt(i, j) = 0
				ch_Teki1_1_BW_L_V7_Val0_0_0_stf(i, j) = 0
				ch_Teki1_1_BW_L_V7_Val0_0_0_bonbon(i, j) = 0
				ch_Teki1_1_BW_L_V7_Val0_0_0_bonbon_cnt(i, j) = 0
				ch_Teki1_1_BW_L_V7_Val0_0_0_active(i, j) = 0
			Next j
			ch_Teki1_1_BW_L_V7_Val0_0_0_cnt(i) = 0
		Next i
	End Sub
	
	
	Private Sub PutTeki1_1_BW_L_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		If ch_Teki1_1_BW_L_V7_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 3 Then
                If Kazu0 >= 41 And Kazu0 <= 43 Then
                    ' Stage 3 spawn: x = Px - 61 minus the weighted Rt1_2, Rt1_3 and Rt1_4 terms,
                    ' y = Py - 242 (15+24+40+163).
                    ch_Teki1_1_BW_L_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 23 - 38 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 2.1 * ch_Teki1_1_Rt1_3(Kazu0) - 7.9 * ch_Teki1_1_Rt1_4(Kazu0)
                    ch_Teki1_1_BW_L_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 40 - 163
                End If
            End If

            If m_Back_No = 5 Then
                ' This family uses emitter 34 on stage 5, not 33.
                If Kazu0 = 34 Then
                    ' The constants give x = Px - 98 - 0.2 * Rt1_2 and y = Py - 194 - 3 * Rt1_3.
                    ch_Teki1_1_BW_L_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 - 70 - 0.2 * ch_Teki1_1_Rt1_2(Kazu0) + 70 - 43
                    ch_Teki1_1_BW_L_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 47 - 157 + 30 - 3 * ch_Teki1_1_Rt1_3(Kazu0)
                End If
            End If

            ' Same start motion as the right family: speed 10, heading straight up until a pattern
            ' steers it.
            ch_Teki1_1_BW_L_V7_Val0_0_0_dx(Kazu0, Kazu1) = 10
			ch_Teki1_1_BW_L_V7_Val0_0_0_dy(Kazu0, Kazu1) = 10
			ch_Teki1_1_BW_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = 3 * Math.PI / 2
			ch_Teki1_1_BW_L_V7_Val0_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_BW_L_V7_Val0_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_BW_L_V7_Val0_0_0_stf(Kazu0, Kazu1) = 1
			ch_Teki1_1_BW_L_V7_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_BW_L_V7_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_BW_L_V7_Val0_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	
	
	''' <summary>
	''' Fires slot i when the counter equals 4 * i, as in the right-fan single-shot pattern.
	''' </summary>
	Private Sub SetPtn1Teki1_1_BW_L_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
		If ch_Teki1_1_BW_L_V7_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
			Call PutTeki1_1_BW_L_V7_Val0_0_0(Kazu0, i)
		End If
	End Sub
	
	
	''' <summary>
	''' Seven-shot volley across groups 0 to 120 every 5 counts; with i at most 19 the highest slot
	''' is 120 + 19 = 139, the last of the 140.
	''' </summary>
	Private Sub SetPtn5Teki1_1_BW_L_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
		If ch_Teki1_1_BW_L_V7_Val0_0_0_cnt(Kazu0) = 5 * i Then
			Call PutTeki1_1_BW_L_V7_Val0_0_0(Kazu0, i)
			Call PutTeki1_1_BW_L_V7_Val0_0_0(Kazu0, 20 + i)
			Call PutTeki1_1_BW_L_V7_Val0_0_0(Kazu0, 40 + i)
			Call PutTeki1_1_BW_L_V7_Val0_0_0(Kazu0, 60 + i)
			Call PutTeki1_1_BW_L_V7_Val0_0_0(Kazu0, 80 + i)
			Call PutTeki1_1_BW_L_V7_Val0_0_0(Kazu0, 100 + i)
			Call PutTeki1_1_BW_L_V7_Val0_0_0(Kazu0, 120 + i)
		End If
	End Sub
	
    ''' <summary>
    ''' Same 90-call cycle as the right-fan driver: volleys i = 1 to 18, seven slots each, so at
    ''' most 126 shots per emitter per cycle.
    ''' </summary>
    Private Sub SetTeki1_1_BW_L_V7_Val0_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer

        ch_Teki1_1_BW_L_V7_Val0_0_0_cnt(Kazu0) += 1

        If m_Back_No = 3 Then
            If Kazu0 >= 41 And Kazu0 <= 43 Then
                For i = 0 To 19
                    Call SetPtn5Teki1_1_BW_L_V7_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_BW_L_V7_Val0_0_0_cnt(Kazu0) >= 90 Then
                    ch_Teki1_1_BW_L_V7_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        If m_Back_No = 5 Then
            ' Stage 5 drives emitter 34 here, matching Put; a call for another emitter only
            ' advances its counter.
            If Kazu0 = 34 Then
                For i = 0 To 19
                    Call SetPtn5Teki1_1_BW_L_V7_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_BW_L_V7_Val0_0_0_cnt(Kazu0) >= 90 Then
                    ch_Teki1_1_BW_L_V7_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
	
	
End Class
