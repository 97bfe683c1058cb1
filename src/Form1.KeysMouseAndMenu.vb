' Turns keyboard, mouse and menu input into writes to the form's shared game fields; nothing here
' draws or steps the game. Arrow keys set per-axis velocities on press and zero them on release,
' and swap axes when igs1_1 is 200. Game-time windows decide what a key or click means: at 0 or
' below it picks boss mode, from 1 to 200 it picks the ship type, and from 201 up it moves the
' ship. With m_Mouse_On set to 1, the mouse sets the ship position directly and clicks cycle the
' shot number. Menu items copy the keyboard switches and act as radio groups by unchecking their
' siblings.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each press only sets fields; the matching Form1_KeyUp case clears what a held key set.
    ''' Movement speed is 8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level, so with an item speed
    ''' of 2 and a level of 1 a press gives a velocity of ±11.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Keys.Up
                ' Movement applies only from game time 201 up; below that, arrows only pick a ship
                ' type (101 to 200) or do nothing.
                If m_GameTime >= 201 Then
                    ' When igs1_1 is 200 the axes are rotated: Up and Down drive Dx, and Left and
                    ' Right drive Dy.
                    If igs1_1 = 200 Then
                        ch_Jiki1_1_Dx = -1 * (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)
                        ' The range check runs before the add, so the last add can pass 20: Sx
                        ' goes 20 → 22 and Sy goes 20 → 24, and both then stop growing. The _2
                        ' counters grow with every move toward negative x, which is Up here and
                        ' Left in the normal layout.
                        If ch_Jiki1_1_Sx1_2 >= 0 And ch_Jiki1_1_Sx1_2 <= 20 Then
                            ch_Jiki1_1_Sx1_2 += 2
                        End If
                        If ch_Jiki1_1_Sy1_2 >= 0 And ch_Jiki1_1_Sy1_2 <= 20 Then
                            ch_Jiki1_1_Sy1_2 += 4
                        End If
                    Else
                        ' In the normal layout Up is a negative y velocity.
                        ch_Jiki1_1_Dy = -1 * (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)
                    End If
                End If
                ' From 101 to 200 each arrow picks a ship type: Left 1, Right 2, Up 3, Down 4.
                ' This window and the movement window above never overlap.
                If m_GameTime >= 101 And m_GameTime <= 200 Then
                    m_Jiki_No = 3
                End If

            ' Mirrors Up with a positive sign, and bumps the _1 counters, which grow with every
            ' move toward positive x.
            Case Keys.Down
                If m_GameTime >= 201 Then
                    If igs1_1 = 200 Then
                        ch_Jiki1_1_Dx = (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)
                        If ch_Jiki1_1_Sx1_1 >= 0 And ch_Jiki1_1_Sx1_1 <= 20 Then
                            ch_Jiki1_1_Sx1_1 += 2
                        End If
                        If ch_Jiki1_1_Sy1_1 >= 0 And ch_Jiki1_1_Sy1_1 <= 20 Then
                            ch_Jiki1_1_Sy1_1 += 4
                        End If
                    Else
                        ch_Jiki1_1_Dy = (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)
                    End If
                End If
                If m_GameTime >= 101 And m_GameTime <= 200 Then
                    m_Jiki_No = 4
                End If

            ' In the rotated layout Left gives a positive Dy. In the normal layout it is a
            ' negative Dx and bumps the same _2 counters that Up bumps when rotated.
            Case Keys.Left
                If m_GameTime >= 201 Then
                    If igs1_1 = 200 Then
                        ch_Jiki1_1_Dy = (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)
                    Else
                        ch_Jiki1_1_Dx = -1 * (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)
                        If ch_Jiki1_1_Sx1_2 >= 0 And ch_Jiki1_1_Sx1_2 <= 20 Then
                            ch_Jiki1_1_Sx1_2 += 2
                        End If
                        If ch_Jiki1_1_Sy1_2 >= 0 And ch_Jiki1_1_Sy1_2 <= 20 Then
                            ch_Jiki1_1_Sy1_2 += 4
                        End If
                    End If
                End If
                If m_GameTime >= 101 And m_GameTime <= 200 Then
                    m_Jiki_No = 1
                End If

            ' In the rotated layout Right gives a negative Dy. Otherwise it is a positive Dx and
            ' bumps the _1 counters.
            Case Keys.Right
                If m_GameTime >= 201 Then
                    If igs1_1 = 200 Then
                        ch_Jiki1_1_Dy = -1 * (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)
                    Else
                        ch_Jiki1_1_Dx = (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)
                        If ch_Jiki1_1_Sx1_1 >= 0 And ch_Jiki1_1_Sx1_1 <= 20 Then
                            ch_Jiki1_1_Sx1_1 += 2
                        End If
                        If ch_Jiki1_1_Sy1_1 >= 0 And ch_Jiki1_1_Sy1_1 <= 20 Then
                            ch_Jiki1_1_Sy1_1 += 4
                        End If
                    End If
                End If
                If m_GameTime >= 101 And m_GameTime <= 200 Then
                    m_Jiki_No = 2
                End If

            ' Raises the shot flag and resets the shot number to 1, dropping any number chosen by
            ' mouse clicks; the KeyUp for Space lowers the flag again, so shooting lasts only
            ' while the key is held.
            Case Keys.Space 'スペースキー
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 1

            ' Picks ship type 4 at any game time, unlike the arrows, which only pick one from 101
            ' to 200; releasing V also lowers the shot flag.
            Case Keys.V
                m_Jiki_No = 4

            Case Keys.Z
                ' Z has two uses by time: from -599 to 0 it turns boss mode off, and from 1 up it
                ' picks ship type 1. From -1200 to -600 it does nothing.
                If m_GameTime >= -599 And m_GameTime <= 0 Then
                    m_Boss_Game_On = 0
                End If
                If m_GameTime >= 1 Then
                    m_Jiki_No = 1
                End If

            Case Keys.X
                ' Same windows as Z, but it turns boss mode on, or picks ship type 2.
                If m_GameTime >= -599 And m_GameTime <= 0 Then
                    m_Boss_Game_On = 1
                End If
                If m_GameTime >= 1 Then
                    m_Jiki_No = 2
                End If

            Case Keys.C
                m_Jiki_No = 3

            ' Q and W set m_Screen_No to 0 or 1; nothing in this handler reads that value.
            Case Keys.Q
                m_Screen_No = 0

            Case Keys.W
                m_Screen_No = 1

            Case Keys.S 'ストップキー
                ' S pauses by disabling Timer1 and A resumes it. Neither key updates the Stop menu
                ' item's check mark, so that mark can disagree with the timer.
                If Timer1.Enabled = True Then
                    Timer1.Enabled = False
                End If

            Case Keys.A
                If Timer1.Enabled = False Then
                    Timer1.Enabled = True
                End If

            ' Each key pair from E/R through F1/F2 writes 0 or 1 to one switch, so pressing the
            ' same key twice leaves the same value.
            Case Keys.E
                m_Back_On = 0

            Case Keys.R
                m_Back_On = 1

            Case Keys.T
                m_Laser_On = 0

            Case Keys.Y
                m_Laser_On = 1

            Case Keys.U
                m_Muteki_Mode = 0

            Case Keys.I
                m_Muteki_Mode = 1

            Case Keys.O
                m_Boss_Game_On = 0

            Case Keys.P
                m_Boss_Game_On = 1

            Case Keys.F1
                m_Gage_On = 0

            Case Keys.F2
                m_Gage_On = 1

            ' F3 and F4 put m_Gage_Y at 0 or 450.
            Case Keys.F3
                m_Gage_Y = 0

            Case Keys.F4
                m_Gage_Y = 450

            Case Keys.F9
                ' Same effect as the title-bar menu items, but their check marks are left as they
                ' were.
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable

            Case Keys.F10
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None

            Case Keys.F11
                m_Kabegami00_On = 0

            Case Keys.F12
                m_Kabegami00_On = 1

            Case Keys.Enter
                ' Does the same reset as the StageAll menu item, except that m_Boss_Game_On is
                ' left alone. InitData1_1 runs first, so the stage number and time set after it
                ' win over any values it assigns.
                Call InitData1_1()
                m_Back_No = 0
                m_GameTime = -1200

            Case Keys.Escape
                ' Same as the Exit menu item.
                Me.Close()

        End Select

    End Sub

    ''' <summary>
    ''' Release handler. It does not look at game time, so releasing a key always stops that axis.
    ''' The axis is chosen from igs1_1 at release, not at press.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        Select Case e.KeyCode

            Case Keys.Up
                ' Clears the same axis that the matching KeyDown case sets for the current igs1_1
                ' value.
                If igs1_1 = 200 Then
                    ch_Jiki1_1_Dx = 0
                Else
                    ch_Jiki1_1_Dy = 0
                End If

            Case Keys.Down
                If igs1_1 = 200 Then
                    ch_Jiki1_1_Dx = 0
                Else
                    ch_Jiki1_1_Dy = 0
                End If

            Case Keys.Left
                If igs1_1 = 200 Then
                    ch_Jiki1_1_Dy = 0
                Else
                    ch_Jiki1_1_Dx = 0
                End If

            Case Keys.Right
                If igs1_1 = 200 Then
                    ch_Jiki1_1_Dy = 0
                Else
                    ch_Jiki1_1_Dx = 0
                End If

            ' Releasing Space, or any of V, B, N, M, D or F, lowers the shot flag. B, N, M, D and
            ' F have no press case in Form1_KeyDown, so for them release only lowers the flag.
            Case Keys.Space 'スペースキー
                ch_Jiki1_1_Shot1_1_Py_Ft = 0

            Case Keys.V
                ch_Jiki1_1_Shot1_1_Py_Ft = 0

            Case Keys.B
                ch_Jiki1_1_Shot1_1_Py_Ft = 0

            Case Keys.N
                ch_Jiki1_1_Shot1_1_Py_Ft = 0

            Case Keys.M
                ch_Jiki1_1_Shot1_1_Py_Ft = 0

            Case Keys.D
                ch_Jiki1_1_Shot1_1_Py_Ft = 0

            Case Keys.F
                ch_Jiki1_1_Shot1_1_Py_Ft = 0

        End Select
    End Sub

    ''' <summary>
    ''' In mouse mode the pointer sets the ship's position directly instead of a velocity, so
    ''' arrow-key velocities and mouse positions both act on the same ship.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If m_Mouse_On = 1 Then
            ' The mouse steers only inside a stage's play window: stage 3 from game time 291 to
            ' 4400, and stages 1, 2, 4, 5 and 6 from 291 to 4700. Stage 0 and any other stage
            ' number never steer.
            If (m_Back_No = 3 And (m_GameTime >= 291 And m_GameTime <= 4400)) Or ((m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 5 Or m_Back_No = 6) And (m_GameTime >= 291 And m_GameTime <= 4700)) Then
                ' Centres against a 1280-wide field and offsets by 15. With Width 1296 and e.X 400
                ' this gives 400 − 15 − 8 = 377. With Width 1295 the half-difference is −7.5; the
                ' sum 377.5 is a Double, and CInt rounds halves to even, giving 378.
                ch_Jiki1_1_Px = CInt(e.X - 15 + (1280 - Me.Width) / 2)
                ' Centres against a 720-high field, offsets by 70, and moves up 20 pixels for each
                ' step of igs1_1 above 1. With Height 758, e.Y 300 and igs1_1 = 1 this gives 300 −
                ' 70 − 19 − 0 = 211.
                ch_Jiki1_1_Py = CInt(e.Y - 70 + (720 - Me.Height) / 2 - 20 * (igs1_1 - 1))
            End If
        End If
    End Sub

    ''' <summary>
    ''' In mouse mode one click does three things, each inside its own game-time window: it advances
    ''' the shot number, toggles boss mode, and cycles the ship type.
    ''' </summary>
    Private Sub Form1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        'マウスのプレイ中
        If m_Mouse_On = 1 Then
            ' The shot counter only advances from game time 291 to 4900. Outside that window a
            ' click still raises the shot flag with the current number, without changing it.
            If m_GameTime >= 291 And m_GameTime <= 4900 Then
                Click_Shot_No += 1
            End If

            ' Counter values 0 and 1 both fire shot 1; values 2 to 12 fire the shot with that same
            ' number.
            If Click_Shot_No = 0 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 1
            End If

            If Click_Shot_No = 1 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 1
            End If

            'ユニフォース(オプション)
            If Click_Shot_No = 2 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 2
            End If

            'ディフューザー(レーザー)
            If Click_Shot_No = 3 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 3
            End If

            'ヒョウ煉(ディフレクト)
            If Click_Shot_No = 4 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 4
            End If

            'レガシー(キャノン)
            If Click_Shot_No = 5 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 5
            End If

            'アメイジア(スコール)
            If Click_Shot_No = 6 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 6
            End If

            'ソリューション(レールガン)
            If Click_Shot_No = 7 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 7
            End If

            'フィクサー(プラズマ)
            If Click_Shot_No = 8 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 8
            End If

            'ブラスト(アウトフレーム)
            If Click_Shot_No = 9 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 9
            End If

            'マイン(グレネード)
            If Click_Shot_No = 10 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 10
            End If

            'フレイバック(フレア)
            If Click_Shot_No = 11 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 11
            End If

            'ライトクェイク(ミサイル)
            If Click_Shot_No = 12 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 12
            End If

            ' After 12 the 13th click sets shot 1 and resets the counter to 0, so the next click
            ' makes it 1 and fires shot 1 again. Shot 1 therefore comes up on two clicks in a row
            ' at each wrap.
            If Click_Shot_No >= 13 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 1
                Click_Shot_No = 0
            End If

            ' Before play starts (game time -999 to 0) each click advances a counter and sets boss
            ' mode from its parity: odd values turn it on and even values turn it off. So clicks
            ' 1, 2, 3… give on, off, on…, and at 6 the counter returns to 0 with boss mode off.
            If m_GameTime >= -999 And m_GameTime <= 0 Then
                Click_Boss_Game_On_No += 1
                ' After the increment, this case is met only if the counter was -1 before the
                ' click.
                If Click_Boss_Game_On_No = 0 Then
                    m_Boss_Game_On = 0
                End If
                If Click_Boss_Game_On_No = 1 Then
                    m_Boss_Game_On = 1
                End If
                If Click_Boss_Game_On_No = 2 Then
                    m_Boss_Game_On = 0
                End If
                If Click_Boss_Game_On_No = 3 Then
                    m_Boss_Game_On = 1
                End If
                If Click_Boss_Game_On_No = 4 Then
                    m_Boss_Game_On = 0
                End If
                If Click_Boss_Game_On_No = 5 Then
                    m_Boss_Game_On = 1
                End If
                If Click_Boss_Game_On_No = 6 Then
                    m_Boss_Game_On = 0
                End If
                If Click_Boss_Game_On_No >= 6 Then
                    Click_Boss_Game_On_No = 0
                End If
            End If

            ' From game time 1 to 200 clicks cycle the ship type: counter values 1 to 4 and 5 to 8
            ' both map to types 1 to 4.
            If m_GameTime >= 1 And m_GameTime <= 200 Then
                Click_Jiki_No += 1
                If Click_Jiki_No = 0 Then
                    m_Jiki_No = 1
                End If
                If Click_Jiki_No = 1 Then
                    m_Jiki_No = 1
                End If
                If Click_Jiki_No = 2 Then
                    m_Jiki_No = 2
                End If
                If Click_Jiki_No = 3 Then
                    m_Jiki_No = 3
                End If
                If Click_Jiki_No = 4 Then
                    m_Jiki_No = 4
                End If
                If Click_Jiki_No = 5 Then
                    m_Jiki_No = 1
                End If
                If Click_Jiki_No = 6 Then
                    m_Jiki_No = 2
                End If
                If Click_Jiki_No = 7 Then
                    m_Jiki_No = 3
                End If
                If Click_Jiki_No = 8 Then
                    m_Jiki_No = 4
                End If
                ' The 9th click matches no case above, so the ship type stays at 4 for that click
                ' and the counter resets to 0. The 10th click then picks type 1.
                If Click_Jiki_No >= 9 Then
                    Click_Jiki_No = 0
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Each stage item acts as one of a radio group: it resets the game only when it is checked at
    ''' the time of the click, but it always unchecks every other stage item.
    ''' </summary>
    Private Sub Stage1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stage1ToolStripMenuItem.Click

        ' If the click leaves this item unchecked, nothing is reset, yet the other stage items are
        ' still cleared, so no stage item ends up checked.
        If Stage1ToolStripMenuItem.Checked = True Then
            Call InitData1_1()
            ' Stage 1 starts at game time 0 with boss mode off. That is the top edge of the -599
            ' to 0 window in which Z, X and clicks choose boss mode.
            m_Back_No = 1
            m_GameTime = 0
            m_Boss_Game_On = 0
        End If

        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        StageBossToolStripMenuItem.Checked = False
        StageEiroToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False

    End Sub

    Private Sub StageEiroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StageEiroToolStripMenuItem.Click

        If StageEiroToolStripMenuItem.Checked = True Then
            Call InitData1_1()
            ' Same reset as Stage1, with stage number 6.
            m_Back_No = 6
            m_GameTime = 0
            m_Boss_Game_On = 0
        End If

        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        StageBossToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False

    End Sub

    Private Sub StageAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StageAllToolStripMenuItem.Click

        If StageAllToolStripMenuItem.Checked = True Then
            ' Stage number 0 with game time -1200, the same start as the Enter key, but this item
            ' also turns boss mode off.
            Call InitData1_1()
            m_Back_No = 0
            m_GameTime = -1200
            m_Boss_Game_On = 0
        End If

        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        StageBossToolStripMenuItem.Checked = False
        StageEiroToolStripMenuItem.Checked = False

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Closing the form ends input handling, the same as Escape.
        Me.Close()
    End Sub

    Private Sub TitleBarOnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TitleBarOnToolStripMenuItem.Click
        ' The two title-bar items form a pair: checking On switches to a sizable border, and each
        ' item unchecks the other.
        If TitleBarOnToolStripMenuItem.Checked = True Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        End If
        TitleBarOffToolStripMenuItem.Checked = False
    End Sub

    Private Sub TitleBarOffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TitleBarOffToolStripMenuItem.Click
        If TitleBarOffToolStripMenuItem.Checked = True Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        End If
        TitleBarOnToolStripMenuItem.Checked = False
    End Sub

    Private Sub JikiType1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiType1ToolStripMenuItem.Click
        ' The menu picks a ship type at any game time, while the arrow keys and clicks only pick
        ' one inside their time windows; V, C, Z and X write the same field.
        If JikiType1ToolStripMenuItem.Checked = True Then
            m_Jiki_No = 1
        End If
        JikiType2ToolStripMenuItem.Checked = False
        JikiType3ToolStripMenuItem.Checked = False
        JikiType4ToolStripMenuItem.Checked = False
    End Sub

    Private Sub JikiType2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiType2ToolStripMenuItem.Click
        If JikiType2ToolStripMenuItem.Checked = True Then
            m_Jiki_No = 2
        End If
        JikiType1ToolStripMenuItem.Checked = False
        JikiType3ToolStripMenuItem.Checked = False
        JikiType4ToolStripMenuItem.Checked = False
    End Sub

    Private Sub JikiType3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiType3ToolStripMenuItem.Click
        If JikiType3ToolStripMenuItem.Checked = True Then
            m_Jiki_No = 3
        End If
        JikiType1ToolStripMenuItem.Checked = False
        JikiType2ToolStripMenuItem.Checked = False
        JikiType4ToolStripMenuItem.Checked = False
    End Sub

    Private Sub JikiType4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiType4ToolStripMenuItem.Click
        If JikiType4ToolStripMenuItem.Checked = True Then
            m_Jiki_No = 4
        End If
        JikiType1ToolStripMenuItem.Checked = False
        JikiType2ToolStripMenuItem.Checked = False
        JikiType3ToolStripMenuItem.Checked = False
    End Sub

    Private Sub MousePlayOnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MousePlayOnToolStripMenuItem.Click
        ' m_Mouse_On gates both Form1_MouseMove and Form1_Click: with 0, neither does anything.
        If MousePlayOnToolStripMenuItem.Checked = True Then
            m_Mouse_On = 1
        End If
        MousePlayOffToolStripMenuItem.Checked = False
    End Sub

    Private Sub MousePlayOffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MousePlayOffToolStripMenuItem.Click
        If MousePlayOffToolStripMenuItem.Checked = True Then
            m_Mouse_On = 0
        End If
        MousePlayOnToolStripMenuItem.Checked = False
    End Sub

    Private Sub ScoreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScoreToolStripMenuItem.Click
        ' The two separate checks cover both states, so m_Score_On always ends up matching the
        ' check mark after a click.
        If ScoreToolStripMenuItem.Checked = True Then
            m_Score_On = 1
        End If
        If ScoreToolStripMenuItem.Checked = False Then
            m_Score_On = 0
        End If
    End Sub

    Private Sub JikiSuuGageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuuGageToolStripMenuItem.Click
        ' Copies the check mark into m_Jiki_Suu_Gage_On as 1 or 0.
        If JikiSuuGageToolStripMenuItem.Checked = True Then
            m_Jiki_Suu_Gage_On = 1
        End If
        If JikiSuuGageToolStripMenuItem.Checked = False Then
            m_Jiki_Suu_Gage_On = 0
        End If
    End Sub

    Private Sub CircleLineGageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CircleLineGageToolStripMenuItem.Click
        ' Writes the same field as F1 and F2, so the keys can leave this check mark out of date.
        If CircleLineGageToolStripMenuItem.Checked = True Then
            m_Gage_On = 1
        End If
        If CircleLineGageToolStripMenuItem.Checked = False Then
            m_Gage_On = 0
        End If
    End Sub

    Private Sub StopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopToolStripMenuItem.Click
        ' The mapping is inverted: a checked Stop item disables Timer1 and an unchecked one
        ' enables it again.
        If StopToolStripMenuItem.Checked = True Then
            Timer1.Enabled = False
        End If
        If StopToolStripMenuItem.Checked = False Then
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub ShotOnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotOnToolStripMenuItem.Click
        ' Raises the shot flag without touching the shot number. Any Space or letter release in
        ' Form1_KeyUp lowers it again.
        If ShotOnToolStripMenuItem.Checked = True Then
            ch_Jiki1_1_Shot1_1_Py_Ft = 1
        End If
        ShotOffToolStripMenuItem.Checked = False
    End Sub

    Private Sub ShotOffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotOffToolStripMenuItem.Click
        If ShotOffToolStripMenuItem.Checked = True Then
            ch_Jiki1_1_Shot1_1_Py_Ft = 0
        End If
        ShotOnToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The timer items form one radio group: each sets Timer1.Interval in milliseconds when
    ''' checked, and always unchecks all 14 other items in the group.
    ''' </summary>
    Private Sub Timer5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5ToolStripMenuItem.Click
        If Timer5ToolStripMenuItem.Checked = True Then
            ' At 5 ms the timer ticks most often of all the options; a smaller interval means more
            ' ticks per second.
            Timer1.Interval = 5
        End If
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Same pattern as Timer5, with a 10 ms interval.
    ''' </summary>
    Private Sub Timer10ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer10ToolStripMenuItem.Click
        If Timer10ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 10
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    Private Sub Timer15ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer15ToolStripMenuItem.Click
        If Timer15ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 15
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    Private Sub Timer20ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer20ToolStripMenuItem.Click
        If Timer20ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 20
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' A 25 ms interval gives at most 40 ticks per second, since 1000 / 25 = 40.
    ''' </summary>
    Private Sub Timer25ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer25ToolStripMenuItem.Click
        If Timer25ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 25
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    Private Sub Timer30ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer30ToolStripMenuItem.Click
        If Timer30ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 30
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    Private Sub Timer35ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer35ToolStripMenuItem.Click
        If Timer35ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 35
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    Private Sub Timer40ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer40ToolStripMenuItem.Click
        If Timer40ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 40
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    Private Sub Timer45ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer45ToolStripMenuItem.Click
        If Timer45ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 45
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' A 50 ms interval gives at most 20 ticks per second.
    ''' </summary>
    Private Sub Timer50ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer50ToolStripMenuItem.Click
        If Timer50ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 50
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' At 60 ms ticks come twelve times less often than at 5 ms (60 / 5 = 12), so everything done
    ''' once per tick slows by the same factor.
    ''' </summary>
    Private Sub Timer60ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer60ToolStripMenuItem.Click
        If Timer60ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 60
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

End Class
