''' <summary>
''' Loads a data file into the list and grid, attaches per-row descriptions kept in opis.ops, and
''' saves both back. fLOAD clears the controls, reads the chosen file into DD, and lets XCDF fill
''' ListBox1 and 932 numbered grid rows before OPIS fills the description column. It then selects
''' the first list item and calls SV, which stores the descriptions and rewrites the file. test
''' opens the same file in binary mode on its own and warns when a block size does not fit 36 plus a
''' multiple of 4389.
''' </summary>
Module OSNOVA
    Private aro As String()
    Public kt As Integer
    Private KolMash As Integer
    Private DODO() As Integer
    Private SumDodo As Long


    Sub XCDF()
        kt = 932
        For p As Integer = 0 To (DD.CountOfItems - 1)
            FF.ListBox1.Items.Add(DD.Data(p).text1)
        Next
        FF.DG.Rows.Add(kt)
        For s As Integer = 0 To (kt - 1)
            FF.DG.Rows(s).Cells(0).Value = s + 1
        Next


        OPIS()
    End Sub

    Public Sub OPIS()
        ReadOpis("opis.ops")

        If Len(OpD) > 0 Then
            ' Descriptions are one string cut by the four-character separator ChrW(2) to ChrW(5),
            ' and row r takes piece r, so the piece order must match the grid row order.
            aro = Split(OpD, ChrW(2) & ChrW(3) & ChrW(4) & ChrW(5))
            For r As Integer = 0 To FF.DG.Rows.Count - 1
                FF.DG.Rows(r).Cells(3).Value = aro(r)
            Next
        End If
    End Sub


    Public Sub sOPIS()
        OpD = ""
        For z As Integer = 0 To FF.DG.Rows.Count - 1
            ' The separator follows every row, the last included, so with 932 rows a later Split
            ' gives 933 pieces, the last empty.
            OpD = OpD & FF.DG.Rows(z).Cells(3).Value & ChrW(2) & ChrW(3) & ChrW(4) & ChrW(5)
        Next

        SaveOpis("opis.ops", True)

    End Sub


    Sub fLOAD()
        FF.ListBox1.Items.Clear()
        FF.DG.Rows.Clear()


        ReadFile(FF.OpFile.FileName, DD)


        XCDF()

        ' ListBox1 must hold at least one item here, or setting SelectedIndex to 0 throws.
        FF.ListBox1.SelectedIndex = 0
        SV()

    End Sub

    Public Sub SV()
        sOPIS()
        t2d()
        WriteFile(FF.OpFile.FileName, DD, True)
    End Sub

    Sub test()
        FileOpen(9, FF.OpFile.FileName, OpenMode.Binary, OpenAccess.Read, OpenShare.Shared)
        Try
            ' FileGet positions are 1-based bytes. The count is read at byte 5, the first block
            ' size at 9, and each later size at 13 plus the running total.
            FileGet(9, KolMash, 5)



            ReDim DODO(KolMash)
            For s As Integer = 0 To (KolMash - 1)
                If s > 0 Then
                    FileGet(9, DODO(s), 13 + SumDodo)
                    SumDodo = SumDodo + 4 + DODO(s)
                Else
                    FileGet(9, DODO(0), 9)
                    SumDodo = DODO(0)
                End If
            Next

            For s As Integer = 0 To (KolMash - 1)
                ' The check compares true division with integer division. A block of 4425 bytes
                ' gives 4389/4389 = 1 on both sides and passes, while 4426 gives a fraction and
                ' shows the warning once.
                If (CLng(DODO(s) - 36)) / 4389 <> (CLng(DODO(s) - 36)) \ 4389 Then

                    MsgBox("Файл имеет нестандартную структуру.правильная работа в игре не гарантируется.Совет - заменить файл.", MsgBoxStyle.Exclamation, "Ошибка")
                    Exit For
                End If
            Next
        Finally
            FileClose(9)
        End Try

    End Sub

End Module
