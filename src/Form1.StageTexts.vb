' Draws timed caption images and text onto a frame bitmap: a stage-number tile, one-off caption
' images keyed to background numbers 1 to 6, and, on background 6 only, a two-column score list
' followed by a long run of caption images. Each routine reads m_GameTime and m_Back_No and paints
' straight onto the CanvasWork bitmap it is given, so it has to be called every frame with the
' current time. Nothing is kept between calls except m_Score, which the ranking overwrites. Most
' captions go through Draw_Text_2dCg1_1_1, which plays a 200-frame spin-in, hold and spin-out
' starting one frame after the offset passed to it. WG shifts every horizontal position.
Option Strict Off
Option Explicit On

Imports System.Math
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Everything below runs only while m_GameTime is between 200 and 5800. Inside that span the
    ''' list text is shown up to frame 720, and ten caption images follow at fixed offsets.
    ''' </summary>
    Private Sub DrawScoreRanking1_1_1(ByVal CanvasWork As Bitmap)
        If m_Back_No = 6 Then '面６
            If m_GameTime >= 200 And m_GameTime <= 5800 Then
                ' Exactly one of the four layer images is drawn, chosen by m_Jiki_No; any other
                ' value draws none of them.
                If m_Jiki_No = 1 Then DisplayPtnLayerImage1_1_1(CanvasWork, Me.PicLayerCg14_01.Image)
                If m_Jiki_No = 2 Then DisplayPtnLayerImage1_1_1(CanvasWork, Me.PicLayerCg14_02.Image)
                If m_Jiki_No = 3 Then DisplayPtnLayerImage1_1_1(CanvasWork, Me.PicLayerCg14_03.Image)
                If m_Jiki_No = 4 Then DisplayPtnLayerImage1_1_1(CanvasWork, Me.PicLayerCg14_04.Image)

                ' m_Score is overwritten from the chosen player's score on every call. If
                ' m_Jiki_No is outside 1 to 4, m_Score keeps whatever value it already held, and
                ' the rows below are built from that.
                If m_Jiki_No = 1 Then m_Score = m_Score_p1
                If m_Jiki_No = 2 Then m_Score = m_Score_p2
                If m_Jiki_No = 3 Then m_Score = m_Score_p3
                If m_Jiki_No = 4 Then m_Score = m_Score_p4


                ' Sa1 pulls every end frame 400 frames earlier and VECDIST_SC shifts every start
                ' and end frame. With these values the title is visible from frame 221 to 720.
                Dim Sa1 As Integer = 400
                Dim VECDIST_SC As Integer = 0
                Dim LEFT_KEI As Integer = 100 + WG
                Dim KEI_TOP As Integer = 60

                Dim fnt_01 As New Font("Geneva", 10, FontStyle.Bold)
                Dim StrBrush_01 As New SolidBrush(Color.Yellow)
                ' The title sits 205 pixels right of WG at y 60. The list rows start 50 pixels
                ' below it.
                Dim StrPos_01 As New Point(LEFT_KEI + 110 - 15, KEI_TOP)
                If m_GameTime >= 221 + VECDIST_SC And m_GameTime <= 1120 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        If m_Jiki_No = 1 Then gCanvas.DrawString("1P SCORE RANKING", fnt_01, StrBrush_01, StrPos_01)
                        If m_Jiki_No = 2 Then gCanvas.DrawString("2P SCORE RANKING", fnt_01, StrBrush_01, StrPos_01)
                        If m_Jiki_No = 3 Then gCanvas.DrawString("3P SCORE RANKING", fnt_01, StrBrush_01, StrPos_01)
                        If m_Jiki_No = 4 Then gCanvas.DrawString("4P SCORE RANKING", fnt_01, StrBrush_01, StrPos_01)
                    End Using
                End If

                Dim fnt_02 As New Font("Geneva", 8, FontStyle.Bold)
                Dim fntLast As New Font("Geneva", 20, FontStyle.Bold)

                Dim StrBrush_02 As New SolidBrush(Color.Yellow)

                ' Row k of the left column sits at x = LEFT_KEI + 20 + 5k and y = 60 + 50k. Each
                ' row therefore steps 5 pixels right, giving a slant; row 12 lands at y 660.
                Dim StrPos_01_01 As New Point(LEFT_KEI + 20 + 5, KEI_TOP + 50)
                Dim StrPos_01_02 As New Point(LEFT_KEI + 20 + 10, KEI_TOP + 50 * 2)
                Dim StrPos_01_03 As New Point(LEFT_KEI + 20 + 15, KEI_TOP + 50 * 3)
                Dim StrPos_01_04 As New Point(LEFT_KEI + 20 + 20, KEI_TOP + 50 * 4)
                Dim StrPos_01_05 As New Point(LEFT_KEI + 20 + 25, KEI_TOP + 50 * 5)
                Dim StrPos_01_06 As New Point(LEFT_KEI + 20 + 30, KEI_TOP + 50 * 6)
                Dim StrPos_01_07 As New Point(LEFT_KEI + 20 + 35, KEI_TOP + 50 * 7)
                Dim StrPos_01_08 As New Point(LEFT_KEI + 20 + 40, KEI_TOP + 50 * 8)
                Dim StrPos_01_09 As New Point(LEFT_KEI + 20 + 45, KEI_TOP + 50 * 9)
                Dim StrPos_01_10 As New Point(LEFT_KEI + 20 + 50, KEI_TOP + 50 * 10)
                Dim StrPos_01_11 As New Point(LEFT_KEI + 20 + 55, KEI_TOP + 50 * 11)
                Dim StrPos_01_12 As New Point(LEFT_KEI + 20 + 60, KEI_TOP + 50 * 12)

                ' The right column repeats the left column's positions 150 pixels further right.
                Dim StrPos_02_01 As New Point(LEFT_KEI + 20 + 5 + 150, KEI_TOP + 50)
                Dim StrPos_02_02 As New Point(LEFT_KEI + 20 + 10 + 150, KEI_TOP + 50 * 2)
                Dim StrPos_02_03 As New Point(LEFT_KEI + 20 + 15 + 150, KEI_TOP + 50 * 3)
                Dim StrPos_02_04 As New Point(LEFT_KEI + 20 + 20 + 150, KEI_TOP + 50 * 4)
                Dim StrPos_02_05 As New Point(LEFT_KEI + 20 + 25 + 150, KEI_TOP + 50 * 5)
                Dim StrPos_02_06 As New Point(LEFT_KEI + 20 + 30 + 150, KEI_TOP + 50 * 6)
                Dim StrPos_02_07 As New Point(LEFT_KEI + 20 + 35 + 150, KEI_TOP + 50 * 7)
                Dim StrPos_02_08 As New Point(LEFT_KEI + 20 + 40 + 150, KEI_TOP + 50 * 8)
                Dim StrPos_02_09 As New Point(LEFT_KEI + 20 + 45 + 150, KEI_TOP + 50 * 9)
                Dim StrPos_02_10 As New Point(LEFT_KEI + 20 + 50 + 150, KEI_TOP + 50 * 10)
                Dim StrPos_02_11 As New Point(LEFT_KEI + 20 + 55 + 150, KEI_TOP + 50 * 11)
                Dim StrPos_02_12 As New Point(LEFT_KEI + 20 + 60 + 150, KEI_TOP + 50 * 12)

                ' Row k appears at frame 221 + 20k and disappears at frame 720 − 10k. Rows reveal
                ' top-down and vanish bottom-up. For example, row 1 shows on frames 241 to 710 and
                ' row 12 only on frames 461 to 600.
                If m_GameTime >= 241 + VECDIST_SC And m_GameTime <= 1110 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        ' Str puts a leading space before a non-negative number, so the text reads
                        ' with two spaces after the colon.
                        gCanvas.DrawString("SC_NO_01 : " + Str(m_Score), fnt_02, StrBrush_02, StrPos_01_01)
                    End Using
                End If
                If m_GameTime >= 261 + VECDIST_SC And m_GameTime <= 1100 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        ' Row k shows m_Score minus 322 × (k − 1). With m_Score = 10000, row 2
                        ' shows 9678 and row 12 shows 6458.
                        gCanvas.DrawString("SC_NO_02 : " + Str(m_Score - 322), fnt_02, StrBrush_02, StrPos_01_02)
                    End Using
                End If
                If m_GameTime >= 281 + VECDIST_SC And m_GameTime <= 1090 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_03 : " + Str(m_Score - 644), fnt_02, StrBrush_02, StrPos_01_03)
                    End Using
                End If
                If m_GameTime >= 301 + VECDIST_SC And m_GameTime <= 1080 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_04 : " + Str(m_Score - 966), fnt_02, StrBrush_02, StrPos_01_04)
                    End Using
                End If
                If m_GameTime >= 321 + VECDIST_SC And m_GameTime <= 1070 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_05 : " + Str(m_Score - 1288), fnt_02, StrBrush_02, StrPos_01_05)
                    End Using
                End If
                If m_GameTime >= 341 + VECDIST_SC And m_GameTime <= 1060 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_06 : " + Str(m_Score - 1610), fnt_02, StrBrush_02, StrPos_01_06)
                    End Using
                End If
                If m_GameTime >= 361 + VECDIST_SC And m_GameTime <= 1050 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_07 : " + Str(m_Score - 1932), fnt_02, StrBrush_02, StrPos_01_07)
                    End Using
                End If
                If m_GameTime >= 381 + VECDIST_SC And m_GameTime <= 1040 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_08 : " + Str(m_Score - 2254), fnt_02, StrBrush_02, StrPos_01_08)
                    End Using
                End If
                If m_GameTime >= 401 + VECDIST_SC And m_GameTime <= 1030 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_09 : " + Str(m_Score - 2576), fnt_02, StrBrush_02, StrPos_01_09)
                    End Using
                End If
                If m_GameTime >= 421 + VECDIST_SC And m_GameTime <= 1020 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_10 : " + Str(m_Score - 2898), fnt_02, StrBrush_02, StrPos_01_10)
                    End Using
                End If
                If m_GameTime >= 441 + VECDIST_SC And m_GameTime <= 1010 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_11 : " + Str(m_Score - 3220), fnt_02, StrBrush_02, StrPos_01_11)
                    End Using
                End If
                If m_GameTime >= 461 + VECDIST_SC And m_GameTime <= 1000 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_12 : " + Str(m_Score - 3542), fnt_02, StrBrush_02, StrPos_01_12)
                    End Using
                End If
                ' The right column uses the same time windows and the same values as the left
                ' column, row for row. Both columns therefore always show identical numbers.
                If m_GameTime >= 241 + VECDIST_SC And m_GameTime <= 1110 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_13 : " + Str(m_Score), fnt_02, StrBrush_02, StrPos_02_01)
                    End Using
                End If
                If m_GameTime >= 261 + VECDIST_SC And m_GameTime <= 1100 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_14 : " + Str(m_Score - 322), fnt_02, StrBrush_02, StrPos_02_02)
                    End Using
                End If
                If m_GameTime >= 281 + VECDIST_SC And m_GameTime <= 1090 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_15 : " + Str(m_Score - 644), fnt_02, StrBrush_02, StrPos_02_03)
                    End Using
                End If
                If m_GameTime >= 301 + VECDIST_SC And m_GameTime <= 1080 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_16 : " + Str(m_Score - 966), fnt_02, StrBrush_02, StrPos_02_04)
                    End Using
                End If
                If m_GameTime >= 321 + VECDIST_SC And m_GameTime <= 1070 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_17 : " + Str(m_Score - 1288), fnt_02, StrBrush_02, StrPos_02_05)
                    End Using
                End If
                If m_GameTime >= 341 + VECDIST_SC And m_GameTime <= 1060 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_18 : " + Str(m_Score - 1610), fnt_02, StrBrush_02, StrPos_02_06)
                    End Using
                End If
                If m_GameTime >= 361 + VECDIST_SC And m_GameTime <= 1050 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_19 : " + Str(m_Score - 1932), fnt_02, StrBrush_02, StrPos_02_07)
                    End Using
                End If
                If m_GameTime >= 381 + VECDIST_SC And m_GameTime <= 1040 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_20 : " + Str(m_Score - 2254), fnt_02, StrBrush_02, StrPos_02_08)
                    End Using
                End If
                If m_GameTime >= 401 + VECDIST_SC And m_GameTime <= 1030 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_21 : " + Str(m_Score - 2576), fnt_02, StrBrush_02, StrPos_02_09)
                    End Using
                End If
                If m_GameTime >= 421 + VECDIST_SC And m_GameTime <= 1020 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_22 : " + Str(m_Score - 2898), fnt_02, StrBrush_02, StrPos_02_10)
                    End Using
                End If
                If m_GameTime >= 441 + VECDIST_SC And m_GameTime <= 1010 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_23 : " + Str(m_Score - 3220), fnt_02, StrBrush_02, StrPos_02_11)
                    End Using
                End If
                If m_GameTime >= 461 + VECDIST_SC And m_GameTime <= 1000 - Sa1 + VECDIST_SC Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawString("SC_NO_24 : " + Str(m_Score - 3542), fnt_02, StrBrush_02, StrPos_02_12)
                    End Using
                End If
                ' The fonts and brushes are disposed only after the last row is drawn; the caption
                ' images below do not use them.
                fnt_01.Dispose() : StrBrush_01.Dispose() : fnt_02.Dispose() : fntLast.Dispose() : StrBrush_02.Dispose()
                'ＥＹＲＯステージ
                Draw_Text_2dCg1_1_1(CanvasWork, Me.PicText_EiroStage_1_1.Image, 300)
                'ＣＧ　ＯＡ
                Draw_Text_2dCg1_1_1(CanvasWork, Me.PicText_CGOA_1_1.Image, 550)
                'オールクリア
                Draw_Text_2dCg1_1_1(CanvasWork, Me.PicText_AllClear_1_1.Image, 900)
                'グッドシューター！
                Draw_Text_2dCg1_1_1(CanvasWork, Me.PicText_GoodShooter_1_1.Image, 1200)
                'シューティングする
                Draw_Text_2dCg1_1_1(CanvasWork, Me.PicText_ThankYou_1_1.Image, 1500)
                ' These two captions have no label above them but follow the same 300-frame
                ' spacing as their neighbours.
                Draw_Text_2dCg1_1_1(CanvasWork, Me.PicText_SRSG_1_1.Image, 1800)
                Draw_Text_2dCg1_1_1(CanvasWork, Me.PicText_SytarixForce_1_1.Image, 2100)
                '敵紹介
                Draw_Text_2dCg1_1_1(CanvasWork, Me.PicText_EnemyRoll_1_1.Image, 2400)
                '魔王来襲
                Draw_Text_2dCg1_1_1(CanvasWork, Me.PicText_FinalEnemy_1_1.Image, 3400)
                'エンドロール
                Draw_Text_2dCg1_1_1(CanvasWork, Me.PicText_EndEnemyRoll_1_1.Image, 5300)
                'ＣＧ　ＣＡ
                Draw_Text_2dCg1_1_1(CanvasWork, Me.PicText_CGCA_1_1.Image, 5550)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Background 3 runs this caption 400 frames earlier than the other backgrounds.
    ''' </summary>
    Private Sub Display_NextStage1_1_1(ByVal CanvasWork As Bitmap)

        If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 5 Or m_Back_No = 6 Then
            ' The caption runs frames 4821 to 5020, so it starts 21 frames after the matching
            ' Display_GameClear1_1_1 caption (4601 to 4800) has finished.
            Draw_Text_2dCg1_1_1(CanvasWork, Me.PicText_NextStage_1_1.Image, 4820) '5000-180
        End If

        If m_Back_No = 3 Then
            ' On background 3 the caption covers frames 4421 to 4620, again just after that
            ' background's clear caption ends at 4400.
            Draw_Text_2dCg1_1_1(CanvasWork, Me.PicText_NextStage_1_1.Image, 4420) '4600-180
        End If
    End Sub
    ''' <summary>
    ''' Gives the same 400-frame earlier timing for background 3 as Display_NextStage1_1_1. The two
    ''' routines' offsets must move together or their captions will overlap.
    ''' </summary>
    Private Sub Display_GameClear1_1_1(ByVal CanvasWork As Bitmap)

        If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 5 Or m_Back_No = 6 Then
            ' Shows on frames 4601 to 4800 for the listed backgrounds.
            Draw_Text_2dCg1_1_1(CanvasWork, Me.PicText_GameClear_1_1.Image, 4600)
        End If

        If m_Back_No = 3 Then
            Draw_Text_2dCg1_1_1(CanvasWork, Me.PicText_GameClear_1_1.Image, 4200)
        End If


    End Sub
    ''' <summary>
    ''' Draws the caption on frames 3021 to 3220.
    ''' </summary>
    Private Sub Display_GameWarning1_1_1(ByVal CanvasWork As Bitmap)

        ' And binds tighter than Or, so this test holds for backgrounds 1 to 5 and not for 6.
        If m_Back_No >= 1 And m_Back_No <= 4 Or m_Back_No = 5 Then
            Draw_Text_2dCg1_1_1(CanvasWork, Me.PicText_Warning_1_1.Image, 3020)
        End If


    End Sub

    ''' <summary>
    ''' The stage-number image is a vertical strip of 240 by 80 tiles. The tile for background n
    ''' starts at y = 80 × (n − 1), so background 3 reads rows 160 to 239. Only backgrounds 1 to 5
    ''' are drawn.
    ''' </summary>
    Private Sub DisplayStageNo1_1_1(ByVal CanvasWork As Bitmap)

        If m_Back_No >= 1 And m_Back_No <= 5 Then
            ' Growing phase. With t = m_GameTime − 461, running 0 to 39, the tile is scaled to 6t
            ' by 2t around (320 + WG, 360). At frame 500 it is 234 by 78, just short of full size.
            If m_GameTime >= 461 And m_GameTime <= 500 Then
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    ' The destination is moved left 3t and up t so that its centre stays on the
                    ' pivot as it widens.
                    gCanvas.DrawImage(Me.PicText_StageNo_1_1.Image, New Rectangle(New Point(320 + WG - 3 * (m_GameTime - 461), 360 - (m_GameTime - 461)), New Size(6 * (m_GameTime - 461), 2 * (m_GameTime - 461))), New Rectangle(New Point(0, 80 * (m_Back_No - 1)), New Size(240, 80)), GraphicsUnit.Pixel)
                End Using
            End If
            If m_GameTime >= 501 And m_GameTime <= 570 Then
                ' The held frame is centred on the B640 by B720 area, not on the fixed (320+WG,
                ' 360) point used while growing and shrinking.
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    gCanvas.DrawImage(Me.PicText_StageNo_1_1.Image, New Rectangle(New Point(CInt((B640 - 240) / 2 + WG), CInt((B720 - 80) / 2)), New Size(240, 80)), New Rectangle(New Point(0, 80 * (m_Back_No - 1)), New Size(240, 80)), GraphicsUnit.Pixel)
                End Using
            End If
            ' Shrinking phase. With u = m_GameTime − 571, the rectangle starts from the held
            ' position and loses 6u in width and 2u in height. At frame 610 it is 6 by 2.
            If m_GameTime >= 571 And m_GameTime <= 610 Then
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                    ' Adding 3u and u to the corner keeps the shrinking tile centred on the held
                    ' frame's centre.
                    gCanvas.DrawImage(Me.PicText_StageNo_1_1.Image, New Rectangle(New Point(CInt((B640 - 240) / 2 + WG + 3 * (m_GameTime - 571)), CInt((B720 - 80) / 2 + (m_GameTime - 571))), New Size(240 - 6 * (m_GameTime - 571), 80 - 2 * (m_GameTime - 571))), New Rectangle(New Point(0, 80 * (m_Back_No - 1)), New Size(240, 80)), GraphicsUnit.Pixel)
                End Using
            End If
        End If

    End Sub

    ''' <summary>
    ''' Starts at offset 220, so the caption runs frames 221 to 420. That leaves 40 frames before
    ''' DisplayStageNo1_1_1 begins growing at 461.
    ''' </summary>
    Private Sub DisplayGameStart1_1_1(ByVal CanvasWork As Bitmap)

        If m_Back_No >= 1 And m_Back_No <= 5 Then
            Draw_Text_2dCg1_1_1(CanvasWork, Me.PicText_GameStart_1_1.Image, 220)
            
        End If

    End Sub
    ''' <summary>
    ''' Plays a 200-frame animation relative to Suu200: frames 1 to 36 spin and grow, frames 37 to
    ''' 163 hold, and frames 164 to 200 spin back and shrink. At m_GameTime = Suu200 or below, or
    ''' beyond Suu200 + 200, nothing is drawn.
    ''' </summary>
    Private Sub Draw_Text_2dCg1_1_1(ByVal CanvasWork As Bitmap, ByVal ImageCg As Image, ByVal Suu200 As Integer)
        ' Spin-in phase. With t = m_GameTime − (Suu200 + 1), running 0 to 35, the image turns 10t
        ' degrees (0 to 350) about (320 + WG, 360).
        If m_GameTime >= 1 + Suu200 And m_GameTime <= 36 + Suu200 Then
            Dim ZoomMTX As New System.Drawing.Drawing2D.Matrix
            ' The rotation is set on a Graphics created just for this draw and disposed at once.
            ' The transform therefore never reaches other drawing on the same bitmap.
            ZoomMTX.RotateAt(10 * (m_GameTime - (1 + Suu200)), New Point(320 + WG, 360))

            With Graphics.FromImage(CanvasWork)
                .Transform = ZoomMTX
                ' The size is 6.6t by 2.2t, centred on the pivot by subtracting half of each. At t
                ' = 35 it is 231 by 77, near the held 240 by 80. At t = 0 the width and height are
                ' zero.
                .DrawImage(ImageCg, CInt(320 + WG - 3.3 * (m_GameTime - (1 + Suu200))), CInt(360 - 1.1 * (m_GameTime - (1 + Suu200))), CInt(6.6 * (m_GameTime - (1 + Suu200))), CInt(2.2 * (m_GameTime - (1 + Suu200))))
                .Dispose()
            End With
            ZoomMTX.Dispose()

        End If
        ' Hold phase. The 240 by 80 image at (200 + WG, 320) has its centre on the same (320 + WG,
        ' 360) pivot the spins use, so the phase changes do not jump.
        If m_GameTime >= 37 + Suu200 And m_GameTime <= 163 + Suu200 Then

            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                gCanvas.DrawImage(ImageCg, 200 + WG, 320, 240, 80)
            End Using
        End If
        ' Spin-out phase. With u = m_GameTime − (Suu200 + 164), running 0 to 36, the image turns
        ' back −10u degrees.
        If m_GameTime >= 164 + Suu200 And m_GameTime <= 200 + Suu200 Then
            Dim ZoomMTX As New System.Drawing.Drawing2D.Matrix
            ZoomMTX.RotateAt(-10 * (m_GameTime - (164 + Suu200)), New Point(320 + WG, 360))

            With Graphics.FromImage(CanvasWork)
                .Transform = ZoomMTX
                ' The width and height lose 6.6u and 2.2u while the corner moves in by half of
                ' each, keeping the centre fixed. At u = 36 CInt gives a 2 by 1 rectangle.
                .DrawImage(ImageCg, CInt(200 + WG + 3.3 * (m_GameTime - (164 + Suu200))), CInt(320 + 1.1 * (m_GameTime - (164 + Suu200))), CInt(240 - 6.6 * (m_GameTime - (164 + Suu200))), CInt(80 - 2.2 * (m_GameTime - (164 + Suu200))))
                .Dispose()
            End With
            ZoomMTX.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Same three-phase animation and frame windows as Draw_Text_2dCg1_1_1. Here SuuY is added to
    ''' the pivot and to every y position, so the whole animation, including its rotation centre, is
    ''' shifted vertically by SuuY.
    ''' </summary>
    Private Sub Draw_Text_2dCg1_1_2(ByVal CanvasWork As Bitmap, ByVal ImageCg As Image, ByVal SuuY As Integer, ByVal Suu200 As Integer)
        If m_GameTime >= 1 + Suu200 And m_GameTime <= 36 + Suu200 Then
            Dim ZoomMTX As New System.Drawing.Drawing2D.Matrix
            ZoomMTX.RotateAt(10 * (m_GameTime - (1 + Suu200)), New Point(320 + WG, 360 + SuuY))

            With Graphics.FromImage(CanvasWork)
                .Transform = ZoomMTX
                .DrawImage(ImageCg, CInt(320 + WG - 3.3 * (m_GameTime - (1 + Suu200))), CInt(360 - 1.1 * (m_GameTime - (1 + Suu200)) + SuuY), CInt(6.6 * (m_GameTime - (1 + Suu200))), CInt(2.2 * (m_GameTime - (1 + Suu200))))
                .Dispose()
            End With
            ZoomMTX.Dispose()

        End If
        If m_GameTime >= 37 + Suu200 And m_GameTime <= 163 + Suu200 Then

            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                gCanvas.DrawImage(ImageCg, 200 + WG, 320 + SuuY, 240, 80)
            End Using
        End If
        If m_GameTime >= 164 + Suu200 And m_GameTime <= 200 + Suu200 Then
            Dim ZoomMTX As New System.Drawing.Drawing2D.Matrix
            ZoomMTX.RotateAt(-10 * (m_GameTime - (164 + Suu200)), New Point(320 + WG, 360 + SuuY))

            With Graphics.FromImage(CanvasWork)
                .Transform = ZoomMTX
                .DrawImage(ImageCg, CInt(200 + WG + 3.3 * (m_GameTime - (164 + Suu200))), CInt(320 + 1.1 * (m_GameTime - (164 + Suu200)) + SuuY), CInt(240 - 6.6 * (m_GameTime - (164 + Suu200))), CInt(80 - 2.2 * (m_GameTime - (164 + Suu200))))
                .Dispose()
            End With
            ZoomMTX.Dispose()
        End If
    End Sub
End Class
