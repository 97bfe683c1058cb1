' Drives the Teki1_1 patterns while m_Back_No is 2. For fixed groups of indices into ch_Teki1_1_Px
' and ch_Teki1_1_Py, it tests m_GameTime and position against per-pattern windows and calls the
' matching Set routine for each index that passes. After a pattern's Set loops, its Move routine
' is called once and without any test, so the pattern keeps being moved after the time or position
' tests stop passing. Within one call, a pattern's Sets always come before its Move.
Option Explicit On
Imports System
Imports System.IO.Ports
Imports System.Security.Permissions
Imports Microsoft.VisualBasic.Devices
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports System.Media
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each call makes one pass over every pattern and returns nothing. All of its effects come
    ''' from the Set and Move routines it calls. As m_GameTime changes between calls, the windows
    ''' below open and close.
    ''' </summary>
    Private Sub Put_Teki1_1_Tama_No2()
        ' When m_Back_No is anything other than 2, the whole body is skipped, including every Move
        ' call. On those calls, no pattern handled here advances.
        If m_Back_No = 2 Then 'No2
            For i = 53 To 55
                ' VB's And does not short-circuit, so ch_Teki1_1_Py(i) is read even when
                ' m_GameTime is outside 500..5200. All bounds are inclusive. With B720 = 720, for
                ' example, Py must be from 100 to 620.
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_C_V1_Val0_0_0(i)
                End If
            Next
            ' Runs once after the loop, whether or not any index passed, so C_V1 is moved even
            ' when m_GameTime is outside 500..5200.
            Call MoveTeki1_1_C_V1_Val0_0_0()
            ' Indices 33..36 here and 45..48 in the next loop both feed V2, using the same test.
            ' Indices 37..44 are left out here and go to the V5 loops instead.
            For i = 33 To 36
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_C_V2_Val0_0_0(i)
                End If
            Next
            ' Second V2 group; its Sets are made before the single V2 Move below, so both groups
            ' are moved together.
            For i = 45 To 48
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_C_V2_Val0_0_0(i)
                End If
            Next
            Call MoveTeki1_1_C_V2_Val0_0_0()
            ' Indices 37..44 and 49..50 feed V5. Together with the C_V1 and V2 loops, each of
            ' indices 33..50 and 53..55 feeds exactly one of C_V1, V2 or V5, and indices 51..52
            ' feed none of them.
            For i = 37 To 44
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_C_V5_Val0_0_0(i)
                End If
            Next
            For i = 49 To 50
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_C_V5_Val0_0_0(i)
                End If
            Next
            Call MoveTeki1_1_C_V5_Val0_0_0()
            ' Same indices and test as the first C_V1 loop, so indices 53..55 also feed the L and
            ' R patterns. For each index, L is set before R, and both Moves follow the loop.
            For i = 53 To 55
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_C_L_V5_Val0_0_0(i)
                    SetTeki1_1_C_R_V5_Val0_0_0(i)
                End If
            Next
            Call MoveTeki1_1_C_L_V5_Val0_0_0()
            Call MoveTeki1_1_C_R_V5_Val0_0_0()
            ' Only index 56 feeds the Arm patterns, and its window opens at m_GameTime 200 rather
            ' than 500. At m_GameTime = 300, for example, this block passes while the C, V2 and V5
            ' blocks above all fail.
            For i = 56 To 56
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_Arm_L_V5_Val0_0_0(i)
                    SetTeki1_1_Arm_R_V5_Val0_0_0(i)
                End If
            Next
            Call MoveTeki1_1_Arm_L_V5_Val0_0_0()
            Call MoveTeki1_1_Arm_R_V5_Val0_0_0()
            ' Indices 45..48 here and 53..56 in the next loop feed the three YW_V2 patterns. For
            ' each index, all three Sets run before the loop moves on to the next index.
            For i = 45 To 48
                ' This test also checks Px, which must lie from 10 + WG to B640 - 10 + WG. With WG
                ' = 20 and B640 = 640, that is 30..650. The lower limit for Py is B720 + 100
                ' rather than B720 - 100, so these enemies keep firing past the point where the
                ' centre patterns stop.
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    SetTeki1_1_YW_V2_Val0_0_0(i)
                    SetTeki1_1_YW_V2_Val1_0_0(i)
                    SetTeki1_1_YW_V2_Val2_0_0(i)
                End If
            Next
            For i = 53 To 56
                ' This window runs to 6200 instead of 5200. At m_GameTime = 5500, for example,
                ' this is the only Set test in the routine that can pass, and only for indices
                ' 53..56.
                If m_GameTime >= 500 And m_GameTime <= 6200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    SetTeki1_1_YW_V2_Val0_0_0(i)
                    SetTeki1_1_YW_V2_Val1_0_0(i)
                    SetTeki1_1_YW_V2_Val2_0_0(i)
                End If
            Next
            Call MoveTeki1_1_YW_V2_Val0_0_0()
            Call MoveTeki1_1_YW_V2_Val1_0_0()
            Call MoveTeki1_1_YW_V2_Val2_0_0()
            For i = 0 To 36
                ' The Hou tests start at m_GameTime 200 and lower the Py floor to 60. With B720 =
                ' 720, an index passes for Py from 60 to 620.
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_Hou_C_V1_Val0_0_0(i)
                End If
            Next
            ' Indices 51..52 join 0..36 for Hou_C, so indices 37..50 and 53..56 are never fed to
            ' it.
            For i = 51 To 52
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_Hou_C_V1_Val0_0_0(i)
                End If
            Next
            Call MoveTeki1_1_Hou_C_V1_Val0_0_0()
            ' Hou_L and Hou_R are fed from 33..36, 45..48 and 53..55. As a result, indices 33..36
            ' feed both the centre and the side Hou patterns.
            For i = 33 To 36
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_Hou_L_V1_Val0_0_0(i)
                    SetTeki1_1_Hou_R_V1_Val0_0_0(i)
                End If
            Next
            For i = 45 To 48
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_Hou_L_V1_Val0_0_0(i)
                    SetTeki1_1_Hou_R_V1_Val0_0_0(i)
                End If
            Next
            For i = 53 To 55
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_Hou_L_V1_Val0_0_0(i)
                    SetTeki1_1_Hou_R_V1_Val0_0_0(i)
                End If
            Next
            Call MoveTeki1_1_Hou_L_V1_Val0_0_0()
            Call MoveTeki1_1_Hou_R_V1_Val0_0_0()
            ' The Val1 side patterns take 33..36 and 45..48 only. Indices 53..55 feed the Val0
            ' side patterns but not Val1.
            For i = 33 To 36
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_Hou_L_V1_Val1_0_0(i)
                    SetTeki1_1_Hou_R_V1_Val1_0_0(i)
                End If
            Next
            For i = 45 To 48
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_Hou_L_V1_Val1_0_0(i)
                    SetTeki1_1_Hou_R_V1_Val1_0_0(i)
                End If
            Next
            Call MoveTeki1_1_Hou_L_V1_Val1_0_0()
            Call MoveTeki1_1_Hou_R_V1_Val1_0_0()
            ' One loop covers 33..55, so index 56 never feeds V36.
            For i = 33 To 55
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_V36_Val0_0_0(i)
                End If
            Next
            ' Both V36 Move routines run on every pass, but only Val0_0_0 is fed by the loop
            ' above.
            Call MoveTeki1_1_V36_Val0_0_0()
            Call MoveTeki1_1_V36_Val0_0_1()
            ' Index 56 alone feeds Setuno, again with a window that opens at m_GameTime 200.
            For i = 56 To 56
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_Setuno_L_V7_Val0_0_0(i)
                    SetTeki1_1_Setuno_R_V7_Val0_0_0(i)
                End If
            Next
            Call MoveTeki1_1_Setuno_L_V7_Val0_0_0()
            Call MoveTeki1_1_Setuno_R_V7_Val0_0_0()
            ' The En tests add the Px window and use a Py floor of 80. The groups 0..44 and 49..52
            ' (centre) and 45..48 and 53..56 (left and right) split 0..56, so each index feeds
            ' either En_C or the En_L/En_R pair, never both.
            For i = 0 To 44
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_V18_108_En_C_Val0_0_0(i)
                End If
            Next
            For i = 49 To 52
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_V18_108_En_C_Val0_0_0(i)
                End If
            Next
            Call MoveTeki1_1_V18_108_En_C_Val0_0_0()
            For i = 45 To 48
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_V18_108_En_L_Val0_0_0(i)
                    SetTeki1_1_V18_108_En_R_Val0_0_0(i)
                End If
            Next
            For i = 53 To 56
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then
                    SetTeki1_1_V18_108_En_L_Val0_0_0(i)
                    SetTeki1_1_V18_108_En_R_Val0_0_0(i)
                End If
            Next
            Call MoveTeki1_1_V18_108_En_L_Val0_0_0()
            Call MoveTeki1_1_V18_108_En_R_Val0_0_0()

            For i = 45 To 48
                ' YW_BW keeps the Py ceiling of B720 + 100 but uses a floor of 80. With B720 =
                ' 720, that is Py 80..820.
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    SetTeki1_1_YW_BW_V2_Val0_0_0(i)
                    SetTeki1_1_YW_BW_V2_Val1_0_0(i)
                    SetTeki1_1_YW_BW_V2_Val2_0_0(i)
                    SetTeki1_1_YW_BW_V2_Val3_0_0(i)
                    SetTeki1_1_YW_BW_V2_Val4_0_0(i)
                    SetTeki1_1_YW_BW_V2_Val5_0_0(i)
                    SetTeki1_1_YW_BW_V2_Val6_0_0(i)
                End If
            Next
            ' Index 56 gets only Val0..Val4 of YW_BW, while indices 45..48 get all seven. Val5 and
            ' Val6 are still moved below on every pass.
            For i = 56 To 56
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    SetTeki1_1_YW_BW_V2_Val0_0_0(i)
                    SetTeki1_1_YW_BW_V2_Val1_0_0(i)
                    SetTeki1_1_YW_BW_V2_Val2_0_0(i)
                    SetTeki1_1_YW_BW_V2_Val3_0_0(i)
                    SetTeki1_1_YW_BW_V2_Val4_0_0(i)
                End If
            Next
            ' All seven YW_BW Moves run in Val order, after every YW_BW Set for this pass has been
            ' made.
            Call MoveTeki1_1_YW_BW_V2_Val0_0_0()
            Call MoveTeki1_1_YW_BW_V2_Val1_0_0()
            Call MoveTeki1_1_YW_BW_V2_Val2_0_0()
            Call MoveTeki1_1_YW_BW_V2_Val3_0_0()
            Call MoveTeki1_1_YW_BW_V2_Val4_0_0()
            Call MoveTeki1_1_YW_BW_V2_Val5_0_0()
            Call MoveTeki1_1_YW_BW_V2_Val6_0_0()
            For i = 33 To 56
                ' The BW tests raise the Py floor to 150 and keep the B720 + 100 ceiling. With
                ' B720 = 720, an index needs Py from 150 to 820.
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    SetTeki1_1_BW_V2_Val0_0_0(i)
                End If
            Next
            Call MoveTeki1_1_BW_V2_Val0_0_0()
            ' From Val1 on, fewer indices feed each BW pattern. Val1 takes 33..36, 45..48 and
            ' 53..56; Val2 to Val4 take 45..48 and 53..56; Val5 to Val8 take index 56 alone.
            For i = 33 To 36
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    SetTeki1_1_BW_V2_Val1_0_0(i)
                End If
            Next
            For i = 45 To 48
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    SetTeki1_1_BW_V2_Val1_0_0(i)
                End If
            Next
            For i = 53 To 56
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    SetTeki1_1_BW_V2_Val1_0_0(i)
                End If
            Next
            Call MoveTeki1_1_BW_V2_Val1_0_0()
            ' Val2, Val3 and Val4 each repeat the same pair of loops, 45..48 then 53..56, followed
            ' by their own Move.
            For i = 45 To 48
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    SetTeki1_1_BW_V2_Val2_0_0(i)
                End If
            Next
            For i = 53 To 56
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    SetTeki1_1_BW_V2_Val2_0_0(i)
                End If
            Next
            Call MoveTeki1_1_BW_V2_Val2_0_0()
            For i = 45 To 48
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    SetTeki1_1_BW_V2_Val3_0_0(i)
                End If
            Next
            For i = 53 To 56
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    SetTeki1_1_BW_V2_Val3_0_0(i)
                End If
            Next
            Call MoveTeki1_1_BW_V2_Val3_0_0()
            For i = 45 To 48
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    SetTeki1_1_BW_V2_Val4_0_0(i)
                End If
            Next
            For i = 53 To 56
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    SetTeki1_1_BW_V2_Val4_0_0(i)
                End If
            Next
            Call MoveTeki1_1_BW_V2_Val4_0_0()
            ' Val5 through Val8 each take only index 56, each with its own loop and a Move
            ' straight after it.
            For i = 56 To 56
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    SetTeki1_1_BW_V2_Val5_0_0(i)
                End If
            Next
            Call MoveTeki1_1_BW_V2_Val5_0_0()
            For i = 56 To 56
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    SetTeki1_1_BW_V2_Val6_0_0(i)
                End If
            Next
            Call MoveTeki1_1_BW_V2_Val6_0_0()
            For i = 56 To 56
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    SetTeki1_1_BW_V2_Val7_0_0(i)
                End If
            Next
            Call MoveTeki1_1_BW_V2_Val7_0_0()
            For i = 56 To 56
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(i) >= 10 + WG And ch_Teki1_1_Px(i) <= B640 - 10 + WG And ch_Teki1_1_Py(i) >= 150 And ch_Teki1_1_Py(i) <= B720 + 100 Then
                    SetTeki1_1_BW_V2_Val8_0_0(i)
                End If
            Next
            ' Val8 is the last pattern moved in a pass, after every other pattern in this routine
            ' has been set and moved.
            Call MoveTeki1_1_BW_V2_Val8_0_0()

        End If
    End Sub
End Class
