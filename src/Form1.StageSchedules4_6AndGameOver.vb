' Fires PutTeki1_1p calls on exact m_GameTime values for m_Back_No 4, 5 and 6, and draws an
' animated picture onto a bitmap canvas. Each Put_GameNo method acts only when m_Back_No holds its
' own number, so calling all three on a tick runs at most one. X is measured from a shared base
' and pushed wider when m_Screen_No is 1. DisplayGameOver1_1_1 advances ch_GameOver_Scnt once per
' call while ch_Jiki1_1_Active is 2 or more, and passes the picture chosen by m_Jiki_No to
' DisplayGameOverCG_Ptn1_1_1. That method zooms the picture in, holds it, shrinks it, then resets
' the counter and sets ch_Jiki1_1_Active back to 1.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Schedule for m_Back_No 4. Every test is an exact match on m_GameTime, so each call fires on
    ''' one tick only and is missed if the counter moves past its value without landing on it. One
    ''' tick can fire several calls: 1300 fires indexes 12, 17 and 20. The last two arguments are
    ''' always equal here and range from 2 to 6.
    ''' </summary>
    Private Sub Put_GameNo04()

        ' The whole body sits under this guard, including the jump at the end, so for any other
        ' m_Back_No the method does nothing.
        If m_Back_No = 4 Then

            ' Indexes 0 to 9 come in two waves of five at the same offsets: centre, -80, +80,
            ' -180, +180. The second wave starts at 950 and passes 5 instead of 6 as the last
            ' arguments.
            If m_GameTime = 600 Then
                ' Every X is an offset from the base (B640 - 30) / 2 + WG. For example, B640 =
                ' 330 and WG = 10 give a base of 160, so -80 gives 120 and +180 gives 340.
                PutTeki1_1p(0, (B640 - 30) / 2 + WG, -300, 6, 6)
            End If
            If m_GameTime = 700 Then
                PutTeki1_1p(1, (B640 - 30) / 2 - 80 + WG, -300, 6, 6)
            End If
            If m_GameTime = 750 Then
                PutTeki1_1p(2, (B640 - 30) / 2 + 80 + WG, -300, 6, 6)
            End If
            If m_GameTime = 800 Then
                PutTeki1_1p(3, (B640 - 30) / 2 - 180 + WG, -300, 6, 6)
            End If
            If m_GameTime = 850 Then
                PutTeki1_1p(4, (B640 - 30) / 2 + 180 + WG, -300, 6, 6)
            End If
            If m_GameTime = 950 Then
                PutTeki1_1p(5, (B640 - 30) / 2 + WG, -300, 5, 5)
            End If
            If m_GameTime = 1000 Then
                PutTeki1_1p(6, (B640 - 30) / 2 - 80 + WG, -300, 5, 5)
            End If
            If m_GameTime = 1050 Then
                PutTeki1_1p(7, (B640 - 30) / 2 + 80 + WG, -300, 5, 5)
            End If
            If m_GameTime = 1100 Then
                PutTeki1_1p(8, (B640 - 30) / 2 - 180 + WG, -300, 5, 5)
            End If
            If m_GameTime = 1150 Then
                PutTeki1_1p(9, (B640 - 30) / 2 + 180 + WG, -300, 5, 5)
            End If

            ' m_Screen_No 0 puts indexes 10-12 at base -380 and 15-17 at base +380. Value 1,
            ' below, widens this to -730 and +700, and any other value fires neither group. With
            ' base 160, screen 0 gives X -220 and 540, and screen 1 gives -570 and 860. These side
            ' calls pass Y 300, while every other call in this method passes -300.
            If m_Screen_No = 0 Then
                ' Each side fires at 1200, 1250 and 1300 with the same X each time, so the three
                ' calls on a side share one column.
                If m_GameTime = 1200 Then
                    PutTeki1_1p(10, (B640 - 30) / 2 - 380 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1250 Then
                    PutTeki1_1p(11, (B640 - 30) / 2 - 380 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1300 Then
                    PutTeki1_1p(12, (B640 - 30) / 2 - 380 + WG, 300, 4, 4)
                End If

                If m_GameTime = 1200 Then
                    PutTeki1_1p(15, (B640 - 30) / 2 + 380 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1250 Then
                    PutTeki1_1p(16, (B640 - 30) / 2 + 380 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1300 Then
                    PutTeki1_1p(17, (B640 - 30) / 2 + 380 + WG, 300, 4, 4)
                End If
            End If

            ' Index numbers 10-12 and 15-17 are the same ones the screen-0 group uses. Both groups
            ' cannot run on one tick because m_Screen_No holds a single value.
            If m_Screen_No = 1 Then
                If m_GameTime = 1200 Then
                    PutTeki1_1p(10, (B640 - 30) / 2 - 730 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1250 Then
                    PutTeki1_1p(11, (B640 - 30) / 2 - 730 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1300 Then
                    PutTeki1_1p(12, (B640 - 30) / 2 - 730 + WG, 300, 4, 4)
                End If

                If m_GameTime = 1200 Then
                    PutTeki1_1p(15, (B640 - 30) / 2 + 700 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1250 Then
                    PutTeki1_1p(16, (B640 - 30) / 2 + 700 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1300 Then
                    PutTeki1_1p(17, (B640 - 30) / 2 + 700 + WG, 300, 4, 4)
                End If
            End If


            ' Indexes 20 to 24 fire 300 ticks apart from 1300 to 2500 near the centre, with last
            ' arguments 2. The indexes 28 to 41 below pass 3 and fill 1600 to 2700 in runs of two
            ' or three at widening offsets of ±200 to ±260.
            If m_GameTime = 1300 Then
                PutTeki1_1p(20, (B640 - 30) / 2 + WG, -300, 2, 2)
            End If
            If m_GameTime = 1600 Then
                PutTeki1_1p(21, (B640 - 30) / 2 + WG - 90, -300, 2, 2)
            End If
            If m_GameTime = 1900 Then
                PutTeki1_1p(22, (B640 - 30) / 2 + WG + 90, -300, 2, 2)
            End If
            If m_GameTime = 2200 Then
                PutTeki1_1p(23, (B640 - 30) / 2 + WG - 60, -300, 2, 2)
            End If
            If m_GameTime = 2500 Then
                PutTeki1_1p(24, (B640 - 30) / 2 + WG, -300, 2, 2)
            End If

            If m_GameTime = 1600 Then
                PutTeki1_1p(28, (B640 - 30) / 2 + WG + 200, -300, 3, 3)
            End If
            If m_GameTime = 1700 Then
                PutTeki1_1p(29, (B640 - 30) / 2 + WG + 230, -300, 3, 3)
            End If
            If m_GameTime = 1800 Then
                PutTeki1_1p(30, (B640 - 30) / 2 + WG + 260, -300, 3, 3)
            End If

            If m_GameTime = 1900 Then
                PutTeki1_1p(31, (B640 - 30) / 2 + WG - 220, -300, 3, 3)
            End If
            If m_GameTime = 2000 Then
                PutTeki1_1p(32, (B640 - 30) / 2 + WG - 260, -300, 3, 3)
            End If

            If m_GameTime = 2200 Then
                PutTeki1_1p(33, (B640 - 30) / 2 + WG + 200, -300, 3, 3)
            End If
            If m_GameTime = 2300 Then
                PutTeki1_1p(34, (B640 - 30) / 2 + WG + 230, -300, 3, 3)
            End If
            If m_GameTime = 2400 Then
                PutTeki1_1p(35, (B640 - 30) / 2 + WG + 260, -300, 3, 3)
            End If

            If m_GameTime = 2500 Then
                PutTeki1_1p(36, (B640 - 30) / 2 + WG + 200, -300, 3, 3)
            End If
            If m_GameTime = 2600 Then
                PutTeki1_1p(37, (B640 - 30) / 2 + WG + 230, -300, 3, 3)
            End If
            If m_GameTime = 2700 Then
                PutTeki1_1p(38, (B640 - 30) / 2 + WG + 260, -300, 3, 3)
            End If

            ' Indexes 36-38 and 39-41 share the ticks 2500, 2600 and 2700 at mirrored offsets
            ' ±200, ±230 and ±260. Tick 2500 therefore makes three calls once index 24 above is
            ' counted.
            If m_GameTime = 2500 Then
                PutTeki1_1p(39, (B640 - 30) / 2 + WG - 200, -300, 3, 3)
            End If
            If m_GameTime = 2600 Then
                PutTeki1_1p(40, (B640 - 30) / 2 + WG - 230, -300, 3, 3)
            End If
            If m_GameTime = 2700 Then
                PutTeki1_1p(41, (B640 - 30) / 2 + WG - 260, -300, 3, 3)
            End If

            ' Indexes 25 and 26 continue the 300-tick centre column after 2500, firing at 2800 and
            ' 3100.
            If m_GameTime = 2800 Then
                PutTeki1_1p(25, (B640 - 30) / 2 + WG, -300, 2, 2)
            End If
            If m_GameTime = 3100 Then
                PutTeki1_1p(26, (B640 - 30) / 2 + WG, -300, 2, 2)
            End If

            ' Tick 3460 makes two calls: index 27 here and index 56 further down. Index 42 appears
            ' after this block but fires ten ticks earlier, at 3450. Source order does not change
            ' the timing, because each test matches its own tick.
            If m_GameTime = 3460 Then
                PutTeki1_1p(27, (B640 - 30) / 2 + WG, -300, 3, 3)
            End If

            If m_GameTime = 3450 Then
                PutTeki1_1p(42, (B640 - 30) / 2 + WG, -300, 5, 5)
            End If

            ' Most ticks from 3500 to 3850 fire a pair of calls at offsets to either side, such as
            ' -100 and +100 for indexes 43 and 44. Some pairs are not symmetric, for example -230
            ' and +260 for 45 and 46. The last arguments step up from 5 to 6 at 3600.
            If m_GameTime = 3500 Then
                PutTeki1_1p(43, (B640 - 30) / 2 + WG - 100, -300, 5, 5)
            End If
            If m_GameTime = 3500 Then
                PutTeki1_1p(44, (B640 - 30) / 2 + WG + 100, -300, 5, 5)
            End If

            If m_GameTime = 3550 Then
                PutTeki1_1p(45, (B640 - 30) / 2 + WG - 230, -300, 5, 5)
            End If
            If m_GameTime = 3550 Then
                PutTeki1_1p(46, (B640 - 30) / 2 + WG + 260, -300, 5, 5)
            End If

            If m_GameTime = 3600 Then
                PutTeki1_1p(47, (B640 - 30) / 2 + WG, -300, 6, 6)
            End If
            If m_GameTime = 3650 Then
                PutTeki1_1p(48, (B640 - 30) / 2 + WG - 100, -300, 6, 6)
            End If
            If m_GameTime = 3650 Then
                PutTeki1_1p(49, (B640 - 30) / 2 + WG + 100, -300, 6, 6)
            End If

            If m_GameTime = 3700 Then
                PutTeki1_1p(50, (B640 - 30) / 2 + WG - 230, -300, 6, 6)
            End If
            If m_GameTime = 3700 Then
                PutTeki1_1p(51, (B640 - 30) / 2 + WG + 260, -300, 6, 6)
            End If

            If m_GameTime = 3800 Then
                PutTeki1_1p(52, (B640 - 30) / 2 + WG - 120, -300, 6, 6)
            End If
            If m_GameTime = 3800 Then
                PutTeki1_1p(53, (B640 - 30) / 2 + WG + 120, -300, 6, 6)
            End If

            If m_GameTime = 3850 Then
                PutTeki1_1p(54, (B640 - 30) / 2 + WG - 250, -300, 6, 6)
            End If
            If m_GameTime = 3850 Then
                PutTeki1_1p(55, (B640 - 30) / 2 + WG + 250, -300, 6, 6)
            End If


            ' This call (index 56 at 3460, X base + 30, Y -300, last arguments 2) appears
            ' unchanged in all three schedule methods of this class.
            If m_GameTime = 3460 Then
                PutTeki1_1p(56, (B640 - 30) / 2 + WG + 30, -300, 2, 2)

            End If

            ' With m_Boss_Game_On at 1, the tick on which m_GameTime equals 203 sets it to 3400.
            ' Every entry timed from 600 to 3100 then lies behind the counter, and only the
            ' entries above 3400, starting with index 42 at 3450, remain ahead. The test runs
            ' after all the call checks, and nothing here is timed at 203 or 3400, so the jump
            ' itself fires no call.
            If m_Boss_Game_On = 1 Then
                If m_GameTime = 200 + 3 Then
                    m_GameTime = 3400
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Schedule for m_Back_No 5, using the same exact-tick pattern. Indexes 0 to 9 fire every 40
    ''' ticks from 600 to 880, and 760 and 840 each fire a mirrored pair at ±90 and ±130. Indexes 10
    ''' to 17 follow every 250 ticks from 1050 to 2800 in a repeating centre, -90, +90, centre
    ''' order. These all pass 4 as the last arguments.
    ''' </summary>
    Private Sub Put_GameNo05()

        If m_Back_No = 5 Then

            If m_GameTime = 600 Then
                PutTeki1_1p(0, (B640 - 30) / 2 + WG, -300, 4, 4)
            End If
            If m_GameTime = 640 Then
                PutTeki1_1p(1, (B640 - 30) / 2 + WG - 60, -300, 4, 4)
            End If
            If m_GameTime = 680 Then
                PutTeki1_1p(2, (B640 - 30) / 2 + WG + 60, -300, 4, 4)
            End If
            If m_GameTime = 720 Then
                PutTeki1_1p(3, (B640 - 30) / 2 + WG, -300, 4, 4)
            End If
            If m_GameTime = 760 Then
                PutTeki1_1p(4, (B640 - 30) / 2 + WG - 90, -300, 4, 4)
            End If
            If m_GameTime = 760 Then
                PutTeki1_1p(5, (B640 - 30) / 2 + WG + 90, -300, 4, 4)
            End If
            If m_GameTime = 800 Then
                PutTeki1_1p(6, (B640 - 30) / 2 + WG, -300, 4, 4)
            End If
            If m_GameTime = 840 Then
                PutTeki1_1p(7, (B640 - 30) / 2 + WG - 130, -300, 4, 4)
            End If
            If m_GameTime = 840 Then
                PutTeki1_1p(8, (B640 - 30) / 2 + WG + 130, -300, 4, 4)
            End If
            If m_GameTime = 880 Then
                PutTeki1_1p(9, (B640 - 30) / 2 + WG, -300, 4, 4)
            End If

            If m_GameTime = 1050 Then
                PutTeki1_1p(10, (B640 - 30) / 2 + WG, -300, 4, 4)
            End If
            If m_GameTime = 1300 Then
                PutTeki1_1p(11, (B640 - 30) / 2 + WG - 90, -300, 4, 4)
            End If
            If m_GameTime = 1550 Then
                PutTeki1_1p(12, (B640 - 30) / 2 + WG + 90, -300, 4, 4)
            End If
            If m_GameTime = 1800 Then
                PutTeki1_1p(13, (B640 - 30) / 2 + WG, -300, 4, 4)
            End If

            If m_GameTime = 2050 Then
                PutTeki1_1p(14, (B640 - 30) / 2 + WG, -300, 4, 4)
            End If
            If m_GameTime = 2300 Then
                PutTeki1_1p(15, (B640 - 30) / 2 + WG - 90, -300, 4, 4)
            End If
            If m_GameTime = 2550 Then
                PutTeki1_1p(16, (B640 - 30) / 2 + WG + 90, -300, 4, 4)
            End If
            If m_GameTime = 2800 Then
                PutTeki1_1p(17, (B640 - 30) / 2 + WG, -300, 4, 4)
            End If

            ' Indexes 33 and 34 are the only calls in this class with Y -340 rather than -300, and
            ' they pass 3 as the last arguments.
            If m_GameTime = 3040 Then
                PutTeki1_1p(33, (B640 - 30) / 2 + WG, -340, 3, 3)
            End If
            If m_GameTime = 3320 Then
                PutTeki1_1p(34, (B640 - 30) / 2 + WG, -340, 3, 3)
            End If

            If m_GameTime = 3460 Then
                PutTeki1_1p(56, (B640 - 30) / 2 + WG + 30, -300, 2, 2)
            End If

            ' Same jump as for m_Back_No 4: on tick 203 the counter is set to 3400. Every other
            ' entry here, from 600 to 3320, is then behind it, and only index 56 at 3460 is left
            ' ahead.
            If m_Boss_Game_On = 1 Then
                If m_GameTime = 200 + 3 Then
                    m_GameTime = 3400
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Schedule for m_Back_No 6. Unlike the other two methods it has no m_Boss_Game_On jump. Every
    ''' call passes 4 as the last arguments except index 38 (3) and index 56 (2). Several offsets
    ''' are written as sums: -120 - 100 for index 7 gives X -60 when the base is 160.
    ''' </summary>
    Private Sub Put_GameNo06()

        If m_Back_No = 6 Then
            ' Game Start

            If m_GameTime = 600 Then
                PutTeki1_1p(0, (B640 - 30) / 2 + WG, -300, 4, 4)
            End If
            If m_GameTime = 640 Then
                PutTeki1_1p(1, (B640 - 30) / 2 + WG - 90, -300, 4, 4)
            End If
            If m_GameTime = 680 Then
                PutTeki1_1p(2, (B640 - 30) / 2 + WG + 90, -300, 4, 4)
            End If

            If m_GameTime = 750 Then
                PutTeki1_1p(3, (B640 - 30) / 2 + WG, -300, 4, 4)
            End If

            ' Indexes 4 and 5 form a pair ten ticks apart at ±120. Indexes 7-8 and 10-11 repeat
            ' that pair shifted by -100 and +100, each preceded by a single call at the same shift
            ' (index 6 at -100, index 9 at +100).
            If m_GameTime = 800 Then
                PutTeki1_1p(4, (B640 - 30) / 2 + WG - 120, -300, 4, 4)
            End If
            If m_GameTime = 810 Then
                PutTeki1_1p(5, (B640 - 30) / 2 + WG + 120, -300, 4, 4)
            End If

            If m_GameTime = 850 Then
                PutTeki1_1p(6, (B640 - 30) / 2 + WG - 100, -300, 4, 4)
            End If
            If m_GameTime = 900 Then    ' 850+50
                PutTeki1_1p(7, (B640 - 30) / 2 + WG - 120 - 100, -300, 4, 4)
            End If
            If m_GameTime = 910 Then
                PutTeki1_1p(8, (B640 - 30) / 2 + WG + 120 - 100, -300, 4, 4)
            End If
            If m_GameTime = 950 Then
                PutTeki1_1p(9, (B640 - 30) / 2 + WG + 100, -300, 4, 4)
            End If

            If m_GameTime = 1000 Then
                PutTeki1_1p(10, (B640 - 30) / 2 + WG - 120 + 100, -300, 4, 4)
            End If
            If m_GameTime = 1010 Then
                PutTeki1_1p(11, (B640 - 30) / 2 + WG + 120 + 100, -300, 4, 4)
            End If

            ' Indexes 12 to 15 repeat that shape around +80 with ±140 and 150-tick gaps: 1110,
            ' then 1260 and 1270, then 1420.
            If m_GameTime = 1110 Then
                PutTeki1_1p(12, (B640 - 30) / 2 + WG + 80, -300, 4, 4)
            End If

            If m_GameTime = 1260 Then
                PutTeki1_1p(13, (B640 - 30) / 2 + WG - 140 + 80, -300, 4, 4)
            End If
            If m_GameTime = 1270 Then
                PutTeki1_1p(14, (B640 - 30) / 2 + WG + 140 + 80, -300, 4, 4)
            End If

            If m_GameTime = 1420 Then
                PutTeki1_1p(15, (B640 - 30) / 2 + WG + 80, -300, 4, 4)
            End If

            ' Side calls for screen 0 at base ±380 (screen 1 below uses ±700), all with Y 300.
            ' Each side gets two groups of three: indexes 16-21 at 1400-1500 every 50 ticks, and
            ' 22-27 at 1600-1800 every 100 ticks.
            If m_Screen_No = 0 Then
                If m_GameTime = 1400 Then
                    PutTeki1_1p(16, (B640 - 30) / 2 - 380 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1450 Then
                    PutTeki1_1p(17, (B640 - 30) / 2 - 380 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1500 Then
                    PutTeki1_1p(18, (B640 - 30) / 2 - 380 + WG, 300, 4, 4)
                End If

                If m_GameTime = 1400 Then
                    PutTeki1_1p(19, (B640 - 30) / 2 + 380 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1450 Then
                    PutTeki1_1p(20, (B640 - 30) / 2 + 380 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1500 Then
                    PutTeki1_1p(21, (B640 - 30) / 2 + 380 + WG, 300, 4, 4)
                End If

                If m_GameTime = 1600 Then
                    PutTeki1_1p(22, (B640 - 30) / 2 - 380 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1700 Then
                    PutTeki1_1p(23, (B640 - 30) / 2 - 380 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1800 Then
                    PutTeki1_1p(24, (B640 - 30) / 2 - 380 + WG, 300, 4, 4)
                End If

                If m_GameTime = 1600 Then
                    PutTeki1_1p(25, (B640 - 30) / 2 + 380 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1700 Then
                    PutTeki1_1p(26, (B640 - 30) / 2 + 380 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1800 Then
                    PutTeki1_1p(27, (B640 - 30) / 2 + 380 + WG, 300, 4, 4)
                End If
            End If

            If m_Screen_No = 1 Then
                If m_GameTime = 1400 Then
                    PutTeki1_1p(16, (B640 - 30) / 2 - 700 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1450 Then
                    PutTeki1_1p(17, (B640 - 30) / 2 - 700 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1500 Then
                    PutTeki1_1p(18, (B640 - 30) / 2 - 700 + WG, 300, 4, 4)
                End If

                If m_GameTime = 1400 Then
                    PutTeki1_1p(19, (B640 - 30) / 2 + 700 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1450 Then
                    PutTeki1_1p(20, (B640 - 30) / 2 + 700 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1500 Then
                    PutTeki1_1p(21, (B640 - 30) / 2 + 700 + WG, 300, 4, 4)
                End If

                If m_GameTime = 1600 Then
                    PutTeki1_1p(22, (B640 - 30) / 2 - 700 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1700 Then
                    PutTeki1_1p(23, (B640 - 30) / 2 - 700 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1800 Then
                    PutTeki1_1p(24, (B640 - 30) / 2 - 700 + WG, 300, 4, 4)
                End If

                If m_GameTime = 1600 Then
                    PutTeki1_1p(25, (B640 - 30) / 2 + 700 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1700 Then
                    PutTeki1_1p(26, (B640 - 30) / 2 + 700 + WG, 300, 4, 4)
                End If
                If m_GameTime = 1800 Then
                    PutTeki1_1p(27, (B640 - 30) / 2 + 700 + WG, 300, 4, 4)
                End If
            End If

            ' Indexes 28 to 32 centre on base + 100 rather than the plain base, with further
            ' offsets added on top; index 29 at +100 - 220 ends at base -120. Tick 1800 also fires
            ' indexes 24 and 27 from the side group, three calls in all.
            If m_GameTime = 1800 Then
                PutTeki1_1p(28, (B640 - 30) / 2 + 100 + WG, -300, 4, 4)
            End If

            If m_GameTime = 2100 Then
                PutTeki1_1p(29, (B640 - 30) / 2 + 100 + WG - 220, -300, 4, 4)
            End If
            If m_GameTime = 2110 Then
                PutTeki1_1p(30, (B640 - 30) / 2 + 100 + WG + 220, -300, 4, 4)
            End If

            If m_GameTime = 2400 Then
                PutTeki1_1p(31, (B640 - 30) / 2 + 100 + WG - 60, -300, 4, 4)
            End If

            If m_GameTime = 2700 Then
                PutTeki1_1p(32, (B640 - 30) / 2 + 100 + WG, -300, 4, 4)
            End If

            ' Each of these ticks fires a left and a right call at the same Y, mirrored at ±480
            ' for screen 0 or ±800 for screen 1. Indexes 39-43 are the left side and 44-48 the
            ' right. Y changes per tick: 400, 350, 300, 200, 550.
            If m_Screen_No = 0 Then
                If m_GameTime = 2050 Then   ' -50
                    PutTeki1_1p(39, (B640 - 30) / 2 - 480 + WG, 400, 4, 4)
                    PutTeki1_1p(44, (B640 - 30) / 2 + 480 + WG, 400, 4, 4)
                End If
                If m_GameTime = 2100 Then   ' -50
                    PutTeki1_1p(40, (B640 - 30) / 2 - 480 + WG, 350, 4, 4)
                    PutTeki1_1p(45, (B640 - 30) / 2 + 480 + WG, 350, 4, 4)
                End If
                If m_GameTime = 2150 Then   ' -50
                    PutTeki1_1p(41, (B640 - 30) / 2 - 480 + WG, 300, 4, 4)
                    PutTeki1_1p(46, (B640 - 30) / 2 + 480 + WG, 300, 4, 4)
                End If
                If m_GameTime = 2200 Then
                    PutTeki1_1p(42, (B640 - 30) / 2 - 480 + WG, 200, 4, 4)
                    PutTeki1_1p(47, (B640 - 30) / 2 + 480 + WG, 200, 4, 4)
                End If
                If m_GameTime = 2250 Then
                    PutTeki1_1p(43, (B640 - 30) / 2 - 480 + WG, 550, 4, 4)
                    PutTeki1_1p(48, (B640 - 30) / 2 + 480 + WG, 550, 4, 4)
                End If
            End If
            If m_Screen_No = 1 Then
                If m_GameTime = 2050 Then   ' -50
                    PutTeki1_1p(39, (B640 - 30) / 2 - 800 + WG, 400, 4, 4)
                    PutTeki1_1p(44, (B640 - 30) / 2 + 800 + WG, 400, 4, 4)
                End If
                If m_GameTime = 2100 Then   ' -50
                    PutTeki1_1p(40, (B640 - 30) / 2 - 800 + WG, 350, 4, 4)
                    PutTeki1_1p(45, (B640 - 30) / 2 + 800 + WG, 350, 4, 4)
                End If
                If m_GameTime = 2150 Then   ' -50
                    PutTeki1_1p(41, (B640 - 30) / 2 - 800 + WG, 300, 4, 4)
                    PutTeki1_1p(46, (B640 - 30) / 2 + 800 + WG, 300, 4, 4)
                End If
                If m_GameTime = 2200 Then
                    PutTeki1_1p(42, (B640 - 30) / 2 - 800 + WG, 200, 4, 4)
                    PutTeki1_1p(47, (B640 - 30) / 2 + 800 + WG, 200, 4, 4)
                End If
                If m_GameTime = 2250 Then
                    PutTeki1_1p(43, (B640 - 30) / 2 - 800 + WG, 550, 4, 4)
                    PutTeki1_1p(48, (B640 - 30) / 2 + 800 + WG, 550, 4, 4)
                End If
            End If

            ' Index 33 fires alone at 3000. Then come two mirrored pairs around base + 100 (±220
            ' and ±170), where the right-hand call fires ten ticks before the left-hand one. Tick
            ' 3300 therefore fires index 37 together with the side pair 50 and 53.
            If m_GameTime = 3000 Then
                PutTeki1_1p(33, (B640 - 30) / 2 + 100 + WG, -300, 4, 4)
            End If
            If m_GameTime = 3160 Then
                PutTeki1_1p(34, (B640 - 30) / 2 + 100 + WG - 220, -300, 4, 4)
            End If
            If m_GameTime = 3150 Then
                PutTeki1_1p(35, (B640 - 30) / 2 + 100 + WG + 220, -300, 4, 4)
            End If
            If m_GameTime = 3310 Then
                PutTeki1_1p(36, (B640 - 30) / 2 + 100 + WG - 170, -300, 4, 4)
            End If
            If m_GameTime = 3300 Then
                PutTeki1_1p(37, (B640 - 30) / 2 + 100 + WG + 170, -300, 4, 4)
            End If


            ' Second set of side pairs, 100 ticks apart with Y 600, 550 and 650, again at ±480 or
            ' ±800 depending on m_Screen_No.
            If m_Screen_No = 0 Then
                If m_GameTime = 3200 Then
                    PutTeki1_1p(49, (B640 - 30) / 2 - 480 + WG, 600, 4, 4)
                    PutTeki1_1p(52, (B640 - 30) / 2 + 480 + WG, 600, 4, 4)
                End If
                If m_GameTime = 3300 Then
                    PutTeki1_1p(50, (B640 - 30) / 2 - 480 + WG, 550, 4, 4)
                    PutTeki1_1p(53, (B640 - 30) / 2 + 480 + WG, 550, 4, 4)
                End If
                If m_GameTime = 3400 Then
                    PutTeki1_1p(51, (B640 - 30) / 2 - 480 + WG, 650, 4, 4)
                    PutTeki1_1p(54, (B640 - 30) / 2 + 480 + WG, 650, 4, 4)
                End If
            End If
            If m_Screen_No = 1 Then
                If m_GameTime = 3200 Then
                    PutTeki1_1p(49, (B640 - 30) / 2 - 800 + WG, 600, 4, 4)
                    PutTeki1_1p(52, (B640 - 30) / 2 + 800 + WG, 600, 4, 4)
                End If
                If m_GameTime = 3300 Then
                    PutTeki1_1p(50, (B640 - 30) / 2 - 800 + WG, 550, 4, 4)
                    PutTeki1_1p(53, (B640 - 30) / 2 + 800 + WG, 550, 4, 4)
                End If
                If m_GameTime = 3400 Then
                    PutTeki1_1p(51, (B640 - 30) / 2 - 800 + WG, 650, 4, 4)
                    PutTeki1_1p(54, (B640 - 30) / 2 + 800 + WG, 650, 4, 4)
                End If
            End If

            ' Index 38 is the only call in this method whose last arguments are 3, written as 4 -
            ' 1.
            If m_GameTime = 3450 Then
                PutTeki1_1p(38, (B640 - 30) / 2 + 100 + WG, -300, 4 - 1, 4 - 1)
            End If
            If m_GameTime = 3460 Then
                PutTeki1_1p(56, (B640 - 30) / 2 + WG + 30, -300, 2, 2)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Draws one frame of Img onto CanvasWork, chosen by ch_GameOver_Scnt, and ends the run once
    ''' the counter passes 180. Every branch reads the full 400 x 200 source area. Each Using block
    ''' disposes its Graphics right after the single DrawImage call.
    ''' </summary>
    Private Sub DisplayGameOverCG_Ptn1_1_1(ByVal CanvasWork As System.Drawing.Bitmap, ByVal Img As Image)
        ' Zoom-in phase, counter 41 to 80 with k = counter - 41. The picture grows by 10 x 5
        ' pixels per tick, and its left/top move back by half that, so it stays centred on
        ' (B640 / 2 + WG, B720 / 2). Example with B640 = 640, B720 = 720, WG = 0: at counter
        ' 61 (k = 20) it draws 200 x 100 at (220, 310). At 41 it is 0 x 0 and at 80 it is 390
        ' x 195. Ticks 1 to 40 draw nothing.
        If 41 <= ch_GameOver_Scnt And ch_GameOver_Scnt <= 80 Then
            ' D400 H200 -> D10xt5 H5xt5
            Using gr As Graphics = Graphics.FromImage(CanvasWork)
                ' Left and top are Double expressions; for odd k the top ends in .5. Building the
                ' Point converts them to Integer, and Visual Basic rounds halves to the nearest
                ' even number.
                gr.DrawImage(Img, New Rectangle(New Point((B640 - 400) / 2 + WG + 200 - 1 * 5 * (ch_GameOver_Scnt - 41), (B720 - 70 - 130) / 2 + 70 + 30 - (2.5 * (ch_GameOver_Scnt - 41))), New Size(10 * (ch_GameOver_Scnt - 41), 5 * (ch_GameOver_Scnt - 41))), New Rectangle(New Point(0, 0), New Size(400, 200)), GraphicsUnit.Pixel)
            End Using
        ElseIf 81 <= ch_GameOver_Scnt And ch_GameOver_Scnt <= 140 Then
            Using gr As Graphics = Graphics.FromImage(CanvasWork)
                ' Hold phase, 60 ticks from 81 to 140: full 400 x 200 at a fixed place with the
                ' same centre as the zoom, e.g. (120, 260) for B640 = 640, B720 = 720, WG = 0.
                ' Going from 390 x 195 at tick 80 to this size is one more 10 x 5 step.
                gr.DrawImage(Img, New Rectangle(New Point((B640 - 400) / 2 + WG, (B720 - 200) / 2), New Size(400, 200)), New Rectangle(New Point(0, 0), New Size(400, 200)), GraphicsUnit.Pixel)
            End Using
        ElseIf 141 <= ch_GameOver_Scnt And ch_GameOver_Scnt <= 180 Then
            ' D400 H200 -> D100-4xt5 H50-2xt5
            Using gr As Graphics = Graphics.FromImage(CanvasWork)
                ' Shrink phase, the zoom run backwards with k = counter - 141. Left and top move
                ' in by 5 and 2.5 per tick while width and height fall by 10 and 5, so the centre
                ' stays put. With the sizes above, tick 160 (k = 19) draws 210 x 105 at (215,
                ' 307.5 rounded to 308), and tick 180 draws 10 x 5.
                gr.DrawImage(Img, New Rectangle(New Point((B640 - 400) / 2 + WG + 1 * 5 * (ch_GameOver_Scnt - 141), (B720 - 70 - 130) / 2 + (1 * 2.5 * (ch_GameOver_Scnt - 141))), New Size(400 - 2 * 5 * (ch_GameOver_Scnt - 141), 200 - 5 * (ch_GameOver_Scnt - 141))), New Rectangle(New Point(0, 0), New Size(400, 200)), GraphicsUnit.Pixel)
            End Using
        ElseIf 181 <= ch_GameOver_Scnt Then
            ' Tick 181 draws nothing and ends the run. The counter goes back to 0 and
            ' ch_Jiki1_1_Active becomes 1, below the 2 that DisplayGameOver1_1_1 checks. Later
            ' calls then neither count nor draw until that value is 2 or more again. m_Jiki_Suu is
            ' set to 5 whatever it held before.
            ch_GameOver_Scnt = 0
            ch_Jiki1_1_Active = 0 + 1
            m_Jiki_Suu = 0 + 5
        End If
    End Sub

    ''' <summary>
    ''' The counter is raised before drawing, so after a reset to 0 the first call sees 1. A full
    ''' run then lasts 181 calls: 40 that draw nothing, 140 that draw, and a last one that only
    ''' resets.
    ''' </summary>
    Private Sub DisplayGameOver1_1_1(ByVal CanvasWork As System.Drawing.Bitmap)

        If ch_Jiki1_1_Active >= 0 + 2 Then
            ch_GameOver_Scnt = ch_GameOver_Scnt + 1

            ' Only m_Jiki_No 1 to 4 selects a picture. With any other value the counter still
            ' rises on each call, but DisplayGameOverCG_Ptn1_1_1 is never called. Its reset at 181
            ' therefore never runs, and ch_Jiki1_1_Active stays at 2 or more.
            If m_Jiki_No = 0 + 1 Then
                DisplayGameOverCG_Ptn1_1_1(CanvasWork, PicGameOver_J01.Image)
            ElseIf m_Jiki_No = 0 + 2 Then
                DisplayGameOverCG_Ptn1_1_1(CanvasWork, PicGameOver_J02.Image)
            ElseIf m_Jiki_No = 0 + 3 Then
                DisplayGameOverCG_Ptn1_1_1(CanvasWork, PicGameOver_J03.Image)
            ElseIf m_Jiki_No = 0 + 4 Then
                DisplayGameOverCG_Ptn1_1_1(CanvasWork, PicGameOver_J04.Image)
            End If
        End If
    End Sub

End Class
