' Fires and moves one family of enemy bullets kept in two-dimensional arrays indexed by enemy
' number (0 to 64) and bullet slot (0 to 107). SetTeki1_1_V18_108_En_C_Val0_0_0 advances a
' per-enemy counter on each call. At six counter values it hands a group of 18 slots to
' PutTeki1_1_V18_108_En_C_Val0_0_0, which gives each slot a start point, speed and heading, so
' that each group forms a ring aimed at the player. MoveTeki1_1_V18_108_En_C_Val0_0_0 then steps
' every active bullet, parks those that leave the play area and flags a player hit. Which enemies
' fire, and where their shots start, depend on m_Back_No.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Channel宣言"

#End Region

#Region "DecCh"

#End Region

#Region "自機座標+Active"
#End Region

#Region "敵1_1 配列値"

#End Region

#Region "敵1_1 Val0_0_0 配置数"
#End Region

#Region "敵1_1 Val0_0_0 発射(I8)"

    ''' <summary>
    ''' Starts one bullet slot, but only if it is idle; a slot still in flight keeps its motion and
    ''' this burst skips it. Each enemy's shot starts 15 units right of and below the enemy's
    ''' position, with some enemy ranges shifted sideways.
    ''' </summary>
    Private Sub PutTeki1_1_V18_108_En_C_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            'VC176
            If m_Back_No = 1 Then
                ' In each single-line If below, the statements after the colon are part of the
                ' Then, so x and y are written together or not at all. If no range matches the
                ' current m_Back_No, the slot keeps whatever x and y it already had.
                If (Kazu0 >= 0 And Kazu0 <= 27) Or (Kazu0 >= 39 And Kazu0 <= 54) Then
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                End If
            End If
            ' Enemies 0–9 and 20–24 get ch_Back1_0_0_Obj00_Rt1_2 added to x. Enemies 10–19 and
            ' 25–29 have it subtracted. Enemies 30–44 and 49–52 get no shift.
            If m_Back_No = 2 Then
                '2-1
                If (Kazu0 >= 0 And Kazu0 <= 4) Or (Kazu0 >= 20 And Kazu0 <= 24) Then ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + ch_Back1_0_0_Obj00_Rt1_2 : ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                If (Kazu0 >= 5 And Kazu0 <= 9) Then ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + ch_Back1_0_0_Obj00_Rt1_2 : ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                '2-2
                If (Kazu0 >= 10 And Kazu0 <= 14) Or (Kazu0 >= 25 And Kazu0 <= 29) Then ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - ch_Back1_0_0_Obj00_Rt1_2 : ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                If (Kazu0 >= 15 And Kazu0 <= 19) Then ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - ch_Back1_0_0_Obj00_Rt1_2 : ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                '2-3
                If (Kazu0 >= 30 And Kazu0 <= 44) Or (Kazu0 >= 49 And Kazu0 <= 52) Then ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 : ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
            End If
            ' Here the shift is added for enemies 10–19 and subtracted for 20–29; the other listed
            ' enemies start unshifted.
            If m_Back_No = 3 Then
                If (Kazu0 >= 0 And Kazu0 <= 9) Or (Kazu0 >= 37 And Kazu0 <= 43) Or (Kazu0 = 56) Then ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 : ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                If (Kazu0 >= 10 And Kazu0 <= 19) Then ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + ch_Back1_0_0_Obj00_Rt1_2 : ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                If (Kazu0 >= 20 And Kazu0 <= 29) Then ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - ch_Back1_0_0_Obj00_Rt1_2 : ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
            End If
            ' Speed is 16 on both axes for every slot the set routine passes (0 to 107), so each
            ' step covers 16 units along the heading.
            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(Kazu0, Kazu1) = 16
            End If
            'VC175
            If m_Back_No = 4 Then

                '3-1
                If (Kazu0 >= 0 And Kazu0 <= 24) Then ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 : ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                '3-2
                If (Kazu0 >= 28 And Kazu0 <= 55) Then ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 : ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
            End If
            If m_Back_No = 5 Then
                If (Kazu0 >= 0 And Kazu0 <= 9) Or (Kazu0 >= 18 And Kazu0 <= 32) Or (Kazu0 = 34) Then ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 : ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
            End If
            ' Heading in radians. Atan2 of the bullet centre (x+5, y+5) minus the player centre
            ' (Px+30, Py+30) points from the player to the bullet, and adding π turns it toward
            ' the player. The slot's place in its group of 18 then adds 20° per step, and 18 × 20°
            ' gives a full ring. Example: bullet centre (105,105) and player centre (105,205) give
            ' Atan2(-100,0) = -π/2, and +π gives π/2, so slot 0 moves +16 in y, toward the player;
            ' slot 20 adds 40° to that.
            If Kazu1 >= 0 And Kazu1 <= 17 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 0) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            If Kazu1 >= 18 And Kazu1 <= 35 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 18) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            If Kazu1 >= 36 And Kazu1 <= 53 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 36) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            If Kazu1 >= 54 And Kazu1 <= 71 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 54) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            If Kazu1 >= 72 And Kazu1 <= 89 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 72) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            If Kazu1 >= 90 And Kazu1 <= 107 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 90) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            'VC176
            ch_Teki1_1_V18_108_En_C_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_C_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ' Heading and position must be set before active becomes 1, because the move routine
            ' only reads slots that are active.
            ch_Teki1_1_V18_108_En_C_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_C_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Called with one enemy index. Enemies outside the listed m_Back_No ranges do nothing and keep
    ''' their counter unchanged.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_C_Val0_0_0(ByVal Kazu0 As Integer)
        If (m_Back_No = 1 And ((Kazu0 >= 0 And Kazu0 <= 27) Or (Kazu0 >= 39 And Kazu0 <= 54))) Or (m_Back_No = 2 And ((Kazu0 >= 0 And Kazu0 <= 44) Or (Kazu0 >= 49 And Kazu0 <= 52))) Or (m_Back_No = 3 And ((Kazu0 >= 0 And Kazu0 <= 29) Or (Kazu0 >= 36 And Kazu0 <= 43) Or (Kazu0 = 56))) Or (m_Back_No = 4 And ((Kazu0 >= 0 And Kazu0 <= 24) Or (Kazu0 >= 28 And Kazu0 <= 55))) Or (m_Back_No = 5 And ((Kazu0 >= 0 And Kazu0 <= 9) Or (Kazu0 >= 18 And Kazu0 <= 32) Or (Kazu0 = 34))) Then
            'VC185
            ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) += 1
            ' The counter fires rings in pairs: at 10 (slots 0–17), 15 (18–35), 30 (36–53), 35
            ' (54–71), 50 (72–89) and 55 (90–107). A slot that is still flying when its group
            ' comes up is not restarted.
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 10 Then
                For i As Integer = 0 To 17
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 15 Then
                For i As Integer = 18 To 35
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 30 Then
                For i As Integer = 36 To 53
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 35 Then
                For i As Integer = 54 To 71
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 50 Then
                For i As Integer = 72 To 89
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 55 Then
                For i As Integer = 90 To 107
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, i)
                Next i
            End If

            ' Both branches reset at 200 in the same way. The next call then makes the counter 1,
            ' so the firing pattern repeats every 200 calls.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 0
            Else
                If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 0
            End If
            'VC185
        End If
    End Sub

#End Region

#Region "敵1_1 Val0_0_0 動き(I9)"

    ''' <summary>
    ''' Visits all 65 × 108 slots on every call, whatever the stage, and works only on the active
    ''' ones.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_C_Val0_0_0()
        For i As Integer = 0 To 64
            For j As Integer = 0 To 107
                If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(i, j) = 1 Then
                    'VC176
                    'VC175
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) += ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(i, j))
                    ' Moves the bullet by speed × cos and speed × sin of its heading, so with
                    ' speed 16 each step is 16 units long in that direction.
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) += ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(i, j))
                    'VC176
                    'VC175
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) <= -130 Or ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) >= B640 + WG * 2 + 130 Or ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) >= B720 + 60 Then
                        ' A bullet that leaves the bounds (x from -130 to B640 + WG*2 + 130, y
                        ' from -60 to B720 + 60) is parked far to the right with zero speed and
                        ' marked idle. This frees the slot for the next burst.
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) = B640 + 2550
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) = (B720 - 5 - 5) / 2
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_active(i, j) = 0
                    End If
                    'VC175
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) > 0 Then
                        ' A hit counts only while the player is active and has not already been
                        ' hit.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' Tests the bullet centre (x+5, y+5) against the player box from Px+20
                            ' to Px+50 and from Py+30 to Py+70. Example: with Px=100 and Py=200,
                            ' x+5 must be 120–150 and y+5 must be 230–270. A hit only sets
                            ' ch_Jiki1_1_BonBon; the bullet stays active and keeps moving.
                            If ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) + 5 <= ch_Jiki1_1_Px + 20 + 30 Then
                                If ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) + 5 <= ch_Jiki1_1_Py + 30 + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next j
        Next i
    End Sub
#End Region

End Class
