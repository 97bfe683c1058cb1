' Spawns, steers, moves, hit-tests and draws two independent groups of objects, Val3 and Val4,
' each held in parallel 65-by-40 arrays. The first index (Kazu0) picks the ch_Teki1_1_Px/Py
' position a spawn starts from, and the second is a slot: 0–19 on the left side and 20–39 on the
' right. Each step, SetTeki1 advances a per-Kazu0 counter and calls Put for mirrored slot pairs.
' MoveTeki1 steers and advances every active slot, retires those past the bounds by parking them,
' and sets ch_Jiki1_1_BonBon on overlap, while DrawTeki1 renders active slots onto a bitmap.
' Spawning, steering and drawing happen only while m_Back_No is 2 and only for Kazu0 45–48 or 56.
' Val4 repeats Val3 except that its spawns sit 20 pixels further out, and it has its own Init that
' parks every slot.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Spawns into slot (Kazu0, Kazu1) only if that slot is inactive, so a slot still moving from
    ''' an earlier cycle turns the spawn into a no-op. The start point is written only when
    ''' m_Back_No is 2 and Kazu0 is 45–48 or 56; otherwise the slot keeps its old position, while
    ''' speed, heading and the active flag are still set.
    ''' </summary>
    Private Sub PutTeki1_1_YW_BW_V2_Val3_0_0(ByVal Kazu0 As Integer, Kazu1 As Integer)

        If ch_Teki1_1_YW_BW_V2_Val3_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 2 Then
                ' Slots 0–19 start left and 20–39 right, mirrored about Px + 15. The constants
                ' fold to Px − 131 and Px + 161, that is 146 pixels either side. The
                ' Rt1_2/Rt1_3/Rt1_4 terms are subtracted on the left and added on the right, so
                ' the pair stays mirrored.
                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_YW_BW_V2_Val3_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - (0.4 * ch_Teki1_1_Rt1_2(Kazu0)) - (1.2 * ch_Teki1_1_Rt1_3(Kazu0)) - (3.5 * ch_Teki1_1_Rt1_4(Kazu0)) - 46 + (4 * 40) - 60
                        ' Both sides share one height: −10 − 28 − 28 + 14 + 35 gives Py − 17.
                        ch_Teki1_1_YW_BW_V2_Val3_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_BW_V2_Val3_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + (0.4 * ch_Teki1_1_Rt1_2(Kazu0)) + (1.2 * ch_Teki1_1_Rt1_3(Kazu0)) + (3.5 * ch_Teki1_1_Rt1_4(Kazu0)) + 46 + (1 * 40) + 60
                        ch_Teki1_1_YW_BW_V2_Val3_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35
                    End If
                End If
                ' For Kazu0 = 56 the constants fold to Px − 45 and Px + 75 (±60 about Px + 15) and
                ' y = Py − 37. A 120-pixel circle offset is added at 190° and 350° plus Rt1_10
                ' degrees. With Rt1_10 = 0 this adds about −118 and +118 to x and about −21 to y
                ' on both sides.
                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_YW_BW_V2_Val3_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 - 120 - (2.8 * ch_Teki1_1_Rt1_2(Kazu0)) - (2 * ch_Teki1_1_Rt1_3(Kazu0)) + (6 * 40) - 60 + (3 * 40) * Math.Cos((190 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_BW_V2_Val3_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 + 45 + (3 * 40) * Math.Sin((190 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_BW_V2_Val3_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 + 120 + (2.8 * ch_Teki1_1_Rt1_2(Kazu0)) + (2 * ch_Teki1_1_Rt1_3(Kazu0)) + (1 * 60) + (3 * 40) * Math.Cos((350 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_BW_V2_Val3_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 + 45 + (3 * 40) * Math.Sin((350 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                End If
            End If


            ' Speed is 14 on each axis with a 270° heading; with y growing downward, cos is 0 and
            ' sin is −1, so this points straight up. For the steered rows, MoveTeki1 replaces the
            ' heading on the first move call with the Move_Ptn_No1 start angle.
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_YW_BW_V2_Val3_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_YW_BW_V2_Val3_0_0_dy(Kazu0, Kazu1) = 14
            End If
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_YW_BW_V2_Val3_0_0_dr(Kazu0, Kazu1) = 270 * Math.PI / 180
            End If
            ' Clearing drt restarts the steering timer, so the first Move_Ptn_No1 call lands on
            ' tick 1 and applies the start angle.
            ch_Teki1_1_YW_BW_V2_Val3_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val3_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val3_0_0_stf(Kazu0, Kazu1) = 1

            ch_Teki1_1_YW_BW_V2_Val3_0_0_bonbon(Kazu0, Kazu1) = 0

            ch_Teki1_1_YW_BW_V2_Val3_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active to 1 makes MoveTeki1 and DrawTeki1 process the slot. It also blocks
            ' further Put calls on the slot until it leaves the bounds.
            ch_Teki1_1_YW_BW_V2_Val3_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub
    ''' <summary>
    ''' Spawns the mirrored pair (i, 20 + i) when this Kazu0's counter equals 5·i, so successive
    ''' pairs are 5 counter steps apart.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_YW_BW_V2_Val3_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_YW_BW_V2_Val3_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_YW_BW_V2_Val3_0_0(Kazu0, i)
            PutTeki1_1_YW_BW_V2_Val3_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Same pairing as SetPtn5, but pairs fire at counter 4·i, 4 steps apart.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_YW_BW_V2_Val3_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_YW_BW_V2_Val3_0_0_cnt(Kazu0) = 4 * i Then
            PutTeki1_1_YW_BW_V2_Val3_0_0(Kazu0, i)
            PutTeki1_1_YW_BW_V2_Val3_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Call once per step for a given Kazu0. The counter rises before the checks, so after a reset
    ''' it is seen as 1 to 76. Pairs therefore fire at 5, 10, …, 75, which is i = 1 to 15 (slots
    ''' 1–15 with 21–35), one pair every 5 calls. At 76 the counter returns to 0, so the pattern
    ''' repeats every 76 calls.
    ''' </summary>
    Private Sub SetTeki1_1_YW_BW_V2_Val3_0_0(ByVal Kazu0 As Integer)

        Dim i As Integer
        ch_Teki1_1_YW_BW_V2_Val3_0_0_cnt(Kazu0) += 1


        If m_Back_No = 2 Then
            ' VB's And binds tighter than Or, so this reads (Kazu0 from 45 to 48) Or Kazu0 = 56.
            ' The counter is only reset inside this branch.
            If Kazu0 >= 45 And Kazu0 <= 48 Or Kazu0 = 56 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_YW_BW_V2_Val3_0_0(Kazu0, i)
                Next

                ' The reset comes after the loop, so the pair due at 75 has already fired. The
                ' next call then sees 1.
                If ch_Teki1_1_YW_BW_V2_Val3_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_YW_BW_V2_Val3_0_0_cnt(Kazu0) = 0
                End If

            End If
        End If

    End Sub
    ''' <summary>
    ''' Steers one slot from its own timer drt, which rises by one per call. Ticks 1–3 force the
    ''' heading to KakuDo0 degrees, ticks 4–23 add KakuDo1 per tick for 20 ticks, and ticks 24–400
    ''' add KakuDo2 per tick. At 401 the timer returns to 0, so the next call is tick 1 again and
    ''' snaps back to KakuDo0. The angles are given in degrees and stored in dr as radians.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_YW_BW_V2_Val3_0_0(ByVal ie0 As Integer, ie1 As Integer, KakuDo0 As Integer, KakuDo1 As Double, KakuDo2 As Double)
        ch_Teki1_1_YW_BW_V2_Val3_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_YW_BW_V2_Val3_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_YW_BW_V2_Val3_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_YW_BW_V2_Val3_0_0_dr(ie0, ie1) = (KakuDo0) * Math.PI / 180
        End If

        If ch_Teki1_1_YW_BW_V2_Val3_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_YW_BW_V2_Val3_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_YW_BW_V2_Val3_0_0_dr(ie0, ie1) += (KakuDo1) * Math.PI / 180
        End If
        If ch_Teki1_1_YW_BW_V2_Val3_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_YW_BW_V2_Val3_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_YW_BW_V2_Val3_0_0_dr(ie0, ie1) += (KakuDo2) * Math.PI / 180
        End If

        If ch_Teki1_1_YW_BW_V2_Val3_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_YW_BW_V2_Val3_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    Private Sub MoveTeki1_1_YW_BW_V2_Val3_0_0()


        Dim i As Integer
        Dim j As Integer

        For i = 0 To 64
            For j = 0 To 39
                If ch_Teki1_1_YW_BW_V2_Val3_0_0_active(i, j) = 1 Then
                    If m_Back_No = 2 Then
                        If i >= 45 And i <= 48 Or i = 56 Then
                            ' Left slots start at 250° (up and left) and turn −8° for 20 ticks,
                            ' reaching 250 − 160 = 90°, straight down. Right slots mirror this:
                            ' 290 + 160 = 450°, also straight down. After that, the left side
                            ' drifts −0.9° per tick and the right side +0.9° per tick.
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_YW_BW_V2_Val3_0_0(i, j, 250, -8, -0.9)
                            End If
                            If j >= 20 And j <= 39 Then
                                Move_Ptn_No1_Teki1_1_YW_BW_V2_Val3_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                    End If
                    ' dr is in radians and the sine is added to y, so with y growing downward a
                    ' heading of 90° moves down and 270° moves up.
                    ch_Teki1_1_YW_BW_V2_Val3_0_0_x(i, j) += ch_Teki1_1_YW_BW_V2_Val3_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_YW_BW_V2_Val3_0_0_dr(i, j))
                    ch_Teki1_1_YW_BW_V2_Val3_0_0_y(i, j) += ch_Teki1_1_YW_BW_V2_Val3_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_YW_BW_V2_Val3_0_0_dr(i, j))
                    ' An object may go 330 pixels past the left edge and past B640 + 2·WG on the
                    ' right, and 60 pixels above or below B720, before it is retired. Retiring
                    ' parks it at x = B640 + 2550 with zero speed and clears active so Put can
                    ' reuse the slot.
                    If ch_Teki1_1_YW_BW_V2_Val3_0_0_x(i, j) <= -330 Or ch_Teki1_1_YW_BW_V2_Val3_0_0_x(i, j) >= B640 + (WG * 2) + 330 Or ch_Teki1_1_YW_BW_V2_Val3_0_0_y(i, j) <= -60 Or ch_Teki1_1_YW_BW_V2_Val3_0_0_y(i, j) >= B720 + 60 Then
                        ch_Teki1_1_YW_BW_V2_Val3_0_0_x(i, j) = B640 + 2550
                        ch_Teki1_1_YW_BW_V2_Val3_0_0_y(i, j) = ((B720 - 10) / 2)
                        ch_Teki1_1_YW_BW_V2_Val3_0_0_dx(i, j) = 0
                        ch_Teki1_1_YW_BW_V2_Val3_0_0_dy(i, j) = 0
                        ch_Teki1_1_YW_BW_V2_Val3_0_0_active(i, j) = 0
                    End If
                    ' Only objects right of x = 0 are tested. The test uses the position just
                    ' updated in this same pass.
                    If ch_Teki1_1_YW_BW_V2_Val3_0_0_x(i, j) > 0 Then
                        ' This passes when the ship is active and its BonBon flag is still
                        ' 0.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box runs x from Px + 20 to Px + 50 (30 wide) and y from Py +
                            ' 30 to Py + 70 (40 tall), inclusive. The first overlap sets BonBon to
                            ' 1; after that the flag check stops every later object in the loop
                            ' from testing.
                            If ch_Teki1_1_YW_BW_V2_Val3_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_YW_BW_V2_Val3_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_YW_BW_V2_Val3_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_YW_BW_V2_Val3_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Draws only rows 45–48 and 56, and only while m_Back_No is 2; any other active slot is not
    ''' drawn here.
    ''' </summary>
    Private Sub DrawTeki1_1_YW_BW_V2_Val3_0_0(CanvasWork As Bitmap)

        Dim i As Integer
        Dim j As Integer

        If m_Back_No = 2 Then
            For i = 45 To 48
                For j = 0 To 39
                    If ch_Teki1_1_YW_BW_V2_Val3_0_0_active(i, j) = 1 Then
                        ' The rotation is −90° plus the heading in degrees, about the object's own
                        ' point. This leaves the sprite unrotated at a 90° heading and turns it
                        ' 180° at 270°. CInt rounds the angle to a whole degree.
                        Dim mtx As New Drawing2D.Matrix
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_YW_BW_V2_Val3_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_YW_BW_V2_Val3_0_0_x(i, j), ch_Teki1_1_YW_BW_V2_Val3_0_0_y(i, j)))
                        ' A new Graphics and Matrix are made and disposed for each object, so one
                        ' object's transform never carries over to the next.
                        Dim g_06 As Graphics = Graphics.FromImage(CanvasWork)
                        g_06.Transform = mtx
                        ' Copies the top-left 16×44 pixels of the image and centres them on (x, y)
                        ' by offsetting −8 and −22.
                        g_06.DrawImage(PicSt2_Sfs0_6_Val03.Image,
                       New Rectangle(New Point(ch_Teki1_1_YW_BW_V2_Val3_0_0_x(i, j) - 8, ch_Teki1_1_YW_BW_V2_Val3_0_0_y(i, j) - 22), New Size(16, 44)),
                       New Rectangle(New Point(0, 0), New Size(16, 44)),
                       GraphicsUnit.Pixel)
                        g_06.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
            ' Row 56 uses another image, 16×48, centred with −8 and −24 offsets, under the same
            ' rotation rule.
            For i = 56 To 56
                For j = 0 To 39
                    If ch_Teki1_1_YW_BW_V2_Val3_0_0_active(i, j) = 1 Then
                        Dim mtx As New Drawing2D.Matrix
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_YW_BW_V2_Val3_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_YW_BW_V2_Val3_0_0_x(i, j), ch_Teki1_1_YW_BW_V2_Val3_0_0_y(i, j)))
                        Dim g_06 As Graphics = Graphics.FromImage(CanvasWork)
                        g_06.Transform = mtx
                        g_06.DrawImage(PicSt2_Fbs1_6_Val01.Image,
                       New Rectangle(New Point(ch_Teki1_1_YW_BW_V2_Val3_0_0_x(i, j) - 8, ch_Teki1_1_YW_BW_V2_Val3_0_0_y(i, j) - 24), New Size(16, 48)),
                       New Rectangle(New Point(0, 0), New Size(16, 48)),
                       GraphicsUnit.Pixel)
                        g_06.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next


        End If

    End Sub
    ''' <summary>
    ''' Parks all 65 × 40 Val4 slots in the same state MoveTeki1 uses on retirement: x = B640 +
    ''' 2550, y = (B720 − 10)/2, no speed or heading, inactive. It also zeroes every counter, so the
    ''' next SetTeki1 call sees 1.
    ''' </summary>
    Private Sub InitTeki1_1_YW_BW_V2_Val4_0_0()
        Dim i As Integer
        Dim j As Integer

        For i = 0 To 64
            For j = 0 To 39
                ch_Teki1_1_YW_BW_V2_Val4_0_0_x(i, j) = B640 + 2550
                ch_Teki1_1_YW_BW_V2_Val4_0_0_y(i, j) = ((B720 - 10) / 2)
                ch_Teki1_1_YW_BW_V2_Val4_0_0_dx(i, j) = 0
                ch_Teki1_1_YW_BW_V2_Val4_0_0_dy(i, j) = 0
                ch_Teki1_1_YW_BW_V2_Val4_0_0_dr(i, j) = 0

                ch_Teki1_1_YW_BW_V2_Val4_0_0_drt(i, j) = 0
                ch_Teki1_1_YW_BW_V2_Val4_0_0_acnt(i, j) = 0
                ' stf is cleared here, whereas Put sets it to 1.
                ch_Teki1_1_YW_BW_V2_Val4_0_0_stf(i, j) = 0

                ch_Teki1_1_YW_BW_V2_Val4_0_0_bonbon(i, j) = 0

                ch_Teki1_1_YW_BW_V2_Val4_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_YW_BW_V2_Val4_0_0_active(i, j) = 0

            Next
            ch_Teki1_1_YW_BW_V2_Val4_0_0_cnt(i) = 0
        Next

    End Sub
    ''' <summary>
    ''' Follows the same spawning rules as the Val3 Put, except that the fixed outward offset grows
    ''' from 60 to 80.
    ''' </summary>
    Private Sub PutTeki1_1_YW_BW_V2_Val4_0_0(ByVal Kazu0 As Integer, Kazu1 As Integer)
        If ch_Teki1_1_YW_BW_V2_Val4_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 2 Then
                ' The constants fold to Px − 151 and Px + 181, which is ±166 about Px + 15. Each
                ' Val4 object therefore starts 20 pixels further out than its Val3 counterpart,
                ' again at y = Py − 17.
                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_YW_BW_V2_Val4_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - (0.4 * ch_Teki1_1_Rt1_2(Kazu0)) - (1.2 * ch_Teki1_1_Rt1_3(Kazu0)) - (3.5 * ch_Teki1_1_Rt1_4(Kazu0)) - 46 + (4 * 40) - 80
                        ch_Teki1_1_YW_BW_V2_Val4_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_BW_V2_Val4_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + (0.4 * ch_Teki1_1_Rt1_2(Kazu0)) + (1.2 * ch_Teki1_1_Rt1_3(Kazu0)) + (3.5 * ch_Teki1_1_Rt1_4(Kazu0)) + 46 + (1 * 40) + 80
                        ch_Teki1_1_YW_BW_V2_Val4_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35
                    End If
                End If
                ' For Kazu0 = 56 the constants fold to Px − 65 and Px + 95 (±80 about Px + 15).
                ' The same 120-pixel circle offsets at 190° and 350° plus Rt1_10 are then added.
                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_YW_BW_V2_Val4_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 - 120 - (2.8 * ch_Teki1_1_Rt1_2(Kazu0)) - (2 * ch_Teki1_1_Rt1_3(Kazu0)) + (6 * 40) - 80 + (3 * 40) * Math.Cos((190 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_BW_V2_Val4_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 + 45 + (3 * 40) * Math.Sin((190 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_BW_V2_Val4_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 + 120 + (2.8 * ch_Teki1_1_Rt1_2(Kazu0)) + (2 * ch_Teki1_1_Rt1_3(Kazu0)) + (1 * 80) + (3 * 40) * Math.Cos((350 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_BW_V2_Val4_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 + 45 + (3 * 40) * Math.Sin((350 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                End If
            End If


            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_YW_BW_V2_Val4_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_YW_BW_V2_Val4_0_0_dy(Kazu0, Kazu1) = 14
            End If
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_YW_BW_V2_Val4_0_0_dr(Kazu0, Kazu1) = 270 * Math.PI / 180
            End If
            ch_Teki1_1_YW_BW_V2_Val4_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val4_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val4_0_0_stf(Kazu0, Kazu1) = 1

            ch_Teki1_1_YW_BW_V2_Val4_0_0_bonbon(Kazu0, Kazu1) = 0

            ch_Teki1_1_YW_BW_V2_Val4_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val4_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub
    ''' <summary>
    ''' Fires the pair (i, 20 + i) when the Val4 counter equals 5·i.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_YW_BW_V2_Val4_0_0(ByVal Kazu0 As Integer, i As Integer)
        If ch_Teki1_1_YW_BW_V2_Val4_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_YW_BW_V2_Val4_0_0(Kazu0, i)
            PutTeki1_1_YW_BW_V2_Val4_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Same as above with pairs at counter 4·i.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_YW_BW_V2_Val4_0_0(ByVal Kazu0 As Integer, i As Integer)
        If ch_Teki1_1_YW_BW_V2_Val4_0_0_cnt(Kazu0) = 4 * i Then
            PutTeki1_1_YW_BW_V2_Val4_0_0(Kazu0, i)
            PutTeki1_1_YW_BW_V2_Val4_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Follows the same 76-call cycle as Val3: after the increment, counts 5 to 75 fire pairs i =
    ''' 1–15, and 76 resets to 0. The Val4 counter is separate from the Val3 counter, so each group
    ''' keeps its own phase.
    ''' </summary>
    Private Sub SetTeki1_1_YW_BW_V2_Val4_0_0(ByVal Kazu0 As Integer)

        Dim i As Integer
        ch_Teki1_1_YW_BW_V2_Val4_0_0_cnt(Kazu0) += 1


        If m_Back_No = 2 Then
            If Kazu0 >= 45 And Kazu0 <= 48 Or Kazu0 = 56 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_YW_BW_V2_Val4_0_0(Kazu0, i)
                Next

                If ch_Teki1_1_YW_BW_V2_Val4_0_0_cnt(Kazu0) >= 76 Then
                    ch_Teki1_1_YW_BW_V2_Val4_0_0_cnt(Kazu0) = 0
                End If

            End If
        End If

    End Sub
    ''' <summary>
    ''' Applies the same tick-based steering as the Val3 version, with the same tick bands, to the
    ''' Val4 arrays.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_YW_BW_V2_Val4_0_0(ByVal ie0 As Integer, ie1 As Integer, KakuDo0 As Integer, KakuDo1 As Double, KakuDo2 As Double)
        ch_Teki1_1_YW_BW_V2_Val4_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_YW_BW_V2_Val4_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_YW_BW_V2_Val4_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_YW_BW_V2_Val4_0_0_dr(ie0, ie1) = (KakuDo0) * Math.PI / 180
        End If

        If ch_Teki1_1_YW_BW_V2_Val4_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_YW_BW_V2_Val4_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_YW_BW_V2_Val4_0_0_dr(ie0, ie1) += (KakuDo1) * Math.PI / 180
        End If
        If ch_Teki1_1_YW_BW_V2_Val4_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_YW_BW_V2_Val4_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_YW_BW_V2_Val4_0_0_dr(ie0, ie1) += (KakuDo2) * Math.PI / 180
        End If

        If ch_Teki1_1_YW_BW_V2_Val4_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_YW_BW_V2_Val4_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    ''' <summary>
    ''' Uses the same start and turn angles as Val3, so Val4 paths have the same shape and are
    ''' shifted only by their wider spawn points.
    ''' </summary>
    Private Sub MoveTeki1_1_YW_BW_V2_Val4_0_0()


        Dim i As Integer
        Dim j As Integer

        For i = 0 To 64
            For j = 0 To 39
                If ch_Teki1_1_YW_BW_V2_Val4_0_0_active(i, j) = 1 Then
                    If m_Back_No = 2 Then
                        If i >= 45 And i <= 48 Or i = 56 Then
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_YW_BW_V2_Val4_0_0(i, j, 250, -8, -0.9)
                            End If
                            If j >= 20 And j <= 39 Then
                                Move_Ptn_No1_Teki1_1_YW_BW_V2_Val4_0_0(i, j, 290, 8, 0.9)
                            End If
                        End If
                    End If
                    ' Advances 14 pixels per axis scaled by the cosine and sine of the heading, as
                    ' in Val3.
                    ch_Teki1_1_YW_BW_V2_Val4_0_0_x(i, j) += ch_Teki1_1_YW_BW_V2_Val4_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_YW_BW_V2_Val4_0_0_dr(i, j))
                    ch_Teki1_1_YW_BW_V2_Val4_0_0_y(i, j) += ch_Teki1_1_YW_BW_V2_Val4_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_YW_BW_V2_Val4_0_0_dr(i, j))
                    ' Uses the same bounds and parking rule as Val3, so retired slots become free
                    ' for Put again.
                    If ch_Teki1_1_YW_BW_V2_Val4_0_0_x(i, j) <= -330 Or ch_Teki1_1_YW_BW_V2_Val4_0_0_x(i, j) >= B640 + (WG * 2) + 330 Or ch_Teki1_1_YW_BW_V2_Val4_0_0_y(i, j) <= -60 Or ch_Teki1_1_YW_BW_V2_Val4_0_0_y(i, j) >= B720 + 60 Then
                        ch_Teki1_1_YW_BW_V2_Val4_0_0_x(i, j) = B640 + 2550
                        ch_Teki1_1_YW_BW_V2_Val4_0_0_y(i, j) = ((B720 - 10) / 2)
                        ch_Teki1_1_YW_BW_V2_Val4_0_0_dx(i, j) = 0
                        ch_Teki1_1_YW_BW_V2_Val4_0_0_dy(i, j) = 0
                        ch_Teki1_1_YW_BW_V2_Val4_0_0_active(i, j) = 0
                    End If
                    ' Tests against the same 30×40 box offset from ch_Jiki1_1_Px/Py.
                    If ch_Teki1_1_YW_BW_V2_Val4_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_YW_BW_V2_Val4_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_YW_BW_V2_Val4_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_YW_BW_V2_Val4_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_YW_BW_V2_Val4_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Draws the same images and rotation as the Val3 draw, reading the Val4 arrays.
    ''' </summary>
    Private Sub DrawTeki1_1_YW_BW_V2_Val4_0_0(CanvasWork As Bitmap)

        Dim i As Integer
        Dim j As Integer

        If m_Back_No = 2 Then
            For i = 45 To 48
                For j = 0 To 39
                    If ch_Teki1_1_YW_BW_V2_Val4_0_0_active(i, j) = 1 Then
                        Dim mtx As New Drawing2D.Matrix
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_YW_BW_V2_Val4_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_YW_BW_V2_Val4_0_0_x(i, j), ch_Teki1_1_YW_BW_V2_Val4_0_0_y(i, j)))
                        Dim g_06 As Graphics = Graphics.FromImage(CanvasWork)
                        g_06.Transform = mtx
                        g_06.DrawImage(PicSt2_Sfs0_6_Val03.Image,
                       New Rectangle(New Point(ch_Teki1_1_YW_BW_V2_Val4_0_0_x(i, j) - 8, ch_Teki1_1_YW_BW_V2_Val4_0_0_y(i, j) - 22), New Size(16, 44)),
                       New Rectangle(New Point(0, 0), New Size(16, 44)),
                       GraphicsUnit.Pixel)
                        g_06.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
            For i = 56 To 56
                For j = 0 To 39
                    If ch_Teki1_1_YW_BW_V2_Val4_0_0_active(i, j) = 1 Then
                        Dim mtx As New Drawing2D.Matrix
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_YW_BW_V2_Val4_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_YW_BW_V2_Val4_0_0_x(i, j), ch_Teki1_1_YW_BW_V2_Val4_0_0_y(i, j)))
                        Dim g_06 As Graphics = Graphics.FromImage(CanvasWork)
                        g_06.Transform = mtx
                        g_06.DrawImage(PicSt2_Fbs1_6_Val01.Image,
                       New Rectangle(New Point(ch_Teki1_1_YW_BW_V2_Val4_0_0_x(i, j) - 8, ch_Teki1_1_YW_BW_V2_Val4_0_0_y(i, j) - 24), New Size(16, 48)),
                       New Rectangle(New Point(0, 0), New Size(16, 48)),
                       GraphicsUnit.Pixel)
                        g_06.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next


        End If

    End Sub


End Class
