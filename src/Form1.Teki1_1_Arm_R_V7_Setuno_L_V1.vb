' Keeps pools of moving sprite objects in parallel arrays indexed by a row (Kazu0, 0 to 64) and a
' slot (Kazu1, 0 to 19), with one counter per row. Init clears a pool, Set advances a row's
' counter and passes slots whose turn has come to Put, which places an inactive slot on a circle
' or ellipse around that row's ch_Teki1_1_Px/Py anchor and activates it. Move steps active slots
' along their heading, retires those past the bounds and tests them against a box at
' ch_Jiki1_1_Px/Py, and Draw renders active slots rotated to their heading. m_Back_No selects
' which rows and sprites take part. The Val0 and Val1 pools share this logic on separate arrays,
' and the Arm_R_V7 draw reads its own arrays with 140 slots per row.
Imports rc = System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws every active Arm_R_V7 slot for the rows tied to the current m_Back_No; any other
    ''' m_Back_No draws nothing. The sprite and its size differ by row, and each rotation pivots on
    ''' the slot's own x, y.
    ''' </summary>
    Private Sub DrawTeki1_1_Arm_R_V7_Val0_0_0(CanvasWork As Bitmap)
        Dim GC As Graphics
        Dim dm As System.Drawing.Drawing2D.Matrix

        ' In mode 4, rows 20 to 24 use an 18x40 sprite and row 27 uses a 14x42 sprite.
        If m_Back_No = 4 Then
            For i = 20 To 24
                For j = 0 To 139
                    If ch_Teki1_1_Arm_R_V7_Val0_0_0_active(i, j) = 1 Then
                        dm = New System.Drawing.Drawing2D.Matrix
                        ' dr is a heading in radians, turned into degrees and offset by -90
                        ' because the sprite art is taller than wide. For example, dr = pi/2, a
                        ' heading of straight down since y grows downward, gives CInt(-90 + 90) =
                        ' 0, so the sprite is drawn unrotated. CInt also rounds the angle to whole
                        ' degrees.
                        dm.RotateAt(CInt(-90 + ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(i, j) * 180 / rc.PI),
                        New Point(CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j))))
                        ' A new Graphics is created for each slot so its Transform applies to that
                        ' one sprite only. It is disposed together with the matrix right after the
                        ' draw.
                        GC = Graphics.FromImage(CanvasWork)
                        GC.Transform = dm
                        ' The target rectangle is centred on x, y by subtracting half the width
                        ' and height (9 and 20 for 18x40), so the sprite rotates about its centre.
                        ' The source rectangle takes the full image at 1:1 pixel scale.
                        GC.DrawImage(PicSt4_Sfs0_3_Val01.Image,
                         New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) - 9), CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) - 20)), New Size(18, 40)),
                         New Rectangle(New Point(0, 0), New Size(18, 40)), GraphicsUnit.Pixel)
                        GC.Dispose()
                        dm.Dispose()
                    End If
                Next
            Next

            For i = 27 To 27
                For j = 0 To 139
                    If ch_Teki1_1_Arm_R_V7_Val0_0_0_active(i, j) = 1 Then
                        dm = New System.Drawing.Drawing2D.Matrix
                        dm.RotateAt(CInt(-90 + ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(i, j) * 180 / rc.PI),
                 New Point(CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j))))
                        GC = Graphics.FromImage(CanvasWork)
                        GC.Transform = dm
                        GC.DrawImage(PicSt4_Sfs3_8_Val00.Image,
                         New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) - 7), CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) - 21)), New Size(14, 42)),
                         New Rectangle(New Point(0, 0), New Size(14, 42)), GraphicsUnit.Pixel)
                        GC.Dispose()
                        dm.Dispose()
                    End If
                Next
            Next
        End If

        ' In mode 5, rows 14 to 17 use a 16x44 sprite and row 56 uses a larger 38x52 sprite
        ' centred the same way (offsets 19 and 26).
        If m_Back_No = 5 Then
            For i = 14 To 17
                For j = 0 To 139
                    If ch_Teki1_1_Arm_R_V7_Val0_0_0_active(i, j) = 1 Then
                        dm = New System.Drawing.Drawing2D.Matrix
                        dm.RotateAt(CInt(-90 + ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(i, j) * 180 / rc.PI),
                        New Point(CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j))))
                        GC = Graphics.FromImage(CanvasWork)
                        GC.Transform = dm
                        GC.DrawImage(PicSt5_Sfs1_6_Val00.Image,
                         New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) - 8), CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) - 22)), New Size(16, 44)),
                         New Rectangle(New Point(0, 0), New Size(16, 44)), GraphicsUnit.Pixel)
                        GC.Dispose()
                        dm.Dispose()
                    End If
                Next
            Next

            For i = 56 To 56
                For j = 0 To 139
                    If ch_Teki1_1_Arm_R_V7_Val0_0_0_active(i, j) = 1 Then
                        dm = New System.Drawing.Drawing2D.Matrix
                        dm.RotateAt(CInt(-90 + ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(i, j) * 180 / rc.PI),
                        New Point(CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j))))
                        GC = Graphics.FromImage(CanvasWork)
                        GC.Transform = dm
                        GC.DrawImage(PicSt5_Fbs4_14_Val00.Image,
                         New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_x(i, j) - 19), CInt(ch_Teki1_1_Arm_R_V7_Val0_0_0_y(i, j) - 26)), New Size(38, 52)),
                         New Rectangle(New Point(0, 0), New Size(38, 52)), GraphicsUnit.Pixel)
                        GC.Dispose()
                        dm.Dispose()
                    End If
                Next
            Next
        End If

    End Sub


    ''' <summary>
    ''' Resets all 65 x 20 Val0 slots to inactive at a fixed parking position with no motion, and
    ''' zeroes every row counter. It must run before Set so each cycle starts from count 0.
    ''' </summary>
    Private Sub InitTeki1_1_Setuno_L_V1_Val0_0_0()
        For a0 = 0 To 64
            For a1 = 0 To 19
                ' The same parking values are written again by Move when a slot leaves the bounds,
                ' so an inactive slot always sits here.
                ch_Teki1_1_Setuno_L_V1_Val0_0_0_x(a0, a1) = B640 + 2550
                ch_Teki1_1_Setuno_L_V1_Val0_0_0_y(a0, a1) = (B720 - 10) / 2
                ch_Teki1_1_Setuno_L_V1_Val0_0_0_dx(a0, a1) = 0
                ch_Teki1_1_Setuno_L_V1_Val0_0_0_dy(a0, a1) = 0
                ch_Teki1_1_Setuno_L_V1_Val0_0_0_dr(a0, a1) = 0
                ch_Teki1_1_Setuno_L_V1_Val0_0_0_drt(a0, a1) = 0
                ch_Teki1_1_Setuno_L_V1_Val0_0_0_acnt(a0, a1) = 0
                ch_Teki1_1_Setuno_L_V1_Val0_0_0_stf(a0, a1) = 0
                ch_Teki1_1_Setuno_L_V1_Val0_0_0_bonbon(a0, a1) = 0
                ch_Teki1_1_Setuno_L_V1_Val0_0_0_bonbon_cnt(a0, a1) = 0
                ch_Teki1_1_Setuno_L_V1_Val0_0_0_active(a0, a1) = 0
            Next
            ch_Teki1_1_Setuno_L_V1_Val0_0_0_cnt(a0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Activates one Val0 slot, and only if that slot is inactive, so a slot still in flight when
    ''' its turn comes again is skipped rather than restarted. Position and heading depend on
    ''' m_Back_No and the row. The speed and the state flags are set for every activation.
    ''' </summary>
    Private Sub PutTeki1_1_Setuno_L_V1_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)
        If ch_Teki1_1_Setuno_L_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 1 Then
                If Kazu0 >= 28 And Kazu0 <= 32 Then
                    ' Position is an anchor offset from the row's Px/Py, pulled left by the Rt1_2
                    ' to Rt1_5 terms, plus a point 58 pixels out along the angle 90 + 1.1 * Rt1_10
                    ' degrees. With all Rt values 0, x = Px - 15 and y = Py + 2 + 58 = Py + 60,
                    ' directly below the anchor.
                    ch_Teki1_1_Setuno_L_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 30 - 0.2 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) - 0.9 * ch_Teki1_1_Rt1_4(Kazu0) - 0.5 * ch_Teki1_1_Rt1_5(Kazu0) + 30 +
               58 * System.Math.Cos((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * rc.PI / 180)
                    ch_Teki1_1_Setuno_L_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 34 - 16 - 85 + 30 - 3 * ch_Teki1_1_Rt1_3(Kazu0) + 112 +
                 58 * System.Math.Sin((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * rc.PI / 180)
                    ' The heading equals the angle used for the spawn offset, so the object moves
                    ' radially outward from the anchor. At Rt1_10 = 0 the heading is pi/2, giving
                    ' 9 pixels straight down per Move.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Setuno_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * rc.PI / 180

                End If
                ' Row 56 in mode 1 uses a larger 78-pixel radius around an anchor at Px - 40 and
                ' Py - 78 when the Rt terms are zero.
                If Kazu0 = 56 Then
                    ch_Teki1_1_Setuno_L_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 - 55 - ch_Teki1_1_Rt1_2(Kazu0) - 0.7 * ch_Teki1_1_Rt1_3(Kazu0) + 55 +
                 78 * System.Math.Cos((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * rc.PI / 180)
                    ch_Teki1_1_Setuno_L_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 32 - 22 - 47 - 124 + 162 +
                 78 * System.Math.Sin((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * rc.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Setuno_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * rc.PI / 180

                End If
            End If

            ' Mode 5 turns the angle the other way, 90 - 1.1 * Rt1_10. For example, Rt1_10 = 10
            ' gives 79 degrees here but 101 degrees in mode 1, so the spread mirrors left to
            ' right.
            If m_Back_No = 5 Then
                If Kazu0 = 56 Then
                    ch_Teki1_1_Setuno_L_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 - 60 - 1.1 * ch_Teki1_1_Rt1_2(Kazu0) - 1.5 * ch_Teki1_1_Rt1_3(Kazu0) - 3.2 * ch_Teki1_1_Rt1_4(Kazu0) + 60 +
               120 * System.Math.Cos((90 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * rc.PI / 180)
                    ch_Teki1_1_Setuno_L_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 24 - 84 - 25 - 95 + 160 +
                 120 * System.Math.Sin((90 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * rc.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Setuno_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * rc.PI / 180

                End If
            End If
            ' dx and dy both 9 make Move advance 9 pixels along dr on each call.
            ch_Teki1_1_Setuno_L_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_L_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_L_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Setuno_L_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The active flag is set last, once every other field for the slot is ready.
            ch_Teki1_1_Setuno_L_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Puts slot i when the row's count equals 4 * i; for example, slot 3 fires at count 12.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Setuno_L_V1_Val0_0_0(Kazu0 As Integer, i As Integer)
        If ch_Teki1_1_Setuno_L_V1_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_Setuno_L_V1_Val0_0_0(Kazu0, i)
        End If
    End Sub

    ''' <summary>
    ''' Puts slot i when the row's count equals 5 * i; for example, slot 4 fires at count 20.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_Setuno_L_V1_Val0_0_0(Kazu0 As Integer, i As Integer)
        If ch_Teki1_1_Setuno_L_V1_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Setuno_L_V1_Val0_0_0(Kazu0, i)
        End If
    End Sub

    ''' <summary>
    ''' Advances one row's Val0 emission cycle by one step. Only rows 28 to 32 and 56 in mode 1, and
    ''' row 56 in mode 5, emit; other rows still count up but put nothing.
    ''' </summary>
    Private Sub SetTeki1_1_Setuno_L_V1_Val0_0_0(Kazu0 As Integer)

        ' The increment comes before the slot checks. Counts 5, 10, ..., 95 therefore put slots 1
        ' to 19 in turn, one slot every 5 calls.
        ch_Teki1_1_Setuno_L_V1_Val0_0_0_cnt(Kazu0) += 1

        If m_Back_No = 1 Then
            If (Kazu0 >= 28 And Kazu0 <= 32) Or Kazu0 = 56 Then
                For p1 = 0 To 19
                    SetPtn5Teki1_1_Setuno_L_V1_Val0_0_0(Kazu0, p1)
                Next
                ' Resetting at 95 makes the next call count 1, so the 19-slot volley repeats every
                ' 95 calls.
                If ch_Teki1_1_Setuno_L_V1_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Setuno_L_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

        If m_Back_No = 5 Then
            If Kazu0 = 56 Then
                For p1 = 0 To 19
                    SetPtn5Teki1_1_Setuno_L_V1_Val0_0_0(Kazu0, p1)
                Next
                If ch_Teki1_1_Setuno_L_V1_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Setuno_L_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Moves every active Val0 slot one step along its heading, retires slots outside the play
    ''' bounds, and tests the rest against the box at ch_Jiki1_1_Px/Py.
    ''' </summary>
    Private Sub MoveTeki1_1_Setuno_L_V1_Val0_0_0()

        For a0 = 0 To 64
            For a1 = 0 To 19
                If ch_Teki1_1_Setuno_L_V1_Val0_0_0_active(a0, a1) = 1 Then
                    ' Displacement is speed times cos/sin of dr. Separate dx and dy allow
                    ' different scales per axis, though Put gives both the value 9.
                    ch_Teki1_1_Setuno_L_V1_Val0_0_0_x(a0, a1) += ch_Teki1_1_Setuno_L_V1_Val0_0_0_dx(a0, a1) * Math.Cos(ch_Teki1_1_Setuno_L_V1_Val0_0_0_dr(a0, a1))
                    ch_Teki1_1_Setuno_L_V1_Val0_0_0_y(a0, a1) += ch_Teki1_1_Setuno_L_V1_Val0_0_0_dy(a0, a1) * Math.Sin(ch_Teki1_1_Setuno_L_V1_Val0_0_0_dr(a0, a1))
                    ' The bounds reach 130 pixels past the left and right edges and 60 past the
                    ' top and bottom, using B640 + WG * 2 as the right edge. A slot outside them
                    ' is parked and deactivated like one fresh from Init.
                    If ch_Teki1_1_Setuno_L_V1_Val0_0_0_x(a0, a1) <= -130 Or ch_Teki1_1_Setuno_L_V1_Val0_0_0_x(a0, a1) >= B640 + WG * 2 + 130 Or
                       ch_Teki1_1_Setuno_L_V1_Val0_0_0_y(a0, a1) <= -60 Or ch_Teki1_1_Setuno_L_V1_Val0_0_0_y(a0, a1) >= B720 + 60 Then
                        ch_Teki1_1_Setuno_L_V1_Val0_0_0_x(a0, a1) = B640 + 2550
                        ch_Teki1_1_Setuno_L_V1_Val0_0_0_y(a0, a1) = (B720 - 10) / 2
                        ch_Teki1_1_Setuno_L_V1_Val0_0_0_dx(a0, a1) = 0
                        ch_Teki1_1_Setuno_L_V1_Val0_0_0_dy(a0, a1) = 0
                        ch_Teki1_1_Setuno_L_V1_Val0_0_0_active(a0, a1) = 0
                    End If

                    ' The test applies only while x > 0, while ch_Jiki1_1_Active is 1 and
                    ' ch_Jiki1_1_BonBon is still 0. A slot inside the box x in [Px+20, Px+50] and
                    ' y in [Py+30, Py+70] sets BonBon to 1. The slot itself stays active.
                    If ch_Teki1_1_Setuno_L_V1_Val0_0_0_x(a0, a1) > 0 Then
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Setuno_L_V1_Val0_0_0_x(a0, a1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Setuno_L_V1_Val0_0_0_x(a0, a1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Setuno_L_V1_Val0_0_0_y(a0, a1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Setuno_L_V1_Val0_0_0_y(a0, a1) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Draws active Val0 slots with the same rotate-about-centre method as the Arm_R_V7 draw. Mode
    ''' 1 covers rows 28 to 32 (14x42) and row 56 (32x46), mode 5 covers row 56 (40x62), and any
    ''' other m_Back_No draws nothing.
    ''' </summary>
    Private Sub DrawTeki1_1_Setuno_L_V1_Val0_0_0(CanvasWork As Bitmap)
        'Teki1を描く
        Dim GC As Graphics
        Dim dm As System.Drawing.Drawing2D.Matrix

        If m_Back_No = 1 Then
            For i = 28 To 32
                For j = 0 To 19
                    If ch_Teki1_1_Setuno_L_V1_Val0_0_0_active(i, j) = 1 Then
                        dm = New System.Drawing.Drawing2D.Matrix
                        ' -90 + heading in degrees, so a slot moving straight down (dr = pi/2) is
                        ' drawn unrotated.
                        dm.RotateAt(CInt(-90 + ch_Teki1_1_Setuno_L_V1_Val0_0_0_dr(i, j) * 180 / rc.PI),
                        New Point(CInt(ch_Teki1_1_Setuno_L_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Setuno_L_V1_Val0_0_0_y(i, j))))
                        GC = Graphics.FromImage(CanvasWork)
                        GC.Transform = dm
                        GC.DrawImage(PicSt1_Sfs2_7_Val00.Image,
                         New Rectangle(New Point(CInt(ch_Teki1_1_Setuno_L_V1_Val0_0_0_x(i, j) - 7), CInt(ch_Teki1_1_Setuno_L_V1_Val0_0_0_y(i, j) - 21)), New Size(14, 42)),
                         New Rectangle(New Point(0, 0), New Size(14, 42)), GraphicsUnit.Pixel)
                        GC.Dispose()
                        dm.Dispose()
                    End If
                Next
            Next

            For i = 56 To 56
                For j = 0 To 19
                    If ch_Teki1_1_Setuno_L_V1_Val0_0_0_active(i, j) = 1 Then
                        dm = New System.Drawing.Drawing2D.Matrix
                        dm.RotateAt(CInt(-90 + ch_Teki1_1_Setuno_L_V1_Val0_0_0_dr(i, j) * 180 / rc.PI),
                        New Point(CInt(ch_Teki1_1_Setuno_L_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Setuno_L_V1_Val0_0_0_y(i, j))))
                        GC = Graphics.FromImage(CanvasWork)
                        GC.Transform = dm
                        GC.DrawImage(PicSt1_Fbs0_8_Val00.Image,
                         New Rectangle(New Point(CInt(ch_Teki1_1_Setuno_L_V1_Val0_0_0_x(i, j) - 16), CInt(ch_Teki1_1_Setuno_L_V1_Val0_0_0_y(i, j) - 23)), New Size(32, 46)),
                         New Rectangle(New Point(0, 0), New Size(32, 46)), GraphicsUnit.Pixel)
                        GC.Dispose()
                        dm.Dispose()
                    End If
                Next
            Next
        End If

        If m_Back_No = 5 Then

            For i = 56 To 56
                For j = 0 To 19
                    If ch_Teki1_1_Setuno_L_V1_Val0_0_0_active(i, j) = 1 Then
                        dm = New System.Drawing.Drawing2D.Matrix
                        dm.RotateAt(CInt(-90 + ch_Teki1_1_Setuno_L_V1_Val0_0_0_dr(i, j) * 180 / rc.PI),
                        New Point(CInt(ch_Teki1_1_Setuno_L_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Setuno_L_V1_Val0_0_0_y(i, j))))
                        GC = Graphics.FromImage(CanvasWork)
                        GC.Transform = dm
                        GC.DrawImage(PicSt5_Fbs4_7_Val00.Image,
                         New Rectangle(New Point(CInt(ch_Teki1_1_Setuno_L_V1_Val0_0_0_x(i, j) - 20), CInt(ch_Teki1_1_Setuno_L_V1_Val0_0_0_y(i, j) - 31)), New Size(40, 62)),
                         New Rectangle(New Point(0, 0), New Size(40, 62)), GraphicsUnit.Pixel)
                        GC.Dispose()
                        dm.Dispose()
                    End If
                Next
            Next
        End If


    End Sub

    ''' <summary>
    ''' Resets the Val1 pool the same way Init does for Val0: all slots inactive and parked, all row
    ''' counters zero.
    ''' </summary>
    Private Sub InitTeki1_1_Setuno_L_V1_Val1_0_0()
        For a0 = 0 To 64
            For a1 = 0 To 19
                ch_Teki1_1_Setuno_L_V1_Val1_0_0_x(a0, a1) = B640 + 2550
                ch_Teki1_1_Setuno_L_V1_Val1_0_0_y(a0, a1) = (B720 - 10) / 2
                ch_Teki1_1_Setuno_L_V1_Val1_0_0_dx(a0, a1) = 0
                ch_Teki1_1_Setuno_L_V1_Val1_0_0_dy(a0, a1) = 0
                ch_Teki1_1_Setuno_L_V1_Val1_0_0_dr(a0, a1) = 0
                ch_Teki1_1_Setuno_L_V1_Val1_0_0_drt(a0, a1) = 0
                ch_Teki1_1_Setuno_L_V1_Val1_0_0_acnt(a0, a1) = 0
                ch_Teki1_1_Setuno_L_V1_Val1_0_0_stf(a0, a1) = 0
                ch_Teki1_1_Setuno_L_V1_Val1_0_0_bonbon(a0, a1) = 0
                ch_Teki1_1_Setuno_L_V1_Val1_0_0_bonbon_cnt(a0, a1) = 0
                ch_Teki1_1_Setuno_L_V1_Val1_0_0_active(a0, a1) = 0
            Next
            ch_Teki1_1_Setuno_L_V1_Val1_0_0_cnt(a0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Activates an inactive Val1 slot; in mode 5 only row 56 gets a computed position and heading.
    ''' The speed and state flags are set for every activation, as in the Val0 Put.
    ''' </summary>
    Private Sub PutTeki1_1_Setuno_L_V1_Val1_0_0(Kazu0 As Integer, Kazu1 As Integer)
        If ch_Teki1_1_Setuno_L_V1_Val1_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 5 Then
                If Kazu0 = 56 Then
                    ' The offset uses 120 pixels in x but 80 in y, so spawn points lie on an
                    ' ellipse. The heading still uses the plain angle 90 + 1.1 * Rt1_10, so it is
                    ' not the ellipse's outward normal except at multiples of 90 degrees. With all
                    ' Rt values 0, the spawn is at (Px - 20, Py - 73 + 80).
                    ch_Teki1_1_Setuno_L_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 - 35 - 1.1 * ch_Teki1_1_Rt1_2(Kazu0) - 1.5 * ch_Teki1_1_Rt1_3(Kazu0) + 35 +
               120 * System.Math.Cos((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * rc.PI / 180)
                    ch_Teki1_1_Setuno_L_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 24 - 84 - 25 + 80 +
                 80 * System.Math.Sin((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * rc.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Setuno_L_V1_Val1_0_0_dr(Kazu0, Kazu1) = (90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * rc.PI / 180

                End If
            End If
            ch_Teki1_1_Setuno_L_V1_Val1_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_L_V1_Val1_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_L_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Setuno_L_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V1_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Same 4 * i timing as the Val0 SetPtn1, applied to the Val1 counters.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Setuno_L_V1_Val1_0_0(Kazu0 As Integer, i As Integer)
        If ch_Teki1_1_Setuno_L_V1_Val1_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_Setuno_L_V1_Val1_0_0(Kazu0, i)
        End If
    End Sub

    Private Sub SetPtn5Teki1_1_Setuno_L_V1_Val1_0_0(Kazu0 As Integer, i As Integer)
        If ch_Teki1_1_Setuno_L_V1_Val1_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Setuno_L_V1_Val1_0_0(Kazu0, i)
        End If
    End Sub

    ''' <summary>
    ''' Advances a Val1 row counter; only row 56 in mode 5 emits, one slot every 5 calls, wrapping
    ''' at 95 like the Val0 cycle.
    ''' </summary>
    Private Sub SetTeki1_1_Setuno_L_V1_Val1_0_0(Kazu0 As Integer)

        ch_Teki1_1_Setuno_L_V1_Val1_0_0_cnt(Kazu0) += 1


        If m_Back_No = 5 Then
            If Kazu0 = 56 Then
                For p1 = 0 To 19
                    SetPtn5Teki1_1_Setuno_L_V1_Val1_0_0(Kazu0, p1)
                Next
                If ch_Teki1_1_Setuno_L_V1_Val1_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Setuno_L_V1_Val1_0_0_cnt(Kazu0) = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same step, bounds and box test as the Val0 Move, applied to the Val1 arrays; it is the only
    ''' Val1 routine that can set ch_Jiki1_1_BonBon.
    ''' </summary>
    Private Sub MoveTeki1_1_Setuno_L_V1_Val1_0_0()

        For a0 = 0 To 64
            For a1 = 0 To 19
                If ch_Teki1_1_Setuno_L_V1_Val1_0_0_active(a0, a1) = 1 Then
                    ch_Teki1_1_Setuno_L_V1_Val1_0_0_x(a0, a1) += ch_Teki1_1_Setuno_L_V1_Val1_0_0_dx(a0, a1) * Math.Cos(ch_Teki1_1_Setuno_L_V1_Val1_0_0_dr(a0, a1))
                    ch_Teki1_1_Setuno_L_V1_Val1_0_0_y(a0, a1) += ch_Teki1_1_Setuno_L_V1_Val1_0_0_dy(a0, a1) * Math.Sin(ch_Teki1_1_Setuno_L_V1_Val1_0_0_dr(a0, a1))
                    If ch_Teki1_1_Setuno_L_V1_Val1_0_0_x(a0, a1) <= -130 Or ch_Teki1_1_Setuno_L_V1_Val1_0_0_x(a0, a1) >= B640 + WG * 2 + 130 Or
                       ch_Teki1_1_Setuno_L_V1_Val1_0_0_y(a0, a1) <= -60 Or ch_Teki1_1_Setuno_L_V1_Val1_0_0_y(a0, a1) >= B720 + 60 Then
                        ch_Teki1_1_Setuno_L_V1_Val1_0_0_x(a0, a1) = B640 + 2550
                        ch_Teki1_1_Setuno_L_V1_Val1_0_0_y(a0, a1) = (B720 - 10) / 2
                        ch_Teki1_1_Setuno_L_V1_Val1_0_0_dx(a0, a1) = 0
                        ch_Teki1_1_Setuno_L_V1_Val1_0_0_dy(a0, a1) = 0
                        ch_Teki1_1_Setuno_L_V1_Val1_0_0_active(a0, a1) = 0
                    End If

                    If ch_Teki1_1_Setuno_L_V1_Val1_0_0_x(a0, a1) > 0 Then
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Setuno_L_V1_Val1_0_0_x(a0, a1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Setuno_L_V1_Val1_0_0_x(a0, a1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Setuno_L_V1_Val1_0_0_y(a0, a1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Setuno_L_V1_Val1_0_0_y(a0, a1) <= ch_Jiki1_1_Py + 70 Then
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
