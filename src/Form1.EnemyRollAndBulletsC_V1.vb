' Stage-1 enemy spawns are scheduled by game time, and shots are fired into two bullet pools
' ("Val0" and "Val1") stored as parallel 2-D arrays indexed [enemy slot 0..ch_Teki1_1_MAX, shot
' slot 0..19]. For a pool, Init clears every slot. Each call to Set advances a per-enemy counter,
' and on every fifth count Put fills one shot slot from the enemy's current position. Move
' advances active Val0 shots, frees those that leave the play area, and tests them against the
' player. Draw paints them rotated to their heading. All of these read shared form state:
' m_Back_No gates every routine to background 1, m_GameTime drives the spawn table, and
' ch_Teki1_1_Px/Py supply the enemy positions that shots start from.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Used only as the x coordinate for slots 36 and 40 in both spawn tables.
    ''' </summary>
    Private Const B1280 As Integer = 1280

	'背景No関連
	
	'キャラ関連 ２次元以上の配列は、配列[列回数,初期化回数]=値 の順に記す


    '1-1 味方 自機 本体 定位置 値0 1機2-0

    '<<1_1 味方 自機 本体 定位置>>
    '<<値0>>


    '1-1 敵 1基面 正V1 定位置 値0 0_0位置

    '<<1_1 敵 1基面 帯 正V1 定位置>>
    '<<値0>>

    '<<値1>>

    '1-1 敵 1基面 正V1 定位置 値0 0_0位置

    '<<1_1 敵 1基面 帯 正V1 定位置>>
    '<<値0>>

    'X座標

    'Y座標

    '移動方向距離

    '移動方向距離

    '移動方向角度

    '移動方向角度タイミング

    '角度方向カウント

    'ステージ前から機械的に決定処理 0=未処理 1=処理済

    'ボンボン 0=導火線付加まだ 1=導火線時 2=爆発時

    'ボンボンタイミング

    'アクティブ

    '速度変速用カウント

    '<<値1>>

    '1-1 敵 1基面 正V1 定位置 値1 0_0位置

    '<<1_1 敵 1基面 帯 正V1 定位置>>
    '<<値1>>

    'X座標

    'Y座標

    '移動方向距離

    '移動方向距離

    '移動方向角度

    '移動方向角度タイミング

    '角度方向カウント

    'ステージ前から機械的に決定処理 0=未処理 1=処理済

    'ボンボン 0=導火線付加まだ 1=導火線時 2=爆発時

    'ボンボンタイミング

    'アクティブ

    '速度変速用カウント

	'* 制約 Private, Protected, Friend, Public, Sub, Function, Property, Class は* 制約必須。_
	'* 宣言 Dim,Const は* 宣言必須。_
	'* 名称 は*** 変数名必須。_
	'* As タイプ は* 変数タイプ必須。_
	'* = 初期化 省略可。 *
	
	'　　１－１　敵　定位置　複数（インスタンス）配置　１基面
    Private Sub PutGameNo01()
        ' Each spawn fires only on the single tick where m_GameTime equals its value exactly,
        ' because every test is an equality. The If blocks are independent of each other, so
        ' several slots may spawn on the same tick (860, 910, 960, 1000 and others). The two
        ' trailing arguments passed to PutTeki1_1p are 6, 8, 4 or 3 and 2, depending on the group.
        If m_Back_No = 1 Then
            If m_GameTime = 601 Then
                ' Slots 0 to 2 form the opening wave, spawning at x 1380. They are also the only
                ' kinds, besides 41 and the last slot, that feed the Val0 shot pool.
                PutTeki1_1p(0, 1380, 345, 6, 6)
            End If
            If m_GameTime = 651 Then
                PutTeki1_1p(1, 1380, 145, 6, 6)
            End If
            If m_GameTime = 661 Then
                PutTeki1_1p(2, 1380, 545, 6, 6)
            End If

            ' Slots 3 to 5 and slots 6 to 8 spawn on the same ticks at the same x values (680,
            ' 880, 1080). One set starts at y 750 and the other at y -30, so each pair is mirrored
            ' vertically.
            If m_GameTime = 860 Then
                PutTeki1_1p(3, 680, 750, 8, 8)
            End If
            If m_GameTime = 910 Then
                PutTeki1_1p(4, 880, 750, 8, 8)
            End If
            If m_GameTime = 960 Then
                PutTeki1_1p(5, 1080, 750, 8, 8)
            End If

            If m_GameTime = 860 Then
                PutTeki1_1p(6, 680, -30, 8, 8)
            End If
            If m_GameTime = 910 Then
                PutTeki1_1p(7, 880, -30, 8, 8)
            End If
            If m_GameTime = 960 Then
                PutTeki1_1p(8, 1080, -30, 8, 8)
            End If

            If m_GameTime = 1000 Then
                PutTeki1_1p(9, 1380, 195, 8, 8)
            End If
            If m_GameTime = 1000 Then
                PutTeki1_1p(10, 1380, 495, 8, 8)
            End If
            If m_GameTime = 1050 Then
                PutTeki1_1p(11, 1380, 105, 8, 8)
            End If
            If m_GameTime = 1050 Then
                PutTeki1_1p(12, 1380, 585, 8, 8)
            End If
            If m_GameTime = 1100 Then
                PutTeki1_1p(13, 1380, 345, 8, 8)
            End If
            If m_GameTime = 1200 Then
                PutTeki1_1p(14, 1380, 295, 8, 8)
            End If
            If m_GameTime = 1200 Then
                PutTeki1_1p(15, 1380, 395, 8, 8)
            End If
            If m_GameTime = 1250 Then
                PutTeki1_1p(16, 1380, 185, 8, 8)
            End If
            If m_GameTime = 1250 Then
                PutTeki1_1p(17, 1380, 505, 8, 8)
            End If
            If m_GameTime = 1300 Then
                PutTeki1_1p(18, 1380, 345, 8, 8)
            End If

            ' Slot numbers do not follow spawn order here: slots 23 and 24 appear at tick 1470,
            ' before slot 19 at tick 1500. The same pattern repeats in the groups that follow,
            ' with side slots spawning 30 to 60 ticks ahead of the centre slot.
            If m_GameTime = 1500 Then
                PutTeki1_1p(19, 1530, 345, 8, 8)
            End If
            If m_GameTime = 1470 Then
                PutTeki1_1p(23, 1530, 165, 8, 8)
            End If
            If m_GameTime = 1470 Then
                PutTeki1_1p(24, 1530, 525, 8, 8)
            End If

            If m_GameTime = 1750 Then
                PutTeki1_1p(20, 1530, 505, 8, 8)
            End If
            If m_GameTime = 1720 Then
                PutTeki1_1p(25, 1530, 325, 8, 8)
            End If
            If m_GameTime = 1720 Then
                PutTeki1_1p(26, 1530, 685, 8, 8)
            End If

            If m_GameTime = 2000 Then
                PutTeki1_1p(21, 1530, 185, 8, 8)
            End If
            If m_GameTime = 1970 Then
                PutTeki1_1p(27, 1530, 5, 8, 8)
            End If
            If m_GameTime = 1970 Then
                PutTeki1_1p(28, 1530, 365, 8, 8)
            End If

            If m_GameTime = 2250 Then
                PutTeki1_1p(22, 1530, 345, 8, 8)
            End If
            If m_GameTime = 2190 Then
                PutTeki1_1p(29, 1530, 165, 8, 8)
            End If
            If m_GameTime = 2190 Then
                PutTeki1_1p(30, 1530, 525, 8, 8)
            End If
            If m_GameTime = 2220 Then
                PutTeki1_1p(31, 1530, 115, 8, 8)
            End If
            If m_GameTime = 2220 Then
                PutTeki1_1p(32, 1530, 575, 8, 8)
            End If

            If m_GameTime = 2400 Then
                PutTeki1_1p(33, 680, 760, 8, 8)
            End If
            If m_GameTime = 2500 Then
                PutTeki1_1p(34, 880, 760, 8, 8)
            End If
            If m_GameTime = 2600 Then
                PutTeki1_1p(35, 1080, 760, 8, 8)
            End If
            If m_GameTime = 2700 Then
                PutTeki1_1p(36, B1280, 760, 8, 8)
            End If

            If m_GameTime = 2400 Then
                PutTeki1_1p(37, 680, -40, 8, 8)
            End If
            If m_GameTime = 2500 Then
                PutTeki1_1p(38, 880, -40, 8, 8)
            End If
            If m_GameTime = 2600 Then
                PutTeki1_1p(39, 1080, -40, 8, 8)
            End If
            If m_GameTime = 2700 Then
                PutTeki1_1p(40, B1280, -40, 8, 8)
            End If

            ' Slots 41 to 45 use the smaller 4, 4 arguments. Slot 41 is also a Val0 shooter.
            If m_GameTime = 2750 Then
                PutTeki1_1p(41, 1680, 345, 4, 4)
            End If
            If m_GameTime = 2755 Then
                PutTeki1_1p(42, 1760, 80, 4, 4)
            End If
            If m_GameTime = 2760 Then
                PutTeki1_1p(43, 1900, 40, 4, 4)
            End If
            If m_GameTime = 2755 Then
                PutTeki1_1p(44, 1760, 610, 4, 4)
            End If
            If m_GameTime = 2760 Then
                PutTeki1_1p(45, 1900, 650, 4, 4)
            End If
            If m_GameTime = 3300 Then
                PutTeki1_1p(46, 1880, 345, 4, 4)
            End If
            If m_GameTime = 4000 Then
                PutTeki1_1p(47, 1880, 345, 4, 4)
            End If
            If m_GameTime = 4550 Then
                PutTeki1_1p(48, 1880, 265, 4, 4)
            End If
            If m_GameTime = 5100 Then
                PutTeki1_1p(49, 1880, 325, 4, 4)
            End If
            If m_GameTime = 6100 Then
                ' The last slot spawns at tick 6100 with the arguments 3, 2. It is the only kind
                ' that fires into both Val0 and Val1.
                PutTeki1_1p(ch_Teki1_1_MAX, 2080, 345, 3, 2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same table as PutGameNo01, but every tick is shifted by Suu0. For example, Suu0 =
    ''' 100 spawns slot 0 at tick 701 and the last slot at 6200. Suu0 = 0 gives exactly the same
    ''' schedule as PutGameNo01.
    ''' </summary>
    Private Sub PutEnemyRoll01(Suu0 As Integer)
        If m_Back_No = 1 Then
            If m_GameTime = 601 + Suu0 Then
                PutTeki1_1p(0, 1380, 345, 6, 6)
            End If
            If m_GameTime = 651 + Suu0 Then
                PutTeki1_1p(1, 1380, 145, 6, 6)
            End If
            If m_GameTime = 661 + Suu0 Then
                PutTeki1_1p(2, 1380, 545, 6, 6)
            End If

            If m_GameTime = 860 + Suu0 Then
                PutTeki1_1p(3, 680, 750, 8, 8)
            End If
            If m_GameTime = 910 + Suu0 Then
                PutTeki1_1p(4, 880, 750, 8, 8)
            End If
            If m_GameTime = 960 + Suu0 Then
                PutTeki1_1p(5, 1080, 750, 8, 8)
            End If

            If m_GameTime = 860 + Suu0 Then
                PutTeki1_1p(6, 680, -30, 8, 8)
            End If
            If m_GameTime = 910 + Suu0 Then
                PutTeki1_1p(7, 880, -30, 8, 8)
            End If
            If m_GameTime = 960 + Suu0 Then
                PutTeki1_1p(8, 1080, -30, 8, 8)
            End If

            If m_GameTime = 1000 + Suu0 Then
                PutTeki1_1p(9, 1380, 195, 8, 8)
            End If
            If m_GameTime = 1000 + Suu0 Then
                PutTeki1_1p(10, 1380, 495, 8, 8)
            End If
            If m_GameTime = 1050 + Suu0 Then
                PutTeki1_1p(11, 1380, 105, 8, 8)
            End If
            If m_GameTime = 1050 + Suu0 Then
                PutTeki1_1p(12, 1380, 585, 8, 8)
            End If
            If m_GameTime = 1100 + Suu0 Then
                PutTeki1_1p(13, 1380, 345, 8, 8)
            End If
            If m_GameTime = 1200 + Suu0 Then
                PutTeki1_1p(14, 1380, 295, 8, 8)
            End If
            If m_GameTime = 1200 + Suu0 Then
                PutTeki1_1p(15, 1380, 395, 8, 8)
            End If
            If m_GameTime = 1250 + Suu0 Then
                PutTeki1_1p(16, 1380, 185, 8, 8)
            End If
            If m_GameTime = 1250 + Suu0 Then
                PutTeki1_1p(17, 1380, 505, 8, 8)
            End If
            If m_GameTime = 1300 + Suu0 Then
                PutTeki1_1p(18, 1380, 345, 8, 8)
            End If

            If m_GameTime = 1500 + Suu0 Then
                PutTeki1_1p(19, 1530, 345, 8, 8)
            End If
            If m_GameTime = 1470 + Suu0 Then
                PutTeki1_1p(23, 1530, 165, 8, 8)
            End If
            If m_GameTime = 1470 + Suu0 Then
                PutTeki1_1p(24, 1530, 525, 8, 8)
            End If

            If m_GameTime = 1750 + Suu0 Then
                PutTeki1_1p(20, 1530, 505, 8, 8)
            End If
            If m_GameTime = 1720 + Suu0 Then
                PutTeki1_1p(25, 1530, 325, 8, 8)
            End If
            If m_GameTime = 1720 + Suu0 Then
                PutTeki1_1p(26, 1530, 685, 8, 8)
            End If

            If m_GameTime = 2000 + Suu0 Then
                PutTeki1_1p(21, 1530, 185, 8, 8)
            End If
            If m_GameTime = 1970 + Suu0 Then
                PutTeki1_1p(27, 1530, 5, 8, 8)
            End If
            If m_GameTime = 1970 + Suu0 Then
                PutTeki1_1p(28, 1530, 365, 8, 8)
            End If

            If m_GameTime = 2250 + Suu0 Then
                PutTeki1_1p(22, 1530, 345, 8, 8)
            End If
            If m_GameTime = 2190 + Suu0 Then
                PutTeki1_1p(29, 1530, 165, 8, 8)
            End If
            If m_GameTime = 2190 + Suu0 Then
                PutTeki1_1p(30, 1530, 525, 8, 8)
            End If
            If m_GameTime = 2220 + Suu0 Then
                PutTeki1_1p(31, 1530, 115, 8, 8)
            End If
            If m_GameTime = 2220 + Suu0 Then
                PutTeki1_1p(32, 1530, 575, 8, 8)
            End If

            If m_GameTime = 2400 + Suu0 Then
                PutTeki1_1p(33, 680, 760, 8, 8)
            End If
            If m_GameTime = 2500 + Suu0 Then
                PutTeki1_1p(34, 880, 760, 8, 8)
            End If
            If m_GameTime = 2600 + Suu0 Then
                PutTeki1_1p(35, 1080, 760, 8, 8)
            End If
            If m_GameTime = 2700 + Suu0 Then
                PutTeki1_1p(36, B1280, 760, 8, 8)
            End If

            If m_GameTime = 2400 + Suu0 Then
                PutTeki1_1p(37, 680, -40, 8, 8)
            End If
            If m_GameTime = 2500 + Suu0 Then
                PutTeki1_1p(38, 880, -40, 8, 8)
            End If
            If m_GameTime = 2600 + Suu0 Then
                PutTeki1_1p(39, 1080, -40, 8, 8)
            End If
            If m_GameTime = 2700 + Suu0 Then
                PutTeki1_1p(40, B1280, -40, 8, 8)
            End If

            If m_GameTime = 2750 + Suu0 Then
                PutTeki1_1p(41, 1680, 345, 4, 4)
            End If
            If m_GameTime = 2755 + Suu0 Then
                PutTeki1_1p(42, 1760, 80, 4, 4)
            End If
            If m_GameTime = 2760 + Suu0 Then
                PutTeki1_1p(43, 1900, 40, 4, 4)
            End If
            If m_GameTime = 2755 + Suu0 Then
                PutTeki1_1p(44, 1760, 610, 4, 4)
            End If
            If m_GameTime = 2760 + Suu0 Then
                PutTeki1_1p(45, 1900, 650, 4, 4)
            End If
            If m_GameTime = 3300 + Suu0 Then
                PutTeki1_1p(46, 1880, 345, 4, 4)
            End If
            If m_GameTime = 4000 + Suu0 Then
                PutTeki1_1p(47, 1880, 345, 4, 4)
            End If
            If m_GameTime = 4550 + Suu0 Then
                PutTeki1_1p(48, 1880, 265, 4, 4)
            End If
            If m_GameTime = 5100 + Suu0 Then
                PutTeki1_1p(49, 1880, 325, 4, 4)
            End If
            If m_GameTime = 6100 + Suu0 Then
                PutTeki1_1p(ch_Teki1_1_MAX, 2080, 345, 3, 2)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Must run before any Set or Move on the Val0 pool. It returns every shot slot of every enemy
    ''' to inactive, parks it at (3830, 355) and zeroes its speed. The loop bounds 0..ch_Teki1_1_MAX
    ''' and 0..19 match the index ranges used by Put, Move and Draw.
    ''' </summary>
    Private Sub InitTeki1_1_C_V1_Val0_0_0()

		Dim Kazu0 As Integer
		Dim Kazu1 As Integer
		
		
		Kazu0 = 0
		Do While Kazu0 <= ch_Teki1_1_MAX
			
			Kazu1 = 0
			Do While Kazu1 <= 19
				ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = 3830
				ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = 355
				ch_Teki1_1_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
				ch_Teki1_1_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
				ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
				ch_Teki1_1_C_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
				ch_Teki1_1_C_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
				ch_Teki1_1_C_V1_Val0_0_0_stf(Kazu0, Kazu1) = 0
				ch_Teki1_1_C_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
				ch_Teki1_1_C_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
				ch_Teki1_1_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
				Kazu1 = Kazu1 + 1
			Loop 
			' Resetting the per-enemy fire counter makes the next Set cycle start again from count
			' 1.
			ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = 0
			Kazu0 = Kazu0 + 1
		Loop 
		
	End Sub
    ''' <summary>
    ''' Writes only to a slot whose active flag is 0, so a shot still in flight is never
    ''' overwritten. A slot becomes reusable only after Move clears its flag. Set calls this only
    ''' for enemy kinds 0 to 2, 41 and the last slot, which are the kinds that receive a start
    ''' position below.
    ''' </summary>
    Private Sub PutTeki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        '--Kazu0はキャラの種類、Kazu1は複数の配列位置               '
        If ch_Teki1_1_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If Kazu0 >= 0 And Kazu0 <= 2 Then
                ' Kinds 0 to 2 fire from a point on a circle of radius 30 around (Px+30, Py+25),
                ' at an angle of 180 + Mr1_1 degrees, and head in that same direction. For
                ' example, with Mr1_1 = 0 the angle is 180°, so x = Px+30-30 = Px, y ≈ Py+25, and
                ' dr = π makes the shot move straight left.
                ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 30 + 30 * Math.Cos((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 25 + 30 * Math.Sin((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                End If
            End If
            If Kazu0 = 41 Then
                ' Kind 41 fires from 185 pixels left of and 15 pixels below its position, heading
                ' straight left (π).
                ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185
                ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
                End If
            End If
            If Kazu0 = ch_Teki1_1_MAX Then
                ' The last kind fires from (Px-322, Py+67), since -204-118 = -322 and -109+117+59
                ' = 67. It starts heading left, and Move then curves its path.
                ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 204 - 118
                ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 109 + 117 + 59
                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
                End If
            End If

            ' The settings below are shared by every kind. A speed of 9 applies on each axis along
            ' the heading. drt is reset to 0 so the steering schedule in Ptn1 starts from its
            ' first phase. The active flag set to 1 is what Move and Draw test for.
            ch_Teki1_1_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_C_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Fires shot slot i when the enemy's counter equals 5*i. Set increments the counter before
    ''' checking and resets it after 95. The values checked therefore run from 1 to 95, which fills
    ''' slots 1 to 19 at counts 5, 10, …, 95.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_C_V1_Val0_0_0(Kazu0, i)
        End If

    End Sub
    ''' <summary>
    ''' Drives one enemy's firing for one call. Over 95 calls it issues up to 19 shots, one every 5
    ''' calls. If a shot slot is still active when its turn comes, Put skips it and that shot is
    ''' lost for this cycle.
    ''' </summary>
    Private Sub SetTeki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer
        If m_Back_No = 1 Then

            ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) + 1

            ' In VB, And binds tighter than Or, so this reads as (0 ≤ Kazu0 ≤ 2) Or Kazu0 = 41 Or
            ' Kazu0 = the last slot. The counter still advances for every other kind.
            If Kazu0 >= 0 And Kazu0 <= 2 Or Kazu0 = 41 Or Kazu0 = ch_Teki1_1_MAX Then

                For i = 0 To 19
                    SetPtn5Teki1_1_C_V1_Val0_0_0(Kazu0, i)
                Next
                ' The reset happens after slot 19 fires at count 95. On the next call the counter
                ' becomes 1, starting a new cycle.
                If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If

        End If
    End Sub
    ''' <summary>
    ''' Steers a shot by its drt tick, which the caller increments before each call. At ticks 1 to 3
    ''' the heading is set to KakuDo0 degrees. At ticks 4 to 13 KakuDo1 degrees are added per call,
    ''' and at ticks 14 to 400 KakuDo2 degrees are added per call. At tick 401 drt is set back to 3,
    ''' so the caller's next increment gives 4. Turning then resumes without the heading being reset
    ''' to KakuDo0.
    ''' </summary>
    Private Sub MoveTeki1_1_C_V1_Val0_0_0_Ptn1(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Integer, ByVal KakuDo2 As Integer)

        If ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_C_V1_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) <= 13 Then
            ch_Teki1_1_C_V1_Val0_0_0_dr(ie0, ie1) = ch_Teki1_1_C_V1_Val0_0_0_dr(ie0, ie1) + KakuDo1 * Math.PI / 180
        End If
        If ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) >= 14 And ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_C_V1_Val0_0_0_dr(ie0, ie1) = ch_Teki1_1_C_V1_Val0_0_0_dr(ie0, ie1) + KakuDo2 * Math.PI / 180
        End If
        If ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) = 3
        End If

    End Sub
    ''' <summary>
    ''' Advances every active Val0 shot each call. Only shots of the last enemy kind steer. All
    ''' others keep the heading Put gave them and fly straight.
    ''' </summary>
    Private Sub MoveTeki1_1_C_V1_Val0_0_0()

        Dim Kazu0 As Integer
        Dim Kazu1 As Integer


        Kazu0 = 0
        Do While Kazu0 <= ch_Teki1_1_MAX

            Kazu1 = 0
            Do While Kazu1 <= 19

                If ch_Teki1_1_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then


                    If m_Back_No = 1 Then
                        If Kazu0 = ch_Teki1_1_MAX Then
                            ch_Teki1_1_C_V1_Val0_0_0_drt(Kazu0, Kazu1) = ch_Teki1_1_C_V1_Val0_0_0_drt(Kazu0, Kazu1) + 1
                            If Kazu1 >= 0 And Kazu1 <= 19 Then
                                ' With 180, -1 and -1, the shot heads straight left for three
                                ' ticks and then turns 1° per tick. Because y grows downward in
                                ' GDI+, headings just below 180° give positive sin, so the path
                                ' curves from left toward down-left.
                                MoveTeki1_1_C_V1_Val0_0_0_Ptn1(Kazu0, Kazu1, 180, -1, -1)
                            End If
                        End If
                    End If

                    ' Moves dx·cos(dr) in x and dy·sin(dr) in y. For example, with dr = π and dx =
                    ' dy = 9, x drops by 9 and y barely changes, since sin π is about 0.
                    ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) + ch_Teki1_1_C_V1_Val0_0_0_dx(Kazu0, Kazu1) * (Math.Cos(ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) + ch_Teki1_1_C_V1_Val0_0_0_dy(Kazu0, Kazu1) * (Math.Sin(ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1)))

                    ' Outside the box x ∈ (-130, 1410), y ∈ (-60, 780), the shot is parked at
                    ' (3830, 355) and given zero speed. Its active flag is cleared, which frees
                    ' the slot for the next Put on that enemy.
                    If ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) <= -130 Or ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) >= 1410 Or ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) >= 780 Then
                        ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = 355
                        ch_Teki1_1_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    '１－１キャラの本体が敵１－１タマを倒した
                    If ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' Hit test against the player. A shot counts as a hit when it lies inside
                        ' x ∈ [Px+20, Px+50] and y ∈ [Py+30, Py+70] relative to the player's
                        ' position, which sets the player's BonBon state to 1. The shot itself is
                        ' not deactivated here and keeps flying. A parked shot at x 3830 passes
                        ' the x > 0 test but never falls inside the box.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If

                Kazu1 = Kazu1 + 1
            Loop

            Kazu0 = Kazu0 + 1
        Loop

    End Sub
    ''' <summary>
    ''' Draws active Val0 shots in three passes, one per enemy kind (0 to 2, 41 and the last slot),
    ''' each with its own sprite. Every shot gets a new Graphics and Matrix, rotated about the
    ''' shot's position by 180 plus its heading in degrees. Both objects are disposed before the
    ''' next shot is drawn.
    ''' </summary>
    Private Sub DrawTeki1_1_C_V1_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer
        Dim Rot As Drawing2D.Matrix
        Dim g As Graphics
        Dim RV As Integer
        If m_Back_No = 1 Then
            Kazu0 = 0
            While Kazu0 <= 2
                Kazu1 = 0
                While Kazu1 <= 19
                    If ch_Teki1_1_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Rot = New Drawing2D.Matrix()
                        ' RV is an Integer, so the angle is rounded to whole degrees. For example,
                        ' dr = π gives RV = 360, which is the same as no rotation.
                        RV = 180 + ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI
                        Rot.RotateAt(RV, New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1))) ' 点を指定して回転
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = Rot
                        'タマ
                        If Kazu0 >= 0 And Kazu0 <= 2 Then
                            ' Copies the 30×26 area at the image's top-left and centres it on the
                            ' shot: x-15, y-13.
                            g.DrawImage(PicZak1_Val00.Image, New Rectangle(New Point((ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) - 15), (ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) - 13)), New Size(30, 26)), New Rectangle(New Point(0, 0), New Size(30, 26)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        Rot.Dispose()
                    End If
                    Kazu1 = Kazu1 + 1
                End While
                Kazu0 = Kazu0 + 1
            End While

            ' This loop runs exactly once, for kind 41. Its sprite is 40×14, centred at x-20, y-7.
            Kazu0 = 41
            While Kazu0 <= 41
                Kazu1 = 0
                While Kazu1 <= 19
                    If ch_Teki1_1_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Rot = New Drawing2D.Matrix()
                        RV = 180 + ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI
                        Rot.RotateAt(RV, New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1))) ' 点を指定して回転
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = Rot
                        'タマ
                        If Kazu0 = 41 Then
                            g.DrawImage(PicT_Zak3_2_Val00.Image, New Rectangle(New Point((ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) - 20), (ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) - 7)), New Size(40, 14)), New Rectangle(New Point(0, 0), New Size(40, 14)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        Rot.Dispose()
                    End If
                    Kazu1 = Kazu1 + 1
                End While
                Kazu0 = Kazu0 + 1
            End While

            ' This loop runs once, for the last kind. Its 60×62 sprite is centred at x-30, y-31.
            Kazu0 = ch_Teki1_1_MAX
            While Kazu0 <= ch_Teki1_1_MAX
                Kazu1 = 0
                While Kazu1 <= 19
                    If ch_Teki1_1_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Rot = New Drawing2D.Matrix()
                        RV = 180 + ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI
                        Rot.RotateAt(RV, New Point(ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1))) ' 点を指定して回転
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = Rot
                        If Kazu0 = ch_Teki1_1_MAX Then
                            g.DrawImage(PicFbs0_4_Val00.Image, New Rectangle(New Point((ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) - 30), (ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) - 31)), New Size(60, 62)), New Rectangle(New Point(0, 0), New Size(60, 62)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        Rot.Dispose()
                    End If
                    Kazu1 = Kazu1 + 1
                End While
                Kazu0 = Kazu0 + 1
            End While

        End If
    End Sub

    ''' <summary>
    ''' Resets the Val1 pool in the same way as the Val0 initialiser: all slots inactive, parked at
    ''' (3830, 355), zero speed, and every counter set to 0. It must run before Set or Put on Val1.
    ''' </summary>
    Private Sub InitTeki1_1_C_V1_Val1_0_0()

        Dim Kazu0 As Integer
        Dim Kazu1 As Integer


        Kazu0 = 0
        Do While Kazu0 <= ch_Teki1_1_MAX

            Kazu1 = 0
            Do While Kazu1 <= 19
                ch_Teki1_1_C_V1_Val1_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_C_V1_Val1_0_0_y(Kazu0, Kazu1) = 355
                ch_Teki1_1_C_V1_Val1_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_C_V1_Val1_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_C_V1_Val1_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_C_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_C_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_C_V1_Val1_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_C_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_C_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_C_V1_Val1_0_0_active(Kazu0, Kazu1) = 0
                Kazu1 = Kazu1 + 1
            Loop
            ch_Teki1_1_C_V1_Val1_0_0_cnt(Kazu0) = 0
            Kazu0 = Kazu0 + 1
        Loop

    End Sub
    ''' <summary>
    ''' Like the Val0 Put, this writes only to an inactive slot. A start position is set only for
    ''' the last enemy kind: x = Px-236 + 6·Rt1_3 and y = Py+168 - 3·Rt1_10, since -204-32 = -236
    ''' and -109+206+71 = 168. For example, with Rt1_3 = 2 and Rt1_10 = 4, the shot starts at
    ''' (Px-224, Py+156), heading left.
    ''' </summary>
    Private Sub PutTeki1_1_C_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        '--Kazu0はキャラの種類、Kazu1は複数の配列位置               '

        If ch_Teki1_1_C_V1_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
            If Kazu0 = ch_Teki1_1_MAX Then
                ch_Teki1_1_C_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 204 - 32 + 6 * ch_Teki1_1_Rt1_3(Kazu0)
                ch_Teki1_1_C_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 109 + 206 - 3 * ch_Teki1_1_Rt1_10(Kazu0) + 71
                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_C_V1_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI
                End If
            End If
            ch_Teki1_1_C_V1_Val1_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_C_V1_Val1_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_C_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub
    ''' <summary>
    ''' Uses the same cadence rule as the Val0 version: shot slot i fires when this pool's own
    ''' counter equals 5*i.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_C_V1_Val1_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_C_V1_Val1_0_0(Kazu0, i)
        End If

    End Sub
    ''' <summary>
    ''' Advances the Val1 counter for any kind, but fires only for the last enemy kind. As with
    ''' Val0, the counter values checked run from 1 to 95, giving one shot every 5 calls into slots
    ''' 1 to 19 before the reset.
    ''' </summary>
    Private Sub SetTeki1_1_C_V1_Val1_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer
        If m_Back_No = 1 Then

            ch_Teki1_1_C_V1_Val1_0_0_cnt(Kazu0) = ch_Teki1_1_C_V1_Val1_0_0_cnt(Kazu0) + 1

            If Kazu0 = ch_Teki1_1_MAX Then

                For i = 0 To 19
                    SetPtn5Teki1_1_C_V1_Val1_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_V1_Val1_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_V1_Val1_0_0_cnt(Kazu0) = 0
                End If

            End If

        End If

    End Sub
End Class
