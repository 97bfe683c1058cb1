' Draws the active slots of a two-dimensional sprite table onto a bitmap, and resets a second,
' separate table to its starting state. The draw method checks m_Back_No against 1 to 5 and scans
' only that background's fixed row ranges, always over columns 0 to 39. For each slot whose active
' flag is 1, it rotates a new Graphics about the slot's x and y and draws a picture-box image
' centred on that point. The init method works only on the Val1 arrays, not the Val0 arrays the
' draw method reads. Any m_Back_No outside 1 to 5 draws nothing.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "ïœêîêÈåæ"

    '***************
    'îwåiê›íËíl

    '***Teki1ê›íËílêÈåæ

    '***Teki1ì‡ïîíÜÇµêÈåæ

#End Region

    ''' <summary>
    ''' Only the Image of this picture box is read here, as the source sprite for rows 10 to 13 when
    ''' m_Back_No is 5.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs0_1_Val02 As PictureBox
    ''' <summary>
    ''' Only its Image is read here, as the source sprite for rows 14 to 17 when m_Back_No is 5.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs1_10_Val01 As PictureBox

    ''' <summary>
    ''' Draws onto CanvasWork in place and returns nothing. A slot is drawn only when its row lies
    ''' in one of the ranges listed for the current background. Active slots in other rows are
    ''' skipped, so adding a new row means adding it to a range here.
    ''' </summary>
    Private Sub DrawTeki1_1_BW_V2_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim i As Integer    'ÉãÅ[ÉvïœêîÅïÅïÅï
        Dim j As Integer    'ÉãÅ[ÉvïœêîÅïÅïÅï
        Dim pict As Graphics
        Dim RotMat As System.Drawing.Drawing2D.Matrix

        '********************************************************************************************************
        'îwåiÇPóp
        If m_Back_No = 1 Then
            '*************************************************************************
            For i = 12 To 15 '12à»è„ 
                ' Every branch scans columns 0 to 39, so each Val0 array needs at least 40 entries
                ' in its second dimension.
                For j = 0 To 39
                    ' The test is for exactly 1, so 0 and any other value leave the slot undrawn.
                    If ch_Teki1_1_BW_V2_Val0_0_0_active(i, j) = 1 Then
                        RotMat = New System.Drawing.Drawing2D.Matrix
                        ' dr is in radians and is turned into degrees, less 90, then rounded to
                        ' whole degrees by CInt. For example, dr = π/2 gives 90 - 90 = 0, so the
                        ' sprite is drawn as stored; dr = π gives 90 degrees and dr = 0 gives -90.
                        ' The pivot is the slot's own point, so the sprite spins in place.
                        RotMat.RotateAt(CInt(-90.0# + ch_Teki1_1_BW_V2_Val0_0_0_dr(i, j) * 180.0# / Math.PI), New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j))))
                        ' A fresh Graphics is made for each slot because each slot needs its own
                        ' Transform. Reusing one would carry the last rotation into the next draw
                        ' unless it was reset first.
                        pict = Graphics.FromImage(CanvasWork)
                        pict.Transform = RotMat

                        ' The destination is the sprite's size, moved back by half its width and
                        ' height (7 and 21 for 14 by 42), so it is centred on the pivot. For x =
                        ' 100 and y = 200, it covers 93 to 107 and 179 to 221. Source and
                        ' destination are the same size, so there is no scaling. x - 7 is rounded
                        ' on its own, so at x = 100.5 the pivot rounds to 100 but the corner
                        ' rounds to 94.
                        pict.DrawImage(PicSt1_Sfs0_2_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 7), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 21)), New Size(14, 42)), New Rectangle(New Point(0, 0), New Size(14, 42)), GraphicsUnit.Pixel)
                        ' Both the Graphics and the Matrix hold GDI+ resources, and disposing them
                        ' per slot frees those resources at once. Without it they would pile up
                        ' until finalization, one pair per drawn slot per call.
                        pict.Dispose()
                        RotMat.Dispose()
                    End If
                Next
            Next
            ' Rows 16 to 21 are not scanned on background 1. Rows 22 to 27 use the same image and
            ' box as rows 12 to 15.
            For i = 22 To 27 '22à»è„ 
                For j = 0 To 39
                    If ch_Teki1_1_BW_V2_Val0_0_0_active(i, j) = 1 Then
                        RotMat = New System.Drawing.Drawing2D.Matrix
                        RotMat.RotateAt(CInt(-90.0# + ch_Teki1_1_BW_V2_Val0_0_0_dr(i, j) * 180.0# / Math.PI), New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j))))
                        pict = Graphics.FromImage(CanvasWork)
                        pict.Transform = RotMat

                        pict.DrawImage(PicSt1_Sfs0_2_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 7), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 21)), New Size(14, 42)), New Rectangle(New Point(0, 0), New Size(14, 42)), GraphicsUnit.Pixel)
                        pict.Dispose()
                        RotMat.Dispose()
                    End If
                Next
            Next
            ' Rows 33 to 54 share one loop, and the If blocks below pick the image by row. The
            ' sub-ranges do not overlap, so each active slot is drawn once.
            For i = 33 To 54 '33à»è„ 
                For j = 0 To 39
                    If ch_Teki1_1_BW_V2_Val0_0_0_active(i, j) = 1 Then
                        RotMat = New System.Drawing.Drawing2D.Matrix
                        RotMat.RotateAt(CInt(-90.0# + ch_Teki1_1_BW_V2_Val0_0_0_dr(i, j) * 180.0# / Math.PI), New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j))))
                        pict = Graphics.FromImage(CanvasWork)
                        pict.Transform = RotMat

                        If i >= 33 And i <= 37 Then
                            pict.DrawImage(PicSt1_Sfs3_1_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 13), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 21)), New Size(26, 42)), New Rectangle(New Point(0, 0), New Size(26, 42)), GraphicsUnit.Pixel)
                        End If
                        If i = 38 Then
                            ' Row 38 uses a square 62 by 62 sprite, centred by taking 31 off both
                            ' coordinates.
                            pict.DrawImage(PicSt1_Sfs4_9_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 31), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 31)), New Size(62, 62)), New Rectangle(New Point(0, 0), New Size(62, 62)), GraphicsUnit.Pixel)
                        End If
                        If i >= 39 And i <= 54 Then
                            ' Rows 39 to 54 use a 16 by 42 sprite, centred by taking off 8 and 21.
                            pict.DrawImage(PicSt1_Jfs0_0_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 8), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 21)), New Size(16, 42)), New Rectangle(New Point(0, 0), New Size(16, 42)), GraphicsUnit.Pixel)
                        End If
                        pict.Dispose()
                        RotMat.Dispose()

                    End If
                Next
            Next

        End If
        'îwåiÇPóp
        '********************************************************************************************************


        '********************************************************************************************************
        'îwåiÇQóp
        If m_Back_No = 2 Then
            '*************************************************************************
            For i = 33 To 56 '33à»è„ 
                ' On background 2 only rows 33 to 56 are scanned. Each row falls in exactly one of
                ' the If ranges below, so each active slot is drawn once.
                For j = 0 To 39
                    If ch_Teki1_1_BW_V2_Val0_0_0_active(i, j) = 1 Then
                        RotMat = New System.Drawing.Drawing2D.Matrix
                        RotMat.RotateAt(CInt(-90.0# + ch_Teki1_1_BW_V2_Val0_0_0_dr(i, j) * 180.0# / Math.PI), New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j))))
                        pict = Graphics.FromImage(CanvasWork)
                        pict.Transform = RotMat

                        If i >= 33 And i <= 36 Then
                            ' Rows 33 to 36 use a 12 by 40 sprite, centred with offsets 6 and 20.
                            pict.DrawImage(PicSt2_Hou0_0_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 6), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 20)), New Size(12, 40)), New Rectangle(New Point(0, 0), New Size(12, 40)), GraphicsUnit.Pixel)
                        End If
                        If i >= 37 And i <= 44 Then
                            pict.DrawImage(PicSt2_Hou1_0_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 8), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 21)), New Size(16, 42)), New Rectangle(New Point(0, 0), New Size(16, 42)), GraphicsUnit.Pixel)
                        End If
                        If i >= 45 And i <= 48 Then
                            ' Rows 45 to 48 draw with the same image and the same 20 by 44 box as
                            ' rows 49 to 52, so all of rows 45 to 52 look the same. The offsets 10
                            ' and 22 are half of 20 and 44.
                            pict.DrawImage(PicSt2_Sfs0_8_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 10), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 22)), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                        End If
                        If i >= 49 And i <= 52 Then
                            pict.DrawImage(PicSt2_Sfs0_8_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 10), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 22)), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                        End If
                        If i >= 53 And i <= 55 Then
                            ' Rows 53 to 55 use a 22 by 42 sprite, offset 11 and 21.
                            pict.DrawImage(PicSt2_Sfs1_2_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 11), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 21)), New Size(22, 42)), New Rectangle(New Point(0, 0), New Size(22, 42)), GraphicsUnit.Pixel)
                        End If
                        If i = 56 Then
                            ' Row 56 alone uses a taller 22 by 50 sprite, so its vertical offset
                            ' is 25 rather than 21.
                            pict.DrawImage(PicSt2_Fbs1_12_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 11), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 25)), New Size(22, 50)), New Rectangle(New Point(0, 0), New Size(22, 50)), GraphicsUnit.Pixel)
                        End If
                        pict.Dispose()
                        RotMat.Dispose()

                    End If
                Next
            Next

        End If
        'îwåiÇQóp
        '********************************************************************************************************


        '********************************************************************************************************
        'îwåiÇRóp
        If m_Back_No = 3 Then
            '*************************************************************************
            For i = 30 To 40 '30à»è„ 
                ' Background 3 scans rows 30 to 40, split into two image ranges below.
                For j = 0 To 39
                    If ch_Teki1_1_BW_V2_Val0_0_0_active(i, j) = 1 Then
                        RotMat = New System.Drawing.Drawing2D.Matrix
                        RotMat.RotateAt(CInt(-90.0# + ch_Teki1_1_BW_V2_Val0_0_0_dr(i, j) * 180.0# / Math.PI), New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j))))
                        pict = Graphics.FromImage(CanvasWork)
                        pict.Transform = RotMat

                        If i >= 30 And i <= 36 Then
                            ' Rows 30 to 36 use a 20 by 56 sprite, centred with offsets 10 and 28.
                            pict.DrawImage(PicSt3_Sfs0_4_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 10), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 28)), New Size(20, 56)), New Rectangle(New Point(0, 0), New Size(20, 56)), GraphicsUnit.Pixel)
                        End If
                        If i >= 37 And i <= 40 Then
                            ' Rows 37 to 40 use a wider 38 by 48 sprite, offset 19 and 24.
                            pict.DrawImage(PicSt3_Sfs1_5_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 19), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 24)), New Size(38, 48)), New Rectangle(New Point(0, 0), New Size(38, 48)), GraphicsUnit.Pixel)
                        End If
                        pict.Dispose()
                        RotMat.Dispose()

                    End If
                Next
            Next

        End If
        'îwåiÇRóp
        '********************************************************************************************************


        '********************************************************************************************************
        'îwåiÇSóp
        If m_Back_No = 4 Then
            '*************************************************************************
            For i = 0 To 4 '5
                ' Background 4 scans three separate row blocks, 0 to 4, 20 to 24 and 26 to 27.
                ' Rows 5 to 19 and row 25 are never drawn on this background.
                For j = 0 To 39
                    If ch_Teki1_1_BW_V2_Val0_0_0_active(i, j) = 1 Then
                        RotMat = New System.Drawing.Drawing2D.Matrix
                        RotMat.RotateAt(CInt(-90.0# + ch_Teki1_1_BW_V2_Val0_0_0_dr(i, j) * 180.0# / Math.PI), New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j))))
                        pict = Graphics.FromImage(CanvasWork)
                        pict.Transform = RotMat

                        ' This image and its 18 by 46 box, offset 9 and 23, are also used for rows
                        ' 0 to 9 on background 5.
                        pict.DrawImage(PicSt4_HouTuno0_0_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 9), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 23)), New Size(18, 46)), New Rectangle(New Point(0, 0), New Size(18, 46)), GraphicsUnit.Pixel)
                        pict.Dispose()
                        RotMat.Dispose()
                    End If
                Next
            Next
            For i = 20 To 24
                For j = 0 To 39
                    If ch_Teki1_1_BW_V2_Val0_0_0_active(i, j) = 1 Then
                        RotMat = New System.Drawing.Drawing2D.Matrix
                        RotMat.RotateAt(CInt(-90.0# + ch_Teki1_1_BW_V2_Val0_0_0_dr(i, j) * 180.0# / Math.PI), New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j))))
                        pict = Graphics.FromImage(CanvasWork)
                        pict.Transform = RotMat

                        ' Rows 20 to 24 use an 18 by 42 sprite, offset 9 and 21.
                        pict.DrawImage(PicSt4_Sfs0_2_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 9), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 21)), New Size(18, 42)), New Rectangle(New Point(0, 0), New Size(18, 42)), GraphicsUnit.Pixel)
                        pict.Dispose()
                        RotMat.Dispose()
                    End If
                Next
            Next
            For i = 26 To 27
                For j = 0 To 39
                    If ch_Teki1_1_BW_V2_Val0_0_0_active(i, j) = 1 Then
                        RotMat = New System.Drawing.Drawing2D.Matrix
                        RotMat.RotateAt(CInt(-90.0# + ch_Teki1_1_BW_V2_Val0_0_0_dr(i, j) * 180.0# / Math.PI), New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j))))
                        pict = Graphics.FromImage(CanvasWork)
                        pict.Transform = RotMat

                        ' The two rows in this loop each get their own image: row 26 a 22 by 46
                        ' box and row 27 a 16 by 44 box.
                        If i = 26 Then
                            pict.DrawImage(PicSt4_Sfs2_3_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 11), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 23)), New Size(22, 46)), New Rectangle(New Point(0, 0), New Size(22, 46)), GraphicsUnit.Pixel)
                        End If
                        If i = 27 Then
                            pict.DrawImage(PicSt4_Sfs3_4_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 8), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 22)), New Size(16, 44)), New Rectangle(New Point(0, 0), New Size(16, 44)), GraphicsUnit.Pixel)
                        End If
                        pict.Dispose()
                        RotMat.Dispose()

                    End If
                Next
            Next

        End If
        'îwåiÇSóp
        '********************************************************************************************************


        '********************************************************************************************************
        'îwåiÇTóp
        If m_Back_No = 5 Then
            '*************************************************************************
            For i = 0 To 17 '18 
                ' Background 5 scans rows 0 to 17, split by the If blocks below into 0 to 9, 10 to
                ' 13 and 14 to 17.
                For j = 0 To 39
                    If ch_Teki1_1_BW_V2_Val0_0_0_active(i, j) = 1 Then
                        RotMat = New System.Drawing.Drawing2D.Matrix
                        RotMat.RotateAt(CInt(-90.0# + ch_Teki1_1_BW_V2_Val0_0_0_dr(i, j) * 180.0# / Math.PI), New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j))))
                        pict = Graphics.FromImage(CanvasWork)
                        pict.Transform = RotMat

                        If i >= 0 And i <= 9 Then
                            pict.DrawImage(PicSt4_HouTuno0_0_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 9), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 23)), New Size(18, 46)), New Rectangle(New Point(0, 0), New Size(18, 46)), GraphicsUnit.Pixel)
                        End If
                        If i >= 10 And i <= 13 Then
                            ' Rows 10 to 13 draw from PicSt5_Sfs0_1_Val02 in a 20 by 44 box,
                            ' offset 10 and 22.
                            pict.DrawImage(PicSt5_Sfs0_1_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 10), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 22)), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                        End If
                        If i >= 14 And i <= 17 Then
                            ' Rows 14 to 17 draw from PicSt5_Sfs1_10_Val01 in a 16 by 46 box,
                            ' offset 8 and 23.
                            pict.DrawImage(PicSt5_Sfs1_10_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_V2_Val0_0_0_x(i, j) - 8), CInt(ch_Teki1_1_BW_V2_Val0_0_0_y(i, j) - 23)), New Size(16, 46)), New Rectangle(New Point(0, 0), New Size(16, 46)), GraphicsUnit.Pixel)
                        End If
                        pict.Dispose()
                        RotMat.Dispose()

                    End If
                Next
            Next

        End If
        'îwåiÇTóp
        '********************************************************************************************************


    End Sub

    ''' <summary>
    ''' Resets every slot in rows 0 to 64 and columns 0 to 39 of the Val1 arrays. Each per-slot
    ''' array must therefore hold at least 65 by 40 entries, and the per-row cnt array at least 65.
    ''' All slots get the same start point and zeroed values, so the per-slot state and each row's
    ''' count both start again from nothing.
    ''' </summary>
    Private Sub InitTeki1_1_BW_V2_Val1_0_0()
        Dim i As Integer    'ÉãÅ[ÉvïœêîÅïÅïÅï
        Dim j As Integer    'ÉãÅ[ÉvïœêîÅïÅïÅï

        For i = 0 To 64
            For j = 0 To 39
                ' Every slot starts at the same point. x is B640 + 2550, so with B640 = 640 it is
                ' 3190.
                ch_Teki1_1_BW_V2_Val1_0_0_x(i, j) = CDbl(B640 + 2550)
                ' The conversion to Double happens before the halving, so odd values keep their
                ' half. B720 = 720 gives 355.0, and were it 721 it would give 355.5.
                ch_Teki1_1_BW_V2_Val1_0_0_y(i, j) = CDbl(B720 - 10) / 2.0#
                ' dx, dy, dr and drt are cleared here along with the counters below, so nothing
                ' from an earlier run stays in the slot.
                ch_Teki1_1_BW_V2_Val1_0_0_dx(i, j) = 0
                ch_Teki1_1_BW_V2_Val1_0_0_dy(i, j) = 0
                ch_Teki1_1_BW_V2_Val1_0_0_dr(i, j) = 0.0#
                ch_Teki1_1_BW_V2_Val1_0_0_drt(i, j) = 0
                ch_Teki1_1_BW_V2_Val1_0_0_acnt(i, j) = 0
                ch_Teki1_1_BW_V2_Val1_0_0_stf(i, j) = 0
                ch_Teki1_1_BW_V2_Val1_0_0_bonbon(i, j) = 0
                ch_Teki1_1_BW_V2_Val1_0_0_bonbon_cnt(i, j) = 0
                ' The flag is set to 0, so the slot fails an equals-1 test like the one the draw
                ' method applies to its own table.
                ch_Teki1_1_BW_V2_Val1_0_0_active(i, j) = 0
            Next
            ' This runs once per row, after all 40 columns of that row are reset, and clears that
            ' row's count to 0.
            ch_Teki1_1_BW_V2_Val1_0_0_cnt(i) = 0

        Next
    End Sub

End Class
