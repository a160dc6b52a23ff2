' Drives enemy bullets for the form's first background: it draws the V3 shots and runs the V4 and
' V5 pools, with every routine gated on m_Back_No = 1. Each pool is a set of parallel arrays
' indexed by (emitter, slot). Init parks every slot and zeroes each emitter's counter. Set is
' called once per emitter per frame; it advances that counter, and at multiples of five Set_Put3
' hands slots to Put, which arms only inactive slots. For V4, Move steers through the MovePtn
' helpers using the drt tick, moves each bullet, retires it off-screen and flags ch_Jiki1_1_BonBon
' on contact, and Draw renders the active slots.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form






    ''' <summary>
    ''' Renders V3 shots for emitters 41, 46 and ch_Teki1_1_MAX, over slots 0-59. Each active shot
    ''' gets its own Matrix and Graphics, so one shot's rotation never carries over to the next;
    ''' both are disposed before the loop moves on.
    ''' </summary>
    Private Sub DrawTeki1_1_V3_Val1_0_0(CanvasWork As Bitmap)

        If m_Back_No = 1 Then

            ' This loop runs only once, so the If i0 = 41 test inside it always passes.
            For i0 = 41 To 41
                For i1 = 0 To 59

                    If ch_Teki1_1_V3_Val1_0_0_active(i0, i1) = 1 Then
                        Dim rf As New Drawing2D.Matrix
                        ' dr is in radians and is turned into degrees with 180 added, then rounded
                        ' by CInt; for example, dr = π/2 gives 180 + 90 = 270°. The pivot is the
                        ' shot's own position, so the sprite spins in place.
                        rf.RotateAt(CInt(180 + ch_Teki1_1_V3_Val1_0_0_dr(i0, i1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V3_Val1_0_0_x(i0, i1)), CInt(ch_Teki1_1_V3_Val1_0_0_y(i0, i1))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = rf
                        If i0 = 41 Then
                            ' The 58×20 source is drawn centred on the shot: the top-left corner
                            ' is x-29, y-10.
                            g.DrawImage(PicT_Zak3_1_Val02.Image, _
                                New Rectangle(New Point( _
                                    CInt(ch_Teki1_1_V3_Val1_0_0_x(i0, i1) - 29), _
                                    CInt(ch_Teki1_1_V3_Val1_0_0_y(i0, i1) - 10)), _
                                    New Size(58, 20)) _
                                , New Rectangle(New Point(0, 0), _
                                    New Size(58, 20)) _
                                , GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        rf.Dispose()

                    End If

                Next

            Next

            For i0 = 46 To 46
                For i1 = 0 To 59

                    If ch_Teki1_1_V3_Val1_0_0_active(i0, i1) = 1 Then
                        Dim rf As New Drawing2D.Matrix
                        rf.RotateAt(CInt(180 + ch_Teki1_1_V3_Val1_0_0_dr(i0, i1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V3_Val1_0_0_x(i0, i1)), CInt(ch_Teki1_1_V3_Val1_0_0_y(i0, i1))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = rf
                        If i0 = 46 Then
                            ' \ binds tighter than -, so the offsets are x - 22 and y - 7, which
                            ' centres the 44×14 sprite.
                            g.DrawImage(PicBOSS1_Val06.Image, _
                                New Rectangle(New Point( _
                                    CInt(ch_Teki1_1_V3_Val1_0_0_x(i0, i1) - 44 \ 2), _
                                    CInt(ch_Teki1_1_V3_Val1_0_0_y(i0, i1) - 14 \ 2)), _
                                    New Size(44, 14)) _
                                , New Rectangle(New Point(0, 0), _
                                    New Size(44, 14)) _
                                , GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        rf.Dispose()
                    End If

                Next
            Next

            For i0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For i1 = 0 To 59

                    If ch_Teki1_1_V3_Val1_0_0_active(i0, i1) = 1 Then
                        Dim rf As New Drawing2D.Matrix
                        rf.RotateAt(CInt(180 + ch_Teki1_1_V3_Val1_0_0_dr(i0, i1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V3_Val1_0_0_x(i0, i1)), CInt(ch_Teki1_1_V3_Val1_0_0_y(i0, i1))))

                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = rf
                        ' The width is ch_Teki1_1_MAX pixels, and the left edge sits half of that
                        ' (by integer division) to the left of x. The height is 22 with the top
                        ' edge at y - 11.
                        g.DrawImage(PicFbs0_3_Val03.Image, _
                          New Rectangle(New Point( _
                            CInt(ch_Teki1_1_V3_Val1_0_0_x(i0, i1) - ch_Teki1_1_MAX \ 2), _
                            CInt(ch_Teki1_1_V3_Val1_0_0_y(i0, i1) - 22 \ 2)), _
                            New Size(ch_Teki1_1_MAX, 22)) _
                          , New Rectangle(New Point(0, 0), _
                            New Size(ch_Teki1_1_MAX, 22)) _
                          , GraphicsUnit.Pixel)
                        g.Dispose()
                        rf.Dispose()
                    End If
                Next
            Next
        End If


    End Sub
    ''' <summary>
    ''' Resets every V4 slot for emitters 0..ch_Teki1_1_MAX. Parked bullets sit at (3830, 355), past
    ''' the x &gt;= 1340 retire bound, and are inactive. Zeroing cnt here is what makes Set's first
    ''' volley land at count 5.
    ''' </summary>
    Private Sub InitTeki1_1_V4_Val0_0_0()
        For i0 = 0 To ch_Teki1_1_MAX
            For i1 = 0 To ch_Teki1_1_V4_Val0_0_0_MAX
                ch_Teki1_1_V4_Val0_0_0_x(i0, i1) = 3830
                ch_Teki1_1_V4_Val0_0_0_y(i0, i1) = 355
                ch_Teki1_1_V4_Val0_0_0_dx(i0, i1) = 0
                ch_Teki1_1_V4_Val0_0_0_dy(i0, i1) = 0
                ch_Teki1_1_V4_Val0_0_0_dr(i0, i1) = 0.0
                ch_Teki1_1_V4_Val0_0_0_drt(i0, i1) = 0
                ch_Teki1_1_V4_Val0_0_0_acnt(i0, i1) = 0
                ch_Teki1_1_V4_Val0_0_0_stf(i0, i1) = 0
                ch_Teki1_1_V4_Val0_0_0_bonbon(i0, i1) = 0
                ch_Teki1_1_V4_Val0_0_0_bonbon_cnt(i0, i1) = 0
                ch_Teki1_1_V4_Val0_0_0_active(i0, i1) = 0
            Next
            ' The per-emitter counter is reset after all of that emitter's slots are cleared.
            ch_Teki1_1_V4_Val0_0_0_cnt(i0) = 0
        Next
    End Sub
    ''' <summary>
    ''' Arms one slot, but only if it is inactive, so repeat calls on a live slot do nothing. The
    ''' spawn position is set only for emitters 14-18 on background 1; any other emitter keeps
    ''' whatever x,y the slot last held. dr is not reset here; Move sets it once drt reaches 1.
    ''' </summary>
    Private Sub PutTeki1_1_V4_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)


        If ch_Teki1_1_V4_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 1 Then
                If Kazu0 >= 14 And Kazu0 <= 18 Then
                    ' The muzzle is 30 px left of and 15 px below the emitter's Px, Py.
                    ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 45
                    ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                End If
            End If

            ' Speed is 13 on both axes, so Move covers 13 px per frame along dr.
            ch_Teki1_1_V4_Val0_0_0_dx(Kazu0, Kazu1) = 13
            ch_Teki1_1_V4_Val0_0_0_dy(Kazu0, Kazu1) = 13
            ch_Teki1_1_V4_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V4_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V4_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V4_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V4_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V4_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If


    End Sub
    Private Sub Set_Put1_Teki1_1_V4_Val0_0_0(Kazu0 As Integer, ie1 As Integer)

        ' Arms the single slot ie1 when the counter reaches 5 + 5·ie1; for example, ie1 = 2 fires
        ' at count 15.
        If ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V4_Val0_0_0(Kazu0, ie1)
        End If

    End Sub
    Private Sub Set_Put3_Teki1_1_V4_Val0_0_0(Kazu0 As Integer, ie1 As Integer)

        ' Arms four slots from one trigger: ie1, 20+ie1, 40+ie1 and 60+ie1. For example, ie1 = 3
        ' at count 20 arms slots 3, 23, 43 and 63. The highest index is 79, so the V4 slot arrays
        ' must reach at least that.
        If ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V4_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V4_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V4_Val0_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_V4_Val0_0_0(Kazu0, 60 + ie1)
        End If

    End Sub
    ''' <summary>
    ''' The counter is incremented before checking, so the first call after Init gives 1. Volleys
    ''' fire at counts 5, 10, …, 100 (ie1 0-19), then nothing happens until count 200 wraps back to
    ''' 0. That makes a 200-call cycle per emitter.
    ''' </summary>
    Private Sub SetTeki1_1_V4_Val0_0_0(Kazu0 As Integer)

        If m_Back_No = 1 Then
            If Kazu0 >= 14 And Kazu0 <= 18 Then
                ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) += 1
                For i1 = 0 To 19
                    Set_Put3_Teki1_1_V4_Val0_0_0(Kazu0, i1)
                Next
                If ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If


    End Sub
    ''' <summary>
    ''' While drt is between 1 and 360, turns dr by Suuji1 degrees per call. At drt 360 it turns and
    ''' then resets drt to 0. The caller must advance drt, because this helper never does.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V4_Val0_0_0_rot_n1(ie0 As Integer, ie1 As Integer, Suuji1 As Integer)
        If ch_Teki1_1_V4_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V4_Val0_0_0_drt(ie0, ie1) <= 360 Then ch_Teki1_1_V4_Val0_0_0_dr(ie0, ie1) += (Suuji1 * Math.PI / 180)
        If ch_Teki1_1_V4_Val0_0_0_drt(ie0, ie1) >= 360 Then ch_Teki1_1_V4_Val0_0_0_drt(ie0, ie1) = 0

    End Sub
    ''' <summary>
    ''' Holds dr fixed at Suuji1 degrees for drt 1-300. At 301 it resets drt without setting dr, so
    ''' that frame keeps the previous heading.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V4_Val0_0_0_n24_25(ie0 As Integer, ie1 As Integer, Suuji1 As Integer)
        If ch_Teki1_1_V4_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V4_Val0_0_0_drt(ie0, ie1) <= (60 * 5) Then ch_Teki1_1_V4_Val0_0_0_dr(ie0, ie1) = (Suuji1 * Math.PI / 180)
        If ch_Teki1_1_V4_Val0_0_0_drt(ie0, ie1) >= (60 * 5) + 1 Then ch_Teki1_1_V4_Val0_0_0_drt(ie0, ie1) = 0

    End Sub
    ''' <summary>
    ''' For drt 1-5, snaps dr to Suuji1 degrees. For drt 6-360, adds Suuji2 degrees per call, and at
    ''' 360 it also resets drt, so the next cycle snaps back. Example with (185, 1): 185° at drt 5,
    ''' 186° at drt 6, and 540° (equal to 180°) at drt 360.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V4_Val0_0_0_n56(ie0 As Integer, ie1 As Integer, Suuji1 As Integer, Suuji2 As Integer)
        If ch_Teki1_1_V4_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V4_Val0_0_0_drt(ie0, ie1) <= 5 Then ch_Teki1_1_V4_Val0_0_0_dr(ie0, ie1) = (Suuji1 * Math.PI / 180)
        If ch_Teki1_1_V4_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_V4_Val0_0_0_drt(ie0, ie1) <= 60 * 6 Then ch_Teki1_1_V4_Val0_0_0_dr(ie0, ie1) += (Suuji2 * Math.PI / 180)
        If ch_Teki1_1_V4_Val0_0_0_drt(ie0, ie1) >= (60 * 6) Then ch_Teki1_1_V4_Val0_0_0_drt(ie0, ie1) = 0

    End Sub
    ''' <summary>
    ''' Per-frame update for every V4 slot: steer, move, retire, then test for a hit on the player.
    ''' </summary>
    Private Sub MoveTeki1_1_V4_Val0_0_0()

        For i0 = 0 To ch_Teki1_1_MAX
            For i1 = 0 To ch_Teki1_1_V4_Val0_0_0_MAX

                If ch_Teki1_1_V4_Val0_0_0_active(i0, i1) = 1 Then

                    If m_Back_No = 1 Then
                        If i0 >= 14 And i0 <= 18 Then
                            ' drt is advanced before the pattern runs, so the first frame after
                            ' Put sees drt = 1 and the starting heading is applied at once.
                            ch_Teki1_1_V4_Val0_0_0_drt(i0, i1) += 1
                            ' The four slot bands match Set_Put3's four groups. Each volley fans
                            ' out at 185°, 175°, 195° and 165°, and every bullet then curves 1°
                            ' per frame.
                            If i1 >= 0 And i1 <= 19 Then
                                MovePtnTeki1_1_V4_Val0_0_0_n56(i0, i1, 183 + 2, 1)
                            End If
                            If i1 >= 20 And i1 <= 39 Then
                                MovePtnTeki1_1_V4_Val0_0_0_n56(i0, i1, 170 + 5, 1)
                            End If
                            If i1 >= 40 And i1 <= 59 Then
                                MovePtnTeki1_1_V4_Val0_0_0_n56(i0, i1, 200 - 5, 1)
                            End If
                            ' The last band runs up to ch_Teki1_1_V4_Val0_0_0_MAX, which covers
                            ' slots 60-79 armed by Set_Put3.
                            If i1 >= 60 And i1 <= ch_Teki1_1_V4_Val0_0_0_MAX Then
                                MovePtnTeki1_1_V4_Val0_0_0_n56(i0, i1, 165 - 0, 1)
                            End If

                        End If
                    End If

                    ' The position moves by 13·cos(dr), 13·sin(dr). At 185°, x drops by about
                    ' 12.95 and y by about 1.13 per frame.
                    ch_Teki1_1_V4_Val0_0_0_x(i0, i1) += ch_Teki1_1_V4_Val0_0_0_dx(i0, i1) * Math.Cos(ch_Teki1_1_V4_Val0_0_0_dr(i0, i1))
                    ch_Teki1_1_V4_Val0_0_0_y(i0, i1) += ch_Teki1_1_V4_Val0_0_0_dy(i0, i1) * Math.Sin(ch_Teki1_1_V4_Val0_0_0_dr(i0, i1))

                    ' A bullet leaving the box x -60..1340, y -600..1320 is parked at (3830, 355),
                    ' has its speed zeroed and is deactivated, which frees the slot for Put. The
                    ' box is wider above the top edge than elsewhere.
                    If ch_Teki1_1_V4_Val0_0_0_x(i0, i1) <= -60 Or ch_Teki1_1_V4_Val0_0_0_x(i0, i1) >= 1340 Or ch_Teki1_1_V4_Val0_0_0_y(i0, i1) <= -600 Or ch_Teki1_1_V4_Val0_0_0_y(i0, i1) >= 1320 Then
                        ch_Teki1_1_V4_Val0_0_0_x(i0, i1) = 3830
                        ch_Teki1_1_V4_Val0_0_0_y(i0, i1) = 355
                        ch_Teki1_1_V4_Val0_0_0_dx(i0, i1) = 0
                        ch_Teki1_1_V4_Val0_0_0_dy(i0, i1) = 0
                        ch_Teki1_1_V4_Val0_0_0_active(i0, i1) = 0
                    End If

                    If ch_Teki1_1_V4_Val0_0_0_x(i0, i1) > 0 Then
                        ' Because of Or, the test runs while the player is active or not yet
                        ' flagged. A hit only sets ch_Jiki1_1_BonBon; the bullet stays live and
                        ' keeps moving.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The bullet is treated as a point. The hit window is x in [Px+30,
                            ' Px+70] and y in [Py+20, Py+40] relative to the player.
                            If ch_Teki1_1_V4_Val0_0_0_x(i0, i1) >= (ch_Jiki1_1_Px + 30) And ch_Teki1_1_V4_Val0_0_0_x(i0, i1) <= (ch_Jiki1_1_Px + 70) Then
                                If ch_Teki1_1_V4_Val0_0_0_y(i0, i1) >= (ch_Jiki1_1_Py + 20) And ch_Teki1_1_V4_Val0_0_0_y(i0, i1) <= (ch_Jiki1_1_Py + 40) Then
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
    ''' Draws the V4 bullets of emitters 14-18 as 12×12 sprites centred on their positions.
    ''' </summary>
    Private Sub DrawTeki1_1_V4_Val0_0_0(CanvasWork As Bitmap)

        If m_Back_No = 1 Then
            For i0 = 14 To 18
                For i1 = 0 To ch_Teki1_1_V4_Val0_0_0_MAX

                    If ch_Teki1_1_V4_Val0_0_0_active(i0, i1) = 1 Then


                        Dim rf As New Drawing2D.Matrix
                        ' The sprite spins by 5·drt degrees about its centre, independent of the
                        ' travel heading. For example, drt 10 gives 50°, and the spin restarts
                        ' when drt wraps to 0.
                        rf.RotateAt(CInt(5 * ch_Teki1_1_V4_Val0_0_0_drt(i0, i1)), New Point(CInt(ch_Teki1_1_V4_Val0_0_0_x(i0, i1)), CInt(ch_Teki1_1_V4_Val0_0_0_y(i0, i1))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = rf

                        If i0 >= 14 And i0 <= 18 Then
                            g.DrawImage(PicZak4_Val00.Image, _
                                New Rectangle(New Point( _
                                    CInt(ch_Teki1_1_V4_Val0_0_0_x(i0, i1) - 6), _
                                    CInt(ch_Teki1_1_V4_Val0_0_0_y(i0, i1) - 6)), _
                                    New Size(12, 12)) _
                                , New Rectangle(New Point(0, 0), _
                                    New Size(12, 12)) _
                                , GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        rf.Dispose()

                    End If

                Next
            Next
        End If


    End Sub
    ''' <summary>
    ''' Resets the V5 pool the same way as V4, but over a fixed slot range of 0-99, which is the
    ''' highest index Set_Put3 for V5 can reach.
    ''' </summary>
    Private Sub InitTeki1_1_V5_Val0_0_0()
        For i0 = 0 To ch_Teki1_1_MAX
            For i1 = 0 To 99
                ch_Teki1_1_V5_Val0_0_0_x(i0, i1) = 3830
                ch_Teki1_1_V5_Val0_0_0_y(i0, i1) = 355
                ch_Teki1_1_V5_Val0_0_0_dx(i0, i1) = 0
                ch_Teki1_1_V5_Val0_0_0_dy(i0, i1) = 0
                ch_Teki1_1_V5_Val0_0_0_dr(i0, i1) = 0.0
                ch_Teki1_1_V5_Val0_0_0_drt(i0, i1) = 0
                ch_Teki1_1_V5_Val0_0_0_acnt(i0, i1) = 0
                ch_Teki1_1_V5_Val0_0_0_stf(i0, i1) = 0
                ch_Teki1_1_V5_Val0_0_0_bonbon(i0, i1) = 0
                ch_Teki1_1_V5_Val0_0_0_bonbon_cnt(i0, i1) = 0
                ch_Teki1_1_V5_Val0_0_0_active(i0, i1) = 0
            Next
            ch_Teki1_1_V5_Val0_0_0_cnt(i0) = 0
        Next
    End Sub
    ''' <summary>
    ''' Arms one V5 slot only if it is inactive, using muzzle offsets that depend on the emitter.
    ''' Emitters outside the listed ones keep their old x,y, while speed and flags are still reset.
    ''' </summary>
    Private Sub PutTeki1_1_V5_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)


        If ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 >= 19 And Kazu0 <= 22 Then
                    ' Emitters 19-22 spawn at Px - 181, Py + 72.
                    ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 196
                    ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 57
                End If
                If Kazu0 >= 33 And Kazu0 <= 40 Then
                    ' Emitters 33-40 spawn at Px - 10, Py + 15.
                    ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 25
                    ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                End If
                If Kazu0 = 41 Then
                    ' Emitter 41's x follows Rt1_2 and Rt1_5: Px - 420 - 6·Rt1_2 + 6·Rt1_5. For
                    ' example, Rt1_2 = 2 and Rt1_5 = 0 give Px - 432. The y value is Py - 131.
                    ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 - 235 - 6 * ch_Teki1_1_Rt1_2(Kazu0) + 6 * ch_Teki1_1_Rt1_5(Kazu0)
                    ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 285 + 154
                End If
                If Kazu0 = 46 Then
                    ' Emitter 46 spawns at Px - 185, Py + 31.
                    ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185
                    ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 135 + 166
                End If
                If Kazu0 >= 47 And Kazu0 <= 49 Then
                    ' Emitters 47-49 spawn at Px - 138, Py + 95.
                    ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 204 + 66
                    ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 109 + 204
                End If
            End If
            ' The initial V5 state matches V4: speed 13 per axis, drt restarting from 0, and dr
            ' kept from before.
            ch_Teki1_1_V5_Val0_0_0_dx(Kazu0, Kazu1) = 13
            ch_Teki1_1_V5_Val0_0_0_dy(Kazu0, Kazu1) = 13
            ch_Teki1_1_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If


    End Sub
    Private Sub Set_Put1_Teki1_1_V5_Val0_0_0(Kazu0 As Integer, ie1 As Integer)

        ' Arms the single V5 slot ie1 when the counter reaches 5 + 5·ie1.
        If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V5_Val0_0_0(Kazu0, ie1)
        End If


    End Sub
    Private Sub Set_Put3_Teki1_1_V5_Val0_0_0(Kazu0 As Integer, ie1 As Integer)

        ' Arms five V5 slots spaced 20 apart; with ie1 = 19 the last one is 99.
        If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V5_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V5_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V5_Val0_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_V5_Val0_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_V5_Val0_0_0(Kazu0, 80 + ie1)
        End If


    End Sub
    ''' <summary>
    ''' Uses the same 200-call counter cycle as V4, limited to emitters 19-22, 33-40, 41, 46 and
    ''' 47-49 on background 1. Volleys fire at counts 5 through 100.
    ''' </summary>
    Private Sub SetTeki1_1_V5_Val0_0_0(Kazu0 As Integer)

        If m_Back_No = 1 Then
            If (Kazu0 >= 19 And Kazu0 <= 22) Or (Kazu0 >= 33 And Kazu0 <= 40) Or Kazu0 = 41 Or Kazu0 = 46 Or (Kazu0 >= 47 And Kazu0 <= 49) Then
                ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) += 1
                For i1 = 0 To 19
                    Set_Put3_Teki1_1_V5_Val0_0_0(Kazu0, i1)
                Next
                If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 0

            End If
        End If


    End Sub
    ''' <summary>
    ''' Same turning rule as the V4 rot_n1 helper, applied to the V5 arrays.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V5_Val0_0_0_rot_n1(ie0 As Integer, ie1 As Integer, Suuji1 As Integer)
        If ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) <= 360 Then ch_Teki1_1_V5_Val0_0_0_dr(ie0, ie1) += (Suuji1 * Math.PI / 180)
        If ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) >= 360 Then ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) = 0

    End Sub
    ''' <summary>
    ''' Same fixed-heading rule as the V4 n24_25 helper, with the drt reset at 301, applied to the
    ''' V5 arrays.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V5_Val0_0_0_n24_25(ie0 As Integer, ie1 As Integer, Suuji1 As Integer)
        If ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) <= (60 * 5) Then ch_Teki1_1_V5_Val0_0_0_dr(ie0, ie1) = (Suuji1 * Math.PI / 180)
        If ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) >= (60 * 5) + 1 Then ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) = 0

    End Sub
    ''' <summary>
    ''' Same snap-then-curve rule as the V4 n56 helper, applied to the V5 arrays. At drt 360 it adds
    ''' Suuji2 once more and then wraps.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V5_Val0_0_0_n56(ie0 As Integer, ie1 As Integer, Suuji1 As Integer, Suuji2 As Integer)
        If ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) <= 5 Then ch_Teki1_1_V5_Val0_0_0_dr(ie0, ie1) = (Suuji1 * Math.PI / 180)
        If ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) <= 60 * 6 Then ch_Teki1_1_V5_Val0_0_0_dr(ie0, ie1) += (Suuji2 * Math.PI / 180)
        If ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) >= (60 * 6) Then ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) = 0

    End Sub
End Class
