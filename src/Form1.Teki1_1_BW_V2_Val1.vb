' Spawns, steers and moves mirrored pairs of points that start near a ch_Teki1_1 entry, and sets
' ch_Jiki1_1_BonBon when one enters a box around ch_Jiki1_1. SetTeki1_1_BW_V2_Val1_0_0 advances a
' counter for each Kazu0 and, through SetPtn5, asks PutTeki1_1_BW_V2_Val1_0_0 to activate slots i
' and 20 + i, placed by a formula chosen from m_Back_No and Kazu0. MoveTeki1_1_BW_V2_Val1_0_0
' turns each active slot with Move_Ptn_No1, steps it, retires it outside the bounds and runs the
' hit test. State lives in the ch_Teki1_1_BW_V2_Val1_0_0_* arrays indexed (Kazu0, Kazu1), so Put
' must activate a slot before Move touches it.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Activates slot (Kazu0, Kazu1) with a start position, a speed of 14 on both axes and a
    ''' heading of 3π/2. Kazu0 selects the ch_Teki1_1 entry whose Px, Py and Rt1_* values feed the
    ''' position. Kazu1 0..19 is the left member of a pair and 20..39 is its right twin.
    ''' </summary>
    Private Sub PutTeki1_1_BW_V2_Val1_0_0(Kazu0 As Integer, Kazu1 As Integer)
        ' A slot that is still active is left untouched, so a spawn request that lands on a live
        ' slot is skipped rather than restarting it.
        If ch_Teki1_1_BW_V2_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
            ' m_Back_No selects which Kazu0 ranges have a layout. In every case below, the two
            ' Kazu1 halves get the same y and x values placed symmetrically about Px + 15.
            If m_Back_No = 2 Then
                If Kazu0 >= 33 And Kazu0 <= 36 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Left member: with Rt1_2 = 10 this gives Px - 10 - 11 = Px - 21, and the
                        ' right twin below lands at Px + 40 + 11 = Px + 51, both 36 from Px + 15,
                        ' at y = Py - 109.
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 1.1 * ch_Teki1_1_Rt1_2(Kazu0) + 25
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 40 - 69
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 1.1 * ch_Teki1_1_Rt1_2(Kazu0) + 25
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 40 - 69
                    End If
                End If
                ' With S the sum of the Rt1 terms, the pair lands at Px - 41 - S and Px + 71 + S,
                ' both at Py - 133.
                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 13 - 28 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) - 7 * ch_Teki1_1_Rt1_4(Kazu0)
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 - 67
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 13 + 28 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 7 * ch_Teki1_1_Rt1_4(Kazu0) + 56
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 - 67
                    End If
                End If
                ' There is no Rt1 term, so the pair sits at a fixed Px - 15 and Px + 45, 60 apart,
                ' at Py - 141.
                If Kazu0 >= 53 And Kazu0 <= 55 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 - 94
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 60
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 - 94
                    End If
                End If
                ' Kazu0 56 alone gets the widest spread in this stage: Px - 128 - S and Px + 158 +
                ' S at Py - 277, with S the sum of its Rt1 terms.
                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 32 - 47 - 2.8 * ch_Teki1_1_Rt1_2(Kazu0) - 2.0 * ch_Teki1_1_Rt1_3(Kazu0) - 49
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - 195
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 32 + 47 + 2.8 * ch_Teki1_1_Rt1_2(Kazu0) + 2.0 * ch_Teki1_1_Rt1_3(Kazu0) + 49 + 94
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - 195
                    End If
                End If
            End If
            If m_Back_No = 3 Then
                ' With S the sum of the Rt1 terms, the pair lands at Px - 145 - S and Px + 175 +
                ' S, at Py - 176.
                If Kazu0 >= 30 And Kazu0 <= 36 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 65 - 80 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.3 * ch_Teki1_1_Rt1_3(Kazu0)
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 43 - 61 - 33
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 65 + 80 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.3 * ch_Teki1_1_Rt1_3(Kazu0) + 160
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 43 - 61 - 33
                    End If
                End If
                If Kazu0 >= 37 And Kazu0 <= 40 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The fractional 13.3 appears on both sides, so the pair still straddles
                        ' Px + 15 (Px - 80.3 - S and Px + 110.3 + S) at Py - 266.
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 26 - 41 - 1.2 * ch_Teki1_1_Rt1_2(Kazu0) - 4 * ch_Teki1_1_Rt1_3(Kazu0) - 13.3
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 64 - 163
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 26 + 41 + 1.2 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0) + 13.3 + 82
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 64 - 163
                    End If
                End If
            End If
            If m_Back_No = 4 Then
                ' The pair lands at Px - 65 - S and Px + 95 + S at Py - 184, with S the sum of the
                ' three Rt1 terms.
                If Kazu0 >= 20 And Kazu0 <= 24 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) - 3.8 * ch_Teki1_1_Rt1_4(Kazu0)
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 32 - 53 - 79
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 3.8 * ch_Teki1_1_Rt1_4(Kazu0) + 80
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 32 - 53 - 79
                    End If
                End If
                ' Kazu0 25 has no layout in this stage, and SetTeki never requests it in stage 4
                ' either.
                If Kazu0 = 26 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.8 * ch_Teki1_1_Rt1_3(Kazu0) - 6.6 * ch_Teki1_1_Rt1_4(Kazu0) + 25
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 34 - 61 - 66
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.8 * ch_Teki1_1_Rt1_3(Kazu0) + 6.6 * ch_Teki1_1_Rt1_4(Kazu0) + 75
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 34 - 61 - 66
                    End If
                End If
                If Kazu0 = 27 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 - 55 - ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) - 4.1 * ch_Teki1_1_Rt1_4(Kazu0) - 56
                        ' The mixed-sign offsets reduce to Py - 146. The x values come to Px - 151
                        ' - S and Px + 181 + S.
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 + 4 - 60
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 + 55 + ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 4.1 * ch_Teki1_1_Rt1_4(Kazu0) + 56 + 110
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 + 4 - 60
                    End If
                End If
            End If
            If m_Back_No = 5 Then
                ' The pair lands at Px - 112 - S and Px + 142 + S at Py - 297, with S = 0.4 *
                ' Rt1_2.
                If Kazu0 >= 10 And Kazu0 <= 13 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 22 - 37 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) - 53
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 123 - 111 - 43
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 22 + 37 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 53 + 74
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 123 - 111 - 43
                    End If
                End If
                ' The offsets reduce to Px - 161 - S and Px + 191 + S at Py - 222, the widest
                ' spread in this stage.
                If Kazu0 >= 14 And Kazu0 <= 17 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 38 - 53 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) - 4 * ch_Teki1_1_Rt1_3(Kazu0) - 49 - 21
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 39 - 54 + 28 - 215
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 38 + 53 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0) + 49 + 21 + 106
                        ch_Teki1_1_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 39 - 54 + 28 - 215
                    End If
                End If
            End If

            ' Each slot in 0..39 moves 14 units per Move step, because dx and dy are equal and
            ' scale the cos and sin of the same heading.
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_BW_V2_Val1_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_BW_V2_Val1_0_0_dy(Kazu0, Kazu1) = 14
            End If

            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ' 4.71238898038469 is 3π/2 radians (270°), where cos is 0 and sin is -1. It holds
                ' only until the first Move_Ptn_No1 call, which assigns KakuDo0 to dr before the
                ' first position step.
                ch_Teki1_1_BW_V2_Val1_0_0_dr(Kazu0, Kazu1) = 4.71238898038469
            End If

            ' drt = 0 makes the next Move_Ptn_No1 call start its turn schedule at step 1.
            ch_Teki1_1_BW_V2_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ' These resets clear values left by an earlier use of the slot, since Move deactivates
            ' slots and Put reuses them.
            ch_Teki1_1_BW_V2_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_V2_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Active is set last; it marks the slot live for MoveTeki and blocks further Put calls
            ' on it until it leaves the bounds.
            ch_Teki1_1_BW_V2_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Fires the pair (i, 20 + i) when the Kazu0 counter equals 5 * i. For example, a count of 35
    ''' matches only i = 7 and activates slots 7 and 27.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_BW_V2_Val1_0_0(Kazu0 As Integer, i As Integer)
        If ch_Teki1_1_BW_V2_Val1_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_BW_V2_Val1_0_0(Kazu0, i)
            PutTeki1_1_BW_V2_Val1_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Works like SetPtn5 but on a spacing of 4, so a count of 32 would activate slots 8 and 28.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_BW_V2_Val1_0_0(Kazu0 As Integer, i As Integer)
        If ch_Teki1_1_BW_V2_Val1_0_0_cnt(Kazu0) = 4 * i Then
            PutTeki1_1_BW_V2_Val1_0_0(Kazu0, i)
            PutTeki1_1_BW_V2_Val1_0_0(Kazu0, 20 + i)
        End If
    End Sub

    ''' <summary>
    ''' Advances the emission counter for one Kazu0. Each call emits at most one pair, because the
    ''' counter can equal 5 * i for only one i.
    ''' </summary>
    Private Sub SetTeki1_1_BW_V2_Val1_0_0(Kazu0 As Integer)
        ' The increment comes before the checks, so right after a reset the first value tested is
        ' 1, not 0.
        ch_Teki1_1_BW_V2_Val1_0_0_cnt(Kazu0) += 1
        If m_Back_No = 2 Then
            ' The Kazu0 ranges accepted per stage here match the ranges Put has layouts for.
            If (Kazu0 >= 33 And Kazu0 <= 36) Or (Kazu0 >= 45 And Kazu0 <= 48) Or (Kazu0 >= 53 And Kazu0 <= 56) Then
                For i1 As Integer = 0 To 19
                    SetPtn5Teki1_1_BW_V2_Val1_0_0(Kazu0, i1)
                Next
                ' Resetting at 76 gives a 76-call cycle. Counts 5, 10, … 75 emit pairs i = 1..15.
                ' After a reset, i = 0 (count 0) and i = 16..19 (counts 80..95) are never reached,
                ' so those slots and their twins are not filled by this path.
                If ch_Teki1_1_BW_V2_Val1_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 3 Then
            If Kazu0 >= 30 And Kazu0 <= 40 Then
                For i2 As Integer = 0 To 19
                    SetPtn5Teki1_1_BW_V2_Val1_0_0(Kazu0, i2)
                Next
                If ch_Teki1_1_BW_V2_Val1_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 4 Then
            If (Kazu0 >= 20 And Kazu0 <= 24) Or Kazu0 = 26 Or Kazu0 = 27 Then
                For i3 As Integer = 0 To 19
                    SetPtn5Teki1_1_BW_V2_Val1_0_0(Kazu0, i3)
                Next
                If ch_Teki1_1_BW_V2_Val1_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 5 Then
            If Kazu0 >= 10 And Kazu0 <= 17 Then
                For i4 As Integer = 0 To 19
                    SetPtn5Teki1_1_BW_V2_Val1_0_0(Kazu0, i4)
                Next
                If ch_Teki1_1_BW_V2_Val1_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_BW_V2_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Schedules the heading of one slot using its own drt counter. Steps 1..3 hold the heading at
    ''' KakuDo0 degrees, steps 4..23 turn it by KakuDo1 degrees per step, steps 24..400 turn it by
    ''' KakuDo2 per step, and step 401 restarts the cycle. Angles arrive in degrees and are stored
    ''' in dr as radians.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0 As Integer,
                                                    ie1 As Integer,
                                                    KakuDo0 As Integer,
                                                    KakuDo1 As Double,
                                                    KakuDo2 As Double)
        ch_Teki1_1_BW_V2_Val1_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_BW_V2_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_V2_Val1_0_0_drt(ie0, ie1) <= 3 Then
            ' The heading is assigned, not added, so any earlier value is discarded, whether the
            ' 3π/2 set by Put or the end of the last cycle.
            ch_Teki1_1_BW_V2_Val1_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If ch_Teki1_1_BW_V2_Val1_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_V2_Val1_0_0_drt(ie0, ie1) <= 23 Then
            ' Twenty steps of KakuDo1 = -8 turn the heading by -160°, so 250° ends this phase at
            ' 90°. The mirrored 290° with +8 ends at 450°, which is the same direction.
            ch_Teki1_1_BW_V2_Val1_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If ch_Teki1_1_BW_V2_Val1_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_V2_Val1_0_0_drt(ie0, ie1) <= 400 Then
            ' 377 steps of ±0.9° add ±339.3°, almost a full slow circle before the schedule
            ' restarts.
            ch_Teki1_1_BW_V2_Val1_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        If ch_Teki1_1_BW_V2_Val1_0_0_drt(ie0, ie1) >= 401 Then
            ' After the reset to 0, the next call sees drt = 1 and snaps the heading back to
            ' KakuDo0. The path therefore repeats every 401 steps while the slot stays in bounds.
            ch_Teki1_1_BW_V2_Val1_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Walks every slot, applies the heading schedule chosen by stage and Kazu0, advances the
    ''' position, retires slots that leave the bounds and tests the rest against ch_Jiki1_1.
    ''' </summary>
    Private Sub MoveTeki1_1_BW_V2_Val1_0_0()
        ' The loop bounds require the slot arrays to span at least 65 by 40 entries.
        For ie0 As Integer = 0 To 64
            For ie1 As Integer = 0 To 39
                If ch_Teki1_1_BW_V2_Val1_0_0_active(ie0, ie1) = 1 Then
                    ' The left-half arguments (250, -8, -0.9) and the right-half arguments (290,
                    ' 8, 0.9) are reflections about 270°. A pair placed symmetrically by Put
                    ' therefore traces mirror-image curves.
                    If m_Back_No = 2 Then
                        If ie0 >= 33 And ie0 <= 36 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 250, -8, -0.9)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 290, 8, 0.9)
                            End If
                        End If
                        If ie0 >= 45 And ie0 <= 48 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 242, -8, -0.9)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 298, 8, 0.9)
                            End If
                        End If
                        If ie0 = 53 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 242, -8, -0.9)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 298, 8, 0.9)
                            End If
                        End If
                        ' For Kazu0 54 both halves use +8 and +0.9, so the two members turn the
                        ' same way instead of mirroring. Kazu0 55 does the same with negative
                        ' rates.
                        If ie0 = 54 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 242, 8, 0.9)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 298, 8, 0.9)
                            End If
                        End If
                        If ie0 = 55 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 242, -8, -0.9)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 298, -8, -0.9)
                            End If
                        End If
                        If ie0 = 56 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 242, -8, -0.9)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 298, 8, 0.9)
                            End If
                        End If
                    End If
                    If m_Back_No = 3 Then
                        ' Stage 3 mixes three variants across Kazu0: mirrored turns (30, 33, 36,
                        ' 37, 40), both halves turning positive (31, 34, 38) and both turning
                        ' negative (32, 35, 39).
                        If ie0 = 30 Or ie0 = 33 Or ie0 = 36 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 250, -8, -0.9)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 290, 8, 0.9)
                            End If
                        End If
                        If ie0 = 31 Or ie0 = 34 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 250, 8, 0.9)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 290, 8, 0.9)
                            End If
                        End If
                        If ie0 = 32 Or ie0 = 35 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 250, -8, -0.9)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 290, -8, -0.9)
                            End If
                        End If
                        If ie0 = 37 Or ie0 = 40 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 250, -8, -0.9)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 290, 8, 0.9)
                            End If
                        End If
                        If ie0 = 38 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 250, 8, 0.9)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 290, 8, 0.9)
                            End If
                        End If
                        If ie0 = 39 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 250, -8, -0.9)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 290, -8, -0.9)
                            End If
                        End If
                    End If
                    If m_Back_No = 4 Then
                        ' In stage 4, Kazu0 0..4 also get the mirrored schedule here.
                        If (ie0 >= 0 And ie0 <= 4) Or ie0 = 20 Or ie0 = 24 Or ie0 = 26 Or ie0 = 27 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 250, -8, -0.9)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 290, 8, 0.9)
                            End If
                        End If
                        If ie0 = 21 Or ie0 = 23 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 250, 8, 0.9)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 290, 8, 0.9)
                            End If
                        End If
                        If ie0 = 22 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 250, -8, -0.9)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 290, -8, -0.9)
                            End If
                        End If
                    End If
                    If m_Back_No = 5 Then
                        If ie0 = 10 Or ie0 = 13 Or ie0 = 14 Or ie0 = 17 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 250, -8, -0.9)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 290, 8, 0.9)
                            End If
                        End If
                        If ie0 = 11 Or ie0 = 15 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 250, 8, 0.9)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 290, 8, 0.9)
                            End If
                        End If
                        If ie0 = 12 Or ie0 = 16 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 250, -8, -0.9)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val1_0_0(ie0, ie1, 290, -8, -0.9)
                            End If
                        End If
                    End If
                    ' Each step has length 14 along dr. At 250°, cos ≈ -0.342 and sin ≈ -0.940, so
                    ' x drops by about 4.79 and y by about 13.16.
                    ch_Teki1_1_BW_V2_Val1_0_0_x(ie0, ie1) += ch_Teki1_1_BW_V2_Val1_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_BW_V2_Val1_0_0_dr(ie0, ie1))
                    ch_Teki1_1_BW_V2_Val1_0_0_y(ie0, ie1) += ch_Teki1_1_BW_V2_Val1_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_BW_V2_Val1_0_0_dr(ie0, ie1))
                    ' The bounds allow a margin of 330 beyond 0 and B640 + WG * 2 on x, and 60
                    ' beyond 0 and B720 on y. Leaving them on any side retires the slot.
                    If ch_Teki1_1_BW_V2_Val1_0_0_x(ie0, ie1) <= -330 Or ch_Teki1_1_BW_V2_Val1_0_0_x(ie0, ie1) >= B640 + WG * 2 + 330 Or ch_Teki1_1_BW_V2_Val1_0_0_y(ie0, ie1) <= -60 Or ch_Teki1_1_BW_V2_Val1_0_0_y(ie0, ie1) >= B720 + 60 Then
                        ' A retired slot is parked far past the right bound with zero speed and
                        ' active = 0, so Put can reuse it on a later emission.
                        ch_Teki1_1_BW_V2_Val1_0_0_x(ie0, ie1) = B640 + 2550
                        ch_Teki1_1_BW_V2_Val1_0_0_y(ie0, ie1) = (B720 - 10) / 2
                        ch_Teki1_1_BW_V2_Val1_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_BW_V2_Val1_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_BW_V2_Val1_0_0_active(ie0, ie1) = 0
                    End If
                    ' Only slots with positive x are tested, so a point at or left of x = 0 cannot
                    ' set the flag.
                    If ch_Teki1_1_BW_V2_Val1_0_0_x(ie0, ie1) > 0 Then
                        ' The test runs while the ship is active and it has
                        ' not yet been hit.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The test region is the inclusive box x in [Px + 20, Px + 50] and y
                            ' in [Py + 30, Py + 70] relative to ch_Jiki1_1, 30 wide and 40 tall.
                            ' The slot's single point must fall inside it.
                            If ch_Teki1_1_BW_V2_Val1_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_BW_V2_Val1_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_BW_V2_Val1_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_BW_V2_Val1_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70 Then
                                    ' Once set, the flag makes the outer guard false, so no later
                                    ' slot in this pass sets it again. The slot itself stays
                                    ' active and keeps moving.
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
