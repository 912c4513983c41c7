Imports System.Windows.Forms
Imports rham
Imports Xunit

Public Class KeysTests
    <Fact>
    Public Sub CtrlOOpensAFileAndCtrlIShowsHelp()
        Dim f = Start()
        Dim path = MakeBin("cars.bin", {("Car_A", {10.0F}), ("Car_B", {30.0F})})
        ' Ctrl+O brings up only the file dialog and loads both cars.
        Assert.Empty(Answer(Sub() Press(f.ListBox1, Keys.Control Or Keys.O), "Open|" & path))
        Assert.Equal(2, f.ListBox1.Items.Count)
        Press(f.ListBox1, Keys.Control Or Keys.I)
        Assert.True(Global.rham.My.MyProject.Forms.AboutBox.Visible)
    End Sub

    ''' <summary>Hands a key, as pressed in control c, to the key handling of c and its form.</summary>
    Private Sub Press(c As Control, key As Keys)
        ' &H100 is the Windows key-down message; only the key code goes into wParam, while the
        ' modifiers travel in the key passed alongside.
        Dim m = Message.Create(c.Handle, &H100, New IntPtr(key And Keys.KeyCode), IntPtr.Zero)
        ' ProcessCmdKey is protected, so reflection calls it.
        GetType(Control).GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {m, key})
        Application.DoEvents()
    End Sub
End Class
