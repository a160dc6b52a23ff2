' Runs per-frame spawning, movement, player hit testing and drawing for several enemy bullet
' pools. Each pool is a set of parallel 2D arrays indexed by emitter enemy (i) and bullet slot
' (j). Init parks every slot at x 3830, y 355 (360 for the V18_108 pool) with zero speed and
' active 0. For V36, Set advances a per-emitter counter and, through Put_Ptn, fires one slot of
' each of the mirrored pools _0 and _1 at a time. Put writes the spawn point, speed and angle and
' marks the slot active. Move advances active bullets along their angle, parks those that leave
' the bounds and sets ch_Jiki1_1_BonBon on contact with the player box. Draw paints the active
' bullets rotated to their heading onto the work bitmap, and each Draw, like much of the spawning,
' acts only while m_Back_No is 1.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	
#End Region 
	
	
#Region "描画のための宣言"
	
	#Region "背景関連の変数"
	
	#End Region
	
	
	#Region "自機関連の変数"
	
	#End Region
	
	''' <summary>
	''' Only slots of the last emitter index (ch_Teki1_1_MAX) get per-frame steering here, and only
	''' while m_Back_No is 1. Slots of other emitters keep the angle they were given and fly
	''' straight. After steering, every active slot is moved, bounds-checked and hit-tested the same
	''' way.
	''' </summary>
	Private Sub MoveTeki1_1_V9_Val0_0_0()
		Dim i, j As Integer
		For i = 0 To ch_Teki1_1_MAX
			For j = 0 To ch_Teki1_1_V9_Val0_0_0_MAX
				If ch_Teki1_1_V9_Val0_0_0_active(i, j) = 1 Then
					If m_Back_No = 1 Then
						If i = ch_Teki1_1_MAX Then
							ch_Teki1_1_V9_Val0_0_0_drt(i, j) += 1
							
							
							' Slots are split into groups of 20 that pass values fanning out from
							' 180 in steps of 8: 180, 188, 172, 196, 164, 204, 156, 212, 148. For
							' example, j = 45 falls in 40..59 and gets 172. Two upper bounds come
							' from the V4 and V7 MAX constants instead of literals, so changing
							' those constants shifts which slots get 196 and 156.
							If (j >= 0 And j <= 19) Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(i, j, 180)
							If (j >= 20 And j <= 39) Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(i, j, 188)
							If (j >= 40 And j <= 59) Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(i, j, 172)
							If (j >= 60 And j <= ch_Teki1_1_V4_Val0_0_0_MAX) Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(i, j, 196)
							If (j >= 80 And j <= 99) Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(i, j, 164)
							If (j >= 100 And j <= 119) Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(i, j, 204)
							If (j >= 120 And j <= ch_Teki1_1_V7_Val0_0_0_MAX) Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(i, j, 156)
							If (j >= 140 And j <= 159) Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(i, j, 212)
							If (j >= 160 And j <= ch_Teki1_1_V9_Val0_0_0_MAX) Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(i, j, 148)
						End If
					End If
					' dr is in radians, and x and y advance by separate speeds times cos and sin.
					' With dr = 0 and dx = 14, x grows by 14 per frame and y does not change.
					ch_Teki1_1_V9_Val0_0_0_x(i, j) += ch_Teki1_1_V9_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V9_Val0_0_0_dr(i, j))
					ch_Teki1_1_V9_Val0_0_0_y(i, j) += ch_Teki1_1_V9_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V9_Val0_0_0_dr(i, j))
					' The vertical limits here (-600 and 1320) are much wider than the V36 pools'
					' (-60 and 780), so V9 bullets can travel far above or below the screen before
					' being parked. Parking means moving to the off-screen x 3830, stopping, and
					' clearing active so that Put may reuse the slot.
					If ch_Teki1_1_V9_Val0_0_0_x(i, j) <= -60 Or ch_Teki1_1_V9_Val0_0_0_x(i, j) >= 1340 Or ch_Teki1_1_V9_Val0_0_0_y(i, j) <= -600 Or ch_Teki1_1_V9_Val0_0_0_y(i, j) >= 1320 Then
						ch_Teki1_1_V9_Val0_0_0_x(i, j) = 3830
						ch_Teki1_1_V9_Val0_0_0_y(i, j) = 355
						ch_Teki1_1_V9_Val0_0_0_dx(i, j) = 0
						ch_Teki1_1_V9_Val0_0_0_dy(i, j) = 0
						ch_Teki1_1_V9_Val0_0_0_active(i, j) = 0
					End If
					' A hit only sets the player flag; the bullet stays active and keeps flying.
					' The V9 hit box is x from Px+30 to Px+70 and y from Py+20 to Py+40.
					If ch_Teki1_1_V9_Val0_0_0_x(i, j) > 0 Then
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							If (ch_Teki1_1_V9_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 30) And (ch_Teki1_1_V9_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 70) Then
								If (ch_Teki1_1_V9_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 20) And (ch_Teki1_1_V9_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 40) Then
									ch_Jiki1_1_BonBon = 1
								End If
							End If
						End If
					End If
				End If
			Next j
		Next i
	End Sub
	''' <summary>
	''' Only the ch_Teki1_1_MAX emitter's V9 bullets are drawn, which matches the only emitter that
	''' Move steers. A Graphics object and a Matrix are created and disposed for each bullet drawn,
	''' so nothing is held across calls.
	''' </summary>
	Private Sub DrawTeki1_1_V9_Val0_0_0(ByVal CanvasWork As Bitmap)
		Dim i, j As Integer
		If m_Back_No = 1 Then
			For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
				For j = 0 To ch_Teki1_1_V9_Val0_0_0_MAX
					If ch_Teki1_1_V9_Val0_0_0_active(i, j) = 1 Then
						Dim AffinMatrix As New System.Drawing.Drawing2D.Matrix
						' The sprite is rotated about the bullet position by 180 degrees plus the
						' heading in degrees, truncated by CInt. For example, dr = 0 gives a
						' 180-degree turn, and dr = -π/2 gives 90.
						AffinMatrix.RotateAt(CInt(180 + ch_Teki1_1_V9_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V9_Val0_0_0_x(i, j), ch_Teki1_1_V9_Val0_0_0_y(i, j)))
						
						Dim dstImageGraphics As Graphics
						dstImageGraphics = Graphics.FromImage(CanvasWork)
						
						dstImageGraphics.Transform = AffinMatrix
						' The 54×18 source is drawn with its top-left corner offset by half its
						' size (27, 9), so the image is centred on the bullet position that the
						' rotation pivots on.
						dstImageGraphics.DrawImage(Me.PicFbs0_2_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V9_Val0_0_0_x(i, j) - 27, ch_Teki1_1_V9_Val0_0_0_y(i, j) - 9), New Size(54, 18)), New Rectangle(New Point(0, 0), New Size(54, 18)), GraphicsUnit.Pixel)
						dstImageGraphics.Dispose()
						AffinMatrix.Dispose()
					End If
				Next j
			Next i
		End If
	End Sub
	
	
	''' <summary>
	''' The V36 pools have a fixed 36 slots (0 to 35), one for each 10-degree step of a full ring.
	''' The per-emitter fire counter is cleared here as well.
	''' </summary>
	Private Sub InitTeki1_1_V36_Val0_0_0()
		Dim i, j As Integer
		For i = 0 To ch_Teki1_1_MAX
			For j = 0 To 35
				ch_Teki1_1_V36_Val0_0_0_x(i, j) = 3830
				ch_Teki1_1_V36_Val0_0_0_y(i, j) = 355
				ch_Teki1_1_V36_Val0_0_0_dx(i, j) = 0
				ch_Teki1_1_V36_Val0_0_0_dy(i, j) = 0
				ch_Teki1_1_V36_Val0_0_0_dr(i, j) = 0
				ch_Teki1_1_V36_Val0_0_0_drt(i, j) = 0
				ch_Teki1_1_V36_Val0_0_0_acnt(i, j) = 0
				ch_Teki1_1_V36_Val0_0_0_bonbon(i, j) = 0
				ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(i, j) = 0
				ch_Teki1_1_V36_Val0_0_0_active(i, j) = 0
			Next j
			ch_Teki1_1_V36_Val0_0_0_cnt(i) = 0
		Next i
	End Sub
	''' <summary>
	''' A slot that is still active is left untouched, so a put for a live bullet does nothing.
	''' Position, speed and angle are written only for emitters 41 and 46 while m_Back_No is 1.
	''' Otherwise the slot is still activated, but with whatever position and speed it already
	''' holds.
	''' </summary>
	Private Sub PutTeki1_1_V36_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		If ch_Teki1_1_V36_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
			If m_Back_No = 1 Then
				If Kazu0 = 41 Then
					' The constants reduce to x = Px - 10 + 6*(Rt1_3 - Rt1_6) and y = Py - 145.
					ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 + 120 + 6 * ch_Teki1_1_Rt1_3(Kazu0) - 6 * ch_Teki1_1_Rt1_6(Kazu0) + 55
					ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 207 + 62
					
					If Kazu1 >= 0 And Kazu1 <= 35 Then
						ch_Teki1_1_V36_Val0_0_0_dx(Kazu0, Kazu1) = 14
						ch_Teki1_1_V36_Val0_0_0_dy(Kazu0, Kazu1) = 14
					End If
					' The angle is -10° per slot, converted to radians. Slot 9 gives -π/2, so y
					' drops by 14 each frame. The guards on Kazu1 pass for every index 0 to 35.
					If Kazu1 >= 0 And Kazu1 <= 35 Then
						ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = -(10 * Kazu1) * Math.PI / 180
					End If
				End If
				If Kazu0 = 46 Then
					' For emitter 46 the spawn point reduces to x = Px + 2 and y = Py - 28.
					ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 + 187
					ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 135 + 107
					
					If Kazu1 >= 0 And Kazu1 <= 35 Then
						ch_Teki1_1_V36_Val0_0_0_dx(Kazu0, Kazu1) = 14
						ch_Teki1_1_V36_Val0_0_0_dy(Kazu0, Kazu1) = 14
					End If
					If Kazu1 >= 0 And Kazu1 <= 35 Then
						ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = -(10 * Kazu1) * Math.PI / 180
					End If
				End If
			End If
			' These per-bullet fields are reset on every activation, whichever branch set the
			' motion.
			ch_Teki1_1_V36_Val0_0_0_drt(Kazu0, Kazu1) = 0
			
			ch_Teki1_1_V36_Val0_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V36_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V36_Val0_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	''' <summary>
	''' Slot ie1 fires when the counter equals 2 + 2*ie1, so slot 0 fires at count 2 and slot 35 at
	''' count 72. Both mirrored pools get the same slot at once.
	''' </summary>
	Private Sub Put_Ptn_Teki1_1_V36_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
		If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 2 + ie1 * 2 Then
			PutTeki1_1_V36_Val0_0_0(Kazu0, ie1)
			PutTeki1_1_V36_Val0_0_1(Kazu0, ie1)
		End If
	End Sub
	''' <summary>
	''' The counter is incremented before the slots are checked, and at most one slot index matches
	''' per call. When it reaches 72, slot 35 has just fired in the same call and the counter
	''' returns to 0. The next call then makes it 1, and slot 0 fires again at 2. A full ring of 36
	''' pairs therefore takes 72 calls, one pair every second call. A slot still in flight from the
	''' last ring is skipped by Put.
	''' </summary>
	Private Sub SetTeki1_1_V36_Val0_0_0(ByVal Kazu0 As Integer)
		Dim i As Integer
		If m_Back_No = 1 Then
			If Kazu0 = 41 Or Kazu0 = 46 Then
				ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) += 1
				For i = 0 To 35
					Put_Ptn_Teki1_1_V36_Val0_0_0(Kazu0, i)
				Next i
				If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 2 + 35 * 2 Then
					ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
				End If
			End If
		End If
	End Sub
	''' <summary>
	''' Works like the V9 move without steering, over every emitter. It uses a tighter rectangle,
	''' from -60 to 1340 in x and from -60 to 780 in y.
	''' </summary>
	Private Sub MoveTeki1_1_V36_Val0_0_0()
		Dim i, j As Integer
		For i = 0 To ch_Teki1_1_MAX
			For j = 0 To 35
				If ch_Teki1_1_V36_Val0_0_0_active(i, j) = 1 Then
					ch_Teki1_1_V36_Val0_0_0_x(i, j) += ch_Teki1_1_V36_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V36_Val0_0_0_dr(i, j))
					ch_Teki1_1_V36_Val0_0_0_y(i, j) += ch_Teki1_1_V36_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V36_Val0_0_0_dr(i, j))
					If ch_Teki1_1_V36_Val0_0_0_x(i, j) <= -60 Or ch_Teki1_1_V36_Val0_0_0_x(i, j) >= 1340 Or ch_Teki1_1_V36_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_V36_Val0_0_0_y(i, j) >= 780 Then
						ch_Teki1_1_V36_Val0_0_0_x(i, j) = 3830
						ch_Teki1_1_V36_Val0_0_0_y(i, j) = 355
						ch_Teki1_1_V36_Val0_0_0_dx(i, j) = 0
						ch_Teki1_1_V36_Val0_0_0_dy(i, j) = 0
						ch_Teki1_1_V36_Val0_0_0_active(i, j) = 0
					End If
					If ch_Teki1_1_V36_Val0_0_0_x(i, j) > 0 Then
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							' The V36 hit box is narrower and taller than V9's: x from Px+20 to
							' Px+30 and y from Py+30 to Py+70.
							If (ch_Teki1_1_V36_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20) And (ch_Teki1_1_V36_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 30) Then
								If (ch_Teki1_1_V36_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30) And (ch_Teki1_1_V36_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70) Then
									ch_Jiki1_1_BonBon = 1
								End If
							End If
						End If
					End If
				End If
			Next j
		Next i
	End Sub
	
	
	''' <summary>
	''' Resets the mirrored _1 pool in the same way as the _0 pool, including its own counter.
	''' </summary>
	Private Sub InitTeki1_1_V36_Val0_0_1()
		Dim i, j As Integer
		For i = 0 To ch_Teki1_1_MAX
			For j = 0 To 35
				ch_Teki1_1_V36_Val0_0_1_x(i, j) = 3830
				ch_Teki1_1_V36_Val0_0_1_y(i, j) = 355
				ch_Teki1_1_V36_Val0_0_1_dx(i, j) = 0
				ch_Teki1_1_V36_Val0_0_1_dy(i, j) = 0
				ch_Teki1_1_V36_Val0_0_1_dr(i, j) = 0
				ch_Teki1_1_V36_Val0_0_1_drt(i, j) = 0
				ch_Teki1_1_V36_Val0_0_1_acnt(i, j) = 0
				ch_Teki1_1_V36_Val0_0_1_bonbon(i, j) = 0
				ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(i, j) = 0
				ch_Teki1_1_V36_Val0_0_1_active(i, j) = 0
			Next j
			ch_Teki1_1_V36_Val0_0_1_cnt(i) = 0
		Next i
	End Sub
	''' <summary>
	''' Works like the _0 put, except that the angle is +10° per slot, so the ring turns the
	''' opposite way. Slot 9 gives +π/2, so y grows by 14 each frame.
	''' </summary>
	Private Sub PutTeki1_1_V36_Val0_0_1(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		If ch_Teki1_1_V36_Val0_0_1_active(Kazu0, Kazu1) = 0 Then
			If m_Back_No = 1 Then
				If Kazu0 = 41 Then
					' The constants reduce to x = Px - 10 + 6*(Rt1_2 - Rt1_5) and y = Py + 148.
					' This puts the spawn point below the _0 pool's, which is at Py - 145.
					ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 + 120 + 6 * ch_Teki1_1_Rt1_2(Kazu0) - 6 * ch_Teki1_1_Rt1_5(Kazu0) + 55
					ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 207 + 200 + 155
					
					If Kazu1 >= 0 And Kazu1 <= 35 Then
						ch_Teki1_1_V36_Val0_0_1_dx(Kazu0, Kazu1) = 14
						ch_Teki1_1_V36_Val0_0_1_dy(Kazu0, Kazu1) = 14
					End If
					If Kazu1 >= 0 And Kazu1 <= 35 Then
						ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = +(10 * Kazu1) * Math.PI / 180
					End If
				End If
				If Kazu0 = 46 Then
					' For emitter 46 the spawn point reduces to x = Px + 2 and y = Py + 126.
					ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 185 + 187
					ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 135 + 261
					
					If Kazu1 >= 0 And Kazu1 <= 35 Then
						ch_Teki1_1_V36_Val0_0_1_dx(Kazu0, Kazu1) = 14
						ch_Teki1_1_V36_Val0_0_1_dy(Kazu0, Kazu1) = 14
					End If
					If Kazu1 >= 0 And Kazu1 <= 35 Then
						ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = +(10 * Kazu1) * Math.PI / 180
					End If
				End If
			End If
			ch_Teki1_1_V36_Val0_0_1_drt(Kazu0, Kazu1) = 0
			
			ch_Teki1_1_V36_Val0_0_1_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V36_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V36_Val0_0_1_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	''' <summary>
	''' Moves, parks and hit-tests the _1 pool with the same bounds and hit box as the _0 pool.
	''' </summary>
	Private Sub MoveTeki1_1_V36_Val0_0_1()
		Dim i, j As Integer
		For i = 0 To ch_Teki1_1_MAX
			For j = 0 To 35
				If ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1 Then
					ch_Teki1_1_V36_Val0_0_1_x(i, j) += ch_Teki1_1_V36_Val0_0_1_dx(i, j) * Math.Cos(ch_Teki1_1_V36_Val0_0_1_dr(i, j))
					ch_Teki1_1_V36_Val0_0_1_y(i, j) += ch_Teki1_1_V36_Val0_0_1_dy(i, j) * Math.Sin(ch_Teki1_1_V36_Val0_0_1_dr(i, j))
					If ch_Teki1_1_V36_Val0_0_1_x(i, j) <= -60 Or ch_Teki1_1_V36_Val0_0_1_x(i, j) >= 1340 Or ch_Teki1_1_V36_Val0_0_1_y(i, j) <= -60 Or ch_Teki1_1_V36_Val0_0_1_y(i, j) >= 780 Then
						ch_Teki1_1_V36_Val0_0_1_x(i, j) = 3830
						ch_Teki1_1_V36_Val0_0_1_y(i, j) = 355
						ch_Teki1_1_V36_Val0_0_1_dx(i, j) = 0
						ch_Teki1_1_V36_Val0_0_1_dy(i, j) = 0
						ch_Teki1_1_V36_Val0_0_1_active(i, j) = 0
					End If
					If ch_Teki1_1_V36_Val0_0_1_x(i, j) > 0 Then
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							If (ch_Teki1_1_V36_Val0_0_1_x(i, j) >= ch_Jiki1_1_Px + 20) And (ch_Teki1_1_V36_Val0_0_1_x(i, j) <= ch_Jiki1_1_Px + 30) Then
								If (ch_Teki1_1_V36_Val0_0_1_y(i, j) >= ch_Jiki1_1_Py + 30) And (ch_Teki1_1_V36_Val0_0_1_y(i, j) <= ch_Jiki1_1_Py + 70) Then
									ch_Jiki1_1_BonBon = 1
								End If
							End If
						End If
					End If
				End If
			Next j
		Next i
	End Sub
	
	
	''' <summary>
	''' Only emitters 41 and 46 are drawn, each with its own sprite. Emitter 41 uses a 50×22 sprite
	''' centred by (25, 11), and emitter 46 uses a 42×18 sprite centred by (21, 9). Bullets of other
	''' emitters are still moved and hit-tested but never painted here.
	''' </summary>
	Private Sub DrawTeki1_1_V36_Val0_0_0(ByVal CanvasWork As Bitmap)
		Dim i, j As Integer
		If m_Back_No = 1 Then
			For i = 41 To 41
				For j = 0 To 35
					If ch_Teki1_1_V36_Val0_0_0_active(i, j) = 1 Then
						Dim AffinMatrix As New System.Drawing.Drawing2D.Matrix
						AffinMatrix.RotateAt(CInt(180 + ch_Teki1_1_V36_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j), ch_Teki1_1_V36_Val0_0_0_y(i, j)))
						
						Dim dstImageGraphics As Graphics
						dstImageGraphics = Graphics.FromImage(CanvasWork)
						
						dstImageGraphics.Transform = AffinMatrix
						If i = 41 Then dstImageGraphics.DrawImage(Me.PicT_Zak3_3_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 25, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 11), New Size(50, 22)), New Rectangle(New Point(0, 0), New Size(50, 22)), GraphicsUnit.Pixel)
						dstImageGraphics.Dispose()
						AffinMatrix.Dispose()
					End If
				Next j
			Next i
			For i = 46 To 46
				For j = 0 To 35
					If ch_Teki1_1_V36_Val0_0_0_active(i, j) = 1 Then
						Dim AffinMatrix As New System.Drawing.Drawing2D.Matrix
						AffinMatrix.RotateAt(CInt(180 + ch_Teki1_1_V36_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j), ch_Teki1_1_V36_Val0_0_0_y(i, j)))
						
						Dim dstImageGraphics As Graphics
						dstImageGraphics = Graphics.FromImage(CanvasWork)
						
						dstImageGraphics.Transform = AffinMatrix
						If i = 46 Then dstImageGraphics.DrawImage(Me.PicBOSS1_Val07.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 21, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 9), New Size(42, 18)), New Rectangle(New Point(0, 0), New Size(42, 18)), GraphicsUnit.Pixel)
						dstImageGraphics.Dispose()
						AffinMatrix.Dispose()
					End If
				Next j
			Next i
		End If
	End Sub
	''' <summary>
	''' Draws the mirrored _1 pool with the same sprites, sizes and rotation rule as the _0 pool.
	''' </summary>
	Private Sub DrawTeki1_1_V36_Val0_0_1(ByVal CanvasWork As Bitmap)
		Dim i, j As Integer
		If m_Back_No = 1 Then
			For i = 41 To 41
				For j = 0 To 35
					If ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1 Then
						Dim AffinMatrix As New System.Drawing.Drawing2D.Matrix
						AffinMatrix.RotateAt(CInt(180 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j), ch_Teki1_1_V36_Val0_0_1_y(i, j)))
						
						Dim dstImageGraphics As Graphics
						dstImageGraphics = Graphics.FromImage(CanvasWork)
						
						dstImageGraphics.Transform = AffinMatrix
						If i = 41 Then dstImageGraphics.DrawImage(Me.PicT_Zak3_3_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 25, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 11), New Size(50, 22)), New Rectangle(New Point(0, 0), New Size(50, 22)), GraphicsUnit.Pixel)
						dstImageGraphics.Dispose()
						AffinMatrix.Dispose()
					End If
				Next j
			Next i
			For i = 46 To 46
				For j = 0 To 35
					If ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1 Then
						Dim AffinMatrix As New System.Drawing.Drawing2D.Matrix
						AffinMatrix.RotateAt(CInt(180 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j), ch_Teki1_1_V36_Val0_0_1_y(i, j)))
						
						Dim dstImageGraphics As Graphics
						dstImageGraphics = Graphics.FromImage(CanvasWork)
						
						dstImageGraphics.Transform = AffinMatrix
						If i = 46 Then dstImageGraphics.DrawImage(Me.PicBOSS1_Val07.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 21, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 9), New Size(42, 18)), New Rectangle(New Point(0, 0), New Size(42, 18)), GraphicsUnit.Pixel)
						dstImageGraphics.Dispose()
						AffinMatrix.Dispose()
					End If
				Next j
			Next i
		End If
	End Sub
	
	
	''' <summary>
	''' This pool has 108 slots (0 to 107), parks at y 360 instead of 355, and carries an extra stf
	''' field that is cleared with the rest.
	''' </summary>
	Private Sub InitTeki1_1_V18_108_En_C_Val0_0_0()
		Dim i, j As Integer
		For i = 0 To ch_Teki1_1_MAX
			For j = 0 To 107
				ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) = 3830
				ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) = 360
				ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(i, j) = 0
				ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(i, j) = 0
				ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(i, j) = 0
				ch_Teki1_1_V18_108_En_C_Val0_0_0_drt(i, j) = 0
				ch_Teki1_1_V18_108_En_C_Val0_0_0_acnt(i, j) = 0
				ch_Teki1_1_V18_108_En_C_Val0_0_0_stf(i, j) = 0
				ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon(i, j) = 0
				ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon_cnt(i, j) = 0
				ch_Teki1_1_V18_108_En_C_Val0_0_0_active(i, j) = 0
			Next j
			ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(i) = 0
		Next i
	End Sub
#End Region 
End Class
