Imports System.Xml.Linq

<Collection("Dmapper3")>
Public Class MapTests
    <Fact>
    Public Sub NatGeoTopoKeepsOneCurrentLineACallsign()
        AppHost.FreshStart(Function(c) c.RadioButtonSendToNGTopoMap)
        AppHost.Receive("K7NGA>APRS:!4903.50N/07201.75W-", "K7NGB>APRS:!4530.00N/12230.00W-", "K7NGA>APRS:!4904.50N/07201.75W-")
        Dim nowcall = AppHost.DataFile("dmapperNGTOPOnowCall.txt")
        Assert.Equal(2, nowcall.Length)
        Assert.StartsWith("49.0750, -72.0292, K7NGA, ", nowcall(0))
        Assert.StartsWith("45.5000, -122.5000, K7NGB, ", nowcall(1))
        Assert.Equal(3, AppHost.DataFile("dmapperNGTOPOnow.txt").Length)
    End Sub

    <Fact>
    Public Sub GarminBaseCampGetsAWellFormedGpxWithItsHeader()
        AppHost.FreshStart(Function(c) c.RadioButtonSendToGarminBC)
        AppHost.Receive("K7GPA>APRS:!4903.50N/07201.75W-", "K7GPB>APRS:!4530.00N/12230.00W-")
        Dim gpx = XDocument.Load(Path.Combine(AppHost.DataFolder, "garminbc.gpx"))
        Dim ns As XNamespace = "http://www.topografix.com/GPX/1/1"
        Assert.Equal(ns + "gpx", gpx.Root.Name)
        Dim waypoints = gpx.Root.Elements(ns + "wpt").ToList()
        Assert.Equal({"49.0583", "45.5000"}, waypoints.Select(Function(w) w.Attribute("lat").Value))
        Assert.Equal("K7GPB:", waypoints(1).Element(ns + "name").Value)
    End Sub

    <Fact>
    Public Sub OziExplorerGetsALiveWaypointWithTheConfiguredSymbolAndABackupFile()
        AppHost.FreshStart(Function(c) c.RadioButtonSendToOziMap)
        AppHost.Inputs.Enqueue("12")
        AppHost.Configure(AddressOf ChooseOziSymbol)
        Try
            AppHost.Receive("K7OZI>APRS:!4903.50N/07201.75W-")
            Assert.Equal("K7OZI,12,49.0583,-72.0292", AppHost.Ui(Function() OziExplorer.oziWaypoints.Last()))
            Dim backup = AppHost.DataFile("dmapperOziBackup.wpt")
            Assert.Equal({"OziExplorer Waypoint File Version 1.1", "WGS 84", "Reserved 2", "Reserved 3"}, backup.Take(4))
            Assert.Matches("^-1, \d\d:\d\d, 49.0583, -72.0292,  , 12, 1, 0, 0, 16711680, K7OZI @ ", backup(4))
        Finally
            AppHost.Inputs.Enqueue("3")
            AppHost.Configure(AddressOf ChooseOziSymbol)
        End Try
    End Sub

    Private Shared Sub ChooseOziSymbol(ByVal config As FormConfiguration)
        config.TabControlConfiguration.SelectedTab = config.TabPage6
        config.ButtonOziOptions.PerformClick()
    End Sub

    <Fact>
    Public Sub PostingAndTheTimedCountdownSayWhenTheMapProgramIsNotRunning()
        AppHost.FreshStart(Function(c) c.RadioButtonSendToTNstdMap)
        AppHost.Ui(Sub()
                       AppHost.MainForm.TextBoxPGMmessage.Text = ""
                       AppHost.MainForm.ButtonPostToMap.PerformClick()
                       Assert.Contains("Map program Terrain Navigator is not running", AppHost.MainForm.TextBoxPGMmessage.Text)
                       AppHost.MainForm.TextBoxPGMmessage.Text = ""
                   End Sub)
        AppHost.Configure(Sub(c) c.RadioButtonTimedRun.Checked = True)
        Try
            AppHost.Ui(Sub()
                           Assert.True(AppHost.MainForm.TimerAutoImportCountdownbox.Enabled)
                           Assert.True(AppHost.MainForm.MiniViewToolStripMenuItem.Available)
                           AppHost.MainForm.LabelMapImportCountdownbox.Text = "2"
                       End Sub)
            AppHost.WaitFor(Function() AppHost.Ui(Function() AppHost.MainForm.TextBoxPGMmessage.Text.Contains("is not running")), "the countdown to post")
            Assert.InRange(AppHost.Ui(Function() CInt(AppHost.MainForm.LabelMapImportCountdownbox.Text)), 58, 60)
            AppHost.Ui(Sub()
                           Raise(AppHost.MainForm, "OnDeactivate")
                           Assert.True(AppHost.MainForm.LabelHold.Visible)
                           Assert.False(AppHost.MainForm.TimerAutoImportCountdownbox.Enabled)
                           Raise(AppHost.MainForm, "OnActivated")
                           Assert.False(AppHost.MainForm.LabelHold.Visible)
                           Assert.True(AppHost.MainForm.TimerAutoImportCountdownbox.Enabled)
                       End Sub)
        Finally
            AppHost.Configure(Sub(c) c.RadioButtonStopMacro.Checked = True)
        End Try
        AppHost.Ui(Sub()
                       Raise(AppHost.MainForm, "OnActivated")
                       Assert.False(AppHost.MainForm.TimerAutoImportCountdownbox.Enabled Or AppHost.MainForm.LabelMapImportCountdownbox.Visible)
                   End Sub)
    End Sub

    ''' <summary>What the window system does when the user switches programs.</summary>
    Private Shared Sub Raise(ByVal window As Form, ByVal handler As String)
        GetType(Form).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(window, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub TheProcessNameOverrideWinsOverTheMapProgram()
        AppHost.FreshStart(Function(c) c.RadioButtonSendToNGTopoMap)
        Assert.Equal("TOPO!", AppHost.Ui(Function() AppHost.MainForm.mapprogram))
        AppHost.Configure(Sub(c) c.TextBoxConfigMapPgmProcessNameOverride.Text = "MyTopo")
        Try
            AppHost.Ui(Sub()
                           Assert.Equal("MyTopo", AppHost.MainForm.mapprogram)
                           Assert.Equal("dmapperNGTOPOnow.txt", AppHost.MainForm.datafile)
                           Assert.True(File.Exists(AppHost.MainForm.KeystrokeFile))
                       End Sub)
        Finally
            AppHost.Configure(Sub(c) c.TextBoxConfigMapPgmProcessNameOverride.Text = "")
        End Try
    End Sub
End Class
