Public Class SettingsTests

    Public Sub New()
        MainWindow()
        OnUi(AddressOf PrepareSettings)
    End Sub

    <Fact>
    Public Sub InitializeReadsBackWhatSaveSettingsKeptAcrossARestart()
        OnUi(Sub()
                 Dim folder As String = NetworkHelpers.DataFolder
                 NetworkHelpers.SizeLimit = 123
                 NetworkHelpers.DefaultTimeout = 45
                 NetworkHelpers.AudioOnly = 1
                 NetworkHelpers.SaveSettings()
                 NetworkHelpers.SizeLimit = 0
                 NetworkHelpers.DefaultTimeout = 0
                 NetworkHelpers.AudioOnly = 0

                 NetworkHelpers.Initialize()

                 Assert.Equal(folder & StringTable.ei(-2117260317), NetworkHelpers.DataFolder)
                 Assert.Equal(123L, NetworkHelpers.SizeLimit)
                 Assert.Equal(45L, NetworkHelpers.DefaultTimeout)
                 Assert.Equal(1L, NetworkHelpers.AudioOnly)
                 Assert.True(Global.RalvaLia.My.Forms.MainForm.ToolbarButton5.Checked)
                 NetworkHelpers.AudioOnly = 0
                 NetworkHelpers.SaveSettings()
             End Sub)
    End Sub

    <Fact>
    Public Sub TheParametersDialogShowsTheValuesInForceAndOkKeepsThem()
        OnUi(Sub()
                 NetworkHelpers.SizeLimit = 300
                 NetworkHelpers.DefaultTimeout = 20
             End Sub)
        Dim shown As Decimal() = Nothing
        UseDialog(Of parameters)(Sub() Global.RalvaLia.My.Forms.MainForm.MenuItem9.PerformClick(),
                                 Sub(dialog)
                                     shown = New Decimal() {dialog.SizeLimitNumeric.Value, dialog.TimeoutNumeric.Value}
                                     dialog.SaveButton.PerformClick()
                                 End Sub)

        Assert.Equal(New Decimal() {300D, 20D}, shown)
        Assert.Equal("300", AppStorage.ReadIniValue(StringTable.ei(-2117266090), StringTable.ei(-2117266085)))
        Assert.Equal("20", AppStorage.ReadIniValue(StringTable.ei(-2117266090), StringTable.ei(-2117266101)))
    End Sub

    <Fact>
    Public Sub AStoredFolderThatNoLongerExistsFallsBackToTheDefaultFolder()
        OnUi(Sub()
                 Dim folder As String = NetworkHelpers.DataFolder
                 Directory.Delete(folder)
                 NetworkHelpers.Initialize()
                 Assert.Equal(NetworkHelpers.GetDefaultFolder() & StringTable.ei(-2117260317), NetworkHelpers.DataFolder)
             End Sub)
    End Sub

    <Fact>
    Public Sub ItemListKeepsTheParametersListAcrossANewInstance()
        Dim list As New ItemList
        list.SetItems(New String() {"first", vbLf & "second", ""})

        Assert.Equal(New Object() {"first", "second", ""}, New ItemList()._items.ToArray())
    End Sub

    <Fact>
    Public Sub FirstLanguageStoresTheChosenLanguageWhereInitializeReadsIt()
        OnUi(Sub()
                 AppStorage.DeleteIniKey(StringTable.ei(-2117261824), StringTable.ei(-2117261707))
                 Dim dialog As New FirstLanguage
                 dialog.Show()
                 dialog.LanguageList.SelectedItem = "English"
                 dialog.OkButton.PerformClick()

                 Assert.Equal("English", AppStorage.ReadIniValue(StringTable.ei(-2117261824), StringTable.ei(-2117261707)))
             End Sub)
    End Sub

End Class
