Imports System.Drawing.Imaging
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'G900 追加ルーチン


    '■ 0 雲


    '背景Puttern初期設定
    Private Sub PtnPutMoveBack1_0_0_Obj00()

        ' Nothing here runs unless m_Back_No is 2, so calling this under any other background has
        ' no effect. Every wave starts its cloud at the same x, WG + (B640 − 30) / 2, and at y =
        ' −200 with the pair 3, 3. For example, with WG = 0 and B640 = 640 the centre is 305, the
        ' left enemy starts at 70 and the right enemy at 540.
        If m_Back_No = 2 Then

            ' Each wave fires only on the exact tick. If m_GameTime ever skips a value, that wave
            ' is never placed.
            If m_GameTime = 500 Then '=============

                ' In VB, `/` is floating-point division, so an odd B640 gives a half-pixel centre.
                ' The 30 subtracted is taken off B640 before halving.
                Call PutBack1_0_0_Obj00p(0, WG + ((B640 - 30) / 2), -200, 3, 3)

                ' Stage 2 pairs its enemies around each cloud. Slots 0 to 9 go 235 to the left and
                ' slots 10 to 19 go 235 to the right, all starting at y = -200.
                Call PutTeki1_1p(0, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                ' In the first ten waves, wave k fills cloud slot k together with left enemy slot
                ' k and right enemy slot k + 10. Cloud slot n therefore always travels with enemy
                ' slots n and n + 10.
                Call PutTeki1_1p(10, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

            End If

            ' Waves are 100 ticks apart in two blocks of five, 500 to 900 and 1500 to 1900.
            ' Nothing is placed during the 600 ticks between the blocks.
            If m_GameTime = 600 Then '=============

                ' Cloud slot numbers rise by one with each wave and none repeats in this method.
                ' Over the whole stage they run 0 up to ch_Back1_0_0_Obj00_MAX, one slot per wave.
                Call PutBack1_0_0_Obj00p(1, WG + ((B640 - 30) / 2), -200, 3, 3)

                Call PutTeki1_1p(1, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                Call PutTeki1_1p(11, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

            End If

            If m_GameTime = 700 Then '=============

                Call PutBack1_0_0_Obj00p(2, WG + ((B640 - 30) / 2), -200, 3, 3)

                Call PutTeki1_1p(2, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                Call PutTeki1_1p(12, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

            End If

            If m_GameTime = 800 Then '=============

                Call PutBack1_0_0_Obj00p(3, WG + ((B640 - 30) / 2), -200, 3, 3)

                Call PutTeki1_1p(3, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                Call PutTeki1_1p(13, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

            End If

            If m_GameTime = 900 Then '=============

                Call PutBack1_0_0_Obj00p(4, WG + ((B640 - 30) / 2), -200, 3, 3)

                Call PutTeki1_1p(4, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                Call PutTeki1_1p(14, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

            End If

            If m_GameTime = 1500 Then '=============

                Call PutBack1_0_0_Obj00p(5, WG + ((B640 - 30) / 2), -200, 3, 3)

                Call PutTeki1_1p(5, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                Call PutTeki1_1p(15, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

            End If

            If m_GameTime = 1600 Then '=============

                Call PutBack1_0_0_Obj00p(6, WG + ((B640 - 30) / 2), -200, 3, 3)

                Call PutTeki1_1p(6, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                Call PutTeki1_1p(16, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

            End If

            If m_GameTime = 1700 Then '=============

                Call PutBack1_0_0_Obj00p(7, WG + ((B640 - 30) / 2), -200, 3, 3)

                Call PutTeki1_1p(7, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                Call PutTeki1_1p(17, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

            End If

            If m_GameTime = 1800 Then '=============

                Call PutBack1_0_0_Obj00p(8, WG + ((B640 - 30) / 2), -200, 3, 3)

                Call PutTeki1_1p(8, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                Call PutTeki1_1p(18, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

            End If

            ' This is the last wave of the first series. By this point enemy slots 0 to 19 have
            ' each been filled exactly once.
            If m_GameTime = 1900 Then '=============

                Call PutBack1_0_0_Obj00p(9, WG + ((B640 - 30) / 2), -200, 3, 3)

                Call PutTeki1_1p(9, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                Call PutTeki1_1p(19, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

            End If

            ' Enemy slots 0 to 19 are reset one tick before 2500, because the 2500 to 3900 waves
            ' reuse the same slot numbers as the 500 to 1900 waves.
            If m_GameTime = 2499 Then
                ' The upper bound is 20 − 1, so only slots 0 to 19 are reset. These are exactly
                ' the enemy slots this method has used so far, and slots 20 to 29 keep whatever
                ' state they hold.
                For n As Integer = 0 To 20 - 1
                    ' Each slot is handed to InitTeki1_1p one at a time. An enemy from the first
                    ' series that is still in its slot at 2499 is therefore reinitialised before
                    ' the same slot is placed again at 2500.
                    Call InitTeki1_1p(n)
                Next
            End If

            ' The 2500 to 2900 and 3500 to 3900 blocks repeat the 500 to 1900 timing 2000 ticks
            ' later. They use the same enemy pairs 0/10 through 9/19, but cloud slots 10 to 19.
            ' Here the cloud slot matches the right enemy slot, where before it matched the left
            ' one.
            If m_GameTime = 2500 Then '=============

                Call PutBack1_0_0_Obj00p(10, WG + ((B640 - 30) / 2), -200, 3, 3)

                Call PutTeki1_1p(0, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                Call PutTeki1_1p(10, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

            End If

            If m_GameTime = 2600 Then '=============

                Call PutBack1_0_0_Obj00p(11, WG + ((B640 - 30) / 2), -200, 3, 3)

                Call PutTeki1_1p(1, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                Call PutTeki1_1p(11, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

            End If

            If m_GameTime = 2700 Then '=============

                Call PutBack1_0_0_Obj00p(12, WG + ((B640 - 30) / 2), -200, 3, 3)

                Call PutTeki1_1p(2, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                Call PutTeki1_1p(12, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

            End If

            If m_GameTime = 2800 Then '=============

                Call PutBack1_0_0_Obj00p(13, WG + ((B640 - 30) / 2), -200, 3, 3)

                Call PutTeki1_1p(3, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                Call PutTeki1_1p(13, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

            End If

            If m_GameTime = 2900 Then '=============

                Call PutBack1_0_0_Obj00p(14, WG + ((B640 - 30) / 2), -200, 3, 3)

                Call PutTeki1_1p(4, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                Call PutTeki1_1p(14, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

            End If

            If m_GameTime = 3500 Then '=============

                Call PutBack1_0_0_Obj00p(15, WG + ((B640 - 30) / 2), -200, 3, 3)


                ' The outer pair keeps the ±235 offsets of the earlier waves. Only the inner pair
                ' at ±92 is new in this block.
                Call PutTeki1_1p(5, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                Call PutTeki1_1p(15, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

                ' From 3500 an inner pair is added 92 from centre, using slots 20 to 24 on the
                ' left and 25 onward on the right. These slots are not reset at 2499.
                Call PutTeki1_1p(20, WG + ((B640 - 30) / 2) - 92, -200, 3, 3)
                ' Worked example: with WG = 0 and B640 = 640 the centre is 305. The inner enemies
                ' then start at 213 and 397, inside the outer ones at 70 and 540, and all four
                ' share y = −200.
                Call PutTeki1_1p(25, WG + ((B640 - 30) / 2) + 92, -200, 3, 3)

            End If

            ' In the 3500 to 3900 block the inner slots are 20 + k on the left and 25 + k on the
            ' right, where k = (time − 3500) / 100. For example, 3700 gives k = 2, so slots 22 and
            ' 27.
            If m_GameTime = 3600 Then '=============

                Call PutBack1_0_0_Obj00p(16, WG + ((B640 - 30) / 2), -200, 3, 3)


                Call PutTeki1_1p(6, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                Call PutTeki1_1p(16, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

                Call PutTeki1_1p(21, WG + ((B640 - 30) / 2) - 92, -200, 3, 3)
                Call PutTeki1_1p(26, WG + ((B640 - 30) / 2) + 92, -200, 3, 3)

            End If

            If m_GameTime = 3700 Then '=============

                Call PutBack1_0_0_Obj00p(17, WG + ((B640 - 30) / 2), -200, 3, 3)

                Call PutTeki1_1p(7, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                Call PutTeki1_1p(17, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

                Call PutTeki1_1p(22, WG + ((B640 - 30) / 2) - 92, -200, 3, 3)
                Call PutTeki1_1p(27, WG + ((B640 - 30) / 2) + 92, -200, 3, 3)

            End If

            If m_GameTime = 3800 Then '=============

                Call PutBack1_0_0_Obj00p(18, WG + ((B640 - 30) / 2), -200, 3, 3)

                Call PutTeki1_1p(8, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                Call PutTeki1_1p(18, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

                Call PutTeki1_1p(23, WG + ((B640 - 30) / 2) - 92, -200, 3, 3)
                Call PutTeki1_1p(28, WG + ((B640 - 30) / 2) + 92, -200, 3, 3)

            End If

            ' After this wave every inner slot from 20 to 29 has been used once, and no later tick
            ' in this method places an enemy.
            If m_GameTime = 3900 Then '=============

                Call PutBack1_0_0_Obj00p(19, WG + ((B640 - 30) / 2), -200, 3, 3)

                Call PutTeki1_1p(9, WG + ((B640 - 30) / 2) - 235, -200, 3, 3)
                Call PutTeki1_1p(19, WG + ((B640 - 30) / 2) + 235, -200, 3, 3)

                Call PutTeki1_1p(24, WG + ((B640 - 30) / 2) - 92, -200, 3, 3)
                Call PutTeki1_1p(29, WG + ((B640 - 30) / 2) + 92, -200, 3, 3)

            End If

            ' From 4500 on, stage 2 places clouds only. Cloud slots 20 to 29 are each used once,
            ' at 100-tick steps in blocks of five.
            If m_GameTime = 4500 Then '=============
                ' Clouds now follow the same two five-wave blocks as before. 4500 to 4900 fill
                ' slots 20 to 24, and 5500 to 5900 fill slots 25 up to MAX, with the same 600-tick
                ' gap between them.
                Call PutBack1_0_0_Obj00p(20, WG + ((B640 - 30) / 2), -200, 3, 3)
            End If

            If m_GameTime = 4600 Then '=============
                Call PutBack1_0_0_Obj00p(21, WG + ((B640 - 30) / 2), -200, 3, 3)
            End If

            If m_GameTime = 4700 Then '=============
                Call PutBack1_0_0_Obj00p(22, WG + ((B640 - 30) / 2), -200, 3, 3)
            End If

            If m_GameTime = 4800 Then '=============
                Call PutBack1_0_0_Obj00p(23, WG + ((B640 - 30) / 2), -200, 3, 3)
            End If

            If m_GameTime = 4900 Then '=============
                Call PutBack1_0_0_Obj00p(24, WG + ((B640 - 30) / 2), -200, 3, 3)
            End If

            If m_GameTime = 5500 Then '=============
                Call PutBack1_0_0_Obj00p(25, WG + ((B640 - 30) / 2), -200, 3, 3)
            End If

            If m_GameTime = 5600 Then '=============
                Call PutBack1_0_0_Obj00p(26, WG + ((B640 - 30) / 2), -200, 3, 3)
            End If

            If m_GameTime = 5700 Then '=============
                Call PutBack1_0_0_Obj00p(27, WG + ((B640 - 30) / 2), -200, 3, 3)
            End If

            If m_GameTime = 5800 Then '=============
                Call PutBack1_0_0_Obj00p(28, WG + ((B640 - 30) / 2), -200, 3, 3)
            End If

            If m_GameTime = 5900 Then '=============
                ' The final wave names its slot as ch_Back1_0_0_Obj00_MAX rather than a fixed
                ' number. It therefore always fills the top slot, while every earlier wave uses a
                ' literal index.
                Call PutBack1_0_0_Obj00p(ch_Back1_0_0_Obj00_MAX, WG + ((B640 - 30) / 2), -200, 3, 3)
            End If

        End If

    End Sub


    '描画   -------
    Private Sub DrawBack2_0_0_Obj00(ByVal CanvasWork As Bitmap)

        ' The train is drawn only for stage 3, although stages 2 and 4 also place objects in these
        ' same slot arrays.
        If m_Back_No = 3 Then

            ' The loop runs 0 To MAX inclusive, so it touches MAX + 1 = 30 slots. Only slots whose
            ' Active flag is exactly 1 are drawn.
            For n As Integer = 0 To ch_Back1_0_0_Obj00_MAX
                ' This method only reads slot state: Active, Px, Py and the shared Rt1_2. It never
                ' changes any of them, so what appears depends entirely on how slots were placed
                ' and moved before the draw.
                If ch_Back1_0_0_Obj00_Active(n) = 1 Then


                    '青　雲と汽車（基部）
                    Dim g As Graphics = Graphics.FromImage(CanvasWork)
                    ' All five train parts share one centre. The base is 80x720 at (Px-25,
                    ' Py-345), so its centre is (Px+15, Py+15). The 80x630 front wheels at (-25,
                    ' -300) and the 120x680 rear wheels at (-45, -325) land on the same centre
                    ' before their sideways offsets.
                    g.DrawImage(Me.PicBack2_0_0_Obj02.Image,
                                New Rectangle(New Point(ch_Back1_0_0_Obj00_Px(n) - 25,
                                                    ch_Back1_0_0_Obj00_Py(n) - 345), New Size(80, 720)),
                                 New Rectangle(0, 0, 80, 720), GraphicsUnit.Pixel)


                    '青　雲と汽車④（左前輪1）
                    g.Dispose()
                    ' Each part gets a fresh Graphics on the same bitmap after the previous one is
                    ' disposed. Parts drawn later cover earlier ones, so the base is at the bottom
                    ' and the second rear wheel is on top.
                    g = Graphics.FromImage(CanvasWork)
                    ' The left front wheel sits 160 left of centre and moves right as Rt1_2 grows.
                    ' Its partner below mirrors it, so the pair close in and spread out together.
                    g.DrawImage(Me.PicBack2_0_0_Obj01_1.Image,
                                New Rectangle(New Point(ch_Back1_0_0_Obj00_Px(n) - 25 - 160 + ch_Back1_0_0_Obj00_Rt1_2,
                                                        ch_Back1_0_0_Obj00_Py(n) - 300), New Size(80, 630)),
                                 New Rectangle(0, 0, 80, 630), GraphicsUnit.Pixel)


                    '青　雲と汽車③（左前輪2）
                    g.Dispose()
                    ' Worked example for the front pair: the left wheel's centre is Px − 145 +
                    ' Rt1_2 and the right wheel's is Px + 175 − Rt1_2. Each is therefore 160 −
                    ' Rt1_2 from the shared centre Px + 15. At Rt1_2 = 0 they are 160 either side,
                    ' and at Rt1_2 = 160 both sit on the centre.
                    g = Graphics.FromImage(CanvasWork)
                    g.DrawImage(Me.PicBack2_0_0_Obj01_2.Image,
                                New Rectangle(New Point(ch_Back1_0_0_Obj00_Px(n) - 25 + 160 - ch_Back1_0_0_Obj00_Rt1_2,
                                                        ch_Back1_0_0_Obj00_Py(n) - 300), New Size(80, 630)),
                                 New Rectangle(0, 0, 80, 630), GraphicsUnit.Pixel)


                    '青　雲と汽車②（後輪1）
                    g.Dispose()
                    ' Rt1_2 is a single field, not indexed by n. Every active slot's wheels are
                    ' offset by the same amount in a given frame.
                    g = Graphics.FromImage(CanvasWork)
                    ' The rear pair sit 260 from centre and use the same image on both sides. They
                    ' shift by Rt1_2 in the same mirrored way as the front pair.
                    g.DrawImage(Me.PicBack2_0_0_Obj00.Image,
                                New Rectangle(New Point(ch_Back1_0_0_Obj00_Px(n) - 45 - 260 + ch_Back1_0_0_Obj00_Rt1_2,
                                                        ch_Back1_0_0_Obj00_Py(n) - 325), New Size(120, 680)),
                                 New Rectangle(0, 0, 120, 680), GraphicsUnit.Pixel)


                    '青　雲と汽車①（後輪2）
                    g.Dispose()
                    ' Worked example for the rear pair: the 120-wide images have centres Px − 245
                    ' + Rt1_2 and Px + 275 − Rt1_2, each 260 − Rt1_2 from Px + 15. At Rt1_2 = 100
                    ' they are 160 either side, which is where the front pair sits at Rt1_2 = 0.
                    g = Graphics.FromImage(CanvasWork)
                    g.DrawImage(Me.PicBack2_0_0_Obj00.Image,
                                New Rectangle(New Point(ch_Back1_0_0_Obj00_Px(n) - 45 + 260 - ch_Back1_0_0_Obj00_Rt1_2,
                                                        ch_Back1_0_0_Obj00_Py(n) - 325), New Size(120, 680)),
                                 New Rectangle(0, 0, 120, 680), GraphicsUnit.Pixel)
                    ' This Dispose ends the per-slot sequence, so every Graphics made inside the
                    ' slot body is disposed before the next slot begins.
                    g.Dispose()

                End If

            Next

        End If

    End Sub
    '----------------



    '速度：＋
    '高度：－
    Private Sub PtnPutMoveBack2_0_0_Obj00()

        ' Only background 3 runs this schedule. The cloud slot for a tick is (time − 500) / 200;
        ' for example, 4100 gives slot 18 and 6100 gives slot 28.
        If m_Back_No = 3 Then


            ' The If blocks are independent and their tick values differ, so at most one block
            ' fires per call.
            If m_GameTime = 500 Then '=============
                ' Stage 3 clouds start at y = -720 with speed 4 and place one new slot every 200
                ' ticks from 500 to 6300. That covers all 30 slots exactly once.
                Call PutBack1_0_0_Obj00p(0, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            ' Enemies arrive in two runs. The first is 700 to 1300 with slots 10 to 13 and 20 to
            ' 23, and the second is 2100 to 2700 with slots 14 to 17 and 24 to 27. In between,
            ' 1500 to 1900 place clouds only.
            If m_GameTime = 700 Then '=============

                Call PutBack1_0_0_Obj00p(1, WG + ((B640 - 30) / 2), -720, 4, 4)

                ' Stage 3 enemies use slots 10 to 17 on the left (256 from centre) and 20 to 27 on
                ' the right, each used once. For that reason no reset is needed here.
                Call PutTeki1_1p(10, WG + ((B640 - 30) / 2) - 256, -200, 6, 6)
                ' Worked example: with WG = 0 and B640 = 640 the centre is 305, so this pair
                ' starts at x = 49 and x = 561. They start at y = −200, not the clouds' −720, and
                ' take 6, 6 where the clouds take 4, 4.
                Call PutTeki1_1p(20, WG + ((B640 - 30) / 2) + 256, -200, 6, 6)

            End If


            If m_GameTime = 900 Then '=============

                Call PutBack1_0_0_Obj00p(2, WG + ((B640 - 30) / 2), -720, 4, 4)

                Call PutTeki1_1p(11, WG + ((B640 - 30) / 2) - 256, -200, 6, 6)
                Call PutTeki1_1p(21, WG + ((B640 - 30) / 2) + 256, -200, 6, 6)

            End If


            If m_GameTime = 1100 Then '=============

                Call PutBack1_0_0_Obj00p(3, WG + ((B640 - 30) / 2), -720, 4, 4)

                Call PutTeki1_1p(12, WG + ((B640 - 30) / 2) - 256, -200, 6, 6)
                Call PutTeki1_1p(22, WG + ((B640 - 30) / 2) + 256, -200, 6, 6)

            End If


            If m_GameTime = 1300 Then '=============

                Call PutBack1_0_0_Obj00p(4, WG + ((B640 - 30) / 2), -720, 4, 4)

                Call PutTeki1_1p(13, WG + ((B640 - 30) / 2) - 256, -200, 6, 6)
                Call PutTeki1_1p(23, WG + ((B640 - 30) / 2) + 256, -200, 6, 6)

            End If


            ' From here until 2100, and again from 2900 to the end, each tick places a cloud
            ' alone.
            If m_GameTime = 1500 Then '=============
                Call PutBack1_0_0_Obj00p(5, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 1700 Then '=============
                Call PutBack1_0_0_Obj00p(6, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 1900 Then '=============
                Call PutBack1_0_0_Obj00p(7, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 2100 Then '=============

                Call PutBack1_0_0_Obj00p(8, WG + ((B640 - 30) / 2), -720, 4, 4)

                Call PutTeki1_1p(14, WG + ((B640 - 30) / 2) - 256, -200, 6, 6)
                Call PutTeki1_1p(24, WG + ((B640 - 30) / 2) + 256, -200, 6, 6)

            End If

            If m_GameTime = 2300 Then '=============

                Call PutBack1_0_0_Obj00p(9, WG + ((B640 - 30) / 2), -720, 4, 4)

                Call PutTeki1_1p(15, WG + ((B640 - 30) / 2) - 256, -200, 6, 6)
                Call PutTeki1_1p(25, WG + ((B640 - 30) / 2) + 256, -200, 6, 6)

            End If

            If m_GameTime = 2500 Then '=============

                Call PutBack1_0_0_Obj00p(10, WG + ((B640 - 30) / 2), -720, 4, 4)

                Call PutTeki1_1p(16, WG + ((B640 - 30) / 2) - 256, -200, 6, 6)
                Call PutTeki1_1p(26, WG + ((B640 - 30) / 2) + 256, -200, 6, 6)

            End If

            If m_GameTime = 2700 Then '=============

                Call PutBack1_0_0_Obj00p(11, WG + ((B640 - 30) / 2), -720, 4, 4)

                Call PutTeki1_1p(17, WG + ((B640 - 30) / 2) - 256, -200, 6, 6)
                Call PutTeki1_1p(27, WG + ((B640 - 30) / 2) + 256, -200, 6, 6)

            End If


            ' After the 2700 wave no enemy slot is touched again in this method. The rest of the
            ' stage is clouds only, up to slot MAX at 6300.
            If m_GameTime = 2900 Then '=============
                Call PutBack1_0_0_Obj00p(12, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 3100 Then '=============
                Call PutBack1_0_0_Obj00p(13, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 3300 Then '=============
                Call PutBack1_0_0_Obj00p(14, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 3500 Then '=============
                Call PutBack1_0_0_Obj00p(15, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 3700 Then '=============
                Call PutBack1_0_0_Obj00p(16, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 3900 Then '=============
                Call PutBack1_0_0_Obj00p(17, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 4100 Then '=============
                Call PutBack1_0_0_Obj00p(18, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 4300 Then '=============
                Call PutBack1_0_0_Obj00p(19, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If


            If m_GameTime = 4500 Then '=============
                Call PutBack1_0_0_Obj00p(20, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 4700 Then '=============
                Call PutBack1_0_0_Obj00p(21, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 4900 Then '=============
                Call PutBack1_0_0_Obj00p(22, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 5100 Then '=============
                Call PutBack1_0_0_Obj00p(23, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 5300 Then '=============
                Call PutBack1_0_0_Obj00p(24, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 5500 Then '=============
                Call PutBack1_0_0_Obj00p(25, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 5700 Then '=============
                Call PutBack1_0_0_Obj00p(26, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 5900 Then '=============
                Call PutBack1_0_0_Obj00p(27, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If


            If m_GameTime = 6100 Then '=============
                Call PutBack1_0_0_Obj00p(28, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 6300 Then '=============
                Call PutBack1_0_0_Obj00p(ch_Back1_0_0_Obj00_MAX, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

        End If

    End Sub


    ''' <summary>
    ''' This is background 4's schedule. Its cloud placements match background 3 tick for tick, so
    ''' slot = (time − 500) / 200 holds here too; for example, 3300 gives slot 14.
    ''' </summary>
    Private Sub PtnPutMoveBack4_0_0_Obj00()

        ' The gate is m_Back_No = 4 only. Background 6, which DrawBack4_0_0_Obj00 also draws for,
        ' gets no placements from this method.
        If m_Back_No = 4 Then

            If m_GameTime = 500 Then '=============
                ' Stage 4 repeats the stage 3 cloud timing and start values exactly, but places no
                ' enemies.
                Call PutBack1_0_0_Obj00p(0, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 700 Then '=============
                Call PutBack1_0_0_Obj00p(1, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 900 Then '=============
                Call PutBack1_0_0_Obj00p(2, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 1100 Then '=============
                Call PutBack1_0_0_Obj00p(3, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 1300 Then '=============
                Call PutBack1_0_0_Obj00p(4, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 1500 Then '=============
                Call PutBack1_0_0_Obj00p(5, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 1700 Then '=============
                Call PutBack1_0_0_Obj00p(6, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If


            If m_GameTime = 1900 Then '=============
                Call PutBack1_0_0_Obj00p(7, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If


            If m_GameTime = 2100 Then '=============
                Call PutBack1_0_0_Obj00p(8, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If


            If m_GameTime = 2300 Then '=============
                Call PutBack1_0_0_Obj00p(9, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If


            ' Enemy slots 0 to 19 are reset even though this stage places no enemies. Any still
            ' active from earlier are cleared at this tick.
            If m_GameTime = 2499 Then
                ' The loop again covers slots 0 to 19. This reset is the only way this method
                ' affects enemy slots.
                For n As Integer = 0 To 20 - 1
                    ' InitTeki1_1p is the only enemy routine called in this method. No PutTeki1_1p
                    ' follows, so reset slots are not filled again by background 4's schedule.
                    Call InitTeki1_1p(n)
                Next
            End If

            ' The reset tick 2499 falls between the 2300 and 2500 placements and matches no
            ' placement tick, so it never shares a call with a cloud placement.
            If m_GameTime = 2500 Then '=============
                Call PutBack1_0_0_Obj00p(10, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 2700 Then '=============
                Call PutBack1_0_0_Obj00p(11, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 2900 Then '=============
                Call PutBack1_0_0_Obj00p(12, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If


            If m_GameTime = 3100 Then '=============
                Call PutBack1_0_0_Obj00p(13, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 3300 Then '=============
                Call PutBack1_0_0_Obj00p(14, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 3500 Then '=============
                Call PutBack1_0_0_Obj00p(15, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 3700 Then '=============
                Call PutBack1_0_0_Obj00p(16, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If


            If m_GameTime = 3900 Then '=============
                Call PutBack1_0_0_Obj00p(17, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 4100 Then '=============
                Call PutBack1_0_0_Obj00p(18, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 4300 Then '=============
                Call PutBack1_0_0_Obj00p(19, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If


            If m_GameTime = 4500 Then '=============
                Call PutBack1_0_0_Obj00p(20, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 4700 Then '=============
                Call PutBack1_0_0_Obj00p(21, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 4900 Then '=============
                Call PutBack1_0_0_Obj00p(22, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 5100 Then '=============
                Call PutBack1_0_0_Obj00p(23, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 5300 Then '=============
                Call PutBack1_0_0_Obj00p(24, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 5500 Then '=============
                Call PutBack1_0_0_Obj00p(25, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 5700 Then '=============
                Call PutBack1_0_0_Obj00p(26, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 5900 Then '=============
                Call PutBack1_0_0_Obj00p(27, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If


            If m_GameTime = 6100 Then '=============
                Call PutBack1_0_0_Obj00p(28, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If

            If m_GameTime = 6300 Then '=============
                ' As in the other schedules, the last slot is named by MAX, so this wave fills the
                ' top slot whatever MAX is.
                Call PutBack1_0_0_Obj00p(ch_Back1_0_0_Obj00_MAX, WG + ((B640 - 30) / 2), -720, 4, 4)
            End If


        End If

    End Sub


    ''' <summary>
    ''' Suu501 and Suu900 bound the tick window in which the zooming background is drawn. Outside
    ''' it, nothing is drawn.
    ''' </summary>
    Private Sub Ptn_DrawBack4_0_0_Obj00(ByVal CanvasWork As Bitmap, ByVal Suu501 As Integer, ByVal Suu900 As Integer)

        ' m_Screen_No picks the frame size. 0 draws at base scale offset by WG, and 1 draws
        ' everything 1.6 times larger.
        If m_Screen_No = 0 Then

            ' The window includes both Suu501 and Suu900. `And` evaluates both comparisons.
            If m_GameTime >= Suu501 And m_GameTime <= Suu900 Then

                '青　雲と汽車（基部）
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' Let k = m_GameTime − Suu501. The whole 640 × 720 source is scaled to 3.2k × 3.6k
                ' with its top-left at (WG + 320 − 1.6k, 360 − 1.8k), so it grows about the fixed
                ' point (WG + 320, 360). At k = 0 it has zero size. At k = 200 it is 640 × 720 at
                ' (WG, 0), exactly 1:1. At k = 399 it is 1277 × 1436. The Double results become
                ' Integers using VB's round-half-to-even.
                g.DrawImage(Me.PicBack4_0_0_Obj00.Image,
                            New Rectangle(New Point(WG + 320 - 1.6 * (m_GameTime - Suu501), 360 - 1.8 * (m_GameTime - Suu501)),
                                      New Size(3.2 * (m_GameTime - Suu501), 3.6 * (m_GameTime - Suu501))),
                             New Rectangle(0, 0, 640, 720), GraphicsUnit.Pixel)
                ' The Graphics is disposed inside the window test, so each call that draws creates
                ' and releases exactly one.
                g.Dispose()

            End If

        End If


        ' The two screen tests are separate Ifs on exact values. Any m_Screen_No other than 0 or 1
        ' draws nothing here.
        If m_Screen_No = 1 Then

            ' This is the same inclusive window as screen 0. Only the geometry inside differs.
            If m_GameTime >= Suu501 And m_GameTime <= Suu900 Then

                '青　雲と汽車（基部）
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' Screen 1 uses no WG and grows about (640, 360), with every rate multiplied by
                ' 1.6. Worked example: at k = 125 the image is 640 × 720 at (320, 0). At k = 200
                ' it is 1024 × 1152 at (128, −216), and 128 + 512 = 640 confirms the centre.
                g.DrawImage(Me.PicBack4_0_0_Obj00.Image,
                            New Rectangle(New Point(640 - 1.6 * 1.6 * (m_GameTime - Suu501), 360 - 1.8 * 1.6 * (m_GameTime - Suu501)),
                                      New Size(3.2 * 1.6 * (m_GameTime - Suu501), 3.6 * 1.6 * (m_GameTime - Suu501))),
                             New Rectangle(0, 0, 640, 720), GraphicsUnit.Pixel)
                ' As on screen 0, one Graphics is created and disposed per drawing call.
                g.Dispose()

            End If

        End If

    End Sub

End Class
