' Posts a received callsign report into a row of Dmapper3Form1's DataGridView1; the report array
' holds the callsign followed by two location values. callsignsreceived runs searchCellContents,
' which sets the module fields posted, trackit, postedLetter and rowcolor, and then hands three of
' those fields back through ByRef arguments. searchCellContents first looks for a row that already
' holds the callsign, and in that case detectMovement colors Last Heard by whether the location
' changed. Failing that, it takes an empty row, and with CaptureAll on it falls back to
' postToDefaultCell, which overwrites the row whose Letter is ALL. Afterwards the grid is
' re-sorted if it is sorted by Last Heard.
Option Explicit On
Imports System.Xml.Linq
Imports VB = Microsoft.VisualBasic

Module CallsignDisplayRows
    Private call1 As New Dmapper3Form1

    Private cll As New TextBox 'used in selection of use 'textbox' properties
#Region "Callsign Data To Rows"
    ''' <summary>
    ''' These hold the results of the latest search; posted is reset at the start of each search,
    ''' while trackit is only ever set True in this module.
    ''' </summary>
    Public posted As Boolean
    Public trackit As Boolean
    ''' <summary>
    ''' Letter column value of the row the report was written into.
    ''' </summary>
    Public postedLetter As String

    Public rowcolor As Color

    Public Sub callsignsreceived(ByVal stringarray As System.Array, ByRef posted As Boolean, ByRef trackit As Boolean, ByRef rowcolor As Color)
        searchCellContents(stringarray)
        ' The parameters shadow the module fields of the same names, so the module name is needed
        ' to read the fields. DoEvents then lets the form repaint the changed grid.
        posted = CallsignDisplayRows.posted : trackit = CallsignDisplayRows.trackit : rowcolor = CallsignDisplayRows.rowcolor
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Sub searchCellContents(ByVal stringarray As System.Array) 'postCallsignRowCalsign
        Try

            ' At least three elements are needed, or indexing throws into the outer Catch.
            ' Elements 1 and 2 are joined with a slash, so 45.1 and -93.2 become 45.1/-93.2.
            Dim ComCall As String = stringarray(0) : Dim RowCount As Integer = 0 : posted = False
            With Dmapper3Form1.DataGridView1
                While RowCount <= .Rows.Count - 1

                    ' First pass: match an existing row by its column 0 text.
                    If .Rows(RowCount).Cells(0).Value = ComCall Then
                        .Rows(RowCount).Cells(0).Value = stringarray(0)

                        ' This runs before the time and location cells below are rewritten, so it
                        ' compares against the previous report.
                        detectMovement(stringarray, RowCount)
                        .Rows(RowCount).Cells(1).Value = String.Format(Now)
                        .Rows(RowCount).Cells(3).Value = stringarray(1) & "/" & stringarray(2)
                        .Rows(RowCount).Cells("Letter").ToolTipText = Dmapper3Form1.TextBox_ComString.Text
                        postedLetter = CStr(.Rows(RowCount).Cells("Letter").Value)
                        posted = True
                        Exit While
                    Else
                        posted = False
                    End If
                    RowCount += 1
                End While
                If posted = False Then
                    RowCount = 0  'start with the first row
                    ' Second pass: fill the first empty column 0 cell that is not being edited.
                    While RowCount <= .Rows.Count - 1
                        Debug.Print(CStr(.Rows(RowCount).Cells(0).FormattedValue))
                        If .Rows(RowCount).Cells(0).Value = Nothing And Not .Rows(RowCount).Cells(0).IsInEditMode Then
                            ' An empty ALL row is skipped unless it is the last row, which keeps
                            ' it free as the catch-all. For example, with rows A, ALL and an empty
                            ' row, index 2 is filled.
                            If .Rows(RowCount).Cells("Letter").Value = "ALL" And RowCount < .Rows.Count - 1 Then
                                'do nothing
                            Else
                                .Rows(RowCount).Cells(0).Value = stringarray(0)

                                .Rows(RowCount).Cells(1).Value = String.Format(Now)
                                .Rows(RowCount).Cells(3).Value = stringarray(1) & "/" & stringarray(2)
                                .Rows(RowCount).Cells("Letter").ToolTipText = Dmapper3Form1.TextBox_ComString.Text
                                .Rows(RowCount).Cells("Last Heard").Style.BackColor = Color.Gray
                                postedLetter = CStr(.Rows(RowCount).Cells("Letter").Value)
                                posted = True
                                Exit While

                            End If
                        ElseIf RowCount = .Rows.Count - 1 Then
                            ' This is reached only when the last row is occupied. Without
                            ' CaptureAll the sub returns with posted False, and trackit and
                            ' rowcolor keep their earlier values.
                            If My.Settings.CaptureAll = False Then Exit Sub

                            ' RowCount comes back as the "ALL" row, or past the last row when there is none.
                            postToDefaultCell(stringarray, RowCount)
                            If RowCount > .Rows.Count - 1 Then Exit Sub
                            postedLetter = CStr(.Rows(RowCount).Cells("Letter").Value)

                            posted = True
                            Exit While
                        End If
                        RowCount += 1
                    End While
                End If
#Region "indicates if the box is tracked or not"

                ' RowCount now indexes the posted row. With an empty grid no row is chosen, and
                ' indexing here throws into the outer Catch.
                If .Rows(RowCount).Cells("Tracking ON").Value = "X" Then
                    trackit = True
                End If
#End Region

                ' The row index and tactical name are stored in Tag properties before the re-sort
                ' below can move the row.
                Dmapper3Form1.TextBoxCallsign.Tag = RowCount

                FormConfiguration.CheckboxMapTacticalNames.Tag = .Rows(RowCount).Cells("Tactical Name").Value

                rowcolor = .Rows(RowCount).Cells("Callsign").Style.BackColor


                Try

                    ' This re-applies a Last Heard sort in its current direction so the freshly
                    ' stamped row moves into place. When the grid is unsorted, SortedColumn is
                    ' Nothing, and reading Name throws into the inner Catch, which leaves the
                    ' order unchanged.
                    If Dmapper3Form1.DataGridView1.SortedColumn.Name = Nothing Then
                        'do nothing
                    ElseIf Dmapper3Form1.DataGridView1.SortedColumn.Name = "Last Heard" Then

                        If Dmapper3Form1.DataGridView1.SortOrder.ToString = "Ascending" Then
                            Dmapper3Form1.DataGridView1.Sort(Dmapper3Form1.DataGridView1.SortedColumn, System.ComponentModel.ListSortDirection.Ascending)
                        Else
                            Dmapper3Form1.DataGridView1.Sort(Dmapper3Form1.DataGridView1.SortedColumn, System.ComponentModel.ListSortDirection.Descending)
                        End If
                    Else
                    End If
                Catch ex As Exception
                    Debug.Print("ERROR:CallsignDisplayRows/searchCellContents 'Sort it if last heard Column sort selected'" & ex.Message)
                End Try
            End With
        Catch ex As Exception
            Debug.Print("searchCellContents:" & ex.Message)

        End Try
    End Sub    'postCallsignRowCalsign
    ''' <summary>
    ''' Writes the report into the first row whose Letter is ALL and leaves RowCount at that row's
    ''' index, or at Rows.Count when there is no such row, which the caller checks. With UseTactical
    ''' on, the callsign also becomes the tactical name.
    ''' </summary>
    Sub postToDefaultCell(ByVal stringarray As System.Array, ByRef RowCount As Integer)
        'will post data in the first row with the "ALL" entry in column "Letter"
        RowCount = 0
        While RowCount <= Dmapper3Form1.DataGridView1.Rows.Count - 1
            If Dmapper3Form1.DataGridView1.Rows(RowCount).Cells("Letter").Value = "ALL" Then
                With Dmapper3Form1.DataGridView1.Rows(RowCount)
                    .Cells(0).Value = stringarray(0)
                    .Cells(1).Value = String.Format(Now)
                    .Cells(3).Value = stringarray(1) & "/" & stringarray(2)
                    .Cells("Letter").ToolTipText = Dmapper3Form1.TextBox_ComString.Text
                    .Cells("Last Heard").Style.BackColor = Color.Gray

                    If My.Settings.UseTactical = True Then
                        .Cells("Tactical Name").Value = stringarray(0)
                    End If

                    Exit While

                End With
            End If
            RowCount += 1
        End While
    End Sub
    Sub detectMovement(ByVal stringarray As System.Array, ByVal rowCount As Integer) 'compares to the currently posted location
        With Dmapper3Form1.DataGridView1.Rows(rowCount)

            ' With no earlier location there is nothing to compare, so the colors stay as they
            ' are.
            If .Cells("Lat/Long (Decimal Degs)").Value = Nothing Then Exit Sub

            ' The stored time text is parsed back into a Date. An empty Last Heard cell throws
            ' here, and the exception ends the whole post in searchCellContents' outer Catch.
            Dim LastHeardTime As Date = CDate(.Cells("Last Heard").Value.ToString)

            Dim dtDifference As TimeSpan = Now - LastHeardTime

            If dtDifference.TotalSeconds < 10 Then Exit Sub  'avoid conflicting data streams bouncing the locations back and forth

            Dim posted As Object = .Cells("Lat/Long (Decimal Degs)").Value
            Dim tobePosted As Object = stringarray(1) & "/" & stringarray(2)

            ' Identical text, such as 45.1/-93.2 received twice, colors Last Heard red; different
            ' text colors it green.
            If posted = tobePosted Then
                .Cells("Last Heard").Style.BackColor = Color.Red
                .Cells("Last Heard").Style.ForeColor = Color.White
            ElseIf posted <> tobePosted Then
                .Cells("Last Heard").Style.BackColor = Color.Green
                .Cells("Last Heard").Style.ForeColor = Color.White
            Else
                .Cells("Last Heard").Style.BackColor = Color.Gray
                .Cells("Last Heard").Style.ForeColor = Color.White
            End If
        End With
    End Sub
#End Region

End Module
