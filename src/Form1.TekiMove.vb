' Moves one enemy or enemy-shot slot by one step per call. The slot index ti1_1 selects entries in
' parallel ch_Teki1_1 arrays that hold the slot's position, step sizes, heading Mr, counters and
' flags, and all of these persist between calls. The stage number m_Back_No and the index choose
' the motion: a straight run along y, a heading swung or turned by a counter Mrt and applied with
' Cos and Sin, or a loop whose Dx and Dy are rebuilt from Mr on each call. After moving, stages 1
' and 2 raise bonus flags at two fixed game times, and a slot that leaves a box around the play
' area is parked at a fixed point and made inactive. A point on the slot is then tested against a
' box around the player, removal always runs before that contact test, and a slot whose Active
' flag is not 1 is skipped entirely.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Advances slot ti1_1 by one step. The index goes straight into every ch_Teki1_1 array with no
    ''' bounds check here, so each array must cover it, and the stage 5 blocks test indices as high
    ''' as 2500. Each block below tests m_Back_No and the index with its own If rather than ElseIf.
    ''' If two ranges overlap, both moves apply in the same call and add up in the order the blocks
    ''' appear.
    ''' </summary>
    Private Sub MoveTeki1_1(ti1_1 As Integer)

        ' Only a slot whose Active flag is exactly 1 is moved, removed or tested for contact. For
        ' any other value the call does nothing, so a slot deactivated by the removal step below
        ' stays where it was parked until Active is set back to 1.
        If ch_Teki1_1_Active(ti1_1) = 1 Then

            '---------------------------------------------------------------- 大きく上下しながら前進
            If ch_Teki1_1_Py(ti1_1) >= 30 And ch_Teki1_1_Py(ti1_1) <= B720 + 600 Then

                ' BkfCt is bumped before it is read, so it takes the values 1..20 and is cleared
                ' on the frame it reaches 20. BkfCnt rises by 1 for 10 frames and then falls by 1
                ' for 10 frames: it peaks at +10 and is back where it started every 20 frames.
                ' This runs only while Py is between 30 and B720 + 600, and B720 + 600 is also the
                ' y value at which the slot is removed.
                If ch_Teki1_1_BkfCt1_1(ti1_1) >= 0 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 20 Then
                    ch_Teki1_1_BkfCt1_1(ti1_1) = ch_Teki1_1_BkfCt1_1(ti1_1) + 1
                End If
                If ch_Teki1_1_BkfCt1_1(ti1_1) >= 1 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 10 Then
                    ch_Teki1_1_BkfCnt1_1(ti1_1) = ch_Teki1_1_BkfCnt1_1(ti1_1) + 1
                End If
                If ch_Teki1_1_BkfCt1_1(ti1_1) >= 11 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 20 Then
                    ch_Teki1_1_BkfCnt1_1(ti1_1) = ch_Teki1_1_BkfCnt1_1(ti1_1) - 1
                End If

                If ch_Teki1_1_BkfCt1_1(ti1_1) >= 20 Then
                    ch_Teki1_1_BkfCt1_1(ti1_1) = 0
                End If

            End If

            '---------------------------------------------------------------- プレーヤーの動きと同期して横移動(敵のパルスエネルギー弾等)
            If D2_1D = 100 Then
                ' While D2_1D is 100, the Sxyt counter picks one of four 10-value bands. In each
                ' band the Sx1_1/Sy1_1 pair and the Sx1_2/Sy1_2 pair step by 2 in opposite
                ' directions. Sxyt is only read and cleared in this method, never advanced. If it
                ' rises by 1 per call from 1, the first pair reaches +20 on both axes after band
                ' 1, 0 after band 2, -20 after band 3 and 0 after band 4, and the second pair
                ' mirrors it.
                If ch_Teki1_1_Sxyt1_1(ti1_1) >= 1 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 10 Then
                    ch_Teki1_1_Sx1_1(ti1_1) = ch_Teki1_1_Sx1_1(ti1_1) + 2
                    ch_Teki1_1_Sy1_1(ti1_1) = ch_Teki1_1_Sy1_1(ti1_1) + 2
                    ch_Teki1_1_Sx1_2(ti1_1) = ch_Teki1_1_Sx1_2(ti1_1) - 2
                    ch_Teki1_1_Sy1_2(ti1_1) = ch_Teki1_1_Sy1_2(ti1_1) - 2
                End If
                If ch_Teki1_1_Sxyt1_1(ti1_1) >= 11 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 20 Then
                    ch_Teki1_1_Sx1_1(ti1_1) = ch_Teki1_1_Sx1_1(ti1_1) - 2
                    ch_Teki1_1_Sy1_1(ti1_1) = ch_Teki1_1_Sy1_1(ti1_1) - 2
                    ch_Teki1_1_Sx1_2(ti1_1) = ch_Teki1_1_Sx1_2(ti1_1) + 2
                    ch_Teki1_1_Sy1_2(ti1_1) = ch_Teki1_1_Sy1_2(ti1_1) + 2
                End If
                If ch_Teki1_1_Sxyt1_1(ti1_1) >= 21 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 30 Then
                    ch_Teki1_1_Sx1_1(ti1_1) = ch_Teki1_1_Sx1_1(ti1_1) - 2
                    ch_Teki1_1_Sy1_1(ti1_1) = ch_Teki1_1_Sy1_1(ti1_1) - 2
                    ch_Teki1_1_Sx1_2(ti1_1) = ch_Teki1_1_Sx1_2(ti1_1) + 2
                    ch_Teki1_1_Sy1_2(ti1_1) = ch_Teki1_1_Sy1_2(ti1_1) + 2
                End If
                If ch_Teki1_1_Sxyt1_1(ti1_1) >= 31 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 40 Then
                    ch_Teki1_1_Sx1_1(ti1_1) = ch_Teki1_1_Sx1_1(ti1_1) + 2
                    ch_Teki1_1_Sy1_1(ti1_1) = ch_Teki1_1_Sy1_1(ti1_1) + 2
                    ch_Teki1_1_Sx1_2(ti1_1) = ch_Teki1_1_Sx1_2(ti1_1) - 2
                    ch_Teki1_1_Sy1_2(ti1_1) = ch_Teki1_1_Sy1_2(ti1_1) - 2
                End If
                ' The test uses >= 40, so the value 40 first takes the last step of the 31..40
                ' band and is then cleared in the same call. A value above 40 is cleared without
                ' any move, and a negative value matches no band and is left alone.
                If ch_Teki1_1_Sxyt1_1(ti1_1) >= 40 Then
                    ch_Teki1_1_Sxyt1_1(ti1_1) = 0
                End If

            End If

            ' Stages 1 and 6 share one set of patterns, chosen by slot index. Slots inside 0..125
            ' that match none of the inner ranges, such as 58..95, get no move from this block but
            ' still go through the removal and contact steps.
            If m_Back_No = 1 Or m_Back_No = 6 Then
                If ti1_1 >= 0 And ti1_1 <= 125 Then
                    If m_Back_No >= 1 Then

                        ' 大型海坊主1
                        If (ti1_1 >= 0 And ti1_1 <= 2) Or ti1_1 = 55 Then


                            If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 9 Then
                                'ボス発射時
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                    ' Mrt counts from 0 and is raised only while it is 0..120, so
                                    ' it climbs 1, 2, ... 121 and then stays at 121. Over the
                                    ' first 120 calls, Mr goes +90, +90, -90, -90 in 30-call bands
                                    ' and ends where it began. From the 121st call on, the
                                    ' 121..240 band matches on every call, so Mr grows by 3 each
                                    ' time and the heading makes a full turn every 120 calls.
                                    ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 Then
                                    ch_Teki1_1_Mrt1_1(ti1_1) = 0
                                End If
                                ' The step uses Dy as a speed on both axes. Dx is not read here.
                                ' The x part is Dy / 2 times the cosine and the y part is Dy *
                                ' 1.54 times the sine, so the path is stretched along y. With Dy =
                                ' 4 and Mr = 0 the step is (2, 0), and with Mr = 90 it is (about
                                ' 0, 6.16).
                                ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos((ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                                ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin((ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                            End If
                            If m_Back_No = 7 Or m_Back_No = 8 Then
                                'ポス発射時
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                    ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 Then
                                    ch_Teki1_1_Mrt1_1(ti1_1) = 0
                                End If
                                ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos(Math.PI + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                                ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin(Math.PI + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)

                            End If
                        End If


                        ' 小さい海坊主
                        If ti1_1 >= 96 And ti1_1 <= 100 Then
                            If m_Back_No >= 1 Then
                                ' For slots 96..100, Mrt climbs to 121 and then holds, and no band
                                ' covers 121, so Mr changes only during the first 120 calls. It
                                ' moves -2 for 60 calls, -4 for 30 and -1 for 30, a total turn of
                                ' -270 degrees. After that the heading stays fixed and the slot
                                ' moves in a straight line.
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                    ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 2
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 2
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 4
                                    ch_Teki1_1_Dy(ti1_1) = ch_Teki1_1_Dy(ti1_1) - 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
                                    ch_Teki1_1_Dy(ti1_1) = ch_Teki1_1_Dy(ti1_1) - 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then
                                    ch_Teki1_1_Mrt1_1(ti1_1) = 0
                                End If
                                ' Dx and Dy are recomputed from Mr on every call, with radius 9 on
                                ' x and 4 on y, and then added to the position. If Mr starts at 0,
                                ' the first step is (9, 0). After the full -270 degree turn, the
                                ' cosine is about 0 and the sine is 1, so the slot then moves
                                ' (about 0, 4) per call.
                                ch_Teki1_1_Dx(ti1_1) = 9 * Math.Cos((ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                                ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin((ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                                ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
                                ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
                            End If

                        End If

                        ' 小さい海坊主
                        If ti1_1 >= 101 And ti1_1 <= 105 Then
                            If m_Back_No >= 1 Then
                                ' Slots 101..105 mirror slots 96..100, with the same counter and
                                ' band lengths. Here Mr turns +2, +2, +4 and +1 per call, +270
                                ' degrees in all over the first 120 calls, and then holds.
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                    ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 2
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 2
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 4
                                    ch_Teki1_1_Dy(ti1_1) = ch_Teki1_1_Dy(ti1_1) - 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
                                    ch_Teki1_1_Dy(ti1_1) = ch_Teki1_1_Dy(ti1_1) - 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then
                                    ch_Teki1_1_Mrt1_1(ti1_1) = 0
                                End If


                                ' Adding Math.PI turns the heading by 180 degrees, and x uses
                                ' radius 6 instead of 9. With Mr = 0 the step is (-6, about 0).
                                ' After the +270 degree turn the angle is 450 degrees, the same as
                                ' 90, so the step becomes (about 0, 4). That is the same end
                                ' heading as slots 96..100, reached from the opposite x direction.
                                ch_Teki1_1_Dx(ti1_1) = 6 * Math.Cos(Math.PI + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                                ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(Math.PI + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                                ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
                                ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
                            End If

                        End If

                        ' 右1
                        If (ti1_1 >= 16 And ti1_1 <= 18) Or (ti1_1 >= 22 And ti1_1 <= 24) Or (ti1_1 >= 39 And ti1_1 <= 43) Then
                            If m_Back_No >= 1 Then

                                '----------------------------------------------------------------------- 小型海坊主右1
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                    ' For these slots Mrt climbs to 121 and stays there, and every
                                    ' band from 1 to 180 adds 1. So from the first call on, Mr
                                    ' grows by 1 on each call without end, one full turn every 360
                                    ' calls, and the slot loops instead of settling on a heading.
                                    ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
                                End If

                                '海坊主耐久力
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then
                                    ch_Teki1_1_Mrt1_1(ti1_1) = 0
                                End If
                                '-----------------------------------------------------------------------
                                If m_Back_No >= 1 Then
                                    ' The heading is Mr degrees added to -1.0471975511965976
                                    ' radians, which is -60 degrees, with radius 3 on x and 4 on
                                    ' y. With Mr = 0 the step is (1.5, about -3.46). As Mr grows,
                                    ' the heading sweeps the full circle, so the path is a loop
                                    ' rather than a line.
                                    ch_Teki1_1_Dx(ti1_1) = 3 * Math.Cos(-1.0471975511965976 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                                    ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(-1.0471975511965976 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                                End If
                                ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
                                ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
                            End If
                        End If

                        ' 左1
                        If (ti1_1 >= 19 And ti1_1 <= 21) Or (ti1_1 >= 25 And ti1_1 <= 27) Or (ti1_1 >= 44 And ti1_1 <= 48) Then
                            If m_Back_No >= 1 Then

                                '----------------------------------------------------------------------- 小型海坊主左1
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                    ' This mirrors the right-hand pattern with the same counter,
                                    ' but Mr falls by 1 on every call, so the heading turns the
                                    ' other way at the same rate.
                                    ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
                                End If

                                '海坊主耐久力
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then
                                    ch_Teki1_1_Mrt1_1(ti1_1) = 0
                                End If
                                '-----------------------------------------------------------------------
                                If m_Back_No >= 1 Then
                                    ' 4.1887902047863905 radians is 240 degrees, so with Mr = 0
                                    ' the step is (-1.5, about -3.46), the x mirror of the
                                    ' right-hand start. Mr falling by 1 per call keeps the loop
                                    ' mirrored.
                                    ch_Teki1_1_Dx(ti1_1) = 3 * Math.Cos(4.1887902047863905 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                                    ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(4.1887902047863905 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                                End If
                                ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
                                ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
                            End If
                        End If

                        ' 下1 左1
                        If ti1_1 >= 49 And ti1_1 <= 51 Then
                            If m_Back_No >= 1 Then

                                '----------------------------------------------------------------------- 小型海坊主下1
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                    ' Here Mrt is cleared once it reaches 120, so it cycles
                                    ' through 1..120 and only the 1..60 and 61..120 bands are
                                    ' used. Each subtracts 1, so Mr falls by 1 on every call. The
                                    ' value 120 takes its -1 before it is cleared.
                                    ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
                                End If
                                '海坊主耐久力
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then
                                    ch_Teki1_1_Mrt1_1(ti1_1) = 0
                                End If
                                '-----------------------------------------------------------------------
                                If m_Back_No >= 1 Then
                                    ' 1.0471975511965976 radians is 60 degrees, so with Mr = 0 the
                                    ' step is (1.5, about 3.46), the y mirror of the right-hand
                                    ' start. The heading then turns by -1 degree per call.
                                    ch_Teki1_1_Dx(ti1_1) = 3 * Math.Cos(1.0471975511965976 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                                    ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(1.0471975511965976 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                                End If
                                ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
                                ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
                            End If
                        End If

                        ' 下2　右1
                        If ti1_1 >= 52 And ti1_1 <= 54 Then
                            If m_Back_No >= 1 Then

                                '----------------------------------------------------------------------- 小型海坊主下2
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                    ' This uses the same 120-call cycle as slots 49..51, but each
                                    ' band adds 1, so Mr rises by 1 on every call.
                                    ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
                                End If
                                '海坊主耐久力
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then
                                    ch_Teki1_1_Mrt1_1(ti1_1) = 0
                                End If
                                '-----------------------------------------------------------------------
                                If m_Back_No >= 1 Then
                                    ' 2.0943951023931953 radians is 120 degrees, so with Mr = 0
                                    ' the step is (-1.5, about 3.46). Mr rising by 1 turns the
                                    ' heading in the same rotational direction as the right-hand
                                    ' pattern.
                                    ch_Teki1_1_Dx(ti1_1) = 3 * Math.Cos(2.0943951023931953 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                                    ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(2.0943951023931953 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                                End If
                                ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
                                ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)

                            End If
                        End If


                        ' 敵 音波砲
                        If (ti1_1 >= 3 And ti1_1 <= 15) Or (ti1_1 >= 28 And ti1_1 <= 32) Or (ti1_1 >= 33 And ti1_1 <= 37) Or ti1_1 = 38 Or ti1_1 = 56 Then

                            If m_Back_No >= 1 Then

                                '発射前
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 361 Then
                                    ' Mrt is raised while it is 0..361, so it reaches 361 and the
                                    ' reset below returns it to 0 in that same call, giving a
                                    ' 361-call cycle. Over calls 1..240, Mr moves +90, -90, -90,
                                    ' +90, +90, -90, -90, +90 in 30-call bands, a double
                                    ' side-to-side swing that ends where it began. Over calls
                                    ' 241..360 it adds 360, one full turn. Mr is never wrapped, so
                                    ' it grows by 360 per cycle, and Cos and Sin accept the larger
                                    ' angle.
                                    ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                                End If

                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 150 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 151 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 181 And ch_Teki1_1_Mrt1_1(ti1_1) <= 210 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 211 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 And ch_Teki1_1_Mrt1_1(ti1_1) <= 360 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 361 Then
                                    ch_Teki1_1_Mrt1_1(ti1_1) = 0
                                End If


                                ' Dy alone is the speed here, and the heading is Mr plus 90
                                ' degrees. With Mr = 0 the step is (about 0, Dy), straight along
                                ' +y. With Mr = 90 the step is (-Dy, about 0). Dx is not read.
                                ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Cos(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                                ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)

                            End If
                        End If

                        'ボス パルス
                        If ti1_1 = 57 Then
                            If m_Back_No >= 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then

                                ' This is the same swing as the sonic pattern but on a 241-call
                                ' cycle, since Mrt reaches 241 and is reset in that call. Mr goes
                                ' +90, -90, -90, +90 over calls 1..120 and then +360 over calls
                                ' 121..240, so each cycle is one side-to-side swing followed by a
                                ' full turn.
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 241 Then
                                    ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                                End If

                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then
                                    ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                                End If
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 Then
                                    ch_Teki1_1_Mrt1_1(ti1_1) = 0
                                End If

                                ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Cos(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                                ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)

                            End If
                        End If


                    End If
                End If
            End If

            ' Stage 2 moves most slots straight and keeps swinging patterns only for slots 30..32
            ' and 56.
            If m_Back_No = 2 Then
                If ti1_1 >= 0 And ti1_1 <= 29 Then
                    ' Math.Cos(Math.PI / 2) is not exactly 0 in double arithmetic; it is about
                    ' 6.1e-17, so Px moves by a negligible amount. Math.Sin(Math.PI / 2) is 1, so
                    ' Py moves by the full Dy. In effect the slot travels straight along y at Dy
                    ' per call, whatever Dx holds.
                    ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * Math.Cos(Math.PI / 2)
                    ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2)
                End If
                ' The four ranges join into 33..55.
                If (ti1_1 >= 33 And ti1_1 <= 36) Or (ti1_1 >= 37 And ti1_1 <= 44) Or (ti1_1 >= 45 And ti1_1 <= 48) Or (ti1_1 >= 49 And ti1_1 <= 55) Then
                    ' Slots 30..32 and 56 are outside this range because they have their own
                    ' patterns below. A range that also covered them would add a straight step on
                    ' top of their swing.
                    ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * Math.Cos(Math.PI / 2)
                    ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2)
                End If

                ' 敵 音波
                If ti1_1 >= 30 And ti1_1 <= 32 Then

                    '発射前
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 121 Then
                        ' This is a 121-call cycle: Mrt reaches 121 and is cleared in the same
                        ' call. Mr goes +90, -90, -90, +90 in 30-call bands and ends each cycle
                        ' where it began. Unlike the stage 1 and 6 sonic slots, these only swing
                        ' and make no full turn.
                        ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                    End If

                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                        ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                        ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                        ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                        ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                    End If

                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then
                        ch_Teki1_1_Mrt1_1(ti1_1) = 0
                    End If


                    ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Cos(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                    ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                End If


                'ボス パルス
                If ti1_1 = 56 Then
                    If m_Back_No >= 1 Then

                        ' Slot 56 in stage 2 uses the 361-call cycle: two side-to-side swings,
                        ' then a full turn over calls 241..360, moving at speed Dy along Mr plus
                        ' 90 degrees.
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 361 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                        End If

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 150 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 151 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 181 And ch_Teki1_1_Mrt1_1(ti1_1) <= 210 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 211 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 And ch_Teki1_1_Mrt1_1(ti1_1) <= 360 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 361 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If


                        ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Cos(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)

                    End If
                End If


            End If


            If m_Back_No = 3 Then
                ' And binds tighter than Or in Visual Basic, so this test reads as
                ' (0..29) or (30..43).
                If ti1_1 >= 0 And ti1_1 <= 29 Or ti1_1 >= 30 And ti1_1 <= 43 Then
                    ' Stage 3 moves slots 0..43 straight along y at Dy per call, as in stage 2.
                    ' Slots 44..55 get no move from this block but still go through removal and
                    ' contact.
                    ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * Math.Cos(Math.PI / 2)
                    ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2)
                End If

                'ボス パルス
                If ti1_1 = 56 Then
                    If m_Back_No >= 1 Then

                        ' Slot 56 in stage 3 repeats the stage 2 slot 56 cycle as a separate copy,
                        ' so a change to one block does not carry over to the other.
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 361 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                        End If

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 150 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 151 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 181 And ch_Teki1_1_Mrt1_1(ti1_1) <= 210 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 211 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 And ch_Teki1_1_Mrt1_1(ti1_1) <= 360 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 361 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If


                        ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Cos(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)

                    End If
                End If


            End If

            ' This block runs only when m_Back_No is exactly 4000. Stage 4 has its own block
            ' further down, which tests for 4.
            If m_Back_No = 4000 Then

                ' 敵 H1 移動
                If ti1_1 >= 0 And ti1_1 <= 3 Then


                    ' The sway counter runs only while Py is between -460 and B720 + 160. Outside
                    ' that band Mr is left unchanged, but the move below still applies every
                    ' frame.
                    If ch_Teki1_1_Py(ti1_1) >= -460 And ch_Teki1_1_Py(ti1_1) <= B720 + 160 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 121 Then
                            ' Inside the band, Mrt runs a 121-call cycle, reaching 121 and
                            ' clearing in that call. Mr moves -90, +90, +90, -90 in 30-call bands,
                            ' so the heading swings to one side, back through the start to the
                            ' other side, and returns.
                            ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If
                    End If
                    ' Here Dx scales the x part and Dy the y part, and the heading is 90 plus Mr
                    ' degrees. With Mr = 0 the step is (about 0, Dy). At the -90 extreme it is
                    ' (Dx, about 0), and at +90 it is (-Dx, about 0).
                    ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * Math.Cos((90 + (ch_Teki1_1_Mr1_1(ti1_1))) * Math.PI / 180)
                    ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin((90 + (ch_Teki1_1_Mr1_1(ti1_1))) * Math.PI / 180)

                End If


                ' 使わない2
                If ti1_1 = 16 Or ti1_1 = 17 Or ti1_1 >= 20 And ti1_1 <= 23 Then

                    If m_Back_No = 4 Then
                        '-----------------------------------------------------------------------　H1-1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
                        End If
                        '海坊主耐久力
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If
                        ch_Teki1_1_Dx(ti1_1) = 2 * Math.Cos(-1.0471975511965976 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(-1.0471975511965976 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                        ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)

                    End If
                End If

                ' 使わない2
                If ti1_1 = 18 Or ti1_1 = 19 Or ti1_1 >= 24 And ti1_1 <= 27 Then

                    If m_Back_No = 4 Then
                        ' 使わない4
                        '-----------------------------------------------------------------------　H1-2　
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
                        End If
                        '海坊主耐久力
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If
                        ch_Teki1_1_Dx(ti1_1) = 2 * Math.Cos(4.1887902047863905 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(4.1887902047863905 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                        ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)


                    End If
                End If

                ' 直進弾
                If (ti1_1 >= 4 And ti1_1 <= 15) Or (ti1_1 >= 28 And ti1_1 <= 56) Then

                    ' Mr is set to 90 on every call, so any value it held before is ignored. The
                    ' step is then Dx times about 0 on x and the full Dy on y, a straight run
                    ' along y.
                    ch_Teki1_1_Mr1_1(ti1_1) = 90
                    ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * Math.Cos((ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                    ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin((ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                End If

            End If

            ' In stage 4, slots 0..4 swing, slots 10..19 turn in half-circles, slot 56 runs the
            ' long sonic cycle, and the remaining listed slots move straight.
            If m_Back_No = 4 Then
                If ti1_1 >= 0 And ti1_1 <= 4 Then

                    'ボス発射時
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 121 Then
                        ' This is the same 121-call swing as the stage 2 sonic slots. Mr goes +90,
                        ' -90, -90, +90 and returns to its start each cycle, moving at speed Dy
                        ' along Mr plus 90 degrees.
                        ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                        ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                        ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                        ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                        ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                    End If

                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then
                        ch_Teki1_1_Mrt1_1(ti1_1) = 0
                    End If


                    ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Cos(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                    ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)

                End If


                ' These ranges join into 5..9 and 20..55, and every such slot moves straight along
                ' y at Dy per call.
                If (ti1_1 >= 5 And ti1_1 <= 9) Or (ti1_1 >= 20 And ti1_1 <= 24) Or (ti1_1 >= 25 And ti1_1 <= 27) Or (ti1_1 >= 28 And ti1_1 <= 32) Or (ti1_1 >= 33 And ti1_1 <= 41) Or (ti1_1 >= 42 And ti1_1 <= 46) Or (ti1_1 >= 47 And ti1_1 <= 55) Then
                    ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * Math.Cos(Math.PI / 2)
                    ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2)
                End If

                If (ti1_1 >= 10 And ti1_1 <= 14) Then
                    If m_Back_No >= 1 Then
                        '-----------------------------------------------------------------------
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 320 Then
                            ' Mrt is raised while it is 0..320 and cleared once it reaches 320,
                            ' giving a 320-call cycle. Mr rises by 1 only on calls 1..180, so each
                            ' cycle turns the heading 180 degrees and then holds it for calls
                            ' 181..320. Starting from Mr = 0, the heading is -60 degrees before
                            ' the first call, 120 degrees after call 180, and stays at 120 until
                            ' the next cycle carries it on to 300.
                            ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
                        End If

                        '海坊主耐久力
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If

                        If m_Back_No >= 1 Then
                            ' This uses the same -60 degree base and the same 3 and 4 radii as the
                            ' stage 1 right-hand slots. Only the turning schedule above differs.
                            ch_Teki1_1_Dx(ti1_1) = 3 * Math.Cos(-1.0471975511965976 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                            ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(-1.0471975511965976 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                        End If
                        ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)

                    End If
                End If


                If (ti1_1 >= 15 And ti1_1 <= 19) Then
                    If m_Back_No >= 1 Then
                        '-----------------------------------------------------------------------
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 320 Then
                            ' This mirrors slots 10..14 with the same 320-call cycle, but Mr falls
                            ' by 1 on calls 1..180, so each half-circle turns the other way.
                            ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
                        End If

                        '海坊主耐久力
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If

                        If m_Back_No >= 1 Then
                            ' The 240 degree base matches the stage 1 left-hand slots, so with Mr
                            ' = 0 the step is (-1.5, about -3.46).
                            ch_Teki1_1_Dx(ti1_1) = 3 * Math.Cos(4.1887902047863905 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                            ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(4.1887902047863905 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                        End If
                        ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)

                    End If
                End If


                'ボス パルス
                If ti1_1 = 56 Then
                    If m_Back_No >= 1 Then

                        ' Slot 56 in stage 4 uses the same 361-call swing-then-turn cycle as slot
                        ' 56 in stages 2, 3 and 5.
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 361 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                        End If

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 150 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 151 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 181 And ch_Teki1_1_Mrt1_1(ti1_1) <= 210 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 211 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 And ch_Teki1_1_Mrt1_1(ti1_1) <= 360 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 361 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If


                        ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Cos(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)

                    End If
                End If


            End If

            ' Stage 5 moves slots 0..55 straight and uses index ranges from 1000 upward for its
            ' swaying and looping patterns.
            If m_Back_No = 5 Then
                If (ti1_1 >= 0 And ti1_1 <= 13) Or (ti1_1 >= 14 And ti1_1 <= 17) Or (ti1_1 >= 18 And ti1_1 <= 32) Or (ti1_1 >= 33 And ti1_1 <= 55) Then
                    ' The four ranges join into 0..55, which leaves slot 56 to its own block
                    ' below. Each listed slot moves straight along y at Dy per call.
                    ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * Math.Cos(Math.PI / 2)
                    ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2)
                End If

                If ti1_1 >= 1000 And ti1_1 <= 2000 Then

                    ' This is the same sway as stage 4000 slots 0..3. While Py is between -460 and
                    ' B720 + 160, Mrt runs a 121-call cycle and Mr swings -90, back, +90, back.
                    ' Outside that band, Mr keeps its last value.
                    If ch_Teki1_1_Py(ti1_1) >= -460 And ch_Teki1_1_Py(ti1_1) <= B720 + 160 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 121 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If
                    End If
                    ' The step is Dx on x and Dy on y along 90 plus Mr degrees, and it applies
                    ' whether or not the sway counter ran this call.
                    ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * Math.Cos((90 + (ch_Teki1_1_Mr1_1(ti1_1))) * Math.PI / 180)
                    ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin((90 + (ch_Teki1_1_Mr1_1(ti1_1))) * Math.PI / 180)


                End If

                If ti1_1 >= 2000 And ti1_1 <= 2200 Then
                    If m_Back_No = 5 Then
                        '-----------------------------------------------------------------------　Center A
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ' Mrt climbs to 121 and holds, and every band up to 180 adds 1. So Mr
                            ' rises by 1 on every call, the same endless loop as the stage 1
                            ' right-hand slots.
                            ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
                        End If
                        '海坊主耐久力
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If
                        ' The base is -60 degrees with radius 3 on x and 4 on y, so with Mr = 0
                        ' the step is (1.5, about -3.46).
                        ch_Teki1_1_Dx(ti1_1) = 3 * Math.Cos(-1.0471975511965976 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(-1.0471975511965976 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                        ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)

                    End If
                End If

                If ti1_1 >= 2300 And ti1_1 <= 2500 Then
                    If m_Back_No = 5 Then
                        '-----------------------------------------------------------------------　Center A
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ' This mirrors the block above with the same counter, but Mr falls by
                            ' 1 on every call.
                            ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
                        End If
                        '海坊主耐久力
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If
                        ' The base is 240 degrees, so with Mr = 0 the step is (-1.5, about -3.46),
                        ' turning the opposite way to slots 2000..2200.
                        ch_Teki1_1_Dx(ti1_1) = 3 * Math.Cos(4.1887902047863905 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(4.1887902047863905 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                        ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)

                    End If
                End If

                'ボス パルス
                If ti1_1 = 56 Then
                    If m_Back_No >= 1 Then
                        ' Slot 56 in stage 5 repeats the 361-call cycle used for slot 56 in stages
                        ' 2, 3 and 4.
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 361 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
                        End If

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 150 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 151 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 181 And ch_Teki1_1_Mrt1_1(ti1_1) <= 210 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 211 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 And ch_Teki1_1_Mrt1_1(ti1_1) <= 360 Then
                            ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 361 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If

                        ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Cos(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                    End If
                End If

            End If
            ' In stages 1 and 2, slots are marked with BonBon at two set game times. This is the
            ' same flag the contact test below sets.
            If m_Back_No = 1 Or m_Back_No = 2 Then
                'サニックブルにクリアーボーナスを与える。
                If m_GameTime = 4100 Then
                    If ti1_1 >= 0 And ti1_1 <= 48 Then
                        ch_Teki1_1_BonBon(ti1_1) = 1
                    End If
                End If
                If m_GameTime = 4200 Then
                    ' Slots 49..55 are flagged at exactly 4200 under the same rules, 100 time
                    ' units after the first group.
                    If ti1_1 >= 49 And ti1_1 <= 55 Then
                        ch_Teki1_1_BonBon(ti1_1) = 1
                    End If
                End If
            End If

            '----------------------------------------------------------------後処理 画面の外に出たら消去
            If ch_Teki1_1_Px(ti1_1) <= WG - 730 Or _
               ch_Teki1_1_Px(ti1_1) >= WG + B640 + 700 Or _
               ch_Teki1_1_Py(ti1_1) <= -2600 Or _
               ch_Teki1_1_Py(ti1_1) >= B720 + 600 _
                Then
                ' The slot is parked and made inactive before the contact test runs. Clearing
                ' Active does not skip the rest of this frame, so a slot removed here is still
                ' tested for contact, at its parked position (B640 - 30) / 2, Er6550.
                ch_Teki1_1_Px(ti1_1) = (B640 - 30) / 2
                ch_Teki1_1_Py(ti1_1) = Er6550
                ' The removal box spans x from WG - 730 to WG + B640 + 700 and y from -2600 to
                ' B720 + 600, and touching an edge counts as out. Once Active is 0, later calls
                ' stop at the check at the top of the method, so the parked slot stays still until
                ' Active is set to 1 again.
                ch_Teki1_1_Active(ti1_1) = 0
            End If

            'プレーヤーと接触
            If ch_Teki1_1_Px(ti1_1) + 15 <= ch_Jiki1_1_Px + 50 And ch_Teki1_1_Px(ti1_1) + 15 >= ch_Jiki1_1_Px And _
               ch_Teki1_1_Py(ti1_1) + 15 <= ch_Jiki1_1_Py + 80 And ch_Teki1_1_Py(ti1_1) + 15 >= ch_Jiki1_1_Py + 20 Then
                ' The point tested is (Px + 15, Py + 15) on the slot, against a box 50 wide and 60
                ' tall whose corner is (Jiki Px, Jiki Py + 20). With the player at (100, 200), a
                ' slot hits when Px is 85..135 and Py is 205..265, edges included.
                ch_Teki1_1_BonBon(ti1_1) = 1
                ' The player flag is shared by all slots, and this method only sets it, so any one
                ' slot touching the player is enough to raise it.
                ch_Jiki1_1_BonBon = 1
            End If
        End If


    End Sub


End Class
