' Spawns, steers and retires paired bullets fired from enemy entries of the ch_Teki1_1 arrays, and
' flags the player as hit when one lands in its box. SetTeki1_1_YW_V2_Val1_0_0 advances a
' per-enemy counter and, on fixed counter values, calls PutTeki1_1_YW_V2_Val1_0_0 to place a left
' bullet in slot i and its mirror in slot 20 + i. Each frame MoveTeki1_1_YW_V2_Val1_0_0 turns
' every active bullet through Move_Ptn_No1_Teki1_1_YW_V2_Val1_0_0 and then advances it along its
' heading. Which enemies fire, and with what geometry, depends on m_Back_No being 2, 4 or 5. All
' state lives in Form1 arrays indexed by enemy (0 to 64) and slot (0 to 39), with the active flag
' marking slots in flight.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Places one bullet only when its slot is idle, so a spawn aimed at a slot still in flight is
    ''' dropped. Slots 0 to 19 start left of the enemy and slots 20 to 39 start right of it, and in
    ''' every case the two starts are mirrored about Px + 15, spreading apart as the Rt1_2 to Rt1_4
    ''' terms grow. For example, enemy 45 with m_Back_No 2 and all Rt1 terms 0 starts at Px - 231
    ''' and Px + 261, which average to Px + 15.
    ''' </summary>
    Private Sub PutTeki1_1_YW_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_YW_V2_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 2 Then
                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_YW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) - 3.5 * ch_Teki1_1_Rt1_4(Kazu0) - 46
                        ch_Teki1_1_YW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35 + 35
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 3.5 * ch_Teki1_1_Rt1_4(Kazu0) + 46 + 200
                        ch_Teki1_1_YW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35 + 35
                    End If
                End If
                If Kazu0 >= 53 And Kazu0 <= 55 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_YW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 53 - 68 - 1.4 * ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) - 14
                        ch_Teki1_1_YW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 - 26 - 42
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 53 + 68 + 1.4 * ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 14 + 136
                        ch_Teki1_1_YW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 - 26 - 42
                    End If
                End If
                ' For enemy 56 the pair lies on a circle of radius 240 turned by Rt1_10 degrees.
                ' Since cos(180 + a) is -cos(a), the left start's offset is the right's reflected,
                ' which keeps the midpoint at Px + 15, while the y offsets are opposite about Py -
                ' 37. With Rt1_10 = 90 the left start is at Py - 277 and the right at Py + 203.
                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_YW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 - 120 - 2.8 * ch_Teki1_1_Rt1_2(Kazu0) - 2 * ch_Teki1_1_Rt1_3(Kazu0) + 240 + 240 * Math.Cos((180 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 + 45 + 240 * Math.Sin((180 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 + 120 + 2.8 * ch_Teki1_1_Rt1_2(Kazu0) + 2 * ch_Teki1_1_Rt1_3(Kazu0) + 240 * Math.Cos(ch_Teki1_1_Rt1_10(Kazu0) * Math.PI / 180)
                        ch_Teki1_1_YW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 + 45 + 240 * Math.Sin(ch_Teki1_1_Rt1_10(Kazu0) * Math.PI / 180)
                    End If
                End If
            End If
            If m_Back_No = 4 Then
                If Kazu0 = 27 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_YW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 - 55 - ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) - 4.1 * ch_Teki1_1_Rt1_4(Kazu0) - 56
                        ch_Teki1_1_YW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 + 4 - 60 + 44
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 + 55 + ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 4.1 * ch_Teki1_1_Rt1_4(Kazu0) + 56 + 110
                        ch_Teki1_1_YW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 + 4 - 60 + 44
                    End If
                End If
                ' Same construction as enemy 56 under m_Back_No 2, but with radius 200; the pair's
                ' midpoint again stays at Px + 15.
                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_YW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - ch_Teki1_1_Rt1_2(Kazu0) - 2.3 * ch_Teki1_1_Rt1_3(Kazu0) + 200 + 200 * Math.Cos((180 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 23 - 43 + 35 + 200 * Math.Sin((180 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + ch_Teki1_1_Rt1_2(Kazu0) + 2.3 * ch_Teki1_1_Rt1_3(Kazu0) + 200 * Math.Cos(ch_Teki1_1_Rt1_10(Kazu0) * Math.PI / 180)
                        ch_Teki1_1_YW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 23 - 43 + 35 + 200 * Math.Sin(ch_Teki1_1_Rt1_10(Kazu0) * Math.PI / 180)
                    End If
                End If
            End If
            If m_Back_No = 5 Then
                If Kazu0 = 33 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_YW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 75 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 5 * ch_Teki1_1_Rt1_3(Kazu0) - 5.4 * ch_Teki1_1_Rt1_4(Kazu0)
                        ch_Teki1_1_YW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 - 65 - 93 + 150
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 75 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 5 * ch_Teki1_1_Rt1_3(Kazu0) + 5.4 * ch_Teki1_1_Rt1_4(Kazu0) + 150
                        ch_Teki1_1_YW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 - 65 - 93 + 150
                    End If
                End If
                ' Here the two starts sit 90 degrees apart on a circle of radius 124, at 225 and
                ' 315 degrees minus 1.1 times Rt1_10, rather than opposite each other. With every
                ' Rt1 term 0 both start near Py - 216, at about Px - 163 and Px + 193, mirrored
                ' about Px + 15. A rising Rt1_10 turns both points the same way.
                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_YW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 - 60 - 1.1 * ch_Teki1_1_Rt1_2(Kazu0) - 1.5 * ch_Teki1_1_Rt1_3(Kazu0) - 3.2 * ch_Teki1_1_Rt1_4(Kazu0) + 60 - 30 + 124 * Math.Cos((225 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 24 - 84 - 25 - 95 + 120 + 124 * Math.Sin((225 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 + 60 + 1.1 * ch_Teki1_1_Rt1_2(Kazu0) + 1.5 * ch_Teki1_1_Rt1_3(Kazu0) + 3.2 * ch_Teki1_1_Rt1_4(Kazu0) + 60 + 30 + 124 * Math.Cos((315 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 24 - 84 - 25 - 95 + 120 + 124 * Math.Sin((315 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                End If
            End If

            ' Speed of 14 per frame on each axis; the move step multiplies these by the cosine and
            ' sine of the heading.
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_YW_V2_Val1_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_YW_V2_Val1_0_0_dy(Kazu0, Kazu1) = 14
            End If

            ' A heading of 270 degrees gives cos 0 and sin -1, so the bullet travels toward
            ' smaller y. For the enemies handled in the move loop, the steering routine replaces
            ' this value on the first frame, before any step is taken.
            If Kazu1 >= 0 And Kazu1 <= 39 Then ch_Teki1_1_YW_V2_Val1_0_0_dr(Kazu0, Kazu1) = 270 * Math.PI / 180

            ' Zeroing the turn timer makes the next steering call see 1 and snap the heading to
            ' its launch angle. The other per-bullet fields return to spawn values, and active is
            ' set last, so the slot goes live only once it is fully set up.
            ch_Teki1_1_YW_V2_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_YW_V2_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Fires the pair i and 20 + i when the enemy's counter equals 5 × i, so successive pairs leave
    ''' 5 counts apart.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_YW_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_YW_V2_Val1_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_YW_V2_Val1_0_0(Kazu0, i)
            PutTeki1_1_YW_V2_Val1_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Same as the 5-count routine, but with pairs spaced 4 counts apart.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_YW_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_YW_V2_Val1_0_0_cnt(Kazu0) = 4 * i Then
            PutTeki1_1_YW_V2_Val1_0_0(Kazu0, i)
            PutTeki1_1_YW_V2_Val1_0_0(Kazu0, 20 + i)
        End If
    End Sub
    Private Sub SetTeki1_1_YW_V2_Val1_0_0(ByVal Kazu0 As Integer)
        ' The counter is incremented before the checks, so it is never 0 when matched. With the
        ' reset at 76, matches fall on 5, 10, ..., 75. If nothing else changes the counter, this
        ' fires pairs i = 1 to 15 on a 76-call cycle.
        ch_Teki1_1_YW_V2_Val1_0_0_cnt(Kazu0) += 1
        If m_Back_No = 2 Then
            ' Enemy 56 is grouped with 53 to 55 for timing, but its start position is placed on a
            ' circle.
            If (Kazu0 >= 45 And Kazu0 <= 48) Or (Kazu0 >= 53 And Kazu0 <= 56) Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_YW_V2_Val1_0_0(Kazu0, i)
                Next
                ' Reaching 15 × 5 + 1 closes the cycle, so changing either factor changes the
                ' cycle length and the highest pair fired.
                If ch_Teki1_1_YW_V2_Val1_0_0_cnt(Kazu0) >= 15 * 5 + 1 Then ch_Teki1_1_YW_V2_Val1_0_0_cnt(Kazu0) = 0
            End If
        End If
        If m_Back_No = 4 Then
            If Kazu0 = 27 Or Kazu0 = 56 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_YW_V2_Val1_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_YW_V2_Val1_0_0_cnt(Kazu0) >= 15 * 5 + 1 Then ch_Teki1_1_YW_V2_Val1_0_0_cnt(Kazu0) = 0
            End If
        End If
        If m_Back_No = 5 Then
            If Kazu0 = 33 Or Kazu0 = 56 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_YW_V2_Val1_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_YW_V2_Val1_0_0_cnt(Kazu0) >= 15 * 5 + 1 Then ch_Teki1_1_YW_V2_Val1_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Steers one bullet in three phases counted by drt: on frames 1 to 3 the heading is set to
    ''' KakuDo0 degrees, on frames 4 to 23 it turns by KakuDo1 degrees per frame, and on frames 24
    ''' to 400 it turns by KakuDo2. At 401 drt returns to 0, so the next frame snaps the heading
    ''' back to KakuDo0 and the pattern repeats. KakuDo0 is an Integer, so any fractional argument
    ''' is rounded to a whole degree.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_YW_V2_Val1_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_YW_V2_Val1_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_YW_V2_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_YW_V2_Val1_0_0_drt(ie0, ie1) <= 3 Then ch_Teki1_1_YW_V2_Val1_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        ' Example with m_Back_No 2, enemy 45, right slot: the heading starts at 8 degrees, the 20
        ' turning frames of 5.5 bring it to 118, and it then keeps turning by 0.9 per frame.
        If ch_Teki1_1_YW_V2_Val1_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_YW_V2_Val1_0_0_drt(ie0, ie1) <= 23 Then ch_Teki1_1_YW_V2_Val1_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        If ch_Teki1_1_YW_V2_Val1_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_YW_V2_Val1_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_YW_V2_Val1_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        If ch_Teki1_1_YW_V2_Val1_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_YW_V2_Val1_0_0_drt(ie0, ie1) = 0
    End Sub
    ''' <summary>
    ''' Runs once per frame over every enemy and slot; only active slots are steered, moved, retired
    ''' and tested against the player.
    ''' </summary>
    Private Sub MoveTeki1_1_YW_V2_Val1_0_0()
        For i0 As Integer = 0 To 64
            For i1 As Integer = 0 To 39
                If ch_Teki1_1_YW_V2_Val1_0_0_active(i0, i1) = 1 Then
                    If m_Back_No = 2 Then
                        If i0 >= 45 And i0 <= 48 Then
                            If i1 >= 0 And i1 <= 19 Then
                                ' The left and right arguments are mirror images: 360 - 188 = 172
                                ' degrees and 360 - 352 = 8 degrees reflect about the vertical, as
                                ' do the opposite turn rates, so each pair curves symmetrically.
                                ' At 172 degrees the first step moves about -13.9 in x and +1.9 in
                                ' y.
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val1_0_0(i0, i1, 360 - 188, -5.5, -0.9)
                            End If
                            If i1 >= 20 And i1 <= 39 Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val1_0_0(i0, i1, 360 - 352, 5.5, 0.9)
                            End If
                        End If
                        If i0 >= 53 And i0 <= 55 Then
                            If i1 >= 0 And i1 <= 19 Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val1_0_0(i0, i1, 360 - 148, -7, -0.9)
                            End If
                            If i1 >= 20 And i1 <= 39 Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val1_0_0(i0, i1, 360 - 32, 7, 0.9)
                            End If
                        End If
                        If i0 = 56 Then
                            If i1 >= 0 And i1 <= 19 Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val1_0_0(i0, i1, 360 - 190, -5.5, -1.2)
                            End If
                            If i1 >= 20 And i1 <= 39 Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val1_0_0(i0, i1, 360 - 350, 5.5, 1.2)
                            End If
                        End If
                    End If
                    If m_Back_No = 4 Then
                        If i0 = 27 Then
                            If i1 >= 0 And i1 <= 19 Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val1_0_0(i0, i1, 360 - 148, -7, -0.9)
                            End If
                            If i1 >= 20 And i1 <= 39 Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val1_0_0(i0, i1, 360 - 32, 7, 0.9)
                            End If
                        End If
                        If i0 = 56 Then
                            If i1 >= 0 And i1 <= 19 Then
                                ' For enemy 56 the launch heading adds Rt1_10, matching the Rt1_10
                                ' rotation used for its start point when it is placed.
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val1_0_0(i0, i1, 360 - 190 + ch_Teki1_1_Rt1_10(i0), -5.5, -1.2)
                            End If
                            If i1 >= 20 And i1 <= 39 Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val1_0_0(i0, i1, 360 - 350 + ch_Teki1_1_Rt1_10(i0), 5.5, 1.2)
                            End If
                        End If
                    End If
                    If m_Back_No = 5 Then
                        If i0 = 33 Or i0 = 56 Then
                            If i1 >= 0 And i1 <= 19 Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val1_0_0(i0, i1, 360 - 188, -5.5, -0.9)
                            End If
                            If i1 >= 20 And i1 <= 39 Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val1_0_0(i0, i1, 360 - 352, 5.5, 0.9)
                            End If
                        End If
                    End If
                    ' Advances along the heading dr, given in radians; with dx = dy = 14, every
                    ' step has length 14.
                    ch_Teki1_1_YW_V2_Val1_0_0_x(i0, i1) += ch_Teki1_1_YW_V2_Val1_0_0_dx(i0, i1) * Math.Cos(ch_Teki1_1_YW_V2_Val1_0_0_dr(i0, i1))
                    ch_Teki1_1_YW_V2_Val1_0_0_y(i0, i1) += ch_Teki1_1_YW_V2_Val1_0_0_dy(i0, i1) * Math.Sin(ch_Teki1_1_YW_V2_Val1_0_0_dr(i0, i1))
                    ' A bullet retires once it is more than 330 past either side of the B640 +
                    ' 2*WG width, or more than 60 past the top or bottom of B720.
                    If ch_Teki1_1_YW_V2_Val1_0_0_x(i0, i1) <= -330 Or ch_Teki1_1_YW_V2_Val1_0_0_x(i0, i1) >= B640 + WG * 2 + 330 Or ch_Teki1_1_YW_V2_Val1_0_0_y(i0, i1) <= -60 Or ch_Teki1_1_YW_V2_Val1_0_0_y(i0, i1) >= B720 + 60 Then
                        ' Retired slots are parked far to the right with zero speed. With B720 =
                        ' 480 the parked y is 235.
                        ch_Teki1_1_YW_V2_Val1_0_0_x(i0, i1) = B640 + 15 * 170
                        ch_Teki1_1_YW_V2_Val1_0_0_y(i0, i1) = (B720 - 10) / 2
                        ch_Teki1_1_YW_V2_Val1_0_0_dx(i0, i1) = 0
                        ch_Teki1_1_YW_V2_Val1_0_0_dy(i0, i1) = 0
                        ' Clearing active is what lets the placement routine reuse this slot on a
                        ' later cycle.
                        ch_Teki1_1_YW_V2_Val1_0_0_active(i0, i1) = 0
                    End If
                    ' The hit test runs after the bounds check and only for bullets with positive
                    ' x. It flags a hit while the player is active and not already hit, using a
                    ' box from Px + 20 to Px + 50 and from Py + 30 to Py + 70 relative to the
                    ' player.
                    If ch_Teki1_1_YW_V2_Val1_0_0_x(i0, i1) > 0 Then
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_YW_V2_Val1_0_0_x(i0, i1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_YW_V2_Val1_0_0_x(i0, i1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_YW_V2_Val1_0_0_y(i0, i1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_YW_V2_Val1_0_0_y(i0, i1) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
End Class
