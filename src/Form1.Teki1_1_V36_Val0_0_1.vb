' Spawns rings of up to 36 bullets from each Kazu0 index and moves them each step, testing each
' one against the ship's hit box. PutTeki1_1_V36_Val0_0_1 fills one slot (Kazu0, Kazu1). It picks
' a start point by m_Back_No and Kazu0 from that index's Px, Py and its Rt1_* or Mr1_1 values,
' sets a heading of a base angle plus 10 degrees per Kazu1 and a speed of 15, then marks the slot
' active. MoveTeki1_1_V36_Val0_0_1 walks the 65 by 36 grid, advances active slots, parks and frees
' those that leave the widened field, and sets ch_Jiki1_1_BonBon on a hit. Both share the per-slot
' x, y, dx, dy, dr and active arrays, so a slot is only put again after the move step has cleared
' it.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '/* 敵1_1 */

    Private Sub PutTeki1_1_V36_Val0_0_1(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' Only a free slot (active = 0) is filled, so calling again for a live bullet changes
        ' nothing. If no m_Back_No block and Kazu0 range below matches, x, y and dr keep their
        ' previous values while the slot is still armed at the end.
        If ch_Teki1_1_V36_Val0_0_1_active(Kazu0, Kazu1) = 0 Then
            ' For Kazu0 12 to 15 the start is a fixed offset from Px and Py plus weighted Rt1
            ' terms; the other ranges in this block sit on a circle around (Px + 15, Py + 15).
            If m_Back_No = 1 Then
                If Kazu0 >= 12 And Kazu0 <= 15 Then
                    ' x reduces to Px + 65 + 0.8*Rt1_2 + 3.6*Rt1_3; e.g. Rt1_2 = 5 and Rt1_3 = 0
                    ' give Px + 69.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 10 + 25) + 0.8 * ch_Teki1_1_Rt1_2(Kazu0) + 3.6 * ch_Teki1_1_Rt1_3(Kazu0) + 50
                    ' This is y = Py + 16 - 2*Rt1_2. Rt1_2 = 5
                    ' gives Py + 6.
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 20 - 29 + 20 - 2 * ch_Teki1_1_Rt1_2(Kazu0) + 60
                    ' 4.71238898038469 is 3π/2, so Kazu1 = 0 has cos 0 and sin -1 and moves
                    ' straight along -y; Kazu1 = 9 adds 90 degrees to reach 2π and moves along +x,
                    ' and 0 to 35 cover a full turn.
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                End If
                If Kazu0 >= 22 And Kazu0 <= 27 Then
                    ' The radius is 76 - 2*Rt1_2 (Rt1_2 = 8 gives 60) at an angle of 170 + Mr1_1
                    ' degrees around (Px + 15, Py + 15).
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 15) + (-44 - 2 * ch_Teki1_1_Rt1_2(Kazu0) + 120) * Math.Cos((170 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) + 15) + (-44 - 2 * ch_Teki1_1_Rt1_2(Kazu0) + 120) * Math.Sin((170 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    ' The heading adds the same angle as the spawn point, so Kazu1 = 0 leaves
                    ' radially outward from the center; the 2π term is a full turn and leaves cos
                    ' and sin unchanged.
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 6.283185307179586 + 10 * Kazu1 * Math.PI / 180 + (170 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                End If
                If Kazu0 >= 39 And Kazu0 <= 48 Then
                    ' Fixed radius 30 at 150 + Mr1_1 degrees; the 49 to 54 branch uses -30
                    ' degrees, exactly 180 degrees away, so the two groups start on opposite sides
                    ' of the center.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 15) + 30 * Math.Cos((150 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) + 15) + 30 * Math.Sin((150 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 6.283185307179586 + 10 * Kazu1 * Math.PI / 180 + (150 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                End If
                If Kazu0 >= 49 And Kazu0 <= 54 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 15) + 30 * Math.Cos((-30 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) + 15) + 30 * Math.Sin((-30 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 6.283185307179586 + 10 * Kazu1 * Math.PI / 180 + (-30 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                End If
            End If

            ' In this block Kazu0 33 to 36, 51 and 52 spawn on circles and the rest at fixed
            ' offsets; some indices sweep their headings in the opposite direction.
            If m_Back_No = 2 Then
                If Kazu0 >= 33 And Kazu0 <= 36 Then
                    ' Radius 34 at 1.5 degrees per unit of Rt1_10; e.g. Rt1_10 = 60 gives 90
                    ' degrees, along +y from the center, and the heading adds the same angle.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 15) + 34 * Math.Cos(1.5 * ch_Teki1_1_Rt1_10(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) + 15) + 34 * Math.Sin(1.5 * ch_Teki1_1_Rt1_10(Kazu0) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 6.283185307179586 + 10 * Kazu1 * Math.PI / 180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0) * Math.PI / 180
                End If
                If Kazu0 >= 37 And Kazu0 <= 44 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 15) + 34
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) + 15)
                    ' 37 to 40 subtract 10 degrees per Kazu1 and 41 to 44 add it; over a full 0 to
                    ' 35 set both give the same 36 headings, only mirrored in which Kazu1 gets
                    ' which.
                    If Kazu0 >= 37 And Kazu0 <= 40 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                    If Kazu0 >= 41 And Kazu0 <= 44 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                End If
                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    ' The constants sum to Px + 191, plus 0.4*Rt1_2 + 1.2*Rt1_3 + 3.5*Rt1_4; y
                    ' below reduces to Py + 53.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 85 + 100) + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 3.5 * ch_Teki1_1_Rt1_4(Kazu0) + 46 + 130
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35 + 70
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                End If
                If Kazu0 = 49 Or Kazu0 = 50 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 15) + 34
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) + 15)
                    If Kazu0 = 49 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                    If Kazu0 = 50 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                End If
                If Kazu0 = 51 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 35 + 50) + 49 * Math.Cos(1.5 * ch_Teki1_1_Rt1_10(Kazu0) * Math.PI / 180)
                    ' The center is (Px + 15, Py - 21) with radius 49.
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 10 - 41 + 30) + 49 * Math.Sin(1.5 * ch_Teki1_1_Rt1_10(Kazu0) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 6.283185307179586 + 10 * Kazu1 * Math.PI / 180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0) * Math.PI / 180
                End If
                If Kazu0 = 52 Then
                    ' Kazu0 52 negates the angle of 51, in the heading too, so the two start
                    ' mirrored across the horizontal line through the center.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 35 + 50) + 49 * Math.Cos(-1.5 * ch_Teki1_1_Rt1_10(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 10 - 41 + 30) + 49 * Math.Sin(-1.5 * ch_Teki1_1_Rt1_10(Kazu0) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 6.283185307179586 + 10 * Kazu1 * Math.PI / 180 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0) * Math.PI / 180
                End If
                If Kazu0 >= 53 And Kazu0 <= 55 Then
                    ' Reduces to Px + 65 + 1.4*Rt1_2 + 3.9*Rt1_3, with y = Py + 27.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 10 + 25) + 1.4 * ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 50
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 - 26 + 100
                    ' Only Kazu0 54 sweeps with a minus sign in this group.
                    If Kazu0 = 53 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                    If Kazu0 = 54 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                    If Kazu0 = 55 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180

                End If
            End If

            If m_Back_No = 3 Then

                If Kazu0 >= 30 And Kazu0 <= 36 Then
                    ' Reduces to Px + 127 + 0.9*Rt1_2 + 3.5*Rt1_3 + 3.9*Rt1_4, with y = Py - 113.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 25 + 40) + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.5 * ch_Teki1_1_Rt1_3(Kazu0) + 3.9 * ch_Teki1_1_Rt1_4(Kazu0) - 40 + 80 + 72
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 43 - 61 - 33 + 63
                    ' 31 and 34 subtract 10 degrees per Kazu1; 30, 32, 33, 35 and 36 add it.
                    If Kazu0 = 30 Or Kazu0 = 33 Or Kazu0 = 36 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                    If Kazu0 = 31 Or Kazu0 = 34 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                    If Kazu0 = 32 Or Kazu0 = 35 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                End If
                If Kazu0 >= 37 And Kazu0 <= 40 Then
                    ' Reduces to Px + 167 + 1.2*Rt1_2 + 4*Rt1_3 + 2*Rt1_4, with y = Py + 65; only
                    ' 38 sweeps with a minus sign.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 25 + 40 + 1.2 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0) + 2 * ch_Teki1_1_Rt1_4(Kazu0)) + 112 + 40
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 64 + 34 - 126 + 260
                    If Kazu0 = 37 Or Kazu0 = 40 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                    If Kazu0 = 38 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                    If Kazu0 = 39 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                End If
                ' Kazu0 56 shares this spawn with 41 to 43.
                If (Kazu0 >= 41 And Kazu0 <= 43) Or Kazu0 = 56 Then
                    ' x = Px + 45 + 5.4*Rt1_10, so Rt1_10 = 10 gives Px + 99; y reduces to Py -
                    ' 268.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 5.4 * ch_Teki1_1_Rt1_10(Kazu0) + 60
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 91 - 12 - 190 + 40
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                End If

            End If

            If m_Back_No = 4 Then
                If Kazu0 >= 0 And Kazu0 <= 9 Then
                    ' The start is 40 right of (Px + 15, Py + 15), i.e. (Px + 55, Py + 15).
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 15) + 40
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) + 15)
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                End If
                If Kazu0 >= 10 And Kazu0 <= 19 Then
                    ' Same ring shape as m_Back_No 1, Kazu0 22 to 27, but with a fixed radius of
                    ' 35.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 15) + 35 * Math.Cos((170 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) + 15) + 35 * Math.Sin((170 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 6.283185307179586 + 10 * Kazu1 * Math.PI / 180 + (170 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                End If
                If Kazu0 >= 20 And Kazu0 <= 24 Then
                    ' Reduces to Px + 115 plus the four weighted Rt1 terms, with y = Py + 67; only
                    ' Kazu0 22 sweeps with a minus sign.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 35 + 50) + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 3.8 * ch_Teki1_1_Rt1_4(Kazu0) + 1.8 * ch_Teki1_1_Rt1_5(Kazu0) + 100
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 32 - 53 - 79 + 101 + 150
                    If Kazu0 = 20 Or Kazu0 = 24 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                    If Kazu0 = 21 Or Kazu0 = 23 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                    If Kazu0 = 22 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                End If
                If Kazu0 = 25 Then
                    ' x = Px + 149 plus the weighted terms; the y constants cancel to exactly Py.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 60 + 75) + 1.4 * ch_Teki1_1_Rt1_2(Kazu0) + 4.8 * ch_Teki1_1_Rt1_3(Kazu0) + 4.8 * ch_Teki1_1_Rt1_4(Kazu0) + 134
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 + 47 + 54
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                End If
                If Kazu0 = 26 Then
                    ' x = Px + 39 plus the weighted terms, with y = Py + 29.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 30 + 45 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.8 * ch_Teki1_1_Rt1_3(Kazu0) + 6.6 * ch_Teki1_1_Rt1_4(Kazu0) + 9 * ch_Teki1_1_Rt1_5(Kazu0)) + 24
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 34 - 61 - 66 - 60 + 270
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                End If
                If Kazu0 = 27 Then
                    ' Rt1_2 enters with weight 1; x = Px + 168 plus the others, with y = Py - 48.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 40 + 55 + ch_Teki1_1_Rt1_2(Kazu0)) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 4.1 * ch_Teki1_1_Rt1_4(Kazu0) + 56 + 97
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 + 4 - 60 + 98
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                End If

            End If

            ' Kazu0 0 to 9 repeat the m_Back_No 4 spawn.
            If m_Back_No = 5 Then
                If Kazu0 >= 0 And Kazu0 <= 9 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 15) + 40
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) + 15)
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                End If
                If Kazu0 >= 10 And Kazu0 <= 13 Then
                    ' x = Px + 159 plus the weighted terms, with y = Py + 67; Kazu0 12 is the one
                    ' reversed sweep.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 20 + 35) + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.1 * ch_Teki1_1_Rt1_3(Kazu0) + 3.6 * ch_Teki1_1_Rt1_4(Kazu0) + 74 + 70
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 36 - 53 - 30 + 84 + 122
                    If Kazu0 = 10 Or Kazu0 = 13 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                    If Kazu0 = 11 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                    If Kazu0 = 12 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                End If
                If Kazu0 >= 14 And Kazu0 <= 17 Then
                    ' x = Px + 189 + 0.6*Rt1_2 + 4*Rt1_3, with y = Py + 10; Kazu0 16 is reversed.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 35 + 50 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0)) + 49 + 25 + 100
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 39 - 54 + 28 - 99 + 116
                    If Kazu0 = 14 Or Kazu0 = 17 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                    If Kazu0 = 15 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                    If Kazu0 = 16 Then If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                End If
                If Kazu0 = 33 Then
                    ' x = Px + 116 plus the weighted terms, with y = Py + 26.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 60 + 75 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 5 * ch_Teki1_1_Rt1_3(Kazu0)) + 5.4 * ch_Teki1_1_Rt1_4(Kazu0) + 75 + 26
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 - 65 - 93 + 257
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                End If
                If Kazu0 = 34 Then
                    ' x = Px + 125 plus the weighted terms, with y = Py + 31.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 40 + 55 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 2.9 * ch_Teki1_1_Rt1_3(Kazu0) + 8 * ch_Teki1_1_Rt1_4(Kazu0)) + 110
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 47 + 12 - 81 + 167
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                End If

            End If

            ' A speed of 15 on both axes makes each move step cover 15 units along the heading; a
            ' Kazu1 outside 0 to 35 gets neither speed nor heading here.
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ch_Teki1_1_V36_Val0_0_1_dx(Kazu0, Kazu1) = 15
                ch_Teki1_1_V36_Val0_0_1_dy(Kazu0, Kazu1) = 15
            End If

            ' The counters and bonbon fields are reset so a reused slot starts clean; active is
            ' set last, after every other field is written.
            ch_Teki1_1_V36_Val0_0_1_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_1_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_1_active(Kazu0, Kazu1) = 1


        End If


    End Sub

    ''' <summary>
    ''' Advances every live slot by one step, then checks it against the field edges and the ship.
    ''' The loops fix the grid at Kazu0 0 to 64 and Kazu1 0 to 35, so a slot put outside these
    ''' bounds is never moved.
    ''' </summary>
    Private Sub MoveTeki1_1_V36_Val0_0_1()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        For Kazu0 = 0 To 64
            For Kazu1 = 0 To 35

                If ch_Teki1_1_V36_Val0_0_1_active(Kazu0, Kazu1) = 1 Then
                    ' The step is (dx*cos dr, dy*sin dr); with dr = 2π and dx = dy = 15 the bullet
                    ' moves 15 along +x and 0 along y.
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) +=
                    ch_Teki1_1_V36_Val0_0_1_dx(Kazu0, Kazu1) *
                    Math.Cos(ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1))

                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) +=
                    ch_Teki1_1_V36_Val0_0_1_dy(Kazu0, Kazu1) *
                    Math.Sin(ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1))

                    ' The margins are 130 px on the left and right, beyond 0 to B640 + WG*2, and
                    ' 60 px above and below, beyond 0 to B720. Reaching either edge, inclusive,
                    ' removes the bullet.
                    If (ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) <= -130 Or
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) >= B640 + WG * 2 + 130 Or
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) <= -60 Or
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) >= B720 + 60) Then

                        ' A freed slot is parked far past the right edge at mid height with zero
                        ' speed, so later steps cannot move it; clearing active lets
                        ' PutTeki1_1_V36_Val0_0_1 refill it.
                        ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = B640 + 2550
                        ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = (B720 - 10) / 2
                        ch_Teki1_1_V36_Val0_0_1_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V36_Val0_0_1_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V36_Val0_0_1_active(Kazu0, Kazu1) = 0
                    End If

                    ' This runs after the edge test on the new position, so a bullet freed on this
                    ' step is tested at its parked point; requiring x > 0 excludes the left
                    ' margin.
                    If (ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) > 0) Then
                        ' The test runs only while the ship is active and not yet hit.
                        If (ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0) Then

                            ' The hit box is 10 wide (Px + 20 to Px + 30) and 40 tall (Py + 30 to
                            ' Py + 70), both edges inclusive.
                            If (ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20 And
                                ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 30) Then
                                If (ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30 And
                                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70) Then
                                    ' Only the ship's flag is set; the bullet stays active and
                                    ' keeps moving, and once BonBon is 1 no later bullet runs the
                                    ' box test.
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
