''' <summary>
''' Checks start-up: Load enables Timer1 at time -1200, the title runs past time 199 and stage 1
''' begins by 250, and the pictures still load when the working folder is elsewhere.
''' </summary>
Public Class StartTests

    <Fact>
    Sub LoadStartsTheTimerAndTheAttractRunReachesStageOne()
        Using f = Start()
            Assert.True(f.Control(Of Timer)("Timer1").Enabled)
            Assert.Equal(-1200, CInt(f.Field("m_GameTime")))
            f.TickTo(-1000)
            Assert.Equal(0, CInt(f.Field("m_Back_No")))
            f.TickTo(199)
            Assert.Equal(0, CInt(f.Field("m_Back_No")))
            f.TickTo(250)
            Assert.Equal(1, CInt(f.Field("m_Back_No")))
        End Using
    End Sub

    <Fact>
    Sub AStartFromAnotherFolderStillFindsThePictures()
        ' With the temp folder as the current directory, the title picture must still load, and
        ' two ticks then draw with it.
        Environment.CurrentDirectory = IO.Path.GetTempPath()
        Using f = Start()
            Assert.NotNull(f.Control(Of PictureBox)("PicTitle00").Image)
            f.Tick(2)
        End Using
    End Sub

End Class
