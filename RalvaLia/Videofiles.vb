Public Class Videofiles
    Public fileSize As Long
    Public tmpFileName As String
    Public AckNumber As Long
    Private fs As System.IO.FileStream
    Private br As System.IO.BinaryWriter
    Private bread As System.IO.BinaryReader

    Public writed As Long = 0
    Public mNew As Boolean = True
    Public finished As Boolean = False
    Private _workerThread As System.Threading.Thread
    Public fileTitle As String = "file"
    Private lastTime As Date
    Public mDestinationAdd As Long = 0
    Public murlVideo As String
    Public mContentType As String
    Private AddingPacket As Boolean
    Private lastSeqReceive As Long = 0
    Private FirstSeqReceive As Long = 0
    Private FirstDate As Date
    Public mBps As String
    Public mBpsLong As Long
    Public mStat As String
    Public ReadOnly kEY As String
    Public outFile As String
    Public typeFile As String
    Public needDestroy As Boolean
    Public CanNotify As Boolean


    Public Sub New(ByVal infileSize As Long, ByVal inAckNumber As Long, ByVal destAdd As Long, ByVal typeVideo As String, ByVal urlVideo As String, ByVal ContentType As String)
        fileSize = infileSize
        finished = False
        AckNumber = inAckNumber
        writed = 0
        mDestinationAdd = destAdd
        murlVideo = urlVideo
        mContentType = ContentType
        lastTime = Date.Now
        FirstDate = Date.Now
        lastSeqReceive = 0
        mStat = ""
        mBps = ""
        mBpsLong = 0
        outFile = ""
        typeFile = typeVideo
        needDestroy = False

        _workerThread = New System.Threading.Thread(AddressOf intimeThread)
        _workerThread.Name = "time thread"
        _workerThread.Start()

        Dim cc As Integer = 0
        Dim r As Integer

        For cc = 0 To 10
            Randomize()
            Dim b As Single = 9 * Rnd()
            r = b
            fileTitle = fileTitle & r.ToString
        Next
        cc = 0

        For cc = 0 To 50
            Randomize()
            Dim b As Single = 9 * Rnd()
            r = b
            kEY = kEY & r.ToString
        Next
        outFile = ini.TempPath + fileTitle + "." + typeVideo
        fileTitle = fileTitle + "." + typeVideo

        fs = System.IO.File.Open(outFile, IO.FileMode.Create, IO.FileAccess.ReadWrite)
        If Not fs.CanWrite Then
            fs.Close()
            Me.finished = True
        End If

        br = New System.IO.BinaryWriter(fs)
        bread = New System.IO.BinaryReader(fs)

    End Sub
    'Exit and force Quit from downloading
    Public Sub forceExit()
        Try
            Do While AddingPacket = True

            Loop

            Me.finished = True
            fs.Close()
        Catch ex As Exception

        End Try


    End Sub
    'Time Thread For Checking Timeout
    Private Sub intimeThread()
        Do While Me.finished = False
            System.Threading.Thread.Sleep(50)
            If DateDiff(DateInterval.Second, Me.lastTime, Date.Now) > DEFAULTTIMEOUT Then
                Do While AddingPacket = True

                Loop
                fs.Close()
                Me.finished = True
                If writed + 102400 < fileSize Then
                    Me.deleteFiles()
                End If

            End If

            If Me.finished = False Then
                Dim tSec As Long = DateDiff(DateInterval.Second, Me.FirstDate, Date.Now)
                If tSec > 0 Then
                    Me.mBpsLong = writed / tSec
                    Dim re As Double = (Me.writed / tSec) / 1024
                    Me.mBps = " (" + Math.Round(re, 0).ToString + " KBps)"
                    Me.mStat = Math.Round(Me.writed / 1024 / 1024, 2).ToString + " / " + Math.Round(Me.fileSize / 1024 / 1024, 2).ToString + " MB"
                End If

            Else
                Me.mStat = Math.Round(Me.fileSize / 1024 / 1024, 2).ToString + " MB"
                Me.mBps = ""
                Me.mBpsLong = 0
                If writed + 102400 < fileSize Then

                    'check to see if it is an error
                    Me.mStat = "Error"
                    Me.deleteFiles()

                ElseIf writed < fileSize Then
                    Me.finForcee()
                End If

            End If

        Loop
    End Sub
    'Renames The file
    Public Sub renameFile(ByRef newFileName As String)
        Try
            Dim newFile As String = FindCorrectName(DEFAULTOUTPUT + newFileName)

            Rename(outFile, newFile)

            outFile = newFile

            Dim fi As New IO.FileInfo(outFile)
            fileTitle = fi.Name
        Catch ex As Exception

        End Try

    End Sub
    'Deleting the file in case of error in the downloading
    Public Sub deleteFiles()
        Try
            System.IO.File.Delete(outFile)
            needDestroy = True
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub
    'New Packet is Added to the file
    Public Sub addPacket(ByVal inPacket As Tamir.IPLib.Packets.TCPPacket, ByVal mydate As Date, Optional ByVal position As Integer = 0)
        AddingPacket = True
        If Not Me.fs.CanWrite Then
            AddingPacket = False
            Return
        End If
        If Me.finished Then
            AddingPacket = False
            Return
        End If
        'sequence numbers wrap at 2^32: one far below the first has wrapped
        Dim sequenceNumber As Long = inPacket.SequenceNumber
        If sequenceNumber < FirstSeqReceive - 2147483648L Then sequenceNumber += 4294967296L
        If Me.writed = 0 Then
            Me.lastSeqReceive = inPacket.SequenceNumber
            Me.FirstSeqReceive = inPacket.SequenceNumber
            Dim a As Integer = inPacket.Data.Length - position
            Dim b() As Byte
            ReDim b(a)
            Dim i As Integer = 0
            For i = 0 To a - 1
                b(i) = inPacket.Data(i + position)
            Next

            Me.FirstSeqReceive += position


            If Not Me.fs.CanWrite Then
                AddingPacket = False
                Return
            End If

            Me.br.Write(b, 0, a)
            Me.writed += inPacket.Data.Length - position

        ElseIf sequenceNumber >= FirstSeqReceive Then
            'adding new packet...different from old ones;
            If sequenceNumber > Me.lastSeqReceive Then
                Me.lastSeqReceive = sequenceNumber
                Me.writed = Me.writed + inPacket.Data.Length() - position
            Else
                'so add larger packet or we are receiving the old missed packet;
                Dim SeekToPosition As Long = Me.br.Seek(sequenceNumber - FirstSeqReceive, IO.SeekOrigin.Begin)
                SeekToPosition = Me.bread.BaseStream.Seek((sequenceNumber - FirstSeqReceive), IO.SeekOrigin.Begin)
                'read the file at this position to check if it's the the same data;
                'same data is already written so don't writed
                'it's larger so write it;
                Dim extBinaryReader0() As Char
                ReDim extBinaryReader0(inPacket.Data.Length)
                Dim II As Integer = 0
                For II = 0 To inPacket.Data.Length - 1
                    extBinaryReader0(II) = "0"c
                Next
                Me.bread.Read(extBinaryReader0, 0, inPacket.Data.Length)
                Dim newData As Boolean = True
                For II = 0 To inPacket.Data.Length - 1
                    If extBinaryReader0(II) <> ChrW(0) Then

                        newData = False
                        Exit For
                    End If
                Next
                If newData Then
                    Me.writed = Me.writed + inPacket.Data.Length - position
                End If

            End If
            If Not Me.fs.CanWrite Then
                AddingPacket = False
                Return
            End If
            'adding new packet...different from old ones;
            Me.br.Seek(sequenceNumber - FirstSeqReceive, IO.SeekOrigin.Begin)
            Me.br.Write(inPacket.Data, position, inPacket.Data.Length - position)
        End If

        Me.lastTime = mydate

        If Me.writed >= Me.fileSize Then
            Me.writed = Me.fileSize
            Me.br.Close()
            Me.bread.Close()
            Me.fs.Close()

            If Me.typeFile.ToLower = "mp3" Then
                Dim tag As New TagMp3
                Dim tempFile As String = LeafFileName(tag.getFileTitle(Me.outFile, Me.fileTitle), Me.fileTitle)

                tempFile = FindCorrectName(DEFAULTOUTPUT + tempFile)
                System.IO.File.Move(Me.outFile, tempFile)
                Me.outFile = tempFile

            ElseIf AUDIOONLY = 1 And (Me.typeFile.ToLower = "flv" Or Me.typeFile.ToLower = "mp4") Then
                If typeFile.ToLower = "flv" Then
                    Dim extractClass As New FlvDemuxer
                    Dim extVideoAudioType As String = ""
                    extractClass.convert(outFile, outFile & ".audio", extVideoAudioType)
                    System.IO.File.Delete(outFile)
                    outFile = outFile & ".audio"
                    fileTitle = fileTitle.Replace(".flv", "." & extVideoAudioType)
                    typeFile = extVideoAudioType
                ElseIf typeFile.ToLower = "mp4" Then
                    Dim extractClass As New mp4Demuxer
                    Dim extVideoAudioType As String = "aac"
                    extractClass.convert(outFile, outFile & ".audio")
                    System.IO.File.Delete(outFile)
                    outFile = outFile & ".audio"
                    fileTitle = fileTitle.Replace(".mp4", ".aac")
                    typeFile = extVideoAudioType
                End If

                Dim tempFile As String = FindCorrectName(DEFAULTOUTPUT + fileTitle)
                System.IO.File.Move(Me.outFile, tempFile)
                Me.outFile = tempFile

            Else

                Dim tempFile As String = FindCorrectName(DEFAULTOUTPUT + Me.fileTitle)
                System.IO.File.Move(Me.outFile, tempFile)
                Me.outFile = tempFile
            End If

            Dim fi As New IO.FileInfo(Me.outFile)
            Me.fileTitle = fi.Name
            Me.fileSize = fi.Length
            writed = fileSize

            Me.CanNotify = True
            Me.finished = True
        End If

        AddingPacket = False
    End Sub
    'Function for force the end of the downloading
    Private Function finForcee()
        Me.writed = fileSize
        Me.br.Close()
        Me.bread.Close()
        Me.fs.Close()

        Dim tempFile As String
        If Me.typeFile.ToLower = "mp3" Then
            Dim tag As New TagMp3

            tempFile = LeafFileName(tag.getFileTitle(Me.outFile, Me.fileTitle), Me.fileTitle)

            tempFile = FindCorrectName(DEFAULTOUTPUT + tempFile)

            If tempFile <> Me.outFile Then
                System.IO.File.Move(Me.outFile, tempFile)
            End If
            Me.outFile = tempFile
        Else
            tempFile = FindCorrectName(DEFAULTOUTPUT + Me.fileTitle)
            System.IO.File.Move(Me.outFile, tempFile)
            Me.outFile = tempFile
        End If


        Dim fi As New IO.FileInfo(Me.outFile)
        Me.fileTitle = fi.Name

        Me.CanNotify = True
        Me.finished = True
    End Function
    'Keeps only the last file name part of a name, or the fallback when nothing usable remains
    Private Function LeafFileName(ByVal name As String, ByVal fallback As String) As String
        If name Is Nothing Then Return fallback
        Dim leaf As String = name.Substring(name.LastIndexOfAny(New Char() {"\"c, "/"c, ":"c}) + 1)
        If leaf.Trim(" "c, "."c).Length = 0 Then Return fallback
        Return leaf
    End Function
    'Funsione per trovare FindCorrectName
    Public Function FindCorrectName(ByVal tempfile As String) As String

        If System.IO.File.Exists(tempfile) Then
            Dim cp As Integer = 0


            Dim newString As String = tempfile
            Dim extension As String = System.IO.Path.GetExtension(newString)
            Do While System.IO.File.Exists(tempfile) = True
                tempfile = newString.Substring(0, newString.Length - extension.Length) & "(" & cp.ToString & ")." & Mid(extension, 2)
                cp = cp + 1
            Loop

        End If
        Return tempfile

    End Function
    'Get the File Size Title
    Public Function GetSizeFileStr() As String
        Dim sizeTitle As Object = ""

        sizeTitle = Math.Round(Me.fileSize / 1024 / 1024, 2) & " MB"

        Return sizeTitle

    End Function
End Class
