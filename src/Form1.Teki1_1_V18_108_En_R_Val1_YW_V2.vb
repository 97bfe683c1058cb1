' Moves, draws and hit-tests one family of enemy bullets held in arrays indexed 0 to 64 by 0 to
' 107, and launches a second family held in arrays indexed 0 to 64 by 0 to 39. The second family
' fires from emitter rows placed by ch_Teki1_1_Px, ch_Teki1_1_Py and the ch_Teki1_1_Rt1_* values.
' Every slot is addressed as (row, index) and is live while its active flag is 1. A retired slot
' is parked to the right at x = B640 + 2550 with zero speed, the same spot the init routine uses
' for every second-family slot. On each call the setter advances a per-row counter, and through
' the pattern helpers it asks the put routine to fill a left and right slot pair at fixed counter
' values; which rows fire, and from where, depends on m_Back_No.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Advances every live first-family slot by one step and retires any that leave the field. Each
    ''' step adds dx times cos(dr) to x and dy times sin(dr) to y, with dr in radians. For dr = 1.5
    ''' * PI, cos is about 0 and sin is -1, so a slot with dy = 14 keeps its x while its y falls by
    ''' 14.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_R_Val1_0_0()

        For j As Integer = 0 To 64
            For i As Integer = 0 To 107
                If ch_Teki1_1_V18_108_En_R_Val1_0_0_active(j, i) = 1 Then

                    ch_Teki1_1_V18_108_En_R_Val1_0_0_x(j, i) += ch_Teki1_1_V18_108_En_R_Val1_0_0_dx(j, i) * (Math.Cos(ch_Teki1_1_V18_108_En_R_Val1_0_0_dr(j, i)))
                    ch_Teki1_1_V18_108_En_R_Val1_0_0_y(j, i) += ch_Teki1_1_V18_108_En_R_Val1_0_0_dy(j, i) * (Math.Sin(ch_Teki1_1_V18_108_En_R_Val1_0_0_dr(j, i)))

                    ' The bounds leave a margin around the play area: 130 beyond the left edge and
                    ' beyond B640 plus twice WG, and 60 above and below the range from 0 to B720.
                    ' A slot outside these bounds is parked, stopped and marked inactive, so later
                    ' passes skip it.
                    If ch_Teki1_1_V18_108_En_R_Val1_0_0_x(j, i) <= -130 Or ch_Teki1_1_V18_108_En_R_Val1_0_0_x(j, i) >= B640 + (WG * 2) + 130 Or ch_Teki1_1_V18_108_En_R_Val1_0_0_y(j, i) <= -60 Or ch_Teki1_1_V18_108_En_R_Val1_0_0_y(j, i) >= B720 + 60 Then
                        ch_Teki1_1_V18_108_En_R_Val1_0_0_x(j, i) = (B640 + (2550))
                        ch_Teki1_1_V18_108_En_R_Val1_0_0_y(j, i) = (B720 - 10) / 2
                        ch_Teki1_1_V18_108_En_R_Val1_0_0_dx(j, i) = 0
                        ch_Teki1_1_V18_108_En_R_Val1_0_0_dy(j, i) = 0
                        ch_Teki1_1_V18_108_En_R_Val1_0_0_active(j, i) = 0
                    End If

                    ' A bullet parked in this same pass still reaches the test below, at x = B640
                    ' + 2550.
                    If ch_Teki1_1_V18_108_En_R_Val1_0_0_x(j, i) > 0 Then
                        ' If the ship is inactive or already flagged, no test is made.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then

                            ' The bullet is tested as the point (x + 5, y + 5) against a box from
                            ' Px + 20 to Px + 50 and from Py + 30 to Py + 70, inclusive. For Px =
                            ' 100, a hit needs x between 115 and 145. Only ch_Jiki1_1_BonBon is
                            ' set and the bullet stays live; once the flag is 1, later slots in
                            ' the same pass skip the test.
                            If ch_Teki1_1_V18_108_En_R_Val1_0_0_x(j, i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V18_108_En_R_Val1_0_0_x(j, i) + 5 <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V18_108_En_R_Val1_0_0_y(j, i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V18_108_En_R_Val1_0_0_y(j, i) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If

                        End If
                    End If

                End If
            Next i
        Next j

    End Sub

    ''' <summary>
    ''' Draws live first-family slots only from rows 20 to 24, and only when m_Back_No is 4. Slots
    ''' in other rows are still moved, but they are not drawn here. Each sprite is the 14 by 40
    ''' pixel region at the top-left of the picture box image, centred on (x, y).
    ''' </summary>
    Private Sub DrawTeki1_1_V18_108_En_R_Val1_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 4 Then

            For j As Integer = 20 To 24
                For i As Integer = 0 To 107
                    If ch_Teki1_1_V18_108_En_R_Val1_0_0_active(j, i) = 1 Then

                        Dim rt As New System.Drawing.Drawing2D.Matrix
                        ' The rotation pivots on the slot's own position, which is the centre of
                        ' the destination rectangle, so the sprite turns in place. The angle is dr
                        ' in degrees minus 90, rounded to a whole degree by CInt: dr = PI / 2
                        ' gives 0 and leaves the sprite upright, while dr = 1.5 * PI gives 180.
                        rt.RotateAt(CInt(-90 + (ch_Teki1_1_V18_108_En_R_Val1_0_0_dr(j, i) * 180 / Math.PI)), New Point(ch_Teki1_1_V18_108_En_R_Val1_0_0_x(j, i), ch_Teki1_1_V18_108_En_R_Val1_0_0_y(j, i)))

                        ' A new Graphics and matrix are made and disposed for each sprite, so one
                        ' slot's transform never carries over to the next.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)

                        g.Transform = rt
                        g.DrawImage(Me.PicSt4_Sfs0_4_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_R_Val1_0_0_x(j, i) - 7, ch_Teki1_1_V18_108_En_R_Val1_0_0_y(j, i) - 20), New Size(14, 40)), New Rectangle(New Point(0, 0), New Size(14, 40)), GraphicsUnit.Pixel)
                        g.Dispose()
                        rt.Dispose()
                    End If
                Next i
            Next j

        End If

    End Sub


    ''' <summary>
    ''' Resets rows 0 to 64 and indexes 0 to 39 of the second family to the parking spot, with zero
    ''' speeds, angle and counters, and with active at 0. Each row's shot counter is also set to 0,
    ''' so the setter's cycle starts from its beginning.
    ''' </summary>
    Private Sub InitTeki1_1_YW_V2_Val0_0_0()

        For j As Integer = 0 To 64
            For i As Integer = 0 To 39
                ch_Teki1_1_YW_V2_Val0_0_0_x(j, i) = (B640 + (2550))
                ch_Teki1_1_YW_V2_Val0_0_0_y(j, i) = (B720 - 10) / 2
                ch_Teki1_1_YW_V2_Val0_0_0_dx(j, i) = 0
                ch_Teki1_1_YW_V2_Val0_0_0_dy(j, i) = 0
                ch_Teki1_1_YW_V2_Val0_0_0_dr(j, i) = 0
                ch_Teki1_1_YW_V2_Val0_0_0_drt(j, i) = 0
                ch_Teki1_1_YW_V2_Val0_0_0_acnt(j, i) = 0
                ch_Teki1_1_YW_V2_Val0_0_0_stf(j, i) = 0

                ch_Teki1_1_YW_V2_Val0_0_0_bonbon(j, i) = 0
                ch_Teki1_1_YW_V2_Val0_0_0_bonbon_cnt(j, i) = 0

                ch_Teki1_1_YW_V2_Val0_0_0_active(j, i) = 0

            Next i

            ch_Teki1_1_YW_V2_Val0_0_0_cnt(j) = 0

        Next j

    End Sub

    ''' <summary>
    ''' Fills slot (Kazu0, Kazu1) only while it is inactive, so a bullet in flight is never
    ''' restarted. Indexes 0 to 19 form the left stream and 20 to 39 the right. The start point is
    ''' an offset from the row's Px and Py that widens outward with the Rt1 values. If no branch
    ''' matches the current m_Back_No and row, x and y keep their previous values, but the slot is
    ''' still armed below.
    ''' </summary>
    Private Sub PutTeki1_1_YW_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_YW_V2_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 1 Then
                If Kazu0 >= 28 And Kazu0 <= 32 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Rows 28 to 32 start the two streams at opposite ends of a diameter of
                        ' radius 140, turned by Rt1_10 degrees; adding 180 degrees negates both
                        ' cos and sin. With every Rt1 value at 0, the left muzzle is at (Px - 125,
                        ' Py - 30) and the right at (Px + 155, Py - 30), about a centre of (Px +
                        ' 15, Py - 30).
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 - 70 - (0.2 * ch_Teki1_1_Rt1_2(Kazu0)) - (1.2 * ch_Teki1_1_Rt1_3(Kazu0)) - (0.9 * ch_Teki1_1_Rt1_4(Kazu0)) + (140) + ((140) * Math.Cos(((180 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)))
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 34 - 16 + 25 + ((140) * Math.Sin(((180 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)))
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 70 + (0.2 * ch_Teki1_1_Rt1_2(Kazu0)) + (1.2 * ch_Teki1_1_Rt1_3(Kazu0)) + (0.9 * ch_Teki1_1_Rt1_4(Kazu0)) + ((140) * Math.Cos(((ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)))
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 34 - 16 + 25 + ((140) * Math.Sin(((ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)))
                    End If
                End If

                If Kazu0 >= 33 And Kazu0 <= 37 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Rows 33 to 37 use fixed muzzles with no turning. With Rt1_2 and Rt1_3 at
                        ' 0, the left muzzle is at Px - 105 and the right at Px + 135, both at Py
                        ' + 13. Each muzzle moves outward by 0.5 per unit of Rt1_2 and by 3.2 per
                        ' unit of Rt1_3.
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 - 60 - (0.5 * ch_Teki1_1_Rt1_2(Kazu0)) - (3.2 * ch_Teki1_1_Rt1_3(Kazu0))
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 23 + 26 + 25
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 + 60 + (0.5 * ch_Teki1_1_Rt1_2(Kazu0)) + (3.2 * ch_Teki1_1_Rt1_3(Kazu0)) + 120
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 23 + 26 + 25
                    End If
                End If

                If Kazu0 = 38 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' For row 38 with its Rt1 values at 0, the left muzzle is at (Px - 45, Py
                        ' + 13) and the right at (Px + 75, Py + 13).
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 30 - (0.5 * ch_Teki1_1_Rt1_2(Kazu0)) - (3.2 * ch_Teki1_1_Rt1_3(Kazu0)) - (7.1 * ch_Teki1_1_Rt1_4(Kazu0))
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 23 + 26 - 55 + 80
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + (0.5 * ch_Teki1_1_Rt1_2(Kazu0)) + (3.2 * ch_Teki1_1_Rt1_3(Kazu0)) + (7.1 * ch_Teki1_1_Rt1_4(Kazu0)) + 60
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 23 + 26 - 55 + 80
                    End If
                End If

                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Row 56 repeats the diameter layout with radius 240 about (Px + 15, Py -
                        ' 76). The left end shifts left by 2 per unit of Rt1_2 and 1 per unit of
                        ' Rt1_3, and the right end shifts right by the same amounts.
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 - 120 - (2 * ch_Teki1_1_Rt1_2(Kazu0)) - (ch_Teki1_1_Rt1_3(Kazu0)) + (240) + ((240) * Math.Cos(((180 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)))
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 32 - 22 - 47 + 40 + ((240) * Math.Sin(((180 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)))
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 + 120 + (2 * ch_Teki1_1_Rt1_2(Kazu0)) + (ch_Teki1_1_Rt1_3(Kazu0)) + ((240) * Math.Cos(((ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)))
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 32 - 22 - 47 + 40 + ((240) * Math.Sin(((ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)))
                    End If
                End If


            End If

            If m_Back_No = 2 Then
                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' For rows 45 to 48 with their Rt1 values at 0, the left muzzle is at Px -
                        ' 231 and the right at Px + 261, both at Py + 18.
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - (0.4 * ch_Teki1_1_Rt1_2(Kazu0)) - (1.2 * ch_Teki1_1_Rt1_3(Kazu0)) - (3.5 * ch_Teki1_1_Rt1_4(Kazu0)) - 46
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35 + 35
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + (0.4 * ch_Teki1_1_Rt1_2(Kazu0)) + (1.2 * ch_Teki1_1_Rt1_3(Kazu0)) + (3.5 * ch_Teki1_1_Rt1_4(Kazu0)) + 46 + 200
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35 + 35
                    End If
                End If

                If Kazu0 >= 53 And Kazu0 <= 55 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' For rows 53 to 55 with their Rt1 values at 0, the left muzzle is at Px -
                        ' 135 and the right at Px + 165, both at Py - 115.
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 53 - 68 - (1.4 * ch_Teki1_1_Rt1_2(Kazu0)) - (3.9 * ch_Teki1_1_Rt1_3(Kazu0)) - 14
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 - 26 - 42
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 53 + 68 + (1.4 * ch_Teki1_1_Rt1_2(Kazu0)) + (3.9 * ch_Teki1_1_Rt1_3(Kazu0)) + 14 + 136
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 - 26 - 42
                    End If
                End If


                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Here row 56 uses a diameter of radius 240 about (Px + 15, Py - 37), with
                        ' spread coefficients of 2.8 and 2.
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 - 120 - (2.8 * ch_Teki1_1_Rt1_2(Kazu0)) - (2 * ch_Teki1_1_Rt1_3(Kazu0)) + (240) + ((240) * Math.Cos(((180 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)))
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 + 45 + ((240) * Math.Sin(((180 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)))
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 + 120 + (2.8 * ch_Teki1_1_Rt1_2(Kazu0)) + (2 * ch_Teki1_1_Rt1_3(Kazu0)) + ((240) * Math.Cos(((ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)))
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 + 45 + ((240) * Math.Sin(((ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)))
                    End If
                End If
            End If

            If m_Back_No = 3 Then
                If Kazu0 >= 37 And Kazu0 <= 40 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' For rows 37 to 40 with their Rt1 values at 0, the left muzzle is at Px -
                        ' 177 and the right at Px + 207, both at Py - 65.
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - (1.2 * ch_Teki1_1_Rt1_2(Kazu0)) - (4 * ch_Teki1_1_Rt1_3(Kazu0)) - (2 * ch_Teki1_1_Rt1_4(Kazu0)) - 112
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 64 + 34 - 126 + 130
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + (1.2 * ch_Teki1_1_Rt1_2(Kazu0)) + (4 * ch_Teki1_1_Rt1_3(Kazu0)) + (2 * ch_Teki1_1_Rt1_4(Kazu0)) + 112 + 80
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 64 + 34 - 126 + 130
                    End If
                End If
            End If

            If m_Back_No = 4 Then

                If Kazu0 = 26 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' For row 26 with its Rt1 values at 0, the left muzzle is at Px - 75 and
                        ' the right at Px + 105, both at Py - 106. Rt1_5 also widens the spread,
                        ' by 9 per unit.
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 - 45 - (0.9 * ch_Teki1_1_Rt1_2(Kazu0)) - (3.8 * ch_Teki1_1_Rt1_3(Kazu0)) - (6.6 * ch_Teki1_1_Rt1_4(Kazu0)) - (9 * ch_Teki1_1_Rt1_5(Kazu0))
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 34 - 61 - 66 - 60 + 135
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 + 45 + (0.9 * ch_Teki1_1_Rt1_2(Kazu0)) + (3.8 * ch_Teki1_1_Rt1_3(Kazu0)) + (6.6 * ch_Teki1_1_Rt1_4(Kazu0)) + (9 * ch_Teki1_1_Rt1_5(Kazu0)) + 90
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 34 - 61 - 66 - 60 + 135
                    End If
                End If

                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Here row 56 uses a diameter of radius 200 about (Px + 15, Py - 41).
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - (1 * ch_Teki1_1_Rt1_2(Kazu0)) - (2.3 * ch_Teki1_1_Rt1_3(Kazu0)) + (200) + ((200) * Math.Cos(((180 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)))
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 23 - 43 + 35 + ((200) * Math.Sin(((180 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)))
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + (1 * ch_Teki1_1_Rt1_2(Kazu0)) + (2.3 * ch_Teki1_1_Rt1_3(Kazu0)) + ((200) * Math.Cos(((ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)))
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 23 - 43 + 35 + ((200) * Math.Sin(((ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)))
                    End If
                End If

            End If

            If m_Back_No = 5 Then
                If Kazu0 = 33 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' For row 33 with its Rt1 values at 0, the left muzzle is at Px - 135 and
                        ' the right at Px + 165, both at Py - 81.
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 75 - (0.9 * ch_Teki1_1_Rt1_2(Kazu0)) - (5 * ch_Teki1_1_Rt1_3(Kazu0)) - (5.4 * ch_Teki1_1_Rt1_4(Kazu0))
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 - 65 - 93 + 150
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 75 + (0.9 * ch_Teki1_1_Rt1_2(Kazu0)) + (5 * ch_Teki1_1_Rt1_3(Kazu0)) + (5.4 * ch_Teki1_1_Rt1_4(Kazu0)) + 150
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 - 65 - 93 + 150
                    End If
                End If

                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' These two points are 90 degrees apart on a circle of radius 124, not
                        ' opposite each other, and both turn by 1.1 degrees per unit of Rt1_10.
                        ' With all Rt1 values at 0, the left point is near (Px - 163, Py - 216)
                        ' and the right near (Px + 193, Py - 216), since cos and sin of 225 and
                        ' 315 degrees are about plus or minus 0.707.
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 - 60 - (1.1 * ch_Teki1_1_Rt1_2(Kazu0)) - (1.5 * ch_Teki1_1_Rt1_3(Kazu0)) - (3.2 * ch_Teki1_1_Rt1_4(Kazu0)) + (60) - 30 + ((124) * Math.Cos(((225 - (1.1 * ch_Teki1_1_Rt1_10(Kazu0))) * Math.PI / 180)))
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 24 - 84 - 25 - 95 + 120 + ((124) * Math.Sin(((225 - (1.1 * ch_Teki1_1_Rt1_10(Kazu0))) * Math.PI / 180)))
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 + 60 + (1.1 * ch_Teki1_1_Rt1_2(Kazu0)) + (1.5 * ch_Teki1_1_Rt1_3(Kazu0)) + (3.2 * ch_Teki1_1_Rt1_4(Kazu0)) + (60) + 30 + ((124) * Math.Cos(((315 - (1.1 * ch_Teki1_1_Rt1_10(Kazu0))) * Math.PI / 180)))
                        ch_Teki1_1_YW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 24 - 84 - 25 - 95 + 120 + ((124) * Math.Sin(((315 - (1.1 * ch_Teki1_1_Rt1_10(Kazu0))) * Math.PI / 180)))
                    End If
                End If

            End If


            ' Every slot gets speed 14 on both axes and heading 1.5 * PI, whose cosine is about 0
            ' and sine is -1. Under the step rule of the first family's move routine, such a
            ' bullet would travel straight toward smaller y at 14 per step.
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_YW_V2_Val0_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_YW_V2_Val0_0_0_dy(Kazu0, Kazu1) = 14
            End If
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_YW_V2_Val0_0_0_dr(Kazu0, Kazu1) = 1.5 * Math.PI
            End If
            ch_Teki1_1_YW_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0

            ' The counters and flags are cleared so nothing from the slot's last flight carries
            ' over. Active is set last, after every other field has been written.
            ch_Teki1_1_YW_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1

            ch_Teki1_1_YW_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_YW_V2_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Puts the left and right slots of pair i together when the row counter equals 5 * i. The
    ''' setter calls this for i = 0 to 19, and only one i can match a given count, so at most one
    ''' pair is put per setter call.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_YW_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) = (5 * i) Then
            PutTeki1_1_YW_V2_Val0_0_0(Kazu0, i)
            PutTeki1_1_YW_V2_Val0_0_0(Kazu0, 20 + i)
        End If

    End Sub

    ''' <summary>
    ''' Works like the five-step pattern but matches 4 * i, so pairs are put on every fourth count
    ''' instead of every fifth.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_YW_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) = (4 * i) Then
            PutTeki1_1_YW_V2_Val0_0_0(Kazu0, i)
            PutTeki1_1_YW_V2_Val0_0_0(Kazu0, 20 + i)
        End If

    End Sub

    ''' <summary>
    ''' Advances row Kazu0's counter once per call. If the row is an emitter for the current
    ''' m_Back_No, it tries every pair against the new count and wraps the counter to 0 once the
    ''' count reaches 76. Because the increment comes first, the compared counts run from 1 to 76.
    ''' The five-step pattern therefore launches pairs 1 to 15 at counts 5 to 75, and the four-step
    ''' pattern launches pairs 1 to 19 at counts 4 to 76.
    ''' </summary>
    Private Sub SetTeki1_1_YW_V2_Val0_0_0(ByVal Kazu0 As Integer)

        ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) += 1

        If m_Back_No = 1 Then
            ' And binds tighter than Or, so this condition reads as rows 28 to 38, or row 56, the
            ' same rows the put routine places for this background.
            If (Kazu0 >= 28 And Kazu0 <= 38 Or Kazu0 = 56) Then

                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_YW_V2_Val0_0_0(Kazu0, i)
                Next i

                ' The wrap runs after the pattern loop, so count 76 is still tested before the
                ' counter returns to 0, and the next call starts again at 1.
                If ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If

        End If


        If m_Back_No = 2 Then
            If Kazu0 >= 45 And Kazu0 <= 48 Or Kazu0 >= 53 And Kazu0 <= 55 Then

                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_YW_V2_Val0_0_0(Kazu0, i)
                Next i

                If ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If

            ' Row 56 uses the four-step pattern here. Its last pair, slots 19 and 39, fires on
            ' count 76, the same count that triggers the wrap just after.
            If Kazu0 = 56 Then
                For i As Integer = 0 To 19
                    SetPtn4Teki1_1_YW_V2_Val0_0_0(Kazu0, i)
                Next i

                If ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If

        End If

        If m_Back_No = 3 Then
            If Kazu0 >= 37 And Kazu0 <= 40 Then

                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_YW_V2_Val0_0_0(Kazu0, i)
                Next i

                If ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If

        End If

        If m_Back_No = 4 Then

            ' On backgrounds 4 and 5, the two emitter rows share one five-step rule, but each row
            ' keeps its own counter, so their cycles run independently.
            If Kazu0 = 26 Or Kazu0 = 56 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_YW_V2_Val0_0_0(Kazu0, i)
                Next i

                If ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If

        End If

        If m_Back_No = 5 Then
            If Kazu0 = 33 Or Kazu0 = 56 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_YW_V2_Val0_0_0(Kazu0, i)
                Next i

                If ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_YW_V2_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If

        End If

    End Sub

End Class
