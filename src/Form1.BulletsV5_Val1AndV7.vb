' Runs three families of enemy bullets, each kept in parallel arrays indexed by enemy number and
' bullet slot (position, per-axis speed, heading in radians, a frame count and an active flag).
' For each family, a per-enemy counter advanced by its Set routine fires timed volleys through
' Put, which arms idle slots at a point offset from the enemy. For the V5 and V7 families, Move
' steers each live bullet by its lane angle, advances it, parks it once it leaves the field and
' flags a hit on the player ship; Draw then paints each live bullet, rotated to its heading, onto
' the work bitmap. Init must run first, because Put arms only slots whose flag is 0 and Move and
' Draw touch only slots whose flag is 1. Most paths act only when m_Back_No is 1 and only for
' particular enemy numbers.
Option Strict On
Option Explicit On

Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region "Teki1_1 Initialize"
#End Region

#Region "Teki1_1_V5_Val1_0_0"

    ''' <summary>
    ''' Puts every slot of every enemy in the parked state: the point (3830, 355) lies beyond the
    ''' right-hand bound used by MoveTeki1_1_V5_Val1_0_0, with zero speed and heading and the slot
    ''' idle. It also zeroes each enemy's volley counter. The slot loop is fixed at 0 to 99, so
    ''' these arrays need a second dimension of at least 100.
    ''' </summary>
    Private Sub InitTeki1_1_V5_Val1_0_0()
        Dim xx1, xx2 As Integer
        For xx1 = 0 To ch_Teki1_1_MAX
            For xx2 = 0 To 99
                ch_Teki1_1_V5_Val1_0_0_x(xx1, xx2) = 3830
                ch_Teki1_1_V5_Val1_0_0_y(xx1, xx2) = 355
                ch_Teki1_1_V5_Val1_0_0_dx(xx1, xx2) = 0
                ch_Teki1_1_V5_Val1_0_0_dy(xx1, xx2) = 0
                ch_Teki1_1_V5_Val1_0_0_dr(xx1, xx2) = 0
                ch_Teki1_1_V5_Val1_0_0_drt(xx1, xx2) = 0
                ch_Teki1_1_V5_Val1_0_0_acnt(xx1, xx2) = 0
                ch_Teki1_1_V5_Val1_0_0_stf(xx1, xx2) = 0
                ch_Teki1_1_V5_Val1_0_0_bonbon(xx1, xx2) = 0
                ch_Teki1_1_V5_Val1_0_0_bonbon_cnt(xx1, xx2) = 0
                ch_Teki1_1_V5_Val1_0_0_active(xx1, xx2) = 0
            Next xx2
            ch_Teki1_1_V5_Val1_0_0_cnt(xx1) = 0
        Next xx1
    End Sub

    ''' <summary>
    ''' Arms slot Kazu1 of enemy Kazu0 only if that slot is idle, so a volley that reaches a bullet
    ''' still in flight leaves it alone. If the start-point branch is skipped, the slot keeps its
    ''' parked position, because every path that idles a slot parks it first.
    ''' </summary>
    Private Sub PutTeki1_1_V5_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_V5_Val1_0_0_active(Kazu0, Kazu1) = 0) Then
            If (m_Back_No = 1) Then     'CanvasBG_Back_No=1 and Teki1_1_No=41
                If (Kazu0 = 41) Then
                    ' Start point is x = Px - 420 - 6*Rt1_3 + 6*Rt1_6 and y = Py + 161; for
                    ' example, Px 900 and Py 200 with both Rt terms 0 give (480, 361).
                    ch_Teki1_1_V5_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 - 235 - 6 * ch_Teki1_1_Rt1_3(Kazu0) + 6 * ch_Teki1_1_Rt1_6(Kazu0)
                    ch_Teki1_1_V5_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 285 + 300 + 146
                End If
            End If
            ' Speed is 13 on each axis. Move scales dx by cos and dy by sin of the heading, so
            ' each step is 13 pixels long in any direction. The heading is not set here; for enemy
            ' 41, Move overwrites it on the first frame.
            ch_Teki1_1_V5_Val1_0_0_dx(Kazu0, Kazu1) = 13
            ch_Teki1_1_V5_Val1_0_0_dy(Kazu0, Kazu1) = 13
            ' drt counts frames since firing. Zeroing it makes the first Move call see 1, so the
            ' turn pattern starts from its beginning.
            ch_Teki1_1_V5_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V5_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Single-lane form: arms only slot ie1, when the counter equals 5 + 5*ie1. Counter 5 arms slot
    ''' 0, 10 arms slot 1, and 100 arms slot 19.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_V5_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If (ch_Teki1_1_V5_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1) Then
            PutTeki1_1_V5_Val1_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same timing test but arms the matching slot in all five lanes of 20 slots. At
    ''' counter 15 (ie1 = 2) it arms slots 2, 22, 42, 62 and 82, one per fan angle chosen in
    ''' MoveTeki1_1_V5_Val1_0_0.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_V5_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If (ch_Teki1_1_V5_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1) Then
            PutTeki1_1_V5_Val1_0_0(Kazu0, ie1)
            PutTeki1_1_V5_Val1_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V5_Val1_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_V5_Val1_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_V5_Val1_0_0(Kazu0, 80 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Called per enemy each frame. It acts only for enemy 41 on background 1, and its counter
    ''' alone decides when volleys go out.
    ''' </summary>
    Private Sub SetTeki1_1_V5_Val1_0_0(ByVal Kazu0 As Integer)
        Dim ie1 As Integer
        If (m_Back_No = 1 And Kazu0 = 41) Then
            ' The increment comes before the test loop, so after a reset the first volley leaves
            ' on the fifth call.
            ch_Teki1_1_V5_Val1_0_0_cnt(Kazu0) += 1
            ' At most one ie1 matches a given count. Counts 5 to 100 fire slots 0 to 19 in order,
            ' and counts 101 to 199 fire nothing, which gives 20 volleys and then a 100-frame
            ' pause.
            For ie1 = 0 To 19
                Set_Put3_Teki1_1_V5_Val1_0_0(Kazu0, ie1)
            Next ie1
            ' Wrapping at 200 repeats the cycle. The count that reaches 200 is zeroed in the same
            ' call, so the next call sees 1.
            If (ch_Teki1_1_V5_Val1_0_0_cnt(Kazu0) >= 200) Then
                ch_Teki1_1_V5_Val1_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steady turn: for frame counts 1 to 360 the heading grows by Suuji1 degrees per call,
    ''' converted to radians; for example, Suuji1 = 2 turns the bullet 2 degrees each frame. A count
    ''' of 360 both turns and zeroes drt, so the caller's next increment restarts the window at 1.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V5_Val1_0_0_rot_n1(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If (ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) <= 360) Then
            ch_Teki1_1_V5_Val1_0_0_dr(ie0, ie1) += Suuji1 * Math.PI / 180
        End If
        If (ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) >= 360) Then
            ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Fixed heading: for counts 1 to 300 the heading is forced to Suuji1 degrees on every call, so
    ''' the bullet flies straight. At 301 the count is zeroed without touching the heading.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V5_Val1_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If (ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) <= 300) Then
            ch_Teki1_1_V5_Val1_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If (ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) >= 301) Then
            ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Aim then curve: for counts 1 to 5 the heading is held at Suuji1 degrees, and from 6 to 360
    ''' Suuji2 degrees are added per call. With Suuji1 190 and Suuji2 1, frames 1 to 5 head at 190
    ''' degrees, frame 6 at 191 and frame 10 at 195.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V5_Val1_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
        If (ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) <= 5) Then
            ch_Teki1_1_V5_Val1_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If (ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) <= 360) Then
            ch_Teki1_1_V5_Val1_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        ' At 360 the add still happens before the count is zeroed, so the heading snaps back to
        ' Suuji1 on the next frame.
        If (ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) >= 360) Then
            ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Each live slot is steered, stepped, retired if off-field and then tested against the player,
    ''' in that order, so the hit test sees the position after the step.
    ''' </summary>
    Private Sub MoveTeki1_1_V5_Val1_0_0()
        Dim xx1, xx2 As Integer
        For xx1 = 0 To ch_Teki1_1_MAX
            For xx2 = 0 To 99
                If (ch_Teki1_1_V5_Val1_0_0_active(xx1, xx2) = 1) Then
                    If (m_Back_No = 1) Then     'CanvasBG_Back_No=1 and Teki1_1_No=41
                        If (xx1 = 41) Then
                            ' drt is advanced before the pattern call, so a freshly armed slot
                            ' with drt 0 is handled as frame 1.
                            ch_Teki1_1_V5_Val1_0_0_drt(xx1, xx2) += 1
                            ' Each band of 20 slots is one lane of the volley armed by Set_Put3.
                            ' The lanes start at 180, 190, 170, 200 and 160 degrees and then all
                            ' curve by 1 degree per frame.
                            If (xx2 >= 0 And xx2 <= 19) Then
                                MovePtnTeki1_1_V5_Val1_0_0_n56(xx1, xx2, 180, 1)
                            End If
                            If (xx2 >= 20 And xx2 <= 39) Then
                                MovePtnTeki1_1_V5_Val1_0_0_n56(xx1, xx2, 190, 1)
                            End If
                            If (xx2 >= 40 And xx2 <= 59) Then
                                MovePtnTeki1_1_V5_Val1_0_0_n56(xx1, xx2, 170, 1)
                            End If
                            ' This band matches slots 60 to 79 only while
                            ' ch_Teki1_1_V4_Val0_0_0_MAX is 79.
                            If (xx2 >= 60 And xx2 <= ch_Teki1_1_V4_Val0_0_0_MAX) Then   'ch_Teki1_1_V4_Val0_0_0_MAX = 79
                                MovePtnTeki1_1_V5_Val1_0_0_n56(xx1, xx2, 200, 1)
                            End If
                            If (xx2 >= 80 And xx2 <= 99) Then
                                MovePtnTeki1_1_V5_Val1_0_0_n56(xx1, xx2, 160, 1)
                            End If
                        End If
                    End If
                    ' Step along the heading in screen coordinates, where y grows downward. At 180
                    ' degrees cos is -1, so x drops by 13 and y is unchanged. At 190 degrees x
                    ' changes by about -12.8 and y by about -2.3, so the bullet drifts upward.
                    ch_Teki1_1_V5_Val1_0_0_x(xx1, xx2) += ch_Teki1_1_V5_Val1_0_0_dx(xx1, xx2) * Math.Cos(ch_Teki1_1_V5_Val1_0_0_dr(xx1, xx2))
                    ch_Teki1_1_V5_Val1_0_0_y(xx1, xx2) += ch_Teki1_1_V5_Val1_0_0_dy(xx1, xx2) * Math.Sin(ch_Teki1_1_V5_Val1_0_0_dr(xx1, xx2))
                    ' A bullet past x -60 or 1340, or past y -600 or 1320, is parked at the Init
                    ' point with zero speed and made idle so Put can reuse the slot. Its heading
                    ' and frame count are left as they are.
                    If (ch_Teki1_1_V5_Val1_0_0_x(xx1, xx2) <= -60 Or ch_Teki1_1_V5_Val1_0_0_x(xx1, xx2) >= 1340 Or ch_Teki1_1_V5_Val1_0_0_y(xx1, xx2) <= -600 Or ch_Teki1_1_V5_Val1_0_0_y(xx1, xx2) >= 1320) Then
                        ch_Teki1_1_V5_Val1_0_0_x(xx1, xx2) = 3830
                        ch_Teki1_1_V5_Val1_0_0_y(xx1, xx2) = 355
                        ch_Teki1_1_V5_Val1_0_0_dx(xx1, xx2) = 0
                        ch_Teki1_1_V5_Val1_0_0_dy(xx1, xx2) = 0
                        ch_Teki1_1_V5_Val1_0_0_active(xx1, xx2) = 0
                    End If
                    ' Only bullets with x above 0 are tested. The hit box spans x from Px+30 to
                    ' Px+70 and y from Py+20 to Py+40; with the player at (100, 500), a bullet at
                    ' (135, 530) sets ch_Jiki1_1_BonBon to 1. The bullet stays live after a hit.
                    If (ch_Teki1_1_V5_Val1_0_0_x(xx1, xx2) > 0) Then
                        ' Or evaluates both comparisons, and the test passes if either one holds.
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_V5_Val1_0_0_x(xx1, xx2) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V5_Val1_0_0_x(xx1, xx2) <= ch_Jiki1_1_Px + 70) Then
                                If (ch_Teki1_1_V5_Val1_0_0_y(xx1, xx2) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V5_Val1_0_0_y(xx1, xx2) <= ch_Jiki1_1_Py + 40) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next xx2
        Next xx1
    End Sub

    ''' <summary>
    ''' Draws only enemy 41's bullets, and only on background 1. Each live bullet gets its own
    ''' Graphics, so one bullet's rotation does not carry over to the next, and both the Graphics
    ''' and the Matrix are disposed every iteration.
    ''' </summary>
    Private Sub DrawTeki1_1_V5_Val1_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        Dim gs As Graphics
        Dim xx1, xx2 As Integer
        If (m_Back_No = 1) Then
            For xx1 = 41 To 41
                For xx2 = 0 To 99
                    If (ch_Teki1_1_V5_Val1_0_0_active(xx1, xx2) = 1) Then
                        Dim m1 As New Matrix()
                        ' The rotation about the bullet point is 180 plus the heading in degrees,
                        ' rounded to a whole degree by CInt. A heading of 180 degrees gives 360,
                        ' so the image is drawn as stored; 190 degrees gives 370, a 10-degree
                        ' turn.
                        m1.RotateAt(CInt(180 + ch_Teki1_1_V5_Val1_0_0_dr(xx1, xx2) * 180.0 / Math.PI), New System.Drawing.Point(CInt(ch_Teki1_1_V5_Val1_0_0_x(xx1, xx2)), CInt(ch_Teki1_1_V5_Val1_0_0_y(xx1, xx2))))
                        gs = Graphics.FromImage(CanvasWork)
                        gs.Transform = m1
                        If (xx1 = 41) Then      '(Pic_Teki1_1 Values Draw
                            ' The destination is offset by (-28, -9) from the bullet point, and
                            ' its size (ch_Teki1_1_MAX by 18) equals the source rectangle, so the
                            ' image is copied without scaling.
                            gs.DrawImage(PicT_Zak3_1_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V5_Val1_0_0_x(xx1, xx2) - 28), CInt(ch_Teki1_1_V5_Val1_0_0_y(xx1, xx2) - 9)), New System.Drawing.Size(ch_Teki1_1_MAX, 18)), New Rectangle(New Point(0, 0), New System.Drawing.Size(ch_Teki1_1_MAX, 18)), GraphicsUnit.Pixel)
                        End If
                        gs.Dispose()
                        m1.Dispose()
                    End If
                Next xx2
            Next xx1
        End If
    End Sub
#End Region

#Region "Teki1_1_V7_Val0_0_0"

    ''' <summary>
    ''' Uses the same parked reset as InitTeki1_1_V5_Val1_0_0, but the slot loop runs to
    ''' ch_Teki1_1_V7_Val0_0_0_MAX, which must reach 139 for the seven lanes armed by
    ''' Set_Put3_Teki1_1_V7_Val0_0_0.
    ''' </summary>
    Private Sub InitTeki1_1_V7_Val0_0_0()
        Dim xx1, xx2 As Integer
        For xx1 = 0 To ch_Teki1_1_MAX
            For xx2 = 0 To ch_Teki1_1_V7_Val0_0_0_MAX
                ch_Teki1_1_V7_Val0_0_0_x(xx1, xx2) = 3830
                ch_Teki1_1_V7_Val0_0_0_y(xx1, xx2) = 355
                ch_Teki1_1_V7_Val0_0_0_dx(xx1, xx2) = 0
                ch_Teki1_1_V7_Val0_0_0_dy(xx1, xx2) = 0
                ch_Teki1_1_V7_Val0_0_0_dr(xx1, xx2) = 0
                ch_Teki1_1_V7_Val0_0_0_drt(xx1, xx2) = 0
                ch_Teki1_1_V7_Val0_0_0_acnt(xx1, xx2) = 0
                ch_Teki1_1_V7_Val0_0_0_stf(xx1, xx2) = 0
                ch_Teki1_1_V7_Val0_0_0_bonbon(xx1, xx2) = 0
                ch_Teki1_1_V7_Val0_0_0_bonbon_cnt(xx1, xx2) = 0
                ch_Teki1_1_V7_Val0_0_0_active(xx1, xx2) = 0
            Next xx2
            ch_Teki1_1_V7_Val0_0_0_cnt(xx1) = 0
        Next xx1
    End Sub

    ''' <summary>
    ''' Arms an idle slot. For enemies 47 to 49 on background 1, the bullet starts at (Px - 204, Py
    ''' - 8); for example, Px 1000 and Py 300 give (796, 292).
    ''' </summary>
    Private Sub PutTeki1_1_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_V7_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            If (m_Back_No = 1) Then     'CanvasBG_Back_No=1 and Teki1_1_No=47 to 49
                If (Kazu0 >= 47 And Kazu0 <= 49) Then
                    ch_Teki1_1_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 204
                    ch_Teki1_1_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 109 + 101
                    ' A heading of pi (180 degrees) points straight left. It is overwritten by the
                    ' lane angle from the first Move frame onward.
                    ch_Teki1_1_V7_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
                End If
            End If
            ch_Teki1_1_V7_Val0_0_0_dx(Kazu0, Kazu1) = 16
            ch_Teki1_1_V7_Val0_0_0_dy(Kazu0, Kazu1) = 16
            ch_Teki1_1_V7_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V7_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V7_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V7_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V7_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V7_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Single-lane form: arms only slot ie1, when the counter equals 5 + 5*ie1.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If (ch_Teki1_1_V7_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1) Then
            PutTeki1_1_V7_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' Seven lanes of 20 slots. At counter 5 + 5*ie1 it arms slots ie1, 20+ie1 and so on up to
    ''' 120+ie1; counter 25 arms slots 4, 24, 44, 64, 84, 104 and 124.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If (ch_Teki1_1_V7_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1) Then
            PutTeki1_1_V7_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V7_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V7_Val0_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_V7_Val0_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_V7_Val0_0_0(Kazu0, 80 + ie1)
            PutTeki1_1_V7_Val0_0_0(Kazu0, 100 + ie1)
            PutTeki1_1_V7_Val0_0_0(Kazu0, 120 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Runs the same 200-frame cycle as SetTeki1_1_V5_Val1_0_0, with 20 volleys at counts 5 to 100.
    ''' Each of enemies 47 to 49 keeps its own counter.
    ''' </summary>
    Private Sub SetTeki1_1_V7_Val0_0_0(ByVal Kazu0 As Integer)
        Dim ie1 As Integer
        If (m_Back_No = 1 And (Kazu0 >= 47 And Kazu0 <= 49)) Then
            ch_Teki1_1_V7_Val0_0_0_cnt(Kazu0) += 1
            For ie1 = 0 To 19
                Set_Put3_Teki1_1_V7_Val0_0_0(Kazu0, ie1)
            Next ie1
            If (ch_Teki1_1_V7_Val0_0_0_cnt(Kazu0) >= 200) Then
                ch_Teki1_1_V7_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Holds the heading at Suuji1 degrees for counts 1 to 300, giving a straight line. At 301 the
    ''' count is zeroed and the heading is left unchanged, so the next window keeps the same angle.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V7_Val0_0_0_n28_32(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If (ch_Teki1_1_V7_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V7_Val0_0_0_drt(ie0, ie1) <= 300) Then
            ch_Teki1_1_V7_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If (ch_Teki1_1_V7_Val0_0_0_drt(ie0, ie1) >= 301) Then
            ch_Teki1_1_V7_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    Private Sub MoveTeki1_1_V7_Val0_0_0()
        Dim xx1, xx2 As Integer
        For xx1 = 0 To ch_Teki1_1_MAX
            For xx2 = 0 To ch_Teki1_1_V7_Val0_0_0_MAX
                If (ch_Teki1_1_V7_Val0_0_0_active(xx1, xx2) = 1) Then
                    ' Steering applies for backgrounds 1 to 7, a wider range than Put, Set and
                    ' Draw use. The step, retire and hit test below run for every live slot either
                    ' way.
                    If (m_Back_No >= 1 And m_Back_No <= 7) Then     'CanvasBG_Back_No=1 to 7 and Teki1_1_No=47 to 49
                        If (xx1 >= 47 And xx1 <= 49) Then
                            ch_Teki1_1_V7_Val0_0_0_drt(xx1, xx2) += 1
                            ' The lane angles fan out around 180 degrees in 8-degree steps: 180,
                            ' 188, 172, 196, 164, 204 and 156. Unlike the V5 pattern, these lanes
                            ' never curve.
                            If (xx2 >= 0 And xx2 <= 19) Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(xx1, xx2, 180)
                            End If
                            If (xx2 >= 20 And xx2 <= 39) Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(xx1, xx2, 188)
                            End If
                            If (xx2 >= 40 And xx2 <= 59) Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(xx1, xx2, 172)
                            End If
                            ' This band matches slots 60 to 79 only while
                            ' ch_Teki1_1_V4_Val0_0_0_MAX is 79.
                            If (xx2 >= 60 And xx2 <= ch_Teki1_1_V4_Val0_0_0_MAX) Then   'ch_Teki1_1_V4_Val0_0_0_MAX = 79
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(xx1, xx2, 196)
                            End If
                            If (xx2 >= 80 And xx2 <= 99) Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(xx1, xx2, 164)
                            End If
                            If (xx2 >= 100 And xx2 <= 119) Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(xx1, xx2, 204)
                            End If
                            If (xx2 >= 120 And xx2 <= ch_Teki1_1_V7_Val0_0_0_MAX) Then  'ch_Teki1_1_V7_Val0_0_0_MAX = 139
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(xx1, xx2, 156)
                            End If
                        End If
                    End If
                    ' At 16 pixels per step, the 188-degree lane moves about -15.8 in x and -2.2
                    ' in y per frame.
                    ch_Teki1_1_V7_Val0_0_0_x(xx1, xx2) += ch_Teki1_1_V7_Val0_0_0_dx(xx1, xx2) * Math.Cos(ch_Teki1_1_V7_Val0_0_0_dr(xx1, xx2))
                    ch_Teki1_1_V7_Val0_0_0_y(xx1, xx2) += ch_Teki1_1_V7_Val0_0_0_dy(xx1, xx2) * Math.Sin(ch_Teki1_1_V7_Val0_0_0_dr(xx1, xx2))
                    ' Uses the same retire bounds and parking point as the V5 family, so a retired
                    ' slot can be re-armed by PutTeki1_1_V7_Val0_0_0.
                    If (ch_Teki1_1_V7_Val0_0_0_x(xx1, xx2) <= -60 Or ch_Teki1_1_V7_Val0_0_0_x(xx1, xx2) >= 1340 Or ch_Teki1_1_V7_Val0_0_0_y(xx1, xx2) <= -600 Or ch_Teki1_1_V7_Val0_0_0_y(xx1, xx2) >= 1320) Then
                        ch_Teki1_1_V7_Val0_0_0_x(xx1, xx2) = 3830
                        ch_Teki1_1_V7_Val0_0_0_y(xx1, xx2) = 355
                        ch_Teki1_1_V7_Val0_0_0_dx(xx1, xx2) = 0
                        ch_Teki1_1_V7_Val0_0_0_dy(xx1, xx2) = 0
                        ch_Teki1_1_V7_Val0_0_0_active(xx1, xx2) = 0
                    End If
                    ' Uses the same player hit box as the V5 family: 40 wide from Px+30 and 20
                    ' tall from Py+20.
                    If (ch_Teki1_1_V7_Val0_0_0_x(xx1, xx2) > 0) Then
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_V7_Val0_0_0_x(xx1, xx2) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V7_Val0_0_0_x(xx1, xx2) <= ch_Jiki1_1_Px + 70) Then
                                If (ch_Teki1_1_V7_Val0_0_0_y(xx1, xx2) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V7_Val0_0_0_y(xx1, xx2) <= ch_Jiki1_1_Py + 40) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next xx2
        Next xx1
    End Sub

    ''' <summary>
    ''' Draws the live bullets of enemies 47 to 49, only on background 1, creating and disposing one
    ''' Graphics and one Matrix per bullet.
    ''' </summary>
    Private Sub DrawTeki1_1_V7_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        Dim gs As Graphics
        Dim xx1, xx2 As Integer
        If (m_Back_No = 1) Then
            For xx1 = 47 To 49
                For xx2 = 0 To ch_Teki1_1_V7_Val0_0_0_MAX
                    If (ch_Teki1_1_V7_Val0_0_0_active(xx1, xx2) = 1) Then
                        Dim m1 As New Matrix()
                        ' Uses the same 180-plus-heading rotation about the bullet point as the V5
                        ' sprite.
                        m1.RotateAt(CInt(180 + ch_Teki1_1_V7_Val0_0_0_dr(xx1, xx2) * 180.0 / Math.PI), New System.Drawing.Point(CInt(ch_Teki1_1_V7_Val0_0_0_x(xx1, xx2)), CInt(ch_Teki1_1_V7_Val0_0_0_y(xx1, xx2))))
                        gs = Graphics.FromImage(CanvasWork)
                        gs.Transform = m1
                        ' The (-19, -6) offset centres the 38-by-12 image on the bullet point, and
                        ' the image is copied at its own size.
                        gs.DrawImage(PicZak1_Robo00_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V7_Val0_0_0_x(xx1, xx2) - 19), CInt(ch_Teki1_1_V7_Val0_0_0_y(xx1, xx2) - 6)), New System.Drawing.Size(38, 12)), New Rectangle(New Point(0, 0), New System.Drawing.Size(38, 12)), GraphicsUnit.Pixel)
                        gs.Dispose()
                        m1.Dispose()
                    End If
                Next xx2
            Next xx1
        End If
    End Sub
#End Region

#Region "Teki1_1_V9_Val0_0_0"

    ''' <summary>
    ''' Parked reset for the third family. ch_Teki1_1_V9_Val0_0_0_MAX must reach 179 for the nine
    ''' lanes armed by Set_Put3_Teki1_1_V9_Val0_0_0.
    ''' </summary>
    Private Sub InitTeki1_1_V9_Val0_0_0()
        Dim xx1, xx2 As Integer
        For xx1 = 0 To ch_Teki1_1_MAX
            For xx2 = 0 To ch_Teki1_1_V9_Val0_0_0_MAX
                ch_Teki1_1_V9_Val0_0_0_x(xx1, xx2) = 3830
                ch_Teki1_1_V9_Val0_0_0_y(xx1, xx2) = 355
                ch_Teki1_1_V9_Val0_0_0_dx(xx1, xx2) = 0
                ch_Teki1_1_V9_Val0_0_0_dy(xx1, xx2) = 0
                ch_Teki1_1_V9_Val0_0_0_dr(xx1, xx2) = 0
                ch_Teki1_1_V9_Val0_0_0_drt(xx1, xx2) = 0
                ch_Teki1_1_V9_Val0_0_0_acnt(xx1, xx2) = 0
                ch_Teki1_1_V9_Val0_0_0_stf(xx1, xx2) = 0
                ch_Teki1_1_V9_Val0_0_0_bonbon(xx1, xx2) = 0
                ch_Teki1_1_V9_Val0_0_0_bonbon_cnt(xx1, xx2) = 0
                ch_Teki1_1_V9_Val0_0_0_active(xx1, xx2) = 0
            Next xx2
            ch_Teki1_1_V9_Val0_0_0_cnt(xx1) = 0
        Next xx1
    End Sub

    ''' <summary>
    ''' The start point is set only for enemy number ch_Teki1_1_MAX on background 1.
    ''' </summary>
    Private Sub PutTeki1_1_V9_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_V9_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            If (m_Back_No = 1) Then     'CanvasBG_Back_No=1 and Teki1_1_No=ch_Teki1_1_MAX
                If (Kazu0 = ch_Teki1_1_MAX) Then
                    ' x = Px - 653 - 6*Rt1_2 and y = Py - 23 + 4*Rt1_10; for example, Px 1200 and
                    ' Py 400 with both Rt terms 0 give (547, 377).
                    ch_Teki1_1_V9_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 204 - 308 - 141 - 6 * ch_Teki1_1_Rt1_2(Kazu0)
                    ch_Teki1_1_V9_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 109 - 101 + 159 + 4 * ch_Teki1_1_Rt1_10(Kazu0) + 28
                End If
            End If
            ' Speed is 16 per frame. Unlike PutTeki1_1_V7_Val0_0_0, the heading pi is set on every
            ' arm, not only inside the start-point branch.
            ch_Teki1_1_V9_Val0_0_0_dx(Kazu0, Kazu1) = 16
            ch_Teki1_1_V9_Val0_0_0_dy(Kazu0, Kazu1) = 16
            ch_Teki1_1_V9_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
            ch_Teki1_1_V9_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V9_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V9_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V9_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V9_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V9_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Single-lane form: arms only slot ie1, when the counter equals 5 + 5*ie1.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_V9_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If (ch_Teki1_1_V9_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1) Then
            PutTeki1_1_V9_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' Nine lanes of 20 slots, so one counter match arms nine slots. At counter 100 (ie1 = 19) the
    ''' highest slot armed is 179.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_V9_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If (ch_Teki1_1_V9_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1) Then
            PutTeki1_1_V9_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V9_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V9_Val0_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_V9_Val0_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_V9_Val0_0_0(Kazu0, 80 + ie1)
            PutTeki1_1_V9_Val0_0_0(Kazu0, 100 + ie1)
            PutTeki1_1_V9_Val0_0_0(Kazu0, 120 + ie1)
            PutTeki1_1_V9_Val0_0_0(Kazu0, 140 + ie1)
            PutTeki1_1_V9_Val0_0_0(Kazu0, 160 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Runs the same 200-frame, 20-volley cycle, counted only for enemy ch_Teki1_1_MAX on
    ''' background 1.
    ''' </summary>
    Private Sub SetTeki1_1_V9_Val0_0_0(ByVal Kazu0 As Integer)
        Dim ie1 As Integer
        If (m_Back_No = 1 And Kazu0 = ch_Teki1_1_MAX) Then
            ch_Teki1_1_V9_Val0_0_0_cnt(Kazu0) += 1
            For ie1 = 0 To 19
                Set_Put3_Teki1_1_V9_Val0_0_0(Kazu0, ie1)
            Next ie1
            If (ch_Teki1_1_V9_Val0_0_0_cnt(Kazu0) >= 200) Then
                ch_Teki1_1_V9_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same timing as MovePtnTeki1_1_V7_Val0_0_0_n28_32: the heading is fixed at Suuji1 degrees for
    ''' counts 1 to 300, and the count is zeroed at 301.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V9_Val0_0_0_n28_32(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If (ch_Teki1_1_V9_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V9_Val0_0_0_drt(ie0, ie1) <= 300) Then
            ch_Teki1_1_V9_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If (ch_Teki1_1_V9_Val0_0_0_drt(ie0, ie1) >= 301) Then
            ch_Teki1_1_V9_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

#End Region

End Class
