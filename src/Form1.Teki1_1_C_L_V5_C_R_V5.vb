' Runs curving five-way enemy shots for backgrounds 2, 3 and 4, keeping each shot in 65×100 slot
' arrays indexed by shooter number and shot number. SetTeki1_1_C_R_V5_Val0_0_0 counts its own
' calls per shooter, and at set counts PutTeki1_1_C_R_V5_Val0_0_0 fills one free slot in each of
' the five 20-slot groups at a point relative to that shooter. On each call the Move routines
' steer every active shot by its group's turning schedule, step it along its heading, park it once
' it leaves the play area and flag the player as hit on contact. DrawTeki1_1_C_L_V5_Val0_0_0 blits
' each active left-family shot rotated to its heading.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System.Drawing.Drawing2D
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Teki1_1_C_L_V5_Val0_0_0"

    ''' <summary>
    ''' Scans every slot, not just the shooters used by the current background. A shot in an
    ''' unlisted shooter row still moves in a straight line on its stored heading, because only the
    ''' listed rows are steered.
    ''' </summary>
    Private Sub MoveTeki1_1_C_L_V5_Val0_0_0()
        Dim i As Integer
        Dim m As Integer
        For i = 0 To 64
            For m = 0 To 99
                ' Slots with active 0 are parked and skipped entirely, so they cost no movement or
                ' collision work.
                If ch_Teki1_1_C_L_V5_Val0_0_0_active(i, m) = 1 Then
                    '■
                    If m_Back_No = 2 Then
                        ' The five 20-slot groups get base headings 74, 82, 90, 98 and 106
                        ' degrees, a fan 8 degrees apart around straight down (90). The -0.9
                        ' arguments give the left family the opposite curl to the right family's
                        ' +0.9 on these backgrounds.
                        If i >= 53 And i <= 55 Then
                            If m >= 0 And m <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 90, -0.9, -0.9)
                            End If
                            If m >= 20 And m <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 98, -0.9, -0.9)
                            End If
                            If m >= 40 And m <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 82, -0.9, -0.9)
                            End If
                            If m >= 60 And m <= 79 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 106, -0.9, -0.9)
                            End If
                            If m >= 80 And m <= 99 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 74, -0.9, -0.9)
                            End If
                        End If
                    End If
                    If m_Back_No = 3 Then
                        ' Background 3 uses shooters 41 to 43 plus shooter 56, with the same fan
                        ' and curl as background 2.
                        If (i >= 41 And i <= 43) Or i = 56 Then
                            If m >= 0 And m <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 90, -0.9, -0.9)
                            End If
                            If m >= 20 And m <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 98, -0.9, -0.9)
                            End If
                            If m >= 40 And m <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 82, -0.9, -0.9)
                            End If
                            If m >= 60 And m <= 79 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 106, -0.9, -0.9)
                            End If
                            If m >= 80 And m <= 99 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 74, -0.9, -0.9)
                            End If
                        End If
                    End If
                    If m_Back_No = 4 Then
                        ' Shooter 26's fan is centred on 110 degrees, mirroring the right family's
                        ' 70 degrees about straight down.
                        If i = 26 Then
                            '↑
                            If m >= 0 And m <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 110, -0.9, -0.9)
                            End If
                            If m >= 20 And m <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 118, -0.9, -0.9)
                            End If
                            If m >= 40 And m <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 102, -0.9, -0.9)
                            End If
                            If m >= 60 And m <= 79 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 126, -0.9, -0.9)
                            End If
                            If m >= 80 And m <= 99 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 94, -0.9, -0.9)
                            End If
                        End If
                        ' Shooter 27 turns the other way (+0.9), the reverse of the right family's
                        ' shooter 27, and its fan of 82 to 114 degrees is centred on 98.
                        If i = 27 Then
                            If m >= 0 And m <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 98, 0.9, 0.9)
                            End If
                            If m >= 20 And m <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 106, 0.9, 0.9)
                            End If
                            If m >= 40 And m <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 90, 0.9, 0.9)
                            End If
                            If m >= 60 And m <= 79 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 114, 0.9, 0.9)
                            End If
                            If m >= 80 And m <= 99 Then
                                Move_Ptn_No1_Teki1_1_C_L_V5_Val0_0_0(i, m, 82, 0.9, 0.9)
                            End If
                        End If
                    End If
                    ' Speed times cos/sin of the heading in radians. With y growing downward, dr =
                    ' π/2 moves straight down. For example, heading 98° at speed 13 gives about
                    ' -1.81 in x and +12.87 in y per call.
                    ch_Teki1_1_C_L_V5_Val0_0_0_x(i, m) += ch_Teki1_1_C_L_V5_Val0_0_0_dx(i, m) * Math.Cos(ch_Teki1_1_C_L_V5_Val0_0_0_dr(i, m))
                    ch_Teki1_1_C_L_V5_Val0_0_0_y(i, m) += ch_Teki1_1_C_L_V5_Val0_0_0_dy(i, m) * Math.Sin(ch_Teki1_1_C_L_V5_Val0_0_0_dr(i, m))
                    ' Out-of-area test with margins of 130 in x beyond the playfield width B640 +
                    ' WG * 2, and 60 above and below B720.
                    If ch_Teki1_1_C_L_V5_Val0_0_0_x(i, m) <= -130 Or ch_Teki1_1_C_L_V5_Val0_0_0_x(i, m) >= B640 + WG * 2 + 130 Or ch_Teki1_1_C_L_V5_Val0_0_0_y(i, m) <= -60 Or ch_Teki1_1_C_L_V5_Val0_0_0_y(i, m) >= B720 + 60 Then
                        ' Parking values match those set by the Init routine, so a freed slot
                        ' looks the same as a never-used one until it is respawned.
                        ch_Teki1_1_C_L_V5_Val0_0_0_x(i, m) = B640 + 2550
                        ch_Teki1_1_C_L_V5_Val0_0_0_y(i, m) = (B720 - 10) / 2
                        ch_Teki1_1_C_L_V5_Val0_0_0_dx(i, m) = 0
                        ch_Teki1_1_C_L_V5_Val0_0_0_dy(i, m) = 0
                        ch_Teki1_1_C_L_V5_Val0_0_0_active(i, m) = 0
                    End If
                    ' The hit test runs in the same pass as the move, so a shot parked just above
                    ' is tested at its parked x.
                    If ch_Teki1_1_C_L_V5_Val0_0_0_x(i, m) > 0 Then
                        ' Only a live player who is not already hit can be flagged, so several
                        ' overlapping shots on one call set BonBon once.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 30 wide by 40 tall, offset from the player's stored
                            ' position: x from Px+20 to Px+50 and y from Py+30 to Py+70. Both
                            ' edges are included.
                            If ch_Teki1_1_C_L_V5_Val0_0_0_x(i, m) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_L_V5_Val0_0_0_x(i, m) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_L_V5_Val0_0_0_y(i, m) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_L_V5_Val0_0_0_y(i, m) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Draws only the shooter rows steered on the current background, so shots in other rows stay
    ''' invisible even while active.
    ''' </summary>
    Private Sub DrawTeki1_1_C_L_V5_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim i As Integer
        Dim m As Integer
        Dim mat As Matrix
        Dim g As Graphics
        If m_Back_No = 2 Then
            For i = 53 To 55
                For m = 0 To 99
                    If ch_Teki1_1_C_L_V5_Val0_0_0_active(i, m) = 1 Then
                        ' A fresh Matrix and Graphics per shot lets each shot carry its own
                        ' rotation. Both are disposed right after the blit so no transform leaks
                        ' into the next draw.
                        mat = New Matrix()
                        ' Rotates by the heading in degrees minus 90, about the shot's own centre,
                        ' so the sprite image is taken as pointing straight down. For example, dr
                        ' = π/2 gives 0° and draws unrotated. CInt rounds the angle to whole
                        ' degrees.
                        mat.RotateAt(CInt(-90 + ch_Teki1_1_C_L_V5_Val0_0_0_dr(i, m) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_L_V5_Val0_0_0_x(i, m)), CInt(ch_Teki1_1_C_L_V5_Val0_0_0_y(i, m))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        ' The 22×50 destination is offset by half its size (-11, -25), so the
                        ' sprite is centred on the shot position before rotation. The source
                        ' rectangle takes the same 22×50 from the image's top-left.
                        g.DrawImage(PicSt2_Sfs1_2_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_L_V5_Val0_0_0_x(i, m) - 11), CInt(ch_Teki1_1_C_L_V5_Val0_0_0_y(i, m) - 25)), New Size(22, 50)), New Rectangle(New Point(0, 0), New Size(22, 50)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If
        If m_Back_No = 3 Then
            For i = 41 To 43
                For m = 0 To 99
                    If ch_Teki1_1_C_L_V5_Val0_0_0_active(i, m) = 1 Then
                        mat = New Matrix()
                        mat.RotateAt(CInt(-90 + ch_Teki1_1_C_L_V5_Val0_0_0_dr(i, m) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_L_V5_Val0_0_0_x(i, m)), CInt(ch_Teki1_1_C_L_V5_Val0_0_0_y(i, m))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt3_Sfs2_7_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_L_V5_Val0_0_0_x(i, m) - 10), CInt(ch_Teki1_1_C_L_V5_Val0_0_0_y(i, m) - 24)), New Size(20, 48)), New Rectangle(New Point(0, 0), New Size(20, 48)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
            ' Shooter 56 is drawn in a separate loop with the same sprite and size as shooters 41
            ' to 43, so all four shooter rows used by background 3 are drawn.
            For m = 0 To 99
                If ch_Teki1_1_C_L_V5_Val0_0_0_active(56, m) = 1 Then
                    mat = New Matrix()
                    mat.RotateAt(CInt(-90 + ch_Teki1_1_C_L_V5_Val0_0_0_dr(56, m) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_L_V5_Val0_0_0_x(56, m)), CInt(ch_Teki1_1_C_L_V5_Val0_0_0_y(56, m))))
                    g = Graphics.FromImage(CanvasWork)
                    g.Transform = mat
                    g.DrawImage(PicSt3_Sfs2_7_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_L_V5_Val0_0_0_x(56, m) - 10), CInt(ch_Teki1_1_C_L_V5_Val0_0_0_y(56, m) - 24)), New Size(20, 48)), New Rectangle(New Point(0, 0), New Size(20, 48)), GraphicsUnit.Pixel)
                    g.Dispose()
                    mat.Dispose()
                End If
            Next
        End If
        If m_Back_No = 4 Then
            For i = 26 To 27
                For m = 0 To 99
                    If ch_Teki1_1_C_L_V5_Val0_0_0_active(i, m) = 1 Then
                        mat = New Matrix()
                        mat.RotateAt(CInt(-90 + ch_Teki1_1_C_L_V5_Val0_0_0_dr(i, m) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_L_V5_Val0_0_0_x(i, m)), CInt(ch_Teki1_1_C_L_V5_Val0_0_0_y(i, m))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        ' On background 4 the two shooters share the rotation setup but use
                        ' different sprites and sizes: 18×42 for shooter 26 and 20×40 for shooter
                        ' 27.
                        If i = 26 Then
                            g.DrawImage(PicSt4_Sfs2_6_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_L_V5_Val0_0_0_x(i, m) - 9), CInt(ch_Teki1_1_C_L_V5_Val0_0_0_y(i, m) - 21)), New Size(18, 42)), New Rectangle(New Point(0, 0), New Size(18, 42)), GraphicsUnit.Pixel)
                        End If
                        If i = 27 Then
                            g.DrawImage(PicSt4_Sfs3_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_L_V5_Val0_0_0_x(i, m) - 10), CInt(ch_Teki1_1_C_L_V5_Val0_0_0_y(i, m) - 20)), New Size(20, 40)), New Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If
        Return
    End Sub

#End Region

#Region "Teki1_1_C_R_V5_Val0_0_0"

    ''' <summary>
    ''' Resets every right-family slot to the parked, inactive state and zeroes each shooter's
    ''' volley counter. It must run before the first Set call so the counter starts its cycle from
    ''' 0.
    ''' </summary>
    Private Sub InitTeki1_1_C_R_V5_Val0_0_0()
        Dim i As Integer
        Dim m As Integer
        For i = 0 To 64
            For m = 0 To 99
                ch_Teki1_1_C_R_V5_Val0_0_0_x(i, m) = B640 + 2550
                ch_Teki1_1_C_R_V5_Val0_0_0_y(i, m) = (B720 - 10) / 2
                ch_Teki1_1_C_R_V5_Val0_0_0_dx(i, m) = 0
                ch_Teki1_1_C_R_V5_Val0_0_0_dy(i, m) = 0
                ch_Teki1_1_C_R_V5_Val0_0_0_dr(i, m) = 0
                ch_Teki1_1_C_R_V5_Val0_0_0_drt(i, m) = 0
                ch_Teki1_1_C_R_V5_Val0_0_0_acnt(i, m) = 0
                ch_Teki1_1_C_R_V5_Val0_0_0_stf(i, m) = 0
                ch_Teki1_1_C_R_V5_Val0_0_0_bonbon(i, m) = 0
                ch_Teki1_1_C_R_V5_Val0_0_0_bonbon_cnt(i, m) = 0
                ch_Teki1_1_C_R_V5_Val0_0_0_active(i, m) = 0
            Next
            ' One counter per shooter row, shared by all 100 of that shooter's shots.
            ch_Teki1_1_C_R_V5_Val0_0_0_cnt(i) = 0
        Next
        Return
    End Sub

    ''' <summary>
    ''' Kazu0 is the shooter row and Kazu1 the shot slot. A slot that is still active is left
    ''' untouched, so a volley never restarts a shot in flight.
    ''' </summary>
    Private Sub PutTeki1_1_C_R_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_C_R_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            ' Spawn position and starting heading are set only when the background and shooter
            ' match one of the branches below. Otherwise the slot keeps whatever x, y and dr it
            ' already holds.
            If m_Back_No = 2 Then
                If Kazu0 >= 53 And Kazu0 <= 55 Then
                    If Kazu1 >= 0 And Kazu1 <= 99 Then
                        ' This simplifies to Px + Rt1_2 + 45 and Py + 331, placing the spawn point
                        ' relative to the shooter's position and its Rt1_2 value.
                        ch_Teki1_1_C_R_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + ch_Teki1_1_Rt1_2(Kazu0) + 30
                        ch_Teki1_1_C_R_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 + 92 + 286
                    End If
                    ' Starts the shot heading straight down. The first Move call sets drt to 1 and
                    ' replaces this with the group's base angle.
                    ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
                End If
            End If

            If m_Back_No = 3 Then
                If (Kazu0 >= 41 And Kazu0 <= 43) Or Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 99 Then
                        ' The constants sum to 193, so x = Px + 193 + 0.9·Rt1_2 + 2.1·Rt1_3 +
                        ' 7.8·Rt1_4.
                        ch_Teki1_1_C_R_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 74 + 89 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 2.1 * ch_Teki1_1_Rt1_3(Kazu0) + 7.8 * ch_Teki1_1_Rt1_4(Kazu0) + 178 - 20 + 20
                        ' The constants sum to 69, so y = Py + 69.
                        ch_Teki1_1_C_R_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 40 + 6 - 58 + 200
                    End If
                    ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
                End If
            End If

            If m_Back_No = 4 Then
                If Kazu0 = 26 Then
                    If Kazu1 >= 0 And Kazu1 <= 99 Then
                        ' This reduces to Px + 150 + 0.9·Rt1_2 + 3.8·Rt1_3 and Py + 230.
                        ch_Teki1_1_C_R_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 36 + 51 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.8 * ch_Teki1_1_Rt1_3(Kazu0) + 33 + 102
                        ch_Teki1_1_C_R_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 34 - 61 + 99 + 246
                    End If
                    ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
                End If
                If Kazu0 = 27 Then
                    If Kazu1 >= 0 And Kazu1 <= 99 Then
                        ' This reduces to Px + 55 + 0.4·Rt1_2 and Py + 162.
                        ch_Teki1_1_C_R_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 40
                        ch_Teki1_1_C_R_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 12 + 170
                    End If
                    ch_Teki1_1_C_R_V5_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
                End If
            End If

            ' Every spawned shot gets speed 13 on both axes, so its speed stays 13 whatever its
            ' heading.
            If Kazu1 >= 0 And Kazu1 <= 99 Then
                ch_Teki1_1_C_R_V5_Val0_0_0_dx(Kazu0, Kazu1) = 13
                ch_Teki1_1_C_R_V5_Val0_0_0_dy(Kazu0, Kazu1) = 13
            End If
            ' Zeroing drt restarts the turning schedule in Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0
            ' from its first phase.
            ch_Teki1_1_C_R_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_R_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_R_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' active is set last, after all state is in place, so the Move pass never sees a
            ' half-initialised slot.
            ch_Teki1_1_C_R_V5_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
        Return
    End Sub

    ''' <summary>
    ''' Fires when the shooter's counter equals 5·i, filling slot i of each 20-slot group. One call
    ''' spawns the five fan directions together, at most one shot per group.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_R_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, 80 + i)
        End If
    End Sub

    ''' <summary>
    ''' Same as the five-step pattern but keyed to 3·i, so volleys would come every third count.
    ''' </summary>
    Private Sub SetPtn3Teki1_1_C_R_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) = 3 * i Then
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_C_R_V5_Val0_0_0(Kazu0, 80 + i)
        End If
    End Sub

    ''' <summary>
    ''' The counter advances on backgrounds 2 to 4 even for a shooter outside the listed rows, but
    ''' only listed shooters spawn.
    ''' </summary>
    Private Sub SetTeki1_1_C_R_V5_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No = 2 Then
            ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) += 1
            If Kazu0 >= 53 And Kazu0 <= 55 Then
                ' Checking all 20 indices finds at most one match. For example, when the count
                ' reaches 35, only i = 7 fires, filling slots 7, 27, 47, 67 and 87.
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_C_R_V5_Val0_0_0(Kazu0, i)
                Next
                ' The volley for i = 19 at count 95 fires in the loop above before this reset, and
                ' the next call continues from 1. Volleys therefore fall at counts 5, 10, … 95,
                ' every fifth call.
                If ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 3 Then
            ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) += 1
            If (Kazu0 >= 41 And Kazu0 <= 43) Or Kazu0 = 56 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_C_R_V5_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 4 Then
            ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) += 1
            If Kazu0 = 26 Or Kazu0 = 27 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_C_R_V5_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_R_V5_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Sets the heading directly from whole degrees, with no timing schedule.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_R_V5_1_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer)
        ch_Teki1_1_C_R_V5_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        Return
    End Sub

    ''' <summary>
    ''' Steers one shot on a 401-call cycle kept in drt. KakuDo0 is the fixed starting heading, and
    ''' KakuDo1 and KakuDo2 are per-call turns in degrees for the two later phases.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

        ' drt counts up by one on every call, so the phase depends only on how many Move passes
        ' the shot has been through since spawning.
        ch_Teki1_1_C_R_V5_Val0_0_0_drt(ie0, ie1) += 1

        ' On calls 1 to 11 the heading is held at the base angle, which also replaces the π/2 set
        ' on spawn.
        If ch_Teki1_1_C_R_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_R_V5_Val0_0_0_drt(ie0, ie1) <= 11 Then
            '>
            ch_Teki1_1_C_R_V5_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If

        ' On calls 12 to 74 the heading turns 63 times, so ±0.9 per call adds up to 56.7 degrees.
        If ch_Teki1_1_C_R_V5_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_R_V5_Val0_0_0_drt(ie0, ie1) <= 74 Then
            '↓
            ch_Teki1_1_C_R_V5_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If

        ' On calls 75 to 400 it keeps turning, 326 × 0.9 = 293.4 degrees with the values passed.
        ' Most shots leave the area and are parked before this phase ends.
        If ch_Teki1_1_C_R_V5_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_R_V5_Val0_0_0_drt(ie0, ie1) <= 400 Then
            '<
            ch_Teki1_1_C_R_V5_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If

        ' Wrapping to 0 makes the next call count 1 and snap the heading back to KakuDo0,
        ' restarting the cycle.
        If ch_Teki1_1_C_R_V5_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_C_R_V5_Val0_0_0_drt(ie0, ie1) = 0
        End If

        Return
    End Sub

    ''' <summary>
    ''' Same per-slot pass as the left-family Move routine, using the right family's arrays and its
    ''' own steering routine.
    ''' </summary>
    Private Sub MoveTeki1_1_C_R_V5_Val0_0_0()
        Dim i As Integer
        Dim m As Integer
        For i = 0 To 64
            For m = 0 To 99
                If ch_Teki1_1_C_R_V5_Val0_0_0_active(i, m) = 1 Then
                    ' Background 2 and 3 groups use the fan 74 to 106 degrees with +0.9 per call.
                    ' On screen, with y pointing down, this turns clockwise, mirroring the left
                    ' family.
                    If m_Back_No = 2 Then
                        If i >= 53 And i <= 55 Then
                            If m >= 0 And m <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 90, 0.9, 0.9)
                            End If
                            If m >= 20 And m <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 98, 0.9, 0.9)
                            End If
                            If m >= 40 And m <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 82, 0.9, 0.9)
                            End If
                            If m >= 60 And m <= 79 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 106, 0.9, 0.9)
                            End If
                            If m >= 80 And m <= 99 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 74, 0.9, 0.9)
                            End If
                        End If
                    End If
                    If m_Back_No = 3 Then
                        If (i >= 41 And i <= 43) Or i = 56 Then
                            If m >= 0 And m <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 90, 0.9, 0.9)
                            End If
                            If m >= 20 And m <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 98, 0.9, 0.9)
                            End If
                            If m >= 40 And m <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 82, 0.9, 0.9)
                            End If
                            If m >= 60 And m <= 79 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 106, 0.9, 0.9)
                            End If
                            If m >= 80 And m <= 99 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 74, 0.9, 0.9)
                            End If
                        End If
                    End If
                    If m_Back_No = 4 Then
                        ' Shooter 26's fan of 54 to 86 degrees is centred on 70, tilted 20 degrees
                        ' to the right of straight down.
                        If i = 26 Then
                            '↑
                            If m >= 0 And m <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 70, 0.9, 0.9)
                            End If
                            If m >= 20 And m <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 78, 0.9, 0.9)
                            End If
                            If m >= 40 And m <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 62, 0.9, 0.9)
                            End If
                            If m >= 60 And m <= 79 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 86, 0.9, 0.9)
                            End If
                            If m >= 80 And m <= 99 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 54, 0.9, 0.9)
                            End If
                        End If
                        ' Shooter 27 curls with -0.9, the reverse of the other right-family
                        ' groups, and its fan of 66 to 98 degrees is centred on 82.
                        If i = 27 Then
                            If m >= 0 And m <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 82, -0.9, -0.9)
                            End If
                            If m >= 20 And m <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 90, -0.9, -0.9)
                            End If
                            If m >= 40 And m <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 74, -0.9, -0.9)
                            End If
                            If m >= 60 And m <= 79 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 98, -0.9, -0.9)
                            End If
                            If m >= 80 And m <= 99 Then
                                Move_Ptn_No1_Teki1_1_C_R_V5_Val0_0_0(i, m, 66, -0.9, -0.9)
                            End If
                        End If
                    End If
                    ' Same stepping as the left family: x and y advance by speed times cos and sin
                    ' of dr, with the heading in radians.
                    ch_Teki1_1_C_R_V5_Val0_0_0_x(i, m) += ch_Teki1_1_C_R_V5_Val0_0_0_dx(i, m) * Math.Cos(ch_Teki1_1_C_R_V5_Val0_0_0_dr(i, m))
                    ch_Teki1_1_C_R_V5_Val0_0_0_y(i, m) += ch_Teki1_1_C_R_V5_Val0_0_0_dy(i, m) * Math.Sin(ch_Teki1_1_C_R_V5_Val0_0_0_dr(i, m))
                    ' The bounds and parking values are identical to the left family's, so both
                    ' families are freed at the same edges.
                    If ch_Teki1_1_C_R_V5_Val0_0_0_x(i, m) <= -130 Or ch_Teki1_1_C_R_V5_Val0_0_0_x(i, m) >= B640 + WG * 2 + 130 Or ch_Teki1_1_C_R_V5_Val0_0_0_y(i, m) <= -60 Or ch_Teki1_1_C_R_V5_Val0_0_0_y(i, m) >= B720 + 60 Then
                        ch_Teki1_1_C_R_V5_Val0_0_0_x(i, m) = B640 + 2550
                        ch_Teki1_1_C_R_V5_Val0_0_0_y(i, m) = (B720 - 10) / 2
                        ch_Teki1_1_C_R_V5_Val0_0_0_dx(i, m) = 0
                        ch_Teki1_1_C_R_V5_Val0_0_0_dy(i, m) = 0
                        ch_Teki1_1_C_R_V5_Val0_0_0_active(i, m) = 0
                    End If
                    ' The hit test reuses the player's 30×40 box and the single BonBon flag, so a
                    ' hit from either family is recorded the same way.
                    If ch_Teki1_1_C_R_V5_Val0_0_0_x(i, m) > 0 Then
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_C_R_V5_Val0_0_0_x(i, m) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_R_V5_Val0_0_0_x(i, m) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_R_V5_Val0_0_0_y(i, m) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_R_V5_Val0_0_0_y(i, m) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub

#End Region

End Class
