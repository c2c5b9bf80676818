<Collection("Dmapper3")>
Public Class StartTests
    <Fact>
    Public Sub StartsUnregisteredWithSplashMainWindowDefaultsAndConfigOnRegistration()
        Assert.Contains("SplashScreen1", AppHost.FormsSeen)
        Assert.Contains(AppHost.Messages, Function(m) m.Contains("INVALID or MISSING DMAPPER REGISTRATION"))
        AppHost.Ui(Sub()
                       Dim main = AppHost.MainForm
                       Assert.True(main.Visible)
                       Assert.False(Dmapper3.My.MySettings.Default.RegValid)
                       Assert.True(main.LabelPleaseRegisterNotice.Visible)
                       Assert.Matches("Unregistered \(This beta version expires in 109\d days\.\)", main.LabelRegisteredTo.Text)
                       Assert.Equal(8, main.DataGridView1.Rows.Count)
                       Assert.Equal("A", main.DataGridView1.Rows(0).Cells("Letter").Value)
                       Dim config = Dmapper3.My.MyProject.Forms.FormConfiguration
                       Assert.True(config.Visible)
                       Assert.Same(config.TabPage3, config.TabControlConfiguration.SelectedTab)
                       Assert.Equal("oregon.aprs2.net", config.TextBoxTelnetURL.Text)
                       Assert.Equal(0D, config.NumericUpDown_ComPortNumber.Value)
                       Assert.True(config.RadioButton9600.Checked)
                       Assert.True(config.RadioButtonTurnOffAllMapPosting.Checked)
                   End Sub)
    End Sub
End Class
