''' <summary>
''' Rules of play that the stages rest on: hit boxes, retiring what leaves the screen, bullet
''' paths and the enemies' moving parts.
''' </summary>
Public Class RuleTests

    Private Shared Function Enemy(f As Form1, field As String, slot As Integer) As Integer
        Return CType(f.Field(field), Integer())(slot)
    End Function

    ''' <summary>Places the ship at (x, y) through the mouse, as mouse play does.</summary>
    Private Shared Sub Aim(f As Form1, x As Integer, y As Integer)
        f.MoveMouse(x + 15 - (1280 - f.Width) \ 2, y + 70 - (720 - f.Height) \ 2)
        f.Tick()
        Assert.Equal(x, CInt(f.Field("ch_Jiki1_1_Px")))
    End Sub

    <Fact>
    Sub StageThreeShotsHitTheShiftedEnemiesWhereTheyAreDrawn()
        Using f = Start()
            f.Choose("MutekiModeToolStripMenuItem")
            f.Choose("Stage3ToolStripMenuItem")
            f.TickTo(700)
            ' Slot 10 comes down at x 369 and is drawn, while the background shift is near its
            ' top of 100, about 100 px to the right of it. The ship waits at its highest, y 260,
            ' with its centre gun at x 469, so its fresh shots reach only the drawn enemy.
            Aim(f, 444, 200)
            f.Press(Keys.Space)
            Do While Enemy(f, "ch_Teki1_1_Py", 10) < 400 AndAlso Enemy(f, "ch_Teki1_1_BonBon", 10) = 0
                f.Tick()
            Loop
            Assert.InRange(CInt(f.Field("ch_Back1_0_0_Obj00_Rt1_2")), 60, 100)
            Assert.Equal(1, Enemy(f, "ch_Teki1_1_BonBon", 10))
        End Using
    End Sub

    <Fact>
    Sub BackgroundObjectsThatLeaveTheScreenAreParked()
        Using f = Start()
            f.Choose("Stage3ToolStripMenuItem")
            f.TickTo(600)
            Assert.Equal(1, Enemy(f, "ch_Back1_0_0_Obj00_Active", 0))
            f.TickTo(950)
            Assert.Equal(0, Enemy(f, "ch_Back1_0_0_Obj00_Active", 0))
            Assert.Equal(8550, Enemy(f, "ch_Back1_0_0_Obj00_Py", 0))
            Assert.Equal(1, Enemy(f, "ch_Back1_0_0_Obj00_Active", 1))
        End Using
    End Sub

    <Fact>
    Sub StageThreeWingsOpenOnSlotsFiveToNine()
        Using f = Start()
            f.Choose("MutekiModeToolStripMenuItem")
            f.Choose("Stage3ToolStripMenuItem")
            f.TickUntil(Function() Enemy(f, "ch_Teki1_1_Py", 5) >= 100, 2000, "slot 5 never comes down")
            f.Tick(10)
            Assert.True(Enemy(f, "ch_Teki1_1_Rt1_2", 5) > 0)
        End Using
    End Sub

    <Fact>
    Sub StageOneUtV2BulletsKeepTurningTheWayTheyStarted()
        Using f = Start()
            f.Choose("MutekiModeToolStripMenuItem")
            f.Choose("Stage1ToolStripMenuItem")
            Dim drt = Function() CType(f.Field("ch_Teki1_1_C_Ut_V2_Val0_0_0_drt"), Integer(,))
            Dim dr = Function() CType(f.Field("ch_Teki1_1_C_Ut_V2_Val0_0_0_dr"), Double(,))
            Dim rows = Enumerable.Range(22, 6), slots = Enumerable.Range(40, 20)
            Dim late = Function() rows.SelectMany(Function(r) slots.Select(Function(j) (r, j))).FirstOrDefault(Function(p) drt()(p.r, p.j) = 100)
            f.TickUntil(Function() late().r <> 0, 3000, "rows 22-27 fire no late bullet")
            Dim bullet = late(), before = dr()(bullet.r, bullet.j)
            f.Tick()
            Assert.Equal(before - 0.9 * Math.PI / 180, dr()(bullet.r, bullet.j), 6)
        End Using
    End Sub

End Class
