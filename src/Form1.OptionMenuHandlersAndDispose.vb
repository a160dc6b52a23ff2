' Turns clicks on option menu items into integer flag fields: each handler reads the item's
' Checked state after the click and stores 1 for checked or 0 for unchecked. The two mouse-play
' items work as a pair, where clicking one clears the other's check. Dispose frees the designer's
' components before the base form's cleanup.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Private Sub JikiSuuGageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuuGageToolStripMenuItem.Click

        ' The two separate tests together cover both states, so the flag always matches the item's
        ' final Checked value.
        If JikiSuuGageToolStripMenuItem.Checked Then
            m_Jiki_Suu_Gage_On = 1
        End If

        If JikiSuuGageToolStripMenuItem.Checked = False Then
            m_Jiki_Suu_Gage_On = 0
        End If

    End Sub

    Private Sub CircleLineGageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CircleLineGageToolStripMenuItem.Click

        If CircleLineGageToolStripMenuItem.Checked Then
            m_Gage_On = 1
        End If

        If CircleLineGageToolStripMenuItem.Checked = False Then
            m_Gage_On = 0
        End If

    End Sub

    Private Sub MutekiModeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MutekiModeToolStripMenuItem.Click

        If MutekiModeToolStripMenuItem.Checked Then
            m_Muteki_On = 1
        End If

        If MutekiModeToolStripMenuItem.Checked = False Then
            m_Muteki_On = 0
        End If

    End Sub

    Private Sub StaffRollKazarigataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StaffRollKazarigataToolStripMenuItem.Click

        If StaffRollKazarigataToolStripMenuItem.Checked Then
            m_Kz_Staff_Roll_On = 1
        End If

        If StaffRollKazarigataToolStripMenuItem.Checked = False Then
            m_Kz_Staff_Roll_On = 0
        End If

    End Sub

    Private Sub MousePlayOnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MousePlayOnToolStripMenuItem.Click

        ' If this item ends up unchecked, m_Mouse_Play_On keeps its previous value while Off is
        ' still cleared, so both items can show unchecked.
        If MousePlayOnToolStripMenuItem.Checked Then
            m_Mouse_Play_On = 1
        End If

        MousePlayOffToolStripMenuItem.Checked = False

    End Sub

    Private Sub MousePlayOffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MousePlayOffToolStripMenuItem.Click

        ' Mirrors the On handler, which leaves the flag unchanged and only clears the On item if
        ' Off ends up unchecked.
        If MousePlayOffToolStripMenuItem.Checked Then
            m_Mouse_Play_On = 0
        End If

        MousePlayOnToolStripMenuItem.Checked = False

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, managed components are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base cleanup still runs even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
