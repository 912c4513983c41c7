''' <summary>
''' Manages a set of entries held in DD and their sub-items, driven by the current selections in
''' FF.ListBox1 and FF.nx. Adding or deleting an entry, or deleting a sub-item, writes the whole set
''' back through WriteFile. Each change resizes the array by hand and updates the matching count, so
''' counts and array bounds stay in step. Carindex reads a separate fixed-record file into Cdex and
''' two name arrays. ZAMENA_IMEN uses those arrays to swap list box labels, and ZAMENA_IMEN0 puts
''' the stored names back, so Carindex has to run before ZAMENA_IMEN.
''' </summary>
Friend Module RAZNOE
    ''' <summary>
    ''' True only while ZAMENA_IMEN or ZAMENA_IMEN0 is rewriting list box items, so other code can
    ''' test it during that window.
    ''' </summary>
    Public Bfix1 As Boolean
    ''' <summary>
    ''' One slot per record read by Carindex; the last slot is left unfilled.
    ''' </summary>
    Private Cdex() As CarData
    ''' <summary>
    ''' Parallel to Cdex: the text of s32a before its first Chr(0).
    ''' </summary>
    Public car_name_sys() As String
    ''' <summary>
    ''' Parallel to Cdex: the text of s32d before its first Chr(0).
    ''' </summary>
    Public car_name_vigre() As String

    ''' <summary>
    ''' Fixed-width fields read in order; 32*4 + 72 makes a 200-byte base record.
    ''' </summary>
    Public Structure CarData
        Public s32a As String
        Public s32b As String
        Public s32c As String
        Public s32d As String
        Public s7X As String
    End Structure
    ''' <summary>
    ''' Labels in nx are 1-based (1..CountOfSubItems) while SelectedIndex stays 0-based, hence the
    ''' +1 in xInfo, e.g. "1 / 3".
    ''' </summary>
    Sub LOAD_MENU_XARAKTER()
        ' Clears the selection before emptying the items and then selects the first one.
        FF.nx.SelectedIndex = -1
        FF.nx.Items.Clear()

        For i As Integer = 1 To DD.Data(FF.ListBox1.SelectedIndex).CountOfSubItems
            FF.nx.Items.Add(i)
        Next

        FF.nx.SelectedIndex = 0
        nxv = FF.nx.SelectedIndex
        FF.xInfo.Text = (FF.nx.SelectedIndex + 1) & " / " & DD.Data(FF.ListBox1.SelectedIndex).CountOfSubItems
    End Sub
    ''' <summary>
    ''' Shifts every later entry down one slot, then drops the last slot; e.g. with 5 entries,
    ''' deleting index 2 copies 3→2 and 4→3 and shrinks the array to 0..3.
    ''' </summary>
    Sub DEL_CAR()
        Dim v1 As Integer
        v1 = FF.ListBox1.SelectedIndex
        For i As Integer = FF.ListBox1.SelectedIndex To DD.CountOfItems - 2
            DD.Data(i) = DD.Data(i + 1)
        Next
        ReDim Preserve DD.Data(UBound(DD.Data) - 1)
        DD.CountOfItems = DD.CountOfItems - 1

        WriteFile(FF.OpFile.FileName, DD, True)
        ' The list is reloaded from the written file; the entry before the deleted one is then
        ' selected, and nothing is selected when index 0 was removed.
        fLOAD()
        If ((v1 - 1) >= 0) Then FF.ListBox1.SelectedIndex = v1 - 1
    End Sub

    ''' <summary>
    ''' Appends a KopXar copy of the selected sub-item at the end of the selected entry's array.
    ''' </summary>
    Sub NEW_XAR()
        ReDim Preserve DD.Data(FF.ListBox1.SelectedIndex).Data(UBound(DD.Data(FF.ListBox1.SelectedIndex).Data) + 1)
        DD.Data(FF.ListBox1.SelectedIndex).Data(UBound(DD.Data(FF.ListBox1.SelectedIndex).Data)) = KopXar(DD.Data(FF.ListBox1.SelectedIndex).Data(FF.nx.SelectedIndex))
        DD.Data(FF.ListBox1.SelectedIndex).CountOfSubItems = DD.Data(FF.ListBox1.SelectedIndex).CountOfSubItems + 1
        ' id follows the sub-item count, e.g. 3 sub-items give 4389*3+36 = 13203; DEL_XAR uses the
        ' same formula.
        DD.Data(FF.ListBox1.SelectedIndex).id = 4389 * DD.Data(FF.ListBox1.SelectedIndex).CountOfSubItems + 36
        SV()

        LOAD_MENU_XARAKTER()
        ' After the menu is rebuilt, the new last sub-item is selected instead of the first.
        FF.nx.SelectedIndex = DD.Data(FF.ListBox1.SelectedIndex).CountOfSubItems - 1
        nxv = FF.nx.SelectedIndex
        FF.xInfo.Text = (FF.nx.SelectedIndex + 1) & " / " & DD.Data(FF.ListBox1.SelectedIndex).CountOfSubItems
    End Sub

    Sub DEL_XAR()
        Dim v1 As Integer
        v1 = FF.nx.SelectedIndex

        ' The last sub-item only needs the array shrunk; any other sub-item first has the later
        ' ones shifted down over it.
        If FF.nx.SelectedIndex = DD.Data(FF.ListBox1.SelectedIndex).CountOfSubItems - 1 Then
            ReDim Preserve DD.Data(FF.ListBox1.SelectedIndex).Data(UBound(DD.Data(FF.ListBox1.SelectedIndex).Data) - 1)
        Else
            For i As Integer = FF.nx.SelectedIndex To DD.Data(FF.ListBox1.SelectedIndex).CountOfSubItems - 2
                DD.Data(FF.ListBox1.SelectedIndex).Data(i) = DD.Data(FF.ListBox1.SelectedIndex).Data(i + 1)
            Next
            ReDim Preserve DD.Data(FF.ListBox1.SelectedIndex).Data(UBound(DD.Data(FF.ListBox1.SelectedIndex).Data) - 1)
        End If

        DD.Data(FF.ListBox1.SelectedIndex).CountOfSubItems = DD.Data(FF.ListBox1.SelectedIndex).CountOfSubItems - 1
        DD.Data(FF.ListBox1.SelectedIndex).id = 4389 * DD.Data(FF.ListBox1.SelectedIndex).CountOfSubItems + 36
        WriteFile(FF.OpFile.FileName, DD, True)

        LOAD_MENU_XARAKTER()
        ' Selects the sub-item before the deleted one; when index 0 was deleted,
        ' LOAD_MENU_XARAKTER has already selected the first.
        If v1 > 0 Then FF.nx.SelectedIndex = v1 - 1
        FF.xInfo.Text = (FF.nx.SelectedIndex + 1) & " / " & DD.Data(FF.ListBox1.SelectedIndex).CountOfSubItems
    End Sub

    ''' <summary>
    ''' Puts the position of the first space in test, or 0 when there is none; callers read test,
    ''' not the return value.
    ''' </summary>
    Function avto_n(ByVal Dano As String, ByRef test As Byte) As Boolean
        test = InStr(Dano, " ")
    End Function
    Sub NEW_CAR()
        Dim FAIL As Boolean = False
        Dim Pr1, s1, s2 As String
        Dim int1 As Byte = 0
        Dim strarr() As String

        s2 = p17
        s1 = ""
        ' FAIL becomes True only when the loop reaches the last entry with no match; a duplicate
        ' keeps it False and switches the prompt to p19.
        While FAIL = False				 'Нужно найти свободный номер или отмена
            s1 = InputBox(s2, p18, "N_Avto")
            avto_n(s1, int1)
            ' A name is accepted only with no space and a length of 1 to 32, since it must fit the
            ' 32-character text1 field.
            If int1 = 0 And Len(s1) <= 32 And Len(s1) > 0 Then
                For i As Integer = 0 To DD.CountOfItems - 1	  'Сверяем номера на дубляж
                    strarr = Split(DD.Data(i).text1, Chr(0))
                    If strarr(0) = s1 Then
                        FAIL = False
                        s2 = p19
                        Exit For
                    End If
                    If i = DD.CountOfItems - 1 And strarr(0) <> s1 Then
                        FAIL = True                                    'Номер не задублирован
                    End If
                Next
            Else
                ' An empty reply, as from Cancel, leaves the loop without adding anything.
                If Len(s1) = 0 Then	   'Отмена ввода номера
                    Exit While
                Else
                    s2 = p20 & vbLf & vbCr & p21
                End If
            End If
        End While

        If FAIL = True And Len(s1) > 0 Then	   'Добавляем
            ReDim Preserve DD.Data(UBound(DD.Data) + 1)
            ' The new entry starts as a copy of the selected one; Array.ConvertAll then gives it a
            ' new sub-item array filled with KopXar copies.
            DD.Data(UBound(DD.Data)) = DD.Data(FF.ListBox1.SelectedIndex)
            DD.Data(UBound(DD.Data)).Data = Array.ConvertAll(Of XarData, XarData)(DD.Data(FF.ListBox1.SelectedIndex).Data, AddressOf KopXar)
            DD.CountOfItems = DD.CountOfItems + 1

            ' Pads the name with Chr(0) up to 32 characters, e.g. "A12" plus 29 nulls, matching
            ' the Split on Chr(0) used to read names back.
            Pr1 = New String(Chr(0), 32 - Len(s1))
            DD.Data(UBound(DD.Data)).text1 = s1 & Pr1
            WriteFile(FF.OpFile.FileName, DD, True)
            FF.ListBox1.Items.Add(s1)
            FF.ListBox1.SelectedIndex = DD.CountOfItems - 1
        End If
    End Sub

    Function Carindex(ByVal Path As String) As Boolean
        If System.IO.File.Exists(Path) = True Then
            Dim SFILE As New System.IO.FileInfo(Path)
            Dim Tr1() As String
            Dim Gh As Byte
            Using Fstr As System.IO.FileStream = New System.IO.FileStream(Path, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                Dim Rstr As System.IO.BinaryReader = New System.IO.BinaryReader(Fstr)
                ReDim Cdex(1)
                For i As Byte = 0 To 1
                    Cdex(i).s32a = System.Text.Encoding.Default.GetString(Rstr.ReadBytes(32))
                    Cdex(i).s32b = System.Text.Encoding.Default.GetString(Rstr.ReadBytes(32))
                    Cdex(i).s32c = System.Text.Encoding.Default.GetString(Rstr.ReadBytes(32))
                    Cdex(i).s32d = System.Text.Encoding.Default.GetString(Rstr.ReadBytes(32))
                    Cdex(i).s7X = System.Text.Encoding.Default.GetString(Rstr.ReadBytes(72))
                Next

                ' Reads the four bytes at offset 200; if all are Chr(0), records are taken as 204
                ' bytes (Gh = 4) rather than 200.
                If Mid(Cdex(1).s32a, 1, 4) = (Chr(0) & Chr(0) & Chr(0) & Chr(0)) Then
                    Gh = 4
                Else
                    Gh = 0
                End If
                Fstr.Close()
            End Using

            Using Fstr As System.IO.FileStream = New System.IO.FileStream(Path, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                Dim Rstr As System.IO.BinaryReader = New System.IO.BinaryReader(Fstr)
                ' Record count is the file length divided by the record size; e.g. 2040 bytes with
                ' Gh = 4 gives 10, so slots 0..10 exist and 0..9 are filled.
                ReDim Cdex(Fix(SFILE.Length / (200 + Gh)))	   'Вычисляем количество элементов в файле за вычетом элемента регистрации.
                ReDim car_name_vigre(Fix(SFILE.Length / (200 + Gh)))
                ReDim car_name_sys(Fix(SFILE.Length / (200 + Gh)))
                For i As Byte = 0 To UBound(Cdex) - 1   'Заполняем элементы из файла
                    Cdex(i).s32a = System.Text.Encoding.Default.GetString(Rstr.ReadBytes(32))
                    Cdex(i).s32b = System.Text.Encoding.Default.GetString(Rstr.ReadBytes(32))
                    Cdex(i).s32c = System.Text.Encoding.Default.GetString(Rstr.ReadBytes(32))
                    Cdex(i).s32d = System.Text.Encoding.Default.GetString(Rstr.ReadBytes(32))
                    ' The last field absorbs the Gh extra bytes so that each read stays aligned to
                    ' the record size.
                    Cdex(i).s7X = System.Text.Encoding.Default.GetString(Rstr.ReadBytes(72 + Gh))
                    Tr1 = Split(Cdex(i).s32d, Chr(0))               'Название из файла
                    car_name_vigre(i) = Tr1(0)
                    Tr1 = Split(Cdex(i).s32a, Chr(0))               'Системное имя
                    car_name_sys(i) = Tr1(0)
                Next
                Fstr.Close()
            End Using
        End If
    End Function

    Sub ZAMENA_IMEN()
        Bfix1 = True
        Dim Tr1() As String
        For i1 As Integer = 0 To UBound(Cdex) - 1
            For i2 As Integer = 0 To DD.CountOfItems - 1
                Tr1 = Split(DD.Data(i2).text1, Chr(0))
                ' Matching is case-insensitive; each list item whose stored name equals a system
                ' name gets the matching name from car_name_vigre.
                If StrComp(car_name_sys(i1), Tr1(0), vbTextCompare) = 0 Then
                    FF.ListBox1.Items.Item(i2) = (car_name_vigre(i1))
                End If
            Next
        Next
        Bfix1 = False
    End Sub
    Sub ZAMENA_IMEN0()
        Bfix1 = True
        Dim Tr1() As String
        For i2 As Integer = 0 To DD.CountOfItems - 1
            Tr1 = Split(DD.Data(i2).text1, Chr(0))
            FF.ListBox1.Items.Item(i2) = (Tr1(0))
        Next
        Bfix1 = False
    End Sub
End Module
