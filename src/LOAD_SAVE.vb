Partial Module LOAD_SAVE
    ' Index of the shown parameter set of the selected car.
    Public nxv As Integer

    ''' <summary>
    ''' Copies every setting of one variant into the value column of FF.DG, one setting per row, in
    ''' a fixed order that runs from row 0 to row 931. Call it only when ListBox1 has a selection
    ''' and nxv is in range: both are used as indexes with no check, so a SelectedIndex of -1 is
    ''' passed straight into Data. The grid must already hold at least 932 rows, because
    ''' DataGridView.Rows throws ArgumentOutOfRangeException for a missing row and nothing here adds
    ''' rows. The shown code only reads the record and only writes column 1, so no value goes back
    ''' into M1.DD from here. SelectedIndex and nxv are read again on every line, and every write
    ''' assumes both stay the same for the whole call.
    ''' </summary>
    Public Sub GRUZ()
        ' Rows 0 to 7 hold the eight named settings, Ves through Power_redline_RPM_min, in the
        ' order they appear here. Any row inserted above a setting moves that setting and
        ' everything after it, including the loop base rows 72, 746 and 846. Every later
        ' hard-coded row number then has to move by the same amount, and the row order here must
        ' keep matching the order of the grid's rows.
        FF.DG.Rows(0).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Ves
        ' Speed lands on row 1 only because Ves takes row 0. Nothing here looks a field up by
        ' name, so the row index is the only link between a grid row and the field shown in it.
        ' Swapping two of these lines raises no error, because Cells(1).Value accepts any object,
        ' but each value then appears in the other's row.
        FF.DG.Rows(1).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Speed
        ' GearSpeedFactor fills row 2 and RedZoneOborot row 3. Like every line in this sub, each
        ' one rebuilds the whole chain from M1.DD down to the field before reading a single value.
        ' Pointing the grid at another record therefore means changing every line, not one shared
        ' reference.
        FF.DG.Rows(2).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).GearSpeedFactor
        FF.DG.Rows(3).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).RedZoneOborot
        ' RPMmax goes to row 4 and RPMmin to row 5 as two separate cells. This sub never compares
        ' them with each other or with RedZoneOborot. Whatever the record holds, including a
        ' minimum above the maximum, is shown exactly as stored.
        FF.DG.Rows(4).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).RPMmax
        FF.DG.Rows(5).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).RPMmin
        ' The two Power_ settings close the named group at rows 6 and 7. Row 7 is the last row
        ' whose field has no P number. From row 8 on, the row can be worked out from the suffix
        ' until the first Most block.
        FF.DG.Rows(6).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Power_idling_RPM_max
        FF.DG.Rows(7).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Power_redline_RPM_min
        ' P10 follows Power_redline_RPM_min in row 8. From P10 to P73 the row is n - 2, ending
        ' with P73 at row 71, just before the first Most block.
        FF.DG.Rows(8).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P10
        ' As a check of the n - 2 rule, P11 sits at 11 - 2 = 9. The rule holds only while no field
        ' in P10 to P73 is added, removed or reordered. One extra line in this run would also have
        ' to push the hard-coded base 72 of the Most loop and every later base.
        FF.DG.Rows(9).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P11
        FF.DG.Rows(10).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P12
        FF.DG.Rows(11).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P13
        FF.DG.Rows(12).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P14
        FF.DG.Rows(13).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P15
        FF.DG.Rows(14).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P16
        FF.DG.Rows(15).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P17
        FF.DG.Rows(16).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P18
        FF.DG.Rows(17).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P19
        FF.DG.Rows(18).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P20
        FF.DG.Rows(19).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P21
        FF.DG.Rows(20).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P22
        FF.DG.Rows(21).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P23
        FF.DG.Rows(22).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P24
        FF.DG.Rows(23).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P25
        FF.DG.Rows(24).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P26
        FF.DG.Rows(25).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P27
        ' Midway through the run, P28 at 28 - 2 = 26 confirms the offset. If a row counted by hand
        ' in the grid disagrees with n - 2 anywhere between rows 8 and 71, a line in this run no
        ' longer matches the grid's row order.
        FF.DG.Rows(26).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P28
        FF.DG.Rows(27).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P29
        FF.DG.Rows(28).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P30
        FF.DG.Rows(29).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P31
        FF.DG.Rows(30).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P32
        FF.DG.Rows(31).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P33
        FF.DG.Rows(32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P34
        FF.DG.Rows(33).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P35
        FF.DG.Rows(34).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P36
        FF.DG.Rows(35).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P37
        FF.DG.Rows(36).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P38
        FF.DG.Rows(37).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P39
        FF.DG.Rows(38).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P40
        FF.DG.Rows(39).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P41
        FF.DG.Rows(40).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P42
        FF.DG.Rows(41).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P43
        FF.DG.Rows(42).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P44
        FF.DG.Rows(43).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P45
        FF.DG.Rows(44).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P46
        FF.DG.Rows(45).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P47
        ' P48 lands on 48 - 2 = 46. The grid gets no type information from these writes: each
        ' field is boxed into the cell's Value as it is. How it is formatted depends on the cell's
        ' own settings, not on anything done here.
        FF.DG.Rows(46).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P48
        FF.DG.Rows(47).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P49
        FF.DG.Rows(48).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P50
        FF.DG.Rows(49).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P51
        FF.DG.Rows(50).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P52
        FF.DG.Rows(51).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P53
        FF.DG.Rows(52).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P54
        FF.DG.Rows(53).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P55
        FF.DG.Rows(54).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P56
        FF.DG.Rows(55).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P57
        FF.DG.Rows(56).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P58
        FF.DG.Rows(57).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P59
        FF.DG.Rows(58).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P60
        FF.DG.Rows(59).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P61
        FF.DG.Rows(60).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P62
        FF.DG.Rows(61).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P63
        FF.DG.Rows(62).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P64
        FF.DG.Rows(63).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P65
        FF.DG.Rows(64).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P66
        FF.DG.Rows(65).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P67
        FF.DG.Rows(66).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P68
        FF.DG.Rows(67).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P69
        FF.DG.Rows(68).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P70
        FF.DG.Rows(69).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P71
        FF.DG.Rows(70).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P72
        ' P73 is the last scalar before the loop, at 73 - 2 = 71. The loop's base 72 is written as
        ' a literal, not worked out from this row, so the two numbers must be changed together.
        FF.DG.Rows(71).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P73

        ' Ten Most blocks of 32 rows each fill rows 72 to 391. Block i starts at 72 + i * 32, and
        ' each field keeps the same offset inside every block. For example, Most(3).Pd1 lands on
        ' 75 + 96 = 171 and Most(9).Pd29 on 103 + 288 = 391. The stride must equal the number of
        ' fields written per block, which is 32 here. Adding a field to a block changes the stride
        ' and every row after 391.
        For i = 0 To 9
            ' Each line in the loop is its block offset plus 72, moved by i * 32. With i = 0 the
            ' block covers rows 72 to 103, and with i = 9 it covers 360 to 391. Most must have an
            ' element 9. If any index it reads is missing, the access throws partway through, and
            ' rows already written keep their new values while later rows keep whatever they held
            ' before.
            FF.DG.Rows(72 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).VesP
            ' Vis always sits at offset 1, so for the sixth block, i = 5, it lands on 73 + 160 =
            ' 233. The same sum with any offset from 0 to 31 finds any Most field's row.
            FF.DG.Rows(73 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Vis
            ' Zestk is at offset 2, the last of the three fields that come before the Pd run. For
            ' example, Most(7).Zestk lands on 74 + 224 = 298.
            FF.DG.Rows(74 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Zestk
            FF.DG.Rows(75 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd1
            FF.DG.Rows(76 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd2
            FF.DG.Rows(77 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd3
            FF.DG.Rows(78 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd4
            FF.DG.Rows(79 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd5
            FF.DG.Rows(80 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd6
            FF.DG.Rows(81 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd7
            FF.DG.Rows(82 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd8
            FF.DG.Rows(83 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd9
            ' Pd10 is at offset 12, which is 10 + 2. Most(0).Pd10 lands on row 84 and Most(9).Pd10
            ' on 84 + 288 = 372.
            FF.DG.Rows(84 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd10
            FF.DG.Rows(85 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd11
            FF.DG.Rows(86 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd12
            FF.DG.Rows(87 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd13
            FF.DG.Rows(88 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd14
            FF.DG.Rows(89 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd15
            FF.DG.Rows(90 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd16
            FF.DG.Rows(91 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd17
            FF.DG.Rows(92 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd18
            FF.DG.Rows(93 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd19
            FF.DG.Rows(94 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd20
            ' Pd21 closes the first Pd run at offset 23. Most(9).Pd21 lands on 95 + 288 = 383. The
            ' next three writes are not Pd fields.
            FF.DG.Rows(95 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd21
            ' EstLiMost, Rulevie and xbt1 fill offsets 24 to 26, between Pd21 and Pd25. Every PdN
            ' in the block therefore sits at offset N + 2, Pd1 at offset 3 and Pd29 at offset 31,
            ' which helps when locating a Pd row by hand.
            FF.DG.Rows(96 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).EstLiMost
            ' Rulevie takes offset 25. Most(1).Rulevie lands on 97 + 32 = 129.
            FF.DG.Rows(97 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Rulevie
            FF.DG.Rows(98 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).xbt1
            ' No Pd22, Pd23 or Pd24 is written. Pd25 still keeps offset N + 2 = 27, so
            ' Most(9).Pd25 lands on 99 + 288 = 387.
            FF.DG.Rows(99 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd25
            FF.DG.Rows(100 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd26
            FF.DG.Rows(101 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd27
            FF.DG.Rows(102 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd28
            ' Pd29 is at offset 31, and 31 + 1 equals the stride. Neighboring blocks therefore
            ' touch with no gap and no overlap: Most(0) ends at row 103 and Most(1) starts at 104.
            FF.DG.Rows(103 + i * 32).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Most(i).Pd29
        Next
        ' Scalar rows resume right after the last Most block, at 72 + 10 * 32 = 392. From here to
        ' row 745 the row numbers are hard-coded, and the offset between a P suffix and its row
        ' changes at each named or extra field. Rows must be found by counting, not from the P
        ' number.
        FF.DG.Rows(392).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P74
        ' Under the n + 318 rule, P75 lands on 75 + 318 = 393.
        FF.DG.Rows(393).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P75
        FF.DG.Rows(394).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P76
        FF.DG.Rows(395).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P77
        FF.DG.Rows(396).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P78
        FF.DG.Rows(397).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P79
        FF.DG.Rows(398).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P80
        ' xbt2 takes the row between P80 and P82. Up to here row = n + 318, for example P74 at 392
        ' and P80 at 398, and P82 to P93 keep that offset at rows 400 to 411.
        FF.DG.Rows(399).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).xbt2
        ' xbt2 sits at 399, which is exactly 81 + 318. No P81 is written, so P82 keeps the same
        ' offset and lands on 82 + 318 = 400.
        FF.DG.Rows(400).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P82
        FF.DG.Rows(401).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P83
        FF.DG.Rows(402).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P84
        FF.DG.Rows(403).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P85
        FF.DG.Rows(404).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P86
        FF.DG.Rows(405).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P87
        FF.DG.Rows(406).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P88
        FF.DG.Rows(407).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P89
        FF.DG.Rows(408).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P90
        FF.DG.Rows(409).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P91
        FF.DG.Rows(410).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P92
        ' P93 at 411 ends the n + 318 run. The next line jumps from suffix 93 to 97 while the row
        ' rises by only one. That is why the offset drops by three, to 315.
        FF.DG.Rows(411).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P93
        ' P97 follows P93 directly. From P97 to P118 the row is n + 315, so P97 is at 412 and P118
        ' at 433.
        FF.DG.Rows(412).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P97
        ' Under n + 315, P98 lands on 98 + 315 = 413.
        FF.DG.Rows(413).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P98
        FF.DG.Rows(414).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P99
        FF.DG.Rows(415).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P100
        FF.DG.Rows(416).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P101
        FF.DG.Rows(417).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P102
        FF.DG.Rows(418).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P103
        FF.DG.Rows(419).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P104
        FF.DG.Rows(420).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P105
        FF.DG.Rows(421).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P106
        FF.DG.Rows(422).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P107
        FF.DG.Rows(423).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P108
        FF.DG.Rows(424).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P109
        ' P110 lands on 110 + 315 = 425, which is midway through this run.
        FF.DG.Rows(425).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P110
        FF.DG.Rows(426).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P111
        FF.DG.Rows(427).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P112
        FF.DG.Rows(428).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P113
        FF.DG.Rows(429).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P114
        FF.DG.Rows(430).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P115
        FF.DG.Rows(431).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P116
        FF.DG.Rows(432).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P117
        FF.DG.Rows(433).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P118
        ' P125 follows P118 directly. From P125 to P160 the row is n + 309, so P125 is at 434 and
        ' P160 at 469.
        FF.DG.Rows(434).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P125
        ' The suffix skips from 118 to 125 while the row rises by one, so the offset drops by six,
        ' from 315 to 309. P126 lands on 126 + 309 = 435.
        FF.DG.Rows(435).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P126
        FF.DG.Rows(436).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P127
        FF.DG.Rows(437).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P128
        FF.DG.Rows(438).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P129
        FF.DG.Rows(439).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P130
        FF.DG.Rows(440).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P131
        FF.DG.Rows(441).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P132
        FF.DG.Rows(442).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P133
        FF.DG.Rows(443).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P134
        FF.DG.Rows(444).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P135
        FF.DG.Rows(445).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P136
        FF.DG.Rows(446).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P137
        FF.DG.Rows(447).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P138
        FF.DG.Rows(448).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P139
        FF.DG.Rows(449).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P140
        FF.DG.Rows(450).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P141
        FF.DG.Rows(451).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P142
        FF.DG.Rows(452).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P143
        ' P144 lands on 144 + 309 = 453.
        FF.DG.Rows(453).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P144
        FF.DG.Rows(454).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P145
        FF.DG.Rows(455).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P146
        FF.DG.Rows(456).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P147
        FF.DG.Rows(457).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P148
        FF.DG.Rows(458).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P149
        FF.DG.Rows(459).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P150
        FF.DG.Rows(460).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P151
        FF.DG.Rows(461).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P152
        FF.DG.Rows(462).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P153
        FF.DG.Rows(463).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P154
        FF.DG.Rows(464).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P155
        FF.DG.Rows(465).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P156
        FF.DG.Rows(466).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P157
        FF.DG.Rows(467).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P158
        FF.DG.Rows(468).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P159
        ' P160 is at 469. The next two rows, Steklo1 and Steklo2, are 161 + 309 and 162 + 309. The
        ' n + 309 rule therefore runs on across them unchanged.
        FF.DG.Rows(469).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P160
        ' Steklo1 and Steklo2 fill rows 470 and 471, between P160 and P163. P163 to P213 then keep
        ' row = n + 309, ending at row 522.
        FF.DG.Rows(470).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Steklo1
        FF.DG.Rows(471).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Steklo2
        ' P163 lands on 163 + 309 = 472, which confirms that the two Steklo rows did not shift the
        ' offset.
        FF.DG.Rows(472).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P163
        FF.DG.Rows(473).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P164
        FF.DG.Rows(474).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P165
        FF.DG.Rows(475).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P166
        FF.DG.Rows(476).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P167
        FF.DG.Rows(477).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P168
        FF.DG.Rows(478).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P169
        FF.DG.Rows(479).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P170
        FF.DG.Rows(480).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P171
        FF.DG.Rows(481).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P172
        FF.DG.Rows(482).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P173
        FF.DG.Rows(483).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P174
        FF.DG.Rows(484).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P175
        FF.DG.Rows(485).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P176
        FF.DG.Rows(486).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P177
        FF.DG.Rows(487).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P178
        FF.DG.Rows(488).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P179
        FF.DG.Rows(489).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P180
        FF.DG.Rows(490).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P181
        ' P182 lands on 182 + 309 = 491.
        FF.DG.Rows(491).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P182
        FF.DG.Rows(492).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P183
        FF.DG.Rows(493).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P184
        FF.DG.Rows(494).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P185
        FF.DG.Rows(495).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P186
        FF.DG.Rows(496).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P187
        FF.DG.Rows(497).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P188
        FF.DG.Rows(498).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P189
        FF.DG.Rows(499).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P190
        FF.DG.Rows(500).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P191
        FF.DG.Rows(501).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P192
        FF.DG.Rows(502).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P193
        FF.DG.Rows(503).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P194
        FF.DG.Rows(504).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P195
        FF.DG.Rows(505).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P196
        FF.DG.Rows(506).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P197
        FF.DG.Rows(507).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P198
        FF.DG.Rows(508).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P199
        FF.DG.Rows(509).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P200
        FF.DG.Rows(510).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P201
        FF.DG.Rows(511).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P202
        FF.DG.Rows(512).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P203
        FF.DG.Rows(513).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P204
        FF.DG.Rows(514).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P205
        FF.DG.Rows(515).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P206
        FF.DG.Rows(516).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P207
        FF.DG.Rows(517).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P208
        FF.DG.Rows(518).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P209
        FF.DG.Rows(519).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P210
        FF.DG.Rows(520).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P211
        FF.DG.Rows(521).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P212
        ' P213 at 522 is the last row under n + 309. Adding or removing any line above it would
        ' move P213 and every row after it. Every later hard-coded number would have to move with
        ' it.
        FF.DG.Rows(522).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P213
        ' The four engine settings take rows 523 to 526. They push P214 to row 527, so from P214
        ' to P391 the row is n + 313, with P391 at 704.
        FF.DG.Rows(523).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Engine_on
        ' The engine fields carry no P number. Counting them is the only way to see why the offset
        ' rises by exactly four, from 309 to 313.
        FF.DG.Rows(524).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Engine_off
        FF.DG.Rows(525).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Engine_on_nf
        FF.DG.Rows(526).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Engine
        ' P214 lands on 214 + 313 = 527, directly after Engine at 526.
        FF.DG.Rows(527).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P214
        FF.DG.Rows(528).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P215
        FF.DG.Rows(529).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P216
        FF.DG.Rows(530).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P217
        FF.DG.Rows(531).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P218
        FF.DG.Rows(532).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P219
        FF.DG.Rows(533).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P220
        FF.DG.Rows(534).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P221
        FF.DG.Rows(535).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P222
        FF.DG.Rows(536).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P223
        FF.DG.Rows(537).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P224
        FF.DG.Rows(538).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P225
        FF.DG.Rows(539).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P226
        FF.DG.Rows(540).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P227
        FF.DG.Rows(541).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P228
        FF.DG.Rows(542).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P229
        FF.DG.Rows(543).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P230
        FF.DG.Rows(544).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P231
        FF.DG.Rows(545).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P232
        FF.DG.Rows(546).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P233
        FF.DG.Rows(547).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P234
        FF.DG.Rows(548).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P235
        FF.DG.Rows(549).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P236
        FF.DG.Rows(550).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P237
        FF.DG.Rows(551).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P238
        FF.DG.Rows(552).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P239
        FF.DG.Rows(553).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P240
        FF.DG.Rows(554).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P241
        FF.DG.Rows(555).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P242
        FF.DG.Rows(556).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P243
        FF.DG.Rows(557).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P244
        FF.DG.Rows(558).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P245
        ' P246 lands on 246 + 313 = 559. This is the longest unbroken run of the sub: it has no
        ' named field between P214 at 527 and P391 at 704. Within it, suffix and row keep a fixed
        ' difference of 313.
        FF.DG.Rows(559).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P246
        FF.DG.Rows(560).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P247
        FF.DG.Rows(561).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P248
        FF.DG.Rows(562).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P249
        FF.DG.Rows(563).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P250
        FF.DG.Rows(564).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P251
        FF.DG.Rows(565).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P252
        FF.DG.Rows(566).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P253
        FF.DG.Rows(567).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P254
        FF.DG.Rows(568).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P255
        FF.DG.Rows(569).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P256
        FF.DG.Rows(570).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P257
        FF.DG.Rows(571).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P258
        FF.DG.Rows(572).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P259
        FF.DG.Rows(573).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P260
        FF.DG.Rows(574).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P261
        FF.DG.Rows(575).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P262
        FF.DG.Rows(576).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P263
        FF.DG.Rows(577).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P264
        FF.DG.Rows(578).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P265
        FF.DG.Rows(579).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P266
        FF.DG.Rows(580).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P267
        FF.DG.Rows(581).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P268
        FF.DG.Rows(582).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P269
        FF.DG.Rows(583).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P270
        FF.DG.Rows(584).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P271
        FF.DG.Rows(585).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P272
        FF.DG.Rows(586).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P273
        FF.DG.Rows(587).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P274
        FF.DG.Rows(588).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P275
        FF.DG.Rows(589).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P276
        FF.DG.Rows(590).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P277
        FF.DG.Rows(591).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P278
        FF.DG.Rows(592).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P279
        FF.DG.Rows(593).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P280
        FF.DG.Rows(594).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P281
        FF.DG.Rows(595).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P282
        FF.DG.Rows(596).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P283
        FF.DG.Rows(597).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P284
        FF.DG.Rows(598).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P285
        ' P286 lands on 286 + 313 = 599. Setting a DataGridView cell's Value raises the grid's
        ' CellValueChanged event. Any handler on FF.DG can therefore run once for each row written
        ' here, up to 932 times per call.
        FF.DG.Rows(599).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P286
        FF.DG.Rows(600).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P287
        FF.DG.Rows(601).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P288
        FF.DG.Rows(602).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P289
        FF.DG.Rows(603).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P290
        FF.DG.Rows(604).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P291
        FF.DG.Rows(605).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P292
        FF.DG.Rows(606).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P293
        FF.DG.Rows(607).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P294
        FF.DG.Rows(608).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P295
        FF.DG.Rows(609).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P296
        FF.DG.Rows(610).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P297
        FF.DG.Rows(611).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P298
        FF.DG.Rows(612).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P299
        FF.DG.Rows(613).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P300
        FF.DG.Rows(614).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P301
        FF.DG.Rows(615).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P302
        FF.DG.Rows(616).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P303
        FF.DG.Rows(617).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P304
        FF.DG.Rows(618).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P305
        FF.DG.Rows(619).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P306
        FF.DG.Rows(620).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P307
        FF.DG.Rows(621).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P308
        FF.DG.Rows(622).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P309
        FF.DG.Rows(623).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P310
        FF.DG.Rows(624).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P311
        FF.DG.Rows(625).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P312
        FF.DG.Rows(626).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P313
        FF.DG.Rows(627).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P314
        FF.DG.Rows(628).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P315
        FF.DG.Rows(629).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P316
        FF.DG.Rows(630).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P317
        FF.DG.Rows(631).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P318
        FF.DG.Rows(632).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P319
        FF.DG.Rows(633).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P320
        FF.DG.Rows(634).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P321
        FF.DG.Rows(635).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P322
        FF.DG.Rows(636).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P323
        FF.DG.Rows(637).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P324
        FF.DG.Rows(638).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P325
        ' P326 lands on 326 + 313 = 639. If an exception stops the sub here, rows 0 to 638 already
        ' show the new record and rows from 639 on still show what they held before. Nothing here
        ' rolls back the earlier rows.
        FF.DG.Rows(639).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P326
        FF.DG.Rows(640).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P327
        FF.DG.Rows(641).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P328
        FF.DG.Rows(642).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P329
        FF.DG.Rows(643).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P330
        FF.DG.Rows(644).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P331
        FF.DG.Rows(645).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P332
        FF.DG.Rows(646).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P333
        FF.DG.Rows(647).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P334
        FF.DG.Rows(648).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P335
        FF.DG.Rows(649).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P336
        FF.DG.Rows(650).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P337
        FF.DG.Rows(651).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P338
        FF.DG.Rows(652).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P339
        FF.DG.Rows(653).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P340
        FF.DG.Rows(654).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P341
        FF.DG.Rows(655).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P342
        FF.DG.Rows(656).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P343
        FF.DG.Rows(657).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P344
        FF.DG.Rows(658).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P345
        FF.DG.Rows(659).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P346
        FF.DG.Rows(660).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P347
        FF.DG.Rows(661).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P348
        FF.DG.Rows(662).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P349
        FF.DG.Rows(663).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P350
        FF.DG.Rows(664).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P351
        FF.DG.Rows(665).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P352
        FF.DG.Rows(666).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P353
        FF.DG.Rows(667).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P354
        FF.DG.Rows(668).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P355
        FF.DG.Rows(669).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P356
        FF.DG.Rows(670).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P357
        FF.DG.Rows(671).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P358
        FF.DG.Rows(672).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P359
        FF.DG.Rows(673).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P360
        FF.DG.Rows(674).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P361
        FF.DG.Rows(675).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P362
        FF.DG.Rows(676).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P363
        FF.DG.Rows(677).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P364
        FF.DG.Rows(678).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P365
        ' P366 lands on 366 + 313 = 679.
        FF.DG.Rows(679).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P366
        FF.DG.Rows(680).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P367
        FF.DG.Rows(681).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P368
        FF.DG.Rows(682).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P369
        FF.DG.Rows(683).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P370
        FF.DG.Rows(684).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P371
        FF.DG.Rows(685).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P372
        FF.DG.Rows(686).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P373
        FF.DG.Rows(687).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P374
        FF.DG.Rows(688).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P375
        FF.DG.Rows(689).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P376
        FF.DG.Rows(690).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P377
        FF.DG.Rows(691).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P378
        FF.DG.Rows(692).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P379
        FF.DG.Rows(693).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P380
        FF.DG.Rows(694).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P381
        FF.DG.Rows(695).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P382
        FF.DG.Rows(696).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P383
        FF.DG.Rows(697).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P384
        FF.DG.Rows(698).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P385
        FF.DG.Rows(699).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P386
        FF.DG.Rows(700).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P387
        FF.DG.Rows(701).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P388
        FF.DG.Rows(702).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P389
        FF.DG.Rows(703).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P390
        ' P391 at 704 is the last row under n + 313. By that rule a single P392 would take row
        ' 705, which is where P392a starts.
        FF.DG.Rows(704).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P391
        ' P392 is split into four fields, a to d, at rows 705 to 708. P393 therefore moves to row
        ' 709, and from there to P429 the row is n + 316, ending at row 745.
        FF.DG.Rows(705).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P392a
        FF.DG.Rows(706).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P392b
        FF.DG.Rows(707).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P392c
        FF.DG.Rows(708).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P392d
        ' The four P392 parts take four rows, where one P392 field would have taken a single row.
        ' The offset therefore grows by three, from 313 to 316, and P393 lands on 393 + 316 = 709.
        FF.DG.Rows(709).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P393
        FF.DG.Rows(710).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P394
        FF.DG.Rows(711).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P395
        FF.DG.Rows(712).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P396
        FF.DG.Rows(713).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P397
        FF.DG.Rows(714).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P398
        FF.DG.Rows(715).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P399
        FF.DG.Rows(716).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P400
        FF.DG.Rows(717).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P401
        FF.DG.Rows(718).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P402
        FF.DG.Rows(719).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P403
        FF.DG.Rows(720).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P404
        FF.DG.Rows(721).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P405
        FF.DG.Rows(722).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P406
        FF.DG.Rows(723).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P407
        FF.DG.Rows(724).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P408
        FF.DG.Rows(725).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P409
        FF.DG.Rows(726).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P410
        ' P411 lands on 411 + 316 = 727.
        FF.DG.Rows(727).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P411
        FF.DG.Rows(728).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P412
        FF.DG.Rows(729).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P413
        FF.DG.Rows(730).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P414
        FF.DG.Rows(731).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P415
        FF.DG.Rows(732).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P416
        FF.DG.Rows(733).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P417
        FF.DG.Rows(734).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P418
        FF.DG.Rows(735).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P419
        FF.DG.Rows(736).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P420
        FF.DG.Rows(737).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P421
        FF.DG.Rows(738).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P422
        FF.DG.Rows(739).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P423
        FF.DG.Rows(740).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P424
        FF.DG.Rows(741).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P425
        FF.DG.Rows(742).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P426
        FF.DG.Rows(743).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P427
        FF.DG.Rows(744).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P428
        ' P429 at 745 is the last scalar before the Des loop. The loop's base 746 is written as a
        ' literal equal to this row plus one, so the two must be changed together.
        FF.DG.Rows(745).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P429

        ' Ten Des blocks of 10 rows each fill rows 746 to 845, right after P429. Block i starts at
        ' 746 + i * 10, and Ds0 to Ds9 keep offsets 0 to 9. For example, Des(4).Ds7 lands on 753 +
        ' 40 = 793.
        For i = 0 To 9
            ' Des must have an element 9. Block 0 covers rows 746 to 755 and block 9 covers 836 to
            ' 845. For example, Des(7).Ds0 lands on 746 + 70 = 816.
            FF.DG.Rows(746 + i * 10).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(i).Ds0
            FF.DG.Rows(747 + i * 10).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(i).Ds1
            FF.DG.Rows(748 + i * 10).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(i).Ds2
            FF.DG.Rows(749 + i * 10).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(i).Ds3
            FF.DG.Rows(750 + i * 10).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(i).Ds4
            ' Ds5 is at offset 5, so Des(2).Ds5 lands on 751 + 20 = 771.
            FF.DG.Rows(751 + i * 10).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(i).Ds5
            FF.DG.Rows(752 + i * 10).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(i).Ds6
            FF.DG.Rows(753 + i * 10).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(i).Ds7
            FF.DG.Rows(754 + i * 10).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(i).Ds8
            ' Ds9 at offset 9 is the last field of the block. Blocks touch with no gap, so Des(0)
            ' ends at 755, Des(1) starts at 756, and Des(9).Ds9 at 845 sits just before the Des48
            ' base.
            FF.DG.Rows(755 + i * 10).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des(i).Ds9
        Next
        ' Five Des48 blocks follow at 846 = 746 + 10 * 10. They use a stride of 9 rows, not the 10
        ' used by Des, because each block writes only Ds0 to Ds8. For example, Des48(2).Ds3 lands
        ' on 849 + 18 = 867, and the last block ends at 854 + 36 = 890. The two loops cannot share
        ' one stride.
        For i = 0 To 4
            ' Des48 must have an element 4, the last index this loop reads. Des48(0).Ds0 lands on
            ' 846 and Des48(4).Ds0 on 846 + 36 = 882. Any field added to this block must also
            ' raise the stride. For example, a tenth field at offset 9 needs a stride of 10, and
            ' that moves the first PZ row from 891 to 896.
            FF.DG.Rows(846 + i * 9).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des48(i).Ds0
            FF.DG.Rows(847 + i * 9).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des48(i).Ds1
            FF.DG.Rows(848 + i * 9).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des48(i).Ds2
            FF.DG.Rows(849 + i * 9).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des48(i).Ds3
            ' Ds4 is at offset 4, so Des48(3).Ds4 lands on 850 + 27 = 877.
            FF.DG.Rows(850 + i * 9).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des48(i).Ds4
            FF.DG.Rows(851 + i * 9).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des48(i).Ds5
            FF.DG.Rows(852 + i * 9).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des48(i).Ds6
            FF.DG.Rows(853 + i * 9).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des48(i).Ds7
            ' Ds8 at offset 8 closes each Des48 block. Des48(0) ends at 854 and Des48(1) starts at
            ' 855, so these blocks also touch with no gap.
            FF.DG.Rows(854 + i * 9).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).Des48(i).Ds8
        Next
        ' The PZ fields start right after the last Des48 block, at 846 + 5 * 9 = 891, and fill
        ' rows 891 to 896.
        FF.DG.Rows(891).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).PZ401
        ' The PZ suffix and the row differ by 490 across this run, so PZ402 lands on 892. These
        ' suffixes do not follow the P numbering around them: P429 comes before the loops and P430
        ' after PZ406.
        FF.DG.Rows(892).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).PZ402
        FF.DG.Rows(893).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).PZ403
        FF.DG.Rows(894).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).PZ404
        FF.DG.Rows(895).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).PZ405
        ' PZ406 is the last PZ field, at 406 + 490 = 896. The row after it starts the final P run.
        FF.DG.Rows(896).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).PZ406
        ' P430 follows PZ406 directly. From P430 to P464 the row is n + 467, so P430 is at 897 and
        ' P464 at 931.
        FF.DG.Rows(897).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P430
        ' Under n + 467, P431 lands on 431 + 467 = 898.
        FF.DG.Rows(898).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P431
        FF.DG.Rows(899).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P432
        FF.DG.Rows(900).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P433
        FF.DG.Rows(901).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P434
        FF.DG.Rows(902).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P435
        FF.DG.Rows(903).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P436
        FF.DG.Rows(904).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P437
        FF.DG.Rows(905).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P438
        FF.DG.Rows(906).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P439
        FF.DG.Rows(907).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P440
        FF.DG.Rows(908).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P441
        FF.DG.Rows(909).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P442
        FF.DG.Rows(910).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P443
        FF.DG.Rows(911).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P444
        FF.DG.Rows(912).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P445
        FF.DG.Rows(913).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P446
        FF.DG.Rows(914).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P447
        FF.DG.Rows(915).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P448
        FF.DG.Rows(916).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P449
        ' P450 lands on 450 + 467 = 917.
        FF.DG.Rows(917).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P450
        FF.DG.Rows(918).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P451
        FF.DG.Rows(919).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P452
        FF.DG.Rows(920).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P453
        FF.DG.Rows(921).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P454
        FF.DG.Rows(922).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P455
        FF.DG.Rows(923).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P456
        FF.DG.Rows(924).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P457
        FF.DG.Rows(925).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P458
        FF.DG.Rows(926).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P459
        FF.DG.Rows(927).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P460
        FF.DG.Rows(928).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P461
        FF.DG.Rows(929).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P462
        ' P463 lands on 463 + 467 = 930, the row before the last write. Any setting added after
        ' P464 needs a grid with more than 932 rows, since nothing here adds rows.
        FF.DG.Rows(930).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P463
        ' Row 931 is the last row written, so the grid needs at least 932 rows. The total is 72
        ' leading scalars, 320 Most rows, 354 middle scalars, 100 Des rows, 45 Des48 rows and 41
        ' trailing rows.
        FF.DG.Rows(931).Cells(1).Value = M1.DD.Data(FF.ListBox1.SelectedIndex).Data(nxv).P464
    End Sub

End Module
