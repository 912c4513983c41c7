Imports System.IO
Friend Module XAR_IMPORT_EXPORT
	''' <summary>
	''' This flag is set True by ReadFileXar when a file is empty or has the wrong header. XAR_ZAGR
	''' skips the import while it is True.
	''' </summary>
	Public GB As Boolean
	''' <summary>
	''' This buffer is shared by import and export, so each operation overwrites what the other left
	''' in it.
	''' </summary>
	Public XAR As RCAR
	''' <summary>
	''' This is the in-memory form of the export file. ID, IDsing, obrazmer and CountOfItems make up
	''' the 16-byte header on disk, in that order, followed by the records in Data.
	''' </summary>
	Structure RCAR
		Dim ID As String 'Заголовок файла для внутреннего чтения
		Dim IDsing As Single 'Индитификатор файла
		''' <summary>
		''' In files written by XAR_SAVE this is the total file length, 4405. The reader keeps the
		''' value but does not check it.
		''' </summary>
		Dim obrazmer As Int32
		''' <summary>
		''' The reader sizes Data from this value, but only Data(0) is ever read or written.
		''' </summary>
		Dim CountOfItems As Integer
		Dim Data() As XarData 'Остальные файлы с подстановкой и заменой
	End Structure

	''' <summary>
	''' Imports a single-record file into the slot selected on the form, then calls GRUZ and writes
	''' the settings file back to OpFile's path.
	''' </summary>
	Public Sub XAR_ZAGR() 'Загрузка файла
		' ReadFileXar fills XAR only when the file exists (it returns True) and the header matches
		' (GB stays False).
		If ReadFileXar(FF.OpXar.FileName, XAR) And GB = False Then
			' The imported record goes into the selected vehicle's selected slot before GRUZ and
			' WriteFile run, so both see the new data. This needs a selection in both ListBox1 and
			' nx, since an index of -1 is out of range.
			DD.Data(FF.ListBox1.SelectedIndex).Data(FF.nx.SelectedIndex) = XAR.Data(0)
			Call GRUZ()
			Call WriteFile(FF.OpFile.FileName, DD, True)
		End If
	End Sub
	''' <summary>
	''' Exports the selected vehicle's selected slot as a single-record file, with the header values
	''' that ReadFileXar checks.
	''' </summary>
	Public Sub XAR_SAVE() 'Сохранение файла
		' ReadFileXar accepts a file only when these 4 bytes decode to "RHAM" and IDsing has
		' integer part 2006.
		XAR.ID = "RHAM"
		XAR.IDsing = 2006.2007
		' 4405 is the length of the whole file. Counting the reader's widths (Single and Int32 are
		' 4 bytes, Byte is 1, each text field is 16), the record is 4389 bytes and the header adds
		' 16, giving 4405. Adding, removing or retyping any field changes this total. ReadFileXar
		' reads the value into obrazmer but never compares it with the real length.
		XAR.obrazmer = 4405
		' Only one record is ever written, and this count must match the single record body that
		' follows the header.
		XAR.CountOfItems = 1
		ReDim XAR.Data(0)
		' Both ListBox1 and nx need a selection here, because an index of -1 is out of range.
		XAR.Data(0) = DD.Data(FF.ListBox1.SelectedIndex).Data(FF.nx.SelectedIndex)
		Call WriteXar(FF.SaveXar.FileName, XAR, True)
	End Sub

	''' <summary>
	''' Writes the 16-byte header and then Data(0) as a fixed-layout little-endian record. Returns
	''' True on success, False if the file exists and overwrite is False, and False after an
	''' exception has been reported by a message box.
	''' </summary>
	Public Function WriteXar(ByVal path As String, ByVal File As RCAR, ByVal overwrite As Boolean) As Boolean 'Передача файла на жесткий диск
		Dim B() As Byte
		' The existing file is kept only when overwrite is False. XAR_SAVE passes True, so an
		' export always replaces the target.
		If System.IO.File.Exists(path) And Not overwrite Then
			Return False
		End If
		Try
			' FileMode.Create empties an existing file before writing. FileShare.ReadWrite lets
			' other handles open the file while the export is in progress.
			Using fs As New FileStream(path, FileMode.Create, FileAccess.ReadWrite, FileShare.ReadWrite)
				Dim bw As New BinaryWriter(fs)
				' Encoding.Default is the machine's ANSI code page. The ASCII letters of the ID
				' encode the same everywhere, but non-ASCII text in the 16-byte fields is decoded
				' with whatever code page the importing machine uses.
				B = System.Text.Encoding.Default.GetBytes(File.ID) 'запись ID
				' The signature is fixed at 4 bytes. A longer ID is cut and a shorter one is
				' padded with zeros, and the reader takes exactly 4 bytes and compares them with
				' "RHAM".
				ReDim Preserve B(3)
				bw.Write(B)
				' A Single cannot hold 2006.2007 exactly, so the stored value is about 2006.20068.
				' Only the integer part is checked on import, through Fix(T.IDsing) = 2006, so the
				' fraction can change without breaking older files.
				bw.Write(File.IDsing) 'запись ID=2006,2007
				bw.Write(File.obrazmer) 'запись размер сохраняемого файла
				bw.Write(File.CountOfItems)
				' The write sequence must match ReadFileXar field for field, in the same order and
				' at the same width. BinaryWriter.Write takes its width from the declared type of
				' each field, so retyping a field silently shifts every later offset. Only Data(0)
				' is written, whatever CountOfItems says.
				For i1 As Integer = 0 To 0
					bw.Write(File.Data(i1).c2111)
					bw.Write(File.Data(i1).Ves)
					bw.Write(File.Data(i1).Speed)
					bw.Write(File.Data(i1).GearSpeedFactor)
					bw.Write(File.Data(i1).RedZoneOborot)
					bw.Write(File.Data(i1).RPMmax)
					bw.Write(File.Data(i1).RPMmin)
					bw.Write(File.Data(i1).Power_idling_RPM_max)
					bw.Write(File.Data(i1).Power_redline_RPM_min)
					bw.Write(File.Data(i1).P10)
					bw.Write(File.Data(i1).P11)
					bw.Write(File.Data(i1).P12)
					bw.Write(File.Data(i1).P13)
					bw.Write(File.Data(i1).P14)
					bw.Write(File.Data(i1).P15)
					bw.Write(File.Data(i1).P16)
					bw.Write(File.Data(i1).P17)
					bw.Write(File.Data(i1).P18)
					bw.Write(File.Data(i1).P19)
					bw.Write(File.Data(i1).P20)
					bw.Write(File.Data(i1).P21)
					bw.Write(File.Data(i1).P22)
					bw.Write(File.Data(i1).P23)
					bw.Write(File.Data(i1).P24)
					bw.Write(File.Data(i1).P25)
					bw.Write(File.Data(i1).P26)
					bw.Write(File.Data(i1).P27)
					bw.Write(File.Data(i1).P28)
					bw.Write(File.Data(i1).P29)
					bw.Write(File.Data(i1).P30)
					bw.Write(File.Data(i1).P31)
					bw.Write(File.Data(i1).P32)
					bw.Write(File.Data(i1).P33)
					bw.Write(File.Data(i1).P34)
					bw.Write(File.Data(i1).P35)
					bw.Write(File.Data(i1).P36)
					bw.Write(File.Data(i1).P37)
					bw.Write(File.Data(i1).P38)
					bw.Write(File.Data(i1).P39)
					bw.Write(File.Data(i1).P40)
					bw.Write(File.Data(i1).P41)
					bw.Write(File.Data(i1).P42)
					bw.Write(File.Data(i1).P43)
					bw.Write(File.Data(i1).P44)
					bw.Write(File.Data(i1).P45)
					bw.Write(File.Data(i1).P46)
					bw.Write(File.Data(i1).P47)
					bw.Write(File.Data(i1).P48)
					bw.Write(File.Data(i1).P49)
					bw.Write(File.Data(i1).P50)
					bw.Write(File.Data(i1).P51)
					bw.Write(File.Data(i1).P52)
					bw.Write(File.Data(i1).P53)
					bw.Write(File.Data(i1).P54)
					bw.Write(File.Data(i1).P55)
					bw.Write(File.Data(i1).P56)
					bw.Write(File.Data(i1).P57)
					bw.Write(File.Data(i1).P58)
					bw.Write(File.Data(i1).P59)
					bw.Write(File.Data(i1).P60)
					bw.Write(File.Data(i1).P61)
					bw.Write(File.Data(i1).P62)
					bw.Write(File.Data(i1).P63)
					bw.Write(File.Data(i1).P64)
					bw.Write(File.Data(i1).P65)
					bw.Write(File.Data(i1).P66)
					bw.Write(File.Data(i1).P67)
					bw.Write(File.Data(i1).P68)
					bw.Write(File.Data(i1).P69)
					bw.Write(File.Data(i1).P70)
					bw.Write(File.Data(i1).P71)
					bw.Write(File.Data(i1).P72)
					bw.Write(File.Data(i1).P73)
					' The record's Most array needs at least ten entries or this loop goes out of
					' range. Each block is 119 bytes: 4 Singles, Pd2 as a 4-byte integer, 19
					' Singles, 3 Bytes and 5 Singles. The ten blocks come to 1190 bytes.
					For i2 As Integer = 0 To 9
						bw.Write(File.Data(i1).Most(i2).VesP)
						bw.Write(File.Data(i1).Most(i2).Vis)
						bw.Write(File.Data(i1).Most(i2).Zestk)
						bw.Write(File.Data(i1).Most(i2).Pd1)
						bw.Write(File.Data(i1).Most(i2).Pd2)
						bw.Write(File.Data(i1).Most(i2).Pd3)
						bw.Write(File.Data(i1).Most(i2).Pd4)
						bw.Write(File.Data(i1).Most(i2).Pd5)
						bw.Write(File.Data(i1).Most(i2).Pd6)
						bw.Write(File.Data(i1).Most(i2).Pd7)
						bw.Write(File.Data(i1).Most(i2).Pd8)
						bw.Write(File.Data(i1).Most(i2).Pd9)
						bw.Write(File.Data(i1).Most(i2).Pd10)
						bw.Write(File.Data(i1).Most(i2).Pd11)
						bw.Write(File.Data(i1).Most(i2).Pd12)
						bw.Write(File.Data(i1).Most(i2).Pd13)
						bw.Write(File.Data(i1).Most(i2).Pd14)
						bw.Write(File.Data(i1).Most(i2).Pd15)
						bw.Write(File.Data(i1).Most(i2).Pd16)
						bw.Write(File.Data(i1).Most(i2).Pd17)
						bw.Write(File.Data(i1).Most(i2).Pd18)
						bw.Write(File.Data(i1).Most(i2).Pd19)
						bw.Write(File.Data(i1).Most(i2).Pd20)
						bw.Write(File.Data(i1).Most(i2).Pd21)
						bw.Write(File.Data(i1).Most(i2).EstLiMost)
						bw.Write(File.Data(i1).Most(i2).Rulevie)
						bw.Write(File.Data(i1).Most(i2).xbt1)
						bw.Write(File.Data(i1).Most(i2).Pd25)
						bw.Write(File.Data(i1).Most(i2).Pd26)
						bw.Write(File.Data(i1).Most(i2).Pd27)
						bw.Write(File.Data(i1).Most(i2).Pd28)
						bw.Write(File.Data(i1).Most(i2).Pd29)
					Next
					bw.Write(File.Data(i1).P74)
					bw.Write(File.Data(i1).P75)
					bw.Write(File.Data(i1).P76)
					bw.Write(File.Data(i1).P77)
					bw.Write(File.Data(i1).P78)
					bw.Write(File.Data(i1).P79)
					bw.Write(File.Data(i1).P80)
					' xbt2 is written as 1 byte, to match ReadByte in the reader.
					bw.Write(File.Data(i1).xbt2)
					bw.Write(File.Data(i1).P82)
					bw.Write(File.Data(i1).P83)
					' P84 to P90 are written as 1 byte each, because ReadFileXar reads them with
					' ReadByte.
					bw.Write(File.Data(i1).P84)
					bw.Write(File.Data(i1).P85)
					bw.Write(File.Data(i1).P86)
					bw.Write(File.Data(i1).P87)
					bw.Write(File.Data(i1).P88)
					bw.Write(File.Data(i1).P89)
					bw.Write(File.Data(i1).P90)
					bw.Write(File.Data(i1).P91)
					bw.Write(File.Data(i1).P92)
					bw.Write(File.Data(i1).P93)
					bw.Write(File.Data(i1).PZ91)
					bw.Write(File.Data(i1).PZ92)
					bw.Write(File.Data(i1).PZ93)
					bw.Write(File.Data(i1).PZ94)
					bw.Write(File.Data(i1).PZ95)
					bw.Write(File.Data(i1).P97)
					bw.Write(File.Data(i1).PZ96)
					bw.Write(File.Data(i1).P98)
					bw.Write(File.Data(i1).P99)
					bw.Write(File.Data(i1).P100)
					bw.Write(File.Data(i1).P101)
					bw.Write(File.Data(i1).P102)
					bw.Write(File.Data(i1).P103)
					bw.Write(File.Data(i1).P104)
					bw.Write(File.Data(i1).P105)
					bw.Write(File.Data(i1).P106)
					bw.Write(File.Data(i1).P107)
					bw.Write(File.Data(i1).P108)
					bw.Write(File.Data(i1).P109)
					bw.Write(File.Data(i1).P110)
					bw.Write(File.Data(i1).P111)
					bw.Write(File.Data(i1).P112)
					bw.Write(File.Data(i1).P113)
					bw.Write(File.Data(i1).P114)
					bw.Write(File.Data(i1).P115)
					bw.Write(File.Data(i1).P116)
					bw.Write(File.Data(i1).P117)
					bw.Write(File.Data(i1).P118)
					' P119 to P124 are not written, to match ReadFileXar, which goes straight from
					' P118 to P125.
					bw.Write(File.Data(i1).P125)
					bw.Write(File.Data(i1).P126)
					bw.Write(File.Data(i1).P127)
					bw.Write(File.Data(i1).P128)
					bw.Write(File.Data(i1).P129)
					bw.Write(File.Data(i1).P130)
					bw.Write(File.Data(i1).P131)
					bw.Write(File.Data(i1).P132)
					bw.Write(File.Data(i1).P133)
					bw.Write(File.Data(i1).P134)
					bw.Write(File.Data(i1).P135)
					bw.Write(File.Data(i1).P136)
					bw.Write(File.Data(i1).P137)
					bw.Write(File.Data(i1).P138)
					bw.Write(File.Data(i1).P139)
					bw.Write(File.Data(i1).P140)
					bw.Write(File.Data(i1).P141)
					bw.Write(File.Data(i1).P142)
					bw.Write(File.Data(i1).P143)
					bw.Write(File.Data(i1).P144)
					bw.Write(File.Data(i1).P145)
					bw.Write(File.Data(i1).P146)
					bw.Write(File.Data(i1).P147)
					bw.Write(File.Data(i1).P148)
					bw.Write(File.Data(i1).P149)
					bw.Write(File.Data(i1).P150)
					bw.Write(File.Data(i1).P151)
					bw.Write(File.Data(i1).P152)
					bw.Write(File.Data(i1).P153)
					bw.Write(File.Data(i1).P154)
					bw.Write(File.Data(i1).P155)
					bw.Write(File.Data(i1).P156)
					bw.Write(File.Data(i1).P157)
					bw.Write(File.Data(i1).P158)
					bw.Write(File.Data(i1).P159)
					bw.Write(File.Data(i1).P160)
					Call Probel(File.Data(i1).Steklo1, File.Data(i1).Steklo1)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).Steklo1)
					' Each text field takes exactly 16 bytes. Longer encoded text is cut at the
					' 16th byte, and shorter text is padded with zero bytes, so "abc" becomes 3
					' bytes plus 13 zeros. Write(Byte()) adds no length prefix, which lets the
					' reader take exactly 16 bytes back.
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).Steklo2, File.Data(i1).Steklo2)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).Steklo2)
					ReDim Preserve B(15)
					bw.Write(B)
					bw.Write(File.Data(i1).P163)
					bw.Write(File.Data(i1).P164)
					bw.Write(File.Data(i1).P165)
					bw.Write(File.Data(i1).P166)
					bw.Write(File.Data(i1).P167)
					bw.Write(File.Data(i1).P168)
					bw.Write(File.Data(i1).P169)
					bw.Write(File.Data(i1).P170)
					bw.Write(File.Data(i1).P171)
					bw.Write(File.Data(i1).P172)
					bw.Write(File.Data(i1).P173)
					bw.Write(File.Data(i1).P174)
					bw.Write(File.Data(i1).P175)
					bw.Write(File.Data(i1).P176)
					bw.Write(File.Data(i1).P177)
					bw.Write(File.Data(i1).P178)
					bw.Write(File.Data(i1).P179)
					bw.Write(File.Data(i1).P180)
					bw.Write(File.Data(i1).P181)
					bw.Write(File.Data(i1).P182)
					bw.Write(File.Data(i1).P183)
					bw.Write(File.Data(i1).P184)
					bw.Write(File.Data(i1).P185)
					bw.Write(File.Data(i1).P186)
					bw.Write(File.Data(i1).P187)
					bw.Write(File.Data(i1).P188)
					bw.Write(File.Data(i1).P189)
					bw.Write(File.Data(i1).P190)
					bw.Write(File.Data(i1).P191)
					bw.Write(File.Data(i1).P192)
					bw.Write(File.Data(i1).P193)
					bw.Write(File.Data(i1).P194)
					bw.Write(File.Data(i1).P195)
					bw.Write(File.Data(i1).P196)
					bw.Write(File.Data(i1).P197)
					bw.Write(File.Data(i1).P198)
					bw.Write(File.Data(i1).P199)
					bw.Write(File.Data(i1).P200)
					bw.Write(File.Data(i1).P201)
					bw.Write(File.Data(i1).P202)
					bw.Write(File.Data(i1).P203)
					bw.Write(File.Data(i1).P204)
					bw.Write(File.Data(i1).P205)
					bw.Write(File.Data(i1).P206)
					bw.Write(File.Data(i1).P207)
					bw.Write(File.Data(i1).P208)
					bw.Write(File.Data(i1).P209)
					bw.Write(File.Data(i1).P210)
					bw.Write(File.Data(i1).P211)
					bw.Write(File.Data(i1).P212)
					bw.Write(File.Data(i1).P213)
					Call Probel(File.Data(i1).Engine_on, File.Data(i1).Engine_on)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).Engine_on)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).Engine_off, File.Data(i1).Engine_off)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).Engine_off)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).Engine_on_nf, File.Data(i1).Engine_on_nf)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).Engine_on_nf)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).Engine, File.Data(i1).Engine)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).Engine)
					ReDim Preserve B(15)
					bw.Write(B)
					bw.Write(File.Data(i1).P214)
					bw.Write(File.Data(i1).P215)
					bw.Write(File.Data(i1).P216)
					bw.Write(File.Data(i1).P217)
					bw.Write(File.Data(i1).P218)
					bw.Write(File.Data(i1).P219)
					bw.Write(File.Data(i1).P220)
					bw.Write(File.Data(i1).P221)
					bw.Write(File.Data(i1).P222)
					bw.Write(File.Data(i1).P223)
					bw.Write(File.Data(i1).P224)
					bw.Write(File.Data(i1).P225)
					bw.Write(File.Data(i1).P226)
					bw.Write(File.Data(i1).P227)
					bw.Write(File.Data(i1).P228)
					bw.Write(File.Data(i1).P229)
					bw.Write(File.Data(i1).P230)
					bw.Write(File.Data(i1).P231)
					bw.Write(File.Data(i1).P232)
					bw.Write(File.Data(i1).P233)
					bw.Write(File.Data(i1).P234)
					bw.Write(File.Data(i1).P235)
					bw.Write(File.Data(i1).P236)
					bw.Write(File.Data(i1).P237)
					bw.Write(File.Data(i1).P238)
					bw.Write(File.Data(i1).P239)
					bw.Write(File.Data(i1).P240)
					bw.Write(File.Data(i1).P241)
					bw.Write(File.Data(i1).P242)
					bw.Write(File.Data(i1).P243)
					bw.Write(File.Data(i1).P244)
					bw.Write(File.Data(i1).P245)
					bw.Write(File.Data(i1).P246)
					bw.Write(File.Data(i1).P247)
					bw.Write(File.Data(i1).P248)
					bw.Write(File.Data(i1).P249)
					bw.Write(File.Data(i1).P250)
					bw.Write(File.Data(i1).P251)
					bw.Write(File.Data(i1).P252)
					bw.Write(File.Data(i1).P253)
					bw.Write(File.Data(i1).P254)
					bw.Write(File.Data(i1).P255)
					bw.Write(File.Data(i1).P256)
					bw.Write(File.Data(i1).P257)
					bw.Write(File.Data(i1).P258)
					bw.Write(File.Data(i1).P259)
					bw.Write(File.Data(i1).P260)
					bw.Write(File.Data(i1).P261)
					bw.Write(File.Data(i1).P262)
					bw.Write(File.Data(i1).P263)
					bw.Write(File.Data(i1).P264)
					bw.Write(File.Data(i1).P265)
					bw.Write(File.Data(i1).P266)
					bw.Write(File.Data(i1).P267)
					bw.Write(File.Data(i1).P268)
					bw.Write(File.Data(i1).P269)
					bw.Write(File.Data(i1).P270)
					bw.Write(File.Data(i1).P271)
					Call Probel(File.Data(i1).P272, File.Data(i1).P272)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P272)
					ReDim Preserve B(15)
					bw.Write(B)
					bw.Write(File.Data(i1).P273)
					bw.Write(File.Data(i1).P274)
					bw.Write(File.Data(i1).P275)
					bw.Write(File.Data(i1).P276)
					bw.Write(File.Data(i1).P277)
					bw.Write(File.Data(i1).P278)
					bw.Write(File.Data(i1).P279)
					bw.Write(File.Data(i1).P280)
					bw.Write(File.Data(i1).P281)
					bw.Write(File.Data(i1).P282)
					bw.Write(File.Data(i1).P283)
					bw.Write(File.Data(i1).P284)
					bw.Write(File.Data(i1).P285)
					bw.Write(File.Data(i1).P286)
					bw.Write(File.Data(i1).P287)
					bw.Write(File.Data(i1).P288)
					bw.Write(File.Data(i1).P289)
					bw.Write(File.Data(i1).P290)
					bw.Write(File.Data(i1).P291)
					bw.Write(File.Data(i1).P292)
					bw.Write(File.Data(i1).P293)
					bw.Write(File.Data(i1).P294)
					bw.Write(File.Data(i1).P295)
					bw.Write(File.Data(i1).P296)
					bw.Write(File.Data(i1).P297)
					bw.Write(File.Data(i1).P298)
					bw.Write(File.Data(i1).P299)
					bw.Write(File.Data(i1).P300)
					bw.Write(File.Data(i1).P301)
					bw.Write(File.Data(i1).P302)
					bw.Write(File.Data(i1).P303)
					bw.Write(File.Data(i1).P304)
					bw.Write(File.Data(i1).P305)
					bw.Write(File.Data(i1).P306)
					bw.Write(File.Data(i1).P307)
					bw.Write(File.Data(i1).P308)
					bw.Write(File.Data(i1).P309)
					bw.Write(File.Data(i1).P310)
					bw.Write(File.Data(i1).P311)
					bw.Write(File.Data(i1).P312)
					bw.Write(File.Data(i1).P313)
					bw.Write(File.Data(i1).P314)
					bw.Write(File.Data(i1).P315)
					bw.Write(File.Data(i1).P316)
					bw.Write(File.Data(i1).P317)
					bw.Write(File.Data(i1).P318)
					bw.Write(File.Data(i1).P319)
					bw.Write(File.Data(i1).P320)
					bw.Write(File.Data(i1).P321)
					bw.Write(File.Data(i1).P322)
					bw.Write(File.Data(i1).P323)
					bw.Write(File.Data(i1).P324)
					bw.Write(File.Data(i1).P325)
					bw.Write(File.Data(i1).P326)
					bw.Write(File.Data(i1).P327)
					bw.Write(File.Data(i1).P328)
					bw.Write(File.Data(i1).P329)
					bw.Write(File.Data(i1).P330)
					Call Probel(File.Data(i1).P331, File.Data(i1).P331)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P331)
					ReDim Preserve B(15)
					bw.Write(B)
					bw.Write(File.Data(i1).P332)
					bw.Write(File.Data(i1).P333)
					bw.Write(File.Data(i1).P334)
					bw.Write(File.Data(i1).P335)
					bw.Write(File.Data(i1).P336)
					bw.Write(File.Data(i1).P337)
					bw.Write(File.Data(i1).P338)
					bw.Write(File.Data(i1).P339)
					bw.Write(File.Data(i1).P340)
					bw.Write(File.Data(i1).P341)
					bw.Write(File.Data(i1).P342)
					bw.Write(File.Data(i1).P343)
					bw.Write(File.Data(i1).P344)
					bw.Write(File.Data(i1).P345)
					bw.Write(File.Data(i1).P346)
					bw.Write(File.Data(i1).P347)
					bw.Write(File.Data(i1).P348)
					bw.Write(File.Data(i1).P349)
					bw.Write(File.Data(i1).P350)
					bw.Write(File.Data(i1).P351)
					bw.Write(File.Data(i1).P352)
					bw.Write(File.Data(i1).P353)
					bw.Write(File.Data(i1).P354)
					bw.Write(File.Data(i1).P355)
					bw.Write(File.Data(i1).P356)
					bw.Write(File.Data(i1).P357)
					bw.Write(File.Data(i1).P358)
					bw.Write(File.Data(i1).P359)
					bw.Write(File.Data(i1).P360)
					bw.Write(File.Data(i1).P361)
					bw.Write(File.Data(i1).P362)
					bw.Write(File.Data(i1).P363)
					bw.Write(File.Data(i1).P364)
					bw.Write(File.Data(i1).P365)
					bw.Write(File.Data(i1).P366)
					bw.Write(File.Data(i1).P367)
					bw.Write(File.Data(i1).P368)
					bw.Write(File.Data(i1).P369)
					bw.Write(File.Data(i1).P370)
					bw.Write(File.Data(i1).P371)
					bw.Write(File.Data(i1).P372)
					bw.Write(File.Data(i1).P373)
					bw.Write(File.Data(i1).P374)
					bw.Write(File.Data(i1).P375)
					bw.Write(File.Data(i1).P376)
					bw.Write(File.Data(i1).P377)
					bw.Write(File.Data(i1).P378)
					bw.Write(File.Data(i1).P379)
					bw.Write(File.Data(i1).P380)
					bw.Write(File.Data(i1).P381)
					bw.Write(File.Data(i1).P382)
					bw.Write(File.Data(i1).P383)
					bw.Write(File.Data(i1).P384)
					bw.Write(File.Data(i1).P385)
					bw.Write(File.Data(i1).P386)
					bw.Write(File.Data(i1).P387)
					Call Probel(File.Data(i1).P388, File.Data(i1).P388)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P388)
					ReDim Preserve B(15)
					bw.Write(B)
					bw.Write(File.Data(i1).P389)
					bw.Write(File.Data(i1).P390)
					'P391
					Call Probel(File.Data(i1).P391, File.Data(i1).P391)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P391)
					ReDim Preserve B(15)
					bw.Write(B)
					bw.Write(File.Data(i1).P392a)
					bw.Write(File.Data(i1).P392b)
					bw.Write(File.Data(i1).P392c)
					bw.Write(File.Data(i1).P392d)
					bw.Write(File.Data(i1).P393)
					Call Probel(File.Data(i1).P394, File.Data(i1).P394)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P394)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P395, File.Data(i1).P395)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P395)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P396, File.Data(i1).P396)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P396)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P397, File.Data(i1).P397)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P397)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P398, File.Data(i1).P398)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P398)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P399, File.Data(i1).P399)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P399)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P400, File.Data(i1).P400)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P400)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P401, File.Data(i1).P401)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P401)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P402, File.Data(i1).P402)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P402)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P403, File.Data(i1).P403)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P403)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P404, File.Data(i1).P404)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P404)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P405, File.Data(i1).P405)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P405)
					ReDim Preserve B(15)
					bw.Write(B)
					bw.Write(File.Data(i1).P406)
					bw.Write(File.Data(i1).P407)
					Call Probel(File.Data(i1).P408, File.Data(i1).P408)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P408)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P409, File.Data(i1).P409)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P409)
					ReDim Preserve B(15)
					bw.Write(B)
					bw.Write(File.Data(i1).P410)
					bw.Write(File.Data(i1).P411)
					Call Probel(File.Data(i1).P412, File.Data(i1).P412)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P412)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P413, File.Data(i1).P413)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P413)
					ReDim Preserve B(15)
					bw.Write(B)
					bw.Write(File.Data(i1).P414)
					bw.Write(File.Data(i1).P415)
					Call Probel(File.Data(i1).P416, File.Data(i1).P416)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P416)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P417, File.Data(i1).P417)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P417)
					ReDim Preserve B(15)
					bw.Write(B)
					bw.Write(File.Data(i1).P418)
					bw.Write(File.Data(i1).P419)
					Call Probel(File.Data(i1).P420, File.Data(i1).P420)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P420)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P421, File.Data(i1).P421)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P421)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P422, File.Data(i1).P422)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P422)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P423, File.Data(i1).P423)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P423)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P424, File.Data(i1).P424)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P424)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P425, File.Data(i1).P425)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P425)
					ReDim Preserve B(15)
					bw.Write(B)
					bw.Write(File.Data(i1).P426)
					bw.Write(File.Data(i1).P427)
					bw.Write(File.Data(i1).P428)
					bw.Write(File.Data(i1).P429)
					' The record's Des array needs at least ten entries. Each block is a 16-byte
					' text field, eight Singles and one Byte, which makes 49 bytes, so the ten
					' blocks take 490.
					For i3 As Integer = 0 To 9
						Call Probel(File.Data(i1).Des(i3).Ds0, File.Data(i1).Des(i3).Ds0)
						B = System.Text.Encoding.Default.GetBytes(File.Data(i1).Des(i3).Ds0)
						ReDim Preserve B(15)
						bw.Write(B)
						bw.Write(File.Data(i1).Des(i3).Ds1)
						bw.Write(File.Data(i1).Des(i3).Ds2)
						bw.Write(File.Data(i1).Des(i3).Ds3)
						bw.Write(File.Data(i1).Des(i3).Ds4)
						bw.Write(File.Data(i1).Des(i3).Ds5)
						bw.Write(File.Data(i1).Des(i3).Ds6)
						bw.Write(File.Data(i1).Des(i3).Ds7)
						bw.Write(File.Data(i1).Des(i3).Ds8)
						bw.Write(File.Data(i1).Des(i3).Ds9)
					Next
					' The record's Des48 array needs at least five entries. Each block is a
					' 16-byte text field and eight Singles, which makes 48 bytes, so the five
					' blocks take 240. Unlike Des, these blocks have no trailing Byte.
					For i3 As Integer = 0 To 4
						Call Probel(File.Data(i1).Des48(i3).Ds0, File.Data(i1).Des48(i3).Ds0)
						B = System.Text.Encoding.Default.GetBytes(File.Data(i1).Des48(i3).Ds0)
						ReDim Preserve B(15)
						bw.Write(B)
						bw.Write(File.Data(i1).Des48(i3).Ds1)
						bw.Write(File.Data(i1).Des48(i3).Ds2)
						bw.Write(File.Data(i1).Des48(i3).Ds3)
						bw.Write(File.Data(i1).Des48(i3).Ds4)
						bw.Write(File.Data(i1).Des48(i3).Ds5)
						bw.Write(File.Data(i1).Des48(i3).Ds6)
						bw.Write(File.Data(i1).Des48(i3).Ds7)
						bw.Write(File.Data(i1).Des48(i3).Ds8)
					Next
					Call Probel(File.Data(i1).PZ401, File.Data(i1).PZ401)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).PZ401)
					ReDim Preserve B(15)
					bw.Write(B)
					bw.Write(File.Data(i1).PZ402)
					bw.Write(File.Data(i1).PZ403)
					Call Probel(File.Data(i1).PZ404, File.Data(i1).PZ404)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).PZ404)
					ReDim Preserve B(15)
					bw.Write(B)
					bw.Write(File.Data(i1).PZ405)
					bw.Write(File.Data(i1).PZ406)
					bw.Write(File.Data(i1).P430)
					bw.Write(File.Data(i1).P431)
					bw.Write(File.Data(i1).P432)
					Call Probel(File.Data(i1).P433, File.Data(i1).P433)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P433)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P434, File.Data(i1).P434)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P434)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P435, File.Data(i1).P435)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P435)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P436, File.Data(i1).P436)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P436)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P437, File.Data(i1).P437)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P437)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P438, File.Data(i1).P438)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P438)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P439, File.Data(i1).P439)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P439)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P440, File.Data(i1).P440)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P440)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P441, File.Data(i1).P441)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P441)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P442, File.Data(i1).P442)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P442)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P443, File.Data(i1).P443)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P443)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P444, File.Data(i1).P444)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P444)
					ReDim Preserve B(15)
					bw.Write(B)
					bw.Write(File.Data(i1).P445)
					bw.Write(File.Data(i1).P446)
					Call Probel(File.Data(i1).P447, File.Data(i1).P447)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P447)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P448, File.Data(i1).P448)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P448)
					ReDim Preserve B(15)
					bw.Write(B)
					bw.Write(File.Data(i1).P449)
					bw.Write(File.Data(i1).P450)
					Call Probel(File.Data(i1).P451, File.Data(i1).P451)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P451)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P452, File.Data(i1).P452)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P452)
					ReDim Preserve B(15)
					bw.Write(B)
					bw.Write(File.Data(i1).P453)
					bw.Write(File.Data(i1).P454)
					Call Probel(File.Data(i1).P455, File.Data(i1).P455)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P455)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P456, File.Data(i1).P456)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P456)
					ReDim Preserve B(15)
					bw.Write(B)
					bw.Write(File.Data(i1).P457)
					bw.Write(File.Data(i1).P458)

					Call Probel(File.Data(i1).P459, File.Data(i1).P459)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P459)
					ReDim Preserve B(15)
					bw.Write(B)
					Call Probel(File.Data(i1).P460, File.Data(i1).P460)
					B = System.Text.Encoding.Default.GetBytes(File.Data(i1).P460)
					ReDim Preserve B(15)
					bw.Write(B)

					bw.Write(File.Data(i1).P461)
					bw.Write(File.Data(i1).P462)
					bw.Write(File.Data(i1).P463)
					bw.Write(File.Data(i1).P464)
				Next
				' BinaryWriter passes each value straight to the stream, so closing fs flushes the
				' FileStream buffer and no separate writer close is needed.
				fs.Close()
			End Using
			' After the Catch branch the function falls through with no Return, so it gives False,
			' the Boolean default.
			Return (True) 'Успешное возвращение значение
		Catch ex As Exception
			' Inside Catch, Err reflects the caught exception, so Err.Number can be compared with
			' VB error codes. Only number 57 gets the message that names the path. Every other
			' exception goes to MsgBoxAkay.
			If Err.Number = 57 Then
				Call MsgBox(MIR.p22 & path & vbCr & MIR.p23,
				  MsgBoxStyle.Exclamation, MIR.p24)
			Else
				Call MsgBoxAkay()
			End If
		End Try
	End Function

	''' <summary>
	''' Reads a file written by WriteXar. On success File holds the record, GB is False and the
	''' result is True. On a header mismatch the result is True with GB set True. For an empty file
	''' the result is False with GB set True.
	''' </summary>
	Public Function ReadFileXar(ByVal Path As String, ByRef File As RCAR) As Boolean 'Чтение файла с жесткого диска
		Dim T As New RCAR
		' GB is cleared on every call. It is set True only for an empty file or a header mismatch,
		' and XAR_ZAGR checks it before using XAR.
		GB = False
		If System.IO.File.Exists(Path) Then
			Dim MyInfo As New IO.FileInfo(Path)
			' A zero-length file is rejected with the same message as a bad header. The function
			' then returns False, the default, with GB set True.
			If MyInfo.Length > 0 Then
				Using fs As New FileStream(Path, FileMode.Open, FileAccess.Read)
					Dim br As New BinaryReader(fs)
					' The 16-byte header is read before it is checked. A file shorter than that,
					' or a record cut short later, makes a Read call throw EndOfStreamException,
					' which is not caught in this function. File is left unchanged in that case
					' because T is not yet assigned.
					T.ID = System.Text.Encoding.Default.GetString(br.ReadBytes(4))
					T.IDsing = br.ReadSingle
					T.obrazmer = br.ReadInt32
					T.CountOfItems = br.ReadInt32
					' Fix cuts toward zero, so any stored value from 2006.0 up to just under 2007
					' passes, and 2005.99 fails. Both parts of the header must match before any
					' record byte is read.
					If Fix(T.IDsing) = 2006 And T.ID = "RHAM" Then
						' Data gets CountOfItems elements. Files written through XAR_SAVE carry 1,
						' and only Data(0) is filled below.
						ReDim T.Data(T.CountOfItems - 1)
						' Only the first record is read, whatever count the header gives, which
						' mirrors the single record WriteXar writes.
						For i1 As Integer = 0 To 0
							T.Data(i1).c2111 = br.ReadInt32
							T.Data(i1).Ves = br.ReadSingle
							T.Data(i1).Speed = br.ReadSingle
							T.Data(i1).GearSpeedFactor = br.ReadSingle
							T.Data(i1).RedZoneOborot = br.ReadSingle
							T.Data(i1).RPMmax = br.ReadSingle
							T.Data(i1).RPMmin = br.ReadSingle
							T.Data(i1).Power_idling_RPM_max = br.ReadSingle
							T.Data(i1).Power_redline_RPM_min = br.ReadSingle
							T.Data(i1).P10 = br.ReadSingle
							T.Data(i1).P11 = br.ReadSingle
							T.Data(i1).P12 = br.ReadSingle
							T.Data(i1).P13 = br.ReadSingle
							T.Data(i1).P14 = br.ReadSingle
							T.Data(i1).P15 = br.ReadSingle
							T.Data(i1).P16 = br.ReadSingle
							T.Data(i1).P17 = br.ReadSingle
							T.Data(i1).P18 = br.ReadSingle
							T.Data(i1).P19 = br.ReadSingle
							T.Data(i1).P20 = br.ReadSingle
							T.Data(i1).P21 = br.ReadSingle
							T.Data(i1).P22 = br.ReadSingle
							T.Data(i1).P23 = br.ReadSingle
							T.Data(i1).P24 = br.ReadSingle
							T.Data(i1).P25 = br.ReadSingle
							T.Data(i1).P26 = br.ReadSingle
							T.Data(i1).P27 = br.ReadSingle
							T.Data(i1).P28 = br.ReadSingle
							T.Data(i1).P29 = br.ReadSingle
							T.Data(i1).P30 = br.ReadSingle
							T.Data(i1).P31 = br.ReadSingle
							T.Data(i1).P32 = br.ReadSingle
							T.Data(i1).P33 = br.ReadSingle
							T.Data(i1).P34 = br.ReadSingle
							T.Data(i1).P35 = br.ReadSingle
							T.Data(i1).P36 = br.ReadSingle
							T.Data(i1).P37 = br.ReadSingle
							T.Data(i1).P38 = br.ReadSingle
							T.Data(i1).P39 = br.ReadSingle
							T.Data(i1).P40 = br.ReadSingle
							T.Data(i1).P41 = br.ReadSingle
							T.Data(i1).P42 = br.ReadSingle
							T.Data(i1).P43 = br.ReadSingle
							T.Data(i1).P44 = br.ReadSingle
							T.Data(i1).P45 = br.ReadSingle
							T.Data(i1).P46 = br.ReadSingle
							T.Data(i1).P47 = br.ReadSingle
							T.Data(i1).P48 = br.ReadSingle
							T.Data(i1).P49 = br.ReadSingle
							T.Data(i1).P50 = br.ReadSingle
							T.Data(i1).P51 = br.ReadSingle
							T.Data(i1).P52 = br.ReadSingle
							T.Data(i1).P53 = br.ReadSingle
							T.Data(i1).P54 = br.ReadSingle
							T.Data(i1).P55 = br.ReadSingle
							T.Data(i1).P56 = br.ReadSingle
							T.Data(i1).P57 = br.ReadSingle
							T.Data(i1).P58 = br.ReadSingle
							T.Data(i1).P59 = br.ReadSingle
							T.Data(i1).P60 = br.ReadSingle
							T.Data(i1).P61 = br.ReadSingle
							T.Data(i1).P62 = br.ReadSingle
							T.Data(i1).P63 = br.ReadSingle
							T.Data(i1).P64 = br.ReadSingle
							T.Data(i1).P65 = br.ReadSingle
							T.Data(i1).P66 = br.ReadSingle
							T.Data(i1).P67 = br.ReadSingle
							T.Data(i1).P68 = br.ReadSingle
							T.Data(i1).P69 = br.ReadSingle
							T.Data(i1).P70 = br.ReadSingle
							T.Data(i1).P71 = br.ReadSingle
							T.Data(i1).P72 = br.ReadSingle
							T.Data(i1).P73 = br.ReadSingle
							' In ReDim the number is the upper bound, so this gives 11 slots, 0 to
							' 10. Only 0 to 9 are filled, which matches the ten blocks WriteXar
							' emits.
							ReDim T.Data(i1).Most(10)
							For i2 As Integer = 0 To 9
								T.Data(i1).Most(i2).VesP = br.ReadSingle
								T.Data(i1).Most(i2).Vis = br.ReadSingle
								T.Data(i1).Most(i2).Zestk = br.ReadSingle
								T.Data(i1).Most(i2).Pd1 = br.ReadSingle
								' Pd2 is the only integer in a Most block. Reading it as a Single
								' would give different values without changing any offset.
								T.Data(i1).Most(i2).Pd2 = br.ReadInt32
								T.Data(i1).Most(i2).Pd3 = br.ReadSingle
								T.Data(i1).Most(i2).Pd4 = br.ReadSingle
								T.Data(i1).Most(i2).Pd5 = br.ReadSingle
								T.Data(i1).Most(i2).Pd6 = br.ReadSingle
								T.Data(i1).Most(i2).Pd7 = br.ReadSingle
								T.Data(i1).Most(i2).Pd8 = br.ReadSingle
								T.Data(i1).Most(i2).Pd9 = br.ReadSingle
								T.Data(i1).Most(i2).Pd10 = br.ReadSingle
								T.Data(i1).Most(i2).Pd11 = br.ReadSingle
								T.Data(i1).Most(i2).Pd12 = br.ReadSingle
								T.Data(i1).Most(i2).Pd13 = br.ReadSingle
								T.Data(i1).Most(i2).Pd14 = br.ReadSingle
								T.Data(i1).Most(i2).Pd15 = br.ReadSingle
								T.Data(i1).Most(i2).Pd16 = br.ReadSingle
								T.Data(i1).Most(i2).Pd17 = br.ReadSingle
								T.Data(i1).Most(i2).Pd18 = br.ReadSingle
								T.Data(i1).Most(i2).Pd19 = br.ReadSingle
								T.Data(i1).Most(i2).Pd20 = br.ReadSingle
								T.Data(i1).Most(i2).Pd21 = br.ReadSingle
								' These three single-byte fields sit between Singles. Reading any
								' of them as 4 bytes would shift every field after it.
								T.Data(i1).Most(i2).EstLiMost = br.ReadByte
								T.Data(i1).Most(i2).Rulevie = br.ReadByte
								T.Data(i1).Most(i2).xbt1 = br.ReadByte
								T.Data(i1).Most(i2).Pd25 = br.ReadSingle
								T.Data(i1).Most(i2).Pd26 = br.ReadSingle
								T.Data(i1).Most(i2).Pd27 = br.ReadSingle
								T.Data(i1).Most(i2).Pd28 = br.ReadSingle
								T.Data(i1).Most(i2).Pd29 = br.ReadSingle
							Next
							T.Data(i1).P74 = br.ReadSingle
							T.Data(i1).P75 = br.ReadSingle
							T.Data(i1).P76 = br.ReadSingle
							T.Data(i1).P77 = br.ReadSingle
							T.Data(i1).P78 = br.ReadSingle
							T.Data(i1).P79 = br.ReadSingle
							T.Data(i1).P80 = br.ReadSingle
							' xbt2 is a single byte between Singles. P84 to P90, P92, P93, PZ91 to
							' PZ95, P97, PZ96 and P104 are also single bytes in this part of the
							' record.
							T.Data(i1).xbt2 = br.ReadByte
							T.Data(i1).P82 = br.ReadSingle
							T.Data(i1).P83 = br.ReadSingle
							T.Data(i1).P84 = br.ReadByte
							T.Data(i1).P85 = br.ReadByte
							T.Data(i1).P86 = br.ReadByte
							T.Data(i1).P87 = br.ReadByte
							T.Data(i1).P88 = br.ReadByte
							T.Data(i1).P89 = br.ReadByte
							T.Data(i1).P90 = br.ReadByte
							T.Data(i1).P91 = br.ReadSingle
							T.Data(i1).P92 = br.ReadByte
							T.Data(i1).P93 = br.ReadByte
							T.Data(i1).PZ91 = br.ReadByte
							T.Data(i1).PZ92 = br.ReadByte
							T.Data(i1).PZ93 = br.ReadByte
							T.Data(i1).PZ94 = br.ReadByte
							T.Data(i1).PZ95 = br.ReadByte
							T.Data(i1).P97 = br.ReadByte
							T.Data(i1).PZ96 = br.ReadByte
							T.Data(i1).P98 = br.ReadSingle
							T.Data(i1).P99 = br.ReadSingle
							T.Data(i1).P100 = br.ReadSingle
							T.Data(i1).P101 = br.ReadSingle
							T.Data(i1).P102 = br.ReadSingle
							T.Data(i1).P103 = br.ReadSingle
							T.Data(i1).P104 = br.ReadByte
							T.Data(i1).P105 = br.ReadSingle
							T.Data(i1).P106 = br.ReadSingle
							T.Data(i1).P107 = br.ReadSingle
							T.Data(i1).P108 = br.ReadSingle
							T.Data(i1).P109 = br.ReadSingle
							T.Data(i1).P110 = br.ReadSingle
							T.Data(i1).P111 = br.ReadSingle
							T.Data(i1).P112 = br.ReadSingle
							T.Data(i1).P113 = br.ReadSingle
							T.Data(i1).P114 = br.ReadSingle
							T.Data(i1).P115 = br.ReadSingle
							T.Data(i1).P116 = br.ReadSingle
							T.Data(i1).P117 = br.ReadSingle
							T.Data(i1).P118 = br.ReadInt32
							'P119-124 float нет смысла искать F-06
							T.Data(i1).P125 = br.ReadInt32
							T.Data(i1).P126 = br.ReadSingle
							T.Data(i1).P127 = br.ReadSingle
							T.Data(i1).P128 = br.ReadSingle
							T.Data(i1).P129 = br.ReadSingle
							T.Data(i1).P130 = br.ReadSingle
							T.Data(i1).P131 = br.ReadSingle
							T.Data(i1).P132 = br.ReadSingle
							T.Data(i1).P133 = br.ReadSingle
							T.Data(i1).P134 = br.ReadSingle
							T.Data(i1).P135 = br.ReadSingle
							T.Data(i1).P136 = br.ReadSingle
							T.Data(i1).P137 = br.ReadSingle
							T.Data(i1).P138 = br.ReadSingle
							T.Data(i1).P139 = br.ReadSingle
							T.Data(i1).P140 = br.ReadSingle
							T.Data(i1).P141 = br.ReadSingle
							T.Data(i1).P142 = br.ReadSingle
							T.Data(i1).P143 = br.ReadSingle
							T.Data(i1).P144 = br.ReadSingle
							T.Data(i1).P145 = br.ReadSingle
							T.Data(i1).P146 = br.ReadSingle
							T.Data(i1).P147 = br.ReadSingle
							T.Data(i1).P148 = br.ReadSingle
							T.Data(i1).P149 = br.ReadSingle
							T.Data(i1).P150 = br.ReadSingle
							T.Data(i1).P151 = br.ReadSingle
							T.Data(i1).P152 = br.ReadSingle
							T.Data(i1).P153 = br.ReadSingle
							T.Data(i1).P154 = br.ReadSingle
							T.Data(i1).P155 = br.ReadSingle
							T.Data(i1).P156 = br.ReadSingle
							T.Data(i1).P157 = br.ReadSingle
							T.Data(i1).P158 = br.ReadSingle
							T.Data(i1).P159 = br.ReadSingle
							T.Data(i1).P160 = br.ReadSingle
							' Each text field is read back as exactly 16 bytes, the same width
							' WriteXar pads or cuts to. Any zero padding is part of the string
							' passed to noCD.
							Call noCD(T.Data(i1).Steklo1, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).Steklo2, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							T.Data(i1).P163 = br.ReadSingle
							T.Data(i1).P164 = br.ReadSingle
							T.Data(i1).P165 = br.ReadSingle
							T.Data(i1).P166 = br.ReadSingle
							T.Data(i1).P167 = br.ReadSingle
							T.Data(i1).P168 = br.ReadSingle
							T.Data(i1).P169 = br.ReadSingle
							T.Data(i1).P170 = br.ReadSingle
							T.Data(i1).P171 = br.ReadSingle
							T.Data(i1).P172 = br.ReadSingle
							T.Data(i1).P173 = br.ReadSingle
							T.Data(i1).P174 = br.ReadSingle
							T.Data(i1).P175 = br.ReadSingle
							T.Data(i1).P176 = br.ReadSingle
							T.Data(i1).P177 = br.ReadSingle
							T.Data(i1).P178 = br.ReadSingle
							T.Data(i1).P179 = br.ReadSingle
							T.Data(i1).P180 = br.ReadSingle
							T.Data(i1).P181 = br.ReadSingle
							T.Data(i1).P182 = br.ReadSingle
							T.Data(i1).P183 = br.ReadSingle
							T.Data(i1).P184 = br.ReadSingle
							T.Data(i1).P185 = br.ReadSingle
							T.Data(i1).P186 = br.ReadSingle
							T.Data(i1).P187 = br.ReadSingle
							T.Data(i1).P188 = br.ReadSingle
							T.Data(i1).P189 = br.ReadSingle
							T.Data(i1).P190 = br.ReadSingle
							T.Data(i1).P191 = br.ReadSingle
							T.Data(i1).P192 = br.ReadSingle
							T.Data(i1).P193 = br.ReadSingle
							T.Data(i1).P194 = br.ReadSingle
							T.Data(i1).P195 = br.ReadSingle
							T.Data(i1).P196 = br.ReadSingle
							T.Data(i1).P197 = br.ReadSingle
							T.Data(i1).P198 = br.ReadSingle
							T.Data(i1).P199 = br.ReadSingle
							T.Data(i1).P200 = br.ReadSingle
							T.Data(i1).P201 = br.ReadSingle
							T.Data(i1).P202 = br.ReadSingle
							T.Data(i1).P203 = br.ReadSingle
							T.Data(i1).P204 = br.ReadSingle
							T.Data(i1).P205 = br.ReadSingle
							T.Data(i1).P206 = br.ReadSingle
							T.Data(i1).P207 = br.ReadSingle
							T.Data(i1).P208 = br.ReadSingle
							T.Data(i1).P209 = br.ReadSingle
							T.Data(i1).P210 = br.ReadSingle
							T.Data(i1).P211 = br.ReadSingle
							T.Data(i1).P212 = br.ReadSingle
							' P213 is one byte and ends the run of Singles before the four 16-byte
							' engine text fields, which take 64 bytes together.
							T.Data(i1).P213 = br.ReadByte
							Call noCD(T.Data(i1).Engine_on, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).Engine_off, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).Engine_on_nf, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).Engine, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							T.Data(i1).P214 = br.ReadSingle
							T.Data(i1).P215 = br.ReadSingle
							T.Data(i1).P216 = br.ReadSingle
							T.Data(i1).P217 = br.ReadSingle
							T.Data(i1).P218 = br.ReadSingle
							T.Data(i1).P219 = br.ReadSingle
							T.Data(i1).P220 = br.ReadSingle
							T.Data(i1).P221 = br.ReadSingle
							T.Data(i1).P222 = br.ReadSingle
							T.Data(i1).P223 = br.ReadSingle
							T.Data(i1).P224 = br.ReadSingle
							T.Data(i1).P225 = br.ReadSingle
							T.Data(i1).P226 = br.ReadSingle
							T.Data(i1).P227 = br.ReadSingle
							T.Data(i1).P228 = br.ReadSingle
							T.Data(i1).P229 = br.ReadSingle
							T.Data(i1).P230 = br.ReadSingle
							T.Data(i1).P231 = br.ReadSingle
							T.Data(i1).P232 = br.ReadSingle
							T.Data(i1).P233 = br.ReadSingle
							T.Data(i1).P234 = br.ReadSingle
							T.Data(i1).P235 = br.ReadSingle
							T.Data(i1).P236 = br.ReadSingle
							T.Data(i1).P237 = br.ReadSingle
							T.Data(i1).P238 = br.ReadSingle
							T.Data(i1).P239 = br.ReadSingle
							T.Data(i1).P240 = br.ReadSingle
							T.Data(i1).P241 = br.ReadSingle
							T.Data(i1).P242 = br.ReadSingle
							T.Data(i1).P243 = br.ReadSingle
							T.Data(i1).P244 = br.ReadSingle
							T.Data(i1).P245 = br.ReadSingle
							T.Data(i1).P246 = br.ReadSingle
							T.Data(i1).P247 = br.ReadSingle
							T.Data(i1).P248 = br.ReadSingle
							T.Data(i1).P249 = br.ReadSingle
							T.Data(i1).P250 = br.ReadSingle
							T.Data(i1).P251 = br.ReadSingle
							T.Data(i1).P252 = br.ReadSingle
							T.Data(i1).P253 = br.ReadSingle
							T.Data(i1).P254 = br.ReadSingle
							T.Data(i1).P255 = br.ReadSingle
							T.Data(i1).P256 = br.ReadSingle
							T.Data(i1).P257 = br.ReadSingle
							T.Data(i1).P258 = br.ReadSingle
							T.Data(i1).P259 = br.ReadSingle
							T.Data(i1).P260 = br.ReadSingle
							T.Data(i1).P261 = br.ReadSingle
							T.Data(i1).P262 = br.ReadSingle
							T.Data(i1).P263 = br.ReadSingle
							T.Data(i1).P264 = br.ReadSingle
							T.Data(i1).P265 = br.ReadSingle
							T.Data(i1).P266 = br.ReadSingle
							T.Data(i1).P267 = br.ReadSingle
							T.Data(i1).P268 = br.ReadSingle
							T.Data(i1).P269 = br.ReadSingle
							T.Data(i1).P270 = br.ReadSingle
							' P271 is one byte and comes directly before the 16-byte P272 text
							' field.
							T.Data(i1).P271 = br.ReadByte
							Call noCD(T.Data(i1).P272, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							T.Data(i1).P273 = br.ReadSingle
							T.Data(i1).P274 = br.ReadSingle
							T.Data(i1).P275 = br.ReadSingle
							T.Data(i1).P276 = br.ReadSingle
							T.Data(i1).P277 = br.ReadSingle
							T.Data(i1).P278 = br.ReadSingle
							T.Data(i1).P279 = br.ReadSingle
							T.Data(i1).P280 = br.ReadSingle
							T.Data(i1).P281 = br.ReadSingle
							T.Data(i1).P282 = br.ReadSingle
							T.Data(i1).P283 = br.ReadSingle
							T.Data(i1).P284 = br.ReadSingle
							T.Data(i1).P285 = br.ReadSingle
							T.Data(i1).P286 = br.ReadSingle
							T.Data(i1).P287 = br.ReadSingle
							T.Data(i1).P288 = br.ReadSingle
							T.Data(i1).P289 = br.ReadSingle
							T.Data(i1).P290 = br.ReadSingle
							T.Data(i1).P291 = br.ReadSingle
							T.Data(i1).P292 = br.ReadSingle
							T.Data(i1).P293 = br.ReadSingle
							T.Data(i1).P294 = br.ReadSingle
							T.Data(i1).P295 = br.ReadSingle
							T.Data(i1).P296 = br.ReadSingle
							T.Data(i1).P297 = br.ReadSingle
							T.Data(i1).P298 = br.ReadSingle
							T.Data(i1).P299 = br.ReadSingle
							T.Data(i1).P300 = br.ReadSingle
							T.Data(i1).P301 = br.ReadSingle
							T.Data(i1).P302 = br.ReadSingle
							T.Data(i1).P303 = br.ReadSingle
							T.Data(i1).P304 = br.ReadSingle
							T.Data(i1).P305 = br.ReadSingle
							T.Data(i1).P306 = br.ReadSingle
							T.Data(i1).P307 = br.ReadSingle
							T.Data(i1).P308 = br.ReadSingle
							T.Data(i1).P309 = br.ReadSingle
							T.Data(i1).P310 = br.ReadSingle
							T.Data(i1).P311 = br.ReadSingle
							T.Data(i1).P312 = br.ReadSingle
							T.Data(i1).P313 = br.ReadSingle
							T.Data(i1).P314 = br.ReadSingle
							T.Data(i1).P315 = br.ReadSingle
							T.Data(i1).P316 = br.ReadSingle
							T.Data(i1).P317 = br.ReadSingle
							T.Data(i1).P318 = br.ReadSingle
							T.Data(i1).P319 = br.ReadSingle
							T.Data(i1).P320 = br.ReadSingle
							T.Data(i1).P321 = br.ReadSingle
							T.Data(i1).P322 = br.ReadSingle
							T.Data(i1).P323 = br.ReadSingle
							T.Data(i1).P324 = br.ReadSingle
							T.Data(i1).P325 = br.ReadSingle
							T.Data(i1).P326 = br.ReadSingle
							T.Data(i1).P327 = br.ReadSingle
							T.Data(i1).P328 = br.ReadSingle
							T.Data(i1).P329 = br.ReadSingle
							' P330 is one byte and comes directly before the 16-byte P331 text
							' field.
							T.Data(i1).P330 = br.ReadByte
							Call noCD(T.Data(i1).P331, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							T.Data(i1).P332 = br.ReadSingle
							T.Data(i1).P333 = br.ReadSingle
							T.Data(i1).P334 = br.ReadSingle
							T.Data(i1).P335 = br.ReadSingle
							T.Data(i1).P336 = br.ReadSingle
							T.Data(i1).P337 = br.ReadSingle
							T.Data(i1).P338 = br.ReadSingle
							T.Data(i1).P339 = br.ReadSingle
							T.Data(i1).P340 = br.ReadSingle
							T.Data(i1).P341 = br.ReadSingle
							T.Data(i1).P342 = br.ReadSingle
							T.Data(i1).P343 = br.ReadSingle
							T.Data(i1).P344 = br.ReadSingle
							T.Data(i1).P345 = br.ReadSingle
							T.Data(i1).P346 = br.ReadSingle
							T.Data(i1).P347 = br.ReadSingle
							T.Data(i1).P348 = br.ReadSingle
							T.Data(i1).P349 = br.ReadSingle
							T.Data(i1).P350 = br.ReadSingle
							T.Data(i1).P351 = br.ReadSingle
							T.Data(i1).P352 = br.ReadSingle
							T.Data(i1).P353 = br.ReadSingle
							T.Data(i1).P354 = br.ReadSingle
							T.Data(i1).P355 = br.ReadSingle
							T.Data(i1).P356 = br.ReadSingle
							T.Data(i1).P357 = br.ReadSingle
							T.Data(i1).P358 = br.ReadSingle
							T.Data(i1).P359 = br.ReadSingle
							T.Data(i1).P360 = br.ReadSingle
							T.Data(i1).P361 = br.ReadSingle
							T.Data(i1).P362 = br.ReadSingle
							T.Data(i1).P363 = br.ReadSingle
							T.Data(i1).P364 = br.ReadSingle
							T.Data(i1).P365 = br.ReadSingle
							T.Data(i1).P366 = br.ReadSingle
							T.Data(i1).P367 = br.ReadSingle
							T.Data(i1).P368 = br.ReadSingle
							T.Data(i1).P369 = br.ReadSingle
							T.Data(i1).P370 = br.ReadSingle
							T.Data(i1).P371 = br.ReadSingle
							T.Data(i1).P372 = br.ReadSingle
							T.Data(i1).P373 = br.ReadSingle
							T.Data(i1).P374 = br.ReadSingle
							T.Data(i1).P375 = br.ReadSingle
							T.Data(i1).P376 = br.ReadSingle
							T.Data(i1).P377 = br.ReadSingle
							T.Data(i1).P378 = br.ReadSingle
							T.Data(i1).P379 = br.ReadSingle
							T.Data(i1).P380 = br.ReadSingle
							T.Data(i1).P381 = br.ReadSingle
							T.Data(i1).P382 = br.ReadSingle
							T.Data(i1).P383 = br.ReadSingle
							T.Data(i1).P384 = br.ReadSingle
							T.Data(i1).P385 = br.ReadSingle
							T.Data(i1).P386 = br.ReadSingle
							T.Data(i1).P387 = br.ReadSingle
							Call noCD(T.Data(i1).P388, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							T.Data(i1).P389 = br.ReadSingle
							T.Data(i1).P390 = br.ReadSingle
							Call noCD(T.Data(i1).P391, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							T.Data(i1).P392a = br.ReadSingle
							T.Data(i1).P392b = br.ReadSingle
							T.Data(i1).P392c = br.ReadSingle
							T.Data(i1).P392d = br.ReadSingle
							T.Data(i1).P393 = br.ReadSingle
							Call noCD(T.Data(i1).P394, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P395, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P396, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P397, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P398, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P399, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P400, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P401, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P402, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P403, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P404, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P405, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							T.Data(i1).P406 = br.ReadSingle
							' From here the layout repeats a pattern: one Single, one Byte, then
							' two 16-byte text fields, 37 bytes per group. The same pattern
							' appears again after P444, and the writer follows the same order.
							T.Data(i1).P407 = br.ReadByte
							Call noCD(T.Data(i1).P408, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P409, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							T.Data(i1).P410 = br.ReadSingle
							T.Data(i1).P411 = br.ReadByte
							Call noCD(T.Data(i1).P412, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P413, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							T.Data(i1).P414 = br.ReadSingle
							T.Data(i1).P415 = br.ReadByte
							Call noCD(T.Data(i1).P416, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P417, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							T.Data(i1).P418 = br.ReadSingle
							T.Data(i1).P419 = br.ReadByte
							Call noCD(T.Data(i1).P420, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P421, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P422, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P423, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P424, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P425, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							T.Data(i1).P426 = br.ReadSingle
							T.Data(i1).P427 = br.ReadSingle
							T.Data(i1).P428 = br.ReadSingle
							T.Data(i1).P429 = br.ReadSingle
							' This makes 11 slots, 0 to 10, and only 0 to 9 are read, the same as
							' the ten Des blocks written.
							ReDim T.Data(i1).Des(10)
							For i3 As Integer = 0 To 9
								Call noCD(T.Data(i1).Des(i3).Ds0, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
								T.Data(i1).Des(i3).Ds1 = br.ReadSingle
								T.Data(i1).Des(i3).Ds2 = br.ReadSingle
								T.Data(i1).Des(i3).Ds3 = br.ReadSingle
								T.Data(i1).Des(i3).Ds4 = br.ReadSingle
								T.Data(i1).Des(i3).Ds5 = br.ReadSingle
								T.Data(i1).Des(i3).Ds6 = br.ReadSingle
								T.Data(i1).Des(i3).Ds7 = br.ReadSingle
								T.Data(i1).Des(i3).Ds8 = br.ReadSingle
								' Ds9 is the only single-byte field in a Des block. The Des48
								' blocks that follow have no such field.
								T.Data(i1).Des(i3).Ds9 = br.ReadByte
							Next
							' This makes 6 slots, 0 to 5, and only 0 to 4 are read, matching the
							' five Des48 blocks written.
							ReDim T.Data(i1).Des48(5)
							For i3 As Integer = 0 To 4
								Call noCD(T.Data(i1).Des48(i3).Ds0, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
								T.Data(i1).Des48(i3).Ds1 = br.ReadSingle
								T.Data(i1).Des48(i3).Ds2 = br.ReadSingle
								T.Data(i1).Des48(i3).Ds3 = br.ReadSingle
								T.Data(i1).Des48(i3).Ds4 = br.ReadSingle
								T.Data(i1).Des48(i3).Ds5 = br.ReadSingle
								T.Data(i1).Des48(i3).Ds6 = br.ReadSingle
								T.Data(i1).Des48(i3).Ds7 = br.ReadSingle
								T.Data(i1).Des48(i3).Ds8 = br.ReadSingle
							Next
							Call noCD(T.Data(i1).PZ401, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							T.Data(i1).PZ402 = br.ReadSingle
							T.Data(i1).PZ403 = br.ReadSingle
							Call noCD(T.Data(i1).PZ404, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							T.Data(i1).PZ405 = br.ReadSingle
							T.Data(i1).PZ406 = br.ReadSingle
							T.Data(i1).P430 = br.ReadSingle
							T.Data(i1).P431 = br.ReadSingle
							T.Data(i1).P432 = br.ReadSingle
							Call noCD(T.Data(i1).P433, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P434, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))

							Call noCD(T.Data(i1).P435, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P436, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P437, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P438, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P439, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P440, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P441, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P442, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P443, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P444, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							T.Data(i1).P445 = br.ReadSingle
							T.Data(i1).P446 = br.ReadByte
							Call noCD(T.Data(i1).P447, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P448, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							T.Data(i1).P449 = br.ReadSingle
							T.Data(i1).P450 = br.ReadByte
							Call noCD(T.Data(i1).P451, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P452, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							T.Data(i1).P453 = br.ReadSingle
							T.Data(i1).P454 = br.ReadByte
							Call noCD(T.Data(i1).P455, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P456, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							T.Data(i1).P457 = br.ReadSingle
							T.Data(i1).P458 = br.ReadByte
							Call noCD(T.Data(i1).P459, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							Call noCD(T.Data(i1).P460, System.Text.Encoding.Default.GetString(br.ReadBytes(16)))
							' These four single bytes end the record at byte 4405 of the file,
							' which is the value XAR_SAVE writes into obrazmer.
							T.Data(i1).P461 = br.ReadByte
							T.Data(i1).P462 = br.ReadByte
							T.Data(i1).P463 = br.ReadByte
							T.Data(i1).P464 = br.ReadByte
						Next
						' File is replaced only once the whole record has been read into T. On a
						' header mismatch the ByRef argument keeps its previous contents.
						File = T
					Else
						' On a mismatch nothing is copied into File, and GB tells the caller that
						' the import did not happen.
						Call MsgBox(MIR.p30 & Path & MIR.p31,
						  MsgBoxStyle.Exclamation, "")
						GB = True
					End If
					' True here means only that the file was opened and its header read. A header
					' mismatch also reaches this line with GB set True, so callers must check GB
					' to know whether File was loaded.
					ReadFileXar = True 'Успешное возвращение значение 
				End Using
			Else
				Call MsgBox(MIR.p30 & Path & MIR.p31,
						  MsgBoxStyle.Exclamation, "")
				GB = True
			End If
		Else
			' A missing file returns False with GB False and File untouched.
			Return (False)
		End If
	End Function
End Module
