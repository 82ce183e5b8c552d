''' <summary>
''' Loads one language file of interface strings into the shared Langue array and then copies chosen
''' entries onto the controls of MainForm. LoadLangue must run before setUILang, because setUILang
''' reads Langue by fixed index. Each index in Langue is the zero-based line number in the .lng
''' file.
''' </summary>
Module Messages

    Public Langue() As String
    ''' <summary>
    ''' Files are looked up in a lang folder beside the executable; for example, LoadLangue("en")
    ''' opens StartupPath\lang\en.lng.
    ''' </summary>
    Dim directory As String = Application.StartupPath & "\lang\"

    Public Sub LoadLangue(ByVal langueName As String)

        Dim filename As String = directory & langueName & ".lng"

        ' ReDim discards any earlier language and makes 96 slots, indices 0 to 95; slots past the
        ' file's last line stay Nothing.
        ReDim Langue(95)
        ' The Using block closes the reader even if a read throws; OpenText throws if the file is
        ' missing.
        Using file As System.IO.StreamReader = System.IO.File.OpenText(filename)

            Dim i As Integer = 0

            While file.EndOfStream() = False

                ' Line i of the file lands in Langue(i), so the first line is index 0.
                Langue(i) = file.ReadLine
                i = i + 1

            End While
        End Using

    End Sub

    Public Sub setUILang()

        With MainForm

            .MenuItem2.Text = Langue(9)
            .MenuItem21.Text = Langue(10)
            .MenuItem22.Text = Langue(11)
            .MenuItem15.Text = Langue(12)
            .MenuItem20.Text = Langue(13)
            .MenuItem7.Text = Langue(14)
            .MenuItem3.Text = Langue(15)
            .MenuItem19.Text = Langue(16)
            .MenuItem9.Text = Langue(17)
            .MenuItem4.Text = Langue(18)
            .MenuItem6.Text = Langue(19)
            .MenuItem24.Text = Langue(20)
            .MenuItem5.Text = Langue(21)
            .DropDownButton1.Text = Langue(22)
            .DropDownButton1.ToolTipText = Langue(22)
            .ToolbarButton2.Text = Langue(23)
            .ToolbarButton2.ToolTipText = Langue(23)
            .ToolbarButton7.Text = Langue(24)
            ' Here the button text and its tooltip come from different entries, 24 and 25.
            .ToolbarButton7.ToolTipText = Langue(25)
            .ToolbarButton3.Text = Langue(12)
            .ToolbarButton3.ToolTipText = Langue(26)
            .ToolbarButton4.Text = Langue(27)
            .ToolbarButton4.ToolTipText = Langue(27)
            .ToolbarButton6.Text = Langue(78)
            .ToolbarButton6.ToolTipText = Langue(79)
            .TreeListColumn1.Caption = Langue(28)
            .TreeListColumn2.Caption = Langue(29)
            .TreeListColumn3.Caption = Langue(30)
            .Label8.Text = Langue(36)
            .Label2.Text = Langue(37)
            .Label4.Text = Langue(38)
            .Label1.Text = Langue(39)
            ' The start/stop button shows entry 10 while the scanner is idle and entry 11 while it
            ' runs, so this must be called again when that state changes.
            If .mScanner.isRunning = False Then

                .ToolbarButton1.Text = Langue(10)
                .ToolbarButton1.ToolTipText = Langue(10)
            Else
                .ToolbarButton1.Text = Langue(11)
                .ToolbarButton1.ToolTipText = Langue(11)
            End If
            .MenuItem12.Text = Langue(10)
            .MenuItem13.Text = Langue(11)
            .MenuItem11.Text = Langue(50)
            .MenuItem14.Text = Langue(51)
            .MenuItem1.Text = Langue(52)
            .MenuItem10.Text = Langue(53)
            .MenuItem8.Text = Langue(54)
            .MenuItem23.Text = Langue(70)
            .MenuItem18.Text = Langue(74)
            .ToolbarButton5.Text = Langue(76)
            .ToolbarButton5.ToolTipText = Langue(77)
            .MenuItem25.Text = Langue(77)

        End With
    End Sub

End Module
