' Spawns, steers, hit-tests and draws enemy shots on background 1 (m_Back_No = 1). Each shot lives
' in one of 20 slots per enemy index, held in parallel 2-D arrays: position, speed, heading dr in
' radians, tick counter drt and an active flag. A Set routine advances a per-enemy counter each
' call, and through Set_Put1 it has Put fill slot ie1 when that counter equals 5 + 5*ie1. Move
' advances every active shot along its heading and bends the heading on a drt-driven schedule. It
' also parks shots that leave the bounds and sets ch_Jiki1_1_BonBon to 1 when a shot enters the
' player's box, and Draw renders active shots rotated to their heading onto the caller's bitmap.
' One shot kind belongs to enemy 41, and two kinds belong to enemies 47–49 and ch_Teki1_1_MAX,
' with start points that mirror each other on a circle around the enemy.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    '*** Teki1_1_Bw_D_V1_Val2_0_0_卍

    Private Sub PutTeki1_1_Bw_D_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' A slot still in flight is left untouched, so a spawn tick that finds its slot busy is
        ' skipped until the next cycle.
        If ch_Teki1_1_Bw_D_V1_Val2_0_0_active(Kazu0, Kazu1) = 0 Then
            ' Outside background 1, or for any enemy but 41, x and y are not written, so the shot
            ' starts from whatever position the slot last held, such as the parked 3830, 355 after
            ' a despawn.
            If m_Back_No = 1 Then
                If Kazu0 = 41 Then
                    ' The offsets net to Px + 335 + 6*(Rt1_2 - Rt1_5); for example Px = 100, Rt1_2
                    ' = 3, Rt1_5 = 1 gives x = 100 + 335 + 12 = 447.
                    ch_Teki1_1_Bw_D_V1_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (185) + (120) + (6 * ch_Teki1_1_Rt1_2(Kazu0)) - (6 * ch_Teki1_1_Rt1_5(Kazu0)) + (400)
                    ' The offsets net to Py + 166, so Py = 50 gives y = 216.
                    ch_Teki1_1_Bw_D_V1_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (207) + (222) + (151)
                End If
            End If
            ' Both speed components are 12 and Move multiplies them by cos and sin of the same
            ' heading, so the shot covers 12 pixels per tick in whatever direction dr points.
            ch_Teki1_1_Bw_D_V1_Val2_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_D_V1_Val2_0_0_dy(Kazu0, Kazu1) = 12
            ' Heading 0 points toward +x; on enemy 41 on background 1, Move overwrites it on the
            ' shot's first tick.
            ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(Kazu0, Kazu1) = 0

            ' drt counts Move ticks from 0; the first increment brings it to 1, which selects the
            ' initial-heading band in Move.
            ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_D_V1_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Set last, once every field is ready, so Move and Draw treat the slot as a live shot
            ' from their next call.
            ch_Teki1_1_Bw_D_V1_Val2_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    Private Sub Set_Put1_Teki1_1_Bw_D_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' Slot 0 fires at counter 5, slot 1 at 10, up to slot 19 at 100, so the 20 slots go off
        ' one every five calls.
        If ch_Teki1_1_Bw_D_V1_Val2_0_0_cnt(Kazu0) = (5 + (5 * ie1)) Then
            PutTeki1_1_Bw_D_V1_Val2_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' Each call is one tick of the firing cycle, and the counter is bumped before the slots are
    ''' checked, so after a reset no slot matches until the fifth call.
    ''' </summary>
    Private Sub SetTeki1_1_Bw_D_V1_Val2_0_0(ByVal Kazu0 As Integer)
        If m_Back_No = 1 And Kazu0 = 41 Then
            ch_Teki1_1_Bw_D_V1_Val2_0_0_cnt(Kazu0) += 1
            For ie1 As Integer = 0 To 19
                Set_Put1_Teki1_1_Bw_D_V1_Val2_0_0(Kazu0, ie1)
            Next
            ' Wrapping at 200 gives a 200-tick cycle: a 20-shot burst over ticks 5–100, then 100
            ' quiet ticks, then the burst repeats.
            If ch_Teki1_1_Bw_D_V1_Val2_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_Bw_D_V1_Val2_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scans every enemy index and slot, so shots keep moving and despawning even when their owner
    ''' is no longer calling Set.
    ''' </summary>
    Private Sub MoveTeki1_1_Bw_D_V1_Val2_0_0()
        For ia As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To 19
                If ch_Teki1_1_Bw_D_V1_Val2_0_0_active(ia, ie1) = 1 Then
                    If m_Back_No = 1 Then
                        If ia = 41 Then
                            ' drt drives a three-phase turn: ticks 1–3 fix the heading at 20°,
                            ' ticks 4–30 add 5° each (27 × 5° = 135°, reaching 155°), and ticks
                            ' 31–400 add 0.8° each (another 296°), a slow spiral.
                            ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(ia, ie1) += 1
                            If ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(ia, ie1) >= 1 And ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(ia, ie1) <= 3 Then
                                ' Assigned, not added, so the heading stays pinned at 20° for the
                                ' first three ticks.
                                ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(ia, ie1) = Math.PI / 180 * 20
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(ia, ie1) >= 4 And ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(ia, ie1) <= 30 Then
                                ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(ia, ie1) += (Math.PI / 180 * 5)
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(ia, ie1) >= 31 And ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(ia, ie1) <= 400 Then
                                ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(ia, ie1) += (Math.PI / 180 * 0.8)
                            End If
                            ' After tick 400, drt returns to 0, so the next tick brings it to 1
                            ' and snaps the heading back to 20°, restarting the pattern for a shot
                            ' still in bounds.
                            If ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(ia, ie1) >= 401 Then
                                ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(ia, ie1) = 0
                            End If
                        End If
                    End If
                    ' Screen y grows downward, so a growing dr turns the shot clockwise on screen.
                    ch_Teki1_1_Bw_D_V1_Val2_0_0_x(ia, ie1) += ch_Teki1_1_Bw_D_V1_Val2_0_0_dx(ia, ie1) * Math.Cos(ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(ia, ie1))
                    ch_Teki1_1_Bw_D_V1_Val2_0_0_y(ia, ie1) += ch_Teki1_1_Bw_D_V1_Val2_0_0_dy(ia, ie1) * Math.Sin(ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(ia, ie1))
                    ' Despawn bounds are x ≤ -60, x ≥ 1340, y ≤ -600 or y ≥ 600 + B720; a shot
                    ' inside them keeps its slot however long it curls.
                    If ch_Teki1_1_Bw_D_V1_Val2_0_0_x(ia, ie1) <= (0 - 60) Or ch_Teki1_1_Bw_D_V1_Val2_0_0_x(ia, ie1) >= (800 + 540) Or _
                       ch_Teki1_1_Bw_D_V1_Val2_0_0_y(ia, ie1) <= (0 - 600) Or ch_Teki1_1_Bw_D_V1_Val2_0_0_y(ia, ie1) >= (600 + B720) Then
                        ' Parking coordinates and zero speed match the initial slot state, and
                        ' clearing active frees the slot for the next Put.
                        ch_Teki1_1_Bw_D_V1_Val2_0_0_x(ia, ie1) = 3830
                        ch_Teki1_1_Bw_D_V1_Val2_0_0_y(ia, ie1) = 355
                        ch_Teki1_1_Bw_D_V1_Val2_0_0_dx(ia, ie1) = 0
                        ch_Teki1_1_Bw_D_V1_Val2_0_0_dy(ia, ie1) = 0
                        ch_Teki1_1_Bw_D_V1_Val2_0_0_active(ia, ie1) = 0
                    End If
                    ' The hit test runs in the same pass, on the position just computed; a shot
                    ' only needs x > 0 before the box check.
                    If ch_Teki1_1_Bw_D_V1_Val2_0_0_x(ia, ie1) > 0 Then
                        ' The player can be hit while active, or while not already marked hit
                        ' (BonBon = 0).
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box spans x from Px+30 to Px+70 and y from Py+20 to Py+40 of
                            ' the player; for example, a player at (200, 300) is hit by a shot at
                            ' (245, 330).
                            If ch_Teki1_1_Bw_D_V1_Val2_0_0_x(ia, ie1) >= (ch_Jiki1_1_Px + 30) And ch_Teki1_1_Bw_D_V1_Val2_0_0_x(ia, ie1) <= (ch_Jiki1_1_Px + 70) Then
                                If ch_Teki1_1_Bw_D_V1_Val2_0_0_y(ia, ie1) >= (ch_Jiki1_1_Py + 20) And ch_Teki1_1_Bw_D_V1_Val2_0_0_y(ia, ie1) <= (ch_Jiki1_1_Py + 40) Then
                                    ' Only the flag is raised; the shot stays active and keeps
                                    ' flying, so it can raise it again on later ticks.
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
    ''' Draws only enemy 41's shots, and only on background 1, into the bitmap the caller passes.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_D_V1_Val2_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No = 1 Then
            For ia As Integer = 41 To 41
                For ie1 As Integer = 0 To 19
                    If ch_Teki1_1_Bw_D_V1_Val2_0_0_active(ia, ie1) = 1 Then
                        Dim mat As New System.Drawing.Drawing2D.Matrix
                        ' Converts the heading to degrees and adds a half turn, rotating about the
                        ' shot's own point; CInt rounds the angle to whole degrees.
                        mat.RotateAt(CInt(180 + (ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(ia, ie1) * 180 / Math.PI)), New Point(ch_Teki1_1_Bw_D_V1_Val2_0_0_x(ia, ie1), ch_Teki1_1_Bw_D_V1_Val2_0_0_y(ia, ie1)))
                        ' A fresh Graphics per shot keeps each rotation separate; it and the
                        ' matrix are disposed right after the draw.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        If ia = 41 Then
                            ' The sprite is offset 28 px left and 13 px up from the shot point,
                            ' and source and destination share one size, so nothing is scaled.
                            g.DrawImage(PicT_Zak3_3_Val01.Image, New Rectangle(New Point(ch_Teki1_1_Bw_D_V1_Val2_0_0_x(ia, ie1) - (28), ch_Teki1_1_Bw_D_V1_Val2_0_0_y(ia, ie1) - (13)), New Size(ch_Teki1_1_MAX, 26)), New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 26)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mat.Dispose()

                    End If
                Next
            Next
        End If
    End Sub

    '***

    '*** Teki1_1_Bw_H_A_D_V1_Val0_0_0_卍

    Private Sub InitTeki1_1_Bw_H_A_D_V1_Val0_0_0()
        ' Parks every slot of every enemy index at (3830, 355) with zero speed and clears the
        ' active flags and firing counters, giving the free-slot state that Put and Set expect.
        For ia As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To 19
                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(ia, ie1) = 3830
                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(ia, ie1) = 355
                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dx(ia, ie1) = 0
                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dy(ia, ie1) = 0
                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(ia, ie1) = 0
                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ia, ie1) = 0
                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_acnt(ia, ie1) = 0
                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_stf(ia, ie1) = 0
                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_bonbon(ia, ie1) = 0
                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_bonbon_cnt(ia, ie1) = 0
                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_active(ia, ie1) = 0
            Next
            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_cnt(ia) = 0
        Next
    End Sub

    ''' <summary>
    ''' Same slot life-cycle as the enemy-41 Put; only the start point differs.
    ''' </summary>
    Private Sub PutTeki1_1_Bw_H_A_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                ' And binds tighter than Or in VB, so this reads (47 ≤ Kazu0 ≤ 49) Or Kazu0 =
                ' ch_Teki1_1_MAX.
                If Kazu0 >= 47 And Kazu0 <= 49 Or Kazu0 = ch_Teki1_1_MAX Then

                    ' The start point lies on a circle of radius 328 centred at (Px + 124, Py +
                    ' 66), at angle -Rtk1_2 degrees; Rtk1_2 = 0 gives (Px + 452, Py + 66), and
                    ' Rtk1_2 = 90 gives (Px + 124, Py - 262).
                    ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (200 + 4) + (328) _
                    + 328 * Math.Cos(0 - ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ' -109 + 95 + 80 nets to +66, the y of the circle's centre.
                    ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (107 + 2) + 95 + 80 _
                    + 328 * Math.Sin(0 - ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                End If
            End If
            ' Every shot starts at 12 px per tick, heading 0, until Move steers it.
            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    Private Sub Set_Put1_Teki1_1_Bw_H_A_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' The same 5 + 5*ie1 schedule: slots 0–19 fire at counter 5, 10, …, 100.
        If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_cnt(Kazu0) = (5 + (5 * ie1)) Then
            PutTeki1_1_Bw_H_A_D_V1_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    Private Sub SetTeki1_1_Bw_H_A_D_V1_Val0_0_0(ByVal Kazu0 As Integer)
        ' The parentheses apply the background check to the whole enemy-index condition.
        If m_Back_No = 1 And (Kazu0 >= 47 And Kazu0 <= 49 Or Kazu0 = ch_Teki1_1_MAX) Then
            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_cnt(Kazu0) += 1
            For ie1 As Integer = 0 To 19
                Set_Put1_Teki1_1_Bw_H_A_D_V1_Val0_0_0(Kazu0, ie1)
            Next
            ' The same 200-tick cycle: a burst over ticks 5–100, then 100 quiet ticks.
            If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enemies 47–49 and ch_Teki1_1_MAX share spawning and drifting but follow two different turn
    ''' schedules.
    ''' </summary>
    Private Sub MoveTeki1_1_Bw_H_A_D_V1_Val0_0_0()
        For ia As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To 19
                If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_active(ia, ie1) = 1 Then
                    If m_Back_No = 1 Then
                        If ia >= 47 And ia <= 49 Then
                            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ia, ie1) += 1

                            If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ia, ie1) >= 1 And ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ia, ie1) <= 3 Then
                                ' The starting heading is 40° minus the enemy's Rtk1_2, re-read on
                                ' each of ticks 1–3, so it follows changes to Rtk1_2 during those
                                ' ticks.
                                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(ia, ie1) = (Math.PI / 180 * 40) - (ch_Teki1_1_Rtk1_2(ia) * Math.PI / 180)
                            End If
                            If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ia, ie1) >= 4 And ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ia, ie1) <= 23 Then
                                ' Fast turn: 20 ticks × 7° = 140°, so the heading reaches 180° -
                                ' Rtk1_2 at tick 23, then creeps 0.4° per tick until tick 400.
                                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(ia, ie1) += (Math.PI / 180 * 7)
                            End If
                            If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ia, ie1) >= 24 And ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ia, ie1) <= 400 Then
                                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(ia, ie1) += (Math.PI / 180 * 0.4)
                            End If
                            If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ia, ie1) >= 401 Then
                                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ia, ie1) = 0
                            End If

                        End If
                        If ia = ch_Teki1_1_MAX Then
                            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ia, ie1) += 1

                            If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ia, ie1) >= 1 And ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ia, ie1) <= 3 Then
                                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(ia, ie1) = (Math.PI / 180 * 40) - (ch_Teki1_1_Rtk1_2(ia) * Math.PI / 180)
                            End If
                            ' This enemy turns at half the rate for twice as long: 40 ticks × 3.5°
                            ' = 140°, ending at the same 180° - Rtk1_2 at tick 43 instead of 23.
                            If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ia, ie1) >= 4 And ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ia, ie1) <= 43 Then
                                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(ia, ie1) += (Math.PI / 180 * 3.5)
                            End If
                            If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ia, ie1) >= 44 And ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ia, ie1) <= 400 Then
                                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(ia, ie1) += (Math.PI / 180 * 0.4)
                            End If
                            If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ia, ie1) >= 401 Then
                                ' After tick 400 the next tick restarts the schedule from the
                                ' Rtk1_2-based heading.
                                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ia, ie1) = 0
                            End If
                        End If
                    End If
                    ' When no steering block runs, dr is left as it is; a shot spawned with dr = 0
                    ' flies straight toward +x at 12 px per tick.
                    ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(ia, ie1) += ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dx(ia, ie1) * Math.Cos(ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(ia, ie1))
                    ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(ia, ie1) += ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dy(ia, ie1) * Math.Sin(ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(ia, ie1))
                    ' Same despawn box and parking as the enemy-41 shots.
                    If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(ia, ie1) <= (0 - 60) Or ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(ia, ie1) >= (800 + 540) Or _
                       ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(ia, ie1) <= (0 - 600) Or ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(ia, ie1) >= (600 + B720) Then
                        ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(ia, ie1) = 3830
                        ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(ia, ie1) = 355
                        ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dx(ia, ie1) = 0
                        ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dy(ia, ie1) = 0
                        ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_active(ia, ie1) = 0
                    End If
                    ' Same player hit box; the flag is raised while the shot stays active.
                    If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(ia, ie1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(ia, ie1) >= (ch_Jiki1_1_Px + 30) And ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(ia, ie1) <= (ch_Jiki1_1_Px + 70) Then
                                If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(ia, ie1) >= (ch_Jiki1_1_Py + 20) And ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(ia, ie1) <= (ch_Jiki1_1_Py + 40) Then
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
    ''' Two passes: enemies 47–49 use one sprite and ch_Teki1_1_MAX another, each only on background
    ''' 1.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_H_A_D_V1_Val0_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No = 1 Then
            For ia As Integer = 47 To 49
                For ie1 As Integer = 0 To 19
                    If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_active(ia, ie1) = 1 Then
                        Dim mat As New System.Drawing.Drawing2D.Matrix
                        mat.RotateAt(CInt(180 + (ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(ia, ie1) * 180 / Math.PI)), New Point(ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(ia, ie1), ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(ia, ie1)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        If ia >= 47 And ia <= 49 Then
                            ' The 46×16 sprite is offset by half its size (23, 8), so it is
                            ' centred on the shot point and spins about its middle.
                            g.DrawImage(PicZak1_Robo01_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(ia, ie1) - (23), ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(ia, ie1) - (8)), New Size(46, 16)), New Rectangle(New Point(0, 0), New Size(46, 16)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
            For ia As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For ie1 As Integer = 0 To 19
                    If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_active(ia, ie1) = 1 Then
                        Dim mat As New System.Drawing.Drawing2D.Matrix
                        mat.RotateAt(CInt(180 + (ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(ia, ie1) * 180 / Math.PI)), New Point(ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(ia, ie1), ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(ia, ie1)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        ' 3*2+2 gives an 8 px upward offset, paired with a 28 px leftward offset.
                        g.DrawImage(PicZak1_Robo01_Val01.Image, New Rectangle(New Point(ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(ia, ie1) - (28), ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(ia, ie1) - (3 * 2 + 2)), New Size(ch_Teki1_1_MAX, 16)), New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 16)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If
    End Sub




    '***

    '*** Teki1_1_Bw_M_A_D_V1_Val0_0_0_卍

    Private Sub InitTeki1_1_Bw_M_A_D_V1_Val0_0_0()
        ' Puts this kind's slots into the same parked, inactive state and clears its firing
        ' counters.
        For ia As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To 19
                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(ia, ie1) = 3830
                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(ia, ie1) = 355
                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dx(ia, ie1) = 0
                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dy(ia, ie1) = 0
                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(ia, ie1) = 0
                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(ia, ie1) = 0
                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_acnt(ia, ie1) = 0
                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_stf(ia, ie1) = 0
                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_bonbon(ia, ie1) = 0
                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_bonbon_cnt(ia, ie1) = 0
                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_active(ia, ie1) = 0
            Next
            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_cnt(ia) = 0
        Next
    End Sub

    ''' <summary>
    ''' Same as the previous Put except for the sign of the start angle.
    ''' </summary>
    Private Sub PutTeki1_1_Bw_M_A_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 >= 47 And Kazu0 <= 49 Or Kazu0 = ch_Teki1_1_MAX Then
                    ' The angle is +Rtk1_2 here, mirroring the start point across the line y = Py
                    ' + 66: Rtk1_2 = 90 gives (Px + 124, Py + 394) where the other kind gives Py -
                    ' 262.
                    ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (200 + 4) + (328) _
                    + 328 * Math.Cos(0 + ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (107 + 2) + 95 + 80 _
                    + 328 * Math.Sin(0 + ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                End If
            End If
            ' Speed, heading and tick counter start as in the other kinds.
            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    Private Sub Set_Put1_Teki1_1_Bw_M_A_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' The same schedule: slot ie1 fires when this kind's counter reaches 5 + 5*ie1.
        If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_cnt(Kazu0) = (5 + (5 * ie1)) Then
            PutTeki1_1_Bw_M_A_D_V1_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' Same background and enemy gating, per-call counter and 200-tick wrap as the previous Set,
    ''' applied to this kind's counter and slots.
    ''' </summary>
    Private Sub SetTeki1_1_Bw_M_A_D_V1_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No = 1 And (Kazu0 >= 47 And Kazu0 <= 49 Or Kazu0 = ch_Teki1_1_MAX) Then
            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_cnt(Kazu0) += 1
            For ie1 As Integer = 0 To 19
                Set_Put1_Teki1_1_Bw_M_A_D_V1_Val0_0_0(Kazu0, ie1)
            Next
            If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    '***


End Class
