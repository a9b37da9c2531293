Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the real main window as a user would: shows it so that Form_Load runs, raises
''' protected events, and pumps the message loop so that its Timer ticks.
''' </summary>
Module TestHelpers
    Function Shown() As FYP_4_13.Form
        Dim f As New FYP_4_13.Form()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Sub Raise(ByVal target As Control, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {args})
    End Sub

    Sub Click(ByVal target As Control)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Sets the value and raises the EndScroll event a user's scroll finishes with.</summary>
    Sub ScrollTo(ByVal bar As ScrollBar, ByVal value As Integer)
        bar.Value = value
        Raise(bar, "OnScroll", New ScrollEventArgs(ScrollEventType.EndScroll, value))
    End Sub

    ''' <summary>Pumps messages until the running game has ticked ticks times in all.</summary>
    Sub PumpUntil(ByVal f As FYP_4_13.Form, ByVal ticks As Integer)
        Dim deadline As Date = Now.AddSeconds(60)
        While Val(f.TotalEvent.Text) < ticks And f.Timer.Enabled
            If Now > deadline Then Throw New TimeoutException("timer stalled at " & f.TotalEvent.Text)
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        End While
    End Sub

    ''' <summary>Moves every belt one slot, n times, as each tick of the game does.</summary>
    Sub Ticks(ByVal f As FYP_4_13.Form, ByVal n As Integer)
        For i = 1 To n
            f.UpdateQueue()
        Next
    End Sub

    ''' <summary>One of the game's belts, a private Queue of the form.</summary>
    Function Belt(ByVal f As FYP_4_13.Form, ByVal name As String) As Queue
        Return CType(GetType(FYP_4_13.Form).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Queue)
    End Function
End Module
