' Runs one family of enemy shots held in Form1 arrays indexed by enemy number (0 to 64) and shot
' slot (0 to 19), and also resets a second, 36-slot family. The set routine raises a per-enemy
' counter and hands all 20 slots of chosen enemies to pattern routines, depending on the
' background number m_Back_No. The move routine advances every active slot each call, parks and
' deactivates shots that leave the field, and raises the player's BonBon flag on contact. The draw
' routine paints active slots, but only for the enemies listed for backgrounds 2, 3 and 5. The
' init routine puts every slot of the second family into the same parked, inactive state the move
' routine uses.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '自キャラ１

    '敵１

    Private Sub SetTeki1_1_Hou_R_V1_Val1_0_0(ByVal Kazu0 As Integer)
        ' The counter rises on every call, for any enemy and any background, but is wrapped back
        ' to 0 only inside the three matched branches below.
        ch_Teki1_1_Hou_R_V1_Val1_0_0_cnt(Kazu0) += 1
        If m_Back_No = 2 Then
            ' And binds tighter than Or, so this matches enemies 33 to 36 or 45 to 48; e.g. Kazu0
            ' = 40 fails both ranges and no slot is handed to a pattern routine.
            If Kazu0 >= 33 And Kazu0 <= 36 Or Kazu0 >= 45 And Kazu0 <= 48 Then
                Dim n As Integer
                For n = 0 To 19
                    SetPtn5Teki1_1_Hou_R_V1_Val1_0_0(Kazu0, n)
                Next
                ' The counter is raised before the pattern calls and cleared after them, so once
                ' it has wrapped they run while it holds 1 to 95, and the cycle repeats every 95
                ' calls for this enemy.
                If ch_Teki1_1_Hou_R_V1_Val1_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Hou_R_V1_Val1_0_0_cnt(Kazu0) = 0
            End If
        End If
        If m_Back_No = 3 Then
            ' These enemy ranges match the ones the draw routine paints for each background, so a
            ' slot filled for an enemy outside them would move but not be drawn.
            If Kazu0 >= 5 And Kazu0 <= 9 Then
                Dim n As Integer
                For n = 0 To 19
                    SetPtn1Teki1_1_Hou_R_V1_Val1_0_0(Kazu0, n)
                Next
                If ch_Teki1_1_Hou_R_V1_Val1_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Hou_R_V1_Val1_0_0_cnt(Kazu0) = 0
            End If
        End If
        If m_Back_No = 5 Then
            If Kazu0 >= 14 And Kazu0 <= 17 Or Kazu0 = 34 Then
                Dim n As Integer
                For n = 0 To 19
                    SetPtn1Teki1_1_Hou_R_V1_Val1_0_0(Kazu0, n)
                Next
                If ch_Teki1_1_Hou_R_V1_Val1_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Hou_R_V1_Val1_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' All 65 × 20 slots are advanced whatever the background, so shots keep moving even for
    ''' enemies the current background does not draw.
    ''' </summary>
    Private Sub MoveTeki1_1_Hou_R_V1_Val1_0_0()
        Dim n As Integer
        For n = 0 To 64
            Dim i As Integer
            For i = 0 To 19

                '生存

                If ch_Teki1_1_Hou_R_V1_Val1_0_0_active(n, i) = 1 Then

                    '移動

                    ch_Teki1_1_Hou_R_V1_Val1_0_0_x(n, i) += ch_Teki1_1_Hou_R_V1_Val1_0_0_dx(n, i) * Cos(ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(n, i))
                    ' dx and dy are separate speeds for the cosine and sine parts of heading dr in
                    ' radians; e.g. dr = π/2 gives a pure y step of dy per call, and unequal dx
                    ' and dy stretch diagonal paths.
                    ch_Teki1_1_Hou_R_V1_Val1_0_0_y(n, i) += ch_Teki1_1_Hou_R_V1_Val1_0_0_dy(n, i) * Sin(ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(n, i))

                    '範囲確認

                    If _
                    ch_Teki1_1_Hou_R_V1_Val1_0_0_x(n, i) <= -130 Or ch_Teki1_1_Hou_R_V1_Val1_0_0_x(n, i) >= B640 + WG * 2 + 130 Or _
                    ch_Teki1_1_Hou_R_V1_Val1_0_0_y(n, i) <= -60 Or ch_Teki1_1_Hou_R_V1_Val1_0_0_y(n, i) >= B720 + 60 Then
                        ' Parks the shot far right of the play area at the same spot
                        ' InitTeki1_1_V36_Val0_0_0 uses; e.g. with B720 = 720 the y becomes 355.
                        ch_Teki1_1_Hou_R_V1_Val1_0_0_x(n, i) = B640 + 2550
                        ch_Teki1_1_Hou_R_V1_Val1_0_0_y(n, i) = (B720 - 10) / 2
                        ch_Teki1_1_Hou_R_V1_Val1_0_0_dx(n, i) = 0
                        ch_Teki1_1_Hou_R_V1_Val1_0_0_dy(n, i) = 0
                        ' Clearing active stops movement, drawing and hit tests from the next
                        ' call; the hit test below still runs on the parked position in this call.
                        ch_Teki1_1_Hou_R_V1_Val1_0_0_active(n, i) = 0
                    End If

                    If ch_Teki1_1_Hou_R_V1_Val1_0_0_x(n, i) > 0 Then
                        ' A hit is taken only while the player is active and BonBon is still 0, so
                        ' several shots striking in one call set the flag once.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is fixed relative to the player's Px, Py: x from Px+20
                            ' to Px+50 and y from Py+30 to Py+70, with no shot size added; e.g.
                            ' with Px = 100 a shot at x = 125 is inside horizontally.
                            If ch_Teki1_1_Hou_R_V1_Val1_0_0_x(n, i) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Hou_R_V1_Val1_0_0_x(n, i) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Hou_R_V1_Val1_0_0_y(n, i) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Hou_R_V1_Val1_0_0_y(n, i) <= ch_Jiki1_1_Py + 70 Then

                                    ' Only the flag is set; the shot itself stays active and keeps
                                    ' moving.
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
    ''' Each listed enemy range has its own bitmap and size; every active shot gets a fresh Graphics
    ''' on the same canvas with a transform that rotates about the shot's point, and both objects
    ''' are disposed right after its draw.
    ''' </summary>
    Private Sub DrawTeki1_1_Hou_R_V1_Val1_0_0(ByVal CanvasWork As Bitmap)

        '敵描写(方向)
        '楕円
        '敵石火矢1

        If m_Back_No = 2 Then

            For n = 33 To 36

                For i = 0 To 19

                    If ch_Teki1_1_Hou_R_V1_Val1_0_0_active(n, i) = 1 Then

                        Dim Matrix As New System.Drawing.Drawing2D.Matrix
                        ' The heading in radians becomes degrees minus 90, rounded to whole
                        ' degrees by CInt; e.g. dr = π/2 gives 0, so the bitmap is drawn unrotated
                        ' while the shot moves straight down for a positive dy.
                        Matrix.RotateAt(CInt(-90 + ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(n, i) * 180 / PI), New Point(ch_Teki1_1_Hou_R_V1_Val1_0_0_x(n, i), ch_Teki1_1_Hou_R_V1_Val1_0_0_y(n, i)))
                        Dim gr As Graphics = Graphics.FromImage(CanvasWork)
                        gr.Transform = Matrix

                        ' The destination rectangle is centred on the shot's point, 8 × 32 offset
                        ' by half each way, so the rotation pivots on the sprite's middle; the
                        ' source rectangle is the same size from the image's top-left, giving a
                        ' 1:1 copy.
                        gr.DrawImage(PicSt2_Hou0_5_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val1_0_0_x(n, i) - 4, ch_Teki1_1_Hou_R_V1_Val1_0_0_y(n, i) - 16), New Size(8, 32)), New Rectangle(New Point(0, 0), New Size(8, 32)), GraphicsUnit.Pixel)
                        gr.Dispose()
                        Matrix.Dispose()

                    End If

                Next

            Next

            For n = 45 To 48

                For i = 0 To 19

                    If ch_Teki1_1_Hou_R_V1_Val1_0_0_active(n, i) = 1 Then

                        Dim Matrix As New System.Drawing.Drawing2D.Matrix
                        Matrix.RotateAt(CInt(-90 + ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(n, i) * 180 / PI), New Point(ch_Teki1_1_Hou_R_V1_Val1_0_0_x(n, i), ch_Teki1_1_Hou_R_V1_Val1_0_0_y(n, i)))
                        Dim gr As Graphics = Graphics.FromImage(CanvasWork)
                        gr.Transform = Matrix

                        gr.DrawImage(PicSt2_Sfs0_11_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val1_0_0_x(n, i) - 14, ch_Teki1_1_Hou_R_V1_Val1_0_0_y(n, i) - 20), New Size(28, 40)), New Rectangle(New Point(0, 0), New Size(28, 40)), GraphicsUnit.Pixel)
                        gr.Dispose()
                        Matrix.Dispose()

                    End If

                Next

            Next

        End If

        If m_Back_No = 3 Then

            For n = 5 To 9

                For i = 0 To 19

                    If ch_Teki1_1_Hou_R_V1_Val1_0_0_active(n, i) = 1 Then

                        Dim Matrix As New System.Drawing.Drawing2D.Matrix
                        Matrix.RotateAt(CInt(-90 + ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(n, i) * 180 / PI), New Point(ch_Teki1_1_Hou_R_V1_Val1_0_0_x(n, i), ch_Teki1_1_Hou_R_V1_Val1_0_0_y(n, i)))
                        Dim gr As Graphics = Graphics.FromImage(CanvasWork)
                        gr.Transform = Matrix

                        gr.DrawImage(PicSt3_Hou0_5_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val1_0_0_x(n, i) - 7, ch_Teki1_1_Hou_R_V1_Val1_0_0_y(n, i) - 18), New Size(14, 36)), New Rectangle(New Point(0, 0), New Size(14, 36)), GraphicsUnit.Pixel)
                        gr.Dispose()
                        Matrix.Dispose()

                    End If

                Next

            Next

        End If

        If m_Back_No = 5 Then

            For n = 14 To 17

                For i = 0 To 19

                    If ch_Teki1_1_Hou_R_V1_Val1_0_0_active(n, i) = 1 Then

                        Dim Matrix As New System.Drawing.Drawing2D.Matrix
                        Matrix.RotateAt(CInt(-90 + ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(n, i) * 180 / PI), New Point(ch_Teki1_1_Hou_R_V1_Val1_0_0_x(n, i), ch_Teki1_1_Hou_R_V1_Val1_0_0_y(n, i)))
                        Dim gr As Graphics = Graphics.FromImage(CanvasWork)
                        gr.Transform = Matrix

                        ' This 50 × 52 box is centred horizontally but shifted up by 36, so the
                        ' pivot lies 36 px below the sprite top rather than at its middle.
                        gr.DrawImage(PicSt5_Sfs1_14_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val1_0_0_x(n, i) - 25, ch_Teki1_1_Hou_R_V1_Val1_0_0_y(n, i) - 36), New Size(50, 52)), New Rectangle(New Point(0, 0), New Size(50, 52)), GraphicsUnit.Pixel)
                        gr.Dispose()
                        Matrix.Dispose()

                    End If

                Next

            Next

            ' A one-value range keeps the same loop shape for the single enemy 34 on this
            ' background.
            For n = 34 To 34

                For i = 0 To 19

                    If ch_Teki1_1_Hou_R_V1_Val1_0_0_active(n, i) = 1 Then

                        Dim Matrix As New System.Drawing.Drawing2D.Matrix
                        Matrix.RotateAt(CInt(-90 + ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(n, i) * 180 / PI), New Point(ch_Teki1_1_Hou_R_V1_Val1_0_0_x(n, i), ch_Teki1_1_Hou_R_V1_Val1_0_0_y(n, i)))
                        Dim gr As Graphics = Graphics.FromImage(CanvasWork)
                        gr.Transform = Matrix

                        gr.DrawImage(PicSt5_Sfs3_9_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val1_0_0_x(n, i) - 23, ch_Teki1_1_Hou_R_V1_Val1_0_0_y(n, i) - 25), New Size(46, 50)), New Rectangle(New Point(0, 0), New Size(46, 50)), GraphicsUnit.Pixel)
                        gr.Dispose()
                        Matrix.Dispose()

                    End If

                Next

            Next

        End If

    End Sub

    '敵撃ち2_1

    Private Sub InitTeki1_1_V36_Val0_0_0()
        ' All 65 enemies × 36 slots are parked at the same spot the move routine uses for shots
        ' leaving the field, with speeds, heading, counts and flags zeroed and active cleared;
        ' this family has 36 slots per enemy, not 20.
        Dim n As Integer
        For n = 0 To 64
            Dim i As Integer
            For i = 0 To 35
                ch_Teki1_1_V36_Val0_0_0_x(n, i) = B640 + 2550
                ch_Teki1_1_V36_Val0_0_0_y(n, i) = (B720 - 10) / 2
                ch_Teki1_1_V36_Val0_0_0_dx(n, i) = 0
                ch_Teki1_1_V36_Val0_0_0_dy(n, i) = 0
                ch_Teki1_1_V36_Val0_0_0_dr(n, i) = 0 '弾方向
                ch_Teki1_1_V36_Val0_0_0_drt(n, i) = 0 '弾数
                ch_Teki1_1_V36_Val0_0_0_acnt(n, i) = 0
                ch_Teki1_1_V36_Val0_0_0_bonbon(n, i) = 0

                ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(n, i) = 0
                ch_Teki1_1_V36_Val0_0_0_active(n, i) = 0
            Next
            ' The per-enemy counter is reset once per enemy, after all of its slots.
            ch_Teki1_1_V36_Val0_0_0_cnt(n) = 0
        Next
    End Sub

End Class
