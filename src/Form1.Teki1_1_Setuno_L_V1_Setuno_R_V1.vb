' Manages pools of enemy projectiles held in parallel arrays, each indexed by parent enemy (0 to
' 64) and shot slot (0 to 19), with one set of routines per group. An Init routine parks every
' slot off screen. The per-parent Set routine advances a launch counter and, through SetPtn5, asks
' Put to launch the slot whose turn has come; Put places the shot on a circle around the parent's
' position and aims it outward along that circle's angle. Move steps every active shot along its
' heading, retires shots that leave the play area and flags a hit on the ship. Draw paints active
' shots rotated to their heading, and the stage number m_Back_No selects which parents, offsets
' and sprites apply.
Option Strict Off
Option Explicit On
Imports System
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports IxvoVik.GSPicture
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the active slots of parent 56, in stage 5 only, each as the 18 by 40 top-left region
    ''' of the sprite image, centered on the shot's position and rotated about it to match its
    ''' heading.
    ''' </summary>
    Private Sub DrawTeki1_1_Setuno_L_V1_Val1_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        If (m_Back_No = 5) Then
            For i As Integer = 56 To 56
                For M As Integer = 0 To 19
                    If (ch_Teki1_1_Setuno_L_V1_Val1_0_0_active(i, M) = 1) Then
                        Dim Im As New System.Drawing.Drawing2D.Matrix
                        ' dr is in radians and the sprite is treated as pointing along +y, so 90
                        ' degrees is subtracted: dr = pi/2 (moving straight down) gives a rotation
                        ' of 0, and dr = pi gives 90. CInt rounds the degrees, and Option Strict
                        ' Off lets the Double coordinates convert to Integer for Point.
                        Im.RotateAt(CInt(-90 + ch_Teki1_1_Setuno_L_V1_Val1_0_0_dr(i, M) * 180 / Math.PI), New Point(ch_Teki1_1_Setuno_L_V1_Val1_0_0_x(i, M), ch_Teki1_1_Setuno_L_V1_Val1_0_0_y(i, M)))
                        ' A fresh Graphics and Matrix per shot keep one shot's rotation from
                        ' carrying into the next; both are disposed right after drawing.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Im
                        ' The destination is offset by half the sprite size (9, 20), so the image
                        ' is centered on (x, y), the same point the rotation pivots around.
                        g.DrawImage(Me.PicSt5_Fbs4_5_Val00.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Setuno_L_V1_Val1_0_0_x(i, M) - 9, ch_Teki1_1_Setuno_L_V1_Val1_0_0_y(i, M) - 20), New System.Drawing.Size(18, 40)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(18, 40)), GraphicsUnit.Pixel)
                        g.Dispose()
                        Im.Dispose()
                    End If
                Next M
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Parks all 65 turrets by 20 slots off to the right at x = B640 + 2550 and at y = (B720 - 10)
    ''' / 2, inactive with zero speed. It also clears each turret's launch counter.
    ''' </summary>
    Private Sub InitTeki1_1_Setuno_L_V1_Val2_0_0()
        For i As Integer = 0 To 64
            For M As Integer = 0 To 19
                ch_Teki1_1_Setuno_L_V1_Val2_0_0_x(i, M) = B640 + 2550
                ch_Teki1_1_Setuno_L_V1_Val2_0_0_y(i, M) = (B720 - 10) / 2
                ch_Teki1_1_Setuno_L_V1_Val2_0_0_dx(i, M) = 0
                ch_Teki1_1_Setuno_L_V1_Val2_0_0_dy(i, M) = 0
                ch_Teki1_1_Setuno_L_V1_Val2_0_0_dr(i, M) = 0
                ch_Teki1_1_Setuno_L_V1_Val2_0_0_drt(i, M) = 0
                ch_Teki1_1_Setuno_L_V1_Val2_0_0_acnt(i, M) = 0
                ch_Teki1_1_Setuno_L_V1_Val2_0_0_stf(i, M) = 0
                ch_Teki1_1_Setuno_L_V1_Val2_0_0_bonbon(i, M) = 0
                ch_Teki1_1_Setuno_L_V1_Val2_0_0_bonbon_cnt(i, M) = 0
                ch_Teki1_1_Setuno_L_V1_Val2_0_0_active(i, M) = 0
            Next M
            ch_Teki1_1_Setuno_L_V1_Val2_0_0_cnt(i) = 0
        Next i
    End Sub
    ''' <summary>
    ''' Launches slot Kazu1 of parent Kazu0 only if it is free, so a slot still in flight keeps its
    ''' course and that launch is skipped. In stage 5 with parent 56 the shot starts on a radius-70
    ''' circle at angle a = 90 + 0.5 * Rt1_10 degrees and is aimed outward along a.
    ''' </summary>
    Private Sub PutTeki1_1_Setuno_L_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_Setuno_L_V1_Val2_0_0_active(Kazu0, Kazu1) = 0) Then
            If (m_Back_No = 5) Then
                If (Kazu0 = 56) Then
                    ' The -35 and +35 cancel, so x = Px - 20 - 1.1 Rt1_2 - 3.4 Rt1_3 + 70 cos a,
                    ' and y reduces to Py - 58 + 70 sin a. Example: Rt1_10 = 0 gives a = 90, so
                    ' the shot starts at (Px - 20 - ..., Py + 12) heading straight down; Rt1_10 =
                    ' 20 gives a = 100, tilting it toward -x.
                    ch_Teki1_1_Setuno_L_V1_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 - 35 - 1.1# * ch_Teki1_1_Rt1_2(Kazu0) - 3.4# * ch_Teki1_1_Rt1_3(Kazu0) + 35 + 70 * Math.Cos((90 + 0.5# * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Setuno_L_V1_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 24 - 84 + 70 + 70 * Math.Sin((90 + 0.5# * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ch_Teki1_1_Setuno_L_V1_Val2_0_0_dr(Kazu0, Kazu1) = (90 + 0.5# * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If
            ' Outside the placement case above, x, y and dr keep their previous values; the speed
            ' and flags below are set for every free slot. dx and dy are equal, so the shot moves
            ' 9 pixels per Move call along dr.
            ch_Teki1_1_Setuno_L_V1_Val2_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_L_V1_Val2_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_L_V1_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V1_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V1_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Setuno_L_V1_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V1_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Move and Draw act only on slots whose active flag is 1, so setting it here is what
            ' brings the shot into play.
            ch_Teki1_1_Setuno_L_V1_Val2_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Launches slot i when the counter equals i + 3 * i, that is 4i: slot 3 fires at count 12,
    ''' slot 19 at count 76.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Setuno_L_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_Setuno_L_V1_Val2_0_0_cnt(Kazu0) = i + 3 * i) Then
            Call PutTeki1_1_Setuno_L_V1_Val2_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Same idea with a spacing of 5: slot i fires when the counter equals 5i, so slot 1 at count 5
    ''' and slot 19 at count 95.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_Setuno_L_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_Setuno_L_V1_Val2_0_0_cnt(Kazu0) = 5 * i) Then
            Call PutTeki1_1_Setuno_L_V1_Val2_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Called per step for one parent. The counter always rises, but slots are launched and the
    ''' counter wrapped only for parent 56 in stage 5; in any other case it just keeps counting.
    ''' </summary>
    Private Sub SetTeki1_1_Setuno_L_V1_Val2_0_0(ByVal Kazu0 As Integer)
        ch_Teki1_1_Setuno_L_V1_Val2_0_0_cnt(Kazu0) += 1
        If (m_Back_No = 5) Then
            If (Kazu0 = 56) Then
                For i As Integer = 0 To 19
                    Call SetPtn5Teki1_1_Setuno_L_V1_Val2_0_0(Kazu0, i)
                Next i
                ' The wrap runs after the loop, so count 95 still launches slot 19 before the
                ' counter returns to 0, giving a 95-step cycle with launches 5 steps apart.
                If Not (ch_Teki1_1_Setuno_L_V1_Val2_0_0_cnt(Kazu0) < 95) Then ch_Teki1_1_Setuno_L_V1_Val2_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Steps every active slot of all 65 parents in any stage by (dx cos dr, dy sin dr); with dx =
    ''' dy = 9 and dr = pi/2 that is (0, 9), straight down the screen.
    ''' </summary>
    Private Sub MoveTeki1_1_Setuno_L_V1_Val2_0_0()
        For i As Integer = 0 To 64
            For M As Integer = 0 To 19
                If (ch_Teki1_1_Setuno_L_V1_Val2_0_0_active(i, M) = 1) Then
                    ch_Teki1_1_Setuno_L_V1_Val2_0_0_x(i, M) += ch_Teki1_1_Setuno_L_V1_Val2_0_0_dx(i, M) * Math.Cos(ch_Teki1_1_Setuno_L_V1_Val2_0_0_dr(i, M))
                    ch_Teki1_1_Setuno_L_V1_Val2_0_0_y(i, M) += ch_Teki1_1_Setuno_L_V1_Val2_0_0_dy(i, M) * Math.Sin(ch_Teki1_1_Setuno_L_V1_Val2_0_0_dr(i, M))
                    ' A shot is retired once it is 130 px past the left edge or past B640 + WG * 2
                    ' on the right, or 60 px outside the 0 to B720 range vertically. It returns to
                    ' the same parked, inactive state Init uses, freeing the slot for its next
                    ' launch; dr and the other fields are left as they are.
                    If (ch_Teki1_1_Setuno_L_V1_Val2_0_0_x(i, M) <= -130 Or ch_Teki1_1_Setuno_L_V1_Val2_0_0_x(i, M) >= B640 + WG * 2 + 130 Or ch_Teki1_1_Setuno_L_V1_Val2_0_0_y(i, M) <= -60 Or ch_Teki1_1_Setuno_L_V1_Val2_0_0_y(i, M) >= B720 + 60) Then
                        ch_Teki1_1_Setuno_L_V1_Val2_0_0_x(i, M) = B640 + 2550
                        ch_Teki1_1_Setuno_L_V1_Val2_0_0_y(i, M) = (B720 - 10) / 2
                        ch_Teki1_1_Setuno_L_V1_Val2_0_0_dx(i, M) = 0
                        ch_Teki1_1_Setuno_L_V1_Val2_0_0_dy(i, M) = 0
                        ch_Teki1_1_Setuno_L_V1_Val2_0_0_active(i, M) = 0
                    End If
                    ' Shots at x of 0 or less are never tested against the ship.
                    If (ch_Teki1_1_Setuno_L_V1_Val2_0_0_x(i, M) > 0) Then
                        ' The test runs only while the ship is active and no hit is recorded yet.
                        If (ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0) Then
                            ' The ship's hit box spans Px + 20 to Px + 50 and Py + 30 to Py + 70,
                            ' inclusive, a 30 by 40 region measured from the ship's stored
                            ' position. Example: a ship at (100, 200) is hit by a shot at (130,
                            ' 250).
                            If (ch_Teki1_1_Setuno_L_V1_Val2_0_0_x(i, M) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Setuno_L_V1_Val2_0_0_x(i, M) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_Setuno_L_V1_Val2_0_0_y(i, M) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Setuno_L_V1_Val2_0_0_y(i, M) <= ch_Jiki1_1_Py + 70) Then
                                    ' Only the ship's flag is set; the shot stays active and keeps
                                    ' flying.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next M
        Next i
    End Sub
    ''' <summary>
    ''' Same drawing scheme as the stage-5 Val1 routine above, with a narrower 12 by 40 sprite
    ''' centered by offsets (6, 20).
    ''' </summary>
    Private Sub DrawTeki1_1_Setuno_L_V1_Val2_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        If (m_Back_No = 5) Then
            For i As Integer = 56 To 56
                For M As Integer = 0 To 19
                    If (ch_Teki1_1_Setuno_L_V1_Val2_0_0_active(i, M) = 1) Then
                        Dim Im As New System.Drawing.Drawing2D.Matrix
                        Im.RotateAt(CInt(-90 + ch_Teki1_1_Setuno_L_V1_Val2_0_0_dr(i, M) * 180 / Math.PI), New Point(ch_Teki1_1_Setuno_L_V1_Val2_0_0_x(i, M), ch_Teki1_1_Setuno_L_V1_Val2_0_0_y(i, M)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Im
                        g.DrawImage(Me.PicSt5_Fbs4_4_Val00.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Setuno_L_V1_Val2_0_0_x(i, M) - 6, ch_Teki1_1_Setuno_L_V1_Val2_0_0_y(i, M) - 20), New System.Drawing.Size(12, 40)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(12, 40)), GraphicsUnit.Pixel)
                        g.Dispose()
                        Im.Dispose()
                    End If
                Next M
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Parks this group's slots and clears its counters in the same way as the other Init routines.
    ''' </summary>
    Private Sub InitTeki1_1_Setuno_R_V1_Val0_0_0()
        For i As Integer = 0 To 64
            For M As Integer = 0 To 19
                ch_Teki1_1_Setuno_R_V1_Val0_0_0_x(i, M) = B640 + 2550
                ch_Teki1_1_Setuno_R_V1_Val0_0_0_y(i, M) = (B720 - 10) / 2
                ch_Teki1_1_Setuno_R_V1_Val0_0_0_dx(i, M) = 0
                ch_Teki1_1_Setuno_R_V1_Val0_0_0_dy(i, M) = 0
                ch_Teki1_1_Setuno_R_V1_Val0_0_0_dr(i, M) = 0
                ch_Teki1_1_Setuno_R_V1_Val0_0_0_drt(i, M) = 0
                ch_Teki1_1_Setuno_R_V1_Val0_0_0_acnt(i, M) = 0
                ch_Teki1_1_Setuno_R_V1_Val0_0_0_stf(i, M) = 0
                ch_Teki1_1_Setuno_R_V1_Val0_0_0_bonbon(i, M) = 0
                ch_Teki1_1_Setuno_R_V1_Val0_0_0_bonbon_cnt(i, M) = 0
                ch_Teki1_1_Setuno_R_V1_Val0_0_0_active(i, M) = 0
            Next M
            ch_Teki1_1_Setuno_R_V1_Val0_0_0_cnt(i) = 0
        Next i
    End Sub
    ''' <summary>
    ''' Launch rules depend on stage and parent. Stage 1 places parents 28 to 32 on a radius-58
    ''' circle and parent 56 on a radius-78 circle, both at a = 90 + 1.1 * Rt1_10 degrees. Stage 5
    ''' places parent 56 on a radius-120 circle at a = 90 - 1.1 * Rt1_10, so a growing Rt1_10 swings
    ''' those shots the other way.
    ''' </summary>
    Private Sub PutTeki1_1_Setuno_R_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_Setuno_R_V1_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            If (m_Back_No = 1) Then
                If (Kazu0 >= 28 And Kazu0 <= 32) Then
                    ' The constants reduce to x = Px + 45 + 0.2 Rt1_2 + 1.2 Rt1_3 + 0.9 Rt1_4 +
                    ' 0.5 Rt1_5 + 58 cos a and y = Py + 2 - 3 Rt1_3 + 58 sin a.
                    ch_Teki1_1_Setuno_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 0.2# * ch_Teki1_1_Rt1_2(Kazu0) + 1.2# * ch_Teki1_1_Rt1_3(Kazu0) + 0.9# * ch_Teki1_1_Rt1_4(Kazu0) + 0.5# * ch_Teki1_1_Rt1_5(Kazu0) + 30 + 58 * Math.Cos((90 + 1.1# * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Setuno_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 34 - 16 - 85 + 30 - 3 * ch_Teki1_1_Rt1_3(Kazu0) + 112 + 58 * Math.Sin((90 + 1.1# * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ch_Teki1_1_Setuno_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.1# * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
                If (Kazu0 = 56) Then
                    ' Reduced: x = Px + 70 + Rt1_2 + 0.7 Rt1_3 + 78 cos a, y = Py - 78 + 78 sin a;
                    ' with Rt1_10 = 0 the shot starts at (Px + 70 + ..., Py) heading down.
                    ch_Teki1_1_Setuno_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 + 55 + ch_Teki1_1_Rt1_2(Kazu0) + 0.7# * ch_Teki1_1_Rt1_3(Kazu0) + 55 + 78 * Math.Cos((90 + 1.1# * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Setuno_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 32 - 22 - 47 - 124 + 162 + 78 * Math.Sin((90 + 1.1# * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ch_Teki1_1_Setuno_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.1# * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If
            If (m_Back_No = 5) Then
                If (Kazu0 = 56) Then
                    ' Reduced: x = Px + 75 + 1.1 Rt1_2 + 1.5 Rt1_3 + 3.2 Rt1_4 + 120 cos a, y = Py
                    ' - 88 + 120 sin a. Example: Rt1_10 = 10 gives a = 79 degrees here against 101
                    ' in stage 1, leaning toward +x instead of -x.
                    ch_Teki1_1_Setuno_R_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 + 60 + 1.1# * ch_Teki1_1_Rt1_2(Kazu0) + 1.5# * ch_Teki1_1_Rt1_3(Kazu0) + 3.2# * ch_Teki1_1_Rt1_4(Kazu0) + 60 + 120 * Math.Cos((90 - 1.1# * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Setuno_R_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 24 - 84 - 25 - 95 + 160 + 120 * Math.Sin((90 - 1.1# * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ch_Teki1_1_Setuno_R_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.1# * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If
            ' Speed and flags are set for any free slot, whatever the stage or parent, as in the
            ' left-side group.
            ch_Teki1_1_Setuno_R_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_R_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_R_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Setuno_R_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    Private Sub SetPtn1Teki1_1_Setuno_R_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_Setuno_R_V1_Val0_0_0_cnt(Kazu0) = i + 3 * i) Then
            Call PutTeki1_1_Setuno_R_V1_Val0_0_0(Kazu0, i)
        End If
    End Sub
    Private Sub SetPtn5Teki1_1_Setuno_R_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_Setuno_R_V1_Val0_0_0_cnt(Kazu0) = 5 * i) Then
            Call PutTeki1_1_Setuno_R_V1_Val0_0_0(Kazu0, i)
        End If
    End Sub
    Private Sub SetTeki1_1_Setuno_R_V1_Val0_0_0(ByVal Kazu0 As Integer)
        ch_Teki1_1_Setuno_R_V1_Val0_0_0_cnt(Kazu0) += 1
        If (m_Back_No = 1) Then
            ' And binds tighter than Or, so this reads (28 to 32) Or 56: six parents share the
            ' 5-step, 95-count cycle in stage 1.
            If (Kazu0 >= 28 And Kazu0 <= 32 Or Kazu0 = 56) Then
                For i As Integer = 0 To 19
                    Call SetPtn5Teki1_1_Setuno_R_V1_Val0_0_0(Kazu0, i)
                Next i
                If Not (ch_Teki1_1_Setuno_R_V1_Val0_0_0_cnt(Kazu0) < 95) Then ch_Teki1_1_Setuno_R_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        ' This is a separate check rather than ElseIf; m_Back_No holds one value, so at most one
        ' of the two blocks runs per call.
        If (m_Back_No = 5) Then
            If (Kazu0 = 56) Then
                For i As Integer = 0 To 19
                    Call SetPtn5Teki1_1_Setuno_R_V1_Val0_0_0(Kazu0, i)
                Next i
                If Not (ch_Teki1_1_Setuno_R_V1_Val0_0_0_cnt(Kazu0) < 95) Then ch_Teki1_1_Setuno_R_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the same movement, retirement bounds and ship hit box as the left-side Move routine
    ''' to this group's arrays.
    ''' </summary>
    Private Sub MoveTeki1_1_Setuno_R_V1_Val0_0_0()
        For i As Integer = 0 To 64
            For M As Integer = 0 To 19
                If (ch_Teki1_1_Setuno_R_V1_Val0_0_0_active(i, M) = 1) Then
                    ch_Teki1_1_Setuno_R_V1_Val0_0_0_x(i, M) += ch_Teki1_1_Setuno_R_V1_Val0_0_0_dx(i, M) * Math.Cos(ch_Teki1_1_Setuno_R_V1_Val0_0_0_dr(i, M))
                    ch_Teki1_1_Setuno_R_V1_Val0_0_0_y(i, M) += ch_Teki1_1_Setuno_R_V1_Val0_0_0_dy(i, M) * Math.Sin(ch_Teki1_1_Setuno_R_V1_Val0_0_0_dr(i, M))
                    If (ch_Teki1_1_Setuno_R_V1_Val0_0_0_x(i, M) <= -130 Or ch_Teki1_1_Setuno_R_V1_Val0_0_0_x(i, M) >= B640 + WG * 2 + 130 Or ch_Teki1_1_Setuno_R_V1_Val0_0_0_y(i, M) <= -60 Or ch_Teki1_1_Setuno_R_V1_Val0_0_0_y(i, M) >= B720 + 60) Then
                        ch_Teki1_1_Setuno_R_V1_Val0_0_0_x(i, M) = B640 + 2550
                        ch_Teki1_1_Setuno_R_V1_Val0_0_0_y(i, M) = (B720 - 10) / 2
                        ch_Teki1_1_Setuno_R_V1_Val0_0_0_dx(i, M) = 0
                        ch_Teki1_1_Setuno_R_V1_Val0_0_0_dy(i, M) = 0
                        ch_Teki1_1_Setuno_R_V1_Val0_0_0_active(i, M) = 0
                    End If
                    If (ch_Teki1_1_Setuno_R_V1_Val0_0_0_x(i, M) > 0) Then
                        If (ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_Setuno_R_V1_Val0_0_0_x(i, M) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Setuno_R_V1_Val0_0_0_x(i, M) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_Setuno_R_V1_Val0_0_0_y(i, M) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Setuno_R_V1_Val0_0_0_y(i, M) <= ch_Jiki1_1_Py + 70) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next M
        Next i
    End Sub
    ''' <summary>
    ''' Stage 1 draws parents 28 to 32 with a 14 by 42 sprite and parent 56 with a 32 by 46 one;
    ''' stage 5 draws parent 56 with a 40 by 62 sprite. Each is centered on (x, y) by half its size
    ''' and rotated there by dr - 90 degrees.
    ''' </summary>
    Private Sub DrawTeki1_1_Setuno_R_V1_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        If (m_Back_No = 1) Then
            For i As Integer = 28 To 32
                For M As Integer = 0 To 19
                    If (ch_Teki1_1_Setuno_R_V1_Val0_0_0_active(i, M) = 1) Then
                        Dim Im As New System.Drawing.Drawing2D.Matrix
                        Im.RotateAt(CInt(-90 + ch_Teki1_1_Setuno_R_V1_Val0_0_0_dr(i, M) * 180 / Math.PI), New Point(ch_Teki1_1_Setuno_R_V1_Val0_0_0_x(i, M), ch_Teki1_1_Setuno_R_V1_Val0_0_0_y(i, M)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Im
                        g.DrawImage(Me.PicSt1_Sfs2_7_Val00.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Setuno_R_V1_Val0_0_0_x(i, M) - 7, ch_Teki1_1_Setuno_R_V1_Val0_0_0_y(i, M) - 21), New System.Drawing.Size(14, 42)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(14, 42)), GraphicsUnit.Pixel)
                        g.Dispose()
                        Im.Dispose()
                    End If
                Next M
            Next i
            ' Parent 56 gets its own loop because it uses a different, larger sprite image.
            For i As Integer = 56 To 56
                For M As Integer = 0 To 19
                    If (ch_Teki1_1_Setuno_R_V1_Val0_0_0_active(i, M) = 1) Then
                        Dim Im As New System.Drawing.Drawing2D.Matrix
                        Im.RotateAt(CInt(-90 + ch_Teki1_1_Setuno_R_V1_Val0_0_0_dr(i, M) * 180 / Math.PI), New Point(ch_Teki1_1_Setuno_R_V1_Val0_0_0_x(i, M), ch_Teki1_1_Setuno_R_V1_Val0_0_0_y(i, M)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Im
                        g.DrawImage(Me.PicSt1_Fbs0_8_Val00.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Setuno_R_V1_Val0_0_0_x(i, M) - 16, ch_Teki1_1_Setuno_R_V1_Val0_0_0_y(i, M) - 23), New System.Drawing.Size(32, 46)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(32, 46)), GraphicsUnit.Pixel)
                        g.Dispose()
                        Im.Dispose()
                    End If
                Next M
            Next i
        End If
        If (m_Back_No = 5) Then
            For i As Integer = 56 To 56
                For M As Integer = 0 To 19
                    If (ch_Teki1_1_Setuno_R_V1_Val0_0_0_active(i, M) = 1) Then
                        Dim Im As New System.Drawing.Drawing2D.Matrix
                        Im.RotateAt(CInt(-90 + ch_Teki1_1_Setuno_R_V1_Val0_0_0_dr(i, M) * 180 / Math.PI), New Point(ch_Teki1_1_Setuno_R_V1_Val0_0_0_x(i, M), ch_Teki1_1_Setuno_R_V1_Val0_0_0_y(i, M)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Im
                        g.DrawImage(Me.PicSt5_Fbs4_7_Val00.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Setuno_R_V1_Val0_0_0_x(i, M) - 20, ch_Teki1_1_Setuno_R_V1_Val0_0_0_y(i, M) - 31), New System.Drawing.Size(40, 62)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 62)), GraphicsUnit.Pixel)
                        g.Dispose()
                        Im.Dispose()
                    End If
                Next M
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Resets the right-side Val1 group the same way: every slot is parked and inactive, and every
    ''' counter is at 0.
    ''' </summary>
    Private Sub InitTeki1_1_Setuno_R_V1_Val1_0_0()
        For i As Integer = 0 To 64
            For M As Integer = 0 To 19
                ch_Teki1_1_Setuno_R_V1_Val1_0_0_x(i, M) = B640 + 2550
                ch_Teki1_1_Setuno_R_V1_Val1_0_0_y(i, M) = (B720 - 10) / 2
                ch_Teki1_1_Setuno_R_V1_Val1_0_0_dx(i, M) = 0
                ch_Teki1_1_Setuno_R_V1_Val1_0_0_dy(i, M) = 0
                ch_Teki1_1_Setuno_R_V1_Val1_0_0_dr(i, M) = 0
                ch_Teki1_1_Setuno_R_V1_Val1_0_0_drt(i, M) = 0
                ch_Teki1_1_Setuno_R_V1_Val1_0_0_acnt(i, M) = 0
                ch_Teki1_1_Setuno_R_V1_Val1_0_0_stf(i, M) = 0
                ch_Teki1_1_Setuno_R_V1_Val1_0_0_bonbon(i, M) = 0
                ch_Teki1_1_Setuno_R_V1_Val1_0_0_bonbon_cnt(i, M) = 0
                ch_Teki1_1_Setuno_R_V1_Val1_0_0_active(i, M) = 0
            Next M
            ch_Teki1_1_Setuno_R_V1_Val1_0_0_cnt(i) = 0
        Next i
    End Sub

End Class
