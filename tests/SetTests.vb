Imports rham
Imports Xunit

Public Class SetTests
    <Fact>
    Public Sub ChoosingAnotherCarShowsItsFirstSet()
        Dim f = Start()
        OpenCars(f)
        ' Stepping forward first shows that choosing another car resets the position to its first
        ' set.
        f.xP.PerformClick()
        f.ListBox1.SelectedIndex = 2
        Assert.Equal("1 / 3", f.xInfo.Text)
        ' Car 2 holds three sets that show 40, 50 and 60 in turn, while car 0 holds two and starts
        ' at 10.
        Assert.Equal(40.0F, Shown(f, 0))
        f.ListBox1.SelectedIndex = 0
        Assert.Equal("1 / 2", f.xInfo.Text)
        Assert.Equal(10.0F, Shown(f, 0))
    End Sub

    <Fact>
    Public Sub SteppingFollowsTheSetsAndStopsAtBothEnds()
        Dim f = Start()
        OpenCars(f)
        f.ListBox1.SelectedIndex = 2
        f.xP.PerformClick()
        Assert.Equal("2 / 3", f.xInfo.Text)
        Assert.Equal(50.0F, Shown(f, 0))
        ' From 2 / 3, two forward steps still end at 3 / 3, so the second step is ignored at the
        ' last set.
        f.xP.PerformClick()
        f.xP.PerformClick()
        Assert.Equal("3 / 3", f.xInfo.Text)
        Assert.Equal(60.0F, Shown(f, 0))
        ' Three backward steps from 3 / 3 reach 1 / 3 after two, and the third shows that stepping
        ' stops at the first set.
        For i = 1 To 3
            f.xL.PerformClick()
        Next
        Assert.Equal("1 / 3", f.xInfo.Text)
        Assert.Equal(40.0F, Shown(f, 0))
    End Sub

    <Fact>
    Public Sub AnAddedSetIsACopyShownLastThatStandsOnItsOwn()
        Dim f = Start()
        Dim path = OpenCars(f)
        f.Button2.PerformClick()
        Assert.Equal("3 / 3", f.xInfo.Text)
        Assert.Equal(10.0F, Shown(f, 0))
        ' Editing the added set must change only Data(2), while Data(0) keeps 12, so the copy
        ' shares no values with its source.
        Edit(f, 72, 1, "99")
        Dim car = Saved(path).Data(0)
        Assert.Equal(3, car.CountOfSubItems)
        Assert.Equal(10.0F, car.Data(2).Ves)
        Assert.Equal(99.0F, car.Data(2).Most(0).VesP)
        Assert.Equal(12.0F, car.Data(0).Most(0).VesP)
    End Sub

    <Fact>
    Public Sub DeletingASetAsksFirstAndKeepsTheLastOne()
        Dim f = Start()
        Dim path = OpenCars(f)
        f.ListBox1.SelectedIndex = 2
        f.xP.PerformClick()
        ' Answering No to the p12 question must leave the file with all three sets.
        Assert.Equal({MIR.p12}, Answer(Sub() f.Button1.PerformClick(), "No"))
        Assert.Equal(3, Saved(path).Data(2).CountOfSubItems)
        Answer(Sub() f.Button1.PerformClick(), "Yes")
        Assert.Equal("1 / 2", f.xInfo.Text)
        Dim car = Saved(path).Data(2)
        ' The set showing 50 is removed, and the view falls back to the first of the two sets
        ' left.
        Assert.Equal({40.0F, 60.0F}, car.Data.Select(Function(x) x.Ves))
        f.ListBox1.SelectedIndex = 1
        ' Car 1 has a single set, so deleting is refused with p13 instead of asking.
        Assert.Equal({MIR.p13}, Answer(Sub() f.Button1.PerformClick(), "OK"))
        Assert.Equal(1, Saved(path).Data(1).CountOfSubItems)
    End Sub

    <Fact>
    Public Sub APastedSetIsTheCopyAsItWasAndStandsOnItsOwn()
        Dim f = Start()
        Dim path = OpenCars(f)
        Assert.False(f.xPaste.Enabled)
        f.xCopy.PerformClick()
        ' The value changes after copying, so the pasted 12 shows that the copy keeps the values
        ' from when it was made.
        Edit(f, 72, 1, "55")
        f.ListBox1.SelectedIndex = 2
        f.xP.PerformClick()
        ' The paste replaces the set being shown, which is car 2's second one, as the saved
        ' Data(2).Data(1) confirms below.
        f.xPaste.PerformClick()
        Assert.Equal(10.0F, Shown(f, 0))
        Assert.Equal(12.0F, Shown(f, 72))
        Edit(f, 72, 1, "99")
        Dim d = Saved(path)
        Assert.Equal(10.0F, d.Data(2).Data(1).Ves)
        Assert.Equal(99.0F, d.Data(2).Data(1).Most(0).VesP)
        Assert.Equal(55.0F, d.Data(0).Data(0).Most(0).VesP)
    End Sub
End Class
