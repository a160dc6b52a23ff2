' Runs several groups of enemy shots that share one pattern: each group keeps parallel arrays
' indexed by enemy row and by one of 20 slots, holding position, per-axis speed, heading in
' radians, a steering timer and an active flag. A reset routine parks every slot at (3830, 355)
' and clears the row counters. A per-call spawn routine advances a row counter and fills slot ik
' when that counter reaches 5 + 5 * ik, placing the shot at an offset from the enemy's position.
' The move routine turns the heading on a 401-call schedule, steps the shot along it, retires it
' once it leaves the field, and sets the player's hit flag ch_Jiki1_1_BonBon when it lands in a
' box beside the player. The draw routine paints each live shot, rotated by its heading, onto the
' supplied bitmap, and steering, spawning and drawing all act only while m_Back_No is 1.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '***************************************************************
    'MoveTeki1_1_Bw_U_V1_Val2_0_0
    'DrawTeki1_1_Bw_U_V1_Val2_0_0
    '***************************************************************
    Private Sub MoveTeki1_1_Bw_U_V1_Val2_0_0()
        ' Advances every live shot of this group by one step: steers it (row 41 only), moves it,
        ' retires it if it is off the field, and tests it against the player.
        Dim ie As Integer
        Dim ik As Integer
        For ie = 0 To ch_Teki1_1_MAX
            For ik = 0 To 19
                If (ch_Teki1_1_Bw_U_V1_Val2_0_0_active(ie, ik) = 1) Then
                    If (m_Back_No = 1) Then
                        '敵標的微移動
                        If (ie = 41) Then
                            ' drt counts calls since the shot spawned or since the last wrap, and
                            ' it picks which steering phase applies.
                            ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(ie, ik) += 1
                            If ((ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(ie, ik) >= 1) And (ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(ie, ik) <= 3)) Then
                                ' Calls 1 to 3 fix the heading at 340 degrees, stored in radians
                                ' because Math.Cos and Math.Sin expect radians.
                                ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(ie, ik) = Math.PI * 340 / 180
                            End If
                            If ((ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(ie, ik) >= 4) And (ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(ie, ik) <= 30)) Then
                                ' Calls 4 to 30 turn the heading down by 5 degrees each time, 27
                                ' turns in all, so 340 drops to 205 degrees.
                                ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(ie, ik) -= Math.PI * 5 / 180
                            End If
                            If ((ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(ie, ik) >= 31) And (ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(ie, ik) <= 400)) Then
                                ' Calls 31 to 400 keep turning by 0.8 degrees, 370 turns totalling
                                ' 296 degrees, ending near -91 degrees; the heading is never
                                ' wrapped into 0 to 360, which Cos and Sin do not need.
                                ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(ie, ik) -= Math.PI * 0.8 / 180
                            End If
                            ' At 401 only the timer goes back to 0, so the next call re-enters
                            ' phase one and snaps the heading back to 340 degrees, repeating the
                            ' curve.
                            If (ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(ie, ik) >= 401) Then
                                ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(ie, ik) = 0
                            End If
                        End If
                    End If
                    '座標移動
                    ch_Teki1_1_Bw_U_V1_Val2_0_0_x(ie, ik) += ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(ie, ik) * Math.Cos(ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(ie, ik))
                    ' The y step uses the sine of the same heading; y grows downward on the
                    ' bitmap, so a positive sine moves the shot down.
                    ch_Teki1_1_Bw_U_V1_Val2_0_0_y(ie, ik) += ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(ie, ik) * Math.Sin(ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(ie, ik))
                    '範囲外消去
                    If (ch_Teki1_1_Bw_U_V1_Val2_0_0_x(ie, ik) <= -60 Or ch_Teki1_1_Bw_U_V1_Val2_0_0_x(ie, ik) >= 1340 Or ch_Teki1_1_Bw_U_V1_Val2_0_0_y(ie, ik) <= -600 Or ch_Teki1_1_Bw_U_V1_Val2_0_0_y(ie, ik) >= 1320) Then
                        ' Leaving the box x in (-60, 1340), y in (-600, 1320) parks the shot at
                        ' (3830, 355) with zero speed.
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_x(ie, ik) = 3830
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_y(ie, ik) = 355
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(ie, ik) = 0
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(ie, ik) = 0
                        ' Clearing active stops any further moves and draws of this slot until it
                        ' is filled again.
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_active(ie, ik) = 0
                    End If
                    '自機のボコル判定
                    If (ch_Teki1_1_Bw_U_V1_Val2_0_0_x(ie, ik) > 0) Then
                        ' The hit test runs only while the player is active or not yet hit; a hit
                        ' sets ch_Jiki1_1_BonBon to 1 and nothing here clears it.
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            ' The shot is treated as a point tested against a 40 by 20 box offset
                            ' from the player's origin, x from Px+30 to Px+70 and y from Py+20 to
                            ' Py+40; with the player at (100, 300), a shot at (150, 330) hits.
                            If (ch_Teki1_1_Bw_U_V1_Val2_0_0_x(ie, ik) >= (ch_Jiki1_1_Px + 30) And ch_Teki1_1_Bw_U_V1_Val2_0_0_x(ie, ik) <= (ch_Jiki1_1_Px + 70)) Then
                                If (ch_Teki1_1_Bw_U_V1_Val2_0_0_y(ie, ik) >= (ch_Jiki1_1_Py + 20) And ch_Teki1_1_Bw_U_V1_Val2_0_0_y(ie, ik) <= (ch_Jiki1_1_Py + 40)) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next ik
        Next ie
    End Sub

    ''' <summary>
    ''' Paints each live row-41 shot of this group onto CanvasWork, rotated about its own position;
    ''' nothing is drawn unless m_Back_No is 1.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_U_V1_Val2_0_0(ByVal CanvasWork As Bitmap)
        Dim gr As Graphics
        Dim Gyo As Integer
        Dim ie As Integer
        If (m_Back_No = 1) Then
            For Gyo = 41 To 41
                For ie = 0 To 19
                    If (ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Gyo, ie) = 1) Then
                        Dim matrix As New Drawing2D.Matrix()
                        ' RotateAt takes degrees, so the heading is converted from radians and
                        ' half a turn is added; a heading of 340 degrees rotates by 520, the same
                        ' as 160. CInt rounds to a whole degree.
                        matrix.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Gyo, ie) * 180 / Math.PI), _
                        New Point(CInt(ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Gyo, ie)), CInt(ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Gyo, ie))))
                        ' A fresh Graphics per shot carries that shot's transform, and both it and
                        ' the matrix are disposed right after drawing.
                        gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = matrix
                        If (Gyo = 41) Then
                            ' The destination starts 28 left and 13 above the shot point, so the
                            ' pivot sits 13 rows into the 26-row sprite, at its vertical centre.
                            gr.DrawImage(PicT_Zak3_3_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Gyo, ie) - 28), CInt(ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Gyo, ie) - 13)), New Size(ch_Teki1_1_MAX, 26)), New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 26)), GraphicsUnit.Pixel)
                        End If
                        gr.Dispose()
                        matrix.Dispose()
                    End If
                Next ie
            Next Gyo
        End If

    End Sub

    '***************************************************************
    'InitTeki1_1_Bw_D_V1_Val0_0_0
    '***************************************************************
    Private Sub InitTeki1_1_Bw_D_V1_Val0_0_0()
        ' Resets every row's 20 slots to the parked state: off the field at (3830, 355), with no
        ' speed, heading or timers, and inactive.
        Dim ie As Integer
        Dim ik As Integer
        For ie = 0 To ch_Teki1_1_MAX
            For ik = 0 To 19
                '座標
                ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie, ik) = 3830
                ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie, ik) = 355
                ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_acnt(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_stf(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon_cnt(ie, ik) = 0
                '出現
                ch_Teki1_1_Bw_D_V1_Val0_0_0_active(ie, ik) = 0
            Next ik
            ' Zeroing the row counter makes the next spawn cycle start from its first slot.
            ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(ie) = 0
        Next ie
    End Sub
    '用意
    Private Sub PutTeki1_1_Bw_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' Only an empty slot is filled, so a shot still in flight is never restarted, and a call
        ' for a busy slot does nothing.
        If (ch_Teki1_1_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            '座標
            If (m_Back_No = 1) Then
                ' Row 41 spawns at Px + 215, Py + 110 (from -185 + 400 and -129 + 239), and row 46
                ' at Px + 149, Py + 127; any other row keeps the slot's previous coordinates.
                If (Kazu0 = 41) Then
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 + 400
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 129 + 239
                End If
                If (Kazu0 = 46) Then
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 + 334
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 129 + 256
                End If
            End If
            ' Both axis speeds are 12 and the heading starts at 0; for rows 41 and 46 the first
            ' move call overwrites the heading with 20 degrees.
            ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            '出現
            ch_Teki1_1_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    Private Sub Set_Put1_Teki1_1_Bw_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' Slot ie1 is due when the row counter equals 5 + 5 * ie1: slot 0 at 5, slot 1 at 10, up
        ' to slot 19 at 100, so a volley of 20 shots spreads over 100 calls.
        If (ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) = (5 + (5 * ie1))) Then
            PutTeki1_1_Bw_D_V1_Val0_0_0(Kazu0, ie1)
        End If
    End Sub
    '出現準備
    Private Sub SetTeki1_1_Bw_D_V1_Val0_0_0(ByVal Kazu0 As Integer)
        Dim ie1 As Integer
        ' Only rows 41 and 46 spawn, and only on background 1; the counters of other rows never
        ' move.
        If (m_Back_No = 1 And (Kazu0 = 41 Or Kazu0 = 46)) Then
            ' The counter is raised before the slot checks, so the first call after a reset tests
            ' the value 1 and slot 0 fires on the fifth call.
            ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) += 1
            For ie1 = 0 To 19
                Set_Put1_Teki1_1_Bw_D_V1_Val0_0_0(Kazu0, ie1)
            Next ie1
            ' Wrapping at 200 gives one volley every 200 calls, with counts 101 to 200 spawning
            ' nothing; a slot still active at its due count skips its shot for that cycle.
            If (ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) >= 200) Then
                ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    'Bw_D_V1
    Private Sub MoveTeki1_1_Bw_D_V1_Val0_0_0()
        ' Same step as the first group, but rows 41 and 46 turn the other way, with the heading
        ' increasing instead of decreasing.
        Dim ie As Integer
        Dim ik As Integer
        For ie = 0 To ch_Teki1_1_MAX
            For ik = 0 To 19
                If (ch_Teki1_1_Bw_D_V1_Val0_0_0_active(ie, ik) = 1) Then
                    If (m_Back_No = 1) Then
                        '敵標的微移動
                        If (ie = 41 Or ie = 46) Then
                            ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie, ik) += 1
                            ' Calls 1 to 3 fix the heading at 20 degrees. Calls 4 to 31 add 5
                            ' degrees each, 28 turns reaching 160. Calls 32 to 400 add 0.8 each,
                            ' 369 turns adding 295.2, ending near 455 degrees.
                            If ((ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie, ik) >= 1) And (ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie, ik) <= 3)) Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie, ik) = Math.PI * 20 / 180
                            End If
                            If ((ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie, ik) >= 4) And (ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie, ik) <= 31)) Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie, ik) += Math.PI * 5 / 180
                            End If
                            If ((ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie, ik) >= 32) And (ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie, ik) <= 400)) Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie, ik) += Math.PI * 0.8 / 180
                            End If
                            If (ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie, ik) >= 401) Then
                                ' A shot still on the field loops the same curve every 401 calls,
                                ' because only the timer is reset here.
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie, ik) = 0
                            End If
                        End If
                    End If
                    '座標移動
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie, ik) += ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(ie, ik) * Math.Cos(ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie, ik))
                    ' Together with the x step, a heading of 20 degrees at speed 12 moves the shot
                    ' about 11.28 in x and 4.10 in y per call.
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie, ik) += ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(ie, ik) * Math.Sin(ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie, ik))
                    '範囲外消去
                    If (ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie, ik) <= -60 Or ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie, ik) >= 1340 Or ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie, ik) <= -600 Or ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie, ik) >= 1320) Then
                        ' The parked x of 3830 lies beyond the 1340 right limit, so a slot
                        ' reactivated without a new position is removed on its next move.
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie, ik) = 3830
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie, ik) = 355
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(ie, ik) = 0
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(ie, ik) = 0
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_active(ie, ik) = 0
                    End If
                    '自機のボコル判定
                    If (ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie, ik) > 0) Then
                        ' The hit box is the same as in the other groups: x from Px+30 to Px+70
                        ' and y from Py+20 to Py+40, measured at the shot's single point.
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie, ik) >= (ch_Jiki1_1_Px + 30) And ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie, ik) <= (ch_Jiki1_1_Px + 70)) Then
                                If (ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie, ik) >= (ch_Jiki1_1_Py + 20) And ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie, ik) <= (ch_Jiki1_1_Py + 40)) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next ik
        Next ie
    End Sub
    ''' <summary>
    ''' Draws row-41 shots with one image and row-46 shots with another, each in its own loop and
    ''' each rotated about the shot point by 180 degrees plus its heading.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_D_V1_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim gr As Graphics
        Dim Gyo As Integer
        Dim ie As Integer
        If (m_Back_No = 1) Then
            For Gyo = 41 To 41
                For ie = 0 To 19
                    If (ch_Teki1_1_Bw_D_V1_Val0_0_0_active(Gyo, ie) = 1) Then
                        Dim matrix_ As New Drawing2D.Matrix()
                        matrix_.RotateAt(CInt(180 + ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Gyo, ie) * 180 / Math.PI), _
                        New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Gyo, ie)), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Gyo, ie))))
                        gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = matrix_
                        If (Gyo = 41) Then
                            ' The 62 by 20 destination starts 31 left and 10 above the shot, so
                            ' the sprite is centred on the pivot and spins in place.
                            gr.DrawImage(PicT_Zak3_2_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Gyo, ie) - 31), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Gyo, ie) - 10)), New Size(62, 20)), New Rectangle(New Point(0, 0), New Size(62, 20)), GraphicsUnit.Pixel)
                        End If
                        gr.Dispose()
                        matrix_.Dispose()
                    End If
                Next ie
            Next Gyo
            For Gyo = 46 To 46
                For ie = 0 To 19
                    If (ch_Teki1_1_Bw_D_V1_Val0_0_0_active(Gyo, ie) = 1) Then

                        ' A new matrix per shot keeps each rotation independent, because RotateAt
                        ' multiplies into the existing matrix and reusing one would compound the
                        ' angles.
                        Dim matrix_ As New Drawing2D.Matrix()
                        matrix_.RotateAt(CInt(180 + ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Gyo, ie) * 180 / Math.PI), _
                        New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Gyo, ie)), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Gyo, ie))))
                        gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = matrix_
                        If (Gyo = 46) Then
                            ' Offsets of 28 and 11 put the pivot 11 rows into the 22-row sprite,
                            ' which is its vertical centre.
                            gr.DrawImage(PicBOSS1_Val04.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Gyo, ie - 0) - 28), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Gyo, ie) - 11)), New Size(ch_Teki1_1_MAX, 22)), New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 22)), GraphicsUnit.Pixel)
                        End If
                        gr.Dispose()
                        matrix_.Dispose()
                    End If
                Next ie
            Next Gyo
        End If
    End Sub

    '***************************************************************
    'Set_Teki1_1_Bw_D_V1_Val1_0_0
    '***************************************************************
    Private Sub InitTeki1_1_Bw_D_V1_Val1_0_0()
        ' This reset works like the previous group's, on this group's own arrays, and parks every
        ' slot and clears every row counter.
        Dim ie As Integer
        Dim ik As Integer
        For ie = 0 To ch_Teki1_1_MAX
            For ik = 0 To 19
                '座標
                ch_Teki1_1_Bw_D_V1_Val1_0_0_x(ie, ik) = 3830
                ch_Teki1_1_Bw_D_V1_Val1_0_0_y(ie, ik) = 355
                ch_Teki1_1_Bw_D_V1_Val1_0_0_dx(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_dy(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_acnt(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_stf(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_bonbon(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_bonbon_cnt(ie, ik) = 0
                '出現
                ch_Teki1_1_Bw_D_V1_Val1_0_0_active(ie, ik) = 0
            Next ik
            ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(ie) = 0
        Next ie
    End Sub
    '用意
    Private Sub PutTeki1_1_Bw_D_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' Only an empty slot is filled, and only row 41 on background 1 gets a position: Px + 168,
        ' Py + 160 (from -185 + 353 and -129 + 289).
        If (ch_Teki1_1_Bw_D_V1_Val1_0_0_active(Kazu0, Kazu1) = 0) Then
            '座標
            If (m_Back_No = 1) Then
                If (Kazu0 = 41) Then
                    ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 + 353
                    ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 129 + 289
                End If
            End If
            ' Speeds of 12 and a zero heading match the other downward group; the first move call
            ' replaces the heading with 40 degrees.
            ch_Teki1_1_Bw_D_V1_Val1_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_D_V1_Val1_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_D_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            '出現
            ch_Teki1_1_Bw_D_V1_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    Private Sub Set_Put1_Teki1_1_Bw_D_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' Same schedule as before: slot ie1 fires when the row counter equals 5 + 5 * ie1, so from
        ' 5 up to 100.
        If (ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(Kazu0) = (5 + (5 * ie1))) Then
            PutTeki1_1_Bw_D_V1_Val1_0_0(Kazu0, ie1)
        End If
    End Sub
    '出現準備
    Private Sub SetTeki1_1_Bw_D_V1_Val1_0_0(ByVal Kazu0 As Integer)
        Dim ie1 As Integer
        ' Only row 41 on background 1 spawns this group; the counter wraps at 200, giving one
        ' volley of up to 20 shots per 200 calls.
        If (m_Back_No = 1 And Kazu0 = 41) Then
            ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(Kazu0) += 1
            For ie1 = 0 To 19
                Set_Put1_Teki1_1_Bw_D_V1_Val1_0_0(Kazu0, ie1)
            Next ie1
            If (ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(Kazu0) >= 200) Then
                ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    'Bw_D_V1
    Private Sub MoveTeki1_1_Bw_D_V1_Val1_0_0()
        ' Moves this group's live shots the same way as the other downward group, but only row 41
        ' is steered.
        Dim ie As Integer
        Dim ik As Integer
        For ie = 0 To ch_Teki1_1_MAX
            For ik = 0 To 19
                If (ch_Teki1_1_Bw_D_V1_Val1_0_0_active(ie, ik) = 1) Then
                    If (m_Back_No = 1) Then
                        '敵標的微移動
                        If (ie = 41) Then
                            ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie, ik) += 1
                            ' The heading is fixed at 40 degrees for calls 1 to 3, then gains 5
                            ' per call for calls 4 to 31 (reaching 180), then 0.8 per call for
                            ' calls 32 to 400 (about 475 degrees), and restarts after 401.
                            If ((ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie, ik) >= 1) And (ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie, ik) <= 3)) Then
                                ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(ie, ik) = Math.PI * 40 / 180
                            End If
                            If ((ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie, ik) >= 4) And (ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie, ik) <= 31)) Then
                                ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(ie, ik) += Math.PI * 5 / 180
                            End If
                            If ((ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie, ik) >= 32) And (ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie, ik) <= 400)) Then
                                ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(ie, ik) += Math.PI * 0.8 / 180
                            End If
                            If (ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie, ik) >= 401) Then
                                ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie, ik) = 0
                            End If
                        End If
                    End If
                    '座標移動
                    ch_Teki1_1_Bw_D_V1_Val1_0_0_x(ie, ik) += ch_Teki1_1_Bw_D_V1_Val1_0_0_dx(ie, ik) * Math.Cos(ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(ie, ik))
                    ' At a heading of 40 degrees and speed 12, each step is about 9.19 in x and
                    ' 7.71 in y.
                    ch_Teki1_1_Bw_D_V1_Val1_0_0_y(ie, ik) += ch_Teki1_1_Bw_D_V1_Val1_0_0_dy(ie, ik) * Math.Sin(ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(ie, ik))
                    '範囲外消去
                    If (ch_Teki1_1_Bw_D_V1_Val1_0_0_x(ie, ik) <= -60 Or ch_Teki1_1_Bw_D_V1_Val1_0_0_x(ie, ik) >= 1340 Or ch_Teki1_1_Bw_D_V1_Val1_0_0_y(ie, ik) <= -600 Or ch_Teki1_1_Bw_D_V1_Val1_0_0_y(ie, ik) >= 1320) Then
                        ' A shot outside the field box is parked at (3830, 355) with zero speed
                        ' and marked free.
                        ch_Teki1_1_Bw_D_V1_Val1_0_0_x(ie, ik) = 3830
                        ch_Teki1_1_Bw_D_V1_Val1_0_0_y(ie, ik) = 355
                        ch_Teki1_1_Bw_D_V1_Val1_0_0_dx(ie, ik) = 0
                        ch_Teki1_1_Bw_D_V1_Val1_0_0_dy(ie, ik) = 0
                        ch_Teki1_1_Bw_D_V1_Val1_0_0_active(ie, ik) = 0
                    End If
                    '自機のボコル判定
                    If (ch_Teki1_1_Bw_D_V1_Val1_0_0_x(ie, ik) > 0) Then
                        ' The player is tested only while active or not yet hit, using the same
                        ' point-in-box rule as the other groups.
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_Bw_D_V1_Val1_0_0_x(ie, ik) >= (ch_Jiki1_1_Px + 30) And ch_Teki1_1_Bw_D_V1_Val1_0_0_x(ie, ik) <= (ch_Jiki1_1_Px + 70)) Then
                                If (ch_Teki1_1_Bw_D_V1_Val1_0_0_y(ie, ik) >= (ch_Jiki1_1_Py + 20) And ch_Teki1_1_Bw_D_V1_Val1_0_0_y(ie, ik) <= (ch_Jiki1_1_Py + 40)) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next ik
        Next ie
    End Sub
    ''' <summary>
    ''' Paints only row-41 shots of this group, and only on background 1, each rotated about its own
    ''' position.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_D_V1_Val1_0_0(ByVal CanvasWork As Bitmap)
        Dim gr As Graphics
        Dim Gyo As Integer
        Dim ie As Integer
        If (m_Back_No = 1) Then
            For Gyo = 41 To 41
                For ie = 0 To 19
                    If (ch_Teki1_1_Bw_D_V1_Val1_0_0_active(Gyo, ie) = 1) Then
                        Dim matrix_ As New Drawing2D.Matrix()
                        ' A heading of 180 degrees gives a rotation of 360, so the sprite is drawn
                        ' unturned at that point of the curve.
                        matrix_.RotateAt(CInt(180 + ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(Gyo, ie) * 180 / Math.PI), _
                        New Point(CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Gyo, ie)), CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Gyo, ie))))
                        gr = Graphics.FromImage(CanvasWork)
                        gr.Transform = matrix_
                        If (Gyo = 41) Then
                            ' Offsets of 28 and 13 put the pivot 13 rows into the 26-row sprite,
                            ' which is its vertical centre.
                            gr.DrawImage(PicT_Zak3_2_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Gyo, ie) - 28), CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Gyo, ie) - 13)), New Size(ch_Teki1_1_MAX, 26)), New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 26)), GraphicsUnit.Pixel)
                        End If
                        gr.Dispose()
                        matrix_.Dispose()
                    End If
                Next ie
            Next Gyo
        End If
    End Sub

    '***************************************************************
    'Set_Teki1_1_Bw_D_V1_Val2_0_0
    '***************************************************************
    Private Sub InitTeki1_1_Bw_D_V1_Val2_0_0()
        ' Parks every slot of this group at (3830, 355), inactive, with speeds, heading and timers
        ' cleared, using the same layout as the other resets.
        Dim ie As Integer
        Dim ik As Integer
        For ie = 0 To ch_Teki1_1_MAX
            For ik = 0 To 19
                '座標
                ch_Teki1_1_Bw_D_V1_Val2_0_0_x(ie, ik) = 3830
                ch_Teki1_1_Bw_D_V1_Val2_0_0_y(ie, ik) = 355
                ch_Teki1_1_Bw_D_V1_Val2_0_0_dx(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val2_0_0_dy(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val2_0_0_acnt(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val2_0_0_stf(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val2_0_0_bonbon(ie, ik) = 0
                ch_Teki1_1_Bw_D_V1_Val2_0_0_bonbon_cnt(ie, ik) = 0
                '出現
                ch_Teki1_1_Bw_D_V1_Val2_0_0_active(ie, ik) = 0
            Next ik
            ' Zeroing each row counter makes this group's spawn cycle restart from its first slot.
            ch_Teki1_1_Bw_D_V1_Val2_0_0_cnt(ie) = 0
        Next ie
    End Sub

End Class
