' Draws and spawns rotated projectile sprites for the Form, keeping each one in parallel
' two-dimensional arrays indexed by an emitter number (0 to 64) and a slot number (0 to 19).
' InitTeki1_1_Hou_R_V1_Val1_0_0 resets every Val1 slot and every per-emitter counter. The SetPtn
' routines compare an emitter's counter with the slot number to decide when
' PutTeki1_1_Hou_R_V1_Val1_0_0 fills a slot. Put places the slot on a circle around the emitter's
' Px/Py and marks it active. The draw routine reads the Val0 arrays and paints each active slot
' centred on its x and y, turned to its dr angle, with m_Back_No choosing which emitter indices,
' images and offsets are used.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Paints every active Val0 slot onto CanvasWork for the emitter ranges that belong to the
	''' current m_Back_No; a value outside 1 to 5 paints nothing. Each sprite's destination
	''' rectangle is offset by half its width and height, so the image turns in place around its
	''' centre, which is also the rotation pivot.
	''' </summary>
	Private Sub DrawTeki1_1_Hou_R_V1_Val0_0_0(ByVal CanvasWork As Bitmap)

        ' Stage 1 scans emitters 33 to 38. Emitters 33 to 37 share one 20 by 36 image and emitter
        ' 38 uses a larger 24 by 40 one.
        If m_Back_No = 1 Then

            For i As Integer = 33 To 38
                For j As Integer = 0 To 19
                    If ch_Teki1_1_Hou_R_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        ' dr is stored in radians while RotateAt takes degrees, so it is
                        ' converted, shifted by -90 and rounded to whole degrees by CInt. Example:
                        ' dr = 2π gives 360 - 90 = 270 degrees. The pivot is the slot's own x, y.
                        m.RotateAt(CInt(-90 + ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j), ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j)))
                        ' A new Graphics is created for each sprite, so the rotation set on it
                        ' applies to this one draw only.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        If i >= 33 And i <= 37 Then
                            ' The destination starts at x - 10, y - 18 with size 20 by 36, so its
                            ' centre is exactly (x, y). The source rectangle takes the image's
                            ' top-left 20 by 36 pixels, so the image is drawn at the same size.
                            g.DrawImage(PicSt1_Sfs3_5_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 10, ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 18), New Size(20, 36)), New Rectangle(New Point(0, 0), New Size(20, 36)), GraphicsUnit.Pixel)
                        End If
                        If i = 38 Then
                            g.DrawImage(PicSt1_Sfs3_5_Val01.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 12, ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 20), New Size(24, 40)), New Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)
                        End If
                        ' Disposing inside the loop keeps only one Graphics and one Matrix alive
                        ' at a time, even when all 20 slots of an emitter are active.
                        g.Dispose()
                        m.Dispose()
                    End If
                Next j
            Next i

        End If

        ' Stage 2 draws three separate emitter groups with one image each: 33 to 36 (8 by 32), 45
        ' to 48 (52 by 62) and 53 to 55 (32 by 44). Active emitters between these groups are not
        ' drawn.
        If m_Back_No = 2 Then

            For i As Integer = 33 To 36
                For j As Integer = 0 To 19
                    If ch_Teki1_1_Hou_R_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(-90 + ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j), ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        g.DrawImage(PicSt2_Hou0_5_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 4, ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 16), New Size(8, 32)), New Rectangle(New Point(0, 0), New Size(8, 32)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()

                    End If
                Next j
            Next i

            For i As Integer = 45 To 48
                For j As Integer = 0 To 19
                    If ch_Teki1_1_Hou_R_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(-90 + ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j), ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        g.DrawImage(PicSt2_Sfs0_13_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 26, ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 31), New Size(52, 62)), New Rectangle(New Point(0, 0), New Size(52, 62)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()

                    End If
                Next j
            Next i

            For i As Integer = 53 To 55
                For j As Integer = 0 To 19
                    If ch_Teki1_1_Hou_R_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(-90 + ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j), ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        g.DrawImage(PicSt2_Sfs1_10_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 16, ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 22), New Size(32, 44)), New Rectangle(New Point(0, 0), New Size(32, 44)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()

                    End If
                Next j
            Next i

        End If

        ' Stage 3 uses emitters 5 to 9 with a 14 by 36 image, then the banded range 30 to 43, then
        ' emitter 56.
        If m_Back_No = 3 Then

            For i As Integer = 5 To 9
                For j As Integer = 0 To 19
                    If ch_Teki1_1_Hou_R_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(-90 + ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j), ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        g.DrawImage(PicSt3_Hou0_5_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 7, ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 18), New Size(14, 36)), New Rectangle(New Point(0, 0), New Size(14, 36)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()

                    End If
                Next j
            Next i

            ' The three If tests split 30 to 43 into bands 30 to 36, 37 to 40 and 41 to 43, and
            ' exactly one band matches each index. Each band has its own image, with offsets of
            ' half its size, for example 38 by 62 giving x - 19, y - 31.
            For i As Integer = 30 To 43
                For j As Integer = 0 To 19
                    If ch_Teki1_1_Hou_R_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(-90 + ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j), ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        If i >= 30 And i <= 36 Then
                            g.DrawImage(PicSt3_Sfs0_7_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 17, ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 24), New Size(34, 48)), New Rectangle(New Point(0, 0), New Size(34, 48)), GraphicsUnit.Pixel)
                        End If
                        If i >= 37 And i <= 40 Then
                            g.DrawImage(PicSt3_Sfs1_11_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 19, ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 31), New Size(38, 62)), New Rectangle(New Point(0, 0), New Size(38, 62)), GraphicsUnit.Pixel)
                        End If
                        If i >= 41 And i <= 43 Then
                            g.DrawImage(PicSt3_Sfs2_11_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 20, ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 33), New Size(40, 66)), New Rectangle(New Point(0, 0), New Size(40, 66)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        m.Dispose()
                    End If
                Next j
            Next i

            ' A one-element loop handles emitter 56 on its own, drawing the same 40 by 66 image as
            ' the 41 to 43 band.
            For i As Integer = 56 To 56
                For j As Integer = 0 To 19
                    If ch_Teki1_1_Hou_R_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(-90 + ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j), ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        g.DrawImage(PicSt3_Sfs2_11_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 20, ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 33), New Size(40, 66)), New Rectangle(New Point(0, 0), New Size(40, 66)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()

                    End If
                Next j
            Next i
        End If

        ' Stage 4 scans emitters 20 to 27. Emitters 20 to 24 share a 42 by 42 image, and 25, 26
        ' and 27 each have their own. The offsets stay at half the size, for example 48 by 42
        ' giving x - 24, y - 21.
        If m_Back_No = 4 Then

            For i As Integer = 20 To 27
                For j As Integer = 0 To 19
                    If ch_Teki1_1_Hou_R_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(-90 + ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j), ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        If i >= 20 And i <= 24 Then
                            g.DrawImage(PicSt4_Sfs0_7_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 21, ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 21), New Size(42, 42)), New Rectangle(New Point(0, 0), New Size(42, 42)), GraphicsUnit.Pixel)
                        End If
                        If i = 25 Then
                            g.DrawImage(PicSt4_Sfs1_8_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 18, ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 21), New Size(36, 42)), New Rectangle(New Point(0, 0), New Size(36, 42)), GraphicsUnit.Pixel)
                        End If
                        If i = 26 Then
                            g.DrawImage(PicSt4_Sfs2_9_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 23, ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 26), New Size(46, 52)), New Rectangle(New Point(0, 0), New Size(46, 52)), GraphicsUnit.Pixel)
                        End If
                        If i = 27 Then
                            g.DrawImage(PicSt4_Sfs3_10_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 24, ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 21), New Size(48, 42)), New Rectangle(New Point(0, 0), New Size(48, 42)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        m.Dispose()

                    End If
                Next j
            Next i

        End If

        ' Stage 5 draws emitters 10 to 13 and 14 to 17 with two images, then emitters 33 and 34
        ' with one image each.
        If m_Back_No = 5 Then

            For i As Integer = 10 To 17
                For j As Integer = 0 To 19
                    If ch_Teki1_1_Hou_R_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(-90 + ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j), ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        If i >= 10 And i <= 13 Then
                            g.DrawImage(PicSt5_Sfs0_9_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 20, ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 24), New Size(40, 48)), New Rectangle(New Point(0, 0), New Size(40, 48)), GraphicsUnit.Pixel)
                        End If
                        If i >= 14 And i <= 17 Then
                            g.DrawImage(PicSt5_Sfs1_12_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 12, ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 18), New Size(24, 36)), New Rectangle(New Point(0, 0), New Size(24, 36)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        m.Dispose()

                    End If
                Next j
            Next i

            For i As Integer = 33 To 34
                For j As Integer = 0 To 19
                    If ch_Teki1_1_Hou_R_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(-90 + ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j), ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        If i = 33 Then
                            g.DrawImage(PicSt5_Sfs2_11_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 13, ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 21), New Size(26, 42)), New Rectangle(New Point(0, 0), New Size(26, 42)), GraphicsUnit.Pixel)
                        End If
                        If i = 34 Then
                            g.DrawImage(PicSt5_Sfs3_10_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Hou_R_V1_Val0_0_0_x(i, j) - 22, ch_Teki1_1_Hou_R_V1_Val0_0_0_y(i, j) - 20), New Size(44, 40)), New Rectangle(New Point(0, 0), New Size(44, 40)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        m.Dispose()
                    End If
                Next j
            Next i

        End If

	End Sub

	''' <summary>
	''' Returns every Val1 slot of all 65 emitters to its starting state. Each slot is left inactive
	''' at x = B640 + 2550 and y = (B720 - 10) / 2, with velocity, angle, counters and flags at
	''' zero. Each emitter's cnt is also zeroed, so SetPtn matching restarts from slot 0 at cnt 0.
	''' </summary>
	Private Sub InitTeki1_1_Hou_R_V1_Val1_0_0()

		'初期化
		For i As Integer = 0 To 64
			For j As Integer = 0 To 19
				ch_Teki1_1_Hou_R_V1_Val1_0_0_x(i, j) = B640 + 2550
				ch_Teki1_1_Hou_R_V1_Val1_0_0_y(i, j) = (B720 - 10) / 2
                ch_Teki1_1_Hou_R_V1_Val1_0_0_dx(i, j) = 0
				ch_Teki1_1_Hou_R_V1_Val1_0_0_dy(i, j) = 0
				ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(i, j) = 0
				ch_Teki1_1_Hou_R_V1_Val1_0_0_drt(i, j) = 0
				ch_Teki1_1_Hou_R_V1_Val1_0_0_acnt(i, j) = 0
				ch_Teki1_1_Hou_R_V1_Val1_0_0_stf(i, j) = 0
				ch_Teki1_1_Hou_R_V1_Val1_0_0_bonbon(i, j) = 0
				ch_Teki1_1_Hou_R_V1_Val1_0_0_bonbon_cnt(i, j) = 0
				ch_Teki1_1_Hou_R_V1_Val1_0_0_active(i, j) = 0
			Next j
			ch_Teki1_1_Hou_R_V1_Val1_0_0_cnt(i) = 0
		Next i

	End Sub

	''' <summary>
	''' Fills slot Kazu1 of emitter Kazu0 only when that slot is inactive, so calling it again while
	''' the slot is live has no effect. The start point is a fixed offset from the emitter's Px and
	''' Py plus a point on a circle at angle base + 1.5 * Rt1_10 degrees. dr records that same angle
	''' in radians for drawing.
	''' </summary>
	Private Sub PutTeki1_1_Hou_R_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_Hou_R_V1_Val1_0_0_active(Kazu0, Kazu1) = 0 Then

            ' Stage 2, emitters 33 to 36: radius 38 from a base of 270 degrees. Example: Rt1_10 =
            ' 60 gives 360 degrees, cos 1 and sin 0, so x = Px + 78 + 1.1 * Rt1_2, y = Py - 45 and
            ' dr = 2π.
            If m_Back_No = 2 Then
                If Kazu0 >= 33 And Kazu0 <= 36 Then
                    ch_Teki1_1_Hou_R_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 1.1 * ch_Teki1_1_Rt1_2(Kazu0) + 18 + 7 + 38 * Math.Cos((270 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_R_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 40 - 69 + 26 + 38 + 38 * Math.Sin((270 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(Kazu0, Kazu1) = (270 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If

                ' Emitters 45 to 48 use radius 66 from a base of 90 degrees, and their centre also
                ' shifts with Rt1_3. With Rt1_10 = 0 the cos term is about 0 and the sin term is
                ' 66, so x = Px + 55 + 0.4 * Rt1_2 + 1.2 * Rt1_3 and y = Py - 41 + 66 = Py + 25.
                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    ch_Teki1_1_Hou_R_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) + 15 + 25 + 66 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_R_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 + 25 + 66 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If

            ' Stage 3, emitters 5 to 9: radius 26 from a base of 270 degrees. With Rt1_10 = 0 the
            ' sin term is -26, so y = Py - 60 - 26 = Py - 86 and x = Px + 50 + 1.4 * Rt1_2.
            If m_Back_No = 3 Then
                If Kazu0 >= 5 And Kazu0 <= 9 Then
                    ch_Teki1_1_Hou_R_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + 1.4 * ch_Teki1_1_Rt1_2(Kazu0) + 25 + 10 + 26 * Math.Cos((270 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_R_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 45 - 96 + 55 + 26 + 26 * Math.Sin((270 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(Kazu0, Kazu1) = (270 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If

            ' Stage 5 handles emitters 14 to 17 at radius 78 and emitter 34 at radius 81, both
            ' from a base of 90 degrees. For 14 to 17 the y constants sum to -109, and y moves up
            ' 7 pixels per unit of Rt1_3. With Rt1_10 = 0 this gives y = Py - 31 - 7 * Rt1_3.
            If m_Back_No = 5 Then
                If Kazu0 >= 14 And Kazu0 <= 17 Then
                    ch_Teki1_1_Hou_R_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 70 + ch_Teki1_1_Rt1_2(Kazu0) + 35 + 35 + 78 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_R_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 193 - 110 + 70 - 7 * ch_Teki1_1_Rt1_3(Kazu0) + 109 + 35 + 78 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
                ' The radius is 81.
                If Kazu0 = 34 Then
                    ' Emitter 34's centre depends on Rt1_2, Rt1_3 and Rt1_4, and its constants sum
                    ' to +115 for x and -50 for y. With Rt1_10 = 0 the spawn point is therefore Px
                    ' + 115 plus the Rt terms, and Py + 31.
                    ch_Teki1_1_Hou_R_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 2.9 * ch_Teki1_1_Rt1_3(Kazu0) + 3.4 * ch_Teki1_1_Rt1_4(Kazu0) + 65 + 35 + 81 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_R_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 47 + 12 - 81 + 22 + 29 + 35 + 81 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(Kazu0, Kazu1) = (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If

            End If

            ' An emitter or stage not matched above is still activated here, keeping whatever x, y
            ' and dr the slot last held, which are the Init values on first use. Both speed
            ' components are CInt(2.5 * 6.2 * 0.58) = CInt(8.99) = 9.
            ch_Teki1_1_Hou_R_V1_Val1_0_0_dx(Kazu0, Kazu1) = CInt(2.5 * 6.2 * 0.58)
            ch_Teki1_1_Hou_R_V1_Val1_0_0_dy(Kazu0, Kazu1) = CInt(2.5 * 6.2 * 0.58)
            ch_Teki1_1_Hou_R_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_R_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_R_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Hou_R_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_R_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Once active is 1, later Put calls for this slot do nothing until it is set back to
            ' 0, as Init does.
            ch_Teki1_1_Hou_R_V1_Val1_0_0_active(Kazu0, Kazu1) = 1

        End If

	End Sub

	''' <summary>
	''' Puts slot i of emitter Kazu0 when the emitter's cnt equals 3 * i, so consecutive slots are
	''' three counts apart: slot 0 at cnt 0, slot 4 at cnt 12 and slot 19 at cnt 57. If a slot is
	''' still active when its count comes round, Put leaves it untouched.
	''' </summary>
	Private Sub SetPtn1Teki1_1_Hou_R_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

		If ch_Teki1_1_Hou_R_V1_Val1_0_0_cnt(Kazu0) = 3 * i Then
			PutTeki1_1_Hou_R_V1_Val1_0_0(Kazu0, i)
		End If

	End Sub

	''' <summary>
	''' Works the same as SetPtn1 with a spacing of five counts: slot 4 at cnt 20 and slot 19 at cnt
	''' 95. Because the test is equality, a cnt that skips past 5 * i never spawns that slot.
	''' </summary>
	Private Sub SetPtn5Teki1_1_Hou_R_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

		If ch_Teki1_1_Hou_R_V1_Val1_0_0_cnt(Kazu0) = 5 * i Then
			PutTeki1_1_Hou_R_V1_Val1_0_0(Kazu0, i)
		End If

	End Sub

End Class
