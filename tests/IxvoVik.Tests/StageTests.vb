''' <summary>
''' The stages: their timelines, what a stage change or a restart resets, and the run from one
''' stage to the next.
''' </summary>
Public Class StageTests

    <Fact>
    Sub StageFourPlacesItsBackgroundObjects()
        Using f = Start()
            f.Choose("Stage4ToolStripMenuItem")
            ' Stage 4 must place no background object up to time 499 and at least one by time 510.
            f.TickTo(499)
            Assert.DoesNotContain(1, CType(f.Field("ch_Back1_0_0_Obj00_Active"), Integer()))
            f.TickTo(510)
            Assert.Contains(1, CType(f.Field("ch_Back1_0_0_Obj00_Active"), Integer()))
        End Using
    End Sub

    <Fact>
    Sub RestartParksTheRightHandV4BulletsInFlight()
        Using f = Start()
            f.Choose("MutekiModeToolStripMenuItem")
            f.Choose("Stage4ToolStripMenuItem")
            ' Flattens the 2-D active table, so that Contains and DoesNotContain scan every bullet
            ' slot.
            Dim bullets = Function() CType(f.Field("ch_Teki1_1_C_R_V4_Val0_0_0_active"), Integer(,)).Cast(Of Integer)()
            f.TickUntil(Function() bullets().Contains(1), 4000, "stage 4 fires no right-hand V4 bullet")
            ' Enter must clear every active flag and set every x to 640 + 2550 = 3190.
            f.Press(Keys.Enter)
            Assert.DoesNotContain(1, bullets())
            Assert.All(CType(f.Field("ch_Teki1_1_C_R_V4_Val0_0_0_x"), Double(,)).Cast(Of Double)(), Sub(x) Assert.Equal(640 + 2550, x))
        End Using
    End Sub

    <Fact>
    Sub StagesRunToTheirEndThenTheTitleAndTheHighScoreKeepsTheBest()
        Using f = Start()
            ' Muteki mode and a held Space let the run reach the end of each stage without a game
            ' over.
            f.Choose("MutekiModeToolStripMenuItem")
            f.Choose("Stage1ToolStripMenuItem")
            f.Press(Keys.Space)
            Dim best = CInt(f.Field("m_HiScore_p1"))
            For Each stage In {1, 2}
                ' Each stage must end by time 5050; stage 1 leads to background 2, and stage 2
                ' leads back to the title, background 0.
                Do While CInt(f.Field("m_Back_No")) = stage
                    Assert.True(CInt(f.Field("m_GameTime")) <= 5050)
                    f.Tick()
                    ' best keeps the highest score seen, and the high score must equal it at the
                    ' end.
                    best = Math.Max(best, CInt(f.Field("m_Score_p1")))
                Loop
                Assert.Equal(If(stage = 1, 2, 0), CInt(f.Field("m_Back_No")))
            Next
            Assert.Equal(-1200, CInt(f.Field("m_GameTime")))
            Assert.True(CInt(f.Field("m_Score_p1")) > 0)
            Assert.Equal(best, CInt(f.Field("m_HiScore_p1")))
            ' A new game resets the score to 0 but keeps the high score.
            f.Choose("Stage1ToolStripMenuItem")
            f.TickTo(210)
            Assert.Equal(0, CInt(f.Field("m_Score_p1")))
            Assert.Equal(best, CInt(f.Field("m_HiScore_p1")))
        End Using
    End Sub

End Class
