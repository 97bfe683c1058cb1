' Spawns, steers, collects and draws pickup items that come out of enemy slots, and resets or
' places the enemies those items come from. MoveItem1_1 keeps a 65 by 9 grid of item slots, one
' row per enemy slot, and fills a row when that enemy's BonBon_Cnt equals 18. The items then home
' on the player, and touching the player starts a 20-call collect sequence that adds score and may
' raise ch_Item1_1_Jiki1_1_Speed. DrawItem1_1 reads the same per-slot flags and positions and
' advances their blink counter. InitTeki1_1, InitTeki1_1p and PutTeki1_1p write the enemy arrays
' whose positions and BonBon_Cnt MoveItem1_1 reads.
Imports System.Drawing.Drawing2D


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "グローバル変数定義"





#End Region


    ''' <summary>
    ''' Per call, each item slot goes through up to five steps in this order: spawn, steer and move,
    ''' collect countdown, overlap test against the player, and off-screen release. A slot that is
    ''' collected is parked and freed within the same call, so the next qualifying enemy can reuse
    ''' it.
    ''' </summary>
    Private Sub MoveItem1_1()

        Dim iwk1 As Integer
        Dim iwk2 As Integer


        ' The first index is the enemy slot the item belongs to (0 to 64), and the second is the
        ' item's place in that enemy's fan (0 to 8).
        For iwk1 = 0 To 64
            For iwk2 = 0 To 8


                '/*出現条件*/
                If m_Itemu_On = 1 Then
                    ' The stage number in m_Back_No sets how many items one enemy releases: stage
                    ' 1 uses only slot 0, stage 2 uses slots 0 to 6 (7 items), and stages 3 to 8
                    ' use slots 0 to 8 (9 items).
                    If m_Back_No = 1 And iwk2 = 0 Then

                        ' Requiring Active = 0 keeps a live item from being respawned while
                        ' BonBon_Cnt stays at 18 over several calls. Spawning happens only on a
                        ' call where the count is exactly 18.
                        If ch_Item1_1_Active(iwk1, iwk2) = 0 And ch_Teki1_1_BonBon_Cnt(iwk1) = 18 Then
                            ' The +15 offset starts the item 15 pixels right of and below the
                            ' enemy's stored position.
                            ch_Item1_1_x(iwk1, iwk2) = ch_Teki1_1_Px(iwk1) + 15
                            ch_Item1_1_y(iwk1, iwk2) = ch_Teki1_1_Py(iwk1) + 15
                            ch_Item1_1_dx(iwk1, iwk2) = 0
                            ch_Item1_1_dy(iwk1, iwk2) = 0
                            ch_Item1_1_cnt1_1(iwk1, iwk2) = 0
                            ch_Item1_1_cn1_1(iwk1, iwk2) = 0
                            ch_Item1_1_drt1_1(iwk1, iwk2) = 0
                            ' This starting heading of 90 degrees (straight down, since y grows
                            ' downward) is replaced later in the same call. The move step raises
                            ' drt1_1 to 1 and recomputes the heading before the item first moves.
                            ch_Item1_1_dr1_1(iwk1, iwk2) = 90 * Math.PI / 180
                            ch_Item1_1_acnt(iwk1, iwk2) = 0
                            ch_Item1_1_acn(iwk1, iwk2) = 0
                            ' Clearing Active2 here also clears the value 2 left behind by an
                            ' earlier collection in this slot.
                            ch_Item1_1_Active2(iwk1, iwk2) = 0
                            ch_Item1_1_Active(iwk1, iwk2) = 1
                        End If

                    End If


                    If m_Back_No = 2 And (iwk2 >= 0 And iwk2 <= 6) Then

                        If ch_Item1_1_Active(iwk1, iwk2) = 0 And ch_Teki1_1_BonBon_Cnt(iwk1) = 18 Then
                            ' In stage 2, the x start is shifted by ch_Back1_0_0_Obj00_Rt1_2:
                            ' added for enemies 0 to 9 and 20 to 24, subtracted for 10 to 19 and
                            ' 25 to 29, and not applied for 30 to 56. Enemies 57 to 64 match none
                            ' of these ranges and keep their previous x and y.
                            If (iwk1 >= 0 And iwk1 <= 4) Or (iwk1 >= 20 And iwk1 <= 24) Then
                                ch_Item1_1_x(iwk1, iwk2) = ch_Teki1_1_Px(iwk1) + 15 + ch_Back1_0_0_Obj00_Rt1_2
                                ch_Item1_1_y(iwk1, iwk2) = ch_Teki1_1_Py(iwk1) + 15
                            End If
                            If (iwk1 >= 5 And iwk1 <= 9) Then
                                ch_Item1_1_x(iwk1, iwk2) = ch_Teki1_1_Px(iwk1) + 15 + ch_Back1_0_0_Obj00_Rt1_2
                                ch_Item1_1_y(iwk1, iwk2) = ch_Teki1_1_Py(iwk1) + 15
                            End If
                            If (iwk1 >= 10 And iwk1 <= 14) Or (iwk1 >= 25 And iwk1 <= 29) Then
                                ch_Item1_1_x(iwk1, iwk2) = ch_Teki1_1_Px(iwk1) + 15 - ch_Back1_0_0_Obj00_Rt1_2
                                ch_Item1_1_y(iwk1, iwk2) = ch_Teki1_1_Py(iwk1) + 15
                            End If
                            If (iwk1 >= 15 And iwk1 <= 19) Then
                                ch_Item1_1_x(iwk1, iwk2) = ch_Teki1_1_Px(iwk1) + 15 - ch_Back1_0_0_Obj00_Rt1_2
                                ch_Item1_1_y(iwk1, iwk2) = ch_Teki1_1_Py(iwk1) + 15
                            End If
                            If (iwk1 >= 30 And iwk1 <= 56) Then
                                ch_Item1_1_x(iwk1, iwk2) = ch_Teki1_1_Px(iwk1) + 15
                                ch_Item1_1_y(iwk1, iwk2) = ch_Teki1_1_Py(iwk1) + 15
                            End If

                            ch_Item1_1_dx(iwk1, iwk2) = 0
                            ch_Item1_1_dy(iwk1, iwk2) = 0
                            ch_Item1_1_cnt1_1(iwk1, iwk2) = 0
                            ch_Item1_1_cn1_1(iwk1, iwk2) = 0
                            ch_Item1_1_drt1_1(iwk1, iwk2) = 0
                            ch_Item1_1_dr1_1(iwk1, iwk2) = 90 * Math.PI / 180
                            ch_Item1_1_acnt(iwk1, iwk2) = 0
                            ch_Item1_1_acn(iwk1, iwk2) = 0
                            ch_Item1_1_Active2(iwk1, iwk2) = 0
                            ch_Item1_1_Active(iwk1, iwk2) = 1
                        End If

                    End If

                    If m_Back_No = 3 And (iwk2 >= 0 And iwk2 <= 8) Then


                        If ch_Item1_1_Active(iwk1, iwk2) = 0 And ch_Teki1_1_BonBon_Cnt(iwk1) = 18 Then
                            ' In stage 3 the shift is added for enemies 10 to 19, subtracted for
                            ' 20 to 29, and not applied for 0 to 9 and 30 to 56. Enemies 57 to 64
                            ' again keep their previous x and y.
                            If (iwk1 >= 10 And iwk1 <= 19) Then
                                ch_Item1_1_x(iwk1, iwk2) = ch_Teki1_1_Px(iwk1) + 15 + ch_Back1_0_0_Obj00_Rt1_2
                                ch_Item1_1_y(iwk1, iwk2) = ch_Teki1_1_Py(iwk1) + 15
                            End If
                            If (iwk1 >= 20 And iwk1 <= 29) Then
                                ch_Item1_1_x(iwk1, iwk2) = ch_Teki1_1_Px(iwk1) + 15 - ch_Back1_0_0_Obj00_Rt1_2
                                ch_Item1_1_y(iwk1, iwk2) = ch_Teki1_1_Py(iwk1) + 15
                            End If
                            If (iwk1 >= 0 And iwk1 <= 9) Or (iwk1 >= 30 And iwk1 <= 56) Then
                                ch_Item1_1_x(iwk1, iwk2) = ch_Teki1_1_Px(iwk1) + 15
                                ch_Item1_1_y(iwk1, iwk2) = ch_Teki1_1_Py(iwk1) + 15
                            End If

                            ch_Item1_1_dx(iwk1, iwk2) = 0
                            ch_Item1_1_dy(iwk1, iwk2) = 0
                            ch_Item1_1_cnt1_1(iwk1, iwk2) = 0
                            ch_Item1_1_cn1_1(iwk1, iwk2) = 0
                            ch_Item1_1_drt1_1(iwk1, iwk2) = 0
                            ch_Item1_1_dr1_1(iwk1, iwk2) = 90 * Math.PI / 180
                            ch_Item1_1_acnt(iwk1, iwk2) = 0
                            ch_Item1_1_acn(iwk1, iwk2) = 0
                            ch_Item1_1_Active2(iwk1, iwk2) = 0
                            ch_Item1_1_Active(iwk1, iwk2) = 1
                        End If

                    End If

                    ' Stages 4 to 8 start every item at the plain +15 offset, with no shift.
                    If (m_Back_No >= 4 And m_Back_No <= 8) And (iwk2 >= 0 And iwk2 <= 8) Then


                        If ch_Item1_1_Active(iwk1, iwk2) = 0 And ch_Teki1_1_BonBon_Cnt(iwk1) = 18 Then
                            ch_Item1_1_x(iwk1, iwk2) = ch_Teki1_1_Px(iwk1) + 15
                            ch_Item1_1_y(iwk1, iwk2) = ch_Teki1_1_Py(iwk1) + 15
                            ch_Item1_1_dx(iwk1, iwk2) = 0
                            ch_Item1_1_dy(iwk1, iwk2) = 0
                            ch_Item1_1_cnt1_1(iwk1, iwk2) = 0
                            ch_Item1_1_cn1_1(iwk1, iwk2) = 0
                            ch_Item1_1_drt1_1(iwk1, iwk2) = 0
                            ch_Item1_1_dr1_1(iwk1, iwk2) = 90 * Math.PI / 180
                            ch_Item1_1_acnt(iwk1, iwk2) = 0
                            ch_Item1_1_acn(iwk1, iwk2) = 0
                            ch_Item1_1_Active2(iwk1, iwk2) = 0
                            ch_Item1_1_Active(iwk1, iwk2) = 1
                        End If
                    End If

                End If


                ' drt1_1 drives a repeating 121-call cycle. Calls 1 to 15 are a fan-out at speed
                ' 8, calls 16 to 120 are pure homing at speed 8 plus the stage number, and call
                ' 121 resets the counter so the next call starts the fan-out again.
                If ch_Item1_1_Active(iwk1, iwk2) = 1 Then
                    ch_Item1_1_drt1_1(iwk1, iwk2) += 1

                    If ch_Item1_1_drt1_1(iwk1, iwk2) >= 1 And ch_Item1_1_drt1_1(iwk1, iwk2) <= 15 Then
                        ch_Item1_1_dx(iwk1, iwk2) = 8
                        ch_Item1_1_dy(iwk1, iwk2) = 8
                        If m_Back_No = 1 And iwk2 = 0 Then
                            ' Math.Atan2(item minus target) points from the aim point (Px+25,
                            ' Py+30) to the item, and adding pi reverses it so the item heads
                            ' toward the aim point. Example: item at (100,100), aim at (100,200)
                            ' gives Atan2(-100,0) = -pi/2, plus pi gives pi/2, so cos = 0 and sin
                            ' = 1 and the item moves straight down onto the target.
                            ch_Item1_1_dr1_1(iwk1, iwk2) = 20 * iwk2 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Item1_1_y(iwk1, iwk2) - (ch_Jiki1_1_Py + 30), ch_Item1_1_x(iwk1, iwk2) - (ch_Jiki1_1_Px + 25))
                        End If
                        If m_Back_No = 2 And (iwk2 >= 0 And iwk2 <= 6) Then
                            ' Each slot adds 20 degrees on top of a -60 degree base, so the 7
                            ' stage-2 items spread evenly from -60 to +60 degrees around the aim
                            ' line. The heading is recomputed every call from the current
                            ' position, so the fan bends toward the player as it moves.
                            ch_Item1_1_dr1_1(iwk1, iwk2) = 20 * iwk2 * Math.PI / 180 + -60 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Item1_1_y(iwk1, iwk2) - (ch_Jiki1_1_Py + 30), ch_Item1_1_x(iwk1, iwk2) - (ch_Jiki1_1_Px + 25))
                        End If
                        If (m_Back_No >= 3 And m_Back_No <= 8) And (iwk2 >= 0 And iwk2 <= 8) Then
                            ' With a -80 degree base, slots 0 to 8 spread from -80 to +80 degrees
                            ' in 20-degree steps. For example, slot 4 gets 80 - 80 = 0 and flies
                            ' straight at the aim point.
                            ch_Item1_1_dr1_1(iwk1, iwk2) = 20 * iwk2 * Math.PI / 180 + -80 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Item1_1_y(iwk1, iwk2) - (ch_Jiki1_1_Py + 30), ch_Item1_1_x(iwk1, iwk2) - (ch_Jiki1_1_Px + 25))
                        End If

                    End If

                    If ch_Item1_1_drt1_1(iwk1, iwk2) >= 16 And ch_Item1_1_drt1_1(iwk1, iwk2) <= 120 Then
                        ' The homing speed rises with the stage: stage 1 moves 9 pixels per call
                        ' and stage 8 moves 16.
                        ch_Item1_1_dx(iwk1, iwk2) = 8 + m_Back_No
                        ch_Item1_1_dy(iwk1, iwk2) = 8 + m_Back_No
                        ch_Item1_1_dr1_1(iwk1, iwk2) = Math.PI + Math.Atan2(ch_Item1_1_y(iwk1, iwk2) - (ch_Jiki1_1_Py + 30), ch_Item1_1_x(iwk1, iwk2) - (ch_Jiki1_1_Px + 25))
                    End If
                    If ch_Item1_1_drt1_1(iwk1, iwk2) >= 121 Then
                        ch_Item1_1_drt1_1(iwk1, iwk2) = 0
                    End If

                    ' dx and dy always hold the same speed value, so multiplying by cos and sin of
                    ' the heading moves the item that many pixels along dr1_1.
                    ch_Item1_1_x(iwk1, iwk2) += ch_Item1_1_dx(iwk1, iwk2) * Math.Cos(ch_Item1_1_dr1_1(iwk1, iwk2))
                    ch_Item1_1_y(iwk1, iwk2) += ch_Item1_1_dy(iwk1, iwk2) * Math.Sin(ch_Item1_1_dr1_1(iwk1, iwk2))


                End If



                ' Active2 = 1 is set by the overlap test below and starts the collect countdown.
                ' cnt1_1 counts 1 to 20 while cn1_1 climbs by 2 to 20 over calls 1 to 10, then
                ' falls by 4 to -20 over calls 11 to 20.
                If ch_Item1_1_Active2(iwk1, iwk2) = 1 Then
                    ch_Item1_1_dx(iwk1, iwk2) = 0
                    ch_Item1_1_dy(iwk1, iwk2) = 0

                    If ch_Item1_1_cnt1_1(iwk1, iwk2) >= 0 And ch_Item1_1_cnt1_1(iwk1, iwk2) <= 20 Then
                        ch_Item1_1_cnt1_1(iwk1, iwk2) += 1
                    End If
                    If ch_Item1_1_cnt1_1(iwk1, iwk2) >= 1 And ch_Item1_1_cnt1_1(iwk1, iwk2) <= 10 Then
                        ch_Item1_1_cn1_1(iwk1, iwk2) += 2
                    End If
                    If ch_Item1_1_cnt1_1(iwk1, iwk2) >= 11 And ch_Item1_1_cnt1_1(iwk1, iwk2) <= 20 Then
                        ch_Item1_1_cn1_1(iwk1, iwk2) -= 4
                    End If

                    ' On the 20th call after contact, the item is parked far outside the play area
                    ' and marked 2. The release check at the end of this same pass then frees the
                    ' slot, and the value 2 keeps the collect step from running again.
                    If ch_Item1_1_cnt1_1(iwk1, iwk2) >= 20 Then
                        ch_Item1_1_cnt1_1(iwk1, iwk2) = 21
                        ch_Item1_1_x(iwk1, iwk2) = -5550
                        ch_Item1_1_y(iwk1, iwk2) = 5550
                        ch_Item1_1_Active2(iwk1, iwk2) = 2
                        If m_Jiki_No = 1 Then
                            ' Only the score of the current player number is raised, by 24 plus
                            ' that number. Player 1 gets 25 and player 4 gets 28.
                            m_Score_p1 += 24 + m_Jiki_No
                        End If
                        If m_Jiki_No = 2 Then
                            m_Score_p2 += 24 + m_Jiki_No
                        End If
                        If m_Jiki_No = 3 Then
                            m_Score_p3 += 24 + m_Jiki_No
                        End If
                        If m_Jiki_No = 4 Then
                            m_Score_p4 += 24 + m_Jiki_No
                        End If

                        ' With speed-up off, every collection resets the speed bonus to 0. With it
                        ' on, collections from enemies 0 to 55 while m_GameTime is between 1000
                        ' and 6000 add 1, capped at 6. Any other m_SpeedUp_On value leaves the
                        ' bonus unchanged.
                        If m_SpeedUp_On = 0 Then
                            ch_Item1_1_Jiki1_1_Speed = 0
                        End If
                        If m_SpeedUp_On = 1 Then
                            If m_GameTime >= 1000 And m_GameTime <= 6000 Then
                                If iwk1 >= 0 And iwk1 <= 55 Then
                                    ch_Item1_1_Jiki1_1_Speed += 1
                                    If ch_Item1_1_Jiki1_1_Speed >= 6 Then
                                        ch_Item1_1_Jiki1_1_Speed = 6
                                    End If
                                End If
                            End If
                        End If

                        ' m_Itemusuu counts collected items and is raised once per item, at the
                        ' end of its countdown.
                        m_Itemusuu += 1


                    End If
                End If

                ' The player's hit box is 50 wide and 60 tall from (Px, Py), tested against the
                ' item's centre point. It runs for every slot, but parked items at (-5550, 5550)
                ' can never fall inside it.
                If (ch_Item1_1_x(iwk1, iwk2) >= ch_Jiki1_1_Px And ch_Item1_1_x(iwk1, iwk2) <= (ch_Jiki1_1_Px + 50)) And
                                (ch_Item1_1_y(iwk1, iwk2) >= ch_Jiki1_1_Py And ch_Item1_1_y(iwk1, iwk2) <= (ch_Jiki1_1_Py + 60)) Then
                    ch_Item1_1_Active2(iwk1, iwk2) = 1
                End If

                ' The play area extends 130 pixels beyond the left and right edges and 100 beyond
                ' the top and bottom. Parked coordinates always fail this test, which frees
                ' collected slots. Active2 is not cleared here, only when the slot is respawned.
                If ch_Item1_1_x(iwk1, iwk2) <= (-130) Or ch_Item1_1_x(iwk1, iwk2) >= (B640 + WG * 2 + 130) Or ch_Item1_1_y(iwk1, iwk2) <= (-100) Or ch_Item1_1_y(iwk1, iwk2) >= (B720 + 100) Then
                    ch_Item1_1_x(iwk1, iwk2) = -5550
                    ch_Item1_1_y(iwk1, iwk2) = 5550
                    ch_Item1_1_dx(iwk1, iwk2) = 0
                    ch_Item1_1_dy(iwk1, iwk2) = 0
                    ch_Item1_1_cnt1_1(iwk1, iwk2) = 0
                    ch_Item1_1_cn1_1(iwk1, iwk2) = 0
                    ch_Item1_1_acnt(iwk1, iwk2) = 0
                    ch_Item1_1_Active(iwk1, iwk2) = 0
                End If


            Next iwk2
        Next iwk1


    End Sub

    ''' <summary>
    ''' Nothing is drawn until items are enabled and m_GameTime has reached 201. Each call also
    ''' advances the blink counter of each visible item, so how often this method runs sets the
    ''' blink speed.
    ''' </summary>
    Private Sub DrawItem1_1(ByVal CanvasWork As Bitmap)
        Dim iwk1 As Integer
        Dim iwk2 As Integer

        If m_Itemu_On = 1 Then

            If m_GameTime >= 201 Then

                For iwk1 = 0 To 64
                    For iwk2 = 0 To 8

                        '/*描画処理*/
                        If ch_Item1_1_Active(iwk1, iwk2) = 1 Or ch_Item1_1_Active2(iwk1, iwk2) = 1 Then
                            ' acnt cycles 1 to 11 and back to 0. acn rises by 2 for five calls and
                            ' falls by 2 for five, so it returns to its starting value every 11
                            ' calls.
                            ch_Item1_1_acnt(iwk1, iwk2) += 1
                            If ch_Item1_1_acnt(iwk1, iwk2) >= 1 And ch_Item1_1_acnt(iwk1, iwk2) <= 5 Then
                                ch_Item1_1_acn(iwk1, iwk2) += 2
                            End If
                            If ch_Item1_1_acnt(iwk1, iwk2) >= 6 And ch_Item1_1_acnt(iwk1, iwk2) <= 10 Then
                                ch_Item1_1_acn(iwk1, iwk2) -= 2
                            End If
                            If ch_Item1_1_acnt(iwk1, iwk2) >= 11 Then
                                ch_Item1_1_acnt(iwk1, iwk2) = 0
                            End If

                            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then   '/*左→右*/
                                ' 360 * 0 / 256 works out to 0 degrees, so odd stages draw the
                                ' sprite unrotated. A new Graphics and Matrix are made and
                                ' disposed for each item.
                                Dim canvasMat = New Matrix()
                                canvasMat.RotateAt(360 * 0 / 256, New Point(ch_Item1_1_x(iwk1, iwk2), ch_Item1_1_y(iwk1, iwk2)))
                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                g.Transform = canvasMat
                                ' Because integer division binds tighter than minus, this is x -
                                ' 24 and y - 12. The 48 by 24 source region of PicItem0_0 is
                                ' therefore centred on the item's position.
                                g.DrawImage(Me.PicItem0_0.Image, New Rectangle(New Point(ch_Item1_1_x(iwk1, iwk2) - 48 \ 2, ch_Item1_1_y(iwk1, iwk2) - 24 \ 2), New Size(48, 24)), New Rectangle(New Point(0, 0), New Size(48, 24)), GraphicsUnit.Pixel)
                                g.Dispose()
                                canvasMat.Dispose()
                            End If
                            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then   '/*上→下*/
                                Dim canvasMat = New Matrix()
                                ' Turning 90 degrees about the item's own centre keeps the sprite
                                ' centred there while standing it upright for the even stages.
                                canvasMat.RotateAt(90, New Point(ch_Item1_1_x(iwk1, iwk2), ch_Item1_1_y(iwk1, iwk2)))
                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                g.Transform = canvasMat
                                g.DrawImage(Me.PicItem0_0.Image, New Rectangle(New Point(ch_Item1_1_x(iwk1, iwk2) - 48 \ 2, ch_Item1_1_y(iwk1, iwk2) - 24 \ 2), New Size(48, 24)), New Rectangle(New Point(0, 0), New Size(48, 24)), GraphicsUnit.Pixel)
                                g.Dispose()
                                canvasMat.Dispose()
                            End If
                        End If
                    Next iwk2


                Next iwk1
            End If
        End If

    End Sub


    ''' <summary>
    ''' Resets all 65 enemy slots to inactive: each is parked horizontally centred at y = -8550, far
    ''' above the screen. Clearing BonBon_Cnt keeps MoveItem1_1 from spawning items for these slots
    ''' until the count reaches 18 again. Acnt1_1 and Acn1_1 are not reset here, only in
    ''' PutTeki1_1p.
    ''' </summary>
    Private Sub InitTeki1_1()
        Dim iwk1 As Integer

        For iwk1 = 0 To 64

            ' / is floating division, and assigning to Integer rounds to the nearest value, with
            ' halves going to even. Were B640 271, (271 - 30) / 2 = 120.5 would become 120.
            ch_Teki1_1_Px(iwk1) = (B640 - 30) / 2 + WG
            ch_Teki1_1_Py(iwk1) = -8550

            ch_Teki1_1_Dx(iwk1) = 0
            ch_Teki1_1_Dy(iwk1) = 0

            ch_Teki1_1_BonBon(iwk1) = 0
            ch_Teki1_1_BonBon_Cnt(iwk1) = 0
            ch_Teki1_1_Active(iwk1) = 0

            ch_Teki1_1_Mrt1_1(iwk1) = 0
            ch_Teki1_1_Mr1_1(iwk1) = 0
            ch_Teki1_1_Mrt1_2(iwk1) = 0
            ch_Teki1_1_Mr1_2(iwk1) = 0
            ch_Teki1_1_Mrt1_3(iwk1) = 0
            ch_Teki1_1_Mr1_3(iwk1) = 0

            ch_Teki1_1_Drt1_1(iwk1) = 0
            ch_Teki1_1_Dr1_1(iwk1) = 0

            ch_Teki1_1_Drt1_1(iwk1) = 0
            ch_Teki1_1_Dr1_1(iwk1) = 0

            ch_Teki1_1_Rt1_1(iwk1) = 0
            ch_Teki1_1_Rot1_1(iwk1) = 0
            ch_Teki1_1_Rt1_2(iwk1) = 0
            ch_Teki1_1_Rot1_2(iwk1) = 0
            ch_Teki1_1_Rt1_3(iwk1) = 0
            ch_Teki1_1_Rot1_3(iwk1) = 0

            ch_Teki1_1_Rt1_4(iwk1) = 0
            ch_Teki1_1_Rt1_5(iwk1) = 0
            ch_Teki1_1_Rt1_6(iwk1) = 0
            ch_Teki1_1_Rt1_7(iwk1) = 0
            ch_Teki1_1_Rt1_8(iwk1) = 0
            ch_Teki1_1_Rt1_9(iwk1) = 0
            ch_Teki1_1_Rt1_10(iwk1) = 0


            ch_Teki1_1_Sxyt1_1(iwk1) = 0
            ch_Teki1_1_Sx1_1(iwk1) = 0
            ch_Teki1_1_Sx1_2(iwk1) = 0
            ch_Teki1_1_Sy1_1(iwk1) = 0
            ch_Teki1_1_Sy1_2(iwk1) = 0
            ch_Teki1_1_BkfCt1_1(iwk1) = 0
            ch_Teki1_1_BkfCnt1_1(iwk1) = 0

        Next iwk1


    End Sub

    ''' <summary>
    ''' Performs the same reset as one pass of InitTeki1_1, but for the single enemy slot ti1_1.
    ''' </summary>
    Private Sub InitTeki1_1p(ByVal ti1_1 As Integer)
        Dim iwk1 As Integer

        iwk1 = ti1_1

        ch_Teki1_1_Px(iwk1) = (B640 - 30) / 2 + WG
        ch_Teki1_1_Py(iwk1) = -8550

        ch_Teki1_1_Dx(iwk1) = 0
        ch_Teki1_1_Dy(iwk1) = 0

        ch_Teki1_1_BonBon(iwk1) = 0
        ch_Teki1_1_BonBon_Cnt(iwk1) = 0
        ch_Teki1_1_Active(iwk1) = 0

        ch_Teki1_1_Mrt1_1(iwk1) = 0
        ch_Teki1_1_Mr1_1(iwk1) = 0
        ch_Teki1_1_Mrt1_2(iwk1) = 0
        ch_Teki1_1_Mr1_2(iwk1) = 0
        ch_Teki1_1_Mrt1_3(iwk1) = 0
        ch_Teki1_1_Mr1_3(iwk1) = 0

        ch_Teki1_1_Drt1_1(iwk1) = 0
        ch_Teki1_1_Dr1_1(iwk1) = 0

        ch_Teki1_1_Drt1_1(iwk1) = 0
        ch_Teki1_1_Dr1_1(iwk1) = 0

        ch_Teki1_1_Rt1_1(iwk1) = 0
        ch_Teki1_1_Rot1_1(iwk1) = 0
        ch_Teki1_1_Rt1_2(iwk1) = 0
        ch_Teki1_1_Rot1_2(iwk1) = 0
        ch_Teki1_1_Rt1_3(iwk1) = 0
        ch_Teki1_1_Rot1_3(iwk1) = 0

        ch_Teki1_1_Rt1_4(iwk1) = 0
        ch_Teki1_1_Rt1_5(iwk1) = 0
        ch_Teki1_1_Rt1_6(iwk1) = 0
        ch_Teki1_1_Rt1_7(iwk1) = 0
        ch_Teki1_1_Rt1_8(iwk1) = 0
        ch_Teki1_1_Rt1_9(iwk1) = 0
        ch_Teki1_1_Rt1_10(iwk1) = 0


        ch_Teki1_1_Sxyt1_1(iwk1) = 0
        ch_Teki1_1_Sx1_1(iwk1) = 0
        ch_Teki1_1_Sx1_2(iwk1) = 0
        ch_Teki1_1_Sy1_1(iwk1) = 0
        ch_Teki1_1_Sy1_2(iwk1) = 0
        ch_Teki1_1_BkfCt1_1(iwk1) = 0
        ch_Teki1_1_BkfCnt1_1(iwk1) = 0

    End Sub


    ''' <summary>
    ''' Places an enemy in slot ti1_1 at (PUT_PX, PUT_PY) with per-step deltas ADD_DX and ADD_DY,
    ''' then marks it active. If the slot is already active, the call changes nothing and gives no
    ''' sign of it. All timers, the animation counters and BonBon_Cnt start at 0, so the enemy's
    ''' item drop waits for that count to reach 18 again.
    ''' </summary>
    Private Sub PutTeki1_1p(ByVal ti1_1 As Integer, ByVal PUT_PX As Integer, ByVal PUT_PY As Integer, ByVal ADD_DX As Integer, ByVal ADD_DY As Integer)
        Dim iwk1 As Integer

        iwk1 = ti1_1
        If ch_Teki1_1_Active(iwk1) = 0 Then
            ch_Teki1_1_Px(iwk1) = PUT_PX
            ch_Teki1_1_Py(iwk1) = PUT_PY
            ch_Teki1_1_Dx(iwk1) = ADD_DX
            ch_Teki1_1_Dy(iwk1) = ADD_DY

            ch_Teki1_1_Mrt1_1(iwk1) = 0
            ch_Teki1_1_Mr1_1(iwk1) = 0
            ch_Teki1_1_Mrt1_2(iwk1) = 0
            ch_Teki1_1_Mr1_2(iwk1) = 0
            ch_Teki1_1_Mrt1_3(iwk1) = 0
            ch_Teki1_1_Mr1_3(iwk1) = 0

            ch_Teki1_1_Drt1_1(iwk1) = 0
            ch_Teki1_1_Dr1_1(iwk1) = 0

            ch_Teki1_1_Rt1_1(iwk1) = 0
            ch_Teki1_1_Rot1_1(iwk1) = 0
            ch_Teki1_1_Rt1_2(iwk1) = 0
            ch_Teki1_1_Rot1_2(iwk1) = 0
            ch_Teki1_1_Rt1_3(iwk1) = 0
            ch_Teki1_1_Rot1_3(iwk1) = 0

            ch_Teki1_1_Rt1_4(iwk1) = 0
            ch_Teki1_1_Rt1_5(iwk1) = 0
            ch_Teki1_1_Rt1_6(iwk1) = 0
            ch_Teki1_1_Rt1_7(iwk1) = 0
            ch_Teki1_1_Rt1_8(iwk1) = 0
            ch_Teki1_1_Rt1_9(iwk1) = 0
            ch_Teki1_1_Rt1_10(iwk1) = 0


            ch_Teki1_1_Sxyt1_1(iwk1) = 0
            ch_Teki1_1_Sx1_1(iwk1) = 0
            ch_Teki1_1_Sx1_2(iwk1) = 0
            ch_Teki1_1_Sy1_1(iwk1) = 0
            ch_Teki1_1_Sy1_2(iwk1) = 0
            ch_Teki1_1_BkfCt1_1(iwk1) = 0
            ch_Teki1_1_BkfCnt1_1(iwk1) = 0

            ch_Teki1_1_Acnt1_1(iwk1) = 0
            ch_Teki1_1_Acn1_1(iwk1) = 0

            ch_Teki1_1_BonBon(iwk1) = 0
            ch_Teki1_1_BonBon_Cnt(iwk1) = 0

            ch_Teki1_1_Active(iwk1) = 1

        End If

    End Sub

End Class
