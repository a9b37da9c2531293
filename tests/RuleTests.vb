''' <summary>The rules the jobs rest on: admission, overflow, the threshold table, the maths.</summary>
Public Class RuleTests
    <Fact>
    Public Sub AtTheThresholdSmallArrivalsAreBlockedAndLargeOnesStillEnter()
        Using f = Shown()
            f.Threshold.Text = f.Tub.Text
            For Each name In {"qComeA", "qComeB"}
                Belt(f, name).Enqueue(1)
                Belt(f, name).Enqueue(2)
            Next
            Ticks(f, 30)
            Assert.Equal({"1", "1", "1", "1"}, {f.BlockA.Text, f.BlockB.Text, f.AcceptedA.Text, f.AcceptedB.Text})
            Assert.Equal("55", f.Tub.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ADropThatDoesNotFitIsCountedWhenItLeavesTheDropBelt()
        Using f = Shown()
            f.Tub.Text = "99"
            Belt(f, "qInA").Enqueue(1)
            Belt(f, "qInA").Enqueue(1)
            Belt(f, "qInB").Enqueue(1)
            Ticks(f, 22)
            ' The large drop did not fit at 99, the first small one did, the second did not at 100.
            Assert.Equal({"100", "1", "0", "0"}, {f.Tub.Text, f.AcceptedA.Text, f.AcceptedB.Text, f.DropA.Text})
            Ticks(f, 30)
            Assert.Equal({"100", "1", "1"}, {f.Tub.Text, f.DropA.Text, f.DropB.Text})
        End Using
    End Sub

    ''' <summary>At an out rate of 0.05005; the ratio about 120, which picks 90, is in FormTests.</summary>
    <Theory>
    <InlineData(1000, 1000, "90")>
    <InlineData(2500, 2500, "92")>
    <InlineData(2500, 4500, "93")>
    Public Sub LowOutflowTablePicksTheThresholdByTheRatioOfRates(ByVal inA As Integer, ByVal inB As Integer, ByVal expected As String)
        Using f = Shown()
            ScrollTo(f.OutASpeed, 4000)
            ScrollTo(f.InASpeed, inA)
            ScrollTo(f.InBSpeed, inB)
            f.AutoButton.PerformClick()
            Assert.Equal(expected, f.Threshold.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NumericHelpers()
        Using f As New FYP_4_13.Form()
            Assert.Equal(0, f.erf(0), 12)
            Assert.Equal(0.8427, f.erf(1), 4)
            Assert.Equal(-0.8427, f.erf(-1), 4)
            Assert.Equal(0.5, f.H(0), 12)
            Assert.Equal(1.0, f.Gauss(38))
        End Using
    End Sub
End Class
