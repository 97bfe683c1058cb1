' Routines that step per-object state held in Form1 arrays indexed by ti1_1, with one counter
' advanced per call. Most of the routines only act while that object's Py lies inside a window.
' Inside it, they either nudge a chain of Rt1_n fields up by 10 one after another in 10-call bands
' and then back down in reverse order, or they step Rot1_n angle counters. Either way the fields
' return to their start when the counter wraps. The last routine counts a finishing sequence and
' then parks and deactivates the object, awards score and increments m_Gekituisuu. Callers must
' pass ti1_1 within the arrays' bounds.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' While Py is from 60 to 1000, Rt1_2 rises by 10, then Rt1_3 rises by 10, then Rt1_3 falls
    ''' back, then Rt1_2 falls back. Each band lasts 10 calls, with a 10-call pause after it.
    ''' Outside that Py range nothing changes, so the pattern freezes mid-cycle instead of
    ''' restarting.
    ''' </summary>
    Private Sub Teki1_1_Kaihei2_3(ByVal ti1_1 As Integer)
        '敵１弾の動き…左まわりベトコンの矢 Rt1_1 は状況カウンター

        If ch_Teki1_1_Py(ti1_1) >= 60 And ch_Teki1_1_Py(ti1_1) <= 1000 Then

            ' The counter is read after this increment, so a call starting from 0 sees 1. That is
            ' why every band below is 1-based.
            ch_Teki1_1_Rt1_1(ti1_1) = ch_Teki1_1_Rt1_1(ti1_1) + 1
            If ch_Teki1_1_Rt1_1(ti1_1) >= 1 And ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then
                ch_Teki1_1_Rt1_2(ti1_1) = ch_Teki1_1_Rt1_2(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 21 And ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then
                ch_Teki1_1_Rt1_3(ti1_1) = ch_Teki1_1_Rt1_3(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 41 And ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then
                ch_Teki1_1_Rt1_3(ti1_1) = ch_Teki1_1_Rt1_3(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 61 And ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then
                ch_Teki1_1_Rt1_2(ti1_1) = ch_Teki1_1_Rt1_2(ti1_1) - 1
            End If

            ' Count 81 matches no band and is set straight back to 0, so a full cycle is 81 calls.
            ' At that point Rt1_2 and Rt1_3 are back at their starting values.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 81 Then ch_Teki1_1_Rt1_1(ti1_1) = 0

        End If

    End Sub

    ''' <summary>
    ''' Same scheme with three fields: Rt1_2, Rt1_3 and Rt1_4 rise in turn, then fall in reverse
    ''' order starting with Rt1_4. At count 50 all three stand 10 above their start.
    ''' </summary>
    Private Sub Teki1_1_Kaihei2_4(ByVal ti1_1 As Integer)
        '敵１弾の動き…左まわりベトコンの矢 Rt1_1 は状況カウンター

        If ch_Teki1_1_Py(ti1_1) >= 60 And ch_Teki1_1_Py(ti1_1) <= 1000 Then

            ch_Teki1_1_Rt1_1(ti1_1) = ch_Teki1_1_Rt1_1(ti1_1) + 1
            If ch_Teki1_1_Rt1_1(ti1_1) >= 1 And ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then
                ch_Teki1_1_Rt1_2(ti1_1) = ch_Teki1_1_Rt1_2(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 21 And ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then
                ch_Teki1_1_Rt1_3(ti1_1) = ch_Teki1_1_Rt1_3(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 41 And ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then
                ch_Teki1_1_Rt1_4(ti1_1) = ch_Teki1_1_Rt1_4(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 61 And ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then
                ch_Teki1_1_Rt1_4(ti1_1) = ch_Teki1_1_Rt1_4(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 81 And ch_Teki1_1_Rt1_1(ti1_1) <= 90 Then
                ch_Teki1_1_Rt1_3(ti1_1) = ch_Teki1_1_Rt1_3(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 101 And ch_Teki1_1_Rt1_1(ti1_1) <= 110 Then
                ch_Teki1_1_Rt1_2(ti1_1) = ch_Teki1_1_Rt1_2(ti1_1) - 1
            End If

            ' A full cycle here is 121 calls, and the last of them only resets the counter.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 121 Then ch_Teki1_1_Rt1_1(ti1_1) = 0

        End If

    End Sub

    ''' <summary>
    ''' Four fields this time, Rt1_2 through Rt1_5. They rise in order until count 70, when each is
    ''' 10 above its start, then fall back from Rt1_5 down to Rt1_2.
    ''' </summary>
    Private Sub Teki1_1_Kaihei2_5(ByVal ti1_1 As Integer)
        '敵１弾の動き…左まわりベトコンの矢 Rt1_1 は状況カウンター

        If ch_Teki1_1_Py(ti1_1) >= 60 And ch_Teki1_1_Py(ti1_1) <= 1000 Then

            ch_Teki1_1_Rt1_1(ti1_1) = ch_Teki1_1_Rt1_1(ti1_1) + 1
            If ch_Teki1_1_Rt1_1(ti1_1) >= 1 And ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then
                ch_Teki1_1_Rt1_2(ti1_1) = ch_Teki1_1_Rt1_2(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 21 And ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then
                ch_Teki1_1_Rt1_3(ti1_1) = ch_Teki1_1_Rt1_3(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 41 And ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then
                ch_Teki1_1_Rt1_4(ti1_1) = ch_Teki1_1_Rt1_4(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 61 And ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then
                ch_Teki1_1_Rt1_5(ti1_1) = ch_Teki1_1_Rt1_5(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 81 And ch_Teki1_1_Rt1_1(ti1_1) <= 90 Then
                ch_Teki1_1_Rt1_5(ti1_1) = ch_Teki1_1_Rt1_5(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 101 And ch_Teki1_1_Rt1_1(ti1_1) <= 110 Then
                ch_Teki1_1_Rt1_4(ti1_1) = ch_Teki1_1_Rt1_4(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 121 And ch_Teki1_1_Rt1_1(ti1_1) <= 130 Then
                ch_Teki1_1_Rt1_3(ti1_1) = ch_Teki1_1_Rt1_3(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 141 And ch_Teki1_1_Rt1_1(ti1_1) <= 150 Then
                ch_Teki1_1_Rt1_2(ti1_1) = ch_Teki1_1_Rt1_2(ti1_1) - 1
            End If

            ' A full cycle here is 161 calls; count 161 matches no band and just resets.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 161 Then ch_Teki1_1_Rt1_1(ti1_1) = 0

        End If

    End Sub

    ''' <summary>
    ''' Five fields, Rt1_2 through Rt1_6. The rising half ends at count 90 and the falling half runs
    ''' from count 101 (Rt1_6) to count 190 (Rt1_2).
    ''' </summary>
    Private Sub Teki1_1_Kaihei2_6(ByVal ti1_1 As Integer)
        '敵１弾の動き…左まわりベトコンの矢 Rt1_1 は状況カウンター

        If ch_Teki1_1_Py(ti1_1) >= 60 And ch_Teki1_1_Py(ti1_1) <= 1000 Then

            ch_Teki1_1_Rt1_1(ti1_1) = ch_Teki1_1_Rt1_1(ti1_1) + 1
            If ch_Teki1_1_Rt1_1(ti1_1) >= 1 And ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then
                ch_Teki1_1_Rt1_2(ti1_1) = ch_Teki1_1_Rt1_2(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 21 And ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then
                ch_Teki1_1_Rt1_3(ti1_1) = ch_Teki1_1_Rt1_3(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 41 And ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then
                ch_Teki1_1_Rt1_4(ti1_1) = ch_Teki1_1_Rt1_4(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 61 And ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then
                ch_Teki1_1_Rt1_5(ti1_1) = ch_Teki1_1_Rt1_5(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 81 And ch_Teki1_1_Rt1_1(ti1_1) <= 90 Then
                ch_Teki1_1_Rt1_6(ti1_1) = ch_Teki1_1_Rt1_6(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 101 And ch_Teki1_1_Rt1_1(ti1_1) <= 110 Then
                ch_Teki1_1_Rt1_6(ti1_1) = ch_Teki1_1_Rt1_6(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 121 And ch_Teki1_1_Rt1_1(ti1_1) <= 130 Then
                ch_Teki1_1_Rt1_5(ti1_1) = ch_Teki1_1_Rt1_5(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 141 And ch_Teki1_1_Rt1_1(ti1_1) <= 150 Then
                ch_Teki1_1_Rt1_4(ti1_1) = ch_Teki1_1_Rt1_4(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 161 And ch_Teki1_1_Rt1_1(ti1_1) <= 170 Then
                ch_Teki1_1_Rt1_3(ti1_1) = ch_Teki1_1_Rt1_3(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 181 And ch_Teki1_1_Rt1_1(ti1_1) <= 190 Then
                ch_Teki1_1_Rt1_2(ti1_1) = ch_Teki1_1_Rt1_2(ti1_1) - 1
            End If

            ' A full cycle is 201 calls.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 201 Then ch_Teki1_1_Rt1_1(ti1_1) = 0

        End If

    End Sub

    ''' <summary>
    ''' The window starts at Py 40 instead of 60, and Rt1_10 moves by 2 on every call with no
    ''' pauses. It is +20 at count 10, back at its start at 20, -20 at 30 and back at its start at
    ''' 40.
    ''' </summary>
    Private Sub Teki1_1_Kaihei9_10(ByVal ti1_1 As Integer)
        'ベトコンhozikaのX情報ch_Teki1_1_Rt1_10

        If ch_Teki1_1_Py(ti1_1) >= 40 And ch_Teki1_1_Py(ti1_1) <= 1000 Then
            ch_Teki1_1_Rt1_9(ti1_1) = ch_Teki1_1_Rt1_9(ti1_1) + 1
            If ch_Teki1_1_Rt1_9(ti1_1) >= 1 And ch_Teki1_1_Rt1_9(ti1_1) <= 10 Then ch_Teki1_1_Rt1_10(ti1_1) = ch_Teki1_1_Rt1_10(ti1_1) + 2
            If ch_Teki1_1_Rt1_9(ti1_1) >= 11 And ch_Teki1_1_Rt1_9(ti1_1) <= 20 Then ch_Teki1_1_Rt1_10(ti1_1) = ch_Teki1_1_Rt1_10(ti1_1) - 2
            If ch_Teki1_1_Rt1_9(ti1_1) >= 21 And ch_Teki1_1_Rt1_9(ti1_1) <= 30 Then ch_Teki1_1_Rt1_10(ti1_1) = ch_Teki1_1_Rt1_10(ti1_1) - 2
            If ch_Teki1_1_Rt1_9(ti1_1) >= 31 And ch_Teki1_1_Rt1_9(ti1_1) <= 40 Then ch_Teki1_1_Rt1_10(ti1_1) = ch_Teki1_1_Rt1_10(ti1_1) + 2
            ' Count 41 changes nothing and resets, so a cycle is 41 calls.
            If ch_Teki1_1_Rt1_9(ti1_1) >= 41 Then ch_Teki1_1_Rt1_9(ti1_1) = 0
        End If

    End Sub

    ''' <summary>
    ''' Seven fields, Rt1_2 through Rt1_8, rise in turn until count 130, when each is 10 above its
    ''' start. After a pause over counts 131 to 140 they fall in reverse order.
    ''' </summary>
    Private Sub Teki1_1_Kaihei2_8(ByVal ti1_1 As Integer)
        '敵１弾の動き
        '円を描く＿Rt1_1は状況カウンター

        If ch_Teki1_1_Py(ti1_1) >= 60 And ch_Teki1_1_Py(ti1_1) <= 1000 Then

            ch_Teki1_1_Rt1_1(ti1_1) = ch_Teki1_1_Rt1_1(ti1_1) + 1
            If ch_Teki1_1_Rt1_1(ti1_1) >= 1 And ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then
                ch_Teki1_1_Rt1_2(ti1_1) = ch_Teki1_1_Rt1_2(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 21 And ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then
                ch_Teki1_1_Rt1_3(ti1_1) = ch_Teki1_1_Rt1_3(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 41 And ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then
                ch_Teki1_1_Rt1_4(ti1_1) = ch_Teki1_1_Rt1_4(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 61 And ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then
                ch_Teki1_1_Rt1_5(ti1_1) = ch_Teki1_1_Rt1_5(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 81 And ch_Teki1_1_Rt1_1(ti1_1) <= 90 Then
                ch_Teki1_1_Rt1_6(ti1_1) = ch_Teki1_1_Rt1_6(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 101 And ch_Teki1_1_Rt1_1(ti1_1) <= 110 Then
                ch_Teki1_1_Rt1_7(ti1_1) = ch_Teki1_1_Rt1_7(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 121 And ch_Teki1_1_Rt1_1(ti1_1) <= 130 Then
                ch_Teki1_1_Rt1_8(ti1_1) = ch_Teki1_1_Rt1_8(ti1_1) + 1
            End If

            ' The falling half mirrors the rising half, starting with Rt1_8 at counts 141 to 150
            ' and ending with Rt1_2 at counts 261 to 270.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 141 And ch_Teki1_1_Rt1_1(ti1_1) <= 150 Then
                ch_Teki1_1_Rt1_8(ti1_1) = ch_Teki1_1_Rt1_8(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 161 And ch_Teki1_1_Rt1_1(ti1_1) <= 170 Then
                ch_Teki1_1_Rt1_7(ti1_1) = ch_Teki1_1_Rt1_7(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 181 And ch_Teki1_1_Rt1_1(ti1_1) <= 190 Then
                ch_Teki1_1_Rt1_6(ti1_1) = ch_Teki1_1_Rt1_6(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 201 And ch_Teki1_1_Rt1_1(ti1_1) <= 210 Then
                ch_Teki1_1_Rt1_5(ti1_1) = ch_Teki1_1_Rt1_5(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 221 And ch_Teki1_1_Rt1_1(ti1_1) <= 230 Then
                ch_Teki1_1_Rt1_4(ti1_1) = ch_Teki1_1_Rt1_4(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 241 And ch_Teki1_1_Rt1_1(ti1_1) <= 250 Then
                ch_Teki1_1_Rt1_3(ti1_1) = ch_Teki1_1_Rt1_3(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 261 And ch_Teki1_1_Rt1_1(ti1_1) <= 270 Then
                ch_Teki1_1_Rt1_2(ti1_1) = ch_Teki1_1_Rt1_2(ti1_1) - 1
            End If

            ' A full cycle is 281 calls, after which all seven fields are back at their starting
            ' values.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 281 Then ch_Teki1_1_Rt1_1(ti1_1) = 0

        End If

    End Sub

    ''' <summary>
    ''' Identical to Teki1_1_Kaihei2_8 except that Py must be at least 80 before the counter
    ''' advances. An object between 60 and 79 is therefore held still here while it would already be
    ''' moving under Kaihei2_8.
    ''' </summary>
    Private Sub Teki1_1_Kaihei2_8_1(ByVal ti1_1 As Integer)
        '敵１弾の動き
        '円を描く＿Rt1_1は状況カウンター

        If ch_Teki1_1_Py(ti1_1) >= 80 And ch_Teki1_1_Py(ti1_1) <= 1000 Then

            ch_Teki1_1_Rt1_1(ti1_1) = ch_Teki1_1_Rt1_1(ti1_1) + 1
            If ch_Teki1_1_Rt1_1(ti1_1) >= 1 And ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then
                ch_Teki1_1_Rt1_2(ti1_1) = ch_Teki1_1_Rt1_2(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 21 And ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then
                ch_Teki1_1_Rt1_3(ti1_1) = ch_Teki1_1_Rt1_3(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 41 And ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then
                ch_Teki1_1_Rt1_4(ti1_1) = ch_Teki1_1_Rt1_4(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 61 And ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then
                ch_Teki1_1_Rt1_5(ti1_1) = ch_Teki1_1_Rt1_5(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 81 And ch_Teki1_1_Rt1_1(ti1_1) <= 90 Then
                ch_Teki1_1_Rt1_6(ti1_1) = ch_Teki1_1_Rt1_6(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 101 And ch_Teki1_1_Rt1_1(ti1_1) <= 110 Then
                ch_Teki1_1_Rt1_7(ti1_1) = ch_Teki1_1_Rt1_7(ti1_1) + 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 121 And ch_Teki1_1_Rt1_1(ti1_1) <= 130 Then
                ch_Teki1_1_Rt1_8(ti1_1) = ch_Teki1_1_Rt1_8(ti1_1) + 1
            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 141 And ch_Teki1_1_Rt1_1(ti1_1) <= 150 Then
                ch_Teki1_1_Rt1_8(ti1_1) = ch_Teki1_1_Rt1_8(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 161 And ch_Teki1_1_Rt1_1(ti1_1) <= 170 Then
                ch_Teki1_1_Rt1_7(ti1_1) = ch_Teki1_1_Rt1_7(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 181 And ch_Teki1_1_Rt1_1(ti1_1) <= 190 Then
                ch_Teki1_1_Rt1_6(ti1_1) = ch_Teki1_1_Rt1_6(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 201 And ch_Teki1_1_Rt1_1(ti1_1) <= 210 Then
                ch_Teki1_1_Rt1_5(ti1_1) = ch_Teki1_1_Rt1_5(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 221 And ch_Teki1_1_Rt1_1(ti1_1) <= 230 Then
                ch_Teki1_1_Rt1_4(ti1_1) = ch_Teki1_1_Rt1_4(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 241 And ch_Teki1_1_Rt1_1(ti1_1) <= 250 Then
                ch_Teki1_1_Rt1_3(ti1_1) = ch_Teki1_1_Rt1_3(ti1_1) - 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 261 And ch_Teki1_1_Rt1_1(ti1_1) <= 270 Then
                ch_Teki1_1_Rt1_2(ti1_1) = ch_Teki1_1_Rt1_2(ti1_1) - 1
            End If

            ' Same 281-call cycle as Kaihei2_8.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 281 Then ch_Teki1_1_Rt1_1(ti1_1) = 0

        End If

    End Sub

    Private Sub Tama1_1_KakuDo2(ByVal ti1_1 As Integer)
        'Rot1_2も状況カウンターの代わりに使っている
        If ch_Teki1_1_Py(ti1_1) >= 60 And ch_Teki1_1_Py(ti1_1) <= B720 + 60 Then

            '角度を変化
            ch_Teki1_1_Rot1_1(ti1_1) = ch_Teki1_1_Rot1_1(ti1_1) + 1
            ' Rot1_1 runs 1 to 360 and resets at 361, so one cycle is 361 calls. Rot1_2 climbs to
            ' +90 at call 90, returns to its start at 180, falls to -90 at 270 and is back at its
            ' start at 360. The upper Py limit depends on B720, so B720 must be set before this
            ' runs.
            If ch_Teki1_1_Rot1_1(ti1_1) >= 1 And ch_Teki1_1_Rot1_1(ti1_1) <= 90 Then ch_Teki1_1_Rot1_2(ti1_1) = ch_Teki1_1_Rot1_2(ti1_1) + 1
            If ch_Teki1_1_Rot1_1(ti1_1) >= 91 And ch_Teki1_1_Rot1_1(ti1_1) <= 180 Then ch_Teki1_1_Rot1_2(ti1_1) = ch_Teki1_1_Rot1_2(ti1_1) - 1
            If ch_Teki1_1_Rot1_1(ti1_1) >= 181 And ch_Teki1_1_Rot1_1(ti1_1) <= 270 Then ch_Teki1_1_Rot1_2(ti1_1) = ch_Teki1_1_Rot1_2(ti1_1) - 1
            If ch_Teki1_1_Rot1_1(ti1_1) >= 271 And ch_Teki1_1_Rot1_1(ti1_1) <= 360 Then ch_Teki1_1_Rot1_2(ti1_1) = ch_Teki1_1_Rot1_2(ti1_1) + 1

            ' Unlike Enkei1_1_KakuDo2, this counter can hold 360 between calls; only 361 is
            ' cleared.
            If ch_Teki1_1_Rot1_1(ti1_1) >= 361 Then ch_Teki1_1_Rot1_1(ti1_1) = 0

        End If

    End Sub

    ''' <summary>
    ''' Rot1_3 advances by 1 per call inside the same Py window as Tama1_1_KakuDo2, which depends on
    ''' B720. No second field oscillates with it.
    ''' </summary>
    Private Sub Enkei1_1_KakuDo2(ByVal ti1_1 As Integer)
        'Rot1_3も状況カウンターの代わりに使っている
        If ch_Teki1_1_Py(ti1_1) >= 60 And ch_Teki1_1_Py(ti1_1) <= B720 + 60 Then

            '角度を変化
            ch_Teki1_1_Rot1_3(ti1_1) = ch_Teki1_1_Rot1_3(ti1_1) + 1
            ' Resetting at 360 keeps the stored value from 0 to 359, so a cycle is 360 calls, one
            ' fewer than Tama1_1_KakuDo2.
            If ch_Teki1_1_Rot1_3(ti1_1) >= 360 Then ch_Teki1_1_Rot1_3(ti1_1) = 0

        End If

    End Sub

    '敵１色々　TAMANO動き

    Private Sub Ptn_ch_Teki1_1_BonBon_Cnt(ByVal ti1_1 As Integer)
        '死んで最後のキラキラ動作終わり、
        '死んで最後のキラキラチェック

        ch_Teki1_1_Dx(ti1_1) = 0
        ' Dx and Dy are zeroed on every call, not only the last one, so the object holds its
        ' position for the whole count.
        ch_Teki1_1_Dy(ti1_1) = 0
        ' BonBon_Cnt counts calls; the finishing block below runs on the call that brings it to 22
        ' or more.
        ch_Teki1_1_BonBon_Cnt(ti1_1) += 1
        ' The finishing block moves the object to a fixed Px and a computed Py and may clear its
        ' firing counters. It then deactivates the object, adds score for the current player and
        ' raises m_Gekituisuu by one.
        If ch_Teki1_1_BonBon_Cnt(ti1_1) >= 22 Then

            ch_Teki1_1_Px(ti1_1) = 3550
            ' Uses "/" so the half is computed as a Double and rounded back to Integer with
            ' banker's rounding: were B640 271, with WG = 0 it would give 241 / 2 = 120.5, stored as
            ' 120. B640 = 640 gives exactly 305.
            ch_Teki1_1_Py(ti1_1) = (B640 - 30) / 2 + WG
            'ハリヤマの死んだ時のキラキラアニメ
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' The Mrt1_1 and Mr1_1 resets apply only to indices 0 to 9 and only when m_Back_No
                ' is 1 to 7. In every other case those two fields keep their values.
                If ti1_1 >= 0 And ti1_1 <= 9 Then
                    ch_Teki1_1_Mrt1_1(ti1_1) = 0
                    ch_Teki1_1_Mr1_1(ti1_1) = 0  '撃ち間隔
                End If
            End If

            ' BonBon_Cnt is left at 23, not reset to 0, while BonBon and Active are both cleared
            ' to 0.
            ch_Teki1_1_BonBon_Cnt(ti1_1) = 23
            ch_Teki1_1_BonBon(ti1_1) = 0
            ch_Teki1_1_Active(ti1_1) = 0

            'ハリヤマ追加・スコア
            If m_Jiki_No = 1 Then m_Score_p1 += (32 + 2 * (2 + ti1_1)) * m_Jiki_No * m_Back_No
            ' Only the player slot matching m_Jiki_No scores, and m_Jiki_No is also a multiplier,
            ' so the same kill is worth four times as much as player 4 as it is as player 1. For
            ' example, ti1_1 = 3, m_Jiki_No = 2 and m_Back_No = 4 give (32 + 2 * 5) * 2 * 4 = 336
            ' added to m_Score_p2. An m_Jiki_No outside 1 to 4 adds no score, but m_Gekituisuu
            ' still rises.
            If m_Jiki_No = 2 Then m_Score_p2 += (32 + 2 * (2 + ti1_1)) * m_Jiki_No * m_Back_No
            If m_Jiki_No = 3 Then m_Score_p3 += (32 + 2 * (2 + ti1_1)) * m_Jiki_No * m_Back_No
            If m_Jiki_No = 4 Then m_Score_p4 += (32 + 2 * (2 + ti1_1)) * m_Jiki_No * m_Back_No


            '撃墜数＋１
            m_Gekituisuu += 1

        End If
    End Sub

End Class
