' Menu click handlers that turn the form's menu choices into settings held in form fields and on
' Timer1, together with the form's Dispose. Each handler reads the clicked item's Checked state,
' stores the matching value, and then unchecks the other items of its group, so each group acts
' like a set of radio buttons. Single on/off items map Checked to 1 or 0 in a flag field. Stage
' items also call InitData1_1 and zero m_GameTime before recording the chosen background number
' and boss flag. Dispose releases the designer's component container before handing off to the
' base form.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Interval item for 70. This and the 80, 90 and 100 handlers below share one pattern: apply
    ''' the item's value only if it is now checked, then clear every other interval item regardless.
    ''' </summary>
    Private Sub Timer70ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer70ToolStripMenuItem.Click
        ' The handler trusts Checked to already show the state after the click. If the click
        ' leaves this item unchecked, Interval keeps its previous value while the other items are
        ' still cleared, so no interval item may end up checked.
        If Timer70ToolStripMenuItem.Checked = True Then
            ' A smaller interval makes the timer fire more often. Going from 100 to 70 raises the
            ' tick rate by a factor of 100/70, about 1.43.
            Me.Timer1.Interval = 70
        End If
        ' Clears the other fourteen interval items (5 through 60, 80, 90 and 100) and leaves out
        ' this item so its own state survives. Adding a new interval item means adding a line like
        ' these to every handler in the group, or two items can show as checked at once.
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
        Timer60ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Interval item for 80. It follows the same check-then-clear pattern as the 70 handler, with
    ''' its own item left out of the clearing list.
    ''' </summary>
    Private Sub Timer80ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer80ToolStripMenuItem.Click
        If Timer80ToolStripMenuItem.Checked = True Then
            ' With 80 in place of 100, the timer fires 100/80 = 1.25 times as often.
            Me.Timer1.Interval = 80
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
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Interval item for 90. The clearing list below skips only this item.
    ''' </summary>
    Private Sub Timer90ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer90ToolStripMenuItem.Click
        If Timer90ToolStripMenuItem.Checked = True Then
            Me.Timer1.Interval = 90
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
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Interval item for 100, the largest value in this group and so the slowest tick rate.
    ''' </summary>
    Private Sub Timer100ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer100ToolStripMenuItem.Click
        If Timer100ToolStripMenuItem.Checked = True Then
            Me.Timer1.Interval = 100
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
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' On/off toggle that mirrors the item's Checked state into m_Itemu_On as 1 for checked and 0
    ''' for unchecked. Unlike the grouped items, it touches no other menu item.
    ''' </summary>
    Private Sub ItemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ItemToolStripMenuItem.Click
        If ItemToolStripMenuItem.Checked = True Then
            m_Itemu_On = 1
        End If
        ' Checked is a Boolean, so exactly one of these two tests matches, and the field always
        ' ends as 0 or 1 after a click.
        If ItemToolStripMenuItem.Checked = False Then
            m_Itemu_On = 0
        End If
    End Sub

    ''' <summary>
    ''' The item's Checked state goes into m_Teki_Bakuen_On as 1 or 0, following the same two-test
    ''' pattern as the toggle above.
    ''' </summary>
    Private Sub HahenenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HahenenToolStripMenuItem.Click
        If HahenenToolStripMenuItem.Checked = True Then
            m_Teki_Bakuen_On = 1
        End If
        If HahenenToolStripMenuItem.Checked = False Then
            m_Teki_Bakuen_On = 0
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the item's Checked state into m_SpeedUp_On as 1 or 0.
    ''' </summary>
    Private Sub SpeedUpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpeedUpToolStripMenuItem.Click
        If SpeedUpToolStripMenuItem.Checked = True Then
            m_SpeedUp_On = 1
        End If
        If SpeedUpToolStripMenuItem.Checked = False Then
            m_SpeedUp_On = 0
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the item's Checked state into m_Muteki_Mode as 1 or 0.
    ''' </summary>
    Private Sub MutekiModeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MutekiModeToolStripMenuItem.Click
        If MutekiModeToolStripMenuItem.Checked = True Then
            m_Muteki_Mode = 1
        End If
        If MutekiModeToolStripMenuItem.Checked = False Then
            m_Muteki_Mode = 0
        End If
    End Sub

    ''' <summary>
    ''' Count item for 1. This group has thirteen items: 1 through 10, 50, 100 and 1000. Each
    ''' handler stores its own number in m_Jiki_Suu only when the item is checked, then unchecks the
    ''' other twelve.
    ''' </summary>
    Private Sub JikiSuu1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu1ToolStripMenuItem.Click
        If JikiSuu1ToolStripMenuItem.Checked = True Then
            ' For example, clicking the 1 item while 5 is selected sets m_Jiki_Suu from 5 to 1 and
            ' unchecks the 5 item below.
            m_Jiki_Suu = 1
        End If
        ' If the click unchecked this item instead, m_Jiki_Suu keeps its old value, but every item
        ' is now unchecked.
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Count item for 2. The list below omits only this item.
    ''' </summary>
    Private Sub JikiSuu2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu2ToolStripMenuItem.Click
        If JikiSuu2ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 2
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Count item for 3, with the same check-then-clear pattern.
    ''' </summary>
    Private Sub JikiSuu3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu3ToolStripMenuItem.Click
        If JikiSuu3ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 3
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Count item for 4.
    ''' </summary>
    Private Sub JikiSuu4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu4ToolStripMenuItem.Click
        If JikiSuu4ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 4
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Count item for 5.
    ''' </summary>
    Private Sub JikiSuu5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu5ToolStripMenuItem.Click
        If JikiSuu5ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 5
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Count item for 6.
    ''' </summary>
    Private Sub JikiSuu6ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu6ToolStripMenuItem.Click
        If JikiSuu6ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 6
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Count item for 7.
    ''' </summary>
    Private Sub JikiSuu7ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu7ToolStripMenuItem.Click
        If JikiSuu7ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 7
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Count item for 8.
    ''' </summary>
    Private Sub JikiSuu8ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu8ToolStripMenuItem.Click
        If JikiSuu8ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 8
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Count item for 9.
    ''' </summary>
    Private Sub JikiSuu9ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu9ToolStripMenuItem.Click
        If JikiSuu9ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 9
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Count item for 10, the last item of the consecutive run. The next three items jump to much
    ''' larger values.
    ''' </summary>
    Private Sub JikiSuu10ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu10ToolStripMenuItem.Click
        If JikiSuu10ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 10
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Count item for 50. The clearing list still names all twelve other items, including the three
    ''' larger ones.
    ''' </summary>
    Private Sub JikiSuu50ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu50ToolStripMenuItem.Click
        If JikiSuu50ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 50
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Count item for 100.
    ''' </summary>
    Private Sub JikiSuu100ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu100ToolStripMenuItem.Click
        If JikiSuu100ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 100
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Count item for 1000, the largest value this group can store in m_Jiki_Suu.
    ''' </summary>
    Private Sub JikiSuu1000ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu1000ToolStripMenuItem.Click
        If JikiSuu1000ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 1000
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Shows Version1 and changes no settings or other menu items.
    ''' </summary>
    Private Sub VersionNoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VersionNoToolStripMenuItem.Click
        Version1.Show()
    End Sub

    ''' <summary>
    ''' Background on/off pair: this item sets m_Back_On to 1 when checked and unchecks the Off
    ''' item, so at most one of the two is checked.
    ''' </summary>
    Private Sub BackCGOnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackCGOnToolStripMenuItem.Click
        If BackCGOnToolStripMenuItem.Checked = True Then
            m_Back_On = 1
        End If
        BackCGOffToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Off half of the pair: sets m_Back_On to 0 when checked and unchecks the On item. Clicking
    ''' Off while it is already checked and leaving it unchecked changes no field.
    ''' </summary>
    Private Sub BackCGOffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackCGOffToolStripMenuItem.Click
        If BackCGOffToolStripMenuItem.Checked = True Then
            m_Back_On = 0
        End If
        BackCGOnToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Wallpaper on/off pair: sets m_Kabegami00_On to 1 when checked and unchecks the matching Off
    ''' item.
    ''' </summary>
    Private Sub KabegamiCGOnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KabegamiCGOnToolStripMenuItem.Click
        If KabegamiCGOnToolStripMenuItem.Checked = True Then
            m_Kabegami00_On = 1
        End If
        KabegamiCGOffToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Sets m_Kabegami00_On to 0 when checked and unchecks the matching On item.
    ''' </summary>
    Private Sub KabegamiCGOffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KabegamiCGOffToolStripMenuItem.Click
        If KabegamiCGOffToolStripMenuItem.Checked = True Then
            m_Kabegami00_On = 0
        End If
        KabegamiCGOnToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Stage item for stage 2. The stage group has eight items: Stage1 to Stage5, Boss, Eiro and
    ''' All. Picking a stage reinitialises through InitData1_1, then records the background number,
    ''' restarts the game time and clears the boss flag.
    ''' </summary>
    Private Sub Stage2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage2ToolStripMenuItem.Click
        If Stage2ToolStripMenuItem.Checked = True Then
            ' The call comes first, so the three assignments after it overwrite any values
            ' InitData1_1 may leave in m_Back_No, m_GameTime or m_Boss_Game_On. If you move the
            ' call below them, the chosen stage may not stick.
            Call InitData1_1()
            m_Back_No = 2
            ' Zeroing m_GameTime makes the selected stage start from time 0, whatever time the
            ' previous run had reached.
            m_GameTime = 0
            m_Boss_Game_On = 0
        End If
        ' Unchecks the other seven stage items. As in the other groups, this runs even if the
        ' click left this item unchecked, in which case no stage item is checked and no reset
        ' happens.
        Stage1ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        StageBossToolStripMenuItem.Checked = False
        StageEiroToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Stage item for stage 3: reinitialises, sets background number 3, zeroes the time and clears
    ''' the boss flag.
    ''' </summary>
    Private Sub Stage3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage3ToolStripMenuItem.Click
        If Stage3ToolStripMenuItem.Checked = True Then
            Call InitData1_1()
            m_Back_No = 3
            m_GameTime = 0
            m_Boss_Game_On = 0
        End If
        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        StageBossToolStripMenuItem.Checked = False
        StageEiroToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Stage item for stage 4, same sequence with background number 4.
    ''' </summary>
    Private Sub Stage4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage4ToolStripMenuItem.Click
        If Stage4ToolStripMenuItem.Checked = True Then
            Call InitData1_1()
            m_Back_No = 4
            m_GameTime = 0
            m_Boss_Game_On = 0
        End If
        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        StageBossToolStripMenuItem.Checked = False
        StageEiroToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Boss item. It follows the same reset sequence but uses background number 1 and sets the boss
    ''' flag, so m_Boss_Game_On is the only field here that tells this choice apart from another
    ''' stage that also uses background 1.
    ''' </summary>
    Private Sub StageBossToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StageBossToolStripMenuItem.Click
        If StageBossToolStripMenuItem.Checked = True Then
            Call InitData1_1()
            m_Back_No = 1
            m_GameTime = 0
            ' This is the only stage handler in this file that sets m_Boss_Game_On to 1. Every
            ' other stage handler here sets it back to 0.
            m_Boss_Game_On = 1
        End If
        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        StageEiroToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Stage item for stage 5, same reset sequence with background number 5 and the boss flag
    ''' cleared.
    ''' </summary>
    Private Sub Stage5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage5ToolStripMenuItem.Click
        If Stage5ToolStripMenuItem.Checked = True Then
            Call InitData1_1()
            m_Back_No = 5
            m_GameTime = 0
            m_Boss_Game_On = 0
        End If
        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        StageBossToolStripMenuItem.Checked = False
        StageEiroToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Screen layout pair: this item sets m_Screen_No to 0 when checked and unchecks the wide item.
    ''' </summary>
    Private Sub TateScreenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TateScreenToolStripMenuItem.Click
        If TateScreenToolStripMenuItem.Checked = True Then
            m_Screen_No = 0
        End If
        WideScreenToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Sets m_Screen_No to 1 when checked and unchecks the tate item, so the field only ever
    ''' receives 0 or 1 from this menu.
    ''' </summary>
    Private Sub WideScreenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WideScreenToolStripMenuItem.Click
        If WideScreenToolStripMenuItem.Checked = True Then
            m_Screen_No = 1
        End If
        TateScreenToolStripMenuItem.Checked = False
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's Dispose runs even if disposing the components
        ' throws.
        Try
            ' Managed components are released only on an explicit dispose (disposing True) and
            ' only if the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call receives the same flag, so the base class can tell an explicit dispose
            ' from finalization.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
