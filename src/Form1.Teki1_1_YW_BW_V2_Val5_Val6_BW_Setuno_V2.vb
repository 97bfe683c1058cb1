' Runs two enemy-bullet pools (Val5 and Val6) and resets a third (BW_Setuno), each as parallel
' 65-by-40 arrays indexed by enemy number and bullet slot, with one spawn counter per enemy. Per
' tick, the Set routine advances an enemy's counter and, at every fifth count, spawns a mirrored
' pair of bullets through Put. Move then steers each live bullet with Move_Ptn_No1, steps it,
' parks it once it is off screen and raises ch_Jiki1_1_BonBon when a bullet enters the ship's box.
' Draw paints live bullets as rotated sprites on a bitmap. Spawning, steering and drawing act only
' when m_Back_No is 2 and the enemy index is 45 to 48; the Init routine must run first so every
' slot starts parked and inactive.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "PicSt2_Sfs0_6_Val03"

    '-----------------------------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------------------------
    '[爆発]
    '-----------------------------------------------------------------------------------------------------

    '-----------------------------------------------------------------------------------------------------
    '[銃]
    '-----------------------------------------------------------------------------------------------------
#End Region

#Region "Teki1_1_YW_BW_V2_Val5_0_0"

    ''' <summary>
    ''' Puts all 65 x 40 Val5 slots into the parked, inactive state and zeroes every enemy's spawn
    ''' counter; Put relies on active = 0 to treat a slot as free.
    ''' </summary>
    Private Sub InitTeki1_1_YW_BW_V2_Val5_0_0()
        For Kazu0 As Integer = 0 To 64
            For Kazu1 As Integer = 0 To 39
                ' Parking spot used by Init and by Move's off-screen reset: far to the right of
                ' the play area and vertically centred.
                ch_Teki1_1_YW_BW_V2_Val5_0_0_x(Kazu0, Kazu1) = B640 + 2550
                ch_Teki1_1_YW_BW_V2_Val5_0_0_y(Kazu0, Kazu1) = (B720 - 10) / 2

                ch_Teki1_1_YW_BW_V2_Val5_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val5_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val5_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val5_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val5_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val5_0_0_stf(Kazu0, Kazu1) = 0

                ch_Teki1_1_YW_BW_V2_Val5_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val5_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

                ch_Teki1_1_YW_BW_V2_Val5_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_YW_BW_V2_Val5_0_0_cnt(Kazu0) = 0
        Next
    End Sub
    ''' <summary>
    ''' Spawns one Val5 bullet in slot (Kazu0, Kazu1) only if that slot is free; calling it on a
    ''' live slot does nothing, so a bullet still in flight blocks the next spawn into the same
    ''' slot.
    ''' </summary>
    Private Sub PutTeki1_1_YW_BW_V2_Val5_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_YW_BW_V2_Val5_0_0_active(Kazu0, Kazu1) = 0 Then

            ' The spawn position is only written for background 2 and enemies 45 to 48; otherwise
            ' the bullet starts from whatever x and y the slot already holds, normally the parking
            ' spot.
            If m_Back_No = 2 Then
                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Left-hand bullets (slots 0 to 19) sit 171 px left of the enemy's Px,
                        ' pushed further out by its Rt1_2, Rt1_3 and Rt1_4 values weighted 0.4,
                        ' 1.2 and 3.5; with Px = 600 and those values zero, x = 429.
                        ch_Teki1_1_YW_BW_V2_Val5_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) - 3.5 * ch_Teki1_1_Rt1_4(Kazu0) - 46 + 160 - 100
                        ' The chain of constants nets to Py - 17, the same height for both sides.
                        ch_Teki1_1_YW_BW_V2_Val5_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ' Right-hand bullets (slots 20 to 39) mirror this at Px + 201 plus the
                        ' same weighted terms; with Px = 600 and zero terms, x = 801.
                        ch_Teki1_1_YW_BW_V2_Val5_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 3.5 * ch_Teki1_1_Rt1_4(Kazu0) + 46 + 40 + 100
                        ch_Teki1_1_YW_BW_V2_Val5_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35

                    End If
                End If
            End If

            ' Equal dx and dy make the bullet travel 14 px per tick in whatever direction dr
            ' points.
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_YW_BW_V2_Val5_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_YW_BW_V2_Val5_0_0_dy(Kazu0, Kazu1) = 14
            End If

            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ' 3π/2 radians (270°) gives cos = 0 and sin = -1, so the bullet climbs the screen;
                ' Move_Ptn_No1 overwrites this on the bullet's first tick, so the value only
                ' survives when no steering pattern applies.
                ch_Teki1_1_YW_BW_V2_Val5_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 ' 上方向
            End If

            ' Restarting drt at 0 makes the first Move tick land in the 1 to 3 window of
            ' Move_Ptn_No1, which sets the launch angle.
            ch_Teki1_1_YW_BW_V2_Val5_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val5_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val5_0_0_stf(Kazu0, Kazu1) = 1

            ch_Teki1_1_YW_BW_V2_Val5_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val5_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_YW_BW_V2_Val5_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Fires the i-th mirrored pair (left slot i, right slot 20 + i) when the enemy's counter
    ''' equals 5 * i, so pairs are 5 ticks apart.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_YW_BW_V2_Val5_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_YW_BW_V2_Val5_0_0_cnt(Kazu0) = (5 * i) Then
            PutTeki1_1_YW_BW_V2_Val5_0_0(Kazu0, i)
            PutTeki1_1_YW_BW_V2_Val5_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Same pairing as SetPtn5 but spaced 4 ticks apart.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_YW_BW_V2_Val5_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_YW_BW_V2_Val5_0_0_cnt(Kazu0) = (4 * i) Then
            PutTeki1_1_YW_BW_V2_Val5_0_0(Kazu0, i)
            PutTeki1_1_YW_BW_V2_Val5_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Per-tick spawner for one enemy: bumps its counter, offers every pair index 0 to 19 to
    ''' SetPtn5, then wraps the counter.
    ''' </summary>
    Private Sub SetTeki1_1_YW_BW_V2_Val5_0_0(ByVal Kazu0 As Integer)
        ' The increment comes before the checks, so the smallest count ever compared is 1.
        ch_Teki1_1_YW_BW_V2_Val5_0_0_cnt(Kazu0) += 1

        If m_Back_No = 2 Then
            If Kazu0 >= 45 And Kazu0 <= 48 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_YW_BW_V2_Val5_0_0(Kazu0, i)
                Next
                ' The counter runs 1 to 76 and then restarts, so within each 76-tick cycle pairs i
                ' = 1 to 15 fire at counts 5, 10, ..., 75; i = 0 would need count 0 and i = 16 or
                ' more would need 80 or more, which these checks never see.
                If ch_Teki1_1_YW_BW_V2_Val5_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_YW_BW_V2_Val5_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Steering timeline for one bullet, advanced by one drt tick per call: ticks 1 to 3 fix dr at
    ''' KakuDo0 degrees, ticks 4 to 23 add KakuDo1 degrees per tick, ticks 24 to 400 add KakuDo2
    ''' degrees per tick, and tick 401 starts the timeline over.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_YW_BW_V2_Val5_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

        ch_Teki1_1_YW_BW_V2_Val5_0_0_drt(ie0, ie1) += 1

        If ch_Teki1_1_YW_BW_V2_Val5_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_YW_BW_V2_Val5_0_0_drt(ie0, ie1) <= 3 Then
            ' Assignment rather than addition, so the angle is snapped to the launch heading no
            ' matter what it held before.
            ch_Teki1_1_YW_BW_V2_Val5_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180.0
        End If
        If ch_Teki1_1_YW_BW_V2_Val5_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_YW_BW_V2_Val5_0_0_drt(ie0, ie1) <= 23 Then
            ' Twenty ticks of this sharp turn: with KakuDo1 = -8, 250° drops to 90°; with +8, 290°
            ' rises to 450°, which is also 90°.
            ch_Teki1_1_YW_BW_V2_Val5_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180.0
        End If
        If ch_Teki1_1_YW_BW_V2_Val5_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_YW_BW_V2_Val5_0_0_drt(ie0, ie1) <= 400 Then
            ' 377 ticks of slow drift: at -0.9° the left bullet ends at 90 - 339.3 = -249.3°, at
            ' +0.9° the right bullet ends at 789.3°; dr is never wrapped to 0 to 360, which cos
            ' and sin tolerate.
            ch_Teki1_1_YW_BW_V2_Val5_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180.0
        End If

        If ch_Teki1_1_YW_BW_V2_Val5_0_0_drt(ie0, ie1) >= 401 Then
            ' Resetting to 0 makes the next call land on tick 1, which snaps dr back to KakuDo0
            ' and repeats the whole pattern.
            ch_Teki1_1_YW_BW_V2_Val5_0_0_drt(ie0, ie1) = 0
        End If

    End Sub
    ''' <summary>
    ''' Per-tick update of every live Val5 bullet across all 65 enemies: steer, step, park if off
    ''' screen, then test against the ship.
    ''' </summary>
    Private Sub MoveTeki1_1_YW_BW_V2_Val5_0_0()
        For Kazu0 As Integer = 0 To 64
            For Kazu1 As Integer = 0 To 39
                If ch_Teki1_1_YW_BW_V2_Val5_0_0_active(Kazu0, Kazu1) = 1 Then

                    If m_Back_No = 2 Then
                        If Kazu0 >= 45 And Kazu0 <= 48 Then
                            If Kazu1 >= 0 And Kazu1 <= 19 Then
                                ' Left bullets launch at 250° (cos ≈ -0.34, sin ≈ -0.94, so about
                                ' 4.8 px left and 13.2 px up per tick at speed 14), then turn
                                ' clockwise on screen until they head straight down.
                                Move_Ptn_No1_Teki1_1_YW_BW_V2_Val5_0_0(Kazu0, Kazu1, 250, -8.0, -0.9)
                            End If
                            If Kazu1 >= 20 And Kazu1 <= 39 Then
                                ' Right bullets mirror the left ones: launch at 290° (about 4.8 px
                                ' right and 13.2 px up), then turn the other way to the same
                                ' downward heading.
                                Move_Ptn_No1_Teki1_1_YW_BW_V2_Val5_0_0(Kazu0, Kazu1, 290, +8.0, +0.9)
                            End If
                        End If
                    End If

                    ' Steering runs before this step, so the new angle already applies to this
                    ' tick's motion; y grows downward in bitmap coordinates, so a positive sin
                    ' moves the bullet down.
                    ch_Teki1_1_YW_BW_V2_Val5_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_YW_BW_V2_Val5_0_0_dx(Kazu0, Kazu1) * System.Math.Cos(ch_Teki1_1_YW_BW_V2_Val5_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_YW_BW_V2_Val5_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_YW_BW_V2_Val5_0_0_dy(Kazu0, Kazu1) * System.Math.Sin(ch_Teki1_1_YW_BW_V2_Val5_0_0_dr(Kazu0, Kazu1))

                    '画面から外れた弾を消す
                    If ch_Teki1_1_YW_BW_V2_Val5_0_0_x(Kazu0, Kazu1) <= -330 Or ch_Teki1_1_YW_BW_V2_Val5_0_0_x(Kazu0, Kazu1) >= B640 + WG * 2 + 330 Or ch_Teki1_1_YW_BW_V2_Val5_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_YW_BW_V2_Val5_0_0_y(Kazu0, Kazu1) >= B720 + 60 Then
                        ' Off-screen bullets go back to the parking spot with zero speed and
                        ' active = 0, which frees the slot for Put; drt is left as it is because
                        ' Put clears it.
                        ch_Teki1_1_YW_BW_V2_Val5_0_0_x(Kazu0, Kazu1) = B640 + 2550
                        ch_Teki1_1_YW_BW_V2_Val5_0_0_y(Kazu0, Kazu1) = (B720 - 10) / 2

                        ch_Teki1_1_YW_BW_V2_Val5_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_YW_BW_V2_Val5_0_0_dy(Kazu0, Kazu1) = 0

                        ch_Teki1_1_YW_BW_V2_Val5_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    '-------------------------------------------------------------------------
                    '[CheckBonBon]
                    '-------------------------------------------------------------------------
                    If ch_Teki1_1_YW_BW_V2_Val5_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' The hit check runs only while the ship is active and BonBon is still 0.
                        ' VB And and Or always evaluate both sides.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The ship's hit box is 30 px wide (Px + 20 to Px + 50) and 40 px tall
                            ' (Py + 30 to Py + 70), both edges inclusive.
                            If ch_Teki1_1_YW_BW_V2_Val5_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_YW_BW_V2_Val5_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_YW_BW_V2_Val5_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_YW_BW_V2_Val5_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the ship's flag is raised; the bullet stays active and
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
    ''' Paints live Val5 bullets for enemies 45 to 48 on background 2 only; each is a 16 x 44 region
    ''' of the sprite, rotated about the bullet's centre.
    ''' </summary>
    Private Sub DrawTeki1_1_YW_BW_V2_Val5_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No = 2 Then
            For Kazu0 As Integer = 45 To 48
                For Kazu1 As Integer = 0 To 39
                    If ch_Teki1_1_YW_BW_V2_Val5_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim g As Graphics
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                        ' The sprite is turned by dr minus 90°, rounded to whole degrees by CInt:
                        ' a bullet heading straight down (dr = 90°) is drawn unrotated, and one at
                        ' the 250° launch angle is turned 160°.
                        myMatrix.RotateAt(CInt(-90.0 + ch_Teki1_1_YW_BW_V2_Val5_0_0_dr(Kazu0, Kazu1) * 180.0 / Math.PI), New Point(CInt(ch_Teki1_1_YW_BW_V2_Val5_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_YW_BW_V2_Val5_0_0_y(Kazu0, Kazu1))))

                        ' A fresh Graphics is made for every bullet and disposed right after
                        ' drawing, so the transform of one bullet never carries over to the next.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        ' The destination rectangle is offset by half the sprite size (8, 22),
                        ' which centres the 16 x 44 image on (x, y), the same point the rotation
                        ' pivots on.
                        g.DrawImage(PicSt2_Sfs0_6_Val03.Image, New Rectangle(New Point(CInt(ch_Teki1_1_YW_BW_V2_Val5_0_0_x(Kazu0, Kazu1) - 8), CInt(ch_Teki1_1_YW_BW_V2_Val5_0_0_y(Kazu0, Kazu1) - 22)), New Size(16, 44)), New Rectangle(New Point(0, 0), New Size(16, 44)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next

        End If

    End Sub
#End Region

#Region "Teki1_1_YW_BW_V2_Val6_0_0"

    ''' <summary>
    ''' Resets the Val6 pool the same way Init does for Val5, using Val6's own arrays.
    ''' </summary>
    Private Sub InitTeki1_1_YW_BW_V2_Val6_0_0()
        For Kazu0 As Integer = 0 To 64
            For Kazu1 As Integer = 0 To 39
                ch_Teki1_1_YW_BW_V2_Val6_0_0_x(Kazu0, Kazu1) = B640 + 2550
                ch_Teki1_1_YW_BW_V2_Val6_0_0_y(Kazu0, Kazu1) = (B720 - 10) / 2

                ch_Teki1_1_YW_BW_V2_Val6_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val6_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val6_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val6_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val6_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val6_0_0_stf(Kazu0, Kazu1) = 0

                ch_Teki1_1_YW_BW_V2_Val6_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val6_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

                ch_Teki1_1_YW_BW_V2_Val6_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_YW_BW_V2_Val6_0_0_cnt(Kazu0) = 0
        Next
    End Sub
    ''' <summary>
    ''' Spawns a Val6 bullet like the Val5 Put, but each side sits 20 px further from the enemy.
    ''' </summary>
    Private Sub PutTeki1_1_YW_BW_V2_Val6_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_YW_BW_V2_Val6_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 2 Then
                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Left side at Px - 191 minus the weighted Rt1 terms; with Px = 600 and
                        ' zero terms, x = 409.
                        ch_Teki1_1_YW_BW_V2_Val6_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) - 3.5 * ch_Teki1_1_Rt1_4(Kazu0) - 46 + 160 - 120
                        ch_Teki1_1_YW_BW_V2_Val6_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ' Right side at Px + 221 plus the weighted Rt1 terms; with Px = 600 and
                        ' zero terms, x = 821, so the two Val6 columns flank the Val5 columns.
                        ch_Teki1_1_YW_BW_V2_Val6_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 3.5 * ch_Teki1_1_Rt1_4(Kazu0) + 46 + 40 + 120
                        ch_Teki1_1_YW_BW_V2_Val6_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35

                    End If
                End If
            End If

            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_YW_BW_V2_Val6_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_YW_BW_V2_Val6_0_0_dy(Kazu0, Kazu1) = 14
            End If

            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ' Straight-up start heading, replaced by Move_Ptn_No1 on the first tick as in
                ' Val5.
                ch_Teki1_1_YW_BW_V2_Val6_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 ' 上方向
            End If

            ch_Teki1_1_YW_BW_V2_Val6_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val6_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val6_0_0_stf(Kazu0, Kazu1) = 1

            ch_Teki1_1_YW_BW_V2_Val6_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val6_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_YW_BW_V2_Val6_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Val6 pair trigger: slots i and 20 + i fire when the enemy's counter reaches 5 * i.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_YW_BW_V2_Val6_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_YW_BW_V2_Val6_0_0_cnt(Kazu0) = (5 * i) Then
            PutTeki1_1_YW_BW_V2_Val6_0_0(Kazu0, i)
            PutTeki1_1_YW_BW_V2_Val6_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Four-tick spacing variant of the Val6 pair trigger.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_YW_BW_V2_Val6_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_YW_BW_V2_Val6_0_0_cnt(Kazu0) = (4 * i) Then
            PutTeki1_1_YW_BW_V2_Val6_0_0(Kazu0, i)
            PutTeki1_1_YW_BW_V2_Val6_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Val6 spawner with the same 76-tick cycle as Val5, firing pairs 1 to 15; it keeps its own
    ''' counter, so the two pools only stay in step if they are initialised and called on the same
    ''' ticks.
    ''' </summary>
    Private Sub SetTeki1_1_YW_BW_V2_Val6_0_0(ByVal Kazu0 As Integer)
        ch_Teki1_1_YW_BW_V2_Val6_0_0_cnt(Kazu0) += 1

        If m_Back_No = 2 Then
            If Kazu0 >= 45 And Kazu0 <= 48 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_YW_BW_V2_Val6_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_YW_BW_V2_Val6_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_YW_BW_V2_Val6_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same steering timeline as the Val5 version (snap, sharp turn, slow drift, repeat after tick
    ''' 400), applied to Val6's drt and dr arrays.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_YW_BW_V2_Val6_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

        ch_Teki1_1_YW_BW_V2_Val6_0_0_drt(ie0, ie1) += 1

        If ch_Teki1_1_YW_BW_V2_Val6_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_YW_BW_V2_Val6_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_YW_BW_V2_Val6_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180.0
        End If
        If ch_Teki1_1_YW_BW_V2_Val6_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_YW_BW_V2_Val6_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_YW_BW_V2_Val6_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180.0
        End If
        If ch_Teki1_1_YW_BW_V2_Val6_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_YW_BW_V2_Val6_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_YW_BW_V2_Val6_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180.0
        End If

        If ch_Teki1_1_YW_BW_V2_Val6_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_YW_BW_V2_Val6_0_0_drt(ie0, ie1) = 0
        End If

    End Sub
    ''' <summary>
    ''' Val6 per-tick update, with the same steering angles, 14 px speed, off-screen limits and hit
    ''' box as Val5.
    ''' </summary>
    Private Sub MoveTeki1_1_YW_BW_V2_Val6_0_0()
        For Kazu0 As Integer = 0 To 64
            For Kazu1 As Integer = 0 To 39
                If ch_Teki1_1_YW_BW_V2_Val6_0_0_active(Kazu0, Kazu1) = 1 Then

                    If m_Back_No = 2 Then
                        If Kazu0 >= 45 And Kazu0 <= 48 Then
                            If Kazu1 >= 0 And Kazu1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_YW_BW_V2_Val6_0_0(Kazu0, Kazu1, 250, -8.0, -0.9)
                            End If
                            If Kazu1 >= 20 And Kazu1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_YW_BW_V2_Val6_0_0(Kazu0, Kazu1, 290, +8.0, +0.9)
                            End If
                        End If
                    End If

                    ' The step follows the steering call, so this tick's motion uses the freshly
                    ' changed angle.
                    ch_Teki1_1_YW_BW_V2_Val6_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_YW_BW_V2_Val6_0_0_dx(Kazu0, Kazu1) * System.Math.Cos(ch_Teki1_1_YW_BW_V2_Val6_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_YW_BW_V2_Val6_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_YW_BW_V2_Val6_0_0_dy(Kazu0, Kazu1) * System.Math.Sin(ch_Teki1_1_YW_BW_V2_Val6_0_0_dr(Kazu0, Kazu1))

                    '画面から外れた弾を消す
                    If ch_Teki1_1_YW_BW_V2_Val6_0_0_x(Kazu0, Kazu1) <= -330 Or ch_Teki1_1_YW_BW_V2_Val6_0_0_x(Kazu0, Kazu1) >= B640 + WG * 2 + 330 Or ch_Teki1_1_YW_BW_V2_Val6_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_YW_BW_V2_Val6_0_0_y(Kazu0, Kazu1) >= B720 + 60 Then
                        ' Parks the bullet and frees its slot so the next matching count in the
                        ' Val6 spawner can reuse it.
                        ch_Teki1_1_YW_BW_V2_Val6_0_0_x(Kazu0, Kazu1) = B640 + 2550
                        ch_Teki1_1_YW_BW_V2_Val6_0_0_y(Kazu0, Kazu1) = (B720 - 10) / 2

                        ch_Teki1_1_YW_BW_V2_Val6_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_YW_BW_V2_Val6_0_0_dy(Kazu0, Kazu1) = 0

                        ch_Teki1_1_YW_BW_V2_Val6_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    '-------------------------------------------------------------------------
                    '[CheckBonBon]
                    '-------------------------------------------------------------------------
                    If ch_Teki1_1_YW_BW_V2_Val6_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' Both conditions are evaluated together, and the test runs only when the
                        ' ship is active and its flag is still 0.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_YW_BW_V2_Val6_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_YW_BW_V2_Val6_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_YW_BW_V2_Val6_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_YW_BW_V2_Val6_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Draws Val6 bullets with the same sprite image, size and rotation rule as Val5, so the two
    ''' pools look alike on screen.
    ''' </summary>
    Private Sub DrawTeki1_1_YW_BW_V2_Val6_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No = 2 Then
            For Kazu0 As Integer = 45 To 48
                For Kazu1 As Integer = 0 To 39
                    If ch_Teki1_1_YW_BW_V2_Val6_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim g As Graphics
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                        ' Rotation pivots on the rounded bullet centre; dr is converted to degrees
                        ' and shifted by -90 so a downward heading draws unrotated.
                        myMatrix.RotateAt(CInt(-90.0 + ch_Teki1_1_YW_BW_V2_Val6_0_0_dr(Kazu0, Kazu1) * 180.0 / Math.PI), New Point(CInt(ch_Teki1_1_YW_BW_V2_Val6_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_YW_BW_V2_Val6_0_0_y(Kazu0, Kazu1))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        g.DrawImage(PicSt2_Sfs0_6_Val03.Image, New Rectangle(New Point(CInt(ch_Teki1_1_YW_BW_V2_Val6_0_0_x(Kazu0, Kazu1) - 8), CInt(ch_Teki1_1_YW_BW_V2_Val6_0_0_y(Kazu0, Kazu1) - 22)), New Size(16, 44)), New Rectangle(New Point(0, 0), New Size(16, 44)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next

        End If

    End Sub
#End Region

#Region "Teki1_1_BW_Setuno_V2_Val0_0_0()"

    ''' <summary>
    ''' Puts every BW_Setuno slot into the parked, inactive state and zeroes each enemy's counter,
    ''' the same layout the Val5 and Val6 pools use.
    ''' </summary>
    Private Sub InitTeki1_1_BW_Setuno_V2_Val0_0_0()
        For Kazu0 As Integer = 0 To 64
            For Kazu1 As Integer = 0 To 39
                ch_Teki1_1_BW_Setuno_V2_Val0_0_0_x(Kazu0, Kazu1) = B640 + 2550
                ch_Teki1_1_BW_Setuno_V2_Val0_0_0_y(Kazu0, Kazu1) = (B720 - 10) / 2

                ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_BW_Setuno_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_BW_Setuno_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_BW_Setuno_V2_Val0_0_0_stf(Kazu0, Kazu1) = 0

                ch_Teki1_1_BW_Setuno_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_BW_Setuno_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

                ch_Teki1_1_BW_Setuno_V2_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ' The counter is per enemy, so it is cleared once per outer pass rather than once per
            ' slot.
            ch_Teki1_1_BW_Setuno_V2_Val0_0_0_cnt(Kazu0) = 0
        Next
    End Sub

#End Region

End Class
