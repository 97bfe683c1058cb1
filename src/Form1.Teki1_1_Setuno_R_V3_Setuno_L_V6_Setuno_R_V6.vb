' Runs three pools of shots, each a set of parallel arrays indexed by (Kazu0, Kazu1). The R_V3
' pool has 60 slots per Kazu0 and three headings; the L_V6 and R_V6 pools have 120 slots and six
' headings. A Set routine advances a per-Kazu0 counter, and every fifth call it has Put arm one
' inactive slot from each group of 20. Put places the slot on a small circle around
' ch_Teki1_1_Px/Py entry 56 and gives it a fixed heading, but only while m_Back_No is 4. Move
' advances active shots 9 pixels along their heading, parks those that leave the area and raises
' ch_Jiki1_1_BonBon on a box overlap, and Draw paints each active shot as a rotated 20 by 52
' sprite.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Teki1_1_Setuno_R_V3_Val0_0_0"

    ''' <summary>
    ''' Arms a slot only when its active flag is 0, so a shot still in flight is never restarted; a
    ''' volley that lands on a busy slot simply skips it.
    ''' </summary>
    Private Sub PutTeki1_1_Setuno_R_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Setuno_R_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 4 Then
                If Kazu0 = 56 Then
                    ' This reduces to Px + 55 + Rt1_2 + 2.3*Rt1_3 plus the cosine part of a
                    ' 56-pixel circle at 90 + 1.1*Rt1_10 degrees. With Rt1_10 = 0 the cosine is 0,
                    ' so x = Px + 55 + Rt1_2 + 2.3*Rt1_3.
                    ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + ch_Teki1_1_Rt1_2(Kazu0) + 2.3 * ch_Teki1_1_Rt1_3(Kazu0) + 40 + 56 * System.Math.Cos((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180)
                    ' This reduces to Py - 22 - 4*Rt1_3 plus the sine part of the same circle.
                    ' With Rt1_10 = 0 the sine is 1, so y = Py + 34 - 4*Rt1_3.
                    ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 + 17 - 4 * ch_Teki1_1_Rt1_3(Kazu0) + 56 * System.Math.Sin((90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180)

                    ' Each group of 20 slots gets its own heading: 90, 98 and 82 degrees plus
                    ' 1.1*Rt1_10, stored in radians for Move's cos/sin. For example, Rt1_10 = 10
                    ' gives 101, 109 and 93 degrees.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Setuno_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (90 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_Setuno_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (98 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_Setuno_R_V3_Val0_0_0_dr(Kazu0, Kazu1) = (82 + 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180
                    End If
                End If
            End If
            ' These run for any inactive slot, even outside m_Back_No 4 or entry 56. There the
            ' slot keeps the x, y and dr it already held. dx equals dy, so each Move step covers 9
            ' pixels along dr.
            ch_Teki1_1_Setuno_R_V3_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_R_V3_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_R_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Setuno_R_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Arms the single slot i when the counter equals 4*i, the value of i + 3*i. For example, i = 5
    ''' fires at a count of 20.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Setuno_R_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_Setuno_R_V3_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_Setuno_R_V3_Val0_0_0(Kazu0, i)
        End If
    End Sub

    ''' <summary>
    ''' Arms slots i, 20+i and 40+i together, one per heading group, when the counter equals 5*i.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_Setuno_R_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_Setuno_R_V3_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Setuno_R_V3_Val0_0_0(Kazu0, i)
            PutTeki1_1_Setuno_R_V3_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_Setuno_R_V3_Val0_0_0(Kazu0, 40 + i)
        End If
    End Sub

    ''' <summary>
    ''' The counter is raised before the checks, so during the loop it runs from 1 to 95. Matches
    ''' therefore fall on i = 1 to 19: a count of 5 fires slots 1, 21 and 41, and a count of 95
    ''' fires 19, 39 and 59. The increment happens for any Kazu0 and m_Back_No, but the wrap happens
    ''' only for entry 56 on m_Back_No 4.
    ''' </summary>
    Private Sub SetTeki1_1_Setuno_R_V3_Val0_0_0(ByVal Kazu0 As Integer)
        ch_Teki1_1_Setuno_R_V3_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 4 Then
            If Kazu0 = 56 Then
                For i As Integer = 0 To 20 - 1
                    SetPtn5Teki1_1_Setuno_R_V3_Val0_0_0(Kazu0, i)
                Next
                ' The wrap comes after the loop so the volley at a count of 95 fires first. A
                ' given slot therefore comes round again every 95 calls.
                If ch_Teki1_1_Setuno_R_V3_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Setuno_R_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scans all 65 by 60 slots whatever m_Back_No is, so shots keep flying even if m_Back_No
    ''' changes.
    ''' </summary>
    Private Sub MoveTeki1_1_Setuno_R_V3_Val0_0_0()
        For Kazu0 As Integer = 0 To 65 - 1
            For Kazu1 As Integer = 0 To 60 - 1
                If ch_Teki1_1_Setuno_R_V3_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    ' Heading 90 degrees moves straight along +y. At 98 degrees, cos is about
                    ' -0.139 and sin about 0.990, so one step moves x by about -1.25 and y by
                    ' about +8.91.
                    ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_Setuno_R_V3_Val0_0_0_dx(Kazu0, Kazu1) * System.Math.Cos(ch_Teki1_1_Setuno_R_V3_Val0_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_Setuno_R_V3_Val0_0_0_dy(Kazu0, Kazu1) * System.Math.Sin(ch_Teki1_1_Setuno_R_V3_Val0_0_0_dr(Kazu0, Kazu1))
                    ' A shot is retired once x <= -130 or x >= B640 + WG * 2 + 130, or y <= -60 or
                    ' y >= B720 + 60. It is parked at the same spot Init uses, its speed is zeroed
                    ' and it is made inactive.
                    If ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(Kazu0, Kazu1) <= -130 Or ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(Kazu0, Kazu1) >= B640 + WG * 2 + 130 Or ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(Kazu0, Kazu1) >= B720 + 60 Then
                        ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(Kazu0, Kazu1) = B640 + 2550
                        ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(Kazu0, Kazu1) = (B720 - 10) / 2
                        ch_Teki1_1_Setuno_R_V3_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Setuno_R_V3_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Setuno_R_V3_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    ' The overlap test runs after the retirement check, in the same step. It only
                    ' sets the flag: the shot stays active, and because the test needs BonBon = 0
                    ' it cannot fire again until something clears the flag.
                    If ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box spans x from Px+20 to Px+50 and y from Py+30 to Py+70,
                            ' both inclusive. For example, with Px = 100 and Py = 200, a shot at
                            ' (130, 250) hits, and one at (151, 250) misses.
                            If ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Draws only entry 56 while m_Back_No is 4, although Move updates every Kazu0.
    ''' </summary>
    Private Sub DrawTeki1_1_Setuno_R_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No = 4 Then
            For Kazu0 As Integer = 56 To 56
                For Kazu1 As Integer = 0 To 60 - 1
                    If ch_Teki1_1_Setuno_R_V3_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        ' The rotation is -90 plus the heading in degrees, rounded by CInt, about
                        ' the shot's own point. Heading 90 degrees leaves the sprite unrotated,
                        ' and 98 degrees turns it by 8.
                        Dim matTeki1_1_Setuno_R_V3_Val0_0_0 As New System.Drawing.Drawing2D.Matrix()
                        '任意の点を軸にして回転する
                        matTeki1_1_Setuno_R_V3_Val0_0_0.RotateAt(
                            CInt(-90 + ch_Teki1_1_Setuno_R_V3_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI),
                            New Point(CInt(ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(Kazu0, Kazu1))))
                        'Graphicsオブジェクトを作成する
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matTeki1_1_Setuno_R_V3_Val0_0_0
                        ' Copies the top-left 20 by 52 pixels of the image at 1:1 into a rectangle
                        ' whose top-left is (x-10, y-27). This puts the shot point at the
                        ' horizontal middle, 27 pixels below the sprite's top edge.
                        g.DrawImage(PicSt4_Fbs3_10_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(Kazu0, Kazu1) - 10), CInt(ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(Kazu0, Kazu1) - 27)), New Size(20, 52)), New Rectangle(New Point(0, 0), New Size(20, 52)), GraphicsUnit.Pixel)
                        ' A new Graphics and Matrix are made for each shot, so both are released
                        ' here before the next slot.
                        g.Dispose()
                        matTeki1_1_Setuno_R_V3_Val0_0_0.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

#End Region 'Teki1_1_Setuno_R_V3_Val0_0_0

#Region "Teki1_1_Setuno_L_V6_Val0_0_0"

    ''' <summary>
    ''' Parks all 65 by 120 slots inactive at the same spot Move uses and zeroes each counter. Put
    ''' only arms inactive slots and Set counts up from 0, so this must run before the first Set
    ''' call.
    ''' </summary>
    Private Sub InitTeki1_1_Setuno_L_V6_Val0_0_0()
        For Kazu0 As Integer = 0 To 65 - 1
            For Kazu1 As Integer = 0 To 120 - 1
                ch_Teki1_1_Setuno_L_V6_Val0_0_0_x(Kazu0, Kazu1) = B640 + 2550
                ch_Teki1_1_Setuno_L_V6_Val0_0_0_y(Kazu0, Kazu1) = (B720 - 10) / 2
                ch_Teki1_1_Setuno_L_V6_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Setuno_L_V6_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Setuno_L_V6_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Setuno_L_V6_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Setuno_L_V6_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Setuno_L_V6_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Setuno_L_V6_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Setuno_L_V6_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Setuno_L_V6_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_Setuno_L_V6_Val0_0_0_cnt(Kazu0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Follows the same arming rule as the R_V3 Put, with six heading groups and a 34-pixel spawn
    ''' circle.
    ''' </summary>
    Private Sub PutTeki1_1_Setuno_L_V6_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Setuno_L_V6_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 4 Then
                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        ' This reduces to Px - 75 - Rt1_2 - 1.7*Rt1_3 plus 34*cos(79 - 1.1*Rt1_10
                        ' degrees). With Rt1_10 = 0, cos 79 is about 0.191, which adds about 6.5.
                        ch_Teki1_1_Setuno_L_V6_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 90 - ch_Teki1_1_Rt1_2(Kazu0) - 1.7 * ch_Teki1_1_Rt1_3(Kazu0) + 90 + 34 * System.Math.Cos((79 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180)
                        ' The constants sum to -47, so y = Py - 47 + 34*sin(...). With Rt1_10 = 0,
                        ' sin 79 is about 0.982, so y is about Py - 13.6.
                        ch_Teki1_1_Setuno_L_V6_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 23 - 43 - 50 - 115 + 194 + 34 * System.Math.Sin((79 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180)
                    End If
                    ' Slots 60 to 119 spawn at 101 degrees, the mirror of 79 about 90. The y is
                    ' the same and the x offset flips to about -6.5.
                    If Kazu1 >= 60 And Kazu1 <= 119 Then
                        ch_Teki1_1_Setuno_L_V6_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 90 - ch_Teki1_1_Rt1_2(Kazu0) - 1.7 * ch_Teki1_1_Rt1_3(Kazu0) + 90 + 34 * System.Math.Cos((101 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180)
                        ch_Teki1_1_Setuno_L_V6_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 23 - 43 - 50 - 115 + 194 + 34 * System.Math.Sin((101 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180)
                    End If

                    ' The six headings are 90 minus 11, 19 and 27 degrees for slots 0 to 59, and
                    ' 90 plus 11, 19 and 27 for slots 60 to 119. Rt1_10 is subtracted here but
                    ' added in R_V3, so it swings this fan the other way. For example, Rt1_10 = 10
                    ' gives 68, 60, 52, 90, 98 and 106 degrees.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Setuno_L_V6_Val0_0_0_dr(Kazu0, Kazu1) = (79 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_Setuno_L_V6_Val0_0_0_dr(Kazu0, Kazu1) = (71 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_Setuno_L_V6_Val0_0_0_dr(Kazu0, Kazu1) = (63 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180
                    End If
                    If Kazu1 >= 60 And Kazu1 <= 79 Then
                        ch_Teki1_1_Setuno_L_V6_Val0_0_0_dr(Kazu0, Kazu1) = (101 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180
                    End If
                    If Kazu1 >= 80 And Kazu1 <= 99 Then
                        ch_Teki1_1_Setuno_L_V6_Val0_0_0_dr(Kazu0, Kazu1) = (109 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180
                    End If
                    If Kazu1 >= 100 And Kazu1 <= 119 Then
                        ch_Teki1_1_Setuno_L_V6_Val0_0_0_dr(Kazu0, Kazu1) = (117 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180
                    End If
                End If
            End If
            ' The speed matches the R_V3 pool, so both kinds of shot travel at 9 pixels per Move
            ' step.
            ch_Teki1_1_Setuno_L_V6_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_L_V6_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_L_V6_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V6_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V6_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Setuno_L_V6_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V6_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_L_V6_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Arms the single slot i when the counter equals 4*i, as in the R_V3 pool.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Setuno_L_V6_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_Setuno_L_V6_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_Setuno_L_V6_Val0_0_0(Kazu0, i)
        End If
    End Sub

    ''' <summary>
    ''' Arms one slot from each of the six heading groups, so every volley is a full six-way fan.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_Setuno_L_V6_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_Setuno_L_V6_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Setuno_L_V6_Val0_0_0(Kazu0, i)
            PutTeki1_1_Setuno_L_V6_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_Setuno_L_V6_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_Setuno_L_V6_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_Setuno_L_V6_Val0_0_0(Kazu0, 80 + i)
            PutTeki1_1_Setuno_L_V6_Val0_0_0(Kazu0, 100 + i)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same counter scheme as R_V3: a six-shot volley on counts 5 to 95 in steps of 5,
    ''' then a wrap to 0 after the volley at 95.
    ''' </summary>
    Private Sub SetTeki1_1_Setuno_L_V6_Val0_0_0(ByVal Kazu0 As Integer)
        ch_Teki1_1_Setuno_L_V6_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 4 Then
            If Kazu0 = 56 Then
                For i As Integer = 0 To 20 - 1
                    SetPtn5Teki1_1_Setuno_L_V6_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_Setuno_L_V6_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Setuno_L_V6_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scans all 65 by 120 slots regardless of m_Back_No.
    ''' </summary>
    Private Sub MoveTeki1_1_Setuno_L_V6_Val0_0_0()
        For Kazu0 As Integer = 0 To 65 - 1
            For Kazu1 As Integer = 0 To 120 - 1
                If ch_Teki1_1_Setuno_L_V6_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    ch_Teki1_1_Setuno_L_V6_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_Setuno_L_V6_Val0_0_0_dx(Kazu0, Kazu1) * System.Math.Cos(ch_Teki1_1_Setuno_L_V6_Val0_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_Setuno_L_V6_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_Setuno_L_V6_Val0_0_0_dy(Kazu0, Kazu1) * System.Math.Sin(ch_Teki1_1_Setuno_L_V6_Val0_0_0_dr(Kazu0, Kazu1))
                    ' Uses the same bounds and parking spot as the R_V3 pool, so every pool
                    ' retires shots at the same edges and parks them where Init does.
                    If ch_Teki1_1_Setuno_L_V6_Val0_0_0_x(Kazu0, Kazu1) <= -130 Or ch_Teki1_1_Setuno_L_V6_Val0_0_0_x(Kazu0, Kazu1) >= B640 + WG * 2 + 130 Or ch_Teki1_1_Setuno_L_V6_Val0_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_Setuno_L_V6_Val0_0_0_y(Kazu0, Kazu1) >= B720 + 60 Then
                        ch_Teki1_1_Setuno_L_V6_Val0_0_0_x(Kazu0, Kazu1) = B640 + 2550
                        ch_Teki1_1_Setuno_L_V6_Val0_0_0_y(Kazu0, Kazu1) = (B720 - 10) / 2
                        ch_Teki1_1_Setuno_L_V6_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Setuno_L_V6_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Setuno_L_V6_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    ' Uses the same box against ch_Jiki1_1_Px/Py as the R_V3 pool, so a shot from
                    ' any pool raises the same flag.
                    If ch_Teki1_1_Setuno_L_V6_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Setuno_L_V6_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Setuno_L_V6_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Setuno_L_V6_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Setuno_L_V6_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Follows the R_V3 drawing steps but takes its sprite from PicSt4_Fbs3_11_Val00.
    ''' </summary>
    Private Sub DrawTeki1_1_Setuno_L_V6_Val0_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No = 4 Then
            For Kazu0 As Integer = 56 To 56
                For Kazu1 As Integer = 0 To 120 - 1
                    If ch_Teki1_1_Setuno_L_V6_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        ' At a heading of 117 degrees the sprite turns by 27, and at 63 degrees by
                        ' -27.
                        Dim matTeki1_1_Setuno_L_V6_Val0_0_0 As New System.Drawing.Drawing2D.Matrix()
                        '任意の点を軸にして回転する
                        matTeki1_1_Setuno_L_V6_Val0_0_0.RotateAt(
                            CInt(-90 + ch_Teki1_1_Setuno_L_V6_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI),
                            New Point(CInt(ch_Teki1_1_Setuno_L_V6_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Setuno_L_V6_Val0_0_0_y(Kazu0, Kazu1))))
                        'Graphicsオブジェクトを作成する
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matTeki1_1_Setuno_L_V6_Val0_0_0
                        ' Uses the same 20 by 52 source and placement as the R_V3 sprite, so shots
                        ' from both pools line up on their points identically.
                        g.DrawImage(PicSt4_Fbs3_11_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Setuno_L_V6_Val0_0_0_x(Kazu0, Kazu1) - 10), CInt(ch_Teki1_1_Setuno_L_V6_Val0_0_0_y(Kazu0, Kazu1) - 27)), New Size(20, 52)), New Rectangle(New Point(0, 0), New Size(20, 52)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matTeki1_1_Setuno_L_V6_Val0_0_0.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

#End Region 'Teki1_1_Setuno_L_V6_Val0_0_0

#Region "Teki1_1_Setuno_R_V6_Val0_0_0"

    ''' <summary>
    ''' Gives the R_V6 arrays the same parking and zeroing as the L_V6 Init, and it is needed before
    ''' the first call for the same reason.
    ''' </summary>
    Private Sub InitTeki1_1_Setuno_R_V6_Val0_0_0()
        For Kazu0 As Integer = 0 To 65 - 1
            For Kazu1 As Integer = 0 To 120 - 1
                ch_Teki1_1_Setuno_R_V6_Val0_0_0_x(Kazu0, Kazu1) = B640 + 2550
                ch_Teki1_1_Setuno_R_V6_Val0_0_0_y(Kazu0, Kazu1) = (B720 - 10) / 2
                ch_Teki1_1_Setuno_R_V6_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Setuno_R_V6_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Setuno_R_V6_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Setuno_R_V6_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Setuno_R_V6_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Setuno_R_V6_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Setuno_R_V6_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Setuno_R_V6_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Setuno_R_V6_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_Setuno_R_V6_Val0_0_0_cnt(Kazu0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Mirrors the L_V6 Put: the headings and y are identical, and only the spawn x is reflected.
    ''' </summary>
    Private Sub PutTeki1_1_Setuno_R_V6_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Setuno_R_V6_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 4 Then
                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        ' This reduces to Px + 105 + Rt1_2 + 1.7*Rt1_3 plus the circle term. With
                        ' Rt1_2 and Rt1_3 at 0, the L_V6 centre is Px - 75 and this one is Px +
                        ' 105, mirrored about Px + 15. Positive Rt1_2 or Rt1_3 push the two apart.
                        ch_Teki1_1_Setuno_R_V6_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 + 90 + ch_Teki1_1_Rt1_2(Kazu0) + 1.7 * ch_Teki1_1_Rt1_3(Kazu0) + 90 + 34 * System.Math.Cos((79 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180)
                        ' Gives the same y as the L_V6 pool: Py - 47 plus 34 times the sine.
                        ch_Teki1_1_Setuno_R_V6_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 23 - 43 - 50 - 115 + 194 + 34 * System.Math.Sin((79 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180)
                    End If
                    If Kazu1 >= 60 And Kazu1 <= 119 Then
                        ch_Teki1_1_Setuno_R_V6_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 + 90 + ch_Teki1_1_Rt1_2(Kazu0) + 1.7 * ch_Teki1_1_Rt1_3(Kazu0) + 90 + 34 * System.Math.Cos((101 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180)
                        ch_Teki1_1_Setuno_R_V6_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 23 - 43 - 50 - 115 + 194 + 34 * System.Math.Sin((101 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180)
                    End If

                    ' Uses the same heading table as L_V6, so both six-way fans point the same way
                    ' for a given Rt1_10.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Setuno_R_V6_Val0_0_0_dr(Kazu0, Kazu1) = (79 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_Setuno_R_V6_Val0_0_0_dr(Kazu0, Kazu1) = (71 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_Setuno_R_V6_Val0_0_0_dr(Kazu0, Kazu1) = (63 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180
                    End If
                    If Kazu1 >= 60 And Kazu1 <= 79 Then
                        ch_Teki1_1_Setuno_R_V6_Val0_0_0_dr(Kazu0, Kazu1) = (101 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180
                    End If
                    If Kazu1 >= 80 And Kazu1 <= 99 Then
                        ch_Teki1_1_Setuno_R_V6_Val0_0_0_dr(Kazu0, Kazu1) = (109 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180
                    End If
                    If Kazu1 >= 100 And Kazu1 <= 119 Then
                        ch_Teki1_1_Setuno_R_V6_Val0_0_0_dr(Kazu0, Kazu1) = (117 - 1.1 * ch_Teki1_1_Rt1_10(Kazu0)) * System.Math.PI / 180
                    End If
                End If
            End If
            ' Speed and flags follow the other pools, including for slots armed outside m_Back_No
            ' 4 or entry 56.
            ch_Teki1_1_Setuno_R_V6_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_R_V6_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Setuno_R_V6_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V6_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V6_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Setuno_R_V6_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V6_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Setuno_R_V6_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Arms the single slot i when the counter equals 4*i.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_Setuno_R_V6_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_Setuno_R_V6_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_Setuno_R_V6_Val0_0_0(Kazu0, i)
        End If
    End Sub

    ''' <summary>
    ''' Arms slots i, 20+i, 40+i, 60+i, 80+i and 100+i together when the counter equals 5*i.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_Setuno_R_V6_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_Setuno_R_V6_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Setuno_R_V6_Val0_0_0(Kazu0, i)
            PutTeki1_1_Setuno_R_V6_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_Setuno_R_V6_Val0_0_0(Kazu0, 40 + i)
            PutTeki1_1_Setuno_R_V6_Val0_0_0(Kazu0, 60 + i)
            PutTeki1_1_Setuno_R_V6_Val0_0_0(Kazu0, 80 + i)
            PutTeki1_1_Setuno_R_V6_Val0_0_0(Kazu0, 100 + i)
        End If
    End Sub

    ''' <summary>
    ''' Keeps its own counter apart from the L_V6 one. The two fire on the same calls only if both
    ''' start from 0 and are called equally often.
    ''' </summary>
    Private Sub SetTeki1_1_Setuno_R_V6_Val0_0_0(ByVal Kazu0 As Integer)
        ch_Teki1_1_Setuno_R_V6_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 4 Then
            If Kazu0 = 56 Then
                For i As Integer = 0 To 20 - 1
                    SetPtn5Teki1_1_Setuno_R_V6_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_Setuno_R_V6_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Setuno_R_V6_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

#End Region 'Teki1_1_Setuno_R_V6_Val0_0_0

End Class
