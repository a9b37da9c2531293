Imports System.Text.RegularExpressions

''' <summary>One test for each job of the main window, through the real Form.</summary>
Public Class FormTests
    Const NumericVersion = "^Version: \d+\.\d+(\.\d+){0,2}$"

    <Fact>
    Public Sub StartShowsTheResetGame()
        Using f = Shown()
            Assert.Matches(NumericVersion, f.Version.Text)
            Assert.Equal("52", f.Tub.Text)
            Assert.Equal("20", f.Threshold.Text)
            ' The two inflow displays start at 2.50 and the two outflow displays at 0.125, which
            ' is the reset state the game starts from.
            Assert.Equal({"2.50", "2.50", "0.125", "0.125"}, {f.InASpeedDis.Text, f.InBSpeedDis.Text, f.OutASpeedDis.Text, f.OutBSpeedDis.Text})
            ' The drop pictures are every PictureBox that has an image, except the logo. All 78
            ' must start hidden, so no drop is on screen before Start.
            Dim drops = f.Controls.OfType(Of PictureBox)().Where(Function(p) p.Image IsNot Nothing AndAlso p IsNot f.OBLELIN_Logo).ToList()
            Assert.Equal(78, drops.Count)
            Assert.All(drops, Sub(p) Assert.False(p.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub LogoOpensTheOneAboutBoxAndCloseHidesIt()
        Using f = Shown()
            Click(f.OBLELIN_Logo)
            ' Single() fails if the click opened no About box or more than one, so the count is
            ' part of the check.
            Dim box = Application.OpenForms.OfType(Of FYP_4_13.About)().Single()
            Assert.True(box.Visible)
            Assert.Matches(NumericVersion, box.Version.Text)
            box.CloseButton.PerformClick()
            Assert.False(box.Visible)
            ' Hiding keeps the same box, so a second click shows it again rather than opening
            ' another, as Assert.Single confirms.
            Click(f.OBLELIN_Logo)
            Assert.True(box.Visible)
            Assert.Single(Application.OpenForms.OfType(Of FYP_4_13.About)())
            ' The title bar's close disposes the box; the logo still opens one.
            box.Close()
            ' After Close, the old box is gone from OpenForms, so this lookup finds a new one. It
            ' is disposed by hand because the Using owns only the main form.
            Click(f.OBLELIN_Logo)
            box = Application.OpenForms.OfType(Of FYP_4_13.About)().Single()
            Assert.True(box.Visible)
            box.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub StartRunsTheGameAndPauseStopsIt()
        Using f = Shown()
            ScrollTo(f.ThresholdControl, 0)
            f.StartButton.PerformClick()
            Assert.Equal("Pause", f.StartButton.Text)
            ' PumpUntil returns once TotalEvent reaches 300 or the timer stops, whichever comes
            ' first.
            PumpUntil(f, 300)
            ' Fix truncates, so the clock advances once per 100 ticks. For example, 305 ticks
            ' gives a TimeCount of 3.
            Assert.Equal(Fix(Val(f.TotalEvent.Text) / 100), Val(f.TimeCount.Text))
            Assert.True(Val(f.AcceptedA.Text) + Val(f.AcceptedB.Text) > 0)
            ' A large drop is two units of the tub.
            Assert.Equal(Val(f.TubA.Text) + 2 * Val(f.TubB.Text), Val(f.Tub.Text))
            f.StartButton.PerformClick()
            Assert.Equal("Start", f.StartButton.Text)
            ' The tick count is saved as a text snapshot. After 200 ms of pumping it must be
            ' unchanged, which shows that Pause stops the timer and does not only relabel the
            ' button.
            Dim ticks = f.TotalEvent.Text
            Dim until = Now.AddMilliseconds(200)
            While Now < until
                Application.DoEvents()
            End While
            Assert.Equal(ticks, f.TotalEvent.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ScrollingTheThresholdMovesTheLine()
        Using f = Shown()
            ScrollTo(f.ThresholdControl, 500)
            Assert.Equal("50", f.Threshold.Text)
            ' 360 is 420 - 1.2 * 50, the same line formula that
            ' AutoComputesTheThresholdAndManualGivesItBack checks.
            Assert.Equal(360, f.ThresholdLine.Top)
        End Using
    End Sub

    <Fact>
    Public Sub SpeedScrollbarsSetTheRatesTheGameUses()
        Using f = Shown()
            ScrollTo(f.InASpeed, 1000)
            ScrollTo(f.InBSpeed, 3001)
            ScrollTo(f.OutASpeed, 4000)
            ScrollTo(f.OutBSpeed, 3001)
            ' The in and out bars scale differently: the same value, 3001, shows 2 on an inflow
            ' bar and 0.1 on an outflow bar.
            Assert.Equal({"4.001", "2", "0.05005", "0.1"}, {f.InASpeedDis.Text, f.InBSpeedDis.Text, f.OutASpeedDis.Text, f.OutBSpeedDis.Text})
            ' GenThreshold's table: (4.001 + 2) / 0.05005 is about 120, which picks 90.
            f.AutoButton.PerformClick()
            Assert.Equal("91", f.Threshold.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AutoComputesTheThresholdAndManualGivesItBack()
        Using f = Shown()
            f.AutoButton.PerformClick()
            Assert.Equal("Manual", f.AutoButton.Text)
            ' While Auto is on, the threshold scrollbar is disabled. Pressing Manual enables it
            ' again.
            Assert.False(f.ThresholdControl.Enabled)
            Dim t = Val(f.Threshold.Text)
            Assert.InRange(t, 51, 100)
            ' For example, t = 60 puts the line at 420 - 72 = 348. CInt rounds positions that come
            ' out fractional.
            Assert.Equal(CInt(420 - 1.2 * t), f.ThresholdLine.Top)
            f.AutoButton.PerformClick()
            Assert.Equal("Auto", f.AutoButton.Text)
            Assert.True(f.ThresholdControl.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub OverflowsFlashDangerThenEndTheGame()
        Using f = Shown()
            ' The drop counters are set directly to pin the limits: 8 small drops leave Danger
            ' hidden, 9 show it, and by tick 30 it is hidden again.
            f.DropA.Text = "8"
            f.StartButton.PerformClick()
            PumpUntil(f, 10)
            Assert.False(f.Danger.Visible)
            f.DropA.Text = "9"
            PumpUntil(f, 20)
            Assert.True(f.Danger.Visible)
            PumpUntil(f, 30)
            Assert.False(f.Danger.Visible)
            f.DropA.Text = "0"
            f.DropB.Text = "17"
            PumpUntil(f, 40)
            ' 17 large drops keep the timer running, while 18 end the game.
            Assert.True(f.Timer.Enabled)
            f.DropB.Text = "18"
            ' With a target of Integer.MaxValue, PumpUntil returns only when the timer stops, or
            ' throws after 60 s.
            PumpUntil(f, Integer.MaxValue)
            Assert.Equal("! Game Over !", f.Danger.Text)
            Assert.True(f.Danger.Visible)
            Assert.Equal("Start", f.StartButton.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ResetRestoresTheStartState()
        Using f = Shown()
            ScrollTo(f.ThresholdControl, 0)
            f.DropA.Text = "9"
            f.StartButton.PerformClick()
            f.AutoButton.PerformClick()
            PumpUntil(f, 100)
            For Each name In {"qComeA", "qComeB", "qInA", "qInB", "qDropA", "qDropB"}
                ' One drop is put on each of the six private belts, so Reset has drops in flight
                ' to discard.
                Belt(f, name).Enqueue(1)
            Next
            f.ResetButton.PerformClick()
            ' Drops that were on the belts at Reset do not reach the new game.
            Ticks(f, 30)
            Dim counters = {f.TotalEvent, f.TimeCount, f.AcceptedA, f.AcceptedB, f.BlockA, f.BlockB, f.DropA, f.DropB}
            ' After 30 manual ticks every counter, including the drop counters set above, must
            ' still read 0.
            Assert.All(counters, Sub(c) Assert.Equal("0", c.Text))
            Assert.Equal("52", f.Tub.Text)
            Assert.Equal("20", f.Threshold.Text)
            Assert.Equal("Start", f.StartButton.Text)
            Assert.False(f.Timer.Enabled)
            ' Reset also leaves Auto mode, which puts the button label back to Auto.
            Assert.Equal("Auto", f.AutoButton.Text)
            Assert.False(f.Danger.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' Close ends the process, so a child process runs it: see CloseChild. The child starts the test
    ''' assembly from where it was built, not from xunit's shadow copy.
    ''' </summary>
    <Fact>
    Public Sub CloseEndsTheProcess()
        ' CodeBase is a file URI, and LocalPath turns it into a file-system path.
        Dim exe = New Uri(GetType(FormTests).Assembly.CodeBase).LocalPath
        ' The path is quoted so that spaces survive, and the child runs with the assembly's own
        ' folder as its working directory.
        Dim start As New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False, .WorkingDirectory = IO.Path.GetDirectoryName(exe)}
        Using child = Process.Start(start)
            ' WaitForExit returns False after 60 s, so the test fails instead of hanging. An exit
            ' code of 0 rather than Main's 3 shows that End ran.
            Assert.True(child.WaitForExit(60000))
            Assert.Equal(0, child.ExitCode)
        End Using
    End Sub
End Class
