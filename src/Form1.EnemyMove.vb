' Moves and animates enemies of the 1-1 group one step per call. Each enemy is one index across
' many parallel Form1 arrays. MoveTeki1_1 runs only for an index whose Active flag is 1. It
' advances shared phase counters, picks one of three steering patterns by index range while
' m_Back_No is 1 to 7, and moves Px/Py along the resulting heading. It then parks and deactivates
' an enemy that has left a wide box, and between game times 201 and 8000 tests it against the
' player's box and sets hit flags. The three Kaihei methods raise other per-index counters and
' lower them again in staggered ten-call windows, only while the enemy's Px is between -260 and
' 1040. All state lives in Form1 fields, and the cycle lengths noted below are counted in calls to
' these methods.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '------------------------------
    'Form1.vb
    '------------------------------
    '背景(1枚目～7枚目)


    '==モードメニュー==[Form1.vb]

    '==Jiki_Mark==[Jiki_Mark.vb]
    '自機Ｐ点
    '==Jiki_Mark==[Jiki_Mark.vb]

    '==敵１－１==
    '敵Ｐ点
    '敵移動Ｄ          
    'テキ得点1-1
    'テキ生存
    '順振り

    Private Sub MoveTeki1_1(ByVal ti1_1 As Integer)

        ' Everything below is skipped for an inactive index, so its counters and position stay
        ' frozen until Active is set back to 1.
        If ch_Teki1_1_Active(ti1_1) = 1 Then

            '順振移動（斜→右）
            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 0 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 21 Then
                '1回ごとのカウンター
                ch_Teki1_1_BkfCt1_1(ti1_1) += 1
            End If

            '周期ごとのカウンター
            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 1 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 10 Then
                ' BkfCt1_1 runs 1 to 21 and is then reset. Over those 21 calls BkfCnt1_1 rises by
                ' 10 on calls 1 to 10, falls by 10 on calls 11 to 20 and is untouched on call 21,
                ' so it ends where it began. A negative BkfCt1_1 is never incremented, so the wave
                ' stays stalled.
                ch_Teki1_1_BkfCnt1_1(ti1_1) += 1
            End If
            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 11 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 20 Then
                ch_Teki1_1_BkfCnt1_1(ti1_1) -= 1
            End If
            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 21 Then
                ' Resetting to 0 rather than 1 leaves one idle call before the next increment
                ' brings the counter to 1.
                ch_Teki1_1_BkfCt1_1(ti1_1) = 0
            End If



            ' Only indices 0 to 4, and only while D2_1D is 1, get this 40-call wobble. Sx1_1/Sy1_1
            ' change by +2 per call on ticks 1-10, -2 on ticks 11-30 and +2 on ticks 31-40,
            ' reaching +20, 0, -20 and 0 at ticks 10, 20, 30 and 40. Sx1_2/Sy1_2 mirror this with
            ' the opposite sign.
            If D2_1D = 1 Then

                If ti1_1 >= 0 And ti1_1 <= 4 Then

                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 0 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 40 Then
                        ch_Teki1_1_Sxyt1_1(ti1_1) += 1
                    End If

                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 1 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 10 Then

                        ch_Teki1_1_Sx1_1(ti1_1) += 2
                        ch_Teki1_1_Sy1_1(ti1_1) += 2
                        ch_Teki1_1_Sx1_2(ti1_1) -= 2
                        ch_Teki1_1_Sy1_2(ti1_1) -= 2

                    End If

                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 11 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 20 Then

                        ch_Teki1_1_Sx1_1(ti1_1) -= 2
                        ch_Teki1_1_Sy1_1(ti1_1) -= 2
                        ch_Teki1_1_Sx1_2(ti1_1) += 2
                        ch_Teki1_1_Sy1_2(ti1_1) += 2

                    End If

                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 21 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 30 Then

                        ch_Teki1_1_Sx1_1(ti1_1) -= 2
                        ch_Teki1_1_Sy1_1(ti1_1) -= 2
                        ch_Teki1_1_Sx1_2(ti1_1) += 2
                        ch_Teki1_1_Sy1_2(ti1_1) += 2

                    End If

                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 31 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 40 Then

                        ch_Teki1_1_Sx1_1(ti1_1) += 2
                        ch_Teki1_1_Sy1_1(ti1_1) += 2
                        ch_Teki1_1_Sx1_2(ti1_1) -= 2
                        ch_Teki1_1_Sy1_2(ti1_1) -= 2

                    End If

                    ' Tick 40 is applied by the 31-40 branch before this reset, so a cycle is
                    ' exactly 40 calls with no idle call, unlike the other counters here.
                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 40 Then
                        ch_Teki1_1_Sxyt1_1(ti1_1) = 0
                    End If

                End If

            End If


            ' Indices 0-2, 9-32, 41-49 and ch_Teki1_1_MAX follow a 201-call program on Mrt1_1 that
            ' changes Mr1_1 by 9 degrees per call. Ten-call swings take it 0, +90, 0, -90, 0,
            ' three times over ticks 1 to 120. Ticks 121-160 then add a full 360 and ticks 161-200
            ' take it back.
            If m_Back_No >= 1 And m_Back_No <= 7 Then

                If ti1_1 >= 0 And ti1_1 <= 2 Or _
                     ti1_1 >= 9 And ti1_1 <= 18 Or _
                     ti1_1 >= 19 And ti1_1 <= 32 Or _
                     ti1_1 >= 41 And ti1_1 <= 49 Or _
                     ti1_1 = ch_Teki1_1_MAX Then

                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 201 Then
                        ch_Teki1_1_Mrt1_1(ti1_1) += 1
                    End If

                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 10 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9  '右方向
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 11 And ch_Teki1_1_Mrt1_1(ti1_1) <= 20 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 21 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 50 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 51 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 71 And ch_Teki1_1_Mrt1_1(ti1_1) <= 80 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 81 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 100 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 101 And ch_Teki1_1_Mrt1_1(ti1_1) <= 110 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 111 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 160 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 161 And ch_Teki1_1_Mrt1_1(ti1_1) <= 200 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    ' Tick 201 is counted but never steered, and resetting to 0 restarts at tick 1
                    ' on the next call, so Mr1_1 ends each cycle at the value it started with.
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 201 Then
                        ch_Teki1_1_Mrt1_1(ti1_1) = 0
                    End If

                    '移動場所
                    '進行方向へD移動する
                    ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * System.Math.Cos(System.Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180)
                    ' The heading is Mr1_1 degrees added to PI (180 degrees), with each axis
                    ' scaled by Dx or Dy. Example with Dx = Dy = 4: Mr1_1 = 0 gives cos -1 and sin
                    ' 0, so Px drops by 4 and Py is unchanged. Mr1_1 = 90 gives cos 0 and sin -1,
                    ' so Py drops by 4.
                    ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * System.Math.Sin(System.Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180)

                End If
            End If


            '上方移動
            If m_Back_No >= 1 And m_Back_No <= 7 Then

                ' Indices 3-5 and 33-36 use a base angle of 6*PI/4 (270 degrees), where Mr1_1 = 0
                ' makes Py decrease by Dy. After the lead-in, the loop over ticks 31-120 swings
                ' Mr1_1 by 9 per call between -180 and 0. It holds still on ticks 71 to 80, which
                ' no branch covers. The net change over the loop is zero, so every pass starts
                ' from the angle the lead-in left.
                If ti1_1 >= 3 And ti1_1 <= 5 Or _
                     ti1_1 >= 33 And ti1_1 <= 36 Then

                    ' Ticks 1 to 30 are a lead-in. On reaching 121 the counter is set back to 30,
                    ' so the next call resumes at 31 and this method repeats only 31 to 120.
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 121 Then
                        ch_Teki1_1_Mrt1_1(ti1_1) += 1
                    End If


                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 10 Then
                        ' Forcing the angle to 0 on ticks 1-10 discards whatever Mr1_1 held
                        ' before, so the lead-in always begins straight along the base heading.
                        ch_Teki1_1_Mr1_1(ti1_1) = 0
                        '左右
                        '直進
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 11 And ch_Teki1_1_Mrt1_1(ti1_1) <= 20 Then
                        ' Ticks 11 to 30 turn by -4.5 per call, twenty steps at half the rate of
                        ' the later 9-degree swings.
                        ch_Teki1_1_Mr1_1(ti1_1) -= 4.5
                        '-方向へU移動する
                        '切り替える
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 21 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 4.5
                        '-方向へU移動する
                        '切り替える
                    End If

                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 50 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 51 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 81 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 100 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 101 And ch_Teki1_1_Mrt1_1(ti1_1) <= 110 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 111 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If

                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then
                        ch_Teki1_1_Mrt1_1(ti1_1) = 30
                    End If

                    '移動場所
                    '進行方向へD移動する
                    ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * System.Math.Cos(6 * System.Math.PI / 4 + ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180)
                    ' With Mr1_1 = -90 the angle is 180 degrees, so Px decreases by Dx and Py is
                    ' unchanged. With -180 the angle is 90 degrees and Py increases by Dy.
                    ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * System.Math.Sin(6 * System.Math.PI / 4 + ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180)

                End If
            End If

            '右方向移動
            If m_Back_No >= 1 And m_Back_No <= 7 Then

                ' Indices 6-8 and 37-40 use the same timing as the group above, with every turn of
                ' opposite sign. Their base angle is 2*PI/4 (90 degrees), where Mr1_1 = 0 makes Py
                ' increase by Dy.
                If ti1_1 >= 6 And ti1_1 <= 8 Or _
                ti1_1 >= 37 And ti1_1 <= 40 Then

                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 121 Then
                        ch_Teki1_1_Mrt1_1(ti1_1) += 1
                    End If


                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 10 Then
                        ch_Teki1_1_Mr1_1(ti1_1) = 0
                        '左右
                        '直進
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 11 And ch_Teki1_1_Mrt1_1(ti1_1) <= 20 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 4.5
                        '+方向へU移動する
                        '切り替える
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 21 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 4.5
                        '+方向へU移動する
                        '切り替える
                    End If

                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 50 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 51 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 81 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 100 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 101 And ch_Teki1_1_Mrt1_1(ti1_1) <= 110 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 111 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If

                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then
                        ch_Teki1_1_Mrt1_1(ti1_1) = 30
                    End If

                    '移動場所
                    '進行方向へD移動する
                    ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * System.Math.Cos(2 * System.Math.PI / 4 + ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180)
                    ' Here Mr1_1 = +90 gives 180 degrees, so Px decreases. After the lead-in the
                    ' loop swings Mr1_1 between 0 and +180, holding it on ticks 71 to 80.
                    ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * System.Math.Sin(2 * System.Math.PI / 4 + ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180)

                End If
            End If


            '画面外に移動した場合
            If ch_Teki1_1_Px(ti1_1) <= -800 Or ch_Teki1_1_Px(ti1_1) >= 7280 Or
                   (ch_Teki1_1_Py(ti1_1)) <= -1500 Or ch_Teki1_1_Py(ti1_1) >= 2190 Then
                ' Outside the box x -800..7280 or y -1500..2190, bounds included, the enemy is
                ' parked at 3550, 345 and its Active flag is cleared. Its counters are not touched
                ' here, and the rest of this call still runs with the parked position.
                ch_Teki1_1_Px(ti1_1) = 3550
                ch_Teki1_1_Py(ti1_1) = 345
                ch_Teki1_1_Active(ti1_1) = 0
            End If

            '演出用
            If m_GameTime >= 201 And m_GameTime <= 8000 Then

                '自機と敵との当たり判定
                '自機と敵が接触した場合
                If ch_Teki1_1_Px(ti1_1) + 15 <= ch_Jiki1_1_Px + 120 And ch_Teki1_1_Px(ti1_1) + 15 >= ch_Jiki1_1_Px And _
                  ch_Teki1_1_Py(ti1_1) + 15 <= ch_Jiki1_1_Py + 50 And ch_Teki1_1_Py(ti1_1) + 15 >= ch_Jiki1_1_Py + 0 Then
                    '取得得点判断
                    If ti1_1 = ch_Teki1_1_MAX And m_GameTime = 6500 Then
                        ' Reached when the point Px+15, Py+15 lies inside the player box, which
                        ' spans ch_Jiki1_1_Px to +120 and ch_Jiki1_1_Py to +50, edges included.
                        ' Example: player at 1000, 400 and enemy at 990, 420 give the point 1005,
                        ' 435, which is a hit. Whichever branch runs, the enemy's flag becomes 1,
                        ' and the player's flag is set after it.
                        ch_Teki1_1_BonBon(ti1_1) = 1
                    Else
                        ch_Teki1_1_BonBon(ti1_1) = 1
                    End If
                    ch_Jiki1_1_BonBon = 1
                End If

            End If

        End If

    End Sub


    '開閉（左2個）6
    Private Sub Teki1_1_Kaihei2_6(ByVal ti1_1 As Integer)

        ' Runs only while Px is within -260..1040, so outside that band the staged counters freeze
        ' mid-cycle and resume where they stopped. Rt1_2 to Rt1_6 each gain 1 per call in ten-call
        ' windows starting at ticks 1, 21, 41, 61 and 81. They then lose 1 per call in reverse
        ' order, in windows starting at 101, 121, 141, 161 and 181. The last one raised is the
        ' first lowered, and each nets zero over the cycle.
        If ch_Teki1_1_Px(ti1_1) >= -260 And ch_Teki1_1_Px(ti1_1) <= 1040 Then

            ' Each ten-call window is followed by a ten-call gap, so values change only on ticks
            ' 1-10, 21-30 and so on, and ticks 191 to 200 are idle.
            ch_Teki1_1_Rt1_1(ti1_1) += 1

            If ch_Teki1_1_Rt1_1(ti1_1) >= 1 And _
                 ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then
                ch_Teki1_1_Rt1_2(ti1_1) += 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 21 And _
               ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then
                ch_Teki1_1_Rt1_3(ti1_1) += 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 41 And _
              ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then
                ch_Teki1_1_Rt1_4(ti1_1) += 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 61 And _
             ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then
                ch_Teki1_1_Rt1_5(ti1_1) += 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 81 And _
           ch_Teki1_1_Rt1_1(ti1_1) <= 90 Then
                ch_Teki1_1_Rt1_6(ti1_1) += 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 101 And _
            ch_Teki1_1_Rt1_1(ti1_1) <= 110 Then
                ch_Teki1_1_Rt1_6(ti1_1) -= 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 121 And _
            ch_Teki1_1_Rt1_1(ti1_1) <= 130 Then
                ch_Teki1_1_Rt1_5(ti1_1) -= 1
            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 141 And _
            ch_Teki1_1_Rt1_1(ti1_1) <= 150 Then
                ch_Teki1_1_Rt1_4(ti1_1) -= 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 161 And _
           ch_Teki1_1_Rt1_1(ti1_1) <= 170 Then
                ch_Teki1_1_Rt1_3(ti1_1) -= 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 181 And _
           ch_Teki1_1_Rt1_1(ti1_1) <= 190 Then
                ch_Teki1_1_Rt1_2(ti1_1) -= 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 201 Then
                ' Rt1_1 reaches 201 on the call after tick 200 and drops to 0, so a full cycle is
                ' 201 calls.
                ch_Teki1_1_Rt1_1(ti1_1) = 0
            End If

        End If
    End Sub


    '開閉（左上＆左下）9＆10
    Private Sub Teki1_1_Kaihei9_10(ByVal ti1_1 As Integer)

        ' Uses the same Px band as the other Kaihei methods. Rt1_10 moves 2 per call: +20 by tick
        ' 10, 0 by tick 20, -20 by tick 30 and 0 again by tick 40, counted on Rt1_9.
        If ch_Teki1_1_Px(ti1_1) >= -260 And ch_Teki1_1_Px(ti1_1) <= 1040 Then

            ch_Teki1_1_Rt1_9(ti1_1) += 1

            If ch_Teki1_1_Rt1_9(ti1_1) >= 1 And _
                 ch_Teki1_1_Rt1_9(ti1_1) <= 10 Then
                ch_Teki1_1_Rt1_10(ti1_1) += 2

            End If

            If ch_Teki1_1_Rt1_9(ti1_1) >= 11 And _
               ch_Teki1_1_Rt1_9(ti1_1) <= 20 Then
                ch_Teki1_1_Rt1_10(ti1_1) -= 2

            End If

            If ch_Teki1_1_Rt1_9(ti1_1) >= 21 And _
              ch_Teki1_1_Rt1_9(ti1_1) <= 30 Then
                ch_Teki1_1_Rt1_10(ti1_1) -= 2

            End If

            If ch_Teki1_1_Rt1_9(ti1_1) >= 31 And _
             ch_Teki1_1_Rt1_9(ti1_1) <= 40 Then
                ch_Teki1_1_Rt1_10(ti1_1) += 2
            End If

            If ch_Teki1_1_Rt1_9(ti1_1) >= 41 Then
                ' Tick 41 changes nothing, and resetting to 0 makes the next call tick 1, so a
                ' cycle is 41 calls.
                ch_Teki1_1_Rt1_9(ti1_1) = 0
            End If

        End If
    End Sub

    '←開閉（左4個）8
    Private Sub Teki1_1_Kaihei2_8(ByVal ti1_1 As Integer)

        ' Same scheme as Teki1_1_Kaihei2_6, but with seven stages, Rt1_2 to Rt1_8. They rise in
        ' windows starting at 1, 21, up to 121, and fall in reverse order in windows from 141 to
        ' 261. The counter resets after tick 280, giving a 281-call cycle.
        If ch_Teki1_1_Px(ti1_1) >= -260 And ch_Teki1_1_Px(ti1_1) <= 1040 Then

            ' Rt1_1 and Rt1_2 to Rt1_6 are the same fields Teki1_1_Kaihei2_6 uses. Calling both
            ' methods for one index in the same round would advance Rt1_1 twice and mix their
            ' windows.
            ch_Teki1_1_Rt1_1(ti1_1) += 1

            If ch_Teki1_1_Rt1_1(ti1_1) >= 1 And _
                 ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then
                ch_Teki1_1_Rt1_2(ti1_1) += 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 21 And _
               ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then
                ch_Teki1_1_Rt1_3(ti1_1) += 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 41 And _
              ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then
                ch_Teki1_1_Rt1_4(ti1_1) += 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 61 And _
             ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then
                ch_Teki1_1_Rt1_5(ti1_1) += 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 81 And _
           ch_Teki1_1_Rt1_1(ti1_1) <= 90 Then
                ch_Teki1_1_Rt1_6(ti1_1) += 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 101 And _
           ch_Teki1_1_Rt1_1(ti1_1) <= 110 Then
                ch_Teki1_1_Rt1_7(ti1_1) += 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 121 And _
          ch_Teki1_1_Rt1_1(ti1_1) <= 130 Then
                ' Rt1_8 stays at its peak only on ticks 131 to 140, then becomes the first stage
                ' to fall.
                ch_Teki1_1_Rt1_8(ti1_1) += 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 141 And _
          ch_Teki1_1_Rt1_1(ti1_1) <= 150 Then
                ch_Teki1_1_Rt1_8(ti1_1) -= 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 161 And _
            ch_Teki1_1_Rt1_1(ti1_1) <= 170 Then
                ch_Teki1_1_Rt1_7(ti1_1) -= 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 181 And _
          ch_Teki1_1_Rt1_1(ti1_1) <= 190 Then
                ch_Teki1_1_Rt1_6(ti1_1) -= 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 201 And _
           ch_Teki1_1_Rt1_1(ti1_1) <= 210 Then
                ch_Teki1_1_Rt1_5(ti1_1) -= 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 221 And _
         ch_Teki1_1_Rt1_1(ti1_1) <= 230 Then
                ch_Teki1_1_Rt1_4(ti1_1) -= 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 241 And _
        ch_Teki1_1_Rt1_1(ti1_1) <= 250 Then
                ch_Teki1_1_Rt1_3(ti1_1) -= 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 261 And _
             ch_Teki1_1_Rt1_1(ti1_1) <= 270 Then
                ch_Teki1_1_Rt1_2(ti1_1) -= 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 281 Then
                ' Ticks 271 to 280 are idle, and the reset at 281 starts the next cycle at tick 1.
                ch_Teki1_1_Rt1_1(ti1_1) = 0
            End If

        End If
    End Sub

End Class
