' Runs three pools of rotating sprite shots, each a 2-D array indexed by source row and slot, with
' per-slot position, speed, heading, phase counter and active flag held in shared ch_Teki1_1_BW_*
' arrays. For the R_V7 pool, Init parks every slot. Set, called once per tick for a row, bumps
' that row's counter, and every fifth count SetPtn5 calls Put for seven slots, which places them
' relative to the row's ch_Teki1_1_Px/Py and activates them. Move steers each active slot through
' Move_Ptn's 400-tick heading program, advances it, parks slots that leave the play area and
' raises ch_Jiki1_1_BonBon on a point-in-box hit; Draw paints each active slot onto the canvas,
' rotated to its heading. The L_V7 pool has the same Move and Draw with mirrored turns, L_V9 has
' only Init and Put, and m_Back_No picks which rows, spawn offsets and sprite apply.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steers one slot's heading dr from its own call counter drt, so each call is one tick of a
    ''' fixed curve: a set start angle, then a fast turn, then a slow drift.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_BW_L_V7_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

        ' drt selects the phase below and runs from 1 to 400 before wrapping.
        ch_Teki1_1_BW_L_V7_Val0_0_0_drt(ie0, ie1) += 1

        If ch_Teki1_1_BW_L_V7_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_L_V7_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ' Ticks 1 to 3 assign the same absolute heading in radians, so whatever dr held before
            ' is discarded.
            ch_Teki1_1_BW_L_V7_Val0_0_0_dr(ie0, ie1) = KakuDo0 * PI / 180.0#
        End If

        If ch_Teki1_1_BW_L_V7_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_L_V7_Val0_0_0_drt(ie0, ie1) <= 23 Then
            ' Twenty ticks (4 to 23) of fast turn; with 250 and -8 the heading reaches 250 - 160 =
            ' 90 degrees at tick 23.
            ch_Teki1_1_BW_L_V7_Val0_0_0_dr(ie0, ie1) += (KakuDo1 * PI / 180.0#)
        End If

        If ch_Teki1_1_BW_L_V7_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_L_V7_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ' 377 ticks of slow drift; continuing the example, 90 - 0.6 * 377 = -136.2 degrees at
            ' tick 400.
            ch_Teki1_1_BW_L_V7_Val0_0_0_dr(ie0, ie1) += (KakuDo2 * PI / 180.0#)
        End If

        If ch_Teki1_1_BW_L_V7_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ' Wrapping to 0 makes the next call tick 1 again, so a slot alive past 400 ticks snaps
            ' back to KakuDo0 and repeats the curve.
            ch_Teki1_1_BW_L_V7_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub


    ''' <summary>
    ''' Updates every slot of all 65 rows × 140 slots once per call: steer, advance, cull, then
    ''' hit-test.
    ''' </summary>
    Private Sub MoveTeki1_1_BW_L_V7_Val0_0_0()

        For i As Integer = 0 To 64

            For j As Integer = 0 To 139

                If ch_Teki1_1_BW_L_V7_Val0_0_0_active(i, j) = 1 Then

                    ' Slots outside the rows listed for the current m_Back_No still move below,
                    ' but their heading is never changed here.
                    If m_Back_No = 3 Then

                        If i >= 41 And i <= 43 Then
                            ' Each block of 20 slots gets its own start angle, alternating ±8
                            ' degrees around 250 (250, 242, 258, 234, 266, 226, 274), so one slot
                            ' from each block forms a seven-way fan that all turn by -8 and then
                            ' -0.6 degrees.
                            If j >= 0 And j <= 19 Then Move_Ptn_No1_Teki1_1_BW_L_V7_Val0_0_0(i, j, 250, -8, -0.6)
                            If j >= 20 And j <= 39 Then Move_Ptn_No1_Teki1_1_BW_L_V7_Val0_0_0(i, j, 242, -8, -0.6)
                            If j >= 40 And j <= 59 Then Move_Ptn_No1_Teki1_1_BW_L_V7_Val0_0_0(i, j, 258, -8, -0.6)
                            If j >= 60 And j <= 79 Then Move_Ptn_No1_Teki1_1_BW_L_V7_Val0_0_0(i, j, 234, -8, -0.6)
                            If j >= 80 And j <= 99 Then Move_Ptn_No1_Teki1_1_BW_L_V7_Val0_0_0(i, j, 266, -8, -0.6)
                            If j >= 100 And j <= 119 Then Move_Ptn_No1_Teki1_1_BW_L_V7_Val0_0_0(i, j, 226, -8, -0.6)
                            If j >= 120 And j <= 139 Then Move_Ptn_No1_Teki1_1_BW_L_V7_Val0_0_0(i, j, 274, -8, -0.6)
                        End If
                    End If

                    If m_Back_No = 5 Then

                        ' Stage 5 drives row 34 alone with the same fan and turn rates as rows 41
                        ' to 43 in stage 3.
                        If i = 34 Then
                            If j >= 0 And j <= 19 Then Move_Ptn_No1_Teki1_1_BW_L_V7_Val0_0_0(i, j, 250, -8, -0.6)
                            If j >= 20 And j <= 39 Then Move_Ptn_No1_Teki1_1_BW_L_V7_Val0_0_0(i, j, 242, -8, -0.6)
                            If j >= 40 And j <= 59 Then Move_Ptn_No1_Teki1_1_BW_L_V7_Val0_0_0(i, j, 258, -8, -0.6)
                            If j >= 60 And j <= 79 Then Move_Ptn_No1_Teki1_1_BW_L_V7_Val0_0_0(i, j, 234, -8, -0.6)
                            If j >= 80 And j <= 99 Then Move_Ptn_No1_Teki1_1_BW_L_V7_Val0_0_0(i, j, 266, -8, -0.6)
                            If j >= 100 And j <= 119 Then Move_Ptn_No1_Teki1_1_BW_L_V7_Val0_0_0(i, j, 226, -8, -0.6)
                            If j >= 120 And j <= 139 Then Move_Ptn_No1_Teki1_1_BW_L_V7_Val0_0_0(i, j, 274, -8, -0.6)
                        End If
                    End If

                    ' With dx equal to dy the step length is dx per tick along dr; in GDI+ screen
                    ' coordinates y grows downward, so 90 degrees moves down the screen and 270
                    ' moves up.
                    ch_Teki1_1_BW_L_V7_Val0_0_0_x(i, j) += (ch_Teki1_1_BW_L_V7_Val0_0_0_dx(i, j) * Cos(ch_Teki1_1_BW_L_V7_Val0_0_0_dr(i, j)))
                    ch_Teki1_1_BW_L_V7_Val0_0_0_y(i, j) += (ch_Teki1_1_BW_L_V7_Val0_0_0_dy(i, j) * Sin(ch_Teki1_1_BW_L_V7_Val0_0_0_dr(i, j)))

                    ' The play area is widened by 130 pixels on each side horizontally (right edge
                    ' B640 + 2 * WG + 130) and by 60 pixels above and below.
                    If ch_Teki1_1_BW_L_V7_Val0_0_0_x(i, j) <= -130 Or ch_Teki1_1_BW_L_V7_Val0_0_0_x(i, j) >= B640 + WG * 2 + 130 Or
                        ch_Teki1_1_BW_L_V7_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_BW_L_V7_Val0_0_0_y(i, j) >= B720 + 60 Then

                        '初期化
                        ch_Teki1_1_BW_L_V7_Val0_0_0_x(i, j) = B640 + 2550
                        ' Zero speed keeps the parked slot at this far-right point until Put
                        ' reuses it.
                        ch_Teki1_1_BW_L_V7_Val0_0_0_y(i, j) = (B720 - 10) / 2
                        ch_Teki1_1_BW_L_V7_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_BW_L_V7_Val0_0_0_dy(i, j) = 0
                        '非表示
                        ch_Teki1_1_BW_L_V7_Val0_0_0_active(i, j) = 0
                    End If

                    '自機と自機本体が重なった時
                    If ch_Teki1_1_BW_L_V7_Val0_0_0_x(i, j) > 0 Then
                        ' Testing only while ch_Jiki1_1_BonBon is 0 means the first slot to hit in
                        ' a tick sets the flag and every later slot skips the test.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then

                            ' Only the shot's centre point is tested against a 30×40 box; with Px
                            ' = 100 and Py = 200 a hit needs x in 120..150 and y in 230..270.
                            If (ch_Teki1_1_BW_L_V7_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And
                                ch_Teki1_1_BW_L_V7_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50) Then

                                If (ch_Teki1_1_BW_L_V7_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And
                                    ch_Teki1_1_BW_L_V7_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70) Then

                                    ' Only the flag is set here; the shot stays active and keeps
                                    ' moving.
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
    ''' Draws only the rows that Move steers for the current stage: 41 to 43 with the 20×58 sprite
    ''' in stage 3, and row 34 with the 20×46 sprite in stage 5.
    ''' </summary>
    Private Sub DrawTeki1_1_BW_L_V7_Val0_0_0(CanvasWork As Bitmap)

        If m_Back_No = 3 Then

            For i As Integer = 41 To 43

                For j As Integer = 0 To 139

                    If (ch_Teki1_1_BW_L_V7_Val0_0_0_active(i, j) = 1) Then

                        Dim Affine_Kaiten As New System.Drawing.Drawing2D.Matrix
                        ' The rotation in degrees is the heading minus 90, rounded by CInt: dr =
                        ' 270° gives 180, dr = 90° gives 0. The pivot is the shot's centre, also
                        ' rounded to whole pixels.
                        Affine_Kaiten.RotateAt(CInt(-90.0# + ch_Teki1_1_BW_L_V7_Val0_0_0_dr(i, j) * 180.0# / PI),
                            New Point(CInt(ch_Teki1_1_BW_L_V7_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_BW_L_V7_Val0_0_0_y(i, j))))

                        ' A new Graphics per shot keeps each transform from carrying over to the
                        ' next shot, and it is disposed right after the draw.
                        Dim g = Graphics.FromImage(CanvasWork)

                        g.Transform = Affine_Kaiten

                        ' The offsets -10 and -29 are half the 20×58 destination, so the sprite is
                        ' centred on (x, y); the source rectangle copies the image's top-left
                        ' 20×58 pixels at 1:1.
                        g.DrawImage(PicSt3_Sfs2_2_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_L_V7_Val0_0_0_x(i, j) - 10), CInt(ch_Teki1_1_BW_L_V7_Val0_0_0_y(i, j) - 29)), New Size(20, 58)),
                                    New Rectangle(0, 0, 20, 58), GraphicsUnit.Pixel)
                        g.Dispose()
                        Affine_Kaiten.Dispose()

                    End If

                Next j

            Next i
        End If

        If m_Back_No = 5 Then

            For i As Integer = 34 To 34

                For j As Integer = 0 To 139

                    If (ch_Teki1_1_BW_L_V7_Val0_0_0_active(i, j) = 1) Then

                        Dim Affine_Kaiten As New System.Drawing.Drawing2D.Matrix
                        Affine_Kaiten.RotateAt(CInt(-90.0# + ch_Teki1_1_BW_L_V7_Val0_0_0_dr(i, j) * 180.0# / PI),
                            New Point(CInt(ch_Teki1_1_BW_L_V7_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_BW_L_V7_Val0_0_0_y(i, j))))

                        Dim g = Graphics.FromImage(CanvasWork)

                        g.Transform = Affine_Kaiten

                        ' Here -23 is half of the 46-pixel sprite height, again centring the
                        ' sprite on the shot.
                        g.DrawImage(PicSt5_Sfs3_3_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_L_V7_Val0_0_0_x(i, j) - 10), CInt(ch_Teki1_1_BW_L_V7_Val0_0_0_y(i, j) - 23)), New Size(20, 46)),
                                    New Rectangle(0, 0, 20, 46), GraphicsUnit.Pixel)
                        g.Dispose()
                        Affine_Kaiten.Dispose()

                    End If

                Next j

            Next i
        End If


    End Sub
    ''' <summary>
    ''' Puts every slot into the parked, stopped, inactive state and zeroes each row's spawn
    ''' counter; Put fills only inactive slots, so this must run before any spawning.
    ''' </summary>
    Private Sub InitTeki1_1_BW_R_V7_Val0_0_0()

        For i As Integer = 0 To 64

            For j As Integer = 0 To 139

                ch_Teki1_1_BW_R_V7_Val0_0_0_x(i, j) = B640 + 2550
                ch_Teki1_1_BW_R_V7_Val0_0_0_y(i, j) = (B720 - 10) / 2
                ch_Teki1_1_BW_R_V7_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_BW_R_V7_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_BW_R_V7_Val0_0_0_dr(i, j) = 0.0#
                ch_Teki1_1_BW_R_V7_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_BW_R_V7_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_BW_R_V7_Val0_0_0_stf(i, j) = 0

                ch_Teki1_1_BW_R_V7_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_BW_R_V7_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_BW_R_V7_Val0_0_0_active(i, j) = 0

            Next j

            ch_Teki1_1_BW_R_V7_Val0_0_0_cnt(i) = 0

        Next i

    End Sub

    ''' <summary>
    ''' Acts only on an inactive slot, so a repeat call on a slot still in flight leaves it
    ''' untouched.
    ''' </summary>
    Private Sub PutTeki1_1_BW_R_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_BW_R_V7_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 3 Then
                If Kazu0 >= 41 And Kazu0 <= 43 Then
                    ' The constants sum to +91 and the shift grows with the row's Rt1_2, Rt1_3 and
                    ' Rt1_4 values; y is Py - 242. For example, Px = 300 with all three at 0 gives
                    ' x = 391.
                    ch_Teki1_1_BW_R_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 23 + 38 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 2.1 * ch_Teki1_1_Rt1_3(Kazu0) + 7.9 * ch_Teki1_1_Rt1_4(Kazu0) + 76
                    ch_Teki1_1_BW_R_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 40 - 163
                End If
            End If

            If m_Back_No = 5 Then
                If Kazu0 = 34 Then
                    ' Folded constants: x = Px + 128 + 0.2 * Rt1_2 and y = Py - 194 - 3 * Rt1_3.
                    ch_Teki1_1_BW_R_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 70 + 0.2 * ch_Teki1_1_Rt1_2(Kazu0) + 70 + 43
                    ch_Teki1_1_BW_R_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 47 - 157 + 30 - 3 * ch_Teki1_1_Rt1_3(Kazu0)
                End If
            End If


            ' For rows or stages not matched above, the slot keeps its previous coordinates but is
            ' still launched; the 270-degree heading holds only until Move_Ptn's first tick
            ' replaces it for fan rows.
            ch_Teki1_1_BW_R_V7_Val0_0_0_dx(Kazu0, Kazu1) = 10
            ch_Teki1_1_BW_R_V7_Val0_0_0_dy(Kazu0, Kazu1) = 10
            ch_Teki1_1_BW_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469         '270度
            ch_Teki1_1_BW_R_V7_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_R_V7_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_R_V7_Val0_0_0_stf(Kazu0, Kazu1) = 1

            ch_Teki1_1_BW_R_V7_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_R_V7_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_R_V7_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

    ''' <summary>
    ''' Fires slot i when the row counter equals 4 * i; for example, slot 5 fires at count 20.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_BW_R_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        '一つ出し
        If ch_Teki1_1_BW_R_V7_Val0_0_0_cnt(Kazu0) = (i + 3 * i) Then

            PutTeki1_1_BW_R_V7_Val0_0_0(Kazu0, i)

        End If

    End Sub

    ''' <summary>
    ''' At count 5 * i, one slot from each 20-slot block is launched, giving one shot per fan
    ''' direction that MoveTeki assigns to those blocks.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_BW_R_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        '横一列に出す
        If ch_Teki1_1_BW_R_V7_Val0_0_0_cnt(Kazu0) = 5 * i Then

            PutTeki1_1_BW_R_V7_Val0_0_0(Kazu0, i)
            PutTeki1_1_BW_R_V7_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_BW_R_V7_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_BW_R_V7_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_BW_R_V7_Val0_0_0(Kazu0, 80 + i)
            PutTeki1_1_BW_R_V7_Val0_0_0(Kazu0, 100 + i)
            PutTeki1_1_BW_R_V7_Val0_0_0(Kazu0, 120 + i)

        End If

    End Sub
    ''' <summary>
    ''' Called once per tick for a row. The increment comes before the checks and the reset comes
    ''' after, so the checks see counts 1 to 90. That makes i = 1 to 18 match at 5, 10, …, 90: 18
    ''' volleys of seven shots per 90-call cycle.
    ''' </summary>
    Private Sub SetTeki1_1_BW_R_V7_Val0_0_0(ByVal Kazu0 As Integer)

        ch_Teki1_1_BW_R_V7_Val0_0_0_cnt(Kazu0) += 1

        If m_Back_No = 3 Then
            If Kazu0 >= 41 And Kazu0 <= 43 Then

                '同時にいくつでるか？
                For i As Integer = 0 To 19

                    SetPtn5Teki1_1_BW_R_V7_Val0_0_0(Kazu0, i)

                Next i

                ' Restarting at 0 makes the next call see count 1, which begins the next cycle of
                ' volleys.
                If ch_Teki1_1_BW_R_V7_Val0_0_0_cnt(Kazu0) >= 3 * 30 Then
                    ch_Teki1_1_BW_R_V7_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If
        End If

        If m_Back_No = 5 Then
            If Kazu0 = 34 Then

                '同時にいくつでるか？
                For i As Integer = 0 To 19

                    SetPtn5Teki1_1_BW_R_V7_Val0_0_0(Kazu0, i)

                Next i

                If ch_Teki1_1_BW_R_V7_Val0_0_0_cnt(Kazu0) >= 3 * 30 Then
                    ch_Teki1_1_BW_R_V7_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If
        End If


    End Sub
    ''' <summary>
    ''' Same phase schedule as the L_V7 version, applied to the R_V7 arrays.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_BW_R_V7_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

        ch_Teki1_1_BW_R_V7_Val0_0_0_drt(ie0, ie1) += 1

        If ch_Teki1_1_BW_R_V7_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_R_V7_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_BW_R_V7_Val0_0_0_dr(ie0, ie1) = KakuDo0 * PI / 180.0#
        End If

        If ch_Teki1_1_BW_R_V7_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_R_V7_Val0_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_BW_R_V7_Val0_0_0_dr(ie0, ie1) += (KakuDo1 * PI / 180.0#)
        End If

        If ch_Teki1_1_BW_R_V7_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_R_V7_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_BW_R_V7_Val0_0_0_dr(ie0, ie1) += (KakuDo2 * PI / 180.0#)
        End If

        If ch_Teki1_1_BW_R_V7_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_BW_R_V7_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub


    Private Sub MoveTeki1_1_BW_R_V7_Val0_0_0()

        For i As Integer = 0 To 64

            For j As Integer = 0 To 139

                If ch_Teki1_1_BW_R_V7_Val0_0_0_active(i, j) = 1 Then

                    If m_Back_No = 3 Then

                        If i >= 41 And i <= 43 Then
                            ' Mirrored fan: start angles alternate ±8 around 290 and the turns are
                            ' +8 then +0.6. Group 0 reaches 290 + 160 = 450 ≡ 90 degrees at tick
                            ' 23, then drifts 226.2 more, ending near 316.2 degrees at tick 400.
                            If j >= 0 And j <= 19 Then Move_Ptn_No1_Teki1_1_BW_R_V7_Val0_0_0(i, j, 290, 8, 0.6)
                            If j >= 20 And j <= 39 Then Move_Ptn_No1_Teki1_1_BW_R_V7_Val0_0_0(i, j, 298, 8, 0.6)
                            If j >= 40 And j <= 59 Then Move_Ptn_No1_Teki1_1_BW_R_V7_Val0_0_0(i, j, 282, 8, 0.6)
                            If j >= 60 And j <= 79 Then Move_Ptn_No1_Teki1_1_BW_R_V7_Val0_0_0(i, j, 306, 8, 0.6)
                            If j >= 80 And j <= 99 Then Move_Ptn_No1_Teki1_1_BW_R_V7_Val0_0_0(i, j, 274, 8, 0.6)
                            If j >= 100 And j <= 119 Then Move_Ptn_No1_Teki1_1_BW_R_V7_Val0_0_0(i, j, 314, 8, 0.6)
                            If j >= 120 And j <= 139 Then Move_Ptn_No1_Teki1_1_BW_R_V7_Val0_0_0(i, j, 266, 8, 0.6)
                        End If
                    End If

                    If m_Back_No = 5 Then

                        If i = 34 Then
                            If j >= 0 And j <= 19 Then Move_Ptn_No1_Teki1_1_BW_R_V7_Val0_0_0(i, j, 290, 8, 0.6)
                            If j >= 20 And j <= 39 Then Move_Ptn_No1_Teki1_1_BW_R_V7_Val0_0_0(i, j, 298, 8, 0.6)
                            If j >= 40 And j <= 59 Then Move_Ptn_No1_Teki1_1_BW_R_V7_Val0_0_0(i, j, 282, 8, 0.6)
                            If j >= 60 And j <= 79 Then Move_Ptn_No1_Teki1_1_BW_R_V7_Val0_0_0(i, j, 306, 8, 0.6)
                            If j >= 80 And j <= 99 Then Move_Ptn_No1_Teki1_1_BW_R_V7_Val0_0_0(i, j, 274, 8, 0.6)
                            If j >= 100 And j <= 119 Then Move_Ptn_No1_Teki1_1_BW_R_V7_Val0_0_0(i, j, 314, 8, 0.6)
                            If j >= 120 And j <= 139 Then Move_Ptn_No1_Teki1_1_BW_R_V7_Val0_0_0(i, j, 266, 8, 0.6)
                        End If
                    End If

                    ' Same step rule as L_V7: dx * cos and dy * sin of the current heading.
                    ch_Teki1_1_BW_R_V7_Val0_0_0_x(i, j) += (ch_Teki1_1_BW_R_V7_Val0_0_0_dx(i, j) * Cos(ch_Teki1_1_BW_R_V7_Val0_0_0_dr(i, j)))
                    ch_Teki1_1_BW_R_V7_Val0_0_0_y(i, j) += (ch_Teki1_1_BW_R_V7_Val0_0_0_dy(i, j) * Sin(ch_Teki1_1_BW_R_V7_Val0_0_0_dr(i, j)))

                    If ch_Teki1_1_BW_R_V7_Val0_0_0_x(i, j) <= -130 Or ch_Teki1_1_BW_R_V7_Val0_0_0_x(i, j) >= B640 + WG * 2 + 130 Or
                        ch_Teki1_1_BW_R_V7_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_BW_R_V7_Val0_0_0_y(i, j) >= B720 + 60 Then

                        '初期化
                        ch_Teki1_1_BW_R_V7_Val0_0_0_x(i, j) = B640 + 2550
                        ch_Teki1_1_BW_R_V7_Val0_0_0_y(i, j) = (B720 - 10) / 2
                        ch_Teki1_1_BW_R_V7_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_BW_R_V7_Val0_0_0_dy(i, j) = 0
                        '非表示
                        ch_Teki1_1_BW_R_V7_Val0_0_0_active(i, j) = 0

                    End If

                    '自機と自機本体が重なった時
                    If ch_Teki1_1_BW_R_V7_Val0_0_0_x(i, j) > 0 Then
                        ' Same centre-point test against the 30×40 box offset (20, 30) from
                        ' ch_Jiki1_1_Px/Py, gated on the flag being 0.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then

                            If (ch_Teki1_1_BW_R_V7_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And
                                ch_Teki1_1_BW_R_V7_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50) Then

                                If (ch_Teki1_1_BW_R_V7_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And
                                    ch_Teki1_1_BW_R_V7_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70) Then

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
    ''' Uses the same rows, sprites, centring offsets and heading-minus-90 rotation as the L_V7
    ''' draw, so both fans share one look.
    ''' </summary>
    Private Sub DrawTeki1_1_BW_R_V7_Val0_0_0(CanvasWork As Bitmap)

        If m_Back_No = 3 Then

            For i As Integer = 41 To 43

                For j As Integer = 0 To 139

                    If (ch_Teki1_1_BW_R_V7_Val0_0_0_active(i, j) = 1) Then

                        Dim Affine_Kaiten As New System.Drawing.Drawing2D.Matrix
                        Affine_Kaiten.RotateAt(CInt(-90.0# + ch_Teki1_1_BW_R_V7_Val0_0_0_dr(i, j) * 180.0# / PI),
                            New Point(CInt(ch_Teki1_1_BW_R_V7_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_BW_R_V7_Val0_0_0_y(i, j))))

                        Dim g = Graphics.FromImage(CanvasWork)

                        g.Transform = Affine_Kaiten

                        g.DrawImage(PicSt3_Sfs2_2_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_R_V7_Val0_0_0_x(i, j) - 10), CInt(ch_Teki1_1_BW_R_V7_Val0_0_0_y(i, j) - 29)), New Size(20, 58)),
                                    New Rectangle(0, 0, 20, 58), GraphicsUnit.Pixel)
                        g.Dispose()
                        Affine_Kaiten.Dispose()

                    End If

                Next j

            Next i
        End If

        If m_Back_No = 5 Then

            For i As Integer = 34 To 34

                For j As Integer = 0 To 139

                    If (ch_Teki1_1_BW_R_V7_Val0_0_0_active(i, j) = 1) Then

                        Dim Affine_Kaiten As New System.Drawing.Drawing2D.Matrix
                        Affine_Kaiten.RotateAt(CInt(-90.0# + ch_Teki1_1_BW_R_V7_Val0_0_0_dr(i, j) * 180.0# / PI),
                            New Point(CInt(ch_Teki1_1_BW_R_V7_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_BW_R_V7_Val0_0_0_y(i, j))))

                        Dim g = Graphics.FromImage(CanvasWork)

                        g.Transform = Affine_Kaiten

                        g.DrawImage(PicSt5_Sfs3_3_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_R_V7_Val0_0_0_x(i, j) - 10), CInt(ch_Teki1_1_BW_R_V7_Val0_0_0_y(i, j) - 23)), New Size(20, 46)),
                                    New Rectangle(0, 0, 20, 46), GraphicsUnit.Pixel)
                        g.Dispose()
                        Affine_Kaiten.Dispose()

                    End If

                Next j

            Next i
        End If


    End Sub
    ''' <summary>
    ''' Same reset as the R_V7 pool, but over 180 slots per row instead of 140.
    ''' </summary>
    Private Sub InitTeki1_1_BW_L_V9_Val0_0_0()

        For i As Integer = 0 To 64

            For j As Integer = 0 To 179

                ch_Teki1_1_BW_L_V9_Val0_0_0_x(i, j) = B640 + 2550
                ch_Teki1_1_BW_L_V9_Val0_0_0_y(i, j) = (B720 - 10) / 2
                ch_Teki1_1_BW_L_V9_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_BW_L_V9_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_BW_L_V9_Val0_0_0_dr(i, j) = 0.0#
                ch_Teki1_1_BW_L_V9_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_BW_L_V9_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_BW_L_V9_Val0_0_0_stf(i, j) = 0

                ch_Teki1_1_BW_L_V9_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_BW_L_V9_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_BW_L_V9_Val0_0_0_active(i, j) = 0

            Next j

            ch_Teki1_1_BW_L_V9_Val0_0_0_cnt(i) = 0

        Next i

    End Sub
    ''' <summary>
    ''' Spawns only for row 56, in stage 3 or stage 4, and only into an inactive slot.
    ''' </summary>
    Private Sub PutTeki1_1_BW_L_V9_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_BW_L_V9_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 3 Then
                If Kazu0 = 56 Then
                    ' This is the stage-3 R_V7 formula with the Rt1 weights subtracted instead of
                    ' added: x = Px - 61 - 0.9 * Rt1_2 - 2.1 * Rt1_3 - 7.9 * Rt1_4, and y = Py -
                    ' 242 as before.
                    ch_Teki1_1_BW_L_V9_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 23 - 38 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 2.1 * ch_Teki1_1_Rt1_3(Kazu0) - 7.9 * ch_Teki1_1_Rt1_4(Kazu0)
                    ch_Teki1_1_BW_L_V9_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 40 - 163
                End If
            End If

            If m_Back_No = 4 Then
                If Kazu0 = 56 Then
                    ' The spawn point lies on a circle of radius 194 centred at (Px - 75 - Rt1_2 -
                    ' 1.7 * Rt1_3, Py - 47), at angle 270 - 1.1 * Rt1_10 degrees. With Rt1_10 = 0
                    ' it sits directly above the centre at y = Py - 241, and each +10 of Rt1_10
                    ' moves it 11 degrees around the circle.
                    ch_Teki1_1_BW_L_V9_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 90 - ch_Teki1_1_Rt1_2(Kazu0) - 1.7 * ch_Teki1_1_Rt1_3(Kazu0) + 90 + 194 * Cos((270.0# - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180.0#)
                    ch_Teki1_1_BW_L_V9_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 23 - 43 - 50 - 115 + 194 + 194 * Sin((270.0# - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180.0#)
                End If
            End If

            ' Launch state matches R_V7: speed 10 per tick, heading 270 degrees, phase counter 0.
            ch_Teki1_1_BW_L_V9_Val0_0_0_dx(Kazu0, Kazu1) = 10
            ch_Teki1_1_BW_L_V9_Val0_0_0_dy(Kazu0, Kazu1) = 10
            ch_Teki1_1_BW_L_V9_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469         '270度
            ch_Teki1_1_BW_L_V9_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_L_V9_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_L_V9_Val0_0_0_stf(Kazu0, Kazu1) = 1

            ch_Teki1_1_BW_L_V9_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_L_V9_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_L_V9_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

End Class
