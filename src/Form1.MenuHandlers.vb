' Handles the main form's menu clicks and turns groups of check-style menu items into single
' choices, each writing one value: Timer1's tick interval, m_Haikei_No, m_Jiki_Suu, the pair
' ch_Jiki1_1_Shot1_1_No and ch_Jiki1_1_Shot1_1_Py_Ft, or the form's border style. Every group
' handler runs in the same order: it stores its value only if the clicked item reads as checked,
' then unchecks each sibling in its group so that at most the clicked item keeps a check. The Stop
' and Score items are toggles instead, copying their own Checked state into Timer1.Enabled and
' m_Score_On. The Version item only opens another form. The handlers share nothing but the form's
' fields and controls, and they don't depend on being called in any order.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Selects a 60 ms tick for Timer1 from the fifteen interval items named in these handlers. The
    ''' interval is written only when the item reads as checked, so whatever sets the check mark on
    ''' a click also decides whether the interval changes. The siblings are unchecked either way.
    ''' </summary>
    Private Sub Timer60ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles Timer60ToolStripMenuItem.Click

        ' Interval is in milliseconds, so 60 gives about 1000 / 60 ≈ 16.7 ticks a second. If the
        ' item reads as unchecked here, Timer1 keeps the interval it had before, even though the
        ' siblings below are still cleared.
        If Timer60ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 60
        End If

        ' Clears the other fourteen interval items. If an interval item is added, it has to go
        ' into this list and into every other interval handler's list, or two checks can show at
        ' once.
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Same single-choice pattern as the 60 ms handler, this time for a 70 ms tick, which is about
    ''' 1000 / 70 ≈ 14.3 ticks a second.
    ''' </summary>
    Private Sub Timer70ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles Timer70ToolStripMenuItem.Click

        ' Only a checked item changes Timer1.Interval. Changing the interval does not touch
        ' Timer1.Enabled, so a timer stopped from the Stop item stays stopped.
        If Timer70ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 70
        End If

        ' This sibling list leaves out Timer70 and includes Timer60, the mirror image of the 60 ms
        ' handler's list. Each interval handler lists exactly the fourteen items other than
        ' itself.
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Chooses an 80 ms tick for Timer1, which is 1000 / 80 = 12.5 ticks a second, and clears the
    ''' other interval items.
    ''' </summary>
    Private Sub Timer80ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles Timer80ToolStripMenuItem.Click

        ' The stored number is the literal millisecond value, not the item's position in the menu,
        ' so 80 is written here.
        If Timer80ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 80
        End If

        ' Unchecks the fourteen other interval items, so this item is the only one left that can
        ' show a check.
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Chooses a 90 ms tick for Timer1, about 1000 / 90 ≈ 11.1 ticks a second, using the same
    ''' check-then-clear order as the other interval handlers.
    ''' </summary>
    Private Sub Timer90ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles Timer90ToolStripMenuItem.Click

        ' Nothing is written when the item reads as unchecked, so Timer1.Interval stays at the
        ' last value some checked interval item stored.
        If Timer90ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 90
        End If

        ' The sibling list omits Timer90 itself. Clearing it here would remove the check the click
        ' just set.
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Chooses a 100 ms tick for Timer1, the largest interval among these handlers, which works out
    ''' to 1000 / 100 = 10 ticks a second.
    ''' </summary>
    Private Sub Timer100ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles Timer100ToolStripMenuItem.Click

        ' Ticks at 100 ms are farther apart than at 5 ms, so anything Timer1 drives runs fewer
        ' times per second at this setting.
        If Timer100ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 100
        End If

        ' Clears the fourteen other interval items, from Timer5 through Timer90.
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False

    End Sub


    ''' <summary>
    ''' Stores 0 in m_Haikei_No when this item is checked and unchecks the other four Back items.
    ''' Together the five Back items form a single choice over the values 0 to 4.
    ''' </summary>
    Private Sub Back00ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles Back00ToolStripMenuItem.Click

        ' Each Back handler writes its own digit, so Back03 stores 3. After a click that leaves
        ' its item unchecked, m_Haikei_No still holds the last value stored by a checked Back
        ' item.
        If Back00ToolStripMenuItem.Checked = True Then
            m_Haikei_No = 0
        End If

        ' Only the four sibling items are cleared. This item's own Checked state is left as the
        ' click made it.
        Back01ToolStripMenuItem.Checked = False
        Back02ToolStripMenuItem.Checked = False
        Back03ToolStripMenuItem.Checked = False
        Back04ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Stores 1 in m_Haikei_No through the same check-then-clear pattern as the other Back
    ''' handlers.
    ''' </summary>
    Private Sub Back01ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles Back01ToolStripMenuItem.Click

        ' The value depends only on which handler runs, not on the item's text, so renaming the
        ' menu entry does not change the stored 1.
        If Back01ToolStripMenuItem.Checked = True Then
            m_Haikei_No = 1
        End If

        ' Unchecks Back00, Back02, Back03 and Back04, the four items other than this one.
        Back00ToolStripMenuItem.Checked = False
        Back02ToolStripMenuItem.Checked = False
        Back03ToolStripMenuItem.Checked = False
        Back04ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Stores 2 in m_Haikei_No when checked, then clears the other Back items.
    ''' </summary>
    Private Sub Back02ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles Back02ToolStripMenuItem.Click

        ' m_Haikei_No is assigned only under this check, so the value stays in the range 0 to 4
        ' that the five Back handlers write.
        If Back02ToolStripMenuItem.Checked = True Then
            m_Haikei_No = 2
        End If

        Back00ToolStripMenuItem.Checked = False
        Back01ToolStripMenuItem.Checked = False
        Back03ToolStripMenuItem.Checked = False
        Back04ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Stores 3 in m_Haikei_No and clears the other four Back items.
    ''' </summary>
    Private Sub Back03ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles Back03ToolStripMenuItem.Click

        ' As in every Back handler, the value is set before the siblings are cleared. Clearing
        ' them does not change m_Haikei_No.
        If Back03ToolStripMenuItem.Checked = True Then
            m_Haikei_No = 3
        End If

        Back00ToolStripMenuItem.Checked = False
        Back01ToolStripMenuItem.Checked = False
        Back02ToolStripMenuItem.Checked = False
        Back04ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Stores 4, the highest value in the Back group, in m_Haikei_No.
    ''' </summary>
    Private Sub Back04ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles Back04ToolStripMenuItem.Click

        ' When this item reads as unchecked, m_Haikei_No keeps its earlier value.
        If Back04ToolStripMenuItem.Checked = True Then
            m_Haikei_No = 4
        End If

        ' Clears Back00 through Back03, so at most Back04 keeps a check.
        Back00ToolStripMenuItem.Checked = False
        Back01ToolStripMenuItem.Checked = False
        Back02ToolStripMenuItem.Checked = False
        Back03ToolStripMenuItem.Checked = False

    End Sub


    ''' <summary>
    ''' Sets m_Jiki_Suu from a group of thirteen items whose values run 0 through 10 and then jump
    ''' to 50 and 100. The stored number is the literal value, not the item's position, so
    ''' JikiSuu50, the twelfth item, stores 50 and not 11.
    ''' </summary>
    Private Sub JikiSuu0ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles JikiSuu0ToolStripMenuItem.Click

        ' Zero is stored the same way as any other choice, so m_Jiki_Suu can hold 0 after this
        ' click.
        If JikiSuu0ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 0
        End If

        ' Clears the twelve other JikiSuu items. Each handler in this group lists exactly the
        ' twelve items other than itself.
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to 1 using the same check-then-clear order as the rest of the JikiSuu group.
    ''' </summary>
    Private Sub JikiSuu1ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles JikiSuu1ToolStripMenuItem.Click

        ' When the item reads as unchecked, m_Jiki_Suu keeps whatever value the last checked
        ' JikiSuu item stored.
        If JikiSuu1ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 1
        End If

        ' Unchecks JikiSuu0 and JikiSuu2 through JikiSuu100.
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to 2 and clears the other JikiSuu items.
    ''' </summary>
    Private Sub JikiSuu2ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles JikiSuu2ToolStripMenuItem.Click

        ' The assignment sits inside the check, so clearing the siblings below never changes
        ' m_Jiki_Suu.
        If JikiSuu2ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 2
        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to 3 and clears the other twelve items.
    ''' </summary>
    Private Sub JikiSuu3ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles JikiSuu3ToolStripMenuItem.Click

        ' The stored value matches the digit in the handler's name, which is how each JikiSuu
        ' handler picks its number.
        If JikiSuu3ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 3
        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to 4 and clears the other JikiSuu items.
    ''' </summary>
    Private Sub JikiSuu4ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles JikiSuu4ToolStripMenuItem.Click

        If JikiSuu4ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 4
        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to 5 and clears the other JikiSuu items.
    ''' </summary>
    Private Sub JikiSuu5ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles JikiSuu5ToolStripMenuItem.Click

        If JikiSuu5ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 5
        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to 6 and clears the other JikiSuu items.
    ''' </summary>
    Private Sub JikiSuu6ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles JikiSuu6ToolStripMenuItem.Click

        If JikiSuu6ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 6
        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to 7 and clears the other JikiSuu items.
    ''' </summary>
    Private Sub JikiSuu7ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles JikiSuu7ToolStripMenuItem.Click

        If JikiSuu7ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 7
        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to 8 and clears the other JikiSuu items.
    ''' </summary>
    Private Sub JikiSuu8ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles JikiSuu8ToolStripMenuItem.Click

        If JikiSuu8ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 8
        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to 9 and clears the other JikiSuu items.
    ''' </summary>
    Private Sub JikiSuu9ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles JikiSuu9ToolStripMenuItem.Click

        If JikiSuu9ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 9
        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to 10, the last of the consecutive values before the group jumps to 50.
    ''' </summary>
    Private Sub JikiSuu10ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles JikiSuu10ToolStripMenuItem.Click

        ' Ten needs two digits but is stored the same way as the single-digit choices.
        If JikiSuu10ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 10
        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to 50. The step from 10 to 50 means the stored value can't be used as an
    ''' index to get back to this menu item.
    ''' </summary>
    Private Sub JikiSuu50ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles JikiSuu50ToolStripMenuItem.Click

        ' 50 is written as a literal, not worked out from the item's place in the menu.
        If JikiSuu50ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 50
        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to 100, the largest value in the group.
    ''' </summary>
    Private Sub JikiSuu100ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles JikiSuu100ToolStripMenuItem.Click

        ' 100 is the upper end of the values these handlers can store in m_Jiki_Suu.
        If JikiSuu100ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 100
        End If

        ' Clears JikiSuu0 through JikiSuu50, so at most this item keeps a check.
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False

    End Sub


    ''' <summary>
    ''' Sets ch_Jiki1_1_Shot1_1_No to 0 and ch_Jiki1_1_Shot1_1_Py_Ft to 1 when this item is checked,
    ''' then clears the other eleven ShotNo items. Unlike the other groups, each ShotNo handler
    ''' writes two fields, and the second one is always 1 whichever number is chosen.
    ''' </summary>
    Private Sub ShotNo0ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles ShotNo0ToolStripMenuItem.Click

        ' Both fields are set inside the same check, so a click that leaves the item unchecked
        ' changes neither of them.
        If ShotNo0ToolStripMenuItem.Checked = True Then
            ch_Jiki1_1_Shot1_1_No = 0
            ch_Jiki1_1_Shot1_1_Py_Ft = 1
        End If

        ' Unchecks ShotNo1 through ShotNo11. The twelve ShotNo items cover the values 0 to 11.
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets ch_Jiki1_1_Shot1_1_No to 1 and sets ch_Jiki1_1_Shot1_1_Py_Ft back to 1, then clears the
    ''' other ShotNo items.
    ''' </summary>
    Private Sub ShotNo1ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles ShotNo1ToolStripMenuItem.Click

        ' ch_Jiki1_1_Shot1_1_Py_Ft gets 1 even if it already held 1, so picking any shot number
        ' always leaves that field at 1.
        If ShotNo1ToolStripMenuItem.Checked = True Then
            ch_Jiki1_1_Shot1_1_No = 1
            ch_Jiki1_1_Shot1_1_Py_Ft = 1
        End If

        ShotNo0ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets ch_Jiki1_1_Shot1_1_No to 2 and ch_Jiki1_1_Shot1_1_Py_Ft to 1, then clears the other
    ''' ShotNo items.
    ''' </summary>
    Private Sub ShotNo2ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles ShotNo2ToolStripMenuItem.Click

        If ShotNo2ToolStripMenuItem.Checked = True Then
            ch_Jiki1_1_Shot1_1_No = 2
            ch_Jiki1_1_Shot1_1_Py_Ft = 1
        End If

        ShotNo0ToolStripMenuItem.Checked = False
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets ch_Jiki1_1_Shot1_1_No to 3 and ch_Jiki1_1_Shot1_1_Py_Ft to 1, then clears the other
    ''' ShotNo items.
    ''' </summary>
    Private Sub ShotNo3ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles ShotNo3ToolStripMenuItem.Click

        If ShotNo3ToolStripMenuItem.Checked = True Then
            ch_Jiki1_1_Shot1_1_No = 3
            ch_Jiki1_1_Shot1_1_Py_Ft = 1
        End If

        ShotNo0ToolStripMenuItem.Checked = False
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets ch_Jiki1_1_Shot1_1_No to 4 and ch_Jiki1_1_Shot1_1_Py_Ft to 1, then clears the other
    ''' ShotNo items.
    ''' </summary>
    Private Sub ShotNo4ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles ShotNo4ToolStripMenuItem.Click

        If ShotNo4ToolStripMenuItem.Checked = True Then
            ch_Jiki1_1_Shot1_1_No = 4
            ch_Jiki1_1_Shot1_1_Py_Ft = 1
        End If

        ShotNo0ToolStripMenuItem.Checked = False
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets ch_Jiki1_1_Shot1_1_No to 5 and ch_Jiki1_1_Shot1_1_Py_Ft to 1, then clears the other
    ''' ShotNo items.
    ''' </summary>
    Private Sub ShotNo5ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles ShotNo5ToolStripMenuItem.Click

        If ShotNo5ToolStripMenuItem.Checked = True Then
            ch_Jiki1_1_Shot1_1_No = 5
            ch_Jiki1_1_Shot1_1_Py_Ft = 1
        End If

        ShotNo0ToolStripMenuItem.Checked = False
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets ch_Jiki1_1_Shot1_1_No to 6 and ch_Jiki1_1_Shot1_1_Py_Ft to 1, then clears the other
    ''' ShotNo items.
    ''' </summary>
    Private Sub ShotNo6ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles ShotNo6ToolStripMenuItem.Click

        If ShotNo6ToolStripMenuItem.Checked = True Then
            ch_Jiki1_1_Shot1_1_No = 6
            ch_Jiki1_1_Shot1_1_Py_Ft = 1
        End If

        ShotNo0ToolStripMenuItem.Checked = False
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets ch_Jiki1_1_Shot1_1_No to 7 and ch_Jiki1_1_Shot1_1_Py_Ft to 1, then clears the other
    ''' ShotNo items.
    ''' </summary>
    Private Sub ShotNo7ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles ShotNo7ToolStripMenuItem.Click

        If ShotNo7ToolStripMenuItem.Checked = True Then
            ch_Jiki1_1_Shot1_1_No = 7
            ch_Jiki1_1_Shot1_1_Py_Ft = 1
        End If

        ShotNo0ToolStripMenuItem.Checked = False
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets ch_Jiki1_1_Shot1_1_No to 8 and ch_Jiki1_1_Shot1_1_Py_Ft to 1, then clears the other
    ''' ShotNo items.
    ''' </summary>
    Private Sub ShotNo8ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles ShotNo8ToolStripMenuItem.Click

        If ShotNo8ToolStripMenuItem.Checked = True Then
            ch_Jiki1_1_Shot1_1_No = 8
            ch_Jiki1_1_Shot1_1_Py_Ft = 1
        End If

        ShotNo0ToolStripMenuItem.Checked = False
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets ch_Jiki1_1_Shot1_1_No to 9 and ch_Jiki1_1_Shot1_1_Py_Ft to 1, then clears the other
    ''' ShotNo items.
    ''' </summary>
    Private Sub ShotNo9ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles ShotNo9ToolStripMenuItem.Click

        If ShotNo9ToolStripMenuItem.Checked = True Then
            ch_Jiki1_1_Shot1_1_No = 9
            ch_Jiki1_1_Shot1_1_Py_Ft = 1
        End If

        ShotNo0ToolStripMenuItem.Checked = False
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets ch_Jiki1_1_Shot1_1_No to 10 and ch_Jiki1_1_Shot1_1_Py_Ft to 1, then clears the other
    ''' ShotNo items.
    ''' </summary>
    Private Sub ShotNo10ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles ShotNo10ToolStripMenuItem.Click

        If ShotNo10ToolStripMenuItem.Checked = True Then
            ch_Jiki1_1_Shot1_1_No = 10
            ch_Jiki1_1_Shot1_1_Py_Ft = 1
        End If

        ShotNo0ToolStripMenuItem.Checked = False
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets ch_Jiki1_1_Shot1_1_No to 11, the highest value in the ShotNo group, and sets
    ''' ch_Jiki1_1_Shot1_1_Py_Ft to 1.
    ''' </summary>
    Private Sub ShotNo11ToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles ShotNo11ToolStripMenuItem.Click

        If ShotNo11ToolStripMenuItem.Checked = True Then
            ch_Jiki1_1_Shot1_1_No = 11
            ch_Jiki1_1_Shot1_1_Py_Ft = 1
        End If

        ' Clears ShotNo0 through ShotNo10, so at most ShotNo11 keeps a check.
        ShotNo0ToolStripMenuItem.Checked = False
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Opens the Version1 form without blocking. Show returns at once, so this form stays usable
    ''' while the other one is open.
    ''' </summary>
    Private Sub VersionNoToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles VersionNoToolStripMenuItem.Click

        ' My.Forms hands back the default instance of Version1 and creates a new one if that
        ' instance was never made or has been disposed. Clicking again while it is open shows the
        ' same window instead of adding another.
        My.Forms.Version1.Show()

    End Sub


    ''' <summary>
    ''' Brings back the normal window frame when this item is checked and unchecks the Off item, so
    ''' the two title-bar items work as a pair.
    ''' </summary>
    Private Sub TitleBarOnToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles TitleBarOnToolStripMenuItem.Click

        ' Sizable gives the form a title bar with caption buttons and a frame the user can drag to
        ' resize it.
        If TitleBarOnToolStripMenuItem.Checked = True Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        End If

        ' Only the Off item is cleared. If this item reads as unchecked, the border style stays as
        ' it was.
        TitleBarOffToolStripMenuItem.Checked = False

    End Sub


    ''' <summary>
    ''' Removes the window frame when this item is checked and unchecks the On item.
    ''' </summary>
    Private Sub TitleBarOffToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
    ) Handles TitleBarOffToolStripMenuItem.Click

        ' None drops the title bar and the border, so the window can no longer be moved or resized
        ' by its frame. Checking the On item is how the frame comes back.
        If TitleBarOffToolStripMenuItem.Checked = True Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        End If

        ' Unchecks the On item so the menu never shows both title-bar states as checked.
        TitleBarOnToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Pauses or resumes Timer1 according to this item's own Checked state. It does not touch any
    ''' other menu item.
    ''' </summary>
    Private Sub StopToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
    ) Handles StopToolStripMenuItem.Click

        ' Disabling the timer stops its ticks but keeps Timer1.Interval, so resuming uses whatever
        ' interval was last chosen.
        If StopToolStripMenuItem.Checked = True Then
            Timer1.Enabled = False
        End If

        ' This test and the one above check opposite values of the same Boolean, so exactly one of
        ' them runs on each click. A checked item always means stopped, and an unchecked one
        ' always means running.
        If StopToolStripMenuItem.Checked = False Then
            Timer1.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Copies this item's Checked state into m_Score_On as 1 or 0, so the field always matches the
    ''' check mark after a click.
    ''' </summary>
    Private Sub ScoreToolStripMenuItem_Click(
        sender As Object,
        e As EventArgs
        ) Handles ScoreToolStripMenuItem.Click

        ' Checked maps to 1. The field is an integer flag, not a Boolean.
        If ScoreToolStripMenuItem.Checked = True Then
            m_Score_On = 1
        End If

        ' Unchecked maps to 0. Because the two tests cover both states, m_Score_On is rewritten on
        ' every click.
        If ScoreToolStripMenuItem.Checked = False Then
            m_Score_On = 0
        End If

    End Sub


End Class
