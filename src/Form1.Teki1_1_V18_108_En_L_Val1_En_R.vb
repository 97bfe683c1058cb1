' Advances, spawns and draws two pools of enemy bullets. Each pool is a set of parallel arrays
' indexed by a shooter row (0 to 64) and a slot (0 to 107), with an active flag marking the slots
' in use. For the R pool, Set counts calls for each shooter and fires six rings of 18 bullets
' through Put. Put places each bullet at a muzzle point worked out from the shooter's position and
' aims the ring at the player; Move then flies every active bullet in a straight line. Init
' returns every R slot to a parked, inactive state. Both Move routines park bullets that leave the
' play area and set ch_Jiki1_1_BonBon when a bullet passes through the player's box, while Draw
' renders only the L pool.
Option Strict On
Option Explicit On

Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'キャラクター変数

    '敵キャラグループ1で使用する変数------
    'ロボットの種類
    'Sfs0_5_Val0(穴掘り男) OK
    'Sfs0_4_Val00(右手銃、左手物で殴る)　OK
    'Sfs0_4_Val10(左手銃、右手物を投げる)　OK
    'Sfs0_3_Val0(ロケットダッシュ攻撃)　OK
    'Sfs0_3_Val10(左手銃)　OK
    'Sfs20_1_Val10_1_1_1(ロケットミサイル)　ok
    'Sfs0_4_Val01(右手銃、左手のこぶし攻撃)　OK
    'Sfs0_4_Val11(左手銃、右手のこぶし攻撃)　OK
    'Sfs0_3_Val11(飛行物)　OK

    'ロボットの種類　7周目
    'Sf0_1_Val00_0(右手銃、左手物をを投げる)　ok

    '使用道具
    'Br_xxx(ブーメラン)
    'Knb_xxx(コンバットナイフ)
    '敵キャラグループ1で使用する変数  Sfs0_4_Val00 - - - - - - -

    Private Sub MoveTeki1_1_V18_108_En_L_Val1_0_0()
        ' Scans every row and slot on each call, so the cost is a fixed 65 × 108 = 7020 checks
        ' however many bullets are live.
        For i1 As Integer = 0 To 64
            For i2 As Integer = 0 To 107

                ' Only live slots move. Each step adds dx·cos(dr) to x and dy·sin(dr) to y, with
                ' dr in radians and y growing downward. For example, dx = dy = 16 with dr = 0
                ' moves 16 pixels right, and dr = PI/2 moves 16 pixels down.
                If ch_Teki1_1_V18_108_En_L_Val1_0_0_active(i1, i2) = 1 Then

                    '直進
                    ch_Teki1_1_V18_108_En_L_Val1_0_0_x(i1, i2) += ch_Teki1_1_V18_108_En_L_Val1_0_0_dx(i1, i2) * Cos(ch_Teki1_1_V18_108_En_L_Val1_0_0_dr(i1, i2))
                    ch_Teki1_1_V18_108_En_L_Val1_0_0_y(i1, i2) += ch_Teki1_1_V18_108_En_L_Val1_0_0_dy(i1, i2) * Sin(ch_Teki1_1_V18_108_En_L_Val1_0_0_dr(i1, i2))
                    ' A bullet is retired only once it is past a margin outside the view. The
                    ' margin is 130 pixels beyond the left edge or beyond B640 plus twice WG on
                    ' the right, and 60 pixels above the top or below B720.
                    If ch_Teki1_1_V18_108_En_L_Val1_0_0_x(i1, i2) <= -130 Or _
              ch_Teki1_1_V18_108_En_L_Val1_0_0_x(i1, i2) >= B640 + (WG * 2) + 130 Or _
              ch_Teki1_1_V18_108_En_L_Val1_0_0_y(i1, i2) <= -60 Or _
              ch_Teki1_1_V18_108_En_L_Val1_0_0_y(i1, i2) >= B720 + 60 Then
                        ' A retired slot is parked far to the right of B640 with zero speed and an
                        ' active flag of 0, the same state the R Init gives, so a later spawn can
                        ' reuse it.
                        ch_Teki1_1_V18_108_En_L_Val1_0_0_x(i1, i2) = B640 + 2550
                        ch_Teki1_1_V18_108_En_L_Val1_0_0_y(i1, i2) = (B720 - 10) / 2
                        ch_Teki1_1_V18_108_En_L_Val1_0_0_dx(i1, i2) = 0
                        ch_Teki1_1_V18_108_En_L_Val1_0_0_dy(i1, i2) = 0
                        ch_Teki1_1_V18_108_En_L_Val1_0_0_active(i1, i2) = 0
                    End If

                    ' The hit test runs after the bounds test in the same step, and only bullets
                    ' whose x is positive are tested against the player.
                    If ch_Teki1_1_V18_108_En_L_Val1_0_0_x(i1, i2) > 0 Then
                        'ボーナス判定（ボーナス中は中止）
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The bullet's test point is (x + 5, y + 5). It counts as a hit when
                            ' that point lies from Px + 20 to Px + 50 across and from Py + 30 to
                            ' Py + 70 down, both ends included. Example: with Px = 100, a bullet
                            ' at x = 120 tests 125, which is inside 120 to 150.
                            If ch_Teki1_1_V18_108_En_L_Val1_0_0_x(i1, i2) + 5 >= ch_Jiki1_1_Px + 20 And _
                             ch_Teki1_1_V18_108_En_L_Val1_0_0_x(i1, i2) + 5 <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V18_108_En_L_Val1_0_0_y(i1, i2) + 5 >= ch_Jiki1_1_Py + 30 And _
                               ch_Teki1_1_V18_108_En_L_Val1_0_0_y(i1, i2) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' A hit only sets the player flag; the bullet stays active and
                                    ' keeps flying, and no further checks run while the flag is 1.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If

            Next
        Next

    End Sub

	''' <summary>
	''' Draws each live L bullet in rows 20 to 24 as a 14 × 40 pixel sprite. The sprite is cut from
	''' the top-left corner of PicSt4_Sfs0_4_Val00's image and centred on the bullet's x and y by
	''' the −7 and −20 offsets.
	''' </summary>
	Private Sub DrawTeki1_1_V18_108_En_L_Val1_0_0(ByVal CanvasWork As Bitmap)

        ' Nothing is drawn unless m_Back_No is 4, although Move keeps updating bullets in all 65
        ' rows.
        If m_Back_No <> 4 Then Exit Sub

        '左手銃
        For i1 As Integer = 20 To 24
            For i2 As Integer = 0 To 107
                If ch_Teki1_1_V18_108_En_L_Val1_0_0_active(i1, i2) = 1 Then
                    '変数宣言
                    Dim kaku As System.Drawing.Drawing2D.Matrix
                    Dim g As Graphics

                    '変数作成
                    kaku = New System.Drawing.Drawing2D.Matrix

                    ' Rotates about the bullet's own point by dr, turned into degrees, minus 90.
                    ' This lines the sprite's vertical long axis up with the direction of travel.
                    ' Example: dr = PI gives 180 − 90 = 90 degrees, which turns the downward axis
                    ' to point left, the way the bullet moves. The angle is converted to whole
                    ' degrees, so the sprite can be off by up to half a degree.
                    kaku.RotateAt(CType(-90 + ch_Teki1_1_V18_108_En_L_Val1_0_0_dr(i1, i2) * 180 / PI, Integer), _
                                  New Point(CType(ch_Teki1_1_V18_108_En_L_Val1_0_0_x(i1, i2), Integer), _
                                            CType(ch_Teki1_1_V18_108_En_L_Val1_0_0_y(i1, i2), Integer)))
                    ' A new Graphics is made for each bullet so that its transform applies to that
                    ' bullet alone. Both the Graphics and the matrix are disposed before the next
                    ' slot is handled.
                    g = Graphics.FromImage(CanvasWork)
                    g.Transform = kaku
                    g.DrawImage(PicSt4_Sfs0_4_Val00.Image, _
                          New Rectangle(New Point(CType(ch_Teki1_1_V18_108_En_L_Val1_0_0_x(i1, i2) - 7, Integer), _
                                                  CType(ch_Teki1_1_V18_108_En_L_Val1_0_0_y(i1, i2) - 20, Integer)), _
                                                  New Size(14, 40)), _
                                        New Rectangle(New Point(0, 0), New Size(14, 40)), _
                                        GraphicsUnit.Pixel)
                    g.Dispose()
                    kaku.Dispose()
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Puts every R slot back to parked and inactive, with zero speed, angle and per-flight fields.
    ''' It also zeroes each row's volley counter, so Set starts its cycle from the beginning.
    ''' </summary>
    Private Sub InitTeki1_1_V18_108_En_R_Val0_0_0()
        '変数宣言
        Dim iTw1_1 As Integer
        Dim iTw1_2 As Integer
        '初期化
        For iTw1_1 = 0 To 64
            For iTw1_2 = 0 To 107
                ch_Teki1_1_V18_108_En_R_Val0_0_0_x(iTw1_1, iTw1_2) = B640 + 2550
                ch_Teki1_1_V18_108_En_R_Val0_0_0_y(iTw1_1, iTw1_2) = (B720 - 10) / 2
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dx(iTw1_1, iTw1_2) = 0
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dy(iTw1_1, iTw1_2) = 0
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(iTw1_1, iTw1_2) = 0
                ch_Teki1_1_V18_108_En_R_Val0_0_0_drt(iTw1_1, iTw1_2) = 0
                ch_Teki1_1_V18_108_En_R_Val0_0_0_acnt(iTw1_1, iTw1_2) = 0
                ch_Teki1_1_V18_108_En_R_Val0_0_0_stf(iTw1_1, iTw1_2) = 0
                ch_Teki1_1_V18_108_En_R_Val0_0_0_bonbon(iTw1_1, iTw1_2) = 0
                ch_Teki1_1_V18_108_En_R_Val0_0_0_bonbon_cnt(iTw1_1, iTw1_2) = 0
                ch_Teki1_1_V18_108_En_R_Val0_0_0_active(iTw1_1, iTw1_2) = 0
            Next iTw1_2
            ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(iTw1_1) = 0
        Next iTw1_1
    End Sub

    ''' <summary>
    ''' Spawns one R bullet in slot Kazu1 of shooter row Kazu0, but only if that slot is free. A
    ''' slot still in flight is left as it is, so a ring fired while earlier bullets are alive comes
    ''' out with gaps.
    ''' </summary>
    Private Sub PutTeki1_1_V18_108_En_R_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        '既に発射中か調べる
        If ch_Teki1_1_V18_108_En_R_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            '右手銃（一発目）
            If m_Back_No = 1 Then
                ' The muzzle point depends on m_Back_No and the shooter index Kazu0. Each case
                ' starts from the shooter's Px and Py, adds fixed offsets and scaled
                ' ch_Teki1_1_Rt1_* values, and some cases also add a point on a circle. Every pair
                ' that Set lets through has a case here; any other pair would leave x and y as the
                ' slot last held them.
                If Kazu0 = 56 Then
                    '座標値代入「Sfs0_4_Val00」
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 2 * ch_Teki1_1_Rt1_2(Kazu0) + ch_Teki1_1_Rt1_3(Kazu0) + 45 + 15 + 40 + 189 * Cos((90 - ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    ' Here the muzzle lies 189 pixels from a base point at an angle of (90 −
                    ' Rt1_10) degrees, with y downward. With Rt1_10 = 0 the angle is 90 degrees,
                    ' so the whole offset is 189 straight down and none across.
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 32 - 22 - 47 + 27 + 89 + 31 + 189 * Sin((90 - ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                End If
            End If

            If m_Back_No = 2 Then

                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    'Sfs0_4_Val00
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 3.5 * ch_Teki1_1_Rt1_4(Kazu0) + 46 + 200
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 14 + 35 + 35
                End If

                If Kazu0 >= 53 And Kazu0 <= 55 Then
                    'Sfs0_4_Val01(左手銃　右手物をなぐる)
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 53 + 68 + 1.4 * ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 14 + 136
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 - 26 - 42

                End If

                ' Same circular form as the case for m_Back_No 1, but with a 180-pixel radius and
                ' different fixed offsets.
                If Kazu0 = 56 Then
                    '座標値代入「Sfs0_4_Val00」
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 2.8 * ch_Teki1_1_Rt1_2(Kazu0) + 2 * ch_Teki1_1_Rt1_3(Kazu0) + 76 + 30 + 180 * Cos((90 - ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 + 54 + 100 + 180 * Sin((90 - ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                End If

            End If

            If m_Back_No = 3 Then

                If Kazu0 >= 30 And Kazu0 <= 36 Then
                    'Sfs0_4_Val01
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.5 * ch_Teki1_1_Rt1_3(Kazu0) + 3.9 * ch_Teki1_1_Rt1_4(Kazu0) + 3.7 * ch_Teki1_1_Rt1_5(Kazu0) + 35
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 43 - 61 + 104 + 300

                End If

                If Kazu0 >= 37 And Kazu0 <= 40 Then
                    'Sfs0_4_Val01
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 26 + 41 + 1.2 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0) + 13.3 + 82
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 64 - 163

                End If

                ' Rows 41 to 43 and row 56 share one formula when m_Back_No is 3.
                If (Kazu0 >= 41 And Kazu0 <= 43) Or Kazu0 = 56 Then
                    'Sfs0_4_Val01
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 74 + 89 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 2.1 * ch_Teki1_1_Rt1_3(Kazu0) + 7.8 * ch_Teki1_1_Rt1_4(Kazu0) + 178 - 20 + 20
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 40 + 6 - 58 + 200

                End If

            End If

            If m_Back_No = 4 Then

                If Kazu0 >= 20 And Kazu0 <= 24 Then
                    'Sfs0_4_Val01
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 3.8 * ch_Teki1_1_Rt1_4(Kazu0) + 1.8 * ch_Teki1_1_Rt1_5(Kazu0) + 50
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 32 - 53 - 79 + 101 + 300

                End If

                If Kazu0 = 25 Then
                    'Sfs0_4_Val01
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 33 + 48 + 1.4 * ch_Teki1_1_Rt1_2(Kazu0) + 4.8 * ch_Teki1_1_Rt1_3(Kazu0) + 24 + 96
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 28 - 53 - 173

                End If

                If Kazu0 = 26 Then
                    'Sfs0_4_Val01
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 36 + 51 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.8 * ch_Teki1_1_Rt1_3(Kazu0) + 33 + 102
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 34 - 61 + 99 + 246

                End If

                If Kazu0 = 27 Then
                    'Sfs0_4_Val01
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 4.1 * ch_Teki1_1_Rt1_4(Kazu0) + 50 + 25
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 + 4 - 60 + 77 + 260

                End If

            End If

            If m_Back_No = 5 Then

                If Kazu0 >= 10 And Kazu0 <= 13 Then
                    'Sfs0_4_Val11
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.1 * ch_Teki1_1_Rt1_3(Kazu0) + 3.6 * ch_Teki1_1_Rt1_4(Kazu0) + 74 + 35
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 36 - 53 - 30 + 84 + 260

                End If

                If Kazu0 >= 14 And Kazu0 <= 17 Then
                    'Sfs0_4_Val11
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0) + 49 + 25 + 50
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 39 - 54 + 28 - 99 + 290

                End If

                If Kazu0 = 33 Then
                    'Sfs0_4_Val01
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 57 + 72 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 50 + 144
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 18 + 7 + 362
                End If

                If Kazu0 = 34 Then
                    'Sfs0_4_Val01
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 + 55 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 2.9 * ch_Teki1_1_Rt1_3(Kazu0) + 8 * ch_Teki1_1_Rt1_4(Kazu0) + 25 + 30
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 47 + 12 - 81 + 179 + 240
                End If

                ' The angle here is 90 + 1.4 × Rt1_10 degrees on a 200-pixel circle, so it turns
                ' the opposite way to the 189 and 180 cases as Rt1_10 grows. For Rt1_10 = 10 the
                ' angle is 104 degrees rather than 80.
                If Kazu0 = 56 Then
                    '座標値代入「Sfs0_4_Val00」
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 1.1 * ch_Teki1_1_Rt1_2(Kazu0) + 3.4 * ch_Teki1_1_Rt1_3(Kazu0) + 2.6 * ch_Teki1_1_Rt1_4(Kazu0) + 31 + 35 + 30 + 200 * Cos((90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 24 - 84 + 15 + 38 + 108 + 200 * Sin((90 + 1.4 * ch_Teki1_1_Rt1_10(Kazu0)) * PI / 180)
                End If

            End If

            ' Every slot in range gets speed 16 on both axes, so each step covers 16 pixels along
            ' dr.
            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dy(Kazu0, Kazu1) = 16
            End If

            ' Slots come in six groups of 18, one group per volley. The Atan2 term gives the angle
            ' from the player's point (Px + 30, Py + 30) to the bullet's point (x + 5, y + 5), and
            ' adding PI reverses it so the bullet aims at the player. Each slot then adds 20
            ' degrees times its place in the group, so 18 slots cover the full 360 degrees.
            ' Example: slot 40 is offset 4 in group 36 to 53, so it flies 80 degrees off the aimed
            ' line.
            If Kazu1 >= 0 And Kazu1 <= 17 Then
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 0) * PI / 180 + PI + Atan2(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) + 5 - _
                                                                                                               (ch_Jiki1_1_Py + 30), _
                                                                                                                ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) + 5 - _
                                                                                                               (ch_Jiki1_1_Px + 30))
            End If
            If Kazu1 >= 18 And Kazu1 <= 35 Then
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 18) * PI / 180 + PI + Atan2(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) + 5 - _
                                                                                                              (ch_Jiki1_1_Py + 30), _
                                                                                                               ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) + 5 - _
                                                                                                              (ch_Jiki1_1_Px + 30))
            End If

            If Kazu1 >= 36 And Kazu1 <= 53 Then
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 36) * PI / 180 + PI + Atan2(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) + 5 - _
                                                                                                               (ch_Jiki1_1_Py + 30), _
                                                                                                                ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) + 5 - _
                                                                                                               (ch_Jiki1_1_Px + 30))
            End If
            If Kazu1 >= 54 And Kazu1 <= 71 Then
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 54) * PI / 180 + PI + Atan2(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) + 5 - _
                                                                                                               (ch_Jiki1_1_Py + 30), _
                                                                                                                ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) + 5 - _
                                                                                                               (ch_Jiki1_1_Px + 30))
            End If
            If Kazu1 >= 72 And Kazu1 <= 89 Then
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 72) * PI / 180 + PI + Atan2(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) + 5 - _
                                                                                                               (ch_Jiki1_1_Py + 30), _
                                                                                                                ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) + 5 - _
                                                                                                               (ch_Jiki1_1_Px + 30))
            End If
            ' The angle is fixed here at spawn, and Move never changes it, so no bullet turns
            ' after firing.
            If Kazu1 >= 90 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 90) * PI / 180 + PI + Atan2(ch_Teki1_1_V18_108_En_R_Val0_0_0_y(Kazu0, Kazu1) + 5 - _
                                                                                                               (ch_Jiki1_1_Py + 30), _
                                                                                                                ch_Teki1_1_V18_108_En_R_Val0_0_0_x(Kazu0, Kazu1) + 5 - _
                                                                                                               (ch_Jiki1_1_Px + 30))
            End If
            ' All per-flight fields are set before the active flag, so Move sees a fully prepared
            ' bullet from its first step.
            ch_Teki1_1_V18_108_En_R_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_R_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_R_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_R_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_R_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_R_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

    ''' <summary>
    ''' Each call advances shooter Kazu0's counter by one, but only for the listed pairs of
    ''' m_Back_No and shooter index. These are the same pairs Put has muzzle points for; for any
    ''' other pair the call does nothing.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_R_Val0_0_0(ByVal Kazu0 As Integer)
        If (m_Back_No = 1 And Kazu0 = 56) Or _
      (m_Back_No = 2 And ((Kazu0 >= 45 And Kazu0 <= 48) Or (Kazu0 >= 53 And Kazu0 <= 56))) Or _
      (m_Back_No = 3 And ((Kazu0 >= 30 And Kazu0 <= 43) Or (Kazu0 = 56))) Or _
      (m_Back_No = 4 And ((Kazu0 >= 20 And Kazu0 <= 27))) Or _
      (m_Back_No = 5 And ((Kazu0 >= 10 And Kazu0 <= 17) Or Kazu0 = 33 Or Kazu0 = 34 Or Kazu0 = 56)) Then

            ' The counter fires six volleys, at counts 10, 15, 30, 35, 50 and 55, and each volley
            ' fills its own group of 18 slots. The volleys therefore come in three pairs five
            ' calls apart, with fifteen calls between pairs.
            ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) += 1
            If ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) = 10 Then
                For i1 As Integer = 0 To 17
                    PutTeki1_1_V18_108_En_R_Val0_0_0(Kazu0, i1)
                Next
            End If
            If ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) = 15 Then
                For i1 As Integer = 18 To 35
                    PutTeki1_1_V18_108_En_R_Val0_0_0(Kazu0, i1)
                Next
            End If
            If ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) = 30 Then
                For i1 As Integer = 36 To 53
                    PutTeki1_1_V18_108_En_R_Val0_0_0(Kazu0, i1)
                Next
            End If
            If ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) = 35 Then
                For i1 As Integer = 54 To 71
                    PutTeki1_1_V18_108_En_R_Val0_0_0(Kazu0, i1)
                Next
            End If
            If ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) = 50 Then
                For i1 As Integer = 72 To 89
                    PutTeki1_1_V18_108_En_R_Val0_0_0(Kazu0, i1)
                Next
            End If
            If ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) = 55 Then
                For i1 As Integer = 90 To 107
                    PutTeki1_1_V18_108_En_R_Val0_0_0(Kazu0, i1)
                Next
            End If

            ' Both branches reset the counter once it reaches 200, so the pattern repeats every
            ' 200 calls. Call 200 sets it to 0, call 201 makes it 1, and the next cycle's first
            ' volley comes at call 210.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Moves R bullets the same way the L routine moves its pool, with the same retirement margins,
    ''' parking point and player hit box.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_R_Val0_0_0()
        For i1 As Integer = 0 To 64
            For i2 As Integer = 0 To 107

                If ch_Teki1_1_V18_108_En_R_Val0_0_0_active(i1, i2) = 1 Then

                    '直進（Sfs0_4_Val11_3_0_0に合わせる)
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i1, i2) += ch_Teki1_1_V18_108_En_R_Val0_0_0_dx(i1, i2) * Cos(ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(i1, i2))
                    ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i1, i2) += ch_Teki1_1_V18_108_En_R_Val0_0_0_dy(i1, i2) * Sin(ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(i1, i2))
                    ' The margins are 130 pixels beyond either side (the right side counts twice
                    ' WG) and 60 pixels above or below B720's range; a bullet inside them keeps
                    ' flying even while off screen.
                    If ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i1, i2) <= -130 Or _
              ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i1, i2) >= B640 + (WG * 2) + 130 Or _
              ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i1, i2) <= -60 Or _
              ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i1, i2) >= B720 + 60 Then
                        ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i1, i2) = B640 + 2550
                        ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i1, i2) = (B720 - 10) / 2
                        ch_Teki1_1_V18_108_En_R_Val0_0_0_dx(i1, i2) = 0
                        ch_Teki1_1_V18_108_En_R_Val0_0_0_dy(i1, i2) = 0
                        ch_Teki1_1_V18_108_En_R_Val0_0_0_active(i1, i2) = 0
                    End If

                    ' The test point (x + 5, y + 5) matches the point Put used for aiming. Put's
                    ' target (Px + 30, Py + 30) lies on this box's top edge, inside its horizontal
                    ' span of Px + 20 to Px + 50.
                    If ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i1, i2) > 0 Then
                        'ボーナス判定（ボーナス中は中止）
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i1, i2) + 5 >= ch_Jiki1_1_Px + 20 And _
                             ch_Teki1_1_V18_108_En_R_Val0_0_0_x(i1, i2) + 5 <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i1, i2) + 5 >= ch_Jiki1_1_Py + 30 And _
                               ch_Teki1_1_V18_108_En_R_Val0_0_0_y(i1, i2) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' As in the L pool, a hit only raises the player flag; the
                                    ' bullet stays active and carries on along dr.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If


                End If

            Next
        Next

    End Sub

End Class
