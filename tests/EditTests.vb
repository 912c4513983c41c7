Imports System.Drawing
Imports System.Windows.Forms
Imports rham
Imports Xunit

Public Class EditTests
    <Fact>
    Public Sub AnEditedValueIsSavedAtOnce()
        Dim f = Start()
        Dim path = OpenCars(f)
        f.xP.PerformClick()
        ' Surrounding spaces still convert, and only the edited field changes: the set's Ves keeps
        ' the 20 it was written with.
        Edit(f, 1, 1, " 7.5 ")
        Assert.Equal(7.5F, Saved(path).Data(0).Data(1).Speed)
        Assert.Equal(20.0F, Saved(path).Data(0).Data(1).Ves)
    End Sub

    <Fact>
    Public Sub AValueThatDoesNotConvertLocksTheOtherRowsUntilCorrected()
        Dim f = Start()
        Dim path = OpenCars(f)
        f.DG(1, 5).Value = "abc"
        ' Setting Value does not end an edit, so the handler is called by hand; the bad value
        ' brings one message, turns the cell red and locks the other rows.
        Assert.Equal({MIR.p01}, Answer(Sub() f.DG_CellEndEdit(f.DG, New DataGridViewCellEventArgs(1, 5)), "OK"))
        Assert.True(f.DG.Rows(4).ReadOnly)
        Assert.False(f.DG(1, 5).ReadOnly)
        Assert.Equal(Color.Red, f.DG(1, 5).Style.BackColor)
        f.DG(1, 5).Value = "6"
        Assert.Empty(Answer(Sub() f.DG_CellEndEdit(f.DG, New DataGridViewCellEventArgs(1, 5))))
        Assert.False(f.DG.Rows(4).ReadOnly)
        Assert.Equal(Color.WhiteSmoke, f.DG(1, 5).Style.BackColor)
        ' Row 5 is saved to the first set's RPMmin.
        Assert.Equal(6.0F, Saved(path).Data(0).Data(0).RPMmin)
    End Sub

    <Fact>
    Public Sub DescriptionsAreSavedAndShownAtTheNextOpen()
        Dim f = Start()
        Dim path = OpenCars(f)
        Edit(f, 3, 3, "Redline")
        Edit(f, 930, 3, "Обороты двигателя")
        ' Restarting in the same folder shows that descriptions, non-ASCII text included, outlast
        ' the program run, while rows never edited stay empty.
        f = Start(again:=True)
        Open(f, path)
        Assert.Equal("Redline", f.DG(3, 3).Value)
        Assert.Equal("Обороты двигателя", f.DG(3, 930).Value)
        Assert.Equal("", f.DG(3, 931).Value)
    End Sub
End Class
