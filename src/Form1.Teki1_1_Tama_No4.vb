' Calls a fixed schedule of Teki1_1 pattern routines, but only while m_Back_No equals 4. For each
' pattern, a loop over a fixed index range calls that pattern's Set routine for every index whose
' m_GameTime and ch_Teki1_1_Px/ch_Teki1_1_Py values fall inside the pattern's windows. Each
' pattern's Move routine is then called once, with no condition. The time window, position window
' and index range differ by family (C, Arm, YW, V36, Hou, Setuno, V18_108_En, BW), so one index
' can trigger several patterns in the same call. This routine only reads the shared position
' arrays and game time, and leaves any writes to the Set and Move routines.
Imports System
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Media

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Meant to be called repeatedly. Each call tests every listed index again, so a Set routine
    ''' runs again on every call while its conditions keep holding. Indices reach 56, so both
    ''' position arrays need at least 57 entries for the loops below to run without throwing.
    ''' </summary>
    Private Sub Put_Teki1_1_Tama_No4() '0～1
        ' For any other m_Back_No the routine does nothing, and that includes every Move call
        ' below.
        If m_Back_No = 4 Then
            ' Central V1 covers indices 0 to 27. The 28 to 55 group uses V3 instead.
            For i As Integer = 0 To 27
                ' VB's And does not short-circuit, so Py(i) is read even outside the time window,
                ' and an index past the array end throws at any time. With B720 = 720 the vertical
                ' window is Py 100 to 620.
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_C_V1_Val0_0_0(i)
                End If
            Next
            ' Move calls sit outside the loops and carry no time or position test. They still run
            ' after m_GameTime passes 5200, when no new Set calls happen.
            MoveTeki1_1_C_V1_Val0_0_0()

            ' The V2 ranges nest. Val0 takes 20 to 27, Val1 takes 25 to 27 and Val2 takes only 27.
            ' So index 27 gets all three V2 patterns in one call, 25 and 26 get two, and 20 to 24
            ' get one.
            For i As Integer = 20 To 27
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_C_V2_Val0_0_0(i)
                End If
            Next
            ' Runs after the whole Set loop, so it sees every Set made for this pattern during
            ' this call.
            MoveTeki1_1_C_V2_Val0_0_0()

            For i As Integer = 25 To 27
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_C_V2_Val1_0_0(i)
                End If
            Next
            MoveTeki1_1_C_V2_Val1_0_0()

            For i As Integer = 27 To 27
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_C_V2_Val2_0_0(i)
                End If
            Next
            MoveTeki1_1_C_V2_Val2_0_0()

            ' Same time and Py window as the central V1 loop, applied to the second index group,
            ' 28 to 55.
            For i As Integer = 28 To 55
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_C_V3_Val0_0_0(i)
                End If
            Next
            MoveTeki1_1_C_V3_Val0_0_0()

            ' The L and R Set calls share one condition, so for indices 0 to 26 the left and right
            ' variants always start together. Index 27 is left out.
            For i As Integer = 0 To 26
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_C_L_V3_Val0_0_0(i)
                    SetTeki1_1_C_R_V3_Val0_0_0(i)
                End If
            Next
            MoveTeki1_1_C_L_V3_Val0_0_0()
            MoveTeki1_1_C_R_V3_Val0_0_0()


            ' Only index 25 gets V4 and only 26 and 27 get V5, so these three indices carry both
            ' L/R V3 and one of the wider side patterns.
            For i As Integer = 25 To 25
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_C_L_V4_Val0_0_0(i)
                    SetTeki1_1_C_R_V4_Val0_0_0(i)
                End If
            Next
            MoveTeki1_1_C_L_V4_Val0_0_0()
            MoveTeki1_1_C_R_V4_Val0_0_0()

            For i As Integer = 26 To 27
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_C_L_V5_Val0_0_0(i)
                    SetTeki1_1_C_R_V5_Val0_0_0(i)
                End If
            Next
            MoveTeki1_1_C_L_V5_Val0_0_0()
            MoveTeki1_1_C_R_V5_Val0_0_0()



            ' Arm, V36, Hou and Setuno open at m_GameTime 200 instead of 500. For example, at
            ' m_GameTime 300 index 26 with Py 150 passes this test but fails the central loops
            ' above.
            For i As Integer = 26 To 27
                If m_GameTime >= 200 And m_GameTime <= 5200 And _
                     ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_Arm_L_V3_Val0_0_0(i)
                    SetTeki1_1_Arm_R_V3_Val0_0_0(i)
                End If
            Next
            MoveTeki1_1_Arm_L_V3_Val0_0_0()
            MoveTeki1_1_Arm_R_V3_Val0_0_0()

            ' Index 56 lies outside both 0 to 27 and 28 to 55. It is handled only by its own
            ' loops: Arm V5 here, Setuno, YW and BW V9.
            For i As Integer = 56 To 56
                If m_GameTime >= 200 And m_GameTime <= 5200 And _
                     ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_Arm_L_V5_Val0_0_0(i)
                    SetTeki1_1_Arm_R_V5_Val0_0_0(i)
                End If
            Next
            MoveTeki1_1_Arm_L_V5_Val0_0_0()
            MoveTeki1_1_Arm_R_V5_Val0_0_0()

            ' Arm V7 runs for 20 to 24 here and for 27 in the next loop, which skips 25 and 26.
            ' Index 27 therefore gets both Arm V3 and Arm V7.
            For i As Integer = 20 To 24
                If m_GameTime >= 200 And m_GameTime <= 5200 And _
                     ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_Arm_L_V7_Val0_0_0(i)
                    SetTeki1_1_Arm_R_V7_Val0_0_0(i)
                End If
            Next
            For i As Integer = 27 To 27
                If m_GameTime >= 200 And m_GameTime <= 5200 And _
                     ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_Arm_L_V7_Val0_0_0(i)
                    SetTeki1_1_Arm_R_V7_Val0_0_0(i)
                End If
            Next
            ' Called once, after both V7 loops, so Sets from either loop reach the same Move call.
            MoveTeki1_1_Arm_L_V7_Val0_0_0()
            MoveTeki1_1_Arm_R_V7_Val0_0_0()


            For i As Integer = 25 To 25
                ' Wide (YW) patterns also require Px between 10+WG and B640-10+WG. They accept Py
                ' from 60 up to 100 past B720 and stay open until 6200. With WG = 0 and B640 =
                ' 270, Px must lie between 10 and 260.
                If m_GameTime >= 500 And m_GameTime <= 6200 And _
                     ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And _
                     ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    '上から降りる
                    SetTeki1_1_YW_V2_Val2_0_0(i)
                End If
            Next

            ' Index 26 gets only YW Val0, while 25 gets only Val2. The following loops add Val1
            ' and Val2 for 27 and all three for 53 to 56.
            For i As Integer = 26 To 26
                If m_GameTime >= 500 And m_GameTime <= 6200 And _
                    ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And _
                     ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    '上から降りる
                    SetTeki1_1_YW_V2_Val0_0_0(i)
                End If
            Next
            ' Val1 is set before Val2 for the same index in one iteration. Both Sets are done
            ' before either YW Move runs.
            For i As Integer = 27 To 27
                If m_GameTime >= 500 And m_GameTime <= 6200 And _
                    ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And _
                     ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    '上から降りる
                    SetTeki1_1_YW_V2_Val1_0_0(i)
                    SetTeki1_1_YW_V2_Val2_0_0(i)
                End If
            Next

            For i As Integer = 53 To 56
                If m_GameTime >= 500 And m_GameTime <= 6200 And _
                    ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And _
                    ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    '上から降りる
                    SetTeki1_1_YW_V2_Val0_0_0(i)
                    SetTeki1_1_YW_V2_Val1_0_0(i)
                    SetTeki1_1_YW_V2_Val2_0_0(i)
                End If
            Next
            ' From m_GameTime 5201 to 6200 these YW Sets and every Move call are the only work
            ' left. All other Set conditions end at 5200 inclusive.
            MoveTeki1_1_YW_V2_Val0_0_0()
            MoveTeki1_1_YW_V2_Val1_0_0()
            MoveTeki1_1_YW_V2_Val2_0_0()

            ' V36 covers the full 0 to 27 group with the earlier start at 200.
            For i As Integer = 0 To 27
                If m_GameTime >= 200 And m_GameTime <= 5200 And _
                     ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_V36_Val0_0_0(i)
                End If
            Next
            MoveTeki1_1_V36_Val0_0_0()
            ' The Val0_0_1 variant has a Move call but no Set loop in this routine.
            MoveTeki1_1_V36_Val0_0_1()

            ' Hou's lower Py bound is 60, not 100. An index with Py 80 between m_GameTime 200 and
            ' 5200 triggers Hou but none of the other Py-100 patterns.
            For i As Integer = 20 To 27
                If m_GameTime >= 200 And m_GameTime <= 5200 And _
                     ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_Hou_L_V1_Val0_0_0(i)
                    SetTeki1_1_Hou_R_V1_Val0_0_0(i)
                End If
            Next
            MoveTeki1_1_Hou_L_V1_Val0_0_0()
            MoveTeki1_1_Hou_R_V1_Val0_0_0()

            ' The two Setuno loops use the same index and condition, so V3 and V6 always start
            ' together for index 56.
            For i As Integer = 56 To 56
                If m_GameTime >= 200 And m_GameTime <= 5200 And _
                     ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_Setuno_L_V3_Val0_0_0(i)
                    SetTeki1_1_Setuno_R_V3_Val0_0_0(i)
                End If
            Next
            MoveTeki1_1_Setuno_L_V3_Val0_0_0()
            MoveTeki1_1_Setuno_R_V3_Val0_0_0()

            For i As Integer = 56 To 56
                If m_GameTime >= 200 And m_GameTime <= 5200 And _
                     ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_Setuno_L_V6_Val0_0_0(i)
                    SetTeki1_1_Setuno_R_V6_Val0_0_0(i)
                End If
            Next
            MoveTeki1_1_Setuno_L_V6_Val0_0_0()
            MoveTeki1_1_Setuno_R_V6_Val0_0_0()

            ' V18_108_En C adds the Px window and raises the minimum Py to 180. For example, index
            ' 10 at Py 150 triggers central V1 but not this pattern until Py reaches 180.
            For i As Integer = 0 To 24
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And _
                     ch_Teki1_1_Py(i) >= 180 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_V18_108_En_C_Val0_0_0(i)
                End If
            Next

            ' Covers 28 to 55 with the same condition. Indices 25 to 27 are the only ones below 56
            ' that never get the C variant.
            For i As Integer = 28 To 55
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And _
                     ch_Teki1_1_Py(i) >= 180 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_V18_108_En_C_Val0_0_0(i)
                End If
            Next
            MoveTeki1_1_V18_108_En_C_Val0_0_0()


            ' The L/R variants cover 20 to 27. Val1 below drops 25 to 27, so indices 20 to 24 get
            ' both Val0 and Val1.
            For i As Integer = 20 To 27
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And _
                     ch_Teki1_1_Py(i) >= 180 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_V18_108_En_L_Val0_0_0(i)
                    SetTeki1_1_V18_108_En_R_Val0_0_0(i)
                End If
            Next
            MoveTeki1_1_V18_108_En_L_Val0_0_0()
            MoveTeki1_1_V18_108_En_R_Val0_0_0()

            For i As Integer = 20 To 24
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And _
                     ch_Teki1_1_Py(i) >= 180 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    '上から降りる
                    SetTeki1_1_V18_108_En_L_Val1_0_0(i)
                    SetTeki1_1_V18_108_En_R_Val1_0_0(i)
                End If
            Next
            MoveTeki1_1_V18_108_En_L_Val1_0_0()
            MoveTeki1_1_V18_108_En_R_Val1_0_0()


            ' BW Val0 runs for 0 to 4, 20 to 24 and 26 to 27, in three loops with one shared
            ' condition. Indices 5 to 19 and 25 get BW V3 below instead.
            For i As Integer = 0 To 4
                ' Spread (BW) patterns accept Py from 150 up to 100 past B720, so they keep firing
                ' lower than the patterns capped at B720 - 100.
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And _
                     ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    '上から降りる
                    SetTeki1_1_BW_V2_Val0_0_0(i)
                End If
            Next

            For i As Integer = 20 To 24
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And _
                     ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    '上から降りる
                    SetTeki1_1_BW_V2_Val0_0_0(i)
                End If
            Next

            For i As Integer = 26 To 27
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And _
                     ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    '上から降りる
                    SetTeki1_1_BW_V2_Val0_0_0(i)
                End If
            Next
            ' One Move call follows all three Val0 loops, so Sets from every range are in place
            ' before it runs.
            MoveTeki1_1_BW_V2_Val0_0_0()


            ' BW Val1 repeats the Val0 ranges minus 0 to 4. Val2 narrows further to 20 to 24, so
            ' those indices carry all three BW patterns.
            For i As Integer = 20 To 24
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And _
                     ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    '上から降りる
                    SetTeki1_1_BW_V2_Val1_0_0(i)
                End If
            Next

            For i As Integer = 26 To 27
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And _
                     ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    '上から降りる
                    SetTeki1_1_BW_V2_Val1_0_0(i)
                End If
            Next
            MoveTeki1_1_BW_V2_Val1_0_0()

            For i As Integer = 20 To 24
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And _
                     ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    '上から降りる
                    SetTeki1_1_BW_V2_Val2_0_0(i)
                End If
            Next
            MoveTeki1_1_BW_V2_Val2_0_0()

            ' Index 56 gets the V9 L/R pair together under the BW Px and Py window.
            For i As Integer = 56 To 56
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And _
                     ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    '上から降りる
                    SetTeki1_1_BW_L_V9_Val0_0_0(i)
                    SetTeki1_1_BW_R_V9_Val0_0_0(i)
                End If
            Next
            MoveTeki1_1_BW_L_V9_Val0_0_0()
            MoveTeki1_1_BW_R_V9_Val0_0_0()


            ' The left and right V3 Sets share one condition, so for 5 to 19 and 25 they always
            ' start on the same call.
            For i As Integer = 5 To 19
                '右から左へ動く3D物体（敵）
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                 ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And _
                 ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    '上から降りる
                    SetTeki1_1_BW_L_V3_Val0_0_0(i)
                    SetTeki1_1_BW_R_V3_Val0_0_0(i)
                End If
            Next

            For i As Integer = 25 To 25
                If m_GameTime >= 500 And m_GameTime <= 5200 And _
                    ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And _
                    ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    '上から降りる
                    SetTeki1_1_BW_L_V3_Val0_0_0(i)
                    SetTeki1_1_BW_R_V3_Val0_0_0(i)
                End If
            Next

            ' Runs after the loops for 5 to 19 and for 25, so both index ranges are served by this
            ' single L/R Move pair.
            MoveTeki1_1_BW_L_V3_Val0_0_0()
            MoveTeki1_1_BW_R_V3_Val0_0_0()

        End If
    End Sub
End Class
