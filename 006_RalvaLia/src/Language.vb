Module language

    Public Langue() As String
    Dim directory As String = Application.StartupPath & "\lang\"

    Public Sub LoadLangue(ByVal langueName As String)

        ' For example "English" opens StartupPath\lang\English.lng.
        Dim filename As String = directory & langueName & ".lng"

        ' Indices 0 to 95, so the file may hold at most 96 lines; a 97th line throws
        ' IndexOutOfRangeException. ReDim without Preserve also discards the previously loaded
        ' texts.
        ReDim Langue(95)
        Dim file As System.IO.StreamReader = System.IO.File.OpenText(filename)

        Dim i As Integer = 0

        While file.EndOfStream() = False

            Langue(i) = file.ReadLine
            i = i + 1

        End While

    End Sub

    ''' <summary>
    ''' LoadLangue must run first; otherwise Langue is Nothing and the first access throws
    ''' NullReferenceException.
    ''' </summary>
    Public Sub setUILang()

        With main

            .FileToolStripMenuItem.Text = Langue(9)
            .StartCaptureToolStripMenuItem.Text = Langue(10)
            .StopCaptureToolStripMenuItem.Text = Langue(11)
            .ReduceInTaskBarToolStripMenuItem.Text = Langue(12)
            .OpenOutputDirectoryToolStripMenuItem.Text = Langue(13)
            .ExitToolStripMenuItem.Text = Langue(14)
            .ParametersToolStripMenuItem.Text = Langue(15)
            .IERemoveTemporalyInternetFilesToolStripMenuItem.Text = Langue(16)
            .ShowConfigurationTabToolStripMenuItem.Text = Langue(17)
            .InformationToolStripMenuItem.Text = Langue(18)
            .HomepageToolStripMenuItem.Text = Langue(19)
            .UpdateToolStripMenuItem.Text = Langue(20)
            .AboutToolStripMenuItem.Text = Langue(21)
            .ToolStripDropDownButton1.Text = Langue(22)
            .ToolStripDropDownButton1.ToolTipText = Langue(22)
            .ToolStripButton2.Text = Langue(23)
            .ToolStripButton2.ToolTipText = Langue(23)
            .ToolStripButton8.Text = Langue(24)
            .ToolStripButton8.ToolTipText = Langue(25)
            .ToolStripButton3.Text = Langue(12)
            .ToolStripButton3.ToolTipText = Langue(26)
            .ToolStripButton4.Text = Langue(27)
            .ToolStripButton4.ToolTipText = Langue(27)
            .TSBAddFile.Text = Langue(78)
            .TSBAddFile.ToolTipText = Langue(79)
            .ListView1.Columns(0).Text = Langue(28)
            .ListView1.Columns(1).Text = Langue(29)
            .ListView1.Columns(2).Text = Langue(30)
            .Label8.Text = Langue(36)
            .Label2.Text = Langue(37)
            .Label4.Text = Langue(38)
            .Label1.Text = Langue(39)
            ' The toggle button shows the action it would perform: start text while idle, stop
            ' text while scanning. It reflects the scanner state only as of this call.
            If .mScanner.isRunning = False Then

                .ToolStripButton1.Text = Langue(10)
                .ToolStripButton1.ToolTipText = Langue(10)
            Else
                .ToolStripButton1.Text = Langue(11)
                .ToolStripButton1.ToolTipText = Langue(11)
            End If
            .StartToolStripMenuItem.Text = Langue(10)
            .StopToolStripMenuItem.Text = Langue(11)
            .ShowWindowToolStripMenuItem.Text = Langue(50)
            .CloseFreeDownloaderToolStripMenuItem.Text = Langue(51)
            .LaunchToolStripMenuItem.Text = Langue(52)
            .RenameToolStripMenuItem.Text = Langue(53)
            .RemoveToolStripMenuItem1.Text = Langue(54)
            .InstallWinPcapToolStripMenuItem.Text = Langue(70)
            .VideoTutorialToolStripMenuItem.Text = Langue(74)
            .ToolStripButton5.Text = Langue(76)
            .ToolStripButton5.ToolTipText = Langue(77)
            .OnlyCaptureAudioextractAudioFromVideoToolStripMenuItem.Text = Langue(77)

        End With
    End Sub

End Module
