' Runs a 65 by 40 grid of moving sprites for each of the Val3, Val4 and Val5 array sets. Row ie0
' picks the spawn point, the steering pattern and the image, and column ie1 0-19 versus 20-39
' picks the left or right mirrored half. For Val4, Init parks every slot and Set advances a
' per-row counter that calls Put to activate slot pairs. Move then steers each active slot through
' a timed pattern, steps it along its heading, parks it when it leaves a band, and tests it
' against a box around ch_Jiki1_1_Px/Py. Draw renders each active slot rotated to its heading, and
' both Move and Draw key their rows off m_Back_No.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps every active Val3 slot once per call. For m_Back_No 2 and 5, selected rows are steered
    ''' before moving; rows and backgrounds with no case keep their current heading. Angles come in
    ''' mirrored pairs around 270 degrees: 234 and 306 are 270 - 36 and 270 + 36, with opposite turn
    ''' signs for the two halves.
    ''' </summary>
    Private Sub MoveTeki1_1_BW_V2_Val3_0_0()
        Dim ie0, ie1 As Integer
        For ie0 = 0 To 64
            For ie1 = 0 To 39
                If ch_Teki1_1_BW_V2_Val3_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No = 2 Then
                        If ie0 >= 45 And ie0 <= 48 Then
                            ' The left half (ie1 0-19) gets negative turn rates and the right half
                            ' (ie1 20-39) gets positive ones, so the two streams curve away from
                            ' each other.
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val3_0_0(ie0, ie1, 234, -8.0#, -0.9#)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val3_0_0(ie0, ie1, 306, 8.0#, 0.9#)
                        End If
                        If ie0 = 53 Then
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val3_0_0(ie0, ie1, 242, -8.0#, -0.9#)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val3_0_0(ie0, ie1, 298, 8.0#, 0.9#)
                        End If
                        ' Unlike rows 53 and 55, row 54 gives both halves positive rates, so both
                        ' sides of this row curve the same way.
                        If ie0 = 54 Then
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val3_0_0(ie0, ie1, 242, 8.0#, 0.9#)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val3_0_0(ie0, ie1, 298, 8.0#, 0.9#)
                        End If
                        ' Row 55 is the reverse of row 54: both halves use negative rates.
                        If ie0 = 55 Then
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val3_0_0(ie0, ie1, 242, -8.0#, -0.9#)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val3_0_0(ie0, ie1, 298, -8.0#, -0.9#)
                        End If
                        If ie0 = 56 Then
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val3_0_0(ie0, ie1, 234, -8.0#, -0.9#)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val3_0_0(ie0, ie1, 306, 8.0#, 0.9#)
                        End If
                    End If
                    If m_Back_No = 5 Then
                        ' For background 5, rows 10 and 13 start at 250 and 290 degrees, which is
                        ' 270 minus and plus 20. Row 11 turns both halves positively and row 12
                        ' turns both negatively.
                        If ie0 = 10 Or ie0 = 13 Then
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val3_0_0(ie0, ie1, 250, -8.0#, -0.9#)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val3_0_0(ie0, ie1, 290, 8.0#, 0.9#)
                        End If
                        If ie0 = 11 Then
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val3_0_0(ie0, ie1, 250, 8.0#, 0.9#)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val3_0_0(ie0, ie1, 290, 8.0#, 0.9#)
                        End If
                        If ie0 = 12 Then
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val3_0_0(ie0, ie1, 250, -8.0#, -0.9#)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val3_0_0(ie0, ie1, 290, -8.0#, -0.9#)
                        End If
                    End If

                    ' The steering call above has already updated dr for this tick, so the step
                    ' uses the new heading. With dx equal to dy, the slot moves that distance
                    ' along dr; at 234 degrees and speed 14 this is about x -8.2, y -11.3.
                    ch_Teki1_1_BW_V2_Val3_0_0_x(ie0, ie1) += ch_Teki1_1_BW_V2_Val3_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_BW_V2_Val3_0_0_dr(ie0, ie1))
                    ch_Teki1_1_BW_V2_Val3_0_0_y(ie0, ie1) += ch_Teki1_1_BW_V2_Val3_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_BW_V2_Val3_0_0_dr(ie0, ie1))
                    ' Leaving the band x in (-330, B640 + WG * 2 + 330) or y in (-60, B720 + 60)
                    ' parks the slot at the same spot the Init routines use. It also marks the
                    ' slot inactive so Put can reuse it.
                    If ch_Teki1_1_BW_V2_Val3_0_0_x(ie0, ie1) <= -330.0# Or ch_Teki1_1_BW_V2_Val3_0_0_x(ie0, ie1) >= B640 + WG * 2 + 330 Or ch_Teki1_1_BW_V2_Val3_0_0_y(ie0, ie1) <= -60.0# Or ch_Teki1_1_BW_V2_Val3_0_0_y(ie0, ie1) >= B720 + 60 Then
                        ch_Teki1_1_BW_V2_Val3_0_0_x(ie0, ie1) = B640 + 2550
                        ch_Teki1_1_BW_V2_Val3_0_0_y(ie0, ie1) = (B720 - 10) / 2
                        ch_Teki1_1_BW_V2_Val3_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_BW_V2_Val3_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_BW_V2_Val3_0_0_active(ie0, ie1) = 0
                    End If
                    ' This runs in the same iteration even for a slot just parked above, so the
                    ' test then uses the parked coordinates.
                    If ch_Teki1_1_BW_V2_Val3_0_0_x(ie0, ie1) > 0.0# Then
                        ' The test applies while the ship is active and not yet hit. BonBon = 1
                        ' marks the ship as hit, and no later hit is tested until it is cleared.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 30 wide (Px+20 to Px+50) and 40 tall (Py+30 to
                            ' Py+70), and only the slot's point is tested, not its sprite size.
                            ' Example: with Px 100 and Py 200, a slot at (130, 250) hits, and one
                            ' at (151, 250) misses.
                            If ch_Teki1_1_BW_V2_Val3_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_BW_V2_Val3_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_BW_V2_Val3_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_BW_V2_Val3_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next ie1
        Next ie0
    End Sub

    ''' <summary>
    ''' Draws only the rows that Move steers for the current m_Back_No; an active slot in any other
    ''' row is not drawn. Each sprite is rotated about its own position by dr in degrees minus 90,
    ''' rounded by CInt, so dr = 270 degrees gives a 180 degree turn.
    ''' </summary>
    Private Sub DrawTeki1_1_BW_V2_Val3_0_0(ByVal CanvasWork As Bitmap)
        Dim ie0, ie1 As Integer
        If m_Back_No = 2 Then
            ie0 = 45
            ' Do...Loop While tests at the bottom, so starting at 45 this body runs for rows 45
            ' through 48.
            Do
                For ie1 = 0 To 39
                    If ch_Teki1_1_BW_V2_Val3_0_0_active(ie0, ie1) = 1 Then
                        Dim Bitmap_Teki_g As Graphics
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                        ' The pivot is the slot position, and the destination rectangle below is
                        ' offset by half its size, so the image turns about its centre.
                        myMatrix.RotateAt(CInt(-90.0# + ch_Teki1_1_BW_V2_Val3_0_0_dr(ie0, ie1) * 180.0# / Math.PI), New Point(ch_Teki1_1_BW_V2_Val3_0_0_x(ie0, ie1), ch_Teki1_1_BW_V2_Val3_0_0_y(ie0, ie1)))
                        ' A new Graphics and Matrix are made per sprite because each sprite needs
                        ' its own transform; both are disposed right after the draw.
                        Bitmap_Teki_g = Graphics.FromImage(CanvasWork)
                        Bitmap_Teki_g.Transform = myMatrix
                        Bitmap_Teki_g.DrawImage(PicSt2_Sfs0_8_Val00.Image, New Rectangle(New Point(ch_Teki1_1_BW_V2_Val3_0_0_x(ie0, ie1) - 10.0#, ch_Teki1_1_BW_V2_Val3_0_0_y(ie0, ie1) - 22.0#), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                        Bitmap_Teki_g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next ie1
                ie0 += 1
            Loop While ie0 <= 48
            ie0 = 53
            Do
                For ie1 = 0 To 39
                    If ch_Teki1_1_BW_V2_Val3_0_0_active(ie0, ie1) = 1 Then
                        Dim Bitmap_Teki_g As Graphics
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                        myMatrix.RotateAt(CInt(-90.0# + ch_Teki1_1_BW_V2_Val3_0_0_dr(ie0, ie1) * 180.0# / Math.PI), New Point(ch_Teki1_1_BW_V2_Val3_0_0_x(ie0, ie1), ch_Teki1_1_BW_V2_Val3_0_0_y(ie0, ie1)))
                        Bitmap_Teki_g = Graphics.FromImage(CanvasWork)
                        Bitmap_Teki_g.Transform = myMatrix
                        ' Rows 53-55 share an 18x46 image and row 56 uses a 22x50 one, each offset
                        ' by half its width and height to stay centred on the slot.
                        If ie0 >= 53 And ie0 <= 55 Then Bitmap_Teki_g.DrawImage(PicSt2_Sfs1_7_Val00.Image, New Rectangle(New Point(ch_Teki1_1_BW_V2_Val3_0_0_x(ie0, ie1) - 9.0#, ch_Teki1_1_BW_V2_Val3_0_0_y(ie0, ie1) - 23.0#), New Size(18, 46)), New Rectangle(New Point(0, 0), New Size(18, 46)), GraphicsUnit.Pixel)
                        If ie0 = 56 Then Bitmap_Teki_g.DrawImage(PicSt2_Fbs1_12_Val00.Image, New Rectangle(New Point(ch_Teki1_1_BW_V2_Val3_0_0_x(ie0, ie1) - 11.0#, ch_Teki1_1_BW_V2_Val3_0_0_y(ie0, ie1) - 25.0#), New Size(22, 50)), New Rectangle(New Point(0, 0), New Size(22, 50)), GraphicsUnit.Pixel)
                        Bitmap_Teki_g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next ie1
                ie0 += 1
            Loop While ie0 <= 56
        End If
        ' For background 5 only rows 10-13 are drawn, matching the rows Move steers there, with a
        ' 14x42 image.
        If m_Back_No = 5 Then
            ie0 = 10
            Do
                For ie1 = 0 To 39
                    If ch_Teki1_1_BW_V2_Val3_0_0_active(ie0, ie1) = 1 Then
                        Dim Bitmap_Teki_g As Graphics
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                        myMatrix.RotateAt(CInt(-90.0# + ch_Teki1_1_BW_V2_Val3_0_0_dr(ie0, ie1) * 180.0# / Math.PI), New Point(ch_Teki1_1_BW_V2_Val3_0_0_x(ie0, ie1), ch_Teki1_1_BW_V2_Val3_0_0_y(ie0, ie1)))
                        Bitmap_Teki_g = Graphics.FromImage(CanvasWork)
                        Bitmap_Teki_g.Transform = myMatrix
                        Bitmap_Teki_g.DrawImage(PicSt5_Sfs0_7_Val03.Image, New Rectangle(New Point(ch_Teki1_1_BW_V2_Val3_0_0_x(ie0, ie1) - 7.0#, ch_Teki1_1_BW_V2_Val3_0_0_y(ie0, ie1) - 21.0#), New Size(14, 42)), New Rectangle(New Point(0, 0), New Size(14, 42)), GraphicsUnit.Pixel)
                        Bitmap_Teki_g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next ie1
                ie0 += 1
            Loop While ie0 <= 13
        End If
    End Sub

    ''' <summary>
    ''' Parks all 65 x 40 slots to the right at x = B640 + 2550 and vertically at (B720 - 10) / 2,
    ''' with zero speed. It also clears each row's fire counter.
    ''' </summary>
    Private Sub InitTeki1_1_BW_V2_Val4_0_0()
        Dim ie0, ie1 As Integer
        For ie0 = 0 To 64
            For ie1 = 0 To 39
                ch_Teki1_1_BW_V2_Val4_0_0_x(ie0, ie1) = B640 + 2550
                ch_Teki1_1_BW_V2_Val4_0_0_y(ie0, ie1) = (B720 - 10) / 2
                ch_Teki1_1_BW_V2_Val4_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val4_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val4_0_0_dr(ie0, ie1) = 0.0#
                ch_Teki1_1_BW_V2_Val4_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val4_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val4_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val4_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val4_0_0_bonbon_cnt(ie0, ie1) = 0
                ' Zeroing active is what lets Put accept every slot after Init.
                ch_Teki1_1_BW_V2_Val4_0_0_active(ie0, ie1) = 0
            Next ie1
            ' Because Set increments before it tests, the next Set call for this row sees 1.
            ch_Teki1_1_BW_V2_Val4_0_0_cnt(ie0) = 0
        Next ie0
    End Sub

    ''' <summary>
    ''' Activates one Val4 slot only if it is inactive; a call for an active slot does nothing, so
    ''' it never restarts a moving slot. Position is set only for m_Back_No 2 and rows 45-48 and
    ''' 53-56; elsewhere the slot becomes active at whatever x and y it already held.
    ''' </summary>
    Private Sub PutTeki1_1_BW_V2_Val4_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_BW_V2_Val4_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 2 Then
                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' With all Rt1 terms zero, the left half spawns at Px - 41 and the right
                        ' half at Px - 13 + 28 + 56 = Px + 71, both at Py - 133. Larger Rt1 values
                        ' push the two halves further apart.
                        ch_Teki1_1_BW_V2_Val4_0_0_x(Kazu0, Kazu1) = _
                            ch_Teki1_1_Px(Kazu0) - 13 - 28 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) - 7 * ch_Teki1_1_Rt1_4(Kazu0)
                        ch_Teki1_1_BW_V2_Val4_0_0_y(Kazu0, Kazu1) = _
                            ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 - 67
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val4_0_0_x(Kazu0, Kazu1) = _
                            ch_Teki1_1_Px(Kazu0) - 13 + 28 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 7 * ch_Teki1_1_Rt1_4(Kazu0) + 56
                        ch_Teki1_1_BW_V2_Val4_0_0_y(Kazu0, Kazu1) = _
                            ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 - 67
                    End If
                End If
                If Kazu0 >= 53 And Kazu0 <= 55 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' With all Rt1 terms zero, rows 53-55 spawn at Px - 61 on the left and Px
                        ' + 91 on the right, both at Py - 187.
                        ch_Teki1_1_BW_V2_Val4_0_0_x(Kazu0, Kazu1) = _
                            ch_Teki1_1_Px(Kazu0) - 18 - 33 - 1.4 * ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) - 10
                        ch_Teki1_1_BW_V2_Val4_0_0_y(Kazu0, Kazu1) = _
                            ch_Teki1_1_Py(Kazu0) - 10 - 37 - 26 - 114
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val4_0_0_x(Kazu0, Kazu1) = _
                            ch_Teki1_1_Px(Kazu0) - 18 + 33 + 1.4 * ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 10 + 66
                        ch_Teki1_1_BW_V2_Val4_0_0_y(Kazu0, Kazu1) = _
                            ch_Teki1_1_Py(Kazu0) - 10 - 37 - 26 - 114
                    End If
                End If
                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' With all Rt1 terms zero, row 56 spawns at Px - 128 on the left and Px +
                        ' 158 on the right, both at Py - 277.
                        ch_Teki1_1_BW_V2_Val4_0_0_x(Kazu0, Kazu1) = _
                            ch_Teki1_1_Px(Kazu0) - 32 - 47 - 2.8 * ch_Teki1_1_Rt1_2(Kazu0) - 2.0# * ch_Teki1_1_Rt1_3(Kazu0) - 49
                        ch_Teki1_1_BW_V2_Val4_0_0_y(Kazu0, Kazu1) = _
                            ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - 195
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val4_0_0_x(Kazu0, Kazu1) = _
                            ch_Teki1_1_Px(Kazu0) - 32 + 47 + 2.8 * ch_Teki1_1_Rt1_2(Kazu0) + 2.0# * ch_Teki1_1_Rt1_3(Kazu0) + 49 + 94
                        ch_Teki1_1_BW_V2_Val4_0_0_y(Kazu0, Kazu1) = _
                            ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - 195
                    End If
                End If
            End If
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ' Equal dx and dy make each Move step 14 units long in the direction dr.
                ch_Teki1_1_BW_V2_Val4_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_BW_V2_Val4_0_0_dy(Kazu0, Kazu1) = 14
            End If
            ' The 270 degree heading lasts only until the first Move call, where the steering
            ' pattern replaces it. For a row Move does not steer, it stays, and with sin = -1 the
            ' slot then rises 14 per step.
            If Kazu1 >= 0 And Kazu1 <= 39 Then ch_Teki1_1_BW_V2_Val4_0_0_dr(Kazu0, Kazu1) = Math.PI * 270.0# / 180.0#
            ch_Teki1_1_BW_V2_Val4_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val4_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val4_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_V2_Val4_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val4_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Active is set last; Move and Draw act only on slots where it is 1.
            ch_Teki1_1_BW_V2_Val4_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Fires slot i and its mirror 20 + i when the row counter equals 5 * i. For example, a count
    ''' of 5 fires slots 1 and 21, and a count of 75 fires slots 15 and 35.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_BW_V2_Val4_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_BW_V2_Val4_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_BW_V2_Val4_0_0(Kazu0, i)
            PutTeki1_1_BW_V2_Val4_0_0(Kazu0, 20 + i)
        End If
    End Sub

    ''' <summary>
    ''' Same as the 5-tick version but spaced 4 ticks apart: a count of 8 fires slots 2 and 22.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_BW_V2_Val4_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_BW_V2_Val4_0_0_cnt(Kazu0) = 4 * i Then
            PutTeki1_1_BW_V2_Val4_0_0(Kazu0, i)
            PutTeki1_1_BW_V2_Val4_0_0(Kazu0, 20 + i)
        End If
    End Sub

    ''' <summary>
    ''' Advances this row's counter once per call and then offers it to all 20 pair checks. In the
    ''' steered rows the counter runs 1 to 76 and then drops to 0; in other rows or backgrounds it
    ''' only grows.
    ''' </summary>
    Private Sub SetTeki1_1_BW_V2_Val4_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer

        ch_Teki1_1_BW_V2_Val4_0_0_cnt(Kazu0) += 1

        If m_Back_No = 2 Then
            If (Kazu0 >= 45 And Kazu0 <= 48) Or (Kazu0 >= 53 And Kazu0 <= 56) Then
                For i = 0 To 19
                    SetPtn5Teki1_1_BW_V2_Val4_0_0(Kazu0, i)
                Next i
                ' The reset comes after the spawn checks, so the count of 76 is still offered to
                ' them first. No i gives 5 * i = 76, so nothing fires then.
                If ch_Teki1_1_BW_V2_Val4_0_0_cnt(Kazu0) >= 60 + 15 + 1 Then
                    ch_Teki1_1_BW_V2_Val4_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' drt counts calls for this slot. Calls 1-3 set the heading outright to KakuDo0 degrees. Calls
    ''' 4-23 add KakuDo1 each, so 20 calls at -8 add -160 degrees. Calls 24-400 add KakuDo2 each, so
    ''' 377 calls at -0.9 add -339.3 degrees.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_BW_V2_Val4_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_BW_V2_Val4_0_0_drt(ie0, ie1) += 1
        ' Example: with a start of 266 and a rate of -8, the heading is 266 after call 3 and 266 -
        ' 160 = 106 after call 23.
        If ch_Teki1_1_BW_V2_Val4_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_V2_Val4_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_BW_V2_Val4_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180.0#
        End If
        If ch_Teki1_1_BW_V2_Val4_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_V2_Val4_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_BW_V2_Val4_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180.0#
        End If
        If ch_Teki1_1_BW_V2_Val4_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_V2_Val4_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_BW_V2_Val4_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180.0#
        End If
        ' At call 401 no angle branch applies, so the heading holds for that call; drt goes to 0,
        ' and the next call sets the angle outright again.
        If ch_Teki1_1_BW_V2_Val4_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_BW_V2_Val4_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Steps every active Val4 slot, with steering only for m_Back_No 2. Start angles sit closer to
    ''' 270 than in Val3: 266 and 274 are 270 minus and plus 4, and 258 and 282 are minus and plus
    ''' 12.
    ''' </summary>
    Private Sub MoveTeki1_1_BW_V2_Val4_0_0()
        Dim ie0, ie1 As Integer
        For ie0 = 0 To 64
            For ie1 = 0 To 39
                If ch_Teki1_1_BW_V2_Val4_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No = 2 Then
                        If ie0 >= 45 And ie0 <= 48 Then
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val4_0_0(ie0, ie1, 266, -8.0#, -0.9#)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val4_0_0(ie0, ie1, 274, 8.0#, 0.9#)
                        End If
                        If ie0 = 53 Then
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val4_0_0(ie0, ie1, 258, -8.0#, -0.9#)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val4_0_0(ie0, ie1, 282, 8.0#, 0.9#)
                        End If
                        If ie0 = 54 Then
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val4_0_0(ie0, ie1, 258, 8.0#, 0.9#)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val4_0_0(ie0, ie1, 282, 8.0#, 0.9#)
                        End If
                        If ie0 = 55 Then
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val4_0_0(ie0, ie1, 258, -8.0#, -0.9#)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val4_0_0(ie0, ie1, 282, -8.0#, -0.9#)
                        End If
                        If ie0 = 56 Then
                            ' Row 56 reuses the 266/274 pair from rows 45-48, with the same
                            ' mirrored turn signs.
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_BW_V2_Val4_0_0(ie0, ie1, 266, -8.0#, -0.9#)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_BW_V2_Val4_0_0(ie0, ie1, 274, 8.0#, 0.9#)
                        End If
                    End If

                    ' Steering has already run above, so on a slot's first call the heading set by
                    ' Put is replaced before this step.
                    ch_Teki1_1_BW_V2_Val4_0_0_x(ie0, ie1) += ch_Teki1_1_BW_V2_Val4_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_BW_V2_Val4_0_0_dr(ie0, ie1))
                    ch_Teki1_1_BW_V2_Val4_0_0_y(ie0, ie1) += ch_Teki1_1_BW_V2_Val4_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_BW_V2_Val4_0_0_dr(ie0, ie1))
                    ' Same band as Val3: a slot past x -330, x B640 + WG * 2 + 330, y -60 or y
                    ' B720 + 60 is parked at the Init position and made inactive.
                    If ch_Teki1_1_BW_V2_Val4_0_0_x(ie0, ie1) <= -330.0# Or ch_Teki1_1_BW_V2_Val4_0_0_x(ie0, ie1) >= B640 + WG * 2 + 330 Or ch_Teki1_1_BW_V2_Val4_0_0_y(ie0, ie1) <= -60.0# Or ch_Teki1_1_BW_V2_Val4_0_0_y(ie0, ie1) >= B720 + 60 Then
                        ch_Teki1_1_BW_V2_Val4_0_0_x(ie0, ie1) = B640 + 2550
                        ch_Teki1_1_BW_V2_Val4_0_0_y(ie0, ie1) = (B720 - 10) / 2
                        ch_Teki1_1_BW_V2_Val4_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_BW_V2_Val4_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_BW_V2_Val4_0_0_active(ie0, ie1) = 0
                    End If
                    ' The point-in-box hit test uses the same 30 by 40 box as Val3, offset from
                    ' ch_Jiki1_1_Px/Py, and runs only while ch_Jiki1_1_BonBon is 0.
                    If ch_Teki1_1_BW_V2_Val4_0_0_x(ie0, ie1) > 0.0# Then
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_BW_V2_Val4_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_BW_V2_Val4_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_BW_V2_Val4_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_BW_V2_Val4_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next ie1
        Next ie0
    End Sub

    ''' <summary>
    ''' Draws Val4 slots for m_Back_No 2 only, with the same per-row images and centring as Val3.
    ''' There is no background 5 branch, which matches Move steering Val4 only for background 2.
    ''' </summary>
    Private Sub DrawTeki1_1_BW_V2_Val4_0_0(ByVal CanvasWork As Bitmap)
        Dim ie0, ie1 As Integer
        If m_Back_No = 2 Then
            ie0 = 45
            Do
                For ie1 = 0 To 39
                    If ch_Teki1_1_BW_V2_Val4_0_0_active(ie0, ie1) = 1 Then
                        Dim Bitmap_Teki_g As Graphics
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                        myMatrix.RotateAt(CInt(-90.0# + ch_Teki1_1_BW_V2_Val4_0_0_dr(ie0, ie1) * 180.0# / Math.PI), New Point(ch_Teki1_1_BW_V2_Val4_0_0_x(ie0, ie1), ch_Teki1_1_BW_V2_Val4_0_0_y(ie0, ie1)))
                        Bitmap_Teki_g = Graphics.FromImage(CanvasWork)
                        Bitmap_Teki_g.Transform = myMatrix
                        Bitmap_Teki_g.DrawImage(PicSt2_Sfs0_8_Val00.Image, New Rectangle(New Point(ch_Teki1_1_BW_V2_Val4_0_0_x(ie0, ie1) - 10.0#, ch_Teki1_1_BW_V2_Val4_0_0_y(ie0, ie1) - 22.0#), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                        Bitmap_Teki_g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next ie1
                ie0 += 1
            Loop While ie0 <= 48
            ie0 = 53
            Do
                For ie1 = 0 To 39
                    If ch_Teki1_1_BW_V2_Val4_0_0_active(ie0, ie1) = 1 Then
                        Dim Bitmap_Teki_g As Graphics
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                        ' The rotation is the heading in degrees minus 90, turned about the slot
                        ' position, which is also the centre of the destination rectangle.
                        myMatrix.RotateAt(CInt(-90.0# + ch_Teki1_1_BW_V2_Val4_0_0_dr(ie0, ie1) * 180.0# / Math.PI), New Point(ch_Teki1_1_BW_V2_Val4_0_0_x(ie0, ie1), ch_Teki1_1_BW_V2_Val4_0_0_y(ie0, ie1)))
                        Bitmap_Teki_g = Graphics.FromImage(CanvasWork)
                        Bitmap_Teki_g.Transform = myMatrix
                        If ie0 >= 53 And ie0 <= 55 Then Bitmap_Teki_g.DrawImage(PicSt2_Sfs1_7_Val00.Image, New Rectangle(New Point(ch_Teki1_1_BW_V2_Val4_0_0_x(ie0, ie1) - 9.0#, ch_Teki1_1_BW_V2_Val4_0_0_y(ie0, ie1) - 23.0#), New Size(18, 46)), New Rectangle(New Point(0, 0), New Size(18, 46)), GraphicsUnit.Pixel)
                        If ie0 = 56 Then Bitmap_Teki_g.DrawImage(PicSt2_Fbs1_12_Val00.Image, New Rectangle(New Point(ch_Teki1_1_BW_V2_Val4_0_0_x(ie0, ie1) - 11.0#, ch_Teki1_1_BW_V2_Val4_0_0_y(ie0, ie1) - 25.0#), New Size(22, 50)), New Rectangle(New Point(0, 0), New Size(22, 50)), GraphicsUnit.Pixel)
                        Bitmap_Teki_g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next ie1
                ie0 += 1
            Loop While ie0 <= 56
        End If
    End Sub

    ''' <summary>
    ''' Parks every Val5 slot at the same off-grid spot as the Val4 Init, with zero speed and
    ''' timers, all slots inactive and every row counter cleared.
    ''' </summary>
    Private Sub InitTeki1_1_BW_V2_Val5_0_0()
        Dim ie0, ie1 As Integer
        For ie0 = 0 To 64
            For ie1 = 0 To 39
                ch_Teki1_1_BW_V2_Val5_0_0_x(ie0, ie1) = B640 + 2550
                ch_Teki1_1_BW_V2_Val5_0_0_y(ie0, ie1) = (B720 - 10) / 2
                ch_Teki1_1_BW_V2_Val5_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val5_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val5_0_0_dr(ie0, ie1) = 0.0#
                ch_Teki1_1_BW_V2_Val5_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val5_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val5_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val5_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val5_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val5_0_0_active(ie0, ie1) = 0
            Next ie1
            ch_Teki1_1_BW_V2_Val5_0_0_cnt(ie0) = 0
        Next ie0
    End Sub

End Class
