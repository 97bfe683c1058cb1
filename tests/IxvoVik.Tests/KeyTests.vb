''' <summary>
''' The keys of Form1_KeyDown outside play: the select screens, restart, close, pause and the
''' display and option flags.
''' </summary>
Public Class KeyTests

    <Fact>
    Sub ZXAndOPPickTheGameDuringGameSelect()
        Using f = Start()
            ' Ticking to -500 leaves the game still in the title period that starts at -1200,
            ' which this test treats as game select.
            f.TickTo(-500)
            ' Each pair is (key that sets m_Boss_Game_On to 1, key that clears it), so X then Z,
            ' and P then O.
            For Each keys In {({Windows.Forms.Keys.X, Windows.Forms.Keys.Z}), ({Windows.Forms.Keys.P, Windows.Forms.Keys.O})}
                f.Press(keys(0))
                Assert.Equal(1, CInt(f.Field("m_Boss_Game_On")))
                f.Press(keys(1))
                Assert.Equal(0, CInt(f.Field("m_Boss_Game_On")))
            Next
            ' X sets the flag again, and at time 50 Z must no longer clear it, so the flag stays
            ' 1.
            f.Press(Keys.X)
            f.TickTo(50)
            f.Press(Keys.Z)
            Assert.Equal(1, CInt(f.Field("m_Boss_Game_On")))
        End Using
    End Sub

    <Fact>
    Sub ArrowKeysAndZXCVPickTheShipDuringShipSelect()
        Using f = Start()
            f.Choose("Stage1ToolStripMenuItem")
            ' Stage 1 restarts play, and by time 150 the ship select is open, where each key sets
            ' the ship number given in its tuple.
            f.TickTo(150)
            For Each pick In {(Keys.Up, 3), (Keys.Down, 4), (Keys.Left, 1), (Keys.Right, 2), (Keys.Z, 1), (Keys.X, 2), (Keys.C, 3), (Keys.V, 4)}
                f.Press(pick.Item1)
                Assert.Equal(pick.Item2, CInt(f.Field("m_Jiki_No")))
            Next
            ' By time 250 the select has ended, so Left leaves the last pick, ship 4 from V.
            f.TickTo(250)
            f.Press(Keys.Left)
            Assert.Equal(4, CInt(f.Field("m_Jiki_No")))
        End Using
    End Sub

    <Fact>
    Sub EnterRestartsAtTheTitle()
        Using f = Start()
            f.Choose("Stage2ToolStripMenuItem")
            f.TickTo(300)
            ' Enter returns to the title at background 0 and time -1200, even from stage 2, and
            ' the attract run then reaches background 1 by time 250.
            f.Press(Keys.Enter)
            Assert.Equal(0, CInt(f.Field("m_Back_No")))
            Assert.Equal(-1200, CInt(f.Field("m_GameTime")))
            f.TickTo(250)
            Assert.Equal(1, CInt(f.Field("m_Back_No")))
        End Using
    End Sub

    <Fact>
    Sub EscClosesTheWindow()
        Using f = Start()
            ' Escape closes the form, and a form opened with Show is disposed when closed.
            f.Press(Keys.Escape)
            Assert.True(f.IsDisposed)
        End Using
    End Sub

    <Fact>
    Sub SStopsAndAStartsTheGame()
        Using f = Start()
            Dim timer = f.Control(Of Timer)("Timer1")
            ' S disables Timer1, which halts every tick, and A enables it again.
            f.Press(Keys.S)
            Assert.False(timer.Enabled)
            f.Press(Keys.A)
            Assert.True(timer.Enabled)
        End Using
    End Sub

    <Fact>
    Sub F4MovesTheGaugesDownAndF3BackUp()
        Using f = Start()
            f.Choose("Stage1ToolStripMenuItem")
            f.TickTo(300)
            ' F2 sets m_Gage_On to 1, as the flag test below shows, so there are yellow gauges to
            ' find.
            f.Press(Keys.F2)
            ' Ship 1 draws its gauges in yellow; the top block stands in rows 55 to 175, the
            ' SHOT and BAKUHATU rows from 650 down stay where they are.
            Dim yellowIn = Function(top As Integer)
                               ' Counts pixels that exactly match yellow in a 121-row band from
                               ' top, across x 320 to 960 of the current frame, so blended edge
                               ' pixels are not counted.
                               Dim frame = CType(f.BackgroundImage, Bitmap), count = 0
                               For y = top To top + 120
                                   For x = 320 To 960
                                       If frame.GetPixel(x, y).ToArgb() = Color.Yellow.ToArgb() Then count += 1
                                   Next
                               Next
                               Return count
                           End Function
            ' Each tuple is (key, band that must hold yellow, band that must be empty): F4 moves
            ' the top block to 505, and F3 returns it to 55.
            For Each place In {(Keys.F4, 505, 55), (Keys.F3, 55, 505)}
                f.Press(place.Item1)
                ' One tick redraws the background image, so the frame shows the new gauge
                ' position.
                f.Tick()
                Assert.NotEqual(0, yellowIn(place.Item2))
                Assert.Equal(0, yellowIn(place.Item3))
            Next
        End Using
    End Sub

    <Fact>
    Sub DisplayAndOptionKeysSetTheirFlags()
        Using f = Start()
            For Each pair In {(Keys.Q, Keys.W, "m_Screen_No", 1), (Keys.E, Keys.R, "m_Back_On", 1), (Keys.F1, Keys.F2, "m_Gage_On", 1),
                              (Keys.F11, Keys.F12, "m_Kabegami00_On", 1), (Keys.U, Keys.I, "m_Muteki_Mode", 1),
                              (Keys.O, Keys.P, "m_Boss_Game_On", 1), (Keys.T, Keys.Y, "m_Laser_On", 1)}
                ' Item2 sets the flag to Item4 and Item1 clears it to 0, so each tuple reads
                ' (clear key, set key, field, set value).
                f.Press(pair.Item2)
                Assert.Equal(pair.Item4, CInt(f.Field(pair.Item3)))
                f.Press(pair.Item1)
                Assert.Equal(0, CInt(f.Field(pair.Item3)))
            Next
            ' F10 removes the title bar and F9 restores the sizable border.
            f.Press(Keys.F10)
            Assert.Equal(FormBorderStyle.None, f.FormBorderStyle)
            f.Press(Keys.F9)
            Assert.Equal(FormBorderStyle.Sizable, f.FormBorderStyle)
        End Using
    End Sub

End Class
