' Draws, resets and spawns rotated sprites kept in parallel two-dimensional arrays, indexed by a
' row (Kazu0, 0 to 64) and a slot (0 to 99). Init clears every slot of the right-arm arrays and
' each row counter. The SetPtn methods compare a row's counter cnt with a value derived from the
' slot and call Put. Put places a free slot relative to the row's Px, Py and Rt1_* values, picks
' its angle from the slot's group of twenty, and marks it active. The draw routine reads the
' left-arm arrays over the same row ranges per m_Back_No and paints each active slot rotated
' around its own x, y.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Image source for m_Back_No 5, rows 10 to 13, in the draw routine; only its top-left 36 by 46
    ''' pixels are copied.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs0_7_Val00 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Image source for m_Back_No 5, row 33; only its top-left 20 by 44 pixels are copied.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs2_8_Val00 As System.Windows.Forms.PictureBox

    '--------------------------------------------------------------
    Private Sub DrawTeki1_1_Arm_L_V5_Val0_0_0(ByVal CanvasWork As Bitmap)
        ' Each m_Back_No block visits only the rows that Put can place for that background, and
        ' all 100 slots per row. A slot is painted only when its active flag is exactly 1; any
        ' other m_Back_No draws nothing.
        Dim i, j As Integer
        Dim g As Graphics
        Dim m As Drawing2D.Matrix

        If m_Back_No = 2 Then
            For i = 56 To 56
                For j = 0 To 99
                    If ch_Teki1_1_Arm_L_V5_Val0_0_0_active(i, j) = 1 Then
                        m = New Drawing2D.Matrix
                        ' dr is in radians; converting to degrees and subtracting 90 makes dr =
                        ' pi/2 draw unrotated. For example, dr of 100 degrees gives -90 + 100 =
                        ' 10, a 10 degree turn about the sprite's own centre. CInt rounds to the
                        ' nearest whole degree, so fractions are lost.
                        m.RotateAt(CInt(-90 + (ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j), ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j)))
                        ' A fresh Graphics per sprite starts with an identity transform, so one
                        ' sprite's rotation never carries over to the next; both it and the matrix
                        ' are disposed right after the draw.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' The destination is offset by half the copied size (18, 39 for 36 by 78),
                        ' so x, y is the centre of the image, matching the rotation point.
                        g.DrawImage(PicSt2_Fbs1_11_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j) - 18, ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j) - 39), New Size(36, 78)), New Rectangle(New Point(0, 0), New Size(36, 78)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next
        End If

        If m_Back_No = 3 Then
            ' Rows 30 to 36 share one 28 by 50 image, while row 56 below uses a different 18 by 48
            ' one. Each has its own centring offset.
            For i = 30 To 36
                For j = 0 To 99
                    If ch_Teki1_1_Arm_L_V5_Val0_0_0_active(i, j) = 1 Then
                        m = New Drawing2D.Matrix
                        m.RotateAt(CInt(-90 + (ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j), ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        g.DrawImage(PicSt3_Sfs0_5_Val01.Image, New Rectangle(New Point(ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j) - 14, ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j) - 25), New Size(28, 50)), New Rectangle(New Point(0, 0), New Size(28, 50)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next
            For i = 56 To 56
                For j = 0 To 99
                    If ch_Teki1_1_Arm_L_V5_Val0_0_0_active(i, j) = 1 Then
                        m = New Drawing2D.Matrix
                        m.RotateAt(CInt(-90 + (ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j), ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        g.DrawImage(PicSt3_Fbs2_22_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j) - 9, ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j) - 24), New Size(18, 48)), New Rectangle(New Point(0, 0), New Size(18, 48)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next
        End If

        If m_Back_No = 4 Then
            For i = 56 To 56
                For j = 0 To 99
                    If ch_Teki1_1_Arm_L_V5_Val0_0_0_active(i, j) = 1 Then
                        m = New Drawing2D.Matrix
                        m.RotateAt(CInt(-90 + (ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j), ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        g.DrawImage(PicSt4_Fbs3_9_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j) - 19, ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j) - 34), New Size(38, 68)), New Rectangle(New Point(0, 0), New Size(38, 68)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next
        End If

        If m_Back_No = 5 Then
            ' Background 5 has no row 56; only rows 10 to 13 and 33 to 34 are painted.
            For i = 10 To 13
                For j = 0 To 99
                    If ch_Teki1_1_Arm_L_V5_Val0_0_0_active(i, j) = 1 Then
                        m = New Drawing2D.Matrix
                        m.RotateAt(CInt(-90 + (ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j), ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        g.DrawImage(PicSt5_Sfs0_7_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j) - 18, ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j) - 23), New Size(36, 46)), New Rectangle(New Point(0, 0), New Size(36, 46)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next

            For i = 33 To 34
                For j = 0 To 99
                    If ch_Teki1_1_Arm_L_V5_Val0_0_0_active(i, j) = 1 Then
                        m = New Drawing2D.Matrix
                        m.RotateAt(CInt(-90 + (ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j), ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' Rows 33 and 34 share the loop and transform but pick different images
                        ' and centring offsets, 20 by 44 and 28 by 50.
                        If i = 33 Then
                            g.DrawImage(PicSt5_Sfs2_8_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j) - 10, ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j) - 22), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                        End If
                        If i = 34 Then
                            g.DrawImage(PicSt5_Sfs3_6_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Arm_L_V5_Val0_0_0_x(i, j) - 14, ch_Teki1_1_Arm_L_V5_Val0_0_0_y(i, j) - 25), New Size(28, 50)), New Rectangle(New Point(0, 0), New Size(28, 50)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    '--------------------------------------------------------------
    Private Sub InitTeki1_1_Arm_R_V5_Val0_0_0()
        ' Resets all 65 rows and 100 slots, so afterwards no slot is active and every row counter
        ' is zero. Each slot is parked at x = B640 + 2550 with no motion or rotation.
        Dim i, j As Integer

        For i = 0 To 64
            For j = 0 To 99
                ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j) = B640 + 2550
                ' Dividing with / gives a Double, so an odd B720 - 10 leaves a half pixel in y.
                ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j) = (B720 - 10) / 2
                ch_Teki1_1_Arm_R_V5_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_Arm_R_V5_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_Arm_R_V5_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_Arm_R_V5_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_Arm_R_V5_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_Arm_R_V5_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_Arm_R_V5_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_Arm_R_V5_Val0_0_0_active(i, j) = 0
            Next
            ' The per-row counter is what the SetPtn methods compare against, so zeroing it
            ' restarts every row's spawn timing.
            ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(i) = 0
        Next
    End Sub

    '--------------------------------------------------------------
    Private Sub PutTeki1_1_Arm_R_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' A slot that is already active is left untouched, so repeated calls for the same slot
        ' cannot restart it mid-flight. If no m_Back_No and row branch below matches, the slot
        ' still becomes active but keeps whatever x, y and dr it already held.
        If ch_Teki1_1_Arm_R_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 2 Then
                If Kazu0 = 56 Then
                    ' The point lies on a circle of radius 180 around an offset from Px, Py, at
                    ' the same angle as the first slot group. For example, with Rt1_10 = 0 the
                    ' angle is 90 degrees, cos is about 0 and sin is 1, so x = Px + 121 +
                    ' 2.8*Rt1_2 + 2*Rt1_3 and y = Py + 72 + 180 = Py + 252.
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 2.8 * ch_Teki1_1_Rt1_2(Kazu0) + 2 * ch_Teki1_1_Rt1_3(Kazu0) + 76 + 30 + 180 * Math.Cos((90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 + 54 + 100 + 180 * Math.Sin((90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ' The five groups of twenty slots fan around the base angle: 0 to 19 take the
                    ' base, then +10, -10, +20 and -20 degrees. A five-slot pattern therefore
                    ' spreads over a 40 degree arc.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (100 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (80 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 60 And Kazu1 <= 79 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (110 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 80 And Kazu1 <= 99 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (70 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
            End If

            If m_Back_No = 3 Then
                ' For rows 30 to 36, y is a fixed offset from Py (adding to Py + 261) and only x
                ' depends on the Rt1 values, so the position does not swing with Rt1_10.
                If Kazu0 >= 30 And Kazu0 <= 36 Then
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.5 * ch_Teki1_1_Rt1_3(Kazu0) + 3.9 * ch_Teki1_1_Rt1_4(Kazu0) + 3.7 * ch_Teki1_1_Rt1_5(Kazu0) + 35
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 43 - 61 + 104 + 300
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (100 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (80 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 60 And Kazu1 <= 79 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (110 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 80 And Kazu1 <= 99 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (70 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
                ' Here Rt1_10 is added rather than subtracted, so the circle angle and the fan
                ' turn the opposite way from background 2 as Rt1_10 grows; the radius is 150.
                If Kazu0 = 56 Then
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 5 + 20 + 2.7 * ch_Teki1_1_Rt1_2(Kazu0) + 43 + 21 + 20 + 150 * Math.Cos((90 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 49 + 24 + 78 + 150 * Math.Sin((90 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (100 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (80 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 60 And Kazu1 <= 79 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (110 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 80 And Kazu1 <= 99 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (70 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
            End If

            If m_Back_No = 4 Then
                If Kazu0 = 56 Then
                    ' Rt1_10 is scaled by 1.4 in both the position and the angle, so the point on
                    ' the 240-radius circle stays aligned with the first group's direction.
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + ch_Teki1_1_Rt1_2(Kazu0) + 2.3 * ch_Teki1_1_Rt1_3(Kazu0) + 28 + 31 + 30 + 240 * Math.Cos((90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 10 - 23 - 43 + 13 + 104) + 240 * Math.Sin((90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (100 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (80 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 60 And Kazu1 <= 79 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (110 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 80 And Kazu1 <= 99 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (70 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
            End If

            If m_Back_No = 5 Then
                If Kazu0 >= 10 And Kazu0 <= 13 Then
                    ' Background 5, rows 10 to 13, uses fixed y offsets (Py + 205) and the same
                    ' 1.4-scaled fan as background 4.
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.1 * ch_Teki1_1_Rt1_3(Kazu0) + 3.6 * ch_Teki1_1_Rt1_4(Kazu0) + 74 + 35
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 36 - 53 - 30 + 84 + 260
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (100 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (80 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 60 And Kazu1 <= 79 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (110 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 80 And Kazu1 <= 99 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (70 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
                If Kazu0 = 33 Then
                    ' Rows 33 and 34 shift the whole fan down by 20 degrees: 70, 80, 60, 90 and 50
                    ' plus 1.4 times Rt1_10, so the first group's base is 70 rather than 90.
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 57 + 72 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 50 + 144
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 + 7 + 362
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (70 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (80 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (60 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 60 And Kazu1 <= 79 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 80 And Kazu1 <= 99 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (50 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
                If Kazu0 = 34 Then
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 + 55 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 2.9 * ch_Teki1_1_Rt1_3(Kazu0) + 8 * ch_Teki1_1_Rt1_4(Kazu0) + 25 + 30
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 47 + 12 - 81 + 179 + 240
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (70 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (80 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (60 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 60 And Kazu1 <= 79 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 80 And Kazu1 <= 99 Then ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = (50 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
            End If

            ' Every placed slot starts with the same dx, dy of 9 and cleared counters, whichever
            ' background or row positioned it.
            ch_Teki1_1_Arm_R_V5_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Arm_R_V5_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Arm_R_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_R_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_R_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Arm_R_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_R_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active last is what makes the slot visible to the guard above and to any
            ' code that tests the flag.
            ch_Teki1_1_Arm_R_V5_Val0_0_0_active(Kazu0, Kazu1) = 1


        End If
    End Sub


    '--------------------------------------------------------------------------------
    Private Sub SetPtn1Teki1_1_Arm_R_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        ' i + 3*i is 4*i, so slot i fires when the row counter reaches 4*i. For example, slot 5
        ' fires at count 20, giving one new slot every four counts. If the counter already equals
        ' 4*i on a later call, Put's active check stops a second spawn.
        If ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            Call PutTeki1_1_Arm_R_V5_Val0_0_0(Kazu0, i)
        End If
    End Sub

    '--------------------------------------------------------------------------------
    Private Sub SetPtn5Teki1_1_Arm_R_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        ' At count 5*i this places slot i from each of the five angle groups, for example i = 3 at
        ' count 15 gives slots 3, 23, 43, 63 and 83, a full five-way fan in one call. i from 0 to
        ' 19 covers all 100 slots once; a larger i reaches past slot 99, which Init never resets.
        If ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(Kazu0) = 5 * i Then
            Call PutTeki1_1_Arm_R_V5_Val0_0_0(Kazu0, i)
            Call PutTeki1_1_Arm_R_V5_Val0_0_0(Kazu0, 20 + i)
            Call PutTeki1_1_Arm_R_V5_Val0_0_0(Kazu0, 40 + i)
            Call PutTeki1_1_Arm_R_V5_Val0_0_0(Kazu0, 60 + i)
            Call PutTeki1_1_Arm_R_V5_Val0_0_0(Kazu0, 80 + i)
        End If
    End Sub

End Class
