' Drives two sets of enemy bullets, Val0 and Val1, stored in parallel two-dimensional arrays
' indexed by shooter number and by one of 60 bullet slots, split into three bands of 20. For Val1,
' the init routine parks every slot. The set routine counts calls per shooter and spawns one
' bullet in each band on every fifth call. The put routine places each bullet relative to its
' shooter and gives it speed 14. Each frame the move routines advance a per-bullet drt timer,
' steer the heading through the n56 helpers, step the position along that heading, deactivate
' bullets that leave the area and set ch_Jiki1_1_BonBon on contact. Steering, spawning and drawing
' only happen when m_Back_No is 1.
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic.FileIO
Imports System.Runtime.InteropServices.Marshal

Partial Public Class Form1

    Inherits System.Windows.Forms.Form

#Region " ãtŽY–â—p"

#End Region

    ''' <summary>
    ''' Advances every active Val0 bullet by one frame. For each shooter and slot it raises the drt
    ''' timer and passes the Val0 n56 helper a base angle in degrees and a turn step. The base angle
    ''' depends on the band (slots 0–19 get 180, 20–39 get 188, 40–59 get 172) and the step depends
    ''' on the shooter. It then moves, bounds-checks and hit-tests the bullet.
    ''' </summary>
    Private Sub MoveTeki1_1_V3_Val0_0_0()

        Dim i0 As Integer
        Dim i1 As Integer

        For i0 = 0 To ch_Teki1_1_MAX
            For i1 = 0 To 20 * 3 - 1

                ' Inactive slots are skipped entirely, so they get no movement and no hit test.
                If ch_Teki1_1_V3_Val0_0_0_active(i0, i1) = 1 Then
                    If m_Back_No = 1 Then
                        ' Shooters 3–5 and the odd indices 23–31 pass a turn step of +1, while the
                        ' next group (6–8 and the even indices 24–32) passes -1, so the two groups
                        ' get opposite signs.
                        If (i0 >= 3 And i0 <= 5) Or i0 = 23 Or i0 = 25 Or i0 = 27 Or i0 = 29 Or i0 = 31 Then
                            ' drt is raised before the helper call, so after drt has been reset to
                            ' 0 the helper next sees it at 1.
                            ch_Teki1_1_V3_Val0_0_0_drt(i0, i1) += 1
                            If i1 >= 0 And i1 <= 19 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 180, 1)
                            If i1 >= 20 And i1 <= 39 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 188, 1)
                            If i1 >= 40 And i1 <= 59 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 172, 1)
                        End If
                        If (i0 >= 6 And i0 <= 8) Or i0 = 24 Or i0 = 26 Or i0 = 28 Or i0 = 30 Or i0 = 32 Then
                            ch_Teki1_1_V3_Val0_0_0_drt(i0, i1) += 1
                            If i1 >= 0 And i1 <= 19 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 180, -1)
                            If i1 >= 20 And i1 <= 39 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 188, -1)
                            If i1 >= 40 And i1 <= 59 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 172, -1)
                        End If
                        If i0 = 41 Then
                            ch_Teki1_1_V3_Val0_0_0_drt(i0, i1) += 1
                            If i1 >= 0 And i1 <= 19 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 180, 1)
                            If i1 >= 20 And i1 <= 39 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 188, 1)
                            If i1 >= 40 And i1 <= 59 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 172, 1)
                        End If
                        ' Shooters 42 and 43 pass -1; 41, 44–45 and 47–49 pass +1; shooter 46
                        ' passes -2.
                        If i0 = 42 Or i0 = 43 Then
                            ch_Teki1_1_V3_Val0_0_0_drt(i0, i1) += 1
                            If i1 >= 0 And i1 <= 19 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 180, -1)
                            If i1 >= 20 And i1 <= 39 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 188, -1)
                            If i1 >= 40 And i1 <= 59 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 172, -1)
                        End If
                        If i0 = 44 Or i0 = 45 Then
                            ch_Teki1_1_V3_Val0_0_0_drt(i0, i1) += 1
                            If i1 >= 0 And i1 <= 19 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 180, 1)
                            If i1 >= 20 And i1 <= 39 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 188, 1)
                            If i1 >= 40 And i1 <= 59 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 172, 1)
                        End If
                        If i0 = 46 Then
                            ch_Teki1_1_V3_Val0_0_0_drt(i0, i1) += 1
                            If i1 >= 0 And i1 <= 19 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 180, -2)
                            If i1 >= 20 And i1 <= 39 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 188, -2)
                            If i1 >= 40 And i1 <= 59 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 172, -2)
                        End If
                        If i0 >= 47 And i0 <= 49 Then
                            ch_Teki1_1_V3_Val0_0_0_drt(i0, i1) += 1
                            If i1 >= 0 And i1 <= 19 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 180, 1)
                            If i1 >= 20 And i1 <= 39 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 188, 1)
                            If i1 >= 40 And i1 <= 59 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 172, 1)
                        End If
                        ' For shooter ch_Teki1_1_MAX all three bands share base angle 180 with
                        ' step +1, so the band makes no difference to its heading.
                        If i0 = ch_Teki1_1_MAX Then
                            ch_Teki1_1_V3_Val0_0_0_drt(i0, i1) += 1
                            If i1 >= 0 And i1 <= 19 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 180, 1)
                            If i1 >= 20 And i1 <= 39 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 180, 1)
                            If i1 >= 40 And i1 <= 59 Then MovePtnTeki1_1_V3_Val0_0_0_n56(i0, i1, 180, 1)
                        End If
                    End If
                    ' Position moves along heading dr in radians, scaled by dx horizontally and dy
                    ' vertically; with dx = dy = 14 and dr = π, x drops by 14 and y is unchanged.
                    ' This step runs even when m_Back_No is not 1; only the steering above is
                    ' skipped then.
                    ch_Teki1_1_V3_Val0_0_0_x(i0, i1) += ch_Teki1_1_V3_Val0_0_0_dx(i0, i1) * Math.Cos(ch_Teki1_1_V3_Val0_0_0_dr(i0, i1))
                    ch_Teki1_1_V3_Val0_0_0_y(i0, i1) += ch_Teki1_1_V3_Val0_0_0_dy(i0, i1) * Math.Sin(ch_Teki1_1_V3_Val0_0_0_dr(i0, i1))

                    ' A bullet outside x -60..1340 or y -200..740 is set back to (3830, 355) with
                    ' zero speed and marked inactive.
                    If ch_Teki1_1_V3_Val0_0_0_x(i0, i1) <= -60 Or ch_Teki1_1_V3_Val0_0_0_x(i0, i1) >= 1340 Or ch_Teki1_1_V3_Val0_0_0_y(i0, i1) <= -200 Or ch_Teki1_1_V3_Val0_0_0_y(i0, i1) >= 740 Then
                        ch_Teki1_1_V3_Val0_0_0_x(i0, i1) = 3830
                        ch_Teki1_1_V3_Val0_0_0_y(i0, i1) = 355
                        ch_Teki1_1_V3_Val0_0_0_dx(i0, i1) = 0
                        ch_Teki1_1_V3_Val0_0_0_dy(i0, i1) = 0
                        ch_Teki1_1_V3_Val0_0_0_active(i0, i1) = 0
                    End If

                    ' ””
                    If ch_Teki1_1_V3_Val0_0_0_x(i0, i1) > 0 Then
                        ' Only bullets with positive x reach this test. It sets ch_Jiki1_1_BonBon
                        ' to 1 when the bullet lies within x from ch_Jiki1_1_Px+30 to +70 and y
                        ' from ch_Jiki1_1_Py+20 to +40, a 40 by 20 box, provided ch_Jiki1_1_Active
                        ' is 1 or BonBon is still 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V3_Val0_0_0_x(i0, i1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V3_Val0_0_0_x(i0, i1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_V3_Val0_0_0_y(i0, i1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V3_Val0_0_0_y(i0, i1) <= ch_Jiki1_1_Py + 40 Then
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
    ''' Draws each active Val0 bullet onto CanvasWork, only when m_Back_No is 1. Shooters are walked
    ''' in four ranges (3–8, 23–32, 41–49 and ch_Teki1_1_MAX alone), and active bullets of any other
    ''' shooter index are not drawn. Each bullet gets its own Graphics whose transform rotates about
    ''' that bullet's position, so one bullet's rotation never carries over to the next.
    ''' </summary>
    Private Sub DrawTeki1_1_V3_Val0_0_0(ByVal CanvasWork As Bitmap)

        Dim g As Graphics
        Dim i0 As Integer
        Dim i1 As Integer
        Dim mtx1 As System.Drawing.Drawing2D.Matrix
        Dim mtx2 As System.Drawing.Drawing2D.Matrix
        Dim mtx3 As System.Drawing.Drawing2D.Matrix
        Dim mtx4 As System.Drawing.Drawing2D.Matrix

        If m_Back_No = 1 Then

            For i0 = 3 To 8
                For i1 = 0 To 20 * 3 - 1

                    If ch_Teki1_1_V3_Val0_0_0_active(i0, i1) = 1 Then

                        mtx1 = New System.Drawing.Drawing2D.Matrix()
                        ' The angle is 180 degrees plus the heading converted from radians,
                        ' rounded to whole degrees by CInt, so a bullet heading at dr = 0 is drawn
                        ' turned by 180°. Rotating about the bullet's own point changes only its
                        ' orientation, not where it appears.
                        mtx1.RotateAt(CInt(180 + ch_Teki1_1_V3_Val0_0_0_dr(i0, i1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V3_Val0_0_0_x(i0, i1)), CInt(ch_Teki1_1_V3_Val0_0_0_y(i0, i1))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx1
                        If i0 >= 3 And i0 <= 8 Then
                            ' Destination and source rectangles are the same size, so the sprite
                            ' is drawn unscaled. It is offset by half its width and height so it
                            ' centres on the bullet; here 16 by 16 shifted by 8.
                            g.DrawImage(PicZak2_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V3_Val0_0_0_x(i0, i1) - 8), CInt(ch_Teki1_1_V3_Val0_0_0_y(i0, i1) - 8)), New Size(16, 16)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        End If
                        ' Both objects are disposed here because a new Graphics and Matrix pair is
                        ' created for every bullet drawn.
                        g.Dispose()
                        mtx1.Dispose()

                    End If

                Next
            Next

            For i0 = 23 To 32
                For i1 = 0 To 20 * 3 - 1

                    If ch_Teki1_1_V3_Val0_0_0_active(i0, i1) = 1 Then

                        mtx2 = New System.Drawing.Drawing2D.Matrix()
                        mtx2.RotateAt(CInt(180 + ch_Teki1_1_V3_Val0_0_0_dr(i0, i1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V3_Val0_0_0_x(i0, i1)), CInt(ch_Teki1_1_V3_Val0_0_0_y(i0, i1))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx2
                        ' Shooters 23–28 and 29–32 use different 20 by 20 images.
                        If i0 >= 23 And i0 <= 28 Then
                            g.DrawImage(PicZak5_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V3_Val0_0_0_x(i0, i1) - 10), CInt(ch_Teki1_1_V3_Val0_0_0_y(i0, i1) - 10)), New Size(20, 20)), New Rectangle(New Point(0, 0), New Size(20, 20)), GraphicsUnit.Pixel)
                        End If
                        If i0 >= 29 And i0 <= 32 Then
                            g.DrawImage(PicZak5_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V3_Val0_0_0_x(i0, i1) - 10), CInt(ch_Teki1_1_V3_Val0_0_0_y(i0, i1) - 10)), New Size(20, 20)), New Rectangle(New Point(0, 0), New Size(20, 20)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mtx2.Dispose()

                    End If

                Next
            Next

            For i0 = 41 To 49
                For i1 = 0 To 20 * 3 - 1

                    If ch_Teki1_1_V3_Val0_0_0_active(i0, i1) = 1 Then

                        mtx3 = New System.Drawing.Drawing2D.Matrix()
                        mtx3.RotateAt(CInt(180 + ch_Teki1_1_V3_Val0_0_0_dr(i0, i1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V3_Val0_0_0_x(i0, i1)), CInt(ch_Teki1_1_V3_Val0_0_0_y(i0, i1))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx3
                        ' Each shooter group here has its own sprite size and centring offset; for
                        ' example, 41 draws 58 by 20 offset by (29, 10) and 46 draws 56 by 24
                        ' offset by (28, 12).
                        If i0 = 41 Then
                            g.DrawImage(PicT_Zak3_1_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V3_Val0_0_0_x(i0, i1) - 29), CInt(ch_Teki1_1_V3_Val0_0_0_y(i0, i1) - 10)), New Size(58, 20)), New Rectangle(New Point(0, 0), New Size(58, 20)), GraphicsUnit.Pixel)
                        End If
                        If i0 >= 42 And i0 <= 45 Then
                            g.DrawImage(PicZak7_p1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V3_Val0_0_0_x(i0, i1) - 22), CInt(ch_Teki1_1_V3_Val0_0_0_y(i0, i1) - 12)), New Size(44, 24)), New Rectangle(New Point(0, 0), New Size(44, 24)), GraphicsUnit.Pixel)
                        End If
                        If i0 = 46 Then
                            g.DrawImage(PicBOSS1_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V3_Val0_0_0_x(i0, i1) - 28), CInt(ch_Teki1_1_V3_Val0_0_0_y(i0, i1) - 12)), New Size(28 * 2, 24)), New Rectangle(New Point(0, 0), New Size(28 * 2, 24)), GraphicsUnit.Pixel)
                        End If
                        If i0 >= 47 And i0 <= 49 Then
                            g.DrawImage(PicZak1_Robo00_Val03.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V3_Val0_0_0_x(i0, i1) - 21), CInt(ch_Teki1_1_V3_Val0_0_0_y(i0, i1) - 6)), New Size(21 * 2, 6 * 2)), New Rectangle(New Point(0, 0), New Size(21 * 2, 6 * 2)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mtx3.Dispose()

                    End If

                Next
            Next

            ' This single-pass loop draws shooter ch_Teki1_1_MAX after the other ranges, so its 52
            ' by 20 sprites land on top of them.
            For i0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For i1 = 0 To 20 * 3 - 1

                    If ch_Teki1_1_V3_Val0_0_0_active(i0, i1) = 1 Then

                        mtx4 = New System.Drawing.Drawing2D.Matrix()
                        mtx4.RotateAt(CInt(180 + ch_Teki1_1_V3_Val0_0_0_dr(i0, i1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V3_Val0_0_0_x(i0, i1)), CInt(ch_Teki1_1_V3_Val0_0_0_y(i0, i1))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx4
                        g.DrawImage(PicFbs0_1_Val03.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V3_Val0_0_0_x(i0, i1) - 26), CInt(ch_Teki1_1_V3_Val0_0_0_y(i0, i1) - 10)), New Size(26 * 2, 10 * 2)), New Rectangle(New Point(0, 0), New Size(26 * 2, 10 * 2)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx4.Dispose()

                    End If

                Next
            Next

        End If

    End Sub

    ''' <summary>
    ''' Resets every Val1 slot of every shooter: parked at (3830, 355), with zero speed, heading,
    ''' timers and flags, and inactive. It also zeroes each shooter's spawn counter, which lines the
    ''' first volley up with the fifth call of the set routine.
    ''' </summary>
    Private Sub InitTeki1_1_V3_Val1_0_0()

        Dim i0 As Integer
        Dim i1 As Integer

        For i0 = 0 To ch_Teki1_1_MAX
            For i1 = 0 To 20 * 3 - 1

                ch_Teki1_1_V3_Val1_0_0_x(i0, i1) = 3830
                ch_Teki1_1_V3_Val1_0_0_y(i0, i1) = 355
                ch_Teki1_1_V3_Val1_0_0_dx(i0, i1) = 0
                ch_Teki1_1_V3_Val1_0_0_dy(i0, i1) = 0
                ch_Teki1_1_V3_Val1_0_0_dr(i0, i1) = 0
                ch_Teki1_1_V3_Val1_0_0_drt(i0, i1) = 0
                ch_Teki1_1_V3_Val1_0_0_acnt(i0, i1) = 0
                ch_Teki1_1_V3_Val1_0_0_stf(i0, i1) = 0
                ch_Teki1_1_V3_Val1_0_0_bonbon(i0, i1) = 0
                ch_Teki1_1_V3_Val1_0_0_bonbon_cnt(i0, i1) = 0
                ch_Teki1_1_V3_Val1_0_0_active(i0, i1) = 0

            Next
            ch_Teki1_1_V3_Val1_0_0_cnt(i0) = 0
        Next

    End Sub

    ''' <summary>
    ''' Spawns the Val1 bullet in slot Kazu1 of shooter Kazu0, but only if that slot is inactive. An
    ''' active slot is left untouched, so a volley never restarts a bullet that is still in flight.
    ''' The start point is an offset from the shooter's ch_Teki1_1_Px/Py, and shooters 46 and
    ''' ch_Teki1_1_MAX use a different offset for each band of 20 slots.
    ''' </summary>
    Private Sub PutTeki1_1_V3_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_V3_Val1_0_0_active(Kazu0, Kazu1) = 0 Then

            ' For shooter indices outside the listed ranges, or for any index when m_Back_No is
            ' not 1, no start point is written and the slot keeps its existing x and y.
            If m_Back_No = 1 Then
                If Kazu0 >= 3 And Kazu0 <= 8 Then
                    ch_Teki1_1_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                    ch_Teki1_1_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                End If
                If Kazu0 >= 23 And Kazu0 <= 32 Then
                    ' Shooters 23–32 start 45 pixels further left than shooters 3–8.
                    ch_Teki1_1_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 45
                    ch_Teki1_1_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                End If
                If Kazu0 = 41 Then
                    ' Shooter 41's start also shifts by 6 per unit of ch_Teki1_1_Rt1_3 and Rt1_6,
                    ' with opposite signs. The constants fold to x = Px - 228 - 6·Rt1_3 + 6·Rt1_6
                    ' and y = Py + 248.
                    ch_Teki1_1_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 - 235 - 6 * ch_Teki1_1_Rt1_3(Kazu0) + 6 * ch_Teki1_1_Rt1_6(Kazu0) + 192
                    ch_Teki1_1_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 285 + 300 + 233
                End If
                If Kazu0 = 46 Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' For shooter 46 the three bands start at x offsets 57, 83 and 105 and y
                        ' offsets -41, -58 and -81 from Px/Py.
                        ch_Teki1_1_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 + 242
                        ch_Teki1_1_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 135 + 94
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 + 268
                        ch_Teki1_1_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 135 + 77
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 + 290
                        ch_Teki1_1_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 135 + 54
                    End If
                End If
                If Kazu0 = ch_Teki1_1_MAX Then
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' For ch_Teki1_1_MAX the bands start at Px + 6·Rt1_3 plus 137, 172 or 209,
                        ' and at Py - 3·Rt1_10 plus 268, 294 or 323.
                        ch_Teki1_1_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 204 - 32 + 6 * ch_Teki1_1_Rt1_3(Kazu0) + 373
                        ch_Teki1_1_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 109 + 206 - 3 * ch_Teki1_1_Rt1_10(Kazu0) + 171
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 204 - 32 + 6 * ch_Teki1_1_Rt1_3(Kazu0) + 408
                        ch_Teki1_1_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 109 + 206 - 3 * ch_Teki1_1_Rt1_10(Kazu0) + 197
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 59 Then
                        ch_Teki1_1_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 204 - 32 + 6 * ch_Teki1_1_Rt1_3(Kazu0) + 445
                        ch_Teki1_1_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 109 + 206 - 3 * ch_Teki1_1_Rt1_10(Kazu0) + 226
                    End If
                End If
            End If

            ' Speed is 14 on both axes, and drt restarts at 0 so steering begins from its first
            ' phase. dr is not reset here, so the heading carries over from the slot's previous
            ' value until a helper overwrites it.
            ch_Teki1_1_V3_Val1_0_0_dx(Kazu0, Kazu1) = 7 * 2
            ch_Teki1_1_V3_Val1_0_0_dy(Kazu0, Kazu1) = 7 * 2
            ch_Teki1_1_V3_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V3_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val1_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

    ''' <summary>
    ''' Spawns a single bullet in slot ie1 when the shooter's counter equals 5 + 5·ie1, so ie1 = 0
    ''' fires at 5 and ie1 = 19 at 100.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_V3_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_V3_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then

            PutTeki1_1_V3_Val1_0_0(Kazu0, ie1)

        End If

    End Sub

    ''' <summary>
    ''' Works like the single version but fires one bullet in each band at once: slots ie1, 20+ie1
    ''' and 40+ie1. For example, counter 35 matches ie1 = 6 and spawns slots 6, 26 and 46.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_V3_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_V3_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then

            PutTeki1_1_V3_Val1_0_0(Kazu0, ie1)
            PutTeki1_1_V3_Val1_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V3_Val1_0_0(Kazu0, 40 + ie1)

        End If

    End Sub

    ''' <summary>
    ''' Runs once per call for one shooter, and only for the listed shooter indices when m_Back_No
    ''' is 1. It advances that shooter's counter and tries all 20 triple spawns, of which at most
    ''' one can match the counter value.
    ''' </summary>
    Private Sub SetTeki1_1_V3_Val1_0_0(ByVal Kazu0 As Integer)

        Dim i0 As Integer

        If (m_Back_No = 1) And _
           (Kazu0 >= 3 And Kazu0 <= 8 Or _
            Kazu0 >= 23 And Kazu0 <= 32 Or _
            Kazu0 = 41 Or _
            Kazu0 = 46 Or _
            Kazu0 = ch_Teki1_1_MAX _
            ) Then


            ' Counting before the check means the first call after init makes cnt 1, so the first
            ' volley comes on the fifth call.
            ch_Teki1_1_V3_Val1_0_0_cnt(Kazu0) += 1

            For i0 = 0 To 19

                Set_Put3_Teki1_1_V3_Val1_0_0(Kazu0, i0)

            Next

            ' The counter wraps at 200. Volleys land on counts 5, 10, … 100 (20 volleys, 60
            ' bullets), and counts 101–200 fire nothing, giving a 200-call cycle of which half is
            ' quiet.
            If ch_Teki1_1_V3_Val1_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V3_Val1_0_0_cnt(Kazu0) = 0

        End If

    End Sub

    ''' <summary>
    ''' Holds a Val1 bullet on a fixed heading of Suuji1 degrees, converted to radians, while drt is
    ''' 1–300. Once drt passes 300 it drops back to 0, so the cycle repeats if the caller keeps
    ''' raising drt; at drt 0 nothing is written.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V3_Val1_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)

        If ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_V3_Val1_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180

        If ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) = 0

    End Sub

    ''' <summary>
    ''' Steers a Val1 bullet by its drt timer. For drt 1–5 the heading is pinned to Suuji1 degrees,
    ''' from 6 to 300 it turns by Suuji2 degrees per call, and past 300 drt resets to 0 so the next
    ''' call starts again from Suuji1. With Suuji1 = 180 and Suuji2 = -1, ticks 1–5 point at 180°,
    ''' tick 6 at 179° and tick 300 at -115°.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V3_Val1_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)

        If ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) <= 5 Then ch_Teki1_1_V3_Val1_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        If ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_V3_Val1_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180

        If ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) = 0

    End Sub

    ''' <summary>
    ''' Per-frame update of all active Val1 bullets. It follows the same move, bounds and hit steps
    ''' as the Val0 update, but with its own steering rules and a taller area.
    ''' </summary>
    Private Sub MoveTeki1_1_V3_Val1_0_0()
        Dim i0 As Integer
        Dim i1 As Integer

        For i0 = 0 To ch_Teki1_1_MAX
            For i1 = 0 To 20 * 3 - 1

                If ch_Teki1_1_V3_Val1_0_0_active(i0, i1) = 1 Then
                    If m_Back_No = 1 Then
                        ' Only shooters 41, 46 and ch_Teki1_1_MAX steer here. Shooter 41 uses band
                        ' base angles 180, 188 and 172 turning -1, shooter 46 turns +1 from 180,
                        ' and ch_Teki1_1_MAX turns -1 from 180. Bullets of shooters 3–8 and 23–32
                        ' get no steering, so their drt stays 0 and they keep whatever dr the slot
                        ' already holds.
                        If i0 = 41 Then
                            ch_Teki1_1_V3_Val1_0_0_drt(i0, i1) += 1
                            If i1 >= 0 And i1 <= 19 Then MovePtnTeki1_1_V3_Val1_0_0_n56(i0, i1, 180, -1)
                            If i1 >= 20 And i1 <= 39 Then MovePtnTeki1_1_V3_Val1_0_0_n56(i0, i1, 188, -1)
                            If i1 >= 40 And i1 <= 59 Then MovePtnTeki1_1_V3_Val1_0_0_n56(i0, i1, 172, -1)
                        End If
                        If i0 = 46 Then
                            ch_Teki1_1_V3_Val1_0_0_drt(i0, i1) += 1
                            If i1 >= 0 And i1 <= 19 Then MovePtnTeki1_1_V3_Val1_0_0_n56(i0, i1, 180, 1)
                            If i1 >= 20 And i1 <= 39 Then MovePtnTeki1_1_V3_Val1_0_0_n56(i0, i1, 180, 1)
                            If i1 >= 40 And i1 <= 59 Then MovePtnTeki1_1_V3_Val1_0_0_n56(i0, i1, 180, 1)
                        End If
                        If i0 = ch_Teki1_1_MAX Then
                            ch_Teki1_1_V3_Val1_0_0_drt(i0, i1) += 1
                            If i1 >= 0 And i1 <= 19 Then MovePtnTeki1_1_V3_Val1_0_0_n56(i0, i1, 180, -1)
                            If i1 >= 20 And i1 <= 39 Then MovePtnTeki1_1_V3_Val1_0_0_n56(i0, i1, 180, -1)
                            If i1 >= 40 And i1 <= 59 Then MovePtnTeki1_1_V3_Val1_0_0_n56(i0, i1, 180, -1)
                        End If
                    End If
                    ' Same stepping rule as Val0: with speed 14 and a heading of 179°, x falls by
                    ' about 14 and y rises by about 0.24 per frame.
                    ch_Teki1_1_V3_Val1_0_0_x(i0, i1) += ch_Teki1_1_V3_Val1_0_0_dx(i0, i1) * Math.Cos(ch_Teki1_1_V3_Val1_0_0_dr(i0, i1))
                    ch_Teki1_1_V3_Val1_0_0_y(i0, i1) += ch_Teki1_1_V3_Val1_0_0_dy(i0, i1) * Math.Sin(ch_Teki1_1_V3_Val1_0_0_dr(i0, i1))

                    ' The vertical limits are wider than Val0's (-600..1320 instead of -200..740),
                    ' so these bullets can travel further above and below before being parked and
                    ' deactivated.
                    If ch_Teki1_1_V3_Val1_0_0_x(i0, i1) <= -60 Or ch_Teki1_1_V3_Val1_0_0_x(i0, i1) >= 1340 Or ch_Teki1_1_V3_Val1_0_0_y(i0, i1) <= -600 Or ch_Teki1_1_V3_Val1_0_0_y(i0, i1) >= 1320 Then
                        ch_Teki1_1_V3_Val1_0_0_x(i0, i1) = 3830
                        ch_Teki1_1_V3_Val1_0_0_y(i0, i1) = 355
                        ch_Teki1_1_V3_Val1_0_0_dx(i0, i1) = 0
                        ch_Teki1_1_V3_Val1_0_0_dy(i0, i1) = 0
                        ch_Teki1_1_V3_Val1_0_0_active(i0, i1) = 0
                    End If

                    ' ””
                    If ch_Teki1_1_V3_Val1_0_0_x(i0, i1) > 0 Then
                        ' Uses the same 40 by 20 contact box as the Val0 update, tested only for
                        ' bullets with positive x.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V3_Val1_0_0_x(i0, i1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V3_Val1_0_0_x(i0, i1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_V3_Val1_0_0_y(i0, i1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V3_Val1_0_0_y(i0, i1) <= ch_Jiki1_1_Py + 40 Then

                                    ch_Jiki1_1_BonBon = 1

                                End If
                            End If
                        End If
                    End If

                End If

            Next
        Next

    End Sub

End Class
