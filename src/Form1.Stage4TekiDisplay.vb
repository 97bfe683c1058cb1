Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paints every active unit into CanvasWork in slot order 0 to 56, so a higher slot covers a
    ''' lower one wherever they overlap. Several slot ranges run update routines before they draw,
    ''' so calling this sub twice on one frame would run those routines twice.
    ''' </summary>
    Private Sub DisplayTeki_0_56_St4(CanvasWork As Bitmap)
        ' For any value of m_Back_No other than 4 the sub returns without drawing or calling any
        ' update routine.
        If m_Back_No = 4 Then

            ' There are 57 slots, 0 to 56 inclusive, so every ch_Teki1_1_ array read here must
            ' hold at least 57 entries. The index ranges below cover each slot exactly once: 0-4,
            ' 5-9, 10-19, 20-24, 25, 26, 27, 28-32, 33-41, 42-46, 47-55 and 56.
            For Icnt As Integer = 0 To 56

                ' A slot whose Active flag holds anything other than 1 is skipped entirely. It is
                ' neither drawn nor passed to Ptn_ch_Teki1_1_BonBon_Cnt.
                If ch_Teki1_1_Active(Icnt) = 1 Then 'Active==1
                    ' A BonBon of 0 selects the normal drawing below, and a value above zero goes
                    ' to the handler after this block. A negative value matches neither test, so
                    ' such a slot draws nothing and calls nothing.
                    If ch_Teki1_1_BonBon(Icnt) = 0 Then
                        '01.タコツボ
                        If Icnt >= 0 And Icnt <= 4 Then
                            ' Each unit opens its own Graphics on CanvasWork, so what it draws
                            ' lands straight in the frame bitmap.
                            Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)

                            'タコツボ後ろから
                            g.DrawImage(PicSt4_HouTuno0_0_Bkf00.Image, ch_Teki1_1_Px(Icnt) - 12, ch_Teki1_1_Py(Icnt) - 20 + 15 - 12 * ch_Teki1_1_BkfCnt1_1(Icnt), 54, 12 * ch_Teki1_1_BkfCnt1_1(Icnt))
                            'タコツボ
                            g.DrawImage(PicSt4_HouTuno0_0.Image, ch_Teki1_1_Px(Icnt) - 20, ch_Teki1_1_Py(Icnt) - 20, 70, 70)
                            'タコ足
                            If ch_Teki1_1_Py(Icnt) >= 80 And ch_Teki1_1_Py(Icnt) <= B720 - 100 Then
                                ' Rnd.Next(12) gives 0 to 11, so the leg jumps up by up to 11
                                ' pixels on each frame. This flicker happens only while Py is
                                ' inside the band from 80 to B720 - 100, both ends included.
                                g.DrawImage(PicSt4_HouTuno0_1.Image, ch_Teki1_1_Px(Icnt) - 4, ch_Teki1_1_Py(Icnt) - 20 + 59 - Rnd.Next(12), 38, 102)
                            Else
                                ' Outside the band the leg is drawn at its rest offset with no
                                ' jitter.
                                g.DrawImage(PicSt4_HouTuno0_1.Image, ch_Teki1_1_Px(Icnt) - 4, ch_Teki1_1_Py(Icnt) - 20 + 59, 38, 102)
                            End If
                            ' Disposing releases only this Graphics. The pixels it drew stay in
                            ' CanvasWork.
                            g.Dispose()
                        End If

                        '02.タコ円左右
                        If Icnt >= 5 And Icnt <= 9 Then
                            ' This is called before any drawing in this branch, so the counters
                            ' read below are the values this call leaves.
                            Teki1_1_Kaihei2_8(Icnt)

                            'タコツボ後ろから
                            Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)

                            ' The flame's bottom edge is fixed at Py - 5 and its height is 12 *
                            ' BkfCnt1_1, so it grows upward. BkfCnt1_1 = 3 gives a 54x36 strip
                            ' from Py - 41 to Py - 5, and 0 gives zero height.
                            g.DrawImage(PicSt4_HouTuno0_0_Bkf00.Image, ch_Teki1_1_Px(Icnt) - 12, ch_Teki1_1_Py(Icnt) - 20 + 15 - 12 * ch_Teki1_1_BkfCnt1_1(Icnt), 54, 12 * ch_Teki1_1_BkfCnt1_1(Icnt))
                            'タコツボ
                            g.DrawImage(PicSt4_HouTuno0_0.Image, ch_Teki1_1_Px(Icnt) - 20, ch_Teki1_1_Py(Icnt) - 20, 70, 70)
                            'タコ足
                            If ch_Teki1_1_Py(Icnt) >= 80 And ch_Teki1_1_Py(Icnt) <= B720 - 100 Then
                                '-----------------------------
                                'ローテーション変換行列でタコ足を描画(左右)
                                Dim g1 As System.Drawing.Graphics
                                ' A new Matrix starts as the identity. Only g1 gets this
                                ' transform, so g and the other Graphics objects keep their own.
                                Dim mtx1 As New System.Drawing.Drawing2D.Matrix

                                ' Each leg half turns by 130 - 13 * ch_Teki1_1_Rt1_2 degrees about
                                ' its own pivot at (Px + 5, Py + 39). At Rt1_2 = 10 the angle is 0
                                ' and the halves hang straight; at Rt1_2 = 0 they stand at 130
                                ' degrees.
                                mtx1.RotateAt(130 - 13 * ch_Teki1_1_Rt1_2(Icnt), New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 4 + 9, ch_Teki1_1_Py(Icnt) - 20 + 59))
                                ' g1 is created after mtx1 is built, and its transform is set
                                ' before its only draw, so nothing it paints is unturned.
                                g1 = System.Drawing.Graphics.FromImage(CanvasWork)
                                g1.Transform = mtx1
                                ' The source rectangle (0, 0, 19, 102) takes the left half of the
                                ' 38-wide leg image and draws it at full size. Rnd.Next(12) lifts
                                ' the half by 0 to 11 pixels while the pivot stays at Py + 39, so
                                ' the lift follows the turned direction.
                                g1.DrawImage(PicSt4_HouTuno0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 4, ch_Teki1_1_Py(Icnt) - 20 + 59 - Rnd.Next(12)), New System.Drawing.Size(19, 102)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(19, 102)), System.Drawing.GraphicsUnit.Pixel)

                                ' At Rt1_2 = 5 the left half turns by 65 degrees and this right
                                ' half by -65. The two pivots sit 20 pixels apart, at Px + 5 and
                                ' Px + 25, near the middle of each 19-wide half.
                                Dim g2 As System.Drawing.Graphics
                                ' The right half needs its own matrix and Graphics because it
                                ' turns by a different angle from the left half.
                                Dim mtx2 As New System.Drawing.Drawing2D.Matrix

                                ' The right half turns by the negated angle about (Px + 25, Py +
                                ' 39), so the two halves always open and close as mirror images.
                                mtx2.RotateAt(-130 + 13 * ch_Teki1_1_Rt1_2(Icnt), New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 4 + 19 + 10, ch_Teki1_1_Py(Icnt) - 20 + 59))
                                ' As with g1, the transform goes on before the draw, so the right
                                ' half is painted only in its turned pose.
                                g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                                g2.Transform = mtx2
                                ' The source rectangle starts at x = 19, so this draws the right
                                ' half of the same image at Px + 15. With both halves unturned
                                ' they rejoin into the full 38-pixel width. This half makes its
                                ' own Rnd.Next call, so the two halves can jitter by different
                                ' amounts on one frame.
                                g2.DrawImage(PicSt4_HouTuno0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 4 + 19, ch_Teki1_1_Py(Icnt) - 20 + 59 - Rnd.Next(12)), New System.Drawing.Size(19, 102)), New System.Drawing.Rectangle(New System.Drawing.Point(19, 0), New System.Drawing.Size(19, 102)), System.Drawing.GraphicsUnit.Pixel)
                                ' Both Graphics and both matrices are released inside this branch,
                                ' so nothing from this slot carries into the next one.
                                g1.Dispose()
                                g2.Dispose()
                                mtx1.Dispose()
                                mtx2.Dispose()
                                '-----------------------------
                            Else
                                '-----------------------------
                                'ローテーション変換行列でタコ足を描画(左右)
                                Dim g1 As System.Drawing.Graphics
                                ' This branch repeats the pivots, angles and source halves of the
                                ' jittering branch. The only difference is that both halves sit at
                                ' their rest offset, with their tops at Py + 39.
                                Dim mtx1 As New System.Drawing.Drawing2D.Matrix

                                ' The angle formula is the same as above: Rt1_2 = 10 straightens
                                ' the half, and Rt1_2 = 12 would give -26 degrees, turning it past
                                ' straight the other way.
                                mtx1.RotateAt(130 - 13 * ch_Teki1_1_Rt1_2(Icnt), New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 4 + 9, ch_Teki1_1_Py(Icnt) - 20 + 59))
                                g1 = System.Drawing.Graphics.FromImage(CanvasWork)
                                g1.Transform = mtx1
                                ' The left half again comes from source columns 0 to 18 and is
                                ' drawn at full 19x102 size.
                                g1.DrawImage(PicSt4_HouTuno0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 4, ch_Teki1_1_Py(Icnt) - 20 + 59), New System.Drawing.Size(19, 102)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(19, 102)), System.Drawing.GraphicsUnit.Pixel)

                                Dim g2 As System.Drawing.Graphics
                                Dim mtx2 As New System.Drawing.Drawing2D.Matrix

                                ' The negated angle keeps this half the mirror image of the left
                                ' one about their shared centre line.
                                mtx2.RotateAt(-130 + 13 * ch_Teki1_1_Rt1_2(Icnt), New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 4 + 19 + 10, ch_Teki1_1_Py(Icnt) - 20 + 59))
                                g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                                g2.Transform = mtx2
                                ' Source columns 19 to 37 are drawn at Px + 15, next to the left
                                ' half.
                                g2.DrawImage(PicSt4_HouTuno0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 4 + 19, ch_Teki1_1_Py(Icnt) - 20 + 59), New System.Drawing.Size(19, 102)), New System.Drawing.Rectangle(New System.Drawing.Point(19, 0), New System.Drawing.Size(19, 102)), System.Drawing.GraphicsUnit.Pixel)
                                ' Both Graphics are released first and then both matrices, the
                                ' same order as the jittering branch.
                                g1.Dispose()
                                g2.Dispose()
                                mtx1.Dispose()
                                mtx2.Dispose()
                                '-----------------------------
                            End If
                            ' g has no transform and drew only the flame and the pot, so the legs'
                            ' Graphics are already gone when it is released.
                            g.Dispose()
                        End If

                        '03.タコ円逆回転
                        If Icnt >= 10 And Icnt <= 19 Then
                            ' This call runs before the matrix is built, so the angle below uses
                            ' ch_Teki1_1_Mr1_1 as it stands after the call.
                            Teki1_1_Kaihei2_4(Icnt)

                            Dim g As System.Drawing.Graphics
                            ' One matrix serves the whole unit. Flame, pot and leg all turn
                            ' together about (Px + 15, Py + 15), the centre of the 70x70 pot.
                            Dim mtx As New System.Drawing.Drawing2D.Matrix

                            '逆回転
                            mtx.RotateAt(180 + ch_Teki1_1_Mr1_1(Icnt), New System.Drawing.Point(ch_Teki1_1_Px(Icnt) + 15, ch_Teki1_1_Py(Icnt) + 15))    '新座標
                            g = System.Drawing.Graphics.FromImage(CanvasWork)
                            ' With the transform set on g, every draw below turns by 180 + Mr1_1
                            ' degrees. At Mr1_1 = 0 the unit is upside down, so the flame that
                            ' sits above the pot in slots 0-4 shows below it here. Mr1_1 = 180
                            ' gives 360 degrees, the upright pose.
                            g.Transform = mtx
                            'タコツボ後ろから
                            g.DrawImage(PicSt4_HouTuno0_0_Bkf00.Image, ch_Teki1_1_Px(Icnt) - 12, ch_Teki1_1_Py(Icnt) - 20 + 15 - 12 * ch_Teki1_1_BkfCnt1_1(Icnt), 54, 12 * ch_Teki1_1_BkfCnt1_1(Icnt))
                            'タコツボ
                            g.DrawImage(PicSt4_HouTuno0_0.Image, ch_Teki1_1_Px(Icnt) - 20, ch_Teki1_1_Py(Icnt) - 20, 70, 70)
                            'タコ足
                            If ch_Teki1_1_Py(Icnt) >= 80 And ch_Teki1_1_Py(Icnt) <= B720 - 100 Then
                                ' The random lift of 0 to 11 pixels is applied before the
                                ' rotation, so on screen it points along the unit's turned axis.
                                ' At Mr1_1 = 0 it moves the leg downward.
                                g.DrawImage(PicSt4_HouTuno0_1.Image, ch_Teki1_1_Px(Icnt) - 4, ch_Teki1_1_Py(Icnt) - 20 + 59 - Rnd.Next(12), 38, 102)
                            Else
                                ' Outside the band the leg keeps its rest offset but is still
                                ' turned by mtx.
                                g.DrawImage(PicSt4_HouTuno0_1.Image, ch_Teki1_1_Px(Icnt) - 4, ch_Teki1_1_Py(Icnt) - 20 + 59, 38, 102)
                            End If
                            ' g is released before the matrix it used.
                            g.Dispose()
                            mtx.Dispose()
                        End If

                        '04.エレベーターめがけて大砲発射
                        If Icnt >= 20 And Icnt <= 24 Then
                            ' Both calls run before any drawing, so all the counters read in this
                            ' branch reflect this frame's update.
                            Teki1_1_Kaihei2_6(Icnt)
                            ' Kaihei9_10 runs second, after Kaihei2_6, the same order that slots
                            ' 25, 26 and 27 use.
                            Teki1_1_Kaihei9_10(Icnt)


                            'エレベーター停止中パート
                            'エレベーター　左側シリンダー
                            Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            ' The two cylinders move apart by 0.4 * Rt1_2 each. Rt1_2 = 10 shifts
                            ' each one 4 pixels outward.
                            g.DrawImage(PicSt4_Sfs0_1.Image, CInt(ch_Teki1_1_Px(Icnt) - 10 - 25 - 1 * 0.4 * ch_Teki1_1_Rt1_2(Icnt)), ch_Teki1_1_Py(Icnt) - 20 + 52, 50, 50)

                            'エレベーター　右側シリンダー
                            g.DrawImage(PicSt4_Sfs0_1.Image, CInt(ch_Teki1_1_Px(Icnt) - 10 + 25 + 1 * 0.4 * ch_Teki1_1_Rt1_2(Icnt)), ch_Teki1_1_Py(Icnt) - 20 + 52, 50, 50)

                            'シリンダー後ろのバック
                            g.DrawImage(PicSt4_Sfs0_0_Bkf00.Image, ch_Teki1_1_Px(Icnt) + 9, ch_Teki1_1_Py(Icnt) - 20 + 13 - 7 * ch_Teki1_1_BkfCnt1_1(Icnt), 12, 7 * ch_Teki1_1_BkfCnt1_1(Icnt))

                            'シリンダー前の本体
                            g.DrawImage(PicSt4_HouTuno0_0.Image, ch_Teki1_1_Px(Icnt) - 20, ch_Teki1_1_Py(Icnt) - 20, 70, 70)

                            '脚
                            g.DrawImage(PicSt4_Sfs0_0_Bkf01.Image, CInt(ch_Teki1_1_Px(Icnt) - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 29 + 20), ch_Teki1_1_Py(Icnt) - 20 - 32 + 10 - 10 * ch_Teki1_1_BkfCnt1_1(Icnt), 12, 10 * ch_Teki1_1_BkfCnt1_1(Icnt))
                            ' The legs spread by 0.9 * Rt1_2 each side. Each leg's flame is drawn
                            ' just before it, and its bottom edge sits 10 pixels below the leg's
                            ' top, so the leg covers the flame's root.
                            g.DrawImage(PicSt4_HouTuno0_0.Image, CInt(ch_Teki1_1_Px(Icnt) - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 32, 70, 70)
                            ' The left flame is centred on Px - 0.9 * Rt1_2 and this right one on
                            ' Px + 30 + 0.9 * Rt1_2, so the pair mirrors about x = Px + 15, the
                            ' centre of the 70-wide body. Height is 10 * BkfCnt1_1 with the bottom
                            ' fixed at Py - 42.
                            g.DrawImage(PicSt4_Sfs0_0_Bkf01.Image, CInt(ch_Teki1_1_Px(Icnt) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 29 - 20), ch_Teki1_1_Py(Icnt) - 20 - 32 + 10 - 10 * ch_Teki1_1_BkfCnt1_1(Icnt), 12, 10 * ch_Teki1_1_BkfCnt1_1(Icnt))
                            ' At Rt1_2 = 10 the left leg starts at Px - 64 and this one at Px +
                            ' 24. Each is 70 wide, so both sit 9 pixels out from their rest places
                            ' and still mirror about Px + 15.
                            g.DrawImage(PicSt4_HouTuno0_0.Image, CInt(ch_Teki1_1_Px(Icnt) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 32, 70, 70)

                            'フロントカバー
                            g.DrawImage(PicSt4_Sfs0_2.Image, CInt(ch_Teki1_1_Px(Icnt) - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 32 - 53, 80, 160)
                            ' The covers add 3.9 * Rt1_3 on top of the leg offset, so they slide
                            ' further out than the legs. At Rt1_2 = 10 and Rt1_3 = 5 each cover
                            ' sits 28.5 pixels outward.
                            g.DrawImage(PicSt4_Sfs0_2.Image, CInt(ch_Teki1_1_Px(Icnt) - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 32 - 53, 80, 160)

                            'ビームガン　左側　後ろのバック
                            g.DrawImage(PicSt4_Sfs0_2_Bkf00.Image, CInt(ch_Teki1_1_Px(Icnt) - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 3.8 * ch_Teki1_1_Rt1_4(Icnt) + 22), ch_Teki1_1_Py(Icnt) - 20 - 32 - 53 - 79 + 62 - 23 * ch_Teki1_1_BkfCnt1_1(Icnt), 36, 23 * ch_Teki1_1_BkfCnt1_1(Icnt))
                            'ビームガン　左側
                            g.DrawImage(PicSt4_Sfs0_2.Image, CInt(ch_Teki1_1_Px(Icnt) - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 3.8 * ch_Teki1_1_Rt1_4(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 32 - 53 - 79, 80, 160)

                            'ビームガン　右側　後ろのバック
                            g.DrawImage(PicSt4_Sfs0_2_Bkf00.Image, CInt(ch_Teki1_1_Px(Icnt) - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 3.8 * ch_Teki1_1_Rt1_4(Icnt) + 22), ch_Teki1_1_Py(Icnt) - 20 - 32 - 53 - 79 + 62 - 23 * ch_Teki1_1_BkfCnt1_1(Icnt), 36, 23 * ch_Teki1_1_BkfCnt1_1(Icnt))
                            'ビームガン　右側
                            g.DrawImage(PicSt4_Sfs0_2.Image, CInt(ch_Teki1_1_Px(Icnt) - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 3.8 * ch_Teki1_1_Rt1_4(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 32 - 53 - 79, 80, 160)

                            'ビームガン　左斜め右下　後ろのバック
                            'Cannon del
                            g.DrawImage(PicSt4_Sfs0_4.Image, CInt(ch_Teki1_1_Px(Icnt) - 45 - 60 - 0.9 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 3.8 * ch_Teki1_1_Rt1_4(Icnt) - 1 * 1.8 * ch_Teki1_1_Rt1_5(Icnt) - 37), ch_Teki1_1_Py(Icnt) - 20 - 32 - 53 - 79 + 101 - 174, 120, 290)
                            ' The left and right cannons use separate images, and a further ±37
                            ' offset on top of the shared spread.
                            g.DrawImage(PicSt4_Sfs0_5.Image, CInt(ch_Teki1_1_Px(Icnt) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 3.8 * ch_Teki1_1_Rt1_4(Icnt) + 1 * 1.8 * ch_Teki1_1_Rt1_5(Icnt) + 37), ch_Teki1_1_Py(Icnt) - 20 - 32 - 53 - 79 + 101 - 174, 120, 290)

                            'ビームガン                  左斜め左下　後ろのバック
                            g.DrawImage(PicSt4_Sfs0_3.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 - 50 - 0.9 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 3.8 * ch_Teki1_1_Rt1_4(Icnt) - 1 * 1.8 * ch_Teki1_1_Rt1_5(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 32 - 53 - 79 + 101, 100, 300)
                            ' The two Sfs0_3 guns are 100 wide, the left at Px - 85 - S and this
                            ' one at Px + 15 + S, where S = 0.9 * Rt1_2 + 3.9 * Rt1_3 + 3.8 *
                            ' Rt1_4 + 1.8 * Rt1_5. With Rt1_2 = 10 and Rt1_3, Rt1_4 and Rt1_5 all
                            ' 5, S is 56.5, and CInt rounds the sum.
                            g.DrawImage(PicSt4_Sfs0_3.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 + 50 + 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 3.8 * ch_Teki1_1_Rt1_4(Icnt) + 1 * 1.8 * ch_Teki1_1_Rt1_5(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 32 - 53 - 79 + 101, 100, 300)
                            ' g is not used again in this branch, so it is released before the two
                            ' turned Graphics are made.
                            g.Dispose()

                            '',1.左下の腕ノ丸
                            Dim g1 As System.Drawing.Graphics
                            ' Each arm disc gets its own matrix because the left and right discs
                            ' turn in opposite directions.
                            Dim mtx1 As New System.Drawing.Drawing2D.Matrix

                            ' The pivot is the disc's own centre. The disc sits at the gun's x +
                            ' 15 and is 70 wide, so the centre is at the gun's x + 50, the gun's
                            ' middle column, and 150 pixels below the gun's top. Rt1_10 = 20 turns
                            ' it 30 degrees.
                            mtx1.RotateAt(1.5 * ch_Teki1_1_Rt1_10(Icnt), New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 35 - 50 - 0.9 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 3.8 * ch_Teki1_1_Rt1_4(Icnt) - 1 * 1.8 * ch_Teki1_1_Rt1_5(Icnt) + 15 + 35, ch_Teki1_1_Py(Icnt) - 20 - 32 - 53 - 79 + 101 + 115 + 35))
                            ' g1 exists only for this disc and its arm, so both turn by the same
                            ' matrix.
                            g1 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g1.Transform = mtx1
                            ' CInt is needed on x because S mixes fractional factors. The y sum
                            ' uses no such factor and is passed as it is.
                            g1.DrawImage(PicSt4_Sfs0_6.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 - 50 - 0.9 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 3.8 * ch_Teki1_1_Rt1_4(Icnt) - 1 * 1.8 * ch_Teki1_1_Rt1_5(Icnt) + 15), ch_Teki1_1_Py(Icnt) - 20 - 32 - 53 - 79 + 101 + 115, 70, 70)

                            ' The 38-wide arm starts at the disc's x + 16, so it is centred under
                            ' the disc's pivot. Its top is 44 pixels below the disc's top, and it
                            ' jitters only inside the Py band.
                            If ch_Teki1_1_Py(Icnt) >= 80 And ch_Teki1_1_Py(Icnt) <= B720 - 100 Then
                                '4.左下銃の左の腕
                                g1.DrawImage(PicSt4_Sfs0_7.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 - 50 - 0.9 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 3.8 * ch_Teki1_1_Rt1_4(Icnt) - 1 * 1.8 * ch_Teki1_1_Rt1_5(Icnt) + 15 + 16), ch_Teki1_1_Py(Icnt) - 20 - 32 - 53 - 79 + 101 + 115 + 44 - Rnd.Next(12), 38, 58)
                            Else
                                ' Outside the band the arm rests at the disc's top + 44 and still
                                ' turns with the disc.
                                g1.DrawImage(PicSt4_Sfs0_7.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 - 50 - 0.9 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 3.8 * ch_Teki1_1_Rt1_4(Icnt) - 1 * 1.8 * ch_Teki1_1_Rt1_5(Icnt) + 15 + 16), ch_Teki1_1_Py(Icnt) - 20 - 32 - 53 - 79 + 101 + 115 + 44, 38, 58)
                            End If
                            ' The left disc's Graphics and matrix are released before the right
                            ' disc starts.
                            g1.Dispose()
                            mtx1.Dispose()

                            'ビームガン                  右斜め左下　後ろのバック

                            '',2.右下の腕の丸
                            Dim g2 As System.Drawing.Graphics
                            ' The right disc's pivot is Px + 65 + S, the mirror of the left pivot
                            ' Px - 35 - S about Px + 15.
                            Dim mtx2 As New System.Drawing.Drawing2D.Matrix
                            ' This uses the negated angle so that the right disc always turns
                            ' opposite to the left one.
                            mtx2.RotateAt(-1.5 * ch_Teki1_1_Rt1_10(Icnt), New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 35 + 50 + 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 3.8 * ch_Teki1_1_Rt1_4(Icnt) + 1 * 1.8 * ch_Teki1_1_Rt1_5(Icnt) + 15 + 35, ch_Teki1_1_Py(Icnt) - 20 - 32 - 53 - 79 + 101 + 115 + 35))
                            ' A fresh Graphics takes mtx2, so the right disc's transform never
                            ' touches the left disc's draws.
                            g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx2
                            ' The disc sits at the right gun's x + 15, centred on the gun's middle
                            ' column just as on the left.
                            g2.DrawImage(PicSt4_Sfs0_6.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 + 50 + 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 3.8 * ch_Teki1_1_Rt1_4(Icnt) + 1 * 1.8 * ch_Teki1_1_Rt1_5(Icnt) + 15), ch_Teki1_1_Py(Icnt) - 20 - 32 - 53 - 79 + 101 + 115, 70, 70)

                            'タコ右下の腕4
                            If ch_Teki1_1_Py(Icnt) >= 80 And ch_Teki1_1_Py(Icnt) <= B720 - 100 Then
                                ' The right arm also gets its own Rnd.Next call, so it can jitter
                                ' differently from the left arm on the same frame.
                                g2.DrawImage(PicSt4_Sfs0_7.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 + 50 + 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 3.8 * ch_Teki1_1_Rt1_4(Icnt) + 1 * 1.8 * ch_Teki1_1_Rt1_5(Icnt) + 15 + 16), ch_Teki1_1_Py(Icnt) - 20 - 32 - 53 - 79 + 101 + 115 + 44 - Rnd.Next(12), 38, 58)
                            Else
                                ' At rest the right arm sits at the same height as the left one.
                                g2.DrawImage(PicSt4_Sfs0_7.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 + 50 + 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 3.8 * ch_Teki1_1_Rt1_4(Icnt) + 1 * 1.8 * ch_Teki1_1_Rt1_5(Icnt) + 15 + 16), ch_Teki1_1_Py(Icnt) - 20 - 32 - 53 - 79 + 101 + 115 + 44, 38, 58)
                            End If
                            ' Releasing g2 and mtx2 ends this slot's drawing with no Graphics left
                            ' open.
                            g2.Dispose()
                            mtx2.Dispose()
                        End If

                        ' Slots 25, 26 and 27 are single units, each with its own part layout, but
                        ' all three call the same two routines first.
                        If Icnt = 25 Then
                            ' Both calls come before the first draw, so every counter read in slot
                            ' 25's layout reflects this frame.
                            Teki1_1_Kaihei2_6(Icnt)
                            Teki1_1_Kaihei9_10(Icnt)

                            'エレベーター停止中パート
                            'エレベーター　左側シリンダー
                            Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            ' The 60x140 cylinders spread by 0.3 * Rt1_2, and CInt rounds half to
                            ' even. With Px = 300 and Rt1_2 = 5 the left one lands at 254 and the
                            ' right one at 316.
                            g.DrawImage(PicSt4_Sfs1_1.Image, CInt(ch_Teki1_1_Px(Icnt) - 15 - 30 - 0.3 * ch_Teki1_1_Rt1_2(Icnt)), ch_Teki1_1_Py(Icnt) - 20 + 44, 60, 140)

                            'エレベーター　右側シリンダー
                            g.DrawImage(PicSt4_Sfs1_1.Image, CInt(ch_Teki1_1_Px(Icnt) - 15 + 30 + 0.3 * ch_Teki1_1_Rt1_2(Icnt)), ch_Teki1_1_Py(Icnt) - 20 + 44, 60, 140)

                            'シリンダー後ろのバック
                            g.DrawImage(PicSt4_Sfs1_0_Bkf00.Image, ch_Teki1_1_Px(Icnt) + 9, ch_Teki1_1_Py(Icnt) - 20 + 13 - 7 * ch_Teki1_1_BkfCnt1_1(Icnt), 12, 7 * ch_Teki1_1_BkfCnt1_1(Icnt))

                            'シリンダー前の本体
                            g.DrawImage(PicSt4_HouTuno0_0.Image, ch_Teki1_1_Px(Icnt) - 20, ch_Teki1_1_Py(Icnt) - 20, 70, 70)

                            'ビームガンの脚
                            g.DrawImage(PicSt4_HouTuno0_0.Image, CInt(ch_Teki1_1_Px(Icnt) - 20 - 35 - 1.4 * ch_Teki1_1_Rt1_2(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 28, 70, 70)
                            ' The legs spread by 1.4 * Rt1_2. At Rt1_2 = 10 the left starts at Px
                            ' - 69 and the right at Px + 29, mirrored about Px + 15.
                            g.DrawImage(PicSt4_HouTuno0_0.Image, CInt(ch_Teki1_1_Px(Icnt) - 20 + 35 + 1.4 * ch_Teki1_1_Rt1_2(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 28, 70, 70)

                            'ビームガン左側　後ろのバック
                            'Cannon del
                            'ビームガン                  左下銃
                            '',1.左下の腕の丸
                            Dim g4 As System.Drawing.Graphics
                            ' This is the first of four arm copies fanned from one pivot. Every
                            ' copy needs its own matrix and Graphics because each turns by a
                            ' different angle.
                            Dim mtx4 As New System.Drawing.Drawing2D.Matrix

                            ' The arms pivot at the top centre of their 40x220 image: x is +20,
                            ' half the width, and y is the image's top edge.
                            mtx4.RotateAt(-1.5 * ch_Teki1_1_Rt1_2(Icnt), New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 30 - 45 - 1.4 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 10 * 2.5 + 20, ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 156))
                            ' g4 is created after mtx4 is ready, and the transform is set before
                            ' the arm is drawn.
                            g4 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g4.Transform = mtx4
                            ' The fan is turned by Rt1_2, not Rt1_10, so it opens as the unit
                            ' spreads. At Rt1_2 = 10 this copy swings -15 degrees, and the later
                            ' copies at 0, +15 and +30 degrees each paint over the one before.
                            g4.DrawImage(PicSt4_Sfs1_4.Image, CInt(ch_Teki1_1_Px(Icnt) - 30 - 45 - 1.4 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 10 * 2.5), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 156, 40, 220)

                            ' This copy goes through g, which has no transform, so it gives the
                            ' unrotated middle of the fan.
                            g.DrawImage(PicSt4_Sfs1_4.Image, CInt(ch_Teki1_1_Px(Icnt) - 30 - 45 - 1.4 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 10 * 2.5), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 156, 40, 220)

                            'タコ左下の腕1
                            Dim g1 As System.Drawing.Graphics
                            ' This copy is the mirror of mtx4's copy about the unrotated one.
                            Dim mtx1 As New System.Drawing.Drawing2D.Matrix

                            ' The pivot is the same as mtx4's, so all the left copies hang from
                            ' one point.
                            mtx1.RotateAt(1.5 * ch_Teki1_1_Rt1_2(Icnt), New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 30 - 45 - 1.4 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 10 * 2.5 + 20, ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 156))
                            g1 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g1.Transform = mtx1
                            ' The draw rectangle is identical to mtx4's. Only the transform
                            ' separates the copies.
                            g1.DrawImage(PicSt4_Sfs1_4.Image, CInt(ch_Teki1_1_Px(Icnt) - 30 - 45 - 1.4 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 10 * 2.5), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 156, 40, 220)


                            ' The outermost copy turns twice as far, 3 * Rt1_2. At Rt1_2 = 0 all
                            ' four copies coincide with the unrotated one.
                            Dim g6 As System.Drawing.Graphics
                            Dim mtx6 As New System.Drawing.Drawing2D.Matrix

                            ''Martix辺
                            ''Martix辺
                            mtx6.RotateAt(3 * ch_Teki1_1_Rt1_2(Icnt), New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 30 - 45 - 1.4 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 10 * 2.5 + 20, ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 156))
                            ' g6 draws only this outermost copy, so it lands on top of the other
                            ' three left copies.
                            g6 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g6.Transform = mtx6
                            ' The rectangle is again the same 40x220 at the left pivot.
                            g6.DrawImage(PicSt4_Sfs1_4.Image, CInt(ch_Teki1_1_Px(Icnt) - 30 - 45 - 1.4 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 10 * 2.5), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 156, 40, 220)

                            'タコ右下の腕2
                            Dim g2 As System.Drawing.Graphics
                            ' The right fan's pivot is Px + 60 + 1.4 * Rt1_2 + 4.8 * Rt1_3, and
                            ' the left one is Px - 30 minus the same terms, so the two fans mirror
                            ' about x = Px + 15.
                            Dim mtx2 As New System.Drawing.Drawing2D.Matrix

                            'ビームガン                  右下銃
                            '',2.右下の腕の丸


                            mtx2.RotateAt(1.5 * ch_Teki1_1_Rt1_2(Icnt), New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 30 + 45 + 1.4 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 10 * 2.5 + 20, ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 156))
                            ' g2 gets mtx2 before its single arm draw.
                            g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx2
                            ' The right arm fan mirrors the left one: +1.5, 0, -1.5 and -3 times
                            ' Rt1_2, drawn in that order.
                            g2.DrawImage(PicSt4_Sfs1_4.Image, CInt(ch_Teki1_1_Px(Icnt) - 30 + 45 + 1.4 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 10 * 2.5), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 156, 40, 220)

                            ' This draw goes through g, which has no transform, so it gives the
                            ' unrotated middle of the right fan.
                            g.DrawImage(PicSt4_Sfs1_4.Image, CInt(ch_Teki1_1_Px(Icnt) - 30 + 45 + 1.4 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 10 * 2.5), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 156, 40, 220)

                            'タコ右下の腕1
                            Dim g3 As System.Drawing.Graphics
                            ' mtx3 carries the -1.5 * Rt1_2 copy of the right fan.
                            Dim mtx3 As New System.Drawing.Drawing2D.Matrix

                            ' The pivot matches mtx2's, so the right copies all hang from one
                            ' point.
                            mtx3.RotateAt(-1.5 * ch_Teki1_1_Rt1_2(Icnt), New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 30 + 45 + 1.4 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 10 * 2.5 + 20, ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 156))
                            g3 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g3.Transform = mtx3
                            ' At Rt1_2 = 10 this copy sits at -15 degrees.
                            g3.DrawImage(PicSt4_Sfs1_4.Image, CInt(ch_Teki1_1_Px(Icnt) - 30 + 45 + 1.4 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 10 * 2.5), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 156, 40, 220)

                            ''Martix辺
                            ''Martix辺
                            Dim g5 As System.Drawing.Graphics
                            ' This is the outermost right copy, at -3 * Rt1_2, the mirror of mtx6.
                            Dim mtx5 As New System.Drawing.Drawing2D.Matrix
                            mtx5.RotateAt(-3 * ch_Teki1_1_Rt1_2(Icnt), New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 30 + 45 + 1.4 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 10 * 2.5 + 20, ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 156))
                            g5 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g5.Transform = mtx5
                            ' It is drawn last in the right fan, so it covers the other right
                            ' copies.
                            g5.DrawImage(PicSt4_Sfs1_4.Image, CInt(ch_Teki1_1_Px(Icnt) - 30 + 45 + 1.4 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 10 * 2.5), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 156, 40, 220)

                            'タコ左下の腕3
                            g.DrawImage(PicSt4_Sfs1_5.Image, CInt(ch_Teki1_1_Px(Icnt) - 33 - 48 - 1.4 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) - 24), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 - 173, 96, 228)

                            'タコ右下の腕3
                            g.DrawImage(PicSt4_Sfs1_6.Image, CInt(ch_Teki1_1_Px(Icnt) - 33 + 48 + 1.4 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 24), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 - 173, 96, 228)

                            ' These bodies are drawn after the arm fans and the side guns, so they
                            ' cover where the arms meet.
                            g.DrawImage(PicSt4_Sfs1_2.Image, CInt(ch_Teki1_1_Px(Icnt) - 30 - 45 - 1.4 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53, 90, 190)
                            ' The 90-wide bodies sit at Px - 75 - T and Px + 15 + T, where T = 1.4
                            ' * Rt1_2 + 4.8 * Rt1_3. Each is centred on its fan's pivot column,
                            ' 156 pixels above the pivot.
                            g.DrawImage(PicSt4_Sfs1_2.Image, CInt(ch_Teki1_1_Px(Icnt) - 30 + 45 + 1.4 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53, 90, 190)

                            'ビームガンバックブースター
                            g.DrawImage(PicSt4_Sfs1_3_Bkf00.Image, CInt(ch_Teki1_1_Px(Icnt) - 60 - 75 - 1.4 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_4(Icnt) + 33 + 42 - 4.2 * ch_Teki1_1_BkfCnt1_1(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 47 + 17 - 13 * ch_Teki1_1_BkfCnt1_1(Icnt), CInt(8.4 * ch_Teki1_1_BkfCnt1_1(Icnt)), 13 * ch_Teki1_1_BkfCnt1_1(Icnt))
                            ' The flame drawn just before is centred on the booster's middle
                            ' column, x + 75. It is CInt(8.4 * BkfCnt1_1) wide and 13 * BkfCnt1_1
                            ' tall, with the bottom fixed at the booster's top + 17. BkfCnt1_1 = 5
                            ' gives a 42x65 flame.
                            g.DrawImage(PicSt4_Sfs1_3.Image, CInt(ch_Teki1_1_Px(Icnt) - 60 - 75 - 1.4 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_4(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 47, 150, 90)
                            ' The right booster adds the same spread, now including 4.8 * Rt1_4,
                            ' so it mirrors the left one about Px + 15.
                            g.DrawImage(PicSt4_Sfs1_3_Bkf00.Image, CInt(ch_Teki1_1_Px(Icnt) - 60 + 75 + 1.4 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_4(Icnt) + 33 + 42 - 4.2 * ch_Teki1_1_BkfCnt1_1(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 47 + 17 - 13 * ch_Teki1_1_BkfCnt1_1(Icnt), CInt(8.4 * ch_Teki1_1_BkfCnt1_1(Icnt)), 13 * ch_Teki1_1_BkfCnt1_1(Icnt))
                            ' The 150x90 booster body covers its flame's root.
                            g.DrawImage(PicSt4_Sfs1_3.Image, CInt(ch_Teki1_1_Px(Icnt) - 60 + 75 + 1.4 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_4(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 47, 150, 90)

                            'タコ左右の腕ノ丸
                            Dim g7 As System.Drawing.Graphics
                            ' Each booster carries a disc that spins on its own matrix.
                            Dim mtx7 As New System.Drawing.Drawing2D.Matrix

                            ' The pivot is the disc's centre: x + 40 + 35 on the booster, which is
                            ' also the booster's middle column, and 25 below the disc's top, half
                            ' its 50-pixel height.
                            mtx7.RotateAt(1.5 * ch_Teki1_1_Rt1_10(Icnt), New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 60 - 75 - 1.4 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_4(Icnt) + 40 + 35, ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 47 + 27 + 25))
                            g7 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g7.Transform = mtx7
                            ' The 70x50 disc is drawn through g7, so Rt1_10 = 10 turns it 15
                            ' degrees.
                            g7.DrawImage(PicSt4_Sfs1_7.Image, CInt(ch_Teki1_1_Px(Icnt) - 60 - 75 - 1.4 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_4(Icnt) + 40), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 47 + 27, 70, 50)

                            ' The leg jitters only while Py is inside the band. Both branches draw
                            ' through g7, so the leg turns with the disc either way.
                            If ch_Teki1_1_Py(Icnt) >= 80 And ch_Teki1_1_Py(Icnt) <= B720 - 100 Then
                                ' The 36-wide leg starts at the disc's x + 17, so it is centred
                                ' under the pivot. Its top is 38 pixels below the disc's top.
                                g7.DrawImage(PicSt4_Sfs1_8.Image, CInt(ch_Teki1_1_Px(Icnt) - 60 - 75 - 1.4 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_4(Icnt) + 40 + 17), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 47 + 27 + 38 - Rnd.Next(12), 36, 66)
                            Else
                                ' At rest the leg keeps the + 38 offset.
                                g7.DrawImage(PicSt4_Sfs1_8.Image, CInt(ch_Teki1_1_Px(Icnt) - 60 - 75 - 1.4 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 4.8 * ch_Teki1_1_Rt1_4(Icnt) + 40 + 17), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 47 + 27 + 38, 36, 66)
                            End If

                            ' The right disc needs its own matrix for its opposite angle.
                            Dim g8 As System.Drawing.Graphics
                            Dim mtx8 As New System.Drawing.Drawing2D.Matrix

                            ' The right pivot mirrors the left one about Px + 15 and uses -1.5 *
                            ' Rt1_10.
                            mtx8.RotateAt(-1.5 * ch_Teki1_1_Rt1_10(Icnt), New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 60 + 75 + 1.4 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_4(Icnt) + 40 + 35, ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 47 + 27 + 25))
                            g8 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g8.Transform = mtx8
                            ' The disc sits at the right booster's x + 40.
                            g8.DrawImage(PicSt4_Sfs1_7.Image, CInt(ch_Teki1_1_Px(Icnt) - 60 + 75 + 1.4 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_4(Icnt) + 40), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 47 + 27, 70, 50)

                            If ch_Teki1_1_Py(Icnt) >= 80 And ch_Teki1_1_Py(Icnt) <= B720 - 100 Then
                                ' The right leg draws its own random lift.
                                g8.DrawImage(PicSt4_Sfs1_8.Image, CInt(ch_Teki1_1_Px(Icnt) - 60 + 75 + 1.4 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_4(Icnt) + 40 + 17), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 47 + 27 + 38 - Rnd.Next(12), 36, 66)
                            Else
                                ' This is the right leg's rest position.
                                g8.DrawImage(PicSt4_Sfs1_8.Image, CInt(ch_Teki1_1_Px(Icnt) - 60 + 75 + 1.4 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 4.8 * ch_Teki1_1_Rt1_4(Icnt) + 40 + 17), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 + 47 + 27 + 38, 36, 66)
                            End If

                            'ブースター
                            g.DrawImage(PicSt4_Sfs1_2_Bkf00.Image, CInt(ch_Teki1_1_Px(Icnt) - 30 - 45 - 1 * ch_Teki1_1_Rt1_2(Icnt) + 14 + 31 - 3.1 * ch_Teki1_1_BkfCnt1_1(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 - 96 + 32 - 17 * ch_Teki1_1_BkfCnt1_1(Icnt), CInt(6.2 * ch_Teki1_1_BkfCnt1_1(Icnt)), 17 * ch_Teki1_1_BkfCnt1_1(Icnt))
                            ' This upper body, with its top at Py - 197, spreads by Rt1_2 alone,
                            ' so it moves less than the lower parts. Its flame was drawn just
                            ' before, CInt(6.2 * BkfCnt1_1) wide and centred on the body's x + 45,
                            ' with the bottom at the body's top + 32.
                            g.DrawImage(PicSt4_Sfs1_2.Image, ch_Teki1_1_Px(Icnt) - 30 - 45 - 1 * ch_Teki1_1_Rt1_2(Icnt), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 - 96, 90, 190)
                            ' The right flame mirrors the left one. BkfCnt1_1 = 5 makes it 31x85.
                            g.DrawImage(PicSt4_Sfs1_2_Bkf00.Image, CInt(ch_Teki1_1_Px(Icnt) - 30 + 45 + 1 * ch_Teki1_1_Rt1_2(Icnt) + 14 + 31 - 3.1 * ch_Teki1_1_BkfCnt1_1(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 - 96 + 32 - 17 * ch_Teki1_1_BkfCnt1_1(Icnt), CInt(6.2 * ch_Teki1_1_BkfCnt1_1(Icnt)), 17 * ch_Teki1_1_BkfCnt1_1(Icnt))
                            ' The right body is drawn after its flame so it covers the flame's
                            ' base.
                            g.DrawImage(PicSt4_Sfs1_2.Image, ch_Teki1_1_Px(Icnt) - 30 + 45 + 1 * ch_Teki1_1_Rt1_2(Icnt), ch_Teki1_1_Py(Icnt) - 20 - 28 - 53 - 96, 90, 190)
                            ' g is released only here because it drew the unrotated fan copies,
                            ' bodies and boosters in between the turned Graphics.
                            g.Dispose()
                            ' All eight turned Graphics are released after g.
                            g1.Dispose()
                            g2.Dispose()
                            g3.Dispose()
                            g4.Dispose()
                            g5.Dispose()
                            g6.Dispose()
                            g7.Dispose()
                            g8.Dispose()
                            ' The matrices are released after every Graphics that used them.
                            mtx1.Dispose()
                            mtx2.Dispose()
                            mtx3.Dispose()
                            mtx4.Dispose()
                            mtx5.Dispose()
                            mtx6.Dispose()
                            mtx7.Dispose()
                            mtx8.Dispose()
                        End If

                        ' Parts are drawn back to front: cylinders, body, legs, guns, then flames
                        ' and the guns that cover them. Reordering them changes which part hides
                        ' which.
                        If Icnt = 26 Then
                            ' Slot 26 runs Kaihei2_6 and then Kaihei9_10 before its first draw.
                            Teki1_1_Kaihei2_6(Icnt)
                            Teki1_1_Kaihei9_10(Icnt)

                            'エレベーター停止中パート
                            'エレベーター　左側シリンダー
                            Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            ' The 80x160 cylinders sit at Px - 65 - 0.3 * Rt1_2 and Px + 15 + 0.3
                            ' * Rt1_2, mirrored about Px + 15.
                            g.DrawImage(PicSt4_Sfs2_1.Image, CInt(ch_Teki1_1_Px(Icnt) - 25 - 40 - 1 * 0.3 * ch_Teki1_1_Rt1_2(Icnt)), ch_Teki1_1_Py(Icnt) - 20 + 16, 80, 160)

                            'エレベーター　右側シリンダー
                            g.DrawImage(PicSt4_Sfs2_1.Image, CInt(ch_Teki1_1_Px(Icnt) - 25 + 40 + 1 * 0.3 * ch_Teki1_1_Rt1_2(Icnt)), ch_Teki1_1_Py(Icnt) - 20 + 16, 80, 160)

                            'シリンダー後ろのバック
                            g.DrawImage(PicSt4_Sfs2_0_Bkf00.Image, ch_Teki1_1_Px(Icnt) + 9, ch_Teki1_1_Py(Icnt) - 20 + 13 - 7 * ch_Teki1_1_BkfCnt1_1(Icnt), 12, 7 * ch_Teki1_1_BkfCnt1_1(Icnt))

                            'シリンダー前の本体
                            g.DrawImage(PicSt4_HouTuno0_0.Image, ch_Teki1_1_Px(Icnt) - 20, ch_Teki1_1_Py(Icnt) - 20, 70, 70)

                            'ビームガンの脚1
                            g.DrawImage(PicSt4_HouTuno0_0.Image, CInt(ch_Teki1_1_Px(Icnt) - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 34, 70, 70)
                            ' The legs sit at Py - 54, 2 pixels higher than in slots 20-24, and
                            ' spread by 0.9 * Rt1_2.
                            g.DrawImage(PicSt4_HouTuno0_0.Image, CInt(ch_Teki1_1_Px(Icnt) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 34, 70, 70)

                            'ビームガン                  左下銃
                            g.DrawImage(PicSt4_Sfs2_6.Image, CInt(ch_Teki1_1_Px(Icnt) - 36 - 51 - 0.9 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.8 * ch_Teki1_1_Rt1_3(Icnt) - 33), ch_Teki1_1_Py(Icnt) - 20 - 34 - 61 + 99, 102, 246)

                            'ビームガン                  右下銃
                            g.DrawImage(PicSt4_Sfs2_7.Image, CInt(ch_Teki1_1_Px(Icnt) - 36 + 51 + 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.8 * ch_Teki1_1_Rt1_3(Icnt) + 33), ch_Teki1_1_Py(Icnt) - 20 - 34 - 61 + 99, 102, 246)

                            ' The 80-wide Sfs2_2 guns spread by 0.9 * Rt1_2 + 3.8 * Rt1_3. They
                            ' are drawn after the lower guns Sfs2_6 and Sfs2_7, so they cover them
                            ' where they overlap.
                            g.DrawImage(PicSt4_Sfs2_2.Image, CInt(ch_Teki1_1_Px(Icnt) - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.8 * ch_Teki1_1_Rt1_3(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 34 - 61, 80, 160)
                            g.DrawImage(PicSt4_Sfs2_2.Image, CInt(ch_Teki1_1_Px(Icnt) - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.8 * ch_Teki1_1_Rt1_3(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 34 - 61, 80, 160)

                            'ビームガン上下ブースター後ろから x-MartixBackCnt
                            g.DrawImage(PicSt4_Sfs2_3_Bkf00.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 - 50 - 0.9 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.8 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 6.6 * ch_Teki1_1_Rt1_4(Icnt) + 40), ch_Teki1_1_Py(Icnt) - 20 - 34 - 61 - 66 + 52 - 16 * ch_Teki1_1_BkfCnt1_1(Icnt), 20, 16 * ch_Teki1_1_BkfCnt1_1(Icnt))
                            ' The flame drawn before each 100x270 booster is 20 wide at the
                            ' booster's x + 40, which centres it. Its bottom is fixed at the
                            ' booster's top + 52 and its height is 16 * BkfCnt1_1, so BkfCnt1_1 =
                            ' 5 gives an 80-pixel flame.
                            g.DrawImage(PicSt4_Sfs2_3.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 - 50 - 0.9 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.8 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 6.6 * ch_Teki1_1_Rt1_4(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 34 - 61 - 66, 100, 270)

                            'xBtn-3
                            g.DrawImage(PicSt4_Sfs2_3_Bkf00.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 + 50 + 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.8 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 6.6 * ch_Teki1_1_Rt1_4(Icnt) + 40), ch_Teki1_1_Py(Icnt) - 20 - 34 - 61 - 66 + 52 - 16 * ch_Teki1_1_BkfCnt1_1(Icnt), 20, 16 * ch_Teki1_1_BkfCnt1_1(Icnt))
                            ' The right booster adds 6.6 * Rt1_4 on top of the gun spread,
                            ' mirroring the left one.
                            g.DrawImage(PicSt4_Sfs2_3.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 + 50 + 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.8 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 6.6 * ch_Teki1_1_Rt1_4(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 34 - 61 - 66, 100, 270)

                            'タコ左下の腕1
                            Dim g1 As System.Drawing.Graphics
                            ' This disc uses its own matrix, so it can turn while the boosters
                            ' stay upright.
                            Dim mtx1 As New System.Drawing.Drawing2D.Matrix

                            ' The pivot is the disc's centre, at the booster's x + 50 and 124
                            ' below the booster's top. The disc turns by 1.5 * Rt1_10.
                            mtx1.RotateAt(1.5 * ch_Teki1_1_Rt1_10(Icnt), New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 35 - 50 - 0.9 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.8 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 6.6 * ch_Teki1_1_Rt1_4(Icnt) + 15 + 35, ch_Teki1_1_Py(Icnt) - 20 - 34 - 61 - 66 + 89 + 35))
                            g1 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g1.Transform = mtx1
                            ' The 70x70 disc sits at the booster's x + 15, so it is centred on the
                            ' booster's middle column.
                            g1.DrawImage(PicSt4_Sfs2_8.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 - 50 - 0.9 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.8 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 6.6 * ch_Teki1_1_Rt1_4(Icnt) + 15), ch_Teki1_1_Py(Icnt) - 20 - 34 - 61 - 66 + 89, 70, 70)


                            ' The leg jitters only inside the Py band.
                            If ch_Teki1_1_Py(Icnt) >= 80 And ch_Teki1_1_Py(Icnt) <= B720 - 100 Then
                                ' The 50-wide leg starts at the disc's x + 10, centred under the
                                ' pivot, with its top 52 below the disc's top.
                                g1.DrawImage(PicSt4_Sfs2_9.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 - 50 - 0.9 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.8 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 6.6 * ch_Teki1_1_Rt1_4(Icnt) + 15 + 10), ch_Teki1_1_Py(Icnt) - 20 - 34 - 61 - 66 + 89 + 52 - Rnd.Next(12), 50, 72)
                            Else
                                ' This is the rest pose, still turned with the disc.
                                g1.DrawImage(PicSt4_Sfs2_9.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 - 50 - 0.9 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.8 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 6.6 * ch_Teki1_1_Rt1_4(Icnt) + 15 + 10), ch_Teki1_1_Py(Icnt) - 20 - 34 - 61 - 66 + 89 + 52, 50, 72)
                            End If
                            ' The left disc's Graphics is released before the right disc's is
                            ' made.
                            g1.Dispose()
                            mtx1.Dispose()

                            Dim g2 As System.Drawing.Graphics
                            Dim mtx2 As New System.Drawing.Drawing2D.Matrix

                            ' The right disc turns by -1.5 * Rt1_10 about its own centre,
                            ' mirroring the left one.
                            mtx2.RotateAt(-1.5 * ch_Teki1_1_Rt1_10(Icnt), New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 35 + 50 + 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.8 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 6.6 * ch_Teki1_1_Rt1_4(Icnt) + 15 + 35, ch_Teki1_1_Py(Icnt) - 20 - 34 - 61 - 66 + 89 + 35))
                            g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx2
                            ' It sits at the right booster's x + 15.
                            g2.DrawImage(PicSt4_Sfs2_8.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 + 50 + 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.8 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 6.6 * ch_Teki1_1_Rt1_4(Icnt) + 15), ch_Teki1_1_Py(Icnt) - 20 - 34 - 61 - 66 + 89, 70, 70)

                            If ch_Teki1_1_Py(Icnt) >= 80 And ch_Teki1_1_Py(Icnt) <= B720 - 100 Then
                                ' The right leg makes its own random lift.
                                g2.DrawImage(PicSt4_Sfs2_9.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 + 50 + 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.8 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 6.6 * ch_Teki1_1_Rt1_4(Icnt) + 15 + 10), ch_Teki1_1_Py(Icnt) - 20 - 34 - 61 - 66 + 89 + 52 - Rnd.Next(12), 50, 72)
                            Else
                                ' This is the right leg's rest pose.
                                g2.DrawImage(PicSt4_Sfs2_9.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 + 50 + 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.8 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 6.6 * ch_Teki1_1_Rt1_4(Icnt) + 15 + 10), ch_Teki1_1_Py(Icnt) - 20 - 34 - 61 - 66 + 89 + 52, 50, 72)
                            End If
                            ' This releases the last turned Graphics in slot 26.
                            g2.Dispose()
                            mtx2.Dispose()

                            'x-BtnBackより
                            'ビームガン上下ブースター後ろから x-MartixBackCnt
                            g.DrawImage(PicSt4_Sfs2_3_Bkf01.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 - 50 - 1 * 0.5 * ch_Teki1_1_Rt1_2(Icnt) + 30 + 20 - 2 * ch_Teki1_1_BkfCnt1_1(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 34 - 223 + 41 - 15 * ch_Teki1_1_BkfCnt1_1(Icnt), 4 * ch_Teki1_1_BkfCnt1_1(Icnt), 15 * ch_Teki1_1_BkfCnt1_1(Icnt))
                            ' These upper boosters, with their tops at Py - 277, spread by only
                            ' 0.5 * Rt1_2. The flame before each is 4 * BkfCnt1_1 wide at the
                            ' booster's x + 50 - 2 * BkfCnt1_1, so it stays centred as it widens.
                            ' BkfCnt1_1 = 4 gives a 16x60 flame.
                            g.DrawImage(PicSt4_Sfs2_3.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 - 50 - 1 * 0.5 * ch_Teki1_1_Rt1_2(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 34 - 223, 100, 270)
                            'xBtn-3
                            g.DrawImage(PicSt4_Sfs2_3_Bkf01.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 + 50 + 1 * 0.5 * ch_Teki1_1_Rt1_2(Icnt) + 30 + 20 - 2 * ch_Teki1_1_BkfCnt1_1(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 34 - 223 + 41 - 15 * ch_Teki1_1_BkfCnt1_1(Icnt), 4 * ch_Teki1_1_BkfCnt1_1(Icnt), 15 * ch_Teki1_1_BkfCnt1_1(Icnt))
                            ' The right booster sits at Px + 15 + 0.5 * Rt1_2 and mirrors the left
                            ' one.
                            g.DrawImage(PicSt4_Sfs2_3.Image, CInt(ch_Teki1_1_Px(Icnt) - 35 + 50 + 1 * 0.5 * ch_Teki1_1_Rt1_2(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 34 - 223, 100, 270)

                            '中央砲台
                            g.DrawImage(PicSt4_Sfs2_4.Image, CInt(ch_Teki1_1_Px(Icnt) - 30 - 45 - 1 * 0.9 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.8 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 6.6 * ch_Teki1_1_Rt1_4(Icnt) - 1 * 9 * ch_Teki1_1_Rt1_5(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 34 - 61 - 66 - 60, 90, 270)
                            ' The centre cannon's halves are two images, each 90 wide: the left at
                            ' Px - 75 - U and this right one at Px + 15 + U, where U = 0.9 * Rt1_2
                            ' + 3.8 * Rt1_3 + 6.6 * Rt1_4 + 9 * Rt1_5. Rt1_5 = 5 alone moves each
                            ' half 45 pixels out. They are drawn last, so they cover the boosters.
                            g.DrawImage(PicSt4_Sfs2_5.Image, CInt(ch_Teki1_1_Px(Icnt) - 30 + 45 + 1 * 0.9 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.8 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 6.6 * ch_Teki1_1_Rt1_4(Icnt) + 1 * 9 * ch_Teki1_1_Rt1_5(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 34 - 61 - 66 - 60, 90, 270)
                            ' g is released after the cannon, the last draw in slot 26.
                            g.Dispose()

                        End If

                        ' Parts are drawn back to front, with each booster flame painted just
                        ' before the booster image that covers it.
                        If Icnt = 27 Then
                            ' Slot 27 also updates first, so its spreads use this frame's values.
                            Teki1_1_Kaihei2_6(Icnt)
                            Teki1_1_Kaihei9_10(Icnt)

                            'エレベーター停止中パート
                            'エレベーター　左側シリンダー
                            Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            ' The 80x170 cylinders spread by 0.4 * Rt1_2 under CInt. Rt1_2 = 5
                            ' moves each one 2 pixels out.
                            g.DrawImage(PicSt4_Sfs3_1.Image, CInt(ch_Teki1_1_Px(Icnt) - 25 - 40 - 0.4 * ch_Teki1_1_Rt1_2(Icnt)), ch_Teki1_1_Py(Icnt) - 20 + 12, 80, 170)

                            'エレベーター　右側シリンダー
                            g.DrawImage(PicSt4_Sfs3_1.Image, CInt(ch_Teki1_1_Px(Icnt) - 25 + 40 + 0.4 * ch_Teki1_1_Rt1_2(Icnt)), ch_Teki1_1_Py(Icnt) - 20 + 12, 80, 170)

                            'シリンダー後ろのバック
                            g.DrawImage(PicSt4_Sfs3_0_Bkf00.Image, ch_Teki1_1_Px(Icnt) + 6, ch_Teki1_1_Py(Icnt) - 20 + 13 - 8 * ch_Teki1_1_BkfCnt1_1(Icnt), 18, 8 * ch_Teki1_1_BkfCnt1_1(Icnt))

                            'シリンダー前の本体
                            g.DrawImage(PicSt4_HouTuno0_0.Image, ch_Teki1_1_Px(Icnt) - 20, ch_Teki1_1_Py(Icnt) - 20, 70, 70)

                            'ビームガンの脚
                            ''こっち
                            g.DrawImage(PicSt4_HouTuno0_0.Image, ch_Teki1_1_Px(Icnt) - 20 - 35 - 1 * ch_Teki1_1_Rt1_2(Icnt), ch_Teki1_1_Py(Icnt) - 20 - 27, 70, 70)
                            ' The legs spread by Rt1_2 each side and sit at Py - 47.
                            g.DrawImage(PicSt4_HouTuno0_0.Image, ch_Teki1_1_Px(Icnt) - 20 + 35 + 1 * ch_Teki1_1_Rt1_2(Icnt), ch_Teki1_1_Py(Icnt) - 20 - 27, 70, 70)

                            '大砲　左側大砲　横のブースター6
                            ''キャノンターレット                   左下銃

                            g.DrawImage(PicSt4_Sfs3_5.Image, CInt(ch_Teki1_1_Px(Icnt) - 56 - 71 - 1 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 4.1 * ch_Teki1_1_Rt1_4(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 + 4, 142, 84)
                            ' The 142-wide side boosters sit at Px - 127 - V and Px + 15 + V,
                            ' where V = Rt1_2 + 3.9 * Rt1_3 + 4.1 * Rt1_4, so they mirror about Px
                            ' + 15.
                            g.DrawImage(PicSt4_Sfs3_6.Image, CInt(ch_Teki1_1_Px(Icnt) - 56 + 71 + 1 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 4.1 * ch_Teki1_1_Rt1_4(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 + 4, 142, 84)

                            '後ろのバック
                            g.DrawImage(PicSt4_Sfs3_2.Image, CInt(ch_Teki1_1_Px(Icnt) - 20 - 35 - 1 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43, 70, 140)
                            ' The Sfs3_2 pieces leave out the 4.1 * Rt1_4 term, so they spread
                            ' less than the side boosters.
                            g.DrawImage(PicSt4_Sfs3_2.Image, CInt(ch_Teki1_1_Px(Icnt) - 20 + 35 + 1 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43, 70, 140)

                            '大砲
                            g.DrawImage(PicSt4_Sfs3_3.Image, CInt(ch_Teki1_1_Px(Icnt) - 25 - 40 - 1 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 0.2 * ch_Teki1_1_Rt1_3(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 - 93, 80, 170)
                            ' The cannons spread by Rt1_2 + 0.2 * Rt1_3, so Rt1_3 = 5 moves them
                            ' only 1 pixel more, against 19.5 for the Sfs3_2 pieces.
                            g.DrawImage(PicSt4_Sfs3_3.Image, CInt(ch_Teki1_1_Px(Icnt) - 25 + 40 + 1 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 0.2 * ch_Teki1_1_Rt1_3(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 - 93, 80, 170)

                            'ターレット
                            '左側
                            g.DrawImage(PicSt4_Sfs3_8.Image, CInt(ch_Teki1_1_Px(Icnt) - 10 - 25 - 1 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 4.1 * ch_Teki1_1_Rt1_4(Icnt) - 50), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 + 4 - 60 + 77, 50, 260)

                            '右側
                            g.DrawImage(PicSt4_Sfs3_8.Image, CInt(ch_Teki1_1_Px(Icnt) - 10 + 25 + 1 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 4.1 * ch_Teki1_1_Rt1_4(Icnt) + 50), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 + 4 - 60 + 77, 50, 260)

                            '前ブースター
                            g.DrawImage(PicSt4_Sfs3_7_Bkf00.Image, CInt(ch_Teki1_1_Px(Icnt) - 40 - 55 - 1 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 4.1 * ch_Teki1_1_Rt1_4(Icnt) - 56 + 30 + 25 - 2.5 * ch_Teki1_1_BkfCnt1_1(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 + 4 - 60 + 26 - 13 * ch_Teki1_1_BkfCnt1_1(Icnt), 5 * ch_Teki1_1_BkfCnt1_1(Icnt), 13 * ch_Teki1_1_BkfCnt1_1(Icnt))
                            ' The flame before each front booster is centred on the booster's x +
                            ' 55, the middle of its 110 width. It is 5 * BkfCnt1_1 wide and 13 *
                            ' BkfCnt1_1 tall, with the bottom at the booster's top + 26.
                            g.DrawImage(PicSt4_Sfs3_7.Image, CInt(ch_Teki1_1_Px(Icnt) - 40 - 55 - 1 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 4.1 * ch_Teki1_1_Rt1_4(Icnt) - 56), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 + 4 - 60, 110, 160)
                            ' The right flame mirrors the left one about Px + 15.
                            g.DrawImage(PicSt4_Sfs3_7_Bkf00.Image, CInt(ch_Teki1_1_Px(Icnt) - 40 + 55 + 1 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 4.1 * ch_Teki1_1_Rt1_4(Icnt) + 56 + 30 + 25 - 2.5 * ch_Teki1_1_BkfCnt1_1(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 + 4 - 60 + 26 - 13 * ch_Teki1_1_BkfCnt1_1(Icnt), 5 * ch_Teki1_1_BkfCnt1_1(Icnt), 13 * ch_Teki1_1_BkfCnt1_1(Icnt))
                            ' The right booster at Px + 71 + V mirrors the left one at Px - 151 -
                            ' V.
                            g.DrawImage(PicSt4_Sfs3_7.Image, CInt(ch_Teki1_1_Px(Icnt) - 40 + 55 + 1 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 4.1 * ch_Teki1_1_Rt1_4(Icnt) + 56), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 + 4 - 60, 110, 160)

                            'タコの腕ノ丸
                            Dim g2 As System.Drawing.Graphics
                            ' The left disc turns on its own matrix.
                            Dim mtx2 As New System.Drawing.Drawing2D.Matrix

                            ' The pivot is the disc's centre, at the booster's x + 55, its middle
                            ' column, and 57 below the booster's top.
                            mtx2.RotateAt(1.5 * ch_Teki1_1_Rt1_10(Icnt), New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 40 - 55 - 1 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 4.1 * ch_Teki1_1_Rt1_4(Icnt) - 56 + 20 + 35, ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 + 4 - 60 + 22 + 35))
                            g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx2
                            ' The disc sits at the booster's x + 20, 70x70.
                            g2.DrawImage(PicSt4_Sfs3_9.Image, CInt(ch_Teki1_1_Px(Icnt) - 40 - 55 - 1 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 4.1 * ch_Teki1_1_Rt1_4(Icnt) - 56 + 20), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 + 4 - 60 + 22, 70, 70)

                            ' The leg is drawn through g2, so it turns with the disc. It jitters
                            ' only inside the Py band.
                            If ch_Teki1_1_Py(Icnt) >= 80 And ch_Teki1_1_Py(Icnt) <= B720 - 100 Then
                                ' The 48-wide leg starts at the disc's x + 11, centred under the
                                ' pivot, with its top 56 below the disc's top.
                                g2.DrawImage(PicSt4_Sfs3_10.Image, CInt(ch_Teki1_1_Px(Icnt) - 40 - 55 - 1 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 4.1 * ch_Teki1_1_Rt1_4(Icnt) - 56 + 20 + 11), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 + 4 - 60 + 22 + 56 - Rnd.Next(12), 48, 52)
                            Else
                                ' This is the rest pose inside the same turned frame.
                                g2.DrawImage(PicSt4_Sfs3_10.Image, CInt(ch_Teki1_1_Px(Icnt) - 40 - 55 - 1 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 4.1 * ch_Teki1_1_Rt1_4(Icnt) - 56 + 20 + 11), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 + 4 - 60 + 22 + 56, 48, 52)
                            End If
                            ' The left disc's Graphics is released before the right one is
                            ' created.
                            g2.Dispose()
                            mtx2.Dispose()

                            ' The right disc needs a separate matrix for its opposite angle.
                            Dim g1 As System.Drawing.Graphics
                            Dim mtx1 As New System.Drawing.Drawing2D.Matrix

                            ' The right pivot mirrors the left one about Px + 15 and uses -1.5 *
                            ' Rt1_10.
                            mtx1.RotateAt(-1.5 * ch_Teki1_1_Rt1_10(Icnt), New System.Drawing.Point(ch_Teki1_1_Px(Icnt) - 40 + 55 + 1 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 4.1 * ch_Teki1_1_Rt1_4(Icnt) + 56 + 20 + 35, ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 + 4 - 60 + 22 + 35))
                            g1 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g1.Transform = mtx1
                            ' The disc sits at the right booster's x + 20.
                            g1.DrawImage(PicSt4_Sfs3_9.Image, CInt(ch_Teki1_1_Px(Icnt) - 40 + 55 + 1 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 4.1 * ch_Teki1_1_Rt1_4(Icnt) + 56 + 20), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 + 4 - 60 + 22, 70, 70)

                            If ch_Teki1_1_Py(Icnt) >= 80 And ch_Teki1_1_Py(Icnt) <= B720 - 100 Then
                                ' The right leg makes its own random lift.
                                g1.DrawImage(PicSt4_Sfs3_10.Image, CInt(ch_Teki1_1_Px(Icnt) - 40 + 55 + 1 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 4.1 * ch_Teki1_1_Rt1_4(Icnt) + 56 + 20 + 11), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 + 4 - 60 + 22 + 56 - Rnd.Next(12), 48, 52)
                            Else
                                ' This is the right leg's rest pose.
                                g1.DrawImage(PicSt4_Sfs3_10.Image, CInt(ch_Teki1_1_Px(Icnt) - 40 + 55 + 1 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 3.9 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 4.1 * ch_Teki1_1_Rt1_4(Icnt) + 56 + 20 + 11), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 + 4 - 60 + 22 + 56, 48, 52)
                            End If
                            ' Only g remains open after this.
                            g1.Dispose()
                            mtx1.Dispose()

                            '前ブースター後ろ
                            g.DrawImage(PicSt4_Sfs3_4_Bkf00.Image, CInt(ch_Teki1_1_Px(Icnt) - 55 - 70 - 1 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 0.2 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 2.3 * ch_Teki1_1_Rt1_4(Icnt) + 61), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 - 93 - 125 + 27 - 9 * ch_Teki1_1_BkfCnt1_1(Icnt), 18, 9 * ch_Teki1_1_BkfCnt1_1(Icnt))
                            ' The top boosters spread by Rt1_2 + 0.2 * Rt1_3 + 2.3 * Rt1_4, with
                            ' their tops at Py - 308.
                            g.DrawImage(PicSt4_Sfs3_4.Image, CInt(ch_Teki1_1_Px(Icnt) - 55 - 70 - 1 * ch_Teki1_1_Rt1_2(Icnt) - 1 * 0.2 * ch_Teki1_1_Rt1_3(Icnt) - 1 * 2.3 * ch_Teki1_1_Rt1_4(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 - 93 - 125, 140, 220)
                            ' The right flame mirrors the left one.
                            g.DrawImage(PicSt4_Sfs3_4_Bkf00.Image, CInt(ch_Teki1_1_Px(Icnt) - 55 + 70 + 1 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 0.2 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 2.3 * ch_Teki1_1_Rt1_4(Icnt) + 61), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 - 93 - 125 + 27 - 9 * ch_Teki1_1_BkfCnt1_1(Icnt), 18, 9 * ch_Teki1_1_BkfCnt1_1(Icnt))
                            ' The right booster mirrors the left one about Px + 15.
                            g.DrawImage(PicSt4_Sfs3_4.Image, CInt(ch_Teki1_1_Px(Icnt) - 55 + 70 + 1 * ch_Teki1_1_Rt1_2(Icnt) + 1 * 0.2 * ch_Teki1_1_Rt1_3(Icnt) + 1 * 2.3 * ch_Teki1_1_Rt1_4(Icnt)), ch_Teki1_1_Py(Icnt) - 20 - 27 - 43 - 93 - 125, 140, 220)
                            ' g is released after the last draw of slot 27.
                            g.Dispose()

                        End If

                        ' The small turrets draw two flames, then the body, then the leg, with a
                        ' cover plate last on top of the body. Slots 28-32 use the plate from
                        ' PicSt4_HouTuno1_2.
                        If Icnt >= 28 And Icnt <= 32 Then

                            ' Slots 28-55 share this turret layout and, unlike slots 5-27 and 56,
                            ' call no update routine before drawing.
                            Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)

                            ' Both flames keep their bottom edges fixed (Py + 8 and Py - 6) and
                            ' grow upward with BkfCnt1_1. They are drawn before the body so that
                            ' it covers them.
                            g.DrawImage(PicSt4_HouTuno1_0_Bkf00.Image, ch_Teki1_1_Px(Icnt) + 8, ch_Teki1_1_Py(Icnt) - 15 + 23 - 8 * ch_Teki1_1_BkfCnt1_1(Icnt), 14, 8 * ch_Teki1_1_BkfCnt1_1(Icnt))

                            ' The 38-wide second flame spans Px - 4 to Px + 34, centred on Px + 15
                            ' like the 14-wide first one. At BkfCnt1_1 = 4 it is 44 tall, from Py
                            ' - 50 to Py - 6.
                            g.DrawImage(PicSt4_HouTuno1_0_Bkf01.Image, ch_Teki1_1_Px(Icnt) - 4, ch_Teki1_1_Py(Icnt) - 15 + 9 - 11 * ch_Teki1_1_BkfCnt1_1(Icnt), 38, 11 * ch_Teki1_1_BkfCnt1_1(Icnt))

                            ' The 60x60 body spans Px - 15 to Px + 45 and Py - 15 to Py + 45. Its
                            ' centre, (Px + 15, Py + 15), is the column the flames and the leg
                            ' line up on.
                            g.DrawImage(PicSt4_HouTuno1_0.Image, ch_Teki1_1_Px(Icnt) - 15, ch_Teki1_1_Py(Icnt) - 15, 60, 60)

                            ' The leg jitters only while Py is inside the band, as for the other
                            ' units.
                            If ch_Teki1_1_Py(Icnt) >= 80 And ch_Teki1_1_Py(Icnt) <= B720 - 100 Then
                                ' The 42-wide leg starts at Px - 6, so it is centred on Px + 15.
                                ' Its top at Py + 35 lies 10 pixels inside the body, and a lift of
                                ' 11 raises it to Py + 24.
                                g.DrawImage(PicSt4_HouTuno1_1.Image, ch_Teki1_1_Px(Icnt) - 6, ch_Teki1_1_Py(Icnt) - 15 + 50 - Rnd.Next(12), 42, 106)
                            Else
                                ' Outside the band the leg rests with its top at Py + 35.
                                g.DrawImage(PicSt4_HouTuno1_1.Image, ch_Teki1_1_Px(Icnt) - 6, ch_Teki1_1_Py(Icnt) - 15 + 50, 42, 106)
                            End If

                            ' The plate is drawn last so it lies over the body and the leg.
                            g.DrawImage(PicSt4_HouTuno1_2.Image, ch_Teki1_1_Px(Icnt) - 40, ch_Teki1_1_Py(Icnt) - 15 - 20, 110, 34)
                            ' One Graphics drew every part of this turret, so a single Dispose
                            ' finishes it.
                            g.Dispose()
                        End If

                        ' This is the same turret as slots 28-32, with the cover plate from
                        ' PicSt4_HouTuno1_3 drawn 12 pixels lower.
                        If Icnt >= 33 And Icnt <= 41 Then

                            ' This is the same single untransformed Graphics as for slots 28-32.
                            Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)

                            ' The flames, body and leg below match slots 28-32 draw for draw. Only
                            ' the plate differs.
                            g.DrawImage(PicSt4_HouTuno1_0_Bkf00.Image, ch_Teki1_1_Px(Icnt) + 8, ch_Teki1_1_Py(Icnt) - 15 + 23 - 8 * ch_Teki1_1_BkfCnt1_1(Icnt), 14, 8 * ch_Teki1_1_BkfCnt1_1(Icnt))

                            ' The second flame keeps its bottom at Py - 6.
                            g.DrawImage(PicSt4_HouTuno1_0_Bkf01.Image, ch_Teki1_1_Px(Icnt) - 4, ch_Teki1_1_Py(Icnt) - 15 + 9 - 11 * ch_Teki1_1_BkfCnt1_1(Icnt), 38, 11 * ch_Teki1_1_BkfCnt1_1(Icnt))

                            ' The body is centred on (Px + 15, Py + 15).
                            g.DrawImage(PicSt4_HouTuno1_0.Image, ch_Teki1_1_Px(Icnt) - 15, ch_Teki1_1_Py(Icnt) - 15, 60, 60)

                            ' The same Py band decides the jitter here.
                            If ch_Teki1_1_Py(Icnt) >= 80 And ch_Teki1_1_Py(Icnt) <= B720 - 100 Then
                                ' The lift is 0 to 11 pixels.
                                g.DrawImage(PicSt4_HouTuno1_1.Image, ch_Teki1_1_Px(Icnt) - 6, ch_Teki1_1_Py(Icnt) - 15 + 50 - Rnd.Next(12), 42, 106)
                            Else
                                ' This is the rest position.
                                g.DrawImage(PicSt4_HouTuno1_1.Image, ch_Teki1_1_Px(Icnt) - 6, ch_Teki1_1_Py(Icnt) - 15 + 50, 42, 106)
                            End If

                            ' The plate's top is at Py - 23, 12 pixels lower than the Py - 35 used
                            ' for slots 28-32. It still spans Px - 40 to Px + 70.
                            g.DrawImage(PicSt4_HouTuno1_3.Image, ch_Teki1_1_Px(Icnt) - 40, ch_Teki1_1_Py(Icnt) - 15 - 8, 110, 34)
                            ' Releasing g ends this slot.
                            g.Dispose()
                        End If

                        ' This is the same turret again, with the wider 134x38 plate from
                        ' PicSt4_HouTuno1_4.
                        If Icnt >= 42 And Icnt <= 46 Then

                            ' This is again one Graphics with no transform for the whole turret.
                            Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)

                            ' The first flame's bottom is fixed at Py + 8.
                            g.DrawImage(PicSt4_HouTuno1_0_Bkf00.Image, ch_Teki1_1_Px(Icnt) + 8, ch_Teki1_1_Py(Icnt) - 15 + 23 - 8 * ch_Teki1_1_BkfCnt1_1(Icnt), 14, 8 * ch_Teki1_1_BkfCnt1_1(Icnt))

                            ' The second flame's bottom is fixed at Py - 6.
                            g.DrawImage(PicSt4_HouTuno1_0_Bkf01.Image, ch_Teki1_1_Px(Icnt) - 4, ch_Teki1_1_Py(Icnt) - 15 + 9 - 11 * ch_Teki1_1_BkfCnt1_1(Icnt), 38, 11 * ch_Teki1_1_BkfCnt1_1(Icnt))

                            ' The body covers both flames.
                            g.DrawImage(PicSt4_HouTuno1_0.Image, ch_Teki1_1_Px(Icnt) - 15, ch_Teki1_1_Py(Icnt) - 15, 60, 60)

                            ' This is the same jitter band.
                            If ch_Teki1_1_Py(Icnt) >= 80 And ch_Teki1_1_Py(Icnt) <= B720 - 100 Then
                                ' The leg lifts by 0 to 11 pixels.
                                g.DrawImage(PicSt4_HouTuno1_1.Image, ch_Teki1_1_Px(Icnt) - 6, ch_Teki1_1_Py(Icnt) - 15 + 50 - Rnd.Next(12), 42, 106)
                            Else
                                ' This is the rest leg.
                                g.DrawImage(PicSt4_HouTuno1_1.Image, ch_Teki1_1_Px(Icnt) - 6, ch_Teki1_1_Py(Icnt) - 15 + 50, 42, 106)
                            End If

                            ' At 134 wide from Px - 52 the plate spans to Px + 82, so its centre
                            ' is Px + 15, the same centre as the 110-wide plates at Px - 40.
                            g.DrawImage(PicSt4_HouTuno1_4.Image, ch_Teki1_1_Px(Icnt) - 52, ch_Teki1_1_Py(Icnt) - 15 - 20, 134, 38)
                            ' This releases the Graphics for slots 42-46.
                            g.Dispose()
                        End If

                        ' Slots 47-55 draw the same turret as slots 28-46 and then add all three
                        ' plates.
                        If Icnt >= 47 And Icnt <= 55 Then

                            ' The flames, body, leg and plates below all go through this one
                            ' Graphics.
                            Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)

                            ' The first flame is 14 wide at Px + 8.
                            g.DrawImage(PicSt4_HouTuno1_0_Bkf00.Image, ch_Teki1_1_Px(Icnt) + 8, ch_Teki1_1_Py(Icnt) - 15 + 23 - 8 * ch_Teki1_1_BkfCnt1_1(Icnt), 14, 8 * ch_Teki1_1_BkfCnt1_1(Icnt))

                            ' The second flame is 38 wide at Px - 4.
                            g.DrawImage(PicSt4_HouTuno1_0_Bkf01.Image, ch_Teki1_1_Px(Icnt) - 4, ch_Teki1_1_Py(Icnt) - 15 + 9 - 11 * ch_Teki1_1_BkfCnt1_1(Icnt), 38, 11 * ch_Teki1_1_BkfCnt1_1(Icnt))

                            ' The body is drawn after both flames.
                            g.DrawImage(PicSt4_HouTuno1_0.Image, ch_Teki1_1_Px(Icnt) - 15, ch_Teki1_1_Py(Icnt) - 15, 60, 60)

                            ' This is the same Py band.
                            If ch_Teki1_1_Py(Icnt) >= 80 And ch_Teki1_1_Py(Icnt) <= B720 - 100 Then
                                ' The leg jitters.
                                g.DrawImage(PicSt4_HouTuno1_1.Image, ch_Teki1_1_Px(Icnt) - 6, ch_Teki1_1_Py(Icnt) - 15 + 50 - Rnd.Next(12), 42, 106)
                            Else
                                ' The leg rests.
                                g.DrawImage(PicSt4_HouTuno1_1.Image, ch_Teki1_1_Px(Icnt) - 6, ch_Teki1_1_Py(Icnt) - 15 + 50, 42, 106)
                            End If

                            ' Slots 47-55 stack all three plates in this order, so the
                            ' PicSt4_HouTuno1_3 plate ends on top.
                            g.DrawImage(PicSt4_HouTuno1_2.Image, ch_Teki1_1_Px(Icnt) - 40, ch_Teki1_1_Py(Icnt) - 15, 110, 34)
                            ' The wide plate's top is at Py - 35, 20 pixels above the first plate.
                            ' That first plate sits at Py - 15 here, not Py - 35 as in slots
                            ' 28-32.
                            g.DrawImage(PicSt4_HouTuno1_4.Image, ch_Teki1_1_Px(Icnt) - 52, ch_Teki1_1_Py(Icnt) - 15 - 20, 134, 38)
                            ' This plate spans Py - 23 to Py + 11, so it overlaps both earlier
                            ' plates.
                            g.DrawImage(PicSt4_HouTuno1_3.Image, ch_Teki1_1_Px(Icnt) - 40, ch_Teki1_1_Py(Icnt) - 15 - 8, 110, 34)
                            ' This releases the Graphics for slots 47-55.
                            g.Dispose()
                        End If

                        ' Slot 56 is drawn by DisplayTeki_0_56_St4_Fbs_No4 after the two calls, so
                        ' it reads the counters as those calls leave them.
                        If Icnt = 56 Then
                            ' Slot 56 calls Kaihei2_8, the routine slots 5-9 use, rather than the
                            ' Kaihei2_6 of slots 20-27. Kaihei9_10 follows it as in those slots.
                            Teki1_1_Kaihei2_8(Icnt)
                            Teki1_1_Kaihei9_10(Icnt)

                            ' Passing Icnt as ti1_1 makes the boss routine read slot 56's entries
                            ' in every ch_Teki1_1_ array. It paints onto the same CanvasWork last
                            ' in the loop, so it covers whatever the loop drew earlier where they
                            ' overlap.
                            DisplayTeki_0_56_St4_Fbs_No4(CanvasWork, Icnt)
                        End If


                    End If

                    'フクドウ達も
                    If ch_Teki1_1_BonBon(Icnt) > 0 Then
                        ' This runs every frame for each active slot whose ch_Teki1_1_BonBon is
                        ' above zero, and never for a slot drawn above on the same frame.
                        Ptn_ch_Teki1_1_BonBon_Cnt(Icnt)
                    End If
                End If
            Next
        End If
    End Sub
End Class
