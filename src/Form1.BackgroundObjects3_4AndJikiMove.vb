' Moves the player ship and drives two of the stage background layers, once per call, all through
' form-level state. DrawBack4_0_0_Obj00 and DrawBack3_0_0_Obj00 paint onto the supplied work
' bitmap for backgrounds 4/6 and 5. PtnPutMoveBack3_0_0_Obj00 places back objects and three enemy
' waves through PutBack1_0_0_Obj00p and PutTeki1_1p, each on an exact m_GameTime value.
' InitJiki1_1 resets the ch_Jiki1_1 fields and sets Active to 1, which the scripted entry in
' MoveJiki1_1 requires. MoveJiki1_1 then runs the entry flight, velocity movement, play-area
' clamps, and the bob, blink and explosion counters. m_Back_No, m_GameTime, m_Screen_No and
' m_Jiki_No select what each of these does.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'ゲームの状態

    Dim ch_Jiki1_1_Px As Integer
    Dim ch_Jiki1_1_Py As Integer
    ''' <summary>
    ''' Per-call velocity added to Px and Py; the entry script and the late-stage climb overwrite
    ''' Dy.
    ''' </summary>
    Dim ch_Jiki1_1_Dx As Integer
    Dim ch_Jiki1_1_Dy As Integer
    ''' <summary>
    ''' Four counters that MoveJiki1_1 only counts down by one per call, holding each at zero.
    ''' </summary>
    Dim ch_Jiki1_1_Sx1_1 As Integer
    Dim ch_Jiki1_1_Sx1_2 As Integer
    Dim ch_Jiki1_1_Sy1_1 As Integer
    Dim ch_Jiki1_1_Sy1_2 As Integer
    ''' <summary>
    ''' Acnt is the blink phase counter; Acn is the value it ramps from 0 to 9 and back while
    ''' m_Jiki_Tenmetu is 1.
    ''' </summary>
    Dim ch_Jiki1_1_Acnt As Integer
    Dim ch_Jiki1_1_Acn As Integer
    ''' <summary>
    ''' BkfCt1_1 is a 20-step phase counter; BkfCnt1_1 is the value it ramps from 0 up to 10 and
    ''' back.
    ''' </summary>
    Dim ch_Jiki1_1_BkfCt1_1 As Integer
    Dim ch_Jiki1_1_BkfCnt1_1 As Integer
    ''' <summary>
    ''' A positive BonBon starts the explosion sequence, whose progress BonBon_Cnt counts up to 200.
    ''' </summary>
    Dim ch_Jiki1_1_BonBon As Integer
    Dim ch_Jiki1_1_BonBon_Cnt As Integer
    ''' <summary>
    ''' 1 in normal play, 2 after the last life is lost; MoveJiki1_1 runs the entry script for
    ''' either value.
    ''' </summary>
    Dim ch_Jiki1_1_Active As Integer

    ''' <summary>
    ''' For backgrounds 4 and 6 only, calls Ptn_DrawBack4_0_0_Obj00 fifty times. The first argument
    ''' steps by 100 from 1 to 4901, and the second is always the first plus 399: 1 and 400, then
    ''' 101 and 500, through 4901 and 5300.
    ''' </summary>
    Private Sub DrawBack4_0_0_Obj00(ByVal CanvasWork As System.Drawing.Bitmap)
        If m_Back_No = 4 Or m_Back_No = 6 Then
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 1, 400)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 101, 500)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 201, 600)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 301, 700)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 401, 800)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 501, 900)

            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 601, 1000)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 701, 1100)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 801, 1200)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 901, 1300)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 1001, 1400)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 1101, 1500)

            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 1201, 1600)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 1301, 1700)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 1401, 1800)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 1501, 1900)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 1601, 2000)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 1701, 2100)

            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 1801, 2200)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 1901, 2300)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 2001, 2400)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 2101, 2500)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 2201, 2600)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 2301, 2700)

            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 2401, 2800)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 2501, 2900)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 2601, 3000)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 2701, 3100)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 2801, 3200)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 2901, 3300)

            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 3001, 3400)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 3101, 3500)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 3201, 3600)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 3301, 3700)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 3401, 3800)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 3501, 3900)

            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 3601, 4000)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 3701, 4100)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 3801, 4200)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 3901, 4300)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 4001, 4400)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 4101, 4500)

            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 4201, 4600)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 4301, 4700)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 4401, 4800)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 4501, 4900)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 4601, 5000)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 4701, 5100)

            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 4801, 5200)
            Ptn_DrawBack4_0_0_Obj00(CanvasWork, 4901, 5300)
        End If
    End Sub

    ''' <summary>
    ''' For background 5, draws each active entry of the ch_Back1_0_0_Obj00 arrays with its top-left
    ''' at Px − 305, Py − 325. Source and destination are both 640 by 680, so the image is drawn
    ''' unscaled.
    ''' </summary>
    Private Sub DrawBack3_0_0_Obj00(ByVal CanvasWork As System.Drawing.Bitmap)
        Dim i As Integer
        If m_Back_No = 5 Then
            ' The bound is inclusive, so the arrays must hold an index equal to
            ' ch_Back1_0_0_Obj00_MAX.
            For i = 0 To ch_Back1_0_0_Obj00_MAX
                If ch_Back1_0_0_Obj00_Active(i) = 1 Then
                    ' Each active entry gets its own Graphics on the work bitmap, released by the
                    ' Dispose below once that entry is drawn.
                    Dim gra As Graphics = Graphics.FromImage(CanvasWork)
                    gra.DrawImage(PicBack3_0_0_Obj00.Image, _
                         New Rectangle(New Point( _
                                                          ch_Back1_0_0_Obj00_Px(i) - 305, _
                                                          ch_Back1_0_0_Obj00_Py(i) + (-325) _
                                                          ), _
                                                       New Size(640, 680)), _
                    New Rectangle(0, 0, 640, 680), GraphicsUnit.Pixel)
                    gra.Dispose()
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Runs only for background 5. Each placement fires on the single call where m_GameTime equals
    ''' its value, so the clock must pass through that exact value for the item to appear. Back
    ''' objects 0 to 29 go out every 200 ticks from 500 to 6300: (6300 − 500) / 200 + 1 = 30
    ''' placements.
    ''' </summary>
    Private Sub PtnPutMoveBack3_0_0_Obj00()
        '「Back3_0_0_Obj00」　処理
        If m_Back_No = 5 Then
            If m_GameTime = 500 Then
                ' The x is the midpoint of WG to WG + B640 − 30. Every object uses y −720 and the
                ' same 4, 4.
                PutBack1_0_0_Obj00p(0, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 700 Then
                PutBack1_0_0_Obj00p(1, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 900 Then
                PutBack1_0_0_Obj00p(2, WG + (B640 - 30) / 2, -720, 4, 4)
            End If

            If m_GameTime = 1100 Then
                PutBack1_0_0_Obj00p(3, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 1300 Then
                PutBack1_0_0_Obj00p(4, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 1500 Then
                PutBack1_0_0_Obj00p(5, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 1700 Then
                PutBack1_0_0_Obj00p(6, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 1900 Then
                PutBack1_0_0_Obj00p(7, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 2100 Then
                PutBack1_0_0_Obj00p(8, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 2300 Then
                PutBack1_0_0_Obj00p(9, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 2500 Then
                PutBack1_0_0_Obj00p(10, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 2700 Then
                PutBack1_0_0_Obj00p(11, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            ' At 2900, 3100 and 3300, five enemies join the back object in an X. One sits at −735
            ' on the midpoint, and two pairs sit 140 to each side at −588 and −882, that is 147
            ' either way in y. Each wave takes every third index starting one higher than the
            ' last: 18, 21, 24, 27, 30, then 19 to 31, then 20 to 32, so no slot is reused.
            If m_GameTime = 2900 Then
                PutBack1_0_0_Obj00p(12, WG + (B640 - 30) / 2, -720, 4, 4)
                PutTeki1_1p(18, WG + (B640 - 30) / 2, -735, 4, 4)
                PutTeki1_1p(21, WG + (B640 - 30) / 2 + 140, -588, 4, 4)
                PutTeki1_1p(24, WG + (B640 - 30) / 2 - 140, -588, 4, 4)

                PutTeki1_1p(27, WG + (B640 - 30) / 2 - 140, -882, 4, 4)
                PutTeki1_1p(30, WG + (B640 - 30) / 2 + 140, -882, 4, 4)
            End If
            If m_GameTime = 3100 Then
                PutBack1_0_0_Obj00p(13, WG + (B640 - 30) / 2, -720, 4, 4)
                PutTeki1_1p(19, WG + (B640 - 30) / 2, -735, 4, 4)
                PutTeki1_1p(22, WG + (B640 - 30) / 2 + 140, -588, 4, 4)
                PutTeki1_1p(25, WG + (B640 - 30) / 2 - 140, -588, 4, 4)

                PutTeki1_1p(28, WG + (B640 - 30) / 2 - 140, -882, 4, 4)
                PutTeki1_1p(31, WG + (B640 - 30) / 2 + 140, -882, 4, 4)
            End If
            If m_GameTime = 3300 Then
                PutBack1_0_0_Obj00p(14, WG + (B640 - 30) / 2, -720, 4, 4)
                PutTeki1_1p(20, WG + (B640 - 30) / 2, -735, 4, 4)
                PutTeki1_1p(23, WG + (B640 - 30) / 2 + 140, -588, 4, 4)
                PutTeki1_1p(26, WG + (B640 - 30) / 2 - 140, -588, 4, 4)

                PutTeki1_1p(29, WG + (B640 - 30) / 2 - 140, -882, 4, 4)
                PutTeki1_1p(32, WG + (B640 - 30) / 2 + 140, -882, 4, 4)
            End If
            If m_GameTime = 3500 Then
                PutBack1_0_0_Obj00p(15, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 3700 Then
                PutBack1_0_0_Obj00p(16, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 3900 Then
                PutBack1_0_0_Obj00p(17, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 4100 Then
                PutBack1_0_0_Obj00p(18, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 4300 Then
                PutBack1_0_0_Obj00p(19, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 4500 Then
                PutBack1_0_0_Obj00p(20, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 4700 Then
                PutBack1_0_0_Obj00p(21, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 4900 Then
                PutBack1_0_0_Obj00p(22, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 5100 Then
                PutBack1_0_0_Obj00p(23, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 5300 Then
                PutBack1_0_0_Obj00p(24, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 5500 Then
                PutBack1_0_0_Obj00p(25, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 5700 Then
                PutBack1_0_0_Obj00p(26, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 5900 Then
                PutBack1_0_0_Obj00p(27, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 6100 Then
                PutBack1_0_0_Obj00p(28, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
            If m_GameTime = 6300 Then
                PutBack1_0_0_Obj00p(29, WG + (B640 - 30) / 2, -720, 4, 4)
            End If
        End If
    End Sub
    '==============================================================================================================
    Private Sub InitJiki1_1()
        ' Both start at large negative values. The first call with m_GameTime from −201 to 180
        ' overwrites them, provided m_Back_No is not negative.
        ch_Jiki1_1_Px = -5550
        ch_Jiki1_1_Py = -6550

        ch_Jiki1_1_Dx = 0
        ch_Jiki1_1_Dy = 0

        ch_Jiki1_1_Sx1_1 = 0
        ch_Jiki1_1_Sx1_2 = 0
        ch_Jiki1_1_Sy1_1 = 0
        ch_Jiki1_1_Sy1_2 = 0

        ch_Jiki1_1_Acnt = 0
        ch_Jiki1_1_Acn = 0

        ch_Jiki1_1_BkfCt1_1 = 0
        ch_Jiki1_1_BkfCnt1_1 = 0

        ch_Jiki1_1_BonBon = 0
        ch_Jiki1_1_BonBon_Cnt = 0

        '状態
        ch_Jiki1_1_Active = 1
    End Sub

    ''' <summary>
    ''' Steps run in a fixed order: scripted entry while Active is 1 or 2, the late Dy override,
    ''' velocity movement from 291, countdowns, clamps, then the bob, blink and explosion counters.
    ''' Clamping comes after all movement, so for screen modes 0 and 1 and ship numbers 1 to 4 the
    ''' stored position is in bounds from tick 221 when the call returns.
    ''' </summary>
    Private Sub MoveJiki1_1()
        ' A negative background number skips the whole update, counters included.
        If m_Back_No < 0 Then Exit Sub

        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_Active = 2 Then
            '自動参戦------------------------------------------------------------------------
            If m_GameTime >= -201 And m_GameTime <= 180 Then
                ' VB's / gives a Double and the assignment rounds half to even: were B640 271, it
                ' would give 110.5, stored as 110; 273 would give 111.5, stored as 112.
                ch_Jiki1_1_Px = (B640 - 50) / 2 + WG
                ' Py is pinned here every tick up to 180, whatever Dy holds; no clamp applies
                ' before 221.
                ch_Jiki1_1_Py = B720 - 540
            End If
            If m_GameTime >= 181 And m_GameTime <= 200 Then
                ch_Jiki1_1_Px = (B640 - 50) / 2 + WG
                ' Subtracting 5 × (t − 181) makes the rise accelerate: 0 at 181, 5 at 182, up to
                ' 95 at 200. That is 5 × (0 + … + 19) = 950 above the B720 − 540 start.
                ch_Jiki1_1_Py -= 5 * (m_GameTime - 181)
            End If
            ' Py is set to the same value on each of these 20 ticks, discarding the rise above
            ' before the climb starts.
            If m_GameTime >= 201 And m_GameTime <= 220 Then
                ch_Jiki1_1_Px = (B640 - 50) / 2 + WG
                ' Moves the ship below the bottom limit used from 291 on, but inside the B720 +
                ' 320 allowed until 290. The −6 climb starts from here.
                ch_Jiki1_1_Py = B720 + 280
            End If
            ' 70 ticks at −6 lift Py by 420, from B720 + 280 to B720 − 140, unless the 260 floor
            ' stops it first. Background 0 and numbers above 8 leave Dy untouched here, so the
            ' ship moves by whatever Dy already holds.
            If m_GameTime >= 221 And m_GameTime <= 290 Then
                ' Zeroing Dx makes the entry climb straight up.
                ch_Jiki1_1_Dx = 0
                If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
                    ch_Jiki1_1_Dy = -6
                End If
                If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                    ch_Jiki1_1_Dy = -6
                End If

                ' The climb moves the ship here because the general movement below only starts at
                ' 291, so no tick gets two steps.
                ch_Jiki1_1_Px += ch_Jiki1_1_Dx
                ch_Jiki1_1_Py += ch_Jiki1_1_Dy
            End If
            If m_GameTime = 290 Then
                ' This runs after the 290 move, so the last −6 step still applies and no climb
                ' velocity is left over for tick 291.
                ch_Jiki1_1_Dy = 0
            End If
        End If

        '全主軸----------------------------------------------------------------------------------
        If m_Back_No = 1 Or _
           m_Back_No = 2 Or _
           m_Back_No = 4 Or _
           m_Back_No = 5 Or _
           m_Back_No = 6 Then
            ' Holding Dy at −10 for 300 ticks lifts the ship by 3000 in total. The 260 top floor
            ' lapses after 3900, so no clamp stops this climb.
            If m_GameTime >= 4701 And m_GameTime <= 5000 Then
                ch_Jiki1_1_Dy = -10
            End If
        End If

        ' Background 3 uses the same climb 300 ticks earlier, from 4401 to 4700.
        If m_Back_No = 3 Then
            If m_GameTime >= 4401 And m_GameTime <= 4700 Then
                ch_Jiki1_1_Dy = -10
            End If
        End If


        ' Background 0 never gets velocity movement; it is limited to the entry script.
        If m_Back_No >= 1 Then
            If m_GameTime >= 291 Then
                ch_Jiki1_1_Px += ch_Jiki1_1_Dx
                ch_Jiki1_1_Py += ch_Jiki1_1_Dy

            End If
        End If

        '上のループ------------------------
        ch_Jiki1_1_Sx1_1 -= 1
        ' This method never raises these counters, so they stay at zero unless set above zero
        ' before the call.
        If ch_Jiki1_1_Sx1_1 <= 0 Then
            ch_Jiki1_1_Sx1_1 = 0
        End If
        ch_Jiki1_1_Sy1_1 -= 1
        If ch_Jiki1_1_Sy1_1 <= 0 Then
            ch_Jiki1_1_Sy1_1 = 0
        End If

        '下のループ------------------------
        ch_Jiki1_1_Sx1_2 -= 1
        If ch_Jiki1_1_Sx1_2 <= 0 Then
            ch_Jiki1_1_Sx1_2 = 0
        End If
        ch_Jiki1_1_Sy1_2 -= 1
        If ch_Jiki1_1_Sy1_2 <= 0 Then
            ch_Jiki1_1_Sy1_2 = 0
        End If

        ' Clamps for screen mode 0: Px is held within the WG-offset range, and vertical limits
        ' depend on tick and m_Jiki_No. Ship numbers other than 1 to 4 are not clamped.
        If m_Screen_No = 0 Then
            If m_Jiki_No = 1 Then
                If m_GameTime >= 221 Then
                    ' Keeps Px within WG to WG + B640 − 50, the same range whose midpoint the
                    ' entry flight uses.
                    If ch_Jiki1_1_Px <= WG Then
                        ch_Jiki1_1_Px = WG
                    End If
                    If ch_Jiki1_1_Px >= WG + B640 - 50 Then
                        ch_Jiki1_1_Px = WG + B640 - 50
                    End If

                    If (m_GameTime >= 221 And m_GameTime <= 3900) Then
                        ' The top floor holds only until 3900, which leaves the late Dy −10 climb
                        ' free to carry the ship upward.
                        If ch_Jiki1_1_Py <= 260 Then
                            ch_Jiki1_1_Py = 260
                        End If
                    End If

                    ' Inside the 221-or-later block this range is really 221 to 290, the entry
                    ' climb. The looser bottom limit of B720 + 320 lets the ship start from B720 +
                    ' 280.
                    If (m_GameTime >= 0 And m_GameTime <= 290) Then
                        If ch_Jiki1_1_Py >= B720 + 320 Then   '　320
                            ch_Jiki1_1_Py = B720 + 320
                        End If
                    End If


                    If m_GameTime >= 291 Then
                        ' From 291 the bottom limit depends on m_Jiki_No: B720 − 60 here, − 134
                        ' for 2, − 172 for 3, − 70 for 4. Both screen modes use the same values.
                        If ch_Jiki1_1_Py >= B720 - 60 Then
                            ch_Jiki1_1_Py = B720 - 60
                        End If
                    End If
                End If
            End If
            If m_Jiki_No = 2 Then

                If m_GameTime >= 221 Then
                    If ch_Jiki1_1_Px <= WG Then
                        ch_Jiki1_1_Px = WG
                    End If
                    If ch_Jiki1_1_Px >= WG + B640 - 50 Then
                        ch_Jiki1_1_Px = WG + B640 - 50
                    End If

                    If (m_GameTime >= 221 And m_GameTime <= 3900) Then
                        If ch_Jiki1_1_Py <= 260 Then
                            ch_Jiki1_1_Py = 260
                        End If
                    End If

                    If (m_GameTime >= 0 And m_GameTime <= 290) Then
                        If ch_Jiki1_1_Py >= B720 + 320 Then
                            ch_Jiki1_1_Py = B720 + 320
                        End If
                    End If

                    If m_GameTime >= 291 Then
                        If ch_Jiki1_1_Py >= B720 - 134 Then
                            ch_Jiki1_1_Py = B720 - 134
                        End If
                    End If
                End If
            End If
            If m_Jiki_No = 3 Then
                If m_GameTime >= 221 Then
                    If ch_Jiki1_1_Px <= WG Then
                        ch_Jiki1_1_Px = WG
                    End If
                    If ch_Jiki1_1_Px >= WG + B640 - 50 Then
                        ch_Jiki1_1_Px = WG + B640 - 50
                    End If

                    If (m_GameTime >= 221 And m_GameTime <= 3900) Then
                        If ch_Jiki1_1_Py <= 260 Then
                            ch_Jiki1_1_Py = 260
                        End If
                    End If

                    If (m_GameTime >= 0 And m_GameTime <= 290) Then
                        If ch_Jiki1_1_Py >= B720 + 320 Then
                            ch_Jiki1_1_Py = B720 + 320
                        End If
                    End If

                    If m_GameTime >= 291 Then
                        If ch_Jiki1_1_Py >= B720 - 172 Then
                            ch_Jiki1_1_Py = B720 - 172
                        End If
                    End If
                End If
            End If
            If m_Jiki_No = 4 Then
                If m_GameTime >= 221 Then
                    If ch_Jiki1_1_Px <= WG Then
                        ch_Jiki1_1_Px = WG
                    End If
                    If ch_Jiki1_1_Px >= WG + B640 - 50 Then
                        ch_Jiki1_1_Px = WG + B640 - 50
                    End If

                    If (m_GameTime >= 221 And m_GameTime <= 3900) Then
                        If ch_Jiki1_1_Py <= 260 Then
                            ch_Jiki1_1_Py = 260
                        End If
                    End If

                    If (m_GameTime >= 0 And m_GameTime <= 290) Then
                        If ch_Jiki1_1_Py >= B720 + 320 Then
                            ch_Jiki1_1_Py = B720 + 320
                        End If
                    End If

                    If m_GameTime >= 291 Then
                        If ch_Jiki1_1_Py >= B720 - 70 Then
                            ch_Jiki1_1_Py = B720 - 70
                        End If
                    End If
                End If
            End If
        End If
        ' Screen mode 1 uses the full width, holding Px between 0 and B1280 − 50 with no WG
        ' offset. The vertical limits match mode 0 for each ship number.
        If m_Screen_No = 1 Then
            If m_Jiki_No = 1 Then
                If m_GameTime >= 221 Then
                    If ch_Jiki1_1_Px <= 0 Then
                        ch_Jiki1_1_Px = 0
                    End If
                    If ch_Jiki1_1_Px >= B1280 - 50 Then
                        ch_Jiki1_1_Px = B1280 - 50
                    End If

                    If (m_GameTime >= 221 And m_GameTime <= 3900) Then
                        If ch_Jiki1_1_Py <= 260 Then
                            ch_Jiki1_1_Py = 260
                        End If
                    End If

                    If (m_GameTime >= 0 And m_GameTime <= 290) Then
                        If ch_Jiki1_1_Py >= B720 + 320 Then   '　320
                            ch_Jiki1_1_Py = B720 + 320
                        End If
                    End If


                    If m_GameTime >= 291 Then
                        If ch_Jiki1_1_Py >= B720 - 60 Then
                            ch_Jiki1_1_Py = B720 - 60
                        End If
                    End If
                End If
            End If
            If m_Jiki_No = 2 Then

                If m_GameTime >= 221 Then
                    If ch_Jiki1_1_Px <= 0 Then
                        ch_Jiki1_1_Px = 0
                    End If
                    If ch_Jiki1_1_Px >= B1280 - 50 Then
                        ch_Jiki1_1_Px = B1280 - 50
                    End If

                    If (m_GameTime >= 221 And m_GameTime <= 3900) Then
                        If ch_Jiki1_1_Py <= 260 Then
                            ch_Jiki1_1_Py = 260
                        End If
                    End If

                    If (m_GameTime >= 0 And m_GameTime <= 290) Then
                        If ch_Jiki1_1_Py >= B720 + 320 Then
                            ch_Jiki1_1_Py = B720 + 320
                        End If
                    End If

                    If m_GameTime >= 291 Then
                        If ch_Jiki1_1_Py >= B720 - 134 Then
                            ch_Jiki1_1_Py = B720 - 134
                        End If
                    End If
                End If
            End If
            If m_Jiki_No = 3 Then
                If m_GameTime >= 221 Then
                    If ch_Jiki1_1_Px <= 0 Then
                        ch_Jiki1_1_Px = 0
                    End If
                    If ch_Jiki1_1_Px >= B1280 - 50 Then
                        ch_Jiki1_1_Px = B1280 - 50
                    End If

                    If (m_GameTime >= 221 And m_GameTime <= 3900) Then
                        If ch_Jiki1_1_Py <= 260 Then
                            ch_Jiki1_1_Py = 260
                        End If
                    End If

                    If (m_GameTime >= 0 And m_GameTime <= 290) Then
                        If ch_Jiki1_1_Py >= B720 + 320 Then
                            ch_Jiki1_1_Py = B720 + 320
                        End If
                    End If

                    If m_GameTime >= 291 Then
                        If ch_Jiki1_1_Py >= B720 - 172 Then
                            ch_Jiki1_1_Py = B720 - 172
                        End If
                    End If
                End If
            End If
            If m_Jiki_No = 4 Then
                If m_GameTime >= 221 Then
                    If ch_Jiki1_1_Px <= 0 Then
                        ch_Jiki1_1_Px = 0
                    End If
                    If ch_Jiki1_1_Px >= B1280 - 50 Then
                        ch_Jiki1_1_Px = B1280 - 50
                    End If

                    If (m_GameTime >= 221 And m_GameTime <= 3900) Then
                        If ch_Jiki1_1_Py <= 260 Then
                            ch_Jiki1_1_Py = 260
                        End If
                    End If

                    If (m_GameTime >= 0 And m_GameTime <= 290) Then
                        If ch_Jiki1_1_Py >= B720 + 320 Then
                            ch_Jiki1_1_Py = B720 + 320
                        End If
                    End If

                    If m_GameTime >= 291 Then
                        If ch_Jiki1_1_Py >= B720 - 70 Then
                            ch_Jiki1_1_Py = B720 - 70
                        End If
                    End If
                End If
            End If
        End If
        '背景-------------------------------------
        If (m_Back_No = 0 And (m_GameTime >= 151 And m_GameTime <= 200)) Or _
              (m_Back_No >= 1 And m_GameTime >= 71) Then
            '位置調整
            If ch_Jiki1_1_BkfCt1_1 >= 0 And ch_Jiki1_1_BkfCt1_1 <= 20 Then
                ' BkfCt counts 1 to 20 and wraps to 0 on reaching 20, so BkfCnt rises for ten
                ' calls and falls for ten. From 0 it reaches 10 after the 10th call and is back at
                ' 0 after the 20th. Background 0 runs this only from 151 to 200; other backgrounds
                ' run it from 71 on.
                ch_Jiki1_1_BkfCt1_1 += 1
            End If
            If ch_Jiki1_1_BkfCt1_1 >= 1 And ch_Jiki1_1_BkfCt1_1 <= 10 Then
                ch_Jiki1_1_BkfCnt1_1 += 1
            End If
            If ch_Jiki1_1_BkfCt1_1 >= 11 And ch_Jiki1_1_BkfCt1_1 <= 20 Then
                ch_Jiki1_1_BkfCnt1_1 -= 1
            End If
            If ch_Jiki1_1_BkfCt1_1 >= 20 Then
                ch_Jiki1_1_BkfCt1_1 = 0
            End If
        End If
        '点滅-----------------------------------
        If m_Jiki_Tenmetu = 1 Then
            ' From Acnt 0, the first call only advances the counter. After that, Acnt runs 1 to
            ' 18: Acn rises 1 to 9 over the first nine calls and falls back to 0 over the next
            ' nine. At 18, Acnt wraps to 0 and at once becomes 1 again.
            If ch_Jiki1_1_Acnt >= 1 And ch_Jiki1_1_Acnt <= 9 Then
                ch_Jiki1_1_Acn += 1
            End If
            If ch_Jiki1_1_Acnt >= 10 And ch_Jiki1_1_Acnt <= 18 Then
                ch_Jiki1_1_Acn -= 1
            End If

            If ch_Jiki1_1_Acnt >= 18 Then
                ch_Jiki1_1_Acnt = 0
            End If
            ch_Jiki1_1_Acnt += 1
        Else
            ' Only Acn is zeroed when blinking is off; Acnt keeps its count, so the next blink
            ' resumes from that phase.
            ch_Jiki1_1_Acn = 0
        End If

        'ボーボン(自機ボーボン)-----------------------
        If m_Muteki_Mode = 0 Then
            ' While m_Muteki_Mode is nonzero, BonBon_Cnt is frozen. A positive BonBon starts the
            ' count from whatever BonBon_Cnt holds.
            If ch_Jiki1_1_BonBon > 0 Then
                If ch_Jiki1_1_BonBon_Cnt >= 0 And ch_Jiki1_1_BonBon_Cnt <= 200 Then
                    ch_Jiki1_1_BonBon_Cnt += 1
                End If
                ' BonBon_Cnt equals 21 on just one call per sequence, so each explosion takes one
                ' life, on its 21st call.
                If ch_Jiki1_1_BonBon_Cnt = 21 Then
                    m_Jiki_Suu -= 1                    '機数　-1

                    '復帰判定
                    If m_Jiki_Suu = 0 Then
                        '機数 0
                        ch_Jiki1_1_BonBon_Cnt = 0
                        ' With no lives left, the sequence ends at once. Active 2 still lets the
                        ' entry script run.
                        ch_Jiki1_1_BonBon = 0
                        ch_Jiki1_1_Active = 2     '消えた後の場所固定。コンテニュー画面のみ
                        ch_GameOver_Scnt = 0
                    End If
                End If
                ' With lives left, the sequence ends on the call where BonBon_Cnt reaches 200.
                ' Clearing both values lets the next explosion start from zero.
                If ch_Jiki1_1_BonBon_Cnt >= 200 Then
                    ch_Jiki1_1_BonBon_Cnt = 0
                    ch_Jiki1_1_BonBon = 0
                End If
            End If
        End If

    End Sub

End Class
