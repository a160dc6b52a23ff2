' Draws two overlays onto a bitmap supplied by the caller. One is a ranking table of thirty score
' lines that slides in from the right. The other is a staff-roll strip of thirteen copies of one
' image, stacked 160 pixels apart. Both overlays take every position from Form1 fields
' (m_GameTime, m_Score, ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py) and from their arguments, and they
' keep no state of their own between calls. The table gates itself on m_Back_No and a time window,
' while the staff roll draws only when m_Kz_Staff_Roll_On is 1. Each call paints one frame, so the
' caller animates an overlay by changing those fields between calls.
Option Strict On
Option Explicit On

Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "フィールド"

    '全ての描画物を描く予定のキャンバス

#End Region

#Region "描画関係"

    ''' <summary>
    ''' Draws the sliding score table into the bitmap passed in, which hides the CanvasWork field
    ''' inside this method. Nothing is drawn unless m_Back_No is 1 to 7 and m_GameTime lies in
    ''' StartTime..EndTime, both ends included. Every element shares the left edge 1389 - 6 *
    ''' (m_GameTime - StartTime), so the table moves left 6 pixels per tick: at StartTime the edge is at
    ''' 1389, and 100 ticks later it is at 789.
    ''' </summary>
    Private Sub DisplayScoreRanking1_1_1(ByVal CanvasWork As Bitmap, ByVal StartTime As Integer, ByVal EndTime As Integer,
            ByVal Color_Y As Color)
        ' The thirty points are created before the visibility checks. Each one is overwritten just
        ' before its DrawString call, so the starting value of (0,0) is never used for drawing.
        Dim drawPoint1 As New Point()
        Dim drawPoint2 As New Point()
        Dim drawPoint3 As New Point()
        Dim drawPoint4 As New Point()
        Dim drawPoint5 As New Point()
        Dim drawPoint6 As New Point()
        Dim drawPoint7 As New Point()
        Dim drawPoint8 As New Point()
        Dim drawPoint9 As New Point()
        Dim drawPoint10 As New Point()
        Dim drawPoint11 As New Point()
        Dim drawPoint12 As New Point()
        Dim drawPoint13 As New Point()
        Dim drawPoint14 As New Point()
        Dim drawPoint15 As New Point()
        Dim drawPoint16 As New Point()
        Dim drawPoint17 As New Point()
        Dim drawPoint18 As New Point()
        Dim drawPoint19 As New Point()
        Dim drawPoint20 As New Point()
        Dim drawPoint21 As New Point()
        Dim drawPoint22 As New Point()
        Dim drawPoint23 As New Point()
        Dim drawPoint24 As New Point()
        Dim drawPoint25 As New Point()
        Dim drawPoint26 As New Point()
        Dim drawPoint27 As New Point()
        Dim drawPoint28 As New Point()
        Dim drawPoint29 As New Point()
        Dim drawPoint30 As New Point()
        ' Both range tests use And, so both sides are always evaluated. The bounds are inclusive:
        ' 1 and 7 pass, while 0 and 8 skip the whole table.
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            ' At EndTime the left edge is 1389 - 6 * (EndTime - StartTime). One tick later nothing
            ' is drawn, so the table vanishes at once instead of sliding off. For example, with
            ' StartTime 1000 and EndTime 1100 the table shows for 101 ticks.
            If m_GameTime >= StartTime And m_GameTime <= EndTime Then
                ' The Using block disposes the Graphics at End Using. That comes after the banner,
                ' the cells, the text and the optional panel, so every draw in this method shares
                ' one Graphics object.
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                ' The header banner is 500 by 50 at the left edge plus 300 and y 60. It spans
                ' edge+300 to edge+800, which is the row just above the first cell row at y 110.
                gCanvas.DrawImage(PicScoreBana0_0.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 300, 60), New Size(500, 50)),
                    New Rectangle(New Point(0, 0), New Size(500, 50)), GraphicsUnit.Pixel)
                ' This is the first column of ten 300x50 cells at y 110, 160, ... 560. The
                ' 50-pixel step equals the cell height, so the cells touch and the column ends at
                ' y 610. The source rectangle matches the destination size, so the top-left 300x50
                ' of the image is copied unscaled.
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime), 110), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime), 160), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime), 210), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime), 260), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime), 310), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime), 360), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime), 410), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime), 460), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime), 510), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime), 560), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                ' The second column repeats the same ten cells 400 pixels to the right, which
                ' leaves a 100-pixel gap after the first column's 300-pixel width.
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 400, 110), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 400, 160), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 400, 210), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 400, 260), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 400, 310), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 400, 360), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 400, 410), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 400, 460), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 400, 510), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 400, 560), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                ' The third column sits at edge+800, so the three columns together run from the
                ' edge to edge+1100.
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 800, 110), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 800, 160), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 800, 210), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 800, 260), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 800, 310), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 800, 360), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 800, 410), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 800, 460), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 800, 510), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                gCanvas.DrawImage(PicScoreBana0_1.Image,
                    New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 800, 560), New Size(300, 50)),
                    New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)

                ' One font and one brush serve all thirty strings, and both are released after the
                ' last DrawString. Color_Y is the only colour input.
                Dim drawFont As New Font("Geneva", 10, FontStyle.Bold)
                Dim drawBrush3 As New SolidBrush(Color_Y)
                ' Each string starts 61 pixels in from its cell's left side and 19 below the
                ' cell's top (129 = 110 + 19). Row n shows m_Score - 500 * (n - 1). With m_Score =
                ' 12000, Sc-No-01 reads " 12000", Sc-No-25 reads " 0" and Sc-No-30 reads "-2500".
                ' Str puts a leading space before non-negative values and a minus sign before
                ' negative ones.
                drawPoint1 = New Point(1389 - 6 * (m_GameTime - StartTime) + 61, 129)
                gCanvas.DrawString("Sc-No-01 : " + Str(m_Score), drawFont, drawBrush3, drawPoint1)
                ' Unlike the other rows, which use literal Y values, this row reads its Y from
                ' ch_Teki1_1_V9_Val0_0_0_MAX. Changing that field moves Sc-No-02, Sc-No-12 and
                ' Sc-No-22 together.
                drawPoint2 = New Point(1389 - 6 * (m_GameTime - StartTime) + 61, ch_Teki1_1_V9_Val0_0_0_MAX)
                gCanvas.DrawString("Sc-No-02 : " + Str(m_Score - 500), drawFont, drawBrush3, drawPoint2)
                drawPoint3 = New Point(1389 - 6 * (m_GameTime - StartTime) + 61, 229)
                gCanvas.DrawString("Sc-No-03 : " + Str(m_Score - 1000), drawFont, drawBrush3, drawPoint3)
                drawPoint4 = New Point(1389 - 6 * (m_GameTime - StartTime) + 61, 279)
                gCanvas.DrawString("Sc-No-04 : " + Str(m_Score - 1500), drawFont, drawBrush3, drawPoint4)
                drawPoint5 = New Point(1389 - 6 * (m_GameTime - StartTime) + 61, 329)
                gCanvas.DrawString("Sc-No-05 : " + Str(m_Score - 2000), drawFont, drawBrush3, drawPoint5)
                drawPoint6 = New Point(1389 - 6 * (m_GameTime - StartTime) + 61, 379)
                gCanvas.DrawString("Sc-No-06 : " + Str(m_Score - 2500), drawFont, drawBrush3, drawPoint6)
                drawPoint7 = New Point(1389 - 6 * (m_GameTime - StartTime) + 61, 429)
                gCanvas.DrawString("Sc-No-07 : " + Str(m_Score - 3000), drawFont, drawBrush3, drawPoint7)
                drawPoint8 = New Point(1389 - 6 * (m_GameTime - StartTime) + 61, 479)
                gCanvas.DrawString("Sc-No-08 : " + Str(m_Score - 3500), drawFont, drawBrush3, drawPoint8)
                drawPoint9 = New Point(1389 - 6 * (m_GameTime - StartTime) + 61, 529)
                gCanvas.DrawString("Sc-No-09 : " + Str(m_Score - 4000), drawFont, drawBrush3, drawPoint9)
                drawPoint10 = New Point(1389 - 6 * (m_GameTime - StartTime) + 61, 579)
                gCanvas.DrawString("Sc-No-10 : " + Str(m_Score - 4500), drawFont, drawBrush3, drawPoint10)
                ' The second column's text uses the same +61 inset plus the 400 column offset, and
                ' its scores continue from m_Score - 5000.
                drawPoint11 = New Point(1389 - 6 * (m_GameTime - StartTime) + 400 + 61, 129)
                gCanvas.DrawString("Sc-No-11 : " + Str(m_Score - 5000), drawFont, drawBrush3, drawPoint11)
                drawPoint12 = New Point(1389 - 6 * (m_GameTime - StartTime) + 400 + 61, ch_Teki1_1_V9_Val0_0_0_MAX)
                gCanvas.DrawString("Sc-No-12 : " + Str(m_Score - 5500), drawFont, drawBrush3, drawPoint12)
                drawPoint13 = New Point(1389 - 6 * (m_GameTime - StartTime) + 400 + 61, 229)
                gCanvas.DrawString("Sc-No-13 : " + Str(m_Score - 6000), drawFont, drawBrush3, drawPoint13)
                drawPoint14 = New Point(1389 - 6 * (m_GameTime - StartTime) + 400 + 61, 279)
                gCanvas.DrawString("Sc-No-14 : " + Str(m_Score - 6500), drawFont, drawBrush3, drawPoint14)
                drawPoint15 = New Point(1389 - 6 * (m_GameTime - StartTime) + 400 + 61, 329)
                gCanvas.DrawString("Sc-No-15 : " + Str(m_Score - 7000), drawFont, drawBrush3, drawPoint15)
                drawPoint16 = New Point(1389 - 6 * (m_GameTime - StartTime) + 400 + 61, 379)
                gCanvas.DrawString("Sc-No-16 : " + Str(m_Score - 7500), drawFont, drawBrush3, drawPoint16)
                drawPoint17 = New Point(1389 - 6 * (m_GameTime - StartTime) + 400 + 61, 429)
                gCanvas.DrawString("Sc-No-17 : " + Str(m_Score - 8000), drawFont, drawBrush3, drawPoint17)
                drawPoint18 = New Point(1389 - 6 * (m_GameTime - StartTime) + 400 + 61, 479)
                gCanvas.DrawString("Sc-No-18 : " + Str(m_Score - 8500), drawFont, drawBrush3, drawPoint18)
                drawPoint19 = New Point(1389 - 6 * (m_GameTime - StartTime) + 400 + 61, 529)
                gCanvas.DrawString("Sc-No-19 : " + Str(m_Score - 9000), drawFont, drawBrush3, drawPoint19)
                drawPoint20 = New Point(1389 - 6 * (m_GameTime - StartTime) + 400 + 61, 579)
                gCanvas.DrawString("Sc-No-20 : " + Str(m_Score - 9500), drawFont, drawBrush3, drawPoint20)
                ' The third column's text uses the 800 offset, and its scores run from m_Score -
                ' 10000 down to m_Score - 14500.
                drawPoint21 = New Point(1389 - 6 * (m_GameTime - StartTime) + 800 + 61, 129)
                gCanvas.DrawString("Sc-No-21 : " + Str(m_Score - 10000), drawFont, drawBrush3, drawPoint21)
                drawPoint22 = New Point(1389 - 6 * (m_GameTime - StartTime) + 800 + 61, ch_Teki1_1_V9_Val0_0_0_MAX)
                gCanvas.DrawString("Sc-No-22 : " + Str(m_Score - 10500), drawFont, drawBrush3, drawPoint22)
                drawPoint23 = New Point(1389 - 6 * (m_GameTime - StartTime) + 800 + 61, 229)
                gCanvas.DrawString("Sc-No-23 : " + Str(m_Score - 11000), drawFont, drawBrush3, drawPoint23)
                drawPoint24 = New Point(1389 - 6 * (m_GameTime - StartTime) + 800 + 61, 279)
                gCanvas.DrawString("Sc-No-24 : " + Str(m_Score - 11500), drawFont, drawBrush3, drawPoint24)
                drawPoint25 = New Point(1389 - 6 * (m_GameTime - StartTime) + 800 + 61, 329)
                gCanvas.DrawString("Sc-No-25 : " + Str(m_Score - 12000), drawFont, drawBrush3, drawPoint25)
                drawPoint26 = New Point(1389 - 6 * (m_GameTime - StartTime) + 800 + 61, 379)
                gCanvas.DrawString("Sc-No-26 : " + Str(m_Score - 12500), drawFont, drawBrush3, drawPoint26)
                drawPoint27 = New Point(1389 - 6 * (m_GameTime - StartTime) + 800 + 61, 429)
                gCanvas.DrawString("Sc-No-27 : " + Str(m_Score - 13000), drawFont, drawBrush3, drawPoint27)
                drawPoint28 = New Point(1389 - 6 * (m_GameTime - StartTime) + 800 + 61, 479)
                gCanvas.DrawString("Sc-No-28 : " + Str(m_Score - 13500), drawFont, drawBrush3, drawPoint28)
                drawPoint29 = New Point(1389 - 6 * (m_GameTime - StartTime) + 800 + 61, 529)
                gCanvas.DrawString("Sc-No-29 : " + Str(m_Score - 14000), drawFont, drawBrush3, drawPoint29)
                drawPoint30 = New Point(1389 - 6 * (m_GameTime - StartTime) + 800 + 61, 579)
                gCanvas.DrawString("Sc-No-30 : " + Str(m_Score - 14500), drawFont, drawBrush3, drawPoint30)
                ' The font and brush are disposed here, before the optional panel, because the
                ' panel draw needs neither of them.
                drawFont.Dispose() : drawBrush3.Dispose()
                ' A 270x600 panel is added only when m_Jiki_No is 1. It is placed at edge+1200 and
                ' y 60, which is 100 pixels right of the third column's end and covers y 60 to
                ' 660.
                If m_Jiki_No = 1 Then
                    gCanvas.DrawImage(PicLayerCg14_1.Image,
                        New Rectangle(New Point(1389 - 6 * (m_GameTime - StartTime) + 800 + 400, 60), New Size(270, 600)),
                        New Rectangle(New Point(0, 0), New Size(270, 600)), GraphicsUnit.Pixel)
                End If
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws thirteen copies of ImageCg1 in a vertical strip based on ch_StaffRoll1_1_Px and
    ''' ch_StaffRoll1_1_Py. Every copy starts at x = Px - 174, since -177 - 31 + 34 = -174. Each
    ''' copy's y is its row top plus -45, since -54 + 6 + 3 = -45.
    ''' </summary>
    Private Sub Draw_Kz_Stf1_0(ByVal CanvasWork As Bitmap, ByVal ImageCg1 As Image)
        Dim Loop1 As Integer
        ' When m_Kz_Staff_Roll_On is anything but 1, no Graphics is created and the bitmap is left
        ' unchanged.
        If m_Kz_Staff_Roll_On = 1 Then
            Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
            ' Row Loop1 has its top at Py + 160 * Loop1, so the strip covers 13 * 160 = 2080
            ' pixels below Py. As Py changes, different rows pass through the band tested below.
            For Loop1 = 0 To 12
                ' This test is the same as requiring the row top Py + 160 * Loop1 to lie in
                ' 160..320, both ends included. With Py = -100, only Loop1 = 2 qualifies, at a top
                ' of 220. With Py = 0, both Loop1 = 1 (top 160) and Loop1 = 2 (top 320) qualify,
                ' because the ends are inclusive.
                If ch_StaffRoll1_1_Py >= 160 - 160 * Loop1 And ch_StaffRoll1_1_Py <= 320 - 160 * Loop1 Then
                    ' Each Rnd.Next(20) - Rnd.Next(20) gives an offset from -19 to 19, drawn fresh
                    ' on each axis and on every call. The row inside the band therefore shakes
                    ' from frame to frame, and it is scaled to 360x120.
                    gCanvas.DrawImage(ImageCg1, ch_StaffRoll1_1_Px - 177 - 31 +
                             34 + Rnd.Next(20) -
                             Rnd.Next(20), ch_StaffRoll1_1_Py + 160 * Loop1 +
                             -54 + 6 + 3 + Rnd.Next(20) -
                             Rnd.Next(20), 360, 120)
                Else
                    ' Rows outside the band are drawn steadily at the same base point but scaled
                    ' to 422x114. The shaking row therefore differs from its neighbours in size as
                    ' well as in position.
                    gCanvas.DrawImage(ImageCg1, ch_StaffRoll1_1_Px - 177 - 31 +
                             34, ch_StaffRoll1_1_Py + 160 * Loop1 +
                             -54 + 6 + 3, 422, 114)
                End If
            Next

            End Using
        End If
    End Sub

    ''' <summary>
    ''' Uses the same band test and the same thirteen 160-pixel rows as Draw_Kz_Stf1_0. The
    ''' differences are that x starts at Px - 177 and y at the row top plus -48, and both branches
    ''' draw at 360x120. Here only the band row's position changes, not its size.
    ''' </summary>
    Private Sub Draw_Kz_Stf2_0(ByVal CanvasWork As Bitmap, ByVal ImageCg1 As Image)
        Dim Loop1 As Integer
        If m_Kz_Staff_Roll_On = 1 Then
            ' Loop1 runs from 0 to 12, giving thirteen rows, the same count as in Draw_Kz_Stf1_0.
            ' Any change to the row count or spacing has to be matched there to keep the two
            ' strips aligned.
            For Loop1 = 0 To 12
                ' Same inclusive band as in Draw_Kz_Stf1_0: a row shakes while its top, Py + 160 *
                ' Loop1, lies in 160..320.
                If ch_StaffRoll1_1_Py >= 160 - 160 * Loop1 And ch_StaffRoll1_1_Py <= 320 - 160 * Loop1 Then
                    ' Each draw calls Graphics.FromImage on CanvasWork to get its own Graphics,
                    ' rather than sharing one Using block as Draw_Kz_Stf1_0 does. The jitter range
                    ' per axis is again -19 to 19.
                    Graphics.FromImage(CanvasWork).DrawImage(ImageCg1, ch_StaffRoll1_1_Px - 177 +
                             Rnd.Next(20) -
                             Rnd.Next(20), ch_StaffRoll1_1_Py + 160 * Loop1 + -54 +
                             6 + Rnd.Next(20) -
                             Rnd.Next(20), 360, 120)
                Else
                    ' This steady copy has the same base point and size as the shaking one, so
                    ' when a row leaves the band it settles exactly where its jitter was centred.
                    Graphics.FromImage(CanvasWork).DrawImage(ImageCg1, ch_StaffRoll1_1_Px -
                             177, ch_StaffRoll1_1_Py + 160 * Loop1 + -54 +
                             6, 360, 120)
                End If
            Next
        End If
    End Sub

#End Region

End Class
