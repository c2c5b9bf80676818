' Menu and grid handlers for the main form: items that send data and log files in the data folder
' (datafilepath) to the recycle bin, open that folder, and switch between window layouts, plus the
' setup and upkeep of the tracking grid. Each layout switch keeps what it replaces in a Tag: the
' form's bounds when the mini view makes it TopMost, and the grid's bounds when it is stretched
' over the form. The default screen puts both back and clears the marks. SetupCells must run
' first, because it sets rowlicense, which the sort handler, captureAllLabel and the overdue timer
' all use as the row count. Column values persist in settings as comma-joined strings, and
' FormSettings holds the user-scoped size, place, colour and title of the mini view.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Xml
Imports System.ComponentModel
Imports SpeechLib
Imports System.Runtime.InteropServices
Partial Public Class Dmapper3Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A delegate type for a Sub with no parameters and no result.
    ''' </summary>
    Delegate Sub InvokeDelegate()

    Private Sub DeleteTheFilesUsedByOziExplorerToolStripMenuItem_Click( _
    ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles DeleteTheFilesUsedByOziExplorerToolStripMenuItem.Click
        Try
            ' AllDialogs asks the user to confirm; a cancel throws, so "Files Deleted" shows only
            ' after a delete.
            My.Computer.FileSystem.DeleteFile(datafilepath + "\dmapperOziBackup.wpt", _
               FileIO.UIOption.AllDialogs, FileIO.RecycleOption.SendToRecycleBin, _
               FileIO.UICancelOption.ThrowException)
            MsgBox("Files Deleted", MsgBoxStyle.Information)
        Catch ex As Exception
            ' Every failure lands here, the cancel included, and only its message is shown; a
            ' missing file also throws, so the user sees that message instead of Files Deleted.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub DeleteTheFilesUsedByGarminToolStripMenuItem_Click( _
       ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles DeleteTheFilesUsedByGarminToolStripMenuItem.Click
        Try
            ' These two deletes run in order without a confirmation box; if the first throws, for
            ' example because the file is not there, the second is not tried.
            My.Computer.FileSystem.DeleteFile(datafilepath + "\garminbc.gpx", _
               FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.DeleteFile(datafilepath + "\garminbcWaypoints.txt", _
               FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.ThrowException)
            MsgBox("Files Deleted", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub FreshStartDeleteAllTheDataFilesAboveToolStripMenuItem_Click( _
     ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles FreshStartDeleteAllTheDataFilesAboveToolStripMenuItem.Click
        ' Resume Next lets every remaining delete and the final message run even when some of the
        ' files do not exist; a file that is there and cannot be deleted is named in the message.
        On Error Resume Next
        ' Collects the names that could not be deleted, each with a leading space; still empty at
        ' the end means every delete went through.
        Dim failed As String = ""
        Dim response = MsgBox( _
           "Are you sure you want to delete all the data files and move them to the recycle bin?", _
           MsgBoxStyle.OkCancel)
        If response = MsgBoxResult.Ok Then
            Dim file2 As String
            ' The bound only caps the passes; the loop normally ends when Dir finds no more
            ' matches.
            For fcount = 1 To 99999
                ' Dir is called with the pattern on each pass, so it restarts the search and
                ' returns the first match left. Once that file is gone, the next match comes up,
                ' for example dmapper.txf and then dmapperhistory.mxf.
                file2 = Dir(datafilepath + "\dmapper*.*xf")
                If file2 = "" Then
                    Exit For
                Else
                    Debug.Print("Deleting: " & datafilepath + "\" + file2)
                    My.Computer.FileSystem.DeleteFile(datafilepath + "\" + file2, _
                       FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.ThrowException)
                    ' Dir would find the same file again on the next pass.
                    If Err.Number <> 0 Then failed = " " & file2 : Exit For
                End If
            Next
            ' With Resume Next, a missing file here raises an error that is simply passed over,
            ' and Err is not checked after these deletes; the FileExists pass below tells a real
            ' failure from a file that was never there.
            My.Computer.FileSystem.DeleteFile(datafilepath + "\dmapperNGTOPO.txt", _
               FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.DeleteFile(datafilepath + "\dmapperNGTOPOnowCall.txt", _
               FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.DeleteFile(datafilepath + "\dmapperNGTOPOnowCall.tmp", _
               FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.DeleteFile(datafilepath + "\dmapperOziBackup.wpt", _
                FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.DeleteFile(datafilepath + "\garminbc.gpx", _
                FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.DeleteFile(datafilepath + "\garminbcWaypoints.txt", _
              FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.ThrowException)
            ' A named file that is still there could not be deleted either.
            For Each file2 In {"dmapperNGTOPO.txt", "dmapperNGTOPOnowCall.txt", "dmapperNGTOPOnowCall.tmp", "dmapperOziBackup.wpt", "garminbc.gpx", "garminbcWaypoints.txt"}
                If My.Computer.FileSystem.FileExists(datafilepath + "\" + file2) Then failed &= " " & file2
            Next
            ' For example, if only garminbc.gpx survived, the message reads "Could not delete:
            ' garminbc.gpx".
            MsgBox(If(failed = "", "All Map Data Files Deleted", "Could not delete:" & failed), MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub DeleteTheDebugLogFileDmapperlogToolStripMenuItem_Click( _
     ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles DeleteTheDebugLogFileDmapperlogToolStripMenuItem.Click
        Try
            ' With DoNothing, a cancel in the confirmation box skips that file and goes on to the
            ' next. A file that is missing throws instead, which skips any delete after it and
            ' shows the message.
            My.Computer.FileSystem.DeleteFile(datafilepath + "\dmapperlog.txt", _
               FileIO.UIOption.AllDialogs, FileIO.RecycleOption.SendToRecycleBin, _
               FileIO.UICancelOption.DoNothing)
            My.Computer.FileSystem.DeleteFile(datafilepath + "\dmapperkiss.txt", _
               FileIO.UIOption.AllDialogs, FileIO.RecycleOption.SendToRecycleBin, _
               FileIO.UICancelOption.DoNothing)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub DeleteThemxftxfrxtFilesUsedByTerrainNavigatorToolStripMenuItem_Click( _
    ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles DeleteThemxftxfrxtFilesUsedByTerrainNavigatorToolStripMenuItem.Click
        ' The Terrain Navigator exchange files, current and history; any that are absent are
        ' skipped.
        DeleteDataFiles("dmapper.txf", "dmapper.rxf", "dmapper.mxf", "dmapperhistory.mxf", "dmapperhistory.rxf")
    End Sub

    Private Sub DeleteTheNGTOPOFilesUsesByNatGeoTopoToolStripMenuItem_Click( _
    ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles DeleteTheNGTOPOFilesUsesByNatGeoTopoToolStripMenuItem.Click
        DeleteDataFiles("dmapperNGTOPO.txt", "dmapperNGTOPOnow.txt", "dmapperNGTOPOnowCall.txt", "dmapperNGTOPOnowCall.tmp")
    End Sub

    ''' <summary>
    ''' Deletes those of the named files in the data folder that exist.
    ''' </summary>
    Private Sub DeleteDataFiles(ByVal ParamArray filenames() As String)
        ' The first delete that throws stops the loop, so later names are not tried and the error
        ' text replaces Files Deleted. If none of the files existed, Files Deleted still shows.
        Try
            For Each filename As String In filenames
                If My.Computer.FileSystem.FileExists(datafilepath + "\" + filename) Then
                    My.Computer.FileSystem.DeleteFile(datafilepath + "\" + filename, _
                       FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.ThrowException)
                End If
            Next
            MsgBox("Files Deleted", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub ViewFileFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewFileFolderToolStripMenuItem.Click
        Try
            ' Starting a folder path opens it in the shell's file browser.
            System.Diagnostics.Process.Start(datafilepath)
        Catch ex As Exception
            MsgBox("Cannot open the data file folder " & datafilepath & vbCrLf & ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Puts back the window and the grid where the other two views found them (kept in the Tags),
    ''' and the designer's colour and title.
    ''' </summary>
    Private Sub DefaultScreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultScreenToolStripMenuItem.Click
        ' TopMost marks the mini view as active; only then does the form's Tag hold the full-size
        ' bounds that MiniView saved.
        If TopMost Then Bounds = Tag
        TopMost = False
        ' A grid Tag that is not Nothing means the data-rows-only view is on. Clearing it lets the
        ' next switch to that view save fresh bounds.
        If DataGridView1.Tag IsNot Nothing Then
            DataGridView1.Bounds = DataGridView1.Tag
            ' Puts the grid back behind the other controls that BringToFront had it cover.
            DataGridView1.SendToBack()
            DataGridView1.Tag = Nothing
        End If
        BackColor = Color.Teal
        LoadConfiguration()
    End Sub

    Private Sub DataRowsOnlyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataRowsOnlyToolStripMenuItem.Click
        ' Only the first switch saves the bounds, so a second click does not overwrite the
        ' original place with the stretched one.
        If DataGridView1.Tag Is Nothing Then DataGridView1.Tag = DataGridView1.Bounds
        ' Anchored on all sides, the grid keeps filling the window below the toolbar.
        DataGridView1.SetBounds(0, ToolStrip1.Bottom, ClientSize.Width, ClientSize.Height - ToolStrip1.Bottom)
        ' Lifts the grid above the other controls it now overlaps.
        DataGridView1.BringToFront()
    End Sub

    ''' <summary>
    ''' The small stay-on-top window that FormSettings holds, for timed posting beside the map.
    ''' </summary>
    Private Sub MiniViewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MiniViewToolStripMenuItem.Click
        ' Reads the saved user values. A user who never saved any gets the defaults: place 0, 0,
        ' size 225 by 200, and a LightGray back colour.
        Dim miniview As New FormSettings
        ' Saved only when leaving the normal view, so clicking MiniView twice keeps the full-size
        ' bounds for DefaultScreen.
        If Not TopMost Then Tag = Bounds
        TopMost = True
        Size = miniview.FormSize
        Location = miniview.FormLocation
        BackColor = miniview.FormBackColor
        Text = miniview.FormText
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox(My.Application.Info.Title & "   Version " & Application.ProductVersion & vbCrLf & My.Application.Info.Copyright, MsgBoxStyle.Information, "About Dmapper")
    End Sub

    Private Sub BetaTestLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BetaTestLogToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("http://www.mapping-updates.example")
        Catch ex As Exception
            Debug.Print("BetaTestLogToolStripMenuItem_Click:" & ex.ToString)
            ' The answer from the OkCancel buttons is not read; either button just closes the box.
            MsgBox("Error choosing web link. Confirm you are connected to the internet.", MsgBoxStyle.OkCancel)
        End Try
    End Sub

    ''' <summary>
    ''' Holds only comments; calling it does nothing.
    ''' </summary>
    Private Sub CodeNotes()
        'rowlicense items
        'Unit Default    Missing!
        'Unit WSPR   Missing!
    End Sub

    Private Sub SortEvent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles DataGridView1.ColumnHeaderMouseClick
        Application.DoEvents()
        ' The header-click arguments carry the column index. Index 2 is the Letter column, by the
        ' order SetupCells names the columns in.
        Dim clickedCol As Integer = CType(e, System.Windows.Forms.DataGridViewCellMouseEventArgs).ColumnIndex
        If clickedCol = 2 Then
            If My.Settings.CaptureAll Then
                ' Before sorting, the real letter goes back into the cell shown as ALL, so ALL is
                ' not sorted as a letter. For example, with rows A to H and H shown as ALL, H is
                ' restored, the sort runs, and the new last row is relabelled.
                For row As Integer = 0 To rowlicense - 1
                    Dim cell As DataGridViewCell = DataGridView1.Rows(row).Cells("Letter")
                    If cell.Value = "ALL" Then
                        cell.Value = cell.Tag
                    End If
                Next
                DataGridView1.Sort(DataGridView1.Columns("Letter"), System.ComponentModel.ListSortDirection.Ascending)
                ' After the ascending sort, whichever row ends up last is labelled "ALL", its own
                ' letter kept in Tag, keeping that label at the bottom.
                captureAllLabel()
            End If
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Names the grid's columns as the code reads them, adds the rowlicense rows with their letters
    ''' and row colours, and restores the values that saveActiveSettings stored.
    ''' </summary>
    Sub SetupCells()
        ' Names are set by index, so the designer's grid must already hold at least these seven
        ' columns in this order.
        Dim columnnames() As String = {"Callsign", "Last Heard", "Letter", "Lat/Long (Decimal Degs)", "Tracking ON", "Tactical Name", "Use Call"}
        ' One colour a row, in the order of makestrings' colour numbers 1 to 8.
        Dim rowcolors() As Color = {Color.Blue, Color.Red, Color.Green, Color.Purple, Color.Black, Color.MediumBlue, Color.Chocolate, Color.Fuchsia}
        For col As Integer = 0 To columnnames.Length - 1
            DataGridView1.Columns(col).Name = columnnames(col)
        Next
        ' The row count follows the colour table: eight rows.
        rowlicense = rowcolors.Length
        ' With no new-row placeholder, Rows.Count equals rowlicense, so saveActiveSettings and
        ' restoreActiveSettings see only real rows.
        DataGridView1.AllowUserToAddRows = False
        For row As Integer = 0 To rowlicense - 1
            DataGridView1.Rows.Add()
            ' Row 0 gets A and row 7 gets H.
            DataGridView1.Rows(row).Cells("Letter").Value = Chr(Asc("A") + row)
            DataGridView1.Rows(row).Cells("Callsign").Style.BackColor = rowcolors(row)
            DataGridView1.Rows(row).Cells("Callsign").Style.ForeColor = Color.White
            ' The row's height takes in its divider, so the text still shows above the divider.
            DataGridView1.Rows(row).Height = DataGridView1.RowTemplate.Height + DataGridView1.RowTemplate.DividerHeight
        Next
        ' Restoring runs after the rows exist, since restoreActiveSettings stops at Rows.Count.
        restoreActiveSettings("Callsign", "ActiveCallsigns")
        restoreActiveSettings("Tracking ON", "ActiveTrackingON")
        restoreActiveSettings("Tactical Name", "ActiveTactical")
        restoreActiveSettings("Use Call", "ActiveUseCall")
        ' Runs after the letters are set, so with Capture All on, the last row's H moves into Tag
        ' and the cell reads ALL.
        captureAllLabel()
    End Sub

    ''' <summary>
    ''' Stores the column's values of all rows, in row order and ending in commas, in the setting.
    ''' </summary>
    Sub saveActiveSettings(ByVal columnName As String, ByVal settingName As String)
        Dim values As String = ""
        For Each row As DataGridViewRow In DataGridView1.Rows
            ' A blank cell adds only a comma. With eight rows and only X1 in the first, the result
            ' is "X1,,,,,,,,".
            values &= row.Cells(columnName).Value & ","
        Next
        My.Settings(settingName) = values
    End Sub

    Sub restoreActiveSettings(ByVal columnName As String, ByVal settingName As String)
        ' The trailing comma gives one more part than there are rows, and Math.Min drops it. An
        ' empty setting restores nothing.
        Dim values() As String = Split(My.Settings(settingName), ",")
        For row As Integer = 0 To Math.Min(values.Length, DataGridView1.Rows.Count) - 1
            ' An empty part leaves the cell's current value as it is, so a blank saved cell never
            ' clears a cell.
            If values(row) <> "" Then DataGridView1.Rows(row).Cells(columnName).Value = values(row)
        Next
    End Sub

    ''' <summary>
    ''' With Capture All on, the last row's Letter reads "ALL" and its real letter waits in the
    ''' cell's Tag; off, the letter comes back.
    ''' </summary>
    Sub captureAllLabel()
        ' Needs SetupCells to have run; with rowlicense still 0 the row index is -1 and the lookup
        ' throws.
        With DataGridView1.Rows(rowlicense - 1).Cells("Letter")
            ' The check for ALL keeps a second call from overwriting the saved letter in Tag with
            ' ALL itself.
            If My.Settings.CaptureAll And .Value <> "ALL" Then
                .Tag = .Value
                .Value = "ALL"
            ElseIf My.Settings.CaptureAll = False And .Value = "ALL" Then
                .Value = .Tag
            End If
        End With
    End Sub

    ''' <summary>
    ''' Every 15 seconds, a row not heard for longer than the overdue minutes gets a yellow Last
    ''' Heard cell.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' rowlicense counts the rows SetupCells made; a form that never loaded has none.
        For row As Integer = 0 To rowlicense - 1
            With DataGridView1.Rows(row).Cells("Last Heard")
                ' A blank cell is skipped, and AndAlso keeps CDate from being tried on it. For
                ' example, with 30 overdue minutes and a row last heard 45 minutes ago, 45 > 30,
                ' so the cell turns yellow. Nothing here turns it back.
                If .Value <> "" AndAlso (Now - CDate(.Value)).TotalMinutes > NumericUpDownOverdueMins.Value Then .Style.BackColor = Color.Yellow
            End With
        Next
        ' Mono does not repaint the grid for a style change alone.
        DataGridView1.Invalidate()
    End Sub

    ''' <summary>
    ''' Walks each wpt element of the GPX file in the data folder and prints its longitude,
    ''' latitude, name and child elements to the debug output. It returns reportinfo unchanged, and
    ''' a missing file throws from ReadAllText to the caller.
    ''' </summary>
    Public Function ReadXML(ByVal reportinfo As String) As String
        Dim xmlmemory = My.Computer.FileSystem.ReadAllText(datafilepath + "\garminbc.gpx")
        Using reader As XmlReader = XmlReader.Create(New StringReader(xmlmemory))
            ' With no wpt in the file the reader ends at EOF and the loop does not run.
            reader.ReadToFollowing("wpt")
            Do Until reader.EOF
                reader.MoveToAttribute("lon")
                Debug.Print("Longitude: " & reader.Value)
                reader.MoveToAttribute("lat")
                Debug.Print("Latitude: " & reader.Value)
                reader.MoveToElement()  'Moves the reader back to the node that owns the current attribute 
                reader.ReadToDescendant("name")
                ' Reading the content also moves the reader past the name end tag, onto the next
                ' child that the loop below looks at.
                Debug.Print("Wpt Name: " & reader.ReadElementContentAsString)
                ' Each case that reads content moves the reader on. Reaching the wpt end tag,
                ' whose Name is also "wpt", ends the children.
                While (reader.ReadState <> ReadState.Error)
                    reader.MoveToElement()
                    Debug.Print(reader.Name)
                    Select Case reader.Name
                        Case "desc"
                            Debug.Print("Description: " & reader.ReadElementContentAsString)
                        Case "sym"
                            Debug.Print("Symbol: " & reader.ReadElementContentAsString)
                        Case "wpt"
                            Debug.Print("All specified child elements read.")
                            Exit While
                        Case Else
                            Debug.Print("Unspecified: " & reader.ReadElementContentAsString)
                    End Select
                End While
                ' From the end tag, this moves to the next wpt. When there is none, the reader
                ' stops on the closing gpx tag, which ends the walk.
                reader.ReadToNextSibling("wpt")
                Debug.Print(reader.Name)
                If reader.Name = "gpx" Then Exit Do
            Loop
        End Using
        Return reportinfo
    End Function
End Class

''' <summary>
''' Each property stores its value under a key that matches the property's name. The default strings
''' are turned into the property's type, as "225, 200" into a Size. FormText has no default.
''' </summary>
Friend NotInheritable Class FormSettings
    Inherits Global.System.Configuration.ApplicationSettingsBase

    <Global.System.Configuration.UserScopedSettingAttribute()> _
    Public Property FormText() As String
        Get
            Return CType(Me("FormText"), String)
        End Get
        Set(ByVal value As String)
            Me("FormText") = value
        End Set
    End Property
    <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0, 0")> _
    Public Property FormLocation() As Point
        Get
            Return CType(Me("FormLocation"), Point)
        End Get
        Set(ByVal value As Point)
            Me("FormLocation") = value
        End Set
    End Property
    <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("225, 200")> _
    Public Property FormSize() As Size
        Get
            Return CType(Me("FormSize"), Size)
        End Get
        Set(ByVal value As Size)
            Me("FormSize") = value
        End Set
    End Property
    <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("LightGray")> _
    Public Property FormBackColor() As Color
        Get
            Return CType(Me("FormBackColor"), Color)
        End Get
        Set(ByVal value As Color)
            Me("FormBackColor") = value
        End Set
    End Property
End Class
