Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "MoveJiki1_1Shot1_1"
    ''' <summary>
    ''' Steps every active shot once per frame. It sets speed and heading from the ship (m_Jiki_No),
    ''' the weapon level (ch_Jiki1_1_Shot1_1_No) and the block of 20 slots that index i falls in. It
    ''' then moves the shot, retires it off screen and tests it against the enemies of the current
    ''' stage (m_Back_No). Dr is in radians with y growing downward, so 4.712 (270°) moves straight
    ''' up. A ship, level or slot with no branch below keeps the Dx, Dy and Dr it already has.
    ''' </summary>
    Private Sub MoveJiki1_1Shot1_1()

        ' nc, na and nb are the enemy-slot counters for the stage 2, stage 3 and other-stage hit
        ' tests below. Each is set to 0 right before its own loop, so only one of them changes per
        ' shot per frame, and none carries a value from one shot to the next.
        Dim nc As Integer
        Dim na As Integer
        Dim i As Integer
        Dim nb As Integer
        ' i is the shot slot that the outer loop steps by one. Nothing inside the body changes it,
        ' so every branch below reads and writes the same slot for a whole iteration, and the hit
        ' tests see the position that was moved earlier in that iteration.
        i = 0
        ' Do ... Loop Until tests at the bottom, so slot 0 is processed even when
        ' ch_Jiki1_1_Shot1_1_MAX is below 0. The shot arrays need indices 0 through MAX.
        Do
            ' Only slots with Active = 1 are steered, moved or tested; a slot cleared during this
            ' pass still finishes the rest of this iteration.
            If ch_Jiki1_1_Shot1_1_Active(i) = 1 Then

                ' Ship 1 always moves at 30 pixels a frame; the weapon level only changes which
                ' slot blocks fly straight and which curve.
                If m_Jiki_No = 1 Then
                    ' Dx and Dy are the step in pixels per frame along x and y. They are always
                    ' set equal here, so the shot moves 30 pixels a frame whatever Dr is.
                    ch_Jiki1_1_Shot1_1_Dx(i) = 30
                    ' Dx scales Cos(Dr) and Dy scales Sin(Dr) in the move step, so the shot
                    ' travels along Dr itself only when the two are equal. DisplayJiki1_1Shot1_1
                    ' rotates the sprite by Dr, so unequal values would make a shot drift at an
                    ' angle to the way its sprite points.
                    ch_Jiki1_1_Shot1_1_Dy(i) = 30
                    ' Levels 1-3 share one straight nine-way fan; slots 180 and above get no
                    ' heading here.
                    If ch_Jiki1_1_Shot1_1_No >= 1 And ch_Jiki1_1_Shot1_1_No <= 3 Then
                        ' The heading depends only on which block of 20 indices i falls in, so
                        ' each block is one stream of the spread. In degrees: 270° (straight up),
                        ' 264°, 276°, 258°, 282°, 250°, 290°, 240° and 300°, a fan widening in
                        ' pairs around vertical.
                        If i >= 0 And i <= 19 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.71238898038469
                        ' Each constant is an angle in degrees times PI / 180. Example: 264 ×
                        ' 0.0174533 ≈ 4.60767, so slots 20-39 point 6° left of straight up. Each
                        ' frame they move 30 × cos 264° ≈ -3.1 pixels in x and 30 × sin 264° ≈
                        ' -29.8 in y.
                        If i >= 20 And i <= 39 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.60766922526503
                        If i >= 40 And i <= 59 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.817108735504349
                        If i >= 60 And i <= 79 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.50294947014537
                        If i >= 80 And i <= 99 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.921828490624009
                        ' The blocks pair up mirrored about 270°: 264 and 276, 258 and 282, 250
                        ' and 290, 240 and 300. The offsets grow 6°, 12°, 20° and 30°, so the
                        ' outer streams open wider than the inner ones. Because only i picks the
                        ' heading, the code that fills a slot decides which stream its shot joins.
                        If i >= 100 And i <= 119 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.363323129985823
                        If i >= 120 And i <= 139 Then ch_Jiki1_1_Shot1_1_Dr(i) = 5.061454830783555
                        If i >= 140 And i <= 159 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.1887902047863905
                        If i >= 160 And i <= 179 Then ch_Jiki1_1_Shot1_1_Dr(i) = 5.235987755982989
                    End If
                    ' Level 4 keeps the straight streams for slots 0-139 and turns slots 140-179
                    ' into a mirrored pair of curving shots.
                    If ch_Jiki1_1_Shot1_1_No = 4 Then
                        ' Level 4 writes the same seven straight headings as levels 1-3. They are
                        ' separate If statements, not ElseIf, so every range test runs for every
                        ' slot, but at most one matches because the ranges do not overlap.
                        If i >= 0 And i <= 19 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.71238898038469
                        If i >= 20 And i <= 39 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.60766922526503
                        If i >= 40 And i <= 59 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.817108735504349
                        If i >= 60 And i <= 79 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.50294947014537
                        If i >= 80 And i <= 99 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.921828490624009
                        If i >= 100 And i <= 119 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.363323129985823
                        If i >= 120 And i <= 139 Then ch_Jiki1_1_Shot1_1_Dr(i) = 5.061454830783555
                        ' Only the curving blocks read or advance Drt; straight blocks never touch
                        ' it. If the weapon level changes while a shot is in flight, a slot that
                        ' moves from a straight rule into a curving one starts its curve from
                        ' whatever Drt it already holds.
                        If i >= 140 And i <= 159 Then
                            ' Drt counts the frames this shot has been steered by a curve. The
                            ' launch phase only plays if Drt is 0 when the shot is fired, and this
                            ' method does not clear it when a shot is retired.
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' Curving shot: frames 1-4 fly at 130° (down and left), frames 5-14
                            ' turn 15° a frame to 130 + 150 = 280°, then it keeps turning 1° a
                            ' frame. A constant turn at 30 pixels a frame bends into a circle of
                            ' radius 30 / 0.01745 ≈ 1719 pixels.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.2689280275926285
                            ' Traced: frames 1-4 hold 130°, a step of 30 × cos 130° ≈ -19.3 in x
                            ' and 30 × sin 130° ≈ +23.0 in y, so the shot first drops about 92
                            ' pixels while sliding 77 left. Frames 5-14 add 0.2618 rad each,
                            ' giving 2.2689 + 10 × 0.2618 ≈ 4.8869 rad, the 280° named above.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 14 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.2617993877991494
                            ' Frames 15-300 are 286 frames at 1° each, so Dr grows to 280 + 286 =
                            ' 566°, about 9.88 rad. Dr is never wrapped into 0 to 2π. Cos, Sin and
                            ' the degree rotation in DisplayJiki1_1Shot1_1 are all periodic, so
                            ' values this large still give the right direction.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 15 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.017453292519943295
                            ' Past frame 300 the counter returns to 0, so on the next frame Drt is
                            ' 1 again and a shot still alive snaps back to its launch angle and
                            ' repeats the whole curve. Frame 301 itself changes no heading, since
                            ' no range above covers it.
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        ' Each heading in this block is 180° minus the matching heading in the
                        ' block above (50 = 180 - 130), and each turn has the opposite sign. The
                        ' two blocks therefore trace mirror-image paths about the vertical through
                        ' their launch points.
                        If i >= 160 And i <= 179 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' Mirror of the block above about vertical: 50° for frames 1-4, then
                            ' -15° a frame to 50 - 150 = -100° (260°), then -1° a frame.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.8726646259971648
                            ' Because the turn is subtracted, Dr goes negative: 0.8727 - 10 ×
                            ' 0.2618 ≈ -1.7453 rad (-100°) after frame 14. It keeps falling to
                            ' -100 - 286 = -386° by frame 300. Negative radians give the same Cos
                            ' and Sin as their positive equivalents, so no correction is needed.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 14 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.2617993877991494
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 15 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.017453292519943295
                            ' Drt is kept per slot, so the two blocks of a pair stay in step only
                            ' while their shots were launched on the same frame with Drt at 0.
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                    End If
                    ' Level 5 adds a second curving pair on slots 100-139.
                    If ch_Jiki1_1_Shot1_1_No = 5 Then
                        ' Level 5 keeps just the five middle streams straight: 270° and the ±6°
                        ' and ±12° pairs. Slots 100-139, which fly at 250° and 290° on levels 1-4,
                        ' curve here instead.
                        If i >= 0 And i <= 19 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.71238898038469
                        If i >= 20 And i <= 39 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.60766922526503
                        If i >= 40 And i <= 59 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.817108735504349
                        If i >= 60 And i <= 79 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.50294947014537
                        If i >= 80 And i <= 99 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.921828490624009
                        ' 140° for frames 1-4, then 18° a frame for frames 5-12 (8 × 18 = 144) to
                        ' 284°, then 1° a frame.
                        If i >= 100 And i <= 119 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' 2.44346 rad is 140°, 10° nearer horizontal than the 130° of the pair
                            ' in slots 140-179. It starts flatter: 30 × cos 140° ≈ -23.0 in x and
                            ' 30 × sin 140° ≈ +19.3 in y per frame.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.443460952792061
                            ' 0.31416 rad is 18°. Eight frames of it (5 to 12) add 144° and turn
                            ' 140° into 284°. This block therefore ends its fast turn two frames
                            ' sooner than the 130° block, which needs ten 15° steps.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 12 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.3141592653589793
                            ' Frames 13-300 are 288 frames of 1°, so Dr reaches 284 + 288 = 572°
                            ' before Drt wraps.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 13 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        ' Mirror of the block above: 40° turning to 40 - 144 = -104°, that is
                        ' 256°.
                        If i >= 120 And i <= 139 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' 0.69813 rad is 40°, that is 180° - 140°, the mirror of the block
                            ' above. Subtracting 144° over frames 5-12 gives 40 - 144 = -104°.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.6981317007977318
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 12 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.3141592653589793
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 13 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        ' Slots 140-179 are level 4's 130°/50° pair unchanged, so level 5 fires
                        ' two curving pairs plus five straight streams.
                        If i >= 140 And i <= 159 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.2689280275926285
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 14 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.2617993877991494
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 15 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 160 And i <= 179 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.8726646259971648
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 14 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.2617993877991494
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 15 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                    End If
                    ' Level 6 curves every block from slot 60 up.
                    If ch_Jiki1_1_Shot1_1_No = 6 Then
                        ' Level 6 narrows the straight streams to three (270°, 264° and 276°).
                        ' Slots 60-99 become a third curving pair, the one that launches flattest,
                        ' at 150° and 30°.
                        If i >= 0 And i <= 19 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.71238898038469
                        If i >= 20 And i <= 39 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.60766922526503
                        If i >= 40 And i <= 59 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.817108735504349
                        ' 150° for frames 1-4, then 27° a frame for frames 5-9 (5 × 27 = 135) to
                        ' 285°. The next block mirrors it from 30° to 255°.
                        If i >= 60 And i <= 79 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' 2.61799 rad is 150°. Per frame that is 30 × cos 150° ≈ -26.0 in x
                            ' and 30 × sin 150° = +15.0 in y, so over frames 1-4 the shot moves
                            ' about 104 pixels left and 60 down before it turns.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.6179938779914944
                            ' 0.47124 rad is 27°. Five steps of it turn 150° into 285°; among ship
                            ' 1's pairs only level 7's 42° block turns faster per frame.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 9 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.47123889803846897
                            ' Frames 10-300 are 291 frames of 1°, so this block ends at 285 + 291
                            ' = 576° before the wrap.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 10 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 80 And i <= 99 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' 0.5236 rad is 30°, that is 180° - 150°. Five subtracted 27° steps
                            ' take it to 30 - 135 = -105°, which is 255°.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.5235987755982988
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 9 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.47123889803846897
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 10 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        ' Blocks 100-179 repeat level 5's two pairs exactly. Level 6 thus has
                        ' three pairs, launching at 150°/30°, 140°/40° and 130°/50°, which end
                        ' their fast turns at 285°/255°, 284°/256° and 280°/260°.
                        If i >= 100 And i <= 119 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.443460952792061
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 12 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.3141592653589793
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 13 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 120 And i <= 139 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.6981317007977318
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 12 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.3141592653589793
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 13 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 140 And i <= 159 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.2689280275926285
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 14 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.2617993877991494
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 15 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 160 And i <= 179 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.8726646259971648
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 14 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.2617993877991494
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 15 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                    End If
                    ' Level 7 keeps only slots 0-19 straight up and fills slots 20-59 with the
                    ' tightest pair. Slots 60-179 repeat level 6's three pairs, so this level
                    ' fires four curving pairs and one straight stream.
                    If ch_Jiki1_1_Shot1_1_No = 7 Then
                        If i >= 0 And i <= 19 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.71238898038469
                        ' Tightest pair: 165° for frames 1-3, then 42° a frame for frames 4-6 (3 ×
                        ' 42 = 126) to 291°. The next block mirrors it from 15° to 249°.
                        If i >= 20 And i <= 39 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' 2.87979 rad is 165°, nearly horizontal: 30 × cos 165° ≈ -29.0 in x
                            ' and 30 × sin 165° ≈ +7.8 in y. Over frames 1-3 the shot moves about
                            ' 87 pixels left and 23 down. This is the only block on ship 1 that
                            ' holds its launch angle for three frames, not four.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 3 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.8797932657906435
                            ' 0.73304 rad is 42°. Three steps turn 165° into 291°, which is 21°
                            ' right of straight up and the widest final angle of ship 1's pairs
                            ' (280°, 284°, 285° and 291°).
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 4 And ch_Jiki1_1_Shot1_1_Drt(i) <= 6 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.7330382858376184
                            ' Frames 7-300 are 294 frames of 1°, so Dr reaches 291 + 294 = 585°
                            ' before Drt wraps.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 7 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 40 And i <= 59 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' 0.2618 rad is 15°, that is 180° - 165°. Subtracting three 42° steps
                            ' reaches 15 - 126 = -111°, which is 249°.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 3 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.2617993877991494
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 4 And ch_Jiki1_1_Shot1_1_Drt(i) <= 6 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.7330382858376184
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 7 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 60 And i <= 79 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.6179938779914944
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 9 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.47123889803846897
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 10 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 80 And i <= 99 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.5235987755982988
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 9 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.47123889803846897
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 10 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 100 And i <= 119 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.443460952792061
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 12 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.3141592653589793
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 13 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 120 And i <= 139 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.6981317007977318
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 12 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.3141592653589793
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 13 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 140 And i <= 159 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.2689280275926285
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 14 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.2617993877991494
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 15 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 160 And i <= 179 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.8726646259971648
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 14 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.2617993877991494
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 15 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                    End If
                End If

                ' Ship 2 aims at a fixed point just above the top edge: (WG + 320, -50) for level
                ' 1 and (WG + 270, -50) for levels 4-7. Math.Atan2 takes the y difference first,
                ' and its result, negative or not, goes straight into Cos and Sin.
                If m_Jiki_No = 2 Then
                    ' This level is the only one on ship 2 that sets headings for slots 180-259.
                    ' It covers fourteen blocks, compared with nine on the other levels.
                    If ch_Jiki1_1_Shot1_1_No = 1 Then
                        ' Level 1 of ship 2 is the only branch at 20 pixels a frame; the other
                        ' levels here use 30.
                        ch_Jiki1_1_Shot1_1_Dx(i) = 20
                        ch_Jiki1_1_Shot1_1_Dy(i) = 20
                        ' Slots 0-19 launch straight up, so at 20 pixels a frame the shot rises 80
                        ' pixels over frames 1-4 before it is aimed.
                        If i >= 0 And i <= 19 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.71238898038469
                            ' The aim is taken on the single frame Drt equals 5, from the shot's
                            ' position at that moment; afterwards Dr is left alone, so the shot
                            ' flies straight along that line. Example: a shot at x = WG + 220, y =
                            ' 350 gets Atan2(-400, 100) ≈ -1.326 rad (about -76°), moving up and
                            ' to the right.
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 5 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 320 - ch_Jiki1_1_Shot1_1_Px(i))
                            ' A slot that wraps here replays frames 1-4 from straight up and aims
                            ' again on frame 5. A shot still in play after 300 frames has covered
                            ' 300 × 20 = 6000 pixels, and it turns back to vertical once before
                            ' re-aiming.
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 20 And i <= 39 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' These blocks fly their launch angle for 5 frames and aim on frame 6,
                            ' one frame later than slots 0-19.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 5 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.60766922526503
                            ' Example for a shot to the right of the target: at x = WG + 420, y =
                            ' 350, Atan2(-400, -100) ≈ -1.816 rad (about -104°). The shot then
                            ' moves up and to the left, about 20 × cos ≈ -4.85 and 20 × sin ≈
                            ' -19.4 pixels a frame.
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 6 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 320 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 40 And i <= 59 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' Slots 20-139 launch along ship 1's straight fan angles (264°, 276°,
                            ' 258°, 282°, 250°, 290°). The streams spread for five frames and then
                            ' all head for the one aim point, each from its own position.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 5 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.817108735504349
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 6 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 320 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 60 And i <= 79 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 5 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.50294947014537
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 6 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 320 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 80 And i <= 99 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 5 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.921828490624009
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 6 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 320 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 100 And i <= 119 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 5 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.363323129985823
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 6 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 320 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 120 And i <= 139 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 5 Then ch_Jiki1_1_Shot1_1_Dr(i) = 5.061454830783555
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 6 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 320 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 140 And i <= 159 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' Side pair: launches at 135° (the next block at 45°), aims 26°
                            ' (0.4538 rad) to one side of the target line on frame 6, then re-aims
                            ' 2° (0.0349 rad) to the other side on frame 11.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 5 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.356194490192345
                            ' Worked case: a shot directly below the target, where Atan2 gives
                            ' -90°, is sent to -90 - 26 = -116°, up and to the left. On frame 11
                            ' it is re-aimed from its new position to 2° clockwise of the line to
                            ' the aim point, so it turns back toward that point.
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 6 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 320 - ch_Jiki1_1_Shot1_1_Px(i)) - 0.4537856055185257
                            ' Dr is left alone between frames 6 and 10 and after frame 11. Each
                            ' slot in these blocks therefore changes heading only three times per
                            ' 300-frame cycle: at launch, at the aim and at the re-aim.
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 11 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 320 - ch_Jiki1_1_Shot1_1_Px(i)) + 0.03490658503988659
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 160 And i <= 179 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 5 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.7853981633974483
                            ' The mirror block adds the 26° and subtracts the 2°. A shot below the
                            ' target first veers to -90 + 26 = -64°, up and to the right, and then
                            ' turns back toward the aim point.
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 6 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 320 - ch_Jiki1_1_Shot1_1_Px(i)) + 0.4537856055185257
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 11 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 320 - ch_Jiki1_1_Shot1_1_Px(i)) - 0.03490658503988659
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        ' DisplayJiki1_1Shot1_1 draws slots 180-219 and 220-259 with their own
                        ' sprites for ship 2. Levels 4-7 set no heading or speed for them.
                        If i >= 180 And i <= 199 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' Same pattern with a 4-frame launch, an aim on frame 5 and a re-aim
                            ' on frame 15; slots 220-259 use 9 launch frames, then frames 10 and
                            ' 23.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.356194490192345
                            ' 2.35619 rad is 135°. At 20 pixels a frame, each of frames 1-4 moves
                            ' about -14.1 in x and +14.1 in y. When the aim is taken on frame 5,
                            ' the shot is about 57 pixels left of and 57 below its launch point.
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 5 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 320 - ch_Jiki1_1_Shot1_1_Px(i)) - 0.4537856055185257
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 15 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 320 - ch_Jiki1_1_Shot1_1_Px(i)) + 0.03490658503988659
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 200 And i <= 219 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.7853981633974483
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 5 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 320 - ch_Jiki1_1_Shot1_1_Px(i)) + 0.4537856055185257
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 15 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 320 - ch_Jiki1_1_Shot1_1_Px(i)) - 0.03490658503988659
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 220 And i <= 239 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' Nine launch frames at 20 pixels put the shot about 127 pixels left
                            ' of and 127 below its start when it aims on frame 10. The re-aim
                            ' follows 13 frames later, on frame 23.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.356194490192345
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 10 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 320 - ch_Jiki1_1_Shot1_1_Px(i)) - 0.4537856055185257
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 23 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 320 - ch_Jiki1_1_Shot1_1_Px(i)) + 0.03490658503988659
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 240 And i <= 259 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' The 45° launch of this block moves +14.1 in x and +14.1 in y per
                            ' frame, to the right and down, mirroring the block above.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.7853981633974483
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 10 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 320 - ch_Jiki1_1_Shot1_1_Px(i)) + 0.4537856055185257
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 23 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 320 - ch_Jiki1_1_Shot1_1_Px(i)) - 0.03490658503988659
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                    End If
                    ' Levels 4-7 of ship 2 aim at WG + 270, 50 pixels left of level 1's point,
                    ' move at 30 pixels a frame and never re-aim. Because Drt is shared by all
                    ' levels, a slot already past frame 5 when the level changes flies on unaimed
                    ' until its counter wraps.
                    If ch_Jiki1_1_Shot1_1_No = 4 Then
                        ch_Jiki1_1_Shot1_1_Dx(i) = 30
                        ch_Jiki1_1_Shot1_1_Dy(i) = 30
                        ' Slots 0-139 fly ship 1's fixed straight fan at this level, with no
                        ' aiming.
                        If i >= 0 And i <= 19 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.71238898038469
                        If i >= 20 And i <= 39 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.60766922526503
                        If i >= 40 And i <= 59 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.817108735504349
                        If i >= 60 And i <= 79 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.50294947014537
                        If i >= 80 And i <= 99 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.921828490624009
                        If i >= 100 And i <= 119 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.363323129985823
                        If i >= 120 And i <= 139 Then ch_Jiki1_1_Shot1_1_Dr(i) = 5.061454830783555
                        If i >= 140 And i <= 159 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' 2.26893 rad is 130°. At 30 pixels a frame, the four launch frames
                            ' move the shot about 77 pixels left and 92 down before the aim.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.2689280275926285
                            ' Levels 4-7 aim once, on the first frame after the launch phase
                            ' (frame 5 here, frame 9 in the longer blocks).
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 5 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 160 And i <= 179 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.8726646259971648
                            ' Both blocks of the pair aim at the same point, each from where it
                            ' has drifted, so the pair converges on WG + 270 from both sides.
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 5 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                    End If
                    ' Level 5 moves the first aimed pair down to slots 100-139 (130°/50°, aim on
                    ' frame 5). Slots 140-179 get a pair that launches at 120°/60° and aims on
                    ' frame 9.
                    If ch_Jiki1_1_Shot1_1_No = 5 Then
                        ch_Jiki1_1_Shot1_1_Dx(i) = 30
                        ch_Jiki1_1_Shot1_1_Dy(i) = 30
                        If i >= 0 And i <= 19 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.71238898038469
                        If i >= 20 And i <= 39 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.60766922526503
                        If i >= 40 And i <= 59 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.817108735504349
                        If i >= 60 And i <= 79 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.50294947014537
                        If i >= 80 And i <= 99 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.921828490624009
                        If i >= 100 And i <= 119 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.2689280275926285
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 5 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 120 And i <= 139 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.8726646259971648
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 5 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 140 And i <= 159 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' Launches at 120° (the next block at 60°) for 8 frames and aims on
                            ' frame 9.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 8 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.0943951023931953
                            ' Eight launch frames at 120° move the shot 8 × 30 × cos 120° = -120
                            ' pixels in x and 8 × 30 × sin 120° ≈ +208 in y before the aim on
                            ' frame 9.
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 160 And i <= 179 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' The 60° mirror moves +120 in x and about +208 in y over its eight
                            ' launch frames, so at the aim the two blocks are about 240 pixels
                            ' apart if they launched from one point.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 8 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.0471975511965976
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                    End If
                    ' Level 6 turns every block from slot 60 up into an aimed pair, each with
                    ' eight launch frames and an aim on frame 9: 140°/40° at 60-99, 130°/50° at
                    ' 100-139 and 120°/60° at 140-179.
                    If ch_Jiki1_1_Shot1_1_No = 6 Then
                        ch_Jiki1_1_Shot1_1_Dx(i) = 30
                        ch_Jiki1_1_Shot1_1_Dy(i) = 30
                        If i >= 0 And i <= 19 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.71238898038469
                        If i >= 20 And i <= 39 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.60766922526503
                        If i >= 40 And i <= 59 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.817108735504349
                        If i >= 60 And i <= 79 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' 2.44346 rad is 140°. Eight frames at 30 pixels move about 184 pixels
                            ' left and 154 down before the aim.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 8 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.443460952792061
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 80 And i <= 99 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 8 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.6981317007977318
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 100 And i <= 119 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' At this level 130°/50° hold for eight frames, while on level 5 the
                            ' same angles in slots 100-139 aim on frame 5.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 8 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.2689280275926285
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 120 And i <= 139 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 8 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.8726646259971648
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 140 And i <= 159 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 8 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.0943951023931953
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 160 And i <= 179 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 8 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.0471975511965976
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                    End If
                    ' Level 7 adds a 150°/30° pair in slots 20-59 and keeps level 6's pairs in
                    ' slots 60-179 unchanged. Only slots 0-19 fly straight.
                    If ch_Jiki1_1_Shot1_1_No = 7 Then
                        ch_Jiki1_1_Shot1_1_Dx(i) = 30
                        ch_Jiki1_1_Shot1_1_Dy(i) = 30
                        If i >= 0 And i <= 19 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.71238898038469
                        If i >= 20 And i <= 39 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' 150° for eight frames at 30 pixels moves 240 × cos 150° ≈ -208 in x
                            ' and 240 × sin 150° = +120 in y before the aim on frame 9.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 8 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.6179938779914944
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 40 And i <= 59 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 8 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.5235987755982988
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 60 And i <= 79 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 8 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.443460952792061
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 80 And i <= 99 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 8 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.6981317007977318
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 100 And i <= 119 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 8 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.2689280275926285
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 120 And i <= 139 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 8 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.8726646259971648
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 140 And i <= 159 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 8 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.0943951023931953
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 160 And i <= 179 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 8 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.0471975511965976
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.Atan2(-50 - ch_Jiki1_1_Shot1_1_Py(i), WG + 270 - ch_Jiki1_1_Shot1_1_Px(i))
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                    End If
                End If

                ' Ship 3 moves 21 pixels a frame, and only level 1 sets headings. Its curving
                ' blocks turn 0.5° (0.008727 rad) a frame in their last phase, a circle of radius
                ' 21 / 0.008727 ≈ 2406 pixels.
                If m_Jiki_No = 3 Then
                    ch_Jiki1_1_Shot1_1_Dx(i) = 21
                    ch_Jiki1_1_Shot1_1_Dy(i) = 21
                    ' The speed of 21 was set before this check, so on every level ship 3's shots
                    ' move 21 pixels a frame, including slots that keep an old heading.
                    If ch_Jiki1_1_Shot1_1_No = 1 Then
                        If i >= 0 And i <= 19 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.71238898038469
                        If i >= 20 And i <= 39 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.60766922526503
                        If i >= 40 And i <= 59 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.817108735504349
                        If i >= 60 And i <= 79 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.50294947014537
                        If i >= 80 And i <= 99 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.921828490624009
                        If i >= 100 And i <= 119 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.363323129985823
                        If i >= 120 And i <= 139 Then ch_Jiki1_1_Shot1_1_Dr(i) = 5.061454830783555
                        ' These two blocks keep ship 1's 130°/50° curve with a final turn of 1° a
                        ' frame, not the 0.5° of slots 180 and up. At 21 pixels a frame the arc
                        ' radius is 21 / 0.017453 ≈ 1203 pixels.
                        If i >= 140 And i <= 159 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' At the slower speed, frames 1-4 move 21 × cos 130° ≈ -13.5 and 21 ×
                            ' sin 130° ≈ +16.1 per frame, about 54 pixels left and 64 down in all.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.2689280275926285
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 14 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.2617993877991494
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 15 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 160 And i <= 179 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.8726646259971648
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 14 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.2617993877991494
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 15 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 180 And i <= 199 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' This family sets the launch angle on frame 1 only and turns from
                            ' frame 2: 154° plus 7 × 18° gives 280°. The next block mirrors it,
                            ' 26° to -100° (260°).
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 1 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.6878070480712677
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 2 And ch_Jiki1_1_Shot1_1_Drt(i) <= 8 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.3141592653589793
                            ' Frames 9-300 are 292 frames of 0.5°, which add 146°, so Dr reaches
                            ' 280 + 146 = 426° before Drt wraps.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 9 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.008726646259971648
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 200 And i <= 219 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' 0.45379 rad is 26°, the mirror of 154°. Seven subtracted 18° steps
                            ' reach 26 - 126 = -100°.
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 1 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.4537856055185257
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 2 And ch_Jiki1_1_Shot1_1_Drt(i) <= 8 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.3141592653589793
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 9 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.008726646259971648
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 220 And i <= 239 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' 135° plus 5 × 28° (0.4887 rad) gives 275°; the next block mirrors
                            ' it, 45° to -95° (265°).
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 1 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.356194490192345
                            ' Five steps from frame 2 to 6 add 140°, reaching 275° on frame 6.
                            ' Frames 7-300 then add 294 × 0.5 = 147°, up to 422°.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 2 And ch_Jiki1_1_Shot1_1_Drt(i) <= 6 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.4886921905584123
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 7 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.008726646259971648
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 240 And i <= 259 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' 0.7854 rad is 45°, that is 180° - 135°. Frame 1 moves 21 × cos 45° ≈
                            ' +14.8 in x and +14.8 in y.
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 1 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.7853981633974483
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 2 And ch_Jiki1_1_Shot1_1_Drt(i) <= 6 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.4886921905584123
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 7 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.008726646259971648
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        ' DisplayJiki1_1Shot1_1 draws every ship 3 slot from 260 up with one
                        ' sprite, so this block and the one after it look the same.
                        If i >= 260 And i <= 279 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' 110° plus 5 × 33° (0.5760 rad) gives 275°; the next block mirrors
                            ' it, 70° to -95° (265°).
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 1 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.9198621771937625
                            ' 1.91986 rad is 110°, so frame 1 moves 21 × cos 110° ≈ -7.2 in x and
                            ' 21 × sin 110° ≈ +19.7 in y. Together with its 70° mirror, this is
                            ' the most downward launch of ship 3's families.
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 2 And ch_Jiki1_1_Shot1_1_Drt(i) <= 6 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.5759586531581288
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 7 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.008726646259971648
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        ' The last block runs to ch_Jiki1_1_Shot1_1_MAX, so every slot from 280 up
                        ' belongs to it.
                        If i >= 280 And i <= ch_Jiki1_1_Shot1_1_MAX Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            ' 1.22173 rad is 70°, that is 180° - 110°. Five subtracted 33° steps
                            ' reach 70 - 165 = -95°, which is 265°.
                            If ch_Jiki1_1_Shot1_1_Drt(i) = 1 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.2217304763960306
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 2 And ch_Jiki1_1_Shot1_1_Drt(i) <= 6 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.5759586531581288
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 7 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.008726646259971648
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                    End If
                End If

                ' With y downward, headings near 90° point down. Slots 60-139 fire a rear spread
                ' at 95°, 85°, 110° and 70°; 0-59 fire forward, and 140-179 curve as on ship 1.
                If m_Jiki_No = 4 Then
                    ' As on ship 3, the 30-pixel speed is set before the level check.
                    ch_Jiki1_1_Shot1_1_Dx(i) = 30
                    ch_Jiki1_1_Shot1_1_Dy(i) = 30
                    If ch_Jiki1_1_Shot1_1_No = 1 Then
                        If i >= 0 And i <= 19 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.71238898038469
                        If i >= 20 And i <= 39 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.60766922526503
                        If i >= 40 And i <= 59 Then ch_Jiki1_1_Shot1_1_Dr(i) = 4.817108735504349
                        ' 1.65806 rad is 95°: 30 × cos 95° ≈ -2.6 in x and 30 × sin 95° ≈ +29.9 in
                        ' y. This stream moves down the screen, 5° left of straight down.
                        If i >= 60 And i <= 79 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.6580627893946132
                        If i >= 80 And i <= 99 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.4835298641951802
                        ' 1.91986 rad (110°) and 1.22173 rad (70°) lie 20° either side of straight
                        ' down, the widest of the four rear streams.
                        If i >= 100 And i <= 119 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.9198621771937625
                        If i >= 120 And i <= 139 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.2217304763960306
                        ' Slots 140-179 are the same 130°/50° curving pair as on ship 1's level 4.
                        ' DisplayJiki1_1Shot1_1 draws all of ship 4's slots 0-179 with one sprite.
                        If i >= 140 And i <= 159 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 2.2689280275926285
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 14 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.2617993877991494
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 15 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) += 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                        If i >= 160 And i <= 179 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 4 Then ch_Jiki1_1_Shot1_1_Dr(i) = 0.8726646259971648
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 5 And ch_Jiki1_1_Shot1_1_Drt(i) <= 14 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.2617993877991494
                            If ch_Jiki1_1_Shot1_1_Drt(i) >= 15 And ch_Jiki1_1_Shot1_1_Drt(i) <= 300 Then ch_Jiki1_1_Shot1_1_Dr(i) -= 0.017453292519943295
                            If Not ch_Jiki1_1_Shot1_1_Drt(i) < 301 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                        End If
                    End If
                End If

                ' Move by speed times the unit vector of Dr. Example: Dr = 4.712 (270°) with Dx =
                ' Dy = 30 gives Px + 0 and Py - 30, that is 30 pixels up.
                ch_Jiki1_1_Shot1_1_Px(i) += ch_Jiki1_1_Shot1_1_Dx(i) * Math.Cos(ch_Jiki1_1_Shot1_1_Dr(i))
                ' Both coordinates are stepped from the same Dr before the off-screen and hit
                ' tests, so those tests always see this frame's position.
                ch_Jiki1_1_Shot1_1_Py(i) += ch_Jiki1_1_Shot1_1_Dy(i) * Math.Sin(ch_Jiki1_1_Shot1_1_Dr(i))
                '画面外か？
                If ch_Jiki1_1_Shot1_1_Px(i) <= (-300 + WG) Or ch_Jiki1_1_Shot1_1_Px(i) >= (B640 + 300 + WG) Or ch_Jiki1_1_Shot1_1_Py(i) <= -100 Or ch_Jiki1_1_Shot1_1_Py(i) >= (B720 + 300) Then
                    ' Margins reach 300 pixels beyond the left, right and bottom edges (WG, B640 +
                    ' WG, B720) but only 100 above y = 0, so shots leaving upward are retired
                    ' soonest. A retired shot is parked at (-5550, -5550) before the hit test
                    ' below, which still runs for it this frame. Every hit test also needs the
                    ' enemy's Py to be at least 190 while the shot's Py + 30 (-5520) must reach
                    ' it, so a parked shot can never score.
                    ch_Jiki1_1_Shot1_1_Px(i) = -5550
                    ch_Jiki1_1_Shot1_1_Py(i) = -5550
                    ' Drt, Stf and Stb of the slot are left as they are.
                    ' MoveJiki1_1_Stb1_1_Shot1_1 reads Stb for every shot slot, active or not, so
                    ' a burst already started for this slot carries on after the shot is retired.
                    ch_Jiki1_1_Shot1_1_Active(i) = 0
                End If
                '敵との当たり判定
                If m_Back_No = 2 Then
                    ' Stage 2 scans enemy slots 0-64, but only slots named in a branch below are
                    ' tested. Each enemy box is 30 wide and 60 tall from (Px, Py). It is shifted
                    ' right by ch_Back1_0_0_Obj00_Rt1_2 for 0-9 and 20-24, left by it for 10-19
                    ' and 25-29, and not shifted for 30-57.
                    nc = 0
                    ' Enemy slots are scanned from 0 upward, and the Ifs below test disjoint
                    ' ranges, so each enemy slot is tested at most once per shot per frame.
                    Do
                        If (nc >= 0 And nc <= 4) Or (nc >= 20 And nc <= 24) Then
                            ' The 30×30 shot box and the enemy box must share at least one point;
                            ' touching edges count because the tests use >= and <=. Example: shot
                            ' Px = 100, enemy Px = 80, Rt1_2 = 10 give an enemy span of 90-120 and
                            ' a shot span of 100-130; 130 ≥ 90 and 100 ≤ 120, so x overlaps. An
                            ' enemy whose Py is below 190 cannot be hit.
                            If ch_Teki1_1_Py(nc) >= 190 And ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(nc) + ch_Back1_0_0_Obj00_Rt1_2 And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(nc) + 30 + ch_Back1_0_0_Obj00_Rt1_2 And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(nc) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(nc) + 60 Then
                                ' With m_Laser_On non-zero the hit is still recorded and the shot
                                ' still used up, but BonBon is not set for the enemy.
                                If m_Laser_On = 0 Then
                                    ' BonBon = 1 takes the enemy out of the spark test in
                                    ' DisplayJiki1_1Shot1_1, which needs BonBon = 0. Setting it
                                    ' again for an enemy already at 1 changes nothing.
                                    ch_Teki1_1_BonBon(nc) = 1
                                End If
                                ' Clearing Active does not stop the scan: the shot goes on testing
                                ' the remaining enemy slots in this pass, so one shot can register
                                ' on several overlapping enemies in the same frame.
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ' Stb(i, nc) records that shot i hit enemy nc; it is only ever set
                                ' to 1 here. Its second dimension, like the enemy arrays, must
                                ' cover every index a branch can reach: up to 57.
                                ch_Jiki1_1_Shot1_1_Stb(i, nc) = 1
                            End If
                        End If
                        ' Slots 5-9 use the same right-shifted box as slots 0-4 and 20-24, in a
                        ' separate If.
                        If nc >= 5 And nc <= 9 Then
                            If ch_Teki1_1_Py(nc) >= 190 And ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(nc) + ch_Back1_0_0_Obj00_Rt1_2 And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(nc) + 30 + ch_Back1_0_0_Obj00_Rt1_2 And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(nc) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(nc) + 60 Then
                                If m_Laser_On = 0 Then
                                    ch_Teki1_1_BonBon(nc) = 1
                                End If
                                ' Each Stb(i, nc) = 1 makes MoveJiki1_1_Stb1_1_Shot1_1, which
                                ' reads the same array as Stb(shot, enemy), launch eight particles
                                ' from enemy nc. They start 15 pixels right of and below its Px
                                ' and Py. Because Active is cleared in the same step,
                                ' DisplayJiki1_1Shot1_1 skips slot i entirely until it is active
                                ' again.
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, nc) = 1
                            End If
                        End If
                        If (nc >= 10 And nc <= 14) Or (nc >= 25 And nc <= 29) Then
                            ' Left-shifted example: enemy Px = 80 and ch_Back1_0_0_Obj00_Rt1_2 =
                            ' 10 give an enemy span of 70-100. A shot at Px = 45 (span 45-75)
                            ' overlaps it by five pixels, while a shot at Px = 101 misses by one
                            ' pixel.
                            If ch_Teki1_1_Py(nc) >= 190 And ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(nc) - ch_Back1_0_0_Obj00_Rt1_2 And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(nc) + 30 - ch_Back1_0_0_Obj00_Rt1_2 And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(nc) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(nc) + 60 Then
                                If m_Laser_On = 0 Then
                                    ch_Teki1_1_BonBon(nc) = 1
                                End If
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, nc) = 1
                            End If
                        End If
                        If nc >= 15 And nc <= 19 Then
                            If ch_Teki1_1_Py(nc) >= 190 And ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(nc) - ch_Back1_0_0_Obj00_Rt1_2 And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(nc) + 30 - ch_Back1_0_0_Obj00_Rt1_2 And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(nc) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(nc) + 60 Then
                                If m_Laser_On = 0 Then
                                    ch_Teki1_1_BonBon(nc) = 1
                                End If
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, nc) = 1
                            End If
                        End If
                        If nc >= 30 And nc <= 54 Then
                            ' The unshifted test uses the same box as the spark test in
                            ' DisplayJiki1_1Shot1_1: the shot's Px within 30 pixels either side of
                            ' the enemy's, and its Py from 30 above to 60 below. The two tests
                            ' differ in the Py floor, which is 190 here and -120 there.
                            If ch_Teki1_1_Py(nc) >= 190 And ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(nc) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(nc) + 30 And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(nc) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(nc) + 60 Then
                                If m_Laser_On = 0 Then
                                    ch_Teki1_1_BonBon(nc) = 1
                                End If
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, nc) = 1
                            End If
                        End If
                        ' Slots 55-57 must be further down the screen than the rest before they
                        ' count. Example: an enemy at Py = 300 can be hit in slots 0-54 but not in
                        ' slot 55, and one at Py = 500 not yet in slots 56 or 57.
                        If nc = 55 Then
                            ' Slot 55 is only hittable once its Py reaches 360, and slots 56 and
                            ' 57 once it reaches 580.
                            If ch_Teki1_1_Py(nc) >= 360 And ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(nc) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(nc) + 30 And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(nc) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(nc) + 60 Then
                                If m_Laser_On = 0 Then
                                    ch_Teki1_1_BonBon(nc) = 1
                                End If
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, nc) = 1
                            End If
                        End If
                        If nc = 56 Or nc = 57 Then
                            If ch_Teki1_1_Py(nc) >= 580 And ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(nc) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(nc) + 30 And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(nc) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(nc) + 60 Then
                                If m_Laser_On = 0 Then
                                    ch_Teki1_1_BonBon(nc) = 1
                                End If
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, nc) = 1
                            End If
                        End If
                        ' nc runs 0 to 64 inclusive; slots 58-64 are not tested.
                        nc += 1
                    Loop Until nc > 64
                ElseIf m_Back_No = 3 Then
                    ' Stage 3 shifts differently from stage 2: 0-9 unshifted, 10-19 shifted right,
                    ' and 20-29 shifted left; 30-57 are tested as on
                    ' stage 2.
                    na = 0
                    Do
                        ' Stage 3 tests slots 0-9 with no shift, where stage 2 shifts them right.
                        ' When ch_Back1_0_0_Obj00_Rt1_2 is not zero, the same enemy position can
                        ' be hit on one stage and missed on the other.
                        If na >= 0 And na <= 9 Then
                            If ch_Teki1_1_Py(na) >= 190 And ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(na) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(na) + 30 And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(na) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(na) + 60 Then
                                If m_Laser_On = 0 Then
                                    ch_Teki1_1_BonBon(na) = 1
                                End If
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, na) = 1
                            End If
                        End If
                        If na >= 10 And na <= 19 Then
                            ' Slots 10-19 move right by ch_Back1_0_0_Obj00_Rt1_2 here, the
                            ' opposite direction from stage 2. With Px = 80 and a shift of 10, the
                            ' box spans 90-120.
                            If ch_Teki1_1_Py(na) >= 190 And ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(na) + ch_Back1_0_0_Obj00_Rt1_2 And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(na) + 30 + ch_Back1_0_0_Obj00_Rt1_2 And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(na) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(na) + 60 Then
                                If m_Laser_On = 0 Then
                                    ch_Teki1_1_BonBon(na) = 1
                                End If
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, na) = 1
                            End If
                        End If
                        If na >= 20 And na <= 29 Then
                            ' Slots 20-29 all shift left here. On stage 2 slots 20-24 shift right
                            ' and 25-29 shift left.
                            If ch_Teki1_1_Py(na) >= 190 And ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(na) - ch_Back1_0_0_Obj00_Rt1_2 And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(na) + 30 - ch_Back1_0_0_Obj00_Rt1_2 And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(na) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(na) + 60 Then
                                If m_Laser_On = 0 Then
                                    ch_Teki1_1_BonBon(na) = 1
                                End If
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, na) = 1
                            End If
                        End If
                        ' From slot 30 up, stage 3 repeats the stage 2 tests exactly, including
                        ' the 190, 360 and 580 Py floors.
                        If na >= 30 And na <= 54 Then
                            If ch_Teki1_1_Py(na) >= 190 And ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(na) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(na) + 30 And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(na) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(na) + 60 Then
                                If m_Laser_On = 0 Then
                                    ch_Teki1_1_BonBon(na) = 1
                                End If
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, na) = 1
                            End If
                        End If
                        If na = 55 Then
                            If ch_Teki1_1_Py(na) >= 360 And ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(na) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(na) + 30 And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(na) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(na) + 60 Then
                                If m_Laser_On = 0 Then
                                    ch_Teki1_1_BonBon(na) = 1
                                End If
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, na) = 1
                            End If
                        End If
                        If na = 56 Or na = 57 Then
                            If ch_Teki1_1_Py(na) >= 580 And ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(na) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(na) + 30 And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(na) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(na) + 60 Then
                                If m_Laser_On = 0 Then
                                    ch_Teki1_1_BonBon(na) = 1
                                End If
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, na) = 1
                            End If
                        End If
                        ' na runs 65 passes like nc, though only slots 0-57 reach a test.
                        na += 1
                    Loop Until na > 64
                Else
                    ' Every other stage tests slots 0-54 unshifted plus 55-57 with their higher Py
                    ' thresholds; slots 58-64 are scanned but never tested.
                    nb = 0
                    Do
                        ' The default branch applies no ch_Back1_0_0_Obj00_Rt1_2 shift at all, so
                        ' slots that are shifted on stages 2 and 3 are tested at their raw Px
                        ' here.
                        If nb >= 0 And nb <= 54 Then
                            If ch_Teki1_1_Py(nb) >= 190 And ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(nb) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(nb) + 30 And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(nb) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(nb) + 60 Then
                                If m_Laser_On = 0 Then
                                    ch_Teki1_1_BonBon(nb) = 1
                                End If
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, nb) = 1
                            End If
                        End If
                        If nb = 55 Then
                            If ch_Teki1_1_Py(nb) >= 360 And ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(nb) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(nb) + 30 And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(nb) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(nb) + 60 Then
                                If m_Laser_On = 0 Then
                                    ch_Teki1_1_BonBon(nb) = 1
                                End If
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, nb) = 1
                            End If
                        End If
                        If nb = 56 Or nb = 57 Then
                            If ch_Teki1_1_Py(nb) >= 580 And ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(nb) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(nb) + 30 And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(nb) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(nb) + 60 Then
                                If m_Laser_On = 0 Then
                                    ch_Teki1_1_BonBon(nb) = 1
                                End If
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, nb) = 1
                            End If
                        End If
                        nb += 1
                    Loop Until nb > 64
                End If
            End If
            ' The index advances for inactive slots too, so every slot from 0 to MAX is visited
            ' each frame.
            i += 1
        Loop Until i > ch_Jiki1_1_Shot1_1_MAX
    End Sub
#End Region

End Class
