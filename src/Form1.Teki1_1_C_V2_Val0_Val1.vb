' Moves, draws and resets a pool of enemy shots kept in two-dimensional arrays indexed by row i (0
' to 64) and slot j (0 to 39). The current stage is chosen by m_Back_No, from 1 to 5. Each frame,
' MoveTeki1_1_C_V2_Val0_0_0 steers the active shots of selected rows through
' Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0, advances x and y from speed and heading, parks and
' deactivates shots that leave the play area, and sets ch_Jiki1_1_BonBon when a shot lands in the
' player's hit box. DrawTeki1_1_C_V2_Val0_0_0 then renders each active shot of the stage's rows as
' a sprite rotated to its heading dr, so it shows whatever state the last move left.
' InitTeki1_1_C_V2_Val1_0_0 puts a parallel Val1 set of arrays into the same parked, inactive
' state the move routine gives removed shots.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sprite sources for stage 5: rows 10 to 13, rows 14 to 17 and row 33 in that order. The draw
    ''' routine reads only their Image property.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs0_5_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt5_Sfs1_2_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt5_Sfs2_1_Val00 As System.Windows.Forms.PictureBox

#Region "戦艦"
#End Region


#Region "グローバル宣言セクション"

#End Region


#Region "戦艦(Sfs0_0_Val01)"
    ''' <summary>
    ''' Steers one shot with a three-phase turn driven by its tick counter drt. For ticks 1 to 11
    ''' the heading dr is held at KakuDo0 degrees. For ticks 12 to 74 it grows by KakuDo1 degrees
    ''' per call, and for ticks 75 to 400 by KakuDo2 degrees per call. Angles arrive in degrees and
    ''' are stored in radians. For example, 90, 0.6, 0.6 gives 90 degrees up to tick 11, 90 + 63 *
    ''' 0.6 = 127.8 at tick 74, and 127.8 + 326 * 0.6 = 323.4 at tick 400.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(ie0 As Integer, ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        '角度加算
        ch_Teki1_1_C_V2_Val0_0_0_drt(ie0, ie1) += 1
        ' Phase 1 assigns rather than adds, so each time the cycle restarts the heading snaps back
        ' to KakuDo0, whatever it had turned to.
        If ch_Teki1_1_C_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V2_Val0_0_0_drt(ie0, ie1) <= 11 Then
            ch_Teki1_1_C_V2_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If ch_Teki1_1_C_V2_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_V2_Val0_0_0_drt(ie0, ie1) <= 74 Then
            ch_Teki1_1_C_V2_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If ch_Teki1_1_C_V2_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_V2_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_C_V2_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        ' On the call where drt passes 400, the heading is left as it was and the counter becomes
        ' 0. The next call then reads 1 and restarts phase 1, so a full cycle takes 401 calls.
        If ch_Teki1_1_C_V2_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_C_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Per-frame update for every active shot in the 65 by 40 grid. Which rows are steered, and
    ''' with which angles, depends on m_Back_No; rows the stage does not match keep their heading
    ''' and fly straight. Slots 0 to 19 and slots 20 to 39 of a row get turn rates of equal size and
    ''' opposite sign, so the two halves curve as mirror images.
    ''' </summary>
    Private Sub MoveTeki1_1_C_V2_Val0_0_0()
        '処理
        For i = 0 To 64
            For j = 0 To 39
                ' Slots whose active flag is anything other than 1 are not moved or hit-tested.
                If ch_Teki1_1_C_V2_Val0_0_0_active(i, j) = 1 Then
                    If m_Back_No = 1 Then
                        ' Stage 1: rows 3 to 15 and 33 to 37 start at a heading of 90 degrees and
                        ' turn 0.6 degrees per tick.
                        If (i >= 3 And i <= 15) Or (i >= 33 And i <= 37) Then
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, 0.6, 0.6)
                            End If
                            If j >= 20 And j <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, -0.6, -0.6)
                            End If
                        End If
                        ' The two ranges together cover rows 16 to 27. Their start heading is 270
                        ' degrees plus the per-row value ch_Teki1_1_Mr1_1(i), so when that value
                        ' is 0 the sine is -1 and y falls each frame for positive dy.
                        If (i >= 16 And i <= 21) Or (i >= 22 And i <= 27) Then
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 270 + ch_Teki1_1_Mr1_1(i), 0.6, 0.6)
                            End If
                            If j >= 20 And j <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 270 + ch_Teki1_1_Mr1_1(i), -0.6, -0.6)
                            End If
                        End If
                        ' Row 38 takes the reversed sign pair, so its first half turns the way the
                        ' other rows' second half does.
                        If i = 38 Then
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, -0.6, -0.6)
                            End If
                            If j >= 20 And j <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, 0.6, 0.6)
                            End If
                        End If
                    End If

                    If m_Back_No = 2 Then
                        ' Stage 2 steers only rows 33 to 36 and 45 to 48, all with a 90 degree
                        ' start and a 0.6 rate.
                        If (i >= 33 And i <= 36) Or (i >= 45 And i <= 48) Then
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, 0.6, 0.6)
                            End If
                            If j >= 20 And j <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, -0.6, -0.6)
                            End If
                        End If
                    End If

                    If m_Back_No = 3 Then
                        ' Stage 3 rows 30 to 36 use the reversed sign pair and rows 37 to 43 the
                        ' usual one, so for the same slot the two groups curve in opposite
                        ' directions.
                        If (i >= 30 And i <= 36) Then
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, -0.6, -0.6)
                            End If
                            If j >= 20 And j <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, 0.6, 0.6)
                            End If
                        End If
                        If (i >= 37 And i <= 40) Or (i >= 41 And i <= 43) Then
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, 0.6, 0.6)
                            End If
                            If j >= 20 And j <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, -0.6, -0.6)
                            End If
                        End If
                    End If

                    If m_Back_No = 4 Then
                        ' Stage 4 rows 20 to 24 turn with the reversed pair, and rows 25, 26 and
                        ' 27 below turn at 0.6, 0.8 and 1.2 degrees per tick.
                        If (i >= 20 And i <= 24) Then
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, -0.6, -0.6)
                            End If
                            If j >= 20 And j <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, 0.6, 0.6)
                            End If
                        End If
                        If i = 25 Then
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, 0.6, 0.6)
                            End If
                            If j >= 20 And j <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, -0.6, -0.6)
                            End If
                        End If
                        If i = 26 Then
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, 0.8, 0.8)
                            End If
                            If j >= 20 And j <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, -0.8, -0.8)
                            End If
                        End If
                        ' At 1.2 degrees per tick, row 27 reaches 90 + 63 * 1.2 = 165.6 degrees by
                        ' tick 74.
                        If i = 27 Then
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, 1.2, 1.2)
                            End If
                            If j >= 20 And j <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, -1.2, -1.2)
                            End If
                        End If
                    End If

                    If m_Back_No = 5 Then
                        ' Stage 5 steers rows 10 to 17 and rows 33 and 34 at 0.8 degrees per tick.
                        If (i >= 10 And i <= 17) Or i = 33 Or i = 34 Then
                            If j >= 0 And j <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, 0.8, 0.8)
                            End If
                            If j >= 20 And j <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_V2_Val0_0_0(i, j, 90, -0.8, -0.8)
                            End If
                        End If
                    End If

                    ' The heading splits each step between the axes: x moves by dx * cos(dr) and y
                    ' by dy * sin(dr), with dx and dy used as separate speeds. At dr = 90 degrees
                    ' the cosine is near 0 and the sine is 1, so the shot moves only along y, by
                    ' dy.
                    ch_Teki1_1_C_V2_Val0_0_0_x(i, j) += ch_Teki1_1_C_V2_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_C_V2_Val0_0_0_dr(i, j))
                    ch_Teki1_1_C_V2_Val0_0_0_y(i, j) += ch_Teki1_1_C_V2_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_C_V2_Val0_0_0_dr(i, j))
                    ' A shot is removed once it is more than 130 px past either side or more than
                    ' 60 px past the top or bottom. The width is taken as B640 + WG * 2 and the
                    ' height as B720.
                    If ch_Teki1_1_C_V2_Val0_0_0_x(i, j) <= -130 Or ch_Teki1_1_C_V2_Val0_0_0_x(i, j) >= B640 + WG * 2 + 130 Or ch_Teki1_1_C_V2_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_C_V2_Val0_0_0_y(i, j) >= B720 + 60 Then
                        ' A removed shot is parked at the same x, y and zero speeds that the Init
                        ' routine writes into the Val1 arrays.
                        ch_Teki1_1_C_V2_Val0_0_0_x(i, j) = B640 + 2550
                        ' The "/" operator divides as floating point, so an odd difference keeps
                        ' its half. For example, a B720 of 721 would give 355.5.
                        ch_Teki1_1_C_V2_Val0_0_0_y(i, j) = (B720 - 10) / 2
                        ch_Teki1_1_C_V2_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_C_V2_Val0_0_0_dy(i, j) = 0
                        ' Clearing active makes both the move loop and the draw loops skip this
                        ' slot until it is set back to 1.
                        ch_Teki1_1_C_V2_Val0_0_0_active(i, j) = 0
                    End If
                    ' The hit box spans Px + 20 to Px + 50 across and Py + 30 to Py + 70 down,
                    ' both ends inclusive. With Px = 100 and Py = 200, a shot at (135, 250) hits,
                    ' while one at (151, 250) does not.
                    If ch_Teki1_1_C_V2_Val0_0_0_x(i, j) > 0 Then
                        ' A hit is checked only when the player active flag is 1 and BonBon is
                        ' still 0.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_C_V2_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_V2_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_V2_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_V2_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ' Once BonBon is 1, every later shot skips the test because
                                    ' the check above needs it to be 0. The shot that hit stays
                                    ' active.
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
    ''' Draws each active shot of the rows the current stage uses onto CanvasWork. Each shot gets
    ''' its own Graphics and Matrix, and both are disposed after the draw, so one shot's rotation
    ''' does not carry over to the next. The sprite is centred on (x, y) by subtracting half its
    ''' width and height. The source rectangle equals the destination size, so the top-left region
    ''' of the image is copied at 1:1 scale.
    ''' </summary>
    Private Sub DrawTeki1_1_C_V2_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        If m_Back_No = 1 Then
            For i = 3 To 27
                For j = 0 To 39
                    If ch_Teki1_1_C_V2_Val0_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim mtx As New System.Drawing.Drawing2D.Matrix()
                        ' The sprite is rotated about the shot's own position by dr in degrees
                        ' minus 90, so a shot heading 90 degrees is drawn unrotated. CInt rounds
                        ' to a whole degree: a heading of 127.8 degrees gives 37.8, drawn as 38.
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_C_V2_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        ' Rows 3 to 11 and 16 to 21 use the 22 by 38 sprite, and rows 12 to 15 and
                        ' 22 to 27 use the 12 by 38 one. This split differs from the steering
                        ' groups, which treat rows 3 to 15 alike.
                        If (i >= 3 And i <= 11) Or (i >= 16 And i <= 21) Then
                            g.DrawImage(PicSt1_Sfs0_0_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j) - 11), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j) - 19)), New Size(22, 38)), New Rectangle(New Point(0, 0), New Size(22, 38)), GraphicsUnit.Pixel)
                        End If
                        If (i >= 12 And i <= 15) Or (i >= 22 And i <= 27) Then
                            g.DrawImage(PicSt1_Sfs0_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j) - 6), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j) - 19)), New Size(12, 38)), New Rectangle(New Point(0, 0), New Size(12, 38)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
            For i = 33 To 38
                For j = 0 To 39
                    If ch_Teki1_1_C_V2_Val0_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim mtx As New System.Drawing.Drawing2D.Matrix()
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_C_V2_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        ' Rows 33 to 37 share one 18 by 36 sprite, and row 38 has its own 24 by 38
                        ' sprite.
                        If (i >= 33 And i <= 37) Then
                            g.DrawImage(PicSt1_Sfs3_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j) - 9), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j) - 18)), New Size(18, 36)), New Rectangle(New Point(0, 0), New Size(18, 36)), GraphicsUnit.Pixel)
                        End If
                        If i = 38 Then
                            g.DrawImage(PicSt1_Sfs4_6_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j) - 12), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j) - 19)), New Size(24, 38)), New Rectangle(New Point(0, 0), New Size(24, 38)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
        End If

        ' Stage 2 draws its two steered row groups with one sprite each: 26 by 40 for rows 33 to
        ' 36 and 14 by 40 for rows 45 to 48.
        If m_Back_No = 2 Then
            For i = 33 To 36
                For j = 0 To 39
                    If ch_Teki1_1_C_V2_Val0_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim mtx As New System.Drawing.Drawing2D.Matrix()
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_C_V2_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        g.DrawImage(PicSt2_Hou0_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j) - 13), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j) - 20)), New Size(26, 40)), New Rectangle(New Point(0, 0), New Size(26, 40)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
            For i = 45 To 48
                For j = 0 To 39
                    If ch_Teki1_1_C_V2_Val0_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim mtx As New System.Drawing.Drawing2D.Matrix()
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_C_V2_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        g.DrawImage(PicSt2_Sfs0_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j) - 7), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j) - 20)), New Size(14, 40)), New Rectangle(New Point(0, 0), New Size(14, 40)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
        End If

        If m_Back_No = 3 Then
            For i = 30 To 43
                For j = 0 To 39
                    If ch_Teki1_1_C_V2_Val0_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim mtx As New System.Drawing.Drawing2D.Matrix()
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_C_V2_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        ' Stage 3 rows 30 to 43 fall into three sprite bands: 30 to 36, 37 to 40
                        ' and 41 to 43. The middle and last bands share one steering rule but
                        ' differ in look.
                        If (i >= 30 And i <= 36) Then
                            g.DrawImage(PicSt3_Sfs0_2_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j) - 8), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j) - 23)), New Size(16, 46)), New Rectangle(New Point(0, 0), New Size(16, 46)), GraphicsUnit.Pixel)
                        End If
                        If (i >= 37 And i <= 40) Then
                            g.DrawImage(PicSt3_Sfs1_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j) - 17), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j) - 23)), New Size(34, 46)), New Rectangle(New Point(0, 0), New Size(34, 46)), GraphicsUnit.Pixel)
                        End If
                        If (i >= 41 And i <= 43) Then
                            g.DrawImage(PicSt3_Sfs2_3_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j) - 10), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j) - 22)), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
        End If

        If m_Back_No = 4 Then
            For i = 20 To 27
                For j = 0 To 39
                    If ch_Teki1_1_C_V2_Val0_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim mtx As New System.Drawing.Drawing2D.Matrix()
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_C_V2_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        ' Rows 25, 26 and 27 each get their own sprite, matching the separate turn
                        ' rates the move routine gives them.
                        If (i >= 20 And i <= 24) Then
                            g.DrawImage(PicSt4_Sfs0_2_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j) - 6), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j) - 19)), New Size(12, 38)), New Rectangle(New Point(0, 0), New Size(12, 38)), GraphicsUnit.Pixel)
                        End If
                        If i = 25 Then
                            g.DrawImage(PicSt4_Sfs1_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j) - 9), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j) - 17)), New Size(18, 34)), New Rectangle(New Point(0, 0), New Size(18, 34)), GraphicsUnit.Pixel)
                        End If
                        If i = 26 Then
                            g.DrawImage(PicSt4_Sfs2_2_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j) - 8), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j) - 20)), New Size(16, 40)), New Rectangle(New Point(0, 0), New Size(16, 40)), GraphicsUnit.Pixel)
                        End If
                        If i = 27 Then
                            g.DrawImage(PicSt4_Sfs3_2_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j) - 9), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j) - 20)), New Size(18, 40)), New Rectangle(New Point(0, 0), New Size(18, 40)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
        End If

        If m_Back_No = 5 Then
            For i = 10 To 17
                For j = 0 To 39
                    If ch_Teki1_1_C_V2_Val0_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim mtx As New System.Drawing.Drawing2D.Matrix()
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_C_V2_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        ' Rows 10 to 13 and 14 to 17 use the first two stage 5 picture boxes
                        ' declared at the top, even though both groups steer identically.
                        If (i >= 10 And i <= 13) Then
                            g.DrawImage(PicSt5_Sfs0_5_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j) - 6), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j) - 18)), New Size(12, 36)), New Rectangle(New Point(0, 0), New Size(12, 36)), GraphicsUnit.Pixel)
                        End If
                        If (i >= 14 And i <= 17) Then
                            g.DrawImage(PicSt5_Sfs1_2_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j) - 10), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j) - 22)), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
            For i = 33 To 34
                For j = 0 To 39
                    If ch_Teki1_1_C_V2_Val0_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim mtx As New System.Drawing.Drawing2D.Matrix()
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_C_V2_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        If i = 33 Then
                            g.DrawImage(PicSt5_Sfs2_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j) - 14), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j) - 19)), New Size(28, 38)), New Rectangle(New Point(0, 0), New Size(28, 38)), GraphicsUnit.Pixel)
                        End If
                        If i = 34 Then
                            g.DrawImage(PicSt5_Sfs3_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V2_Val0_0_0_x(i, j) - 7), CInt(ch_Teki1_1_C_V2_Val0_0_0_y(i, j) - 20)), New Size(14, 40)), New Rectangle(New Point(0, 0), New Size(14, 40)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Resets every slot of the separate Val1 arrays. All 65 rows by 40 slots are parked at x =
    ''' B640 + 2550 and y = (B720 - 10) / 2, with speeds, heading, tick counter and the other
    ''' per-slot counters and flags set to 0, so no slot is active afterwards.
    ''' </summary>
    Private Sub InitTeki1_1_C_V2_Val1_0_0()
        For i = 0 To 64
            For j = 0 To 39
                ch_Teki1_1_C_V2_Val1_0_0_x(i, j) = B640 + 2550
                ch_Teki1_1_C_V2_Val1_0_0_y(i, j) = (B720 - 10) / 2
                ch_Teki1_1_C_V2_Val1_0_0_dx(i, j) = 0
                ch_Teki1_1_C_V2_Val1_0_0_dy(i, j) = 0
                ch_Teki1_1_C_V2_Val1_0_0_dr(i, j) = 0
                ch_Teki1_1_C_V2_Val1_0_0_drt(i, j) = 0
                ch_Teki1_1_C_V2_Val1_0_0_acnt(i, j) = 0
                ch_Teki1_1_C_V2_Val1_0_0_stf(i, j) = 0
                ch_Teki1_1_C_V2_Val1_0_0_bonbon(i, j) = 0
                ch_Teki1_1_C_V2_Val1_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_C_V2_Val1_0_0_active(i, j) = 0
            Next
            ' The per-row counter is cleared once per row, after that row's 40 slots.
            ch_Teki1_1_C_V2_Val1_0_0_cnt(i) = 0
        Next
    End Sub

#End Region
End Class
