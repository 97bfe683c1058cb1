' Runs a pool of enemy shots held in parallel 2-D form arrays, indexed by firing enemy (Kazu0, 0
' to 64) and shot slot (0 to 19). Each tick, SetTeki advances one enemy's counter and, when the
' counter reaches a slot's step, calls PutTeki. PutTeki places the shot on a circle around that
' enemy and gives it a heading and speed 9. MoveTeki advances every active shot, parks and frees
' those leaving the play area, and sets the player's BonBon flag on overlap. DrawTeki paints the
' active shots of the current m_Back_No stage, rotated to their heading, onto a bitmap, and the
' last routine resets the separate R array set to the parked idle state.
Option Strict Off
Option Explicit On
Imports System.Drawing.Drawing2D

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	'キャンバス


    Friend WithEvents PicSt5_Sfs1_14_Val00 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Fills slot Kazu1 of enemy Kazu0. The start point is the enemy's Px/Py shifted by fixed
    ''' numbers and by Rt1_* terms to a centre, plus a radius along an angle of (base - 1.5 *
    ''' Rt1_10) degrees. So each unit of Rt1_10 turns the shot 1.5 degrees clockwise from the base.
    ''' </summary>
    Private Sub PutTeki1_1_Hou_L_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' Only an idle slot is filled; a slot whose previous shot is still in flight is skipped
        ' until MoveTeki parks it.
        If ch_Teki1_1_Hou_L_V1_Val1_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 2 Then

                If Kazu0 >= 33 And Kazu0 <= 36 Then
                    ' Stage 2 enemies 33 to 36 use radius 38 around 270 degrees. With Rt1_10 = 0,
                    ' cos is about 0 and sin is -1, so x = Px - 10 - 1.1 * Rt1_2 and y = Py - 40 -
                    ' 69 + 26 + 38 - 38 = Py - 83.
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 1.1 * ch_Teki1_1_Rt1_2(Kazu0) + 18 + 7 + 38 * Math.Cos((270 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 40 - 69 + 26 + 38 + 38 * Math.Sin((270 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The heading is the same angle used for the spawn offset, so the shot
                        ' leaves the circle moving straight outward. At 270 degrees sin is -1, so
                        ' MoveTeki lowers y each tick. The 0 to 19 guard matches the slot range
                        ' SetTeki passes.
                        ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(Kazu0, Kazu1) = (270 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If

                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    ' Stage 2 enemies 45 to 48 use radius 66 around 90 degrees, so with Rt1_10 = 0
                    ' the shot starts 66 below the centre and travels down the screen; Rt1_10 = 10
                    ' gives 75 degrees.
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 15 + 25 + 66 * Math.Cos((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 25 + 66 * Math.Sin((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(Kazu0, Kazu1) = (90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If

            End If

            If m_Back_No = 3 Then

                If Kazu0 >= 5 And Kazu0 <= 9 Then
                    ' Stage 3 enemies 5 to 9 use radius 26 around 270 degrees; the fixed y terms
                    ' -45 - 96 + 55 + 26 sum to -60 before the circle term.
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 - 35 - 1.4 * ch_Teki1_1_Rt1_2(Kazu0) + 25 + 10 + 26 * Math.Cos((270 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 45 - 96 + 55 + 26 + 26 * Math.Sin((270 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(Kazu0, Kazu1) = (270 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If

            End If

            If m_Back_No = 5 Then

                If Kazu0 >= 14 And Kazu0 <= 17 Then
                    ' Stage 5 enemies 14 to 17 use radius 78 around 90 degrees, and here y also
                    ' drops by 7 per unit of Rt1_3.
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 - 70 - ch_Teki1_1_Rt1_2(Kazu0) + 35 + 35 + 78 * Math.Cos((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 193 - 110 + 70 - 7 * ch_Teki1_1_Rt1_3(Kazu0) + 109 + 35 + 78 * Math.Sin((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(Kazu0, Kazu1) = (90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If

                If Kazu0 = 34 Then
                    ' Reached only in stage 5, since the stage 2 branch already covers 34 there; x
                    ' depends on three Rt1 terms and the radius is 81.
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 2.9 * ch_Teki1_1_Rt1_3(Kazu0) - 3.4 * ch_Teki1_1_Rt1_4(Kazu0) + 65 + 35 + 81 * Math.Cos((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ' The fixed y terms sum to -50 and the x terms to -85.
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 47 + 12 - 81 + 22 + 29 + 35 + 81 * Math.Sin((90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(Kazu0, Kazu1) = (90 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If

            End If

            ' These values are written on every activation. x, y and dr are written only by the
            ' stage branches above, so the listed enemy ranges are the ones that get a fresh
            ' position and heading.
            ch_Teki1_1_Hou_L_V1_Val1_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_Hou_L_V1_Val1_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_Hou_L_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_L_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_L_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Hou_L_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_L_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active last hands the slot to MoveTeki and DrawTeki on their next pass.
            ch_Teki1_1_Hou_L_V1_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    Private Sub SetPtn1Teki1_1_Hou_L_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        ' Slot i fires when the counter equals 3 * i, so slots step every 3 ticks; for example,
        ' slot 19 fires at 57.
        If ch_Teki1_1_Hou_L_V1_Val1_0_0_cnt(Kazu0) = 3 * i Then
            PutTeki1_1_Hou_L_V1_Val1_0_0(Kazu0, i)
        End If
    End Sub

    Private Sub SetPtn5Teki1_1_Hou_L_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        ' Slot i fires when the counter equals 5 * i, so slots step every 5 ticks; for example,
        ' slot 19 fires at 95.
        If ch_Teki1_1_Hou_L_V1_Val1_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Hou_L_V1_Val1_0_0(Kazu0, i)
        End If
    End Sub

    ''' <summary>
    ''' Per-tick driver for one enemy: it increments the counter, tests all 20 slots against it,
    ''' then wraps the counter.
    ''' </summary>
    Private Sub SetTeki1_1_Hou_L_V1_Val1_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer

        ' Because the increment comes before the tests, a counter of n during the tests means this
        ' is the nth call since the last wrap.
        ch_Teki1_1_Hou_L_V1_Val1_0_0_cnt(Kazu0) = ch_Teki1_1_Hou_L_V1_Val1_0_0_cnt(Kazu0) + 1

        If m_Back_No = 2 Then
            If (Kazu0 >= 33 And Kazu0 <= 36) Or (Kazu0 >= 45 And Kazu0 <= 48) Then
                For i = 0 To 19
                    SetPtn5Teki1_1_Hou_L_V1_Val1_0_0(Kazu0, i)
                Next i
                ' 15 * 6 + 5 = 95 = 5 * 19. The wrap comes after the loop, so slot 19 still fires
                ' at 95 and the next call starts again at 1, giving a 95-tick cycle.
                If ch_Teki1_1_Hou_L_V1_Val1_0_0_cnt(Kazu0) >= 15 * 6 + 5 Then
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        If m_Back_No = 3 Then
            If (Kazu0 >= 5 And Kazu0 <= 9) Then
                For i = 0 To 19
                    SetPtn1Teki1_1_Hou_L_V1_Val1_0_0(Kazu0, i)
                Next i
                ' 25 * 3 + 20 = 95, while the last 3 * i slot fires at 57, so each burst is
                ' followed by 38 quiet ticks before the counter wraps.
                If ch_Teki1_1_Hou_L_V1_Val1_0_0_cnt(Kazu0) >= 25 * 3 + 20 Then
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        If m_Back_No = 5 Then
            If (Kazu0 >= 14 And Kazu0 <= 17) Or Kazu0 = 34 Then
                For i = 0 To 19
                    SetPtn1Teki1_1_Hou_L_V1_Val1_0_0(Kazu0, i)
                Next i
                ' Same 95-tick cycle as stage 3: slots fire at 3 to 57, then 38 quiet ticks
                ' follow.
                If ch_Teki1_1_Hou_L_V1_Val1_0_0_cnt(Kazu0) >= 25 * 3 + 20 Then
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves shots for all 65 enemies, whatever m_Back_No is, so any shot already in flight keeps
    ''' moving and is tested here.
    ''' </summary>
    Private Sub MoveTeki1_1_Hou_L_V1_Val1_0_0()
		Dim i As Integer
		Dim j As Integer

		For i = 0 To 64
			For j = 0 To 19
                If ch_Teki1_1_Hou_L_V1_Val1_0_0_active(i, j) = 1 Then

                    ' dx and dy are per-tick distances along heading dr. With dx = dy = 9 and dr =
                    ' 270 degrees, x stays put and y drops by 9 each call.
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j) += ch_Teki1_1_Hou_L_V1_Val1_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(i, j))
                    ch_Teki1_1_Hou_L_V1_Val1_0_0_y(i, j) += ch_Teki1_1_Hou_L_V1_Val1_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(i, j))

                    ' The play area has a 130-pixel margin beyond 0 and B640 + 2 * WG horizontally
                    ' and a 60-pixel margin beyond 0 and B720 vertically.
                    If ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j) <= -130 Or ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j) >= B640 + WG * 2 + 130 Or ch_Teki1_1_Hou_L_V1_Val1_0_0_y(i, j) <= -60 Or ch_Teki1_1_Hou_L_V1_Val1_0_0_y(i, j) >= B720 + 60 Then
                        ' Parks the shot at the same spot and zero speed that the R init uses, and
                        ' frees the slot for PutTeki. The pickup test below still runs in this
                        ' same call, against the parked coordinates.
                        ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j) = B640 + 2550
                        ch_Teki1_1_Hou_L_V1_Val1_0_0_y(i, j) = (B720 - 10) / 2
                        ch_Teki1_1_Hou_L_V1_Val1_0_0_dx(i, j) = 0
                        ch_Teki1_1_Hou_L_V1_Val1_0_0_dy(i, j) = 0
                        ch_Teki1_1_Hou_L_V1_Val1_0_0_active(i, j) = 0
                    End If


                    'ボンボン取得処理
                    If ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j) > 0 Then
                        ' Runs only while the player is active and the flag is still clear. The
                        ' shot's point must fall in a box from Px + 20 to Px + 50 and from Py + 30
                        ' to Py + 70, which is 30 wide and 40 tall. The shot itself stays active
                        ' after setting the flag.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Hou_L_V1_Val1_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Hou_L_V1_Val1_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' For the current stage, draws the same enemy ranges that PutTeki positions. Each shot gets
    ''' its own rotation matrix and Graphics.
    ''' </summary>
    Private Sub DrawTeki1_1_Hou_L_V1_Val1_0_0(ByVal CanvasWork As Bitmap)
        '変数
        Dim i As Integer
        Dim j As Integer
        ' rad is an Integer, so under Option Strict Off the degree value is rounded to a whole
        ' degree.
        Dim rad As Integer

        Dim g As Graphics
        Dim m As Matrix

        If m_Back_No = 2 Then

            For i = 33 To 36
                For j = 0 To 19
                    ' Subtracting 90 makes a heading of 90 degrees draw the image unrotated, and
                    ' 270 degrees draw it turned by 180 degrees.
                    If ch_Teki1_1_Hou_L_V1_Val1_0_0_active(i, j) = 1 Then
                        'ラジアンを角度(度)に変換する
                        rad = -90 + ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(i, j) * 180 / Math.PI

                        '座標変換行列の初期化
                        m = New Matrix()

                        '座標変換行列の作成
                        '（回転の中心点の座標, 回転の角度）
                        m.RotateAt(rad, New Point(CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j)), CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_y(i, j))))

                        ' A new Graphics is created for each shot and disposed right after its
                        ' draw. The matrix is disposed after the Graphics that used it as its
                        ' transform.
                        g = Graphics.FromImage(CanvasWork)

                        ' The rotation pivots on the shot's rounded point. The 8 by 32 target at
                        ' -4, -16 is centred on that point, so the image spins in place.
                        g.Transform = m

                        '（四角形を描く領域, 描く四角形領域, 座標の単位）
                        g.DrawImage(PicSt2_Hou0_5_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j) - 4), CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_y(i, j) - 16)), New Size(8, 32)), New Rectangle(New Point(0, 0), New Size(8, 32)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next j
            Next i

            For i = 45 To 48
                For j = 0 To 19
                    If ch_Teki1_1_Hou_L_V1_Val1_0_0_active(i, j) = 1 Then
                        'ラジアンを角度(度)に変換する
                        rad = -90 + ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(i, j) * 180 / Math.PI

                        '座標変換行列の初期化
                        m = New Matrix()

                        '座標変換行列の作成
                        '（回転の中心点の座標, 回転の角度）
                        m.RotateAt(rad, New Point(CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j)), CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_y(i, j))))

                        ' The 28 by 40 target at -14, -20 is centred on the shot's point, so the
                        ' rotation pivots on the image centre.
                        g = Graphics.FromImage(CanvasWork)

                        g.Transform = m

                        '（四角形を描く領域, 描く四角形領域, 座標の単位）
                        g.DrawImage(PicSt2_Sfs0_11_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j) - 14), CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_y(i, j) - 20)), New Size(28, 40)), New Rectangle(New Point(0, 0), New Size(28, 40)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next j
            Next i

        End If

        If m_Back_No = 3 Then

            For i = 5 To 9
                For j = 0 To 19
                    If ch_Teki1_1_Hou_L_V1_Val1_0_0_active(i, j) = 1 Then
                        'ラジアンを角度(度)に変換する
                        rad = -90 + ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(i, j) * 180 / Math.PI

                        '座標変換行列の初期化
                        m = New Matrix()

                        '座標変換行列の作成
                        '（回転の中心点の座標, 回転の角度）
                        m.RotateAt(rad, New Point(CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j)), CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_y(i, j))))

                        ' The 14 by 36 target at -7, -18 is centred on the shot's point, so the
                        ' rotation pivots on the image centre.
                        g = Graphics.FromImage(CanvasWork)

                        g.Transform = m

                        '（四角形を描く領域, 描く四角形領域, 座標の単位）
                        g.DrawImage(PicSt3_Hou0_5_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j) - 7), CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_y(i, j) - 18)), New Size(14, 36)), New Rectangle(New Point(0, 0), New Size(14, 36)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next j
            Next i
        End If

        If m_Back_No = 5 Then

            For i = 14 To 17
                For j = 0 To 19
                    If ch_Teki1_1_Hou_L_V1_Val1_0_0_active(i, j) = 1 Then
                        'ラジアンを角度(度)に変換する
                        rad = -90 + ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(i, j) * 180 / Math.PI

                        '座標変換行列の初期化
                        m = New Matrix()

                        '座標変換行列の作成
                        '（回転の中心点の座標, 回転の角度）
                        m.RotateAt(rad, New Point(CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j)), CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_y(i, j))))

                        ' The 50 by 52 target at -25, -36 is centred across but not down: the
                        ' pivot sits 36 pixels below the top and 16 above the bottom.
                        g = Graphics.FromImage(CanvasWork)

                        g.Transform = m

                        '（四角形を描く領域, 描く四角形領域, 座標の単位）
                        g.DrawImage(PicSt5_Sfs1_14_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j) - 25), CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_y(i, j) - 36)), New Size(50, 52)), New Rectangle(New Point(0, 0), New Size(50, 52)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next j
            Next i

            ' A one-pass loop covering enemy 34 only; its 46 by 50 target at -23, -25 is centred
            ' on the shot's point.
            For i = 34 To 34
                For j = 0 To 19
                    If ch_Teki1_1_Hou_L_V1_Val1_0_0_active(i, j) = 1 Then
                        'ラジアンを角度(度)に変換する
                        rad = -90 + ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(i, j) * 180 / Math.PI

                        '座標変換行列の初期化
                        m = New Matrix()

                        '座標変換行列の作成
                        '（回転の中心点の座標, 回転の角度）
                        m.RotateAt(rad, New Point(CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j)), CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_y(i, j))))

                        g = Graphics.FromImage(CanvasWork)

                        g.Transform = m

                        '（四角形を描く領域, 描く四角形領域, 座標の単位）
                        g.DrawImage(PicSt5_Sfs3_9_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_x(i, j) - 23), CInt(ch_Teki1_1_Hou_L_V1_Val1_0_0_y(i, j) - 25)), New Size(46, 50)), New Rectangle(New Point(0, 0), New Size(46, 50)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next j
            Next i

        End If

    End Sub

    ''' <summary>
    ''' Parks every R slot off-screen and idle. B640 and B720 must already hold their values, and
    ''' the arrays must be dimensioned to at least (64, 19).
    ''' </summary>
    Private Sub InitTeki1_1_Hou_R_V1_Val0_0_0()
        Dim i As Integer
        Dim j As Integer

        ' Leaves stf at 0 for every slot, whereas PutTeki sets it to 1 when a slot is activated.
        For i = 0 To 64
            For j = 0 To 19
                ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) = B640 + 2550
                ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) = (B720 - 10) / 2
                ch_Teki1_1_Hou_R_V1_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_Hou_R_V1_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_Hou_R_V1_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_Hou_R_V1_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_Hou_R_V1_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_Hou_R_V1_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_Hou_R_V1_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_Hou_R_V1_Val0_0_0_active(i, j) = 0
            Next j
            ' Zeroing the counter makes the next tick of a driver that increments first see 1, as
            ' after a wrap.
            ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(i) = 0
        Next i
    End Sub

End Class
