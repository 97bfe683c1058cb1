' Draws the parts of a mid-boss that is built from enemy slots 0 to 56 onto the bitmap the caller
' passes in, and does so only while m_Back_No is 2. For each slot whose active flag is 1, the slot
' index picks one part shape. Every branch except the one for slots 30 to 32 first calls one or
' more Teki1_1_Kaihei routines. The branch then reads the slot's position (Px, Py), angle and
' spread counters (Mr1_1, Rt1_2, Rt1_3, Rt1_4, Rt1_10) and peel counter (BkfCnt1_1) from the
' shared Form1 arrays to place and rotate its images. Each rotated piece gets its own Matrix and
' Graphics, and later draws cover earlier ones, so statement order is layer order. Slot 56 is
' drawn by DisplayTeki_0_56_St2_Fbs_No2, and a slot with a BonBon value above zero goes to
' Ptn_ch_Teki1_1_BonBon_Cnt.
Option Explicit On

Imports System.IO         'Fileオブジェクトを操作するために必要
Imports System.Resources
Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices
Imports System.Drawing.Printing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '#################################################
    '　ディスプレイ処理（１面　ステージ２_0_56）
    '#################################################
    Private Sub DisplayTeki_0_56_St2(ByVal CanvasWork As System.Drawing.Bitmap)
        ' Slot index shared by every branch. Each array read below is indexed by it, so all the
        ' per-slot arrays must hold at least indices 0 to 56.
        Dim nn As Integer

        '画面０

        If m_Back_No = 2 Then

            ' Walks 57 slots, 0 to 56 inclusive. The range tests below split them into 0-4, 5-9,
            ' 10-14, 15-19, 20-24, 25-29, 30-32, 33-36, 37-44, 45-48, 49-50, 51-52, 53-55 and 56,
            ' with no gaps or overlaps, so each slot runs exactly one part branch. The tests are
            ' separate If blocks rather than ElseIf, so widening one range without narrowing its
            ' neighbour would draw a slot twice.
            For nn = 0 To 56


                ' Only the value 1 counts as active. Any other value skips both the part drawing
                ' and the BonBon handling for this slot in this pass.
                If ch_Teki1_1_Active(nn) = 1 Then

                    ' A BonBon of 0 means the part itself is drawn. This test and the one after
                    ' the part branches are independent Ifs, so a negative BonBon draws nothing at
                    ' all.
                    If ch_Teki1_1_BonBon(nn) = 0 Then

                        '０－０：中ボス部品　ライダー１０機
                        '　　　：中ボス部品　空気砲１２機
                        If (0 <= nn And nn <= 4) Or (20 <= nn And nn <= 24) Then

                            'ライダー回転
                            Call Teki1_1_Kaihei9_10(nn)

                            Dim g2 As System.Drawing.Graphics
                            ' Every rotated piece in this method follows the same pattern. A fresh
                            ' identity Matrix gets one RotateAt, a new Graphics on the same bitmap
                            ' takes it as its Transform, the pieces are drawn, and both objects
                            ' are disposed at the end of the block. Because each block builds its
                            ' own Graphics, a rotation never carries over into the unrotated draws
                            ' that follow.
                            Dim mtx_R2 As New System.Drawing.Drawing2D.Matrix

                            ' RotateAt takes degrees, and positive values turn clockwise on the
                            ' y-down bitmap; CSng narrows the Double product to the Single it
                            ' expects. For example, Rt1_10 = 20 gives 30 degrees. The pivot is the
                            ' centre of the 60 by 60 body drawn from Px - 15, because Px - 15 + 30
                            ' = Px + 15. The same ch_Back1_0_0_Obj00_Rt1_2 offset is added to the
                            ' pivot and to every x below, so the part slides sideways while still
                            ' spinning about its own centre.
                            mtx_R2.RotateAt(CSng(1.5 * ch_Teki1_1_Rt1_10(nn)), _
                                  New Point(ch_Teki1_1_Px(nn) + 15 + ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(nn) + 15))

                            ' Every DrawImage made through g2 uses the rotation, so the body and
                            ' the muzzle below turn as one piece. The muzzle is 26 wide from Px +
                            ' 2, which puts its centre on x = Px + 15, the spin axis. It is drawn
                            ' second, so it lies over the body.
                            g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx_R2

                            'ライダー
                            g2.DrawImage(PicSt2_Hou0_0.Image, ch_Teki1_1_Px(nn) - 15 + ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(nn) - 15, 60, 60)


                            '空気砲
                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                ' Inside the band from Py 80 to B720 - 100, the muzzle is raised
                                ' by Rnd.Next(12), 0 to 11 pixels, each frame so it flickers.
                                ' Outside the band it is drawn steady. Its top at Py + 36 overlaps
                                ' the body, which spans Py - 15 to Py + 45. It is drawn through
                                ' g2, so it turns with the body.
                                g2.DrawImage(PicSt2_Hou0_1.Image, ch_Teki1_1_Px(nn) + 2 + ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(nn) - 15 + 51 - Rnd.Next(12), 26, 66)
                            Else
                                g2.DrawImage(PicSt2_Hou0_1.Image, ch_Teki1_1_Px(nn) + 2 + ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(nn) - 15 + 51, 26, 66)
                            End If
                            ' This block runs once per active slot every time the method is
                            ' called. The Graphics and Matrix hold GDI+ resources, so without
                            ' these calls one set per slot per call would pile up until collected.
                            g2.Dispose()
                            mtx_R2.Dispose()

                        End If

                        '０－１：中ボス部品　ライダー５機
                        '　　　：中ボス部品　空気砲１０機
                        If 5 <= nn And nn <= 9 Then

                            'ライダー回転
                            Call Teki1_1_Kaihei9_10(nn)

                            Dim g2 As System.Drawing.Graphics
                            Dim mtx_R2 As New System.Drawing.Drawing2D.Matrix

                            ' Same as slots 0 to 4 and 20 to 24 except for a fixed -90 degree
                            ' offset. With Rt1_10 = 0, the muzzle, which hangs below the pivot
                            ' when unrotated, is turned a quarter turn anticlockwise and points to
                            ' the right of the body. As Rt1_10 grows, the 1.5-degree steps bring
                            ' it back clockwise, and Rt1_10 = 60 makes it hang straight down.
                            mtx_R2.RotateAt(CSng(-90 + 1.5 * ch_Teki1_1_Rt1_10(nn)), _
                                  New Point(ch_Teki1_1_Px(nn) + 15 + ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(nn) + 15))

                            g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx_R2


                            'ライダー
                            g2.DrawImage(PicSt2_Hou0_0.Image, ch_Teki1_1_Px(nn) - 15 + ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(nn) - 15, 60, 60)


                            '空気砲
                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                ' The draw code here repeats the code for slots 0 to 4 and 20 to
                                ' 24 line for line; only the matrix angle differs. A change to
                                ' sizes or offsets therefore has to be made in all four rider
                                ' branches to keep them matching.
                                g2.DrawImage(PicSt2_Hou0_1.Image, ch_Teki1_1_Px(nn) + 2 + ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(nn) - 15 + 51 - Rnd.Next(12), 26, 66)
                            Else
                                g2.DrawImage(PicSt2_Hou0_1.Image, ch_Teki1_1_Px(nn) + 2 + ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(nn) - 15 + 51, 26, 66)
                            End If
                            g2.Dispose()
                            mtx_R2.Dispose()

                        End If


                        '０－２：中ボス部品　ライダー５機
                        '　　　：中ボス部品　空気砲１０機
                        If 10 <= nn And nn <= 14 Or 25 <= nn And nn <= 29 Then

                            'ライダー回転
                            Call Teki1_1_Kaihei9_10(nn)

                            ' This branch covers 10 to 14 and 25 to 29. And binds tighter than Or in
                            ' Visual Basic, so the test forms two ranges.
                            Dim g2 As System.Drawing.Graphics
                            Dim mtx_R2 As New System.Drawing.Drawing2D.Matrix

                            ' Mirror of slots 0 to 4. The angle is negated, so the same Rt1_10
                            ' turns these riders anticlockwise. ch_Back1_0_0_Obj00_Rt1_2 is
                            ' subtracted here and in each x below, so a shift of 10 moves these
                            ' slots 10 pixels left while slots 0 to 9 move 10 pixels right.
                            mtx_R2.RotateAt(CSng(-1.5 * ch_Teki1_1_Rt1_10(nn)), _
                                  New Point(ch_Teki1_1_Px(nn) + 15 - ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(nn) + 15))

                            g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx_R2


                            'ライダー
                            g2.DrawImage(PicSt2_Hou0_0.Image, ch_Teki1_1_Px(nn) - 15 - ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(nn) - 15, 60, 60)


                            '空気砲
                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                g2.DrawImage(PicSt2_Hou0_1.Image, ch_Teki1_1_Px(nn) + 2 - ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(nn) - 15 + 51 - Rnd.Next(12), 26, 66)
                            Else
                                g2.DrawImage(PicSt2_Hou0_1.Image, ch_Teki1_1_Px(nn) + 2 - ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(nn) - 15 + 51, 26, 66)
                            End If
                            g2.Dispose()
                            mtx_R2.Dispose()

                        End If


                        '０－３：中ボス部品　ライダー５機
                        '　　　：中ボス部品　空気砲１０機
                        If 15 <= nn And nn <= 19 Then

                            'ライダー回転
                            Call Teki1_1_Kaihei9_10(nn)


                            Dim g2 As System.Drawing.Graphics
                            Dim mtx_R2 As New System.Drawing.Drawing2D.Matrix

                            ' The base angle is +90, followed by negated steps. At Rt1_10 = 0 the
                            ' muzzle points to the left of the body, and at Rt1_10 = 60 the angle
                            ' is 90 - 90 = 0, so it hangs straight down like slots 0 to 4 at rest.
                            ' The sideways shift is subtracted, as for slots 10 to 14.
                            mtx_R2.RotateAt(CSng(90 - 1.5 * ch_Teki1_1_Rt1_10(nn)), _
                                  New Point(ch_Teki1_1_Px(nn) + 15 - ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(nn) + 15))

                            g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx_R2


                            'ライダー
                            g2.DrawImage(PicSt2_Hou0_0.Image, ch_Teki1_1_Px(nn) - 15 - ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(nn) - 15, 60, 60)


                            '空気砲
                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                g2.DrawImage(PicSt2_Hou0_1.Image, ch_Teki1_1_Px(nn) + 2 - ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(nn) - 15 + 51 - Rnd.Next(12), 26, 66)
                            Else
                                g2.DrawImage(PicSt2_Hou0_1.Image, ch_Teki1_1_Px(nn) + 2 - ch_Back1_0_0_Obj00_Rt1_2, ch_Teki1_1_Py(nn) - 15 + 51, 26, 66)
                            End If
                            g2.Dispose()
                            mtx_R2.Dispose()

                        End If


                        '０－４：中ボス部品　ファイア砲ｘ2基
                        If 30 <= nn And nn <= 32 Then

                            Dim g2 As System.Drawing.Graphics
                            ' No Kaihei routine is called for slots 30 to 32, so they show
                            ' whatever Mr1_1, BkfCnt1_1 and Py already hold. The angle is Mr1_1
                            ' itself, passed to RotateAt without scaling. The pivot Px + 15, Py +
                            ' 15 carries no ch_Back1_0_0_Obj00_Rt1_2 shift, so these parts stay
                            ' put sideways while the riders slide.
                            Dim mtx_R2 As New System.Drawing.Drawing2D.Matrix

                            '値=(0-359)
                            mtx_R2.RotateAt(ch_Teki1_1_Mr1_1(nn), _
                                  New Point(ch_Teki1_1_Px(nn) + 15, ch_Teki1_1_Py(nn) + 15))


                            g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx_R2


                            ' The whole 22 by 52 source is squeezed into a rectangle 6 * BkfCnt1_1
                            ' tall whose bottom stays at Py - 15 + 8 = Py - 7. For example,
                            ' BkfCnt1_1 = 4 gives a 24 pixel strip from Py - 31 to Py - 7, and
                            ' each step of the counter grows it 6 pixels upward. Its x span, Px +
                            ' 4 to Px + 26, is centred on the pivot. It is drawn before the body,
                            ' which then covers its bottom 8 rows.
                            g2.DrawImage(Me.PicSt2_Hou0_6_Bkf00.Image, New Rectangle(New Point(ch_Teki1_1_Px(nn) + 4, ch_Teki1_1_Py(nn) - 15 + 8 - 6 * ch_Teki1_1_BkfCnt1_1(nn)), New Size(22, 6 * ch_Teki1_1_BkfCnt1_1(nn))), New Rectangle(New Point(0, 0), New Size(22, 52)), GraphicsUnit.Pixel)

                            'ファイアー砲　本体
                            g2.DrawImage(Me.PicSt2_Hou0_0.Image, ch_Teki1_1_Px(nn) - 15, ch_Teki1_1_Py(nn) - 15, 60, 60)

                            '空気砲
                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                ' The muzzle is placed as in the rider branches, so this body is
                                ' the same 60 by 60 sprite with the same muzzle, only turned by
                                ' Mr1_1 instead of Rt1_10.
                                g2.DrawImage(PicSt2_Hou0_1.Image, ch_Teki1_1_Px(nn) + 2, ch_Teki1_1_Py(nn) - 15 + 51 - Rnd.Next(12), 26, 66)
                            Else
                                g2.DrawImage(PicSt2_Hou0_1.Image, ch_Teki1_1_Px(nn) + 2, ch_Teki1_1_Py(nn) - 15 + 51, 26, 66)
                            End If
                            g2.Dispose()
                            mtx_R2.Dispose()

                        End If


                        '０－５：中ボス部品　ファイア砲ｘ4基
                        If 33 <= nn And nn <= 36 Then

                            '開閉処理
                            Call Teki1_1_Kaihei2_6(nn)

                            '横切り
                            Call Teki1_1_Kaihei9_10(nn)


                            '横ファイア砲０
                            Using g1 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                ' Left side cannon, 50 by 120, unrotated, with its top at Py + 29.
                                ' This piece and the right one in the later Using block are
                                ' symmetric about x = Px + 15. The left centre is Px - 10 - 0.6 *
                                ' Rt1_2 and the right centre is Px + 40 + 0.6 * Rt1_2, so Rt1_2 =
                                ' 5 moves each 3 pixels outward. CInt rounds to the nearest whole
                                ' pixel, and ties go to the even number.
                                g1.DrawImage(PicSt2_Hou0_3.Image, CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (0.6) * ch_Teki1_1_Rt1_2(nn)), ch_Teki1_1_Py(nn) - 40 + 69, 50, 120)
                            End Using

                            'ファイア砲６(ノズル)
                            Dim g2 As System.Drawing.Graphics
                            Dim mtx_R2 As New System.Drawing.Drawing2D.Matrix

                            ' The pivot x is the side cannon's left edge + 25, which is the centre
                            ' of the 14 wide nozzle drawn from edge + 18. The pivot y is Py + 84,
                            ' 8 pixels below the nozzle top at Py + 76 when it is not flickering.
                            ' The nozzle therefore swings about a point near its upper end, and
                            ' the flicker moves the image but not the pivot.
                            mtx_R2.RotateAt(CSng(1.5 * ch_Teki1_1_Rt1_10(nn)), _
                                  New Point(CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (0.6) * ch_Teki1_1_Rt1_2(nn) + 18 + 7), ch_Teki1_1_Py(nn) - 40 + 69 + 47 + 8))

                            g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx_R2

                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                g2.DrawImage(Me.PicSt2_Hou0_5.Image, CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (0.6) * ch_Teki1_1_Rt1_2(nn) + 18), ch_Teki1_1_Py(nn) - 40 + 69 + 47 - Rnd.Next(12), 14, 46)
                            Else
                                g2.DrawImage(Me.PicSt2_Hou0_5.Image, CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (0.6) * ch_Teki1_1_Rt1_2(nn) + 18), ch_Teki1_1_Py(nn) - 40 + 69 + 47, 14, 46)
                            End If
                            ' Releasing the rotated Graphics here lets the right side cannon in
                            ' the next Using block draw untransformed. Each later nozzle builds
                            ' its own Graphics, g3 to g5.
                            g2.Dispose()
                            mtx_R2.Dispose()


                            '横ファイア砲０
                            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                ' The right side cannon mirrors the left one about Px + 15. It is
                                ' drawn after the left nozzle, so where they overlap, this cannon
                                ' covers that nozzle.
                                gCanvas.DrawImage(PicSt2_Hou0_3.Image, CInt(ch_Teki1_1_Px(nn) - 10 + (25) + (0.6) * ch_Teki1_1_Rt1_2(nn)), ch_Teki1_1_Py(nn) - 40 + 69, 50, 120)
                            End Using

                            '横ファイア砲６(ノズル)
                            Dim g3 As System.Drawing.Graphics
                            Dim mtx_R3 As New System.Drawing.Drawing2D.Matrix

                            ' The sign is opposite to the left nozzle's, so for one Rt1_10 value
                            ' the two nozzles swing in mirror image. For example, Rt1_10 = 10
                            ' turns the left nozzle 15 degrees clockwise and this one 15 degrees
                            ' anticlockwise.
                            mtx_R3.RotateAt(CSng(-1.5 * ch_Teki1_1_Rt1_10(nn)), _
                                  New Point(CInt(ch_Teki1_1_Px(nn) - 10 + (25) + (0.6) * ch_Teki1_1_Rt1_2(nn) + 18 + 7), ch_Teki1_1_Py(nn) - 40 + 69 + 47 + 8))

                            g3 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g3.Transform = mtx_R3

                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                g3.DrawImage(Me.PicSt2_Hou0_5.Image, CInt(ch_Teki1_1_Px(nn) - 10 + (25) + (0.6) * ch_Teki1_1_Rt1_2(nn) + 18), ch_Teki1_1_Py(nn) - 40 + 69 + 47 - Rnd.Next(12), 14, 46)
                            Else
                                g3.DrawImage(Me.PicSt2_Hou0_5.Image, CInt(ch_Teki1_1_Px(nn) - 10 + (25) + (0.6) * ch_Teki1_1_Rt1_2(nn) + 18), ch_Teki1_1_Py(nn) - 40 + 69 + 47, 14, 46)
                            End If
                            g3.Dispose()
                            mtx_R3.Dispose()

                            '上ファイア砲０
                            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                ' The upper cannons use PicSt2_Hou0_4 with their top at Py - 109
                                ' and a spread factor of 1.1. Rt1_2 = 10 therefore moves each one
                                ' 11 pixels outward, against 6 pixels for the side pair. The pair
                                ' is again symmetric about x = Px + 15.
                                gCanvas.DrawImage(PicSt2_Hou0_4.Image, CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (1.1) * ch_Teki1_1_Rt1_2(nn)), ch_Teki1_1_Py(nn) - 40 - 69, 50, 120)
                            End Using

                            '上ファイア砲６(ノズル)
                            Dim g4 As System.Drawing.Graphics
                            Dim mtx_R4 As New System.Drawing.Drawing2D.Matrix

                            ' The pivot y is Py - 45, which is 38 pixels below the nozzle top at
                            ' Py - 83 and 8 pixels above its bottom at Py - 37. These nozzles
                            ' therefore pivot near their lower end, the reverse of the side
                            ' nozzles. The left upper nozzle takes the negative angle, while the
                            ' left side nozzle took the positive one.
                            mtx_R4.RotateAt(CSng(-1.5 * ch_Teki1_1_Rt1_10(nn)), _
                                  New Point(CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (1.1) * ch_Teki1_1_Rt1_2(nn) + 18 + 7), ch_Teki1_1_Py(nn) - 40 - 69 + 26 + 38))

                            g4 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g4.Transform = mtx_R4

                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                ' The upper nozzles use PicSt2_Hou0_6, not the PicSt2_Hou0_5 used
                                ' by the side nozzles.
                                g4.DrawImage(Me.PicSt2_Hou0_6.Image, CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (1.1) * ch_Teki1_1_Rt1_2(nn) + 18), ch_Teki1_1_Py(nn) - 40 - 69 + 26 - Rnd.Next(12), 14, 46)
                            Else
                                g4.DrawImage(Me.PicSt2_Hou0_6.Image, CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (1.1) * ch_Teki1_1_Rt1_2(nn) + 18), ch_Teki1_1_Py(nn) - 40 - 69 + 26, 14, 46)
                            End If
                            g4.Dispose()
                            mtx_R4.Dispose()

                            '上ファイア砲０
                            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt2_Hou0_4.Image, CInt(ch_Teki1_1_Px(nn) - 10 + (25) + (1.1) * ch_Teki1_1_Rt1_2(nn)), ch_Teki1_1_Py(nn) - 40 - 69, 50, 120)
                            End Using


                            '上ファイア砲６(ノズル)
                            Dim g5 As System.Drawing.Graphics
                            Dim mtx_R5 As New System.Drawing.Drawing2D.Matrix

                            ' Positive angle, mirroring the left upper nozzle about its own pivot.
                            mtx_R5.RotateAt(CSng(1.5 * ch_Teki1_1_Rt1_10(nn)), _
                                  New Point(CInt(ch_Teki1_1_Px(nn) - 10 + (25) + (1.1) * ch_Teki1_1_Rt1_2(nn) + 18 + 7), ch_Teki1_1_Py(nn) - 40 - 69 + 26 + 38))

                            g5 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g5.Transform = mtx_R5

                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                g5.DrawImage(Me.PicSt2_Hou0_6.Image, CInt(ch_Teki1_1_Px(nn) - 10 + (25) + (1.1) * ch_Teki1_1_Rt1_2(nn) + 18), ch_Teki1_1_Py(nn) - 40 - 69 + 26 - Rnd.Next(12), 14, 46)
                            Else
                                g5.DrawImage(Me.PicSt2_Hou0_6.Image, CInt(ch_Teki1_1_Px(nn) - 10 + (25) + (1.1) * ch_Teki1_1_Rt1_2(nn) + 18), ch_Teki1_1_Py(nn) - 40 - 69 + 26, 14, 46)
                            End If
                            g5.Dispose()
                            mtx_R5.Dispose()


                            Dim g6 As System.Drawing.Graphics
                            ' The centre rider is drawn last in this branch, so it covers every
                            ' cannon and nozzle drawn above. Its pivot, Px + 15, Py + 15, is the
                            ' centre of both the 50 by 110 backing drawn from Px - 10, Py - 40 and
                            ' the 60 by 60 body drawn from Px - 15, Py - 15, so all three images
                            ' spin about one point. It uses no ch_Back1_0_0_Obj00_Rt1_2 shift.
                            Dim mtx_R6 As New System.Drawing.Drawing2D.Matrix

                            'ライダー回転
                            mtx_R6.RotateAt(CSng(1.5 * ch_Teki1_1_Rt1_10(nn)), _
                                  New Point(ch_Teki1_1_Px(nn) + 15, ch_Teki1_1_Py(nn) + 15))

                            g6 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g6.Transform = mtx_R6

                            'ライダー
                            g6.DrawImage(PicSt2_Hou0_2.Image, ch_Teki1_1_Px(nn) - 10, ch_Teki1_1_Py(nn) - 40, 50, 110)

                            'ライダー
                            g6.DrawImage(PicSt2_Hou0_0.Image, ch_Teki1_1_Px(nn) - 15, ch_Teki1_1_Py(nn) - 15, 60, 60)

                            '空気砲
                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                ' The muzzle is placed as in the rider branches and shares the
                                ' body's rotation.
                                g6.DrawImage(PicSt2_Hou0_1.Image, ch_Teki1_1_Px(nn) + 2, ch_Teki1_1_Py(nn) - 15 + 51 - Rnd.Next(12), 26, 66)
                            Else
                                g6.DrawImage(PicSt2_Hou0_1.Image, ch_Teki1_1_Px(nn) + 2, ch_Teki1_1_Py(nn) - 15 + 51, 26, 66)
                            End If
                            g6.Dispose()
                            mtx_R6.Dispose()


                        End If

                        '０－６：中ボス部品　外套８つ
                        If 37 <= nn And nn <= 44 Then

                            '開閉処理
                            Call Teki1_1_Kaihei2_8(nn)

                            '外套
                            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                ' Peel strip for the cloak, growing upward from a fixed bottom at
                                ' Py - 7 with a height of 7 * BkfCnt1_1. For example, BkfCnt1_1 =
                                ' 3 gives 21 pixels starting at Py - 28. This DrawImage overload
                                ' scales the whole image into the rectangle rather than cropping
                                ' it. Its span, Px + 1 to Px + 29, is centred on Px + 15.
                                gCanvas.DrawImage(PicSt2_Hou1_0_BKf00.Image, ch_Teki1_1_Px(nn) + 1, ch_Teki1_1_Py(nn) - 15 + 8 - 7 * ch_Teki1_1_BkfCnt1_1(nn), 28, 7 * ch_Teki1_1_BkfCnt1_1(nn))
                            End Using

                            '外套
                            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                ' The cloak body, 50 by 60 from Px - 10, Py - 15, is drawn after
                                ' the strip, so it covers the strip's lowest 8 rows.
                                gCanvas.DrawImage(PicSt2_Hou1_0.Image, ch_Teki1_1_Px(nn) - 10, ch_Teki1_1_Py(nn) - 15, 50, 60)
                            End Using

                            '外套　連結部
                            Dim g2 As System.Drawing.Graphics
                            Dim mtx_R2 As New System.Drawing.Drawing2D.Matrix

                            ' Left hinge angle is 130 - 13 * Rt1_2, so Rt1_2 = 0 gives 130 degrees
                            ' and Rt1_2 = 10 gives 0, where the flap hangs straight down. The
                            ' pivot, Px + 8, Py + 30, is the top middle of the left 15-pixel half
                            ' drawn from Px, so the flap swings from its top edge.
                            mtx_R2.RotateAt(CSng(130 - 13 * ch_Teki1_1_Rt1_2(nn)), _
                                  New Point(ch_Teki1_1_Px(nn) + 8, ch_Teki1_1_Py(nn) - 15 + 45))


                            g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx_R2

                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                ' Only the left 15 by 70 slice of PicSt2_Hou1_1 is copied, at its
                                ' own size. The flicker raises the slice by 0 to 11 pixels while
                                ' the pivot stays fixed, so the rotated flap jitters along its own
                                ' length.
                                g2.DrawImage(Me.PicSt2_Hou1_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(nn), ch_Teki1_1_Py(nn) - 15 + 45 - Rnd.Next(12)), New Size(15, 70)), New Rectangle(New Point(0, 0), New Size(15, 70)), GraphicsUnit.Pixel)
                            Else
                                g2.DrawImage(Me.PicSt2_Hou1_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(nn), ch_Teki1_1_Py(nn) - 15 + 45), New Size(15, 70)), New Rectangle(New Point(0, 0), New Size(15, 70)), GraphicsUnit.Pixel)
                            End If
                            g2.Dispose()
                            mtx_R2.Dispose()

                            '外套　連結部
                            Dim g3 As System.Drawing.Graphics
                            Dim mtx_R3 As New System.Drawing.Drawing2D.Matrix

                            ' The right hinge mirrors the left. Its angle is the negative, -130 at
                            ' Rt1_2 = 0 and 0 at Rt1_2 = 10. It pivots at Px + 22, the top middle
                            ' of the right half drawn from Px + 15.
                            mtx_R3.RotateAt(CSng(-130 + 13 * ch_Teki1_1_Rt1_2(nn)), _
                                  New Point(ch_Teki1_1_Px(nn) + 15 + 7, ch_Teki1_1_Py(nn) - 15 + 45))

                            g3 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g3.Transform = mtx_R3

                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                ' This copies the source slice starting at x = 15, the right half.
                                ' When both hinge angles are 0, the two halves together show the
                                ' full 30-pixel-wide image.
                                g3.DrawImage(Me.PicSt2_Hou1_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(nn) + 15, ch_Teki1_1_Py(nn) - 15 + 45 - Rnd.Next(12)), New Size(15, 70)), New Rectangle(New Point(15, 0), New Size(15, 70)), GraphicsUnit.Pixel)
                            Else
                                g3.DrawImage(Me.PicSt2_Hou1_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(nn) + 15, ch_Teki1_1_Py(nn) - 15 + 45), New Size(15, 70)), New Rectangle(New Point(15, 0), New Size(15, 70)), GraphicsUnit.Pixel)
                            End If
                            g3.Dispose()
                            mtx_R3.Dispose()

                        End If


                        '０－７：中ボス部品　サーフェス０系２機
                        '０－７　－１大
                        '０－７　－２中
                        If 45 <= nn And nn <= 48 Then

                            '開閉処理
                            Call Teki1_1_Kaihei2_6(nn)

                            '横切り
                            Call Teki1_1_Kaihei9_10(nn)

                            '横サーフェス０
                            Dim g1 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            ' g1 carries no transform and serves every unrotated piece in this
                            ' branch; it is disposed once, after the last of them. Each mirrored
                            ' pair drawn through it is symmetric about x = Px + 15, the centre of
                            ' the middle deck drawn from Px - 10. Layer order: the decks first,
                            ' then the PicSt2_Sfs0_4 to _9 pieces, then the peel strips and tilted
                            ' surfaces, and the hull sides last on top.
                            g1.DrawImage(PicSt2_Sfs0_1.Image, CInt(ch_Teki1_1_Px(nn) - 10 - (20) - (0.4) * ch_Teki1_1_Rt1_2(nn)), ch_Teki1_1_Py(nn) - 10 + 31, 40, 40)

                            '横サーフェス０
                            g1.DrawImage(PicSt2_Sfs0_1.Image, CInt(ch_Teki1_1_Px(nn) - 10 + (20) + (0.4) * ch_Teki1_1_Rt1_2(nn)), ch_Teki1_1_Py(nn) - 10 + 31, 40, 40)

                            '縦サーフェス０はく離甲板１
                            g1.DrawImage(PicSt2_Sfs0_0.Image, ch_Teki1_1_Px(nn) - 10, ch_Teki1_1_Py(nn) - 10, 50, 50)


                            '上サーフェス０はく離甲板
                            g1.DrawImage(PicSt2_Sfs0_0.Image, CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (0.4) * ch_Teki1_1_Rt1_2(nn)), ch_Teki1_1_Py(nn) - 10 - 28, 50, 50)

                            ' Right upper deck. Its x offset mirrors the left deck's, so Rt1_2 =
                            ' 10 opens a 4 pixel gap on each side. The pieces that follow add
                            ' Rt1_3 and Rt1_4 terms with larger factors, so outer parts travel
                            ' farther. With Rt1_2 = 10, Rt1_3 = 5 and Rt1_4 = 2, the PicSt2_Sfs0_4
                            ' piece moves 4 + 6 + 7 = 17 pixels left. PicSt2_Sfs0_8 uses 7 per
                            ' Rt1_4 step and moves 4 + 6 + 14 = 24.
                            g1.DrawImage(PicSt2_Sfs0_0.Image, CInt(ch_Teki1_1_Px(nn) - 10 + (25) + (0.4) * ch_Teki1_1_Rt1_2(nn)), ch_Teki1_1_Py(nn) - 10 - 28, 50, 50)


                            'ライダー
                            g1.DrawImage(PicSt2_Sfs0_4.Image, CInt(ch_Teki1_1_Px(nn) - 36 - (51) - (0.4) * ch_Teki1_1_Rt1_2(nn) - (1.2) * ch_Teki1_1_Rt1_3(nn) - (3.5) * ch_Teki1_1_Rt1_4(nn)), ch_Teki1_1_Py(nn) - 10 - 28 - 28 + 14, 102, 96)


                            '縦サーフェス０先端グラフィック２
                            g1.DrawImage(PicSt2_Sfs0_5.Image, CInt(ch_Teki1_1_Px(nn) - 36 + (51) + (0.4) * ch_Teki1_1_Rt1_2(nn) + (1.2) * ch_Teki1_1_Rt1_3(nn) + (3.5) * ch_Teki1_1_Rt1_4(nn)), ch_Teki1_1_Py(nn) - 10 - 28 - 28 + 14, 102, 96)


                            '縦サーフェス０先端グラフィック３
                            g1.DrawImage(PicSt2_Sfs0_6.Image, CInt(ch_Teki1_1_Px(nn) - 85 - (100) - (0.4) * ch_Teki1_1_Rt1_2(nn) - (1.2) * ch_Teki1_1_Rt1_3(nn) - (3.5) * ch_Teki1_1_Rt1_4(nn) - 46), ch_Teki1_1_Py(nn) - 10 - 28 - 28 + 14 + 35, 200, 70)

                            '縦サーフェス０先端グラフィック３
                            g1.DrawImage(PicSt2_Sfs0_7.Image, CInt(ch_Teki1_1_Px(nn) - 85 + (100) + (0.4) * ch_Teki1_1_Rt1_2(nn) + (1.2) * ch_Teki1_1_Rt1_3(nn) + (3.5) * ch_Teki1_1_Rt1_4(nn) + 46), ch_Teki1_1_Py(nn) - 10 - 28 - 28 + 14 + 35, 200, 70)

                            '縦サーフェス０先端グラフィック１
                            g1.DrawImage(PicSt2_Sfs0_8.Image, CInt(ch_Teki1_1_Px(nn) - 13 - (28) - (0.4) * ch_Teki1_1_Rt1_2(nn) - (1.2) * ch_Teki1_1_Rt1_3(nn) - (7) * ch_Teki1_1_Rt1_4(nn)), ch_Teki1_1_Py(nn) - 10 - 28 - 28 - 67, 56, 116)


                            '縦サーフェス０先端グラフィック３
                            g1.DrawImage(PicSt2_Sfs0_9.Image, CInt(ch_Teki1_1_Px(nn) - 13 + (28) + (0.4) * ch_Teki1_1_Rt1_2(nn) + (1.2) * ch_Teki1_1_Rt1_3(nn) + (7) * ch_Teki1_1_Rt1_4(nn)), ch_Teki1_1_Py(nn) - 10 - 28 - 28 - 67, 56, 116)


                            '縦サーフェス０はく離装甲３　バルカン２ 20 -> 0
                            g1.DrawImage(PicSt2_Sfs0_3_Bkf00.Image, CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (0.4) * ch_Teki1_1_Rt1_2(nn) - (1.2) * ch_Teki1_1_Rt1_3(nn) - (1.5) * ch_Teki1_1_Rt1_4(nn) + 15), ch_Teki1_1_Py(nn) - 10 - 28 - 28 - 57 + 28 - 70 + 7 * ch_Teki1_1_BkfCnt1_1(nn), 20, 70 - 7 * ch_Teki1_1_BkfCnt1_1(nn))


                            '縦サーフェス０全体図縦傾き
                            g1.DrawImage(PicSt2_Sfs0_3.Image, CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (0.4) * ch_Teki1_1_Rt1_2(nn) - (1.2) * ch_Teki1_1_Rt1_3(nn) - (1.5) * ch_Teki1_1_Rt1_4(nn)), ch_Teki1_1_Py(nn) - 10 - 28 - 28 - 57, 50, 100)

                            '縦サーフェス０はく離装甲３　バルカン２ 20 -> 0
                            g1.DrawImage(PicSt2_Sfs0_3_Bkf00.Image, CInt(ch_Teki1_1_Px(nn) - 10 + (25) + (0.4) * ch_Teki1_1_Rt1_2(nn) + (1.2) * ch_Teki1_1_Rt1_3(nn) + (1.5) * ch_Teki1_1_Rt1_4(nn) + 15), ch_Teki1_1_Py(nn) - 10 - 28 - 28 - 57 + 28 - 70 + 7 * ch_Teki1_1_BkfCnt1_1(nn), 20, 70 - 7 * ch_Teki1_1_BkfCnt1_1(nn))


                            '縦サーフェス０全体図縦傾き
                            g1.DrawImage(PicSt2_Sfs0_3.Image, CInt(ch_Teki1_1_Px(nn) - 10 + (25) + (0.4) * ch_Teki1_1_Rt1_2(nn) + (1.2) * ch_Teki1_1_Rt1_3(nn) + (1.5) * ch_Teki1_1_Rt1_4(nn)), ch_Teki1_1_Py(nn) - 10 - 28 - 28 - 57, 50, 100)

                            '縦サーフェス０船体側面
                            g1.DrawImage(PicSt2_Sfs0_2.Image, CInt(ch_Teki1_1_Px(nn) - 25 - (40) - (0.4) * ch_Teki1_1_Rt1_2(nn) - (1.2) * ch_Teki1_1_Rt1_3(nn)), ch_Teki1_1_Py(nn) - 10 - 28 - 28, 80, 50)

                            '縦サーフェス０船体側面
                            g1.DrawImage(PicSt2_Sfs0_2.Image, CInt(ch_Teki1_1_Px(nn) - 25 + (40) + (0.4) * ch_Teki1_1_Rt1_2(nn) + (1.2) * ch_Teki1_1_Rt1_3(nn)), ch_Teki1_1_Py(nn) - 10 - 28 - 28, 80, 50)
                            ' Unlike the peel strips in other branches, the PicSt2_Sfs0_3_Bkf00
                            ' strips above shrink as BkfCnt1_1 rises. Their top is Py - 165 + 7 *
                            ' BkfCnt1_1 and their height is 70 - 7 * BkfCnt1_1, so the bottom
                            ' stays at Py - 95. BkfCnt1_1 = 4 leaves 42 pixels and 10 leaves none.
                            ' Each strip is 20 wide from its surface's x + 15, which centres it on
                            ' that 50 wide surface.
                            g1.Dispose()


                            'ライダー
                            Dim g2 As System.Drawing.Graphics
                            Dim mtx_R2 As New System.Drawing.Drawing2D.Matrix

                            ' The pivot is the centre of the 80 by 50 PicSt2_Sfs0_12 image: x at
                            ' its left edge + 40, and y at Py - 8 + 25 = Py + 17. The 60 wide air
                            ' cannon, drawn from 10 pixels past that edge, shares the same centre
                            ' x, so both turn about the rider's middle. The left centre and the
                            ' right rider's centre are symmetric about Px + 15.
                            mtx_R2.RotateAt(CSng(1.5 * ch_Teki1_1_Rt1_10(nn)), _
                                  New Point(CInt(ch_Teki1_1_Px(nn) - 25 - (40) - (0.4) * ch_Teki1_1_Rt1_2(nn) - (1.2) * ch_Teki1_1_Rt1_3(nn) - (3.5) * ch_Teki1_1_Rt1_4(nn) - 47 + 40), _
                                            ch_Teki1_1_Py(nn) - 10 - 28 - 28 + 14 + 35 + 9 + 25))

                            g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx_R2


                            'ライダー
                            g2.DrawImage(PicSt2_Sfs0_12.Image, CInt(ch_Teki1_1_Px(nn) - 25 - (40) - (0.4) * ch_Teki1_1_Rt1_2(nn) - (1.2) * ch_Teki1_1_Rt1_3(nn) - (3.5) * ch_Teki1_1_Rt1_4(nn) - 47), ch_Teki1_1_Py(nn) - 10 - 28 - 28 + 14 + 35 + 9, 80, 50)

                            '空気砲x2(補正)
                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                ' The air cannon's top is at Py + 28, 11 pixels below the pivot,
                                ' and it is drawn after the rider, so it overlaps the rider's
                                ' lower part.
                                g2.DrawImage(PicSt2_Sfs0_13.Image, CInt(ch_Teki1_1_Px(nn) - 25 - (40) - (0.4) * ch_Teki1_1_Rt1_2(nn) - (1.2) * ch_Teki1_1_Rt1_3(nn) - (3.5) * ch_Teki1_1_Rt1_4(nn) - 47 + 10), ch_Teki1_1_Py(nn) - 10 - 28 - 28 + 14 + 35 + 9 + 36 - Rnd.Next(12), 60, 80)

                            Else
                                g2.DrawImage(PicSt2_Sfs0_13.Image, CInt(ch_Teki1_1_Px(nn) - 25 - (40) - (0.4) * ch_Teki1_1_Rt1_2(nn) - (1.2) * ch_Teki1_1_Rt1_3(nn) - (3.5) * ch_Teki1_1_Rt1_4(nn) - 47 + 10), ch_Teki1_1_Py(nn) - 10 - 28 - 28 + 14 + 35 + 9 + 36, 60, 80)

                            End If
                            g2.Dispose()
                            mtx_R2.Dispose()

                            'ライダー
                            Dim g3 As System.Drawing.Graphics
                            Dim mtx_R3 As New System.Drawing.Drawing2D.Matrix

                            ' The right rider takes the negative angle, and its x mirrors the left
                            ' rider's. For example, Rt1_10 = 10 turns the pair 15 degrees in
                            ' opposite directions about their own centres.
                            mtx_R3.RotateAt(CSng(-1.5 * ch_Teki1_1_Rt1_10(nn)), _
                                  New Point(CInt(ch_Teki1_1_Px(nn) - 25 + (40) + (0.4) * ch_Teki1_1_Rt1_2(nn) + (1.2) * ch_Teki1_1_Rt1_3(nn) + (3.5) * ch_Teki1_1_Rt1_4(nn) + 47 + 40), _
                                            ch_Teki1_1_Py(nn) - 10 - 28 - 28 + 14 + 35 + 9 + 25))

                            g3 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g3.Transform = mtx_R3


                            'ライダー
                            g3.DrawImage(PicSt2_Sfs0_12.Image, CInt(ch_Teki1_1_Px(nn) - 25 + (40) + (0.4) * ch_Teki1_1_Rt1_2(nn) + (1.2) * ch_Teki1_1_Rt1_3(nn) + (3.5) * ch_Teki1_1_Rt1_4(nn) + 47), ch_Teki1_1_Py(nn) - 10 - 28 - 28 + 14 + 35 + 9, 80, 50)

                            '空気砲x2(補正)
                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                g3.DrawImage(PicSt2_Sfs0_13.Image, CInt(ch_Teki1_1_Px(nn) - 25 + (40) + (0.4) * ch_Teki1_1_Rt1_2(nn) + (1.2) * ch_Teki1_1_Rt1_3(nn) + (3.5) * ch_Teki1_1_Rt1_4(nn) + 47 + 10), ch_Teki1_1_Py(nn) - 10 - 28 - 28 + 14 + 35 + 9 + 36 - Rnd.Next(12), 60, 80)
                            Else
                                g3.DrawImage(PicSt2_Sfs0_13.Image, CInt(ch_Teki1_1_Px(nn) - 25 + (40) + (0.4) * ch_Teki1_1_Rt1_2(nn) + (1.2) * ch_Teki1_1_Rt1_3(nn) + (3.5) * ch_Teki1_1_Rt1_4(nn) + 47 + 10), ch_Teki1_1_Py(nn) - 10 - 28 - 28 + 14 + 35 + 9 + 36, 60, 80)
                            End If
                            g3.Dispose()
                            mtx_R3.Dispose()


                            '縦サーフェス０
                            Dim g4 As System.Drawing.Graphics
                            Dim mtx_R4 As New System.Drawing.Drawing2D.Matrix

                            ' Tilted surface on the left, pivoting about the centre of its 50 by
                            ' 50 image: x at its left edge + 25, and y at Py - 66 + 25 = Py - 41.
                            ' It turns anticlockwise for positive Rt1_10, while the left rider
                            ' above turns clockwise. Its x has no Rt1_4 term, so it follows only
                            ' the Rt1_2 and Rt1_3 spread.
                            mtx_R4.RotateAt(CSng(-1.5 * ch_Teki1_1_Rt1_10(nn)), _
           New Point(CInt(ch_Teki1_1_Px(nn) - 25 - (40) - (0.4) * ch_Teki1_1_Rt1_2(nn) - (1.2) * ch_Teki1_1_Rt1_3(nn) + 15 + 25), _
                        ch_Teki1_1_Py(nn) - 10 - 28 - 28 + 25))


                            g4 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g4.Transform = mtx_R4

                            '縦サーフェス０
                            g4.DrawImage(PicSt2_Sfs0_10.Image, _
                                         CInt(ch_Teki1_1_Px(nn) - 25 - (40) - (0.4) * ch_Teki1_1_Rt1_2(nn) - (1.2) * ch_Teki1_1_Rt1_3(nn) + 15), _
                                         ch_Teki1_1_Py(nn) - 10 - 28 - 28, 50, 50)

                            'バルカン１(補正)
                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then

                                ' The vulcan is 34 wide from 8 pixels past the surface's left
                                ' edge, so its centre matches the pivot x. Its top at Py - 24 is
                                ' 17 pixels below the pivot, so it sweeps around the surface
                                ' centre as the angle changes.
                                g4.DrawImage(PicSt2_Sfs0_11.Image, _
                                             CInt(ch_Teki1_1_Px(nn) - 25 - (40) - (0.4) * ch_Teki1_1_Rt1_2(nn) - (1.2) * ch_Teki1_1_Rt1_3(nn) + 15 + 8), _
                                             ch_Teki1_1_Py(nn) - 10 - 28 - 28 + 42 - Rnd.Next(12), 34, 50)
                            Else

                                g4.DrawImage(PicSt2_Sfs0_11.Image, _
                                             CInt(ch_Teki1_1_Px(nn) - 25 - (40) - (0.4) * ch_Teki1_1_Rt1_2(nn) - (1.2) * ch_Teki1_1_Rt1_3(nn) + 15 + 8), _
                                             ch_Teki1_1_Py(nn) - 10 - 28 - 28 + 42, 34, 50)

                            End If
                            g4.Dispose()
                            mtx_R4.Dispose()


                            '縦サーフェス０
                            Dim g5 As System.Drawing.Graphics
                            Dim mtx_R5 As New System.Drawing.Drawing2D.Matrix

                            ' The right surface mirrors the left one about Px + 15 and takes the
                            ' positive angle.
                            mtx_R5.RotateAt(CSng(1.5 * ch_Teki1_1_Rt1_10(nn)), _
                                  New Point(CInt(ch_Teki1_1_Px(nn) - 25 + (40) + (0.4) * ch_Teki1_1_Rt1_2(nn) + (1.2) * ch_Teki1_1_Rt1_3(nn) + 15 + 25), _
                                            ch_Teki1_1_Py(nn) - 10 - 28 - 28 + 25))


                            g5 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g5.Transform = mtx_R5

                            '縦サーフェス０
                            g5.DrawImage(PicSt2_Sfs0_10.Image, _
                                         CInt(ch_Teki1_1_Px(nn) - 25 + (40) + (0.4) * ch_Teki1_1_Rt1_2(nn) + (1.2) * ch_Teki1_1_Rt1_3(nn) + 15), _
                                         ch_Teki1_1_Py(nn) - 10 - 28 - 28, 50, 50)

                            'バルカン２(補正)
                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                g5.DrawImage(PicSt2_Sfs0_11.Image, _
                                             CInt(ch_Teki1_1_Px(nn) - 25 + (40) + (0.4) * ch_Teki1_1_Rt1_2(nn) + (1.2) * ch_Teki1_1_Rt1_3(nn) + 15 + 8), _
                                             ch_Teki1_1_Py(nn) - 10 - 28 - 28 + 42 - Rnd.Next(12), 34, 50)
                            Else
                                g5.DrawImage(PicSt2_Sfs0_11.Image, _
                                             CInt(ch_Teki1_1_Px(nn) - 25 + (40) + (0.4) * ch_Teki1_1_Rt1_2(nn) + (1.2) * ch_Teki1_1_Rt1_3(nn) + 15 + 8), _
                                             ch_Teki1_1_Py(nn) - 10 - 28 - 28 + 42, 34, 50)
                            End If
                            g5.Dispose()
                            mtx_R5.Dispose()

                        End If


                        '０－８：中ボス部品　ミサイル発射管ｘ2基
                        If 49 <= nn And nn <= 50 Then

                            '開閉処理
                            Call Teki1_1_Kaihei2_8(nn)

                            Dim g2 As System.Drawing.Graphics
                            Dim mtx_R2 As New System.Drawing.Drawing2D.Matrix

                            ' The body angle is Mr1_1, as for slots 30 to 32, turning about Px +
                            ' 15, Py + 15, the centre of the 50 by 50 launcher drawn from Px - 10,
                            ' Py - 10. Only the peel strip and the launcher use this matrix. The
                            ' two doors below get their own hinge rotations and do not follow
                            ' Mr1_1.
                            mtx_R2.RotateAt(ch_Teki1_1_Mr1_1(nn), _
                                  New Point(ch_Teki1_1_Px(nn) + 15, ch_Teki1_1_Py(nn) + 15))


                            g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx_R2


                            ' The strip's height is 7 * BkfCnt1_1, with its bottom fixed at Py +
                            ' 4, and it is copied from the whole 18 by 56 source. BkfCnt1_1 = 8
                            ' shows it at full source size, and smaller values squash it. It spans
                            ' Px + 6 to Px + 24, centred on Px + 15. The launcher drawn next
                            ' covers its lowest 14 rows.
                            g2.DrawImage(Me.PicSt2_Hou2_0_Bkf00.Image, New Rectangle(New Point(ch_Teki1_1_Px(nn) + 6, ch_Teki1_1_Py(nn) - 10 + 14 - 7 * ch_Teki1_1_BkfCnt1_1(nn)), New Size(18, 7 * ch_Teki1_1_BkfCnt1_1(nn))), New Rectangle(New Point(0, 0), New Size(18, 56)), GraphicsUnit.Pixel)

                            g2.DrawImage(Me.PicSt2_Hou2_0.Image, ch_Teki1_1_Px(nn) - 10, ch_Teki1_1_Py(nn) - 10, 50, 50)
                            g2.Dispose()
                            mtx_R2.Dispose()


                            Dim g3 As System.Drawing.Graphics
                            Dim mtx_R3 As New System.Drawing.Drawing2D.Matrix

                            ' Left door hinge angle is 140 - 14 * Rt1_2: 140 degrees at Rt1_2 = 0
                            ' and 0 at Rt1_2 = 10. The pivot, Px + 6, Py + 35, sits on the top
                            ' edge of the left 19-pixel half drawn from Px - 4, near its middle.
                            mtx_R3.RotateAt(CSng(140 - 14 * ch_Teki1_1_Rt1_2(nn)), _
                                  New Point(ch_Teki1_1_Px(nn) - 4 + 10, ch_Teki1_1_Py(nn) - 10 + 45))


                            g3 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g3.Transform = mtx_R3

                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                ' Copies the left 19 by 78 slice of PicSt2_Hou2_1 at its own size.
                                ' The right door uses the slice starting at x = 19.
                                g3.DrawImage(Me.PicSt2_Hou2_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(nn) - 4, ch_Teki1_1_Py(nn) - 10 + 45 - Rnd.Next(12)), New Size(19, 78)), New Rectangle(New Point(0, 0), New Size(19, 78)), GraphicsUnit.Pixel)
                            Else
                                g3.DrawImage(Me.PicSt2_Hou2_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(nn) - 4, ch_Teki1_1_Py(nn) - 10 + 45), New Size(19, 78)), New Rectangle(New Point(0, 0), New Size(19, 78)), GraphicsUnit.Pixel)
                            End If
                            g3.Dispose()
                            mtx_R3.Dispose()

                            Dim g4 As System.Drawing.Graphics
                            Dim mtx_R4 As New System.Drawing.Drawing2D.Matrix

                            ' Mirror hinge with angle -140 + 14 * Rt1_2. The pivot, Px + 24, is
                            ' near the top middle of the right half drawn from Px + 15. Both doors
                            ' reach 0 degrees together at Rt1_2 = 10.
                            mtx_R4.RotateAt(CSng(-140 + 14 * ch_Teki1_1_Rt1_2(nn)), _
                                  New Point(ch_Teki1_1_Px(nn) - 4 + 19 + 9, ch_Teki1_1_Py(nn) - 10 + 45))


                            g4 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g4.Transform = mtx_R4

                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                g4.DrawImage(Me.PicSt2_Hou2_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(nn) - 4 + 19, ch_Teki1_1_Py(nn) - 10 + 45 - Rnd.Next(12)), New Size(19, 78)), New Rectangle(New Point(19, 0), New Size(19, 78)), GraphicsUnit.Pixel)
                            Else
                                g4.DrawImage(Me.PicSt2_Hou2_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(nn) - 4 + 19, ch_Teki1_1_Py(nn) - 10 + 45), New Size(19, 78)), New Rectangle(New Point(19, 0), New Size(19, 78)), GraphicsUnit.Pixel)
                            End If
                            g4.Dispose()
                            mtx_R4.Dispose()

                        End If


                        '０－９：中ボス部品　飛び出しミサイル発射管　２個
                        If 51 <= nn And nn <= 52 Then

                            '開閉処理
                            Call Teki1_1_Kaihei2_8(nn)

                            '横切り
                            Call Teki1_1_Kaihei9_10(nn)

                            Dim g2 As System.Drawing.Graphics


                            Dim nMatrix As New System.Drawing.Drawing2D.Matrix


                            ' g2 is created here with the Mr1_1 rotation, but its only draw, the
                            ' launcher body, comes after both side tubes. The body therefore ends
                            ' up on top of them even though its Graphics was made first. Several
                            ' Graphics objects are open on the same bitmap at once, and each draw
                            ' lands in the order it is issued.
                            nMatrix.RotateAt(ch_Teki1_1_Mr1_1(nn), _
                                  New Point(ch_Teki1_1_Px(nn) + 15, ch_Teki1_1_Py(nn) + 15))


                            g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g2.Transform = nMatrix



                            Dim g0 As System.Drawing.Graphics
                            Dim mtx_R0 As New System.Drawing.Drawing2D.Matrix

                            ' Left side tube, PicSt2_Hou3_1 at 50 by 100, rotated 140 - 14 * Rt1_2
                            ' degrees about the middle of its top edge at Py + 11. Its x moves out
                            ' 0.4 pixels per Rt1_2 step. At Rt1_2 = 10 it is 4 pixels out and
                            ' unrotated; at Rt1_2 = 0 it is turned 140 degrees.
                            mtx_R0.RotateAt(CSng(140 - 14 * ch_Teki1_1_Rt1_2(nn)), _
                                  New Point(CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (0.4) * ch_Teki1_1_Rt1_2(nn) + 25), ch_Teki1_1_Py(nn) - 10 + 21))

                            g0 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g0.Transform = mtx_R0

                            g0.DrawImage(Me.PicSt2_Hou3_1.Image, CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (0.4) * ch_Teki1_1_Rt1_2(nn)), ch_Teki1_1_Py(nn) - 10 + 21, 50, 100)
                            g0.Dispose()
                            mtx_R0.Dispose()

                            Dim gm2 As System.Drawing.Graphics
                            Dim mtxm_R2 As New System.Drawing.Drawing2D.Matrix

                            ' The right tube mirrors the left about x = Px + 15, with the negated
                            ' angle. Its pivot is the top middle, at x = Px + 40 + 0.4 * Rt1_2.
                            mtxm_R2.RotateAt(CSng(-140 + 14 * ch_Teki1_1_Rt1_2(nn)), _
                                  New Point(CInt(ch_Teki1_1_Px(nn) - 10 + 25 + (0.4) * ch_Teki1_1_Rt1_2(nn) + 25), ch_Teki1_1_Py(nn) - 10 + 21))

                            gm2 = System.Drawing.Graphics.FromImage(CanvasWork)
                            gm2.Transform = mtxm_R2

                            gm2.DrawImage(Me.PicSt2_Hou3_1.Image, CInt(ch_Teki1_1_Px(nn) - 10 + (25) + (0.4) * ch_Teki1_1_Rt1_2(nn)), ch_Teki1_1_Py(nn) - 10 + 21, 50, 100)
                            gm2.Dispose()
                            mtxm_R2.Dispose()


                            'ライダー
                            g2.DrawImage(Me.PicSt2_Hou2_0.Image, ch_Teki1_1_Px(nn) - 10, ch_Teki1_1_Py(nn) - 10, 50, 50)
                            ' Releasing g2 and its matrix here closes the lower layer. The launch
                            ' tube that follows is drawn over everything above.
                            g2.Dispose()
                            nMatrix.Dispose()


                            '発射管０－２
                            If nn = 51 Then

                                Dim g4 As System.Drawing.Graphics
                                Dim mtx_R4 As New System.Drawing.Drawing2D.Matrix

                                ' Only slots 51 and 52 get the launch tube. The two blocks are
                                ' identical except that 51 turns by +1.5 * Rt1_10 and 52 by -1.5 *
                                ' Rt1_10. The pivot, Px + 15, Py - 21, is the centre of the 100 by
                                ' 60 tube drawn from Px - 35, Py - 51.
                                mtx_R4.RotateAt(CSng(1.5 * ch_Teki1_1_Rt1_10(nn)), _
                                      New Point(ch_Teki1_1_Px(nn) - 35 + 50, ch_Teki1_1_Py(nn) - 10 - 41 + 30))

                                g4 = System.Drawing.Graphics.FromImage(CanvasWork)
                                g4.Transform = mtx_R4

                                ' Peel strip 42 wide from Px - 6, centred on Px + 15, with its
                                ' bottom fixed at Py - 31 and a height of 9 * BkfCnt1_1. BkfCnt1_1
                                ' = 8 reaches the full 72-pixel source height. It is drawn first,
                                ' so the tube covers its lowest 20 rows.
                                g4.DrawImage(Me.PicSt2_Hou3_2_Bkf00.Image, New Rectangle(New Point(ch_Teki1_1_Px(nn) - 6, ch_Teki1_1_Py(nn) - 10 - 41 + 20 - 9 * ch_Teki1_1_BkfCnt1_1(nn)), New Size(42, 9 * ch_Teki1_1_BkfCnt1_1(nn))), New Rectangle(New Point(0, 0), New Size(42, 72)), GraphicsUnit.Pixel)

                                g4.DrawImage(Me.PicSt2_Hou3_2.Image, ch_Teki1_1_Px(nn) - 35, ch_Teki1_1_Py(nn) - 10 - 41, 100, 60)

                                If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                    ' The 62 wide PicSt2_Hou3_3 drawn from Px - 16 is centred on
                                    ' Px + 15 as well. Its top at Py - 2 sits below the tube's
                                    ' centre, and it shares the tube's rotation.
                                    g4.DrawImage(Me.PicSt2_Hou3_3.Image, ch_Teki1_1_Px(nn) - 16, ch_Teki1_1_Py(nn) - 10 - 41 + 49 - Rnd.Next(12), 62, 68)
                                Else
                                    g4.DrawImage(Me.PicSt2_Hou3_3.Image, ch_Teki1_1_Px(nn) - 16, ch_Teki1_1_Py(nn) - 10 - 41 + 49, 62, 68)
                                End If
                                g4.Dispose()
                                mtx_R4.Dispose()

                            End If


                            If nn = 52 Then

                                Dim g4 As System.Drawing.Graphics
                                Dim mtx_R4 As New System.Drawing.Drawing2D.Matrix

                                ' Same geometry as slot 51 with the rotation reversed, so equal
                                ' Rt1_10 values turn the two tubes in mirror image.
                                mtx_R4.RotateAt(CSng(-1.5 * ch_Teki1_1_Rt1_10(nn)), _
                                            New Point(ch_Teki1_1_Px(nn) - 35 + 50, ch_Teki1_1_Py(nn) - 10 - 41 + 30))

                                g4 = System.Drawing.Graphics.FromImage(CanvasWork)
                                g4.Transform = mtx_R4

                                g4.DrawImage(Me.PicSt2_Hou3_2_Bkf00.Image, New Rectangle(New Point(ch_Teki1_1_Px(nn) - 6, ch_Teki1_1_Py(nn) - 10 - 41 + 20 - 9 * ch_Teki1_1_BkfCnt1_1(nn)), New Size(42, 9 * ch_Teki1_1_BkfCnt1_1(nn))), New Rectangle(New Point(0, 0), New Size(42, 72)), GraphicsUnit.Pixel)

                                g4.DrawImage(Me.PicSt2_Hou3_2.Image, ch_Teki1_1_Px(nn) - 35, ch_Teki1_1_Py(nn) - 10 - 41, 100, 60)

                                If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                    g4.DrawImage(Me.PicSt2_Hou3_3.Image, ch_Teki1_1_Px(nn) - 16, ch_Teki1_1_Py(nn) - 10 - 41 + 49 - Rnd.Next(12), 62, 68)
                                Else
                                    g4.DrawImage(Me.PicSt2_Hou3_3.Image, ch_Teki1_1_Px(nn) - 16, ch_Teki1_1_Py(nn) - 10 - 41 + 49, 62, 68)
                                End If
                                g4.Dispose()
                                mtx_R4.Dispose()


                            End If

                        End If


                        '０－10：中ボス部品　中型飛行機三機
                        If 53 <= nn And nn <= 55 Then

                            '開閉処理
                            Call Teki1_1_Kaihei2_8_1(nn)

                            '横切り
                            Call Teki1_1_Kaihei9_10(nn)

                            Dim g2 As System.Drawing.Graphics
                            Dim mtx_R2 As New System.Drawing.Drawing2D.Matrix

                            ' The left wing, PicSt2_Sfs1_2 at 60 by 286, is hinged at the middle
                            ' of its top edge: x = Px - 15 - Rt1_2, y = Py + 45. Its angle is 140
                            ' degrees at Rt1_2 = 0 and 0 at Rt1_2 = 10, where it hangs straight
                            ' down with its centre at Px - 25. The wings are drawn before the hull
                            ' and surfaces, which cover them.
                            mtx_R2.RotateAt(CSng(140 - 14 * ch_Teki1_1_Rt1_2(nn)), _
                                  New Point(ch_Teki1_1_Px(nn) - 15 - 30 - (ch_Teki1_1_Rt1_2(nn)) + 30, ch_Teki1_1_Py(nn) - 10 - 37 + 92))

                            g2 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx_R2

                            g2.DrawImage(Me.PicSt2_Sfs1_2.Image, ch_Teki1_1_Px(nn) - 15 - 30 - (ch_Teki1_1_Rt1_2(nn)), ch_Teki1_1_Py(nn) - 10 - 37 + 92, 60, 286)
                            g2.Dispose()
                            mtx_R2.Dispose()


                            Dim g3 As System.Drawing.Graphics
                            Dim mtx_R3 As New System.Drawing.Drawing2D.Matrix

                            ' The right wing mirrors the left about x = Px + 15, with its centre
                            ' at Px + 45 + Rt1_2 and the negated angle.
                            mtx_R3.RotateAt(CSng(-140 + 14 * ch_Teki1_1_Rt1_2(nn)), _
                                  New Point(ch_Teki1_1_Px(nn) - 15 + 30 + (ch_Teki1_1_Rt1_2(nn)) + 30, ch_Teki1_1_Py(nn) - 10 - 37 + 92))

                            g3 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g3.Transform = mtx_R3

                            g3.DrawImage(Me.PicSt2_Sfs1_2.Image, ch_Teki1_1_Px(nn) - 15 + 30 + (ch_Teki1_1_Rt1_2(nn)), ch_Teki1_1_Py(nn) - 10 - 37 + 92, 60, 286)
                            g3.Dispose()
                            mtx_R3.Dispose()


                            'サーフェス１(船体)
                            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                ' The unrotated hull is centred on Px + 15, like the main surface
                                ' below. Each of the following pieces gets its own short-lived
                                ' Graphics through Using, so none of them inherits a transform.
                                gCanvas.DrawImage(Me.PicSt2_Sfs1_0.Image, ch_Teki1_1_Px(nn) - 10, ch_Teki1_1_Py(nn) - 10, 50, 50)
                            End Using


                            '縦サーフェス0-2片側１　バルカン1(補正)　20 -> 0 -> -20
                            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                ' Peel strip for the left side surface, 18 wide at the surface's x
                                ' + 16, with a height of 12 * BkfCnt1_1 growing upward from a
                                ' fixed bottom at Py - 18. For example, BkfCnt1_1 = 5 gives 60
                                ' pixels starting at Py - 78. The surface drawn next covers the
                                ' part of the strip below Py - 47.
                                gCanvas.DrawImage(PicSt2_Sfs1_1_Bkf00.Image, CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (1.4) * ch_Teki1_1_Rt1_2(nn) + 16), ch_Teki1_1_Py(nn) - 10 - 37 + 29 - 12 * ch_Teki1_1_BkfCnt1_1(nn), 18, 12 * ch_Teki1_1_BkfCnt1_1(nn))
                            End Using

                            '縦サーフェス0-2片側１
                            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                ' The side surfaces spread 1.4 pixels per Rt1_2 step, so Rt1_2 =
                                ' 10 moves each one 14 pixels out. The pair is symmetric about x =
                                ' Px + 15.
                                gCanvas.DrawImage(Me.PicSt2_Sfs1_1.Image, CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (1.4) * ch_Teki1_1_Rt1_2(nn)), ch_Teki1_1_Py(nn) - 10 - 37, 50, 120)
                            End Using

                            '縦サーフェス0-2片側１　バルカン1(補正)　20 -> 0 -> -20
                            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt2_Sfs1_1_Bkf00.Image, CInt(ch_Teki1_1_Px(nn) - 10 + (25) + (1.4) * ch_Teki1_1_Rt1_2(nn) + 16), ch_Teki1_1_Py(nn) - 10 - 37 + 29 - 12 * ch_Teki1_1_BkfCnt1_1(nn), 18, 12 * ch_Teki1_1_BkfCnt1_1(nn))
                            End Using

                            '縦サーフェス0-2片側１
                            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(Me.PicSt2_Sfs1_1.Image, CInt(ch_Teki1_1_Px(nn) - 10 + (25) + (1.4) * ch_Teki1_1_Rt1_2(nn)), ch_Teki1_1_Py(nn) - 10 - 37, 50, 120)
                            End Using


                            'メイン縦サーフェス0-1　バルカン2(補正)　20 -> 0
                            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                ' Peel strip for the main surface: 34 wide from Px - 2, centred on
                                ' Px + 15, with its bottom fixed at Py - 95 and a height of 11 *
                                ' BkfCnt1_1. The main surface drawn next starts at Py - 141, so it
                                ' covers the strip's lowest 46 rows.
                                gCanvas.DrawImage(PicSt2_Sfs1_2_Bkf00.Image, ch_Teki1_1_Px(nn) - 2, ch_Teki1_1_Py(nn) - 10 - 37 - 94 + 46 - 11 * ch_Teki1_1_BkfCnt1_1(nn), 34, 11 * ch_Teki1_1_BkfCnt1_1(nn))
                            End Using

                            'メイン縦サーフェス0-1
                            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                ' The main vertical surface uses the same 60 by 286 image as the
                                ' rotated wings. It is unrotated and has no Rt1_2 term, so it
                                ' stays centred on Px + 15 while everything else spreads.
                                gCanvas.DrawImage(PicSt2_Sfs1_2.Image, ch_Teki1_1_Px(nn) - 15, ch_Teki1_1_Py(nn) - 10 - 37 - 94, 60, 286)
                            End Using

                            '縦サーフェス０大化３　メインエンジン部左
                            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                ' The outer engine pieces add 3.9 pixels per Rt1_3 step on top of
                                ' 1.4 per Rt1_2 step. For example, Rt1_2 = 10 and Rt1_3 = 2 put
                                ' each one 14 + 7.8 = 21.8 pixels out, which CInt rounds to 22.
                                gCanvas.DrawImage(PicSt2_Sfs1_3.Image, CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (1.4) * ch_Teki1_1_Rt1_2(nn) - (3.9) * ch_Teki1_1_Rt1_3(nn)), ch_Teki1_1_Py(nn) - 10 - 37 - 26, 50, 100)
                            End Using

                            '縦サーフェス０側面
                            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt2_Sfs1_4.Image, CInt(ch_Teki1_1_Px(nn) - 10 + (25) + (1.4) * ch_Teki1_1_Rt1_2(nn) + (3.9) * ch_Teki1_1_Rt1_3(nn)), ch_Teki1_1_Py(nn) - 10 - 37 - 26, 50, 100)
                            End Using


                            '縦サーフェス０側面調整+30
                            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                ' Large side panels, 136 by 120, with fixed extra offsets of 14.
                                ' Before spreading, their centres sit at Px - 67 and Px + 97,
                                ' still symmetric about Px + 15.
                                gCanvas.DrawImage(PicSt2_Sfs1_5.Image, CInt(ch_Teki1_1_Px(nn) - (50 + 3) - (68) - (1.4) * ch_Teki1_1_Rt1_2(nn) - (3.9) * ch_Teki1_1_Rt1_3(nn) - (14)), ch_Teki1_1_Py(nn) - 10 - 37 - 26 - 42, 136, 120)
                            End Using

                            '縦サーフェス０側面調整+30
                            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt2_Sfs1_6.Image, CInt(ch_Teki1_1_Px(nn) - (50 + 3) + (68) + (1.4) * ch_Teki1_1_Rt1_2(nn) + (3.9) * ch_Teki1_1_Rt1_3(nn) + (14)), ch_Teki1_1_Py(nn) - 10 - 37 - 26 - 42, 136, 120)
                            End Using


                            '縦サーフェス０側面調整+30
                            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                ' Tall panels, 66 by 156, with their top at Py - 187. Before
                                ' spreading, their centres are Px - 28 and Px + 58.
                                gCanvas.DrawImage(PicSt2_Sfs1_7.Image, CInt(ch_Teki1_1_Px(nn) - 18 - (35 - 2) - (1.4) * ch_Teki1_1_Rt1_2(nn) - (3.9) * ch_Teki1_1_Rt1_3(nn) - (10)), ch_Teki1_1_Py(nn) - 10 - 37 - 26 - 114, 66, 156)
                            End Using

                            '縦サーフェス０側面調整+30
                            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                gCanvas.DrawImage(PicSt2_Sfs1_8.Image, CInt(ch_Teki1_1_Px(nn) - 18 + (35 - 2) + (1.4) * ch_Teki1_1_Rt1_2(nn) + (3.9) * ch_Teki1_1_Rt1_3(nn) + (10)), ch_Teki1_1_Py(nn) - 10 - 37 - 26 - 114, 66, 156)
                            End Using


                            '縦サーフェス２片側
                            Dim g4 As System.Drawing.Graphics
                            Dim mtx_R4 As New System.Drawing.Drawing2D.Matrix

                            ' The pivot is the centre of the 40 by 50 PicSt2_Sfs1_9 image: its
                            ' left edge + 20, and y = Py - 21 + 25 = Py + 4. The 34 wide vulcan
                            ' drawn from edge + 3 shares that centre x. This turret follows only
                            ' the Rt1_2 spread, not Rt1_3.
                            mtx_R4.RotateAt(CSng(1.5 * ch_Teki1_1_Rt1_10(nn)), _
                                  New Point(CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (1.4) * ch_Teki1_1_Rt1_2(nn) + (5) + 20), _
                                            ch_Teki1_1_Py(nn) - 10 - 37 + 26 + 25))


                            g4 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g4.Transform = mtx_R4

                            g4.DrawImage(Me.PicSt2_Sfs1_9.Image, CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (1.4) * ch_Teki1_1_Rt1_2(nn) + (5)), ch_Teki1_1_Py(nn) - 10 - 37 + 26, 40, 50)

                            '縦サーフェス２片側(補正)
                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                ' The vulcan's top is at Py + 16, 12 pixels below the pivot, so
                                ' the flicker and the rotation move it around the turret centre.
                                g4.DrawImage(Me.PicSt2_Sfs1_10.Image, CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (1.4) * ch_Teki1_1_Rt1_2(nn) + 5 + 3), ch_Teki1_1_Py(nn) - 10 - 37 + 26 + 37 - Rnd.Next(12), 34, 58)
                            Else
                                g4.DrawImage(Me.PicSt2_Sfs1_10.Image, CInt(ch_Teki1_1_Px(nn) - 10 - (25) - (1.4) * ch_Teki1_1_Rt1_2(nn) + 5 + 3), ch_Teki1_1_Py(nn) - 10 - 37 + 26 + 37, 34, 58)
                            End If
                            g4.Dispose()
                            mtx_R4.Dispose()


                            '縦サーフェス２片側
                            Dim g5 As System.Drawing.Graphics
                            Dim mtx_R5 As New System.Drawing.Drawing2D.Matrix

                            ' The right turret mirrors the left with the negated angle. Its centre
                            ' is at Px + 40 + 1.4 * Rt1_2, against Px - 10 - 1.4 * Rt1_2 on the
                            ' left.
                            mtx_R5.RotateAt(CSng(-1.5 * ch_Teki1_1_Rt1_10(nn)), _
                                  New Point(CInt(ch_Teki1_1_Px(nn) - 10 + (25) + (1.4) * ch_Teki1_1_Rt1_2(nn) + 5 + 20), _
                                            ch_Teki1_1_Py(nn) - 10 - 37 + 26 + 25))


                            g5 = System.Drawing.Graphics.FromImage(CanvasWork)
                            g5.Transform = mtx_R5

                            g5.DrawImage(Me.PicSt2_Sfs1_9.Image, CInt(ch_Teki1_1_Px(nn) - 10 + (25) + (1.4) * ch_Teki1_1_Rt1_2(nn) + (5)), ch_Teki1_1_Py(nn) - 10 - 37 + 26, 40, 50)

                            '縦サーフェス２片側(補正)
                            If ch_Teki1_1_Py(nn) >= 80 And ch_Teki1_1_Py(nn) <= B720 - 100 Then
                                g5.DrawImage(Me.PicSt2_Sfs1_10.Image, CInt(ch_Teki1_1_Px(nn) - 10 + 25 + (1.4) * ch_Teki1_1_Rt1_2(nn) + 5 + 3), ch_Teki1_1_Py(nn) - 10 - 37 + 26 + 37 - Rnd.Next(12), 34, 58)
                            Else
                                g5.DrawImage(Me.PicSt2_Sfs1_10.Image, CInt(ch_Teki1_1_Px(nn) - 10 + 25 + (1.4) * ch_Teki1_1_Rt1_2(nn) + 5 + 3), ch_Teki1_1_Py(nn) - 10 - 37 + 26 + 37, 34, 58)
                            End If
                            g5.Dispose()
                            mtx_R5.Dispose()


                        End If


                        '０－11：中ボス部品フロッグ飛行機発射機
                        If nn = 56 Then

                            '開閉処理
                            Call Teki1_1_Kaihei2_8(nn)

                            '横切り
                            Call Teki1_1_Kaihei9_10(nn)

                            ' Slot 56 runs its Kaihei routines here, then hands all drawing to
                            ' DisplayTeki_0_56_St2_Fbs_No2 with the same bitmap and index.
                            Call DisplayTeki_0_56_St2_Fbs_No2(CanvasWork, nn)

                        End If



                    End If

                    ' BonBon is read again after the part branches. If any routine called above
                    ' leaves it above zero, the slot goes to Ptn_ch_Teki1_1_BonBon_Cnt in this
                    ' same pass. A slot that already had BonBon above zero reaches only this call
                    ' and none of the part drawing.
                    If ch_Teki1_1_BonBon(nn) > 0 Then
                        '画面描写開始

                        Call Ptn_ch_Teki1_1_BonBon_Cnt(nn)

                    End If

                End If

            Next nn


        End If


    End Sub

End Class
