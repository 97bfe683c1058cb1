' Drives two enemy-bullet families in the form's game loop. Each family is held in parallel
' (enemy, slot) arrays of 65 enemies by 40 slots, storing position, per-axis speed, heading in
' radians and a heading tick counter. A per-enemy counter, advanced once per Set call, decides at
' which counts the pattern helpers call Put to launch a mirrored pair: slot i in the left half (0
' to 19) and slot 20 + i in the right half. Move then steers each active Val0 bullet through
' Move_Ptn_No1's three-phase heading schedule, steps it, retires it off screen and tests it
' against the player, and Draw renders it rotated to its heading. The shared m_Back_No stage value
' selects which enemy indices, parameters and images apply.
Option Strict On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Launches pair i and 20 + i on the call where the enemy's counter equals 4 * i. With i from 0
    ''' to 19 the matching counts are 0, 4, ... 76, so each pair can fire at most once per counter
    ''' cycle.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_YW_BW_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_YW_BW_V2_Val0_0_0_cnt(Kazu0) = 4 * i Then
            PutTeki1_1_YW_BW_V2_Val0_0_0(Kazu0, i)
            PutTeki1_1_YW_BW_V2_Val0_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Advances this enemy's spawn counter. For the enemy indices tied to the current stage, it
    ''' offers every pair index 0 to 19 to SetPtn5Teki1_1_YW_BW_V2_Val0_0_0, then wraps the counter
    ''' to 0 once it reaches 76. The three stage blocks are separate Ifs, but only the one matching
    ''' m_Back_No runs.
    ''' </summary>
    Private Sub SetTeki1_1_YW_BW_V2_Val0_0_0(ByVal Kazu0 As Integer)
        ' The increment comes before any stage test, so the first spawn check after a wrap sees 1,
        ' not 0. The counter also grows for enemies that no stage block handles.
        ch_Teki1_1_YW_BW_V2_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 1 Then
            ' VB's And binds tighter than Or, so this reads as (28 to 32) or 56; the stage 2 test
            ' below groups the same way.
            If Kazu0 >= 28 And Kazu0 <= 32 Or Kazu0 = 56 Then
                Dim j As Integer
                For j = 0 To 19
                    SetPtn5Teki1_1_YW_BW_V2_Val0_0_0(Kazu0, j)
                Next
                ' This is tested after the spawn loop, so a count of 76 is still offered to the
                ' helpers before the reset, and the next call starts the cycle again at 1.
                If ch_Teki1_1_YW_BW_V2_Val0_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_YW_BW_V2_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 2 Then
            If Kazu0 >= 45 And Kazu0 <= 48 Or Kazu0 = 56 Then
                Dim j As Integer
                For j = 0 To 19
                    SetPtn5Teki1_1_YW_BW_V2_Val0_0_0(Kazu0, j)
                Next
                If ch_Teki1_1_YW_BW_V2_Val0_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_YW_BW_V2_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 5 Then
            If Kazu0 = 33 Or Kazu0 = 56 Then
                Dim j As Integer
                For j = 0 To 19
                    SetPtn5Teki1_1_YW_BW_V2_Val0_0_0(Kazu0, j)
                Next
                If ch_Teki1_1_YW_BW_V2_Val0_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_YW_BW_V2_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Heading schedule driven by the slot's own drt tick counter. Ticks 1 to 3 pin the heading to
    ''' KakuDo0 degrees, ticks 4 to 23 turn it by KakuDo1 degrees per tick, and ticks 24 to 400 turn
    ''' it by KakuDo2 per tick. Example with 250, -8, -0.9: after tick 23 the heading is 250 - 20 *
    ''' 8 = 90 degrees, then it drifts a further 377 * 0.9 = 339.3 degrees to -249.3 by tick 400.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_YW_BW_V2_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_YW_BW_V2_Val0_0_0_drt(ie0, ie1) += 1
        ' Angles arrive in degrees and are stored in radians because Move feeds dr straight to
        ' Math.Cos and Math.Sin.
        If ch_Teki1_1_YW_BW_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_YW_BW_V2_Val0_0_0_drt(ie0, ie1) <= 3 Then ch_Teki1_1_YW_BW_V2_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        If ch_Teki1_1_YW_BW_V2_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_YW_BW_V2_Val0_0_0_drt(ie0, ie1) <= 23 Then ch_Teki1_1_YW_BW_V2_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        If ch_Teki1_1_YW_BW_V2_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_YW_BW_V2_Val0_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_YW_BW_V2_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        ' Tick 401 changes no heading. The angle from tick 400 is used once more, and the next
        ' call, seeing drt = 1, snaps back to KakuDo0.
        If ch_Teki1_1_YW_BW_V2_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_YW_BW_V2_Val0_0_0_drt(ie0, ie1) = 0
    End Sub

    ''' <summary>
    ''' Runs over every slot of all 65 enemies, but only stage-matched enemy indices get their
    ''' heading steered. Any other active slot keeps flying straight along its current dr.
    ''' </summary>
    Private Sub MoveTeki1_1_YW_BW_V2_Val0_0_0()
        Dim ie0 As Integer
        For ie0 = 0 To 64
            Dim ie1 As Integer
            For ie1 = 0 To 39
                ' Slots with active 0 are skipped entirely, including the bounds and hit tests.
                If ch_Teki1_1_YW_BW_V2_Val0_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No = 1 Then
                        If ie0 >= 28 And ie0 <= 32 Or ie0 = 56 Then
                            ' Left and right halves use mirrored schedules. Starting at 250 and
                            ' turning by -8 reaches 90 degrees after tick 23, and so does 290
                            ' turning by +8 (290 + 160 = 450). Both then point toward increasing y
                            ' and curve apart at 0.9 degrees per tick.
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_YW_BW_V2_Val0_0_0(ie0, ie1, 250, -8, -0.9)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_YW_BW_V2_Val0_0_0(ie0, ie1, 290, 8, 0.9)
                        End If
                    End If
                    If m_Back_No = 2 Then
                        If ie0 >= 45 And ie0 <= 48 Or ie0 = 56 Then
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_YW_BW_V2_Val0_0_0(ie0, ie1, 250, -8, -0.9)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_YW_BW_V2_Val0_0_0(ie0, ie1, 290, 8, 0.9)
                        End If
                    End If
                    If m_Back_No = 5 Then
                        ' Stage 5 enemy 33 uses a gentler fan: both halves start at 270 degrees
                        ' and bend only 0.9 degrees per tick, ending phase two at 252 and 288.
                        If ie0 = 33 Then
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_YW_BW_V2_Val0_0_0(ie0, ie1, 270, -0.9, -0.9)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_YW_BW_V2_Val0_0_0(ie0, ie1, 270, 0.9, 0.9)
                        End If
                        If ie0 = 56 Then
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_YW_BW_V2_Val0_0_0(ie0, ie1, 250, -8, -0.9)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_YW_BW_V2_Val0_0_0(ie0, ie1, 290, 8, 0.9)
                        End If
                    End If
                    ' The heading is updated before the step, so this tick moves along the new
                    ' angle. dx and dy scale the cosine and sine separately; with both at 14 and
                    ' dr at 250 degrees, the step is about (-4.8, -13.2).
                    ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1) = ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1) + ch_Teki1_1_YW_BW_V2_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_YW_BW_V2_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_YW_BW_V2_Val0_0_0_y(ie0, ie1) = ch_Teki1_1_YW_BW_V2_Val0_0_0_y(ie0, ie1) + ch_Teki1_1_YW_BW_V2_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_YW_BW_V2_Val0_0_0_dr(ie0, ie1))
                    ' A bullet is retired once it is 330 px beyond 0 or beyond B640 + WG*2
                    ' horizontally, or 60 px beyond 0 or beyond B720 vertically.
                    If ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1) <= -330 Or ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1) >= B640 + WG * 2 + 330 Or ch_Teki1_1_YW_BW_V2_Val0_0_0_y(ie0, ie1) <= -60 Or ch_Teki1_1_YW_BW_V2_Val0_0_0_y(ie0, ie1) >= B720 + 60 Then
                        ' Parked at the same off-screen spot with zero speed that Init gives Val1
                        ' slots. Clearing active removes the slot from both Move and Draw.
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1) = B640 + 2550
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_y(ie0, ie1) = (B720 - 10) / 2
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_active(ie0, ie1) = 0
                    End If
                    ' The hit test runs after this tick's move and bounds test, so it judges the
                    ' new position, and only positive x is tested. The player can be hit while
                    ' Active is 1 and BonBon is still 0. The hit box is 30 px wide (Px+20 to Px+50)
                    ' and 40 px tall (Py+30 to Py+70).
                    If ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1) > 0 Then
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_YW_BW_V2_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_YW_BW_V2_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the flag is raised; the bullet stays active and keeps
                                    ' moving. Once BonBon is 1, no further bullet passes the check
                                    ' above.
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
    ''' Draws the current stage's active Val0 bullets onto CanvasWork, with one sprite image per
    ''' enemy group: stage 1 uses enemies 28 to 32 and 56, stage 2 uses 45 to 48 and 56, and stage 5
    ''' uses 33 and 56. Each sprite is centred on the bullet position and rotated about that point
    ''' to follow its heading.
    ''' </summary>
    Private Sub DrawTeki1_1_YW_BW_V2_Val0_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No = 1 Then
            Dim ie0, ie1 As Integer
            For ie0 = 28 To 32
                For ie1 = 0 To 39
                    If ch_Teki1_1_YW_BW_V2_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim tfx As New System.Drawing.Drawing2D.Matrix
                        ' The rotation is dr in degrees minus 90, rounded to whole degrees by
                        ' CInt. A bullet heading at 90 degrees is drawn unrotated, and one at 250
                        ' degrees is turned 160 degrees. The pivot is the rounded bullet position,
                        ' which is also the centre of the destination rectangle.
                        tfx.RotateAt(CInt(-90 + ch_Teki1_1_YW_BW_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_y(ie0, ie1))))
                        ' A fresh Graphics is made per bullet so each draw carries only its own
                        ' transform. Both the Graphics and the Matrix are disposed before the next
                        ' bullet.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = tfx
                        ' The destination box is 20 by 50, offset by half its size, and matches
                        ' the 20 by 50 source region, so the image is drawn at native pixel size.
                        g.DrawImage(PicSt1_Sfs2_5_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1) - 10), CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_y(ie0, ie1) - 25)), New Size(20, 50)), New Rectangle(0, 0, 20, 50), GraphicsUnit.Pixel)
                        g.Dispose()
                        tfx.Dispose()
                    End If
                Next
            Next
            ' A one-value loop over enemy 56, which draws with its own image in an 18 by 46 box.
            For ie0 = 56 To 56
                For ie1 = 0 To 39
                    If ch_Teki1_1_YW_BW_V2_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim tfx As New System.Drawing.Drawing2D.Matrix
                        tfx.RotateAt(CInt(-90 + ch_Teki1_1_YW_BW_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = tfx
                        g.DrawImage(PicSt1_Fbs0_5_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1) - 9), CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_y(ie0, ie1) - 23)), New Size(18, 46)), New Rectangle(0, 0, 18, 46), GraphicsUnit.Pixel)
                        g.Dispose()
                        tfx.Dispose()
                    End If
                Next
            Next
        End If
        ' Stage 2 repeats the same steps with different images: a 16 by 44 box for enemies 45 to
        ' 48 and 16 by 48 for enemy 56.
        If m_Back_No = 2 Then
            Dim ie0, ie1 As Integer
            For ie0 = 45 To 48
                For ie1 = 0 To 39
                    If ch_Teki1_1_YW_BW_V2_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim tfx As New System.Drawing.Drawing2D.Matrix
                        tfx.RotateAt(CInt(-90 + ch_Teki1_1_YW_BW_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = tfx
                        g.DrawImage(PicSt2_Sfs0_6_Val03.Image, New Rectangle(New Point(CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1) - 8), CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_y(ie0, ie1) - 22)), New Size(16, 44)), New Rectangle(0, 0, 16, 44), GraphicsUnit.Pixel)
                        g.Dispose()
                        tfx.Dispose()
                    End If
                Next
            Next
            For ie0 = 56 To 56
                For ie1 = 0 To 39
                    If ch_Teki1_1_YW_BW_V2_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim tfx As New System.Drawing.Drawing2D.Matrix
                        tfx.RotateAt(CInt(-90 + ch_Teki1_1_YW_BW_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = tfx
                        g.DrawImage(PicSt2_Fbs1_6_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1) - 8), CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_y(ie0, ie1) - 24)), New Size(16, 48)), New Rectangle(0, 0, 16, 48), GraphicsUnit.Pixel)
                        g.Dispose()
                        tfx.Dispose()
                    End If
                Next
            Next
        End If
        ' Stage 5 draws enemy 33 in a 20 by 48 box and enemy 56 in a wider 34 by 50 box, each
        ' centred on the bullet.
        If m_Back_No = 5 Then
            Dim ie0, ie1 As Integer
            For ie0 = 33 To 33
                For ie1 = 0 To 39
                    If ch_Teki1_1_YW_BW_V2_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim tfx As New System.Drawing.Drawing2D.Matrix
                        tfx.RotateAt(CInt(-90 + ch_Teki1_1_YW_BW_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = tfx
                        g.DrawImage(PicSt5_Sfs2_4_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1) - 10), CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_y(ie0, ie1) - 24)), New Size(20, 48)), New Rectangle(0, 0, 20, 48), GraphicsUnit.Pixel)
                        g.Dispose()
                        tfx.Dispose()
                    End If
                Next
            Next
            For ie0 = 56 To 56
                For ie1 = 0 To 39
                    If ch_Teki1_1_YW_BW_V2_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim tfx As New System.Drawing.Drawing2D.Matrix
                        tfx.RotateAt(CInt(-90 + ch_Teki1_1_YW_BW_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = tfx
                        g.DrawImage(PicSt5_Fbs4_10_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_x(ie0, ie1) - 17), CInt(ch_Teki1_1_YW_BW_V2_Val0_0_0_y(ie0, ie1) - 25)), New Size(34, 50)), New Rectangle(0, 0, 34, 50), GraphicsUnit.Pixel)
                        g.Dispose()
                        tfx.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Indexes 65 enemies by 40 bullet slots, so the arrays must already be sized to at least (64,
    ''' 39) and cnt to at least 64. Every slot is parked at x = B640 + 2550, y = (B720 - 10) / 2,
    ''' inactive, with all counters at zero.
    ''' </summary>
    Private Sub InitTeki1_1_YW_BW_V2_Val1_0_0()
        Dim Kazu0, Kazu1 As Integer
        For Kazu0 = 0 To 64
            For Kazu1 = 0 To 39
                ch_Teki1_1_YW_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = B640 + 2550
                ch_Teki1_1_YW_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = (B720 - 10) / 2
                ch_Teki1_1_YW_BW_V2_Val1_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val1_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val1_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val1_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val1_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val1_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val1_0_0_active(Kazu0, Kazu1) = 0
            Next
            ' The counter is per enemy, not per slot, so it is reset once per outer iteration.
            ch_Teki1_1_YW_BW_V2_Val1_0_0_cnt(Kazu0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Launches one Val1 bullet into slot (Kazu0, Kazu1) only if that slot is idle; a slot still in
    ''' flight is left untouched, so its launch is simply skipped. The spawn point comes from the
    ''' enemy's Px and Py plus offsets built from its Rt1 values, with the left half to the enemy's
    ''' left and the right half to its right.
    ''' </summary>
    Private Sub PutTeki1_1_YW_BW_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_YW_BW_V2_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 2 Then
                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The constants fold to Px - 91 - (0.4 * Rt1_2 + 1.2 * Rt1_3 + 3.5 *
                        ' Rt1_4) on the left and Px + 121 plus the same sum on the right, with Py
                        ' - 17 for both. The two spawn points spread apart as those Rt1 values
                        ' grow.
                        ch_Teki1_1_YW_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) - 3.5 * ch_Teki1_1_Rt1_4(Kazu0) - 46 + 160 - 20
                        ch_Teki1_1_YW_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 3.5 * ch_Teki1_1_Rt1_4(Kazu0) + 46 + 40 + 20
                        ch_Teki1_1_YW_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35
                    End If
                End If
                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Enemy 56 adds a 120 px offset on a circle at 190 and 350 degrees plus
                        ' Rt1_10. With Rt1_10 = 0, the left point gets about -118 in x and -21 in
                        ' y, landing near Px - 123 - (2.8 * Rt1_2 + 2 * Rt1_3), Py - 58.
                        ch_Teki1_1_YW_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 - 120 - 2.8 * ch_Teki1_1_Rt1_2(Kazu0) - 2 * ch_Teki1_1_Rt1_3(Kazu0) + 240 - 20 + 120 * Math.Cos((190 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 + 45 + 120 * Math.Sin((190 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 + 120 + 2.8 * ch_Teki1_1_Rt1_2(Kazu0) + 2 * ch_Teki1_1_Rt1_3(Kazu0) + 20 + 120 * Math.Cos((350 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 + 45 + 120 * Math.Sin((350 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                End If
            End If

            If m_Back_No = 5 Then
                If Kazu0 = 33 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Stage 5 enemy 33 folds to Px - 8 minus (0.9 * Rt1_2 + 5 * Rt1_3) on the
                        ' left and Px + 38 plus that sum on the right, both at Py - 138.
                        ch_Teki1_1_YW_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 - 45 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 5 * ch_Teki1_1_Rt1_3(Kazu0) + 45 + 22
                        ch_Teki1_1_YW_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 - 65
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_BW_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 + 45 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 5 * ch_Teki1_1_Rt1_3(Kazu0) + 45 - 22
                        ch_Teki1_1_YW_BW_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 - 65
                    End If
                End If
            End If
            ' These guards hold for every index the pattern helpers pass, so every launched slot
            ' gets speed 14 on each axis. A slot whose stage and enemy matched no branch above
            ' keeps the position it already had.
            If Kazu1 >= 0 And Kazu1 <= 39 Then ch_Teki1_1_YW_BW_V2_Val1_0_0_dx(Kazu0, Kazu1) = 14
            If Kazu1 >= 0 And Kazu1 <= 39 Then ch_Teki1_1_YW_BW_V2_Val1_0_0_dy(Kazu0, Kazu1) = 14
            ' 1.5 * PI is 270 degrees, pointing toward decreasing y; Move_Ptn_No1 overwrites it
            ' with KakuDo0 on its first tick.
            If Kazu1 >= 0 And Kazu1 <= 39 Then ch_Teki1_1_YW_BW_V2_Val1_0_0_dr(Kazu0, Kazu1) = 1.5 * Math.PI
            ' Clearing drt restarts the heading schedule from tick 1 for the new bullet.
            ch_Teki1_1_YW_BW_V2_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_YW_BW_V2_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Marking the slot active makes any later Put for it do nothing until it is cleared
            ' again.
            ch_Teki1_1_YW_BW_V2_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Launches pair i and 20 + i when the counter equals 5 * i. As SetTeki counts from 1 to 76, a
    ''' pair fires every fifth call: count 5 launches slots 1 and 21, and count 75 launches slots 15
    ''' and 35.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_YW_BW_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_YW_BW_V2_Val1_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_YW_BW_V2_Val1_0_0(Kazu0, i)
            PutTeki1_1_YW_BW_V2_Val1_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Same as the five-step helper but spaced every four counts, so count 8 launches slots 2 and
    ''' 22.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_YW_BW_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_YW_BW_V2_Val1_0_0_cnt(Kazu0) = 4 * i Then
            PutTeki1_1_YW_BW_V2_Val1_0_0(Kazu0, i)
            PutTeki1_1_YW_BW_V2_Val1_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Val1 counterpart of the spawn driver, covering stage 2 enemies 45 to 48 and 56 and stage 5
    ''' enemy 33. It bumps the counter, offers pairs 0 to 19 to the five-step helper, and wraps at
    ''' 76.
    ''' </summary>
    Private Sub SetTeki1_1_YW_BW_V2_Val1_0_0(ByVal Kazu0 As Integer)
        ch_Teki1_1_YW_BW_V2_Val1_0_0_cnt(Kazu0) += 1
        If m_Back_No = 2 Then
            If Kazu0 >= 45 And Kazu0 <= 48 Or Kazu0 = 56 Then
                Dim j As Integer
                For j = 0 To 19
                    SetPtn5Teki1_1_YW_BW_V2_Val1_0_0(Kazu0, j)
                Next
                If ch_Teki1_1_YW_BW_V2_Val1_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_YW_BW_V2_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 5 Then
            If Kazu0 = 33 Then
                Dim j As Integer
                For j = 0 To 19
                    SetPtn5Teki1_1_YW_BW_V2_Val1_0_0(Kazu0, j)
                Next
                If ch_Teki1_1_YW_BW_V2_Val1_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_YW_BW_V2_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same 401-tick schedule as the Val0 version (hold, fast turn, slow turn), but working on the
    ''' Val1 drt and dr arrays.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_YW_BW_V2_Val1_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_YW_BW_V2_Val1_0_0_drt(ie0, ie1) += 1
        ' KakuDo0 is an Integer while the turn rates are Doubles, so only the start angle is
        ' limited to whole degrees.
        If ch_Teki1_1_YW_BW_V2_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_YW_BW_V2_Val1_0_0_drt(ie0, ie1) <= 3 Then ch_Teki1_1_YW_BW_V2_Val1_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        If ch_Teki1_1_YW_BW_V2_Val1_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_YW_BW_V2_Val1_0_0_drt(ie0, ie1) <= 23 Then ch_Teki1_1_YW_BW_V2_Val1_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        If ch_Teki1_1_YW_BW_V2_Val1_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_YW_BW_V2_Val1_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_YW_BW_V2_Val1_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        If ch_Teki1_1_YW_BW_V2_Val1_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_YW_BW_V2_Val1_0_0_drt(ie0, ie1) = 0
    End Sub

End Class
