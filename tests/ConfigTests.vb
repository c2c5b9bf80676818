<Collection("Dmapper3")>
Public Class ConfigTests
    Private Shared Function Settings() As Dmapper3.My.MySettings
        Return Dmapper3.My.MySettings.Default
    End Function

    <Fact>
    Public Sub SaveStoresTheTabsAndTheMainWindowReloadsThem()
        AppHost.Configure(Sub(c)
                              c.TextBoxTelnetLoginName.Text = "K7ME"
                              c.RadioButton4800.Checked = True
                              c.NumericUpDownSendkeySleepNumber.Value = 300
                              c.CheckBoxShowProcessingDetail.Checked = True
                          End Sub)
        Try
            AppHost.Ui(Sub()
                           Assert.Equal("K7ME", Settings.TelnetLoginName)
                           Assert.Equal(4800, Settings.baudrateconfig)
                           Assert.Equal(300, AppHost.MainForm.SendkeySleepValue)
                           Assert.Equal("3", Settings.OziOptions)
                           AppHost.MainForm.ToolStripLabelCONFIG.PerformClick()
                           Dim config = Dmapper3.My.MyProject.Forms.FormConfiguration
                           Assert.Equal("K7ME", config.TextBoxTelnetLoginName.Text)
                           Assert.True(config.RadioButton4800.Checked)
                           Assert.False(AppHost.MainForm.Enabled)
                       End Sub)
            AppHost.Receive("K7DET>APRS:>detail")
            Assert.StartsWith("     DETAIL: type >Status Packet, callsign K7DET", AppHost.Ui(Function() CStr(AppHost.MainForm.ListBox_decoded_strings.Items(AppHost.MainForm.ListBox_decoded_strings.Items.Count - 1))))
        Finally
            AppHost.Configure(Sub(c)
                                  c.TextBoxTelnetLoginName.Text = "None"
                                  c.RadioButton9600.Checked = True
                                  c.CheckBoxShowProcessingDetail.Checked = False
                              End Sub)
        End Try
        Assert.True(AppHost.Ui(Function() AppHost.MainForm.Enabled))
    End Sub

    <Fact>
    Public Sub ExitWithoutSavingKeepsTheStoredSettings()
        Dim asked = AppHost.MessagesDuring(Sub()
                                               AppHost.MainForm.ToolStripLabelCONFIG.PerformClick()
                                               Dim config = Dmapper3.My.MyProject.Forms.FormConfiguration
                                               config.TextBoxTelnetLoginName.Text = "NOTSAVED"
                                               config.Button_ExitConfigNoSave.PerformClick()
                                               Assert.True(config.IsDisposed)
                                           End Sub)
        Assert.Equal("Are you sure you want to Exit without Saving?", asked)
        Assert.NotEqual("NOTSAVED", AppHost.Ui(Function() Settings.TelnetLoginName))
    End Sub

    <Fact>
    Public Sub TelnetServerItemsAreAddedAndDeleted()
        AppHost.Inputs.Enqueue("aprs.example.net")
        AppHost.Configure(Sub(c)
                              c.TabControlConfiguration.SelectedTab = c.TabPage2
                              c.ComboBoxTelnetURL.SelectedIndex = 0
                              Assert.Equal("aprs.example.net", c.ComboBoxTelnetURL.Text)
                          End Sub)
        Assert.Equal("oregon.aprs2.net,aprs.example.net,", AppHost.Ui(Function() Settings.TelnetURLcombo))
        Assert.Equal("aprs.example.net", AppHost.Ui(Function() Settings.TelnetURL))
        AppHost.Configure(Sub(c)
                              c.TabControlConfiguration.SelectedTab = c.TabPage2
                              c.ComboBoxTelnetURL.SelectedItem = "aprs.example.net"
                              c.BtnDeleteComboItem.PerformClick()
                              c.ComboBoxTelnetURL.SelectedItem = "oregon.aprs2.net"
                          End Sub)
        Assert.Equal("oregon.aprs2.net,", AppHost.Ui(Function() Settings.TelnetURLcombo))
    End Sub

    <Fact>
    Public Sub DataPathIsBrowsedAndResetToTheDefault()
        AppHost.Ui(Sub()
                       AppHost.MainForm.ToolStripLabelCONFIG.PerformClick()
                       Dim config = Dmapper3.My.MyProject.Forms.FormConfiguration
                       config.TabControlConfiguration.SelectedTab = config.TabPage4
                       config.Label_SelectedDatafilePath.Text = "pending"
                       config.Button_ConfigDataFilePath.PerformClick()
                       Assert.Equal(Settings.datafilefolder, config.Label_SelectedDatafilePath.Text)
                       config.ButtonUseDefaultDataPath.PerformClick()
                       Dim defaultpath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Dmapper3Datafiles"
                       Assert.Equal(defaultpath, config.Label_SelectedDatafilePath.Text)
                       Assert.Equal(defaultpath, Settings.datafilefolder)
                   End Sub)
        AppHost.FreshStart(Function(c) c.RadioButtonTurnOffAllMapPosting)
    End Sub

    <Fact>
    Public Sub MapProgramChoiceSetsTheOptionsItAllows()
        AppHost.Ui(Sub()
                       AppHost.MainForm.ToolStripLabelCONFIG.PerformClick()
                       Dim config = Dmapper3.My.MyProject.Forms.FormConfiguration
                       config.RadioButtonSendToOziMap.Checked = True
                       Assert.False(AppHost.MainForm.ButtonPostToMap.Visible)
                       Assert.False(config.GroupBoxConfigMapImportEventOnOFF.Enabled)
                       config.RadioButtonSendToGarminBC.Checked = True
                       Assert.True(config.CheckBox_LeaveTracks.Checked)
                       Assert.False(config.CheckBox_LeaveTracks.Enabled)
                       Assert.True(config.GroupBoxConfigMapImportEventOnOFF.Enabled)
                       config.CheckBox_LeaveTracksWithLines.Checked = True
                       Assert.False(config.CheckBox_LeaveTracks.Checked)
                       config.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub BackgroundColourButtonColoursTheMainWindowUntilRestart()
        AppHost.Ui(Sub()
                       AppHost.MainForm.ToolStripLabelCONFIG.PerformClick()
                       Dim config = Dmapper3.My.MyProject.Forms.FormConfiguration
                       config.TabControlConfiguration.SelectedTab = config.TabPage5
                       config.ColorDialog1.Color = Color.Navy
                   End Sub)
        AppHost.Ui(Sub()
                       Dim config = Dmapper3.My.MyProject.Forms.FormConfiguration
                       ' The button is hidden in this version; its Click still colours the window.
                       GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(config.ButtonMainPgmColorBackground, {EventArgs.Empty})
                       Assert.Equal(Color.Navy.ToArgb(), AppHost.MainForm.BackColor.ToArgb())
                       config.Close()
                       AppHost.MainForm.BackColor = Color.Teal
                   End Sub)
    End Sub

    <Fact>
    Public Sub AnInvalidRegistrationKeyKeepsTheProgramUnregistered()
        Dim shown = AppHost.MessagesDuring(Sub()
                                               AppHost.MainForm.ToolStripLabelCONFIG.PerformClick()
                                               Dim config = Dmapper3.My.MyProject.Forms.FormConfiguration
                                               config.TextBoxLicenseKeyNAME.Text = "Test User"
                                               config.TextBoxLicenseKeyNUMBER.Text = "1234567.89"
                                               config.Button_SaveConfigExit.PerformClick()
                                           End Sub)
        Assert.StartsWith("INVALID or MISSING DMAPPER REGISTRATION", shown)
        AppHost.Ui(Sub()
                       Assert.False(Settings.RegValid)
                       Assert.Equal("Test User", Settings.licensekeyname)
                       Assert.True(AppHost.MainForm.LabelPleaseRegisterNotice.Visible)
                       Assert.Matches("^Unregistered \(This beta version expires in 109[45] days\.\)$", AppHost.MainForm.LabelRegisteredTo.Text)
                   End Sub)
    End Sub
End Class
