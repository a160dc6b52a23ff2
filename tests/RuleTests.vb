''' <summary>
''' The rules the jobs rest on: the time windows of the keys and the mouse, the radio items, and
''' the lives, game-over and ship bounds kept by MoveJiki1_1 and DisplayGameOver1_1_1.
''' </summary>
Public Class RuleTests
    Inherits ShownForm1

    ''' <summary>Starts the stage with this many lives and an enemy bullet hitting the ship.</summary>
    Private Sub HitTheShip(lives As Integer)
        ' The lives are set after StartStage, and BonBon is set to 1 directly as if a bullet had
        ' hit, so the tick counts in the tests start here.
        StartStage()
        f.m_Jiki_Suu = lives
        SetField(f, "ch_Jiki1_1_BonBon", 1)
    End Sub

    <Fact>
    Sub ArrowsPickTheShipOnlyFromMinus1200To200AndMoveItOnlyFrom201()
        ' -1201 is one tick before the window opens, so Up is ignored and the ship stays 1.
        f.m_GameTime = -1201
        Press(f, Keys.Up)
        Assert.Equal(1, f.m_Jiki_No)

        ' 200 is the last tick of the window: Down still picks the ship, and Keys_Down stays 0, so
        ' the ship doesn't steer.
        f.m_GameTime = 200
        Press(f, Keys.Down)
        Assert.Equal(3, f.m_Jiki_No)
        Assert.Equal(0, f.Keys_Down)

        ' At 201 the arrows steer instead: Keys_Left is set and the ship number doesn't change.
        f.m_GameTime = 201
        Press(f, Keys.Left)
        Assert.Equal(3, f.m_Jiki_No)
        Assert.Equal(1, f.Keys_Left)
    End Sub

    <Fact>
    Sub MouseIsIgnoredOutside201To8000AndTheTwelfthClickWrapsToWeapon0()
        ' 8001 is one past the mouse window, so both events are ignored.
        f.m_GameTime = 8001
        Raise(f, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 300, 100, 0))
        Raise(f, "OnClick", EventArgs.Empty)
        Assert.NotEqual(210, CInt(Field(f, "ch_Jiki1_1_Px")))
        Assert.Equal(0, CInt(Field(f, "ch_Jiki1_1_Shot1_1_Py_Ft")))

        f.m_GameTime = 8000
        ' At 8000 the first click turns on firing and the next eleven step the weapon from 0 to
        ' 11; the thirteenth click wraps it to 0.
        For click = 1 To 12
            Raise(f, "OnClick", EventArgs.Empty)
        Next
        Assert.Equal(11, CInt(Field(f, "ch_Jiki1_1_Shot1_1_No")))
        Raise(f, "OnClick", EventArgs.Empty)
        Assert.Equal(0, CInt(Field(f, "ch_Jiki1_1_Shot1_1_No")))
    End Sub

    <Fact>
    Sub UncheckingTheCheckedItemKeepsItsValue()
        ' The second click unchecks the item but leaves the interval at 25.
        f.Timer25ToolStripMenuItem.PerformClick()
        f.Timer25ToolStripMenuItem.PerformClick()
        Assert.False(f.Timer25ToolStripMenuItem.Checked)
        Assert.Equal(25, Timer1(f).Interval)

        f.JikiSuu3ToolStripMenuItem.PerformClick()
        f.JikiSuu3ToolStripMenuItem.PerformClick()
        Assert.Equal(3, f.m_Jiki_Suu)

        f.MousePlayOffToolStripMenuItem.PerformClick()
        f.MousePlayOffToolStripMenuItem.PerformClick()
        Assert.Equal(0, CInt(Field(f, "m_Mouse_Play_On")))
    End Sub

    <Fact>
    Sub AHitTakesOneLife21TicksLaterButNotWhileMuteki()
        HitTheShip(2)
        ' The life is lost on the 21st tick after the hit, not the 20th.
        Tick(f, 20)
        Assert.Equal(2, f.m_Jiki_Suu)
        Tick(f)
        Assert.Equal(1, f.m_Jiki_Suu)

        ' After 60 more ticks BonBon is back to 0, and with muteki on a new hit lasting 30 ticks,
        ' past the 21, costs no life.
        Tick(f, 60)
        Assert.Equal(0, CInt(Field(f, "ch_Jiki1_1_BonBon")))
        Press(f, Keys.O)
        SetField(f, "ch_Jiki1_1_BonBon", 1)
        Tick(f, 30)
        Assert.Equal(1, f.m_Jiki_Suu)
    End Sub

    <Fact>
    Sub TheLastLifeEndsInGameOverAndTheGameGoesOnWithTenLives()
        HitTheShip(1)
        Tick(f, 21)
        Assert.Equal(0, f.m_Jiki_Suu)
        ' Active 2 marks game over; 181 more ticks, 202 after the hit, bring the ship back as
        ' Active 1 with 10 lives.
        Assert.Equal(2, CInt(Field(f, "ch_Jiki1_1_Active")))

        Tick(f, 181)
        Assert.Equal(1, CInt(Field(f, "ch_Jiki1_1_Active")))
        Assert.Equal(10, f.m_Jiki_Suu)
    End Sub

    <Fact>
    Sub TheShipStaysInsideTheScreenWhileSteered()
        StartStage()
        Press(f, Keys.Right)
        Press(f, Keys.Down)
        ' At 20 units a tick, 50 ticks would carry the ship past any edge, so it stops at 800 and
        ' 670 and then at 0 and 0.
        Tick(f, 50)
        Assert.Equal(800, CInt(Field(f, "ch_Jiki1_1_Px")))
        Assert.Equal(670, CInt(Field(f, "ch_Jiki1_1_Py")))
        Release(f, Keys.Right)
        Release(f, Keys.Down)
        Press(f, Keys.Left)
        Press(f, Keys.Up)
        Tick(f, 50)
        Assert.Equal(0, CInt(Field(f, "ch_Jiki1_1_Px")))
        Assert.Equal(0, CInt(Field(f, "ch_Jiki1_1_Py")))
    End Sub

End Class
