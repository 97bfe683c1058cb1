' Runs two pools of enemy shots fired from arm points. Each pool is a 65-by-60 grid of slots,
' indexed by enemy number and shot number, with parallel arrays for position, speed, heading and
' state. Init parks and clears every slot. Each Set call advances one enemy's counter and, on
' multiples of five, has Put spawn three shots that fan out from an arm point computed from that
' enemy's position and rotation values. Move advances active shots along their heading, retires
' those that leave the play area and flags the player on overlap; the left pool's Draw renders its
' shots rotated to their heading.
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must run before any Set or Move, because Put only fills slots whose active flag is 0 and Set
    ''' counts from the per-enemy counter reset here.
    ''' </summary>
    Private Sub InitTeki1_1_Arm_L_V3_Val1_0_0() 'Ch.Byte_0


        Dim ii As Integer
        Dim kk As Integer

        For ii = 0 To 64
            For kk = 0 To 59


                ' Inactive slots wait at this fixed parking spot; Put overwrites x and y only in
                ' its stage and enemy branches.
                ch_Teki1_1_Arm_L_V3_Val1_0_0_x(ii, kk) = B640 + 2550
                ch_Teki1_1_Arm_L_V3_Val1_0_0_y(ii, kk) = (B720 - 10) / 2
                ch_Teki1_1_Arm_L_V3_Val1_0_0_dx(ii, kk) = 0
                ch_Teki1_1_Arm_L_V3_Val1_0_0_dy(ii, kk) = 0
                ch_Teki1_1_Arm_L_V3_Val1_0_0_dr(ii, kk) = 0.0
                ch_Teki1_1_Arm_L_V3_Val1_0_0_drt(ii, kk) = 0
                ch_Teki1_1_Arm_L_V3_Val1_0_0_acnt(ii, kk) = 0
                ch_Teki1_1_Arm_L_V3_Val1_0_0_stf(ii, kk) = 0
                ch_Teki1_1_Arm_L_V3_Val1_0_0_bonbon(ii, kk) = 0
                ch_Teki1_1_Arm_L_V3_Val1_0_0_bonbon_cnt(ii, kk) = 0
                ' An active flag of 0 marks the slot as free for Put and makes Move and Draw skip
                ' it.
                ch_Teki1_1_Arm_L_V3_Val1_0_0_active(ii, kk) = 0

            Next kk
            ' The counter is per enemy, not per slot, and drives the five-step firing rhythm in
            ' Set.
            ch_Teki1_1_Arm_L_V3_Val1_0_0_cnt(ii) = 0
        Next ii
    End Sub

    ''' <summary>
    ''' Kazu0 selects the enemy and Kazu1 the shot slot. A slot that is already active is left
    ''' untouched, so a repeated call cannot restart a shot in flight.
    ''' </summary>
    Private Sub PutTeki1_1_Arm_L_V3_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' Position and heading are written only for stage 1 enemy 56. The speed, state and active
        ' fields below are set whenever the slot was free.
        If ch_Teki1_1_Arm_L_V3_Val1_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 1 Then

                If Kazu0 = 56 Then

                    ' The constants sum to -85, and the arm point lies 189 pixels along the
                    ' enemy's rotated axis. With Rt1_10 = 0, cos 90° is 0, so x = Px - 85 -
                    ' 2*Rt1_2 - Rt1_3.
                    ch_Teki1_1_Arm_L_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                                        - 25 - 40 - 2 * ch_Teki1_1_Rt1_2(Kazu0) - ch_Teki1_1_Rt1_3(Kazu0) - 45 - 15 + 40 _
                                        + 189 * Math.Cos((90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)


                    ' The constants sum to 31. With Rt1_10 = 0, sin 90° is 1, so y = Py + 31 + 189
                    ' = Py + 220.
                    ch_Teki1_1_Arm_L_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                                        - 15 - 32 - 22 - 47 + 27 + 89 + 31 _
                                        + 189 * Math.Sin((90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)


                    ' The three bands of 20 slots give a three-way fan. Slots 0-19 fly along the
                    ' enemy's axis, 20-39 fly 40° to one side (130°) and 40-59 fly 40° to the
                    ' other (50°).
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Arm_L_V3_Val1_0_0_dr(Kazu0, Kazu1) = (90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Arm_L_V3_Val1_0_0_dr(Kazu0, Kazu1) = (130 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Arm_L_V3_Val1_0_0_dr(Kazu0, Kazu1) = (50 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180

                End If

            End If

            ' Move multiplies these by the cosine and sine of the heading, so each shot covers 9
            ' pixels per Move call at any angle.
            ch_Teki1_1_Arm_L_V3_Val1_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Arm_L_V3_Val1_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Arm_L_V3_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_L_V3_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_L_V3_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Arm_L_V3_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_L_V3_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The flag is set last, after every field is ready, and from here Move starts
            ' advancing the shot.
            ch_Teki1_1_Arm_L_V3_Val1_0_0_active(Kazu0, Kazu1) = 1

        End If


    End Sub

    ''' <summary>
    ''' Fires a single slot when the counter equals 4*i. For example, i = 3 fires slot 3 at count
    ''' 12.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Arm_L_V3_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        ' i + 3 * i is 4*i.
        If ch_Teki1_1_Arm_L_V3_Val1_0_0_cnt(Kazu0) = i + 3 * i Then PutTeki1_1_Arm_L_V3_Val1_0_0(Kazu0, i)
    End Sub

    ''' <summary>
    ''' Fires one shot from each fan band at once. For example, i = 4 matches count 20 and fills
    ''' slots 4, 24 and 44.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_Arm_L_V3_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_Arm_L_V3_Val1_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Arm_L_V3_Val1_0_0(Kazu0, i)
            PutTeki1_1_Arm_L_V3_Val1_0_0(Kazu0, 20 + i)
            PutTeki1_1_Arm_L_V3_Val1_0_0(Kazu0, 40 + i)
        End If
    End Sub

    ''' <summary>
    ''' Must be called with the same Kazu0 on each tick for that enemy's rhythm to advance. The
    ''' counter increments even when no branch below matches.
    ''' </summary>
    Private Sub SetTeki1_1_Arm_L_V3_Val1_0_0(ByVal Kazu0 As Integer)


        Dim i As Integer

        ' The increment comes before the pattern test, so after a reset to 0 the next matching
        ' count is 5.
        ch_Teki1_1_Arm_L_V3_Val1_0_0_cnt(Kazu0) += 1

        If m_Back_No = 1 Then

            If Kazu0 = 56 Then

                ' Only one i can match a given count. Counts 5, 10, … 95 fire i = 1 through 19 in
                ' turn.
                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_L_V3_Val1_0_0(Kazu0, i)
                Next i
                ' At 95 the last volley (i = 19) has just fired, so the reset starts a 95-call
                ' cycle.
                If ch_Teki1_1_Arm_L_V3_Val1_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Arm_L_V3_Val1_0_0_cnt(Kazu0) = 0

            End If

        End If


    End Sub


    ''' <summary>
    ''' Must run after Init. It scans all 65×60 slots, not just those of one enemy.
    ''' </summary>
    Private Sub MoveTeki1_1_Arm_L_V3_Val1_0_0()

        Dim ii As Integer
        Dim kk As Integer

        For ii = 0 To 64
            For kk = 0 To 59
                If ch_Teki1_1_Arm_L_V3_Val1_0_0_active(ii, kk) = 1 Then

                    ' Screen y grows downward, so a heading of 90° moves straight down. At 130°
                    ' with speed 9, x changes by about -5.79 and y by about +6.89 per call.
                    ch_Teki1_1_Arm_L_V3_Val1_0_0_x(ii, kk) += ch_Teki1_1_Arm_L_V3_Val1_0_0_dx(ii, kk) _
                                                           * Math.Cos(ch_Teki1_1_Arm_L_V3_Val1_0_0_dr(ii, kk))

                    ch_Teki1_1_Arm_L_V3_Val1_0_0_y(ii, kk) += ch_Teki1_1_Arm_L_V3_Val1_0_0_dy(ii, kk) _
                                                           * Math.Sin(ch_Teki1_1_Arm_L_V3_Val1_0_0_dr(ii, kk))


                    ' The margins of 130 and 60 pixels let the sprite leave the view fully before
                    ' the slot is freed.
                    If ch_Teki1_1_Arm_L_V3_Val1_0_0_x(ii, kk) <= -130 Or _
                       ch_Teki1_1_Arm_L_V3_Val1_0_0_x(ii, kk) >= B640 + WG * 2 + 130 Or _
                       ch_Teki1_1_Arm_L_V3_Val1_0_0_y(ii, kk) <= -60 Or _
                       ch_Teki1_1_Arm_L_V3_Val1_0_0_y(ii, kk) >= B720 + 60 Then

                        ' The shot returns to the parking spot with zero speed, so it stays put if
                        ' re-flagged before Put repositions it.
                        ch_Teki1_1_Arm_L_V3_Val1_0_0_x(ii, kk) = B640 + 2550
                        ch_Teki1_1_Arm_L_V3_Val1_0_0_y(ii, kk) = (B720 - 10) / 2
                        ch_Teki1_1_Arm_L_V3_Val1_0_0_dx(ii, kk) = 0
                        ch_Teki1_1_Arm_L_V3_Val1_0_0_dy(ii, kk) = 0
                        ch_Teki1_1_Arm_L_V3_Val1_0_0_active(ii, kk) = 0


                    End If

                    ' The hit test runs on the shot's position after this call's move, including a
                    ' shot just parked.
                    If ch_Teki1_1_Arm_L_V3_Val1_0_0_x(ii, kk) > 0 Then

                        ' The hit is tested while the ship is active and not yet marked as hit.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then

                            ' The hit box is the player position offset by 20-50 in x and 30-70 in
                            ' y. The shot stays active after a hit; only the player's flag
                            ' changes.
                            If ch_Teki1_1_Arm_L_V3_Val1_0_0_x(ii, kk) >= ch_Jiki1_1_Px + 20 _
                                And ch_Teki1_1_Arm_L_V3_Val1_0_0_x(ii, kk) <= ch_Jiki1_1_Px + 50 Then

                                If ch_Teki1_1_Arm_L_V3_Val1_0_0_y(ii, kk) >= ch_Jiki1_1_Py + 30 _
                                    And ch_Teki1_1_Arm_L_V3_Val1_0_0_y(ii, kk) <= ch_Jiki1_1_Py + 70 Then

                                    ' Setting BonBon to 1 also ends hit testing for every later
                                    ' shot, because the test requires BonBon = 0.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If

            Next kk
        Next ii


    End Sub

    ''' <summary>
    ''' Draws onto the caller's bitmap. It renders only stage 1 enemy 56, the only case where Put
    ''' gives this pool a position.
    ''' </summary>
    Private Sub DrawTeki1_1_Arm_L_V3_Val1_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 1 Then


            Dim ii As Integer
            Dim kk As Integer
            Dim Angle As Integer
            Dim gp As System.Drawing.Graphics

            ' The loop covers just index 56, matching the one enemy this pool is set up for.
            For ii = 56 To 56
                For kk = 0 To 59
                    If ch_Teki1_1_Arm_L_V3_Val1_0_0_active(ii, kk) = 1 Then

                        Dim Matrix As New System.Drawing.Drawing2D.Matrix

                        ' The shot's heading in radians is converted to degrees minus 90, so a
                        ' straight-down shot (90°) draws unrotated. Storing into an Integer rounds
                        ' to whole degrees.
                        Angle = -90 + ch_Teki1_1_Arm_L_V3_Val1_0_0_dr(ii, kk) * 180 / Math.PI

                        ' Rotating about the shot's own centre turns the sprite in place instead
                        ' of swinging it around the canvas origin.
                        Matrix.RotateAt(Angle, New Point(ch_Teki1_1_Arm_L_V3_Val1_0_0_x(ii, kk), _
                                                         ch_Teki1_1_Arm_L_V3_Val1_0_0_y(ii, kk)))

                        ' A new Graphics is made per shot so each gets a fresh transform. It and
                        ' the Matrix are disposed right after drawing.
                        gp = Graphics.FromImage(CanvasWork)
                        gp.Transform = Matrix


                        ' The 66×70 source region is drawn at (x-33, y-35), centring it on the
                        ' rotation point at full size.
                        gp.DrawImage(PicSt1_Fbs0_11_Val01.Image, _
                                     New Rectangle(New Point(ch_Teki1_1_Arm_L_V3_Val1_0_0_x(ii, kk) - 33, _
                                                             ch_Teki1_1_Arm_L_V3_Val1_0_0_y(ii, kk) - 35), _
                                                   New Size(66, 70)), _
                                     New Rectangle(New Point(0, 0), _
                                                   New Size(66, 70)), _
                                     GraphicsUnit.Pixel)

                        gp.Dispose()
                        Matrix.Dispose()




                    End If
                Next kk
            Next ii

        End If

    End Sub

#Region "Ch_1_1_Teki1_1_Arm_R_V3_Val0_0_0"



    ''' <summary>
    ''' Mirrors the left-arm Init for the right-arm pool: every slot parked, zeroed and marked free,
    ''' and each enemy's counter reset.
    ''' </summary>
    Private Sub InitTeki1_1_Arm_R_V3_Val0_0_0() 'Ch.Byte_1

        Dim ii As Integer
        Dim kk As Integer

        For ii = 0 To 64
            For kk = 0 To 59

                ch_Teki1_1_Arm_R_V3_Val0_0_0_x(ii, kk) = B640 + 2550
                ch_Teki1_1_Arm_R_V3_Val0_0_0_y(ii, kk) = (B720 - 10) / 2
                ch_Teki1_1_Arm_R_V3_Val0_0_0_dx(ii, kk) = 0
                ch_Teki1_1_Arm_R_V3_Val0_0_0_dy(ii, kk) = 0
                ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(ii, kk) = 0.0
                ch_Teki1_1_Arm_R_V3_Val0_0_0_drt(ii, kk) = 0
                ch_Teki1_1_Arm_R_V3_Val0_0_0_acnt(ii, kk) = 0
                ch_Teki1_1_Arm_R_V3_Val0_0_0_stf(ii, kk) = 0
                ch_Teki1_1_Arm_R_V3_Val0_0_0_bonbon(ii, kk) = 0
                ch_Teki1_1_Arm_R_V3_Val0_0_0_bonbon_cnt(ii, kk) = 0
                ch_Teki1_1_Arm_R_V3_Val0_0_0_active(ii, kk) = 0

            Next kk
            ch_Teki1_1_Arm_R_V3_Val0_0_0_cnt(ii) = 0
        Next ii
    End Sub

    ''' <summary>
    ''' Serves more stages and enemies than the left arm. The stage checks are separate Ifs, but
    ''' their enemy ranges do not overlap, so at most one branch sets position and heading.
    ''' </summary>
    Private Sub PutTeki1_1_Arm_R_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_Arm_R_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 1 Then

                ' Stage 1 enemies 28 to 32 use a 100-pixel arm radius.
                If Kazu0 >= 28 And Kazu0 <= 32 Then

                    ' The constants sum to 82. The terms scaled by Rt1_2 to Rt1_5 push the arm
                    ' point sideways before the 100-pixel rotated offset is added.
                    ch_Teki1_1_Arm_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                                       - 5 + 20 + 0.2 * ch_Teki1_1_Rt1_2(Kazu0) + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) _
                                       + 0.9 * ch_Teki1_1_Rt1_4(Kazu0) + 0.5 * ch_Teki1_1_Rt1_5(Kazu0) _
                                       + 28 + 19 + 20 _
                                       + 100 * Math.Cos((90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)


                    ' The constants sum to 41, so with Rt1_10 = 0 the arm point sits at Py + 141.
                    ch_Teki1_1_Arm_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                                       - 5 - 34 - 16 + 5 + 71 + 20 _
                                       + 100 * Math.Sin((90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)


                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    ' This pool's fan is narrower than the left arm's, at ±10° (100° and 80°)
                    ' around the axis instead of ±40°.
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (100 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (80 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180

                End If


                ' The x term for stage 1 enemy 56 adds where the left arm subtracts, and its
                ' constants sum to +115 versus -85. The y formula matches the left arm's.
                If Kazu0 = 56 Then

                    ' With Rt1_10 = 0: x = Px + 115 + 2*Rt1_2 + Rt1_3.
                    ch_Teki1_1_Arm_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                                        - 25 + 40 + 2 * ch_Teki1_1_Rt1_2(Kazu0) + ch_Teki1_1_Rt1_3(Kazu0) + 45 + 15 + 40 _
                                        + 189 * Math.Cos((90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)


                    ch_Teki1_1_Arm_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                                        - 15 - 32 - 22 - 47 + 27 + 89 + 31 _
                                        + 189 * Math.Sin((90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)

                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (100 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (80 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180

                End If

            End If

            ' Stage 3 enemies 30 to 36 fire from a short 25-pixel arm.
            If m_Back_No = 3 Then
                If Kazu0 >= 30 And Kazu0 <= 36 Then

                    ' The constants sum to 40, giving x = Px + 40 + 0.5*Rt1_2 + 25*cos. On the y
                    ' side, the constants sum to 33 and 2*Rt1_4 shifts the point downward.
                    ch_Teki1_1_Arm_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                                                   - 10 + 25 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) _
                                                   + 25 + 25 * Math.Cos((90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)


                    ch_Teki1_1_Arm_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                                                   - 15 + 43 - 20 + 2 * ch_Teki1_1_Rt1_4(Kazu0) _
                                                   + 25 + 25 * Math.Sin((90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)


                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (100 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (80 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180



                End If
            End If

            ' Stage 4 enemies 26 and 27 get fixed offsets with no rotated arm term, though their
            ' headings still follow Rt1_10.
            If m_Back_No = 4 Then
                If Kazu0 = 26 Then
                    ' The constants sum to 65, so x = Px + 65 + 0.9*Rt1_2 + 3.8*Rt1_3 + 6.6*Rt1_4
                    ' and y = Py + 89.
                    ch_Teki1_1_Arm_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 _
                                                   + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.8 * ch_Teki1_1_Rt1_3(Kazu0) _
                                                   + 6.6 * ch_Teki1_1_Rt1_4(Kazu0) + 50
                    ch_Teki1_1_Arm_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 34 - 61 - 66 + 270
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (100 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (80 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
                ' For enemy 27, the x constants sum to 126 and the y constants to 14.
                If Kazu0 = 27 Then
                    ch_Teki1_1_Arm_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 + 55 _
                                                   + ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) _
                                                   + 4.1 * ch_Teki1_1_Rt1_4(Kazu0) + 56 + 55
                    ch_Teki1_1_Arm_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 + 4 - 60 + 160
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (90 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 39 Then ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (100 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 59 Then ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (80 - ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                End If
            End If

            ' These run whenever the slot was free, even if no stage branch above matched.
            ch_Teki1_1_Arm_R_V3_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Arm_R_V3_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Arm_R_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_R_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_R_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Arm_R_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_R_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Arm_R_V3_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If


    End Sub

    ''' <summary>
    ''' As with the left arm, this fires slot i at count 4*i.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Arm_R_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_Arm_R_V3_Val0_0_0_cnt(Kazu0) = i + 3 * i Then PutTeki1_1_Arm_R_V3_Val0_0_0(Kazu0, i)
    End Sub

    Private Sub SetPtn5Teki1_1_Arm_R_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_Arm_R_V3_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Arm_R_V3_Val0_0_0(Kazu0, i)
            PutTeki1_1_Arm_R_V3_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_Arm_R_V3_Val0_0_0(Kazu0, 40 + i)
        End If
    End Sub

    ''' <summary>
    ''' Three stages share the same five-step, 95-count rhythm; only the set of enemies that fire
    ''' differs.
    ''' </summary>
    Private Sub SetTeki1_1_Arm_R_V3_Val0_0_0(ByVal Kazu0 As Integer)

        Dim i As Integer

        ch_Teki1_1_Arm_R_V3_Val0_0_0_cnt(Kazu0) += 1

        If m_Back_No = 1 Then
            ' And binds tighter than Or, so this reads as enemies 28 to 32, or enemy 56.
            If Kazu0 >= 28 And Kazu0 <= 32 Or Kazu0 = 56 Then

                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_R_V3_Val0_0_0(Kazu0, i)
                Next i

                If ch_Teki1_1_Arm_R_V3_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Arm_R_V3_Val0_0_0_cnt(Kazu0) = 0

            End If
        End If

        ' Stage 3 covers enemies 30 to 36, the same range Put positions for that stage.
        If m_Back_No = 3 Then
            If Kazu0 >= 30 And Kazu0 <= 36 Then

                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_R_V3_Val0_0_0(Kazu0, i)
                Next i

                If ch_Teki1_1_Arm_R_V3_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Arm_R_V3_Val0_0_0_cnt(Kazu0) = 0

            End If
        End If
        ' Stage 4 covers enemies 26 and 27, each with its own offset in Put.
        If m_Back_No = 4 Then
            If Kazu0 = 26 Or Kazu0 = 27 Then

                For i = 0 To 19
                    SetPtn5Teki1_1_Arm_R_V3_Val0_0_0(Kazu0, i)
                Next i

                If ch_Teki1_1_Arm_R_V3_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_Arm_R_V3_Val0_0_0_cnt(Kazu0) = 0

            End If
        End If


    End Sub


    ''' <summary>
    ''' Advances the right-arm pool exactly as the left-arm Move does, using the same speed, bounds
    ''' and player hit box.
    ''' </summary>
    Private Sub MoveTeki1_1_Arm_R_V3_Val0_0_0()

        Dim ii As Integer
        Dim kk As Integer

        For ii = 0 To 64
            For kk = 0 To 59
                If ch_Teki1_1_Arm_R_V3_Val0_0_0_active(ii, kk) = 1 Then

                    ch_Teki1_1_Arm_R_V3_Val0_0_0_x(ii, kk) += ch_Teki1_1_Arm_R_V3_Val0_0_0_dx(ii, kk) _
                                                           * Math.Cos(ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(ii, kk))

                    ch_Teki1_1_Arm_R_V3_Val0_0_0_y(ii, kk) += ch_Teki1_1_Arm_R_V3_Val0_0_0_dy(ii, kk) _
                                                           * Math.Sin(ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(ii, kk))

                    ' The same play-area bounds as the left pool, so both pools retire shots at
                    ' identical edges.
                    If ch_Teki1_1_Arm_R_V3_Val0_0_0_x(ii, kk) <= -130 Or _
                       ch_Teki1_1_Arm_R_V3_Val0_0_0_x(ii, kk) >= B640 + WG * 2 + 130 Or _
                       ch_Teki1_1_Arm_R_V3_Val0_0_0_y(ii, kk) <= -60 Or _
                       ch_Teki1_1_Arm_R_V3_Val0_0_0_y(ii, kk) >= B720 + 60 Then

                        ch_Teki1_1_Arm_R_V3_Val0_0_0_x(ii, kk) = B640 + 2550
                        ch_Teki1_1_Arm_R_V3_Val0_0_0_y(ii, kk) = (B720 - 10) / 2
                        ch_Teki1_1_Arm_R_V3_Val0_0_0_dx(ii, kk) = 0
                        ch_Teki1_1_Arm_R_V3_Val0_0_0_dy(ii, kk) = 0
                        ch_Teki1_1_Arm_R_V3_Val0_0_0_active(ii, kk) = 0


                    End If

                    ' Like the left pool, this reuses the shared BonBon flag, so a hit from either
                    ' pool blocks further hit tests in both.
                    If ch_Teki1_1_Arm_R_V3_Val0_0_0_x(ii, kk) > 0 Then

                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then

                            ' A shot at 100° with speed 9 moves about -1.56 in x and +8.86 in y
                            ' per call before this box test.
                            If ch_Teki1_1_Arm_R_V3_Val0_0_0_x(ii, kk) >= ch_Jiki1_1_Px + 20 _
                                And ch_Teki1_1_Arm_R_V3_Val0_0_0_x(ii, kk) <= ch_Jiki1_1_Px + 50 Then

                                If ch_Teki1_1_Arm_R_V3_Val0_0_0_y(ii, kk) >= ch_Jiki1_1_Py + 30 _
                                    And ch_Teki1_1_Arm_R_V3_Val0_0_0_y(ii, kk) <= ch_Jiki1_1_Py + 70 Then

                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If

            Next kk
        Next ii


    End Sub

#End Region

End Class
