' Draws and scrolls layered, horizontally wrapping background bands for background 1, variants 2,
' 3 and 4, onto a bitmap the caller supplies. Each layer c keeps its position in the shared arrays
' ch_Back1_0_0_O_B00_Px and ch_Back1_0_0_O_B00_Py. The Move routines advance and wrap those
' positions from m_GameTime. The Display routines only read them, copying horizontal bands from
' PicBack1_1 or PicBack1_2 twice, at Px and at Px + B1280, so each band tiles as it scrolls left.
' Layer 5 also carries the counter pair Rt1_1 and Rt1_2, stepped by KaiheiBack1_0_0_O_B03, which
' DisplayBack1_0_0_O_B03 turns into a vertical split that opens and closes.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
	
	
	''' <summary>
	''' Draws layers 0 to 5 for m_Haikei_No 2; neither Move routine here changes positions for this
	''' variant. Each band is copied from a y range of the source image to that same y plus Py(c),
	''' so with Py(c) = 0 the layers rebuild the source picture row for row.
	''' </summary>
	Private Sub DisplayBack1_0_0_O_B02(ByVal CanvasWork As Bitmap)
		Dim c As Integer
		
		If m_Back_No = 1 Then
			If m_Haikei_No = 2 Then
				Using G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
				
				' Layers are drawn in rising c, so a later layer covers an earlier one where bands
				' overlap. Layer 4's top band covers rows 0 to 174, three rows into layer 3's band
				' at 172, and layer 5 redraws rows 0 to 173 and 548 to 721 from PicBack1_2.
				For c = 0 To 5
					
					If c = 0 Then
						' The sum gives the band's source row: 172 + 43 + 43 + 73 = 331, the top
						' of this 62-row band. The second call draws the same band B1280 to the
						' right, so once Px has scrolled left the copy fills the space behind it.
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c) + 172 + 43 + 43 + 73), New System.Drawing.Size(B1280, 62)), New Rectangle(New Point(0, 331), New Size(B1280, 62)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c) + 172 + 43 + 43 + 73), New System.Drawing.Size(B1280, 62)), New Rectangle(New Point(0, 331), New Size(B1280, 62)), GraphicsUnit.Pixel)
					End If
					
					If c = 1 Then
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c) + 172 + 43 + 43), New System.Drawing.Size(B1280, 73)), New Rectangle(New Point(0, 258), New Size(B1280, 73)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c) + 172 + 43 + 43), New System.Drawing.Size(B1280, 73)), New Rectangle(New Point(0, 258), New Size(B1280, 73)), GraphicsUnit.Pixel)
						
						' 331 + 58 = 389, the source row of layer 1's second band.
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c) + 172 + 43 + 43 + 73 + 58), New System.Drawing.Size(B1280, 73)), New Rectangle(New Point(0, 389), New Size(B1280, 73)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c) + 172 + 43 + 43 + 73 + 58), New System.Drawing.Size(B1280, 73)), New Rectangle(New Point(0, 389), New Size(B1280, 73)), GraphicsUnit.Pixel)
					End If
					
					If c = 2 Then
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c) + 172 + 43), New System.Drawing.Size(B1280, 45)), New Rectangle(New Point(0, 215), New Size(B1280, 45)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c) + 172 + 43), New System.Drawing.Size(B1280, 45)), New Rectangle(New Point(0, 215), New Size(B1280, 45)), GraphicsUnit.Pixel)
						
						' 172 + 43 + 43 + 376 - 4 × 43 = 462, again equal to the source row.
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c) + 172 + 43 + 43 + 376 - 43 - 43 - 43 - 43), New System.Drawing.Size(B1280, 44)), New Rectangle(New Point(0, 462), New Size(B1280, 44)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c) + 172 + 43 + 43 + 376 - 43 - 43 - 43 - 43), New System.Drawing.Size(B1280, 44)), New Rectangle(New Point(0, 462), New Size(B1280, 44)), GraphicsUnit.Pixel)
					End If
					
					If c = 3 Then
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c) + 172), New System.Drawing.Size(B1280, 43)), New Rectangle(New Point(0, 172), New Size(B1280, 43)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c) + 172), New System.Drawing.Size(B1280, 43)), New Rectangle(New Point(0, 172), New Size(B1280, 43)), GraphicsUnit.Pixel)
						
						' 376 + 172 - 42 = 506, the source row of this 42-row band.
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c) + 376 + 172 - 42), New System.Drawing.Size(B1280, 42)), New Rectangle(New Point(0, 506), New Size(B1280, 42)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c) + 376 + 172 - 42), New System.Drawing.Size(B1280, 42)), New Rectangle(New Point(0, 506), New Size(B1280, 42)), GraphicsUnit.Pixel)
					End If
					
					
					
					If c = 4 Then
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c)), New System.Drawing.Size(B1280, 175)), New Rectangle(New Point(0, 0), New Size(B1280, 175)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c)), New System.Drawing.Size(B1280, 175)), New Rectangle(New Point(0, 0), New Size(B1280, 175)), GraphicsUnit.Pixel)
						
						' 377 + 171 = 548, so rows 548 to 721 form the bottom band.
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c) + 377 + 171), New System.Drawing.Size(B1280, 174)), New Rectangle(New Point(0, 548), New Size(B1280, 174)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c) + 377 + 171), New System.Drawing.Size(B1280, 174)), New Rectangle(New Point(0, 548), New Size(B1280, 174)), GraphicsUnit.Pixel)
					End If
					
					If c = 5 Then
						' Only layer 5 reads PicBack1_2, using the same top and bottom band rows
						' as layer 4.
						G.DrawImage(PicBack1_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c)), New System.Drawing.Size(B1280, 174)), New Rectangle(New Point(0, 0), New Size(B1280, 174)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c)), New System.Drawing.Size(B1280, 174)), New Rectangle(New Point(0, 0), New Size(B1280, 174)), GraphicsUnit.Pixel)
						
						G.DrawImage(PicBack1_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c) + 377 + 171), New System.Drawing.Size(B1280, 174)), New Rectangle(New Point(0, 548), New Size(B1280, 174)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c) + 377 + 171), New System.Drawing.Size(B1280, 174)), New Rectangle(New Point(0, 548), New Size(B1280, 174)), GraphicsUnit.Pixel)
					End If
					
				Next 
				
				End Using
			End If
		End If
	End Sub
	
	
	''' <summary>
	''' Steps a per-layer counter and derives a ramp from it. Rt1_1(ik0) climbs to 700, is then set
	''' to 99, and the next call starts again at 100, giving a cycle of 601 calls. During counts 100
	''' to 285, Rt1_2 rises by 1 per call (186 steps). During 400 to 585 it falls by the same 186,
	''' and it holds between. Each cycle therefore returns Rt1_2 to its starting value, and counts
	''' below 100 change nothing.
	''' </summary>
	Private Sub KaiheiBack1_0_0_O_B03(ByVal ik0 As Integer)
		
		ch_Back1_0_0_O_B00_Rt1_1(ik0) = ch_Back1_0_0_O_B00_Rt1_1(ik0) + 1
		
		If ch_Back1_0_0_O_B00_Rt1_1(ik0) >= 100 And ch_Back1_0_0_O_B00_Rt1_1(ik0) <= 100 + 185 Then
			ch_Back1_0_0_O_B00_Rt1_2(ik0) += 1
		End If
		If ch_Back1_0_0_O_B00_Rt1_1(ik0) >= 100 + 300 And ch_Back1_0_0_O_B00_Rt1_1(ik0) <= 100 + 300 + 185 Then
			ch_Back1_0_0_O_B00_Rt1_2(ik0) -= 1
		End If
		' Testing >= rather than = also resets a counter that is already past 700.
		If ch_Back1_0_0_O_B00_Rt1_1(ik0) >= 700 Then
			ch_Back1_0_0_O_B00_Rt1_1(ik0) = 100 - 1
		End If
		
	End Sub
	
	''' <summary>
	''' Scrolls only layer 5 for variants 3 and 4 and advances its ramp through
	''' KaiheiBack1_0_0_O_B03. When m_Haikei_No is 4, MoveBack1_0_0_O_B04 also moves Px(5).
	''' </summary>
	Private Sub MoveBack1_0_0_O_B03() 'モーション位置制御
		Dim i As Integer
		Dim w As Integer
		Dim c As Integer
		Dim cc As Integer
		
		If m_Back_No = 1 Then
			If m_Haikei_No = 3 Or m_Haikei_No = 4 Then
				
				' Outside game time 201 to 20000 the layer stops moving and its ramp freezes;
				' DisplayBack1_0_0_O_B03 uses the same window to decide whether to draw.
				If m_GameTime >= 1 + 200 And m_GameTime <= 20000 Then
					' Speed grows linearly with time. At m_GameTime 201 it is 1 + 0 + 6 = 7, and
					' at 1201 it is 1 + 5 + 6 = 12. The positive Dx is subtracted on the next
					' line, so the layer moves left.
					ch_Back1_0_0_O_B00_Dx(5) = +(1 + (m_GameTime - 201) * 0.005) + 6
					
					ch_Back1_0_0_O_B00_Px(5) -= ch_Back1_0_0_O_B00_Dx(5)
					' Py is set from Dy rather than accumulated, so the vertical offset is
					' absolute.
					ch_Back1_0_0_O_B00_Py(5) = ch_Back1_0_0_O_B00_Dy(5)
					
					KaiheiBack1_0_0_O_B03(5)
				End If
				
				' Because the layer is drawn at Px and at Px + B1280, at Px = -B1280 the right
				' copy sits at 0, which is exactly what Px = 0 draws, so the reset keeps the loop
				' continuous. Any distance moved past -B1280 is dropped.
				If ch_Back1_0_0_O_B00_Px(5) <= -B1280 Then
					ch_Back1_0_0_O_B00_Px(5) = 0
				End If
				
			End If
		End If
	End Sub
	
	
	
	''' <summary>
	''' Splits layer 5 into four 174-row bands around y = 360 + Py(5): the two above move up by
	''' Rt1_2(5) and the two below move down by it. With Rt1_2(5) = 0 the bands start at rows 13,
	''' 185, 361 and 533, leaving rows 359 and 360 uncovered. With Rt1_2(5) = 186, the upper bands
	''' end at row 172 and the lower ones start at 547, leaving a 374-row gap.
	''' </summary>
	Private Sub DisplayBack1_0_0_O_B03(ByVal CanvasWork As Bitmap)
		
		If m_Back_No = 1 Then
			If m_Haikei_No = 3 Or m_Haikei_No = 4 Then
				' Drawn only in the window in which MoveBack1_0_0_O_B03 moves the layer, so this
				' routine draws nothing of layer 5 outside game time 201 to 20000.
				If m_GameTime >= 1 + 200 And m_GameTime <= 20000 Then
					Using G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
					
					' Source rows 548 to 721 go in the outer slot of each pair and rows 0 to 173
					' in the inner slot beside it. The ±1 terms make each upper pair overlap by
					' two rows.
					G.DrawImage(PicBack1_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(5), ch_Back1_0_0_O_B00_Py(5) + 360 - 174 - 174 - ch_Back1_0_0_O_B00_Rt1_2(5) + 1), New System.Drawing.Size(B1280, 174)), New Rectangle(New Point(0, 548), New Size(B1280, 174)), GraphicsUnit.Pixel)
					G.DrawImage(PicBack1_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(5) + B1280, ch_Back1_0_0_O_B00_Py(5) + 360 - 174 - 174 - ch_Back1_0_0_O_B00_Rt1_2(5) + 1), New System.Drawing.Size(B1280, 174)), New Rectangle(New Point(0, 548), New Size(B1280, 174)), GraphicsUnit.Pixel)
					
					
					
					G.DrawImage(PicBack1_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(5), ch_Back1_0_0_O_B00_Py(5) + 360 - 174 - ch_Back1_0_0_O_B00_Rt1_2(5) - 1), New System.Drawing.Size(B1280, 174)), New Rectangle(New Point(0, 0), New Size(B1280, 174)), GraphicsUnit.Pixel)
					G.DrawImage(PicBack1_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(5) + B1280, ch_Back1_0_0_O_B00_Py(5) + 360 - 174 - ch_Back1_0_0_O_B00_Rt1_2(5) - 1), New System.Drawing.Size(B1280, 174)), New Rectangle(New Point(0, 0), New Size(B1280, 174)), GraphicsUnit.Pixel)
					
					G.DrawImage(PicBack1_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(5), ch_Back1_0_0_O_B00_Py(5) + 360 + ch_Back1_0_0_O_B00_Rt1_2(5) + 1), New System.Drawing.Size(B1280, 174)), New Rectangle(New Point(0, 548), New Size(B1280, 174)), GraphicsUnit.Pixel)
					G.DrawImage(PicBack1_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(5) + B1280, ch_Back1_0_0_O_B00_Py(5) + 360 + ch_Back1_0_0_O_B00_Rt1_2(5) + 1), New System.Drawing.Size(B1280, 174)), New Rectangle(New Point(0, 548), New Size(B1280, 174)), GraphicsUnit.Pixel)
					
					G.DrawImage(PicBack1_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(5), ch_Back1_0_0_O_B00_Py(5) + 360 + 174 + ch_Back1_0_0_O_B00_Rt1_2(5) - 1), New System.Drawing.Size(B1280, 174)), New Rectangle(New Point(0, 0), New Size(B1280, 174)), GraphicsUnit.Pixel)
					G.DrawImage(PicBack1_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(5) + B1280, ch_Back1_0_0_O_B00_Py(5) + 360 + 174 + ch_Back1_0_0_O_B00_Rt1_2(5) - 1), New System.Drawing.Size(B1280, 174)), New Rectangle(New Point(0, 0), New Size(B1280, 174)), GraphicsUnit.Pixel)
					
					End Using
				End If
			End If
		End If
	End Sub
	
	''' <summary>
	''' Draws the same bands as DisplayBack1_0_0_O_B02 for layers 0 to 4, but for m_Haikei_No 4. The
	''' loop reaches c = 5 with no branch for it, so in this variant only DisplayBack1_0_0_O_B03
	''' draws layer 5.
	''' </summary>
	Private Sub DisplayBack1_0_0_O_B04(ByVal CanvasWork As Bitmap)
		Dim c As Integer
		
		If m_Back_No = 1 Then
			If m_Haikei_No = 4 Then
				Using G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
				
				For c = 0 To 5
					
					If c = 0 Then
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c) + 172 + 43 + 43 + 73), New System.Drawing.Size(B1280, 62)), New Rectangle(New Point(0, 331), New Size(B1280, 62)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c) + 172 + 43 + 43 + 73), New System.Drawing.Size(B1280, 62)), New Rectangle(New Point(0, 331), New Size(B1280, 62)), GraphicsUnit.Pixel)
					End If
					
					If c = 1 Then
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c) + 172 + 43 + 43), New System.Drawing.Size(B1280, 73)), New Rectangle(New Point(0, 258), New Size(B1280, 73)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c) + 172 + 43 + 43), New System.Drawing.Size(B1280, 73)), New Rectangle(New Point(0, 258), New Size(B1280, 73)), GraphicsUnit.Pixel)
						
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c) + 172 + 43 + 43 + 73 + 58), New System.Drawing.Size(B1280, 73)), New Rectangle(New Point(0, 389), New Size(B1280, 73)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c) + 172 + 43 + 43 + 73 + 58), New System.Drawing.Size(B1280, 73)), New Rectangle(New Point(0, 389), New Size(B1280, 73)), GraphicsUnit.Pixel)
					End If
					
					If c = 2 Then
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c) + 172 + 43), New System.Drawing.Size(B1280, 45)), New Rectangle(New Point(0, 215), New Size(B1280, 45)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c) + 172 + 43), New System.Drawing.Size(B1280, 45)), New Rectangle(New Point(0, 215), New Size(B1280, 45)), GraphicsUnit.Pixel)
						
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c) + 172 + 43 + 43 + 376 - 43 - 43 - 43 - 43), New System.Drawing.Size(B1280, 44)), New Rectangle(New Point(0, 462), New Size(B1280, 44)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c) + 172 + 43 + 43 + 376 - 43 - 43 - 43 - 43), New System.Drawing.Size(B1280, 44)), New Rectangle(New Point(0, 462), New Size(B1280, 44)), GraphicsUnit.Pixel)
					End If
					
					If c = 3 Then
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c) + 172), New System.Drawing.Size(B1280, 43)), New Rectangle(New Point(0, 172), New Size(B1280, 43)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c) + 172), New System.Drawing.Size(B1280, 43)), New Rectangle(New Point(0, 172), New Size(B1280, 43)), GraphicsUnit.Pixel)
						
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c) + 376 + 172 - 42), New System.Drawing.Size(B1280, 42)), New Rectangle(New Point(0, 506), New Size(B1280, 42)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c) + 376 + 172 - 42), New System.Drawing.Size(B1280, 42)), New Rectangle(New Point(0, 506), New Size(B1280, 42)), GraphicsUnit.Pixel)
					End If
					
					If c = 4 Then
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c)), New System.Drawing.Size(B1280, 175)), New Rectangle(New Point(0, 0), New Size(B1280, 175)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c)), New System.Drawing.Size(B1280, 175)), New Rectangle(New Point(0, 0), New Size(B1280, 175)), GraphicsUnit.Pixel)
						
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c), ch_Back1_0_0_O_B00_Py(c) + 377 + 171), New System.Drawing.Size(B1280, 174)), New Rectangle(New Point(0, 548), New Size(B1280, 174)), GraphicsUnit.Pixel)
						G.DrawImage(PicBack1_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(c) + B1280, ch_Back1_0_0_O_B00_Py(c) + 377 + 171), New System.Drawing.Size(B1280, 174)), New Rectangle(New Point(0, 548), New Size(B1280, 174)), GraphicsUnit.Pixel)
					End If
					
					
				Next 
				
				End Using
			End If
		End If
	End Sub
	
	
	''' <summary>
	''' Scrolls all six layers for variant 4, with a speed that rises with both the layer index and
	''' the game time.
	''' </summary>
	Private Sub MoveBack1_0_0_O_B04() 'モーション位置制御
		Dim c As Integer
		
		If m_Back_No = 1 Then
			If m_Haikei_No = 4 Then
				
				For c = 0 To 5
					
					' The six branches together compute Dx(c) = -(c + 2 + 0.005 × m_GameTime). At
					' m_GameTime 1000, layer 0 moves 7 pixels left per call and layer 5 moves 12.
					' Dx is set on every call but is applied only inside the time window below.
					If c = 0 Then
						ch_Back1_0_0_O_B00_Dx(c) = -(1 + (m_GameTime * 0.005) + 1)
					End If
					If c = 1 Then
						ch_Back1_0_0_O_B00_Dx(c) = -(1 + (m_GameTime * 0.005) + 2)
					End If
					If c = 2 Then
						ch_Back1_0_0_O_B00_Dx(c) = -(1 + (m_GameTime * 0.005) + 3)
					End If
					If c = 3 Then
						ch_Back1_0_0_O_B00_Dx(c) = -(1 + (m_GameTime * 0.005) + 4)
					End If
					If c = 4 Then
						ch_Back1_0_0_O_B00_Dx(c) = -(1 + (m_GameTime * 0.005) + 5)
					End If
					If c = 5 Then
						ch_Back1_0_0_O_B00_Dx(c) = -(1 + (m_GameTime * 0.005) + 6)
					End If
					
					
					
					' The outer check already holds here, so Dy is always zeroed and Py becomes 0,
					' leaving each band at its source rows.
					If m_Back_No = 1 Then
						ch_Back1_0_0_O_B00_Dy(c) = 0
					End If
					
					' Same game-time window as MoveBack1_0_0_O_B03. Here Dx is negative and added,
					' so the layers move left.
					If m_GameTime >= 1 + 200 And m_GameTime <= 20000 Then
						ch_Back1_0_0_O_B00_Px(c) += ch_Back1_0_0_O_B00_Dx(c)
						ch_Back1_0_0_O_B00_Py(c) = ch_Back1_0_0_O_B00_Dy(c)
					End If
					
					' Same wrap as in MoveBack1_0_0_O_B03; when m_Haikei_No is 4, layer 5 can be
					' wrapped by both routines.
					If ch_Back1_0_0_O_B00_Px(c) <= -B1280 Then
						ch_Back1_0_0_O_B00_Px(c) = 0
					End If
					
				Next 
				
			End If
		End If
	End Sub
	
End Class
