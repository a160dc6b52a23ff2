' Runs three enemy bullet families (UD_V2, CRS_V2, V3) as fixed pools of slots held in parallel
' two-dimensional arrays indexed by enemy number and slot. Each slot has a position, separate x
' and y speeds, a heading dr in radians, a phase timer drt, an active flag and some extra
' counters, and each enemy has its own frame counter cnt. Per frame, a Set routine advances cnt
' and, on multiples of 5, calls a Put routine that places a free slot relative to the enemy and
' marks it active. A Move routine steers each active bullet by its drt phase, moves it, parks it
' once it leaves the play area and tests it against the player's hit box. A Draw routine renders
' each active bullet rotated to its heading. Spawning, steering and drawing only happen while
' m_Back_No is 1, and Init must run before any slot is reused so that parked coordinates and
' zeroed timers are in place.
Option Strict Off
Option Explicit On

Imports System
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "UD_V2_Val0_0_0 Init & Set & Move & Draw =========================="

    ''' <summary>
    ''' Advances the UD_V2 frame counter once per call in stage 1, whatever the enemy index. Only
    ''' enemy 41 launches bullets: it offers each of the 20 pattern indexes to
    ''' SetPtn5Teki1_1_UD_V2_Val0_0_0, then wraps the counter once it reaches 95, so the launch
    ''' schedule repeats every 95 calls.
    ''' </summary>
    Private Sub SetTeki1_1_UD_V2_Val0_0_0(ByVal Kazu0 As Integer)
        If (m_Back_No <> 1) Then Exit Sub
        ch_Teki1_1_UD_V2_Val0_0_0_cnt(Kazu0) += 1
        If (Kazu0 = 41) Then
            Dim i As Integer
            For i = 0 To 19
                SetPtn5Teki1_1_UD_V2_Val0_0_0(Kazu0, i)
            Next i
            If (ch_Teki1_1_UD_V2_Val0_0_0_cnt(Kazu0) >= 95) Then ch_Teki1_1_UD_V2_Val0_0_0_cnt(Kazu0) = 0
        End If

    End Sub

    ''' <summary>
    ''' Steers one UD_V2 bullet by the phase in drt. In phase 1 to 3 the heading is set to KakuDo0
    ''' degrees. In phase 4 to 13 KakuDo1 degrees is added every frame, and in phase 14 to 400
    ''' KakuDo2 is added every frame. For example, with KakuDo1 = 3, the heading turns 30 degrees
    ''' over phase 4 to 13. The timer is not advanced here, so the caller must increment drt before
    ''' calling.
    ''' </summary>
    Private Sub MoveTeki1_1_UD_V2_Val0_0_0_Ptn1(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Integer, ByVal KakuDo2 As Integer)

        If (ch_Teki1_1_UD_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_UD_V2_Val0_0_0_drt(ie0, ie1) <= 3) Then
            ch_Teki1_1_UD_V2_Val0_0_0_dr(ie0, ie1) = KakuDo0 * System.Math.PI / 180
        End If

        If (ch_Teki1_1_UD_V2_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_UD_V2_Val0_0_0_drt(ie0, ie1) <= 13) Then
            ch_Teki1_1_UD_V2_Val0_0_0_dr(ie0, ie1) += KakuDo1 * System.Math.PI / 180
        End If

        If (ch_Teki1_1_UD_V2_Val0_0_0_drt(ie0, ie1) >= 14 And ch_Teki1_1_UD_V2_Val0_0_0_drt(ie0, ie1) <= 400) Then
            ch_Teki1_1_UD_V2_Val0_0_0_dr(ie0, ie1) += KakuDo2 * System.Math.PI / 180
        End If

        ' Wrapping to 3 instead of 0 means the caller's next increment gives 4. After the first
        ' 400 frames the bullet re-enters the turning phases and never repeats the fixed-heading
        ' phase.
        If (ch_Teki1_1_UD_V2_Val0_0_0_drt(ie0, ie1) >= 401) Then ch_Teki1_1_UD_V2_Val0_0_0_drt(ie0, ie1) = 3

    End Sub

    ''' <summary>
    ''' Updates every active UD_V2 slot of every enemy. Steering is applied only to enemy 41 in
    ''' stage 1, but movement, parking and the player hit test are applied to any active slot.
    ''' </summary>
    Private Sub MoveTeki1_1_UD_V2_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 39
                If (ch_Teki1_1_UD_V2_Val0_0_0_active(i, j) = 1) Then

                    If (m_Back_No = 1) Then
                        If (i = 41) Then
                            ' Incrementing before steering means a freshly placed slot, whose drt
                            ' is 0, is handled as phase 1 on its first frame.
                            ch_Teki1_1_UD_V2_Val0_0_0_drt(i, j) += 1

                            ' Both halves of the slot range get 180, 0, 0. The heading is fixed at
                            ' pi, so Cos gives -1 and Sin is almost 0, and the bullet moves left
                            ' by dx per frame with almost no vertical drift.
                            If (j >= 0 And j <= 19) Then
                                MoveTeki1_1_UD_V2_Val0_0_0_Ptn1(i, j, 180, 0, 0)
                            End If

                            If (j >= 20 And j <= 39) Then
                                MoveTeki1_1_UD_V2_Val0_0_0_Ptn1(i, j, 180, 0, 0)
                            End If
                        End If
                    End If

                    ' The x and y speeds scale the cosine and sine separately. Equal dx and dy
                    ' give a straight line at angle dr, while unequal ones stretch the path along
                    ' one axis.
                    ch_Teki1_1_UD_V2_Val0_0_0_x(i, j) += ch_Teki1_1_UD_V2_Val0_0_0_dx(i, j) *
                                                          System.Math.Cos(ch_Teki1_1_UD_V2_Val0_0_0_dr(i, j))

                    ch_Teki1_1_UD_V2_Val0_0_0_y(i, j) += ch_Teki1_1_UD_V2_Val0_0_0_dy(i, j) *
                                                          System.Math.Sin(ch_Teki1_1_UD_V2_Val0_0_0_dr(i, j))

                    ' The play area keeps a margin: x must stay between -130 and 1410 (640*2+130),
                    ' and y between -60 and 780. A bullet outside it is sent to the same
                    ' off-screen point Init uses, (2530, 355), with zero speed and the active flag
                    ' cleared, so Put can reuse the slot.
                    If (ch_Teki1_1_UD_V2_Val0_0_0_x(i, j) <= -130 Or
                        ch_Teki1_1_UD_V2_Val0_0_0_x(i, j) >= (640 * 2 + 130) Or
                        ch_Teki1_1_UD_V2_Val0_0_0_y(i, j) <= -60 Or
                        ch_Teki1_1_UD_V2_Val0_0_0_y(i, j) >= (390 * 2 + 0)) Then

                        ch_Teki1_1_UD_V2_Val0_0_0_x(i, j) = (640 * 2 + 780 + 470)
                        ch_Teki1_1_UD_V2_Val0_0_0_y(i, j) = (390 - 35)
                        ch_Teki1_1_UD_V2_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_UD_V2_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_UD_V2_Val0_0_0_active(i, j) = 0
                    End If

                    ' The hit test uses the position after this frame's move. If the bullet was
                    ' parked just above, it uses the parked point instead, which still passes the
                    ' x > 0 gate.
                    If (ch_Teki1_1_UD_V2_Val0_0_0_x(i, j) > 0) Then

                        ' The test runs when the player's active flag is 1 or BonBon is still 0.
                        ' The hit box is 30 pixels wide and 40 tall, offset from the player
                        ' origin: x from Px+20 to Px+50, and y from Py+30 to Py+70. A hit only
                        ' sets ch_Jiki1_1_BonBon to 1; the bullet stays active and keeps moving.
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then

                            If (ch_Teki1_1_UD_V2_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And
                                ch_Teki1_1_UD_V2_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50) Then

                                If (ch_Teki1_1_UD_V2_Val0_0_0_y(i, j) >= (ch_Jiki1_1_Py + 30) And
                                    ch_Teki1_1_UD_V2_Val0_0_0_y(i, j) <= (ch_Jiki1_1_Py + 70)) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If

                            End If

                        End If
                    End If

                End If
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Draws only enemy 41's UD_V2 bullets, and only in stage 1, onto the caller's bitmap.
    ''' </summary>
    Private Sub DrawTeki1_1_UD_V2_Val0_0_0(ByVal CanvasWork As Bitmap)

        If (m_Back_No <> 1) Then Exit Sub

        Dim i As Integer
        For i = 41 To 41
            Dim j As Integer
            For j = 0 To 39
                ' Each active bullet is rotated about its own centre by 180 degrees plus its
                ' heading, rounded to whole degrees by CInt. A heading of pi gives 360, so the
                ' sprite is drawn unrotated.
                If (ch_Teki1_1_UD_V2_Val0_0_0_active(i, j) = 1) Then

                    'Matrix設定
                    Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                    '回転の中心は弾の中心
                    myMatrix.RotateAt(CInt(180 + ch_Teki1_1_UD_V2_Val0_0_0_dr(i, j) * 180 / System.Math.PI),
                        New System.Drawing.Point(
                            CInt(ch_Teki1_1_UD_V2_Val0_0_0_x(i, j)),
                            CInt(ch_Teki1_1_UD_V2_Val0_0_0_y(i, j))))

                    ' A new Graphics is opened for each bullet so that its rotation matrix applies
                    ' to that single DrawImage call. Both the Graphics and the matrix are disposed
                    ' right after it.
                    Dim gf As Graphics
                    gf = Graphics.FromImage(CanvasWork)
                    gf.Transform = myMatrix

                    ' Copies the full 48x24 source region of the sprite into a 48x24 box centred
                    ' on the bullet, with its top-left at (x-24, y-12). This centre matches the
                    ' rotation point.
                    If (i = 41) Then
                        '描画する
                        gf.DrawImage(
                            PicT_Zak3_1_Val00.Image,
                            New Rectangle(
                                New Point(CInt(ch_Teki1_1_UD_V2_Val0_0_0_x(i, j) - (48 / 2)),
                                    CInt(ch_Teki1_1_UD_V2_Val0_0_0_y(i, j) - (24 / 2))),
                                    New Size(48, 24)),
                            New Rectangle(New Point(0, 0), New Size(48, 24)),
                                        GraphicsUnit.Pixel)

                    End If
                    gf.Dispose()
                    myMatrix.Dispose()

                End If
            Next j
        Next i
    End Sub

#End Region


#Region "CRS_V2_Val0_0_0 Init & Set & Move & Draw =========================="

    ''' <summary>
    ''' Returns every CRS_V2 slot of every enemy to the parked point (2530, 355), zeroes speeds,
    ''' heading and all timers, marks each slot inactive and clears each enemy's frame counter.
    ''' </summary>
    Private Sub InitTeki1_1_CRS_V2_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 39
                ch_Teki1_1_CRS_V2_Val0_0_0_x(i, j) = (640 * 2 + 780 + 470)
                ch_Teki1_1_CRS_V2_Val0_0_0_y(i, j) = (390 - 35)
                ch_Teki1_1_CRS_V2_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_CRS_V2_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_CRS_V2_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_CRS_V2_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_CRS_V2_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_CRS_V2_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_CRS_V2_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_CRS_V2_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_CRS_V2_Val0_0_0_active(i, j) = 0
            Next j
            ch_Teki1_1_CRS_V2_Val0_0_0_cnt(i) = 0
        Next i
    End Sub

    ''' <summary>
    ''' Launches one CRS_V2 slot. A slot that is still active is left alone, so a bullet in flight
    ''' is never restarted.
    ''' </summary>
    Private Sub PutTeki1_1_CRS_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If (ch_Teki1_1_CRS_V2_Val0_0_0_active(Kazu0, Kazu1) <> 0) Then Exit Sub

        If (m_Back_No = 1) Then

            If (Kazu0 = 41) Then

                If (Kazu1 >= 0 And Kazu1 <= 19) Then
                    ' The constants reduce to Px - 278 - 6*Rt1_2 + 6*Rt1_5, and y reduces to Py -
                    ' 28. Slots 0 to 19 form the upper row of the pair.
                    ch_Teki1_1_CRS_V2_Val0_0_0_x(Kazu0, Kazu1) =
                                               ch_Teki1_1_Px(Kazu0) - 185 - 235 - 6 * ch_Teki1_1_Rt1_2(Kazu0) +
                                               6 * ch_Teki1_1_Rt1_5(Kazu0) + 37 + 105
                    ch_Teki1_1_CRS_V2_Val0_0_0_y(Kazu0, Kazu1) =
                                               ch_Teki1_1_Py(Kazu0) + 15 - 43 - 0
                End If

                ' Slots 20 to 39 use the Rt1_3 and Rt1_6 offsets instead and start at Py + 58. The
                ' two rows therefore begin 86 pixels apart vertically.
                If (Kazu1 >= 20 And Kazu1 <= 39) Then
                    ch_Teki1_1_CRS_V2_Val0_0_0_x(Kazu0, Kazu1) =
                                               ch_Teki1_1_Px(Kazu0) - 185 - 235 - 6 * ch_Teki1_1_Rt1_3(Kazu0) +
                                               6 * ch_Teki1_1_Rt1_6(Kazu0) + 37 + 105
                    ch_Teki1_1_CRS_V2_Val0_0_0_y(Kazu0, Kazu1) =
                                               ch_Teki1_1_Py(Kazu0) + 15 + 43
                End If

            End If

        End If

        ' The speed of 10 on each axis and the leftward heading of pi are set even when the stage
        ' or enemy index skips the positioning above.
        If (Kazu1 >= 0 And Kazu1 <= 39) Then
            ch_Teki1_1_CRS_V2_Val0_0_0_dx(Kazu0, Kazu1) = 10
            ch_Teki1_1_CRS_V2_Val0_0_0_dy(Kazu0, Kazu1) = 10
        End If
        If (Kazu1 >= 0 And Kazu1 <= 39) Then
            ch_Teki1_1_CRS_V2_Val0_0_0_dr(Kazu0, Kazu1) = System.Math.PI

        End If

        ' Clearing drt makes the first Move call see phase 1. Setting stf to 1 and clearing the
        ' bonbon counters gives each launch a fresh state.
        ch_Teki1_1_CRS_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
        ch_Teki1_1_CRS_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
        ch_Teki1_1_CRS_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1
        ch_Teki1_1_CRS_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
        ch_Teki1_1_CRS_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

        ch_Teki1_1_CRS_V2_Val0_0_0_active(Kazu0, Kazu1) = 1

    End Sub

    ''' <summary>
    ''' Launches the pair of slots i and 20+i when the frame counter equals 5*i. For example, at
    ''' count 15 it places slots 3 and 23, one in each row.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_CRS_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_CRS_V2_Val0_0_0_cnt(Kazu0) = 5 * i) Then
            PutTeki1_1_CRS_V2_Val0_0_0(Kazu0, i)
            PutTeki1_1_CRS_V2_Val0_0_0(Kazu0, 20 + i)
        End If
    End Sub

    ''' <summary>
    ''' Advances the CRS_V2 counter in stage 1. For enemy 41, it tests all 20 pair indexes against
    ''' the new count, then wraps at 95. Pairs come out every 5 calls, up to index 19 at count 95,
    ''' and the cycle then restarts.
    ''' </summary>
    Private Sub SetTeki1_1_CRS_V2_Val0_0_0(ByVal Kazu0 As Integer)
        If (m_Back_No <> 1) Then Exit Sub
        ch_Teki1_1_CRS_V2_Val0_0_0_cnt(Kazu0) += 1
        If (Kazu0 = 41) Then
            Dim i As Integer
            For i = 0 To 19
                SetPtn5Teki1_1_CRS_V2_Val0_0_0(Kazu0, i)
            Next i
            If (ch_Teki1_1_CRS_V2_Val0_0_0_cnt(Kazu0) >= 95) Then ch_Teki1_1_CRS_V2_Val0_0_0_cnt(Kazu0) = 0
        End If

    End Sub

    ''' <summary>
    ''' Alternates the heading every 10 frames. In phase 1 to 10 it is KakuDo0 degrees, and in phase
    ''' 11 to 20 it is KakuDo1 degrees. Like the UD_V2 steering, it depends on the caller to advance
    ''' drt.
    ''' </summary>
    Private Sub MoveTeki1_1_CRS_V2_Val0_0_0_Ptn1(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Integer)
        If (ch_Teki1_1_CRS_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_CRS_V2_Val0_0_0_drt(ie0, ie1) <= 10) Then
            ch_Teki1_1_CRS_V2_Val0_0_0_dr(ie0, ie1) = KakuDo0 * System.Math.PI / 180
        End If
        If (ch_Teki1_1_CRS_V2_Val0_0_0_drt(ie0, ie1) >= 11 And ch_Teki1_1_CRS_V2_Val0_0_0_drt(ie0, ie1) <= 20) Then
            ch_Teki1_1_CRS_V2_Val0_0_0_dr(ie0, ie1) = KakuDo1 * System.Math.PI / 180
        End If
        ' At phase 20 the second heading has already been applied. Resetting to 0 lets the
        ' caller's next increment start phase 1 again, giving a 20-frame zigzag period.
        If (ch_Teki1_1_CRS_V2_Val0_0_0_drt(ie0, ie1) >= 20) Then ch_Teki1_1_CRS_V2_Val0_0_0_drt(ie0, ie1) = 0
    End Sub

    ''' <summary>
    ''' Handles movement, parking and player collision the same way as the UD_V2 loop. Only the
    ''' steering differs: two mirrored zigzags are used.
    ''' </summary>
    Private Sub MoveTeki1_1_CRS_V2_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 39
                If (ch_Teki1_1_CRS_V2_Val0_0_0_active(i, j) = 1) Then

                    If (m_Back_No = 1) Then
                        If (i = 41) Then
                            ch_Teki1_1_CRS_V2_Val0_0_0_drt(i, j) += 1
                            If (j >= 0 And j <= 19) Then
                                ' Upper-row slots go 135 degrees then 225 degrees, and lower-row
                                ' slots go the reverse. With speed 10, 135 degrees moves about
                                ' -7.07 in x and +7.07 in y per frame, and 225 degrees moves about
                                ' -7.07 in x and -7.07 in y. Both rows therefore drift left while
                                ' swinging toward and away from each other every 10 frames.
                                MoveTeki1_1_CRS_V2_Val0_0_0_Ptn1(i, j, 135, 225)
                            End If
                            If (j >= 20 And j <= 39) Then
                                MoveTeki1_1_CRS_V2_Val0_0_0_Ptn1(i, j, 225, 135)
                            End If
                        End If
                    End If

                    ' Because dx and dy are both 10, each frame covers 10 pixels along the
                    ' heading.
                    ch_Teki1_1_CRS_V2_Val0_0_0_x(i, j) += ch_Teki1_1_CRS_V2_Val0_0_0_dx(i, j) *
                                                              System.Math.Cos(ch_Teki1_1_CRS_V2_Val0_0_0_dr(i, j))
                    ch_Teki1_1_CRS_V2_Val0_0_0_y(i, j) += ch_Teki1_1_CRS_V2_Val0_0_0_dy(i, j) *
                                                              System.Math.Sin(ch_Teki1_1_CRS_V2_Val0_0_0_dr(i, j))
                    ' Uses the same margins and the same parked point as UD_V2, so a parked slot
                    ' is free for PutTeki1_1_CRS_V2_Val0_0_0 again.
                    If (ch_Teki1_1_CRS_V2_Val0_0_0_x(i, j) <= -130 Or
                           ch_Teki1_1_CRS_V2_Val0_0_0_x(i, j) >= (640 * 2 + 130) Or
                           ch_Teki1_1_CRS_V2_Val0_0_0_y(i, j) <= -60 Or
                           ch_Teki1_1_CRS_V2_Val0_0_0_y(i, j) >= (390 * 2 + 0)) Then
                        ch_Teki1_1_CRS_V2_Val0_0_0_x(i, j) = (640 * 2 + 780 + 470)
                        ch_Teki1_1_CRS_V2_Val0_0_0_y(i, j) = (390 - 35)
                        ch_Teki1_1_CRS_V2_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_CRS_V2_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_CRS_V2_Val0_0_0_active(i, j) = 0
                    End If

                    ' Uses the same 30x40 player hit box as UD_V2. A hit sets ch_Jiki1_1_BonBon to
                    ' 1 and leaves the bullet flying.
                    If (ch_Teki1_1_CRS_V2_Val0_0_0_x(i, j) > 0) Then
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_CRS_V2_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And
                                ch_Teki1_1_CRS_V2_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_CRS_V2_Val0_0_0_y(i, j) >= (ch_Jiki1_1_Py + 30) And
                                    ch_Teki1_1_CRS_V2_Val0_0_0_y(i, j) <= (ch_Jiki1_1_Py + 70)) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Draws enemy 41's CRS_V2 bullets in stage 1, using the same per-bullet rotate-and-dispose
    ''' approach as the UD_V2 drawing.
    ''' </summary>
    Private Sub DrawTeki1_1_CRS_V2_Val0_0_0(ByVal CanvasWork As Bitmap)
        If (m_Back_No <> 1) Then Exit Sub
        Dim i As Integer
        For i = 41 To 41
            Dim j As Integer
            For j = 0 To 39

                ' The sprite angle is 180 plus the heading in degrees. For example, a 135-degree
                ' heading draws at 315, and a 225-degree heading draws at 405, which is the same
                ' as 45.
                If (ch_Teki1_1_CRS_V2_Val0_0_0_active(i, j) = 1) Then

                    'Matrix設定
                    Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                    '回転の中心は弾の中心
                    myMatrix.RotateAt(CInt(180 + ch_Teki1_1_CRS_V2_Val0_0_0_dr(i, j) * 180 / System.Math.PI),
                        New System.Drawing.Point(
                        CInt(ch_Teki1_1_CRS_V2_Val0_0_0_x(i, j)),
                        CInt(ch_Teki1_1_CRS_V2_Val0_0_0_y(i, j))))
                    Dim gf As Graphics
                    gf = Graphics.FromImage(CanvasWork)
                    gf.Transform = myMatrix

                    ' Draws a 30x14 sprite centred on the bullet, with its top-left at (x-15,
                    ' y-7).
                    If (i = 41) Then
                        '描画する
                        gf.DrawImage(
                        PicT_Zak3_1_Val04.Image,
                        New Rectangle(
                        New Point(CInt(ch_Teki1_1_CRS_V2_Val0_0_0_x(i, j) - (30 / 2)),
                                  CInt(ch_Teki1_1_CRS_V2_Val0_0_0_y(i, j) - (14 / 2))),
                        New Size(30, 14)),
                        New Rectangle(New Point(0, 0), New Size(30, 14)),
                                    GraphicsUnit.Pixel)
                    End If
                    gf.Dispose()
                    myMatrix.Dispose()

                End If
            Next j
        Next i
    End Sub

#End Region


#Region "V3_Val0_0_0 Init & Set & Move & Draw =========================="

    ''' <summary>
    ''' Resets the V3 pool the same way as CRS_V2, but with 60 slots per enemy instead of 40.
    ''' </summary>
    Private Sub InitTeki1_1_V3_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 59
                ch_Teki1_1_V3_Val0_0_0_x(i, j) = (640 * 2 + 780 + 470)
                ch_Teki1_1_V3_Val0_0_0_y(i, j) = (390 - 35)
                ch_Teki1_1_V3_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_active(i, j) = 0
            Next j
            ch_Teki1_1_V3_Val0_0_0_cnt(i) = 0
        Next i
    End Sub

    ''' <summary>
    ''' Places one V3 slot, skipping slots that are still active. The start offset from the enemy
    ''' depends on which group the enemy index belongs to.
    ''' </summary>
    Private Sub PutTeki1_1_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If (ch_Teki1_1_V3_Val0_0_0_active(Kazu0, Kazu1) <> 0) Then Exit Sub

        If (m_Back_No = 1) Then

            ' Enemies 3 to 8 fire from (Px+15, Py+15). Enemies 23 to 32 fire 45 pixels further
            ' left, from (Px-30, Py+15).
            If (Kazu0 >= 3 And Kazu0 <= 8) Then
                ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0 + 0) + 15
                ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0 + 0) + 15
            End If

            If (Kazu0 >= 23 And Kazu0 <= 32) Then
                ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0 + 0) + 15 - 45
                ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0 + 0) + 15
            End If

            ' For enemy 41 the offsets reduce to x = Px - 228 - 6*Rt1_2 + 6*Rt1_5 and y = Py -
            ' 218.
            If (Kazu0 = 41) Then
                ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) =
                                        ch_Teki1_1_Px(Kazu0 + 0) - 185 - 235 - 6 * ch_Teki1_1_Rt1_2(Kazu0 + 0) +
                                        6 * ch_Teki1_1_Rt1_5(Kazu0 + 0) + 37 + 155
                ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0 + 0) - 285 + 67
            End If

            ' Enemies 42 to 45 use (Px-30, Py+30). Enemy 46 uses (Px-92, Py+106), and enemies 47
            ' to 49 use (Px-70, Py-33).
            If (Kazu0 >= 42 And Kazu0 <= 45) Then
                ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0 + 0) - 30
                ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0 + 0) + 30
            End If

            If (Kazu0 = 46) Then

                ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) =
                   ch_Teki1_1_Px(Kazu0 + 0) - 185 + 93
                ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) =
                   ch_Teki1_1_Py(Kazu0 + 0) - 135 + 241

            End If

            If (Kazu0 >= 47 And Kazu0 <= 49) Then

                ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) =
                   ch_Teki1_1_Px(Kazu0 + 0) - 204 + 134
                ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) =
                   ch_Teki1_1_Py(Kazu0 + 0) - 109 + 76

            End If

            ' For the last enemy index, the three 20-slot bands start from three staggered points.
            ' Slots 0 to 19 start at (Px+149-4*Rt1_2, Py-245+3*Rt1_10). Slots 20 to 39 start 24
            ' pixels left and 21 pixels lower. Slots 40 to 59 start a further 23 pixels left and
            ' 18 pixels lower.
            If (Kazu0 = ch_Teki1_1_MAX) Then

                If (Kazu1 >= 0 And Kazu1 <= 19) Then
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) =
                                               ch_Teki1_1_Px(Kazu0) - 204 - 308 + 365 - 4 * ch_Teki1_1_Rt1_2(Kazu0) + 296
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) =
                                               ch_Teki1_1_Py(Kazu0) - 109 - 101 - 90 + 3 * ch_Teki1_1_Rt1_10(Kazu0) + 37 + 18
                End If

                If (Kazu1 >= 20 And Kazu1 <= 39) Then
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) =
                                               ch_Teki1_1_Px(Kazu0) - 204 - 308 + 365 - 4 * ch_Teki1_1_Rt1_2(Kazu0) + 272
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) =
                                               ch_Teki1_1_Py(Kazu0) - 109 - 101 - 90 + 3 * ch_Teki1_1_Rt1_10(Kazu0) + 18 + 58
                End If

                If (Kazu1 >= 40 And Kazu1 <= 59) Then
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) =
                                               ch_Teki1_1_Px(Kazu0) - 204 - 308 + 365 - 4 * ch_Teki1_1_Rt1_2(Kazu0) + 249
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) =
                                               ch_Teki1_1_Py(Kazu0) - 109 - 101 - 90 + 3 * ch_Teki1_1_Rt1_10(Kazu0) + 18 + 58 + 18
                End If

            End If

        End If

        ' Sets a speed of 14 on each axis. The heading dr is not assigned here, so it comes from
        ' the move pattern or from whatever value the slot already holds.
        ch_Teki1_1_V3_Val0_0_0_dx(Kazu0, Kazu1) = 14
        ch_Teki1_1_V3_Val0_0_0_dy(Kazu0, Kazu1) = 14

        ch_Teki1_1_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
        ch_Teki1_1_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
        ch_Teki1_1_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
        ch_Teki1_1_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
        ch_Teki1_1_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

        ch_Teki1_1_V3_Val0_0_0_active(Kazu0, Kazu1) = 1

    End Sub

    ''' <summary>
    ''' Launches a single slot ie1 when the counter reaches 5 + 5*ie1. For example, ie1 = 2 fires at
    ''' count 15.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If (ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1) Then
            PutTeki1_1_V3_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same timing as Set_Put1_Teki1_1_V3_Val0_0_0 but launches three slots, ie1, 20+ie1
    ''' and 40+ie1, one in each band. For example, at count 5 it launches slots 0, 20 and 40.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If (ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1) Then
            PutTeki1_1_V3_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V3_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V3_Val0_0_0(Kazu0, 20 + 20 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Only the listed enemy groups use V3 bullets in stage 1. The counter launches triplets at
    ''' counts 5 through 100 and then stays quiet until it wraps at 200. Each cycle is a 20-triplet
    ''' burst followed by about 100 idle calls.
    ''' </summary>
    Private Sub SetTeki1_1_V3_Val0_0_0(ByVal Kazu0 As Integer)
        If (m_Back_No <> 1) Then Exit Sub
        If ((Kazu0 >= 3 And Kazu0 <= 8) Or
            (Kazu0 >= 23 And Kazu0 <= 32) Or
            (Kazu0 >= 41 And Kazu0 <= 49) Or
            (Kazu0 = ch_Teki1_1_MAX)) Then
            ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) += 1
            Dim i As Integer
            For i = 0 To 19
                Set_Put3_Teki1_1_V3_Val0_0_0(Kazu0, i)
            Next i
            If (ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) >= 200) Then ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) = 0
        End If
    End Sub

    ''' <summary>
    ''' Holds a fixed heading of Suuji1 degrees for phases 1 to 300, then wraps drt to 0. The timer
    ''' is not advanced here.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V3_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If (ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) <= 300) Then
            ch_Teki1_1_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * System.Math.PI / 180
        End If
        If (ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) >= 301) Then ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) = 0
    End Sub
    ''' <summary>
    ''' Points the bullet at Suuji1 degrees for phases 1 to 5, then adds Suuji2 degrees every frame
    ''' up to phase 300, curving the path. For example, with Suuji1 = 180 and Suuji2 = 2, the
    ''' heading reaches 200 degrees at phase 15. After phase 300 drt wraps to 0.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V3_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
        If (ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) <= 5) Then
            ch_Teki1_1_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * System.Math.PI / 180
        End If
        If (ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) <= 300) Then
            ch_Teki1_1_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * System.Math.PI / 180
        End If
        If (ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) >= 301) Then ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) = 0
    End Sub

#End Region

End Class
