Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Timer1 = New Timer(components)
        PicTitleCg01 = New PictureBox()
        PicTitleCg02 = New PictureBox()
        PicBack1_1 = New PictureBox()
        PicBack1_2 = New PictureBox()
        PicJiki01 = New PictureBox()
        PicMYLZ1 = New PictureBox()
        PicMYLZ2 = New PictureBox()
        PicMYLZ3 = New PictureBox()
        PicMyShot1_0 = New PictureBox()
        PicMyShot1_1 = New PictureBox()
        PicMyShot1_2 = New PictureBox()
        PicMyShot1_3 = New PictureBox()
        PicMyShot1_4 = New PictureBox()
        PicMyShot2_0 = New PictureBox()
        PicMyShot2_1 = New PictureBox()
        PicMyShot2_2 = New PictureBox()
        PicMyShot2_3 = New PictureBox()
        PicMyShot2_4 = New PictureBox()
        PicZak1 = New PictureBox()
        PicZak1_Val00 = New PictureBox()
        PicMyshot1ygy = New PictureBox()
        PicHahenen_0_7 = New PictureBox()
        PicZbak5b = New PictureBox()
        PicZbak5b_y = New PictureBox()
        PicZbak5bb = New PictureBox()
        PicItem1_1 = New PictureBox()
        PicZak2 = New PictureBox()
        PicZak2_Val00 = New PictureBox()
        PicZak3 = New PictureBox()
        PicZak3_Val00 = New PictureBox()
        PicZak4 = New PictureBox()
        PicZak4_Val00 = New PictureBox()
        PicZak5 = New PictureBox()
        PicT_Zak1 = New PictureBox()
        PicZak5_Val00 = New PictureBox()
        PicT_Zak1_Val00 = New PictureBox()
        PicZak5_Val01 = New PictureBox()
        PicZak5_Val02 = New PictureBox()
        PicZak6 = New PictureBox()
        PicZak6_Val00 = New PictureBox()
        PicZak6_Val01 = New PictureBox()
        PicT_Zak3_0 = New PictureBox()
        PicT_Zak3_1 = New PictureBox()
        PicT_Zak3_3 = New PictureBox()
        PicT_Zak3_2 = New PictureBox()
        PicT_Zak3_2_Bkf00 = New PictureBox()
        PicT_Zak3_2_Bkf01 = New PictureBox()
        PicT_Zak3_2_Val00 = New PictureBox()
        PicT_Zak3_1_Val00 = New PictureBox()
        PicT_Zak3_1_Val01 = New PictureBox()
        PicT_Zak3_1_Val02 = New PictureBox()
        PicT_Zak3_1_Val03 = New PictureBox()
        PicT_Zak3_3_Val00 = New PictureBox()
        PicT_Zak3_2_Val01 = New PictureBox()
        PicT_Zak3_2_Val02 = New PictureBox()
        PicT_Zak3_3_Val01 = New PictureBox()
        PicT_Zak3_1_Val04 = New PictureBox()
        PicZak7_p1 = New PictureBox()
        PicZak7_p2 = New PictureBox()
        PicZak7_p1_Val00 = New PictureBox()
        PicBOSS1 = New PictureBox()
        PicBOSS1_Val00 = New PictureBox()
        PicBOSS1_Val01 = New PictureBox()
        PicBOSS1_Val02 = New PictureBox()
        PicBOSS1_Val03 = New PictureBox()
        PicBOSS1_Val04 = New PictureBox()
        PicBOSS1_Val05 = New PictureBox()
        PicBOSS1_Bkf00 = New PictureBox()
        PicBOSS1_Val06 = New PictureBox()
        PicBOSS1_Val07 = New PictureBox()
        PicBOSS1_LA00 = New PictureBox()
        PicBOSS1_LA01 = New PictureBox()
        PicZak1_Robo00 = New PictureBox()
        PicZak1_Robo01 = New PictureBox()
        PicZak1_Robo01_Bkf00 = New PictureBox()
        PicZak1_Robo00_Val00 = New PictureBox()
        PicZak1_Robo00_Val01 = New PictureBox()
        PicZak1_Robo00_Val02 = New PictureBox()
        PicZak1_Robo00_Val03 = New PictureBox()
        PicZak1_Robo00_Val04 = New PictureBox()
        PicZak1_Robo01_Val00 = New PictureBox()
        PicFbs0_0 = New PictureBox()
        PicFbs0_1 = New PictureBox()
        PicFbs0_2 = New PictureBox()
        PicFbs0_3 = New PictureBox()
        PicFbs0_4 = New PictureBox()
        PicFbs0_1_Bkf00 = New PictureBox()
        PicFbs0_3_Bkf00 = New PictureBox()
        PicFbs0_2_Val00 = New PictureBox()
        PicFbs0_4_Val00 = New PictureBox()
        PicFbs0_3_Val00 = New PictureBox()
        PicFbs0_1_Val00 = New PictureBox()
        PicFbs0_2_Val01 = New PictureBox()
        PicFbs0_2_Val02 = New PictureBox()
        PicFbs0_4_Val01 = New PictureBox()
        PicFbs0_1_Val01 = New PictureBox()
        PicFbs0_3_Val01 = New PictureBox()
        PicFbs0_1_Val02 = New PictureBox()
        PicFbs0_3_Val02 = New PictureBox()
        PicZak1_Robo00_Val05 = New PictureBox()
        PicZak1_Robo01_Val01 = New PictureBox()
        PicFbs0_1_Val03 = New PictureBox()
        PicFbs0_3_Val03 = New PictureBox()
        PicScoreBana0_0 = New PictureBox()
        PicScoreBana0_1 = New PictureBox()
        PicLayerCg14_1 = New PictureBox()
        PicKz_Stf_1_0 = New PictureBox()
        PicJikiSuu123 = New PictureBox()
        PicTx1_GameOver00 = New PictureBox()
        PicTx1_GameStart00 = New PictureBox()
        PicTx1_GameWarning00 = New PictureBox()
        PicTx1_GameClear00 = New PictureBox()
        PicTx1_ThankYou00 = New PictureBox()
        PicCdCg00 = New PictureBox()
        PicCdCg01 = New PictureBox()
        PicCdCg02 = New PictureBox()
        PicCdCg03 = New PictureBox()
        PicCdCg04 = New PictureBox()
        PicCdCg05 = New PictureBox()
        PicCdCg06 = New PictureBox()
        PicCdCg07 = New PictureBox()
        PicCdCg08 = New PictureBox()
        PicCdCg09 = New PictureBox()
        PicCdCg10 = New PictureBox()
        PicCdCg11 = New PictureBox()
        PicCdCg12 = New PictureBox()
        PicCdCg13 = New PictureBox()
        PicCdCg14 = New PictureBox()
        PicCdCg15 = New PictureBox()
        PicTx1_CdCg00 = New PictureBox()
        PicTx1_EndCd00 = New PictureBox()
        PicBack0_0 = New PictureBox()
        PicTx1_CGOA00 = New PictureBox()
        PicTx1_CGCA00 = New PictureBox()
        PicTx1_GoodLuck00 = New PictureBox()
        PicJiki1_1_Bld1_1_1 = New PictureBox()
        ContextMenuStrip1 = New ContextMenuStrip(components)
        FileToolStripMenuItem = New ToolStripMenuItem()
        GameStartToolStripMenuItem = New ToolStripMenuItem()
        ExitToolStripMenuItem = New ToolStripMenuItem()
        FormToolStripMenuItem = New ToolStripMenuItem()
        TitleBarOnToolStripMenuItem = New ToolStripMenuItem()
        TitleBarOffToolStripMenuItem = New ToolStripMenuItem()
        TimerToolStripMenuItem = New ToolStripMenuItem()
        Timer5ToolStripMenuItem = New ToolStripMenuItem()
        Timer10ToolStripMenuItem = New ToolStripMenuItem()
        Timer15ToolStripMenuItem = New ToolStripMenuItem()
        Timer20ToolStripMenuItem = New ToolStripMenuItem()
        Timer25ToolStripMenuItem = New ToolStripMenuItem()
        Timer30ToolStripMenuItem = New ToolStripMenuItem()
        Timer35ToolStripMenuItem = New ToolStripMenuItem()
        Timer40ToolStripMenuItem = New ToolStripMenuItem()
        Timer45ToolStripMenuItem = New ToolStripMenuItem()
        Timer50ToolStripMenuItem = New ToolStripMenuItem()
        Timer60ToolStripMenuItem = New ToolStripMenuItem()
        Timer70ToolStripMenuItem = New ToolStripMenuItem()
        Timer80ToolStripMenuItem = New ToolStripMenuItem()
        Timer90ToolStripMenuItem = New ToolStripMenuItem()
        Timer100ToolStripMenuItem = New ToolStripMenuItem()
        BackToolStripMenuItem = New ToolStripMenuItem()
        Back00ToolStripMenuItem = New ToolStripMenuItem()
        Back01ToolStripMenuItem = New ToolStripMenuItem()
        Back02ToolStripMenuItem = New ToolStripMenuItem()
        Back03ToolStripMenuItem = New ToolStripMenuItem()
        Back04ToolStripMenuItem = New ToolStripMenuItem()
        PlayerToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu0ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu1ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu2ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu3ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu4ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu5ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu6ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu7ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu8ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu9ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu10ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu50ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu100ToolStripMenuItem = New ToolStripMenuItem()
        ShotToolStripMenuItem = New ToolStripMenuItem()
        ShotNo0ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo1ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo2ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo3ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo4ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo5ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo6ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo7ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo8ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo9ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo10ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo11ToolStripMenuItem = New ToolStripMenuItem()
        InputToolStripMenuItem = New ToolStripMenuItem()
        MousePlayOnToolStripMenuItem = New ToolStripMenuItem()
        MousePlayOffToolStripMenuItem = New ToolStripMenuItem()
        OptionToolStripMenuItem = New ToolStripMenuItem()
        StopToolStripMenuItem = New ToolStripMenuItem()
        ScoreToolStripMenuItem = New ToolStripMenuItem()
        JikiSuuGageToolStripMenuItem = New ToolStripMenuItem()
        CircleLineGageToolStripMenuItem = New ToolStripMenuItem()
        StaffRollKazarigataToolStripMenuItem = New ToolStripMenuItem()
        MutekiModeToolStripMenuItem = New ToolStripMenuItem()
        AboutToolStripMenuItem = New ToolStripMenuItem()
        VersionNoToolStripMenuItem = New ToolStripMenuItem()
        CType(PicTitleCg01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTitleCg02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack1_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJiki01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMYLZ1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMYLZ2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMYLZ3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyShot1_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyShot1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyShot1_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyShot1_3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyShot1_4, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyShot2_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyShot2_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyShot2_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyShot2_3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyShot2_4, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak1_Val00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyshot1ygy, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicHahenen_0_7, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZbak5b, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZbak5b_y, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZbak5bb, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicItem1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak2_Val00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak3_Val00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak4, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak4_Val00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak5, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicT_Zak1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak5_Val00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicT_Zak1_Val00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak5_Val01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak5_Val02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak6, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak6_Val00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak6_Val01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicT_Zak3_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicT_Zak3_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicT_Zak3_3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicT_Zak3_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicT_Zak3_2_Bkf00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicT_Zak3_2_Bkf01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicT_Zak3_2_Val00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicT_Zak3_1_Val00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicT_Zak3_1_Val01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicT_Zak3_1_Val02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicT_Zak3_1_Val03, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicT_Zak3_3_Val00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicT_Zak3_2_Val01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicT_Zak3_2_Val02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicT_Zak3_3_Val01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicT_Zak3_1_Val04, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak7_p1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak7_p2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak7_p1_Val00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBOSS1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBOSS1_Val00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBOSS1_Val01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBOSS1_Val02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBOSS1_Val03, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBOSS1_Val04, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBOSS1_Val05, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBOSS1_Bkf00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBOSS1_Val06, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBOSS1_Val07, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBOSS1_LA00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBOSS1_LA01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak1_Robo00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak1_Robo01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak1_Robo01_Bkf00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak1_Robo00_Val00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak1_Robo00_Val01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak1_Robo00_Val02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak1_Robo00_Val03, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak1_Robo00_Val04, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak1_Robo01_Val00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_4, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_1_Bkf00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_3_Bkf00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_2_Val00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_4_Val00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_3_Val00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_1_Val00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_2_Val01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_2_Val02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_4_Val01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_1_Val01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_3_Val01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_1_Val02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_3_Val02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak1_Robo00_Val05, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZak1_Robo01_Val01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_1_Val03, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFbs0_3_Val03, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicScoreBana0_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicScoreBana0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicLayerCg14_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicKz_Stf_1_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJikiSuu123, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTx1_GameOver00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTx1_GameStart00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTx1_GameWarning00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTx1_GameClear00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTx1_ThankYou00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicCdCg00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicCdCg01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicCdCg02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicCdCg03, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicCdCg04, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicCdCg05, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicCdCg06, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicCdCg07, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicCdCg08, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicCdCg09, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicCdCg10, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicCdCg11, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicCdCg12, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicCdCg13, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicCdCg14, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicCdCg15, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTx1_CdCg00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTx1_EndCd00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack0_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTx1_CGOA00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTx1_CGCA00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTx1_GoodLuck00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJiki1_1_Bld1_1_1, ComponentModel.ISupportInitialize).BeginInit()
        ContextMenuStrip1.SuspendLayout()
        SuspendLayout()
        ' 
        ' Timer1
        ' 
        Timer1.Enabled = True
        Timer1.Interval = 40
        ' 
        ' PicTitleCg01
        ' 
        PicTitleCg01.Location = New Point(-1, 40)
        PicTitleCg01.Name = "PicTitleCg01"
        PicTitleCg01.Size = New Size(20, 17)
        PicTitleCg01.SizeMode = PictureBoxSizeMode.StretchImage
        PicTitleCg01.TabIndex = 0
        PicTitleCg01.TabStop = False
        PicTitleCg01.Visible = False
        ' 
        ' PicTitleCg02
        ' 
        PicTitleCg02.Location = New Point(25, 40)
        PicTitleCg02.Name = "PicTitleCg02"
        PicTitleCg02.Size = New Size(20, 17)
        PicTitleCg02.SizeMode = PictureBoxSizeMode.StretchImage
        PicTitleCg02.TabIndex = 1
        PicTitleCg02.TabStop = False
        PicTitleCg02.Visible = False
        ' 
        ' PicBack1_1
        ' 
        PicBack1_1.Location = New Point(51, 40)
        PicBack1_1.Name = "PicBack1_1"
        PicBack1_1.Size = New Size(19, 17)
        PicBack1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack1_1.TabIndex = 2
        PicBack1_1.TabStop = False
        PicBack1_1.Visible = False
        ' 
        ' PicBack1_2
        ' 
        PicBack1_2.Location = New Point(76, 40)
        PicBack1_2.Name = "PicBack1_2"
        PicBack1_2.Size = New Size(17, 17)
        PicBack1_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack1_2.TabIndex = 3
        PicBack1_2.TabStop = False
        PicBack1_2.Visible = False
        ' 
        ' PicJiki01
        ' 
        PicJiki01.Location = New Point(99, 40)
        PicJiki01.Name = "PicJiki01"
        PicJiki01.Size = New Size(17, 17)
        PicJiki01.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki01.TabIndex = 4
        PicJiki01.TabStop = False
        PicJiki01.Visible = False
        ' 
        ' PicMYLZ1
        ' 
        PicMYLZ1.Location = New Point(122, 40)
        PicMYLZ1.Name = "PicMYLZ1"
        PicMYLZ1.Size = New Size(16, 17)
        PicMYLZ1.SizeMode = PictureBoxSizeMode.StretchImage
        PicMYLZ1.TabIndex = 5
        PicMYLZ1.TabStop = False
        PicMYLZ1.Visible = False
        ' 
        ' PicMYLZ2
        ' 
        PicMYLZ2.Location = New Point(144, 40)
        PicMYLZ2.Name = "PicMYLZ2"
        PicMYLZ2.Size = New Size(17, 17)
        PicMYLZ2.SizeMode = PictureBoxSizeMode.StretchImage
        PicMYLZ2.TabIndex = 6
        PicMYLZ2.TabStop = False
        PicMYLZ2.Visible = False
        ' 
        ' PicMYLZ3
        ' 
        PicMYLZ3.Location = New Point(167, 40)
        PicMYLZ3.Name = "PicMYLZ3"
        PicMYLZ3.Size = New Size(18, 17)
        PicMYLZ3.SizeMode = PictureBoxSizeMode.StretchImage
        PicMYLZ3.TabIndex = 7
        PicMYLZ3.TabStop = False
        PicMYLZ3.Visible = False
        ' 
        ' PicMyShot1_0
        ' 
        PicMyShot1_0.Location = New Point(191, 40)
        PicMyShot1_0.Name = "PicMyShot1_0"
        PicMyShot1_0.Size = New Size(17, 17)
        PicMyShot1_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyShot1_0.TabIndex = 8
        PicMyShot1_0.TabStop = False
        PicMyShot1_0.Visible = False
        ' 
        ' PicMyShot1_1
        ' 
        PicMyShot1_1.Location = New Point(214, 40)
        PicMyShot1_1.Name = "PicMyShot1_1"
        PicMyShot1_1.Size = New Size(18, 17)
        PicMyShot1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyShot1_1.TabIndex = 9
        PicMyShot1_1.TabStop = False
        PicMyShot1_1.Visible = False
        ' 
        ' PicMyShot1_2
        ' 
        PicMyShot1_2.Location = New Point(238, 40)
        PicMyShot1_2.Name = "PicMyShot1_2"
        PicMyShot1_2.Size = New Size(17, 17)
        PicMyShot1_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyShot1_2.TabIndex = 10
        PicMyShot1_2.TabStop = False
        PicMyShot1_2.Visible = False
        ' 
        ' PicMyShot1_3
        ' 
        PicMyShot1_3.Location = New Point(261, 40)
        PicMyShot1_3.Name = "PicMyShot1_3"
        PicMyShot1_3.Size = New Size(17, 17)
        PicMyShot1_3.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyShot1_3.TabIndex = 11
        PicMyShot1_3.TabStop = False
        PicMyShot1_3.Visible = False
        ' 
        ' PicMyShot1_4
        ' 
        PicMyShot1_4.Location = New Point(284, 40)
        PicMyShot1_4.Name = "PicMyShot1_4"
        PicMyShot1_4.Size = New Size(17, 17)
        PicMyShot1_4.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyShot1_4.TabIndex = 12
        PicMyShot1_4.TabStop = False
        PicMyShot1_4.Visible = False
        ' 
        ' PicMyShot2_0
        ' 
        PicMyShot2_0.Location = New Point(307, 40)
        PicMyShot2_0.Name = "PicMyShot2_0"
        PicMyShot2_0.Size = New Size(18, 17)
        PicMyShot2_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyShot2_0.TabIndex = 13
        PicMyShot2_0.TabStop = False
        PicMyShot2_0.Visible = False
        ' 
        ' PicMyShot2_1
        ' 
        PicMyShot2_1.Location = New Point(331, 40)
        PicMyShot2_1.Name = "PicMyShot2_1"
        PicMyShot2_1.Size = New Size(18, 17)
        PicMyShot2_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyShot2_1.TabIndex = 14
        PicMyShot2_1.TabStop = False
        PicMyShot2_1.Visible = False
        ' 
        ' PicMyShot2_2
        ' 
        PicMyShot2_2.Location = New Point(355, 40)
        PicMyShot2_2.Name = "PicMyShot2_2"
        PicMyShot2_2.Size = New Size(20, 17)
        PicMyShot2_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyShot2_2.TabIndex = 15
        PicMyShot2_2.TabStop = False
        PicMyShot2_2.Visible = False
        ' 
        ' PicMyShot2_3
        ' 
        PicMyShot2_3.Location = New Point(381, 40)
        PicMyShot2_3.Name = "PicMyShot2_3"
        PicMyShot2_3.Size = New Size(20, 17)
        PicMyShot2_3.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyShot2_3.TabIndex = 16
        PicMyShot2_3.TabStop = False
        PicMyShot2_3.Visible = False
        ' 
        ' PicMyShot2_4
        ' 
        PicMyShot2_4.Location = New Point(407, 40)
        PicMyShot2_4.Name = "PicMyShot2_4"
        PicMyShot2_4.Size = New Size(21, 17)
        PicMyShot2_4.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyShot2_4.TabIndex = 17
        PicMyShot2_4.TabStop = False
        PicMyShot2_4.Visible = False
        ' 
        ' PicZak1
        ' 
        PicZak1.Location = New Point(434, 40)
        PicZak1.Name = "PicZak1"
        PicZak1.Size = New Size(19, 17)
        PicZak1.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak1.TabIndex = 18
        PicZak1.TabStop = False
        PicZak1.Visible = False
        ' 
        ' PicZak1_Val00
        ' 
        PicZak1_Val00.Location = New Point(459, 40)
        PicZak1_Val00.Name = "PicZak1_Val00"
        PicZak1_Val00.Size = New Size(17, 17)
        PicZak1_Val00.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak1_Val00.TabIndex = 19
        PicZak1_Val00.TabStop = False
        PicZak1_Val00.Visible = False
        ' 
        ' PicMyshot1ygy
        ' 
        PicMyshot1ygy.Location = New Point(482, 40)
        PicMyshot1ygy.Name = "PicMyshot1ygy"
        PicMyshot1ygy.Size = New Size(18, 17)
        PicMyshot1ygy.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyshot1ygy.TabIndex = 20
        PicMyshot1ygy.TabStop = False
        PicMyshot1ygy.Visible = False
        ' 
        ' PicHahenen_0_7
        ' 
        PicHahenen_0_7.Location = New Point(506, 40)
        PicHahenen_0_7.Name = "PicHahenen_0_7"
        PicHahenen_0_7.Size = New Size(19, 17)
        PicHahenen_0_7.SizeMode = PictureBoxSizeMode.StretchImage
        PicHahenen_0_7.TabIndex = 21
        PicHahenen_0_7.TabStop = False
        PicHahenen_0_7.Visible = False
        ' 
        ' PicZbak5b
        ' 
        PicZbak5b.Location = New Point(531, 40)
        PicZbak5b.Name = "PicZbak5b"
        PicZbak5b.Size = New Size(16, 17)
        PicZbak5b.SizeMode = PictureBoxSizeMode.StretchImage
        PicZbak5b.TabIndex = 22
        PicZbak5b.TabStop = False
        PicZbak5b.Visible = False
        ' 
        ' PicZbak5b_y
        ' 
        PicZbak5b_y.Location = New Point(553, 40)
        PicZbak5b_y.Name = "PicZbak5b_y"
        PicZbak5b_y.Size = New Size(17, 17)
        PicZbak5b_y.SizeMode = PictureBoxSizeMode.StretchImage
        PicZbak5b_y.TabIndex = 23
        PicZbak5b_y.TabStop = False
        PicZbak5b_y.Visible = False
        ' 
        ' PicZbak5bb
        ' 
        PicZbak5bb.Location = New Point(576, 40)
        PicZbak5bb.Name = "PicZbak5bb"
        PicZbak5bb.Size = New Size(18, 17)
        PicZbak5bb.SizeMode = PictureBoxSizeMode.StretchImage
        PicZbak5bb.TabIndex = 24
        PicZbak5bb.TabStop = False
        PicZbak5bb.Visible = False
        ' 
        ' PicItem1_1
        ' 
        PicItem1_1.Location = New Point(600, 40)
        PicItem1_1.Name = "PicItem1_1"
        PicItem1_1.Size = New Size(18, 17)
        PicItem1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicItem1_1.TabIndex = 25
        PicItem1_1.TabStop = False
        PicItem1_1.Visible = False
        ' 
        ' PicZak2
        ' 
        PicZak2.Location = New Point(624, 40)
        PicZak2.Name = "PicZak2"
        PicZak2.Size = New Size(17, 17)
        PicZak2.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak2.TabIndex = 26
        PicZak2.TabStop = False
        PicZak2.Visible = False
        ' 
        ' PicZak2_Val00
        ' 
        PicZak2_Val00.Location = New Point(647, 40)
        PicZak2_Val00.Name = "PicZak2_Val00"
        PicZak2_Val00.Size = New Size(17, 17)
        PicZak2_Val00.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak2_Val00.TabIndex = 27
        PicZak2_Val00.TabStop = False
        PicZak2_Val00.Visible = False
        ' 
        ' PicZak3
        ' 
        PicZak3.Location = New Point(670, 40)
        PicZak3.Name = "PicZak3"
        PicZak3.Size = New Size(17, 17)
        PicZak3.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak3.TabIndex = 28
        PicZak3.TabStop = False
        PicZak3.Visible = False
        ' 
        ' PicZak3_Val00
        ' 
        PicZak3_Val00.Location = New Point(693, 40)
        PicZak3_Val00.Name = "PicZak3_Val00"
        PicZak3_Val00.Size = New Size(16, 17)
        PicZak3_Val00.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak3_Val00.TabIndex = 29
        PicZak3_Val00.TabStop = False
        PicZak3_Val00.Visible = False
        ' 
        ' PicZak4
        ' 
        PicZak4.Location = New Point(715, 40)
        PicZak4.Name = "PicZak4"
        PicZak4.Size = New Size(17, 17)
        PicZak4.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak4.TabIndex = 30
        PicZak4.TabStop = False
        PicZak4.Visible = False
        ' 
        ' PicZak4_Val00
        ' 
        PicZak4_Val00.Location = New Point(738, 40)
        PicZak4_Val00.Name = "PicZak4_Val00"
        PicZak4_Val00.Size = New Size(16, 17)
        PicZak4_Val00.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak4_Val00.TabIndex = 31
        PicZak4_Val00.TabStop = False
        PicZak4_Val00.Visible = False
        ' 
        ' PicZak5
        ' 
        PicZak5.Location = New Point(760, 40)
        PicZak5.Name = "PicZak5"
        PicZak5.Size = New Size(17, 17)
        PicZak5.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak5.TabIndex = 32
        PicZak5.TabStop = False
        PicZak5.Visible = False
        ' 
        ' PicT_Zak1
        ' 
        PicT_Zak1.Location = New Point(783, 40)
        PicT_Zak1.Name = "PicT_Zak1"
        PicT_Zak1.Size = New Size(18, 17)
        PicT_Zak1.SizeMode = PictureBoxSizeMode.StretchImage
        PicT_Zak1.TabIndex = 33
        PicT_Zak1.TabStop = False
        PicT_Zak1.Visible = False
        ' 
        ' PicZak5_Val00
        ' 
        PicZak5_Val00.Location = New Point(807, 40)
        PicZak5_Val00.Name = "PicZak5_Val00"
        PicZak5_Val00.Size = New Size(17, 17)
        PicZak5_Val00.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak5_Val00.TabIndex = 34
        PicZak5_Val00.TabStop = False
        PicZak5_Val00.Visible = False
        ' 
        ' PicT_Zak1_Val00
        ' 
        PicT_Zak1_Val00.Location = New Point(830, 40)
        PicT_Zak1_Val00.Name = "PicT_Zak1_Val00"
        PicT_Zak1_Val00.Size = New Size(19, 17)
        PicT_Zak1_Val00.SizeMode = PictureBoxSizeMode.StretchImage
        PicT_Zak1_Val00.TabIndex = 35
        PicT_Zak1_Val00.TabStop = False
        PicT_Zak1_Val00.Visible = False
        ' 
        ' PicZak5_Val01
        ' 
        PicZak5_Val01.Location = New Point(855, 40)
        PicZak5_Val01.Name = "PicZak5_Val01"
        PicZak5_Val01.Size = New Size(19, 17)
        PicZak5_Val01.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak5_Val01.TabIndex = 36
        PicZak5_Val01.TabStop = False
        PicZak5_Val01.Visible = False
        ' 
        ' PicZak5_Val02
        ' 
        PicZak5_Val02.Location = New Point(880, 40)
        PicZak5_Val02.Name = "PicZak5_Val02"
        PicZak5_Val02.Size = New Size(18, 17)
        PicZak5_Val02.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak5_Val02.TabIndex = 37
        PicZak5_Val02.TabStop = False
        PicZak5_Val02.Visible = False
        ' 
        ' PicZak6
        ' 
        PicZak6.Location = New Point(904, 40)
        PicZak6.Name = "PicZak6"
        PicZak6.Size = New Size(18, 17)
        PicZak6.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak6.TabIndex = 38
        PicZak6.TabStop = False
        PicZak6.Visible = False
        ' 
        ' PicZak6_Val00
        ' 
        PicZak6_Val00.Location = New Point(928, 40)
        PicZak6_Val00.Name = "PicZak6_Val00"
        PicZak6_Val00.Size = New Size(17, 17)
        PicZak6_Val00.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak6_Val00.TabIndex = 39
        PicZak6_Val00.TabStop = False
        PicZak6_Val00.Visible = False
        ' 
        ' PicZak6_Val01
        ' 
        PicZak6_Val01.Location = New Point(951, 40)
        PicZak6_Val01.Name = "PicZak6_Val01"
        PicZak6_Val01.Size = New Size(19, 17)
        PicZak6_Val01.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak6_Val01.TabIndex = 40
        PicZak6_Val01.TabStop = False
        PicZak6_Val01.Visible = False
        ' 
        ' PicT_Zak3_0
        ' 
        PicT_Zak3_0.Location = New Point(976, 40)
        PicT_Zak3_0.Name = "PicT_Zak3_0"
        PicT_Zak3_0.Size = New Size(16, 17)
        PicT_Zak3_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicT_Zak3_0.TabIndex = 41
        PicT_Zak3_0.TabStop = False
        PicT_Zak3_0.Visible = False
        ' 
        ' PicT_Zak3_1
        ' 
        PicT_Zak3_1.Location = New Point(998, 40)
        PicT_Zak3_1.Name = "PicT_Zak3_1"
        PicT_Zak3_1.Size = New Size(18, 17)
        PicT_Zak3_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicT_Zak3_1.TabIndex = 42
        PicT_Zak3_1.TabStop = False
        PicT_Zak3_1.Visible = False
        ' 
        ' PicT_Zak3_3
        ' 
        PicT_Zak3_3.Location = New Point(1022, 40)
        PicT_Zak3_3.Name = "PicT_Zak3_3"
        PicT_Zak3_3.Size = New Size(16, 17)
        PicT_Zak3_3.SizeMode = PictureBoxSizeMode.StretchImage
        PicT_Zak3_3.TabIndex = 43
        PicT_Zak3_3.TabStop = False
        PicT_Zak3_3.Visible = False
        ' 
        ' PicT_Zak3_2
        ' 
        PicT_Zak3_2.Location = New Point(1044, 40)
        PicT_Zak3_2.Name = "PicT_Zak3_2"
        PicT_Zak3_2.Size = New Size(18, 17)
        PicT_Zak3_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicT_Zak3_2.TabIndex = 44
        PicT_Zak3_2.TabStop = False
        PicT_Zak3_2.Visible = False
        ' 
        ' PicT_Zak3_2_Bkf00
        ' 
        PicT_Zak3_2_Bkf00.Location = New Point(1068, 40)
        PicT_Zak3_2_Bkf00.Name = "PicT_Zak3_2_Bkf00"
        PicT_Zak3_2_Bkf00.Size = New Size(19, 17)
        PicT_Zak3_2_Bkf00.SizeMode = PictureBoxSizeMode.StretchImage
        PicT_Zak3_2_Bkf00.TabIndex = 45
        PicT_Zak3_2_Bkf00.TabStop = False
        PicT_Zak3_2_Bkf00.Visible = False
        ' 
        ' PicT_Zak3_2_Bkf01
        ' 
        PicT_Zak3_2_Bkf01.Location = New Point(1093, 40)
        PicT_Zak3_2_Bkf01.Name = "PicT_Zak3_2_Bkf01"
        PicT_Zak3_2_Bkf01.Size = New Size(19, 17)
        PicT_Zak3_2_Bkf01.SizeMode = PictureBoxSizeMode.StretchImage
        PicT_Zak3_2_Bkf01.TabIndex = 46
        PicT_Zak3_2_Bkf01.TabStop = False
        PicT_Zak3_2_Bkf01.Visible = False
        ' 
        ' PicT_Zak3_2_Val00
        ' 
        PicT_Zak3_2_Val00.Location = New Point(1118, 40)
        PicT_Zak3_2_Val00.Name = "PicT_Zak3_2_Val00"
        PicT_Zak3_2_Val00.Size = New Size(17, 17)
        PicT_Zak3_2_Val00.SizeMode = PictureBoxSizeMode.StretchImage
        PicT_Zak3_2_Val00.TabIndex = 47
        PicT_Zak3_2_Val00.TabStop = False
        PicT_Zak3_2_Val00.Visible = False
        ' 
        ' PicT_Zak3_1_Val00
        ' 
        PicT_Zak3_1_Val00.Location = New Point(1141, 40)
        PicT_Zak3_1_Val00.Name = "PicT_Zak3_1_Val00"
        PicT_Zak3_1_Val00.Size = New Size(17, 17)
        PicT_Zak3_1_Val00.SizeMode = PictureBoxSizeMode.StretchImage
        PicT_Zak3_1_Val00.TabIndex = 48
        PicT_Zak3_1_Val00.TabStop = False
        PicT_Zak3_1_Val00.Visible = False
        ' 
        ' PicT_Zak3_1_Val01
        ' 
        PicT_Zak3_1_Val01.Location = New Point(1164, 40)
        PicT_Zak3_1_Val01.Name = "PicT_Zak3_1_Val01"
        PicT_Zak3_1_Val01.Size = New Size(19, 17)
        PicT_Zak3_1_Val01.SizeMode = PictureBoxSizeMode.StretchImage
        PicT_Zak3_1_Val01.TabIndex = 49
        PicT_Zak3_1_Val01.TabStop = False
        PicT_Zak3_1_Val01.Visible = False
        ' 
        ' PicT_Zak3_1_Val02
        ' 
        PicT_Zak3_1_Val02.Location = New Point(-1, 63)
        PicT_Zak3_1_Val02.Name = "PicT_Zak3_1_Val02"
        PicT_Zak3_1_Val02.Size = New Size(20, 16)
        PicT_Zak3_1_Val02.SizeMode = PictureBoxSizeMode.StretchImage
        PicT_Zak3_1_Val02.TabIndex = 50
        PicT_Zak3_1_Val02.TabStop = False
        PicT_Zak3_1_Val02.Visible = False
        ' 
        ' PicT_Zak3_1_Val03
        ' 
        PicT_Zak3_1_Val03.Location = New Point(25, 63)
        PicT_Zak3_1_Val03.Name = "PicT_Zak3_1_Val03"
        PicT_Zak3_1_Val03.Size = New Size(20, 16)
        PicT_Zak3_1_Val03.SizeMode = PictureBoxSizeMode.StretchImage
        PicT_Zak3_1_Val03.TabIndex = 51
        PicT_Zak3_1_Val03.TabStop = False
        PicT_Zak3_1_Val03.Visible = False
        ' 
        ' PicT_Zak3_3_Val00
        ' 
        PicT_Zak3_3_Val00.Location = New Point(51, 63)
        PicT_Zak3_3_Val00.Name = "PicT_Zak3_3_Val00"
        PicT_Zak3_3_Val00.Size = New Size(19, 16)
        PicT_Zak3_3_Val00.SizeMode = PictureBoxSizeMode.StretchImage
        PicT_Zak3_3_Val00.TabIndex = 52
        PicT_Zak3_3_Val00.TabStop = False
        PicT_Zak3_3_Val00.Visible = False
        ' 
        ' PicT_Zak3_2_Val01
        ' 
        PicT_Zak3_2_Val01.Location = New Point(76, 63)
        PicT_Zak3_2_Val01.Name = "PicT_Zak3_2_Val01"
        PicT_Zak3_2_Val01.Size = New Size(17, 16)
        PicT_Zak3_2_Val01.SizeMode = PictureBoxSizeMode.StretchImage
        PicT_Zak3_2_Val01.TabIndex = 53
        PicT_Zak3_2_Val01.TabStop = False
        PicT_Zak3_2_Val01.Visible = False
        ' 
        ' PicT_Zak3_2_Val02
        ' 
        PicT_Zak3_2_Val02.Location = New Point(99, 63)
        PicT_Zak3_2_Val02.Name = "PicT_Zak3_2_Val02"
        PicT_Zak3_2_Val02.Size = New Size(17, 16)
        PicT_Zak3_2_Val02.SizeMode = PictureBoxSizeMode.StretchImage
        PicT_Zak3_2_Val02.TabIndex = 54
        PicT_Zak3_2_Val02.TabStop = False
        PicT_Zak3_2_Val02.Visible = False
        ' 
        ' PicT_Zak3_3_Val01
        ' 
        PicT_Zak3_3_Val01.Location = New Point(122, 63)
        PicT_Zak3_3_Val01.Name = "PicT_Zak3_3_Val01"
        PicT_Zak3_3_Val01.Size = New Size(16, 16)
        PicT_Zak3_3_Val01.SizeMode = PictureBoxSizeMode.StretchImage
        PicT_Zak3_3_Val01.TabIndex = 55
        PicT_Zak3_3_Val01.TabStop = False
        PicT_Zak3_3_Val01.Visible = False
        ' 
        ' PicT_Zak3_1_Val04
        ' 
        PicT_Zak3_1_Val04.Location = New Point(144, 63)
        PicT_Zak3_1_Val04.Name = "PicT_Zak3_1_Val04"
        PicT_Zak3_1_Val04.Size = New Size(17, 16)
        PicT_Zak3_1_Val04.SizeMode = PictureBoxSizeMode.StretchImage
        PicT_Zak3_1_Val04.TabIndex = 56
        PicT_Zak3_1_Val04.TabStop = False
        PicT_Zak3_1_Val04.Visible = False
        ' 
        ' PicZak7_p1
        ' 
        PicZak7_p1.Location = New Point(167, 63)
        PicZak7_p1.Name = "PicZak7_p1"
        PicZak7_p1.Size = New Size(18, 16)
        PicZak7_p1.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak7_p1.TabIndex = 57
        PicZak7_p1.TabStop = False
        PicZak7_p1.Visible = False
        ' 
        ' PicZak7_p2
        ' 
        PicZak7_p2.Location = New Point(191, 63)
        PicZak7_p2.Name = "PicZak7_p2"
        PicZak7_p2.Size = New Size(17, 16)
        PicZak7_p2.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak7_p2.TabIndex = 58
        PicZak7_p2.TabStop = False
        PicZak7_p2.Visible = False
        ' 
        ' PicZak7_p1_Val00
        ' 
        PicZak7_p1_Val00.Location = New Point(214, 63)
        PicZak7_p1_Val00.Name = "PicZak7_p1_Val00"
        PicZak7_p1_Val00.Size = New Size(18, 16)
        PicZak7_p1_Val00.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak7_p1_Val00.TabIndex = 59
        PicZak7_p1_Val00.TabStop = False
        PicZak7_p1_Val00.Visible = False
        ' 
        ' PicBOSS1
        ' 
        PicBOSS1.Location = New Point(238, 63)
        PicBOSS1.Name = "PicBOSS1"
        PicBOSS1.Size = New Size(17, 16)
        PicBOSS1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBOSS1.TabIndex = 60
        PicBOSS1.TabStop = False
        PicBOSS1.Visible = False
        ' 
        ' PicBOSS1_Val00
        ' 
        PicBOSS1_Val00.Location = New Point(261, 63)
        PicBOSS1_Val00.Name = "PicBOSS1_Val00"
        PicBOSS1_Val00.Size = New Size(17, 16)
        PicBOSS1_Val00.SizeMode = PictureBoxSizeMode.StretchImage
        PicBOSS1_Val00.TabIndex = 61
        PicBOSS1_Val00.TabStop = False
        PicBOSS1_Val00.Visible = False
        ' 
        ' PicBOSS1_Val01
        ' 
        PicBOSS1_Val01.Location = New Point(284, 63)
        PicBOSS1_Val01.Name = "PicBOSS1_Val01"
        PicBOSS1_Val01.Size = New Size(17, 16)
        PicBOSS1_Val01.SizeMode = PictureBoxSizeMode.StretchImage
        PicBOSS1_Val01.TabIndex = 62
        PicBOSS1_Val01.TabStop = False
        PicBOSS1_Val01.Visible = False
        ' 
        ' PicBOSS1_Val02
        ' 
        PicBOSS1_Val02.Location = New Point(307, 63)
        PicBOSS1_Val02.Name = "PicBOSS1_Val02"
        PicBOSS1_Val02.Size = New Size(18, 16)
        PicBOSS1_Val02.SizeMode = PictureBoxSizeMode.StretchImage
        PicBOSS1_Val02.TabIndex = 63
        PicBOSS1_Val02.TabStop = False
        PicBOSS1_Val02.Visible = False
        ' 
        ' PicBOSS1_Val03
        ' 
        PicBOSS1_Val03.Location = New Point(331, 63)
        PicBOSS1_Val03.Name = "PicBOSS1_Val03"
        PicBOSS1_Val03.Size = New Size(18, 16)
        PicBOSS1_Val03.SizeMode = PictureBoxSizeMode.StretchImage
        PicBOSS1_Val03.TabIndex = 64
        PicBOSS1_Val03.TabStop = False
        PicBOSS1_Val03.Visible = False
        ' 
        ' PicBOSS1_Val04
        ' 
        PicBOSS1_Val04.Location = New Point(355, 63)
        PicBOSS1_Val04.Name = "PicBOSS1_Val04"
        PicBOSS1_Val04.Size = New Size(20, 16)
        PicBOSS1_Val04.SizeMode = PictureBoxSizeMode.StretchImage
        PicBOSS1_Val04.TabIndex = 65
        PicBOSS1_Val04.TabStop = False
        PicBOSS1_Val04.Visible = False
        ' 
        ' PicBOSS1_Val05
        ' 
        PicBOSS1_Val05.Location = New Point(381, 63)
        PicBOSS1_Val05.Name = "PicBOSS1_Val05"
        PicBOSS1_Val05.Size = New Size(20, 16)
        PicBOSS1_Val05.SizeMode = PictureBoxSizeMode.StretchImage
        PicBOSS1_Val05.TabIndex = 66
        PicBOSS1_Val05.TabStop = False
        PicBOSS1_Val05.Visible = False
        ' 
        ' PicBOSS1_Bkf00
        ' 
        PicBOSS1_Bkf00.Location = New Point(407, 63)
        PicBOSS1_Bkf00.Name = "PicBOSS1_Bkf00"
        PicBOSS1_Bkf00.Size = New Size(21, 16)
        PicBOSS1_Bkf00.SizeMode = PictureBoxSizeMode.StretchImage
        PicBOSS1_Bkf00.TabIndex = 67
        PicBOSS1_Bkf00.TabStop = False
        PicBOSS1_Bkf00.Visible = False
        ' 
        ' PicBOSS1_Val06
        ' 
        PicBOSS1_Val06.Location = New Point(434, 63)
        PicBOSS1_Val06.Name = "PicBOSS1_Val06"
        PicBOSS1_Val06.Size = New Size(19, 16)
        PicBOSS1_Val06.SizeMode = PictureBoxSizeMode.StretchImage
        PicBOSS1_Val06.TabIndex = 68
        PicBOSS1_Val06.TabStop = False
        PicBOSS1_Val06.Visible = False
        ' 
        ' PicBOSS1_Val07
        ' 
        PicBOSS1_Val07.Location = New Point(459, 63)
        PicBOSS1_Val07.Name = "PicBOSS1_Val07"
        PicBOSS1_Val07.Size = New Size(17, 16)
        PicBOSS1_Val07.SizeMode = PictureBoxSizeMode.StretchImage
        PicBOSS1_Val07.TabIndex = 69
        PicBOSS1_Val07.TabStop = False
        PicBOSS1_Val07.Visible = False
        ' 
        ' PicBOSS1_LA00
        ' 
        PicBOSS1_LA00.Location = New Point(482, 63)
        PicBOSS1_LA00.Name = "PicBOSS1_LA00"
        PicBOSS1_LA00.Size = New Size(18, 16)
        PicBOSS1_LA00.SizeMode = PictureBoxSizeMode.StretchImage
        PicBOSS1_LA00.TabIndex = 70
        PicBOSS1_LA00.TabStop = False
        PicBOSS1_LA00.Visible = False
        ' 
        ' PicBOSS1_LA01
        ' 
        PicBOSS1_LA01.Location = New Point(506, 63)
        PicBOSS1_LA01.Name = "PicBOSS1_LA01"
        PicBOSS1_LA01.Size = New Size(19, 16)
        PicBOSS1_LA01.SizeMode = PictureBoxSizeMode.StretchImage
        PicBOSS1_LA01.TabIndex = 71
        PicBOSS1_LA01.TabStop = False
        PicBOSS1_LA01.Visible = False
        ' 
        ' PicZak1_Robo00
        ' 
        PicZak1_Robo00.Location = New Point(531, 63)
        PicZak1_Robo00.Name = "PicZak1_Robo00"
        PicZak1_Robo00.Size = New Size(16, 16)
        PicZak1_Robo00.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak1_Robo00.TabIndex = 72
        PicZak1_Robo00.TabStop = False
        PicZak1_Robo00.Visible = False
        ' 
        ' PicZak1_Robo01
        ' 
        PicZak1_Robo01.Location = New Point(553, 63)
        PicZak1_Robo01.Name = "PicZak1_Robo01"
        PicZak1_Robo01.Size = New Size(17, 16)
        PicZak1_Robo01.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak1_Robo01.TabIndex = 73
        PicZak1_Robo01.TabStop = False
        PicZak1_Robo01.Visible = False
        ' 
        ' PicZak1_Robo01_Bkf00
        ' 
        PicZak1_Robo01_Bkf00.Location = New Point(576, 63)
        PicZak1_Robo01_Bkf00.Name = "PicZak1_Robo01_Bkf00"
        PicZak1_Robo01_Bkf00.Size = New Size(18, 16)
        PicZak1_Robo01_Bkf00.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak1_Robo01_Bkf00.TabIndex = 74
        PicZak1_Robo01_Bkf00.TabStop = False
        PicZak1_Robo01_Bkf00.Visible = False
        ' 
        ' PicZak1_Robo00_Val00
        ' 
        PicZak1_Robo00_Val00.Location = New Point(600, 63)
        PicZak1_Robo00_Val00.Name = "PicZak1_Robo00_Val00"
        PicZak1_Robo00_Val00.Size = New Size(18, 16)
        PicZak1_Robo00_Val00.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak1_Robo00_Val00.TabIndex = 75
        PicZak1_Robo00_Val00.TabStop = False
        PicZak1_Robo00_Val00.Visible = False
        ' 
        ' PicZak1_Robo00_Val01
        ' 
        PicZak1_Robo00_Val01.Location = New Point(624, 63)
        PicZak1_Robo00_Val01.Name = "PicZak1_Robo00_Val01"
        PicZak1_Robo00_Val01.Size = New Size(17, 16)
        PicZak1_Robo00_Val01.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak1_Robo00_Val01.TabIndex = 76
        PicZak1_Robo00_Val01.TabStop = False
        PicZak1_Robo00_Val01.Visible = False
        ' 
        ' PicZak1_Robo00_Val02
        ' 
        PicZak1_Robo00_Val02.Location = New Point(647, 63)
        PicZak1_Robo00_Val02.Name = "PicZak1_Robo00_Val02"
        PicZak1_Robo00_Val02.Size = New Size(17, 16)
        PicZak1_Robo00_Val02.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak1_Robo00_Val02.TabIndex = 77
        PicZak1_Robo00_Val02.TabStop = False
        PicZak1_Robo00_Val02.Visible = False
        ' 
        ' PicZak1_Robo00_Val03
        ' 
        PicZak1_Robo00_Val03.Location = New Point(670, 63)
        PicZak1_Robo00_Val03.Name = "PicZak1_Robo00_Val03"
        PicZak1_Robo00_Val03.Size = New Size(17, 16)
        PicZak1_Robo00_Val03.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak1_Robo00_Val03.TabIndex = 78
        PicZak1_Robo00_Val03.TabStop = False
        PicZak1_Robo00_Val03.Visible = False
        ' 
        ' PicZak1_Robo00_Val04
        ' 
        PicZak1_Robo00_Val04.Location = New Point(693, 63)
        PicZak1_Robo00_Val04.Name = "PicZak1_Robo00_Val04"
        PicZak1_Robo00_Val04.Size = New Size(16, 16)
        PicZak1_Robo00_Val04.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak1_Robo00_Val04.TabIndex = 79
        PicZak1_Robo00_Val04.TabStop = False
        PicZak1_Robo00_Val04.Visible = False
        ' 
        ' PicZak1_Robo01_Val00
        ' 
        PicZak1_Robo01_Val00.Location = New Point(715, 63)
        PicZak1_Robo01_Val00.Name = "PicZak1_Robo01_Val00"
        PicZak1_Robo01_Val00.Size = New Size(17, 16)
        PicZak1_Robo01_Val00.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak1_Robo01_Val00.TabIndex = 80
        PicZak1_Robo01_Val00.TabStop = False
        PicZak1_Robo01_Val00.Visible = False
        ' 
        ' PicFbs0_0
        ' 
        PicFbs0_0.Location = New Point(738, 63)
        PicFbs0_0.Name = "PicFbs0_0"
        PicFbs0_0.Size = New Size(16, 16)
        PicFbs0_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_0.TabIndex = 81
        PicFbs0_0.TabStop = False
        PicFbs0_0.Visible = False
        ' 
        ' PicFbs0_1
        ' 
        PicFbs0_1.Location = New Point(760, 63)
        PicFbs0_1.Name = "PicFbs0_1"
        PicFbs0_1.Size = New Size(17, 16)
        PicFbs0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_1.TabIndex = 82
        PicFbs0_1.TabStop = False
        PicFbs0_1.Visible = False
        ' 
        ' PicFbs0_2
        ' 
        PicFbs0_2.Location = New Point(783, 63)
        PicFbs0_2.Name = "PicFbs0_2"
        PicFbs0_2.Size = New Size(18, 16)
        PicFbs0_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_2.TabIndex = 83
        PicFbs0_2.TabStop = False
        PicFbs0_2.Visible = False
        ' 
        ' PicFbs0_3
        ' 
        PicFbs0_3.Location = New Point(807, 63)
        PicFbs0_3.Name = "PicFbs0_3"
        PicFbs0_3.Size = New Size(17, 16)
        PicFbs0_3.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_3.TabIndex = 84
        PicFbs0_3.TabStop = False
        PicFbs0_3.Visible = False
        ' 
        ' PicFbs0_4
        ' 
        PicFbs0_4.Location = New Point(830, 63)
        PicFbs0_4.Name = "PicFbs0_4"
        PicFbs0_4.Size = New Size(19, 16)
        PicFbs0_4.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_4.TabIndex = 85
        PicFbs0_4.TabStop = False
        PicFbs0_4.Visible = False
        ' 
        ' PicFbs0_1_Bkf00
        ' 
        PicFbs0_1_Bkf00.Location = New Point(855, 63)
        PicFbs0_1_Bkf00.Name = "PicFbs0_1_Bkf00"
        PicFbs0_1_Bkf00.Size = New Size(19, 16)
        PicFbs0_1_Bkf00.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_1_Bkf00.TabIndex = 86
        PicFbs0_1_Bkf00.TabStop = False
        PicFbs0_1_Bkf00.Visible = False
        ' 
        ' PicFbs0_3_Bkf00
        ' 
        PicFbs0_3_Bkf00.Location = New Point(880, 63)
        PicFbs0_3_Bkf00.Name = "PicFbs0_3_Bkf00"
        PicFbs0_3_Bkf00.Size = New Size(18, 16)
        PicFbs0_3_Bkf00.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_3_Bkf00.TabIndex = 87
        PicFbs0_3_Bkf00.TabStop = False
        PicFbs0_3_Bkf00.Visible = False
        ' 
        ' PicFbs0_2_Val00
        ' 
        PicFbs0_2_Val00.Location = New Point(904, 63)
        PicFbs0_2_Val00.Name = "PicFbs0_2_Val00"
        PicFbs0_2_Val00.Size = New Size(18, 16)
        PicFbs0_2_Val00.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_2_Val00.TabIndex = 88
        PicFbs0_2_Val00.TabStop = False
        PicFbs0_2_Val00.Visible = False
        ' 
        ' PicFbs0_4_Val00
        ' 
        PicFbs0_4_Val00.Location = New Point(928, 63)
        PicFbs0_4_Val00.Name = "PicFbs0_4_Val00"
        PicFbs0_4_Val00.Size = New Size(17, 16)
        PicFbs0_4_Val00.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_4_Val00.TabIndex = 89
        PicFbs0_4_Val00.TabStop = False
        PicFbs0_4_Val00.Visible = False
        ' 
        ' PicFbs0_3_Val00
        ' 
        PicFbs0_3_Val00.Location = New Point(951, 63)
        PicFbs0_3_Val00.Name = "PicFbs0_3_Val00"
        PicFbs0_3_Val00.Size = New Size(19, 16)
        PicFbs0_3_Val00.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_3_Val00.TabIndex = 90
        PicFbs0_3_Val00.TabStop = False
        PicFbs0_3_Val00.Visible = False
        ' 
        ' PicFbs0_1_Val00
        ' 
        PicFbs0_1_Val00.Location = New Point(976, 63)
        PicFbs0_1_Val00.Name = "PicFbs0_1_Val00"
        PicFbs0_1_Val00.Size = New Size(16, 16)
        PicFbs0_1_Val00.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_1_Val00.TabIndex = 91
        PicFbs0_1_Val00.TabStop = False
        PicFbs0_1_Val00.Visible = False
        ' 
        ' PicFbs0_2_Val01
        ' 
        PicFbs0_2_Val01.Location = New Point(998, 63)
        PicFbs0_2_Val01.Name = "PicFbs0_2_Val01"
        PicFbs0_2_Val01.Size = New Size(18, 16)
        PicFbs0_2_Val01.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_2_Val01.TabIndex = 92
        PicFbs0_2_Val01.TabStop = False
        PicFbs0_2_Val01.Visible = False
        ' 
        ' PicFbs0_2_Val02
        ' 
        PicFbs0_2_Val02.Location = New Point(1022, 63)
        PicFbs0_2_Val02.Name = "PicFbs0_2_Val02"
        PicFbs0_2_Val02.Size = New Size(16, 16)
        PicFbs0_2_Val02.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_2_Val02.TabIndex = 93
        PicFbs0_2_Val02.TabStop = False
        PicFbs0_2_Val02.Visible = False
        ' 
        ' PicFbs0_4_Val01
        ' 
        PicFbs0_4_Val01.Location = New Point(1044, 63)
        PicFbs0_4_Val01.Name = "PicFbs0_4_Val01"
        PicFbs0_4_Val01.Size = New Size(18, 16)
        PicFbs0_4_Val01.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_4_Val01.TabIndex = 94
        PicFbs0_4_Val01.TabStop = False
        PicFbs0_4_Val01.Visible = False
        ' 
        ' PicFbs0_1_Val01
        ' 
        PicFbs0_1_Val01.Location = New Point(1068, 63)
        PicFbs0_1_Val01.Name = "PicFbs0_1_Val01"
        PicFbs0_1_Val01.Size = New Size(19, 16)
        PicFbs0_1_Val01.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_1_Val01.TabIndex = 95
        PicFbs0_1_Val01.TabStop = False
        PicFbs0_1_Val01.Visible = False
        ' 
        ' PicFbs0_3_Val01
        ' 
        PicFbs0_3_Val01.Location = New Point(1093, 63)
        PicFbs0_3_Val01.Name = "PicFbs0_3_Val01"
        PicFbs0_3_Val01.Size = New Size(19, 16)
        PicFbs0_3_Val01.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_3_Val01.TabIndex = 96
        PicFbs0_3_Val01.TabStop = False
        PicFbs0_3_Val01.Visible = False
        ' 
        ' PicFbs0_1_Val02
        ' 
        PicFbs0_1_Val02.Location = New Point(1118, 63)
        PicFbs0_1_Val02.Name = "PicFbs0_1_Val02"
        PicFbs0_1_Val02.Size = New Size(17, 16)
        PicFbs0_1_Val02.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_1_Val02.TabIndex = 97
        PicFbs0_1_Val02.TabStop = False
        PicFbs0_1_Val02.Visible = False
        ' 
        ' PicFbs0_3_Val02
        ' 
        PicFbs0_3_Val02.Location = New Point(1141, 63)
        PicFbs0_3_Val02.Name = "PicFbs0_3_Val02"
        PicFbs0_3_Val02.Size = New Size(17, 16)
        PicFbs0_3_Val02.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_3_Val02.TabIndex = 98
        PicFbs0_3_Val02.TabStop = False
        PicFbs0_3_Val02.Visible = False
        ' 
        ' PicZak1_Robo00_Val05
        ' 
        PicZak1_Robo00_Val05.Location = New Point(1164, 63)
        PicZak1_Robo00_Val05.Name = "PicZak1_Robo00_Val05"
        PicZak1_Robo00_Val05.Size = New Size(19, 16)
        PicZak1_Robo00_Val05.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak1_Robo00_Val05.TabIndex = 99
        PicZak1_Robo00_Val05.TabStop = False
        PicZak1_Robo00_Val05.Visible = False
        ' 
        ' PicZak1_Robo01_Val01
        ' 
        PicZak1_Robo01_Val01.Location = New Point(-1, 85)
        PicZak1_Robo01_Val01.Name = "PicZak1_Robo01_Val01"
        PicZak1_Robo01_Val01.Size = New Size(20, 15)
        PicZak1_Robo01_Val01.SizeMode = PictureBoxSizeMode.StretchImage
        PicZak1_Robo01_Val01.TabIndex = 100
        PicZak1_Robo01_Val01.TabStop = False
        PicZak1_Robo01_Val01.Visible = False
        ' 
        ' PicFbs0_1_Val03
        ' 
        PicFbs0_1_Val03.Location = New Point(25, 85)
        PicFbs0_1_Val03.Name = "PicFbs0_1_Val03"
        PicFbs0_1_Val03.Size = New Size(20, 15)
        PicFbs0_1_Val03.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_1_Val03.TabIndex = 101
        PicFbs0_1_Val03.TabStop = False
        PicFbs0_1_Val03.Visible = False
        ' 
        ' PicFbs0_3_Val03
        ' 
        PicFbs0_3_Val03.Location = New Point(51, 85)
        PicFbs0_3_Val03.Name = "PicFbs0_3_Val03"
        PicFbs0_3_Val03.Size = New Size(19, 15)
        PicFbs0_3_Val03.SizeMode = PictureBoxSizeMode.StretchImage
        PicFbs0_3_Val03.TabIndex = 102
        PicFbs0_3_Val03.TabStop = False
        PicFbs0_3_Val03.Visible = False
        ' 
        ' PicScoreBana0_0
        ' 
        PicScoreBana0_0.Location = New Point(76, 85)
        PicScoreBana0_0.Name = "PicScoreBana0_0"
        PicScoreBana0_0.Size = New Size(17, 15)
        PicScoreBana0_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicScoreBana0_0.TabIndex = 103
        PicScoreBana0_0.TabStop = False
        PicScoreBana0_0.Visible = False
        ' 
        ' PicScoreBana0_1
        ' 
        PicScoreBana0_1.Location = New Point(99, 85)
        PicScoreBana0_1.Name = "PicScoreBana0_1"
        PicScoreBana0_1.Size = New Size(17, 15)
        PicScoreBana0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicScoreBana0_1.TabIndex = 104
        PicScoreBana0_1.TabStop = False
        PicScoreBana0_1.Visible = False
        ' 
        ' PicLayerCg14_1
        ' 
        PicLayerCg14_1.Location = New Point(122, 85)
        PicLayerCg14_1.Name = "PicLayerCg14_1"
        PicLayerCg14_1.Size = New Size(16, 15)
        PicLayerCg14_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicLayerCg14_1.TabIndex = 105
        PicLayerCg14_1.TabStop = False
        PicLayerCg14_1.Visible = False
        ' 
        ' PicKz_Stf_1_0
        ' 
        PicKz_Stf_1_0.Location = New Point(144, 85)
        PicKz_Stf_1_0.Name = "PicKz_Stf_1_0"
        PicKz_Stf_1_0.Size = New Size(17, 15)
        PicKz_Stf_1_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicKz_Stf_1_0.TabIndex = 106
        PicKz_Stf_1_0.TabStop = False
        PicKz_Stf_1_0.Visible = False
        ' 
        ' PicJikiSuu123
        ' 
        PicJikiSuu123.Location = New Point(167, 85)
        PicJikiSuu123.Name = "PicJikiSuu123"
        PicJikiSuu123.Size = New Size(18, 15)
        PicJikiSuu123.SizeMode = PictureBoxSizeMode.StretchImage
        PicJikiSuu123.TabIndex = 107
        PicJikiSuu123.TabStop = False
        PicJikiSuu123.Visible = False
        ' 
        ' PicTx1_GameOver00
        ' 
        PicTx1_GameOver00.Location = New Point(191, 85)
        PicTx1_GameOver00.Name = "PicTx1_GameOver00"
        PicTx1_GameOver00.Size = New Size(17, 15)
        PicTx1_GameOver00.SizeMode = PictureBoxSizeMode.StretchImage
        PicTx1_GameOver00.TabIndex = 108
        PicTx1_GameOver00.TabStop = False
        PicTx1_GameOver00.Visible = False
        ' 
        ' PicTx1_GameStart00
        ' 
        PicTx1_GameStart00.Location = New Point(214, 85)
        PicTx1_GameStart00.Name = "PicTx1_GameStart00"
        PicTx1_GameStart00.Size = New Size(18, 15)
        PicTx1_GameStart00.SizeMode = PictureBoxSizeMode.StretchImage
        PicTx1_GameStart00.TabIndex = 109
        PicTx1_GameStart00.TabStop = False
        PicTx1_GameStart00.Visible = False
        ' 
        ' PicTx1_GameWarning00
        ' 
        PicTx1_GameWarning00.Location = New Point(238, 85)
        PicTx1_GameWarning00.Name = "PicTx1_GameWarning00"
        PicTx1_GameWarning00.Size = New Size(17, 15)
        PicTx1_GameWarning00.SizeMode = PictureBoxSizeMode.StretchImage
        PicTx1_GameWarning00.TabIndex = 110
        PicTx1_GameWarning00.TabStop = False
        PicTx1_GameWarning00.Visible = False
        ' 
        ' PicTx1_GameClear00
        ' 
        PicTx1_GameClear00.Location = New Point(261, 85)
        PicTx1_GameClear00.Name = "PicTx1_GameClear00"
        PicTx1_GameClear00.Size = New Size(17, 15)
        PicTx1_GameClear00.SizeMode = PictureBoxSizeMode.StretchImage
        PicTx1_GameClear00.TabIndex = 111
        PicTx1_GameClear00.TabStop = False
        PicTx1_GameClear00.Visible = False
        ' 
        ' PicTx1_ThankYou00
        ' 
        PicTx1_ThankYou00.Location = New Point(284, 85)
        PicTx1_ThankYou00.Name = "PicTx1_ThankYou00"
        PicTx1_ThankYou00.Size = New Size(17, 15)
        PicTx1_ThankYou00.SizeMode = PictureBoxSizeMode.StretchImage
        PicTx1_ThankYou00.TabIndex = 112
        PicTx1_ThankYou00.TabStop = False
        PicTx1_ThankYou00.Visible = False
        ' 
        ' PicCdCg00
        ' 
        PicCdCg00.Location = New Point(307, 85)
        PicCdCg00.Name = "PicCdCg00"
        PicCdCg00.Size = New Size(18, 15)
        PicCdCg00.SizeMode = PictureBoxSizeMode.StretchImage
        PicCdCg00.TabIndex = 113
        PicCdCg00.TabStop = False
        PicCdCg00.Visible = False
        ' 
        ' PicCdCg01
        ' 
        PicCdCg01.Location = New Point(331, 85)
        PicCdCg01.Name = "PicCdCg01"
        PicCdCg01.Size = New Size(18, 15)
        PicCdCg01.SizeMode = PictureBoxSizeMode.StretchImage
        PicCdCg01.TabIndex = 114
        PicCdCg01.TabStop = False
        PicCdCg01.Visible = False
        ' 
        ' PicCdCg02
        ' 
        PicCdCg02.Location = New Point(355, 85)
        PicCdCg02.Name = "PicCdCg02"
        PicCdCg02.Size = New Size(20, 15)
        PicCdCg02.SizeMode = PictureBoxSizeMode.StretchImage
        PicCdCg02.TabIndex = 115
        PicCdCg02.TabStop = False
        PicCdCg02.Visible = False
        ' 
        ' PicCdCg03
        ' 
        PicCdCg03.Location = New Point(381, 85)
        PicCdCg03.Name = "PicCdCg03"
        PicCdCg03.Size = New Size(20, 15)
        PicCdCg03.SizeMode = PictureBoxSizeMode.StretchImage
        PicCdCg03.TabIndex = 116
        PicCdCg03.TabStop = False
        PicCdCg03.Visible = False
        ' 
        ' PicCdCg04
        ' 
        PicCdCg04.Location = New Point(407, 85)
        PicCdCg04.Name = "PicCdCg04"
        PicCdCg04.Size = New Size(21, 15)
        PicCdCg04.SizeMode = PictureBoxSizeMode.StretchImage
        PicCdCg04.TabIndex = 117
        PicCdCg04.TabStop = False
        PicCdCg04.Visible = False
        ' 
        ' PicCdCg05
        ' 
        PicCdCg05.Location = New Point(434, 85)
        PicCdCg05.Name = "PicCdCg05"
        PicCdCg05.Size = New Size(19, 15)
        PicCdCg05.SizeMode = PictureBoxSizeMode.StretchImage
        PicCdCg05.TabIndex = 118
        PicCdCg05.TabStop = False
        PicCdCg05.Visible = False
        ' 
        ' PicCdCg06
        ' 
        PicCdCg06.Location = New Point(459, 85)
        PicCdCg06.Name = "PicCdCg06"
        PicCdCg06.Size = New Size(17, 15)
        PicCdCg06.SizeMode = PictureBoxSizeMode.StretchImage
        PicCdCg06.TabIndex = 119
        PicCdCg06.TabStop = False
        PicCdCg06.Visible = False
        ' 
        ' PicCdCg07
        ' 
        PicCdCg07.Location = New Point(482, 85)
        PicCdCg07.Name = "PicCdCg07"
        PicCdCg07.Size = New Size(18, 15)
        PicCdCg07.SizeMode = PictureBoxSizeMode.StretchImage
        PicCdCg07.TabIndex = 120
        PicCdCg07.TabStop = False
        PicCdCg07.Visible = False
        ' 
        ' PicCdCg08
        ' 
        PicCdCg08.Location = New Point(506, 85)
        PicCdCg08.Name = "PicCdCg08"
        PicCdCg08.Size = New Size(19, 15)
        PicCdCg08.SizeMode = PictureBoxSizeMode.StretchImage
        PicCdCg08.TabIndex = 121
        PicCdCg08.TabStop = False
        PicCdCg08.Visible = False
        ' 
        ' PicCdCg09
        ' 
        PicCdCg09.Location = New Point(531, 85)
        PicCdCg09.Name = "PicCdCg09"
        PicCdCg09.Size = New Size(16, 15)
        PicCdCg09.SizeMode = PictureBoxSizeMode.StretchImage
        PicCdCg09.TabIndex = 122
        PicCdCg09.TabStop = False
        PicCdCg09.Visible = False
        ' 
        ' PicCdCg10
        ' 
        PicCdCg10.Location = New Point(553, 85)
        PicCdCg10.Name = "PicCdCg10"
        PicCdCg10.Size = New Size(17, 15)
        PicCdCg10.SizeMode = PictureBoxSizeMode.StretchImage
        PicCdCg10.TabIndex = 123
        PicCdCg10.TabStop = False
        PicCdCg10.Visible = False
        ' 
        ' PicCdCg11
        ' 
        PicCdCg11.Location = New Point(576, 85)
        PicCdCg11.Name = "PicCdCg11"
        PicCdCg11.Size = New Size(18, 15)
        PicCdCg11.SizeMode = PictureBoxSizeMode.StretchImage
        PicCdCg11.TabIndex = 124
        PicCdCg11.TabStop = False
        PicCdCg11.Visible = False
        ' 
        ' PicCdCg12
        ' 
        PicCdCg12.Location = New Point(600, 85)
        PicCdCg12.Name = "PicCdCg12"
        PicCdCg12.Size = New Size(18, 15)
        PicCdCg12.SizeMode = PictureBoxSizeMode.StretchImage
        PicCdCg12.TabIndex = 125
        PicCdCg12.TabStop = False
        PicCdCg12.Visible = False
        ' 
        ' PicCdCg13
        ' 
        PicCdCg13.Location = New Point(624, 85)
        PicCdCg13.Name = "PicCdCg13"
        PicCdCg13.Size = New Size(17, 15)
        PicCdCg13.SizeMode = PictureBoxSizeMode.StretchImage
        PicCdCg13.TabIndex = 126
        PicCdCg13.TabStop = False
        PicCdCg13.Visible = False
        ' 
        ' PicCdCg14
        ' 
        PicCdCg14.Location = New Point(647, 85)
        PicCdCg14.Name = "PicCdCg14"
        PicCdCg14.Size = New Size(17, 15)
        PicCdCg14.SizeMode = PictureBoxSizeMode.StretchImage
        PicCdCg14.TabIndex = 127
        PicCdCg14.TabStop = False
        PicCdCg14.Visible = False
        ' 
        ' PicCdCg15
        ' 
        PicCdCg15.Location = New Point(670, 85)
        PicCdCg15.Name = "PicCdCg15"
        PicCdCg15.Size = New Size(17, 15)
        PicCdCg15.SizeMode = PictureBoxSizeMode.StretchImage
        PicCdCg15.TabIndex = 128
        PicCdCg15.TabStop = False
        PicCdCg15.Visible = False
        ' 
        ' PicTx1_CdCg00
        ' 
        PicTx1_CdCg00.Location = New Point(693, 85)
        PicTx1_CdCg00.Name = "PicTx1_CdCg00"
        PicTx1_CdCg00.Size = New Size(16, 15)
        PicTx1_CdCg00.SizeMode = PictureBoxSizeMode.StretchImage
        PicTx1_CdCg00.TabIndex = 129
        PicTx1_CdCg00.TabStop = False
        PicTx1_CdCg00.Visible = False
        ' 
        ' PicTx1_EndCd00
        ' 
        PicTx1_EndCd00.Location = New Point(715, 85)
        PicTx1_EndCd00.Name = "PicTx1_EndCd00"
        PicTx1_EndCd00.Size = New Size(17, 15)
        PicTx1_EndCd00.SizeMode = PictureBoxSizeMode.StretchImage
        PicTx1_EndCd00.TabIndex = 130
        PicTx1_EndCd00.TabStop = False
        PicTx1_EndCd00.Visible = False
        ' 
        ' PicBack0_0
        ' 
        PicBack0_0.Location = New Point(738, 85)
        PicBack0_0.Name = "PicBack0_0"
        PicBack0_0.Size = New Size(16, 15)
        PicBack0_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack0_0.TabIndex = 131
        PicBack0_0.TabStop = False
        PicBack0_0.Visible = False
        ' 
        ' PicTx1_CGOA00
        ' 
        PicTx1_CGOA00.Location = New Point(760, 85)
        PicTx1_CGOA00.Name = "PicTx1_CGOA00"
        PicTx1_CGOA00.Size = New Size(17, 15)
        PicTx1_CGOA00.SizeMode = PictureBoxSizeMode.StretchImage
        PicTx1_CGOA00.TabIndex = 132
        PicTx1_CGOA00.TabStop = False
        PicTx1_CGOA00.Visible = False
        ' 
        ' PicTx1_CGCA00
        ' 
        PicTx1_CGCA00.Location = New Point(783, 85)
        PicTx1_CGCA00.Name = "PicTx1_CGCA00"
        PicTx1_CGCA00.Size = New Size(18, 15)
        PicTx1_CGCA00.SizeMode = PictureBoxSizeMode.StretchImage
        PicTx1_CGCA00.TabIndex = 133
        PicTx1_CGCA00.TabStop = False
        PicTx1_CGCA00.Visible = False
        ' 
        ' PicTx1_GoodLuck00
        ' 
        PicTx1_GoodLuck00.Location = New Point(807, 85)
        PicTx1_GoodLuck00.Name = "PicTx1_GoodLuck00"
        PicTx1_GoodLuck00.Size = New Size(17, 15)
        PicTx1_GoodLuck00.SizeMode = PictureBoxSizeMode.StretchImage
        PicTx1_GoodLuck00.TabIndex = 134
        PicTx1_GoodLuck00.TabStop = False
        PicTx1_GoodLuck00.Visible = False
        ' 
        ' PicJiki1_1_Bld1_1_1
        ' 
        PicJiki1_1_Bld1_1_1.Location = New Point(830, 85)
        PicJiki1_1_Bld1_1_1.Name = "PicJiki1_1_Bld1_1_1"
        PicJiki1_1_Bld1_1_1.Size = New Size(19, 15)
        PicJiki1_1_Bld1_1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_1_Bld1_1_1.TabIndex = 135
        PicJiki1_1_Bld1_1_1.TabStop = False
        PicJiki1_1_Bld1_1_1.Visible = False
        ' 
        ' ContextMenuStrip1
        ' 
        ContextMenuStrip1.ImageScalingSize = New Size(20, 20)
        ContextMenuStrip1.Items.AddRange(New ToolStripItem() {FileToolStripMenuItem, FormToolStripMenuItem, TimerToolStripMenuItem, BackToolStripMenuItem, PlayerToolStripMenuItem, ShotToolStripMenuItem, InputToolStripMenuItem, OptionToolStripMenuItem, AboutToolStripMenuItem})
        ContextMenuStrip1.Name = "ContextMenuStrip1"
        ContextMenuStrip1.Size = New Size(125, 220)
        ' 
        ' FileToolStripMenuItem
        ' 
        FileToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {GameStartToolStripMenuItem, ExitToolStripMenuItem})
        FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        FileToolStripMenuItem.Size = New Size(124, 24)
        FileToolStripMenuItem.Text = "File"
        ' 
        ' GameStartToolStripMenuItem
        ' 
        GameStartToolStripMenuItem.Name = "GameStartToolStripMenuItem"
        GameStartToolStripMenuItem.Size = New Size(166, 26)
        GameStartToolStripMenuItem.Text = "Game Start"
        ' 
        ' ExitToolStripMenuItem
        ' 
        ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        ExitToolStripMenuItem.Size = New Size(166, 26)
        ExitToolStripMenuItem.Text = "Exit"
        ' 
        ' FormToolStripMenuItem
        ' 
        FormToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {TitleBarOnToolStripMenuItem, TitleBarOffToolStripMenuItem})
        FormToolStripMenuItem.Name = "FormToolStripMenuItem"
        FormToolStripMenuItem.Size = New Size(124, 24)
        FormToolStripMenuItem.Text = "Form"
        ' 
        ' TitleBarOnToolStripMenuItem
        ' 
        TitleBarOnToolStripMenuItem.CheckOnClick = True
        TitleBarOnToolStripMenuItem.Name = "TitleBarOnToolStripMenuItem"
        TitleBarOnToolStripMenuItem.Size = New Size(171, 26)
        TitleBarOnToolStripMenuItem.Text = "Title Bar On"
        ' 
        ' TitleBarOffToolStripMenuItem
        ' 
        TitleBarOffToolStripMenuItem.CheckOnClick = True
        TitleBarOffToolStripMenuItem.Name = "TitleBarOffToolStripMenuItem"
        TitleBarOffToolStripMenuItem.Size = New Size(171, 26)
        TitleBarOffToolStripMenuItem.Text = "Title Bar Off"
        ' 
        ' TimerToolStripMenuItem
        ' 
        TimerToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Timer5ToolStripMenuItem, Timer10ToolStripMenuItem, Timer15ToolStripMenuItem, Timer20ToolStripMenuItem, Timer25ToolStripMenuItem, Timer30ToolStripMenuItem, Timer35ToolStripMenuItem, Timer40ToolStripMenuItem, Timer45ToolStripMenuItem, Timer50ToolStripMenuItem, Timer60ToolStripMenuItem, Timer70ToolStripMenuItem, Timer80ToolStripMenuItem, Timer90ToolStripMenuItem, Timer100ToolStripMenuItem})
        TimerToolStripMenuItem.Name = "TimerToolStripMenuItem"
        TimerToolStripMenuItem.Size = New Size(124, 24)
        TimerToolStripMenuItem.Text = "Timer"
        ' 
        ' Timer5ToolStripMenuItem
        ' 
        Timer5ToolStripMenuItem.CheckOnClick = True
        Timer5ToolStripMenuItem.Name = "Timer5ToolStripMenuItem"
        Timer5ToolStripMenuItem.Size = New Size(158, 26)
        Timer5ToolStripMenuItem.Text = "Timer 5"
        ' 
        ' Timer10ToolStripMenuItem
        ' 
        Timer10ToolStripMenuItem.CheckOnClick = True
        Timer10ToolStripMenuItem.Name = "Timer10ToolStripMenuItem"
        Timer10ToolStripMenuItem.Size = New Size(158, 26)
        Timer10ToolStripMenuItem.Text = "Timer 10"
        ' 
        ' Timer15ToolStripMenuItem
        ' 
        Timer15ToolStripMenuItem.CheckOnClick = True
        Timer15ToolStripMenuItem.Name = "Timer15ToolStripMenuItem"
        Timer15ToolStripMenuItem.Size = New Size(158, 26)
        Timer15ToolStripMenuItem.Text = "Timer 15"
        ' 
        ' Timer20ToolStripMenuItem
        ' 
        Timer20ToolStripMenuItem.CheckOnClick = True
        Timer20ToolStripMenuItem.Name = "Timer20ToolStripMenuItem"
        Timer20ToolStripMenuItem.Size = New Size(158, 26)
        Timer20ToolStripMenuItem.Text = "Timer 20"
        ' 
        ' Timer25ToolStripMenuItem
        ' 
        Timer25ToolStripMenuItem.CheckOnClick = True
        Timer25ToolStripMenuItem.Name = "Timer25ToolStripMenuItem"
        Timer25ToolStripMenuItem.Size = New Size(158, 26)
        Timer25ToolStripMenuItem.Text = "Timer 25"
        ' 
        ' Timer30ToolStripMenuItem
        ' 
        Timer30ToolStripMenuItem.CheckOnClick = True
        Timer30ToolStripMenuItem.Name = "Timer30ToolStripMenuItem"
        Timer30ToolStripMenuItem.Size = New Size(158, 26)
        Timer30ToolStripMenuItem.Text = "Timer 30"
        ' 
        ' Timer35ToolStripMenuItem
        ' 
        Timer35ToolStripMenuItem.CheckOnClick = True
        Timer35ToolStripMenuItem.Name = "Timer35ToolStripMenuItem"
        Timer35ToolStripMenuItem.Size = New Size(158, 26)
        Timer35ToolStripMenuItem.Text = "Timer 35"
        ' 
        ' Timer40ToolStripMenuItem
        ' 
        Timer40ToolStripMenuItem.CheckOnClick = True
        Timer40ToolStripMenuItem.Name = "Timer40ToolStripMenuItem"
        Timer40ToolStripMenuItem.Size = New Size(158, 26)
        Timer40ToolStripMenuItem.Text = "Timer 40"
        ' 
        ' Timer45ToolStripMenuItem
        ' 
        Timer45ToolStripMenuItem.CheckOnClick = True
        Timer45ToolStripMenuItem.Name = "Timer45ToolStripMenuItem"
        Timer45ToolStripMenuItem.Size = New Size(158, 26)
        Timer45ToolStripMenuItem.Text = "Timer 45"
        ' 
        ' Timer50ToolStripMenuItem
        ' 
        Timer50ToolStripMenuItem.CheckOnClick = True
        Timer50ToolStripMenuItem.Name = "Timer50ToolStripMenuItem"
        Timer50ToolStripMenuItem.Size = New Size(158, 26)
        Timer50ToolStripMenuItem.Text = "Timer 50"
        ' 
        ' Timer60ToolStripMenuItem
        ' 
        Timer60ToolStripMenuItem.CheckOnClick = True
        Timer60ToolStripMenuItem.Name = "Timer60ToolStripMenuItem"
        Timer60ToolStripMenuItem.Size = New Size(158, 26)
        Timer60ToolStripMenuItem.Text = "Timer 60"
        ' 
        ' Timer70ToolStripMenuItem
        ' 
        Timer70ToolStripMenuItem.CheckOnClick = True
        Timer70ToolStripMenuItem.Name = "Timer70ToolStripMenuItem"
        Timer70ToolStripMenuItem.Size = New Size(158, 26)
        Timer70ToolStripMenuItem.Text = "Timer 70"
        ' 
        ' Timer80ToolStripMenuItem
        ' 
        Timer80ToolStripMenuItem.CheckOnClick = True
        Timer80ToolStripMenuItem.Name = "Timer80ToolStripMenuItem"
        Timer80ToolStripMenuItem.Size = New Size(158, 26)
        Timer80ToolStripMenuItem.Text = "Timer 80"
        ' 
        ' Timer90ToolStripMenuItem
        ' 
        Timer90ToolStripMenuItem.CheckOnClick = True
        Timer90ToolStripMenuItem.Name = "Timer90ToolStripMenuItem"
        Timer90ToolStripMenuItem.Size = New Size(158, 26)
        Timer90ToolStripMenuItem.Text = "Timer 90"
        ' 
        ' Timer100ToolStripMenuItem
        ' 
        Timer100ToolStripMenuItem.CheckOnClick = True
        Timer100ToolStripMenuItem.Name = "Timer100ToolStripMenuItem"
        Timer100ToolStripMenuItem.Size = New Size(158, 26)
        Timer100ToolStripMenuItem.Text = "Timer 100"
        ' 
        ' BackToolStripMenuItem
        ' 
        BackToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Back00ToolStripMenuItem, Back01ToolStripMenuItem, Back02ToolStripMenuItem, Back03ToolStripMenuItem, Back04ToolStripMenuItem})
        BackToolStripMenuItem.Name = "BackToolStripMenuItem"
        BackToolStripMenuItem.Size = New Size(124, 24)
        BackToolStripMenuItem.Text = "Back"
        ' 
        ' Back00ToolStripMenuItem
        ' 
        Back00ToolStripMenuItem.CheckOnClick = True
        Back00ToolStripMenuItem.Name = "Back00ToolStripMenuItem"
        Back00ToolStripMenuItem.Size = New Size(143, 26)
        Back00ToolStripMenuItem.Text = "Back 00"
        ' 
        ' Back01ToolStripMenuItem
        ' 
        Back01ToolStripMenuItem.CheckOnClick = True
        Back01ToolStripMenuItem.Name = "Back01ToolStripMenuItem"
        Back01ToolStripMenuItem.Size = New Size(143, 26)
        Back01ToolStripMenuItem.Text = "Back 01"
        ' 
        ' Back02ToolStripMenuItem
        ' 
        Back02ToolStripMenuItem.CheckOnClick = True
        Back02ToolStripMenuItem.Name = "Back02ToolStripMenuItem"
        Back02ToolStripMenuItem.Size = New Size(143, 26)
        Back02ToolStripMenuItem.Text = "Back 02"
        ' 
        ' Back03ToolStripMenuItem
        ' 
        Back03ToolStripMenuItem.CheckOnClick = True
        Back03ToolStripMenuItem.Name = "Back03ToolStripMenuItem"
        Back03ToolStripMenuItem.Size = New Size(143, 26)
        Back03ToolStripMenuItem.Text = "Back 03"
        ' 
        ' Back04ToolStripMenuItem
        ' 
        Back04ToolStripMenuItem.CheckOnClick = True
        Back04ToolStripMenuItem.Name = "Back04ToolStripMenuItem"
        Back04ToolStripMenuItem.Size = New Size(143, 26)
        Back04ToolStripMenuItem.Text = "Back 04"
        ' 
        ' PlayerToolStripMenuItem
        ' 
        PlayerToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {JikiSuu0ToolStripMenuItem, JikiSuu1ToolStripMenuItem, JikiSuu2ToolStripMenuItem, JikiSuu3ToolStripMenuItem, JikiSuu4ToolStripMenuItem, JikiSuu5ToolStripMenuItem, JikiSuu6ToolStripMenuItem, JikiSuu7ToolStripMenuItem, JikiSuu8ToolStripMenuItem, JikiSuu9ToolStripMenuItem, JikiSuu10ToolStripMenuItem, JikiSuu50ToolStripMenuItem, JikiSuu100ToolStripMenuItem})
        PlayerToolStripMenuItem.Name = "PlayerToolStripMenuItem"
        PlayerToolStripMenuItem.Size = New Size(124, 24)
        PlayerToolStripMenuItem.Text = "Player"
        ' 
        ' JikiSuu0ToolStripMenuItem
        ' 
        JikiSuu0ToolStripMenuItem.CheckOnClick = True
        JikiSuu0ToolStripMenuItem.Name = "JikiSuu0ToolStripMenuItem"
        JikiSuu0ToolStripMenuItem.Size = New Size(168, 26)
        JikiSuu0ToolStripMenuItem.Text = "Jiki Suu 0"
        ' 
        ' JikiSuu1ToolStripMenuItem
        ' 
        JikiSuu1ToolStripMenuItem.CheckOnClick = True
        JikiSuu1ToolStripMenuItem.Name = "JikiSuu1ToolStripMenuItem"
        JikiSuu1ToolStripMenuItem.Size = New Size(168, 26)
        JikiSuu1ToolStripMenuItem.Text = "Jiki Suu 1"
        ' 
        ' JikiSuu2ToolStripMenuItem
        ' 
        JikiSuu2ToolStripMenuItem.CheckOnClick = True
        JikiSuu2ToolStripMenuItem.Name = "JikiSuu2ToolStripMenuItem"
        JikiSuu2ToolStripMenuItem.Size = New Size(168, 26)
        JikiSuu2ToolStripMenuItem.Text = "Jiki Suu 2"
        ' 
        ' JikiSuu3ToolStripMenuItem
        ' 
        JikiSuu3ToolStripMenuItem.CheckOnClick = True
        JikiSuu3ToolStripMenuItem.Name = "JikiSuu3ToolStripMenuItem"
        JikiSuu3ToolStripMenuItem.Size = New Size(168, 26)
        JikiSuu3ToolStripMenuItem.Text = "Jiki Suu 3"
        ' 
        ' JikiSuu4ToolStripMenuItem
        ' 
        JikiSuu4ToolStripMenuItem.CheckOnClick = True
        JikiSuu4ToolStripMenuItem.Name = "JikiSuu4ToolStripMenuItem"
        JikiSuu4ToolStripMenuItem.Size = New Size(168, 26)
        JikiSuu4ToolStripMenuItem.Text = "Jiki Suu 4"
        ' 
        ' JikiSuu5ToolStripMenuItem
        ' 
        JikiSuu5ToolStripMenuItem.CheckOnClick = True
        JikiSuu5ToolStripMenuItem.Name = "JikiSuu5ToolStripMenuItem"
        JikiSuu5ToolStripMenuItem.Size = New Size(168, 26)
        JikiSuu5ToolStripMenuItem.Text = "Jiki Suu 5"
        ' 
        ' JikiSuu6ToolStripMenuItem
        ' 
        JikiSuu6ToolStripMenuItem.CheckOnClick = True
        JikiSuu6ToolStripMenuItem.Name = "JikiSuu6ToolStripMenuItem"
        JikiSuu6ToolStripMenuItem.Size = New Size(168, 26)
        JikiSuu6ToolStripMenuItem.Text = "Jiki Suu 6"
        ' 
        ' JikiSuu7ToolStripMenuItem
        ' 
        JikiSuu7ToolStripMenuItem.CheckOnClick = True
        JikiSuu7ToolStripMenuItem.Name = "JikiSuu7ToolStripMenuItem"
        JikiSuu7ToolStripMenuItem.Size = New Size(168, 26)
        JikiSuu7ToolStripMenuItem.Text = "Jiki Suu 7"
        ' 
        ' JikiSuu8ToolStripMenuItem
        ' 
        JikiSuu8ToolStripMenuItem.CheckOnClick = True
        JikiSuu8ToolStripMenuItem.Name = "JikiSuu8ToolStripMenuItem"
        JikiSuu8ToolStripMenuItem.Size = New Size(168, 26)
        JikiSuu8ToolStripMenuItem.Text = "Jiki Suu 8"
        ' 
        ' JikiSuu9ToolStripMenuItem
        ' 
        JikiSuu9ToolStripMenuItem.CheckOnClick = True
        JikiSuu9ToolStripMenuItem.Name = "JikiSuu9ToolStripMenuItem"
        JikiSuu9ToolStripMenuItem.Size = New Size(168, 26)
        JikiSuu9ToolStripMenuItem.Text = "Jiki Suu 9"
        ' 
        ' JikiSuu10ToolStripMenuItem
        ' 
        JikiSuu10ToolStripMenuItem.CheckOnClick = True
        JikiSuu10ToolStripMenuItem.Name = "JikiSuu10ToolStripMenuItem"
        JikiSuu10ToolStripMenuItem.Size = New Size(168, 26)
        JikiSuu10ToolStripMenuItem.Text = "Jiki Suu 10"
        ' 
        ' JikiSuu50ToolStripMenuItem
        ' 
        JikiSuu50ToolStripMenuItem.CheckOnClick = True
        JikiSuu50ToolStripMenuItem.Name = "JikiSuu50ToolStripMenuItem"
        JikiSuu50ToolStripMenuItem.Size = New Size(168, 26)
        JikiSuu50ToolStripMenuItem.Text = "Jiki Suu 50"
        ' 
        ' JikiSuu100ToolStripMenuItem
        ' 
        JikiSuu100ToolStripMenuItem.CheckOnClick = True
        JikiSuu100ToolStripMenuItem.Name = "JikiSuu100ToolStripMenuItem"
        JikiSuu100ToolStripMenuItem.Size = New Size(168, 26)
        JikiSuu100ToolStripMenuItem.Text = "Jiki Suu 100"
        ' 
        ' ShotToolStripMenuItem
        ' 
        ShotToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ShotNo0ToolStripMenuItem, ShotNo1ToolStripMenuItem, ShotNo2ToolStripMenuItem, ShotNo3ToolStripMenuItem, ShotNo4ToolStripMenuItem, ShotNo5ToolStripMenuItem, ShotNo6ToolStripMenuItem, ShotNo7ToolStripMenuItem, ShotNo8ToolStripMenuItem, ShotNo9ToolStripMenuItem, ShotNo10ToolStripMenuItem, ShotNo11ToolStripMenuItem})
        ShotToolStripMenuItem.Name = "ShotToolStripMenuItem"
        ShotToolStripMenuItem.Size = New Size(124, 24)
        ShotToolStripMenuItem.Text = "Shot"
        ' 
        ' ShotNo0ToolStripMenuItem
        ' 
        ShotNo0ToolStripMenuItem.CheckOnClick = True
        ShotNo0ToolStripMenuItem.Name = "ShotNo0ToolStripMenuItem"
        ShotNo0ToolStripMenuItem.Size = New Size(168, 26)
        ShotNo0ToolStripMenuItem.Text = "Shot No-0"
        ' 
        ' ShotNo1ToolStripMenuItem
        ' 
        ShotNo1ToolStripMenuItem.CheckOnClick = True
        ShotNo1ToolStripMenuItem.Name = "ShotNo1ToolStripMenuItem"
        ShotNo1ToolStripMenuItem.Size = New Size(168, 26)
        ShotNo1ToolStripMenuItem.Text = "Shot No-1"
        ' 
        ' ShotNo2ToolStripMenuItem
        ' 
        ShotNo2ToolStripMenuItem.CheckOnClick = True
        ShotNo2ToolStripMenuItem.Name = "ShotNo2ToolStripMenuItem"
        ShotNo2ToolStripMenuItem.Size = New Size(168, 26)
        ShotNo2ToolStripMenuItem.Text = "Shot No-2"
        ' 
        ' ShotNo3ToolStripMenuItem
        ' 
        ShotNo3ToolStripMenuItem.CheckOnClick = True
        ShotNo3ToolStripMenuItem.Name = "ShotNo3ToolStripMenuItem"
        ShotNo3ToolStripMenuItem.Size = New Size(168, 26)
        ShotNo3ToolStripMenuItem.Text = "Shot No-3"
        ' 
        ' ShotNo4ToolStripMenuItem
        ' 
        ShotNo4ToolStripMenuItem.CheckOnClick = True
        ShotNo4ToolStripMenuItem.Name = "ShotNo4ToolStripMenuItem"
        ShotNo4ToolStripMenuItem.Size = New Size(168, 26)
        ShotNo4ToolStripMenuItem.Text = "Shot No-4"
        ' 
        ' ShotNo5ToolStripMenuItem
        ' 
        ShotNo5ToolStripMenuItem.CheckOnClick = True
        ShotNo5ToolStripMenuItem.Name = "ShotNo5ToolStripMenuItem"
        ShotNo5ToolStripMenuItem.Size = New Size(168, 26)
        ShotNo5ToolStripMenuItem.Text = "Shot No-5"
        ' 
        ' ShotNo6ToolStripMenuItem
        ' 
        ShotNo6ToolStripMenuItem.CheckOnClick = True
        ShotNo6ToolStripMenuItem.Name = "ShotNo6ToolStripMenuItem"
        ShotNo6ToolStripMenuItem.Size = New Size(168, 26)
        ShotNo6ToolStripMenuItem.Text = "Shot No-6"
        ' 
        ' ShotNo7ToolStripMenuItem
        ' 
        ShotNo7ToolStripMenuItem.CheckOnClick = True
        ShotNo7ToolStripMenuItem.Name = "ShotNo7ToolStripMenuItem"
        ShotNo7ToolStripMenuItem.Size = New Size(168, 26)
        ShotNo7ToolStripMenuItem.Text = "Shot No-7"
        ' 
        ' ShotNo8ToolStripMenuItem
        ' 
        ShotNo8ToolStripMenuItem.CheckOnClick = True
        ShotNo8ToolStripMenuItem.Name = "ShotNo8ToolStripMenuItem"
        ShotNo8ToolStripMenuItem.Size = New Size(168, 26)
        ShotNo8ToolStripMenuItem.Text = "Shot No-8"
        ' 
        ' ShotNo9ToolStripMenuItem
        ' 
        ShotNo9ToolStripMenuItem.CheckOnClick = True
        ShotNo9ToolStripMenuItem.Name = "ShotNo9ToolStripMenuItem"
        ShotNo9ToolStripMenuItem.Size = New Size(168, 26)
        ShotNo9ToolStripMenuItem.Text = "Shot No-9"
        ' 
        ' ShotNo10ToolStripMenuItem
        ' 
        ShotNo10ToolStripMenuItem.CheckOnClick = True
        ShotNo10ToolStripMenuItem.Name = "ShotNo10ToolStripMenuItem"
        ShotNo10ToolStripMenuItem.Size = New Size(168, 26)
        ShotNo10ToolStripMenuItem.Text = "Shot No-10"
        ' 
        ' ShotNo11ToolStripMenuItem
        ' 
        ShotNo11ToolStripMenuItem.CheckOnClick = True
        ShotNo11ToolStripMenuItem.Name = "ShotNo11ToolStripMenuItem"
        ShotNo11ToolStripMenuItem.Size = New Size(168, 26)
        ShotNo11ToolStripMenuItem.Text = "Shot No-11"
        ' 
        ' InputToolStripMenuItem
        ' 
        InputToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {MousePlayOnToolStripMenuItem, MousePlayOffToolStripMenuItem})
        InputToolStripMenuItem.Name = "InputToolStripMenuItem"
        InputToolStripMenuItem.Size = New Size(124, 24)
        InputToolStripMenuItem.Text = "Input"
        ' 
        ' MousePlayOnToolStripMenuItem
        ' 
        MousePlayOnToolStripMenuItem.CheckOnClick = True
        MousePlayOnToolStripMenuItem.Name = "MousePlayOnToolStripMenuItem"
        MousePlayOnToolStripMenuItem.Size = New Size(191, 26)
        MousePlayOnToolStripMenuItem.Text = "Mouse Play On"
        ' 
        ' MousePlayOffToolStripMenuItem
        ' 
        MousePlayOffToolStripMenuItem.CheckOnClick = True
        MousePlayOffToolStripMenuItem.Name = "MousePlayOffToolStripMenuItem"
        MousePlayOffToolStripMenuItem.Size = New Size(191, 26)
        MousePlayOffToolStripMenuItem.Text = "Mouse Play Off"
        ' 
        ' OptionToolStripMenuItem
        ' 
        OptionToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {StopToolStripMenuItem, ScoreToolStripMenuItem, JikiSuuGageToolStripMenuItem, CircleLineGageToolStripMenuItem, StaffRollKazarigataToolStripMenuItem, MutekiModeToolStripMenuItem})
        OptionToolStripMenuItem.Name = "OptionToolStripMenuItem"
        OptionToolStripMenuItem.Size = New Size(124, 24)
        OptionToolStripMenuItem.Text = "Option"
        ' 
        ' StopToolStripMenuItem
        ' 
        StopToolStripMenuItem.CheckOnClick = True
        StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        StopToolStripMenuItem.Size = New Size(227, 26)
        StopToolStripMenuItem.Text = "Stop"
        ' 
        ' ScoreToolStripMenuItem
        ' 
        ScoreToolStripMenuItem.CheckOnClick = True
        ScoreToolStripMenuItem.Name = "ScoreToolStripMenuItem"
        ScoreToolStripMenuItem.Size = New Size(227, 26)
        ScoreToolStripMenuItem.Text = "Score"
        ' 
        ' JikiSuuGageToolStripMenuItem
        ' 
        JikiSuuGageToolStripMenuItem.CheckOnClick = True
        JikiSuuGageToolStripMenuItem.Name = "JikiSuuGageToolStripMenuItem"
        JikiSuuGageToolStripMenuItem.Size = New Size(227, 26)
        JikiSuuGageToolStripMenuItem.Text = "Jiki Suu Gage"
        ' 
        ' CircleLineGageToolStripMenuItem
        ' 
        CircleLineGageToolStripMenuItem.CheckOnClick = True
        CircleLineGageToolStripMenuItem.Name = "CircleLineGageToolStripMenuItem"
        CircleLineGageToolStripMenuItem.Size = New Size(227, 26)
        CircleLineGageToolStripMenuItem.Text = "Circle Line Gage"
        ' 
        ' StaffRollKazarigataToolStripMenuItem
        ' 
        StaffRollKazarigataToolStripMenuItem.CheckOnClick = True
        StaffRollKazarigataToolStripMenuItem.Name = "StaffRollKazarigataToolStripMenuItem"
        StaffRollKazarigataToolStripMenuItem.Size = New Size(227, 26)
        StaffRollKazarigataToolStripMenuItem.Text = "Staff Roll Kazarigata"
        ' 
        ' MutekiModeToolStripMenuItem
        ' 
        MutekiModeToolStripMenuItem.CheckOnClick = True
        MutekiModeToolStripMenuItem.Name = "MutekiModeToolStripMenuItem"
        MutekiModeToolStripMenuItem.Size = New Size(227, 26)
        MutekiModeToolStripMenuItem.Text = "Muteki Mode"
        ' 
        ' AboutToolStripMenuItem
        ' 
        AboutToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {VersionNoToolStripMenuItem})
        AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        AboutToolStripMenuItem.Size = New Size(124, 24)
        AboutToolStripMenuItem.Text = "About"
        ' 
        ' VersionNoToolStripMenuItem
        ' 
        VersionNoToolStripMenuItem.Name = "VersionNoToolStripMenuItem"
        VersionNoToolStripMenuItem.Size = New Size(164, 26)
        VersionNoToolStripMenuItem.Text = "Version No"
        ' 
        ' Form1
        ' 
        AutoScaleDimensions = New SizeF(8F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = SystemColors.Control
        BackgroundImageLayout = ImageLayout.Stretch
        CausesValidation = False
        ClientSize = New Size(1262, 673)
        Controls.Add(PicJiki1_1_Bld1_1_1)
        Controls.Add(PicTx1_GoodLuck00)
        Controls.Add(PicTx1_CGCA00)
        Controls.Add(PicTx1_CGOA00)
        Controls.Add(PicBack0_0)
        Controls.Add(PicTx1_EndCd00)
        Controls.Add(PicTx1_CdCg00)
        Controls.Add(PicCdCg15)
        Controls.Add(PicCdCg14)
        Controls.Add(PicCdCg13)
        Controls.Add(PicCdCg12)
        Controls.Add(PicCdCg11)
        Controls.Add(PicCdCg10)
        Controls.Add(PicCdCg09)
        Controls.Add(PicCdCg08)
        Controls.Add(PicCdCg07)
        Controls.Add(PicCdCg06)
        Controls.Add(PicCdCg05)
        Controls.Add(PicCdCg04)
        Controls.Add(PicCdCg03)
        Controls.Add(PicCdCg02)
        Controls.Add(PicCdCg01)
        Controls.Add(PicCdCg00)
        Controls.Add(PicTx1_ThankYou00)
        Controls.Add(PicTx1_GameClear00)
        Controls.Add(PicTx1_GameWarning00)
        Controls.Add(PicTx1_GameStart00)
        Controls.Add(PicTx1_GameOver00)
        Controls.Add(PicJikiSuu123)
        Controls.Add(PicKz_Stf_1_0)
        Controls.Add(PicLayerCg14_1)
        Controls.Add(PicScoreBana0_1)
        Controls.Add(PicScoreBana0_0)
        Controls.Add(PicFbs0_3_Val03)
        Controls.Add(PicFbs0_1_Val03)
        Controls.Add(PicZak1_Robo01_Val01)
        Controls.Add(PicZak1_Robo00_Val05)
        Controls.Add(PicFbs0_3_Val02)
        Controls.Add(PicFbs0_1_Val02)
        Controls.Add(PicFbs0_3_Val01)
        Controls.Add(PicFbs0_1_Val01)
        Controls.Add(PicFbs0_4_Val01)
        Controls.Add(PicFbs0_2_Val02)
        Controls.Add(PicFbs0_2_Val01)
        Controls.Add(PicFbs0_1_Val00)
        Controls.Add(PicFbs0_3_Val00)
        Controls.Add(PicFbs0_4_Val00)
        Controls.Add(PicFbs0_2_Val00)
        Controls.Add(PicFbs0_3_Bkf00)
        Controls.Add(PicFbs0_1_Bkf00)
        Controls.Add(PicFbs0_4)
        Controls.Add(PicFbs0_3)
        Controls.Add(PicFbs0_2)
        Controls.Add(PicFbs0_1)
        Controls.Add(PicFbs0_0)
        Controls.Add(PicZak1_Robo01_Val00)
        Controls.Add(PicZak1_Robo00_Val04)
        Controls.Add(PicZak1_Robo00_Val03)
        Controls.Add(PicZak1_Robo00_Val02)
        Controls.Add(PicZak1_Robo00_Val01)
        Controls.Add(PicZak1_Robo00_Val00)
        Controls.Add(PicZak1_Robo01_Bkf00)
        Controls.Add(PicZak1_Robo01)
        Controls.Add(PicZak1_Robo00)
        Controls.Add(PicBOSS1_LA01)
        Controls.Add(PicBOSS1_LA00)
        Controls.Add(PicBOSS1_Val07)
        Controls.Add(PicBOSS1_Val06)
        Controls.Add(PicBOSS1_Bkf00)
        Controls.Add(PicBOSS1_Val05)
        Controls.Add(PicBOSS1_Val04)
        Controls.Add(PicBOSS1_Val03)
        Controls.Add(PicBOSS1_Val02)
        Controls.Add(PicBOSS1_Val01)
        Controls.Add(PicBOSS1_Val00)
        Controls.Add(PicBOSS1)
        Controls.Add(PicZak7_p1_Val00)
        Controls.Add(PicZak7_p2)
        Controls.Add(PicZak7_p1)
        Controls.Add(PicT_Zak3_1_Val04)
        Controls.Add(PicT_Zak3_3_Val01)
        Controls.Add(PicT_Zak3_2_Val02)
        Controls.Add(PicT_Zak3_2_Val01)
        Controls.Add(PicT_Zak3_3_Val00)
        Controls.Add(PicT_Zak3_1_Val03)
        Controls.Add(PicT_Zak3_1_Val02)
        Controls.Add(PicT_Zak3_1_Val01)
        Controls.Add(PicT_Zak3_1_Val00)
        Controls.Add(PicT_Zak3_2_Val00)
        Controls.Add(PicT_Zak3_2_Bkf01)
        Controls.Add(PicT_Zak3_2_Bkf00)
        Controls.Add(PicT_Zak3_2)
        Controls.Add(PicT_Zak3_3)
        Controls.Add(PicT_Zak3_1)
        Controls.Add(PicT_Zak3_0)
        Controls.Add(PicZak6_Val01)
        Controls.Add(PicZak6_Val00)
        Controls.Add(PicZak6)
        Controls.Add(PicZak5_Val02)
        Controls.Add(PicZak5_Val01)
        Controls.Add(PicT_Zak1_Val00)
        Controls.Add(PicZak5_Val00)
        Controls.Add(PicT_Zak1)
        Controls.Add(PicZak5)
        Controls.Add(PicZak4_Val00)
        Controls.Add(PicZak4)
        Controls.Add(PicZak3_Val00)
        Controls.Add(PicZak3)
        Controls.Add(PicZak2_Val00)
        Controls.Add(PicZak2)
        Controls.Add(PicItem1_1)
        Controls.Add(PicZbak5bb)
        Controls.Add(PicZbak5b_y)
        Controls.Add(PicZbak5b)
        Controls.Add(PicHahenen_0_7)
        Controls.Add(PicMyshot1ygy)
        Controls.Add(PicZak1_Val00)
        Controls.Add(PicZak1)
        Controls.Add(PicMyShot2_4)
        Controls.Add(PicMyShot2_3)
        Controls.Add(PicMyShot2_2)
        Controls.Add(PicMyShot2_1)
        Controls.Add(PicMyShot2_0)
        Controls.Add(PicMyShot1_4)
        Controls.Add(PicMyShot1_3)
        Controls.Add(PicMyShot1_2)
        Controls.Add(PicMyShot1_1)
        Controls.Add(PicMyShot1_0)
        Controls.Add(PicMYLZ3)
        Controls.Add(PicMYLZ2)
        Controls.Add(PicMYLZ1)
        Controls.Add(PicJiki01)
        Controls.Add(PicBack1_2)
        Controls.Add(PicBack1_1)
        Controls.Add(PicTitleCg02)
        Controls.Add(PicTitleCg01)
        DoubleBuffered = True
        KeyPreview = True
        Name = "Form1"
        StartPosition = FormStartPosition.CenterScreen
        Text = "GRIUS FORCE SF MECHANIC SHOOTING GAME VB2026 BLUEFIN ARCADE"
        CType(PicTitleCg01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTitleCg02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack1_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMYLZ1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMYLZ2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMYLZ3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyShot1_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyShot1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyShot1_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyShot1_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyShot1_4, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyShot2_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyShot2_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyShot2_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyShot2_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyShot2_4, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyshot1ygy, ComponentModel.ISupportInitialize).EndInit()
        CType(PicHahenen_0_7, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZbak5b, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZbak5b_y, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZbak5bb, ComponentModel.ISupportInitialize).EndInit()
        CType(PicItem1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak2_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak3_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak4, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak4_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak5, ComponentModel.ISupportInitialize).EndInit()
        CType(PicT_Zak1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak5_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicT_Zak1_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak5_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak5_Val02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak6, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak6_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak6_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicT_Zak3_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicT_Zak3_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicT_Zak3_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicT_Zak3_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicT_Zak3_2_Bkf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicT_Zak3_2_Bkf01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicT_Zak3_2_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicT_Zak3_1_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicT_Zak3_1_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicT_Zak3_1_Val02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicT_Zak3_1_Val03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicT_Zak3_3_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicT_Zak3_2_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicT_Zak3_2_Val02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicT_Zak3_3_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicT_Zak3_1_Val04, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak7_p1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak7_p2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak7_p1_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBOSS1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBOSS1_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBOSS1_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBOSS1_Val02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBOSS1_Val03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBOSS1_Val04, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBOSS1_Val05, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBOSS1_Bkf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBOSS1_Val06, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBOSS1_Val07, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBOSS1_LA00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBOSS1_LA01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1_Robo00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1_Robo01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1_Robo01_Bkf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1_Robo00_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1_Robo00_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1_Robo00_Val02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1_Robo00_Val03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1_Robo00_Val04, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1_Robo01_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_4, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_1_Bkf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_3_Bkf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_2_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_4_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_3_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_1_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_2_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_2_Val02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_4_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_1_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_3_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_1_Val02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_3_Val02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1_Robo00_Val05, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1_Robo01_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_1_Val03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFbs0_3_Val03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicScoreBana0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicScoreBana0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicLayerCg14_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicKz_Stf_1_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJikiSuu123, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTx1_GameOver00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTx1_GameStart00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTx1_GameWarning00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTx1_GameClear00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTx1_ThankYou00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicCdCg00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicCdCg01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicCdCg02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicCdCg03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicCdCg04, ComponentModel.ISupportInitialize).EndInit()
        CType(PicCdCg05, ComponentModel.ISupportInitialize).EndInit()
        CType(PicCdCg06, ComponentModel.ISupportInitialize).EndInit()
        CType(PicCdCg07, ComponentModel.ISupportInitialize).EndInit()
        CType(PicCdCg08, ComponentModel.ISupportInitialize).EndInit()
        CType(PicCdCg09, ComponentModel.ISupportInitialize).EndInit()
        CType(PicCdCg10, ComponentModel.ISupportInitialize).EndInit()
        CType(PicCdCg11, ComponentModel.ISupportInitialize).EndInit()
        CType(PicCdCg12, ComponentModel.ISupportInitialize).EndInit()
        CType(PicCdCg13, ComponentModel.ISupportInitialize).EndInit()
        CType(PicCdCg14, ComponentModel.ISupportInitialize).EndInit()
        CType(PicCdCg15, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTx1_CdCg00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTx1_EndCd00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTx1_CGOA00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTx1_CGCA00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTx1_GoodLuck00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki1_1_Bld1_1_1, ComponentModel.ISupportInitialize).EndInit()
        ContextMenuStrip1.ResumeLayout(False)
        ResumeLayout(False)
    End Sub


End Class
