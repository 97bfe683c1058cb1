' Draws the game's on-screen layers onto a Bitmap passed in by the caller: the gauge block, the
' remaining-lives row, the four players' scores and the selection screen. m_GameTime splits the
' work into phases: the selection screen draws only while it is between -200 and 200, and the
' gauge, lives and score routines draw only from 201 on. m_Jiki_No (1 to 4) picks the colour, the
' icon column and the cursor position. S_WG shifts the HUD sideways; within this file only
' DisplayScore1_1_1 sets it, from m_Screen_No. Each routine opens and disposes its own Graphics,
' so none holds the bitmap between calls, and where drawings overlap the later call paints over
' the earlier one.
Option Explicit On
Imports System
Imports System.Media
Imports System.Drawing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '*** 1.定数の宣言 ********************************************************************

    '*** 2.構造体の宣言 *******************************************************************

    '*** 3.プロ｀タイプ宣言 *******************************************************************

    '*** 4.モジュール変数の宣言 ***************************************************************

    '*** 5.プロシージャの宣言  ※VB.NET版では位置の宣言も一緒に入れる(2010.07.01) **********
    Private Sub Display_Ptn_Gage1_1_1(ByVal CanvasWork As Bitmap, ByVal Cl1 As Color)
        ' Draws the whole gauge block in one colour Cl1: a ring dial with a needle, the life bar,
        ' the game-time bar and the shot and explosion bars near the bottom edge. It only reads
        ' game state and changes nothing, so Display_Gage1_1_1 can call it once per frame.
        Dim PosY1 As Integer
        ' Shifts the whole top gauge block down 30 px, and 450 px more after F4 (m_Gage_Y).
        PosY1 = 30 + m_Gage_Y
        Dim G As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
        Dim P1 As Pen = New Pen(Cl1, 2)
        ' All three circles share one centre at (70 + S_WG, 80 + PosY1). Their radii are 55, 50
        ' and 40 px, and the innermost one is drawn with a 10 px pen.
        G.DrawEllipse(P1, 15 + S_WG, 25 + PosY1, 110, 110)
        G.DrawEllipse(P1, 20 + S_WG, 30 + PosY1, 100, 100)
        Dim P2 As Pen = New Pen(Cl1, 10)
        G.DrawEllipse(P2, 30 + S_WG, 40 + PosY1, 80, 80)
        ' The needle runs 50 px from the dial centre. Its angle in radians is PI * (1.5 + 3.6 *
        ' count / 180), which starts at 1.5 PI, pointing straight up because screen Y runs
        ' downward, and turns 3.6 degrees clockwise per count, so 100 counts make one full turn.
        ' Example: count 25 gives 2 PI, with cos 1 and sin 0, so the tip lands at (120 + S_WG, 80
        ' + PosY1), pointing right.
        G.DrawLine(P1, 70 + S_WG, 80 + PosY1, CInt(70 + S_WG + (50 * Math.Cos(Math.PI * (1.5 + (3.6 * ch_Jiki1_1_BonBon_Cnt) / 180)))), CInt(80 + PosY1 + (50 * Math.Sin(Math.PI * (1.5 + (3.6 * ch_Jiki1_1_BonBon_Cnt) / 180)))))
        Dim F5 As Font = New Font("Geneva", 12, FontStyle.Bold)
        Dim VCl1 As SolidBrush = New SolidBrush(Cl1)
        Dim Point1 As PointF = (New Point(130 + S_WG, 50 + PosY1))
        G.DrawString("JIKI LIFE", F5, VCl1, Point1)
        Dim P9 As Pen = New Pen(System.Drawing.Color.DarkOrange, 16)
        ' The dark orange track is 120 px long, from x 130 to 250. The coloured bar drawn over it
        ' stays inside that span, so any orange still showing is the part of the track the bar
        ' does not cover.
        G.DrawLine(P9, 130 + S_WG, 80 + PosY1, 130 + S_WG + 120, 80 + PosY1)
        Dim PN As Pen = New Pen(Cl1, 16)
        ' From 0 to 100 the bar shrinks by 1.2 px per count: 0 gives the full 120 px and 100 gives
        ' 0 px. Outside 0 to 200 neither line runs, so only the orange track shows.
        If ch_Jiki1_1_BonBon_Cnt >= 0 And ch_Jiki1_1_BonBon_Cnt <= 100 Then G.DrawLine(PN, 130 + S_WG, 80 + PosY1, CInt(130 + S_WG + 120 - 1.2 * ch_Jiki1_1_BonBon_Cnt), 80 + PosY1)
        ' From 101 to 200 the bar grows again from the left: 101 gives 0 px, and 200 gives 1.2 *
        ' 99 = 118.8 px, which CInt rounds to end at x 249 + S_WG.
        If ch_Jiki1_1_BonBon_Cnt >= 101 And ch_Jiki1_1_BonBon_Cnt <= 200 Then G.DrawLine(PN, 130 + S_WG, 80 + PosY1, CInt(130 + S_WG + 1.2 * (ch_Jiki1_1_BonBon_Cnt - 101)), 80 + PosY1)

        Dim F6 As Font = New Font("Geneva", 12, FontStyle.Bold)
        Dim VCl3 As SolidBrush = New SolidBrush(Cl1)
        Dim Point3 As PointF = (New Point(330 + S_WG, 50 + PosY1))
        G.DrawString("GAME TIME", F6, VCl3, Point3)
        Dim P13 As Pen = New Pen(System.Drawing.Color.Blue, 12)
        ' The blue track starts 10 px left of the bar's start, at x 320, and ends at x 530.
        G.DrawLine(P13, 320 + S_WG, 80 + PosY1, 330 + S_WG + 200, 80 + PosY1)
        Dim P6 As Pen = New Pen(Cl1, 4)
        ' The bar grows 0.03 px per unit of m_GameTime with no upper clamp. Example: at 1000 it is
        ' 30 px long, and at about 6667 it reaches the end of the blue track at x 530.
        G.DrawLine(P6, 330 + S_WG, 80 + PosY1, CInt(330 + S_WG + 0.03 * m_GameTime), 80 + PosY1)

        Dim F7 As Font = New Font("Geneva", 10, FontStyle.Bold)
        Dim VCl4 As SolidBrush = New SolidBrush(Cl1)
        Dim Point4 As PointF = (New Point(330 + S_WG, 90 + PosY1))
        G.DrawString("PROCESS", F7, VCl4, Point4)

        Dim F8 As Font = New Font("Geneva", 10, FontStyle.Bold)
        Dim VCl5 As SolidBrush = New SolidBrush(Cl1)
        ' These labels and bars are placed relative to B720, 70 and 40 px above it, rather than at
        ' fixed rows.
        Dim Point5 As PointF = (New Point(20 + S_WG, B720 - 70))
        ' Str puts a leading space before a non-negative number, so the text reads "SHOT :  12"
        ' with two spaces.
        G.DrawString("SHOT : " & Str(ch_Jiki1_1_Shot1_1_Py_St), F8, VCl5, Point5)
        Dim P14 As Pen = New Pen(Cl1, 16)
        ' The shot bar is a rise and fall over 0 to 60: from 0 to 30 it grows 6 px per step, so 30
        ' gives 180 px.
        If ch_Jiki1_1_Shot1_1_Py_St >= 0 And ch_Jiki1_1_Shot1_1_Py_St <= 30 Then G.DrawLine(P14, 20 + S_WG, B720 - 40, 20 + S_WG + 6 * ch_Jiki1_1_Shot1_1_Py_St, B720 - 40)
        ' From 31 to 60 it shrinks back from 180 px: 31 gives 180 px, and 60 gives 180 - 6 * 29 =
        ' 6 px. Values outside 0 to 60 draw no bar.
        If ch_Jiki1_1_Shot1_1_Py_St >= 31 And ch_Jiki1_1_Shot1_1_Py_St <= 60 Then G.DrawLine(P14, 20 + S_WG, B720 - 40, (20 + S_WG + 180 - 6 * (ch_Jiki1_1_Shot1_1_Py_St - 31)), B720 - 40)

        Dim F10 As Font = New Font("Geneva", 12, FontStyle.Bold)
        Dim VCl10 As SolidBrush = New SolidBrush(Cl1)
        Dim Point10 As PointF = (New Point(420 + S_WG, B720 - 70))
        Dim P20 As Pen = New Pen(Cl1, 16)
        ' Every element of ch_Teki1_1_BonBon_Cnt, 65 in all from index 0 to 64, is drawn onto the
        ' same row from the same start point in the same colour. The visible bar is therefore the
        ' longest of them, and the label is redrawn at the same point on each pass.
        For ch_Teki1_1_I As Integer = 0 To 64
            G.DrawString("BAKUHATU", F10, VCl10, Point10)
            ' From 0 to 10 the bar grows 18 px per step: 10 gives 180 px. From 11 to 20 the next
            ' line shrinks it from 180 px, where 11 gives 180 and 20 gives 18. Counts outside 0 to
            ' 20 add nothing.
            If ch_Teki1_1_BonBon_Cnt(ch_Teki1_1_I) >= 0 And ch_Teki1_1_BonBon_Cnt(ch_Teki1_1_I) <= 10 Then G.DrawLine(P20, 420 + S_WG, B720 - 40, 420 + S_WG + 18 * ch_Teki1_1_BonBon_Cnt(ch_Teki1_1_I), B720 - 40)
            If ch_Teki1_1_BonBon_Cnt(ch_Teki1_1_I) >= 11 And ch_Teki1_1_BonBon_Cnt(ch_Teki1_1_I) <= 20 Then G.DrawLine(P20, 420 + S_WG, B720 - 40, (420 + S_WG + 180 - 18 * (ch_Teki1_1_BonBon_Cnt(ch_Teki1_1_I) - 11)), B720 - 40)
        Next ch_Teki1_1_I
        ' Every pen, font and brush created above is released here, after all drawing is done, and
        ' the Graphics is released last.
        P1.Dispose() : P2.Dispose() : P9.Dispose() : PN.Dispose() : P13.Dispose() : P6.Dispose() : P14.Dispose() : P20.Dispose()
        F5.Dispose() : F6.Dispose() : F7.Dispose() : F8.Dispose() : F10.Dispose()
        VCl1.Dispose() : VCl3.Dispose() : VCl4.Dispose() : VCl5.Dispose() : VCl10.Dispose()
        G.Dispose()

    End Sub

    Private Sub Display_Gage1_1_1(ByVal CanvasWork As Bitmap)
        ' Both gates must pass. m_Gage_On must equal exactly 1, and the game time must have passed
        ' 200, the last tick of the selection screen drawn by DisplayJikiSelect1_1_1.
        If m_Gage_On <> 1 Then Exit Sub
        If m_GameTime < 201 Then Exit Sub

        ' The palette is Yellow, OrangeRed, Cyan and LightBlue for m_Jiki_No 1 to 4, the same one
        ' DisplayScore1_1_1 uses for the 1P to 4P columns. Any other m_Jiki_No draws no gauge at
        ' all.
        If m_Jiki_No = 1 Then Display_Ptn_Gage1_1_1(CanvasWork, Color.Yellow)
        If m_Jiki_No = 2 Then Display_Ptn_Gage1_1_1(CanvasWork, Color.OrangeRed)
        If m_Jiki_No = 3 Then Display_Ptn_Gage1_1_1(CanvasWork, Color.Cyan)
        If m_Jiki_No = 4 Then Display_Ptn_Gage1_1_1(CanvasWork, Color.LightBlue)
    End Sub

    ''' <summary>
    ''' Writes the remaining-lives count as text, "JIKI SUU : ▲ * n", at (52 + S_WG, 41) in the
    ''' current player's colour. DisplayJikiSuu1_1_1 calls it only for counts from 7 to 200, where
    ''' icons would not fit, and an m_Jiki_No outside 1 to 4 draws nothing.
    ''' </summary>
    Private Sub Display_Ptn_JikiSuu1_1_1(ByVal CanvasWork As Bitmap)
        If m_Jiki_No = 1 Then
            Dim F1 As Font = New Font("Geneva", 6, FontStyle.Bold)
            Dim VCl1 As SolidBrush = New SolidBrush(Color.Yellow)
            Dim Point1 As PointF = (New Point(52 + S_WG, 41))
            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                gCanvas.DrawString("JIKI SUU : ▲ * " & Str(m_Jiki_Suu), F1, VCl1, Point1)
            End Using
            F1.Dispose() : VCl1.Dispose()
        End If
        If m_Jiki_No = 2 Then
            Dim F1 As Font = New Font("Geneva", 6, FontStyle.Bold)
            Dim VCl1 As SolidBrush = New SolidBrush(Color.OrangeRed)
            Dim Point1 As PointF = (New Point(52 + S_WG, 41))
            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                gCanvas.DrawString("JIKI SUU : ▲ * " & Str(m_Jiki_Suu), F1, VCl1, Point1)
            End Using
            F1.Dispose() : VCl1.Dispose()
        End If
        If m_Jiki_No = 3 Then
            Dim F1 As Font = New Font("Geneva", 6, FontStyle.Bold)
            Dim VCl1 As SolidBrush = New SolidBrush(Color.Cyan)
            Dim Point1 As PointF = (New Point(52 + S_WG, 41))
            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                gCanvas.DrawString("JIKI SUU : ▲ * " & Str(m_Jiki_Suu), F1, VCl1, Point1)
            End Using
            F1.Dispose() : VCl1.Dispose()
        End If
        If m_Jiki_No = 4 Then
            Dim F1 As Font = New Font("Geneva", 6, FontStyle.Bold)
            Dim VCl1 As SolidBrush = New SolidBrush(Color.LightBlue)
            Dim Point1 As PointF = (New Point(52 + S_WG, 41))
            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                gCanvas.DrawString("JIKI SUU : ▲ * " & Str(m_Jiki_Suu), F1, VCl1, Point1)
            End Using
            F1.Dispose() : VCl1.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Shows the remaining lives in one of two styles. Counts from 1 to 6 draw one 16x16 icon per
    ''' life, and counts from 7 to 200 write the number through Display_Ptn_JikiSuu1_1_1. The gates
    ''' are m_Jiki_Suu_Gage_On = 1, m_Back_No from 1 to 6 and game time from 201 on.
    ''' </summary>
    Private Sub DisplayJikiSuu1_1_1(ByVal CanvasWork As Bitmap)
        If m_Jiki_Suu_Gage_On <> 1 Then Exit Sub

        If m_Back_No >= 1 And m_Back_No <= 6 Then

            If m_GameTime < 201 Then Exit Sub
            ' A count above 200 or below 0 matches no branch here or in the label block below, so
            ' nothing at all is drawn.
            If m_Jiki_Suu >= 7 And m_Jiki_Suu <= 200 Then Display_Ptn_JikiSuu1_1_1(CanvasWork)
            ' The icons run left to right 20 px apart from x 100 + S_WG, one per life. Six lives
            ' fill x 100 to 200, and each lower count drops the rightmost icon.
            If m_Jiki_Suu = 6 Then
                Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                    ' The source rectangle picks column m_Jiki_No - 1 of the strip of 16 px icons
                    ' in PicJikiSuu1234. Example: m_Jiki_No 3 reads pixels 32 to 47.
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(100 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(120 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(140 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(160 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(180 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(200 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                End Using
            End If
            If m_Jiki_Suu = 5 Then
                Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(100 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(120 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(140 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(160 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(180 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                End Using
            End If
            If m_Jiki_Suu = 4 Then
                Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(100 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(120 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(140 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(160 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                End Using
            End If
            If m_Jiki_Suu = 3 Then
                Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(100 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(120 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(140 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                End Using
            End If
            If m_Jiki_Suu = 2 Then
                Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(100 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(120 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                End Using
            End If
            If m_Jiki_Suu = 1 Then
                Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                    gCanvas.DrawImage(PicJikiSuu1234.Image, New Rectangle(New Point(100 + S_WG, 41), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                End Using
            End If


            ' The short "JIKI SUU : " label goes with the icon style, for counts 0 to 6, and sits
            ' where the longer text would start. A count of 0 therefore shows only the label with
            ' no icons.
            If m_Jiki_No = 1 Then
                Dim F1 As Font = New Font("Geneva", 6, FontStyle.Bold)
                Dim VCl1 As SolidBrush = New SolidBrush(Color.Yellow)
                Dim Point1 As PointF = (New Point(52 + S_WG, 41))
                Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                    If m_Jiki_Suu >= 0 And m_Jiki_Suu <= 6 Then gCanvas.DrawString("JIKI SUU : ", F1, VCl1, Point1)
                End Using
                F1.Dispose() : VCl1.Dispose()

            End If
            If m_Jiki_No = 2 Then
                Dim F1 As Font = New Font("Geneva", 6, FontStyle.Bold)
                Dim VCl1 As SolidBrush = New SolidBrush(Color.OrangeRed)
                Dim Point1 As PointF = (New Point(52 + S_WG, 41))
                Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                    If m_Jiki_Suu >= 0 And m_Jiki_Suu <= 6 Then gCanvas.DrawString("JIKI SUU : ", F1, VCl1, Point1)
                End Using
                F1.Dispose() : VCl1.Dispose()
            End If
            If m_Jiki_No = 3 Then
                Dim F1 As Font = New Font("Geneva", 6, FontStyle.Bold)
                Dim VCl1 As SolidBrush = New SolidBrush(Color.Cyan)
                Dim Point1 As PointF = (New Point(52 + S_WG, 41))
                Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                    If m_Jiki_Suu >= 0 And m_Jiki_Suu <= 6 Then gCanvas.DrawString("JIKI SUU : ", F1, VCl1, Point1)
                End Using
                F1.Dispose() : VCl1.Dispose()
            End If
            If m_Jiki_No = 4 Then
                Dim F1 As Font = New Font("Geneva", 6, FontStyle.Bold)
                Dim VCl1 As SolidBrush = New SolidBrush(Color.LightBlue)
                Dim Point1 As PointF = (New Point(52 + S_WG, 41))
                Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                    If m_Jiki_Suu >= 0 And m_Jiki_Suu <= 6 Then gCanvas.DrawString("JIKI SUU : ", F1, VCl1, Point1)
                End Using
                F1.Dispose() : VCl1.Dispose()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Writes the score and high score of players 1 to 4 in four columns 100 px apart, starting at
    ''' x 52 + S_WG, with scores on row y 13 and high scores on row y 22. It also sets the HUD's
    ''' sideways offset S_WG, which the gauge and lives routines read.
    ''' </summary>
    Private Sub DisplayScore1_1_1(ByVal CanvasWork As Bitmap)

        ' S_WG is set before any gate, so it is updated on every call even when scores are hidden
        ' or the game time is still under 201. An m_Screen_No other than 0 or 1 leaves S_WG
        ' unchanged.
        If m_Screen_No = 0 Then
            S_WG = 320
        End If
        If m_Screen_No = 1 Then
            S_WG = 0
        End If

        If m_Score_On <> 1 Then Exit Sub

        If m_Back_No >= 1 And m_Back_No <= 6 Then

            If m_GameTime < 201 Then Exit Sub
            ' Each column uses its player's colour, matching the palette in Display_Gage1_1_1: 1P
            ' yellow at offset 0, 2P orange-red at +100, 3P cyan at +200, 4P light blue at +300.
            Dim F1 As Font = New Font("Geneva", 6, FontStyle.Bold)
            Dim VCl1 As SolidBrush = New SolidBrush(Color.Yellow)
            Dim Point1 As PointF = (New Point(52 + S_WG, 13))
            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                gCanvas.DrawString("1P SCORE : " & Str(m_Score_p1), F1, VCl1, Point1)
            End Using
            Dim VCl2 As SolidBrush = New SolidBrush(Color.Yellow)
            Dim Point2 As PointF = (New Point(52 + S_WG, 22))
            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                gCanvas.DrawString("1P HISCORE : " & Str(m_HiScore_p1), F1, VCl2, Point2)
            End Using
            Dim F2 As Font = New Font("Geneva", 6, FontStyle.Bold)
            Dim VCl3 As SolidBrush = New SolidBrush(Color.OrangeRed)
            Dim Point3 As PointF = (New Point(52 + S_WG + 100, 13))
            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                gCanvas.DrawString("2P SCORE : " & Str(m_Score_p2), F2, VCl3, Point3)
            End Using
            Dim VCl4 As SolidBrush = New SolidBrush(Color.OrangeRed)
            Dim Point4 As PointF = (New Point(52 + S_WG + 100, 22))
            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                gCanvas.DrawString("2P HISCORE : " & Str(m_HiScore_p2), F2, VCl4, Point4)
            End Using
            Dim F3 As Font = New Font("Geneva", 6, FontStyle.Bold)
            Dim VCl5 As SolidBrush = New SolidBrush(Color.Cyan)
            Dim Point5 As PointF = (New Point(52 + S_WG + 200, 13))
            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                gCanvas.DrawString("3P SCORE : " & Str(m_Score_p3), F3, VCl5, Point5)
            End Using
            Dim VCl6 As SolidBrush = New SolidBrush(Color.Cyan)
            Dim Point6 As PointF = (New Point(52 + S_WG + 200, 22))
            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                gCanvas.DrawString("3P HISCORE : " & Str(m_HiScore_p3), F3, VCl6, Point6)
            End Using
            Dim F4 As Font = New Font("Geneva", 6, FontStyle.Bold)
            Dim VCl7 As SolidBrush = New SolidBrush(Color.LightBlue)
            Dim Point7 As PointF = (New Point(52 + S_WG + 300, 13))
            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                gCanvas.DrawString("4P SCORE : " & Str(m_Score_p4), F4, VCl7, Point7)
            End Using
            Dim VCl8 As SolidBrush = New SolidBrush(Color.LightBlue)
            Dim Point8 As PointF = (New Point(52 + S_WG + 300, 22))
            Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                gCanvas.DrawString("4P HISCORE : " & Str(m_HiScore_p4), F4, VCl8, Point8)
            End Using
            ' Fonts and brushes are only created once both gates have passed, so they are released
            ' inside the same branch.
            F1.Dispose() : F2.Dispose() : F3.Dispose() : F4.Dispose()
            VCl1.Dispose() : VCl2.Dispose() : VCl3.Dispose() : VCl4.Dispose() : VCl5.Dispose() : VCl6.Dispose() : VCl7.Dispose() : VCl8.Dispose()

        End If
    End Sub

    ''' <summary>
    ''' Animates the selection screen over game time -200 to 200. It zooms in from 1 to 20, holds at
    ''' full size with a cursor from 21 to 180, and shrinks from 181 to 200. Positions use WG rather
    ''' than S_WG, so this screen does not follow the HUD offset.
    ''' </summary>
    Private Sub DisplayJikiSelect1_1_1(ByVal CanvasWork As Bitmap)
        If m_GameTime >= -200 And m_GameTime <= 200 Then
            ' The image grows around the point (WG + 320, 360), 32 px wider and 36 px taller per
            ' tick. Example: tick 1 has size 0, and tick 20 gives a 608 x 684 image at (WG + 16,
            ' 18).
            If m_GameTime >= 1 And m_GameTime <= 20 Then
                Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                    gCanvas.DrawImage(PicJikiSelect00.Image, WG + 320 - (16 * (m_GameTime - 1)), 360 - (18 * (m_GameTime - 1)), (32 * (m_GameTime - 1)), (36 * (m_GameTime - 1)))
                End Using
            End If
            ' From 21 to 180 the image is stretched to the full B640 x B720 area at (WG, 0).
            If m_GameTime >= 21 And m_GameTime <= 180 Then
                Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                    gCanvas.DrawImage(PicJikiSelect00.Image, WG, 0, B640, B720)
                End Using
            End If
            ' With k = tick - 181, the left and top edges move in by 32k and 18k while the width
            ' and height lose 64k and 36k. Example: k = 5 gives (WG + 160, 90) with size B640 -
            ' 320 by B720 - 180.
            If m_GameTime >= 181 And m_GameTime <= 200 Then
                Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                    gCanvas.DrawImage(PicJikiSelect00.Image, WG + (32 * (m_GameTime - 181)), (18 * (m_GameTime - 181)), B640 - (64 * (m_GameTime - 181)), B720 - (36 * (m_GameTime - 181)))
                End Using
            End If

            ' The cursor is drawn only during the full-size phase; its positions are fixed offsets
            ' from WG and do not scale with B640 or B720.
            If m_GameTime >= 21 And m_GameTime <= 180 Then
                ' Each m_Jiki_No from 1 to 4 has its own fixed 60x25 cursor spot. Any other value
                ' draws no cursor.
                If m_Jiki_No = 1 Then
                    Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        gCanvas.DrawImage(PicJikiSelect01.Image, WG + 166, 434, 60, 25)
                    End Using
                End If
                If m_Jiki_No = 2 Then
                    Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        gCanvas.DrawImage(PicJikiSelect01.Image, WG + 339, 465, 60, 25)
                    End Using
                End If
                If m_Jiki_No = 3 Then
                    Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        gCanvas.DrawImage(PicJikiSelect01.Image, WG + 243, 600, 60, 25)
                    End Using
                End If
                If m_Jiki_No = 4 Then
                    Using gCanvas As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        gCanvas.DrawImage(PicJikiSelect01.Image, WG + 422, 659, 60, 25)
                    End Using
                End If
            End If
            ' This call runs on every tick inside the -200 to 200 window, including 0 and negative
            ' ticks, when none of the selection images above are drawn.
            Call Draw_Text_2dCg1_1_2(CanvasWork, PicText_GoodLuck_1_1.Image, -260, 1)
        End If
    End Sub

End Class
