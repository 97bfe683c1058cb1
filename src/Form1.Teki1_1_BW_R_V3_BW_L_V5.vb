' Spawns, steers, moves, hit-tests and draws two families of projectiles, each held as one slot
' per emitter index and slot index in parallel arrays for position, speed, heading, tick count and
' an active flag. For each emitter, a Set routine advances a counter and, every fifth count, calls
' Put to switch free slots on at a position derived from the emitter's Px/Py for the current stage
' (m_Back_No). Each tick, Move turns every active slot's heading through Move_Ptn, advances the
' slot along that heading, parks slots that leave the field and raises the player's hit flag. Draw
' renders each active slot as a rotated sprite. Init clears one family before any spawning starts.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	

    ''' <summary>
    ''' Acts only on an inactive slot, so calling it for a live slot changes nothing. Position is
    ''' set only in the stage and emitter branches below; for any other pair, x and y keep their
    ''' last values (normally the parking point) while the speed, heading and active flag are still
    ''' reset.
    ''' </summary>
    Private Sub PutTeki1_1_BW_R_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_BW_R_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 3 Then
                If Kazu0 >= 41 And Kazu0 <= 43 Then
                    ' The constants net to +43 in x and -106 in y; for example, Px = 200 and Py =
                    ' 400 give a start of (243, 294).
                    ch_Teki1_1_BW_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 13 + 56
                    ch_Teki1_1_BW_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 91
                End If
            End If
            If m_Back_No = 4 Then
                If Kazu0 >= 5 And Kazu0 <= 9 Then
                    ' The constants net to +50 and -20, a fixed offset from the emitter's corner.
                    ch_Teki1_1_BW_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 35
                    ch_Teki1_1_BW_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 35
                End If
                If Kazu0 >= 10 And Kazu0 <= 19 Then
                    ' Starts on a 35-pixel circle around (Px+15, Py+15) at 180 + Mr1_1 degrees;
                    ' with Mr1_1 = 0, cos 180 = -1 gives x = Px - 20 and y = Py + 15. Move uses
                    ' the same 180 + Mr1_1 offset for the launch angle of these emitters.
                    ch_Teki1_1_BW_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 35 * Math.Cos((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_BW_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 35 * Math.Sin((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                End If
                If Kazu0 = 25 Then
                    ' Constant terms net to +135 in x, plus the weighted Rt1_2 and Rt1_3 values; y
                    ' nets to Py - 274. With Px = 100 and both Rt values at 0, x = 235.
                    ch_Teki1_1_BW_R_V3_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 33 + 48) + 1.4 * ch_Teki1_1_Rt1_2(Kazu0) + 4.8 * ch_Teki1_1_Rt1_3(Kazu0) + 24 + 96
                    ch_Teki1_1_BW_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 - 173
                End If
            End If
            If m_Back_No = 5 Then
                If Kazu0 = 34 Then
                    ' Constants net to +173 in x, plus the three weighted Rt terms; y nets to Py -
                    ' 114.
                    ch_Teki1_1_BW_R_V3_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 85 + 100) + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 2.9 * ch_Teki1_1_Rt1_3(Kazu0) + 3.4 * ch_Teki1_1_Rt1_4(Kazu0) + 100 + 58
                    ch_Teki1_1_BW_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 47 + 12 - 81 + 22
                End If
            End If
            ' Speed is 10 pixels per tick on each axis. The heading of 3π/2 (270 degrees) is
            ' replaced on the slot's first Move_Ptn call, so it matters only for a slot that no
            ' Move branch steers.
            ch_Teki1_1_BW_R_V3_Val0_0_0_dx(Kazu0, Kazu1) = 10
            ch_Teki1_1_BW_R_V3_Val0_0_0_dy(Kazu0, Kazu1) = 10
            ch_Teki1_1_BW_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (3.141592653589793# / 2) * 3
            ' drt = 0 makes the next Move_Ptn call enter phase 1 and set the launch angle.
            ch_Teki1_1_BW_R_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_R_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_R_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_R_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_R_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The flag is set last, after every field is ready, so Move and Draw never see a
            ' half-initialised slot.
            ch_Teki1_1_BW_R_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Spawns slot i when the counter equals 4·i; for example, slot 5 is spawned at count 20.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_BW_R_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_BW_R_V3_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_BW_R_V3_Val0_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Spawns one slot in each 20-slot band at the same count (5·i), and Move gives each band its
    ''' own launch angle. Example: count 15 gives i = 3, which spawns slots 3, 23 and 43.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_BW_R_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_BW_R_V3_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_BW_R_V3_Val0_0_0(Kazu0, i)
            PutTeki1_1_BW_R_V3_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_BW_R_V3_Val0_0_0(Kazu0, 40 + i)
        End If
    End Sub
    ''' <summary>
    ''' The counter is raised before the stage check, so an emitter outside the listed ranges still
    ''' counts up but is never wrapped here.
    ''' </summary>
    Private Sub SetTeki1_1_BW_R_V3_Val0_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer

        ' After a reset to 0, the next call sees 1. The loop therefore sees counts 1 to 90 in each
        ' cycle, and spawns fire at 5, 10, …, 90, which is 18 volleys per 90 calls.
        ch_Teki1_1_BW_R_V3_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 3 Then
            If Kazu0 >= 41 And Kazu0 <= 43 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_BW_R_V3_Val0_0_0(Kazu0, i)
                Next i
                ' The check comes after the loop, so the volley at count 90 still fires before the
                ' wrap.
                If ch_Teki1_1_BW_R_V3_Val0_0_0_cnt(Kazu0) >= 90 Then
                    ch_Teki1_1_BW_R_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 4 Then
            ' Stage 4 covers emitters 5 to 19 and 25, matching the ranges that Put and Move handle
            ' for this stage.
            If (Kazu0 >= 5 And Kazu0 <= 19) Or Kazu0 = 25 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_BW_R_V3_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_BW_R_V3_Val0_0_0_cnt(Kazu0) >= 90 Then
                    ch_Teki1_1_BW_R_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 5 Then
            If Kazu0 = 34 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_BW_R_V3_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_BW_R_V3_Val0_0_0_cnt(Kazu0) >= 90 Then
                    ch_Teki1_1_BW_R_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' drt counts ticks for each slot. On ticks 1 to 3 the heading is set outright to KakuDo0
    ''' degrees. On ticks 4 to 23 it turns by KakuDo1 per tick, and on ticks 24 to 400 by KakuDo2
    ''' per tick. With (290, 8, 0.2), the heading after tick 23 is 290 + 20·8 = 450, the same as 90
    ''' degrees, and by tick 400 it has turned a further 377·0.2 = 75.4 degrees.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_BW_R_V3_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

        ch_Teki1_1_BW_R_V3_Val0_0_0_drt(ie0, ie1) += 1

        If ch_Teki1_1_BW_R_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_R_V3_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_BW_R_V3_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If ch_Teki1_1_BW_R_V3_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_R_V3_Val0_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_BW_R_V3_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If ch_Teki1_1_BW_R_V3_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_R_V3_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_BW_R_V3_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If

        ' At tick 401 the count wraps to 0, so the next call re-enters phase 1 and snaps the
        ' heading back to the launch angle.
        If ch_Teki1_1_BW_R_V3_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_BW_R_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub
    ''' <summary>
    ''' Scans all 65 × 60 slots each call. For each active slot it picks a turn pattern by stage,
    ''' emitter and 20-slot band, then moves the slot, removes it when out of bounds and hit-tests
    ''' it against the player.
    ''' </summary>
    Private Sub MoveTeki1_1_BW_R_V3_Val0_0_0()
        Dim ie0, ie1 As Integer

        For ie0 = 0 To 64
            For ie1 = 0 To 59
                If ch_Teki1_1_BW_R_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No = 3 Then
                        If ie0 >= 41 And ie0 <= 43 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                ' The three bands launch at 290, 298 and 282 degrees, a spread of
                                ' 8 degrees either side of 290.
                                Move_Ptn_No1_Teki1_1_BW_R_V3_Val0_0_0(ie0, ie1, 290, 8, 0.2)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_R_V3_Val0_0_0(ie0, ie1, 298, 8, 0.2)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                Move_Ptn_No1_Teki1_1_BW_R_V3_Val0_0_0(ie0, ie1, 282, 8, 0.2)
                            End If
                        End If
                    End If
                    If m_Back_No = 4 Then
                        If (ie0 >= 5 And ie0 <= 9) Or ie0 = 25 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_R_V3_Val0_0_0(ie0, ie1, 290, 8, 0.2)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_R_V3_Val0_0_0(ie0, ie1, 298, 8, 0.2)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                Move_Ptn_No1_Teki1_1_BW_R_V3_Val0_0_0(ie0, ie1, 282, 8, 0.2)
                            End If
                        End If
                        ' These emitters launch 180 + Mr1_1 degrees further round than the others
                        ' (470 = 290 + 180), which matches the circular spawn point Put gives
                        ' them.
                        If ie0 >= 10 And ie0 <= 19 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_R_V3_Val0_0_0(ie0, ie1, 470 + ch_Teki1_1_Mr1_1(ie0), 8, 0.2)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_R_V3_Val0_0_0(ie0, ie1, 478 + ch_Teki1_1_Mr1_1(ie0), 8, 0.2)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                Move_Ptn_No1_Teki1_1_BW_R_V3_Val0_0_0(ie0, ie1, 462 + ch_Teki1_1_Mr1_1(ie0), 8, 0.2)
                            End If
                        End If
                    End If
                    If m_Back_No = 5 Then
                        If ie0 = 34 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_BW_R_V3_Val0_0_0(ie0, ie1, 290, 8, 0.2)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_BW_R_V3_Val0_0_0(ie0, ie1, 298, 8, 0.2)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                Move_Ptn_No1_Teki1_1_BW_R_V3_Val0_0_0(ie0, ie1, 282, 8, 0.2)
                            End If
                        End If
                    End If

                    ' The step is taken along the heading in radians. For 290 degrees, cos ≈ 0.342
                    ' and sin ≈ -0.940, so each tick adds about 3.4 to x and subtracts about 9.4
                    ' from y.
                    ch_Teki1_1_BW_R_V3_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_BW_R_V3_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_BW_R_V3_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_BW_R_V3_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_BW_R_V3_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_BW_R_V3_Val0_0_0_dr(ie0, ie1))
                    ' Allows a 130-pixel margin left and right (beyond B640 + 2·WG) and 60 pixels
                    ' above and below B720. A slot that leaves this area is parked at the same
                    ' off-field point Init uses and freed for Put to reuse.
                    If ch_Teki1_1_BW_R_V3_Val0_0_0_x(ie0, ie1) <= -130 Or ch_Teki1_1_BW_R_V3_Val0_0_0_x(ie0, ie1) >= (B640 + WG * 2 + 130) Or ch_Teki1_1_BW_R_V3_Val0_0_0_y(ie0, ie1) <= -60 Or ch_Teki1_1_BW_R_V3_Val0_0_0_y(ie0, ie1) >= B720 + 60 Then
                        ch_Teki1_1_BW_R_V3_Val0_0_0_x(ie0, ie1) = B640 + 2550
                        ch_Teki1_1_BW_R_V3_Val0_0_0_y(ie0, ie1) = ((B720 - 10) / 2)
                        ch_Teki1_1_BW_R_V3_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_BW_R_V3_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_BW_R_V3_Val0_0_0_active(ie0, ie1) = 0
                    End If
                    ' The x > 0 guard skips slots at or left of the field's edge.
                    If ch_Teki1_1_BW_R_V3_Val0_0_0_x(ie0, ie1) > 0 Then
                        ' Tests only while the player is active and not already hit. A hit sets
                        ' the player's flag but leaves the projectile active.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box covers x from Px+20 to Px+50 and y from Py+30 to Py+70,
                            ' a 30 × 40 region inside the player's sprite.
                            If ch_Teki1_1_BW_R_V3_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_BW_R_V3_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_BW_R_V3_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_BW_R_V3_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Draws each active slot for the current stage's emitters with a sprite chosen by stage and
    ''' emitter. A fresh matrix and Graphics are made per slot and disposed right after drawing.
    ''' </summary>
    Private Sub DrawTeki1_1_BW_R_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim i, i1 As Integer
        Dim g1 As Graphics
        Dim m_Matrix1 As Drawing2D.Matrix
        If m_Back_No = 3 Then
            For i = 41 To 43
                For i1 = 0 To 59
                        If ch_Teki1_1_BW_R_V3_Val0_0_0_active(i, i1) = 1 Then
                            m_Matrix1 = New Drawing2D.Matrix
                            ' Rotates about the slot's position by its heading in degrees minus
                            ' 90, rounded by CInt. A heading of 290 degrees gives a rotation of
                            ' 200.
                            m_Matrix1.RotateAt(CInt(-(180 / 2) + (ch_Teki1_1_BW_R_V3_Val0_0_0_dr(i, i1) * 180 / Math.PI)), New Point(CInt(ch_Teki1_1_BW_R_V3_Val0_0_0_x(i, i1)), CInt(ch_Teki1_1_BW_R_V3_Val0_0_0_y(i, i1))))
                            g1 = Graphics.FromImage(CanvasWork)
                            g1.Transform = m_Matrix1
                            ' The destination rectangle is centred on (x, y) at the sprite's own
                            ' 20 × 58 size, and the source is the same-sized region from the
                            ' image's top-left, so nothing is scaled.
                            g1.DrawImage(PicSt3_Sfs2_2_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_R_V3_Val0_0_0_x(i, i1) - 20 / 2),
                                                                       CInt(ch_Teki1_1_BW_R_V3_Val0_0_0_y(i, i1) - 58 / 2)), New Size(20, 58)), New Rectangle(New Point(0, 0), New Size(20, 58)), GraphicsUnit.Pixel)
                            g1.Dispose()
                            m_Matrix1.Dispose()
                        End If
                Next i1
            Next i
        End If
        If m_Back_No = 4 Then
            ' Emitters 5 to 19 share one sprite, even though Move steers 5 to 9 and 10 to 19 with
            ' different launch angles.
            For i = 5 To 19
                For i1 = 0 To 59
                        If ch_Teki1_1_BW_R_V3_Val0_0_0_active(i, i1) = 1 Then
                            m_Matrix1 = New Drawing2D.Matrix
                            m_Matrix1.RotateAt(CInt(-(180 / 2) + (ch_Teki1_1_BW_R_V3_Val0_0_0_dr(i, i1) * 180 / Math.PI)), New Point(CInt(ch_Teki1_1_BW_R_V3_Val0_0_0_x(i, i1)), CInt(ch_Teki1_1_BW_R_V3_Val0_0_0_y(i, i1))))
                            g1 = Graphics.FromImage(CanvasWork)
                            g1.Transform = m_Matrix1
                            g1.DrawImage(PicSt4_HouTuno0_0_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_R_V3_Val0_0_0_x(i, i1) - 18 / 2),
                                                                       CInt(ch_Teki1_1_BW_R_V3_Val0_0_0_y(i, i1) - 46 / 2)), New Size(18, 46)), New Rectangle(New Point(0, 0), New Size(18, 46)), GraphicsUnit.Pixel)
                            g1.Dispose()
                            m_Matrix1.Dispose()
                        End If
                Next i1
            Next i
            ' A one-pass loop that draws only emitter 25, with its own 14 × 44 sprite.
            For i = 25 To 25
                For i1 = 0 To 59
                        If ch_Teki1_1_BW_R_V3_Val0_0_0_active(i, i1) = 1 Then
                            m_Matrix1 = New Drawing2D.Matrix
                            m_Matrix1.RotateAt(CInt(-(180 / 2) + (ch_Teki1_1_BW_R_V3_Val0_0_0_dr(i, i1) * 180 / Math.PI)), New Point(CInt(ch_Teki1_1_BW_R_V3_Val0_0_0_x(i, i1)), CInt(ch_Teki1_1_BW_R_V3_Val0_0_0_y(i, i1))))
                            g1 = Graphics.FromImage(CanvasWork)
                            g1.Transform = m_Matrix1
                            g1.DrawImage(PicSt4_Sfs1_5_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_R_V3_Val0_0_0_x(i, i1) - 14 / 2),
                                                                       CInt(ch_Teki1_1_BW_R_V3_Val0_0_0_y(i, i1) - 44 / 2)), New Size(14, 44)), New Rectangle(New Point(0, 0), New Size(14, 44)), GraphicsUnit.Pixel)
                            g1.Dispose()
                            m_Matrix1.Dispose()
                        End If
                Next i1
            Next i
        End If
        ' In stage 5 only emitter 34 is drawn, matching the only emitter this family spawns in
        ' that stage.
        If m_Back_No = 5 Then
            For i = 34 To 34
                For i1 = 0 To 59
                        If ch_Teki1_1_BW_R_V3_Val0_0_0_active(i, i1) = 1 Then
                            m_Matrix1 = New Drawing2D.Matrix
                            m_Matrix1.RotateAt(CInt(-(180 / 2) + (ch_Teki1_1_BW_R_V3_Val0_0_0_dr(i, i1) * 180 / Math.PI)), New Point(CInt(ch_Teki1_1_BW_R_V3_Val0_0_0_x(i, i1)), CInt(ch_Teki1_1_BW_R_V3_Val0_0_0_y(i, i1))))
                            g1 = Graphics.FromImage(CanvasWork)
                            g1.Transform = m_Matrix1
                            g1.DrawImage(PicSt5_Sfs3_7_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_R_V3_Val0_0_0_x(i, i1) - 18 / 2),
                                                                       CInt(ch_Teki1_1_BW_R_V3_Val0_0_0_y(i, i1) - 42 / 2)), New Size(18, 42)), New Rectangle(New Point(0, 0), New Size(18, 42)), GraphicsUnit.Pixel)
                            g1.Dispose()
                            m_Matrix1.Dispose()
                        End If
                Next i1
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Resets all 65 × 100 slots of this family: each is parked at the off-field point with zero
    ''' speed and cleared flags, and each emitter's counter is zeroed so the first Set call sees 1.
    ''' </summary>
    Private Sub InitTeki1_1_BW_L_V5_Val0_0_0()
        Dim ie0 As Integer
        Dim ie1 As Integer

        For ie0 = 0 To 64
            For ie1 = 0 To 99
                ch_Teki1_1_BW_L_V5_Val0_0_0_x(ie0, ie1) = B640 + 2550
                ch_Teki1_1_BW_L_V5_Val0_0_0_y(ie0, ie1) = ((B720 - 10) / 2)
                ch_Teki1_1_BW_L_V5_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_BW_L_V5_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_BW_L_V5_Val0_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_BW_L_V5_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_BW_L_V5_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_BW_L_V5_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_BW_L_V5_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_BW_L_V5_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_BW_L_V5_Val0_0_0_active(ie0, ie1) = 0
            Next ie1
            ch_Teki1_1_BW_L_V5_Val0_0_0_cnt(ie0) = 0
        Next ie0
    End Sub
    ''' <summary>
    ''' Works like the other family's Put: it acts only on an inactive slot and sets the position
    ''' only for the listed stage and emitter pairs.
    ''' </summary>
    Private Sub PutTeki1_1_BW_L_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_BW_L_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 3 Then
                If Kazu0 >= 41 And Kazu0 <= 43 Then
                    ' Constants net to Px - 75 minus the weighted Rt terms; y is Py - 163. With Px
                    ' = 300 and both Rt values at 0, x = 225.
                    ch_Teki1_1_BW_L_V5_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 45 - 60) - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 2.1 * ch_Teki1_1_Rt1_3(Kazu0) + 30
                    ch_Teki1_1_BW_L_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 40 - 84
                End If
            End If
            If m_Back_No = 5 Then
                If Kazu0 = 33 Then
                    ' Constants net to Px - 27 minus the three weighted Rt terms; y is Py - 231.
                    ch_Teki1_1_BW_L_V5_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 60 - 75 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 5 * ch_Teki1_1_Rt1_3(Kazu0)) - 5.4 * ch_Teki1_1_Rt1_4(Kazu0) + 75 + 33
                    ch_Teki1_1_BW_L_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 - 65 - 93
                End If
            End If
            ch_Teki1_1_BW_L_V5_Val0_0_0_dx(Kazu0, Kazu1) = 10
            ch_Teki1_1_BW_L_V5_Val0_0_0_dy(Kazu0, Kazu1) = 10
            ' The same 270-degree start heading as the other family, written with Math.PI.
            ch_Teki1_1_BW_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = (Math.PI / 2) * 3
            ch_Teki1_1_BW_L_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_L_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_L_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_L_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_L_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_L_V5_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Spawns slot i when the counter equals 4·i.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_BW_L_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_BW_L_V5_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_BW_L_V5_Val0_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Fills one slot in each of the five 20-slot bands of the 100-slot row at the same count.
    ''' Example: count 10 gives i = 2, which spawns slots 2, 22, 42, 62 and 82.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_BW_L_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_BW_L_V5_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_BW_L_V5_Val0_0_0(Kazu0, i)
            PutTeki1_1_BW_L_V5_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_BW_L_V5_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_BW_L_V5_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_BW_L_V5_Val0_0_0(Kazu0, 80 + i)
        End If
    End Sub
    ''' <summary>
    ''' Spawns for emitters 41 to 43 in stage 3 and emitter 33 in stage 5, with nothing in stage 4.
    ''' It uses the same 90-count cycle as the other family, which gives 18 volleys of five slots.
    ''' </summary>
    Private Sub SetTeki1_1_BW_L_V5_Val0_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer

        ch_Teki1_1_BW_L_V5_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 3 Then
            If Kazu0 >= 41 And Kazu0 <= 43 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_BW_L_V5_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_BW_L_V5_Val0_0_0_cnt(Kazu0) >= 90 Then
                    ch_Teki1_1_BW_L_V5_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 5 Then
            If Kazu0 = 33 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_BW_L_V5_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_BW_L_V5_Val0_0_0_cnt(Kazu0) >= 90 Then
                    ch_Teki1_1_BW_L_V5_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Uses the same three-phase turn as the other family: the heading is set on ticks 1 to 3,
    ''' turns by KakuDo1 per tick on ticks 4 to 23, turns by KakuDo2 per tick on ticks 24 to 400,
    ''' and the count wraps at 401.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_BW_L_V5_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_BW_L_V5_Val0_0_0_drt(ie0, ie1) += 1

        If ch_Teki1_1_BW_L_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_L_V5_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_BW_L_V5_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If ch_Teki1_1_BW_L_V5_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_L_V5_Val0_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_BW_L_V5_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If ch_Teki1_1_BW_L_V5_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_L_V5_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_BW_L_V5_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If

        If ch_Teki1_1_BW_L_V5_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_BW_L_V5_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
End Class
