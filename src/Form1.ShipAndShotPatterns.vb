' Moves, animates and draws the Jiki1_1 sprite, and manages its pool of shots, all from per-frame
' counters. MoveJiki1_1 scripts the position by m_GameTime and m_Back_No, applies key-driven
' movement from time 201 to 8000, clamps the result, and steps the animation, blink and damage
' counters. DisplayJiki1_1_1 then draws the sprite at that position. Shots live in parallel arrays
' indexed 0 to ch_Jiki1_1_Shot1_1_MAX, grouped in bands of 50. SetJiki1_1Shot1_1_J1 advances a
' shared step counter and, through the Set_Ptn helpers, has PutJiki1_1Shot1_1 arm one free slot
' per band, while the MovePtn helpers set or bend a slot's speed and angle. The Init methods must
' run first.
Option Strict On
Option Explicit On

Imports System
Imports System.Math
Imports System.Media

Partial Public Class Form1
    Inherits System.Windows.Forms.Form




    '  自機１_１

    '  クルクルするやつ

    '  自機１キャラ１ショットー１

    Const ch_Jiki1_1_Shot1_1_MAX As Integer = 350 - 1

    ''' <summary>
    ''' Highest enemy index, 56, which sizes the second dimension of the shot's Stb table at 57
    ''' columns.
    ''' </summary>
    Const ch_Teki1_1_MAX As Integer = 35 + 20 + 1

#Region "自機１_１"

    ''' <summary>
    ''' Places the sprite at x = -800 (-5100 + 4300), off the left edge, and y = 330, then zeroes
    ''' its motion, animation, damage and blink counters. Unlike the resets in MoveJiki1_1, it also
    ''' clears the second animation pair and the Bmnt/Bmn pair.
    ''' </summary>
    Private Sub InitJiki1_1()

        ch_Jiki1_1_Px = -5100 + 4300
        ch_Jiki1_1_Py = 330

        ch_Jiki1_1_Dx = 0
        ch_Jiki1_1_Dy = 0

        ch_Jiki1_1_Sx1_1 = 0
        ch_Jiki1_1_Sx1_2 = 0
        ch_Jiki1_1_Sy1_1 = 0
        ch_Jiki1_1_Sy1_2 = 0

        ch_Jiki1_1_BkfCt1_1 = 0
        ch_Jiki1_1_BkfCnt1_1 = 0
        ch_Jiki1_1_BkfCt1_2 = 0
        ch_Jiki1_1_BkfCnt1_2 = 0

        ch_Jiki1_1_BonBon = 0
        ch_Jiki1_1_BonBon_Cnt = 0
        ch_Jiki1_1_BonBon2 = 0
        ch_Jiki1_1_BonBon2_Cnt = 0


        ch_Jiki1_1_Acnt = 0
        ch_Jiki1_1_Acn = 0
        ch_Jiki1_1_Bmnt = 0
        ch_Jiki1_1_Bmn = 0

        ' MoveJiki1_1 runs its scripted moves for any Active value of 1 or more.
        ch_Jiki1_1_Active = 1

    End Sub

    ''' <summary>
    ''' Called once per frame, and every branch keys on exact values of m_GameTime, so skipping or
    ''' repeating a time value changes where the sprite ends up. The order is scripted resets,
    ''' scripted motion, key movement, then clamping, so the clamps always have the last word on
    ''' position.
    ''' </summary>
    Private Sub MoveJiki1_1()

        '  0.移動速度ーー


        If m_Back_No = 0 Then
            ' Stage 0 only: a one-frame reset at time -400 puts the sprite at x = -200 and
            ' restarts its counters.
            If m_GameTime = -400 Then
                ch_Jiki1_1_Px = -200
                ch_Jiki1_1_Py = 330

                ch_Jiki1_1_Dx = 0
                ch_Jiki1_1_Dy = 0

                ch_Jiki1_1_Sx1_1 = 0
                ch_Jiki1_1_Sx1_2 = 0
                ch_Jiki1_1_Sy1_1 = 0
                ch_Jiki1_1_Sy1_2 = 0

                ch_Jiki1_1_BkfCt1_1 = 0
                ch_Jiki1_1_BkfCnt1_1 = 0

                ch_Jiki1_1_BonBon = 0
                ch_Jiki1_1_BonBon_Cnt = 0
                ch_Jiki1_1_BonBon2 = 0
                ch_Jiki1_1_BonBon2_Cnt = 0


                ch_Jiki1_1_Acnt = 0
                ch_Jiki1_1_Acn = 0

                ch_Jiki1_1_Active = 1
            End If
        End If

        '  ======
        If m_Back_No >= 1 Then
            ' Later stages reset at time 200. The scripted block below runs in the same call and
            ' moves x from 100 to -800, so for stages 1 to 10 the entry starts from -800.
            If m_GameTime = 200 Then

                ch_Jiki1_1_Px = 100
                ch_Jiki1_1_Py = 330

                ch_Jiki1_1_Dx = 0
                ch_Jiki1_1_Dy = 0

                ch_Jiki1_1_Sx1_1 = 0
                ch_Jiki1_1_Sx1_2 = 0
                ch_Jiki1_1_Sy1_1 = 0
                ch_Jiki1_1_Sy1_2 = 0

                ch_Jiki1_1_BkfCt1_1 = 0
                ch_Jiki1_1_BkfCnt1_1 = 0

                ch_Jiki1_1_BonBon = 0
                ch_Jiki1_1_BonBon_Cnt = 0
                ch_Jiki1_1_BonBon2 = 0
                ch_Jiki1_1_BonBon2_Cnt = 0


                ch_Jiki1_1_Acnt = 0
                ch_Jiki1_1_Acn = 0

                ch_Jiki1_1_Active = 1
            End If
        End If

        '  ======
        If ch_Jiki1_1_Active >= 1 Then

            If m_Back_No >= 1 And m_Back_No <= 7 Then

                ' Intro glide for stages 1 to 7. Starting from -200 at time -401, the sprite moves
                ' 10 per frame through time -300, which is 102 frames, ending at x = 820 because
                ' no clamp is active yet.
                If m_GameTime = -401 Then
                    ch_Jiki1_1_Px = -200
                    ch_Jiki1_1_Py = 330
                    ch_Jiki1_1_Dx = +10
                End If

                If m_GameTime >= -401 And m_GameTime <= -300 Then
                    ch_Jiki1_1_Dx = +10
                    ch_Jiki1_1_Px = ch_Jiki1_1_Px + ch_Jiki1_1_Dx
                    ch_Jiki1_1_Py = ch_Jiki1_1_Py + ch_Jiki1_1_Dy
                End If

                ' A second scripted pass moves 12 per frame for the 140 frames from 60 to 199,
                ' adding 1680 to x before the jump to -800 at time 200.
                If m_GameTime >= 60 And m_GameTime <= 199 Then
                    ch_Jiki1_1_Dx = 12
                    ch_Jiki1_1_Px = ch_Jiki1_1_Px + ch_Jiki1_1_Dx
                    ch_Jiki1_1_Py = ch_Jiki1_1_Py + ch_Jiki1_1_Dy
                End If


                If m_GameTime = 200 Then
                    ch_Jiki1_1_Px = -800
                    ch_Jiki1_1_Py = 330
                End If

            End If


            If (m_Back_No >= 1 And m_Back_No <= 10) Or (m_Back_No >= 1 And m_Back_No <= 7) Then

                If m_GameTime = 200 Then
                    ch_Jiki1_1_Px = -800
                    ch_Jiki1_1_Py = 330
                End If

                ' Entry run: Dx is 15 for the 60 frames from 201 to 260, and the key block adds it
                ' each frame. If Keys_Down_Set leaves Dx as is, x goes from -800 to -800 + 60 * 15
                ' = 100. At 261, Dx is zeroed so control starts from rest.
                If m_GameTime >= 201 And m_GameTime <= 260 Then
                    If (m_Back_No >= 1 And m_Back_No <= 10) Or (m_Back_No >= 1 And m_Back_No <= 7) Then
                        ch_Jiki1_1_Dx = 15
                    End If
                End If
                If m_GameTime = 261 Then
                    ch_Jiki1_1_Dx = 0
                End If

            End If

        End If


        '  2.キー操作

        If m_GameTime >= 201 And m_GameTime <= 8000 Then

            ' Whatever Keys_Down_Set leaves in Dx and Dy moves the sprite this frame; Keys_Up_Set
            ' runs after the move, so its changes show only on the next frame.
            Keys_Down_Set()

            ch_Jiki1_1_Px = ch_Jiki1_1_Px + ch_Jiki1_1_Dx
            ch_Jiki1_1_Py = ch_Jiki1_1_Py + ch_Jiki1_1_Dy

            Keys_Up_Set()
        End If


        If m_GameTime >= 8001 And m_GameTime <= 8600 Then
            ' Exit run from 8001 to 8600: the step grows by one each frame on top of Dx. Over the
            ' 600 frames, x gains 0 + 1 + ... + 599 = 179,700 plus 600 * Dx, and the right clamp
            ' is off, so the sprite can leave the screen.
            ch_Jiki1_1_Px = ch_Jiki1_1_Px + (ch_Jiki1_1_Dx + (m_GameTime - 8001))
            ch_Jiki1_1_Py = ch_Jiki1_1_Py + ch_Jiki1_1_Dy
        End If


        '  2.画面外に行ったら、再設定ー－

        If m_GameTime >= 261 Then
            ' The left clamp waits until time 261 so the entry from -800 is not pinned at 0; the
            ' right clamp at 800 holds only during key control.
            If ch_Jiki1_1_Px <= 0 Then ch_Jiki1_1_Px = 0
        End If
        If m_GameTime >= 201 And m_GameTime <= 8000 Then
            If ch_Jiki1_1_Px >= 800 Then ch_Jiki1_1_Px = 800
        End If

        ' The vertical range 0 to 670 is enforced on every frame, whatever the time.
        If ch_Jiki1_1_Py <= 0 Then ch_Jiki1_1_Py = 0
        If ch_Jiki1_1_Py >= 670 Then ch_Jiki1_1_Py = 670


        '  3.アニメーションー－

        '  クルクルするやつ

        If m_Back_No >= 0 And m_Back_No <= 7 Then
            ' Triangle wave: Ct runs from 1 to 20, and Cnt rises by one for Ct 1 to 10 and falls
            ' for Ct 11 to 20. Cnt therefore swings from 0 to 10 and back over a 20-frame cycle.
            If ch_Jiki1_1_BkfCt1_1 >= 0 And ch_Jiki1_1_BkfCt1_1 <= 20 Then
                ch_Jiki1_1_BkfCt1_1 += 1
            End If
            If ch_Jiki1_1_BkfCt1_1 >= 1 And ch_Jiki1_1_BkfCt1_1 <= 10 Then
                ch_Jiki1_1_BkfCnt1_1 += 1
            End If
            If ch_Jiki1_1_BkfCt1_1 >= 11 And ch_Jiki1_1_BkfCt1_1 <= 20 Then
                ch_Jiki1_1_BkfCnt1_1 -= 1
            End If
            If ch_Jiki1_1_BkfCt1_1 >= 20 Then ch_Jiki1_1_BkfCt1_1 = 0
        End If


        '  人が１．５人

        If m_Back_No >= 1 And m_Back_No <= 7 Then

            ' 80-frame cycle: Cnt goes up 20, down 40, then up 20, tracing 0 to 20, down to -20,
            ' and back to 0.
            If ch_Jiki1_1_BkfCt1_2 >= 0 And ch_Jiki1_1_BkfCt1_2 <= 80 Then ch_Jiki1_1_BkfCt1_2 += 1

            If ch_Jiki1_1_BkfCt1_2 >= 1 And ch_Jiki1_1_BkfCt1_2 <= 20 Then
                ch_Jiki1_1_BkfCnt1_2 += 1
            End If
            If ch_Jiki1_1_BkfCt1_2 >= 21 And ch_Jiki1_1_BkfCt1_2 <= 40 Then
                ch_Jiki1_1_BkfCnt1_2 -= 1
            End If
            If ch_Jiki1_1_BkfCt1_2 >= 41 And ch_Jiki1_1_BkfCt1_2 <= 60 Then
                ch_Jiki1_1_BkfCnt1_2 -= 1
            End If
            If ch_Jiki1_1_BkfCt1_2 >= 61 And ch_Jiki1_1_BkfCt1_2 <= 80 Then
                ch_Jiki1_1_BkfCnt1_2 += 1
            End If


            If ch_Jiki1_1_BkfCt1_2 >= 80 Then ch_Jiki1_1_BkfCt1_2 = 0

        End If

        '  当たり判定?－

        '  上下ー－

        If m_Back_No >= 0 And m_Back_No <= 7 Then

            ' While Tenmetu is 0 both counters stay at zero, so each blink phase starts fresh.
            If Tenmetu = 0 Then
                ch_Jiki1_1_Acn = 0
                ch_Jiki1_1_Acnt = 0
            End If

            If Tenmetu = 1 Then
                ' Acnt counts from 1 to 10 and Acn follows it up to 9; when Acnt reaches 10 both
                ' reset, giving a 10-frame loop with Acn running 1 to 9.
                If ch_Jiki1_1_Acnt >= 0 And ch_Jiki1_1_Acnt <= 10 Then ch_Jiki1_1_Acnt += 1
                If ch_Jiki1_1_Acnt >= 0 And ch_Jiki1_1_Acnt <= 9 Then ch_Jiki1_1_Acn += 1
                If ch_Jiki1_1_Acnt >= 10 Then
                    ch_Jiki1_1_Acn = 0
                    ch_Jiki1_1_Acnt = 0
                End If
            End If

        End If

        '  ボンボン

        If m_Muteki_On = 0 Then

            ' This runs only when m_Muteki_On is 0; while it is nonzero the sequence freezes at
            ' its current count. Once BonBon is set, Cnt climbs by one each frame: at 21 one is
            ' taken from m_Jiki_Suu, and at 80 the sequence ends.
            If ch_Jiki1_1_BonBon > 0 Then

                If ch_Jiki1_1_BonBon_Cnt >= 0 And ch_Jiki1_1_BonBon_Cnt <= 80 Then ch_Jiki1_1_BonBon_Cnt += 1

                If ch_Jiki1_1_BonBon_Cnt = 20 + 1 Then
                    m_Jiki_Suu -= 1

                    ' Reaching 0 ends the sequence at once, setting Active = 2 and restarting
                    ' ch_GameOver_Scnt. Because Cnt is reset, the frame-80 branch and its
                    ' m_Bladesuu increment are skipped.
                    If m_Jiki_Suu = 0 Then

                        ch_Jiki1_1_BonBon_Cnt = 0
                        ch_Jiki1_1_BonBon = 0
                        ch_Jiki1_1_Active = 2
                        ch_GameOver_Scnt = 0

                    End If

                End If

                If ch_Jiki1_1_BonBon_Cnt >= 80 Then
                    '  ボンボンが続かず消える

                    ch_Jiki1_1_BonBon_Cnt = 0
                    ch_Jiki1_1_BonBon = 0
                    ' The sequence finished without m_Jiki_Suu reaching 0, so clearing BonBon
                    ' stops the counter and m_Bladesuu goes up by one.
                    m_Bladesuu += 1

                End If

            End If
        End If

    End Sub


    ''' <summary>
    ''' Draws only when m_Jiki_No is 1 and Tenmetu is not 1, so the sprite flickers as Tenmetu
    ''' toggles. The image is drawn at 80 by 60 (twice 40 by 30), which matches shots spawning at x
    ''' + 88 and y + 30.
    ''' </summary>
    Private Sub DisplayJiki1_1_1(ByVal CanvasWork As Bitmap)
        Dim px, py As Integer

        px = ch_Jiki1_1_Px : py = ch_Jiki1_1_Py

        If m_Jiki_No = 1 Then
            If Tenmetu = 1 Then
            Else

                Using gJiki As Graphics = Graphics.FromImage(CanvasWork)
                    gJiki.DrawImage(Me.PicJiki01.Image, px, py, 40 * 2, 30 * 2)
                End Using

            End If
        End If

    End Sub

#End Region

#Region "自機１_１ショット１_１"

    ''' <summary>
    ''' Parks each of the 350 slots at -5550, -5550 with no motion and Active at 0, and clears its
    ''' Stb row for all 57 enemy indices. It also restarts the fire-step counter and flag.
    ''' PutJiki1_1Shot1_1 reuses only slots whose Active is 0.
    ''' </summary>
    Private Sub InitJiki1_1Shot1_1()
        Dim i As Integer

        '  自機１ニュートラルー－

        For i = 0 To ch_Jiki1_1_Shot1_1_MAX
            ch_Jiki1_1_Shot1_1_Px(i) = -5550
            ch_Jiki1_1_Shot1_1_Py(i) = -5550

            ch_Jiki1_1_Shot1_1_Dx(i) = 0
            ch_Jiki1_1_Shot1_1_Dy(i) = 0

            ch_Jiki1_1_Shot1_1_Active(i) = 0
            ch_Jiki1_1_Shot1_1_Stf(i) = 0
            ch_Jiki1_1_Shot1_1_Ant(i) = 0
            ch_Jiki1_1_Shot1_1_Drt(i) = 0
            ch_Jiki1_1_Shot1_1_Dr(i) = 0
            Dim ii As Integer
            For ii = 0 To ch_Teki1_1_MAX
                ch_Jiki1_1_Shot1_1_Stb(i, ii) = 0
            Next ii
        Next i

        ch_Jiki1_1_Shot1_1_Py_Ft = 0
        ch_Jiki1_1_Shot1_1_Py_St = 0
    End Sub

    ''' <summary>
    ''' Arms slot m_Suu only if its Active is 0, so a slot still in flight ignores the request. It
    ''' requires stage 0 to 7 and time -1199 to 8000. The spawn point is x + 88 for types 0 to 5 and
    ''' 9, x + 128 for types 6, 7, 8, 10 and 11, and always y + 30.
    ''' </summary>
    Private Sub PutJiki1_1Shot1_1(ByVal m_Suu As Integer)

        '  空ショットサーチー－

        If m_Jiki_No = 1 Then

            If m_Back_No >= 0 And m_Back_No <= 7 Then
                If m_GameTime >= -1199 And m_GameTime <= 8000 Then
                    ' Types 0 to 4 start every band at Dr 0.
                    If ch_Jiki1_1_Shot1_1_No >= 0 And ch_Jiki1_1_Shot1_1_No <= 4 Then
                        If ch_Jiki1_1_Shot1_1_Active(m_Suu) = 0 Then

                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 * 2 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30

                            ch_Jiki1_1_Shot1_1_Stf(m_Suu) = 1
                            ch_Jiki1_1_Shot1_1_Drt(m_Suu) = 0
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 0

                            ch_Jiki1_1_Shot1_1_Active(m_Suu) = 1

                        End If
                    End If
                End If
            End If


            If m_Back_No >= 0 And m_Back_No <= 7 Then
                If m_GameTime >= -1199 And m_GameTime <= 8000 Then

                    ' Types 5 and 9 start bands 0 to 2 (slots 0 to 149) at Dr 0 and higher bands
                    ' at π, which is 180 degrees. With the five-band pattern, those higher bands
                    ' are slots 150 to 249.
                    If ch_Jiki1_1_Shot1_1_No = 5 Or ch_Jiki1_1_Shot1_1_No = 9 Then

                        If ch_Jiki1_1_Shot1_1_Active(m_Suu) = 0 Then

                            If m_Suu >= 0 And m_Suu <= 50 * 3 - 1 Then
                                ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 * 2 + 8
                                ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                                ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 0
                            End If

                            If m_Suu >= 50 * 3 And m_Suu <= 50 * 4 - 1 Then
                                ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 * 2 + 8
                                ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                                ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                            End If

                            If m_Suu >= 50 * 4 And m_Suu <= 50 * 5 - 1 Then
                                ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 * 2 + 8
                                ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                                ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                            End If

                            If m_Suu >= 50 * 5 And m_Suu <= 50 * 6 - 1 Then
                                ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 * 2 + 8
                                ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                                ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                            End If

                            If m_Suu >= 50 * 6 And m_Suu <= ch_Jiki1_1_Shot1_1_MAX Then
                                ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 * 2 + 8
                                ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                                ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                            End If

                            ch_Jiki1_1_Shot1_1_Stf(m_Suu) = 1
                            ch_Jiki1_1_Shot1_1_Drt(m_Suu) = 0

                            ch_Jiki1_1_Shot1_1_Active(m_Suu) = 1
                        End If
                    End If

                    ' Type 6 uses the same angle split as 5 and 9 but the wider offset; under the
                    ' seven-band pattern, bands 3 to 6 start at π.
                    If ch_Jiki1_1_Shot1_1_No = 6 Then
                        If ch_Jiki1_1_Shot1_1_Active(m_Suu) = 0 Then

                            If m_Suu >= 0 And m_Suu <= 50 * 3 - 1 Then
                                ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 60 * 2 + 8
                                ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                                ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 0
                            End If

                            If m_Suu >= 50 * 3 And m_Suu <= 50 * 4 - 1 Then
                                ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 60 * 2 + 8
                                ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                                ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                            End If

                            If m_Suu >= 50 * 4 And m_Suu <= 50 * 5 - 1 Then
                                ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 60 * 2 + 8
                                ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                                ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                            End If

                            If m_Suu >= 50 * 5 And m_Suu <= 50 * 6 - 1 Then
                                ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 60 * 2 + 8
                                ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                                ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                            End If

                            If m_Suu >= 50 * 6 And m_Suu <= ch_Jiki1_1_Shot1_1_MAX Then
                                ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 60 * 2 + 8
                                ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                                ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                            End If

                            ch_Jiki1_1_Shot1_1_Stf(m_Suu) = 1
                            ch_Jiki1_1_Shot1_1_Drt(m_Suu) = 0

                            ch_Jiki1_1_Shot1_1_Active(m_Suu) = 1
                        End If

                    End If
                End If
            End If
        End If


        ' This block sits outside the m_Jiki_No test, but SetJiki1_1Shot1_1_J1 only calls in with
        ' m_Jiki_No = 1. Types 7, 8, 10 and 11 keep only band 0 at Dr 0 and start bands 1 to 6 at
        ' π.
        If m_Back_No >= 0 And m_Back_No <= 7 Then
            If m_GameTime >= -1199 And m_GameTime <= 8000 Then

                If ch_Jiki1_1_Shot1_1_No = 7 Or ch_Jiki1_1_Shot1_1_No = 8 Or ch_Jiki1_1_Shot1_1_No = 10 Or ch_Jiki1_1_Shot1_1_No = 11 Then

                    If ch_Jiki1_1_Shot1_1_Active(m_Suu) = 0 Then

                        If m_Suu >= 0 And m_Suu <= 50 - 1 Then
                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 60 * 2 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 0
                        End If

                        If m_Suu >= 50 And m_Suu <= 50 * 2 - 1 Then
                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 60 * 2 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                        End If

                        If m_Suu >= 50 * 2 And m_Suu <= 50 * 3 - 1 Then
                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 60 * 2 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                        End If

                        If m_Suu >= 50 * 3 And m_Suu <= 50 * 4 - 1 Then
                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 60 * 2 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                        End If

                        If m_Suu >= 50 * 4 And m_Suu <= 50 * 5 - 1 Then
                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 60 * 2 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                        End If

                        If m_Suu >= 50 * 5 And m_Suu <= 50 * 6 - 1 Then
                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 60 * 2 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                        End If

                        If m_Suu >= 50 * 6 And m_Suu <= ch_Jiki1_1_Shot1_1_MAX Then
                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 60 * 2 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                        End If

                        ch_Jiki1_1_Shot1_1_Stf(m_Suu) = 1
                        ch_Jiki1_1_Shot1_1_Drt(m_Suu) = 0

                        ch_Jiki1_1_Shot1_1_Active(m_Suu) = 1
                    End If
                End If

            End If
        End If

    End Sub


    ''' <summary>
    ''' Fires only on the call where the step counter equals 2 * si, arming one slot in each of
    ''' bands 0 to 2, so the caller's loop yields one volley per even step.
    ''' </summary>
    Private Sub Set_Ptn_Jiki1_1Shot1_1_J1_n3(ByVal si As Integer)
        '  ちぎり五角形
        If ch_Jiki1_1_Shot1_1_Py_St = 2 * si Then
            PutJiki1_1Shot1_1(0 + si)
            PutJiki1_1Shot1_1(50 + si)
            PutJiki1_1Shot1_1(100 + si)
        End If
    End Sub

    ''' <summary>
    ''' Same as the three-band version, but over bands 0 to 4.
    ''' </summary>
    Private Sub Set_Ptn_Jiki1_1Shot1_1_J1_n5(ByVal si As Integer)
        '  ちぎり五角形
        If ch_Jiki1_1_Shot1_1_Py_St = 2 * si Then

            PutJiki1_1Shot1_1(0 + si)
            PutJiki1_1Shot1_1(50 + si)
            PutJiki1_1Shot1_1(100 + si)
            PutJiki1_1Shot1_1(150 + si)
            PutJiki1_1Shot1_1(200 + si)
        End If
    End Sub

    ''' <summary>
    ''' Seven bands, 0 to 6; with si at most 49, the top slot is 300 + 49 = 349, the last index.
    ''' </summary>
    Private Sub Set_Ptn_Jiki1_1Shot1_1_J1_n7(ByVal si As Integer)
        '  ちぎり五角形
        If ch_Jiki1_1_Shot1_1_Py_St = 2 * si Then

            PutJiki1_1Shot1_1(0 + si)
            PutJiki1_1Shot1_1(50 + si)
            PutJiki1_1Shot1_1(100 + si)
            PutJiki1_1Shot1_1(150 + si)
            PutJiki1_1Shot1_1(200 + si)
            PutJiki1_1Shot1_1(250 + si)
            PutJiki1_1Shot1_1(300 + si)
        End If
    End Sub


    ''' <summary>
    ''' Each call with Py_Ft = 1 and m_Jiki_No = 1 adds one to Py_St and scans every si, but only si
    ''' = Py_St / 2 matches, so odd steps fire nothing. Example: at Py_St 2, type 0 fires slots 1,
    ''' 51 and 101. At Py_St 98, si = 49 fires and then Py_St wraps to 0; the next call makes it 1,
    ''' so si 0 is never chosen. One cycle is 98 calls with 49 volleys.
    ''' </summary>
    Private Sub SetJiki1_1Shot1_1_J1()
        Dim i As Integer

        '  自機１_１ショット／挿入

        If ch_Jiki1_1_Shot1_1_Py_Ft = 1 Then
            If m_Jiki_No = 1 Then

                ch_Jiki1_1_Shot1_1_Py_St += 1

                ' The type picks the band count: 0 uses three bands; 1, 3, 5 and 9 use five; 2, 4,
                ' 6, 7, 8, 10 and 11 use seven. Any other type matches no group, so nothing fires
                ' and Py_St is not wrapped.
                If ch_Jiki1_1_Shot1_1_No = 0 Then
                    For i = 0 To ch_Jiki1_1_Shot1_1_MAX
                        Set_Ptn_Jiki1_1Shot1_1_J1_n3(i)
                    Next i
                    If ch_Jiki1_1_Shot1_1_Py_St >= 49 * 2 Then ch_Jiki1_1_Shot1_1_Py_St = 0
                End If

                If ch_Jiki1_1_Shot1_1_No = 1 Or ch_Jiki1_1_Shot1_1_No = 3 Or
                ch_Jiki1_1_Shot1_1_No = 5 Or ch_Jiki1_1_Shot1_1_No = 9 Then
                    For i = 0 To ch_Jiki1_1_Shot1_1_MAX
                        Set_Ptn_Jiki1_1Shot1_1_J1_n5(i)
                    Next i
                    If ch_Jiki1_1_Shot1_1_Py_St >= 49 * 2 Then ch_Jiki1_1_Shot1_1_Py_St = 0
                End If

                If ch_Jiki1_1_Shot1_1_No = 2 Or ch_Jiki1_1_Shot1_1_No = 4 Or
                ch_Jiki1_1_Shot1_1_No = 6 Or ch_Jiki1_1_Shot1_1_No = 7 Or
                ch_Jiki1_1_Shot1_1_No = 8 Or ch_Jiki1_1_Shot1_1_No = 10 Or
                ch_Jiki1_1_Shot1_1_No = 11 Then
                    For i = 0 To ch_Jiki1_1_Shot1_1_MAX
                        Set_Ptn_Jiki1_1Shot1_1_J1_n7(i)
                    Next i
                    If ch_Jiki1_1_Shot1_1_Py_St >= 49 * 2 Then ch_Jiki1_1_Shot1_1_Py_St = 0
                End If

            End If
        End If

    End Sub


    ''' <summary>
    ''' Sets both Dx and Dy of the slot to the same value.
    ''' </summary>
    Private Sub MovePtnJiki1_1Shot1_1_Scr1_1(ByVal Jst001 As Integer, ByVal Suuji1 As Integer)
        ch_Jiki1_1_Shot1_1_Dx(Jst001) = Suuji1
        ch_Jiki1_1_Shot1_1_Dy(Jst001) = Suuji1
    End Sub

    ''' <summary>
    ''' Converts whole degrees to radians; for example, 90 gives π / 2.
    ''' </summary>
    Private Sub MovePtnJiki1_1Shot1_1_Dr1_1(ByVal Jst001 As Integer, ByVal Suuji1 As Integer)
        '  ちぎり五角形、直線
        ch_Jiki1_1_Shot1_1_Dr(Jst001) = Suuji1 * Math.PI / 180
    End Sub

    ''' <summary>
    ''' Drt is only read and reset here, never advanced, and serves as the slot's step count. Steps
    ''' 1 to 10 turn Dr by 9 * Suuji1 degrees each, 90 * Suuji1 in all, and steps 11 to 200 add 0.5
    ''' * Suuji1 degrees each. Past 200, Drt returns to 0 and Dr is unchanged on that call.
    ''' </summary>
    Private Sub MovePtnJiki1_1Shot1_1_Dr2_1(ByVal Jst001 As Integer, ByVal Suuji1 As Integer)

        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 1 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 10 Then
            ch_Jiki1_1_Shot1_1_Dr(Jst001) += Suuji1 * 9 * Math.PI / 180
        End If

        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 11 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 200 Then
            ch_Jiki1_1_Shot1_1_Dr(Jst001) += Suuji1 * 0.5 * Math.PI / 180
        End If

        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 200 + 1 Then ch_Jiki1_1_Shot1_1_Drt(Jst001) = 0
    End Sub

    ''' <summary>
    ''' Same shape with a 15-step opening at 6 * Suuji1 degrees per step, also 90 * Suuji1 in total,
    ''' then 0.5 * Suuji1 degrees per step through step 200.
    ''' </summary>
    Private Sub MovePtnJiki1_1Shot1_1_Dr2_2(ByVal Jst001 As Integer, ByVal Suuji1 As Integer)

        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 1 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 15 Then
            ch_Jiki1_1_Shot1_1_Dr(Jst001) += Suuji1 * 6 * Math.PI / 180
        End If

        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 16 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 200 Then
            ch_Jiki1_1_Shot1_1_Dr(Jst001) += Suuji1 * 0.5 * Math.PI / 180
        End If

        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 200 + 1 Then ch_Jiki1_1_Shot1_1_Drt(Jst001) = 0
    End Sub

    ''' <summary>
    ''' Turns Dr by KakuDo1 degrees for steps 1 to 5 + Hasuu1, then by KakuDo2 through step 200; for
    ''' example, Hasuu1 = 3 gives 8 fast steps. Step 0 turns nothing, and with Hasuu1 of 195 or more
    ''' the slow phase never runs.
    ''' </summary>
    Private Sub MovePtnJiki1_1Shot1_1_Dr3_1(ByVal Jst001 As Integer, ByVal KakuDo1 As Integer, ByVal KakuDo2 As Double, ByVal Hasuu1 As Integer)

        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 1 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 5 + Hasuu1 Then
            ch_Jiki1_1_Shot1_1_Dr(Jst001) += KakuDo1 * Math.PI / 180
        End If
        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 6 + Hasuu1 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 200 Then
            ch_Jiki1_1_Shot1_1_Dr(Jst001) += KakuDo2 * Math.PI / 180
        End If

        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 200 + 1 Then ch_Jiki1_1_Shot1_1_Drt(Jst001) = 0
    End Sub
#End Region

End Class
