' Composites one multi-part enemy sprite onto CanvasWork with twenty DrawImage calls, all placed
' around the ch_Teki1_1_Px/Py position of entry ti1_1. Rt1_2 and Rt1_3 push mirrored left/right
' pairs of parts outward, Rt1_10 sets the rotation angle of most parts, and BkfCnt1_1 shrinks two
' strip images. Each part gets its own Graphics, so a Matrix set on one part never carries into
' the next. Later draws cover earlier ones, so the order of the calls is the stacking order. Every
' Graphics and Matrix is released together once all parts are drawn.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Const ch_Back1_0_0_Obj00_MAX As Integer = 29


    ''' <summary>
    ''' ti1_1 must be a valid index into every ch_Teki1_1_* array. Each left/right pair mirrors
    ''' about x = Px+15, the centre of the 50-wide core drawn at Px-10. For example, with Rt1_2 = 10
    ''' the Fbs0_4 pair lands at Px-75 and Px+35, so their centres are Px-40 and Px+70, each 55 from
    ''' Px+15.
    ''' </summary>
    Sub DisplayTeki_0_56_St1_Fbs_No1(CanvasWork As Bitmap, ti1_1 As Integer)

        'FBS1

        Dim mat1 As New System.Drawing.Drawing2D.Matrix()
        ' The pivot is the drawn x plus 44 and the drawn y, which is the top centre of the 88x100
        ' image. It repeats the expression from the DrawImage call under the same CInt, so the
        ' image turns about its own top rather than the canvas origin. Rt1_3 lowers the image 3 px
        ' per unit.
        mat1.RotateAt(-1 * ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 29 - 44 - 0.7 * ch_Teki1_1_Rt1_2(ti1_1) - 0.2 * ch_Teki1_1_Rt1_3(ti1_1) + 44), ch_Teki1_1_Py(ti1_1) - 15 + 18 + 27 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1)))
        Dim g1 As Graphics = Graphics.FromImage(CanvasWork)
        g1.Transform = mat1
        g1.DrawImage(PicSt1_Fbs0_1.Image, CInt(ch_Teki1_1_Px(ti1_1) - 29 - 44 - 0.7 * ch_Teki1_1_Rt1_2(ti1_1) - 0.2 * ch_Teki1_1_Rt1_3(ti1_1)), CInt(ch_Teki1_1_Py(ti1_1) - 15 + 18 + 27 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1)), 88, 100)

        Dim mat2 As New System.Drawing.Drawing2D.Matrix()
        ' The right part uses the same angle sign as the left one, so the two turn the same way
        ' instead of mirroring.
        mat2.RotateAt(-1 * ch_Teki1_1_Rt1_10(ti1_1), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 29 + 44 + 0.7 * ch_Teki1_1_Rt1_2(ti1_1) + 0.2 * ch_Teki1_1_Rt1_3(ti1_1) + 44), ch_Teki1_1_Py(ti1_1) - 15 + 18 + 27 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1)))
        Dim g2 As Graphics = Graphics.FromImage(CanvasWork)
        g2.Transform = mat2
        g2.DrawImage(PicSt1_Fbs0_2.Image, CInt(ch_Teki1_1_Px(ti1_1) - 29 + 44 + 0.7 * ch_Teki1_1_Rt1_2(ti1_1) + 0.2 * ch_Teki1_1_Rt1_3(ti1_1)), CInt(ch_Teki1_1_Py(ti1_1) - 15 + 18 + 27 - 30 + 3 * ch_Teki1_1_Rt1_3(ti1_1)), 88, 100)

        Dim mat3 As New System.Drawing.Drawing2D.Matrix()
        ' Half the angle is a Double, so CSng converts it for RotateAt. The pivot is the top
        ' centre of the 50-wide image.
        mat3.RotateAt(CSng(-0.5 * ch_Teki1_1_Rt1_10(ti1_1)), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 10 - 25 - 0.7 * ch_Teki1_1_Rt1_2(ti1_1) + 25), ch_Teki1_1_Py(ti1_1) - 15 + 18 - 20 + 2 * ch_Teki1_1_Rt1_3(ti1_1)))
        Dim g3 As Graphics = Graphics.FromImage(CanvasWork)
        g3.Transform = mat3
        g3.DrawImage(PicJiki1.Image, CInt(ch_Teki1_1_Px(ti1_1) - 10 - 25 - 0.7 * ch_Teki1_1_Rt1_2(ti1_1)), CInt(ch_Teki1_1_Py(ti1_1) - 15 + 18 - 20 + 2 * ch_Teki1_1_Rt1_3(ti1_1)), 50, 60)

        Dim mat4 As New System.Drawing.Drawing2D.Matrix()
        mat4.RotateAt(CSng(-0.5 * ch_Teki1_1_Rt1_10(ti1_1)), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 10 + 25 + 0.7 * ch_Teki1_1_Rt1_2(ti1_1) + 25), ch_Teki1_1_Py(ti1_1) - 15 + 18 - 20 + 2 * ch_Teki1_1_Rt1_3(ti1_1)))
        Dim g4 As Graphics = Graphics.FromImage(CanvasWork)
        g4.Transform = mat4
        g4.DrawImage(PicJiki1.Image, CInt(ch_Teki1_1_Px(ti1_1) - 10 + 25 + 0.7 * ch_Teki1_1_Rt1_2(ti1_1)), CInt(ch_Teki1_1_Py(ti1_1) - 15 + 18 - 20 + 2 * ch_Teki1_1_Rt1_3(ti1_1)), 50, 60)

        Dim g1_1 As Graphics = Graphics.FromImage(CanvasWork)
        ' A fresh Graphics has an identity transform, so the core stays upright. It is drawn after
        ' the rotated pieces so it covers where they overlap.
        g1_1.DrawImage(PicJiki1.Image, ch_Teki1_1_Px(ti1_1) - 10, ch_Teki1_1_Py(ti1_1) - 15, 50, 60)
        Dim g1_2 As Graphics = Graphics.FromImage(CanvasWork)
        g1_2.DrawImage(PicSt1_Fbs0_3.Image, ch_Teki1_1_Px(ti1_1) - 25, ch_Teki1_1_Py(ti1_1) - 15 - 32, 80, 60)

        Dim g1_3 As Graphics = Graphics.FromImage(CanvasWork)
        ' The factor 2 on Rt1_2 spreads this pair faster than the 0.7 pairs above.
        g1_3.DrawImage(PicSt1_Fbs0_4.Image, ch_Teki1_1_Px(ti1_1) - 20 - 35 - 2 * ch_Teki1_1_Rt1_2(ti1_1), ch_Teki1_1_Py(ti1_1) - 15 - 32 - 22, 70, 60)
        Dim g1_4 As Graphics = Graphics.FromImage(CanvasWork)
        g1_4.DrawImage(PicSt1_Fbs0_4.Image, ch_Teki1_1_Px(ti1_1) - 20 + 35 + 2 * ch_Teki1_1_Rt1_2(ti1_1), ch_Teki1_1_Py(ti1_1) - 15 - 32 - 22, 70, 60)
        Dim g1_5 As Graphics = Graphics.FromImage(CanvasWork)
        ' Rt1_3 moves these tall outer pieces farther out on top of the Rt1_2 spread.
        g1_5.DrawImage(PicSt1_Fbs0_9.Image, ch_Teki1_1_Px(ti1_1) - 20 - 35 - 2 * ch_Teki1_1_Rt1_2(ti1_1) - ch_Teki1_1_Rt1_3(ti1_1) - 45, ch_Teki1_1_Py(ti1_1) - 15 - 32 - 22 - 47 + 27, 70, 144)
        Dim g1_6 As Graphics = Graphics.FromImage(CanvasWork)
        g1_6.DrawImage(PicSt1_Fbs0_10.Image, ch_Teki1_1_Px(ti1_1) - 20 + 35 + 2 * ch_Teki1_1_Rt1_2(ti1_1) + ch_Teki1_1_Rt1_3(ti1_1) + 45, ch_Teki1_1_Py(ti1_1) - 15 - 32 - 22 - 47 + 27, 70, 144)

        Dim mat4_1_1 As New System.Drawing.Drawing2D.Matrix()
        ' The pivot is the drawn x plus 40, the horizontal centre of the 80-wide image, and the
        ' drawn y plus 31.
        mat4_1_1.RotateAt(-1 * ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 25 - 40 - 2 * ch_Teki1_1_Rt1_2(ti1_1) - ch_Teki1_1_Rt1_3(ti1_1) - 45 - 15 + 40, ch_Teki1_1_Py(ti1_1) - 15 - 32 - 22 - 47 + 27 + 89 + 31))
        Dim g4_1_1 As Graphics = Graphics.FromImage(CanvasWork)
        g4_1_1.Transform = mat4_1_1
        g4_1_1.DrawImage(PicSt1_Fbs0_11.Image, ch_Teki1_1_Px(ti1_1) - 25 - 40 - 2 * ch_Teki1_1_Rt1_2(ti1_1) - ch_Teki1_1_Rt1_3(ti1_1) - 45 - 15, ch_Teki1_1_Py(ti1_1) - 15 - 32 - 22 - 47 + 27 + 89, 80, 220)

        Dim mat4_1_2 As New System.Drawing.Drawing2D.Matrix()
        mat4_1_2.RotateAt(-1 * ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 25 + 40 + 2 * ch_Teki1_1_Rt1_2(ti1_1) + ch_Teki1_1_Rt1_3(ti1_1) + 45 + 15 + 40, ch_Teki1_1_Py(ti1_1) - 15 - 32 - 22 - 47 + 27 + 89 + 31))
        Dim g4_1_2 As Graphics = Graphics.FromImage(CanvasWork)
        g4_1_2.Transform = mat4_1_2
        g4_1_2.DrawImage(PicSt1_Fbs0_11.Image, ch_Teki1_1_Px(ti1_1) - 25 + 40 + 2 * ch_Teki1_1_Rt1_2(ti1_1) + ch_Teki1_1_Rt1_3(ti1_1) + 45 + 15, ch_Teki1_1_Py(ti1_1) - 15 - 32 - 22 - 47 + 27 + 89, 80, 220)

        Dim mat4_2_1 As New System.Drawing.Drawing2D.Matrix()
        ' The pivot sits at the right edge (x+240) and mid-height (y+40) of the 240x80 image. The
        ' right wing pivots at its left edge, so each wing hinges at its inner end. Its +1 sign
        ' turns it against the -1 parts.
        mat4_2_1.RotateAt(+1 * ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 105 - 120 - 2 * ch_Teki1_1_Rt1_2(ti1_1) - ch_Teki1_1_Rt1_3(ti1_1) + 240, ch_Teki1_1_Py(ti1_1) - 15 - 32 - 22 - 47 + 40))
        Dim g4_2_1 As Graphics = Graphics.FromImage(CanvasWork)
        g4_2_1.Transform = mat4_2_1
        g4_2_1.DrawImage(PicSt1_Fbs0_5.Image, ch_Teki1_1_Px(ti1_1) - 105 - 120 - 2 * ch_Teki1_1_Rt1_2(ti1_1) - ch_Teki1_1_Rt1_3(ti1_1), ch_Teki1_1_Py(ti1_1) - 15 - 32 - 22 - 47, 240, 80)

        Dim mat4_2_2 As New System.Drawing.Drawing2D.Matrix()
        mat4_2_2.RotateAt(+1 * ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 105 + 120 + 2 * ch_Teki1_1_Rt1_2(ti1_1) + ch_Teki1_1_Rt1_3(ti1_1), ch_Teki1_1_Py(ti1_1) - 15 - 32 - 22 - 47 + 40))
        Dim g4_2_2 As Graphics = Graphics.FromImage(CanvasWork)
        g4_2_2.Transform = mat4_2_2
        g4_2_2.DrawImage(PicSt1_Fbs0_6.Image, ch_Teki1_1_Px(ti1_1) - 105 + 120 + 2 * ch_Teki1_1_Rt1_2(ti1_1) + ch_Teki1_1_Rt1_3(ti1_1), ch_Teki1_1_Py(ti1_1) - 15 - 32 - 22 - 47, 240, 80)

        Dim mat4_7 As New System.Drawing.Drawing2D.Matrix()
        ' The pivot (Px+15, Py-54) is 25 px in and 25 px down the 50x60 image placed at (Px-10,
        ' Py-79).
        mat4_7.RotateAt(+1 * ch_Teki1_1_Rt1_10(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 10 + 25, ch_Teki1_1_Py(ti1_1) - 15 - 32 - 32 + 25))
        Dim g1_7 As Graphics = Graphics.FromImage(CanvasWork)
        g1_7.Transform = mat4_7
        g1_7.DrawImage(PicSt1_Fbs0_7_Bkf00.Image, ch_Teki1_1_Px(ti1_1) + 1, ch_Teki1_1_Py(ti1_1) - 15 - 32 - 32 + 14 - 70 + 7 * ch_Teki1_1_BkfCnt1_1(ti1_1), 28, 70 - 7 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        g1_7.DrawImage(PicSt1_Fbs0_7.Image, ch_Teki1_1_Px(ti1_1) - 10, ch_Teki1_1_Py(ti1_1) - 15 - 32 - 32, 50, 60)

        Dim mat4_8_1 As New System.Drawing.Drawing2D.Matrix()
        ' The angle is 1.1 times Rt1_10, converted with CSng. The pivot is at x+55 (the centre of
        ' the 110-wide image) and 162 px down its 240 height.
        mat4_8_1.RotateAt(CSng(1.1 * ch_Teki1_1_Rt1_10(ti1_1)), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 40 - 55 - 1 * ch_Teki1_1_Rt1_2(ti1_1) - 0.7 * ch_Teki1_1_Rt1_3(ti1_1) + 55), ch_Teki1_1_Py(ti1_1) - 15 - 32 - 22 - 47 - 124 + 162))
        Dim g4_8_1 As Graphics = Graphics.FromImage(CanvasWork)
        g4_8_1.Transform = mat4_8_1
        ' Width 66-6.6*c at x+22+3.3*c keeps the bar centred on x+55. Height 200-20*c with the top
        ' moved down 20*c keeps the bottom at 42 px below the image top. For c = 5 the bar is 33
        ' wide at offset 38.5, which CInt rounds, and 100 tall.
        g4_8_1.DrawImage(PicSt1_Fbs0_8_Bkf00.Image, CInt(ch_Teki1_1_Px(ti1_1) - 40 - 55 - 1 * ch_Teki1_1_Rt1_2(ti1_1) - 0.7 * ch_Teki1_1_Rt1_3(ti1_1) + 22 + 3.3 * ch_Teki1_1_BkfCnt1_1(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 32 - 22 - 47 - 124 + 42 - 200 + 20 * ch_Teki1_1_BkfCnt1_1(ti1_1), CInt(66 - 6.6 * ch_Teki1_1_BkfCnt1_1(ti1_1)), 200 - 20 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        g4_8_1.DrawImage(PicSt1_Fbs0_8.Image, CInt(ch_Teki1_1_Px(ti1_1) - 40 - 55 - 1 * ch_Teki1_1_Rt1_2(ti1_1) - 0.7 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 32 - 22 - 47 - 124, 110, 240)

        Dim mat4_8_2 As New System.Drawing.Drawing2D.Matrix()
        mat4_8_2.RotateAt(CSng(1.1 * ch_Teki1_1_Rt1_10(ti1_1)), New Point(CInt(ch_Teki1_1_Px(ti1_1) - 40 + 55 + 1 * ch_Teki1_1_Rt1_2(ti1_1) + 0.7 * ch_Teki1_1_Rt1_3(ti1_1) + 55), ch_Teki1_1_Py(ti1_1) - 15 - 32 - 22 - 47 - 124 + 162))
        Dim g4_8_2 As Graphics = Graphics.FromImage(CanvasWork)
        g4_8_2.Transform = mat4_8_2
        g4_8_2.DrawImage(PicSt1_Fbs0_8_Bkf00.Image, CInt(ch_Teki1_1_Px(ti1_1) - 40 + 55 + 1 * ch_Teki1_1_Rt1_2(ti1_1) + 0.7 * ch_Teki1_1_Rt1_3(ti1_1) + 22 + 3.3 * ch_Teki1_1_BkfCnt1_1(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 32 - 22 - 47 - 124 + 42 - 200 + 20 * ch_Teki1_1_BkfCnt1_1(ti1_1), CInt(66 - 6.6 * ch_Teki1_1_BkfCnt1_1(ti1_1)), 200 - 20 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        g4_8_2.DrawImage(PicSt1_Fbs0_8.Image, CInt(ch_Teki1_1_Px(ti1_1) - 40 + 55 + 1 * ch_Teki1_1_Rt1_2(ti1_1) + 0.7 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 15 - 32 - 22 - 47 - 124, 110, 240)

        ' Each Graphics is disposed only after every part has been drawn. The matrices follow on
        ' the next lines, after the Graphics objects that held them.
        g1.Dispose() : g2.Dispose() : g3.Dispose() : g4.Dispose()
        g1_1.Dispose() : g1_2.Dispose() : g1_3.Dispose() : g1_4.Dispose() : g1_5.Dispose() : g1_6.Dispose() : g1_7.Dispose()
        g4_1_1.Dispose() : g4_1_2.Dispose() : g4_2_1.Dispose() : g4_2_2.Dispose() : g4_8_1.Dispose() : g4_8_2.Dispose()
        mat1.Dispose() : mat2.Dispose() : mat3.Dispose() : mat4.Dispose()
        mat4_1_1.Dispose() : mat4_1_2.Dispose() : mat4_2_1.Dispose() : mat4_2_2.Dispose() : mat4_7.Dispose() : mat4_8_1.Dispose() : mat4_8_2.Dispose()

    End Sub

End Class
