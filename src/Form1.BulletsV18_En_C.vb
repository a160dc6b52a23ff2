' Spawns, moves, hit-tests and draws two families of radial enemy shots, the C set and the U set,
' each kept in parallel arrays indexed by enemy number and a shot slot from 0 to 107. Each call to
' a Set routine advances that enemy's counter and, at six fixed counts, calls Put for a ring of 18
' slots; Put places each shot at an offset from the enemy's position and aims it. The Move
' routines step every active shot, retire it once it leaves the play area and raise the player's
' hit flag when it enters the player's box. The Draw routine paints the active C shots as rotated
' sprites, and the Init routine resets the whole U set.
Imports System.Math
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'キャンバス


    'ch_Teki1 CtoU CとU

    'ch_Teki1 CtoU CとU


#Region "■ch_Teki1_1 CtoU でF"

#Region "□ F型（全方向）"
#Region "□Put"
#Region "□CtoU"
    ''' <summary>
    ''' Arms one C shot slot only when that slot is inactive, so a later ring never restarts a shot
    ''' still in flight. The start point is an offset from the owning enemy's ch_Teki1_1_Px/Py
    ''' chosen by enemy number, and only on background 1. On any other background x and y keep
    ''' whatever they held before.
    ''' </summary>
    Private Sub PutTeki1_1_V18_108_En_C_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(Kazu0, Kazu1) = 0 Then


            ' Indexes 9–13 and 23–40 start 15 pixels right of and below the enemy's stored
            ' position.
            If m_Back_No = 1 Then '■四角グリッド背景 ●
                If (Kazu0 >= 9 And Kazu0 <= 13) Or (Kazu0 >= 23 And Kazu0 <= 32) Or (Kazu0 >= 23 And Kazu0 <= 40) Then '豆 戦車小型 タレット付き船（リール）
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                End If

                If Kazu0 = 46 Then '中心（重ねる色）ボスステージ１
                    ' Works out to Px − 185 and Py + 31.
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 135 + 166
                End If

                If Kazu0 >= 47 And Kazu0 <= 49 Then '龍 変形する機雷

                    ' Works out to Px − 204 and Py − 8 for all three indexes.
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 204
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 109 + 101

                End If

                ' Works out to Px − 653 − 6·Rt1_2 and Py − 24 + 4·Rt1_10, so the start point moves
                ' with those two values. If ch_Teki1_1_MAX equals one of the indexes above, this
                ' later assignment overrides the earlier one.
                If Kazu0 = ch_Teki1_1_MAX Then '俳優
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 204 - 308 - 141 - 6 * ch_Teki1_1_Rt1_2(Kazu0)
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 109 - 101 + 159 + 4 * ch_Teki1_1_Rt1_10(Kazu0) + 27
                End If


            End If

            ' Speed is 16 pixels per Move call. Move scales dx by cos and dy by sin, so equal dx
            ' and dy keep the path straight along the heading.
            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(Kazu0, Kazu1) = 16
            End If
            ' Each block of 18 slots is one ring, and every block gets the same 18 headings. The
            ' heading is 20° times the slot's place in its block, converted to radians, plus PI.
            ' Slot 0 gives PI (straight left, cos −1) and slot 9 gives 2·PI (straight right). Slot
            ' 4 gives about 4.54 rad, so Move adds about −2.8 to x and −15.8 to y on each call.
            If Kazu1 >= 0 And Kazu1 <= 17 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 0)) * PI / 180 + PI
            If Kazu1 >= 18 And Kazu1 <= 35 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 18)) * PI / 180 + PI
            If Kazu1 >= 36 And Kazu1 <= 53 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 36)) * PI / 180 + PI
            If Kazu1 >= 54 And Kazu1 <= 71 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 54)) * PI / 180 + PI
            If Kazu1 >= 72 And Kazu1 <= 89 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 72)) * PI / 180 + PI
            If Kazu1 >= 90 And Kazu1 <= 107 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 90)) * PI / 180 + PI

            ' Clears the per-shot work fields. The active flag set at the end is what Move and
            ' Draw test, so it is what puts the shot into play.
            ch_Teki1_1_V18_108_En_C_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_C_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_C_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_C_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub
#End Region

    ''' <summary>
    ''' Drives the firing schedule for one enemy, but only on background 1 and only for indexes
    ''' 9–13, 23–40, 46–49 and the last index. Each call adds 1 to the enemy's counter. At counts
    ''' 10, 15, 30, 35, 50 and 55 it arms slots 0–17, 18–35, 36–53, 54–71, 72–89 and 90–107 in turn,
    ''' giving three pairs of rings five calls apart. Once the counter reaches 200 it drops back to
    ''' 0, so the pattern repeats every 200 calls.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_C_Val0_0_0(ByVal Kazu0 As Integer)

        If m_Back_No = 1 And ((Kazu0 >= 9 And Kazu0 <= 13) Or (Kazu0 >= 23 And Kazu0 <= 40) Or (Kazu0 >= 46 And Kazu0 <= 49) Or Kazu0 = ch_Teki1_1_MAX) Then '豆 戦車小型 タレット付き船（リール）変形する機雷 俳優

            ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) += 1

            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 10 Then

                ' Put skips any slot whose shot from the previous cycle is still active, so a ring
                ' can fire with gaps.
                For Kazu1 = 0 To 17
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If

            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 15 Then

                For Kazu1 = 18 To 35
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If

            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 30 Then

                For Kazu1 = 36 To 53
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If

            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 35 Then

                For Kazu1 = 54 To 71
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If

            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 50 Then

                For Kazu1 = 72 To 89
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If

            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 55 Then

                For Kazu1 = 90 To 107
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If


            ' Both branches apply the same 200-count reset.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 0
            Else
                If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 0
            End If


        End If

    End Sub
#End Region
#Region "□Move"
    ''' <summary>
    ''' Advances every active C shot for every enemy index from 0 to ch_Teki1_1_MAX, whether or not
    ''' that enemy's Set routine is still being called.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_C_Val0_0_0()

        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 107

                If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(Kazu0, Kazu1) = 1 Then

                    ' Polar step: x += dx·cos(dr) and y += dy·sin(dr). Screen y grows downward, so
                    ' headings between PI and 2·PI move the shot up.
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(Kazu0, Kazu1) * Cos(ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(Kazu0, Kazu1) * Sin(ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1))


                    ' A shot at or beyond −60 or 1340 on x, or −60 or 780 on y, is retired. It is
                    ' parked at (3830, 355), stopped and marked inactive so Put can reuse the
                    ' slot.
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) >= 1340 Or
                       ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) >= 780 Then

                        ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = 355
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_active(Kazu0, Kazu1) = 0

                    End If

                    '■Hit------------------------------------------------
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' The check runs when ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon is still
                        ' 0. Once BonBon is 1 and Active is not 1, further hits are skipped.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then '■自機が無敵状態ならチェックしない
                            ' The player's hit box spans Px+20 to Px+50 across and Py+30 to Py+70
                            ' down, bounds included. For example, with the player at (100, 200), a
                            ' shot at (130, 250) hits.
                            If ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20 And
                            ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30 And
                                ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70 Then
                                    ' A hit only raises the flag. The shot stays active and keeps
                                    ' moving.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If '------------------------------------------------------------
                End If

            Next Kazu1
        Next Kazu0


    End Sub
#End Region

#Region "□Draw"


    ''' <summary>
    ''' Paints active C shots onto CanvasWork, only on background 1, with one loop per enemy group
    ''' so each group can use its own sprite. For each shot, a new Matrix rotates about the shot's
    ''' rounded position, and a new Graphics on the bitmap takes that transform. Each sprite is
    ''' therefore drawn turned and centred on the shot, offset by half its width and height. Both
    ''' objects are disposed after every shot.
    ''' </summary>
    Private Sub DrawTeki1_1_V18_108_En_C_Val0_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 1 Then '■四角グリッド背景 ●

            For Kazu0 = 9 To 13 '豆 戦車小型 タレット付き船（リール）

                For Kazu1 = 0 To 107

                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(Kazu0, Kazu1) = 1 Then

                        Dim mtx As New Matrix
                        ' The rotation is in whole degrees: (135 + dr) is converted with 180/PI
                        ' and rounded by CInt, so the angle changes with the heading. For example,
                        ' dr = PI gives about 7915 degrees.
                        mtx.RotateAt(CInt((135 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1)) * 180 / PI), New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim gra As Graphics = Graphics.FromImage(CanvasWork)
                        gra.Transform = mtx

                        ' The source and destination rectangles are both 22×8, so the sprite is
                        ' not scaled.
                        If Kazu0 >= 9 And Kazu0 <= 13 Then gra.DrawImage(PicZak3_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) - 11), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) - 4)), New Size(22, 8)), New Rectangle(New Point(0, 0), New Size(22, 8)), GraphicsUnit.Pixel)
                        gra.Dispose()
                        mtx.Dispose()
                    End If

                Next Kazu1

            Next Kazu0


            For Kazu0 = 23 To 40 '戦車小型 タレット付き船（リール）

                For Kazu1 = 0 To 107

                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(Kazu0, Kazu1) = 1 Then

                        Dim mtx As New Matrix
                        mtx.RotateAt(CInt((135 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1)) * 180 / PI), New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim gra As Graphics = Graphics.FromImage(CanvasWork)
                        gra.Transform = mtx

                        ' Indexes 23–32 use a 40×18 sprite and 33–40 a 16×16 one, each centred by
                        ' subtracting half its size.
                        If Kazu0 >= 23 And Kazu0 <= 32 Then gra.DrawImage(PicZak5_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) - 20), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) - 9)), New Size(40, 18)), New Rectangle(New Point(0, 0), New Size(40, 18)), GraphicsUnit.Pixel)
                        If Kazu0 >= 33 And Kazu0 <= 40 Then gra.DrawImage(PicZak6_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) - 8), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) - 8)), New Size(16, 16)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        gra.Dispose()
                        mtx.Dispose()

                    End If

                Next Kazu1

            Next Kazu0


            For Kazu0 = 46 To 49 '中心（重ねる色）ボスステージ１

                For Kazu1 = 0 To 107

                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(Kazu0, Kazu1) = 1 Then

                        Dim mtx As New Matrix
                        mtx.RotateAt(CInt((135 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1)) * 180 / PI), New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim gra As Graphics = Graphics.FromImage(CanvasWork)
                        gra.Transform = mtx

                        ' Index 46 draws a 48×18 sprite and indexes 47–49 a 50×16 one.
                        If Kazu0 = 46 Then gra.DrawImage(PicBOSS1_Val05.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) - 24), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) - 9)), New Size(48, 18)), New Rectangle(New Point(0, 0), New Size(48, 18)), GraphicsUnit.Pixel)
                        If Kazu0 >= 47 And Kazu0 <= 49 Then gra.DrawImage(PicZak1_Robo00_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) - 25), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) - 8)), New Size(50, 16)), New Rectangle(New Point(0, 0), New Size(50, 16)), GraphicsUnit.Pixel)
                        gra.Dispose()
                        mtx.Dispose()

                    End If

                Next Kazu1

            Next Kazu0


            ' This loop runs once, for the last index only, and draws with no further index test.
            For Kazu0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX '俳優


                For Kazu1 = 0 To 107

                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(Kazu0, Kazu1) = 1 Then

                        Dim mtx As New Matrix
                        mtx.RotateAt(CInt((135 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1)) * 180 / PI), New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim gra As Graphics = Graphics.FromImage(CanvasWork)
                        gra.Transform = mtx
                        ' A 44×14 sprite, centred by subtracting 22 and 7.
                        gra.DrawImage(PicFbs0_2_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) - 22), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) - 7)), New Size(44, 14)), New Rectangle(New Point(0, 0), New Size(44, 14)), GraphicsUnit.Pixel)
                        gra.Dispose()
                        mtx.Dispose()

                    End If

                Next Kazu1

            Next Kazu0 '俳優

        End If

    End Sub

#End Region
#Region "□CtoF"
    ''' <summary>
    ''' Returns every U slot of every enemy to the parked, inactive state and zeroes each enemy's
    ''' firing counter. The next Set call then starts the schedule again from count 1.
    ''' </summary>
    Private Sub InitTeki1_1_V18_108_En_U_Val0_0_0()
        For Kazu0 = 0 To ch_Teki1_1_MAX

            For Kazu1 = 0 To 107
                ch_Teki1_1_V18_108_En_U_Val0_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_V18_108_En_U_Val0_0_0_y(Kazu0, Kazu1) = 360
                ch_Teki1_1_V18_108_En_U_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_U_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_U_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_U_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_U_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_U_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_U_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_U_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next Kazu1

            ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 0

        Next Kazu0

    End Sub

    ''' <summary>
    ''' Same arming rule as the C version: only an inactive slot is set up, with speed 16 and a ring
    ''' heading taken from its place in its 18-slot block. Start points are assigned only for enemy
    ''' 41 and the last index, and only on background 1.
    ''' </summary>
    Private Sub PutTeki1_1_V18_108_En_U_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V18_108_En_U_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 1 Then '■四角グリッド背景  ●
                If Kazu0 = 41 Then '戦車小型 タレット付き船（四角２）
                    ' x = Px − 420 − 6·Rt1_3 + 6·Rt1_6 and y = Py + 161. For example, Rt1_3 = 2
                    ' and Rt1_6 = 5 put x at Px − 402.
                    ch_Teki1_1_V18_108_En_U_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 - 235 - 6 * ch_Teki1_1_Rt1_3(Kazu0) + 6 * ch_Teki1_1_Rt1_6(Kazu0)
                    ch_Teki1_1_V18_108_En_U_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 285 + 300 + 146
                End If

                If Kazu0 = ch_Teki1_1_MAX Then '俳優  ●
                    ' Works out to Px − 147 − 4·Rt1_2 and Py − 133 + 3·Rt1_10, a different offset
                    ' and scale from the C shots of the same index.
                    ch_Teki1_1_V18_108_En_U_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 204 - 308 + 365 - 4 * ch_Teki1_1_Rt1_2(Kazu0)
                    ch_Teki1_1_V18_108_En_U_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 109 - 101 - 90 + 3 * ch_Teki1_1_Rt1_10(Kazu0) + 167
                End If
            End If

            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_U_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_U_Val0_0_0_dy(Kazu0, Kazu1) = 16
            End If
            ' Same headings as the C set: 18 directions 20° apart, starting at PI.
            If Kazu1 >= 0 And Kazu1 <= 17 Then ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 0)) * PI / 180 + PI
            If Kazu1 >= 18 And Kazu1 <= 35 Then ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 18)) * PI / 180 + PI
            If Kazu1 >= 36 And Kazu1 <= 53 Then ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 36)) * PI / 180 + PI
            If Kazu1 >= 54 And Kazu1 <= 71 Then ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 54)) * PI / 180 + PI
            If Kazu1 >= 72 And Kazu1 <= 89 Then ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 72)) * PI / 180 + PI
            If Kazu1 >= 90 And Kazu1 <= 107 Then ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 90)) * PI / 180 + PI

            ch_Teki1_1_V18_108_En_U_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_U_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_U_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_U_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_U_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_U_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub

    ''' <summary>
    ''' Same 200-count schedule and ring order as the C Set routine, but only for enemy 41 and the
    ''' last index, and it arms U slots instead.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_U_Val0_0_0(ByVal Kazu0 As Integer)

        If m_Back_No = 1 And (Kazu0 = 41 Or Kazu0 = ch_Teki1_1_MAX) Then '戦車小型 タレット付き船（四角２） 俳優

            ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) += 1

            If ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 10 Then

                For Kazu1 = 0 To 17
                    PutTeki1_1_V18_108_En_U_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If

            If ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 15 Then

                For Kazu1 = 18 To 35
                    PutTeki1_1_V18_108_En_U_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If

            If ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 30 Then

                For Kazu1 = 36 To 53
                    PutTeki1_1_V18_108_En_U_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If

            If ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 35 Then

                For Kazu1 = 54 To 71
                    PutTeki1_1_V18_108_En_U_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If

            If ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 50 Then

                For Kazu1 = 72 To 89
                    PutTeki1_1_V18_108_En_U_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If

            If ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 55 Then

                For Kazu1 = 90 To 107
                    PutTeki1_1_V18_108_En_U_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If

            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 0
            Else
                If ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' Steps, retires and hit-tests U shots with the same bounds, parking point and player box as
    ''' the C Move routine.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_U_Val0_0_0()

        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 107

                If ch_Teki1_1_V18_108_En_U_Val0_0_0_active(Kazu0, Kazu1) = 1 Then

                    ' The same polar step as the C shots: dx·cos and dy·sin of the heading.
                    ch_Teki1_1_V18_108_En_U_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_V18_108_En_U_Val0_0_0_dx(Kazu0, Kazu1) * Cos(ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_V18_108_En_U_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_V18_108_En_U_Val0_0_0_dy(Kazu0, Kazu1) * Sin(ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1))


                    ' Retired U shots park at y 355, while Init parks them at 360; both are
                    ' inactive, so neither is drawn or hit-tested.
                    If ch_Teki1_1_V18_108_En_U_Val0_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V18_108_En_U_Val0_0_0_x(Kazu0, Kazu1) >= 1340 Or
                       ch_Teki1_1_V18_108_En_U_Val0_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V18_108_En_U_Val0_0_0_y(Kazu0, Kazu1) >= 780 Then

                        ch_Teki1_1_V18_108_En_U_Val0_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_V18_108_En_U_Val0_0_0_y(Kazu0, Kazu1) = 355
                        ch_Teki1_1_V18_108_En_U_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V18_108_En_U_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V18_108_En_U_Val0_0_0_active(Kazu0, Kazu1) = 0

                    End If

                    '■Hit------------------------------------------------
                    If ch_Teki1_1_V18_108_En_U_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' Same hit-flag condition as the C Move routine. Only the flag is set, and
                        ' the shot keeps moving.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then '■自機が無敵状態ならチェックしない
                            If ch_Teki1_1_V18_108_En_U_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20 And
                            ch_Teki1_1_V18_108_En_U_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V18_108_En_U_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30 And
                                ch_Teki1_1_V18_108_En_U_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If '------------------------------------------------------------

                End If

            Next Kazu1
        Next Kazu0


    End Sub
#End Region


#End Region

#End Region

End Class
