Imports System.Reflection

''' <summary>
''' Drives Form1 the way Windows Forms does: the form is shown so Form1_Load runs, and its events
''' are raised through the protected On... methods, so the Handles clauses are what run.
''' </summary>
Friend Module Drive

    Private Const Members As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    Function Open() As Form1
        ' Form1_Load reads images/ relative to the working directory, as the program does when
        ' started from its output folder.
        Environment.CurrentDirectory = IO.Path.GetDirectoryName(GetType(Form1).Assembly.Location)
        Dim f As New Form1()
        f.Show()
        Return f
    End Function

    Sub Raise(target As Object, onMethod As String, e As EventArgs)
        target.GetType().GetMethod(onMethod, Members, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    Function Timer1(f As Form1) As Timer
        Return CType(GetType(Form1).GetProperty("Timer1", Members).GetValue(f), Timer)
    End Function

    Sub Tick(f As Form1, Optional times As Integer = 1)
        For i = 1 To times
            Raise(Timer1(f), "OnTick", EventArgs.Empty)
        Next
    End Sub

    Sub Press(f As Form1, key As Keys)
        Raise(f, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    Sub Release(f As Form1, key As Keys)
        Raise(f, "OnKeyUp", New KeyEventArgs(key))
    End Sub

    ''' <summary>The player behind the program's My.Computer.Audio, holding the track it plays.</summary>
    Function Track() As Media.SoundPlayer
        Dim audio = Global.GriusForce01.My.MyProject.Computer.Audio
        Return CType(audio.GetType().GetField("m_Player", Members).GetValue(audio), Media.SoundPlayer)
    End Function

    ''' <summary>Reads a field that Form1 keeps Private, such as m_Haikei_No.</summary>
    Function Field(f As Form1, name As String) As Object
        Return GetType(Form1).GetField(name, Members).GetValue(f)
    End Function

    Sub SetField(f As Form1, name As String, value As Object)
        GetType(Form1).GetField(name, Members).SetValue(f, value)
    End Sub

End Module

''' <summary>
''' A test class whose tests each get a Form1 of their own, shown, and closed after the test.
''' </summary>
Public MustInherit Class ShownForm1
    Implements IDisposable

    Protected ReadOnly f As Form1 = Open()

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not f.IsDisposed Then f.Close()
    End Sub

    ''' <summary>Starts the stage by Enter and ticks until the ship is under the player's control.</summary>
    Protected Sub StartStage()
        Press(f, Keys.Enter)
        Tick(f, 62)
    End Sub

End Class
