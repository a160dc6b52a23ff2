' Moves, hit-tests and draws the curving bullets of enemies 47 to 49 and of the last enemy slot,
' and draws the beam attached to enemy 46. Each bullet keeps its own position, speeds, heading in
' radians, tick counter and active flag in arrays indexed by enemy and slot, and the draw routine
' rotates each sprite by the heading that the move routine steers. Headings change and bullets are
' drawn only when background number 1 is showing, but movement and the hit test run for every
' active bullet on any background. The beam routine works out its position and advances its
' animation while it draws, so its state moves on once per draw call.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "背景番号"
#End Region

#Region "画面スクロール"

#End Region


    ''' <summary>
    ''' Called once per tick for 20 bullet slots per enemy; the heading schedule is keyed to each
    ''' bullet's own counter, so bullets fired at different times curve independently.
    ''' </summary>
    Private Sub MoveTeki1_1_Bw_M_A_D_V1_Val0_0_0()
        '移動
        With Me
            Dim i, j As Int32
            For i = 0 To ch_Teki1_1_MAX
                For j = 0 To 19
                    If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_active(i, j) = 1 Then

                        If m_Back_No = 1 Then
                            ' For enemies 47 to 49, ticks 1 to 3 aim at 40 degrees plus the
                            ' enemy's rotation, ticks 4 to 23 add 7 degrees each (140 degrees in
                            ' total), and ticks 24 to 400 add 0.4 degrees each for a slow spiral.
                            If i >= 47 And i <= 49 Then
                                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) += 1

                                If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) <= 3 Then
                                    ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(i, j) = 40 * Math.PI / 180.0 + (ch_Teki1_1_Rtk1_2(i) * Math.PI / 180.0)
                                End If

                                If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) >= 4 And ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) <= 23 Then
                                    ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(i, j) += 7 * Math.PI / 180.0
                                End If
                                If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) >= 24 And ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) <= 400 Then
                                    ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(i, j) += 0.4 * Math.PI / 180.0
                                End If

                                ' At tick 401 the counter goes back to 0, so the next tick counts
                                ' as tick 1 again and snaps the heading back to the starting aim.
                                If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) >= 401 Then
                                    ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) = 0
                                End If
                            End If

                            If i = ch_Teki1_1_MAX Then
                                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) += 1
                                If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) <= 3 Then
                                    ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(i, j) = 40 * Math.PI / 180.0 + (ch_Teki1_1_Rtk1_2(i) * Math.PI / 180.0)
                                End If

                                ' The last enemy turns 3.5 degrees per tick over ticks 4 to 43.
                                ' Because this range overlaps the next block, ticks 24 to 43 turn
                                ' 3.9 degrees each: 20 × 3.5 + 20 × 3.9 = 148 degrees by tick 43.
                                If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) >= 4 And ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) <= 43 Then
                                    ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(i, j) += 3.5 * Math.PI / 180.0
                                End If
                                If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) >= 24 And ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) <= 400 Then
                                    ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(i, j) += 0.4 * Math.PI / 180.0
                                End If

                                If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) >= 401 Then
                                    ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) = 0
                                End If
                            End If
                        End If

                        ' dx and dy are separate speed scales on the cosine and sine, so unequal
                        ' values stretch the path into an ellipse instead of a circle.
                        ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j) += ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(i, j))
                        ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(i, j) += ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(i, j))
                        ' The margin is 60 pixels left and right of the B1280-wide area but
                        ' reaches from -600 to 1320 vertically. A bullet that leaves it is parked
                        ' at a fixed point with zero speed and cleared, which frees its slot; its
                        ' tick counter is left as it was.
                        If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j) <= -60 * 1 Or ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j) >= B1280 * 1 + 60 * 1 Or ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(i, j) <= -600 * 1 Or ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(i, j) >= 1200 * 1 + 120 * 1 Then
                            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j) = 3830
                            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(i, j) = 355
                            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dx(i, j) = 0
                            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dy(i, j) = 0
                            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_active(i, j) = 0
                        End If

                        ' The hit test only runs once x is above 0. The Or lets it through
                        ' whenever the player is active or BonBon is still 0.
                        If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j) > 0 Then
                            If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                                ' A bullet point counts as a hit inside a 40 by 20 box, offset 30
                                ' to 70 right and 20 to 40 down from the player's Px, Py; a hit
                                ' sets BonBon to 1.
                                If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 70 Then
                                    If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 40 Then
                                        ch_Jiki1_1_BonBon = 1
                                    End If
                                End If
                            End If

                        End If


                    End If
                Next
            Next
        End With
    End Sub


    ''' <summary>
    ''' Draws only on background 1, with separate loops for enemies 47 to 49 and for the last enemy,
    ''' because they use different sprite sizes.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_M_A_D_V1_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        If m_Back_No = 1 Then
            For i As Integer = 47 To 49
                For j As Integer = 0 To 19
                    If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim m As System.Drawing.Drawing2D.Matrix = New System.Drawing.Drawing2D.Matrix()
                        ' The heading is turned into degrees and half a turn is added, then CInt
                        ' rounds it to a whole degree. The sprite is rotated about the bullet's
                        ' own centre.
                        m.RotateAt(CInt(180 + ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(i, j) * 180 / Math.PI), New System.Drawing.Point(CInt(ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(i, j))))

                        ' A new Graphics and Matrix is made and disposed for every bullet, so the
                        ' transform cannot carry over into the next draw.
                        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        If i >= 47 And i <= 49 Then
                            ' The 46 by 16 sprite is offset by half its size (23, 8) so that x, y
                            ' sits at its centre, which is also the rotation pivot.
                            g.DrawImage(PicZak1_Robo01_Val00.Image, New System.Drawing.Rectangle(New Point(CInt(ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j) - (23)), CInt(ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(i, j) - (8))), New Size(46, 16)), New System.Drawing.Rectangle(New Point(0, 0), New Size(46, 16)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next

            For i As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For j As Integer = 0 To 19
                    If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim m As System.Drawing.Drawing2D.Matrix = New System.Drawing.Drawing2D.Matrix()
                        m.RotateAt(CInt(180 + ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(i, j) * 180 / Math.PI), New System.Drawing.Point(CInt(ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(i, j))))

                        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        If i = ch_Teki1_1_MAX Then
                            ' The 56 by 16 sprite is offset by 28, half its width, which keeps it
                            ' centred on the pivot.
                            g.DrawImage(PicZak1_Robo01_Val01.Image, New System.Drawing.Rectangle(New Point(CInt(ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j) - (30 - 2)), CInt(ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(i, j) - (8))), New Size(56, 16)), New System.Drawing.Rectangle(New Point(0, 0), New Size(56, 16)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next
        End If
    End Sub


    ''' <summary>
    ''' Resets the three beam slots of every enemy to a far off-screen point of -3000, -3000, with
    ''' zero speed, zeroed animation counters and the flag cleared.
    ''' </summary>
    Private Sub InitTeki1_1_BLA_C_V1_Val0_0_0()
        With Me
            Dim i, j As Int32
            For i = 0 To ch_Teki1_1_MAX
                For j = 0 To 2
                    ch_Teki1_1_BLA_C_V1_Val0_0_0_x(i, j) = -3000
                    ch_Teki1_1_BLA_C_V1_Val0_0_0_y(i, j) = -3000
                    ch_Teki1_1_BLA_C_V1_Val0_0_0_dx(i, j) = 0
                    ch_Teki1_1_BLA_C_V1_Val0_0_0_dy(i, j) = 0
                    ch_Teki1_1_BLA_C_V1_Val0_0_0_acnt(i, j) = 0
                    ch_Teki1_1_BLA_C_V1_Val0_0_0_acn(i, j) = 0
                    ch_Teki1_1_BLA_C_V1_Val0_0_0_active(i, j) = 0
                Next
            Next
        End With
    End Sub
    Private Sub DrawTeki1_1_BLA_C_V1_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        If m_Back_No = 1 Then
            For i As Integer = 0 To ch_Teki1_1_MAX
                For j As Integer = 0 To 2
                    ' Only enemy 46 has a beam, and only while its x is between 300 and 980. All
                    ' three slots take the same position, and each slot keeps its own animation
                    ' counter.
                    If i = 46 Then

                        If ch_Teki1_1_Px(i) >= 300 And ch_Teki1_1_Px(i) <= 980 Then
                            ' Drawing happens while the slot's flag is 0, which is the state the
                            ' init routine leaves it in.
                            If ch_Teki1_1_BLA_C_V1_Val0_0_0_active(i, j) = 0 Then
                                '敵の座標の換算
                                ch_Teki1_1_BLA_C_V1_Val0_0_0_x(i, j) = ch_Teki1_1_Px(i) * 1 - 185 * 1 - 1200 * 1 + 42 * 1
                                ' With the line above, the beam's left edge is Px minus 1343 and
                                ' its reference y is Py plus 32. For example, Px = 500 gives x =
                                ' -843, so the 1200-wide image ends at 357, 143 pixels left of the
                                ' enemy.
                                ch_Teki1_1_BLA_C_V1_Val0_0_0_y(i, j) = ch_Teki1_1_Py(i) * 1 - 135 * 1 + 167 * 1
                                ' Frame trace: acnt going 1, 2, 3, 4 gives acn 1 to 4. At acnt 5,
                                ' acn briefly becomes 5 but both counters are reset before
                                ' drawing, so frame 0 is shown. The sheet therefore needs five
                                ' rows, 0 to 4.
                                ch_Teki1_1_BLA_C_V1_Val0_0_0_acnt(i, j) += 1
                                If ch_Teki1_1_BLA_C_V1_Val0_0_0_acnt(i, j) >= 0 And ch_Teki1_1_BLA_C_V1_Val0_0_0_acnt(i, j) <= 5 Then
                                    ch_Teki1_1_BLA_C_V1_Val0_0_0_acn(i, j) += 1
                                End If
                                If ch_Teki1_1_BLA_C_V1_Val0_0_0_acnt(i, j) >= 5 Then
                                    ch_Teki1_1_BLA_C_V1_Val0_0_0_acn(i, j) = 0
                                    ch_Teki1_1_BLA_C_V1_Val0_0_0_acnt(i, j) = 0
                                End If

                                ' While the enemy's BonBon_Cnt is 0 to 2, both layers are drawn at
                                ' full height: 80 and 90 pixel rows, chosen by acn. The second
                                ' layer sits 5 pixels higher.
                                If ch_Teki1_1_BonBon_Cnt(i) >= 0 And ch_Teki1_1_BonBon_Cnt(i) <= 3 - 1 Then
                                    Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                    g.DrawImage(PicBOSS1_LA00.Image, New System.Drawing.Rectangle(New Point(CInt(ch_Teki1_1_BLA_C_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_BLA_C_V1_Val0_0_0_y(i, j) - (16 * 1 + 24 * 1))), New Size(1200 * 1, 80 * 1)), New System.Drawing.Rectangle(New Point(CInt(0 * 1), CInt(80 * 1 * ch_Teki1_1_BLA_C_V1_Val0_0_0_acn(i, j))), New Size(1200 * 1, 80 * 1)), GraphicsUnit.Pixel)
                                    g.DrawImage(PicBOSS1_LA01.Image, New System.Drawing.Rectangle(New Point(CInt(ch_Teki1_1_BLA_C_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_BLA_C_V1_Val0_0_0_y(i, j) - (19 * 1 + 26 * 1))), New Size(1200 * 1, 90 * 1)), New System.Drawing.Rectangle(New Point(CInt(0 * 1), CInt(90 * 1 * ch_Teki1_1_BLA_C_V1_Val0_0_0_acn(i, j))), New Size(1200 * 1, 90 * 1)), GraphicsUnit.Pixel)
                                    g.Dispose()
                                End If
                                ' From count 3 to 22, the destination height shrinks while its top
                                ' stays fixed, squashing the full source frame. The first layer
                                ' runs 80, 76, ... down to 4 at count 22. From 23 on, nothing is
                                ' drawn.
                                If ch_Teki1_1_BonBon_Cnt(i) >= 0 + 3 And ch_Teki1_1_BonBon_Cnt(i) <= 22 Then
                                    Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                    g.DrawImage(PicBOSS1_LA00.Image, New System.Drawing.Rectangle(New Point(CInt(ch_Teki1_1_BLA_C_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_BLA_C_V1_Val0_0_0_y(i, j) - (16 * 1 + 24 * 1))), New Size(1200 * 1, (80 * 1 - 4 * 1 * (ch_Teki1_1_BonBon_Cnt(i) - 3)))), New System.Drawing.Rectangle(New Point(CInt(0 * 1), CInt(80 * 1 * ch_Teki1_1_BLA_C_V1_Val0_0_0_acn(i, j))), New Size(1200 * 1, 80 * 1)), GraphicsUnit.Pixel)

                                    ' This layer loses 4.5 pixels per count. At count 22 the
                                    ' height is 4.5, which CInt rounds to the even value 4.
                                    g.DrawImage(PicBOSS1_LA01.Image, New System.Drawing.Rectangle(New Point(CInt(ch_Teki1_1_BLA_C_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_BLA_C_V1_Val0_0_0_y(i, j) - (19 * 1 + 26 * 1))), New Size(1200 * 1, CInt(90 * 1 - 4.5 * 1 * (ch_Teki1_1_BonBon_Cnt(i) - 3)))), New System.Drawing.Rectangle(New Point(CInt(0 * 1), CInt(90 * 1 * ch_Teki1_1_BLA_C_V1_Val0_0_0_acn(i, j))), New Size(1200 * 1, 90 * 1)), GraphicsUnit.Pixel)
                                    g.Dispose()
                                End If
                            End If
                        End If
                    End If
                Next
            Next
        End If
    End Sub

End Class
