' Draws one frame of the numbered enemy slots onto a bitmap and runs the explosion that follows a
' hit. DisplayTeki1_1 draws each live, intact slot with a sprite, size and rotation chosen by its
' index; for an exploding slot it freezes the enemy, counts frames and after 22 parks it,
' deactivates it and adds score. The particle pool is indexed by enemy and particle:
' InitTeki1_1_Bakuhatuen1_1_0 clears it, MoveTeki1_1_Bakuhatuen1_1_0 spawns and moves particles,
' and DisplayTeki1_1_Bakuhatuen1_1_0 draws them. Both particle routines read the frame count
' DisplayTeki1_1 advances and act only while it is 1 to 22.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every sprite is placed so that (Px+15, Py+15) is its centre: a 60 by 50 image drawn from
    ''' (Px-15, Py-10) has its middle at offset (30, 25), which lands on that point. Larger sizes
    ''' below move their corner back by half the extra size for the same reason, and the same point
    ''' is the rotation pivot and the particle launch point.
    ''' </summary>
    Private Sub DisplayTeki1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        ' Outside background stages 1 to 7 nothing here runs, so exploding enemies also stop
        ' advancing their frame count.
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            For i As Integer = 0 To ch_Teki1_1_MAX
                ' The active flag gates both drawing and the explosion countdown below.
                If ch_Teki1_1_Active(i) = 1 Then
                    ' A BonBon of zero means the enemy is intact; any positive value sends it to
                    ' the explosion branch instead, so an exploding enemy is no longer drawn as a
                    ' sprite.
                    If ch_Teki1_1_BonBon(i) = 0 Then
                        'ズビパイ
                        If i >= 0 And i <= 2 Then
                            'キャラクターの傾き＝ｍｒ＝モーションのラジアン値を度に変換して書く。
                            '上回転用画像を回転させます
                            Dim KAITEN As New System.Drawing.Drawing2D.Matrix
                            ' RotateAt takes degrees and turns about the sprite centre, so the
                            ' sprite spins in place; the matrix applies to this Graphics only,
                            ' which is why each rotated draw gets its own Graphics and Matrix and
                            ' disposes both at once.
                            KAITEN.RotateAt(ch_Teki1_1_Mr1_1(i), New System.Drawing.Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                            Dim frm As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            frm.Transform = KAITEN
                            frm.DrawImage(PicZak1.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 10, 60, 50)
                            frm.Dispose() : KAITEN.Dispose()
                        End If
                        'ヒゴメ①及び②
                        'ラジアン値を度に変換して書く
                        If i >= 3 And i <= 5 Then
                            Dim KAITEN As New System.Drawing.Drawing2D.Matrix
                            ' Same pivot and box as slots 0 to 2, but the angle is offset by a
                            ' quarter turn.
                            KAITEN.RotateAt(90 + ch_Teki1_1_Mr1_1(i), New System.Drawing.Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                            Dim frm As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            frm.Transform = KAITEN
                            frm.DrawImage(PicZak2.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 10, 60, 50)
                            frm.Dispose() : KAITEN.Dispose()
                        End If
                        If i >= 6 And i <= 8 Then
                            Dim KAITEN As New System.Drawing.Drawing2D.Matrix
                            ' The same image as slots 3 to 5 with the opposite quarter-turn
                            ' offset, so the two groups face opposite ways for the same Mr1_1.
                            KAITEN.RotateAt(-90 + ch_Teki1_1_Mr1_1(i), New System.Drawing.Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                            Dim frm As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            frm.Transform = KAITEN
                            frm.DrawImage(PicZak2.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 10, 60, 50)
                            frm.Dispose() : KAITEN.Dispose()
                        End If
                        'ビ・グレムリン
                        If i >= 9 And i <= 13 Then
                            Dim KAITEN As New System.Drawing.Drawing2D.Matrix
                            ' A zero angle leaves the matrix as identity, so slots 9 to 32 are
                            ' drawn upright whatever Mr1_1 holds.
                            KAITEN.RotateAt(0, New System.Drawing.Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                            Dim frm As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            frm.Transform = KAITEN
                            frm.DrawImage(PicZak3.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 10, 60, 50)
                            frm.Dispose() : KAITEN.Dispose()
                        End If
                        'ハドランダ
                        If i >= 14 And i <= 18 Then
                            Dim KAITEN As New System.Drawing.Drawing2D.Matrix
                            KAITEN.RotateAt(0, New System.Drawing.Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                            Dim frm As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            frm.Transform = KAITEN
                            ' The 90 by 70 box starts 30 left and 20 up so its centre still falls
                            ' on (Px+15, Py+15).
                            frm.DrawImage(PicZak4.Image, ch_Teki1_1_Px(i) - 30, ch_Teki1_1_Py(i) - 20, 90, 70)
                            frm.Dispose() : KAITEN.Dispose()
                        End If
                        '耳
                        If i >= 19 And i <= 22 Then
                            Dim KAITEN As New System.Drawing.Drawing2D.Matrix
                            KAITEN.RotateAt(0, New System.Drawing.Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                            Dim frm As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            frm.Transform = KAITEN
                            ' A 400 by 300 image drawn from (Px-185, Py-135) is centred on the
                            ' same anchor; Px=600 gives a left edge of 415 and a centre x of 615.
                            frm.DrawImage(PicT_Zak1.Image, ch_Teki1_1_Px(i) - 185, ch_Teki1_1_Py(i) - 135, 400, 300)
                            frm.Dispose() : KAITEN.Dispose()
                        End If
                        'ブルブル
                        If i >= 23 And i <= 32 Then
                            Dim KAITEN As New System.Drawing.Drawing2D.Matrix
                            KAITEN.RotateAt(0, New System.Drawing.Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                            Dim frm As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            frm.Transform = KAITEN
                            frm.DrawImage(PicZak5.Image, ch_Teki1_1_Px(i) - 30, ch_Teki1_1_Py(i) - 20, 90, 70)
                            frm.Dispose() : KAITEN.Dispose()
                        End If
                        'ヒゴメ３②
                        If i >= 33 And i <= 36 Then
                            Dim KAITEN As New System.Drawing.Drawing2D.Matrix
                            KAITEN.RotateAt(90 + ch_Teki1_1_Mr1_1(i), New System.Drawing.Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                            Dim frm As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            frm.Transform = KAITEN
                            frm.DrawImage(PicZak6.Image, ch_Teki1_1_Px(i) - 25, ch_Teki1_1_Py(i) - 15, 80, 60)
                            frm.Dispose() : KAITEN.Dispose()
                        End If
                        If i >= 37 And i <= 40 Then
                            Dim KAITEN As New System.Drawing.Drawing2D.Matrix
                            KAITEN.RotateAt(-90 + ch_Teki1_1_Mr1_1(i), New System.Drawing.Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                            Dim frm As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            frm.Transform = KAITEN
                            frm.DrawImage(PicZak6.Image, ch_Teki1_1_Px(i) - 25, ch_Teki1_1_Py(i) - 15, 80, 60)
                            frm.Dispose() : KAITEN.Dispose()
                        End If
                        ' Slot 41 is layered by draw order: the split halves of PicT_Zak3_3 go
                        ' first and sit rearmost, then the flames and body, then the PicT_Zak3_1
                        ' halves, with PicT_Zak3_0 last. Teki1_1_Kaihei2_6 runs before any draw,
                        ' so whatever it changes in the Rt counters shows in this frame.
                        If i = 41 Then
                            'ヒゴメ開閉隙間を６ピクセル広くする。
                            Teki1_1_Kaihei2_6(i)
                            '２段の時は横に６ピクセルさらに広くなる。
                            Dim frmxx1 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            ' The upper half (source rows 0 to 221) rests at Px-65 and slides 6
                            ' pixels per unit of Rt1_3 minus Rt1_6; with Rt1_3=2 and Rt1_6=0 it
                            ' sits 12 pixels further right.
                            frmxx1.DrawImage(PicT_Zak3_3.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 185 + 120 + 6 * ch_Teki1_1_Rt1_3(i) - 6 * ch_Teki1_1_Rt1_6(i), ch_Teki1_1_Py(i) - 207), New Size(400, 222)), New Rectangle(New Point(0, 0), New Size(400, 222)), GraphicsUnit.Pixel)
                            Dim frmxx2 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            ' The lower half (source rows from 222) is drawn 200 pixels lower,
                            ' overlapping the upper by 22, and slides with Rt1_2 minus Rt1_5, so
                            ' the two halves can shift by different amounts.
                            frmxx2.DrawImage(PicT_Zak3_3.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 185 + 120 + 6 * ch_Teki1_1_Rt1_2(i) - 6 * ch_Teki1_1_Rt1_5(i), ch_Teki1_1_Py(i) - 207 + 200), New Size(400, 222)), New Rectangle(New Point(0, 222), New Size(400, 222)), GraphicsUnit.Pixel)
                            'まず後ろへ飛び行くバーニア
                            Dim frmbkf As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            ' Flame lengths grow with BkfCnt1_1 at 21 or 28 pixels per count, so a
                            ' count of 0 draws nothing and 3 gives 63 and 84 pixels; the two
                            ' PicT_Zak3_2_Bkf01 flames sit 74 pixels above and below the central
                            ' one.
                            frmbkf.DrawImage(PicT_Zak3_2_Bkf00.Image, ch_Teki1_1_Px(i) - 185 + 321, ch_Teki1_1_Py(i) - 6, 21 * ch_Teki1_1_BkfCnt1_1(i), 42)
                            frmbkf.DrawImage(PicT_Zak3_2_Bkf01.Image, ch_Teki1_1_Px(i) - 185 + 321 + 23, ch_Teki1_1_Py(i) - 6 - 74, 28 * ch_Teki1_1_BkfCnt1_1(i), 42)
                            frmbkf.DrawImage(PicT_Zak3_2_Bkf01.Image, ch_Teki1_1_Px(i) - 185 + 321 + 23, ch_Teki1_1_Py(i) - 6 + 74, 28 * ch_Teki1_1_BkfCnt1_1(i), 42)
                            Dim frm As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            frm.DrawImage(PicT_Zak3_2.Image, ch_Teki1_1_Px(i) - 185, ch_Teki1_1_Py(i) - 129, 400, 288)
                            Dim frmx1 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            ' The left parts move opposite to the right ones: this upper half uses
                            ' minus 6 times Rt1_2 plus 6 times Rt1_5, the mirror of the lower
                            ' right half, so a positive difference moves the two sides apart.
                            frmx1.DrawImage(PicT_Zak3_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 185 - 235 - 6 * ch_Teki1_1_Rt1_2(i) + 6 * ch_Teki1_1_Rt1_5(i), ch_Teki1_1_Py(i) - 285), New Size(400, 300)), New Rectangle(New Point(0, 0), New Size(400, 300)), GraphicsUnit.Pixel)
                            Dim frmx2 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            ' Source rows from 300 are drawn 300 pixels below the upper left half
                            ' so the two meet edge to edge; this half mirrors the Rt1_3 and Rt1_6
                            ' shift of the upper right half.
                            frmx2.DrawImage(PicT_Zak3_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 185 - 235 - 6 * ch_Teki1_1_Rt1_3(i) + 6 * ch_Teki1_1_Rt1_6(i), ch_Teki1_1_Py(i) - 285 + 300), New Size(400, 300)), New Rectangle(New Point(0, 300), New Size(400, 300)), GraphicsUnit.Pixel)
                            Dim frmx0 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            ' Drawn last, so it sits over every other layer of this enemy.
                            frmx0.DrawImage(PicT_Zak3_0.Image, ch_Teki1_1_Px(i) - 140, ch_Teki1_1_Py(i) - 77, 210, 184)
                            ' All seven Graphics objects stay open until the whole stack is drawn
                            ' and are released together.
                            frmxx1.Dispose() : frmxx2.Dispose() : frmbkf.Dispose() : frm.Dispose() : frmx1.Dispose() : frmx2.Dispose() : frmx0.Dispose()
                        End If
                        'ラムダ１
                        If i = 42 Or i = 43 Then
                            Dim frm As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            ' Slots 42 and 43 use one image and 44 and 45 another, with no
                            ' transform, in a 90 by 60 box centred on the anchor.
                            frm.DrawImage(PicZak7_p1.Image, ch_Teki1_1_Px(i) - 30, ch_Teki1_1_Py(i) - 15, 90, 60)
                            frm.Dispose()
                        End If
                        If i = 44 Or i = 45 Then
                            Dim frm As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            frm.DrawImage(PicZak7_p2.Image, ch_Teki1_1_Px(i) - 30, ch_Teki1_1_Py(i) - 15, 90, 60)
                            frm.Dispose()
                        End If
                        'BOSS6-1
                        If i = 46 Then
                            'バーニアを表示
                            Dim frmbkf As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            ' The first flame sits below the body at offset (274, 230) from the
                            ' body's corner; its width is 18 pixels per BkfCnt1_1, so a count of 4
                            ' gives 72.
                            frmbkf.DrawImage(PicBOSS1_Bkf00.Image, ch_Teki1_1_Px(i) - 185 + 274, ch_Teki1_1_Py(i) - 135 + 230, 18 * ch_Teki1_1_BkfCnt1_1(i), 16)
                            Dim KAITEN As New System.Drawing.Drawing2D.Matrix
                            ' The next two flames share one start point at offset (374, 118) and
                            ' turn by +16 and -16 degrees about its left-edge middle (y+8 of a
                            ' 16-pixel-high flame), fanning out into a V.
                            KAITEN.RotateAt(16, New System.Drawing.Point(ch_Teki1_1_Px(i) - 185 + 374, ch_Teki1_1_Py(i) - 135 + 118 + 8))
                            Dim frm As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            frm.Transform = KAITEN
                            frm.DrawImage(PicBOSS1_Bkf00.Image, ch_Teki1_1_Px(i) - 185 + 374, ch_Teki1_1_Py(i) - 135 + 118, 18 * ch_Teki1_1_BkfCnt1_1(i), 16)
                            Dim KAITEN2 As New System.Drawing.Drawing2D.Matrix
                            KAITEN2.RotateAt(-16, New System.Drawing.Point(ch_Teki1_1_Px(i) - 185 + 374, ch_Teki1_1_Py(i) - 135 + 118 + 8))
                            Dim frm2 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            frm2.Transform = KAITEN2
                            frm2.DrawImage(PicBOSS1_Bkf00.Image, ch_Teki1_1_Px(i) - 185 + 374, ch_Teki1_1_Py(i) - 135 + 118, 18 * ch_Teki1_1_BkfCnt1_1(i), 16)
                            'バーニアを表示
                            Dim frmbkf2 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            ' A third flame at the same spot with no rotation fills the middle of
                            ' the fan, giving three jets from one point.
                            frmbkf2.DrawImage(PicBOSS1_Bkf00.Image, ch_Teki1_1_Px(i) - 185 + 374, ch_Teki1_1_Py(i) - 135 + 118, 18 * ch_Teki1_1_BkfCnt1_1(i), 16)
                            Dim frm3 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            ' The body is drawn last so it overlaps the roots of all the flames.
                            frm3.DrawImage(PicBOSS1.Image, ch_Teki1_1_Px(i) - 185, ch_Teki1_1_Py(i) - 135, 400, 300)
                            frmbkf.Dispose() : frm.Dispose() : KAITEN.Dispose() : frm2.Dispose() : KAITEN2.Dispose() : frmbkf2.Dispose() : frm3.Dispose()
                        End If
                        'ロボ１（Vバード）
                        If i >= 47 And i <= 49 Then
                            'ロボフットを開閉する
                            RoboFoot1_1_KakuDo2(i)
                            ' The two arms mirror each other about the pivot (Px+124, Py+25): the
                            ' first turns by Rtk1_2 and the second by its negative, so Rtk1_2=10
                            ' spreads them 10 degrees each way. RoboFoot1_1_KakuDo2 runs first, so
                            ' any angle it sets is used in this frame.
                            Dim KAITEN As New System.Drawing.Drawing2D.Matrix
                            '左回転用の画像を回転させます
                            KAITEN.RotateAt(ch_Teki1_1_Rtk1_2(i), New System.Drawing.Point(ch_Teki1_1_Px(i) - 204 + 328, ch_Teki1_1_Py(i) - 109 + 95 + 39))
                            Dim frm As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            ' The propeller flame goes through the same rotated Graphics as the
                            ' arm, 305 pixels along it, so it swings with the arm; its width 170 -
                            ' 17*BkfCnt1_1 shrinks as the count rises, 119 at count 3 and none at
                            ' 10.
                            frm.Transform = KAITEN
                            '中心プロペラバーニア
                            frm.DrawImage(PicZak1_Robo01_Bkf00.Image, ch_Teki1_1_Px(i) - 204 + 328 + 305, ch_Teki1_1_Py(i) - 109 + 95 + 41, 170 - 17 * ch_Teki1_1_BkfCnt1_1(i), 34)
                            'ロボットの腕
                            frm.DrawImage(PicZak1_Robo01.Image, ch_Teki1_1_Px(i) - 204 + 328, ch_Teki1_1_Py(i) - 109 + 95, 328, 148)
                            'ロボットのヘッド
                            Dim frm2 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            ' The head is drawn untransformed between the two arms, covering the
                            ' first arm and covered by the second.
                            frm2.DrawImage(PicZak1_Robo00.Image, ch_Teki1_1_Px(i) - 204, ch_Teki1_1_Py(i) - 109, 438, 248)
                            'プロペラバーニアを左下に表示する
                            Dim KAITEN2 As New System.Drawing.Drawing2D.Matrix
                            ' 0 minus Rtk1_2 mirrors the first arm's angle about the same pivot,
                            ' so the second arm opens the other way by the same amount.
                            KAITEN2.RotateAt(0 - ch_Teki1_1_Rtk1_2(i), New System.Drawing.Point(ch_Teki1_1_Px(i) - 204 + 328, ch_Teki1_1_Py(i) - 109 + 95 + 39))
                            Dim frm3 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            frm3.Transform = KAITEN2
                            frm3.DrawImage(PicZak1_Robo01_Bkf00.Image, ch_Teki1_1_Px(i) - 204 + 328 + 305, ch_Teki1_1_Py(i) - 109 + 95 + 41, 170 - 17 * ch_Teki1_1_BkfCnt1_1(i), 34)
                            'ロボットの腕
                            frm3.DrawImage(PicZak1_Robo01.Image, ch_Teki1_1_Px(i) - 204 + 328, ch_Teki1_1_Py(i) - 109 + 95, 328, 148)
                            frm.Dispose() : KAITEN.Dispose() : frm2.Dispose() : frm3.Dispose() : KAITEN2.Dispose()
                        End If
                        'BOSS7-1
                        If i = ch_Teki1_1_MAX Then
                            'ヒゴメ開閉隙間５ピクセル上下へ
                            Teki1_1_Kaihei2_8(i)
                            'ヒゴメ開閉隙間移動量を８倍にする
                            Teki1_1_Kaihei9_10(i)
                            'ロボフットを開閉する
                            RoboFoot1_1_KakuDo2(i)
                            ' The last slot runs its three helpers in a fixed order and then hands
                            ' the drawing to DisplayTeki1_1_Fbs56_No1 with the same canvas and
                            ' index.
                            DisplayTeki1_1_Fbs56_No1(CanvasWork, i)
                        End If
                    End If
                    ' The explosion branch runs on every call while BonBon is positive, and it is
                    ' what advances BonBon_Cnt for the particle routines.
                    If ch_Teki1_1_BonBon(i) > 0 Then
                        ' Zeroing the velocity keeps the wreck in place, so particles launched
                        ' from its centre all start from one spot.
                        ch_Teki1_1_Dx(i) = 0 : ch_Teki1_1_Dy(i) = 0
                        ch_Teki1_1_BonBon_Cnt(i) += 1
                        ' Counting from 0, the count reaches 22 on the 22nd frame; the enemy is
                        ' then parked far right at (3550, 345) and deactivated.
                        If ch_Teki1_1_BonBon_Cnt(i) >= 22 Then
                            ch_Teki1_1_Px(i) = 3550 : ch_Teki1_1_Py(i) = 345
                            ' Setting the count to 23 rather than 0 leaves it outside the 1 to 22
                            ' window both particle routines check, so no new particles launch and
                            ' the rest stop being drawn; BonBon back at 0 ends this branch.
                            ch_Teki1_1_BonBon_Cnt(i) = 23 : ch_Teki1_1_BonBon(i) = 0
                            ch_Teki1_1_Active(i) = 0
                            ' Score grows with slot index and is multiplied by m_Jiki_No and
                            ' m_Back_No: slot 5 with m_Jiki_No=2 and m_Back_No=3 gives (32 +
                            ' 2*7)*2*3 = 276, and m_Gekituisuu counts one more kill.
                            m_Score += (32 + (2 * (2 + i))) * m_Jiki_No * m_Back_No : m_Gekituisuu += 1
                        End If
                    End If
                End If
            Next i
        End If
    End Sub

    '敵の爆発を初期化する。
    Private Sub InitTeki1_1_Bakuhatuen1_1_0()
        ' Every enemy's particle row is reset, not only active ones, which clears leftovers from
        ' any earlier explosion.
        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To ch_Teki1_1_Bakuhatuen1_1_0_MAX
                ' Idle particles are parked at (-2550, -3550), far outside the -100 to 1380 by
                ' -100 to 820 window the mover uses.
                ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = -2550 : ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = -3550
                ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = 0 : ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = 0
                ch_Teki1_1_Bakuhatuen1_1_0_bonbon(i, j) = 0 : ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 0
            Next j
            ' The per-enemy counter returns to 0 along with its particles.
            ch_Teki1_1_Bakuhatuen1_1_0_cnt(i) = 0
        Next i
    End Sub

    '敵の爆発を移動させる。
    Private Sub MoveTeki1_1_Bakuhatuen1_1_0()
        '敵の爆発を移動させる。
        For i As Integer = 0 To ch_Teki1_1_MAX
            ' Launching depends on the enemy's state, but motion depends only on the particle's
            ' own active flag, so particles keep moving after their enemy is deactivated until
            ' they leave the window, though the display routine no longer draws them.
            For j As Integer = 0 To ch_Teki1_1_Bakuhatuen1_1_0_MAX
                '敵の爆発を設定する。
                If ch_Teki1_1_BonBon_Cnt(i) >= 1 And ch_Teki1_1_BonBon_Cnt(i) <= 22 Then
                    ' Any free slot of an active, exploding enemy is filled at once, so on the
                    ' first explosion frame all its particles launch together, and one that leaves
                    ' the window early is relaunched from the centre while the count is still 1 to
                    ' 22.
                    If ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 0 And ch_Teki1_1_Active(i) = 1 Then
                        ' Launch from (Px+15, Py+15), the same centre the sprites are drawn and
                        ' rotated around.
                        ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + (15)
                        ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + (15)
                        ' Horizontal speed is Next(limit) minus Next(12) plus 1; draws of 40 and 5
                        ' give 36, and the spread leans right whenever the particle limit exceeds
                        ' 12.
                        ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = Rnd.Next(ch_Teki1_1_Bakuhatuen1_1_0_MAX) - Rnd.Next(12) + 1
                        ' Vertical speed is the difference of two draws below 24 minus 1, e.g. 3 -
                        ' 10 - 1 = -8, so up and down are about equally likely with a slight
                        ' upward tilt, negative y being up on the bitmap.
                        ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = Rnd.Next(24) - Rnd.Next(24) - 1
                        ' Setting the active flag marks the slot as taken, so later frames move it
                        ' instead of relaunching it.
                        ch_Teki1_1_Bakuhatuen1_1_0_bonbon(i, j) = 0 : ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 1
                    End If
                End If
                If ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 1 Then
                    ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) += ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j)
                    ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) += ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j)
                    '移動量がゼロの場合移動量を変更する
                    If ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = 0 Then ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = (20)
                    ' A zero speed would pin the particle so it never reached the exit bounds;
                    ' these checks run after the move, so the replacement 20 or -20 takes effect
                    ' from the next frame.
                    If ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = 0 Then ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = (-20)
                    '画面を外れた時は表示を消す。
                    If ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) <= (-100) Or ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) >= (1380) _
                        Or ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) <= (-100) Or ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) >= (820) Then
                        ' Leaving the window parks the particle and frees its slot for relaunch.
                        ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = -2550 : ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = -3550
                        ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 0
                    End If
                End If
            Next j
        Next i
    End Sub
    '敵の爆発を表示する。
    Private Sub DisplayTeki1_1_Bakuhatuen1_1_0(ByVal CanvasWork As System.Drawing.Bitmap)
        '敵の爆発を表示する。
        For i As Integer = 0 To ch_Teki1_1_MAX
            ' The particle index decides the look: indices 0 to 15, 16 to 31, 32 to 47 and 48 to
            ' 55 are drawn 20, 40, 60 and 80 pixels wide from 80 by 80 cells of the sheet at x 80,
            ' 160, 240 and 400, and indices from ch_Teki1_1_MAX upward also at 80 pixels.
            For j As Integer = 0 To ch_Teki1_1_Bakuhatuen1_1_0_MAX
                If ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 1 Then
                    If i >= 0 And i <= ch_Teki1_1_MAX Then
                        ' Frames 1 to 11 draw each particle at full size, centred by subtracting
                        ' half the size from its position.
                        If ch_Teki1_1_BonBon_Cnt(i) >= 1 And ch_Teki1_1_BonBon_Cnt(i) <= 11 Then
                            If j >= 0 And j <= 15 Then
                                Dim frmbakuhatu As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                frmbakuhatu.DrawImage(PicZbak5b_y.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 10, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 10), New Size(20, 20)), New Rectangle(New Point(80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                frmbakuhatu.Dispose()
                            End If
                            If j >= 16 And j <= 31 Then
                                Dim frmbakuhatu As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                frmbakuhatu.DrawImage(PicZbak5b_y.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 20, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 20), New Size(40, 40)), New Rectangle(New Point(160, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                frmbakuhatu.Dispose()
                            End If
                            If j >= 32 And j <= 47 Then
                                Dim frmbakuhatu As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                frmbakuhatu.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 30, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 30), New Size(60, 60)), New Rectangle(New Point(240, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                frmbakuhatu.Dispose()
                            End If
                            If j >= 48 And j <= 55 Then
                                Dim frmbakuhatu As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                frmbakuhatu.DrawImage(PicZbak5b_y.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 40, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 40), New Size(80, 80)), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                frmbakuhatu.Dispose()
                            End If
                            If j >= ch_Teki1_1_MAX And j <= ch_Teki1_1_Bakuhatuen1_1_0_MAX Then
                                Dim frmbakuhatu As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                frmbakuhatu.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 40, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 40), New Size(80, 80)), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                frmbakuhatu.Dispose()
                            End If
                        End If
                        ' Frames 12 to 22 shrink each group evenly: with k = count - 12, the size
                        ' drops by a tenth of its full value per frame and the offset rises by
                        ' half that, keeping the centre fixed, so every group reaches zero width
                        ' at frame 22.
                        If ch_Teki1_1_BonBon_Cnt(i) >= 12 And ch_Teki1_1_BonBon_Cnt(i) <= 22 Then
                            If j >= 0 And j <= 15 Then
                                Dim frmbakuhatu As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                ' At count 17, k=5, so this 20-pixel group is drawn 10 wide
                                ' starting at x - 5, still centred on the particle.
                                frmbakuhatu.DrawImage(PicZbak5b_y.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 10 + (ch_Teki1_1_BonBon_Cnt(i) - 12), ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 10 + (ch_Teki1_1_BonBon_Cnt(i) - 12)), New Size(20 - (2 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), 20 - (2 * (ch_Teki1_1_BonBon_Cnt(i) - 12)))), New Rectangle(New Point(80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                frmbakuhatu.Dispose()
                            End If
                            If j >= 16 And j <= 31 Then
                                Dim frmbakuhatu As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                ' At count 17 the 40-pixel group is 20 wide, drawn from x - 10.
                                frmbakuhatu.DrawImage(PicZbak5b_y.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 20 + (2 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 20 + (2 * (ch_Teki1_1_BonBon_Cnt(i) - 12))), New Size(40 - (4 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), 40 - (4 * (ch_Teki1_1_BonBon_Cnt(i) - 12)))), New Rectangle(New Point(160, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                frmbakuhatu.Dispose()
                            End If
                            If j >= 32 And j <= 47 Then
                                Dim frmbakuhatu As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                ' At count 17 the 60-pixel group is 30 wide, drawn from x - 15.
                                frmbakuhatu.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 30 + (3 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 30 + (3 * (ch_Teki1_1_BonBon_Cnt(i) - 12))), New Size(60 - (6 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), 60 - (6 * (ch_Teki1_1_BonBon_Cnt(i) - 12)))), New Rectangle(New Point(240, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                frmbakuhatu.Dispose()
                            End If
                            If j >= 48 And j <= 55 Then
                                Dim frmbakuhatu As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                ' At count 17 the 80-pixel group is 40 wide, drawn from x - 20; at
                                ' count 22 it is gone.
                                frmbakuhatu.DrawImage(PicZbak5b_y.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 40 + (4 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 40 + (4 * (ch_Teki1_1_BonBon_Cnt(i) - 12))), New Size(80 - (8 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), 80 - (8 * (ch_Teki1_1_BonBon_Cnt(i) - 12)))), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                frmbakuhatu.Dispose()
                            End If
                            If j >= ch_Teki1_1_MAX And j <= ch_Teki1_1_Bakuhatuen1_1_0_MAX Then
                                Dim frmbakuhatu As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                ' The same shrink as the 80-pixel group above, taken from
                                ' PicZbak5b instead of PicZbak5b_y.
                                frmbakuhatu.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 40 + (4 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 40 + (4 * (ch_Teki1_1_BonBon_Cnt(i) - 12))), New Size(80 - (8 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), 80 - (8 * (ch_Teki1_1_BonBon_Cnt(i) - 12)))), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                frmbakuhatu.Dispose()
                            End If
                        End If
                    End If
                End If
            Next j
        Next i
    End Sub

End Class
