' Each call drives one stage's enemy fire. When m_Back_No is 5, it walks fixed index ranges of
' ch_Teki1_1_Px and ch_Teki1_1_Py. For each index that passes a time window on m_GameTime and a
' position band, it calls a Set routine for one shot pattern. Each pattern's Set loops come first,
' then that pattern's Move calls, which run unconditionally once the stage check passes, whether
' or not any index qualified. Patterns differ in the indices they cover, the window start (200 or
' 500), the window end (5200, or 6200 for the YW_V2 group) and a band built from B720, B640 and
' WG.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VB's And does not short-circuit, so every condition is evaluated for each index, even when
    ''' m_GameTime is already out of range. That includes ch_Teki1_1_Px(I) in the Px-gated groups.
    ''' Both arrays therefore need at least 57 elements, since the highest index used is 56, or an
    ''' IndexOutOfRangeException is thrown.
    ''' </summary>
    Private Sub Put_Teki1_1_Tama_No5()

        ' Any m_Back_No other than 5 makes the whole method a no-op: neither Set nor Move routines
        ' are called, so this method changes nothing on that call.
        If m_Back_No <> 5 Then
        Else
            Dim I As Integer

            ' Indices 0 to 13 plus 33 and 34 feed the C_V1 pattern. Each index is tested on its
            ' own, so several enemies can trigger the same Set routine on one call.
            For I = 0 To 13
                ' The time window and the vertical band are both inclusive. With B720 = 720 the
                ' band is Py 100 to 620, so enemies near the top or bottom edges hold fire.
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_C_V1_Val0_0_0(I)
                End If
            Next I
            For I = 33 To 34
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_C_V1_Val0_0_0(I)
                End If
            Next I
            ' The Set calls for a pattern always finish before that pattern's Move call. This
            ' Set-then-Move order repeats for every pattern below, and each Move runs even if no
            ' index passed its gate.
            MoveTeki1_1_C_V1_Val0_0_0()
            For I = 10 To 17
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_C_V2_Val0_0_0(I)
                End If
            Next I
            For I = 33 To 34
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_C_V2_Val0_0_0(I)
                End If
            Next I
            MoveTeki1_1_C_V2_Val0_0_0()
            ' Val1 of C_V2 uses a narrower set than Val0 and Val2: indices 10 to 13 and only 34,
            ' not 33.
            For I = 10 To 13
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_C_V2_Val1_0_0(I)
                End If
            Next I
            ' A one-value range such as 34 To 34 runs its body exactly once, keeping the same loop
            ' shape as the other groups for a single enemy.
            For I = 34 To 34
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_C_V2_Val1_0_0(I)
                End If
            Next I
            MoveTeki1_1_C_V2_Val1_0_0()
            For I = 10 To 17
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_C_V2_Val2_0_0(I)
                End If
            Next I
            For I = 33 To 34
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_C_V2_Val2_0_0(I)
                End If
            Next I
            MoveTeki1_1_C_V2_Val2_0_0()
            ' The L and R sides of V3 are set together for the same index, so each passing enemy
            ' among 0 to 17 triggers both.
            For I = 0 To 17
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_C_L_V3_Val0_0_0(I)
                    SetTeki1_1_C_R_V3_Val0_0_0(I)
                End If
            Next I
            MoveTeki1_1_C_L_V3_Val0_0_0()
            MoveTeki1_1_C_R_V3_Val0_0_0()
            ' V5 is limited to indices 14 to 17 and 33.
            For I = 14 To 17
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_C_V5_Val0_0_0(I)
                End If
            Next I
            For I = 33 To 33
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_C_V5_Val0_0_0(I)
                End If
            Next I
            MoveTeki1_1_C_V5_Val0_0_0()
            ' The window opens at 200 here instead of 500. At m_GameTime 300, for example, this
            ' arm group and the V36, Hou and Setuno groups can fire while every 500-gated group
            ' stays silent.
            For I = 10 To 13
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_Arm_L_V5_Val0_0_0(I)
                    SetTeki1_1_Arm_R_V5_Val0_0_0(I)
                End If
            Next I
            For I = 33 To 34
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_Arm_L_V5_Val0_0_0(I)
                    SetTeki1_1_Arm_R_V5_Val0_0_0(I)
                End If
            Next I
            MoveTeki1_1_Arm_L_V5_Val0_0_0()
            MoveTeki1_1_Arm_R_V5_Val0_0_0()
            For I = 14 To 17
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_Arm_L_V7_Val0_0_0(I)
                    SetTeki1_1_Arm_R_V7_Val0_0_0(I)
                End If
            Next I
            ' Index 56 joins only some groups: Arm V7, YW_V2, YW_BW, Setuno and V18 L/R.
            For I = 56 To 56
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_Arm_L_V7_Val0_0_0(I)
                    SetTeki1_1_Arm_R_V7_Val0_0_0(I)
                End If
            Next I
            MoveTeki1_1_Arm_L_V7_Val0_0_0()
            MoveTeki1_1_Arm_R_V7_Val0_0_0()
            ' YW_V2 sets three value variants for each passing index. At m_GameTime 6000 this
            ' group, for 33 and 56, is the only one whose gate can pass, since every other window
            ' closes at 5200.
            For I = 33 To 33
                ' This group also checks Px against a horizontal band: with WG = 0 and B640 = 640,
                ' Px must be 10 to 630. The vertical band runs from 60 down to B720 + 100, further
                ' than the usual B720 - 100, and the window stays open until 6200 rather than
                ' 5200.
                If m_GameTime >= 500 And m_GameTime <= 6200 And ch_Teki1_1_Px(I) >= 10 + WG And ch_Teki1_1_Px(I) <= B640 - 10 + WG And ch_Teki1_1_Py(I) >= 60 And ch_Teki1_1_Py(I) <= B720 + 100 Then
                    SetTeki1_1_YW_V2_Val0_0_0(I)
                    SetTeki1_1_YW_V2_Val1_0_0(I)
                    SetTeki1_1_YW_V2_Val2_0_0(I)
                End If
            Next I
            For I = 56 To 56
                If m_GameTime >= 500 And m_GameTime <= 6200 And ch_Teki1_1_Px(I) >= 10 + WG And ch_Teki1_1_Px(I) <= B640 - 10 + WG And ch_Teki1_1_Py(I) >= 60 And ch_Teki1_1_Py(I) <= B720 + 100 Then
                    SetTeki1_1_YW_V2_Val0_0_0(I)
                    SetTeki1_1_YW_V2_Val1_0_0(I)
                    SetTeki1_1_YW_V2_Val2_0_0(I)
                End If
            Next I
            ' All three YW_V2 variants are moved on every call, independent of which indices
            ' passed above.
            MoveTeki1_1_YW_V2_Val0_0_0()
            MoveTeki1_1_YW_V2_Val1_0_0()
            MoveTeki1_1_YW_V2_Val2_0_0()
            ' YW_BW goes back to the 5200 end and lowers the Py minimum to 80 for index 33.
            For I = 33 To 33
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(I) >= 10 + WG And ch_Teki1_1_Px(I) <= B640 - 10 + WG And ch_Teki1_1_Py(I) >= 80 And ch_Teki1_1_Py(I) <= B720 + 100 Then
                    SetTeki1_1_YW_BW_V2_Val0_0_0(I)
                    SetTeki1_1_YW_BW_V2_Val1_0_0(I)
                    SetTeki1_1_YW_BW_V2_Val2_0_0(I)
                End If
            Next I
            ' Index 56 gets a stricter Py minimum of 150 and sets only Val0. All three YW_BW Move
            ' calls still run below, so Val1 and Val2 are set here only from index 33.
            For I = 56 To 56
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(I) >= 10 + WG And ch_Teki1_1_Px(I) <= B640 - 10 + WG And ch_Teki1_1_Py(I) >= 150 And ch_Teki1_1_Py(I) <= B720 + 100 Then
                    SetTeki1_1_YW_BW_V2_Val0_0_0(I)
                End If
            Next I
            MoveTeki1_1_YW_BW_V2_Val0_0_0()
            MoveTeki1_1_YW_BW_V2_Val1_0_0()
            MoveTeki1_1_YW_BW_V2_Val2_0_0()
            ' V36 covers indices 0 to 17 plus 33 and 34, with the earlier 200 window start.
            For I = 0 To 17
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_V36_Val0_0_0(I)
                End If
            Next I
            For I = 33 To 34
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_V36_Val0_0_0(I)
                End If
            Next I
            MoveTeki1_1_V36_Val0_0_0()
            ' Val0_0_1 has no Set call in this method, yet it is moved on every call where
            ' m_Back_No is 5.
            MoveTeki1_1_V36_Val0_0_1()
            ' The Hou groups relax the Py minimum to 60 instead of 100, so these shots can start
            ' nearer the small-Py edge than the C and V36 groups.
            For I = 14 To 17
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 60 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_Hou_C_V1_Val0_0_0(I)
                End If
            Next I
            MoveTeki1_1_Hou_C_V1_Val0_0_0()
            ' Hou L/R Val0 covers 10 to 17 plus 33 and 34, both sides per passing index.
            For I = 10 To 17
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 60 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_Hou_L_V1_Val0_0_0(I)
                    SetTeki1_1_Hou_R_V1_Val0_0_0(I)
                End If
            Next I
            For I = 33 To 34
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 60 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_Hou_L_V1_Val0_0_0(I)
                    SetTeki1_1_Hou_R_V1_Val0_0_0(I)
                End If
            Next I
            MoveTeki1_1_Hou_L_V1_Val0_0_0()
            MoveTeki1_1_Hou_R_V1_Val0_0_0()
            ' Hou L/R Val1 narrows to 14 to 17 and 34.
            For I = 14 To 17
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 60 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_Hou_L_V1_Val1_0_0(I)
                    SetTeki1_1_Hou_R_V1_Val1_0_0(I)
                End If
            Next I
            For I = 34 To 34
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 60 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_Hou_L_V1_Val1_0_0(I)
                    SetTeki1_1_Hou_R_V1_Val1_0_0(I)
                End If
            Next I
            MoveTeki1_1_Hou_L_V1_Val1_0_0()
            MoveTeki1_1_Hou_R_V1_Val1_0_0()
            ' The three Setuno value variants come only from index 56. Each variant has its own
            ' Set loop followed immediately by its L and R moves.
            For I = 56 To 56
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_Setuno_L_V1_Val0_0_0(I)
                    SetTeki1_1_Setuno_R_V1_Val0_0_0(I)
                End If
            Next I
            MoveTeki1_1_Setuno_L_V1_Val0_0_0()
            MoveTeki1_1_Setuno_R_V1_Val0_0_0()
            For I = 56 To 56
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_Setuno_L_V1_Val1_0_0(I)
                    SetTeki1_1_Setuno_R_V1_Val1_0_0(I)
                End If
            Next I
            MoveTeki1_1_Setuno_L_V1_Val1_0_0()
            MoveTeki1_1_Setuno_R_V1_Val1_0_0()
            For I = 56 To 56
                If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(I) >= 100 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_Setuno_L_V1_Val2_0_0(I)
                    SetTeki1_1_Setuno_R_V1_Val2_0_0(I)
                End If
            Next I
            MoveTeki1_1_Setuno_L_V1_Val2_0_0()
            MoveTeki1_1_Setuno_R_V1_Val2_0_0()
            ' The centred V18 pattern covers indices 0 to 9, 18 to 32 and 34, while 10 to 17, 33
            ' and 56 use the L/R form below. Py must reach 180, so an enemy at Py 150 fails here
            ' even though it would pass a BW gate.
            For I = 0 To 9
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(I) >= 10 + WG And ch_Teki1_1_Px(I) <= B640 - 10 + WG And ch_Teki1_1_Py(I) >= 180 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_V18_108_En_C_Val0_0_0(I)
                End If
            Next I
            For I = 18 To 32
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(I) >= 10 + WG And ch_Teki1_1_Px(I) <= B640 - 10 + WG And ch_Teki1_1_Py(I) >= 180 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_V18_108_En_C_Val0_0_0(I)
                End If
            Next I
            For I = 34 To 34
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(I) >= 10 + WG And ch_Teki1_1_Px(I) <= B640 - 10 + WG And ch_Teki1_1_Py(I) >= 180 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_V18_108_En_C_Val0_0_0(I)
                End If
            Next I
            MoveTeki1_1_V18_108_En_C_Val0_0_0()
            ' The same band and window as the centred form, but every passing index sets both the
            ' L and R sides.
            For I = 10 To 17
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(I) >= 10 + WG And ch_Teki1_1_Px(I) <= B640 - 10 + WG And ch_Teki1_1_Py(I) >= 180 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_V18_108_En_L_Val0_0_0(I)
                    SetTeki1_1_V18_108_En_R_Val0_0_0(I)
                End If
            Next I
            For I = 33 To 34
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(I) >= 10 + WG And ch_Teki1_1_Px(I) <= B640 - 10 + WG And ch_Teki1_1_Py(I) >= 180 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_V18_108_En_L_Val0_0_0(I)
                    SetTeki1_1_V18_108_En_R_Val0_0_0(I)
                End If
            Next I
            For I = 56 To 56
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(I) >= 10 + WG And ch_Teki1_1_Px(I) <= B640 - 10 + WG And ch_Teki1_1_Py(I) >= 180 And ch_Teki1_1_Py(I) <= B720 - 100 Then
                    SetTeki1_1_V18_108_En_L_Val0_0_0(I)
                    SetTeki1_1_V18_108_En_R_Val0_0_0(I)
                End If
            Next I
            MoveTeki1_1_V18_108_En_L_Val0_0_0()
            MoveTeki1_1_V18_108_En_R_Val0_0_0()
            For I = 0 To 17
                ' The BW groups accept Py up to B720 + 100, so they keep firing at larger Py than
                ' the groups bounded by B720 - 100.
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(I) >= 10 + WG And ch_Teki1_1_Px(I) <= B640 - 10 + WG And ch_Teki1_1_Py(I) >= 150 And ch_Teki1_1_Py(I) <= B720 + 100 Then
                    SetTeki1_1_BW_V2_Val0_0_0(I)
                End If
            Next I
            MoveTeki1_1_BW_V2_Val0_0_0()
            ' BW Val1 and Val2 share indices 10 to 17, while Val3 below narrows to 10 to 13. All
            ' of them keep the wider B720 + 100 limit.
            For I = 10 To 17
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(I) >= 10 + WG And ch_Teki1_1_Px(I) <= B640 - 10 + WG And ch_Teki1_1_Py(I) >= 150 And ch_Teki1_1_Py(I) <= B720 + 100 Then
                    SetTeki1_1_BW_V2_Val1_0_0(I)
                End If
            Next I
            MoveTeki1_1_BW_V2_Val1_0_0()
            For I = 10 To 17
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(I) >= 10 + WG And ch_Teki1_1_Px(I) <= B640 - 10 + WG And ch_Teki1_1_Py(I) >= 150 And ch_Teki1_1_Py(I) <= B720 + 100 Then
                    SetTeki1_1_BW_V2_Val2_0_0(I)
                End If
            Next I
            MoveTeki1_1_BW_V2_Val2_0_0()
            For I = 10 To 13
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(I) >= 10 + WG And ch_Teki1_1_Px(I) <= B640 - 10 + WG And ch_Teki1_1_Py(I) >= 150 And ch_Teki1_1_Py(I) <= B720 + 100 Then
                    SetTeki1_1_BW_V2_Val3_0_0(I)
                End If
            Next I
            MoveTeki1_1_BW_V2_Val3_0_0()
            ' The paired BW L/R patterns split the two special indices: V3 and V7 come from 34, V5
            ' from 33.
            For I = 34 To 34
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(I) >= 10 + WG And ch_Teki1_1_Px(I) <= B640 - 10 + WG And ch_Teki1_1_Py(I) >= 150 And ch_Teki1_1_Py(I) <= B720 + 100 Then
                    SetTeki1_1_BW_L_V3_Val0_0_0(I)
                    SetTeki1_1_BW_R_V3_Val0_0_0(I)
                End If
            Next I
            MoveTeki1_1_BW_L_V3_Val0_0_0()
            MoveTeki1_1_BW_R_V3_Val0_0_0()
            For I = 33 To 33
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(I) >= 10 + WG And ch_Teki1_1_Px(I) <= B640 - 10 + WG And ch_Teki1_1_Py(I) >= 150 And ch_Teki1_1_Py(I) <= B720 + 100 Then
                    SetTeki1_1_BW_L_V5_Val0_0_0(I)
                    SetTeki1_1_BW_R_V5_Val0_0_0(I)
                End If
            Next I
            MoveTeki1_1_BW_L_V5_Val0_0_0()
            MoveTeki1_1_BW_R_V5_Val0_0_0()
            For I = 34 To 34
                If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(I) >= 10 + WG And ch_Teki1_1_Px(I) <= B640 - 10 + WG And ch_Teki1_1_Py(I) >= 150 And ch_Teki1_1_Py(I) <= B720 + 100 Then
                    SetTeki1_1_BW_L_V7_Val0_0_0(I)
                    SetTeki1_1_BW_R_V7_Val0_0_0(I)
                End If
            Next I
            ' These are the last moves, so every pattern handled here has been set and moved once
            ' by the time the method returns.
            MoveTeki1_1_BW_L_V7_Val0_0_0()
            MoveTeki1_1_BW_R_V7_Val0_0_0()
        End If
    End Sub
End Class
