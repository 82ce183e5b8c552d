' Extracts the audio track of an MP4 file into a raw stream of ADTS-framed AAC samples. convert
' clears the Shared fields and calls convertnow, which runs three passes over the input in a fixed
' order. First isfileMP4 walks the top-level atoms and records where moov and mdat lie. Then
' getAudioTrakInfo searches moov for the audio trak, and fillAudioTrakInfo reads that trak's stsc,
' stco and stsz tables into the Shared arrays. Each pass depends on the fields the previous pass
' set. convertnow then seeks to every chunk offset, reads its samples and writes each one behind a
' 7-byte header.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices
Imports System.IO


Public Class mp4Demuxer

    ''' <summary>
    ''' Each constant is compared with the four-byte type field that follows an atom's size, after
    ''' that field has been read big-endian into an Integer.
    ''' </summary>
    Private Shared FREE_ATOM As Integer = &H66726565
    Private Shared JUNK_ATOM As Integer = &H6A756E6B
    Private Shared MDAT_ATOM As Integer = &H6D646174
    Private Shared MOOV_ATOM As Integer = &H6D6F6F76
    Private Shared PNOT_ATOM As Integer = &H706E6F74
    Private Shared SKIP_ATOM As Integer = &H736B6970
    Private Shared WIDE_ATOM As Integer = &H77696465
    Private Shared PICT_ATOM As Integer = &H70696374
    Private Shared FTYP_ATOM As Integer = &H66747970
    Private Shared CMOV_ATOM As Integer = &H636D6F76
    Private Shared STCO_ATOM As Integer = &H7374636F
    Private Shared STSZ_ATOM As Integer = &H7374737A
    Private Shared CO64_ATOM As Integer = &H636F3634
    Private Shared TRAK_ATOM As Integer = &H7472616B
    Private Shared MDIA_ATOM As Integer = &H6D646961
    Private Shared MINF_ATOM As Integer = &H6D696E66
    Private Shared STBL_ATOM As Integer = &H7374626C
    Private Shared STSC_ATOM As Integer = &H73747363

    ''' <summary>
    ''' Every atom starts with a 4-byte size and a 4-byte type. The size includes these 8 bytes, so
    ''' skipping an atom's body means seeking size - 8 from just after them.
    ''' </summary>
    Private Shared ATOM_PREAMBLE_SIZE As Integer = 8

    '' the absolute position in the file 
    '' of the movie's mdat atom (real movie data)
    Friend Shared isMoovFound As Boolean = False
    Friend Shared mdatLocation As Integer = 0
    Friend Shared mdatSize As Integer = 0
    ''' <summary>
    ''' moovLocation is the absolute offset of moov's preamble, and moovSize bounds the child walk
    ''' in getAudioTrakInfo; isfileMP4 sets both.
    ''' </summary>
    Friend Shared moovLocation As Integer = 0
    Friend Shared moovSize As Integer = 0
    ''' <summary>
    ''' getAudioTrakInfo sets these to the absolute offset and full size of the audio trak, and they
    ''' bound the walk in fillAudioTrakInfo.
    ''' </summary>
    Friend Shared audioTrakLocation As Integer = 0
    Friend Shared audioTrakSize As Integer = 0
    Friend Shared sampleCount As Integer = 0
    Friend Shared samplesPerChunk As Integer = 0
    ''' <summary>
    ''' fillAudioTrakInfo fills these arrays. listSampleSize comes from stsz, one size per sample in
    ''' file order. listChunksAddress comes from stco and holds absolute chunk offsets. From stsc
    ''' come listchunkPos, the 1-based first chunk of each run, and listChunkSize, the samples per
    ''' chunk in that run.
    ''' </summary>
    Friend Shared listSampleSize(), listChunksAddress(), listchunkPos(), listChunkSize() As Integer


    ''' <summary>
    ''' Returns 0 when the output was written and -1 otherwise. The reset is needed because the
    ''' Shared fields would otherwise keep values from a previously converted file.
    ''' </summary>
    Public Overridable Function convert(ByVal input As String, ByVal output As String) As Integer
        mp4Demuxer.isMoovFound = False
        mp4Demuxer.mdatLocation = 0
        mp4Demuxer.mdatSize = 0
        mp4Demuxer.moovLocation = 0
        mp4Demuxer.moovSize = 0
        mp4Demuxer.audioTrakLocation = 0
        mp4Demuxer.audioTrakSize = 0
        mp4Demuxer.sampleCount = 0
        mp4Demuxer.samplesPerChunk = 0
        ' These one-slot arrays matter when no stsc atom is found. listChunkSize(0) is then 0 and
        ' the stsc search in convertnow never runs, so every chunk contributes zero samples.
        listSampleSize = New Integer(0) {}
        listChunksAddress = New Integer(0) {}
        listchunkPos = New Integer(0) {}
        listChunkSize = New Integer(0) {}
        Return convertnow(input, output)
    End Function

    Public Shared Function Read(ByVal x As Long, ByVal length As Integer) As Integer
        ' Returns the top length bits of x; for example, x = &H0123000000000000 with length 16
        ' gives &H0123.
        Read = CInt(Fix(x >> 64 - length)) 'Keeps the first "length" bits
        x <<= length                       'Erase the first "length" bits
    End Function

    ''' <summary>
    ''' Shifts x left by length and puts the low length bits of value into the freed bits. The mask
    ''' is built from a 32-bit maximum, so length can be 1 to 32. For example, Write(&amp;HFFF, 1,
    ''' 0) gives &amp;H1FFE, and Write(0, 4, &amp;H1F) keeps only &amp;HF.
    ''' </summary>
    Public Shared Function Write(ByVal x As Long, ByVal length As Integer, ByVal value As Integer) As Long
        Dim temp As Long
        temp = UInteger.MaxValue
        temp >>= 32 - length  'Keeps the "length" least significant bits
        x = x << length Or (value And temp)
        Write = x
    End Function

    Private Shared Function bytesToInt(ByVal bytes As Byte()) As Integer
        ' Reads the bytes as a big-endian number; for example, {&H01, &H02} gives 258.
        bytesToInt = 0
        For i As Integer = 0 To bytes.Length - 1
            bytesToInt <<= 8
            bytesToInt += (bytes(i) And &HFF)

        Next
    End Function

    ''' <summary>
    ''' Fifteen Write calls pack fields of 12+1+2+1+2+4+1+3+1+1+1+1+13+11+2 = 56 bits into the low
    ''' end of header. The earliest field ends up in the highest bits, as ADTS expects.
    ''' </summary>
    Private Sub writeAACHeader(ByVal chunk As Byte(), ByVal inDos As BinaryWriter)
        If chunk.Length < 1 Then
            ' An empty sample produces no frame at all.
            Exit Sub
        End If
        Dim header As Long
        ' The 13-bit frame length counts the 7 header bytes plus the payload, so a 200-byte sample
        ' gives 207. Write keeps only 13 bits, so totals above 8191 wrap.
        Dim chunk_len As Integer = chunk.Length
        ' 12 sync int 
        header = 0
        header = Write(header, 12, 4095)
        ' 1 id 
        header = Write(header, 1, 0)
        ' 2 layer; 
        header = Write(header, 2, 0)

        ' 1 protection_absent; 
        header = Write(header, 1, 1)
        ' 2 profile 
        header = Write(header, 2, 1)
        ' 4 sampling_frequency_index 
        header = Write(header, 4, 4)
        ' 1 private_bit 
        header = Write(header, 1, 0)
        ' 3 channel_configuration 
        header = Write(header, 3, 2)

        ' 1 original/copy 
        header = Write(header, 1, 0)
        ' 1 home 
        header = Write(header, 1, 0)

        ' The ADTS variable header 
        ' 1 copyright_id 
        header = Write(header, 1, 0)
        ' 1 copyright_id_start 
        header = Write(header, 1, 0)
        ' 13 aac_frame_length 
        header = Write(header, 13, 7 + chunk_len)
        ' 11 adts_buffer_fullness 
        header = Write(header, 11, 2047)
        ' 2 number_of_raw_data_blocks_in_frame 
        header = Write(header, 2, 0)

        ' A write IOException is passed on, so the conversion fails instead of writing a short file.
        Try
            Dim [byte] As Byte() = New Byte(7) {}

            ' GetBytes returns the Long's 8 bytes, which the reversal turns big-endian on
            ' little-endian hosts. Byte 0 holds bits 56 to 63, which are always zero here, so
            ' bytes 1 to 7 are exactly the header.
            [byte] = BitConverter.GetBytes(header)
            If BitConverter.IsLittleEndian Then
                Array.Reverse([byte])
            End If
            inDos.Write([byte], 1, 7)
            ' The sample bytes follow their header unchanged, one frame per sample.
            inDos.Write(chunk, 0, chunk_len)
        Catch e As IOException
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Needs moovLocation and moovSize from isfileMP4. It walks the direct children of moov, and
    ''' bytesSkipped holds each child's offset from the start of moov. The first trak whose body has
    ''' "soun" at bytes 148 to 151 is taken as the audio track. The function returns False when no
    ''' trak matches, when a bad size stops the walk, or on any exception.
    ''' </summary>
    Public Shared Function getAudioTrakInfo(ByVal input As String) As Boolean

        Const MAX_FRAME_SIZE As Integer = 4096
        Dim fis As FileStream = Nothing
        Dim dis As BinaryReader = Nothing
        Dim frameCounter As Integer = 0

        Dim currentAtom As Integer
        Dim currentAtomSize As Integer
        Dim bytesSkipped As Integer

        Dim dword(3) As Byte


        Try
            fis = New FileStream(input, FileMode.Open, FileAccess.Read)
            dis = New BinaryReader(fis)
            frameCounter = 0


            '  jump to the moov atom
            fis.Seek(moovLocation, SeekOrigin.Begin)

            ''  skip the moov preamble
            bytesSkipped = 0
            bytesSkipped += ATOM_PREAMBLE_SIZE
            ' This Seek is relative, because the Seek before it left the position at the start of
            ' moov.
            fis.Seek(ATOM_PREAMBLE_SIZE, SeekOrigin.Current)

            ''  searching trak atoms
            While bytesSkipped < moovSize
                dword = dis.ReadBytes(4)
                If BitConverter.IsLittleEndian Then
                    Array.Reverse(dword)
                End If
                currentAtomSize = BitConverter.ToInt32(dword, 0)

                dword = dis.ReadBytes(4)
                If BitConverter.IsLittleEndian Then
                    Array.Reverse(dword)
                End If
                currentAtom = BitConverter.ToInt32(dword, 0)

                ' A size below 8, such as 0, or a body longer than the rest of the file ends the
                ' walk, and the function then returns False.
                If currentAtomSize < ATOM_PREAMBLE_SIZE OrElse
                   currentAtomSize - ATOM_PREAMBLE_SIZE > fis.Length - fis.Position Then
                    Exit While
                End If

                ' A trak body is read in full to test the fixed offset, so the stream is already
                ' past the atom afterwards.
                If currentAtom = TRAK_ATOM Then
                    ' read the whole trak atom and look for the sound handler

                    Dim temp As Byte() = dis.ReadBytes(currentAtomSize - ATOM_PREAMBLE_SIZE)

                    ' "soun" : Audio
                    If (temp.Length > 151 AndAlso temp(148) = &H73 AndAlso temp(149) = &H6F AndAlso
                        temp(150) = &H75 AndAlso temp(151) = &H6E) Then
                        ' For example, with moov at 1000 and a 108-byte child before the trak,
                        ' bytesSkipped is 8 + 108 = 116, so the trak's preamble is at 1116.
                        audioTrakLocation = moovLocation + bytesSkipped
                        audioTrakSize = currentAtomSize
                        dis.Close()
                        Return True
                    Else
                        ' The ReadBytes above already consumed the body, so only the counter
                        ' advances, and Continue While avoids the Seek at the bottom of the loop.
                        bytesSkipped += currentAtomSize
                        Continue While
                    End If
                End If
                ' seek to next trak atom
                fis.Seek(currentAtomSize - ATOM_PREAMBLE_SIZE, SeekOrigin.Current)
                bytesSkipped += currentAtomSize
            End While
            dis.Close()
            fis.Close()
        Catch ex As Exception
            If dis IsNot Nothing Then dis.Close()
            If fis IsNot Nothing Then fis.Close()
            Return False
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Needs audioTrakLocation and audioTrakSize from getAudioTrakInfo. Container atoms are not
    ''' skipped: only their preamble is read, so the next read is their first child, which flattens
    ''' the nesting down to stbl. It returns True only when both an stco and an stsz table were
    ''' read; stsc is optional.
    ''' </summary>
    Public Shared Function fillAudioTrakInfo(ByVal input As String) As Boolean

        Const MAX_FRAME_SIZE As Integer = 4096
        Dim fis As FileStream = Nothing
        Dim dis As BinaryReader = Nothing

        Dim currentAtom As Integer
        Dim currentAtomSize As Integer
        Dim bytesSkipped As Integer = 0
        Dim dword(3) As Byte
        Dim stcoTableFound As Boolean = False
        Dim stszTableFound As Boolean = False
        Dim cptAtom As Integer
        Dim x, y, t, a, i As Integer


        Try

            fis = New FileStream(input, FileMode.Open, FileAccess.Read)
            dis = New BinaryReader(fis)

            ' bytesSkipped counts from the start of the trak, preamble included, as audioTrakSize does.
            bytesSkipped = ATOM_PREAMBLE_SIZE
            fis.Seek(audioTrakLocation + ATOM_PREAMBLE_SIZE, SeekOrigin.Begin)
            While bytesSkipped < audioTrakSize
                dword = dis.ReadBytes(4)
                If BitConverter.IsLittleEndian Then
                    Array.Reverse(dword)
                End If
                currentAtomSize = BitConverter.ToInt32(dword, 0)

                dword = dis.ReadBytes(4)
                If BitConverter.IsLittleEndian Then
                    Array.Reverse(dword)
                End If
                currentAtom = BitConverter.ToInt32(dword, 0)

                If currentAtomSize < ATOM_PREAMBLE_SIZE OrElse
                   currentAtomSize - ATOM_PREAMBLE_SIZE > fis.Length - fis.Position Then
                    Exit While
                End If

                ' Counting only the preamble of mdia, minf and stbl lets the walk step into their
                ' children instead of over them.
                If currentAtom = MDIA_ATOM Then
                    bytesSkipped += ATOM_PREAMBLE_SIZE
                ElseIf currentAtom = MINF_ATOM Then
                    bytesSkipped += ATOM_PREAMBLE_SIZE
                ElseIf currentAtom = STBL_ATOM Then
                    bytesSkipped += ATOM_PREAMBLE_SIZE
                ElseIf currentAtom = STSC_ATOM Then

                    cptAtom = 0
                    bytesSkipped += ATOM_PREAMBLE_SIZE
                    cptAtom += ATOM_PREAMBLE_SIZE


                    ' The first word after the preamble is the version and flags, kept in x. The
                    ' second word is the entry count y.
                    dword = dis.ReadBytes(4)
                    If BitConverter.IsLittleEndian Then
                        Array.Reverse(dword)
                    End If
                    x = BitConverter.ToInt32(dword, 0)
                    dword = dis.ReadBytes(4)
                    If BitConverter.IsLittleEndian Then
                        Array.Reverse(dword)
                    End If
                    y = BitConverter.ToInt32(dword, 0)
                    bytesSkipped += ATOM_PREAMBLE_SIZE
                    ' Each entry takes 12 bytes, so with 120 bytes left at most 10 entries can
                    ' fit. A larger or negative count ends the walk.
                    If y < 0 OrElse y > (fis.Length - fis.Position) \ 12 Then
                        Exit While
                    End If
                    ' These arrays have y + 1 slots and the loop fills slots 0 to y - 1. The
                    ' search in convertnow stops at upper bound - 1, which is y - 1, so it never
                    ' reads the spare slot.
                    listchunkPos = New Integer(y) {}
                    listChunkSize = New Integer(y) {}

                    For i = 0 To y - 1
                        dword = dis.ReadBytes(4)
                        If BitConverter.IsLittleEndian Then
                            Array.Reverse(dword)
                        End If

                        listchunkPos(i) = BitConverter.ToInt32(dword, 0)

                        dword = dis.ReadBytes(4)
                        If BitConverter.IsLittleEndian Then
                            Array.Reverse(dword)
                        End If
                        listChunkSize(i) = BitConverter.ToInt32(dword, 0)
                        ' The third word of each entry is read only to move past it and is not
                        ' stored.
                        dword = dis.ReadBytes(4)
                        bytesSkipped += 12
                        cptAtom += 12
                    Next

                ElseIf currentAtom = STCO_ATOM Then
                    t = 0
                    bytesSkipped += ATOM_PREAMBLE_SIZE
                    ' These two reads pass over the version and flags and the entry count. t
                    ' counts the bytes of this atom consumed so far, starting at 16 to cover those
                    ' words and the preamble.
                    dword = dis.ReadBytes(4)
                    dword = dis.ReadBytes(4)

                    bytesSkipped += ATOM_PREAMBLE_SIZE
                    t += ATOM_PREAMBLE_SIZE * 2
                    ' For a 56-byte atom the array has 56 / 4 + 1 = 15 slots, and the loop reads
                    ' (56 - 16) / 4 = 10 offsets into slots 0 to 9.
                    listChunksAddress = New Integer(CType(currentAtomSize / 4, Integer)) {}

                    'Read the chunks offsets of the audio Track
                    i = 0
                    While t < currentAtomSize
                        dword = dis.ReadBytes(4)
                        If BitConverter.IsLittleEndian Then
                            Array.Reverse(dword)
                        End If
                        listChunksAddress(i) = BitConverter.ToInt32(dword, 0)
                        bytesSkipped += 4
                        t += 4
                        i += 1
                    End While
                    stcoTableFound = True
                ElseIf currentAtom = STSZ_ATOM Then
                    bytesSkipped += ATOM_PREAMBLE_SIZE
                    ' After the version and flags word, the next word is the uniform sample size,
                    ' which is read and discarded. The word after that is the sample count.
                    dword = dis.ReadBytes(4)

                    dword = dis.ReadBytes(4)
                    bytesSkipped += ATOM_PREAMBLE_SIZE
                    dword = dis.ReadBytes(4)
                    If BitConverter.IsLittleEndian Then
                        Array.Reverse(dword)
                    End If
                    sampleCount = BitConverter.ToInt32(dword, 0)
                    ' Each size takes 4 bytes, so a count that cannot fit in the remaining bytes,
                    ' or a negative one, ends the walk.
                    If sampleCount < 0 OrElse sampleCount > (fis.Length - fis.Position) \ 4 Then
                        Exit While
                    End If

                    'Amount of the sampleSize
                    listSampleSize = New Integer(sampleCount) {}
                    a = 0
                    bytesSkipped += 4

                    While a < sampleCount
                        dword = dis.ReadBytes(4)
                        If BitConverter.IsLittleEndian Then
                            Array.Reverse(dword)
                        End If
                        listSampleSize(a) = BitConverter.ToInt32(dword, 0)
                        bytesSkipped += 4
                        a += 1
                    End While

                    stszTableFound = True
                Else
                    ' Any other atom is skipped as a whole, and its full size, preamble included,
                    ' is added to the counter.
                    fis.Seek(currentAtomSize - ATOM_PREAMBLE_SIZE, SeekOrigin.Current)
                    bytesSkipped += currentAtomSize
                End If
            End While

            dis.Close()
            fis.Close()

            If stszTableFound And stcoTableFound Then
                Return True
            End If
        Catch ex As Exception
            If dis IsNot Nothing Then dis.Close()
            If fis IsNot Nothing Then fis.Close()
            Return False
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns -1 if any of the three passes fails or anything throws while copying. Otherwise each
    ''' chunk is read from its stco offset, with the number of samples set by the stsc run in force
    ''' for it. Each sample's size is taken from stsz in order. The output file is created, or
    ''' overwritten, before the copying starts.
    ''' </summary>
    Public Function convertnow(ByVal input As String, ByVal output As String) As Integer
        Const MAX_FRAME_SIZE As Integer = 4096
        Dim fsoutput As FileStream = Nothing
        Dim dosoutput As BinaryWriter = Nothing
        Dim fis As FileStream = Nothing
        Dim dis As BinaryReader = Nothing

        Dim dword(3) As Byte

        If isfileMP4(input) Then
            If getAudioTrakInfo(input) Then
                If fillAudioTrakInfo(input) Then
                    Dim j, ChunkSize, sampleIndex, cptr, SampleNumber, Chunknumber, NewChunklength As Integer

                    Try
                        fsoutput = New FileStream(output, FileMode.Create)
                        dosoutput = New BinaryWriter(fsoutput)
                        fis = New FileStream(input, FileMode.Open, FileAccess.Read)
                        dis = New BinaryReader(fis)

                        '  the method below makes certain strong assumptions
                        '  about how the chunks are laid out
                        fis.Seek(listChunksAddress(0), SeekOrigin.Begin)
                        NewChunklength = 0
                        ' The first run's samples-per-chunk value applies to every chunk until an
                        ' stsc entry starts a new run.
                        ChunkSize = listChunkSize(0)
                        sampleIndex = 0


                        ' The offset table has atom size / 4 + 1 slots; the offsets fill the first
                        ' (atom size - 16) / 4 of them, so the last chunk is at upper bound - 5.
                        For Chunknumber = 0 To listChunksAddress.GetUpperBound(0) - 5
                            ' NewChunklength starts as this chunk's absolute offset. Adding each
                            ' sample size makes it the offset just past the chunk.
                            NewChunklength = listChunksAddress(Chunknumber)
                            SampleNumber = ChunkSize
                            ' For example, with entries (1,10) and (5,8), Chunknumber 0 to 3 read
                            ' 10 samples each, and from Chunknumber 4 on they read 8.
                            For j = 0 To listchunkPos.GetUpperBound(0) - 1
                                If (listchunkPos(j) = Chunknumber + 1) Then
                                    SampleNumber = listChunkSize(j)
                                    ChunkSize = SampleNumber
                                    Exit For
                                End If

                            Next
                            For cptr = 0 To (SampleNumber - 1)
                                ' sampleIndex runs on across chunks, so the stsz sizes are used in
                                ' file order. Running past the table throws, and the Catch then
                                ' returns -1.
                                Dim sampleSize As Integer = listSampleSize(sampleIndex)
                                If sampleSize < 0 OrElse sampleSize > fis.Length - fis.Position Then
                                    Throw New InvalidDataException("Sample size exceeds the remaining input.")
                                End If

                                Dim chunk As Byte() = dis.ReadBytes(sampleSize)

                                writeAACHeader(chunk, dosoutput)
                                NewChunklength = NewChunklength + sampleSize 'This is the length of the next chunk
                                sampleIndex += 1
                            Next
                            If (Chunknumber < listChunksAddress.GetUpperBound(0)) Then
                                ' This lands on the next chunk's offset because the current
                                ' position equals NewChunklength. For example, with a chunk at
                                ' 1000 holding samples of 200 and 300 bytes, and the next chunk at
                                ' 1600, the seek moves forward by 100.
                                fis.Seek(listChunksAddress(Chunknumber + 1) - NewChunklength, SeekOrigin.Current)
                            End If
                        Next

                        dosoutput.Close()
                        fsoutput.Close()
                        dis.Close()
                        fis.Close()

                        Return 0
                    Catch ex As Exception
                        ' After closing the streams, execution falls through to Return -1.
                        If dosoutput IsNot Nothing Then dosoutput.Close()
                        If fsoutput IsNot Nothing Then fsoutput.Close()
                        If dis IsNot Nothing Then dis.Close()
                        If fis IsNot Nothing Then fis.Close()
                    End Try
                End If
            End If
        End If
        Return -1

    End Function


    ''' <summary>
    ''' Walks the top-level atoms from offset 0 and records where mdat and moov start and how large
    ''' they are. Any atom type outside the accepted list returns False immediately. Otherwise the
    ''' result is True only if an ftyp or moov atom was seen and the walk ended without an
    ''' exception.
    ''' </summary>
    Public Function isfileMP4(ByVal input As String) As Boolean
        Const MAX_FRAME_SIZE As Integer = 4096
        Dim fis As FileStream = Nothing
        Dim dis As BinaryReader = Nothing


        Dim bytesReadTotal As Integer = 0

        Dim currentAtom As Integer
        Dim theMPEG4AudioAtomFound As Boolean = False

        Dim dword(3) As Byte

        Try

            fis = New FileStream(input, FileMode.Open, FileAccess.Read)
            dis = New BinaryReader(fis)

            bytesReadTotal = 0
            While fis.Position < fis.Length

                'read length
                dword = dis.ReadBytes(4)

                If BitConverter.IsLittleEndian Then
                    Array.Reverse(dword)
                End If
                ' If fewer than 4 bytes remain at the end of the file, ToInt32 throws and the
                ' Catch returns False.
                Dim atomSize As Integer = BitConverter.ToInt32(dword, 0)

                dword = dis.ReadBytes(4)

                If BitConverter.IsLittleEndian Then
                    Array.Reverse(dword)
                End If
                currentAtom = BitConverter.ToInt32(dword, 0)

                ' After this addition bytesReadTotal is the offset just past the current preamble,
                ' so subtracting 8 gives the atom's own start.
                bytesReadTotal = bytesReadTotal + ATOM_PREAMBLE_SIZE
                ''
                ''  check against FileFormat Ref
                If currentAtom <> FREE_ATOM And
                   currentAtom <> JUNK_ATOM And
                   currentAtom <> MDAT_ATOM And
                   currentAtom <> MOOV_ATOM And
                   currentAtom <> PNOT_ATOM And
                   currentAtom <> SKIP_ATOM And
                   currentAtom <> WIDE_ATOM And
                   currentAtom <> PICT_ATOM And
                   currentAtom <> STSZ_ATOM And
                   currentAtom <> STCO_ATOM And
                   currentAtom <> FTYP_ATOM Then
                    Return False
                Else
                    If currentAtom = FTYP_ATOM Then
                        theMPEG4AudioAtomFound = True
                    End If
                    If currentAtom = MDAT_ATOM Then
                        ' For example, after a 24-byte ftyp at offset 0, the next atom's preamble
                        ' ends at 32, so its location is recorded as 24.
                        mdatLocation = bytesReadTotal - ATOM_PREAMBLE_SIZE
                        mdatSize = atomSize
                    End If
                    If currentAtom = MOOV_ATOM Then
                        theMPEG4AudioAtomFound = True
                        moovLocation = bytesReadTotal - ATOM_PREAMBLE_SIZE
                        moovSize = atomSize
                        isMoovFound = True
                    End If
                End If

                ' A size of 0 runs to the end of the file, and one below 8 cannot be skipped.
                If atomSize < ATOM_PREAMBLE_SIZE Then Exit While

                ' Adding the body size makes bytesReadTotal the absolute offset of the next atom,
                ' which keeps it in step with the Seek below.
                bytesReadTotal = bytesReadTotal _
                  + (atomSize - ATOM_PREAMBLE_SIZE)

                'skip rest of the atom
                fis.Seek(atomSize - ATOM_PREAMBLE_SIZE, SeekOrigin.Current)
            End While

            dis.Close()
            fis.Close()
        Catch ex As Exception
            If dis IsNot Nothing Then dis.Close()
            If fis IsNot Nothing Then fis.Close()
            Return False
        End Try
        ' An mdat alone does not count, so a file with only mdat and free atoms returns False.
        Return theMPEG4AudioAtomFound
    End Function
End Class
