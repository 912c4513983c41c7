''' <summary>
''' Reads and writes a binary file made of a header integer, an item count, and variable-length
''' items. Each item holds a 32-byte text, a sub-item count and length-prefixed byte blocks.
''' ReadFileIsp walks the items using the length stored in each item's id field and keeps only those
''' of at least 4420 bytes. It pads or cuts every block to 4385 bytes and rewrites id to match.
''' WriteFileIsp emits the same layout, so a structure that is read and then written gets ids equal
''' to its real record lengths.
''' </summary>
Module ISPRAV
    Public ISP As FileData2
    Private Offset As Long
    Public Function ReadFileIsp(ByVal Path As String, ByRef File As FileData2, ByRef OK1 As Boolean) As Boolean
        Dim File1 As New FileData2
        If System.IO.File.Exists(Path) = True Then
            Try
                Using Stream = New System.IO.FileStream(Path, IO.FileMode.Open, IO.FileAccess.Read)
                    Dim FileReader1 = New System.IO.BinaryReader(Stream)
                    With File1
                        .header = FileReader1.ReadInt32
                        .CountOfItems = FileReader1.ReadInt32
                        ' Offset tracks where the next item starts, beginning 8 bytes past the two
                        ' header integers; it is module state reset on each read.
                        Offset = 2 * 4
                        Dim Coi As Int16 = 0
                        Dim i As Integer
                        ' Reading stops once fewer than 4420 bytes remain, so a short tail is
                        ' ignored.
                        Do While Stream.Position <> Stream.Length And Stream.Position + 4420 <= Stream.Length
                            ' Coi only advances for kept items, so a rejected item's slot is
                            ' overwritten by the next item read.
                            ReDim Preserve File1.Data(Coi)
                            With File1.Data(Coi)
                                .id = FileReader1.ReadInt32
                                .text1 = System.Text.Encoding.Default.GetString(FileReader1.ReadBytes(32))
                                .CountOfSubItems = FileReader1.ReadInt32
                                ' The id counts the bytes after itself: at Offset 8 with id 8814,
                                ' the next item starts at 8 + 8814 + 4 = 8826.
                                Offset += .id + 4
                                ReDim .Data(0 To .CountOfSubItems - 1)
                                For i = 0 To .CountOfSubItems - 1
                                    With .Data(i)
                                        .DODO = FileReader1.ReadInt32
                                        .mb = FileReader1.ReadBytes(.DODO)
                                        ' Every block is made 4385 bytes long, padded with zeros
                                        ' or truncated, and its length field is set to match.
                                        If .DODO <> 4385 Then
                                            ReDim Preserve .mb(4384)
                                            .DODO = 4385
                                        End If
                                        ' ReadBytes returns fewer bytes at the end of the stream,
                                        ' so the actual length is checked again and padded.
                                        If .mb.Length <> 4385 Then
                                            ReDim Preserve .mb(4384)
                                        End If
                                        If (Err.Number > 0) Then
                                            MsgBox(Err.Number)
                                        End If
                                    End With
                                Next
                                ' Seeking to Offset skips any bytes that the block reads did not
                                ' consume.
                                Stream.Position = Offset
                                If (File1.Data(Coi).id >= 4420) Then
                                    ' With blocks fixed at 4385 bytes, the length is 36 bytes of
                                    ' text and count plus 4389 per block, so two blocks give 8814.
                                    File1.Data(Coi).id = 4389 * File1.Data(Coi).CountOfSubItems + 36
                                    Coi += 1
                                End If
                            End With
                        Loop
                        ' The stored count becomes the number of kept items, which WriteFileIsp
                        ' uses as its loop bound.
                        .CountOfItems = Coi
                    End With
                End Using
                ' File is replaced only after a read that raised no exception.
                File = File1
                ' A file that yields no car counts as unreadable, so it is not rewritten.
                OK1 = File1.CountOfItems > 0
                Return True
            Catch Ex As Exception
                OK1 = False
            End Try
        End If
        Return False
    End Function
    Public Function WriteFileIsp(ByVal path As String, ByVal File As FileData2,
                                 ByVal overwrite As Boolean, ByRef OK2 As Boolean) As Boolean
        ' An existing file is left untouched unless overwrite is set; FileMode.Create then
        ' truncates it.
        If System.IO.File.Exists(path) And Not overwrite Then Return False
        Try
            Dim b As Byte()
            With File
                Using Stream = New System.IO.FileStream(path, IO.FileMode.Create, IO.FileAccess.ReadWrite, IO.FileShare.ReadWrite)
                    Dim FileWrite = New System.IO.BinaryWriter(Stream)
                    FileWrite.Write(.header)
                    FileWrite.Write(.CountOfItems)
                    ' Data must hold at least CountOfItems entries, and each entry at least
                    ' CountOfSubItems blocks.
                    For i = 0 To .CountOfItems - 1
                        With .Data(i)
                            FileWrite.Write(.id)
                            b = System.Text.Encoding.Default.GetBytes(.text1)
                            ' The encoded text is padded with zeros or truncated to the 32 bytes
                            ' the reader expects.
                            ReDim Preserve b(31)
                            FileWrite.Write(b)
                            FileWrite.Write(.CountOfSubItems)
                            For j = 0 To .CountOfSubItems - 1
                                FileWrite.Write(.Data(j).DODO)
                                FileWrite.Write(.Data(j).mb)
                            Next
                        End With
                    Next
                    Stream.Close()
                    OK2 = True
                End Using
            End With
            Return True
        Catch Ex As Exception
            OK2 = False
            ' Error 57 gets a message naming the path, and any other error goes to MsgBoxAkay.
            If (Err.Number = 57) Then
                MsgBox(p22 + path + vbCr + p23, MsgBoxStyle.Exclamation, p24)
            Else
                MsgBoxAkay()
            End If
        End Try
        Return False
    End Function
    Public Structure FileData2
        Public header As Integer
        Public CountOfItems As Integer
        Public Data() As ItemData2
    End Structure
    Public Structure ItemData2
        Public id As Integer
        Public text1 As String
        Public CountOfSubItems As Integer
        Public Data() As XarData2
    End Structure
    Public Structure XarData2
        Public DODO As Integer
        ''' <summary>
        ''' After ReadFileIsp, this holds exactly 4385 bytes for every kept item.
        ''' </summary>
        Public mb() As Byte
        Public Str As String
    End Structure
End Module
