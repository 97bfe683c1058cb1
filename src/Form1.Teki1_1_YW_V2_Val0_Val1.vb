' Steers, moves, hit-tests and draws a set of objects whose state sits in parallel 65-by-40
' arrays, indexed by row ie0 and column ie1, and resets a second set of the same shape. On each
' call MoveTeki1_1_YW_V2_Val0_0_0 turns every active entry through
' Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0 with parameters chosen by m_Back_No and row, then advances
' it. It parks entries that leave the bounds and sets ch_Jiki1_1_BonBon when an entry lands in a
' box around ch_Jiki1_1_Px/Py. DrawTeki1_1_YW_V2_Val0_0_0 reads the x, y and dr values the move
' step leaves and draws the same m_Back_No rows, rotated to their heading.
' InitTeki1_1_YW_V2_Val1_0_0 puts the Val1 arrays into the parked, inactive state that the move
' step also uses for parked Val0 entries.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Advances one entry's step counter in drt and updates its heading dr in radians, in three
    ''' phases: KakuDo0 degrees as an absolute heading, then KakuDo1 and then KakuDo2 degrees added
    ''' on each call. It must be called once per frame before the position update, which reads dr.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        With Me
            Dim ie As Integer
            ' The counter is bumped before any phase test, so a counter that starts at 0 sees step
            ' 1 on the first call.
            ie = .ch_Teki1_1_YW_V2_Val0_0_0_drt(ie0, ie1) + 1
            .ch_Teki1_1_YW_V2_Val0_0_0_drt(ie0, ie1) = ie
        End With
        ' Steps 1 to 3 overwrite the heading rather than add to it, so whatever dr held before,
        ' each cycle restarts from KakuDo0. For example, 180 gives π radians.
        If (Me.ch_Teki1_1_YW_V2_Val0_0_0_drt(ie0, ie1) >= 1 And Me.ch_Teki1_1_YW_V2_Val0_0_0_drt(ie0, ie1) <= 3) Then
            Me.ch_Teki1_1_YW_V2_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        ' Steps 4 to 23 are 20 calls. With KakuDo1 = -4.5 the heading turns by -90 degrees in
        ' total, so 180 becomes 90.
        If (Me.ch_Teki1_1_YW_V2_Val0_0_0_drt(ie0, ie1) >= 4 And Me.ch_Teki1_1_YW_V2_Val0_0_0_drt(ie0, ie1) <= 23) Then
            Me.ch_Teki1_1_YW_V2_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        ' Steps 24 to 400 are 377 calls of a slower turn. With -0.9 that adds up to -339.3
        ' degrees.
        If (Me.ch_Teki1_1_YW_V2_Val0_0_0_drt(ie0, ie1) >= 24 And Me.ch_Teki1_1_YW_V2_Val0_0_0_drt(ie0, ie1) <= 400) Then
            Me.ch_Teki1_1_YW_V2_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        ' At step 401 no phase applies, so the heading is left unchanged for that frame. The
        ' counter returns to 0, and the next call starts the cycle again at step 1 with the
        ' KakuDo0 reset.
        If (Me.ch_Teki1_1_YW_V2_Val0_0_0_drt(ie0, ie1) >= 401) Then
            Me.ch_Teki1_1_YW_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Scans all 2600 slots on each call and touches only those with active = 1. An active row or
    ''' stage that matches no branch below keeps its current dr and still moves and hit-tests.
    ''' </summary>
    Private Sub MoveTeki1_1_YW_V2_Val0_0_0()
        ' The bounds 0..64 and 0..39 fix the array extents this loop assumes for every
        ' ch_Teki1_1_YW_V2_Val0_0_0 array.
        For ie0 = 0 To 64 Step 1
            For ie1 = 0 To 39 Step 1
                If (Me.ch_Teki1_1_YW_V2_Val0_0_0_active(ie0, ie1) = 1) Then
                    If (Me.m_Back_No = 1) Then
                        If (ie0 >= 28 And ie0 <= 38) Then
                            If (ie1 >= 0 And ie1 <= 19) Then
                                ' Columns 0 to 19 and 20 to 39 get headings that are left-right
                                ' mirror images on every step: 180 - 4.5t against 0 + 4.5t, that
                                ' is θ and 180 - θ. The two halves therefore curve away from each
                                ' other symmetrically.
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, 180, -4.5, -0.9)
                            End If
                            If (ie1 >= 20 And ie1 <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, 0, 4.5, 0.9)
                            End If
                        End If
                        If (ie0 = 56) Then
                            If (ie1 >= 0 And ie1 <= 19) Then
                                ' Row 56 uses the same mirrored shape with a faster middle turn of
                                ' 5.5 degrees per step. The last phase keeps the same 0.9 rate.
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, 180, -5.5, -0.9)
                            End If
                            If (ie1 >= 20 And ie1 <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, 0, 5.5, 0.9)
                            End If
                        End If
                    End If
                    If (Me.m_Back_No = 2) Then
                        If (ie0 >= 45 And ie0 <= 48) Then
                            If (ie1 >= 0 And ie1 <= 19) Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, 180, -5.5, -0.9)
                            End If
                            If (ie1 >= 20 And ie1 <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, 0, 5.5, 0.9)
                            End If
                        End If
                        If (ie0 >= 53 And ie0 <= 55) Then
                            If (ie1 >= 0 And ie1 <= 19) Then
                                ' The mirroring still holds with a tilted start: 180 - 320 = -140,
                                ' which is 220 degrees. The two halves begin 40 degrees off
                                ' horizontal and turn at 7 degrees per step.
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, 220, -7.0, -0.9)
                            End If
                            If (ie1 >= 20 And ie1 <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, 320, 7.0, 0.9)
                            End If
                        End If
                        If (ie0 = 56) Then
                            If (ie1 >= 0 And ie1 <= 19) Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, 180, -5.5, -1.2)
                            End If
                            If (ie1 >= 20 And ie1 <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, 0, 5.5, 1.2)
                            End If
                        End If
                    End If
                    If (Me.m_Back_No = 3) Then
                        If (ie0 >= 37 And ie0 <= 40) Then
                            If (ie1 >= 0 And ie1 <= 19) Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, 180, -5.5, -1.2)
                            End If
                            If (ie1 >= 20 And ie1 <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, 0, 5.5, 1.2)
                            End If
                        End If
                    End If
                    If (Me.m_Back_No = 4) Then
                        If (ie0 = 26) Then
                            If (ie1 >= 0 And ie1 <= 19) Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, 180, -5.5, -1.2)
                            End If
                            If (ie1 >= 20 And ie1 <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, 0, 5.5, 1.2)
                            End If
                        End If
                        If (ie0 = 56) Then
                            If (ie1 >= 0 And ie1 <= 19) Then
                                ' The start angle adds a per-row value from ch_Teki1_1_Rt1_10, so
                                ' all 40 columns of row 56 share the same offset. The upper half
                                ' adds 180 to that offset, which makes the halves start in
                                ' opposite directions and turn opposite ways.
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, 180 + Me.ch_Teki1_1_Rt1_10(ie0), -5.5, -1.2)
                            End If
                            If (ie1 >= 20 And ie1 <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, Me.ch_Teki1_1_Rt1_10(ie0), 5.5, 1.2)
                            End If
                        End If
                    End If
                    If (Me.m_Back_No = 5) Then
                        If (ie0 = 33) Then
                            If (ie1 >= 0 And ie1 <= 19) Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, 180, -5.5, -1.2)
                            End If
                            If (ie1 >= 20 And ie1 <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, 0, 5.5, 1.2)
                            End If
                        End If
                        If (ie0 = 56) Then
                            If (ie1 >= 0 And ie1 <= 19) Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, 180, -5.5, -0.9)
                            End If
                            If (ie1 >= 20 And ie1 <= 39) Then
                                Call Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0(ie0, ie1, 0, 5.5, 0.9)
                            End If
                        End If
                    End If
                    'ch_Teki1_1_YW_V2_Val0_0_0_dx,Dy,Drの値で1回の移動
                    Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1) += Me.ch_Teki1_1_YW_V2_Val0_0_0_dx(ie0, ie1) * Cos(Me.ch_Teki1_1_YW_V2_Val0_0_0_dr(ie0, ie1))
                    ' dx scales only the cosine part and dy only the sine part, so unequal values
                    ' stretch the path along one axis. Because y grows downward on the bitmap, a
                    ' heading of 90 degrees moves down the canvas.
                    Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1) += Me.ch_Teki1_1_YW_V2_Val0_0_0_dy(ie0, ie1) * Sin(Me.ch_Teki1_1_YW_V2_Val0_0_0_dr(ie0, ie1))
                    ' An entry counts as gone once it is 330 past either side in x or 60 past the
                    ' top or bottom in y. The test uses the position after this frame's move.
                    If (Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1) <= -330 Or Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1) >= B640 + WG * 2 + 330 Or Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1) <= -60 Or Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1) >= B720 + 60) Then
                        ' These parking values are the same ones InitTeki1_1_YW_V2_Val1_0_0
                        ' writes. Zeroing dx and dy stops further movement even if the slot is
                        ' read again.
                        Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1) = B640 + 2550
                        Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1) = (B720 - 10) / 2
                        Me.ch_Teki1_1_YW_V2_Val0_0_0_dx(ie0, ie1) = 0
                        Me.ch_Teki1_1_YW_V2_Val0_0_0_dy(ie0, ie1) = 0
                        ' Clearing active removes the entry from later move and draw passes. The
                        ' hit test below still runs for this iteration, using the parked
                        ' coordinates.
                        Me.ch_Teki1_1_YW_V2_Val0_0_0_active(ie0, ie1) = 0
                    End If
                    ' Entries at x of 0 or less never reach the hit test.
                    If (Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1) > 0) Then
                        ' VB And evaluates both sides. The hit test runs when the ship is active and
                        ' BonBon is still 0.
                        If (Me.ch_Jiki1_1_Active = 1 And Me.ch_Jiki1_1_BonBon = 0) Then
                            ' The hit box spans x from Px+20 to Px+50 and y from Py+30 to Py+70, a
                            ' 30-by-40 area, with both edges inclusive. For example, with Px = 100
                            ' and Py = 200, a point at (120, 270) hits, but (119, 270) does not.
                            If (Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1) >= Me.ch_Jiki1_1_Px + 20 And Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1) <= Me.ch_Jiki1_1_Px + 50) Then
                                If (Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1) >= Me.ch_Jiki1_1_Py + 30 And Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1) <= Me.ch_Jiki1_1_Py + 70) Then
                                    ' Only the flag is set here. The entry stays active and keeps
                                    ' moving, and once BonBon is 1 the guard above skips further
                                    ' checks in this pass.
                                    Me.ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' For the current m_Back_No, draws each active entry of exactly the rows the move step steers
    ''' for that stage. Each sprite is rotated to its heading around its own position and centred
    ''' there.
    ''' </summary>
    Private Sub DrawTeki1_1_YW_V2_Val0_0_0(ByVal CanvasWork As Bitmap)
        If (Me.m_Back_No = 1) Then
            ' Within this range the row picks the image: rows 28 to 32, 33 to 37 and 38 use three
            ' different pictures and sizes.
            For ie0 = 28 To 38 Step 1
                For ie1 = 0 To 39 Step 1
                    If (Me.ch_Teki1_1_YW_V2_Val0_0_0_active(ie0, ie1) = 1) Then
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        ' The rotation angle is the heading in degrees minus 90, rounded to a
                        ' whole degree by CInt. For example, dr = π (heading 180) gives 90, and
                        ' heading 0 gives -90. Rotating about the entry's own point keeps the
                        ' sprite turning in place instead of swinging around the origin.
                        myMatrix.RotateAt(CInt(-90 + Me.ch_Teki1_1_YW_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1)), CInt(Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics
                        ' A new Graphics is made for each sprite so one sprite's Transform cannot
                        ' carry into the next. It is disposed, with the matrix, right after
                        ' drawing.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        If (ie0 >= 28 And ie0 <= 32) Then
                            ' The destination rectangle is offset by half its size, here 10 and 21
                            ' for 20 by 42, so the sprite is centred on (x, y). The source
                            ' rectangle is the same size from the image's top-left, so the art is
                            ' copied 1:1 with no scaling.
                            g.DrawImage(Me.PicSt1_Sfs2_5_Val01.Image, New Rectangle(New Point(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1) - 10, Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1) - 21), New Size(20, 42)), New Rectangle(New Point(0, 0), New Size(20, 42)), GraphicsUnit.Pixel)
                        End If
                        If (ie0 >= 33 And ie0 <= 37) Then
                            g.DrawImage(Me.PicSt1_Sfs3_2_Val00.Image, New Rectangle(New Point(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1) - 14, Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1) - 20), New Size(28, 40)), New Rectangle(New Point(0, 0), New Size(28, 40)), GraphicsUnit.Pixel)
                        End If
                        If (ie0 = 38) Then
                            g.DrawImage(Me.PicSt1_Sfs4_7_Val00.Image, New Rectangle(New Point(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1) - 23, Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1) - 27), New Size(46, 54)), New Rectangle(New Point(0, 0), New Size(46, 54)), GraphicsUnit.Pixel)
                        End If
                        ' Disposing both objects on every drawn sprite keeps GDI+ handles from
                        ' building up across the 40 columns and many frames.
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
            ' A one-row loop keeps row 56 on its own image while reusing the same
            ' rotate-and-centre steps.
            For ie0 = 56 To 56 Step 1
                For ie1 = 0 To 39 Step 1
                    If (Me.ch_Teki1_1_YW_V2_Val0_0_0_active(ie0, ie1) = 1) Then
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + Me.ch_Teki1_1_YW_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1)), CInt(Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        g.DrawImage(Me.PicSt1_Fbs0_5_Val00.Image, New Rectangle(New Point(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1) - 13, Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1) - 20), New Size(26, 40)), New Rectangle(New Point(0, 0), New Size(26, 40)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
        End If
        If (Me.m_Back_No = 2) Then
            For ie0 = 45 To 48 Step 1
                For ie1 = 0 To 39 Step 1
                    If (Me.ch_Teki1_1_YW_V2_Val0_0_0_active(ie0, ie1) = 1) Then
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + Me.ch_Teki1_1_YW_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1)), CInt(Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        g.DrawImage(Me.PicSt2_Sfs0_6_Val02.Image, New Rectangle(New Point(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1) - 10, Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1) - 22), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
            ' This range covers both the 53 to 55 rows and row 56, so the image is chosen inside
            ' the loop rather than by a separate loop.
            For ie0 = 53 To 56 Step 1
                For ie1 = 0 To 39 Step 1
                    If (Me.ch_Teki1_1_YW_V2_Val0_0_0_active(ie0, ie1) = 1) Then
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + Me.ch_Teki1_1_YW_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1)), CInt(Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        ' The 16-by-48 source is centred with offsets 8 and 24.
                        If (ie0 >= 53 And ie0 <= 55) Then
                            g.DrawImage(Me.PicSt2_Sfs1_5_Val01.Image, New Rectangle(New Point(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1) - 8, Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1) - 24), New Size(16, 48)), New Rectangle(New Point(0, 0), New Size(16, 48)), GraphicsUnit.Pixel)
                        End If
                        If (ie0 = 56) Then
                            g.DrawImage(Me.PicSt2_Fbs1_6_Val00.Image, New Rectangle(New Point(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1) - 12, Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1) - 24), New Size(24, 48)), New Rectangle(New Point(0, 0), New Size(24, 48)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
        End If
        If (Me.m_Back_No = 3) Then
            For ie0 = 37 To 40 Step 1
                For ie1 = 0 To 39 Step 1
                    If (Me.ch_Teki1_1_YW_V2_Val0_0_0_active(ie0, ie1) = 1) Then
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + Me.ch_Teki1_1_YW_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1)), CInt(Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        ' A single image and size covers all four rows 37 to 40 for stage 3.
                        g.DrawImage(Me.PicSt3_Sfs1_6_Val00.Image, New Rectangle(New Point(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1) - 19, Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1) - 25), New Size(38, 50)), New Rectangle(New Point(0, 0), New Size(38, 50)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
        End If
        If (Me.m_Back_No = 4) Then
            For ie0 = 26 To 26 Step 1
                For ie1 = 0 To 39 Step 1
                    If (Me.ch_Teki1_1_YW_V2_Val0_0_0_active(ie0, ie1) = 1) Then
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + Me.ch_Teki1_1_YW_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1)), CInt(Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        g.DrawImage(Me.PicSt4_Sfs2_4_Val01.Image, New Rectangle(New Point(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1) - 22, Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1) - 23), New Size(44, 46)), New Rectangle(New Point(0, 0), New Size(44, 46)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
            For ie0 = 56 To 56 Step 1
                For ie1 = 0 To 39 Step 1
                    If (Me.ch_Teki1_1_YW_V2_Val0_0_0_active(ie0, ie1) = 1) Then
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + Me.ch_Teki1_1_YW_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1)), CInt(Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        ' This image is narrow and tall, 18 by 54, so it is centred with offsets 9
                        ' and 27.
                        g.DrawImage(Me.PicSt4_Fbs3_4_Val00.Image, New Rectangle(New Point(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1) - 9, Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1) - 27), New Size(18, 54)), New Rectangle(New Point(0, 0), New Size(18, 54)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
        End If
        If (Me.m_Back_No = 5) Then
            For ie0 = 33 To 33 Step 1
                For ie1 = 0 To 39 Step 1
                    If (Me.ch_Teki1_1_YW_V2_Val0_0_0_active(ie0, ie1) = 1) Then
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + Me.ch_Teki1_1_YW_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1)), CInt(Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        g.DrawImage(Me.PicSt5_Sfs2_6_Val02.Image, New Rectangle(New Point(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1) - 13, Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1) - 22), New Size(26, 44)), New Rectangle(New Point(0, 0), New Size(26, 44)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
            For ie0 = 56 To 56 Step 1
                For ie1 = 0 To 39 Step 1
                    If (Me.ch_Teki1_1_YW_V2_Val0_0_0_active(ie0, ie1) = 1) Then
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(-90 + Me.ch_Teki1_1_YW_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1)), CInt(Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        g.DrawImage(Me.PicSt5_Fbs4_8_Val00.Image, New Rectangle(New Point(Me.ch_Teki1_1_YW_V2_Val0_0_0_x(ie0, ie1) - 13, Me.ch_Teki1_1_YW_V2_Val0_0_0_y(ie0, ie1) - 28), New Size(26, 56)), New Rectangle(New Point(0, 0), New Size(26, 56)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Resets every slot of the Val1 arrays across the same 65-by-40 extent: parked position, zero
    ''' speed, heading, counters and flags, and inactive. It touches none of the Val0 arrays that
    ''' the move and draw steps use.
    ''' </summary>
    Private Sub InitTeki1_1_YW_V2_Val1_0_0()
        For ie0 = 0 To 64
            For ie1 = 0 To 39
                ' The x and y values match the parking spot the Val0 move step uses for entries
                ' that leave the bounds.
                Me.ch_Teki1_1_YW_V2_Val1_0_0_x(ie0, ie1) = B640 + 2550
                Me.ch_Teki1_1_YW_V2_Val1_0_0_y(ie0, ie1) = (B720 - 10) / 2
                Me.ch_Teki1_1_YW_V2_Val1_0_0_dx(ie0, ie1) = 0
                Me.ch_Teki1_1_YW_V2_Val1_0_0_dy(ie0, ie1) = 0
                Me.ch_Teki1_1_YW_V2_Val1_0_0_dr(ie0, ie1) = 0
                ' Zeroing drt means a later call to a heading routine like
                ' Move_Ptn_No1_Teki1_1_YW_V2_Val0_0_0 on these arrays would start at step 1.
                Me.ch_Teki1_1_YW_V2_Val1_0_0_drt(ie0, ie1) = 0
                Me.ch_Teki1_1_YW_V2_Val1_0_0_acnt(ie0, ie1) = 0
                Me.ch_Teki1_1_YW_V2_Val1_0_0_stf(ie0, ie1) = 0
                Me.ch_Teki1_1_YW_V2_Val1_0_0_bonbon(ie0, ie1) = 0
                Me.ch_Teki1_1_YW_V2_Val1_0_0_bonbon_cnt(ie0, ie1) = 0
                Me.ch_Teki1_1_YW_V2_Val1_0_0_active(ie0, ie1) = 0
            Next
            ' The per-row cnt array is one-dimensional and is reset once per row, after all 40
            ' columns of that row.
            Me.ch_Teki1_1_YW_V2_Val1_0_0_cnt(ie0) = 0
        Next
    End Sub

End Class
