' Advances per-slot animation counters for type-1 enemies and draws one layered enemy sprite onto
' a bitmap. Each counter routine steps a phase counter for slot ti1_1, but only while that slot's
' X position lies inside a fixed window. It turns the phase into an angle that either swings back
' and forth or wraps around. The draw routine reads the swinging Rtk1_2 angle and other per-slot
' offset arrays indexed by the same slot. It uses them to rotate and place image layers, where
' later draws cover earlier ones.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	' 他のフォームファイルで描画を行う為に必要

    '敵処理    
    '**************************************************************    
    '敵、角度処理共
    Private Sub Tama1_1_KakuDo2(ByVal ti1_1 As Integer) '敵１＿タイプ１処理    
        ' Stepping stops while X is outside -260..1040, so the angle freezes off screen. A
        ' 361-step cycle moves Rot1_2 up 90, down 180 and up 90, so it swings between start+90 and
        ' start-90 and returns to its start.
        If (ch_Teki1_1_Px(ti1_1) >= -260) And (ch_Teki1_1_Px(ti1_1) <= 1040) Then
            ch_Teki1_1_Rot1_1(ti1_1) += 1
            If (ch_Teki1_1_Rot1_1(ti1_1) >= 1) And (ch_Teki1_1_Rot1_1(ti1_1) <= 90) Then
                ch_Teki1_1_Rot1_2(ti1_1) += 1
            End If
            If (ch_Teki1_1_Rot1_1(ti1_1) >= 91) And (ch_Teki1_1_Rot1_1(ti1_1) <= 180) Then
                ch_Teki1_1_Rot1_2(ti1_1) -= 1
            End If
            If (ch_Teki1_1_Rot1_1(ti1_1) >= 181) And (ch_Teki1_1_Rot1_1(ti1_1) <= 270) Then
                ch_Teki1_1_Rot1_2(ti1_1) -= 1
            End If
            If (ch_Teki1_1_Rot1_1(ti1_1) >= 271) And (ch_Teki1_1_Rot1_1(ti1_1) <= 360) Then
                ch_Teki1_1_Rot1_2(ti1_1) += 1
            End If
            ' A phase of 361 matches no branch, so that call leaves Rot1_2 unchanged before the
            ' reset to 0. The next call starts again at phase 1.
            If ch_Teki1_1_Rot1_1(ti1_1) >= 361 Then ch_Teki1_1_Rot1_1(ti1_1) = 0
        End If
    End Sub
    '**************************************************************    
    Private Sub Enkei1_1_KakuDo2(ByVal ti1_1 As Integer) '敵１＿タイプ２処理    
        If (ch_Teki1_1_Px(ti1_1) >= -260) And (ch_Teki1_1_Px(ti1_1) <= 1040) Then
            ' Rot1_3 stays within 0..359: from 359 it becomes 360 and is reset to 0 in the same
            ' call.
            ch_Teki1_1_Rot1_3(ti1_1) += 1
            If ch_Teki1_1_Rot1_3(ti1_1) >= 360 Then ch_Teki1_1_Rot1_3(ti1_1) = 0
        End If
    End Sub
    Private Sub RoboFoot1_1_KakuDo2(ByVal ti1_1 As Integer) '敵１用：足用自転関係    
        ' The X window here is wider (-660..1940) than in the other two routines, so this angle
        ' keeps moving further off screen.
        If (ch_Teki1_1_Px(ti1_1) >= -660) And (ch_Teki1_1_Px(ti1_1) <= 1940) Then
            ' Same shape as the 360-step swing above, scaled to 80 steps. Rtk1_2 goes +20, -40,
            ' +20, so it stays within start±20. Phase 81 is an idle step before the reset to 0.
            ch_Teki1_1_Rtk1_1(ti1_1) += 1
            If (ch_Teki1_1_Rtk1_1(ti1_1) >= 1) And (ch_Teki1_1_Rtk1_1(ti1_1) <= 20) Then
                ch_Teki1_1_Rtk1_2(ti1_1) += 1
            End If
            If (ch_Teki1_1_Rtk1_1(ti1_1) >= 21) And (ch_Teki1_1_Rtk1_1(ti1_1) <= 40) Then
                ch_Teki1_1_Rtk1_2(ti1_1) -= 1
            End If
            If (ch_Teki1_1_Rtk1_1(ti1_1) >= 41) And (ch_Teki1_1_Rtk1_1(ti1_1) <= 60) Then
                ch_Teki1_1_Rtk1_2(ti1_1) -= 1
            End If

            If (ch_Teki1_1_Rtk1_1(ti1_1) >= 61) And (ch_Teki1_1_Rtk1_1(ti1_1) <= 80) Then
                ch_Teki1_1_Rtk1_2(ti1_1) += 1
            End If
            If ch_Teki1_1_Rtk1_1(ti1_1) >= 81 Then ch_Teki1_1_Rtk1_1(ti1_1) = 0
        End If
    End Sub
    Private Sub DisplayTeki1_1_Fbs56_No1(ByVal CanvasWork As Bitmap, ByVal ti1_1 As Integer)
        ' gCanvas draws untransformed layers. Each rotated layer gets its own Graphics on the same
        ' bitmap, so its Transform never affects gCanvas.
        Using gCanvas As Graphics = Graphics.FromImage(CanvasWork)
        Dim gfpb As Graphics
        Dim imgMatrix0 As New System.Drawing.Drawing2D.Matrix
        ' The pivot is (Px+124, Py+25), which is 39 px below the top of the 328x148 part drawn at
        ' (Px+124, Py-14). The part swings by the Rtk1_2 angle around that pivot.
        imgMatrix0.RotateAt(ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 204 + 328, ch_Teki1_1_Py(ti1_1) - 109 + 95 + 39))
        gfpb = Graphics.FromImage(CanvasWork)
        gfpb.Transform = imgMatrix0
        ' The width shrinks by 17 per BkfCnt1_1 step. For example, 0 gives 170 and 10 gives 0.
        gfpb.DrawImage(PicZak1_Robo01_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 204 + 328 + 305, ch_Teki1_1_Py(ti1_1) - 109 + 95 + 41, 170 - 17 * ch_Teki1_1_BkfCnt1_1(ti1_1), 34)
        gfpb.DrawImage(PicZak1_Robo01.Image, ch_Teki1_1_Px(ti1_1) - 204 + 328, ch_Teki1_1_Py(ti1_1) - 109 + 95, 328, 148)
        gfpb.Dispose()
        imgMatrix0.Dispose()
        ' The body is drawn after the rotated part, so it covers the overlapping area of that
        ' part.
        gCanvas.DrawImage(PicZak1_Robo00.Image, ch_Teki1_1_Px(ti1_1) - 204, ch_Teki1_1_Py(ti1_1) - 109, 438, 248)
        '==========================================================================================================================        
        gCanvas.DrawImage(PicFbs0_4.Image, ch_Teki1_1_Px(ti1_1) - 204 - 118, ch_Teki1_1_Py(ti1_1) - 109 + 117, 240, 86)
        '--
        Dim gfpb2 As Graphics
        Dim imgMatrix2 As New System.Drawing.Drawing2D.Matrix
        ' The same images rotate by the negated angle around the same pivot, so this copy swings
        ' opposite to the first.
        imgMatrix2.RotateAt(0 - ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 204 + 328, ch_Teki1_1_Py(ti1_1) - 109 + 95 + 39))
        gfpb2 = Graphics.FromImage(CanvasWork)
        gfpb2.Transform = imgMatrix2
        gfpb2.DrawImage(PicZak1_Robo01_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 204 + 328 + 305, ch_Teki1_1_Py(ti1_1) - 109 + 95 + 41, 170 - 17 * ch_Teki1_1_BkfCnt1_1(ti1_1), 34)
        gfpb2.DrawImage(PicZak1_Robo01.Image, ch_Teki1_1_Px(ti1_1) - 204 + 328, ch_Teki1_1_Py(ti1_1) - 109 + 95, 328, 148)
        gfpb2.Dispose()
        imgMatrix2.Dispose()
        '--
        Dim gfpb0 As Graphics
        Dim imgMatrix1 As New System.Drawing.Drawing2D.Matrix
        ' The pivot is 13 px below the top of the strip drawn at this X and Y. Its X follows
        ' 6*Rt1_3 and its Y follows -3*Rt1_10.
        imgMatrix1.RotateAt(16, New Point((ch_Teki1_1_Px(ti1_1) - 204) - 32 + (6 * ch_Teki1_1_Rt1_3(ti1_1)) + 567, (ch_Teki1_1_Py(ti1_1) - 109) + 206 + (-3 * ch_Teki1_1_Rt1_10(ti1_1)) + 115 + 13))
        gfpb0 = Graphics.FromImage(CanvasWork)
        gfpb0.Transform = imgMatrix1
        gfpb0.DrawImage(PicFbs0_3_Bkf00.Image, (ch_Teki1_1_Px(ti1_1) - 204) - 32 + (6 * ch_Teki1_1_Rt1_3(ti1_1)) + 567, (ch_Teki1_1_Py(ti1_1) - 109) + 206 + (-3 * ch_Teki1_1_Rt1_10(ti1_1)) + 115, 210 - 21 * ch_Teki1_1_BkfCnt1_1(ti1_1), 26)
        gfpb0.Dispose()
        imgMatrix1.Dispose()
        Dim gfpb0_3 As Graphics
        Dim imgMatrix1_3 As New System.Drawing.Drawing2D.Matrix
        ' The copy at -16 degrees, together with the +16 copy and the unrotated one drawn next,
        ' fans three strips out from one point.
        imgMatrix1_3.RotateAt(-16, New Point((ch_Teki1_1_Px(ti1_1) - 204) - 32 + (6 * ch_Teki1_1_Rt1_3(ti1_1)) + 567, (ch_Teki1_1_Py(ti1_1) - 109) + 206 + (-3 * ch_Teki1_1_Rt1_10(ti1_1)) + 115 + 13))
        gfpb0_3 = Graphics.FromImage(CanvasWork)
        gfpb0_3.Transform = imgMatrix1_3
        gfpb0_3.DrawImage(PicFbs0_3_Bkf00.Image, (ch_Teki1_1_Px(ti1_1) - 204) - 32 + (6 * ch_Teki1_1_Rt1_3(ti1_1)) + 567, (ch_Teki1_1_Py(ti1_1) - 109) + 206 + (-3 * ch_Teki1_1_Rt1_10(ti1_1)) + 115, 210 - 21 * ch_Teki1_1_BkfCnt1_1(ti1_1), 26)
        gfpb0_3.Dispose()
        imgMatrix1_3.Dispose()
        '--
        gCanvas.DrawImage(PicFbs0_3_Bkf00.Image, (ch_Teki1_1_Px(ti1_1) - 204) - 32 + (6 * ch_Teki1_1_Rt1_3(ti1_1)) + 567, (ch_Teki1_1_Py(ti1_1) - 109) + 206 + (-3 * ch_Teki1_1_Rt1_10(ti1_1)) + 115, 210 - 21 * ch_Teki1_1_BkfCnt1_1(ti1_1), 26)
        ' The 600x300 part is drawn after its three strips, so it sits on top of them. The strips
        ' begin 567 px to the right of its left edge.
        gCanvas.DrawImage(PicFbs0_3.Image, (ch_Teki1_1_Px(ti1_1) - 204) - 32 + (6 * ch_Teki1_1_Rt1_3(ti1_1)), (ch_Teki1_1_Py(ti1_1) - 109) + 206 + (-3 * ch_Teki1_1_Rt1_10(ti1_1)), 600, 300)
        '--
        Dim gfpb2_1 As Graphics
        Dim imgMatrix2_1 As New System.Drawing.Drawing2D.Matrix
        ' The fan repeats for PicFbs0_1 with a pivot 10 px down. Its X follows -4*Rt1_2 and its Y
        ' follows +3*Rt1_10.
        imgMatrix2_1.RotateAt(16, New Point((ch_Teki1_1_Px(ti1_1) - 204) + ((-308) + 365) + (-4 * ch_Teki1_1_Rt1_2(ti1_1)) + 374, (ch_Teki1_1_Py(ti1_1) - 109) + ((-101) + (-90)) + ((3 * ch_Teki1_1_Rt1_10(ti1_1)) + 118 + 10)))
        gfpb2_1 = Graphics.FromImage(CanvasWork)
        gfpb2_1.Transform = imgMatrix2_1
        gfpb2_1.DrawImage(PicFbs0_1_Bkf00.Image, (ch_Teki1_1_Px(ti1_1) - 204) + ((-308) + 365) + (-4 * ch_Teki1_1_Rt1_2(ti1_1)) + 374, (ch_Teki1_1_Py(ti1_1) - 109) + ((-101) + (-90)) + ((3 * ch_Teki1_1_Rt1_10(ti1_1)) + 118), 190 - 19 * ch_Teki1_1_BkfCnt1_1(ti1_1), 20)
        gfpb2_1.Dispose()
        imgMatrix2_1.Dispose()
        Dim gfpb2_3 As Graphics
        Dim imgMatrix2_3 As New System.Drawing.Drawing2D.Matrix
        imgMatrix2_3.RotateAt(-16, New Point((ch_Teki1_1_Px(ti1_1) - 204) + ((-308) + 365) + (-4 * ch_Teki1_1_Rt1_2(ti1_1)) + 374, (ch_Teki1_1_Py(ti1_1) - 109) + ((-101) + (-90)) + ((3 * ch_Teki1_1_Rt1_10(ti1_1)) + 118 + 10)))
        gfpb2_3 = Graphics.FromImage(CanvasWork)
        gfpb2_3.Transform = imgMatrix2_3
        gfpb2_3.DrawImage(PicFbs0_1_Bkf00.Image, (ch_Teki1_1_Px(ti1_1) - 204) + ((-308) + 365) + (-4 * ch_Teki1_1_Rt1_2(ti1_1)) + 374, (ch_Teki1_1_Py(ti1_1) - 109) + ((-101) + (-90)) + ((3 * ch_Teki1_1_Rt1_10(ti1_1)) + 118), 190 - 19 * ch_Teki1_1_BkfCnt1_1(ti1_1), 20)
        gfpb2_3.Dispose()
        imgMatrix2_3.Dispose()
        '--
        gCanvas.DrawImage(PicFbs0_1_Bkf00.Image, (ch_Teki1_1_Px(ti1_1) - 204) + ((-308) + 365) + (-4 * ch_Teki1_1_Rt1_2(ti1_1)) + 374, (ch_Teki1_1_Py(ti1_1) - 109) + ((-101) + (-90)) + ((3 * ch_Teki1_1_Rt1_10(ti1_1)) + 118), 190 - 19 * ch_Teki1_1_BkfCnt1_1(ti1_1), 20)
        ' The strips start 374 px right of this 400x214 part, which is drawn over them.
        gCanvas.DrawImage(PicFbs0_1.Image, (ch_Teki1_1_Px(ti1_1) - 204) + ((-308) + 365) + (-4 * ch_Teki1_1_Rt1_2(ti1_1)), (ch_Teki1_1_Py(ti1_1) - 109) + ((-101) + (-90)) + ((3 * ch_Teki1_1_Rt1_10(ti1_1))), 400, 214)
        '--
        gCanvas.DrawImage(PicFbs0_0.Image, (ch_Teki1_1_Px(ti1_1) - 204) + (-308) + (-6 * ch_Teki1_1_Rt1_2(ti1_1)), (ch_Teki1_1_Py(ti1_1) - 109) + ((-101)) + ((4 * ch_Teki1_1_Rt1_10(ti1_1))), 650, 214)
        '--
        gCanvas.DrawImage(PicFbs0_2.Image, (ch_Teki1_1_Px(ti1_1) - 204) + (-308) + (-141) + (-6 * ch_Teki1_1_Rt1_2(ti1_1)), (ch_Teki1_1_Py(ti1_1) - 109) + ((-101)) + (159) + (4 * ch_Teki1_1_Rt1_10(ti1_1)), 240, 86)
        End Using
    End Sub
    '**************************************************************    

End Class
