' Runs three enemy bullet patterns on Form1. Each pattern keeps its bullets in parallel arrays
' indexed by enemy (Kazu0) and slot (Kazu1), and follows the same cycle: Init parks every slot,
' Set advances a per-enemy counter each call and calls Put on fixed counts, Put arms an idle slot
' at an offset from the enemy's position, Move steps and retires bullets and tests them against
' the player, and Draw paints the active ones. All of them read m_Back_No to decide when to spawn
' and draw, take enemy origins from ch_Teki1_1_Px and ch_Teki1_1_Py, and report a hit only by
' setting the shared ch_Jiki1_1_BonBon flag. Idle slots sit parked at x = 3830 with zero speed and
' active = 0 until Put reuses them.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '2.Val1_0_0↓
    Private Sub PutTeki1_1_V18_108_En_D_Val1_0_0(Kazu0 As Integer, Kazu1 As Integer)
        ' Arms one slot of the first ring pattern. A slot still in flight (active = 1) is left
        ' untouched, so a repeated call for a busy slot does nothing. Position is taken from the
        ' enemy only on background 1 and only for enemy ch_Teki1_1_MAX. In every other case the
        ' slot keeps whatever x and y it already held.
        If ch_Teki1_1_V18_108_En_D_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' Net spawn point is x = Px − 236 + 6·Rt1_3 and y = Py + 164 − 3·Rt1_10, so
                    ' the muzzle shifts with those two per-enemy values.
                    ch_Teki1_1_V18_108_En_D_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 204 - 32 + 6 * ch_Teki1_1_Rt1_3(Kazu0)
                    ch_Teki1_1_V18_108_En_D_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 109 + 206 - 3 * ch_Teki1_1_Rt1_10(Kazu0) + 67
                End If
            End If
            ' Every valid slot gets speed 16 on both axes. Move multiplies these by the cosine and
            ' sine of dr, so each bullet covers 16 pixels per call in a straight line.
            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_D_Val1_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_D_Val1_0_0_dy(Kazu0, Kazu1) = 16
            End If
            ' The 108 slots form six groups of 18. Within a group, the offset maps to 20-degree
            ' steps from 0 to 340, plus π, so each group is one full ring. Example: Kazu1 = 22 is
            ' offset 4 in group 18..35, giving 80° + 180° = 260°, so cos ≈ −0.17 and sin ≈ −0.98,
            ' moving mostly toward smaller y. Kazu1 = 0 gives π, straight toward smaller x.
            If Kazu1 >= 0 And Kazu1 <= 17 Then ch_Teki1_1_V18_108_En_D_Val1_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 0)) * Math.PI / 180.0 + Math.PI
            If Kazu1 >= 18 And Kazu1 <= 35 Then ch_Teki1_1_V18_108_En_D_Val1_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 18)) * Math.PI / 180.0 + Math.PI
            If Kazu1 >= 36 And Kazu1 <= 53 Then ch_Teki1_1_V18_108_En_D_Val1_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 36)) * Math.PI / 180.0 + Math.PI
            If Kazu1 >= 54 And Kazu1 <= 71 Then ch_Teki1_1_V18_108_En_D_Val1_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 54)) * Math.PI / 180.0 + Math.PI
            If Kazu1 >= 72 And Kazu1 <= 89 Then ch_Teki1_1_V18_108_En_D_Val1_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 72)) * Math.PI / 180.0 + Math.PI
            If Kazu1 >= 90 And Kazu1 <= 107 Then ch_Teki1_1_V18_108_En_D_Val1_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 90)) * Math.PI / 180.0 + Math.PI
            ' Per-shot fields are cleared so a reused slot starts fresh. Active is set last; from
            ' then on Put skips the slot, and Move and Draw process it until it leaves the bounds.
            ch_Teki1_1_V18_108_En_D_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_D_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_D_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_D_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_D_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_D_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Burst scheduler for the first ring pattern. It counts only for enemy ch_Teki1_1_MAX on
    ''' background 1, so other enemies' counters never advance here.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_D_Val1_0_0(Kazu0 As Integer)
        If m_Back_No = 1 Then
            If Kazu0 = ch_Teki1_1_MAX Then
                ch_Teki1_1_V18_108_En_D_Val1_0_0_cnt(Kazu0) += 1

                ' Six rings fire at counts 10, 15, 30, 35, 50 and 55, each into its own block of
                ' 18 slots, so rings alive at the same time never share slots. They come in pairs
                ' 5 calls apart, with 15 calls between pairs.
                If ch_Teki1_1_V18_108_En_D_Val1_0_0_cnt(Kazu0) = 10 Then
                    For Kazu1 As Integer = 0 To 17
                        PutTeki1_1_V18_108_En_D_Val1_0_0(Kazu0, Kazu1)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_D_Val1_0_0_cnt(Kazu0) = 15 Then
                    For Kazu1 As Integer = 18 To 35
                        PutTeki1_1_V18_108_En_D_Val1_0_0(Kazu0, Kazu1)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_D_Val1_0_0_cnt(Kazu0) = 30 Then
                    For Kazu1 As Integer = 36 To 53
                        PutTeki1_1_V18_108_En_D_Val1_0_0(Kazu0, Kazu1)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_D_Val1_0_0_cnt(Kazu0) = 35 Then
                    For Kazu1 As Integer = 54 To 71
                        PutTeki1_1_V18_108_En_D_Val1_0_0(Kazu0, Kazu1)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_D_Val1_0_0_cnt(Kazu0) = 50 Then
                    For Kazu1 As Integer = 72 To 89
                        PutTeki1_1_V18_108_En_D_Val1_0_0(Kazu0, Kazu1)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_D_Val1_0_0_cnt(Kazu0) = 55 Then
                    For Kazu1 As Integer = 90 To 107
                        PutTeki1_1_V18_108_En_D_Val1_0_0(Kazu0, Kazu1)
                    Next
                End If
                ' Both branches wrap the counter at 200. The next call then makes it 1, so the
                ' schedule repeats every 200 calls and the second cycle's first ring comes on call
                ' 210.
                If Kazu0 = 54 Or Kazu0 = 55 Then
                    If ch_Teki1_1_V18_108_En_D_Val1_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_D_Val1_0_0_cnt(Kazu0) = 0
                Else
                    If ch_Teki1_1_V18_108_En_D_Val1_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_D_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Advances active bullets of this pattern for every enemy index, not only ch_Teki1_1_MAX. It
    ''' then retires those that cross the bounds and tests each against the player.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_D_Val1_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 107
                If ch_Teki1_1_V18_108_En_D_Val1_0_0_active(Kazu0, Kazu1) = 1 Then
                    ' Straight-line step: with speed 16 and dr = π, x drops by 16 per call and y
                    ' changes by about 0.
                    ch_Teki1_1_V18_108_En_D_Val1_0_0_x(Kazu0, Kazu1) += (ch_Teki1_1_V18_108_En_D_Val1_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V18_108_En_D_Val1_0_0_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_V18_108_En_D_Val1_0_0_y(Kazu0, Kazu1) += (ch_Teki1_1_V18_108_En_D_Val1_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V18_108_En_D_Val1_0_0_dr(Kazu0, Kazu1)))
                    ' The open bounds are x between −60 and 1340 (960+140+240) and y between −60
                    ' and 780 (640+140). Touching or crossing any edge retires the bullet.
                    If ch_Teki1_1_V18_108_En_D_Val1_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V18_108_En_D_Val1_0_0_x(Kazu0, Kazu1) >= 960 + 140 + 240 Or ch_Teki1_1_V18_108_En_D_Val1_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V18_108_En_D_Val1_0_0_y(Kazu0, Kazu1) >= 640 + 140 Then
                        ' A retired slot is parked at (3830, 355) with zero speed and active 0,
                        ' which lets Put arm it again.
                        ch_Teki1_1_V18_108_En_D_Val1_0_0_x(Kazu0, Kazu1) = 3830.0
                        ch_Teki1_1_V18_108_En_D_Val1_0_0_y(Kazu0, Kazu1) = 355.0
                        ch_Teki1_1_V18_108_En_D_Val1_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V18_108_En_D_Val1_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V18_108_En_D_Val1_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    ' The hit test applies while the player is active or not already hit. A hit is
                    ' a bullet point inside x Px+20..Px+50 and y Py+30..Py+70, a 30 by 40 box. It
                    ' only sets ch_Jiki1_1_BonBon to 1; the bullet keeps flying.
                    If ch_Teki1_1_V18_108_En_D_Val1_0_0_x(Kazu0, Kazu1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V18_108_En_D_Val1_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V18_108_En_D_Val1_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V18_108_En_D_Val1_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V18_108_En_D_Val1_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Draws bullets only for enemy ch_Teki1_1_MAX and only on background 1, the same case in which
    ''' Set fires them.
    ''' </summary>
    Private Sub DrawTeki1_1_V18_108_En_D_Val1_0_0(CanvasWork As Bitmap)

        If m_Back_No = 1 Then
            For Kazu0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For Kazu1 = 0 To 107
                    If ch_Teki1_1_V18_108_En_D_Val1_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim m As New Drawing2D.Matrix
                        ' The angle adds 135 to dr, which is in radians, before converting to
                        ' degrees and rounding with CInt; for dr = π this gives about 7915
                        ' degrees. Rotating about the bullet's own point keeps the sprite on it.
                        ' The Double coordinates are converted to Integer for the Point.
                        m.RotateAt(CInt(((135) + ch_Teki1_1_V18_108_En_D_Val1_0_0_dr(Kazu0, Kazu1)) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_D_Val1_0_0_x(Kazu0, Kazu1), ch_Teki1_1_V18_108_En_D_Val1_0_0_y(Kazu0, Kazu1)))
                        ' A new Graphics per bullet carries only this bullet's transform.
                        ' Disposing it and the matrix on every pass releases their GDI+ resources.
                        Dim Cg As Graphics = Graphics.FromImage(CanvasWork)
                        Cg.Transform = m
                        ' Copies the top-left 48 by 18 pixels of the sprite. The destination is
                        ' centered on the bullet by subtracting half the width (24) and half the
                        ' height (9).
                        Cg.DrawImage(PicFbs0_3_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_D_Val1_0_0_x(Kazu0, Kazu1) - (48 \ 2), ch_Teki1_1_V18_108_En_D_Val1_0_0_y(Kazu0, Kazu1) - (18 \ 2)), New Size(48, 18)), New Rectangle(New Point(0, 0), New Size(48, 18)), GraphicsUnit.Pixel)
                        Cg.Dispose()
                        m.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    '2.Val2_0_0↓
    ''' <summary>
    ''' All slots are parked off screen with zero speed and every per-enemy counter is cleared. The
    ''' first burst therefore comes on the 10th call to SetTeki1_1_V18_108_En_D_Val2_0_0.
    ''' </summary>
    Private Sub InitTeki1_1_V18_108_En_D_Val2_0_0()
        ' Covers enemy indices 0 through ch_Teki1_1_MAX and all 108 slots. It parks at y 360,
        ' while Move parks retired slots at y 355; both sit at x 3830.
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 107
                ch_Teki1_1_V18_108_En_D_Val2_0_0_x(Kazu0, Kazu1) = 3830.0
                ch_Teki1_1_V18_108_En_D_Val2_0_0_y(Kazu0, Kazu1) = 360.0
                ch_Teki1_1_V18_108_En_D_Val2_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_D_Val2_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_D_Val2_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_D_Val2_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_D_Val2_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_D_Val2_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_D_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_D_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_D_Val2_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_V18_108_En_D_Val2_0_0_cnt(Kazu0) = 0
        Next
    End Sub
    ''' <summary>
    ''' Works like the first pattern's Put, but the spawn is 590 further right and 60 further down:
    ''' x = Px + 354 + 6·Rt1_3 and y = Py + 224 − 3·Rt1_10.
    ''' </summary>
    Private Sub PutTeki1_1_V18_108_En_D_Val2_0_0(Kazu0 As Integer, Kazu1 As Integer)
        If ch_Teki1_1_V18_108_En_D_Val2_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 = ch_Teki1_1_MAX Then
                    ch_Teki1_1_V18_108_En_D_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 204 - 32 + 6 * ch_Teki1_1_Rt1_3(Kazu0) + 590
                    ch_Teki1_1_V18_108_En_D_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 109 + 206 - 3 * ch_Teki1_1_Rt1_10(Kazu0) + 127
                End If
            End If
            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_D_Val2_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_D_Val2_0_0_dy(Kazu0, Kazu1) = 16
            End If
            ' Uses the same 18-direction ring mapping. Example: Kazu1 = 99 is offset 9 in group
            ' 90..107, giving 180° + 180° = 360°, which moves straight toward larger x.
            If Kazu1 >= 0 And Kazu1 <= 17 Then ch_Teki1_1_V18_108_En_D_Val2_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 0)) * Math.PI / 180.0 + Math.PI
            If Kazu1 >= 18 And Kazu1 <= 35 Then ch_Teki1_1_V18_108_En_D_Val2_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 18)) * Math.PI / 180.0 + Math.PI
            If Kazu1 >= 36 And Kazu1 <= 53 Then ch_Teki1_1_V18_108_En_D_Val2_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 36)) * Math.PI / 180.0 + Math.PI
            If Kazu1 >= 54 And Kazu1 <= 71 Then ch_Teki1_1_V18_108_En_D_Val2_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 54)) * Math.PI / 180.0 + Math.PI
            If Kazu1 >= 72 And Kazu1 <= 89 Then ch_Teki1_1_V18_108_En_D_Val2_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 72)) * Math.PI / 180.0 + Math.PI
            If Kazu1 >= 90 And Kazu1 <= 107 Then ch_Teki1_1_V18_108_En_D_Val2_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 90)) * Math.PI / 180.0 + Math.PI
            ch_Teki1_1_V18_108_En_D_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_D_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_D_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_D_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_D_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_D_Val2_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Keeps the same six-ring timing and 200-call wrap as the first pattern, but in its own
    ''' counter array, so each pattern's timing depends only on calls to its own Set.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_D_Val2_0_0(Kazu0 As Integer)
        If m_Back_No = 1 Then
            If Kazu0 = ch_Teki1_1_MAX Then
                ch_Teki1_1_V18_108_En_D_Val2_0_0_cnt(Kazu0) += 1

                If ch_Teki1_1_V18_108_En_D_Val2_0_0_cnt(Kazu0) = 10 Then
                    For Kazu1 As Integer = 0 To 17
                        PutTeki1_1_V18_108_En_D_Val2_0_0(Kazu0, Kazu1)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_D_Val2_0_0_cnt(Kazu0) = 15 Then
                    For Kazu1 As Integer = 18 To 35
                        PutTeki1_1_V18_108_En_D_Val2_0_0(Kazu0, Kazu1)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_D_Val2_0_0_cnt(Kazu0) = 30 Then
                    For Kazu1 As Integer = 36 To 53
                        PutTeki1_1_V18_108_En_D_Val2_0_0(Kazu0, Kazu1)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_D_Val2_0_0_cnt(Kazu0) = 35 Then
                    For Kazu1 As Integer = 54 To 71
                        PutTeki1_1_V18_108_En_D_Val2_0_0(Kazu0, Kazu1)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_D_Val2_0_0_cnt(Kazu0) = 50 Then
                    For Kazu1 As Integer = 72 To 89
                        PutTeki1_1_V18_108_En_D_Val2_0_0(Kazu0, Kazu1)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_D_Val2_0_0_cnt(Kazu0) = 55 Then
                    For Kazu1 As Integer = 90 To 107
                        PutTeki1_1_V18_108_En_D_Val2_0_0(Kazu0, Kazu1)
                    Next
                End If
                If Kazu0 = 54 Or Kazu0 = 55 Then
                    If ch_Teki1_1_V18_108_En_D_Val2_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_D_Val2_0_0_cnt(Kazu0) = 0
                Else
                    If ch_Teki1_1_V18_108_En_D_Val2_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_D_Val2_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the same stepping, bounds, parking and player hit box as the first pattern, over the
    ''' second pattern's arrays.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_D_Val2_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 107
                If ch_Teki1_1_V18_108_En_D_Val2_0_0_active(Kazu0, Kazu1) = 1 Then
                    ch_Teki1_1_V18_108_En_D_Val2_0_0_x(Kazu0, Kazu1) += (ch_Teki1_1_V18_108_En_D_Val2_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V18_108_En_D_Val2_0_0_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_V18_108_En_D_Val2_0_0_y(Kazu0, Kazu1) += (ch_Teki1_1_V18_108_En_D_Val2_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V18_108_En_D_Val2_0_0_dr(Kazu0, Kazu1)))
                    If ch_Teki1_1_V18_108_En_D_Val2_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V18_108_En_D_Val2_0_0_x(Kazu0, Kazu1) >= 960 + 140 + 240 Or ch_Teki1_1_V18_108_En_D_Val2_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V18_108_En_D_Val2_0_0_y(Kazu0, Kazu1) >= 640 + 140 Then
                        ch_Teki1_1_V18_108_En_D_Val2_0_0_x(Kazu0, Kazu1) = 3830.0
                        ch_Teki1_1_V18_108_En_D_Val2_0_0_y(Kazu0, Kazu1) = 355.0
                        ch_Teki1_1_V18_108_En_D_Val2_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V18_108_En_D_Val2_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V18_108_En_D_Val2_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    If ch_Teki1_1_V18_108_En_D_Val2_0_0_x(Kazu0, Kazu1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V18_108_En_D_Val2_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V18_108_En_D_Val2_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V18_108_En_D_Val2_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V18_108_En_D_Val2_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Draws like the first pattern, but with the 54 by 20 sprite from PicFbs0_3_Val02, centered by
    ''' subtracting 27 and 10.
    ''' </summary>
    Private Sub DrawTeki1_1_V18_108_En_D_Val2_0_0(CanvasWork As Bitmap)

        If m_Back_No = 1 Then
            For Kazu0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For Kazu1 = 0 To 107
                    If ch_Teki1_1_V18_108_En_D_Val2_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim m As New Drawing2D.Matrix
                        m.RotateAt(CInt(((135) + ch_Teki1_1_V18_108_En_D_Val2_0_0_dr(Kazu0, Kazu1)) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_D_Val2_0_0_x(Kazu0, Kazu1), ch_Teki1_1_V18_108_En_D_Val2_0_0_y(Kazu0, Kazu1)))
                        Dim Cg As Graphics = Graphics.FromImage(CanvasWork)
                        Cg.Transform = m
                        Cg.DrawImage(PicFbs0_3_Val02.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_D_Val2_0_0_x(Kazu0, Kazu1) - (54 \ 2), ch_Teki1_1_V18_108_En_D_Val2_0_0_y(Kazu0, Kazu1) - (20 \ 2)), New Size(54, 20)), New Rectangle(New Point(0, 0), New Size(54, 20)), GraphicsUnit.Pixel)
                        Cg.Dispose()
                        m.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Parks all 20 slots per enemy at (3830, 355) with zero speed and clears each enemy's counter.
    ''' This pattern uses 20 slots rather than the 108 of the ring patterns.
    ''' </summary>
    Private Sub InitTeki1_1_Bw_U_V1_Val0_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 19
                ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = 3830.0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = 355.0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) = 0
        Next
    End Sub
    ''' <summary>
    ''' Arms one idle slot of the stream pattern. Spawn points depend on the enemy: enemy 41 fires
    ''' from Px+215, Py−76 and enemy 46 from Px+177, Py−129. For any other enemy or background, the
    ''' slot keeps its earlier x and y.
    ''' </summary>
    Private Sub PutTeki1_1_Bw_U_V1_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)
        If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 = 41 Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 + 400
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 129 + 53
                End If
                If Kazu0 = 46 Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 + 362
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 129
                End If
            End If
            ' Sets speed 12 on both axes with direction 0 radians, in contrast to the ring
            ' patterns' speed 16 and per-slot angles.
            ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Fires slot ie1 when the counter equals 5 + 5·ie1: slot 0 at 5, slot 1 at 10, up to slot 19
    ''' at 100, giving one shot every 5 calls.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_Bw_U_V1_Val0_0_0(Kazu0 As Integer, ie1 As Integer)
        If ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then PutTeki1_1_Bw_U_V1_Val0_0_0(Kazu0, ie1)

    End Sub
    ''' <summary>
    ''' Counts only for enemies 41 and 46 on background 1. Each call checks all 20 slots, and at
    ''' most one matches because the targets 5..100 are distinct. Past 100 no slot matches until the
    ''' wrap at 200 restarts the count, so each 200-call cycle is a 20-shot stream over 100 calls
    ''' followed by 100 quiet calls.
    ''' </summary>
    Private Sub SetTeki1_1_Bw_U_V1_Val0_0_0(Kazu0 As Integer)
        If m_Back_No = 1 Then
            If Kazu0 = 41 Or Kazu0 = 46 Then
                ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) += 1
                For Kazu1 As Integer = 0 To 19
                    Set_Put1_Teki1_1_Bw_U_V1_Val0_0_0(Kazu0, Kazu1)
                Next
                If ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub
End Class
