' Two mirrored sprays of bullets are fired from enemy row 56 while m_Back_No is 3 or 4. Each spray
' keeps its own set of 65-by-180 arrays, indexed by enemy row and bullet slot. The Set method
' advances a per-row counter and, on every fifth count, arms nine slots in one volley through Put.
' Move then steers each active bullet with a tick-driven turn schedule, advances it, parks it once
' it leaves the play area and tests it against the player ship. Draw paints the active row-56
' bullets as rotated sprites on a work bitmap. The left and right sets differ only in starting
' headings and turn direction, which mirror each other about 270 degrees.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Fc_Teki1_1_BW_L_V9_Val0_0_0"

    ''' <summary>
    ''' Fires the single slot i when the row counter equals 4*i (i + 3*i), so slot 5 fires at count
    ''' 20. Put ignores the call if that slot is still active.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_BW_L_V9_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_BW_L_V9_Val0_0_0_cnt(Kazu0) = i + (3 * i) Then
            PutTeki1_1_BW_L_V9_Val0_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Fires a volley of nine slots, one from each block of 20 (i, 20+i, ... 160+i), when the row
    ''' counter equals 5*i. MoveTeki gives each block its own base heading, so the nine bullets
    ''' leave in a fan.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_BW_L_V9_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_BW_L_V9_Val0_0_0_cnt(Kazu0) = (5 * i) Then
            PutTeki1_1_BW_L_V9_Val0_0_0(Kazu0, i)
            PutTeki1_1_BW_L_V9_Val0_0_0(Kazu0, (20 + i))
            PutTeki1_1_BW_L_V9_Val0_0_0(Kazu0, (40 + i))
            PutTeki1_1_BW_L_V9_Val0_0_0(Kazu0, (60 + i))
            PutTeki1_1_BW_L_V9_Val0_0_0(Kazu0, (80 + i))
            PutTeki1_1_BW_L_V9_Val0_0_0(Kazu0, (100 + i))
            PutTeki1_1_BW_L_V9_Val0_0_0(Kazu0, (120 + i))
            PutTeki1_1_BW_L_V9_Val0_0_0(Kazu0, (140 + i))
            PutTeki1_1_BW_L_V9_Val0_0_0(Kazu0, (160 + i))
        End If
    End Sub
    ''' <summary>
    ''' Each call advances row Kazu0's counter by one before the volley checks, so a counter
    ''' starting from 0 is first tested at 1.
    ''' </summary>
    Private Sub SetTeki1_1_BW_L_V9_Val0_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer
        ch_Teki1_1_BW_L_V9_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 3 Then
        If Kazu0 = 56 Then
            'Ca0
            For i = 0 To 19
                ' Only one i can match a given count. Starting from 0, counts 5, 10, ... 90 fire
                ' columns 1 to 18 in turn, one volley every five calls.
                SetPtn5Teki1_1_BW_L_V9_Val0_0_0(Kazu0, i)
            Next
            ' The volley for count 90 fires before this reset, and the next call raises the
            ' counter to 1, so one cycle is 90 calls. Other rows or backgrounds are never reset
            ' here, and their counter keeps rising.
            If ch_Teki1_1_BW_L_V9_Val0_0_0_cnt(Kazu0) >= 90 Then
                ch_Teki1_1_BW_L_V9_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        End If
        ' Same schedule as background 3. The two backgrounds differ only in Put's spawn point and
        ' in the sprite drawn.
        If m_Back_No = 4 Then
        If Kazu0 = 56 Then
            'Ca0
            For i = 0 To 19
                SetPtn5Teki1_1_BW_L_V9_Val0_0_0(Kazu0, i)
            Next
            If ch_Teki1_1_BW_L_V9_Val0_0_0_cnt(Kazu0) >= 90 Then
                ch_Teki1_1_BW_L_V9_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        End If
    End Sub
    ''' <summary>
    ''' Turn schedule driven by the bullet's own tick counter drt. Ticks 1-3 snap the heading dr to
    ''' KakuDo0 degrees, and ticks 4-23 add KakuDo1 degrees per tick, so 20 ticks of -8 give -160
    ''' degrees. Ticks 24-400 add KakuDo2 per tick, so 377 ticks of -0.6 give about -226 degrees.
    ''' Example: a start of 250 degrees reaches 90 degrees after tick 23, then keeps curving slowly.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_BW_L_V9_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_BW_L_V9_Val0_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_BW_L_V9_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_L_V9_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_BW_L_V9_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If ch_Teki1_1_BW_L_V9_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_L_V9_Val0_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_BW_L_V9_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If ch_Teki1_1_BW_L_V9_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_L_V9_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_BW_L_V9_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        ' Once the counter passes 400 it restarts, so the next call snaps the heading back to
        ' KakuDo0 and the whole curve repeats.
        If ch_Teki1_1_BW_L_V9_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_BW_L_V9_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    ''' <summary>
    ''' Walks every row and slot but applies the turn schedule only to row 56 on backgrounds 3 and
    ''' 4. Other active bullets keep a fixed heading.
    ''' </summary>
    Private Sub MoveTeki1_1_BW_L_V9_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To 64
            For j = 0 To 179
                If ch_Teki1_1_BW_L_V9_Val0_0_0_active(i, j) = 1 Then
                    If m_Back_No = 3 Or m_Back_No = 4 Then
                        If i = 56 Then
                            ' Each block of 20 slots gets its own base heading, 8 degrees apart
                            ' and alternating around 250 (250, 242, 258, 234 ... 218, 282). All
                            ' blocks turn by -8 degrees per tick and then -0.6, which spreads the
                            ' volley into a fan.
                            If j >= 0 And j <= 19 Then Move_Ptn_No1_Teki1_1_BW_L_V9_Val0_0_0(i, j, 250, -8, -0.6)
                            If j >= 20 And j <= 39 Then Move_Ptn_No1_Teki1_1_BW_L_V9_Val0_0_0(i, j, 242, -8, -0.6)
                            If j >= 40 And j <= 59 Then Move_Ptn_No1_Teki1_1_BW_L_V9_Val0_0_0(i, j, 258, -8, -0.6)
                            If j >= 60 And j <= 79 Then Move_Ptn_No1_Teki1_1_BW_L_V9_Val0_0_0(i, j, 234, -8, -0.6)
                            If j >= 80 And j <= 99 Then Move_Ptn_No1_Teki1_1_BW_L_V9_Val0_0_0(i, j, 266, -8, -0.6)
                            If j >= 100 And j <= 119 Then Move_Ptn_No1_Teki1_1_BW_L_V9_Val0_0_0(i, j, 226, -8, -0.6)
                            If j >= 120 And j <= 139 Then Move_Ptn_No1_Teki1_1_BW_L_V9_Val0_0_0(i, j, 274, -8, -0.6)
                            If j >= 140 And j <= 159 Then Move_Ptn_No1_Teki1_1_BW_L_V9_Val0_0_0(i, j, 218, -8, -0.6)
                            If j >= 160 And j <= 179 Then Move_Ptn_No1_Teki1_1_BW_L_V9_Val0_0_0(i, j, 282, -8, -0.6)
                        End If
                    End If
                    ' The step is speed times the cosine or sine of the heading in radians. With
                    ' dx = dy = 10 and a heading of 250 degrees, one tick moves about -3.4 in x
                    ' and -9.4 in y.
                    ch_Teki1_1_BW_L_V9_Val0_0_0_x(i, j) += ch_Teki1_1_BW_L_V9_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_BW_L_V9_Val0_0_0_dr(i, j))
                    ch_Teki1_1_BW_L_V9_Val0_0_0_y(i, j) += ch_Teki1_1_BW_L_V9_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_BW_L_V9_Val0_0_0_dr(i, j))
                    ' Margins of 130 horizontally and 60 vertically let the sprite leave the view
                    ' fully before it is retired. The right limit also includes twice WG.
                    If ch_Teki1_1_BW_L_V9_Val0_0_0_x(i, j) <= -130 Or ch_Teki1_1_BW_L_V9_Val0_0_0_x(i, j) >= B640 + (WG * 2) + 130 Or ch_Teki1_1_BW_L_V9_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_BW_L_V9_Val0_0_0_y(i, j) >= B720 + 60 Then
                        ' Retired slots are parked far to the right at mid-height with zero speed
                        ' and marked inactive. Put only arms inactive slots, so this frees the
                        ' slot for reuse.
                        ch_Teki1_1_BW_L_V9_Val0_0_0_x(i, j) = B640 + 2550
                        ch_Teki1_1_BW_L_V9_Val0_0_0_y(i, j) = (B720 - 10) / 2
                        ch_Teki1_1_BW_L_V9_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_BW_L_V9_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_BW_L_V9_Val0_0_0_active(i, j) = 0
                    End If
                    If ch_Teki1_1_BW_L_V9_Val0_0_0_x(i, j) > 0 Then
                        ' The test is skipped when the ship is inactive or BonBon is already
                        ' nonzero. A hit only sets BonBon to 1; the bullet keeps flying.
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 30 wide (Px+20 to Px+50) and 40 tall (Py+30 to Py+70)
                            ' around the ship position. For example, with Px = 100 and Py = 200, a
                            ' bullet at (130, 250) sets BonBon.
                            If ch_Teki1_1_BW_L_V9_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_BW_L_V9_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_BW_L_V9_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_BW_L_V9_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Only row 56 is drawn, and only on backgrounds 3 and 4. Each background has its own sprite
    ''' image and size.
    ''' </summary>
    Private Sub DrawTeki1_1_BW_L_V9_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        If m_Back_No = 3 Then
        Dim i As Integer
        For i = 56 To 56
            Dim j As Integer
            For j = 0 To 179
                If ch_Teki1_1_BW_L_V9_Val0_0_0_active(i, j) = 1 Then
                    Dim mtx5 As New System.Drawing.Drawing2D.Matrix()
                    ' Rotates about the bullet's rounded centre by the heading in degrees minus
                    ' 90, rounded to a whole degree by CInt. A heading of 90 degrees (toward
                    ' larger y) draws the image unrotated, and 270 degrees turns it 180.
                    mtx5.RotateAt(CInt(-90 + (ch_Teki1_1_BW_L_V9_Val0_0_0_dr(i, j) * 180 / Math.PI)), New PointF(CType(ch_Teki1_1_BW_L_V9_Val0_0_0_x(i, j), Integer), CType(ch_Teki1_1_BW_L_V9_Val0_0_0_y(i, j), Integer)))
                    ' A Graphics and a Matrix are created and disposed for each bullet, so every
                    ' bullet gets its own transform.
                    Dim g6 As Graphics = Graphics.FromImage(CanvasWork)
                    g6.Transform = mtx5
                    ' The 20-by-58 sprite is placed with its centre on the bullet point (offsets
                    ' 10 and 29), so the rotation turns it about its middle.
                    g6.DrawImage(PicSt3_Sfs2_2_Val00.Image, New Rectangle(CType(ch_Teki1_1_BW_L_V9_Val0_0_0_x(i, j) - 10, Integer), CType(ch_Teki1_1_BW_L_V9_Val0_0_0_y(i, j) - 29, Integer), 20, 58), New Rectangle(0, 0, 20, 58), GraphicsUnit.Pixel)
                    g6.Dispose()
                    mtx5.Dispose()
                End If
            Next
        Next
        End If
        If m_Back_No = 4 Then
        Dim i As Integer
        For i = 56 To 56
            Dim j As Integer
            For j = 0 To 179
                If ch_Teki1_1_BW_L_V9_Val0_0_0_active(i, j) = 1 Then
                    Dim mtx5 As New System.Drawing.Drawing2D.Matrix()
                    mtx5.RotateAt(CInt(-90 + (ch_Teki1_1_BW_L_V9_Val0_0_0_dr(i, j) * 180 / Math.PI)), New PointF(CType(ch_Teki1_1_BW_L_V9_Val0_0_0_x(i, j), Integer), CType(ch_Teki1_1_BW_L_V9_Val0_0_0_y(i, j), Integer)))
                    Dim g6 As Graphics = Graphics.FromImage(CanvasWork)
                    g6.Transform = mtx5
                    ' Background 4 uses a 22-by-62 sprite, centred the same way with offsets 11
                    ' and 31.
                    g6.DrawImage(PicSt4_Fbs3_11_Val01.Image, New Rectangle(CType(ch_Teki1_1_BW_L_V9_Val0_0_0_x(i, j) - 11, Integer), CType(ch_Teki1_1_BW_L_V9_Val0_0_0_y(i, j) - 31, Integer), 22, 62), New Rectangle(0, 0, 22, 62), GraphicsUnit.Pixel)
                    g6.Dispose()
                    mtx5.Dispose()
                End If
            Next
        Next
        End If
    End Sub
#End Region

#Region "Fc_Teki1_1_BW_R_V9_Val0_0_0"

    ''' <summary>
    ''' Puts every slot of every row into the same parked, inactive state MoveTeki gives retired
    ''' bullets. It also zeroes each row's volley counter, so Set's count starts from 0.
    ''' </summary>
    Private Sub InitTeki1_1_BW_R_V9_Val0_0_0()
        Dim j As Integer
        Dim i As Integer
        For j = 0 To 64
            For i = 0 To 179
                ch_Teki1_1_BW_R_V9_Val0_0_0_x(j, i) = B640 + 2550
                ch_Teki1_1_BW_R_V9_Val0_0_0_y(j, i) = (B720 - 10) / 2
                ch_Teki1_1_BW_R_V9_Val0_0_0_dx(j, i) = 0
                ch_Teki1_1_BW_R_V9_Val0_0_0_dy(j, i) = 0
                ch_Teki1_1_BW_R_V9_Val0_0_0_dr(j, i) = 0
                ch_Teki1_1_BW_R_V9_Val0_0_0_drt(j, i) = 0
                ch_Teki1_1_BW_R_V9_Val0_0_0_acnt(j, i) = 0
                ch_Teki1_1_BW_R_V9_Val0_0_0_stf(j, i) = 0
                ch_Teki1_1_BW_R_V9_Val0_0_0_bonbon(j, i) = 0
                ch_Teki1_1_BW_R_V9_Val0_0_0_bonbon_cnt(j, i) = 0
                ch_Teki1_1_BW_R_V9_Val0_0_0_active(j, i) = 0
            Next
            ch_Teki1_1_BW_R_V9_Val0_0_0_cnt(j) = 0
        Next
    End Sub
    ''' <summary>
    ''' Arms slot Kazu1 of row Kazu0 only when that slot is free. An active slot is left untouched,
    ''' so a volley never restarts a bullet in flight.
    ''' </summary>
    Private Sub PutTeki1_1_BW_R_V9_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_BW_R_V9_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
        If m_Back_No = 3 Then
        If Kazu0 = 56 Then
            ' On background 3 the spawn point is the enemy position shifted by a fixed amount (x
            ' +91, y -242). The x value also adds weighted Rt1_2, Rt1_3 and Rt1_4 terms.
            ch_Teki1_1_BW_R_V9_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 23 + 38 + (0.9 * ch_Teki1_1_Rt1_2(Kazu0)) + (2.1 * ch_Teki1_1_Rt1_3(Kazu0)) + (7.9 * ch_Teki1_1_Rt1_4(Kazu0)) + 76
            ch_Teki1_1_BW_R_V9_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 40 - 163
        End If
        End If
        If m_Back_No = 4 Then
        If Kazu0 = 56 Then
            ' On background 4 the spawn point rides a circle of radius 194 at angle 270 -
            ' 1.1*Rt1_10 degrees. With Rt1_10 = 0 the cosine is 0 and the sine is -1, so x is Px +
            ' 105 + Rt1_2 + 1.7*Rt1_3 and y is Py - 241.
            ch_Teki1_1_BW_R_V9_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 + 90 + ch_Teki1_1_Rt1_2(Kazu0) + (1.7 * ch_Teki1_1_Rt1_3(Kazu0)) + 90 + (194 * Math.Cos((270 - (1.1 * ch_Teki1_1_Rt1_10(Kazu0))) * Math.PI / 180))
            ch_Teki1_1_BW_R_V9_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 23 - 43 - 50 - 115 + 194 + (194 * Math.Sin((270 - (1.1 * ch_Teki1_1_Rt1_10(Kazu0))) * Math.PI / 180))
        End If
        End If
        ' For any other row or background the position is not set above, so the slot keeps its
        ' earlier coordinates. Speed is 10 per tick on both axes.
        ch_Teki1_1_BW_R_V9_Val0_0_0_dx(Kazu0, Kazu1) = 10
        ch_Teki1_1_BW_R_V9_Val0_0_0_dy(Kazu0, Kazu1) = 10
        ' The starting heading of 270 degrees (1.5 pi) points toward smaller y until the first
        ' tick of MoveTeki's schedule sets the block's base angle.
        ch_Teki1_1_BW_R_V9_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * 1.5
        ' Clearing drt makes the turn schedule start again at tick 1.
        ch_Teki1_1_BW_R_V9_Val0_0_0_drt(Kazu0, Kazu1) = 0
        ch_Teki1_1_BW_R_V9_Val0_0_0_acnt(Kazu0, Kazu1) = 0
        ch_Teki1_1_BW_R_V9_Val0_0_0_stf(Kazu0, Kazu1) = 1
        ch_Teki1_1_BW_R_V9_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
        ch_Teki1_1_BW_R_V9_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
        ch_Teki1_1_BW_R_V9_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    Private Sub SetPtn1Teki1_1_BW_R_V9_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_BW_R_V9_Val0_0_0_cnt(Kazu0) = i + (3 * i) Then
            PutTeki1_1_BW_R_V9_Val0_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Right-set volley: at count 5*i it fires nine slots, one per 20-slot block.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_BW_R_V9_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_BW_R_V9_Val0_0_0_cnt(Kazu0) = (5 * i) Then
            PutTeki1_1_BW_R_V9_Val0_0_0(Kazu0, i)
            PutTeki1_1_BW_R_V9_Val0_0_0(Kazu0, (20 + i))
            PutTeki1_1_BW_R_V9_Val0_0_0(Kazu0, (40 + i))
            PutTeki1_1_BW_R_V9_Val0_0_0(Kazu0, (60 + i))
            PutTeki1_1_BW_R_V9_Val0_0_0(Kazu0, (80 + i))
            PutTeki1_1_BW_R_V9_Val0_0_0(Kazu0, (100 + i))
            PutTeki1_1_BW_R_V9_Val0_0_0(Kazu0, (120 + i))
            PutTeki1_1_BW_R_V9_Val0_0_0(Kazu0, (140 + i))
            PutTeki1_1_BW_R_V9_Val0_0_0(Kazu0, (160 + i))
        End If
    End Sub
    ''' <summary>
    ''' Same cycle as the left set: volleys at counts 5 through 90, then the counter wraps to 0.
    ''' </summary>
    Private Sub SetTeki1_1_BW_R_V9_Val0_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer
        ch_Teki1_1_BW_R_V9_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 3 Then
        If Kazu0 = 56 Then
            'Ca0
            For i = 0 To 19
                SetPtn5Teki1_1_BW_R_V9_Val0_0_0(Kazu0, i)
            Next
            If ch_Teki1_1_BW_R_V9_Val0_0_0_cnt(Kazu0) >= 90 Then
                ch_Teki1_1_BW_R_V9_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        End If
        If m_Back_No = 4 Then
        If Kazu0 = 56 Then
            'Ca0
            For i = 0 To 19
                SetPtn5Teki1_1_BW_R_V9_Val0_0_0(Kazu0, i)
            Next
            If ch_Teki1_1_BW_R_V9_Val0_0_0_cnt(Kazu0) >= 90 Then
                ch_Teki1_1_BW_R_V9_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        End If
    End Sub
    ''' <summary>
    ''' Same tick schedule as the left set. The mirror image comes only from the arguments MoveTeki
    ''' passes in.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_BW_R_V9_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_BW_R_V9_Val0_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_BW_R_V9_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_R_V9_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_BW_R_V9_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If ch_Teki1_1_BW_R_V9_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_R_V9_Val0_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_BW_R_V9_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If ch_Teki1_1_BW_R_V9_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_R_V9_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_BW_R_V9_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        If ch_Teki1_1_BW_R_V9_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_BW_R_V9_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    Private Sub MoveTeki1_1_BW_R_V9_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To 64
            For j = 0 To 179
                If ch_Teki1_1_BW_R_V9_Val0_0_0_active(i, j) = 1 Then
                    If m_Back_No = 3 Or m_Back_No = 4 Then
                        If i = 56 Then
                            ' Base headings alternate around 290 degrees (290, 298, 282 ... 322,
                            ' 258) and turn positively. For example, 290 + 20*8 = 450, which is 90
                            ' degrees, the same heading the left set reaches from 250.
                            If j >= 0 And j <= 19 Then Move_Ptn_No1_Teki1_1_BW_R_V9_Val0_0_0(i, j, 290, 8, 0.6)
                            If j >= 20 And j <= 39 Then Move_Ptn_No1_Teki1_1_BW_R_V9_Val0_0_0(i, j, 298, 8, 0.6)
                            If j >= 40 And j <= 59 Then Move_Ptn_No1_Teki1_1_BW_R_V9_Val0_0_0(i, j, 282, 8, 0.6)
                            If j >= 60 And j <= 79 Then Move_Ptn_No1_Teki1_1_BW_R_V9_Val0_0_0(i, j, 306, 8, 0.6)
                            If j >= 80 And j <= 99 Then Move_Ptn_No1_Teki1_1_BW_R_V9_Val0_0_0(i, j, 274, 8, 0.6)
                            If j >= 100 And j <= 119 Then Move_Ptn_No1_Teki1_1_BW_R_V9_Val0_0_0(i, j, 314, 8, 0.6)
                            If j >= 120 And j <= 139 Then Move_Ptn_No1_Teki1_1_BW_R_V9_Val0_0_0(i, j, 266, 8, 0.6)
                            If j >= 140 And j <= 159 Then Move_Ptn_No1_Teki1_1_BW_R_V9_Val0_0_0(i, j, 322, 8, 0.6)
                            If j >= 160 And j <= 179 Then Move_Ptn_No1_Teki1_1_BW_R_V9_Val0_0_0(i, j, 258, 8, 0.6)
                        End If
                    End If
                    ch_Teki1_1_BW_R_V9_Val0_0_0_x(i, j) += ch_Teki1_1_BW_R_V9_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_BW_R_V9_Val0_0_0_dr(i, j))
                    ch_Teki1_1_BW_R_V9_Val0_0_0_y(i, j) += ch_Teki1_1_BW_R_V9_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_BW_R_V9_Val0_0_0_dr(i, j))
                    ' Uses the same retirement bounds and parking values as the left set.
                    If ch_Teki1_1_BW_R_V9_Val0_0_0_x(i, j) <= -130 Or ch_Teki1_1_BW_R_V9_Val0_0_0_x(i, j) >= B640 + (WG * 2) + 130 Or ch_Teki1_1_BW_R_V9_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_BW_R_V9_Val0_0_0_y(i, j) >= B720 + 60 Then
                        ch_Teki1_1_BW_R_V9_Val0_0_0_x(i, j) = B640 + 2550
                        ch_Teki1_1_BW_R_V9_Val0_0_0_y(i, j) = (B720 - 10) / 2
                        ch_Teki1_1_BW_R_V9_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_BW_R_V9_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_BW_R_V9_Val0_0_0_active(i, j) = 0
                    End If
                    If ch_Teki1_1_BW_R_V9_Val0_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 And ch_Jiki1_1_BonBon = 0 Then
                            ' Uses the same player hit box as the left set.
                            If ch_Teki1_1_BW_R_V9_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_BW_R_V9_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_BW_R_V9_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_BW_R_V9_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Draws with the same sprites, sizes and rotation as the left set. The mirrored look comes
    ''' from the headings alone.
    ''' </summary>
    Private Sub DrawTeki1_1_BW_R_V9_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        If m_Back_No = 3 Then
        Dim i As Integer
        For i = 56 To 56
            Dim j As Integer
            For j = 0 To 179
                If ch_Teki1_1_BW_R_V9_Val0_0_0_active(i, j) = 1 Then
                    Dim mtx5 As New System.Drawing.Drawing2D.Matrix()
                    mtx5.RotateAt(CInt(-90 + (ch_Teki1_1_BW_R_V9_Val0_0_0_dr(i, j) * 180 / Math.PI)), New PointF(CType(ch_Teki1_1_BW_R_V9_Val0_0_0_x(i, j), Integer), CType(ch_Teki1_1_BW_R_V9_Val0_0_0_y(i, j), Integer)))
                    Dim g6 As Graphics = Graphics.FromImage(CanvasWork)
                    g6.Transform = mtx5
                    g6.DrawImage(PicSt3_Sfs2_2_Val00.Image, New Rectangle(CType(ch_Teki1_1_BW_R_V9_Val0_0_0_x(i, j) - 10, Integer), CType(ch_Teki1_1_BW_R_V9_Val0_0_0_y(i, j) - 29, Integer), 20, 58), New Rectangle(0, 0, 20, 58), GraphicsUnit.Pixel)
                    g6.Dispose()
                    mtx5.Dispose()
                End If
            Next
        Next
        End If
        If m_Back_No = 4 Then
        Dim i As Integer
        For i = 56 To 56
            Dim j As Integer
            For j = 0 To 179
                If ch_Teki1_1_BW_R_V9_Val0_0_0_active(i, j) = 1 Then
                    Dim mtx5 As New System.Drawing.Drawing2D.Matrix()
                    mtx5.RotateAt(CInt(-90 + (ch_Teki1_1_BW_R_V9_Val0_0_0_dr(i, j) * 180 / Math.PI)), New PointF(CType(ch_Teki1_1_BW_R_V9_Val0_0_0_x(i, j), Integer), CType(ch_Teki1_1_BW_R_V9_Val0_0_0_y(i, j), Integer)))
                    Dim g6 As Graphics = Graphics.FromImage(CanvasWork)
                    g6.Transform = mtx5
                    g6.DrawImage(PicSt4_Fbs3_11_Val01.Image, New Rectangle(CType(ch_Teki1_1_BW_R_V9_Val0_0_0_x(i, j) - 11, Integer), CType(ch_Teki1_1_BW_R_V9_Val0_0_0_y(i, j) - 31, Integer), 22, 62), New Rectangle(0, 0, 22, 62), GraphicsUnit.Pixel)
                    g6.Dispose()
                    mtx5.Dispose()
                End If
            Next
        Next
        End If
    End Sub
#End Region

End Class
