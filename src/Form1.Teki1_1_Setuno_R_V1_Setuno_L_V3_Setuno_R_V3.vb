' Fires and animates bullet streams from enemy slot 56. Each stream is kept in parallel
' two-dimensional arrays, indexed by enemy slot (0 to 64) and bullet slot, plus a per-enemy tick
' counter. A Set routine is called once per tick and advances that counter; whenever the counter
' lands on a multiple of 5, it has Put activate bullet slots on an arc around the enemy, with a
' heading taken from ch_Teki1_1_Rt1_10. Move then steps each active bullet along its heading,
' parks bullets that leave the play area and flags a player hit. Draw paints the stage's active
' bullets rotated to their heading, and the Init routines park and zero a stream.
Partial Public Class Form1
    Inherits Form
    '-------------------------------------------------------------------------------
    Private Sub PutTeki1_1_Setuno_R_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' A slot is only launched while it is free, so a bullet in flight keeps its state until
        ' Move frees it.
        If (ch_Teki1_1_Setuno_R_V1_Val1_0_0_active(Kazu0, Kazu1) = 0) Then
            ' Position and heading are only computed for stage 5 and enemy 56; the speed and flag
            ' fields below are set for any free slot.
            If (m_Back_No = 5) Then
                If (Kazu0 = 56) Then
                    ' The spawn point lies on an ellipse (120 across, 80 down) around an offset
                    ' from the enemy's position, at an angle of 90 + 1.1 * Rt1_10 degrees. With
                    ' Rt1_10 = 0 the cosine is 0, so x = Px + 50 + 1.1 * Rt1_2 + 1.5 * Rt1_3.
                    ch_Teki1_1_Setuno_R_V1_Val1_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 20 + 35) + 1.1 * ch_Teki1_1_Rt1_2(Kazu0) + 1.5 * ch_Teki1_1_Rt1_3(Kazu0) + 35 + 120 * Math.Cos(((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180)
                    ' The constants sum to -73. With Rt1_10 = 0 the sine is 1, so the spawn y is
                    ' Py + 7.
                    ch_Teki1_1_Setuno_R_V1_Val1_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 20 - 24 - 84 - 25 + 80) + 80 * Math.Sin(((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180)
                    If (Kazu1 >= 0 And Kazu1 <= 10 * 2 - 1) Then
                        ' The heading uses the same angle as the spawn point, so the bullet flies
                        ' outward along that radius; 90 degrees is straight down the screen,
                        ' because y grows downward.
                        ch_Teki1_1_Setuno_R_V1_Val1_0_0_dr(Kazu0, Kazu1) = ((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180
                    End If
                End If
            End If
            ' Equal dx and dy make each Move call a 9-pixel step along the heading.
            ch_Teki1_1_Setuno_R_V1_Val1_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_R_V1_Val1_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_R_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Setuno_R_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V1_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' This is an alternative pacing: slot i fires when the counter equals 4 * i, e.g. slot 5 at
    ''' count 20.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Setuno_R_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_Setuno_R_V1_Val1_0_0_cnt(Kazu0) = i + 3 * i) Then
            PutTeki1_1_Setuno_R_V1_Val1_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Slot i fires when the counter equals 5 * i, e.g. slot 3 at count 15, so at most one slot
    ''' matches any count.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_Setuno_R_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_Setuno_R_V1_Val1_0_0_cnt(Kazu0) = 5 * i) Then
            PutTeki1_1_Setuno_R_V1_Val1_0_0(Kazu0, i)
        End If
    End Sub
    Private Sub SetTeki1_1_Setuno_R_V1_Val1_0_0(ByVal Kazu0 As Integer)
        ' The counter is advanced before the checks, so after a reset the pattern is tested
        ' against counts starting at 1.
        ch_Teki1_1_Setuno_R_V1_Val1_0_0_cnt(Kazu0) += 1
        If (m_Back_No = 5) Then
            If (Kazu0 = 56) Then
                ' Every slot index is tested each tick, and only the one whose multiple of 5
                ' matches the current count launches.
                For i As Integer = 0 To 10 * 2 - 1
                    SetPtn5Teki1_1_Setuno_R_V1_Val1_0_0(Kazu0, i)
                Next
                ' Resetting after the loop lets slot 19 (count 95) fire before the count wraps, so
                ' the volley repeats every 95 calls.
                If (ch_Teki1_1_Setuno_R_V1_Val1_0_0_cnt(Kazu0) >= 95) Then
                    ch_Teki1_1_Setuno_R_V1_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs without a stage check, stepping active bullets in all 65 enemy rows rather than only
    ''' row 56.
    ''' </summary>
    Private Sub MoveTeki1_1_Setuno_R_V1_Val1_0_0()
        For j As Integer = 0 To 64
            For i As Integer = 0 To 10 * 2 - 1
                If (ch_Teki1_1_Setuno_R_V1_Val1_0_0_active(j, i) = 1) Then
                    ' x and y advance by dx * cos(dr) and dy * sin(dr); with dr at 90 degrees and
                    ' speed 9, a bullet moves 9 pixels down per call.
                    ch_Teki1_1_Setuno_R_V1_Val1_0_0_x(j, i) += ch_Teki1_1_Setuno_R_V1_Val1_0_0_dx(j, i) * Math.Cos(ch_Teki1_1_Setuno_R_V1_Val1_0_0_dr(j, i))
                    ch_Teki1_1_Setuno_R_V1_Val1_0_0_y(j, i) += ch_Teki1_1_Setuno_R_V1_Val1_0_0_dy(j, i) * Math.Sin(ch_Teki1_1_Setuno_R_V1_Val1_0_0_dr(j, i))
                    ' The freeing bounds reach 130 pixels beyond the left edge and beyond B640
                    ' plus two WG on the right, and 60 pixels beyond the top and bottom.
                    If (ch_Teki1_1_Setuno_R_V1_Val1_0_0_x(j, i) <= -130 Or ch_Teki1_1_Setuno_R_V1_Val1_0_0_x(j, i) >= B640 + WG * 2 + 130 Or ch_Teki1_1_Setuno_R_V1_Val1_0_0_y(j, i) <= -60 Or ch_Teki1_1_Setuno_R_V1_Val1_0_0_y(j, i) >= B720 + 60) Then
                        ' A freed bullet is parked far to the right with zero speed, the same
                        ' state that Init gives unused slots.
                        ch_Teki1_1_Setuno_R_V1_Val1_0_0_x(j, i) = B640 + 2550
                        ch_Teki1_1_Setuno_R_V1_Val1_0_0_y(j, i) = (B720 - 10) / 2
                        ch_Teki1_1_Setuno_R_V1_Val1_0_0_dx(j, i) = 0
                        ch_Teki1_1_Setuno_R_V1_Val1_0_0_dy(j, i) = 0
                        ch_Teki1_1_Setuno_R_V1_Val1_0_0_active(j, i) = 0
                    End If
                    ' A hit counts while the ship is active and not yet exploded.
                    If (ch_Teki1_1_Setuno_R_V1_Val1_0_0_x(j, i) > 0 And (ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0)) Then
                        ' The hit box is 30 pixels wide (Px + 20 to Px + 50) and 40 tall (Py + 30
                        ' to Py + 70). For example, with the player at (100, 200), a bullet at
                        ' (130, 250) sets BonBon.
                        If (ch_Teki1_1_Setuno_R_V1_Val1_0_0_x(j, i) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Setuno_R_V1_Val1_0_0_x(j, i) <= ch_Jiki1_1_Px + 50) Then
                            If (ch_Teki1_1_Setuno_R_V1_Val1_0_0_y(j, i) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Setuno_R_V1_Val1_0_0_y(j, i) <= ch_Jiki1_1_Py + 70) Then
                                ' Once BonBon is set, the BonBon = 0 test above stops any later
                                ' bullet from flagging the hit again.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Only enemy 56's row is drawn, and only on stage 5.
    ''' </summary>
    Private Sub DrawTeki1_1_Setuno_R_V1_Val1_0_0(ByVal CanvasWork As Bitmap)
        If (m_Back_No = 5) Then
            For j As Integer = 56 To 56
                For i As Integer = 0 To 10 * 2 - 1
                    If (ch_Teki1_1_Setuno_R_V1_Val1_0_0_active(j, i) = 1) Then
                        Dim ma As New System.Drawing.Drawing2D.Matrix()
                        ' The rotation is the heading minus 90 degrees, so a downward heading
                        ' draws the image unrotated. CInt rounds the angle to whole degrees, and
                        ' the pivot is the bullet's own position.
                        ma.RotateAt(CInt(-90 + ch_Teki1_1_Setuno_R_V1_Val1_0_0_dr(j, i) * 180 / Math.PI), New Point(ch_Teki1_1_Setuno_R_V1_Val1_0_0_x(j, i), ch_Teki1_1_Setuno_R_V1_Val1_0_0_y(j, i)))
                        ' A new Graphics is made and disposed for each bullet, so each transform
                        ' applies to one sprite only.
                        Dim gfx As Graphics = Graphics.FromImage(CanvasWork)
                        gfx.Transform = ma
                        ' The 18 by 40 source image is drawn centred on (x, y), with its top-left
                        ' corner at x - 9, y - 20.
                        gfx.DrawImage(PicSt5_Fbs4_5_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Setuno_R_V1_Val1_0_0_x(j, i) - 18 / 2, ch_Teki1_1_Setuno_R_V1_Val1_0_0_y(j, i) - 40 / 2), New Size(18, 40)), New Rectangle(New Point(0, 0), New Size(18, 40)), GraphicsUnit.Pixel)
                        gfx.Dispose()
                        ma.Dispose()
                    End If
                Next
            Next
        End If
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub InitTeki1_1_Setuno_R_V1_Val2_0_0()
        ' Resets all 65 enemy rows and 20 slots: bullets are parked far to the right, speeds,
        ' heading and flags are zeroed, and every slot is freed.
        For j As Integer = 0 To 64
            For i As Integer = 0 To 10 * 2 - 1
                ch_Teki1_1_Setuno_R_V1_Val2_0_0_x(j, i) = B640 + 2550
                ch_Teki1_1_Setuno_R_V1_Val2_0_0_y(j, i) = (B720 - 10) / 2
                ch_Teki1_1_Setuno_R_V1_Val2_0_0_dx(j, i) = 0
                ch_Teki1_1_Setuno_R_V1_Val2_0_0_dy(j, i) = 0
                ch_Teki1_1_Setuno_R_V1_Val2_0_0_dr(j, i) = 0
                ch_Teki1_1_Setuno_R_V1_Val2_0_0_drt(j, i) = 0
                ch_Teki1_1_Setuno_R_V1_Val2_0_0_acnt(j, i) = 0
                ch_Teki1_1_Setuno_R_V1_Val2_0_0_stf(j, i) = 0
                ch_Teki1_1_Setuno_R_V1_Val2_0_0_bonbon(j, i) = 0
                ch_Teki1_1_Setuno_R_V1_Val2_0_0_bonbon_cnt(j, i) = 0
                ch_Teki1_1_Setuno_R_V1_Val2_0_0_active(j, i) = 0
            Next
            ' Zeroing the counter restarts the launch cycle, so the next Set call tests count 1.
            ch_Teki1_1_Setuno_R_V1_Val2_0_0_cnt(j) = 0
        Next
    End Sub
    Private Sub PutTeki1_1_Setuno_R_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_Setuno_R_V1_Val2_0_0_active(Kazu0, Kazu1) = 0) Then
            If (m_Back_No = 5) Then
                If (Kazu0 = 56) Then
                    ' Uses the same arc scheme as the first stream, but with a circle of radius
                    ' 70, half the angle rate (0.5 * Rt1_10) and a 3.4 weight on Rt1_3. With
                    ' Rt1_10 = 0, x = Px + 50 + 1.1 * Rt1_2 + 3.4 * Rt1_3.
                    ch_Teki1_1_Setuno_R_V1_Val2_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 20 + 35) + 1.1 * ch_Teki1_1_Rt1_2(Kazu0) + 3.4 * ch_Teki1_1_Rt1_3(Kazu0) + 35 + 70 * Math.Cos(((90 + 0.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180)
                    ' The constants sum to -58, so with Rt1_10 = 0 the spawn y is Py + 12.
                    ch_Teki1_1_Setuno_R_V1_Val2_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 20 - 24 - 84 + 70) + 70 * Math.Sin(((90 + 0.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180)
                    If (Kazu1 >= 0 And Kazu1 <= 10 * 2 - 1) Then
                        ' The heading shares the spawn angle, so as Rt1_10 changes this stream
                        ' turns at half the rate of the first stream.
                        ch_Teki1_1_Setuno_R_V1_Val2_0_0_dr(Kazu0, Kazu1) = ((90 + 0.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180
                    End If
                End If
            End If
            ch_Teki1_1_Setuno_R_V1_Val2_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_R_V1_Val2_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_R_V1_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V1_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V1_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Setuno_R_V1_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V1_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V1_Val2_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    Private Sub SetPtn1Teki1_1_Setuno_R_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_Setuno_R_V1_Val2_0_0_cnt(Kazu0) = i + 3 * i) Then
            PutTeki1_1_Setuno_R_V1_Val2_0_0(Kazu0, i)
        End If
    End Sub
    Private Sub SetPtn5Teki1_1_Setuno_R_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_Setuno_R_V1_Val2_0_0_cnt(Kazu0) = 5 * i) Then
            PutTeki1_1_Setuno_R_V1_Val2_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same 5-count pacing and 95-call cycle as the first stream, on stage 5 only.
    ''' </summary>
    Private Sub SetTeki1_1_Setuno_R_V1_Val2_0_0(ByVal Kazu0 As Integer)
        ch_Teki1_1_Setuno_R_V1_Val2_0_0_cnt(Kazu0) += 1
        If (m_Back_No = 5) Then
            If (Kazu0 = 56) Then
                For i As Integer = 0 To 10 * 2 - 1
                    SetPtn5Teki1_1_Setuno_R_V1_Val2_0_0(Kazu0, i)
                Next
                If (ch_Teki1_1_Setuno_R_V1_Val2_0_0_cnt(Kazu0) >= 95) Then
                    ch_Teki1_1_Setuno_R_V1_Val2_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stepping, parking and the hit box match the first stream, applied to this stream's own
    ''' arrays.
    ''' </summary>
    Private Sub MoveTeki1_1_Setuno_R_V1_Val2_0_0()
        For j As Integer = 0 To 64
            For i As Integer = 0 To 10 * 2 - 1
                If (ch_Teki1_1_Setuno_R_V1_Val2_0_0_active(j, i) = 1) Then
                    ch_Teki1_1_Setuno_R_V1_Val2_0_0_x(j, i) += ch_Teki1_1_Setuno_R_V1_Val2_0_0_dx(j, i) * Math.Cos(ch_Teki1_1_Setuno_R_V1_Val2_0_0_dr(j, i))
                    ch_Teki1_1_Setuno_R_V1_Val2_0_0_y(j, i) += ch_Teki1_1_Setuno_R_V1_Val2_0_0_dy(j, i) * Math.Sin(ch_Teki1_1_Setuno_R_V1_Val2_0_0_dr(j, i))
                    If (ch_Teki1_1_Setuno_R_V1_Val2_0_0_x(j, i) <= -130 Or ch_Teki1_1_Setuno_R_V1_Val2_0_0_x(j, i) >= B640 + WG * 2 + 130 Or ch_Teki1_1_Setuno_R_V1_Val2_0_0_y(j, i) <= -60 Or ch_Teki1_1_Setuno_R_V1_Val2_0_0_y(j, i) >= B720 + 60) Then
                        ch_Teki1_1_Setuno_R_V1_Val2_0_0_x(j, i) = B640 + 2550
                        ch_Teki1_1_Setuno_R_V1_Val2_0_0_y(j, i) = (B720 - 10) / 2
                        ch_Teki1_1_Setuno_R_V1_Val2_0_0_dx(j, i) = 0
                        ch_Teki1_1_Setuno_R_V1_Val2_0_0_dy(j, i) = 0
                        ch_Teki1_1_Setuno_R_V1_Val2_0_0_active(j, i) = 0
                    End If
                    If (ch_Teki1_1_Setuno_R_V1_Val2_0_0_x(j, i) > 0 And (ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0)) Then
                        If (ch_Teki1_1_Setuno_R_V1_Val2_0_0_x(j, i) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Setuno_R_V1_Val2_0_0_x(j, i) <= ch_Jiki1_1_Px + 50) Then
                            If (ch_Teki1_1_Setuno_R_V1_Val2_0_0_y(j, i) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Setuno_R_V1_Val2_0_0_y(j, i) <= ch_Jiki1_1_Py + 70) Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    Private Sub DrawTeki1_1_Setuno_R_V1_Val2_0_0(ByVal CanvasWork As Bitmap)
        If (m_Back_No = 5) Then
            For j As Integer = 56 To 56
                For i As Integer = 0 To 10 * 2 - 1
                    If (ch_Teki1_1_Setuno_R_V1_Val2_0_0_active(j, i) = 1) Then
                        Dim ma As New System.Drawing.Drawing2D.Matrix()
                        ma.RotateAt(CInt(-90 + ch_Teki1_1_Setuno_R_V1_Val2_0_0_dr(j, i) * 180 / Math.PI), New Point(ch_Teki1_1_Setuno_R_V1_Val2_0_0_x(j, i), ch_Teki1_1_Setuno_R_V1_Val2_0_0_y(j, i)))
                        Dim gfx As Graphics = Graphics.FromImage(CanvasWork)
                        gfx.Transform = ma
                        ' The 12 by 40 image is drawn centred on (x, y), with its top-left corner
                        ' at x - 6, y - 20.
                        gfx.DrawImage(PicSt5_Fbs4_4_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Setuno_R_V1_Val2_0_0_x(j, i) - 12 / 2, ch_Teki1_1_Setuno_R_V1_Val2_0_0_y(j, i) - 40 / 2), New Size(12, 40)), New Rectangle(New Point(0, 0), New Size(12, 40)), GraphicsUnit.Pixel)
                        gfx.Dispose()
                        ma.Dispose()
                    End If
                Next
            Next
        End If
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub InitTeki1_1_Setuno_L_V3_Val0_0_0()
        ' This stream has 60 slots per enemy, in three bands of 20 that the pattern below fills
        ' together.
        For j As Integer = 0 To 64
            For i As Integer = 0 To 30 * 2 - 1
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(j, i) = B640 + 2550
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(j, i) = (B720 - 10) / 2
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_dx(j, i) = 0
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_dy(j, i) = 0
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_dr(j, i) = 0
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_drt(j, i) = 0
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_acnt(j, i) = 0
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_stf(j, i) = 0
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_bonbon(j, i) = 0
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_bonbon_cnt(j, i) = 0
                ch_Teki1_1_Setuno_L_V3_Val0_0_0_active(j, i) = 0
            Next
            ch_Teki1_1_Setuno_L_V3_Val0_0_0_cnt(j) = 0
        Next
    End Sub
    Private Sub PutTeki1_1_Setuno_L_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_Setuno_L_V3_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            ' This stream launches on stage 4 instead of stage 5.
            If (m_Back_No = 4) Then
                If (Kazu0 = 56) Then
                    ' The constants fold to x = Px - 25 - Rt1_2 - 2.3 * Rt1_3 + 56 * cos(angle),
                    ' so the spawn point moves left as Rt1_2 and Rt1_3 grow.
                    ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 25 - 40 - ch_Teki1_1_Rt1_2(Kazu0)) - 2.3 * ch_Teki1_1_Rt1_3(Kazu0) + 40 + 56 * Math.Cos(((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180)
                    ' The constants give Py - 22, and y also drops 4 per unit of Rt1_3. With
                    ' Rt1_10 = 0, the spawn y is Py + 34 - 4 * Rt1_3.
                    ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - (20 - 5) - 24 + 17 - 4 * ch_Teki1_1_Rt1_3(Kazu0)) + 56 * Math.Sin(((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180)
                    If (Kazu1 >= 0 And Kazu1 <= 10 * 2 - 1) Then
                        ch_Teki1_1_Setuno_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = ((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180
                    End If
                    ' Band 20 to 39 heads 8 degrees further than band 0 to 19, and band 40 to 59
                    ' heads 8 degrees less, giving a three-way spread. With Rt1_10 = 0 the
                    ' headings are 90, 98 and 82 degrees.
                    If (Kazu1 >= 20 And Kazu1 <= 20 * 2 - 1) Then
                        ch_Teki1_1_Setuno_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = ((90 + 8 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180
                    End If
                    If (Kazu1 >= 40 And Kazu1 <= 30 * 2 - 1) Then
                        ch_Teki1_1_Setuno_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = ((90 - 8 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI) / 180
                    End If
                End If
            End If
            ch_Teki1_1_Setuno_L_V3_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_L_V3_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_L_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Setuno_L_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    Private Sub SetPtn1Teki1_1_Setuno_L_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_Setuno_L_V3_Val0_0_0_cnt(Kazu0) = i + 3 * i) Then
            PutTeki1_1_Setuno_L_V3_Val0_0_0(Kazu0, i)
        End If
    End Sub
    Private Sub SetPtn5Teki1_1_Setuno_L_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        ' Each match launches one slot in every band, so three bullets start from the same point
        ' at once.
        If (ch_Teki1_1_Setuno_L_V3_Val0_0_0_cnt(Kazu0) = 5 * i) Then
            PutTeki1_1_Setuno_L_V3_Val0_0_0(Kazu0, i)
            PutTeki1_1_Setuno_L_V3_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_Setuno_L_V3_Val0_0_0(Kazu0, 40 + i)
        End If
    End Sub
    Private Sub SetTeki1_1_Setuno_L_V3_Val0_0_0(ByVal Kazu0 As Integer)
        ch_Teki1_1_Setuno_L_V3_Val0_0_0_cnt(Kazu0) += 1
        If (m_Back_No = 4) Then
            If (Kazu0 = 56) Then
                ' Only 20 indices are looped because each match fills three slots.
                For i As Integer = 0 To 20 - 1
                    SetPtn5Teki1_1_Setuno_L_V3_Val0_0_0(Kazu0, i)
                Next
                If (ch_Teki1_1_Setuno_L_V3_Val0_0_0_cnt(Kazu0) >= 95) Then
                    ch_Teki1_1_Setuno_L_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Scans all 60 slots, so every band moves and can hit the player.
    ''' </summary>
    Private Sub MoveTeki1_1_Setuno_L_V3_Val0_0_0()
        For j As Integer = 0 To 64
            For i As Integer = 0 To 30 * 2 - 1
                If (ch_Teki1_1_Setuno_L_V3_Val0_0_0_active(j, i) = 1) Then
                    ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(j, i) += ch_Teki1_1_Setuno_L_V3_Val0_0_0_dx(j, i) * Math.Cos(ch_Teki1_1_Setuno_L_V3_Val0_0_0_dr(j, i))
                    ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(j, i) += ch_Teki1_1_Setuno_L_V3_Val0_0_0_dy(j, i) * Math.Sin(ch_Teki1_1_Setuno_L_V3_Val0_0_0_dr(j, i))
                    If (ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(j, i) <= -130 Or ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(j, i) >= B640 + WG * 2 + 130 Or ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(j, i) <= -60 Or ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(j, i) >= B720 + 60) Then
                        ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(j, i) = B640 + 2550
                        ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(j, i) = (B720 - 10) / 2
                        ch_Teki1_1_Setuno_L_V3_Val0_0_0_dx(j, i) = 0
                        ch_Teki1_1_Setuno_L_V3_Val0_0_0_dy(j, i) = 0
                        ch_Teki1_1_Setuno_L_V3_Val0_0_0_active(j, i) = 0
                    End If
                    If (ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(j, i) > 0 And (ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0)) Then
                        If (ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(j, i) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(j, i) <= ch_Jiki1_1_Px + 50) Then
                            If (ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(j, i) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(j, i) <= ch_Jiki1_1_Py + 70) Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    Private Sub DrawTeki1_1_Setuno_L_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
        If (m_Back_No = 4) Then
            For j As Integer = 56 To 56
                For i As Integer = 0 To 30 * 2 - 1
                    If (ch_Teki1_1_Setuno_L_V3_Val0_0_0_active(j, i) = 1) Then
                        Dim ma As New System.Drawing.Drawing2D.Matrix()
                        ma.RotateAt(CInt(-90 + ch_Teki1_1_Setuno_L_V3_Val0_0_0_dr(j, i) * 180 / Math.PI), New Point(ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(j, i), ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(j, i)))
                        Dim gfx As Graphics = Graphics.FromImage(CanvasWork)
                        gfx.Transform = ma
                        ' The 20 by 52 image is placed from y - 27, so it sits one pixel above
                        ' centre on the rotation pivot (x, y).
                        gfx.DrawImage(PicSt4_Fbs3_10_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(j, i) - 20 / 2, ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(j, i) - 27), New Size(20, 52)), New Rectangle(New Point(0, 0), New Size(20, 52)), GraphicsUnit.Pixel)
                        gfx.Dispose()
                        ma.Dispose()
                    End If
                Next
            Next
        End If
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub InitTeki1_1_Setuno_R_V3_Val0_0_0()
        ' Applies the same reset as the other streams to all 60 slots of each of the 65 enemy
        ' rows.
        For j As Integer = 0 To 64
            For i As Integer = 0 To 30 * 2 - 1
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(j, i) = B640 + 2550
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(j, i) = (B720 - 10) / 2
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_dx(j, i) = 0
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_dy(j, i) = 0
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_dr(j, i) = 0
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_drt(j, i) = 0
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_acnt(j, i) = 0
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_stf(j, i) = 0
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_bonbon(j, i) = 0
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_bonbon_cnt(j, i) = 0
                ch_Teki1_1_Setuno_R_V3_Val0_0_0_active(j, i) = 0
            Next
            ' Clears each enemy's launch counter, so the next Set call restarts the cycle from
            ' count 1.
            ch_Teki1_1_Setuno_R_V3_Val0_0_0_cnt(j) = 0
        Next
    End Sub

End Class
