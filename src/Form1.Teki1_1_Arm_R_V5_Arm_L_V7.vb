' Two families of enemy bullets live in parallel arrays, indexed by shooter (Kazu0, 0 to 64) and
' by slot, and m_Back_No selects which shooters and sprites each stage uses. For the R_V5 family,
' the Set routine advances a per-shooter counter and triggers pattern calls. Move steps every
' active bullet along its heading, parks bullets that leave the window and flags a player hit.
' Draw renders each stage's shooters with a sprite rotated to the heading. For the L_V7 family,
' Init parks all 140 slots of every shooter and zeroes the counters. Put spawns one bullet with a
' fan heading, and SetPtn1/SetPtn5 map counter values to the slots that Put fills.
Imports VB = Microsoft.VisualBasic
Imports System.Media

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The counter for Kazu0 rises on every call, even when the stage or shooter matches no branch,
    ''' and then it is never wrapped. For matching shooters, the pattern routine runs for i 0 to 19
    ''' and the counter wraps at 95. From a zeroed counter, the pattern calls see 1, 2, … 95. The
    ''' call that sees 95 resets the counter to 0, so the next call sees 1 again, giving a 95-call
    ''' cycle.
    ''' </summary>
    Private Sub SetTeki1_1_Arm_R_V5_Val0_0_0(ByVal Kazu0 As Integer)

        Dim i As Integer

        ' The increment comes before the pattern calls, so they compare against the new value, not
        ' the one left by the previous call.
        ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(Kazu0) += 1

        If m_Back_No = 2 Then
            If Kazu0 = 56 Then
                '部隊(ビーナミーモービル)
                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_R_V5_Val0_0_0(Kazu0, i)
                Next
                ' The reset runs after the loop, so the patterns still see the value 95 once
                ' before it drops back to 0.
                If ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        If m_Back_No = 3 Then
            ' Stage 3 uses shooters 30 to 36 and 56, the same groups DrawTeki1_1_Arm_R_V5_Val0_0_0
            ' renders for stage 3. A shooter added here without a draw branch would fire bullets
            ' that move and hit but are never drawn.
            If (Kazu0 >= 30 And Kazu0 <= 36) Or Kazu0 = 56 Then
                '部隊(オラン,╋アーモンド砲,ビーナミーモービル)
                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_R_V5_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        If m_Back_No = 4 Then
            If Kazu0 = 56 Then
                '部隊(ビーナミーモービル)
                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_R_V5_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        If m_Back_No = 5 Then
            ' Stage 5 uses shooters 10 to 13, 33 and 34, which match the two stage-5 loops in the
            ' draw routine.
            If (Kazu0 >= 10 And Kazu0 <= 13) Or Kazu0 = 33 Or Kazu0 = 34 Then
                '部隊(きゅうこん戦車,ボスメカタンク,ボスメカトース)
                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_R_V5_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Every shooter/slot pair is scanned each call, whatever the stage, so bullets from any
    ''' shooter keep moving and colliding. Only the draw routine filters by stage.
    ''' </summary>
    Private Sub MoveTeki1_1_Arm_R_V5_Val0_0_0()

        Dim i As Integer
        Dim j As Integer

        For i = 0 To 64
            For j = 0 To 99
                If ch_Teki1_1_Arm_R_V5_Val0_0_0_active(i, j) = 1 Then
                    ' dx scales the cosine and dy the sine, so with dx = dy the bullet moves at
                    ' that speed along dr. Screen y grows downward, so dr = π/2 moves straight
                    ' down. For example, dx = dy = 9 and dr = π/2 give x += about 0 and y += 9.
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j) += ch_Teki1_1_Arm_R_V5_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(i, j))
                    ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j) += ch_Teki1_1_Arm_R_V5_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(i, j))
                    ' The window is padded by 130 px left and right of the width B640 + 2 × WG,
                    ' and by 60 px above and below B720. A retired bullet goes to the same
                    ' off-screen point with zero speed that the L_V7 Init writes, and clearing its
                    ' active flag makes later passes skip it.
                    If (ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j) <= -130) Or (ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j) >= B640 + WG * 2 + 130) Or (ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j) <= -60) Or (ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j) >= B720 + 60) Then
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j) = B640 + 2550
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j) = (B720 - 10) / 2
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_Arm_R_V5_Val0_0_0_active(i, j) = 0
                    End If
                    ' Only bullets with x > 0 are tested. The test still runs in the same pass
                    ' right after a retirement, then against the parked coordinates.
                    If ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j) > 0 Then
                        ' Both conditions must hold for the test. The hit box is 30 by 40 pixels: Px +
                        ' 20 to Px + 50 across, and Py + 30 to Py + 70 down. A hit leaves the
                        ' bullet active; only the window test retires it.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ' Setting BonBon to 1 stops every later bullet in this pass
                                    ' from testing, because the enclosing condition requires
                                    ' BonBon = 0, so one hit is recorded at most.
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
    ''' Each stage branch draws only its own shooter groups, each with a fixed sprite image and
    ''' size, and only for slots 0 to 99.
    ''' </summary>
    Private Sub DrawTeki1_1_Arm_R_V5_Val0_0_0(ByVal CanvasWork As Bitmap)

        Dim i As Integer
        Dim j As Integer

        Dim diRot As Drawing2D.Matrix
        Dim dgPic As Graphics

        If m_Back_No = 2 Then
            i = 56
            For j = 0 To 99
                If ch_Teki1_1_Arm_R_V5_Val0_0_0_active(i, j) = 1 Then
                    diRot = New System.Drawing.Drawing2D.Matrix
                    '回転中心がX,Yとなるように(原点を移動)
                    diRot.RotateAt(CInt(-90 + ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(i, j) * 180 / Math.PI), New PointF(CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j))))
                    ' A fresh Graphics and matrix are made per bullet and disposed right after its
                    ' draw, so no transform carries over to the next bullet.
                    dgPic = Graphics.FromImage(CanvasWork)
                    dgPic.Transform = diRot
                    ' The destination starts at x − 18, y − 39 with size 36 × 78, which centres
                    ' the sprite on the bullet. The source rectangle is the same size, so the
                    ' sprite is drawn unscaled.
                    dgPic.DrawImage(PicSt2_Fbs1_11_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j) - 18), CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j) - 39)), New Size(36, 78)), New Rectangle(New Point(0, 0), New Size(36, 78)), GraphicsUnit.Pixel)
                    dgPic.Dispose()
                    diRot.Dispose()
                End If
            Next
        End If
        ' Stage 3 draws shooters 30 to 36 with one image and shooter 56 with another, each centred
        ' by half its own width and height.
        If m_Back_No = 3 Then
            For i = 30 To 36
                For j = 0 To 99
                    If ch_Teki1_1_Arm_R_V5_Val0_0_0_active(i, j) = 1 Then
                        diRot = New System.Drawing.Drawing2D.Matrix
                        '回転中心がX,Yとなるように(原点を移動)
                        diRot.RotateAt(CInt(-90 + ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(i, j) * 180 / Math.PI), New PointF(CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j))))
                        dgPic = Graphics.FromImage(CanvasWork)
                        dgPic.Transform = diRot
                        dgPic.DrawImage(PicSt3_Sfs0_5_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j) - 14), CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j) - 25)), New Size(28, 50)), New Rectangle(New Point(0, 0), New Size(28, 50)), GraphicsUnit.Pixel)
                        dgPic.Dispose()
                        diRot.Dispose()
                    End If
                Next
            Next
            i = 56
            For j = 0 To 99
                If ch_Teki1_1_Arm_R_V5_Val0_0_0_active(i, j) = 1 Then
                    diRot = New System.Drawing.Drawing2D.Matrix
                    '回転中心がX,Yとなるように(原点を移動)
                    diRot.RotateAt(CInt(-90 + ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(i, j) * 180 / Math.PI), New PointF(CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j))))
                    dgPic = Graphics.FromImage(CanvasWork)
                    dgPic.Transform = diRot
                    dgPic.DrawImage(PicSt3_Fbs2_22_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j) - 9), CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j) - 24)), New Size(18, 48)), New Rectangle(New Point(0, 0), New Size(18, 48)), GraphicsUnit.Pixel)
                    dgPic.Dispose()
                    diRot.Dispose()
                End If
            Next
        End If
        If m_Back_No = 4 Then
            i = 56
            For j = 0 To 99
                If ch_Teki1_1_Arm_R_V5_Val0_0_0_active(i, j) = 1 Then
                    diRot = New System.Drawing.Drawing2D.Matrix
                    '回転中心がX,Yとなるように(原点を移動)
                    diRot.RotateAt(CInt(-90 + ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(i, j) * 180 / Math.PI), New PointF(CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j))))
                    dgPic = Graphics.FromImage(CanvasWork)
                    dgPic.Transform = diRot
                    dgPic.DrawImage(PicSt4_Fbs3_9_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j) - 19), CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j) - 34)), New Size(38, 68)), New Rectangle(New Point(0, 0), New Size(38, 68)), GraphicsUnit.Pixel)
                    dgPic.Dispose()
                    diRot.Dispose()
                End If
            Next
        End If
        If m_Back_No = 5 Then
            For i = 10 To 13
                For j = 0 To 99
                    If ch_Teki1_1_Arm_R_V5_Val0_0_0_active(i, j) = 1 Then
                        diRot = New System.Drawing.Drawing2D.Matrix
                        '回転中心がX,Yとなるように(原点を移動)
                        diRot.RotateAt(CInt(-90 + ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(i, j) * 180 / Math.PI), New PointF(CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j))))
                        dgPic = Graphics.FromImage(CanvasWork)
                        dgPic.Transform = diRot
                        dgPic.DrawImage(PicSt5_Sfs0_7_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j) - 18), CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j) - 23)), New Size(36, 46)), New Rectangle(New Point(0, 0), New Size(36, 46)), GraphicsUnit.Pixel)
                        dgPic.Dispose()
                        diRot.Dispose()
                    End If
                Next
            Next
            For i = 33 To 34
                For j = 0 To 99
                    If ch_Teki1_1_Arm_R_V5_Val0_0_0_active(i, j) = 1 Then
                        diRot = New System.Drawing.Drawing2D.Matrix
                        '回転中心がX,Yとなるように(原点を移動)
                        diRot.RotateAt(CInt(-90 + ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(i, j) * 180 / Math.PI), New PointF(CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j))))
                        dgPic = Graphics.FromImage(CanvasWork)
                        dgPic.Transform = diRot
                        ' Shooters 33 and 34 share the loop but pick different images and sizes by
                        ' index.
                        If i = 33 Then
                            dgPic.DrawImage(PicSt5_Sfs2_8_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j) - 10), CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j) - 22)), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                        End If
                        If i = 34 Then
                            dgPic.DrawImage(PicSt5_Sfs3_6_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_x(i, j) - 14), CInt(ch_Teki1_1_Arm_R_V5_Val0_0_0_y(i, j) - 25)), New Size(28, 50)), New Rectangle(New Point(0, 0), New Size(28, 50)), GraphicsUnit.Pixel)
                        End If
                        dgPic.Dispose()
                        diRot.Dispose()
                    End If
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Every shooter gets all 140 slots reset, not only the 100 the R_V5 arrays use. This must run
    ''' before the first Put, because Put only fills slots whose active flag is 0.
    ''' </summary>
    Private Sub InitTeki1_1_Arm_L_V7_Val0_0_0()

        Dim i As Integer
        Dim j As Integer

        For i = 0 To 64
            For j = 0 To 139
                ' Parked slots sit at x = B640 + 2550, far right of the window, and vertically
                ' near the middle of B720.
                ch_Teki1_1_Arm_L_V7_Val0_0_0_x(i, j) = B640 + 2550
                ch_Teki1_1_Arm_L_V7_Val0_0_0_y(i, j) = (B720 - 10) / 2
                ch_Teki1_1_Arm_L_V7_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_Arm_L_V7_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_Arm_L_V7_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_Arm_L_V7_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_Arm_L_V7_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_Arm_L_V7_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_Arm_L_V7_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_Arm_L_V7_Val0_0_0_active(i, j) = 0
            Next
            ' The shooter's counter is zeroed once its slots are cleared, so patterns restart from
            ' their first value.
            ch_Teki1_1_Arm_L_V7_Val0_0_0_cnt(i) = 0
        Next

    End Sub

    ''' <summary>
    ''' The spawn point follows the shooter's Px/Py shifted by weighted Rt1 values. Kazu1 chooses
    ''' which of seven 20-slot bands, and so which heading, the bullet gets.
    ''' </summary>
    Private Sub PutTeki1_1_Arm_L_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' Only an inactive slot is filled, so a repeat call for a bullet still in flight changes
        ' nothing.
        If ch_Teki1_1_Arm_L_V7_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            '非表示なら表示中へ
            If m_Back_No = 4 Then
                If Kazu0 >= 20 And Kazu0 <= 24 Then
                    ' The constants fold to x = Px − 35 minus the weighted Rt1_2 to Rt1_5 terms,
                    ' and y = Py + 217.
                    ch_Teki1_1_Arm_L_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) - 3.8 * ch_Teki1_1_Rt1_4(Kazu0) - 1.8 * ch_Teki1_1_Rt1_5(Kazu0) + 50
                    ch_Teki1_1_Arm_L_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 32 - 53 - 79 + 101 + 300
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The bands give headings of 90, 100, 80, 110, 70, 120 and 60 degrees,
                        ' minus 1.4 × Rt1_10, converted to radians. For example, Rt1_10 = 10 and
                        ' Kazu1 = 45 give 80 − 14 = 66°, about 1.152 rad.
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (100 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (80 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 60 And Kazu1 <= 79 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (110 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 80 And Kazu1 <= 99 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (70 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 100 And Kazu1 <= 119 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (120 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 120 And Kazu1 <= 139 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (60 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
                If Kazu0 = 27 Then
                    ' The constants fold to x = Px − 60 − Rt1_2 − 3.9·Rt1_3 − 4.1·Rt1_4 and y = Py
                    ' + 191.
                    ch_Teki1_1_Arm_L_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) - 4.1 * ch_Teki1_1_Rt1_4(Kazu0) - 50 + 25
                    ch_Teki1_1_Arm_L_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 + 4 - 60 + 77 + 260
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (100 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (80 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 60 And Kazu1 <= 79 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (110 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 80 And Kazu1 <= 99 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (70 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 100 And Kazu1 <= 119 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (120 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 120 And Kazu1 <= 139 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (60 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If
            ' Stage 5 spawns from shooters 14 to 17 and shooter 56. Shooter 56 uses a different
            ' origin and turns its fan the opposite way.
            If m_Back_No = 5 Then
                If Kazu0 >= 14 And Kazu0 <= 17 Then
                    ' The constants fold to x = Px − 109 − 0.6·Rt1_2 − 4·Rt1_3 and y = Py + 184.
                    ch_Teki1_1_Arm_L_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) - 4 * ch_Teki1_1_Rt1_3(Kazu0) - 49 - 25 + 50
                    ch_Teki1_1_Arm_L_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 39 - 54 + 28 - 99 + 290
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (90 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (100 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (80 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 60 And Kazu1 <= 79 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (110 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 80 And Kazu1 <= 99 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (70 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 100 And Kazu1 <= 119 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (120 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 120 And Kazu1 <= 139 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (60 - 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
                If Kazu0 = 56 Then
                    ' The base point folds to x = Px − 81 minus the weighted Rt1 terms, and y = Py
                    ' + 33. It is then pushed 200 px along the fan's centre heading of 90 +
                    ' 1.4·Rt1_10 degrees. With Rt1_10 = 0, the cosine is about 0 and the sine is
                    ' 1, so the bullet starts about 0 px across and at Py + 233.
                    ch_Teki1_1_Arm_L_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 30 - 1.1 * ch_Teki1_1_Rt1_2(Kazu0) - 3.4 * ch_Teki1_1_Rt1_3(Kazu0) - 2.6 * ch_Teki1_1_Rt1_4(Kazu0) - 31 - 35 + 30 + 200 * Math.Cos((90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Arm_L_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 24 - 84 + 15 + 38 + 108 + 200 * Math.Sin((90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' For shooter 56, the Rt1_10 term is added rather than subtracted, so its
                        ' fan rotates the other way from the other shooters as Rt1_10 grows.
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (100 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (80 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 60 And Kazu1 <= 79 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (110 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 80 And Kazu1 <= 99 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (70 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 100 And Kazu1 <= 119 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (120 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 120 And Kazu1 <= 139 Then
                        ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(Kazu0, Kazu1) = (60 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If
            ' Shooters and stages matched by no branch above keep their earlier x, y and dr, yet
            ' still get the settings below and become active. Every spawned bullet gets speed 9 on
            ' both axes, stf 1 and cleared bonbon counters. The active flag is written last.
            ch_Teki1_1_Arm_L_V7_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Arm_L_V7_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Arm_L_V7_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_L_V7_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_L_V7_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Arm_L_V7_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_L_V7_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_L_V7_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' i + 3 × i is 4 × i, so slot i fires when the counter reaches 4 × i. For example, i = 5 fires
    ''' at count 20, placing a single bullet in band one.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Arm_L_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_Arm_L_V7_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_Arm_L_V7_Val0_0_0(Kazu0, i)
        End If

    End Sub

    ''' <summary>
    ''' When the counter equals 5 × i, this places slot i in each of the seven bands, giving a full
    ''' seven-heading fan. For example, i = 3 fires at count 15, into slots 3, 23, 43, 63, 83, 103
    ''' and 123. A caller looping i over 0 to 19 gets fans at counts 0, 5, … 95, and a slot still in
    ''' flight is skipped by Put.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_Arm_L_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_Arm_L_V7_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Arm_L_V7_Val0_0_0(Kazu0, i)
            PutTeki1_1_Arm_L_V7_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_Arm_L_V7_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_Arm_L_V7_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_Arm_L_V7_Val0_0_0(Kazu0, 80 + i)
            PutTeki1_1_Arm_L_V7_Val0_0_0(Kazu0, 100 + i)
            PutTeki1_1_Arm_L_V7_Val0_0_0(Kazu0, 120 + i)
        End If

    End Sub

End Class
