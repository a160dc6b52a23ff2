' Draws the in-game HUD, the intro title sequence and the lives and score readouts onto a
' caller-supplied bitmap, and runs the phase switch and background music that drive them. Every
' draw method opens its own Graphics on the passed bitmap and disposes it before returning. Shared
' form state ties everything together: m_Back_No selects title (0) or play (1), and m_GameTime is
' the tick counter each routine tests against fixed windows. Game_Loop0_0 flips between the phases
' and calls InitData1_1 on each switch, and DisplayUpDate shows the finished canvas as the form's
' background.
Option Strict On
Option Explicit On


Partial Public Class Form1

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Full canvas height, used with B1280 as the width when the title images are stretched over
    ''' the whole screen or centred on it (B720 / 2 = 360).
    ''' </summary>
    Private Const B720 As Integer = 720


#Region "Global Var"
#End Region
#Region "Global Var"
#End Region


    ''' <summary>
    ''' Draws nothing until m_GameTime reaches 201 and m_Gage_On is 1. The top cluster (dial, life
    ''' bar, time bar) is drawn only for m_Jiki_No = 1. The bottom bars (shot, BladeCircle, enemy
    ''' BAKUHATU) are drawn for any m_Jiki_No.
    ''' </summary>
    Private Sub Draw_Gage1_1_1(ByVal CanvasWork As Bitmap)
        If m_GameTime >= 201 Then
            If m_Gage_On = 1 Then
                Using GrGage As Graphics = Graphics.FromImage(CanvasWork)
                If m_Jiki_No = 1 Then

                    Dim Plus_V1_Y As Integer
                    ' Shifts the whole top cluster 20 px down, so the dial centre is (70, 100)
                    ' rather than (70, 80).
                    Plus_V1_Y = 20

                    Dim PyCircle2 As System.Drawing.Pen
                    PyCircle2 = New Pen(Color.Yellow, 2.0)
                    GrGage.DrawEllipse(PyCircle2, 15, 25 + Plus_V1_Y, 110, 110)
                    GrGage.DrawEllipse(PyCircle2, 20, 30 + Plus_V1_Y, 100, 100)

                    Dim PyCircle10 As System.Drawing.Pen
                    PyCircle10 = New Pen(Color.Yellow, 10.0)
                    GrGage.DrawEllipse(PyCircle10, 30, 40 + Plus_V1_Y, 80, 80)
                    PyCircle10.Dispose()

                    ' The needle starts at 3π/2, which points straight up because screen y grows
                    ' downward, and turns 18° clockwise per count. At count 5 the angle is 3π/2 +
                    ' π/2, so the tip is at (120, 100), pointing right. At count 20 it has made a
                    ' full turn back to the top.
                    GrGage.DrawLine(PyCircle2, 70, 80 + Plus_V1_Y, CInt(70 + 50 * Math.Cos(3 * Math.PI / 2 + 18 * ch_Jiki1_1_BonBon_Cnt * Math.PI / 180)), CInt(80 + Plus_V1_Y + 50 * Math.Sin(3 * Math.PI / 2 + 18 * ch_Jiki1_1_BonBon_Cnt * Math.PI / 180)))
                    PyCircle2.Dispose()

                    Dim MyFont1 As System.Drawing.Font = New Font("Geneva", 12, FontStyle.Bold)
                    Dim Brs1 As System.Drawing.SolidBrush = New SolidBrush(Color.Yellow)
                    Dim Psn1 As System.Drawing.Point = New Point(130, 50 + Plus_V1_Y)
                    GrGage.DrawString("JIKI LIFE", MyFont1, Brs1, Psn1)
                    MyFont1.Dispose()
                    Brs1.Dispose()

                    Dim PyLine1 As System.Drawing.Pen
                    PyLine1 = New Pen(Color.DarkOrange, 16.0)
                    GrGage.DrawLine(PyLine1, 130, 80 + Plus_V1_Y, 250, 80 + Plus_V1_Y)
                    PyLine1.Dispose()


                    Dim PyLine5 As System.Drawing.Pen
                    PyLine5 = New Pen(Color.Yellow, 16.0)
                    ' The yellow fill covers the 120 px orange track and shrinks 1.5 px per count.
                    ' At count 0 it ends at 250, so the track is full. At count 20 it ends at 220,
                    ' leaving 90 px.
                    GrGage.DrawLine(PyLine5, 130, 80 + Plus_V1_Y, CInt(250 - 1.5 * ch_Jiki1_1_BonBon_Cnt), 80 + Plus_V1_Y)
                    PyLine5.Dispose()


                    Dim MyFont1_2 As System.Drawing.Font = New Font("Geneva", 12, FontStyle.Bold)
                    Dim Brs1_2 As System.Drawing.SolidBrush = New SolidBrush(Color.Yellow)
                    Dim Psn1_2 As System.Drawing.Point = New Point(330, 50 + Plus_V1_Y)
                    GrGage.DrawString("GAME TIME", MyFont1_2, Brs1_2, Psn1_2)
                    MyFont1_2.Dispose()
                    Brs1_2.Dispose()


                    Dim PyLine2 As System.Drawing.Pen
                    PyLine2 = New Pen(Color.DarkOrange, 12.0)
                    GrGage.DrawLine(PyLine2, 320, 80 + Plus_V1_Y, 650, 80 + Plus_V1_Y)
                    PyLine2.Dispose()


                    Dim PyLine4 As System.Drawing.Pen
                    PyLine4 = New Pen(Color.Yellow, 4.0)
                    ' The progress bar grows 0.01 px per tick. It is about 332 at tick 201 and 516
                    ' at tick 18600, where Game_Loop0_0 returns to the title. It therefore never
                    ' reaches the end of the orange track at 650.
                    GrGage.DrawLine(PyLine4, 330, 80 + Plus_V1_Y, CInt(330 + 0.01 * m_GameTime), 80 + Plus_V1_Y)
                    PyLine4.Dispose()


                    Dim MyFont1_3 As System.Drawing.Font = New Font("Geneva", 10, FontStyle.Bold)
                    Dim Brs1_3 As System.Drawing.SolidBrush = New SolidBrush(Color.Yellow)
                    Dim Psn1_3 As System.Drawing.Point = New Point(330, 90 + Plus_V1_Y)
                    GrGage.DrawString("PROCESS", MyFont1_3, Brs1_3, Psn1_3)
                    MyFont1_3.Dispose()
                    Brs1_3.Dispose()

                End If

                Dim MyFont9 As System.Drawing.Font = New Font("Geneva", 10, FontStyle.Bold)
                Dim Brs9 As System.Drawing.SolidBrush = New SolidBrush(Color.Yellow)
                Dim Psn9 As System.Drawing.Point = New Point(200, 650)
                ' Str$ puts a leading space before a non-negative number, so the label shows two
                ' spaces after the colon.
                GrGage.DrawString("SHOT : " + Str$(ch_Jiki1_1_Shot1_1_Py_St), MyFont9, Brs9, Psn9)
                MyFont9.Dispose()
                Brs9.Dispose()

                Dim PyLine6 As System.Drawing.Pen
                PyLine6 = New Pen(Color.Red, 16.0)
                GrGage.DrawLine(PyLine6, 200, 680, 396, 680)
                PyLine6.Dispose()
                Dim PyLine7 As System.Drawing.Pen
                PyLine7 = New Pen(Color.Yellow, 16.0)
                ' The bar grows 2 px per unit over a 196 px red track (200 to 396), so a value of
                ' 98 fills it exactly. Larger values run past the track.
                GrGage.DrawLine(PyLine7, 200, 680, CInt(200 + 2 * ch_Jiki1_1_Shot1_1_Py_St), 680)
                PyLine7.Dispose()


                Dim MyFont1_4 As System.Drawing.Font = New Font("Geneva", 10, FontStyle.Bold)
                Dim Brs1_4 As System.Drawing.SolidBrush = New SolidBrush(Color.Yellow)
                Dim Psn1_4 As System.Drawing.Point = New Point(470, 650)
                GrGage.DrawString("BladeCircle : " + Str$(ch_Jiki1_1_BonBon_Cnt), MyFont1_4, Brs1_4, Psn1_4)
                MyFont1_4.Dispose()
                Brs1_4.Dispose()

                Dim PyLine2_2 As System.Drawing.Pen
                PyLine2_2 = New Pen(Color.Magenta, 16.0)
                GrGage.DrawLine(PyLine2_2, 470, 680, 590, 680)
                PyLine2_2.Dispose()


                Dim PyLine3_2 As System.Drawing.Pen
                PyLine3_2 = New Pen(Color.Yellow, 16.0)
                ' This bar rises and falls. For counts 0–10 it grows 12 px per count up to 590.
                ' For 11–20 it restarts at 590 and shrinks 12 px per count, so count 20 ends at
                ' 482. Counts outside 0–20 draw no fill at all.
                If ch_Jiki1_1_BonBon_Cnt >= 0 And ch_Jiki1_1_BonBon_Cnt <= 10 Then
                    GrGage.DrawLine(PyLine3_2, 470, 680, CInt(470 + 12 * ch_Jiki1_1_BonBon_Cnt), 680)
                End If
                If ch_Jiki1_1_BonBon_Cnt >= 11 And ch_Jiki1_1_BonBon_Cnt <= 20 Then
                    GrGage.DrawLine(PyLine3_2, 470, 680, CInt(590 - 12 * (ch_Jiki1_1_BonBon_Cnt - 11)), 680)
                End If
                PyLine3_2.Dispose()


                Dim MyFont1_5 As System.Drawing.Font = New Font("Geneva", 12, FontStyle.Bold)
                Dim Brs1_5 As System.Drawing.SolidBrush = New SolidBrush(Color.Yellow)
                Dim Psn1_5 As System.Drawing.Point = New Point(1000, 650)

                Dim PyLine10_5 As System.Drawing.Pen
                PyLine10_5 = New Pen(Color.Red, 24.0)
                GrGage.DrawLine(PyLine10_5, 990, 680, 1190, 680)
                PyLine10_5.Dispose()
                Dim PyLine5_5 As System.Drawing.Pen
                PyLine5_5 = New Pen(Color.Magenta, 16.0)

                Dim Ch_Teki1_1 As Integer
                ' Loops over every enemy index from 0 through ch_Teki1_1_MAX inclusive. Each pass
                ' redraws the same label at the same point and a bar from the same origin, so the
                ' bars overlap and the longest one is what shows. The rise-and-fall rule matches
                ' the BladeCircle bar but uses 18 px steps: count 10 reaches 1180, count 11 also
                ' starts at 1180, and count 20 ends at 1018.
                For Ch_Teki1_1 = 0 To ch_Teki1_1_MAX
                    GrGage.DrawString("BAKUHATU", MyFont1_5, Brs1_5, Psn1_5)
                    If ch_Teki1_1_BonBon_Cnt(Ch_Teki1_1) >= 0 And ch_Teki1_1_BonBon_Cnt(Ch_Teki1_1) <= 10 Then
                        GrGage.DrawLine(PyLine5_5, 1000, 680, CInt(1000 + 18 * ch_Teki1_1_BonBon_Cnt(Ch_Teki1_1)), 680)
                    End If
                    If ch_Teki1_1_BonBon_Cnt(Ch_Teki1_1) >= 11 And ch_Teki1_1_BonBon_Cnt(Ch_Teki1_1) <= 20 Then
                        GrGage.DrawLine(PyLine5_5, 1000, 680, CInt(1180 - 18 * (ch_Teki1_1_BonBon_Cnt(Ch_Teki1_1) - 11)), 680)
                    End If
                Next Ch_Teki1_1
                MyFont1_5.Dispose()
                Brs1_5.Dispose()
                PyLine5_5.Dispose()
                End Using


            End If
        End If
    End Sub
    ''' <summary>
    ''' Text form of the lives readout, used when the count is too large for icons. Suu600 shifts it
    ''' horizontally. It draws only for m_Jiki_No = 1, so other ships show no lives readout for
    ''' counts of 7 or more.
    ''' </summary>
    Private Sub Draw_Ptn_JikiSuu1_1_1(ByVal CanvasWork As Bitmap, ByVal Suu600 As Integer)
        Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
        '============== Jiki_Number_Display===============
        If (m_Jiki_No = 1) Then

            Dim MyFont1 As System.Drawing.Font = New Font("Geneva", 6, FontStyle.Bold)
            Dim Brs1 As System.Drawing.SolidBrush = New SolidBrush(Color.Yellow)
            Dim Psn1 As System.Drawing.Point = New Point(52 + Suu600, 26)
            gCanvas.DrawString("JIKI SUU : ▶ * " + Str$(m_Jiki_Suu), MyFont1, Brs1, Psn1)
            MyFont1.Dispose() : Brs1.Dispose()

        End If
        End Using
    End Sub
    ''' <summary>
    ''' Drawn only in the play phase, from tick 201, with m_Jiki_Suu_Gage_On set to 1. Lives from 1
    ''' to 6 are drawn as that many 16×16 icons, 20 px apart, starting at x = 100 + Suu600. Lives
    ''' from 7 to 50000 are handed to Draw_Ptn_JikiSuu1_1_1 as text. Zero shows only the label, and
    ''' values outside 0–50000 show nothing.
    ''' </summary>
    Private Sub DrawJikiSuu1_1_1(ByVal CanvasWork As Bitmap, ByVal Suu600 As Integer)
        If m_Back_No = 1 Then
            If m_GameTime >= 201 Then
                If m_Jiki_Suu_Gage_On = 1 Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)

                    If m_Jiki_Suu >= 7 And m_Jiki_Suu <= 50000 Then
                        ' Draw_Ptn_JikiSuu1_1_1 opens a second Graphics on the same bitmap while
                        ' gCanvas is still open. Both draw into the same pixels.
                        Draw_Ptn_JikiSuu1_1_1(CanvasWork, Suu600)
                    End If

                    ' Every icon uses the same source tile from the PicJikiSuu123 strip, chosen by
                    ' ship number. m_Jiki_No 1 takes source x 0 and m_Jiki_No 2 takes source x 16.
                    ' This assumes the strip holds one 16 px tile per ship number.
                    If m_Jiki_Suu = 6 Then
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(100 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(120 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(140 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(160 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(180 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(200 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    End If

                    ' Five lives: the same tiles as the six-life case, minus the one at x = 200.
                    If m_Jiki_Suu = 5 Then
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(100 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(120 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(140 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(160 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(180 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    End If

                    ' Four lives: icons at x = 100, 120, 140 and 160 plus Suu600.
                    If m_Jiki_Suu = 4 Then
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(100 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(120 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(140 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(160 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    End If

                    ' Three lives: icons at x = 100, 120 and 140.
                    If m_Jiki_Suu = 3 Then
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(100 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(120 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(140 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    End If

                    ' Two lives: icons at x = 100 and 120.
                    If m_Jiki_Suu = 2 Then
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(100 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(120 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    End If

                    ' One life: a single icon at x = 100 + Suu600.
                    If m_Jiki_Suu = 1 Then
                        '============== Jiki_Number_Display===============
                        gCanvas.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(100 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    End If

                    ' For 0–6 lives, the bare label is drawn where Draw_Ptn_JikiSuu1_1_1 would put
                    ' its label and number. This ensures both ranges show the caption in the same
                    ' spot.
                    If m_Jiki_No = 1 Then

                        Dim MyFont1 As System.Drawing.Font = New Font("Geneva", 6, FontStyle.Bold)
                        Dim Brs1 As System.Drawing.SolidBrush = New SolidBrush(Color.Yellow)
                        Dim Psn1 As System.Drawing.Point = New Point(52 + Suu600, 26)

                        If m_Jiki_Suu >= 0 And m_Jiki_Suu <= 6 Then
                            gCanvas.DrawString("JIKI SUU : ", MyFont1, Brs1, Psn1)
                        End If
                        MyFont1.Dispose() : Brs1.Dispose()

                    End If

                    End Using
                End If 'If m_Jiki_Suu_Gage_On = 1 Then
            End If 'If m_GameTime >= 201 Then
        End If 'If m_Back_No = 1 Then
    End Sub

    ''' <summary>
    ''' Draws current and high score as two small lines at y = 13 and y = 22. It uses the same
    ''' play-phase, tick-201 and flag gating as the lives readout. Str$ adds a leading space for
    ''' non-negative scores.
    ''' </summary>
    Private Sub DisplayScore1_1_1(ByVal CanvasWork As Bitmap)
        If m_Back_No = 1 Then
            If m_GameTime >= 201 Then
                If m_Score_On = 1 Then
                    Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)

                    Dim MyFont1 As System.Drawing.Font = New Font("Geneva", 6, FontStyle.Bold)
                    Dim Brs1 As System.Drawing.SolidBrush = New SolidBrush(Color.Yellow)
                    Dim Psn1 As System.Drawing.Point = New Point(52, 13)
                    gCanvas.DrawString("1P SCORE : " + Str$(m_Score), MyFont1, Brs1, Psn1)

                    Dim Brs2 As System.Drawing.SolidBrush = New SolidBrush(Color.Yellow)
                    Dim Psn2 As System.Drawing.Point = New Point(52, 22)
                    gCanvas.DrawString("1P HISCORE : " + Str$(m_HiScore), MyFont1, Brs2, Psn2)
                    MyFont1.Dispose() : Brs1.Dispose() : Brs2.Dispose()

                    End Using
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Plays the intro sequence over m_GameTime from −1601 to −500. Each step is its own window
    ''' test, so overlapping windows all draw in source order. Outside these windows nothing is
    ''' drawn, so whatever is already on the canvas shows through.
    ''' </summary>
    Private Sub DisplayTitle1_1(ByVal CanvasWork As Bitmap)
        Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
        Dim Suu1 As Integer

        If m_GameTime >= -1601 And m_GameTime <= -500 Then
            ' Clears the whole canvas to black for the entire title span. The zoom frames
            ' therefore never leave earlier pixels around them.
            gCanvas.FillRectangle(Brushes.Black, 0, 0, B1280, B720)
        End If

        If m_GameTime >= -1601 And m_GameTime <= -1400 Then
            Suu1 = -1601
            ' Zooms the first image out from the screen centre, growing 6.4 × 3.6 px per tick to
            ' keep the 16:9 shape. At tick −1500 (d = 101) it is about 646 × 364 at (317, 178). At
            ' −1400 (d = 201) it is 1286 × 724, slightly larger than the screen.
            gCanvas.DrawImage(PicTitleCg01.Image, CInt(B1280 / 2 - 3.2 * (m_GameTime - Suu1)), CInt(B720 / 2 - 1.8 * (m_GameTime - Suu1)), CInt(6.4 * (m_GameTime - Suu1)), CInt(3.6 * (m_GameTime - Suu1)))
        End If

        If m_GameTime >= -1399 And m_GameTime <= -1100 Then
            ' Holds the first image full screen from −1399 to −1100.
            gCanvas.DrawImage(PicTitleCg01.Image, 0, 0, B1280, B720)
        End If

        If m_GameTime >= -1099 And m_GameTime <= -900 Then
            Suu1 = -1099
            ' Shrinks the first image back toward the centre. The top-left corner moves in by 3.2,
            ' 1.8 px per tick while the size drops by twice that. At −900 (d = 200) the width and
            ' height reach 0.
            gCanvas.DrawImage(PicTitleCg01.Image, CInt(3.2 * (m_GameTime - Suu1)), CInt(1.8 * (m_GameTime - Suu1)), CInt(B1280 - 6.4 * (m_GameTime - Suu1)), CInt(B720 - 3.6 * (m_GameTime - Suu1)))
        End If

        ' The second image's zoom-out window (−1201 to −1000) overlaps the first image's hold.
        ' Because it is drawn later, it grows on top of the first image.
        If m_GameTime >= -1201 And m_GameTime <= -1000 Then
            Suu1 = -1201
            gCanvas.DrawImage(PicTitleCg02.Image, CInt(B1280 / 2 - 3.2 * (m_GameTime - Suu1)), CInt(B720 / 2 - 1.8 * (m_GameTime - Suu1)), CInt(6.4 * (m_GameTime - Suu1)), CInt(3.6 * (m_GameTime - Suu1)))
        End If

        ' Holds the second image full screen from −999 to −700.
        If m_GameTime >= -999 And m_GameTime <= -700 Then
            gCanvas.DrawImage(PicTitleCg02.Image, 0, 0, B1280, B720)
        End If

        If m_GameTime >= -699 And m_GameTime <= -500 Then
            Suu1 = -699
            ' Shrinks the second image to nothing by −500, which is the same tick at which
            ' Game_Loop0_0 leaves the title phase.
            gCanvas.DrawImage(PicTitleCg02.Image, CInt(3.2 * (m_GameTime - Suu1)), CInt(1.8 * (m_GameTime - Suu1)), CInt(B1280 - 6.4 * (m_GameTime - Suu1)), CInt(B720 - 3.6 * (m_GameTime - Suu1)))
        End If

        End Using
    End Sub

    ''' <summary>
    ''' Reinitialises background, player, player shots, items and every enemy pattern in one fixed
    ''' sequence. It is called on entry to both the play phase and the title phase, so each round
    ''' starts from freshly initialised state.
    ''' </summary>
    Private Sub InitData1_1()

        InitBack1_0_0_O_B00()
        InitJiki1_1()
        InitJiki1_1Shot1_1()
        InitJiki1_1_Stb1_1_Shot1_1()
        InitJiki1_1_Bakuhatuen1_1_0()
        InitItem1_1()
        InitTeki1_1()
        InitTeki1_1_Bakuhatuen1_1_0()
        InitTeki1_1_C_V1_Val0_0_0()
        InitTeki1_1_C_V1_Val1_0_0()
        InitTeki1_1_C_V1_Val2_0_0()
        InitTeki1_1_C_V1_Val3_0_0()
        InitTeki1_1_UD_V2_Val0_0_0()
        InitTeki1_1_CRS_V2_Val0_0_0()
        InitTeki1_1_V3_Val0_0_0()
        InitTeki1_1_V3_Val1_0_0()
        InitTeki1_1_V4_Val0_0_0()
        InitTeki1_1_V5_Val0_0_0()
        InitTeki1_1_MJ_V5_Val0_0_0()
        InitTeki1_1_V5_Val1_0_0()
        InitTeki1_1_V7_Val0_0_0()
        InitTeki1_1_V9_Val0_0_0()
        InitTeki1_1_V36_Val0_0_0()
        InitTeki1_1_V36_Val0_0_1()
        InitTeki1_1_V18_108_En_C_Val0_0_0()
        InitTeki1_1_V18_108_En_U_Val0_0_0()
        InitTeki1_1_V18_108_En_U_Val1_0_0()
        InitTeki1_1_V18_108_En_D_Val0_0_0()
        InitTeki1_1_V18_108_En_D_Val1_0_0()
        InitTeki1_1_V18_108_En_D_Val2_0_0()
        InitTeki1_1_Bw_U_V1_Val0_0_0()
        InitTeki1_1_Bw_U_V1_Val1_0_0()
        InitTeki1_1_Bw_U_V1_Val2_0_0()
        InitTeki1_1_Bw_D_V1_Val0_0_0()
        InitTeki1_1_Bw_D_V1_Val1_0_0()
        InitTeki1_1_Bw_D_V1_Val2_0_0()
        InitTeki1_1_Bw_H_A_D_V1_Val0_0_0()
        InitTeki1_1_Bw_M_A_D_V1_Val0_0_0()
        InitTeki1_1_BLA_C_V1_Val0_0_0()


    End Sub

    ''' <summary>
    ''' Acts only when m_Version_No is 0. The title phase (m_Back_No = 0) ends once the counter
    ''' reaches −500. Play then runs until the counter reaches 18600 and returns to the title at
    ''' −1600.
    ''' </summary>
    Private Sub Game_Loop0_0()
        '  Back Ground Roop '
        If m_Version_No = 0 Then
            If m_Back_No = 0 Then
                If m_GameTime >= -500 Then
                    ' State is reset before m_Back_No changes. The play-phase tests in this method
                    ' and elsewhere therefore see fresh data from the first play tick.
                    InitData1_1()
                    m_Back_No = 1
                    ' Restarts the counter at 199. The HUD and score wait for 201 and the first
                    ' music cue is at 202, so they start only after the counter has moved past
                    ' this value.
                    m_GameTime = 200 - 1
                End If
            End If

            ' Checked after the title block in the same call, so a round that has just switched to
            ' play is tested here too. With the counter at 199 it cannot meet the 18600 test, so
            ' it does not bounce straight back to the title.
            If m_Back_No = 1 Then

                If m_GameTime = 9000 Then
                End If

                If m_GameTime >= 18600 Then
                    InitData1_1()
                    m_Back_No = 0
                    ' −1600 falls inside the black-clear window and one tick into the first
                    ' image's zoom (d = 1). The intro therefore starts almost from its first
                    ' frame.
                    m_GameTime = -1600
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Shows the finished frame by making the canvas the form's background image. The form then
    ''' keeps a reference to the same bitmap the draw methods wrote into.
    ''' </summary>
    Private Sub DisplayUpDate(ByVal CanvasWork As Bitmap)
        Me.BackgroundImage = CanvasWork
    End Sub

    ''' <summary>
    ''' Music is switched on exact tick values, so a cue fires only if m_GameTime lands on that
    ''' value while in the play phase. Each track is stopped one tick before the next Play, and
    ''' BackgroundLoop repeats the file until the next Stop. The paths are relative, so the sound
    ''' folder is resolved against the process's current directory.
    ''' </summary>
    Private Sub Play_Sound_Bgm1_1_1()
        '========= ＢＧＭ_１ ==========
        If m_Back_No = 1 Then
            If m_GameTime = 202 Then
                My.Computer.Audio.Stop()
            End If
            If m_GameTime = 203 Then
                My.Computer.Audio.Play("sound/SoundBgm01.wav", AudioPlayMode.BackgroundLoop)
            End If

            If m_GameTime = 9602 Then
                My.Computer.Audio.Stop()
            End If
            If m_GameTime = 9603 Then
                My.Computer.Audio.Play("sound/SoundBgm02.wav", AudioPlayMode.BackgroundLoop)
            End If


        End If

    End Sub


End Class
