' Runs the game one timer tick at a time: each tick advances m_GameTime, paints every layer onto
' the shared CanvasWork bitmap, shows that bitmap as the form's background, updates game state,
' switches music and repaints. Negative m_GameTime values form the pre-game sequence, and each
' drawing routine checks its own window: title from -1200 to -1000, start text from -999 to -800,
' play text from -799 to -600, and game select from -599 to 0. GameLoop moves m_Back_No through
' the stages when m_GameTime reaches a threshold, and it sends play back to -1200 when the last
' stage ends. Order matters throughout. Later draws cover earlier ones, and a stage reset to 1 by
' GameLoop is only seen by the next tick's initialisation check.
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "  フォームデザイナーで生成されたコード  "

#End Region

    ''' <summary>
    ''' Draws the selection screen and a cursor only for m_GameTime from -599 to 0. The cursor is 92
    ''' by 44 (1871 - 1779 and 563 - 519), and m_Boss_Game_On picks one of two positions.
    ''' </summary>
    Private Sub DisplayGameSelect1_1_1(ByVal CanvasWork As System.Drawing.Bitmap)

        If m_GameTime >= -599 And m_GameTime <= 0 Then

            Using gs As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                gs.DrawImage(Me.PicGameSelect00.Image, WG, 0, B640, B720)
                ' Values of m_Boss_Game_On other than 0 or 1 draw the screen with no cursor. The
                ' two positions differ by 5 pixels across and 70 down.
                If m_Boss_Game_On = 0 Then gs.DrawImage(Me.PicGameSelect01.Image, WG + 481, 459, (1871 - 1779), 563 - 519)
                If m_Boss_Game_On = 1 Then gs.DrawImage(Me.PicGameSelect01.Image, WG + 486, 529, (1871 - 1779), 563 - 519)
            End Using

        End If

    End Sub
    ''' <summary>
    ''' Shows two images in turn, each for 100 ticks. The ranges do not overlap, so at most one is
    ''' drawn on any tick.
    ''' </summary>
    Private Sub DisplayPlay_Text00(ByVal CanvasWork As System.Drawing.Bitmap)

        If m_GameTime >= -799 And m_GameTime <= -700 Then
            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                gCanvas.DrawImage(Me.PicPlay_Text_0_0.Image, WG, 0, B640, B720)
            End Using
        End If
        If m_GameTime >= -699 And m_GameTime <= -600 Then
            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                gCanvas.DrawImage(Me.PicPlay_Text_0_1.Image, WG, 0, B640, B720)
            End Using
        End If

    End Sub
    ''' <summary>
    ''' Follows the same two-frame pattern as the play text, 200 ticks earlier in the sequence.
    ''' </summary>
    Private Sub DisplayStart_Text00(ByVal CanvasWork As System.Drawing.Bitmap)

        If m_GameTime >= -999 And m_GameTime <= -900 Then
            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                gCanvas.DrawImage(Me.PicStart_Text_0_0.Image, WG, 0, B640, B720)
            End Using
        End If
        If m_GameTime >= -899 And m_GameTime <= -800 Then
            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                gCanvas.DrawImage(Me.PicStart_Text_0_1.Image, WG, 0, B640, B720)
            End Using
        End If

    End Sub
    ''' <summary>
    ''' Runs the title for ticks -1200 to -1000. It first blacks out the full width, then spins the
    ''' image in for 37 ticks, then holds it still in the centre column.
    ''' </summary>
    Private Sub DisplayTitle1_2(ByVal CanvasWork As System.Drawing.Bitmap, ByVal Img00 As System.Drawing.Image)

        If m_GameTime >= -1200 And m_GameTime <= -1000 Then
            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                gCanvas.FillRectangle(Brushes.Black, 0, 0, B1280, B720)
            End Using
        End If
        ' With t = m_GameTime + 1200, this branch covers t from 0 to 36. At t = 0 the image is
        ' drawn at x 0, y -360, with width B1280 and height B720 * 2.
        If m_GameTime >= -1200 And m_GameTime <= -1164 Then
            Dim g As Graphics
            Dim tranmat2 As New Matrix()
            ' Turns 10 degrees per tick about (640, 360), so at t = 36 the rotation reaches 360
            ' degrees and the image ends upright, ready for the still phase.
            tranmat2.RotateAt(10 * (m_GameTime + 1200), New Point(640, 360))
            g = Graphics.FromImage(CanvasWork)
            g.Transform = tranmat2
            ' The left edge moves right 8.85 per tick while the width shrinks by 17.7, twice that,
            ' so the image shrinks toward a fixed centre line. At t = 36: x = CInt(318.6) = 319, y
            ' = 0, width = B1280 - 637.2 rounded, height = B720*2 - 720.
            g.DrawImage(Img00, CInt(0 + 8.85 * (m_GameTime + 1200)), CInt(-360 + 10 * (m_GameTime + 1200)), CInt(B1280 - 17.7 * (m_GameTime + 1200)), B720 * 2 - 20 * (m_GameTime + 1200))
            g.Dispose()
            tranmat2.Dispose()
        End If
        ' Starts the tick after the spin ends. The two ranges are contiguous, so exactly one form
        ' of the title is drawn on each tick from -1200 to -1000.
        If m_GameTime >= -1163 And m_GameTime <= -1000 Then
            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                gCanvas.DrawImage(Img00, WG, 0, B640, B720)
            End Using
        End If

    End Sub
    ''' <summary>
    ''' Copies only the two side strips, 0..WG and from WG + B640, at 1:1 because source and
    ''' destination rectangles match. The central B640-wide column is left as drawn.
    ''' </summary>
    Private Sub DisplayTitle00_Kabegami00(ByVal CanvasWork As System.Drawing.Bitmap, ByVal Img00 As System.Drawing.Image)

        Using gk As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
            gk.DrawImage(Img00, New Rectangle(New Point(0, 0), New Size(WG, B720)), New Rectangle(New Point(0, 0), New Size(WG, B720)), GraphicsUnit.Pixel)
            gk.DrawImage(Img00, New Rectangle(New Point(WG + B640, 0), New Size(WG, B720)), New Rectangle(New Point(WG + B640, 0), New Size(WG, B720)), GraphicsUnit.Pixel)
        End Using

    End Sub
    ''' <summary>
    ''' Paints the side strips. On screen 0 it uses the wallpaper or black bars, depending on
    ''' m_Kabegami00_On. It is called after all gameplay layers, so anything under the strips is
    ''' covered.
    ''' </summary>
    Private Sub DisplayKabegami0_0(ByVal CanvasWork As System.Drawing.Bitmap)

        If m_Screen_No = 0 Then
            If m_Kabegami00_On = 1 Then
                DisplayTitle00_Kabegami00(CanvasWork, Me.PicKabegami00.Image)
            Else
                ' This fill uses fixed coordinates 0 and 960 with width 320, not WG and B640.
                Using gf As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                    gf.FillRectangle(Brushes.Black, 0, 0, 320, B720)
                    gf.FillRectangle(Brushes.Black, 960, 0, 320, B720)
                End Using
            End If
        End If
        If m_Screen_No = 1 Then
            ' Only m_GameTime is tested here, not m_Back_No. The wallpaper covers the title
            ' sequence and stage 1's tick 200, and it also covers ticks 1 to 200 of each later
            ' stage after GameLoop resets the time to 1.
            If m_GameTime >= -1200 And m_GameTime <= 200 Then
                DisplayTitle00_Kabegami00(CanvasWork, Me.PicKabegami00.Image)
            End If
        End If

    End Sub
    ''' <summary>
    ''' This draws the side strips twice, at ch_Back0_0_0_Py - B720 and at ch_Back0_0_0_Py, so the
    ''' two copies stack with no seam. For example, Py = 100 covers 100 - B720 to 100 and 100 to 100
    ''' + B720. The strips are fully covered only while Py stays between 0 and B720.
    ''' </summary>
    Private Sub Display_Ptn_Back_Wide_0_0(ByVal CanvasWork As System.Drawing.Bitmap, ByVal Img00 As System.Drawing.Image)

        Using gb As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
            gb.DrawImage(Img00, New Rectangle(New Point(0, ch_Back0_0_0_Py - B720), New Size(WG, B720)), New Rectangle(New Point(0, 0), New Size(WG, B720)), GraphicsUnit.Pixel)
            gb.DrawImage(Img00, New Rectangle(New Point(WG + B640, ch_Back0_0_0_Py - B720), New Size(WG, B720)), New Rectangle(New Point(WG + B640, 0), New Size(WG, B720)), GraphicsUnit.Pixel)

            gb.DrawImage(Img00, New Rectangle(New Point(0, ch_Back0_0_0_Py), New Size(WG, B720)), New Rectangle(New Point(0, 0), New Size(WG, B720)), GraphicsUnit.Pixel)
            gb.DrawImage(Img00, New Rectangle(New Point(WG + B640, ch_Back0_0_0_Py), New Size(WG, B720)), New Rectangle(New Point(WG + B640, 0), New Size(WG, B720)), GraphicsUnit.Pixel)
        End Using

    End Sub
    ''' <summary>
    ''' Draws the scrolling side strips on screen 1 only. m_Back_No picks the image, and 5 and 6
    ''' share the same one. With m_Back_On = 1 and m_Back_No of 0 or above 6, nothing is drawn here.
    ''' </summary>
    Private Sub DisplayBack_Wide_0_0(ByVal CanvasWork As System.Drawing.Bitmap)

        If m_Screen_No = 1 Then
            If m_Back_On = 1 Then
                If m_Back_No = 1 Then
                    Display_Ptn_Back_Wide_0_0(CanvasWork, Me.PicBack_Wide_0_0_0.Image)
                End If
                If m_Back_No = 2 Then
                    Display_Ptn_Back_Wide_0_0(CanvasWork, Me.PicBack_Wide_1_0_0.Image)
                End If
                If m_Back_No = 3 Then
                    Display_Ptn_Back_Wide_0_0(CanvasWork, Me.PicBack_Wide_2_0_0.Image)
                End If
                If m_Back_No = 4 Then
                    Display_Ptn_Back_Wide_0_0(CanvasWork, Me.PicBack_Wide_3_0_0.Image)
                End If
                If m_Back_No = 5 Then
                    Display_Ptn_Back_Wide_0_0(CanvasWork, Me.PicBack_Wide_4_0_0.Image)
                End If
                If m_Back_No = 6 Then
                    Display_Ptn_Back_Wide_0_0(CanvasWork, Me.PicBack_Wide_4_0_0.Image)
                End If
            Else
                ' When the background is off, the side areas are filled black at the fixed
                ' positions 0 and 960, each 320 wide.
                Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                    gCanvas.FillRectangle(Brushes.Black, 0, 0, 320, B720)
                    gCanvas.FillRectangle(Brushes.Black, 960, 0, 320, B720)
                End Using
            End If
        End If

    End Sub
    ''' <summary>
    ''' Draws nothing. It only raises each player's high score to the current score when the score
    ''' is strictly greater, so a tie changes nothing. GameLoop calls it every tick in every stage.
    ''' </summary>
    Private Sub DisplayHiscore_p1_p2_p3_p4()

        If m_Score_p1 > m_HiScore_p1 Then
            m_HiScore_p1 = m_Score_p1
        End If
        If m_Score_p2 > m_HiScore_p2 Then
            m_HiScore_p2 = m_Score_p2
        End If
        If m_Score_p3 > m_HiScore_p3 Then
            m_HiScore_p3 = m_Score_p3
        End If
        If m_Score_p4 > m_HiScore_p4 Then
            m_HiScore_p4 = m_Score_p4
        End If

    End Sub
    ''' <summary>
    ''' Advances the stage counter on time thresholds. Version 0 runs stages 0, 1, 2 and then
    ''' returns to the title. Version 1 runs stages 0 through 6. The If blocks are sequential, not
    ''' ElseIf, so the block for the new stage also runs on the tick of a switch.
    ''' </summary>
    Private Sub GameLoop()

        If m_Version_No = 0 Then
            If m_Back_No = 0 Then
                DisplayHiscore_p1_p2_p3_p4()
                ' Stage 0 passes to stage 1 at tick 200 and pins m_GameTime at 200, so stage 1
                ' counts on from 200. It lasts from 200 to 5050, which is 4850 ticks. Later stages
                ' start from 1 and last 5049 ticks.
                If m_GameTime >= 200 Then
                    m_Back_No = 1 : m_GameTime = 200
                End If
            End If
            If m_Back_No = 1 Then
                DisplayHiscore_p1_p2_p3_p4()
                ' Resetting to 1 makes Timer1_Tick call InitData1_1 at the start of the next tick,
                ' before the increment. Each new stage is therefore initialised once.
                If m_GameTime >= 5050 Then
                    m_Back_No += 1 : m_GameTime = 1
                End If
            End If
            If m_Back_No = 2 Then
                DisplayHiscore_p1_p2_p3_p4()
                If m_GameTime >= 5050 Then
                    ' Setting -1200 restarts the title. The title music then starts two ticks
                    ' later, because the tick increments to -1199 and then to -1198 before the
                    ' check.
                    m_GameTime = -1200 : m_Back_No = 0
                End If
            End If
        End If
        If m_Version_No = 1 Then
            If m_Back_No = 0 Then
                DisplayHiscore_p1_p2_p3_p4()
                If m_GameTime >= 200 Then
                    m_Back_No = 1 : m_GameTime = 200
                End If
            End If
            If m_Back_No = 1 Then
                DisplayHiscore_p1_p2_p3_p4()
                If m_GameTime >= 5050 Then
                    m_Back_No += 1 : m_GameTime = 1
                End If
            End If
            If m_Back_No = 2 Then
                DisplayHiscore_p1_p2_p3_p4()
                If m_GameTime >= 5050 Then
                    m_Back_No += 1 : m_GameTime = 1
                End If
            End If
            If m_Back_No = 3 Then
                DisplayHiscore_p1_p2_p3_p4()
                If m_GameTime >= 5050 Then
                    m_Back_No += 1 : m_GameTime = 1
                End If
            End If
            If m_Back_No = 4 Then
                DisplayHiscore_p1_p2_p3_p4()
                If m_GameTime >= 5050 Then
                    m_Back_No += 1 : m_GameTime = 1
                End If
            End If
            If m_Back_No = 5 Then
                DisplayHiscore_p1_p2_p3_p4()
                If m_GameTime >= 5050 Then
                    m_Back_No += 1 : m_GameTime = 1
                End If
            End If
            If m_Back_No = 6 Then
                DisplayHiscore_p1_p2_p3_p4()
                ' Stage 6 runs longer than the others, to 5800, before play returns to the title
                ' with stage 0.
                If m_GameTime >= 5800 Then
                    m_GameTime = -1200 : m_Back_No = 0
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Hands the form the same bitmap object every tick. The next tick draws over it in place, and
    ''' the Refresh at the end of Timer1_Tick repaints the form.
    ''' </summary>
    Private Sub DisplayUpDate(ByVal CanvasWork As System.Drawing.Bitmap)

        Me.BackgroundImage = CanvasWork

    End Sub
    Private Sub Play_Sound_Bgm_1_1_1()

        ' Starts the title music at -1198, two ticks after GameLoop sets -1200. Each track call
        ' stops the previous loop first.
        If m_GameTime = -1198 Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play("sound/SoundBgm00.wav", AudioPlayMode.BackgroundLoop)
        End If
        ' Stage music starts at 201. For stage 1 that is the first tick after the switch from 200.
        ' For stages 2 to 6, which restart at 1, it is 200 ticks into the stage.
        If m_Back_No = 1 And m_GameTime = 201 Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play("sound/SoundBgm01.wav", AudioPlayMode.BackgroundLoop)
        End If
        If m_Back_No = 2 And m_GameTime = 201 Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play("sound/SoundBgm02.wav", AudioPlayMode.BackgroundLoop)
        End If
        If m_Back_No = 3 And m_GameTime = 201 Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play("sound/SoundBgm03.wav", AudioPlayMode.BackgroundLoop)
        End If
        If m_Back_No = 4 And m_GameTime = 201 Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play("sound/SoundBgm04.wav", AudioPlayMode.BackgroundLoop)
        End If
        If m_Back_No = 5 And m_GameTime = 201 Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play("sound/SoundBgm05.wav", AudioPlayMode.BackgroundLoop)
        End If
        If m_Back_No = 6 And m_GameTime = 201 Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play("sound/SoundBgm06.wav", AudioPlayMode.BackgroundLoop)
        End If

    End Sub
    ''' <summary>
    ''' Runs one frame in this order: initialise if needed, advance time, reset scores, draw, update
    ''' state, switch music, repaint. Moving a step changes what it sees. For example, drawing
    ''' happens before movement, so each frame shows the state left by the previous tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        'タイムカウント
        If m_GameTime = 1 Then InitData1_1()
        ' The check above sees the m_GameTime value left by the previous tick's GameLoop. A stage
        ' reset to 1 therefore initialises the stage before counting resumes at 2.
        m_GameTime += 1
        ' Clears scores and counters only on the first counted tick of stage 1, so stages 2 to 6
        ' keep the running totals. The high scores were already raised by GameLoop on earlier
        ' ticks, so the reset does not lose them.
        If m_Back_No = 1 And m_GameTime = 201 Then
            m_Score_p1 = 0 : m_Score_p2 = 0
            m_Score_p3 = 0 : m_Score_p4 = 0
            m_Gekituisuu = 0 : m_Itemusuu = 0
            m_CoinItemusuu = 0 : m_Totalsuu = 0
        End If

        'ゲーム画面を描く
        DisplayBack0_0_0(CanvasWork)
        ' Layers are painted back to front onto one bitmap: backgrounds, enemies and effects, the
        ' player, messages and gauges. The title and selection screens come next, and the
        ' side-strip wallpaper is last, each covering what came before.
        DisplayBack_Wide_0_0(CanvasWork)
        DrawBack1_0_0_Obj00(CanvasWork)

        DrawBack2_0_0_Obj00(CanvasWork)
        DrawBack4_0_0_Obj00(CanvasWork)
        DrawBack3_0_0_Obj00(CanvasWork)
        DisplayTeki_0_56_St1(CanvasWork)
        DisplayTeki_0_56_St2(CanvasWork)
        DisplayTeki_0_56_St3(CanvasWork)
        DisplayTeki_0_56_St4(CanvasWork)
        DisplayTeki_0_56_St5(CanvasWork)
        DisplayTeki1_1_Bakuhatuen1_1_0(CanvasWork)
        DrawItem1_1(CanvasWork)
        DrawTeki1_1_C_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_L_V4_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_R_V4_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_V2_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_Ut_V2_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_V2_Val1_0_0(CanvasWork)
        DrawTeki1_1_C_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_L_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_R_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_V5_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_L_V5_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_R_V5_Val0_0_0(CanvasWork)
        DrawTeki1_1_Arm_L_V3_Val1_0_0(CanvasWork)
        DrawTeki1_1_Arm_L_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_Arm_R_V3_Val1_0_0(CanvasWork)
        DrawTeki1_1_Arm_R_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_Arm_L_V5_Val0_0_0(CanvasWork)
        DrawTeki1_1_Arm_R_V5_Val0_0_0(CanvasWork)
        DrawTeki1_1_Arm_L_V7_Val0_0_0(CanvasWork)
        DrawTeki1_1_Arm_R_V7_Val0_0_0(CanvasWork)
        DrawTeki1_1_V36_Val0_0_0(CanvasWork)
        DrawTeki1_1_V36_Val0_0_1(CanvasWork)
        DrawTeki1_1_YW_V2_Val2_0_0(CanvasWork)
        DrawTeki1_1_YW_V2_Val1_0_0(CanvasWork)
        DrawTeki1_1_YW_V2_Val0_0_0(CanvasWork)
        DrawTeki1_1_YW_BW_V2_Val6_0_0(CanvasWork)
        DrawTeki1_1_YW_BW_V2_Val5_0_0(CanvasWork)
        DrawTeki1_1_YW_BW_V2_Val4_0_0(CanvasWork)
        DrawTeki1_1_YW_BW_V2_Val3_0_0(CanvasWork)
        DrawTeki1_1_YW_BW_V2_Val2_0_0(CanvasWork)
        DrawTeki1_1_YW_BW_V2_Val1_0_0(CanvasWork)
        DrawTeki1_1_YW_BW_V2_Val0_0_0(CanvasWork)
        DrawTeki1_1_Setuno_L_V1_Val2_0_0(CanvasWork)
        DrawTeki1_1_Setuno_L_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_Setuno_L_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_Setuno_R_V1_Val2_0_0(CanvasWork)
        DrawTeki1_1_Setuno_R_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_Setuno_R_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_Setuno_L_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_Setuno_R_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_Setuno_L_V6_Val0_0_0(CanvasWork)
        DrawTeki1_1_Setuno_R_V6_Val0_0_0(CanvasWork)
        DrawTeki1_1_Setuno_L_V7_Val0_0_0(CanvasWork)
        DrawTeki1_1_Setuno_R_V7_Val0_0_0(CanvasWork)
        DrawTeki1_1_Hou_C_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_Hou_L_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_Hou_L_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_Hou_R_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_Hou_R_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_C_V2_Val2_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_C_Val0_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_L_Val0_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_L_Val1_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_R_Val0_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_R_Val1_0_0(CanvasWork)
        DrawTeki1_1_BW_V2_Val8_0_0(CanvasWork)
        DrawTeki1_1_BW_V2_Val7_0_0(CanvasWork)
        DrawTeki1_1_BW_V2_Val6_0_0(CanvasWork)
        DrawTeki1_1_BW_V2_Val5_0_0(CanvasWork)
        DrawTeki1_1_BW_V2_Val4_0_0(CanvasWork)
        DrawTeki1_1_BW_V2_Val3_0_0(CanvasWork)
        DrawTeki1_1_BW_V2_Val2_0_0(CanvasWork)
        DrawTeki1_1_BW_V2_Val1_0_0(CanvasWork)
        DrawTeki1_1_BW_V2_Val0_0_0(CanvasWork)
        DrawTeki1_1_BW_Setuno_V2_Val2_0_0(CanvasWork)
        DrawTeki1_1_BW_Setuno_V2_Val1_0_0(CanvasWork)
        DrawTeki1_1_BW_Setuno_V2_Val0_0_0(CanvasWork)
        DrawTeki1_1_BW_L_V2_Val0_0_0(CanvasWork)
        DrawTeki1_1_BW_R_V2_Val0_0_0(CanvasWork)
        DrawTeki1_1_BW_L_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_BW_R_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_BW_L_V5_Val0_0_0(CanvasWork)
        DrawTeki1_1_BW_R_V5_Val0_0_0(CanvasWork)
        DrawTeki1_1_BW_L_V7_Val0_0_0(CanvasWork)
        DrawTeki1_1_BW_R_V7_Val0_0_0(CanvasWork)
        DrawTeki1_1_BW_L_V9_Val0_0_0(CanvasWork)
        DrawTeki1_1_BW_R_V9_Val0_0_0(CanvasWork)
        ' The player's explosion, shots and ship are drawn after all the enemy layers, so they
        ' appear on top of them.
        DrawJiki1_1_Bakuhatuen1_1_0(CanvasWork)
        Display_Jiki1_1_Stb1_1_Shot1_1(CanvasWork)
        DisplayJiki1_1Shot1_1(CanvasWork)
        Display_Jiki1_1(CanvasWork)
        ' Messages, gauges and score are drawn above all gameplay sprites.
        DisplayGameOver1_1_1(CanvasWork)
        Display_NextStage1_1_1(CanvasWork)
        Display_GameClear1_1_1(CanvasWork)
        Display_GameWarning1_1_1(CanvasWork)
        DisplayStageNo1_1_1(CanvasWork)
        DisplayGameStart1_1_1(CanvasWork)
        DisplayText_CdCg01(CanvasWork)
        DrawStaffRoll1_1_1(CanvasWork)
        DrawScoreRanking1_1_1(CanvasWork)
        Display_Gage1_1_1(CanvasWork)
        DisplayJikiSuu1_1_1(CanvasWork)
        DisplayScore1_1_1(CanvasWork)
        DisplayJikiSelect1_1_1(CanvasWork)
        ' The selection, start text, play text and title only draw for negative m_GameTime.
        ' Because they come after gameplay, they cover it during the pre-game sequence.
        DisplayGameSelect1_1_1(CanvasWork)
        DisplayPlay_Text00(CanvasWork)
        DisplayStart_Text00(CanvasWork)
        DisplayTitle1_2(CanvasWork, Me.PicTitle00.Image)
        ' Drawn after the title so the side strips stay filled even while the title's black fill
        ' spans the full width.
        DisplayKabegami0_0(CanvasWork)
        ' Shown only after every layer is drawn, so the form never displays a partly drawn frame.
        DisplayUpDate(CanvasWork)

        'ゲームデータをいじる
        MoveBack0_0_0()
        ' State changes run after drawing, so their results first appear on the next tick's frame.
        PtnPutMoveBack1_0_0_Obj00()
        PtnPutMoveBack2_0_0_Obj00()
        PtnPutMoveBack3_0_0_Obj00()
        PtnPutMoveBack4_0_0_Obj00()
        MoveBack1_0_0_Obj00()
        MoveJiki1_1()
        SetJiki1_1Shot1_1()
        MoveJiki1_1Shot1_1()
        MoveJiki1_1_Stb1_1_Shot1_1()
        MoveJiki1_1_Bakuhatuen1_1_0()
        Put_GameNo01()
        Put_GameNo02()
        Put_GameNo03()
        Put_GameNo04()
        Put_GameNo05()
        Put_GameNo06()
        Put_Teki1_1_Tama_No1()
        Put_Teki1_1_Tama_No2()
        Put_Teki1_1_Tama_No3()
        Put_Teki1_1_Tama_No4()
        Put_Teki1_1_Tama_No5()
        ' Runs after the spawning calls. Any reset of m_GameTime or m_Back_No it makes is picked
        ' up by the music check below and by the next tick's initialisation.
        GameLoop()

        ' Moves each enemy slot from 0 to 56 once per tick, in ascending order, which is 57 calls.
        MoveTeki1_1(0)
        MoveTeki1_1(1)
        MoveTeki1_1(2)
        MoveTeki1_1(3)
        MoveTeki1_1(4)
        MoveTeki1_1(5)
        MoveTeki1_1(6)
        MoveTeki1_1(7)
        MoveTeki1_1(8)
        MoveTeki1_1(9)
        MoveTeki1_1(10)
        MoveTeki1_1(11)
        MoveTeki1_1(12)
        MoveTeki1_1(13)
        MoveTeki1_1(14)
        MoveTeki1_1(15)
        MoveTeki1_1(16)
        MoveTeki1_1(17)
        MoveTeki1_1(18)
        MoveTeki1_1(19)
        MoveTeki1_1(20)
        MoveTeki1_1(21)
        MoveTeki1_1(22)
        MoveTeki1_1(23)
        MoveTeki1_1(24)
        MoveTeki1_1(25)
        MoveTeki1_1(26)
        MoveTeki1_1(27)
        MoveTeki1_1(28)
        MoveTeki1_1(29)
        MoveTeki1_1(30)
        MoveTeki1_1(31)
        MoveTeki1_1(32)
        MoveTeki1_1(33)
        MoveTeki1_1(34)
        MoveTeki1_1(35)
        MoveTeki1_1(36)
        MoveTeki1_1(37)
        MoveTeki1_1(38)
        MoveTeki1_1(39)
        MoveTeki1_1(40)
        MoveTeki1_1(41)
        MoveTeki1_1(42)
        MoveTeki1_1(43)
        MoveTeki1_1(44)
        MoveTeki1_1(45)
        MoveTeki1_1(46)
        MoveTeki1_1(47)
        MoveTeki1_1(48)
        MoveTeki1_1(49)
        MoveTeki1_1(50)
        MoveTeki1_1(51)
        MoveTeki1_1(52)
        MoveTeki1_1(53)
        MoveTeki1_1(54)
        MoveTeki1_1(55)
        MoveTeki1_1(56)
        MoveTeki1_1_Bakuhatuen1_1_0()
        MoveItem1_1()

        ' Runs after GameLoop, so it tests m_Back_No and m_GameTime as they stand after any stage
        ' change on this tick.
        Play_Sound_Bgm_1_1_1()

        ' Repaints the form at once with the background bitmap that was just updated.
        Me.Refresh()

    End Sub

End Class
