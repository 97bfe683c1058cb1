' Launches, moves and hit-tests a pool of straight-moving points kept in shared arrays indexed by
' Kazu0 (0–64) and slot (0–99). SetTeki1_1_Arm_L_V5_Val0_0_0 is called for one Kazu0 at a time. It
' advances that index's counter and, for certain m_Back_No and Kazu0 pairs, fires five-slot
' volleys through SetPtn5 and PutTeki. MoveTeki1_1_Arm_L_V5_Val0_0_0 then steps every active slot
' and tests it against the ch_Jiki1_1 box. The active flag divides the work: PutTeki fills only
' slots at 0, and MoveTeki moves only slots at 1 and sets them back to 0 when they leave the area.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts one slot only if it is inactive, so a launch that lands on a slot still in flight is
    ''' dropped. The start point comes from ch_Teki1_1_Px/Py and the Rt1_* values for Kazu0. The
    ''' heading comes from the slot's band of 20: 0–19, 20–39, 40–59, 60–79 and 80–99 get base
    ''' angles 90, 100, 80, 110 and 70 degrees, shifted by Rt1_10 and converted to radians.
    ''' </summary>
    Private Sub PutTeki1_1_Arm_L_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' For m_Back_No and Kazu0 pairs not handled below, x, y and dr keep their previous values;
        ' only the motion and state fields at the end are reset.
        If ch_Teki1_1_Arm_L_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 2 Then
                If Kazu0 = 56 Then
                    ' The constants net to Px − 91 − 2.8·Rt1_2 − 2·Rt1_3, plus a point 180 units
                    ' out along angle 90 − Rt1_10 degrees. With Rt1_10 = 0, cos 90° = 0, so the x
                    ' offset vanishes and y gains the full 180.
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 30 - 2.8 * ch_Teki1_1_Rt1_2(Kazu0) - 2 * ch_Teki1_1_Rt1_3(Kazu0) - 76 + 30 + 180 * Math.Cos((90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ' The fixed offsets net to Py + 72 before the 180·sin term.
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 + 54 + 100 + 180 * Math.Sin((90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ' A Kazu1 outside 0–99 matches none of the five bands and keeps its old dr.
                    If 0 <= Kazu1 And Kazu1 <= 19 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 20 <= Kazu1 And Kazu1 <= 39 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (100 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 40 <= Kazu1 And Kazu1 <= 59 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (80 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 60 <= Kazu1 And Kazu1 <= 79 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (110 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 80 <= Kazu1 And Kazu1 <= 99 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (70 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
            End If

            If m_Back_No = 3 Then
                If (30 <= Kazu0 And Kazu0 <= 36) Then
                    ' This range adds Rt1_10 to the base angle instead of subtracting it, so the
                    ' fan turns the other way. Here y is fixed at Py + 261 and has no rotation
                    ' term.
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.5 * ch_Teki1_1_Rt1_3(Kazu0) - 3.9 * ch_Teki1_1_Rt1_4(Kazu0) - 3.7 * ch_Teki1_1_Rt1_5(Kazu0) + 35
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 43 - 61 + 104 + 300
                    If 0 <= Kazu1 And Kazu1 <= 19 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 20 <= Kazu1 And Kazu1 <= 39 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (100 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 40 <= Kazu1 And Kazu1 <= 59 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (80 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 60 <= Kazu1 And Kazu1 <= 79 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (110 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 80 <= Kazu1 And Kazu1 <= 99 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (70 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
                If Kazu0 = 56 Then
                    ' In this case the radius is 150 and the fixed offsets net to Px − 69 and Py +
                    ' 38.
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 5 - 20 - 2.7 * ch_Teki1_1_Rt1_2(Kazu0) - 43 - 21 + 20 + 150 * Math.Cos((90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 49 + 24 + 78 + 150 * Math.Sin((90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If 0 <= Kazu1 And Kazu1 <= 19 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 20 <= Kazu1 And Kazu1 <= 39 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (100 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 40 <= Kazu1 And Kazu1 <= 59 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (80 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 60 <= Kazu1 And Kazu1 <= 79 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (110 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 80 <= Kazu1 And Kazu1 <= 99 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (70 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
            End If

            If m_Back_No = 4 Then
                If Kazu0 = 56 Then
                    ' The radius is 240 and the fixed offsets net to Px − 74 and Py + 41. Rt1_10
                    ' is scaled by 1.4 in both the start point and the heading, so Rt1_10 = 10
                    ' gives a centre angle of 76 degrees.
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 30 - ch_Teki1_1_Rt1_2(Kazu0) - 2.3 * ch_Teki1_1_Rt1_3(Kazu0) - 28 - 31 + 30 + 240 * Math.Cos((90 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 23 - 43 + 13 + 104 + 240 * Math.Sin((90 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If 0 <= Kazu1 And Kazu1 <= 19 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 20 <= Kazu1 And Kazu1 <= 39 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (100 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 40 <= Kazu1 And Kazu1 <= 59 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (80 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 60 <= Kazu1 And Kazu1 <= 79 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (110 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 80 <= Kazu1 And Kazu1 <= 99 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (70 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
            End If

            If m_Back_No = 5 Then
                If (10 <= Kazu0 And Kazu0 <= 13) Then
                    ' The start point nets to Px − 94 and Py + 205 and has no rotation term; only
                    ' the heading uses 1.4·Rt1_10.
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.1 * ch_Teki1_1_Rt1_3(Kazu0) - 3.6 * ch_Teki1_1_Rt1_4(Kazu0) - 74 + 35
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 36 - 53 - 30 + 84 + 260
                    If 0 <= Kazu1 And Kazu1 <= 19 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 20 <= Kazu1 And Kazu1 <= 39 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (100 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 40 <= Kazu1 And Kazu1 <= 59 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (80 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 60 <= Kazu1 And Kazu1 <= 79 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (110 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 80 <= Kazu1 And Kazu1 <= 99 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (70 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
                If Kazu0 = 33 Then
                    ' Kazu0 33 and 34 use base angles 20 degrees higher than the other cases (110,
                    ' 120, 100, 130, 90). The start point nets to Px − 179 − 0.9·Rt1_2 and Py +
                    ' 296.
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 57 - 72 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 50
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 + 7 + 362
                    If 0 <= Kazu1 And Kazu1 <= 19 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (110 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 20 <= Kazu1 And Kazu1 <= 39 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (120 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 40 <= Kazu1 And Kazu1 <= 59 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (100 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 60 <= Kazu1 And Kazu1 <= 79 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (130 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 80 <= Kazu1 And Kazu1 <= 99 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
                If Kazu0 = 34 Then
                    ' The fixed offsets net to Px − 40 and Py + 283 before the Rt1_* terms.
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 - 55 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 2.9 * ch_Teki1_1_Rt1_3(Kazu0) - 8 * ch_Teki1_1_Rt1_4(Kazu0) + 25 + 30
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 47 + 12 - 81 + 179 + 240
                    If 0 <= Kazu1 And Kazu1 <= 19 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (110 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 20 <= Kazu1 And Kazu1 <= 39 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (120 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 40 <= Kazu1 And Kazu1 <= 59 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (100 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 60 <= Kazu1 And Kazu1 <= 79 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (130 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If 80 <= Kazu1 And Kazu1 <= 99 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
            End If

            ' Speed is 9 per MoveTeki call, and the actual step is 9·cos(dr) across and 9·sin(dr)
            ' down.
            ch_Teki1_1_Arm_L_V5_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Arm_L_V5_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Arm_L_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_L_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_L_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Arm_L_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_L_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active last hands the slot to MoveTeki from its next pass on.
            ch_Teki1_1_Arm_L_V5_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    Private Sub SetPtn1Teki1_1_Arm_L_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        ' i + 3*i is 4*i, so for i from 0 to 19 a single slot starts when the counter reaches 0,
        ' 4, …, 76.
        If ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_Arm_L_V5_Val0_0_0(Kazu0, i)
        End If
    End Sub

    Private Sub SetPtn5Teki1_1_Arm_L_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        ' Starts one slot from each of the five bands at once, so every volley is a fan of five
        ' headings sharing one start point.
        If ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Arm_L_V5_Val0_0_0(Kazu0, i)
            PutTeki1_1_Arm_L_V5_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_Arm_L_V5_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_Arm_L_V5_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_Arm_L_V5_Val0_0_0(Kazu0, 80 + i)
        End If
    End Sub

    Private Sub SetTeki1_1_Arm_L_V5_Val0_0_0(ByVal Kazu0 As Integer)
        ' The counter is incremented before the checks and reset to 0 after them, so once reset
        ' the checks see 1 through 95. 5*i then matches i = 1 to 19, giving one volley every five
        ' calls, with i = 19 firing at 95 just before the reset.
        ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(Kazu0) += 1
        ' The Kazu0 lists here match the cases in PutTeki for the same m_Back_No. A volley for a
        ' Kazu0 with no start case there would activate slots with stale x, y and dr.
        If m_Back_No = 2 Then
            If Kazu0 = 56 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_L_V5_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

        If m_Back_No = 3 Then
            If (30 <= Kazu0 And Kazu0 <= 36) Or Kazu0 = 56 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_L_V5_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

        If m_Back_No = 4 Then
            If Kazu0 = 56 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_L_V5_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

        If m_Back_No = 5 Then
            If (10 <= Kazu0 And Kazu0 <= 13) Or Kazu0 = 33 Or Kazu0 = 34 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_L_V5_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loops over Kazu0 0–64 and slots 0–99, so every array used here must be sized at least that
    ''' far.
    ''' </summary>
    Private Sub MoveTeki1_1_Arm_L_V5_Val0_0_0()
        Dim i As Integer
        Dim j As Integer

        For i = 0 To 64
            For j = 0 To 99
                If ch_Teki1_1_Arm_L_V5_Val0_0_0_active(i, j) = 1 Then
                    ' A dr of 90 degrees (π/2) gives cos 0 and sin 1, so x stays put and y grows
                    ' by 9 per call.
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j) += ch_Teki1_1_Arm_L_V5_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(i, j))
                    ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j) += ch_Teki1_1_Arm_L_V5_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(i, j))

                    ' Leaving the area ends the slot: more than 130 units past either horizontal
                    ' edge (the right edge is B640 + 2·WG) or 60 past either vertical edge. The
                    ' slot is parked at a fixed point outside the area, its speed is zeroed, and
                    ' it is freed for PutTeki.
                    If ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j) <= -130 Or ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j) >= B640 + WG * 2 + 130 Or ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j) >= B720 + 60 Then
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j) = B640 + 2550
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j) = (B720 - 10) / 2
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_Arm_L_V5_Val0_0_0_active(i, j) = 0
                    End If
                    ' The hit test uses the coordinates after this pass's move and any parking,
                    ' and only runs when x > 0.
                    If ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j) > 0 Then
                        ' Tested only while ch_Jiki1_1_Active is 1 and BonBon is still 0. The
                        ' first overlap sets the flag, and later overlaps change nothing here
                        ' while it stays 1. The slot itself stays active after a hit.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The box spans x from Px + 20 to Px + 50 and y from Py + 30 to Py +
                            ' 70, relative to ch_Jiki1_1_Px/Py, with all bounds inclusive.
                            If ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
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
