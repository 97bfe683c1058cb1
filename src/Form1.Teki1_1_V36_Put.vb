' Places new entries in the two-dimensional slot arrays whose names begin ch_Teki1_1_V36_Val0_0_0,
' indexed by Kazu0 and Kazu1, by giving each slot a start point, a heading and zeroed counters and
' then marking it active. Put_Ptn_Teki1_1_V36_Val0_0_0 is the gate: when the per-Kazu0 count
' equals 2 + 2*ie1, it fills slot (Kazu0, ie1) through PutTeki1_1_V36_Val0_0_0 and then calls
' PutTeki1_1_V36_Val0_0_1 with the same pair. The start point comes from ch_Teki1_1_Px/Py for
' Kazu0, shifted by an offset chosen by m_Back_No and the Kazu0 range. Many offsets are scaled by
' the Rt1_n arrays or turned by Mr1_1 or Rt1_10. The heading dr is in radians and steps 10 degrees
' per Kazu1, so Kazu1 values 0 to 35 cover a full circle.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills slot (Kazu0, Kazu1) only if it is not already active. Within one m_Back_No value the
    ''' Kazu0 ranges never overlap, so at most one block writes x, y and dr. If m_Back_No is not 1
    ''' to 5, or Kazu0 falls in no range, x, y and dr keep their earlier values, yet the slot is
    ''' still reset and activated below.
    ''' </summary>
    Private Sub PutTeki1_1_V36_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' A slot with active = 1 is left untouched, so repeated calls for the same pair do nothing
        ' until active is set back to 0.
        If ch_Teki1_1_V36_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 >= 12 And Kazu0 <= 15 Then
                    ' The constants fold to Px - 35, less 0.8 per unit of Rt1_2 and 3.6 per unit
                    ' of Rt1_3.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(Kazu0) - 3.6 * ch_Teki1_1_Rt1_3(Kazu0)
                    ' The constants fold to +16, so y = Py + 16 - 2*Rt1_2.
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 20 - 29 + 20 - 2 * ch_Teki1_1_Rt1_2(Kazu0) + 60
                    ' 4.71238898038469 rad is 270 degrees, and each Kazu1 step takes off 10
                    ' degrees: Kazu1 = 9 gives 180 degrees and Kazu1 = 27 gives 0. Outside 0..35
                    ' dr is not written.
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                End If
                If Kazu0 >= 22 And Kazu0 <= 27 Then
                    ' Puts the point on a circle centred at (Px+15, Py+15) with radius 76 -
                    ' 2*Rt1_2, at the angle (370 + Mr1_1) degrees. For example, Rt1_2 = 0 and
                    ' Mr1_1 = 0 give radius 76 at 10 degrees, so x ≈ Px + 89.8 and y ≈ Py + 28.2.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + (-44 - 2 * ch_Teki1_1_Rt1_2(Kazu0) + 120) * Math.Cos((370 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + (-44 - 2 * ch_Teki1_1_Rt1_2(Kazu0) + 120) * Math.Sin((370 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    ' Adds the same placement angle to 360 - 10*Kazu1 degrees, so the 36 headings
                    ' turn together with the point. Kazu1 = 0 and Mr1_1 = 0 give 730 degrees,
                    ' which points the same way as 10 degrees.
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 6.283185307179586 - 10 * Kazu1 * Math.PI / 180 + (370 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                End If
                If Kazu0 >= 39 And Kazu0 <= 48 Then
                    ' Uses a radius-30 circle at (390 + Mr1_1) degrees, which is 30 degrees past
                    ' Mr1_1.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 30 * Math.Cos((390 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 30 * Math.Sin((390 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 6.283185307179586 - 10 * Kazu1 * Math.PI / 180 + (390 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                End If
                If Kazu0 >= 49 And Kazu0 <= 54 Then
                    ' 210 degrees is exactly 180 away from the 390 used for 39-48, so with the
                    ' same Mr1_1 these entries sit on the opposite side of the centre.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 30 * Math.Cos((210 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 30 * Math.Sin((210 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 6.283185307179586 - 10 * Kazu1 * Math.PI / 180 + (210 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                End If
            End If
            If m_Back_No = 2 Then
                If Kazu0 >= 33 And Kazu0 <= 36 Then
                    ' Uses a radius-34 circle whose angle is 180 degrees plus 1.5 per unit of
                    ' Rt1_10. With Rt1_10 = 0 this gives (Px - 19, Py + 15), the same fixed point
                    ' that 37-44 and 49-50 use.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 34 * Math.Cos((180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 34 * Math.Sin((180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 6.283185307179586 - 10 * Kazu1 * Math.PI / 180 + (180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
                If Kazu0 >= 37 And Kazu0 <= 44 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 34
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                    ' 37-40 turn with a falling angle and 41-44 with a rising one, so the two fans
                    ' mirror each other: at Kazu1 = 9 they give 180 and 360 degrees.
                    If Kazu0 >= 37 And Kazu0 <= 40 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                    End If
                    If Kazu0 >= 41 And Kazu0 <= 44 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                    End If
                End If
                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    ' The constants fold to Px - 161, less the scaled Rt1_2, Rt1_3 and Rt1_4
                    ' terms.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) - 3.5 * ch_Teki1_1_Rt1_4(Kazu0) - 46 + 70
                    ' The constants fold to Py + 53.
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35 + 70
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                End If
                ' 49 and 50 share one point and split into a falling and a rising fan, like 37-40
                ' and 41-44.
                If Kazu0 = 49 Or Kazu0 = 50 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 34
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                    If Kazu0 = 49 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                    End If
                    If Kazu0 = 50 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                    End If
                End If
                If Kazu0 = 51 Then
                    ' The centre folds to (Px + 15, Py - 21) with radius 49. Entries 51 and 52 use
                    ' +1.5 and -1.5 times Rt1_10, so as Rt1_10 changes they swing the same amount
                    ' in opposite directions from 180 degrees.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 49 * Math.Cos((180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 41 + 30 + 49 * Math.Sin((180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 6.283185307179586 - 10 * Kazu1 * Math.PI / 180 + (180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
                If Kazu0 = 52 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 49 * Math.Cos((180 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 41 + 30 + 49 * Math.Sin((180 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 6.283185307179586 - 10 * Kazu1 * Math.PI / 180 + (180 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
                If Kazu0 >= 53 And Kazu0 <= 55 Then
                    ' Folds to Px - 35 - 1.4*Rt1_2 - 3.9*Rt1_3, with y fixed at Py + 27.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 1.4 * ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 - 26 + 100
                    ' 53 and 54 get identical headings, and only 55 turns the other way.
                    If Kazu0 = 53 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                    End If
                    If Kazu0 = 54 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                    End If
                    If Kazu0 = 55 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                    End If
                End If
            End If
            If m_Back_No = 3 Then
                If Kazu0 >= 30 And Kazu0 <= 36 Then
                    ' The constants fold to Px - 97 and, on the next line, Py - 113.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.5 * ch_Teki1_1_Rt1_3(Kazu0) - 3.9 * ch_Teki1_1_Rt1_4(Kazu0) - 40 + 80 - 72
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 43 - 61 - 33 + 63
                    ' 30, 31 and 33 through 36 all end up with the falling fan; only 32 and 35 get
                    ' the rising one.
                    If Kazu0 = 30 Or Kazu0 = 33 Or Kazu0 = 36 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                    End If
                    If Kazu0 = 31 Or Kazu0 = 34 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                    End If
                    If Kazu0 = 32 Or Kazu0 = 35 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                    End If
                End If
                If Kazu0 >= 37 And Kazu0 <= 40 Then
                    ' The constants fold to Px - 137 and, on the next line, Py + 65.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 1.2 * ch_Teki1_1_Rt1_2(Kazu0) - 4 * ch_Teki1_1_Rt1_3(Kazu0) - 2 * ch_Teki1_1_Rt1_4(Kazu0) - 112 + 40
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 64 + 34 - 126 + 260
                    ' Every entry except 39 uses the falling fan.
                    If Kazu0 = 37 Or Kazu0 = 40 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                    End If
                    If Kazu0 = 38 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                    End If
                    If Kazu0 = 39 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                    End If
                End If
                ' VB evaluates And before Or, so this reads as (41 to 43) or 56.
                If Kazu0 >= 41 And Kazu0 <= 43 Or Kazu0 = 56 Then
                    ' x moves 5.4 per unit of Rt1_10, while y folds to a fixed Py - 268.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 5.4 * ch_Teki1_1_Rt1_10(Kazu0)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 91 - 12 - 190 + 40
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                End If
            End If
            If m_Back_No = 4 Then
                If Kazu0 >= 0 And Kazu0 <= 9 Then
                    ' Px + 15 - 40 is the radius-40 point at 180 degrees around (Px+15, Py+15).
                    ' Stage 5 repeats this for 0-9.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 40
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                End If
                If Kazu0 >= 10 And Kazu0 <= 19 Then
                    ' Same scheme as stage 1's 22-27, but with a fixed radius of 35.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 35 * Math.Cos((370 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 35 * Math.Sin((370 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 6.283185307179586 - 10 * Kazu1 * Math.PI / 180 + (370 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                End If
                If Kazu0 >= 20 And Kazu0 <= 24 Then
                    ' The constants fold to Px - 85, less the four scaled Rt1 terms.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) - 3.8 * ch_Teki1_1_Rt1_4(Kazu0) - 1.8 * ch_Teki1_1_Rt1_5(Kazu0)
                    ' Folds to Py + 67.
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 32 - 53 - 79 + 101 + 150
                    ' 21 and 23 take the rising fan, and 20, 22 and 24 the falling one.
                    If Kazu0 = 20 Or Kazu0 = 24 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                    End If
                    If Kazu0 = 21 Or Kazu0 = 23 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                    End If
                    If Kazu0 = 22 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                    End If
                End If
                If Kazu0 = 25 Then
                    ' The constants fold to Px - 119.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 75 - 1.4 * ch_Teki1_1_Rt1_2(Kazu0) - 4.8 * ch_Teki1_1_Rt1_3(Kazu0) - 4.8 * ch_Teki1_1_Rt1_4(Kazu0) + 16
                    ' The constants cancel to 0, so y equals Py.
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 + 47 + 54
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                End If
                If Kazu0 = 26 Then
                    ' The constants fold to Px - 9, and the next line gives Py + 29.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 - 45 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.8 * ch_Teki1_1_Rt1_3(Kazu0) - 6.6 * ch_Teki1_1_Rt1_4(Kazu0) - 9 * ch_Teki1_1_Rt1_5(Kazu0) + 66
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 34 - 61 - 66 - 60 + 270
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                End If
                If Kazu0 = 27 Then
                    ' The constants fold to Px - 138, and the next line gives Py - 48.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 - 55 - ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) - 4.1 * ch_Teki1_1_Rt1_4(Kazu0) - 56 + 13
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 + 4 - 60 + 98
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                End If
            End If
            If m_Back_No = 5 Then
                If Kazu0 >= 0 And Kazu0 <= 9 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 40
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                End If
                If Kazu0 >= 10 And Kazu0 <= 13 Then
                    ' The constants fold to Px - 129, and the next line gives Py + 67.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.1 * ch_Teki1_1_Rt1_3(Kazu0) - 3.6 * ch_Teki1_1_Rt1_4(Kazu0) - 74
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 36 - 53 - 30 + 84 + 122
                    ' Only 11 takes the rising fan.
                    If Kazu0 = 10 Or Kazu0 = 13 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                    End If
                    If Kazu0 = 11 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                    End If
                    If Kazu0 = 12 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                    End If
                End If
                If Kazu0 >= 14 And Kazu0 <= 17 Then
                    ' The constants fold to Px - 159, and the next line gives Py + 10.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) - 4 * ch_Teki1_1_Rt1_3(Kazu0) - 49 - 25
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 39 - 54 + 28 - 99 + 116
                    If Kazu0 = 14 Or Kazu0 = 17 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                    End If
                    ' Only 15 takes the rising fan.
                    If Kazu0 = 15 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 + 10 * Kazu1 * Math.PI / 180
                    End If
                    If Kazu0 = 16 Then
                        If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                    End If
                End If
                If Kazu0 = 33 Then
                    ' The constants fold to Px - 86, and the next line gives Py + 26.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 75 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 5 * ch_Teki1_1_Rt1_3(Kazu0) - 5.4 * ch_Teki1_1_Rt1_4(Kazu0) + 75 - 26
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 - 65 - 93 + 257
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                End If
                If Kazu0 = 34 Then
                    ' The constants fold to Px - 95, and the next line gives Py + 31.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 - 55 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 2.9 * ch_Teki1_1_Rt1_3(Kazu0) - 8 * ch_Teki1_1_Rt1_4(Kazu0)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 47 + 12 - 81 + 167
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - 10 * Kazu1 * Math.PI / 180
                End If
            End If
            ' dx and dy are written only for Kazu1 0..35, the same guard used for dr.
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ch_Teki1_1_V36_Val0_0_0_dx(Kazu0, Kazu1) = 15
                ch_Teki1_1_V36_Val0_0_0_dy(Kazu0, Kazu1) = 15
            End If
            ' Clears the per-slot counters so that a reused slot starts from zero rather than from
            ' its previous run.
            ch_Teki1_1_V36_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Set last: once active is 1, the guard at the top blocks any further placement for
            ' this pair.
            ch_Teki1_1_V36_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Called with a Kazu0 and a Kazu1 index (ie1). It places the slot and its companion only on
    ''' the matching count value.
    ''' </summary>
    Private Sub Put_Ptn_Teki1_1_V36_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' Matches only when cnt equals 2 + 2*ie1. For example, ie1 = 0 fires at cnt 2 and ie1 = 3
        ' fires at cnt 8, so consecutive ie1 values fire two counts apart.
        If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 2 + ie1 * 2 Then
            ' The _0_0_0 slot is filled before PutTeki1_1_V36_Val0_0_1 is called with the same
            ' pair.
            PutTeki1_1_V36_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V36_Val0_0_1(Kazu0, ie1)
        End If
    End Sub

End Class
