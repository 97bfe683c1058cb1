' Draws, spawns, moves and hit-tests rotated projectile sprites for one boss arm, keeping each in
' per-slot arrays indexed by a row Kazu0 (0 to 64) and a slot Kazu1, with an active flag of 1
' marking a live slot. The Init routines park every slot and zero the per-row counters, so they
' must run before the others. Each frame, SetTeki1_1_Arm_R_V3_Val1_0_0 advances a row's counter
' and calls PutTeki1_1_Arm_R_V3_Val1_0_0 to launch shots at fixed counter values.
' MoveTeki1_1_Arm_R_V3_Val1_0_0 then advances, retires and hit-tests the live shots, and the Draw
' routines paint them onto CanvasWork. Which rows and images apply is chosen by m_Back_No.
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'B720 : Stage1-4の戦闘背景の高さ
    'B640 : Stage1-4の戦闘背景の幅
    'WG : 描画の幅
    'CanvasWork : 描画ワーク


#Region "Teki1_1_Arm_R_V3_Val0_0_0 :"
    'Stage1_BossVal1の右腕
#End Region
#Region "Teki1_1_Arm_R_V3_Val1_0_0 : sytarix"
    'ｖulcan
#End Region

#Region "Teki1_1_Arm_L_V5_Val0_0_0 :"
#End Region

    ''' <summary>
    ''' Paints the live slots of the Val0 arrays for the current stage, each stage having its own
    ''' fixed rows and image. Every sprite is placed so that its rectangle is centred on the slot's
    ''' (x, y), because each offset is half the drawn size (6/19 for 12x38, 20/25 for 40x50 and so
    ''' on). Nothing is drawn when m_Back_No is not 1, 3 or 4.
    ''' </summary>
    Private Sub DrawTeki1_1_Arm_R_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim Kazu0, Kazu1 As Integer
        Dim mat As Matrix
        Dim g As Graphics

        If m_Back_No = 1 Then
            For Kazu0 = 28 To 32
                For Kazu1 = 0 To 59
                    If ch_Teki1_1_Arm_R_V3_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        'Arm_R
                        mat = New Matrix()
                        ' The direction dr is in radians and is turned into degrees, less 90, so a
                        ' slot heading straight down (dr = 90°) is drawn unrotated. CInt rounds
                        ' the angle to whole degrees. Rotating about the slot's own (x, y) turns
                        ' the sprite in place.
                        mat.RotateAt(CInt(-90 + ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Arm_R_V3_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Arm_R_V3_Val0_0_0_y(Kazu0, Kazu1))))
                        ' A new Graphics is made for each sprite so that it can carry this
                        ' sprite's own transform, and it is disposed right after the single draw.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt1_Sfs2_11_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V3_Val0_0_0_x(Kazu0, Kazu1) - 6), CInt(ch_Teki1_1_Arm_R_V3_Val0_0_0_y(Kazu0, Kazu1) - 19)), New Size(12, 38)), New Rectangle(New Point(0, 0), New Size(12, 38)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
            ' Stage 1 row 56 uses a larger 40x50 image. It is the same row that the Val1 shots are
            ' launched from.
            For Kazu0 = 56 To 56
                For Kazu1 = 0 To 59
                    If ch_Teki1_1_Arm_R_V3_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        'Arm_R
                        mat = New Matrix()
                        mat.RotateAt(CInt(-90 + ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Arm_R_V3_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Arm_R_V3_Val0_0_0_y(Kazu0, Kazu1))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt1_Fbs0_11_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V3_Val0_0_0_x(Kazu0, Kazu1) - 20), CInt(ch_Teki1_1_Arm_R_V3_Val0_0_0_y(Kazu0, Kazu1) - 25)), New Size(40, 50)), New Rectangle(New Point(0, 0), New Size(40, 50)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If
        If m_Back_No = 3 Then
            For Kazu0 = 30 To 36
                For Kazu1 = 0 To 59
                    If ch_Teki1_1_Arm_R_V3_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        'Arm_R
                        mat = New Matrix()
                        mat.RotateAt(CInt(-90 + ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Arm_R_V3_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Arm_R_V3_Val0_0_0_y(Kazu0, Kazu1))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt3_Sfs0_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V3_Val0_0_0_x(Kazu0, Kazu1) - 7), CInt(ch_Teki1_1_Arm_R_V3_Val0_0_0_y(Kazu0, Kazu1) - 21)), New Size(14, 42)), New Rectangle(New Point(0, 0), New Size(14, 42)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If
        If m_Back_No = 4 Then
            For Kazu0 = 26 To 27
                For Kazu1 = 0 To 59
                    If ch_Teki1_1_Arm_R_V3_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        'Arm_R
                        mat = New Matrix()
                        mat.RotateAt(CInt(-90 + ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Arm_R_V3_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Arm_R_V3_Val0_0_0_y(Kazu0, Kazu1))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        ' Stage 4 uses a different image and size for each of its two rows, so the
                        ' row number chooses which of these two draws runs.
                        If Kazu0 = 26 Then g.DrawImage(PicSt4_Sfs2_3_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V3_Val0_0_0_x(Kazu0, Kazu1) - 8), CInt(ch_Teki1_1_Arm_R_V3_Val0_0_0_y(Kazu0, Kazu1) - 22)), New Size(16, 44)), New Rectangle(New Point(0, 0), New Size(16, 44)), GraphicsUnit.Pixel)
                        If Kazu0 = 27 Then g.DrawImage(PicSt4_Sfs3_7_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V3_Val0_0_0_x(Kazu0, Kazu1) - 10), CInt(ch_Teki1_1_Arm_R_V3_Val0_0_0_y(Kazu0, Kazu1) - 20)), New Size(20, 40)), New Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Resets all 65 rows of 60 Val1 slots. Each slot is set inactive and parked at the rest
    ''' position used again when a shot is retired, and each row's spawn counter is zeroed, so the
    ''' firing cycle restarts from its beginning.
    ''' </summary>
    Private Sub InitTeki1_1_Arm_R_V3_Val1_0_0()
        Dim Kazu0, Kazu1 As Integer
        For Kazu0 = 0 To 64
            For Kazu1 = 0 To 59
                ch_Teki1_1_Arm_R_V3_Val1_0_0_x(Kazu0, Kazu1) = B640 + 2550
                ' With B720 = 720, this gives a rest y of 355.
                ch_Teki1_1_Arm_R_V3_Val1_0_0_y(Kazu0, Kazu1) = (B720 - 10) / 2
                ch_Teki1_1_Arm_R_V3_Val1_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Arm_R_V3_Val1_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Arm_R_V3_Val1_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Arm_R_V3_Val1_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Arm_R_V3_Val1_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Arm_R_V3_Val1_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Arm_R_V3_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Arm_R_V3_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Arm_R_V3_Val1_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_Arm_R_V3_Val1_0_0_cnt(Kazu0) = 0
        Next

    End Sub

    ''' <summary>
    ''' Launches one shot in slot (Kazu0, Kazu1). A slot that is already active is left untouched,
    ''' so a repeated call cannot restart a shot still in flight.
    ''' </summary>
    Private Sub PutTeki1_1_Arm_R_V3_Val1_0_0(ByVal Kazu0 As Integer, Kazu1 As Integer)
        If ch_Teki1_1_Arm_R_V3_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 = 56 Then
                    ' The constant terms add up to 115, so x = Px + 115 + 2*Rt1_2 + Rt1_3 +
                    ' 189*cos(90° - Rt1_10). With the next line, this puts the launch point 189
                    ' pixels out from an anchor, along the same angle the centre group fires on.
                    ch_Teki1_1_Arm_R_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 2 * ch_Teki1_1_Rt1_2(Kazu0) + ch_Teki1_1_Rt1_3(Kazu0) + 45 + 15 + 40 + 189 * Math.Cos((90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ' The constant terms add up to +31, giving y = Py + 31 + 189*sin(90° -
                    ' Rt1_10). For example, with Rt1_10 = 0 the launch point is 189 pixels
                    ' straight below the anchor.
                    ch_Teki1_1_Arm_R_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 32 - 22 - 47 + 27 + 89 + 31 + 189 * Math.Sin((90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ' Slots 0-19, 20-39 and 40-59 form three groups heading at 90, 130 and 50
                    ' degrees minus Rt1_10. This makes a three-way spread, with the outer shots 40
                    ' degrees either side of the centre.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Arm_R_V3_Val1_0_0_dr(Kazu0, Kazu1) = (90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_Arm_R_V3_Val1_0_0_dr(Kazu0, Kazu1) = (130 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_Arm_R_V3_Val1_0_0_dr(Kazu0, Kazu1) = (50 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If
            ' Outside stage 1 row 56, only these motion fields change, and the slot keeps whatever
            ' position and direction it already held. The speed is 9 pixels per frame along dr,
            ' since Move multiplies dx by cos(dr) and dy by sin(dr).
            ch_Teki1_1_Arm_R_V3_Val1_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Arm_R_V3_Val1_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Arm_R_V3_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_R_V3_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_R_V3_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Arm_R_V3_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_R_V3_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_R_V3_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Fires slot i when the row counter equals 4*i, for example counter 12 launches slot 3.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Arm_R_V3_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_Arm_R_V3_Val1_0_0_cnt(Kazu0) = i + (3 * i) Then
            PutTeki1_1_Arm_R_V3_Val1_0_0(Kazu0, i)
        End If
    End Sub

    ''' <summary>
    ''' Fires the three shots of spread i together when the row counter equals 5*i. For example,
    ''' counter 35 gives i = 7, which launches slots 7, 27 and 47.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_Arm_R_V3_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_Arm_R_V3_Val1_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Arm_R_V3_Val1_0_0(Kazu0, i)
            PutTeki1_1_Arm_R_V3_Val1_0_0(Kazu0, 20 + i)
            PutTeki1_1_Arm_R_V3_Val1_0_0(Kazu0, 40 + i)
        End If
    End Sub

    ''' <summary>
    ''' Advances the row's frame counter before testing it, so the counter values checked run from 1
    ''' up to 95. Only stage 1 row 56 has a firing pattern, but the counter of any row passed in
    ''' still counts up.
    ''' </summary>
    Private Sub SetTeki1_1_Arm_R_V3_Val1_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer

        ch_Teki1_1_Arm_R_V3_Val1_0_0_cnt(Kazu0) += 1
        If m_Back_No = 1 Then
            If Kazu0 = 56 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_R_V3_Val1_0_0(Kazu0, i)
                Next
                ' Resetting at 95 makes a 95-frame cycle. In each cycle, counters 5, 10, … 95
                ' match SetPtn5 for i = 1 to 19.
                If ch_Teki1_1_Arm_R_V3_Val1_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Arm_R_V3_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Moves every live Val1 shot one step along its direction and retires any shot that has left
    ''' the extended play area. It then tests the shot against the player ship's box and, on
    ''' overlap, sets the ship's hit flag.
    ''' </summary>
    Private Sub MoveTeki1_1_Arm_R_V3_Val1_0_0()
        Dim Kazu0, Kazu1 As Integer
        For Kazu0 = 0 To 64
            For Kazu1 = 0 To 59
                If ch_Teki1_1_Arm_R_V3_Val1_0_0_active(Kazu0, Kazu1) = 1 Then
                    ch_Teki1_1_Arm_R_V3_Val1_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_Arm_R_V3_Val1_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_Arm_R_V3_Val1_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_Arm_R_V3_Val1_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_Arm_R_V3_Val1_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_Arm_R_V3_Val1_0_0_dr(Kazu0, Kazu1))
                    ' The bounds reach 130 pixels beyond the left and right and 60 pixels beyond
                    ' the top and bottom. This lets a sprite leave the view fully before its slot
                    ' is freed.
                    If (ch_Teki1_1_Arm_R_V3_Val1_0_0_x(Kazu0, Kazu1) <= -130) Or
                       (ch_Teki1_1_Arm_R_V3_Val1_0_0_x(Kazu0, Kazu1) >= B640 + WG * 2 + 130) Or
                       (ch_Teki1_1_Arm_R_V3_Val1_0_0_y(Kazu0, Kazu1) <= -60) Or
                       (ch_Teki1_1_Arm_R_V3_Val1_0_0_y(Kazu0, Kazu1) >= B720 + 60) Then
                        ' These are the same rest values that Init uses, so a retired slot looks
                        ' the same as a never-used one until Put launches it again.
                        ch_Teki1_1_Arm_R_V3_Val1_0_0_x(Kazu0, Kazu1) = B640 + 2550         'Ｘ座標を取得または設定します。(初期１)
                        ch_Teki1_1_Arm_R_V3_Val1_0_0_y(Kazu0, Kazu1) = (B720 - 10) / 2     'Ｙ座標を取得または設定します。(初期１)
                        ch_Teki1_1_Arm_R_V3_Val1_0_0_dx(Kazu0, Kazu1) = 0                  'Ｘ座標の移動量を取得します。(初期１)
                        ch_Teki1_1_Arm_R_V3_Val1_0_0_dy(Kazu0, Kazu1) = 0                  'Ｙ座標の移動量を取得します。(初期１)
                        ch_Teki1_1_Arm_R_V3_Val1_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    ' Shots at x of 0 or less skip the hit test.
                    If ch_Teki1_1_Arm_R_V3_Val1_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' The test applies while the ship is active and it is
                        ' not yet marked hit. A hit does not retire the shot, so it can set the
                        ' flag again on later frames.
                        If (ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0) Then
                            ' The hit box is 30 pixels wide and 40 tall, set relative to the
                            ' ship's position. For example, with Px = 100 and Py = 200 a shot hits
                            ' if x is from 120 to 150 and y is from 230 to 270.
                            If ch_Teki1_1_Arm_R_V3_Val1_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20 And
                               ch_Teki1_1_Arm_R_V3_Val1_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Arm_R_V3_Val1_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30 And
                                   ch_Teki1_1_Arm_R_V3_Val1_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70 Then
                                    'ダメージを与える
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
    ''' Paints the live Val1 shots, which exist only for stage 1 row 56. Each is a 66x70 image
    ''' centred on its (x, y) and turned by the same dr-to-degrees rule as in the Val0 drawing.
    ''' </summary>
    Private Sub DrawTeki1_1_Arm_R_V3_Val1_0_0(ByVal CanvasWork As Bitmap)
        Dim Kazu0, Kazu1 As Integer
        If m_Back_No = 1 Then
            For Kazu0 = 56 To 56
                For Kazu1 = 0 To 59
                    If ch_Teki1_1_Arm_R_V3_Val1_0_0_active(Kazu0, Kazu1) = 1 Then
                        'Arm_R
                        Dim mat As New Matrix()
                        mat.RotateAt(CInt(-90 + ch_Teki1_1_Arm_R_V3_Val1_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Arm_R_V3_Val1_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Arm_R_V3_Val1_0_0_y(Kazu0, Kazu1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt1_Fbs0_11_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Arm_R_V3_Val1_0_0_x(Kazu0, Kazu1) - 33), CInt(ch_Teki1_1_Arm_R_V3_Val1_0_0_y(Kazu0, Kazu1) - 35)), New Size(66, 70)), New Rectangle(New Point(0, 0), New Size(66, 70)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mat.Dispose()

                    End If
                Next
            Next
        End If

    End Sub


    ''' <summary>
    ''' Resets the L_V5 arrays in the same way as the Val1 Init, except that each of the 65 rows has
    ''' 100 slots. Every slot is parked at the shared rest position and set inactive, and each row
    ''' counter is zeroed.
    ''' </summary>
    Private Sub InitTeki1_1_Arm_L_V5_Val0_0_0()
        Dim Kazu0, Kazu1 As Integer

        For Kazu0 = 0 To 64
            For Kazu1 = 0 To 99
                ch_Teki1_1_Arm_L_V5_Val0_0_0_x(Kazu0, Kazu1) = B640 + 2550
                ch_Teki1_1_Arm_L_V5_Val0_0_0_y(Kazu0, Kazu1) = (B720 - 10) / 2
                ch_Teki1_1_Arm_L_V5_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Arm_L_V5_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Arm_L_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Arm_L_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Arm_L_V5_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Arm_L_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Arm_L_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Arm_L_V5_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(Kazu0) = 0
        Next

    End Sub

End Class
