' Resets the state of the background, the player, the enemy parts and the items by calling their
' Init routines in a fixed sequence, then handles two background layers. Layer 0 is a full-column
' image: MoveBack0_0_0 advances a vertical offset each frame and wraps it at B720, and
' Ptn_DrawBack0_0_0 draws the image twice, stacked, at that offset, with DisplayBack0_0_0 choosing
' the image from m_Back_No. Layer 1 is a small pool of objects. PutBack1_0_0_Obj00p activates a
' slot, MoveBack1_0_0_Obj00 moves active slots down and parks them again once they leave the
' screen, and the two Kaihei routines drive a shared slide offset. DrawBack1_0_0_Obj00 uses that
' offset to move two counter-rotating pieces toward and away from each other.
Option Explicit On
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic
Imports System

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '背景Backの部品


    '****************************************************************************************************
    '*　　　初期化
    '****************************************************************************************************
    Private Sub InitData1_1()
        ' The two background initialisers shown here only assign their own fields, so their place
        ' in this sequence does not change any other group's starting state.
        InitBack0_0_0()
        InitBack1_0_0_Obj00()

        InitJiki1_1()
        InitJiki1_1Shot1_1()
        InitJiki1_1_Stb1_1_Shot1_1()
        InitJiki1_1_Bakuhatuen1_1_0()

        InitTeki1_1()
        InitTeki1_1_Bakuhatuen1_1_0()

        InitTeki1_1_C_V1_Val0_0_0()

        InitTeki1_1_C_V2_Val0_0_0()
        InitTeki1_1_C_V2_Val1_0_0()
        InitTeki1_1_C_V2_Val2_0_0()
        InitTeki1_1_C_Ut_V2_Val0_0_0()

        InitTeki1_1_C_V3_Val0_0_0()
        InitTeki1_1_C_L_V3_Val0_0_0()
        InitTeki1_1_C_R_V3_Val0_0_0()
        InitTeki1_1_C_L_V4_Val0_0_0()
        InitTeki1_1_C_R_V4_Val0_0_0()

        InitTeki1_1_C_V5_Val0_0_0()
        InitTeki1_1_C_L_V5_Val0_0_0()
        InitTeki1_1_C_R_V5_Val0_0_0()

        InitTeki1_1_Arm_L_V3_Val0_0_0()
        InitTeki1_1_Arm_L_V3_Val1_0_0()
        InitTeki1_1_Arm_R_V3_Val0_0_0()
        InitTeki1_1_Arm_R_V3_Val1_0_0()

        InitTeki1_1_Arm_L_V5_Val0_0_0()
        InitTeki1_1_Arm_R_V5_Val0_0_0()

        InitTeki1_1_Arm_L_V7_Val0_0_0()
        InitTeki1_1_Arm_R_V7_Val0_0_0()

        InitTeki1_1_V36_Val0_0_0()
        InitTeki1_1_V36_Val0_0_1()

        InitTeki1_1_Setuno_L_V1_Val0_0_0()
        InitTeki1_1_Setuno_L_V1_Val1_0_0()
        InitTeki1_1_Setuno_L_V1_Val2_0_0()
        InitTeki1_1_Setuno_R_V1_Val0_0_0()
        InitTeki1_1_Setuno_R_V1_Val1_0_0()
        InitTeki1_1_Setuno_R_V1_Val2_0_0()

        InitTeki1_1_Setuno_L_V3_Val0_0_0()
        InitTeki1_1_Setuno_R_V3_Val0_0_0()

        InitTeki1_1_Setuno_L_V6_Val0_0_0()
        InitTeki1_1_Setuno_R_V6_Val0_0_0()

        InitTeki1_1_Setuno_L_V7_Val0_0_0()
        InitTeki1_1_Setuno_R_V7_Val0_0_0()

        InitTeki1_1_Hou_C_V1_Val0_0_0()
        InitTeki1_1_Hou_L_V1_Val0_0_0()
        InitTeki1_1_Hou_L_V1_Val1_0_0()
        InitTeki1_1_Hou_R_V1_Val0_0_0()
        InitTeki1_1_Hou_R_V1_Val1_0_0()

        InitTeki1_1_V18_108_En_C_Val0_0_0()
        InitTeki1_1_V18_108_En_L_Val0_0_0()
        InitTeki1_1_V18_108_En_L_Val1_0_0()
        InitTeki1_1_V18_108_En_R_Val0_0_0()
        InitTeki1_1_V18_108_En_R_Val1_0_0()

        InitTeki1_1_YW_V2_Val0_0_0()
        InitTeki1_1_YW_V2_Val1_0_0()
        InitTeki1_1_YW_V2_Val2_0_0()

        InitTeki1_1_YW_BW_V2_Val0_0_0()
        InitTeki1_1_YW_BW_V2_Val1_0_0()
        InitTeki1_1_YW_BW_V2_Val2_0_0()
        InitTeki1_1_YW_BW_V2_Val3_0_0()
        InitTeki1_1_YW_BW_V2_Val4_0_0()
        InitTeki1_1_YW_BW_V2_Val5_0_0()
        InitTeki1_1_YW_BW_V2_Val6_0_0()

        InitTeki1_1_BW_Setuno_V2_Val0_0_0()
        InitTeki1_1_BW_Setuno_V2_Val1_0_0()
        InitTeki1_1_BW_Setuno_V2_Val2_0_0()


        InitTeki1_1_BW_V2_Val0_0_0()
        InitTeki1_1_BW_V2_Val1_0_0()
        InitTeki1_1_BW_V2_Val2_0_0()
        InitTeki1_1_BW_V2_Val3_0_0()
        InitTeki1_1_BW_V2_Val4_0_0()
        InitTeki1_1_BW_V2_Val5_0_0()
        InitTeki1_1_BW_V2_Val6_0_0()
        InitTeki1_1_BW_V2_Val7_0_0()
        InitTeki1_1_BW_V2_Val8_0_0()

        InitTeki1_1_BW_L_V2_Val0_0_0()
        InitTeki1_1_BW_R_V2_Val0_0_0()

        InitTeki1_1_BW_L_V3_Val0_0_0()
        InitTeki1_1_BW_R_V3_Val0_0_0()

        InitTeki1_1_BW_L_V5_Val0_0_0()
        InitTeki1_1_BW_R_V5_Val0_0_0()

        InitTeki1_1_BW_L_V7_Val0_0_0()
        InitTeki1_1_BW_R_V7_Val0_0_0()

        InitTeki1_1_BW_L_V9_Val0_0_0()
        InitTeki1_1_BW_R_V9_Val0_0_0()

        InitItem1_1()
    End Sub

    'Back0_0_0****************************************************************************************************
    Private Sub InitBack0_0_0()
        ' Px starts at WG, the left edge of the play column, the same edge that the black fill in
        ' Ptn_DrawBack0_0_0 starts from. Py starts at 0, which puts the upper copy of the image
        ' just above the canvas and the lower copy at the top.
        ch_Back0_0_0_Px = WG
        ch_Back0_0_0_Py = 0
        ch_Back0_0_0_Dx = WG
        ch_Back0_0_0_Dy = 2
    End Sub

    ''' <summary>
    ''' The offset only moves while m_Back_No is 0 to 5 and m_GameTime is at least -200. For any
    ''' other value, including 6, which DisplayBack0_0_0 still draws, Py keeps its last value and
    ''' the picture stands still.
    ''' </summary>
    Private Sub MoveBack0_0_0()
        If m_Back_No >= 0 And m_Back_No <= 5 Then
            If m_GameTime >= -200 Then
                If m_GameTime >= 2501 And m_GameTime <= 6000 Then
                    ch_Back0_0_0_Dx = WG
                    ' Between game times 2501 and 6000 the speed ramps up: at time 3001 with speed
                    ' level 0, Dy = 2 + 0.02 * 500 = 12 per frame. From 6001 on it falls back to 2
                    ' + m_Back_Speed_Level.
                    ch_Back0_0_0_Dy = 2 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501)
                    ' Px is pinned to WG again every frame, so the layer never drifts sideways.
                    ch_Back0_0_0_Px = ch_Back0_0_0_Dx
                    ch_Back0_0_0_Py += ch_Back0_0_0_Dy
                    ' When Py reaches B720 it wraps back to 0.
                    If ch_Back0_0_0_Py >= B720 Then
                        ch_Back0_0_0_Py = 0
                    End If
                Else
                    ch_Back0_0_0_Dx = WG
                    ch_Back0_0_0_Dy = 2 + m_Back_Speed_Level
                    ch_Back0_0_0_Px = ch_Back0_0_0_Dx
                    ch_Back0_0_0_Py += ch_Back0_0_0_Dy
                    If ch_Back0_0_0_Py >= B720 Then
                        ch_Back0_0_0_Py = 0
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The 640x720 image is drawn as four 320x360 quadrants, twice. The first copy's top edge is at
    ''' Py-720 and the second's is at Py, so with Py = 100 the copies cover -620..100 and 100..820
    ''' and meet without a gap. When Py wraps to 0 the picture looks the same as at 720, provided
    ''' B720 is 720.
    ''' </summary>
    Private Sub Ptn_DrawBack0_0_0(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        If m_Back_On = 1 Then
            ' Each Using block disposes its Graphics once the four quadrants of one copy are
            ' drawn.
            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                gCanvas.DrawImage(Img, _
                        New Rectangle(New Point(ch_Back0_0_0_Px, ch_Back0_0_0_Py - 720), New Size(320, 360)), _
                        New Rectangle(New Point(0, 0), New Size(320, 360)), _
                        GraphicsUnit.Pixel)
                gCanvas.DrawImage(Img, _
                        New Rectangle(New Point(ch_Back0_0_0_Px + 320, ch_Back0_0_0_Py - 720), New Size(320, 360)), _
                        New Rectangle(New Point(320, 0), New Size(320, 360)), _
                        GraphicsUnit.Pixel)
                gCanvas.DrawImage(Img, _
                        New Rectangle(New Point(ch_Back0_0_0_Px, ch_Back0_0_0_Py - 360), New Size(320, 360)), _
                        New Rectangle(New Point(0, 360), New Size(320, 360)), _
                        GraphicsUnit.Pixel)
                gCanvas.DrawImage(Img, _
                        New Rectangle(New Point(ch_Back0_0_0_Px + 320, ch_Back0_0_0_Py - 360), New Size(320, 360)), _
                        New Rectangle(New Point(320, 360), New Size(320, 360)), _
                        GraphicsUnit.Pixel)
            End Using

            ' This is the second, lower copy, whose top edge sits at Py.
            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                gCanvas.DrawImage(Img, _
                        New Rectangle(New Point(ch_Back0_0_0_Px, ch_Back0_0_0_Py), New Size(320, 360)), _
                        New Rectangle(New Point(0, 0), New Size(320, 360)), _
                        GraphicsUnit.Pixel)
                gCanvas.DrawImage(Img, _
                        New Rectangle(New Point(ch_Back0_0_0_Px + 320, ch_Back0_0_0_Py), New Size(320, 360)), _
                        New Rectangle(New Point(320, 0), New Size(320, 360)), _
                        GraphicsUnit.Pixel)
                gCanvas.DrawImage(Img, _
                        New Rectangle(New Point(ch_Back0_0_0_Px, ch_Back0_0_0_Py + 360), New Size(320, 360)), _
                        New Rectangle(New Point(0, 360), New Size(320, 360)), _
                        GraphicsUnit.Pixel)
                gCanvas.DrawImage(Img, _
                        New Rectangle(New Point(ch_Back0_0_0_Px + 320, ch_Back0_0_0_Py + 360), New Size(320, 360)), _
                        New Rectangle(New Point(320, 360), New Size(320, 360)), _
                        GraphicsUnit.Pixel)
            End Using
        Else
            ' With the background off, only the play column from WG, B640 wide and B720 high, is
            ' blanked.
            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                gCanvas.FillRectangle(Brushes.Black, WG, 0, B640, B720)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Maps the stage number to an image: 0 and 1 share PicBack0_0_0, and 5 and 6 share
    ''' PicBack4_0_0. Any other value draws nothing, not even the black fill, and leaves the canvas
    ''' unchanged.
    ''' </summary>
    Private Sub DisplayBack0_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 0 Or m_Back_No = 1 Then
            Ptn_DrawBack0_0_0(CanvasWork, Me.PicBack0_0_0.Image)
        End If

        If m_Back_No = 2 Then
            Ptn_DrawBack0_0_0(CanvasWork, Me.PicBack1_0_0.Image)
        End If

        If m_Back_No = 3 Then
            Ptn_DrawBack0_0_0(CanvasWork, Me.PicBack2_0_0.Image)
        End If

        If m_Back_No = 4 Then
            Ptn_DrawBack0_0_0(CanvasWork, Me.PicBack3_0_0.Image)
        End If

        If m_Back_No = 5 Then
            Ptn_DrawBack0_0_0(CanvasWork, Me.PicBack4_0_0.Image)
        End If

        If m_Back_No = 6 Then
            Ptn_DrawBack0_0_0(CanvasWork, Me.PicBack4_0_0.Image)
        End If

    End Sub

    'Back1_0_0_Obj00****************************************************************************************************
    Private Sub InitBack1_0_0_Obj00()
        ' Every slot is parked inactive at Py 8550, far below the screen. Px is the left edge that
        ' centres a 30-pixel width in the B640-wide column that starts at WG, and the heading is
        ' 90 degrees.
        Dim bi1_1 As Integer
        For bi1_1 = 0 To ch_Back1_0_0_Obj00_MAX
            ch_Back1_0_0_Obj00_Px(bi1_1) = (B640 - 30) / 2 + WG
            ch_Back1_0_0_Obj00_Py(bi1_1) = 8550
            ch_Back1_0_0_Obj00_Dx(bi1_1) = 0
            ch_Back1_0_0_Obj00_Dy(bi1_1) = 0
            ch_Back1_0_0_Obj00_Mrt1_1(bi1_1) = 0
            ch_Back1_0_0_Obj00_Mr1_1(bi1_1) = 90
            ch_Back1_0_0_Obj00_Active(bi1_1) = 0
        Next bi1_1

        ' Rt1_1 is the frame counter of the opening cycle and Rt1_2 is the slide offset that the
        ' cycle produces. Both are shared by all slots, so every active object opens by the same
        ' amount.
        ch_Back1_0_0_Obj00_Rt1_1 = 0
        ch_Back1_0_0_Obj00_Rt1_2 = 0
    End Sub

    ''' <summary>
    ''' Only an inactive slot is filled. Calling this on an active slot changes nothing and reports
    ''' nothing, so the caller must pick a free index from 0 to ch_Back1_0_0_Obj00_MAX.
    ''' </summary>
    Private Sub PutBack1_0_0_Obj00p(ByVal bi1_1 As Integer, ByVal PUT_PX As Integer, ByVal PUT_PY As Integer, ByVal ADD_DX As Integer, ByVal ADD_DY As Integer)
        If ch_Back1_0_0_Obj00_Active(bi1_1) = 0 Then
            ch_Back1_0_0_Obj00_Px(bi1_1) = PUT_PX
            ch_Back1_0_0_Obj00_Py(bi1_1) = PUT_PY
            ch_Back1_0_0_Obj00_Dx(bi1_1) = ADD_DX
            ch_Back1_0_0_Obj00_Dy(bi1_1) = ADD_DY
            ch_Back1_0_0_Obj00_Mrt1_1(bi1_1) = 0
            ch_Back1_0_0_Obj00_Mr1_1(bi1_1) = 90
            ch_Back1_0_0_Obj00_Active(bi1_1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Objects move while m_Back_No is 2 to 5, but DrawBack1_0_0_Obj00 shows them only for 2. The
    ''' Kaihei routines run first, so the offset is updated before this frame's movement and
    ''' drawing.
    ''' </summary>
    Private Sub MoveBack1_0_0_Obj00()
        If m_Back_No >= 2 And m_Back_No <= 5 Then

            KaiheiBack1_0_0_Obj00()
            KaiheiBack2_0_0_Obj00()

            Dim bi1_1 As Integer

            For bi1_1 = 0 To ch_Back1_0_0_Obj00_MAX
                If ch_Back1_0_0_Obj00_Active(bi1_1) = 1 Then
                    ' The heading is forced to 90 degrees every frame. Since cos(90°) is zero up
                    ' to floating-point rounding and sin is 1, Dx has almost no effect and Py
                    ' grows by Dy per frame.
                    ch_Back1_0_0_Obj00_Mr1_1(bi1_1) = 90
                    ch_Back1_0_0_Obj00_Px(bi1_1) += (ch_Back1_0_0_Obj00_Dx(bi1_1) * Math.Cos(ch_Back1_0_0_Obj00_Mr1_1(bi1_1) * Math.PI / 180))
                    ch_Back1_0_0_Obj00_Py(bi1_1) += (ch_Back1_0_0_Obj00_Dy(bi1_1) * Math.Sin(ch_Back1_0_0_Obj00_Mr1_1(bi1_1) * Math.PI / 180))
                    If ch_Back1_0_0_Obj00_Py(bi1_1) >= B720 + 200 Then '画面下へ抜けたら消す
                        ' The slot gets the same parked values that InitBack1_0_0_Obj00 sets, so
                        ' PutBack1_0_0_Obj00p can reuse it.
                        ch_Back1_0_0_Obj00_Px(bi1_1) = (B640 - 30) / 2 + WG
                        ch_Back1_0_0_Obj00_Py(bi1_1) = 8550
                        ch_Back1_0_0_Obj00_Active(bi1_1) = 0
                    End If
                End If
            Next bi1_1

        End If
    End Sub

    ''' <summary>
    ''' For stage 2 the counter runs a 301-frame cycle. Frames 31..150 add 1 to the offset, a total
    ''' of +120, and frames 151..180 hold it. Frames 181..300 subtract 1, a total of -120, and at
    ''' 301 the counter resets, so over a full cycle the offset returns to where it started.
    ''' </summary>
    Private Sub KaiheiBack1_0_0_Obj00()
        If m_Back_No = 2 Then
            ch_Back1_0_0_Obj00_Rt1_1 += 1
            If ch_Back1_0_0_Obj00_Rt1_1 >= 31 And ch_Back1_0_0_Obj00_Rt1_1 <= 150 Then
                ch_Back1_0_0_Obj00_Rt1_2 += 1
            End If

            If ch_Back1_0_0_Obj00_Rt1_1 >= 181 And ch_Back1_0_0_Obj00_Rt1_1 <= 300 Then
                ch_Back1_0_0_Obj00_Rt1_2 -= 1
            End If

            If ch_Back1_0_0_Obj00_Rt1_1 >= 301 Then
                ch_Back1_0_0_Obj00_Rt1_1 = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stage 3 uses the same counters with 100-frame ramps: +1 over 31..130 and -1 over 181..280.
    ''' The two routines share Rt1_1 and Rt1_2, so the offset returns to its start only when a whole
    ''' cycle runs under one m_Back_No.
    ''' </summary>
    Private Sub KaiheiBack2_0_0_Obj00()
        If m_Back_No = 3 Then
            ch_Back1_0_0_Obj00_Rt1_1 += 1
            If ch_Back1_0_0_Obj00_Rt1_1 >= 31 And ch_Back1_0_0_Obj00_Rt1_1 <= 130 Then
                ch_Back1_0_0_Obj00_Rt1_2 += 1
            End If

            If ch_Back1_0_0_Obj00_Rt1_1 >= 181 And ch_Back1_0_0_Obj00_Rt1_1 <= 280 Then
                ch_Back1_0_0_Obj00_Rt1_2 -= 1
            End If

            If ch_Back1_0_0_Obj00_Rt1_1 >= 301 Then
                ch_Back1_0_0_Obj00_Rt1_1 = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws the 342x108 base plate with its left edge at Px-156 and its top at Py-39. It then
    ''' draws two 170x170 pieces that turn in opposite directions by 2 degrees per unit of
    ''' m_GameTime.
    ''' </summary>
    Private Sub DrawBack1_0_0_Obj00(ByVal CanvasWork As Bitmap)
        If m_Back_No = 2 Then
            Dim bi1_1 As Integer

            For bi1_1 = 0 To ch_Back1_0_0_Obj00_MAX
                If ch_Back1_0_0_Obj00_Active(bi1_1) = 1 Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                        gCanvas.DrawImage(PicBack1_0_0_Obj00.Image, _
                        New Rectangle(New Point(ch_Back1_0_0_Obj00_Px(bi1_1) - 156, ch_Back1_0_0_Obj00_Py(bi1_1) - 39), New Size(342, 108)), _
                        New Rectangle(New Point(0, 0), New Size(342, 108)), _
                        GraphicsUnit.Pixel)
                    End Using

                    ' 回転の中心
                    Dim m As New System.Drawing.Drawing2D.Matrix()
                    ' The pivot is the centre of the left piece. Its left edge works out to
                    ' Px-305+Rt1_2, so the centre is Px-220+Rt1_2, and its y is Py-70+85 = Py+15.
                    ' The piece therefore moves right as the offset grows.
                    m.RotateAt(2 * m_GameTime, _
                       New Point(ch_Back1_0_0_Obj00_Px(bi1_1) - 70 - 85 - 320 + 170 + ch_Back1_0_0_Obj00_Rt1_2 + 85, _
                            ch_Back1_0_0_Obj00_Py(bi1_1) - 70 + 85))

                    ' A separate Graphics object carries the rotation, so the transform does not
                    ' affect the plate or the other piece. It and the matrix are disposed by hand
                    ' right after the draw.
                    Dim g2 As Graphics = Graphics.FromImage(CanvasWork)
                    g2.Transform = m

                    g2.DrawImage(PicBack1_0_0_Obj01.Image, _
                        New Rectangle(New Point(ch_Back1_0_0_Obj00_Px(bi1_1) - 70 - 85 - 320 + 170 + ch_Back1_0_0_Obj00_Rt1_2, ch_Back1_0_0_Obj00_Py(bi1_1) - 70), New Size(170, 170)), _
                        New Rectangle(New Point(0, 0), New Size(170, 170)), _
                        GraphicsUnit.Pixel)
                    g2.Dispose()
                    m.Dispose()

                    Dim m2 As New System.Drawing.Drawing2D.Matrix()
                    ' The right piece's left edge is Px+165-Rt1_2, so its pivot is Px+250-Rt1_2
                    ' and it moves left as the offset grows. With Rt1_2 = 120 the two centres are
                    ' Px-100 and Px+130, 230 apart instead of 470.
                    m2.RotateAt(-2 * m_GameTime, _
                            New Point(ch_Back1_0_0_Obj00_Px(bi1_1) - 70 + 85 + 320 - 170 - ch_Back1_0_0_Obj00_Rt1_2 + 85, _
                               ch_Back1_0_0_Obj00_Py(bi1_1) - 70 + 85))
                    Dim g3 As Graphics = Graphics.FromImage(CanvasWork)
                    g3.Transform = m2

                    g3.DrawImage(PicBack1_0_0_Obj01.Image, _
                    New Rectangle(New Point(ch_Back1_0_0_Obj00_Px(bi1_1) - 70 + 85 + 320 - 170 - ch_Back1_0_0_Obj00_Rt1_2, ch_Back1_0_0_Obj00_Py(bi1_1) - 70), New Size(170, 170)), _
                   New Rectangle(New Point(0, 0), New Size(170, 170)), _
                   GraphicsUnit.Pixel)
                    g3.Dispose()
                    m2.Dispose()
                End If
            Next bi1_1

        End If
    End Sub

End Class
