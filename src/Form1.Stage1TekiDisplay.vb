' Paints every active stage-one enemy slot onto the caller's canvas bitmap, but only while
' m_Back_No is 1 or 6. One loop walks slots 0 to 56, and the index range alone decides which
' sprite set and layout a slot gets. Px and Py give each slot's anchor, the Rt arrays push
' mirrored left and right parts outward, the BkfCnt arrays set how tall the damage strips behind
' parts are drawn, and Mr1_1 or Rt1_10 feed Matrix.RotateAt to turn parts about pivots. For
' unsplit slots the Kaihei helpers run before any of that slot's drawing, slot 56 hands its
' drawing to DisplayTeki_0_56_St1_Fbs_No1, and slots whose BonBon value is above zero go to
' Ptn_ch_Teki1_1_BonBon_Cnt instead. Within a slot each DrawImage lands on top of the earlier
' ones, so the order of calls is the layering.
Partial Public Class Form1

    Inherits System.Windows.Forms.Form

#Region " StgNo1 敵表示 BackNo毎 StageNo1 "

    '=========================================================================================================
    '　敵表示　BackNo1,6
    '=========================================================================================================
    Private Sub DisplayTeki_0_56_St1(ByVal CanvasWork As Bitmap)

        ' VB's Or evaluates both comparisons; for any other background value the method returns
        ' without touching the canvas.
        If m_Back_No = 1 Or m_Back_No = 6 Then

            '++++++++++++++++++++++++++++++
            '++　敵表示　++
            '++++++++++++++++++++++++++++++
            Dim i As Integer
            ' g1 and mat1 live at method scope: the jet range uses both, and the tank range 28 to
            ' 32 reuses g1 for its unrotated layers.
            Dim g1 As System.Drawing.Graphics      '配置
            Dim mat1 As System.Drawing.Drawing2D.Matrix

            ' The ranges tested below are separate If blocks rather than ElseIf, but they do not
            ' overlap, so each slot runs at most one of them; slot 55 falls in none, so an unsplit
            ' slot 55 draws nothing here.
            For i = 0 To 56        '敵データMAX

                ' Only the exact value 1 counts as active; any other value skips the slot
                ' entirely, the split path included.
                If ch_Teki1_1_Active(i) = 1 Then     'Off/On

                    ' BonBon of 0 draws the whole enemy, a value above 0 goes to the split path
                    ' further down, and a negative value matches neither test, so nothing is drawn
                    ' for it.
                    If ch_Teki1_1_BonBon(i) = 0 Then     '分断（0:未分断）　進行による判定以外

                        '（Aタイプ）

                        '（ジェット機/戦闘機）
                        If i >= 0 And i <= 2 Then

                            ' Slots 0 to 2 turn both layers with one matrix about (Px + 15, Py +
                            ' 15), the centre of the 40 by 40 sprite drawn at (Px - 5, Py - 5).
                            ' Like slots 39 to 48, this range calls no Kaihei helper.
                            mat1 = New Drawing2D.Matrix()
                            ' In GDI+ a positive angle turns clockwise on screen, so with Mr1_1 at
                            ' 0 the sprites sit a quarter turn anticlockwise, and each unit of
                            ' Mr1_1 turns them one degree back clockwise.
                            mat1.RotateAt(-90 + ch_Teki1_1_Mr1_1(i), _
                                          New Point(ch_Teki1_1_Px(i) + 15, _
                                                    ch_Teki1_1_Py(i) + 15))
                            g1 = Graphics.FromImage(CanvasWork)
                            ' Setting the transform before drawing makes it apply to both
                            ' DrawImage calls. The first call stretches the 36 by 40 source into a
                            ' strip 4 * BkfCnt1_1 tall whose bottom always sits at Py + 3; with
                            ' BkfCnt1_1 = 5 it runs from Py - 17 to Py + 3, and at 0 it has no
                            ' height.
                            g1.Transform = mat1

                            'Back PicOBJ
                            g1.DrawImage(PicZak1_Bkf00.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 3, ch_Teki1_1_Py(i) - 5 + 8 - 4 * ch_Teki1_1_BkfCnt1_1(i)), New Size(36, 4 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(36, 40)), GraphicsUnit.Pixel) '背景
                            ' Drawn after the strip, so the body lies over it where the two
                            ' overlap.
                            g1.DrawImage(PicZak1.Image, ch_Teki1_1_Px(i) - 5, ch_Teki1_1_Py(i) - 5, 40, 40)
                            ' A new Graphics and Matrix are made for each slot on each call and
                            ' released here, Graphics first, before the next slot is handled.
                            g1.Dispose()
                            mat1.Dispose()

                        End If


                        'タンク
                        'ダメージPic(BkfCnt1_1) + 通常Pic
                        If i >= 3 And i <= 11 Then
                            '(ca1)

                            '回避判定
                            Call Teki1_1_Kaihei2_4(i)   'タンク　項目番号範囲

                            '-----------------------------------------
                            '背景上
                            '-----------------------------------------
                            Dim g1J1 As System.Drawing.Graphics      '配置
                            ' Slots 3 to 11 use no transform, and each layer gets its own
                            ' short-lived Graphics. The strip is 12 wide at Px + 9, centred on Px
                            ' + 15 like the 50-wide body; its bottom stays at Py - 8 while it
                            ' grows 5 px per BkfCnt1_1 step, so 3 gives 15 px starting at Py - 23.
                            g1J1 = Graphics.FromImage(CanvasWork)
                            g1J1.DrawImage(PicSt1_Sfs0_0_Bkf00.Image, ch_Teki1_1_Px(i) + 9, ch_Teki1_1_Py(i) - 15 + 7 - 5 * ch_Teki1_1_BkfCnt1_1(i), 12, 5 * ch_Teki1_1_BkfCnt1_1(i))
                            g1J1.Dispose()

                            g1J1 = Graphics.FromImage(CanvasWork)
                            ' The centre body covers Px - 10 to Px + 40 and Py - 15 to Py + 45, so
                            ' its middle is (Px + 15, Py + 15), the point every mirrored pair
                            ' below is balanced around.
                            g1J1.DrawImage(PicSt1_Sfs0_0.Image, ch_Teki1_1_Px(i) - 10, ch_Teki1_1_Py(i) - 15, 50, 60)
                            g1J1.Dispose()

                            '本体 左
                            g1J1 = Graphics.FromImage(CanvasWork)
                            ' The side bodies sit 20 px higher than the centre and move apart by
                            ' 0.8 px each per Rt1_2 step. With Rt1_2 = 10 the left piece lands at
                            ' Px - 43 and the right at Px + 23, centres 33 px either side of Px +
                            ' 15. The 14-wide strip at +18 is centred in the 50-wide piece, bottom
                            ' fixed at Py - 28, 7 px taller per BkfCnt1_1 step.
                            g1J1.DrawImage(PicSt1_Sfs0_0_Bkf01.Image, CInt(ch_Teki1_1_Px(i) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(i) + 18), ch_Teki1_1_Py(i) - 15 - 20 + 7 - 7 * ch_Teki1_1_BkfCnt1_1(i), 14, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            g1J1.Dispose()
                            g1J1 = Graphics.FromImage(CanvasWork)
                            g1J1.DrawImage(PicSt1_Sfs0_0.Image, CInt(ch_Teki1_1_Px(i) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 20, 50, 60)
                            g1J1.Dispose()

                            '本体 右
                            g1J1 = Graphics.FromImage(CanvasWork)
                            ' The right side reuses the left formulas with every Rt1_2 term's sign
                            ' flipped, which is what keeps the pair mirrored about Px + 15; a
                            ' change to one side's constants must be matched on the other.
                            g1J1.DrawImage(PicSt1_Sfs0_0_Bkf01.Image, CInt(ch_Teki1_1_Px(i) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(i) + 18), ch_Teki1_1_Py(i) - 15 - 20 + 7 - 7 * ch_Teki1_1_BkfCnt1_1(i), 14, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            g1J1.Dispose()
                            g1J1 = Graphics.FromImage(CanvasWork)
                            g1J1.DrawImage(PicSt1_Sfs0_0.Image, CInt(ch_Teki1_1_Px(i) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 20, 50, 60)
                            g1J1.Dispose()

                        End If

                        'リード
                        'ダメージPic(BkfCnt1_2)         + 通常Pic
                        '上下ハッチダメージPic(BkfCnt1_3) + 上下ハッチPic
                        'ダメージPic(BkfCnt1_1) + 上下アーム 通常Pic
                        '上下ハッチダメージPic(BkfCnt1_4) + 上下ハッチPic
                        If i >= 12 And i <= 15 Then
                            '(ca1)

                            '回避判定
                            Call Teki1_1_Kaihei2_4(i)   'リード　項目番号範囲

                            '------------------------------------------
                            '背景上
                            '-----------------------------------------
                            Dim g1J1 As System.Drawing.Graphics      '配置
                            ' Slots 12 to 15 first repeat the tank's centre and side layers
                            ' exactly, then add hatches and arms; those later layers cover the
                            ' tank-style parts where they overlap.
                            g1J1 = Graphics.FromImage(CanvasWork)
                            g1J1.DrawImage(PicSt1_Sfs0_0_Bkf00.Image, ch_Teki1_1_Px(i) + 9, ch_Teki1_1_Py(i) - 15 + 7 - 5 * ch_Teki1_1_BkfCnt1_1(i), 12, 5 * ch_Teki1_1_BkfCnt1_1(i))
                            g1J1.Dispose()

                            g1J1 = Graphics.FromImage(CanvasWork)
                            g1J1.DrawImage(PicSt1_Sfs0_0.Image, ch_Teki1_1_Px(i) - 10, ch_Teki1_1_Py(i) - 15, 50, 60)
                            g1J1.Dispose()

                            '本体 左
                            g1J1 = Graphics.FromImage(CanvasWork)
                            g1J1.DrawImage(PicSt1_Sfs0_0_Bkf01.Image, CInt(ch_Teki1_1_Px(i) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(i) + 18), ch_Teki1_1_Py(i) - 15 - 20 + 7 - 7 * ch_Teki1_1_BkfCnt1_1(i), 14, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            g1J1.Dispose()
                            g1J1 = Graphics.FromImage(CanvasWork)
                            g1J1.DrawImage(PicSt1_Sfs0_0.Image, CInt(ch_Teki1_1_Px(i) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 20, 50, 60)
                            g1J1.Dispose()

                            '本体 右
                            g1J1 = Graphics.FromImage(CanvasWork)
                            g1J1.DrawImage(PicSt1_Sfs0_0_Bkf01.Image, CInt(ch_Teki1_1_Px(i) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(i) + 18), ch_Teki1_1_Py(i) - 15 - 20 + 7 - 7 * ch_Teki1_1_BkfCnt1_1(i), 14, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            g1J1.Dispose()
                            g1J1 = Graphics.FromImage(CanvasWork)
                            g1J1.DrawImage(PicSt1_Sfs0_0.Image, CInt(ch_Teki1_1_Px(i) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 20, 50, 60)
                            g1J1.Dispose()

                            '（上下アームあり）
                            g1J1 = Graphics.FromImage(CanvasWork)
                            ' The hatches move out at half the side bodies' rate, 0.4 px per Rt1_2
                            ' step; their 40-wide centres are Px - 5 and Px + 35 at rest, again
                            ' balanced about Px + 15.
                            g1J1.DrawImage(PicSt1_Sfs0_1.Image, CInt(ch_Teki1_1_Px(i) - 5 - 20 - 0.4 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 + 37, 40, 50)    '上下アームハッチ [左]
                            g1J1.Dispose()
                            g1J1 = Graphics.FromImage(CanvasWork)
                            g1J1.DrawImage(PicSt1_Sfs0_1.Image, CInt(ch_Teki1_1_Px(i) - 5 + 20 + 0.4 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 + 37, 40, 50)    '上下アームハッチ [右]
                            g1J1.Dispose()

                            '上下アームダメージ＆ハッチダメージPic（二重）　　※ハッチ falseは無し 
                            g1J1 = Graphics.FromImage(CanvasWork)
                            ' The arm's height is the same for every slot, and it rises 2 px per Rt1_2
                            ' step. Rt1_3 pushes each
                            ' arm outward 3.6 px per step. The strip's x offset is +25 - 2.3 *
                            ' BkfCnt1_1 and its width is 4.6 * BkfCnt1_1, so it stays centred 25
                            ' px in, half the 50 px arm, as it widens. Its bottom stays 16 px
                            ' below the arm's top.
                            g1J1.DrawImage(PicSt1_Sfs0_2_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(i) - 3.6 * ch_Teki1_1_Rt1_3(i) + 2 + 23 - 2.3 * ch_Teki1_1_BkfCnt1_1(i)), ch_Teki1_1_Py(i) - 15 - 20 - 29 + 20 - 2 * ch_Teki1_1_Rt1_2(i) + 16 - 8 * ch_Teki1_1_BkfCnt1_1(i), CInt(4.6 * ch_Teki1_1_BkfCnt1_1(i)), 8 * ch_Teki1_1_BkfCnt1_1(i))
                            g1J1.Dispose()
                            g1J1 = Graphics.FromImage(CanvasWork)
                            ' The 50 by 120 arm starts at Px - 35 - 0.8 * Rt1_2 - 3.6 * Rt1_3 and
                            ' Py - 44 - 2 * Rt1_2. With Rt1_2 = 5 and Rt1_3 = 10 it sits at (Px -
                            ' 75, Py - 54) and its mirror at (Px + 55, Py - 54). Each strip is
                            ' drawn just before its arm, so the arm covers it.
                            g1J1.DrawImage(PicSt1_Sfs0_2.Image, CInt(ch_Teki1_1_Px(i) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(i) - 3.6 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 15 - 20 - 29 + 20 - 2 * ch_Teki1_1_Rt1_2(i), 50, 120)
                            g1J1.Dispose()
                            g1J1 = Graphics.FromImage(CanvasWork)
                            g1J1.DrawImage(PicSt1_Sfs0_2_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(i) + 3.6 * ch_Teki1_1_Rt1_3(i) + 2 + 23 - 2.3 * ch_Teki1_1_BkfCnt1_1(i)), ch_Teki1_1_Py(i) - 15 - 20 - 29 + 20 - 2 * ch_Teki1_1_Rt1_2(i) + 16 - 8 * ch_Teki1_1_BkfCnt1_1(i), CInt(4.6 * ch_Teki1_1_BkfCnt1_1(i)), 8 * ch_Teki1_1_BkfCnt1_1(i))
                            g1J1.Dispose()
                            g1J1 = Graphics.FromImage(CanvasWork)
                            ' Arms come after the hatches, so where they cross, the arms show on
                            ' top.
                            g1J1.DrawImage(PicSt1_Sfs0_2.Image, CInt(ch_Teki1_1_Px(i) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(i) + 3.6 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 15 - 20 - 29 + 20 - 2 * ch_Teki1_1_Rt1_2(i), 50, 120)
                            g1J1.Dispose()

                        End If

                        '砲台
                        'ダメージPic(BkfCnt1_1　砲頭) + 通常Pic
                        '　　　　　　　　　　　　　　　本体　通常Pic
                        If i >= 16 And i <= 21 Then
                            '(ca1)

                            '回避判定
                            Call Teki1_1_Kaihei2_4(i)   '砲台(上向き) 項目番号範囲   

                            '本体
                            Dim g1J2 As System.Drawing.Graphics      '配置
                            ' Slots 16 to 21 put every layer through one rotated Graphics, so the
                            ' side bodies swing around the centre body's middle instead of staying
                            ' level.
                            Dim mat2 As System.Drawing.Drawing2D.Matrix
                            mat2 = New Drawing2D.Matrix()
                            ' The fixed 180 turns the shape upside down when Mr1_1 is 0; Mr1_1
                            ' then adds degrees clockwise.
                            mat2.RotateAt(180 + ch_Teki1_1_Mr1_1(i), _
                                          New Point(ch_Teki1_1_Px(i) + 15, _
                                                    ch_Teki1_1_Py(i) + 15))
                            g1J2 = Graphics.FromImage(CanvasWork)
                            g1J2.Transform = mat2

                            '本体　砲頭
                            g1J2.DrawImage(PicSt1_Sfs0_0_Bkf00.Image, ch_Teki1_1_Px(i) + 9, ch_Teki1_1_Py(i) - 15 + 7 - 5 * ch_Teki1_1_BkfCnt1_1(i), 12, 5 * ch_Teki1_1_BkfCnt1_1(i))

                            ' Before rotation the geometry is that of slots 3 to 11, so the same
                            ' offsets and BkfCnt1_1 strip heights apply.
                            g1J2.DrawImage(PicSt1_Sfs0_0.Image, ch_Teki1_1_Px(i) - 10, ch_Teki1_1_Py(i) - 15, 50, 60)

                            '本体 左
                            g1J2.DrawImage(PicSt1_Sfs0_0_Bkf01.Image, CInt(ch_Teki1_1_Px(i) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(i) + 18), ch_Teki1_1_Py(i) - 15 - 20 + 7 - 7 * ch_Teki1_1_BkfCnt1_1(i), 14, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            g1J2.DrawImage(PicSt1_Sfs0_0.Image, CInt(ch_Teki1_1_Px(i) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 20, 50, 60)

                            '本体 右
                            g1J2.DrawImage(PicSt1_Sfs0_0_Bkf01.Image, CInt(ch_Teki1_1_Px(i) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(i) + 18), ch_Teki1_1_Py(i) - 15 - 20 + 7 - 7 * ch_Teki1_1_BkfCnt1_1(i), 14, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            g1J2.DrawImage(PicSt1_Sfs0_0.Image, CInt(ch_Teki1_1_Px(i) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 20, 50, 60)
                            ' The Graphics is released before the Matrix, the order used
                            ' throughout; both are recreated for the next slot.
                            g1J2.Dispose()
                            mat2.Dispose()

                        End If

                        '砲台
                        'ダメージPic(BkfCnt1_1　砲頭) + 通常Pic
                        '　　　　　　　　　　　　　　　本体　通常Pic
                        If i >= 22 And i <= 27 Then
                            '(ca1)

                            '回避判定
                            Call Teki1_1_Kaihei2_4(i)   '砲台(上向き) 項目番号範囲   

                            '本体
                            Dim g1J2 As System.Drawing.Graphics      '配置
                            ' Slots 22 to 27 are slots 16 to 21 plus the hatches and arms of slots
                            ' 12 to 15, all under the same 180 + Mr1_1 rotation, so the whole
                            ' assembly turns as one piece.
                            Dim mat2 As System.Drawing.Drawing2D.Matrix
                            mat2 = New Drawing2D.Matrix()
                            mat2.RotateAt(180 + ch_Teki1_1_Mr1_1(i), _
                                          New Point(ch_Teki1_1_Px(i) + 15, _
                                                    ch_Teki1_1_Py(i) + 15))
                            g1J2 = Graphics.FromImage(CanvasWork)
                            g1J2.Transform = mat2

                            '本体　砲頭
                            g1J2.DrawImage(PicSt1_Sfs0_0_Bkf00.Image, ch_Teki1_1_Px(i) + 9, ch_Teki1_1_Py(i) - 15 + 7 - 5 * ch_Teki1_1_BkfCnt1_1(i), 12, 5 * ch_Teki1_1_BkfCnt1_1(i))

                            g1J2.DrawImage(PicSt1_Sfs0_0.Image, ch_Teki1_1_Px(i) - 10, ch_Teki1_1_Py(i) - 15, 50, 60)

                            '本体 左
                            g1J2.DrawImage(PicSt1_Sfs0_0_Bkf01.Image, CInt(ch_Teki1_1_Px(i) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(i) + 18), ch_Teki1_1_Py(i) - 15 - 20 + 7 - 7 * ch_Teki1_1_BkfCnt1_1(i), 14, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            g1J2.DrawImage(PicSt1_Sfs0_0.Image, CInt(ch_Teki1_1_Px(i) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 20, 50, 60)

                            '本体 右
                            g1J2.DrawImage(PicSt1_Sfs0_0_Bkf01.Image, CInt(ch_Teki1_1_Px(i) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(i) + 18), ch_Teki1_1_Py(i) - 15 - 20 + 7 - 7 * ch_Teki1_1_BkfCnt1_1(i), 14, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            g1J2.DrawImage(PicSt1_Sfs0_0.Image, CInt(ch_Teki1_1_Px(i) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 20, 50, 60)

                            '本体（上下アームあり）
                            g1J2.DrawImage(PicSt1_Sfs0_1.Image, CInt(ch_Teki1_1_Px(i) - 5 - 20 - 0.4 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 + 37, 40, 50)    '上下アームハッチ [左]
                            ' Hatch and arm positions match the unrotated version at slots 12 to
                            ' 15; only the shared transform differs.
                            g1J2.DrawImage(PicSt1_Sfs0_1.Image, CInt(ch_Teki1_1_Px(i) - 5 + 20 + 0.4 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 + 37, 40, 50)    '上下アームハッチ [右]

                            '上下アームダメージ＆ハッチダメージPic（二重）　　※ハッチ falseは無し 
                            g1J2.DrawImage(PicSt1_Sfs0_2_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(i) - 3.6 * ch_Teki1_1_Rt1_3(i) + 2 + 23 - 2.3 * ch_Teki1_1_BkfCnt1_1(i)), ch_Teki1_1_Py(i) - 15 - 20 - 29 + 20 - 2 * ch_Teki1_1_Rt1_2(i) + 16 - 8 * ch_Teki1_1_BkfCnt1_1(i), CInt(4.6 * ch_Teki1_1_BkfCnt1_1(i)), 8 * ch_Teki1_1_BkfCnt1_1(i))
                            g1J2.DrawImage(PicSt1_Sfs0_2.Image, CInt(ch_Teki1_1_Px(i) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(i) - 3.6 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 15 - 20 - 29 + 20 - 2 * ch_Teki1_1_Rt1_2(i), 50, 120)
                            g1J2.DrawImage(PicSt1_Sfs0_2_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(i) + 3.6 * ch_Teki1_1_Rt1_3(i) + 2 + 23 - 2.3 * ch_Teki1_1_BkfCnt1_1(i)), ch_Teki1_1_Py(i) - 15 - 20 - 29 + 20 - 2 * ch_Teki1_1_Rt1_2(i) + 16 - 8 * ch_Teki1_1_BkfCnt1_1(i), CInt(4.6 * ch_Teki1_1_BkfCnt1_1(i)), 8 * ch_Teki1_1_BkfCnt1_1(i))
                            g1J2.DrawImage(PicSt1_Sfs0_2.Image, CInt(ch_Teki1_1_Px(i) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(i) + 3.6 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 15 - 20 - 29 + 20 - 2 * ch_Teki1_1_Rt1_2(i), 50, 120)
                            ' The rotated Graphics is released only after all twelve layers are
                            ' drawn through it.
                            g1J2.Dispose()
                            mat2.Dispose()

                        End If


                        '複合パーツある

                        '戦車
                        '本体 - ダメージあり（通常のダメージ + 円盤上下ハッチダメージ）+ 通常Pic
                        '円盤　+ ダメージPic(BkfCnt1_2)          + 通常Pic
                        '　　　　　　　    ダメージPic(BkfCnt1_3) + ハッチPic
                        '　　　　　　　    ダメージPic(BkfCnt1_4) + ハッチPic
                        '上下アーム - ダメージPic(BkfCnt1_6)          + 通常Pic
                        'パレット左： - ダメージPic(BkfCnt1_8)          + 通常Pic
                        '　砲台左　： - ダメージPic(BkfCnt1_7,砲頭右)   + 通常Pic
                        '　　　　　　- ダメージPic(BkfCnt1_7,砲頭中)   + 通常Pic
                        '　　　　　　- ダメージPic(BkfCnt1_7,砲頭左)   + 通常Pic
                        'パレット右： - ダメージPic(BkfCnt1_8)          + 通常Pic
                        '　砲台右　： - ダメージPic(BkfCnt1_7,砲頭右)   + 通常Pic
                        '　　　　　　- ダメージPic(BkfCnt1_7,砲頭中)   + 通常Pic
                        '　　　　　　- ダメージPic(BkfCnt1_7,砲頭左)   + 通常Pic

                        If i >= 28 And i <= 32 Then
                            '(ca1)

                            '回避判定
                            Call Teki1_1_Kaihei2_8(i)   '戦車 項目番号範囲

                            '分断判定
                            Call Teki1_1_Kaihei9_10(i)   'Long分断時

                            '------------------------------------------
                            '背景上
                            '-----------------------------------------

                            '上下アーム　右アーム倒れ
                            Dim g1J3 As System.Drawing.Graphics      '配置
                            Dim mat3 As System.Drawing.Drawing2D.Matrix
                            mat3 = New Drawing2D.Matrix()
                            ' Slots 28 to 32 give each arm its own rotation. The pivot is the
                            ' arm's left edge plus 26, half its 52 width, at its top edge, so each
                            ' arm swings from its top middle. Both arms use -Rt1_10, so they lean
                            ' the same way rather than mirroring; Rt1_10 = 20 tips both 20 degrees
                            ' anticlockwise.
                            mat3.RotateAt(0 - ch_Teki1_1_Rt1_10(i), _
                                          New Point(CInt(ch_Teki1_1_Px(i) - 11 - 26 - 0.2 * ch_Teki1_1_Rt1_2(i) - 0.6 * ch_Teki1_1_Rt1_3(i) + 26), _
                                                    ch_Teki1_1_Py(i) - 5 + 26 + 13 - 30 + 3 * ch_Teki1_1_Rt1_3(i)))
                            g1J3 = Graphics.FromImage(CanvasWork)
                            g1J3.Transform = mat3

                            '真左アーム
                            g1J3.DrawImage(PicSt1_Sfs2_2.Image, CInt(ch_Teki1_1_Px(i) - 11 - 26 - 0.2 * ch_Teki1_1_Rt1_2(i) - 0.6 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 5 + 26 + 13 - 30 + 3 * ch_Teki1_1_Rt1_3(i), 52, 76)
                            g1J3.Dispose()
                            mat3.Dispose()

                            '上下アーム　左アーム倒れ
                            Dim g1J4 As System.Drawing.Graphics      '配置
                            Dim mat4 As System.Drawing.Drawing2D.Matrix
                            mat4 = New Drawing2D.Matrix()
                            ' Again the pivot is the top middle: the right arm starts at Px + 15 +
                            ' 0.2 * Rt1_2 + 0.6 * Rt1_3, and the rest centres of the two arms, Px
                            ' - 11 and Px + 41, balance about Px + 15.
                            mat4.RotateAt(0 - ch_Teki1_1_Rt1_10(i), _
                                          New Point(CInt(ch_Teki1_1_Px(i) - 11 + 26 + 0.2 * ch_Teki1_1_Rt1_2(i) + 0.6 * ch_Teki1_1_Rt1_3(i) + 26), _
                                                    ch_Teki1_1_Py(i) - 5 + 26 + 13 - 30 + 3 * ch_Teki1_1_Rt1_3(i)))
                            g1J4 = Graphics.FromImage(CanvasWork)
                            g1J4.Transform = mat4

                            '真右アーム
                            g1J4.DrawImage(PicSt1_Sfs2_3.Image, CInt(ch_Teki1_1_Px(i) - 11 + 26 + 0.2 * ch_Teki1_1_Rt1_2(i) + 0.6 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 5 + 26 + 13 - 30 + 3 * ch_Teki1_1_Rt1_3(i), 52, 76)
                            g1J4.Dispose()
                            mat4.Dispose()

                            '上下アーム　右アームハッチ倒れ 
                            Dim g1J5 As System.Drawing.Graphics
                            Dim mat5 As System.Drawing.Drawing2D.Matrix
                            mat5 = New Drawing2D.Matrix()
                            ' Hatches turn only half as far as the arms, -0.5 * Rt1_10, so Rt1_10
                            ' = 20 tilts them 10 degrees. The pivot is the hatch's top edge at its
                            ' horizontal middle, 20 px into its 40 width.
                            mat5.RotateAt(-0.5 * ch_Teki1_1_Rt1_10(i), _
                                          New Point(ch_Teki1_1_Px(i) - 5 - 20 - 0.2 * ch_Teki1_1_Rt1_2(i) + 20, _
                                                    ch_Teki1_1_Py(i) - 5 + 26 - 20 + 2 * ch_Teki1_1_Rt1_3(i)))
                            g1J5 = Graphics.FromImage(CanvasWork)
                            g1J5.Transform = mat5

                            '左アームハッチ
                            g1J5.DrawImage(PicSt1_Sfs2_1.Image, CInt(ch_Teki1_1_Px(i) - 5 - 20 - 0.2 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 5 + 26 - 20 + 2 * ch_Teki1_1_Rt1_3(i), 40, 40)
                            g1J5.Dispose()
                            mat5.Dispose()

                            '上下アーム　左アームハッチ倒れ
                            Dim g1J6 As System.Drawing.Graphics
                            Dim mat6 As System.Drawing.Drawing2D.Matrix
                            mat6 = New Drawing2D.Matrix()
                            mat6.RotateAt(-0.5 * ch_Teki1_1_Rt1_10(i), _
                                          New Point(ch_Teki1_1_Px(i) - 5 + 20 + 0.2 * ch_Teki1_1_Rt1_2(i) + 20, _
                                                    ch_Teki1_1_Py(i) - 5 + 26 - 20 + 2 * ch_Teki1_1_Rt1_3(i)))
                            g1J6 = Graphics.FromImage(CanvasWork)
                            g1J6.Transform = mat6

                            '右アームハッチ
                            g1J6.DrawImage(PicSt1_Sfs2_1.Image, CInt(ch_Teki1_1_Px(i) - 5 + 20 + 0.2 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 5 + 26 - 20 + 2 * ch_Teki1_1_Rt1_3(i), 40, 40)
                            g1J6.Dispose()
                            mat6.Dispose()

                            '-----------------------------------------
                            '背景上
                            '-----------------------------------------

                            'キャタピラ　上下部
                            g1 = Graphics.FromImage(CanvasWork)
                            ' From here the tread and body layers are drawn without a transform
                            ' and after the arms and hatches, so they cover them. The 40 by 40
                            ' centre piece takes the jet sprite's position around (Px + 15, Py +
                            ' 15).
                            g1.DrawImage(PicZak1.Image, ch_Teki1_1_Px(i) - 5, ch_Teki1_1_Py(i) - 5, 40, 40)
                            g1.Dispose()
                            '左右キャタピラ上下 - 円盤左右部
                            g1 = Graphics.FromImage(CanvasWork)
                            ' This pair spreads by 0.2 px per Rt1_2 and 1.2 px per Rt1_3 step;
                            ' both keep their top at Py - 39.
                            g1.DrawImage(PicSt1_Sfs2_4.Image, CInt(ch_Teki1_1_Px(i) - 5 - 20 - 0.2 * ch_Teki1_1_Rt1_2(i) - 1.2 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 5 - 34, 40, 60)
                            g1.Dispose()
                            g1 = Graphics.FromImage(CanvasWork)
                            g1.DrawImage(PicSt1_Sfs2_4.Image, CInt(ch_Teki1_1_Px(i) - 5 + 20 + 0.2 * ch_Teki1_1_Rt1_2(i) + 1.2 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 5 - 34, 40, 60)
                            g1.Dispose()

                            'タンク本体 - ダメージ(BkfCnt1_2) + 通常Pic
                            g1 = Graphics.FromImage(CanvasWork)
                            ' The 52 by 116 side bodies add two more outward terms. With Rt1_2 to
                            ' Rt1_5 all 10, the left piece moves 2 + 12 + 9 + 5 = 28 px further
                            ' out, to Px - 93, and the right to Px + 71; their top edge stays at
                            ' Py - 50.
                            g1.DrawImage(PicSt1_Sfs2_9.Image, CInt(ch_Teki1_1_Px(i) - 11 - 26 - 0.2 * ch_Teki1_1_Rt1_2(i) - 1.2 * ch_Teki1_1_Rt1_3(i) - 0.9 * ch_Teki1_1_Rt1_4(i) - 0.5 * ch_Teki1_1_Rt1_5(i) - 28), ch_Teki1_1_Py(i) - 5 - 34 - 16 + 5, 52, 116)
                            g1.Dispose()
                            g1 = Graphics.FromImage(CanvasWork)
                            g1.DrawImage(PicSt1_Sfs2_10.Image, CInt(ch_Teki1_1_Px(i) - 11 + 26 + 0.2 * ch_Teki1_1_Rt1_2(i) + 1.2 * ch_Teki1_1_Rt1_3(i) + 0.9 * ch_Teki1_1_Rt1_4(i) + 0.5 * ch_Teki1_1_Rt1_5(i) + 28), ch_Teki1_1_Py(i) - 5 - 34 - 16 + 5, 52, 116)
                            g1.Dispose()

                            'リード　下部
                            Dim g1J7 As System.Drawing.Graphics
                            Dim mat7 As System.Drawing.Drawing2D.Matrix
                            mat7 = New Drawing2D.Matrix()
                            ' The lower leads share the body spread terms and turn by -Rt1_10, the
                            ' same sense as the arms. Their pivot is 20 px right of and 20 px
                            ' below the lead's top-left corner at Py + 21, the middle of the top
                            ' 40 by 40 square of the 40 by 120 sprite.
                            mat7.RotateAt(0 - ch_Teki1_1_Rt1_10(i), _
                                         New Point(CInt(ch_Teki1_1_Px(i) - 5 - 20 - 0.2 * ch_Teki1_1_Rt1_2(i) - 1.2 * ch_Teki1_1_Rt1_3(i) - 0.9 * ch_Teki1_1_Rt1_4(i) - 0.5 * ch_Teki1_1_Rt1_5(i) - 28 - 19 + 20), _
                                                   ch_Teki1_1_Py(i) - 5 - 34 - 16 + 5 + 71 + 20))
                            g1J7 = Graphics.FromImage(CanvasWork)
                            g1J7.Transform = mat7

                            '左下リード
                            g1J7.DrawImage(PicSt1_Sfs2_11.Image, CInt(ch_Teki1_1_Px(i) - 5 - 20 - 0.2 * ch_Teki1_1_Rt1_2(i) - 1.2 * ch_Teki1_1_Rt1_3(i) - 0.9 * ch_Teki1_1_Rt1_4(i) - 0.5 * ch_Teki1_1_Rt1_5(i) - 28 - 19), ch_Teki1_1_Py(i) - 5 - 34 - 16 + 5 + 71, 40, 120)
                            g1J7.Dispose()
                            mat7.Dispose()

                            'リード　下部
                            Dim g1J8 As System.Drawing.Graphics
                            Dim mat8 As System.Drawing.Drawing2D.Matrix
                            mat8 = New Drawing2D.Matrix()
                            ' The right lead mirrors the left: at rest the lead centres are Px -
                            ' 52 and Px + 82, balanced about Px + 15.
                            mat8.RotateAt(0 - ch_Teki1_1_Rt1_10(i), _
                                         New Point(CInt(ch_Teki1_1_Px(i) - 5 + 20 + 0.2 * ch_Teki1_1_Rt1_2(i) + 1.2 * ch_Teki1_1_Rt1_3(i) + 0.9 * ch_Teki1_1_Rt1_4(i) + 0.5 * ch_Teki1_1_Rt1_5(i) + 28 + 19 + 20), _
                                                   ch_Teki1_1_Py(i) - 5 - 34 - 16 + 5 + 71 + 20))
                            g1J8 = Graphics.FromImage(CanvasWork)
                            g1J8.Transform = mat8

                            '右下リード
                            g1J8.DrawImage(PicSt1_Sfs2_11.Image, CInt(ch_Teki1_1_Px(i) - 5 + 20 + 0.2 * ch_Teki1_1_Rt1_2(i) + 1.2 * ch_Teki1_1_Rt1_3(i) + 0.9 * ch_Teki1_1_Rt1_4(i) + 0.5 * ch_Teki1_1_Rt1_5(i) + 28 + 19), ch_Teki1_1_Py(i) - 5 - 34 - 16 + 5 + 71, 40, 120)
                            g1J8.Dispose()
                            mat8.Dispose()


                            'パレット　左
                            Dim g1J9 As System.Drawing.Graphics      '配置
                            Dim mat9 As System.Drawing.Drawing2D.Matrix
                            mat9 = New Drawing2D.Matrix()
                            ' Pallets turn by +Rt1_10, opposite to the arms and leads. The left
                            ' pallet's pivot is its right edge at mid-height (140 px along, Py -
                            ' 30), so it hinges on its inner end; with no spread that point is Px
                            ' + 15.
                            mat9.RotateAt(0 + ch_Teki1_1_Rt1_10(i), _
                                          New Point(CInt(ch_Teki1_1_Px(i) - 55 - 70 - 0.2 * ch_Teki1_1_Rt1_2(i) - 1.2 * ch_Teki1_1_Rt1_3(i) - 0.9 * ch_Teki1_1_Rt1_4(i) + 140), _
                                                    ch_Teki1_1_Py(i) - 5 - 34 - 16 + 25))
                            g1J9 = Graphics.FromImage(CanvasWork)
                            g1J9.Transform = mat9

                            '左大パレット
                            g1J9.DrawImage(PicSt1_Sfs2_5.Image, CInt(ch_Teki1_1_Px(i) - 55 - 70 - 0.2 * ch_Teki1_1_Rt1_2(i) - 1.2 * ch_Teki1_1_Rt1_3(i) - 0.9 * ch_Teki1_1_Rt1_4(i)), ch_Teki1_1_Py(i) - 5 - 34 - 16, 140, 50)
                            g1J9.Dispose()
                            mat9.Dispose()

                            'パレット　右
                            Dim g1J10 As System.Drawing.Graphics     '配置
                            Dim mat10 As System.Drawing.Drawing2D.Matrix
                            mat10 = New Drawing2D.Matrix()
                            ' The right pallet's pivot is its own left edge, also its inner end
                            ' and also Px + 15 at rest. Both pallets turn by the same positive
                            ' angle, so the left pallet's outer end rises while the right one's
                            ' drops, and the two tilt like one straight bar.
                            mat10.RotateAt(0 + ch_Teki1_1_Rt1_10(i), _
                                          New Point(CInt(ch_Teki1_1_Px(i) - 55 + 70 + 0.2 * ch_Teki1_1_Rt1_2(i) + 1.2 * ch_Teki1_1_Rt1_3(i) + 0.9 * ch_Teki1_1_Rt1_4(i)), _
                                                    ch_Teki1_1_Py(i) - 5 - 34 - 16 + 25))
                            g1J10 = Graphics.FromImage(CanvasWork)
                            g1J10.Transform = mat10

                            '右大パレット
                            g1J10.DrawImage(PicSt1_Sfs2_6.Image, CInt(ch_Teki1_1_Px(i) - 55 + 70 + 0.2 * ch_Teki1_1_Rt1_2(i) + 1.2 * ch_Teki1_1_Rt1_3(i) + 0.9 * ch_Teki1_1_Rt1_4(i)), ch_Teki1_1_Py(i) - 5 - 34 - 16, 140, 50)
                            g1J10.Dispose()
                            mat10.Dispose()

                            '大砲台　砲台頭　※ch_Teki1_1_Rt1_10(i)で傾率を指定する。aを傾けると言う意味
                            Dim g1J11 As System.Drawing.Graphics      '配置
                            Dim mat11 As System.Drawing.Drawing2D.Matrix
                            mat11 = New Drawing2D.Matrix()
                            ' The railgun turns by +Rt1_10 about (Px + 15, Py - 16), 10 px above
                            ' the middle of its 30 by 40 sprite at (Px, Py - 26).
                            mat11.RotateAt(0 + ch_Teki1_1_Rt1_10(i), _
                                          New Point(ch_Teki1_1_Px(i) + 15, _
                                                    ch_Teki1_1_Py(i) - 5 - 21 + 10))
                            g1J11 = Graphics.FromImage(CanvasWork)
                            g1J11.Transform = mat11

                            'レールガン　ダメージPic無しの隠す　※ch_Teki1_1_BkfCnt1_1(i)は0から始まり6でFalseとなる。よってLineで7段隠す
                            g1J11.DrawImage(PicSt1_Sfs2_8_Bkf00.Image, ch_Teki1_1_Px(i) + 7, ch_Teki1_1_Py(i) - 5 - 21 + 18 - 60 + 6 * ch_Teki1_1_BkfCnt1_1(i), 16, 60 - 6 * ch_Teki1_1_BkfCnt1_1(i))
                            ' The strip drawn before it works opposite to most others: its bottom
                            ' stays at Py - 8 while its height is 60 - 6 * BkfCnt1_1, so 0 gives
                            ' 60 px from Py - 68, 4 gives 36 px, and 10 gives none. The railgun
                            ' sprite goes on last and lies on top.
                            g1J11.DrawImage(PicSt1_Sfs2_8.Image, ch_Teki1_1_Px(i), ch_Teki1_1_Py(i) - 5 - 21, 30, 40)
                            g1J11.Dispose()
                            mat11.Dispose()

                            '左大砲台　砲台　※ch_Teki1_1_Rt1_10(i)で傾率を指定する。aを傾けると言う意味
                            Dim g1J12 As System.Drawing.Graphics      '配置
                            Dim mat12 As System.Drawing.Drawing2D.Matrix
                            mat12 = New Drawing2D.Matrix()
                            ' The big turret turns by 1.1 * Rt1_10, a tenth more than the pallets,
                            ' about a point 30 px in, the middle of its 60 width, and 112 px below
                            ' its top edge, which sits at Py - 110 - 3 * Rt1_3.
                            mat12.RotateAt(1.1 * ch_Teki1_1_Rt1_10(i), _
                                           New Point(CInt(ch_Teki1_1_Px(i) - 15 - 30 - 0.2 * ch_Teki1_1_Rt1_2(i) - 1.2 * ch_Teki1_1_Rt1_3(i) - 0.9 * ch_Teki1_1_Rt1_4(i) - 0.5 * ch_Teki1_1_Rt1_5(i) + 30), _
                                                     ch_Teki1_1_Py(i) - 5 - 34 - 16 - 85 + 30 - 3 * ch_Teki1_1_Rt1_3(i) + 112))

                            ' Its strip keeps its bottom 34 px below the turret's top edge and
                            ' stays centred 30 px in, while width 50 - 5 * BkfCnt1_1 and height
                            ' 160 - 16 * BkfCnt1_1 shrink together; BkfCnt1_1 = 5 leaves 25 by 80,
                            ' and 10 leaves nothing.
                            g1J12 = Graphics.FromImage(CanvasWork)
                            g1J12.Transform = mat12

                            '左大砲台砲台　砲台　ch_Teki1_1_BkfCnt1_1対応。ch_Teki1_1_Rt1_7逆順対応の([0]3→[1]2→[2]1→[3]0)、×(BkfCnt1_1のDrawImage毎で加算) 4
                            ' - Drawtu3でBkfCnt1_1を1→2→3→4としており、この場合三段で四枚目が空位置のDrawtuとなっている。これを反対に加算する。

                            '※"-5"→MAXch_Teki1_1_Rt1_7(i)で傾率4×3(Mr1_1順番)=18ところ反対順番でch_Teki1_1_Rt1_7(i)を適用し傾きが最大MAXから始まるようになっている対応。
                            '　すなわちこの場合-5を加えてFalseとなっている状態のDrawTu3にし、ch_Teki1_1_Rt1_7=0の正常の物に戻す。
                            g1J12.DrawImage(PicSt1_Sfs2_7_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 15 - 30 - 0.2 * ch_Teki1_1_Rt1_2(i) - 1.2 * ch_Teki1_1_Rt1_3(i) - 0.9 * ch_Teki1_1_Rt1_4(i) - 0.5 * ch_Teki1_1_Rt1_5(i) + 5 + 2.5 * ch_Teki1_1_BkfCnt1_1(i)), _
                                                                             ch_Teki1_1_Py(i) - 5 - 34 - 16 - 85 + 30 - 3 * ch_Teki1_1_Rt1_3(i) + 34 - 160 + 16 * ch_Teki1_1_BkfCnt1_1(i), _
                                                                             50 - 5 * ch_Teki1_1_BkfCnt1_1(i), _
                                                                             160 - 16 * ch_Teki1_1_BkfCnt1_1(i))

                            '通常のPIC
                            g1J12.DrawImage(PicSt1_Sfs2_7.Image, CInt(ch_Teki1_1_Px(i) - 15 - 30 - 0.2 * ch_Teki1_1_Rt1_2(i) - 1.2 * ch_Teki1_1_Rt1_3(i) - 0.9 * ch_Teki1_1_Rt1_4(i) - 0.5 * ch_Teki1_1_Rt1_5(i)), _
                                    ch_Teki1_1_Py(i) - 5 - 34 - 16 - 85 + 30 - 3 * ch_Teki1_1_Rt1_3(i), _
                                    60, 170)
                            ' The 60 by 170 turret sprite was drawn after its strip, so it covers
                            ' the strip.
                            g1J12.Dispose()
                            mat12.Dispose()


                            '右大砲台　砲台　※ch_Teki1_1_Rt1_10(i)で傾率を指定する。aを傾けると言う意味
                            Dim g1J14 As System.Drawing.Graphics      '配置
                            Dim mat14 As System.Drawing.Drawing2D.Matrix
                            mat14 = New Drawing2D.Matrix()
                            ' The right turret uses the same angle, 1.1 * Rt1_10, not its
                            ' negative, and the same 30-in, 112-down pivot; at rest the two turret
                            ' centres are Px - 15 and Px + 45.
                            mat14.RotateAt(1.1 * ch_Teki1_1_Rt1_10(i), _
                                           New Point(CInt(ch_Teki1_1_Px(i) - 15 + 30 + 0.2 * ch_Teki1_1_Rt1_2(i) + 1.2 * ch_Teki1_1_Rt1_3(i) + 0.9 * ch_Teki1_1_Rt1_4(i) + 0.5 * ch_Teki1_1_Rt1_5(i) + 30), _
                                                     ch_Teki1_1_Py(i) - 5 - 34 - 16 - 85 + 30 - 3 * ch_Teki1_1_Rt1_3(i) + 112))

                            g1J14 = Graphics.FromImage(CanvasWork)
                            g1J14.Transform = mat14

                            '右大砲台砲台　砲台　ch_Teki1_1_BkfCnt1_1対応。ch_Teki1_1_Rt1_7逆順対応の([0]3→[1]2→[2]1→[3]0)、×(BkfCnt1_1のDrawImage毎で加算) 4
                            ' - Drawtu3でBkfCnt1_1を1→2→3→4としており、この場合三段で四枚目が空位置のDrawtuとなっている。これを反対に加算する。

                            '"-5"→+5でChechと-1し、[3]0空を加えた5を最初に乗せ、2→2→2→2→の動きとする。その後130加えて3となる。
                            g1J14.DrawImage(PicSt1_Sfs2_7_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 15 + 30 + 0.2 * ch_Teki1_1_Rt1_2(i) + 1.2 * ch_Teki1_1_Rt1_3(i) + 0.9 * ch_Teki1_1_Rt1_4(i) + 0.5 * ch_Teki1_1_Rt1_5(i) + 5 + 2.5 * ch_Teki1_1_BkfCnt1_1(i)), _
                                                                             ch_Teki1_1_Py(i) - 5 - 34 - 16 - 85 + 30 - 3 * ch_Teki1_1_Rt1_3(i) + 34 - 160 + 16 * ch_Teki1_1_BkfCnt1_1(i), _
                                                                             50 - 5 * ch_Teki1_1_BkfCnt1_1(i), _
                                                                             160 - 16 * ch_Teki1_1_BkfCnt1_1(i))

                            '通常のPIC
                            g1J14.DrawImage(PicSt1_Sfs2_7.Image, CInt(ch_Teki1_1_Px(i) - 15 + 30 + 0.2 * ch_Teki1_1_Rt1_2(i) + 1.2 * ch_Teki1_1_Rt1_3(i) + 0.9 * ch_Teki1_1_Rt1_4(i) + 0.5 * ch_Teki1_1_Rt1_5(i)), _
                                    ch_Teki1_1_Py(i) - 5 - 34 - 16 - 85 + 30 - 3 * ch_Teki1_1_Rt1_3(i), _
                                    60, 170)
                            ' The right turret is the last layer of this range, so the two turrets
                            ' sit on top of everything else in the tank.
                            g1J14.Dispose()
                            mat14.Dispose()

                        End If

                        '-----------------------------------------
                        '背景上
                        '-----------------------------------------

                        '機銃
                        'ダメージPic(BkfCnt1_1) + 通常Pic
                        If i >= 33 And i <= 38 Then
                            '(ca1)

                            '回避判定
                            Call Teki1_1_Kaihei2_8(i)   '機銃 項目番号範囲

                            '分断判定
                            Call Teki1_1_Kaihei9_10(i)   'Long分断時

                            '機銃　砲台
                            Dim g1J8 As System.Drawing.Graphics      '配置

                            '機銃
                            g1J8 = Graphics.FromImage(CanvasWork)
                            ' Slots 33 to 38 draw their base layers unrotated, each with its own
                            ' Graphics; the 50 by 60 centre piece is placed like the tank's,
                            ' middle at (Px + 15, Py + 15).
                            g1J8.DrawImage(PicJiki1.Image, ch_Teki1_1_Px(i) - 10, ch_Teki1_1_Py(i) - 15, 50, 60)
                            g1J8.Dispose()

                            'BkfCntで高さを抑える(可変)
                            '左　ダメージPic + 通常Pic
                            g1J8 = Graphics.FromImage(CanvasWork)
                            ' Side strips spread 0.5 px per Rt1_2 step, less than the tank's 0.8;
                            ' their bottom stays at Py - 22 while they grow 9 px per BkfCnt1_1
                            ' step, inside side pieces whose top is Py - 38.
                            g1J8.DrawImage(PicSt1_Sfs3_1_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 10 - 25 - 0.5 * ch_Teki1_1_Rt1_2(i) + 18), ch_Teki1_1_Py(i) - 15 - 23 + 16 - 9 * ch_Teki1_1_BkfCnt1_1(i), 14, 9 * ch_Teki1_1_BkfCnt1_1(i))
                            g1J8.Dispose()
                            g1J8 = Graphics.FromImage(CanvasWork)
                            g1J8.DrawImage(PicSt1_Sfs3_1.Image, CInt(ch_Teki1_1_Px(i) - 10 - 25 - 0.5 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 23, 50, 60)
                            g1J8.Dispose()

                            '右　ダメージPic + 通常Pic
                            g1J8 = Graphics.FromImage(CanvasWork)
                            g1J8.DrawImage(PicSt1_Sfs3_1_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 10 + 25 + 0.5 * ch_Teki1_1_Rt1_2(i) + 18), ch_Teki1_1_Py(i) - 15 - 23 + 16 - 9 * ch_Teki1_1_BkfCnt1_1(i), 14, 9 * ch_Teki1_1_BkfCnt1_1(i))
                            g1J8.Dispose()
                            g1J8 = Graphics.FromImage(CanvasWork)
                            g1J8.DrawImage(PicSt1_Sfs3_1.Image, CInt(ch_Teki1_1_Px(i) - 10 + 25 + 0.5 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 23, 50, 60)
                            g1J8.Dispose()

                            'ダメージPic 通常Pic
                            g1J8 = Graphics.FromImage(CanvasWork)
                            ' These 120 by 50 pieces at Py - 12 move out 3.2 px per Rt1_3 step; at
                            ' rest their centres are Px - 45 and Px + 75.
                            g1J8.DrawImage(PicSt1_Sfs3_2.Image, CInt(ch_Teki1_1_Px(i) - 45 - 60 - 0.5 * ch_Teki1_1_Rt1_2(i) - 3.2 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 15 - 23 + 26, 120, 50)
                            g1J8.Dispose()
                            g1J8 = Graphics.FromImage(CanvasWork)
                            g1J8.DrawImage(PicSt1_Sfs3_3.Image, CInt(ch_Teki1_1_Px(i) - 45 + 60 + 0.5 * ch_Teki1_1_Rt1_2(i) + 3.2 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 15 - 23 + 26, 120, 50)
                            g1J8.Dispose()

                            '機銃　接続アーム
                            If i = 38 Then

                                ''機銃　接続アーム（通常時）
                                '左　ダメージPic 通常Pic
                                g1J8 = Graphics.FromImage(CanvasWork)
                                ' Only slot 38 gets the parts in this If, all drawn between the
                                ' base and the rotated pallets; the two 50 by 120 arms at Py + 21
                                ' use the 0.8 Rt1_2 spread.
                                g1J8.DrawImage(PicSt1_Sfs4_6.Image, CInt(ch_Teki1_1_Px(i) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 + 36, 50, 120)
                                g1J8.Dispose()
                                '右　ダメージPic 通常Pic
                                g1J8 = Graphics.FromImage(CanvasWork)
                                g1J8.DrawImage(PicSt1_Sfs4_6.Image, CInt(ch_Teki1_1_Px(i) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 + 36, 50, 120)
                                g1J8.Dispose()

                                '　　　　　　　　　　砲頭上　　砲頭下　　接続アーム
                                '待機用の大砲台左本体砲頭上　下接続アームPic
                                g1J8 = Graphics.FromImage(CanvasWork)
                                ' These 60 by 160 pieces also move 7.1 px out per Rt1_4 step, the
                                ' largest per-step factor in this method.
                                g1J8.DrawImage(PicSt1_Sfs4_7.Image, CInt(ch_Teki1_1_Px(i) - 15 - 30 - 0.5 * ch_Teki1_1_Rt1_2(i) - 3.2 * ch_Teki1_1_Rt1_3(i) - 7.1 * ch_Teki1_1_Rt1_4(i)), ch_Teki1_1_Py(i) - 15 - 23 + 26 - 55, 60, 160)
                                g1J8.Dispose()
                                '右　待機用の大砲台右本体砲頭上 砲頭下　接続アームPic
                                g1J8 = Graphics.FromImage(CanvasWork)
                                g1J8.DrawImage(PicSt1_Sfs4_8.Image, CInt(ch_Teki1_1_Px(i) - 15 + 30 + 0.5 * ch_Teki1_1_Rt1_2(i) + 3.2 * ch_Teki1_1_Rt1_3(i) + 7.1 * ch_Teki1_1_Rt1_4(i)), ch_Teki1_1_Py(i) - 15 - 23 + 26 - 55, 60, 160)
                                g1J8.Dispose()

                                '中央　ダメージPic 通常Pic
                                g1J8 = Graphics.FromImage(CanvasWork)
                                ' The centre strip shrinks with BkfCnt1_1 like the railgun's:
                                ' bottom fixed at Py - 89, height 60 - 6 * BkfCnt1_1, 14 wide and
                                ' centred on Px + 15.
                                g1J8.DrawImage(PicSt1_Sfs4_6_Bkf00.Image, ch_Teki1_1_Px(i) + 8, ch_Teki1_1_Py(i) - 15 - 86 + 12 - 60 + 6 * ch_Teki1_1_BkfCnt1_1(i), 14, 60 - 6 * ch_Teki1_1_BkfCnt1_1(i))
                                g1J8.Dispose()
                                g1J8 = Graphics.FromImage(CanvasWork)
                                g1J8.DrawImage(PicSt1_Sfs4_6.Image, ch_Teki1_1_Px(i) - 10, ch_Teki1_1_Py(i) - 15 - 86, 50, 120)
                                g1J8.Dispose()

                                '待機用の大砲台左砲頭　ch_Teki1_1_BkfCnt1_1対応。ch_Teki1_1_Rt1_7逆順対応の([0]3→[1]2→[2]1→[3]0)×(BkfCnt1_1のDrawImage毎で加算) 4
                                ' - Drawtu3でBkfCnt1_1を1→2→3→4としており、この場合三段で四枚目が空位置のDrawtuとなっている。これを反対に加算する。

                                '左　ダメージPic 通常Pic
                                g1J8 = Graphics.FromImage(CanvasWork)
                                ' Strip x is the 80-wide sprite's left edge + 6 + 3.4 * BkfCnt1_1
                                ' and its width is 68 - 6.8 * BkfCnt1_1, so it stays centred 40 px
                                ' in; its bottom stays 28 px below the sprite's top at Py - 140,
                                ' with height 170 - 17 * BkfCnt1_1. BkfCnt1_1 = 5 gives 34 by 85.
                                g1J8.DrawImage(PicSt1_Sfs4_9_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 25 - 40 - 1.3 * ch_Teki1_1_Rt1_2(i) + 6 + 3.4 * ch_Teki1_1_BkfCnt1_1(i)), _
                                                                                         ch_Teki1_1_Py(i) - 15 - 86 - 39 + 28 - 170 + 17 * ch_Teki1_1_BkfCnt1_1(i), _
                                                                                         CInt(80 - 6 - 6 - 6.8 * ch_Teki1_1_BkfCnt1_1(i)), _
                                                                                         170 - 17 * ch_Teki1_1_BkfCnt1_1(i))
                                g1J8.Dispose()

                                g1J8 = Graphics.FromImage(CanvasWork)
                                g1J8.DrawImage(PicSt1_Sfs4_9.Image, CInt(ch_Teki1_1_Px(i) - 25 - 40 - 1.3 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 86 - 39, 80, 120)
                                g1J8.Dispose()
                                '右　ダメージPic 通常Pic
                                g1J8 = Graphics.FromImage(CanvasWork)
                                ' Mirror of the left piece, with the 1.3 px per Rt1_2 spread added
                                ' instead of subtracted.
                                g1J8.DrawImage(PicSt1_Sfs4_9_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 25 + 40 + 1.3 * ch_Teki1_1_Rt1_2(i) + 6 + 3.4 * ch_Teki1_1_BkfCnt1_1(i)), _
                                                                                         ch_Teki1_1_Py(i) - 15 - 86 - 39 + 28 - 170 + 17 * ch_Teki1_1_BkfCnt1_1(i), _
                                                                                         CInt(80 - 6 - 6 - 6.8 * ch_Teki1_1_BkfCnt1_1(i)), _
                                                                                         170 - 17 * ch_Teki1_1_BkfCnt1_1(i))
                                g1J8.Dispose()

                                g1J8 = Graphics.FromImage(CanvasWork)
                                g1J8.DrawImage(PicSt1_Sfs4_9.Image, CInt(ch_Teki1_1_Px(i) - 25 + 40 + 1.3 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 86 - 39, 80, 120)
                                g1J8.Dispose()

                            End If

                            '機銃 - アーム パレット [左]
                            Dim g1J9 As System.Drawing.Graphics
                            Dim mat9 As System.Drawing.Drawing2D.Matrix
                            mat9 = New Drawing2D.Matrix()
                            ' The left pallet turns by 1.5 * Rt1_10 about its own centre, 20 px
                            ' into its 40 width and 25 px down its 50 height.
                            mat9.RotateAt(1.5 * ch_Teki1_1_Rt1_10(i), _
                                          New Point(CInt(ch_Teki1_1_Px(i) - 45 - 60 - 0.5 * ch_Teki1_1_Rt1_2(i) - 3.2 * ch_Teki1_1_Rt1_3(i) + 55 + 20), _
                                                                 ch_Teki1_1_Py(i) - 15 - 23 + 26 + 16 + 25))
                            g1J9 = Graphics.FromImage(CanvasWork)
                            g1J9.Transform = mat9

                            ' The pallet goes on before its flame on the same rotated Graphics, so
                            ' the flame lies on top and shares the tilt.
                            g1J9.DrawImage(PicSt1_Sfs3_4.Image, CInt(ch_Teki1_1_Px(i) - 45 - 60 - 0.5 * ch_Teki1_1_Rt1_2(i) - 3.2 * ch_Teki1_1_Rt1_3(i) + 55), _
                                                                      ch_Teki1_1_Py(i) - 15 - 23 + 26 + 16, 40, 50)

                            'ダメージPic 通常Pic
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then

                                ' The flame is drawn through the pallet's rotated Graphics so it
                                ' tilts with the pallet. While Py is between 80 and B720 - 100,
                                ' Rnd.Next(12) raises it by a new amount each frame, which gives
                                ' the flicker. Outside that band it sits still at the +41
                                ' position.
                                g1J9.DrawImage(PicSt1_Sfs3_5.Image, CInt(ch_Teki1_1_Px(i) - 45 - 60 - 0.5 * ch_Teki1_1_Rt1_2(i) - 3.2 * ch_Teki1_1_Rt1_3(i) + 55 + 10), _
                                                                               ch_Teki1_1_Py(i) - 15 - 23 + 26 + 16 + 41 - Rnd.Next(12), 20, 42)  'PowerMaxからの差分

                            Else

                                ' Outside the band the flame keeps the fixed position; 20 wide at
                                ' +10, it is centred on the 40-wide pallet.
                                g1J9.DrawImage(PicSt1_Sfs3_5.Image, CInt(ch_Teki1_1_Px(i) - 45 - 60 - 0.5 * ch_Teki1_1_Rt1_2(i) - 3.2 * ch_Teki1_1_Rt1_3(i) + 55 + 10), _
                                                     ch_Teki1_1_Py(i) - 15 - 23 + 26 + 16 + 41, 20, 42)  'PowerMaxからの差分

                            End If
                            g1J9.Dispose()
                            mat9.Dispose()

                            'ダメージPic 通常Pic
                            '----------------------------
                            '機銃 - アーム　パレット [右]
                            '----------------------------
                            Dim g1J10 As System.Drawing.Graphics
                            Dim mat10 As System.Drawing.Drawing2D.Matrix
                            mat10 = New Drawing2D.Matrix()
                            ' The right pallet turns by -1.5 * Rt1_10, so the two pallets tilt as
                            ' mirror images, unlike the tank's pallets, which share one angle. At
                            ' rest their centres are Px - 30 and Px + 60.
                            mat10.RotateAt(-1.5 * ch_Teki1_1_Rt1_10(i), _
                                           New Point(CInt(ch_Teki1_1_Px(i) - 45 + 60 + 0.5 * ch_Teki1_1_Rt1_2(i) + 3.2 * ch_Teki1_1_Rt1_3(i) + 25 + 20), _
                                                                  ch_Teki1_1_Py(i) - 15 - 23 + 26 + 16 + 25))
                            g1J10 = Graphics.FromImage(CanvasWork)
                            g1J10.Transform = mat10

                            g1J10.DrawImage(PicSt1_Sfs3_4.Image, CInt(ch_Teki1_1_Px(i) - 45 + 60 + 0.5 * ch_Teki1_1_Rt1_2(i) + 3.2 * ch_Teki1_1_Rt1_3(i) + 25), _
                                                                       ch_Teki1_1_Py(i) - 15 - 23 + 26 + 16, 40, 50)

                            'ダメージPic 通常Pic
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then

                                ' The same Py band is tested again for this flame, so both flames
                                ' flicker or stay still together.
                                g1J10.DrawImage(PicSt1_Sfs3_5.Image, CInt(ch_Teki1_1_Px(i) - 45 + 60 + 0.5 * ch_Teki1_1_Rt1_2(i) + 3.2 * ch_Teki1_1_Rt1_3(i) + 25 + 10), _
                                                                                ch_Teki1_1_Py(i) - 15 - 23 + 26 + 16 + 41 - Rnd.Next(12), 20, 42)  'PowerMaxからの差分

                            Else

                                g1J10.DrawImage(PicSt1_Sfs3_5.Image, CInt(ch_Teki1_1_Px(i) - 45 + 60 + 0.5 * ch_Teki1_1_Rt1_2(i) + 3.2 * ch_Teki1_1_Rt1_3(i) + 25 + 10), _
                                                     ch_Teki1_1_Py(i) - 15 - 23 + 26 + 16 + 41, 20, 42)  'PowerMaxからの差分

                            End If
                            g1J10.Dispose()
                            mat10.Dispose()

                        End If

                        'ジャンプ戦闘機
                        '本体　通常Pic
                        If i >= 39 And i <= 48 Then
                            '(ca1)

                            '本体　左
                            Dim g1J3A As System.Drawing.Graphics      '配置
                            ' Slots 39 to 48 call no Kaihei helper; every layer shares one 180 +
                            ' Mr1_1 rotation about (Px + 15, Py + 15).
                            Dim mat3A As System.Drawing.Drawing2D.Matrix
                            mat3A = New Drawing2D.Matrix()
                            mat3A.RotateAt(180 + ch_Teki1_1_Mr1_1(i), _
                                           New Point(ch_Teki1_1_Px(i) + 15, _
                                                     ch_Teki1_1_Py(i) + 15))
                            g1J3A = Graphics.FromImage(CanvasWork)
                            ' The exhaust strip drawn first is 18 wide at Px + 6, centred on Px +
                            ' 15, with its bottom fixed at Py - 8 and 7 px added per BkfCnt1_1
                            ' step.
                            g1J3A.Transform = mat3A

                            '本体　ファイヤーPic
                            g1J3A.DrawImage(PicSt1_Jfs0_0_Bkf00.Image, ch_Teki1_1_Px(i) + 6, ch_Teki1_1_Py(i) - 15 + 7 - 7 * ch_Teki1_1_BkfCnt1_1(i), 18, 7 * ch_Teki1_1_BkfCnt1_1(i))

                            '本体上　通常Pic
                            g1J3A.DrawImage(PicSt1_Sfs0_0.Image, ch_Teki1_1_Px(i) - 10, ch_Teki1_1_Py(i) - 15, 50, 60)

                            '本体ファイヤー下
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then

                                ' This follows the same flicker rule as the gun flames, with a
                                ' random upward shift only while Py is between 80 and B720 - 100.
                                ' The flame is drawn last so it lies over the body.
                                g1J3A.DrawImage(PicSt1_Jfs0_1.Image, ch_Teki1_1_Px(i) + 2, ch_Teki1_1_Py(i) - 15 + 40 - Rnd.Next(12), 26, 66)  'PowerMaxからの差分

                            Else

                                ' The still flame is 26 wide at Px + 2, centred on Px + 15, and
                                ' starts at Py + 25, below the body's centre line.
                                g1J3A.DrawImage(PicSt1_Jfs0_1.Image, ch_Teki1_1_Px(i) + 2, ch_Teki1_1_Py(i) - 15 + 40, 26, 66)     '26=14+6+6

                            End If
                            g1J3A.Dispose()
                            mat3A.Dispose()

                        End If

                        'ジャンプ機銃台
                        '本体Bkf.イメージ + 本体通常
                        If i >= 49 And i <= 54 Then
                            '(ca1)

                            '回避判定
                            Call Teki1_1_Kaihei2_4(i)   'ジャンプ機銃台　項目番号範囲

                            '機銃台
                            Dim g1J14 As System.Drawing.Graphics     '配置
                            Dim mat14 As System.Drawing.Drawing2D.Matrix
                            mat14 = New Drawing2D.Matrix()
                            ' Slots 49 to 54 rotate by Mr1_1 alone, without the 180 used at slots
                            ' 39 to 48, so with Mr1_1 at 0 this platform is drawn upright while a
                            ' lone jump fighter is drawn upside down.
                            mat14.RotateAt(ch_Teki1_1_Mr1_1(i), _
                                           New Point(ch_Teki1_1_Px(i) + 15, _
                                                    ch_Teki1_1_Py(i) + 15))
                            g1J14 = Graphics.FromImage(CanvasWork)
                            g1J14.Transform = mat14

                            '本体　左
                            g1J14.DrawImage(PicSt1_Jfs0_2_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(i) + 16), ch_Teki1_1_Py(i) - 15 - 45 + 24 - 8 * ch_Teki1_1_BkfCnt1_1(i), 18, 8 * ch_Teki1_1_BkfCnt1_1(i))

                            ' Side pieces are 50 by 100 with their top at Py - 60; the 18-wide
                            ' strip at +16 is centred 25 px in and keeps its bottom at Py - 36.
                            g1J14.DrawImage(PicSt1_Jfs0_2.Image, CInt(ch_Teki1_1_Px(i) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 45, 50, 100)

                            '本体　右
                            g1J14.DrawImage(PicSt1_Jfs0_2_Bkf00.Image, CInt(ch_Teki1_1_Px(i) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(i) + 16), ch_Teki1_1_Py(i) - 15 - 45 + 24 - 8 * ch_Teki1_1_BkfCnt1_1(i), 18, 8 * ch_Teki1_1_BkfCnt1_1(i))

                            g1J14.DrawImage(PicSt1_Jfs0_2.Image, CInt(ch_Teki1_1_Px(i) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 45, 50, 100)

                            '機銃台　ジャンプ戦闘機　本体
                            g1J14.DrawImage(PicSt1_Jfs0_0_Bkf00.Image, ch_Teki1_1_Px(i) + 6, ch_Teki1_1_Py(i) - 15 + 7 - 7 * ch_Teki1_1_BkfCnt1_1(i), 18, 7 * ch_Teki1_1_BkfCnt1_1(i))

                            ' The jump fighter's body and flame are then drawn over the side
                            ' pieces with the same placement as at slots 39 to 48, but inside this
                            ' platform's rotation.
                            g1J14.DrawImage(PicSt1_Sfs0_0.Image, ch_Teki1_1_Px(i) - 10, ch_Teki1_1_Py(i) - 15, 50, 60)

                            'ジャンプ戦闘機 本体ファイヤー　ch_Teki1_1_BkfCnt1_1対応。ch_Teki1_1_Rt1_7逆順対応の([0]3→[1]2→[2]1→[3]0)、×(BkfCnt1_1のDrawImage毎で加算) 4
                            ' - Drawtu3でBkfCnt1_1を1→2→3→4としており、この場合三段で四枚目が空位置のDrawtuとなっている。これを反対に加算する。

                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= B720 - 100 Then

                                ' The same Py band decides between the flickering and the still
                                ' flame.
                                g1J14.DrawImage(PicSt1_Jfs0_1.Image, ch_Teki1_1_Px(i) + 2, ch_Teki1_1_Py(i) - 15 + 40 - Rnd.Next(12), 26, 66)  'PowerMaxからの差分

                            Else

                                g1J14.DrawImage(PicSt1_Jfs0_1.Image, ch_Teki1_1_Px(i) + 2, ch_Teki1_1_Py(i) - 15 + 40, 26, 66)     '26=14+6+6

                            End If
                            g1J14.Dispose()
                            mat14.Dispose()


                        End If

                        '円回転車＆Bossギロチン > 小ギロチンのみ通常Pic(29段)
                        If i = 56 Then
                            '(ca1)

                            '回避判定
                            Call Teki1_1_Kaihei2_8(i)   '円回転車ギロチンBoss　項目番号範囲

                            '分断判定
                            Call Teki1_1_Kaihei9_10(i)   'Long分断時

                            ' Slot 56 is drawn entirely by DisplayTeki_0_56_St1_Fbs_No1, after
                            ' both helpers have run for it.
                            Call DisplayTeki_0_56_St1_Fbs_No1(CanvasWork, i)

                        End If

                    End If 'If ch_Teki1_1_BonBon(i) = 0 Then     '分断（0:未分断）　進行による判定以外

                    '分断時　敵表示
                    If ch_Teki1_1_BonBon(i) > 0 Then

                        ' The split path gets only the slot index, not CanvasWork, and runs for
                        ' every active slot with BonBon above 0, slot 55 included.
                        Call Ptn_ch_Teki1_1_BonBon_Cnt(i)

                    End If

                End If

            Next i


        End If 'If m_Back_No = 1 Or m_Back_No = 6 Then


    End Sub

#End Region

End Class
