' Spawns, steers, moves, hit-tests and draws one family of enemy bullets for backgrounds 4 and 5.
' The bullets live in parallel arrays indexed by emitter (first index) and slot (second index,
' 0–59). SetTeki advances a per-emitter counter and periodically calls PutTeki to place three
' inactive slots relative to the emitter's ch_Teki1_1_Px/Py and activate them. MoveTeki then runs
' once per call over every active slot: it steers the heading through a timed schedule, advances
' the bullet 13 px along it, frees it past the margins and flags the player on overlap. DrawTeki
' rotates each active sprite to its heading onto the work bitmap; m_Back_No decides which emitter
' groups, offsets and sprites apply in all of these, and the last routine resets the separate C_R
' arrays to the parked, inactive state.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	'バックグラウンドビットマップ


#Region "Teki1_1_C_L_V3_Val0_0_0_Code"
    '敵１－１
    '-------------------------------------------------------------------------------
    'プロトタイプ宣言
    '
    '＜機能＞プットテキ１Ｌ
    '＜戻値＞なし
    '-------------------------------------------------------------------------------
    Private Sub PutTeki1_1_C_L_V3_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)
        ' Only an inactive slot is filled, so a slot still in flight is left untouched and that
        ' bullet of the volley is skipped.
        If ch_Teki1_1_C_L_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            '
            If m_Back_No = 4 Then
                ' Emitters 0–9 on background 4 start at a fixed offset: x = Px + 15 − 29 = Px − 14
                ' and y = Py + 24.
                If Kazu0 >= 0 And Kazu0 <= 9 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        '中央固定
                        ch_Teki1_1_C_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 29
                        ch_Teki1_1_C_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 9
                    End If
                    ' This heading only matters if Draw runs before the first Move, because the
                    ' first scheduled tick in Move overwrites dr with the base angle before the
                    ' position is advanced.
                    ch_Teki1_1_C_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
                End If
                ' Since −30·cos(180° + Mr) = 30·cos(Mr), the bullet starts on a radius-30 circle
                ' around (Px + 15, Py + 15) at angle Mr1_1. For example, Mr = 0 gives (Px + 45, Py
                ' + 15) and Mr = 90 gives (Px + 15, Py + 45).
                If Kazu0 >= 10 And Kazu0 <= 19 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        '中央の円の動き
                        ch_Teki1_1_C_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 30 * Math.Cos((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 30 * Math.Sin((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                    ' 180 + Mr points from the spawn point back toward the circle centre; Move
                    ' replaces it with 270 + Mr and the fan offsets.
                    ch_Teki1_1_C_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = (180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                End If
                ' The −25 and +25 cancel, so x = Px − 10 − 0.4·Rt1_2 and y = Py + 82. For example,
                ' Rt1_2 = 50 gives x = Px − 30.
                If Kazu0 >= 20 And Kazu0 <= 24 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        '中央固定
                        ch_Teki1_1_C_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 25
                        ch_Teki1_1_C_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 52 + 50
                    End If
                    ch_Teki1_1_C_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
                End If
                ' Emitter 25 starts at x = Px − 30 − 1.4·Rt1_2 − 4.8·Rt1_3 and y = Py + 89.
                If Kazu0 = 25 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        '中央固定
                        ch_Teki1_1_C_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 - 45 - 1.4 * ch_Teki1_1_Rt1_2(Kazu0) - 4.8 * ch_Teki1_1_Rt1_3(Kazu0) + 45
                        ch_Teki1_1_C_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 + 190
                    End If
                    ch_Teki1_1_C_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
                End If
                ' Emitter 26 starts at x = Px − 25 − 0.3·Rt1_2 and y = Py + 156.
                If Kazu0 = 26 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        '中央固定
                        ch_Teki1_1_C_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 40
                        ch_Teki1_1_C_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 16 + 160
                    End If
                    ch_Teki1_1_C_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
                End If
            End If
            ' On background 5, emitters 0–9 use the same start as on background 4, but with y = Py
            ' + 26.
            If m_Back_No = 5 Then
                If Kazu0 >= 0 And Kazu0 <= 9 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        '中央固定
                        ch_Teki1_1_C_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 29
                        ch_Teki1_1_C_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 11
                    End If
                    ch_Teki1_1_C_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
                End If
                ' x = Px − 25 − 0.4·Rt1_2 and y = Py + 97 + 3·Rt1_3, so a larger Rt1_3 moves the
                ' spawn point down.
                If Kazu0 >= 10 And Kazu0 <= 13 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        '中央固定
                        ch_Teki1_1_C_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 40
                        ch_Teki1_1_C_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 9 - 30 + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 156
                    End If
                    ch_Teki1_1_C_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
                End If
                ' x = Px − 20 − 0.6·Rt1_2 − 4·Rt1_3 and y = Py + 135.
                If Kazu0 >= 14 And Kazu0 <= 17 Then
                    If Kazu1 >= 0 And Kazu1 <= 59 Then
                        '中央固定
                        ch_Teki1_1_C_L_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 - 35 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) - 4 * ch_Teki1_1_Rt1_3(Kazu0) + 35
                        ch_Teki1_1_C_L_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 39 - 54 + 170
                    End If
                    ch_Teki1_1_C_L_V3_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
                End If
            End If

            ' Move multiplies these by cos and sin of dr, so the bullet covers 13 px per call
            ' along its heading.
            If Kazu1 >= 0 And Kazu1 <= 59 Then
                ch_Teki1_1_C_L_V3_Val0_0_0_dx(Kazu0, Kazu1) = 13
                ch_Teki1_1_C_L_V3_Val0_0_0_dy(Kazu0, Kazu1) = 13
            End If
            ' Zeroing drt makes the steering schedule in Move restart at tick 1, which resets dr
            ' to the base angle.
            ch_Teki1_1_C_L_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_L_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_L_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The slot is marked active last; from now on Move and Draw process it, and Put
            ' ignores it until Move frees it at the margins.
            ch_Teki1_1_C_L_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
            '
        End If
    End Sub
    '
    '-------------------------------------------------------------------------------
    'プロトタイプ宣言
    '
    '＜機能＞セットパターン５テキ１Ｌ
    '＜戻値＞なし
    '-------------------------------------------------------------------------------
    Private Sub SetPtn5Teki1_1_C_L_V3_Val0_0_0(Kazu0 As Integer, i As Integer)
        '
        If ch_Teki1_1_C_L_V3_Val0_0_0_cnt(Kazu0) = 5 * i Then
            ' The slots i, 20 + i and 40 + i fall in the three bands of 20 that Move gives base
            ' angles 90, 98 and 106 degrees, so each volley is a three-way fan with 8 degrees
            ' between bullets.
            PutTeki1_1_C_L_V3_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_L_V3_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_L_V3_Val0_0_0(Kazu0, 40 + i)
        End If
        '
    End Sub
    '
    '-------------------------------------------------------------------------------
    'プロトタイプ宣言
    '
    '＜機能＞セットパターン３テキ１Ｌ
    '＜戻値＞なし
    '-------------------------------------------------------------------------------
    Private Sub SetPtn3Teki1_1_C_L_V3_Val0_0_0(Kazu0 As Integer, i As Integer)
        '
        If ch_Teki1_1_C_L_V3_Val0_0_0_cnt(Kazu0) = 3 * i Then
            ' Same three-slot volley, but timed on multiples of 3 counts instead of 5.
            PutTeki1_1_C_L_V3_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_L_V3_Val0_0_0(Kazu0, 20 + i)
            PutTeki1_1_C_L_V3_Val0_0_0(Kazu0, 40 + i)
        End If
        '
    End Sub
    '
    '-------------------------------------------------------------------------------
    'プロトタイプ宣言
    '
    '＜機能＞セットテキ１Ｌ
    '＜戻値＞なし
    '-------------------------------------------------------------------------------
    Private Sub SetTeki1_1_C_L_V3_Val0_0_0(Kazu0 As Integer)
        '
        ch_Teki1_1_C_L_V3_Val0_0_0_cnt(Kazu0) += 1
        '
        If m_Back_No = 4 Then
            ' Emitters 0–26 here match the groups Put, Move and Draw handle on background 4.
            If Kazu0 >= 0 And Kazu0 <= 26 Then
                '
                For i As Integer = 0 To 19
                    ' The counter is incremented before this loop and reset after reaching 95, so
                    ' it is checked only at values 1 to 95. Thus i = 1 to 19 fire one volley every
                    ' 5 calls, and i = 0 never matches. For example, call 5 fires slots 1, 21 and
                    ' 41, and call 95 fires slots 19, 39 and 59.
                    SetPtn5Teki1_1_C_L_V3_Val0_0_0(Kazu0, i)
                Next
                '
                If ch_Teki1_1_C_L_V3_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ' The reset comes after the volley loop, so the volley at count 95 still
                    ' fires; the next call starts the cycle again at 1.
                    ch_Teki1_1_C_L_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
                '
            End If
        End If
        '
        If m_Back_No = 5 Then
            ' On background 5 only emitters 0–17 are fed, matching the stage-5 groups in Put, Move
            ' and Draw.
            If Kazu0 >= 0 And Kazu0 <= 17 Then
                '
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_C_L_V3_Val0_0_0(Kazu0, i)
                Next
                '
                If ch_Teki1_1_C_L_V3_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_L_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
                '
            End If
        End If
        '
    End Sub
    '
    '-------------------------------------------------------------------------------
    'プロトタイプ宣言
    '
    '＜機能＞移動パターン１テンｉ１Ｌ１Ｖ
    '＜戻値＞なし
    '-------------------------------------------------------------------------------
    Private Sub Move_Ptn_No1_Teki1_1_C_L_V3_0_Val0_0_0(ie0 As Integer, ie1 As Integer, KakuDo0 As Integer)
        '
        ch_Teki1_1_C_L_V3_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        '
    End Sub
    '
    '-------------------------------------------------------------------------------
    'プロトタイプ宣言
    '
    '＜機能＞移動パターン１テンｉ１Ｌ１Ｖ
    '＜戻値＞なし
    '-------------------------------------------------------------------------------
    Private Sub Move_Ptn_No1_Teki1_1_C_L_V3_1_Val0_0_0(ie0 As Integer, ie1 As Integer, KakuDo0 As Integer, KakuDo1 As Double, KakuDo2 As Double)
        '
        ch_Teki1_1_C_L_V3_Val0_0_0_drt(ie0, ie1) += 1
        '
        If ch_Teki1_1_C_L_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_L_V3_Val0_0_0_drt(ie0, ie1) <= 11 Then
            'キャラ、
            ch_Teki1_1_C_L_V3_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        '
        If ch_Teki1_1_C_L_V3_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_L_V3_Val0_0_0_drt(ie0, ie1) <= 74 Then
            'キャラ、回転
            ch_Teki1_1_C_L_V3_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        '
        If ch_Teki1_1_C_L_V3_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_L_V3_Val0_0_0_drt(ie0, ie1) <= 400 Then
            'キャラ、回転
            ch_Teki1_1_C_L_V3_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        '
        If ch_Teki1_1_C_L_V3_Val0_0_0_drt(ie0, ie1) >= 401 Then
            '終了
            ch_Teki1_1_C_L_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
        '
    End Sub

    '
    '-------------------------------------------------------------------------------
    'プロトタイプ宣言
    '
    '＜機能＞動かす
    '＜戻値＞なし
    '-------------------------------------------------------------------------------
    Private Sub MoveTeki1_1_C_L_V3_Val0_0_0()
        '
        For i0 As Integer = 0 To 64
            ' The loop covers all 65 emitters. Emitters outside the groups below get no steering
            ' but still move along their current dr and are still bounded and hit-tested.
            For i1 As Integer = 0 To 59
                '
                If ch_Teki1_1_C_L_V3_Val0_0_0_active(i0, i1) = 1 Then
                    '敵１－１

                    If m_Back_No = 4 Then
                        ' And binds tighter than Or, so the condition reads as (0–9) or (20–24).
                        If i0 >= 0 And i0 <= 9 _
                            Or i0 >= 20 And i0 <= 24 Then
                            '０～９、２０～２４、
                            If i1 >= 0 And i1 <= 19 Then
                                ' Each call increments drt. Ticks 1–11 hold the heading at KakuDo0
                                ' (90° is straight down the screen). Ticks 12–74 add KakuDo1
                                ' degrees per tick, 63 × 0.6 = 37.8° in all. Ticks 75–400 add
                                ' KakuDo2 per tick, 326 × 0.6 = 195.6°. At 401 drt returns to 0,
                                ' so the next call snaps back to the base angle.
                                Move_Ptn_No1_Teki1_1_C_L_V3_1_Val0_0_0(i0, i1, 90, 0.6, 0.6)
                            End If

                            If i1 >= 20 And i1 <= 39 Then
                                ' The middle band starts 8 degrees further round than the first,
                                ' which widens the fan.
                                Move_Ptn_No1_Teki1_1_C_L_V3_1_Val0_0_0(i0, i1, 98, 0.6, 0.6)
                            End If

                            If i1 >= 40 And i1 <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_1_Val0_0_0(i0, i1, 106, 0.6, 0.6)
                            End If
                        End If
                        '
                        If i0 >= 10 And i0 <= 19 Then
                            If i1 >= 0 And i1 <= 19 Then
                                ' Mr1_1 is read on every call, so during ticks 1–11 the heading
                                ' follows the current rotation. The base 270 + Mr is 90° round
                                ' from the 180 + Mr heading set at spawn.
                                Move_Ptn_No1_Teki1_1_C_L_V3_1_Val0_0_0(i0, i1, 270 + ch_Teki1_1_Mr1_1(i0), 0.6, 0.6)
                            End If
                            If i1 >= 20 And i1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_1_Val0_0_0(i0, i1, 278 + ch_Teki1_1_Mr1_1(i0), 0.6, 0.6)
                            End If
                            If i1 >= 40 And i1 <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_1_Val0_0_0(i0, i1, 286 + ch_Teki1_1_Mr1_1(i0), 0.6, 0.6)
                            End If
                        End If
                        '
                        If i0 = 25 Then
                            If i1 >= 0 And i1 <= 19 Then
                                ' Negative rates make emitter 25's fan curl the other way: after
                                ' tick 74 the first band heads 90 − 37.8 = 52.2°.
                                Move_Ptn_No1_Teki1_1_C_L_V3_1_Val0_0_0(i0, i1, 90, -0.6, -0.6)
                            End If
                            If i1 >= 20 And i1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_1_Val0_0_0(i0, i1, 98, -0.6, -0.6)
                            End If
                            If i1 >= 40 And i1 <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_1_Val0_0_0(i0, i1, 106, -0.6, -0.6)
                            End If
                        End If
                        '
                        If i0 = 26 Then
                            If i1 >= 0 And i1 <= 19 Then
                                ' Emitter 26 uses the same schedule as emitters 0–9 and 20–24.
                                Move_Ptn_No1_Teki1_1_C_L_V3_1_Val0_0_0(i0, i1, 90, 0.6, 0.6)
                            End If
                            If i1 >= 20 And i1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_1_Val0_0_0(i0, i1, 98, 0.6, 0.6)
                            End If
                            If i1 >= 40 And i1 <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_1_Val0_0_0(i0, i1, 106, 0.6, 0.6)
                            End If
                        End If
                        '
                    End If

                    If m_Back_No = 5 Then
                        ' On background 5 every fed emitter shares one schedule, so only the slot
                        ' band changes the base angle.
                        If i0 >= 0 And i0 <= 17 Then
                            If i1 >= 0 And i1 <= 19 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_1_Val0_0_0(i0, i1, 90, 0.6, 0.6)
                            End If
                            If i1 >= 20 And i1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_1_Val0_0_0(i0, i1, 98, 0.6, 0.6)
                            End If
                            If i1 >= 40 And i1 <= 59 Then
                                Move_Ptn_No1_Teki1_1_C_L_V3_1_Val0_0_0(i0, i1, 106, 0.6, 0.6)
                            End If
                        End If
                    End If

                    ' At dr = 90°, cos is 0 and sin is 1, so x stays put and y grows by 13, which
                    ' is downward in screen coordinates. At dr = 127.8° (first band after tick
                    ' 74), x changes by about −8.0 and y by about +10.3.
                    ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, i1) += ch_Teki1_1_C_L_V3_Val0_0_0_dx(i0, i1) * Math.Cos(ch_Teki1_1_C_L_V3_Val0_0_0_dr(i0, i1))
                    ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, i1) += ch_Teki1_1_C_L_V3_Val0_0_0_dy(i0, i1) * Math.Sin(ch_Teki1_1_C_L_V3_Val0_0_0_dr(i0, i1))
                    '
                    If ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, i1) <= -130 Or ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, i1) >= B640 + WG * 2 + 130 _
                       Or ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, i1) <= -60 Or ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, i1) >= B720 + 60 Then
                        '境界線を越えた場合
                        ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, i1) = B640 + 2550
                        ' A bullet past the margins is parked far right at x = B640 + 2550 and
                        ' mid-height y, stopped and freed. With B720 = 720, y is 355.
                        ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, i1) = (B720 - 10) / 2
                        '
                        ch_Teki1_1_C_L_V3_Val0_0_0_dx(i0, i1) = 0
                        ' Zero speed keeps a freed bullet from moving; Put restores 13 when the
                        ' slot is reused.
                        ch_Teki1_1_C_L_V3_Val0_0_0_dy(i0, i1) = 0
                        '
                        ch_Teki1_1_C_L_V3_Val0_0_0_active(i0, i1) = 0
                        '
                    End If
                    '
                    If ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, i1) > 0 Then
                        ' The hit only sets the player flag when the player is active and not
                        ' already hit; the bullet itself stays active and keeps flying.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The test checks the bullet's single point against an inclusive box
                            ' 30 px wide (Px + 20 to Px + 50) and 40 px tall (Py + 30 to Py + 70)
                            ' on the player; the bullet's sprite size plays no part.
                            If ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, i1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, i1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, i1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, i1) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                    '
                End If
                '
            Next
        Next
        '
    End Sub
    '
    '-------------------------------------------------------------------------------
    'プロトタイプ宣言
    '
    '＜機能＞描く
    '＜戻値＞なし
    '-------------------------------------------------------------------------------
    Private Sub DrawTeki1_1_C_L_V3_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        '

        If m_Back_No = 4 Then

            ' Background 4 draws emitters 0–26, the same ones Move steers there.
            For i0 As Integer = 0 To 26
                For i1 As Integer = 0 To 59
                    '
                    If ch_Teki1_1_C_L_V3_Val0_0_0_active(i0, i1) = 1 Then

                        ' A new matrix and Graphics are built for every active bullet and disposed
                        ' after its single DrawImage.
                        Dim af As New System.Drawing.Drawing2D.Matrix
                        ' The rotation is −90 + dr in degrees, rounded by CInt, about the bullet's
                        ' point, so a heading of 90° draws the sprite unrotated. For example,
                        ' 127.8° gives 37.8, which rounds to 38. With Option Strict Off, the
                        ' Double coordinates are converted implicitly to the Point's integers.
                        af.RotateAt(CInt(-90 + ch_Teki1_1_C_L_V3_Val0_0_0_dr(i0, i1) * 180 / Math.PI), New System.Drawing.Point(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, i1), ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, i1)))
                        '
                        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        '
                        g.Transform = af

                        ' The destination is offset by half the width and height, so the sprite is
                        ' centred on the bullet point. The source rectangle has the same size at
                        ' the image origin, so the sprite is drawn 1:1.
                        If i0 >= 0 And i0 <= 19 Then
                            g.DrawImage(PicSt4_HouTuno0_0_Val03.Image, _
                                        New Rectangle(New Point(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, i1) - 6, ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, i1) - 17), New Size(12, 34)), _
                                        New Rectangle(New Point(0, 0), New Size(12, 34)), GraphicsUnit.Pixel)
                        End If

                        ' Emitters 20–24 use a 14×36 sprite centred the same way.
                        If i0 >= 20 And i0 <= 24 Then
                            g.DrawImage(PicSt4_Sfs0_1_Val00.Image, _
                                        New Rectangle(New Point(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, i1) - 7, ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, i1) - 18), New Size(14, 36)), _
                                        New Rectangle(New Point(0, 0), New Size(14, 36)), GraphicsUnit.Pixel)
                        End If
                        '
                        If i0 = 25 Then
                            ' Emitter 25 uses an 18×42 sprite.
                            g.DrawImage(PicSt4_Sfs1_2_Val00.Image, _
                                        New Rectangle(New Point(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, i1) - 9, ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, i1) - 21), New Size(18, 42)), _
                                        New Rectangle(New Point(0, 0), New Size(18, 42)), GraphicsUnit.Pixel)
                        End If
                        '
                        If i0 = 26 Then
                            ' Emitter 26 uses a 12×44 sprite, drawn 22 px above the point so that
                            ' it stays centred.
                            g.DrawImage(PicSt4_Sfs2_1_Val00.Image, _
                                        New Rectangle(New Point(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, i1) - 6, ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, i1) - 22), New Size(12, 44)), _
                                        New Rectangle(New Point(0, 0), New Size(12, 44)), GraphicsUnit.Pixel)
                        End If
                        ' The Graphics must be disposed only after the draw calls, since each
                        ' bullet gets its own transform.
                        g.Dispose()
                        af.Dispose()
                        '

                    End If
                Next
            Next
        End If

        If m_Back_No = 5 Then
            ' Background 5 draws emitters 0–17, matching the ones Set and Put feed there.
            For i0 As Integer = 0 To 17
                For i1 As Integer = 0 To 59
                    '
                    If ch_Teki1_1_C_L_V3_Val0_0_0_active(i0, i1) = 1 Then

                        Dim af As New System.Drawing.Drawing2D.Matrix
                        af.RotateAt(CInt(-90 + ch_Teki1_1_C_L_V3_Val0_0_0_dr(i0, i1) * 180 / Math.PI), New System.Drawing.Point(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, i1), ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, i1)))
                        '
                        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        '
                        g.Transform = af

                        ' Emitters 0–9 share the stage-4 sprite used by its emitters 0–19.
                        If i0 >= 0 And i0 <= 9 Then
                            g.DrawImage(PicSt4_HouTuno0_0_Val03.Image, _
                                        New Rectangle(New Point(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, i1) - 6, ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, i1) - 17), New Size(12, 34)), _
                                        New Rectangle(New Point(0, 0), New Size(12, 34)), GraphicsUnit.Pixel)
                        End If

                        ' Emitters 10–13 use a 12×38 sprite.
                        If i0 >= 10 And i0 <= 13 Then
                            g.DrawImage(PicSt5_Sfs0_1_Val00.Image, _
                                        New Rectangle(New Point(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, i1) - 6, ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, i1) - 19), New Size(12, 38)), _
                                        New Rectangle(New Point(0, 0), New Size(12, 38)), GraphicsUnit.Pixel)
                        End If
                        '
                        If i0 >= 14 And i0 <= 17 Then
                            ' Emitters 14–17 use a 14×42 sprite.
                            g.DrawImage(PicSt5_Sfs1_3_Val00.Image, _
                                        New Rectangle(New Point(ch_Teki1_1_C_L_V3_Val0_0_0_x(i0, i1) - 7, ch_Teki1_1_C_L_V3_Val0_0_0_y(i0, i1) - 21), New Size(14, 42)), _
                                        New Rectangle(New Point(0, 0), New Size(14, 42)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        af.Dispose()
                        '
                    End If
                Next
            Next
        End If


    End Sub
    '
    '-------------------------------------------------------------------------------
    'プロトタイプ宣言
    '
    '＜機能＞イニットテキ１Ｒ
    '＜戻値＞なし
    '-------------------------------------------------------------------------------
    Private Sub InitTeki1_1_C_R_V3_Val0_0_0()

        ' Every one of the 65×60 slots of the C_R arrays is reset, covering the full index range
        ' that the L-side Move loop scans.
        For i0 As Integer = 0 To 64
            For i1 As Integer = 0 To 59
                ' The parking x matches the spot Move sends freed bullets to.
                ch_Teki1_1_C_R_V3_Val0_0_0_x(i0, i1) = B640 + 2550
                ' The target is Double, so this is a floating division. With B720 = 720 the result
                ' is 355.
                ch_Teki1_1_C_R_V3_Val0_0_0_y(i0, i1) = (B720 - 10) / 2
                '
                ch_Teki1_1_C_R_V3_Val0_0_0_dx(i0, i1) = 0
                ' With zero speed and angle, a parked slot stays still even if it is moved before
                ' Put refills it.
                ch_Teki1_1_C_R_V3_Val0_0_0_dy(i0, i1) = 0
                ' dr is reset so that a slot is not drawn rotated before Put and Move give it a
                ' heading.
                ch_Teki1_1_C_R_V3_Val0_0_0_dr(i0, i1) = 0.0
                ' drt at 0 lets the steering schedule start at tick 1 once the slot is used.
                ch_Teki1_1_C_R_V3_Val0_0_0_drt(i0, i1) = 0
                '
                ch_Teki1_1_C_R_V3_Val0_0_0_acnt(i0, i1) = 0
                '
                ch_Teki1_1_C_R_V3_Val0_0_0_stf(i0, i1) = 0
                '
                ch_Teki1_1_C_R_V3_Val0_0_0_bonbon(i0, i1) = 0
                ' Both hit-related counters start at 0, the same values Put writes on spawn.
                ch_Teki1_1_C_R_V3_Val0_0_0_bonbon_cnt(i0, i1) = 0
                '
                ch_Teki1_1_C_R_V3_Val0_0_0_active(i0, i1) = 0
            Next
            '
            ch_Teki1_1_C_R_V3_Val0_0_0_cnt(i0) = 0
            '
        Next
        '
    End Sub
#End Region

#Region "Declaration(Make it static.)"
    ''' <summary>
    ''' These sprite sources are read by DrawTeki on background 5, for emitters 10–13.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs0_1_Val00 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' This sprite source is used by DrawTeki on background 5 for emitters 14–17.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs1_3_Val00 As System.Windows.Forms.PictureBox
#End Region
End Class
