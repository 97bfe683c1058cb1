' Draws the player's ship onto a work bitmap and resets the ship's shot slots. Display_Jiki1_1
' picks one of four sprite sets by m_Jiki_No. When D2_1D is 1 it stretches each sprite as separate
' left and right halves using the Sx and Sy offsets; otherwise it copies the sprites at natural
' size. Animation frames are chosen by ch_Jiki1_1_Acn, and the strips below the ship grow with
' ch_Jiki1_1_BkfCnt1_1. InitJiki1_1Shot1_1 clears every shot array entry up to
' ch_Jiki1_1_Shot1_1_MAX, plus the two counters declared here, so those arrays must already hold
' that many entries.
Imports System
Imports System.Runtime.InteropServices.Marshal

Partial Public Class Form1

    ''' <summary>
    ''' Highest shot slot index, inclusive. The reset loop touches slots 0 through 299, which is 300
    ''' slots, so every ch_Jiki1_1_Shot1_1_ array must have at least 300 entries or the loop throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private Const ch_Jiki1_1_Shot1_1_MAX As Integer = 299

    ''' <summary>
    ''' This field and the next are both returned to zero at the end of InitJiki1_1Shot1_1.
    ''' </summary>
    Private ch_Jiki1_1_Shot1_1_Py_Ft As Integer
    Private ch_Jiki1_1_Shot1_1_Py_St As Integer

    ''' <summary>
    ''' Draws the current ship at (ch_Jiki1_1_Px, ch_Jiki1_1_Py) into CanvasWork. Each sprite sheet
    ''' stacks its animation frames vertically, so a frame starts at row height*Acn; for example,
    ''' Acn 2 on a 60-row sheet reads rows 120 to 179. Within each ship the strip images are drawn
    ''' first, so the body drawn after them covers any overlap. A value of m_Jiki_No outside 1 to 4
    ''' draws nothing.
    ''' </summary>
    Private Sub Display_Jiki1_1(ByVal CanvasWork As Bitmap)
        If m_Jiki_No = 1 Then
            ' In stretch mode each strip below the ship shifts left by half of its Sx, widens by a
            ' quarter of it, and grows by Sy plus 6 rows per BkfCnt1_1. Because "/" yields a
            ' Double, CInt rounds halves to even: for Sx1_1 = 10 the left strip's width of 17.5
            ' becomes 18.
            If D2_1D = 1 Then
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    gCanvas.DrawImage(PicJiki1_Bkf00.Image, New Rectangle(New Point(CInt(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1 / 2 + 5 + 4), CInt(ch_Jiki1_1_Py + ch_Jiki1_1_Sy1_1 / 2 + 47)), New Size(CInt(15 + ch_Jiki1_1_Sx1_1 / 4), 6 + ch_Jiki1_1_Sy1_1 + 6 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(15, 58)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki1_Bkf00.Image, New Rectangle(New Point(CInt(ch_Jiki1_1_Px + 25 + 5 - 4 + ch_Jiki1_1_Sx1_2 / 8), CInt(ch_Jiki1_1_Py + ch_Jiki1_1_Sy1_2 / 2 + 47)), New Size(CInt(15 + ch_Jiki1_1_Sx1_2 / 4), 6 + ch_Jiki1_1_Sy1_2 + 6 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(15, 0), New Size(15, 58)), GraphicsUnit.Pixel)
                End Using
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    ' The left half keeps its right edge at Px+25 and grows leftward. Subtracting
                    ' Sy1_1/2 keeps the enlarged half centred on row Py+25. With Sx1_1 = 10 and
                    ' Sy1_1 = 20 it covers 35 by 80 pixels from (Px-10, Py-15).
                    gCanvas.DrawImage(PicJiki1.Image, New Rectangle(New Point(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1, CInt(ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_1 / 2 - 5)), New Size(25 + ch_Jiki1_1_Sx1_1, 60 + ch_Jiki1_1_Sy1_1)), New Rectangle(New Point(0, 60 * ch_Jiki1_1_Acn), New Size(25, 60)), GraphicsUnit.Pixel)
                    ' The right half starts at the seam Px+25, grows rightward by Sx1_2, and takes
                    ' source columns 25 to 49 of the same frame.
                    gCanvas.DrawImage(PicJiki1.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 25, CInt(ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_2 / 2 - 5)), New Size(25 + ch_Jiki1_1_Sx1_2, 60 + ch_Jiki1_1_Sy1_2)), New Rectangle(New Point(25, 60 * ch_Jiki1_1_Acn), New Size(25, 60)), GraphicsUnit.Pixel)
                End Using
            Else
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    ' Unscaled strips sit 49 rows below Py and are 6*BkfCnt1_1 pixels tall,
                    ' fitting all 58 source rows into that height; BkfCnt1_1 = 3 gives 18 rows.
                    gCanvas.DrawImage(PicJiki1_Bkf00.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 5 + 4, ch_Jiki1_1_Py + 49), New Size(15, 6 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(15, 58)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki1_Bkf00.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 25 + 5 - 4, ch_Jiki1_1_Py + 49), New Size(15, 6 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(15, 0), New Size(15, 58)), GraphicsUnit.Pixel)
                End Using
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    ' The unscaled body copies the whole 50-pixel-wide frame in one call instead
                    ' of as two halves.
                    gCanvas.DrawImage(PicJiki1.Image, New Rectangle(New Point(ch_Jiki1_1_Px, ch_Jiki1_1_Py - 5), New Size(50, 60)), New Rectangle(New Point(0, 60 * ch_Jiki1_1_Acn), New Size(50, 60)), GraphicsUnit.Pixel)
                End Using
            End If
        End If
        If m_Jiki_No = 2 Then
            If D2_1D = 1 Then
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    ' Ship 2 strips are 14 wide with 52 source rows. The 5.5 offset makes the sum
                    ' end in .5 whenever Sx1_1 is even, and CInt rounds such halves to even. So
                    ' with Sx1_1 = 0, Px = 100 gives 111.5, which becomes 112, and Px = 101 gives
                    ' 112.5, which also becomes 112.
                    gCanvas.DrawImage(PicJiki2_Bkf00.Image, New Rectangle(New Point(CInt(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1 / 2 + 5.5 + 6), CInt(ch_Jiki1_1_Py + ch_Jiki1_1_Sy1_1 / 2 + 47)), New Size(CInt(14 + ch_Jiki1_1_Sx1_1 / 4), 6 + ch_Jiki1_1_Sy1_1 + 6 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(14, 52)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki2_Bkf00.Image, New Rectangle(New Point(CInt(ch_Jiki1_1_Px + 25 + 5.5 - 6 + ch_Jiki1_1_Sx1_2 / 8), CInt(ch_Jiki1_1_Py + ch_Jiki1_1_Sy1_2 / 2 + 47)), New Size(CInt(14 + ch_Jiki1_1_Sx1_2 / 4), 6 + ch_Jiki1_1_Sy1_2 + 6 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(14, 0), New Size(14, 52)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki2.Image, New Rectangle(New Point(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1, CInt(ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_1 / 2 - 5)), New Size(25 + ch_Jiki1_1_Sx1_1, 60 + ch_Jiki1_1_Sy1_1)), New Rectangle(New Point(0, 60 * ch_Jiki1_1_Acn), New Size(25, 60)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki2.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 25, CInt(ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_2 / 2 - 5)), New Size(25 + ch_Jiki1_1_Sx1_2, 60 + ch_Jiki1_1_Sy1_2)), New Rectangle(New Point(25, 60 * ch_Jiki1_1_Acn), New Size(25, 60)), GraphicsUnit.Pixel)
                End Using
            Else
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    gCanvas.DrawImage(PicJiki2_Bkf00.Image, New Rectangle(New Point(CInt(ch_Jiki1_1_Px + 5.5 + 6), ch_Jiki1_1_Py + 49), New Size(14, 6 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(14, 52)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki2_Bkf00.Image, New Rectangle(New Point(CInt(ch_Jiki1_1_Px + 25 + 5.5 - 6), ch_Jiki1_1_Py + 49), New Size(14, 6 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(14, 0), New Size(14, 52)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki2.Image, New Rectangle(New Point(ch_Jiki1_1_Px, ch_Jiki1_1_Py - 5), New Size(50, 60)), New Rectangle(New Point(0, 60 * ch_Jiki1_1_Acn), New Size(50, 60)), GraphicsUnit.Pixel)
                End Using
            End If
            ' Ship 2 adds a second layer drawn over the body, 40 rows lower. That layer's own
            ' strips (10 wide, 94 source rows, 10 rows per BkfCnt1_1) are drawn only in stretch
            ' mode; the unscaled branch draws the layer alone.
            If D2_1D = 1 Then
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    gCanvas.DrawImage(PicJiki2_Bfr00_Bkf00.Image, New Rectangle(New Point(CInt(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1 / 2 + 7.5 + 8), CInt(ch_Jiki1_1_Py + ch_Jiki1_1_Sy1_1 / 2 + 47 + 62)), New Size(CInt(10 + ch_Jiki1_1_Sx1_1 / 4), 10 + ch_Jiki1_1_Sy1_1 + 10 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(10, 94)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki2_Bfr00_Bkf00.Image, New Rectangle(New Point(CInt(ch_Jiki1_1_Px + 25 + 7.5 - 8 + ch_Jiki1_1_Sx1_2 / 8), CInt(ch_Jiki1_1_Py + ch_Jiki1_1_Sy1_2 / 2 + 47 + 62)), New Size(CInt(10 + ch_Jiki1_1_Sx1_2 / 4), 10 + ch_Jiki1_1_Sy1_2 + 10 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(10, 0), New Size(10, 94)), GraphicsUnit.Pixel)
                End Using
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    ' Layer halves are 48 wide, so the left half's right edge, Px-23+48 = Px+25,
                    ' matches the body seam. Frames on this sheet are 98 rows apart.
                    gCanvas.DrawImage(PicJiki2_Bfr00.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 23 - ch_Jiki1_1_Sx1_1, CInt(ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_1 / 2 - 5 + 40)), New Size(48 + ch_Jiki1_1_Sx1_1, 98 + ch_Jiki1_1_Sy1_1)), New Rectangle(New Point(0, 98 * ch_Jiki1_1_Acn), New Size(48, 98)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki2_Bfr00.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 23 + 48, CInt(ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_2 / 2 - 5 + 40)), New Size(48 + ch_Jiki1_1_Sx1_2, 98 + ch_Jiki1_1_Sy1_2)), New Rectangle(New Point(48, 98 * ch_Jiki1_1_Acn), New Size(48, 98)), GraphicsUnit.Pixel)
                End Using
            Else
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    ' The unscaled layer copies both 48-column halves at once, 96 by 98, from
                    ' (Px-23, Py+35).
                    gCanvas.DrawImage(PicJiki2_Bfr00.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 23, ch_Jiki1_1_Py - 5 + 40), New Size(96, 98)), New Rectangle(New Point(0, 98 * ch_Jiki1_1_Acn), New Size(96, 98)), GraphicsUnit.Pixel)
                End Using
            End If
        End If
        If m_Jiki_No = 3 Then
            If D2_1D = 1 Then
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    gCanvas.DrawImage(PicJiki3_Bkf00.Image, New Rectangle(New Point(CInt(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1 / 2 + 4 + 4), CInt(ch_Jiki1_1_Py + ch_Jiki1_1_Sy1_1 / 2 + 47)), New Size(CInt(17 + ch_Jiki1_1_Sx1_1 / 4), 6 + ch_Jiki1_1_Sy1_1 + 6 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(17, 58)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki3_Bkf00.Image, New Rectangle(New Point(CInt(ch_Jiki1_1_Px + 25 + 4 - 4 + ch_Jiki1_1_Sx1_2 / 8), CInt(ch_Jiki1_1_Py + ch_Jiki1_1_Sy1_2 / 2 + 47)), New Size(CInt(17 + ch_Jiki1_1_Sx1_2 / 4), 6 + ch_Jiki1_1_Sy1_2 + 6 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(17, 0), New Size(17, 58)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki3.Image, New Rectangle(New Point(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1, CInt(ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_1 / 2 - 5)), New Size(25 + ch_Jiki1_1_Sx1_1, 60 + ch_Jiki1_1_Sy1_1)), New Rectangle(New Point(0, 60 * ch_Jiki1_1_Acn), New Size(25, 60)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki3.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 25, CInt(ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_2 / 2 - 5)), New Size(25 + ch_Jiki1_1_Sx1_2, 60 + ch_Jiki1_1_Sy1_2)), New Rectangle(New Point(25, 60 * ch_Jiki1_1_Acn), New Size(25, 60)), GraphicsUnit.Pixel)
                End Using
            Else
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    gCanvas.DrawImage(PicJiki3_Bkf00.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 4 + 4, ch_Jiki1_1_Py + 49), New Size(17, 6 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(17, 58)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki3_Bkf00.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 25 + 4 - 4, ch_Jiki1_1_Py + 49), New Size(17, 6 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(17, 0), New Size(17, 58)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki3.Image, New Rectangle(New Point(ch_Jiki1_1_Px, ch_Jiki1_1_Py - 5), New Size(50, 60)), New Rectangle(New Point(0, 60 * ch_Jiki1_1_Acn), New Size(50, 60)), GraphicsUnit.Pixel)
                End Using
            End If
            ' Ship 3's second layer is 178 by 144 and starts 64 pixels left of Px, so it reaches
            ' past both sides of the 50-wide body. As with ship 2, its strips (42 wide, 198 source
            ' rows, 20 rows per BkfCnt1_1) appear only in stretch mode.
            If D2_1D = 1 Then
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    ' The combined -8.5-9 offset makes x = CInt(Px - Sx1_1/2 - 17.5). For Px = 100
                    ' and Sx1_1 = 0 that is 82.5, which rounds to 82.
                    gCanvas.DrawImage(PicJiki3_Bfr00_Bkf00.Image, New Rectangle(New Point(CInt(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1 / 2 - 8.5 - 9), CInt(ch_Jiki1_1_Py + ch_Jiki1_1_Sy1_1 / 2 + 47 + 56)), New Size(CInt(42 + ch_Jiki1_1_Sx1_1 / 4), 6 + ch_Jiki1_1_Sy1_1 + 20 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(42, 198)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki3_Bfr00_Bkf00.Image, New Rectangle(New Point(CInt(ch_Jiki1_1_Px + 25 - 8.5 + 9 + ch_Jiki1_1_Sx1_2 / 8), CInt(ch_Jiki1_1_Py + ch_Jiki1_1_Sy1_2 / 2 + 47 + 56)), New Size(CInt(42 + ch_Jiki1_1_Sx1_2 / 4), 6 + ch_Jiki1_1_Sy1_2 + 20 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(42, 0), New Size(42, 198)), GraphicsUnit.Pixel)
                End Using
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    ' The left half ends at Px-64+89 = Px+25, the same seam as the body halves.
                    ' Its top is Py+28 minus Sy1_1/2.
                    gCanvas.DrawImage(PicJiki3_Bfr00.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 64 - ch_Jiki1_1_Sx1_1, CInt(ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_1 / 2 - 5 + 33)), New Size(89 + ch_Jiki1_1_Sx1_1, 144 + ch_Jiki1_1_Sy1_1)), New Rectangle(New Point(0, 144 * ch_Jiki1_1_Acn), New Size(89, 144)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki3_Bfr00.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 64 + 89, CInt(ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_2 / 2 - 5 + 33)), New Size(89 + ch_Jiki1_1_Sx1_2, 144 + ch_Jiki1_1_Sy1_2)), New Rectangle(New Point(89, 144 * ch_Jiki1_1_Acn), New Size(89, 144)), GraphicsUnit.Pixel)
                End Using
            Else
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    gCanvas.DrawImage(PicJiki3_Bfr00.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 64, ch_Jiki1_1_Py - 5 + 33), New Size(178, 144)), New Rectangle(New Point(0, 144 * ch_Jiki1_1_Acn), New Size(178, 144)), GraphicsUnit.Pixel)
                End Using
            End If
        End If
        ' Ship 4 has a larger 60 by 80 body drawn from (Px-5, Py-15). Its halves are 30 wide and
        ' still meet at Px+25, like the other ships.
        If m_Jiki_No = 4 Then
            If D2_1D = 1 Then
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    ' These strips are 14 wide with 70 source rows. In stretch mode they start at
                    ' Py+57 plus Sy1_1/2; in the unscaled branch they start at Py+59.
                    gCanvas.DrawImage(PicJiki4_Bkf00.Image, New Rectangle(New Point(CInt(ch_Jiki1_1_Px - 5 - ch_Jiki1_1_Sx1_1 / 2 + 8 + 6), CInt(ch_Jiki1_1_Py + ch_Jiki1_1_Sy1_1 / 2 + 57)), New Size(CInt(14 + ch_Jiki1_1_Sx1_1 / 4), 6 + ch_Jiki1_1_Sy1_1 + 6 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(14, 70)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki4_Bkf00.Image, New Rectangle(New Point(CInt(ch_Jiki1_1_Px - 5 + 30 + 8 - 6 + ch_Jiki1_1_Sx1_2 / 8), CInt(ch_Jiki1_1_Py + ch_Jiki1_1_Sy1_2 / 2 + 57)), New Size(CInt(14 + ch_Jiki1_1_Sx1_2 / 4), 6 + ch_Jiki1_1_Sy1_2 + 6 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(14, 0), New Size(14, 70)), GraphicsUnit.Pixel)
                End Using
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    gCanvas.DrawImage(PicJiki4.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 5 - ch_Jiki1_1_Sx1_1, CInt(ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_1 / 2 - 15)), New Size(30 + ch_Jiki1_1_Sx1_1, 80 + ch_Jiki1_1_Sy1_1)), New Rectangle(New Point(0, 80 * ch_Jiki1_1_Acn), New Size(30, 80)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki4.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 5 + 30, CInt(ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_2 / 2 - 15)), New Size(30 + ch_Jiki1_1_Sx1_2, 80 + ch_Jiki1_1_Sy1_2)), New Rectangle(New Point(30, 80 * ch_Jiki1_1_Acn), New Size(30, 80)), GraphicsUnit.Pixel)
                End Using
            Else
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    gCanvas.DrawImage(PicJiki4_Bkf00.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 5 + 8 + 6, ch_Jiki1_1_Py + 59), New Size(14, 6 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(14, 70)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki4_Bkf00.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 5 + 30 + 8 - 6, ch_Jiki1_1_Py + 59), New Size(14, 6 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(14, 0), New Size(14, 70)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJiki4.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 5, ch_Jiki1_1_Py - 15), New Size(60, 80)), New Rectangle(New Point(0, 80 * ch_Jiki1_1_Acn), New Size(60, 80)), GraphicsUnit.Pixel)
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns every shot slot to an idle state: both position coordinates are parked at -5550, and
    ''' motion, direction values, counters and flags are set to zero. It writes slots 0 to
    ''' ch_Jiki1_1_Shot1_1_MAX, so the arrays must be allocated before it is called. Calling it
    ''' again simply repeats the reset.
    ''' </summary>
    Private Sub InitJiki1_1Shot1_1()
        For i As Integer = 0 To ch_Jiki1_1_Shot1_1_MAX
            ch_Jiki1_1_Shot1_1_Px(i) = -5550
            ch_Jiki1_1_Shot1_1_Py(i) = -5550
            ch_Jiki1_1_Shot1_1_Dx(i) = 0
            ch_Jiki1_1_Shot1_1_Dy(i) = 0
            ch_Jiki1_1_Shot1_1_Drt(i) = 0
            ch_Jiki1_1_Shot1_1_Dr(i) = 0
            ch_Jiki1_1_Shot1_1_Drt2(i) = 0
            ch_Jiki1_1_Shot1_1_Dr2(i) = 0
            ch_Jiki1_1_Shot1_1_Active(i) = 0
            ch_Jiki1_1_Shot1_1_Acnt(i) = 0
            ch_Jiki1_1_Shot1_1_Stf(i) = 0
            ' Stb is two-dimensional and its second index runs 0 to 64, so that dimension needs at
            ' least 65 entries per slot.
            For j As Integer = 0 To 64
                ch_Jiki1_1_Shot1_1_Stb(i, j) = 0
            Next
        Next
        ' These two counters are single fields, not per-slot values, so they are cleared once
        ' after the loop.
        ch_Jiki1_1_Shot1_1_Py_Ft = 0
        ch_Jiki1_1_Shot1_1_Py_St = 0
    End Sub
End Class
