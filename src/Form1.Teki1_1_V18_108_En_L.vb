' Fires rings of shots aimed at the player for each Kazu0 index, moves them, and tests them
' against the player. SetTeki1_1_V18_108_En_L_Val0_0_0 is called with one Kazu0 and advances that
' index's counter. At six counts it calls PutTeki1_1_V18_108_En_L_Val0_0_0 for a group of 18 Kazu1
' slots, which places and aims each slot. MoveTeki1_1_V18_108_En_L_Val0_0_0 steps every active
' slot in the shared Kazu0-by-Kazu1 arrays, frees those that leave the play area, and sets the
' player's hit flag. Put only fills slots that Move has freed, so a slot still in flight is
' skipped.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Spawns slot (Kazu0, Kazu1) only if it is inactive; an active slot keeps its state untouched.
    ''' The start point is the per-Kazu0 base ch_Teki1_1_Px/Py plus offsets chosen by m_Back_No and
    ''' Kazu0. The cases below match the gate in SetTeki1_1_V18_108_En_L_Val0_0_0, so every index
    ''' that reaches here from Set has a case.
    ''' </summary>
    Private Sub PutTeki1_1_V18_108_En_L_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' kx and ky hold the shot's centre, 5 pixels in from its stored x and y, and are used only
        ' for aiming.
        Dim kx As Double
        Dim ky As Double

        If ch_Teki1_1_V18_108_En_L_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 1 Then
                If Kazu0 = 56 Then
                    ' The last term puts the point on a circle of radius 189 at 90 - Rt1_10
                    ' degrees. With Rt1_10 = 0, Cos gives 0 and Sin gives 1, so the offset is (0,
                    ' +189). The constant terms sum to -85 in x and +31 in y.
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                    - 25 - 40 - 2 * ch_Teki1_1_Rt1_2(Kazu0) - ch_Teki1_1_Rt1_3(Kazu0) - 45 - 15 + 40 _
                    + 189 * Cos((90 - ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                    - 15 - 32 - 22 - 47 + 27 + 89 + 31 _
                    + 189 * Sin((90 - ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                End If
            End If

            If m_Back_No = 2 Then
                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    ' The constant terms sum to -231 in x and +18 in y. Rt1_2, Rt1_3 and Rt1_4
                    ' each have their own weight, so each index range has its own formula.
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                    - 85 - 100 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) _
                    - 3.5 * ch_Teki1_1_Rt1_4(Kazu0) - 46

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                    - 10 - 28 - 28 + 14 + 35 + 35
                End If

                If Kazu0 >= 53 And Kazu0 <= 55 Then
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                    - 53 - 68 - 1.4 * ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) - 14

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                    - 10 - 37 - 26 - 42
                End If

                If Kazu0 = 56 Then
                    ' This uses the same angle rule as the m_Back_No 1 case, with a radius of 180
                    ' instead of 189.
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                    - 15 - 30 - 2.8 * ch_Teki1_1_Rt1_2(Kazu0) - 2.0 * ch_Teki1_1_Rt1_3(Kazu0) - 76 + 30 _
                    + 180 * Cos((90 - ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                    - 15 - 30 - 37 + 54 + 100 _
                    + 180 * Sin((90 - ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                End If
            End If

            If m_Back_No = 3 Then
                If Kazu0 >= 30 And Kazu0 <= 36 Then
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                    - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.5 * ch_Teki1_1_Rt1_3(Kazu0) _
                    - 3.9 * ch_Teki1_1_Rt1_4(Kazu0) - 3.7 * ch_Teki1_1_Rt1_5(Kazu0) + 35

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                    - 15 - 24 - 43 - 61 + 104 + 300
                End If

                If Kazu0 >= 37 And Kazu0 <= 40 Then
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                    - 26 - 41 - 1.2 * ch_Teki1_1_Rt1_2(Kazu0) - 4 * ch_Teki1_1_Rt1_3(Kazu0) _
                    - 13.3

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                    - 15 - 24 - 64 - 163
                End If

                ' And binds tighter than Or, so this tests Kazu0 from 41 to 43, or Kazu0 = 56. The
                ' -20 + 20 in x cancel out.
                If Kazu0 >= 41 And Kazu0 <= 43 Or Kazu0 = 56 Then
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                    - 74 - 89 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 2.1 * ch_Teki1_1_Rt1_3(Kazu0) _
                    - 7.8 * ch_Teki1_1_Rt1_4(Kazu0) - 20 + 20

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                    - 15 - 24 - 40 + 6 - 58 + 200
                End If
            End If

            If m_Back_No = 4 Then
                If Kazu0 >= 20 And Kazu0 <= 24 Then
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                    - 35 - 50 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) _
                    - 3.8 * ch_Teki1_1_Rt1_4(Kazu0) - 1.8 * ch_Teki1_1_Rt1_5(Kazu0) + 50

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                    - 20 - 32 - 53 - 79 + 101 + 300
                End If

                If Kazu0 = 25 Then
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                    - 33 - 48 - 1.4 * ch_Teki1_1_Rt1_2(Kazu0) - 4.8 * ch_Teki1_1_Rt1_3(Kazu0) - 24

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                    - 20 - 28 - 53 - 173
                End If

                If Kazu0 = 26 Then
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                    - 36 - 51 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.8 * ch_Teki1_1_Rt1_3(Kazu0) - 33

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                    - 20 - 34 - 61 + 99 + 246
                End If

                If Kazu0 = 27 Then
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                    - 10 - 25 - ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) - 4.1 * ch_Teki1_1_Rt1_4(Kazu0) - 50 + 25

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                    - 20 - 27 - 43 + 4 - 60 + 77 + 260
                End If
            End If

            If m_Back_No = 5 Then
                If Kazu0 >= 10 And Kazu0 <= 13 Then
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                    - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.1 * ch_Teki1_1_Rt1_3(Kazu0) _
                    - 3.6 * ch_Teki1_1_Rt1_4(Kazu0) - 74 + 35

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                    - 20 - 36 - 53 - 30 + 84 + 260
                End If

                If Kazu0 >= 14 And Kazu0 <= 17 Then
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                    - 35 - 50 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) - 4 * ch_Teki1_1_Rt1_3(Kazu0) _
                    - 49 - 25 + 50

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                    - 20 + 39 - 54 + 28 - 99 + 290
                End If

                If Kazu0 = 33 Then
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                    - 57 - 72 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 50

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                    - 55 - 18 + 7 + 362
                End If

                If Kazu0 = 34 Then
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                    - 40 - 55 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 2.9 * ch_Teki1_1_Rt1_3(Kazu0) _
                    - 8 * ch_Teki1_1_Rt1_4(Kazu0) + 25 + 30

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                    - 20 - 47 + 12 - 81 + 179 + 240
                End If

                If Kazu0 = 56 Then
                    ' Here the angle is 90 + 1.4 * Rt1_10 degrees on a radius of 200. As Rt1_10
                    ' grows, the point swings the opposite way to the m_Back_No 1 and 2 cases, and
                    ' 1.4 times as fast. With Rt1_10 = 10 the angle is 104 degrees, so the offset
                    ' is about (-48.4, +194.1).
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                    - 15 - 30 - 1.1 * ch_Teki1_1_Rt1_2(Kazu0) - 3.4 * ch_Teki1_1_Rt1_3(Kazu0) - 2.6 * ch_Teki1_1_Rt1_4(Kazu0) - 31 - 35 + 30 _
                    + 200 * Cos((90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)

                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                    - 20 - 24 - 84 + 15 + 38 + 108 _
                    + 200 * Sin((90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                End If
            End If

            ' Each slot from 0 to 107 moves 16 pixels per Move call along its heading. A Kazu1
            ' outside this range would keep its old dx, dy and dr.
            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_L_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_L_Val0_0_0_dy(Kazu0, Kazu1) = 16
            End If

            ' Each of the six blocks aims one group of 18 slots. Atan2 gives the direction from
            ' the player's centre (Px + 30, Py + 30) to the shot, and adding PI reverses it to
            ' point at the player. Each slot then turns 20 degrees per place within its group, so
            ' 18 slots cover 360 degrees and the group's first slot flies straight at the player.
            ' For example, Kazu1 = 20 is place 2 of the 18 to 35 group and turns 40 degrees, about
            ' 0.698 radians.
            If Kazu1 >= 0 And Kazu1 <= 17 Then
                kx = ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) + 5
                ky = ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) + 5

                ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(Kazu0, Kazu1) _
                = 20 * (Kazu1 - 0) * PI / 180 + PI + Atan2(ky - (ch_Jiki1_1_Py + 30), kx - (ch_Jiki1_1_Px + 30))
            End If

            ' This is the same ring for the second group; only the subtracted start index differs.
            ' The aim uses the player's position at spawn time.
            If Kazu1 >= 18 And Kazu1 <= 35 Then
                kx = ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) + 5
                ky = ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) + 5

                ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(Kazu0, Kazu1) _
                = 20 * (Kazu1 - 18) * PI / 180 + PI + Atan2(ky - (ch_Jiki1_1_Py + 30), kx - (ch_Jiki1_1_Px + 30))
            End If

            If Kazu1 >= 36 And Kazu1 <= 53 Then
                kx = ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) + 5
                ky = ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) + 5

                ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(Kazu0, Kazu1) _
                = 20 * (Kazu1 - 36) * PI / 180 + PI + Atan2(ky - (ch_Jiki1_1_Py + 30), kx - (ch_Jiki1_1_Px + 30))
            End If

            If Kazu1 >= 54 And Kazu1 <= 71 Then
                kx = ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) + 5
                ky = ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) + 5

                ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(Kazu0, Kazu1) _
                = 20 * (Kazu1 - 54) * PI / 180 + PI + Atan2(ky - (ch_Jiki1_1_Py + 30), kx - (ch_Jiki1_1_Px + 30))
            End If

            If Kazu1 >= 72 And Kazu1 <= 89 Then
                kx = ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) + 5
                ky = ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) + 5

                ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(Kazu0, Kazu1) _
                = 20 * (Kazu1 - 72) * PI / 180 + PI + Atan2(ky - (ch_Jiki1_1_Py + 30), kx - (ch_Jiki1_1_Px + 30))
            End If

            If Kazu1 >= 90 And Kazu1 <= 107 Then
                kx = ch_Teki1_1_V18_108_En_L_Val0_0_0_x(Kazu0, Kazu1) + 5
                ky = ch_Teki1_1_V18_108_En_L_Val0_0_0_y(Kazu0, Kazu1) + 5

                ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(Kazu0, Kazu1) _
                = 20 * (Kazu1 - 90) * PI / 180 + PI + Atan2(ky - (ch_Jiki1_1_Py + 30), kx - (ch_Jiki1_1_Px + 30))
            End If

            ' These per-slot fields are reset on each spawn, so nothing from the slot's previous
            ' flight carries over. stf starts at 1.
            ch_Teki1_1_V18_108_En_L_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_L_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_L_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_L_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_L_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ' Setting active last lets Move pick this slot up on its next pass. A repeat Put on
            ' the same slot does nothing until Move frees it.
            ch_Teki1_1_V18_108_En_L_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' The condition lists, for each m_Back_No, the Kazu0 indexes that fire this pattern. Because
    ''' And binds tighter than Or, each m_Back_No clause groups on its own. Indexes outside the list
    ''' leave their counter unchanged.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_L_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No = 1 And Kazu0 = 56 Or
            m_Back_No = 2 And (Kazu0 >= 45 And Kazu0 <= 48 Or Kazu0 >= 53 And Kazu0 <= 56) Or
            m_Back_No = 3 And (Kazu0 >= 30 And Kazu0 <= 43 Or Kazu0 = 56) Or
            m_Back_No = 4 And (Kazu0 >= 20 And Kazu0 <= 27) Or
            m_Back_No = 5 And (Kazu0 >= 10 And Kazu0 <= 17 Or Kazu0 = 33 Or Kazu0 = 34 Or Kazu0 = 56) Then

            ' The counter schedules six volleys at counts 10, 15, 30, 35, 50 and 55, in pairs 5
            ' calls apart. Each volley fires one 18-slot group, from Kazu1 0 to 17 up to 90 to
            ' 107.
            ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) += 1
            If ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) = 10 Then
                For i = 0 To 17
                    PutTeki1_1_V18_108_En_L_Val0_0_0(Kazu0, i)
                Next
            End If

            If ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) = 15 Then
                For i = 18 To 35
                    PutTeki1_1_V18_108_En_L_Val0_0_0(Kazu0, i)
                Next
            End If

            If ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) = 30 Then
                For i = 36 To 53
                    PutTeki1_1_V18_108_En_L_Val0_0_0(Kazu0, i)
                Next
            End If

            If ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) = 35 Then
                For i = 54 To 71
                    PutTeki1_1_V18_108_En_L_Val0_0_0(Kazu0, i)
                Next
            End If

            If ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) = 50 Then
                For i = 72 To 89
                    PutTeki1_1_V18_108_En_L_Val0_0_0(Kazu0, i)
                Next
            End If

            If ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) = 55 Then
                For i = 90 To 107
                    PutTeki1_1_V18_108_En_L_Val0_0_0(Kazu0, i)
                Next
            End If

            ' Both branches reset the counter when it reaches 200, so the volleys repeat every 200
            ' calls. The counts run 1 to 199, 200 is set back to 0, and the next call makes it 1
            ' again.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) < 200 Then
                Else
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) < 200 Then
                Else
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steps all 65 by 108 slots once per call, whatever m_Back_No is. Each active slot moves by dx
    ''' times the cosine and dy times the sine of its heading dr. The heading is fixed at spawn, so
    ''' shots fly in straight lines, 16 pixels per call.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_L_Val0_0_0()
        For i = 0 To 64
            For j = 0 To 107
                If ch_Teki1_1_V18_108_En_L_Val0_0_0_active(i, j) = 1 Then
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) += ch_Teki1_1_V18_108_En_L_Val0_0_0_dx(i, j) * Cos(ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(i, j))
                    ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) += ch_Teki1_1_V18_108_En_L_Val0_0_0_dy(i, j) * Sin(ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(i, j))

                    ' The margins let bullets leave the screen fully before being freed: 130
                    ' pixels on each side horizontally and 60 vertically. The right edge is B640 +
                    ' 2 * WG.
                    If ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) <= -130 _
                    Or ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) >= B640 + WG * 2 + 130 _
                    Or ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) <= -60 _
                    Or ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) >= B720 + 60 Then

                        ' A freed slot is parked far to the right at mid-height, with zero speed
                        ' and inactive. It then stops moving and Put can reuse it.
                        ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) = B640 + 2550
                        ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) = (B720 - 10) / 2
                        ch_Teki1_1_V18_108_En_L_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_V18_108_En_L_Val0_0_0_dy(i, j) = 0

                        ch_Teki1_1_V18_108_En_L_Val0_0_0_active(i, j) = 0
                    End If

                    ' The hit test compares the shot's centre (x + 5, y + 5) with a box 30 wide
                    ' and 40 tall, offset from the player's Px and Py. With Px = 100 and Py = 200,
                    ' a hit needs the shot's x between 115 and 145 and its y between 225 and 265.
                    If ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) > 0 Then
                        ' Once the player is marked hit, or while ch_Jiki1_1_Active is not 1, no
                        ' further hits are set.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 _
                            And ch_Teki1_1_V18_108_En_L_Val0_0_0_x(i, j) + 5 <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 _
                                And ch_Teki1_1_V18_108_En_L_Val0_0_0_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the player's flag is set on a hit; the shot stays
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
