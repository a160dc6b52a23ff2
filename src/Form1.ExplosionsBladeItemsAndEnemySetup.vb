' Updates and draws the Jiki explosion particles, the Jiki blade animation, the items released by
' enemies, and the enemy slot setup, all through Form1's shared arrays and counters. Jiki's
' BonBon_Cnt drives both the particle bursts and the blade phases. An enemy's BonBon_Cnt reaching
' 18 releases that enemy's nine items. The Move routines advance positions once per frame and
' retire anything that leaves the -100..1380 by -100..820 area by parking it far off-screen and
' clearing its active flag; the Display routines only read that state and draw onto the CanvasWork
' bitmap passed in. The Init routines reset every slot, and PutTeki1_1p fills an enemy slot only
' when it is idle.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Advances the Jiki explosion particles once per frame; DisplayJiki1_1_Bakuhatuen1_1_0 draws
	''' the result. Slots are refilled only while Jiki's BonBon_Cnt is 10..40, so during that window
	''' any slot freed by leaving the area is reused on the next frame.
	''' </summary>
	Private Sub MoveJiki1_1_Bakuhatuen1_1_0()
		Dim i As Integer
		
		For i = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX
			If ch_Jiki1_1_BonBon_Cnt >= 10 And ch_Jiki1_1_BonBon_Cnt <= 40 Then
				If ch_Jiki1_1_Bakuhatuen1_1_0_active(i) = 0 And ch_Jiki1_1_Active >= 2 Then
					ch_Jiki1_1_Bakuhatuen1_1_0_x(i) = ch_Jiki1_1_Px + 60
					ch_Jiki1_1_Bakuhatuen1_1_0_y(i) = ch_Jiki1_1_Py + 25
					' Rnd.Next(n) draws from 0..n-1, so dx is always at least 8 and dy at most -8,
					' and both spread wider as ch_Teki1_1_Bakuhatuen1_1_0_MAX grows.
					ch_Jiki1_1_Bakuhatuen1_1_0_dx(i) = Rnd.Next(ch_Teki1_1_Bakuhatuen1_1_0_MAX) + Rnd.Next(ch_Teki1_1_Bakuhatuen1_1_0_MAX) + 8
					ch_Jiki1_1_Bakuhatuen1_1_0_dy(i) = Rnd.Next(ch_Teki1_1_Bakuhatuen1_1_0_MAX) - Rnd.Next(ch_Teki1_1_Bakuhatuen1_1_0_MAX) - 8
					ch_Jiki1_1_Bakuhatuen1_1_0_active(i) = 1
				End If
			End If
			
			If ch_Jiki1_1_Bakuhatuen1_1_0_active(i) = 1 Then
				
				' drt counts frames of spin and, like dr, is not cleared on spawn or retire, so a
				' reused slot continues from its previous angle and count.
				ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) = ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) + 1
				' Indices 0..63 turn by 36 degrees (Pi/5 rad) per frame while drt is 1..180, a
				' full turn every 10 frames; at 181 drt wraps to 0 and that frame adds no turn.
				If i >= 0 And i <= 63 Then
					If ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) >= 1 And ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) <= 180 Then
						ch_Jiki1_1_Bakuhatuen1_1_0_dr(i) = ch_Jiki1_1_Bakuhatuen1_1_0_dr(i) + Pi / 180 * 36
					End If
					If ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) >= 181 Then
						ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) = 0
					End If
				End If
				' This band turns the opposite way at the same rate, so the two bands swirl in
				' opposite directions; an index that falls in both bands gets both steps, which
				' cancel.
				If i >= ch_Teki1_1_Bakuhatuen1_1_0_MAX And i <= ch_Jiki1_1_Bakuhatuen1_1_0_MAX Then
					If ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) >= 1 And ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) <= 180 Then
						ch_Jiki1_1_Bakuhatuen1_1_0_dr(i) = ch_Jiki1_1_Bakuhatuen1_1_0_dr(i) - Pi / 180 * 36
					End If
					If ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) >= 181 Then
						ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) = 0
					End If
				End If
				
				' The step grows with drt, plus noise of -19..19: with dx 10, drt 5 and zero
				' noise, x moves by 15*cos(dr). The x and y magnitudes differ, so the swirl is
				' stretched rather than circular.
				ch_Jiki1_1_Bakuhatuen1_1_0_x(i) = ch_Jiki1_1_Bakuhatuen1_1_0_x(i) + (ch_Jiki1_1_Bakuhatuen1_1_0_dx(i) + ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) + Rnd.Next(20) - Rnd.Next(20)) * Math.Cos(ch_Jiki1_1_Bakuhatuen1_1_0_dr(i))
				ch_Jiki1_1_Bakuhatuen1_1_0_y(i) = ch_Jiki1_1_Bakuhatuen1_1_0_y(i) + (ch_Jiki1_1_Bakuhatuen1_1_0_dy(i) + ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) + Rnd.Next(20) - Rnd.Next(20)) * Math.Sin(ch_Jiki1_1_Bakuhatuen1_1_0_dr(i))
				
				If ch_Jiki1_1_Bakuhatuen1_1_0_dx(i) = 0 Then ch_Jiki1_1_Bakuhatuen1_1_0_dx(i) = -20
				If ch_Jiki1_1_Bakuhatuen1_1_0_dy(i) = 0 Then ch_Jiki1_1_Bakuhatuen1_1_0_dy(i) = -20
				
				' 敵キャラ1－1－2が、1200キャラを超えるとsri1_no=Noneになる対応
				If ch_Jiki1_1_Bakuhatuen1_1_0_x(i) <= -100 Or ch_Jiki1_1_Bakuhatuen1_1_0_x(i) >= 1380 Or ch_Jiki1_1_Bakuhatuen1_1_0_y(i) <= -100 Or ch_Jiki1_1_Bakuhatuen1_1_0_y(i) >= 820 Then
					' Parks the particle far outside the drawing area before freeing the slot.
					ch_Jiki1_1_Bakuhatuen1_1_0_x(i) = -2550
					ch_Jiki1_1_Bakuhatuen1_1_0_y(i) = -3550
					ch_Jiki1_1_Bakuhatuen1_1_0_active(i) = 0
				End If
			End If
		Next 
		
	End Sub
	
	
	''' <summary>
	''' Draws each live particle whose bonbon flag is 0, only when m_Back_No is at least 1. The
	''' index band selects both the 80x80 source cell of PicZbak5bb (x = 80, 160, 240 or 400) and
	''' the drawn size (20, 40, 60 or 80), and subtracting half the size centres the sprite on the
	''' particle. Each draw opens and disposes its own Graphics on CanvasWork.
	''' </summary>
	Private Sub DisplayJiki1_1_Bakuhatuen1_1_0(ByVal CanvasWork As Bitmap)
		Dim ig As System.Drawing.Graphics
		Dim i As Integer
		
		For i = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX
			If ch_Jiki1_1_Bakuhatuen1_1_0_active(i) = 1 Then
				If ch_Jiki1_1_Bakuhatuen1_1_0_bonbon(i) = 0 Then
					If m_Back_No >= 1 Then
						If i >= 0 And i <= 15 Then
							ig = Graphics.FromImage(CanvasWork)
							ig.DrawImage(PicZbak5bb.Image, New Rectangle(New Point((ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 10), (ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 10)), New Size(20, 20)), New Rectangle(New Point(80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							ig.Dispose()
						End If
						If i >= 16 And i <= 31 Then
							ig = Graphics.FromImage(CanvasWork)
							ig.DrawImage(PicZbak5bb.Image, New Rectangle(New Point((ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 20), (ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 20)), New Size(40, 40)), New Rectangle(New Point(160, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							ig.Dispose()
						End If
						If i >= 32 And i <= 47 Then
							ig = Graphics.FromImage(CanvasWork)
							ig.DrawImage(PicZbak5bb.Image, New Rectangle(New Point((ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 30), (ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 30)), New Size(60, 60)), New Rectangle(New Point(240, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							ig.Dispose()
						End If
						If i >= 48 And i <= ch_Teki1_1_Bakuhatuen1_1_0_MAX Then
							ig = Graphics.FromImage(CanvasWork)
							ig.DrawImage(PicZbak5bb.Image, New Rectangle(New Point((ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 40), (ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 40)), New Size(80, 80)), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							ig.Dispose()
						End If
						' The upper index range repeats the same four cell and size steps for the
						' second group of particles.
						If i >= 65 And i <= ch_Teki1_1_V4_Val0_0_0_MAX Then
							ig = Graphics.FromImage(CanvasWork)
							ig.DrawImage(PicZbak5bb.Image, New Rectangle(New Point((ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 10), (ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 10)), New Size(20, 20)), New Rectangle(New Point(80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							ig.Dispose()
						End If
						If i >= 80 And i <= 96 Then
							ig = Graphics.FromImage(CanvasWork)
							ig.DrawImage(PicZbak5bb.Image, New Rectangle(New Point((ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 20), (ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 20)), New Size(40, 40)), New Rectangle(New Point(160, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							ig.Dispose()
						End If
						If i >= 98 And i <= 109 Then
							ig = Graphics.FromImage(CanvasWork)
							ig.DrawImage(PicZbak5bb.Image, New Rectangle(New Point((ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 30), (ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 30)), New Size(60, 60)), New Rectangle(New Point(240, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							ig.Dispose()
						End If
						If i >= 110 And i <= ch_Jiki1_1_Bakuhatuen1_1_0_MAX Then
							ig = Graphics.FromImage(CanvasWork)
							ig.DrawImage(PicZbak5bb.Image, New Rectangle(New Point((ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 40), (ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 40)), New Size(80, 80)), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
							ig.Dispose()
						End If
					End If
				End If
			End If
		Next 
	End Sub
	
	
	
	''' <summary>
	''' Draws the 420x100 blade sprite anchored at (Px+80, Py+30) in three phases keyed on Jiki's
	''' BonBon_Cnt. Kakudo is the rotation added per count, in degrees. Counts outside 1..41 draw
	''' nothing.
	''' </summary>
	Private Sub Draw_Ptn_Jiki1_1_BladeCircle1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image, ByVal Kakudo As Integer)
		Dim mtx As New System.Drawing.Drawing2D.Matrix()
		Dim ig As System.Drawing.Graphics
		
		If ch_Jiki1_1_BonBon_Cnt >= 1 And ch_Jiki1_1_BonBon_Cnt <= 10 Then
			' do yoko ni sinsyuku
			ig = Graphics.FromImage(CanvasWork)
			' Grows the sprite by 42x10 per count while keeping it centred on Py+30: count 1 gives
			' 0x0, and count 10 gives 378x90 with its top at Py+30-45.
			ig.DrawImage(Img, New Rectangle(New Point(ch_Jiki1_1_Px + 80, ch_Jiki1_1_Py + 30 - 5 * (ch_Jiki1_1_BonBon_Cnt - 1)), New Size(42 * (ch_Jiki1_1_BonBon_Cnt - 1), 10 * (ch_Jiki1_1_BonBon_Cnt - 1))), New Rectangle(New Point(0, 0), New Size(420, 100)), GraphicsUnit.Pixel)
			ig.Dispose()
		End If
		
		
		If ch_Jiki1_1_BonBon_Cnt >= 11 And ch_Jiki1_1_BonBon_Cnt <= 31 Then
			' Rotates about the blade anchor. With Kakudo 18 the angle runs from 0 at count 11 to
			' 360 at count 31, one full turn. Count 31 also falls in the shrink phase, which draws
			' the same unrotated frame a second time.
			mtx.RotateAt(Kakudo * (ch_Jiki1_1_BonBon_Cnt - 11), New Point(ch_Jiki1_1_Px + 80, ch_Jiki1_1_Py + 30))
			ig = Graphics.FromImage(CanvasWork)
			ig.Transform = mtx
			ig.DrawImage(Img, New Rectangle(New Point(ch_Jiki1_1_Px + 80, ch_Jiki1_1_Py + 30 - 50), New Size(420, 100)), New Rectangle(New Point(0, 0), New Size(420, 100)), GraphicsUnit.Pixel)
			ig.Dispose()
		End If
		
		If ch_Jiki1_1_BonBon_Cnt >= 31 And ch_Jiki1_1_BonBon_Cnt <= 41 Then
			ig = Graphics.FromImage(CanvasWork)
			' Mirrors the growth phase, shrinking by 42x10 per count around Py+30 until it reaches
			' 0x0 at count 41.
			ig.DrawImage(Img, New Rectangle(New Point(ch_Jiki1_1_Px + 80, ch_Jiki1_1_Py + 30 - 50 + 5 * (ch_Jiki1_1_BonBon_Cnt - 31)), New Size(420 - 42 * (ch_Jiki1_1_BonBon_Cnt - 31), 100 - 10 * (ch_Jiki1_1_BonBon_Cnt - 31))), New Rectangle(New Point(0, 0), New Size(420, 100)), GraphicsUnit.Pixel)
			ig.Dispose()
		End If
		mtx.Dispose()
		
	End Sub
	
	''' <summary>
	''' Draws the blade only while m_Muteki_On is 0 and m_Jiki_No is 1.
	''' </summary>
	Private Sub DisplayJiki1_1_BladeCircle1_1_1(ByVal CanvasWork As Bitmap)
		
		' Jiki1_1_BladeCircle1_1_1
		If m_Muteki_On = 0 Then
			If m_Jiki_No = 1 Then
				' 360/20 gives 18 degrees per count, so the 20 counts of the rotation phase add up
				' to one full turn.
				Draw_Ptn_Jiki1_1_BladeCircle1_1_1(CanvasWork, PicJiki1_1_Bld1_1_1.Image, 360 / 20)
			End If
		End If
		
	End Sub
	
	
	''' <summary>
	''' Resets all nine item slots of every enemy row (0..ch_Teki1_1_MAX) to idle and parks them at
	''' (-5550, 5550), outside the retire bounds, so MoveItem1_1 keeps them retired. It also clears
	''' the speed bonus gained from items.
	''' </summary>
	Private Sub InitItem1_1()
		Dim i0 As Integer
		Dim i As Integer
		
		For i0 = 0 To ch_Teki1_1_MAX
			For i = 0 To 8 ' 0 START
				
				ch_Item1_1_x(i0, i) = -5550
				ch_Item1_1_y(i0, i) = 5550
				ch_Item1_1_dx(i0, i) = 0
				ch_Item1_1_dy(i0, i) = 0
				ch_Item1_1_cnt1_1(i0, i) = 0
				ch_Item1_1_cn1_1(i0, i) = 0
				ch_Item1_1_drt1_1(i0, i) = 0
				ch_Item1_1_dr1_1(i0, i) = 0
				ch_Item1_1_acnt(i0, i) = 0
				ch_Item1_1_acn(i0, i) = 0
				
				ch_Item1_1_Active(i0, i) = 0
				ch_Item1_1_Active2(i0, i) = 0
			Next i ' 0 START
		Next 
		
		ch_Item1_1_Jiki1_1_Speed = 0
		
	End Sub
	
	''' <summary>
	''' Per-frame item update over enemy index i0 by item index i (0..8). Items appear only when
	''' m_Item_Level is 5 and m_Itemu_On is 1, on a frame where the enemy's BonBon_Cnt equals
	''' exactly 18. Each item fans out, homes on Jiki, and after contact runs a 20-frame collection
	''' count before granting score, speed and the item count.
	''' </summary>
	Private Sub MoveItem1_1()
		
		Dim i0 As Integer
		Dim i As Integer
		
		For i0 = 0 To ch_Teki1_1_MAX
			For i = 0 To 8 ' 0 START
				
				If m_Item_Level = 5 Then
					' Only idle slots are filled, so an item still flying from an earlier release
					' is left where it is.
					If ch_Item1_1_Active(i0, i) = 0 And ch_Teki1_1_BonBon_Cnt(i0) = 18 And m_Itemu_On = 1 Then
						ch_Item1_1_x(i0, i) = ch_Teki1_1_Px(i0) + 3
						ch_Item1_1_y(i0, i) = ch_Teki1_1_Py(i0) + 3
						ch_Item1_1_dx(i0, i) = 0
						ch_Item1_1_dy(i0, i) = 0
						ch_Item1_1_cnt1_1(i0, i) = 0
						ch_Item1_1_cn1_1(i0, i) = 0
						ch_Item1_1_drt1_1(i0, i) = 0
						ch_Item1_1_dr1_1(i0, i) = Pi
						ch_Item1_1_acnt(i0, i) = 0
						ch_Item1_1_acn(i0, i) = 0
						ch_Item1_1_Active2(i0, i) = 0
						ch_Item1_1_Active(i0, i) = 1
					End If
				End If
				
				If ch_Item1_1_Active(i0, i) = 1 Then
					
					' drt cycles 1..120 and then wraps: frames 1..15 fan out, frames 16..120 home
					' in, and after 121 the fan phase starts again.
					ch_Item1_1_drt1_1(i0, i) = ch_Item1_1_drt1_1(i0, i) + 1
					If ch_Item1_1_drt1_1(i0, i) >= 1 And ch_Item1_1_drt1_1(i0, i) <= 15 Then
						If i0 >= 0 And i0 <= ch_Teki1_1_MAX Then
							' Speed is 8+m_Back_No pixels on each axis, for example 11 at
							' m_Back_No 3.
							ch_Item1_1_dx(i0, i) = 8 + m_Back_No
							ch_Item1_1_dy(i0, i) = 8 + m_Back_No
						Else
							ch_Item1_1_dx(i0, i) = 8
							ch_Item1_1_dy(i0, i) = 8
						End If
						If i >= 0 And i <= 8 Then
							If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
								' Atan2 of the item centre minus the Jiki point (Px+25, Py+30)
								' gives the angle from Jiki to the item, and adding Pi points it
								' at Jiki. Odd stages add 20*i-80 degrees, spreading the nine
								' items from -80 to +80 around that line. Even stages add
								' 40*i-160, a spread of -160 to +160.
								ch_Item1_1_dr1_1(i0, i) = ((20 * i) * Pi / 180) - (80 * Pi / 180) + Pi + Math.Atan2(ch_Item1_1_y(i0, i) + 12 - (ch_Jiki1_1_Py + 30), ch_Item1_1_x(i0, i) + 12 - (ch_Jiki1_1_Px + 25))
							End If
							If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
								ch_Item1_1_dr1_1(i0, i) = ((40 * i) * Pi / 180) - (160 * Pi / 180) + Pi + Math.Atan2(ch_Item1_1_y(i0, i) + 12 - (ch_Jiki1_1_Py + 30), ch_Item1_1_x(i0, i) + 12 - (ch_Jiki1_1_Px + 25))
							End If
						End If
					End If
					If ch_Item1_1_drt1_1(i0, i) >= 16 And ch_Item1_1_drt1_1(i0, i) <= 120 Then
						' Enemies above index 55 home at a fixed speed of 8 instead of
						' 8+m_Back_No.
						If i0 >= 0 And i0 <= 55 Then
							ch_Item1_1_dx(i0, i) = 8 + m_Back_No
							ch_Item1_1_dy(i0, i) = 8 + m_Back_No
						Else
							ch_Item1_1_dx(i0, i) = 8
							ch_Item1_1_dy(i0, i) = 8
						End If
						' Straight homing, with the direction recomputed every frame toward Jiki.
						ch_Item1_1_dr1_1(i0, i) = Pi + Math.Atan2(ch_Item1_1_y(i0, i) + 12 - (ch_Jiki1_1_Py + 30), ch_Item1_1_x(i0, i) + 12 - (ch_Jiki1_1_Px + 25))
					End If
					If ch_Item1_1_drt1_1(i0, i) >= 121 Then
						ch_Item1_1_drt1_1(i0, i) = 0
					End If
					
					' dx and dy are set equal in both phases, so each frame is a plain step of
					' that length along dr1_1.
					ch_Item1_1_x(i0, i) = ch_Item1_1_x(i0, i) + ch_Item1_1_dx(i0, i) * Math.Cos(ch_Item1_1_dr1_1(i0, i))
					ch_Item1_1_y(i0, i) = ch_Item1_1_y(i0, i) + ch_Item1_1_dy(i0, i) * Math.Sin(ch_Item1_1_dr1_1(i0, i))
				End If
				
				'アイテム取得後アワアワエフェクト後（ANIME模様）
				If ch_Item1_1_Active2(i0, i) = 1 Then
					' Active2 is 1 after contact with Jiki's box. cnt counts to 20: cn rises by 2
					' per frame for ten frames to 20, then falls by 4 per frame to -20. The item
					' is then parked and rewarded once, because Active2 becomes 2 and this block
					' is skipped afterwards.
					ch_Item1_1_dx(i0, i) = 0
					ch_Item1_1_dy(i0, i) = 0
					If ch_Item1_1_cnt1_1(i0, i) >= 0 And ch_Item1_1_cnt1_1(i0, i) <= 20 Then
						ch_Item1_1_cnt1_1(i0, i) = ch_Item1_1_cnt1_1(i0, i) + 1
					End If
					If ch_Item1_1_cnt1_1(i0, i) >= 1 And ch_Item1_1_cnt1_1(i0, i) <= 10 Then
						ch_Item1_1_cn1_1(i0, i) = ch_Item1_1_cn1_1(i0, i) + 2
					End If
					If ch_Item1_1_cnt1_1(i0, i) >= 11 And ch_Item1_1_cnt1_1(i0, i) <= 20 Then
						ch_Item1_1_cn1_1(i0, i) = ch_Item1_1_cn1_1(i0, i) - 4
					End If
					If ch_Item1_1_cnt1_1(i0, i) >= 20 Then
						' The score gain is 24*(i0+1)*(m_Back_No+1)*m_Jiki_No*m_Back_No. Enemy 0
						' at stage 1 with m_Jiki_No 1 gives 48; enemy 4 at stage 3 with m_Jiki_No
						' 2 gives 24*5*4*2*3 = 2880; stage 0 gives nothing.
						ch_Item1_1_cnt1_1(i0, i) = 21
						ch_Item1_1_x(i0, i) = -5550
						ch_Item1_1_y(i0, i) = 5550
						ch_Item1_1_Active2(i0, i) = 2
						
						'得点変数更新
						m_Score = m_Score + 24 * (i0 + 1) * (m_Back_No + 1) * m_Jiki_No * m_Back_No
						
						'スピードアップ処理
						If m_SpeedUp_On = 0 Then ch_Item1_1_Jiki1_1_Speed = 0
						' With m_SpeedUp_On 1, each item from enemies 0..55 collected while
						' m_GameTime is 1000..6000 adds 1 to the speed bonus, capped at 8, 5 or 2
						' for m_Jiki_No 1, 2 or 3. With m_SpeedUp_On 0, each collection resets the
						' bonus to 0.
						If m_SpeedUp_On = 1 Then
							If m_GameTime >= 1000 And m_GameTime <= 6000 Then
								If i0 >= 0 And i0 <= 55 Then
									If m_Jiki_No = 1 Then
										ch_Item1_1_Jiki1_1_Speed = ch_Item1_1_Jiki1_1_Speed + 1
										If ch_Item1_1_Jiki1_1_Speed >= 8 Then ch_Item1_1_Jiki1_1_Speed = 8
									End If
									If m_Jiki_No = 2 Then
										ch_Item1_1_Jiki1_1_Speed = ch_Item1_1_Jiki1_1_Speed + 1
										If ch_Item1_1_Jiki1_1_Speed >= 5 Then ch_Item1_1_Jiki1_1_Speed = 5
									End If
									If m_Jiki_No = 3 Then
										ch_Item1_1_Jiki1_1_Speed = ch_Item1_1_Jiki1_1_Speed + 1
										If ch_Item1_1_Jiki1_1_Speed >= 2 Then ch_Item1_1_Jiki1_1_Speed = 2
									End If
								End If
							End If
						End If
						
						'取得アイテム変数更新
						m_Itemusuu = m_Itemusuu + 1
						
					End If
				End If
				
				'すばらし処理
				If ch_Item1_1_x(i0, i) + 12 >= ch_Jiki1_1_Px And ch_Item1_1_x(i0, i) + 12 <= ch_Jiki1_1_Px + 80 And ch_Item1_1_y(i0, i) + 12 >= ch_Jiki1_1_Py And ch_Item1_1_y(i0, i) + 12 <= ch_Jiki1_1_Py + 50 Then
					' The contact test places the item centre (x+12, y+12) inside Jiki's box,
					' Px..Px+80 by Py..Py+50. It runs for every slot, active or not; idle slots
					' lie parked at (-5550, 5550).
					ch_Item1_1_Active2(i0, i) = 1
				End If
				
				' 敵キャラ1－1－2が、1200キャラを超えるとsri1_no=Noneになる対応
				If ch_Item1_1_x(i0, i) <= -100 Or ch_Item1_1_x(i0, i) >= 1380 Or ch_Item1_1_y(i0, i) <= -100 Or ch_Item1_1_y(i0, i) >= 820 Then
					' Leaving the area frees the slot. Active2 keeps its value, so a collected
					' item stays at 2 until the slot respawns and clears it. Parked items meet
					' this test every frame, which only repeats the reset.
					ch_Item1_1_x(i0, i) = -5550
					ch_Item1_1_y(i0, i) = 5550
					ch_Item1_1_dx(i0, i) = 0
					ch_Item1_1_dy(i0, i) = 0
					ch_Item1_1_cnt1_1(i0, i) = 0
					ch_Item1_1_cn1_1(i0, i) = 0
					ch_Item1_1_acnt(i0, i) = 0
					ch_Item1_1_acn(i0, i) = 0
					ch_Item1_1_Active(i0, i) = 0
				End If
			Next i ' 0 START
		Next 
		
	End Sub
	
	'******************************************************************************************************************
	'* Item1_1表示
	'******************************************************************************************************************
	Private Sub DisplayItem1_1_1(ByVal CanvasWork As Bitmap)
		
		Dim i0 As Integer
		Dim i As Integer
		Dim ig As Graphics
		
		' Items are drawn only for m_Back_No 1..7, with items enabled and m_GameTime past 200.
		' Both flying and collecting items (Active or Active2 equal to 1) appear as the 24x24
		' PicItem1_1 sprite at their top-left position.
		If m_Back_No >= 1 And m_Back_No <= 7 Then
			If m_Itemu_On = 1 Then
				If m_GameTime >= 201 Then
					For i0 = 0 To ch_Teki1_1_MAX
						For i = 0 To 8 Step 1
							If ch_Item1_1_Active(i0, i) = 1 Or ch_Item1_1_Active2(i0, i) = 1 Then
								If m_Back_No >= 1 Then
									'回転変換
									Dim mtx As New System.Drawing.Drawing2D.Matrix()
									' The angle is 0, so the transform leaves the sprite
									' unrotated. A new matrix and Graphics are created and
									' disposed for each item.
									mtx.RotateAt(0, New Point(ch_Item1_1_x(i0, i) + 12, ch_Item1_1_y(i0, i) + 12))
									ig = Graphics.FromImage(CanvasWork)
									ig.Transform = mtx
									ig.DrawImage(PicItem1_1.Image, New Rectangle(New Point(ch_Item1_1_x(i0, i), ch_Item1_1_y(i0, i)), New Size(24, 24)), New Rectangle(New Point(0, 0), New Size(24, 24)), GraphicsUnit.Pixel)
									ig.Dispose()
									mtx.Dispose()
								End If
							End If
						Next 
					Next 
				End If
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' Clears every enemy slot and parks it, inactive, at (5550, 345); PutTeki1_1p later activates
	''' slots one at a time.
	''' </summary>
	Private Sub InitTeki1_1()
		'敵キャラクタの座標、最大数の初期設定
		Dim i As Integer
		
		For i = 0 To ch_Teki1_1_MAX
			ch_Teki1_1_Px(i) = 5550
			ch_Teki1_1_Py(i) = 345
			ch_Teki1_1_Dx(i) = 0
			ch_Teki1_1_Dy(i) = 0
			ch_Teki1_1_BonBon(i) = 0
			ch_Teki1_1_BonBon_Cnt(i) = 0
			ch_Teki1_1_Active(i) = 0
			ch_Teki1_1_Mrt1_1(i) = 0
			ch_Teki1_1_Mr1_1(i) = 0
			ch_Teki1_1_Drt1_1(i) = 0
			ch_Teki1_1_Dr1_1(i) = 0
			ch_Teki1_1_Drt1_1(i) = 0
			ch_Teki1_1_Dr1_1(i) = 0
			
			ch_Teki1_1_Rt1_1(i) = 0
			ch_Teki1_1_Rot1_1(i) = 0
			ch_Teki1_1_Rt1_2(i) = 0
			ch_Teki1_1_Rot1_2(i) = 0
			ch_Teki1_1_Rt1_3(i) = 0
			ch_Teki1_1_Rot1_3(i) = 0
			ch_Teki1_1_Rt1_4(i) = 0
			ch_Teki1_1_Rt1_5(i) = 0
			ch_Teki1_1_Rt1_6(i) = 0
			ch_Teki1_1_Rt1_7(i) = 0
			ch_Teki1_1_Rt1_8(i) = 0
			ch_Teki1_1_Rt1_9(i) = 0
			ch_Teki1_1_Rt1_10(i) = 0
			ch_Teki1_1_Rt1_11(i) = 0
			ch_Teki1_1_Rt1_12(i) = 0
			ch_Teki1_1_Rt1_13(i) = 0
			ch_Teki1_1_Rt1_14(i) = 0
			ch_Teki1_1_Rt1_15(i) = 0
			ch_Teki1_1_Rt1_16(i) = 0
			ch_Teki1_1_Rt1_17(i) = 0
			ch_Teki1_1_Rt1_18(i) = 0
			ch_Teki1_1_Rtk1_1(i) = 0
			ch_Teki1_1_Rtk1_2(i) = 0
			ch_Teki1_1_Rtk1_3(i) = 0
			ch_Teki1_1_Rtk1_4(i) = 0
			ch_Teki1_1_Rtk1_5(i) = 0
			ch_Teki1_1_Rtk1_6(i) = 0
			ch_Teki1_1_Rtk1_7(i) = 0
			ch_Teki1_1_Rtk1_8(i) = 0
			
			ch_Teki1_1_Sxyt1_1(i) = 0
			ch_Teki1_1_Sx1_1(i) = 0
			ch_Teki1_1_Sx1_2(i) = 0
			ch_Teki1_1_Sy1_1(i) = 0
			ch_Teki1_1_Sy1_2(i) = 0
			
			ch_Teki1_1_BkfCt1_1(i) = 0
			ch_Teki1_1_BkfCnt1_1(i) = 0
		Next 
	End Sub
	
	''' <summary>
	''' Places enemy ti1_1 at (PUT_PX, PUT_PY) with Dx and Dy set to ADD_DX and ADD_DY, and clears
	''' its timers and counters, but only when the slot is idle; a call on a busy slot changes
	''' nothing. Clearing BonBon_Cnt matters because MoveItem1_1 releases this enemy's items when
	''' that count reaches 18.
	''' </summary>
	Private Sub PutTeki1_1p(ByVal ti1_1 As Integer, ByVal PUT_PX As Integer, ByVal PUT_PY As Integer, ByVal ADD_DX As Integer, ByVal ADD_DY As Integer)
		
		If ch_Teki1_1_Active(ti1_1) = 0 Then
			
			ch_Teki1_1_Px(ti1_1) = PUT_PX
			ch_Teki1_1_Py(ti1_1) = PUT_PY
			ch_Teki1_1_Dx(ti1_1) = ADD_DX
			ch_Teki1_1_Dy(ti1_1) = ADD_DY
			
			ch_Teki1_1_Mrt1_1(ti1_1) = 0
			ch_Teki1_1_Mr1_1(ti1_1) = 0
			ch_Teki1_1_Drt1_1(ti1_1) = 0
			ch_Teki1_1_Dr1_1(ti1_1) = 0
			
			ch_Teki1_1_Rt1_1(ti1_1) = 0
			ch_Teki1_1_Rot1_1(ti1_1) = 0
			ch_Teki1_1_Rt1_2(ti1_1) = 0
			ch_Teki1_1_Rot1_2(ti1_1) = 0
			ch_Teki1_1_Rt1_3(ti1_1) = 0
			ch_Teki1_1_Rot1_3(ti1_1) = 0
			ch_Teki1_1_Rot1_4(ti1_1) = 0
			ch_Teki1_1_Rt1_4(ti1_1) = 0
			
			ch_Teki1_1_Rt1_5(ti1_1) = 0
			ch_Teki1_1_Rt1_6(ti1_1) = 0
			ch_Teki1_1_Rt1_7(ti1_1) = 0
			ch_Teki1_1_Rt1_8(ti1_1) = 0
			ch_Teki1_1_Rt1_9(ti1_1) = 0
			ch_Teki1_1_Rt1_10(ti1_1) = 0
			ch_Teki1_1_Rt1_11(ti1_1) = 0
			ch_Teki1_1_Rt1_12(ti1_1) = 0
			ch_Teki1_1_Rt1_13(ti1_1) = 0
			ch_Teki1_1_Rt1_14(ti1_1) = 0
			ch_Teki1_1_Rt1_15(ti1_1) = 0
			ch_Teki1_1_Rt1_16(ti1_1) = 0
			ch_Teki1_1_Rt1_17(ti1_1) = 0
			ch_Teki1_1_Rt1_18(ti1_1) = 0
			ch_Teki1_1_Rtk1_1(ti1_1) = 0
			ch_Teki1_1_Rtk1_2(ti1_1) = 0
			ch_Teki1_1_Rtk1_3(ti1_1) = 0
			ch_Teki1_1_Rtk1_4(ti1_1) = 0
			ch_Teki1_1_Rtk1_5(ti1_1) = 0
			ch_Teki1_1_Rtk1_6(ti1_1) = 0
			ch_Teki1_1_Rtk1_7(ti1_1) = 0
			ch_Teki1_1_Rtk1_8(ti1_1) = 0
			
			ch_Teki1_1_Sxyt1_1(ti1_1) = 0
			ch_Teki1_1_Sx1_1(ti1_1) = 0
			ch_Teki1_1_Sx1_2(ti1_1) = 0
			ch_Teki1_1_Sy1_1(ti1_1) = 0
			ch_Teki1_1_Sy1_2(ti1_1) = 0
			
			ch_Teki1_1_BkfCt1_1(ti1_1) = 0
			ch_Teki1_1_BkfCnt1_1(ti1_1) = 0
			
			ch_Teki1_1_BonBon(ti1_1) = 0
			ch_Teki1_1_BonBon_Cnt(ti1_1) = 0
			
			ch_Teki1_1_Active(ti1_1) = 1
			
		End If
		
	End Sub
End Class
