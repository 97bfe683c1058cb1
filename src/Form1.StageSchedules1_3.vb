' Each of the three routines runs a fixed spawn timeline for one value of m_Back_No. It compares
' the shared counter m_GameTime against exact values and calls PutTeki1_1p with a slot index, an x
' built from the centre expression (B640 - 30) / 2 + WG plus an offset, a y, and two further
' integer arguments. Every test is an equality, so an entry fires only on a call where m_GameTime
' holds exactly that value, and a value the counter skips never spawns its entry. In stage one,
' m_Screen_No chooses between two sets of side offsets that reuse the same slot indices. The only
' state these routines change is m_GameTime itself: when m_Boss_Game_On is 1, each routine moves
' it from 203 to 3400.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Timeline for m_Back_No = 1. Slots 0-15 drop in from y = -300 around the centre, two side
    ''' groups (16-27 and 39-54) depend on m_Screen_No, and slots 28-38 and 56 close the stage.
    ''' </summary>
    Sub Put_GameNo01()

        ' Every spawn and the boss jump sit inside this test, so the routine does nothing for any
        ' other m_Back_No. Because the three routines gate on 1, 2 and 3, at most one of them acts
        ' for a given value.
        If m_Back_No = 1 Then
512:        If m_GameTime = 600 Then
                ' X is the centre line (B640 - 30) / 2 + WG plus an offset. With B640 = 640 and WG
                ' = 0 the centre is 305, so the "- 90" wave at 640 lands at 215 and the "+ 90"
                ' wave at 680 at 395. Under Option Strict Off, "/" is floating division, so an odd
                ' B640 - 30 yields a half value that is a Double before it is passed.
                PutTeki1_1p(0, (B640 - 30) / 2 + WG, -300, 4, 4)
            End If
513:        If m_GameTime = 640 Then
                PutTeki1_1p(1, (B640 - 30) / 2 + WG - 90, -300, 4, 4)
            End If
514:        If m_GameTime = 680 Then
                PutTeki1_1p(2, (B640 - 30) / 2 + WG + 90, -300, 4, 4)
            End If
515:        If m_GameTime = 750 Then
                PutTeki1_1p(3, (B640 - 30) / 2 + WG, -300, 4, 4)
            End If
516:        If m_GameTime = 800 Then
                ' Slots 4 and 5 form a pair 120 to either side of centre, at 185 and 425 when B640
                ' = 640 and WG = 0. They are released ten ticks apart.
                PutTeki1_1p(4, (B640 - 30) / 2 + WG - 120, -300, 4, 4)
            End If
517:        If m_GameTime = 810 Then
                PutTeki1_1p(5, (B640 - 30) / 2 + WG + 120, -300, 4, 4)
            End If
518:        If m_GameTime = 850 Then
                PutTeki1_1p(6, (B640 - 30) / 2 + WG - 100, -300, 4, 4)
            End If
519:        If m_GameTime = 900 Then
                ' Offsets are written as sums: - 100 shifts the 800/810 pair left, giving 85 for
                ' slot 7 and 325 for slot 8 in the same example. At 1000/1010 the pair is shifted
                ' right by 100 instead, giving 285 and 525.
                PutTeki1_1p(7, (B640 - 30) / 2 + WG - 120 - 100, -300, 4, 4)
            End If
520:        If m_GameTime = 910 Then
                PutTeki1_1p(8, (B640 - 30) / 2 + WG + 120 - 100, -300, 4, 4)
            End If
521:        If m_GameTime = 950 Then
                PutTeki1_1p(9, (B640 - 30) / 2 + WG + 100, -300, 4, 4)
            End If
522:        If m_GameTime = 1000 Then
                PutTeki1_1p(10, (B640 - 30) / 2 + WG - 120 + 100, -300, 4, 4)
            End If
523:        If m_GameTime = 1010 Then
                PutTeki1_1p(11, (B640 - 30) / 2 + WG + 120 + 100, -300, 4, 4)
            End If
524:        If m_GameTime = 1110 Then
                ' Slots 12-15 are built around +80, which is 385 in the example. Slot 15 at 1420
                ' fires after the side groups' first wave at 1400, because only the time value
                ' decides when an entry fires, not its position in the code.
                PutTeki1_1p(12, (B640 - 30) / 2 + WG + 80, -300, 4, 4)
            End If
526:        If m_GameTime = 1260 Then
                PutTeki1_1p(13, (B640 - 30) / 2 + WG - 140 + 80, -300, 4, 4)
            End If
527:        If m_GameTime = 1270 Then
                PutTeki1_1p(14, (B640 - 30) / 2 + WG + 140 + 80, -300, 4, 4)
            End If
528:        If m_GameTime = 1420 Then
                PutTeki1_1p(15, (B640 - 30) / 2 + WG + 80, -300, 4, 4)
            End If
530:        If m_Screen_No = 0 Then
531:            If m_GameTime = 1400 Then
                    ' Side group for m_Screen_No = 0, entering at y = 300 instead of -300. Slots
                    ' 16-18 use centre - 380 (-75 in the example) and slots 19-21 use centre + 380
                    ' (685). At 1400, 1450 and 1500 one left and one right slot fire in the same
                    ' call, and 1600-1800 repeat this with slots 22-27.
                    PutTeki1_1p(16, (B640 - 30) / 2 - 380 + WG, 300, 4, 4)
                End If
532:            If m_GameTime = 1450 Then
                    PutTeki1_1p(17, (B640 - 30) / 2 - 380 + WG, 300, 4, 4)
                End If
533:            If m_GameTime = 1500 Then
                    PutTeki1_1p(18, (B640 - 30) / 2 - 380 + WG, 300, 4, 4)
                End If
535:            If m_GameTime = 1400 Then
                    PutTeki1_1p(19, (B640 - 30) / 2 + 380 + WG, 300, 4, 4)
                End If
536:            If m_GameTime = 1450 Then
                    PutTeki1_1p(20, (B640 - 30) / 2 + 380 + WG, 300, 4, 4)
                End If
537:            If m_GameTime = 1500 Then
                    PutTeki1_1p(21, (B640 - 30) / 2 + 380 + WG, 300, 4, 4)
                End If

538:            If m_GameTime = 1600 Then
                    PutTeki1_1p(22, (B640 - 30) / 2 - 380 + WG, 300, 4, 4)
                End If
539:            If m_GameTime = 1700 Then
                    PutTeki1_1p(23, (B640 - 30) / 2 - 380 + WG, 300, 4, 4)
                End If
540:            If m_GameTime = 1800 Then
                    PutTeki1_1p(24, (B640 - 30) / 2 - 380 + WG, 300, 4, 4)
                End If
542:            If m_GameTime = 1600 Then
                    PutTeki1_1p(25, (B640 - 30) / 2 + 380 + WG, 300, 4, 4)
                End If
543:            If m_GameTime = 1700 Then
                    PutTeki1_1p(26, (B640 - 30) / 2 + 380 + WG, 300, 4, 4)
                End If
544:            If m_GameTime = 1800 Then
                    PutTeki1_1p(27, (B640 - 30) / 2 + 380 + WG, 300, 4, 4)
                End If
545:        End If
547:        If m_Screen_No = 1 Then
548:            If m_GameTime = 1400 Then
                    ' This block reuses slots 16-27 at the same times but at ±700, which is -395
                    ' and 1005 in the example. The two blocks cannot both run, because m_Screen_No
                    ' cannot be both 0 and 1. Any other value runs neither block, so these slots
                    ' are not spawned.
                    PutTeki1_1p(16, (B640 - 30) / 2 - 700 + WG, 300, 4, 4)
                End If
549:            If m_GameTime = 1450 Then
                    PutTeki1_1p(17, (B640 - 30) / 2 - 700 + WG, 300, 4, 4)
                End If
550:            If m_GameTime = 1500 Then
                    PutTeki1_1p(18, (B640 - 30) / 2 - 700 + WG, 300, 4, 4)
                End If

551:            If m_GameTime = 1400 Then
                    PutTeki1_1p(19, (B640 - 30) / 2 + 700 + WG, 300, 4, 4)
                End If
552:            If m_GameTime = 1450 Then
                    PutTeki1_1p(20, (B640 - 30) / 2 + 700 + WG, 300, 4, 4)
                End If
553:            If m_GameTime = 1500 Then
                    PutTeki1_1p(21, (B640 - 30) / 2 + 700 + WG, 300, 4, 4)
                End If

555:            If m_GameTime = 1600 Then
                    PutTeki1_1p(22, (B640 - 30) / 2 - 700 + WG, 300, 4, 4)
                End If
556:            If m_GameTime = 1700 Then
                    PutTeki1_1p(23, (B640 - 30) / 2 - 700 + WG, 300, 4, 4)
                End If
557:            If m_GameTime = 1800 Then
                    PutTeki1_1p(24, (B640 - 30) / 2 - 700 + WG, 300, 4, 4)
                End If

559:            If m_GameTime = 1600 Then
                    PutTeki1_1p(25, (B640 - 30) / 2 + 700 + WG, 300, 4, 4)
                End If
560:            If m_GameTime = 1700 Then
                    PutTeki1_1p(26, (B640 - 30) / 2 + 700 + WG, 300, 4, 4)
                End If
561:            If m_GameTime = 1800 Then
                    PutTeki1_1p(27, (B640 - 30) / 2 + 700 + WG, 300, 4, 4)
                End If

562:        End If

564:        If m_GameTime = 1800 Then
                ' At 1800 this spawn (slot 28, centre + 100 = 405) fires in the same call as slots
                ' 24 and 27 from whichever side block applies.
                PutTeki1_1p(28, (B640 - 30) / 2 + 100 + WG, -300, 4, 4)
            End If

567:        If m_GameTime = 2100 Then
                ' Slots 29 and 30 sit 220 to either side of the +100 line, at 185 and 625 in the
                ' example, ten ticks apart.
                PutTeki1_1p(29, (B640 - 30) / 2 + 100 + WG - 220, -300, 4, 4)
            End If
568:        If m_GameTime = 2110 Then
                PutTeki1_1p(30, (B640 - 30) / 2 + 100 + WG + 220, -300, 4, 4)
            End If

572:        If m_GameTime = 2400 Then
                ' Slot 31 lands at a net +40 (345 in the example), and slot 32 at 2700 returns to
                ' the +100 line.
                PutTeki1_1p(31, (B640 - 30) / 2 + 100 + WG - 60, -300, 4, 4)
            End If
575:        If m_GameTime = 2700 Then
                PutTeki1_1p(32, (B640 - 30) / 2 + 100 + WG, -300, 4, 4)
            End If

579:        If m_Screen_No = 0 Then
580:            If m_GameTime = 2050 Then
                    ' Each time releases one left slot (39-43) and one right slot (44-48) at ±480
                    ' from centre, with y changing per step: 400, 350, 300, 200, 550. The 2100
                    ' step coincides with slot 29's centre spawn.
                    PutTeki1_1p(39, (B640 - 30) / 2 - 480 + WG, 400, 4, 4)
                    PutTeki1_1p(44, (B640 - 30) / 2 + 480 + WG, 400, 4, 4)
                End If
582:            If m_GameTime = 2100 Then
                    PutTeki1_1p(40, (B640 - 30) / 2 - 480 + WG, 350, 4, 4)
                    PutTeki1_1p(45, (B640 - 30) / 2 + 480 + WG, 350, 4, 4)
                End If
583:            If m_GameTime = 2150 Then
                    PutTeki1_1p(41, (B640 - 30) / 2 - 480 + WG, 300, 4, 4)
                    PutTeki1_1p(46, (B640 - 30) / 2 + 480 + WG, 300, 4, 4)
                End If
584:            If m_GameTime = 2200 Then
                    PutTeki1_1p(42, (B640 - 30) / 2 - 480 + WG, 200, 4, 4)
                    PutTeki1_1p(47, (B640 - 30) / 2 + 480 + WG, 200, 4, 4)
                End If
585:            If m_GameTime = 2250 Then
                    PutTeki1_1p(43, (B640 - 30) / 2 - 480 + WG, 550, 4, 4)
                    PutTeki1_1p(48, (B640 - 30) / 2 + 480 + WG, 550, 4, 4)
                End If
586:        End If

588:        If m_Screen_No = 1 Then
589:            If m_GameTime = 2050 Then
                    ' Screen 1 uses ±800 instead (-495 and 1105 in the example), with the same
                    ' slots, times and y values.
                    PutTeki1_1p(39, (B640 - 30) / 2 - 800 + WG, 400, 4, 4)
                    PutTeki1_1p(44, (B640 - 30) / 2 + 800 + WG, 400, 4, 4)
                End If
590:            If m_GameTime = 2100 Then
                    PutTeki1_1p(40, (B640 - 30) / 2 - 800 + WG, 350, 4, 4)
                    PutTeki1_1p(45, (B640 - 30) / 2 + 800 + WG, 350, 4, 4)
                End If
591:            If m_GameTime = 2150 Then
                    PutTeki1_1p(41, (B640 - 30) / 2 - 800 + WG, 300, 4, 4)
                    PutTeki1_1p(46, (B640 - 30) / 2 + 800 + WG, 300, 4, 4)
                End If
592:            If m_GameTime = 2200 Then
                    PutTeki1_1p(42, (B640 - 30) / 2 - 800 + WG, 200, 4, 4)
                    PutTeki1_1p(47, (B640 - 30) / 2 + 800 + WG, 200, 4, 4)
                End If
593:            If m_GameTime = 2250 Then
                    PutTeki1_1p(43, (B640 - 30) / 2 - 800 + WG, 550, 4, 4)
                    PutTeki1_1p(48, (B640 - 30) / 2 + 800 + WG, 550, 4, 4)
                End If
594:        End If

596:        If m_GameTime = 3000 Then
                PutTeki1_1p(33, (B640 - 30) / 2 + 100 + WG, -300, 4, 4)
            End If

599:        If m_GameTime = 3160 Then
                ' Slot 34 is listed before slot 35 but fires ten ticks later (3160 versus 3150),
                ' and the same holds for 36 and 37 at 3310 and 3300. Their positions are 185 and
                ' 625, then 235 and 575, in the example.
                PutTeki1_1p(34, (B640 - 30) / 2 + 100 + WG - 220, -300, 4, 4)
            End If
600:        If m_GameTime = 3150 Then
                PutTeki1_1p(35, (B640 - 30) / 2 + 100 + WG + 220, -300, 4, 4)
            End If

603:        If m_GameTime = 3310 Then
                PutTeki1_1p(36, (B640 - 30) / 2 + 100 + WG - 170, -300, 4, 4)
            End If
604:        If m_GameTime = 3300 Then
                PutTeki1_1p(37, (B640 - 30) / 2 + 100 + WG + 170, -300, 4, 4)
            End If

607:        If m_Screen_No = 0 Then
608:            If m_GameTime = 3200 Then
                    ' Third side group: slots 49-51 on the left and 52-54 on the right at ±480
                    ' (±800 for screen 1 below), at y = 600, 550 and 650. The 3300 step fires
                    ' alongside slot 37.
                    PutTeki1_1p(49, (B640 - 30) / 2 - 480 + WG, 600, 4, 4)
                    PutTeki1_1p(52, (B640 - 30) / 2 + 480 + WG, 600, 4, 4)
                End If
609:            If m_GameTime = 3300 Then
                    PutTeki1_1p(50, (B640 - 30) / 2 - 480 + WG, 550, 4, 4)
                    PutTeki1_1p(53, (B640 - 30) / 2 + 480 + WG, 550, 4, 4)
                End If
610:            If m_GameTime = 3400 Then
                    PutTeki1_1p(51, (B640 - 30) / 2 - 480 + WG, 650, 4, 4)
                    PutTeki1_1p(54, (B640 - 30) / 2 + 480 + WG, 650, 4, 4)
                End If
611:        End If

613:        If m_Screen_No = 1 Then
614:            If m_GameTime = 3200 Then
                    PutTeki1_1p(49, (B640 - 30) / 2 - 800 + WG, 600, 4, 4)
                    PutTeki1_1p(52, (B640 - 30) / 2 + 800 + WG, 600, 4, 4)
                End If
615:            If m_GameTime = 3300 Then
                    PutTeki1_1p(50, (B640 - 30) / 2 - 800 + WG, 550, 4, 4)
                    PutTeki1_1p(53, (B640 - 30) / 2 + 800 + WG, 550, 4, 4)
                End If
616:            If m_GameTime = 3400 Then
                    PutTeki1_1p(51, (B640 - 30) / 2 - 800 + WG, 650, 4, 4)
                    PutTeki1_1p(54, (B640 - 30) / 2 + 800 + WG, 650, 4, 4)
                End If

617:        End If

622:        If m_GameTime = 3450 Then
                ' Slot 38 here and slot 56 below break from the 4, 4 pair used elsewhere in this
                ' stage, passing 3, 3 and 2, 2 respectively.
                PutTeki1_1p(38, (B640 - 30) / 2 + 100 + WG, -300, 3, 3)
            End If

623:        If m_GameTime = 3460 Then
                ' Slot 56 at 3460 appears with the same time, the same x (centre + 30 = 335 in the
                ' example) and the same 2, 2 arguments in all three stage routines.
                PutTeki1_1p(56, (B640 - 30) / 2 + WG + 30, -300, 2, 2)
            End If

            ' With the boss flag set, the clock is moved forward when it reads 203, before this
            ' stage's first spawn at 600, so the entries from 600 up to 3400 are passed over. This
            ' check runs after every spawn test, so in this call the 3400 entries were compared
            ' against 203, not 3400. Which later entries fire depends on how m_GameTime advances
            ' after the jump.
            If m_Boss_Game_On = 1 Then
649:            If m_GameTime = 203 Then
                    m_GameTime = 3400
                End If
            End If

655:    End If


    End Sub

    ''' <summary>
    ''' Timeline for m_Back_No = 2. It uses slots 30-56, all with 4, 4 except slot 56, and spawns
    ''' every enemy at y = -300.
    ''' </summary>
    Sub Put_GameNo02()

        If m_Back_No = 2 Then

701:        If m_GameTime = 280 Then
                ' Slots 30-32 arrive fifty ticks apart on one column, centre + 90 (395 in the
                ' example).
                PutTeki1_1p(30, (B640 - 30) / 2 + WG + 90, -300, 4, 4)
            End If
702:        If m_GameTime = 330 Then
                PutTeki1_1p(31, (B640 - 30) / 2 + WG + 90, -300, 4, 4)
            End If
703:        If m_GameTime = 380 Then
                PutTeki1_1p(32, (B640 - 30) / 2 + WG + 90, -300, 4, 4)
            End If


706:        If m_GameTime = 1010 Then
                ' Four steps 130 ticks apart (1010, 1140, 1270, 1400) each spawn a centre slot
                ' (33-36, with the middle two moved 30 left and right) and, from the later tests,
                ' a pair at ±200 (slots 37-40 and 41-44). Tests on the same time in separate If
                ' blocks all fire in one call.
                PutTeki1_1p(33, (B640 - 30) / 2 + WG, -300, 4, 4)
            End If
707:        If m_GameTime = 1140 Then
                PutTeki1_1p(34, (B640 - 30) / 2 + WG - 30, -300, 4, 4)
            End If
708:        If m_GameTime = 1270 Then
                PutTeki1_1p(35, (B640 - 30) / 2 + WG + 30, -300, 4, 4)
            End If

709:        If m_GameTime = 1400 Then
                PutTeki1_1p(36, (B640 - 30) / 2 + WG, -300, 4, 4)
            End If

710:        If m_GameTime = 1010 Then
                PutTeki1_1p(37, (B640 - 30) / 2 + WG - 200, -300, 4, 4)
                PutTeki1_1p(41, (B640 - 30) / 2 + WG + 200, -300, 4, 4)
            End If

711:        If m_GameTime = 1140 Then
                PutTeki1_1p(38, (B640 - 30) / 2 + WG - 200, -300, 4, 4)
                PutTeki1_1p(42, (B640 - 30) / 2 + WG + 200, -300, 4, 4)
            End If

712:        If m_GameTime = 1270 Then
                PutTeki1_1p(39, (B640 - 30) / 2 + WG - 200, -300, 4, 4)
                PutTeki1_1p(43, (B640 - 30) / 2 + WG + 200, -300, 4, 4)
            End If

713:        If m_GameTime = 1400 Then
                PutTeki1_1p(40, (B640 - 30) / 2 + WG - 200, -300, 4, 4)
                PutTeki1_1p(44, (B640 - 30) / 2 + WG + 200, -300, 4, 4)
            End If

716:        If m_GameTime = 2010 Then
                ' The 2010-2400 steps repeat the 130-tick spacing with slots 45-48, the middle two
                ' offset 60 each way.
                PutTeki1_1p(45, (B640 - 30) / 2 + WG, -300, 4, 4)
            End If
717:        If m_GameTime = 2140 Then
                PutTeki1_1p(46, (B640 - 30) / 2 + WG - 60, -300, 4, 4)
            End If
718:        If m_GameTime = 2270 Then
                PutTeki1_1p(47, (B640 - 30) / 2 + WG + 60, -300, 4, 4)
            End If

719:        If m_GameTime = 2400 Then
                PutTeki1_1p(48, (B640 - 30) / 2 + WG, -300, 4, 4)
            End If


722:        If m_GameTime = 3010 Then
                ' Symmetric pairs at ±268 (37 and 573 in the example), then ±174 (131 and 479), a
                ' single centre slot 53, and finally ±210 (95 and 515).
                PutTeki1_1p(49, (B640 - 30) / 2 + WG - 268, -300, 4, 4)
                PutTeki1_1p(50, (B640 - 30) / 2 + WG + 268, -300, 4, 4)
            End If

723:        If m_GameTime = 3140 Then
                PutTeki1_1p(51, (B640 - 30) / 2 + WG - 174, -300, 4, 4)
                PutTeki1_1p(52, (B640 - 30) / 2 + WG + 174, -300, 4, 4)
            End If

724:        If m_GameTime = 3270 Then
                PutTeki1_1p(53, (B640 - 30) / 2 + WG, -300, 4, 4)
            End If

727:        If m_GameTime = 3400 Then
                PutTeki1_1p(54, (B640 - 30) / 2 + WG - 210, -300, 4, 4)
                PutTeki1_1p(55, (B640 - 30) / 2 + WG + 210, -300, 4, 4)
            End If


734:        If m_GameTime = 3460 Then
                PutTeki1_1p(56, (B640 - 30) / 2 + WG + 30, -300, 2, 2)
            End If

739:        If m_Boss_Game_On = 1 Then
740:            If m_GameTime = 203 Then
                    ' Same boss jump as stage one. Here 203 comes before the first spawn at 280,
                    ' so with the flag set the jump passes over every entry from 280 to 3270.
                    m_GameTime = 3400
                End If
            End If

742:    End If

    End Sub
    ''' <summary>
    ''' Timeline for m_Back_No = 3. Slots 0-8 stay on the unshifted centre with 6, 6, interleaved
    ''' with slots 30-41 using 3, 3, and the shared slot 56 comes at 3460.
    ''' </summary>
    Sub Put_GameNo03()

        If m_Back_No = 3 Then

801:        If m_GameTime = 600 Then
                ' Slots 0-7 fire on the centre (305 in the example), mostly fifty ticks apart. 900
                ' spawns slot 5 and 950 spawns slot 4, so the spawn order follows the time values,
                ' not the slot numbers.
                PutTeki1_1p(0, (B640 - 30) / 2 + WG, -300, 6, 6)
            End If

802:        If m_GameTime = 750 Then
                PutTeki1_1p(1, (B640 - 30) / 2 + WG, -300, 6, 6)
            End If

803:        If m_GameTime = 800 Then
                PutTeki1_1p(2, (B640 - 30) / 2 + WG, -300, 6, 6)
            End If
804:        If m_GameTime = 850 Then
                PutTeki1_1p(3, (B640 - 30) / 2 + WG, -300, 6, 6)
            End If

805:        If m_GameTime = 900 Then
                PutTeki1_1p(5, (B640 - 30) / 2 + WG, -300, 6, 6)
            End If

806:        If m_GameTime = 950 Then
                PutTeki1_1p(4, (B640 - 30) / 2 + WG, -300, 6, 6)
            End If

807:        If m_GameTime = 1000 Then
                PutTeki1_1p(6, (B640 - 30) / 2 + WG, -300, 6, 6)
            End If
808:        If m_GameTime = 1060 Then
                PutTeki1_1p(7, (B640 - 30) / 2 + WG, -300, 6, 6)
            End If

809:        If m_GameTime = 1100 Then
                ' From 1100, slots 30-36 arrive every 250 ticks. At 1350, slots 31 and 32 come
                ' from two separate tests on the same time and fire together at ±220 (85 and 525
                ' in the example).
                PutTeki1_1p(30, (B640 - 30) / 2 + WG, -300, 3, 3)
            End If

810:        If m_GameTime = 1350 Then
                PutTeki1_1p(31, (B640 - 30) / 2 + WG - 220, -300, 3, 3)
            End If
811:        If m_GameTime = 1350 Then
                PutTeki1_1p(32, (B640 - 30) / 2 + WG + 220, -300, 3, 3)
            End If

812:        If m_GameTime = 1600 Then
                PutTeki1_1p(33, (B640 - 30) / 2 + WG, -300, 3, 3)
            End If

813:        If m_GameTime = 1850 Then
                PutTeki1_1p(34, (B640 - 30) / 2 + WG - 90, -300, 3, 3)
            End If

814:        If m_GameTime = 2100 Then
                PutTeki1_1p(35, (B640 - 30) / 2 + WG + 90, -300, 3, 3)
            End If

815:        If m_GameTime = 2350 Then
                PutTeki1_1p(36, (B640 - 30) / 2 + WG, -300, 3, 3)
            End If

816:        If m_GameTime = 2650 Then
                ' Slot 8 at 2650 is the last 6, 6 spawn, fifty ticks before slot 37 resumes the 3,
                ' 3 series.
                PutTeki1_1p(8, (B640 - 30) / 2 + WG, -300, 6, 6)
            End If

817:        If m_GameTime = 2700 Then
                PutTeki1_1p(37, (B640 - 30) / 2 + WG, -300, 3, 3)
            End If

818:        If m_GameTime = 2950 Then
                ' The widest pair in this stage is ±280 from centre, which is 25 and 585 in the
                ' example.
                PutTeki1_1p(38, (B640 - 30) / 2 + WG - 280, -300, 3, 3)
                PutTeki1_1p(39, (B640 - 30) / 2 + WG + 280, -300, 3, 3)
            End If

820:        If m_GameTime = 3200 Then
                PutTeki1_1p(40, (B640 - 30) / 2 + WG, -300, 3, 3)
            End If

821:        If m_GameTime = 3350 Then
                PutTeki1_1p(41, (B640 - 30) / 2 + WG, -300, 3, 3)

            End If

822:        If m_GameTime = 3460 Then
                PutTeki1_1p(56, (B640 - 30) / 2 + WG + 30, -300, 2, 2)
            End If
            ' The boss jump again goes from 203 straight to 3400. That is past every spawn here
            ' except slot 56 at 3460, subject to how the clock advances afterward.
            If m_Boss_Game_On = 1 Then
831:            If m_GameTime = 203 Then
                    m_GameTime = 3400
                End If
            End If
        End If
    End Sub
End Class
