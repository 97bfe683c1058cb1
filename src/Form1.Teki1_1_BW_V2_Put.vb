' Places pairs of moving objects for enemy group Teki1_1, starting from each enemy's current
' position, and stores them in the ch_Teki1_1_BW_V2_Val0_0_0_* slot arrays indexed by enemy
' (Kazu0) and slot (Kazu1). PutTeki1_1_BW_V2_Val0_0_0 fills one free slot. It chooses a launch
' point from m_Back_No and the range Kazu0 falls in, offsets that point from ch_Teki1_1_Px/Py
' using the enemy's Rt1_* or Mr1_1 values, then resets the slot's motion and state fields and
' marks it active. Slots 0–19 take a left-hand point and slots 20–39 a matching right-hand point.
' The two SetPtn helpers call it for slots i and 20+i together once the enemy's counter reaches a
' multiple of 5 or 4, so the objects appear in timed left/right pairs.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Media
Imports VariousForms

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "共通領域宣言"
#End Region

#Region "TEKI1関連処理"

#Region "雑魚キャラ１関連処理（１-０）"

#Region "雑魚キャラ１-1ダブルドラゴン変数・関数宣言"

    ''' <summary>
    ''' Initialises slot (Kazu0, Kazu1) only while its active flag is 0, so calling it again for a
    ''' live slot changes nothing. For each of the straight-line branches below, the left point
    ''' (Kazu1 0–19) and the right point (20–39) are mirror images about x = Px + 15 and share the
    ''' same y. The circular branches instead keep the two angles a fixed 60° or 40° apart and turn
    ''' both together.
    ''' </summary>
    Private Sub PutTeki1_1_BW_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' This guard lets the SetPtn callers fire on every tick where the counter matches without
        ' resetting slots that are already moving.
        If ch_Teki1_1_BW_V2_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' Under each m_Back_No value the Kazu0 ranges do not overlap, so at most one x/y pair
            ' is written. If no range matches, x and y are not assigned here, but the state fields
            ' at the end are still reset and the slot is still activated.
            If m_Back_No = 1 Then
                ' Left x works out to Px + 15 − (50 + k), where k = 0.8·Rt1_2 + 3.6·Rt1_3. For
                ' example, Rt1_2 = 10 and Rt1_3 = 0 give k = 8 and x = Px − 43.
                If Kazu0 >= 12 And Kazu0 <= 15 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 _
                                                                     - 0.8 * ch_Teki1_1_Rt1_2(Kazu0) _
                                                                     - 3.6 * ch_Teki1_1_Rt1_3(Kazu0)
                        ' This works out to Py − 44 − 2·Rt1_2.
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 20 _
                                                                  - 29 + 20 _
                                                                  - 2 * ch_Teki1_1_Rt1_2(Kazu0)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ' Right x works out to Px + 15 + (50 + k). With the same Rt1_2 = 10 and
                        ' Rt1_3 = 0 this gives Px + 73, which mirrors the left point's Px − 43
                        ' about Px + 15.
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 _
                                                                     + 0.8 * ch_Teki1_1_Rt1_2(Kazu0) _
                                                                     + 3.6 * ch_Teki1_1_Rt1_3(Kazu0) + 50
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 20 _
                                                                  - 29 + 20 _
                                                                  - 2 * ch_Teki1_1_Rt1_2(Kazu0)
                    End If
                End If
                ' Places the pair on a circle of radius 35 centred at (Px + 15, Py + 15), at the
                ' angle given in degrees plus Mr1_1, converted to radians. Subtracting the cos/sin
                ' terms puts each point on the opposite side of the centre from that angle.
                If Kazu0 >= 22 And Kazu0 <= 27 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' With Mr1_1 = 0, the angle 420° acts as 60°, so x = Px + 15 − 17.5 = Px −
                        ' 2.5 and y ≈ Py + 15 − 30.3 = Py − 15.3.
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 _
                                - 35 * Cos((420 + ch_Teki1_1_Mr1_1(Kazu0)) * 3.141592653589793 / 180)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 _
                                - 35 * Sin((420 + ch_Teki1_1_Mr1_1(Kazu0)) * 3.141592653589793 / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ' 480° acts as 120°, which is 60° from the left angle. With Mr1_1 = 0 this
                        ' gives x = Px + 32.5 and the same y ≈ Py − 15.3.
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 _
                                - 35 * Cos((480 + ch_Teki1_1_Mr1_1(Kazu0)) * 3.141592653589793 / 180)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 _
                                - 35 * Sin((480 + ch_Teki1_1_Mr1_1(Kazu0)) * 3.141592653589793 / 180)
                    End If
                End If
                ' Left x = Px − 35 − 0.5·Rt1_2 and right x = Px + 65 + 0.5·Rt1_2, mirrored about
                ' Px + 15. Both points use y = Py − 38.
                If Kazu0 >= 33 And Kazu0 <= 37 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 _
                                                                     - 0.5 * ch_Teki1_1_Rt1_2(Kazu0)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 23
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 _
                                                                     + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 50
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 23
                    End If
                End If
                ' Left x = Px − 65 − 1.3·Rt1_2 and right x = Px + 95 + 1.3·Rt1_2. Both points use
                ' y = Py − 140.
                If Kazu0 = 38 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 _
                                                                     - 1.3 * ch_Teki1_1_Rt1_2(Kazu0)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 86 - 39
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 _
                                                                     + 1.3 * ch_Teki1_1_Rt1_2(Kazu0) + 80
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 86 - 39
                    End If
                End If
                ' Same circle as the 22–27 range, but the angles 430° and 470° (70° and 110°) are
                ' only 40° apart, so the pair sits closer together.
                If Kazu0 >= 39 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 _
                                                                    - 35 * Cos((430 + ch_Teki1_1_Mr1_1(Kazu0)) * 3.141592653589793 / 180)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 _
                                                                    - 35 * Sin((430 + ch_Teki1_1_Mr1_1(Kazu0)) * 3.141592653589793 / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 _
                                                                    - 35 * Cos((470 + ch_Teki1_1_Mr1_1(Kazu0)) * 3.141592653589793 / 180)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 _
                                                                    - 35 * Sin((470 + ch_Teki1_1_Mr1_1(Kazu0)) * 3.141592653589793 / 180)
                    End If
                End If
                ' The angles 250° and 290° sit 40° apart. With Mr1_1 = 0, sin 250° ≈ −0.94, so
                ' after the subtraction y ≈ Py + 15 + 32.9. That places the pair beside the
                ' circle's centre on the side where y grows.
                If Kazu0 >= 49 And Kazu0 <= 54 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 _
                                                                    - 35 * Cos((250 + ch_Teki1_1_Mr1_1(Kazu0)) * 3.141592653589793 / 180)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 _
                                                                    - 35 * Sin((250 + ch_Teki1_1_Mr1_1(Kazu0)) * 3.141592653589793 / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 _
                                                                    - 35 * Cos((290 + ch_Teki1_1_Mr1_1(Kazu0)) * 3.141592653589793 / 180)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 _
                                                                    - 35 * Sin((290 + ch_Teki1_1_Mr1_1(Kazu0)) * 3.141592653589793 / 180)
                    End If
                End If
            End If

            ' The circular branches in this table turn with 1.5·Rt1_10 instead of Mr1_1. For
            ' example, Rt1_10 = 20 shifts both angles by 30°.
            If m_Back_No = 2 Then
                ' Radius 35 around (Px + 15, Py + 15), starting at 250°/290°. Because the angle
                ' changes with Rt1_10, the pair mirrors about Px + 15 only while Rt1_10 is 0.
                If Kazu0 >= 33 And Kazu0 <= 36 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 _
                                - 35 * Cos((250 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * 3.141592653589793 / 180)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 _
                                - 35 * Sin((250 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * 3.141592653589793 / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 _
                                - 35 * Cos((290 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * 3.141592653589793 / 180)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 _
                                - 35 * Sin((290 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * 3.141592653589793 / 180)
                    End If
                End If
                ' Fixed offsets that do not depend on the enemy's Rt values: x = Px − 10 and Px +
                ' 40, with y = Py − 15.
                If (Kazu0 >= 37 And Kazu0 <= 44) Or (Kazu0 = 49 Or Kazu0 = 50) Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 50
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15
                    End If
                End If
                ' Left x = Px − 41 − k and right x = Px + 71 + k, where k = 0.4·Rt1_2 + 1.2·Rt1_3
                ' + 7·Rt1_4. Both points use y = Py − 133.
                If Kazu0 >= 45 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 13 - 28 _
                                                                     - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) _
                                                                     - 1.2 * ch_Teki1_1_Rt1_3(Kazu0) _
                                                                     - 7 * ch_Teki1_1_Rt1_4(Kazu0)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 - 67
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 13 + 28 _
                                                                     + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) _
                                                                     + 1.2 * ch_Teki1_1_Rt1_3(Kazu0) _
                                                                     + 7 * ch_Teki1_1_Rt1_4(Kazu0) + 56
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 - 28 - 67
                    End If
                End If
                ' The circle is wider here: radius 50 around (Px + 15, Py − 21), with the angles
                ' increasing as Rt1_10 grows.
                If Kazu0 = 51 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 _
                                - 50 * Cos((250 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * 3.141592653589793 / 180)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 41 + 30 _
                                - 50 * Sin((250 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * 3.141592653589793 / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 _
                                - 50 * Cos((290 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * 3.141592653589793 / 180)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 41 + 30 _
                                - 50 * Sin((290 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * 3.141592653589793 / 180)
                    End If
                End If

                ' Same circle as Kazu0 = 51, but 1.5·Rt1_10 is subtracted, so this enemy's pair
                ' turns the opposite way for the same Rt1_10.
                If Kazu0 = 52 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 _
                                - 50 * Cos((250 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * 3.141592653589793 / 180)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 41 + 30 _
                                - 50 * Sin((250 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * 3.141592653589793 / 180)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 _
                                - 50 * Cos((290 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * 3.141592653589793 / 180)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 41 + 30 _
                                - 50 * Sin((290 - 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * 3.141592653589793 / 180)
                    End If
                End If

                ' Fixed points at x = Px − 15 and Px + 45, with y = Py − 141.
                If Kazu0 >= 53 And Kazu0 <= 55 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 - 94
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 60
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 37 - 94
                    End If
                End If
                ' Left x = Px − 128 − k and right x = Px + 158 + k, where k = 2.8·Rt1_2 + 2·Rt1_3.
                ' Both points use y = Py − 277.
                If Kazu0 = 56 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 32 - 47 _
                                                                     - 2.8 * ch_Teki1_1_Rt1_2(Kazu0) _
                                                                     - 2 * ch_Teki1_1_Rt1_3(Kazu0) _
                                                                     - 49
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - 195
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 32 + 47 _
                                                                     + 2.8 * ch_Teki1_1_Rt1_2(Kazu0) _
                                                                     + 2 * ch_Teki1_1_Rt1_3(Kazu0) _
                                                                     + 49 + 94
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 30 - 37 - 195
                    End If
                End If
            End If

            ' In this table the left x includes +160, which moves the left point onto the same
            ' centre line as the right. At k = 0 the two points coincide at Px + 15.
            If m_Back_No = 3 Then
                ' Left x = Px + 15 − k and right x = Px + 15 + k, where k = 0.9·Rt1_2 + 3.3·Rt1_3.
                ' Both points use y = Py − 176. For example, k = 12 puts them at Px + 3 and Px +
                ' 27.
                If Kazu0 >= 30 And Kazu0 <= 36 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 65 - 80 _
                            - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.3 * ch_Teki1_1_Rt1_3(Kazu0) + 160
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 43 - 61 - 33
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 65 + 80 _
                            + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.3 * ch_Teki1_1_Rt1_3(Kazu0)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 43 - 61 - 33
                    End If
                End If
                ' Fixed points at x = Px − 65 and Px + 95, with y = Py − 183.
                If Kazu0 >= 37 And Kazu0 <= 40 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 65
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 143 - 25
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 65 + 160
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 143 - 25
                    End If
                End If
            End If

            ' Kazu0 = 25 falls in none of these ranges.
            If m_Back_No = 4 Then
                ' Fixed points at x = Px − 20 and Px + 50, both with y = Py − 20.
                If Kazu0 >= 0 And Kazu0 <= 4 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 35
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 35
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 35
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 35
                    End If
                End If
                ' Like the m_Back_No = 3 case, the +80 in the left x centres both points on Px +
                ' 15 ± k, where k = 0.9·Rt1_2 + 3.9·Rt1_3 + 3.8·Rt1_4. Both points use y = Py −
                ' 184.
                If Kazu0 >= 20 And Kazu0 <= 24 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 _
                            - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 3.9 * ch_Teki1_1_Rt1_3(Kazu0) _
                            - 3.8 * ch_Teki1_1_Rt1_4(Kazu0) + 80
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 32 - 53 - 79
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 _
                            + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 3.9 * ch_Teki1_1_Rt1_3(Kazu0) _
                            + 3.8 * ch_Teki1_1_Rt1_4(Kazu0)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 32 - 53 - 79
                    End If
                End If
                ' Left x = Px − 85 − 0.5·Rt1_2 and right x = Px + 115 + 0.5·Rt1_2. Both points use
                ' y = Py − 277.
                If Kazu0 = 26 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 _
                            - 0.5 * ch_Teki1_1_Rt1_2(Kazu0)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 34 - 223
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 _
                            + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 100
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 34 - 223
                    End If
                End If
                ' Left x = Px − 125 − k and right x = Px + 155 + k, where k = Rt1_2 + 0.2·Rt1_3 +
                ' 2.3·Rt1_4. Both points use y = Py − 308.
                If Kazu0 = 27 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 - 70 _
                            - ch_Teki1_1_Rt1_2(Kazu0) - 0.2 * ch_Teki1_1_Rt1_3(Kazu0) _
                            - 2.3 * ch_Teki1_1_Rt1_4(Kazu0)
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 - 93 - 125
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 70 _
                            + ch_Teki1_1_Rt1_2(Kazu0) + 0.2 * ch_Teki1_1_Rt1_3(Kazu0) _
                            + 2.3 * ch_Teki1_1_Rt1_4(Kazu0) + 140
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 27 - 43 - 93 - 125
                    End If
                End If
            End If

            ' The 0–9 range reuses the fixed offsets from m_Back_No = 4, slots 0–4.
            If m_Back_No = 5 Then
                If Kazu0 >= 0 And Kazu0 <= 9 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 35
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 35
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 35
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 35
                    End If
                End If
                ' Left x = Px − 41 − 0.4·Rt1_2 and right x = Px + 71 + 0.4·Rt1_2. Both points use
                ' y = Py − 254.
                If Kazu0 >= 10 And Kazu0 <= 13 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 _
                            - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 40 - 16
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 123 - 111
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 _
                            + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 40 + 16
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 123 - 111
                    End If
                End If
                ' Left x = Px − 97 − Rt1_2 and right x = Px + 127 + Rt1_2. The shared y = Py − 253
                ' − 7·Rt1_3 rises as Rt1_3 grows. For example, Rt1_3 = 3 gives Py − 274.
                If Kazu0 >= 14 And Kazu0 <= 17 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 - 70 _
                            - ch_Teki1_1_Rt1_2(Kazu0) + 70 - 42
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 193 - 110 _
                            + 70 - 7 * ch_Teki1_1_Rt1_3(Kazu0)
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_BW_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 70 _
                               + ch_Teki1_1_Rt1_2(Kazu0) + 70 + 42
                        ch_Teki1_1_BW_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 193 - 110 _
                            + 70 - 7 * ch_Teki1_1_Rt1_3(Kazu0)
                    End If
                End If
            End If

            ' Every slot in the 0–39 range starts with a speed value of 14 on both axes, whatever
            ' launch point was chosen above.
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_BW_V2_Val0_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_BW_V2_Val0_0_0_dy(Kazu0, Kazu1) = 14
            End If
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ' The heading is stored in radians: 270·π/180 ≈ 4.712.
                ch_Teki1_1_BW_V2_Val0_0_0_dr(Kazu0, Kazu1) = 270 * 3.141592653589793 / 180
            End If
            ' These counters and flags are cleared so a reused slot does not carry state over from
            ' its previous life.
            ch_Teki1_1_BW_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active last means the guard at the top will skip this slot until it is set
            ' back to 0.
            ch_Teki1_1_BW_V2_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub
    ''' <summary>
    ''' Places slots i and 20+i, the left/right pair, when the enemy's counter equals 5·i. For
    ''' example, i = 3 fires at a counter of 15. Keeping i between 0 and 19 keeps both indices
    ''' inside the ranges the placement branches test.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_BW_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        ' The check is exact equality, so each i fires on only one counter value. If the counter
        ' moves past that value without equalling it, that pair is not placed.
        If ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_BW_V2_Val0_0_0(Kazu0, i)
            PutTeki1_1_BW_V2_Val0_0_0(Kazu0, 20 + i)
        End If
    End Sub
    ''' <summary>
    ''' Works the same way as the step-5 helper, but fires at a counter of 4·i. For example, i = 3
    ''' fires at 12, so pairs come out more closely spaced.
    ''' </summary>
    Private Sub SetPtn4Teki1_1_BW_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_BW_V2_Val0_0_0_cnt(Kazu0) = 4 * i Then
            PutTeki1_1_BW_V2_Val0_0_0(Kazu0, i)
            PutTeki1_1_BW_V2_Val0_0_0(Kazu0, 20 + i)
        End If
    End Sub


#End Region

#End Region

#End Region

End Class
