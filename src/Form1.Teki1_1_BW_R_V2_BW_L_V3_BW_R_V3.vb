' Runs pools of enemy bullets, each kept in parallel arrays indexed by emitter number (0–64) and
' slot (0–39 or 0–59), with behaviour chosen by the stage value m_Back_No and the emitter's index
' range. Set routines advance a per-emitter counter and, on matching counts, call Put routines
' that place a bullet and mark it active. Move routines turn each active bullet through a timed
' three-phase angle schedule, step it along that angle, park it once it leaves the field, and
' raise ch_Jiki1_1_BonBon when it overlaps the player's box. Draw routines paint each active
' bullet's sprite rotated to its heading. Init routines reset a pool to parked, inactive slots and
' zero its counters.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Places a single bullet in slot i once the emitter's counter equals 4*i (i + 3*i), so slot 5
    ''' fires at count 20.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_BW_R_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_BW_R_V2_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_BW_R_V2_Val0_0_0(Kazu0, i)
        End If

    End Sub
    ''' <summary>
    ''' Places a pair of bullets, in slots i and 20+i, once the emitter's counter equals 5*i, so
    ''' both halves of the pool fill in step.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_BW_R_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_BW_R_V2_Val0_0_0_cnt(Kazu0) = 5 * i Then

            PutTeki1_1_BW_R_V2_Val0_0_0(Kazu0, i)
            PutTeki1_1_BW_R_V2_Val0_0_0(Kazu0, 20 + i)

        End If

    End Sub
    ''' <summary>
    ''' Called once per tick for an emitter. It advances the emitter's counter and, in stage 3 for
    ''' emitters 41–43, fires the matching pair.
    ''' </summary>
    Private Sub SetTeki1_1_BW_R_V2_Val0_0_0(ByVal Kazu0 As Integer)

        ' The counter is raised before the check, so a count of 0 is never seen and slot i = 0
        ' never fires.
        ch_Teki1_1_BW_R_V2_Val0_0_0_cnt(Kazu0) += 1

        '******************************************************************************************
        If m_Back_No = 3 Then
            If Kazu0 >= 41 And Kazu0 <= 43 Then

                ' Each tick at most one i matches, because 5*i is distinct for every i.
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_BW_R_V2_Val0_0_0(Kazu0, i)
                Next i
                ' The reset comes after the loop, so count 90 still fires i = 18. With counts
                ' 1–90, pairs i = 1..18 fire and i = 19 (count 95) is never reached.
                If ch_Teki1_1_BW_R_V2_Val0_0_0_cnt(Kazu0) >= 90 Then ch_Teki1_1_BW_R_V2_Val0_0_0_cnt(Kazu0) = 0

            End If
        End If

    End Sub
    ''' <summary>
    ''' Steers one bullet by its own tick timer drt. Ticks 1–3 set the heading to KakuDo0 degrees,
    ''' ticks 4–23 add KakuDo1 degrees per tick, and ticks 24–400 add KakuDo2 degrees per tick.
    ''' Angles are stored in radians in dr.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_BW_R_V2_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

        ch_Teki1_1_BW_R_V2_Val0_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_BW_R_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_R_V2_Val0_0_0_drt(ie0, ie1) <= 3 Then ch_Teki1_1_BW_R_V2_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        ' Twenty ticks at KakuDo1; with 8 this turns 160°, so a 290° start reaches 450° (that is,
        ' 90°) after tick 23.
        If ch_Teki1_1_BW_R_V2_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_R_V2_Val0_0_0_drt(ie0, ie1) <= 23 Then ch_Teki1_1_BW_R_V2_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        ' There are 377 ticks here; at 0.1 they add 37.7° more.
        If ch_Teki1_1_BW_R_V2_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_R_V2_Val0_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_BW_R_V2_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        ' After tick 400 the timer wraps to 0, so the next call is tick 1 again and snaps the
        ' heading back to KakuDo0.
        If ch_Teki1_1_BW_R_V2_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_BW_R_V2_Val0_0_0_drt(ie0, ie1) = 0

    End Sub
    ''' <summary>
    ''' Every tick this scans the whole 65 × 40 pool and touches only active slots.
    ''' </summary>
    Private Sub MoveTeki1_1_BW_R_V2_Val0_0_0()

        For m As Integer = 0 To 64
            For n As Integer = 0 To 39
                If ch_Teki1_1_BW_R_V2_Val0_0_0_active(m, n) = 1 Then

                    '**************************************************************************************
                    If m_Back_No = 3 Then
                        ' Steering applies only in stage 3 to emitters 41–43. In other stages an
                        ' active bullet keeps whatever dr it already has.
                        If m >= 41 And m <= 43 Then
                            ' The two slot bands start 8° apart (290° and 298°) and then share the
                            ' same turn rates, so the paired bullets fired by SetPtn5 travel as
                            ' offset twins.
                            If n >= 0 And n <= 19 Then Move_Ptn_No1_Teki1_1_BW_R_V2_Val0_0_0(m, n, 290, 8, 0.1)
                            If n >= 20 And n <= 39 Then Move_Ptn_No1_Teki1_1_BW_R_V2_Val0_0_0(m, n, 298, 8, 0.1)
                        End If
                    End If

                    ' Speed is split per axis: x uses dx*cos(dr) and y uses dy*sin(dr). With y
                    ' growing downward, an angle of 90° moves the bullet down the screen.
                    ch_Teki1_1_BW_R_V2_Val0_0_0_x(m, n) += ch_Teki1_1_BW_R_V2_Val0_0_0_dx(m, n) * Math.Cos(ch_Teki1_1_BW_R_V2_Val0_0_0_dr(m, n))
                    ch_Teki1_1_BW_R_V2_Val0_0_0_y(m, n) += ch_Teki1_1_BW_R_V2_Val0_0_0_dy(m, n) * Math.Sin(ch_Teki1_1_BW_R_V2_Val0_0_0_dr(m, n))
                    ' The field runs from -130 to B640 + WG*2 + 130 in x and from -60 to B720 + 60
                    ' in y. A bullet on or past either edge is retired.
                    If ch_Teki1_1_BW_R_V2_Val0_0_0_x(m, n) <= -130 Or ch_Teki1_1_BW_R_V2_Val0_0_0_x(m, n) >= B640 + WG * 2 + 130 Or ch_Teki1_1_BW_R_V2_Val0_0_0_y(m, n) <= -60 Or ch_Teki1_1_BW_R_V2_Val0_0_0_y(m, n) >= B720 + 60 Then
                        ' The parked position, zero speed and active = 0 match what the Init
                        ' routines write, so the slot is free for the next Put.
                        ch_Teki1_1_BW_R_V2_Val0_0_0_x(m, n) = B640 + 2550
                        ch_Teki1_1_BW_R_V2_Val0_0_0_y(m, n) = (B720 - 10) / 2
                        ch_Teki1_1_BW_R_V2_Val0_0_0_dx(m, n) = 0
                        ch_Teki1_1_BW_R_V2_Val0_0_0_dy(m, n) = 0
                        ch_Teki1_1_BW_R_V2_Val0_0_0_active(m, n) = 0
                    End If

                    ' This check still runs on the tick a bullet was parked. The parked x of B640
                    ' + 2550 is positive, so it reaches the box test with its parked coordinates.
                    If ch_Teki1_1_BW_R_V2_Val0_0_0_x(m, n) > 0 Then
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is the player position plus 20 to 50 in x and plus 30 to
                            ' 70 in y, bounds included. It is tested only while the player is
                            ' active and not already flagged.
                            If ch_Teki1_1_BW_R_V2_Val0_0_0_x(m, n) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_BW_R_V2_Val0_0_0_x(m, n) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_BW_R_V2_Val0_0_0_y(m, n) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_BW_R_V2_Val0_0_0_y(m, n) <= ch_Jiki1_1_Py + 70 Then ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If

                End If
            Next n
        Next m

    End Sub
    ''' <summary>
    ''' Draws only stage 3 emitters 41–43, matching the only emitters this group steers.
    ''' </summary>
    Private Sub DrawTeki1_1_BW_R_V2_Val0_0_0(ByVal CanvasWork As Bitmap)

        '********************************************************************************************
        If m_Back_No = 3 Then
            For m As Integer = 41 To 43
                For n As Integer = 0 To 39
                    If ch_Teki1_1_BW_R_V2_Val0_0_0_active(m, n) = 1 Then

                        Dim Gx As Graphics
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        ' The rotation is the heading in degrees minus 90, rounded by CInt, around
                        ' the bullet's position. At dr = 90° the rotation is 0, so the image is
                        ' drawn as stored when travelling toward increasing y.
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_BW_R_V2_Val0_0_0_dr(m, n) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_BW_R_V2_Val0_0_0_x(m, n)), CInt(ch_Teki1_1_BW_R_V2_Val0_0_0_y(m, n))))
                        Gx = Graphics.FromImage(CanvasWork)
                        Gx.Transform = myMatrix
                        ' The 20 × 44 source image is drawn centred on the bullet, offset by half
                        ' its width and height (10, 22).
                        Gx.DrawImage(PicSt3_Sfs2_13_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_R_V2_Val0_0_0_x(m, n) - 10), CInt(ch_Teki1_1_BW_R_V2_Val0_0_0_y(m, n) - 22)), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                        ' A new Graphics and Matrix are made for every bullet and disposed right
                        ' after, so no transform carries over to the next bullet.
                        Gx.Dispose()
                        myMatrix.Dispose()

                    End If
                Next n
            Next m
        End If

    End Sub
    ''' <summary>
    ''' Resets the 65 × 60 L_V3 pool. Each slot gets the same parked position and zero state that
    ''' the Move routines use when retiring a bullet.
    ''' </summary>
    Private Sub InitTeki1_1_BW_L_V3_Val0_0_0()

        For m As Integer = 0 To 64
            For n As Integer = 0 To 59

                ch_Teki1_1_BW_L_V3_Val0_0_0_x(m, n) = B640 + 2550
                ch_Teki1_1_BW_L_V3_Val0_0_0_y(m, n) = (B720 - 10) / 2
                ch_Teki1_1_BW_L_V3_Val0_0_0_dx(m, n) = 0
                ch_Teki1_1_BW_L_V3_Val0_0_0_dy(m, n) = 0
                ch_Teki1_1_BW_L_V3_Val0_0_0_dr(m, n) = 0
                ch_Teki1_1_BW_L_V3_Val0_0_0_drt(m, n) = 0
                ch_Teki1_1_BW_L_V3_Val0_0_0_acnt(m, n) = 0
                ch_Teki1_1_BW_L_V3_Val0_0_0_stf(m, n) = 0
                ch_Teki1_1_BW_L_V3_Val0_0_0_bonbon(m, n) = 0
                ch_Teki1_1_BW_L_V3_Val0_0_0_bonbon_cnt(m, n) = 0
                ch_Teki1_1_BW_L_V3_Val0_0_0_active(m, n) = 0

            Next n
            ' The per-emitter counter is zeroed once per emitter, after its slots, so the next Set
            ' starts its pattern from count 1.
            ch_Teki1_1_BW_L_V3_Val0_0_0_cnt(m) = 0
        Next m

    End Sub
    ''' <summary>
    ''' Arms slot (Kazu0, Kazu1) only if it is inactive, so a repeated Put on a live bullet is
    ''' ignored. The start point depends on stage and emitter; for an emitter no branch matches, x
    ''' and y stay as they were (the parked point after Init or retirement).
    ''' </summary>
    Private Sub PutTeki1_1_BW_L_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_BW_L_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            '*******************************************************************************************
            If m_Back_No = 3 Then
                If Kazu0 >= 41 And Kazu0 <= 43 Then
                    ' Stage 3 emitters spawn at a fixed offset from the emitter's position: 13
                    ' left and 106 up.
                    ch_Teki1_1_BW_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 13
                    ch_Teki1_1_BW_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 91
                End If
            End If

            '*******************************************************************************************
            If m_Back_No = 4 Then

                '本体ufoロケット
                If Kazu0 >= 5 And Kazu0 <= 9 Then
                    ch_Teki1_1_BW_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 35
                    ch_Teki1_1_BW_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 35
                End If

                '周囲ufoロケット
                If Kazu0 >= 10 And Kazu0 <= 19 Then
                    ' These emitters spawn on a circle of radius 35 around (Px + 15, Py + 15).
                    ' Because cos(180 + a) = -cos(a), the point is Px + 15 + 35·cos(a) at angle a
                    ' = ch_Teki1_1_Mr1_1(Kazu0); for a = 0 it is (Px + 50, Py + 15).
                    ch_Teki1_1_BW_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 35 * Math.Cos((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_BW_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 35 * Math.Sin((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                End If

                '本体 宇宙戦艦リサール３
                If Kazu0 = 25 Then
                    ' The x offset shifts with ch_Teki1_1_Rt1_2 and ch_Teki1_1_Rt1_3 scaled by 1.4
                    ' and 4.8, so the spawn point follows those values. The y offset is a fixed
                    ' 274 above Py.
                    ch_Teki1_1_BW_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 33 - 48 - 1.4 * ch_Teki1_1_Rt1_2(Kazu0) - 4.8 * ch_Teki1_1_Rt1_3(Kazu0) - 24
                    ch_Teki1_1_BW_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 - 173
                End If

            End If

            '*******************************************************************************************
            If m_Back_No = 5 Then
                If Kazu0 = 34 Then
                    ch_Teki1_1_BW_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 2.9 * ch_Teki1_1_Rt1_3(Kazu0) - 3.4 * ch_Teki1_1_Rt1_4(Kazu0) + 100 - 58
                    ch_Teki1_1_BW_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 47 + 12 - 81 + 22
                End If
            End If

            ' All branches share the same launch state: speed 10 on both axes, heading 1.5π (270°,
            ' straight up since y grows downward), timers cleared, and the slot marked active.
            ch_Teki1_1_BW_L_V3_Val0_0_0_dx(Kazu0, Kazu1) = 10
            ch_Teki1_1_BW_L_V3_Val0_0_0_dy(Kazu0, Kazu1) = 10
            ch_Teki1_1_BW_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * 1.5
            ch_Teki1_1_BW_L_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_L_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ' stf and the bonbon fields are reset here but are not read by the Move or Draw code
            ' in this file.
            ch_Teki1_1_BW_L_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_L_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_L_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_L_V3_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub
    ''' <summary>
    ''' Single-slot variant for the L_V3 pool: it fires slot i when the counter equals 4*i.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_BW_L_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_BW_L_V3_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_BW_L_V3_Val0_0_0(Kazu0, i)
        End If

    End Sub
    ''' <summary>
    ''' Fires three bullets, in slots i, 20+i and 40+i, when the counter equals 5*i; these are the
    ''' three bands that Move steers from different start angles.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_BW_L_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_BW_L_V3_Val0_0_0_cnt(Kazu0) = 5 * i Then

            PutTeki1_1_BW_L_V3_Val0_0_0(Kazu0, i)
            PutTeki1_1_BW_L_V3_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_BW_L_V3_Val0_0_0(Kazu0, 40 + i)

        End If

    End Sub
    ''' <summary>
    ''' Same counter scheme as the R_V2 Set: with a reset at 90, i = 1..18 fire, i = 0 and i = 19
    ''' never do. Only the eligible emitters differ by stage.
    ''' </summary>
    Private Sub SetTeki1_1_BW_L_V3_Val0_0_0(ByVal Kazu0 As Integer)

        ch_Teki1_1_BW_L_V3_Val0_0_0_cnt(Kazu0) += 1

        '******************************************************************************************
        If m_Back_No = 3 Then
            If Kazu0 >= 41 And Kazu0 <= 43 Then

                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_BW_L_V3_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_BW_L_V3_Val0_0_0_cnt(Kazu0) >= 90 Then ch_Teki1_1_BW_L_V3_Val0_0_0_cnt(Kazu0) = 0

            End If
        End If

        '******************************************************************************************
        If m_Back_No = 4 Then
            ' And binds tighter than Or, so this reads as emitters 5–19, or emitter 25.
            If Kazu0 >= 5 And Kazu0 <= 19 Or Kazu0 = 25 Then

                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_BW_L_V3_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_BW_L_V3_Val0_0_0_cnt(Kazu0) >= 90 Then ch_Teki1_1_BW_L_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

        '******************************************************************************************
        If m_Back_No = 5 Then
            If Kazu0 = 34 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_BW_L_V3_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_BW_L_V3_Val0_0_0_cnt(Kazu0) >= 90 Then ch_Teki1_1_BW_L_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same three-phase schedule as the R_V2 steering, applied to the L_V3 arrays.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_BW_L_V3_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

        ch_Teki1_1_BW_L_V3_Val0_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_BW_L_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_L_V3_Val0_0_0_drt(ie0, ie1) <= 3 Then ch_Teki1_1_BW_L_V3_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        If ch_Teki1_1_BW_L_V3_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_L_V3_Val0_0_0_drt(ie0, ie1) <= 23 Then ch_Teki1_1_BW_L_V3_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        If ch_Teki1_1_BW_L_V3_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_L_V3_Val0_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_BW_L_V3_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        If ch_Teki1_1_BW_L_V3_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_BW_L_V3_Val0_0_0_drt(ie0, ie1) = 0

    End Sub
    ''' <summary>
    ''' Scans the full 65 × 60 L_V3 pool each tick. Only active slots move, and only the listed
    ''' stage and emitter combinations are steered.
    ''' </summary>
    Private Sub MoveTeki1_1_BW_L_V3_Val0_0_0()

        For m As Integer = 0 To 64
            For n As Integer = 0 To 59
                If ch_Teki1_1_BW_L_V3_Val0_0_0_active(m, n) = 1 Then

                    '***********************************************************************************************
                    If m_Back_No = 3 Then
                        If m >= 41 And m <= 43 Then
                            ' A negative turn bends the other way. For slot 20: 242° on ticks 1–3,
                            ' 242 − 160 = 82° after tick 23, then 82 − 75.4 = 6.6° by tick 400.
                            If n >= 0 And n <= 19 Then Move_Ptn_No1_Teki1_1_BW_L_V3_Val0_0_0(m, n, 250, -8, -0.2)
                            If n >= 20 And n <= 39 Then Move_Ptn_No1_Teki1_1_BW_L_V3_Val0_0_0(m, n, 242, -8, -0.2)
                            If n >= 40 And n <= 59 Then Move_Ptn_No1_Teki1_1_BW_L_V3_Val0_0_0(m, n, 258, -8, -0.2)
                        End If
                    End If

                    '***********************************************************************************************
                    If m_Back_No = 4 Then
                        ' Emitters 5–9 and 25 use the same fixed starts as stage 3. Emitters 10–19
                        ' have their own branch below.
                        If m >= 5 And m <= 9 Or m = 25 Then
                            If n >= 0 And n <= 19 Then Move_Ptn_No1_Teki1_1_BW_L_V3_Val0_0_0(m, n, 250, -8, -0.2)
                            If n >= 20 And n <= 39 Then Move_Ptn_No1_Teki1_1_BW_L_V3_Val0_0_0(m, n, 242, -8, -0.2)
                            If n >= 40 And n <= 59 Then Move_Ptn_No1_Teki1_1_BW_L_V3_Val0_0_0(m, n, 258, -8, -0.2)
                        End If
                        If m >= 10 And m <= 19 Then
                            ' The start angles are the stage 3 ones plus 180° plus the emitter's
                            ' ch_Teki1_1_Mr1_1, matching the 180 + Mr1_1 ring used in Put. The
                            ' value is read only during ticks 1–3, when KakuDo0 is applied.
                            If n >= 0 And n <= 19 Then Move_Ptn_No1_Teki1_1_BW_L_V3_Val0_0_0(m, n, 430 + ch_Teki1_1_Mr1_1(m), -8, -0.2)
                            If n >= 20 And n <= 39 Then Move_Ptn_No1_Teki1_1_BW_L_V3_Val0_0_0(m, n, 422 + ch_Teki1_1_Mr1_1(m), -8, -0.2)
                            If n >= 40 And n <= 59 Then Move_Ptn_No1_Teki1_1_BW_L_V3_Val0_0_0(m, n, 438 + ch_Teki1_1_Mr1_1(m), -8, -0.2)
                        End If
                    End If

                    '***********************************************************************************************
                    If m_Back_No = 5 Then
                        If m = 34 Then
                            If n >= 0 And n <= 19 Then Move_Ptn_No1_Teki1_1_BW_L_V3_Val0_0_0(m, n, 250, -8, -0.2)
                            If n >= 20 And n <= 39 Then Move_Ptn_No1_Teki1_1_BW_L_V3_Val0_0_0(m, n, 242, -8, -0.2)
                            If n >= 40 And n <= 59 Then Move_Ptn_No1_Teki1_1_BW_L_V3_Val0_0_0(m, n, 258, -8, -0.2)
                        End If
                    End If

                    ' Movement, retirement and the player hit test below repeat the R_V2 logic on
                    ' the L_V3 arrays.
                    ch_Teki1_1_BW_L_V3_Val0_0_0_x(m, n) += ch_Teki1_1_BW_L_V3_Val0_0_0_dx(m, n) * Math.Cos(ch_Teki1_1_BW_L_V3_Val0_0_0_dr(m, n))
                    ch_Teki1_1_BW_L_V3_Val0_0_0_y(m, n) += ch_Teki1_1_BW_L_V3_Val0_0_0_dy(m, n) * Math.Sin(ch_Teki1_1_BW_L_V3_Val0_0_0_dr(m, n))
                    If ch_Teki1_1_BW_L_V3_Val0_0_0_x(m, n) <= -130 Or ch_Teki1_1_BW_L_V3_Val0_0_0_x(m, n) >= B640 + WG * 2 + 130 Or ch_Teki1_1_BW_L_V3_Val0_0_0_y(m, n) <= -60 Or ch_Teki1_1_BW_L_V3_Val0_0_0_y(m, n) >= B720 + 60 Then
                        ch_Teki1_1_BW_L_V3_Val0_0_0_x(m, n) = B640 + 2550
                        ch_Teki1_1_BW_L_V3_Val0_0_0_y(m, n) = (B720 - 10) / 2
                        ch_Teki1_1_BW_L_V3_Val0_0_0_dx(m, n) = 0
                        ch_Teki1_1_BW_L_V3_Val0_0_0_dy(m, n) = 0
                        ch_Teki1_1_BW_L_V3_Val0_0_0_active(m, n) = 0
                    End If
                    If ch_Teki1_1_BW_L_V3_Val0_0_0_x(m, n) > 0 Then
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_BW_L_V3_Val0_0_0_x(m, n) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_BW_L_V3_Val0_0_0_x(m, n) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_BW_L_V3_Val0_0_0_y(m, n) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_BW_L_V3_Val0_0_0_y(m, n) <= ch_Jiki1_1_Py + 70 Then ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If

                End If
            Next n
        Next m

    End Sub
    ''' <summary>
    ''' Each stage and emitter range uses its own sprite. The rotation and centring follow the same
    ''' rule as the R_V2 draw, with offsets of half of each sprite's size.
    ''' </summary>
    Private Sub DrawTeki1_1_BW_L_V3_Val0_0_0(ByVal CanvasWork As Bitmap)

        '**************************************************************************************************
        If m_Back_No = 3 Then
            For m As Integer = 41 To 43
                For n As Integer = 0 To 59
                    If ch_Teki1_1_BW_L_V3_Val0_0_0_active(m, n) = 1 Then

                        Dim Gx As Graphics
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_BW_L_V3_Val0_0_0_dr(m, n) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_BW_L_V3_Val0_0_0_x(m, n)), CInt(ch_Teki1_1_BW_L_V3_Val0_0_0_y(m, n))))
                        Gx = Graphics.FromImage(CanvasWork)
                        Gx.Transform = myMatrix
                        Gx.DrawImage(PicSt3_Sfs2_2_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_L_V3_Val0_0_0_x(m, n) - 10), CInt(ch_Teki1_1_BW_L_V3_Val0_0_0_y(m, n) - 29)), New Size(20, 58)), New Rectangle(New Point(0, 0), New Size(20, 58)), GraphicsUnit.Pixel)
                        Gx.Dispose()
                        myMatrix.Dispose()

                    End If
                Next n
            Next m
        End If

        '****************************************************************************************************
        If m_Back_No = 4 Then

            ' Emitters 5–19 share the 18 × 46 sprite, offset by (9, 23). This covers both the
            ' fixed emitters and the ring emitters.
            For m As Integer = 5 To 19
                For n As Integer = 0 To 59
                    If ch_Teki1_1_BW_L_V3_Val0_0_0_active(m, n) = 1 Then

                        Dim Gx As Graphics
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_BW_L_V3_Val0_0_0_dr(m, n) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_BW_L_V3_Val0_0_0_x(m, n)), CInt(ch_Teki1_1_BW_L_V3_Val0_0_0_y(m, n))))
                        Gx = Graphics.FromImage(CanvasWork)
                        Gx.Transform = myMatrix
                        Gx.DrawImage(PicSt4_HouTuno0_0_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_L_V3_Val0_0_0_x(m, n) - 9), CInt(ch_Teki1_1_BW_L_V3_Val0_0_0_y(m, n) - 23)), New Size(18, 46)), New Rectangle(New Point(0, 0), New Size(18, 46)), GraphicsUnit.Pixel)
                        Gx.Dispose()
                        myMatrix.Dispose()

                    End If
                Next n
            Next m

            ' The single-value loop limits this sprite (14 × 44, offset 7, 22) to emitter 25.
            For m As Integer = 25 To 25
                For n As Integer = 0 To 59
                    If ch_Teki1_1_BW_L_V3_Val0_0_0_active(m, n) = 1 Then

                        Dim Gx As Graphics
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_BW_L_V3_Val0_0_0_dr(m, n) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_BW_L_V3_Val0_0_0_x(m, n)), CInt(ch_Teki1_1_BW_L_V3_Val0_0_0_y(m, n))))
                        Gx = Graphics.FromImage(CanvasWork)
                        Gx.Transform = myMatrix
                        Gx.DrawImage(PicSt4_Sfs1_5_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_L_V3_Val0_0_0_x(m, n) - 7), CInt(ch_Teki1_1_BW_L_V3_Val0_0_0_y(m, n) - 22)), New Size(14, 44)), New Rectangle(New Point(0, 0), New Size(14, 44)), GraphicsUnit.Pixel)
                        Gx.Dispose()
                        myMatrix.Dispose()

                    End If
                Next n
            Next m

        End If

        '*************************************************************************************************
        If m_Back_No = 5 Then
            ' Stage 5 draws only emitter 34, with an 18 × 42 sprite offset by (9, 21).
            For m As Integer = 34 To 34
                For n As Integer = 0 To 59
                    If ch_Teki1_1_BW_L_V3_Val0_0_0_active(m, n) = 1 Then

                        Dim Gx As Graphics
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_BW_L_V3_Val0_0_0_dr(m, n) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_BW_L_V3_Val0_0_0_x(m, n)), CInt(ch_Teki1_1_BW_L_V3_Val0_0_0_y(m, n))))
                        Gx = Graphics.FromImage(CanvasWork)
                        Gx.Transform = myMatrix
                        Gx.DrawImage(PicSt5_Sfs3_7_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_L_V3_Val0_0_0_x(m, n) - 9), CInt(ch_Teki1_1_BW_L_V3_Val0_0_0_y(m, n) - 21)), New Size(18, 42)), New Rectangle(New Point(0, 0), New Size(18, 42)), GraphicsUnit.Pixel)
                        Gx.Dispose()
                        myMatrix.Dispose()

                    End If
                Next n
            Next m
        End If

    End Sub
    ''' <summary>
    ''' Resets the 65 × 60 R_V3 pool to parked, inactive slots with zeroed motion and timer state,
    ''' as the other Init routine does.
    ''' </summary>
    Private Sub InitTeki1_1_BW_R_V3_Val0_0_0()

        For m As Integer = 0 To 64
            For n As Integer = 0 To 59

                ch_Teki1_1_BW_R_V3_Val0_0_0_x(m, n) = B640 + 2550
                ch_Teki1_1_BW_R_V3_Val0_0_0_y(m, n) = (B720 - 10) / 2
                ch_Teki1_1_BW_R_V3_Val0_0_0_dx(m, n) = 0
                ch_Teki1_1_BW_R_V3_Val0_0_0_dy(m, n) = 0
                ch_Teki1_1_BW_R_V3_Val0_0_0_dr(m, n) = 0
                ch_Teki1_1_BW_R_V3_Val0_0_0_drt(m, n) = 0
                ch_Teki1_1_BW_R_V3_Val0_0_0_acnt(m, n) = 0
                ch_Teki1_1_BW_R_V3_Val0_0_0_stf(m, n) = 0
                ch_Teki1_1_BW_R_V3_Val0_0_0_bonbon(m, n) = 0
                ch_Teki1_1_BW_R_V3_Val0_0_0_bonbon_cnt(m, n) = 0
                ch_Teki1_1_BW_R_V3_Val0_0_0_active(m, n) = 0

            Next n
            ' Zeroes each emitter's R_V3 counter after its slots are cleared.
            ch_Teki1_1_BW_R_V3_Val0_0_0_cnt(m) = 0
        Next m

    End Sub

End Class
