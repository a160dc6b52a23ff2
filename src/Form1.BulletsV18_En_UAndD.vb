' Runs several radial bullet patterns fired by boss parts, each kept in parallel arrays indexed by
' an enemy index and a bullet slot from 0 to 107. Each pattern follows the same cycle: an Init
' routine parks every slot and clears its counters, then a Set routine counts its calls for one
' enemy and, at fixed counts, has the Put routine launch a ring of 18 slots. A Move routine then
' advances active bullets and tests them against the player, and a Draw routine paints them
' rotated onto a work bitmap. Init must run before the first Set so that active flags and counters
' start at zero. All routines share form state: m_Back_No gates the patterns to the value 1,
' ch_Teki1_1_MAX is the satellite's enemy index, ch_Teki1_1_Px and ch_Teki1_1_Py give spawn
' origins, and a hit is reported by setting ch_Jiki1_1_BonBon to 1.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''''''''''''''''''''''''''''''''''''''''
    'How To Data Formation
    ''''''''''''''''''''''''''''''''''''''''
    'Kazu0:Teki type.
    'Kazu1:Teki number
    'dr()  :displacement direction(Radian)
    'active() :1 is active.0 is deactive.

    Private Sub DrawTeki1_1_V18_108_En_U_Val0_0_0(ByVal CanvasWork As Bitmap)

        ' Nothing is drawn unless m_Back_No is 1, even if slots are still active.
        If (m_Back_No = 1) Then

            'Draw Boss1_1_01 Enemy
            For a = 41 To 41
                ' All 108 slots are scanned, and inactive ones cost only the flag test.
                For b = 0 To 107
                    If (ch_Teki1_1_V18_108_En_U_Val0_0_0_active(a, b) = 1) Then
                        ' A fresh matrix and Graphics are built for each bullet and disposed right
                        ' after drawing, so one bullet's rotation never carries over to the next.
                        Dim rot As New System.Drawing.Drawing2D.Matrix()
                        ' The sprite is turned about the bullet's own point, so rotation changes
                        ' its facing but not where it sits; the angle is derived from dr and
                        ' rounded to a whole number by CInt.
                        rot.RotateAt(CInt(((135 + ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(a, b)) * 180) / Math.PI), New Point(ch_Teki1_1_V18_108_En_U_Val0_0_0_x(a, b), ch_Teki1_1_V18_108_En_U_Val0_0_0_y(a, b)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = rot
                        ' The destination rectangle starts half the sprite size (23 by 10) above
                        ' and left of the bullet point, so the 46 by 20 sprite is centred on it;
                        ' the source rectangle takes the same-sized top-left block of the image.
                        If (a = 41) Then g.DrawImage(PicT_Zak3_1_Val03.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_U_Val0_0_0_x(a, b) - 23, ch_Teki1_1_V18_108_En_U_Val0_0_0_y(a, b) - 10), New Size(46, 20)), New Rectangle(New Point(0, 0), New Size(46, 20)), GraphicsUnit.Pixel)
                        g.Dispose()
                        rot.Dispose()
                    End If
                Next
            Next

            'Draw Boss1_1_01 Satelite
            For a = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                ' Same pass for the satellite index, with a 48 by 20 sprite centred by the 24 and
                ' 10 offsets.
                For b = 0 To 107
                    If (ch_Teki1_1_V18_108_En_U_Val0_0_0_active(a, b) = 1) Then
                        Dim rot As New System.Drawing.Drawing2D.Matrix()
                        rot.RotateAt(CInt(((135 + ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(a, b)) * 180) / Math.PI), New Point(ch_Teki1_1_V18_108_En_U_Val0_0_0_x(a, b), ch_Teki1_1_V18_108_En_U_Val0_0_0_y(a, b)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = rot
                        g.DrawImage(PicFbs0_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_U_Val0_0_0_x(a, b) - 24, ch_Teki1_1_V18_108_En_U_Val0_0_0_y(a, b) - 10), New Size(48, 20)), New Rectangle(New Point(0, 0), New Size(48, 20)), GraphicsUnit.Pixel)
                        g.Dispose()
                        rot.Dispose()
                    End If
                Next
            Next

        End If
    End Sub


    ''' <summary>
    ''' Returns every slot of this pattern to idle: parked at x 3830, well beyond the 1340 limit
    ''' Move uses, with zero speed, angle and flags.
    ''' </summary>
    Private Sub InitTeki1_1_V18_108_En_U_Val1_0_0()

        For a = 0 To ch_Teki1_1_MAX
            For b = 0 To 107
                ch_Teki1_1_V18_108_En_U_Val1_0_0_x(a, b) = 3830
                ch_Teki1_1_V18_108_En_U_Val1_0_0_y(a, b) = 360
                ch_Teki1_1_V18_108_En_U_Val1_0_0_dx(a, b) = 0
                ch_Teki1_1_V18_108_En_U_Val1_0_0_dy(a, b) = 0
                ch_Teki1_1_V18_108_En_U_Val1_0_0_dr(a, b) = 0
                ch_Teki1_1_V18_108_En_U_Val1_0_0_drt(a, b) = 0
                ch_Teki1_1_V18_108_En_U_Val1_0_0_acnt(a, b) = 0
                ch_Teki1_1_V18_108_En_U_Val1_0_0_stf(a, b) = 0
                ch_Teki1_1_V18_108_En_U_Val1_0_0_bonbon(a, b) = 0
                ch_Teki1_1_V18_108_En_U_Val1_0_0_bonbon_cnt(a, b) = 0

                ' Once active is cleared, Put accepts the slot again and Move and Draw skip it.
                ch_Teki1_1_V18_108_En_U_Val1_0_0_active(a, b) = 0
            Next
            ' The per-enemy wave counter restarts, so the next Set call begins the 200-call cycle
            ' at count 1.
            ch_Teki1_1_V18_108_En_U_Val1_0_0_cnt(a) = 0
        Next
    End Sub

    ''' <summary>
    ''' Launches slot Kazu1 of enemy Kazu0 only if that slot is idle. A slot still in flight from an
    ''' earlier cycle is left alone, so that ring comes out one bullet short.
    ''' </summary>
    Private Sub PutTeki1_1_V18_108_En_U_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_V18_108_En_U_Val1_0_0_active(Kazu0, Kazu1) = 0) Then

            ' If the stage or index does not match, x and y keep whatever the slot last held,
            ' normally the parked position.
            If (m_Back_No = 1) Then

                'Boss1_1_01 Satelite
                If (Kazu0 = ch_Teki1_1_MAX) Then
                    ' The constants reduce to Px + 248 - 4 * Rt1_2; with Px 600 and Rt1_2 10, the
                    ' ring starts at x 808.
                    ch_Teki1_1_V18_108_En_U_Val1_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 204 - 308 + 365 - (4 * ch_Teki1_1_Rt1_2(Kazu0))) + 395
                    ' The constants reduce to Py - 173 + 3 * Rt1_10.
                    ch_Teki1_1_V18_108_En_U_Val1_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 109 - 101 - 90 + (3 * ch_Teki1_1_Rt1_10(Kazu0))) + 127
                End If

            End If

            ' Speed is 16 pixels per tick on each axis; Move scales it by the cosine and sine of
            ' dr.
            If (0 <= Kazu1 And Kazu1 <= 107) Then
                ch_Teki1_1_V18_108_En_U_Val1_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_U_Val1_0_0_dy(Kazu0, Kazu1) = 16
            End If


            ' Each block of 18 slots forms one ring. The slot's offset inside its block is
            ' multiplied by 20 degrees, 180 is added, and the result is converted to radians. Slot
            ' 20 gives 20 * 2 + 180 = 220 degrees, about 3.84 radians. The offsets 0 to 340 cover
            ' the full circle, and slot 0 of each ring heads straight left.
            If (0 <= Kazu1 And Kazu1 <= 17) Then
                ch_Teki1_1_V18_108_En_U_Val1_0_0_dr(Kazu0, Kazu1) = ((20 * (Kazu1 - 0)) * Math.PI / 180) + (180 * Math.PI / 180)
            End If
            If (18 <= Kazu1 And Kazu1 <= 35) Then
                ch_Teki1_1_V18_108_En_U_Val1_0_0_dr(Kazu0, Kazu1) = ((20 * (Kazu1 - 18)) * Math.PI / 180) + (180 * Math.PI / 180)
            End If
            If (36 <= Kazu1 And Kazu1 <= 53) Then
                ch_Teki1_1_V18_108_En_U_Val1_0_0_dr(Kazu0, Kazu1) = ((20 * (Kazu1 - 36)) * Math.PI / 180) + (180 * Math.PI / 180)
            End If
            If (54 <= Kazu1 And Kazu1 <= 71) Then
                ch_Teki1_1_V18_108_En_U_Val1_0_0_dr(Kazu0, Kazu1) = ((20 * (Kazu1 - 54)) * Math.PI / 180) + (180 * Math.PI / 180)
            End If
            If (72 <= Kazu1 And Kazu1 <= 89) Then
                ch_Teki1_1_V18_108_En_U_Val1_0_0_dr(Kazu0, Kazu1) = ((20 * (Kazu1 - 72)) * Math.PI / 180) + (180 * Math.PI / 180)
            End If
            If (90 <= Kazu1 And Kazu1 <= 107) Then
                ch_Teki1_1_V18_108_En_U_Val1_0_0_dr(Kazu0, Kazu1) = ((20 * (Kazu1 - 90)) * Math.PI / 180) + (180 * Math.PI / 180)
            End If


            ch_Teki1_1_V18_108_En_U_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_U_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ' stf is raised and drt, acnt and the bonbon fields are cleared at launch, but Move
            ' does not read any of them.
            ch_Teki1_1_V18_108_En_U_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_U_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_U_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ' The flag is raised last, after all fields are set, so Move and Draw pick up the slot
            ' from their next pass.
            ch_Teki1_1_V18_108_En_U_Val1_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub

    ''' <summary>
    ''' Drives the firing schedule for one enemy. Timing is counted in calls, so it must be called
    ''' once per tick for the satellite index.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_U_Val1_0_0(ByVal Kazu0 As Integer)

        If (m_Back_No = 1 And Kazu0 = ch_Teki1_1_MAX) Then
            ' The counter rises before the checks, so the first ring fires on the tenth call after
            ' Init or a wrap.
            ch_Teki1_1_V18_108_En_U_Val1_0_0_cnt(Kazu0) += 1

            ' Six rings go out at counts 10, 15, 30, 35, 50 and 55: pairs five calls apart with 15
            ' calls between pairs. Each ring uses its own block of 18 slots, so consecutive rings
            ' never compete for a slot.
            If (ch_Teki1_1_V18_108_En_U_Val1_0_0_cnt(Kazu0) = 10) Then
                For b = 0 To 17
                    PutTeki1_1_V18_108_En_U_Val1_0_0(Kazu0, b)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_U_Val1_0_0_cnt(Kazu0) = 15) Then
                For b = 18 To 35
                    PutTeki1_1_V18_108_En_U_Val1_0_0(Kazu0, b)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_U_Val1_0_0_cnt(Kazu0) = 30) Then
                For b = 36 To 53
                    PutTeki1_1_V18_108_En_U_Val1_0_0(Kazu0, b)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_U_Val1_0_0_cnt(Kazu0) = 35) Then
                For b = 54 To 71
                    PutTeki1_1_V18_108_En_U_Val1_0_0(Kazu0, b)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_U_Val1_0_0_cnt(Kazu0) = 50) Then
                For b = 72 To 89
                    PutTeki1_1_V18_108_En_U_Val1_0_0(Kazu0, b)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_U_Val1_0_0_cnt(Kazu0) = 55) Then
                For b = 90 To 107
                    PutTeki1_1_V18_108_En_U_Val1_0_0(Kazu0, b)
                Next
            End If

            ' Both branches wrap the counter to 0 at 200, so the six-ring volley repeats every 200
            ' calls, and counts 56 to 199 fire nothing.
            If (Kazu0 = 54 Or Kazu0 = 55) Then
                If (ch_Teki1_1_V18_108_En_U_Val1_0_0_cnt(Kazu0) >= 200) Then
                    ch_Teki1_1_V18_108_En_U_Val1_0_0_cnt(Kazu0) = 0
                End If
            Else
                If (ch_Teki1_1_V18_108_En_U_Val1_0_0_cnt(Kazu0) >= 200) Then
                    ch_Teki1_1_V18_108_En_U_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Advances every active bullet of every enemy index, not only the index that Set fires for. It
    ''' then retires bullets leaving the play area and tests the rest against the player.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_U_Val1_0_0()

        For a = 0 To ch_Teki1_1_MAX
            For b = 0 To 107
                If (ch_Teki1_1_V18_108_En_U_Val1_0_0_active(a, b) = 1) Then

                    ' With dr equal to pi, cos gives -1 and sin about 0, so the bullet moves 16
                    ' pixels left and stays level. At 270 degrees, sin is -1 and the bullet moves
                    ' 16 up, since screen y grows downward.
                    ch_Teki1_1_V18_108_En_U_Val1_0_0_x(a, b) += (ch_Teki1_1_V18_108_En_U_Val1_0_0_dx(a, b) * Math.Cos(ch_Teki1_1_V18_108_En_U_Val1_0_0_dr(a, b)))
                    ch_Teki1_1_V18_108_En_U_Val1_0_0_y(a, b) += (ch_Teki1_1_V18_108_En_U_Val1_0_0_dy(a, b) * Math.Sin(ch_Teki1_1_V18_108_En_U_Val1_0_0_dr(a, b)))


                    ' The bounds lie 60 pixels outside a 0 to 1280 by 0 to 720 area. A bullet past
                    ' them is parked at (3830, 355), stopped, and freed for Put to reuse.
                    If (ch_Teki1_1_V18_108_En_U_Val1_0_0_x(a, b) <= -60 Or ch_Teki1_1_V18_108_En_U_Val1_0_0_x(a, b) >= 1340 Or ch_Teki1_1_V18_108_En_U_Val1_0_0_y(a, b) <= -60 Or ch_Teki1_1_V18_108_En_U_Val1_0_0_y(a, b) >= 780) Then
                        ch_Teki1_1_V18_108_En_U_Val1_0_0_x(a, b) = 3830
                        ch_Teki1_1_V18_108_En_U_Val1_0_0_y(a, b) = 360 - 5
                        ch_Teki1_1_V18_108_En_U_Val1_0_0_dx(a, b) = 0
                        ch_Teki1_1_V18_108_En_U_Val1_0_0_dy(a, b) = 0
                        ch_Teki1_1_V18_108_En_U_Val1_0_0_active(a, b) = 0
                    End If


                    ' A bullet left of x 0 but not yet past -60 is still drawn but never counted
                    ' as a hit.
                    If (ch_Teki1_1_V18_108_En_U_Val1_0_0_x(a, b) > 0) Then
                        ' The test is skipped only when the player flag is not 1 and the hit flag
                        ' is already set.
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            ' The hit box is 30 pixels wide and 40 tall, offset from the player
                            ' origin, with both ends included. Only the bullet's point is tested,
                            ' not its sprite size.
                            If (ch_Teki1_1_V18_108_En_U_Val1_0_0_x(a, b) >= (ch_Jiki1_1_Px + 20) And ch_Teki1_1_V18_108_En_U_Val1_0_0_x(a, b) <= (ch_Jiki1_1_Px + 50)) Then
                                If (ch_Teki1_1_V18_108_En_U_Val1_0_0_y(a, b) >= (ch_Jiki1_1_Py + 30) And ch_Teki1_1_V18_108_En_U_Val1_0_0_y(a, b) <= (ch_Jiki1_1_Py + 70)) Then
                                    ' A hit only sets the flag: the bullet stays active and keeps
                                    ' flying, so it can set the flag again on later ticks.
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
    ''' Draws only the satellite's bullets of this pattern, using a 46 by 14 sprite centred by the
    ''' 23 and 7 offsets. Move advances bullets of other indices, but they are not drawn here.
    ''' </summary>
    Private Sub DrawTeki1_1_V18_108_En_U_Val1_0_0(ByVal CanvasWork As Bitmap)

        If (m_Back_No = 1) Then

            'Draw Boss1_1_01 Satelite
            For a = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For b = 0 To 107
                    If (ch_Teki1_1_V18_108_En_U_Val1_0_0_active(a, b) = 1) Then
                        Dim rot As New System.Drawing.Drawing2D.Matrix()
                        rot.RotateAt(CInt(((135 + ch_Teki1_1_V18_108_En_U_Val1_0_0_dr(a, b)) * 180) / Math.PI), New Point(ch_Teki1_1_V18_108_En_U_Val1_0_0_x(a, b), ch_Teki1_1_V18_108_En_U_Val1_0_0_y(a, b)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = rot
                        g.DrawImage(PicFbs0_1_Val02.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_U_Val1_0_0_x(a, b) - 23, ch_Teki1_1_V18_108_En_U_Val1_0_0_y(a, b) - 7), New Size(46, 14)), New Rectangle(New Point(0, 0), New Size(46, 14)), GraphicsUnit.Pixel)
                        g.Dispose()
                        rot.Dispose()
                    End If
                Next
            Next
        End If
    End Sub


    ''' <summary>
    ''' Same idle reset as the other Init routines, applied to the pattern fired from enemy 41 and
    ''' the satellite.
    ''' </summary>
    Private Sub InitTeki1_1_V18_108_En_D_Val0_0_0()
        For a = 0 To ch_Teki1_1_MAX
            For b = 0 To 107
                ch_Teki1_1_V18_108_En_D_Val0_0_0_x(a, b) = 3830
                ch_Teki1_1_V18_108_En_D_Val0_0_0_y(a, b) = 360
                ch_Teki1_1_V18_108_En_D_Val0_0_0_dx(a, b) = 0
                ch_Teki1_1_V18_108_En_D_Val0_0_0_dy(a, b) = 0
                ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(a, b) = 0
                ch_Teki1_1_V18_108_En_D_Val0_0_0_drt(a, b) = 0
                ch_Teki1_1_V18_108_En_D_Val0_0_0_acnt(a, b) = 0
                ch_Teki1_1_V18_108_En_D_Val0_0_0_stf(a, b) = 0
                ch_Teki1_1_V18_108_En_D_Val0_0_0_bonbon(a, b) = 0
                ch_Teki1_1_V18_108_En_D_Val0_0_0_bonbon_cnt(a, b) = 0

                ch_Teki1_1_V18_108_En_D_Val0_0_0_active(a, b) = 0
            Next
            ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(a) = 0
        Next
    End Sub


    ''' <summary>
    ''' Same launch rules as the other Put routine, but the spawn point depends on which of the two
    ''' shooters Kazu0 names.
    ''' </summary>
    Private Sub PutTeki1_1_V18_108_En_D_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_V18_108_En_D_Val0_0_0_active(Kazu0, Kazu1) = 0) Then

            If (m_Back_No = 1) Then

                If (Kazu0 = 41) Then
                    ' For enemy 41 the constants reduce to x = Px - 420 - 6 * Rt1_2 + 6 * Rt1_5
                    ' and y = Py - 131. With Px 900 and both Rt values 0, the ring starts at x
                    ' 480.
                    ch_Teki1_1_V18_108_En_D_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 - 235 - (6 * ch_Teki1_1_Rt1_2(Kazu0)) + (6 * ch_Teki1_1_Rt1_5(Kazu0))
                    ch_Teki1_1_V18_108_En_D_Val0_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 285) + 154
                End If

                If (Kazu0 = ch_Teki1_1_MAX) Then
                    ' For the satellite the point is a fixed offset, x = Px - 322 and y = Py + 66,
                    ' with no Rt terms.
                    ch_Teki1_1_V18_108_En_D_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 204 - 118
                    ch_Teki1_1_V18_108_En_D_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 109 + 117 + 58
                End If

            End If

            If (0 <= Kazu1 And Kazu1 <= 107) Then
                ch_Teki1_1_V18_108_En_D_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_D_Val0_0_0_dy(Kazu0, Kazu1) = 16
            End If

            If (0 <= Kazu1 And Kazu1 <= 17) Then
                ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(Kazu0, Kazu1) = ((20 * (Kazu1 - 0)) * Math.PI) / 180 + (180 * Math.PI / 180)
            End If
            If (18 <= Kazu1 And Kazu1 <= 35) Then
                ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(Kazu0, Kazu1) = ((20 * (Kazu1 - 18)) * Math.PI) / 180 + (180 * Math.PI / 180)
            End If
            If (36 <= Kazu1 And Kazu1 <= 53) Then
                ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(Kazu0, Kazu1) = ((20 * (Kazu1 - 36)) * Math.PI) / 180 + (180 * Math.PI / 180)
            End If
            If (54 <= Kazu1 And Kazu1 <= 71) Then
                ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(Kazu0, Kazu1) = ((20 * (Kazu1 - 54)) * Math.PI) / 180 + (180 * Math.PI / 180)
            End If
            If (72 <= Kazu1 And Kazu1 <= 89) Then
                ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(Kazu0, Kazu1) = ((20 * (Kazu1 - 72)) * Math.PI) / 180 + (180 * Math.PI / 180)
            End If
            If (90 <= Kazu1 And Kazu1 <= 107) Then
                ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(Kazu0, Kazu1) = ((20 * (Kazu1 - 90)) * Math.PI) / 180 + (180 * Math.PI / 180)
            End If

            ch_Teki1_1_V18_108_En_D_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_D_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_D_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_D_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_D_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_V18_108_En_D_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub


    ''' <summary>
    ''' Same schedule as the other Set routine, but it serves two shooters, enemy 41 and the
    ''' satellite. Each has its own counter entry, so their volleys run on separate 200-call cycles.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_D_Val0_0_0(ByVal Kazu0 As Integer)

        If (m_Back_No = 1 And (Kazu0 = 41 Or Kazu0 = ch_Teki1_1_MAX)) Then
            ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) += 1


            If (ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) = 10) Then
                For b = 0 To 17
                    PutTeki1_1_V18_108_En_D_Val0_0_0(Kazu0, b)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) = 15) Then
                For b = 18 To 35
                    PutTeki1_1_V18_108_En_D_Val0_0_0(Kazu0, b)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) = 30) Then
                For b = 36 To 53
                    PutTeki1_1_V18_108_En_D_Val0_0_0(Kazu0, b)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) = 35) Then
                For b = 54 To 71
                    PutTeki1_1_V18_108_En_D_Val0_0_0(Kazu0, b)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) = 50) Then
                For b = 72 To 89
                    PutTeki1_1_V18_108_En_D_Val0_0_0(Kazu0, b)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) = 55) Then
                For b = 90 To 107
                    PutTeki1_1_V18_108_En_D_Val0_0_0(Kazu0, b)
                Next
            End If

            If (Kazu0 = 54 Or Kazu0 = 55) Then
                If (ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) >= 200) Then
                    ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If (ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) >= 200) Then
                    ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Uses the same movement, retirement and hit rules as the other Move routine, applied to this
    ''' pattern's arrays.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_D_Val0_0_0()
        For a = 0 To ch_Teki1_1_MAX
            For b = 0 To 107
                If (ch_Teki1_1_V18_108_En_D_Val0_0_0_active(a, b) = 1) Then
                    ch_Teki1_1_V18_108_En_D_Val0_0_0_x(a, b) += (ch_Teki1_1_V18_108_En_D_Val0_0_0_dx(a, b) * Math.Cos(ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(a, b)))
                    ch_Teki1_1_V18_108_En_D_Val0_0_0_y(a, b) += (ch_Teki1_1_V18_108_En_D_Val0_0_0_dy(a, b) * Math.Sin(ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(a, b)))

                    If (ch_Teki1_1_V18_108_En_D_Val0_0_0_x(a, b) <= -60 Or ch_Teki1_1_V18_108_En_D_Val0_0_0_x(a, b) >= 1340 Or ch_Teki1_1_V18_108_En_D_Val0_0_0_y(a, b) <= -60 Or ch_Teki1_1_V18_108_En_D_Val0_0_0_y(a, b) >= 780) Then
                        ch_Teki1_1_V18_108_En_D_Val0_0_0_x(a, b) = 3830
                        ch_Teki1_1_V18_108_En_D_Val0_0_0_y(a, b) = 360 - 5
                        ch_Teki1_1_V18_108_En_D_Val0_0_0_dx(a, b) = 0
                        ch_Teki1_1_V18_108_En_D_Val0_0_0_dy(a, b) = 0
                        ch_Teki1_1_V18_108_En_D_Val0_0_0_active(a, b) = 0
                    End If


                    If (ch_Teki1_1_V18_108_En_D_Val0_0_0_x(a, b) > 0) Then
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_V18_108_En_D_Val0_0_0_x(a, b) >= (ch_Jiki1_1_Px + 20) And ch_Teki1_1_V18_108_En_D_Val0_0_0_x(a, b) <= (ch_Jiki1_1_Px + 50)) Then
                                If (ch_Teki1_1_V18_108_En_D_Val0_0_0_y(a, b) >= (ch_Jiki1_1_Py + 30) And ch_Teki1_1_V18_108_En_D_Val0_0_0_y(a, b) <= (ch_Jiki1_1_Py + 70)) Then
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
    ''' Enemy 41's bullets use the 46 by 20 sprite, and the satellite's use a 50 by 18 sprite
    ''' centred by the 25 and 9 offsets; both turn about the bullet point.
    ''' </summary>
    Private Sub DrawTeki1_1_V18_108_En_D_Val0_0_0(ByVal CanvasWork As Bitmap)

        If (m_Back_No = 1) Then

            'Draw Boss1_1_04 Enemy
            For a = 41 To 41
                For b = 0 To 107
                    If (ch_Teki1_1_V18_108_En_D_Val0_0_0_active(a, b) = 1) Then
                        Dim rot As New System.Drawing.Drawing2D.Matrix()
                        rot.RotateAt(CInt(((135 + ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(a, b)) * 180) / Math.PI), New Point(ch_Teki1_1_V18_108_En_D_Val0_0_0_x(a, b), ch_Teki1_1_V18_108_En_D_Val0_0_0_y(a, b)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = rot
                        If (a = 41) Then g.DrawImage(PicT_Zak3_1_Val03.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_D_Val0_0_0_x(a, b) - 23, ch_Teki1_1_V18_108_En_D_Val0_0_0_y(a, b) - 10), New Size(46, 20)), New Rectangle(New Point(0, 0), New Size(46, 20)), GraphicsUnit.Pixel)
                        g.Dispose()
                        rot.Dispose()
                    End If
                Next
            Next


            'Draw Boss1_1_04 Satelite
            For a = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For b = 0 To 107
                    If (ch_Teki1_1_V18_108_En_D_Val0_0_0_active(a, b) = 1) Then
                        Dim rot As New System.Drawing.Drawing2D.Matrix()
                        rot.RotateAt(CInt(((135 + ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(a, b)) * 180) / Math.PI), New Point(ch_Teki1_1_V18_108_En_D_Val0_0_0_x(a, b), ch_Teki1_1_V18_108_En_D_Val0_0_0_y(a, b)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = rot
                        g.DrawImage(PicFbs0_4_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_D_Val0_0_0_x(a, b) - 25, ch_Teki1_1_V18_108_En_D_Val0_0_0_y(a, b) - 9), New Size(50, 18)), New Rectangle(New Point(0, 0), New Size(50, 18)), GraphicsUnit.Pixel)
                        g.Dispose()
                        rot.Dispose()
                    End If
                Next
            Next
        End If
    End Sub


    ''' <summary>
    ''' Parks and clears this pattern's slots in the same way as the other Init routines. It must
    ''' run before any launch so that every active flag starts at 0.
    ''' </summary>
    Private Sub InitTeki1_1_V18_108_En_D_Val1_0_0()

        For a = 0 To ch_Teki1_1_MAX
            For b = 0 To 107
                ch_Teki1_1_V18_108_En_D_Val1_0_0_x(a, b) = 3830
                ch_Teki1_1_V18_108_En_D_Val1_0_0_y(a, b) = 360
                ch_Teki1_1_V18_108_En_D_Val1_0_0_dx(a, b) = 0
                ch_Teki1_1_V18_108_En_D_Val1_0_0_dy(a, b) = 0
                ch_Teki1_1_V18_108_En_D_Val1_0_0_dr(a, b) = 0
                ch_Teki1_1_V18_108_En_D_Val1_0_0_drt(a, b) = 0
                ch_Teki1_1_V18_108_En_D_Val1_0_0_acnt(a, b) = 0
                ch_Teki1_1_V18_108_En_D_Val1_0_0_stf(a, b) = 0
                ch_Teki1_1_V18_108_En_D_Val1_0_0_bonbon(a, b) = 0
                ch_Teki1_1_V18_108_En_D_Val1_0_0_bonbon_cnt(a, b) = 0
                ch_Teki1_1_V18_108_En_D_Val1_0_0_active(a, b) = 0
            Next
            ' The counter is cleared for each enemy index once its 108 slots are done, covering
            ' indices 0 through ch_Teki1_1_MAX.
            ch_Teki1_1_V18_108_En_D_Val1_0_0_cnt(a) = 0
        Next
    End Sub


End Class
