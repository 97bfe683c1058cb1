' Spawns, steers, collision-checks and draws curving projectile pairs launched from selected enemy
' slots, for two variants that share the same logic but keep separate state arrays. Each variant
' holds per-slot state in two-dimensional arrays indexed by enemy number (0 to 64) and projectile
' slot (0 to 39), plus one launch counter per enemy. Slots 0 to 19 form the left half of each pair
' and slots 20 to 39 the right, mirrored about the enemy. A Set call advances the counter and
' calls Put at fixed counts; Move then turns and advances every active slot, parks any that leave
' the play area and flags the player when a projectile enters its box; Draw renders the active
' slots rotated to their heading. Init parks every slot off-screen and clears the counters, so it
' must run before any Put or Move.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'TEKI1_1 BW Setuno V2を置く処理
    '背景1(背景の白いやつ)
    Private Sub PutTeki1_1_BW_Setuno_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' A slot that is still in flight is never re-launched; the request is ignored rather than
        ' restarting it.
        If Not (ch_Teki1_1_BW_Setuno_V2_Val0_0_0_active(Kazu0, Kazu1) = 0) Then Exit Sub

        ' The start position is only computed for background 1 and the listed enemies; otherwise x
        ' and y keep whatever the slot last held, while speed, heading and the active flag are
        ' still set below.
        If (m_Back_No = 1) Then
            ' Worked example with every Rt1 value at 0: the left slot starts near (Px - 30.6, Py -
            ' 108.9) and the right slot near (Px + 60.6, Py - 108.9), mirrored about Px + 15.
            If (Kazu0 >= 28 And Kazu0 <= 32) Then
                If (Kazu1 >= 0 And Kazu1 <= 19) Then
                    ' The start point lies on a circle of radius 112 at 262 degrees plus 1.1
                    ' degrees per unit of Rt1_10, shifted left by the weighted Rt1_2 to Rt1_5
                    ' terms.
                    ch_Teki1_1_BW_Setuno_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 30 - _
                            0.2 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) - 0.9 * _
                            ch_Teki1_1_Rt1_4(Kazu0) - 0.5 * ch_Teki1_1_Rt1_5(Kazu0) + 30 + 112 * _
                            Math.Cos(((262 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180)

                    ' Both halves share the same vertical offset; only the circle angle (262
                    ' versus 278) differs, and sin 262 equals sin 278, so the pair starts level.
                    ch_Teki1_1_BW_Setuno_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 34 - 16 - 85 + _
                        30 - 3 * ch_Teki1_1_Rt1_3(Kazu0) + 112 + 112 * _
                        Math.Sin(((262 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180)

                End If
                ' Mirror of the left case: the same Rt1 terms are added instead of subtracted and
                ' the circle angle is 278 degrees.
                If (Kazu1 >= 20 And Kazu1 <= 39) Then
                    ch_Teki1_1_BW_Setuno_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + _
                            0.2 * ch_Teki1_1_Rt1_2(Kazu0) + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 0.9 * _
                            ch_Teki1_1_Rt1_4(Kazu0) + 0.5 * ch_Teki1_1_Rt1_5(Kazu0) + 30 + 112 * _
                            Math.Cos(((278 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180)

                    ch_Teki1_1_BW_Setuno_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 34 - 16 - 85 + _
                        30 - 3 * ch_Teki1_1_Rt1_3(Kazu0) + 112 + 112 * _
                        Math.Sin(((278 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180)
                End If
            End If
            ' Enemy 56 uses a circle of radius 162; with every Rt1 value at 0, the left slot
            ' starts near (Px - 11.9, Py - 237.5) and the right near (Px + 41.9, Py - 237.5).
            If (Kazu0 = 56) Then
                If (Kazu1 >= 0 And Kazu1 <= 19) Then
                    ' Here the left slot uses 280 degrees (cosine about +0.17), which pulls it
                    ' toward the centre line rather than away from it.
                    ch_Teki1_1_BW_Setuno_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 - 55 - _
                            ch_Teki1_1_Rt1_2(Kazu0) - 0.7 * ch_Teki1_1_Rt1_3(Kazu0) + 55 + 162 * _
                            Math.Cos(((280 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180)

                    ch_Teki1_1_BW_Setuno_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 32 - 22 - 47 - _
                        124 + 162 + 162 * _
                        Math.Sin(((280 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180)

                End If
                If (Kazu1 >= 20 And Kazu1 <= 39) Then
                    ch_Teki1_1_BW_Setuno_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 + 55 + _
                            ch_Teki1_1_Rt1_2(Kazu0) + 0.7 * ch_Teki1_1_Rt1_3(Kazu0) + 55 + 162 * _
                            Math.Cos(((260 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180)

                    ch_Teki1_1_BW_Setuno_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 32 - 22 - 47 - _
                        124 + 162 + 162 * _
                        Math.Sin(((260 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180)
                End If
            End If
        End If


        ' Every slot index in range gets the same speed of 14 per tick on both axes.
        If (Kazu1 >= 0 And Kazu1 <= 39) Then
            ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dy(Kazu0, Kazu1) = 14
        End If

        ' 270 degrees points straight up, since y grows downward; Move overwrites this on its
        ' first tick for the patterned enemies.
        If (Kazu1 >= 0 And Kazu1 <= 39) Then ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dr(Kazu0, Kazu1) = (270 * Math.PI) / 180

        ' Resetting drt restarts the three-phase turn in Move_Ptn_No1 from its first phase.
        ch_Teki1_1_BW_Setuno_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
        ch_Teki1_1_BW_Setuno_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
        ch_Teki1_1_BW_Setuno_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1
        ch_Teki1_1_BW_Setuno_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
        ch_Teki1_1_BW_Setuno_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

        ' Marked active last, so Move and Draw only see a slot once all of its state is set.
        ch_Teki1_1_BW_Setuno_V2_Val0_0_0_active(Kazu0, Kazu1) = 1

    End Sub

    ''' <summary>
    ''' Launches pair i (slots i and 20 + i) when the enemy's counter equals 5 times i.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_BW_Setuno_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_BW_Setuno_V2_Val0_0_0_cnt(Kazu0) = 5 * i) Then
            PutTeki1_1_BW_Setuno_V2_Val0_0_0(Kazu0, i)
            PutTeki1_1_BW_Setuno_V2_Val0_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Same as the five-tick version but spaced four counts apart.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_BW_Setuno_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_BW_Setuno_V2_Val0_0_0_cnt(Kazu0) = 4 * i) Then
            PutTeki1_1_BW_Setuno_V2_Val0_0_0(Kazu0, i)
            PutTeki1_1_BW_Setuno_V2_Val0_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Called once per tick for an enemy; the counter is shared by all 20 pairs of that enemy.
    ''' </summary>
    Private Sub SetTeki1_1_BW_Setuno_V2_Val0_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer
        ' The increment comes before the checks, so the counter is never 0 when compared and pair
        ' 0 is only reached if the counter started below 0.
        ch_Teki1_1_BW_Setuno_V2_Val0_0_0_cnt(Kazu0) += 1

        If (m_Back_No = 1) Then
            If ((Kazu0 >= 28 And Kazu0 <= 32) Or (Kazu0 = 56)) Then
                ' With the reset at 76, counts run 1 to 76, so pairs 1 to 15 fire at counts 5, 10,
                ' up to 75 in each cycle.
                For i = 0 To 19
                    SetPtn5Teki1_1_BW_Setuno_V2_Val0_0_0(Kazu0, i)
                Next
                ' The reset happens after the launch loop, so the next call resumes at count 1.
                If (ch_Teki1_1_BW_Setuno_V2_Val0_0_0_cnt(Kazu0) >= 76) Then ch_Teki1_1_BW_Setuno_V2_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    '移動パターン1　の設定
    Private Sub Move_Ptn_No1_Teki1_1_BW_Setuno_V2_Val0_0_0(ByVal ie0 As Integer, _
        ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

        ' drt counts ticks since launch and selects the phase below.
        ch_Teki1_1_BW_Setuno_V2_Val0_0_0_drt(ie0, ie1) += 1

        ' Ticks 1 to 3 hold the heading at KakuDo0 degrees, overriding the 270 set by Put.
        If (ch_Teki1_1_BW_Setuno_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_Setuno_V2_Val0_0_0_drt(ie0, ie1) <= 3) Then
            ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dr(ie0, ie1) = (KakuDo0 * Math.PI) / 180

        End If

        ' Ticks 4 to 23 turn by KakuDo1 degrees per tick; for the left half, 250 - 8 x 20 = 90
        ' degrees, so it ends this phase heading straight down.
        If (ch_Teki1_1_BW_Setuno_V2_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_Setuno_V2_Val0_0_0_drt(ie0, ie1) <= 23) Then
            ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dr(ie0, ie1) += (KakuDo1 * Math.PI) / 180
        End If

        ' Ticks 24 to 400 keep turning slowly by KakuDo2 per tick, -0.9 or +0.9 degrees for the
        ' two halves.
        If (ch_Teki1_1_BW_Setuno_V2_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_Setuno_V2_Val0_0_0_drt(ie0, ie1) <= 400) Then
            ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dr(ie0, ie1) += (KakuDo2 * Math.PI) / 180
        End If

        ' After 401 ticks the counter wraps, so the next tick re-enters the first phase and the
        ' heading snaps back to KakuDo0.
        If (ch_Teki1_1_BW_Setuno_V2_Val0_0_0_drt(ie0, ie1) >= 401) Then
            ch_Teki1_1_BW_Setuno_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub

    '移動の設定
    Private Sub MoveTeki1_1_BW_Setuno_V2_Val0_0_0()
        Dim ie0 As Integer
        Dim ie1 As Integer

        ' Scans the whole array, not only the patterned enemies, so slots launched for other
        ' enemies still advance and still hit-test.
        For ie0 = 0 To 64
            For ie1 = 0 To 39

                If (ch_Teki1_1_BW_Setuno_V2_Val0_0_0_active(ie0, ie1) = 1) Then

                    If (m_Back_No = 1) Then
                        If ((ie0 >= 28 And ie0 <= 32) Or (ie0 = 56)) Then
                            If (ie1 >= 0 And ie1 <= 19) Then

                                ' Left half: starts at 250 degrees (up and to the left) and curves
                                ' the other way through 160 degrees to straight down.
                                Move_Ptn_No1_Teki1_1_BW_Setuno_V2_Val0_0_0(ie0, ie1, 250, -8, -0.9)

                            End If
                            If (ie1 >= 20 And ie1 <= 39) Then

                                ' Right half mirrors it: 290 + 8 x 20 = 450, which is also
                                ' straight down.
                                Move_Ptn_No1_Teki1_1_BW_Setuno_V2_Val0_0_0(ie0, ie1, 290, 8, 0.9)

                            End If
                        End If
                    End If

                    ' Heading dr is in radians; dx and dy scale the cosine and sine parts, so
                    ' equal values give a speed of 14 along the heading.
                    ch_Teki1_1_BW_Setuno_V2_Val0_0_0_x(ie0, ie1) += _
                        ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dr(ie0, ie1))


                    ch_Teki1_1_BW_Setuno_V2_Val0_0_0_y(ie0, ie1) += _
                       ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dr(ie0, ie1))

                    ' The margins are 330 horizontally and 60 vertically beyond the area, so a
                    ' projectile leaves fully before it is retired.
                    If ch_Teki1_1_BW_Setuno_V2_Val0_0_0_x(ie0, ie1) <= -330 Or _
                            ch_Teki1_1_BW_Setuno_V2_Val0_0_0_x(ie0, ie1) >= B640 + WG * 2 + 330 Or _
                            ch_Teki1_1_BW_Setuno_V2_Val0_0_0_y(ie0, ie1) <= -60 Or _
                            ch_Teki1_1_BW_Setuno_V2_Val0_0_0_y(ie0, ie1) >= B720 + 60 Then

                        ' Retiring parks the slot at the same off-screen spot Init uses and stops
                        ' it, which frees it for the next Put.
                        ch_Teki1_1_BW_Setuno_V2_Val0_0_0_x(ie0, ie1) = B640 + 2550
                        ch_Teki1_1_BW_Setuno_V2_Val0_0_0_y(ie0, ie1) = (B720 - 10) / 2
                        ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_BW_Setuno_V2_Val0_0_0_active(ie0, ie1) = 0

                    End If

                    ' The hit test still runs on the tick a slot is retired, using its parked
                    ' position.
                    If (ch_Teki1_1_BW_Setuno_V2_Val0_0_0_x(ie0, ie1) > 0) Then
                        ' Tested while the player is active and not yet flagged as hit.
                        If (ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0) Then
                            ' The hit box is a 30 by 40 region offset from the player's top-left
                            ' corner: x from Px + 20 to Px + 50 and y from Py + 30 to Py + 70,
                            ' inclusive.
                            If (ch_Teki1_1_BW_Setuno_V2_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And _
                                    ch_Teki1_1_BW_Setuno_V2_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_BW_Setuno_V2_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And _
                                        ch_Teki1_1_BW_Setuno_V2_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70) Then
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
    ''' Renders only enemies 28 to 32 and 56, and only on background 1; active slots belonging to
    ''' any other enemy are moved but not drawn.
    ''' </summary>
    Private Sub DrawTeki1_1_BW_Setuno_V2_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim g As Graphics
        Dim m As Drawing2D.Matrix
        Dim i As Integer
        Dim j As Integer
        Dim p As Point

        If (m_Back_No = 1) Then

            For i = 28 To 32
                For j = 0 To 39
                    If (ch_Teki1_1_BW_Setuno_V2_Val0_0_0_active(i, j) = 1) Then
                        ' A fresh matrix and Graphics object are built for each projectile and
                        ' disposed right after its draw, so no transform carries over to the next
                        ' sprite.
                        m = New Drawing2D.Matrix()

                        ' The sprite is drawn pointing down, so 90 degrees is subtracted from the
                        ' heading; for example, a heading of 250 degrees rotates the sprite by 160
                        ' degrees about its own centre, after CInt rounds it to whole degrees.
                        m.RotateAt(CInt(-90 + ((ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dr(i, j) * 180) / Math.PI)), _
                            New Point(ch_Teki1_1_BW_Setuno_V2_Val0_0_0_x(i, j), _
                                ch_Teki1_1_BW_Setuno_V2_Val0_0_0_y(i, j)))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        ' Offsets of half the 20 by 46 size centre the sprite on (x, y), which is
                        ' also the rotation point.
                        p.X = ch_Teki1_1_BW_Setuno_V2_Val0_0_0_x(i, j) - 10
                        p.Y = ch_Teki1_1_BW_Setuno_V2_Val0_0_0_y(i, j) - 23

                        ' Only the top-left 20 by 46 pixels of the source image are copied, at 1:1
                        ' scale.
                        g.DrawImage(Me.PicSt1_Sfs2_7_Val01.Image, New Rectangle(p, New Size(20, 46)), _
                             New Rectangle(0, 0, 20, 46), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If

                Next
            Next
            ' Enemy 56 uses a different, 16 by 48 image centred with offsets of 8 and 24.
            For i = 56 To 56
                For j = 0 To 39
                    If (ch_Teki1_1_BW_Setuno_V2_Val0_0_0_active(i, j) = 1) Then
                        m = New Drawing2D.Matrix()

                        m.RotateAt(CInt(-90 + ((ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dr(i, j) * 180) / Math.PI)), _
                            New Point(ch_Teki1_1_BW_Setuno_V2_Val0_0_0_x(i, j), _
                                ch_Teki1_1_BW_Setuno_V2_Val0_0_0_y(i, j)))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        p.X = ch_Teki1_1_BW_Setuno_V2_Val0_0_0_x(i, j) - 8
                        p.Y = ch_Teki1_1_BW_Setuno_V2_Val0_0_0_y(i, j) - 24

                        g.DrawImage(Me.PicSt1_Fbs0_8_Val01.Image, New Rectangle(p, New Size(16, 48)), _
                             New Rectangle(0, 0, 16, 48), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If

                Next
            Next
        End If
    End Sub

    'TEKI1_1 BW Setuno V2 1 0 0
    '初期化
    Private Sub InitTeki1_1_BW_Setuno_V2_Val1_0_0()
        Dim i As Integer
        Dim j As Integer

        ' Every slot of every enemy is parked at B640 + 2550 and half of B720 - 10 with zero
        ' speed, and the launch counter goes to 0.
        For i = 0 To 64
            For j = 0 To 39
                ch_Teki1_1_BW_Setuno_V2_Val1_0_0_x(i, j) = B640 + 2550
                ch_Teki1_1_BW_Setuno_V2_Val1_0_0_y(i, j) = (B720 - 10) / 2
                ch_Teki1_1_BW_Setuno_V2_Val1_0_0_dx(i, j) = 0
                ch_Teki1_1_BW_Setuno_V2_Val1_0_0_dy(i, j) = 0
                ch_Teki1_1_BW_Setuno_V2_Val1_0_0_dr(i, j) = 0
                ch_Teki1_1_BW_Setuno_V2_Val1_0_0_drt(i, j) = 0
                ch_Teki1_1_BW_Setuno_V2_Val1_0_0_acnt(i, j) = 0
                ch_Teki1_1_BW_Setuno_V2_Val1_0_0_stf(i, j) = 0
                ch_Teki1_1_BW_Setuno_V2_Val1_0_0_bonbon(i, j) = 0
                ch_Teki1_1_BW_Setuno_V2_Val1_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_BW_Setuno_V2_Val1_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_BW_Setuno_V2_Val1_0_0_cnt(i) = 0
        Next
    End Sub

    'TEKI1_1 BW Setuno V2を置く処理
    '背景1(背景の白いやつ)
    'Val　1　0　0
    Private Sub PutTeki1_1_BW_Setuno_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' Same launch routine as the first variant, writing to the Val1_0_0 arrays and serving
        ' only enemy 56.
        If Not (ch_Teki1_1_BW_Setuno_V2_Val1_0_0_active(Kazu0, Kazu1) = 0) Then Exit Sub

        If (m_Back_No = 1) Then
            If (Kazu0 = 56) Then
                ' Unlike the first variant, the left slot here uses 260 degrees, so with every Rt1
                ' value at 0 it starts near Px - 68.1 and the right near Px + 98.1, wider apart
                ' but still centred on Px + 15.
                If (Kazu1 >= 0 And Kazu1 <= 19) Then
                    ch_Teki1_1_BW_Setuno_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 - 55 - _
                            ch_Teki1_1_Rt1_2(Kazu0) - 0.7 * ch_Teki1_1_Rt1_3(Kazu0) + 55 + 162 * _
                            Math.Cos(((260 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180)

                    ch_Teki1_1_BW_Setuno_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 32 - 22 - 47 - _
                        124 + 162 + 162 * _
                        Math.Sin(((260 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180)

                End If
                If (Kazu1 >= 20 And Kazu1 <= 39) Then
                    ch_Teki1_1_BW_Setuno_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 + 55 + _
                            ch_Teki1_1_Rt1_2(Kazu0) + 0.7 * ch_Teki1_1_Rt1_3(Kazu0) + 55 + 162 * _
                            Math.Cos(((280 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180)

                    ch_Teki1_1_BW_Setuno_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 32 - 22 - 47 - _
                        124 + 162 + 162 * _
                        Math.Sin(((280 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180)
                End If
            End If
        End If


        ' As in the first variant, speed, heading and the active flag are set even when the
        ' position block above was skipped.
        If (Kazu1 >= 0 And Kazu1 <= 39) Then
            ch_Teki1_1_BW_Setuno_V2_Val1_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_BW_Setuno_V2_Val1_0_0_dy(Kazu0, Kazu1) = 14
        End If

        If (Kazu1 >= 0 And Kazu1 <= 39) Then ch_Teki1_1_BW_Setuno_V2_Val1_0_0_dr(Kazu0, Kazu1) = (270 * Math.PI) / 180

        ch_Teki1_1_BW_Setuno_V2_Val1_0_0_drt(Kazu0, Kazu1) = 0
        ch_Teki1_1_BW_Setuno_V2_Val1_0_0_acnt(Kazu0, Kazu1) = 0
        ch_Teki1_1_BW_Setuno_V2_Val1_0_0_stf(Kazu0, Kazu1) = 1
        ch_Teki1_1_BW_Setuno_V2_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
        ch_Teki1_1_BW_Setuno_V2_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

        ch_Teki1_1_BW_Setuno_V2_Val1_0_0_active(Kazu0, Kazu1) = 1

    End Sub

    ''' <summary>
    ''' Launches pair i of this variant when its own counter equals 5 times i; the counter is
    ''' separate from the first variant's.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_BW_Setuno_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_BW_Setuno_V2_Val1_0_0_cnt(Kazu0) = 5 * i) Then
            PutTeki1_1_BW_Setuno_V2_Val1_0_0(Kazu0, i)
            PutTeki1_1_BW_Setuno_V2_Val1_0_0(Kazu0, 20 + i)
        End If
    End Sub
    Private Sub SetPtn4Teki1_1_BW_Setuno_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_BW_Setuno_V2_Val1_0_0_cnt(Kazu0) = 4 * i) Then
            PutTeki1_1_BW_Setuno_V2_Val1_0_0(Kazu0, i)
            PutTeki1_1_BW_Setuno_V2_Val1_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Only enemy 56 launches here; counts again run 1 to 76, so pairs 1 to 15 fire each cycle.
    ''' </summary>
    Private Sub SetTeki1_1_BW_Setuno_V2_Val1_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer
        ch_Teki1_1_BW_Setuno_V2_Val1_0_0_cnt(Kazu0) += 1

        If (m_Back_No = 1) Then
            If (Kazu0 = 56) Then
                For i = 0 To 19
                    SetPtn5Teki1_1_BW_Setuno_V2_Val1_0_0(Kazu0, i)
                Next
                If (ch_Teki1_1_BW_Setuno_V2_Val1_0_0_cnt(Kazu0) >= 76) Then ch_Teki1_1_BW_Setuno_V2_Val1_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    '移動パターン1　の設定
    Private Sub Move_Ptn_No1_Teki1_1_BW_Setuno_V2_Val1_0_0(ByVal ie0 As Integer, _
        ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

        ' Same three-phase turn as the first variant: hold KakuDo0 for ticks 1 to 3, turn KakuDo1
        ' per tick through tick 23, then KakuDo2 per tick until the counter wraps after 400.
        ch_Teki1_1_BW_Setuno_V2_Val1_0_0_drt(ie0, ie1) += 1

        If (ch_Teki1_1_BW_Setuno_V2_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_Setuno_V2_Val1_0_0_drt(ie0, ie1) <= 3) Then
            ch_Teki1_1_BW_Setuno_V2_Val1_0_0_dr(ie0, ie1) = (KakuDo0 * Math.PI) / 180

        End If

        If (ch_Teki1_1_BW_Setuno_V2_Val1_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_Setuno_V2_Val1_0_0_drt(ie0, ie1) <= 23) Then
            ch_Teki1_1_BW_Setuno_V2_Val1_0_0_dr(ie0, ie1) += (KakuDo1 * Math.PI) / 180
        End If

        If (ch_Teki1_1_BW_Setuno_V2_Val1_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_Setuno_V2_Val1_0_0_drt(ie0, ie1) <= 400) Then
            ch_Teki1_1_BW_Setuno_V2_Val1_0_0_dr(ie0, ie1) += (KakuDo2 * Math.PI) / 180
        End If

        If (ch_Teki1_1_BW_Setuno_V2_Val1_0_0_drt(ie0, ie1) >= 401) Then
            ch_Teki1_1_BW_Setuno_V2_Val1_0_0_drt(ie0, ie1) = 0
        End If

    End Sub

    '移動の設定
    Private Sub MoveTeki1_1_BW_Setuno_V2_Val1_0_0()
        Dim ie0 As Integer
        Dim ie1 As Integer

        For ie0 = 0 To 64
            For ie1 = 0 To 39

                If (ch_Teki1_1_BW_Setuno_V2_Val1_0_0_active(ie0, ie1) = 1) Then

                    If (m_Back_No = 1) Then
                        If (ie0 = 56) Then
                            If (ie1 >= 0 And ie1 <= 19) Then

                                ' Same 250, -8 and -0.9 turn as the first variant's left half.
                                Move_Ptn_No1_Teki1_1_BW_Setuno_V2_Val1_0_0(ie0, ie1, 250, -8, -0.9)

                            End If
                            If (ie1 >= 20 And ie1 <= 39) Then

                                Move_Ptn_No1_Teki1_1_BW_Setuno_V2_Val1_0_0(ie0, ie1, 290, 8, 0.9)

                            End If
                        End If
                    End If

                    ' Advances along the heading with the same cosine and sine step as the first
                    ' variant.
                    ch_Teki1_1_BW_Setuno_V2_Val1_0_0_x(ie0, ie1) += _
                        ch_Teki1_1_BW_Setuno_V2_Val1_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_BW_Setuno_V2_Val1_0_0_dr(ie0, ie1))


                    ch_Teki1_1_BW_Setuno_V2_Val1_0_0_y(ie0, ie1) += _
                       ch_Teki1_1_BW_Setuno_V2_Val1_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_BW_Setuno_V2_Val1_0_0_dr(ie0, ie1))

                    ' Uses the same off-screen margins and parking spot as the first variant.
                    If ch_Teki1_1_BW_Setuno_V2_Val1_0_0_x(ie0, ie1) <= -330 Or _
                            ch_Teki1_1_BW_Setuno_V2_Val1_0_0_x(ie0, ie1) >= B640 + WG * 2 + 330 Or _
                            ch_Teki1_1_BW_Setuno_V2_Val1_0_0_y(ie0, ie1) <= -60 Or _
                            ch_Teki1_1_BW_Setuno_V2_Val1_0_0_y(ie0, ie1) >= B720 + 60 Then

                        ch_Teki1_1_BW_Setuno_V2_Val1_0_0_x(ie0, ie1) = B640 + 2550
                        ch_Teki1_1_BW_Setuno_V2_Val1_0_0_y(ie0, ie1) = (B720 - 10) / 2
                        ch_Teki1_1_BW_Setuno_V2_Val1_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_BW_Setuno_V2_Val1_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_BW_Setuno_V2_Val1_0_0_active(ie0, ie1) = 0

                    End If

                    ' Flags the player with the same hit box as the first variant.
                    If (ch_Teki1_1_BW_Setuno_V2_Val1_0_0_x(ie0, ie1) > 0) Then
                        If (ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_BW_Setuno_V2_Val1_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And _
                                    ch_Teki1_1_BW_Setuno_V2_Val1_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_BW_Setuno_V2_Val1_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And _
                                        ch_Teki1_1_BW_Setuno_V2_Val1_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If

                    End If

                End If
            Next
        Next

    End Sub

    Private Sub DrawTeki1_1_BW_Setuno_V2_Val1_0_0(ByVal CanvasWork As Bitmap)
        Dim g As Graphics
        Dim m As Drawing2D.Matrix
        Dim i As Integer
        Dim j As Integer
        Dim p As Point

        If (m_Back_No = 1) Then

            ' Draws only enemy 56's slots, using PicSt1_Fbs0_8_Val02 rather than the first
            ' variant's image.
            For i = 56 To 56
                For j = 0 To 39
                    If (ch_Teki1_1_BW_Setuno_V2_Val1_0_0_active(i, j) = 1) Then
                        m = New Drawing2D.Matrix()

                        ' Rotation and centring match the first variant's enemy-56 drawing: the
                        ' heading minus 90 degrees, about (x, y).
                        m.RotateAt(CInt(-90 + ((ch_Teki1_1_BW_Setuno_V2_Val1_0_0_dr(i, j) * 180) / Math.PI)), _
                            New Point(ch_Teki1_1_BW_Setuno_V2_Val1_0_0_x(i, j), _
                                ch_Teki1_1_BW_Setuno_V2_Val1_0_0_y(i, j)))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        p.X = ch_Teki1_1_BW_Setuno_V2_Val1_0_0_x(i, j) - 8
                        p.Y = ch_Teki1_1_BW_Setuno_V2_Val1_0_0_y(i, j) - 24

                        g.DrawImage(Me.PicSt1_Fbs0_8_Val02.Image, New Rectangle(p, New Size(16, 48)), _
                             New Rectangle(0, 0, 16, 48), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If

                Next
            Next
        End If
    End Sub


    'TEKI1_1 BW Setuno V2 2 0 0
    '初期化
    Private Sub InitTeki1_1_BW_Setuno_V2_Val2_0_0()
        Dim i As Integer
        Dim j As Integer

        ' Prepares the Val2_0_0 arrays the same way as the Val1 initializer: every slot is parked
        ' inactive and each enemy's counter is cleared.
        For i = 0 To 64
            For j = 0 To 39
                ch_Teki1_1_BW_Setuno_V2_Val2_0_0_x(i, j) = B640 + 2550
                ch_Teki1_1_BW_Setuno_V2_Val2_0_0_y(i, j) = (B720 - 10) / 2
                ch_Teki1_1_BW_Setuno_V2_Val2_0_0_dx(i, j) = 0
                ch_Teki1_1_BW_Setuno_V2_Val2_0_0_dy(i, j) = 0
                ch_Teki1_1_BW_Setuno_V2_Val2_0_0_dr(i, j) = 0
                ch_Teki1_1_BW_Setuno_V2_Val2_0_0_drt(i, j) = 0
                ch_Teki1_1_BW_Setuno_V2_Val2_0_0_acnt(i, j) = 0
                ch_Teki1_1_BW_Setuno_V2_Val2_0_0_stf(i, j) = 0
                ch_Teki1_1_BW_Setuno_V2_Val2_0_0_bonbon(i, j) = 0
                ch_Teki1_1_BW_Setuno_V2_Val2_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_BW_Setuno_V2_Val2_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_BW_Setuno_V2_Val2_0_0_cnt(i) = 0
        Next
    End Sub

End Class
