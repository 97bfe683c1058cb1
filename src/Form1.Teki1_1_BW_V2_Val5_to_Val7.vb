'■class フォーム
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    '■Sub 敵の配置(1-1-BW-V2-Val5-0-0)
    Private Sub PutTeki1_1_BW_V2_Val5_0_0(Kazu0 As Integer, Kazu1 As Integer)

        ' Only a slot whose active flag is 0 is filled. If the shot from an earlier round is still
        ' flying when its turn comes again, this call leaves it alone and that placement is
        ' skipped for the round.
        If ch_Teki1_1_BW_V2_Val5_0_0_active(Kazu0, Kazu1) = 0 Then

            ' The position is written only for row 56 while m_Back_No is 2. For any other row or
            ' background the slot keeps the x and y it already had, which after Init or a cull is
            ' the parked spot.
            If m_Back_No = 2 Then
                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Left half: with Rt1_2 and Rt1_3 both 0 this gives Px - 128 and Py - 277.
                        ' Larger Rt1_2 or Rt1_3 values push the spawn point further left.
                        ch_Teki1_1_BW_V2_Val5_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 32 - 47 - 2.8 * ch_Teki1_1_Rt1_2(Kazu0) - 2 * ch_Teki1_1_Rt1_3(Kazu0) - 49
                        ch_Teki1_1_BW_V2_Val5_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - 195
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ' The right half mirrors the left. With both Rt values 0 this is Px + 158,
                        ' so the two spawn points sit 286 apart and are centred on Px + 15.
                        ' Growing Rt values spread them apart on both sides.
                        ch_Teki1_1_BW_V2_Val5_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 32 + 47 + 2.8 * ch_Teki1_1_Rt1_2(Kazu0) + 2 * ch_Teki1_1_Rt1_3(Kazu0) + 49 + 94
                        ch_Teki1_1_BW_V2_Val5_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - 195
                    End If
                End If
            End If

            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ' dx and dy act as the speed along each axis. With both at 14, MoveTeki advances
                ' the shot 14 units per tick along its heading dr.
                ch_Teki1_1_BW_V2_Val5_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_BW_V2_Val5_0_0_dy(Kazu0, Kazu1) = 14
            End If

            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ' This is the starting heading in radians. For row 56 under background 2, MoveTeki
                ' calls Move_Ptn before moving, and that first tick overwrites dr, so this value
                ' only steers shots that Move_Ptn does not drive.
                ch_Teki1_1_BW_V2_Val5_0_0_dr(Kazu0, Kazu1) = 4.71238898038469
            End If
            ' drt is the per-shot tick counter that Move_Ptn uses to pick its phase. Zeroing it
            ' makes the first move count as tick 1.
            ch_Teki1_1_BW_V2_Val5_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val5_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val5_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_V2_Val5_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val5_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' active is set last and marks the slot live for MoveTeki and DrawTeki, which both
            ' skip slots whose flag is 0.
            ch_Teki1_1_BW_V2_Val5_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub


    '■Sub 敵のセット(1-1-BW-V2-Val5-0-0)
    Private Sub SetPtn5Teki1_1_BW_V2_Val5_0_0(Kazu0 As Integer, i As Integer)

        ' This fires only on the tick when the row counter equals 5*i. It places left slot i
        ' together with its right-hand partner 20 + i. Example: on count 15, i = 3 matches, so
        ' slots 3 and 23 are placed.
        If ch_Teki1_1_BW_V2_Val5_0_0_cnt(Kazu0) = 5 * i Then

            PutTeki1_1_BW_V2_Val5_0_0(Kazu0, 0 + i) '正面
            PutTeki1_1_BW_V2_Val5_0_0(Kazu0, 20 + i) '正面

        End If

    End Sub


    '■Sub 敵のセット(1-1-BW-V2-Val5-0-0)
    Private Sub SetPtn4Teki1_1_BW_V2_Val5_0_0(Kazu0 As Integer, i As Integer)

        ' The pairing is the same as in SetPtn5, but on a 4-tick spacing: count 12 matches i = 3
        ' and places slots 3 and 23.
        If ch_Teki1_1_BW_V2_Val5_0_0_cnt(Kazu0) = 4 * i Then

            PutTeki1_1_BW_V2_Val5_0_0(Kazu0, 0 + i) '正面
            PutTeki1_1_BW_V2_Val5_0_0(Kazu0, 20 + i) '正面

        End If

    End Sub


    '■Sub 敵のセット(1-1-BW-V2-Val5-0-0)
    Private Sub SetTeki1_1_BW_V2_Val5_0_0(Kazu0 As Integer)

        ' The counter is bumped before the checks for every row and background. It is wrapped back
        ' to 0 only inside the row 56, background 2 branch below.
        ch_Teki1_1_BW_V2_Val5_0_0_cnt(Kazu0) += 1

        If m_Back_No = 2 Then
            If Kazu0 = 56 Then

                ' Each of the 20 pair indices is tested against the current count. Only one i can
                ' equal count/5, so at most one pair is placed per call.
                For i As Integer = 0 To 19

                    SetPtn5Teki1_1_BW_V2_Val5_0_0(Kazu0, i)

                Next i

                ' This wraps the cycle. The call that reaches 76 still runs the loop, and only
                ' afterwards does the counter return to 0.
                If ch_Teki1_1_BW_V2_Val5_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_BW_V2_Val5_0_0_cnt(Kazu0) = 0
                End If

            End If
        End If

    End Sub


    '■Sub 敵の動作(1-1-BW-V2-Val5-0-0)
    Private Sub Move_Ptn_No1_Teki1_1_BW_V2_Val5_0_0(ie0 As Integer, ie1 As Integer, KakuDo0 As Integer, KakuDo1 As Double, KakuDo2 As Double)

        ' drt counts this shot's ticks since placement. The ranges below split it into a
        ' fixed-heading phase, a fast turn and a slow turn.
        ch_Teki1_1_BW_V2_Val5_0_0_drt(ie0, ie1) += 1

        ' Ticks 1-3 hold the heading at KakuDo0 degrees converted to radians. Example: 226 gives
        ' about 3.944 rad.
        If ch_Teki1_1_BW_V2_Val5_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_V2_Val5_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_BW_V2_Val5_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If

        ' Ticks 4-23 are 20 ticks of turning by KakuDo1 degrees each. With -8 the heading swings
        ' by -160 degrees in total, for example from 226 to 66.
        If ch_Teki1_1_BW_V2_Val5_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_V2_Val5_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_BW_V2_Val5_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If

        ' Ticks 24-400 are 377 ticks of slow turning by KakuDo2 degrees each. At 0.9 that adds up
        ' to 339.3 degrees, so a shot that stays on the field that long curls almost a full
        ' circle.
        If ch_Teki1_1_BW_V2_Val5_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_V2_Val5_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_BW_V2_Val5_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If

        ' After tick 400 the counter drops to 0. The next call counts 1 and snaps the heading back
        ' to KakuDo0, which restarts the whole pattern.
        If ch_Teki1_1_BW_V2_Val5_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_BW_V2_Val5_0_0_drt(ie0, ie1) = 0
        End If

    End Sub


    '■Sub 敵の移動(1-1-BW-V2-Val5-0-0)
    Private Sub MoveTeki1_1_BW_V2_Val5_0_0()

        ' Every row of the 65x40 table is advanced, but only row 56 gets a turn pattern. Active
        ' slots in other rows move straight along their current dr.
        For ie0 As Integer = 0 To 64
            For ie1 As Integer = 0 To 39

                If ch_Teki1_1_BW_V2_Val5_0_0_active(ie0, ie1) = 1 Then

                    If m_Back_No = 2 Then
                        If ie0 = 56 Then

                            ' The halves use mirrored angles: 226 and 314 are each 44 degrees from
                            ' 270, and the turn rates have opposite signs. As a result the left
                            ' and right shots curve as reflections of each other.
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val5_0_0(ie0, ie1, 226, -8.0, -0.9)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val5_0_0(ie0, ie1, 314, 8.0, 0.9)

                        End If
                    End If

                    ' Steering runs first, so the heading used here already includes this tick's
                    ' turn. Cos and Sin take radians, matching dr. Because bitmap y grows
                    ' downward, a negative sine moves the shot up the screen.
                    ch_Teki1_1_BW_V2_Val5_0_0_x(ie0, ie1) += ch_Teki1_1_BW_V2_Val5_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_BW_V2_Val5_0_0_dr(ie0, ie1))
                    ch_Teki1_1_BW_V2_Val5_0_0_y(ie0, ie1) += ch_Teki1_1_BW_V2_Val5_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_BW_V2_Val5_0_0_dr(ie0, ie1))


                    ' A shot may go 330 past either side of B640 + 2*WG and 60 past the top or
                    ' bottom of B720 before it is culled. The reset uses the same spot and zero
                    ' speed as Init, so a freed slot looks like a never-used one.
                    If ch_Teki1_1_BW_V2_Val5_0_0_x(ie0, ie1) <= -330 Or ch_Teki1_1_BW_V2_Val5_0_0_x(ie0, ie1) >= B640 + (WG * 2) + 330 Or
                       ch_Teki1_1_BW_V2_Val5_0_0_y(ie0, ie1) <= -60 Or ch_Teki1_1_BW_V2_Val5_0_0_y(ie0, ie1) >= B720 + 60 Then
                        ch_Teki1_1_BW_V2_Val5_0_0_x(ie0, ie1) = B640 + 2550
                        ch_Teki1_1_BW_V2_Val5_0_0_y(ie0, ie1) = (B720 - 10) / 2
                        ch_Teki1_1_BW_V2_Val5_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_BW_V2_Val5_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_BW_V2_Val5_0_0_active(ie0, ie1) = 0
                    End If

                    '自機との当たり判定
                    If ch_Teki1_1_BW_V2_Val5_0_0_x(ie0, ie1) > 0 Then
                        ' The test runs only when both flags allow it. It uses the position after
                        ' the cull. The box is 30 wide (Px+20 to Px+50) and 40 tall (Py+30 to
                        ' Py+70).
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_BW_V2_Val5_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And
                               ch_Teki1_1_BW_V2_Val5_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_BW_V2_Val5_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And
                                   ch_Teki1_1_BW_V2_Val5_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70 Then
                                    ' Once BonBon is 1 the flag check above fails, so no later
                                    ' slot in this pass can register another hit.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If

            Next
        Next

    End Sub


    '■Sub 敵の描画(1-1-BW-V2-Val5-0-0)
    Private Sub DrawTeki1_1_BW_V2_Val5_0_0(CanvasWork As Bitmap)

        ' Drawing covers only row 56 and only under background 2, while MoveTeki walks all rows.
        If m_Back_No = 2 Then

            For ie0 As Integer = 56 To 56
                For ie1 As Integer = 0 To 39
                    If ch_Teki1_1_BW_V2_Val5_0_0_active(ie0, ie1) = 1 Then

                        Dim g As Graphics

                        ' The rotation is in whole degrees: -90 plus dr in degrees, rounded by
                        ' CInt, about the shot's own point. Example: a heading of 90 degrees gives
                        ' 0 and the sprite is drawn unrotated, while 226 degrees gives 136.
                        Dim mx As New System.Drawing.Drawing2D.Matrix()
                        '回転の中心点を設定します
                        mx.RotateAt(CInt(-90 + (ch_Teki1_1_BW_V2_Val5_0_0_dr(ie0, ie1) * 180 / Math.PI)), New Point(CInt(ch_Teki1_1_BW_V2_Val5_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_BW_V2_Val5_0_0_y(ie0, ie1))))

                        '次に回転後のGraphicsオブジェクトを
                        '作成します
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mx

                        ' The 22x50 source sprite is placed with its centre on (x, y) by the -11
                        ' and -25 offsets. This keeps it centred on the rotation point.
                        g.DrawImage(
                            PicSt2_Fbs1_12_Val00.Image,
                            New Rectangle(New Point(ch_Teki1_1_BW_V2_Val5_0_0_x(ie0, ie1) - 11, ch_Teki1_1_BW_V2_Val5_0_0_y(ie0, ie1) - 25), New Size(22, 50)),
                            New Rectangle(0, 0, 22, 50),
                            GraphicsUnit.Pixel
                        )
                        ' A fresh Graphics and Matrix are made for each shot and disposed right
                        ' after drawing, so one shot's transform never carries over to the next.
                        g.Dispose()
                        mx.Dispose()

                    End If
                Next
            Next

        End If

    End Sub


    '■Sub 敵の初期化(1-1-BW-V2-Val6-0-0)
    Private Sub InitTeki1_1_BW_V2_Val6_0_0()

        ' Parks all 65x40 slots motionless and inactive at (B640 + 2550, (B720 - 10) / 2). This is
        ' the same spot MoveTeki resets a culled shot to. Each row's spawn counter is also zeroed.
        For ie0 As Integer = 0 To 64
            For ie1 As Integer = 0 To 39
                ch_Teki1_1_BW_V2_Val6_0_0_x(ie0, ie1) = B640 + 2550
                ch_Teki1_1_BW_V2_Val6_0_0_y(ie0, ie1) = (B720 - 10) / 2
                ch_Teki1_1_BW_V2_Val6_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val6_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val6_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val6_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val6_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val6_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val6_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val6_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val6_0_0_active(ie0, ie1) = 0
            Next
            ch_Teki1_1_BW_V2_Val6_0_0_cnt(ie0) = 0
        Next

    End Sub


    '■Sub 敵の配置(1-1-BW-V2-Val6-0-0)
    Private Sub PutTeki1_1_BW_V2_Val6_0_0(Kazu0 As Integer, Kazu1 As Integer)

        ' The placement rules are the same as in the Val5 version. x and y are written only for
        ' row 56 under background 2, and a live slot is never overwritten.
        If ch_Teki1_1_BW_V2_Val6_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 2 Then
                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val6_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 32 - 47 - 2.8 * ch_Teki1_1_Rt1_2(Kazu0) - 2 * ch_Teki1_1_Rt1_3(Kazu0) - 49
                        ch_Teki1_1_BW_V2_Val6_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - 195
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ' With both Rt values 0 the right spawn is Px + 158 and the left one Px -
                        ' 128, the same pair of points Val5 uses.
                        ch_Teki1_1_BW_V2_Val6_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 32 + 47 + 2.8 * ch_Teki1_1_Rt1_2(Kazu0) + 2 * ch_Teki1_1_Rt1_3(Kazu0) + 49 + 94
                        ch_Teki1_1_BW_V2_Val6_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - 195
                    End If
                End If
            End If

            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_BW_V2_Val6_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_BW_V2_Val6_0_0_dy(Kazu0, Kazu1) = 14
            End If

            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ' Move_Ptn replaces this heading on the first tick for row 56 under background 2.
                ch_Teki1_1_BW_V2_Val6_0_0_dr(Kazu0, Kazu1) = 4.71238898038469
            End If
            ch_Teki1_1_BW_V2_Val6_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val6_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val6_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_V2_Val6_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val6_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Flagging the slot live last means a slot that was already active never reaches here.
            ch_Teki1_1_BW_V2_Val6_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub


    '■Sub 敵のセット(1-1-BW-V2-Val6-0-0)
    Private Sub SetPtn5Teki1_1_BW_V2_Val6_0_0(Kazu0 As Integer, i As Integer)

        ' Example: count 40 matches i = 8, which places slots 8 and 28.
        If ch_Teki1_1_BW_V2_Val6_0_0_cnt(Kazu0) = 5 * i Then

            PutTeki1_1_BW_V2_Val6_0_0(Kazu0, 0 + i) '正面
            PutTeki1_1_BW_V2_Val6_0_0(Kazu0, 20 + i) '正面

        End If

    End Sub


    '■Sub 敵のセット(1-1-BW-V2-Val6-0-0)
    Private Sub SetPtn4Teki1_1_BW_V2_Val6_0_0(Kazu0 As Integer, i As Integer)

        If ch_Teki1_1_BW_V2_Val6_0_0_cnt(Kazu0) = 4 * i Then

            PutTeki1_1_BW_V2_Val6_0_0(Kazu0, 0 + i) '正面
            PutTeki1_1_BW_V2_Val6_0_0(Kazu0, 20 + i) '正面

        End If

    End Sub


    '■Sub 敵のセット(1-1-BW-V2-Val6-0-0)
    Private Sub SetTeki1_1_BW_V2_Val6_0_0(Kazu0 As Integer)

        ' The counter climbs for every row and background but is reset only in the branch below.
        ch_Teki1_1_BW_V2_Val6_0_0_cnt(Kazu0) += 1

        If m_Back_No = 2 Then
            If Kazu0 = 56 Then

                For i As Integer = 0 To 19

                    SetPtn5Teki1_1_BW_V2_Val6_0_0(Kazu0, i)

                Next i

                ' The call that hits 76 still runs the placement loop before the counter is
                ' cleared.
                If ch_Teki1_1_BW_V2_Val6_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_BW_V2_Val6_0_0_cnt(Kazu0) = 0
                End If

            End If
        End If

    End Sub


    '■Sub 敵の動作(1-1-BW-V2-Val6-0-0)
    Private Sub Move_Ptn_No1_Teki1_1_BW_V2_Val6_0_0(ie0 As Integer, ie1 As Integer, KakuDo0 As Integer, KakuDo1 As Double, KakuDo2 As Double)

        ' The tick phases are 1-3 set, 4-23 fast turn and 24-400 slow turn, then a restart. They
        ' match the Val5 steering exactly.
        ch_Teki1_1_BW_V2_Val6_0_0_drt(ie0, ie1) += 1

        If ch_Teki1_1_BW_V2_Val6_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_V2_Val6_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_BW_V2_Val6_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If

        If ch_Teki1_1_BW_V2_Val6_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_V2_Val6_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_BW_V2_Val6_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If

        If ch_Teki1_1_BW_V2_Val6_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_V2_Val6_0_0_drt(ie0, ie1) <= 400 Then
            ' With KakuDo2 of 0.9 this adds 0.9 degrees per tick for up to 377 ticks.
            ch_Teki1_1_BW_V2_Val6_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If

        ' Resetting to 0 lets the next tick reapply KakuDo0, so a long-lived shot repeats its
        ' curve.
        If ch_Teki1_1_BW_V2_Val6_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_BW_V2_Val6_0_0_drt(ie0, ie1) = 0
        End If

    End Sub


    '■Sub 敵の移動(1-1-BW-V2-Val6-0-0)
    Private Sub MoveTeki1_1_BW_V2_Val6_0_0()

        ' Inactive slots are skipped entirely, so parked slots cost only the flag test.
        For ie0 As Integer = 0 To 64
            For ie1 As Integer = 0 To 39

                If ch_Teki1_1_BW_V2_Val6_0_0_active(ie0, ie1) = 1 Then

                    If m_Back_No = 2 Then
                        If ie0 = 56 Then

                            ' Val6 starts the halves at 274 and 266, only 4 degrees either side of
                            ' 270, so the pair leave nearly parallel. The fast turn then separates
                            ' them. Example: after tick 23 the left half heads 274 - 160 = 114
                            ' degrees and the right half 266 + 160 = 426, which is 66.
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val6_0_0(ie0, ie1, 274, -8.0, -0.9)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val6_0_0(ie0, ie1, 266, 8.0, 0.9)

                        End If
                    End If

                    ' The speed is 14 on each axis, so each tick moves the shot 14 units along dr.
                    ch_Teki1_1_BW_V2_Val6_0_0_x(ie0, ie1) += ch_Teki1_1_BW_V2_Val6_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_BW_V2_Val6_0_0_dr(ie0, ie1))
                    ch_Teki1_1_BW_V2_Val6_0_0_y(ie0, ie1) += ch_Teki1_1_BW_V2_Val6_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_BW_V2_Val6_0_0_dr(ie0, ie1))


                    ' The cull bounds and parking spot are the same as in the Val5 mover and Init.
                    ' Clearing active lets Put refill the slot on a later round.
                    If ch_Teki1_1_BW_V2_Val6_0_0_x(ie0, ie1) <= -330 Or ch_Teki1_1_BW_V2_Val6_0_0_x(ie0, ie1) >= B640 + (WG * 2) + 330 Or
                       ch_Teki1_1_BW_V2_Val6_0_0_y(ie0, ie1) <= -60 Or ch_Teki1_1_BW_V2_Val6_0_0_y(ie0, ie1) >= B720 + 60 Then
                        ch_Teki1_1_BW_V2_Val6_0_0_x(ie0, ie1) = B640 + 2550
                        ch_Teki1_1_BW_V2_Val6_0_0_y(ie0, ie1) = (B720 - 10) / 2
                        ch_Teki1_1_BW_V2_Val6_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_BW_V2_Val6_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_BW_V2_Val6_0_0_active(ie0, ie1) = 0
                    End If

                    '自機との当たり判定
                    If ch_Teki1_1_BW_V2_Val6_0_0_x(ie0, ie1) > 0 Then
                        ' The player box and flag checks are identical to the Val5 mover. The
                        ' first hit sets BonBon and blocks the rest of the pass.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_BW_V2_Val6_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And
                               ch_Teki1_1_BW_V2_Val6_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_BW_V2_Val6_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And
                                   ch_Teki1_1_BW_V2_Val6_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If

            Next
        Next

    End Sub


    '■Sub 敵の描画(1-1-BW-V2-Val6-0-0)
    Private Sub DrawTeki1_1_BW_V2_Val6_0_0(CanvasWork As Bitmap)

        ' As in Val5, only row 56 is drawn and only while background 2 is shown.
        If m_Back_No = 2 Then

            For ie0 As Integer = 56 To 56
                For ie1 As Integer = 0 To 39
                    If ch_Teki1_1_BW_V2_Val6_0_0_active(ie0, ie1) = 1 Then

                        Dim g As Graphics

                        ' The rotation pivots on the shot's own point. dr of 90 degrees draws the
                        ' sprite upright, and a heading of 274 degrees gives a rotation of 184.
                        Dim mx As New System.Drawing.Drawing2D.Matrix()
                        '回転の中心点を設定します
                        mx.RotateAt(CInt(-90 + (ch_Teki1_1_BW_V2_Val6_0_0_dr(ie0, ie1) * 180 / Math.PI)), New Point(CInt(ch_Teki1_1_BW_V2_Val6_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_BW_V2_Val6_0_0_y(ie0, ie1))))

                        '次に回転後のGraphicsオブジェクトを
                        '作成します
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mx

                        ' The same 22x50 sprite as Val5 is used, centred on (x, y).
                        g.DrawImage(
                            PicSt2_Fbs1_12_Val00.Image,
                            New Rectangle(New Point(ch_Teki1_1_BW_V2_Val6_0_0_x(ie0, ie1) - 11, ch_Teki1_1_BW_V2_Val6_0_0_y(ie0, ie1) - 25), New Size(22, 50)),
                            New Rectangle(0, 0, 22, 50),
                            GraphicsUnit.Pixel
                        )
                        ' Both objects are disposed per shot, before the next slot builds its own.
                        g.Dispose()
                        mx.Dispose()

                    End If
                Next
            Next

        End If

    End Sub


    '■Sub 敵の初期化(1-1-BW-V2-Val7-0-0)
    Private Sub InitTeki1_1_BW_V2_Val7_0_0()

        ' This parks every slot motionless and inactive at the same spot as the Val6 init and
        ' zeroes each row counter. Put accepts a slot only while its active flag is 0.
        For ie0 As Integer = 0 To 64
            For ie1 As Integer = 0 To 39
                ch_Teki1_1_BW_V2_Val7_0_0_x(ie0, ie1) = B640 + 2550
                ch_Teki1_1_BW_V2_Val7_0_0_y(ie0, ie1) = (B720 - 10) / 2
                ch_Teki1_1_BW_V2_Val7_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val7_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val7_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val7_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val7_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val7_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val7_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val7_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val7_0_0_active(ie0, ie1) = 0
            Next
            ch_Teki1_1_BW_V2_Val7_0_0_cnt(ie0) = 0
        Next

    End Sub


    '■Sub 敵の配置(1-1-BW-V2-Val7-0-0)
    Private Sub PutTeki1_1_BW_V2_Val7_0_0(Kazu0 As Integer, Kazu1 As Integer)

        ' A slot still flying from a previous round is skipped, not restarted.
        If ch_Teki1_1_BW_V2_Val7_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 2 Then
                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' With Rt1_2 and Rt1_3 at 0 this is Px - 128, Py - 277. Growing Rt values
                        ' push the spot further left.
                        ch_Teki1_1_BW_V2_Val7_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 32 - 47 - 2.8 * ch_Teki1_1_Rt1_2(Kazu0) - 2 * ch_Teki1_1_Rt1_3(Kazu0) - 49
                        ch_Teki1_1_BW_V2_Val7_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - 195
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ' The mirror point, Px + 158 when both Rt values are 0, places the pair
                        ' 286 apart.
                        ch_Teki1_1_BW_V2_Val7_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 32 + 47 + 2.8 * ch_Teki1_1_Rt1_2(Kazu0) + 2 * ch_Teki1_1_Rt1_3(Kazu0) + 49 + 94
                        ch_Teki1_1_BW_V2_Val7_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - 195
                    End If
                End If
            End If

            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_BW_V2_Val7_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_BW_V2_Val7_0_0_dy(Kazu0, Kazu1) = 14
            End If

            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ' Move_Ptn overwrites this on the first tick whenever it drives the slot.
                ch_Teki1_1_BW_V2_Val7_0_0_dr(Kazu0, Kazu1) = 4.71238898038469
            End If
            ch_Teki1_1_BW_V2_Val7_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val7_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val7_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_V2_Val7_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val7_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' From here on MoveTeki-style code treats the slot as live.
            ch_Teki1_1_BW_V2_Val7_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub


    '■Sub 敵のセット(1-1-BW-V2-Val7-0-0)
    Private Sub SetPtn5Teki1_1_BW_V2_Val7_0_0(Kazu0 As Integer, i As Integer)

        ' Example: count 75 matches i = 15 and places slots 15 and 35.
        If ch_Teki1_1_BW_V2_Val7_0_0_cnt(Kazu0) = 5 * i Then

            PutTeki1_1_BW_V2_Val7_0_0(Kazu0, 0 + i) '正面
            PutTeki1_1_BW_V2_Val7_0_0(Kazu0, 20 + i) '正面

        End If

    End Sub


    '■Sub 敵のセット(1-1-BW-V2-Val7-0-0)
    Private Sub SetPtn4Teki1_1_BW_V2_Val7_0_0(Kazu0 As Integer, i As Integer)

        If ch_Teki1_1_BW_V2_Val7_0_0_cnt(Kazu0) = 4 * i Then

            PutTeki1_1_BW_V2_Val7_0_0(Kazu0, 0 + i) '正面
            PutTeki1_1_BW_V2_Val7_0_0(Kazu0, 20 + i) '正面

        End If

    End Sub


    '■Sub 敵のセット(1-1-BW-V2-Val7-0-0)
    Private Sub SetTeki1_1_BW_V2_Val7_0_0(Kazu0 As Integer)

        ' The increment comes first, so after Init the loop first sees a count of 1.
        ch_Teki1_1_BW_V2_Val7_0_0_cnt(Kazu0) += 1

        If m_Back_No = 2 Then
            If Kazu0 = 56 Then

                For i As Integer = 0 To 19

                    SetPtn5Teki1_1_BW_V2_Val7_0_0(Kazu0, i)

                Next i

                ' The count of 76 is the last one tested before the cycle restarts from 0.
                If ch_Teki1_1_BW_V2_Val7_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_BW_V2_Val7_0_0_cnt(Kazu0) = 0
                End If

            End If
        End If

    End Sub


    '■Sub 敵の動作(1-1-BW-V2-Val7-0-0)
    Private Sub Move_Ptn_No1_Teki1_1_BW_V2_Val7_0_0(ie0 As Integer, ie1 As Integer, KakuDo0 As Integer, KakuDo1 As Double, KakuDo2 As Double)

        ' drt advances once per call and selects which of the three heading rules applies.
        ch_Teki1_1_BW_V2_Val7_0_0_drt(ie0, ie1) += 1

        If ch_Teki1_1_BW_V2_Val7_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_V2_Val7_0_0_drt(ie0, ie1) <= 3 Then
            ' Ticks 1-3 fix the heading at KakuDo0 degrees, e.g. 270 becomes about 4.712 rad.
            ch_Teki1_1_BW_V2_Val7_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If

        If ch_Teki1_1_BW_V2_Val7_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_V2_Val7_0_0_drt(ie0, ie1) <= 23 Then
            ' Twenty ticks at KakuDo1 give a total turn of 20 × KakuDo1 degrees, e.g. -160 for -8.
            ch_Teki1_1_BW_V2_Val7_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If

        If ch_Teki1_1_BW_V2_Val7_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_V2_Val7_0_0_drt(ie0, ie1) <= 400 Then
            ' Slow turn: 377 ticks at KakuDo2 degrees, e.g. 339.3 degrees for 0.9.
            ch_Teki1_1_BW_V2_Val7_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If

        ' After tick 400 the counter wraps to 0, so the next call reapplies KakuDo0 and repeats
        ' the curve.
        If ch_Teki1_1_BW_V2_Val7_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_BW_V2_Val7_0_0_drt(ie0, ie1) = 0
        End If

    End Sub


End Class
