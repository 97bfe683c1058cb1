' Two sets of 65 by 40 shot slots live here, each slot indexed by a group row Kazu0 and a slot
' Kazu1, with slots 0–19 forming the left half and 20–39 the right half of each row. For the
' YW_V2_Val2 arrays, the move routine runs each active slot's pattern step, advances its position,
' parks it when it leaves the field and flags a hit on the Jiki1 ship; the draw routine paints the
' active slots of the rows tied to the current background number as rotated sprites. For the
' YW_BW_V2_Val0 arrays, Init parks every slot and clears the row counters, Put places one slot
' relative to its row's Teki1_1 position, and SetPtn5 spawns a mirrored left/right pair when the
' row counter reaches a multiple of 5. Both sets use the same parked point, B640 + 2550 by (B720 -
' 10) / 2.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called once per frame: for each active YW_V2_Val2 slot it applies the pattern step chosen by
    ''' background number and row, then moves the slot, parks it once it leaves the field, and
    ''' checks for a hit on the ship.
    ''' </summary>
    Private Sub MoveTeki1_1_YW_V2_Val2_0_0()

        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        ' The whole grid is walked whatever the background, so a row the pattern branches below do
        ' not name still moves in a straight line on its stored dx, dy and dr.
        For Kazu0 = 0 To 64
            For Kazu1 = 0 To 39
                If ch_Teki1_1_YW_V2_Val2_0_0_active(Kazu0, Kazu1) = 1 Then
                    ' In each branch the left-half and right-half calls are mirror pairs: an angle
                    ' of 180 + a on the left goes with 360 - a on the right, and the other two
                    ' arguments only flip sign. Example for rows 45–48: left gets 188, -5.5, -0.9
                    ' and right gets 352, 5.5, 0.9.
                    If m_Back_No = 2 Then
                        If Kazu0 >= 45 And Kazu0 <= 48 Then
                            If Kazu1 >= 0 And Kazu1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(
                                    Kazu0, Kazu1, 180 + 8, -4 - 1.5, -0.6 - 0.3)
                            End If
                            If Kazu1 >= 20 And Kazu1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(
                                    Kazu0, Kazu1, 360 - 8, 4 + 1.5, 0.6 + 0.3)
                            End If
                        End If
                        If Kazu0 >= 53 And Kazu0 <= 55 Then
                            If Kazu1 >= 0 And Kazu1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(
                                    Kazu0, Kazu1, 180 + 48, -4 - 3, -0.6 - 0.3)
                            End If
                            If Kazu1 >= 20 And Kazu1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(
                                    Kazu0, Kazu1, 360 - 48, 4 + 3, 0.6 + 0.3)
                            End If
                        End If
                        If Kazu0 = 56 Then
                            If Kazu1 >= 0 And Kazu1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(
                                    Kazu0, Kazu1, 180 + 10, -4 - 1.5, -0.6 - 0.6)
                            End If
                            If Kazu1 >= 20 And Kazu1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(
                                    Kazu0, Kazu1, 360 - 10, 4 + 1.5, 0.6 + 0.6)
                            End If
                        End If
                    End If
                    ' Background 4 uses single rows 25, 27 and 56. Only row 56 adds the row's
                    ' ch_Teki1_1_Rt1_10 value to both angles, so that pair turns together with
                    ' that value and is no longer a mirror image once it is non-zero.
                    If m_Back_No = 4 Then
                        If Kazu0 = 25 Then
                            If Kazu1 >= 0 And Kazu1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(
                                    Kazu0, Kazu1, 180 + 10, -4 - 1.5, -0.6 - 0.6)
                            End If
                            If Kazu1 >= 20 And Kazu1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(
                                    Kazu0, Kazu1, 360 - 10, 4 + 1.5, 0.6 + 0.6)
                            End If
                        End If
                        If Kazu0 = 27 Then
                            If Kazu1 >= 0 And Kazu1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(
                                    Kazu0, Kazu1, 180 + 48, -4 - 3, -0.6 - 0.3)
                            End If
                            If Kazu1 >= 20 And Kazu1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(
                                    Kazu0, Kazu1, 360 - 48, 4 + 3, 0.6 + 0.3)
                            End If
                        End If
                        If Kazu0 = 56 Then
                            If Kazu1 >= 0 And Kazu1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(
                                    Kazu0, Kazu1, 180 + 10 + ch_Teki1_1_Rt1_10(Kazu0), -4 - 1.5, -0.6 - 0.6)
                            End If
                            If Kazu1 >= 20 And Kazu1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(
                                    Kazu0, Kazu1, 360 - 10 + ch_Teki1_1_Rt1_10(Kazu0), 4 + 1.5, 0.6 + 0.6)
                            End If
                        End If
                    End If
                    If m_Back_No = 5 Then
                        If Kazu0 = 33 Then
                            If Kazu1 >= 0 And Kazu1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(
                                    Kazu0, Kazu1, 180 + 8, -4 - 1.5, -0.6 - 0.3)
                            End If
                            If Kazu1 >= 20 And Kazu1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(
                                    Kazu0, Kazu1, 360 - 8, 4 + 1.5, 0.6 + 0.3)
                            End If
                        End If
                        ' Row 56 under background 5 pairs 180 - 16 = 164 with 16 rather than 180 +
                        ' a with 360 - a; cos(164°) = -cos(16°) while sin(164°) = sin(16°), so the
                        ' halves still mirror left and right.
                        If Kazu0 = 56 Then
                            If Kazu1 >= 0 And Kazu1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(
                                    Kazu0, Kazu1, 180 - 16, -4 - 1.5, -0.6 - 0.3)
                            End If
                            If Kazu1 >= 20 And Kazu1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_YW_V2_Val2_0_0(
                                    Kazu0, Kazu1, 16, 4 + 1.5, 0.6 + 0.3)
                            End If
                        End If
                    End If
                    ' The pattern call has already run, so this step uses dx, dy and dr as they
                    ' stand after it. dx scales only the cosine and dy only the sine, and dr is in
                    ' radians. Example: dr = 3π/2 with dx = dy = 14 gives cos = 0 and sin = -1, so
                    ' x stays put and y drops by 14 each frame.
                    ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_YW_V2_Val2_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_YW_V2_Val2_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_YW_V2_Val2_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_YW_V2_Val2_0_0_dr(Kazu0, Kazu1))
                    ' The field allows 330 units beyond each side horizontally, the right edge
                    ' being B640 + WG * 2, and 60 units above and below the B720 height. A slot on
                    ' or past any of these limits is parked.
                    If ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) <= -330 Or
                       ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) >= B640 + WG * 2 + 330 Or
                       ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) <= -60 + 0 Or
                       ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) >= B720 + 60 - 0 Then
                        ' Parking moves the slot to the common far-off point, stops it and clears
                        ' active, so the outer active test skips it from the next frame on.
                        ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) = B640 + 2550
                        ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) = (B720 - 10) / 2
                        ch_Teki1_1_YW_V2_Val2_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_YW_V2_Val2_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_YW_V2_Val2_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    'Jiki1
                    If ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' The box test runs only when the ship is active and BonBon is still 0.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 30 wide and 40 tall, offset from the ship's Px, Py by
                            ' 20–50 in x and 30–70 in y. A shot at Px + 35, Py + 50 is inside it.
                            If ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20 And
                               ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30 And
                                   ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70 Then
                                    ' Once BonBon is 1, the guard above skips the box test for
                                    ' every remaining slot in this frame and in later ones.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next Kazu1
        Next Kazu0
    End Sub

    ''' <summary>
    ''' Paints the active YW_V2_Val2 slots onto CanvasWork. The rows walked and the image used both
    ''' depend on m_Back_No, and these rows match the rows that the move routine gives pattern steps
    ''' to.
    ''' </summary>
    Private Sub DrawTeki1_1_YW_V2_Val2_0_0(CanvasWork As Bitmap)

        Dim Kazu0 As Integer
        Dim Kazu1 As Integer
        Dim imgBitmapWork As Graphics
        Dim mxWork As Drawing2D.Matrix

        ' Under background 2, rows 45–48 use one sprite. Rows 53–56 are walked in a second loop
        ' that picks the sprite per row.
        If m_Back_No = 2 Then
            Kazu0 = 45
            Do
                For Kazu1 = 0 To 39
                    If ch_Teki1_1_YW_V2_Val2_0_0_active(Kazu0, Kazu1) = 1 Then
                        mxWork = New Drawing2D.Matrix()
                        ' dr is turned from radians into degrees, then offset by -90 below.
                        ' Example: dr = π/2 gives r1 = 90 and a rotation of 0, so the image is
                        ' drawn as stored; dr = 3π/2 gives 270 and a half turn.
                        Dim r1 = ch_Teki1_1_YW_V2_Val2_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI
                        Dim p1 = New Point(ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1), ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1))
                        ' CInt rounds the angle to whole degrees, and the Point built above rounds
                        ' x and y to whole pixels. The sprite therefore turns about its own
                        ' rounded centre.
                        mxWork.RotateAt(CInt(-90 + r1), p1)
                        ' A new Graphics is made for each sprite because each one needs its own
                        ' rotation in Transform. Both it and the matrix are disposed before the
                        ' next slot.
                        imgBitmapWork = Graphics.FromImage(CanvasWork)
                        imgBitmapWork.Transform = mxWork
                        ' The destination rectangle is centred on x, y using half-widths 10 and
                        ' 22. The source is the same 20 by 44 region from the image's top-left
                        ' corner, so the copy is unscaled.
                        imgBitmapWork.DrawImage(
                            PicSt2_Sfs0_6_Val02.Image,
                            New Rectangle(
                                New Point(ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) - 10, ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) - 22),
                                New Size(10 + 10, 22 + 22)),
                            New Rectangle(New Point(0, 0), New Size(10 + 10, 22 + 22)),
                            GraphicsUnit.Pixel)
                        imgBitmapWork.Dispose()
                        mxWork.Dispose()
                    End If
                Next Kazu1
                Kazu0 += 1
            Loop Until Kazu0 > 48
            ' Rows 53 to 56 share one loop: rows 53–55 get a 16 by 48 sprite and row 56 a 24 by 48
            ' one. Any other row would create and dispose a Graphics but draw nothing.
            Kazu0 = 53
            Do
                For Kazu1 = 0 To 39
                    If ch_Teki1_1_YW_V2_Val2_0_0_active(Kazu0, Kazu1) = 1 Then
                        mxWork = New Drawing2D.Matrix()
                        Dim r1 = ch_Teki1_1_YW_V2_Val2_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI
                        Dim p1 = New Point(ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1), ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1))
                        mxWork.RotateAt(CInt(-90 + r1), p1)
                        imgBitmapWork = Graphics.FromImage(CanvasWork)
                        imgBitmapWork.Transform = mxWork
                        If Kazu0 >= 53 And Kazu0 <= 55 Then
                            imgBitmapWork.DrawImage(
                                PicSt2_Sfs1_5_Val01.Image,
                                New Rectangle(
                                    New Point(ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) - 8, ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) - 24),
                                    New Size(8 + 8, 24 + 24)),
                                New Rectangle(New Point(0, 0), New Size(8 + 8, 24 + 24)),
                                GraphicsUnit.Pixel)
                        End If
                        If Kazu0 = 56 Then
                            imgBitmapWork.DrawImage(
                                PicSt2_Fbs1_6_Val00.Image,
                                New Rectangle(
                                    New Point(ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) - 12, ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) - 24),
                                    New Size(12 + 12, 24 + 24)),
                                New Rectangle(New Point(0, 0), New Size(12 + 12, 24 + 24)),
                                GraphicsUnit.Pixel)
                        End If
                        imgBitmapWork.Dispose()
                        mxWork.Dispose()
                    End If
                Next Kazu1
                Kazu0 += 1
            Loop Until Kazu0 > 56
        End If 'If m_Back_No = 2 Then

        ' Each Do loop here starts and ends on the same row (25, 27, then 56), so each runs
        ' exactly once, and each row has its own image and half-size.
        If m_Back_No = 4 Then
            Kazu0 = 25
            Do
                For Kazu1 = 0 To 39
                    If ch_Teki1_1_YW_V2_Val2_0_0_active(Kazu0, Kazu1) = 1 Then
                        mxWork = New Drawing2D.Matrix()
                        Dim r1 = ch_Teki1_1_YW_V2_Val2_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI
                        Dim p1 = New Point(ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1), ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1))
                        mxWork.RotateAt(CInt(-90 + r1), p1)
                        imgBitmapWork = Graphics.FromImage(CanvasWork)
                        imgBitmapWork.Transform = mxWork
                        imgBitmapWork.DrawImage(
                            PicSt4_Sfs1_3_Val01.Image,
                            New Rectangle(
                                New Point(ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) - 8, ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) - 19),
                                New Size(8 + 8, 19 + 19)),
                            New Rectangle(New Point(0, 0), New Size(8 + 8, 19 + 19)),
                            GraphicsUnit.Pixel)
                        imgBitmapWork.Dispose()
                        mxWork.Dispose()
                    End If
                Next Kazu1
                Kazu0 += 1
            Loop Until Kazu0 > 25
            Kazu0 = 27
            Do
                For Kazu1 = 0 To 39
                    If ch_Teki1_1_YW_V2_Val2_0_0_active(Kazu0, Kazu1) = 1 Then
                        mxWork = New Drawing2D.Matrix()
                        Dim r1 = ch_Teki1_1_YW_V2_Val2_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI
                        Dim p1 = New Point(ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1), ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1))
                        mxWork.RotateAt(CInt(-90 + r1), p1)
                        imgBitmapWork = Graphics.FromImage(CanvasWork)
                        imgBitmapWork.Transform = mxWork
                        imgBitmapWork.DrawImage(
                            PicSt4_Sfs3_4_Val02.Image,
                            New Rectangle(
                                New Point(ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) - 7, ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) - 19),
                                New Size(7 + 7, 19 + 19)),
                            New Rectangle(New Point(0, 0), New Size(7 + 7, 19 + 19)),
                            GraphicsUnit.Pixel)
                        imgBitmapWork.Dispose()
                        mxWork.Dispose()
                    End If
                Next Kazu1
                Kazu0 += 1
            Loop Until Kazu0 > 27
            Kazu0 = 56
            Do
                For Kazu1 = 0 To 39
                    If ch_Teki1_1_YW_V2_Val2_0_0_active(Kazu0, Kazu1) = 1 Then
                        mxWork = New Drawing2D.Matrix()
                        Dim r1 = ch_Teki1_1_YW_V2_Val2_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI
                        Dim p1 = New Point(ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1), ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1))
                        mxWork.RotateAt(CInt(-90 + r1), p1)
                        imgBitmapWork = Graphics.FromImage(CanvasWork)
                        imgBitmapWork.Transform = mxWork
                        imgBitmapWork.DrawImage(
                            PicSt4_Fbs3_4_Val00.Image,
                            New Rectangle(
                                New Point(ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) - 9, ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) - 27),
                                New Size(9 + 9, 27 + 27)),
                            New Rectangle(New Point(0, 0), New Size(9 + 9, 27 + 27)),
                            GraphicsUnit.Pixel)
                        imgBitmapWork.Dispose()
                        mxWork.Dispose()
                    End If
                Next Kazu1
                Kazu0 += 1
            Loop Until Kazu0 > 56
        End If 'If m_Back_No = 4 Then

        ' Background 5 draws only rows 33 and 56, again with one single-pass loop per row.
        If m_Back_No = 5 Then
            Kazu0 = 33
            Do
                For Kazu1 = 0 To 39
                    If ch_Teki1_1_YW_V2_Val2_0_0_active(Kazu0, Kazu1) = 1 Then
                        mxWork = New Drawing2D.Matrix()
                        Dim r1 = ch_Teki1_1_YW_V2_Val2_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI
                        Dim p1 = New Point(ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1), ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1))
                        mxWork.RotateAt(CInt(-90 + r1), p1)
                        imgBitmapWork = Graphics.FromImage(CanvasWork)
                        imgBitmapWork.Transform = mxWork
                        imgBitmapWork.DrawImage(
                            PicSt5_Sfs2_6_Val02.Image,
                            New Rectangle(
                                New Point(ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) - 13, ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) - 22),
                                New Size(13 + 13, 22 + 22)),
                            New Rectangle(New Point(0, 0), New Size(13 + 13, 22 + 22)),
                            GraphicsUnit.Pixel)
                        imgBitmapWork.Dispose()
                        mxWork.Dispose()
                    End If
                Next Kazu1
                Kazu0 += 1
            Loop Until Kazu0 > 33
            Kazu0 = 56
            Do
                For Kazu1 = 0 To 39
                    If ch_Teki1_1_YW_V2_Val2_0_0_active(Kazu0, Kazu1) = 1 Then
                        mxWork = New Drawing2D.Matrix()
                        Dim r1 = ch_Teki1_1_YW_V2_Val2_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI
                        Dim p1 = New Point(ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1), ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1))
                        mxWork.RotateAt(CInt(-90 + r1), p1)
                        imgBitmapWork = Graphics.FromImage(CanvasWork)
                        imgBitmapWork.Transform = mxWork
                        imgBitmapWork.DrawImage(
                            PicSt5_Fbs4_8_Val00.Image,
                            New Rectangle(
                                New Point(ch_Teki1_1_YW_V2_Val2_0_0_x(Kazu0, Kazu1) - 13, ch_Teki1_1_YW_V2_Val2_0_0_y(Kazu0, Kazu1) - 28),
                                New Size(13 + 13, 28 + 28)),
                            New Rectangle(New Point(0, 0), New Size(13 + 13, 28 + 28)),
                            GraphicsUnit.Pixel)
                        imgBitmapWork.Dispose()
                        mxWork.Dispose()
                    End If
                Next Kazu1
                Kazu0 += 1
            Loop Until Kazu0 > 56
        End If 'If m_Back_No = 5 Then

    End Sub

    ''' <summary>
    ''' Resets every one of the 65 by 40 YW_BW_V2_Val0 slots to the parked, stopped and inactive
    ''' state, and zeroes each row's spawn counter. It must run before Put, which only fills slots
    ''' whose active flag is 0.
    ''' </summary>
    Private Sub InitTeki1_1_YW_BW_V2_Val0_0_0()

        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        For Kazu0 = 0 To 64
            For Kazu1 = 0 To 39
                ' This is the same far-off parked point the move routine uses, so a slot that is
                ' never placed sits well outside the field limits.
                ch_Teki1_1_YW_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = B640 + 2550
                ch_Teki1_1_YW_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = (B720 - 10) / 2
                ch_Teki1_1_YW_BW_V2_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_YW_BW_V2_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next Kazu1
            ' The per-row counter is what SetPtn5 compares against; nothing in this file
            ' increments it.
            ch_Teki1_1_YW_BW_V2_Val0_0_0_cnt(Kazu0) = 0
        Next Kazu0
    End Sub

    ''' <summary>
    ''' Places one YW_BW_V2_Val0 slot next to row Kazu0's Teki1_1 position and arms it. The position
    ''' comes from the background number and the slot half; after that, speed 14, heading 270° and
    ''' the flags are set the same way for every slot.
    ''' </summary>
    Private Sub PutTeki1_1_YW_BW_V2_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)
        ' A slot that is already active is left alone, so a spawn aimed at a busy slot is dropped.
        If ch_Teki1_1_YW_BW_V2_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' Background 1 rows 28–32 place the left and right shots symmetrically about Px + 15
            ' when the Rt values are 0. Example: left x = Px - 55 - 70 + 140 + 70·cos 195° ≈ Px -
            ' 52.6, right x ≈ Px + 82.6, and both y ≈ Py - 30 - 18.1. A non-zero Rt1_10 turns both
            ' angles the same way.
            If m_Back_No = 1 Then
                If Kazu0 >= 28 And Kazu0 <= 32 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 - 70 - 0.2 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) - 0.9 * ch_Teki1_1_Rt1_4(Kazu0) + 70 * 2 + 70 * Math.Cos((180 + 15 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 34 - 16 + 25 + 70 * Math.Sin((180 + 15 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 70 + 0.2 * ch_Teki1_1_Rt1_2(Kazu0) + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 0.9 * ch_Teki1_1_Rt1_4(Kazu0) + 70 * Math.Cos((360 - 15 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 34 - 16 + 25 + 70 * Math.Sin((360 - 15 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                End If
                ' Row 56 uses radius 120 around a base of Px + 15 and Py - 76. Example with the Rt
                ' values at 0: left ≈ (Px - 103.2, Py - 96.8) and right ≈ (Px + 133.2, Py - 96.8).
                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 - 120 - 2 * ch_Teki1_1_Rt1_2(Kazu0) - 1 * ch_Teki1_1_Rt1_3(Kazu0) + 240 + 120 * Math.Cos((180 + 10 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 32 - 22 - 47 + 40 + 120 * Math.Sin((180 + 10 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 + 120 + 2 * ch_Teki1_1_Rt1_2(Kazu0) + 1 * ch_Teki1_1_Rt1_3(Kazu0) + 120 * Math.Cos((360 - 10 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 32 - 22 - 47 + 40 + 120 * Math.Sin((360 - 10 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                End If
            End If
            ' Under background 2, rows 45–48 have no circle term. The fixed parts give Px - 71 for
            ' the left and Px + 101 for the right, again centred on Px + 15, with the Rt1_2–4
            ' terms pushing them apart, and y = Py - 17 for both.
            If m_Back_No = 2 Then
                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) - 3.5 * ch_Teki1_1_Rt1_4(Kazu0) - 46 + 240 * 2 / 3
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 3.5 * ch_Teki1_1_Rt1_4(Kazu0) + 46 + 40
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35
                    End If
                End If
                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 - 120 - 2.8 * ch_Teki1_1_Rt1_2(Kazu0) - 2.0 * ch_Teki1_1_Rt1_3(Kazu0) + 120 * 2 + 120 * Math.Cos((180 + 10 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 + 45 + 120 * Math.Sin((180 + 10 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 + 120 + 2.8 * ch_Teki1_1_Rt1_2(Kazu0) + 2.0 * ch_Teki1_1_Rt1_3(Kazu0) + 120 * Math.Cos((360 - 10 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 + 45 + 120 * Math.Sin((360 - 10 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                End If
            End If
            ' Background 5 row 33 gives Px - 8 and Px + 38 before the Rt terms, both at y = Py -
            ' 138.
            If m_Back_No = 5 Then
                If Kazu0 = 33 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 - 45 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 5 * ch_Teki1_1_Rt1_3(Kazu0) + 45 + 22
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 - 65
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 + 45 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 5 * ch_Teki1_1_Rt1_3(Kazu0) + 45 - 22
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 - 65
                    End If
                End If
                ' Here x uses radius 177 while y uses 120, so the spawn points lie on an ellipse
                ' around Px + 15 and Py - 68.
                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 - 120 - 1.1 * ch_Teki1_1_Rt1_2(Kazu0) - 3.4 * ch_Teki1_1_Rt1_3(Kazu0) - 2.6 * ch_Teki1_1_Rt1_4(Kazu0) + 240 + 177 * Math.Cos((180 + 10 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 24 - 84 + 15 + 45 + 120 * Math.Sin((180 + 10 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 105 + 120 + 1.1 * ch_Teki1_1_Rt1_2(Kazu0) + 3.4 * ch_Teki1_1_Rt1_3(Kazu0) + 2.6 * ch_Teki1_1_Rt1_4(Kazu0) + 177 * Math.Cos((360 - 10 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_YW_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 24 - 84 + 15 + 45 + 120 * Math.Sin((360 - 10 + ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    End If
                End If
            End If
            ' Any background or row not matched above leaves x and y as they were, for example the
            ' parked point set by Init, but the slot is still armed below.
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_YW_BW_V2_Val0_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_YW_BW_V2_Val0_0_0_dy(Kazu0, Kazu1) = 14
            End If
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ' The heading is 270° in radians (3π/2); under the move step used for the other
                ' slot set this means zero x motion and y falling by dy each frame.
                ch_Teki1_1_YW_BW_V2_Val0_0_0_dr(Kazu0, Kazu1) = (180 + 90) * Math.PI / 180
            End If
            ch_Teki1_1_YW_BW_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_YW_BW_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_YW_BW_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' active is set last, after all other fields have their starting values.
            ch_Teki1_1_YW_BW_V2_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Spawns a mirrored pair on step i: left slot i and right slot 20 + i, when row Kazu0's
    ''' counter equals 5·i. Example: i = 3 fires at counter 15 and fills slots 3 and 23. Keeping i
    ''' between 0 and 19 keeps both slots inside their halves.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_YW_BW_V2_Val0_0_0(Kazu0 As Integer, i As Integer)
        If ch_Teki1_1_YW_BW_V2_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_YW_BW_V2_Val0_0_0(Kazu0, 0 + i)
            PutTeki1_1_YW_BW_V2_Val0_0_0(Kazu0, 20 + i)
        End If
    End Sub

End Class
