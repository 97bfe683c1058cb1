' Spawns, steers, moves, hit-tests and draws several families of enemy bullets. Each family keeps
' its state in parallel two-dimensional arrays indexed by enemy number (0 to 64) and bullet slot
' (0 to 39), with an active flag marking live slots. Init routines park every slot and zero the
' counters. Set routines, called per frame for an enemy, advance that enemy's counter and call Put
' at fixed counter values; Put fills a free slot with a start point relative to the enemy's Px and
' Py. Move routines steer through Move_Ptn_No1, advance along the heading, retire slots leaving
' the bounds and raise ch_Jiki1_1_BonBon on a hit, and Draw routines render live slots rotated to
' their heading. Spawning, steering and drawing apply only to the stage in m_Back_No and the enemy
' indexes hard-wired per family; slots 0 to 19 form one side of a pair and 20 to 39 the other.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs once per frame over every live Val7 slot. Steering applies only on stage 2 for enemy
    ''' 56: left slots start at 218 degrees and turn by -8 then -0.9 degrees per frame, and right
    ''' slots start at 322 degrees and turn the opposite way. Since 180 - 218 = -38, which equals
    ''' 322, the two halves are mirror images about the vertical axis.
    ''' </summary>
    Private Sub MoveTeki1_1_BW_V2_Val7_0_0()
        For i = 0 To 64
            For j = 0 To 39
                If (ch_Teki1_1_BW_V2_Val7_0_0_active(i, j) = 1) Then
                    If (m_Back_No = 2) Then
                        If (i = 56) Then
                            If (j >= 0 And j <= (19 - 0)) Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val7_0_0(i, j, ((180 - 180 * 0 / 100) + 38), -8.0, -0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val7_0_0(i, j, ((180 - 180 * 0 / 100) + 142), 8.0, 0.9)
                            End If
                        End If
                    End If
                    ' The heading was updated just above, so even a slot's first step follows
                    ' KakuDo0 rather than the heading Put stored. With equal dx and dy this is a
                    ' polar step of that length along dr, in screen coordinates where positive y
                    ' points down.
                    ch_Teki1_1_BW_V2_Val7_0_0_x(i, j) += ch_Teki1_1_BW_V2_Val7_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_BW_V2_Val7_0_0_dr(i, j))
                    ch_Teki1_1_BW_V2_Val7_0_0_y(i, j) += ch_Teki1_1_BW_V2_Val7_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_BW_V2_Val7_0_0_dr(i, j))
                    ' A slot more than 330 px left or right of the play width (B640 + WG * 2), or
                    ' more than 60 px above or below B720, is sent back to the Init parking point
                    ' with zero speed and marked free, so Put can reuse it.
                    If (ch_Teki1_1_BW_V2_Val7_0_0_x(i, j) <= -330 _
                        Or ch_Teki1_1_BW_V2_Val7_0_0_x(i, j) >= (B640 + WG * 2 + 330) _
                        Or ch_Teki1_1_BW_V2_Val7_0_0_y(i, j) <= -60 _
                        Or ch_Teki1_1_BW_V2_Val7_0_0_y(i, j) >= (B720 + 60)) Then
                        ch_Teki1_1_BW_V2_Val7_0_0_x(i, j) = (B640 + 2550)
                        ch_Teki1_1_BW_V2_Val7_0_0_y(i, j) = (B720 - 10) / 2
                        ch_Teki1_1_BW_V2_Val7_0_0_dx(i, j) = 0
                        ch_Teki1_1_BW_V2_Val7_0_0_dy(i, j) = 0
                        ch_Teki1_1_BW_V2_Val7_0_0_active(i, j) = 0
                    End If
                    If (ch_Teki1_1_BW_V2_Val7_0_0_x(i, j) > 0) Then
                        ' The test runs while the ship is active and it has not yet been
                        ' flagged. The hit box is x from Px + 20 to Px + 50 and y from Py + 30 to
                        ' Py + 70, a 30 by 40 px area tested against the bullet's centre point
                        ' only.
                        If (ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_BW_V2_Val7_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 _
                                And ch_Teki1_1_BW_V2_Val7_0_0_x(i, j) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_BW_V2_Val7_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 _
                                    And ch_Teki1_1_BW_V2_Val7_0_0_y(i, j) <= ch_Jiki1_1_Py + 70) Then
                                    ' Only the flag is set here. While it stays 1, the guard above
                                    ' skips the test for the remaining slots this frame and in
                                    ' later frames.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Draws live Val7 slots of enemy 56 on stage 2 only. Each slot gets its own Graphics whose
    ''' transform rotates about the slot's rounded centre by the heading minus 90 degrees. A slot
    ''' heading straight down (dr = π/2) is drawn unrotated, and one heading up (3π/2) is turned 180
    ''' degrees.
    ''' </summary>
    Private Sub DrawTeki1_1_BW_V2_Val7_0_0(ByVal CanvasWork As Bitmap)
        If (m_Back_No = 2) Then
            For i = 56 To 56
                For j = 0 To 39
                    If (ch_Teki1_1_BW_V2_Val7_0_0_active(i, j) = 1) Then
                        Dim g As Graphics
                        Dim cMatrix = New Drawing2D.Matrix()
                        cMatrix.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val7_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_BW_V2_Val7_0_0_x(i, j)), CInt(ch_Teki1_1_BW_V2_Val7_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = cMatrix
                        ' The -11 and -25 offsets centre the 22 by 50 sprite on the slot position.
                        ' Option Strict Off lets the Double coordinates convert implicitly to the
                        ' Integer fields of Point.
                        g.DrawImage(PicSt2_Fbs1_12_Val00.Image,
                                  New Rectangle(New Point(ch_Teki1_1_BW_V2_Val7_0_0_x(i, j) - 11, ch_Teki1_1_BW_V2_Val7_0_0_y(i, j) - 25),
                                                New Size(22, 50)),
                                  New Rectangle(New Point(0, 0),
                                                New Size(22, 50)),
                                  GraphicsUnit.Pixel)
                        ' Both the Graphics and the Matrix are disposed per slot, since up to 40
                        ' of each are created every frame.
                        g.Dispose()
                        cMatrix.Dispose()
                    End If
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Resets every Val8 slot of all 65 enemies to the parking point (B640 + 2550, (B720 - 10) /
    ''' 2), with zero motion, and marks it inactive. The spawn counter reset sits in the outer loop,
    ''' so it runs once per enemy.
    ''' </summary>
    Private Sub InitTeki1_1_BW_V2_Val8_0_0()
        For i = 0 To 64
            For j = 0 To 39
                ch_Teki1_1_BW_V2_Val8_0_0_x(i, j) = (B640 + 2550)
                ch_Teki1_1_BW_V2_Val8_0_0_y(i, j) = (B720 - 10) / 2
                ch_Teki1_1_BW_V2_Val8_0_0_dx(i, j) = 0
                ch_Teki1_1_BW_V2_Val8_0_0_dy(i, j) = 0
                ch_Teki1_1_BW_V2_Val8_0_0_dr(i, j) = 0
                ch_Teki1_1_BW_V2_Val8_0_0_drt(i, j) = 0
                ch_Teki1_1_BW_V2_Val8_0_0_acnt(i, j) = 0
                ch_Teki1_1_BW_V2_Val8_0_0_stf(i, j) = 0
                ch_Teki1_1_BW_V2_Val8_0_0_bonbon(i, j) = 0
                ch_Teki1_1_BW_V2_Val8_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_BW_V2_Val8_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_BW_V2_Val8_0_0_cnt(i) = 0
        Next
    End Sub

    ''' <summary>
    ''' Arms one slot only if it is free, so a call for a live slot changes nothing. Start points
    ''' are set only for stage 2 and enemy 56. Otherwise the slot keeps its current position, such
    ''' as the parking point left by Init or by a despawn.
    ''' </summary>
    Private Sub PutTeki1_1_BW_V2_Val8_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_BW_V2_Val8_0_0_active(Kazu0, Kazu1) = 0) Then
            If (m_Back_No = 2) Then
                If (Kazu0 = 56) Then
                    If (Kazu1 >= 0 And Kazu1 <= (19 - 0)) Then
                        ' Left slots start at Px - 128 - 2.8 * Rt1_2 - 2 * Rt1_3, and right slots
                        ' at Px + 158 plus the same two terms. The pair therefore always sits
                        ' symmetrically about Px + 15, and both start at Py - 277.
                        ch_Teki1_1_BW_V2_Val8_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 32 - 47 _
                                                                   - 2.8 * ch_Teki1_1_Rt1_2(Kazu0) _
                                                                   - 2 * ch_Teki1_1_Rt1_3(Kazu0) _
                                                                   - (61 - 12)
                        ch_Teki1_1_BW_V2_Val8_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - (126 + 69)
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_BW_V2_Val8_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 32 + 47 _
                                                                   + 2.8 * ch_Teki1_1_Rt1_2(Kazu0) _
                                                                   + 2 * ch_Teki1_1_Rt1_3(Kazu0) _
                                                                   + (61 - 12) + 94
                        ch_Teki1_1_BW_V2_Val8_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - (126 + 69)
                    End If
                End If
            End If
            If (Kazu1 >= 0 And Kazu1 <= 39) Then
                ' Sets a speed of 14 px per frame. Because MoveTeki calls Move_Ptn_No1 before
                ' stepping, the 3π/2 heading set below is replaced before the first move for enemy
                ' 56 on stage 2.
                ch_Teki1_1_BW_V2_Val8_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_BW_V2_Val8_0_0_dy(Kazu0, Kazu1) = 14
            End If
            If (Kazu1 >= 0 And Kazu1 <= 39) Then
                ch_Teki1_1_BW_V2_Val8_0_0_dr(Kazu0, Kazu1) = 4.71238898038469
            End If
            ' Zeroing drt makes the next Move_Ptn_No1 call begin the steering cycle at its first
            ' phase, snapping the heading to the start angle.
            ch_Teki1_1_BW_V2_Val8_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val8_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val8_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_V2_Val8_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val8_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val8_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Fires pair i (slot i and its partner 20 + i) on the frame the enemy's counter equals 5 * i,
    ''' giving one pair every 5 frames.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_BW_V2_Val8_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_BW_V2_Val8_0_0_cnt(Kazu0) = (5 * i)) Then
            Call PutTeki1_1_BW_V2_Val8_0_0(Kazu0, i)
            Call PutTeki1_1_BW_V2_Val8_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Works like the 5-frame pattern but matches counter 4 * i, so pairs come every 4 frames.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_BW_V2_Val8_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_BW_V2_Val8_0_0_cnt(Kazu0) = (4 * i)) Then
            Call PutTeki1_1_BW_V2_Val8_0_0(Kazu0, i)
            Call PutTeki1_1_BW_V2_Val8_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Called once per frame per enemy. The counter is raised before the checks and reset only
    ''' after them, at 76, so the tested values run 1 to 76. The multiples of 5 in that range are 5
    ''' to 75, so pairs 1 to 15 fire in each 76-frame cycle. For other stages or enemies the counter
    ''' still rises each call but is not reset here.
    ''' </summary>
    Private Sub SetTeki1_1_BW_V2_Val8_0_0(ByVal Kazu0 As Integer)
        ch_Teki1_1_BW_V2_Val8_0_0_cnt(Kazu0) += 1
        If (m_Back_No = 2) Then
            If (Kazu0 = 56) Then
                For i = 0 To 19
                    Call SetPtn5Teki1_1_BW_V2_Val8_0_0(Kazu0, i)
                Next
                If (ch_Teki1_1_BW_V2_Val8_0_0_cnt(Kazu0) >= 76) Then
                    ch_Teki1_1_BW_V2_Val8_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Steering schedule driven by the per-slot frame counter drt. Frames 1 to 3 snap the heading
    ''' to KakuDo0 degrees, frames 4 to 23 add KakuDo1 degrees per frame, and frames 24 to 400 add
    ''' KakuDo2. At frame 401 the heading is left unchanged and drt returns to 0, so the next call
    ''' snaps again. Example: 282 - 8 × 20 = 122 degrees at frame 23.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_BW_V2_Val8_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_BW_V2_Val8_0_0_drt(ie0, ie1) += 1
        If (ch_Teki1_1_BW_V2_Val8_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_V2_Val8_0_0_drt(ie0, ie1) <= 3) Then
            ch_Teki1_1_BW_V2_Val8_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If (ch_Teki1_1_BW_V2_Val8_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_V2_Val8_0_0_drt(ie0, ie1) <= 23) Then
            ch_Teki1_1_BW_V2_Val8_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If (ch_Teki1_1_BW_V2_Val8_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_V2_Val8_0_0_drt(ie0, ie1) <= 400) Then
            ch_Teki1_1_BW_V2_Val8_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        If (ch_Teki1_1_BW_V2_Val8_0_0_drt(ie0, ie1) >= 401) Then
            ch_Teki1_1_BW_V2_Val8_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    ''' <summary>
    ''' Same per-frame flow as the Val7 routine. Left slots start at 282 degrees and right slots at
    ''' 258, mirror images about the vertical since 180 - 282 = -102, which equals 258.
    ''' </summary>
    Private Sub MoveTeki1_1_BW_V2_Val8_0_0()
        For i = 0 To 64
            For j = 0 To 39
                If (ch_Teki1_1_BW_V2_Val8_0_0_active(i, j) = 1) Then
                    If (m_Back_No = 2) Then
                        If (i = 56) Then
                            If (j >= 0 And j <= (19 - 0)) Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val8_0_0(i, j, ((180 - 180 * 0 / 100) + 102), -8.0, -0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_BW_V2_Val8_0_0(i, j, ((180 - 180 * 0 / 100) + 78), 8.0, 0.9)
                            End If
                        End If
                    End If
                    ' Worked step: at 282 degrees and speed 14, a left slot moves 14 × cos(282°) ≈
                    ' +2.9 in x and 14 × sin(282°) ≈ -13.7 in y, so it heads mostly upward.
                    ch_Teki1_1_BW_V2_Val8_0_0_x(i, j) += ch_Teki1_1_BW_V2_Val8_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_BW_V2_Val8_0_0_dr(i, j))
                    ch_Teki1_1_BW_V2_Val8_0_0_y(i, j) += ch_Teki1_1_BW_V2_Val8_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_BW_V2_Val8_0_0_dr(i, j))
                    If (ch_Teki1_1_BW_V2_Val8_0_0_x(i, j) <= -330 _
                        Or ch_Teki1_1_BW_V2_Val8_0_0_x(i, j) >= (B640 + WG * 2 + 330) _
                        Or ch_Teki1_1_BW_V2_Val8_0_0_y(i, j) <= -60 _
                        Or ch_Teki1_1_BW_V2_Val8_0_0_y(i, j) >= (B720 + 60)) Then
                        ch_Teki1_1_BW_V2_Val8_0_0_x(i, j) = (B640 + 2550)
                        ch_Teki1_1_BW_V2_Val8_0_0_y(i, j) = (B720 - 10) / 2
                        ch_Teki1_1_BW_V2_Val8_0_0_dx(i, j) = 0
                        ch_Teki1_1_BW_V2_Val8_0_0_dy(i, j) = 0
                        ch_Teki1_1_BW_V2_Val8_0_0_active(i, j) = 0
                    End If
                    ' Slots at x ≤ 0 skip the player test. The hit box matches the one used by the
                    ' Val7 routine.
                    If (ch_Teki1_1_BW_V2_Val8_0_0_x(i, j) > 0) Then
                        If (ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_BW_V2_Val8_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 _
                                And ch_Teki1_1_BW_V2_Val8_0_0_x(i, j) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_BW_V2_Val8_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 _
                                    And ch_Teki1_1_BW_V2_Val8_0_0_y(i, j) <= ch_Jiki1_1_Py + 70) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Draws live Val8 slots of enemy 56 on stage 2 with the same 22 by 50 sprite and rotation rule
    ''' as Val7. For example, at 282 degrees the rotation is 282 - 90 = 192 degrees.
    ''' </summary>
    Private Sub DrawTeki1_1_BW_V2_Val8_0_0(ByVal CanvasWork As Bitmap)
        If (m_Back_No = 2) Then
            For i = 56 To 56
                For j = 0 To 39
                    If (ch_Teki1_1_BW_V2_Val8_0_0_active(i, j) = 1) Then
                        Dim g As Graphics
                        Dim cMatrix = New Drawing2D.Matrix()
                        cMatrix.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val8_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_BW_V2_Val8_0_0_x(i, j)), CInt(ch_Teki1_1_BW_V2_Val8_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = cMatrix
                        g.DrawImage(PicSt2_Fbs1_12_Val00.Image,
                                  New Rectangle(New Point(ch_Teki1_1_BW_V2_Val8_0_0_x(i, j) - 11, ch_Teki1_1_BW_V2_Val8_0_0_y(i, j) - 25),
                                                New Size(22, 50)),
                                  New Rectangle(New Point(0, 0),
                                                New Size(22, 50)),
                                  GraphicsUnit.Pixel)
                        g.Dispose()
                        cMatrix.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same reset as the Val8 Init, applied to the L family's arrays and per-enemy counters.
    ''' </summary>
    Private Sub InitTeki1_1_BW_L_V2_Val0_0_0()
        For i = 0 To 64
            For j = 0 To 39
                ch_Teki1_1_BW_L_V2_Val0_0_0_x(i, j) = (B640 + 2550)
                ch_Teki1_1_BW_L_V2_Val0_0_0_y(i, j) = (B720 - 10) / 2
                ch_Teki1_1_BW_L_V2_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_BW_L_V2_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_BW_L_V2_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_BW_L_V2_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_BW_L_V2_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_BW_L_V2_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_BW_L_V2_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_BW_L_V2_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_BW_L_V2_Val0_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_BW_L_V2_Val0_0_0_cnt(i) = 0
        Next
    End Sub
    ''' <summary>
    ''' Arms a free L slot for enemies 41 to 43 on stage 3. The start point, x = Px - 15 + 5.4 *
    ''' Rt1_10 and y = Py - 308, does not depend on the slot index. A pair spawned together
    ''' therefore starts at one point and separates only through its headings.
    ''' </summary>
    Private Sub PutTeki1_1_BW_L_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_BW_L_V2_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            If (m_Back_No = 3) Then
                If (Kazu0 >= 41 And Kazu0 <= 43) Then
                    ch_Teki1_1_BW_L_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 _
                                                                  + 5.4 * ch_Teki1_1_Rt1_10(Kazu0)
                    ch_Teki1_1_BW_L_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 91 - 12 - (126 + (-4 + 9) + (19 - 12) + (19 - 12) + (19 - 12) + 38)
                End If
            End If
            ' Sets a speed of 10 px per frame, slower than the 14 of Val8. The heading set below
            ' is replaced on the first Move call for the stage and enemies handled there.
            ch_Teki1_1_BW_L_V2_Val0_0_0_dx(Kazu0, Kazu1) = 10
            ch_Teki1_1_BW_L_V2_Val0_0_0_dy(Kazu0, Kazu1) = 10
            ch_Teki1_1_BW_L_V2_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469
            ch_Teki1_1_BW_L_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_L_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_L_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_L_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_L_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_L_V2_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Fires only slot i, with no partner, when the counter equals i + 3 * i, that is 4 * i.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_BW_L_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_BW_L_V2_Val0_0_0_cnt(Kazu0) = (i + 3 * i)) Then
            Call PutTeki1_1_BW_L_V2_Val0_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Fires slot i and slot 20 + i together when the counter equals 5 * i.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_BW_L_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_BW_L_V2_Val0_0_0_cnt(Kazu0) = (5 * i)) Then
            Call PutTeki1_1_BW_L_V2_Val0_0_0(Kazu0, i)
            Call PutTeki1_1_BW_L_V2_Val0_0_0(Kazu0, (20 + i))
        End If
    End Sub
    ''' <summary>
    ''' Counter values tested run 1 to 90 before the reset, so the multiples of 5 are 5 to 90 and
    ''' pairs 1 to 18 fire per cycle. Enemies 41, 42 and 43 each keep their own counter, so their
    ''' cycles run independently.
    ''' </summary>
    Private Sub SetTeki1_1_BW_L_V2_Val0_0_0(ByVal Kazu0 As Integer)
        ch_Teki1_1_BW_L_V2_Val0_0_0_cnt(Kazu0) += 1
        If (m_Back_No = 3) Then
            If (Kazu0 >= 41 And Kazu0 <= 43) Then
                For i = 0 To 19
                    Call SetPtn5Teki1_1_BW_L_V2_Val0_0_0(Kazu0, i)
                Next
                If (ch_Teki1_1_BW_L_V2_Val0_0_0_cnt(Kazu0) >= 90) Then
                    ch_Teki1_1_BW_L_V2_Val0_0_0_cnt(Kazu0) = 0 'リセット
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same three-phase schedule as the Val8 version: snap to KakuDo0 for frames 1 to 3, turn by
    ''' KakuDo1 for frames 4 to 23, turn by KakuDo2 for frames 24 to 400, then restart after 401.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_BW_L_V2_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_BW_L_V2_Val0_0_0_drt(ie0, ie1) += 1
        If (ch_Teki1_1_BW_L_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_L_V2_Val0_0_0_drt(ie0, ie1) <= 3) Then
            ch_Teki1_1_BW_L_V2_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If (ch_Teki1_1_BW_L_V2_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_L_V2_Val0_0_0_drt(ie0, ie1) <= 23) Then
            ch_Teki1_1_BW_L_V2_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If (ch_Teki1_1_BW_L_V2_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_L_V2_Val0_0_0_drt(ie0, ie1) <= 400) Then
            ch_Teki1_1_BW_L_V2_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        If (ch_Teki1_1_BW_L_V2_Val0_0_0_drt(ie0, ie1) >= 401) Then
            ch_Teki1_1_BW_L_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    ''' <summary>
    ''' Both halves start at nearly the same heading, 250 and 242 degrees, and turn the same way, by
    ''' -8 then -0.1 degrees per frame. Each pair therefore keeps a fixed 8 degree spread instead of
    ''' mirroring. A left slot reaches 250 - 160 = 90 degrees, straight down, at frame 23, and a
    ''' right slot reaches 82 degrees.
    ''' </summary>
    Private Sub MoveTeki1_1_BW_L_V2_Val0_0_0()
        For i = 0 To 64
            For j = 0 To 39
                If (ch_Teki1_1_BW_L_V2_Val0_0_0_active(i, j) = 1) Then
                    If (m_Back_No = 3) Then
                        If (i >= 41 And i <= 43) Then

                            If (j >= 0 And j <= (19 - 0)) Then
                                Call Move_Ptn_No1_Teki1_1_BW_L_V2_Val0_0_0(i, j, ((180 - 180 * 0 / 100) + 70), -8.0, -0.1)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_BW_L_V2_Val0_0_0(i, j, ((180 - 180 * 0 / 100) + 62), -8.0, -0.1)
                            End If
                        End If
                    End If
                    ch_Teki1_1_BW_L_V2_Val0_0_0_x(i, j) += ch_Teki1_1_BW_L_V2_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_BW_L_V2_Val0_0_0_dr(i, j))
                    ch_Teki1_1_BW_L_V2_Val0_0_0_y(i, j) += ch_Teki1_1_BW_L_V2_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_BW_L_V2_Val0_0_0_dr(i, j))
                    ' The horizontal margin here is 130 px beyond the play width, narrower than
                    ' the 330 px used for Val7 and Val8.
                    If (ch_Teki1_1_BW_L_V2_Val0_0_0_x(i, j) <= -130 _
                        Or ch_Teki1_1_BW_L_V2_Val0_0_0_x(i, j) >= (B640 + WG * 2 + 130) _
                        Or ch_Teki1_1_BW_L_V2_Val0_0_0_y(i, j) <= -60 _
                        Or ch_Teki1_1_BW_L_V2_Val0_0_0_y(i, j) >= (B720 + 60)) Then
                        ch_Teki1_1_BW_L_V2_Val0_0_0_x(i, j) = (B640 + 2550)
                        ch_Teki1_1_BW_L_V2_Val0_0_0_y(i, j) = (B720 - 10) / 2
                        ch_Teki1_1_BW_L_V2_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_BW_L_V2_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_BW_L_V2_Val0_0_0_active(i, j) = 0
                    End If
                    ' Slots at x ≤ 0 are not tested against the player. The hit box and flag
                    ' handling match the Val7 and Val8 routines.
                    If (ch_Teki1_1_BW_L_V2_Val0_0_0_x(i, j) > 0) Then
                        If (ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_BW_L_V2_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 _
                                And ch_Teki1_1_BW_L_V2_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_BW_L_V2_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 _
                                    And ch_Teki1_1_BW_L_V2_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Draws live L slots of enemies 41 to 43 on stage 3. A 20 by 44 sprite is centred by the -10
    ''' and -22 offsets and rotated by the heading minus 90 degrees about the slot.
    ''' </summary>
    Private Sub DrawTeki1_1_BW_L_V2_Val0_0_0(ByVal CanvasWork As Bitmap)
        If (m_Back_No = 3) Then
            For i = 41 To 43
                For j = 0 To 39
                    If (ch_Teki1_1_BW_L_V2_Val0_0_0_active(i, j) = 1) Then
                        Dim g As Graphics
                        Dim cMatrix = New Drawing2D.Matrix()
                        cMatrix.RotateAt(CInt(-90 + ch_Teki1_1_BW_L_V2_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_BW_L_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_BW_L_V2_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = cMatrix
                        g.DrawImage(PicSt3_Sfs2_13_Val00.Image,
                                  New Rectangle(New Point(ch_Teki1_1_BW_L_V2_Val0_0_0_x(i, j) - 10, ch_Teki1_1_BW_L_V2_Val0_0_0_y(i, j) - 22),
                                                New Size(20, 44)),
                                  New Rectangle(New Point(0, 0),
                                                New Size(20, 44)),
                                  GraphicsUnit.Pixel)
                        g.Dispose()
                        cMatrix.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Resets every R slot and each enemy's R counter the same way the other Init routines do,
    ''' parking slots off to the right at mid-height.
    ''' </summary>
    Private Sub InitTeki1_1_BW_R_V2_Val0_0_0()
        For i = 0 To 64
            For j = 0 To 39
                ch_Teki1_1_BW_R_V2_Val0_0_0_x(i, j) = (B640 + 2550)
                ch_Teki1_1_BW_R_V2_Val0_0_0_y(i, j) = (B720 - 10) / 2
                ch_Teki1_1_BW_R_V2_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_BW_R_V2_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_BW_R_V2_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_BW_R_V2_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_BW_R_V2_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_BW_R_V2_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_BW_R_V2_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_BW_R_V2_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_BW_R_V2_Val0_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_BW_R_V2_Val0_0_0_cnt(i) = 0
        Next
    End Sub
    ''' <summary>
    ''' Matches the L Put in every field except the start x, which adds 60 px. An L slot and an R
    ''' slot of the same enemy therefore start 60 px apart at the same height, Py - 308, with the
    ''' same speed of 10 and the same initial heading.
    ''' </summary>
    Private Sub PutTeki1_1_BW_R_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_BW_R_V2_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            If (m_Back_No = 3) Then
                If (Kazu0 >= 41 And Kazu0 <= 43) Then
                    ch_Teki1_1_BW_R_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 _
                                                                  + 5.4 * ch_Teki1_1_Rt1_10(Kazu0) + 60
                    ch_Teki1_1_BW_R_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 91 - 12 - (126 + (-4 + 9) + (19 - 12) + (19 - 12) + (19 - 12) + 38)
                End If
            End If
            ch_Teki1_1_BW_R_V2_Val0_0_0_dx(Kazu0, Kazu1) = 10
            ch_Teki1_1_BW_R_V2_Val0_0_0_dy(Kazu0, Kazu1) = 10
            ch_Teki1_1_BW_R_V2_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469
            ch_Teki1_1_BW_R_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_R_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_R_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_R_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_R_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_R_V2_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

End Class
