' Drives enemy bullet pools held in parallel 2D arrays indexed by enemy row and bullet slot: two
' mirrored curving fans (C_L_V4 and C_R_V4) and a straight stream (C_V5). On each call, a Set
' routine advances a per-row counter. Through SetPtn5 it then calls Put whenever the counter hits
' a multiple of 5, filling one slot in each 20-slot group. Put places the bullet relative to the
' enemy's ch_Teki1_1_Px/Py and sets its speed and heading. For V4, Move steers by a per-bullet
' tick timer, advances the position, parks bullets that leave the field and sets ch_Jiki1_1_BonBon
' on a player hit, and Draw renders rotated sprites. m_Back_No gates which rows fire, and an idle
' slot sits at x = B640 + 2550 with zero speed.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The counter advances only while m_Back_No is 4, but only row 25 gets the launch scan and the
    ''' wrap back to 0 at 95, so other rows' counters just keep rising.
    ''' </summary>
    Private Sub SetTeki1_1_C_L_V4_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No = 4 Then
            ch_Teki1_1_C_L_V4_Val0_0_0_cnt(Kazu0) += 1
            If Kazu0 = 25 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_L_V4_Val0_0_0(Kazu0, i)
                Next
                ' The reset comes after the scan, so the tick that reaches 95 still launches
                ' before the cycle restarts from 1 on the next call.
                If ch_Teki1_1_C_L_V4_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_C_L_V4_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets the heading in one step, converting whole degrees to radians, and leaves the drt timer
    ''' untouched.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_L_V4_1_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer)
        ch_Teki1_1_C_L_V4_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
    End Sub
    ''' <summary>
    ''' Three-phase steering driven by the per-bullet drt tick. Ticks 1–11 hold the heading at
    ''' KakuDo0. Ticks 12–74 turn it by KakuDo1 degrees per tick (63 ticks), and ticks 75–400 turn
    ''' it by KakuDo2 (326 ticks). With -0.9 in both phases the bullet turns 56.7° and then a
    ''' further 293.4°.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_L_V4_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, _
                                                     ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_C_L_V4_Val0_0_0_drt(ie0, ie1) += 1
        ' KakuDo0 is an Integer, so fractional caller angles such as 90 - 1.5 * Rt1_2 arrive
        ' already rounded to whole degrees.
        If ch_Teki1_1_C_L_V4_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_L_V4_Val0_0_0_drt(ie0, ie1) <= 11 Then ch_Teki1_1_C_L_V4_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        If ch_Teki1_1_C_L_V4_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_L_V4_Val0_0_0_drt(ie0, ie1) <= 74 Then ch_Teki1_1_C_L_V4_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        If ch_Teki1_1_C_L_V4_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_L_V4_Val0_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_C_L_V4_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        ' Resetting to 0 rather than 1 means the next call's increment lands on 1 and re-enters
        ' the hold phase at KakuDo0.
        If ch_Teki1_1_C_L_V4_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_C_L_V4_Val0_0_0_drt(ie0, ie1) = 0
    End Sub
    ''' <summary>
    ''' Steering runs before the position step, so a heading change takes effect in the same pass.
    ''' </summary>
    Private Sub MoveTeki1_1_C_L_V4_Val0_0_0()
        For ie0 = 0 To 64
            For ie1 = 0 To 79
                If ch_Teki1_1_C_L_V4_Val0_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No = 4 Then
                        If ie0 = 25 Then
                            ' The four 20-slot groups form one fan. With Rt1_2 = 10 the launch
                            ' angles are 75°, 90°, 105° and 120°, and each then turns -0.9° per
                            ' tick.
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_C_L_V4_Val0_0_0(ie0, ie1, 90 - 1.5 * ch_Teki1_1_Rt1_2(ie0), -0.9, -0.9)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_C_L_V4_Val0_0_0(ie0, ie1, 90, -0.9, -0.9)
                            If ie1 >= 40 And ie1 <= 59 Then Move_Ptn_No1_Teki1_1_C_L_V4_Val0_0_0(ie0, ie1, 90 + 1.5 * ch_Teki1_1_Rt1_2(ie0), -0.9, -0.9)
                            If ie1 >= 60 And ie1 <= 79 Then Move_Ptn_No1_Teki1_1_C_L_V4_Val0_0_0(ie0, ie1, 90 + 3 * ch_Teki1_1_Rt1_2(ie0), -0.9, -0.9)
                        End If
                    End If
                    ' Each axis steps by its speed times the heading's cosine or sine. In y-down
                    ' screen coordinates 90° moves straight down: with dx = dy = 13 at 90°, Δx ≈ 0
                    ' and Δy = 13.
                    ch_Teki1_1_C_L_V4_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_C_L_V4_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_C_L_V4_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_C_L_V4_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_C_L_V4_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_C_L_V4_Val0_0_0_dr(ie0, ie1))
                    ' The bounds allow a margin past the playfield: 130 px outside 0 and B640 +
                    ' 2·WG horizontally, 60 px outside 0 and B720 vertically.
                    If ch_Teki1_1_C_L_V4_Val0_0_0_x(ie0, ie1) <= -130 Or ch_Teki1_1_C_L_V4_Val0_0_0_x(ie0, ie1) >= B640 + WG * 2 + 130 _
                        Or ch_Teki1_1_C_L_V4_Val0_0_0_y(ie0, ie1) <= -60 Or ch_Teki1_1_C_L_V4_Val0_0_0_y(ie0, ie1) >= B720 + 60 _
            Then
                        ' A bullet leaving the field is parked at the same idle position and zero
                        ' speed the Init routines in this class use. Clearing active lets Put
                        ' reuse the slot.
                        ch_Teki1_1_C_L_V4_Val0_0_0_x(ie0, ie1) = B640 + 2550
                        ch_Teki1_1_C_L_V4_Val0_0_0_y(ie0, ie1) = (B720 - 10) / 2
                        ch_Teki1_1_C_L_V4_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_C_L_V4_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_C_L_V4_Val0_0_0_active(ie0, ie1) = 0
                    End If
                    ' The hit box is relative to the player's origin: x from Px+20 to Px+50 and y
                    ' from Py+30 to Py+70, inclusive. Only the bullet's centre point is tested,
                    ' not its 32 × 50 sprite.
                    If ch_Teki1_1_C_L_V4_Val0_0_0_x(ie0, ie1) > 0 Then
                        ' The test is skipped when the player is inactive or already marked
                        ' hit.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_C_L_V4_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_L_V4_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_L_V4_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_L_V4_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the player flag is set; the bullet stays active and
                                    ' keeps moving.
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
    ''' Only row 25 on background 4 is drawn, while Move advances every active slot.
    ''' </summary>
    Private Sub DrawTeki1_1_C_L_V4_Val0_0_0(CanvasWork As Bitmap)
        If m_Back_No = 4 Then
            For ie0 = 25 To 25
                For ie1 = 0 To 79
                    If ch_Teki1_1_C_L_V4_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim mx As New System.Drawing.Drawing2D.Matrix()
                        ' The sprite's rest orientation points down, hence the -90: a 90° heading
                        ' gives no rotation, and 120° rotates the image 30° about the bullet
                        ' centre. CInt rounds the angle to whole degrees, and the Double
                        ' coordinates are narrowed to integers for the Point.
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_C_L_V4_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New System.Drawing.Point(ch_Teki1_1_C_L_V4_Val0_0_0_x(ie0, ie1), ch_Teki1_1_C_L_V4_Val0_0_0_y(ie0, ie1)))
                        ' A fresh Graphics is created and disposed for each bullet, so each draw's
                        ' transform is this bullet's matrix alone.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mx
                        ' The 32 × 50 source is placed with its top-left at (x-16, y-25), which
                        ' centres it on the rotation point.
                        g.DrawImage(PicSt4_Sfs1_4_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_L_V4_Val0_0_0_x(ie0, ie1) - 16, ch_Teki1_1_C_L_V4_Val0_0_0_y(ie0, ie1) - 25), New Size(32, 50)), New Rectangle(New Point(0, 0), New Size(32, 50)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()
                    End If
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Puts all 65 × 80 slots into the idle state (parked at x = B640 + 2550, y = (B720 - 10) / 2,
    ''' still, timers cleared, inactive) and zeroes each row's launch counter.
    ''' </summary>
    Private Sub InitTeki1_1_C_R_V4_Val0_0_0()
        For ie0 = 0 To 64
            For ie1 = 0 To 79
                ch_Teki1_1_C_R_V4_Val0_0_0_x(ie0, ie1) = B640 + 2550
                ch_Teki1_1_C_R_V4_Val0_0_0_y(ie0, ie1) = (B720 - 10) / 2
                ch_Teki1_1_C_R_V4_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_C_R_V4_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_C_R_V4_Val0_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_C_R_V4_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_C_R_V4_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_C_R_V4_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_C_R_V4_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_C_R_V4_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_C_R_V4_Val0_0_0_active(ie0, ie1) = 0
            Next
            ch_Teki1_1_C_R_V4_Val0_0_0_cnt(ie0) = 0
        Next
    End Sub
    ''' <summary>
    ''' Only an inactive slot is filled, so launching a slot that is still in flight does nothing.
    ''' </summary>
    Private Sub PutTeki1_1_C_R_V4_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_C_R_V4_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 4 Then
                If Kazu0 = 25 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The constant terms reduce to a pivot at x = Px + 60 + 1.4·Rt1_2 +
                        ' 4.8·Rt1_3, y = Py + 55. Each bullet starts 220 px from that pivot along
                        ' its group's launch angle, so group 20–39 starts at roughly (pivot x, Py
                        ' + 275).
                        ch_Teki1_1_C_R_V4_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 + 45 + 1.4 * ch_Teki1_1_Rt1_2(Kazu0) + 4.8 * ch_Teki1_1_Rt1_3(Kazu0) + 25 + 20 + 220 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_2(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_R_V4_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 + 156 + 220 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_2(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_R_V4_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 + 45 + 1.4 * ch_Teki1_1_Rt1_2(Kazu0) + 4.8 * ch_Teki1_1_Rt1_3(Kazu0) + 25 + 20 + 220 * Math.Cos(90 * Math.PI / 180)
                        ch_Teki1_1_C_R_V4_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 + 156 + 220 * Math.Sin(90 * Math.PI / 180)
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_C_R_V4_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 + 45 + 1.4 * ch_Teki1_1_Rt1_2(Kazu0) + 4.8 * ch_Teki1_1_Rt1_3(Kazu0) + 25 + 20 + 220 * Math.Cos((90 - 1.5 * ch_Teki1_1_Rt1_2(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_R_V4_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 + 156 + 220 * Math.Sin((90 - 1.5 * ch_Teki1_1_Rt1_2(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 60 And Kazu1 <= 79 Then
                        ch_Teki1_1_C_R_V4_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 + 45 + 1.4 * ch_Teki1_1_Rt1_2(Kazu0) + 4.8 * ch_Teki1_1_Rt1_3(Kazu0) + 25 + 20 + 220 * Math.Cos((90 - 3 * ch_Teki1_1_Rt1_2(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_R_V4_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 + 156 + 220 * Math.Sin((90 - 3 * ch_Teki1_1_Rt1_2(Kazu0)) * Math.PI / 180)
                    End If
                    ' This 90° heading lasts only until the first Move call, whose hold phase
                    ' replaces it with the group angle.
                    ch_Teki1_1_C_R_V4_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
                End If
            End If
            ' This branch runs for every valid slot, so speed is 13 on both axes whichever branch
            ' placed the bullet.
            If Kazu1 >= 0 And Kazu1 <= 79 Then
                ch_Teki1_1_C_R_V4_Val0_0_0_dx(Kazu0, Kazu1) = 13
                ch_Teki1_1_C_R_V4_Val0_0_0_dy(Kazu0, Kazu1) = 13
            End If
            ch_Teki1_1_C_R_V4_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V4_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ' When the position branch above is skipped, the slot still activates at whatever
            ' position and heading it last held.
            ch_Teki1_1_C_R_V4_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_R_V4_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V4_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V4_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Launches one bullet into each of the four 20-slot angle groups when the row counter equals
    ''' 5·i. Counter 5 launches slots 1, 21, 41 and 61; counter 95 launches 19, 39, 59 and 79.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_R_V4_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_R_V4_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_C_R_V4_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_R_V4_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_R_V4_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_C_R_V4_Val0_0_0(Kazu0, 60 + i)
        End If
    End Sub
    ''' <summary>
    ''' The same four-group launch, spaced on multiples of 3 instead of 5.
    ''' </summary>
    Private Sub SetPtn3Teki1_1_C_R_V4_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_R_V4_Val0_0_0_cnt(Kazu0) = 3 * i Then
            PutTeki1_1_C_R_V4_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_R_V4_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_R_V4_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_C_R_V4_Val0_0_0(Kazu0, 60 + i)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the left launcher: the counter moves only on background 4, and only row 25 scans the
    ''' 20 pattern indices and wraps at 95.
    ''' </summary>
    Private Sub SetTeki1_1_C_R_V4_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No = 4 Then
            ch_Teki1_1_C_R_V4_Val0_0_0_cnt(Kazu0) += 1
            If Kazu0 = 25 Then
                ' Each pattern call compares the counter with its own multiple of 5, so one tick
                ' launches at most one set of four. Because the increment comes first, the counter
                ' seen here runs from 1 to 95.
                For i = 0 To 19
                    SetPtn5Teki1_1_C_R_V4_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_R_V4_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_C_R_V4_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Right-hand copy of the one-step heading set.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_R_V4_1_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer)
        ch_Teki1_1_C_R_V4_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
    End Sub
    ''' <summary>
    ''' The same three-phase steering as the left version; callers pass +0.9 here, so bullets curve
    ''' the opposite way.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_R_V4_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, _
                                                     ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_C_R_V4_Val0_0_0_drt(ie0, ie1) += 1
        ' The first Move after Put lands here with drt = 1, replacing Put's 90° with the group
        ' angle for 11 ticks.
        If ch_Teki1_1_C_R_V4_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_R_V4_Val0_0_0_drt(ie0, ie1) <= 11 Then ch_Teki1_1_C_R_V4_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        If ch_Teki1_1_C_R_V4_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_R_V4_Val0_0_0_drt(ie0, ie1) <= 74 Then ch_Teki1_1_C_R_V4_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        If ch_Teki1_1_C_R_V4_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_R_V4_Val0_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_C_R_V4_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        If ch_Teki1_1_C_R_V4_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_C_R_V4_Val0_0_0_drt(ie0, ie1) = 0
    End Sub
    Private Sub MoveTeki1_1_C_R_V4_Val0_0_0()
        For ie0 = 0 To 64
            For ie1 = 0 To 79
                If ch_Teki1_1_C_R_V4_Val0_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No = 4 Then
                        If ie0 = 25 Then
                            ' With Rt1_2 = 10 the launch angles are 105°, 90°, 75° and 60°. These
                            ' match the angles Put used to place each group around the pivot, and
                            ' each then turns +0.9° per tick.
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_C_R_V4_Val0_0_0(ie0, ie1, 90 + 1.5 * ch_Teki1_1_Rt1_2(ie0), 0.9, 0.9)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_C_R_V4_Val0_0_0(ie0, ie1, 90, 0.9, 0.9)
                            If ie1 >= 40 And ie1 <= 59 Then Move_Ptn_No1_Teki1_1_C_R_V4_Val0_0_0(ie0, ie1, 90 - 1.5 * ch_Teki1_1_Rt1_2(ie0), 0.9, 0.9)
                            If ie1 >= 60 And ie1 <= 79 Then Move_Ptn_No1_Teki1_1_C_R_V4_Val0_0_0(ie0, ie1, 90 - 3 * ch_Teki1_1_Rt1_2(ie0), 0.9, 0.9)
                        End If
                    End If
                    ch_Teki1_1_C_R_V4_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_C_R_V4_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_C_R_V4_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_C_R_V4_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_C_R_V4_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_C_R_V4_Val0_0_0_dr(ie0, ie1))
                    ' Bounds, parking and the player hit test below are the same as in the left
                    ' mover.
                    If ch_Teki1_1_C_R_V4_Val0_0_0_x(ie0, ie1) <= -130 Or ch_Teki1_1_C_R_V4_Val0_0_0_x(ie0, ie1) >= B640 + WG * 2 + 130 _
                        Or ch_Teki1_1_C_R_V4_Val0_0_0_y(ie0, ie1) <= -60 Or ch_Teki1_1_C_R_V4_Val0_0_0_y(ie0, ie1) >= B720 + 60 _
            Then
                        ch_Teki1_1_C_R_V4_Val0_0_0_x(ie0, ie1) = B640 + 2550
                        ch_Teki1_1_C_R_V4_Val0_0_0_y(ie0, ie1) = (B720 - 10) / 2
                        ch_Teki1_1_C_R_V4_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_C_R_V4_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_C_R_V4_Val0_0_0_active(ie0, ie1) = 0
                    End If
                    If ch_Teki1_1_C_R_V4_Val0_0_0_x(ie0, ie1) > 0 Then
                        ' A hit flags the player only when the player is active and not already
                        ' hit; nothing in this routine clears the flag.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_C_R_V4_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_R_V4_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_R_V4_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_R_V4_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Uses the same sprite, rotation of -90 plus the heading in degrees about the bullet centre,
    ''' and row 25 filter as the left family.
    ''' </summary>
    Private Sub DrawTeki1_1_C_R_V4_Val0_0_0(CanvasWork As Bitmap)
        If m_Back_No = 4 Then
            For ie0 = 25 To 25
                For ie1 = 0 To 79
                    If ch_Teki1_1_C_R_V4_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim mx As New System.Drawing.Drawing2D.Matrix()
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_C_R_V4_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New System.Drawing.Point(ch_Teki1_1_C_R_V4_Val0_0_0_x(ie0, ie1), ch_Teki1_1_C_R_V4_Val0_0_0_y(ie0, ie1)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mx
                        g.DrawImage(PicSt4_Sfs1_4_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_R_V4_Val0_0_0_x(ie0, ie1) - 16, ch_Teki1_1_C_R_V4_Val0_0_0_y(ie0, ie1) - 25), New Size(32, 50)), New Rectangle(New Point(0, 0), New Size(32, 50)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()
                    End If
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Idle state for all 65 × 100 slots, which lets five 20-slot groups fit, along with each row's
    ''' counter.
    ''' </summary>
    Private Sub InitTeki1_1_C_V5_Val0_0_0()
        For ie0 = 0 To 64
            For ie1 = 0 To 99
                ch_Teki1_1_C_V5_Val0_0_0_x(ie0, ie1) = B640 + 2550
                ch_Teki1_1_C_V5_Val0_0_0_y(ie0, ie1) = (B720 - 10) / 2
                ch_Teki1_1_C_V5_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_C_V5_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_C_V5_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_C_V5_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_C_V5_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_C_V5_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_C_V5_Val0_0_0_active(ie0, ie1) = 0
            Next
            ch_Teki1_1_C_V5_Val0_0_0_cnt(ie0) = 0
        Next
    End Sub
    ''' <summary>
    ''' Spawn points depend only on background and row, not on the slot, so every bullet of a volley
    ''' starts at the same point with the same heading.
    ''' </summary>
    Private Sub PutTeki1_1_C_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_C_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 2 Then
                If Kazu0 >= 37 And Kazu0 <= 44 Then
                    If Kazu1 >= 0 And Kazu1 <= 99 Then
                        ch_Teki1_1_C_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                        ' The offsets sum to Py + 100, at x = Px + 15, with a 90° heading straight
                        ' down.
                        ch_Teki1_1_C_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 + 45 + 70
                    End If
                    ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
                End If
                If Kazu0 = 49 Or Kazu0 = 50 Then
                    If Kazu1 >= 0 And Kazu1 <= 99 Then
                        ch_Teki1_1_C_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                        ' Rows 49 and 50 start at (Px + 15, Py + 109), also heading down.
                        ch_Teki1_1_C_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 94
                    End If
                    ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
                End If
            End If
            If m_Back_No = 5 Then
                If Kazu0 >= 14 And Kazu0 <= 17 Then
                    If Kazu1 >= 0 And Kazu1 <= 99 Then
                        ch_Teki1_1_C_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30
                        ' The start is x = Px + 15, y = Py + 220 + 3·Rt1_2, so a larger Rt1_2
                        ' moves the muzzle lower; Rt1_2 = 10 gives Py + 250.
                        ch_Teki1_1_C_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 30 + 3 * ch_Teki1_1_Rt1_2(Kazu0) + 270
                    End If
                    ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
                End If
                If Kazu0 = 33 Then
                    If Kazu1 >= 0 And Kazu1 <= 99 Then
                        ch_Teki1_1_C_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                        ' Row 33 starts above the enemy at y = Py − 219 − 5·Rt1_3. Its 270°
                        ' heading points up, because sin(270°) = −1 in y-down coordinates.
                        ch_Teki1_1_C_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 119 - 95 + 50 - 5 * ch_Teki1_1_Rt1_3(Kazu0)
                    End If
                    ch_Teki1_1_C_V5_Val0_0_0_dr(Kazu0, Kazu1) = 270 * Math.PI / 180
                End If
            End If
            ' Speed is 13 on both axes for every valid slot.
            If Kazu1 >= 0 And Kazu1 <= 99 Then
                ch_Teki1_1_C_V5_Val0_0_0_dx(Kazu0, Kazu1) = 13
                ch_Teki1_1_C_V5_Val0_0_0_dy(Kazu0, Kazu1) = 13
            End If
            ch_Teki1_1_C_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V5_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Launches five bullets, one per 20-slot group (i, 20+i, 40+i, 60+i, 80+i), when the counter
    ''' equals 5·i.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, 80 + i)
        End If
    End Sub
    ''' <summary>
    ''' The five-group launch spaced on multiples of 3.
    ''' </summary>
    Private Sub SetPtn3Teki1_1_C_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) = 3 * i Then
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_C_V5_Val0_0_0(Kazu0, 80 + i)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the V4 launchers, the counter advances before any background check, so it rises on
    ''' every call for every row. Only the listed rows on backgrounds 2 and 5 scan the patterns and
    ''' wrap at 95.
    ''' </summary>
    Private Sub SetTeki1_1_C_V5_Val0_0_0(ByVal Kazu0 As Integer)
        ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 2 Then
            If (Kazu0 >= 37 And Kazu0 <= 44) Or (Kazu0 = 49 Or Kazu0 = 50) Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_V5_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        ' Background 5 scans rows 14–17 and 33, the same rows Put positions for that background.
        If m_Back_No = 5 Then
            If (Kazu0 >= 14 And Kazu0 <= 17) Or (Kazu0 = 33) Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_V5_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub
End Class
