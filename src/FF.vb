''' <summary>
''' Main editor window. On load it reads the decimal separator and lang.txt, then runs MIR.Perevod
''' to fill the tooltip texts, and keeps the editing controls disabled until a .bin file passes the
''' ISPRAV read/write check and OK_OPEN loads it. ListBox1 picks an item of M1.DD and nx picks one
''' of its sub-items; changing either reloads the grid through LOAD_SAVE.GRUZ. Grid edits are
''' written back through OSNOVA.SV or OSNOVA.sOPIS. Berr, pam and iB are form-level state for the
''' grid error lock and the list search.
''' </summary>
Public Class FF
    ''' <summary>
    ''' drob is the current culture's decimal separator and Ndrob is the other of "." and ","; for
    ''' any other separator Ndrob is left unset.
    ''' </summary>
    Public drob, Ndrob As String
    ''' <summary>
    ''' True while the grid is locked after a failed save in DG_CellEndEdit.
    ''' </summary>
    Private Berr As Boolean
    ''' <summary>
    ''' Row of the last edited cell, so the lock can mark that row and later restore it.
    ''' </summary>
    Private pam As Int32
    Private iB As Int32 = 0

    Private Sub FF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        drob = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        If drob = "." Then Ndrob = ","
        If drob = "," Then Ndrob = "."

        ' The whole file is decoded with the default encoding, then trimmed and lowercased.
        ' "ru"/"rus" and "en"/"eng" are accepted; any other text, or no file, falls back to "ru".
        If System.IO.File.Exists("lang.txt") = True Then
            Dim fInfo3 As System.IO.FileInfo = New System.IO.FileInfo("lang.txt")
            Using fs3 As System.IO.FileStream = New System.IO.FileStream("lang.txt", IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                Dim br3 As IO.BinaryReader = New System.IO.BinaryReader(fs3)
                Dim var As String = System.Text.Encoding.Default.GetString(br3.ReadBytes(fInfo3.Length))
                fs3.Close()
                If (LCase(Trim(var)) = "ru") Or (LCase(Trim(var)) = "rus") Then
                    MIR.YAZ = "ru"
                ElseIf (LCase(Trim(var)) = "en") Or (LCase(Trim(var)) = "eng") Then
                    MIR.YAZ = "en"
                Else
                    MIR.YAZ = "ru"
                End If
            End Using
        Else
            MIR.YAZ = "ru"
        End If
        ' Must run after MIR.YAZ is set, because the tooltips below use the MIR.p texts.
        MIR.Perevod()

        tooltip.SetToolTip(xInfo, MIR.p33)
        tooltip.SetToolTip(xP, MIR.p35)
        tooltip.SetToolTip(xL, MIR.p34)
        tooltip.SetToolTip(Button2, MIR.p36)
        tooltip.SetToolTip(Button1, MIR.p37)
        tooltip.SetToolTip(xCopy, MIR.p38)
        tooltip.SetToolTip(xPaste, MIR.p39)
        tooltip.SetToolTip(xLoad, MIR.p40)
        tooltip.SetToolTip(xSave, MIR.p41)
        tooltip.SetToolTip(Bpoisk, MIR.p42)

        ' OK_OPEN enables these controls after a file opens, except xPaste, which waits for a
        ' copy, and xInfo.
        yyy.Enabled = False
        Button1.Enabled = False
        Button2.Enabled = False
        xCopy.Enabled = False
        xPaste.Enabled = False
        xP.Enabled = False
        xL.Enabled = False
        xInfo.Enabled = False
        xSave.Enabled = False
        xLoad.Enabled = False
        Me.Text = MIR.Vers
        If System.IO.File.Exists("carcyclopedia.def") = True Then
            Dim fInfo As System.IO.FileInfo = New System.IO.FileInfo("carcyclopedia.def")
            ' The index is built only from a file of at least 408 bytes, and only then are the two
            ' name-switch menu items enabled here.
            If fInfo.Length >= 408 Then
                RAZNOE.Carindex("carcyclopedia.def")
                SysNameToolStripMenuItem.Enabled = True
                RealNameToolStripMenuItem.Enabled = True
            End If
        End If


    End Sub

    Private Sub FF_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Fixed offsets keep the panels in step with the form; for example, at width 1000, tableGB
        ' is 753, DG is 743 and column 3 gets 558, because 185 pixels are left to the other
        ' columns.
        tableGB.Width = Me.Width - 247
        DG.Width = tableGB.Width - 10
        DG.Columns(3).Width = DG.Width - 185
        tableGB.Height = Me.Height - 80
        DG.Height = tableGB.Height - 15
        listGB.Height = Me.Height - 167
        ListBox1.Height = listGB.Height - 45
        panelGB.Width = Me.Width


    End Sub

    Public Sub DG_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellEndEdit
        pam = e.RowIndex
        ' Errors from SV set Err instead of throwing, and the branches below read Err.Number to
        ' decide whether to lock the grid.
        On Error Resume Next
        ' The description column goes to sOPIS without trimming or lock handling.
        If e.ColumnIndex = 3 Then
            OSNOVA.sOPIS()
        Else
            DG(e.ColumnIndex, e.RowIndex).Value = Trim(DG(e.ColumnIndex, e.RowIndex).Value)
            OSNOVA.SV() 'сохраняем параметр


            ' On the first failure, rows 0 to 931 become read-only with column 1 gray, and only
            ' the failing cell stays editable and turns red. The user must correct it before
            ' editing anything else.
            If (Err.Number > 0) And (Berr = False) Then 'у нас обнаружена ошибка первый раз
                Berr = True
                For i = 0 To 931
                    DG.Rows(i).ReadOnly = True
                    DG.Item(1, i).Style.BackColor = Color.Gray
                Next i
                DG.Item(1, pam).ReadOnly = False


                DG.Item(1, pam).Style.BackColor = Color.Red

                MsgBox(MIR.p01, MsgBoxStyle.Exclamation)
            ElseIf (Err.Number > 0) And (Berr = True) Then
                MsgBox(MIR.p01, MsgBoxStyle.Exclamation)
            ElseIf (Err.Number = 0) And (Berr = True) Then
                Berr = False
                For i = 0 To 931
                    DG.Rows(i).ReadOnly = False
                    DG.Item(1, i).Style.BackColor = Color.WhiteSmoke
                Next i
                DG.Item(1, pam).Style.BackColor = Color.WhiteSmoke
            End If


        End If

    End Sub
    Private Sub FaqToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FaqToolStripMenuItem.Click
        AboutBox.Show()
    End Sub

    Private Sub OpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpToolStripMenuItem.Click
        ' Clearing the name first means a cancelled dialog leaves "" and nothing opens.
        OpFile.FileName = ""
        OpFile.Filter = "*.bin|*.bin"
        OpFile.ShowDialog()
        If OpFile.FileName <> "" Then
            'проверка
            Dim ISP1, ISP2 As Boolean
            ' WriteFileIsp runs only if ReadFileIsp set ISP1. ISP2 stays False otherwise, so the
            ' file opens only when both steps succeed.
            ISPRAV.ReadFileIsp(OpFile.FileName, ISPRAV.ISP, ISP1)
            If ISP1 = True Then
                ISPRAV.WriteFileIsp(OpFile.FileName, ISPRAV.ISP, True, ISP2)
            End If


            If ISP2 = True Then
                OK_OPEN()
            Else
                MsgBox("File structure error.")
            End If

        End If
    End Sub
    Private Sub OK_OPEN()
        ' Data is loaded before the controls become usable; info then shows the opened path.
        OSNOVA.fLOAD()
        yyy.Enabled = True
        Button1.Enabled = True
        Button2.Enabled = True
        xCopy.Enabled = True
        xP.Enabled = True
        xL.Enabled = True
        xSave.Enabled = True
        xLoad.Enabled = True
        info.Text = OpFile.FileName
        GfToolStripMenuItem.Enabled = True
    End Sub

    Private Sub nx_SelectedItemChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nx.SelectedItemChanged
        ' A negative index means nothing is selected and is ignored. Otherwise nxv must be set
        ' before GRUZ so the chosen sub-item is shown.
        If nx.SelectedIndex < 0 Then Exit Sub
        LOAD_SAVE.nxv = nx.SelectedIndex
        LOAD_SAVE.GRUZ()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        RAZNOE.NEW_XAR()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A sub-item is deleted only when the item has more than one, so at least one always
        ' remains; with a count of 1 the p13 warning shows instead.
        If M1.DD.Data(ListBox1.SelectedIndex).CountOfSubItems > 1 Then
            Dim otb As Int32 = MsgBox(MIR.p12, MsgBoxStyle.YesNo, "?")
            If otb = MsgBoxResult.Yes Then
                RAZNOE.DEL_XAR()
            End If
        Else
            MsgBox(MIR.p13, MsgBoxStyle.Exclamation)
        End If
     
    End Sub

    Private Sub xL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xL.Click
        ' Steps back but stops at index 0. Changing nx.SelectedIndex raises
        ' nx_SelectedItemChanged, which reloads the grid. xInfo is 1-based: index 2 of 5 shows "3
        ' / 5".
        If nx.SelectedIndex > 0 Then nx.SelectedIndex = nx.SelectedIndex - 1
        xInfo.Text = nx.SelectedIndex + 1 & " / " & M1.DD.Data(ListBox1.SelectedIndex).CountOfSubItems

    End Sub
    Private Sub xP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xP.Click
        ' Stops at the last sub-item, index CountOfSubItems - 1.
        If nx.SelectedIndex < M1.DD.Data(ListBox1.SelectedIndex).CountOfSubItems - 1 Then nx.SelectedIndex = nx.SelectedIndex + 1
        xInfo.Text = nx.SelectedIndex + 1 & " / " & M1.DD.Data(ListBox1.SelectedIndex).CountOfSubItems

    End Sub

    Private Sub xload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xLoad.Click
        OpXar.Filter = "*.rcar*|*.rcar"
        OpXar.ShowDialog()
        If OpXar.FileName <> "" Then
            XAR_IMPORT_EXPORT.XAR_ZAGR()
            ' The name is cleared after import, so a later cancelled dialog leaves it empty and
            ' nothing is imported.
            OpXar.FileName = ""
        End If
    End Sub

    Private Sub xsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xSave.Click
        SaveXar.Title = MIR.p14
        SaveXar.Filter = "*.rcar*|*.rcar"
        SaveXar.ShowDialog()
        If SaveXar.FileName <> "" Then
            ' ReadFileXar is called on the chosen path to fill XAR before XAR_SAVE runs.
            XAR_IMPORT_EXPORT.ReadFileXar(SaveXar.FileName, XAR_IMPORT_EXPORT.XAR)
            XAR_IMPORT_EXPORT.XAR_SAVE()
            SaveXar.FileName = ""
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click

        ' A car is deleted only when more than one exists. The prompt shows text1 up to its first
        ' null character.
        If M1.DD.CountOfItems > 1 Then
            Dim gav() As String
            gav = Split(M1.DD.Data(ListBox1.SelectedIndex).text1, ControlChars.NullChar)
            Dim otb As Int32 = MsgBox(MIR.p15 & gav(0) & "?", MsgBoxStyle.YesNo, "")
            If otb = MsgBoxResult.Yes Then
                RAZNOE.DEL_CAR()
            End If
        Else
            MsgBox(MIR.p16, MsgBoxStyle.Exclamation)
        End If
     
    End Sub

    Private Sub ToolStripMenuItem4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        RAZNOE.NEW_CAR()
    End Sub

    Private Sub xCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xCopy.Click

        ' The copy is kept in cpXar, and only now does paste become available.
        M1.cpXar = M1.KopXar(M1.DD.Data(ListBox1.SelectedIndex).Data(nx.SelectedIndex))
        xPaste.Enabled = True
    End Sub

    Private Sub xPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xPaste.Click

        ' The buffer goes through KopXar again before it replaces the current sub-item; GRUZ then
        ' redisplays it and SV saves it.
        M1.DD.Data(ListBox1.SelectedIndex).Data(nx.SelectedIndex) = M1.KopXar(M1.cpXar)
        LOAD_SAVE.GRUZ()
        OSNOVA.SV()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' While RAZNOE.Bfix1 is True, selection changes do not reload the sub-item menu or the
        ' grid.
        If RAZNOE.Bfix1 = False Then
            RAZNOE.LOAD_MENU_XARAKTER()
            LOAD_SAVE.GRUZ()
        End If
    End Sub

    Private Sub SysNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SysNameToolStripMenuItem.Click
        RAZNOE.ZAMENA_IMEN0()
    End Sub

    Private Sub RealNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RealNameToolStripMenuItem.Click
        RAZNOE.ZAMENA_IMEN()
    End Sub

    Private Sub Bpoisk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bpoisk.Click

        ' The search needs at least one item and non-empty text. Example: iB = 1 with matches at 1
        ' and 3, so the click resumes at 2, selects 3 and sets iB to 3.
        If (ListBox1.Items.Count > 0) And (Len(poisk.Text) > 0) Then
            Dim lol, lol1 As Int32
            ' iB holds the index of the last match; each click resumes one item past it. A scan
            ' that reaches the last item without a match, a last match on the last item, or a
            ' new search text (iB = -1) sets iB to 0, so the second loop scans from the top.
            ' Matching ignores case.
            If (iB >= 0) And (iB <> ListBox1.Items.Count - 1) Then
                iB = iB + 1
                For lol = iB To ListBox1.Items.Count - 1
                    If InStr(ListBox1.Items(lol), poisk.Text, CompareMethod.Text) > 0 Then
                        ListBox1.SelectedIndex = lol
                        iB = lol
                        Exit Sub
                    Else
                        If lol = ListBox1.Items.Count - 1 Then iB = 0
                    End If
                Next
            Else
                iB = 0
            End If

            ' The scan from the top includes index 0, so a single match is selected again on each
            ' click.
            If iB = 0 Then
                For lol1 = iB To ListBox1.Items.Count - 1
                    If InStr(ListBox1.Items(lol1), poisk.Text, CompareMethod.Text) > 0 Then
                        ListBox1.SelectedIndex = lol1
                        iB = lol1
                        Exit Sub
                    End If
                Next

            End If
        End If
    End Sub

    Private Sub poisk_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles poisk.TextChanged
        ' Marks the search as new, so the next click starts from the top.
        iB = -1
    End Sub
    Private Sub DG_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellContentClick

    End Sub

End Class
