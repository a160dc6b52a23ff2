''' <summary>
''' One short test for each job in shared/JOBS.md, on a shown Form1 driven through its events.
''' </summary>
Public Class JobTests
    Inherits ShownForm1

    ''' <summary>Fires from just before the first enemies come in until one of them is destroyed.</summary>
    Private Sub PlayUntilAnEnemyIsDestroyed()
        ' StartStage leaves the ship under control, and the jump of m_GameTime skips the rest of
        ' the approach so the loop below only has to wait for the first wave.
        StartStage()
        f.m_GameTime = 590
        Press(f, Keys.Space)
        ' The loop gives up after 900 ticks without failing; a caller whose enemy was never
        ' destroyed then fails on its own check of m_Gekituisuu or m_Score.
        For i = 1 To 900
            Tick(f)
            If f.m_Gekituisuu > 0 Then Exit For
        Next
    End Sub

    Private Function ShotsInFlight() As Integer
        ' Each slot of the shot array holds 1 while its shot is active, so counting the 1s gives
        ' the shots on screen.
        Return CType(Field(f, "ch_Jiki1_1_Shot1_1_Active"), Integer()).Count(Function(a) a = 1)
    End Function

    <Fact>
    Sub Job01_TitleRunsThenStageBeginsByItselfAtMinus500()
        ' Open has already shown the form, so Form1_Load has run and the title starts with
        ' m_GameTime at -1600; one tick adds exactly 1.
        Assert.Equal(-1600, f.m_GameTime)
        Tick(f)
        Assert.Equal(-1599, f.m_GameTime)
        Assert.Equal(0, f.m_Back_No)

        ' -502 makes the two ticks straddle -500: the first still leaves the title up, and the
        ' second switches to the stage and resets m_GameTime to 199.
        f.m_GameTime = -502
        Tick(f)
        Assert.Equal(0, f.m_Back_No)
        Tick(f)
        Assert.Equal(1, f.m_Back_No)
        Assert.Equal(199, f.m_GameTime)
    End Sub

    <Fact>
    Sub Job02_EnterStartsTheStageAndTOrGameStartGoBackToTheTitle()
        ' Enter changes the stage and the time inside the key handler itself, with no tick needed.
        Press(f, Keys.Enter)
        Assert.Equal(1, f.m_Back_No)
        Assert.Equal(199, f.m_GameTime)

        Press(f, Keys.T)
        Assert.Equal(0, f.m_Back_No)
        Assert.Equal(-1600, f.m_GameTime)

        Press(f, Keys.Enter)
        ' Enter first puts the form on the stage, so the menu item is seen to bring it back to the
        ' title rather than leave it there.
        f.GameStartToolStripMenuItem.PerformClick()
        Assert.Equal(0, f.m_Back_No)
        Assert.Equal(-1600, f.m_GameTime)
    End Sub

    <Fact>
    Sub Job03_ArrowsPickTheShipOnTheTitleAndFlyItFromTick201()
        ' -1000 lies inside the window where the arrows pick a ship; Right steps from ship 1 to 2
        ' and Left steps back.
        f.m_GameTime = -1000
        Press(f, Keys.Right)
        Assert.Equal(2, f.m_Jiki_No)
        Press(f, Keys.Left)
        Assert.Equal(1, f.m_Jiki_No)

        StartStage()
        Dim y = CInt(Field(f, "ch_Jiki1_1_Py"))
        Press(f, Keys.Down)
        Tick(f)
        ' One tick with Down held moves the ship 20 units, and the tick after the release moves it
        ' none, so key-up clears the steering.
        Assert.Equal(y + 20, CInt(Field(f, "ch_Jiki1_1_Py")))
        Release(f, Keys.Down)
        Tick(f)
        Assert.Equal(y + 20, CInt(Field(f, "ch_Jiki1_1_Py")))
    End Sub

    <Fact>
    Sub Job04_SpaceAndLetterKeysFireTheirWeaponAndKeyUpStops()
        StartStage()
        Press(f, Keys.Space)
        ' A few ticks are needed because shots appear on ticks, not on the key press.
        Tick(f, 4)
        Assert.True(ShotsInFlight() > 0)

        Press(f, Keys.K)
        ' The letter key sets the weapon number at once, on key-down.
        Assert.Equal(10, CInt(Field(f, "ch_Jiki1_1_Shot1_1_No")))
        Tick(f, 4)
        ' Weapon 10 fires seven lanes, so the last lane (slots 300 to 349) is in use.
        Assert.Contains(1, CType(Field(f, "ch_Jiki1_1_Shot1_1_Active"), Integer()).Skip(300))

        Release(f, Keys.K)
        ' The release clears the fire flag straight away, before any tick.
        Assert.Equal(0, CInt(Field(f, "ch_Jiki1_1_Shot1_1_Py_Ft")))
    End Sub

    <Fact>
    Sub Job05_StagePlayDestroysEnemiesScoresAndReturnsToTheTitle()
        PlayUntilAnEnemyIsDestroyed()
        Assert.True(f.m_Gekituisuu > 0)
        Assert.True(f.m_Score > 0)
        Assert.True(ShotsInFlight() > 0)

        ' 18598 plus two ticks reaches the end of the stage, which goes back to the title with the
        ' time reset to -1600.
        f.m_GameTime = 18598
        Tick(f, 2)
        Assert.Equal(0, f.m_Back_No)
        Assert.Equal(-1600, f.m_GameTime)
    End Sub

    <Fact>
    Sub Job05_AnUpwardEnemyEndsEachLapOfItsWeaveOnItsStartingHeading()
        StartStage()
        ' Enemy 3 is switched on by hand, with its weave counter at 120 so that the first call
        ' below wraps it.
        CType(Field(f, "ch_Teki1_1_Active"), Integer())(3) = 1
        CType(Field(f, "ch_Teki1_1_Mrt1_1"), Integer())(3) = 120
        Dim heading = CType(Field(f, "ch_Teki1_1_Mr1_1"), Integer())
        Dim start = heading(3)
        ' MoveTeki1_1 is private, so it is called by reflection with the enemy index as its only
        ' argument.
        Dim move = GetType(Form1).GetMethod("MoveTeki1_1", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        ' Two laps show that the heading comes back every lap, not only after the first.
        For lap = 1 To 2
            ' One call wraps the counter past 120, the next 90 run its ticks 31 to 120 once.
            For i = 1 To 91
                move.Invoke(f, {3})
            Next
            Assert.Equal(start, heading(3))
        Next
    End Sub

    <Fact>
    Sub Job06_MousePlaySteersAndFiresOnlyWhileOn()
        StartStage()
        ' With mouse play off, the move and click below must leave the ship where it is and keep
        ' the fire flag at 0.
        f.MousePlayOffToolStripMenuItem.PerformClick()
        ' The pointer is at x 300 and y 100; with mouse play on, the ship lands at 210 and 80,
        ' that is 90 left of and 20 above the pointer.
        Raise(f, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 300, 100, 0))
        Raise(f, "OnClick", EventArgs.Empty)
        Assert.NotEqual(210, CInt(Field(f, "ch_Jiki1_1_Px")))
        Assert.Equal(0, CInt(Field(f, "ch_Jiki1_1_Shot1_1_Py_Ft")))

        f.MousePlayOnToolStripMenuItem.PerformClick()
        Assert.False(f.MousePlayOffToolStripMenuItem.Checked)
        Raise(f, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 300, 100, 0))
        Assert.Equal(210, CInt(Field(f, "ch_Jiki1_1_Px")))
        Assert.Equal(80, CInt(Field(f, "ch_Jiki1_1_Py")))
        Raise(f, "OnClick", EventArgs.Empty)
        ' The first click only turns firing on and keeps weapon 0, and the second click steps the
        ' weapon to 1.
        Assert.Equal(1, CInt(Field(f, "ch_Jiki1_1_Shot1_1_Py_Ft")))
        Assert.Equal(0, CInt(Field(f, "ch_Jiki1_1_Shot1_1_No")))
        Raise(f, "OnClick", EventArgs.Empty)
        Assert.Equal(1, CInt(Field(f, "ch_Jiki1_1_Shot1_1_No")))
    End Sub

    <Fact>
    Sub Job07_SPausesAResumesAndOptionStopToggles()
        ' S and A pause and resume by turning Timer1 off and on, and the Stop item toggles the
        ' same Enabled flag.
        Press(f, Keys.S)
        Assert.False(Timer1(f).Enabled)
        Press(f, Keys.A)
        Assert.True(Timer1(f).Enabled)

        f.StopToolStripMenuItem.PerformClick()
        Assert.False(Timer1(f).Enabled)
        f.StopToolStripMenuItem.PerformClick()
        Assert.True(Timer1(f).Enabled)
    End Sub

    <Fact>
    Sub Job08_ATimerItemSetsTheIntervalAndClearsTheOthers()
        ' Each timer item sets Interval in milliseconds, and picking one unchecks the other timer
        ' items.
        f.Timer20ToolStripMenuItem.PerformClick()
        Assert.Equal(20, Timer1(f).Interval)
        f.Timer90ToolStripMenuItem.PerformClick()
        Assert.Equal(90, Timer1(f).Interval)
        Assert.True(f.Timer90ToolStripMenuItem.Checked)
        Assert.False(f.Timer20ToolStripMenuItem.Checked)
    End Sub

    <Fact>
    Sub Job09_BackItemsAndQPickTheBackground()
        ' Q steps the background by one and wraps from 4 to 0.
        f.Back02ToolStripMenuItem.PerformClick()
        Assert.Equal(2, CInt(Field(f, "m_Haikei_No")))
        Press(f, Keys.Q)
        Assert.Equal(3, CInt(Field(f, "m_Haikei_No")))
        f.Back04ToolStripMenuItem.PerformClick()
        Assert.False(f.Back02ToolStripMenuItem.Checked)
        Press(f, Keys.Q)
        Assert.Equal(0, CInt(Field(f, "m_Haikei_No")))
    End Sub

    <Fact>
    Sub Job10_APlayerItemSetsTheLivesAndClearsTheOthers()
        ' Picking 50 unchecks the 1 item, so only one lives item is checked at a time.
        f.JikiSuu1ToolStripMenuItem.PerformClick()
        Assert.Equal(1, f.m_Jiki_Suu)
        Assert.True(f.JikiSuu1ToolStripMenuItem.Checked)
        f.JikiSuu50ToolStripMenuItem.PerformClick()
        Assert.Equal(50, f.m_Jiki_Suu)
        Assert.False(f.JikiSuu1ToolStripMenuItem.Checked)
    End Sub

    <Fact>
    Sub Job11_ShotItemsSixToElevenPickTheirWeapon()
        Dim items = {f.ShotNo6ToolStripMenuItem, f.ShotNo7ToolStripMenuItem, f.ShotNo8ToolStripMenuItem,
                     f.ShotNo9ToolStripMenuItem, f.ShotNo10ToolStripMenuItem, f.ShotNo11ToolStripMenuItem}
        ' Item n sets weapon 6 + n and turns on the fire flag at the same time.
        For n = 0 To 5
            items(n).PerformClick()
            Assert.Equal(6 + n, CInt(Field(f, "ch_Jiki1_1_Shot1_1_No")))
            Assert.Equal(1, CInt(Field(f, "ch_Jiki1_1_Shot1_1_Py_Ft")))
        Next
        ' After the last click only ShotNo11 is checked, so ShotNo6 is cleared.
        Assert.False(f.ShotNo6ToolStripMenuItem.Checked)
    End Sub

    <Fact>
    Sub Job12_DisplayOptionsFollowTheirCheckAndKeys()
        ' Each value is a lambda that reads its field when it is called, so it gives the value
        ' after each click rather than when the dictionary was built.
        Dim options As New Dictionary(Of ToolStripMenuItem, Func(Of Integer)) From {
            {f.ScoreToolStripMenuItem, Function() f.m_Score_On},
            {f.JikiSuuGageToolStripMenuItem, Function() f.m_Jiki_Suu_Gage_On},
            {f.CircleLineGageToolStripMenuItem, Function() f.m_Gage_On},
            {f.StaffRollKazarigataToolStripMenuItem, Function() f.m_Kz_Staff_Roll_On}}
        For Each item In options.Keys
            ' The flag follows the item: it reads 0 after the second click and 1 after the third.
            item.PerformClick()
            item.PerformClick()
            Assert.Equal(0, options(item)())
            item.PerformClick()
            Assert.Equal(1, options(item)())
        Next

        ' F3, F5 and F10 give 0, 0 and 1 for these three fields, and F4, F6 and F9 give the
        ' reverse.
        Press(f, Keys.F3)
        Press(f, Keys.F5)
        Press(f, Keys.F10)
        Assert.Equal({0, 0, 1}, {f.m_Jiki_Suu_Gage_On, f.m_Score_On, f.Tenmetu})
        Press(f, Keys.F4)
        Press(f, Keys.F6)
        Press(f, Keys.F9)
        Assert.Equal({1, 1, 0}, {f.m_Jiki_Suu_Gage_On, f.m_Score_On, f.Tenmetu})
    End Sub

    <Fact>
    Sub Job13_MutekiModeAndSpeedUpFollowTheirItemAndKeys()
        f.MutekiModeToolStripMenuItem.PerformClick()
        Assert.Equal(1, f.m_Muteki_On)
        f.MutekiModeToolStripMenuItem.PerformClick()
        Assert.Equal(0, f.m_Muteki_On)

        Press(f, Keys.O)
        Press(f, Keys.I)
        Assert.Equal({1, 0}, {f.m_Muteki_On, f.m_SpeedUp_On})
        Press(f, Keys.P)
        Press(f, Keys.U)
        Assert.Equal({0, 1}, {f.m_Muteki_On, f.m_SpeedUp_On})
    End Sub

    <Fact>
    Sub Job14_TitleBarItemsAndKeysSetTheBorder()
        f.TitleBarOffToolStripMenuItem.PerformClick()
        Assert.Equal(FormBorderStyle.None, f.FormBorderStyle)
        f.TitleBarOnToolStripMenuItem.PerformClick()
        Assert.Equal(FormBorderStyle.Sizable, f.FormBorderStyle)
        Assert.False(f.TitleBarOffToolStripMenuItem.Checked)
        ' F12 removes the title bar just as the Off item does.
        Press(f, Keys.F12)
        Assert.Equal(FormBorderStyle.None, f.FormBorderStyle)
    End Sub

    <Fact>
    Sub Job15_VersionNoOpensTheVersionWindow()
        f.VersionNoToolStripMenuItem.PerformClick()
        ' Single fails the test if no Version1 window is open, or if more than one is.
        Dim v = Application.OpenForms.OfType(Of Version1)().Single()
        Try
            ' My.Application.Info reads the entry assembly, which is GriusForce01.exe when the
            ' program runs and the test host here, so only the form of the version is checked.
            Assert.True(v.Visible)
            Assert.Equal("Version No", v.Text)
            Assert.Matches("^ver\d+\.\d\d$", v.LabelVersion.Text)
            Assert.NotEmpty(v.LabelName.Text)
        Finally
            ' Closing in Finally takes the window out of OpenForms even when an assertion fails.
            v.Close()
        End Try
    End Sub

    <Fact>
    Sub Job16_BothTracksPlayFromSoundOnTheStage()
        Press(f, Keys.Enter)
        ' The first track starts within a few ticks of the stage beginning.
        Tick(f, 5)
        Dim first = Track().SoundLocation
        Assert.Equal("sound/SoundBgm01.wav", first)
        ' 9600 and four more ticks reach the point where the second track replaces the first.
        f.m_GameTime = 9600
        Tick(f, 4)
        Assert.Equal("sound/SoundBgm02.wav", Track().SoundLocation)
        ' The program's player loads each file on a thread of its own, where a file that can't
        ' be read ends the program; loading them here makes that a failure of this test.
        For Each location In {first, Track().SoundLocation}
            ' Call is needed because a Visual Basic statement can't begin with New; Load reads the
            ' file on this thread and throws here if it can't.
            Call New Media.SoundPlayer(location).Load()
        Next
    End Sub

    <Fact>
    Sub Job17_HiScoreKeepsTheBestScoreAfterANewGame()
        PlayUntilAnEnemyIsDestroyed()
        Dim best = f.m_Score
        Assert.True(best > 0)
        ' While the score is the best so far, the high score follows it.
        Assert.Equal(best, f.m_HiScore)

        Press(f, Keys.Enter)
        ' A new game clears the score within two ticks but keeps the high score.
        Tick(f, 2)
        Assert.Equal(0, f.m_Score)
        Assert.Equal(best, f.m_HiScore)
    End Sub

    <Fact>
    Sub Job18_EscapeAndFileExitCloseTheWindow()
        ' Escape disposes the form, so the base Dispose skips Close for it.
        Press(f, Keys.Escape)
        Assert.True(f.IsDisposed)

        ' A second form is needed because f is gone; g isn't the field f, so only the Exit item
        ' closes it.
        Dim g = Open()
        g.ExitToolStripMenuItem.PerformClick()
        Assert.True(g.IsDisposed)
    End Sub

End Class
