' Draws an ending sequence onto a bitmap the caller supplies, and each routine decides what to
' draw from the frame counter m_GameTime alone. DisplayText_CdCg01 splits frames 1001–3000 into
' 200-frame windows. It passes each window's offset to DisplayCdCg1_1_1, which animates a pair of
' images through spin-in, hold, slide-out and spin-out stages timed from that offset.
' DrawStaffRoll1_1_1 keeps the roll's position in the ch_StaffRoll1_1 fields, resets them on frame
' 2099, and raises them 4 px after each DrawPtnStaffRoll1_1_1 call, so the scroll speed equals 4
' px per call. DisplayPtnLayerImage1_1_1 slides a 360×800 layer in, holds it, then slides it out.
' Every drawing step opens its own Graphics on the bitmap and disposes it at once, so a rotation
' set in one step never carries into the next.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Offsets below are k = m_GameTime - Suu200, so a caller that passes the frame before its
    ''' 200-frame window gets k = 1..200. ImageCg1 spins in over k 1–36, covers the spot for 37–50,
    ''' then slides off over 51–70 in the direction M_St picks, uncovering ImageCg2. ImageCg2 sits
    ''' at the same 540×540 spot from 37 to 164 and then spins out over 164–200. ImageCg2's block
    ''' runs first, so ImageCg1 lands on top wherever both are drawn.
    ''' </summary>
    Private Sub DisplayCdCg1_1_1(CanvasWork As Bitmap, ImageCg1 As Image, ImageCg2 As Image, Suu200 As Integer, M_St As Integer)


        ' At k = 164 this block and the spin-out block both draw ImageCg2, but with zero rotation
        ' and zero shrink they give the same rectangle.
        If m_GameTime >= 37 + Suu200 And m_GameTime <= 164 + Suu200 Then
            Dim CanvasGraphicGrp As Graphics = Graphics.FromImage(CanvasWork)
            CanvasGraphicGrp.DrawImage(ImageCg2, WG + 50, 90, 540, 540)
            CanvasGraphicGrp.Dispose()
        End If

        If m_GameTime >= 164 + Suu200 And m_GameTime <= 200 + Suu200 Then
            ' Rotation is -10° per frame about (640, 360), reaching -360° at k = 200. The square
            ' shrinks 15 px per frame while x and y move 7.5 px, so its centre stays at (WG + 320,
            ' 360). Its side reaches 540 - 15*36 = 0 at k = 200, so it vanishes exactly as the
            ' window ends.
            Dim _matrix As New System.Drawing.Drawing2D.Matrix()
            _matrix.RotateAt(-10 * (m_GameTime - (164 + Suu200)), New Point(640, 360))

            Dim CanvasGraphicGrp As Graphics = Graphics.FromImage(CanvasWork)
            CanvasGraphicGrp.Transform = _matrix '座標変換したい場合
            CanvasGraphicGrp.DrawImage(ImageCg2, WG + 50 + 7.5F * (m_GameTime - (164 + Suu200)), 90 + 7.5F * (m_GameTime - (164 + Suu200)), 540 - 15 * (m_GameTime - (164 + Suu200)), 540 - 15 * (m_GameTime - (164 + Suu200)))
            CanvasGraphicGrp.Dispose()
            _matrix.Dispose()
        End If

        If m_GameTime >= 1 + Suu200 And m_GameTime <= 36 + Suu200 Then
            ' Spin-in mirrors the spin-out: +10° per frame about (640, 360), with a square of side
            ' 15*(k - 1) centred on that point. At k = 1 it has zero size, and at k = 36 it is 525
            ' px wide after 350° of turn.
            Dim _matrix As New System.Drawing.Drawing2D.Matrix()
            _matrix.RotateAt(10 * (m_GameTime - (1 + Suu200)), New Point(640, 360))

            Dim CanvasGraphicGrp As Graphics = Graphics.FromImage(CanvasWork)
            CanvasGraphicGrp.Transform = _matrix '座標変換したい場合
            CanvasGraphicGrp.DrawImage(ImageCg1, 640 - 7.5F * (m_GameTime - (1 + Suu200)), 360 - 7.5F * (m_GameTime - (1 + Suu200)), 15 * (m_GameTime - (1 + Suu200)), 15 * (m_GameTime - (1 + Suu200)))
            CanvasGraphicGrp.Dispose()
            _matrix.Dispose()
        End If

        ' Between spin-in and slide, ImageCg1 is drawn unrotated at the same spot as ImageCg2,
        ' hiding it completely.
        If m_GameTime >= 37 + Suu200 And m_GameTime <= 50 + Suu200 Then
            Dim CanvasGraphicGrp As Graphics = Graphics.FromImage(CanvasWork)
            CanvasGraphicGrp.DrawImage(ImageCg1, WG + 50, 90, 540, 540)
            CanvasGraphicGrp.Dispose()
        End If
        ' The slide moves 70 px per frame horizontally (M_St 0 left, 2 right) or 50 px per frame
        ' vertically (1 up, 3 down). By k = 70 it has moved 19*70 = 1330 px or 19*50 = 950 px. Any
        ' other M_St draws nothing here, and from k = 71 onward ImageCg1 is not drawn at all.
        If m_GameTime >= 51 + Suu200 And m_GameTime <= 70 + Suu200 Then
            If M_St = 0 Then
                Dim CanvasGraphicGrp As Graphics = Graphics.FromImage(CanvasWork)
                CanvasGraphicGrp.DrawImage(ImageCg1, WG + 50 - 70 * (m_GameTime - (51 + Suu200)), 90, 540, 540)
                CanvasGraphicGrp.Dispose()
            End If
            If M_St = 1 Then
                Dim CanvasGraphicGrp As Graphics = Graphics.FromImage(CanvasWork)
                CanvasGraphicGrp.DrawImage(ImageCg1, WG + 50, 90 - 50 * (m_GameTime - (51 + Suu200)), 540, 540)
                CanvasGraphicGrp.Dispose()
            End If
            If M_St = 2 Then
                Dim CanvasGraphicGrp As Graphics = Graphics.FromImage(CanvasWork)
                CanvasGraphicGrp.DrawImage(ImageCg1, WG + 50 + 70 * (m_GameTime - (51 + Suu200)), 90, 540, 540)
                CanvasGraphicGrp.Dispose()
            End If
            If M_St = 3 Then
                Dim CanvasGraphicGrp As Graphics = Graphics.FromImage(CanvasWork)
                CanvasGraphicGrp.DrawImage(ImageCg1, WG + 50, 90 + 50 * (m_GameTime - (51 + Suu200)), 540, 540)
                CanvasGraphicGrp.Dispose()
            End If
        End If

    End Sub


    ''' <summary>
    ''' Runs only while m_Back_No is 6. Each window passes its first frame minus 1, so frames
    ''' 1201–1400 with 1200 give offsets 1–200: spin-in on 1201–1236, slide on 1251–1270, spin-out
    ''' on 1364–1400. The M_St values run 0,1,2,3 twice, so the eight pairs leave left, up, right,
    ''' then down in turn.
    ''' </summary>
    Private Sub DisplayText_CdCg01(CanvasWork As Bitmap)

        If m_Back_No = 6 Then

            If m_GameTime >= 1001 And m_GameTime <= 1200 Then
                ' The opening and closing text windows use the same convention as the image pairs:
                ' each passes the frame just before its window.
                Draw_Text_2dCg1_1_1(CanvasWork, PicText_CdCg00.Image, 1000)
            End If

            If m_GameTime >= 1201 And m_GameTime <= 1400 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg00.Image, PicCdCg03.Image, 1200, 0)
            End If
            If m_GameTime >= 1401 And m_GameTime <= 1600 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg02.Image, PicCdCg01.Image, 1400, 1)
            End If
            If m_GameTime >= 1601 And m_GameTime <= 1800 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg04.Image, PicCdCg07.Image, 1600, 2)
            End If
            If m_GameTime >= 1801 And m_GameTime <= 2000 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg06.Image, PicCdCg05.Image, 1800, 3)
            End If


            If m_GameTime >= 2001 And m_GameTime <= 2200 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg08.Image, PicCdCg11.Image, 2000, 0)
            End If
            If m_GameTime >= 2201 And m_GameTime <= 2400 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg10.Image, PicCdCg09.Image, 2200, 1)
            End If
            If m_GameTime >= 2401 And m_GameTime <= 2600 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg12.Image, PicCdCg15.Image, 2400, 2)
            End If
            If m_GameTime >= 2601 And m_GameTime <= 2800 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg14.Image, PicCdCg13.Image, 2600, 3)
            End If
            If m_GameTime >= 2801 And m_GameTime <= 3000 Then
                Draw_Text_2dCg1_1_1(CanvasWork, PicText_EndCd00.Image, 2800)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Top-left of the staff roll's first line; every later line is drawn at a fixed 160 px step
    ''' below Py. DrawStaffRoll1_1_1 sets and moves these fields, and DrawPtnStaffRoll1_1_1 only
    ''' reads them.
    ''' </summary>
    Private ch_StaffRoll1_1_Px As Integer
    Private ch_StaffRoll1_1_Py As Integer
    Private ch_StaffRoll1_1_Dx As Integer
    Private ch_StaffRoll1_1_Dy As Integer


    ''' <summary>
    ''' Draws thirteen lines at Py + 160*i, for i = 0..12. While a line's own y lies between 160 and
    ''' 320, its position is shifted on each axis by the difference of two Rnd.Next(10) calls;
    ''' outside that band it is drawn still. For example, the second line (offset 160) jitters when
    ''' Py is 0..160, which puts it at y 160..320. Fonts and brush are created per call and disposed
    ''' at the end.
    ''' </summary>
    Private Sub DrawPtnStaffRoll1_1_1(CanvasWork As Bitmap, Cl_01 As Color)

        Dim Fnt20 As New Font("Geneva", 11, FontStyle.Bold)
        Dim Fnt30 As New Font("Geneva", 12, FontStyle.Bold)

        Dim Sb01 As New SolidBrush(Cl_01)

        If ch_StaffRoll1_1_Py >= 160 And ch_StaffRoll1_1_Py <= 320 Then
            Dim Pt001v As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + Rnd.Next(10) - Rnd.Next(10))
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("STAFF ROLL", Fnt20, Sb01, Pt001v)
            Canvas.Dispose()
        Else
            Dim Pt001v As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py)
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("STAFF ROLL", Fnt20, Sb01, Pt001v)
            Canvas.Dispose()
        End If
        ' Each following block repeats the pattern with its offset raised by 160 and its Py band
        ' lowered by 160, so on screen the band stays 160–320. Neighbouring bands share end
        ' points, so at Py = 0 both the second and third lines jitter.
        If ch_StaffRoll1_1_Py >= 0 And ch_StaffRoll1_1_Py <= 160 Then
            Dim Pt002v As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 160 + Rnd.Next(10) - Rnd.Next(10))
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("Programing   J. Sample", Fnt20, Sb01, Pt002v)
            Canvas.Dispose()
        Else
            Dim Pt002v As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 160)
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("Programing   J. Sample", Fnt20, Sb01, Pt002v)
            Canvas.Dispose()
        End If
        If ch_StaffRoll1_1_Py >= -160 And ch_StaffRoll1_1_Py <= 0 Then
            Dim Pt003v As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 320 + Rnd.Next(10) - Rnd.Next(10))
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("CG   Jiro Sample", Fnt20, Sb01, Pt003v)
            Canvas.Dispose()
        Else
            Dim Pt003v As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 320)
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("CG   Jiro Sample", Fnt20, Sb01, Pt003v)
            Canvas.Dispose()
        End If
        If ch_StaffRoll1_1_Py >= -320 And ch_StaffRoll1_1_Py <= -160 Then
            Dim Pt004v As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 480 + Rnd.Next(10) - Rnd.Next(10))
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("BGM  Example Composer", Fnt20, Sb01, Pt004v)
            Canvas.Dispose()
        Else
            Dim Pt004v As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 480)
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("BGM  Example Composer", Fnt20, Sb01, Pt004v)
            Canvas.Dispose()
        End If
        If ch_StaffRoll1_1_Py >= -480 And ch_StaffRoll1_1_Py <= -320 Then
            Dim Pt005v As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 640 + Rnd.Next(10) - Rnd.Next(10))
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("Produce  Example Producer", Fnt20, Sb01, Pt005v)
            Canvas.Dispose()
        Else
            Dim Pt005v As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 640)
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("Produce  Example Producer", Fnt20, Sb01, Pt005v)
            Canvas.Dispose()
        End If
        If ch_StaffRoll1_1_Py >= -640 And ch_StaffRoll1_1_Py <= -480 Then
            Dim Pt006v As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 800 + Rnd.Next(10) - Rnd.Next(10))
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("Text  Example Writer", Fnt20, Sb01, Pt006v)
            Canvas.Dispose()
        Else
            Dim Pt006v As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 800)
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("Text  Example Writer", Fnt20, Sb01, Pt006v)
            Canvas.Dispose()
        End If
        If ch_StaffRoll1_1_Py >= -800 And ch_StaffRoll1_1_Py <= -640 Then
            Dim Pt007v As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 960 + Rnd.Next(10) - Rnd.Next(10))
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("Test Play   Example Tester", Fnt20, Sb01, Pt007v)
            Canvas.Dispose()
        Else
            Dim Pt007v As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 960)
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("Test Play   Example Tester", Fnt20, Sb01, Pt007v)
            Canvas.Dispose()
        End If
        If ch_StaffRoll1_1_Py >= -960 And ch_StaffRoll1_1_Py <= -800 Then
            Dim Pt008v As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1120 + Rnd.Next(10) - Rnd.Next(10))
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("Hp  BLUEFINCH HOME", Fnt20, Sb01, Pt008v)
            Canvas.Dispose()
        Else
            Dim Pt008v As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1120)
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("Hp  BLUEFINCH HOME", Fnt20, Sb01, Pt008v)
            Canvas.Dispose()
        End If
        If ch_StaffRoll1_1_Py >= -1120 And ch_StaffRoll1_1_Py <= -960 Then
            Dim Pt009v As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1280 + Rnd.Next(10) - Rnd.Next(10))
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("Hp  BLUEFINCH SHOOTERS", Fnt20, Sb01, Pt009v)
            Canvas.Dispose()
        Else
            Dim Pt009v As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1280)
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("Hp  BLUEFINCH SHOOTERS", Fnt20, Sb01, Pt009v)
            Canvas.Dispose()
        End If
        If ch_StaffRoll1_1_Py >= -1280 And ch_StaffRoll1_1_Py <= -1120 Then
            Dim Pt010v As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1440 + Rnd.Next(10) - Rnd.Next(10))
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("Hp  BLUEFINCH MUSIC", Fnt20, Sb01, Pt010v)
            Canvas.Dispose()
        Else
            Dim Pt010v As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1440)
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("Hp  BLUEFINCH MUSIC", Fnt20, Sb01, Pt010v)
            Canvas.Dispose()
        End If
        If ch_StaffRoll1_1_Py >= -1440 And ch_StaffRoll1_1_Py <= -1280 Then
            Dim Pt011v As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1600 + Rnd.Next(10) - Rnd.Next(10))
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("Blog  BLUEFINCH JOURNAL", Fnt20, Sb01, Pt011v)
            Canvas.Dispose()
        Else
            Dim Pt011v As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1600)
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("Blog  BLUEFINCH JOURNAL", Fnt20, Sb01, Pt011v)
            Canvas.Dispose()
        End If
        If ch_StaffRoll1_1_Py >= -1600 And ch_StaffRoll1_1_Py <= -1440 Then
            Dim Pt012v As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1760 + Rnd.Next(10) - Rnd.Next(10))
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("Ci-en  BLUEFINCH", Fnt20, Sb01, Pt012v)
            Canvas.Dispose()
        Else
            Dim Pt012v As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1760)
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("Ci-en  BLUEFINCH", Fnt20, Sb01, Pt012v)
            Canvas.Dispose()
        End If
        If ch_StaffRoll1_1_Py >= -1760 And ch_StaffRoll1_1_Py <= -1600 Then
            Dim Pt013v As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1920 + Rnd.Next(10) - Rnd.Next(10))
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("(c)2026  BLUEFINCH", Fnt20, Sb01, Pt013v)
            Canvas.Dispose()
        Else
            Dim Pt013v As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1920)
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawString("(c)2026  BLUEFINCH", Fnt20, Sb01, Pt013v)
            Canvas.Dispose()
        End If
        Fnt20.Dispose()
        Fnt30.Dispose()
        Sb01.Dispose()


    End Sub

    ''' <summary>
    ''' Runs only while m_Back_No is 6. Its frames 2100–3100 overlap the last image pairs and the
    ''' closing text of DisplayText_CdCg01 on the same bitmap.
    ''' </summary>
    Private Sub DrawStaffRoll1_1_1(CanvasWork As Bitmap)

        If m_Back_No = 6 Then

            ' The reset happens only on the exact frame 2099. If that frame is skipped, the roll
            ' starts from whatever Px and Py last held.
            If m_GameTime = 2099 Then
                ' "/" gives a Double, and storing it in an Integer rounds half to even: were B640 271,
                ' it would give 135.5, stored as 136. Py starts 100 below B720, so the first line enters
                ' from below.
                ch_StaffRoll1_1_Px = ((B640) / 2) - 250 + WG
                ch_StaffRoll1_1_Py = B720 + 100
                ch_StaffRoll1_1_Dx = 0
                ch_StaffRoll1_1_Dy = 0
            End If
            ' This covers 1001 frames at 4 px each. Py is drawn from B720 + 100 down to B720 -
            ' 3900, which puts the last line (offset 1920) at B720 - 1980 on the final frame.
            If m_GameTime >= 2100 And m_GameTime <= 3100 Then

                ' The colour follows m_Jiki_No 1–4. Any other value draws nothing, but Py still
                ' moves below, so the roll keeps its timing.
                If m_Jiki_No = 1 Then
                    DrawPtnStaffRoll1_1_1(CanvasWork, Color.Yellow)
                End If
                If m_Jiki_No = 2 Then
                    DrawPtnStaffRoll1_1_1(CanvasWork, Color.OrangeRed)
                End If
                If m_Jiki_No = 3 Then
                    DrawPtnStaffRoll1_1_1(CanvasWork, Color.Cyan)
                End If
                If m_Jiki_No = 4 Then
                    DrawPtnStaffRoll1_1_1(CanvasWork, Color.LightBlue)
                End If

                ' The move comes after drawing, so the first frame draws at the starting Py: frame
                ' 2100 draws at B720 + 100 and frame 2101 at B720 + 96. Px += 0 leaves x fixed.
                ch_StaffRoll1_1_Px += 0
                ch_StaffRoll1_1_Py -= 4

            End If

        End If

    End Sub

    ''' <summary>
    ''' Draws the top-left 360×800 region of Img at its own size, since source and destination
    ''' rectangles match. The base position is x = (B640 - 360)/2 + WG + 200 and y = (B720 - 800)/2
    ''' + 200. Were B640 640, base x would be 140 + WG + 200 = 340 + WG. Unlike the other routines
    ''' here, it does not check m_Back_No.
    ''' </summary>
    Private Sub DisplayPtnLayerImage1_1_1(CanvasWork As Bitmap, Img As Image)

        ' Slides in leftward 3 px per frame from base + 600. At frame 201 it is at base + 600 and
        ' at frame 400 at base + 3, then frame 401 moves it the last 3 px to base.
        If m_GameTime >= 201 And m_GameTime <= 400 Then
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawImage(Img,
                             New Rectangle(New Point(
                             ((B640 - 360) / 2) + WG + 200 + 600 - 3 * (m_GameTime - 201),
                             ((B720 - 800) / 2) + 200),
                             New Size(360, 800)),
                             New Rectangle(New Point(0, 0), New Size(360, 800)),
                             GraphicsUnit.Pixel)
            Canvas.Dispose()
        End If
        ' Held at the base position for 800 frames.
        If m_GameTime >= 401 And m_GameTime <= 1200 Then
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawImage(Img,
                             New Rectangle(New Point(
                             ((B640 - 360) / 2) + WG + 200,
                             ((B720 - 800) / 2) + 200),
                             New Size(360, 800)),
                             New Rectangle(New Point(0, 0), New Size(360, 800)),
                             GraphicsUnit.Pixel)
            Canvas.Dispose()
        End If
        ' Slides left 3 px per frame again and ends at base - 1197 on frame 1600. After that frame
        ' nothing is drawn.
        If m_GameTime >= 1201 And m_GameTime <= 1600 Then
            Dim Canvas = Graphics.FromImage(CanvasWork)
            Canvas.DrawImage(Img,
                             New Rectangle(New Point(
                             ((B640 - 360) / 2) + WG + 200 - 3 * (m_GameTime - 1201),
                             ((B720 - 800) / 2) + 200),
                             New Size(360, 800)),
                             New Rectangle(New Point(0, 0), New Size(360, 800)),
                             GraphicsUnit.Pixel)
            Canvas.Dispose()
        End If

    End Sub

End Class
