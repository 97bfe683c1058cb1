' Handles pooled shots fired from enemy positions, held in per-form arrays indexed by emitter row
' and shot slot. For the C_R_V3 group, a per-row counter in SetTeki1_1_C_R_V3_Val0_0_0 picks the
' calls on which PutTeki1_1_C_R_V3_Val0_0_0 arms free slots. Each armed slot starts at an offset
' from its row's Px/Py, chosen by m_Back_No (4 or 5) and the row. MoveTeki1_1_C_R_V3_Val0_0_0
' turns and advances each active slot, frees those that leave the field and tests the rest against
' the player ship, and DrawTeki1_1_C_R_V3_Val0_0_0 renders them rotated to their heading. The
' C_L_V4 group has the same layout with 80 slots per row, but only its reset and arming code is
' here.
Imports System.Drawing.Drawing2D
Imports System.Media
Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Arms one shot slot. The start point depends on m_Back_No and on which band of rows Kazu0
    ''' falls in. The heading dr is in radians, and Move adds dx·cos(dr) to x and dy·sin(dr) to y,
    ''' so a heading of 90 degrees moves the shot toward larger y.
    ''' </summary>
    Private Sub PutTeki1_1_C_R_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' A slot that is still active is left alone, so a slot is reused only after Move has
        ' cleared its flag when the shot left the field.
        If ch_Teki1_1_C_R_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            ' If m_Back_No is neither 4 nor 5, x, y and dr keep their previous values and only the
            ' speed and flags below are reset.
            If m_Back_No = 4 Then

                '敵の表示位置	
                If Kazu0 >= 0 And Kazu0 <= 9 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        ' Rows 0 to 9 start at a fixed offset from the emitter. For example, Px =
                        ' 100 and Py = 200 give x = 144 and y = 224.
                        ch_Teki1_1_C_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 29
                        ch_Teki1_1_C_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 9
                    End If
                    ' The heading is written even when Kazu1 is outside 0 to 59, although x and y
                    ' are not.
                    ch_Teki1_1_C_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = 90.0# * Math.PI / 180.0#
                End If
                If Kazu0 >= 10 And Kazu0 <= 19 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        ' Rows 10 to 19 start 30 pixels from (Px + 15, Py + 15) in the direction
                        ' 180 + Mr1_1 degrees. With Mr1_1 = 0 the start is (Px − 15, Py + 15), and
                        ' the heading points the same way.
                        ch_Teki1_1_C_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 30 * Math.Cos((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180.0#)
                        ch_Teki1_1_C_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 30 * Math.Sin((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180.0#)
                    End If
                    ch_Teki1_1_C_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180.0#
                End If
                If Kazu0 >= 20 And Kazu0 <= 24 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        ' Rows 20 to 24 slide with Rt1_2 at 0.4 pixel per unit. For example, Rt1_2
                        ' = 10 gives x = Px + 44 and y = Py + 82.
                        ch_Teki1_1_C_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 0.4# * ch_Teki1_1_Rt1_2(Kazu0) + 25.0#
                        ch_Teki1_1_C_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 52 + 50
                    End If
                    ch_Teki1_1_C_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = 90.0# * Math.PI / 180.0#
                End If
                If Kazu0 = 25 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        ' Row 25 gives x = Px + 60 + 1.4·Rt1_2 + 4.8·Rt1_3 and y = Py + 89. With
                        ' Rt1_2 = 10 and Rt1_3 = 0 that is x = Px + 74.
                        ch_Teki1_1_C_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 + 45 + 1.4# * ch_Teki1_1_Rt1_2(Kazu0) + 4.8# * ch_Teki1_1_Rt1_3(Kazu0) + 45.0#
                        ch_Teki1_1_C_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 + 190
                    End If
                    ch_Teki1_1_C_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = 90.0# * Math.PI / 180.0#
                End If
                If Kazu0 = 26 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        ' Row 26 gives x = Px + 55 + 0.3·Rt1_2 and y = Py + 156.
                        ch_Teki1_1_C_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.3# * ch_Teki1_1_Rt1_2(Kazu0) + 40.0#
                        ch_Teki1_1_C_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 16 + 160
                    End If
                    ch_Teki1_1_C_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = 90.0# * Math.PI / 180.0#
                End If

            End If

            If m_Back_No = 5 Then

                '敵の表示位置	
                If Kazu0 >= 0 And Kazu0 <= 9 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        ' Same as rows 0 to 9 when m_Back_No is 4, except the y offset is 26
                        ' instead of 24.
                        ch_Teki1_1_C_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 29
                        ch_Teki1_1_C_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 11
                    End If
                    ch_Teki1_1_C_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = 90.0# * Math.PI / 180.0#
                End If
                If Kazu0 >= 10 And Kazu0 <= 13 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        ' Rows 10 to 13 give x = Px + 55 + 0.4·Rt1_2 and y = Py + 97 + 3·Rt1_3.
                        ' For example, Rt1_3 = 2 gives y = Py + 103.
                        ch_Teki1_1_C_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.4# * ch_Teki1_1_Rt1_2(Kazu0) + 40.0#
                        ch_Teki1_1_C_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 9 - 30 + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 156
                    End If
                    ch_Teki1_1_C_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = 90.0# * Math.PI / 180.0#
                End If
                If Kazu0 >= 14 And Kazu0 <= 17 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        ' Rows 14 to 17 give x = Px + 50 + 0.6·Rt1_2 + 4·Rt1_3 and y = Py + 135.
                        ch_Teki1_1_C_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + 0.6# * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0) + 35.0#
                        ch_Teki1_1_C_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 39 - 54 + 170
                    End If
                    ch_Teki1_1_C_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = 90.0# * Math.PI / 180.0#
                End If

            End If

            If Kazu1 >= 0 And Kazu1 <= 59 Then
                ' With dx equal to dy, each Move call advances the shot 13 pixels along its
                ' heading.
                ch_Teki1_1_C_R_V3_Val0_0_0_dx(Kazu0, Kazu1) = 13
                ch_Teki1_1_C_R_V3_Val0_0_0_dy(Kazu0, Kazu1) = 13
            End If
            ' drt is the step count for the turning schedule in
            ' Move_Ptn_No1_Teki1_1_C_R_V3_1_Val0_0_0. Setting it to 0 makes a reused slot start
            ' that schedule again at step 1.
            ch_Teki1_1_C_R_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_R_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The active flag is set last, after every other field of the slot is written. Move
            ' and Draw look only at slots whose flag is 1.
            ch_Teki1_1_C_R_V3_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub

    ''' <summary>
    ''' Fires when the row counter equals 5·i and arms slots i, 20 + i and 40 + i. These are one
    ''' slot from each 20-slot band, and Move gives each band its own start heading. For example,
    ''' counter 15 arms slots 3, 23 and 43.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_R_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_R_V3_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_C_R_V3_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_R_V3_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_R_V3_Val0_0_0(Kazu0, 40 + i)
        End If
    End Sub

    ''' <summary>
    ''' Same as SetPtn5Teki1_1_C_R_V3_Val0_0_0, but it matches the counter at multiples of 3.
    ''' </summary>
    Private Sub SetPtn3Teki1_1_C_R_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_R_V3_Val0_0_0_cnt(Kazu0) = 3 * i Then
            PutTeki1_1_C_R_V3_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_R_V3_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_R_V3_Val0_0_0(Kazu0, 40 + i)
        End If
    End Sub


    ''' <summary>
    ''' Advances row Kazu0's counter by 1 before testing, then offers i = 0 to 19 to
    ''' SetPtn5Teki1_1_C_R_V3_Val0_0_0. The values 5·i are all different, so at most one i matches
    ''' on a call.
    ''' </summary>
    Private Sub SetTeki1_1_C_R_V3_Val0_0_0(ByVal Kazu0 As Integer)
        ch_Teki1_1_C_R_V3_Val0_0_0_cnt(Kazu0) += 1
        If (m_Back_No = 4) Then
            ' Rows 0 to 26 with m_Back_No 4 and rows 0 to 17 with m_Back_No 5 are the rows Put has
            ' start positions for in each case.
            If Kazu0 >= 0 And Kazu0 <= 26 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_C_R_V3_Val0_0_0(Kazu0, i)
                Next i
                ' The reset comes after the loop, so counter 95 still matches i = 19 and arms
                ' slots 19, 39 and 59. The counter then runs 1 to 95 again, a cycle of 95 calls.
                If ch_Teki1_1_C_R_V3_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_R_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If (m_Back_No = 5) Then
            If Kazu0 >= 0 And Kazu0 <= 17 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_C_R_V3_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_C_R_V3_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_R_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the heading straight from KakuDo0 degrees, with no step schedule.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_R_V3_0_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer)
        ch_Teki1_1_C_R_V3_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180.0#
    End Sub

    ''' <summary>
    ''' Turning schedule driven by drt, which rises by one per call. On steps 1 to 11 the heading is
    ''' held at KakuDo0. On steps 12 to 74 (63 steps) it turns by KakuDo1 degrees per step, and on
    ''' steps 75 to 400 by KakuDo2.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_R_V3_1_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_C_R_V3_Val0_0_0_drt(ie0, ie1) += 1
        If (ch_Teki1_1_C_R_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_R_V3_Val0_0_0_drt(ie0, ie1) <= 11) Then
            ch_Teki1_1_C_R_V3_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180.0#
        End If
        If (ch_Teki1_1_C_R_V3_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_R_V3_Val0_0_0_drt(ie0, ie1) <= 74) Then
            ch_Teki1_1_C_R_V3_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180.0#
        End If
        If (ch_Teki1_1_C_R_V3_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_R_V3_Val0_0_0_drt(ie0, ie1) <= 400) Then
            ch_Teki1_1_C_R_V3_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180.0#
        End If
        ' After step 400, drt returns to 0, so the next call is step 1 again and the heading snaps
        ' back to KakuDo0. For example, KakuDo0 = 90 and KakuDo1 = −0.6 give a heading of 90 −
        ' 63·0.6 = 52.2 degrees after step 74.
        If (ch_Teki1_1_C_R_V3_Val0_0_0_drt(ie0, ie1) >= 401) Then
            ch_Teki1_1_C_R_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Visits every slot of rows 0 to 64. Each active slot has its heading updated, then moves one
    ''' step, is freed if it is out of bounds, and is checked against the player ship. Because Put
    ''' leaves drt at 0, the first call here is step 1, which replaces the heading Put stored with
    ''' this method's start angle.
    ''' </summary>
    Private Sub MoveTeki1_1_C_R_V3_Val0_0_0()
        For ie0 As Integer = 0 To 64
            ' 空き要素 番号(0～) 
            For ie1 As Integer = 0 To 59
                If ch_Teki1_1_C_R_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No = 4 Then
                        ' VB's And binds tighter than Or, so this reads as rows 0 to 9 or rows 20
                        ' to 24.
                        If ie0 >= 0 And ie0 <= 9 Or
                           ie0 >= 20 And ie0 <= 24 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                ' Slot bands 0–19, 20–39 and 40–59 start at 90, 82 and 74 degrees,
                                ' which spreads each volley of three into a fan 8 degrees apart.
                                Move_Ptn_No1_Teki1_1_C_R_V3_1_Val0_0_0(ie0, ie1, 90, -0.6, -0.6)
                            End If

                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_1_Val0_0_0(ie0, ie1, 90 - 8, -0.6, -0.6)
                            End If

                            If ie1 >= 40 And ie1 <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_1_Val0_0_0(ie0, ie1, 90 - 8 * 2, -0.6, -0.6)
                            End If
                        End If

                        If ie0 >= 10 And ie0 <= 19 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                ' Rows 10 to 19 base their headings on 270 + Mr1_1, fanned the
                                ' same way. These rows start 90 degrees away from the 180 + Mr1_1
                                ' heading that Put gave them.
                                Move_Ptn_No1_Teki1_1_C_R_V3_1_Val0_0_0(ie0, ie1, 270 + ch_Teki1_1_Mr1_1(ie0), -0.6, -0.6)
                            End If

                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_1_Val0_0_0(ie0, ie1, 270 - 8 + ch_Teki1_1_Mr1_1(ie0), -0.6, -0.6)
                            End If

                            If ie1 >= 40 And ie1 <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_1_Val0_0_0(ie0, ie1, 270 - 8 * 2 + ch_Teki1_1_Mr1_1(ie0), -0.6, -0.6)
                            End If
                        End If

                        If ie0 = 25 Then

                            If ie1 >= 0 And ie1 <= 19 Then
                                ' Row 25 turns by +0.6 degrees per step, the opposite way to every
                                ' other row here.
                                Move_Ptn_No1_Teki1_1_C_R_V3_1_Val0_0_0(ie0, ie1, 90, 0.6, 0.6)
                            End If

                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_1_Val0_0_0(ie0, ie1, 90 - 8, 0.6, 0.6)
                            End If

                            If ie1 >= 40 And ie1 <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_1_Val0_0_0(ie0, ie1, 90 - 8 * 2, 0.6, 0.6)
                            End If
                        End If
                        If ie0 = 26 Then

                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_1_Val0_0_0(ie0, ie1, 90, -0.6, -0.6)
                            End If

                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_1_Val0_0_0(ie0, ie1, 90 - 8, -0.6, -0.6)
                            End If

                            If ie1 >= 40 And ie1 <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_1_Val0_0_0(ie0, ie1, 90 - 8 * 2, -0.6, -0.6)
                            End If
                        End If
                    End If

                    If m_Back_No = 5 Then
                        If ie0 >= 0 And ie0 <= 17 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_1_Val0_0_0(ie0, ie1, 90, -0.6, -0.6)
                            End If

                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_1_Val0_0_0(ie0, ie1, 90 - 8, -0.6, -0.6)
                            End If

                            If ie1 >= 40 And ie1 <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_R_V3_1_Val0_0_0(ie0, ie1, 90 - 8 * 2, -0.6, -0.6)
                            End If
                        End If
                    End If

                    ' Moves the shot one step along its heading. A heading of 90 degrees gives a
                    ' change of 0 in x and 13 in y.
                    ch_Teki1_1_C_R_V3_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_C_R_V3_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_C_R_V3_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_C_R_V3_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_C_R_V3_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_C_R_V3_Val0_0_0_dr(ie0, ie1))

                    ' Frees the shot once it passes a margin around the field: 130 pixels beyond
                    ' each side in x, with the right edge at B640 + 2·WG, and 60 pixels beyond
                    ' each end in y, with the bottom edge at B720.
                    If ch_Teki1_1_C_R_V3_Val0_0_0_x(ie0, ie1) <= -130.0# Or
                       ch_Teki1_1_C_R_V3_Val0_0_0_x(ie0, ie1) >= B640 + WG * 2 + 130 Or
                       ch_Teki1_1_C_R_V3_Val0_0_0_y(ie0, ie1) <= -60.0# Or
                       ch_Teki1_1_C_R_V3_Val0_0_0_y(ie0, ie1) >= B720 + 60 Then


                        ' Parks the slot far to the right with zero speed and clears its active
                        ' flag, so Put may arm it again. InitTeki1_1_C_L_V4_Val0_0_0 uses the same
                        ' park point for the other group.
                        ch_Teki1_1_C_R_V3_Val0_0_0_x(ie0, ie1) = B640 + 2550
                        ch_Teki1_1_C_R_V3_Val0_0_0_y(ie0, ie1) = (B720 - 10) / 2
                        ch_Teki1_1_C_R_V3_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_C_R_V3_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_C_R_V3_Val0_0_0_active(ie0, ie1) = 0
                    End If

                    ' 敵(中キャラ)キャラが、味方キャラと接触した場合	
                    If ch_Teki1_1_C_R_V3_Val0_0_0_x(ie0, ie1) > 0.0# Then
                        ' Only shots with positive x are tested, and only while the ship is active
                        ' and not yet hit. A shot freed just above is still tested on this call, at
                        ' its parked position. A shot point inside the box from Px + 20 to Px + 50
                        ' and Py + 30 to Py + 70 (30 by 40 pixels) marks the ship hit; nothing
                        ' here clears the flag again.
                        If ch_Jiki1_1_Active = 1 And
                            ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_C_R_V3_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And
                                ch_Teki1_1_C_R_V3_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_R_V3_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And
                                    ch_Teki1_1_C_R_V3_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Draws every active slot of rows 0 to 26 when m_Back_No is 4, or rows 0 to 17 when it is 5.
    ''' Each slot gets its own Graphics on CanvasWork, with a rotation about the shot's point, and
    ''' that Graphics and its matrix are disposed before the next slot.
    ''' </summary>
    Private Sub DrawTeki1_1_C_R_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
        If (m_Back_No = 4) Then
            For ie0 As Integer = 0 To 26
                ' 空き要素 番号(0～) 
                For ie1 As Integer = 0 To 59
                    If ch_Teki1_1_C_R_V3_Val0_0_0_active(ie0, ie1) = 1 Then

                        Dim g As Graphics
                        Dim m As Drawing.Drawing2D.Matrix
                        Dim mp As Point
                        m = New System.Drawing.Drawing2D.Matrix
                        ' The Double coordinates are converted to Integer here, which rounds them
                        ' to whole pixels. The same point is the pivot of the rotation.
                        mp = New System.Drawing.Point(ch_Teki1_1_C_R_V3_Val0_0_0_x(ie0, ie1), ch_Teki1_1_C_R_V3_Val0_0_0_y(ie0, ie1))
                        ' The rotation is the heading in degrees minus 90, rounded by CInt. A
                        ' heading of 90 degrees draws the sprite unrotated, and 52.2 degrees
                        ' rotates it by −38 degrees.
                        m.RotateAt(CInt(-90.0# + ch_Teki1_1_C_R_V3_Val0_0_0_dr(ie0, ie1) * 180.0# / Math.PI), mp)
                        g = System.Drawing.Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        If ie0 >= 0 And ie0 <= 19 Then
                            ' The destination and source rectangles are both 12 by 34 pixels, so
                            ' the sprite is copied unscaled from the image's top-left corner. The
                            ' destination is placed so that the shot point falls at its centre, 6
                            ' pixels in and 17 down.
                            g.DrawImage(PicSt4_HouTuno0_0_Val03.Image,
                                                New Rectangle(New Point(ch_Teki1_1_C_R_V3_Val0_0_0_x(ie0, ie1) - 3 * 2, ch_Teki1_1_C_R_V3_Val0_0_0_y(ie0, ie1) - 8 * 2 - 1),
                                                              New Size(6 * 2, 17 * 2)),
                                                New Rectangle(New Point(0, 0),
                                                              New Size(6 * 2, 17 * 2)),
                                                GraphicsUnit.Pixel)
                        End If
                        If ie0 >= 20 And ie0 <= 24 Then
                            ' A 14 by 36 sprite centred on the shot point.
                            g.DrawImage(PicSt4_Sfs0_1_Val00.Image,
                                               New Rectangle(New Point(ch_Teki1_1_C_R_V3_Val0_0_0_x(ie0, ie1) - 7, ch_Teki1_1_C_R_V3_Val0_0_0_y(ie0, ie1) - 18),
                                                             New Size(14, 36)),
                                               New Rectangle(New Point(0, 0),
                                                             New Size(14, 36)),
                                               GraphicsUnit.Pixel)
                        End If
                        If ie0 = 25 Then
                            ' An 18 by 42 sprite centred on the shot point.
                            g.DrawImage(PicSt4_Sfs1_2_Val00.Image,
                                              New Rectangle(New Point(ch_Teki1_1_C_R_V3_Val0_0_0_x(ie0, ie1) - 9, ch_Teki1_1_C_R_V3_Val0_0_0_y(ie0, ie1) - 21),
                                                            New Size(18, 42)),
                                              New Rectangle(New Point(0, 0),
                                                            New Size(18, 42)),
                                              GraphicsUnit.Pixel)
                        End If
                        If ie0 = 26 Then
                            ' A 12 by 44 sprite centred on the shot point.
                            g.DrawImage(PicSt4_Sfs2_1_Val00.Image,
                                              New Rectangle(New Point(ch_Teki1_1_C_R_V3_Val0_0_0_x(ie0, ie1) - 6, ch_Teki1_1_C_R_V3_Val0_0_0_y(ie0, ie1) - 22),
                                                            New Size(12, 44)),
                                              New Rectangle(New Point(0, 0),
                                                            New Size(12, 44)),
                                              GraphicsUnit.Pixel)
                        End If
                        ' The Graphics is disposed before the matrix it was given as its
                        ' Transform.
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next
        End If

        If (m_Back_No = 5) Then
            For ie0 As Integer = 0 To 17
                ' 空き要素 番号(0～) 
                For ie1 As Integer = 0 To 59
                    If ch_Teki1_1_C_R_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim g As Graphics
                        Dim m As Drawing.Drawing2D.Matrix
                        Dim mp As Point
                        m = New System.Drawing.Drawing2D.Matrix
                        mp = New System.Drawing.Point(ch_Teki1_1_C_R_V3_Val0_0_0_x(ie0, ie1), ch_Teki1_1_C_R_V3_Val0_0_0_y(ie0, ie1))
                        m.RotateAt(CInt(-90.0# + ch_Teki1_1_C_R_V3_Val0_0_0_dr(ie0, ie1) * 180.0# / Math.PI), mp)
                        g = System.Drawing.Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        ' Rows 0 to 9 with m_Back_No 5 use the same sprite and placement as rows 0
                        ' to 19 with m_Back_No 4.
                        If ie0 >= 0 And ie0 <= 9 Then
                            g.DrawImage(PicSt4_HouTuno0_0_Val03.Image,
                                                New Rectangle(New Point(ch_Teki1_1_C_R_V3_Val0_0_0_x(ie0, ie1) - 3 * 2, ch_Teki1_1_C_R_V3_Val0_0_0_y(ie0, ie1) - 8 * 2 - 1),
                                                              New Size(6 * 2, 17 * 2)),
                                                New Rectangle(New Point(0, 0),
                                                              New Size(6 * 2, 17 * 2)),
                                                GraphicsUnit.Pixel)
                        End If
                        If ie0 >= 10 And ie0 <= 13 Then
                            ' A 12 by 38 sprite, with its top 19 pixels above the shot point.
                            g.DrawImage(PicSt5_Sfs0_1_Val00.Image,
                                                New Rectangle(New Point(ch_Teki1_1_C_R_V3_Val0_0_0_x(ie0, ie1) - 3 * 2, ch_Teki1_1_C_R_V3_Val0_0_0_y(ie0, ie1) - 9 * 2 - 1),
                                                              New Size(6 * 2, 19 * 2)),
                                                New Rectangle(New Point(0, 0),
                                                              New Size(6 * 2, 19 * 2)),
                                                GraphicsUnit.Pixel)
                        End If
                        If ie0 >= 14 And ie0 <= 17 Then
                            ' A 14 by 42 sprite centred on the shot point.
                            g.DrawImage(PicSt5_Sfs1_3_Val00.Image,
                                               New Rectangle(New Point(ch_Teki1_1_C_R_V3_Val0_0_0_x(ie0, ie1) - 7, ch_Teki1_1_C_R_V3_Val0_0_0_y(ie0, ie1) - 21),
                                                             New Size(14, 42)),
                                               New Rectangle(New Point(0, 0),
                                                             New Size(14, 42)),
                                               GraphicsUnit.Pixel)

                        End If
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next
        End If
    End Sub


    ''' <summary>
    ''' Resets all 65 rows of 80 slots in the C_L_V4 group. Each slot is parked at the off-field
    ''' point with zero speed, heading and step count, its flags are cleared, and every row counter
    ''' is zeroed. After this, PutTeki1_1_C_L_V4_Val0_0_0 finds every slot free.
    ''' </summary>
    Private Sub InitTeki1_1_C_L_V4_Val0_0_0()
        For ie0 As Integer = 0 To 64
            ' 空き要素 番号(0～) 
            For ie1 As Integer = 0 To 79
                ch_Teki1_1_C_L_V4_Val0_0_0_x(ie0, ie1) = B640 + 2550
                ch_Teki1_1_C_L_V4_Val0_0_0_y(ie0, ie1) = (B720 - 10) / 2
                ch_Teki1_1_C_L_V4_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_C_L_V4_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_C_L_V4_Val0_0_0_dr(ie0, ie1) = 0.0#
                ch_Teki1_1_C_L_V4_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_C_L_V4_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_C_L_V4_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_C_L_V4_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_C_L_V4_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_C_L_V4_Val0_0_0_active(ie0, ie1) = 0
            Next
            ch_Teki1_1_C_L_V4_Val0_0_0_cnt(ie0) = 0
        Next
    End Sub


    ''' <summary>
    ''' Arms one C_L_V4 slot. Only row 25 with m_Back_No 4 gets a start position. Its four 20-slot
    ''' bands sit on a 220-pixel circle around the point (Px − 30 − 1.4·Rt1_2 − 4.8·Rt1_3, Py + 55).
    ''' </summary>
    Private Sub PutTeki1_1_C_L_V4_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_C_L_V4_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 4 Then
                If Kazu0 = 25 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The band for slots 0 to 19 starts at angle 90 − 1.5·Rt1_2 degrees on the
                        ' circle. For example, Rt1_2 = 10 gives 75 degrees, about 57 pixels right
                        ' of the centre and 212 below it.
                        ch_Teki1_1_C_L_V4_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 - 45 - 1.4# * ch_Teki1_1_Rt1_2(Kazu0) - 4.8# * ch_Teki1_1_Rt1_3(Kazu0) + 25.0# + 20.0# + 220.0# * Math.Cos((90.0# - 1.5# * ch_Teki1_1_Rt1_2(Kazu0)) * Math.PI / 180.0#)
                        ch_Teki1_1_C_L_V4_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 + 156 + 220.0# * Math.Sin((90.0# - 1.5# * ch_Teki1_1_Rt1_2(Kazu0)) * Math.PI / 180.0#)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ' The band for slots 20 to 39 starts at 90 degrees, straight below the
                        ' centre at Py + 275.
                        ch_Teki1_1_C_L_V4_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 - 45 - 1.4# * ch_Teki1_1_Rt1_2(Kazu0) - 4.8# * ch_Teki1_1_Rt1_3(Kazu0) + 25.0# + 20.0# + 220.0# * Math.Cos(90 * Math.PI / 180.0#)
                        ch_Teki1_1_C_L_V4_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 + 156 + 220.0# * Math.Sin(90 * Math.PI / 180.0#)
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ' The bands for slots 40 to 59 and 60 to 79 mirror and then double the
                        ' first band's offset. With Rt1_2 = 10 they start at 105 and 120 degrees.
                        ch_Teki1_1_C_L_V4_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 - 45 - 1.4# * ch_Teki1_1_Rt1_2(Kazu0) - 4.8# * ch_Teki1_1_Rt1_3(Kazu0) + 25.0# + 20.0# + 220.0# * Math.Cos((90.0# + 1.5# * ch_Teki1_1_Rt1_2(Kazu0)) * Math.PI / 180.0#)
                        ch_Teki1_1_C_L_V4_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 + 156 + 220.0# * Math.Sin((90.0# + 1.5# * ch_Teki1_1_Rt1_2(Kazu0)) * Math.PI / 180.0#)
                    End If
                    If Kazu1 >= 60 And Kazu1 <= 79 Then
                        ch_Teki1_1_C_L_V4_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 - 45 - 1.4# * ch_Teki1_1_Rt1_2(Kazu0) - 4.8# * ch_Teki1_1_Rt1_3(Kazu0) + 25.0# + 20.0# + 220.0# * Math.Cos((90 + 3 * ch_Teki1_1_Rt1_2(Kazu0)) * Math.PI / 180.0#)
                        ch_Teki1_1_C_L_V4_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 + 156 + 220.0# * Math.Sin((90 + 3 * ch_Teki1_1_Rt1_2(Kazu0)) * Math.PI / 180.0#)
                    End If
                    ' Every band starts with a heading of 90 degrees, toward larger y.
                    ch_Teki1_1_C_L_V4_Val0_0_0_dr(Kazu0, Kazu1) = 90.0# * Math.PI / 180.0#
                End If
            End If
            If Kazu1 >= 0 And Kazu1 <= 79 Then
                ' The speed is 13 pixels per step on each axis, the same as the C_R_V3 group.
                ch_Teki1_1_C_L_V4_Val0_0_0_dx(Kazu0, Kazu1) = 13
                ch_Teki1_1_C_L_V4_Val0_0_0_dy(Kazu0, Kazu1) = 13
            End If
            ch_Teki1_1_C_L_V4_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V4_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ' As in the C_R_V3 Put, the active flag is written last, after every other field of
            ' the slot.
            ch_Teki1_1_C_L_V4_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_L_V4_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V4_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V4_Val0_0_0_active(Kazu0, Kazu1) = 1


        End If
    End Sub

    ''' <summary>
    ''' Fires when the row counter equals 5·i and arms one slot in each of the four bands: i, 20 +
    ''' i, 40 + i and 60 + i. For example, counter 10 arms slots 2, 22, 42 and 62.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_L_V4_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_L_V4_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_C_L_V4_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_L_V4_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_L_V4_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_C_L_V4_Val0_0_0(Kazu0, 60 + i)
        End If
    End Sub

    ''' <summary>
    ''' Same four-band arming, but it matches the counter at multiples of 3.
    ''' </summary>
    Private Sub SetPtn3Teki1_1_C_L_V4_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_L_V4_Val0_0_0_cnt(Kazu0) = 3 * i Then
            PutTeki1_1_C_L_V4_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_L_V4_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_L_V4_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_C_L_V4_Val0_0_0(Kazu0, 60 + i)
        End If
    End Sub

End Class
