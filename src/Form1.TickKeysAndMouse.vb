' Runs the game loop on each Timer1 tick and turns keyboard, mouse and menu input into the form
' fields that those ticks read. Each tick checks m_GameTime against fixed values, then increments
' it. It passes CanvasWork through a fixed sequence of Display and Draw calls, runs the Move and
' Put routines plus MoveTeki1_1 for each index, and finally calls Refresh. The key handlers set
' flags such as Keys_Up and ch_Jiki1_1_Shot1_1_Py_Ft. Enter, T and the game-start menu call
' InitData1_1 and move m_GameTime to a starting value, and that value decides which time-gated
' branches run from then on.
Option Explicit On

Imports System.ComponentModel.Design
Imports System.Drawing.Drawing2D
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' One frame of the game. The m_GameTime checks run on the value from before this tick's
    ''' increment, so a handler that sets m_GameTime decides what the following ticks do.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' InitData1_1 runs only when the counter hits one of these exact values. After Enter sets
        ' 199, this tick does not match and the counter becomes 200. The next tick matches 200,
        ' runs InitData1_1, and leaves the counter at 201, where the movement keys start to work.
        ' Or is not short-circuiting in VB, but all three operands are plain comparisons, so that
        ' has no effect here.
        If m_GameTime = -400 Or m_GameTime = 200 Or m_GameTime = 8990 Then
            InitData1_1()
        End If
        ' The score counters are cleared only for a run started with m_Back_No = 1, as Enter sets
        ' it. Runs started by T or the game-start menu set m_Back_No to 0, so at 200 they still
        ' get InitData1_1 but not this reset.
        If m_Back_No = 1 And m_GameTime = 200 Then
            m_Score = 0
            m_Gekituisuu = 0
            m_Itemusuu = 0
            m_CoinItemusuu = 0
            m_Bladesuu = 0
            m_Totalsuu = 0
        End If
        ' The increment comes after both checks above, so each of those values is seen on exactly
        ' one tick unless a handler moves the counter back.
        m_GameTime += 1

        ' Every call from here to DisplayUpDate draws into the same CanvasWork, in this order.
        ' Something drawn later can cover something drawn earlier, so moving a call changes the
        ' layering: backgrounds first, then the objects, then the text, gauges, score and title on
        ' top. B04 is drawn before B03, and the Move calls below keep that same order.
        DisplayBack1_0_0_O_B00(CanvasWork)
        DisplayBack1_0_0_O_B01(CanvasWork)
        DisplayBack1_0_0_O_B02(CanvasWork)
        DisplayBack1_0_0_O_B04(CanvasWork)

        DisplayBack1_0_0_O_B03(CanvasWork)
        DrawTeki1_1_MJ_V5_Val0_0_0(CanvasWork)

        DrawTeki1_1_Bw_M_A_D_V1_Val0_0_0(CanvasWork)

        DrawTeki1_1_Bw_H_A_D_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_BLA_C_V1_Val0_0_0(CanvasWork)
        DisplayTeki1_1(CanvasWork)
        DisplayTeki1_1_Bakuhatuen1_1_0(CanvasWork)

        DisplayItem1_1_1(CanvasWork)
        DrawTeki1_1_C_V1_Val3_0_0(CanvasWork)
        DrawTeki1_1_C_V1_Val2_0_0(CanvasWork)
        DrawTeki1_1_C_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_C_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_UD_V2_Val0_0_0(CanvasWork)
        DrawTeki1_1_CRS_V2_Val0_0_0(CanvasWork)
        DrawTeki1_1_V3_Val1_0_0(CanvasWork)
        DrawTeki1_1_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_V4_Val0_0_0(CanvasWork)
        DrawTeki1_1_V5_Val1_0_0(CanvasWork)
        DrawTeki1_1_V5_Val0_0_0(CanvasWork)
        DrawTeki1_1_V7_Val0_0_0(CanvasWork)
        DrawTeki1_1_V9_Val0_0_0(CanvasWork)
        DrawTeki1_1_V36_Val0_0_0(CanvasWork)
        DrawTeki1_1_V36_Val0_0_1(CanvasWork)
        DrawTeki1_1_V18_108_En_C_Val0_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_D_Val2_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_D_Val1_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_D_Val0_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_U_Val1_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_U_Val0_0_0(CanvasWork)
        DrawTeki1_1_Bw_D_V1_Val2_0_0(CanvasWork)
        DrawTeki1_1_Bw_D_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_Bw_D_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_Bw_U_V1_Val2_0_0(CanvasWork)
        DrawTeki1_1_Bw_U_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_Bw_U_V1_Val0_0_0(CanvasWork)

        DisplayJiki1_1_Shot1_1_1_Stb1_1_1(CanvasWork)
        DisplayJiki1_1Shot1_1_1(CanvasWork)
        DisplayJiki1_1_BladeCircle1_1_1(CanvasWork)
        DisplayJiki1_1_1(CanvasWork)
        DisplayJiki1_1_Bakuhatuen1_1_0(CanvasWork)

        DrawStaffRoll1_1_1(CanvasWork)
        DisplayText_CdCg01(CanvasWork)
        Draw_Score_Ranking(CanvasWork)
        DisplayThankYou1_1_1(CanvasWork)

        DisplayGameClear1_1_1(CanvasWork)
        DisplayGameWarning1_1_1(CanvasWork)
        DisplayGameStart1_1_1(CanvasWork)
        DisplayGameOver1_1_1(CanvasWork)
        Draw_Gage1_1_1(CanvasWork)
        DrawJikiSuu1_1_1(CanvasWork, 600)
        DisplayScore1_1_1(CanvasWork)

        DisplayTitle1_1(CanvasWork)

        DisplayUpDate(CanvasWork)

        ' All movement runs after all drawing. The positions computed on this tick therefore
        ' appear only in the next tick's drawing.
        MoveBack1_0_0_O_B00()
        MoveBack1_0_0_O_B01()
        MoveBack1_0_0_O_B02()
        MoveBack1_0_0_O_B04()
        MoveBack1_0_0_O_B03()

        ' MoveJiki1_1 runs before the shot routines. On the same tick, the shot routines then see
        ' the position that MoveJiki1_1 has just updated.
        MoveJiki1_1()
        SetJiki1_1Shot1_1_J1()
        MoveJiki1_1Shot1_1()
        MoveJiki1_1_Stb1_1_Shot1_1()
        MoveJiki1_1_Bakuhatuen1_1_0()
        Game_Loop0_0()
        PutGameNo01()
        PutEnemyRoll01(9000)
        Put_Teki1_1_Tama_No1()

        ' Indices 0 through 49 are moved by explicit calls, followed by ch_Teki1_1_MAX. Changing
        ' how many slots are used means editing this list by hand. If ch_Teki1_1_MAX is one of 0
        ' to 49, that index is moved twice per tick.
        MoveTeki1_1(0)
        MoveTeki1_1(1)
        MoveTeki1_1(2)
        MoveTeki1_1(3)
        MoveTeki1_1(4)
        MoveTeki1_1(5)
        MoveTeki1_1(6)
        MoveTeki1_1(7)
        MoveTeki1_1(8)
        MoveTeki1_1(9)
        MoveTeki1_1(10)
        MoveTeki1_1(11)
        MoveTeki1_1(12)
        MoveTeki1_1(13)
        MoveTeki1_1(14)
        MoveTeki1_1(15)
        MoveTeki1_1(16)
        MoveTeki1_1(17)
        MoveTeki1_1(18)
        MoveTeki1_1(19)
        MoveTeki1_1(20)
        MoveTeki1_1(21)
        MoveTeki1_1(22)
        MoveTeki1_1(23)
        MoveTeki1_1(24)
        MoveTeki1_1(25)
        MoveTeki1_1(26)
        MoveTeki1_1(27)
        MoveTeki1_1(28)
        MoveTeki1_1(29)
        MoveTeki1_1(30)
        MoveTeki1_1(31)
        MoveTeki1_1(32)
        MoveTeki1_1(33)
        MoveTeki1_1(34)
        MoveTeki1_1(35)
        MoveTeki1_1(36)
        MoveTeki1_1(37)
        MoveTeki1_1(38)
        MoveTeki1_1(39)
        MoveTeki1_1(40)
        MoveTeki1_1(41)
        MoveTeki1_1(42)
        MoveTeki1_1(43)
        MoveTeki1_1(44)
        MoveTeki1_1(45)
        MoveTeki1_1(46)
        MoveTeki1_1(47)
        MoveTeki1_1(48)
        MoveTeki1_1(49)
        MoveTeki1_1(ch_Teki1_1_MAX)
        MoveTeki1_1_Bakuhatuen1_1_0()
        MoveItem1_1()
        ' This check runs after every Move routine, so points gained on this tick count at once.
        ' The reset of m_Score at 200 never lowers m_HiScore.
        If m_Score > m_HiScore Then m_HiScore = m_Score
        Play_Sound_Bgm1_1_1()
        ' Refresh invalidates the form and repaints it before the handler returns, so each tick
        ' ends with a repaint.
        Refresh()
    End Sub
    ''' <summary>
    ''' Turns the held-direction flags into velocities of size 20 + ch_Item1_1_Jiki1_1_Speed. For
    ''' example, a speed of 5 with Up held gives Dy = -25. Down is checked after Up, so it wins when
    ''' both flags are 1; in the same way, Right wins over Left.
    ''' </summary>
    Private Sub Keys_Down_Set()
        If Keys_Up = 1 Then
            ch_Jiki1_1_Dy = -(20 + ch_Item1_1_Jiki1_1_Speed)
        End If
        If Keys_Down = 1 Then
            ch_Jiki1_1_Dy = 20 + ch_Item1_1_Jiki1_1_Speed
        End If
        If Keys_Left = 1 Then
            ch_Jiki1_1_Dx = -(20 + ch_Item1_1_Jiki1_1_Speed)
        End If
        If Keys_Right = 1 Then
            ch_Jiki1_1_Dx = 20 + ch_Item1_1_Jiki1_1_Speed
        End If

    End Sub
    ''' <summary>
    ''' Dy is zeroed whenever either vertical flag is 0, and Dx whenever either horizontal flag is
    ''' 0. A nonzero Dy survives this call only while both Keys_Up and Keys_Down are 1, and the same
    ''' holds for Dx.
    ''' </summary>
    Private Sub Keys_Up_Set()
        If Keys_Up = 0 Then
            ch_Jiki1_1_Dy = 0
        End If
        If Keys_Down = 0 Then
            ch_Jiki1_1_Dy = 0
        End If
        If Keys_Left = 0 Then
            ch_Jiki1_1_Dx = 0
        End If
        If Keys_Right = 0 Then
            ch_Jiki1_1_Dx = 0
        End If

    End Sub

    ''' <summary>
    ''' Windows sends repeated KeyDown events while a key is held, so each branch here can run many
    ''' times for one press.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Up
                ' Direction flags are accepted only from m_GameTime 201 on. That is the tick after
                ' InitData1_1 runs at 200, so a key held earlier does nothing until it repeats.
                If m_GameTime >= 201 Then
                    Keys_Up = 1
                    ' Each repeat adds 4 to Sx1_2 while it is between 0 and 10, and 5 to Sy1_2
                    ' while it is between 0 and 16. Starting from 0, Sx1_2 goes 0, 4, 8, 12 and
                    ' stops at 12; Sy1_2 goes 0, 5, 10, 15, 20 and stops at 20. The Down branch
                    ' ramps Sx1_1 and Sy1_1 the same way.
                    If 0 <= ch_Jiki1_1_Sx1_2 And ch_Jiki1_1_Sx1_2 <= 10 Then
                        ch_Jiki1_1_Sx1_2 += 4
                    End If
                    If 0 <= ch_Jiki1_1_Sy1_2 And ch_Jiki1_1_Sy1_2 <= 16 Then
                        ch_Jiki1_1_Sy1_2 += 5
                    End If
                End If
                ' In the window from -1200 to 200, the arrow keys set m_Jiki_No instead of moving:
                ' Up or Down give 3, Left gives 1, Right gives 2. The window and the movement gate
                ' at 201 do not overlap, so one press never does both.
                If m_GameTime >= -1200 And m_GameTime <= 200 Then
                    m_Jiki_No = 3
                End If
            Case Keys.Down
                If m_GameTime >= 201 Then
                    Keys_Down = 1
                    If 0 <= ch_Jiki1_1_Sx1_1 And ch_Jiki1_1_Sx1_1 <= 10 Then
                        ch_Jiki1_1_Sx1_1 += 4
                    End If
                    If 0 <= ch_Jiki1_1_Sy1_1 And ch_Jiki1_1_Sy1_1 <= 16 Then
                        ch_Jiki1_1_Sy1_1 += 5
                    End If
                End If
                If m_GameTime >= -1200 And m_GameTime <= 200 Then
                    m_Jiki_No = 3
                End If

            Case Keys.Left
                If m_GameTime >= 201 Then
                    Keys_Left = 1
                End If
                If m_GameTime >= -1200 And m_GameTime <= 200 Then
                    m_Jiki_No = 1
                End If
            Case Keys.Right
                If m_GameTime >= 201 Then
                    Keys_Right = 1
                End If
                If m_GameTime >= -1200 And m_GameTime <= 200 Then
                    m_Jiki_No = 2
                End If
            Case Keys.Space
                ' Twelve keys share this pattern. Space, V, B, N, M, D, F, G, H, J, K and L select
                ' ch_Jiki1_1_Shot1_1_No 0 through 11 and set the Py_Ft flag. All of them are
                ' ignored while m_Jiki_No is below 1.
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 0
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If
            Case Keys.V
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 1
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If
            Case Keys.B
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 2
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If
            Case Keys.N
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 3
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If
            Case Keys.M
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 4
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If
            Case Keys.D
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 5
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If
            Case Keys.F
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 6
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If
            Case Keys.G
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 7
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If
            Case Keys.H
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 8
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If
            Case Keys.J
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 9
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If
            Case Keys.K
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 10
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If
            Case Keys.L
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 11
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If
            Case Keys.T
                ' T restarts at -1600 with m_Back_No = 0. The first 400 ticks fall before the
                ' -1200 window, so arrow keys do nothing during them. After that, InitData1_1 runs
                ' again at -400 and at 200.
                InitData1_1()
                m_Back_No = 0
                m_GameTime = -1600
            Case Keys.U

                m_SpeedUp_On = 1

            Case Keys.I

                m_SpeedUp_On = 0

            Case Keys.O

                m_Muteki_On = 1

            Case Keys.P

                m_Muteki_On = 0

            Case Keys.Q

                ' Q cycles m_Haikei_No through 0 to 4. For example, 4 becomes 5 and is wrapped
                ' back to 0.
                m_Haikei_No += 1
                If m_Haikei_No >= 5 Then
                    m_Haikei_No = 0
                End If
            Case Keys.W

            Case Keys.E

            Case Keys.R

            Case Keys.Z

                ' Z, X and C set m_Jiki_No to 1 with no m_GameTime check, which lets the shot keys
                ' through at any time.
                m_Jiki_No = 1

            Case Keys.X

                m_Jiki_No = 1

            Case Keys.C

                m_Jiki_No = 1

            Case Keys.S

                ' S stops Timer1, freezing drawing, movement and Refresh together, and A restarts
                ' it. Key events are still handled while the timer is stopped, so flags can change
                ' during the pause.
                If Timer1.Enabled = True Then
                    Timer1.Enabled = False
                End If


            Case Keys.A

                If Timer1.Enabled = False Then
                    Timer1.Enabled = True
                End If

            Case Keys.F1

            Case Keys.F2

            Case Keys.F3

                ' F3 and F4 clear and set m_Jiki_Suu_Gage_On, F5 and F6 do the same for
                ' m_Score_On, and F9 and F10 for Tenmetu.
                m_Jiki_Suu_Gage_On = 0

            Case Keys.F4

                m_Jiki_Suu_Gage_On = 1

            Case Keys.F5

                m_Score_On = 0

            Case Keys.F6

                m_Score_On = 1

            Case Keys.F7

            Case Keys.F8

            Case Keys.F9

                Tenmetu = 0

            Case Keys.F10

                Tenmetu = 1

            Case Keys.F11

                ' F11 restores a sizable border and F12 removes it.
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable

            Case Keys.F12

                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None

            Case Keys.Escape
                ' Stops any sound played through My.Computer.Audio before the form closes.
                My.Computer.Audio.Stop()
                Close()
            Case Keys.Enter
                ' Enter resets with m_Back_No = 1 and puts the counter one tick before 200. As
                ' traced at the top of Timer1_Tick, that gives InitData1_1 plus the score reset on
                ' the next tick. During ticks 199 and 200 the arrow keys can still set m_Jiki_No.
                InitData1_1()
                m_Back_No = 1
                m_GameTime = 199
        End Select


    End Sub
    ''' <summary>
    ''' Releasing a key undoes only what its KeyDown branch set, and it has no m_GameTime gate.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Up
                Keys_Up = 0

                ' The value is set to -1 and then clamped, so the net effect is always 0. The ramp
                ' therefore restarts from 0 on the next press. The Down branch does the same for
                ' Sx1_1 and Sy1_1.
                ch_Jiki1_1_Sx1_2 = -1
                If ch_Jiki1_1_Sx1_2 <= 0 Then
                    ch_Jiki1_1_Sx1_2 = 0
                End If
                ch_Jiki1_1_Sy1_2 = -1
                If ch_Jiki1_1_Sy1_2 <= 0 Then
                    ch_Jiki1_1_Sy1_2 = 0
                End If
            Case Keys.Down
                Keys_Down = 0
                ch_Jiki1_1_Sx1_1 = -1
                If ch_Jiki1_1_Sx1_1 <= 0 Then
                    ch_Jiki1_1_Sx1_1 = 0
                End If
                ch_Jiki1_1_Sy1_1 = -1
                If ch_Jiki1_1_Sy1_1 <= 0 Then
                    ch_Jiki1_1_Sy1_1 = 0
                End If

            ' Only the flags are cleared here. Dx and Dy change only when Keys_Up_Set or
            ' Keys_Down_Set runs.
            Case Keys.Left
                Keys_Left = 0
            Case Keys.Right
                Keys_Right = 0
            ' Every shot key clears the same Py_Ft flag. Releasing one shot key while another is
            ' still held therefore stops firing until the held key's next repeat sets the flag
            ' again.
            Case Keys.Space
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.V
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.B
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.N
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.M
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.D
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.F
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.G
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.H
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.J
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.K
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.L
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If
            ' These keys have no release action.
            Case Keys.PageUp

            Case Keys.PageDown

            Case Keys.End

            Case Keys.Home

            Case Keys.C

            Case Keys.E

            Case Keys.I

            Case Keys.O

            Case Keys.P

            Case Keys.Q

            Case Keys.R

            Case Keys.S

            Case Keys.T

            Case Keys.U


        End Select

    End Sub

    ''' <summary>
    ''' Applies a click only when the shared counter Click_Shot_No equals Cnt. It then sets the
    ''' firing flag and shot number St_No, as long as m_Jiki_No is at least 1.
    ''' </summary>
    Private Sub Click_Shot_Ptn(ByVal Cnt As Integer, ByVal St_No As Integer)
        If Click_Shot_No = Cnt Then
            If m_Jiki_No >= 1 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = St_No
            End If
        End If
    End Sub
    ''' <summary>
    ''' With mouse play on and m_GameTime in 201 to 8000, each click advances the counter, and
    ''' exactly one Click_Shot_Ptn call matches, giving shot number counter minus 1. A counter of 0
    ''' becomes 1 and selects shot 0. The twelfth click reaches 12, selects shot 11, and is reset to
    ''' 0, so clicks cycle through shots 0 to 11.
    ''' </summary>
    Private Sub Form1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        If m_Mouse_Play_On = 1 Then
            If m_GameTime >= 201 And m_GameTime <= 8000 Then
                Click_Shot_No += 1
                Click_Shot_Ptn(1, 0)
                Click_Shot_Ptn(2, 1)
                Click_Shot_Ptn(3, 2)
                Click_Shot_Ptn(4, 3)
                Click_Shot_Ptn(5, 4)
                Click_Shot_Ptn(6, 5)
                Click_Shot_Ptn(7, 6)
                Click_Shot_Ptn(8, 7)
                Click_Shot_Ptn(9, 8)
                Click_Shot_Ptn(10, 9)
                Click_Shot_Ptn(11, 10)
                Click_Shot_Ptn(12, 11)

                If Click_Shot_No >= 12 Then
                    Click_Shot_No = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the position directly from the pointer, offset by 90 and 20. A pointer at (300, 400)
    ''' gives Px 210 and Py 380. This path bypasses the Dx and Dy velocities entirely.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

        If m_GameTime >= 201 And m_GameTime <= 8000 Then
            If m_Mouse_Play_On = 1 Then
                ch_Jiki1_1_Px = e.X - 90
                ch_Jiki1_1_Py = e.Y - 20
            End If
        End If
    End Sub


    Private Sub Form1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DoubleClick

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    ''' <summary>
    ''' Has the same effect as the T key: InitData1_1, m_Back_No = 0 and the counter at -1600.
    ''' </summary>
    Private Sub GameStartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GameStartToolStripMenuItem.Click
        InitData1_1()
        m_Back_No = 0
        m_GameTime = -1600
    End Sub


    ''' <summary>
    ''' Timer1.Interval is in milliseconds and changes only when this item is checked at the time of
    ''' the click. Afterwards every other interval item is unchecked, so at most one stays checked.
    ''' </summary>
    Private Sub Timer5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5ToolStripMenuItem.Click
        If Timer5ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 5
        End If

        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Same pattern for 10 ms: the interval is set only when this item is checked, and every item
    ''' except this one is unchecked.
    ''' </summary>
    Private Sub Timer10ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer10ToolStripMenuItem.Click
        If Timer10ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 10
        End If
        Timer5ToolStripMenuItem.Checked = False

        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    Private Sub Timer15ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer15ToolStripMenuItem.Click
        If Timer15ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 15
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False

        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    Private Sub Timer20ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer20ToolStripMenuItem.Click
        If Timer20ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 20
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False

        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    Private Sub Timer25ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer25ToolStripMenuItem.Click
        If Timer25ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 25
        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False

        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    Private Sub Timer30ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer30ToolStripMenuItem.Click
        If Timer30ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 30
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False

        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    Private Sub Timer35ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer35ToolStripMenuItem.Click
        If Timer35ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 35
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False

        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    Private Sub Timer40ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer40ToolStripMenuItem.Click
        If Timer40ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 40
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False

        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    Private Sub Timer45ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer45ToolStripMenuItem.Click
        If Timer45ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 45
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False

        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Same pattern for 50 ms. Each handler's uncheck list leaves out only its own item, so a new
    ''' interval item must be added to every list.
    ''' </summary>
    Private Sub Timer50ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer50ToolStripMenuItem.Click
        If Timer50ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 50
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False

        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub


End Class
