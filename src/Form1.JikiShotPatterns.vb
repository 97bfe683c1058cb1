Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    '機体1:速射■■■■■■■■■■■■■■■■■■■■■■
    Private Sub PutJiki1_1Shot1_1(ByVal m_Suu As Integer)

        ' Ship numbers outside 1 to 4 place nothing. Within that range, the slot number alone
        ' decides where the shot starts, so each block of 20 slots acts as one fixed emitter.
        If m_Jiki_No >= 1 And m_Jiki_No <= 4 Then

            ' A slot that is already active is left untouched, so a volley skips any shot still in
            ' flight from the slot's previous use.
            If ch_Jiki1_1_Shot1_1_Active(m_Suu) = 0 Then '待機状態の弾が有れば発射ボタン離した時、発射する

                '弾の移動ベクトル、移動方向をセット
                If m_Suu >= 0 And m_Suu <= 19 Then '1
                    ' Slots 0 to 19 start 25 right of the ship's X and 2 above its Y. This center
                    ' emitter is shared by every ship number.
                    ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25
                    ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                End If
                ' Blocks from 20 to 179 alternate between 16 left and 16 right of the center. For
                ' example, slot 45 (block 40 to 59) starts at ship X + 41 and ship Y - 2.
                If m_Suu >= 20 And m_Suu <= 39 Then '2
                    ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 - 16
                    ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                End If
                If m_Suu >= 40 And m_Suu <= 59 Then '3
                    ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 + 16
                    ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                End If
                If m_Suu >= 60 And m_Suu <= 79 Then '4
                    ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 - 16
                    ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                End If
                If m_Suu >= 80 And m_Suu <= 99 Then '5
                    ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 + 16
                    ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                End If
                If m_Suu >= 100 And m_Suu <= 119 Then '6
                    ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 - 16
                    ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                End If
                If m_Suu >= 120 And m_Suu <= 139 Then '7
                    ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 + 16
                    ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                End If
                If m_Suu >= 140 And m_Suu <= 159 Then '8
                    ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 - 16
                    ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                End If
                If m_Suu >= 160 And m_Suu <= 179 Then '9
                    ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 + 16
                    ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 2
                End If

                ' Ship 2 adds four emitters below the ship's Y. For example, slot 205 starts at
                ' ship X + 70 and ship Y + 109. For ships 1 and 4 these blocks set no position.
                If m_Jiki_No = 2 Then
                    If m_Suu >= 180 And m_Suu <= 199 Then  '10
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 - 45
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + 79
                    End If
                    If m_Suu >= 200 And m_Suu <= 219 Then  '11
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 + 45
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + 79
                    End If
                    If m_Suu >= 220 And m_Suu <= 239 Then  '12
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 - 24
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + 102
                    End If
                    If m_Suu >= 240 And m_Suu <= 259 Then  '13
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 + 24
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + 102
                    End If
                End If

                ' Ship 3 adds six emitters in mirrored left/right pairs at wider offsets, with the
                ' lowest pair at ship Y + 166.
                If m_Jiki_No = 3 Then
                    If m_Suu >= 180 And m_Suu <= 199 Then  '10
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 - 84
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + 77
                    End If
                    If m_Suu >= 200 And m_Suu <= 219 Then  '11
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 + 84
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + 77
                    End If
                    If m_Suu >= 220 And m_Suu <= 239 Then  '12
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 - 69
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + 86
                    End If
                    If m_Suu >= 240 And m_Suu <= 259 Then  '13
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 + 69
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + 86
                    End If
                    If m_Suu >= 260 And m_Suu <= 279 Then  '14
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 - 57
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + 136
                    End If
                    ' The last block is bounded by the slot maximum field rather than a literal,
                    ' so it covers slot 299 only if that field allows it.
                    If m_Suu >= 280 And m_Suu <= ch_Jiki1_1_Shot1_1_MAX Then '15
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 25 + 57
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + 136
                    End If

                End If

                ' Motion state is reset on every launch, so a reused slot carries nothing over
                ' from its last flight.
                ch_Jiki1_1_Shot1_1_Dx(m_Suu) = 0
                ch_Jiki1_1_Shot1_1_Dy(m_Suu) = 0
                ch_Jiki1_1_Shot1_1_Drt(m_Suu) = 0
                ' Stores 270 degrees converted to radians, which is 3π/2, about 4.712.
                ch_Jiki1_1_Shot1_1_Dr(m_Suu) = (270 * Math.PI) / 180
                ch_Jiki1_1_Shot1_1_Drt2(m_Suu) = 0
                ch_Jiki1_1_Shot1_1_Dr2(m_Suu) = 0
                ch_Jiki1_1_Shot1_1_Stf(m_Suu) = 1
                ch_Jiki1_1_Shot1_1_Acnt(m_Suu) = 0
                ' Active is set last to mark the slot in use. From then on the check above skips
                ' this slot until something else clears it.
                ch_Jiki1_1_Shot1_1_Active(m_Suu) = 1
            End If
        End If
    End Sub
    '▲機体1:速射
    '機体1:速射■■■■■■■■■■■■■■■■■■■■■■
    Private Sub Set_Ptn1_Jiki_No_1_Shot1_1(ByVal Jst001 As Integer)
        ' This fires only on the step where the counter equals 1 + 3 × Jst001, so Jst001 from 0 to
        ' 19 matches counter values 1, 4, ..., 58. For example, counter 7 selects Jst001 = 2 and
        ' launches slots 2, 22, ..., 162, one per emitter.
        If ch_Jiki1_1_Shot1_1_Py_St = 1 + (Jst001 * 3) Then
            PutJiki1_1Shot1_1(Jst001)
            PutJiki1_1Shot1_1(Jst001 + 20)
            PutJiki1_1Shot1_1(Jst001 + 40)
            PutJiki1_1Shot1_1(Jst001 + 60)
            PutJiki1_1Shot1_1(Jst001 + 80)
            PutJiki1_1Shot1_1(Jst001 + 100)
            PutJiki1_1Shot1_1(Jst001 + 120)
            PutJiki1_1Shot1_1(Jst001 + 140)
            PutJiki1_1Shot1_1(Jst001 + 160)
        End If
    End Sub

    ''' <summary>
    ''' The timing is the same as the ship 1 pattern, with four extra calls reaching slots up to
    ''' Jst001 + 240 for ship 2's lower emitters.
    ''' </summary>
    Private Sub Set_Ptn1_Jiki_No_2_Shot1_1(ByVal Jst001 As Integer)
        If ch_Jiki1_1_Shot1_1_Py_St = 1 + (Jst001 * 3) Then
            PutJiki1_1Shot1_1(Jst001)
            PutJiki1_1Shot1_1(Jst001 + 20)
            PutJiki1_1Shot1_1(Jst001 + 40)
            PutJiki1_1Shot1_1(Jst001 + 60)
            PutJiki1_1Shot1_1(Jst001 + 80)
            PutJiki1_1Shot1_1(Jst001 + 100)
            PutJiki1_1Shot1_1(Jst001 + 120)
            PutJiki1_1Shot1_1(Jst001 + 140)
            PutJiki1_1Shot1_1(Jst001 + 160)
            PutJiki1_1Shot1_1(Jst001 + 180)
            PutJiki1_1Shot1_1(Jst001 + 200)
            PutJiki1_1Shot1_1(Jst001 + 220)
            PutJiki1_1Shot1_1(Jst001 + 240)
        End If
    End Sub

    ''' <summary>
    ''' This adds calls up to Jst001 + 280. With Jst001 at 19 that reaches slot 299, which falls in
    ''' the block that PutJiki1_1Shot1_1 bounds by the slot maximum.
    ''' </summary>
    Private Sub Set_Ptn1_Jiki_No_3_Shot1_1(ByVal Jst001 As Integer)
        If ch_Jiki1_1_Shot1_1_Py_St = 1 + (Jst001 * 3) Then
            PutJiki1_1Shot1_1(Jst001)
            PutJiki1_1Shot1_1(Jst001 + 20)
            PutJiki1_1Shot1_1(Jst001 + 40)
            PutJiki1_1Shot1_1(Jst001 + 60)
            PutJiki1_1Shot1_1(Jst001 + 80)
            PutJiki1_1Shot1_1(Jst001 + 100)
            PutJiki1_1Shot1_1(Jst001 + 120)
            PutJiki1_1Shot1_1(Jst001 + 140)
            PutJiki1_1Shot1_1(Jst001 + 160)
            PutJiki1_1Shot1_1(Jst001 + 180)
            PutJiki1_1Shot1_1(Jst001 + 200)
            PutJiki1_1Shot1_1(Jst001 + 220)
            PutJiki1_1Shot1_1(Jst001 + 240)
            PutJiki1_1Shot1_1(Jst001 + 260)
            PutJiki1_1Shot1_1(Jst001 + 280)
        End If
    End Sub

    ''' <summary>
    ''' Each call advances the shared counter and lets the matching pattern launch at most one
    ''' volley. A full 60-step cycle therefore fires 20 volleys, and each volley owns its own slot
    ''' index in every emitter.
    ''' </summary>
    Private Sub SetJiki1_1Shot1_1()
        ' Ships 1 and 4 share the nine-emitter pattern.
        If m_Jiki_No = 1 Or m_Jiki_No = 4 Then

            ' The counter advances only while Py_Ft is 1 and No is between 1 and 12. Otherwise it
            ' keeps its value and nothing fires.
            If ch_Jiki1_1_Shot1_1_Py_Ft = 1 Then
                If ch_Jiki1_1_Shot1_1_No >= 1 And ch_Jiki1_1_Shot1_1_No <= 12 Then
                    ' The counter is incremented before the checks. After a reset to 0, the next
                    ' step reaches 1, so the first volley (Jst001 = 0) fires at once.
                    ch_Jiki1_1_Shot1_1_Py_St += 1

                    ' At most one index matches the counter, because 1 + 3 × I01 is different for
                    ' each I01.
                    For I01 = 0 To 19 Step 1

                        Set_Ptn1_Jiki_No_1_Shot1_1(I01)

                    Next I01

                    ' The wrap at 60 happens without a launch, since 60 is not of the form 1 + 3k.
                    ' The counter thus takes values 1 to 59 and then 0.
                    If ch_Jiki1_1_Shot1_1_Py_St >= 60 Then
                        ch_Jiki1_1_Shot1_1_Py_St = 0
                    End If
                End If
            End If

        End If

        ' Ship 2 uses the same counter logic, driving its thirteen-emitter pattern.
        If m_Jiki_No = 2 Then

            If ch_Jiki1_1_Shot1_1_Py_Ft = 1 Then
                If ch_Jiki1_1_Shot1_1_No >= 1 And ch_Jiki1_1_Shot1_1_No <= 12 Then
                    ch_Jiki1_1_Shot1_1_Py_St += 1

                    For I01 = 0 To 19 Step 1

                        Set_Ptn1_Jiki_No_2_Shot1_1(I01)

                    Next I01

                    If ch_Jiki1_1_Shot1_1_Py_St >= 60 Then
                        ch_Jiki1_1_Shot1_1_Py_St = 0
                    End If
                End If
            End If
        End If

        ' Ship 3 drives fifteen emitters. Its counter handling is identical to the other branches,
        ' so a change to the cycle length must be made in all three.
        If m_Jiki_No = 3 Then

            If ch_Jiki1_1_Shot1_1_Py_Ft = 1 Then
                If ch_Jiki1_1_Shot1_1_No >= 1 And ch_Jiki1_1_Shot1_1_No <= 12 Then
                    ch_Jiki1_1_Shot1_1_Py_St += 1

                    For I01 = 0 To 19 Step 1

                        Set_Ptn1_Jiki_No_3_Shot1_1(I01)

                    Next I01

                    If ch_Jiki1_1_Shot1_1_Py_St >= 60 Then
                        ch_Jiki1_1_Shot1_1_Py_St = 0
                    End If
                End If
            End If

        End If

    End Sub

End Class
