' Updates, draws and spawns enemy bullets held in two families of parallel arrays, C_V5 and
' C_L_V5, each indexed by shooter (0 to 64) and bullet slot (0 to 99). The slots are grouped into
' five blocks of 20, and each block gets its own heading, so one volley puts out a five-way
' spread. On each call the mover steers the active C_V5 slots chosen by stage (m_Back_No) and
' shooter, moves them by a polar step, parks any that leave the margin, and tests the rest against
' the player's box. The drawing routine rotates each sprite to its heading. The C_L_V5 routines
' reset the slots, fill them in timed volleys, and carry the same turning schedule.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


        ''' <summary>
        ''' Its Image is the 12x34 sprite for stage 5 shooters 14 to 17; only the top-left 12x34
        ''' region is copied.
        ''' </summary>
        Friend WithEvents PicSt5_Sfs1_1_Val00 As System.Windows.Forms.PictureBox
        ''' <summary>
        ''' Its Image is the 16x44 sprite for stage 5 shooter 33.
        ''' </summary>
        Friend WithEvents PicSt5_Sfs2_3_Val00 As System.Windows.Forms.PictureBox

#Region "Teki1_1_"

        ''' <summary>
        ''' Sets a fixed heading in radians. MoveTeki calls this on every call for the slot, so the
        ''' heading is reasserted each time and the bullet flies straight; 98 degrees becomes about
        ''' 1.710 rad.
        ''' </summary>
        Private Sub Move_Ptn_No1_Teki1_1_C_V5_1_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer)
            ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1) = (PI * KakuDo0) / 180
        End Sub

        ''' <summary>
        ''' Three-phase turning schedule driven by the slot's drt counter: hold KakuDo0, then add
        ''' KakuDo1 degrees per call, then add KakuDo2 degrees per call, then restart.
        ''' </summary>
        Private Sub Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

            ' drt counts the calls this slot has made into the schedule; it is the only clock the
            ' phases use.
            ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) += 1

            If ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) <= 11 Then
                ' Calls 1 to 11 overwrite the heading with KakuDo0, which throws away any earlier
                ' turn, so each restarted cycle snaps back to the start angle.
                ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1) = (PI * KakuDo0) / 180

            End If

            If ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) <= 74 Then
                ' The first turning phase lasts 63 calls; with KakuDo0 90 and KakuDo1 -0.9 the
                ' heading ends at 90 - 56.7 = 33.3 degrees.
                ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1) += (PI * KakuDo1) / 180
            End If

            If ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) <= 400 Then
                ' The second phase lasts 326 calls; with -0.9 it adds another -293.4 degrees, so
                ' the heading is about -260.1 degrees at call 400. Sin and Cos accept any range,
                ' so no wrapping is needed.
                ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1) += (PI * KakuDo2) / 180
            End If

            If ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) >= 401 Then
                ' Call 401 makes no turn and only resets the counter, so the next call counts 1
                ' and goes back into the hold phase.
                ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) = 0
            End If

        End Sub

        ''' <summary>
        ''' Per-call update for every active C_V5 slot: pick a heading rule by stage and shooter,
        ''' move by the heading, park slots past the margin, then test the player hit.
        ''' </summary>
        Private Sub MoveTeki1_1_C_V5_Val0_0_0()
            Dim i0 As Integer
            Dim i1 As Integer

            ' Bounds 0..64 by 0..99 match the loops in the init routine.
            For i0 = 0 To 64
                For i1 = 0 To 99

                    ' Inactive slots are skipped entirely, so parked slots neither move nor
                    ' collide.
                    If ch_Teki1_1_C_V5_Val0_0_0_active(i0, i1) = 1 Then

                        ' Stage 2, shooters 37 to 44: fixed five-way spread. The slot blocks map
                        ' to 90, 98, 82, 106 and 74 degrees, which is the centre and ±8, ±16
                        ' degrees. At 90 degrees Sin is 1, so the bullet moves toward +y.
                        If m_Back_No = 2 Then
                            If i0 >= 37 And i0 <= 44 Then
                                If i1 >= 0 And i1 <= 19 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_1_Val0_0_0((i0), (i1), 90)
                                End If
                                If i1 >= 20 And i1 <= 39 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_1_Val0_0_0((i0), (i1), 98)
                                End If
                                If i1 >= 40 And i1 <= 59 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_1_Val0_0_0((i0), (i1), 82)
                                End If
                                If i1 >= 60 And i1 <= 79 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_1_Val0_0_0((i0), (i1), 106)
                                End If
                                If i1 >= 80 And i1 <= 99 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_1_Val0_0_0((i0), (i1), 74)
                                End If
                            End If
                            ' Shooter 49 curves by -0.9 degrees per call in both turning phases,
                            ' and shooter 50 mirrors it with +0.9, so the two spreads spiral in
                            ' opposite directions.
                            If i0 = 49 Then
                                If i1 >= 0 And i1 <= 19 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0((i0), (i1), 90, -0.9, -0.9)
                                End If
                                If i1 >= 20 And i1 <= 39 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0((i0), (i1), 98, -0.9, -0.9)
                                End If
                                If i1 >= 40 And i1 <= 59 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0((i0), (i1), 82, -0.9, -0.9)
                                End If
                                If i1 >= 60 And i1 <= 79 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0((i0), (i1), 106, -0.9, -0.9)
                                End If
                                If i1 >= 80 And i1 <= 99 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0((i0), (i1), 74, -0.9, -0.9)
                                End If
                            End If

                            If i0 = 50 Then
                                If i1 >= 0 And i1 <= 19 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0((i0), (i1), 90, 0.9, 0.9)
                                End If
                                If i1 >= 20 And i1 <= 39 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0((i0), (i1), 98, 0.9, 0.9)
                                End If
                                If i1 >= 40 And i1 <= 59 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0((i0), (i1), 82, 0.9, 0.9)
                                End If
                                If i1 >= 60 And i1 <= 79 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0((i0), (i1), 106, 0.9, 0.9)
                                End If
                                If i1 >= 80 And i1 <= 99 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0((i0), (i1), 74, 0.9, 0.9)
                                End If
                            End If
                        End If

                        ' Stage 5, shooters 14 to 17: the same start angles with a turn of ±0.6
                        ' per call. Block 0 does not turn. Block 20-39 starts at 98 and reaches 98
                        ' - 37.8 = 60.2 degrees by the end of the first turning phase.
                        If m_Back_No = 5 Then
                            If i0 >= 14 And i0 <= 17 Then
                                If i1 >= 0 And i1 <= 19 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0(i0, i1, 90, 0.0, 0.0)
                                End If
                                If i1 >= 20 And i1 <= 39 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0(i0, i1, 98, -0.6, -0.6)
                                End If
                                If i1 >= 40 And i1 <= 59 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0(i0, i1, 82, 0.6, 0.6)
                                End If
                                If i1 >= 60 And i1 <= 79 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0(i0, i1, 106, -0.6, -0.6)
                                End If
                                If i1 >= 80 And i1 <= 99 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0(i0, i1, 74, 0.6, 0.6)
                                End If

                            End If

                            ' Shooter 33 uses the spread mirrored about 270 degrees, where Sin is
                            ' -1, so the bullets head toward -y. The turn signs are flipped to
                            ' match.
                            If i0 = 33 Then
                                If i1 >= 0 And i1 <= 19 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0(i0, i1, 270, 0.0, 0.0)
                                End If
                                If i1 >= 20 And i1 <= 39 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0(i0, i1, 278, 0.6, 0.6)
                                End If
                                If i1 >= 40 And i1 <= 59 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0(i0, i1, 262, -0.6, -0.6)
                                End If
                                If i1 >= 60 And i1 <= 79 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0(i0, i1, 286, 0.6, 0.6)
                                End If
                                If i1 >= 80 And i1 <= 99 Then
                                    Move_Ptn_No1_Teki1_1_C_V5_Val0_0_0(i0, i1, 254, -0.6, -0.6)
                                End If

                            End If

                        End If


                        ' Polar step with separate speeds per axis. With dx = dy = 13 and a
                        ' heading of 98 degrees, x changes by about -1.81 and y by about +12.87;
                        ' unequal dx and dy would stretch the path.
                        ch_Teki1_1_C_V5_Val0_0_0_x(i0, i1) += ch_Teki1_1_C_V5_Val0_0_0_dx(i0, i1) * Cos(ch_Teki1_1_C_V5_Val0_0_0_dr(i0, i1))
                        ch_Teki1_1_C_V5_Val0_0_0_y(i0, i1) += ch_Teki1_1_C_V5_Val0_0_0_dy(i0, i1) * Sin(ch_Teki1_1_C_V5_Val0_0_0_dr(i0, i1))
                        ' Leaving the margin (130 px beyond 0 and B640 + WG * 2 across, 60 px
                        ' beyond 0 and B720 down) parks the slot and frees it.
                        If ch_Teki1_1_C_V5_Val0_0_0_x(i0, i1) <= -130 Or (ch_Teki1_1_C_V5_Val0_0_0_x(i0, i1) >= (B640 + WG * 2 + 130)) Or _
                                    ch_Teki1_1_C_V5_Val0_0_0_y(i0, i1) <= -60 Or ch_Teki1_1_C_V5_Val0_0_0_y(i0, i1) >= (B720 + 60) Then
                            ' The parked values match those set by the init routine: far right of
                            ' the play area, vertically centred, speed zero.
                            ch_Teki1_1_C_V5_Val0_0_0_x(i0, i1) = (B640 + 2550)
                            ch_Teki1_1_C_V5_Val0_0_0_y(i0, i1) = (B720 - 10) / 2
                            ch_Teki1_1_C_V5_Val0_0_0_dx(i0, i1) = 0
                            ch_Teki1_1_C_V5_Val0_0_0_dy(i0, i1) = 0
                            ch_Teki1_1_C_V5_Val0_0_0_active(i0, i1) = 0
                        End If

                        ' The hit test runs only while x is above 0. It comes after the margin
                        ' check, so within this same iteration it uses whatever coordinates the
                        ' bullet was left with.
                        If ch_Teki1_1_C_V5_Val0_0_0_x(i0, i1) > 0 Then

                            ' A hit counts while the ship is active and not yet hit. BonBon only
                            ' goes from 0 to 1 here, and the bullet stays active after a hit.
                            If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                                ' The hit box is inclusive: x from Px+20 to Px+50 (30 wide) and y
                                ' from Py+30 to Py+70 (40 tall). The bullet is treated as a single
                                ' point at its centre.
                                If ch_Teki1_1_C_V5_Val0_0_0_x(i0, i1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_V5_Val0_0_0_x(i0, i1) <= ch_Jiki1_1_Px + 50 Then
                                    If ch_Teki1_1_C_V5_Val0_0_0_y(i0, i1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_V5_Val0_0_0_y(i0, i1) <= ch_Jiki1_1_Py + 70 Then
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
        ''' Draws only the stage 2 and stage 5 shooter rows that MoveTeki steers; for any other
        ''' m_Back_No this routine draws nothing.
        ''' </summary>
        Private Sub DrawTeki1_1_C_V5_Val0_0_0(ByVal CanvasWork As Bitmap)
            Dim ie0 As Integer
            Dim ie1 As Integer

            If m_Back_No = 2 Then
                For ie0 = 37 To 44
                    For ie1 = 0 To 99
                        If ch_Teki1_1_C_V5_Val0_0_0_active(ie0, ie1) = 1 Then
                            Dim m As New Drawing2D.Matrix()
                            ' The rotation is the heading in degrees minus 90, rounded by CInt and
                            ' applied around the bullet centre. At 90 degrees the rotation is 0,
                            ' so the sprite image faces the +y heading; at 98 degrees it turns 8
                            ' degrees.
                            m.RotateAt(CInt(-90 + ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1) * 180 / PI), New Point(CInt(ch_Teki1_1_C_V5_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_C_V5_Val0_0_0_y(ie0, ie1))))
                            ' A new Graphics is created for each bullet, so each transform affects
                            ' only that draw. It is disposed right after, and the matrix with it.
                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            g.Transform = m
                            ' The destination is centred on the bullet by offsetting half the size
                            ' (-14, -21). Source and destination are both 28x42, so there is no
                            ' scaling.
                            g.DrawImage(PicSt2_Hou1_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V5_Val0_0_0_x(ie0, ie1) - 14), CInt(ch_Teki1_1_C_V5_Val0_0_0_y(ie0, ie1) - 21)), New Size(28, 42)), New Rectangle(New Point(0, 0), New Size(28, 42)), GraphicsUnit.Pixel)
                            g.Dispose()
                            m.Dispose()
                        End If
                    Next
                Next
                For ie0 = 49 To 50
                    For ie1 = 0 To 99
                        If ch_Teki1_1_C_V5_Val0_0_0_active(ie0, ie1) = 1 Then
                            Dim m As New Drawing2D.Matrix()
                            m.RotateAt(CInt(-90 + ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1) * 180 / PI), New Point(CInt(ch_Teki1_1_C_V5_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_C_V5_Val0_0_0_y(ie0, ie1))))
                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            g.Transform = m
                            ' Same centring for the 36x42 sprite used by shooters 49 and 50.
                            g.DrawImage(PicSt2_Hou2_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V5_Val0_0_0_x(ie0, ie1) - 18), CInt(ch_Teki1_1_C_V5_Val0_0_0_y(ie0, ie1) - 21)), New Size(36, 42)), New Rectangle(New Point(0, 0), New Size(36, 42)), GraphicsUnit.Pixel)
                            g.Dispose()
                            m.Dispose()
                        End If
                    Next
                Next
            End If

            If m_Back_No = 5 Then
                For ie0 = 14 To 17
                    For ie1 = 0 To 99
                        If ch_Teki1_1_C_V5_Val0_0_0_active(ie0, ie1) = 1 Then
                            Dim m As New Drawing2D.Matrix()
                            m.RotateAt(CInt(-90 + ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1) * 180 / PI), New Point(CInt(ch_Teki1_1_C_V5_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_C_V5_Val0_0_0_y(ie0, ie1))))
                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            g.Transform = m
                            ' The 12x34 sprite is centred with offsets (-6, -17).
                            g.DrawImage(PicSt5_Sfs1_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V5_Val0_0_0_x(ie0, ie1) - 6), CInt(ch_Teki1_1_C_V5_Val0_0_0_y(ie0, ie1) - 17)), New Size(12, 34)), New Rectangle(New Point(0, 0), New Size(12, 34)), GraphicsUnit.Pixel)
                            g.Dispose()
                            m.Dispose()
                        End If

                    Next
                Next
                ' A single-shooter loop, for shooter 33 only.
                For ie0 = 33 To 33
                    For ie1 = 0 To 99
                        If ch_Teki1_1_C_V5_Val0_0_0_active(ie0, ie1) = 1 Then
                            Dim m As New Drawing2D.Matrix()
                            m.RotateAt(CInt(-90 + ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1) * 180 / PI), New Point(CInt(ch_Teki1_1_C_V5_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_C_V5_Val0_0_0_y(ie0, ie1))))
                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            g.Transform = m
                            ' The 16x44 sprite is centred with offsets (-8, -22).
                            g.DrawImage(PicSt5_Sfs2_3_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V5_Val0_0_0_x(ie0, ie1) - 8), CInt(ch_Teki1_1_C_V5_Val0_0_0_y(ie0, ie1) - 22)), New Size(16, 44)), New Rectangle(New Point(0, 0), New Size(16, 44)), GraphicsUnit.Pixel)
                            g.Dispose()
                            m.Dispose()
                        End If

                    Next
                Next
            End If

        End Sub

        ''' <summary>
        ''' Resets every C_L_V5 slot to the parked position and state, and clears each shooter's
        ''' volley counter. It must run before the spawn routine, which only fills slots whose
        ''' active flag is 0.
        ''' </summary>
        Private Sub InitTeki1_1_C_L_V5_Val0_0_0()
            Dim i As Integer
            Dim j As Integer

            For i = 0 To 64
                For j = 0 To 99
                    ch_Teki1_1_C_L_V5_Val0_0_0_x(i, j) = (B640 + 2550)
                    ch_Teki1_1_C_L_V5_Val0_0_0_y(i, j) = (B720 - 10) / 2
                    ch_Teki1_1_C_L_V5_Val0_0_0_dx(i, j) = 0
                    ch_Teki1_1_C_L_V5_Val0_0_0_dy(i, j) = 0
                    ch_Teki1_1_C_L_V5_Val0_0_0_dr(i, j) = 0
                    ch_Teki1_1_C_L_V5_Val0_0_0_drt(i, j) = 0
                    ch_Teki1_1_C_L_V5_Val0_0_0_acnt(i, j) = 0
                    ch_Teki1_1_C_L_V5_Val0_0_0_stf(i, j) = 0

                    ch_Teki1_1_C_L_V5_Val0_0_0_bonbon(i, j) = 0
                    ch_Teki1_1_C_L_V5_Val0_0_0_bonbon_cnt(i, j) = 0

                    ch_Teki1_1_C_L_V5_Val0_0_0_active(i, j) = 0
                Next
                ' cnt is one counter per shooter, so it is cleared in the outer loop.
                ch_Teki1_1_C_L_V5_Val0_0_0_cnt(i) = 0
            Next
        End Sub

        ''' <summary>
        ''' Spawns one C_L_V5 bullet into slot Kazu1 of shooter Kazu0 only if that slot is free. A
        ''' volley aimed at a slot that is still in flight leaves that slot untouched. For stage and
        ''' shooter pairs not listed below, position and heading keep whatever the slot already
        ''' held.
        ''' </summary>
        Private Sub PutTeki1_1_C_L_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

            If ch_Teki1_1_C_L_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
                If m_Back_No = 2 Then
                    If Kazu0 >= 53 And Kazu0 <= 55 Then
                        If Kazu1 >= 0 And Kazu1 <= 99 Then
                            ' This simplifies to x = Px - 15 - Rt1_2 and y = Py + 331, measured
                            ' from the shooter's position.
                            ch_Teki1_1_C_L_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 30 - ch_Teki1_1_Rt1_2(Kazu0) + 30
                            ch_Teki1_1_C_L_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 + 92 + 286
                        End If
                        ' Every spawn branch aims straight toward +y, at 90 degrees.
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = PI * 90 / 180
                    End If
                End If

                If m_Back_No = 3 Then
                    ' And binds tighter than Or, so this reads as shooters 41 to 43, or shooter
                    ' 56.
                    If Kazu0 >= 41 And Kazu0 <= 43 Or Kazu0 = 56 Then
                        If Kazu1 >= 0 And Kazu1 <= 99 Then
                            ' The -20 + 20 cancels out, giving x = Px - 163 - 0.9·Rt1_2 -
                            ' 2.1·Rt1_3 - 7.8·Rt1_4 and y = Py + 69.
                            ch_Teki1_1_C_L_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 74 - 89 - (0.9 * ch_Teki1_1_Rt1_2(Kazu0)) - (2.1 * ch_Teki1_1_Rt1_3(Kazu0)) - (7.8 * ch_Teki1_1_Rt1_4(Kazu0)) - 20 + 20
                            ch_Teki1_1_C_L_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 40 + 6 - 58 + 200
                        End If
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = PI * 90 / 180
                    End If
                End If


                If m_Back_No = 4 Then
                    If Kazu0 = 26 Then
                        If Kazu1 >= 0 And Kazu1 <= 99 Then
                            ' This simplifies to x = Px - 120 - 0.9·Rt1_2 - 3.8·Rt1_3 and y = Py +
                            ' 230.
                            ch_Teki1_1_C_L_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 36 - 51 - (0.9 * ch_Teki1_1_Rt1_2(Kazu0)) - (3.8 * ch_Teki1_1_Rt1_3(Kazu0)) - 33
                            ch_Teki1_1_C_L_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 34 - 61 + 99 + 246
                        End If
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = PI * 90 / 180
                    End If


                    If Kazu0 = 27 Then
                        If Kazu1 >= 0 And Kazu1 <= 99 Then
                            ' This simplifies to x = Px - 25 - 0.4·Rt1_2 and y = Py + 162.
                            ch_Teki1_1_C_L_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - (0.4 * ch_Teki1_1_Rt1_2(Kazu0)) + 40
                            ch_Teki1_1_C_L_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 12 + 170
                        End If
                        ch_Teki1_1_C_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = PI * 90 / 180
                    End If

                End If


                ' Every spawn gets speed 13 on both axes, so at 90 degrees the step is (0, 13) per
                ' move.
                If Kazu1 >= 0 And Kazu1 <= 99 Then
                    ch_Teki1_1_C_L_V5_Val0_0_0_dx(Kazu0, Kazu1) = 13
                    ch_Teki1_1_C_L_V5_Val0_0_0_dy(Kazu0, Kazu1) = 13
                End If
                ' drt goes back to 0 so the turning schedule starts again from its hold phase for
                ' this bullet.
                ch_Teki1_1_C_L_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_C_L_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_C_L_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1

                ch_Teki1_1_C_L_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_C_L_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

                ' The slot is marked active last, after its state is filled in.
                ch_Teki1_1_C_L_V5_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
        End Sub

        ''' <summary>
        ''' Fires one volley when the shooter's counter equals 5·i. It puts bullet i of each 20-slot
        ''' block (i, 20+i, …, 80+i), one per heading block.
        ''' </summary>
        Private Sub SetPtn5Teki1_1_C_L_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
            If ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) = (5 * i) Then
                PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, (0 + i))
                PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, (20 + i))
                PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, (40 + i))
                PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, (60 + i))
                PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, (80 + i))
            End If
        End Sub

        ''' <summary>
        ''' Same as the five-step variant, but the counter is compared against 3·i, so volleys would
        ''' fall at counts 0, 3, … 57.
        ''' </summary>
        Private Sub SetPtn3Teki1_1_C_L_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
            If ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) = (3 * i) Then
                PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, (0 + i))
                PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, (20 + i))
                PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, (40 + i))
                PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, (60 + i))
                PutTeki1_1_C_L_V5_Val0_0_0(Kazu0, (80 + i))
            End If
        End Sub

        ''' <summary>
        ''' Advances the shooter's counter and fires the volleys. The counter is raised before the
        ''' loop, so volleys occur at counts 5, 10, … 95, for slot indices 1 to 19. At 95 it wraps
        ''' to 0 after firing, so the pattern repeats every 95 calls. The counter also rises for
        ''' unlisted shooters in these stages, but only listed shooters wrap it.
        ''' </summary>
        Private Sub SetTeki1_1_C_L_V5_Val0_0_0(ByVal Kazu0 As Integer)
            Dim i As Integer

            If m_Back_No = 2 Then
                ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) += 1
                If Kazu0 >= 53 And Kazu0 <= 55 Then
                    For i = 0 To 19
                        SetPtn5Teki1_1_C_L_V5_Val0_0_0(Kazu0, i)
                    Next
                    If ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) >= 95 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) = 0
                    End If
                End If
            End If

            If m_Back_No = 3 Then
                ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) += 1
                If Kazu0 >= 41 And Kazu0 <= 43 Or Kazu0 = 56 Then
                    For i = 0 To 19
                        SetPtn5Teki1_1_C_L_V5_Val0_0_0(Kazu0, i)
                    Next
                    If ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) >= 95 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) = 0
                    End If
                End If
            End If


            If m_Back_No = 4 Then
                ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) += 1
                If Kazu0 = 26 Or Kazu0 = 27 Then
                    For i = 0 To 19
                        SetPtn5Teki1_1_C_L_V5_Val0_0_0(Kazu0, i)
                    Next
                    If ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) >= 95 Then
                        ch_Teki1_1_C_L_V5_Val0_0_0_cnt(Kazu0) = 0
                    End If
                End If
            End If

        End Sub

        ''' <summary>
        ''' Same fixed-heading setter as the C_V5 one, applied to the C_L_V5 arrays.
        ''' </summary>
        Private Sub Move_Ptn_No1_Teki1_1_C_L_V5_1_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer)
            ch_Teki1_1_C_L_V5_Val0_0_0_dr(ie0, ie1) = (PI * KakuDo0) / 180
        End Sub

        ''' <summary>
        ''' Same three-phase turning schedule as the C_V5 version, on the C_L_V5 counters and
        ''' headings: hold for calls 1 to 11, turn for 12 to 74, turn for 75 to 400, restart at 401.
        ''' </summary>
        Private Sub Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

            ch_Teki1_1_C_L_V5_Val0_0_0_drt(ie0, ie1) += 1

            If ch_Teki1_1_C_L_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_L_V5_Val0_0_0_drt(ie0, ie1) <= 11 Then
                ch_Teki1_1_C_L_V5_Val0_0_0_dr(ie0, ie1) = (PI * KakuDo0) / 180
            End If

            If ch_Teki1_1_C_L_V5_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_L_V5_Val0_0_0_drt(ie0, ie1) <= 74 Then
                ch_Teki1_1_C_L_V5_Val0_0_0_dr(ie0, ie1) += (PI * KakuDo1) / 180
            End If

            If ch_Teki1_1_C_L_V5_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_L_V5_Val0_0_0_drt(ie0, ie1) <= 400 Then
                ch_Teki1_1_C_L_V5_Val0_0_0_dr(ie0, ie1) += (PI * KakuDo2) / 180
            End If

            If ch_Teki1_1_C_L_V5_Val0_0_0_drt(ie0, ie1) >= 401 Then
                ch_Teki1_1_C_L_V5_Val0_0_0_drt(ie0, ie1) = 0
            End If

        End Sub

#End Region

    End Class
