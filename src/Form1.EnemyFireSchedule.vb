' Runs one pass of a fixed schedule of Set and Move routine pairs for the ch_Teki1_1 objects, and
' only while m_Back_No is 1. For each pattern, loops over chosen index ranges and tests each index
' against an inclusive window on m_GameTime and on the ch_Teki1_1_Px and ch_Teki1_1_Py position;
' indices inside the window are passed to that pattern's SetTeki1_1_ routine. After a pattern's
' Set loops, its matching MoveTeki1_1_ routine is called once with no argument. Only the Set calls
' are gated; every Move call runs on each pass with m_Back_No = 1, whatever the time or positions.
' Patterns run in the same fixed order on every pass, and all of them share the Form1 fields.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "Ѱέ"
#End Region

#Region "G?"
#End Region

    ''' <summary>
    ''' Walks the pattern list top to bottom on each call, and each pattern reads the same
    ''' m_GameTime value. Several index groups feed more than one pattern, so one object can be
    ''' registered with many Set routines in a single pass. No loop here visits indices 50 to 55.
    ''' The ranges that start at 56 run up to ch_Teki1_1_MAX, and they do nothing when that value is
    ''' below 56.
    ''' </summary>
    Private Sub Put_Teki1_1_Tama_No1()
        ' Shared by every loop below, and each For statement resets it to its start value.
        Dim inti As Integer

        ' When m_Back_No is not 1, the jump skips every Set call and every Move call, so nothing
        ' in this routine advances for that pass.
        If m_Back_No <> 1 Then GoTo ExitPart1

        '--------------------------------- V[[EڰČ
        '--------------------------------- i݂є (g₤n͂{eFNg) Βn͊p
        For inti = 0 To 2
            ' VB's And does not short-circuit, so all six comparisons run and inti must be a valid
            ' index into both position arrays. Every bound is inclusive. For example, time 600
            ' with Px 100 passes, while Px 1181 fails the 1180 limit.
            If 600 <= m_GameTime And m_GameTime <= 6400 And 100 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= 1180 And 0 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= B720 Then
                SetTeki1_1_C_V1_Val0_0_0(inti)
            End If
        Next

        '--------------------------------- xz͊p
        For inti = 41 To 41
            ' Index 41 uses the same test as 0 to 2, except that the x limit is widened to 1480.
            If 600 <= m_GameTime And m_GameTime <= 6400 And 100 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= 1480 And 0 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= B720 Then
                SetTeki1_1_C_V1_Val0_0_0(inti)
            End If
        Next

        '--------------------------------- Ζç˒
        For inti = 56 To ch_Teki1_1_MAX
            ' This window stays open until time 9400, which is later than the 6400 limit used for
            ' 0 to 2 and 41.
            If 600 <= m_GameTime And m_GameTime <= 9400 And 100 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= 1480 And 0 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= B720 Then
                SetTeki1_1_C_V1_Val0_0_0(inti)
            End If
        Next
        ' Runs after the three loops that feed the Val0 pattern (0 to 2, 41, and 56 up). It runs
        ' even when none of them matched.
        MoveTeki1_1_C_V1_Val0_0_0()

        '--------------------------------- Ze΂
        For inti = 56 To ch_Teki1_1_MAX
            ' The same window as the Val0 loop above, so an index that passed there is also
            ' registered for Val1 and Val2 in this pass.
            If 600 <= m_GameTime And m_GameTime <= 9400 And 100 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= 1480 And 0 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= B720 Then
                SetTeki1_1_C_V1_Val1_0_0(inti)
            End If
        Next
        MoveTeki1_1_C_V1_Val1_0_0()

        '--------------------------------- {フ
        For inti = 56 To ch_Teki1_1_MAX
            If 600 <= m_GameTime And m_GameTime <= 9400 And 100 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= 1480 And 0 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= B720 Then
                SetTeki1_1_C_V1_Val2_0_0(inti)
            End If
        Next
        MoveTeki1_1_C_V1_Val2_0_0()

        '--------------------------------- 3 ΂͊p
        For inti = 56 To ch_Teki1_1_MAX
            ' The only window in this routine with an x limit of 1530.
            If 600 <= m_GameTime And m_GameTime <= 9400 And 100 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= 1530 And 0 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= B720 Then
                SetTeki1_1_C_V1_Val3_0_0(inti)
            End If
        Next
        MoveTeki1_1_C_V1_Val3_0_0()

        '--------------------------------- ㍶݂͊p
        For inti = 41 To 41
            ' The UD and CRS patterns are driven only by index 41, under the 6400 time limit.
            If 600 <= m_GameTime And m_GameTime <= 6400 And 100 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= 1480 And 0 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= B720 Then
                SetTeki1_1_UD_V2_Val0_0_0(inti)
            End If
        Next
        MoveTeki1_1_UD_V2_Val0_0_0()

        '--------------------------------- ċ؂͊p
        For inti = 41 To 41
            If 600 <= m_GameTime And m_GameTime <= 6400 And 100 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= 1480 And 0 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= B720 Then
                SetTeki1_1_CRS_V2_Val0_0_0(inti)
            End If
        Next
        MoveTeki1_1_CRS_V2_Val0_0_0()

        '        ----------------------------------------------------------
        '       G?xɊւe΂
        'UPDATE : 2002/12/01

        Dim v0 As Integer = 80
        ' v0 to v3 set the base rectangle. X runs from v2 to v3 (100 to 1080) and y runs from v0
        ' to v1 (80 to 640). The later windows widen these by fixed offsets.
        Dim v2 As Integer = 100
        Dim v1 As Integer = 640
        Dim v3 As Integer = 1080

        '--------------------------------- G0 `V[mĊꗗ
        '--------------------------------- 3, 8
        For inti = 3 To 8
            ' Indices 3 to 8 use the base rectangle exactly, with time limited to 600 to 7200.
            If 600 <= m_GameTime And m_GameTime <= 7200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= v3 And v0 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 Then
                SetTeki1_1_V3_Val0_0_0(inti)
            End If
        Next

        '--------------------------------- 23 `V[P_шꗗ
        '---------------------------------P_capsule 23
        '---------------------------------nЈ 24
        '---------------------------------P_Ζ, ΎΜꍷ 25
        '---------------------------------P_caps2 27 `30
        '---------------------------------ւoϋɕ] 28 `29
        '---------------------------------thROd 31 `32
        For inti = 23 To 32
            ' The same test as 3 to 8, applied to the block 23 to 32.
            If 600 <= m_GameTime And m_GameTime <= 7200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= v3 And v0 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 Then
                SetTeki1_1_V3_Val0_0_0(inti)
            End If
        Next

        'V[ No.41` excl.þ
        For inti = 41 To 41
            ' Index 41 keeps the base y range but uses a fixed x limit of 1480 instead of v3.
            If 600 <= m_GameTime And m_GameTime <= 7200 And 100 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= 1480 And v0 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 Then
                SetTeki1_1_V3_Val0_0_0(inti)
            End If
        Next

        'V[ No.42` (Ζxo)
        For inti = 42 To 45
            ' The offsets widen y to the range -80 to 800 (80 - 160 and 640 + 160), while x stays
            ' 100 to 1080.
            If 600 <= m_GameTime And m_GameTime <= 7200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= v3 And (v0 - 160) <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= (v1 + 160) Then
                SetTeki1_1_V3_Val0_0_0(inti)
            End If
        Next

        'V[ No.46` (Ζxo)
        For inti = 46 To 49
            ' For 46 to 49, time extends to 9200 and x extends to 1380 (1080 + 300).
            If 600 <= m_GameTime And m_GameTime <= 9200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= v3 + 300 And (v0 - 160) <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= (v1 + 160) Then
                SetTeki1_1_V3_Val0_0_0(inti)
            End If
        Next

        'V[ m?
        For inti = 56 To ch_Teki1_1_MAX
            ' For indices 56 and up, x extends to 1540 (1080 + 460) and y extends to -80 to 800.
            If 600 <= m_GameTime And m_GameTime <= 9200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= v3 + 460 And (v0 - 160) <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= (v1 + 160) Then
                SetTeki1_1_V3_Val0_0_0(inti)
            End If
        Next

        ' A single Move call covers all five V3_Val0 loops above.
        MoveTeki1_1_V3_Val0_0_0()

        '--------------------------------- V[ΏۊO
        '---------------------------------O݂̐p 41
        '---------------------------------nЈ 46
        For inti = 41 To 41
            ' Index 41 here allows x up to 1480 (1080 + 400) but keeps the base y range of 80 to
            ' 640.
            If 600 <= m_GameTime And m_GameTime <= 7200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= v3 + 400 And v0 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 Then
                SetTeki1_1_V3_Val1_0_0(inti)
            End If
        Next
        For inti = 46 To 46
            ' Index 46 uses the base rectangle but keeps the longer time limit of 9200.
            If 600 <= m_GameTime And m_GameTime <= 9200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= v3 And v0 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 Then
                SetTeki1_1_V3_Val1_0_0(inti)
            End If
        Next
        For inti = 56 To ch_Teki1_1_MAX
            ' This is the same window as the V3_Val0 loop for 56 and up, so those indices feed
            ' both V3 patterns together.
            If 600 <= m_GameTime And m_GameTime <= 9200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= v3 + 460 And (v0 - 160) <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= (v1 + 160) Then
                SetTeki1_1_V3_Val1_0_0(inti)
            End If
        Next
        ' Called once after the three V3_Val1 loops for 41, 46, and 56 up.
        MoveTeki1_1_V3_Val1_0_0()
        '        ----------------------------------------------------------

        '--------------------------------- }Wn
        '---------------------------------}Wn 14`17
        For inti = 14 To 18
            ' The loop bound includes index 18.
            If 600 <= m_GameTime And m_GameTime <= 7200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= v3 And v0 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 Then
                SetTeki1_1_V4_Val0_0_0(inti)
            End If
        Next
        ' V4 is fed only by the 14 to 18 group.
        MoveTeki1_1_V4_Val0_0_0()

        '--------------------------------- }Wn
        '---------------------------------}Wn 19`22
        For inti = 19 To 22
            ' X may reach 1180 (1080 + 100). There is no Move call right after this loop, because
            ' V5_Val0 is moved only after its later loops.
            If 600 <= m_GameTime And m_GameTime <= 7200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3 + 100) And v0 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 Then
                SetTeki1_1_V5_Val0_0_0(inti)
            End If
        Next

        '--------------------------------- G0nЈ(Dރ)
        '--------------------------------- 33`40 exclude 41(nЈݒè p) 
        For inti = 33 To 40
            ' The window here is x 100 to 1430 (1080 + 350) and y 10 to 710 (640 + 70). The y
            ' lower bound is a literal 10, not v0.
            If 600 <= m_GameTime And m_GameTime <= 7200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3 + 350) And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                SetTeki1_1_V5_Val0_0_0(inti)
            End If
        Next

        '--------------------------------- G0nЈ(Dރ) exclude 41(nЈݒè p)
        For inti = 41 To 41
            If 600 <= m_GameTime And m_GameTime <= 7200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= 1480 And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                ' Index 41 again uses the fixed 1480 x limit, with the same y range of 10 to 710.
                SetTeki1_1_V5_Val0_0_0(inti)
            End If
        Next

        '--------------------------------- G0nЈ(Dރ) exclude 47`50
        For inti = 46 To 49
            If 600 <= m_GameTime And m_GameTime <= 9200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3 + 100) And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                ' Indices 46 to 49 keep time up to 9200 and x up to 1180.
                SetTeki1_1_V5_Val0_0_0(inti)
            End If
        Next
        ' This one call moves everything registered by the four V5_Val0 loops: 19 to 22, 33 to 40,
        ' 41, and 46 to 49.
        MoveTeki1_1_V5_Val0_0_0()

        '--------------------------------- 1(WJnЈ)
        '--------------------------------- 1(WJnЈ) 47`50
        For inti = 47 To 49
            ' Indices 47 to 49 use the same window as the V5_Val0 loop above. In one pass they can
            ' therefore be registered for both V5_Val0 and MJ_V5_Val0.
            If 600 <= m_GameTime And m_GameTime <= 9200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3 + 100) And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                SetTeki1_1_MJ_V5_Val0_0_0(inti)
            End If
        Next

        '--------------------------------- 1(WJnЈ)
        '--------------------------------- 1(WJnЈ) m?
        For inti = 56 To ch_Teki1_1_MAX
            If 600 <= m_GameTime And m_GameTime <= 9200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3 + 100) And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                SetTeki1_1_MJ_V5_Val0_0_0(inti)
            End If
        Next
        ' Runs after the MJ loops for 47 to 49 and 56 up.
        MoveTeki1_1_MJ_V5_Val0_0_0()

        '--------------------------------- G0n (Ɛn) 
        '--------------------------------- 41 exclude  47`50
        For inti = 41 To 41
            ' The V5_Val1 pattern is fed only by index 41.
            If 600 <= m_GameTime And m_GameTime <= 7200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= 1480 And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                SetTeki1_1_V5_Val1_0_0(inti)
            End If
        Next
        MoveTeki1_1_V5_Val1_0_0()

        '--------------------------------- G0n (Ȑύʍ) 
        'UPDATE : 2002/12/01

        '--------------------------------- 47`50 m?
        For inti = 47 To 49
            ' X may reach 1380 (1080 + 300) for indices 47 to 49.
            If 600 <= m_GameTime And m_GameTime <= 9200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3 + 300) And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                SetTeki1_1_V7_Val0_0_0(inti)
            End If
        Next
        MoveTeki1_1_V7_Val0_0_0()

        '--------------------------------- m?
        For inti = 56 To ch_Teki1_1_MAX
            ' Indices 56 and up get the widest v3-based x limit in this routine, 1580 (1080 +
            ' 500).
            If 600 <= m_GameTime And m_GameTime <= 9200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3 + 500) And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                SetTeki1_1_V9_Val0_0_0(inti)
            End If
        Next
        MoveTeki1_1_V9_Val0_0_0()

        '--------------------------------- G0xo
        '--------------------------------- 41  47`50
        For inti = 41 To 41
            If 600 <= m_GameTime And m_GameTime <= 7200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= 1480 And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                ' Indices 41 and 46 use identical windows here, with time ending at 7200.
                SetTeki1_1_V36_Val0_0_0(inti)
            End If
        Next
        For inti = 46 To 46
            If 600 <= m_GameTime And m_GameTime <= 7200 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= 1480 And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                SetTeki1_1_V36_Val0_0_0(inti)
            End If
        Next
        ' Two Move routines follow the V36 Set calls, and both run on every pass. The _0_0_0 call
        ' comes before the _0_0_1 call.
        MoveTeki1_1_V36_Val0_0_0()
        MoveTeki1_1_V36_Val0_0_1()

        '--------------------------------- 1(ԊɃØݒ)
        '--------------------------------- 60`99 exclude }Xd. 66
        For inti = 9 To 13
            ' From here on the time limit is 9400. Indices 9 to 13 use x 100 to 1480 and y 60 to
            ' 660 (640 + 20).
            If 600 <= m_GameTime And m_GameTime <= 9400 And 100 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= 1480 And 60 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= (v1 + 20) Then
                SetTeki1_1_V18_108_En_C_Val0_0_0(inti)
            End If
        Next
        For inti = 23 To 32
            ' Indices 23 to 32 allow x up to 1130 (1080 + 50).
            If 600 <= m_GameTime And m_GameTime <= 9400 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3 + 50) And 60 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= (v1 + 20) Then
                SetTeki1_1_V18_108_En_C_Val0_0_0(inti)
            End If
        Next
        For inti = 33 To 40
            ' This matches the V5_Val0 window for 33 to 40 (x up to 1430, y 10 to 710), but with
            ' the later time limit.
            If 600 <= m_GameTime And m_GameTime <= 9400 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3 + 350) And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                SetTeki1_1_V18_108_En_C_Val0_0_0(inti)
            End If
        Next
        For inti = 46 To 49
            If 600 <= m_GameTime And m_GameTime <= 9400 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3 + 350) And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                SetTeki1_1_V18_108_En_C_Val0_0_0(inti)
            End If
        Next
        For inti = 56 To ch_Teki1_1_MAX
            ' X may reach 1580 here.
            If 600 <= m_GameTime And m_GameTime <= 9400 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3 + 500) And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                SetTeki1_1_V18_108_En_C_Val0_0_0(inti)
            End If
        Next
        ' Moves whatever the five V18_108_En_C loops registered, across the groups 9 to 13, 23 to
        ' 32, 33 to 40, 46 to 49, and 56 up.
        MoveTeki1_1_V18_108_En_C_Val0_0_0()

        '--------------------------------- 0(ԊɃØݒ)
        '--------------------------------- Ζç˒
        For inti = 41 To 41
            ' The x lower bound is a literal 100, which equals v2.
            If 600 <= m_GameTime And m_GameTime <= 9400 And 100 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3 + 350) And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                SetTeki1_1_V18_108_En_U_Val0_0_0(inti)
            End If
        Next

        For inti = 56 To ch_Teki1_1_MAX
            ' Indices 56 and up use x up to 1380 for the En_U_Val0 pattern.
            If 600 <= m_GameTime And m_GameTime <= 9400 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3 + 300) And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                SetTeki1_1_V18_108_En_U_Val0_0_0(inti)
            End If
        Next
        MoveTeki1_1_V18_108_En_U_Val0_0_0()

        '--------------------------------- 1(ԊɃØݒ)
        '--------------------------------- }Xd. 66
        For inti = 56 To ch_Teki1_1_MAX
            ' The x upper bound is v3 alone (1080), which is narrower than the En_U_Val0 limit of
            ' 1380. An index between those limits is registered only for Val0.
            If 600 <= m_GameTime And m_GameTime <= 9400 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3) And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                SetTeki1_1_V18_108_En_U_Val1_0_0(inti)
            End If
        Next
        MoveTeki1_1_V18_108_En_U_Val1_0_0()

        '--------------------------------- 0(ԊɃØݒ)
        '--------------------------------- 3 ΂͊p 
        For inti = 41 To 41
            ' Indices 41 and 56 up share the window x 100 to 1430 and y 10 to 710.
            If 600 <= m_GameTime And m_GameTime <= 9400 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3 + 350) And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                SetTeki1_1_V18_108_En_D_Val0_0_0(inti)
            End If
        Next
        For inti = 56 To ch_Teki1_1_MAX
            If 600 <= m_GameTime And m_GameTime <= 9400 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3 + 350) And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                SetTeki1_1_V18_108_En_D_Val0_0_0(inti)
            End If
        Next
        MoveTeki1_1_V18_108_En_D_Val0_0_0()

        '--------------------------------- 1(ԊɃØݒ)
        '--------------------------------- 3 ΂͊p 
        For inti = 56 To ch_Teki1_1_MAX
            ' X may reach 1330 (1080 + 250).
            If 600 <= m_GameTime And m_GameTime <= 9400 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3 + 250) And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                SetTeki1_1_V18_108_En_D_Val1_0_0(inti)
            End If
        Next
        MoveTeki1_1_V18_108_En_D_Val1_0_0()

        '--------------------------------- 3(ԊɃØݒ)
        '--------------------------------- 3 ΂͊p 
        For inti = 56 To ch_Teki1_1_MAX
            ' The x upper bound comes from B1280 rather than from v3.
            If 600 <= m_GameTime And m_GameTime <= 9400 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= B1280 And 10 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= v1 + 70 Then
                SetTeki1_1_V18_108_En_D_Val2_0_0(inti)
            End If
        Next
        MoveTeki1_1_V18_108_En_D_Val2_0_0()


        '--------------------------------- 1(ԊɃØݒ)
        '--------------------------------- Ζç˒
        For inti = 41 To 41
            ' Inside this window, both the U and the D Bw setters receive the same index, with U
            ' called first.
            If 600 <= m_GameTime And m_GameTime <= 9400 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3) And 60 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= (v1 + 20) Then
                SetTeki1_1_Bw_U_V1_Val0_0_0(inti)
                SetTeki1_1_Bw_D_V1_Val0_0_0(inti)
            End If
        Next
        For inti = 46 To 46
            If 600 <= m_GameTime And m_GameTime <= 9400 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3) And 60 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= (v1 + 20) Then
                SetTeki1_1_Bw_U_V1_Val0_0_0(inti)
                SetTeki1_1_Bw_D_V1_Val0_0_0(inti)
            End If
        Next
        ' The U Move runs before the D Move. Both run on every pass, even when nothing was set.
        MoveTeki1_1_Bw_U_V1_Val0_0_0()
        MoveTeki1_1_Bw_D_V1_Val0_0_0()

        For inti = 41 To 41
            If 600 <= m_GameTime And m_GameTime <= 9400 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3) And 60 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= (v1 + 20) Then
                SetTeki1_1_Bw_U_V1_Val1_0_0(inti)
                SetTeki1_1_Bw_D_V1_Val1_0_0(inti)
            End If
        Next
        For inti = 46 To 46
            ' For index 46, only the U setter is called at this stage.
            If 600 <= m_GameTime And m_GameTime <= 9400 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3) And 60 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= (v1 + 20) Then
                SetTeki1_1_Bw_U_V1_Val1_0_0(inti)
            End If
        Next
        MoveTeki1_1_Bw_U_V1_Val1_0_0()
        MoveTeki1_1_Bw_D_V1_Val1_0_0()

        For inti = 41 To 41
            If 600 <= m_GameTime And m_GameTime <= 9400 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= (v3) And 60 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= (v1 + 20) Then
                ' The Val2 stage is fed only by index 41.
                SetTeki1_1_Bw_U_V1_Val2_0_0(inti)
                SetTeki1_1_Bw_D_V1_Val2_0_0(inti)
            End If
        Next
        MoveTeki1_1_Bw_U_V1_Val2_0_0()
        MoveTeki1_1_Bw_D_V1_Val2_0_0()

        '--------------------------------- 4(ԊɃØݒ)
        '--------------------------------- 47`50 ZNn}Xd.pwL
        For inti = 47 To 49
            ' X is capped at 780, which is narrower than any v3-based limit here.
            If 600 <= m_GameTime And m_GameTime <= 9400 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= 780 And 60 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= (v1 + 20) Then
                SetTeki1_1_Bw_H_A_D_V1_Val0_0_0(inti)
            End If
        Next
        For inti = 56 To ch_Teki1_1_MAX
            If 600 <= m_GameTime And m_GameTime <= 9400 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= 780 And 60 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= (v1 + 20) Then
                SetTeki1_1_Bw_H_A_D_V1_Val0_0_0(inti)
            End If
        Next
        MoveTeki1_1_Bw_H_A_D_V1_Val0_0_0()

        ' This repeats the window from the H loops, so indices 47 to 49 and 56 up are registered
        ' for both H and M together.
        For inti = 47 To 49
            If 600 <= m_GameTime And m_GameTime <= 9400 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= 780 And 60 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= (v1 + 20) Then
                SetTeki1_1_Bw_M_A_D_V1_Val0_0_0(inti)
            End If
        Next
        For inti = 56 To ch_Teki1_1_MAX
            If 600 <= m_GameTime And m_GameTime <= 9400 And v2 <= ch_Teki1_1_Px(inti) And ch_Teki1_1_Px(inti) <= 780 And 60 <= ch_Teki1_1_Py(inti) And ch_Teki1_1_Py(inti) <= (v1 + 20) Then
                SetTeki1_1_Bw_M_A_D_V1_Val0_0_0(inti)
            End If
        Next
        ' This is the last Move call, and it runs before the routine returns.
        MoveTeki1_1_Bw_M_A_D_V1_Val0_0_0()

' The early exit at the top lands here, so every Move call is skipped when m_Back_No is not 1.
ExitPart1:
    End Sub

End Class
