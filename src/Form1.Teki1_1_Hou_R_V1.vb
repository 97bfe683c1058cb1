' Spawns and moves straight-flying enemy shots, kept in two-dimensional arrays indexed by shooter
' (Kazu0) and shot slot (Kazu1). Each call to SetTeki1_1_Hou_R_V1_Val0_0_0 advances one shooter's
' counter and, at fixed counter values, calls PutTeki1_1_Hou_R_V1_Val0_0_0 to place a shot on a
' circle around that shooter, aimed outward along the circle's radius. Which shooters fire, and
' with what offsets and radius, depends on m_Back_No. MoveTeki1_1_Hou_R_V1_Val0_0_0 then steps
' every active slot, frees slots that leave the play area and sets the ship's hit flag when a shot
' lands in its box. The active array links the routines: Put fills only slots at 0 and sets them
' to 1, and Move sets them back to 0.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Places one shot for shooter Kazu0 in slot Kazu1. The muzzle point is the shooter's Px/Py
    ''' plus fixed constants, plus weighted Rt1_n values of that shooter, plus a radius R times the
    ''' cosine and sine of the angle (90 - 1.5 * Rt1_10) degrees, converted to radians.
    ''' </summary>
    Private Sub PutTeki1_1_Hou_R_V1_Val0_0_0(Kazu0 As Int32, Kazu1 As Int32)
        ' Only a free slot is filled, so a shot still in flight keeps its position and speed until
        ' Move frees it.
        If ch_Teki1_1_Hou_R_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' Within one m_Back_No the Kazu0 ranges below do not overlap, so at most one block
            ' writes the position and angle.
            If m_Back_No = 1 Then
                If Kazu0 >= 33 And Kazu0 <= 38 Then
                    ' Worked example: the constants sum to 60. With Px 100, Rt1_2 10, Rt1_3 5 and
                    ' Rt1_10 20, the angle is 90 - 30 = 60 degrees and cos is 0.5. So x = 100 + 60
                    ' + 5 + 16 + 62 * 0.5 = 212.
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 + 60 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 3.2 * ch_Teki1_1_Rt1_3(Kazu0) + 25 + 20 + 62 * Math.Cos(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    ' Here the constants sum to 29, and Rt1_n values enter x only. With the same
                    ' Rt1_10 of 20, sin 60 degrees is about 0.866, giving y = Py + 29 + 53.7.
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 23 + 26 + 16 + 25 + 62 * Math.Sin(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The stored direction is the same angle used for the muzzle offset, so
                        ' the shot leaves along the line from the pivot through the muzzle. The
                        ' Kazu1 test holds for every slot index the callers pass (0 to 19).
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    Else
                    End If
                End If
            End If
            ' This stage has three shooter groups with radii 38, 91 and 66. Only the 45 to 48
            ' group adds Rt1_3 and Rt1_4 terms.
            If m_Back_No = 2 Then
                If Kazu0 >= 33 And Kazu0 <= 36 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 18 + 7 + 38 * Math.Cos(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 40 + 69 + 47 + 8 + 38 * Math.Sin(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    Else
                    End If
                End If
                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 3.5 * ch_Teki1_1_Rt1_4(Kazu0) + 47 + 40 + 91 * Math.Cos(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35 + 9 + 25 + 91 * Math.Sin(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    Else
                    End If
                End If
                If Kazu0 >= 53 And Kazu0 <= 55 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 1.4 * ch_Teki1_1_Rt1_2(Kazu0) + 5 + 20 + 66 * Math.Cos(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 + 26 + 25 + 66 * Math.Sin(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    Else
                    End If
                End If
            End If
            ' Four groups with radii 26, 84, 84 and 87. The 41 to 43 group also covers the lone
            ' index 56.
            If m_Back_No = 3 Then
                If Kazu0 >= 5 And Kazu0 <= 9 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 25 + 10 + 26 * Math.Cos(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 45 + 65 + 50 + 10 + 26 * Math.Sin(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    Else
                    End If
                End If
                If Kazu0 >= 30 And Kazu0 <= 36 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.5 * ch_Teki1_1_Rt1_3(Kazu0) + 3.9 * ch_Teki1_1_Rt1_4(Kazu0) + 15 + 25 + 84 * Math.Cos(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 43 - 61 + 32 + 30 + 84 * Math.Sin(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    Else
                    End If
                End If
                If Kazu0 >= 37 And Kazu0 <= 40 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 65 + 80 + 1.2 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0) + 2 * ch_Teki1_1_Rt1_4(Kazu0) + 50 + 30 + 84 * Math.Cos(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 64 + 34 + 38 + 25 + 84 * Math.Sin(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    Else
                    End If
                End If
                If (Kazu0 >= 41 And Kazu0 <= 43) Or Kazu0 = 56 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 74 + 89 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 2.1 * ch_Teki1_1_Rt1_3(Kazu0) + 7.8 * ch_Teki1_1_Rt1_4(Kazu0) + 59 + 30 + 87 * Math.Cos(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 40 + 6 + 25 + 30 + 87 * Math.Sin(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    Else
                    End If
                End If
            End If
            ' Indices 25, 26 and 27 each get their own constants and radius (77, 90 and 72), while
            ' 20 to 24 share one formula that also weighs Rt1_5.
            If m_Back_No = 4 Then
                If Kazu0 >= 20 And Kazu0 <= 24 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 3.8 * ch_Teki1_1_Rt1_4(Kazu0) + 1.8 * ch_Teki1_1_Rt1_5(Kazu0) + 15 + 35 + 72 * Math.Cos(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 32 - 53 - 79 + 101 + 115 + 35 + 72 * Math.Sin(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    Else
                    End If
                End If
                If Kazu0 = 25 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 75 + 1.4 * ch_Teki1_1_Rt1_2(Kazu0) + 4.8 * ch_Teki1_1_Rt1_3(Kazu0) + 4.8 * ch_Teki1_1_Rt1_4(Kazu0) + 40 + 35 + 77 * Math.Cos(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 + 47 + 27 + 25 + 77 * Math.Sin(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    Else
                    End If
                End If
                If Kazu0 = 26 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.8 * ch_Teki1_1_Rt1_3(Kazu0) + 6.6 * ch_Teki1_1_Rt1_4(Kazu0) + 15 + 35 + 90 * Math.Cos(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 34 - 61 - 66 + 89 + 35 + 90 * Math.Sin(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    Else
                    End If
                End If
                If Kazu0 = 27 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 + 55 + ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 4.1 * ch_Teki1_1_Rt1_4(Kazu0) + 56 + 20 + 35 + 72 * Math.Cos(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    ' The y constants here sum to -89: -20 - 27 - 43 + 4 - 60 + 22 + 35.
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 + 4 - 60 + 22 + 35 + 72 * Math.Sin(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    Else
                    End If
                End If
            End If
            If m_Back_No = 5 Then
                ' Shooters 10 to 17, 33 and 34 fire in this stage, with radii 77, 78, 65 and 70.
                If Kazu0 >= 10 And Kazu0 <= 13 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.1 * ch_Teki1_1_Rt1_3(Kazu0) + 3.6 * ch_Teki1_1_Rt1_4(Kazu0) + 25 + 35 + 77 * Math.Cos(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 36 - 53 - 30 + 36 + 35 + 77 * Math.Sin(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    Else
                    End If
                End If
                If Kazu0 >= 14 And Kazu0 <= 17 Then
                    ' The x constants sum to 139 and the y constants sum to 66, before the Rt1
                    ' terms and the radius offset.
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0) + 49 + 25 + 15 + 35 + 78 * Math.Cos(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 39 - 54 + 28 - 99 + 137 + 35 + 78 * Math.Sin(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    Else
                    End If
                End If
                If Kazu0 = 33 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 15 + 20 + 65 * Math.Cos(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 + 80 + 25 + 65 * Math.Sin(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    Else
                    End If
                End If
                If Kazu0 = 34 Then
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 + 55 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 20 + 35 + 70 * Math.Cos(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    ' Unlike the other blocks, this one puts an Rt1_n term into y: 3 * Rt1_3
                    ' shifts the muzzle vertically.
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 21 - 30 + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 124 + 35 + 70 * Math.Sin(((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180))
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    Else
                    End If
                End If
            End If
            ' Equal dx and dy make Move advance the shot 9 units per call along dr. Move zeroes
            ' both when it frees the slot.
            ch_Teki1_1_Hou_R_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Hou_R_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ' The remaining per-shot fields are reset so a reused slot carries nothing over from
            ' its previous shot.
            ch_Teki1_1_Hou_R_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_R_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_R_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Hou_R_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_R_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Set last, after every other field, which marks the slot for Move to process from its
            ' next call.
            ch_Teki1_1_Hou_R_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Fires slot i when the shooter's counter equals 3 * i. Once the counter has wrapped it runs 1
    ''' to 95, so slot 1 fires at 3 and slot 19 at 57. No new shot comes from 58 to 95, which leaves
    ''' a pause after each burst.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Hou_R_V1_Val0_0_0(Kazu0 As Int32, i As Int32)
        If ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) = 3 * i Then
            PutTeki1_1_Hou_R_V1_Val0_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Fires slot i when the counter equals 5 * i. Slot 1 fires at 5 and slot 19 at 95, so shots
    ''' come every 5 calls with no pause before the wrap.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_Hou_R_V1_Val0_0_0(Kazu0 As Int32, i As Int32)
        If ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Hou_R_V1_Val0_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Advances one shooter's timer and tries each of its 20 slots. Put ignores slots still in
    ''' flight, so a slot whose earlier shot has not left the area skips its turn.
    ''' </summary>
    Private Sub SetTeki1_1_Hou_R_V1_Val0_0_0(Kazu0 As Int32)
        ' The increment comes before the checks, so after a wrap to 0 the first value tested is 1.
        ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 1 Then
            ' Stages 1 and 2 use the every-5 pattern; stages 3 to 5 use the every-3 pattern.
            If Kazu0 >= 33 And Kazu0 <= 38 Then
                Dim i As Int32
                For i = 0 To 19 Step 1
                    Call SetPtn5Teki1_1_Hou_R_V1_Val0_0_0(Kazu0, i)
                Next i
                ' The wrap test follows the loop, so the value 95 is seen first and slot 19 fires
                ' in the every-5 pattern.
                If ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        If m_Back_No = 2 Then
            If (Kazu0 >= 33 And Kazu0 <= 36) Or
   (Kazu0 >= 45 And Kazu0 <= 48) Or
   (Kazu0 >= 53 And Kazu0 <= 55) Then
                Dim i As Int32
                For i = 0 To 19 Step 1
                    Call SetPtn5Teki1_1_Hou_R_V1_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        If m_Back_No = 3 Then
            ' The range 30 to 43 covers Put's three groups 30 to 36, 37 to 40 and 41 to 43
            ' together, plus index 56.
            If (Kazu0 >= 5 And Kazu0 <= 9) Or
   (Kazu0 >= 30 And Kazu0 <= 43) Or
               Kazu0 = 56 Then
                Dim i As Int32
                For i = 0 To 19 Step 1
                    Call SetPtn1Teki1_1_Hou_R_V1_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        If m_Back_No = 4 Then
            If Kazu0 >= 20 And Kazu0 <= 27 Then
                Dim i As Int32
                For i = 0 To 19 Step 1
                    Call SetPtn1Teki1_1_Hou_R_V1_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        If m_Back_No = 5 Then
            If (Kazu0 >= 10 And Kazu0 <= 17) Or
   Kazu0 = 33 Or
   Kazu0 = 34 Then
                Dim i As Int32
                For i = 0 To 19 Step 1
                    Call SetPtn1Teki1_1_Hou_R_V1_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs once per step over every shooter and slot: it moves active shots, retires those outside
    ''' the margins and tests each one against the ship's hit box.
    ''' </summary>
    Private Sub MoveTeki1_1_Hou_R_V1_Val0_0_0()
        Dim Kazu0 As Int32
        Dim Kazu1 As Int32
        ' Covers shooter indices 0 to 64 and slots 0 to 19 (1300 slots), whatever m_Back_No is, so
        ' shots keep moving after their shooter stops firing.
        For Kazu0 = 0 To 64 Step 1
            For Kazu1 = 0 To 19 Step 1
                If ch_Teki1_1_Hou_R_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    ' One stored angle drives both axes. At 60 degrees and speed 9, x grows by 4.5
                    ' and y by about 7.79 each call.
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_Hou_R_V1_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_Hou_R_V1_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(Kazu0, Kazu1))
                    ' The margins (130 in x, 60 in y) let a shot pass fully out of view before it
                    ' is removed. The right edge is B640 + WG*2 + 130.
                    If (ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) <= -130) Or
   (ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) >= B640 + WG * 2 + 130) Or
   (ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) <= -60) Or
   (ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) >= B720 + 60) Then
                        ' A removed shot is moved to a fixed place far to the right with zero
                        ' speed, then marked free so Put can reuse its slot. "/" is floating
                        ' division, so for an odd B720 the parked y keeps its .5.
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) = B640 + 2550
                        ' The parked y is computed with floating division.
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) = (B720 - 10) / 2
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Hou_R_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    ' The hit test is made only for shots whose x is above 0, and it uses the
                    ' position just updated in this call.
                    If ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' The hit test runs while the ship is active and not yet hit.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box spans Px + 20 to Px + 50 in x (30 units) and Py + 30 to
                            ' Py + 70 in y (40 units), with both bounds included.
                            If ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20 And
      ch_Teki1_1_Hou_R_V1_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30 And
         ch_Teki1_1_Hou_R_V1_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70 Then
                                    ' Once this flag is 1, the BonBon = 0 test fails for every
                                    ' later shot in the same pass, so a single pass records at
                                    ' most one hit.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next Kazu1
        Next Kazu0
    End Sub
End Class
