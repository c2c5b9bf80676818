<Collection("Dmapper3")>
Public Class StartTests
    <Fact>
    Public Sub StartsUnregisteredWithSplashMainWindowDefaultsAndConfigOnRegistration()
        Assert.Contains("SplashScreen1", AppHost.FormsSeen)
        Assert.Contains(AppHost.Messages, Function(m) m.StartsWith("INVALID or MISSING DMAPPER REGISTRATION"))
        Dim state = AppHost.StartState
        Assert.True(state("Main window"))
        Assert.Equal("Registration", state("Config open on"))
        Assert.True(state("Register notice"))
        Assert.Matches("^Unregistered \(This beta version expires in 109[45] days\.\)$", state("Registered to"))
        Assert.Equal("oregon.aprs2.net", state("Telnet URL"))
        Assert.Equal(0D, state("Com port"))
        Assert.True(state("9600 baud"))
        Assert.True(state("Map posting off"))
        Assert.False(AppHost.Ui(Function() Dmapper3.My.MySettings.Default.RegValid))
        AppHost.Ui(Sub()
                       Dim grid = AppHost.MainForm.DataGridView1
                       Assert.Equal({"A", "B", "C", "D", "E", "F", "G", "H"}, grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Letter").Value)))
                       Assert.False(grid.AllowUserToAddRows)
                       Dim tips = CType(GetType(Dmapper3Form1).GetField("tooltip1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(AppHost.MainForm), ToolTip)
                       Assert.Equal("INCOMING STRING box displays the raw incoming data strings.", tips.GetToolTip(AppHost.MainForm.TextBox_ComString))
                       ' The splash has a row each for its title, version and copyright.
                       Using splash As New SplashScreen1
                           splash.Show()
                           Assert.Equal({0, 1, 2}, {splash.DmapperSplashScreen, splash.Version, splash.Copyright}.Select(Function(c) splash.MainLayoutPanel.GetPositionFromControl(c).Row))
                       End Using
                   End Sub)
    End Sub
End Class
