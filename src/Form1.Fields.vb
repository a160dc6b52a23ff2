' Declares the state that Form1 keeps between calls: score and option counters, input fields, an
' off-screen bitmap, and many groups of parallel arrays. In each group one index picks a slot, and
' each array holds one property of that slot, such as x, y, dx, dy, dr, drt, counters and an
' active entry. Two-dimensional groups use their first index, 0 to 56, as the owning slot and
' their second index as a sub-slot, and each has a companion _cnt array with one entry per owning
' slot. Every array is given a fixed upper bound and is allocated when the form is constructed.
' Inside this class the name Rnd refers to the Random field declared below, so the VB runtime's
' own Rnd function can only be reached through the VB alias imported here.
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Media
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'ver0.07β版（2010/07/29）　マウスモードの動きを良くする（動作ルーチンを一時作成）
    '製作終了。２部構成、ボス4体登場
    '第1部（開発終了、完了）
    Private CanvasWork As New Bitmap(B1280, B720)
    ''' <summary>
    ''' The Public fields from here on can be read and written from outside Form1 as well as by its
    ''' own methods. The Integer fields default to 0 unless an initializer is given.
    ''' </summary>
    Public m_Back_No As Integer = 0
    ''' <summary>
    ''' This field starts at -1600 rather than 0. Any comparison of it against zero or a positive
    ''' threshold stays false until it has grown by more than 1600, so changing this initializer
    ''' shifts every such check by the same amount.
    ''' </summary>
    Public m_GameTime As Integer = -1600
    ''' <summary>
    ''' m_Score and m_HiScore both start at 0 on every new Form1, and this file does nothing to load
    ''' or carry over m_HiScore.
    ''' </summary>
    Public m_Score As Integer = 0
    Public m_HiScore As Integer = 0
    ''' <summary>
    ''' The _On fields are Integers used as switches, not Booleans. Each starts at 1, except
    ''' m_Muteki_On, which starts at 0, so code that tests them must compare against these same
    ''' numbers.
    ''' </summary>
    Public m_Score_On As Integer = 1
    ''' <summary>
    ''' These five counters all start at 0 and are independent Integers, so m_Totalsuu is not kept
    ''' equal to the sum of the others by anything in this file.
    ''' </summary>
    Public m_Gekituisuu As Integer = 0
    Public m_Itemusuu As Integer = 0
    Public m_CoinItemusuu As Integer = 0
    Public m_Bladesuu As Integer = 0
    Public m_Totalsuu As Integer = 0
    ''' <summary>
    ''' m_Jiki_No starts at 1, not 0, and m_Jiki_Suu starts at 10.
    ''' </summary>
    Public m_Jiki_No As Integer = 1
    Public m_Jiki_Suu As Integer = 10
    Public m_Jiki_Suu_Gage_On As Integer = 1
    Public m_Gage_On As Integer = 1
    ''' <summary>
    ''' Each of the four direction fields is an Integer that starts at 0. Because they are form
    ''' fields rather than locals, a value written in one call is still there in the next.
    ''' </summary>
    Public Keys_Up As Integer = 0
    Public Keys_Down As Integer = 0
    Public Keys_Left As Integer = 0
    Public Keys_Right As Integer = 0
    Public Tenmetu As Integer = 0
    ''' <summary>
    ''' Like m_Score_On, each of these _On switches starts at 1, except m_Muteki_On, which starts at
    ''' 0. m_Item_Level starts at 5.
    ''' </summary>
    Public m_SpeedUp_On As Integer = 1
    Public m_Shot_Bakuen_On As Integer = 1
    Public m_Teki_Bakuen_On As Integer = 1
    Public m_Muteki_On As Integer = 0
    Public m_Itemu_On As Integer = 1
    Public m_Item_Level As Integer = 5

    ''' <summary>
    ''' At class level, Dim declares a Private field, exactly like the Private declarations below.
    ''' D2_1D is therefore visible only inside Form1.
    ''' </summary>
    Dim D2_1D As Integer = 0
    Public m_Kz_Staff_Roll_On As Integer = 1

    ''' <summary>
    ''' m_Haikei_No starts at 4 and m_Mouse_Play_On starts at 1, while Click_Shot_No and
    ''' m_Version_No start at 0. All four are Private because they are declared with Dim.
    ''' </summary>
    Dim m_Haikei_No As Integer = 4
    Dim m_Mouse_Play_On As Integer = 1
    Dim Click_Shot_No As Integer = 0
    Dim m_Version_No As Integer = 0

#Region "事前定数、変数宣言"
    '背景１
    Private ch_Back1_0_0_O_B00_Px(5) As Integer
    ''' <summary>
    ''' Together with the Px array just above, these six arrays each have upper bound 5, which gives
    ''' six slots from 0 to 5. Slot k in one array belongs with slot k in every other array of the
    ''' group.
    ''' </summary>
    Private ch_Back1_0_0_O_B00_Py(5) As Integer
    Private ch_Back1_0_0_O_B00_Dx(5) As Integer
    Private ch_Back1_0_0_O_B00_Dy(5) As Integer
    Private ch_Back1_0_0_O_B00_Rt1_1(5) As Integer
    Private ch_Back1_0_0_O_B00_Rt1_2(5) As Integer

    'ジキ１（ノーマルジキ）
    'ジキの初期設定
    Private ch_Jiki1_1_Shot1_1_Px(349) As Integer
    ''' <summary>
    ''' The shot group has 350 slots, indexed 0 to 349, and every array in it must be indexed with
    ''' the same slot number. Any loop over the group must stop at 349, because index 350 raises an
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private ch_Jiki1_1_Shot1_1_Py(349) As Integer
    Private ch_Jiki1_1_Shot1_1_Dx(349) As Integer
    Private ch_Jiki1_1_Shot1_1_Dy(349) As Integer
    Private ch_Jiki1_1_Shot1_1_Active(349) As Integer
    Private ch_Jiki1_1_Shot1_1_Stf(349) As Integer
    ''' <summary>
    ''' This array is two-dimensional, 350 by 57, for 19,950 entries. Its second bound, 56, matches
    ''' the 0 to 56 range of the ch_Teki1_1 arrays, so one entry can be addressed by a shot slot and
    ''' a Teki slot together.
    ''' </summary>
    Private ch_Jiki1_1_Shot1_1_Stb(349, 56) As Integer
    ''' <summary>
    ''' This is a single Integer rather than an array, so one value is shared by all 350 shot slots.
    ''' </summary>
    Private ch_Jiki1_1_Shot1_1_No As Integer = 0
    Private ch_Jiki1_1_Shot1_1_Ant(349) As Integer
    Private ch_Jiki1_1_Shot1_1_Drt(349) As Integer
    ''' <summary>
    ''' Dr holds a Double, while its sibling Drt holds an Integer, so only Dr can keep a fractional
    ''' value.
    ''' </summary>
    Private ch_Jiki1_1_Shot1_1_Dr(349) As Double

    '球体の初期設定
    Private ch_Jiki1_1_Stb1_1_Shot1_1_Px(56, 349, 7) As Integer
    ''' <summary>
    ''' These six arrays are three-dimensional, with 57 × 350 × 8 = 159,600 entries each, about
    ''' 957,600 Integers (roughly 3.8 MB) in all, allocated at construction. The index order is (0
    ''' to 56, 0 to 349, 0 to 7), which reverses the order used by ch_Jiki1_1_Shot1_1_Stb, so a shot
    ''' slot and a Teki slot must swap places when moving between the two.
    ''' </summary>
    Private ch_Jiki1_1_Stb1_1_Shot1_1_Py(56, 349, 7) As Integer
    Private ch_Jiki1_1_Stb1_1_Shot1_1_Dx(56, 349, 7) As Integer
    Private ch_Jiki1_1_Stb1_1_Shot1_1_Dy(56, 349, 7) As Integer
    Private ch_Jiki1_1_Stb1_1_Shot1_1_Active(56, 349, 7) As Integer
    Private ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(56, 349, 7) As Integer
    '爆発波紋の初期設定
    Private ch_Jiki1_1_Bakuhatuen1_1_0_x(128) As Integer
    ''' <summary>
    ''' The Jiki burst group has 129 slots, indexed 0 to 128, and has no stf array, unlike the later
    ''' Teki sub-groups.
    ''' </summary>
    Private ch_Jiki1_1_Bakuhatuen1_1_0_y(128) As Integer
    Private ch_Jiki1_1_Bakuhatuen1_1_0_dx(128) As Integer
    Private ch_Jiki1_1_Bakuhatuen1_1_0_dy(128) As Integer
    Private ch_Jiki1_1_Bakuhatuen1_1_0_dr(128) As Double
    Private ch_Jiki1_1_Bakuhatuen1_1_0_drt(128) As Integer
    Private ch_Jiki1_1_Bakuhatuen1_1_0_acnt(128) As Integer
    Private ch_Jiki1_1_Bakuhatuen1_1_0_bonbon(128) As Integer
    Private ch_Jiki1_1_Bakuhatuen1_1_0_bonbon_cnt(128) As Integer
    Private ch_Jiki1_1_Bakuhatuen1_1_0_active(128) As Integer

    '敵１０１の設定
    '敵関連
    Private ch_Teki1_1_Px(56) As Integer
    ''' <summary>
    ''' Each single-dimension Teki array has 57 slots, indexed 0 to 56. The same index also selects
    ''' the first dimension of every two-dimensional ch_Teki1_1 group and of the ch_Item1_1 arrays
    ''' below.
    ''' </summary>
    Private ch_Teki1_1_Py(56) As Integer
    Private ch_Teki1_1_Dx(56) As Integer
    Private ch_Teki1_1_Dy(56) As Integer

    ''' <summary>
    ''' BonBon, BonBon_Cnt and Active are per-slot Integers, and all three start at 0 for all 57
    ''' slots.
    ''' </summary>
    Private ch_Teki1_1_BonBon(56) As Integer
    Private ch_Teki1_1_BonBon_Cnt(56) As Integer
    Private ch_Teki1_1_Active(56) As Integer

    '登場関係　移動
    'Moveは方向です。
    Private ch_Teki1_1_Mrt1_1(56) As Integer
    ''' <summary>
    ''' Rt1_1 through Rt1_18 make eighteen parallel per-slot Integers, but only the first four have
    ''' a matching Rot array. Code written for Rt1_5 and above has no Rot entry to pair with.
    ''' </summary>
    Private ch_Teki1_1_Mr1_1(56) As Integer
    Private ch_Teki1_1_Drt1_1(56) As Integer
    Private ch_Teki1_1_Dr1_1(56) As Integer
    Private ch_Teki1_1_Rt1_1(56) As Integer
    Private ch_Teki1_1_Rot1_1(56) As Integer
    Private ch_Teki1_1_Rt1_2(56) As Integer
    Private ch_Teki1_1_Rot1_2(56) As Integer
    Private ch_Teki1_1_Rt1_3(56) As Integer
    Private ch_Teki1_1_Rot1_3(56) As Integer
    Private ch_Teki1_1_Rt1_4(56) As Integer
    Private ch_Teki1_1_Rot1_4(56) As Integer
    Private ch_Teki1_1_Rt1_5(56) As Integer
    Private ch_Teki1_1_Rt1_6(56) As Integer
    Private ch_Teki1_1_Rt1_7(56) As Integer
    Private ch_Teki1_1_Rt1_8(56) As Integer
    Private ch_Teki1_1_Rt1_9(56) As Integer
    Private ch_Teki1_1_Rt1_10(56) As Integer
    Private ch_Teki1_1_Rt1_11(56) As Integer
    Private ch_Teki1_1_Rt1_12(56) As Integer
    Private ch_Teki1_1_Rt1_13(56) As Integer
    Private ch_Teki1_1_Rt1_14(56) As Integer
    Private ch_Teki1_1_Rt1_15(56) As Integer
    Private ch_Teki1_1_Rt1_16(56) As Integer
    Private ch_Teki1_1_Rt1_17(56) As Integer
    Private ch_Teki1_1_Rt1_18(56) As Integer

    ''' <summary>
    ''' Rtk1_1 through Rtk1_8 are eight more per-slot Integers over the same 57 Teki slots.
    ''' </summary>
    Private ch_Teki1_1_Rtk1_1(56) As Integer
    Private ch_Teki1_1_Rtk1_2(56) As Integer
    Private ch_Teki1_1_Rtk1_3(56) As Integer
    Private ch_Teki1_1_Rtk1_4(56) As Integer
    Private ch_Teki1_1_Rtk1_5(56) As Integer
    Private ch_Teki1_1_Rtk1_6(56) As Integer
    Private ch_Teki1_1_Rtk1_7(56) As Integer
    Private ch_Teki1_1_Rtk1_8(56) As Integer

    ''' <summary>
    ''' Sx and Sy each come in two variants, _1 and _2, sharing one Sxyt1_1 per slot. BkfCt1_1 and
    ''' BkfCnt1_1 are separate Integers.
    ''' </summary>
    Private ch_Teki1_1_Sxyt1_1(56) As Integer
    Private ch_Teki1_1_Sx1_1(56) As Integer
    Private ch_Teki1_1_Sx1_2(56) As Integer
    Private ch_Teki1_1_Sy1_1(56) As Integer
    Private ch_Teki1_1_Sy1_2(56) As Integer
    Private ch_Teki1_1_BkfCt1_1(56) As Integer
    Private ch_Teki1_1_BkfCnt1_1(56) As Integer

    ''' <summary>
    ''' Acnt1_1 and Acn1_1 are two separate per-slot Integers over the same 57 slots.
    ''' </summary>
    Private ch_Teki1_1_Acnt1_1(56) As Integer
    Private ch_Teki1_1_Acn1_1(56) As Integer

    ''' <summary>
    ''' Each owning Teki slot has 65 burst sub-slots, indexed 0 to 64, so each array holds 57 × 65 =
    ''' 3,705 entries.
    ''' </summary>
    Private ch_Teki1_1_Bakuhatuen1_1_0_x(56, 64) As Integer
    Private ch_Teki1_1_Bakuhatuen1_1_0_y(56, 64) As Integer
    Private ch_Teki1_1_Bakuhatuen1_1_0_dx(56, 64) As Integer
    Private ch_Teki1_1_Bakuhatuen1_1_0_dy(56, 64) As Integer
    Private ch_Teki1_1_Bakuhatuen1_1_0_dr(56, 64) As Double
    Private ch_Teki1_1_Bakuhatuen1_1_0_drt(56, 64) As Integer
    Private ch_Teki1_1_Bakuhatuen1_1_0_acnt(56, 64) As Integer
    Private ch_Teki1_1_Bakuhatuen1_1_0_bonbon(56, 64) As Integer
    Private ch_Teki1_1_Bakuhatuen1_1_0_bonbon_cnt(56, 64) As Integer
    Private ch_Teki1_1_Bakuhatuen1_1_0_active(56, 64) As Integer
    ''' <summary>
    ''' This array holds one count per owning Teki slot rather than one per sub-slot.
    ''' </summary>
    Private ch_Teki1_1_Bakuhatuen1_1_0_cnt(56) As Integer

    ''' <summary>
    ''' The C_V1 groups Val0 through Val3 share one shape: 20 sub-slots, indexed 0 to 19, for each
    ''' of the 57 owners. In these groups x and y are Doubles, while dx and dy are Integers, so only
    ''' the position fields can hold fractions.
    ''' </summary>
    Private ch_Teki1_1_C_V1_Val0_0_0_x(56, 19) As Double
    Private ch_Teki1_1_C_V1_Val0_0_0_y(56, 19) As Double
    Private ch_Teki1_1_C_V1_Val0_0_0_dx(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val0_0_0_dy(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val0_0_0_dr(56, 19) As Double
    Private ch_Teki1_1_C_V1_Val0_0_0_drt(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val0_0_0_acnt(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val0_0_0_stf(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val0_0_0_bonbon(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val0_0_0_active(56, 19) As Integer
    ''' <summary>
    ''' Each of these _cnt arrays has one entry per owner, and its value applies to that owner's
    ''' sub-slots in the same Val group only.
    ''' </summary>
    Private ch_Teki1_1_C_V1_Val0_0_0_cnt(56) As Integer
    Private ch_Teki1_1_C_V1_Val1_0_0_x(56, 19) As Double
    Private ch_Teki1_1_C_V1_Val1_0_0_y(56, 19) As Double
    Private ch_Teki1_1_C_V1_Val1_0_0_dx(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val1_0_0_dy(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val1_0_0_dr(56, 19) As Double
    Private ch_Teki1_1_C_V1_Val1_0_0_drt(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val1_0_0_acnt(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val1_0_0_stf(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val1_0_0_bonbon(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val1_0_0_bonbon_cnt(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val1_0_0_active(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val1_0_0_cnt(56) As Integer
    Private ch_Teki1_1_C_V1_Val2_0_0_x(56, 19) As Double
    Private ch_Teki1_1_C_V1_Val2_0_0_y(56, 19) As Double
    Private ch_Teki1_1_C_V1_Val2_0_0_dx(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val2_0_0_dy(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val2_0_0_dr(56, 19) As Double
    Private ch_Teki1_1_C_V1_Val2_0_0_drt(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val2_0_0_acnt(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val2_0_0_stf(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val2_0_0_bonbon(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val2_0_0_bonbon_cnt(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val2_0_0_active(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val2_0_0_cnt(56) As Integer
    Private ch_Teki1_1_C_V1_Val3_0_0_x(56, 19) As Double
    Private ch_Teki1_1_C_V1_Val3_0_0_y(56, 19) As Double
    Private ch_Teki1_1_C_V1_Val3_0_0_dx(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val3_0_0_dy(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val3_0_0_dr(56, 19) As Double
    Private ch_Teki1_1_C_V1_Val3_0_0_drt(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val3_0_0_acnt(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val3_0_0_stf(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val3_0_0_bonbon(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val3_0_0_bonbon_cnt(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val3_0_0_active(56, 19) As Integer
    Private ch_Teki1_1_C_V1_Val3_0_0_cnt(56) As Integer

    ''' <summary>
    ''' UD_V2 has 40 sub-slots per owner, indexed 0 to 39, and CRS_V2 below has the same shape.
    ''' </summary>
    Private ch_Teki1_1_UD_V2_Val0_0_0_x(56, 39) As Double
    Private ch_Teki1_1_UD_V2_Val0_0_0_y(56, 39) As Double
    Private ch_Teki1_1_UD_V2_Val0_0_0_dx(56, 39) As Integer
    Private ch_Teki1_1_UD_V2_Val0_0_0_dy(56, 39) As Integer
    Private ch_Teki1_1_UD_V2_Val0_0_0_dr(56, 39) As Double
    Private ch_Teki1_1_UD_V2_Val0_0_0_drt(56, 39) As Integer
    Private ch_Teki1_1_UD_V2_Val0_0_0_acnt(56, 39) As Integer
    Private ch_Teki1_1_UD_V2_Val0_0_0_stf(56, 39) As Integer
    Private ch_Teki1_1_UD_V2_Val0_0_0_bonbon(56, 39) As Integer
    Private ch_Teki1_1_UD_V2_Val0_0_0_bonbon_cnt(56, 39) As Integer
    Private ch_Teki1_1_UD_V2_Val0_0_0_active(56, 39) As Integer
    Private ch_Teki1_1_UD_V2_Val0_0_0_cnt(56) As Integer

    ''' <summary>
    ''' CRS_V2 has the same 40-sub-slot layout and the same set of eleven arrays plus _cnt as UD_V2
    ''' above.
    ''' </summary>
    Private ch_Teki1_1_CRS_V2_Val0_0_0_x(56, 39) As Double
    Private ch_Teki1_1_CRS_V2_Val0_0_0_y(56, 39) As Double
    Private ch_Teki1_1_CRS_V2_Val0_0_0_dx(56, 39) As Integer
    Private ch_Teki1_1_CRS_V2_Val0_0_0_dy(56, 39) As Integer
    Private ch_Teki1_1_CRS_V2_Val0_0_0_dr(56, 39) As Double
    Private ch_Teki1_1_CRS_V2_Val0_0_0_drt(56, 39) As Integer
    Private ch_Teki1_1_CRS_V2_Val0_0_0_acnt(56, 39) As Integer
    Private ch_Teki1_1_CRS_V2_Val0_0_0_stf(56, 39) As Integer
    Private ch_Teki1_1_CRS_V2_Val0_0_0_bonbon(56, 39) As Integer
    Private ch_Teki1_1_CRS_V2_Val0_0_0_bonbon_cnt(56, 39) As Integer
    Private ch_Teki1_1_CRS_V2_Val0_0_0_active(56, 39) As Integer
    Private ch_Teki1_1_CRS_V2_Val0_0_0_cnt(56) As Integer

    ''' <summary>
    ''' Across the Vn groups, the sub-slot count is 20 times the number after V. V3 has 60 slots (0
    ''' to 59), V4 has 80, V5 has 100, V7 has 140 and V9 has 180.
    ''' </summary>
    Private ch_Teki1_1_V3_Val0_0_0_x(56, 59) As Double
    Private ch_Teki1_1_V3_Val0_0_0_y(56, 59) As Double
    Private ch_Teki1_1_V3_Val0_0_0_dx(56, 59) As Integer
    Private ch_Teki1_1_V3_Val0_0_0_dy(56, 59) As Integer
    Private ch_Teki1_1_V3_Val0_0_0_dr(56, 59) As Double
    Private ch_Teki1_1_V3_Val0_0_0_drt(56, 59) As Integer
    Private ch_Teki1_1_V3_Val0_0_0_acnt(56, 59) As Integer
    Private ch_Teki1_1_V3_Val0_0_0_stf(56, 59) As Integer
    Private ch_Teki1_1_V3_Val0_0_0_bonbon(56, 59) As Integer
    Private ch_Teki1_1_V3_Val0_0_0_bonbon_cnt(56, 59) As Integer
    Private ch_Teki1_1_V3_Val0_0_0_active(56, 59) As Integer
    Private ch_Teki1_1_V3_Val0_0_0_cnt(56) As Integer
    Private ch_Teki1_1_V3_Val1_0_0_x(56, 59) As Double
    Private ch_Teki1_1_V3_Val1_0_0_y(56, 59) As Double
    Private ch_Teki1_1_V3_Val1_0_0_dx(56, 59) As Integer
    Private ch_Teki1_1_V3_Val1_0_0_dy(56, 59) As Integer
    Private ch_Teki1_1_V3_Val1_0_0_dr(56, 59) As Double
    Private ch_Teki1_1_V3_Val1_0_0_drt(56, 59) As Integer
    Private ch_Teki1_1_V3_Val1_0_0_acnt(56, 59) As Integer
    Private ch_Teki1_1_V3_Val1_0_0_stf(56, 59) As Integer
    Private ch_Teki1_1_V3_Val1_0_0_bonbon(56, 59) As Integer
    Private ch_Teki1_1_V3_Val1_0_0_bonbon_cnt(56, 59) As Integer
    Private ch_Teki1_1_V3_Val1_0_0_active(56, 59) As Integer
    Private ch_Teki1_1_V3_Val1_0_0_cnt(56) As Integer

    ''' <summary>
    ''' V4 has 80 sub-slots, indexed 0 to 79, for each of the 57 owners.
    ''' </summary>
    Private ch_Teki1_1_V4_Val0_0_0_x(56, 79) As Double
    Private ch_Teki1_1_V4_Val0_0_0_y(56, 79) As Double
    Private ch_Teki1_1_V4_Val0_0_0_dx(56, 79) As Integer
    Private ch_Teki1_1_V4_Val0_0_0_dy(56, 79) As Integer
    Private ch_Teki1_1_V4_Val0_0_0_dr(56, 79) As Double
    Private ch_Teki1_1_V4_Val0_0_0_drt(56, 79) As Integer
    Private ch_Teki1_1_V4_Val0_0_0_acnt(56, 79) As Integer
    Private ch_Teki1_1_V4_Val0_0_0_stf(56, 79) As Integer
    Private ch_Teki1_1_V4_Val0_0_0_bonbon(56, 79) As Integer
    Private ch_Teki1_1_V4_Val0_0_0_bonbon_cnt(56, 79) As Integer
    Private ch_Teki1_1_V4_Val0_0_0_active(56, 79) As Integer
    Private ch_Teki1_1_V4_Val0_0_0_cnt(56) As Integer

    ''' <summary>
    ''' MJ_V5 has the same 100-sub-slot shape as the two V5 groups that follow, but it is a separate
    ''' set of arrays.
    ''' </summary>
    Private ch_Teki1_1_MJ_V5_Val0_0_0_x(56, 99) As Double
    Private ch_Teki1_1_MJ_V5_Val0_0_0_y(56, 99) As Double
    Private ch_Teki1_1_MJ_V5_Val0_0_0_dx(56, 99) As Integer
    Private ch_Teki1_1_MJ_V5_Val0_0_0_dy(56, 99) As Integer
    Private ch_Teki1_1_MJ_V5_Val0_0_0_dr(56, 99) As Double
    Private ch_Teki1_1_MJ_V5_Val0_0_0_drt(56, 99) As Integer
    Private ch_Teki1_1_MJ_V5_Val0_0_0_acnt(56, 99) As Integer
    Private ch_Teki1_1_MJ_V5_Val0_0_0_stf(56, 99) As Integer
    Private ch_Teki1_1_MJ_V5_Val0_0_0_bonbon(56, 99) As Integer
    Private ch_Teki1_1_MJ_V5_Val0_0_0_bonbon_cnt(56, 99) As Integer
    Private ch_Teki1_1_MJ_V5_Val0_0_0_active(56, 99) As Integer
    Private ch_Teki1_1_MJ_V5_Val0_0_0_cnt(56) As Integer

    ''' <summary>
    ''' The two V5 groups, Val0 and Val1, differ only in name. Each has 57 × 100 = 5,700 entries per
    ''' array.
    ''' </summary>
    Private ch_Teki1_1_V5_Val0_0_0_x(56, 99) As Double
    Private ch_Teki1_1_V5_Val0_0_0_y(56, 99) As Double
    Private ch_Teki1_1_V5_Val0_0_0_dx(56, 99) As Integer
    Private ch_Teki1_1_V5_Val0_0_0_dy(56, 99) As Integer
    Private ch_Teki1_1_V5_Val0_0_0_dr(56, 99) As Double
    Private ch_Teki1_1_V5_Val0_0_0_drt(56, 99) As Integer
    Private ch_Teki1_1_V5_Val0_0_0_acnt(56, 99) As Integer
    Private ch_Teki1_1_V5_Val0_0_0_stf(56, 99) As Integer
    Private ch_Teki1_1_V5_Val0_0_0_bonbon(56, 99) As Integer
    Private ch_Teki1_1_V5_Val0_0_0_bonbon_cnt(56, 99) As Integer
    Private ch_Teki1_1_V5_Val0_0_0_active(56, 99) As Integer
    Private ch_Teki1_1_V5_Val0_0_0_cnt(56) As Integer
    Private ch_Teki1_1_V5_Val1_0_0_x(56, 99) As Double
    Private ch_Teki1_1_V5_Val1_0_0_y(56, 99) As Double
    Private ch_Teki1_1_V5_Val1_0_0_dx(56, 99) As Integer
    Private ch_Teki1_1_V5_Val1_0_0_dy(56, 99) As Integer
    Private ch_Teki1_1_V5_Val1_0_0_dr(56, 99) As Double
    Private ch_Teki1_1_V5_Val1_0_0_drt(56, 99) As Integer
    Private ch_Teki1_1_V5_Val1_0_0_acnt(56, 99) As Integer
    Private ch_Teki1_1_V5_Val1_0_0_stf(56, 99) As Integer
    Private ch_Teki1_1_V5_Val1_0_0_bonbon(56, 99) As Integer
    Private ch_Teki1_1_V5_Val1_0_0_bonbon_cnt(56, 99) As Integer
    Private ch_Teki1_1_V5_Val1_0_0_active(56, 99) As Integer
    Private ch_Teki1_1_V5_Val1_0_0_cnt(56) As Integer


    ''' <summary>
    ''' V7 has 140 sub-slots per owner, indexed 0 to 139.
    ''' </summary>
    Private ch_Teki1_1_V7_Val0_0_0_x(56, 139) As Double
    Private ch_Teki1_1_V7_Val0_0_0_y(56, 139) As Double
    Private ch_Teki1_1_V7_Val0_0_0_dx(56, 139) As Integer
    Private ch_Teki1_1_V7_Val0_0_0_dy(56, 139) As Integer
    Private ch_Teki1_1_V7_Val0_0_0_dr(56, 139) As Double
    Private ch_Teki1_1_V7_Val0_0_0_drt(56, 139) As Integer
    Private ch_Teki1_1_V7_Val0_0_0_acnt(56, 139) As Integer
    Private ch_Teki1_1_V7_Val0_0_0_stf(56, 139) As Integer
    Private ch_Teki1_1_V7_Val0_0_0_bonbon(56, 139) As Integer
    Private ch_Teki1_1_V7_Val0_0_0_bonbon_cnt(56, 139) As Integer
    Private ch_Teki1_1_V7_Val0_0_0_active(56, 139) As Integer
    Private ch_Teki1_1_V7_Val0_0_0_cnt(56) As Integer

    ''' <summary>
    ''' V9 is the largest of the Vn groups. Each array has 57 × 180 = 10,260 entries, so its eleven
    ''' two-dimensional arrays together hold 112,860 values.
    ''' </summary>
    Private ch_Teki1_1_V9_Val0_0_0_x(56, 179) As Double
    Private ch_Teki1_1_V9_Val0_0_0_y(56, 179) As Double
    Private ch_Teki1_1_V9_Val0_0_0_dx(56, 179) As Integer
    Private ch_Teki1_1_V9_Val0_0_0_dy(56, 179) As Integer
    Private ch_Teki1_1_V9_Val0_0_0_dr(56, 179) As Double
    Private ch_Teki1_1_V9_Val0_0_0_drt(56, 179) As Integer
    Private ch_Teki1_1_V9_Val0_0_0_acnt(56, 179) As Integer
    Private ch_Teki1_1_V9_Val0_0_0_stf(56, 179) As Integer
    Private ch_Teki1_1_V9_Val0_0_0_bonbon(56, 179) As Integer
    Private ch_Teki1_1_V9_Val0_0_0_bonbon_cnt(56, 179) As Integer
    Private ch_Teki1_1_V9_Val0_0_0_active(56, 179) As Integer
    Private ch_Teki1_1_V9_Val0_0_0_cnt(56) As Integer

    ''' <summary>
    ''' V36 has 36 sub-slots, indexed 0 to 35, and unlike most other Vn groups it has no stf array.
    ''' Code ported from another group to this one cannot use an stf entry.
    ''' </summary>
    Private ch_Teki1_1_V36_Val0_0_0_x(56, 35) As Double
    Private ch_Teki1_1_V36_Val0_0_0_y(56, 35) As Double
    Private ch_Teki1_1_V36_Val0_0_0_dx(56, 35) As Integer
    Private ch_Teki1_1_V36_Val0_0_0_dy(56, 35) As Integer
    Private ch_Teki1_1_V36_Val0_0_0_dr(56, 35) As Double
    Private ch_Teki1_1_V36_Val0_0_0_drt(56, 35) As Integer
    Private ch_Teki1_1_V36_Val0_0_0_acnt(56, 35) As Integer
    Private ch_Teki1_1_V36_Val0_0_0_bonbon(56, 35) As Integer
    Private ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(56, 35) As Integer
    Private ch_Teki1_1_V36_Val0_0_0_active(56, 35) As Integer
    Private ch_Teki1_1_V36_Val0_0_0_cnt(56) As Integer

    ''' <summary>
    ''' This group has exactly the same shape as the V36 Val0_0_0 group above, but its name ends in
    ''' 0_0_1 instead of 0_0_0.
    ''' </summary>
    Private ch_Teki1_1_V36_Val0_0_1_x(56, 35) As Double
    Private ch_Teki1_1_V36_Val0_0_1_y(56, 35) As Double
    Private ch_Teki1_1_V36_Val0_0_1_dx(56, 35) As Integer
    Private ch_Teki1_1_V36_Val0_0_1_dy(56, 35) As Integer
    Private ch_Teki1_1_V36_Val0_0_1_dr(56, 35) As Double
    Private ch_Teki1_1_V36_Val0_0_1_drt(56, 35) As Integer
    Private ch_Teki1_1_V36_Val0_0_1_acnt(56, 35) As Integer
    Private ch_Teki1_1_V36_Val0_0_1_bonbon(56, 35) As Integer
    Private ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(56, 35) As Integer
    Private ch_Teki1_1_V36_Val0_0_1_active(56, 35) As Integer
    Private ch_Teki1_1_V36_Val0_0_1_cnt(56) As Integer

    ''' <summary>
    ''' The V18_108 groups have 108 sub-slots, indexed 0 to 107. There is one En_C group, two En_U
    ''' groups (Val0 and Val1) and three En_D groups (Val0, Val1 and Val2).
    ''' </summary>
    Private ch_Teki1_1_V18_108_En_C_Val0_0_0_x(56, 107) As Double
    Private ch_Teki1_1_V18_108_En_C_Val0_0_0_y(56, 107) As Double
    Private ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(56, 107) As Double
    Private ch_Teki1_1_V18_108_En_C_Val0_0_0_drt(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_C_Val0_0_0_acnt(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_C_Val0_0_0_stf(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon_cnt(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_C_Val0_0_0_active(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(56) As Integer

    ''' <summary>
    ''' The En_U groups Val0 and Val1 have identical shapes, with 108 sub-slots per owner.
    ''' </summary>
    Private ch_Teki1_1_V18_108_En_U_Val0_0_0_x(56, 107) As Double
    Private ch_Teki1_1_V18_108_En_U_Val0_0_0_y(56, 107) As Double
    Private ch_Teki1_1_V18_108_En_U_Val0_0_0_dx(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_U_Val0_0_0_dy(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(56, 107) As Double
    Private ch_Teki1_1_V18_108_En_U_Val0_0_0_drt(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_U_Val0_0_0_acnt(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_U_Val0_0_0_stf(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_U_Val0_0_0_bonbon(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_U_Val0_0_0_bonbon_cnt(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_U_Val0_0_0_active(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(56) As Integer
    Private ch_Teki1_1_V18_108_En_U_Val1_0_0_x(56, 107) As Double
    Private ch_Teki1_1_V18_108_En_U_Val1_0_0_y(56, 107) As Double
    Private ch_Teki1_1_V18_108_En_U_Val1_0_0_dx(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_U_Val1_0_0_dy(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_U_Val1_0_0_dr(56, 107) As Double
    Private ch_Teki1_1_V18_108_En_U_Val1_0_0_drt(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_U_Val1_0_0_acnt(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_U_Val1_0_0_stf(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_U_Val1_0_0_bonbon(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_U_Val1_0_0_bonbon_cnt(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_U_Val1_0_0_active(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_U_Val1_0_0_cnt(56) As Integer

    ''' <summary>
    ''' The En_D groups Val0 through Val2 also each have 108 sub-slots per owner. The third of them
    ''' is declared after the blank lines below.
    ''' </summary>
    Private ch_Teki1_1_V18_108_En_D_Val0_0_0_x(56, 107) As Double
    Private ch_Teki1_1_V18_108_En_D_Val0_0_0_y(56, 107) As Double
    Private ch_Teki1_1_V18_108_En_D_Val0_0_0_dx(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val0_0_0_dy(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(56, 107) As Double
    Private ch_Teki1_1_V18_108_En_D_Val0_0_0_drt(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val0_0_0_acnt(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val0_0_0_stf(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val0_0_0_bonbon(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val0_0_0_bonbon_cnt(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val0_0_0_active(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(56) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val1_0_0_x(56, 107) As Double
    Private ch_Teki1_1_V18_108_En_D_Val1_0_0_y(56, 107) As Double
    Private ch_Teki1_1_V18_108_En_D_Val1_0_0_dx(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val1_0_0_dy(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val1_0_0_dr(56, 107) As Double
    Private ch_Teki1_1_V18_108_En_D_Val1_0_0_drt(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val1_0_0_acnt(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val1_0_0_stf(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val1_0_0_bonbon(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val1_0_0_bonbon_cnt(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val1_0_0_active(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val1_0_0_cnt(56) As Integer


    ''' <summary>
    ''' This is the third En_D group, Val2, with the same shape and the same eleven arrays plus _cnt
    ''' as Val0 and Val1.
    ''' </summary>
    Private ch_Teki1_1_V18_108_En_D_Val2_0_0_x(56, 107) As Double
    Private ch_Teki1_1_V18_108_En_D_Val2_0_0_y(56, 107) As Double
    Private ch_Teki1_1_V18_108_En_D_Val2_0_0_dx(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val2_0_0_dy(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val2_0_0_dr(56, 107) As Double
    Private ch_Teki1_1_V18_108_En_D_Val2_0_0_drt(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val2_0_0_acnt(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val2_0_0_stf(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val2_0_0_bonbon(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val2_0_0_bonbon_cnt(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val2_0_0_active(56, 107) As Integer
    Private ch_Teki1_1_V18_108_En_D_Val2_0_0_cnt(56) As Integer

    ''' <summary>
    ''' Bw_U_V1 and Bw_D_V1 each come as three groups, Val0 to Val2, with 20 sub-slots per owner,
    ''' matching the size of the C_V1 groups.
    ''' </summary>
    Private ch_Teki1_1_Bw_U_V1_Val0_0_0_x(56, 19) As Double
    Private ch_Teki1_1_Bw_U_V1_Val0_0_0_y(56, 19) As Double
    Private ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(56, 19) As Double
    Private ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val0_0_0_acnt(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val0_0_0_stf(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val0_0_0_active(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(56) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val1_0_0_x(56, 19) As Double
    Private ch_Teki1_1_Bw_U_V1_Val1_0_0_y(56, 19) As Double
    Private ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(56, 19) As Double
    Private ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val1_0_0_acnt(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val1_0_0_stf(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon_cnt(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val1_0_0_active(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(56) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val2_0_0_x(56, 19) As Double
    Private ch_Teki1_1_Bw_U_V1_Val2_0_0_y(56, 19) As Double
    Private ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(56, 19) As Double
    Private ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val2_0_0_acnt(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val2_0_0_stf(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon_cnt(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val2_0_0_active(56, 19) As Integer
    Private ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(56) As Integer

    ''' <summary>
    ''' Bw_D_V1 mirrors Bw_U_V1 array for array, with three groups of 20 sub-slots each.
    ''' </summary>
    Private ch_Teki1_1_Bw_D_V1_Val0_0_0_x(56, 19) As Double
    Private ch_Teki1_1_Bw_D_V1_Val0_0_0_y(56, 19) As Double
    Private ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(56, 19) As Double
    Private ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val0_0_0_acnt(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val0_0_0_stf(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val0_0_0_active(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(56) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val1_0_0_x(56, 19) As Double
    Private ch_Teki1_1_Bw_D_V1_Val1_0_0_y(56, 19) As Double
    Private ch_Teki1_1_Bw_D_V1_Val1_0_0_dx(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val1_0_0_dy(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(56, 19) As Double
    Private ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val1_0_0_acnt(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val1_0_0_stf(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val1_0_0_bonbon(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val1_0_0_bonbon_cnt(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val1_0_0_active(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(56) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val2_0_0_x(56, 19) As Double
    Private ch_Teki1_1_Bw_D_V1_Val2_0_0_y(56, 19) As Double
    Private ch_Teki1_1_Bw_D_V1_Val2_0_0_dx(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val2_0_0_dy(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(56, 19) As Double
    Private ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val2_0_0_acnt(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val2_0_0_stf(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val2_0_0_bonbon(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val2_0_0_bonbon_cnt(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val2_0_0_active(56, 19) As Integer
    Private ch_Teki1_1_Bw_D_V1_Val2_0_0_cnt(56) As Integer

    ''' <summary>
    ''' These seven arrays have no As clause, so their elements are typed Object and start as
    ''' Nothing rather than 0. Each owner has three sub-slots, indexed 0 to 2, and the group has an
    ''' acn array in place of dr, drt, stf and the bonbon arrays.
    ''' </summary>
    Private ch_Teki1_1_BLA_C_V1_Val0_0_0_x(56, 2)
    Private ch_Teki1_1_BLA_C_V1_Val0_0_0_y(56, 2)
    Private ch_Teki1_1_BLA_C_V1_Val0_0_0_dx(56, 2)
    Private ch_Teki1_1_BLA_C_V1_Val0_0_0_dy(56, 2)
    Private ch_Teki1_1_BLA_C_V1_Val0_0_0_acnt(56, 2)
    Private ch_Teki1_1_BLA_C_V1_Val0_0_0_acn(56, 2)
    Private ch_Teki1_1_BLA_C_V1_Val0_0_0_active(56, 2)

    ''' <summary>
    ''' Bw_H_A_D_V1 and Bw_M_A_D_V1 are single groups with the same 20-sub-slot shape as the Bw_U
    ''' and Bw_D groups.
    ''' </summary>
    Private ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(56, 19) As Double
    Private ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(56, 19) As Double
    Private ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dx(56, 19) As Integer
    Private ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dy(56, 19) As Integer
    Private ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(56, 19) As Double
    Private ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(56, 19) As Integer
    Private ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_acnt(56, 19) As Integer
    Private ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_stf(56, 19) As Integer
    Private ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_bonbon(56, 19) As Integer
    Private ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer
    Private ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_active(56, 19) As Integer
    Private ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_cnt(56) As Integer

    ''' <summary>
    ''' Bw_M_A_D_V1 has the same shape as Bw_H_A_D_V1, but a separate set of arrays.
    ''' </summary>
    Private ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(56, 19) As Double
    Private ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(56, 19) As Double
    Private ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dx(56, 19) As Integer
    Private ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dy(56, 19) As Integer
    Private ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(56, 19) As Double
    Private ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(56, 19) As Integer
    Private ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_acnt(56, 19) As Integer
    Private ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_stf(56, 19) As Integer
    Private ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_bonbon(56, 19) As Integer
    Private ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer
    Private ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_active(56, 19) As Integer
    Private ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_cnt(56) As Integer

    'ジキのアイテム処理
    'アイテム種の設定
    Private ch_Item1_1_Jiki1_1_Speed As Integer = 0



    ''' <summary>
    ''' The item arrays are 57 × 9, for 513 entries each. Their first index uses the same 0 to 56
    ''' range as the Teki slots, and each first-index value has nine item entries, indexed 0 to 8.
    ''' </summary>
    Private ch_Item1_1_x(56, 8) As Integer
    Private ch_Item1_1_y(56, 8) As Integer
    Private ch_Item1_1_dx(56, 8) As Integer
    Private ch_Item1_1_dy(56, 8) As Integer

    '動き回るタイプ
    Private ch_Item1_1_cnt1_1(56, 8) As Integer
    ''' <summary>
    ''' cnt1_1, cn1_1 and drt1_1 hold Integers, while dr1_1 holds a Double, so only dr1_1 can carry
    ''' a fractional value.
    ''' </summary>
    Private ch_Item1_1_cn1_1(56, 8) As Integer
    Private ch_Item1_1_drt1_1(56, 8) As Integer
    Private ch_Item1_1_dr1_1(56, 8) As Double

    'Tramp用
    Private ch_Item1_1_acnt(56, 8) As Integer
    ''' <summary>
    ''' Each item entry has two independent active arrays, Active and Active2. They are separate
    ''' Integers, and neither is derived from the other.
    ''' </summary>
    Private ch_Item1_1_acn(56, 8) As Integer
    Private ch_Item1_1_Active(56, 8) As Integer
    Private ch_Item1_1_Active2(56, 8) As Integer

    ''' <summary>
    ''' These two game-over counters are single Integers that both start at 0.
    ''' </summary>
    Private ch_GameOver_Scnt As Integer = 0
    Private ch_GameOver_Scn As Integer = 0

    '■-ゲーム用の変数-■
    Public Rnd As New Random


#End Region

    ''' <summary>
    ''' Visual Basic runs all the field initializers above, including the CanvasWork bitmap, every
    ''' array allocation and the Random in Rnd with its default seed, before this body begins.
    ''' InitializeComponent therefore runs with all of that state already allocated and zeroed.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
