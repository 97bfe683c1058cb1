' Moves, draws and resets three groups of enemy shots. Each group is stored in parallel
' two-dimensional arrays on the form, indexed by an enemy row (0–64) and a shot column, with an
' active flag marking the slots in flight. The stage number m_Back_No decides which rows are
' touched. For the V3 group, Init clears the arrays, and SetTeki… counts calls per row and
' activates three slots at a time through Put; each frame, Move sets the heading, advances the
' position, parks shots that leave the field and flags a ship hit, and Draw renders active shots
' rotated to their heading. The file moves and draws the Ut_V2 group and only resets the L_V3
' group, and all three park idle slots at the same off-field point.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '//////////////////////////////////////////////////////
    'Teki1_1_C_Ut_V2_Val0_0_0

    'Teki1_1_C_V3_Val0_0_0


    'Teki1_1_C_L_V3_Val0_0_0
#Region "Teki1_1_C_Ut_V2_Val0_0_0"

#Region "Move"
    ''' <summary>
    ''' Scans every row 0–64 and column 0–79 of the Ut_V2 shots, but only active slots do anything.
    ''' For stages 1 and 3 it first calls Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0 with a base angle
    ''' and two equal step values, then advances the position, parks the shot if it left the field,
    ''' and tests it against the ship.
    ''' </summary>
    Private Sub MoveTeki1_1_C_Ut_V2_Val0_0_0()
        Dim i, j As Integer
        For i = 0 To 64
            For j = 0 To 79
                If (ch_Teki1_1_C_Ut_V2_Val0_0_0_active(i, j) = 1) Then
                    If (m_Back_No = 1) Then
                        ' Stage 1, rows 12–15: columns form four blocks of 20, and the step sign
                        ' alternates block by block (+0.9, −0.9, +0.9, −0.9).
                        If ((i >= 12) And (i <= 15)) Then
                            If ((j >= 0) And (j <= 19)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 90, 0.9, 0.9)
                            If ((j >= 20) And (j <= 39)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 90, -0.9, -0.9)
                            If ((j >= 40) And (j <= 59)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 90, 0.9, 0.9)
                            If ((j >= 60) And (j <= 79)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 90, -0.9, -0.9)
                        End If
                        ' Rows 22–27 take a per-row base of 270 plus ch_Teki1_1_Mr1_1(i), and the
                        ' sign is split by halves: columns 0–39 get +0.9 and columns 40–79 get
                        ' −0.9.
                        If ((i >= 22) And (i <= 27)) Then
                            If ((j >= 0) And (j <= 19)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 270 + ch_Teki1_1_Mr1_1(i), 0.9, 0.9)
                            If ((j >= 20) And (j <= 39)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 270 + ch_Teki1_1_Mr1_1(i), 0.9, 0.9)
                            If ((j >= 40) And (j <= 59)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 270 + ch_Teki1_1_Mr1_1(i), -0.9, -0.9)
                            If ((j >= 60) And (j <= 79)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 270 + ch_Teki1_1_Mr1_1(i), -0.9, -0.9)
                        End If
                    End If
                    If (m_Back_No = 3) Then
                        ' Stage 3, rows 37 and 40 split by halves like rows 22–27 but with a fixed
                        ' base of 90. Rows 38 and 39 below alternate block by block, in opposite
                        ' phase to each other.
                        If ((i = 37) Or (i = 40)) Then
                            If ((j >= 0) And (j <= 19)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 90, 0.9, 0.9)
                            If ((j >= 20) And (j <= 39)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 90, 0.9, 0.9)
                            If ((j >= 40) And (j <= 59)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 90, -0.9, -0.9)
                            If ((j >= 60) And (j <= 79)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 90, -0.9, -0.9)
                        End If
                        If ((i = 38)) Then
                            If ((j >= 0) And (j <= 19)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 90, -0.9, -0.9)
                            If ((j >= 20) And (j <= 39)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 90, 0.9, 0.9)
                            If ((j >= 40) And (j <= 59)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 90, -0.9, -0.9)
                            If ((j >= 60) And (j <= 79)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 90, 0.9, 0.9)
                        End If
                        If ((i = 39)) Then
                            If ((j >= 0) And (j <= 19)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 90, 0.9, 0.9)
                            If ((j >= 20) And (j <= 39)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 90, -0.9, -0.9)
                            If ((j >= 40) And (j <= 59)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 90, 0.9, 0.9)
                            If ((j >= 60) And (j <= 79)) Then Call Move_Ptn_No1_Teki1_1_C_Ut_V2_Val0_0_0((i), (j), 90, -0.9, -0.9)
                        End If
                    End If

                    ' Polar step: dr is the heading in radians, and dx and dy scale its cosine and
                    ' sine into the per-call change of x and y.
                    ch_Teki1_1_C_Ut_V2_Val0_0_0_x(i, j) += ch_Teki1_1_C_Ut_V2_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_C_Ut_V2_Val0_0_0_dr(i, j))
                    ch_Teki1_1_C_Ut_V2_Val0_0_0_y(i, j) += ch_Teki1_1_C_Ut_V2_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_C_Ut_V2_Val0_0_0_dr(i, j))

                    ' A shot is cleared once it is more than 130 px beyond either edge of the
                    ' width B640 + WG × 2, or 60 px above 0 or below B720.
                    If (ch_Teki1_1_C_Ut_V2_Val0_0_0_x(i, j) <= -130) Or (ch_Teki1_1_C_Ut_V2_Val0_0_0_x(i, j) >= B640 + WG * 2 + 130) Or (ch_Teki1_1_C_Ut_V2_Val0_0_0_y(i, j) <= -60) Or (ch_Teki1_1_C_Ut_V2_Val0_0_0_y(i, j) >= B720 + 60) Then
                        ' Parking point far to the right of the field and halfway down, the same
                        ' values the Init routines write, so a parked slot matches a never-used
                        ' one. Zeroing the speed keeps it from drifting, and clearing active frees
                        ' the slot.
                        ch_Teki1_1_C_Ut_V2_Val0_0_0_x(i, j) = (B640 + 2550)
                        ch_Teki1_1_C_Ut_V2_Val0_0_0_y(i, j) = (B720 - 10) / 2
                        ch_Teki1_1_C_Ut_V2_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_C_Ut_V2_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_C_Ut_V2_Val0_0_0_active(i, j) = 0
                    End If
                    '/////////////////////////////////////////////////////////////////////////////////////
                    'ボンバーを置いたかどうか//////////////////////////////////////////////////
                    If (ch_Teki1_1_C_Ut_V2_Val0_0_0_x(i, j) > 0) Then
                        ' The hit is checked while the ship is active and no hit has yet
                        ' been marked.
                        If (ch_Jiki1_1_Active = 1) And (ch_Jiki1_1_BonBon = 0) Then
                            ' The hit box is relative to the ship's Px and Py: x from Px+20 to
                            ' Px+50 and y from Py+30 to Py+70, a 30 × 40 area with both edges
                            ' included. For Px = 100 and Py = 200, a shot at (135, 250) hits and
                            ' one at (151, 250) does not.
                            If (ch_Teki1_1_C_Ut_V2_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20) And (ch_Teki1_1_C_Ut_V2_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_C_Ut_V2_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30) And (ch_Teki1_1_C_Ut_V2_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70) Then
                                    ' Only the flag is set here. Once it is 1, the enclosing check
                                    ' stops every later shot in the same pass from testing.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                    '// ボンバーを置いたかどうか////////////////////////////////////////////////
                    '-----------------------------------------------------------------------------------------
                End If
            Next j
        Next i
    End Sub
#End Region

#Region "Draw"
    ''' <summary>
    ''' Draws only the rows the mover steers for the current stage (stage 1: rows 12–15 and 22–27;
    ''' stage 3: rows 37–40). Each sprite gets its own Graphics on CanvasWork, disposed right after,
    ''' so no transform carries over to the next shot.
    ''' </summary>
    Private Sub DrawTeki1_1_C_Ut_V2_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim i, j As Integer
        If (m_Back_No = 1) Then
            For i = 12 To 15
                For j = 0 To 79
                    If (ch_Teki1_1_C_Ut_V2_Val0_0_0_active(i, j) = 1) Then
                        Dim Work_Max As New Drawing2D.Matrix()
                        ' The rotation is dr converted to degrees, minus 90, about the shot's own
                        ' point: dr = π/2 gives no turn and dr = π gives 90°. CInt rounds the
                        ' angle to whole degrees, and x and y become integers for the Point.
                        Work_Max.RotateAt(CInt(-90 + ch_Teki1_1_C_Ut_V2_Val0_0_0_dr(i, j) * 180 / (Math.PI)), New Point((ch_Teki1_1_C_Ut_V2_Val0_0_0_x(i, j)), (ch_Teki1_1_C_Ut_V2_Val0_0_0_y(i, j)))) '回転の中心の座標を指定
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Work_Max
                        ' The 24 × 42 image is placed with its centre on (x, y), so the rotation
                        ' spins it about its middle. For x = 300 and y = 100 the destination
                        ' starts at (288, 79).
                        g.DrawImage(PicSt1_Sfs0_2_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_Ut_V2_Val0_0_0_x(i, j) - 24 / 2), CInt(ch_Teki1_1_C_Ut_V2_Val0_0_0_y(i, j) - 42 / 2)), New Size(24, 42)), New Rectangle(0, 0, 24, 42), GraphicsUnit.Pixel) '座標を基準に回転
                        g.Dispose()
                        Work_Max.Dispose()
                    End If
                Next j
            Next i
            ' Rows 22–27 are drawn after rows 12–15, so they appear on top where the two overlap.
            For i = 22 To 27
                For j = 0 To 79
                    If (ch_Teki1_1_C_Ut_V2_Val0_0_0_active(i, j) = 1) Then
                        Dim Work_Max As New Drawing2D.Matrix()
                        Work_Max.RotateAt(CInt(-90 + ch_Teki1_1_C_Ut_V2_Val0_0_0_dr(i, j) * 180 / (Math.PI)), New Point((ch_Teki1_1_C_Ut_V2_Val0_0_0_x(i, j)), (ch_Teki1_1_C_Ut_V2_Val0_0_0_y(i, j)))) '回転の中心の座標を指定
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Work_Max
                        g.DrawImage(PicSt1_Sfs0_2_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_Ut_V2_Val0_0_0_x(i, j) - 24 / 2), CInt(ch_Teki1_1_C_Ut_V2_Val0_0_0_y(i, j) - 42 / 2)), New Size(24, 42)), New Rectangle(0, 0, 24, 42), GraphicsUnit.Pixel) '座標を基準に回転
                        g.Dispose()
                        Work_Max.Dispose()
                    End If
                Next j
            Next i
        End If
        If (m_Back_No = 3) Then
            For i = 37 To 40
                For j = 0 To 79
                    If (ch_Teki1_1_C_Ut_V2_Val0_0_0_active(i, j) = 1) Then
                        Dim Work_Max As New Drawing2D.Matrix()
                        Work_Max.RotateAt(CInt(-90 + ch_Teki1_1_C_Ut_V2_Val0_0_0_dr(i, j) * 180 / (Math.PI)), New Point((ch_Teki1_1_C_Ut_V2_Val0_0_0_x(i, j)), (ch_Teki1_1_C_Ut_V2_Val0_0_0_y(i, j)))) '回転の中心の座標を指定
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Work_Max
                        ' Stage 3 uses a 42 × 50 sprite, again centred on the shot, with its
                        ' top-left corner at (x − 21, y − 25).
                        g.DrawImage(PicSt3_Sfs1_4_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_Ut_V2_Val0_0_0_x(i, j) - 42 / 2), CInt(ch_Teki1_1_C_Ut_V2_Val0_0_0_y(i, j) - 50 / 2)), New Size(42, 50)), New Rectangle(0, 0, 42, 50), GraphicsUnit.Pixel) '座標を基準に回転
                        g.Dispose()
                        Work_Max.Dispose()
                    End If
                Next j
            Next i
        End If
    End Sub
#End Region


#End Region
#Region "Teki1_1_C_V3_Val0_0_0"

#Region "Init"
    ''' <summary>
    ''' Resets all 65 × 60 V3 slots to the parked, inactive state and zeroes each row's spawn
    ''' counter, so the counting in SetTeki… starts over.
    ''' </summary>
    Private Sub InitTeki1_1_C_V3_Val0_0_0()
        Dim i, j As Integer
        For i = 0 To 64
            For j = 0 To 59
                ch_Teki1_1_C_V3_Val0_0_0_x(i, j) = (B640 + 2550)
                ch_Teki1_1_C_V3_Val0_0_0_y(i, j) = (B720 - 10) / 2
                ch_Teki1_1_C_V3_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_C_V3_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_C_V3_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_C_V3_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_C_V3_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_C_V3_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_C_V3_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_C_V3_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_C_V3_Val0_0_0_active(i, j) = 0
            Next j
            ch_Teki1_1_C_V3_Val0_0_0_cnt(i) = 0
        Next i
    End Sub
#End Region

#Region "Put"
    ''' <summary>
    ''' Activates one V3 slot only if it is inactive, so a call for a live shot leaves that shot
    ''' unchanged. Position and heading are set only for stage 3 rows 41–43 and stage 4 rows 28–55,
    ''' relative to that row's ch_Teki1_1_Px and ch_Teki1_1_Py.
    ''' </summary>
    Private Sub PutTeki1_1_C_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_C_V3_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            If (m_Back_No = 3) Then
                If ((Kazu0 >= 41) And (Kazu0 <= 43)) Then
                    If ((Kazu1 >= 0) And (Kazu1 <= 59)) Then
                        ' The offsets reduce to Px + 15 and Py + 84 (1 + 14 and −15 + 45 + 54).
                        ch_Teki1_1_C_V3_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 1 + 14)
                        ch_Teki1_1_C_V3_Val0_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 15 + 45 + 54)
                    End If
                    ' π/2 radians points straight down the screen, matching the 90° heading
                    ' MoveTeki… gives columns 0–19.
                    ch_Teki1_1_C_V3_Val0_0_0_dr(Kazu0, Kazu1) = (Math.PI / 2)
                End If
            End If
            If (m_Back_No = 4) Then
                If ((Kazu0 >= 28) And (Kazu0 <= 55)) Then
                    If ((Kazu1 >= 0) And (Kazu1 <= 59)) Then
                        ' The stage 4 offsets reduce to Px + 15 and Py + 141 (−6 + 21 and −15 + 50
                        ' + 106).
                        ch_Teki1_1_C_V3_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 6 + 21)
                        ch_Teki1_1_C_V3_Val0_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 15 + 50 + 106)
                    End If
                    ch_Teki1_1_C_V3_Val0_0_0_dr(Kazu0, Kazu1) = (Math.PI / 2)
                End If
            End If

            If ((Kazu1 >= 0) And (Kazu1 <= 59)) Then
                ' A speed of 13 px per call along the heading, used by MoveTeki… as the cosine and
                ' sine factors.
                ch_Teki1_1_C_V3_Val0_0_0_dx(Kazu0, Kazu1) = 13
                ch_Teki1_1_C_V3_Val0_0_0_dy(Kazu0, Kazu1) = 13
            End If
            ch_Teki1_1_C_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active makes the slot visible to MoveTeki… and DrawTeki… on their next
            ' calls.
            ch_Teki1_1_C_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' When the row's counter equals 5 × i, activates column i in each of the three 20-column
    ''' blocks (i, 20 + i and 40 + i), one shot per block. For i = 3 the counter must be 15, and
    ''' columns 3, 23 and 43 are used.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) = 5 * i) Then
            Call PutTeki1_1_C_V3_Val0_0_0(Kazu0, i)
            Call PutTeki1_1_C_V3_Val0_0_0(Kazu0, 4 * 5 + i)
            Call PutTeki1_1_C_V3_Val0_0_0(Kazu0, 4 * 5 * 2 + i)
        End If
    End Sub
    ''' <summary>
    ''' The same triple spawn on a three-step spacing: a counter of 3 × i activates columns i, 20 +
    ''' i and 40 + i.
    ''' </summary>
    Private Sub SetPtn3Teki1_1_C_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) = 3 * i) Then
            Call PutTeki1_1_C_V3_Val0_0_0(Kazu0, i)
            Call PutTeki1_1_C_V3_Val0_0_0(Kazu0, 4 * 5 + i)
            Call PutTeki1_1_C_V3_Val0_0_0(Kazu0, 4 * 5 * 2 + i)
        End If
    End Sub
    ''' <summary>
    ''' Called once per step for one row. The counter is raised before the checks, and at most one
    ''' SetPtn5 call in the loop can match, because 5 × i differs for each i.
    ''' </summary>
    Private Sub SetTeki1_1_C_V3_Val0_0_0(ByVal Kazu0 As Integer)
        Dim WCnt As Integer
        ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) += 1
        If (m_Back_No = 3) Then
            If ((Kazu0 >= 41) And (Kazu0 <= 43)) Then
                For WCnt = 0 To 19 '0-19
                    Call SetPtn5Teki1_1_C_V3_Val0_0_0(Kazu0, WCnt)
                Next WCnt
                ' Triples are spawned at counts 5, 10, …, 95, that is, columns 1–19 of each block.
                ' At 95 the loop spawns i = 19 before this reset, and the next call counts from 1.
                ' A column is reused next cycle only if its shot has been parked, since Put skips
                ' active slots.
                If (ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) >= 19 * 5) Then ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        If (m_Back_No = 4) Then
            If ((Kazu0 >= 28) And (Kazu0 <= 55)) Then
                For WCnt = 0 To 19 '0-19
                    Call SetPtn5Teki1_1_C_V3_Val0_0_0(Kazu0, WCnt)
                Next WCnt
                If (ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) >= 19 * 5) Then ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

#End Region

#Region "Move"
    ''' <summary>
    ''' Fixed-heading pattern: converts whole degrees to radians for dr (98° gives about 1.710 rad)
    ''' and keeps no timer.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_V3_1_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer)
        ch_Teki1_1_C_V3_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
    End Sub
    ''' <summary>
    ''' Timed turning pattern driven by drt, which counts calls for this slot. Ticks 1–11 hold the
    ''' heading at KakuDo0 degrees, ticks 12–74 add KakuDo1 degrees per call and ticks 75–400 add
    ''' KakuDo2. With KakuDo1 = 0.9, the shot turns 63 × 0.9 = 56.7° during the second phase.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_C_V3_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) += 1
        If ((ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) >= 1) And (ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) <= 11)) Then ch_Teki1_1_C_V3_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        If ((ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) >= 12) And (ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) <= 74)) Then ch_Teki1_1_C_V3_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        If ((ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) >= 75) And (ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) <= 400)) Then ch_Teki1_1_C_V3_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180

        ' After tick 400, drt returns to 0, so the next call counts 1 and snaps the heading back
        ' to KakuDo0.
        If (ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) >= 400 + 1) Then ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) = 0
    End Sub
    ''' <summary>
    ''' Follows the same per-call flow as the Ut_V2 mover but over 60 columns, and each V3 slot gets
    ''' a fixed heading on every call.
    ''' </summary>
    Private Sub MoveTeki1_1_C_V3_Val0_0_0()
        Dim i, j As Integer
        For i = 0 To 64
            For j = 0 To 59
                If (ch_Teki1_1_C_V3_Val0_0_0_active(i, j) = 1) Then
                    If (m_Back_No = 3) Then
                        If ((i >= 41) And (i <= 43)) Then
                            ' The three blocks fly at 90°, 98° and 82°. At speed 13, 98° moves
                            ' about −1.8 px in x and +12.9 px in y per call, and 82° moves +1.8 px
                            ' in x, so each triple from SetPtn5 fans out downward.
                            If ((j >= 0) And (j <= 19)) Then Call Move_Ptn_No1_Teki1_1_C_V3_1_Val0_0_0((i), (j), +90)
                            If ((j >= 20) And (j <= 39)) Then Call Move_Ptn_No1_Teki1_1_C_V3_1_Val0_0_0((i), (j), +90 + 8)
                            If ((j >= 40) And (j <= 59)) Then Call Move_Ptn_No1_Teki1_1_C_V3_1_Val0_0_0((i), (j), +90 - 8)
                        End If
                    End If
                    If (m_Back_No = 4) Then
                        If ((i >= 28) And (i <= 55)) Then
                            If ((j >= 0) And (j <= 19)) Then Call Move_Ptn_No1_Teki1_1_C_V3_1_Val0_0_0((i), (j), +90)
                            If ((j >= 20) And (j <= 39)) Then Call Move_Ptn_No1_Teki1_1_C_V3_1_Val0_0_0((i), (j), +90 + 8)
                            If ((j >= 40) And (j <= 59)) Then Call Move_Ptn_No1_Teki1_1_C_V3_1_Val0_0_0((i), (j), +90 - 8)
                        End If
                    End If
                    ' With dr = π/2 and dx = dy = 13, x stays the same and y grows by 13.
                    ch_Teki1_1_C_V3_Val0_0_0_x(i, j) += ch_Teki1_1_C_V3_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_C_V3_Val0_0_0_dr(i, j))
                    ch_Teki1_1_C_V3_Val0_0_0_y(i, j) += ch_Teki1_1_C_V3_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_C_V3_Val0_0_0_dr(i, j))

                    ' Uses the same field limits and parking as the Ut_V2 shots, and clearing
                    ' active makes the slot available to Put again.
                    If (ch_Teki1_1_C_V3_Val0_0_0_x(i, j) <= -130) Or (ch_Teki1_1_C_V3_Val0_0_0_x(i, j) >= B640 + WG * 2 + 130) Or (ch_Teki1_1_C_V3_Val0_0_0_y(i, j) <= -60) Or (ch_Teki1_1_C_V3_Val0_0_0_y(i, j) >= B720 + 60) Then
                        ch_Teki1_1_C_V3_Val0_0_0_x(i, j) = (B640 + 2550)
                        ch_Teki1_1_C_V3_Val0_0_0_y(i, j) = (B720 - 10) / 2
                        ch_Teki1_1_C_V3_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_C_V3_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_C_V3_Val0_0_0_active(i, j) = 0
                    End If
                    '/////////////////////////////////////////////////////////////////////////////////////
                    'ボンバーを置いたかどうか//////////////////////////////////////////////////
                    If (ch_Teki1_1_C_V3_Val0_0_0_x(i, j) > 0) Then
                        ' The same 30 × 40 box relative to the ship as for the Ut_V2 shots, so a
                        ' change to one should be matched in the other.
                        If (ch_Jiki1_1_Active = 1) And (ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_C_V3_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20) And (ch_Teki1_1_C_V3_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_C_V3_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30) And (ch_Teki1_1_C_V3_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                    '// ボンバーを置いたかどうか////////////////////////////////////////////////
                    '-----------------------------------------------------------------------------------------
                End If
                Next j
            Next i
    End Sub
#End Region
#Region "Draw"
    ''' <summary>
    ''' Draws the rows MoveTeki… steers for stages 3 and 4, each with its own stage sprite centred
    ''' on the shot and rotated by the heading minus 90°.
    ''' </summary>
    Private Sub DrawTeki1_1_C_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim i, j As Integer
        If (m_Back_No = 3) Then
            For i = 41 To 43
                For j = 0 To 59
                    If (ch_Teki1_1_C_V3_Val0_0_0_active(i, j) = 1) Then
                        Dim Work_Max As New Drawing2D.Matrix()
                        Work_Max.RotateAt(CInt(-90 + ch_Teki1_1_C_V3_Val0_0_0_dr(i, j) * 180 / (Math.PI)), New Point((ch_Teki1_1_C_V3_Val0_0_0_x(i, j)), (ch_Teki1_1_C_V3_Val0_0_0_y(i, j)))) '回転の中心の座標を指定
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Work_Max
                        ' The 12 × 42 sprite has its top-left corner at (x − 6, y − 21).
                        g.DrawImage(PicSt3_Sfs2_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V3_Val0_0_0_x(i, j) - 12 / 2), CInt(ch_Teki1_1_C_V3_Val0_0_0_y(i, j) - 42 / 2)), New Size(12, 42)), New Rectangle(0, 0, 12, 42), GraphicsUnit.Pixel) '座標を基準に回転
                        g.Dispose()
                        Work_Max.Dispose()
                    End If
                Next j
            Next i
        End If
        If (m_Back_No = 4) Then
            For i = 28 To 55
                For j = 0 To 59
                    If (ch_Teki1_1_C_V3_Val0_0_0_active(i, j) = 1) Then
                        Dim Work_Max As New Drawing2D.Matrix()
                        Work_Max.RotateAt(CInt(-90 + ch_Teki1_1_C_V3_Val0_0_0_dr(i, j) * 180 / (Math.PI)), New Point((ch_Teki1_1_C_V3_Val0_0_0_x(i, j)), (ch_Teki1_1_C_V3_Val0_0_0_y(i, j)))) '回転の中心の座標を指定
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Work_Max
                        ' The stage 4 sprite is 40 × 48, with its top-left corner at (x − 20, y −
                        ' 24).
                        g.DrawImage(PicSt4_HouTuno1_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_C_V3_Val0_0_0_x(i, j) - 40 / 2), CInt(ch_Teki1_1_C_V3_Val0_0_0_y(i, j) - 48 / 2)), New Size(40, 48)), New Rectangle(0, 0, 40, 48), GraphicsUnit.Pixel) '座標を基準に回転
                        g.Dispose()
                        Work_Max.Dispose()
                    End If
                Next j
            Next i
        End If
    End Sub
#End Region
#End Region

#Region "Teki1_1_C_L_V3_Val0_0_0"

#Region "Init"
    ''' <summary>
    ''' Applies the V3 reset to the L_V3 arrays: all 65 rows of 60 slots are parked and inactive,
    ''' and each row counter is zeroed.
    ''' </summary>
    Private Sub InitTeki1_1_C_L_V3_Val0_0_0()
        Dim i, j As Integer
        For i = 0 To 64
            For j = 0 To 59
                ch_Teki1_1_C_L_V3_Val0_0_0_x(i, j) = (B640 + 2550)
                ch_Teki1_1_C_L_V3_Val0_0_0_y(i, j) = (B720 - 10) / 2
                ch_Teki1_1_C_L_V3_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_C_L_V3_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_C_L_V3_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_C_L_V3_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_C_L_V3_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_C_L_V3_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_C_L_V3_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_C_L_V3_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_C_L_V3_Val0_0_0_active(i, j) = 0
            Next j
            ch_Teki1_1_C_L_V3_Val0_0_0_cnt(i) = 0
        Next i
    End Sub
#End Region

#End Region
End Class
