' Draws the timed end-of-game presentation onto the shared CanvasWork bitmap: a scrolling, shaking
' staff roll, cut-scene picture pairs, zooming title cards and a game-over animation. Each routine
' is called once per drawn frame and decides what to draw from m_GameTime, or from
' ch_GameOver_Scnt for game over, plus shared flags such as m_Back_No and m_Jiki_No. Title cards
' and cut scenes all use 200-step windows that start one step after a base offset (Suu200), so the
' callers chain them by passing consecutive bases. The staff roll's text and images share one
' scroll position, ch_StaffRoll1_1_Py, which DrawStaffRoll1_1_1 resets and then lowers by one
' pixel per call.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Draws 13 copies of ImageCg1, one per credit line, stacked 160 pixels apart below the scroll
    ''' position and shifted 185 left and 48 up, so each sits behind one line of
    ''' Draw_Ptn_StaffRoll1_1_1. Nothing is drawn unless m_Kz_Staff_Roll_On is 1.
    ''' </summary>
    Private Sub Draw_Kz_Stf3_0(CanvasWork As System.Drawing.Bitmap, ImageCg1 As Image)
        If m_Kz_Staff_Roll_On = 1 Then
            Dim N = 0
            Do While N <= 12
                ' The test is the same as asking whether this copy's row, Py + 160*N, lies between
                ' 160 and 320. For example, with Py = 100, only N = 1 (row 260) shakes. At a
                ' shared edge such as Py = 0, both N = 1 and N = 2 pass and shake together.
                If ch_StaffRoll1_1_Py >= 160 - 160 * N And ch_StaffRoll1_1_Py <= 320 - 160 * N Then
                    ' The shaking copy moves by the difference of two Rnd.Next(20) draws on each
                    ' axis, so it lands somewhere new on every call.
                    Graphics.FromImage(CanvasWork).DrawImage(ImageCg1, ch_StaffRoll1_1_Px - 177 - 8 + Rnd.Next(20) - Rnd.Next(20), ch_StaffRoll1_1_Py + 160 * N + (-54 + 6) + Rnd.Next(20) - Rnd.Next(20), 360, 120)
                Else
                    Graphics.FromImage(CanvasWork).DrawImage(ImageCg1, ch_StaffRoll1_1_Px - 177 - 8, ch_StaffRoll1_1_Py + 160 * N + (-54 + 6), 360, 120)
                End If
                N = N + 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Draws 13 credit lines at Py, Py + 160, … Py + 1920, all at x = ch_StaffRoll1_1_Px. Each If
    ''' block tests a 160-wide band of Py that holds exactly when that line's row lies between 160
    ''' and 320. Only then is the line drawn with a jitter of Rnd.Next(10) minus Rnd.Next(10) per
    ''' axis, so text shakes only while it passes that strip of the screen.
    ''' </summary>
    Private Sub Draw_Ptn_StaffRoll1_1_1(CanvasWork As System.Drawing.Bitmap, ByVal YMC_Color As Color)
        Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
        ' Create font and brush.
        Dim drawFont As New Font("Geneva", 11, FontStyle.Bold)
        Dim drawFont2 As New Font("Geneva", 12, FontStyle.Bold)
        Dim drawBrush As New SolidBrush(YMC_Color)

        ' First line, offset 0: it shakes for Py from 160 to 320. Because the bands share their
        ' end values, two adjacent lines shake together whenever Py is an exact multiple of 160.
        If ch_StaffRoll1_1_Py >= 160 And ch_StaffRoll1_1_Py <= 320 Then
            ' Create point for upper-left corner of drawing.
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + Rnd.Next(10) - Rnd.Next(10))
            ' Draw string to screen.
            gCanvas.DrawString("STAFF ROLL", drawFont, drawBrush, drawPoint)
        Else
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py)
            ' Draw string to screen.
            gCanvas.DrawString("STAFF ROLL", drawFont, drawBrush, drawPoint)
        End If

        ' Each later block adds 160 to the row offset and subtracts 160 from both band limits. A
        ' new entry must follow that step to stay in sequence with the backing images of
        ' Draw_Kz_Stf3_0.
        If ch_StaffRoll1_1_Py >= 0 And ch_StaffRoll1_1_Py <= 160 Then
            ' Create point for upper-left corner of drawing.
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 160 + Rnd.Next(10) - Rnd.Next(10))
            ' Draw string to screen.
            gCanvas.DrawString("Programing   J. Sample", drawFont, drawBrush, drawPoint)
        Else
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 160)
            ' Draw string to screen.
            gCanvas.DrawString("Programing   J. Sample", drawFont, drawBrush, drawPoint)
        End If

        If ch_StaffRoll1_1_Py >= -160 And ch_StaffRoll1_1_Py <= 0 Then
            ' Create point for upper-left corner of drawing.
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 320 + Rnd.Next(10) - Rnd.Next(10))
            ' Draw string to screen.
            gCanvas.DrawString("CG   Jun Sample", drawFont, drawBrush, drawPoint)
        Else
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 320)
            ' Draw string to screen.
            gCanvas.DrawString("CG   Jun Sample", drawFont, drawBrush, drawPoint)
        End If

        If ch_StaffRoll1_1_Py >= -320 And ch_StaffRoll1_1_Py <= -160 Then
            ' Create point for upper-left corner of drawing.
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 480 + Rnd.Next(10) - Rnd.Next(10))
            ' Draw string to screen.
            gCanvas.DrawString("BGM  Mika Tone", drawFont, drawBrush, drawPoint)
        Else
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 480)
            ' Draw string to screen.
            gCanvas.DrawString("BGM  Mika Tone", drawFont, drawBrush, drawPoint)
        End If

        If ch_StaffRoll1_1_Py >= -480 And ch_StaffRoll1_1_Py <= -320 Then
            ' Create point for upper-left corner of drawing.
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 640 + Rnd.Next(10) - Rnd.Next(10))
            ' Draw string to screen.
            gCanvas.DrawString("Produce  Ken Beam", drawFont, drawBrush, drawPoint)
        Else
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 640)
            ' Draw string to screen.
            gCanvas.DrawString("Produce  Ken Beam", drawFont, drawBrush, drawPoint)
        End If


        If ch_StaffRoll1_1_Py >= -640 And ch_StaffRoll1_1_Py <= -480 Then
            ' Create point for upper-left corner of drawing.
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 800 + Rnd.Next(10) - Rnd.Next(10))
            ' Draw string to screen.
            gCanvas.DrawString("Text  Tomo", drawFont, drawBrush, drawPoint)
        Else
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 800)
            ' Draw string to screen.
            gCanvas.DrawString("Text  Tomo", drawFont, drawBrush, drawPoint)
        End If


        If ch_StaffRoll1_1_Py >= -800 And ch_StaffRoll1_1_Py <= -640 Then
            ' Create point for upper-left corner of drawing.
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 960 + Rnd.Next(10) - Rnd.Next(10))
            ' Draw string to screen.
            gCanvas.DrawString("Test Play   Sora Wing", drawFont, drawBrush, drawPoint)
        Else
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 960)
            ' Draw string to screen.
            gCanvas.DrawString("Test Play   Sora Wing", drawFont, drawBrush, drawPoint)
        End If

        If ch_StaffRoll1_1_Py >= -960 And ch_StaffRoll1_1_Py <= -800 Then
            ' Create point for upper-left corner of drawing.
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1120 + Rnd.Next(10) - Rnd.Next(10))
            ' Draw string to screen.
            gCanvas.DrawString("Hp  FENNEFEN GAME WORLD", drawFont, drawBrush, drawPoint)
        Else
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1120)
            ' Draw string to screen.
            gCanvas.DrawString("Hp  FENNEFEN GAME WORLD", drawFont, drawBrush, drawPoint)
        End If

        If ch_StaffRoll1_1_Py >= -1120 And ch_StaffRoll1_1_Py <= -960 Then
            ' Create point for upper-left corner of drawing.
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1280 + Rnd.Next(10) - Rnd.Next(10))
            ' Draw string to screen.
            gCanvas.DrawString("Hp  FENNEFEN STG COM", drawFont, drawBrush, drawPoint)
        Else
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1280)
            ' Draw string to screen.
            gCanvas.DrawString("Hp  FENNEFEN STG COM", drawFont, drawBrush, drawPoint)
        End If

        If ch_StaffRoll1_1_Py >= -1280 And ch_StaffRoll1_1_Py <= -1120 Then
            ' Create point for upper-left corner of drawing.
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1440 + Rnd.Next(10) - Rnd.Next(10))
            ' Draw string to screen.
            gCanvas.DrawString("Hp  ONLINE SORA WING RHYTHM", drawFont, drawBrush, drawPoint)
        Else
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1440)
            ' Draw string to screen.
            gCanvas.DrawString("Hp  ONLINE SORA WING RHYTHM", drawFont, drawBrush, drawPoint)
        End If

        If ch_StaffRoll1_1_Py >= -1440 And ch_StaffRoll1_1_Py <= -1280 Then
            ' Create point for upper-left corner of drawing.
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1600 + Rnd.Next(10) - Rnd.Next(10))
            ' Draw string to screen.
            gCanvas.DrawString("Blog  FENNEFEN BLOG", drawFont, drawBrush, drawPoint)
        Else
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1600)
            ' Draw string to screen.
            gCanvas.DrawString("Blog  FENNEFEN BLOG", drawFont, drawBrush, drawPoint)
        End If

        If ch_StaffRoll1_1_Py >= -1600 And ch_StaffRoll1_1_Py <= -1440 Then
            ' Create point for upper-left corner of drawing.
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1760 + Rnd.Next(10) - Rnd.Next(10))
            ' Draw string to screen.
            gCanvas.DrawString("Ci-en  FENNEFEN", drawFont, drawBrush, drawPoint)
        Else
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1760)
            ' Draw string to screen.
            gCanvas.DrawString("Ci-en  FENNEFEN", drawFont, drawBrush, drawPoint)
        End If


        ' Last entry, at Py + 1920. Because DrawStaffRoll1_1_1 draws Py = 11820 - m_GameTime, this
        ' line shakes for m_GameTime 13420 through 13580.
        If ch_StaffRoll1_1_Py >= -1760 And ch_StaffRoll1_1_Py <= -1600 Then
            ' Create point for upper-left corner of drawing.
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1920 + Rnd.Next(10) - Rnd.Next(10))
            ' Draw string to screen.
            gCanvas.DrawString("(c)2025  FENNEFEN", drawFont, drawBrush, drawPoint)
        Else
            Dim drawPoint As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1920)
            ' Draw string to screen.
            gCanvas.DrawString("(c)2025  FENNEFEN", drawFont, drawBrush, drawPoint)
        End If
        ' The fonts and brush are released here, inside the Using block, before the Graphics
        ' object itself is released.
        drawFont.Dispose() : drawFont2.Dispose() : drawBrush.Dispose()

        End Using
    End Sub


    ''' <summary>
    ''' Sets up and advances the staff roll, then shows three closing title cards. All of it happens
    ''' only on background 1.
    ''' </summary>
    Private Sub DrawStaffRoll1_1_1(CanvasWork As System.Drawing.Bitmap)
        If m_Back_No = 1 Then
            ' The reset runs one step before the scroll window opens, so the first scrolling call
            ' at 11000 draws the roll at Py = 820.
            If m_GameTime = 10999 Then
                ch_StaffRoll1_1_Px = 390
                ch_StaffRoll1_1_Py = 820
                ch_StaffRoll1_1_Dx = 0
                ch_StaffRoll1_1_Dy = 0
            End If
            ' Over the 4001 steps from 11000 to 15000, Py falls by one per call, from 820 to
            ' -3181. The decrement runs even when m_Jiki_No is not 1, so the scroll position keeps
            ' the same timing whether or not anything is drawn.
            If m_GameTime >= 11000 And m_GameTime <= 15000 Then
                If m_Jiki_No = 1 Then
                    ' The backing images are drawn before the text so the credit lines appear on
                    ' top of them.
                    Draw_Kz_Stf1_0(CanvasWork, PicKz_Stf_1_0.Image)
                    Draw_Ptn_StaffRoll1_1_1(CanvasWork, Color.Yellow)
                End If
                ch_StaffRoll1_1_Px = ch_StaffRoll1_1_Px + 0
                ch_StaffRoll1_1_Py = ch_StaffRoll1_1_Py - 1
            End If
            ' Each card's base offset is one less than its window start, so Draw_2DTextCg1_1_1
            ' runs its full 200-step zoom, hold and shrink inside these windows, for example 17591
            ' to 17790 for base 17590.
            If m_GameTime >= 17591 And m_GameTime <= 17790 Then
                Draw_2DTextCg1_1_1(CanvasWork, PicTx1_CGOA00.Image, 17590)
            End If

            If m_GameTime >= 17801 And m_GameTime <= 18000 Then
                Draw_2DTextCg1_1_1(CanvasWork, PicTx1_CGCA00.Image, 17800)
            End If
            If m_GameTime >= 18311 And m_GameTime <= 18510 Then
                Draw_2DTextCg1_1_1(CanvasWork, PicTx1_GoodLuck00.Image, 18310)
            End If
        End If

    End Sub

    Private Sub Draw_Score_Ranking(CanvasWork As System.Drawing.Bitmap)

        ' Only m_Jiki_No = 1 has a ranking display; any other value draws nothing.
        If m_Jiki_No = 1 Then
            DisplayScoreRanking1_1_1(CanvasWork, 8500, 9000, Color.Yellow)
        End If

    End Sub

    ''' <summary>
    ''' Animates the game-over picture around the screen centre (640, 360) from ch_GameOver_Scnt,
    ''' and draws nothing outside counts 41 to 180.
    ''' </summary>
    Private Sub DisplayGameOverCG_Ptn1_1_1(CanvasWork As System.Drawing.Bitmap, Img As Image)
        Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
        If ch_GameOver_Scnt >= 41 And ch_GameOver_Scnt <= 70 Then
            ' Grows from zero size at count 41. At count 70 the offset is 29, giving about 386 by
            ' 191 pixels at x ≈ 447, close to the 400 by 200 hold size.
            gCanvas.DrawImage(Img, 640 - 6.65F * (ch_GameOver_Scnt - 41), 360 - 3.3F * (ch_GameOver_Scnt - 41), 13.3F * (ch_GameOver_Scnt - 41), 6.6F * (ch_GameOver_Scnt - 41))
        End If
        If ch_GameOver_Scnt >= 71 And ch_GameOver_Scnt <= 150 Then
            ' Holds a 400 by 200 rectangle centred on (640, 360) for 80 counts.
            gCanvas.DrawImage(Img, 440, 260, 400, 200)
        End If
        If ch_GameOver_Scnt >= 151 And ch_GameOver_Scnt <= 180 Then
            ' Mirrors the growth: it shrinks from the hold size toward the centre. At count 180 it
            ' is about 14 by 9 pixels.
            gCanvas.DrawImage(Img, 440 + 6.65F * (ch_GameOver_Scnt - 151), 260 + 3.3F * (ch_GameOver_Scnt - 151), 400 - 13.3F * (ch_GameOver_Scnt - 151), 200 - 6.6F * (ch_GameOver_Scnt - 151))
        End If

        End Using
    End Sub



    ''' <summary>
    ''' Runs while ch_Jiki1_1_Active is 2 or more. Each call advances ch_GameOver_Scnt, which drives
    ''' the whole sequence: shaking text for counts 1 to 40, then the picture animation for counts
    ''' 41 to 180.
    ''' </summary>
    Private Sub DisplayGameOver1_1_1(CanvasWork As System.Drawing.Bitmap)
        If ch_Jiki1_1_Active >= 2 Then
            ch_GameOver_Scnt = ch_GameOver_Scnt + 1
            If ch_GameOver_Scnt >= 1 And ch_GameOver_Scnt <= 40 Then
                Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
                Dim drawFont As New Font("Geneva", 32, FontStyle.Bold)
                Dim drawBrush As New SolidBrush(Color.Yellow)
                ' The text shakes around (530, 300) by the difference of two Rnd.Next(10) draws
                ' per axis.
                Dim drawPoint As New Point(530 + Rnd.Next(10) - Rnd.Next(10), 300 + Rnd.Next(10) - Rnd.Next(10))
                gCanvas.DrawString("GAME OVER", drawFont, drawBrush, drawPoint)
                drawFont.Dispose() : drawBrush.Dispose()
                End Using
            End If
            If m_Jiki_No = 1 Then
                DisplayGameOverCG_Ptn1_1_1(CanvasWork, PicTx1_GameOver00.Image)
            End If

            ' After the picture finishes, this sets ch_Jiki1_1_Active back to 1, which stops
            ' further calls from entering the block, and sets m_Jiki_Suu to 10. The counter is
            ' left at 183, past every drawing window.
            If ch_GameOver_Scnt >= 181 Then
                ch_GameOver_Scnt = 183
                ch_Jiki1_1_Active = 1
                m_Jiki_Suu = 10
            End If
        End If


    End Sub


    ''' <summary>
    ''' Plays one 200-step cut scene starting after Suu200. ImageCg1 spins in, holds, then slides
    ''' off in the direction chosen by M_St, uncovering ImageCg2. ImageCg2 then spins and shrinks
    ''' away. Writing r for m_GameTime - Suu200, the steps are as marked below.
    ''' </summary>
    Private Sub DisplayCdCg1_1_1(CanvasWork As System.Drawing.Bitmap, ImageCg1 As Image, ImageCg2 As Image, Suu200 As Integer, M_St As Integer)
        Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)

        ' ImageCg2 sits at full 600 by 600 size for r = 37 to 164. It is drawn first, so ImageCg1,
        ' drawn later in the same call, covers it until ImageCg1 slides away.
        If m_GameTime >= (1 + Suu200 + 36) And m_GameTime <= (1 + Suu200 + 163) Then
            gCanvas.DrawImage(ImageCg2, 340, 60, 600, 600)
        End If

        ' From r = 164 to 200, ImageCg2 turns 10 degrees further counter-clockwise each step,
        ' while its square shrinks by 16.6 pixels per step toward the centre.
        If m_GameTime >= (100 + Suu200 + 64) And m_GameTime <= (Suu200 + 200) Then
            Dim canvas As Graphics
            Dim mat As New System.Drawing.Drawing2D.Matrix()
            mat.RotateAt(-10 * (m_GameTime - (1 + Suu200 + 163)), New Point(640, 360))

            canvas = Graphics.FromImage(CanvasWork)
            ' The rotation belongs to this Graphics object only. Every other draw here goes
            ' through gCanvas, so it is not rotated.
            canvas.Transform = mat
            canvas.DrawImage(ImageCg2, 340 + 8.3F * (m_GameTime - (1 + Suu200 + 163)), 60 + 8.3F * (m_GameTime - (1 + Suu200 + 163)), 600 - 16.6F * (m_GameTime - (1 + Suu200 + 163)), 600 - 16.6F * (m_GameTime - (1 + Suu200 + 163)))
            canvas.Dispose() : mat.Dispose()
        End If

        ' From r = 1 to 36, ImageCg1 rotates 10 degrees per step about (640, 360) while growing
        ' from the centre. At r = 36 it is about 581 pixels square and has turned 350 degrees,
        ' just short of the full-size upright hold that follows.
        If m_GameTime >= (1 + Suu200) And m_GameTime <= (Suu200 + 36) Then
            Dim canvas As Graphics
            Dim mat As New System.Drawing.Drawing2D.Matrix()
            mat.RotateAt(10 * (m_GameTime - (1 + Suu200)), New Point(640, 360))
            canvas = Graphics.FromImage(CanvasWork)
            canvas.Transform = mat
            canvas.DrawImage(ImageCg1, 640 - 8.3F * (m_GameTime - (1 + Suu200)), 360 - 8.3F * (m_GameTime - (1 + Suu200)), 16.6F * (m_GameTime - (1 + Suu200)), 16.6F * (m_GameTime - (1 + Suu200)))
            canvas.Dispose() : mat.Dispose()
        End If

        If m_GameTime >= (1 + Suu200 + 36) And m_GameTime <= (Suu200 + 50) Then
            gCanvas.DrawImage(ImageCg1, 340, 60, 600, 600)
        End If

        ' From r = 51 to 70, ImageCg1 leaves in one direction: M_St 0 moves left and 2 moves right
        ' at 70 pixels per step, 1 moves up and 3 moves down at 50 per step. By r = 70 a left exit
        ' has moved 1330 pixels, to x = -990. Any other M_St draws nothing here, so only ImageCg2
        ' shows.
        If m_GameTime >= (1 + Suu200 + 50) And m_GameTime <= (Suu200 + 70) Then
            If M_St = 0 Then
                gCanvas.DrawImage(ImageCg1, 340 - 70 * (m_GameTime - (1 + Suu200 + 50)), 60, 600, 600)
            End If
            If M_St = 1 Then
                gCanvas.DrawImage(ImageCg1, 340, 60 - 50 * (m_GameTime - (1 + Suu200 + 50)), 600, 600)
            End If
            If M_St = 2 Then
                gCanvas.DrawImage(ImageCg1, 340 + 70 * (m_GameTime - (1 + Suu200 + 50)), 60, 600, 600)
            End If
            If M_St = 3 Then
                gCanvas.DrawImage(ImageCg1, 340, 60 + 50 * (m_GameTime - (1 + Suu200 + 50)), 600, 600)
            End If
        End If

        End Using
    End Sub

    ''' <summary>
    ''' Runs the cut-scene sequence on background 1 as consecutive 200-step slots from 9001 to
    ''' 11000: an opening card, eight picture pairs, then an end card. The last slot ends at 11000,
    ''' the step where the staff roll starts scrolling.
    ''' </summary>
    Private Sub DisplayText_CdCg01(CanvasWork As System.Drawing.Bitmap)

        If m_Back_No = 1 Then


            If m_GameTime >= 9001 And m_GameTime <= 9200 Then
                Draw_2DTextCg1_1_1(CanvasWork, PicTx1_CdCg00.Image, 9000)
            End If

            ' Each slot passes its own start minus one as the base. The two images and the exit
            ' direction (0 to 3) are chosen per slot.
            If m_GameTime >= 9201 And m_GameTime <= 9400 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg00.Image, PicCdCg03.Image, 9200, 0)
            End If

            If m_GameTime >= 9401 And m_GameTime <= 9600 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg02.Image, PicCdCg01.Image, 9400, 1)
            End If


            If m_GameTime >= 9601 And m_GameTime <= 9800 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg04.Image, PicCdCg07.Image, 9600, 2)
            End If

            If m_GameTime >= 9801 And m_GameTime <= 10000 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg06.Image, PicCdCg05.Image, 9800, 3)
            End If

            If m_GameTime >= 10001 And m_GameTime <= 10200 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg08.Image, PicCdCg11.Image, 10000, 0)
            End If


            If m_GameTime >= 10201 And m_GameTime <= 10400 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg10.Image, PicCdCg09.Image, 10200, 1)
            End If

            If m_GameTime >= 10401 And m_GameTime <= 10600 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg12.Image, PicCdCg15.Image, 10400, 0)
            End If

            If m_GameTime >= 10601 And m_GameTime <= 10800 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg14.Image, PicCdCg13.Image, 10600, 1)
            End If

            If m_GameTime >= 10801 And m_GameTime <= 11000 Then
                Draw_2DTextCg1_1_1(CanvasWork, PicTx1_EndCd00.Image, 10800)
            End If


        End If

    End Sub

    ''' <summary>
    ''' Uses the same zoom-in, hold and zoom-out timing as Draw_2DTextCg1_1_1, but rotates by 0
    ''' degrees, so the card scales without spinning.
    ''' </summary>
    Private Sub Draw_2DTextCg1_1_0(CanvasWork As System.Drawing.Bitmap, ImageCg As Image, ByVal Suu200 As Integer)


        If m_GameTime >= (1 + Suu200) And m_GameTime <= (1 + Suu200 + 35) Then
            Dim canvas As Graphics
            Dim mat As New System.Drawing.Drawing2D.Matrix()
            mat.RotateAt(0, New Point(640, 360))
            canvas = Graphics.FromImage(CanvasWork)
            canvas.Transform = mat
            canvas.DrawImage(ImageCg, 640 - 5.55F * (m_GameTime - (1 + Suu200)), 360 - 2.75F * (m_GameTime - (1 + Suu200)), 11.1F * (m_GameTime - (1 + Suu200)), 5.5F * (m_GameTime - (1 + Suu200)))
        End If

        If m_GameTime >= (37 + Suu200) And m_GameTime <= (163 + Suu200) Then
            ' The hold draws at 440, 260, size 400 by 200, which matches the size the zoom-in
            ' reaches at about r = 36.
            Graphics.FromImage(CanvasWork).DrawImage(ImageCg, 440, 260, 400, 200)
        End If

        If m_GameTime >= (164 + Suu200) And m_GameTime <= (200 + Suu200) Then
            Dim canvas As Graphics
            Dim mat As New System.Drawing.Drawing2D.Matrix()
            mat.RotateAt(0, New Point(640, 360))
            canvas = Graphics.FromImage(CanvasWork)
            canvas.Transform = mat
            canvas.DrawImage(ImageCg, 440 + 5.55F * (m_GameTime - (164 + Suu200)), 260 + 2.75F * (m_GameTime - (164 + Suu200)), 400 - 11.1F * (m_GameTime - (164 + Suu200)), 200 - 5.5F * (m_GameTime - (164 + Suu200)))

        End If

    End Sub


    ''' <summary>
    ''' Shows a title card over the 200 steps after Suu200, with r = m_GameTime - Suu200. It spins
    ''' in from the centre, holds for r = 37 to 163, then spins out. Outside that window it draws
    ''' nothing, so callers can invoke it on every frame without checking the time.
    ''' </summary>
    Private Sub Draw_2DTextCg1_1_1(CanvasWork As System.Drawing.Bitmap, ImageCg As Image, ByVal Suu200 As Integer)
        Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)


        If m_GameTime >= (1 + Suu200) And m_GameTime <= (Suu200 + 36) Then
            Dim canvas As Graphics

            Dim mat As New System.Drawing.Drawing2D.Matrix()
            ' Turns 10 degrees per step about (640, 360) while growing by 11.1 by 5.5 pixels per
            ' step. At r = 36 the card is about 389 by 193 pixels at x ≈ 446.
            mat.RotateAt(10 * (m_GameTime - (1 + Suu200)), New Point(640, 360))
            canvas = Graphics.FromImage(CanvasWork)
            canvas.Transform = mat
            canvas.DrawImage(ImageCg, 640 - 5.55F * (m_GameTime - (1 + Suu200)), 360 - 2.75F * (m_GameTime - (1 + Suu200)), 11.1F * (m_GameTime - (1 + Suu200)), 5.5F * (m_GameTime - (1 + Suu200)))
            canvas.Dispose() : mat.Dispose()
        End If

        If m_GameTime >= (37 + Suu200) And m_GameTime <= (163 + Suu200) Then
            gCanvas.DrawImage(ImageCg, 440, 260, 400, 200)
        End If

        If m_GameTime >= (164 + Suu200) And m_GameTime <= (200 + Suu200) Then
            Dim canvas As Graphics
            Dim mat As New System.Drawing.Drawing2D.Matrix()
            ' The offset here starts at 0 when r = 164, so the first shrinking frame matches the
            ' held card exactly in size, position and angle. By r = 200 it has shrunk to about 0.4
            ' by 2 pixels and turned back 360 degrees.
            mat.RotateAt(-10 * (m_GameTime - (164 + Suu200)), New Point(640, 360))
            canvas = Graphics.FromImage(CanvasWork)
            canvas.Transform = mat
            canvas.DrawImage(ImageCg, 440 + 5.55F * (m_GameTime - (164 + Suu200)), 260 + 2.75F * (m_GameTime - (164 + Suu200)), 400 - 11.1F * (m_GameTime - (164 + Suu200)), 200 - 5.5F * (m_GameTime - (164 + Suu200)))
            canvas.Dispose() : mat.Dispose()

        End If

        End Using
    End Sub

    Public Sub DisplayThankYou1_1_1(CanvasWork As System.Drawing.Bitmap)

        If m_Back_No = 1 Then

            ' No time check is needed here because Draw_2DTextCg1_1_1 draws only within 8001 to
            ' 8200. The same holds for the base values below: game clear covers 7791 to 7990,
            ' warning 5801 to 6000 and start 301 to 500.
            Draw_2DTextCg1_1_1(CanvasWork, PicTx1_ThankYou00.Image, 8000)

        End If

    End Sub

    Private Sub DisplayGameClear1_1_1(CanvasWork As System.Drawing.Bitmap)
        If m_Back_No = 1 Then

            Draw_2DTextCg1_1_1(CanvasWork, PicTx1_GameClear00.Image, 7790)

        End If
    End Sub

    Private Sub DisplayGameWarning1_1_1(CanvasWork As System.Drawing.Bitmap)


        If m_Back_No = 1 Then

            Draw_2DTextCg1_1_1(CanvasWork, PicTx1_GameWarning00.Image, 5800)

        End If
    End Sub

    Private Sub DisplayGameStart1_1_1(CanvasWork As System.Drawing.Bitmap)

        If m_Back_No = 1 Then

            Draw_2DTextCg1_1_1(CanvasWork, PicTx1_GameStart00.Image, 300)

        End If
    End Sub

End Class
