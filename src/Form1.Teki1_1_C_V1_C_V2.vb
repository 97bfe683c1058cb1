' Runs one family of enemy shots whose state lives in Form1's shared arrays, indexed by (kind,
' slot). MoveTeki1_1_C_V1_Val0_0_0 advances each active V1 shot along its heading, parks it once
' it leaves the padded play area, and sets the ship's hit flag when a shot lies inside a box
' offset from the ship's position. DrawTeki1_1_C_V1_Val0_0_0 reads the same x, y, dr and active
' arrays and draws the active shots onto a caller's bitmap. It picks the kind ranges by stage
' number m_Back_No and the sprite by kind, rotating each sprite to its heading.
' InitTeki1_1_C_V2_Val0_0_0 puts every V2 slot into the same parked, zero-speed, inactive state
' and clears each kind's counter.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sprite for stage 5 shot kinds 10 to 13, drawn at 8 by 36 pixels.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs0_0_Val00 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Sprite for stage 5 shot kind 33, drawn at 10 by 36 pixels.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs2_0_Val00 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Walks kinds 0 to 64 and slots 0 to 19, so the V1 arrays must cover at least those bounds.
    ''' Slots with active other than 1 are skipped entirely, which is why parking a slot also clears
    ''' active.
    ''' </summary>
    Private Sub MoveTeki1_1_C_V1_Val0_0_0()
        Dim Num1 As Integer
        Dim Num2 As Integer
        For Num1 = 0 To 64
            For Num2 = 0 To 19
                If ch_Teki1_1_C_V1_Val0_0_0_active(Num1, Num2) = 1 Then
                    ' dr is an angle in radians, and dx and dy scale its cosine and sine
                    ' separately. With dx = dy = 4 and dr = π/2, x gains 4 × cos(π/2) ≈ 0 and y
                    ' gains 4, so the shot moves straight down the screen. Equal dx and dy give a
                    ' constant speed of that size in any direction.
                    ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) += (ch_Teki1_1_C_V1_Val0_0_0_dx(Num1, Num2) * Math.Cos(ch_Teki1_1_C_V1_Val0_0_0_dr(Num1, Num2)))
                    ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) += (ch_Teki1_1_C_V1_Val0_0_0_dy(Num1, Num2) * Math.Sin(ch_Teki1_1_C_V1_Val0_0_0_dr(Num1, Num2)))
                    ' The margins let shots travel past the visible edges before removal: 130 on
                    ' x, where the right limit is B640 + 2 * WG + 130, and 60 on y.
                    If (ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) <= -130) Or (ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) >= B640 + WG * 2 + 130) Or (ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) <= -60) Or (ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) >= B720 + 60) Then
                        ' Parked slots sit at B640 + 2550 with zero speed, and dr is left
                        ' unchanged. InitTeki1_1_C_V2_Val0_0_0 uses the same park position.
                        ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) = B640 + 2550
                        ' This is floating division into a Double, so an odd B720 leaves a half.
                        ' B720 = 720 gives 355.
                        ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) = (B720 - 10) / 2
                        ' Zero speed, together with active = 0 below, keeps the parked shot still
                        ' until another routine sets it up again.
                        ch_Teki1_1_C_V1_Val0_0_0_dx(Num1, Num2) = 0
                        ch_Teki1_1_C_V1_Val0_0_0_dy(Num1, Num2) = 0
                        ch_Teki1_1_C_V1_Val0_0_0_active(Num1, Num2) = 0
                    End If

                    ' Shots at x ≤ 0, including those in the left margin, are never tested against
                    ' the ship.
                    If ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) > 0 Then
                        ' Testing runs only while the ship is active and not yet hit.
                        If (ch_Jiki1_1_Active = 1) And (ch_Jiki1_1_BonBon = 0) Then
                            ' The hit box spans x from Px + 20 to Px + 50 and y from Py + 30 to Py
                            ' + 70, inclusive, so it is 30 wide and 40 tall. With Px = 100 and Py
                            ' = 500, a shot at (130, 560) hits.
                            If (ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) >= ch_Jiki1_1_Px + 20) And (ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) >= ch_Jiki1_1_Py + 30) And (ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) <= ch_Jiki1_1_Py + 70) Then
                                    ' Only the ship's flag changes, and the shot stays active.
                                    ' Because BonBon is now nonzero, no later shot in this pass
                                    ' can score another hit.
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
    ''' Draws only for stage numbers 1 to 5; any other m_Back_No draws nothing. Each active shot
    ''' gets its own Graphics on CanvasWork and its own rotation matrix, and both are disposed
    ''' before the next shot. Kinds outside the ranges listed for the current stage are never drawn,
    ''' even when active.
    ''' </summary>
    Private Sub DrawTeki1_1_C_V1_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim Num1 As Integer
        Dim Num2 As Integer
        Dim myMatrix As Drawing2D.Matrix
        Dim g As Graphics

        ' Stage 1 draws kinds 0 to 27 and 33 to 54. Kinds 28 to 32 are skipped.
        If m_Back_No = 1 Then
            For Num1 = 0 To 27
                For Num2 = 0 To 19
                    If ch_Teki1_1_C_V1_Val0_0_0_active(Num1, Num2) = 1 Then
                        myMatrix = New Drawing2D.Matrix
                        ' Converts dr from radians to degrees and subtracts 90, and CInt rounds
                        ' the result to a whole degree. A shot heading straight down (dr = π/2)
                        ' gives 0 and draws unrotated; dr = π gives 90. The pivot is the shot's
                        ' centre, so the sprite turns in place.
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_C_V1_Val0_0_0_dr(Num1, Num2) * 180 / Math.PI), New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2), ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix

                        If (Num1 >= 0) And (Num1 <= 2) Then
                            ' The destination rectangle is moved back by half the 28 by 30 size,
                            ' so the image is centred on (x, y). The source rectangle takes the
                            ' same size from the image's top-left corner, so the sprite is drawn
                            ' unscaled.
                            g.DrawImage(Me.PicZak1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) - 14, ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) - 15), New Size(28, 30)), New Rectangle(New Point(0, 0), New Size(28, 30)), GraphicsUnit.Pixel)
                        End If

                        ' Kinds 3 to 11 and 16 to 21 share one 22 by 36 sprite.
                        If ((Num1 >= 3) And (Num1 <= 11)) Or ((Num1 >= 16) And (Num1 <= 21)) Then
                            g.DrawImage(Me.PicSt1_Sfs0_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) - 11, ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) - 18), New Size(22, 36)), New Rectangle(New Point(0, 0), New Size(22, 36)), GraphicsUnit.Pixel)
                        End If

                        ' Kinds 12 to 15 and 22 to 27 share a narrow 10 by 32 sprite.
                        If ((Num1 >= 12) And (Num1 <= 15)) Or ((Num1 >= 22) And (Num1 <= 27)) Then
                            g.DrawImage(Me.PicSt1_Sfs0_0_Val02.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) - 5, ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) - 16), New Size(10, 32)), New Rectangle(New Point(0, 0), New Size(10, 32)), GraphicsUnit.Pixel)
                        End If
                        ' Disposing here releases the Graphics created for this one shot; a new
                        ' one is made for each active slot.
                        g.Dispose()
                        myMatrix.Dispose()

                    End If
                Next
            Next

            ' Second stage 1 range: kinds 33 to 37, 38, and 39 to 54 each get their own sprite.
            For Num1 = 33 To 54
                For Num2 = 0 To 19
                    If ch_Teki1_1_C_V1_Val0_0_0_active(Num1, Num2) = 1 Then
                        myMatrix = New Drawing2D.Matrix
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_C_V1_Val0_0_0_dr(Num1, Num2) * 180 / Math.PI), New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2), ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix

                        If (Num1 >= 33) And (Num1 <= 37) Then
                            g.DrawImage(Me.PicSt1_Sfs3_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) - 11, ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) - 19), New Size(22, 38)), New Rectangle(New Point(0, 0), New Size(22, 38)), GraphicsUnit.Pixel)
                        End If

                        ' Kind 38 alone uses a 12 by 36 sprite.
                        If Num1 = 38 Then
                            g.DrawImage(Me.PicSt1_Sfs3_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) - 6, ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) - 18), New Size(12, 36)), New Rectangle(New Point(0, 0), New Size(12, 36)), GraphicsUnit.Pixel)
                        End If

                        If (Num1 >= 39) And (Num1 <= 54) Then
                            g.DrawImage(Me.PicSt1_Jfs0_1_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) - 14, ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) - 21), New Size(28, 42)), New Rectangle(New Point(0, 0), New Size(28, 42)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix.Dispose()

                    End If
                Next
            Next
        End If

        ' Stage 2 draws only kinds 53 to 55, all with one 12 by 36 sprite.
        If m_Back_No = 2 Then
            For Num1 = 53 To 55
                For Num2 = 0 To 19
                    If ch_Teki1_1_C_V1_Val0_0_0_active(Num1, Num2) = 1 Then
                        myMatrix = New Drawing2D.Matrix
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_C_V1_Val0_0_0_dr(Num1, Num2) * 180 / Math.PI), New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2), ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        g.DrawImage(Me.PicSt2_Sfs1_2_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) - 6, ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) - 18), New Size(12, 36)), New Rectangle(New Point(0, 0), New Size(12, 36)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
        End If
        ' Stage 3 draws only kinds 30 to 36, all with one 10 by 42 sprite.
        If m_Back_No = 3 Then
            For Num1 = 30 To 36
                For Num2 = 0 To 19
                    If ch_Teki1_1_C_V1_Val0_0_0_active(Num1, Num2) = 1 Then
                        myMatrix = New Drawing2D.Matrix
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_C_V1_Val0_0_0_dr(Num1, Num2) * 180 / Math.PI), New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2), ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        g.DrawImage(Me.PicSt3_Sfs0_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) - 5, ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) - 21), New Size(10, 42)), New Rectangle(New Point(0, 0), New Size(10, 42)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
        End If
        ' Stage 4 reuses kinds 0 to 27 but with its own sprites: kinds 0 to 19 share a 38 by 44
        ' image, and kinds 25, 26 and 27 each get their own.
        If m_Back_No = 4 Then
            For Num1 = 0 To 27
                For Num2 = 0 To 19
                    If ch_Teki1_1_C_V1_Val0_0_0_active(Num1, Num2) = 1 Then
                        myMatrix = New Drawing2D.Matrix
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_C_V1_Val0_0_0_dr(Num1, Num2) * 180 / Math.PI), New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2), ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix

                        If (Num1 >= 0) And (Num1 <= 19) Then
                            g.DrawImage(Me.PicSt4_HouTuno0_1_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) - 19, ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) - 22), New Size(38, 44)), New Rectangle(New Point(0, 0), New Size(38, 44)), GraphicsUnit.Pixel)
                        End If
                        If (Num1 >= 20) And (Num1 <= 24) Then
                            g.DrawImage(Me.PicSt4_Sfs0_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) - 5, ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) - 16), New Size(10, 32)), New Rectangle(New Point(0, 0), New Size(10, 32)), GraphicsUnit.Pixel)
                        End If
                        If Num1 = 25 Then
                            g.DrawImage(Me.PicSt4_Sfs1_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) - 5, ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) - 16), New Size(10, 32)), New Rectangle(New Point(0, 0), New Size(10, 32)), GraphicsUnit.Pixel)
                        End If
                        If Num1 = 26 Then
                            g.DrawImage(Me.PicSt4_Sfs2_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) - 5, ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) - 18), New Size(10, 36)), New Rectangle(New Point(0, 0), New Size(10, 36)), GraphicsUnit.Pixel)
                        End If
                        If Num1 = 27 Then
                            g.DrawImage(Me.PicSt4_Sfs3_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) - 5, ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) - 16), New Size(10, 32)), New Rectangle(New Point(0, 0), New Size(10, 32)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
        End If
        ' Stage 5 draws kinds 0 to 13 here, and kinds 33 and 34 in the loop that follows.
        If m_Back_No = 5 Then
            For Num1 = 0 To 13
                For Num2 = 0 To 19
                    If ch_Teki1_1_C_V1_Val0_0_0_active(Num1, Num2) = 1 Then
                        myMatrix = New Drawing2D.Matrix
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_C_V1_Val0_0_0_dr(Num1, Num2) * 180 / Math.PI), New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2), ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix

                        If (Num1 >= 0) And (Num1 <= 9) Then
                            g.DrawImage(Me.PicSt5_HouTuno0_1_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) - 19, ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) - 22), New Size(38, 44)), New Rectangle(New Point(0, 0), New Size(38, 44)), GraphicsUnit.Pixel)
                        End If
                        If (Num1 >= 10) And (Num1 <= 13) Then
                            g.DrawImage(Me.PicSt5_Sfs0_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) - 4, ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) - 18), New Size(8, 36)), New Rectangle(New Point(0, 0), New Size(8, 36)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
            ' Only kinds 33 and 34, each with its own sprite and centring offsets.
            For Num1 = 33 To 34
                For Num2 = 0 To 19
                    If ch_Teki1_1_C_V1_Val0_0_0_active(Num1, Num2) = 1 Then
                        myMatrix = New Drawing2D.Matrix
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_C_V1_Val0_0_0_dr(Num1, Num2) * 180 / Math.PI), New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2), ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix

                        If Num1 = 33 Then
                            g.DrawImage(Me.PicSt5_Sfs2_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) - 5, ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) - 18), New Size(10, 36)), New Rectangle(New Point(0, 0), New Size(10, 36)), GraphicsUnit.Pixel)
                        End If
                        If Num1 = 34 Then
                            g.DrawImage(Me.PicSt5_Sfs3_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Num1, Num2) - 6, ch_Teki1_1_C_V1_Val0_0_0_y(Num1, Num2) - 17), New Size(12, 34)), New Rectangle(New Point(0, 0), New Size(12, 34)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Covers 65 kinds with 40 slots each, twice the slot count the V1 routines walk. Every
    ''' per-slot field is zeroed, and each shot is parked at the same position and speed as a V1
    ''' shot that leaves the screen.
    ''' </summary>
    Private Sub InitTeki1_1_C_V2_Val0_0_0()
        Dim Num1 As Integer
        Dim Num2 As Integer
        For Num1 = 0 To 64
            For Num2 = 0 To 39
                ch_Teki1_1_C_V2_Val0_0_0_x(Num1, Num2) = B640 + 2550
                ' This is the same floating division as the V1 park, so both families park at an
                ' identical y.
                ch_Teki1_1_C_V2_Val0_0_0_y(Num1, Num2) = (B720 - 10) / 2
                ch_Teki1_1_C_V2_Val0_0_0_dx(Num1, Num2) = 0
                ch_Teki1_1_C_V2_Val0_0_0_dy(Num1, Num2) = 0
                ch_Teki1_1_C_V2_Val0_0_0_dr(Num1, Num2) = 0
                ch_Teki1_1_C_V2_Val0_0_0_drt(Num1, Num2) = 0
                ch_Teki1_1_C_V2_Val0_0_0_acnt(Num1, Num2) = 0
                ch_Teki1_1_C_V2_Val0_0_0_stf(Num1, Num2) = 0
                ch_Teki1_1_C_V2_Val0_0_0_bonbon(Num1, Num2) = 0
                ch_Teki1_1_C_V2_Val0_0_0_bonbon_cnt(Num1, Num2) = 0
                ch_Teki1_1_C_V2_Val0_0_0_active(Num1, Num2) = 0
            Next
            ' Each kind's counter is reset once, after all 40 of its slots are cleared.
            ch_Teki1_1_C_V2_Val0_0_0_cnt(Num1) = 0
        Next

    End Sub

End Class
