<Collection("Dmapper3")>
Public Class MenuTests
    Private Shared ReadOnly AllFiles As String() = {"dmapper.txf", "dmapper.rxf", "dmapper.mxf", "dmapperhistory.mxf", "dmapperhistory.rxf", "dmapperNGTOPO.txt", "dmapperNGTOPOnow.txt", "dmapperNGTOPOnowCall.txt", "dmapperNGTOPOnowCall.tmp", "dmapperOziBackup.wpt", "garminbc.gpx", "garminbcWaypoints.txt", "dmapperlog.txt", "dmapperkiss.txt"}

    <Theory>
    <InlineData("DeleteThemxftxfrxtFilesUsedByTerrainNavigatorToolStripMenuItem", "dmapper.txf dmapper.rxf dmapper.mxf dmapperhistory.mxf dmapperhistory.rxf")>
    <InlineData("DeleteTheNGTOPOFilesUsesByNatGeoTopoToolStripMenuItem", "dmapperNGTOPO.txt dmapperNGTOPOnow.txt dmapperNGTOPOnowCall.txt dmapperNGTOPOnowCall.tmp")>
    <InlineData("DeleteTheFilesUsedByOziExplorerToolStripMenuItem", "dmapperOziBackup.wpt")>
    <InlineData("DeleteTheFilesUsedByGarminToolStripMenuItem", "garminbc.gpx garminbcWaypoints.txt")>
    <InlineData("FreshStartDeleteAllTheDataFilesAboveToolStripMenuItem", "dmapper.txf dmapper.rxf dmapper.mxf dmapperhistory.mxf dmapperhistory.rxf dmapperNGTOPO.txt dmapperNGTOPOnowCall.txt dmapperNGTOPOnowCall.tmp dmapperOziBackup.wpt garminbc.gpx garminbcWaypoints.txt")>
    <InlineData("DeleteTheDebugLogFileDmapperlogToolStripMenuItem", "dmapperlog.txt dmapperkiss.txt")>
    Public Sub EachDeleteItemRemovesItsFilesAndLeavesTheOthers(ByVal item As String, ByVal deleted As String)
        AppHost.FreshStart(Function(c) c.RadioButtonTurnOffAllMapPosting)
        For Each name In AllFiles
            File.WriteAllText(Path.Combine(AppHost.DataFolder, name), "data")
        Next
        AppHost.Ui(Sub() CType(GetType(Dmapper3Form1).GetProperty(item, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(AppHost.MainForm), ToolStripMenuItem).PerformClick())
        Dim gone = deleted.Split(" "c)
        Assert.Equal(AllFiles.Except(gone).OrderBy(Function(n) n), Directory.GetFiles(AppHost.DataFolder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(n) n))
    End Sub

    <Fact>
    Public Sub FreshStartNamesAFileItCannotDelete()
        AppHost.FreshStart(Function(c) c.RadioButtonTurnOffAllMapPosting)
        Dim locked = {"dmapper.txf", "garminbc.gpx"}.Select(Function(name) Path.Combine(AppHost.DataFolder, name)).ToArray()
        For Each lockedfile In locked
            File.WriteAllText(lockedfile, "data")
            Process.Start("chattr", "+i " & lockedfile).WaitForExit()
        Next
        Try
            Assert.EndsWith("Could not delete: dmapper.txf garminbc.gpx", AppHost.MessagesDuring(Sub() AppHost.MainForm.FreshStartDeleteAllTheDataFilesAboveToolStripMenuItem.PerformClick()))
        Finally
            Process.Start("chattr", "-i " & String.Join(" ", locked)).WaitForExit()
        End Try
    End Sub

    <Fact>
    Public Sub ViewItemsGiveTheirLayouts()
        Dim main = AppHost.MainForm
        Dim before = AppHost.Ui(Function() New Object() {main.Text, main.Bounds, main.DataGridView1.Bounds})
        AppHost.Ui(Sub() main.DataRowsOnlyToolStripMenuItem.PerformClick())
        AppHost.Ui(Sub()
                       Assert.Equal(New Rectangle(0, main.ToolStrip1.Bottom, main.ClientSize.Width, main.ClientSize.Height - main.ToolStrip1.Bottom), main.DataGridView1.Bounds)
                       Assert.Same(main.DataGridView1, main.Controls(0))
                       main.MiniViewToolStripMenuItem.PerformClick()
                   End Sub)
        AppHost.Ui(Sub()
                       Assert.True(main.TopMost)
                       Assert.Equal(New Size(225, 200), main.Size)
                       Assert.Equal(Color.LightGray, main.BackColor)
                       main.DefaultScreenToolStripMenuItem.PerformClick()
                   End Sub)
        AppHost.Ui(Sub()
                       Assert.False(main.TopMost)
                       Assert.Equal(before, {main.Text, main.Bounds, main.DataGridView1.Bounds})
                       Assert.Same(main.LabelPleaseRegisterNotice, main.GetChildAtPoint(main.LabelPleaseRegisterNotice.Location + New Size(5, 5)))
                       Assert.Equal(Color.Teal, main.BackColor)
                   End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTitleVersionAndCopyright()
        Assert.Equal("Dmapper3   Version 3.0.0.0" & vbCrLf & "Copyright © Quillfern Software 2002", AppHost.MessagesDuring(Sub() AppHost.MainForm.AboutToolStripMenuItem.PerformClick()))
    End Sub

    <Fact>
    Public Sub ExitAsksFirstAndCancelKeepsTheProgramOpen()
        AppHost.Answers.Enqueue(DialogResult.Cancel)
        Assert.Equal("Are you sure you want to EXIT Dmapper?", AppHost.MessagesDuring(Sub() AppHost.MainForm.ExitToolStripMenuItem.PerformClick()))
        Assert.True(AppHost.Ui(Function() AppHost.MainForm.Visible And Not AppHost.MainForm.IsDisposed))
    End Sub
End Class
