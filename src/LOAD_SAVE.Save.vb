Partial Module LOAD_SAVE
    ''' <summary>
    ''' Copies column 1 of every row of FF.DG into DD.Data(FF.ListBox1.SelectedIndex).Data(nxv),
    ''' matching each field to a fixed row index. The grid must therefore hold at least 932 rows (0
    ''' to 931), in exactly this order. A missing row makes Rows(n) throw
    ''' ArgumentOutOfRangeException. Inserting or removing a row anywhere shifts every later
    ''' mapping, including the loop bases 72, 746 and 846 and all the literal indexes after them.
    ''' </summary>
    Public Sub t2d()
        ' Each Value is an Object converted implicitly to the field's declared type on assignment.
        ' A cell whose Value is Nothing gives that type's default, such as 0 for a number. The
        ' trailing '+N' on each line is the grid row index itself. This first scalar block covers
        ' rows 0 to 71, which is 72 rows.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Ves = FF.DG.Rows(0).Cells(1).Value '+0
        ' Speed is read from row 1, right below Ves at row 0. The whole path
        ' DD.Data(FF.ListBox1.SelectedIndex).Data(nxv) is looked up again on every line. Nothing
        ' in this sub assigns FF.ListBox1.SelectedIndex or nxv, so the caller must select a list
        ' item and set nxv before calling. With no item selected, SelectedIndex is -1, and that
        ' value is passed unchanged as the index into DD.Data.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Speed = FF.DG.Rows(1).Cells(1).Value '+1
        ' Cells(1) is the second grid column. Column 0 is never read here, so nothing in it
        ' reaches the stored entry. The grid therefore needs at least two columns as well as the
        ' 932 rows, or the cell lookup throws ArgumentOutOfRangeException on the first row read.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).GearSpeedFactor = FF.DG.Rows(2).Cells(1).Value '+2
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).RedZoneOborot = FF.DG.Rows(3).Cells(1).Value '+3
        ' Value is the cell's stored object, not its displayed text. A cell that the user is still
        ' editing has not yet committed the typed text to Value. Unless that edit ends before t2d
        ' runs, the field receives the value the cell held before the edit began.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).RPMmax = FF.DG.Rows(4).Cells(1).Value '+4
        ' Values are copied as they stand, with no range check and no check between fields. If the
        ' grid holds an RPMmin above the RPMmax at row 4, both are stored exactly as entered.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).RPMmin = FF.DG.Rows(5).Cells(1).Value '+5
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Power_idling_RPM_max = FF.DG.Rows(6).Cells(1).Value '+6
        ' Each line is a separate assignment, so a conversion failure stops the sub at that line.
        ' Fields above it keep their new values and all later fields keep their old ones, which
        ' leaves the entry partly updated. For example, text in row 7 that cannot be converted to
        ' this field's type leaves rows 0 to 6 copied and rows 7 to 931 not copied.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Power_redline_RPM_min = FF.DG.Rows(7).Cells(1).Value '+7
        ' The number in a field name is not its row. P10 sits at row 8, and from here on Pn is at
        ' row n - 2 up to P73 at row 71.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P10 = FF.DG.Rows(8).Cells(1).Value '+8
        ' P11 is at row 9 by the n - 2 rule. The '+N' tags are only comments, so a tag that
        ' disagreed with the number inside Rows(...) would change nothing. The literal alone picks
        ' the row.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P11 = FF.DG.Rows(9).Cells(1).Value '+9
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P12 = FF.DG.Rows(10).Cells(1).Value '+10
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P13 = FF.DG.Rows(11).Cells(1).Value '+11
        ' P14 comes from row 12. A cell holding DBNull.Value, as a data-bound cell can, is not the
        ' same as Nothing. Converting DBNull.Value to a numeric field throws InvalidCastException
        ' instead of giving 0.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P14 = FF.DG.Rows(12).Cells(1).Value '+12
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P15 = FF.DG.Rows(13).Cells(1).Value '+13
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P16 = FF.DG.Rows(14).Cells(1).Value '+14
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P17 = FF.DG.Rows(15).Cells(1).Value '+15
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P18 = FF.DG.Rows(16).Cells(1).Value '+16
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P19 = FF.DG.Rows(17).Cells(1).Value '+17
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P20 = FF.DG.Rows(18).Cells(1).Value '+18
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P21 = FF.DG.Rows(19).Cells(1).Value '+19
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P22 = FF.DG.Rows(20).Cells(1).Value '+20
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P23 = FF.DG.Rows(21).Cells(1).Value '+21
        ' P24 is at row 22 = 24 - 2. The block from P10 to P73 holds 64 fields on the 64 rows 8 to
        ' 71, with no name skipped and no row skipped, which is why a single rule covers all of
        ' it.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P24 = FF.DG.Rows(22).Cells(1).Value '+22
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P25 = FF.DG.Rows(23).Cells(1).Value '+23
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P26 = FF.DG.Rows(24).Cells(1).Value '+24
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P27 = FF.DG.Rows(25).Cells(1).Value '+25
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P28 = FF.DG.Rows(26).Cells(1).Value '+26
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P29 = FF.DG.Rows(27).Cells(1).Value '+27
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P30 = FF.DG.Rows(28).Cells(1).Value '+28
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P31 = FF.DG.Rows(29).Cells(1).Value '+29
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P32 = FF.DG.Rows(30).Cells(1).Value '+30
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P33 = FF.DG.Rows(31).Cells(1).Value '+31
        ' P34 comes from row 32. Where a field is numeric and its cell holds text, the text is
        ' parsed with the current culture's number format. A separator that the culture uses for
        ' digit groups is accepted and dropped, so under a culture with a comma for groups, 1,5
        ' becomes 15.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P34 = FF.DG.Rows(32).Cells(1).Value '+32
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P35 = FF.DG.Rows(33).Cells(1).Value '+33
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P36 = FF.DG.Rows(34).Cells(1).Value '+34
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P37 = FF.DG.Rows(35).Cells(1).Value '+35
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P38 = FF.DG.Rows(36).Cells(1).Value '+36
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P39 = FF.DG.Rows(37).Cells(1).Value '+37
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P40 = FF.DG.Rows(38).Cells(1).Value '+38
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P41 = FF.DG.Rows(39).Cells(1).Value '+39
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P42 = FF.DG.Rows(40).Cells(1).Value '+40
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P43 = FF.DG.Rows(41).Cells(1).Value '+41
        ' P44 comes from row 42. Each line in these scalar blocks stands alone, so a wrong literal
        ' on one of them sends only that field to the wrong row. In the loops further down, one
        ' wrong base instead sends a field to the wrong row on every pass: ten times in the Most
        ' and Des loops and five times in the Des48 loop.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P44 = FF.DG.Rows(42).Cells(1).Value '+42
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P45 = FF.DG.Rows(43).Cells(1).Value '+43
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P46 = FF.DG.Rows(44).Cells(1).Value '+44
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P47 = FF.DG.Rows(45).Cells(1).Value '+45
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P48 = FF.DG.Rows(46).Cells(1).Value '+46
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P49 = FF.DG.Rows(47).Cells(1).Value '+47
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P50 = FF.DG.Rows(48).Cells(1).Value '+48
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P51 = FF.DG.Rows(49).Cells(1).Value '+49
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P52 = FF.DG.Rows(50).Cells(1).Value '+50
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P53 = FF.DG.Rows(51).Cells(1).Value '+51
        ' P54 comes from row 52. Where a field has an integral type and its cell holds a fraction,
        ' the implicit conversion rounds to the nearest whole number, with halves going to the
        ' even neighbour: 2.5 becomes 2 and 3.5 becomes 4.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P54 = FF.DG.Rows(52).Cells(1).Value '+52
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P55 = FF.DG.Rows(53).Cells(1).Value '+53
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P56 = FF.DG.Rows(54).Cells(1).Value '+54
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P57 = FF.DG.Rows(55).Cells(1).Value '+55
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P58 = FF.DG.Rows(56).Cells(1).Value '+56
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P59 = FF.DG.Rows(57).Cells(1).Value '+57
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P60 = FF.DG.Rows(58).Cells(1).Value '+58
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P61 = FF.DG.Rows(59).Cells(1).Value '+59
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P62 = FF.DG.Rows(60).Cells(1).Value '+60
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P63 = FF.DG.Rows(61).Cells(1).Value '+61
        ' P64 comes from row 62. A numeric value outside the range of the field's type, such as
        ' 300 for a Byte field, throws OverflowException. The effect is the same partial update as
        ' with any other failed conversion.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P64 = FF.DG.Rows(62).Cells(1).Value '+62
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P65 = FF.DG.Rows(63).Cells(1).Value '+63
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P66 = FF.DG.Rows(64).Cells(1).Value '+64
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P67 = FF.DG.Rows(65).Cells(1).Value '+65
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P68 = FF.DG.Rows(66).Cells(1).Value '+66
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P69 = FF.DG.Rows(67).Cells(1).Value '+67
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P70 = FF.DG.Rows(68).Cells(1).Value '+68
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P71 = FF.DG.Rows(69).Cells(1).Value '+69
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P72 = FF.DG.Rows(70).Cells(1).Value '+70
        ' P73 at row 71 is the last field before the Most groups. Row 72 belongs to Most(0).VesP,
        ' so the first scalar block and the first group touch with no spare row between them.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P73 = FF.DG.Rows(71).Cells(1).Value '+71
        ' Ten groups of 32 rows each fill rows 72 to 391. The row for a field is 72 + M * 32 + its
        ' offset inside the group. For example, with M = 2, VesP is at row 136 and Pd29 at row
        ' 167.
        Dim M As Integer
        ' M counts the groups from 0 to 9 inclusive, which is ten passes. It serves both as the
        ' Most index and as the multiplier in every row expression of the loop. Most therefore
        ' needs at least ten elements. The pass with M = 9 starts at row 72 + 288 = 360 and ends
        ' at row 391.
        For M = 0 To 9
            ' VesP, Vis and Zestk take offsets 0 to 2 of the group. The Pd fields follow with Pdn
            ' at offset n + 2, so Pd1 is at offset 3.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).VesP = FF.DG.Rows(72 + M * 32).Cells(1).Value
            ' Vis is offset 1, at row 73 + M * 32: row 73 for M = 0 and row 361 for M = 9. Each
            ' literal in this loop is already 72 plus the field's offset. The base is built into
            ' the number written on each line, not held in a variable, so changing the base means
            ' editing every line of the loop.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Vis = FF.DG.Rows(73 + M * 32).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Zestk = FF.DG.Rows(74 + M * 32).Cells(1).Value
            ' Pd1 at offset 3 uses the literal 75 = 72 + 3. For M = 4 it reads row 75 + 128 = 203.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd1 = FF.DG.Rows(75 + M * 32).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd2 = FF.DG.Rows(76 + M * 32).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd3 = FF.DG.Rows(77 + M * 32).Cells(1).Value
            ' Pd4 at offset 6 uses the literal 78 = 72 + 6. For M = 2 it reads row 78 + 64 = 142,
            ' which falls inside that group's span of 136 to 167.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd4 = FF.DG.Rows(78 + M * 32).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd5 = FF.DG.Rows(79 + M * 32).Cells(1).Value
            ' Pd6 at offset 8 uses the literal 80 = 72 + 8. For M = 7 it reads row 80 + 224 = 304.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd6 = FF.DG.Rows(80 + M * 32).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd7 = FF.DG.Rows(81 + M * 32).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd8 = FF.DG.Rows(82 + M * 32).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd9 = FF.DG.Rows(83 + M * 32).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd10 = FF.DG.Rows(84 + M * 32).Cells(1).Value
            ' Pd11 at offset 13 uses the literal 85 = 72 + 13. With M = 6 it reads row 85 + 192 =
            ' 277.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd11 = FF.DG.Rows(85 + M * 32).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd12 = FF.DG.Rows(86 + M * 32).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd13 = FF.DG.Rows(87 + M * 32).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd14 = FF.DG.Rows(88 + M * 32).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd15 = FF.DG.Rows(89 + M * 32).Cells(1).Value
            ' Pd16 at offset 18 uses the literal 90 = 72 + 18. With M = 3 it reads row 90 + 96 =
            ' 186.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd16 = FF.DG.Rows(90 + M * 32).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd17 = FF.DG.Rows(91 + M * 32).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd18 = FF.DG.Rows(92 + M * 32).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd19 = FF.DG.Rows(93 + M * 32).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd20 = FF.DG.Rows(94 + M * 32).Cells(1).Value
            ' Pd21 at offset 23 uses the literal 95 = 72 + 23. For M = 1 it reads row 95 + 32 =
            ' 127, and for M = 9 it reads row 383.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd21 = FF.DG.Rows(95 + M * 32).Cells(1).Value
            ' EstLiMost, Rulevie and xbt1 take offsets 24 to 26, between Pd21 at offset 23 and
            ' Pd25 at offset 27. Changing their order moves them onto another field's row.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).EstLiMost = FF.DG.Rows(96 + M * 32).Cells(1).Value
            ' Rulevie is offset 25, at row 97 + M * 32: row 97 for M = 0 and row 385 for M = 9.
            ' Only the literal ties a field to its row. Moving a statement within the loop keeps
            ' its mapping as long as the literal moves with it. Changing a literal puts the field
            ' on another field's row.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Rulevie = FF.DG.Rows(97 + M * 32).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).xbt1 = FF.DG.Rows(98 + M * 32).Cells(1).Value
            ' Pd25 to Pd29 fill offsets 27 to 31. Offset 31 is the last of the 32 rows, so the
            ' next group starts right after Pd29.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd25 = FF.DG.Rows(99 + M * 32).Cells(1).Value
            ' Pd26 at 100 = 72 + 28 still obeys the Pd rule of offset n + 2, as does Pd25 at
            ' offset 27. The three named fields therefore fill exactly the offsets that Pd22, Pd23
            ' and Pd24 would take, and the rule picks up unchanged after them.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd26 = FF.DG.Rows(100 + M * 32).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd27 = FF.DG.Rows(101 + M * 32).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd28 = FF.DG.Rows(102 + M * 32).Cells(1).Value
            ' Pd29 at 103 = 72 + 31, so for M = 9 it reads row 391, the last row of the loop. Each
            ' pass writes 32 fields: VesP, Vis and Zestk, 26 Pd fields, and the three named fields
            ' between Pd21 and Pd25. That makes 320 fields over the ten passes.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(M).Pd29 = FF.DG.Rows(103 + M * 32).Cells(1).Value
        Next
        ' The scalar block picks up at 392 = 72 + 10 * 32, the row just after the last group (M =
        ' 9 ends at row 391). If the group count or group size changes, this and every later index
        ' must move with it.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P74 = FF.DG.Rows(392).Cells(1).Value '+392
        ' P75 is at row 393. From P74 at row 392 up to P80 at row 398, Pn sits at row n + 318.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P75 = FF.DG.Rows(393).Cells(1).Value '+393
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P76 = FF.DG.Rows(394).Cells(1).Value '+394
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P77 = FF.DG.Rows(395).Cells(1).Value '+395
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P78 = FF.DG.Rows(396).Cells(1).Value '+396
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P79 = FF.DG.Rows(397).Cells(1).Value '+397
        ' P80 is at 398 = 80 + 318. No P81 is assigned anywhere in this sub, and the next row goes
        ' to xbt2.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P80 = FF.DG.Rows(398).Cells(1).Value '+398
        ' xbt2 takes row 399 between P80 and P82. The row sequence stays contiguous even though
        ' the names skip a number.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).xbt2 = FF.DG.Rows(399).Cells(1).Value '+399
        ' xbt2 took row 399, which P81 would have under the n + 318 rule. P82 therefore lands at
        ' 400 = 82 + 318, and that offset carries on unchanged through P93 at row 411.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P82 = FF.DG.Rows(400).Cells(1).Value '+400
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P83 = FF.DG.Rows(401).Cells(1).Value '+401
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P84 = FF.DG.Rows(402).Cells(1).Value '+402
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P85 = FF.DG.Rows(403).Cells(1).Value '+403
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P86 = FF.DG.Rows(404).Cells(1).Value '+404
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P87 = FF.DG.Rows(405).Cells(1).Value '+405
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P88 = FF.DG.Rows(406).Cells(1).Value '+406
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P89 = FF.DG.Rows(407).Cells(1).Value '+407
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P90 = FF.DG.Rows(408).Cells(1).Value '+408
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P91 = FF.DG.Rows(409).Cells(1).Value '+409
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P92 = FF.DG.Rows(410).Cells(1).Value '+410
        ' P93 at row 411 is the last field with offset 318. The three numbers P94 to P96 get no
        ' rows, so the offset drops by three to 315 for the next run.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P93 = FF.DG.Rows(411).Cells(1).Value '+411
        ' P97 follows P93 on the adjacent row, 411 then 412. The names skip numbers but the rows
        ' do not, so row order alone decides the mapping.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P97 = FF.DG.Rows(412).Cells(1).Value '+412
        ' P98 is at 413 = 98 + 315. The n + 315 rule holds from P97 at row 412 to P118 at row 433.
        ' For example, P110 is at row 425.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P98 = FF.DG.Rows(413).Cells(1).Value '+413
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P99 = FF.DG.Rows(414).Cells(1).Value '+414
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P100 = FF.DG.Rows(415).Cells(1).Value '+415
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P101 = FF.DG.Rows(416).Cells(1).Value '+416
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P102 = FF.DG.Rows(417).Cells(1).Value '+417
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P103 = FF.DG.Rows(418).Cells(1).Value '+418
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P104 = FF.DG.Rows(419).Cells(1).Value '+419
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P105 = FF.DG.Rows(420).Cells(1).Value '+420
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P106 = FF.DG.Rows(421).Cells(1).Value '+421
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P107 = FF.DG.Rows(422).Cells(1).Value '+422
        ' P108 is at 423 = 108 + 315, halfway through the run that uses that offset.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P108 = FF.DG.Rows(423).Cells(1).Value '+423
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P109 = FF.DG.Rows(424).Cells(1).Value '+424
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P110 = FF.DG.Rows(425).Cells(1).Value '+425
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P111 = FF.DG.Rows(426).Cells(1).Value '+426
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P112 = FF.DG.Rows(427).Cells(1).Value '+427
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P113 = FF.DG.Rows(428).Cells(1).Value '+428
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P114 = FF.DG.Rows(429).Cells(1).Value '+429
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P115 = FF.DG.Rows(430).Cells(1).Value '+430
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P116 = FF.DG.Rows(431).Cells(1).Value '+431
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P117 = FF.DG.Rows(432).Cells(1).Value '+432
        ' P118 at row 433 ends the run with offset 315. The next field is P125, so the six numbers
        ' P119 to P124 get no rows and the offset falls by six to 309.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P118 = FF.DG.Rows(433).Cells(1).Value '+433
        ' P125 follows P118 on adjacent rows 433 and 434. The same rule applies: no grid row is
        ' left unread between them.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P125 = FF.DG.Rows(434).Cells(1).Value '+434
        ' P126 is at 435 = 126 + 309. That offset holds from P125 at row 434 through P160 at row
        ' 469. For example, P150 is at row 459.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P126 = FF.DG.Rows(435).Cells(1).Value '+435
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P127 = FF.DG.Rows(436).Cells(1).Value '+436
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P128 = FF.DG.Rows(437).Cells(1).Value '+437
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P129 = FF.DG.Rows(438).Cells(1).Value '+438
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P130 = FF.DG.Rows(439).Cells(1).Value '+439
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P131 = FF.DG.Rows(440).Cells(1).Value '+440
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P132 = FF.DG.Rows(441).Cells(1).Value '+441
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P133 = FF.DG.Rows(442).Cells(1).Value '+442
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P134 = FF.DG.Rows(443).Cells(1).Value '+443
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P135 = FF.DG.Rows(444).Cells(1).Value '+444
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P136 = FF.DG.Rows(445).Cells(1).Value '+445
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P137 = FF.DG.Rows(446).Cells(1).Value '+446
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P138 = FF.DG.Rows(447).Cells(1).Value '+447
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P139 = FF.DG.Rows(448).Cells(1).Value '+448
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P140 = FF.DG.Rows(449).Cells(1).Value '+449
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P141 = FF.DG.Rows(450).Cells(1).Value '+450
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P142 = FF.DG.Rows(451).Cells(1).Value '+451
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P143 = FF.DG.Rows(452).Cells(1).Value '+452
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P144 = FF.DG.Rows(453).Cells(1).Value '+453
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P145 = FF.DG.Rows(454).Cells(1).Value '+454
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P146 = FF.DG.Rows(455).Cells(1).Value '+455
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P147 = FF.DG.Rows(456).Cells(1).Value '+456
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P148 = FF.DG.Rows(457).Cells(1).Value '+457
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P149 = FF.DG.Rows(458).Cells(1).Value '+458
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P150 = FF.DG.Rows(459).Cells(1).Value '+459
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P151 = FF.DG.Rows(460).Cells(1).Value '+460
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P152 = FF.DG.Rows(461).Cells(1).Value '+461
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P153 = FF.DG.Rows(462).Cells(1).Value '+462
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P154 = FF.DG.Rows(463).Cells(1).Value '+463
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P155 = FF.DG.Rows(464).Cells(1).Value '+464
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P156 = FF.DG.Rows(465).Cells(1).Value '+465
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P157 = FF.DG.Rows(466).Cells(1).Value '+466
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P158 = FF.DG.Rows(467).Cells(1).Value '+467
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P159 = FF.DG.Rows(468).Cells(1).Value '+468
        ' P160 is at 469 = 160 + 309, the last field before the two Steklo rows.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P160 = FF.DG.Rows(469).Cells(1).Value '+469
        ' Steklo1 and Steklo2 take rows 470 and 471, between P160 at 469 and P163 at 472.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Steklo1 = FF.DG.Rows(470).Cells(1).Value '+470
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Steklo2 = FF.DG.Rows(471).Cells(1).Value '+471
        ' P163 is at 472 = 163 + 309. The Steklo rows stand exactly where P161 and P162 would sit
        ' under that rule, so the offset 309 carries on unchanged through P213 at row 522. For
        ' example, P200 is at row 509.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P163 = FF.DG.Rows(472).Cells(1).Value '+472
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P164 = FF.DG.Rows(473).Cells(1).Value '+473
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P165 = FF.DG.Rows(474).Cells(1).Value '+474
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P166 = FF.DG.Rows(475).Cells(1).Value '+475
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P167 = FF.DG.Rows(476).Cells(1).Value '+476
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P168 = FF.DG.Rows(477).Cells(1).Value '+477
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P169 = FF.DG.Rows(478).Cells(1).Value '+478
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P170 = FF.DG.Rows(479).Cells(1).Value '+479
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P171 = FF.DG.Rows(480).Cells(1).Value '+480
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P172 = FF.DG.Rows(481).Cells(1).Value '+481
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P173 = FF.DG.Rows(482).Cells(1).Value '+482
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P174 = FF.DG.Rows(483).Cells(1).Value '+483
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P175 = FF.DG.Rows(484).Cells(1).Value '+484
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P176 = FF.DG.Rows(485).Cells(1).Value '+485
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P177 = FF.DG.Rows(486).Cells(1).Value '+486
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P178 = FF.DG.Rows(487).Cells(1).Value '+487
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P179 = FF.DG.Rows(488).Cells(1).Value '+488
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P180 = FF.DG.Rows(489).Cells(1).Value '+489
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P181 = FF.DG.Rows(490).Cells(1).Value '+490
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P182 = FF.DG.Rows(491).Cells(1).Value '+491
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P183 = FF.DG.Rows(492).Cells(1).Value '+492
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P184 = FF.DG.Rows(493).Cells(1).Value '+493
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P185 = FF.DG.Rows(494).Cells(1).Value '+494
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P186 = FF.DG.Rows(495).Cells(1).Value '+495
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P187 = FF.DG.Rows(496).Cells(1).Value '+496
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P188 = FF.DG.Rows(497).Cells(1).Value '+497
        ' P189 is at 498 = 189 + 309. Any line in this run can be checked by adding 309 to the
        ' field number and comparing the sum with the literal.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P189 = FF.DG.Rows(498).Cells(1).Value '+498
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P190 = FF.DG.Rows(499).Cells(1).Value '+499
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P191 = FF.DG.Rows(500).Cells(1).Value '+500
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P192 = FF.DG.Rows(501).Cells(1).Value '+501
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P193 = FF.DG.Rows(502).Cells(1).Value '+502
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P194 = FF.DG.Rows(503).Cells(1).Value '+503
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P195 = FF.DG.Rows(504).Cells(1).Value '+504
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P196 = FF.DG.Rows(505).Cells(1).Value '+505
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P197 = FF.DG.Rows(506).Cells(1).Value '+506
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P198 = FF.DG.Rows(507).Cells(1).Value '+507
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P199 = FF.DG.Rows(508).Cells(1).Value '+508
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P200 = FF.DG.Rows(509).Cells(1).Value '+509
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P201 = FF.DG.Rows(510).Cells(1).Value '+510
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P202 = FF.DG.Rows(511).Cells(1).Value '+511
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P203 = FF.DG.Rows(512).Cells(1).Value '+512
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P204 = FF.DG.Rows(513).Cells(1).Value '+513
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P205 = FF.DG.Rows(514).Cells(1).Value '+514
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P206 = FF.DG.Rows(515).Cells(1).Value '+515
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P207 = FF.DG.Rows(516).Cells(1).Value '+516
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P208 = FF.DG.Rows(517).Cells(1).Value '+517
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P209 = FF.DG.Rows(518).Cells(1).Value '+518
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P210 = FF.DG.Rows(519).Cells(1).Value '+519
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P211 = FF.DG.Rows(520).Cells(1).Value '+520
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P212 = FF.DG.Rows(521).Cells(1).Value '+521
        ' P213 at 522 = 213 + 309 closes the run with that offset. Under the same rule P214 would
        ' sit at row 523, but the four Engine fields take rows 523 to 526 first.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P213 = FF.DG.Rows(522).Cells(1).Value '+522
        ' These four named fields take rows 523 to 526, between P213 at 522 and P214 at 527.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Engine_on = FF.DG.Rows(523).Cells(1).Value '+523
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Engine_off = FF.DG.Rows(524).Cells(1).Value '+524
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Engine_on_nf = FF.DG.Rows(525).Cells(1).Value '+525
        ' Engine at row 526 is the last of the four inserted fields. Those four rows raise the
        ' offset from 309 to 313 for P214 onward: P214 lands at row 527, four rows after 523.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Engine = FF.DG.Rows(526).Cells(1).Value '+526
        ' From P214 up to P391, Pn sits at row n + 313. For example, P300 is at row 613.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P214 = FF.DG.Rows(527).Cells(1).Value '+527
        ' P215 is at 528 = 215 + 313. The run from P214 to P391 is 178 fields on the 178
        ' contiguous rows 527 to 704. It is the longest stretch in this sub that keeps one offset.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P215 = FF.DG.Rows(528).Cells(1).Value '+528
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P216 = FF.DG.Rows(529).Cells(1).Value '+529
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P217 = FF.DG.Rows(530).Cells(1).Value '+530
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P218 = FF.DG.Rows(531).Cells(1).Value '+531
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P219 = FF.DG.Rows(532).Cells(1).Value '+532
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P220 = FF.DG.Rows(533).Cells(1).Value '+533
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P221 = FF.DG.Rows(534).Cells(1).Value '+534
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P222 = FF.DG.Rows(535).Cells(1).Value '+535
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P223 = FF.DG.Rows(536).Cells(1).Value '+536
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P224 = FF.DG.Rows(537).Cells(1).Value '+537
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P225 = FF.DG.Rows(538).Cells(1).Value '+538
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P226 = FF.DG.Rows(539).Cells(1).Value '+539
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P227 = FF.DG.Rows(540).Cells(1).Value '+540
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P228 = FF.DG.Rows(541).Cells(1).Value '+541
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P229 = FF.DG.Rows(542).Cells(1).Value '+542
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P230 = FF.DG.Rows(543).Cells(1).Value '+543
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P231 = FF.DG.Rows(544).Cells(1).Value '+544
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P232 = FF.DG.Rows(545).Cells(1).Value '+545
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P233 = FF.DG.Rows(546).Cells(1).Value '+546
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P234 = FF.DG.Rows(547).Cells(1).Value '+547
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P235 = FF.DG.Rows(548).Cells(1).Value '+548
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P236 = FF.DG.Rows(549).Cells(1).Value '+549
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P237 = FF.DG.Rows(550).Cells(1).Value '+550
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P238 = FF.DG.Rows(551).Cells(1).Value '+551
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P239 = FF.DG.Rows(552).Cells(1).Value '+552
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P240 = FF.DG.Rows(553).Cells(1).Value '+553
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P241 = FF.DG.Rows(554).Cells(1).Value '+554
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P242 = FF.DG.Rows(555).Cells(1).Value '+555
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P243 = FF.DG.Rows(556).Cells(1).Value '+556
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P244 = FF.DG.Rows(557).Cells(1).Value '+557
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P245 = FF.DG.Rows(558).Cells(1).Value '+558
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P246 = FF.DG.Rows(559).Cells(1).Value '+559
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P247 = FF.DG.Rows(560).Cells(1).Value '+560
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P248 = FF.DG.Rows(561).Cells(1).Value '+561
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P249 = FF.DG.Rows(562).Cells(1).Value '+562
        ' P250 is at 563 = 250 + 313. Adding 313 to the field number checks any line in this run.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P250 = FF.DG.Rows(563).Cells(1).Value '+563
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P251 = FF.DG.Rows(564).Cells(1).Value '+564
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P252 = FF.DG.Rows(565).Cells(1).Value '+565
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P253 = FF.DG.Rows(566).Cells(1).Value '+566
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P254 = FF.DG.Rows(567).Cells(1).Value '+567
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P255 = FF.DG.Rows(568).Cells(1).Value '+568
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P256 = FF.DG.Rows(569).Cells(1).Value '+569
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P257 = FF.DG.Rows(570).Cells(1).Value '+570
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P258 = FF.DG.Rows(571).Cells(1).Value '+571
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P259 = FF.DG.Rows(572).Cells(1).Value '+572
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P260 = FF.DG.Rows(573).Cells(1).Value '+573
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P261 = FF.DG.Rows(574).Cells(1).Value '+574
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P262 = FF.DG.Rows(575).Cells(1).Value '+575
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P263 = FF.DG.Rows(576).Cells(1).Value '+576
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P264 = FF.DG.Rows(577).Cells(1).Value '+577
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P265 = FF.DG.Rows(578).Cells(1).Value '+578
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P266 = FF.DG.Rows(579).Cells(1).Value '+579
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P267 = FF.DG.Rows(580).Cells(1).Value '+580
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P268 = FF.DG.Rows(581).Cells(1).Value '+581
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P269 = FF.DG.Rows(582).Cells(1).Value '+582
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P270 = FF.DG.Rows(583).Cells(1).Value '+583
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P271 = FF.DG.Rows(584).Cells(1).Value '+584
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P272 = FF.DG.Rows(585).Cells(1).Value '+585
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P273 = FF.DG.Rows(586).Cells(1).Value '+586
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P274 = FF.DG.Rows(587).Cells(1).Value '+587
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P275 = FF.DG.Rows(588).Cells(1).Value '+588
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P276 = FF.DG.Rows(589).Cells(1).Value '+589
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P277 = FF.DG.Rows(590).Cells(1).Value '+590
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P278 = FF.DG.Rows(591).Cells(1).Value '+591
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P279 = FF.DG.Rows(592).Cells(1).Value '+592
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P280 = FF.DG.Rows(593).Cells(1).Value '+593
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P281 = FF.DG.Rows(594).Cells(1).Value '+594
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P282 = FF.DG.Rows(595).Cells(1).Value '+595
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P283 = FF.DG.Rows(596).Cells(1).Value '+596
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P284 = FF.DG.Rows(597).Cells(1).Value '+597
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P285 = FF.DG.Rows(598).Cells(1).Value '+598
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P286 = FF.DG.Rows(599).Cells(1).Value '+599
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P287 = FF.DG.Rows(600).Cells(1).Value '+600
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P288 = FF.DG.Rows(601).Cells(1).Value '+601
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P289 = FF.DG.Rows(602).Cells(1).Value '+602
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P290 = FF.DG.Rows(603).Cells(1).Value '+603
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P291 = FF.DG.Rows(604).Cells(1).Value '+604
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P292 = FF.DG.Rows(605).Cells(1).Value '+605
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P293 = FF.DG.Rows(606).Cells(1).Value '+606
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P294 = FF.DG.Rows(607).Cells(1).Value '+607
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P295 = FF.DG.Rows(608).Cells(1).Value '+608
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P296 = FF.DG.Rows(609).Cells(1).Value '+609
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P297 = FF.DG.Rows(610).Cells(1).Value '+610
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P298 = FF.DG.Rows(611).Cells(1).Value '+611
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P299 = FF.DG.Rows(612).Cells(1).Value '+612
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P300 = FF.DG.Rows(613).Cells(1).Value '+613
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P301 = FF.DG.Rows(614).Cells(1).Value '+614
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P302 = FF.DG.Rows(615).Cells(1).Value '+615
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P303 = FF.DG.Rows(616).Cells(1).Value '+616
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P304 = FF.DG.Rows(617).Cells(1).Value '+617
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P305 = FF.DG.Rows(618).Cells(1).Value '+618
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P306 = FF.DG.Rows(619).Cells(1).Value '+619
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P307 = FF.DG.Rows(620).Cells(1).Value '+620
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P308 = FF.DG.Rows(621).Cells(1).Value '+621
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P309 = FF.DG.Rows(622).Cells(1).Value '+622
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P310 = FF.DG.Rows(623).Cells(1).Value '+623
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P311 = FF.DG.Rows(624).Cells(1).Value '+624
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P312 = FF.DG.Rows(625).Cells(1).Value '+625
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P313 = FF.DG.Rows(626).Cells(1).Value '+626
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P314 = FF.DG.Rows(627).Cells(1).Value '+627
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P315 = FF.DG.Rows(628).Cells(1).Value '+628
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P316 = FF.DG.Rows(629).Cells(1).Value '+629
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P317 = FF.DG.Rows(630).Cells(1).Value '+630
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P318 = FF.DG.Rows(631).Cells(1).Value '+631
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P319 = FF.DG.Rows(632).Cells(1).Value '+632
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P320 = FF.DG.Rows(633).Cells(1).Value '+633
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P321 = FF.DG.Rows(634).Cells(1).Value '+634
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P322 = FF.DG.Rows(635).Cells(1).Value '+635
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P323 = FF.DG.Rows(636).Cells(1).Value '+636
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P324 = FF.DG.Rows(637).Cells(1).Value '+637
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P325 = FF.DG.Rows(638).Cells(1).Value '+638
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P326 = FF.DG.Rows(639).Cells(1).Value '+639
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P327 = FF.DG.Rows(640).Cells(1).Value '+640
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P328 = FF.DG.Rows(641).Cells(1).Value '+641
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P329 = FF.DG.Rows(642).Cells(1).Value '+642
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P330 = FF.DG.Rows(643).Cells(1).Value '+643
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P331 = FF.DG.Rows(644).Cells(1).Value '+644
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P332 = FF.DG.Rows(645).Cells(1).Value '+645
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P333 = FF.DG.Rows(646).Cells(1).Value '+646
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P334 = FF.DG.Rows(647).Cells(1).Value '+647
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P335 = FF.DG.Rows(648).Cells(1).Value '+648
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P336 = FF.DG.Rows(649).Cells(1).Value '+649
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P337 = FF.DG.Rows(650).Cells(1).Value '+650
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P338 = FF.DG.Rows(651).Cells(1).Value '+651
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P339 = FF.DG.Rows(652).Cells(1).Value '+652
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P340 = FF.DG.Rows(653).Cells(1).Value '+653
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P341 = FF.DG.Rows(654).Cells(1).Value '+654
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P342 = FF.DG.Rows(655).Cells(1).Value '+655
        ' P343 is at 656 = 343 + 313, still within the same single-offset run.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P343 = FF.DG.Rows(656).Cells(1).Value '+656
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P344 = FF.DG.Rows(657).Cells(1).Value '+657
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P345 = FF.DG.Rows(658).Cells(1).Value '+658
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P346 = FF.DG.Rows(659).Cells(1).Value '+659
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P347 = FF.DG.Rows(660).Cells(1).Value '+660
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P348 = FF.DG.Rows(661).Cells(1).Value '+661
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P349 = FF.DG.Rows(662).Cells(1).Value '+662
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P350 = FF.DG.Rows(663).Cells(1).Value '+663
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P351 = FF.DG.Rows(664).Cells(1).Value '+664
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P352 = FF.DG.Rows(665).Cells(1).Value '+665
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P353 = FF.DG.Rows(666).Cells(1).Value '+666
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P354 = FF.DG.Rows(667).Cells(1).Value '+667
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P355 = FF.DG.Rows(668).Cells(1).Value '+668
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P356 = FF.DG.Rows(669).Cells(1).Value '+669
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P357 = FF.DG.Rows(670).Cells(1).Value '+670
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P358 = FF.DG.Rows(671).Cells(1).Value '+671
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P359 = FF.DG.Rows(672).Cells(1).Value '+672
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P360 = FF.DG.Rows(673).Cells(1).Value '+673
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P361 = FF.DG.Rows(674).Cells(1).Value '+674
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P362 = FF.DG.Rows(675).Cells(1).Value '+675
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P363 = FF.DG.Rows(676).Cells(1).Value '+676
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P364 = FF.DG.Rows(677).Cells(1).Value '+677
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P365 = FF.DG.Rows(678).Cells(1).Value '+678
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P366 = FF.DG.Rows(679).Cells(1).Value '+679
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P367 = FF.DG.Rows(680).Cells(1).Value '+680
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P368 = FF.DG.Rows(681).Cells(1).Value '+681
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P369 = FF.DG.Rows(682).Cells(1).Value '+682
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P370 = FF.DG.Rows(683).Cells(1).Value '+683
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P371 = FF.DG.Rows(684).Cells(1).Value '+684
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P372 = FF.DG.Rows(685).Cells(1).Value '+685
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P373 = FF.DG.Rows(686).Cells(1).Value '+686
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P374 = FF.DG.Rows(687).Cells(1).Value '+687
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P375 = FF.DG.Rows(688).Cells(1).Value '+688
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P376 = FF.DG.Rows(689).Cells(1).Value '+689
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P377 = FF.DG.Rows(690).Cells(1).Value '+690
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P378 = FF.DG.Rows(691).Cells(1).Value '+691
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P379 = FF.DG.Rows(692).Cells(1).Value '+692
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P380 = FF.DG.Rows(693).Cells(1).Value '+693
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P381 = FF.DG.Rows(694).Cells(1).Value '+694
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P382 = FF.DG.Rows(695).Cells(1).Value '+695
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P383 = FF.DG.Rows(696).Cells(1).Value '+696
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P384 = FF.DG.Rows(697).Cells(1).Value '+697
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P385 = FF.DG.Rows(698).Cells(1).Value '+698
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P386 = FF.DG.Rows(699).Cells(1).Value '+699
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P387 = FF.DG.Rows(700).Cells(1).Value '+700
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P388 = FF.DG.Rows(701).Cells(1).Value '+701
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P389 = FF.DG.Rows(702).Cells(1).Value '+702
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P390 = FF.DG.Rows(703).Cells(1).Value '+703
        ' P391 at 704 = 391 + 313 ends the longest single-offset run. Under that rule P392 would
        ' sit at row 705, which is the row P392a is read from.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P391 = FF.DG.Rows(704).Cells(1).Value '+704
        ' P392a to P392d take rows 705 to 708. P393 then continues at 709, and from here Pn sits
        ' at row n + 316 up to P429 at row 745.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P392a = FF.DG.Rows(705).Cells(1).Value '+705
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P392b = FF.DG.Rows(706).Cells(1).Value '+706
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P392c = FF.DG.Rows(707).Cells(1).Value '+707
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P392d = FF.DG.Rows(708).Cells(1).Value '+708
        ' P393 at row 709 is three rows past the 706 that the 313 rule gives. P392b, P392c and
        ' P392d add three rows beyond the one that P392a fills, so the new offset is 316 = 313 +
        ' 3.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P393 = FF.DG.Rows(709).Cells(1).Value '+709
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P394 = FF.DG.Rows(710).Cells(1).Value '+710
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P395 = FF.DG.Rows(711).Cells(1).Value '+711
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P396 = FF.DG.Rows(712).Cells(1).Value '+712
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P397 = FF.DG.Rows(713).Cells(1).Value '+713
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P398 = FF.DG.Rows(714).Cells(1).Value '+714
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P399 = FF.DG.Rows(715).Cells(1).Value '+715
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P400 = FF.DG.Rows(716).Cells(1).Value '+716
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P401 = FF.DG.Rows(717).Cells(1).Value '+717
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P402 = FF.DG.Rows(718).Cells(1).Value '+718
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P403 = FF.DG.Rows(719).Cells(1).Value '+719
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P404 = FF.DG.Rows(720).Cells(1).Value '+720
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P405 = FF.DG.Rows(721).Cells(1).Value '+721
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P406 = FF.DG.Rows(722).Cells(1).Value '+722
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P407 = FF.DG.Rows(723).Cells(1).Value '+723
        ' P408 is at 724 = 408 + 316.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P408 = FF.DG.Rows(724).Cells(1).Value '+724
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P409 = FF.DG.Rows(725).Cells(1).Value '+725
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P410 = FF.DG.Rows(726).Cells(1).Value '+726
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P411 = FF.DG.Rows(727).Cells(1).Value '+727
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P412 = FF.DG.Rows(728).Cells(1).Value '+728
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P413 = FF.DG.Rows(729).Cells(1).Value '+729
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P414 = FF.DG.Rows(730).Cells(1).Value '+730
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P415 = FF.DG.Rows(731).Cells(1).Value '+731
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P416 = FF.DG.Rows(732).Cells(1).Value '+732
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P417 = FF.DG.Rows(733).Cells(1).Value '+733
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P418 = FF.DG.Rows(734).Cells(1).Value '+734
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P419 = FF.DG.Rows(735).Cells(1).Value '+735
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P420 = FF.DG.Rows(736).Cells(1).Value '+736
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P421 = FF.DG.Rows(737).Cells(1).Value '+737
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P422 = FF.DG.Rows(738).Cells(1).Value '+738
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P423 = FF.DG.Rows(739).Cells(1).Value '+739
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P424 = FF.DG.Rows(740).Cells(1).Value '+740
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P425 = FF.DG.Rows(741).Cells(1).Value '+741
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P426 = FF.DG.Rows(742).Cells(1).Value '+742
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P427 = FF.DG.Rows(743).Cells(1).Value '+743
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P428 = FF.DG.Rows(744).Cells(1).Value '+744
        ' P429 at 745 = 429 + 316 is the last field before the Des groups. Their base, 746, is the
        ' very next row, so no unused row separates the two.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P429 = FF.DG.Rows(745).Cells(1).Value '+745

        ' Ten descriptor groups of ten rows each fill rows 746 to 845. Dsj of group kk is at row
        ' 746 + kk * 10 + j. For example, kk = 3 covers rows 776 to 785, and kk = 9 ends at row
        ' 845.
        Dim kk As Integer
        ' kk runs from 0 to 9, which is ten passes, so Des needs at least ten elements. The base
        ' 746 equals 72 + 320 + 354: the 72 first-block rows, the 320 Most rows and the 354 scalar
        ' rows from 392 to 745.
        For kk = 0 To 9
            ' Ds0 to Ds9 must stay in this order within each group, because the offset after the
            ' base is the only link between a row and a field.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(kk).Ds0 = FF.DG.Rows(746 + kk * 10).Cells(1).Value
            ' Ds1 is offset 1, at row 747 + kk * 10: row 747 for kk = 0 and row 837 for kk = 9.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(kk).Ds1 = FF.DG.Rows(747 + kk * 10).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(kk).Ds2 = FF.DG.Rows(748 + kk * 10).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(kk).Ds3 = FF.DG.Rows(749 + kk * 10).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(kk).Ds4 = FF.DG.Rows(750 + kk * 10).Cells(1).Value
            ' Ds5 is offset 5, at row 751 + kk * 10. For kk = 3 it reads row 781, inside that
            ' group's span of 776 to 785.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(kk).Ds5 = FF.DG.Rows(751 + kk * 10).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(kk).Ds6 = FF.DG.Rows(752 + kk * 10).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(kk).Ds7 = FF.DG.Rows(753 + kk * 10).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(kk).Ds8 = FF.DG.Rows(754 + kk * 10).Cells(1).Value
            ' Ds9 at 755 = 746 + 9 is the last offset of a ten-row group, so the next group's Ds0
            ' is on the very next row. For kk = 9 this reads row 845, the last Des row.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(kk).Ds9 = FF.DG.Rows(755 + kk * 10).Cells(1).Value
        Next

        ' Five Des48 groups of nine rows each (Ds0 to Ds8, with no Ds9) start at 846 = 746 + 10 *
        ' 10. Dsj of group kk is at row 846 + kk * 9 + j, so kk = 4 covers rows 882 to 890. kk is
        ' reused from the loop above, and the For statement resets it to 0.
        For kk = 0 To 4
            ' The stride here is 9, not 10. Copying a line from the Des loop without also changing
            ' the base and stride would read rows that belong to other fields.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des48(kk).Ds0 = FF.DG.Rows(846 + kk * 9).Cells(1).Value
            ' Des48 Ds1 reads row 847 + kk * 9: row 847 for kk = 0 and row 883 for kk = 4. Des48
            ' needs at least five elements, since kk reaches 4.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des48(kk).Ds1 = FF.DG.Rows(847 + kk * 9).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des48(kk).Ds2 = FF.DG.Rows(848 + kk * 9).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des48(kk).Ds3 = FF.DG.Rows(849 + kk * 9).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des48(kk).Ds4 = FF.DG.Rows(850 + kk * 9).Cells(1).Value
            ' Ds5 reads row 851 + kk * 9. For kk = 2 that is row 869, inside that group's span of
            ' 864 to 872.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des48(kk).Ds5 = FF.DG.Rows(851 + kk * 9).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des48(kk).Ds6 = FF.DG.Rows(852 + kk * 9).Cells(1).Value
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des48(kk).Ds7 = FF.DG.Rows(853 + kk * 9).Cells(1).Value
            ' Ds8 at 854 = 846 + 8 is the last offset of a nine-row group. For kk = 4 this reads
            ' row 890, the last Des48 row, and row 891 then goes to PZ401.
            DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des48(kk).Ds8 = FF.DG.Rows(854 + kk * 9).Cells(1).Value
        Next

        ' The closing scalar block starts at 891 = 846 + 5 * 9, the row right after the last Des48
        ' group. From here on there is no trailing row comment; the literal index is the row.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).PZ401 = FF.DG.Rows(891).Cells(1).Value
        ' PZ402 is at row 892. Each PZ field sits at row n + 490 by its number, from PZ401 at row
        ' 891 to PZ406 at row 896.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).PZ402 = FF.DG.Rows(892).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).PZ403 = FF.DG.Rows(893).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).PZ404 = FF.DG.Rows(894).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).PZ405 = FF.DG.Rows(895).Cells(1).Value
        ' PZ406 at row 896 is the last PZ field. The P numbering picks up on the next row with
        ' P430, continuing from P429, the last P field before the Des groups.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).PZ406 = FF.DG.Rows(896).Cells(1).Value
        ' P430 follows PZ406 at row 897. From here, Pn sits at row n + 467.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P430 = FF.DG.Rows(897).Cells(1).Value
        ' P431 is at 898 = 431 + 467. The offset 467 is the earlier 316 plus the 151 rows that the
        ' Des, Des48 and PZ blocks add between P429 and P430: 100 + 45 + 6 = 151.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P431 = FF.DG.Rows(898).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P432 = FF.DG.Rows(899).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P433 = FF.DG.Rows(900).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P434 = FF.DG.Rows(901).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P435 = FF.DG.Rows(902).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P436 = FF.DG.Rows(903).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P437 = FF.DG.Rows(904).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P438 = FF.DG.Rows(905).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P439 = FF.DG.Rows(906).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P440 = FF.DG.Rows(907).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P441 = FF.DG.Rows(908).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P442 = FF.DG.Rows(909).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P443 = FF.DG.Rows(910).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P444 = FF.DG.Rows(911).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P445 = FF.DG.Rows(912).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P446 = FF.DG.Rows(913).Cells(1).Value
        ' P447 is at 914 = 447 + 467. Adding 467 to the field number checks any line in this
        ' closing run.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P447 = FF.DG.Rows(914).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P448 = FF.DG.Rows(915).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P449 = FF.DG.Rows(916).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P450 = FF.DG.Rows(917).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P451 = FF.DG.Rows(918).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P452 = FF.DG.Rows(919).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P453 = FF.DG.Rows(920).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P454 = FF.DG.Rows(921).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P455 = FF.DG.Rows(922).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P456 = FF.DG.Rows(923).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P457 = FF.DG.Rows(924).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P458 = FF.DG.Rows(925).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P459 = FF.DG.Rows(926).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P460 = FF.DG.Rows(927).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P461 = FF.DG.Rows(928).Cells(1).Value
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P462 = FF.DG.Rows(929).Cells(1).Value
        ' P463 is at 930 = 463 + 467. The blocks 0 to 71, 72 to 391, 392 to 745, 746 to 845, 846
        ' to 890 and 891 to 931 join end to end, and each reads one row per field. Every row from
        ' 0 to 931 is therefore read exactly once, 932 fields in all, and rows past 931 are
        ' ignored.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P463 = FF.DG.Rows(930).Cells(1).Value
        ' Row 931 is the highest index read, which is why the grid must have at least 932 rows.
        DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P464 = FF.DG.Rows(931).Cells(1).Value

    End Sub
End Module
