' Spawns, moves, collides and draws a pool of objects kept in parallel arrays indexed by group
' Kazu0 (0–64) and slot Kazu1 (0–19). The Set routine advances a per-group counter and fills all
' 20 slots of a group through a pattern routine, but only for groups enabled for the current
' m_Back_No (1–5). The Move routine steps every active slot along its heading, culls and parks
' slots that leave the bounds, and raises the player's ch_Jiki1_1_BonBon flag on overlap. The Draw
' routine renders the active slots of the same per-m_Back_No group ranges that Set enables,
' rotating each image to the heading. A separate Init routine resets the Val1 arrays to the same
' parked, inactive state that Move's culling uses.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	'—pŽ–‚Ü‚Æ‚ß

    Friend WithEvents PicSt5_Sfs0_9_Val00 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Image source for groups 14–17 when m_Back_No is 5; only its Image is read in this code.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs1_12_Val00 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Kazu0 is the group to spawn. It must be a valid index into the per-group counter array,
    ''' whose 0–64 range the other loops here assume. When the group is enabled for the current
    ''' m_Back_No, all 20 slots are handed to a pattern routine, which reads the counter as it
    ''' stands after this call's increment.
    ''' </summary>
    Private Sub SetTeki1_1_Hou_L_V1_Val0_0_0(ByVal Kazu0 As Integer)

        ' Incremented on every call, before any m_Back_No or range test. Groups outside the
        ' enabled ranges therefore keep counting, and they never reach the reset to 0 below.
        ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) += 1

        ' Only m_Back_No values 1 to 5 have a branch. Any other value spawns nothing, but the
        ' counter above has still advanced.
        If m_Back_No = 1 Then
            If Kazu0 >= 33 And Kazu0 <= 38 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_Hou_L_V1_Val0_0_0(Kazu0, i)
                Next
                ' The reset comes after the pattern calls, so the routine sees values 1 to 95 in
                ' turn. Starting from 0, the 95th call passes 95 and then resets to 0, and the
                ' 96th call passes 1 again.
                If ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        If m_Back_No = 2 Then
            ' And binds tighter than Or in VB, so this is the union of the ranges 33–36, 45–48 and
            ' 53–55, the same groups the Draw routine renders for m_Back_No 2. The operators do
            ' not short-circuit, but every operand is a plain comparison.
            If Kazu0 >= 33 And Kazu0 <= 36 Or Kazu0 >= 45 And Kazu0 <= 48 Or Kazu0 >= 53 And Kazu0 <= 55 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_Hou_L_V1_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        If m_Back_No = 3 Then
            ' From m_Back_No 3 onward the slots are filled by SetPtn1 instead of SetPtn5. The
            ' group set 5–9, 30–43 and 56 matches the Draw ranges for this m_Back_No.
            If Kazu0 >= 5 And Kazu0 <= 9 Or Kazu0 >= 30 And Kazu0 <= 43 Or Kazu0 = 56 Then
                For i As Integer = 0 To 19
                    SetPtn1Teki1_1_Hou_L_V1_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        If m_Back_No = 4 Then
            If Kazu0 >= 20 And Kazu0 <= 27 Then
                For i As Integer = 0 To 19
                    SetPtn1Teki1_1_Hou_L_V1_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        If m_Back_No = 5 Then
            If Kazu0 >= 10 And Kazu0 <= 17 Or Kazu0 = 33 Or Kazu0 = 34 Then
                For i As Integer = 0 To 19
                    SetPtn1Teki1_1_Hou_L_V1_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Advances every active slot by one step. A slot that ends the step outside the bounds is
    ''' parked and deactivated. Otherwise, if it overlaps the player's hit box, the player's BonBon
    ''' flag is set.
    ''' </summary>
    Private Sub MoveTeki1_1_Hou_L_V1_Val0_0_0()

        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        ' All 65 groups are scanned whatever m_Back_No is. Active slots in groups that Draw skips
        ' for the current m_Back_No still move and can hit the player.
        For Kazu0 = 0 To 64 '“G‹@”z’u—p
            For Kazu1 = 0 To 19 '“G‹@”z’u—p
                If ch_Teki1_1_Hou_L_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    ' dx and dy scale the cosine and sine of the heading dr, which is in radians.
                    ' With dx = dy = 3 and dr = 0, x gains 3 and y is unchanged. With dr = π/2, y
                    ' gains 3 and x changes only by floating-point noise.
                    ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_Hou_L_V1_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_Hou_L_V1_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1))
                    ' The cull box reaches 130 pixels past the left and right edges and 60 past
                    ' the top and bottom, and the right edge is widened by twice WG. For example,
                    ' with B640 = 640 and WG = 0 a slot is culled once x reaches 770 or drops to
                    ' -130.
                    If ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) <= -130 Or ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) >= B640 + WG * 2 + 130 Or ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) >= B720 + 60 Then
                        ' A culled enemy is parked off to the right, at mid-height, with zero
                        ' speed and marked inactive. With B720 = 720 the parked y is 355.
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) = B640 + 2550
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) = (B720 - 10) / 2
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Hou_L_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    ' A slot parked on this same pass has x = B640 + 2550, which is positive, so
                    ' it still reaches the hit test with its parked coordinates.
                    If ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' The player can be hit only while active and not yet hit.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 30 wide by 40 tall and offset from the player's
                            ' position. With Px = 100 and Py = 200, a slot hits when x is between
                            ' 120 and 150 and y is between 230 and 270, inclusive.
                            If ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70 Then

                                    ' Only the player's flag changes here. The slot stays active
                                    ' and keeps its speed, and further hits are ignored while the
                                    ' flag is 1.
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
    ''' Draws onto CanvasWork the active slots of the groups enabled for the current m_Back_No.
    ''' These ranges mirror the Set routine's tests. Each image is centred on the slot's (x, y) and
    ''' rotated about that point to match its heading.
    ''' </summary>
    Private Sub DrawTeki1_1_Hou_L_V1_Val0_0_0(ByVal CanvasWork As Bitmap)

        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        ' Each m_Back_No block draws only its own group ranges, so active slots in other groups
        ' stay invisible even though Move still updates them.
        If m_Back_No = 1 Then
            For Kazu0 = 33 To 38  '“G‹@”z’u—p
                For Kazu1 = 0 To 19                        '“G‹@”z’u—p
                    If ch_Teki1_1_Hou_L_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        ' A fresh Matrix and Graphics are made for each active slot and disposed
                        ' before the next one. One slot's rotation therefore never carries over to
                        ' the next.
                        Dim myMatrix = New Drawing2D.Matrix()
                        ' The heading in radians is converted to degrees and offset by -90, then
                        ' rounded by CInt. For dr = π/2 the angle is 0 and the image is drawn
                        ' unrotated. For dr = 0 it is -90.
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        ' Groups 33–37 share one 20×36 image, and group 38 uses a larger 24×40
                        ' image.
                        If Kazu0 >= 33 And Kazu0 <= 37 Then
                            ' The destination rectangle is shifted back by half the image size so
                            ' that (x, y) is its centre. The source rectangle has the same size,
                            ' taken from the image's top-left, so it is drawn 1:1 with no scaling.
                            g.DrawImage(PicSt1_Sfs3_5_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) - 10), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) - 18)), New Size(20, 36)), New Rectangle(New Point(0, 0), New Size(20, 36)), GraphicsUnit.Pixel)
                        End If
                        If Kazu0 = 38 Then
                            g.DrawImage(PicSt1_Sfs3_5_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) - 12), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) - 20)), New Size(24, 40)), New Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
        End If

        If m_Back_No = 2 Then

            ' Groups 33–36 share one narrow 8×32 image.
            For Kazu0 = 33 To 36  '“G‹@”z’u—p
                For Kazu1 = 0 To 19                        '“G‹@”z’u—p
                    If ch_Teki1_1_Hou_L_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim myMatrix = New Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        g.DrawImage(PicSt2_Hou0_5_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) - 4), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) - 16)), New Size(8, 32)), New Rectangle(New Point(0, 0), New Size(8, 32)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next

            ' Groups 45–48 share one 52×62 image, centred with offsets 26 and 31.
            For Kazu0 = 45 To 48  '“G‹@”z’u—p
                For Kazu1 = 0 To 19                        '“G‹@”z’u—p
                    If ch_Teki1_1_Hou_L_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim myMatrix = New Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        g.DrawImage(PicSt2_Sfs0_13_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) - 26), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) - 31)), New Size(52, 62)), New Rectangle(New Point(0, 0), New Size(52, 62)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next

            ' Groups 53–55 share one 32×44 image.
            For Kazu0 = 53 To 55  '“G‹@”z’u—p
                For Kazu1 = 0 To 19                        '“G‹@”z’u—p
                    If ch_Teki1_1_Hou_L_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim myMatrix = New Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        g.DrawImage(PicSt2_Sfs1_10_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) - 16), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) - 22)), New Size(32, 44)), New Rectangle(New Point(0, 0), New Size(32, 44)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next

        End If

        If m_Back_No = 3 Then

            ' Groups 5–9 share one 14×36 image.
            For Kazu0 = 5 To 9  '“G‹@”z’u—p
                For Kazu1 = 0 To 19                        '“G‹@”z’u—p
                    If ch_Teki1_1_Hou_L_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim myMatrix = New Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        g.DrawImage(PicSt3_Hou0_5_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) - 7), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) - 18)), New Size(14, 36)), New Rectangle(New Point(0, 0), New Size(14, 36)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next

            ' Groups 30–43 are drawn in a single pass, and the image is chosen inside the loop by
            ' sub-range: 30–36, 37–40 and 41–43.
            For Kazu0 = 30 To 43  '“G‹@”z’u—p
                For Kazu1 = 0 To 19                        '“G‹@”z’u—p
                    If ch_Teki1_1_Hou_L_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim myMatrix = New Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        If Kazu0 >= 30 And Kazu0 <= 36 Then
                            g.DrawImage(PicSt3_Sfs0_7_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) - 17), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) - 24)), New Size(34, 48)), New Rectangle(New Point(0, 0), New Size(34, 48)), GraphicsUnit.Pixel)
                        End If
                        If Kazu0 >= 37 And Kazu0 <= 40 Then
                            g.DrawImage(PicSt3_Sfs1_11_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) - 19), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) - 31)), New Size(38, 62)), New Rectangle(New Point(0, 0), New Size(38, 62)), GraphicsUnit.Pixel)
                        End If
                        If Kazu0 >= 41 And Kazu0 <= 43 Then
                            g.DrawImage(PicSt3_Sfs2_11_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) - 20), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) - 33)), New Size(40, 66)), New Rectangle(New Point(0, 0), New Size(40, 66)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next

            ' Group 56 is a one-group range and reuses the same 40×66 image as groups 41–43.
            For Kazu0 = 56 To 56  '“G‹@”z’u—p
                For Kazu1 = 0 To 19                        '“G‹@”z’u—p
                    If ch_Teki1_1_Hou_L_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim myMatrix = New Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        g.DrawImage(PicSt3_Sfs2_11_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) - 20), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) - 33)), New Size(40, 66)), New Rectangle(New Point(0, 0), New Size(40, 66)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next

        End If

        If m_Back_No = 4 Then

            ' Groups 20–24 share one 42×42 image. Groups 25, 26 and 27 each have their own image
            ' and centring offsets.
            For Kazu0 = 20 To 27  '“G‹@”z’u—p
                For Kazu1 = 0 To 19                        '“G‹@”z’u—p
                    If ch_Teki1_1_Hou_L_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim myMatrix = New Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        If Kazu0 >= 20 And Kazu0 <= 24 Then
                            g.DrawImage(PicSt4_Sfs0_7_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) - 21), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) - 21)), New Size(42, 42)), New Rectangle(New Point(0, 0), New Size(42, 42)), GraphicsUnit.Pixel)
                        End If
                        If Kazu0 = 25 Then
                            g.DrawImage(PicSt4_Sfs1_8_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) - 18), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) - 21)), New Size(36, 42)), New Rectangle(New Point(0, 0), New Size(36, 42)), GraphicsUnit.Pixel)
                        End If
                        If Kazu0 = 26 Then
                            g.DrawImage(PicSt4_Sfs2_9_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) - 23), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) - 26)), New Size(46, 52)), New Rectangle(New Point(0, 0), New Size(46, 52)), GraphicsUnit.Pixel)
                        End If
                        If Kazu0 = 27 Then
                            g.DrawImage(PicSt4_Sfs3_10_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) - 24), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) - 21)), New Size(48, 42)), New Rectangle(New Point(0, 0), New Size(48, 42)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next

        End If

        If m_Back_No = 5 Then

            ' Groups 10–13 use the PicSt5_Sfs0_9_Val00 image and groups 14–17 use
            ' PicSt5_Sfs1_12_Val00, both declared as fields of this class.
            For Kazu0 = 10 To 17  '“G‹@”z’u—p
                For Kazu1 = 0 To 19                        '“G‹@”z’u—p
                    If ch_Teki1_1_Hou_L_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim myMatrix = New Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        If Kazu0 >= 10 And Kazu0 <= 13 Then
                            g.DrawImage(PicSt5_Sfs0_9_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) - 20), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) - 24)), New Size(40, 48)), New Rectangle(New Point(0, 0), New Size(40, 48)), GraphicsUnit.Pixel)
                        End If
                        If Kazu0 >= 14 And Kazu0 <= 17 Then
                            g.DrawImage(PicSt5_Sfs1_12_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) - 12), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) - 18)), New Size(24, 36)), New Rectangle(New Point(0, 0), New Size(24, 36)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next

            ' Groups 33 and 34 each have their own image. These are the two single groups that the
            ' Set routine enables for m_Back_No 5.
            For Kazu0 = 33 To 34  '“G‹@”z’u—p
                For Kazu1 = 0 To 19                        '“G‹@”z’u—p
                    If ch_Teki1_1_Hou_L_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim myMatrix = New Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        If Kazu0 = 33 Then
                            g.DrawImage(PicSt5_Sfs2_11_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) - 13), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) - 21)), New Size(26, 42)), New Rectangle(New Point(0, 0), New Size(26, 42)), GraphicsUnit.Pixel)
                        End If
                        If Kazu0 = 34 Then
                            g.DrawImage(PicSt5_Sfs3_10_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_x(Kazu0, Kazu1) - 22), CInt(ch_Teki1_1_Hou_L_V1_Val0_0_0_y(Kazu0, Kazu1) - 20)), New Size(44, 40)), New Rectangle(New Point(0, 0), New Size(44, 40)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next

        End If
    End Sub

    ''' <summary>
    ''' Resets every one of the 65×20 Val1 slots to an inactive state with zero speed, heading and
    ''' per-slot counters, and sets each group's counter to 0. These are the Val1 arrays, separate
    ''' from the Val0 arrays that the routines above use.
    ''' </summary>
    Private Sub InitTeki1_1_Hou_L_V1_Val1_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        For Kazu0 = 0 To 64  '“G‹@”z’u—p
            For Kazu1 = 0 To 19                        '“G‹@”z’u—p
                ' The parked position, B640 + 2550 and (B720 - 10) / 2, is the same one Move
                ' assigns to culled slots. Reset and culled slots therefore sit at identical
                ' coordinates.
                ch_Teki1_1_Hou_L_V1_Val1_0_0_x(Kazu0, Kazu1) = B640 + 2550
                ch_Teki1_1_Hou_L_V1_Val1_0_0_y(Kazu0, Kazu1) = (B720 - 10) / 2
                ch_Teki1_1_Hou_L_V1_Val1_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_L_V1_Val1_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_L_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_L_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_L_V1_Val1_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_L_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_L_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_L_V1_Val1_0_0_active(Kazu0, Kazu1) = 0
            Next Kazu1
            ' The group counter is cleared once per group after that group's 20 slots are reset.
            ch_Teki1_1_Hou_L_V1_Val1_0_0_cnt(Kazu0) = 0
        Next Kazu0
    End Sub

End Class
