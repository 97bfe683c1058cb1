' Steers, moves, culls and hit-tests enemy craft held in arrays indexed by group (0 to 64) and
' member (0 to 39). SetTeki1_1_BW_V2_Val0_0_0 is called for one group at a time and passes
' placement to SetPtn5Teki1_1_BW_V2_Val0_0_0 only for the groups listed for the current m_Back_No.
' MoveTeki1_1_BW_V2_Val0_0_0 walks every active craft and has Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0
' advance its heading one step along a three-phase curve. It then moves the craft along that
' heading, parks it when it leaves the play area and tests it against the player's box. Heading
' and tick are kept per craft between calls.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles one group Kazu0 per call. It advances that group's counter. If the group is in the
    ''' list for the current m_Back_No (1 to 5), it calls the placement routine for i = 0 to 19 and
    ''' then wraps the counter. For any other stage value or group, only the counter moves.
    ''' </summary>
    Private Sub SetTeki1_1_BW_V2_Val0_0_0(ByVal Kazu0 As Integer) '機体1配置タイミングの設定
        Dim i As Integer
        ' The counter is raised before the placement calls, so they see values from 1 up to 76. At
        ' 76 it is reset after them, and the next call starts again at 1. For a group outside the
        ' listed ranges it keeps rising and is never wrapped here.
        ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 1 Then
            ' Each group placed here for a stage is also given a curve in
            ' MoveTeki1_1_BW_V2_Val0_0_0 for the same stage. Group 20 on stage 1 is in neither
            ' list, so it is not placed or steered.
            If (Kazu0 >= 12 And Kazu0 <= 15) Or (Kazu0 >= 22 And Kazu0 <= 27) Or (Kazu0 >= 33 And Kazu0 <= 54) Then
                For i = 0 To 19
                    SetPtn5Teki1_1_BW_V2_Val0_0_0(Kazu0, i) '機体1配置
                Next i
                ' Because this check follows the placement calls, they see 76 once before the
                ' wrap. Moving the check above them would make them see 0 instead.
                If ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 2 Then
            If Kazu0 >= 33 And Kazu0 <= 56 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_BW_V2_Val0_0_0(Kazu0, i) '機体1配置
                Next i
                If ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 3 Then
            If Kazu0 >= 30 And Kazu0 <= 40 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_BW_V2_Val0_0_0(Kazu0, i) '機体1配置
                Next i
                If ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 4 Then
            ' Stage 4 places groups 20 to 24, 26 and 27 but skips group 25.
            If (Kazu0 >= 0 And Kazu0 <= 4) Or (Kazu0 >= 20 And Kazu0 <= 24) Or Kazu0 = 26 Or Kazu0 = 27 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_BW_V2_Val0_0_0(Kazu0, i) '機体1配置
                Next i
                If ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 5 Then
            If Kazu0 >= 0 And Kazu0 <= 17 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_BW_V2_Val0_0_0(Kazu0, i) '機体1配置
                Next i
                If ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Advances one craft's heading by one tick of a three-phase curve. Angles are given in degrees
    ''' and stored in radians. Ticks 1 to 3 hold the heading at KakuDo0, ticks 4 to 23 turn it by
    ''' KakuDo1 each, and ticks 24 to 400 turn it by KakuDo2 each. Tick 401 leaves the heading as it
    ''' is and restarts the count, so the curve repeats every 401 calls.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        With Me
            ' The tick is kept per craft (group ie0, member ie1) and is raised first, so a counter
            ' left at 0 starts the curve at tick 1.
            ch_Teki1_1_BW_V2_Val0_0_0_drt(ie0, ie1) += 1
            If ch_Teki1_1_BW_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_V2_Val0_0_0_drt(ie0, ie1) <= 3 Then
                ' The heading is set, not added to, so the start direction is rewritten for three
                ' ticks. For KakuDo0 = 250 this stores about 4.363 radians.
                ch_Teki1_1_BW_V2_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
            End If
            If ch_Teki1_1_BW_V2_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_V2_Val0_0_0_drt(ie0, ie1) <= 23 Then
                ' Twenty ticks of turning. With 250 and -8 the heading ends at 250 - 160 = 90
                ' degrees. With the mirror pair 290 and +8 it ends at 450, which is the same
                ' direction.
                ch_Teki1_1_BW_V2_Val0_0_0_dr(ie0, ie1) = ch_Teki1_1_BW_V2_Val0_0_0_dr(ie0, ie1) + KakuDo1 * Math.PI / 180
            End If
            If ch_Teki1_1_BW_V2_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_V2_Val0_0_0_drt(ie0, ie1) <= 400 Then
                ' The slow turn runs for 377 ticks. With -0.9 the heading goes from 90 to 90 -
                ' 339.3 = -249.3 degrees, a little under one full circle.
                ch_Teki1_1_BW_V2_Val0_0_0_dr(ie0, ie1) = ch_Teki1_1_BW_V2_Val0_0_0_dr(ie0, ie1) + KakuDo2 * Math.PI / 180
            End If
            If ch_Teki1_1_BW_V2_Val0_0_0_drt(ie0, ie1) >= 401 Then
                ' Resetting to 0 at 401 makes the next call tick 1, which overwrites the
                ' accumulated heading with KakuDo0 again.
                ch_Teki1_1_BW_V2_Val0_0_0_drt(ie0, ie1) = 0
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs one update for all 65 by 40 craft slots. For each active craft the order is heading,
    ''' then position, then the off-screen check, then the hit test, so the hit test uses the
    ''' position just reached. An active craft whose group is not listed for the current m_Back_No
    ''' does not turn and keeps moving along its last heading.
    ''' </summary>
    Private Sub MoveTeki1_1_BW_V2_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To 64
            For j = 0 To 39
                '機体が生存中のとき
                If ch_Teki1_1_BW_V2_Val0_0_0_active(i, j) = 1 Then
                    '初期位置（最初のチャプター）
                    If m_Back_No = 1 Then
                        ' On every stage, members 0 to 19 and members 20 to 39 get separate
                        ' curves. The pairs 250 with -8/-0.9 and 290 with +8/+0.9 mirror each
                        ' other about 270 degrees.
                        If (i >= 12 And i <= 15) Or (i >= 33 And i <= 38) Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, -8, -0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                        If (i >= 22 And i <= 27) Or (i >= 39 And i <= 48) Then
                            If (j >= 0 And j <= 19) Then
                                ' The offset ch_Teki1_1_Mr1_1(i) only matters in ticks 1 to 3,
                                ' when the start heading is written. The pair 470 with +8 ends the
                                ' turn at 630, and 430 with -8 ends at 270. Both equal 270 degrees
                                ' plus the offset, opposite to the 90 of groups 12 to 15 and 33 to
                                ' 38.
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 470 + ch_Teki1_1_Mr1_1(i), 8, 0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 430 + ch_Teki1_1_Mr1_1(i), -8, -0.9)
                            End If
                        End If
                        If i >= 49 And i <= 54 Then
                            If (j >= 0 And j <= 19) Then
                                ' Both pairs here end the turn at 90 degrees plus the offset. This
                                ' matches groups 12 to 15, but with the two halves swapped.
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290 + ch_Teki1_1_Mr1_1(i), 8, 0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250 + ch_Teki1_1_Mr1_1(i), -8, -0.9)
                            End If
                        End If
                    End If
                    If m_Back_No = 2 Then
                        If (i >= 33 And i <= 36) Then
                            If (j >= 0 And j <= 19) Then
                                ' CInt rounds halves to the nearest even number. If
                                ' ch_Teki1_1_Rt1_10(i) is 5, 290 + 7.5 = 297.5 becomes 298. If it
                                ' is 3, 294.5 becomes 294.
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, CInt(290 + 1.5 * ch_Teki1_1_Rt1_10(i)), 8, 0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, CInt(250 + 1.5 * ch_Teki1_1_Rt1_10(i)), -8, -0.9)
                            End If
                        End If
                        ' For groups 37 to 40 both halves get the same arguments, so all 40
                        ' members turn the same way. Groups 41 to 44 below do the same in the
                        ' other direction.
                        If (i >= 37 And i <= 40) Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, CInt(250 + 1.5 * ch_Teki1_1_Rt1_10(i)), -8, -0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, CInt(250 + 1.5 * ch_Teki1_1_Rt1_10(i)), -8, -0.9)
                            End If
                        End If
                        If (i >= 41 And i <= 44) Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, CInt(290 + 1.5 * ch_Teki1_1_Rt1_10(i)), 8, 0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, CInt(290 + 1.5 * ch_Teki1_1_Rt1_10(i)), 8, 0.9)
                            End If
                        End If
                        If (i >= 45 And i <= 48) Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, -8, -0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                        ' The single groups from 49 on use other sign mixes. Here 250 with +8 ends
                        ' the turn at 410, which is 50 degrees, while 290 with +8 ends at 90, so
                        ' the two halves part by 40 degrees.
                        If i = 49 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, 8, 0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                        ' With both halves at -8, the first half ends at 90 degrees and the second
                        ' at 290 - 160 = 130.
                        If i = 50 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, -8, -0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, -8, -0.9)
                            End If
                        End If
                        If i = 51 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, CInt(290 + 1.5 * ch_Teki1_1_Rt1_10(i)), 8, 0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, CInt(250 + 1.5 * ch_Teki1_1_Rt1_10(i)), 8, 0.9)
                            End If
                        End If
                        If i = 52 Then
                            If (j >= 0 And j <= 19) Then
                                ' Group 52 subtracts the scaled value instead of adding it, so a
                                ' larger ch_Teki1_1_Rt1_10(i) moves its start heading the other
                                ' way.
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, CInt(290 - 1.5 * ch_Teki1_1_Rt1_10(i)), -8, -0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, CInt(250 - 1.5 * ch_Teki1_1_Rt1_10(i)), -8, -0.9)
                            End If
                        End If
                        If i = 53 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, -8, -0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                        If i = 54 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, 8, 0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                        If i = 55 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, -8, -0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, -8, -0.9)
                            End If
                        End If
                        If i = 56 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, -8, -0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                    End If
                    ' Stage 3 spreads three sign patterns over groups 30 to 40: mirrored halves,
                    ' both halves +8, and both halves -8.
                    If m_Back_No = 3 Then
                        If i = 30 Or i = 33 Or i = 36 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, -8, -0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                        If i = 31 Or i = 34 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, 8, 0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                        If i = 32 Or i = 35 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, -8, -0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, -8, -0.9)
                            End If
                        End If
                        If i = 37 Or i = 40 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, -8, -0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                        If i = 38 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, 8, 0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                        If i = 39 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, -8, -0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, -8, -0.9)
                            End If
                        End If
                    End If
                    If m_Back_No = 4 Then
                        If (i >= 0 And i <= 4) Or i = 20 Or i = 24 Or i = 26 Or i = 27 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, -8, -0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                        If i = 21 Or i = 23 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, 8, 0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                        If i = 22 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, -8, -0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, -8, -0.9)
                            End If
                        End If
                    End If
                    If m_Back_No = 5 Then
                        ' Groups 0 to 9 here, and groups 10, 13, 14 and 17 below, all get the same
                        ' mirrored pair.
                        If i >= 0 And i <= 9 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, -8, -0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                        If i = 10 Or i = 13 Or i = 14 Or i = 17 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, -8, -0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                        If i = 11 Or i = 15 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, 8, 0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                        If i = 12 Or i = 16 Then
                            If (j >= 0 And j <= 19) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 250, -8, -0.9)
                            End If
                            If (j >= 20 And j <= 39) Then
                                Move_Ptn_No1_Teki1_1_BW_V2_Val0_0_0(i, j, 290, -8, -0.9)
                            End If
                        End If
                    End If
                    '機体1の移動
                    ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) += ch_Teki1_1_BW_V2_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_BW_V2_Val0_0_0_dr(i, j))
                    ' x and y use separate speeds, dx and dy, scaled by the cosine and sine of the
                    ' same heading. At 90 degrees the cosine is 0, so only y changes, by dy per
                    ' call.
                    ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) += ch_Teki1_1_BW_V2_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_BW_V2_Val0_0_0_dr(i, j))

                    '機体1が画面外の時、消滅させる。
                    If ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) <= -330 Or ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) >= B640 + WG * 2 + 330 Or ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) >= B720 + 60 Then
                        ' Craft are removed once they are 330 past either side but only 60
                        ' past the top or bottom, so curves can swing far out sideways and
                        ' still come back. A removed craft is parked at x = B640 + 2550 and y
                        ' = (B720 - 10) / 2, which is 355 when B720 is 720. Its speeds are set
                        ' to zero and active to 0, so later updates skip it.
                        ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) = B640 + 2550
                        ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) = (B720 - 10) / 2
                        ch_Teki1_1_BW_V2_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_BW_V2_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_BW_V2_Val0_0_0_active(i, j) = 0
                    End If

                    'キャラと機体の接触を認識させる。
                    If ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) > 0 Then
                        ' The hit test still runs in this same update for a craft just parked
                        ' above, using its parked position. Craft at x 0 or to its left are
                        ' never tested. The test runs when the player is alive and is not
                        ' already exploding.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The box is relative to the player's position and inclusive at both
                            ' ends. With ch_Jiki1_1_Px = 100 and ch_Jiki1_1_Py = 200, a craft hits
                            ' when x is 120 to 150 and y is 230 to 270.
                            If (ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70) Then
                                    ' The hit does not remove or deactivate the craft. Once this
                                    ' flag is 1 the check above is false, so no other craft is
                                    ' tested for the rest of this pass.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
            Next j
        Next i
    End Sub

End Class
