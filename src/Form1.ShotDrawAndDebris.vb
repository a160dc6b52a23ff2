' Draws the ch_Jiki1_1_Shot1_1 shot pool onto a work bitmap, tests each shot against the
' ch_Teki1_1 enemies it is flagged against, and runs a pool of eight debris pieces for each enemy
' and shot pair. The shot display picks a sprite from the shot type ch_Jiki1_1_Shot1_1_No and the
' slot's band of 50. On a hit it draws impact sprites, deactivates the shot and clears its Stb
' flag. MoveJiki1_1_Stb1_1_Shot1_1 spawns debris at the enemy while that same Stb flag is 1, and
' clears the flag once a piece leaves the play area; DisplayJiki1_1_Shot1_1_1_Stb1_1_1 draws the
' active pieces. The Init methods park their pools off-canvas and inactive, and all of this state
' lives in Form1 fields shared with the rest of the class.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws every active shot for m_Jiki_No = 1, rotated by its own angle, and checks it against
    ''' each enemy whose Stb entry is set. A shot is only hidden here on a hit, so any movement or
    ''' expiry of shots happens outside this method.
    ''' </summary>
    Private Sub DisplayJiki1_1Shot1_1_1(ByVal CanvasWork As Bitmap)
        ' Shots are neither drawn nor hit-tested while m_GameTime is below -1199.
        If m_GameTime >= -1199 Then
            For c_counter = 0 To ch_Jiki1_1_Shot1_1_MAX
                If (ch_Jiki1_1_Shot1_1_Active(c_counter) = 1 And m_Jiki_No = 1) Then
                    ' For shot types 0 to 11 a set Stf flag is reset to 0 here. Nothing else in
                    ' this method reads it.
                    If ch_Jiki1_1_Shot1_1_Stf(c_counter) = 1 Then
                        If (ch_Jiki1_1_Shot1_1_No >= 0 And ch_Jiki1_1_Shot1_1_No <= 11) Then
                            If (m_Back_No = 0 Or m_Back_No = 1) Then
                            End If
                            ch_Jiki1_1_Shot1_1_Stf(c_counter) = 0
                        End If
                    End If
                    If c_counter >= 0 And c_counter <= ch_Jiki1_1_Shot1_1_MAX Then
                        ' A fresh matrix and Graphics are built for each shot and disposed at the
                        ' end of its iteration, so one shot's rotation never carries over to the
                        ' next.
                        Dim MyTransform As New System.Drawing.Drawing2D.Matrix
                        ' Dr is in radians and RotateAt wants degrees, so Dr = π/2 becomes 90°.
                        ' The pivot is the shot's own position, which makes the sprite spin about
                        ' its centre.
                        MyTransform.RotateAt(CSng(ch_Jiki1_1_Shot1_1_Dr(c_counter) * 180 / Math.PI), New Point(ch_Jiki1_1_Shot1_1_Px(c_counter), ch_Jiki1_1_Shot1_1_Py(c_counter)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = MyTransform
                        ' Sprites are drawn only while m_Back_No is 0 or 1. With any other value
                        ' the shot is invisible, but the hit test below still runs.
                        If (m_Back_No = 0 Or m_Back_No = 1) Then
                            ' Type 0 draws only slots 0 to 149, in three bands of 50: PicMYLZ1, 2
                            ' and 3. For example, slot 120 gets PicMYLZ3. Active slots from 150 up
                            ' get no sprite but are still hit-tested.
                            If ch_Jiki1_1_Shot1_1_No = 0 Then
                                If c_counter >= 0 And c_counter <= 49 Then
                                    ' The 60×60 source is placed with its top-left at (Px−30,
                                    ' Py−30), so Px/Py is the sprite centre. For example, Px = 400
                                    ' gives a draw at x = 370.
                                    g.DrawImage(PicMYLZ1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 50 And c_counter <= 99 Then
                                    g.DrawImage(PicMYLZ2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 100 And c_counter <= 149 Then
                                    g.DrawImage(PicMYLZ3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                End If
                            End If
                            ' Type 1 repeats type 0's bands and extends them to slot 249,
                            ' alternating PicMYLZ2 and PicMYLZ3 for the bands from 150.
                            If ch_Jiki1_1_Shot1_1_No = 1 Then
                                If c_counter >= 0 And c_counter <= 49 Then
                                    g.DrawImage(PicMYLZ1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 50 And c_counter <= 99 Then
                                    g.DrawImage(PicMYLZ2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 100 And c_counter <= 149 Then
                                    g.DrawImage(PicMYLZ3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 150 And c_counter <= 199 Then
                                    g.DrawImage(PicMYLZ2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 200 And c_counter <= 249 Then
                                    g.DrawImage(PicMYLZ3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                End If
                            End If
                            ' Type 2 keeps alternating PicMYLZ2 and PicMYLZ3 up to
                            ' ch_Jiki1_1_Shot1_1_MAX. The last band starts at 300 and runs to
                            ' whatever MAX is.
                            If ch_Jiki1_1_Shot1_1_No = 2 Then
                                If c_counter >= 0 And c_counter <= 49 Then
                                    g.DrawImage(PicMYLZ1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 50 And c_counter <= 99 Then
                                    g.DrawImage(PicMYLZ2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 100 And c_counter <= 149 Then
                                    g.DrawImage(PicMYLZ3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 150 And c_counter <= 199 Then
                                    g.DrawImage(PicMYLZ2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 200 And c_counter <= 249 Then
                                    g.DrawImage(PicMYLZ3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 250 And c_counter <= 299 Then
                                    g.DrawImage(PicMYLZ2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 300 And c_counter <= ch_Jiki1_1_Shot1_1_MAX Then
                                    g.DrawImage(PicMYLZ3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                End If
                            End If
                            ' Types 3 and 4 use the 60×30 PicMyShot1 sprites. Type 3 stops at slot
                            ' 249, with one image per band: 1_0 to 1_4.
                            If ch_Jiki1_1_Shot1_1_No = 3 Then
                                If c_counter >= 0 And c_counter <= 49 Then
                                    ' The offsets of −30 and −15 are half of 60 and 30, which
                                    ' keeps the smaller sprite centred on Px/Py like the 60×60
                                    ' ones.
                                    g.DrawImage(PicMyShot1_0.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 50 And c_counter <= 99 Then
                                    g.DrawImage(PicMyShot1_1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 100 And c_counter <= 149 Then
                                    g.DrawImage(PicMyShot1_2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 150 And c_counter <= 199 Then
                                    g.DrawImage(PicMyShot1_3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 200 And c_counter <= 249 Then
                                    g.DrawImage(PicMyShot1_4.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                End If
                            End If
                            ' Type 4 uses the same five bands as type 3. It then alternates
                            ' PicMyShot1_3 and 1_4 for slots 250 up to MAX.
                            If ch_Jiki1_1_Shot1_1_No = 4 Then
                                If c_counter >= 0 And c_counter <= 49 Then
                                    g.DrawImage(PicMyShot1_0.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 50 And c_counter <= 99 Then
                                    g.DrawImage(PicMyShot1_1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 100 And c_counter <= 149 Then
                                    g.DrawImage(PicMyShot1_2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 150 And c_counter <= 199 Then
                                    g.DrawImage(PicMyShot1_3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 200 And c_counter <= 249 Then
                                    g.DrawImage(PicMyShot1_4.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 250 And c_counter <= 299 Then
                                    g.DrawImage(PicMyShot1_3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 300 And c_counter <= ch_Jiki1_1_Shot1_1_MAX Then
                                    g.DrawImage(PicMyShot1_4.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                End If
                            End If
                            ' Types 5 and 9 use the 60×40 PicMyShot2 sprites, centred with offsets
                            ' of −30 and −20. Only slots 0 to 249 get a sprite.
                            If ch_Jiki1_1_Shot1_1_No = 5 Or ch_Jiki1_1_Shot1_1_No = 9 Then
                                If c_counter >= 0 And c_counter <= 49 Then
                                    g.DrawImage(PicMyShot2_0.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 50 And c_counter <= 99 Then
                                    g.DrawImage(PicMyShot2_1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 100 And c_counter <= 149 Then
                                    g.DrawImage(PicMyShot2_2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 150 And c_counter <= 199 Then
                                    g.DrawImage(PicMyShot2_3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 200 And c_counter <= 249 Then
                                    g.DrawImage(PicMyShot2_4.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                End If
                            End If
                            ' Types 6, 7, 8, 10 and 11 use the same sprites as 5 and 9. They also
                            ' cover slots 250 up to MAX by alternating PicMyShot2_3 and 2_4.
                            If ch_Jiki1_1_Shot1_1_No = 6 Or ch_Jiki1_1_Shot1_1_No = 7 Or ch_Jiki1_1_Shot1_1_No = 8 Or ch_Jiki1_1_Shot1_1_No = 10 Or ch_Jiki1_1_Shot1_1_No = 11 Then
                                If c_counter >= 0 And c_counter <= 49 Then
                                    g.DrawImage(PicMyShot2_0.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 50 And c_counter <= 99 Then
                                    g.DrawImage(PicMyShot2_1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 100 And c_counter <= 149 Then
                                    g.DrawImage(PicMyShot2_2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 150 And c_counter <= 199 Then
                                    g.DrawImage(PicMyShot2_3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 200 And c_counter <= 249 Then
                                    g.DrawImage(PicMyShot2_4.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 250 And c_counter <= 299 Then
                                    g.DrawImage(PicMyShot2_3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                End If
                                If c_counter >= 300 And c_counter <= ch_Jiki1_1_Shot1_1_MAX Then
                                    g.DrawImage(PicMyShot2_4.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(c_counter) - 30, ch_Jiki1_1_Shot1_1_Py(c_counter) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                End If
                            End If
                        End If
                        ' The hit test uses the Stb table indexed (shot, enemy), the reverse of
                        ' the (enemy, shot, piece) order used by the debris arrays.
                        For c_counter2 = 0 To ch_Teki1_1_MAX
                            If ch_Jiki1_1_Shot1_1_Stb(c_counter, c_counter2) = 1 Then
                                ' An enemy counts only if its Px is at least −120 and its BonBon
                                ' is 0. The box accepts shot x from TekiPx−50 to TekiPx+30 and
                                ' shot y from TekiPy−30 to TekiPy+30. For example, an enemy at
                                ' (400, 200) is hit by a shot at (360, 220) but not one at (345,
                                ' 220).
                                If ch_Teki1_1_Px(c_counter2) >= -120 And ch_Teki1_1_BonBon(c_counter2) = 0 And ch_Jiki1_1_Shot1_1_Px(c_counter) + 50 >= ch_Teki1_1_Px(c_counter2) And ch_Jiki1_1_Shot1_1_Px(c_counter) <= ch_Teki1_1_Px(c_counter2) + 30 And ch_Jiki1_1_Shot1_1_Py(c_counter) + 30 >= ch_Teki1_1_Py(c_counter2) And ch_Jiki1_1_Shot1_1_Py(c_counter) <= ch_Teki1_1_Py(c_counter2) + 30 Then
                                    ' The four 38×30 impact sprites go at y = Py−30, Py, Py−45 and
                                    ' Py+15, the last two shifted 10 px left. They are drawn
                                    ' through the rotated Graphics, so they turn with the shot.
                                    g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(c_counter), ch_Jiki1_1_Shot1_1_Py(c_counter) - 15 - 15, 38, 30)
                                    g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(c_counter), ch_Jiki1_1_Shot1_1_Py(c_counter) - 15 + 15, 38, 30)
                                    g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(c_counter) - 10, ch_Jiki1_1_Shot1_1_Py(c_counter) - 15 - 30, 38, 30)
                                    g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(c_counter) - 10, ch_Jiki1_1_Shot1_1_Py(c_counter) - 15 + 30, 38, 30)
                                    ' Only this shot's flag for this enemy is cleared, and the
                                    ' loop keeps going. That lets one shot register hits on
                                    ' several enemies in the same frame. Since
                                    ' MoveJiki1_1_Stb1_1_Shot1_1 spawns debris from this same
                                    ' flag, the order of the two calls within a frame decides
                                    ' whether the hit still spawns debris.
                                    ch_Jiki1_1_Shot1_1_Active(c_counter) = 0
                                    ch_Jiki1_1_Shot1_1_Stb(c_counter, c_counter2) = 0
                                End If
                            End If
                        Next
                        ' Disposing per shot releases the GDI handles that are created anew on
                        ' each pass.
                        g.Dispose()
                        MyTransform.Dispose()
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Resets all eight debris pieces for every enemy and shot pair. Each piece is parked at
    ''' (−2550, −3550), far outside the −100 to 1380 by −100 to 820 area the move step checks, with
    ''' zero velocity and inactive.
    ''' </summary>
    Private Sub InitJiki1_1_Stb1_1_Shot1_1()
        For c_counter = 0 To ch_Teki1_1_MAX
            For c_counter2 = 0 To ch_Jiki1_1_Shot1_1_MAX
                For c_counter3 = 0 To 7
                    ch_Jiki1_1_Stb1_1_Shot1_1_Px(c_counter, c_counter2, c_counter3) = -2550
                    ch_Jiki1_1_Stb1_1_Shot1_1_Py(c_counter, c_counter2, c_counter3) = -3550
                    ch_Jiki1_1_Stb1_1_Shot1_1_Dx(c_counter, c_counter2, c_counter3) = 0
                    ch_Jiki1_1_Stb1_1_Shot1_1_Dy(c_counter, c_counter2, c_counter3) = 0
                    ch_Jiki1_1_Stb1_1_Shot1_1_Active(c_counter, c_counter2, c_counter3) = 0
                    ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(c_counter, c_counter2, c_counter3) = 0
                Next
            Next
        Next
    End Sub
    ''' <summary>
    ''' Advances the debris pieces once per call. While Stb(shot, enemy) is 1, any inactive piece
    ''' for that pair is re-spawned at the enemy's centre. Active pieces move by their velocity
    ''' until they leave the play area.
    ''' </summary>
    Private Sub MoveJiki1_1_Stb1_1_Shot1_1()
        For c_counter = 0 To ch_Teki1_1_MAX
            For c_counter2 = 0 To ch_Jiki1_1_Shot1_1_MAX
                For c_counter3 = 0 To 7
                    ' Spawning happens before the move within the same iteration, so a new piece
                    ' moves one step on the call that spawns it. The first frame with the flag set
                    ' arms all eight pieces at once.
                    If ch_Jiki1_1_Stb1_1_Shot1_1_Active(c_counter, c_counter2, c_counter3) = 0 And ch_Jiki1_1_Shot1_1_Stb(c_counter2, c_counter) = 1 Then
                        ' The +15 offsets place the spawn at the centre of the enemy's 30×30 hit
                        ' box used in the shot hit test.
                        ch_Jiki1_1_Stb1_1_Shot1_1_Px(c_counter, c_counter2, c_counter3) = ch_Teki1_1_Px(c_counter) + 15
                        ch_Jiki1_1_Stb1_1_Shot1_1_Py(c_counter, c_counter2, c_counter3) = ch_Teki1_1_Py(c_counter) + 15
                        ' Each velocity component is the difference of two Next(20) draws, shifted
                        ' down by 4. With Next(20) giving 0 to 19, a component lies between −23
                        ' and 15.
                        ch_Jiki1_1_Stb1_1_Shot1_1_Dx(c_counter, c_counter2, c_counter3) = Rnd.Next(20) - Rnd.Next(20) - 4
                        ch_Jiki1_1_Stb1_1_Shot1_1_Dy(c_counter, c_counter2, c_counter3) = Rnd.Next(20) - Rnd.Next(20) - 4
                        ch_Jiki1_1_Stb1_1_Shot1_1_Active(c_counter, c_counter2, c_counter3) = 1
                        ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(c_counter, c_counter2, c_counter3) = 0
                    End If
                    If ch_Jiki1_1_Stb1_1_Shot1_1_Active(c_counter, c_counter2, c_counter3) = 1 Then
                        ch_Jiki1_1_Stb1_1_Shot1_1_Px(c_counter, c_counter2, c_counter3) += ch_Jiki1_1_Stb1_1_Shot1_1_Dx(c_counter, c_counter2, c_counter3)
                        ch_Jiki1_1_Stb1_1_Shot1_1_Py(c_counter, c_counter2, c_counter3) += ch_Jiki1_1_Stb1_1_Shot1_1_Dy(c_counter, c_counter2, c_counter3)
                        ' After the first move, a component between −4 and 0 is replaced by 20.
                        ' For example, Dx = −2 moves the piece 2 px left once, then 20 px right on
                        ' every later call. Components outside that band keep their value.
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Dx(c_counter, c_counter2, c_counter3) >= -4 And ch_Jiki1_1_Stb1_1_Shot1_1_Dx(c_counter, c_counter2, c_counter3) <= 0 Then
                            ch_Jiki1_1_Stb1_1_Shot1_1_Dx(c_counter, c_counter2, c_counter3) = 20
                        End If
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Dy(c_counter, c_counter2, c_counter3) >= -4 And ch_Jiki1_1_Stb1_1_Shot1_1_Dy(c_counter, c_counter2, c_counter3) <= 0 Then
                            ch_Jiki1_1_Stb1_1_Shot1_1_Dy(c_counter, c_counter2, c_counter3) = 20
                        End If
                        ' A piece is retired once x reaches −100 or 1380, or y reaches −100 or
                        ' 820. Both tests are inclusive.
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Px(c_counter, c_counter2, c_counter3) <= -100 Or ch_Jiki1_1_Stb1_1_Shot1_1_Px(c_counter, c_counter2, c_counter3) >= 1380 Or ch_Jiki1_1_Stb1_1_Shot1_1_Py(c_counter, c_counter2, c_counter3) <= -100 Or ch_Jiki1_1_Stb1_1_Shot1_1_Py(c_counter, c_counter2, c_counter3) >= 820 Then
                            ch_Jiki1_1_Stb1_1_Shot1_1_Px(c_counter, c_counter2, c_counter3) = -2550
                            ch_Jiki1_1_Stb1_1_Shot1_1_Py(c_counter, c_counter2, c_counter3) = -3550
                            ' Clearing the pair's flag when any one piece exits stops further
                            ' re-spawns for that pair. The pieces still active carry on until they
                            ' too leave.
                            ch_Jiki1_1_Shot1_1_Stb(c_counter2, c_counter) = 0
                            ch_Jiki1_1_Stb1_1_Shot1_1_Active(c_counter, c_counter2, c_counter3) = 0
                        End If
                    End If
                Next
            Next
        Next
    End Sub
    ''' <summary>
    ''' Draws each active debris piece without any rotation, and only while m_Teki_Bakuen_On is 1.
    ''' Movement happens in MoveJiki1_1_Stb1_1_Shot1_1 regardless of this switch.
    ''' </summary>
    Private Sub DisplayJiki1_1_Shot1_1_1_Stb1_1_1(ByVal CanvasWork As Bitmap)
        If m_Teki_Bakuen_On = 1 Then
            For c_counter = 0 To ch_Teki1_1_MAX
                For c_counter2 = 0 To ch_Jiki1_1_Shot1_1_MAX
                    For c_counter3 = 0 To 7
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Active(c_counter, c_counter2, c_counter3) = 1 Then
                            ' A Graphics is created and disposed for each active piece rather than
                            ' once per call.
                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            ' Piece index c3 selects the 8×8 cell at x = 8·c3 in PicHahenen_0_7
                            ' and scales it to 16−2·c3 pixels square. The offset −8+c3 keeps it
                            ' centred on the piece's position. For example, c3 = 3 draws 10×10 at
                            ' (Px−5, Py−5), and c3 = 7 draws 2×2 at (Px−1, Py−1).
                            g.DrawImage(PicHahenen_0_7.Image, New Rectangle(New Point(ch_Jiki1_1_Stb1_1_Shot1_1_Px(c_counter, c_counter2, c_counter3) - 8 + c_counter3, ch_Jiki1_1_Stb1_1_Shot1_1_Py(c_counter, c_counter2, c_counter3) - 8 + c_counter3), New Size(16 - 2 * c_counter3, 16 - 2 * c_counter3)), New Rectangle(New Point(8 * c_counter3, 0), New Size(8, 8)), GraphicsUnit.Pixel)
                            g.Dispose()
                        End If
                    Next
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Returns every slot of the ch_Jiki1_1_Bakuhatuen1_1_0 pool to the parked position (−2550,
    ''' −3550), with zero motion values and inactive.
    ''' </summary>
    Private Sub InitJiki1_1_Bakuhatuen1_1_0()
        For c_counter = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX
            ch_Jiki1_1_Bakuhatuen1_1_0_x(c_counter) = -2550
            ch_Jiki1_1_Bakuhatuen1_1_0_y(c_counter) = -3550
            ch_Jiki1_1_Bakuhatuen1_1_0_dx(c_counter) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_dy(c_counter) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_drt(c_counter) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_dr(c_counter) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_active(c_counter) = 0
        Next
        ' The pool counter goes back to 0 alongside the slots, so the pool's state and its counter
        ' are reset together.
        ch_Jiki1_1_Bakuhatuen1_1_0_cnt = 0
    End Sub
End Class
