' Drives two enemy sets that live in parallel arrays indexed by enemy number (0 to 64) and slot (0
' to 35). SetTeki1_1_V36_Val0_0_0 advances a per-enemy counter and calls
' Put_Ptn_Teki1_1_V36_Val0_0_0 for every slot, but only for the enemy numbers that the current
' m_Back_No stage lists. MoveTeki1_1_V36_Val0_0_0 steps each active slot of that set, retires
' slots that leave the bounds and tests them against the ch_Jiki1_1 position.
' InitTeki1_1_V36_Val0_0_1 resets every slot of the _0_1 set to the parked, inactive state that
' the mover gives retired slots.
#Region "Option"
Option Strict Off
Option Explicit On
#End Region

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Dim"
    'グローバル変数
    'ブロックサイズ（ヤマ、セット用）の定数
#End Region

#Region "InitTeki"
    ''' <summary>
    ''' 敵の初期・リセット処理
    ''' </summary>
    ''' <param name="Kazu0">Kazu0　敵の番号</param>
    ''' <remarks></remarks>
    Private Sub SetTeki1_1_V36_Val0_0_0(ByVal Kazu0 As Integer)
        '背景１
        'ステージ1「メテオストリーム」
        If m_Back_No = 1 Then
            ' Only the listed enemy numbers are handled for this stage. Any other Kazu0, or an
            ' m_Back_No outside 1 to 5, leaves all state unchanged. The stage blocks are separate
            ' Ifs, but only one of them can match a given m_Back_No.
            If (Kazu0 >= 12 And Kazu0 <= 15) Or _
                 (Kazu0 >= 22 And Kazu0 <= 27) Or _
                 (Kazu0 >= 39 And Kazu0 <= 54) Then
                'キャラ番号
                '隕石（小）（敵の処理）
                ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) += 1
                ' The counter is raised before the loop, so code that reads it during the 36 calls
                ' sees a value from 1 to 72. For example, at 71 it becomes 72, all slots are
                ' handled, and the check below then wraps it to 0, so the next call sees 1.
                For w2 As Integer = 0 To 35
                    Put_Ptn_Teki1_1_V36_Val0_0_0(Kazu0, w2)
                Next
                If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 72 Then
                    ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        'ステージ2「大型隕石群」
        If m_Back_No = 2 Then
            ' Same counter and slot handling as stage 1, for the single range 33 to 55.
            If Kazu0 >= 33 And Kazu0 <= 55 Then
                'キャラ番号
                '隕石（小）（敵の処理）
                ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) += 1
                For w2 As Integer = 0 To 35
                    Put_Ptn_Teki1_1_V36_Val0_0_0(Kazu0, w2)
                Next
                If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 72 Then
                    ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        'ステージ3「メテオリングヘブン」
        If m_Back_No = 3 Then
            If (Kazu0 >= 30 And Kazu0 <= 43) Or Kazu0 = 56 Then
                'キャラ番号
                '隕石（小）（敵の処理）
                ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) += 1
                For w2 As Integer = 0 To 35
                    Put_Ptn_Teki1_1_V36_Val0_0_0(Kazu0, w2)
                Next
                If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 72 Then
                    ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        'ステージ4「天空の要塞」
        If m_Back_No = 4 Then
            If Kazu0 >= 0 And Kazu0 <= 27 Then
                'キャラ番号
                '隕石（小）（敵の処理）
                ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) += 1
                For w2 As Integer = 0 To 35
                    Put_Ptn_Teki1_1_V36_Val0_0_0(Kazu0, w2)
                Next
                If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 72 Then
                    ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        'ステージ5「大暴風雨」
        If m_Back_No = 5 Then
            If (Kazu0 >= 0 And Kazu0 <= 17) Or Kazu0 = 33 Or Kazu0 = 34 Then
                'キャラ番号
                '隕石（小）（敵の処理）
                ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) += 1
                For w2 As Integer = 0 To 35
                    Put_Ptn_Teki1_1_V36_Val0_0_0(Kazu0, w2)
                Next
                If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 72 Then
                    ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
#End Region

#Region "MoveTeki"
    ''' <summary>
    ''' 敵の移動処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MoveTeki1_1_V36_Val0_0_0()
        '敵（隕石（小））の移動
        For i As Integer = 0 To 64
            ' All 65 by 36 slots are scanned on each call. Slots whose active flag is not 1 are
            ' skipped entirely, including the hit test.
            For j As Integer = 0 To 35
                If ch_Teki1_1_V36_Val0_0_0_active(i, j) = 1 Then
                    ' Math.Cos and Math.Sin take dr in radians, and x and y use separate speeds dx
                    ' and dy. So dr = 0 moves a slot by dx horizontally and not at all vertically.
                    ch_Teki1_1_V36_Val0_0_0_x(i, j) += (ch_Teki1_1_V36_Val0_0_0_dx(i, j)) * (Math.Cos(ch_Teki1_1_V36_Val0_0_0_dr(i, j)))
                    ch_Teki1_1_V36_Val0_0_0_y(i, j) += (ch_Teki1_1_V36_Val0_0_0_dy(i, j)) * (Math.Sin(ch_Teki1_1_V36_Val0_0_0_dr(i, j)))
                    ' A meteor is removed once its position passes 130 beyond the left or right
                    ' edge of the playfield, whose right edge is B640 + WG * 2, or 60 beyond the
                    ' top or bottom.
                    If ch_Teki1_1_V36_Val0_0_0_x(i, j) <= -130 Or ch_Teki1_1_V36_Val0_0_0_x(i, j) >= B640 + WG * 2 + 130 Or ch_Teki1_1_V36_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_V36_Val0_0_0_y(i, j) >= B720 + 60 Then
                        ' Removed meteors are parked far to the right of the removal bound, at
                        ' half height; with B720 = 720 the y is 355.
                        ch_Teki1_1_V36_Val0_0_0_x(i, j) = B640 + 2550
                        ch_Teki1_1_V36_Val0_0_0_y(i, j) = (B720 - 10) / 2
                        ' Zeroing both speeds and the active flag keeps the slot still, and the
                        ' scan skips it until something sets it active again.
                        ch_Teki1_1_V36_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_V36_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_V36_Val0_0_0_active(i, j) = 0
                    End If
                    '自機１と敵１_0_0の当たり判定
                    If ch_Teki1_1_V36_Val0_0_0_x(i, j) > 0 Then
                        ' A hit is registered only while ch_Jiki1_1 is active and its BonBon flag
                        ' is still 0. Once the flag is 1, further overlaps change nothing.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is a 10 by 40 window offset from Px and Py, with bounds
                            ' included. With Px = 100 and Py = 200, a point at x 120 to 130 and y
                            ' 230 to 270 counts.
                            If ch_Teki1_1_V36_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V36_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V36_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V36_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
#End Region

#Region "InitTeki"
    ''' <summary>
    ''' 敵の初期・リセット処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitTeki1_1_V36_Val0_0_1()
        '敵の初期・リセット処理
        For i As Integer = 0 To 64
            ' Each slot is set to the same parking spot that MoveTeki1_1_V36_Val0_0_0 uses for
            ' retired slots, so a reset slot starts out of bounds and inactive.
            For j As Integer = 0 To 35
                '敵の配列の初期化 :1_0_1（打ち上げ花火）
                ch_Teki1_1_V36_Val0_0_1_x(i, j) = B640 + 2550
                ch_Teki1_1_V36_Val0_0_1_y(i, j) = (B720 - 10) / 2
                ch_Teki1_1_V36_Val0_0_1_dx(i, j) = 0
                ch_Teki1_1_V36_Val0_0_1_dy(i, j) = 0
                ch_Teki1_1_V36_Val0_0_1_dr(i, j) = 0
                ch_Teki1_1_V36_Val0_0_1_drt(i, j) = 0
                ch_Teki1_1_V36_Val0_0_1_acnt(i, j) = 0
                ch_Teki1_1_V36_Val0_0_1_bonbon(i, j) = 0
                ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V36_Val0_0_1_active(i, j) = 0
            Next
            ' The counter is cleared once per enemy number, after all 36 of its slots.
            ch_Teki1_1_V36_Val0_0_1_cnt(i) = 0 '打ち上げ花火
        Next
    End Sub
#End Region

End Class
