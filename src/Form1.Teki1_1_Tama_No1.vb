' Each pass decides which enemies of this group start which bullet patterns, then advances every
' pattern, but only while background number 1 is active. For each pattern, fixed ranges of enemy
' indices are tested against a game-time window and a position window. Those windows come from
' m_GameTime, ch_Teki1_1_Px/Py, B720, B640 and WG. Each index that passes is handed to that
' pattern's Set routine, and the pattern's Move routine is called after its Set loops. Within each
' pattern, that order is kept all the way down.
Imports System.IO.Ports

Imports System.Runtime.InteropServices


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns nothing and takes no arguments. All input comes from shared form fields, and all
    ''' effects happen through the Set and Move routines it calls.
    ''' </summary>
    Private Sub Put_Teki1_1_Tama_No1()

        ' For any other m_Back_No the whole body is skipped, including every Move call, so this
        ' method does not advance this group's patterns then.
        If m_Back_No = 1 Then

            ' V1 has two time limits. Indices 0-27 qualify only up to 3200, while 33-54 qualify up
            ' to 5200. For example, at m_GameTime = 4000 only indices 33-54 can reach the Set
            ' call. Indices 28-32 and 55-56 never start V1.
            For i = 0 To 27
                ' These conditions use And, not AndAlso, so every operand is evaluated. The Py
                ' array (and later Px) is read even when the time is outside the window. Both
                ' arrays must hold at least 57 entries, because indices go up to 56. Time and
                ' position bounds are inclusive; for example, with B720 = 720 the allowed Py range
                ' is 100 to 620.
                If (m_GameTime >= 500 And m_GameTime <= 3200) And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    ' This method keeps no record of earlier calls, so an index is passed again on
                    ' every pass in which its condition still holds.
                    Call SetTeki1_1_C_V1_Val0_0_0(i)
                End If
            Next i
            For i = 33 To 54
                If (m_GameTime >= 500 And m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    Call SetTeki1_1_C_V1_Val0_0_0(i)
                End If
            Next i

            ' Move runs whether or not any Set call happened in this pass. For example, after
            ' m_GameTime passes 5200 nothing is set, but V1 is still moved.
            Call MoveTeki1_1_C_V1_Val0_0_0()

            ' V2 starts at index 3, so indices 0-2 get V1 but not V2. Its second range, 33-38, is
            ' narrower than V1's 33-54.
            For i = 3 To 27
                If (m_GameTime >= 500 And m_GameTime <= 3200) And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    Call SetTeki1_1_C_V2_Val0_0_0(i)
                End If
            Next i
            For i = 33 To 38
                If (m_GameTime >= 500 And m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    Call SetTeki1_1_C_V2_Val0_0_0(i)
                End If
            Next i

            Call MoveTeki1_1_C_V2_Val0_0_0()

            ' Ut_V2 covers only indices 12-15 and 22-27, and only until time 3200. Those indices
            ' also get V1 and V2 above.
            For i = 12 To 15
                If (m_GameTime >= 500 And m_GameTime <= 3200) And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    Call SetTeki1_1_C_Ut_V2_Val0_0_0(i)
                End If
            Next i
            For i = 22 To 27
                If (m_GameTime >= 500 And m_GameTime <= 3200) And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    Call SetTeki1_1_C_Ut_V2_Val0_0_0(i)
                End If
            Next i

            Call MoveTeki1_1_C_Ut_V2_Val0_0_0()

            ' From here the time window opens at 200 instead of 500. Left and right Set calls are
            ' made as a pair for the same index, so both sides start under the same condition.
            For i = 28 To 32
                If (m_GameTime >= 200 And m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    Call SetTeki1_1_Arm_L_V3_Val0_0_0(i)
                    Call SetTeki1_1_Arm_R_V3_Val0_0_0(i)
                End If
            Next i
            ' A one-value range, so the body runs exactly once, for index 56 only.
            For i = 56 To 56
                If (m_GameTime >= 200 And m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    Call SetTeki1_1_Arm_L_V3_Val0_0_0(i)
                    Call SetTeki1_1_Arm_R_V3_Val0_0_0(i)
                End If
            Next i

            Call MoveTeki1_1_Arm_L_V3_Val0_0_0()
            Call MoveTeki1_1_Arm_R_V3_Val0_0_0()

            ' Index 56 starts a second arm variant (Val1) on top of the Val0 pair above. Each
            ' variant gets its own Move pair.
            For i = 56 To 56
                If (m_GameTime >= 200 And m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    Call SetTeki1_1_Arm_L_V3_Val1_0_0(i)
                    Call SetTeki1_1_Arm_R_V3_Val1_0_0(i)
                End If
            Next i

            Call MoveTeki1_1_Arm_L_V3_Val1_0_0()
            Call MoveTeki1_1_Arm_R_V3_Val1_0_0()

            ' V36 goes to three separate index groups: 12-15, 22-27 and 39-54.
            For i = 12 To 15
                If (m_GameTime >= 200 And m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    Call SetTeki1_1_V36_Val0_0_0(i)
                End If
            Next i
            For i = 22 To 27
                If (m_GameTime >= 200 And m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    Call SetTeki1_1_V36_Val0_0_0(i)
                End If
            Next i
            For i = 39 To 54
                If (m_GameTime >= 200 And m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    Call SetTeki1_1_V36_Val0_0_0(i)
                End If
            Next i

            Call MoveTeki1_1_V36_Val0_0_0()
            ' This second V36 Move routine has no matching Set call in this method. It is still
            ' called on every pass while m_Back_No is 1.
            Call MoveTeki1_1_V36_Val0_0_1()

            For i = 28 To 32
                If (m_GameTime >= 200 And m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    ' The same index set as the arm patterns, 28-32 plus 56, with left and right
                    ' again set together.
                    Call SetTeki1_1_Setuno_L_V1_Val0_0_0(i)
                    Call SetTeki1_1_Setuno_R_V1_Val0_0_0(i)
                End If
            Next i
            For i = 56 To 56
                If (m_GameTime >= 200 And m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    Call SetTeki1_1_Setuno_L_V1_Val0_0_0(i)
                    Call SetTeki1_1_Setuno_R_V1_Val0_0_0(i)
                End If
            Next i

            Call MoveTeki1_1_Setuno_L_V1_Val0_0_0()
            Call MoveTeki1_1_Setuno_R_V1_Val0_0_0()

            For i = 33 To 38
                ' The lower Py bound is 60 rather than 100. For example, an enemy at Py = 80
                ' qualifies here but fails the earlier patterns' checks. Only indices 33-38 use
                ' this pattern.
                If (m_GameTime >= 200 And m_GameTime <= 5200) And (ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    Call SetTeki1_1_Hou_L_V1_Val0_0_0(i)
                    Call SetTeki1_1_Hou_R_V1_Val0_0_0(i)
                End If
            Next i

            Call MoveTeki1_1_Hou_L_V1_Val0_0_0()
            Call MoveTeki1_1_Hou_R_V1_Val0_0_0()

            For i = 0 To 27
                ' From here a horizontal check is added. Px must lie between 10 + WG and B640 - 10
                ' + WG, so WG shifts the whole window sideways. For example, with WG = 0 and B640
                ' = 640 the allowed Px range is 10 to 630.
                If (m_GameTime >= 500 And m_GameTime <= 5200) And _
                    (ch_Teki1_1_Px(i) >= (10 + WG) And (ch_Teki1_1_Px(i) <= (B640 - 10 + WG))) And _
                    (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    Call SetTeki1_1_V18_108_En_C_Val0_0_0(i)
                End If
            Next i

            ' The same window as the loop above, applied to indices 39-54. This leaves out 28-38,
            ' which receive other patterns further down.
            For i = 39 To 54
                If (m_GameTime >= 500 And m_GameTime <= 5200) And _
                    (ch_Teki1_1_Px(i) >= (10 + WG) And (ch_Teki1_1_Px(i) <= (B640 - 10 + WG))) And _
                    (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    Call SetTeki1_1_V18_108_En_C_Val0_0_0(i)
                End If
            Next i

            Call MoveTeki1_1_V18_108_En_C_Val0_0_0()

            ' Unlike the arm and Setuno pairs, the left and right variants for index 56 use
            ' separate loops. Each variant's Move follows its own Set, so left is set and moved
            ' before right is tested.
            For i = 56 To 56
                If (m_GameTime >= 500 And m_GameTime <= 5200) And _
                    (ch_Teki1_1_Px(i) >= (10 + WG) And (ch_Teki1_1_Px(i) <= (B640 - 10 + WG))) And _
                    (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    Call SetTeki1_1_V18_108_En_L_Val0_0_0(i)
                End If
            Next i
            Call MoveTeki1_1_V18_108_En_L_Val0_0_0()

            For i = 56 To 56
                If (m_GameTime >= 500 And m_GameTime <= 5200) And _
                    (ch_Teki1_1_Px(i) >= (10 + WG) And (ch_Teki1_1_Px(i) <= (B640 - 10 + WG))) And _
                    (ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    Call SetTeki1_1_V18_108_En_R_Val0_0_0(i)
                End If
            Next i
            Call MoveTeki1_1_V18_108_En_R_Val0_0_0()

            For i = 28 To 38
                ' The upper bound here is B720 + 100, so enemies up to 100 beyond B720 still start
                ' this pattern.
                If (m_GameTime >= 500 And m_GameTime <= 5200) And _
                    (ch_Teki1_1_Px(i) >= (10 + WG) And (ch_Teki1_1_Px(i) <= (B640 - 10 + WG))) And _
                    (ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= (B720 + 100)) Then
                    ' YW_V2 is the first pattern here that uses the raised Py window of 150 to
                    ' B720 + 100.
                    Call SetTeki1_1_YW_V2_Val0_0_0(i)
                End If
            Next i

            For i = 56 To 56
                If (m_GameTime >= 500 And m_GameTime <= 5200) And _
                    (ch_Teki1_1_Px(i) >= (10 + WG) And (ch_Teki1_1_Px(i) <= (B640 - 10 + WG))) And _
                    (ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= (B720 + 100)) Then
                    Call SetTeki1_1_YW_V2_Val0_0_0(i)
                End If
            Next i
            Call MoveTeki1_1_YW_V2_Val0_0_0()

            ' YW_BW uses the same index set and window as the YW_V2 loops above it.
            For i = 28 To 32
                If (m_GameTime >= 500 And m_GameTime <= 5200) And _
                    (ch_Teki1_1_Px(i) >= (10 + WG) And (ch_Teki1_1_Px(i) <= (B640 - 10 + WG))) And _
                    (ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= (B720 + 100)) Then
                    Call SetTeki1_1_YW_BW_V2_Val0_0_0(i)
                End If
            Next i

            For i = 56 To 56
                If (m_GameTime >= 500 And m_GameTime <= 5200) And _
                    (ch_Teki1_1_Px(i) >= (10 + WG) And (ch_Teki1_1_Px(i) <= (B640 - 10 + WG))) And _
                    (ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= (B720 + 100)) Then
                    Call SetTeki1_1_YW_BW_V2_Val0_0_0(i)
                End If
            Next i
            Call MoveTeki1_1_YW_BW_V2_Val0_0_0()

            ' This first BW range keeps the B720 - 100 upper bound, while the 22-27 and 33-54
            ' ranges below use B720 + 100. For example, with B720 = 720, Py = 700 passes for index
            ' 22 but not for index 12.
            For i = 12 To 15
                If (m_GameTime >= 500 And m_GameTime <= 5200) And _
                    (ch_Teki1_1_Px(i) >= (10 + WG) And (ch_Teki1_1_Px(i) <= (B640 - 10 + WG))) And _
                    (ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= (B720 - 100)) Then
                    Call SetTeki1_1_BW_V2_Val0_0_0(i)
                End If
            Next i

            For i = 22 To 27
                If (m_GameTime >= 500 And m_GameTime <= 5200) And _
                    (ch_Teki1_1_Px(i) >= (10 + WG) And (ch_Teki1_1_Px(i) <= (B640 - 10 + WG))) And _
                    (ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= (B720 + 100)) Then

                    Call SetTeki1_1_BW_V2_Val0_0_0(i)
                End If
            Next i

            For i = 33 To 54
                If (m_GameTime >= 500 And m_GameTime <= 5200) And _
                    (ch_Teki1_1_Px(i) >= (10 + WG) And (ch_Teki1_1_Px(i) <= (B640 - 10 + WG))) And _
                    (ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= (B720 + 100)) Then

                    Call SetTeki1_1_BW_V2_Val0_0_0(i)
                End If
            Next i

            Call MoveTeki1_1_BW_V2_Val0_0_0()

            ' BW_Setuno uses indices 28-32 and 56, the same set as YW_BW. Index 56 goes on to
            ' receive two more variants below.
            For i = 28 To 32
                If (m_GameTime >= 500 And m_GameTime <= 5200) And _
                    (ch_Teki1_1_Px(i) >= (10 + WG) And (ch_Teki1_1_Px(i) <= (B640 - 10 + WG))) And _
                    (ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= (B720 + 100)) Then

                    Call SetTeki1_1_BW_Setuno_V2_Val0_0_0(i)
                End If
            Next i

            For i = 56 To 56
                If (m_GameTime >= 500 And m_GameTime <= 5200) And _
                    (ch_Teki1_1_Px(i) >= (10 + WG) And (ch_Teki1_1_Px(i) <= (B640 - 10 + WG))) And _
                    (ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= (B720 + 100)) Then

                    Call SetTeki1_1_BW_Setuno_V2_Val0_0_0(i)
                End If
            Next i
            Call MoveTeki1_1_BW_Setuno_V2_Val0_0_0()

            ' Index 56 alone also gets the Val1 variant, and then Val2. Each is set and moved in
            ' turn before the next one is tested.
            For i = 56 To 56
                If (m_GameTime >= 500 And m_GameTime <= 5200) And _
                    (ch_Teki1_1_Px(i) >= (10 + WG) And (ch_Teki1_1_Px(i) <= (B640 - 10 + WG))) And _
                    (ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= (B720 + 100)) Then

                    Call SetTeki1_1_BW_Setuno_V2_Val1_0_0(i)
                End If
            Next i
            Call MoveTeki1_1_BW_Setuno_V2_Val1_0_0()

            For i = 56 To 56
                If (m_GameTime >= 500 And m_GameTime <= 5200) And _
                    (ch_Teki1_1_Px(i) >= (10 + WG) And (ch_Teki1_1_Px(i) <= (B640 - 10 + WG))) And _
                    (ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= (B720 + 100)) Then

                    Call SetTeki1_1_BW_Setuno_V2_Val2_0_0(i)
                End If
            Next i
            ' This is the last Move call. Nothing after it depends on the Set calls made in this
            ' pass.
            Call MoveTeki1_1_BW_Setuno_V2_Val2_0_0()
        End If

    End Sub
End Class
