' Places up to forty objects per Kazu0 index in left and right pairs, at offsets from the Px, Py
' position held for that same index, using the layout chosen by m_Back_No.
' SetTeki1_1_C_V2_Val0_0_0 is the driver: each call advances a per-Kazu0 counter and asks SetPtn5
' about every pair index, and SetPtn5 hands the matching pair to PutTeki1_1_C_V2_Val0_0_0, which
' fills in position, angle and motion fields and marks the slot active. The Kazu0 ranges the
' driver accepts for each m_Back_No value are the same ones PutTeki gives a position formula, so a
' layout change must be made in both places. A slot that is already active is left untouched, so
' the active flag decides when a slot can be placed again.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Chara配列"
    '************************************************************
    'Chara
    '************************************************************

#End Region

    ''' <summary>
    ''' Initialises slot Kazu1 of group Kazu0. Slots 0 to 19 are the left member of each pair and 20
    ''' to 39 the right member. In nearly every branch the two x values mirror each other around Px
    ''' + 15, with the gap widened by Rt1_2 (and sometimes Rt1_3), while y is the same for both.
    ''' Example for m_Back_No 1, Kazu0 5, Rt1_2 10, Px 100: left x = 100 - 10 - 8 = 82 and right x =
    ''' 100 + 40 + 8 = 148, both 33 away from 115.
    ''' </summary>
    Sub PutTeki1_1_C_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' Only an inactive slot is placed. A call for a slot whose flag is not 0 changes nothing,
        ' which keeps the repeating counter from re-placing slots that are still active.
        If ch_Teki1_1_C_V2_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            ' The m_Back_No blocks are separate If statements on one value, so at most one of them
            ' runs. Inside each block the Kazu0 ranges do not overlap.
            If m_Back_No = 1 Then

                ' Within each range the two Kazu1 tests split left (0 to 19) from right (20 to
                ' 39). A Kazu1 outside 0 to 39 gets no position here but is still marked active
                ' below.
                If Kazu0 >= 3 And Kazu0 <= 11 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The -25 and +25 cancel, so left x is Px - 10 - 0.8*Rt1_2 and right x is
                        ' Px + 40 + 0.8*Rt1_2, and y reduces to Py + 25.
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(Kazu0) + 25
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 20 + 60
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(Kazu0) + 25
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 20 + 60
                    End If
                    ' 1.5707963267948966 is pi/2. dr gets it for both sides of this range.
                    ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If

                ' Here x reduces to Px - 5 - 0.4*Rt1_2 on the left and Px + 35 + 0.4*Rt1_2 on the
                ' right, still centred on Px + 15, and y to Py + 72.
                If Kazu0 >= 12 And Kazu0 <= 15 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 5 - 20 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 20
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 + 37 + 50
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 5 + 20 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 20
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 + 37 + 50
                    End If
                    ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If

                ' Ranges 16 to 21 and 22 to 27 use polar placement instead: a point at radius r
                ' from (Px + 15, Py + 15), at an angle in degrees shifted by Mr1_1 and converted
                ' with PI / 180. These two ranges do not assign dr.
                If Kazu0 >= 16 And Kazu0 <= 21 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Left uses 165 degrees and right uses 15, mirror angles about the
                        ' vertical. With Rt1_2 and Mr1_1 both 0, r = 25, giving x of about Px -
                        ' 9.1 and Px + 39.1, with y about Py + 21.5 for both. A nonzero Mr1_1
                        ' turns both points by the same angle, so their y values stay equal only
                        ' when Mr1_1 is 0.
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + (25 + 0.8 * ch_Teki1_1_Rt1_2(Kazu0)) * Math.Cos((165 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + (25 + 0.8 * ch_Teki1_1_Rt1_2(Kazu0)) * Math.Sin((165 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + (25 + 0.8 * ch_Teki1_1_Rt1_2(Kazu0)) * Math.Cos((015 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + (25 + 0.8 * ch_Teki1_1_Rt1_2(Kazu0)) * Math.Sin((015 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                End If

                If Kazu0 >= 22 And Kazu0 <= 27 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Radius is 72 + 0.4*Rt1_2, with left at 290 degrees and right at 250,
                        ' mirrored about 270. With Rt1_2 and Mr1_1 at 0, cos 290 is about 0.342
                        ' and sin 290 about -0.940. The left slot therefore lands near (Px + 39.6,
                        ' Py - 52.7) and the right slot near (Px - 9.6, Py - 52.7), so here the
                        ' left-numbered slot takes the larger x.
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + (72 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0)) * Math.Cos((290 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + (72 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0)) * Math.Sin((290 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + (72 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0)) * Math.Cos((250 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + (72 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0)) * Math.Sin((250 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                End If

                ' Same shape as 3 to 11 with factor 0.5: x reduces to Px - 10 - 0.5*Rt1_2 and Px +
                ' 40 + 0.5*Rt1_2, and y to Py + 22.
                If Kazu0 >= 33 And Kazu0 <= 37 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 25
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 23 + 60
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 25
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 23 + 60
                    End If
                    ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If

                ' Kazu0 38 alone uses the 3 to 11 x formula, with y = Py + 141.
                If Kazu0 = 38 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(Kazu0) + 25
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 + 36 + 120
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(Kazu0) + 25
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 + 36 + 120
                    End If
                    ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If

            End If

            ' Layout 2 places Kazu0 33 to 36 at Px - 10 - 0.6*Rt1_2 and Px + 40 + 0.6*Rt1_2, with
            ' y = Py + 149.
            If m_Back_No = 2 Then

                If Kazu0 >= 33 And Kazu0 <= 36 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 25
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 40 + 69 + 120
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 25
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 40 + 69 + 120
                    End If
                    ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If

                ' This is the one pair not centred on Px + 15: x reduces to Px - 10 - 0.4*Rt1_2
                ' and Px + 30 + 0.4*Rt1_2, centred on Px + 10, with y = Py + 61.
                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 20 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 20
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 31 + 40
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 20 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 20
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 31 + 40
                    End If
                    ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If

            End If

            ' Layout 3 adds a second spread term, Rt1_3, in two of its ranges. Every offset still
            ' mirrors about Px + 15.
            If m_Back_No = 3 Then

                If Kazu0 >= 30 And Kazu0 <= 36 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Reduces to Px - 15 - 0.9*Rt1_2 - 3.5*Rt1_3 and its mirror Px + 45 +
                        ' 0.9*Rt1_2 + 3.5*Rt1_3, with y = Py + 38. Example: Rt1_2 of 10 and Rt1_3
                        ' of 2 give Px - 31 and Px + 61.
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 30 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.5 * ch_Teki1_1_Rt1_3(Kazu0) + 30
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 43 + 120
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.5 * ch_Teki1_1_Rt1_3(Kazu0) + 30
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 43 + 120
                    End If
                    ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If

                ' x reduces to Px - 15 - 0.4*Rt1_2 and Px + 45 + 0.4*Rt1_2, and y to Py + 116.
                If Kazu0 >= 37 And Kazu0 <= 40 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 30 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 30
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 + 41 + 90
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 30
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 + 41 + 90
                    End If
                    ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If

                ' As 30 to 36, but with 2.1*Rt1_3 and y = Py + 98.
                If Kazu0 >= 41 And Kazu0 <= 43 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 30 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 2.1 * ch_Teki1_1_Rt1_3(Kazu0) + 30
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 + 17 + 120
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 2.1 * ch_Teki1_1_Rt1_3(Kazu0) + 30
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 + 17 + 120
                    End If
                    ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If

            End If

            If m_Back_No = 4 Then

                ' Layout 4, Kazu0 20 to 24: x is Px - 25 - 0.9*Rt1_2 - 3.9*Rt1_3 and Px + 55 plus
                ' the same terms, with y = Py + 55.
                If Kazu0 >= 20 And Kazu0 <= 24 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 40
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 32 - 53 + 160
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 40
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 32 - 53 + 160
                    End If
                    ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If

                ' Kazu0 25: x is Px - 15 - 0.3*Rt1_2 and Px + 45 + 0.3*Rt1_2, with y = Py + 164.
                If Kazu0 = 25 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 30 - 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 30
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 44 + 140
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 30
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 44 + 140
                    End If
                    ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If

                ' Kazu0 26 matches 20 to 24 except for 3.8*Rt1_3 and y = Py + 45.
                If Kazu0 = 26 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.8 * ch_Teki1_1_Rt1_3(Kazu0) + 40
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 34 - 61 + 160
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.8 * ch_Teki1_1_Rt1_3(Kazu0) + 40
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 34 - 61 + 160
                    End If
                    ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If

                ' Kazu0 27 uses Rt1_2 at full weight: x is Px - 20 - Rt1_2 - 3.9*Rt1_3 and Px + 50
                ' + Rt1_2 + 3.9*Rt1_3, with y = Py + 50.
                If Kazu0 = 27 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 - 35 - ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 35
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 + 140
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 35
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 + 140
                    End If
                    ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If

            End If

            If m_Back_No = 5 Then

                ' Layout 5, Kazu0 10 to 13: x is Px - 25 - 0.9*Rt1_2 - 3.1*Rt1_3 and Px + 55 plus
                ' the same terms, with y = Py + 51.
                If Kazu0 >= 10 And Kazu0 <= 13 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.1 * ch_Teki1_1_Rt1_3(Kazu0) + 40
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 36 - 53 + 160
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.1 * ch_Teki1_1_Rt1_3(Kazu0) + 40
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 36 - 53 + 160
                    End If
                    ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If

                ' Here Rt1_2 moves y rather than x. The pair sits at fixed Px - 19 and Px + 49,
                ' and y = Py + 121 + 3*Rt1_2, so an Rt1_2 of 5 gives Py + 136.
                If Kazu0 >= 14 And Kazu0 <= 17 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 34
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 121 - 30 + 3 * ch_Teki1_1_Rt1_2(Kazu0) + 50
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 34
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 121 - 30 + 3 * ch_Teki1_1_Rt1_2(Kazu0) + 50
                    End If
                    ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If

                ' Kazu0 33: x is Px - 35 - 0.5*Rt1_2 and Px + 65 + 0.5*Rt1_2, with Rt1_3 feeding y
                ' = Py + 138 + 3*Rt1_3.
                If Kazu0 = 33 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 50
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 + 73 - 30 + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 150
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 50
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 + 73 - 30 + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 150
                    End If
                    ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If

                ' Kazu0 34: x is Px - 40 - 0.6*Rt1_2 and Px + 70 + 0.6*Rt1_2, with y = Py + 149 +
                ' 3*Rt1_3.
                If Kazu0 = 34 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 - 55 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 55
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 21 - 30 + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 220
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_C_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 + 55 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 55
                        ch_Teki1_1_C_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 21 - 30 + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 220
                    End If
                    ch_Teki1_1_C_V2_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
                End If

            End If

            ' The start state below runs for every layout, including for a slot whose Kazu0
            ' matched no range above. dx and dy start at 10 only for Kazu1 0 to 39, while the
            ' other fields are written for any Kazu1.
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_C_V2_Val0_0_0_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_C_V2_Val0_0_0_dy(Kazu0, Kazu1) = 10
            End If
            ch_Teki1_1_C_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ' stf and the bonbon counters are reset so that a slot placed again starts from the
            ' same values, not from those of its last use.
            ch_Teki1_1_C_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ' The flag is set last, after every field is written. From here it also blocks further
            ' placement of this slot until it returns to 0.
            ch_Teki1_1_C_V2_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

    ''' <summary>
    ''' Places only the single slot i, when the counter for Kazu0 equals 5*i.
    ''' </summary>
    Sub SetPtn1Teki1_1_C_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_C_V2_Val0_0_0(Kazu0, i)
        End If

    End Sub

    ''' <summary>
    ''' Places the pair i and 20 + i together on count 5*i. Example: at count 35 only i = 7 matches,
    ''' placing slots 7 and 27. Called for i = 0 to 19, a cycle steps through counts 5 to 95, one
    ''' pair every five counts.
    ''' </summary>
    Sub SetPtn5Teki1_1_C_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_C_V2_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_V2_Val0_0_0(Kazu0, 20 + i)
        End If

    End Sub

    ''' <summary>
    ''' Like SetPtn5, but triggers on count 3*i, so pairs come every three counts.
    ''' </summary>
    Sub SetPtn3Teki1_1_C_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) = 3 * i Then
            PutTeki1_1_C_V2_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_V2_Val0_0_0(Kazu0, 20 + i)
        End If

    End Sub

    ''' <summary>
    ''' Advances the counter of group Kazu0 by one on each call and, if Kazu0 belongs to the current
    ''' layout, tests every pair index against it. Groups outside the layout still count up but are
    ''' never reset or placed.
    ''' </summary>
    Sub SetTeki1_1_C_V2_Val0_0_0(ByVal Kazu0 As Integer)

        Dim i As Integer

        ' The increment comes before the tests, so after a reset to 0 the next call checks count
        ' 1.
        ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) += 1

        If m_Back_No = 1 Then

            ' These ranges match the ones PutTeki gives positions for in layout 1, including the
            ' polar groups 16 to 27.
            If (Kazu0 >= 3 And Kazu0 <= 27) Or (Kazu0 >= 33 And Kazu0 <= 38) Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_V2_Val0_0_0(Kazu0, i)
                Next
                ' The reset happens after the loop, so count 95 still fires the i = 19 pair (slots
                ' 19 and 39) before the counter wraps. Counts run 1 to 95, then start over.
                If ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If

        End If

        If m_Back_No = 2 Then

            ' Layout 2: two groups of four, matching PutTeki's two branches.
            If (Kazu0 >= 33 And Kazu0 <= 36) Or (Kazu0 >= 45 And Kazu0 <= 48) Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_V2_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If

        End If

        If m_Back_No = 3 Then

            ' Layout 3 accepts 30 to 43, the union of its three position ranges.
            If (Kazu0 >= 30 And Kazu0 <= 43) Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_V2_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If

        End If

        If m_Back_No = 4 Then

            ' Layout 4: 20 to 27, the union of 20 to 24 and the single groups 25, 26 and 27.
            If (Kazu0 >= 20 And Kazu0 <= 27) Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_V2_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If

        End If

        If m_Back_No = 5 Then

            ' Layout 5: 10 to 17 plus 33 and 34, matching PutTeki's four branches.
            If (Kazu0 >= 10 And Kazu0 <= 17) Or (Kazu0 = 33) Or (Kazu0 = 34) Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_V2_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_V2_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If

        End If

    End Sub

End Class
