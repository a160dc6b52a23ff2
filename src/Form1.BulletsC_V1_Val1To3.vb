' Runs several groups of enemy bullets, each kept in parallel two-dimensional Form1 arrays indexed
' by row and slot (position x/y, speeds dx/dy, heading dr in radians, tick count drt, active
' flag). For a group, Init parks every slot, and Set advances a per-row counter and, through
' SetPtn5, calls Put for one slot every five ticks. Put places an inactive slot relative to
' ch_Teki1_1_Px/Py and marks it active. Move is called once per frame: the Ptn1 schedule sets or
' turns the heading from drt, each bullet steps along its heading, bullets past the bounds are
' retired, and ch_Jiki1_1_BonBon is set when a bullet lies in a box around ch_Jiki1_1_Px/Py. Draw
' renders the active bullets of row ch_Teki1_1_MAX onto a bitmap, each rotated about its center.
' m_Back_No = 1 gates spawning, steering and drawing.
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '----------------------------------------
    '  Initテスト
    '----------------------------------------
    'Name Space Declaration

#Region "Form1 - Declaration"
    '
    '----------------------------------------
    'Form1 - Declaration
    '----------------------------------------
#End Region
#Region "Teki1_1_C_V1_Val1_0_0"
    '
    '----------------------------------------
    '  Teki1_1_C_V1_Val1_0_0
    '----------------------------------------
    ''' <summary>
    ''' Teki1_1_C_V1_Val1_0_0 = Move_Ptn1
    ''' </summary>
    ''' <param name="ie0"></param>
    ''' <param name="ie1"></param>
    ''' <param name="KakuDo0"></param>
    ''' <param name="KakuDo1"></param>
    ''' <param name="KakuDo2"></param>
    Private Sub MoveTeki1_1_C_V1_Val1_0_0_Ptn1(ByVal ie0 As Integer,
                                               ByVal ie1 As Integer,
                                               ByVal KakuDo0 As Integer,
                                               ByVal KakuDo1 As Integer,
                                               ByVal KakuDo2 As Integer)
        ' drt is a per-slot tick count that Move raises by one just before calling this. Ticks 1
        ' to 3 set the heading outright to KakuDo0 degrees converted to radians; for example, 180
        ' gives π, which Move's cos/sin step turns into motion toward smaller x.
        If ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_C_V1_Val1_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        ' Ticks 4 through 13 turn the heading by KakuDo1 degrees on each tick. With Move's −1 that
        ' is ten 1° steps, so π (180°) ends at 170° after tick 13.
        If ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) <= 13 Then
            ch_Teki1_1_C_V1_Val1_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        ' Ticks 14 to 400 keep turning at KakuDo2 degrees per tick. With −1 in both stages the
        ' heading is 180 − 397 = −217° at tick 400.
        If ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) >= 14 And ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_C_V1_Val1_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        ' Past 400 the count drops to 3, so the next Move's increment lands on 4. The two turning
        ' stages then repeat without reapplying the absolute KakuDo0 heading, and drt stays
        ' bounded instead of growing without limit.
        If ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) = 3
        End If
    End Sub
    ''' <summary>
    ''' Teki1_1_C_V1_Val1_0_0 = Move
    ''' </summary>
    Private Sub MoveTeki1_1_C_V1_Val1_0_0()
        Dim i, j As Integer
        ' Visits every row 0 to ch_Teki1_1_MAX and the 20 slots of each; only slots whose active
        ' flag is 1 are updated.
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 19
                If ch_Teki1_1_C_V1_Val1_0_0_active(i, j) = 1 Then
                    ' Steering runs only when m_Back_No is 1 and only for row ch_Teki1_1_MAX.
                    ' Active slots in other rows, or under another m_Back_No, keep their current
                    ' heading and still move below.
                    If m_Back_No = 1 Then
                        If i = ch_Teki1_1_MAX Then
                            ' drt is raised before Ptn1 runs, so a slot freshly put with drt 0
                            ' reaches Ptn1 at tick 1 and gets its absolute heading on its first
                            ' frame.
                            ch_Teki1_1_C_V1_Val1_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                ' The j range test holds for every j of this loop. The arguments
                                ' start the heading at 180° and then turn it −1° per tick in both
                                ' later stages, so bullets of this group curve steadily.
                                MoveTeki1_1_C_V1_Val1_0_0_Ptn1(i, j, 180, -1, -1)
                            End If
                        End If
                    End If
                    ' Polar step: x gains dx·cos(dr) and y gains dy·sin(dr). With dr = π the
                    ' bullet moves dx pixels toward smaller x and y stays put; at 170° sin is
                    ' about 0.17, so y grows by about 0.17·dy per tick.
                    ch_Teki1_1_C_V1_Val1_0_0_x(i, j) += ch_Teki1_1_C_V1_Val1_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_C_V1_Val1_0_0_dr(i, j))
                    ch_Teki1_1_C_V1_Val1_0_0_y(i, j) += ch_Teki1_1_C_V1_Val1_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_C_V1_Val1_0_0_dr(i, j))
                    ' Any coordinate at or beyond these limits (x ≤ −130 or ≥ 1410, y ≤ −60 or ≥
                    ' 780) retires the slot on the same tick it moves there.
                    If ch_Teki1_1_C_V1_Val1_0_0_x(i, j) <= -130 Or ch_Teki1_1_C_V1_Val1_0_0_x(i, j) >= 1410 Or
                       ch_Teki1_1_C_V1_Val1_0_0_y(i, j) <= -60 Or ch_Teki1_1_C_V1_Val1_0_0_y(i, j) >= 780 Then
                        ' A retired slot is parked at (3830, 355) with zero speed and active set
                        ' to 0. This matches the state Init writes, so Put can reuse the slot
                        ' later.
                        ch_Teki1_1_C_V1_Val1_0_0_x(i, j) = 3830
                        ch_Teki1_1_C_V1_Val1_0_0_y(i, j) = 355
                        ch_Teki1_1_C_V1_Val1_0_0_dx(i, j) = 0
                        ch_Teki1_1_C_V1_Val1_0_0_dy(i, j) = 0
                        ch_Teki1_1_C_V1_Val1_0_0_active(i, j) = 0
                    End If
                    ' The hit test runs after the bounds check on this tick's position, and it
                    ' requires a positive x.
                    If ch_Teki1_1_C_V1_Val1_0_0_x(i, j) > 0 Then
                        ' The Or lets the test proceed when the player is active, or when BonBon
                        ' is still 0 even if the player is not active.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is inclusive, 30 px wide (Px+20 to Px+50) and 40 px tall
                            ' (Py+30 to Py+70), tested against the bullet's center point. For
                            ' example, Px 100 and Py 200 give x in 120..150 and y in 230..270.
                            If ch_Teki1_1_C_V1_Val1_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_V1_Val1_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_V1_Val1_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_V1_Val1_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the flag is set. The bullet stays active and keeps
                                    ' flying, and nothing in this method clears BonBon.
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
    ''' Teki1_1_C_V1_Val1_0_0 = Draw
    ''' </summary>
    ''' <param name="CanvasWork"></param>
    Private Sub DrawTeki1_1_C_V1_Val1_0_0(ByVal CanvasWork As Bitmap)
        Dim i, j As Integer
        ' Like steering, drawing needs m_Back_No = 1. The outer loop runs exactly once, for row
        ' ch_Teki1_1_MAX.
        If m_Back_No = 1 Then
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For j = 0 To 19
                    If ch_Teki1_1_C_V1_Val1_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim mat As New Matrix()
                        ' The angle is 180° plus the heading in degrees, rounded to whole degrees
                        ' by CInt, and the pivot is the bullet's center. dr = π gives 360°, so the
                        ' sprite appears as stored; dr at 170° draws it turned 350°.
                        mat.RotateAt(CInt(180 + ch_Teki1_1_C_V1_Val1_0_0_dr(i, j) * 180 / Math.PI),
                                     New Point(CInt(ch_Teki1_1_C_V1_Val1_0_0_x(i, j)), CInt(ch_Teki1_1_C_V1_Val1_0_0_y(i, j))))
                        ' A fresh Graphics is created over the shared canvas for each bullet and
                        ' given this bullet's matrix, so one bullet's rotation never carries over
                        ' to the next.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        If i = ch_Teki1_1_MAX Then
                            ' The 58×114 source is drawn centered on (x, y) by subtracting half
                            ' its size (29, 57). This keeps the rotation pivot at the middle of
                            ' the sprite.
                            g.DrawImage(PicFbs0_3_Val00.Image,
                                        New Rectangle(New Point(CInt(ch_Teki1_1_C_V1_Val1_0_0_x(i, j) - 29), CInt(ch_Teki1_1_C_V1_Val1_0_0_y(i, j) - 57)), New Size(58, 114)),
                                        New Rectangle(New Point(0, 0), New Size(58, 114)),
                                        GraphicsUnit.Pixel)
                        End If
                        ' Both the Graphics and the Matrix hold GDI+ resources, so they are
                        ' released after every bullet rather than left to accumulate per frame.
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If
    End Sub
#End Region
#Region "Teki1_1_C_V1_Val2_0_0"
    '
    '----------------------------------------
    '  Teki1_1_C_V1_Val2_0_0
    '----------------------------------------
    ''' <summary>
    ''' Teki1_1_C_V1_Val2_0_0 = Initialization
    ''' </summary>
    Private Sub InitTeki1_1_C_V1_Val2_0_0()
        Dim i, j As Integer
        ' Puts every slot of every row into the parked state that Move uses on retirement (3830,
        ' 355, zero speed, heading 0, inactive). It needs to run before Set or Move, so stale
        ' flags can't leave slots flying.
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 19
                ch_Teki1_1_C_V1_Val2_0_0_x(i, j) = 3830
                ch_Teki1_1_C_V1_Val2_0_0_y(i, j) = 355
                ch_Teki1_1_C_V1_Val2_0_0_dx(i, j) = 0
                ch_Teki1_1_C_V1_Val2_0_0_dy(i, j) = 0
                ch_Teki1_1_C_V1_Val2_0_0_dr(i, j) = 0
                ch_Teki1_1_C_V1_Val2_0_0_drt(i, j) = 0
                ch_Teki1_1_C_V1_Val2_0_0_acnt(i, j) = 0
                ch_Teki1_1_C_V1_Val2_0_0_stf(i, j) = 0
                ch_Teki1_1_C_V1_Val2_0_0_bonbon(i, j) = 0
                ch_Teki1_1_C_V1_Val2_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_C_V1_Val2_0_0_active(i, j) = 0
            Next
            ' cnt is the row's spawn clock that Set advances; it is separate from each slot's drt.
            ch_Teki1_1_C_V1_Val2_0_0_cnt(i) = 0
        Next
    End Sub
    ''' <summary>
    ''' Teki1_1_C_V1_Val2_0_0 = Put
    ''' </summary>
    ''' <param name="Kazu0"></param>
    ''' <param name="Kazu1"></param>
    Private Sub PutTeki1_1_C_V1_Val2_0_0(ByVal Kazu0 As Integer,
                                         ByVal Kazu1 As Integer)
        ' An active slot is left untouched, so a spawn aimed at a bullet still in flight is
        ' dropped for that cycle.
        If ch_Teki1_1_C_V1_Val2_0_0_active(Kazu0, Kazu1) = 0 Then
            If Kazu0 = ch_Teki1_1_MAX Then
                ' The spawn x is relative to the shooter's position: the constants sum to −147, so
                ' x = Px − 147 − 4·Rt1_2. For example, Px 900 and Rt1_2 10 give 713.
                ch_Teki1_1_C_V1_Val2_0_0_x(Kazu0, Kazu1) = _
                            ch_Teki1_1_Px(Kazu0) - 204 - 308 + 365 - 4 * ch_Teki1_1_Rt1_2(Kazu0)
                ' The constants sum to −136, so y = Py − 136 + 3·Rt1_10.
                ch_Teki1_1_C_V1_Val2_0_0_y(Kazu0, Kazu1) = _
                            ch_Teki1_1_Py(Kazu0) - 109 - 101 - 90 + 3 * ch_Teki1_1_Rt1_10(Kazu0) + 164
                ' This holds for every slot index Set passes (0 to 19). The heading starts at π,
                ' and Move's first Ptn1 call sets it to π again at tick 1.
                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_C_V1_Val2_0_0_dr(Kazu0, Kazu1) = Math.PI
                End If
            End If
            ' Outside row ch_Teki1_1_MAX no position or heading is written, so such a slot keeps
            ' its parked or last values. Every slot gets speed 9 on both axes, and drt is reset to
            ' 0 so the next Move lands on tick 1 of the Ptn1 schedule.
            ch_Teki1_1_C_V1_Val2_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_C_V1_Val2_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_C_V1_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V1_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The active flag of 1 is what Move and Draw test before touching the slot.
            ch_Teki1_1_C_V1_Val2_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Teki1_1_C_V1_Val2_0_0 = Set_Ptn5_0
    ''' </summary>
    ''' <param name="Kazu0"></param>
    ''' <param name="i"></param>
    Private Sub SetPtn5Teki1_1_C_V1_Val2_0_0(ByVal Kazu0 As Integer,
                                             ByVal i As Integer)
        ' Slot i fires when the row counter equals 5·i, so the 20 slots are staggered five ticks
        ' apart within one cycle.
        If ch_Teki1_1_C_V1_Val2_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_C_V1_Val2_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Teki1_1_C_V1_Val2_0_0 = Set
    ''' </summary>
    ''' <param name="Kazu0"></param>
    Private Sub SetTeki1_1_C_V1_Val2_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer
        ' The counter advances only while m_Back_No is 1, so the spawn cadence pauses otherwise.
        If m_Back_No = 1 Then
            ' The increment comes before the loop, so the loop sees counter values 1 to 95. Slots
            ' 1 to 19 match at 5, 10, …, 95, while slot 0, which needs 0, is not matched by this
            ' loop.
            ch_Teki1_1_C_V1_Val2_0_0_cnt(Kazu0) += 1
            If Kazu0 = ch_Teki1_1_MAX Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_V1_Val2_0_0(Kazu0, i)
                Next
                ' The reset comes after the loop, so a count of 95 still spawns slot 19 before
                ' dropping to 0. One full cycle is therefore 95 calls.
                If ch_Teki1_1_C_V1_Val2_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_V1_Val2_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Teki1_1_C_V1_Val2_0_0 = Move_Ptn1
    ''' </summary>
    ''' <param name="ie0"></param>
    ''' <param name="ie1"></param>
    ''' <param name="KakuDo0"></param>
    ''' <param name="KakuDo1"></param>
    ''' <param name="KakuDo2"></param>
    Private Sub MoveTeki1_1_C_V1_Val2_0_0_Ptn1(ByVal ie0 As Integer,
                                               ByVal ie1 As Integer,
                                               ByVal KakuDo0 As Integer,
                                               ByVal KakuDo1 As Integer,
                                               ByVal KakuDo2 As Integer)
        If ch_Teki1_1_C_V1_Val2_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V1_Val2_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_C_V1_Val2_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If ch_Teki1_1_C_V1_Val2_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_C_V1_Val2_0_0_drt(ie0, ie1) <= 13 Then
            ch_Teki1_1_C_V1_Val2_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If ch_Teki1_1_C_V1_Val2_0_0_drt(ie0, ie1) >= 14 And ch_Teki1_1_C_V1_Val2_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_C_V1_Val2_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        If ch_Teki1_1_C_V1_Val2_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_C_V1_Val2_0_0_drt(ie0, ie1) = 3
        End If
    End Sub
    ''' <summary>
    ''' Teki1_1_C_V1_Val2_0_0 = Move
    ''' </summary>
    Private Sub MoveTeki1_1_C_V1_Val2_0_0()
        Dim i, j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 19
                If ch_Teki1_1_C_V1_Val2_0_0_active(i, j) = 1 Then
                    If m_Back_No = 1 Then
                        If i = ch_Teki1_1_MAX Then
                            ch_Teki1_1_C_V1_Val2_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                ' This uses the same Ptn1 schedule as the first group but turns
                                ' +1° per tick, so the heading goes from π to 190° by tick 13. At
                                ' 190° sin is negative, so y shrinks and the path bends the
                                ' opposite way.
                                MoveTeki1_1_C_V1_Val2_0_0_Ptn1(i, j, 180, 1, 1)
                            End If
                        End If
                    End If
                    ch_Teki1_1_C_V1_Val2_0_0_x(i, j) += ch_Teki1_1_C_V1_Val2_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_C_V1_Val2_0_0_dr(i, j))
                    ch_Teki1_1_C_V1_Val2_0_0_y(i, j) += ch_Teki1_1_C_V1_Val2_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_C_V1_Val2_0_0_dr(i, j))
                    If ch_Teki1_1_C_V1_Val2_0_0_x(i, j) <= -130 Or ch_Teki1_1_C_V1_Val2_0_0_x(i, j) >= 1410 Or
                       ch_Teki1_1_C_V1_Val2_0_0_y(i, j) <= -60 Or ch_Teki1_1_C_V1_Val2_0_0_y(i, j) >= 780 Then
                        ch_Teki1_1_C_V1_Val2_0_0_x(i, j) = 3830
                        ch_Teki1_1_C_V1_Val2_0_0_y(i, j) = 355
                        ch_Teki1_1_C_V1_Val2_0_0_dx(i, j) = 0
                        ch_Teki1_1_C_V1_Val2_0_0_dy(i, j) = 0
                        ch_Teki1_1_C_V1_Val2_0_0_active(i, j) = 0
                    End If
                    If ch_Teki1_1_C_V1_Val2_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_C_V1_Val2_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_V1_Val2_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_V1_Val2_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_V1_Val2_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Teki1_1_C_V1_Val2_0_0 = Draw
    ''' </summary>
    ''' <param name="CanvasWork"></param>
    Private Sub DrawTeki1_1_C_V1_Val2_0_0(ByVal CanvasWork As Bitmap)
        Dim i, j As Integer
        If m_Back_No = 1 Then
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For j = 0 To 19
                    If ch_Teki1_1_C_V1_Val2_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim mat As New Matrix()
                        mat.RotateAt(CInt(180 + ch_Teki1_1_C_V1_Val2_0_0_dr(i, j) * 180 / Math.PI),
                                     New Point(CInt(ch_Teki1_1_C_V1_Val2_0_0_x(i, j)), CInt(ch_Teki1_1_C_V1_Val2_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        If i = ch_Teki1_1_MAX Then
                            ' The 58×42 sprite is centered on (x, y) with offsets 29 and 21,
                            ' keeping the rotation pivot at its middle.
                            g.DrawImage(PicFbs0_1_Val00.Image,
                                        New Rectangle(New Point(CInt(ch_Teki1_1_C_V1_Val2_0_0_x(i, j) - 29), CInt(ch_Teki1_1_C_V1_Val2_0_0_y(i, j) - 21)), New Size(58, 42)),
                                        New Rectangle(New Point(0, 0), New Size(58, 42)),
                                        GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If
    End Sub
#End Region
#Region "Teki1_1_C_V1_Val3_0_0"
    '
    '----------------------------------------
    '  Teki1_1_C_V1_Val3_0_0
    '----------------------------------------
    ''' <summary>
    ''' Teki1_1_C_V1_Val3_0_0 = Initialization
    ''' </summary>
    Private Sub InitTeki1_1_C_V1_Val3_0_0()
        Dim i, j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 19
                ch_Teki1_1_C_V1_Val3_0_0_x(i, j) = 3830
                ch_Teki1_1_C_V1_Val3_0_0_y(i, j) = 355
                ch_Teki1_1_C_V1_Val3_0_0_dx(i, j) = 0
                ch_Teki1_1_C_V1_Val3_0_0_dy(i, j) = 0
                ch_Teki1_1_C_V1_Val3_0_0_dr(i, j) = 0
                ch_Teki1_1_C_V1_Val3_0_0_drt(i, j) = 0
                ch_Teki1_1_C_V1_Val3_0_0_acnt(i, j) = 0
                ch_Teki1_1_C_V1_Val3_0_0_stf(i, j) = 0
                ch_Teki1_1_C_V1_Val3_0_0_bonbon(i, j) = 0
                ch_Teki1_1_C_V1_Val3_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_C_V1_Val3_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_C_V1_Val3_0_0_cnt(i) = 0
        Next
    End Sub
    ''' <summary>
    ''' Teki1_1_C_V1_Val3_0_0 = Put
    ''' </summary>
    ''' <param name="Kazu0"></param>
    ''' <param name="Kazu1"></param>
    Private Sub PutTeki1_1_C_V1_Val3_0_0(ByVal Kazu0 As Integer,
                                         ByVal Kazu1 As Integer)
        If ch_Teki1_1_C_V1_Val3_0_0_active(Kazu0, Kazu1) = 0 Then
            If Kazu0 = ch_Teki1_1_MAX Then
                ' The constants −204 − 308 − 141 + 50 sum to −603, so x = Px − 603 − 6·Rt1_2.
                ch_Teki1_1_C_V1_Val3_0_0_x(Kazu0, Kazu1) = _
                            ch_Teki1_1_Px(Kazu0) - 204 - 308 - 141 - 6 * ch_Teki1_1_Rt1_2(Kazu0) + 50
                ' The constants −109 − 101 + 159 + 27 sum to −24, so y = Py − 24 + 4·Rt1_10.
                ch_Teki1_1_C_V1_Val3_0_0_y(Kazu0, Kazu1) = _
                            ch_Teki1_1_Py(Kazu0) - 109 - 101 + 159 + 4 * ch_Teki1_1_Rt1_10(Kazu0) + 27
                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_C_V1_Val3_0_0_dr(Kazu0, Kazu1) = Math.PI
                End If
            End If
            ch_Teki1_1_C_V1_Val3_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_C_V1_Val3_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_C_V1_Val3_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val3_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val3_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V1_Val3_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val3_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val3_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Teki1_1_C_V1_Val3_0_0 = Set_Ptn5_0
    ''' </summary>
    ''' <param name="Kazu0"></param>
    ''' <param name="i"></param>
    Private Sub SetPtn5Teki1_1_C_V1_Val3_0_0(ByVal Kazu0 As Integer,
                                             ByVal i As Integer)
        If ch_Teki1_1_C_V1_Val3_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_C_V1_Val3_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Teki1_1_C_V1_Val3_0_0 = Set
    ''' </summary>
    ''' <param name="Kazu0"></param>
    Private Sub SetTeki1_1_C_V1_Val3_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer
        If m_Back_No = 1 Then
            ch_Teki1_1_C_V1_Val3_0_0_cnt(Kazu0) += 1
            If Kazu0 = ch_Teki1_1_MAX Then
                For i = 0 To 19
                    SetPtn5Teki1_1_C_V1_Val3_0_0(Kazu0, i)
                Next
                ' The reset comes after the loop, as in the second group, so slot 19 still spawns
                ' at 95 and the cycle length stays 95 calls.
                If ch_Teki1_1_C_V1_Val3_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_V1_Val3_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Teki1_1_C_V1_Val3_0_0 = Move_Ptn1
    ''' </summary>
    ''' <param name="ie0"></param>
    ''' <param name="ie1"></param>
    ''' <param name="KakuDo0"></param>
    ''' <param name="KakuDo1"></param>
    ''' <param name="KakuDo2"></param>
    Private Sub MoveTeki1_1_C_V1_Val3_0_0_Ptn1(ByVal ie0 As Integer,
                                               ByVal ie1 As Integer,
                                               ByVal KakuDo0 As Integer,
                                               ByVal KakuDo1 As Integer,
                                               ByVal KakuDo2 As Integer)
        If ch_Teki1_1_C_V1_Val3_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V1_Val3_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_C_V1_Val3_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If ch_Teki1_1_C_V1_Val3_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_C_V1_Val3_0_0_drt(ie0, ie1) <= 13 Then
            ch_Teki1_1_C_V1_Val3_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If ch_Teki1_1_C_V1_Val3_0_0_drt(ie0, ie1) >= 14 And ch_Teki1_1_C_V1_Val3_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_C_V1_Val3_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        If ch_Teki1_1_C_V1_Val3_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_C_V1_Val3_0_0_drt(ie0, ie1) = 3
        End If
    End Sub
    ''' <summary>
    ''' Teki1_1_C_V1_Val3_0_0 = Move
    ''' </summary>
    Private Sub MoveTeki1_1_C_V1_Val3_0_0()
        Dim i, j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 19
                If ch_Teki1_1_C_V1_Val3_0_0_active(i, j) = 1 Then
                    If m_Back_No = 1 Then
                        If i = ch_Teki1_1_MAX Then
                            ch_Teki1_1_C_V1_Val3_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                ' With both turn rates 0 the heading stays π from tick 1 on, so
                                ' these bullets travel straight toward smaller x at 9 px per tick
                                ' with y fixed. For example, a bullet spawned at x 500 is retired
                                ' after 70 ticks, since 500 − 9·70 = −130.
                                MoveTeki1_1_C_V1_Val3_0_0_Ptn1(i, j, 180, 0, 0)
                            End If
                        End If
                    End If
                    ch_Teki1_1_C_V1_Val3_0_0_x(i, j) += ch_Teki1_1_C_V1_Val3_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_C_V1_Val3_0_0_dr(i, j))
                    ch_Teki1_1_C_V1_Val3_0_0_y(i, j) += ch_Teki1_1_C_V1_Val3_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_C_V1_Val3_0_0_dr(i, j))
                    If ch_Teki1_1_C_V1_Val3_0_0_x(i, j) <= -130 Or ch_Teki1_1_C_V1_Val3_0_0_x(i, j) >= 1410 Or
                       ch_Teki1_1_C_V1_Val3_0_0_y(i, j) <= -60 Or ch_Teki1_1_C_V1_Val3_0_0_y(i, j) >= 780 Then
                        ch_Teki1_1_C_V1_Val3_0_0_x(i, j) = 3830
                        ch_Teki1_1_C_V1_Val3_0_0_y(i, j) = 355
                        ch_Teki1_1_C_V1_Val3_0_0_dx(i, j) = 0
                        ch_Teki1_1_C_V1_Val3_0_0_dy(i, j) = 0
                        ch_Teki1_1_C_V1_Val3_0_0_active(i, j) = 0
                    End If
                    If ch_Teki1_1_C_V1_Val3_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_C_V1_Val3_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_V1_Val3_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_V1_Val3_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_V1_Val3_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Teki1_1_C_V1_Val3_0_0 = Draw
    ''' </summary>
    ''' <param name="CanvasWork"></param>
    Private Sub DrawTeki1_1_C_V1_Val3_0_0(ByVal CanvasWork As Bitmap)
        Dim i, j As Integer
        If m_Back_No = 1 Then
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For j = 0 To 19
                    If ch_Teki1_1_C_V1_Val3_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim mat As New Matrix()
                        mat.RotateAt(CInt(180 + ch_Teki1_1_C_V1_Val3_0_0_dr(i, j) * 180 / Math.PI),
                                     New Point(CInt(ch_Teki1_1_C_V1_Val3_0_0_x(i, j)), CInt(ch_Teki1_1_C_V1_Val3_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        If i = ch_Teki1_1_MAX Then
                            ' The large 190×326 sprite is centered on (x, y) with offsets 95 and
                            ' 163 so that it rotates about its middle.
                            g.DrawImage(PicFbs0_2_Val01.Image,
                                        New Rectangle(New Point(CInt(ch_Teki1_1_C_V1_Val3_0_0_x(i, j) - 95), CInt(ch_Teki1_1_C_V1_Val3_0_0_y(i, j) - 163)), New Size(190, 326)),
                                        New Rectangle(New Point(0, 0), New Size(190, 326)),
                                        GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If
    End Sub
#End Region
#Region "Teki1_1_UD_V2_Val0_0_0"
    '
    '----------------------------------------
    'Teki1_1_UD_V2_Val0_0_0
    '----------------------------------------
    ''' <summary>
    ''' Teki1_1_UD_V2_Val0_0_0 = Initialization
    ''' </summary>
    Private Sub InitTeki1_1_UD_V2_Val0_0_0()
        Dim i, j As Integer
        ' This is the same parking reset as the other groups, but each row has 40 slots, split
        ' into two lanes of 20.
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 39
                ch_Teki1_1_UD_V2_Val0_0_0_x(i, j) = 3830
                ch_Teki1_1_UD_V2_Val0_0_0_y(i, j) = 355
                ch_Teki1_1_UD_V2_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_UD_V2_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_UD_V2_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_UD_V2_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_UD_V2_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_UD_V2_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_UD_V2_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_UD_V2_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_UD_V2_Val0_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_UD_V2_Val0_0_0_cnt(i) = 0
        Next
    End Sub
    ''' <summary>
    ''' Teki1_1_UD_V2_Val0_0_0 = Put
    ''' </summary>
    ''' <param name="Kazu0"></param>
    ''' <param name="Kazu1"></param>
    Private Sub PutTeki1_1_UD_V2_Val0_0_0(ByVal Kazu0 As Integer,
                                          ByVal Kazu1 As Integer)
        If ch_Teki1_1_UD_V2_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                ' Position is written only when m_Back_No is 1 and only for row 41, which is
                ' compared as a literal. Any other call keeps the slot's previous coordinates.
                If Kazu0 = 41 Then
                    ' Slots 0 to 19 form the upper lane: x = Px − 386 − 6·Rt1_2 + 6·Rt1_5 (since
                    ' −185 − 235 + 34 = −386), and y = Py − 74.
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_UD_V2_Val0_0_0_x(Kazu0, Kazu1) = _
                                    ch_Teki1_1_Px(Kazu0) - 185 - 235 - 6 * ch_Teki1_1_Rt1_2(Kazu0) + 6 * ch_Teki1_1_Rt1_5(Kazu0) + 34
                        ch_Teki1_1_UD_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 89
                    End If
                    ' Slots 20 to 39 form the lower lane, using Rt1_3 and Rt1_6 for x, with y = Py
                    ' + 104, which is 178 px below the upper lane.
                    If Kazu1 >= 20 And Kazu1 <= 39 Then
                        ch_Teki1_1_UD_V2_Val0_0_0_x(Kazu0, Kazu1) = _
                                    ch_Teki1_1_Px(Kazu0) - 185 - 235 - 6 * ch_Teki1_1_Rt1_3(Kazu0) + 6 * ch_Teki1_1_Rt1_6(Kazu0) + 34
                        ch_Teki1_1_UD_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 89
                    End If
                End If
            End If
            ' Every slot 0 to 39 gets speed 10 on both axes and heading π. With dr = π the bullet
            ' moves 10 px per tick toward smaller x.
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_UD_V2_Val0_0_0_dx(Kazu0, Kazu1) = 0 + 10
                ch_Teki1_1_UD_V2_Val0_0_0_dy(Kazu0, Kazu1) = 0 + 10
            End If
            If Kazu1 >= 0 And Kazu1 <= 39 Then
                ch_Teki1_1_UD_V2_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
            End If
            ' drt starts at 0 and stf at 1, matching the other groups' Put, so any tick schedule
            ' driven by drt begins from its first step.
            ch_Teki1_1_UD_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_UD_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_UD_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_UD_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_UD_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_UD_V2_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Teki1_1_UD_V2_Val0_0_0 = Set_Ptn5_0
    ''' </summary>
    ''' <param name="Kazu0"></param>
    ''' <param name="i"></param>
    Private Sub SetPtn5Teki1_1_UD_V2_Val0_0_0(ByVal Kazu0 As Integer,
                                              ByVal i As Integer)
        ' Each match puts slot i and its partner 20 + i together, so the upper and lower lanes
        ' spawn in pairs on the same tick, five ticks apart per pair.
        If ch_Teki1_1_UD_V2_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_UD_V2_Val0_0_0(Kazu0, i)
            PutTeki1_1_UD_V2_Val0_0_0(Kazu0, 20 + i)
        End If
    End Sub
#End Region

End Class
