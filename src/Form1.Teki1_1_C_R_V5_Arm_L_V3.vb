' Manages a pool of rotated shot sprites launched from the left arm of Teki1_1 bodies, and also
' draws a second, similar sprite group (C_R_V5). Each slot is addressed by a body row (Kazu0,
' 0–64) and a shot column (0–59) across parallel arrays for position, speed, heading in radians
' and an active flag. InitTeki1_1_Arm_L_V3_Val0_0_0 parks and clears every slot.
' SetTeki1_1_Arm_L_V3_Val0_0_0 advances a row's counter and, through SetPtn5 and Put, launches
' three-way volleys; MoveTeki1_1_Arm_L_V3_Val0_0_0 steps active slots, retires those off screen
' and flags player hits, and the Draw methods render active slots. The stage value m_Back_No
' selects which rows, spawn formulas and images apply, and Set, Put and Draw use matching row
' lists per stage.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws every active C_R_V5 slot for the current stage onto CanvasWork. Each sprite is rotated
    ''' about its own centre (x, y) by its heading in degrees minus 90, so a heading of 90°
    ''' (straight down, since GDI+ y grows downward) draws the image unrotated; CInt rounds the
    ''' angle to whole degrees. A new Graphics is created per sprite so one sprite's transform never
    ''' carries over to the next, and both it and the Matrix are disposed right after drawing.
    ''' </summary>
    Private Sub DrawTeki1_1_C_R_V5_Val0_0_0(ByVal CanvasWork As Bitmap)

        ' Stage 2 uses rows 53–55, all sharing one 22×50 image.
        If m_Back_No = 2 Then
            For i As Integer = 53 To 55
                For j As Integer = 0 To 99
                    If ch_Teki1_1_C_R_V5_Val0_0_0_active(i, j) = 1 Then
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_C_R_V5_Val0_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_C_R_V5_Val0_0_0_x(i, j), ch_Teki1_1_C_R_V5_Val0_0_0_y(i, j)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        ' The destination rectangle is shifted by half the image size (11, 25) so
                        ' the image centre lands on (x, y), the same point the rotation pivots on;
                        ' the source rectangle copies the whole image at 1:1 pixel scale.
                        g.DrawImage(PicSt2_Sfs1_2_Val01.Image, New Rectangle(New Point(ch_Teki1_1_C_R_V5_Val0_0_0_x(i, j) - 11, ch_Teki1_1_C_R_V5_Val0_0_0_y(i, j) - 25), New Size(22, 50)), New Rectangle(New Point(0, 0), New Size(22, 50)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
        End If

        ' Stage 3 draws rows 41–43 here and row 56 in the next loop, both with the same 20×48
        ' image.
        If m_Back_No = 3 Then
            For i As Integer = 41 To 43
                For j As Integer = 0 To 99
                    If ch_Teki1_1_C_R_V5_Val0_0_0_active(i, j) = 1 Then
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_C_R_V5_Val0_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_C_R_V5_Val0_0_0_x(i, j), ch_Teki1_1_C_R_V5_Val0_0_0_y(i, j)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        g.DrawImage(PicSt3_Sfs2_7_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_R_V5_Val0_0_0_x(i, j) - 10, ch_Teki1_1_C_R_V5_Val0_0_0_y(i, j) - 24), New Size(20, 48)), New Rectangle(New Point(0, 0), New Size(20, 48)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next

            ' Single-row loop for row 56, kept separate from 41–43 because the rows are not
            ' contiguous.
            For i As Integer = 56 To 56
                For j As Integer = 0 To 99
                    If ch_Teki1_1_C_R_V5_Val0_0_0_active(i, j) = 1 Then
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_C_R_V5_Val0_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_C_R_V5_Val0_0_0_x(i, j), ch_Teki1_1_C_R_V5_Val0_0_0_y(i, j)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        g.DrawImage(PicSt3_Sfs2_7_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_R_V5_Val0_0_0_x(i, j) - 10, ch_Teki1_1_C_R_V5_Val0_0_0_y(i, j) - 24), New Size(20, 48)), New Rectangle(New Point(0, 0), New Size(20, 48)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
        End If

        ' Stage 4 gives rows 26 and 27 different images and sizes, chosen per row inside the loop.
        If m_Back_No = 4 Then
            For i As Integer = 26 To 27
                For j As Integer = 0 To 99
                    If ch_Teki1_1_C_R_V5_Val0_0_0_active(i, j) = 1 Then
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_C_R_V5_Val0_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_C_R_V5_Val0_0_0_x(i, j), ch_Teki1_1_C_R_V5_Val0_0_0_y(i, j)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        If i = 26 Then g.DrawImage(PicSt4_Sfs2_6_Val01.Image, New Rectangle(New Point(ch_Teki1_1_C_R_V5_Val0_0_0_x(i, j) - 9, ch_Teki1_1_C_R_V5_Val0_0_0_y(i, j) - 21), New Size(18, 42)), New Rectangle(New Point(0, 0), New Size(18, 42)), GraphicsUnit.Pixel)
                        If i = 27 Then g.DrawImage(PicSt4_Sfs3_1_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_R_V5_Val0_0_0_x(i, j) - 10, ch_Teki1_1_C_R_V5_Val0_0_0_y(i, j) - 20), New Size(20, 40)), New Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
        End If


    End Sub



    ''' <summary>
    ''' Parks all 65 rows × 60 columns: far to the right at x = B640 + 2550, vertically centred,
    ''' with zero speed, heading and status fields, and inactive. Each row's volley counter is also
    ''' cleared, so Set starts its firing cycle from zero.
    ''' </summary>
    Private Sub InitTeki1_1_Arm_L_V3_Val0_0_0()

        Dim i, j As Integer

        ' Outer j is the body row and inner i the shot column, the same (row, column) index order
        ' used everywhere else.
        For j = 0 To 64
            For i = 0 To 59
                ch_Teki1_1_Arm_L_V3_Val0_0_0_x(j, i) = B640 + 2550 '発生位置(座標) X
                ch_Teki1_1_Arm_L_V3_Val0_0_0_y(j, i) = (B720 - 10) / 2 '発生位置(座標) Y
                ch_Teki1_1_Arm_L_V3_Val0_0_0_dx(j, i) = 0 '動き量 X
                ch_Teki1_1_Arm_L_V3_Val0_0_0_dy(j, i) = 0 '動き量 Y
                ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(j, i) = 0 '動き 角度
                ch_Teki1_1_Arm_L_V3_Val0_0_0_drt(j, i) = 0 '動き 種類 0:固定 
                ch_Teki1_1_Arm_L_V3_Val0_0_0_acnt(j, i) = 0 '加算用
                ch_Teki1_1_Arm_L_V3_Val0_0_0_stf(j, i) = 0 '表示方法 0:移動
                ch_Teki1_1_Arm_L_V3_Val0_0_0_bonbon(j, i) = 0 'ぼんボン
                ch_Teki1_1_Arm_L_V3_Val0_0_0_bonbon_cnt(j, i) = 0 'ぼんボンカウント
                ch_Teki1_1_Arm_L_V3_Val0_0_0_active(j, i) = 0
            Next
            ' Cleared once per row, outside the column loop, because the counter belongs to the
            ' row and not to a slot.
            ch_Teki1_1_Arm_L_V3_Val0_0_0_cnt(j) = 0
        Next

    End Sub


    ''' <summary>
    ''' Launches one shot into slot (Kazu0, Kazu1) only if it is inactive, so a shot in flight is
    ''' never restarted. The spawn point comes from the body position (ch_Teki1_1_Px/Py), its Rt1_*
    ''' values and stage-specific constants, and the heading from Rt1_10 in degrees. Columns 0–19
    ''' get the base heading, 20–39 the base +10° and 40–59 the base −10°, forming a three-way
    ''' spread. Position and heading are written only when the stage and row match one of the cases
    ''' below; otherwise the slot keeps the values it already holds.
    ''' </summary>
    Private Sub PutTeki1_1_Arm_L_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Arm_L_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                ' Stage 1 rows 28–32 place the shot 100 px from a body-relative anchor along the
                ' angle (90 − Rt1_10)°, at the tip of a rotating arm. For example, Rt1_10 = 30
                ' gives 60°, cos 0.5 and sin ≈ 0.866, adding +50 to x and about +86.6 to y.
                If Kazu0 >= 28 And Kazu0 <= 32 Then
                    'Teki1_1_Arm_L
                    'Val0
                    'Val0
                    ch_Teki1_1_Arm_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 5 - 20 - 0.2 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) - 0.9 * ch_Teki1_1_Rt1_4(Kazu0) - 0.5 * ch_Teki1_1_Rt1_5(Kazu0) - 28 - 19 + 20 + 100 * Math.Cos((90 - ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    ch_Teki1_1_Arm_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 34 - 16 + 5 + 71 + 20 + 100 * Math.Sin((90 - ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' Uses the same angle as the spawn offset, so these shots fly straight out
                        ' along the arm. In the example above, 60° ≈ 1.047 rad, while columns
                        ' 20–39 get 70° and 40–59 get 50°.
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (90 - ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (100 - ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (80 - ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If

                End If

                ' Row 56 in stage 1 follows the same scheme with a 189 px reach and its own anchor
                ' constants.
                If Kazu0 = 56 Then
                    'Teki1_1_Arm_L
                    'Val0
                    'Val0
                    ch_Teki1_1_Arm_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 2 * ch_Teki1_1_Rt1_2(Kazu0) - ch_Teki1_1_Rt1_3(Kazu0) - 45 - 15 + 40 + 189 * Math.Cos((90 - ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    ch_Teki1_1_Arm_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 32 - 22 - 47 + 27 + 89 + 31 + 189 * Math.Sin((90 - ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (90 - ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (100 - ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (80 - ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If

                End If

            End If

            If m_Back_No = 3 Then
                ' Stage 3 rows 30–36 mirror the arm angle to 90 + Rt1_10 with a 25 px reach. For
                ' example, Rt1_10 = 30 gives 120°, cos −0.5 and sin ≈ 0.866, so x shifts by −12.5
                ' and y by about +21.7.
                If Kazu0 >= 30 And Kazu0 <= 36 Then
                    'Teki1_1_Arm_L
                    'Val0
                    'Val0
                    ch_Teki1_1_Arm_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 25 + 25 * Math.Cos((90 + ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    ch_Teki1_1_Arm_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 + 43 - 20 + 2 * ch_Teki1_1_Rt1_4(Kazu0) + 25 + 25 * Math.Sin((90 + ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (90 + ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (100 + ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (80 + ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                End If
            End If

            If m_Back_No = 4 Then
                ' Stage 4 rows 26 and 27 spawn at a fixed body-relative point with no arm offset;
                ' only the heading follows 90 + Rt1_10.
                If Kazu0 = 26 Then
                    ch_Teki1_1_Arm_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.8 * ch_Teki1_1_Rt1_3(Kazu0) - 6.6 * ch_Teki1_1_Rt1_4(Kazu0) + 50
                    ch_Teki1_1_Arm_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 34 - 61 - 66 + 270
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (90 + ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (100 + ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (80 + ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                End If
                If Kazu0 = 27 Then
                    ch_Teki1_1_Arm_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 - 55 - ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) - 4.1 * ch_Teki1_1_Rt1_4(Kazu0) - 56 + 55
                    ch_Teki1_1_Arm_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 + 4 - 60 + 160
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (90 + ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (100 + ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (80 + ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180
                    End If
                End If
            End If

            ' Both speed components are 9, so Move advances a shot exactly 9 px per call along its
            ' heading, whatever the angle.
            ch_Teki1_1_Arm_L_V3_Val0_0_0_dx(Kazu0, Kazu1) = 9 '動き量 X
            ch_Teki1_1_Arm_L_V3_Val0_0_0_dy(Kazu0, Kazu1) = 9 '動き量 Y
            ch_Teki1_1_Arm_L_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0 '動き 種類 0:固定 
            ch_Teki1_1_Arm_L_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0 '加算用
            ch_Teki1_1_Arm_L_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1 '表示方法 0:移動
            ch_Teki1_1_Arm_L_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0 'ぼんボン
            ch_Teki1_1_Arm_L_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0 'ぼんボンカウント
            ' Setting the flag makes Move and Draw process the slot and blocks further Puts from
            ' overwriting it until Move retires it.
            ch_Teki1_1_Arm_L_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub


    ''' <summary>
    ''' Launches column i when the row counter equals 4·i (i + 3·i); for example, i = 5 fires at
    ''' count 20.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Arm_L_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_Arm_L_V3_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_Arm_L_V3_Val0_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Fires a volley for step i when the counter equals 5·i: columns i, 20 + i and 40 + i, one in
    ''' each of the three spread directions. Each Put is skipped on its own if its slot is still
    ''' active.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_Arm_L_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_Arm_L_V3_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Arm_L_V3_Val0_0_0(Kazu0, i)
            PutTeki1_1_Arm_L_V3_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_Arm_L_V3_Val0_0_0(Kazu0, 40 + i)
        End If
    End Sub
    ''' <summary>
    ''' Advances row Kazu0's counter and fires any volley due for the current stage and row. Rows
    ''' outside the stage's list still have their counter incremented, but nothing fires and the
    ''' counter is not wrapped.
    ''' </summary>
    Private Sub SetTeki1_1_Arm_L_V3_Val0_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer
        ' Incremented before the checks. Counts 5, 10, …, 95 match i = 1…19, giving 19 volleys of
        ' three per 95-call cycle. At 95 the volley fires first, then the counter wraps to 0, so
        ' the next call sees 1.
        ch_Teki1_1_Arm_L_V3_Val0_0_0_cnt(Kazu0) += 1

        If m_Back_No = 1 Then
            ' These are the same stage 1 rows that Put and Draw handle (28–32 and 56).
            If (Kazu0 >= 28 And Kazu0 <= 32) Or Kazu0 = 56 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_L_V3_Val0_0_0(Kazu0, i)
                Next


                If ch_Teki1_1_Arm_L_V3_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Arm_L_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        If m_Back_No = 3 Then
            ' Stage 3 rows match Put's and Draw's range 30–36.
            If Kazu0 >= 30 And Kazu0 <= 36 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_L_V3_Val0_0_0(Kazu0, i)
                Next


                If ch_Teki1_1_Arm_L_V3_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Arm_L_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If


        If m_Back_No = 4 Then
            ' Stage 4 rows 26 and 27 match Put and Draw.
            If Kazu0 = 26 Or Kazu0 = 27 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_L_V3_Val0_0_0(Kazu0, i)
                Next

                If ch_Teki1_1_Arm_L_V3_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Arm_L_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Steps every active shot, retires shots that leave the play area and tests each against the
    ''' player. Position changes by (dx·cos dr, dy·sin dr). With dr = 90° a shot moves 9 px down and
    ''' not sideways; with 60° it moves about +4.5 in x and +7.8 in y.
    ''' </summary>
    Private Sub MoveTeki1_1_Arm_L_V3_Val0_0_0()
        Dim i, j As Integer
        For j = 0 To 64
            For i = 0 To 59
                If ch_Teki1_1_Arm_L_V3_Val0_0_0_active(j, i) = 1 Then
                    ch_Teki1_1_Arm_L_V3_Val0_0_0_x(j, i) += ch_Teki1_1_Arm_L_V3_Val0_0_0_dx(j, i) * Math.Cos(ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(j, i)) 'X座標移動
                    ch_Teki1_1_Arm_L_V3_Val0_0_0_y(j, i) += ch_Teki1_1_Arm_L_V3_Val0_0_0_dy(j, i) * Math.Sin(ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(j, i)) 'Y座標移動
                    ' The bounds leave a 130 px margin horizontally (right edge at B640 + 2·WG)
                    ' and 60 px vertically, so a sprite is fully out of view before it is retired.
                    ' A retired slot goes back to the parked spot with zero speed and is free for
                    ' Put again.
                    If ch_Teki1_1_Arm_L_V3_Val0_0_0_x(j, i) <= -130 Or
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_x(j, i) >= B640 + WG * 2 + 130 Or
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_y(j, i) <= -60 Or
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_y(j, i) >= B720 + 60 Then
                        '画面外+130ならば、消去する
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_x(j, i) = B640 + 2550
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_y(j, i) = (B720 - 10) / 2
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_dx(j, i) = 0
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_dy(j, i) = 0
                        ch_Teki1_1_Arm_L_V3_Val0_0_0_active(j, i) = 0
                    End If


                    ' A hit counts only while the player is active and its BonBon flag is 0, with
                    ' the shot centre inside x ∈ [Px+20, Px+50] and y ∈ [Py+30, Py+70], a 30×40
                    ' box. A hit only sets BonBon to 1; the shot stays active and keeps moving.
                    If ch_Teki1_1_Arm_L_V3_Val0_0_0_x(j, i) > 0 Then
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Arm_L_V3_Val0_0_0_x(j, i) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Arm_L_V3_Val0_0_0_x(j, i) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Arm_L_V3_Val0_0_0_y(j, i) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Arm_L_V3_Val0_0_0_y(j, i) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Draws active arm shots with the same rotate-about-centre method as the C_R_V5 drawing, using
    ''' the rows Put fills for each stage: stage 1 rows 28–32 (12×38) and row 56 (40×50), stage 3
    ''' rows 30–36 (14×42), and stage 4 row 26 (16×44) and row 27 (20×40). Stage 2 draws nothing
    ''' here.
    ''' </summary>
    Private Sub DrawTeki1_1_Arm_L_V3_Val0_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 1 Then
            For j As Integer = 28 To 32
                For i As Integer = 0 To 59
                    If ch_Teki1_1_Arm_L_V3_Val0_0_0_active(j, i) = 1 Then
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(j, i) * 180 / PI), New Point(ch_Teki1_1_Arm_L_V3_Val0_0_0_x(j, i), ch_Teki1_1_Arm_L_V3_Val0_0_0_y(j, i)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        ' The offsets (6, 19) are half of 12×38, which centres the image on the
                        ' shot point the rotation pivots on.
                        g.DrawImage(PicSt1_Sfs2_11_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Arm_L_V3_Val0_0_0_x(j, i) - 6, ch_Teki1_1_Arm_L_V3_Val0_0_0_y(j, i) - 19), New Size(12, 38)), New Rectangle(New Point(0, 0), New Size(12, 38)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next

            For j As Integer = 56 To 56
                For i As Integer = 0 To 59
                    If ch_Teki1_1_Arm_L_V3_Val0_0_0_active(j, i) = 1 Then
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(j, i) * 180 / PI), New Point(ch_Teki1_1_Arm_L_V3_Val0_0_0_x(j, i), ch_Teki1_1_Arm_L_V3_Val0_0_0_y(j, i)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        ' Row 56 uses a larger 40×50 image, centred with offsets (20, 25).
                        g.DrawImage(PicSt1_Fbs0_11_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Arm_L_V3_Val0_0_0_x(j, i) - 20, ch_Teki1_1_Arm_L_V3_Val0_0_0_y(j, i) - 25), New Size(40, 50)), New Rectangle(New Point(0, 0), New Size(40, 50)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next

        End If


        If m_Back_No = 3 Then
            For j As Integer = 30 To 36
                For i As Integer = 0 To 59
                    If ch_Teki1_1_Arm_L_V3_Val0_0_0_active(j, i) = 1 Then
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(j, i) * 180 / PI), New Point(ch_Teki1_1_Arm_L_V3_Val0_0_0_x(j, i), ch_Teki1_1_Arm_L_V3_Val0_0_0_y(j, i)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        ' The offsets (7, 21) centre the 14×42 image on the shot.
                        g.DrawImage(PicSt3_Sfs0_1_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Arm_L_V3_Val0_0_0_x(j, i) - 7, ch_Teki1_1_Arm_L_V3_Val0_0_0_y(j, i) - 21), New Size(14, 42)), New Rectangle(New Point(0, 0), New Size(14, 42)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next


        End If

        If m_Back_No = 4 Then
            For j As Integer = 26 To 27
                For i As Integer = 0 To 59
                    If ch_Teki1_1_Arm_L_V3_Val0_0_0_active(j, i) = 1 Then
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(j, i) * 180 / PI), New Point(ch_Teki1_1_Arm_L_V3_Val0_0_0_x(j, i), ch_Teki1_1_Arm_L_V3_Val0_0_0_y(j, i)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        ' Only one of these two lines draws, chosen by the row; each centres its
                        ' own image size on the shot.
                        If j = 26 Then g.DrawImage(PicSt4_Sfs2_3_Val01.Image, New Rectangle(New Point(ch_Teki1_1_Arm_L_V3_Val0_0_0_x(j, i) - 8, ch_Teki1_1_Arm_L_V3_Val0_0_0_y(j, i) - 22), New Size(16, 44)), New Rectangle(New Point(0, 0), New Size(16, 44)), GraphicsUnit.Pixel)
                        If j = 27 Then g.DrawImage(PicSt4_Sfs3_7_Val01.Image, New Rectangle(New Point(ch_Teki1_1_Arm_L_V3_Val0_0_0_x(j, i) - 10, ch_Teki1_1_Arm_L_V3_Val0_0_0_y(j, i) - 20), New Size(20, 40)), New Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
        End If


    End Sub

End Class
