<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A VB array bound is inclusive. ReDim a(ch_Back1_0_0_O_B00_MAX) gives 6 slots, indexes 0 to
    ''' 5, and every _MAX constant below works the same way.
    ''' </summary>
    Const ch_Back1_0_0_O_B00_MAX As Integer = 5
    ''' <summary>
    ''' Integer fields of a class start at 0 when the form is created, so every coordinate, counter
    ''' and flag declared here reads 0 until code assigns it.
    ''' </summary>
    Dim ch_Jiki1_1_Px As Integer
    Dim ch_Jiki1_1_Py As Integer
    Dim ch_Jiki1_1_Dx As Integer
    Dim ch_Jiki1_1_Dy As Integer
    Dim ch_Jiki1_1_Sx1_1 As Integer
    Dim ch_Jiki1_1_Sx1_2 As Integer
    Dim ch_Jiki1_1_Sy1_1 As Integer
    Dim ch_Jiki1_1_Sy1_2 As Integer
    Dim ch_Jiki1_1_BkfCt1_1 As Integer
    Dim ch_Jiki1_1_BkfCnt1_1 As Integer
    Dim ch_Jiki1_1_BkfCt1_2 As Integer
    Dim ch_Jiki1_1_BkfCnt1_2 As Integer
    Dim ch_Jiki1_1_BonBon As Integer
    Dim ch_Jiki1_1_BonBon_Cnt As Integer
    Dim ch_Jiki1_1_BonBon2 As Integer
    Dim ch_Jiki1_1_BonBon2_Cnt As Integer
    Dim ch_Jiki1_1_Acnt As Integer
    Dim ch_Jiki1_1_Acn As Integer
    Dim ch_Jiki1_1_Bmnt As Integer
    Dim ch_Jiki1_1_Bmn As Integer
    ''' <summary>
    ''' ch_Jiki1_1_Active is an Integer, not a Boolean, so any test of it compares numbers and it
    ''' can hold more than two values.
    ''' </summary>
    Dim ch_Jiki1_1_Active As Integer

    Dim ch_Jiki1_1_Shot1_1_Py_Ft As Integer
    Dim ch_Jiki1_1_Shot1_1_Py_St As Integer

    ''' <summary>
    ''' By the inclusive-bound rule, 7 gives 8 slots, indexes 0 to 7. A loop over such an array must
    ''' run For i = 0 To the constant, not to the constant minus one, or the last slot is skipped.
    ''' </summary>
    Const ch_Jiki1_1_Stb1_1_Shot1_1_MAX As Integer = 7

    ''' <summary>
    ''' 128 gives 129 slots, 0 to 128. The counter on the next line is a separate Integer, and
    ''' nothing in its declaration limits it to that range.
    ''' </summary>
    Const ch_Jiki1_1_Bakuhatuen1_1_0_MAX As Integer = 128
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_cnt As Integer

    ''' <summary>
    ''' 64 gives 65 slots, about half of the 129 given by ch_Jiki1_1_Bakuhatuen1_1_0_MAX.
    ''' </summary>
    Const ch_Teki1_1_Bakuhatuen1_1_0_MAX As Integer = 64

    ''' <summary>
    ''' The four C_V1 bounds of 19 give 20 slots each. The groups that follow grow to 40, 60, 80,
    ''' 100, 140 and 180 slots as their bounds rise from 39 to 179.
    ''' </summary>
    Const ch_Teki1_1_C_V1_Val0_0_0_MAX As Integer = 19

    Const ch_Teki1_1_C_V1_Val1_0_0_MAX As Integer = 19

    Const ch_Teki1_1_C_V1_Val2_0_0_MAX As Integer = 19

    Const ch_Teki1_1_C_V1_Val3_0_0_MAX As Integer = 19

    Const ch_Teki1_1_UD_V2_Val0_0_0_MAX As Integer = 39

    Const ch_Teki1_1_CRS_V2_Val0_0_0_MAX As Integer = 39

    Const ch_Teki1_1_V3_Val0_0_0_MAX As Integer = 59

    Const ch_Teki1_1_V3_Val1_0_0_MAX As Integer = 59

    Const ch_Teki1_1_V4_Val0_0_0_MAX As Integer = 79

    Const ch_Teki1_1_MJ_V5_Val0_0_0_MAX As Integer = 99

    Const ch_Teki1_1_V5_Val0_0_0_MAX As Integer = 99

    Const ch_Teki1_1_V5_Val1_0_0_MAX As Integer = 99

    Const ch_Teki1_1_V7_Val0_0_0_MAX As Integer = 139

    Const ch_Teki1_1_V9_Val0_0_0_MAX As Integer = 179

    ''' <summary>
    ''' Both V36 bounds of 35 give 36 slots, indexes 0 to 35.
    ''' </summary>
    Const ch_Teki1_1_V36_Val0_0_0_MAX As Integer = 35

    Const ch_Teki1_1_V36_Val0_0_1_MAX As Integer = 35

    ''' <summary>
    ''' The six V18_108 bounds of 107 give 108 slots each, indexes 0 to 107.
    ''' </summary>
    Const ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX As Integer = 107

    Const ch_Teki1_1_V18_108_En_U_Val0_0_0_MAX As Integer = 107

    Const ch_Teki1_1_V18_108_En_U_Val1_0_0_MAX As Integer = 107

    Const ch_Teki1_1_V18_108_En_D_Val0_0_0_MAX As Integer = 107

    Const ch_Teki1_1_V18_108_En_D_Val1_0_0_MAX As Integer = 107

    Const ch_Teki1_1_V18_108_En_D_Val2_0_0_MAX As Integer = 107

    ''' <summary>
    ''' Each Bw bound of 19 gives 20 slots, the same size as the C_V1 group.
    ''' </summary>
    Const ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX As Integer = 19

    Const ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX As Integer = 19

    Const ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX As Integer = 19

    Const ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX As Integer = 19

    Const ch_Teki1_1_Bw_D_V1_Val1_0_0_MAX As Integer = 19

    Const ch_Teki1_1_Bw_D_V1_Val2_0_0_MAX As Integer = 19

    ''' <summary>
    ''' 2 gives only 3 slots, indexes 0 to 2, the smallest bound declared here.
    ''' </summary>
    Const ch_Teki1_1_BLA_L_V1_Val0_0_0_MAX As Integer = 2

    Const ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_MAX As Integer = 19

    Const ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_MAX As Integer = 19

    ''' <summary>
    ''' This constant sits after the arrays it bounds. Order does not matter, because a constant in
    ''' a class is visible throughout the class.
    ''' </summary>
    Const ch_Item1_1_MAX As Integer = 8

    ''' <summary>
    ''' These four StaffRoll Integers use the same Px, Py, Dx, Dy suffixes as the ch_Jiki1_1 fields
    ''' and also start at 0.
    ''' </summary>
    Dim ch_StaffRoll1_1_Px As Integer
    Dim ch_StaffRoll1_1_Py As Integer
    Dim ch_StaffRoll1_1_Dx As Integer
    Dim ch_StaffRoll1_1_Dy As Integer

    'Component Designer 用
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class bind to these items with a Handles clause, and
    ''' reassigning such a field moves those bindings to the new object. Friend makes the items
    ''' reachable from any code in the same assembly.
    ''' </summary>
    Friend WithEvents ShotNo6ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo7ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo8ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo9ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo10ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo11ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VersionNoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FormToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' TitleBarOn and TitleBarOff are two separate items rather than one checked item, and
    ''' MousePlayOn and MousePlayOff below follow the same pattern.
    ''' </summary>
    Friend WithEvents TitleBarOnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TitleBarOffToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OptionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StopToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ScoreToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CircleLineGageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MutekiModeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuuGageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StaffRollKazarigataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InputToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MousePlayOnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MousePlayOffToolStripMenuItem As ToolStripMenuItem
End Class
