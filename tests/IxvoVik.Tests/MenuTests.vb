''' <summary>
''' The right-click menu of the game window, item by item, through PerformClick as a click does.
''' </summary>
Public Class MenuTests

    ''' <summary>
    ''' Only the chosen item in a group may be checked, and every other name in the group must be
    ''' unchecked.
    ''' </summary>
    Private Shared Sub AssertOnlyChecked(f As Form1, chosen As String, group As String())
        For Each name In group
            Assert.Equal(name = chosen, f.Control(Of ToolStripMenuItem)(name).Checked)
        Next
    End Sub

    <Fact>
    Sub RightClickOpensTheMenuWithEveryGroup()
        Using f = Start()
            ' The strip must be the form's own ContextMenuStrip, because that is what a
            ' right-click opens.
            Dim strip = f.Control(Of ContextMenuStrip)("ContextMenuStrip1")
            Assert.Same(strip, f.ContextMenuStrip)
            ' &H7B is the Win32 WM_CONTEXTMENU message; lParam holds x in its low word and y in
            ' its high word, so 200 + (200 << 16) = 13107400 means screen point (200, 200).
            Dim contextMenu = Message.Create(f.Handle, &H7B, f.Handle, New IntPtr(200 + (200 << 16)))
            ' Invoking Form's protected WndProc lets the form handle the message as if Windows had
            ' sent it, and the form shows its ContextMenuStrip in response.
            GetType(Form).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {contextMenu})
            Assert.True(strip.Visible)
            ' The top-level item texts must appear in exactly this order.
            Assert.Equal({"File", "Form", "Jiki", "Shot", "Mouse", "Display", "Timer", "Player", "Option", "Back", "Kabegami", "Screen", "About"},
                         strip.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray())
            ' Closes the open strip before the form is disposed.
            strip.Close()
        End Using
    End Sub

    <Fact>
    Sub StageItemsRestartPlayThere()
        ' StageAll comes last in the group, after the single stages and the Boss and Eiro items.
        Dim group = {"Stage1ToolStripMenuItem", "Stage2ToolStripMenuItem", "Stage3ToolStripMenuItem", "Stage4ToolStripMenuItem",
                     "Stage5ToolStripMenuItem", "StageBossToolStripMenuItem", "StageEiroToolStripMenuItem", "StageAllToolStripMenuItem"}
        ' Each row is the expected (m_Back_No, m_GameTime, m_Boss_Game_On) for the item at the
        ' same index: stages 1 to 5 restart at time 0 on their own background, Boss is stage 1
        ' with the boss flag, Eiro uses background 6, and All returns to the title at -1200.
        Dim expected = {({1, 0, 0}), ({2, 0, 0}), ({3, 0, 0}), ({4, 0, 0}), ({5, 0, 0}), ({1, 0, 1}), ({6, 0, 0}), ({0, -1200, 0})}
        Using f = Start()
            f.TickTo(-500)
            For n = 0 To group.Length - 1
                f.Choose(group(n))
                AssertOnlyChecked(f, group(n), group)
                Assert.Equal(expected(n), {CInt(f.Field("m_Back_No")), CInt(f.Field("m_GameTime")), CInt(f.Field("m_Boss_Game_On"))})
            Next
            ' Stage 2 must hold background 2 through time 300, whereas the title's attract run
            ' moves to background 1 by 250.
            f.Choose("Stage2ToolStripMenuItem")
            f.TickTo(300)
            Assert.Equal(2, CInt(f.Field("m_Back_No")))
        End Using
    End Sub

    <Fact>
    Sub JikiTypeItemsPickTheShip()
        Dim group = {"JikiType1ToolStripMenuItem", "JikiType2ToolStripMenuItem", "JikiType3ToolStripMenuItem", "JikiType4ToolStripMenuItem"}
        Using f = Start()
            ' The picks go out of order, so each check proves that the item sets its number and
            ' does not just step to the next one.
            For Each n In {3, 1, 4, 2}
                f.Choose(group(n - 1))
                AssertOnlyChecked(f, group(n - 1), group)
                Assert.Equal(n, CInt(f.Field("m_Jiki_No")))
            Next
        End Using
    End Sub

    <Fact>
    Sub JikiSuuItemsSetTheLives()
        ' The lives items cover 1 to 10 plus 50, 100 and 1000, and each item name is built as
        ' JikiSuu<n>ToolStripMenuItem.
        Dim counts = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 50, 100, 1000}
        Dim group = counts.Select(Function(n) "JikiSuu" & n & "ToolStripMenuItem").ToArray()
        Using f = Start()
            For n = 0 To group.Length - 1
                f.Choose(group(n))
                AssertOnlyChecked(f, group(n), group)
                Assert.Equal(counts(n), CInt(f.Field("m_Jiki_Suu")))
            Next
        End Using
    End Sub

    <Fact>
    Sub TimerItemsSetTheTickLength()
        ' The lengths are Timer.Interval values in milliseconds, and each item name is built as
        ' Timer<n>ToolStripMenuItem.
        Dim lengths = {5, 10, 15, 20, 25, 30, 35, 40, 45, 50, 60, 70, 80, 90, 100}
        Dim group = lengths.Select(Function(n) "Timer" & n & "ToolStripMenuItem").ToArray()
        Using f = Start()
            For n = 0 To group.Length - 1
                f.Choose(group(n))
                AssertOnlyChecked(f, group(n), group)
                Assert.Equal(lengths(n), f.Control(Of Timer)("Timer1").Interval)
            Next
        End Using
    End Sub

    <Fact>
    Sub MutekiModeKeepsTheLivesWhenTheShipIsHit()
        Using f = Start()
            ' Muteki mode is turned on before the stage starts, so the hit below must not cost any
            ' of the 5 lives.
            f.Choose("MutekiModeToolStripMenuItem")
            Assert.Equal(1, CInt(f.Field("m_Muteki_Mode")))
            f.Choose("Stage1ToolStripMenuItem")
            ' Waits for the ship's hit flag, failing if time 3000 comes first, and the 100 further
            ' ticks let the hit play out before the lives are checked.
            f.TickUntil(Function() CInt(f.Field("ch_Jiki1_1_BonBon")) <> 0, 3000, "the ship is never hit")
            f.Tick(100)
            Assert.Equal(5, CInt(f.Field("m_Jiki_Suu")))
            ' Choosing the same item again turns the mode off.
            f.Choose("MutekiModeToolStripMenuItem")
            Assert.Equal(0, CInt(f.Field("m_Muteki_Mode")))
        End Using
    End Sub

    <Fact>
    Sub OptionTogglesFollowTheirCheckMark()
        Using f = Start()
            ' Each pair maps a toggle item to the field it drives.
            For Each pair In {({"ItemToolStripMenuItem", "m_Itemu_On"}), ({"HahenenToolStripMenuItem", "m_Teki_Bakuen_On"}), ({"SpeedUpToolStripMenuItem", "m_SpeedUp_On"}),
                              ({"ScoreToolStripMenuItem", "m_Score_On"}), ({"JikiSuuGageToolStripMenuItem", "m_Jiki_Suu_Gage_On"}), ({"CircleLineGageToolStripMenuItem", "m_Gage_On"})}
                Dim item = f.Control(Of ToolStripMenuItem)(pair(0))
                ' Two clicks per item test both directions against the check mark, whatever state
                ' the item starts in.
                For Each turn In {1, 2}
                    f.Choose(pair(0))
                    Assert.Equal(If(item.Checked, 1, 0), CInt(f.Field(pair(1))))
                Next
            Next
        End Using
    End Sub

    <Fact>
    Sub OnOffPairsSetTheirFlagAndClearTheirPartner()
        Using f = Start()
            ' Each triple is (off item, on item, field): off sets 0, on sets 1 and must uncheck
            ' the off item.
            For Each pair In {({"BackCGOffToolStripMenuItem", "BackCGOnToolStripMenuItem", "m_Back_On"}),
                              ({"KabegamiCGOffToolStripMenuItem", "KabegamiCGOnToolStripMenuItem", "m_Kabegami00_On"}),
                              ({"TateScreenToolStripMenuItem", "WideScreenToolStripMenuItem", "m_Screen_No"}),
                              ({"MousePlayOffToolStripMenuItem", "MousePlayOnToolStripMenuItem", "m_Mouse_On"})}
                f.Choose(pair(0))
                Assert.Equal(0, CInt(f.Field(pair(2))))
                f.Choose(pair(1))
                Assert.Equal(1, CInt(f.Field(pair(2))))
                Assert.False(f.Control(Of ToolStripMenuItem)(pair(0)).Checked)
            Next
            ' The title bar pair changes the form's border style and sets no field.
            f.Choose("TitleBarOffToolStripMenuItem")
            Assert.Equal(FormBorderStyle.None, f.FormBorderStyle)
            f.Choose("TitleBarOnToolStripMenuItem")
            Assert.Equal(FormBorderStyle.Sizable, f.FormBorderStyle)
            Assert.False(f.Control(Of ToolStripMenuItem)("TitleBarOffToolStripMenuItem").Checked)
        End Using
    End Sub

    <Fact>
    Sub ShotItemsStartAndStopFiring()
        Using f = Start()
            f.Choose("Stage1ToolStripMenuItem")
            ' Play has begun by time 400, and after 20 ticks with ShotOn at least one shot's y
            ' must lie inside the 720-pixel height.
            f.TickTo(400)
            f.Choose("ShotOnToolStripMenuItem")
            f.Tick(20)
            Dim shots = CType(f.Field("ch_Jiki1_1_Shot1_1_Py"), Double())
            Assert.Contains(shots, Function(y) y > 0 AndAlso y < 720)
            ' ShotOff must clear the firing flag at once, without a tick.
            f.Choose("ShotOffToolStripMenuItem")
            Assert.Equal(0, CInt(f.Field("ch_Jiki1_1_Shot1_1_Py_Ft")))
            Assert.False(f.Control(Of ToolStripMenuItem)("ShotOnToolStripMenuItem").Checked)
        End Using
    End Sub

    <Fact>
    Sub StopItemPausesAndResumes()
        Using f = Start()
            Dim timer = f.Control(Of Timer)("Timer1")
            ' The Stop item toggles the timer, first off and then back on.
            f.Choose("StopToolStripMenuItem")
            Assert.False(timer.Enabled)
            f.Choose("StopToolStripMenuItem")
            Assert.True(timer.Enabled)
        End Using
    End Sub

    <Fact>
    Sub ExitClosesTheWindow()
        Using f = Start()
            ' Exit closes the form, which disposes it.
            f.Choose("ExitToolStripMenuItem")
            Assert.True(f.IsDisposed)
        End Using
    End Sub

    <Fact>
    Sub VersionNoOpensTheVersionWindow()
        Using f = Start()
            f.Choose("VersionNoToolStripMenuItem")
            ' Single fails unless exactly one open form is named Version1.
            Dim window = Application.OpenForms.Cast(Of Form)().Single(Function(w) w.Name = "Version1")
            Assert.True(window.Visible)
            ' The label text is built from the assembly version, so this expects assembly version
            ' 1.0.0.0.
            Assert.Contains(window.Controls.Cast(Of Control)(), Function(c) c.Text = "Version 1.0.0.0")
            ' Closes the version window, which is a separate open form.
            window.Close()
        End Using
    End Sub

End Class
