Imports rham
Imports Xunit

''' <summary>
''' Checks the car list of the main form: adding, deleting, searching and switching between system
''' and real names. Each test starts the program afresh in its own folder, opens a .bin written by
''' the kit, answers the program's dialogs from a queue and rereads the file to confirm each change
''' reached disk at once.
''' </summary>
Public Class CarTests
    <Fact>
    Public Sub ANewCarNeedsAFreeNameAndStandsOnItsOwn()
        Dim f = Start()
        Dim path = OpenCars(f)
        ' Two names are refused with the same repeated prompt: one with a space, and one of 33
        ' characters, one more than the 32 bytes a name takes in the file. Car_B, already taken,
        ' gets its own message, and Car_D is accepted.
        Dim said = Answer(Sub() f.ToolStripMenuItem4.PerformClick(), "OK|Car D", "OK|" & New String("x"c, 33), "OK|Car_B", "OK|Car_D")
        Dim again = MIR.p20 & vbLf & vbCr & MIR.p21
        Assert.Equal({MIR.p17, again, again, MIR.p19}, said)
        Assert.Equal(3, f.ListBox1.SelectedIndex)
        ' The new car gets one set whose value equals Car_A's first one, yet editing it to 777
        ' leaves Car_A's 10 untouched.
        Assert.Equal(10.0F, Shown(f, 0))
        Edit(f, 0, 1, "777")
        Dim d = Saved(path)
        Assert.Equal(4, d.CountOfItems)
        ' Names are stored zero-padded to 32 bytes.
        Assert.Equal("Car_D", d.Data(3).text1.TrimEnd(ChrW(0)))
        Assert.Equal(777.0F, d.Data(3).Data(0).Ves)
        Assert.Equal(10.0F, d.Data(0).Data(0).Ves)
        ' Cancel on the name prompt adds no car.
        Assert.Equal({MIR.p17}, Answer(Sub() f.ToolStripMenuItem4.PerformClick(), "Cancel"))
        Assert.Equal(4, Saved(path).CountOfItems)
    End Sub

    <Fact>
    Public Sub DeletingACarAsksFirstAndKeepsTheOnlyOne()
        Dim f = Start()
        Dim path = OpenCars(f)
        f.ListBox1.SelectedIndex = 1
        Assert.Equal({MIR.p15 & "Car_B?"}, Answer(Sub() f.ToolStripMenuItem2.PerformClick(), "Yes"))
        Assert.Equal({"Car_A", "Car_C"}, Saved(path).Data.Select(Function(c) c.text1.TrimEnd(ChrW(0))))
        Assert.Equal(0, f.ListBox1.SelectedIndex)
        ' With a single car left, deleting it is refused after one message and the file keeps the
        ' car.
        Dim one = MakeBin("one.bin", {("Car_A", {10.0F})})
        Open(f, one)
        Assert.Equal({MIR.p16}, Answer(Sub() f.ToolStripMenuItem2.PerformClick(), "OK"))
        Assert.Equal(1, Saved(one).CountOfItems)
    End Sub

    <Fact>
    Public Sub SearchIgnoresCaseAndGoesOnPastTheLastMatch()
        Dim f = Start()
        Open(f, MakeBin("cars.bin", {("Car_A", {10.0F}), ("Bus_B", {20.0F}), ("car_c", {30.0F})}))
        f.poisk.Text = "CAR"
        Dim found As New List(Of Integer)
        For i = 1 To 3
            f.Bpoisk.PerformClick()
            found.Add(f.ListBox1.SelectedIndex)
        Next
        ' The third click finds no match after index 2 and starts again from the top.
        Assert.Equal({0, 2, 0}, found)
        Assert.Equal(10.0F, Shown(f, 0))
    End Sub

    ''' <summary>A carcyclopedia.def of 200-byte records: system name, two fields, real name, rest.</summary>
    Private Function Cyclopedia(ParamArray names() As String) As Byte()
        ' Each pair of names makes one record: four 32-byte fields plus 72 zero bytes, 200 bytes
        ' in all.
        Dim b As New List(Of Byte)
        For i = 0 To names.Length - 1 Step 2
            For Each field In {names(i), "", "", names(i + 1)}
                Dim bytes = Text.Encoding.ASCII.GetBytes(field)
                ReDim Preserve bytes(31)
                b.AddRange(bytes)
            Next
            b.AddRange(New Byte(71) {})
        Next
        Return b.ToArray()
    End Function

    <Fact>
    Public Sub RealAndSystemNamesComeFromCarcyclopedia()
        ' CAR_A matches Car_A regardless of case, Car_B has no entry and Other matches no car.
        Dim f = Start(cyclopedia:=Cyclopedia("CAR_A", "Alpha", "Car_C", "Gamma", "Other", "Omega"))
        OpenCars(f)
        Assert.True(f.SysNameToolStripMenuItem.Enabled)
        f.RealNameToolStripMenuItem.PerformClick()
        Assert.Equal({"Alpha", "Gamma"}, {f.ListBox1.Items(0), f.ListBox1.Items(2)})
        f.SysNameToolStripMenuItem.PerformClick()
        Assert.Equal({"Car_A", "Car_B", "Car_C"}, f.ListBox1.Items.Cast(Of String))
        ' 407 bytes is two records with 7 left over, and with it both name menus stay disabled.
        f = Start(cyclopedia:=Cyclopedia("CAR_A", "Alpha", "Car_C", "Gamma").Take(407).ToArray())
        Assert.False(f.SysNameToolStripMenuItem.Enabled)
        Assert.False(f.RealNameToolStripMenuItem.Enabled)
    End Sub
End Class
