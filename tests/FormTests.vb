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
            Assert.Equal({"2.50", "2.50", "0.125", "0.125"}, {f.InASpeedDis.Text, f.InBSpeedDis.Text, f.OutASpeedDis.Text, f.OutBSpeedDis.Text})
            Dim drops = f.Controls.OfType(Of PictureBox)().Where(Function(p) p.Image IsNot Nothing AndAlso p IsNot f.OBLELIN_Logo).ToList()
            Assert.Equal(78, drops.Count)
            Assert.All(drops, Sub(p) Assert.False(p.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub LogoOpensTheOneAboutBoxAndCloseHidesIt()
        Using f = Shown()
            Click(f.OBLELIN_Logo)
            Dim box = Application.OpenForms.OfType(Of FYP_4_13.About)().Single()
            Assert.True(box.Visible)
            Assert.Matches(NumericVersion, box.Version.Text)
            box.CloseButton.PerformClick()
            Assert.False(box.Visible)
            Click(f.OBLELIN_Logo)
            Assert.True(box.Visible)
            Assert.Single(Application.OpenForms.OfType(Of FYP_4_13.About)())
            box.Dispose()
        End Using
    End Sub
End Class
