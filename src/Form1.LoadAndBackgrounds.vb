' Loads the game's images at form start-up and runs the scrolling background layers of background
' set 1. Form1_Load fills each PictureBox from the images folder and then starts Timer1. The Move
' routines and Display routines then work in pairs over the shared six-slot arrays
' ch_Back1_0_0_O_B00_Px/Py/Dx/Dy. Each Move routine advances a slot's X position leftward by a
' speed that grows with m_GameTime, and each Display routine copies the image onto the supplied
' canvas at that position. Which pair acts depends on m_Back_No being 1 and on m_Haikei_No, and
' movement and drawing happen only while m_GameTime is between 201 and 20000.
Imports System
Imports System.IO.Ports
Imports System.Runtime
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Media
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each PictureBox here serves as an image holder for later drawing code, which reads its Image
    ''' property rather than showing the control itself.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The paths are relative, so they resolve against the process's current directory, not the
        ' executable's folder. A missing or unreadable file throws out of Load and leaves the
        ' later assignments and the timer start undone. GDI+ keeps each file open while its Image
        ' is alive.
        PicTitleCg01.Image = Image.FromFile("images/Title01.png")
        PicTitleCg02.Image = Image.FromFile("images/Title02.png")
        PicBack0_0.Image = Image.FromFile("images/BACK0_0.png")
        PicBack1_1.Image = Image.FromFile("images/BACK1_1.png")
        PicBack1_2.Image = Image.FromFile("images/BACK1_2.png")
        PicJiki01.Image = Image.FromFile("images/MYME1.png")
        PicMYLZ1.Image = Image.FromFile("images/MYLZ1.png")
        PicMYLZ2.Image = Image.FromFile("images/MYLZ2.png")
        PicMYLZ3.Image = Image.FromFile("images/MYLZ3.png")

        PicMyShot1_0.Image = Image.FromFile("images/MyShot1_0.png")
        PicMyShot1_1.Image = Image.FromFile("images/MyShot1_1.png")
        PicMyShot1_2.Image = Image.FromFile("images/MyShot1_2.png")
        PicMyShot1_3.Image = Image.FromFile("images/MyShot1_3.png")
        PicMyShot1_4.Image = Image.FromFile("images/MyShot1_4.png")
        PicMyShot2_0.Image = Image.FromFile("images/MyShot2_0.png")
        PicMyShot2_1.Image = Image.FromFile("images/MyShot2_1.png")
        PicMyShot2_2.Image = Image.FromFile("images/MyShot2_2.png")
        PicMyShot2_3.Image = Image.FromFile("images/MyShot2_3.png")
        PicMyShot2_4.Image = Image.FromFile("images/MyShot2_4.png")
        PicJiki1_1_Bld1_1_1.Image = Image.FromFile("images/J01_Bc00.png")

        PicMyshot1ygy.Image = Image.FromFile("images/Myshot1ygy.png")
        PicHahenen_0_7.Image = Image.FromFile("images/Hahenen_0_7.png")

        PicZbak5b.Image = Image.FromFile("images/Zbak5b.png")
        PicZbak5b_y.Image = Image.FromFile("images/Zbak5b_y.png")
        PicZbak5bb.Image = Image.FromFile("images/Zbak5bb.png")

        PicItem1_1.Image = Image.FromFile("images/Item1_1.png")
        PicZak1.Image = Image.FromFile("images/ZAK1.png")
        PicZak1_Val00.Image = Image.FromFile("images/Zak1_Val00.png")
        PicZak2.Image = Image.FromFile("images/ZAK2.png")
        PicZak2_Val00.Image = Image.FromFile("images/Zak2_Val00.png")
        PicZak3.Image = Image.FromFile("images/ZAK3.png")
        PicZak3_Val00.Image = Image.FromFile("images/Zak3_Val00.png")
        PicZak4.Image = Image.FromFile("images/ZAK4.png")
        PicZak4_Val00.Image = Image.FromFile("images/Zak4_Val00.png")
        PicZak5.Image = Image.FromFile("images/ZAK5.png")
        PicZak5_Val00.Image = Image.FromFile("images/Zak5_Val00.png")
        PicZak5_Val01.Image = Image.FromFile("images/Zak5_Val01.png")
        PicZak5_Val02.Image = Image.FromFile("images/Zak5_Val02.png")
        PicZak6.Image = Image.FromFile("images/ZAK6.png")
        PicZak6_Val00.Image = Image.FromFile("images/Zak6_Val00.png")
        PicZak6_Val01.Image = Image.FromFile("images/Zak6_Val01.png")

        PicT_Zak1.Image = Image.FromFile("images/T_ZAK1.png")
        PicT_Zak1_Val00.Image = Image.FromFile("images/T_Zak1_Val00.png")

        PicT_Zak3_0.Image = Image.FromFile("images/T_Zak3_0.png")
        PicT_Zak3_1.Image = Image.FromFile("images/T_Zak3_1.png")
        PicT_Zak3_2.Image = Image.FromFile("images/T_Zak3_2.png")
        PicT_Zak3_3.Image = Image.FromFile("images/T_Zak3_3.png")
        PicT_Zak3_2_Bkf00.Image = Image.FromFile("images/T_Zak3_2_BKf00.png")
        PicT_Zak3_2_Bkf01.Image = Image.FromFile("images/T_Zak3_2_BKf01.png")
        PicT_Zak3_1_Val00.Image = Image.FromFile("images/T_Zak3_1_Val00.png")
        PicT_Zak3_1_Val01.Image = Image.FromFile("images/T_Zak3_1_Val01.png")
        PicT_Zak3_1_Val02.Image = Image.FromFile("images/T_Zak3_1_Val02.png")
        PicT_Zak3_1_Val03.Image = Image.FromFile("images/T_Zak3_1_Val03.png")
        PicT_Zak3_1_Val04.Image = Image.FromFile("images/T_Zak3_1_Val04.png")
        PicT_Zak3_2_Val00.Image = Image.FromFile("images/T_Zak3_2_Val00.png")
        PicT_Zak3_2_Val01.Image = Image.FromFile("images/T_Zak3_2_Val01.png")
        PicT_Zak3_2_Val02.Image = Image.FromFile("images/T_Zak3_2_Val02.png")
        PicT_Zak3_3_Val00.Image = Image.FromFile("images/T_Zak3_3_Val00.png")
        PicT_Zak3_3_Val01.Image = Image.FromFile("images/T_Zak3_3_Val01.png")

        PicZak7_p1.Image = Image.FromFile("images/ZAK7_p1.png")
        PicZak7_p2.Image = Image.FromFile("images/ZAK7_p2.png")
        PicZak7_p1_Val00.Image = Image.FromFile("images/ZAK7_p1_Val00.png")

        PicBOSS1.Image = Image.FromFile("images/BOSS1.png")
        PicBOSS1_Bkf00.Image = Image.FromFile("images/BOSS1_Bkf00.png")
        PicBOSS1_Val00.Image = Image.FromFile("images/BOSS1_Val00.png")
        PicBOSS1_Val01.Image = Image.FromFile("images/BOSS1_Val01.png")
        PicBOSS1_Val02.Image = Image.FromFile("images/BOSS1_Val02.png")
        PicBOSS1_Val03.Image = Image.FromFile("images/BOSS1_Val03.png")
        PicBOSS1_Val04.Image = Image.FromFile("images/BOSS1_Val04.png")
        PicBOSS1_Val05.Image = Image.FromFile("images/BOSS1_Val05.png")
        PicBOSS1_Val06.Image = Image.FromFile("images/BOSS1_Val06.png")
        PicBOSS1_Val07.Image = Image.FromFile("images/BOSS1_Val07.png")
        PicBOSS1_LA00.Image = Image.FromFile("images/HLB1.png")
        PicBOSS1_LA01.Image = Image.FromFile("images/HLBT1.png")

        PicZak1_Robo00.Image = Image.FromFile("images/ZAK1_Robo0_0.png")
        PicZak1_Robo01.Image = Image.FromFile("images/ZAK1_Robo0_1.png")
        PicZak1_Robo01_Bkf00.Image = Image.FromFile("images/ZAK1_Robo0_1_Bkf00.png")
        PicZak1_Robo00_Val00.Image = Image.FromFile("images/ZAK1_Robo0_0_Val00.png")
        PicZak1_Robo00_Val01.Image = Image.FromFile("images/ZAK1_Robo0_0_Val01.png")
        PicZak1_Robo00_Val02.Image = Image.FromFile("images/ZAK1_Robo0_0_Val02.png")
        PicZak1_Robo00_Val03.Image = Image.FromFile("images/ZAK1_Robo0_0_Val03.png")
        PicZak1_Robo00_Val04.Image = Image.FromFile("images/ZAK1_Robo0_0_Val04.png")
        PicZak1_Robo01_Val00.Image = Image.FromFile("images/ZAK1_Robo0_1_Val00.png")
        PicFbs0_0.Image = Image.FromFile("images/Fbs0_0.png")
        PicFbs0_1.Image = Image.FromFile("images/Fbs0_1.png")
        PicFbs0_2.Image = Image.FromFile("images/Fbs0_2.png")
        PicFbs0_3.Image = Image.FromFile("images/Fbs0_3.png")
        PicFbs0_4.Image = Image.FromFile("images/Fbs0_4.png")
        PicFbs0_1_Bkf00.Image = Image.FromFile("images/Fbs0_1_Bkf00.png")
        PicFbs0_3_Bkf00.Image = Image.FromFile("images/Fbs0_3_Bkf00.png")
        PicFbs0_1_Val00.Image = Image.FromFile("images/Fbs0_1_Val00.png")
        PicFbs0_1_Val01.Image = Image.FromFile("images/Fbs0_1_Val01.png")
        PicFbs0_1_Val02.Image = Image.FromFile("images/Fbs0_1_Val02.png")
        PicFbs0_1_Val03.Image = Image.FromFile("images/Fbs0_1_Val03.png")
        PicFbs0_2_Val00.Image = Image.FromFile("images/Fbs0_2_Val00.png")
        PicFbs0_2_Val01.Image = Image.FromFile("images/Fbs0_2_Val01.png")
        PicFbs0_2_Val02.Image = Image.FromFile("images/Fbs0_2_Val02.png")

        PicFbs0_3_Val00.Image = Image.FromFile("images/Fbs0_3_Val00.png")
        PicFbs0_3_Val01.Image = Image.FromFile("images/Fbs0_3_Val01.png")
        PicFbs0_3_Val02.Image = Image.FromFile("images/Fbs0_3_Val02.png")
        PicFbs0_3_Val03.Image = Image.FromFile("images/Fbs0_3_Val03.png")
        PicFbs0_4_Val00.Image = Image.FromFile("images/Fbs0_4_Val00.png")
        PicFbs0_4_Val01.Image = Image.FromFile("images/Fbs0_4_Val01.png")
        PicZak1_Robo00_Val05.Image = Image.FromFile("images/ZAK1_Robo0_0_Val05.png")
        PicZak1_Robo01_Val01.Image = Image.FromFile("images/ZAK1_Robo0_0_Val01.png")
        PicScoreBana0_0.Image = Image.FromFile("images/ScoreBana0_0.png")
        PicScoreBana0_1.Image = Image.FromFile("images/ScoreBana0_1.png")

        PicLayerCg14_1.Image = Image.FromFile("images/LayerCg14_1.png")
        PicKz_Stf_1_0.Image = Image.FromFile("images/Kz_Stf_1_0.png")

        PicJikiSuu123.Image = Image.FromFile("images/JikiSuu01.png")
        PicTx1_GameStart00.Image = Image.FromFile("images/Tx1_GameStart00.png")
        PicTx1_GameWarning00.Image = Image.FromFile("images/Tx1_Warning00.png")
        PicTx1_GameClear00.Image = Image.FromFile("images/Tx1_Clear00.png")
        PicTx1_ThankYou00.Image = Image.FromFile("images/Tx1_ThankYou00.png")
        PicTx1_CGOA00.Image = Image.FromFile("images/Tx1_CGOA00.png")
        PicTx1_CGCA00.Image = Image.FromFile("images/Tx1_CGCA00.png")
        PicTx1_GoodLuck00.Image = Image.FromFile("images/Tx1_GoodLuck00.png")
        PicTx1_GameOver00.Image = Image.FromFile("images/Tx1_GameOver00.png")
        PicTx1_CdCg00.Image = Image.FromFile("images/Tx1_CdCg00.png")
        PicCdCg00.Image = Image.FromFile("images/CdCg00.png")
        PicCdCg01.Image = Image.FromFile("images/CdCg01.png")
        PicCdCg02.Image = Image.FromFile("images/CdCg02.png")
        PicCdCg03.Image = Image.FromFile("images/CdCg03.png")
        PicCdCg04.Image = Image.FromFile("images/CdCg04.png")
        PicCdCg05.Image = Image.FromFile("images/CdCg05.png")
        PicCdCg06.Image = Image.FromFile("images/CdCg06.png")
        PicCdCg07.Image = Image.FromFile("images/CdCg07.png")
        PicCdCg08.Image = Image.FromFile("images/CdCg08.png")
        PicCdCg09.Image = Image.FromFile("images/CdCg09.png")
        PicCdCg10.Image = Image.FromFile("images/CdCg10.png")
        PicCdCg11.Image = Image.FromFile("images/CdCg11.png")
        PicCdCg12.Image = Image.FromFile("images/CdCg12.png")
        PicCdCg13.Image = Image.FromFile("images/CdCg13.png")
        PicCdCg14.Image = Image.FromFile("images/CdCg14.png")
        PicCdCg15.Image = Image.FromFile("images/CdCg15.png")
        PicTx1_EndCd00.Image = Image.FromFile("images/Tx1_EndCd00.png")

        ' Attaches ContextMenuStrip1 so that right-clicking anywhere on the form opens that menu.
        Me.ContextMenuStrip = ContextMenuStrip1
        ' The timer is enabled last, so anything Timer1 drives only runs after every image above
        ' has been assigned.
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Zeroes position, speed and the two Rt1 values for all six slots. The Haikei 1 layer and the
    ''' Haikei 2 layers share these slots, with slot 5 used by both, so a position left over from
    ''' one mode carries into the next unless this runs between them.
    ''' </summary>
    Private Sub InitBack1_0_0_O_B00()
        For i = 0 To 5
            ch_Back1_0_0_O_B00_Px(i) = 0
            ch_Back1_0_0_O_B00_Py(i) = 0
            ch_Back1_0_0_O_B00_Dx(i) = 0
            ch_Back1_0_0_O_B00_Dy(i) = 0
            ch_Back1_0_0_O_B00_Rt1_1(i) = 0
            ch_Back1_0_0_O_B00_Rt1_2(i) = 0
        Next
    End Sub
    ''' <summary>
    ''' Scrolls slot 0, the base layer, for Haikei modes 0, 1 and 3.
    ''' </summary>
    Private Sub MoveBack1_0_0_O_B00()
        If m_Back_No = 1 Then
            ' VB's Or and And evaluate both sides. That is harmless here because the operands are
            ' plain comparisons.
            If m_Haikei_No = 0 Or
               m_Haikei_No = 1 Or
               m_Haikei_No = 3 Then
                If m_GameTime >= 201 And m_GameTime <= 20000 Then
                    ' The speed is kept positive and subtracted. It starts at 2 when m_GameTime is
                    ' 201, reaches 3 at 401, and reaches about 100.995 at 20000.
                    ch_Back1_0_0_O_B00_Dx(0) = 1 + 0.005 * (m_GameTime - 201) + 1
                    ch_Back1_0_0_O_B00_Px(0) -= ch_Back1_0_0_O_B00_Dx(0)
                    ' The vertical position is copied from Dy(0) rather than accumulated. Only
                    ' InitBack1_0_0_O_B00 and MoveBack1_0_0_O_B02 set Dy, and both set it to 0, so
                    ' this layer stays at row 0.
                    ch_Back1_0_0_O_B00_Py(0) = ch_Back1_0_0_O_B00_Dy(0)
                End If
                ' Wraps the layer back to 0 once it has moved a full B1280 to the left. Any
                ' overshoot past -B1280 is dropped, not carried over. The check also runs outside
                ' the time window, but Px does not change there.
                If ch_Back1_0_0_O_B00_Px(0) <= -B1280 Then
                    ch_Back1_0_0_O_B00_Px(0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Draws the base layer onto CanvasWork under the same Back, Haikei and time conditions as
    ''' MoveBack1_0_0_O_B00, so it only appears while that layer is moving.
    ''' </summary>
    Private Sub DisplayBack1_0_0_O_B00(
        ByVal CanvasWork As Bitmap)

        If m_Back_No = 1 Then
            If m_Haikei_No = 0 Or
               m_Haikei_No = 1 Or
               m_Haikei_No = 3 Then
                If m_GameTime >= 201 And m_GameTime <= 20000 Then
                    ' A new Graphics is created on the canvas for each call and disposed after the
                    ' draw, so nothing is kept open between frames.
                    Dim g As Graphics = Graphics.FromImage(CanvasWork)
                    ' The destination and source rectangles are the same size, so the pixels are
                    ' copied 1:1 with no scaling. The source window starts 2 + Dx(0) pixels into
                    ' the image and is Dx(0) pixels narrower than 2560. Dx(0) must therefore stay
                    ' the small positive value that MoveBack1_0_0_O_B00 stores.
                    g.DrawImage(PicBack0_0.Image, New Rectangle(
                        New Point(ch_Back1_0_0_O_B00_Px(0),
                                  ch_Back1_0_0_O_B00_Py(0)),
                        New Size(2560 - ch_Back1_0_0_O_B00_Dx(0), B720)),
                        New Rectangle(New Point(2 + ch_Back1_0_0_O_B00_Dx(0), 0), New Size(2560 - ch_Back1_0_0_O_B00_Dx(0), B720)), GraphicsUnit.Pixel)
                    g.Dispose()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Scrolls slot 5, the foreground band layer, only in Haikei mode 1. The extra 6 in the speed
    ''' makes it start at 7 at m_GameTime 201, which is 5 faster than the base layer at every tick,
    ''' so it appears to move in front.
    ''' </summary>
    Private Sub MoveBack1_0_0_O_B01()
        If m_Back_No = 1 Then
            If m_Haikei_No = 1 Then
                If m_GameTime >= 201 And m_GameTime <= 20000 Then
                    ch_Back1_0_0_O_B00_Dx(5) = 1 + 0.005 * (m_GameTime - 201) + 6
                    ch_Back1_0_0_O_B00_Px(5) -= ch_Back1_0_0_O_B00_Dx(5)
                    ch_Back1_0_0_O_B00_Py(5) = ch_Back1_0_0_O_B00_Dy(5)
                End If
                ' Uses the same wrap at -B1280 as the base layer. The Display routine draws a
                ' second copy one B1280 to the right, so the reset to 0 lands where that copy was.
                If ch_Back1_0_0_O_B00_Px(5) <= -B1280 Then
                    ch_Back1_0_0_O_B00_Px(5) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Draws only two horizontal strips of PicBack1_2, each 174 pixels high: the top strip, taken
    ''' from source rows 0 to 173, and the bottom strip, taken from rows 548 to 721. The rows
    ''' between them are never drawn, so layers drawn earlier on the canvas stay visible there.
    ''' </summary>
    Private Sub DisplayBack1_0_0_O_B01(
        ByVal CanvasWork As Bitmap)

        If m_Back_No = 1 Then
            If m_Haikei_No = 1 Then
                If m_GameTime >= 201 And m_GameTime <= 20000 Then

                    Dim g As Graphics = Graphics.FromImage(CanvasWork)
                    ' Each strip is drawn twice, at Px(5) and at Px(5) + B1280. When Px(5) is
                    ' -300, the second copy fills from B1280 - 300 onward, so the strip has no gap
                    ' while it scrolls.
                    g.DrawImage(PicBack1_2.Image, New Rectangle(
                        New Point(ch_Back1_0_0_O_B00_Px(5),
                                  ch_Back1_0_0_O_B00_Py(5)),
                        New Size(B1280, 174)),
                        New Rectangle(New Point(0, 0), New Size(B1280, 174)), GraphicsUnit.Pixel)
                    g.DrawImage(PicBack1_2.Image, New Rectangle(
                        New Point(ch_Back1_0_0_O_B00_Px(5) + B1280,
                                  ch_Back1_0_0_O_B00_Py(5)),
                        New Size(B1280, 174)),
                        New Rectangle(New Point(0, 0), New Size(B1280, 174)), GraphicsUnit.Pixel)

                    ' The offset 377 + 171 equals 548, which matches the source Y. The bottom
                    ' strip is therefore placed at the same height it has in the image.
                    g.DrawImage(PicBack1_2.Image, New Rectangle(
                        New Point(ch_Back1_0_0_O_B00_Px(5),
                                  ch_Back1_0_0_O_B00_Py(5) + 377 + 171),
                        New Size(B1280, 174)),
                        New Rectangle(New Point(0, 548), New Size(B1280, 174)), GraphicsUnit.Pixel)
                    g.DrawImage(PicBack1_2.Image, New Rectangle(
                       New Point(ch_Back1_0_0_O_B00_Px(5) + B1280,
                                 ch_Back1_0_0_O_B00_Py(5) + 377 + 171),
                       New Size(B1280, 174)),
                       New Rectangle(New Point(0, 548), New Size(B1280, 174)), GraphicsUnit.Pixel)
                    ' Disposing here releases the Graphics created for all four draws of this
                    ' call.
                    g.Dispose()
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Scrolls all six slots in Haikei mode 2. Slot i gets speed -(2 + i + 0.005 * m_GameTime), so
    ''' at m_GameTime 201 the slots move 3.005, 4.005 and so on up to 8.005 pixels per call.
    ''' </summary>
    Private Sub MoveBack1_0_0_O_B02()
        If m_Back_No = 1 Then
            If m_Haikei_No = 2 Then
                For i = 0 To 5
                    ' Unlike modes 0, 1 and 3, this mode stores Dx as a negative number and adds
                    ' it. The time term also uses m_GameTime itself rather than m_GameTime - 201.
                    If i = 0 Then ch_Back1_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 1)
                    If i = 1 Then ch_Back1_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 2)
                    If i = 2 Then ch_Back1_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 3)
                    If i = 3 Then ch_Back1_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 4)
                    If i = 4 Then ch_Back1_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 5)
                    If i = 5 Then ch_Back1_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 6)
                    ' Sets Dy to 0 on every pass, which pins each slot's vertical position to row
                    ' 0 below.
                    If m_Back_No = 1 Then ch_Back1_0_0_O_B00_Dy(i) = 0
                    ' The speed is recomputed on every call, but the position only advances inside
                    ' the 201 to 20000 window. Outside that window each slot stays where it
                    ' stopped.
                    If m_GameTime >= 201 And m_GameTime <= 20000 Then
                        ch_Back1_0_0_O_B00_Px(i) += ch_Back1_0_0_O_B00_Dx(i)
                        ch_Back1_0_0_O_B00_Py(i) = ch_Back1_0_0_O_B00_Dy(i)
                    End If
                    ' Each slot wraps back to 0 on its own after travelling B1280. Because the
                    ' slots move at different speeds, they wrap at different times.
                    If ch_Back1_0_0_O_B00_Px(i) <= -B1280 Then
                        ch_Back1_0_0_O_B00_Px(i) = 0
                    End If
                Next
            End If
        End If

    End Sub
End Class
