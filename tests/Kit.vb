Imports System.Windows.Forms
Imports rham
Imports Xunit

' The tests share the program's default forms and modules, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program in a working folder of its own, writes the .bin it opens, and answers the
''' dialogs the program shows.
''' </summary>
Friend Module Kit
    Public Dir As String

    ''' <summary>
    ''' Starts the program anew, as its users do, in an empty working folder (or again in the last
    ''' one) that holds lang.txt and carcyclopedia.def when they are given.
    ''' </summary>
    Public Function Start(Optional lang As String = Nothing, Optional cyclopedia As Byte() = Nothing, Optional again As Boolean = False) As FF
        If Not again Then Dir = IO.Path.Combine(IO.Path.GetTempPath(), "rham-tests", Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Dir)
        Environment.CurrentDirectory = Dir
        If lang IsNot Nothing Then IO.File.WriteAllText("lang.txt", lang)
        If cyclopedia IsNot Nothing Then IO.File.WriteAllBytes("carcyclopedia.def", cyclopedia)
        Global.rham.My.MyProject.Forms.FF = Nothing
        Dim f = Global.rham.My.MyProject.Forms.FF
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Writes a .bin in the working folder: each car has a name and the Ves of each of its sets;
    ''' a set's Speed is its Ves + 1 and its first Most value (row 73) its Ves + 2. Each set block
    ''' takes block bytes.
    ''' </summary>
    Public Function MakeBin(name As String, cars As (Name As String, Ves As Single())(), Optional block As Integer = 4385) As String
        Dim path = IO.Path.Combine(Dir, name)
        Using w As New IO.BinaryWriter(IO.File.Create(path))
            w.Write(1)
            w.Write(cars.Length)
            For Each car In cars
                w.Write((block + 4) * car.Ves.Length + 36)
                Dim carName = System.Text.Encoding.ASCII.GetBytes(car.Name)
                ReDim Preserve carName(31)
                w.Write(carName)
                w.Write(car.Ves.Length)
                For Each ves In car.Ves
                    Dim b(block - 1) As Byte
                    BitConverter.GetBytes(ves).CopyTo(b, 0)
                    BitConverter.GetBytes(ves + 1).CopyTo(b, 4)
                    BitConverter.GetBytes(ves + 2).CopyTo(b, 288)
                    w.Write(block)
                    w.Write(b)
                Next
            Next
        End Using
        Return path
    End Function

    ''' <summary>
    ''' Opens a .bin through the Open menu, typing its path into the file dialog; the dialogs that
    ''' follow get the answers given.
    ''' </summary>
    Public Function Open(f As FF, path As String, ParamArray answers() As String) As List(Of String)
        Return Answer(Sub() f.OpToolStripMenuItem.PerformClick(), answers.Prepend("Open|" & path).ToArray())
    End Function

    ''' <summary>
    ''' Runs act and answers each dialog it shows with the next answer, "Button" or "Button|reply":
    ''' the reply is typed into the dialog's text field, then the button is clicked. Returns what
    ''' each message or input box said; one that finds no answer left is closed and said as "unexpected".
    ''' </summary>
    Public Function Answer(act As Action, ParamArray answers() As String) As List(Of String)
        Dim said As New List(Of String)
        Dim left As New Queue(Of String)(answers)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick,
            Sub()
                For Each d In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                    Dim text = d.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Dim labels = d.Controls.OfType(Of Label).ToList()
                    If text IsNot Nothing Then said.Add(CStr(text.GetValue(d)))
                    If labels.Count = 1 Then said.Add(labels(0).Text)
                    If left.Count = 0 Then
                        said.Add("unexpected")
                        d.Close()
                        Continue For
                    End If
                    Dim a = left.Dequeue().Split("|"c)
                    If a.Length > 1 Then
                        For Each box In d.Controls.OfType(Of Control).Where(Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).Text = ""))
                            box.Text = a(1)
                        Next
                    End If
                    d.Controls.OfType(Of Button).First(Function(b) b.Text = a(0)).PerformClick()
                Next
            End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
        Return said
    End Function

    ''' <summary>Opens the .bin the tests share: Car_A with two sets, Car_B with one, Car_C with three.</summary>
    Public Function OpenCars(f As FF) As String
        Dim path = MakeBin("cars.bin", {("Car_A", {10.0F, 20.0F}), ("Car_B", {30.0F}), ("Car_C", {40.0F, 50.0F, 60.0F})})
        Open(f, path)
        Return path
    End Function

    ''' <summary>Types text into a cell of the grid, as the user does, and ends the edit.</summary>
    Public Sub Edit(f As FF, row As Integer, column As Integer, text As String)
        f.DG.CurrentCell = f.DG(column, row)
        f.DG.BeginEdit(True)
        f.DG.EditingControl.Text = text
        f.DG.EndEdit()
    End Sub

    ''' <summary>A value shown in the grid's value column.</summary>
    Public Function Shown(f As FF, row As Integer) As Single
        Return CSng(f.DG.Rows(row).Cells(1).Value)
    End Function

    ''' <summary>The .bin at path as the program reads it.</summary>
    Public Function Saved(path As String) As M1.FileData
        Dim d As New M1.FileData
        M1.ReadFile(path, d)
        Return d
    End Function
End Module
