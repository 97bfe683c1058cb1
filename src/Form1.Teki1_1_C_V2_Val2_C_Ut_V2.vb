' Spawns, steers, collision-tests and draws two families of enemy shots, each held in parallel
' arrays indexed by firing enemy (0–64) and shot slot. A per-enemy counter, advanced once per call
' to a set-timing routine, releases pairs of shots every few ticks into slots that are free, and
' the stage number m_Back_No decides which enemies fire and where shots start. A per-slot tick
' counter gives each shot a three-phase heading schedule, which the move routine turns into x and
' y steps. The move routine also parks shots that leave the play area and raises ch_Jiki1_1_BonBon
' when one lands in the player's hit box. Drawing reads the positions and headings the move step
' last wrote and rotates each sprite to its heading.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "宣言"
    '仮想スクリーン
    'マップ/背景画像No
    'Back1_0_0/背景1/表示順0/種類0の定数宣言
    'Obj00の最大数
    'Jiki1_1用変数宣言
    'X座標
    'Y座標
    'ボムあたった
    'アクティブ
    '敵1/Teki1_1用変数宣言
    'X座標
    'Y座標
    '耐久力
    '幅座標
    '高さ座標
    '敵1Val2_0/Teki1_1_C_V2_Val2_0_0用配列変数宣言
    'X座標
    'Y座標
    'X増減
    'Y増減
    '角度
    '角度タイミング
    'アクティブ
    'カウント
    '敵1Val0_0/Teki1_1_C_Ut_V2_Val0_0_0用配列変数宣言
    'X座標
    'Y座標
    'X増減
    'Y増減
    '角度
    '角度タイミング
    '攻撃像カウント
    'ステップ
    'ボムボン
    'ボムボンカウント
    'アクティブ
    'カウント
#End Region

#Region "フォーム上の部品"
    ''' <summary>
    ''' Sprite source for stage 5 shots from enemies 10–13; only its top-left 16×42 pixels are
    ''' copied.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs0_1_Val01 As PictureBox
    ''' <summary>
    ''' Sprite source for stage 5 shots from enemies 14–17; only its top-left 12×46 pixels are
    ''' copied.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs1_10_Val00 As PictureBox
    ''' <summary>
    ''' Sprite source for stage 5 shots from enemy 33; only its top-left 20×44 pixels are copied.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs2_6_Val00 As PictureBox
#End Region

#Region "メソッド定義"
    '敵1Val0_0/Teki1_1_C_V2_Val2_0_0/パターンNo1/セット
    Private Sub SetPtn1Teki1_1_C_V2_Val2_0_0(Kazu0 As Integer, i As Integer)
        ' Puts one shot per match: slot i fires when this enemy's counter equals 5 × i, so a loop
        ' over i releases slots in order, for example slot 3 at count 15.
        If ch_Teki1_1_C_V2_Val2_0_0_cnt(Kazu0) = 5 * i Then
            '敵1Val0_0/Teki1_1_C_V2_Val2_0_0のセット
            PutTeki1_1_C_V2_Val2_0_0(Kazu0, i)
        End If
    End Sub
    '敵1Val0_0/Teki1_1_C_V2_Val2_0_0/パターンNo5/セット
    Private Sub SetPtn5Teki1_1_C_V2_Val2_0_0(Kazu0 As Integer, i As Integer)
        ' Fires a pair on the same tick, slot i and slot 20 + i, whose halves the move routine
        ' turns in opposite directions; count 35 puts slots 7 and 27.
        If ch_Teki1_1_C_V2_Val2_0_0_cnt(Kazu0) = 5 * i Then
            '敵1Val0_0/Teki1_1_C_V2_Val2_0_0のセット
            PutTeki1_1_C_V2_Val2_0_0(Kazu0, i)
            PutTeki1_1_C_V2_Val2_0_0(Kazu0, 20 + i)
        End If
    End Sub
    '敵1Val0_0/Teki1_1_C_V2_Val2_0_0/パターンNo3/セット
    Private Sub SetPtn3Teki1_1_C_V2_Val2_0_0(Kazu0 As Integer, i As Integer)
        ' Same pairing as pattern 5 on a three-tick spacing: count 12 puts slots 4 and 24.
        If ch_Teki1_1_C_V2_Val2_0_0_cnt(Kazu0) = 3 * i Then
            '敵1Val0_0/Teki1_1_C_V2_Val2_0_0のセット
            PutTeki1_1_C_V2_Val2_0_0(Kazu0, i)
            PutTeki1_1_C_V2_Val2_0_0(Kazu0, 20 + i)
        End If
    End Sub
    '敵1Val0_0/Teki1_1_C_V2_Val2_0_0/セットタイミング
    Private Sub SetTeki1_1_C_V2_Val2_0_0(Kazu0 As Integer)
        ' Each call is one tick for enemy Kazu0, and the counter is advanced before any pattern
        ' compares against it.
        ch_Teki1_1_C_V2_Val2_0_0_cnt(Kazu0) += 1
        ' On stage 4 only enemy 27 fires this shot type.
        If m_Back_No = 4 Then
            If Kazu0 = 27 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_V2_Val2_0_0(Kazu0, i)
                Next
                ' The reset comes after the loop, so count 95 still fires slot 19 (5 × 19) before
                ' wrapping; the next call then sees count 1, giving a 95-tick volley cycle.
                If ch_Teki1_1_C_V2_Val2_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_V2_Val2_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 5 Then
            ' And binds tighter than Or, so this reads as enemies 10–17, or 33, or 34.
            If Kazu0 >= 10 And Kazu0 <= 17 Or Kazu0 = 33 Or Kazu0 = 34 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_V2_Val2_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_V2_Val2_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_V2_Val2_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    '移動/Move_Ptn_No1_Teki1_1_C_V2_Val2_0_0
    Private Sub Move_Ptn_No1_Teki1_1_C_V2_Val2_0_0(ie0 As Integer, ie1 As Integer, KakuDo0 As Integer, KakuDo1 As Double, KakuDo2 As Double)
        ' Three-phase heading: ticks 1–11 hold the heading at KakuDo0 degrees, ticks 12–74 add
        ' KakuDo1 degrees per tick and ticks 75–400 add KakuDo2 per tick, all stored in radians.
        ch_Teki1_1_C_V2_Val2_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_C_V2_Val2_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V2_Val2_0_0_drt(ie0, ie1) <= 11 Then
            ' Assigned rather than added, so every new cycle snaps the heading back to the start
            ' angle whatever it had turned to.
            ch_Teki1_1_C_V2_Val2_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If ch_Teki1_1_C_V2_Val2_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_V2_Val2_0_0_drt(ie0, ie1) <= 74 Then
            ' With KakuDo0 = 90 and KakuDo1 = 0.8, the 63 turning ticks bring the heading to 90 +
            ' 50.4 = 140.4 degrees by tick 74.
            ch_Teki1_1_C_V2_Val2_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If ch_Teki1_1_C_V2_Val2_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_V2_Val2_0_0_drt(ie0, ie1) <= 400 Then
            ' With KakuDo2 = 0.8, another 326 ticks add 260.8 degrees, about 401.2 in all by tick
            ' 400, so the shot curls through more than a full turn.
            ch_Teki1_1_C_V2_Val2_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        ' Wrapping to 0 makes the next call tick 1, which restarts the schedule from KakuDo0.
        If ch_Teki1_1_C_V2_Val2_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_C_V2_Val2_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    '敵1Val0_0/Teki1_1_C_V2_Val2_0_0/移動
    Private Sub MoveTeki1_1_C_V2_Val2_0_0()
        ' Walks every enemy row and all 40 slots. Only active slots move, and only the stage and
        ' enemy combinations below change their heading; any other active slot keeps its heading
        ' and still moves.
        For ie0 = 0 To 64
            For ie1 = 0 To 39
                If ch_Teki1_1_C_V2_Val2_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No = 4 Then
                        If ie0 = 27 Then
                            ' Slots 0–19 turn at +0.8 and slots 20–39 at −0.8, so each pair
                            ' released together peels apart symmetrically from the same 90-degree
                            ' start heading.
                            If ie1 >= 0 And ie1 <= 19 Then
                                '移動/Move_Ptn_No1_Teki1_1_C_V2_Val2_0_0
                                Move_Ptn_No1_Teki1_1_C_V2_Val2_0_0(ie0, ie1, 90, 0.8, 0.8)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                '移動/Move_Ptn_No1_Teki1_1_C_V2_Val2_0_0
                                Move_Ptn_No1_Teki1_1_C_V2_Val2_0_0(ie0, ie1, 90, -0.8, -0.8)
                            End If
                        End If
                    End If
                    If m_Back_No = 5 Then
                        ' On stage 5, enemies 10–17 and 33 give the first half the negative turn;
                        ' enemy 34 below uses the opposite signs.
                        If ie0 >= 10 And ie0 <= 17 Or ie0 = 33 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                '移動/Move_Ptn_No1_Teki1_1_C_V2_Val2_0_0
                                Move_Ptn_No1_Teki1_1_C_V2_Val2_0_0(ie0, ie1, 90, -0.8, -0.8)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                '移動/Move_Ptn_No1_Teki1_1_C_V2_Val2_0_0
                                Move_Ptn_No1_Teki1_1_C_V2_Val2_0_0(ie0, ie1, 90, 0.8, 0.8)
                            End If
                        End If
                        ' Enemy 34 mirrors enemy 33: the first half turns positive and the second
                        ' half negative.
                        If ie0 = 34 Then
                            If ie1 >= 0 And ie1 <= 19 Then
                                '移動/Move_Ptn_No1_Teki1_1_C_V2_Val2_0_0
                                Move_Ptn_No1_Teki1_1_C_V2_Val2_0_0(ie0, ie1, 90, 0.8, 0.8)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                '移動/Move_Ptn_No1_Teki1_1_C_V2_Val2_0_0
                                Move_Ptn_No1_Teki1_1_C_V2_Val2_0_0(ie0, ie1, 90, -0.8, -0.8)
                            End If
                        End If
                    End If
                    'X座標Y座標に角度X増減Y増減を反映
                    ch_Teki1_1_C_V2_Val2_0_0_x(ie0, ie1) += ch_Teki1_1_C_V2_Val2_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_C_V2_Val2_0_0_dr(ie0, ie1))
                    ' Headings are in radians. At 90 degrees cos is about 0 and sin is 1, so a
                    ' fresh shot moves only along y by dy per tick, and turning gradually shifts
                    ' its motion into x through dx.
                    ch_Teki1_1_C_V2_Val2_0_0_y(ie0, ie1) += ch_Teki1_1_C_V2_Val2_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_C_V2_Val2_0_0_dr(ie0, ie1))
                    ' Shots are recycled only well past the screen: 130 pixels beyond either side
                    ' (the right edge is B640 + 2 × WG) and 60 pixels above or below. A turning
                    ' shot can swing out and come back before it is dropped.
                    If ch_Teki1_1_C_V2_Val2_0_0_x(ie0, ie1) <= 0 - 130 Or ch_Teki1_1_C_V2_Val2_0_0_x(ie0, ie1) >= B640 + WG + WG + 130 Or ch_Teki1_1_C_V2_Val2_0_0_y(ie0, ie1) <= 0 - 60 Or ch_Teki1_1_C_V2_Val2_0_0_y(ie0, ie1) >= B720 + 60 Then
                        ' Parks the shot far to the right at mid-height with zero speed, the same
                        ' state InitTeki1_1_C_Ut_V2_Val0_0_0 gives its family.
                        ch_Teki1_1_C_V2_Val2_0_0_x(ie0, ie1) = B640 + 2550
                        ch_Teki1_1_C_V2_Val2_0_0_y(ie0, ie1) = (B720 - 10) / 2
                        ch_Teki1_1_C_V2_Val2_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_C_V2_Val2_0_0_dy(ie0, ie1) = 0
                        ' Clearing active stops this slot from moving or drawing until it is put
                        ' again.
                        ch_Teki1_1_C_V2_Val2_0_0_active(ie0, ie1) = 0
                    End If
                    ' The hit test treats the shot's centre as a point against a 30×40 box offset
                    ' from the player's Px, Py. It is skipped while the player is inactive or
                    ' already hit, and it only sets the flag; the shot keeps flying.
                    If ch_Teki1_1_C_V2_Val2_0_0_x(ie0, ie1) > 0 Then
                        '自機X座標が指定範囲なら
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_C_V2_Val2_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_V2_Val2_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50 Then
                                '自機Y座標が指定範囲なら
                                If ch_Teki1_1_C_V2_Val2_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_V2_Val2_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70 Then
                                    'ボムボン
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    '敵1Val0_0/Teki1_1_C_V2_Val2_0_0/描写
    Private Sub DrawTeki1_1_C_V2_Val2_0_0(CanvasWork As Bitmap)
        Dim g As Graphics
        'マップ/背景画像No4なら
        If m_Back_No = 4 Then
            ' Stage 4 draws only enemy 27's row, the only enemy its set routine fires from.
            For ie0 = 27 To 27
                For ie1 = 0 To 39
                    'アクティブなら
                    If ch_Teki1_1_C_V2_Val2_0_0_active(ie0, ie1) = 1 Then
                        '回転
                        Dim mat As New System.Drawing.Drawing2D.Matrix
                        ' Rotates about the shot centre by heading − 90 degrees, so the sprite is
                        ' drawn unrotated at the 90-degree start heading and turns with the shot;
                        ' a heading of 140.4 degrees becomes a rotation of 50 degrees after CInt
                        ' rounding.
                        mat.RotateAt(CInt(-90 + ch_Teki1_1_C_V2_Val2_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(ch_Teki1_1_C_V2_Val2_0_0_x(ie0, ie1), ch_Teki1_1_C_V2_Val2_0_0_y(ie0, ie1)))
                        ' A fresh Graphics per shot carries that shot's own transform, and it is
                        ' disposed together with the matrix before the next shot.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        ' The destination is centred on the shot by offsetting half of its 20×40
                        ' size, and the source rectangle is the same size, so the sprite is copied
                        ' unscaled.
                        g.DrawImage(PicSt4_Sfs3_4_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V2_Val2_0_0_x(ie0, ie1) - 10, ch_Teki1_1_C_V2_Val2_0_0_y(ie0, ie1) - 20), New Size(20, 40)), New Rectangle(0, 0, 20, 40), GraphicsUnit.Pixel)
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If
        'マップ/背景画像No5なら
        If m_Back_No = 5 Then
            ' Stage 5 draws rows 10–17 and then 33–34, the enemies its set routine fires from.
            For ie0 = 10 To 17
                For ie1 = 0 To 39
                    'アクティブなら
                    If ch_Teki1_1_C_V2_Val2_0_0_active(ie0, ie1) = 1 Then
                        '回転
                        Dim mat As New System.Drawing.Drawing2D.Matrix
                        mat.RotateAt(CInt(-90 + ch_Teki1_1_C_V2_Val2_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(ch_Teki1_1_C_V2_Val2_0_0_x(ie0, ie1), ch_Teki1_1_C_V2_Val2_0_0_y(ie0, ie1)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        ' Rows 10–13 and 14–17 share their movement rules but use different
                        ' sprites, each centred by half its own size.
                        If ie0 >= 10 And ie0 <= 13 Then
                            g.DrawImage(PicSt5_Sfs0_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_C_V2_Val2_0_0_x(ie0, ie1) - 8, ch_Teki1_1_C_V2_Val2_0_0_y(ie0, ie1) - 21), New Size(16, 42)), New Rectangle(0, 0, 16, 42), GraphicsUnit.Pixel)
                        End If
                        If ie0 >= 14 And ie0 <= 17 Then
                            g.DrawImage(PicSt5_Sfs1_10_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V2_Val2_0_0_x(ie0, ie1) - 6, ch_Teki1_1_C_V2_Val2_0_0_y(ie0, ie1) - 23), New Size(12, 46)), New Rectangle(0, 0, 12, 46), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
            For ie0 = 33 To 34
                For ie1 = 0 To 39
                    'アクティブなら
                    If ch_Teki1_1_C_V2_Val2_0_0_active(ie0, ie1) = 1 Then
                        '回転
                        Dim mat As New System.Drawing.Drawing2D.Matrix
                        mat.RotateAt(CInt(-90 + ch_Teki1_1_C_V2_Val2_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(ch_Teki1_1_C_V2_Val2_0_0_x(ie0, ie1), ch_Teki1_1_C_V2_Val2_0_0_y(ie0, ie1)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        ' Enemies 33 and 34 turn in mirrored directions and use separate sprites,
                        ' each centred on the shot by half its size.
                        If ie0 = 33 Then
                            g.DrawImage(PicSt5_Sfs2_6_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V2_Val2_0_0_x(ie0, ie1) - 10, ch_Teki1_1_C_V2_Val2_0_0_y(ie0, ie1) - 22), New Size(20, 44)), New Rectangle(0, 0, 20, 44), GraphicsUnit.Pixel)
                        End If
                        If ie0 = 34 Then
                            g.DrawImage(PicSt5_Sfs3_3_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V2_Val2_0_0_x(ie0, ie1) - 9, ch_Teki1_1_C_V2_Val2_0_0_y(ie0, ie1) - 23), New Size(18, 46)), New Rectangle(0, 0, 18, 46), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If
    End Sub
    '敵1Val0_0/Teki1_1_C_Ut_V2_Val0_0_0/初期値
    Private Sub InitTeki1_1_C_Ut_V2_Val0_0_0()
        ' Puts all 65 × 80 slots into the parked, inactive state with zero speed, heading and
        ' timers.
        For ie0 = 0 To 64
            For ie1 = 0 To 79
                ch_Teki1_1_C_Ut_V2_Val0_0_0_x(ie0, ie1) = B640 + 2550
                ch_Teki1_1_C_Ut_V2_Val0_0_0_y(ie0, ie1) = (B720 - 10) / 2
                ch_Teki1_1_C_Ut_V2_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_C_Ut_V2_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_C_Ut_V2_Val0_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_C_Ut_V2_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_C_Ut_V2_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_C_Ut_V2_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_C_Ut_V2_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_C_Ut_V2_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_C_Ut_V2_Val0_0_0_active(ie0, ie1) = 0
            Next
            ' Zeroing each enemy's volley counter means the first set-timing call after init sees
            ' count 1.
            ch_Teki1_1_C_Ut_V2_Val0_0_0_cnt(ie0) = 0
        Next
    End Sub
    '敵1Val0_0/Teki1_1_C_Ut_V2_Val0_0_0/セット
    Private Sub PutTeki1_1_C_Ut_V2_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)
        ' Only a free slot is filled, so a volley never overwrites a shot still in flight; that
        ' slot simply skips its turn.
        If ch_Teki1_1_C_Ut_V2_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                ' The existing formula's −25 and +25 cancel.
                If Kazu0 >= 12 And Kazu0 <= 15 Then
                    ' Slots 0 to 39 start left and 40 to 79 start right, mirrored about Px + 15.
                    ' Left x simplifies to Px − 10 − 0.8 Rt1_2 − 3.6 Rt1_3 and right x to Px + 40
                    ' + 0.8 Rt1_2 + 3.6 Rt1_3. y is Py + 76 − 2 Rt1_2. With
                    ' Rt1_2 = 10 and Rt1_3 = 5: x = Px − 36 and Px + 66, y = Py + 56.
                    If Kazu1 >= 0 And Kazu1 <= 39 Then
                        'X座標
                        ch_Teki1_1_C_Ut_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(Kazu0) - 3.6 * ch_Teki1_1_Rt1_3(Kazu0) + 25
                        'Y座標
                        ch_Teki1_1_C_Ut_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 20 - 29 + 20 - 2 * ch_Teki1_1_Rt1_2(Kazu0) + 120
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 79 Then
                        'X座標
                        ch_Teki1_1_C_Ut_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(Kazu0) + 3.6 * ch_Teki1_1_Rt1_3(Kazu0) + 25
                        'Y座標
                        ch_Teki1_1_C_Ut_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 20 - 29 + 20 - 2 * ch_Teki1_1_Rt1_2(Kazu0) + 120
                    End If
                    '角度
                    ch_Teki1_1_C_Ut_V2_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
                End If
                ' Enemies 22–27 start shots on a circle around Px + 15, Py + 15 with radius 76 −
                ' 1.2 Rt1_2 + 3.6 Rt1_3, at 320 + Mr1_1 degrees for slots 0–39 and 220 + Mr1_1 for
                ' slots 40–79, 50 degrees either side of straight up on screen. With Rt1_2 = 10,
                ' Rt1_3 = 5 and Mr1_1 = 0 the radius is 82, giving x ≈ Px + 77.8 and Px − 47.8,
                ' both at y ≈ Py − 37.7. This branch leaves the heading unchanged.
                If Kazu0 >= 22 And Kazu0 <= 27 Then
                    If Kazu1 >= 0 And Kazu1 <= 39 Then
                        'X座標
                        ch_Teki1_1_C_Ut_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + (-44 - 2 * ch_Teki1_1_Rt1_2(Kazu0) + 120 + 0.8 * ch_Teki1_1_Rt1_2(Kazu0) + 3.6 * ch_Teki1_1_Rt1_3(Kazu0)) * Math.Cos((320 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        'Y座標
                        ch_Teki1_1_C_Ut_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + (-44 - 2 * ch_Teki1_1_Rt1_2(Kazu0) + 120 + 0.8 * ch_Teki1_1_Rt1_2(Kazu0) + 3.6 * ch_Teki1_1_Rt1_3(Kazu0)) * Math.Sin((320 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 79 Then
                        'X座標
                        ch_Teki1_1_C_Ut_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + (-44 - 2 * ch_Teki1_1_Rt1_2(Kazu0) + 120 + 0.8 * ch_Teki1_1_Rt1_2(Kazu0) + 3.6 * ch_Teki1_1_Rt1_3(Kazu0)) * Math.Cos((220 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        'Y座標
                        ch_Teki1_1_C_Ut_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + (-44 - 2 * ch_Teki1_1_Rt1_2(Kazu0) + 120 + 0.8 * ch_Teki1_1_Rt1_2(Kazu0) + 3.6 * ch_Teki1_1_Rt1_3(Kazu0)) * Math.Sin((220 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                End If
            End If
            If m_Back_No = 3 Then
                ' On stage 3, enemies 37–40 start shots at x = Px − 20 − 1.2 Rt1_2 − 4 Rt1_3 on
                ' the left and Px + 50 + 1.2 Rt1_2 + 4 Rt1_3 on the right, mirrored about Px + 15,
                ' with y = Py + 57 for both. With Rt1_2 = 10 and Rt1_3 = 5 that gives Px − 52 and
                ' Px + 82.
                If Kazu0 >= 37 And Kazu0 <= 40 Then
                    If Kazu1 >= 0 And Kazu1 <= 39 Then
                        'X座標
                        ch_Teki1_1_C_Ut_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 - 35 - 1.2 * ch_Teki1_1_Rt1_2(Kazu0) - 4 * ch_Teki1_1_Rt1_3(Kazu0) + 35
                        'Y座標
                        ch_Teki1_1_C_Ut_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 64 + 160
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 79 Then
                        'X座標
                        ch_Teki1_1_C_Ut_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + 1.2 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0) + 35
                        'Y座標
                        ch_Teki1_1_C_Ut_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 64 + 160
                    End If
                    '角度
                    ch_Teki1_1_C_Ut_V2_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
                End If
            End If
            'X増減
            If Kazu1 >= 0 And Kazu1 <= 79 Then
                ch_Teki1_1_C_Ut_V2_Val0_0_0_dx(Kazu0, Kazu1) = 10
            End If
            'Y増減
            If Kazu1 >= 0 And Kazu1 <= 79 Then
                ch_Teki1_1_C_Ut_V2_Val0_0_0_dy(Kazu0, Kazu1) = 10
            End If
            '角度タイミング
            If Kazu1 >= 0 And Kazu1 <= 79 Then

            End If
            ' Restarting the turn timer makes the first Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0 call
            ' land on tick 1, where it sets the start heading.
            ch_Teki1_1_C_Ut_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
            '攻撃像カウント
            ch_Teki1_1_C_Ut_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            'ステップ
            ch_Teki1_1_C_Ut_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1
            'ボムボン
            ch_Teki1_1_C_Ut_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            'ボムボンカウント
            ch_Teki1_1_C_Ut_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            'アクティブ
            ch_Teki1_1_C_Ut_V2_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    '敵1Val0_0/Teki1_1_C_Ut_V2_Val0_0_0/パターンNo1/セット
    Private Sub SetPtn1Teki1_1_C_Ut_V2_Val0_0_0(Kazu0 As Integer, i As Integer)
        If ch_Teki1_1_C_Ut_V2_Val0_0_0_cnt(Kazu0) = 5 * i Then
            '敵1Val0_0/Teki1_1_C_Ut_V2_Val0_0_0のセット
            PutTeki1_1_C_Ut_V2_Val0_0_0(Kazu0, i)
        End If
    End Sub
    '敵1Val0_0/Teki1_1_C_Ut_V2_Val0_0_0/パターンNo5/セット
    Private Sub SetPtn5Teki1_1_C_Ut_V2_Val0_0_0(Kazu0 As Integer, i As Integer)
        ' Pairs slot i with 40 + i to match the 80-slot rows: count 35 puts slots 7 and 47, which
        ' the stage 1 and stage 3 placements start on opposite sides.
        If ch_Teki1_1_C_Ut_V2_Val0_0_0_cnt(Kazu0) = 5 * i Then
            '敵1Val0_0/Teki1_1_C_Ut_V2_Val0_0_0のセット
            PutTeki1_1_C_Ut_V2_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_Ut_V2_Val0_0_0(Kazu0, 40 + i)
        End If
    End Sub
    '敵1Val0_0/Teki1_1_C_Ut_V2_Val0_0_0/パターンNo3/セット
    Private Sub SetPtn3Teki1_1_C_Ut_V2_Val0_0_0(Kazu0 As Integer, i As Integer)
        ' Pairs i with 20 + i on a three-tick spacing, so for i up to 19 both shots fall in the
        ' 0–39 half, which the stage 1 and stage 3 placements start on the left.
        If ch_Teki1_1_C_Ut_V2_Val0_0_0_cnt(Kazu0) = 3 * i Then
            '敵1Val0_0/Teki1_1_C_Ut_V2_Val0_0_0のセット
            PutTeki1_1_C_Ut_V2_Val0_0_0(Kazu0, i)
            PutTeki1_1_C_Ut_V2_Val0_0_0(Kazu0, 20 + i)
        End If
    End Sub
    '敵1Val0_0/Teki1_1_C_Ut_V2_Val0_0_0/セットタイミング
    Private Sub SetTeki1_1_C_Ut_V2_Val0_0_0(Kazu0 As Integer)
        ' Same 95-tick cycle as the other family, one tick per call for enemy Kazu0.
        ch_Teki1_1_C_Ut_V2_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 1 Then
            ' Stage 1 fires from enemies 12–15 and 22–27, because And binds before Or; stage 3
            ' fires from enemies 37–40.
            If Kazu0 >= 12 And Kazu0 <= 15 Or Kazu0 >= 22 And Kazu0 <= 27 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_Ut_V2_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_Ut_V2_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_Ut_V2_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 3 Then
            If Kazu0 >= 37 And Kazu0 <= 40 Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_Ut_V2_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_Ut_V2_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_Ut_V2_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    '移動/Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0
    Private Sub Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0(ie0 As Integer, ie1 As Integer, KakuDo0 As Integer, KakuDo1 As Double, KakuDo2 As Double)
        ' Same three-phase heading schedule as the V2_Val2 helper, applied to this family's
        ' 80-slot arrays: the heading is fixed on ticks 1–11, turns through ticks 400, then
        ' restarts.
        ch_Teki1_1_C_Ut_V2_Val0_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_C_Ut_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_Ut_V2_Val0_0_0_drt(ie0, ie1) <= 11 Then
            ch_Teki1_1_C_Ut_V2_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If ch_Teki1_1_C_Ut_V2_Val0_0_0_drt(ie0, ie1) >= 12 And ch_Teki1_1_C_Ut_V2_Val0_0_0_drt(ie0, ie1) <= 74 Then
            ch_Teki1_1_C_Ut_V2_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If ch_Teki1_1_C_Ut_V2_Val0_0_0_drt(ie0, ie1) >= 75 And ch_Teki1_1_C_Ut_V2_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_C_Ut_V2_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        If ch_Teki1_1_C_Ut_V2_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_C_Ut_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
#End Region

End Class
