' Moves, spawns and draws three families of straight-flying shots. Each family keeps its state in
' parallel two-dimensional arrays, indexed first by an emitter slot from 0 to 64 and then by a
' shot slot. A per-emitter counter advances on each Set call and fires seven-way volleys at fixed
' ticks. The Put routines arm a free slot with a start point on a circle around emitter 56 and a
' heading taken from the slot's band of 20. The Move routines step each active shot, retire it
' once it leaves the field, and raise ch_Jiki1_1_BonBon when it enters the player's box. The Draw
' routines render emitter 56's shots, rotated to their heading, with an image chosen by m_Back_No.
' The Init routines must run first so that the counters start at 0 and every slot is free.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Media
Imports System.Math
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps every active R_V6 shot across all 65 emitters and 120 slots, not only emitter 56. It
    ''' retires shots that leave the field and then checks each shot against the player.
    ''' </summary>
    Private Sub MoveTeki1_1_Setuno_R_V6_Val0_0_0()

        For i = 0 To 64
            For j = 0 To 119

                If ch_Teki1_1_Setuno_R_V6_Val0_0_0_active(i, j) = 1 Then
                    ' dx scales the cosine and dy scales the sine, so dx and dy act as per-axis
                    ' speeds. For example, with dr = PI/2 and dx = dy = 9, x stays put and y grows
                    ' by 9, so the shot moves straight down the screen.
                    ch_Teki1_1_Setuno_R_V6_Val0_0_0_x(i, j) += ch_Teki1_1_Setuno_R_V6_Val0_0_0_dx(i, j) * COS(ch_Teki1_1_Setuno_R_V6_Val0_0_0_dr(i, j))
                    ch_Teki1_1_Setuno_R_V6_Val0_0_0_y(i, j) += ch_Teki1_1_Setuno_R_V6_Val0_0_0_dy(i, j) * SIN(ch_Teki1_1_Setuno_R_V6_Val0_0_0_dr(i, j))

                    ' The field is padded by 130 pixels horizontally and 60 vertically, so a shot
                    ' is retired only once it is fully off screen. The right edge is B640 + WG * 2
                    ' + 130.
                    If ch_Teki1_1_Setuno_R_V6_Val0_0_0_x(i, j) <= -130 Or _
                       ch_Teki1_1_Setuno_R_V6_Val0_0_0_x(i, j) >= B640 + WG * 2 + 130 Or
                       ch_Teki1_1_Setuno_R_V6_Val0_0_0_y(i, j) <= -60 Or
                       ch_Teki1_1_Setuno_R_V6_Val0_0_0_y(i, j) >= B720 + 60 Then

                        ' A retired shot gets the same parked position and zero speed that Init
                        ' gives it. Clearing active frees the slot for Put to reuse.
                        ch_Teki1_1_Setuno_R_V6_Val0_0_0_x(i, j) = B640 + 2550
                        ch_Teki1_1_Setuno_R_V6_Val0_0_0_y(i, j) = (B720 - 10) / 2
                        ch_Teki1_1_Setuno_R_V6_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_Setuno_R_V6_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_Setuno_R_V6_Val0_0_0_active(i, j) = 0

                    End If

                    '四角当たり判定　左端座標
                    If ch_Teki1_1_Setuno_R_V6_Val0_0_0_x(i, j) > 0 Then
                        ' The test runs while the ship is active and not yet hit. Once BonBon is 1
                        ' or the ship is inactive, no further hits are checked.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The player's hit box runs from Px+20 to Px+50 across and from Py+30
                            ' to Py+70 down, bounds included, and it is tested against the shot's
                            ' single centre point. For example, with Px = 100 and Py = 200, a shot
                            ' at (130, 250) hits. Code here only sets BonBon to 1 and never clears
                            ' it.
                            If ch_Teki1_1_Setuno_R_V6_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Setuno_R_V6_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Setuno_R_V6_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Setuno_R_V6_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Draws R_V6 shots only under background 4, and only for emitter 56. Shots held by other
    ''' emitters are still moved but never drawn.
    ''' </summary>
    Private Sub DrawTeki1_1_Setuno_R_V6_Val0_0_0(ByVal CanvasWork As Bitmap)

        Dim gT As Graphics
        Dim m As System.Drawing.Drawing2D.Matrix

        If m_Back_No = 4 Then

            For i = 56 To 56
                For j = 0 To 119

                    If ch_Teki1_1_Setuno_R_V6_Val0_0_0_active(i, j) = 1 Then

                        '回転中心設定
                        m = New System.Drawing.Drawing2D.Matrix
                        ' RotateAt turns around the shot's own point. The heading in radians is
                        ' converted to degrees, offset by -90 and rounded by CInt to whole
                        ' degrees. For example, dr = PI/2 gives 0, so the image's upright
                        ' orientation corresponds to a shot moving straight down.
                        m.RotateAt(CInt(-90 + ch_Teki1_1_Setuno_R_V6_Val0_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_Setuno_R_V6_Val0_0_0_x(i, j), ch_Teki1_1_Setuno_R_V6_Val0_0_0_y(i, j)))
                        '回転中心の設定
                        gT = Graphics.FromImage(CanvasWork)
                        gT.Transform = m

                        ' Source and destination are both 20 by 52 pixels, so the image is not
                        ' scaled. The shot point sits 10 pixels from the left and 27 from the top
                        ' of the image.
                        gT.DrawImage(PicSt4_Fbs3_11_Val00.Image, New Rectangle(New System.Drawing.Point(ch_Teki1_1_Setuno_R_V6_Val0_0_0_x(i, j) - 10, ch_Teki1_1_Setuno_R_V6_Val0_0_0_y(i, j) - 27), New System.Drawing.Size(20, 20 + 32)), New Rectangle(0, 0, 20, 20 + 32), GraphicsUnit.Pixel)
                        ' Each shot needs its own transform, so a new Graphics and Matrix are
                        ' created for every shot and both are disposed right after the draw.
                        gT.Dispose()
                        m.Dispose()

                    End If
                Next
            Next

        End If

    End Sub

    ''' <summary>
    ''' Puts all 65 by 140 L_V7 slots into the parked, inactive state and zeroes each emitter's
    ''' volley counter.
    ''' </summary>
    Private Sub InitTeki1_1_Setuno_L_V7_Val0_0_0()
        For i = 0 To 64
            For j = 0 To 139
                ch_Teki1_1_Setuno_L_V7_Val0_0_0_x(i, j) = B640 + 2550
                ch_Teki1_1_Setuno_L_V7_Val0_0_0_y(i, j) = (B720 - 10) / 2
                ch_Teki1_1_Setuno_L_V7_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_Setuno_L_V7_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_Setuno_L_V7_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_Setuno_L_V7_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_Setuno_L_V7_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_Setuno_L_V7_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_Setuno_L_V7_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_Setuno_L_V7_Val0_0_0_active(i, j) = 0
            Next
            ' The counter is per emitter, so resetting it restarts that emitter's volley cycle
            ' from the first tick.
            ch_Teki1_1_Setuno_L_V7_Val0_0_0_cnt(i) = 0
        Next
    End Sub

    ''' <summary>
    ''' Arms slot Kazu1 of emitter Kazu0 only if it is free; a call on an active slot changes
    ''' nothing. Position and heading are set only for emitter 56 under backgrounds 2 and 3. In any
    ''' other case the slot keeps its previous position and dr but is still launched.
    ''' </summary>
    Private Sub PutTeki1_1_Setuno_L_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Setuno_L_V7_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            '配置
            If m_Back_No = 2 Then

                If Kazu0 = 56 Then

                    ' The start point is the emitter position, plus fixed offsets and terms scaled
                    ' by Rt1_2 and Rt1_3, plus a point on a radius-109 circle at 90 + 1.1*Rt1_10
                    ' degrees. The y constants sum to -38. For example, with all three Rt1 values
                    ' at 0, the result is (Px-35, Py-38+109) = (Px-35, Py+71).
                    ch_Teki1_1_Setuno_L_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 - 2.8 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 50 + 109 * COS((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    ch_Teki1_1_Setuno_L_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - 97 + 141 + 109 * SIN((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)

                    ' The seven bands of 20 slots fan out at 90, 98, 82, 106, 74, 114 and 66
                    ' degrees. That is 8-degree steps alternating around the centre, and the whole
                    ' fan is turned by 1.1*Rt1_10. For example, Kazu1 = 45 falls in 40–59 and gets
                    ' 82 + 1.1*Rt1_10 degrees.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (98 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (82 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 60 And Kazu1 <= 79 Then ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (106 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 80 And Kazu1 <= 99 Then ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (74 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 100 And Kazu1 <= 119 Then ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (114 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 120 And Kazu1 <= 139 Then ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (66 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180

                End If

            End If

            If m_Back_No = 3 Then

                If Kazu0 = 56 Then

                    ' Under background 3 the circle radius is 120 and Rt1_3 also shifts y by -4
                    ' per unit. The fixed constants give x offset -15 and y offset -22. For
                    ' example, with all Rt1 values at 0, the start point is (Px-15, Py+98).
                    ch_Teki1_1_Setuno_L_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 30 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 2.1 * ch_Teki1_1_Rt1_3(Kazu0) + 30 + 120 * COS((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    ch_Teki1_1_Setuno_L_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 + 17 - 4 * (ch_Teki1_1_Rt1_3(Kazu0)) + 120 * SIN((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)

                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (98 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (82 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 60 And Kazu1 <= 79 Then ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (106 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 80 And Kazu1 <= 99 Then ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (74 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 100 And Kazu1 <= 119 Then ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (114 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 120 And Kazu1 <= 139 Then ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (66 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180

                End If

            End If

            ' A speed of 9 on both axes moves the shot 9 pixels per Move call along its heading,
            ' whatever the direction.
            ch_Teki1_1_Setuno_L_V7_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_L_V7_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_L_V7_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V7_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V7_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Setuno_L_V7_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V7_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active last hands the slot to Move and Draw. It also blocks this routine
            ' from re-arming the slot until Move retires it.
            ch_Teki1_1_Setuno_L_V7_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Arms slot i when the counter equals 4*i; for example, slot 5 fires when the counter reaches
    ''' 20.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Setuno_L_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_Setuno_L_V7_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_Setuno_L_V7_Val0_0_0(Kazu0, i)
        End If
    End Sub

    ''' <summary>
    ''' Fires one volley when the counter equals 5*i, arming slot i in each of the seven bands so
    ''' one shot flies in each fan direction. For example, i = 3 at counter 15 arms slots 3, 23, 43,
    ''' 63, 83, 103 and 123.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_Setuno_L_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_Setuno_L_V7_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Setuno_L_V7_Val0_0_0(Kazu0, i)
            PutTeki1_1_Setuno_L_V7_Val0_0_0(Kazu0, i + 20)
            PutTeki1_1_Setuno_L_V7_Val0_0_0(Kazu0, i + 40)
            PutTeki1_1_Setuno_L_V7_Val0_0_0(Kazu0, i + 60)
            PutTeki1_1_Setuno_L_V7_Val0_0_0(Kazu0, i + 80)
            PutTeki1_1_Setuno_L_V7_Val0_0_0(Kazu0, i + 100)
            PutTeki1_1_Setuno_L_V7_Val0_0_0(Kazu0, i + 120)
        End If
    End Sub

    ''' <summary>
    ''' Advances emitter Kazu0's counter once per call, then offers every volley index 0 to 19 to
    ''' SetPtn5. Only emitter 56 under background 2 or 3 takes part.
    ''' </summary>
    Private Sub SetTeki1_1_Setuno_L_V7_Val0_0_0(ByVal Kazu0 As Integer)

        ' The counter is increased before the checks, so the first call after Init tests counter
        ' 1. Volleys then come every 5 calls, at counts 5, 10 and so on up to 95.
        ch_Teki1_1_Setuno_L_V7_Val0_0_0_cnt(Kazu0) += 1

        '配置
        If m_Back_No = 2 Then

            If Kazu0 = 56 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Setuno_L_V7_Val0_0_0(Kazu0, i)
                Next
                ' The wrap comes after the checks, so the volley due at 95 (i = 19) still fires
                ' before the counter returns to 0. One full cycle is 95 calls.
                If ch_Teki1_1_Setuno_L_V7_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Setuno_L_V7_Val0_0_0_cnt(Kazu0) = 0
            End If

        End If

        ' Background 3 uses the same volley timing; only the spawn geometry in Put differs.
        If m_Back_No = 3 Then

            If Kazu0 = 56 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Setuno_L_V7_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_Setuno_L_V7_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Setuno_L_V7_Val0_0_0_cnt(Kazu0) = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same stepping, retirement and player test as the R_V6 mover, over 140 slots per emitter.
    ''' </summary>
    Private Sub MoveTeki1_1_Setuno_L_V7_Val0_0_0()
        For i = 0 To 64
            For j = 0 To 139
                If ch_Teki1_1_Setuno_L_V7_Val0_0_0_active(i, j) = 1 Then
                    ch_Teki1_1_Setuno_L_V7_Val0_0_0_x(i, j) = ch_Teki1_1_Setuno_L_V7_Val0_0_0_x(i, j) + ch_Teki1_1_Setuno_L_V7_Val0_0_0_dx(i, j) * COS(ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(i, j))
                    ch_Teki1_1_Setuno_L_V7_Val0_0_0_y(i, j) = ch_Teki1_1_Setuno_L_V7_Val0_0_0_y(i, j) + ch_Teki1_1_Setuno_L_V7_Val0_0_0_dy(i, j) * SIN(ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(i, j))
                    If ch_Teki1_1_Setuno_L_V7_Val0_0_0_x(i, j) <= -130 Or ch_Teki1_1_Setuno_L_V7_Val0_0_0_x(i, j) >= B640 + WG * 2 + 130 Or ch_Teki1_1_Setuno_L_V7_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_Setuno_L_V7_Val0_0_0_y(i, j) >= B720 + 60 Then
                        ch_Teki1_1_Setuno_L_V7_Val0_0_0_x(i, j) = B640 + 2550
                        ch_Teki1_1_Setuno_L_V7_Val0_0_0_y(i, j) = (B720 - 10) / 2
                        ch_Teki1_1_Setuno_L_V7_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_Setuno_L_V7_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_Setuno_L_V7_Val0_0_0_active(i, j) = 0
                    End If
                    '四角当たり判定　左端座標
                    If ch_Teki1_1_Setuno_L_V7_Val0_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Setuno_L_V7_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Setuno_L_V7_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Setuno_L_V7_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Setuno_L_V7_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Picks the image and size from the background: 2 and 3 each have their own branch, and every
    ''' other value draws nothing. The rotation is the same as in the R_V6 draw.
    ''' </summary>
    Private Sub DrawTeki1_1_Setuno_L_V7_Val0_0_0(ByVal CanvasWork As Bitmap)

        Dim gT As Graphics
        Dim m As System.Drawing.Drawing2D.Matrix

        If m_Back_No = 2 Then

            For i = 56 To 56
                For j = 0 To 139

                    If ch_Teki1_1_Setuno_L_V7_Val0_0_0_active(i, j) = 1 Then

                        '回転中心設定
                        m = New System.Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(-90 + ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_Setuno_L_V7_Val0_0_0_x(i, j), ch_Teki1_1_Setuno_L_V7_Val0_0_0_y(i, j)))
                        '回転中心の設定
                        gT = Graphics.FromImage(CanvasWork)
                        gT.Transform = m

                        ' Background 2 uses a 38 by 64 image, unscaled, with the shot point at its
                        ' centre (x-19, y-32).
                        gT.DrawImage(PicSt2_Fbs1_8_Val00.Image, New Rectangle(New System.Drawing.Point(ch_Teki1_1_Setuno_L_V7_Val0_0_0_x(i, j) - 19, ch_Teki1_1_Setuno_L_V7_Val0_0_0_y(i, j) - 32), New System.Drawing.Size(19 * 2, (16 + 16) * 2)), New Rectangle(0, 0, 19 * 2, (16 + 16) * 2), GraphicsUnit.Pixel)
                        gT.Dispose()
                        m.Dispose()

                    End If
                Next
            Next

        End If

        If m_Back_No = 3 Then

            For i = 56 To 56
                For j = 0 To 139

                    If ch_Teki1_1_Setuno_L_V7_Val0_0_0_active(i, j) = 1 Then

                        '回転中心設定
                        m = New System.Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(-90 + ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_Setuno_L_V7_Val0_0_0_x(i, j), ch_Teki1_1_Setuno_L_V7_Val0_0_0_y(i, j)))
                        '回転中心の設定
                        gT = Graphics.FromImage(CanvasWork)
                        gT.Transform = m

                        ' Background 3 uses an 18 by 48 image, unscaled, likewise centred at (x-9,
                        ' y-24).
                        gT.DrawImage(PicSt3_Fbs2_3_Val00.Image, New Rectangle(New System.Drawing.Point(ch_Teki1_1_Setuno_L_V7_Val0_0_0_x(i, j) - 9, ch_Teki1_1_Setuno_L_V7_Val0_0_0_y(i, j) - 24), New System.Drawing.Size((4 + 5) * 2, 24 * 2)), New Rectangle(0, 0, (4 + 5) * 2, 24 * 2), GraphicsUnit.Pixel)
                        gT.Dispose()
                        m.Dispose()

                    End If
                Next
            Next

        End If

    End Sub

    ''' <summary>
    ''' Parks and frees all 65 by 140 R_V7 slots and zeroes each emitter's counter, just as the L_V7
    ''' init does for its arrays.
    ''' </summary>
    Private Sub InitTeki1_1_Setuno_R_V7_Val0_0_0()
        For i = 0 To 64
            For j = 0 To 139
                ch_Teki1_1_Setuno_R_V7_Val0_0_0_x(i, j) = B640 + 2550
                ch_Teki1_1_Setuno_R_V7_Val0_0_0_y(i, j) = (B720 - 10) / 2
                ch_Teki1_1_Setuno_R_V7_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_Setuno_R_V7_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_Setuno_R_V7_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_Setuno_R_V7_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_Setuno_R_V7_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_Setuno_R_V7_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_Setuno_R_V7_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_Setuno_R_V7_Val0_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_Setuno_R_V7_Val0_0_0_cnt(i) = 0
        Next
    End Sub

    ''' <summary>
    ''' Mirrors the L_V7 spawn: headings, speeds and y positions match, while the x offsets are
    ''' reflected. Unlike L_V7, Put is reached here only through SetPtn1.
    ''' </summary>
    Private Sub PutTeki1_1_Setuno_R_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Setuno_R_V7_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            '配置
            If m_Back_No = 2 Then

                If Kazu0 = 56 Then

                    ' The Rt1_2 and Rt1_3 terms carry the opposite sign to L_V7, and the fixed
                    ' part is +65 instead of -35. For example, with all Rt1 values at 0 this
                    ' starts at Px+65 while L_V7 starts at Px-35, both 50 pixels from Px+15.
                    ch_Teki1_1_Setuno_R_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 2.8 * ch_Teki1_1_Rt1_2(Kazu0) + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 50 + 109 * COS((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    ch_Teki1_1_Setuno_R_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - 97 + 141 + 109 * SIN((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)

                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (98 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (82 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 60 And Kazu1 <= 79 Then ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (106 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 80 And Kazu1 <= 99 Then ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (74 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 100 And Kazu1 <= 119 Then ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (114 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 120 And Kazu1 <= 139 Then ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (66 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180

                End If

            End If

            If m_Back_No = 3 Then

                If Kazu0 = 56 Then

                    ' Under background 3 the fixed x part is +45 against L_V7's -15, again 30
                    ' pixels either side of Px+15. The Rt1_2 and Rt1_3 terms push the two sides
                    ' apart.
                    ch_Teki1_1_Setuno_R_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 2.1 * ch_Teki1_1_Rt1_3(Kazu0) + 30 + 120 * COS((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    ch_Teki1_1_Setuno_R_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 + 17 - 4 * (ch_Teki1_1_Rt1_3(Kazu0)) + 120 * SIN((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)

                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (98 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (82 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 60 And Kazu1 <= 79 Then ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (106 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 80 And Kazu1 <= 99 Then ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (74 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 100 And Kazu1 <= 119 Then ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (114 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    If Kazu1 >= 120 And Kazu1 <= 139 Then ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(Kazu0, Kazu1) = (66 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180

                End If

            End If

            ' The launch state is the same as for L_V7, so both sides fly at 9 pixels per tick.
            ch_Teki1_1_Setuno_R_V7_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_R_V7_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_R_V7_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V7_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V7_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Setuno_R_V7_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V7_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V7_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Same 4*i timing as the L_V7 single-slot pattern; for example, slot 10 fires when the counter
    ''' reaches 40.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Setuno_R_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_Setuno_R_V7_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_Setuno_R_V7_Val0_0_0(Kazu0, i)
        End If
    End Sub

End Class
