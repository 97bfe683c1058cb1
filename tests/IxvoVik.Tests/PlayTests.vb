''' <summary>
''' Play in stage 1, by keys and by mouse: moving, firing, scoring, losing lives and the
''' game-over sequence.
''' </summary>
Public Class PlayTests

    ''' <summary>
    ''' Reads the ship's x and y fields into a Point, so a position can be compared as one value.
    ''' </summary>
    Private Shared Function Ship(f As Form1) As Point
        Return New Point(CInt(f.Field("ch_Jiki1_1_Px")), CInt(f.Field("ch_Jiki1_1_Py")))
    End Function

    <Fact>
    Sub ArrowKeysMoveTheShipAndKeyUpStopsIt()
        Using f = Start()
            f.Choose("Stage1ToolStripMenuItem")
            f.TickTo(400)
            ' Each tuple is (key, expected x sign, expected y sign), so only the direction is
            ' checked, not the speed, and Up gives -1 because y grows downwards.
            For Each move In {(Keys.Left, -1, 0), (Keys.Right, 1, 0), (Keys.Up, 0, -1), (Keys.Down, 0, 1)}
                Dim before = Ship(f)
                f.Press(move.Item1)
                f.Tick(5)
                Assert.Equal(Math.Sign(move.Item2), Math.Sign(Ship(f).X - before.X))
                Assert.Equal(Math.Sign(move.Item3), Math.Sign(Ship(f).Y - before.Y))
                ' After release, five more ticks must leave the ship exactly where it was, so key
                ' up stops the movement.
                f.Release(move.Item1)
                before = Ship(f)
                f.Tick(5)
                Assert.Equal(before, Ship(f))
            Next
        End Using
    End Sub

    <Fact>
    Sub SpaceFiresShotsThatDestroyEnemiesAndScore()
        Using f = Start()
            f.Choose("Stage1ToolStripMenuItem")
            f.TickTo(300)
            ' Space counts as held from this key down until the release below.
            f.Press(Keys.Space)
            ' The first enemy comes within reach of the shots at tick 730, long before it could
            ' reach the ship.
            f.TickUntil(Function() CInt(f.Field("m_Score_p1")) <> 0, 800, "no enemy is destroyed")
            ' The first score comes with the first kill counted in m_Gekituisuu.
            Assert.Equal(1, CInt(f.Field("m_Gekituisuu")))
            f.Release(Keys.Space)
            f.Tick(30)
            ' Thirty ticks after Space is released, no shot slot may still be active.
            Assert.DoesNotContain(CType(f.Field("ch_Jiki1_1_Shot1_1_Active"), Integer()), Function(a) a = 1)
        End Using
    End Sub

    <Fact>
    Sub AHitCostsALifeAndTheLastRunsTheGameOver()
        Using f = Start()
            f.Choose("Stage1ToolStripMenuItem")
            Dim lives = Function() CInt(f.Field("m_Jiki_Suu"))
            ' Without Muteki mode, the first hit takes one of the 5 starting lives, and the test
            ' fails if no hit comes by time 2000.
            f.TickUntil(Function() lives() <> 5, 2000, "the ship is never hit")
            Assert.Equal(4, lives())
            ' With one life left the next hit is the last, and the loop waits for it.
            f.Choose("JikiSuu1ToolStripMenuItem")
            Do While lives() = 1
                f.Tick()
            Loop
            ' Active state 2 is the game-over phase, in which the lives must read 0.
            Assert.Equal(2, CInt(f.Field("ch_Jiki1_1_Active")))
            ' Shots still fly over the parked ship while the game-over picture shows; none may hit it.
            For n = 1 To 200
                f.Tick()
                If CInt(f.Field("ch_Jiki1_1_Active")) = 2 Then Assert.Equal(0, lives())
            Next
            ' By 200 ticks the game-over phase has ended, the ship is back at state 1 and the
            ' lives are back at 5, even though the menu had set 1.
            Assert.Equal(1, CInt(f.Field("ch_Jiki1_1_Active")))
            Assert.Equal(5, lives())
        End Using
    End Sub

    <Fact>
    Sub MouseMovesTheShipAndClicksStepTheChoices()
        Using f = Start()
            ' At the title, each click toggles m_Boss_Game_On as X and Z do.
            f.TickTo(-500)
            f.ClickWindow()
            Assert.Equal(1, CInt(f.Field("m_Boss_Game_On")))
            f.ClickWindow()
            Assert.Equal(0, CInt(f.Field("m_Boss_Game_On")))
            ' At ship select, each click steps the ship number to the next value: 1, 2, 3.
            f.TickTo(150)
            For Each choice In {1, 2, 3}
                f.ClickWindow()
                Assert.Equal(choice, CInt(f.Field("m_Jiki_No")))
            Next
            ' Z sets ship 1 while the select is still open.
            f.Press(Keys.Z)
            f.TickTo(400)
            ' With mouse play on, the ship follows the pointer one for one, so a move of (+100,
            ' -20) moves the ship by the same amount.
            f.MoveMouse(400, 500)
            Dim first = Ship(f)
            f.MoveMouse(500, 480)
            Assert.Equal(New Point(first.X + 100, first.Y - 20), Ship(f))
            ' Each click fires one shot, counting ch_Jiki1_1_Shot1_1_No up by one.
            For Each shot In {1, 2, 3}
                f.ClickWindow()
                Assert.Equal(shot, CInt(f.Field("ch_Jiki1_1_Shot1_1_No")))
            Next
            ' With mouse play off, pointer moves must leave the ship's x unchanged.
            f.Choose("MousePlayOffToolStripMenuItem")
            f.MoveMouse(300, 300)
            Assert.Equal(first.X + 100, Ship(f).X)
        End Using
    End Sub

End Class
