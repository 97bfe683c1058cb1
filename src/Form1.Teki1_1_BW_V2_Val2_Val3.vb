' Runs two 65-by-40 grids of enemy shots, where the row selects an entry of the ch_Teki1_1 arrays
' and columns 0-19 and 20-39 form mirrored left and right halves. The Val2 grid is moved, retired
' off screen, tested against the ch_Jiki1_1 hit box and drawn rotated onto a bitmap. The Val3 grid
' is cleared, filled in left/right pairs on a per-row frame counter, and has its heading turned by
' a per-shot tick count. m_Back_No picks which rows, offsets and images apply, and a shot is
' touched only while its active flag is 1.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form





    ''' <summary>
    ''' Only the Image of these two boxes is read here: the m_Back_No = 5 drawing stamps the first
    ''' for rows 10-13 and the second for rows 14-17.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs0_6_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt5_Sfs1_6_Val03 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Called once per frame: for each active Val2 shot it first lets the turning helper update the
    ''' heading, then steps the position, then retires the shot if it left the field, and finally
    ''' tests it against the ship.
    ''' </summary>
    Private Sub MoveTeki1_1_BW_V2_Val2_0_0()
        Dim ie0, ie1 As Integer

        ' Every row and column is scanned, but only slots whose active flag is exactly 1 are
        ' moved; all other values are left untouched.
        For ie0 = 0 To 64
            For ie1 = 0 To 39
                If (ch_Teki1_1_BW_V2_Val2_0_0_active(ie0, ie1) = 1) Then

                    ' パターンの移動 Start

                    If (m_Back_No = 2) Then

                        ' In each call below, columns 0-19 and 20-39 get mirrored arguments: 258
                        ' and 282 lie 12 degrees either side of 270, 250 and 290 lie 20 degrees
                        ' either side, and the two steps flip sign so the halves curve apart.
                        If (ie0 >= 45 And ie0 <= 48) Then
                            If (ie1 >= 0 And ie1 <= 19) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 258, -8.0, -0.9)
                            If (ie1 >= 20 And ie1 <= 39) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 282, 8.0, 0.9)
                        End If

                        If (ie0 = 53) Then
                            If (ie1 >= 0 And ie1 <= 19) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 250, -8.0, -0.9)
                            If (ie1 >= 20 And ie1 <= 39) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 290, 8.0, 0.9)
                        End If
                        ' For row 54 both halves get the positive steps, so both curve the same
                        ' way instead of mirroring.
                        If (ie0 = 54) Then
                            If (ie1 >= 0 And ie1 <= 19) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 250, 8.0, 0.9)
                            If (ie1 >= 20 And ie1 <= 39) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 290, 8.0, 0.9)
                        End If
                        ' Row 55 is the reverse of row 54: both halves get the negative steps.
                        If (ie0 = 55) Then
                            If (ie1 >= 0 And ie1 <= 19) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 250, -8.0, -0.9)
                            If (ie1 >= 20 And ie1 <= 39) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 290, -8.0, -0.9)
                        End If
                        If (ie0 = 56) Then
                            If (ie1 >= 0 And ie1 <= 19) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 258, -8.0, -0.9)
                            If (ie1 >= 20 And ie1 <= 39) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 282, 8.0, 0.9)
                        End If

                    End If


                    If (m_Back_No = 4) Then

                        ' With m_Back_No = 4 the mirrored pattern covers rows 0-4, 20 and 24, rows
                        ' 21 and 23 turn one way and row 22 the other.
                        If ((ie0 >= 0 And ie0 <= 4) Or ie0 = 20 Or ie0 = 24) Then
                            If (ie1 >= 0 And ie1 <= 19) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 250, -8.0, -0.9)
                            If (ie1 >= 20 And ie1 <= 39) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 290, 8.0, 0.9)
                        End If

                        If (ie0 = 21 Or ie0 = 23) Then
                            If (ie1 >= 0 And ie1 <= 19) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 250, 8.0, 0.9)
                            If (ie1 >= 20 And ie1 <= 39) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 290, 8.0, 0.9)
                        End If
                        If (ie0 = 22) Then
                            If (ie1 >= 0 And ie1 <= 19) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 250, -8.0, -0.9)
                            If (ie1 >= 20 And ie1 <= 39) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 290, -8.0, -0.9)
                        End If

                    End If


                    If (m_Back_No = 5) Then

                        ' With m_Back_No = 5 rows 10, 13, 14 and 17 mirror, while rows 11 and 15
                        ' and rows 12 and 16 turn in one shared direction.
                        If (ie0 = 10 Or ie0 = 13 Or ie0 = 14 Or ie0 = 17) Then
                            If (ie1 >= 0 And ie1 <= 19) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 250, -8.0, -0.9)
                            If (ie1 >= 20 And ie1 <= 39) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 290, 8.0, 0.9)
                        End If

                        If (ie0 = 11 Or ie0 = 15) Then
                            If (ie1 >= 0 And ie1 <= 19) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 250, 8.0, 0.9)
                            If (ie1 >= 20 And ie1 <= 39) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 290, 8.0, 0.9)
                        End If
                        If (ie0 = 12 Or ie0 = 16) Then
                            If (ie1 >= 0 And ie1 <= 19) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 250, -8.0, -0.9)
                            If (ie1 >= 20 And ie1 <= 39) Then Call Move_Ptn_No1_Teki1_1_BW_V2_Val2_0_0(ie0, ie1, 290, -8.0, -0.9)
                        End If

                    End If

                    ' パターンの移動 End

                    ch_Teki1_1_BW_V2_Val2_0_0_x(ie0, ie1) += (ch_Teki1_1_BW_V2_Val2_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_BW_V2_Val2_0_0_dr(ie0, ie1)))
                    ' The heading dr is in radians, and dx and dy scale its cosine and sine
                    ' separately. For example dr = 270 degrees gives cos = 0 and sin = -1, so with
                    ' dy = 14 the shot rises 14 px per frame and x stays put.
                    ch_Teki1_1_BW_V2_Val2_0_0_y(ie0, ie1) += (ch_Teki1_1_BW_V2_Val2_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_BW_V2_Val2_0_0_dr(ie0, ie1)))

                    ' A bullet is retired once it is more than 330 px past either side edge (the
                    ' right edge is B640 + WG * 2) or 60 px above the top or below B720.
                    If (ch_Teki1_1_BW_V2_Val2_0_0_x(ie0, ie1) <= -330.0 Or _
                        ch_Teki1_1_BW_V2_Val2_0_0_x(ie0, ie1) >= B640 + WG * 2 + 330 Or _
                        ch_Teki1_1_BW_V2_Val2_0_0_y(ie0, ie1) <= -60.0 Or _
                        ch_Teki1_1_BW_V2_Val2_0_0_y(ie0, ie1) >= B720 + 60) Then

                        ' The retired shot is parked at the same far-right spot and speeds that
                        ' InitTeki1_1_BW_V2_Val3_0_0 uses, so a freed slot looks like a never-used
                        ' one.
                        ch_Teki1_1_BW_V2_Val2_0_0_x(ie0, ie1) = B640 + 2550
                        ch_Teki1_1_BW_V2_Val2_0_0_y(ie0, ie1) = (B720 - 10) / 2.0
                        ch_Teki1_1_BW_V2_Val2_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_BW_V2_Val2_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_BW_V2_Val2_0_0_active(ie0, ie1) = 0
                    End If


                    ' A retired shot was just moved to B640 + 2550, so it still passes this x > 0
                    ' gate in the same pass.
                    If (ch_Teki1_1_BW_V2_Val2_0_0_x(ie0, ie1) > 0.0) Then
                        ' The test runs while the ship is active and not yet hit. BonBon is only
                        ' ever set to 1 here; clearing it is left to the caller.
                        If (ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0) Then
                            ' The hit box spans 30 px across (Px + 20 to Px + 50) and 40 px down
                            ' (Py + 30 to Py + 70), with both edges inclusive.
                            If (ch_Teki1_1_BW_V2_Val2_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_BW_V2_Val2_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_BW_V2_Val2_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_BW_V2_Val2_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70) Then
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
    ''' Draws every active Val2 shot onto CanvasWork as an image centred on the shot and turned to
    ''' its heading. Each shot gets its own Graphics and Matrix, and both are disposed before the
    ''' next shot.
    ''' </summary>
    Private Sub DrawTeki1_1_BW_V2_Val2_0_0(ByVal CanvasWork As Bitmap)
        Dim ie0, ie1 As Integer
        Dim g As Graphics
        Dim m As System.Drawing.Drawing2D.Matrix

        If (m_Back_No = 2) Then

            For ie0 = 45 To 48
                For ie1 = 0 To 39
                    If (ch_Teki1_1_BW_V2_Val2_0_0_active(ie0, ie1) = 1) Then
                        m = New System.Drawing.Drawing2D.Matrix()
                        ' The sprite is rotated about the shot's centre by the heading minus 90
                        ' degrees, which CInt rounds to whole degrees; a heading of 270 degrees
                        ' turns it 180 degrees. The transform must be set before DrawImage,
                        ' because it only affects drawing done afterwards.
                        m.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val2_0_0_dr(ie0, ie1) * 180.0 / Math.PI), New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(ie0, ie1))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' The destination rectangle starts half the sprite's size left of and
                        ' above the shot, 10 of 20 and 22 of 44 px, so the rotation point is the
                        ' sprite centre. The source rectangle takes the same size from the image's
                        ' top-left corner, so nothing is scaled.
                        g.DrawImage(PicSt2_Sfs0_8_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(ie0, ie1) - 10), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(ie0, ie1) - 22)), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next

            For ie0 = 53 To 56
                For ie1 = 0 To 39
                    If (ch_Teki1_1_BW_V2_Val2_0_0_active(ie0, ie1) = 1) Then
                        m = New System.Drawing.Drawing2D.Matrix()
                        m.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val2_0_0_dr(ie0, ie1) * 180.0 / Math.PI), New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(ie0, ie1))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' Rows 53-55 and row 56 use different sprites, 18x46 and 22x50, each
                        ' offset by half its size.
                        If (ie0 >= 53 And ie0 <= 55) Then g.DrawImage(PicSt2_Sfs1_7_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(ie0, ie1) - 9), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(ie0, ie1) - 23)), New Size(18, 46)), New Rectangle(New Point(0, 0), New Size(18, 46)), GraphicsUnit.Pixel)
                        If (ie0 = 56) Then g.DrawImage(PicSt2_Fbs1_12_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(ie0, ie1) - 11), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(ie0, ie1) - 25)), New Size(22, 50)), New Rectangle(New Point(0, 0), New Size(22, 50)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next

        End If


        If (m_Back_No = 4) Then

            ' With m_Back_No = 4 only rows 20-24 are drawn, all with one 16x40 sprite.
            For ie0 = 20 To 24
                For ie1 = 0 To 39
                    If (ch_Teki1_1_BW_V2_Val2_0_0_active(ie0, ie1) = 1) Then
                        m = New System.Drawing.Drawing2D.Matrix()
                        m.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val2_0_0_dr(ie0, ie1) * 180.0 / Math.PI), New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(ie0, ie1))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        g.DrawImage(PicSt4_Sfs0_4_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(ie0, ie1) - 8), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(ie0, ie1) - 20)), New Size(16, 40)), New Rectangle(New Point(0, 0), New Size(16, 40)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next

        End If


        If (m_Back_No = 5) Then

            For ie0 = 10 To 17
                For ie1 = 0 To 39
                    If (ch_Teki1_1_BW_V2_Val2_0_0_active(ie0, ie1) = 1) Then
                        m = New System.Drawing.Drawing2D.Matrix()
                        m.RotateAt(CInt(-90 + ch_Teki1_1_BW_V2_Val2_0_0_dr(ie0, ie1) * 180.0 / Math.PI), New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(ie0, ie1))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' Rows 10-13 and 14-17 differ only in sprite and height, 40 versus 44 px;
                        ' both are 18 px wide.
                        If (ie0 >= 10 And ie0 <= 13) Then g.DrawImage(PicSt5_Sfs0_6_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(ie0, ie1) - 9), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(ie0, ie1) - 20)), New Size(18, 40)), New Rectangle(New Point(0, 0), New Size(18, 40)), GraphicsUnit.Pixel)
                        If (ie0 >= 14 And ie0 <= 17) Then g.DrawImage(PicSt5_Sfs1_6_Val03.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val2_0_0_x(ie0, ie1) - 9), CInt(ch_Teki1_1_BW_V2_Val2_0_0_y(ie0, ie1) - 22)), New Size(18, 44)), New Rectangle(New Point(0, 0), New Size(18, 44)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next

        End If


    End Sub

    ''' <summary>
    ''' Puts every Val3 slot back into the parked, inactive state and zeroes each row's spawn
    ''' counter. The counter matters because SetTeki1_1_BW_V2_Val3_0_0 counts up from it.
    ''' </summary>
    Private Sub InitTeki1_1_BW_V2_Val3_0_0()
        Dim ie0, ie1 As Integer

        For ie0 = 0 To 64
            For ie1 = 0 To 39
                ch_Teki1_1_BW_V2_Val3_0_0_x(ie0, ie1) = B640 + 2550
                ch_Teki1_1_BW_V2_Val3_0_0_y(ie0, ie1) = (B720 - 10) / 2.0
                ch_Teki1_1_BW_V2_Val3_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val3_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val3_0_0_dr(ie0, ie1) = 0.0
                ch_Teki1_1_BW_V2_Val3_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val3_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val3_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val3_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val3_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_BW_V2_Val3_0_0_active(ie0, ie1) = 0
            Next
            ' Each row has one counter that all its 40 columns share.
            ch_Teki1_1_BW_V2_Val3_0_0_cnt(ie0) = 0
        Next

    End Sub

    ''' <summary>
    ''' Starts one Val3 shot at row Kazu0 and column Kazu1 relative to entry Kazu0 of the ch_Teki1_1
    ''' arrays. A slot that is still active is left alone, so a repeated call cannot restart a shot
    ''' in flight.
    ''' </summary>
    Private Sub PutTeki1_1_BW_V2_Val3_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If (ch_Teki1_1_BW_V2_Val3_0_0_active(Kazu0, Kazu1) = 0) Then

            If (m_Back_No = 2) Then
                If (Kazu0 >= 45 And Kazu0 <= 48) Then
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ' For rows 45-48 the constant parts come to Px - 41 on the left and Px +
                        ' 71 on the right, which mirrors about Px + 15. The ch_Teki1_1_Rt1 terms
                        ' push the two points outward by the same amount, and y is Py - 133 for
                        ' both.
                        ch_Teki1_1_BW_V2_Val3_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 13 - 28 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) - 7 * ch_Teki1_1_Rt1_4(Kazu0)
                        ch_Teki1_1_BW_V2_Val3_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 - 67
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_BW_V2_Val3_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 13 + 28 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 7 * ch_Teki1_1_Rt1_4(Kazu0) + 56
                        ch_Teki1_1_BW_V2_Val3_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 - 67
                    End If
                End If

                If (Kazu0 >= 53 And Kazu0 <= 55) Then
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ' For rows 53-55 the constants are Px - 61 on the left and Px + 91 on the
                        ' right, again mirrored about Px + 15. The Rt1_2 and Rt1_3 weights match
                        ' on both sides, and y is Py - 187.
                        ch_Teki1_1_BW_V2_Val3_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 18 - 33 - 1.4 * ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) - 10
                        ch_Teki1_1_BW_V2_Val3_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 - 26 - 114
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_BW_V2_Val3_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 18 + 33 + 1.4 * ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 10 + 66
                        ch_Teki1_1_BW_V2_Val3_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 - 26 - 114
                    End If
                End If

                If (Kazu0 = 56) Then
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ' For row 56 the constants are Px - 128 and Px + 158, mirrored about Px +
                        ' 15, and y is Py - 277.
                        ch_Teki1_1_BW_V2_Val3_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 32 - 47 - 2.8 * ch_Teki1_1_Rt1_2(Kazu0) - 2.0 * ch_Teki1_1_Rt1_3(Kazu0) - 49
                        ch_Teki1_1_BW_V2_Val3_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - 195
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_BW_V2_Val3_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 32 + 47 + 2.8 * ch_Teki1_1_Rt1_2(Kazu0) + 2.0 * ch_Teki1_1_Rt1_3(Kazu0) + 49 + 94
                        ch_Teki1_1_BW_V2_Val3_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - 195
                    End If
                End If
            End If

            If (m_Back_No = 5) Then
                If (Kazu0 >= 10 And Kazu0 <= 13) Then
                    If (Kazu1 >= 0 And Kazu1 <= 19) Then
                        ' With m_Back_No = 5, rows 10-13 use Px - 114 and Px + 144, mirrored about
                        ' Px + 15, and y is Py - 55. For any other m_Back_No or row, x and y keep
                        ' their previous values.
                        ch_Teki1_1_BW_V2_Val3_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.1 * ch_Teki1_1_Rt1_3(Kazu0) - 3.6 * ch_Teki1_1_Rt1_4(Kazu0) - 74 + 35 - 20
                        ch_Teki1_1_BW_V2_Val3_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 36 - 53 - 30 + 84
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 39) Then
                        ch_Teki1_1_BW_V2_Val3_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.1 * ch_Teki1_1_Rt1_3(Kazu0) + 3.6 * ch_Teki1_1_Rt1_4(Kazu0) + 74 + 35 + 20
                        ch_Teki1_1_BW_V2_Val3_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 36 - 53 - 30 + 84
                    End If
                End If
            End If

            ' Every valid column passes these range checks, so each new shot gets speed 14 on both
            ' axes.
            If (Kazu1 >= 0 And Kazu1 <= 39) Then
                ch_Teki1_1_BW_V2_Val3_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_BW_V2_Val3_0_0_dy(Kazu0, Kazu1) = 14
            End If
            If (Kazu1 >= 0 And Kazu1 <= 39) Then
                ' 4.71238898038469 is 3π/2, which is 270 degrees. Under the cosine and sine step
                ' this means straight up, until a turning helper overwrites it.
                ch_Teki1_1_BW_V2_Val3_0_0_dr(Kazu0, Kazu1) = 4.71238898038469
            End If
            ch_Teki1_1_BW_V2_Val3_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val3_0_0_acnt(Kazu0, Kazu1) = 0
            ' The shot's tick count drt starts at 0 here, so the first turning call sees drt = 1
            ' and loads the start angle.
            ch_Teki1_1_BW_V2_Val3_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_V2_Val3_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val3_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val3_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Fires the mirrored pair (i, 20 + i) on the frame when the row counter equals 5 * i, giving
    ''' one pair every 5 counts.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_BW_V2_Val3_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_BW_V2_Val3_0_0_cnt(Kazu0) = 5 * i) Then
            Call PutTeki1_1_BW_V2_Val3_0_0(Kazu0, i)
            Call PutTeki1_1_BW_V2_Val3_0_0(Kazu0, 20 + i)
        End If
    End Sub

    ''' <summary>
    ''' Same as the 5-count version but spaced every 4 counts, so pair i fires when the counter
    ''' equals 4 * i.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_BW_V2_Val3_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_BW_V2_Val3_0_0_cnt(Kazu0) = 4 * i) Then
            Call PutTeki1_1_BW_V2_Val3_0_0(Kazu0, i)
            Call PutTeki1_1_BW_V2_Val3_0_0(Kazu0, 20 + i)
        End If
    End Sub

    ''' <summary>
    ''' Per-frame spawn step for row Kazu0. It advances the row counter, lets each of the 20 column
    ''' pairs check whether its count has arrived, and wraps the counter for the rows that use this
    ''' pattern.
    ''' </summary>
    Private Sub SetTeki1_1_BW_V2_Val3_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer

        ' The counter is incremented before the checks, so starting from 0 the first value tested
        ' is 1.
        ch_Teki1_1_BW_V2_Val3_0_0_cnt(Kazu0) += 1

        If (m_Back_No = 2) Then
            If ((Kazu0 >= 45 And Kazu0 <= 48) Or (Kazu0 >= 53 And Kazu0 <= 56)) Then
                For i = 0 To 19
                    Call SetPtn5Teki1_1_BW_V2_Val3_0_0(Kazu0, i)
                Next
                ' The counter runs 1 to 76 and then returns to 0, so each 76-frame cycle fires the
                ' pairs i = 1 to 15 at counts 5, 10, ... 75. Counts 0 and 80-95 are not reached on
                ' this path. Rows outside these ranges are counted but never wrapped.
                If (ch_Teki1_1_BW_V2_Val3_0_0_cnt(Kazu0) >= 76) Then ch_Teki1_1_BW_V2_Val3_0_0_cnt(Kazu0) = 0
            End If
        End If


        If (m_Back_No = 5) Then
            If (Kazu0 >= 10 And Kazu0 <= 13) Then
                For i = 0 To 19
                    Call SetPtn5Teki1_1_BW_V2_Val3_0_0(Kazu0, i)
                Next
                If (ch_Teki1_1_BW_V2_Val3_0_0_cnt(Kazu0) >= 76) Then ch_Teki1_1_BW_V2_Val3_0_0_cnt(Kazu0) = 0
            End If
        End If


    End Sub

    ''' <summary>
    ''' Turns one Val3 shot's heading using its tick count drt, with all three arguments in degrees.
    ''' The start angle is KakuDo0, KakuDo1 is the turn per tick for a fast curve, and KakuDo2 is
    ''' the turn per tick for a slow drift.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_BW_V2_Val3_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

        ch_Teki1_1_BW_V2_Val3_0_0_drt(ie0, ie1) += 1
        ' Ticks 1-3 hold the heading at the start angle. For example, with KakuDo0 = 250 the
        ' heading is 250 degrees, or 4.363 radians.
        If (ch_Teki1_1_BW_V2_Val3_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_V2_Val3_0_0_drt(ie0, ie1) <= 3) Then ch_Teki1_1_BW_V2_Val3_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180.0
        ' Ticks 4-23 add 20 steps. With KakuDo1 = -8 that is -160 degrees, taking 250 to 90; the
        ' mirrored 290 with +8 reaches 450, which is also 90 degrees, i.e. straight down.
        If (ch_Teki1_1_BW_V2_Val3_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_V2_Val3_0_0_drt(ie0, ie1) <= 23) Then ch_Teki1_1_BW_V2_Val3_0_0_dr(ie0, ie1) += (KakuDo1 * Math.PI / 180.0)
        If (ch_Teki1_1_BW_V2_Val3_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_V2_Val3_0_0_drt(ie0, ie1) <= 400) Then ch_Teki1_1_BW_V2_Val3_0_0_dr(ie0, ie1) += (KakuDo2 * Math.PI / 180.0)
        ' Tick 401 changes no angle and only resets the count, so the next call loads the start
        ' angle again and the 400-tick pattern repeats.
        If (ch_Teki1_1_BW_V2_Val3_0_0_drt(ie0, ie1) >= 401) Then ch_Teki1_1_BW_V2_Val3_0_0_drt(ie0, ie1) = 0

    End Sub

End Class
