Imports rham
Imports Xunit

Public Class RcarTests
    <Fact>
    Public Sub AnExportedSetImportsIntoAnotherCarWithItsNames()
        Dim f = Start()
        Dim path = OpenCars(f)
        ' Rows 470 and 471 of the shown set get text values, which the checks below expect back in
        ' Steklo1 and Steklo2 of the target car.
        Edit(f, 470, 1, "glass_a")
        Edit(f, 471, 1, "glass_b")
        Dim rcar = IO.Path.Combine(Dir, "set.rcar")
        Assert.Empty(Answer(Sub() f.xSave.PerformClick(), "Save|" & rcar))
        ' Switching to the second car before loading makes the import target a different car from
        ' the one exported.
        f.ListBox1.SelectedIndex = 1
        Assert.Empty(Answer(Sub() f.xLoad.PerformClick(), "Open|" & rcar))
        Assert.Equal("glass_a", f.DG(1, 470).Value)
        ' Saved reads the written file back, and the second car's first set now holds the first
        ' car's numbers 10, 11 and 12.
        Dim car = Saved(path).Data(1).Data(0)
        Assert.Equal({10.0F, 11.0F, 12.0F}, {car.Ves, car.Speed, car.Most(0).VesP})
        Assert.Equal({"glass_a", "glass_b"}, {car.Steklo1, car.Steklo2})
    End Sub

    <Fact>
    Public Sub AnEmptyOrForeignFileIsRefused()
        Dim f = Start()
        Dim path = OpenCars(f)
        Dim before = IO.File.ReadAllBytes(path)
        Dim empty = IO.Path.Combine(Dir, "empty.rcar")
        Dim foreign = IO.Path.Combine(Dir, "foreign.rcar")
        IO.File.WriteAllBytes(empty, {})
        ' New Byte(4404) gives 4405 zero bytes, a file that is not empty but still not an exported
        ' set.
        IO.File.WriteAllBytes(foreign, New Byte(4404) {})
        For Each rcar In {empty, foreign}
            Assert.Equal({MIR.p30 & rcar & MIR.p31}, Answer(Sub() f.xLoad.PerformClick(), "Open|" & rcar, "OK"))
        Next
        ' After both refusals, the view and the file on disk must both be unchanged.
        Assert.Equal(10.0F, Shown(f, 0))
        Assert.Equal(before, IO.File.ReadAllBytes(path))
    End Sub
End Class
