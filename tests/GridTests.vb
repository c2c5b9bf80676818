<Collection("Dmapper3")>
Public Class GridTests
    <Fact>
    Public Sub RowsAreSavedAndRestoredByTheNextStart()
        AppHost.FreshStart(Function(c) c.RadioButtonTurnOffAllMapPosting)
        AppHost.Ui(Sub()
                       AppHost.MainForm.DataGridView1.Rows(2).Cells("Callsign").Value = "K7SAVE"
                       AppHost.MainForm.DataGridView1.Rows(2).Cells("Tactical Name").Value = "Base camp"
                       AppHost.MainForm.DataGridView1.Rows(2).Cells("Tracking ON").Value = "X"
                       AppHost.MainForm.exitprogram()
                   End Sub)
        Dim restored = AppHost.Ui(Function()
                                      Dim nextstart As New Dmapper3Form1
                                      nextstart.Show()
                                      Dim values = Enumerable.Range(0, 8).Select(Function(r) nextstart.DataGridView1.Rows(r).Cells("Callsign").Value & "|" & nextstart.DataGridView1.Rows(r).Cells("Tactical Name").Value & "|" & nextstart.DataGridView1.Rows(r).Cells("Tracking ON").Value).ToArray()
                                      nextstart.Dispose()
                                      Return values
                                  End Function)
        Assert.Equal("K7SAVE|Base camp|X", restored(2))
        Assert.Equal("||", restored(0))
        ' The stored file keeps the settings still at their defaults too, so the next start can read them.
        Dim stored = Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config", SearchOption.AllDirectories).Single()
        Dim setting = Function(name As String) Xml.Linq.XDocument.Load(stored).Descendants("setting").Single(Function(x) x.Attribute("name").Value = name).Element("value").Value
        Assert.Equal(",,K7SAVE,,,,,,", setting("ActiveCallsigns"))
        Assert.Equal("True", setting("TestVersion"))
        Assert.Equal("10", setting("OverdueMinutes"))
    End Sub

    <Fact>
    Public Sub ANewCallsignTakesTheFirstFreeRowGreyThenRedWhenStillAndGreenWhenMoved()
        AppHost.FreshStart(Function(c) c.RadioButtonTurnOffAllMapPosting)
        AppHost.Ui(Sub() AppHost.MainForm.DataGridView1.Rows(0).Cells("Callsign").Value = "K7HELD")
        Dim heard = Function() CType(AppHost.Ui(Function() AppHost.Row("K7MOVE").Cells("Last Heard").Style.BackColor), Color)
        Dim lastHeardLongAgo = Sub() AppHost.Ui(Sub() AppHost.Row("K7MOVE").Cells("Last Heard").Value = CStr(Now.AddSeconds(-20)))
        AppHost.Receive("K7MOVE>APRS:!4903.50N/07201.75W-")
        Assert.Equal("B", AppHost.Row("K7MOVE").Cells("Letter").Value)
        Assert.Equal(Color.Gray, heard())
        AppHost.Receive("K7MOVE>APRS:!4903.50N/07201.75W-")
        Assert.Equal(Color.Gray, heard())
        lastHeardLongAgo()
        AppHost.Receive("K7MOVE>APRS:!4903.50N/07201.75W-")
        Assert.Equal(Color.Red, heard())
        lastHeardLongAgo()
        AppHost.Receive("K7MOVE>APRS:!4904.50N/07201.75W-")
        Assert.Equal(Color.Green, heard())
        Assert.Equal("49.0750/-72.0292", AppHost.Row("K7MOVE").Cells("Lat/Long (Decimal Degs)").Value)
        ' A caller's own variables get the results too: posted, and the colour of row C.
        Dim results = AppHost.Ui(Function()
                                     Dim posted As Boolean, trackit As Boolean, rowcolor As Color
                                     callsignsreceived(New String() {"K7OWN", "49.0", "-72.0"}, posted, trackit, rowcolor)
                                     Return New Object() {posted, rowcolor}
                                 End Function)
        Assert.Equal(New Object() {True, Color.Green}, results)
    End Sub

    <Fact>
    Public Sub CaptureAllPutsUnknownCallsignsInTheAllRowWhichStaysLastWhenSorted()
        AppHost.FreshStart(Function(c) c.RadioButtonTurnOffAllMapPosting)
        AppHost.Receive(Enumerable.Range(1, 8).Select(Function(n) "K7RW" & n & ">APRS:!4903.50N/07201.75W-").ToArray())
        AppHost.Receive("K7LATE>APRS:!4903.50N/07201.75W-")
        Assert.Null(AppHost.Row("K7LATE"))
        Assert.Contains("No free row", AppHost.Ui(Function() AppHost.MainForm.TextBoxPGMmessage.Text))

        Dim grid = AppHost.MainForm.DataGridView1
        Dim sortDescending = Sub() AppHost.Ui(Sub() grid.Sort(grid.Columns("Letter"), System.ComponentModel.ListSortDirection.Descending))
        Dim letters = Function() AppHost.Ui(Function() grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Letter").Value)).ToArray())
        ' Turned on while the rows are sorted H..A, Capture All labels the last row, A.
        sortDescending()
        AppHost.Configure(Sub(c) c.CheckBoxCaptureAll.Checked = True)
        Try
            Assert.Equal("ALL", letters()(7))
            AppHost.Receive("K7LATE>APRS:!4903.50N/07201.75W-")
            Assert.Equal("ALL", AppHost.Row("K7LATE").Cells("Letter").Value)
            Assert.Null(AppHost.Row("K7RW1"))

            ' A click on the Letter header sorts A..H and moves the label to the last row, H.
            AppHost.Ui(Sub()
                           Dim click As New DataGridViewCellMouseEventArgs(2, -1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                           grid.GetType().GetMethod("OnColumnHeaderMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {click})
                       End Sub)
            Assert.Equal({"A", "B", "C", "D", "E", "F", "G", "ALL"}, letters())
            Assert.Equal("K7RW8", AppHost.Ui(Function() grid.Rows(7).Cells("Callsign").Value))
            ' Where the ALL row does not sort last, a new station still takes it and is reported in it.
            sortDescending()
            AppHost.Receive("K7NEW>APRS:!4903.50N/07201.75W-")
            Assert.Contains("K7NEW in row ALL", AppHost.Ui(Function() AppHost.MainForm.TextBoxPGMmessage.Text))
            ' The exit save keeps the rows in letter order, so the next start puts each callsign back in its row.
            AppHost.Ui(Sub() AppHost.MainForm.SaveAllSettings())
            Assert.Equal("K7LATE,K7RW2,K7RW3,K7RW4,K7RW5,K7RW6,K7RW7,K7NEW,", Dmapper3.My.MySettings.Default.ActiveCallsigns)
            Assert.Equal("ALL", letters()(7))
        Finally
            AppHost.Configure(Sub(c) c.CheckBoxCaptureAll.Checked = False)
        End Try
        Assert.Equal({"A", "B", "C", "D", "E", "F", "G", "H"}, letters())
    End Sub

    <Fact>
    Public Sub ARowNotHeardForLongerThanTheOverdueMinutesTurnsYellow()
        AppHost.FreshStart(Function(c) c.RadioButtonTurnOffAllMapPosting)
        AppHost.Receive("K7LATE>APRS:!4903.50N/07201.75W-", "K7NOW>APRS:!4903.50N/07201.75W-")
        AppHost.Ui(Sub()
                       AppHost.Row("K7LATE").Cells("Last Heard").Value = CStr(Now.AddMinutes(-11))
                       AppHost.MainForm.NumericUpDownOverdueMins.Value = 10
                       AppHost.MainForm.Timer1.Interval = 100
                   End Sub)
        Try
            AppHost.WaitFor(Function() AppHost.Ui(Function() AppHost.Row("K7LATE").Cells("Last Heard").Style.BackColor = Color.Yellow), "the overdue colour")
            Assert.Equal(Color.Gray, AppHost.Ui(Function() AppHost.Row("K7NOW").Cells("Last Heard").Style.BackColor))
        Finally
            AppHost.Ui(Sub() AppHost.MainForm.Timer1.Interval = 15000)
        End Try
        ' A window that never loaded (the grid module keeps one) has no rows for its timer to colour.
        AppHost.Ui(Sub()
                       Using unloaded As New Dmapper3Form1
                           GetType(Dmapper3Form1).GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(unloaded, {Nothing, EventArgs.Empty})
                       End Using
                   End Sub)
    End Sub
End Class
