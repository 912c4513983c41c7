' Reads and writes a binary file laid out as a header, a list of items and, inside each item,
' fixed-size sub-items made of Singles, Int32s, single bytes and fixed-width text slots. It also
' has helpers that load or rewrite any file as one block of text. ReadFile builds a FileData
' through a BinaryReader, and WriteFile sends the same fields in the same order through a
' BinaryWriter, so the read order and the write order must always be changed together. Text slots
' go through noCD on the way in and z on the way out, and the item name goes through zName; these
' helpers share the module-level scratch fields sr, c, CD and buff. ReadOpis fills OpD and
' SaveOpis writes OpD back, so SaveOpis depends on OpD having been set first.
Option Explicit On

Module M1

    ''' <summary>
    ''' Holds the whole parsed file in memory. ReadFile fills it and WriteFile consumes it; neither
    ''' touches the public DD field below.
    ''' </summary>
    Public Structure FileData
        ''' <summary>
        ''' Read as the first Int32 of the file and written back unchanged by WriteFile. Nothing
        ''' here checks its value.
        ''' </summary>
        Dim header As Integer
        ''' <summary>
        ''' Holds the number of entries in Data. ReadFile sizes Data to exactly this count, but
        ''' WriteFile loops on the count itself, not on Data's length. After items are added or
        ''' removed, this must be updated. Otherwise the write either drops the extra items or runs
        ''' past the array, and that index error is caught as a failed write.
        ''' </summary>
        Dim CountOfItems As Integer
        Dim Data() As ItemData
    End Structure

    ''' <summary>
    ''' Holds one item: an Int32 id, a 32-byte name, a sub-item count and that many sub-items.
    ''' </summary>
    Public Structure ItemData
        ''' <summary>
        ''' WriteFile overwrites this with 4389 * CountOfSubItems + 36 before writing it. That is
        ''' the byte count of the name, the count field and the sub-items that follow the id.
        ''' ReadFile keeps whatever value the file holds. For three sub-items it becomes 4389 * 3 +
        ''' 36 = 13203.
        ''' </summary>
        Dim id As Integer
        ''' <summary>
        ''' ReadFile decodes all 32 bytes with Encoding.Default, so trailing zero bytes stay in the
        ''' string as null characters. zName turns it back into exactly 32 bytes on write.
        ''' </summary>
        Dim text1 As String
        ''' <summary>
        ''' Follows the same rule as CountOfItems: ReadFile sizes Data to it, and WriteFile loops on
        ''' it, so it must not exceed Data's length.
        ''' </summary>
        Dim CountOfSubItems As Integer
        Dim Data() As XarData

    End Structure

    ''' <summary>
    ''' One sub-item, 4389 bytes on disk: 52 bytes of Int32 (c2111, P118, P125 and one per Most
    ''' record), 3128 bytes of Single, 73 single bytes, and 1136 bytes of 16-byte names (71 names).
    ''' The field order follows the order ReadFile reads and WriteFile writes, with Most, Des and
    ''' Des48 declared where their records sit in the file. Each String here but FixString, which
    ''' is not stored, is a 16-byte field on disk.
    ''' </summary>
    Public Structure XarData
        ''' <summary>
        ''' ReadFile keeps this as read. WriteFile sets it to &amp;H1121 on every sub-item just
        ''' before writing, so a different value set in memory never reaches the disk.
        ''' </summary>
        Dim c2111 As Integer
        Dim Ves As Single
        Dim Speed As Single
        Dim GearSpeedFactor As Single
        Dim RedZoneOborot As Single
        Dim RPMmax As Single
        Dim RPMmin As Single
        Dim Power_idling_RPM_max As Single
        Dim Power_redline_RPM_min As Single
        Dim P10 As Single
        Dim P11 As Single
        Dim P12 As Single
        Dim P13 As Single
        Dim P14 As Single
        Dim P15 As Single
        Dim P16 As Single
        Dim P17 As Single
        Dim P18 As Single
        Dim P19 As Single
        Dim P20 As Single
        Dim P21 As Single
        Dim P22 As Single
        Dim P23 As Single
        Dim P24 As Single
        Dim P25 As Single
        Dim P26 As Single
        Dim P27 As Single
        Dim P28 As Single
        Dim P29 As Single
        Dim P30 As Single
        Dim P31 As Single
        Dim P32 As Single
        Dim P33 As Single
        Dim P34 As Single
        Dim P35 As Single
        Dim P36 As Single
        Dim P37 As Single
        Dim P38 As Single
        Dim P39 As Single
        Dim P40 As Single
        Dim P41 As Single
        Dim P42 As Single
        Dim P43 As Single
        Dim P44 As Single
        Dim P45 As Single
        Dim P46 As Single
        Dim P47 As Single
        Dim P48 As Single
        Dim P49 As Single
        Dim P50 As Single
        Dim P51 As Single
        Dim P52 As Single
        Dim P53 As Single
        Dim P54 As Single
        Dim P55 As Single
        Dim P56 As Single
        Dim P57 As Single
        Dim P58 As Single
        Dim P59 As Single
        Dim P60 As Single
        Dim P61 As Single
        Dim P62 As Single
        Dim P63 As Single
        Dim P64 As Single
        Dim P65 As Single
        Dim P66 As Single
        Dim P67 As Single
        Dim P68 As Single
        Dim P69 As Single
        Dim P70 As Single
        Dim P71 As Single
        Dim P72 As Single
        Dim P73 As Single
        ''' <summary>
        ''' ReadFile allocates 11 slots (0 To 10), but it fills only indexes 0 to 9, and WriteFile
        ''' writes only those. Each is a 119-byte MostS record. Slot 10 therefore stays at default
        ''' values and is never stored. A XarData built outside ReadFile needs at least ten entries
        ''' here before WriteFile.
        ''' </summary>
        Dim Most() As MostS
        Dim P74 As Single
        Dim P75 As Single
        Dim P76 As Single
        Dim P77 As Single
        Dim P78 As Single
        Dim P79 As Single
        Dim P80 As Single
        ''' <summary>
        ''' A single byte sits between Singles. BinaryWriter picks its overload from the field type,
        ''' so this must stay Byte, or every later offset in the sub-item moves.
        ''' </summary>
        Dim xbt2 As Byte
        Dim P82 As Single
        Dim P83 As Single
        ''' <summary>
        ''' Seven one-byte fields follow, then P91 as a four-byte Single, then more single bytes.
        ''' The mix is what ReadByte and ReadSingle expect, with no alignment gaps on disk.
        ''' </summary>
        Dim P84 As Byte
        Dim P85 As Byte
        Dim P86 As Byte
        Dim P87 As Byte
        Dim P88 As Byte
        Dim P89 As Byte
        Dim P90 As Byte
        Dim P91 As Single
        Dim P92 As Byte
        Dim P93 As Byte
        Dim PZ91 As Byte
        Dim PZ92 As Byte
        Dim PZ93 As Byte
        Dim PZ94 As Byte
        Dim PZ95 As Byte
        Dim P97 As Byte
        Dim PZ96 As Byte
        Dim P98 As Single
        Dim P99 As Single
        Dim P100 As Single
        Dim P101 As Single
        Dim P102 As Single
        Dim P103 As Single
        Dim P104 As Byte
        Dim P105 As Single
        Dim P106 As Single
        Dim P107 As Single
        Dim P108 As Single
        Dim P109 As Single
        Dim P110 As Single
        Dim P111 As Single
        Dim P112 As Single
        Dim P113 As Single
        Dim P114 As Single
        Dim P115 As Single
        Dim P116 As Single
        Dim P117 As Single
        ''' <summary>
        ''' P118 and P125 are Int32 on disk among the Singles. The read side names ReadInt32
        ''' explicitly, while the write side takes its overload from the field type. A type change
        ''' here must therefore be matched in ReadFile, or the same four bytes would be
        ''' reinterpreted.
        ''' </summary>
        Dim P118 As Integer
        Dim P125 As Integer
        Dim P126 As Single
        Dim P127 As Single
        Dim P128 As Single
        Dim P129 As Single
        Dim P130 As Single
        Dim P131 As Single
        Dim P132 As Single
        Dim P133 As Single
        Dim P134 As Single
        Dim P135 As Single
        Dim P136 As Single
        Dim P137 As Single
        Dim P138 As Single
        Dim P139 As Single
        Dim P140 As Single
        Dim P141 As Single
        Dim P142 As Single
        Dim P143 As Single
        Dim P144 As Single
        Dim P145 As Single
        Dim P146 As Single
        Dim P147 As Single
        Dim P148 As Single
        Dim P149 As Single
        Dim P150 As Single
        Dim P151 As Single
        Dim P152 As Single
        Dim P153 As Single
        Dim P154 As Single
        Dim P155 As Single
        Dim P156 As Single
        Dim P157 As Single
        Dim P158 As Single
        Dim P159 As Single
        Dim P160 As Single
        ''' <summary>
        ''' Every String field except FixString goes through noCD on read and through z on write,
        ''' which gives it a 16-byte slot. On read it holds the text up to the first null. On write
        ''' it becomes the trimmed text up to its first null, a zero byte and padding, cut to 16
        ''' bytes.
        ''' </summary>
        Dim Steklo1 As String
        Dim Steklo2 As String
        Dim P163 As Single
        Dim P164 As Single
        Dim P165 As Single
        Dim P166 As Single
        Dim P167 As Single
        Dim P168 As Single
        Dim P169 As Single
        Dim P170 As Single
        Dim P171 As Single
        Dim P172 As Single
        Dim P173 As Single
        Dim P174 As Single
        Dim P175 As Single
        Dim P176 As Single
        Dim P177 As Single
        Dim P178 As Single
        Dim P179 As Single
        Dim P180 As Single
        Dim P181 As Single
        Dim P182 As Single
        Dim P183 As Single
        Dim P184 As Single
        Dim P185 As Single
        Dim P186 As Single
        Dim P187 As Single
        Dim P188 As Single
        Dim P189 As Single
        Dim P190 As Single
        Dim P191 As Single
        Dim P192 As Single
        Dim P193 As Single
        Dim P194 As Single
        Dim P195 As Single
        Dim P196 As Single
        Dim P197 As Single
        Dim P198 As Single
        Dim P199 As Single
        Dim P200 As Single
        Dim P201 As Single
        Dim P202 As Single
        Dim P203 As Single
        Dim P204 As Single
        Dim P205 As Single
        Dim P206 As Single
        Dim P207 As Single
        Dim P208 As Single
        Dim P209 As Single
        Dim P210 As Single
        Dim P211 As Single
        Dim P212 As Single
        Dim P213 As Byte
        Dim Engine_on As String
        Dim Engine_off As String
        Dim Engine_on_nf As String
        Dim Engine As String
        Dim P214 As Single
        Dim P215 As Single
        Dim P216 As Single
        Dim P217 As Single
        Dim P218 As Single
        Dim P219 As Single
        Dim P220 As Single
        Dim P221 As Single
        Dim P222 As Single
        Dim P223 As Single
        Dim P224 As Single
        Dim P225 As Single
        Dim P226 As Single
        Dim P227 As Single
        Dim P228 As Single
        Dim P229 As Single
        Dim P230 As Single
        Dim P231 As Single
        Dim P232 As Single
        Dim P233 As Single
        Dim P234 As Single
        Dim P235 As Single
        Dim P236 As Single
        Dim P237 As Single
        Dim P238 As Single
        Dim P239 As Single
        Dim P240 As Single
        Dim P241 As Single
        Dim P242 As Single
        Dim P243 As Single
        Dim P244 As Single
        Dim P245 As Single
        Dim P246 As Single
        Dim P247 As Single
        Dim P248 As Single
        Dim P249 As Single
        Dim P250 As Single
        Dim P251 As Single
        Dim P252 As Single
        Dim P253 As Single
        Dim P254 As Single
        Dim P255 As Single
        Dim P256 As Single
        Dim P257 As Single
        Dim P258 As Single
        Dim P259 As Single
        Dim P260 As Single
        Dim P261 As Single
        Dim P262 As Single
        Dim P263 As Single
        Dim P264 As Single
        Dim P265 As Single
        Dim P266 As Single
        Dim P267 As Single
        Dim P268 As Single
        Dim P269 As Single
        Dim P270 As Single
        Dim P271 As Byte
        Dim P272 As String
        Dim P273 As Single
        Dim P274 As Single
        Dim P275 As Single
        Dim P276 As Single
        Dim P277 As Single
        Dim P278 As Single
        Dim P279 As Single
        Dim P280 As Single
        Dim P281 As Single
        Dim P282 As Single
        Dim P283 As Single
        Dim P284 As Single
        Dim P285 As Single
        Dim P286 As Single
        Dim P287 As Single
        Dim P288 As Single
        Dim P289 As Single
        Dim P290 As Single
        Dim P291 As Single
        Dim P292 As Single
        Dim P293 As Single
        Dim P294 As Single
        Dim P295 As Single
        Dim P296 As Single
        Dim P297 As Single
        Dim P298 As Single
        Dim P299 As Single
        Dim P300 As Single
        Dim P301 As Single
        Dim P302 As Single
        Dim P303 As Single
        Dim P304 As Single
        Dim P305 As Single
        Dim P306 As Single
        Dim P307 As Single
        Dim P308 As Single
        Dim P309 As Single
        Dim P310 As Single
        Dim P311 As Single
        Dim P312 As Single
        Dim P313 As Single
        Dim P314 As Single
        Dim P315 As Single
        Dim P316 As Single
        Dim P317 As Single
        Dim P318 As Single
        Dim P319 As Single
        Dim P320 As Single
        Dim P321 As Single
        Dim P322 As Single
        Dim P323 As Single
        Dim P324 As Single
        Dim P325 As Single
        Dim P326 As Single
        Dim P327 As Single
        Dim P328 As Single
        Dim P329 As Single
        Dim P330 As Byte
        Dim P331 As String
        Dim P332 As Single
        Dim P333 As Single
        Dim P334 As Single
        Dim P335 As Single
        Dim P336 As Single
        Dim P337 As Single
        Dim P338 As Single
        Dim P339 As Single
        Dim P340 As Single
        Dim P341 As Single
        Dim P342 As Single
        Dim P343 As Single
        Dim P344 As Single
        Dim P345 As Single
        Dim P346 As Single
        Dim P347 As Single
        Dim P348 As Single
        Dim P349 As Single
        Dim P350 As Single
        Dim P351 As Single
        Dim P352 As Single
        Dim P353 As Single
        Dim P354 As Single
        Dim P355 As Single
        Dim P356 As Single
        Dim P357 As Single
        Dim P358 As Single
        Dim P359 As Single
        Dim P360 As Single
        Dim P361 As Single
        Dim P362 As Single
        Dim P363 As Single
        Dim P364 As Single
        Dim P365 As Single
        Dim P366 As Single
        Dim P367 As Single
        Dim P368 As Single
        Dim P369 As Single
        Dim P370 As Single
        Dim P371 As Single
        Dim P372 As Single
        Dim P373 As Single
        Dim P374 As Single
        Dim P375 As Single
        Dim P376 As Single
        Dim P377 As Single
        Dim P378 As Single
        Dim P379 As Single
        Dim P380 As Single
        Dim P381 As Single
        Dim P382 As Single
        Dim P383 As Single
        Dim P384 As Single
        Dim P385 As Single
        Dim P386 As Single
        Dim P387 As Single
        Dim P388 As String
        Dim P389 As Single
        Dim P390 As Single
        Dim P391 As String
        Dim P392a As Single
        Dim P392b As Single
        Dim P392c As Single
        Dim P392d As Single
        Dim P393 As Single
        Dim P394 As String
        Dim P395 As String
        Dim P396 As String
        Dim P397 As String
        Dim P398 As String
        Dim P399 As String
        Dim P400 As String
        Dim P401 As String
        Dim P402 As String
        Dim P403 As String
        Dim P404 As String
        Dim P405 As String
        Dim P406 As Single
        Dim P407 As Byte
        Dim P408 As String
        Dim P409 As String
        Dim P410 As Single
        Dim P411 As Byte
        Dim P412 As String
        Dim P413 As String
        Dim P414 As Single
        Dim P415 As Byte
        Dim P416 As String
        Dim P417 As String
        Dim P418 As Single
        Dim P419 As Byte
        Dim P420 As String
        Dim P421 As String
        Dim P422 As String
        Dim P423 As String
        Dim P424 As String
        Dim P425 As String
        Dim P426 As Single
        Dim P427 As Single
        Dim P428 As Single
        Dim P429 As Single
        ''' <summary>
        ''' ReadFile allocates eleven slots and uses ten. Slots 0 to 9 are read and written as
        ''' 49-byte Des1 records, 490 bytes in all, and slot 10 is never stored. WriteFile needs at
        ''' least ten entries here.
        ''' </summary>
        Dim Des() As Des1
        ''' <summary>
        ''' ReadFile allocates six slots and uses five. Slots 0 to 4 are read and written as 48-byte
        ''' Des2 records, 240 bytes in all, and slot 5 stays at default values. WriteFile needs at
        ''' least five entries.
        ''' </summary>
        Dim Des48() As Des2
        Dim PZ401 As String
        Dim PZ402 As Single
        Dim PZ403 As Single
        Dim PZ404 As String
        Dim PZ405 As Single
        Dim PZ406 As Single
        Dim P430 As Single
        Dim P431 As Single
        Dim P432 As Single
        Dim P433 As String
        Dim P434 As String
        Dim P435 As String
        Dim P436 As String
        Dim P437 As String
        Dim P438 As String
        Dim P439 As String
        Dim P440 As String
        Dim P441 As String
        Dim P442 As String
        Dim P443 As String
        Dim P444 As String
        Dim P445 As Single
        Dim P446 As Byte
        Dim P447 As String
        Dim P448 As String
        Dim P449 As Single
        Dim P450 As Byte
        Dim P451 As String
        Dim P452 As String
        Dim P453 As Single
        Dim P454 As Byte
        Dim P455 As String
        Dim P456 As String
        Dim P457 As Single
        Dim P458 As Byte
        Dim P459 As String
        Dim P460 As String
        Dim P461 As Byte
        Dim P462 As Byte
        Dim P463 As Byte
        Dim P464 As Byte
        ''' <summary>
        ''' ReadFile never sets this and WriteFile never reads it, so it lives only in memory.
        ''' KopXar carries it over like any other String field.
        ''' </summary>
        Dim FixString As String
    End Structure

    ''' <summary>
    ''' Holds one record of the Most table, 119 bytes on disk in declaration order. That is 28
    ''' Singles (112 bytes), the Int32 Pd2 and three single bytes, with no alignment padding
    ''' anywhere. Ten of these follow P73 in each sub-item, 1190 bytes in all.
    ''' </summary>
    Public Structure MostS
        Dim VesP As Single
        Dim Vis As Single
        Dim Zestk As Single
        Dim Pd1 As Single
        ''' <summary>
        ''' Pd2 is the only Int32 in the record, read with ReadInt32 and written through the Integer
        ''' overload. Changing it to Single would keep the record length but change how its four
        ''' bytes are read.
        ''' </summary>
        Dim Pd2 As Integer
        Dim Pd3 As Single
        Dim Pd4 As Single
        Dim Pd5 As Single
        Dim Pd6 As Single
        Dim Pd7 As Single
        Dim Pd8 As Single
        Dim Pd9 As Single
        Dim Pd10 As Single
        Dim Pd11 As Single
        Dim Pd12 As Single
        Dim Pd13 As Single
        Dim Pd14 As Single
        Dim Pd15 As Single
        Dim Pd16 As Single
        Dim Pd17 As Single
        Dim Pd18 As Single
        Dim Pd19 As Single
        Dim Pd20 As Single
        Dim Pd21 As Single
        ''' <summary>
        ''' These three Byte fields are read and written as one byte each, back to back. Pd25 starts
        ''' right after them, so changing any of these types moves the last five Singles.
        ''' </summary>
        Dim EstLiMost As Byte
        Dim Rulevie As Byte
        Dim xbt1 As Byte
        Dim Pd25 As Single
        Dim Pd26 As Single
        Dim Pd27 As Single
        Dim Pd28 As Single
        Dim Pd29 As Single
    End Structure

    ''' <summary>
    ''' Holds one 49-byte record: Ds0 as a 16-byte text slot through noCD and z, eight Singles and
    ''' the trailing Byte Ds9.
    ''' </summary>
    Public Structure Des1
        Dim Ds0 As String
        Dim Ds1 As Single
        Dim Ds2 As Single
        Dim Ds3 As Single
        Dim Ds4 As Single
        Dim Ds5 As Single
        Dim Ds6 As Single
        Dim Ds7 As Single
        Dim Ds8 As Single
        Dim Ds9 As Byte
    End Structure

    ''' <summary>
    ''' Same as Des1 without the trailing Byte, so each record is 48 bytes. The two types are not
    ''' interchangeable on disk.
    ''' </summary>
    Public Structure Des2
        Dim Ds0 As String
        Dim Ds1 As Single
        Dim Ds2 As Single
        Dim Ds3 As Single
        Dim Ds4 As Single
        Dim Ds5 As Single
        Dim Ds6 As Single
        Dim Ds7 As Single
        Dim Ds8 As Single
    End Structure

    ''' <summary>
    ''' DD and cpXar are public module-level state, reachable from the whole program. The read and
    ''' write functions here take their data by parameter instead, so loading into DD is up to the
    ''' caller, as in ReadFile(path, DD).
    ''' </summary>
    Public DD As FileData
    Public cpXar As XarData

    ''' <summary>
    ''' A copy of a set that shares no array with its source: Most, Des and Des48 are cloned.
    ''' </summary>
    Function KopXar(ByVal X As XarData) As XarData
        ' X arrives ByVal, so its scalar and String fields are already a separate copy, but the
        ' three arrays would still be shared with the source. Cloning each gives new arrays. Their
        ' elements are structures whose only reference fields are Strings, which are immutable, so
        ' Clone's element copies are enough. All three arrays must be non-Nothing, as they are
        ' after ReadFile, before calling this.
        X.Most = X.Most.Clone()
        X.Des = X.Des.Clone()
        X.Des48 = X.Des48.Clone()
        Return X
    End Function
    ''' <summary>
    ''' OpD is the text that ReadOpis fills from a file and SaveOpis encodes back. SaveOpis writes
    ''' whatever it holds at the moment of the call.
    ''' </summary>
    Public OpD As String
    ''' <summary>
    ''' CD is scratch padding text. z refills it on every call and Probel also sets it before use,
    ''' so neither depends on a value left by the other.
    ''' </summary>
    Private CD As String
    ''' <summary>
    ''' sr and c hold Split results for noCD and z respectively. Each call overwrites them, so they
    ''' carry nothing useful between calls.
    ''' </summary>
    Private sr() As String
    ''' <summary>
    ''' buff is the byte scratch array for z and zName. Each call assigns a freshly built array to
    ''' it, so an array already returned to a caller is not altered by a later call.
    ''' </summary>
    Private buff As Byte()
    Private c() As String

    ''' <summary>
    ''' Turns a decoded 16-byte slot into a string through the ByRef Poluch. It keeps the text
    ''' before the first null character when that text holds anything besides spaces; otherwise the
    ''' result is a null character followed by 100 more, 101 in all. For example, ABC followed by 13
    ''' zero bytes gives ABC, while a slot that starts with a zero byte, or holds only spaces before
    ''' one, gives the 101-null string. The Boolean result is never assigned, so it is False.
    ''' </summary>
    Function noCD(ByRef Poluch As String, ByVal Dano As String) As Boolean
        ' Splitting on the null character makes sr(0) everything before the first null, or the
        ' whole slot when it has no null.
        sr = Split(Dano, vbNullChar)
        ' Trim removes spaces but not null characters, and it is used only for this test. A kept
        ' value retains any leading or trailing spaces, which z drops when the field is written.
        If Len(Trim(sr(0))) > 0 Then
            Poluch = sr(0)
        Else
            ' The 101-null form writes back as an empty field, because z keeps only the text
            ' before its first null and then adds one zero byte and padding.
            Poluch = New String(Chr(0), 100)
            Poluch = vbNullChar & Poluch
        End If
    End Function

    ''' <summary>
    ''' Encodes one text field into exactly 16 bytes. After trimming it keeps the part before the
    ''' first null, appends one null and the 100 Chr(205) characters of CD, encodes with
    ''' Encoding.Default and cuts the result to 16 bytes. Where each character encodes to one byte,
    ''' ABC becomes A, B, C, a zero byte and 12 padding bytes. An empty value becomes a zero byte
    ''' and 15 padding bytes. Text of 16 or more characters keeps its first 16 bytes and has no zero
    ''' byte.
    ''' </summary>
    Private Function z(ByVal text As String) As Byte()
        CD = New String(Chr(205), 100)
        ReDim buff(-1)
        ' Spaces are trimmed before the split, so leading spaces that noCD kept are dropped on
        ' write, and a field of only spaces writes as empty.
        text = Trim(text)
        ' Only c(0), the part before the first null, is used. A field in noCD's 101-null form, or
        ' one with text after an embedded null, writes just its leading text.
        c = Split(text, vbNullChar)
        ' The null placed after the text becomes the zero byte that noCD splits on when the file
        ' is read back.
        text = c(0) & vbNullChar & CD
        buff = System.Text.Encoding.Default.GetBytes(text)
        ' An upper bound of 15 leaves 16 bytes. The null and the 100 padding characters make the
        ' encoded text at least 101 bytes long, so this step always cuts and never extends.
        ReDim Preserve buff(15)
        Return buff
    End Function

    ''' <summary>
    ''' Encodes the item name into exactly 32 bytes with Encoding.Default, with no trimming or null
    ''' handling. ReDim Preserve pads shorter results with zero bytes and cuts longer ones. Because
    ''' ReadFile decodes all 32 bytes into text1, a name read and written unchanged gives back the
    ''' same bytes whenever decoding and re-encoding in the current code page do.
    ''' </summary>
    Private Function zName(ByVal text As String) As Byte()
        ReDim buff(-1)
        buff = System.Text.Encoding.Default.GetBytes(text)
        ' An upper bound of 31 means 32 bytes: a 5-byte name gets 27 zero bytes added, and a
        ' 40-byte name loses its last 8.
        ReDim Preserve buff(31)
        zName = buff
    End Function

    ''' <summary>
    ''' Builds a null-padded string from Dano through the ByRef Poluch. The Boolean result is never
    ''' assigned, so it is False.
    ''' </summary>
    Function Probel(ByVal Dano As String, ByRef Poluch As String) As Boolean
        Dano = Trim(Dano)
        ' Checked after Trim, so a value of only spaces also yields the single null character.
        If Dano = "" Then
            Poluch = Chr(0)
            Exit Function
        End If
        ' Probel sets CD to 100 null characters. z resets CD to its own padding at the start of
        ' every call, so this value never reaches z's output.
        CD = New String(Chr(0), 100)
        If Len(CD) = 0 Then
            Poluch = Dano
        Else
            If Len(CD) = 1 Then
                Poluch = Dano & vbNullChar
            Else
                ' With CD just set to 100 characters, the length tests lead here. The result is
                ' the trimmed text, one null and 100 more: for example, a value of AB with a space
                ' on each side gives AB plus 101 nulls, 103 characters.
                Poluch = Dano & vbNullChar & CD
            End If
        End If
    End Function

    ''' <summary>
    ''' Layout: an Int32 header, an Int32 item count, then for each item an Int32 id, 32 name bytes,
    ''' an Int32 sub-item count and that many 4389-byte sub-items, all numbers little-endian as
    ''' BinaryReader reads them. For example, one item with two sub-items is 8 + 40 + 2 * 4389 =
    ''' 8826 bytes. It returns False and leaves File untouched when the path does not exist.
    ''' </summary>
    Function ReadFile(ByVal Path As String, ByRef File As FileData) As Boolean
        ' The file is parsed into the local F and copied to File only after every item has been
        ' read. An exception partway, such as EndOfStreamException from a file that ends early, is
        ' not caught here and reaches the caller, with Using closing the stream and the caller's
        ' File left as it was.
        Dim F As New FileData

        If IO.File.Exists(Path) = True Then
            Using bs As New IO.FileStream(Path, IO.FileMode.Open, IO.FileAccess.Read)
                ' Numbers are read little-endian, as BinaryReader always does. Text is decoded
                ' with Encoding.Default, which is the system ANSI code page on .NET Framework and
                ' UTF-8 on .NET Core and later, so the same file can decode differently under the
                ' two.
                Dim br As New IO.BinaryReader(bs)
                F.header = br.ReadInt32()
                F.CountOfItems = br.ReadInt32()
                ' Data is sized to exactly CountOfItems entries. A count of zero gives an empty
                ' array and skips the loop, so a file holding just the two leading Int32s reads as
                ' a FileData with no items.
                ReDim F.Data(0 To F.CountOfItems - 1)
                For nD As Integer = 0 To F.CountOfItems - 1
                    With F.Data(nD)
                        .id = br.ReadInt32
                        ' All 32 bytes become text1, trailing zeros included as null characters.
                        ' Unlike the 16-byte slots, this field does not pass through noCD.
                        .text1 = System.Text.Encoding.Default.GetString(br.ReadBytes(32))
                        .CountOfSubItems = br.ReadInt32()
                        ' Data is sized to exactly CountOfSubItems entries; a count of zero leaves
                        ' an item with an empty Data array and moves straight on to the next
                        ' item's id.
                        ReDim .Data(0 To .CountOfSubItems - 1)
                        For nS As Integer = 0 To .CountOfSubItems - 1
                            With .Data(nS)
                                .c2111 = br.ReadInt32
                                .Ves = br.ReadSingle
                                .Speed = br.ReadSingle
                                .GearSpeedFactor = br.ReadSingle
                                .RedZoneOborot = br.ReadSingle
                                .RPMmax = br.ReadSingle
                                .RPMmin = br.ReadSingle
                                .Power_idling_RPM_max = br.ReadSingle
                                .Power_redline_RPM_min = br.ReadSingle
                                .P10 = br.ReadSingle
                                .P11 = br.ReadSingle
                                .P12 = br.ReadSingle
                                .P13 = br.ReadSingle
                                .P14 = br.ReadSingle
                                .P15 = br.ReadSingle
                                .P16 = br.ReadSingle
                                .P17 = br.ReadSingle
                                .P18 = br.ReadSingle
                                .P19 = br.ReadSingle
                                .P20 = br.ReadSingle
                                .P21 = br.ReadSingle
                                .P22 = br.ReadSingle
                                .P23 = br.ReadSingle
                                .P24 = br.ReadSingle
                                .P25 = br.ReadSingle
                                .P26 = br.ReadSingle
                                .P27 = br.ReadSingle
                                .P28 = br.ReadSingle
                                .P29 = br.ReadSingle
                                .P30 = br.ReadSingle
                                .P31 = br.ReadSingle
                                .P32 = br.ReadSingle
                                .P33 = br.ReadSingle
                                .P34 = br.ReadSingle
                                .P35 = br.ReadSingle
                                .P36 = br.ReadSingle
                                .P37 = br.ReadSingle
                                .P38 = br.ReadSingle
                                .P39 = br.ReadSingle
                                .P40 = br.ReadSingle
                                .P41 = br.ReadSingle
                                .P42 = br.ReadSingle
                                .P43 = br.ReadSingle
                                .P44 = br.ReadSingle
                                .P45 = br.ReadSingle
                                .P46 = br.ReadSingle
                                .P47 = br.ReadSingle
                                .P48 = br.ReadSingle
                                .P49 = br.ReadSingle
                                .P50 = br.ReadSingle
                                .P51 = br.ReadSingle
                                .P52 = br.ReadSingle
                                .P53 = br.ReadSingle
                                .P54 = br.ReadSingle
                                .P55 = br.ReadSingle
                                .P56 = br.ReadSingle
                                .P57 = br.ReadSingle
                                .P58 = br.ReadSingle
                                .P59 = br.ReadSingle
                                .P60 = br.ReadSingle
                                .P61 = br.ReadSingle
                                .P62 = br.ReadSingle
                                .P63 = br.ReadSingle
                                .P64 = br.ReadSingle
                                .P65 = br.ReadSingle
                                .P66 = br.ReadSingle
                                .P67 = br.ReadSingle
                                .P68 = br.ReadSingle
                                .P69 = br.ReadSingle
                                .P70 = br.ReadSingle
                                .P71 = br.ReadSingle
                                .P72 = br.ReadSingle
                                .P73 = br.ReadSingle
                                ReDim .Most(0 To 10)
                                ' Exactly ten 119-byte records follow P73, whatever the array
                                ' size. The count of ten is fixed in the code and is not stored in
                                ' the file.
                                For i As Integer = 0 To 9
                                    .Most(i).VesP = br.ReadSingle
                                    .Most(i).Vis = br.ReadSingle
                                    .Most(i).Zestk = br.ReadSingle
                                    .Most(i).Pd1 = br.ReadSingle
                                    .Most(i).Pd2 = br.ReadInt32
                                    .Most(i).Pd3 = br.ReadSingle
                                    .Most(i).Pd4 = br.ReadSingle
                                    .Most(i).Pd5 = br.ReadSingle
                                    .Most(i).Pd6 = br.ReadSingle
                                    .Most(i).Pd7 = br.ReadSingle
                                    .Most(i).Pd8 = br.ReadSingle
                                    .Most(i).Pd9 = br.ReadSingle
                                    .Most(i).Pd10 = br.ReadSingle
                                    .Most(i).Pd11 = br.ReadSingle
                                    .Most(i).Pd12 = br.ReadSingle
                                    .Most(i).Pd13 = br.ReadSingle
                                    .Most(i).Pd14 = br.ReadSingle
                                    .Most(i).Pd15 = br.ReadSingle
                                    .Most(i).Pd16 = br.ReadSingle
                                    .Most(i).Pd17 = br.ReadSingle
                                    .Most(i).Pd18 = br.ReadSingle
                                    .Most(i).Pd19 = br.ReadSingle
                                    .Most(i).Pd20 = br.ReadSingle
                                    .Most(i).Pd21 = br.ReadSingle
                                    .Most(i).EstLiMost = br.ReadByte
                                    .Most(i).Rulevie = br.ReadByte
                                    .Most(i).xbt1 = br.ReadByte
                                    .Most(i).Pd25 = br.ReadSingle
                                    .Most(i).Pd26 = br.ReadSingle
                                    .Most(i).Pd27 = br.ReadSingle
                                    .Most(i).Pd28 = br.ReadSingle
                                    .Most(i).Pd29 = br.ReadSingle
                                Next
                                .P74 = br.ReadSingle
                                .P75 = br.ReadSingle
                                .P76 = br.ReadSingle
                                .P77 = br.ReadSingle
                                .P78 = br.ReadSingle
                                .P79 = br.ReadSingle
                                .P80 = br.ReadSingle
                                .xbt2 = br.ReadByte
                                .P82 = br.ReadSingle
                                .P83 = br.ReadSingle
                                .P84 = br.ReadByte
                                .P85 = br.ReadByte
                                .P86 = br.ReadByte
                                .P87 = br.ReadByte
                                .P88 = br.ReadByte
                                .P89 = br.ReadByte
                                .P90 = br.ReadByte
                                .P91 = br.ReadSingle
                                .P92 = br.ReadByte
                                .P93 = br.ReadByte
                                .PZ91 = br.ReadByte
                                .PZ92 = br.ReadByte
                                .PZ93 = br.ReadByte
                                .PZ94 = br.ReadByte
                                .PZ95 = br.ReadByte
                                .P97 = br.ReadByte
                                .PZ96 = br.ReadByte
                                .P98 = br.ReadSingle
                                .P99 = br.ReadSingle
                                .P100 = br.ReadSingle
                                .P101 = br.ReadSingle
                                .P102 = br.ReadSingle
                                .P103 = br.ReadSingle
                                .P104 = br.ReadByte
                                .P105 = br.ReadSingle
                                .P106 = br.ReadSingle
                                .P107 = br.ReadSingle
                                .P108 = br.ReadSingle
                                .P109 = br.ReadSingle
                                .P110 = br.ReadSingle
                                .P111 = br.ReadSingle
                                .P112 = br.ReadSingle
                                .P113 = br.ReadSingle
                                .P114 = br.ReadSingle
                                .P115 = br.ReadSingle
                                .P116 = br.ReadSingle
                                .P117 = br.ReadSingle
                                .P118 = br.ReadInt32
                                .P125 = br.ReadInt32
                                .P126 = br.ReadSingle
                                .P127 = br.ReadSingle
                                .P128 = br.ReadSingle
                                .P129 = br.ReadSingle
                                .P130 = br.ReadSingle
                                .P131 = br.ReadSingle
                                .P132 = br.ReadSingle
                                .P133 = br.ReadSingle
                                .P134 = br.ReadSingle
                                .P135 = br.ReadSingle
                                .P136 = br.ReadSingle
                                .P137 = br.ReadSingle
                                .P138 = br.ReadSingle
                                .P139 = br.ReadSingle
                                .P140 = br.ReadSingle
                                .P141 = br.ReadSingle
                                .P142 = br.ReadSingle
                                .P143 = br.ReadSingle
                                .P144 = br.ReadSingle
                                .P145 = br.ReadSingle
                                .P146 = br.ReadSingle
                                .P147 = br.ReadSingle
                                .P148 = br.ReadSingle
                                .P149 = br.ReadSingle
                                .P150 = br.ReadSingle
                                .P151 = br.ReadSingle
                                .P152 = br.ReadSingle
                                .P153 = br.ReadSingle
                                .P154 = br.ReadSingle
                                .P155 = br.ReadSingle
                                .P156 = br.ReadSingle
                                .P157 = br.ReadSingle
                                .P158 = br.ReadSingle
                                .P159 = br.ReadSingle
                                .P160 = br.ReadSingle
                                ' noCD receives each 16-byte slot decoded in full and stores its
                                ' string into the field through ByRef; its own result is ignored
                                ' everywhere.
                                noCD(.Steklo1, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.Steklo2, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                .P163 = br.ReadSingle
                                .P164 = br.ReadSingle
                                .P165 = br.ReadSingle
                                .P166 = br.ReadSingle
                                .P167 = br.ReadSingle
                                .P168 = br.ReadSingle
                                .P169 = br.ReadSingle
                                .P170 = br.ReadSingle
                                .P171 = br.ReadSingle
                                .P172 = br.ReadSingle
                                .P173 = br.ReadSingle
                                .P174 = br.ReadSingle
                                .P175 = br.ReadSingle
                                .P176 = br.ReadSingle
                                .P177 = br.ReadSingle
                                .P178 = br.ReadSingle
                                .P179 = br.ReadSingle
                                .P180 = br.ReadSingle
                                .P181 = br.ReadSingle
                                .P182 = br.ReadSingle
                                .P183 = br.ReadSingle
                                .P184 = br.ReadSingle
                                .P185 = br.ReadSingle
                                .P186 = br.ReadSingle
                                .P187 = br.ReadSingle
                                .P188 = br.ReadSingle
                                .P189 = br.ReadSingle
                                .P190 = br.ReadSingle
                                .P191 = br.ReadSingle
                                .P192 = br.ReadSingle
                                .P193 = br.ReadSingle
                                .P194 = br.ReadSingle
                                .P195 = br.ReadSingle
                                .P196 = br.ReadSingle
                                .P197 = br.ReadSingle
                                .P198 = br.ReadSingle
                                .P199 = br.ReadSingle
                                .P200 = br.ReadSingle
                                .P201 = br.ReadSingle
                                .P202 = br.ReadSingle
                                .P203 = br.ReadSingle
                                .P204 = br.ReadSingle
                                .P205 = br.ReadSingle
                                .P206 = br.ReadSingle
                                .P207 = br.ReadSingle
                                .P208 = br.ReadSingle
                                .P209 = br.ReadSingle
                                .P210 = br.ReadSingle
                                .P211 = br.ReadSingle
                                .P212 = br.ReadSingle
                                .P213 = br.ReadByte
                                noCD(.Engine_on, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.Engine_off, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.Engine_on_nf, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.Engine, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                .P214 = br.ReadSingle
                                .P215 = br.ReadSingle
                                .P216 = br.ReadSingle
                                .P217 = br.ReadSingle
                                .P218 = br.ReadSingle
                                .P219 = br.ReadSingle
                                .P220 = br.ReadSingle
                                .P221 = br.ReadSingle
                                .P222 = br.ReadSingle
                                .P223 = br.ReadSingle
                                .P224 = br.ReadSingle
                                .P225 = br.ReadSingle
                                .P226 = br.ReadSingle
                                .P227 = br.ReadSingle
                                .P228 = br.ReadSingle
                                .P229 = br.ReadSingle
                                .P230 = br.ReadSingle
                                .P231 = br.ReadSingle
                                .P232 = br.ReadSingle
                                .P233 = br.ReadSingle
                                .P234 = br.ReadSingle
                                .P235 = br.ReadSingle
                                .P236 = br.ReadSingle
                                .P237 = br.ReadSingle
                                .P238 = br.ReadSingle
                                .P239 = br.ReadSingle
                                .P240 = br.ReadSingle
                                .P241 = br.ReadSingle
                                .P242 = br.ReadSingle
                                .P243 = br.ReadSingle
                                .P244 = br.ReadSingle
                                .P245 = br.ReadSingle
                                .P246 = br.ReadSingle
                                .P247 = br.ReadSingle
                                .P248 = br.ReadSingle
                                .P249 = br.ReadSingle
                                .P250 = br.ReadSingle

                                .P251 = br.ReadSingle
                                .P252 = br.ReadSingle
                                .P253 = br.ReadSingle
                                .P254 = br.ReadSingle
                                .P255 = br.ReadSingle
                                .P256 = br.ReadSingle
                                .P257 = br.ReadSingle
                                .P258 = br.ReadSingle
                                .P259 = br.ReadSingle
                                .P260 = br.ReadSingle
                                .P261 = br.ReadSingle
                                .P262 = br.ReadSingle
                                .P263 = br.ReadSingle
                                .P264 = br.ReadSingle
                                .P265 = br.ReadSingle
                                .P266 = br.ReadSingle
                                .P267 = br.ReadSingle
                                .P268 = br.ReadSingle
                                .P269 = br.ReadSingle
                                .P270 = br.ReadSingle
                                .P271 = br.ReadByte
                                noCD(.P272, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                .P273 = br.ReadSingle
                                .P274 = br.ReadSingle
                                .P275 = br.ReadSingle
                                .P276 = br.ReadSingle
                                .P277 = br.ReadSingle
                                .P278 = br.ReadSingle
                                .P279 = br.ReadSingle
                                .P280 = br.ReadSingle
                                .P281 = br.ReadSingle
                                .P282 = br.ReadSingle
                                .P283 = br.ReadSingle
                                .P284 = br.ReadSingle
                                .P285 = br.ReadSingle
                                .P286 = br.ReadSingle
                                .P287 = br.ReadSingle
                                .P288 = br.ReadSingle
                                .P289 = br.ReadSingle
                                .P290 = br.ReadSingle
                                .P291 = br.ReadSingle
                                .P292 = br.ReadSingle
                                .P293 = br.ReadSingle
                                .P294 = br.ReadSingle
                                .P295 = br.ReadSingle
                                .P296 = br.ReadSingle
                                .P297 = br.ReadSingle
                                .P298 = br.ReadSingle
                                .P299 = br.ReadSingle
                                .P300 = br.ReadSingle
                                .P301 = br.ReadSingle
                                .P302 = br.ReadSingle
                                .P303 = br.ReadSingle
                                .P304 = br.ReadSingle
                                .P305 = br.ReadSingle
                                .P306 = br.ReadSingle
                                .P307 = br.ReadSingle
                                .P308 = br.ReadSingle
                                .P309 = br.ReadSingle
                                .P310 = br.ReadSingle
                                .P311 = br.ReadSingle
                                .P312 = br.ReadSingle
                                .P313 = br.ReadSingle
                                .P314 = br.ReadSingle
                                .P315 = br.ReadSingle
                                .P316 = br.ReadSingle
                                .P317 = br.ReadSingle
                                .P318 = br.ReadSingle
                                .P319 = br.ReadSingle
                                .P320 = br.ReadSingle
                                .P321 = br.ReadSingle
                                .P322 = br.ReadSingle
                                .P323 = br.ReadSingle
                                .P324 = br.ReadSingle
                                .P325 = br.ReadSingle
                                .P326 = br.ReadSingle
                                .P327 = br.ReadSingle
                                .P328 = br.ReadSingle
                                .P329 = br.ReadSingle
                                .P330 = br.ReadByte
                                noCD(.P331, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                .P332 = br.ReadSingle
                                .P333 = br.ReadSingle
                                .P334 = br.ReadSingle
                                .P335 = br.ReadSingle
                                .P336 = br.ReadSingle
                                .P337 = br.ReadSingle
                                .P338 = br.ReadSingle
                                .P339 = br.ReadSingle
                                .P340 = br.ReadSingle
                                .P341 = br.ReadSingle
                                .P342 = br.ReadSingle
                                .P343 = br.ReadSingle
                                .P344 = br.ReadSingle
                                .P345 = br.ReadSingle
                                .P346 = br.ReadSingle
                                .P347 = br.ReadSingle
                                .P348 = br.ReadSingle
                                .P349 = br.ReadSingle
                                .P350 = br.ReadSingle
                                .P351 = br.ReadSingle
                                .P352 = br.ReadSingle
                                .P353 = br.ReadSingle
                                .P354 = br.ReadSingle
                                .P355 = br.ReadSingle
                                .P356 = br.ReadSingle
                                .P357 = br.ReadSingle
                                .P358 = br.ReadSingle
                                .P359 = br.ReadSingle
                                .P360 = br.ReadSingle
                                .P361 = br.ReadSingle
                                .P362 = br.ReadSingle
                                .P363 = br.ReadSingle
                                .P364 = br.ReadSingle
                                .P365 = br.ReadSingle
                                .P366 = br.ReadSingle
                                .P367 = br.ReadSingle
                                .P368 = br.ReadSingle
                                .P369 = br.ReadSingle
                                .P370 = br.ReadSingle
                                .P371 = br.ReadSingle
                                .P372 = br.ReadSingle
                                .P373 = br.ReadSingle
                                .P374 = br.ReadSingle
                                .P375 = br.ReadSingle
                                .P376 = br.ReadSingle
                                .P377 = br.ReadSingle
                                .P378 = br.ReadSingle
                                .P379 = br.ReadSingle
                                .P380 = br.ReadSingle
                                .P381 = br.ReadSingle
                                .P382 = br.ReadSingle
                                .P383 = br.ReadSingle
                                .P384 = br.ReadSingle
                                .P385 = br.ReadSingle
                                .P386 = br.ReadSingle
                                .P387 = br.ReadSingle
                                noCD(.P388, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                .P389 = br.ReadSingle
                                .P390 = br.ReadSingle
                                noCD(.P391, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                .P392a = br.ReadSingle
                                .P392b = br.ReadSingle
                                .P392c = br.ReadSingle
                                .P392d = br.ReadSingle
                                .P393 = br.ReadSingle
                                noCD(.P394, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P395, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P396, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P397, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P398, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P399, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P400, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P401, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P402, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P403, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P404, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P405, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                .P406 = br.ReadSingle
                                .P407 = br.ReadByte
                                noCD(.P408, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P409, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                .P410 = br.ReadSingle
                                .P411 = br.ReadByte
                                noCD(.P412, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P413, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                .P414 = br.ReadSingle
                                .P415 = br.ReadByte
                                noCD(.P416, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P417, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                .P418 = br.ReadSingle
                                .P419 = br.ReadByte
                                noCD(.P420, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P421, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P422, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P423, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P424, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P425, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                .P426 = br.ReadSingle
                                .P427 = br.ReadSingle
                                .P428 = br.ReadSingle
                                .P429 = br.ReadSingle
                                ReDim .Des(0 To 10)
                                ' These ten 49-byte Des records are followed by five 48-byte Des48
                                ' records, so the two tables take 490 + 240 = 730 bytes of each
                                ' sub-item.
                                For i As Integer = 0 To 9
                                    noCD(.Des(i).Ds0, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                    .Des(i).Ds1 = br.ReadSingle
                                    .Des(i).Ds2 = br.ReadSingle
                                    .Des(i).Ds3 = br.ReadSingle
                                    .Des(i).Ds4 = br.ReadSingle
                                    .Des(i).Ds5 = br.ReadSingle
                                    .Des(i).Ds6 = br.ReadSingle
                                    .Des(i).Ds7 = br.ReadSingle
                                    .Des(i).Ds8 = br.ReadSingle
                                    .Des(i).Ds9 = br.ReadByte
                                Next i
                                ReDim .Des48(0 To 5)
                                For i As Integer = 0 To 4
                                    noCD(.Des48(i).Ds0, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                    .Des48(i).Ds1 = br.ReadSingle
                                    .Des48(i).Ds2 = br.ReadSingle
                                    .Des48(i).Ds3 = br.ReadSingle
                                    .Des48(i).Ds4 = br.ReadSingle
                                    .Des48(i).Ds5 = br.ReadSingle
                                    .Des48(i).Ds6 = br.ReadSingle
                                    .Des48(i).Ds7 = br.ReadSingle
                                    .Des48(i).Ds8 = br.ReadSingle
                                Next i
                                noCD(.PZ401, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                .PZ402 = br.ReadSingle
                                .PZ403 = br.ReadSingle
                                noCD(.PZ404, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                .PZ405 = br.ReadSingle
                                .PZ406 = br.ReadSingle
                                .P430 = br.ReadSingle
                                .P431 = br.ReadSingle
                                .P432 = br.ReadSingle
                                noCD(.P433, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P434, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P435, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P436, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P437, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P438, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P439, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P440, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P441, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P442, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P443, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P444, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                .P445 = br.ReadSingle
                                .P446 = br.ReadByte
                                noCD(.P447, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P448, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                .P449 = br.ReadSingle
                                .P450 = br.ReadByte
                                noCD(.P451, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P452, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                .P453 = br.ReadSingle
                                .P454 = br.ReadByte
                                noCD(.P455, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P456, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                .P457 = br.ReadSingle
                                .P458 = br.ReadByte
                                noCD(.P459, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                noCD(.P460, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
                                .P461 = br.ReadByte
                                .P462 = br.ReadByte
                                .P463 = br.ReadByte
                                ' P464 is the last of the 4389 bytes. Nothing marks the end of a
                                ' record, so the next read starts the next sub-item's c2111 or the
                                ' next item's id.
                                .P464 = br.ReadByte
                            End With
                            ' When Err.Number is above zero, this shows bs.Position, the byte
                            ' offset reached, and leaves with the still unassigned result False
                            ' and File unchanged.
                            If Err.Number > 0 Then
                                MsgBox(bs.Position)
                                Exit Function
                            End If
                        Next
                    End With
                Next
                ' Only here does the parsed data reach the caller. ReadFile becomes True, and the
                ' Using block then closes the stream.
                File = F
                ReadFile = True
            End Using
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Writes File in the layout ReadFile reads and returns True once everything is written. It
    ''' refuses an existing path unless overwrite is True. Any exception during the write is caught
    ''' and reported instead of being raised, and the result then stays False.
    ''' </summary>
    Function WriteFile(ByVal path As String, ByVal File As FileData, ByVal overwrite As Boolean) As Boolean
        If IO.File.Exists(path) And overwrite = False Then
            Return False
        End If
        Try
            ' FileMode.Create truncates an existing file as the stream opens. From here on, a
            ' caught failure leaves a file holding only the bytes written before it, not the
            ' previous contents.
            Using bs As New IO.FileStream(path, IO.FileMode.Create, IO.FileAccess.ReadWrite, IO.FileShare.ReadWrite)
                Dim bw As New IO.BinaryWriter(bs)
                bw.Write(File.header)
                bw.Write(File.CountOfItems)
                ' With File.Data(nD) works on the array element itself. File arrived ByVal, but
                ' Data is an array, which is a reference type, so the changes to id and c2111
                ' below also land in the caller's arrays.
                For nD As Integer = 0 To File.CountOfItems - 1
                    With File.Data(nD)
                        ' id is recomputed rather than trusted: 32 name bytes, plus 4 count bytes,
                        ' plus 4389 per sub-item. With two sub-items that is 2 * 4389 + 36 = 8814,
                        ' which matches the 8826-byte example less the two leading Int32s and this
                        ' id.
                        .id = 4389 * .CountOfSubItems + 36
                        bw.Write(.id)
                        ' zName always yields 32 bytes and z always yields 16. That keeps every
                        ' item and sub-item at the size ReadFile expects, however long the strings
                        ' in memory are.
                        bw.Write(zName(.text1))
                        bw.Write(.CountOfSubItems)
                        ' The loop runs on CountOfSubItems, so each of the first CountOfSubItems
                        ' entries of Data must exist with Most, Des and Des48 filled in; a gap
                        ' fails into the Catch.
                        For nS As Integer = 0 To .CountOfSubItems - 1
                            .Data(nS).c2111 = &H1121
                            bw.Write(.Data(nS).c2111)
                            bw.Write(.Data(nS).Ves)
                            bw.Write(.Data(nS).Speed)
                            bw.Write(.Data(nS).GearSpeedFactor)
                            bw.Write(.Data(nS).RedZoneOborot)
                            bw.Write(.Data(nS).RPMmax)
                            bw.Write(.Data(nS).RPMmin)
                            bw.Write(.Data(nS).Power_idling_RPM_max)
                            bw.Write(.Data(nS).Power_redline_RPM_min)
                            bw.Write(.Data(nS).P10)
                            bw.Write(.Data(nS).P11)
                            bw.Write(.Data(nS).P12)
                            bw.Write(.Data(nS).P13)
                            bw.Write(.Data(nS).P14)
                            bw.Write(.Data(nS).P15)
                            bw.Write(.Data(nS).P16)
                            bw.Write(.Data(nS).P17)
                            bw.Write(.Data(nS).P18)
                            bw.Write(.Data(nS).P19)
                            bw.Write(.Data(nS).P20)
                            bw.Write(.Data(nS).P21)
                            bw.Write(.Data(nS).P22)
                            bw.Write(.Data(nS).P23)
                            bw.Write(.Data(nS).P24)
                            bw.Write(.Data(nS).P25)
                            bw.Write(.Data(nS).P26)
                            bw.Write(.Data(nS).P27)
                            bw.Write(.Data(nS).P28)
                            bw.Write(.Data(nS).P29)
                            bw.Write(.Data(nS).P30)
                            bw.Write(.Data(nS).P31)
                            bw.Write(.Data(nS).P32)
                            bw.Write(.Data(nS).P33)
                            bw.Write(.Data(nS).P34)
                            bw.Write(.Data(nS).P35)
                            bw.Write(.Data(nS).P36)
                            bw.Write(.Data(nS).P37)
                            bw.Write(.Data(nS).P38)
                            bw.Write(.Data(nS).P39)
                            bw.Write(.Data(nS).P40)
                            bw.Write(.Data(nS).P41)
                            bw.Write(.Data(nS).P42)
                            bw.Write(.Data(nS).P43)
                            bw.Write(.Data(nS).P44)
                            bw.Write(.Data(nS).P45)
                            bw.Write(.Data(nS).P46)
                            bw.Write(.Data(nS).P47)
                            bw.Write(.Data(nS).P48)
                            bw.Write(.Data(nS).P49)
                            bw.Write(.Data(nS).P50)
                            bw.Write(.Data(nS).P51)
                            bw.Write(.Data(nS).P52)
                            bw.Write(.Data(nS).P53)
                            bw.Write(.Data(nS).P54)
                            bw.Write(.Data(nS).P55)
                            bw.Write(.Data(nS).P56)
                            bw.Write(.Data(nS).P57)
                            bw.Write(.Data(nS).P58)
                            bw.Write(.Data(nS).P59)
                            bw.Write(.Data(nS).P60)
                            bw.Write(.Data(nS).P61)
                            bw.Write(.Data(nS).P62)
                            bw.Write(.Data(nS).P63)
                            bw.Write(.Data(nS).P64)
                            bw.Write(.Data(nS).P65)
                            bw.Write(.Data(nS).P66)
                            bw.Write(.Data(nS).P67)
                            bw.Write(.Data(nS).P68)
                            bw.Write(.Data(nS).P69)
                            bw.Write(.Data(nS).P70)
                            bw.Write(.Data(nS).P71)
                            bw.Write(.Data(nS).P72)
                            bw.Write(.Data(nS).P73)
                            ' Writes Most(0) to Most(9), the ten records ReadFile expects. Most
                            ' must have at least ten entries; otherwise the index error is caught,
                            ' a message is shown and the write ends with False.
                            For i As Integer = 0 To 9
                                bw.Write(.Data(nS).Most(i).VesP)
                                bw.Write(.Data(nS).Most(i).Vis)
                                bw.Write(.Data(nS).Most(i).Zestk)
                                bw.Write(.Data(nS).Most(i).Pd1)
                                ' BinaryWriter takes its overload from the field's type. Pd2 goes
                                ' out as four Int32 bytes, and the three Byte fields below go out
                                ' as one byte each, so the types declared in MostS fix the layout.
                                bw.Write(.Data(nS).Most(i).Pd2)
                                bw.Write(.Data(nS).Most(i).Pd3)
                                bw.Write(.Data(nS).Most(i).Pd4)
                                bw.Write(.Data(nS).Most(i).Pd5)
                                bw.Write(.Data(nS).Most(i).Pd6)
                                bw.Write(.Data(nS).Most(i).Pd7)
                                bw.Write(.Data(nS).Most(i).Pd8)
                                bw.Write(.Data(nS).Most(i).Pd9)
                                bw.Write(.Data(nS).Most(i).Pd10)
                                bw.Write(.Data(nS).Most(i).Pd11)
                                bw.Write(.Data(nS).Most(i).Pd12)
                                bw.Write(.Data(nS).Most(i).Pd13)
                                bw.Write(.Data(nS).Most(i).Pd14)
                                bw.Write(.Data(nS).Most(i).Pd15)
                                bw.Write(.Data(nS).Most(i).Pd16)
                                bw.Write(.Data(nS).Most(i).Pd17)
                                bw.Write(.Data(nS).Most(i).Pd18)
                                bw.Write(.Data(nS).Most(i).Pd19)
                                bw.Write(.Data(nS).Most(i).Pd20)
                                bw.Write(.Data(nS).Most(i).Pd21)
                                bw.Write(.Data(nS).Most(i).EstLiMost)
                                bw.Write(.Data(nS).Most(i).Rulevie)
                                bw.Write(.Data(nS).Most(i).xbt1)
                                bw.Write(.Data(nS).Most(i).Pd25)
                                bw.Write(.Data(nS).Most(i).Pd26)
                                bw.Write(.Data(nS).Most(i).Pd27)
                                bw.Write(.Data(nS).Most(i).Pd28)
                                bw.Write(.Data(nS).Most(i).Pd29)
                            Next
                            bw.Write(.Data(nS).P74)
                            bw.Write(.Data(nS).P75)
                            bw.Write(.Data(nS).P76)
                            bw.Write(.Data(nS).P77)
                            bw.Write(.Data(nS).P78)
                            bw.Write(.Data(nS).P79)
                            bw.Write(.Data(nS).P80)
                            bw.Write(.Data(nS).xbt2)
                            bw.Write(.Data(nS).P82)
                            bw.Write(.Data(nS).P83)
                            bw.Write(.Data(nS).P84)
                            bw.Write(.Data(nS).P85)
                            bw.Write(.Data(nS).P86)
                            bw.Write(.Data(nS).P87)
                            bw.Write(.Data(nS).P88)
                            bw.Write(.Data(nS).P89)
                            bw.Write(.Data(nS).P90)
                            bw.Write(.Data(nS).P91)
                            bw.Write(.Data(nS).P92)
                            bw.Write(.Data(nS).P93)
                            bw.Write(.Data(nS).PZ91)
                            bw.Write(.Data(nS).PZ92)
                            bw.Write(.Data(nS).PZ93)
                            bw.Write(.Data(nS).PZ94)
                            bw.Write(.Data(nS).PZ95)
                            bw.Write(.Data(nS).P97)
                            bw.Write(.Data(nS).PZ96)
                            bw.Write(.Data(nS).P98)
                            bw.Write(.Data(nS).P99)
                            bw.Write(.Data(nS).P100)
                            bw.Write(.Data(nS).P101)
                            bw.Write(.Data(nS).P102)
                            bw.Write(.Data(nS).P103)
                            bw.Write(.Data(nS).P104)
                            bw.Write(.Data(nS).P105)
                            bw.Write(.Data(nS).P106)
                            bw.Write(.Data(nS).P107)
                            bw.Write(.Data(nS).P108)
                            bw.Write(.Data(nS).P109)
                            bw.Write(.Data(nS).P110)
                            bw.Write(.Data(nS).P111)
                            bw.Write(.Data(nS).P112)
                            bw.Write(.Data(nS).P113)
                            bw.Write(.Data(nS).P114)
                            bw.Write(.Data(nS).P115)
                            bw.Write(.Data(nS).P116)
                            bw.Write(.Data(nS).P117)
                            bw.Write(.Data(nS).P118)
                            bw.Write(.Data(nS).P125)
                            bw.Write(.Data(nS).P126)
                            bw.Write(.Data(nS).P127)
                            bw.Write(.Data(nS).P128)
                            bw.Write(.Data(nS).P129)
                            bw.Write(.Data(nS).P130)
                            bw.Write(.Data(nS).P131)
                            bw.Write(.Data(nS).P132)
                            bw.Write(.Data(nS).P133)
                            bw.Write(.Data(nS).P134)
                            bw.Write(.Data(nS).P135)
                            bw.Write(.Data(nS).P136)
                            bw.Write(.Data(nS).P137)
                            bw.Write(.Data(nS).P138)
                            bw.Write(.Data(nS).P139)
                            bw.Write(.Data(nS).P140)
                            bw.Write(.Data(nS).P141)
                            bw.Write(.Data(nS).P142)
                            bw.Write(.Data(nS).P143)
                            bw.Write(.Data(nS).P144)
                            bw.Write(.Data(nS).P145)
                            bw.Write(.Data(nS).P146)
                            bw.Write(.Data(nS).P147)
                            bw.Write(.Data(nS).P148)
                            bw.Write(.Data(nS).P149)
                            bw.Write(.Data(nS).P150)
                            bw.Write(.Data(nS).P151)
                            bw.Write(.Data(nS).P152)
                            bw.Write(.Data(nS).P153)
                            bw.Write(.Data(nS).P154)
                            bw.Write(.Data(nS).P155)
                            bw.Write(.Data(nS).P156)
                            bw.Write(.Data(nS).P157)
                            bw.Write(.Data(nS).P158)
                            bw.Write(.Data(nS).P159)
                            bw.Write(.Data(nS).P160)
                            bw.Write(z(.Data(nS).Steklo1))
                            bw.Write(z(.Data(nS).Steklo2))
                            bw.Write(.Data(nS).P163)
                            bw.Write(.Data(nS).P164)
                            bw.Write(.Data(nS).P165)
                            bw.Write(.Data(nS).P166)
                            bw.Write(.Data(nS).P167)
                            bw.Write(.Data(nS).P168)
                            bw.Write(.Data(nS).P169)
                            bw.Write(.Data(nS).P170)
                            bw.Write(.Data(nS).P171)
                            bw.Write(.Data(nS).P172)
                            bw.Write(.Data(nS).P173)
                            bw.Write(.Data(nS).P174)
                            bw.Write(.Data(nS).P175)
                            bw.Write(.Data(nS).P176)
                            bw.Write(.Data(nS).P177)
                            bw.Write(.Data(nS).P178)
                            bw.Write(.Data(nS).P179)
                            bw.Write(.Data(nS).P180)
                            bw.Write(.Data(nS).P181)
                            bw.Write(.Data(nS).P182)
                            bw.Write(.Data(nS).P183)
                            bw.Write(.Data(nS).P184)
                            bw.Write(.Data(nS).P185)
                            bw.Write(.Data(nS).P186)
                            bw.Write(.Data(nS).P187)
                            bw.Write(.Data(nS).P188)
                            bw.Write(.Data(nS).P189)
                            bw.Write(.Data(nS).P190)
                            bw.Write(.Data(nS).P191)
                            bw.Write(.Data(nS).P192)
                            bw.Write(.Data(nS).P193)
                            bw.Write(.Data(nS).P194)
                            bw.Write(.Data(nS).P195)
                            bw.Write(.Data(nS).P196)
                            bw.Write(.Data(nS).P197)
                            bw.Write(.Data(nS).P198)
                            bw.Write(.Data(nS).P199)
                            bw.Write(.Data(nS).P200)
                            bw.Write(.Data(nS).P201)
                            bw.Write(.Data(nS).P202)
                            bw.Write(.Data(nS).P203)
                            bw.Write(.Data(nS).P204)
                            bw.Write(.Data(nS).P205)
                            bw.Write(.Data(nS).P206)
                            bw.Write(.Data(nS).P207)
                            bw.Write(.Data(nS).P208)
                            bw.Write(.Data(nS).P209)
                            bw.Write(.Data(nS).P210)
                            bw.Write(.Data(nS).P211)
                            bw.Write(.Data(nS).P212)
                            bw.Write(.Data(nS).P213)
                            bw.Write(z(.Data(nS).Engine_on))
                            bw.Write(z(.Data(nS).Engine_off))
                            bw.Write(z(.Data(nS).Engine_on_nf))
                            bw.Write(z(.Data(nS).Engine))
                            bw.Write(.Data(nS).P214)
                            bw.Write(.Data(nS).P215)
                            bw.Write(.Data(nS).P216)
                            bw.Write(.Data(nS).P217)
                            bw.Write(.Data(nS).P218)
                            bw.Write(.Data(nS).P219)
                            bw.Write(.Data(nS).P220)
                            bw.Write(.Data(nS).P221)
                            bw.Write(.Data(nS).P222)
                            bw.Write(.Data(nS).P223)
                            bw.Write(.Data(nS).P224)
                            bw.Write(.Data(nS).P225)
                            bw.Write(.Data(nS).P226)
                            bw.Write(.Data(nS).P227)
                            bw.Write(.Data(nS).P228)
                            bw.Write(.Data(nS).P229)
                            bw.Write(.Data(nS).P230)
                            bw.Write(.Data(nS).P231)
                            bw.Write(.Data(nS).P232)
                            bw.Write(.Data(nS).P233)
                            bw.Write(.Data(nS).P234)
                            bw.Write(.Data(nS).P235)
                            bw.Write(.Data(nS).P236)
                            bw.Write(.Data(nS).P237)
                            bw.Write(.Data(nS).P238)
                            bw.Write(.Data(nS).P239)
                            bw.Write(.Data(nS).P240)
                            bw.Write(.Data(nS).P241)
                            bw.Write(.Data(nS).P242)
                            bw.Write(.Data(nS).P243)
                            bw.Write(.Data(nS).P244)
                            bw.Write(.Data(nS).P245)
                            bw.Write(.Data(nS).P246)
                            bw.Write(.Data(nS).P247)
                            bw.Write(.Data(nS).P248)
                            bw.Write(.Data(nS).P249)
                            bw.Write(.Data(nS).P250)
                            bw.Write(.Data(nS).P251)
                            bw.Write(.Data(nS).P252)
                            bw.Write(.Data(nS).P253)
                            bw.Write(.Data(nS).P254)
                            bw.Write(.Data(nS).P255)
                            bw.Write(.Data(nS).P256)
                            bw.Write(.Data(nS).P257)
                            bw.Write(.Data(nS).P258)
                            bw.Write(.Data(nS).P259)
                            bw.Write(.Data(nS).P260)
                            bw.Write(.Data(nS).P261)
                            bw.Write(.Data(nS).P262)
                            bw.Write(.Data(nS).P263)
                            bw.Write(.Data(nS).P264)
                            bw.Write(.Data(nS).P265)
                            bw.Write(.Data(nS).P266)
                            bw.Write(.Data(nS).P267)
                            bw.Write(.Data(nS).P268)
                            bw.Write(.Data(nS).P269)
                            bw.Write(.Data(nS).P270)
                            bw.Write(.Data(nS).P271)
                            bw.Write(z(.Data(nS).P272))
                            bw.Write(.Data(nS).P273)
                            bw.Write(.Data(nS).P274)
                            bw.Write(.Data(nS).P275)
                            bw.Write(.Data(nS).P276)
                            bw.Write(.Data(nS).P277)
                            bw.Write(.Data(nS).P278)
                            bw.Write(.Data(nS).P279)
                            bw.Write(.Data(nS).P280)
                            bw.Write(.Data(nS).P281)
                            bw.Write(.Data(nS).P282)
                            bw.Write(.Data(nS).P283)
                            bw.Write(.Data(nS).P284)
                            bw.Write(.Data(nS).P285)
                            bw.Write(.Data(nS).P286)
                            bw.Write(.Data(nS).P287)
                            bw.Write(.Data(nS).P288)
                            bw.Write(.Data(nS).P289)
                            bw.Write(.Data(nS).P290)
                            bw.Write(.Data(nS).P291)
                            bw.Write(.Data(nS).P292)
                            bw.Write(.Data(nS).P293)
                            bw.Write(.Data(nS).P294)
                            bw.Write(.Data(nS).P295)
                            bw.Write(.Data(nS).P296)
                            bw.Write(.Data(nS).P297)
                            bw.Write(.Data(nS).P298)
                            bw.Write(.Data(nS).P299)
                            bw.Write(.Data(nS).P300)
                            bw.Write(.Data(nS).P301)
                            bw.Write(.Data(nS).P302)
                            bw.Write(.Data(nS).P303)
                            bw.Write(.Data(nS).P304)
                            bw.Write(.Data(nS).P305)
                            bw.Write(.Data(nS).P306)
                            bw.Write(.Data(nS).P307)
                            bw.Write(.Data(nS).P308)
                            bw.Write(.Data(nS).P309)
                            bw.Write(.Data(nS).P310)
                            bw.Write(.Data(nS).P311)
                            bw.Write(.Data(nS).P312)
                            bw.Write(.Data(nS).P313)
                            bw.Write(.Data(nS).P314)
                            bw.Write(.Data(nS).P315)
                            bw.Write(.Data(nS).P316)
                            bw.Write(.Data(nS).P317)
                            bw.Write(.Data(nS).P318)
                            bw.Write(.Data(nS).P319)
                            bw.Write(.Data(nS).P320)
                            bw.Write(.Data(nS).P321)
                            bw.Write(.Data(nS).P322)
                            bw.Write(.Data(nS).P323)
                            bw.Write(.Data(nS).P324)
                            bw.Write(.Data(nS).P325)
                            bw.Write(.Data(nS).P326)
                            bw.Write(.Data(nS).P327)
                            bw.Write(.Data(nS).P328)
                            bw.Write(.Data(nS).P329)
                            bw.Write(.Data(nS).P330)
                            bw.Write(z(.Data(nS).P331))
                            bw.Write(.Data(nS).P332)
                            bw.Write(.Data(nS).P333)
                            bw.Write(.Data(nS).P334)
                            bw.Write(.Data(nS).P335)
                            bw.Write(.Data(nS).P336)
                            bw.Write(.Data(nS).P337)
                            bw.Write(.Data(nS).P338)
                            bw.Write(.Data(nS).P339)
                            bw.Write(.Data(nS).P340)
                            bw.Write(.Data(nS).P341)
                            bw.Write(.Data(nS).P342)
                            bw.Write(.Data(nS).P343)
                            bw.Write(.Data(nS).P344)
                            bw.Write(.Data(nS).P345)
                            bw.Write(.Data(nS).P346)
                            bw.Write(.Data(nS).P347)
                            bw.Write(.Data(nS).P348)
                            bw.Write(.Data(nS).P349)
                            bw.Write(.Data(nS).P350)
                            bw.Write(.Data(nS).P351)
                            bw.Write(.Data(nS).P352)
                            bw.Write(.Data(nS).P353)
                            bw.Write(.Data(nS).P354)
                            bw.Write(.Data(nS).P355)
                            bw.Write(.Data(nS).P356)
                            bw.Write(.Data(nS).P357)
                            bw.Write(.Data(nS).P358)
                            bw.Write(.Data(nS).P359)
                            bw.Write(.Data(nS).P360)
                            bw.Write(.Data(nS).P361)
                            bw.Write(.Data(nS).P362)
                            bw.Write(.Data(nS).P363)
                            bw.Write(.Data(nS).P364)
                            bw.Write(.Data(nS).P365)
                            bw.Write(.Data(nS).P366)
                            bw.Write(.Data(nS).P367)
                            bw.Write(.Data(nS).P368)
                            bw.Write(.Data(nS).P369)
                            bw.Write(.Data(nS).P370)
                            bw.Write(.Data(nS).P371)
                            bw.Write(.Data(nS).P372)
                            bw.Write(.Data(nS).P373)
                            bw.Write(.Data(nS).P374)
                            bw.Write(.Data(nS).P375)
                            bw.Write(.Data(nS).P376)
                            bw.Write(.Data(nS).P377)
                            bw.Write(.Data(nS).P378)
                            bw.Write(.Data(nS).P379)
                            bw.Write(.Data(nS).P380)
                            bw.Write(.Data(nS).P381)
                            bw.Write(.Data(nS).P382)
                            bw.Write(.Data(nS).P383)
                            bw.Write(.Data(nS).P384)
                            bw.Write(.Data(nS).P385)
                            bw.Write(.Data(nS).P386)
                            bw.Write(.Data(nS).P387)
                            bw.Write(z(.Data(nS).P388))
                            bw.Write(.Data(nS).P389)
                            bw.Write(.Data(nS).P390)
                            bw.Write(z(.Data(nS).P391))
                            bw.Write(.Data(nS).P392a)
                            bw.Write(.Data(nS).P392b)
                            bw.Write(.Data(nS).P392c)
                            bw.Write(.Data(nS).P392d)
                            bw.Write(.Data(nS).P393)
                            bw.Write(z(.Data(nS).P394))
                            bw.Write(z(.Data(nS).P395))
                            bw.Write(z(.Data(nS).P396))
                            bw.Write(z(.Data(nS).P397))
                            bw.Write(z(.Data(nS).P398))
                            bw.Write(z(.Data(nS).P399))
                            bw.Write(z(.Data(nS).P400))
                            bw.Write(z(.Data(nS).P401))
                            bw.Write(z(.Data(nS).P402))
                            bw.Write(z(.Data(nS).P403))
                            bw.Write(z(.Data(nS).P404))
                            bw.Write(z(.Data(nS).P405))
                            bw.Write(.Data(nS).P406)
                            bw.Write(.Data(nS).P407)
                            bw.Write(z(.Data(nS).P408))
                            bw.Write(z(.Data(nS).P409))
                            bw.Write(.Data(nS).P410)
                            bw.Write(.Data(nS).P411)
                            bw.Write(z(.Data(nS).P412))
                            bw.Write(z(.Data(nS).P413))
                            bw.Write(.Data(nS).P414)
                            bw.Write(.Data(nS).P415)
                            bw.Write(z(.Data(nS).P416))
                            bw.Write(z(.Data(nS).P417))
                            bw.Write(.Data(nS).P418)
                            bw.Write(.Data(nS).P419)
                            bw.Write(z(.Data(nS).P420))
                            bw.Write(z(.Data(nS).P421))
                            bw.Write(z(.Data(nS).P422))
                            bw.Write(z(.Data(nS).P423))
                            bw.Write(z(.Data(nS).P424))
                            bw.Write(z(.Data(nS).P425))
                            bw.Write(.Data(nS).P426)
                            bw.Write(.Data(nS).P427)
                            bw.Write(.Data(nS).P428)
                            bw.Write(.Data(nS).P429)
                            ' Writes Des(0) to Des(9), then Des48(0) to Des48(4). Slots beyond
                            ' these, such as the eleventh Des slot ReadFile allocates, are not
                            ' written, and fewer entries make the write fail into the Catch.
                            For i As Integer = 0 To 9
                                bw.Write(z(.Data(nS).Des(i).Ds0))
                                bw.Write(.Data(nS).Des(i).Ds1)
                                bw.Write(.Data(nS).Des(i).Ds2)
                                bw.Write(.Data(nS).Des(i).Ds3)
                                bw.Write(.Data(nS).Des(i).Ds4)
                                bw.Write(.Data(nS).Des(i).Ds5)
                                bw.Write(.Data(nS).Des(i).Ds6)
                                bw.Write(.Data(nS).Des(i).Ds7)
                                bw.Write(.Data(nS).Des(i).Ds8)
                                bw.Write(.Data(nS).Des(i).Ds9)
                            Next
                            For i As Integer = 0 To 4
                                bw.Write(z(.Data(nS).Des48(i).Ds0))
                                bw.Write(.Data(nS).Des48(i).Ds1)
                                bw.Write(.Data(nS).Des48(i).Ds2)
                                bw.Write(.Data(nS).Des48(i).Ds3)
                                bw.Write(.Data(nS).Des48(i).Ds4)
                                bw.Write(.Data(nS).Des48(i).Ds5)
                                bw.Write(.Data(nS).Des48(i).Ds6)
                                bw.Write(.Data(nS).Des48(i).Ds7)
                                bw.Write(.Data(nS).Des48(i).Ds8)
                            Next

                            bw.Write(z(.Data(nS).PZ401))
                            bw.Write(.Data(nS).PZ402)
                            bw.Write(.Data(nS).PZ403)
                            bw.Write(z(.Data(nS).PZ404))
                            bw.Write(.Data(nS).PZ405)
                            bw.Write(.Data(nS).PZ406)

                            bw.Write(.Data(nS).P430)
                            bw.Write(.Data(nS).P431)
                            bw.Write(.Data(nS).P432)
                            bw.Write(z(.Data(nS).P433))
                            bw.Write(z(.Data(nS).P434))
                            bw.Write(z(.Data(nS).P435))
                            bw.Write(z(.Data(nS).P436))
                            bw.Write(z(.Data(nS).P437))
                            bw.Write(z(.Data(nS).P438))
                            bw.Write(z(.Data(nS).P439))
                            bw.Write(z(.Data(nS).P440))
                            bw.Write(z(.Data(nS).P441))
                            bw.Write(z(.Data(nS).P442))
                            bw.Write(z(.Data(nS).P443))
                            bw.Write(z(.Data(nS).P444))
                            bw.Write(.Data(nS).P445)
                            bw.Write(.Data(nS).P446)
                            bw.Write(z(.Data(nS).P447))
                            bw.Write(z(.Data(nS).P448))
                            bw.Write(.Data(nS).P449)
                            bw.Write(.Data(nS).P450)
                            bw.Write(z(.Data(nS).P451))
                            bw.Write(z(.Data(nS).P452))
                            bw.Write(.Data(nS).P453)
                            bw.Write(.Data(nS).P454)
                            bw.Write(z(.Data(nS).P455))
                            bw.Write(z(.Data(nS).P456))
                            bw.Write(.Data(nS).P457)
                            bw.Write(.Data(nS).P458)
                            bw.Write(z(.Data(nS).P459))
                            bw.Write(z(.Data(nS).P460))
                            bw.Write(.Data(nS).P461)
                            bw.Write(.Data(nS).P462)
                            bw.Write(.Data(nS).P463)

                            bw.Write(.Data(nS).P464)
                        Next
                    End With
                Next
                ' Closing flushes the stream's buffered bytes to the file before WriteFile is set
                ' to True. Using would also close it on the way out.
                bs.Close()
            End Using
            ' This is reached only if no exception occurred. After a caught failure, the result
            ' keeps its default False.
            WriteFile = True
        Catch ex As Exception
            ' In the Catch, Err holds the number for the caught exception. 57 is the number the
            ' Err object gives for an IOException, such as a file held open elsewhere. It gets a
            ' message built from p22, the path and p23, titled p24.
            If Err.Number = 57 Then
                MsgBox(p22 & path & vbCr & p23, MsgBoxStyle.Exclamation, p24)
            Else
                ' MsgBoxAkay reads Err.Number itself, so it must be called here, while Err still
                ' holds this failure.
                MsgBoxAkay()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Loads the whole file at Path into OpD as text decoded with Encoding.Default. When the path
    ''' does not exist, OpD keeps its previous value. The result is never assigned, so it is False
    ''' in both cases and cannot tell the caller whether anything was read.
    ''' </summary>
    Function ReadOpis(ByVal Path As String) As Boolean
        If IO.File.Exists(Path) = True Then
            ' The length is taken before the file is opened and read in one ReadBytes call. CInt
            ' throws OverflowException for a file longer than Integer.MaxValue bytes.
            Dim Fi As IO.FileInfo = New IO.FileInfo(Path)
            Using bs As New IO.FileStream(Path, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                Dim br As New IO.BinaryReader(bs)
                OpD = System.Text.Encoding.Default.GetString(br.ReadBytes(CInt(Fi.Length)))
                bs.Close()
            End Using
        End If
    End Function

    ''' <summary>
    ''' Rewrites the file at Path in place. It reads all of it as Encoding.Default text, re-encodes
    ''' it and writes it back, with the read stream closed before the write stream opens. A missing
    ''' path leaves everything untouched. The result is never assigned and is False.
    ''' </summary>
    Function Pravka(ByVal Path As String) As Boolean
        Dim pravOp As String = ""
        ' This local buff hides the module-level buff, so the scratch array used by z and zName is
        ' not touched here.
        Dim buff() As Byte
        If IO.File.Exists(Path) = True Then
            Dim Fi As IO.FileInfo = New IO.FileInfo(Path)
            Using bs As New IO.FileStream(Path, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                Dim br As New IO.BinaryReader(bs)
                pravOp = System.Text.Encoding.Default.GetString(br.ReadBytes(CInt(Fi.Length)))
                bs.Close()
            End Using

            ' Create truncates the file before the new bytes go in. There is no Try in this
            ' method, so an exception from either stream reaches the caller.
            Using bs As New IO.FileStream(Path, IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.Write)
                Dim bw As New IO.BinaryWriter(bs)
                buff = System.Text.Encoding.Default.GetBytes(pravOp)
                ' The upper bound here is Len(pravOp), the character count, whereas SaveOpis uses
                ' buff.Length. The two agree when the code page gives one byte per character, and
                ' the resize then appends one zero byte: a 50-byte file is written back as 51
                ' bytes.
                ReDim Preserve buff(Len(pravOp))
                bw.Write(buff)
                bs.Close()
            End Using
        End If
    End Function

    ''' <summary>
    ''' Writes OpD in the Default code page. If the path exists and overwrite is False, it returns
    ''' False without touching the disk. The buffer is resized to the bytes GetBytes gave plus one,
    ''' so a 120-byte OpD writes 121 bytes, the last one zero. A ReadOpis then SaveOpis round trip
    ''' on the same file makes it one byte longer.
    ''' </summary>
    Function SaveOpis(ByVal path As String, ByVal overwrite As Boolean) As Boolean
        If IO.File.Exists(path) And overwrite = False Then
            Return False
        End If
        Dim buff() As Byte
        Try
            ' Create truncates any existing file as soon as the stream opens, before OpD is
            ' encoded.
            Using bs As New IO.FileStream(path, IO.FileMode.Create, IO.FileAccess.ReadWrite, IO.FileShare.ReadWrite)
                Dim bw As New IO.BinaryWriter(bs)
                ' This relies on OpD having been set, for example by ReadOpis, before the call. On
                ' success the result is never assigned, so the caller gets False whether the write
                ' completed or failed into the Catch.
                buff = System.Text.Encoding.Default.GetBytes(OpD)
                ' Upper bound buff.Length keeps every byte GetBytes produced and adds one zero.
                ReDim Preserve buff(buff.Length)
                bw.Write(buff)
                bs.Close()
            End Using
        Catch ex As Exception
            ' Failures are reported as in WriteFile: 57 gets the message naming the path, and any
            ' other number goes to MsgBoxAkay.
            If Err.Number = 57 Then
                MsgBox(p22 & path & vbCr & p23, MsgBoxStyle.Exclamation, p24)
            Else
                MsgBoxAkay()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Shows a warning whose text and title include Err.Number, between the module texts p25 to
    ''' p29. It reads the global Err object, so it gives a meaningful number only when called right
    ''' after a failure has set Err, as the two Catch blocks here do.
    ''' </summary>
    Sub MsgBoxAkay()
        MsgBox(p25 & Err.Number & "." & vbCr & p26 & vbCr & p27 & vbCr & p28, MsgBoxStyle.Exclamation, p29 & Err.Number & ".")
    End Sub
End Module
