' Advances every active player shot by one step and tests it against the enemies.
' MoveJiki1_1Shot1_1 first picks a per-shot movement pattern from the shared shot-type number,
' choosing among the MovePtn helpers by the shot's index band of 50. It then adds a cosine/sine
' step to the shot's position and parks and deactivates shots that leave the field. Finally it
' scans all enemies, adding score, setting BonBon flags and clearing the shot on a wide-box hit,
' and marking the Stb shot/enemy table on both the wide-box and a narrower-box overlap.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "宣言エリア"

#Region "ウインドウ関連"

#End Region

#Region "ゲーム進行関連"
    '■ゲーム時間計測用
    '■スコア保持用
    '■自機番号


#End Region

#Region "自機移動ショット１関連"

    '■現在座標
    '■自機座標からの移動幅
    '■使用状態
    '■ショットバトルヒット用


    '■最大数

#End Region

#Region "敵１関連"

    '■現在座標
    '■ボンボンフラグ


#End Region

#End Region


#Region "自機移動ショット１関連"

    ''' <summary>
    ''' Works entirely on shared Form1 arrays indexed by shot i and enemy j, so it must run after
    ''' those arrays hold MAX+1 shots and enemies. Shot behaviour depends on ch_Jiki1_1_Shot1_1_No,
    ''' m_Jiki_No and m_GameTime as they stand when the pass runs.
    ''' </summary>
    Private Sub MoveJiki1_1Shot1_1()

        ' The bound is inclusive, so the shot arrays are read at index MAX as well as 0.
        For i As Integer = 0 To ch_Jiki1_1_Shot1_1_MAX

            ' Inactive shots are skipped completely: no movement, no bounds check and no hit test.
            If ch_Jiki1_1_Shot1_1_Active(i) = 1 Then
                ' The pattern calls run only when m_Jiki_No is 1, but the position update and hit
                ' tests below still run for any active shot. A shot-type number outside 0 to 11
                ' also gets no pattern call and keeps its current Dr, Dx and Dy.
                If m_Jiki_No = 1 Then
                    ' Shots are grouped in bands of 50 indexes, and each band gets its own
                    ' direction argument. In type 0 only indexes 0 to 149 get one; a higher index
                    ' still gets the Scr1_1 call but no direction call.
                    If ch_Jiki1_1_Shot1_1_No = 0 Then
                        MovePtnJiki1_1Shot1_1_Scr1_1(i, 32)
                        If i >= 0 And i <= 49 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)
                        If i >= 50 And i <= 99 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 350)
                        If i >= 100 And i <= 149 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 10)
                    End If

                    ' Types 1 and 3 share the same five bands. For example, i = 170 falls in 150
                    ' to 199 and gets Dr1_1(i, 345).
                    If ch_Jiki1_1_Shot1_1_No = 1 Or ch_Jiki1_1_Shot1_1_No = 3 Then
                        MovePtnJiki1_1Shot1_1_Scr1_1(i, 32)
                        If i >= 0 And i <= 49 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)
                        If i >= 50 And i <= 99 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 354)
                        If i >= 100 And i <= 149 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 6)
                        If i >= 150 And i <= 199 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 345)
                        If i >= 200 And i <= 249 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 15)
                    End If


                    ' Types 2 and 4 add two more bands. The last band runs from 300 up to MAX, so
                    ' it is empty if MAX is below 300. For example, i = 260 gets Dr1_1(i, 330).
                    If ch_Jiki1_1_Shot1_1_No = 2 Or ch_Jiki1_1_Shot1_1_No = 4 Then
                        MovePtnJiki1_1Shot1_1_Scr1_1(i, 32)
                        If i >= 0 And i <= 49 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)
                        If i >= 50 And i <= 99 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 354)
                        If i >= 100 And i <= 149 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 6)
                        If i >= 150 And i <= 199 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 345)
                        If i >= 200 And i <= 249 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 15)
                        If i >= 250 And i <= 299 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 330)
                        If i >= 300 And i <= ch_Jiki1_1_Shot1_1_MAX Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 30)

                    End If


                    ' From type 5 on, the Scr1_1 argument is 34 instead of 32. Bands 150 to 249
                    ' switch from Dr1_1 to Dr2_1, with the sign of the second argument flipped
                    ' between the two bands.
                    If ch_Jiki1_1_Shot1_1_No = 5 Then
                        MovePtnJiki1_1Shot1_1_Scr1_1(i, 34)
                        If i >= 0 And i <= 49 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)
                        If i >= 50 And i <= 99 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 355)
                        If i >= 100 And i <= 149 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 5)
                        If i >= 150 And i <= 199 Then

                            ' Drt(i) goes up by one each frame only for shots in bands that use
                            ' Dr2_1, Dr2_2 or Dr3_1. Bands that use Dr1_1 never change it.
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr2_1(i, 2)

                        End If
                        If i >= 200 And i <= 249 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr2_1(i, -2)

                        End If
                    End If

                    ' Type 6 extends type 5 with bands 250 to MAX. These use Dr2_2 with the same
                    ' +2 and -2 pairing.
                    If ch_Jiki1_1_Shot1_1_No = 6 Then
                        MovePtnJiki1_1Shot1_1_Scr1_1(i, 34)
                        If i >= 0 And i <= 49 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)
                        If i >= 50 And i <= 99 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 355)
                        If i >= 100 And i <= 149 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 5)
                        If i >= 150 And i <= 199 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr2_1(i, 2)

                        End If
                        If i >= 200 And i <= 249 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr2_1(i, -2)

                        End If

                        If i >= 250 And i <= 299 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr2_2(i, 2)

                        End If
                        If i >= 300 And i <= ch_Jiki1_1_Shot1_1_MAX Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr2_2(i, -2)

                        End If
                    End If

                    ' Types 7, 8 and 10 pair each band with a mirror band. The first two Dr3_1
                    ' arguments change sign and the third stays the same: 0 for indexes 50 to 149,
                    ' 5 for 150 to 249 and 10 for 250 to MAX.
                    If ch_Jiki1_1_Shot1_1_No = 7 Then
                        MovePtnJiki1_1Shot1_1_Scr1_1(i, 34)
                        If i >= 0 And i <= 49 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)

                        ' Here Drt(i) is incremented before Dr3_1 is called, so the call sees the
                        ' count that already includes the current frame.
                        If i >= 50 And i <= 99 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, 36, 0.6, 0)

                        End If
                        If i >= 100 And i <= 149 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, -36, -0.6, 0)

                        End If

                        If i >= 150 And i <= 199 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, 18, 1.2, 5)

                        End If
                        If i >= 200 And i <= 249 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, -18, -1.2, 5)

                        End If

                        If i >= 250 And i <= 299 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, 12, 1.8, 10)

                        End If
                        If i >= 300 And i <= ch_Jiki1_1_Shot1_1_MAX Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, -12, -1.8, 10)

                        End If
                    End If


                    ' Type 8 has the same layout as type 7 with the second argument halved in each
                    ' band, for example 0.6 becomes 0.3.
                    If ch_Jiki1_1_Shot1_1_No = 8 Then
                        MovePtnJiki1_1Shot1_1_Scr1_1(i, 34)
                        If i >= 0 And i <= 49 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)

                        If i >= 50 And i <= 99 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, 36, 0.3, 0)

                        End If
                        If i >= 100 And i <= 149 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, -36, -0.3, 0)

                        End If

                        If i >= 150 And i <= 199 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, 18, 0.6, 5)

                        End If
                        If i >= 200 And i <= 249 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, -18, -0.6, 5)

                        End If

                        If i >= 250 And i <= 299 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, 12, 0.9, 10)

                        End If
                        If i >= 300 And i <= ch_Jiki1_1_Shot1_1_MAX Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, -12, -0.9, 10)

                        End If
                    End If

                    ' Type 9 keeps the Dr1_1 bands of type 5 but uses Dr3_1 for 150 to 249.
                    ' Indexes from 250 get no direction call.
                    If ch_Jiki1_1_Shot1_1_No = 9 Then
                        MovePtnJiki1_1Shot1_1_Scr1_1(i, 34)
                        If i >= 0 And i <= 49 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)
                        If i >= 50 And i <= 99 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 355)
                        If i >= 100 And i <= 149 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 5)


                        If i >= 150 And i <= 199 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, 18, 0.2, 5)

                        End If
                        If i >= 200 And i <= 249 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, -18, -0.2, 5)

                        End If

                    End If

                    ' Type 10 keeps the first arguments of types 7 and 8 but uses second arguments
                    ' of 0.3, 0.4 and 0.5.
                    If ch_Jiki1_1_Shot1_1_No = 10 Then
                        MovePtnJiki1_1Shot1_1_Scr1_1(i, 34)
                        If i >= 0 And i <= 49 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)

                        If i >= 50 And i <= 99 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, 36, 0.3, 0)

                        End If
                        If i >= 100 And i <= 149 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, -36, -0.3, 0)

                        End If


                        If i >= 150 And i <= 199 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, 18, 0.4, 5)

                        End If
                        If i >= 200 And i <= 249 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, -18, -0.4, 5)

                        End If


                        If i >= 250 And i <= 299 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, 12, 0.5, 10)

                        End If
                        If i >= 300 And i <= ch_Jiki1_1_Shot1_1_MAX Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, -12, -0.5, 10)

                        End If
                    End If


                    ' Type 11 uses the magnitudes of type 10, but the second argument has the
                    ' opposite sign to the first. For example, band 50 to 99 gets (36, -0.3) where
                    ' type 10 gets (36, 0.3).
                    If ch_Jiki1_1_Shot1_1_No = 11 Then
                        MovePtnJiki1_1Shot1_1_Scr1_1(i, 34)
                        If i >= 0 And i <= 49 Then MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)

                        If i >= 50 And i <= 99 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, 36, -0.3, 0)

                        End If
                        If i >= 100 And i <= 149 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, -36, 0.3, 0)

                        End If


                        If i >= 150 And i <= 199 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, 18, -0.4, 5)

                        End If
                        If i >= 200 And i <= 249 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, -18, 0.4, 5)

                        End If

                        If i >= 250 And i <= 299 Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, 12, -0.5, 10)

                        End If
                        If i >= 300 And i <= ch_Jiki1_1_Shot1_1_MAX Then

                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(i, -12, 0.5, 10)

                        End If
                    End If
                End If

                ' Each frame moves the shot by Dx times Cos(Dr) and Dy times Sin(Dr), with Dr
                ' taken as radians by Math.Cos and Math.Sin. For example, Dx = 10 and Dr = 0 add
                ' 10 to Px and 0 to Py.
                ch_Jiki1_1_Shot1_1_Px(i) += ch_Jiki1_1_Shot1_1_Dx(i) * Math.Cos(ch_Jiki1_1_Shot1_1_Dr(i))
                ch_Jiki1_1_Shot1_1_Py(i) += ch_Jiki1_1_Shot1_1_Dy(i) * Math.Sin(ch_Jiki1_1_Shot1_1_Dr(i))

                ' There is no check on the left edge, so a shot moving left stays active until Py
                ' leaves the -120 to 800 range.
                If ch_Jiki1_1_Shot1_1_Px(i) >= 1288 Or ch_Jiki1_1_Shot1_1_Py(i) <= -120 Or ch_Jiki1_1_Shot1_1_Py(i) >= 800 Then
                    ' The shot is parked far outside the field at -5550 rather than cleared. The
                    ' hit tests below still run for it in this same pass.
                    ch_Jiki1_1_Shot1_1_Px(i) = -5550
                    ch_Jiki1_1_Shot1_1_Py(i) = -5550
                    ch_Jiki1_1_Shot1_1_Active(i) = 0
                End If

                'ショット敵１ヒット
                For j As Integer = 0 To ch_Teki1_1_MAX
                    ' Wide-box test, used only for enemies at Px 580 or less. For an enemy at
                    ' (500, 300), it passes when the shot's Px is from 400 to 530 and its Py is
                    ' from 270 to 330.
                    If ch_Teki1_1_Px(j) <= 580 And _
                        ch_Jiki1_1_Shot1_1_Px(i) + 90 >= ch_Teki1_1_Px(j) - 10 And _
                        ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 30 And _
                        ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(j) And _
                        ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 30 Then

                        ' The enemy loop is not exited on a hit, so a shot overlapping several
                        ' enemies in one pass scores 2 for each of them.
                        m_Score += 2

                        ' Together these flag every enemy index from 0 to 49 on any wide-box hit.
                        If j >= 0 And j <= 12 Then ch_Teki1_1_BonBon(j) = 1
                        If j >= 13 And j <= 29 Then ch_Teki1_1_BonBon(j) = 1
                        If j >= 30 And j <= 49 Then ch_Teki1_1_BonBon(j) = 1

                        ' Indexes 50 to 52 and 56 get no flag from this chain unless one of them
                        ' equals MAX.
                        If j = 53 Then ch_Teki1_1_BonBon(j) = 1

                        ' Enemies 54 and MAX are flagged only once m_GameTime has reached the
                        ' given threshold. Before that they are still scored and still mark Stb.
                        If j = 54 And m_GameTime >= 4500 Then ch_Teki1_1_BonBon(j) = 1

                        If j = 55 And m_GameTime >= 4600 Then

                        End If

                        If j = ch_Teki1_1_MAX And m_GameTime >= 3100 Then ch_Teki1_1_BonBon(j) = 1

                        'エスニイ1
                        If j >= 57 And j <= 245 Then ch_Teki1_1_BonBon(j) = 1

                        ' Clearing Active takes effect from the next pass. The rest of this enemy
                        ' loop keeps testing the same shot position.
                        ch_Jiki1_1_Shot1_1_Active(i) = 0
                        ' Stb(i, j) is set on a wide-box hit here and on a narrow-box hit below.
                        ' This method never clears it.
                        ch_Jiki1_1_Shot1_1_Stb(i, j) = 1
                    End If


                    ' Narrow-box test for enemies at Px 1310 or less. The shot is 30 wide here
                    ' instead of 90, so for an enemy at Px 500 the shot's Px must be from 460 to
                    ' 530.
                    If ch_Teki1_1_Px(j) <= 1310 And _
                    ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(j) - 10 And _
                    ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 30 And _
                    ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(j) And _
                    ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 30 Then
                        ' This branch only marks the Stb table. It does not add score, set BonBon
                        ' or deactivate the shot.
                        ch_Jiki1_1_Shot1_1_Stb(i, j) = 1

                    End If
                Next
            End If

        Next

    End Sub

#End Region

End Class
