' Spawns, steers, moves, draws and resets pairs of curving enemy shots, each kept in a 65-by-40
' slot grid. The first index is a row whose spawn point comes from ch_Teki1_1_Px/Py for that row,
' and the second is a column whose halves 0–19 and 20–39 are mirror images. A per-row counter
' spawns a pair every five calls, and the mover steps each live slot through a timed turn sequence
' and advances it along its heading. When a slot leaves the margins it is parked and made
' inactive, and when it lands in the player's hit box it sets the hit flag. The drawer blits each
' live slot rotated to its heading. The stage number m_Back_No (2 or 5) picks which rows act and
' which angles and sprites they use; System.Math is imported so Cos, Sin and PI need no prefix.
Imports System.Math

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Per frame, each live Val1 slot does four things in order. It gets its stage turn pattern,
    ''' then moves by speed times cos/sin of dr. Next it is parked once it is outside the margins.
    ''' Last, its centre is tested against the player. Rows outside the stage's set get no turn and
    ''' keep flying along their current heading.
    ''' </summary>
    Private Sub MoveTeki1_1_YW_BW_V2_Val1_0_0()
        For ie0 = 0 To 64
            For ie1 = 0 To 39
                If ch_Teki1_1_YW_BW_V2_Val1_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No = 2 Then
                        If ie0 >= 45 And ie0 <= 48 Or ie0 = 56 Then
                            ' Columns 0–19 and 20–39 get mirrored angle arguments (250 vs 290, -8
                            ' vs 8, -0.9 vs 0.9), so the two halves of a pair curve symmetrically.
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_YW_BW_V2_Val1_0_0(ie0, ie1, 250, -8.0, -0.9)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_YW_BW_V2_Val1_0_0(ie0, ie1, 290, 8.0, 0.9)
                        End If
                    End If
                    If m_Back_No = 5 Then
                        If ie0 = 33 Then
                            ' Stage 5 row 33 reuses the stage-2 angles in this Val1 set.
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_YW_BW_V2_Val1_0_0(ie0, ie1, 250, -8.0, -0.9)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_YW_BW_V2_Val1_0_0(ie0, ie1, 290, 8.0, 0.9)
                        End If
                    End If
                    ' dx and dy act as speeds along the heading. On a bitmap y grows downward, so
                    ' 90° moves down and 270° moves up. Example at speed 14 and 250°: x changes by
                    ' about -4.8 and y by about -13.2 per frame.
                    ch_Teki1_1_YW_BW_V2_Val1_0_0_x(ie0, ie1) += ch_Teki1_1_YW_BW_V2_Val1_0_0_dx(ie0, ie1) * Cos(ch_Teki1_1_YW_BW_V2_Val1_0_0_dr(ie0, ie1))
                    ch_Teki1_1_YW_BW_V2_Val1_0_0_y(ie0, ie1) += ch_Teki1_1_YW_BW_V2_Val1_0_0_dy(ie0, ie1) * Sin(ch_Teki1_1_YW_BW_V2_Val1_0_0_dr(ie0, ie1))
                    ' The exit box reaches 330 px past x = 0 and past B640 + 2*WG, and 60 px above
                    ' 0 and below B720.
                    If ch_Teki1_1_YW_BW_V2_Val1_0_0_x(ie0, ie1) <= -330.0 Or ch_Teki1_1_YW_BW_V2_Val1_0_0_x(ie0, ie1) >= B640 + WG * 2 + 330 Or ch_Teki1_1_YW_BW_V2_Val1_0_0_y(ie0, ie1) <= -60.0 Or ch_Teki1_1_YW_BW_V2_Val1_0_0_y(ie0, ie1) >= B720 + 60 Then
                        ' Parking at B640 + 2550, mid-height, with zero speed and active 0 gives
                        ' the same state the initialiser sets. Put only refills slots in this
                        ' state.
                        ch_Teki1_1_YW_BW_V2_Val1_0_0_x(ie0, ie1) = B640 + 2550
                        ch_Teki1_1_YW_BW_V2_Val1_0_0_y(ie0, ie1) = (B720 - 10) / 2
                        ch_Teki1_1_YW_BW_V2_Val1_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_YW_BW_V2_Val1_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_YW_BW_V2_Val1_0_0_active(ie0, ie1) = 0
                    End If
                    ' Only the slot's centre point is tested, and slots at x of 0 or less skip the
                    ' test.
                    If ch_Teki1_1_YW_BW_V2_Val1_0_0_x(ie0, ie1) > 0.0 Then
                        ' The test is skipped when the ship is inactive or already marked
                        ' hit. Once BonBon is 1, nothing in these routines clears it.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box spans Px+20 to Px+50 and Py+30 to Py+70. Example: with
                            ' Px=100 and Py=200 it covers 120–150 by 230–270, so a shot at (130,
                            ' 250) sets BonBon.
                            If ch_Teki1_1_YW_BW_V2_Val1_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_YW_BW_V2_Val1_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_YW_BW_V2_Val1_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_YW_BW_V2_Val1_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Draws each live Val1 slot of the rows the current stage uses, rotating around the slot's
    ''' position so the sprite faces its heading. Every sprite gets its own Graphics and Matrix, and
    ''' both are disposed right after the blit.
    ''' </summary>
    Private Sub DrawTeki1_1_YW_BW_V2_Val1_0_0(ByVal CanvasWork As Bitmap)
        'パターンNO:070ｲｴｷ自壊(敵19,20)赤(u)白(d)
        If m_Back_No = 2 Then
            For i As Integer = 45 To 48
                For j As Integer = 0 To 39
                    If ch_Teki1_1_YW_BW_V2_Val1_0_0_active(i, j) = 1 Then
                        Dim r As New Drawing2D.Matrix()
                        ' The -90 offset makes a heading of 90° (moving down) draw with no
                        ' rotation, and 270° draw turned 180°. CInt rounds the angle to whole
                        ' degrees, and the Double position is converted to Integer for the pivot.
                        r.RotateAt(CInt(-90 + ch_Teki1_1_YW_BW_V2_Val1_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_YW_BW_V2_Val1_0_0_x(i, j), ch_Teki1_1_YW_BW_V2_Val1_0_0_y(i, j)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = r
                        ' The destination is shifted by half the 16×44 sprite (8, 22), so the
                        ' image is centred on the pivot point. The source is the image's top-left
                        ' 16×44 at 1:1.
                        g.DrawImage(PicSt2_Sfs0_6_Val03.Image, New Rectangle(New Point(ch_Teki1_1_YW_BW_V2_Val1_0_0_x(i, j) - 8, ch_Teki1_1_YW_BW_V2_Val1_0_0_y(i, j) - 22), New Size(16, 44)), New Rectangle(New Point(0, 0), New Size(16, 44)), GraphicsUnit.Pixel)
                        g.Dispose()
                        r.Dispose()
                    End If
                Next
            Next
            For i As Integer = 56 To 56
                For j As Integer = 0 To 39
                    If ch_Teki1_1_YW_BW_V2_Val1_0_0_active(i, j) = 1 Then
                        Dim r As New Drawing2D.Matrix()
                        r.RotateAt(CInt(-90 + ch_Teki1_1_YW_BW_V2_Val1_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_YW_BW_V2_Val1_0_0_x(i, j), ch_Teki1_1_YW_BW_V2_Val1_0_0_y(i, j)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = r
                        ' Row 56 uses a taller 16×48 sprite, centred with offsets 8 and 24.
                        g.DrawImage(PicSt2_Fbs1_6_Val01.Image, New Rectangle(New Point(ch_Teki1_1_YW_BW_V2_Val1_0_0_x(i, j) - 8, ch_Teki1_1_YW_BW_V2_Val1_0_0_y(i, j) - 24), New Size(16, 48)), New Rectangle(New Point(0, 0), New Size(16, 48)), GraphicsUnit.Pixel)
                        g.Dispose()
                        r.Dispose()
                    End If
                Next
            Next
        End If
        'パターンNO:071ｲｴｷ(壱角)(敵01)白,黄,緑,赤 +残像文字共通処理 m_Back_No=5
        If m_Back_No = 5 Then
            For i As Integer = 33 To 33
                For j As Integer = 0 To 39
                    If ch_Teki1_1_YW_BW_V2_Val1_0_0_active(i, j) = 1 Then
                        Dim r As New Drawing2D.Matrix()
                        r.RotateAt(CInt(-90 + ch_Teki1_1_YW_BW_V2_Val1_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_YW_BW_V2_Val1_0_0_x(i, j), ch_Teki1_1_YW_BW_V2_Val1_0_0_y(i, j)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = r
                        ' Stage 5 row 33 uses a 20×48 sprite, centred with offsets 10 and 24.
                        g.DrawImage(PicSt5_Sfs2_4_Val00.Image, New Rectangle(New Point(ch_Teki1_1_YW_BW_V2_Val1_0_0_x(i, j) - 10, ch_Teki1_1_YW_BW_V2_Val1_0_0_y(i, j) - 24), New Size(20, 48)), New Rectangle(New Point(0, 0), New Size(20, 48)), GraphicsUnit.Pixel)
                        g.Dispose()
                        r.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Puts every Val2 slot of all 65 rows and 40 columns into the parked, inactive state. Put only
    ''' fills slots whose active flag is 0, which this sets for every slot.
    ''' </summary>
    Private Sub InitTeki1_1_YW_BW_V2_Val2_0_0()
        '敵の初期化
        For ie0 = 0 To 64
            For ie1 = 0 To 39
                ch_Teki1_1_YW_BW_V2_Val2_0_0_x(ie0, ie1) = B640 + 2550
                ch_Teki1_1_YW_BW_V2_Val2_0_0_y(ie0, ie1) = (B720 - 10) / 2
                ch_Teki1_1_YW_BW_V2_Val2_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_YW_BW_V2_Val2_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_YW_BW_V2_Val2_0_0_dr(ie0, ie1) = 0.0
                ch_Teki1_1_YW_BW_V2_Val2_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_YW_BW_V2_Val2_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_YW_BW_V2_Val2_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_YW_BW_V2_Val2_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_YW_BW_V2_Val2_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_YW_BW_V2_Val2_0_0_active(ie0, ie1) = 0
            Next
            ' cnt is kept per row, not per slot, and drives the spawn timing in SetTeki.
            ch_Teki1_1_YW_BW_V2_Val2_0_0_cnt(ie0) = 0
        Next
    End Sub
    ''' <summary>
    ''' Spawns one shot in slot (Kazu0, Kazu1) only when that slot is inactive; an occupied slot is
    ''' left untouched, so a shot still in flight is not restarted. Position is assigned only for
    ''' the stage/row cases below, and any other row keeps the x and y the slot last held.
    ''' </summary>
    Private Sub PutTeki1_1_YW_BW_V2_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        '敵出現
        If ch_Teki1_1_YW_BW_V2_Val2_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 2 Then
                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' For the left half the constants fold to Px - 111, minus the weighted
                        ' Rt1_2..Rt1_4 terms. The right-half formula folds to Px + 141 plus the
                        ' same terms, which mirrors the pair around the row's position.
                        ch_Teki1_1_YW_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) - 3.5 * ch_Teki1_1_Rt1_4(Kazu0) - 46.0 + 160.0 - 40
                        ' Folds to Py - 17, the same height for both halves.
                        ch_Teki1_1_YW_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 3.5 * ch_Teki1_1_Rt1_4(Kazu0) + 46.0 + 40 + 40
                        ch_Teki1_1_YW_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35
                    End If
                End If
                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Row 56 sets each half on a 120 px circle. The left uses a base of Px -
                        ' 25 and an angle of 190° + Rt1_10, and the right uses Px + 55 and 350° +
                        ' Rt1_10. Example with Rt1_10 = 0: the left gets cos 190° ≈ -0.985 → -118
                        ' px and sin 190° ≈ -0.174 → -21 px.
                        ch_Teki1_1_YW_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 - 120 - 2.8 * ch_Teki1_1_Rt1_2(Kazu0) - 2 * ch_Teki1_1_Rt1_3(Kazu0) + 240.0 - 40 + 120.0 * Cos((190 + ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                        ' Folds to Py - 37 plus the circle's vertical term.
                        ch_Teki1_1_YW_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 + 45 + 120.0 * Sin((190 + ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 + 120 + 2.8 * ch_Teki1_1_Rt1_2(Kazu0) + 2 * ch_Teki1_1_Rt1_3(Kazu0) + 40 + 120.0 * Cos((350 + ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                        ch_Teki1_1_YW_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 + 45 + 120.0 * Sin((350 + ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    End If
                End If
            End If
            If m_Back_No = 5 Then
                If Kazu0 = 33 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' For stage 5 row 33, x folds to Px - 75 on the left and Px + 105 on the
                        ' right, with mirrored weighted terms, and y folds to Py - 198 for both
                        ' halves.
                        ch_Teki1_1_YW_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 75 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 5 * ch_Teki1_1_Rt1_3(Kazu0) - 5.4 * ch_Teki1_1_Rt1_4(Kazu0) + 75.0 - 15
                        ch_Teki1_1_YW_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 - 65 - 93 + 150 - 117
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_BW_V2_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 75 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 5 * ch_Teki1_1_Rt1_3(Kazu0) + 5.4 * ch_Teki1_1_Rt1_4(Kazu0) + 75.0 + 15
                        ch_Teki1_1_YW_BW_V2_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 - 65 - 93 + 150 - 117
                    End If
                End If
            End If
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ' With equal dx and dy, every shot moves 14 px per frame along its heading.
                ch_Teki1_1_YW_BW_V2_Val2_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_YW_BW_V2_Val2_0_0_dy(Kazu0, Kazu1) = 14
            End If
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ' The initial heading is 270° (3π/2 radians, upward). For rows with a turn
                ' pattern, the first move call replaces it with KakuDo0.
                ch_Teki1_1_YW_BW_V2_Val2_0_0_dr(Kazu0, Kazu1) = 270 * PI / 180
            End If
            ch_Teki1_1_YW_BW_V2_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_YW_BW_V2_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active last, after every other field is set, makes the slot visible to the
            ' mover and the drawer.
            ch_Teki1_1_YW_BW_V2_Val2_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Fires the mirrored pair (column i and column 20+i) on the call where the row counter equals
    ''' 5*i.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_YW_BW_V2_Val2_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_YW_BW_V2_Val2_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_YW_BW_V2_Val2_0_0(Kazu0, i)
            PutTeki1_1_YW_BW_V2_Val2_0_0(Kazu0, 20 + i)
        End If
    End Sub


    ''' <summary>
    ''' Same as SetPtn5, but the pairs are spaced 4 counts apart.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_YW_BW_V2_Val2_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_YW_BW_V2_Val2_0_0_cnt(Kazu0) = 4 * i Then
            PutTeki1_1_YW_BW_V2_Val2_0_0(Kazu0, i)
            PutTeki1_1_YW_BW_V2_Val2_0_0(Kazu0, 20 + i)
        End If
    End Sub

    ''' <summary>
    ''' Called once per frame for a row: it advances that row's counter and spawns whichever pair
    ''' the five-step schedule picks.
    ''' </summary>
    Private Sub SetTeki1_1_YW_BW_V2_Val2_0_0(ByVal Kazu0 As Integer)
        '入力された敵Ｃ(Kazu0)を設定する
        ch_Teki1_1_YW_BW_V2_Val2_0_0_cnt(Kazu0) += 1
        If m_Back_No = 2 Then
            If Kazu0 >= 45 And Kazu0 <= 48 Or Kazu0 = 56 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_YW_BW_V2_Val2_0_0(Kazu0, i)
                Next
                ' Trace: the counter goes up before the checks and drops to 0 once it reaches 76,
                ' so it runs 1 to 76. Matches fall at 5, 10, …, 75, which gives i = 1 to 15, and
                ' the next call starts the cycle again at 1.
                If ch_Teki1_1_YW_BW_V2_Val2_0_0_cnt(Kazu0) >= 19 * 4 Then
                    ch_Teki1_1_YW_BW_V2_Val2_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 5 Then
            If Kazu0 = 33 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_YW_BW_V2_Val2_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_YW_BW_V2_Val2_0_0_cnt(Kazu0) >= 19 * 4 Then
                    ch_Teki1_1_YW_BW_V2_Val2_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steers a slot by drt, which Put zeroes, so the first call after a spawn sees 1. Calls 1–3
    ''' hold KakuDo0, calls 4–23 turn by KakuDo1° each, and calls 24–400 turn by KakuDo2° each. At
    ''' 401 drt goes back to 0, so the next call sets KakuDo0 again.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_YW_BW_V2_Val2_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        '初期出現角度の設定と旋回
        ch_Teki1_1_YW_BW_V2_Val2_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_YW_BW_V2_Val2_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_YW_BW_V2_Val2_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_YW_BW_V2_Val2_0_0_dr(ie0, ie1) = KakuDo0 * PI / 180
        End If
        If ch_Teki1_1_YW_BW_V2_Val2_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_YW_BW_V2_Val2_0_0_drt(ie0, ie1) <= 23 Then
            ' Twenty steps. Example: the stage 2 left half goes 250° - 8° × 20 = 90°, straight
            ' down, and the right half goes 290° + 160° = 450°, also straight down.
            ch_Teki1_1_YW_BW_V2_Val2_0_0_dr(ie0, ie1) += KakuDo1 * PI / 180
        End If
        If ch_Teki1_1_YW_BW_V2_Val2_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_YW_BW_V2_Val2_0_0_drt(ie0, ie1) <= 400 Then
            ' Slow drift follows: at -0.9° per call, calls 24–400 add about -339° in total.
            ch_Teki1_1_YW_BW_V2_Val2_0_0_dr(ie0, ie1) += KakuDo2 * PI / 180
        End If
        If ch_Teki1_1_YW_BW_V2_Val2_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_YW_BW_V2_Val2_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    Private Sub MoveTeki1_1_YW_BW_V2_Val2_0_0()
        '敵Ｃ(Kazu0)の移動
        For ie0 = 0 To 64
            For ie1 = 0 To 39
                If ch_Teki1_1_YW_BW_V2_Val2_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No = 2 Then
                        If ie0 >= 45 And ie0 <= 48 Or ie0 = 56 Then
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_YW_BW_V2_Val2_0_0(ie0, ie1, 250, -8.0, -0.9)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_YW_BW_V2_Val2_0_0(ie0, ie1, 290, 8.0, 0.9)
                        End If
                    End If
                    If m_Back_No = 5 Then
                        If ie0 = 33 Then
                            ' The stage 5 Val2 pair starts at 180° and at 0°. Over the twenty
                            ' steps they turn -110° and +110°, ending at 70° and 110°, mirror
                            ' images about the vertical.
                            If ie1 >= 0 And ie1 <= 19 Then Move_Ptn_No1_Teki1_1_YW_BW_V2_Val2_0_0(ie0, ie1, 180, -5.5, -0.8)
                            If ie1 >= 20 And ie1 <= 39 Then Move_Ptn_No1_Teki1_1_YW_BW_V2_Val2_0_0(ie0, ie1, 0, 5.5, 0.8)
                        End If
                    End If
                    ch_Teki1_1_YW_BW_V2_Val2_0_0_x(ie0, ie1) += ch_Teki1_1_YW_BW_V2_Val2_0_0_dx(ie0, ie1) * Cos(ch_Teki1_1_YW_BW_V2_Val2_0_0_dr(ie0, ie1))
                    ch_Teki1_1_YW_BW_V2_Val2_0_0_y(ie0, ie1) += ch_Teki1_1_YW_BW_V2_Val2_0_0_dy(ie0, ie1) * Sin(ch_Teki1_1_YW_BW_V2_Val2_0_0_dr(ie0, ie1))
                    ' Uses the same exit margins and parking as the Val1 mover, so Put can reuse
                    ' Val2 slots.
                    If ch_Teki1_1_YW_BW_V2_Val2_0_0_x(ie0, ie1) <= -330.0 Or ch_Teki1_1_YW_BW_V2_Val2_0_0_x(ie0, ie1) >= B640 + WG * 2 + 330 Or ch_Teki1_1_YW_BW_V2_Val2_0_0_y(ie0, ie1) <= -60.0 Or ch_Teki1_1_YW_BW_V2_Val2_0_0_y(ie0, ie1) >= B720 + 60 Then
                        ch_Teki1_1_YW_BW_V2_Val2_0_0_x(ie0, ie1) = B640 + 2550
                        ch_Teki1_1_YW_BW_V2_Val2_0_0_y(ie0, ie1) = (B720 - 10) / 2
                        ch_Teki1_1_YW_BW_V2_Val2_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_YW_BW_V2_Val2_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_YW_BW_V2_Val2_0_0_active(ie0, ie1) = 0
                    End If
                    If ch_Teki1_1_YW_BW_V2_Val2_0_0_x(ie0, ie1) > 0.0 Then
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_YW_BW_V2_Val2_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_YW_BW_V2_Val2_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_YW_BW_V2_Val2_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_YW_BW_V2_Val2_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Same layout as the Val1 drawer, except that stage 5 row 33 uses a 22×46 sprite centred at
    ''' offsets 11 and 23.
    ''' </summary>
    Private Sub DrawTeki1_1_YW_BW_V2_Val2_0_0(ByVal CanvasWork As Bitmap)
        'パターンNO:070ｲｴｷ自壊(敵19,20)赤(u)白(d)
        If m_Back_No = 2 Then
            For i As Integer = 45 To 48
                For j As Integer = 0 To 39
                    If ch_Teki1_1_YW_BW_V2_Val2_0_0_active(i, j) = 1 Then
                        Dim r As New Drawing2D.Matrix()
                        r.RotateAt(CInt(-90 + ch_Teki1_1_YW_BW_V2_Val2_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_YW_BW_V2_Val2_0_0_x(i, j), ch_Teki1_1_YW_BW_V2_Val2_0_0_y(i, j)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = r
                        g.DrawImage(PicSt2_Sfs0_6_Val03.Image, New Rectangle(New Point(ch_Teki1_1_YW_BW_V2_Val2_0_0_x(i, j) - 8, ch_Teki1_1_YW_BW_V2_Val2_0_0_y(i, j) - 22), New Size(16, 44)), New Rectangle(New Point(0, 0), New Size(16, 44)), GraphicsUnit.Pixel)
                        g.Dispose()
                        r.Dispose()
                    End If
                Next
            Next
            For i As Integer = 56 To 56
                For j As Integer = 0 To 39
                    If ch_Teki1_1_YW_BW_V2_Val2_0_0_active(i, j) = 1 Then
                        Dim r As New Drawing2D.Matrix()
                        r.RotateAt(CInt(-90 + ch_Teki1_1_YW_BW_V2_Val2_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_YW_BW_V2_Val2_0_0_x(i, j), ch_Teki1_1_YW_BW_V2_Val2_0_0_y(i, j)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = r
                        g.DrawImage(PicSt2_Fbs1_6_Val01.Image, New Rectangle(New Point(ch_Teki1_1_YW_BW_V2_Val2_0_0_x(i, j) - 8, ch_Teki1_1_YW_BW_V2_Val2_0_0_y(i, j) - 24), New Size(16, 48)), New Rectangle(New Point(0, 0), New Size(16, 48)), GraphicsUnit.Pixel)
                        g.Dispose()
                        r.Dispose()
                    End If
                Next
            Next
        End If
        '071ｲｴｷ(壱角)(敵01)白,黄,緑,赤 +残像文字共通処理 m_Back_No=5
        If m_Back_No = 5 Then
            For i As Integer = 33 To 33
                For j As Integer = 0 To 39
                    If ch_Teki1_1_YW_BW_V2_Val2_0_0_active(i, j) = 1 Then
                        Dim r As New Drawing2D.Matrix()
                        r.RotateAt(CInt(-90 + ch_Teki1_1_YW_BW_V2_Val2_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_YW_BW_V2_Val2_0_0_x(i, j), ch_Teki1_1_YW_BW_V2_Val2_0_0_y(i, j)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = r
                        g.DrawImage(PicSt5_Sfs2_6_Val04.Image, New Rectangle(New Point(ch_Teki1_1_YW_BW_V2_Val2_0_0_x(i, j) - 11, ch_Teki1_1_YW_BW_V2_Val2_0_0_y(i, j) - 23), New Size(22, 46)), New Rectangle(New Point(0, 0), New Size(22, 46)), GraphicsUnit.Pixel)
                        g.Dispose()
                        r.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Applies the same parked, inactive reset as the Val2 initialiser, this time to the Val3
    ''' arrays and row counters.
    ''' </summary>
    Private Sub InitTeki1_1_YW_BW_V2_Val3_0_0()
        '敵の初期化
        For ie0 = 0 To 64
            For ie1 = 0 To 39
                ch_Teki1_1_YW_BW_V2_Val3_0_0_x(ie0, ie1) = B640 + 2550
                ch_Teki1_1_YW_BW_V2_Val3_0_0_y(ie0, ie1) = (B720 - 10) / 2
                ch_Teki1_1_YW_BW_V2_Val3_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_YW_BW_V2_Val3_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_YW_BW_V2_Val3_0_0_dr(ie0, ie1) = 0.0
                ch_Teki1_1_YW_BW_V2_Val3_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_YW_BW_V2_Val3_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_YW_BW_V2_Val3_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_YW_BW_V2_Val3_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_YW_BW_V2_Val3_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_YW_BW_V2_Val3_0_0_active(ie0, ie1) = 0
            Next
            ch_Teki1_1_YW_BW_V2_Val3_0_0_cnt(ie0) = 0
        Next
    End Sub


End Class
