' Drives three kinds of enemy bullet, each stored in parallel two-dimensional arrays indexed by
' emitter (0 to ch_Teki1_1_MAX) and by one of 20 bullet slots, all shared fields of Form1. Init
' routines park and clear every slot. A Set routine, called per emitter, counts calls and hands
' due slot numbers to Put, which spawns a bullet relative to the emitter's ch_Teki1_1_Px and
' ch_Teki1_1_Py. Move steers, advances, removes and hit-tests each active slot, and Draw paints
' each active slot rotated to its heading. Only emitters 41 and 46, and only while m_Back_No is 1,
' get start positions, steering and sprites; Val2 bullets are scheduled for emitter 41 alone.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
	'===================================================================ここからキャラの共通変数を宣言

	'自機１
	
	
	'敵１　＝　１基地
	

	Private Sub MoveTeki1_1_Bw_U_V1_Val0_0_0()
		
		' Kazu1 walks the 20 slots of each emitter; the outer loop visits every emitter, though
		' only 41 and 46 are steered below.
		Dim Kazu1 As Integer
		
		'フレーム、右下、左下　Ｖａｌ１、直進　弾
		For Kazu0 = 0 To ch_Teki1_1_MAX
			
			For Kazu1 = 0 To 20 - 1
				' Inactive slots are skipped entirely, so parked bullets neither move nor collide.
				If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
					'進行方向変更
					If m_Back_No = 1 Then
						' Emitter 41 steering in three phases keyed on drt. Frames 1-3 hold dr at
						' 5.934 rad, which is 340 degrees. Frames 4-31 turn 5 degrees per frame,
						' 28 x 5 = 140 degrees, ending at 200 degrees. Frames 32-400 turn 0.8
						' degrees per frame.
						If Kazu0 = 41 Then
							' drt is raised before the range checks, so a bullet whose drt is 0
							' takes the start angle on its very first move.
							ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) + 1
							If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 3 Then
								ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 5.934119456780721#
							End If
							If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 4 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 31 Then
								' With y growing downward, lowering dr swings the heading from
								' up-right (cos of 340 positive, sin negative), through straight
								' up at 270 degrees, to up-left at 200 degrees.
								ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) - 0.087266462599716477#
							End If
							If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 32 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 400 Then
								' After the sharp turn the bullet keeps curving slowly: 369 frames
								' x 0.8 degrees is about 295 degrees more.
								ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) - 0.013962634015954637#
							End If
							If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 401 Then
								' At 401, drt wraps to 0, so the next Move makes it 1 again and dr
								' snaps back to the start angle, restarting the whole curve.
								ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
							End If
						End If
						' Emitter 46 follows the same three phases with other numbers. It starts
						' at 5.585 rad (320 degrees), turns 7 degrees per frame on frames 4-23 (20
						' x 7 = 140, ending at 180 degrees), then turns 0.8 degrees per frame.
						If Kazu0 = 46 Then
							ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) + 1
							If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 3 Then
								ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 5.5850536063818542#
							End If
							If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 4 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 23 Then
								ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) - 0.12217304763960307#
							End If
							If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 24 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 400 Then
								ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) - 0.013962634015954637#
							End If
							If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 401 Then
								ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
							End If
						End If
					End If
					'移動定義
					ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) + (ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1)))
					' Polar step together with the x update above: dx and dy act as the speed
					' along each axis. Example with a speed of 12 and dr at 340 degrees: x gains
					' 12 x cos, about 11.3, and y gains 12 x sin, about -4.1, so the bullet moves
					' right and up.
					ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) + (ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1)))
					'画面からはみ出たら削除
					If ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) >= 1340 Or ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) <= -600 Or ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) >= 1320 Then
						' Outside the box of x from -60 to 1340 and y from -600 to 1320, the
						' bullet is parked at (3830, 355) with zero speed and active cleared,
						' freeing the slot for the next Put. The box allows y down to -600 but x
						' only to -60.
						ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = 3830
						ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = 355
						ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
						ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
						ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
					End If
					'自機との当たり判定
					If ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
						' Collision is tested only for x > 0, and only when ch_Jiki1_1_Active is 1
						' or ch_Jiki1_1_BonBon is still 0. The hit box is 40 wide and 20 tall,
						' offset (30, 20) from the player ship's ch_Jiki1_1_Px and Py. A hit only
						' sets ch_Jiki1_1_BonBon to 1; the bullet stays active and keeps flying.
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							If ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 70 Then
								If ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 40 Then
									ch_Jiki1_1_BonBon = 1
								End If
							End If
						End If
					End If
				End If
			Next 
		Next 
	End Sub
	'フレーム、右下、左下　Ｖａｌ１、直進　弾
	Private Sub DrawTeki1_1_Bw_U_V1_Val0_0_0(ByVal CanvasWork As Bitmap)
		
		Dim Kazu0 As Integer
		Dim Kazu1 As Integer
		' Drawing happens only while m_Back_No is 1 and only for emitters 41 and 46. Each Do loop
		' starts at its emitter and stops once Kazu0 passes it, so it runs exactly once.
		If m_Back_No = 1 Then
			Kazu0 = 41
			Do
				For Kazu1 = 0 To 20 - 1
					If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
						' マトリクスを用意
						Dim pic_matrix As System.Drawing.Drawing2D.Matrix = New System.Drawing.Drawing2D.Matrix
						'マトリクスを回転させる
						pic_matrix.RotateAt(CInt(180 + (ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI)), New System.Drawing.Point(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1)))
						'マトリクスをセットする
						Dim g As Graphics = Graphics.FromImage(CanvasWork)
						' The matrix rotates about the bullet point by 180 plus the heading in
						' degrees, rounded by CInt; for example, dr at 340 degrees gives 520, the
						' same turn as 160. With the transform set, the sprite rectangle below is
						' given in unrotated canvas coordinates.
						g.Transform = pic_matrix
						If Kazu0 = 41 Then
							' The 62x20 sprite's top-left sits at (x - 31, y - 10), so the bullet
							' point is its centre and also the rotation point.
							g.DrawImage(PicT_Zak3_2_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) - 31), CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) - 10)), New Size(62, 20)), New Rectangle(New Point(0, 0), New Size(62, 20)), GraphicsUnit.Pixel)
						End If
						' A Graphics and a Matrix are created for each bullet, and both are
						' disposed before the next slot is drawn.
						g.Dispose()
						pic_matrix.Dispose()
					End If
				Next 
				
				Kazu0 = Kazu0 + 1
			Loop Until Kazu0 > 41

			Kazu0 = 46
			Do
				For Kazu1 = 0 To 20 - 1
					If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
						' マトリクスを用意
						Dim pic_matrix As System.Drawing.Drawing2D.Matrix = New System.Drawing.Drawing2D.Matrix
						'マトリクスを回転させる
						pic_matrix.RotateAt(CInt(180 + (ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI)), New System.Drawing.Point(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1)))
						'マトリクスをセットする
						Dim g As Graphics = Graphics.FromImage(CanvasWork)
						g.Transform = pic_matrix
						If Kazu0 = 46 Then
							' Emitter 46 uses a 60x26 sprite, centred by the offsets 30 and 13.
							g.DrawImage(PicBOSS1_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) - 30), CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) - 13)), New Size(60, 26)), New Rectangle(New Point(0, 0), New Size(60, 26)), GraphicsUnit.Pixel)
						End If
						g.Dispose()
						pic_matrix.Dispose()
					End If
				Next 
				Kazu0 = Kazu0 + 1
			Loop Until Kazu0 > 46
		End If
	End Sub
	
	
	''' <summary>
	''' Puts all 20 Val1 slots of every emitter into the parked state that Move uses after removal
	''' (3830, 355, zero speed, inactive) and zeroes the per-emitter counter. Set then starts its
	''' schedule from the beginning and Put finds every slot free.
	''' </summary>
	Private Sub InitTeki1_1_Bw_U_V1_Val1_0_0()
		Dim Kazu0 As Integer
		Dim Kazu1 As Integer
		'フレーム、右下、左下　Ｖａｌ１、直進　弾
		For Kazu0 = 0 To ch_Teki1_1_MAX
			For Kazu1 = 0 To 20 - 1
				ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) = 3830
				ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) = 355
				ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(Kazu0, Kazu1) = 0
				ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(Kazu0, Kazu1) = 0
				ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) = 0
				ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
				ch_Teki1_1_Bw_U_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
				ch_Teki1_1_Bw_U_V1_Val1_0_0_stf(Kazu0, Kazu1) = 0
				ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
				ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
				ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 0
			Next 
			ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) = 0
		Next 
	End Sub
	''' <summary>
	''' Spawns into slot Kazu1 only if it is inactive, so a bullet still in flight is not restarted
	''' when the schedule reaches its slot again. In any case other than emitter 41 or 46 on
	''' m_Back_No 1, the coordinates keep their old values, but speed, counters and active are still
	''' set.
	''' </summary>
	Private Sub PutTeki1_1_Bw_U_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		If ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
			If m_Back_No = 1 Then
				If Kazu0 = 41 Then
					' Example: with ch_Teki1_1_Px = 500 and Py = 300, the bullet starts at (715,
					' 171).
					ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 + 400
					ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 129
				End If
				If Kazu0 = 46 Then
					' Emitter 46 spawns at Px + 203, Py - 37, which is 12 pixels left of and 92
					' below where emitter 41 would spawn from the same emitter position.
					ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 + 388
					ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 129 + 92
				End If
			Else
			End If
			' Speed is 12 on both axes. dr and drt start at 0, and Move replaces dr with the start
			' angle on the bullet's first step.
			ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(Kazu0, Kazu1) = 12
			ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(Kazu0, Kazu1) = 12
			ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) = 0
			ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_Bw_U_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_Bw_U_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1
			ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	''' <summary>
	''' Slot ie1 fires when the emitter's counter equals 5 + 5 x ie1: slot 0 at 5, slot 1 at 10,
	''' slot 19 at 100. Each slot therefore gets at most one chance per counter cycle.
	''' </summary>
	Private Sub Set_Put1_Teki1_1_Bw_U_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
		'一定間隔で弾を出す
		If ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) = 5 + (5 * ie1) Then
			PutTeki1_1_Bw_U_V1_Val1_0_0(Kazu0, ie1)
		End If
	End Sub
	Private Sub SetTeki1_1_Bw_U_V1_Val1_0_0(ByVal Kazu0 As Integer)
		Dim Kazu1 As Integer
		
		' Only emitters 41 and 46 on m_Back_No 1 advance. The counter rises before the slots are
		' checked, so the first call sees 1 and slot 0 fires on the fifth call. This gives 20
		' bullets five calls apart, from 5 to 100, and then none until the counter wraps.
		If m_Back_No = 1 And (Kazu0 = 41 Or Kazu0 = 46) Then
			ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) = ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) + 1
			For Kazu1 = 0 To 20 - 1
				Call Set_Put1_Teki1_1_Bw_U_V1_Val1_0_0(Kazu0, Kazu1)
			Next 
			' The reset follows the slot checks, so 200 itself is seen once and fires nothing; the
			' next call starts again at 1, making a 200-call cycle.
			If ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) >= 200 Then
				ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) = 0
			End If
		End If
	End Sub
	Private Sub MoveTeki1_1_Bw_U_V1_Val1_0_0()
		
		Dim Kazu1 As Integer
		
		'フレーム、右下、左下　Ｖａｌ１、直進　弾
		For Kazu0 = 0 To ch_Teki1_1_MAX
			
			For Kazu1 = 0 To 20 - 1
				If ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 1 Then
					'進行方向変更
					If m_Back_No = 1 Then
						
						' Val1 swaps Val0's start angles. Emitter 41 starts at 320 degrees, turns
						' 5 degrees per frame on frames 4-30 (27 x 5 = 135, ending at 185
						' degrees), then turns 0.8 degrees per frame from frame 31.
						If Kazu0 = 41 Then
							ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) + 1
							If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) <= 3 Then
								ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) = 5.5850536063818542#
							End If
							If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) >= 4 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) <= 30 Then
								ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) - 0.087266462599716477#
							End If
							If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) >= 31 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) <= 400 Then
								ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) - 0.013962634015954637#
							End If
							If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) >= 401 Then
								ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
							End If
						End If
						' Emitter 46 starts at 340 degrees and turns 7 degrees per frame on frames
						' 4-23 (140 in all, ending at 200 degrees). It then turns 0.8 degrees per
						' frame, and drt wraps at 401.
						If Kazu0 = 46 Then
							ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) + 1
							If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) <= 3 Then
								ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) = 5.934119456780721#
							End If
							If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) >= 4 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) <= 23 Then
								ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) - 0.12217304763960307#
							End If
							If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) >= 24 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) <= 400 Then
								ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) - 0.013962634015954637#
							End If
							If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) >= 401 Then
								ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
							End If
						End If
						
					End If
					'移動定義
					ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) + (ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1)))
					' Same polar step as Val0: with Put's speed of 12 and dr at 320 degrees, x
					' gains about 9.2 and y about -7.7.
					ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) + (ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1)))
					'画面からはみ出たら削除
					If ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) >= 1340 Or ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) <= -600 Or ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) >= 1320 Then
						' Removal parks with the same values as Init but leaves dr, drt and the
						' other counters as they were; Put resets those on the next spawn.
						ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) = 3830
						ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) = 355
						ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(Kazu0, Kazu1) = 0
						ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(Kazu0, Kazu1) = 0
						ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 0
					End If
					'自機との当たり判定
					If ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) > 0 Then
						' Same hit box as Val0: a bullet point within Px+30..Px+70 and
						' Py+20..Py+40 of the player ship sets ch_Jiki1_1_BonBon to 1.
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							If ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 70 Then
								If ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 40 Then
									ch_Jiki1_1_BonBon = 1
								End If
							End If
						End If
					End If
				End If
			Next 
		Next 
	End Sub
	'フレーム、右下、左下　Ｖａｌ１、直進　弾
	Private Sub DrawTeki1_1_Bw_U_V1_Val1_0_0(ByVal CanvasWork As Bitmap)
		
		Dim Kazu0 As Integer
		Dim Kazu1 As Integer
		If m_Back_No = 1 Then
			Kazu0 = 41
			Do
				For Kazu1 = 0 To 20 - 1
					If ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 1 Then
						' マトリクスを用意
						Dim pic_matrix As System.Drawing.Drawing2D.Matrix = New System.Drawing.Drawing2D.Matrix
						'マトリクスを回転させる
						pic_matrix.RotateAt(CInt(180 + (ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI)), New System.Drawing.Point(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1), ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1)))
						'マトリクスをセットする
						Dim g As Graphics = Graphics.FromImage(CanvasWork)
						g.Transform = pic_matrix
						If Kazu0 = 41 Then
							' For emitter 41 the bullet point is offset 28 left and 13 up; the
							' source and destination widths both come from ch_Teki1_1_MAX.
							g.DrawImage(PicT_Zak3_2_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) - 28), CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) - 13)), New Size(ch_Teki1_1_MAX, 26)), New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 26)), GraphicsUnit.Pixel)
						End If
						g.Dispose()
						pic_matrix.Dispose()
					End If
				Next 
				
				Kazu0 = Kazu0 + 1
			Loop Until Kazu0 > 41
			Kazu0 = 46
			Do
				For Kazu1 = 0 To 20 - 1
					If ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 1 Then
						' マトリクスを用意
						Dim pic_matrix As System.Drawing.Drawing2D.Matrix = New System.Drawing.Drawing2D.Matrix
						'マトリクスを回転させる
						pic_matrix.RotateAt(CInt(180 + (ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI)), New System.Drawing.Point(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1), ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1)))
						'マトリクスをセットする
						Dim g As Graphics = Graphics.FromImage(CanvasWork)
						g.Transform = pic_matrix
						If Kazu0 = 46 Then
							' The emitter 46 sprite is 20 tall, with the bullet point offset 28
							' left and 10 up.
							g.DrawImage(PicBOSS1_Val03.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) - 28), CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) - 10)), New Size(ch_Teki1_1_MAX, 20)), New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 20)), GraphicsUnit.Pixel)
						End If
						g.Dispose()
						pic_matrix.Dispose()
					End If
				Next 
				
				Kazu0 = Kazu0 + 1
			Loop Until Kazu0 > 46
		End If
	End Sub
	
	'フレーム、右下、左下　Ｖａｌ１、直進　弾
	Private Sub InitTeki1_1_Bw_U_V1_Val2_0_0()
		' Same parking and clearing as the Val1 init, applied to the Val2 arrays and counters.
		Dim Kazu0 As Integer
		Dim Kazu1 As Integer
		For Kazu0 = 0 To ch_Teki1_1_MAX
			For Kazu1 = 0 To 20 - 1
				ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) = 3830
				ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) = 355
				ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(Kazu0, Kazu1) = 0
				ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(Kazu0, Kazu1) = 0
				ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, Kazu1) = 0
				ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) = 0
				ch_Teki1_1_Bw_U_V1_Val2_0_0_acnt(Kazu0, Kazu1) = 0
				ch_Teki1_1_Bw_U_V1_Val2_0_0_stf(Kazu0, Kazu1) = 0
				ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
				ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
				ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, Kazu1) = 0
			Next 
			ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) = 0
		Next 
		
	End Sub
	Private Sub PutTeki1_1_Bw_U_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		If ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, Kazu1) = 0 Then
			If m_Back_No = 1 Then
				If Kazu0 = 41 Then
					' The x offset moves 6 pixels right per unit of ch_Teki1_1_Rt1_3 and 6 left
					' per unit of ch_Teki1_1_Rt1_6. For example, Px 500, Py 300, Rt1_3 2 and Rt1_6
					' 0 give x = 500 - 185 + 120 + 12 + 400 = 847 and y = 300 - 207 + 62 = 155.
					ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 + 120 + 6 * ch_Teki1_1_Rt1_3(Kazu0) - 6 * ch_Teki1_1_Rt1_6(Kazu0) + 400
					ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 207 + 62
				End If
			Else
			End If
			ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(Kazu0, Kazu1) = 12
			ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(Kazu0, Kazu1) = 12
			ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, Kazu1) = 0
			ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_Bw_U_V1_Val2_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_Bw_U_V1_Val2_0_0_stf(Kazu0, Kazu1) = 1
			ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	''' <summary>
	''' Same schedule as Val1: slot ie1 fires when the Val2 counter equals 5 + 5 x ie1.
	''' </summary>
	Private Sub Set_Put1_Teki1_1_Bw_U_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
		'一定間隔で弾を出す
		If ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) = 5 + (5 * ie1) Then
			PutTeki1_1_Bw_U_V1_Val2_0_0(Kazu0, ie1)
		End If
	End Sub
	Private Sub SetTeki1_1_Bw_U_V1_Val2_0_0(ByVal Kazu0 As Integer)
		Dim Kazu1 As Integer
		
		' Val2 fires only from emitter 41, with the same 200-call cycle as Val1 but its own
		' counter array, so the two patterns advance independently.
		If m_Back_No = 1 And Kazu0 = 41 Then
			ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) = ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) + 1
			For Kazu1 = 0 To 20 - 1
				Call Set_Put1_Teki1_1_Bw_U_V1_Val2_0_0(Kazu0, Kazu1)
			Next 
			If ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) >= 200 Then
				ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) = 0
			End If
		End If
	End Sub
End Class
