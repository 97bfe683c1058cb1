' Paints the parts of up to 57 numbered slots onto one shared bitmap in a single pass, and only
' while m_Back_No is 3. DisplayTeki_0_56_St3 walks the ch_Teki1_1_* arrays by slot index. An
' active slot whose BonBon value is 0 has its parts drawn by the branch that matches its index
' range. A slot with a positive BonBon value is passed to Ptn_ch_Teki1_1_BonBon_Cnt instead. Every
' branch calls Teki1_1_Kaihei9_10 before drawing, and most call Teki1_1_Kaihei2_8 first, so
' whatever those routines update is already in place for that slot's draws. Each part is placed
' from ch_Teki1_1_Px and Py, spread sideways by the Rt1_* values, stretched by BkfCnt1_1, and in
' some groups rotated about a pivot; draw order is paint order, so later images cover earlier
' ones.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "敵の現れ方"
    '=============================================================================================
    '	敵の現れ方     
    '=============================================================================================

    Private Sub DisplayTeki_0_56_St3(ByVal CanvasWork As Bitmap)
        '○出始め、背景と共に動く

        If m_Back_No = 3 Then
            ' Slots are visited from 0 up to 56 and all paint onto the same CanvasWork, so where
            ' two slots overlap, the higher index is drawn on top. Indices 44 to 55 match none of
            ' the range tests below. An active slot there with BonBon 0 gets no parts from this
            ' method, but it still reaches the BonBon check at the end of the loop body.
            For i As Integer = 0 To 56
                ' Only the value 1 counts as on. Any other value skips both the drawing and the
                ' BonBon handling for this slot in this pass.
                If ch_Teki1_1_Active(i) = 1 Then                               'ON
                    ' BonBon 0 is the only state in which parts are drawn. The positive case is
                    ' tested separately after the drawing block, not as an Else, so BonBon is read
                    ' again after the Kaihei calls have run. A slot that those calls move from 0
                    ' to a positive value is drawn and then also counted in the same pass. A
                    ' negative value does neither.
                    If ch_Teki1_1_BonBon(i) = 0 Then
                        '--------------
                        'ここから描画
                        '--------------

                        If i >= 0 And i <= 4 Then                                                       '----------
                            ' Runs before any part of the slot is drawn, so any state it changes
                            ' for this slot is what the draws below read in this same pass. Slots
                            ' 0 to 4 call only this routine, not Teki1_1_Kaihei2_8.
                            Call Teki1_1_Kaihei9_10(i)
                            '翼１(後ろ)  非表示

                            'ステルス翼１(後ろ)　ｄk
                            Using Graphics_Teki1_1_St3_Bkf As Graphics = Graphics.FromImage(CanvasWork)
                                ' This strip keeps its bottom edge fixed at Py - 37 and grows
                                ' upward with BkfCnt1_1: its top is Py - 37 - 7 * count and its
                                ' height is 7 * count. With count 3 it is 21 pixels tall, spanning
                                ' Py - 58 to Py - 37. With count 0 it has no height. An x of Px -
                                ' 4 and a width of 38 centre it on Px + 15.
                                Graphics_Teki1_1_St3_Bkf.DrawImage(PicSt3_Hou0_2_Bkf00.Image, ch_Teki1_1_Px(i) - 4, (ch_Teki1_1_Py(i) - 45 + 8 - 7 * ch_Teki1_1_BkfCnt1_1(i)), 38, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            End Using
                            'ステルス翼１(後ろ)
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Drawn after the strip, so it covers the strip where they
                                ' overlap. Its left edge Px - 20 plus half of its 70-pixel width
                                ' puts its centre at Px + 15. That is the vertical axis shared by
                                ' every centred part in this method, and the paired left and right
                                ' parts mirror about it.
                                gCanvas.DrawImage(PicSt3_Hou0_2.Image, ch_Teki1_1_Px(i) - 20, ch_Teki1_1_Py(i) - 45, 70, 120)
                            End Using

                            'ステルス機体(後ろ)          '30
                            Dim Graphics_Teki1_1_St3_0 As Graphics
                            ' The matrix and this Graphics are created and disposed by hand rather
                            ' than in a Using block. The transform applies only to draws made
                            ' through this one Graphics, and both objects are released at the end
                            ' of the group.
                            Dim objMatrix_Teki1_1_St3_0 As New System.Drawing.Drawing2D.Matrix
                            ' RotateAt takes degrees, so the angle is 1.5 degrees per unit of
                            ' Rt1_10. A value of 10 turns the group 15 degrees, clockwise on
                            ' screen because y grows downward. The pivot Px + 15, Py + 15 is the
                            ' centre of the 90 by 70 image drawn below at Px - 30, Py - 20, so
                            ' that image spins in place.
                            objMatrix_Teki1_1_St3_0.RotateAt(1.5 * ch_Teki1_1_Rt1_10(i), New Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                            Graphics_Teki1_1_St3_0 = Graphics.FromImage(CanvasWork)
                            ' Assigning the matrix to Transform sends every later DrawImage on
                            ' this Graphics through the rotation, including the jittered one.
                            ' Parts drawn through their own fresh Graphics stay unrotated, which
                            ' is why each rotated group gets a separate Graphics.
                            Graphics_Teki1_1_St3_0.Transform = objMatrix_Teki1_1_St3_0

                            '外部燃料　　ｄk
                            Graphics_Teki1_1_St3_0.DrawImage(PicSt3_Hou0_0_Bkf00.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 8, ch_Teki1_1_Py(i) - 20 + 6 - 5 * ch_Teki1_1_BkfCnt1_1(i)), New Size(46, 5 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(46, 50)), GraphicsUnit.Pixel)
                            ' Drawn over the strip just before it. That strip copies the fixed 46
                            ' by 50 source rectangle into a 46 by 5 * BkfCnt1_1 box whose bottom
                            ' stays at Py - 14. At count 10 it appears at natural size, at count 5
                            ' it is squeezed to half height, and above 10 it is stretched.
                            Graphics_Teki1_1_St3_0.DrawImage(PicSt3_Hou0_0.Image, ch_Teki1_1_Px(i) - 30, ch_Teki1_1_Py(i) - 20, 90, 70)

                            '後部武装　　ｎ
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= (B720 - 100) Then
                                ' The jitter applies only while Py is within 80 to B720 - 100
                                ' inclusive. Rnd.Next(12) is subtracted from y each frame, so the
                                ' exhaust jumps by a fresh amount every draw. Outside the band it
                                ' stays at its rest position. Every jittered part in this method
                                ' uses this same band test.
                                Graphics_Teki1_1_St3_0.DrawImage(PicSt3_Hou0_1.Image, ch_Teki1_1_Px(i) - 7, ch_Teki1_1_Py(i) - 20 + 60 - CInt(Rnd.Next(12)), 44, 76)
                            Else
                                ' This is the rest position, at y = Py + 40. Inside the band, the
                                ' jittered copy sits 0 to 11 pixels higher. A left edge of Px - 7
                                ' and a width of 44 again centre the part on Px + 15.
                                Graphics_Teki1_1_St3_0.DrawImage(PicSt3_Hou0_1.Image, ch_Teki1_1_Px(i) - 7, ch_Teki1_1_Py(i) - 20 + 60, 44, 76)
                            End If
                            ' Disposed right after its last draw, so the next group starts from a
                            ' fresh Graphics with no rotation.
                            Graphics_Teki1_1_St3_0.Dispose()
                            objMatrix_Teki1_1_St3_0.Dispose()

                        End If                                                                          '----------

                        ' Slots 5 to 9 repeat the body of slots 0 to 4 with the same offsets. The
                        ' body comes after the four wings and their rotated parts, so it covers
                        ' the wing roots.
                        If i >= 5 And i <= 9 Then
                            ' Slots 5 to 9 call Teki1_1_Kaihei2_8 first and then
                            ' Teki1_1_Kaihei9_10, both before drawing. Slots 30 to 43 and 56 use
                            ' the same order.
                            Call Teki1_1_Kaihei2_8(i)
                            Call Teki1_1_Kaihei9_10(i)
                            '翼１(後ろ)　両翼／翼２(後ろ)　両翼／翼３(後ろ)　両翼
                            'ステルス翼１(後ろ)　ｄk  両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Left lower wing. Its left edge Px - 55 - 0.6 * Rt1_2 and width
                                ' 70 put its centre 35 + 0.6 * Rt1_2 pixels left of the Px + 15
                                ' axis, and its mirror later sits the same distance to the right.
                                ' With Rt1_2 at 10 the centres are Px - 26 and Px + 56, so each
                                ' unit of Rt1_2 widens the gap by 1.2 pixels. CInt rounds to the
                                ' nearest whole pixel, and halves go to the even number.
                                gCanvas.DrawImage(PicSt3_Hou0_3.Image, CInt(ch_Teki1_1_Px(i) - 20 - 35 - 0.6 * ch_Teki1_1_Rt1_2(i)), (ch_Teki1_1_Py(i) - 45 + 65), 70, 140)
                            End Using


                            '主背部　非表示
                            'ステルス機体(後ろ)  回転移
                            Dim Graphics_Teki1_1_St3_1_1 As Graphics
                            Dim objMatrix_Teki1_1_St3_1_1 As New System.Drawing.Drawing2D.Matrix
                            ' The pivot's x is the wing's left edge plus 35, which is the centre
                            ' of the 20-pixel-wide part drawn at that edge plus 25. Its y, Py +
                            ' 80, lies 10 pixels below that part's top at Py + 70. This group
                            ' turns at +1.5 degrees per unit while its right-hand mirror turns at
                            ' -1.5, so the pair swing as reflections of each other.
                            objMatrix_Teki1_1_St3_1_1.RotateAt(1.5 * ch_Teki1_1_Rt1_10(i), New Point((ch_Teki1_1_Px(i) - 20 - 35 - 0.6 * ch_Teki1_1_Rt1_2(i)) + 25 + 10, ch_Teki1_1_Py(i) - 45 + 65 + 50 + 10))
                            Graphics_Teki1_1_St3_1_1 = Graphics.FromImage(CanvasWork)
                            Graphics_Teki1_1_St3_1_1.Transform = objMatrix_Teki1_1_St3_1_1

                            '翼パーツ　両翼　回転移
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= (B720 - 100) Then
                                ' Rnd.Next(10) gives 0 to 9, so these parts shake by at most 9
                                ' pixels, a little less than the Rnd.Next(12) parts. The shake is
                                ' applied before the rotation, so it moves along the rotated
                                ' vertical rather than straight up the screen.
                                Graphics_Teki1_1_St3_1_1.DrawImage(PicSt3_Hou0_5.Image, CInt(ch_Teki1_1_Px(i) - 20 - 35 - 0.6 * ch_Teki1_1_Rt1_2(i) + 25), ch_Teki1_1_Py(i) - 45 + 65 + 50 - CInt(Rnd.Next(10)), 20, 36)
                            Else
                                ' Same placement with no shake, used when Py is outside the band.
                                Graphics_Teki1_1_St3_1_1.DrawImage(PicSt3_Hou0_5.Image, CInt(ch_Teki1_1_Px(i) - 20 - 35 - 0.6 * ch_Teki1_1_Rt1_2(i) + 25), ch_Teki1_1_Py(i) - 45 + 65 + 50, 20, 36)
                            End If
                            ' Released before the next group creates its own Graphics with a
                            ' different pivot and angle.
                            Graphics_Teki1_1_St3_1_1.Dispose()
                            objMatrix_Teki1_1_St3_1_1.Dispose()

                            'ステルス翼１(後ろ)　ｄk  両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Right lower wing, the mirror of the left one. Its left edge is
                                ' Px + 15 + 0.6 * Rt1_2, so its centre sits 35 + 0.6 * Rt1_2 right
                                ' of Px + 15. At Rt1_2 0 the two 70-pixel wings meet edge to edge
                                ' at Px + 15.
                                gCanvas.DrawImage(PicSt3_Hou0_3.Image, CInt(ch_Teki1_1_Px(i) - 20 + 35 + 0.6 * ch_Teki1_1_Rt1_2(i)), (ch_Teki1_1_Py(i) - 45 + 65), 70, 140)
                            End Using

                            'ステルス機体(後ろ)  回転移
                            Dim Graphics_Teki1_1_St3_1_2 As Graphics
                            Dim objMatrix_Teki1_1_St3_1_2 As New System.Drawing.Drawing2D.Matrix
                            ' A negative angle makes the right part turn opposite to the left one
                            ' for the same Rt1_10, which keeps the pair mirrored about Px + 15.
                            objMatrix_Teki1_1_St3_1_2.RotateAt(-1.5 * ch_Teki1_1_Rt1_10(i), New Point((ch_Teki1_1_Px(i) - 20 + 35 + 0.6 * ch_Teki1_1_Rt1_2(i)) + 25 + 10, ch_Teki1_1_Py(i) - 45 + 65 + 50 + 10))
                            Graphics_Teki1_1_St3_1_2 = Graphics.FromImage(CanvasWork)
                            Graphics_Teki1_1_St3_1_2.Transform = objMatrix_Teki1_1_St3_1_2

                            '翼パーツ　両翼　回転移
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= (B720 - 100) Then
                                ' Same shake range as the left side, but Rnd.Next is called again,
                                ' so the left and right parts get independent offsets each frame.
                                Graphics_Teki1_1_St3_1_2.DrawImage(PicSt3_Hou0_5.Image, CInt(ch_Teki1_1_Px(i) - 20 + 35 + 0.6 * ch_Teki1_1_Rt1_2(i) + 25), ch_Teki1_1_Py(i) - 45 + 65 + 50 - CInt(Rnd.Next(10)), 20, 36)
                            Else
                                Graphics_Teki1_1_St3_1_2.DrawImage(PicSt3_Hou0_5.Image, CInt(ch_Teki1_1_Px(i) - 20 + 35 + 0.6 * ch_Teki1_1_Rt1_2(i) + 25), ch_Teki1_1_Py(i) - 45 + 65 + 50, 20, 36)
                            End If
                            Graphics_Teki1_1_St3_1_2.Dispose()
                            objMatrix_Teki1_1_St3_1_2.Dispose()

                            'ステルス翼２(後ろ)      両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Upper left wing, 96 pixels above the lower pair at y = Py - 141.
                                ' It is pushed out by 1.4 * Rt1_2 instead of 0.6, so the upper
                                ' pair spreads more than twice as fast. At Rt1_2 10, its centre is
                                ' Px - 34 against Px - 26 for the lower wing.
                                gCanvas.DrawImage(PicSt3_Hou0_4.Image, CInt(ch_Teki1_1_Px(i) - 20 - 35 - 1.4 * ch_Teki1_1_Rt1_2(i)), (ch_Teki1_1_Py(i) - 45 - 96), 70, 140)
                            End Using

                            '副背部　非表示
                            'ステルス機体(後ろ)  回転移
                            Dim Graphics_Teki1_1_St3_1_3 As Graphics
                            Dim objMatrix_Teki1_1_St3_1_3 As New System.Drawing.Drawing2D.Matrix
                            ' Here the left part turns at -1.5 and the right at +1.5, the opposite
                            ' of the lower pair, so the upper and lower parts on one side swing in
                            ' opposite directions. The pivot y, Py - 60, is 26 pixels below the
                            ' top Py - 86 of the part drawn beneath it.
                            objMatrix_Teki1_1_St3_1_3.RotateAt(-1.5 * ch_Teki1_1_Rt1_10(i), New Point((ch_Teki1_1_Px(i) - 20 - 35 - 1.4 * ch_Teki1_1_Rt1_2(i)) + 25 + 10, (ch_Teki1_1_Py(i) - 45 - 96 + 55 + 26)))
                            Graphics_Teki1_1_St3_1_3 = Graphics.FromImage(CanvasWork)
                            Graphics_Teki1_1_St3_1_3.Transform = objMatrix_Teki1_1_St3_1_3

                            '副背翼パーツ　両翼　回転移
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= (B720 - 100) Then
                                ' Rest y is Py - 86, less a 0 to 9 pixel shake inside the band.
                                Graphics_Teki1_1_St3_1_3.DrawImage(PicSt3_Hou0_6.Image, CInt(ch_Teki1_1_Px(i) - 20 - 35 - 1.4 * ch_Teki1_1_Rt1_2(i) + 25), (ch_Teki1_1_Py(i) - 45 - 96 + 55 - CInt(Rnd.Next(10))), 20, 36)
                            Else
                                Graphics_Teki1_1_St3_1_3.DrawImage(PicSt3_Hou0_6.Image, CInt(ch_Teki1_1_Px(i) - 20 - 35 - 1.4 * ch_Teki1_1_Rt1_2(i) + 25), (ch_Teki1_1_Py(i) - 45 - 96 + 55), 20, 36)
                            End If
                            Graphics_Teki1_1_St3_1_3.Dispose()
                            objMatrix_Teki1_1_St3_1_3.Dispose()

                            'ステルス翼２(後ろ)      両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Upper right wing, mirrored, with its centre at Px + 50 + 1.4 *
                                ' Rt1_2.
                                gCanvas.DrawImage(PicSt3_Hou0_4.Image, CInt(ch_Teki1_1_Px(i) - 20 + 35 + 1.4 * ch_Teki1_1_Rt1_2(i)), (ch_Teki1_1_Py(i) - 45 - 96), 70, 140)
                            End Using

                            'ステルス機体(後ろ)  回転移
                            Dim Graphics_Teki1_1_St3_1_4 As Graphics
                            Dim objMatrix_Teki1_1_St3_1_4 As New System.Drawing.Drawing2D.Matrix
                            ' +1.5 on this side, matching the sign swap of the upper left part.
                            objMatrix_Teki1_1_St3_1_4.RotateAt(1.5 * ch_Teki1_1_Rt1_10(i), New Point((ch_Teki1_1_Px(i) - 20 + 35 + 1.4 * ch_Teki1_1_Rt1_2(i)) + 25 + 10, (ch_Teki1_1_Py(i) - 45 - 96 + 55 + 26)))
                            Graphics_Teki1_1_St3_1_4 = Graphics.FromImage(CanvasWork)
                            Graphics_Teki1_1_St3_1_4.Transform = objMatrix_Teki1_1_St3_1_4

                            '副背翼パーツ　両翼　回転移
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= (B720 - 100) Then
                                ' Independent 0 to 9 pixel shake for the upper right part.
                                Graphics_Teki1_1_St3_1_4.DrawImage(PicSt3_Hou0_6.Image, CInt(ch_Teki1_1_Px(i) - 20 + 35 + 1.4 * ch_Teki1_1_Rt1_2(i) + 25), (ch_Teki1_1_Py(i) - 45 - 96 + 55 - CInt(Rnd.Next(10))), 20, 36)
                            Else
                                Graphics_Teki1_1_St3_1_4.DrawImage(PicSt3_Hou0_6.Image, CInt(ch_Teki1_1_Px(i) - 20 + 35 + 1.4 * ch_Teki1_1_Rt1_2(i) + 25), (ch_Teki1_1_Py(i) - 45 - 96 + 55), 20, 36)
                            End If
                            Graphics_Teki1_1_St3_1_4.Dispose()
                            objMatrix_Teki1_1_St3_1_4.Dispose()

                            'ステルス機体(後ろ)　ｄk   
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Grows upward from a fixed bottom at Py - 37 by 7 pixels per
                                ' BkfCnt1_1 count, exactly as in slots 0 to 4.
                                gCanvas.DrawImage(PicSt3_Hou0_2_Bkf00.Image, ch_Teki1_1_Px(i) - 4, (ch_Teki1_1_Py(i) - 45 + 8 - 7 * ch_Teki1_1_BkfCnt1_1(i)), 38, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            End Using
                            'ステルス機体(後ろ)   エンブレム欠け  両翼　この上に司令部の絵
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Drawn after the strip just above, so it covers the strip where
                                ' they overlap.
                                gCanvas.DrawImage(PicSt3_Hou0_2.Image, ch_Teki1_1_Px(i) - 20, ch_Teki1_1_Py(i) - 45, 70, 120)
                            End Using

                            'ステルス機体(後ろ)    ジェット推進  両翼　回転移
                            Dim Graphics_Teki1_1_St3_2_2 As Graphics
                            Dim objMatrix_Teki1_1_St3_2_2 As New System.Drawing.Drawing2D.Matrix
                            ' Same pivot as slots 0 to 4, the centre of the 90 by 70 image at Px -
                            ' 30, Py - 20, and the same +1.5 degrees per unit.
                            objMatrix_Teki1_1_St3_2_2.RotateAt(1.5 * ch_Teki1_1_Rt1_10(i), New Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                            Graphics_Teki1_1_St3_2_2 = Graphics.FromImage(CanvasWork)
                            Graphics_Teki1_1_St3_2_2.Transform = objMatrix_Teki1_1_St3_2_2

                            '外部燃料　両翼 　ｄk
                            Graphics_Teki1_1_St3_2_2.DrawImage(PicSt3_Hou0_0_Bkf00.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 8, ch_Teki1_1_Py(i) - 20 + 6 - 5 * ch_Teki1_1_BkfCnt1_1(i)), New Size(46, 5 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(46, 50)), GraphicsUnit.Pixel)

                            '外部燃料　両翼
                            Graphics_Teki1_1_St3_2_2.DrawImage(PicSt3_Hou0_0.Image, ch_Teki1_1_Px(i) - 30, ch_Teki1_1_Py(i) - 20, 90, 70)

                            '後部武装　両翼    n
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= (B720 - 100) Then
                                ' This part uses Rnd.Next(12), a 0 to 11 pixel shake, as in slots
                                ' 0 to 4, unlike the 0 to 9 of the wing parts above.
                                Graphics_Teki1_1_St3_2_2.DrawImage(PicSt3_Hou0_1.Image, ch_Teki1_1_Px(i) - 7, ch_Teki1_1_Py(i) - 20 + 60 - CInt(Rnd.Next(12)), 44, 76)
                            Else
                                Graphics_Teki1_1_St3_2_2.DrawImage(PicSt3_Hou0_1.Image, ch_Teki1_1_Px(i) - 7, ch_Teki1_1_Py(i) - 20 + 60, 44, 76)
                            End If
                            ' Last draw for slots 5 to 9, so its Graphics and matrix are released
                            ' here.
                            Graphics_Teki1_1_St3_2_2.Dispose()
                            objMatrix_Teki1_1_St3_2_2.Dispose()
                        End If

                        ' Slots 10 to 19 draw the same parts as slots 0 to 4, with
                        ' ch_Back1_0_0_Obj00_Rt1_2 added to every x and to the pivot. The whole
                        ' group therefore moves sideways with that value, while y is not shifted.
                        ' Only Teki1_1_Kaihei9_10 runs first.
                        If i >= 10 And i <= 19 Then
                            Call Teki1_1_Kaihei9_10(i)
                            'ステルス機体(後ろ)　ｄk
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' With ch_Back1_0_0_Obj00_Rt1_2 at 12, the strip's x moves from Px
                                ' - 4 to Px + 8 and its centre to Px + 27. Its height and y still
                                ' follow BkfCnt1_1 as in slots 0 to 4.
                                gCanvas.DrawImage(PicSt3_Hou0_2_Bkf00.Image, ch_Teki1_1_Px(i) - 4 + ch_Back1_0_0_Obj00_Rt1_2, (ch_Teki1_1_Py(i) - 45 + 8 - 7 * ch_Teki1_1_BkfCnt1_1(i)), 38, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            End Using
                            'ステルス機体(後ろ)   エンブレム欠け  両翼　この上に司令部の絵
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Hou0_2.Image, ch_Teki1_1_Px(i) - 20 + ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(i) - 45, 70, 120)
                            End Using

                            'ステルス機体(後ろ)   ジェット推進  両翼　回転移
                            Dim Graphics_Teki1_1_St3_2_3 As Graphics
                            Dim objMatrix_Teki1_1_St3_2_3 As New System.Drawing.Drawing2D.Matrix
                            ' The pivot takes the same shift as the images, so the rotation still
                            ' spins the fuel image about its own centre. Shifting only the images
                            ' would make them swing around the unshifted point instead.
                            objMatrix_Teki1_1_St3_2_3.RotateAt(1.5 * ch_Teki1_1_Rt1_10(i), New Point(ch_Teki1_1_Px(i) + 15 + ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(i) + 15))
                            Graphics_Teki1_1_St3_2_3 = Graphics.FromImage(CanvasWork)
                            Graphics_Teki1_1_St3_2_3.Transform = objMatrix_Teki1_1_St3_2_3

                            '外部燃料　両翼 　ｄk
                            Graphics_Teki1_1_St3_2_3.DrawImage(PicSt3_Hou0_0_Bkf00.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 8 + ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(i) - 20 + 6 - 5 * ch_Teki1_1_BkfCnt1_1(i)), New Size(46, 5 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(46, 50)), GraphicsUnit.Pixel)

                            '外部燃料　両翼
                            Graphics_Teki1_1_St3_2_3.DrawImage(PicSt3_Hou0_0.Image, ch_Teki1_1_Px(i) - 30 + ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(i) - 20, 90, 70)

                            '後部武装　両翼    n
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= (B720 - 100) Then
                                ' The shift applies to both the shaken copy and the rest copy, so
                                ' only y differs between the two branches.
                                Graphics_Teki1_1_St3_2_3.DrawImage(PicSt3_Hou0_1.Image, ch_Teki1_1_Px(i) - 7 + ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(i) - 20 + 60 - CInt(Rnd.Next(12)), 44, 76)
                            Else
                                Graphics_Teki1_1_St3_2_3.DrawImage(PicSt3_Hou0_1.Image, ch_Teki1_1_Px(i) - 7 + ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(i) - 20 + 60, 44, 76)
                            End If
                            Graphics_Teki1_1_St3_2_3.Dispose()
                            objMatrix_Teki1_1_St3_2_3.Dispose()
                        End If

                        ' Slots 20 to 29 mirror slots 10 to 19: ch_Back1_0_0_Obj00_Rt1_2 is
                        ' subtracted instead of added, and the rotation angle is negated. For the
                        ' same values, the two groups slide and turn in opposite directions.
                        If i >= 20 And i <= 29 Then
                            Call Teki1_1_Kaihei9_10(i)
                            'ステルス機体(後ろ)　ｄk
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' With the shift at 12, this strip starts at Px - 16, against Px +
                                ' 8 in the slots 10 to 19 case.
                                gCanvas.DrawImage(PicSt3_Hou0_2_Bkf00.Image, ch_Teki1_1_Px(i) - 4 - ch_Back1_0_0_Obj00_Rt1_2, (ch_Teki1_1_Py(i) - 45 + 8 - 7 * ch_Teki1_1_BkfCnt1_1(i)), 38, 7 * ch_Teki1_1_BkfCnt1_1(i))
                            End Using
                            'ステルス機体(後ろ)   エンブレム欠け  両翼　この上に司令部の絵
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Hou0_2.Image, ch_Teki1_1_Px(i) - 20 - ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(i) - 45, 70, 120)
                            End Using

                            'ステルス機体(後ろ)   ジェット推進  両翼　回転移
                            Dim Graphics_Teki1_1_St3_2_4 As Graphics
                            Dim objMatrix_Teki1_1_St3_2_4 As New System.Drawing.Drawing2D.Matrix
                            ' The angle is -1.5 per unit of Rt1_10, the opposite turn to slots 10
                            ' to 19. The pivot x takes the same subtracted shift as the images
                            ' below.
                            objMatrix_Teki1_1_St3_2_4.RotateAt(-1.5 * ch_Teki1_1_Rt1_10(i), New Point(ch_Teki1_1_Px(i) + 15 - ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(i) + 15))
                            Graphics_Teki1_1_St3_2_4 = Graphics.FromImage(CanvasWork)
                            Graphics_Teki1_1_St3_2_4.Transform = objMatrix_Teki1_1_St3_2_4

                            '外部燃料　両翼 　ｄk
                            Graphics_Teki1_1_St3_2_4.DrawImage(PicSt3_Hou0_0_Bkf00.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 8 - ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(i) - 20 + 6 - 5 * ch_Teki1_1_BkfCnt1_1(i)), New Size(46, 5 * ch_Teki1_1_BkfCnt1_1(i))), New Rectangle(New Point(0, 0), New Size(46, 50)), GraphicsUnit.Pixel)

                            '外部燃料　両翼
                            Graphics_Teki1_1_St3_2_4.DrawImage(PicSt3_Hou0_0.Image, ch_Teki1_1_Px(i) - 30 - ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(i) - 20, 90, 70)

                            '後部武装　両翼    n
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= (B720 - 100) Then
                                ' Same 0 to 11 shake as the other Rnd.Next(12) parts, with the
                                ' subtracted shift on x.
                                Graphics_Teki1_1_St3_2_4.DrawImage(PicSt3_Hou0_1.Image, ch_Teki1_1_Px(i) - 7 - ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(i) - 20 + 60 - CInt(Rnd.Next(12)), 44, 76)
                            Else
                                Graphics_Teki1_1_St3_2_4.DrawImage(PicSt3_Hou0_1.Image, ch_Teki1_1_Px(i) - 7 - ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(i) - 20 + 60, 44, 76)
                            End If
                            Graphics_Teki1_1_St3_2_4.Dispose()
                            objMatrix_Teki1_1_St3_2_4.Dispose()

                        End If

                        ' Slots 30 to 36 build their shape from parts pushed outward by a chain of
                        ' Rt1_2, Rt1_3, Rt1_4 and Rt1_5 terms. Each part further out adds one more
                        ' term, so outer parts move faster than inner ones as those values grow.
                        ' The pairs mirror about Px + 15.
                        If i >= 30 And i <= 36 Then                                'n追加済　定型
                            Call Teki1_1_Kaihei2_8(i)                              '信号②
                            Call Teki1_1_Kaihei9_10(i)                             '信号⑨    
                            'ステルス先端翼ベース(後ろ)  両翼            Sfs0_1　Sfs0_0共用
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Left base. A left edge of Px - 35 - 0.5 * Rt1_2 and width 50 put
                                ' its centre at Px - 10 - 0.5 * Rt1_2. Its y moves down 2 pixels
                                ' per unit of Rt1_4 from Py + 8. With Px 100 and Rt1_2 1, the x is
                                ' CInt(64.5), which rounds to the even 64.
                                gCanvas.DrawImage(PicSt3_Sfs0_1.Image,
                                                         CInt(ch_Teki1_1_Px(i) - 10 - 25 - 0.5 * ch_Teki1_1_Rt1_2(i)), CInt(ch_Teki1_1_Py(i) - 15 + 43 - 20 + 2 * ch_Teki1_1_Rt1_4(i)), 50, 50)
                            End Using
                            'ステルス先端翼ベース(後ろ)  両翼            Sfs0_1　Sfs0_0共用
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Right base with the same y. Its centre is Px + 40 + 0.5 * Rt1_2,
                                ' the mirror of the left base about Px + 15.
                                gCanvas.DrawImage(PicSt3_Sfs0_1.Image,
                                                         CInt(ch_Teki1_1_Px(i) - 10 + 25 + 0.5 * ch_Teki1_1_Rt1_2(i)), CInt(ch_Teki1_1_Py(i) - 15 + 43 - 20 + 2 * ch_Teki1_1_Rt1_4(i)), 50, 50)
                            End Using

                            '主脚部？　ｄk                        Sfs0_0　bkf00として追加
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Unlike the strips for slots 0 to 9, this one shrinks as
                                ' BkfCnt1_1 rises: its height is 80 - 8 * count and its bottom
                                ' stays fixed at Py + 1. At count 0 it is 80 tall from Py - 79, at
                                ' count 5 it is 40 tall from Py - 39, and at count 10 it has no
                                ' height. Px + 7 with width 16 centres it on Px + 15.
                                gCanvas.DrawImage(PicSt3_Sfs0_0_Bkf00.Image,
                                                         ch_Teki1_1_Px(i) + 7, ch_Teki1_1_Py(i) - 15 + 16 - 80 + 8 * ch_Teki1_1_BkfCnt1_1(i), 16, 80 - 8 * ch_Teki1_1_BkfCnt1_1(i))
                            End Using
                            '主脚部？　　　　　　                 Sfs0_0　　　　　   bkf00がないときに
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Drawn after the strip and covering it where they overlap, with
                                ' its centre at Px + 15, Py + 15.
                                gCanvas.DrawImage(PicSt3_Sfs0_0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 15, 60, 60)
                            End Using

                            'ステルス主脚(上　リンク)  両翼　ｄk                        Sfs0_0　bkf01として追加
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Left link strip. Its height is 120 - 12 * count with the bottom
                                ' fixed at Py - 23, so it also reaches zero at count 10. Its
                                ' centre is Px + 1 - 0.9 * Rt1_2, which is 16 pixels toward the
                                ' middle from the centre of the part drawn next at Px - 15 - 0.9 *
                                ' Rt1_2.
                                gCanvas.DrawImage(PicSt3_Sfs0_0_Bkf01.Image,
                                                         CInt(ch_Teki1_1_Px(i) - 15 - 30 - 0.9 * ch_Teki1_1_Rt1_2(i) + 22 + 16), ch_Teki1_1_Py(i) - 15 - 24 + 16 - 120 + 12 * ch_Teki1_1_BkfCnt1_1(i), 16, 120 - 12 * ch_Teki1_1_BkfCnt1_1(i))
                            End Using
                            'ステルス主脚(上　リンク)  両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Left link part, which moves out 0.9 pixel per Rt1_2 unit, faster
                                ' than the 0.5 of the bases.
                                gCanvas.DrawImage(PicSt3_Sfs0_0.Image, CInt(ch_Teki1_1_Px(i) - 15 - 30 - 0.9 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 24, 60, 60)
                            End Using

                            'ステルス主脚(上　リンク)  両翼　ｄk
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Right link strip, with the same bottom and height as the left
                                ' one. Its centre, Px + 29 + 0.9 * Rt1_2, sits 16 pixels inward of
                                ' the right part's centre, mirroring the left strip's offset.
                                gCanvas.DrawImage(PicSt3_Sfs0_0_Bkf01.Image,
                                                         CInt(ch_Teki1_1_Px(i) - 15 + 30 + 0.9 * ch_Teki1_1_Rt1_2(i) + 22 - 16), ch_Teki1_1_Py(i) - 15 - 24 + 16 - 120 + 12 * ch_Teki1_1_BkfCnt1_1(i), 16, 120 - 12 * ch_Teki1_1_BkfCnt1_1(i))
                            End Using
                            'ステルス主脚(上　リンク)  両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs0_0.Image, CInt(ch_Teki1_1_Px(i) - 15 + 30 + 0.9 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 24, 60, 60)
                            End Using

                            'ステルス主脚  両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Adds 3.5 * Rt1_3 to the 0.9 * Rt1_2 spread, so this part travels
                                ' further out than the link part above it. Its top is at Py - 82.
                                gCanvas.DrawImage(PicSt3_Sfs0_2.Image,
                               CInt(ch_Teki1_1_Px(i) - 15 - 30 - 0.9 * ch_Teki1_1_Rt1_2(i) - 3.5 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 15 - 24 - 43, 60, 120)
                            End Using
                            'ステルス主脚  両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs0_2.Image,
                               CInt(ch_Teki1_1_Px(i) - 15 + 30 + 0.9 * ch_Teki1_1_Rt1_2(i) + 3.5 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 15 - 24 - 43, 60, 120)
                            End Using

                            'ステルス副脚  両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' The next part out adds 3.9 * Rt1_4 and sits 61 pixels higher, at
                                ' Py - 143. With Rt1_2, Rt1_3 and Rt1_4 all at 10, the left edge
                                ' is Px - 65 - 9 - 35 - 39, which is Px - 148.
                                gCanvas.DrawImage(PicSt3_Sfs0_3.Image,
                                CInt(ch_Teki1_1_Px(i) - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(i) - 3.5 * ch_Teki1_1_Rt1_3(i) - 3.9 * ch_Teki1_1_Rt1_4(i)), ch_Teki1_1_Py(i) - 15 - 24 - 43 - 61, 80, 160)
                            End Using
                            'ステルス副脚  両翼　
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs0_3.Image,
                                CInt(ch_Teki1_1_Px(i) - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(i) + 3.5 * ch_Teki1_1_Rt1_3(i) + 3.9 * ch_Teki1_1_Rt1_4(i)), ch_Teki1_1_Py(i) - 15 - 24 - 43 - 61, 80, 160)
                            End Using

                            'n先端部ガンランス＋動力パイプ　両翼
                            '主先端部ガンランス＋動力パイプ（赤）　両端
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Outermost pair, adding 3.7 * Rt1_5 to the chain. It starts 104
                                ' pixels below the part above, at Py - 39, and is 300 tall.
                                gCanvas.DrawImage(PicSt3_Sfs0_5.Image,
                               CInt(ch_Teki1_1_Px(i) - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(i) - 3.5 * ch_Teki1_1_Rt1_3(i) - 3.9 * ch_Teki1_1_Rt1_4(i) - 3.7 * ch_Teki1_1_Rt1_5(i)), ch_Teki1_1_Py(i) - 15 - 24 - 43 - 61 + 104, 70, 300)
                            End Using
                            '主先端部ガンランス＋動力パイプ（赤）　両端
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs0_5.Image,
                               CInt(ch_Teki1_1_Px(i) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(i) + 3.5 * ch_Teki1_1_Rt1_3(i) + 3.9 * ch_Teki1_1_Rt1_4(i) + 3.7 * ch_Teki1_1_Rt1_5(i)), ch_Teki1_1_Py(i) - 15 - 24 - 43 - 61 + 104, 70, 300)
                            End Using

                            'ステルス副脚(リンク)    Sfs0_4　bkf00として追加
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Left strip for Sfs0_4. As BkfCnt1_1 rises, its width 90 - 9 *
                                ' count and height 200 - 20 * count both shrink, while the x
                                ' offset of 4.5 per count keeps it centred on the Sfs0_4 image
                                ' drawn next. Its bottom stays at Py - 148, 28 pixels below that
                                ' image's top. At count 5 it is 45 by 100 with its top at Py -
                                ' 248. Its x uses 3.3 * Rt1_3, not the 3.5 of the neighbouring
                                ' parts.
                                gCanvas.DrawImage(PicSt3_Sfs0_4_Bkf00.Image,
                                                         CInt(ch_Teki1_1_Px(i) - 65 - 80 - 0.9 * ch_Teki1_1_Rt1_2(i) - 3.3 * ch_Teki1_1_Rt1_3(i) + 35 + 4.5 * ch_Teki1_1_BkfCnt1_1(i)), ch_Teki1_1_Py(i) - 15 - 24 - 43 - 61 - 33 + 28 - 200 + 20 * ch_Teki1_1_BkfCnt1_1(i), 90 - 9 * ch_Teki1_1_BkfCnt1_1(i), 200 - 20 * ch_Teki1_1_BkfCnt1_1(i))
                            End Using
                            'ステルス副脚(リンク)    Sfs0_4　bkf00がないときに
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' The 160 by 80 image has its top at Py - 176 and its centre at Px
                                ' - 65 - 0.9 * Rt1_2 - 3.3 * Rt1_3.
                                gCanvas.DrawImage(PicSt3_Sfs0_4.Image,
                               CInt(ch_Teki1_1_Px(i) - 65 - 80 - 0.9 * ch_Teki1_1_Rt1_2(i) - 3.3 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 15 - 24 - 43 - 61 - 33, 160, 80)
                            End Using
                            'ステルス副脚(リンク)    Sfs0_4　bkf00として追加
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs0_4_Bkf00.Image,
                                                         CInt(ch_Teki1_1_Px(i) - 65 + 80 + 0.9 * ch_Teki1_1_Rt1_2(i) + 3.3 * ch_Teki1_1_Rt1_3(i) + 35 + 4.5 * ch_Teki1_1_BkfCnt1_1(i)), ch_Teki1_1_Py(i) - 15 - 24 - 43 - 61 - 33 + 28 - 200 + 20 * ch_Teki1_1_BkfCnt1_1(i), 90 - 9 * ch_Teki1_1_BkfCnt1_1(i), 200 - 20 * ch_Teki1_1_BkfCnt1_1(i))
                            End Using
                            'ステルス副脚(リンク)    Sfs0_4　bkf00がないときに
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Right Sfs0_4 image, mirrored, with its centre at Px + 95 + 0.9 *
                                ' Rt1_2 + 3.3 * Rt1_3.
                                gCanvas.DrawImage(PicSt3_Sfs0_4.Image,
                               CInt(ch_Teki1_1_Px(i) - 65 + 80 + 0.9 * ch_Teki1_1_Rt1_2(i) + 3.3 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 15 - 24 - 43 - 61 - 33, 160, 80)
                            End Using

                            'ステルス副脚　両翼　回転移
                            Dim Graphics_Teki1_1_S0_0 As Graphics
                            Dim objMatrix_Teki1_1_S0_0 As New System.Drawing.Drawing2D.Matrix
                            ' The pivot is the centre of the 50 by 60 Sfs0_6 image drawn through
                            ' this Graphics. Its x is the left edge of the part drawn at the
                            ' matching offset earlier, plus 40, and its y is Py - 81, so Sfs0_6
                            ' turns in place.
                            objMatrix_Teki1_1_S0_0.RotateAt(1.5 * ch_Teki1_1_Rt1_10(i), New Point((ch_Teki1_1_Px(i) - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(i) - 3.5 * ch_Teki1_1_Rt1_3(i) - 3.9 * ch_Teki1_1_Rt1_4(i)) + 15 + 25, ch_Teki1_1_Py(i) - 15 - 24 - 43 - 61 + 32 + 30))
                            Graphics_Teki1_1_S0_0 = Graphics.FromImage(CanvasWork)
                            Graphics_Teki1_1_S0_0.Transform = objMatrix_Teki1_1_S0_0

                            'n　bombパーツ(Ｓfs0_6)　両翼
                            Graphics_Teki1_1_S0_0.DrawImage(PicSt3_Sfs0_6.Image, CInt(ch_Teki1_1_Px(i) - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(i) - 3.5 * ch_Teki1_1_Rt1_3(i) - 3.9 * ch_Teki1_1_Rt1_4(i) + 15), ch_Teki1_1_Py(i) - 15 - 24 - 43 - 61 + 32, 50, 60)


                            'n　脚武装？　ｄk                              Sfs0_7　bkf00になった                        
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= (B720 - 100) Then
                                ' Rest y is Py - 64. Inside the band the part shakes by 0 to 11
                                ' pixels along the rotated axis.
                                Graphics_Teki1_1_S0_0.DrawImage(PicSt3_Sfs0_7.Image, CInt(ch_Teki1_1_Px(i) - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(i) - 3.5 * ch_Teki1_1_Rt1_3(i) - 3.9 * ch_Teki1_1_Rt1_4(i) + 15 + 7), ch_Teki1_1_Py(i) - 15 - 24 - 43 - 61 + 32 + 47 - CInt(Rnd.Next(12)), 36, 62)
                            Else
                                Graphics_Teki1_1_S0_0.DrawImage(PicSt3_Sfs0_7.Image, CInt(ch_Teki1_1_Px(i) - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(i) - 3.5 * ch_Teki1_1_Rt1_3(i) - 3.9 * ch_Teki1_1_Rt1_4(i) + 15 + 7), ch_Teki1_1_Py(i) - 15 - 24 - 43 - 61 + 32 + 47, 36, 62)
                            End If
                            Graphics_Teki1_1_S0_0.Dispose()
                            objMatrix_Teki1_1_S0_0.Dispose()


                            'ステルス副脚　両翼　回転移
                            Dim Graphics_Teki1_1_S0_1 As Graphics
                            Dim objMatrix_Teki1_1_S0_1 As New System.Drawing.Drawing2D.Matrix
                            ' -1.5 on the right side, so the two Sfs0_6 parts turn as mirror
                            ' images.
                            objMatrix_Teki1_1_S0_1.RotateAt(-1.5 * ch_Teki1_1_Rt1_10(i), New Point((ch_Teki1_1_Px(i) - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(i) + 3.5 * ch_Teki1_1_Rt1_3(i) + 3.9 * ch_Teki1_1_Rt1_4(i)) + 15 + 25, ch_Teki1_1_Py(i) - 15 - 24 - 43 - 61 + 32 + 30))
                            Graphics_Teki1_1_S0_1 = Graphics.FromImage(CanvasWork)
                            Graphics_Teki1_1_S0_1.Transform = objMatrix_Teki1_1_S0_1

                            'n　bombパーツ(Ｓfs0_6)　両翼
                            Graphics_Teki1_1_S0_1.DrawImage(PicSt3_Sfs0_6.Image, CInt(ch_Teki1_1_Px(i) - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(i) + 3.5 * ch_Teki1_1_Rt1_3(i) + 3.9 * ch_Teki1_1_Rt1_4(i) + 15), ch_Teki1_1_Py(i) - 15 - 24 - 43 - 61 + 32, 50, 60)

                            'n　脚武装？　ｄk                                                          Sfs0_7　bkf00になった
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= (B720 - 100) Then
                                ' Each side calls Rnd.Next on its own, so the two shakes differ.
                                Graphics_Teki1_1_S0_1.DrawImage(PicSt3_Sfs0_7.Image, CInt(ch_Teki1_1_Px(i) - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(i) + 3.5 * ch_Teki1_1_Rt1_3(i) + 3.9 * ch_Teki1_1_Rt1_4(i) + 15 + 7), ch_Teki1_1_Py(i) - 15 - 24 - 43 - 61 + 32 + 47 - CInt(Rnd.Next(12)), 36, 62)
                            Else
                                Graphics_Teki1_1_S0_1.DrawImage(PicSt3_Sfs0_7.Image, CInt(ch_Teki1_1_Px(i) - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(i) + 3.5 * ch_Teki1_1_Rt1_3(i) + 3.9 * ch_Teki1_1_Rt1_4(i) + 15 + 7), ch_Teki1_1_Py(i) - 15 - 24 - 43 - 61 + 32 + 47, 36, 62)

                            End If
                            ' Both rotated groups have released their Graphics and matrix before
                            ' the block ends.
                            Graphics_Teki1_1_S0_1.Dispose()
                            objMatrix_Teki1_1_S0_1.Dispose()
                        End If

                        ' Slots 37 to 40 use another arrangement, spreading parts by Rt1_2, Rt1_3
                        ' and Rt1_4 with different coefficients from slots 30 to 36. Several pairs
                        ' use separate left and right images rather than one image drawn twice.
                        If i >= 37 And i <= 40 Then                               'n追加済み　定型
                            Call Teki1_1_Kaihei2_8(i)                             '信号②          
                            Call Teki1_1_Kaihei9_10(i)                            '信号⑨
                            'n　下副脚　ｄk
                            'ステルス機体(前)  両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Lowest pair, with its top at Py + 73. The left one is centred at
                                ' Px - 65 - 0.4 * Rt1_2 - 2.6 * Rt1_3, and its right partner,
                                ' Sfs1_3, sits the same distance on the other side of Px + 15.
                                gCanvas.DrawImage(PicSt3_Sfs1_2.Image, CInt(ch_Teki1_1_Px(i) - 65 - 80 - 0.4 * ch_Teki1_1_Rt1_2(i) - 2.6 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 15 + 41 + 47, 160, 70)
                            End Using
                            'ステルス機体(前)  両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs1_3.Image, CInt(ch_Teki1_1_Px(i) - 65 + 80 + 0.4 * ch_Teki1_1_Rt1_2(i) + 2.6 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 15 + 41 + 47, 160, 70)
                            End Using

                            'ステルス機体(前)
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs1_1.Image, CInt(ch_Teki1_1_Px(i) - 15 - 30 - 0.4 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 + 41, 60, 90)
                            End Using
                            'ステルス機体(前)
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs1_1.Image, CInt(ch_Teki1_1_Px(i) - 15 + 30 + 0.4 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 + 41, 60, 90)
                            End Using

                            'ステルス機体(前)   ジェット推進４
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt2_Sfs0_0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 15, 60, 60)
                            End Using

                            'ステルス上翼　両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Centred on Px + 15, with its top at Py - 158 and a height of
                                ' 160.
                                gCanvas.DrawImage(PicSt3_Sfs1_4.Image, ch_Teki1_1_Px(i) - 20, ch_Teki1_1_Py(i) - 15 - 143, 70, 160)
                            End Using

                            'ステルス機体(前)   湾曲部　両翼  n　Sfs1_5　bkf00として追加
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Strip above Sfs1_5, with a fixed width of 88 and centred on Px +
                                ' 15. Its height is 180 - 18 * BkfCnt1_1, with the bottom at Py -
                                ' 173, 10 pixels below the top of the Sfs1_5 image drawn next. At
                                ' count 0 it reaches up to Py - 353, and at count 10 it has no
                                ' height.
                                gCanvas.DrawImage(PicSt3_Sfs1_5_Bkf00.Image, ch_Teki1_1_Px(i) - 29, ch_Teki1_1_Py(i) - 15 - 143 - 25 + 10 - 180 + 18 * ch_Teki1_1_BkfCnt1_1(i), 88, 180 - 18 * ch_Teki1_1_BkfCnt1_1(i))
                            End Using
                            'ステルス機体(前)   湾曲部　両翼  n　Sfs1_5　bkf00がないときに
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Sfs1_5 has its top at Py - 183 and is 160 wide, centred on Px +
                                ' 15. The same image is drawn again further down as the outer side
                                ' parts.
                                gCanvas.DrawImage(PicSt3_Sfs1_5.Image, ch_Teki1_1_Px(i) - 65, ch_Teki1_1_Py(i) - 15 - 143 - 25, 160, 80)
                            End Using


                            'ステルス機体(前)
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' This pair spreads at 1.2 * Rt1_2, faster than the 0.4 of the
                                ' lower pair, with its top at Py - 39.
                                gCanvas.DrawImage(PicSt2_Sfs0_0.Image,
                                CInt(ch_Teki1_1_Px(i) - 15 - 30 - 1.2 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 24, 60, 60)
                            End Using
                            'ステルス機体(前)   
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt2_Sfs0_0.Image,
                                CInt(ch_Teki1_1_Px(i) - 15 + 30 + 1.2 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 24, 60, 60)
                            End Using

                            'ステルス副脚　　突起部　両翼
                            'n
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' The constant 13.3 sits inside CInt, so the x is rounded once
                                ' after all terms are summed. The top is at Py - 266 and the
                                ' height is 190. The left and right images here are Sfs1_8 and
                                ' Sfs1_9.
                                gCanvas.DrawImage(PicSt3_Sfs1_8.Image,
                                CInt(ch_Teki1_1_Px(i) - 26 - 41 - 1.2 * ch_Teki1_1_Rt1_2(i) - 4 * ch_Teki1_1_Rt1_3(i) - 13.3), ch_Teki1_1_Py(i) - 15 - 24 - 0 - 64 - 163, 82, 190)
                            End Using
                            'ステルス副脚　　突起部　両翼
                            'n
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs1_9.Image,
                                CInt(ch_Teki1_1_Px(i) - 26 + 41 + 1.2 * ch_Teki1_1_Rt1_2(i) + 4 * ch_Teki1_1_Rt1_3(i) + 13.3), ch_Teki1_1_Py(i) - 15 - 24 - 0 - 64 - 163, 82, 190)
                            End Using

                            'ステルス副脚(区分)
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Reuses Sfs1_4 with its top at Py - 103, spreading at 1.2 * Rt1_2
                                ' + 4 * Rt1_3.
                                gCanvas.DrawImage(PicSt3_Sfs1_4.Image, CInt(ch_Teki1_1_Px(i) - 20 - 35 - 1.2 * ch_Teki1_1_Rt1_2(i) - 4 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 15 - 24 - 0 - 64, 70, 160)
                            End Using
                            'ステルス副脚(区分)
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs1_4.Image, CInt(ch_Teki1_1_Px(i) - 20 + 35 + 1.2 * ch_Teki1_1_Rt1_2(i) + 4 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 15 - 24 - 0 - 64, 70, 160)
                            End Using

                            'ステルス後部？両翼  長方形
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Sfs1_5 reused as a side part. It adds 2 * Rt1_4 to the spread,
                                ' with its top at Py - 69.
                                gCanvas.DrawImage(PicSt3_Sfs1_5.Image,
                               CInt(ch_Teki1_1_Px(i) - 65 - 80 - 1.2 * ch_Teki1_1_Rt1_2(i) - 4 * ch_Teki1_1_Rt1_3(i) - 2 * ch_Teki1_1_Rt1_4(i)), ch_Teki1_1_Py(i) - 15 - 24 - 0 - 64 + 34, 160, 80)
                            End Using
                            'ステルス機体(後部)  両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs1_5.Image,
                               CInt(ch_Teki1_1_Px(i) - 65 + 80 + 1.2 * ch_Teki1_1_Rt1_2(i) + 4 * ch_Teki1_1_Rt1_3(i) + 2 * ch_Teki1_1_Rt1_4(i)), ch_Teki1_1_Py(i) - 15 - 24 - 0 - 64 + 34, 160, 80)
                            End Using

                            'ステルス後部？両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Outermost parts, a further 112 pixels out, with their tops at Py
                                ' - 195 and 260 tall. The left image is Sfs1_6 and the right is
                                ' Sfs1_7.
                                gCanvas.DrawImage(PicSt3_Sfs1_6.Image,
                               CInt(ch_Teki1_1_Px(i) - 25 - 40 - 1.2 * ch_Teki1_1_Rt1_2(i) - 4 * ch_Teki1_1_Rt1_3(i) - 2 * ch_Teki1_1_Rt1_4(i) - 112), ch_Teki1_1_Py(i) - 15 - 24 - 0 - 64 + 34 - 126, 80, 260)
                            End Using
                            'ステルス機体(後部)  両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs1_7.Image,
                               CInt(ch_Teki1_1_Px(i) - 25 + 40 + 1.2 * ch_Teki1_1_Rt1_2(i) + 4 * ch_Teki1_1_Rt1_3(i) + 2 * ch_Teki1_1_Rt1_4(i) + 112), ch_Teki1_1_Py(i) - 15 - 24 - 0 - 64 + 34 - 126, 80, 260)
                            End Using

                            '翼グループ（濃い湾曲・追加）　ｄk 両翼　回転移
                            '動力パイプ（赤）
                            '動力パイプ（赤・追加）　ｄk 両翼　回転移
                            Dim Graphics_Teki1_1_S1_1 As Graphics
                            Dim objMatrix_Teki1_1_S1_1 As New System.Drawing.Drawing2D.Matrix
                            ' The pivot is the centre of the 60 by 50 Sfs1_10 image drawn below:
                            ' the side part's left edge plus 80, at y = Py - 6.
                            objMatrix_Teki1_1_S1_1.RotateAt(1.5 * ch_Teki1_1_Rt1_10(i), New Point((ch_Teki1_1_Px(i) - 65 - 80 - 1.2 * ch_Teki1_1_Rt1_2(i) - 4 * ch_Teki1_1_Rt1_3(i) - 2 * ch_Teki1_1_Rt1_4(i)) + 50 + 30, ch_Teki1_1_Py(i) - 15 - 24 - 0 - 64 + 34 + 38 + 25))
                            Graphics_Teki1_1_S1_1 = Graphics.FromImage(CanvasWork)
                            Graphics_Teki1_1_S1_1.Transform = objMatrix_Teki1_1_S1_1

                            'm-----------------------------------------
                            'ステルス副装甲(yhead 1 左)  両端  　ｄk
                            Graphics_Teki1_1_S1_1.DrawImage(PicSt3_Sfs1_10.Image, CInt(ch_Teki1_1_Px(i) - 65 - 80 - 1.2 * ch_Teki1_1_Rt1_2(i) - 4 * ch_Teki1_1_Rt1_3(i) - 2 * ch_Teki1_1_Rt1_4(i) + 50), ch_Teki1_1_Py(i) - 15 - 24 - 0 - 64 + 34 + 38, 60, 50)
                            'ステルス副装甲(yhead 2 左)　両端  　ｄk
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= (B720 - 100) Then
                                ' Drawn 11 pixels right of Sfs1_10's left edge, so its 38-pixel
                                ' width is centred on the pivot x. Rest y is Py + 15, less a 0 to
                                ' 11 pixel shake inside the band.
                                Graphics_Teki1_1_S1_1.DrawImage(PicSt3_Sfs1_11.Image, CInt(ch_Teki1_1_Px(i) - 65 - 80 - 1.2 * ch_Teki1_1_Rt1_2(i) - 4 * ch_Teki1_1_Rt1_3(i) - 2 * ch_Teki1_1_Rt1_4(i) + 50 + 11), ch_Teki1_1_Py(i) - 15 - 24 - 0 - 64 + 34 + 38 + 46 - CInt(Rnd.Next(12)), 38, 66)
                            Else
                                Graphics_Teki1_1_S1_1.DrawImage(PicSt3_Sfs1_11.Image, CInt(ch_Teki1_1_Px(i) - 65 - 80 - 1.2 * ch_Teki1_1_Rt1_2(i) - 4 * ch_Teki1_1_Rt1_3(i) - 2 * ch_Teki1_1_Rt1_4(i) + 50 + 11), ch_Teki1_1_Py(i) - 15 - 24 - 0 - 64 + 34 + 38 + 46, 38, 66)
                            End If
                            Graphics_Teki1_1_S1_1.Dispose()
                            objMatrix_Teki1_1_S1_1.Dispose()

                            '翼グループ（濃い湾曲・追加）　ｄk 両翼　回転移
                            '動力パイプ（赤）
                            '動力パイプ（赤・追加）　ｄk 両翼　回転移
                            Dim Graphics_Teki1_1_S1_2 As Graphics
                            Dim objMatrix_Teki1_1_S1_2 As New System.Drawing.Drawing2D.Matrix
                            ' The right partner turns at -1.5 per unit about the centre of its own
                            ' Sfs1_10 image.
                            objMatrix_Teki1_1_S1_2.RotateAt(-1.5 * ch_Teki1_1_Rt1_10(i), New Point((ch_Teki1_1_Px(i) - 65 + 80 + 1.2 * ch_Teki1_1_Rt1_2(i) + 4 * ch_Teki1_1_Rt1_3(i) + 2 * ch_Teki1_1_Rt1_4(i)) + 50 + 30, ch_Teki1_1_Py(i) - 15 - 24 - 0 - 64 + 34 + 38 + 25))
                            Graphics_Teki1_1_S1_2 = Graphics.FromImage(CanvasWork)
                            Graphics_Teki1_1_S1_2.Transform = objMatrix_Teki1_1_S1_2

                            'm-----------------------------------------
                            'ステルス副装甲(yhead 1 左)　両端   　ｄk
                            Graphics_Teki1_1_S1_2.DrawImage(PicSt3_Sfs1_10.Image, CInt(ch_Teki1_1_Px(i) - 65 + 80 + 1.2 * ch_Teki1_1_Rt1_2(i) + 4 * ch_Teki1_1_Rt1_3(i) + 2 * ch_Teki1_1_Rt1_4(i) + 50), ch_Teki1_1_Py(i) - 15 - 24 - 0 - 64 + 34 + 38, 60, 50)
                            'ステルス副装甲(yhead 2 左)　両端  　ｄk
                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= (B720 - 100) Then
                                ' Independent 0 to 11 pixel shake for the right side.
                                Graphics_Teki1_1_S1_2.DrawImage(PicSt3_Sfs1_11.Image, CInt(ch_Teki1_1_Px(i) - 65 + 80 + 1.2 * ch_Teki1_1_Rt1_2(i) + 4 * ch_Teki1_1_Rt1_3(i) + 2 * ch_Teki1_1_Rt1_4(i) + 50 + 11), ch_Teki1_1_Py(i) - 15 - 24 - 0 - 64 + 34 + 38 + 46 - CInt(Rnd.Next(12)), 38, 66)
                            Else
                                Graphics_Teki1_1_S1_2.DrawImage(PicSt3_Sfs1_11.Image, CInt(ch_Teki1_1_Px(i) - 65 + 80 + 1.2 * ch_Teki1_1_Rt1_2(i) + 4 * ch_Teki1_1_Rt1_3(i) + 2 * ch_Teki1_1_Rt1_4(i) + 50 + 11), ch_Teki1_1_Py(i) - 15 - 24 - 0 - 64 + 34 + 38 + 46, 38, 66)
                            End If
                            Graphics_Teki1_1_S1_2.Dispose()
                            objMatrix_Teki1_1_S1_2.Dispose()
                        End If
                        ' Slots 41 to 43 draw a single bending column on the centre line, plus
                        ' mirrored rear parts spread by Rt1_2, Rt1_3 and Rt1_4.
                        If i >= 41 And i <= 43 Then                           'n追加済　定型
                            Call Teki1_1_Kaihei2_8(i)                          '信号②
                            Call Teki1_1_Kaihei9_10(i)                         '信号⑨
                            'n　後方上段翼　両翼                                                      
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Six Sfs2_12 segments stack upward 30 pixels apart, with tops
                                ' from Py - 118 to Py - 268. Each is shifted right by a growing
                                ' multiple of Rt1_10: 0.2, 0.5, 1.2, 2.4, 3.8 and 5.2. With Rt1_10
                                ' at 10 the shifts are 2, 5, 12, 24, 38 and 52 pixels, so the
                                ' column bends most at its top, and a negative Rt1_10 bends it
                                ' left.
                                gCanvas.DrawImage(PicSt3_Sfs2_12.Image, CInt(ch_Teki1_1_Px(i) + 5 + 0.2 * ch_Teki1_1_Rt1_10(i)), ch_Teki1_1_Py(i) - 15 - 91 - 12, 20, 30)
                            End Using
                            'n　後方上段翼　両翼                                                      
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs2_12.Image, CInt(ch_Teki1_1_Px(i) + 5 + 0.5 * ch_Teki1_1_Rt1_10(i)), ch_Teki1_1_Py(i) - 15 - 91 - 12 - 30, 20, 30)
                            End Using
                            'n　後方上段翼　両翼                                                      
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs2_12.Image, CInt(ch_Teki1_1_Px(i) + 5 + 1.2 * ch_Teki1_1_Rt1_10(i)), ch_Teki1_1_Py(i) - 15 - 91 - 12 - 60, 20, 30)
                            End Using
                            'n　後方上段翼　両翼                                                      
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs2_12.Image, CInt(ch_Teki1_1_Px(i) + 5 + 2.4 * ch_Teki1_1_Rt1_10(i)), ch_Teki1_1_Py(i) - 15 - 91 - 12 - 90, 20, 30)
                            End Using
                            'n　後方上段翼　両翼                                                      
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs2_12.Image, CInt(ch_Teki1_1_Px(i) + 5 + 3.8 * ch_Teki1_1_Rt1_10(i)), ch_Teki1_1_Py(i) - 15 - 91 - 12 - 120, 20, 30)
                            End Using
                            'n　後方上段翼　両翼                                                      
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs2_12.Image, CInt(ch_Teki1_1_Px(i) + 5 + 5.2 * ch_Teki1_1_Rt1_10(i)), ch_Teki1_1_Py(i) - 15 - 91 - 12 - 150, 20, 30)
                            End Using

                            'n　湾曲部
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Cap at 5.4 * Rt1_10, with its top at Py - 308 and 40 tall, so
                                ' its bottom meets the top of the highest segment at Py - 268.
                                gCanvas.DrawImage(PicSt3_Sfs2_13.Image, CInt(ch_Teki1_1_Px(i) - 15 + 5.4 * ch_Teki1_1_Rt1_10(i)), ch_Teki1_1_Py(i) - 15 - 91 - 12 - 190, 60, 40)
                            End Using

                            'n
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Centred on Px + 15 and running 120 pixels down from Py - 106. It
                                ' is drawn after the column, so it covers the part of the lowest
                                ' segment it overlaps.
                                gCanvas.DrawImage(PicSt3_Sfs2_2.Image, ch_Teki1_1_Px(i) - 13, ch_Teki1_1_Py(i) - 15 - 91, 56, 120)
                            End Using

                            'n
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs2_1.Image, ch_Teki1_1_Px(i) + 1, ch_Teki1_1_Py(i) - 15 + 45, 28, 54)
                            End Using
                            'n
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs0_0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 15, 60, 60)
                            End Using

                            'n　後方副脚　両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Rear pair spread by 0.9 * Rt1_2 + 2.1 * Rt1_3, with its top at
                                ' Py - 22.
                                gCanvas.DrawImage(PicSt3_Sfs2_3.Image,
                               CInt(ch_Teki1_1_Px(i) - 15 - 30 - 0.9 * ch_Teki1_1_Rt1_2(i) - 2.1 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 15 - 24 + 17, 60, 120)
                            End Using
                            'n　後方副脚　両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs2_3.Image,
                               CInt(ch_Teki1_1_Px(i) - 15 + 30 + 0.9 * ch_Teki1_1_Rt1_2(i) + 2.1 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 15 - 24 + 17, 60, 120)
                            End Using
                            'n　後方副脚根本　両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Drawn after the pair above and covering its upper ends. These
                                ' spread only by 0.9 * Rt1_2, so the pair above slides out from
                                ' under them as Rt1_3 grows.
                                gCanvas.DrawImage(PicSt3_Sfs0_0.Image,
                               CInt(ch_Teki1_1_Px(i) - 15 - 30 - 0.9 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 24, 60, 60)
                            End Using
                            'n　後方副脚根本　両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs0_0.Image,
                               CInt(ch_Teki1_1_Px(i) - 15 + 30 + 0.9 * ch_Teki1_1_Rt1_2(i)), ch_Teki1_1_Py(i) - 15 - 24, 60, 60)
                            End Using

                            'n　後方副脚先端翼　両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Left tip, 20 pixels left of the Sfs2_5 left edge and 40 wide, so
                                ' it is centred on that outer edge. Its top is at Py - 131 and it
                                ' is 200 tall.
                                gCanvas.DrawImage(PicSt3_Sfs2_7.Image,
                               CInt(ch_Teki1_1_Px(i) - 74 - 89 - 0.9 * ch_Teki1_1_Rt1_2(i) - 2.1 * ch_Teki1_1_Rt1_3(i) - 7.8 * ch_Teki1_1_Rt1_4(i) - 20), ch_Teki1_1_Py(i) - 15 - 24 - 40 + 6 - 58, 40, 200)
                            End Using
                            'n　後方副脚先端翼　両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' The + 178 - 20 centres this tip on the outer right edge of the
                                ' 178-wide Sfs2_6, mirroring the left tip.
                                gCanvas.DrawImage(PicSt3_Sfs2_7.Image,
                               CInt(ch_Teki1_1_Px(i) - 74 + 89 + 0.9 * ch_Teki1_1_Rt1_2(i) + 2.1 * ch_Teki1_1_Rt1_3(i) + 7.8 * ch_Teki1_1_Rt1_4(i) + 178 - 20), ch_Teki1_1_Py(i) - 15 - 24 - 40 + 6 - 58, 40, 200)
                            End Using

                            'n　後方副脚　両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Sfs2_5 and Sfs2_6 are drawn after the tips and cover the parts
                                ' that overlap. Their outward spread adds 7.8 * Rt1_4. The centres
                                ' are at Px - 74 minus the spread on the left and Px + 104 plus
                                ' the spread on the right, each 89 pixels from the axis.
                                gCanvas.DrawImage(PicSt3_Sfs2_5.Image,
                               CInt(ch_Teki1_1_Px(i) - 74 - 89 - 0.9 * ch_Teki1_1_Rt1_2(i) - 2.1 * ch_Teki1_1_Rt1_3(i) - 7.8 * ch_Teki1_1_Rt1_4(i)), ch_Teki1_1_Py(i) - 15 - 24 - 40 + 6, 178, 102)
                            End Using
                            'n　後方副脚　両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs2_6.Image,
                               CInt(ch_Teki1_1_Px(i) - 74 + 89 + 0.9 * ch_Teki1_1_Rt1_2(i) + 2.1 * ch_Teki1_1_Rt1_3(i) + 7.8 * ch_Teki1_1_Rt1_4(i)), ch_Teki1_1_Py(i) - 15 - 24 - 40 + 6, 178, 102)
                            End Using

                            '後方副脚 12角形？リンク  ｄk 　両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' Shrinking strip. Its width 60 - 6 * count, with x moving 3 per
                                ' count, keeps it centred on the Sfs2_3 image drawn next. Its
                                ' height is 200 - 20 * count with the bottom fixed at Py - 125, 38
                                ' pixels below that image's top at Py - 163.
                                gCanvas.DrawImage(PicSt3_Sfs2_3_Bkf00.Image,
                               CInt(ch_Teki1_1_Px(i) - 45 - 60 - 0.9 * ch_Teki1_1_Rt1_2(i) - 2.1 * ch_Teki1_1_Rt1_3(i) + 30 + 3 * ch_Teki1_1_BkfCnt1_1(i)), ch_Teki1_1_Py(i) - 15 - 24 - 40 - 84 + 38 - 200 + 20 * ch_Teki1_1_BkfCnt1_1(i), 60 - 6 * ch_Teki1_1_BkfCnt1_1(i), 200 - 20 * ch_Teki1_1_BkfCnt1_1(i))
                            End Using
                            '後方副脚 12角形？リンク  両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs2_3.Image,
                               CInt(ch_Teki1_1_Px(i) - 45 - 60 - 0.9 * ch_Teki1_1_Rt1_2(i) - 2.1 * ch_Teki1_1_Rt1_3(i) + 30), ch_Teki1_1_Py(i) - 15 - 24 - 40 - 84, 60, 120)
                            End Using
                            '後方副脚 12角形？リンク  ｄk  両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs2_3_Bkf00.Image,
                               CInt(ch_Teki1_1_Px(i) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(i) + 2.1 * ch_Teki1_1_Rt1_3(i) + 30 + 3 * ch_Teki1_1_BkfCnt1_1(i)), ch_Teki1_1_Py(i) - 15 - 24 - 40 - 84 + 38 - 200 + 20 * ch_Teki1_1_BkfCnt1_1(i), 60 - 6 * ch_Teki1_1_BkfCnt1_1(i), 200 - 20 * ch_Teki1_1_BkfCnt1_1(i))
                            End Using
                            '後方副脚 12角形？リンク    両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs2_3.Image,
                               CInt(ch_Teki1_1_Px(i) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(i) + 2.1 * ch_Teki1_1_Rt1_3(i) + 30), ch_Teki1_1_Py(i) - 15 - 24 - 40 - 84, 60, 120)
                            End Using

                            '後方副脚先端部リンク先端部　両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                ' These tips spread by 7.9 * Rt1_4, not the 7.8 of the Sfs2_5 and
                                ' Sfs2_6 parts.
                                gCanvas.DrawImage(PicSt3_Sfs2_8.Image,
                               CInt(ch_Teki1_1_Px(i) - 23 - 38 - 0.9 * ch_Teki1_1_Rt1_2(i) - 2.1 * ch_Teki1_1_Rt1_3(i) - 7.9 * ch_Teki1_1_Rt1_4(i)), ch_Teki1_1_Py(i) - 15 - 24 - 40 - 163, 76, 192)
                            End Using
                            '後方副脚先端部リンク先端部　両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs2_9.Image,
                               CInt(ch_Teki1_1_Px(i) - 23 + 38 + 0.9 * ch_Teki1_1_Rt1_2(i) + 2.1 * ch_Teki1_1_Rt1_3(i) + 7.9 * ch_Teki1_1_Rt1_4(i)), ch_Teki1_1_Py(i) - 15 - 24 - 40 - 163, 76, 192)
                            End Using
                            '後方副脚  両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs2_4.Image,
                               CInt(ch_Teki1_1_Px(i) - 45 - 60 - 0.9 * ch_Teki1_1_Rt1_2(i) - 2.1 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 15 - 24 - 40, 120, 60)
                            End Using
                            '後方副脚　両翼
                            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt3_Sfs2_4.Image,
                               CInt(ch_Teki1_1_Px(i) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(i) + 2.1 * ch_Teki1_1_Rt1_3(i)), ch_Teki1_1_Py(i) - 15 - 24 - 40, 120, 60)
                            End Using

                            '後方副脚先端部リンク先端部からの緑細線ビーム　両翼ｄk
                            Dim Graphics_Teki1_1_S2_1 As Graphics
                            Dim objMatrix_Teki1_1_S2_1 As New System.Drawing.Drawing2D.Matrix
                            ' The pivot is the centre of the 60 by 60 Sfs2_10 image: Sfs2_5's left
                            ' edge plus 89, at y = Py - 18.
                            objMatrix_Teki1_1_S2_1.RotateAt(1.5 * ch_Teki1_1_Rt1_10(i), New Point((ch_Teki1_1_Px(i) - 74 - 89 - 0.9 * ch_Teki1_1_Rt1_2(i) - 2.1 * ch_Teki1_1_Rt1_3(i) - 7.8 * ch_Teki1_1_Rt1_4(i)) + 59 + 30, ch_Teki1_1_Py(i) - 15 - 24 - 40 + 6 + 25 + 30))
                            Graphics_Teki1_1_S2_1 = Graphics.FromImage(CanvasWork)
                            Graphics_Teki1_1_S2_1.Transform = objMatrix_Teki1_1_S2_1

                            'm------------------------------
                            '後方副脚先端部リンク先端部からの緑細線ビーム②　丸い両端
                            Graphics_Teki1_1_S2_1.DrawImage(PicSt3_Sfs2_10.Image, CInt(ch_Teki1_1_Px(i) - 74 - 89 - 0.9 * ch_Teki1_1_Rt1_2(i) - 2.1 * ch_Teki1_1_Rt1_3(i) - 7.8 * ch_Teki1_1_Rt1_4(i) + 59), ch_Teki1_1_Py(i) - 15 - 24 - 40 + 6 + 25, 60, 60)

                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= (B720 - 100) Then
                                ' Drawn 10 pixels right of Sfs2_10's left edge, so the 40-wide
                                ' part is centred on the pivot x. Rest y is Py + 1, shaken up by 0
                                ' to 11 pixels inside the band.
                                Graphics_Teki1_1_S2_1.DrawImage(PicSt3_Sfs2_11.Image, CInt(ch_Teki1_1_Px(i) - 74 - 89 - 0.9 * ch_Teki1_1_Rt1_2(i) - 2.1 * ch_Teki1_1_Rt1_3(i) - 7.8 * ch_Teki1_1_Rt1_4(i) + 59 + 10), ch_Teki1_1_Py(i) - 15 - 24 - 40 + 6 + 25 + 49 - CInt(Rnd.Next(12)), 40, 66)
                            Else
                                Graphics_Teki1_1_S2_1.DrawImage(PicSt3_Sfs2_11.Image, CInt(ch_Teki1_1_Px(i) - 74 - 89 - 0.9 * ch_Teki1_1_Rt1_2(i) - 2.1 * ch_Teki1_1_Rt1_3(i) - 7.8 * ch_Teki1_1_Rt1_4(i) + 59 + 10), ch_Teki1_1_Py(i) - 15 - 24 - 40 + 6 + 25 + 49, 40, 66)
                            End If
                            Graphics_Teki1_1_S2_1.Dispose()
                            objMatrix_Teki1_1_S2_1.Dispose()

                            '後方副脚先端部リンク先端部からの緑細線ビーム　両翼ｄk
                            Dim Graphics_Teki1_1_S2_2 As Graphics
                            Dim objMatrix_Teki1_1_S2_2 As New System.Drawing.Drawing2D.Matrix
                            ' The right side turns at -1.5 per unit about the centre of its own
                            ' Sfs2_10 image.
                            objMatrix_Teki1_1_S2_2.RotateAt(-1.5 * ch_Teki1_1_Rt1_10(i), New Point((ch_Teki1_1_Px(i) - 74 + 89 + 0.9 * ch_Teki1_1_Rt1_2(i) + 2.1 * ch_Teki1_1_Rt1_3(i) + 7.8 * ch_Teki1_1_Rt1_4(i)) + 59 + 30, ch_Teki1_1_Py(i) - 15 - 24 - 40 + 6 + 25 + 30))
                            Graphics_Teki1_1_S2_2 = Graphics.FromImage(CanvasWork)
                            Graphics_Teki1_1_S2_2.Transform = objMatrix_Teki1_1_S2_2

                            'm------------------------------
                            '後方副脚先端部リンク先端部からの緑細線ビーム②　丸い両端
                            Graphics_Teki1_1_S2_2.DrawImage(PicSt3_Sfs2_10.Image, CInt(ch_Teki1_1_Px(i) - 74 + 89 + 0.9 * ch_Teki1_1_Rt1_2(i) + 2.1 * ch_Teki1_1_Rt1_3(i) + 7.8 * ch_Teki1_1_Rt1_4(i) + 59), ch_Teki1_1_Py(i) - 15 - 24 - 40 + 6 + 25, 60, 60)

                            If ch_Teki1_1_Py(i) >= 80 And ch_Teki1_1_Py(i) <= (B720 - 100) Then
                                ' Each side calls Rnd.Next separately, so the two shakes differ.
                                Graphics_Teki1_1_S2_2.DrawImage(PicSt3_Sfs2_11.Image, CInt(ch_Teki1_1_Px(i) - 74 + 89 + 0.9 * ch_Teki1_1_Rt1_2(i) + 2.1 * ch_Teki1_1_Rt1_3(i) + 7.8 * ch_Teki1_1_Rt1_4(i) + 59 + 10), ch_Teki1_1_Py(i) - 15 - 24 - 40 + 6 + 25 + 49 - CInt(Rnd.Next(12)), 40, 66)
                            Else
                                Graphics_Teki1_1_S2_2.DrawImage(PicSt3_Sfs2_11.Image, CInt(ch_Teki1_1_Px(i) - 74 + 89 + 0.9 * ch_Teki1_1_Rt1_2(i) + 2.1 * ch_Teki1_1_Rt1_3(i) + 7.8 * ch_Teki1_1_Rt1_4(i) + 59 + 10), ch_Teki1_1_Py(i) - 15 - 24 - 40 + 6 + 25 + 49, 40, 66)
                            End If
                            Graphics_Teki1_1_S2_2.Dispose()
                            objMatrix_Teki1_1_S2_2.Dispose()
                        End If

                        ' Slot 56 alone is drawn by DisplayTeki_0_56_St3_Fbs_No3, which receives
                        ' the same canvas and index after both Kaihei routines have run.
                        If i = 56 Then                                                'n　置き換え
                            Call Teki1_1_Kaihei2_8(i)
                            Call Teki1_1_Kaihei9_10(i)
                            Call DisplayTeki_0_56_St3_Fbs_No3(CanvasWork, i)
                        End If

                        '--------------
                        'ここまで
                        '--------------
                    End If                                                              'If ch_Teki1_1_BonBon(i) = 0 Then

                    ' Reached whether or not drawing happened above, and BonBon is read fresh
                    ' here.
                    If ch_Teki1_1_BonBon(i) > 0 Then                                    '転移PDｋ
                        Call Ptn_ch_Teki1_1_BonBon_Cnt(i)
                    End If
                End If                                                                  'ON
            Next i


        End If
    End Sub

#End Region


End Class
