<Collection("Dmapper3")>
Public Class ProcessingTests
    <Fact>
    Public Sub TypedPositionFromTheIncomingStringBoxReachesARowAndTheTerrainNavigatorFiles()
        AppHost.FreshStart(Function(c) c.RadioButtonSendToTNstdMap)
        AppHost.Ui(Sub()
                       Dim box = AppHost.MainForm.TextBox_ComString
                       box.Text = "K7TYPE-9>APRS:!4903.50N/07201.75W-typed"
                       box.GetType().GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {New KeyPressEventArgs(ControlChars.Cr)})
                   End Sub)
        AppHost.Receive()
        Dim row = AppHost.Row("K7TYPE-9")
        Assert.NotNull(row)
        Assert.Equal("49.0583/-72.0292", row.Cells("Lat/Long (Decimal Degs)").Value)
        AppHost.Ui(Sub()
                       Assert.Equal("!Digi/=Fixed", AppHost.MainForm.LabelStringType.Text)
                       Assert.Equal("K7TYPE-9", AppHost.MainForm.TextBoxCallsign.Text)
                       Assert.StartsWith("49.0583,-72.0292,", CStr(AppHost.MainForm.ListBox_decoded_strings.Items(AppHost.MainForm.ListBox_decoded_strings.Items.Count - 1)))
                       Assert.Contains("posted to the map files", AppHost.MainForm.TextBoxPGMmessage.Text)
                       Assert.False(Dmapper3.My.MySettings.Default.ProcessingString)
                   End Sub)
        Assert.Equal({"49.0583, -72.0292, ""K7TYPE-9"", ff0000"}, AppHost.DataFile("dmapper.txf"))
        Assert.Single(AppHost.DataFile("dmapper.mxf"))
        Assert.Single(AppHost.DataFile("dmapper.rxf"))
        Assert.Single(AppHost.DataFile("dmapperhistory.mxf"))
    End Sub

    <Theory>
    <InlineData("K7AT-2>APRS:@092345z4530.00N/12230.00W>moving", "@position", "K7AT-2", "45.5000/-122.5000")>
    <InlineData("K7MIC-7>S32U6T:`dYgk>/", "Mic-E", "K7MIC-7", "33.4273/-72.0292")>
    <InlineData("K7RMC-3>APRS,TCPIP*:$GPRMC,123519,A,4807.0380,N,01131.0000,E,022.4,084.4,230394,003.1,W*6A", "$GPRMC", "K7RMC-3", "48.1173/11.5167")>
    <InlineData("K7GGA-4>APRS:$GPGGA,123519,4807.0380,S,01131.0000,W,1,08,0.9,545.4,M,46.9,M,,*47", "$GPGGA", "K7GGA-4", "-48.1173/-11.5167")>
    Public Sub EachPositionTypeIsDecodedIntoItsRowAndTheNatGeoTopoFiles(ByVal line As String, ByVal stringtype As String, ByVal callsign As String, ByVal position As String)
        AppHost.FreshStart(Function(c) c.RadioButtonSendToNGTopoMap)
        AppHost.Receive(line)
        Assert.Equal(stringtype, AppHost.Ui(Function() AppHost.MainForm.LabelStringType.Text))
        Assert.Equal(position, AppHost.Row(callsign).Cells("Lat/Long (Decimal Degs)").Value)
        Dim latlong = position.Replace("/", ", ")
        Assert.StartsWith(latlong & ", A-", Assert.Single(AppHost.DataFile("dmapperNGTOPOnow.txt")))
        Assert.StartsWith(latlong & ", " & callsign & ", ", Assert.Single(AppHost.DataFile("dmapperNGTOPOnowCall.txt")))
    End Sub

    <Fact>
    Public Sub BlankGarbledAndStatusStringsAreShownButTakeNoRow()
        AppHost.FreshStart(Function(c) c.RadioButtonSendToNGTopoMap)
        Dim before = AppHost.Ui(Function() AppHost.MainForm.ListBox_decoded_strings.Items.Count)
        AppHost.Receive("", "K7BAD>APRS:!49x3.50N/07201.75W-", "garbage without a type", "K7ST>APRS:>status text")
        AppHost.Ui(Sub()
                       Dim list = AppHost.MainForm.ListBox_decoded_strings.Items.Cast(Of Object)().Skip(before).Select(Function(i) CStr(i)).ToList()
                       Assert.Equal(3, list.Count)
                       Assert.Contains("Processing not available     garbage without a type", list)
                       Assert.Contains(list, Function(l) l.StartsWith(">Status Packet string. Processing not available: K7ST>APRS:>status text"))
                   End Sub)
        Assert.Null(AppHost.Row("K7BAD"))
        Assert.Null(AppHost.Row("K7ST"))
        Assert.Empty(AppHost.DataFile("dmapperNGTOPOnow.txt"))
    End Sub

    <Fact>
    Public Sub AprsMessagesAreShownOnlyWhenConfigAllowsThem()
        AppHost.FreshStart(Function(c) c.RadioButtonSendToNGTopoMap)
        Dim message = "K7MSG>APRS::K7TO     :hello there{001"
        Dim count = Function() AppHost.Ui(Function() AppHost.MainForm.ListBox_decoded_strings.Items.Count)
        Dim before = count()
        AppHost.Receive(message)
        Assert.Equal(before, count())
        AppHost.Configure(Sub(c) c.CheckBoxAllowMessages.Checked = True)
        AppHost.Receive(message, "K7MSG>APRS::K7TO     :no number")
        Assert.Equal(before + 2, count())
        Assert.StartsWith("K7TO     ,hello there,", AppHost.Ui(Function() CStr(AppHost.MainForm.ListBox_decoded_strings.Items(before))))
        Assert.StartsWith("K7TO     ,no number,", AppHost.Ui(Function() CStr(AppHost.MainForm.ListBox_decoded_strings.Items(before + 1))))
        Assert.Null(AppHost.Row("K7MSG"))
        AppHost.Configure(Sub(c) c.CheckBoxAllowMessages.Checked = False)
    End Sub

    <Fact>
    Public Sub PreventDupesKeepsARepeatedPositionOffTheMapButNotOffTheRow()
        AppHost.FreshStart(Function(c) c.RadioButtonSendToNGTopoMap)
        AppHost.Receive("K7DUP>APRS:!4903.50N/07201.75W-", "K7DUP>APRS:!4903.50N/07201.75W-")
        Assert.Single(AppHost.DataFile("dmapperNGTOPOnow.txt"))
        Assert.Contains("same position again", AppHost.Ui(Function() AppHost.MainForm.TextBoxPGMmessage.Text))
        AppHost.Configure(Sub(c) c.CheckBoxPreventDupes.Checked = False)
        AppHost.Receive("K7DUP>APRS:!4903.50N/07201.75W-")
        Assert.Equal(2, AppHost.DataFile("dmapperNGTOPOnow.txt").Length)
        AppHost.Configure(Sub(c) c.CheckBoxPreventDupes.Checked = True)
    End Sub

    <Fact>
    Public Sub TheDebugLogKeepsEachRawStringAndItsDecodedLine()
        AppHost.FreshStart(Function(c) c.RadioButtonTurnOffAllMapPosting)
        AppHost.Configure(Sub(c) c.CheckBox_LogFileSaving.Checked = True)
        Try
            AppHost.Receive("K7LOG>APRS:!4903.50N/07201.75W-")
        Finally
            AppHost.Configure(Sub(c) c.CheckBox_LogFileSaving.Checked = False)
        End Try
        Dim log = AppHost.DataFile("dmapperlog.txt")
        Assert.Equal(2, log.Length)
        Assert.EndsWith(" K7LOG>APRS:!4903.50N/07201.75W-", log(0))
        Assert.StartsWith("49.0583,-72.0292,", log(1))
    End Sub

    <Fact>
    Public Sub ASelectedLineHoldsTheListUntilResumeIsClicked()
        AppHost.FreshStart(Function(c) c.RadioButtonTurnOffAllMapPosting)
        AppHost.Receive(Enumerable.Range(1, 30).Select(Function(n) "K7SCR>APRS:>line " & n).ToArray())
        Dim list = AppHost.Ui(Function() AppHost.MainForm.ListBox_decoded_strings)
        AppHost.Ui(Sub() list.SelectedIndex = 0)
        AppHost.Receive("K7SCR>APRS:>held")
        AppHost.Ui(Sub()
                       Assert.True(AppHost.MainForm.ButtonResumeAutoScroll.Visible)
                       Assert.Equal(0, list.TopIndex)
                       AppHost.MainForm.ButtonResumeAutoScroll.PerformClick()
                       Assert.False(AppHost.MainForm.ButtonResumeAutoScroll.Visible)
                       Assert.Empty(list.SelectedIndices)
                       Assert.NotEqual(0, list.TopIndex)
                   End Sub)
    End Sub
End Class
