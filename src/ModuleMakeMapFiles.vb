Module ModuleMakeMapFiles
    ''' <summary>
    ''' Holds the last mxf line written, shared across calls for the whole run; "none" lets the
    ''' first post through.
    ''' </summary>
    Public lastlinemxf As String = "none"
    ''' <summary>
    ''' Builds one line per map file from a position, track name and row colour, then passes them to
    ''' savefiles. Times come from Now, so all the lines from one call share the same minute.
    ''' </summary>
    Public Sub makestrings(latitude, longitude, ByRef trackname, datafilepath, SendToMap, rowcolor) 'Builds the map file lines then calls the save routine with them
        Dim txfstring
        Dim rxfstring
        Dim mxfstring
        Dim NGTOPOstring
        Dim NGTOPOstringText
        Dim NGTOPOCALLSIGNstringText
        Dim GarminBaseCampstring
        Dim GarminBaseCampstringText
        Dim datelinetxf As String = Format(Now(), "d") & " " & Format(Now(), "HH:mm")
        Dim linecolordec, linecolorhex, rowcolordec, rowcolorhex, pinnumberhex, pinnumberdec, rotateangle As String

        Dim rowname As String
        Dim datelinerxf As String = Format(Now(), "d") & " " & Format(Now(), "HHmm")
        Dim timecaption As String = Format(Now(), "HH:mm")
        Dim timecaptionrxf As String = Format(Now(), "HHmm")
        Dim rowcalltime As String = Format(Now(), "s")

        linecolordec = "40"
        linecolorhex = "ff"
        rowname = CallsignDisplayRows.postedLetter
        pinnumberhex = "16711680"
        pinnumberdec = "2"
        rowcolorhex = "12"
        rowcolordec = "1"
        rotateangle = "-200"
        Dim tacticalname As String = "Team1name"

        Dim garminicon As String = "Flag, Red"

        ' Color equality also compares the known-colour identity, so a colour built from the same
        ' ARGB values falls to Case Else and keeps the default "ff" line colour.
        Select Case rowcolor
            Case Color.Blue
                ' Colour text is in blue-green-red order, and pinnumberhex is the same value in
                ' decimal, e.g. green "8000" hex = 32768.
                linecolorhex = "ff0000"
                pinnumberhex = "16711680"
                pinnumberdec = "2"
                rowcolorhex = "12"

            Case Color.Red
                linecolorhex = "ff"
                pinnumberhex = "255"
                pinnumberdec = "1"
                rowcolorhex = "12"
                rowcolordec = "2"
                rotateangle = "-400"

            Case Color.Green
                linecolorhex = "8000"
                pinnumberhex = "32768"
                pinnumberdec = "3"
                rowcolorhex = "12"
                rowcolordec = "3"
                rotateangle = "200"

            Case Color.Purple
                linecolorhex = "800080"
                pinnumberhex = "8388736"
                pinnumberdec = "4"
                rowcolorhex = "12"
                rowcolordec = "4"
                rotateangle = "400"

            Case Color.Black
                linecolorhex = "0"
                pinnumberhex = "65535"
                pinnumberdec = "0"
                rowcolorhex = "16"
                rowcolordec = "5"
                rotateangle = "-600"

            Case Color.MediumBlue
                linecolorhex = "800000"
                pinnumberhex = "65535"
                pinnumberdec = "0"
                rowcolorhex = "46"
                rowcolordec = "6"
                rotateangle = "-800"

            Case Color.Chocolate
                linecolorhex = "80"
                pinnumberhex = "65535"
                pinnumberdec = "0"
                rowcolorhex = "47"
                rowcolordec = "7"
                rotateangle = "600"

            Case Color.Fuchsia
                linecolorhex = "ff00ff"
                pinnumberhex = "65535"
                pinnumberdec = "0"
                rowcolorhex = "14"
                rowcolordec = "8"
                rotateangle = "800"

            Case Else
                pinnumberhex = "0"
                pinnumberdec = "0"
                rowcolorhex = "12"
                rowcolordec = "0"
                rotateangle = "0"
        End Select

        txfstring = latitude + ", " + longitude + ", " + ChrW(34) + trackname + ChrW(34) + ", " + _
                linecolorhex
        rxfstring = latitude + ", " + longitude + ", " + ChrW(34) + rowname + ":" + timecaption + ChrW(34) + ", " + ChrW(34) + datelinetxf + ChrW(34) + ", " + ChrW(34) + ChrW(34) + ", " + _
                    ChrW(34) + "RT:" + trackname + ChrW(34) + ", " + "800000" + ", " + linecolorhex + ", " + linecolordec

        mxfstring = latitude + ", " + longitude + ", " + ChrW(34) + trackname + ChrW(34) + ", " + _
                    ChrW(34) + datelinetxf + ChrW(34) + ", " + ChrW(34) + "RT:" + trackname + ChrW(34) + ", " + linecolorhex + ", " + linecolordec

        If My.Settings.UseTactical Then
            tacticalname = CStr(FormConfiguration.CheckboxMapTacticalNames.Tag)
            ' The message does not stop the call; the lines are still built with an empty name.
            If tacticalname = "" Then MsgBox("Error in makestrings")
            txfstring = latitude + ", " + longitude + ", " + ChrW(34) + tacticalname + ChrW(34) + ", " + _
                linecolorhex
            rxfstring = latitude + ", " + longitude + ", " + ChrW(34) + rowname + ":" + timecaption + ChrW(34) + ", " + ChrW(34) + datelinetxf + ChrW(34) + ", " + ChrW(34) + ChrW(34) + ", " + _
                        ChrW(34) + "RT:" + tacticalname + ChrW(34) + ", " + "800000" + ", " + linecolorhex + ", " + linecolordec

            mxfstring = latitude + ", " + longitude + ", " + ChrW(34) + tacticalname + ChrW(34) + ", " + _
                        ChrW(34) + datelinetxf + ChrW(34) + ", " + ChrW(34) + "RT:" + tacticalname + ChrW(34) + ", " + linecolorhex + ", " + linecolordec
        End If

        GarminBaseCampstring = "-1, " + timecaption + ", " + latitude + ", " + longitude + ", " + " " + ", " + My.Settings.OziOptions + ", " + "1" + ", " + "0" + ", " + "0" + ", " + pinnumberhex + ", " + trackname + " @ " + datelinetxf
        NGTOPOstring = latitude + ", " + longitude + ",0,   -777," + ", ," + timecaption

        Dim NGTOPOname As String = CStr(trackname)
        If My.Settings.UseTactical Then NGTOPOname = CStr(FormConfiguration.CheckboxMapTacticalNames.Tag)
        NGTOPOstringText = latitude + ", " + longitude + ", " + rowname + "-" + timecaptionrxf + ", " + datelinerxf + ", " + NGTOPOname
        ' Same fields as the line above with the name and the row-time swapped, so the name is the
        ' third field here.
        NGTOPOCALLSIGNstringText = latitude + ", " + longitude + ", " + NGTOPOname + ", " + datelinerxf + ", " + rowname + "-" + timecaptionrxf

        Dim NGTOPOtrackname = trackname
        If My.Settings.UseTactical Then
            NGTOPOtrackname = FormConfiguration.CheckboxMapTacticalNames.Tag
            ' With tactical names the waypoint shows the tactical name, so the real track name is
            ' kept in the description.
            rowcalltime += ":" + trackname
        End If
        GarminBaseCampstringText = "<wpt lat=" + Chr(34) + latitude + Chr(34) + " lon=" + Chr(34) + longitude + Chr(34) + ">" + "<name>" + NGTOPOtrackname + ":</name>" + "<desc>" + rowname + "-" + rowcalltime + "</desc>" + "<sym>" + garminicon + "</sym>" + "</wpt>"
        Debug.Print("GARMIN: " + GarminBaseCampstringText) 'for debug it's a lot easier to read in single mode

        Call savefiles(datafilepath, txfstring, mxfstring, rxfstring, NGTOPOstringText, NGTOPOCALLSIGNstringText, SendToMap, GarminBaseCampstringText, GarminBaseCampstring)
        ' The tactical name must be set on this Tag before each call with UseTactical on, because
        ' it is cleared after every call.
        FormConfiguration.CheckboxMapTacticalNames.Tag = "" 'Makes sure the tacticalnames are set off before next use
    End Sub

    ''' <summary>
    ''' Sets, for the map program that SendToMap names, the program to bring up (Config's process
    ''' name override wins), the keystroke file beside the exe that makes it import its data, and
    ''' that data file as savefiles writes it.
    ''' </summary>
    Public Sub SetMapProgramImportSettings(ByRef mapprogram, ByVal SendToMap, ByRef KeystrokeFile, ByRef datafile)
        Select Case SendToMap
            Case "SendToTNstd", "SendToTNpro"
                mapprogram = "Terrain Navigator"
                datafile = "dmapper.mxf"
            Case "SendToNGTopo"
                mapprogram = "TOPO!"
                datafile = "dmapperNGTOPOnow.txt"
            Case "SendToGarminBaseCamp"
                mapprogram = "BaseCamp"
                datafile = "garminbc.gpx"
            Case "SendToOzi"
                mapprogram = "OziExplorer"
                datafile = "dmapperOziBackup.wpt"
        End Select
        KeystrokeFile = My.Application.Info.DirectoryPath & "\" & SendToMap & "Keys.txt"
        If My.Settings.MapPgmNameOverride <> "" Then mapprogram = My.Settings.MapPgmNameOverride
    End Sub

    ''' <summary>
    ''' Appends or rewrites the map files for the program chosen by SendToMap. Any exception is
    ''' caught, reported with step1 to show how far it got, and all open file numbers are closed.
    ''' </summary>
    Public Sub savefiles(datafilepath, txfstring, mxfstring, rxfstring, NGTOPOstringText, NGTOPOCALLSIGNstringText, SendToMap, GarminBaseCampstringText, OziWaypointString)
        Dim tempfile_mystreamwriter As System.IO.StreamWriter

        Dim mystreamreader As System.IO.StreamReader
        Dim clearlogline As String
        Dim datafolderMSG As MsgBoxResult
        Dim step1 As String = "Top of sub"
        Try

            step1 = "Top of TRY"
            If Not My.Computer.FileSystem.DirectoryExists(datafilepath) Then
                Debug.Print("Can't file the directory " & datafilepath)
                ' Only Yes creates the folder; No or Cancel ends the save with nothing written.
                datafolderMSG = MsgBox("Data directory " & datafilepath & " does not exist. Would you like Dmapper to create it?", vbYesNoCancel, "Data folder not found")
                If datafolderMSG = MsgBoxResult.Yes Then
                    My.Computer.FileSystem.CreateDirectory(datafilepath)
                Else
                    MsgBox("Data file creation and posting skipped until data file folder or path configured.", vbCritical)
                    datafilepath = ""
                    Exit Sub
                End If
            End If

            step1 = "Top of Select Case"
            Select Case SendToMap
                Case "SendToTNstd", "SendToTNpro"
                    If (datafilepath = "") Then
                        Exit Sub
                    End If
                    step1 = "FileOpen100s"
                    FileOpen(101, datafilepath + "\dmapper.txf", OpenMode.Append, OpenAccess.Write)
                    FileOpen(102, datafilepath + "\dmapper.rxf", OpenMode.Append, OpenAccess.Write)
                    FileOpen(103, datafilepath + "\dmapper.mxf", OpenMode.Append, OpenAccess.Write)
                    FileOpen(104, datafilepath + "\dmapperhistory.mxf", OpenMode.Append, OpenAccess.Write)
                    FileOpen(105, datafilepath + "\dmapperhistory.rxf", OpenMode.Append, OpenAccess.Write)
                    step1 = "FilesOpened100s)"
                    ' Skips all five writes when this mxf line equals the previous one; the line
                    ' carries the time only to the minute, so a repeat post of the same name and
                    ' position within that minute adds nothing.
                    If Not lastlinemxf = mxfstring Then
                        PrintLine(101, txfstring)
                        PrintLine(102, rxfstring)
                        PrintLine(103, mxfstring)
                        PrintLine(104, mxfstring)
                        PrintLine(105, rxfstring)
                        lastlinemxf = mxfstring
                    End If
                    FileClose(101, 102, 103, 104, 105)
                    step1 = "FileClose100s"
                Case "SendToNGTopo"
                    If (datafilepath = "") Then
                        Exit Sub
                    End If
                    Dim tempfileline As String
                    Dim myNGTOPOfilename_search As String = datafilepath + "\dmapperNGTOPO.txt"
                    Dim myNGTOPOfilename As String
                    Dim mystreamreadertempfile As System.IO.StreamReader
                    Dim mystreamwritertempfile As System.IO.StreamWriter
                    ' The history file gets a line only once per row and time;
                    ' dmapperNGTOPOnow.txt below is appended either way.
                    If My.Computer.FileSystem.FileExists(myNGTOPOfilename_search) Then
                        mystreamreadertempfile = New System.IO.StreamReader(myNGTOPOfilename_search)
                        Try
                            tempfileline = ""
                            Do While mystreamreadertempfile.EndOfStream = False
                                tempfileline = mystreamreadertempfile.ReadLine()
                                Dim words As String() = tempfileline.ToString().Split(","c)
                                ' InStr returns 0 when not found, so any nonzero position skips
                                ' the append. words(2) is the third field, rowname-HHmm with its
                                ' leading space, e.g. " A-1432". An empty third field matches
                                ' every line, and a line with fewer than three fields throws,
                                ' which ends the whole save in the Catch below.
                                If InStr(1, NGTOPOstringText, words(2)) Then
                                    GoTo SkipNGTOPOappend
                                End If
                            Loop
                        Finally
                            If Not (mystreamreadertempfile Is Nothing) Then mystreamreadertempfile.Dispose()
                        End Try
                    End If
                    myNGTOPOfilename = datafilepath + "\dmapperNGTOPO.txt"
                    mystreamwritertempfile = System.IO.File.AppendText(myNGTOPOfilename)
                    Try
                        mystreamwritertempfile.WriteLine(NGTOPOstringText)
                    Finally
                        If Not (mystreamwritertempfile Is Nothing) Then
                            mystreamwritertempfile.Dispose()
                        End If
                    End Try
SkipNGTOPOappend:
                    step1 = "FileOpen200s"
                    FileOpen(201, datafilepath + "\dmapperNGTOPOnow.txt", OpenMode.Append, OpenAccess.Write)
                    PrintLine(201, NGTOPOstringText)
                    FileClose(201)
                    step1 = "FileClose200s"

                    If My.Computer.FileSystem.FileExists(datafilepath + "\dmapperNGTOPOnowCall.tmp") Then
                        My.Computer.FileSystem.DeleteFile(datafilepath + "\dmapperNGTOPOnowCall.tmp")
                    End If

                    ' Copy contents of NGTOPOCALLSIGNstringText (only one line) to a temp file created new each time we plot
                    myNGTOPOfilename = datafilepath + "\dmapperNGTOPOnowCall.tmp"
                    ' The new line is written first, so the current position of this callsign
                    ' heads the file.
                    tempfile_mystreamwriter = New System.IO.StreamWriter(myNGTOPOfilename)
                    Try
                        tempfile_mystreamwriter.WriteLine(NGTOPOCALLSIGNstringText)
                        ' Now append contents of the callsign.txt passing over any lines with same callsign
                        If My.Computer.FileSystem.FileExists(datafilepath + "\dmapperNGTOPOnowCall.txt") Then
                            myNGTOPOfilename_search = datafilepath + "\dmapperNGTOPOnowCall.txt"
                            mystreamreader = New System.IO.StreamReader(myNGTOPOfilename_search)
                            Try
                                Do While mystreamreader.EndOfStream = False
                                    clearlogline = mystreamreader.ReadLine()
                                    ' Drops every older line that contains the callsign textbox
                                    ' text anywhere, so the file keeps one current line per
                                    ' callsign. An empty textbox matches every line and leaves
                                    ' only the new one.
                                    If InStr(1, clearlogline, Dmapper3Form1.TextBoxCallsign.Text) Then
                                        'Do not copy this line again
                                    Else
                                        tempfile_mystreamwriter.WriteLine(clearlogline)
                                    End If
                                Loop
                            Finally
                                If Not (mystreamreader Is Nothing) Then
                                    mystreamreader.Dispose()
                                End If
                            End Try
                        End If
                    Finally
                        If Not (tempfile_mystreamwriter Is Nothing) Then
                            tempfile_mystreamwriter.Dispose()
                        End If
                    End Try
                    'Finally copy this to the dmapperNGTOPOnowCall.txt file 
                    If My.Computer.FileSystem.FileExists(datafilepath + "\dmapperNGTOPOnowCall.tmp") Then
                        ' Overwrites the callsign file only after the temp file is fully written
                        ' and closed.
                        My.Computer.FileSystem.CopyFile(datafilepath + "\dmapperNGTOPOnowCall.tmp", datafilepath + "\dmapperNGTOPOnowCall.txt", True)
                    End If

                Case "SendToGarminBaseCamp"

                    Dim GarminFilePath As String = My.Application.Info.DirectoryPath 'the exe file path - put GarminHeader.txt there
                    ' Read before the path check; a missing header file throws and nothing is
                    ' written. The header must leave the gpx element open, because the closing tag
                    ' is added here.
                    Dim filecontentsGarminHeader As String = My.Computer.FileSystem.ReadAllText(GarminFilePath + "\GarminHeader.txt")
                    Dim filecontentsGarminNOW As String
                    Dim filecontentsGarminEnd As String = "</gpx>"

                    If (datafilepath = "") Then
                        Exit Sub
                    End If

                    filecontentsGarminNOW = "" 'initialize the var
                    If My.Computer.FileSystem.FileExists(datafilepath & "\" & "garminbcWaypoints.txt") Then
                        filecontentsGarminNOW = My.Computer.FileSystem.ReadAllText(datafilepath & "\" & "garminbcWaypoints.txt")
                    End If
                    step1 = "FileWriteGarmin"
                    ' The gpx file is rebuilt whole each time from the stored waypoints read
                    ' above, so it is written before the new waypoint is appended to the store;
                    ' reversing them would list the new point twice.
                    My.Computer.FileSystem.WriteAllText(datafilepath + "\garminbc.gpx", filecontentsGarminHeader + filecontentsGarminNOW + GarminBaseCampstringText + vbCrLf + filecontentsGarminEnd, False)
                    My.Computer.FileSystem.WriteAllText(datafilepath + "\garminbcWaypoints.txt", GarminBaseCampstringText + vbCrLf, True)
                    step1 = "FileWrittenGarmin"
                Case "SendToOzi"
                    ' The live waypoint goes to OziExplorer from PostComDataString; this keeps a
                    ' waypoint file of them that OziExplorer can load again.
                    If Not My.Computer.FileSystem.FileExists(datafilepath + "\dmapperOziBackup.wpt") Then
                        My.Computer.FileSystem.WriteAllText(datafilepath + "\dmapperOziBackup.wpt", "OziExplorer Waypoint File Version 1.1" + vbCrLf + "WGS 84" + vbCrLf + "Reserved 2" + vbCrLf + "Reserved 3" + vbCrLf, False)
                    End If
                    My.Computer.FileSystem.WriteAllText(datafilepath + "\dmapperOziBackup.wpt", OziWaypointString + vbCrLf, True)
            End Select
        Catch ex As Exception
            Debug.Print("Error in sub savefiles " + ex.Message + step1)
            ' Closes every file number opened with FileOpen, so a failure between open and close
            ' leaves no handle on 101-105 or 201.
            FileClose()
        End Try
    End Sub

End Module
