' Advances, collides and draws two families of enemy bullets held in parallel two-dimensional
' arrays. The first index is the shooter group (0 to ch_Teki1_1_MAX) and the second is the slot (0
' to 99). Each slot has a position, a per-axis speed, a heading in radians, a frame timer and an
' active flag. The Move routines step the timer, let a pattern routine steer the heading according
' to the slot's band of twenty, move along the heading, retire slots that leave a wide area around
' the screen, and raise the player-hit flag when a bullet enters a box near the player. The MJ
' family also has Init to park every slot, Set to count frames per group and call Put on a
' schedule, and Draw to render active slots rotated to their heading.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Per-frame update for the V5 bullets. A slot is touched only while its active flag is 1, and
    ''' a slot retired in this pass is skipped from the next frame on.
    ''' </summary>
    Private Sub MoveTeki1_1_V5_Val0_0_0()

        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 99

                If ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 1 Then

                    ' Each steered group bumps its timer before calling the pattern routine, so a
                    ' freshly zeroed timer reaches the routine as 1. The starting heading depends
                    ' on the slot's band of twenty: 180, 190, 170, 200 and 160 degrees, a fan of
                    ' ±10 and ±20 around 180.
                    If m_Back_No = 1 Then
                        If Kazu0 >= 19 And Kazu0 <= 22 Then
                            ch_Teki1_1_V5_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If Kazu1 >= 0 And Kazu1 <= 19 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180, -1)
                            If Kazu1 >= 20 And Kazu1 <= 39 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 190, -1)
                            If Kazu1 >= 40 And Kazu1 <= 59 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 170, -1)
                            If Kazu1 >= 60 And Kazu1 <= ch_Teki1_1_V4_Val0_0_0_MAX Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 200, -1)
                            If Kazu1 >= 80 And Kazu1 <= 99 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 160, -1)
                        End If

                        ' Same fan as groups 19 to 22, but this group passes +1 as the last
                        ' argument where the other groups pass -1.
                        If Kazu0 >= 33 And Kazu0 <= 36 Then
                            ch_Teki1_1_V5_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If Kazu1 >= 0 And Kazu1 <= 19 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180, 1)
                            If Kazu1 >= 20 And Kazu1 <= 39 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 190, 1)
                            If Kazu1 >= 40 And Kazu1 <= 59 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 170, 1)
                            If Kazu1 >= 60 And Kazu1 <= ch_Teki1_1_V4_Val0_0_0_MAX Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 200, 1)
                            If Kazu1 >= 80 And Kazu1 <= 99 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 160, 1)
                        End If

                        If Kazu0 >= 37 And Kazu0 <= 40 Then
                            ch_Teki1_1_V5_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If Kazu1 >= 0 And Kazu1 <= 19 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180, -1)
                            If Kazu1 >= 20 And Kazu1 <= 39 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 190, -1)
                            If Kazu1 >= 40 And Kazu1 <= 59 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 170, -1)
                            If Kazu1 >= 60 And Kazu1 <= ch_Teki1_1_V4_Val0_0_0_MAX Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 200, -1)
                            If Kazu1 >= 80 And Kazu1 <= 99 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 160, -1)
                        End If

                        If Kazu0 = 41 Then
                            ch_Teki1_1_V5_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If Kazu1 >= 0 And Kazu1 <= 19 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180, -1)
                            If Kazu1 >= 20 And Kazu1 <= 39 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 190, -1)
                            If Kazu1 >= 40 And Kazu1 <= 59 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 170, -1)
                            If Kazu1 >= 60 And Kazu1 <= ch_Teki1_1_V4_Val0_0_0_MAX Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 200, -1)
                            If Kazu1 >= 80 And Kazu1 <= 99 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 160, -1)
                        End If

                        ' Group 46 uses a different pattern routine that takes only the start
                        ' heading.
                        If Kazu0 = 46 Then
                            ch_Teki1_1_V5_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If Kazu1 >= 0 And Kazu1 <= 19 Then MovePtnTeki1_1_V5_Val0_0_0_n24_25(Kazu0, Kazu1, 180)
                            If Kazu1 >= 20 And Kazu1 <= 39 Then MovePtnTeki1_1_V5_Val0_0_0_n24_25(Kazu0, Kazu1, 190)
                            If Kazu1 >= 40 And Kazu1 <= 59 Then MovePtnTeki1_1_V5_Val0_0_0_n24_25(Kazu0, Kazu1, 170)
                            If Kazu1 >= 60 And Kazu1 <= ch_Teki1_1_V4_Val0_0_0_MAX Then MovePtnTeki1_1_V5_Val0_0_0_n24_25(Kazu0, Kazu1, 200)
                            If Kazu1 >= 80 And Kazu1 <= 99 Then MovePtnTeki1_1_V5_Val0_0_0_n24_25(Kazu0, Kazu1, 160)
                        End If

                        ' A tighter fan for groups 47 to 49: 180 degrees with steps of ±8 and ±16.
                        If Kazu0 >= 47 And Kazu0 <= 49 Then
                            ch_Teki1_1_V5_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If Kazu1 >= 0 And Kazu1 <= 19 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180, -1)
                            If Kazu1 >= 20 And Kazu1 <= 39 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 188, -1)
                            If Kazu1 >= 40 And Kazu1 <= 59 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 172, -1)
                            If Kazu1 >= 60 And Kazu1 <= ch_Teki1_1_V4_Val0_0_0_MAX Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 196, -1)
                            If Kazu1 >= 80 And Kazu1 <= 99 Then MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 164, -1)
                        End If

                    End If


                    ' dx and dy scale cos and sin separately, so equal values act as one speed.
                    ' For example, a heading of pi with dx 15 moves x by -15 and y by about 0 per
                    ' frame.
                    ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_V5_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_V5_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1))

                    ' Retires bullets outside x -60..1340 or y -600..1320. It parks them at (3830,
                    ' 355) with zero speed and clears active so Put can reuse the slot.
                    If ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) <= 0 - 60 Or ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) >= 640 + 700 Or ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) <= 0 - 600 Or ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) >= 640 + 680 Then
                        ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) = 355
                        ch_Teki1_1_V5_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V5_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    ' Hit test against a 40 by 20 box at offsets +30..+70 and +20..+40 from the
                    ' player position. It also runs on a slot just parked above, at x 3830. The
                    ' flag is only raised here, and only while the player is active or not already
                    ' flagged.
                    If ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1

                                End If
                            End If
                        End If
                    End If

                End If

            Next Kazu1
        Next Kazu0

    End Sub

    ''' <summary>
    ''' Draws active V5 bullets of groups 19-22, 33-40, 41 and 46-49 onto CanvasWork. Each is a
    ''' sprite centered on its position and rotated to its heading.
    ''' </summary>
    Private Sub DrawTeki1_1_V5_Val0_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 1 Then

            For Kazu0 As Integer = 19 To 22
                For Kazu1 As Integer = 0 To 99
                    If ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        ' Rotation is 180 plus the heading in degrees, rounded by CInt to whole
                        ' degrees, about the bullet's own position; a heading of pi gives 360,
                        ' which draws the sprite unrotated. With Option Strict Off the Double
                        ' coordinates are implicitly converted to Integer for Point.
                        Dim myMatrix1 As New Drawing2D.Matrix
                        myMatrix1.RotateAt(CInt(180 + ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1)))
                        Dim g As Graphics
                        ' A fresh Graphics and matrix per bullet are both disposed after drawing,
                        ' so one bullet's transform never carries over to the next.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix1

                        If Kazu0 >= 19 And Kazu0 <= 22 Then
                            ' The destination offsets are half the sprite size (23 and 5 for 46 by
                            ' 10), so the rotation pivot lands on the sprite's center.
                            g.DrawImage(PicT_Zak1_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) - 23, ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) - 5), New Size(46, 10)), New Rectangle(New Point(0, 0), New Size(46, 10)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix1.Dispose()

                    End If

                Next Kazu1
            Next Kazu0

            For Kazu0 As Integer = 33 To 40
                For Kazu1 As Integer = 0 To 99
                    If ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim myMatrix1 As New Drawing2D.Matrix
                        myMatrix1.RotateAt(CInt(180 + ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix1
                        If Kazu0 >= 33 And Kazu0 <= 40 Then
                            g.DrawImage(PicZak6_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) - 8, ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) - 8), New Size(16, 16)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix1.Dispose()

                    End If

                Next Kazu1
            Next Kazu0

            For Kazu0 As Integer = 41 To 41
                For Kazu1 As Integer = 0 To 99
                    If ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim myMatrix1 As New Drawing2D.Matrix
                        myMatrix1.RotateAt(CInt(180 + ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix1
                        If Kazu0 = 41 Then
                            g.DrawImage(PicT_Zak3_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) - 28, ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) - 9), New Size(ch_Teki1_1_MAX, 18)), New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 18)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix1.Dispose()
                    End If
                Next Kazu1
            Next Kazu0

            '------------------------------------------------------------------------------------
            For Kazu0 As Integer = 46 To 49
                For Kazu1 As Integer = 0 To 99
                    If ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim myMatrix1 As New Drawing2D.Matrix
                        myMatrix1.RotateAt(CInt(180 + ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix1
                        If Kazu0 = 46 Then
                            ' The group 46 sprite is 62 by 26, offset by half its size to center
                            ' it on the position.
                            g.DrawImage(PicBOSS1_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) - 31, ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) - 13), New Size(62, 26)), New Rectangle(New Point(0, 0), New Size(62, 26)), GraphicsUnit.Pixel)
                        End If
                        If Kazu0 >= 47 And Kazu0 <= 49 Then
                            g.DrawImage(PicZak1_Robo00_Val02.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) - 23, ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) - 6), New Size(46, 12)), New Rectangle(New Point(0, 0), New Size(46, 12)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix1.Dispose()
                    End If
                Next Kazu1
            Next Kazu0

        End If

    End Sub

    ''' <summary>
    ''' Parks every MJ slot at (3830, 355), zeroes its speed, heading and timers, clears active, and
    ''' zeroes each group's volley counter. The Set schedule's counts start from the 0 written here.
    ''' </summary>
    Private Sub InitTeki1_1_MJ_V5_Val0_0_0()

        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 99
                ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, Kazu1) = 355
                ch_Teki1_1_MJ_V5_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next Kazu1
            ch_Teki1_1_MJ_V5_Val0_0_0_cnt(Kazu0) = 0
        Next Kazu0

    End Sub

    ''' <summary>
    ''' Spawns one MJ bullet into slot Kazu1 of group Kazu0, but only if that slot is free. A slot
    ''' still in flight is left alone, so a volley can come out short.
    ''' </summary>
    Private Sub PutTeki1_1_MJ_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_MJ_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                ' And binds tighter than Or, so this reads as groups 47 to 49, or the group equal
                ' to ch_Teki1_1_MAX.
                If Kazu0 >= 47 And Kazu0 <= 49 Or Kazu0 = ch_Teki1_1_MAX Then
                    ' The spawn point is 234 right of and 109 above the shooter's position (-204 +
                    ' 438 = 234). The heading constant equals 320 degrees in radians, matching the
                    ' 320 start used by the steering pattern.
                    ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 204 + 438
                    ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 109
                    ch_Teki1_1_MJ_V5_Val0_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_MJ_V5_Val0_0_0_dy(Kazu0, Kazu1) = 15
                    ch_Teki1_1_MJ_V5_Val0_0_0_dr(Kazu0, Kazu1) = 5.585053606381854
                End If
            End If
            ' These resets and the activation run for any group, so a group outside the test above
            ' starts with whatever position and speed the slot already held.
            ch_Teki1_1_MJ_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V5_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Fires slot ie1 alone when the group's counter equals 5 + 5 * ie1; for example, ie1 3 fires
    ''' at count 20.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_MJ_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_MJ_V5_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_V5_Val0_0_0(Kazu0, ie1)
        End If

    End Sub

    ''' <summary>
    ''' On the same count schedule, fires slot ie1 in each of the five bands of twenty, giving a
    ''' five-bullet fan per shot.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_MJ_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_MJ_V5_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_V5_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_MJ_V5_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_MJ_V5_Val0_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_MJ_V5_Val0_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_MJ_V5_Val0_0_0(Kazu0, 80 + ie1)
        End If

    End Sub

    ''' <summary>
    ''' Per-frame volley scheduler for one shooter group. The counter rises by one per call, and
    ''' slots 0 to 19 fire at counts 5, 10, ... 100.
    ''' </summary>
    Private Sub SetTeki1_1_MJ_V5_Val0_0_0(ByVal Kazu0 As Integer)

        If m_Back_No = 1 Then
            If Kazu0 >= 47 And Kazu0 <= 49 Or Kazu0 = ch_Teki1_1_MAX Then
                ' Incrementing first means the first volley comes on the fifth call after a reset.
                ch_Teki1_1_MJ_V5_Val0_0_0_cnt(Kazu0) += 1
                For Kazu1 As Integer = 0 To 19
                    Set_Put3_Teki1_1_MJ_V5_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
                ' Wrapping at 200 gives a 200-call cycle: twenty volleys over counts 5 to 100,
                ' then 100 quiet calls. The highest firing count is 100, for ie1 19.
                If ch_Teki1_1_MJ_V5_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_MJ_V5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Holds the heading at a fixed Suuji1 degrees for timer values 1 to 300. At 301 the timer goes
    ''' back to 0, so the caller's next increment restarts the cycle.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_V5_Val0_0_0_n28_32(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)

        If ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_V5_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If

        If ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub

    ''' <summary>
    ''' Three-phase steering driven by the slot's timer: the heading is set to Suuji1 degrees for
    ''' timer 1-3, turned by Suuji2 degrees per frame for 4-23, then by Suuji3 per frame for 24-400.
    ''' At 401 the timer resets and the absolute heading is set again on the next frame. With 320,
    ''' -6 and -1, twenty frames of -6 bring 320 down to 200, then it keeps turning one degree per
    ''' frame.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_V5_Val0_0_0_n56_p2(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer, ByVal Suuji3 As Integer)

        If ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_MJ_V5_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If

        If ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_MJ_V5_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If

        If ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_MJ_V5_Val0_0_0_dr(ie0, ie1) += Suuji3 * Math.PI / 180
        End If

        If ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub

    ''' <summary>
    ''' Two-phase version: the heading is fixed at Suuji1 for timer 1-5, then turned by Suuji2
    ''' degrees per frame for 6-300, resetting at 301.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_V5_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)

        If ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_MJ_V5_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If

        If ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_V5_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If

        If ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub

    ''' <summary>
    ''' Per-frame update for MJ bullets, with the same movement, retirement bounds and hit box as
    ''' the V5 update.
    ''' </summary>
    Private Sub MoveTeki1_1_MJ_V5_Val0_0_0()

        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 99

                If ch_Teki1_1_MJ_V5_Val0_0_0_active(Kazu0, Kazu1) = 1 Then

                    If m_Back_No = 1 Then
                        ' Start headings by band are 320, 328, 312, 336 and 304 degrees, a fan of
                        ' ±8 and ±16 around 320. Each then turns -6 and later -1 degrees per frame
                        ' through n56_p2.
                        If Kazu0 >= 47 And Kazu0 <= 49 Or Kazu0 = ch_Teki1_1_MAX Then
                            ch_Teki1_1_MJ_V5_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If Kazu1 >= 0 And Kazu1 <= 19 Then MovePtnTeki1_1_MJ_V5_Val0_0_0_n56_p2(Kazu0, Kazu1, 320, -6, -1)
                            If Kazu1 >= 20 And Kazu1 <= 39 Then MovePtnTeki1_1_MJ_V5_Val0_0_0_n56_p2(Kazu0, Kazu1, 328, -6, -1)
                            If Kazu1 >= 40 And Kazu1 <= 59 Then MovePtnTeki1_1_MJ_V5_Val0_0_0_n56_p2(Kazu0, Kazu1, 312, -6, -1)
                            If Kazu1 >= 60 And Kazu1 <= ch_Teki1_1_V4_Val0_0_0_MAX Then MovePtnTeki1_1_MJ_V5_Val0_0_0_n56_p2(Kazu0, Kazu1, 336, -6, -1)
                            If Kazu1 >= 80 And Kazu1 <= 99 Then MovePtnTeki1_1_MJ_V5_Val0_0_0_n56_p2(Kazu0, Kazu1, 304, -6, -1)
                        End If
                    End If

                    ' At a heading of 320 degrees with speed 15, the bullet moves about +11.5 in x
                    ' and -9.6 in y per frame.
                    ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_MJ_V5_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_MJ_V5_Val0_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_MJ_V5_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_MJ_V5_Val0_0_0_dr(Kazu0, Kazu1))

                    If ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, Kazu1) <= 0 - 60 Or ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, Kazu1) >= 640 + 700 Or ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, Kazu1) <= 0 - 600 Or ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, Kazu1) >= 640 + 680 Then
                        ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, Kazu1) = 355
                        ch_Teki1_1_MJ_V5_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_MJ_V5_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_MJ_V5_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    ' MJ bullets set the same player-hit flag as the V5 bullets, under the same
                    ' conditions.
                    If ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1

                                End If
                            End If
                        End If
                    End If

                End If

            Next Kazu1
        Next Kazu0

    End Sub

    ''' <summary>
    ''' Draws active MJ bullets for groups 47 to 49 with a 48 by 16 sprite and for the
    ''' ch_Teki1_1_MAX group with a 54 by 20 sprite. Both are centered and rotated to 180 plus the
    ''' heading.
    ''' </summary>
    Private Sub DrawTeki1_1_MJ_V5_Val0_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 1 Then

            For Kazu0 As Integer = 47 To 49

                For Kazu1 As Integer = 0 To 99
                    If ch_Teki1_1_MJ_V5_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim myMatrix1 As New Drawing2D.Matrix
                        myMatrix1.RotateAt(CInt(180 + ch_Teki1_1_MJ_V5_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, Kazu1)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix1

                        If Kazu0 >= 47 And Kazu0 <= 49 Then
                            g.DrawImage(PicZak1_Robo00_Val04.Image, New Rectangle(New Point(ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, Kazu1) - 24, ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, Kazu1) - 8), New Size(48, 16)), New Rectangle(New Point(0, 0), New Size(48, 16)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix1.Dispose()

                    End If

                Next Kazu1

            Next Kazu0

            ' This loop covers only the ch_Teki1_1_MAX group. Its larger sprite is offset by 27
            ' and 10 to center it.
            For Kazu0 As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For Kazu1 As Integer = 0 To 99
                    If ch_Teki1_1_MJ_V5_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim myMatrix1 As New Drawing2D.Matrix
                        myMatrix1.RotateAt(CInt(180 + ch_Teki1_1_MJ_V5_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, Kazu1)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix1
                        g.DrawImage(PicZak1_Robo00_Val05.Image, New Rectangle(New Point(ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, Kazu1) - 27, ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, Kazu1) - 10), New Size(54, 20)), New Rectangle(New Point(0, 0), New Size(54, 20)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix1.Dispose()
                    End If
                Next Kazu1
            Next Kazu0

        End If

    End Sub

End Class
