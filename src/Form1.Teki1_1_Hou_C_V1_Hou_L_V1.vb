' Draws, for scenes 2, 3 and 5, every active shot in the ch_Teki1_1_Hou_C_V1_Val0_0_0 arrays as a
' sprite rotated about its own centre, then resets and places shots in the
' ch_Teki1_1_Hou_L_V1_Val0_0_0 arrays. Those arrays are grids of 65 rows by 20 columns, and each
' row has one counter in the _cnt array. Init must run first so that every slot is free and
' parked. Put then fills one free slot from the row's anchor point ch_Teki1_1_Px/Py and its
' ch_Teki1_1_Rt1_* values. SetPtn1 and SetPtn5 call Put only when the row counter reaches a
' multiple of 3 or 5 of the column index, so a row's shots come out one after another.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Drawing
Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports System.Media
Imports System.Media.SoundPlayer
Imports Microsoft.VisualBasic.Logging
Imports IxvoVik.My.Resources
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " 振り向き右亜空間の敵描画(インナー2) "

    ''' <summary>
    ''' Paints onto CanvasWork, using only the C-side arrays, and only when m_Back_No is 2, 3 or 5;
    ''' in any other scene nothing is drawn. Each scene walks its own fixed set of rows and all 20
    ''' columns, and draws each slot whose active flag is 1.
    ''' </summary>
    Private Sub DrawTeki1_1_Hou_C_V1_Val0_0_0(CanvasWork As Bitmap)

        '神殿内部

        If m_Back_No = 2 Then

            ' In scene 2 only rows 0 to 36 and 51 to 52 are drawn. Rows 37 to 50 are skipped even
            ' if they are active.
            For Jj As Integer = 0 To 36 Step 1
                For Kk As Integer = 0 To 20 - 1 Step 1

                    ' Only the value 1 counts as live; slots left at 0 are skipped without
                    ' building any drawing objects.
                    If ch_Teki1_1_Hou_C_V1_Val0_0_0_active(Jj, Kk) = 1 Then

                        ' The angle is -90 plus dr converted from radians to degrees, rounded to
                        ' whole degrees by CInt. For example, dr = 2.094 (120 degrees) gives a
                        ' rotation of 30 degrees, and dr = pi/2 gives 0, so the sprite is drawn
                        ' upright. The pivot is the shot's own x, y, so the sprite turns in place
                        ' rather than swinging around the canvas origin.
                        Dim graphicsMatrix As New System.Drawing.Drawing2D.Matrix
                        graphicsMatrix.RotateAt(
                            CInt(-90 + ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Jj, Kk) * 180 / Math.PI),
                            New Point(ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Jj, Kk), ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Jj, Kk)))

                        ' A fresh Graphics and Matrix are made for each shot so that one shot's
                        ' rotation never carries over to the next. Both are disposed at the bottom
                        ' of this If.
                        Dim g As System.Drawing.Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = graphicsMatrix

                        ' The destination box is the sprite size placed so that its centre is at
                        ' x, y: for 26 by 40, the offsets are half of that, -13 and -20. The
                        ' source box is the whole sprite at the same size, so nothing is scaled.
                        If Jj >= 0 And Jj <= 29 Then
                            g.DrawImage(
                                PicSt2_Hou0_1_Val00.Image,
                                New Rectangle(
                                    New Point(ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Jj, Kk) - 13, ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Jj, Kk) - 20),
                                    New Size(26, 40)),
                                New Rectangle(New Point(0, 0), New Size(26, 40)),
                                GraphicsUnit.Pixel)
                        End If

                        ' Rows 30 to 32 and rows 33 to 36 use the same 32 by 42 sprite, centred at
                        ' -16, -21, so both ranges look alike.
                        If Jj >= 30 And Jj <= 32 Then
                            g.DrawImage(
                                PicSt2_Hou0_1_Val01.Image,
                                New Rectangle(
                                    New Point(ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Jj, Kk) - 16, ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Jj, Kk) - 21),
                                    New Size(32, 42)),
                                New Rectangle(New Point(0, 0), New Size(32, 42)),
                                GraphicsUnit.Pixel)
                        End If

                        If Jj >= 33 And Jj <= 36 Then
                            g.DrawImage(
                                PicSt2_Hou0_1_Val01.Image,
                                New Rectangle(
                                    New Point(ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Jj, Kk) - 16, ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Jj, Kk) - 21),
                                    New Size(32, 42)),
                                New Rectangle(New Point(0, 0), New Size(32, 42)),
                                GraphicsUnit.Pixel)
                        End If

                        ' Dispose comes after DrawImage, because the Graphics still uses the
                        ' transform during the draw call.
                        g.Dispose()
                        graphicsMatrix.Dispose()

                    End If

                Next
            Next

            ' Rows 51 and 52 use a larger square 58 by 58 sprite, centred with offsets of -29 on
            ' both axes.
            For Jj As Integer = 51 To 52 Step 1
                For Kk As Integer = 0 To 20 - 1 Step 1

                    If ch_Teki1_1_Hou_C_V1_Val0_0_0_active(Jj, Kk) = 1 Then

                        Dim graphicsMatrix As New System.Drawing.Drawing2D.Matrix
                        graphicsMatrix.RotateAt(
                            CInt(-90 + ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Jj, Kk) * 180 / Math.PI),
                            New Point(ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Jj, Kk), ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Jj, Kk)))

                        Dim g As System.Drawing.Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = graphicsMatrix

                        g.DrawImage(
                            PicSt2_Hou3_3_Val00.Image,
                            New Rectangle(
                            New Point(ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Jj, Kk) - 29, ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Jj, Kk) - 29),
                            New Size(58, 58)),
                            New Rectangle(New Point(0, 0), New Size(58, 58)),
                            GraphicsUnit.Pixel)

                        g.Dispose()
                        graphicsMatrix.Dispose()

                    End If

                Next
            Next

        End If

        '神殿外部

        If m_Back_No = 3 Then

            ' Scene 3 walks rows 0 to 29, all with one 38x52 sprite centred at
            ' -19, -26.
            For Jj As Integer = 0 To 29 Step 1
                ' The inner loop covers columns 0 to 19, the same width that Init clears and that
                ' Put's dr guard allows.
                For Kk As Integer = 0 To 20 - 1 Step 1

                    If ch_Teki1_1_Hou_C_V1_Val0_0_0_active(Jj, Kk) = 1 Then

                        Dim graphicsMatrix As New System.Drawing.Drawing2D.Matrix
                        graphicsMatrix.RotateAt(
                            CInt(-90 + ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Jj, Kk) * 180 / Math.PI),
                            New Point(ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Jj, Kk), ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Jj, Kk)))

                        Dim g As System.Drawing.Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = graphicsMatrix

                        g.DrawImage(
                            PicSt3_Hou0_1_Val00.Image,
                            New Rectangle(
                            New Point(ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Jj, Kk) - 19, ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Jj, Kk) - 26),
                            New Size(38, 52)),
                            New Rectangle(New Point(0, 0), New Size(38, 52)),
                            GraphicsUnit.Pixel)

                        g.Dispose()
                        graphicsMatrix.Dispose()

                    End If

                Next
            Next

        End If

        '宇宙空間内部

        If m_Back_No = 5 Then

            ' In scene 5 only rows 14 to 17 are drawn; every other row in this scene is ignored
            ' here.
            For Jj As Integer = 14 To 17 Step 1
                For Kk As Integer = 0 To 20 - 1 Step 1

                    If ch_Teki1_1_Hou_C_V1_Val0_0_0_active(Jj, Kk) = 1 Then

                        Dim graphicsMatrix As New System.Drawing.Drawing2D.Matrix
                        graphicsMatrix.RotateAt(
                            CInt(-90 + ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Jj, Kk) * 180 / Math.PI),
                            New Point(ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Jj, Kk), ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Jj, Kk)))

                        Dim g As System.Drawing.Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = graphicsMatrix

                        ' The sprite is 38 by 60, so it is centred at -19, -30 around the shot's
                        ' x, y.
                        g.DrawImage(
                            PicSt5_Sfs1_13_Val00.Image,
                            New Rectangle(
                            New Point(ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Jj, Kk) - 19, ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Jj, Kk) - 30),
                            New Size(38, 60)),
                            New Rectangle(New Point(0, 0), New Size(38, 60)),
                            GraphicsUnit.Pixel)

                        g.Dispose()
                        graphicsMatrix.Dispose()

                    End If

                Next
            Next

        End If

    End Sub

#End Region

#Region " 振り向き左亜空間の敵初期化(インナー2) "

    ''' <summary>
    ''' Resets every slot of the L-side grid, rows 0 to 64 by columns 0 to 19, to a free, motionless
    ''' state. It also zeroes each row counter. It must run before Put, because Put only fills slots
    ''' whose active flag is 0.
    ''' </summary>
    Private Sub InitTeki1_1_Hou_L_V1_Val0_0_0()

        ' The upper bound 64 gives 65 rows. Put's scene branches only use rows up to 56.
        For ii As Integer = 0 To 64 Step 1
            For jj As Integer = 0 To 20 - 1 Step 1

                ' Every slot is parked at x = B640 + 2550 and y = (B720 - 10) / 2. A shot keeps
                ' these if Put later matches no scene branch.
                ch_Teki1_1_Hou_L_V1_Val0_0_0_x(ii, jj) = B640 + 2550 '地平線座標
                ch_Teki1_1_Hou_L_V1_Val0_0_0_y(ii, jj) = (B720 - 10) / 2 'ジャンプの高さ
                ' The speeds, the angle, the counters and the flags all start at 0. Active = 0 is
                ' what lets Put claim the slot later.
                ch_Teki1_1_Hou_L_V1_Val0_0_0_dx(ii, jj) = 0
                ch_Teki1_1_Hou_L_V1_Val0_0_0_dy(ii, jj) = 0
                ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(ii, jj) = 0
                ch_Teki1_1_Hou_L_V1_Val0_0_0_drt(ii, jj) = 0
                ch_Teki1_1_Hou_L_V1_Val0_0_0_acnt(ii, jj) = 0
                ch_Teki1_1_Hou_L_V1_Val0_0_0_stf(ii, jj) = 0
                ch_Teki1_1_Hou_L_V1_Val0_0_0_bonbon(ii, jj) = 0
                ch_Teki1_1_Hou_L_V1_Val0_0_0_bonbon_cnt(ii, jj) = 0
                ch_Teki1_1_Hou_L_V1_Val0_0_0_active(ii, jj) = 0

            Next

            ' Each row has one counter, shared by all 20 of its columns. SetPtn1 and SetPtn5
            ' compare it with multiples of the column index, so zeroing it restarts a row's
            ' release sequence from column 0.
            ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(ii) = 0

        Next

    End Sub

#End Region

#Region " 振り向き左亜空間の敵配置(インナー2) "

    ''' <summary>
    ''' Places shot Kazu1 of row Kazu0, but only if that slot is free. A live shot is never moved or
    ''' restarted. Position and angle come from the scene branch that matches the row. The motion
    ''' fields and flags below are then set the same way whatever the branch.
    ''' </summary>
    Private Sub PutTeki1_1_Hou_L_V1_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)

        ' Because busy slots are left alone, calling Put again for the same slot while it is live
        ' does nothing. This lets the pattern routines call it on every matching count.
        If ch_Teki1_1_Hou_L_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            ' Every branch in this method has the same form: x and y equal the row anchor Px or
            ' Py, plus fixed offsets, minus weighted Rt1_* terms, plus a point on a circle of
            ' radius R at an angle of 90 + 1.5 * Rt1_10 degrees. In scene 1, R is 62, and the
            ' fixed x offsets add up to -30 and the y offsets to +29. With every Rt1 value at 0,
            ' the angle is 90 degrees, so cos is 0 and sin is 1, and the shot lands at Px - 30, Py
            ' + 91.
            If m_Back_No = 1 Then

                If Kazu0 >= 33 And Kazu0 <= 38 Then

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) =
                ch_Teki1_1_Px(Kazu0) - 45 - 60 -
                0.5 * ch_Teki1_1_Rt1_2(Kazu0) - 3.2 * ch_Teki1_1_Rt1_3(Kazu0) +
                55 + 20 +
                62 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) =
                ch_Teki1_1_Py(Kazu0) - 15 - 23 + 26 + 16 + 25 +
                62 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    ' dr holds the same circle angle in radians, so Draw's -90 turns it into a
                    ' rotation of 1.5 * Rt1_10 degrees. For example, Rt1_10 = 20 gives dr ≈ 2.094
                    ' and a 30 degree rotation. When no branch matches, dr is not written and
                    ' keeps its earlier value.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If

                End If

            End If

            ' The scene 2 row ranges 33 to 36, 45 to 48 and 53 to 55 do not overlap, so at most
            ' one branch sets the position.
            If m_Back_No = 2 Then

                ' The fixed offsets add up to x -10 and y +84, and the radius is 38.
                If Kazu0 >= 33 And Kazu0 <= 36 Then

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) =
                ch_Teki1_1_Px(Kazu0) - 10 - 25 -
                0.6 * ch_Teki1_1_Rt1_2(Kazu0) +
                18 + 7 +
                38 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) =
                ch_Teki1_1_Py(Kazu0) - 40 + 69 + 47 + 8 +
                38 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If

                End If

                ' The fixed offsets add up to x -72 and y +17, and the radius is 91. Rt1_2, Rt1_3
                ' and Rt1_4 are all subtracted from x.
                If Kazu0 >= 45 And Kazu0 <= 48 Then

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) =
                ch_Teki1_1_Px(Kazu0) - 25 - 40 -
                0.4 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) -
                3.5 * ch_Teki1_1_Rt1_4(Kazu0) - 47 + 40 +
                91 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) =
                ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35 + 9 + 25 +
                91 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If

                End If

                ' The fixed offsets add up to x -10 and y +4, and the radius is 66.
                If Kazu0 >= 53 And Kazu0 <= 55 Then

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) =
                ch_Teki1_1_Px(Kazu0) - 10 - 25 -
                1.4 * ch_Teki1_1_Rt1_2(Kazu0) +
                5 + 20 +
                66 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) =
                ch_Teki1_1_Py(Kazu0) - 10 - 37 + 26 + 25 +
                66 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If

                End If

            End If

            ' In scene 3, rows 5 to 9 add up to x -20 and y +80 with radius 26. The ranges 30 to
            ' 36, 37 to 40, and 41 to 43 plus row 56 come after, and none of them overlap.
            If m_Back_No = 3 Then

                If Kazu0 >= 5 And Kazu0 <= 9 Then

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) =
                ch_Teki1_1_Px(Kazu0) - 20 - 35 -
                0.6 * ch_Teki1_1_Rt1_2(Kazu0) +
                25 + 10 +
                26 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) =
                ch_Teki1_1_Py(Kazu0) - 45 + 65 + 50 + 10 +
                26 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If

                End If

                ' The fixed offsets add up to x -25 and y -81, and the radius is 84.
                If Kazu0 >= 30 And Kazu0 <= 36 Then

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) =
                ch_Teki1_1_Px(Kazu0) - 25 - 40 -
                0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.5 * ch_Teki1_1_Rt1_3(Kazu0) -
                3.9 * ch_Teki1_1_Rt1_4(Kazu0) + 15 + 25 +
                84 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) =
                ch_Teki1_1_Py(Kazu0) - 15 - 24 - 43 - 61 + 32 + 30 +
                84 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If

                End If

                ' The fixed offsets add up to x -65 and y -6, and the radius is also 84, but the
                ' Rt1 weights differ from the rows 30 to 36 branch.
                If Kazu0 >= 37 And Kazu0 <= 40 Then

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) =
                ch_Teki1_1_Px(Kazu0) - 65 - 80 -
                1.2 * ch_Teki1_1_Rt1_2(Kazu0) - 4 * ch_Teki1_1_Rt1_3(Kazu0) -
                2 * ch_Teki1_1_Rt1_4(Kazu0) + 50 + 30 +
                84 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) =
                ch_Teki1_1_Py(Kazu0) - 15 - 24 - 64 + 34 + 38 + 25 +
                84 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If

                End If

                ' Row 56 shares this branch with rows 41 to 43. The fixed offsets add up to x -74
                ' and y -18, and the radius is 87.
                If (Kazu0 >= 41 And Kazu0 <= 43) Or Kazu0 = 56 Then

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) =
                ch_Teki1_1_Px(Kazu0) - 74 - 89 -
                0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 2.1 * ch_Teki1_1_Rt1_3(Kazu0) -
                7.8 * ch_Teki1_1_Rt1_4(Kazu0) + 59 + 30 +
                87 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) =
                ch_Teki1_1_Py(Kazu0) - 15 - 24 - 40 + 6 + 25 + 30 +
                87 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If

                End If

            End If

            ' Rows 20 to 24 add up to x -35 and y +67 with radius 72, and this is the only branch
            ' that also subtracts Rt1_5. Rows 25, 26 and 27 each have their own branch.
            If m_Back_No = 4 Then

                If Kazu0 >= 20 And Kazu0 <= 24 Then

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) =
                ch_Teki1_1_Px(Kazu0) - 35 - 50 -
                0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) -
                3.8 * ch_Teki1_1_Rt1_4(Kazu0) - 1.8 * ch_Teki1_1_Rt1_5(Kazu0) +
                15 + 35 +
                72 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) =
                ch_Teki1_1_Py(Kazu0) - 20 - 32 - 53 - 79 + 101 + 115 + 35 +
                72 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If

                End If

                ' The fixed offsets add up to x -60 and y -2, and the radius is 77.
                If Kazu0 = 25 Then

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) =
                ch_Teki1_1_Px(Kazu0) - 60 - 75 -
                1.4 * ch_Teki1_1_Rt1_2(Kazu0) - 4.8 * ch_Teki1_1_Rt1_3(Kazu0) -
                4.8 * ch_Teki1_1_Rt1_4(Kazu0) + 40 + 35 +
                77 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) =
                ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 + 47 + 27 + 25 +
                77 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If

                End If

                ' The fixed offsets add up to x -35 and y -57, and the radius is 90.
                If Kazu0 = 26 Then

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) =
                ch_Teki1_1_Px(Kazu0) - 35 - 50 -
                0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.8 * ch_Teki1_1_Rt1_3(Kazu0) -
                6.6 * ch_Teki1_1_Rt1_4(Kazu0) + 15 + 35 +
                90 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) =
                ch_Teki1_1_Py(Kazu0) - 20 - 34 - 61 - 66 + 89 + 35 +
                90 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If

                End If

                ' The fixed offsets add up to x -96 and y -89, and the radius is 72. Here Rt1_2 is
                ' subtracted with a weight of 1.
                If Kazu0 = 27 Then

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) =
                ch_Teki1_1_Px(Kazu0) - 40 - 55 - ch_Teki1_1_Rt1_2(Kazu0) -
                3.9 * ch_Teki1_1_Rt1_3(Kazu0) - 4.1 * ch_Teki1_1_Rt1_4(Kazu0) -
                56 + 20 + 35 +
                72 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) =
                ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 + 4 - 60 + 22 + 35 +
                72 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If

                End If

            End If

            ' In scene 5, rows 10 to 13 add up to x -45 and y -68 with radius 77.
            If m_Back_No = 5 Then

                If Kazu0 >= 10 And Kazu0 <= 13 Then

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) =
                ch_Teki1_1_Px(Kazu0) - 45 - 60 -
                0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.1 * ch_Teki1_1_Rt1_3(Kazu0) -
                3.6 * ch_Teki1_1_Rt1_4(Kazu0) + 25 + 35 +
                77 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) =
                ch_Teki1_1_Py(Kazu0) - 20 - 36 - 53 - 30 + 36 + 35 +
                77 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If

                End If

                ' The fixed offsets add up to x -109 and y +66, and the radius is 78.
                If Kazu0 >= 14 And Kazu0 <= 17 Then

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) =
                    ch_Teki1_1_Px(Kazu0) - 35 - 50 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) -
                    4 * ch_Teki1_1_Rt1_3(Kazu0) - 49 - 25 +
                    15 + 35 +
                    78 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) =
                ch_Teki1_1_Py(Kazu0) - 20 + 39 - 54 + 28 - 99 + 137 + 35 +
                78 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If

                End If

                ' The fixed offsets add up to x -20 and y +32, and the radius is 65.
                If Kazu0 = 33 Then

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) =
                ch_Teki1_1_Px(Kazu0) - 20 - 35 -
                0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 15 + 20 +
                65 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) =
                ch_Teki1_1_Py(Kazu0) - 55 - 18 + 80 + 25 +
                65 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If

                End If

                ' The fixed offsets add up to x -40 and y +88, and the radius is 70. This is the
                ' only branch where an Rt1 term (3 * Rt1_3) is added to y.
                If Kazu0 = 34 Then

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) =
                ch_Teki1_1_Px(Kazu0) - 40 - 55 -
                0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 20 + 35 +
                70 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) =
                ch_Teki1_1_Py(Kazu0) - 20 - 21 - 30 + 3 * ch_Teki1_1_Rt1_3(Kazu0) +
                124 + 35 +
                70 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If

                End If

            End If

            ' These steps are set whether or not a scene branch matched. A row outside every range
            ' still goes live at its parked or earlier position.
            ch_Teki1_1_Hou_L_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Hou_L_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Hou_L_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_L_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ' stf is set to 1 and the bonbon fields are reset, so each newly placed shot starts in
            ' the same state.
            ch_Teki1_1_Hou_L_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Hou_L_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_L_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The active flag is set last. From here on Draw-style loops treat the slot as live,
            ' and Put will skip it until the flag is cleared back to 0.
            ch_Teki1_1_Hou_L_V1_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

#End Region

#Region " 振り向き左亜空間の敵登場パターン1(インナー2) "

    ''' <summary>
    ''' Releases column i of row Kazu0 when the row counter equals 3 * i. Column 0 comes out at
    ''' count 0, column 1 at 3, and column 19 at 57. The counter is not advanced here, and Put's
    ''' free-slot check makes repeat calls at the same count harmless.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Hou_L_V1_Val0_0_0(Kazu0 As Integer, i As Integer)
        If ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) = 3 * i Then
            PutTeki1_1_Hou_L_V1_Val0_0_0(Kazu0, i)
        End If
    End Sub

#End Region

#Region " 振り向き左亜空間の敵登場パターン5(インナー2) "

    ''' <summary>
    ''' Same as pattern 1, but with a step of 5. Column i is placed when the counter reaches 5 * i,
    ''' so the twenty columns come out at counts 0, 5, and so on up to 95, which spreads the shots
    ''' out more than pattern 1.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_Hou_L_V1_Val0_0_0(Kazu0 As Integer, i As Integer)
        If ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Hou_L_V1_Val0_0_0(Kazu0, i)
        End If
    End Sub

#End Region

End Class
