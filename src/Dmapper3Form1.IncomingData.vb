' Carries incoming position reports from a serial port, a telnet socket, typed input and map
' clicks into one decoder, and handles the form's port, telnet, exit and map-posting actions. The
' serial DataReceived handler and the telnet reader thread do no decoding; they fill comdatafifo,
' telnetfifo and kissnumbers, and TimerWatchKissTelnet drains those queues on the UI thread. Each
' text line reaches PostComDataString through the shared comstring field, and KISS bytes are first
' rebuilt into such a line by PostComDataStringKISS. The MapPostingNow and ProcessingString
' settings serve as flags that make both receivers leave new data unread while a map post or a
' decode is running.
Imports System.IO.Ports
Imports System.Runtime.InteropServices

Partial Public Class Dmapper3Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ages the build by the executable file's timestamp and counts down from 1095 days; for
    ''' example, a file written 1000 days ago shows 95 days left. Past the limit, a registered copy
    ''' only gets a changed label, while an unregistered one asks for a name and number, saves them
    ''' as typed and ends the process, so they are validated at the next start.
    ''' </summary>
    Public Sub CheckBetaExpiration()
        Dim version As DateTime = FileDateTime(My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe")
        Debug.Print("compiledate:" & version)
        Dim timecompiled As TimeSpan = Now - version

        ' Format with "#0" rounds to whole days, and once the limit has passed the count shown
        ' goes negative.
        LabelRegisteredTo.Text = LabelRegisteredTo.Text & " (This beta version expires in " & Format((1095 - timecompiled.TotalDays), "#0") & " days.)"
        LabelRegisteredTo.BackColor = Color.Yellow

        If timecompiled.TotalDays > 1095 Then
            If My.Settings.RegValid = True Then
                LabelRegisteredTo.Text = "Registered to: " & My.Settings.licensekeyname & " Beta version past expected replacement date. Check product-site.example for updates."
            Else
                MsgBox("Sorry... This beta version has expired. Contact author for an update. www.product-site.example")
                Dim licensename As String = InputBox("Enter your Registration Name", "Registration", "")
                Dim licensenumber As String = InputBox("Enter your Registration Number", "Registration", "")
                My.Settings.licensekeyname = licensename
                My.Settings.licensekeynumber = licensenumber
                My.Settings.Save()
                MsgBox("Restart Dmapper to validate your Registration.")
                End
            End If
        End If
    End Sub

    Private Sub ToolStripLabelCONFIG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabelCONFIG.Click
        RunConfig()
    End Sub

    ''' <summary>
    ''' The registration tab is chosen after the timed-run tab, so it wins whenever registration is
    ''' not valid.
    ''' </summary>
    Private Sub RunConfig()
        FormConfiguration.Show()
        FormConfiguration.BringToFront()
        If FormConfiguration.RadioButtonTimedRun.Checked Then
            FormConfiguration.TabControlConfiguration.SelectedTab = FormConfiguration.TabPage6
        End If
        If My.Settings.RegValid = False Then
            FormConfiguration.TabControlConfiguration.SelectedTab = FormConfiguration.TabPage3
        End If
    End Sub

    Private Sub LinkLabelWebPage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelWebPage.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://www.product-site.example")
        Catch ex As Exception
            Debug.Print("LinkLabelWebPage_LinkClicked:" & ex.ToString)
            MsgBox("Error choosing web link. Confirm you are connected to the internet.", MsgBoxStyle.OkCancel)
        End Try
    End Sub

#Region "Exit Program Routines"
    ''' <summary>
    ''' Settings are saved first, while the grid still holds the active rows, then the port is
    ''' closed, and the map API gets its timeout set before the close call, which is made only when
    ''' sending to it is on.
    ''' </summary>
    Public Sub exitprogram()
        SaveAllSettings()
        Close_Com_Port()
        OziExplorer.oziAPIsetTimeout(1000)
        If My.Settings.SendToOzi = True Then
            OziExplorer.oziCloseApi()
        End If
    End Sub

    Public Sub SaveAllSettings()
        'save the active files
        ' As in SortEvent_Click, the "ALL" row gets its own letter back (kept in Tag) before sorting.
        For Each row As DataGridViewRow In DataGridView1.Rows
            If row.Cells("Letter").Value = "ALL" Then row.Cells("Letter").Value = row.Cells("Letter").Tag
        Next
        ' Rows are restored and sorted before captureAllLabel and the saves run, so they see each
        ' row under its own letter and in letter order.
        DataGridView1.Sort(DataGridView1.Columns("Letter"), System.ComponentModel.ListSortDirection.Ascending)
        captureAllLabel()
        saveActiveSettings("Callsign", "ActiveCallsigns")
        saveActiveSettings("Tracking ON", "ActiveTrackingON")
        saveActiveSettings("Tactical Name", "ActiveTactical")
        saveActiveSettings("Use Call", "ActiveUseCall")
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Close calls from the Exit button and the menu item, and the window's own close, all arrive
    ''' here; OK runs exitprogram and ends the process with End, while Cancel sets e.Cancel so the
    ''' form stays open.
    ''' </summary>
    Private Sub Dmapper3Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'display message box
        Dim result As MsgBoxResult = MsgBox("Are you sure you want to EXIT Dmapper?", MsgBoxStyle.OkCancel)
        If result = vbOK Then
            exitprogram()
            End
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub ButtonEXIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEXIT.Click
        Close()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub
#End Region

#Region "COM PORT ROUTINES"

    Private Sub AutoOpenPort()
        If My.Settings.autoopenport = True Then
            DetermineComPort()
            OpenComPort()
        End If
    End Sub

    ''' <summary>
    ''' The one button toggles: an open port is closed, otherwise name and speed are reloaded from
    ''' settings before opening, so changes made in the configuration take effect.
    ''' </summary>
    Private Sub ButtonOpenComPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpenComPort.Click
        If SerialPort_A.IsOpen = True Then
            Close_Com_Port()
        Else
            DetermineComPort()
            OpenComPort()
        End If
    End Sub

    ''' <summary>
    ''' Builds the port name from the stored number, so a setting of 3 gives "COM3" and 0 gives
    ''' "COM0", which OpenComPort treats as disabled. SerialPort does not allow PortName to change
    ''' while the port is open, so this belongs before OpenComPort on a closed port.
    ''' </summary>
    Public Sub DetermineComPort()
        SerialPort_A.PortName = "COM" & My.Settings.comportconfig
        SerialPort_A.BaudRate = My.Settings.baudrateconfig
    End Sub

    ''' <summary>
    ''' Any exception from Open, such as a missing or busy port, is reported as the port not being
    ''' found; a port that is already open is left as it is with no message.
    ''' </summary>
    Public Sub OpenComPort()

        Try
            If SerialPort_A.PortName = "COM0" Then
                TextBoxPGMmessage.Text = "Com port set to 0 (Disabled)"
            Else
                If SerialPort_A.IsOpen = False Then
                    SerialPort_A.Open()
                    If SerialPort_A.IsOpen = True Then
                        ButtonOpenComPort.Text = "Close Com Port " & My.Settings.comportconfig
                    End If

                    If SerialPort_A.IsOpen = True Then
                        LabelComOpen.Visible = True
                    End If

                    ' This message only reports that the port opened; nothing here confirms that
                    ' data has arrived.
                    TextBoxPGMmessage.Text = TimeOfDay & ": " & "Waiting to confirm com activity on port " & SerialPort_A.PortName & " at " & SerialPort_A.BaudRate & " baud speed"
                End If
            End If
        Catch ex As Exception
            MsgBox("COM PORT [" & SerialPort_A.PortName & "] SPECIFIED CANNOT BE FOUND!", MsgBoxStyle.Exclamation, "Port Error")
        End Try
    End Sub

    ''' <summary>
    ''' Waits until IsOpen reports false before the button text and indicator are reset, so they
    ''' match the real port state.
    ''' </summary>
    Private Sub Close_Com_Port()
        Try
            SerialPort_A.Close()
            Do While SerialPort_A.IsOpen = True
            Loop
            If SerialPort_A.IsOpen = False Then
                ButtonOpenComPort.Text = "Open Com Port"
            End If
            If SerialPort_A.IsOpen = False Then
                LabelComOpen.Visible = False
            End If
        Catch ex As Exception
            MsgBox("Problem closing Serial Port detected", MsgBoxStyle.OkCancel)
        End Try
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        DetermineComPort()
        OpenComPort()
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Close_Com_Port()
    End Sub

#End Region

#Region "TELNET ROUTINES"

    ''' <summary>
    ''' Registration is checked before each connect; TelnetStart then refuses when a session is
    ''' already shown as active or when the Tag of TelnetConnectToolStripMenuItem marks the demo
    ''' limit as reached.
    ''' </summary>
    Private Sub ConnectToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConnectToolStripMenuItem.Click
        CheckRegistration()
        TelnetStart()
    End Sub

    Private Sub DisconnectToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisconnectToolStripMenuItem.Click
        closetelnet()
    End Sub

    ''' <summary>
    ''' LabelTelnetON's visibility doubles as the session flag: it is set only after the reader
    ''' thread has started and cleared by closetelnet, so it keeps a second connection and a second
    ''' reader thread from starting.
    ''' </summary>
    Public Sub TelnetStart()
        If LabelTelnetON.Visible = True Then 'as long as true then Dmapper will still be in telnet session
            Exit Sub
        End If

        If TelnetConnectToolStripMenuItem.Tag = True Then
            telnetdemoexceedednotice()
            Exit Sub
        End If

        ' A closed TcpClient cannot connect again, so the old one is closed and replaced; session
        ' is shared with the reader thread and with closetelnet.
        session.Close()
        session = New System.Net.Sockets.TcpClient

        'connect to server
        Try
            ' Connect blocks the UI thread until the server answers or the attempt fails.
            session.Connect(My.Settings.TelnetURL, My.Settings.TelnetPort)
        Catch ex As Exception
            Debug.Print("TelnetStart connection fails:" & ex.Message)
            MsgBox(ex.Message & vbNewLine & vbNewLine & " Telnet Disconnecting", MsgBoxStyle.OkOnly, "TELNET ERROR")
            ' closetelnet returns at once here because LabelTelnetON is still hidden at this
            ' point.
            closetelnet()
            Exit Sub
        End Try

        ' start Thread to read from server
        Try
            ' Drops any partial line so the new session starts with an empty buffer. Done here, not at
            ' Disconnect, where the last session's thread could still add the byte it had just read.
            telnetline = ""
            trd = New Threading.Thread(AddressOf telnetThread)
            ' As a background thread it does not keep the process alive once the form ends.
            trd.IsBackground = True
            trd.Start()

            LabelTelnetON.Visible = True
        Catch ex As Exception
            Debug.Print("TelnetStart threadstart:" & ex.Message)
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Telnet thread error in TelnetStart")
        End Try
    End Sub

    Sub telnetdemoexceedednotice()
        MsgBox("The telnet time of this unregistered demo copy is used up." & vbCrLf & vbCrLf & "Register Dmapper (Config, Registration tab) to keep using telnet.", MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "Telnet Demo Limit")
    End Sub

    ''' <summary>
    ''' Closing the stream and the client makes the reader thread's loop condition fail, which ends
    ''' that thread; the label is hidden even when the socket had already dropped, so a new connect
    ''' is allowed.
    ''' </summary>
    Public Sub closetelnet()
        If LabelTelnetON.Visible = False Then Exit Sub
        If session.Connected Then ' End with the telnet session
            networkstream.Close()
            Debug.Print("Closing Telnet Session")
            session.Close()
        End If
        LabelTelnetON.Visible = False
    End Sub

    ''' <summary>
    ''' Runs on its own thread: sends one login line, then reads one byte at a time into telnetline
    ''' and queues the line at each line feed (10) for the timer to decode. Carriage returns are
    ''' kept in the queued line. A notice is queued when ten minutes pass with no complete line or
    ''' KISS byte.
    ''' </summary>
    Public Sub telnetThread()
        Dim ts As Date = Now
        ' Times are seconds since midnight held as strings and subtracted through implicit
        ' conversion; for example, currenttime 3600.5 and time 4201 differ by 600.5, over the
        ' limit, so a notice is queued and the clock restarts.
        Dim time As String = ts.TimeOfDay.TotalSeconds.ToString
        Dim currenttime As String = time

        If session.Connected Then
            System.Diagnostics.Debug.Print("Telnet Connected")

            If session.GetStream().CanRead Then
                networkstream = session.GetStream()

                Dim enc As System.Text.Encoding = System.Text.Encoding.ASCII
                ' The login goes out once in plain ASCII: user, pass, vers with the title and
                ' version, then any extra server commands, ended by CR LF.
                Dim msg As Byte() = enc.GetBytes("user " & My.Settings.TelnetLoginName & " pass " & My.Settings.TelnetLoginPassword & " vers " & My.Application.Info.Title & " Ver" & Application.ProductVersion & " " & My.Settings.TelnetAddedServerCommands & vbCrLf)
                networkstream.Write(msg, 0, msg.Length) 'send packet

                ' closetelnet closes the stream under this loop: the loop ends there, and an error from
                ' the closed stream on the way out is passed over.
                On Error Resume Next
                While session.Connected And networkstream.CanRead
                    ts = Now
                    time = ts.TimeOfDay.TotalSeconds.ToString
                    If time - currenttime > 600 Then
                        telnetfifo.Enqueue("INFO! NO TELNET DATA SEEN IN LAST 10 MINUTES.")
                        Debug.Print("telnetThread post string to FIFO:INFO! NO TELNET DATA SEEN IN LAST 10 MINUTES.")
                        currenttime = time
                    End If

                    If networkstream.DataAvailable Then 'data available to read
                        ' While a map post or a decode is running no byte is read; it stays in the
                        ' stream and the loop keeps polling until both flags clear.
                        If My.Settings.MapPostingNow = True Or My.Settings.ProcessingString = True Then
                        Else
                            ne_data = Chr(networkstream.ReadByte())
                            If My.Settings.TelnetKissMode = True Then ' Handle KISS data
                                ' In KISS telnet mode each byte goes to the KISS queue as well,
                                ' and it still builds text lines below.
                                TelnetKISSstring(Asc(ne_data))
                                currenttime = time
                            End If
                            If Asc(ne_data) = 10 Then
                                On Error Resume Next
                                telnetfifo.Enqueue(telnetline)
                                Debug.Print("telnetThread post string to FIFO:" & telnetline)
                                currenttime = time
                                telnetline = ""
                                Application.DoEvents()
                            Else
                                telnetline = telnetline & ne_data
                                Application.DoEvents()
                            End If
                        End If 'Mappostingnow and processingstring
                    End If
                End While
                Debug.Print("[telnetThread] session.Connected = False")
            Else
                System.Diagnostics.Debug.Print("Telnet-can't read")
            End If
        Else
            System.Diagnostics.Debug.Print("Telnet-connection failed")
        End If

        If session.Connected Then
            System.Diagnostics.Debug.Print("Telnet-still connected")
        Else
            System.Diagnostics.Debug.Print("Telnet-disconnected")
        End If
        Exit Sub
        MsgBox("An error was detected in Telnet process.", MsgBoxStyle.OkOnly, "ERROR")
        If session.Connected Then
            session.Close()
        End If
    End Sub

    ''' <summary>
    ''' Bytes are queued only while TimerWatchKissTelnet is enabled; while the timer has stopped
    ''' itself to post a queue, arriving bytes are dropped rather than held.
    ''' </summary>
    Public Sub TelnetKISSstring(ByVal TelnetKissChar)
        Try
            If My.Settings.TelnetKissMode = True Then
                If TimerWatchKissTelnet.Enabled = True Then
                    comstringbyte = TelnetKissChar
                    kissnumbers.Enqueue(comstringbyte)
                End If
                Debug.Print("...COMSTRINGBYTE :" & comstringbyte & " The byte upon Enqueue loop end")
                Debug.Print("...    KISSNUMBERScnt:" & kissnumbers.Count & " The number of bytes in FIFO upon loop end")
            End If
        Catch ex As Exception
            Debug.Print("ERROR in TelnetKISSstring: " & ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Empties telnetfifo one line at a time through comstring, the field PostComDataString reads;
    ''' an exception ends the loop and leaves the remaining lines queued for a later tick.
    ''' </summary>
    Public Sub PostTelnetDataString()
        Try
            Do While telnetfifo.Count > 0
                comstring = telnetfifo.Dequeue
                PostComDataString()
            Loop
        Catch ex As Exception
            Debug.Print("Error in Sub PostTelnetDataString")
        End Try
    End Sub

    Public Function ReceiveMessages()
        networkstream.Read(bytes, 0, session.ReceiveBufferSize)
        Return (System.Text.Encoding.ASCII.GetString(bytes))
    End Function

    ''' <summary>
    ''' Runs on a secondary thread as the port raises data. In KISS mode waiting bytes are read and
    ''' queued raw, one per byte, while the timer is enabled; otherwise one line ending in CR is
    ''' read and queued as text.
    ''' </summary>
    Public Sub SerialPort_A_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort_A.DataReceived

        If My.Settings.MapPostingNow = True Or My.Settings.ProcessingString = True Then
        Else
            If sender.IsOpen = False Then
                Exit Sub
            End If

            Try 'Kiss per char FIFO for KISS config checked
                If My.Settings.KissModeON = True Then

                    ' BytesToRead is converted to Boolean, so the loop runs while any byte is
                    ' waiting.
                    Do While sender.BytesToRead 'KISS
                        If TimerWatchKissTelnet.Enabled = True Then
                            comstringbyte = sender.ReadByte()
                            kissnumbers.Enqueue(comstringbyte)
                        End If
                    Loop

                    Debug.Print("...COMSTRINGBYTE :" & comstringbyte & " The byte upon Enqueue loop end")
                    Debug.Print("...    KISSNUMBERScnt:" & kissnumbers.Count & " The number of bytes in FIFO upon loop end")

                    Exit Sub
                End If
            Catch ex As Exception
                Debug.Print("ERROR in DataReceived1: " & ex.Message)
                Exit Sub
            End Try

            ' Lines end at CR here, so a following LF stays in the buffer and begins the next
            ' line; ReadLine blocks this event thread until a CR arrives.
            sender.NewLine = ControlChars.Cr

            Try
                comdatafifo.Enqueue(sender.ReadLine())
            Catch ex As Exception
                Debug.Print("ERROR in DataReceived2: " & ex.Message)
            End Try
        End If

    End Sub

#Region "Process Timer"
    ''' <summary>
    ''' Drains the serial, telnet and map-click queues in that order and then the KISS bytes,
    ''' stopping the timer before each so no tick starts while a long post runs. Every path ends at
    ''' startagain, which restarts the timer, including after an exception; while it is stopped, the
    ''' KISS receivers queue nothing.
    ''' </summary>
    Private Sub TimerWatchKissTelnet_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerWatchKissTelnet.Tick
        '### SEND STRING FOR Telnet, COM AND KISS.
        Try
            '### SEND COM STRING FROM FIFO, IF ANY ASSOCIATION FOR STRING. Quickly clear comdatafifo continuously.
            If comdatafifo.Count = 0 Then
            Else
                TimerWatchKissTelnet.Stop()
                PostComDataFIFO()
            End If

            '### SEND TELNET STRING FROM FIFO, IF ANY ASSOCIATION FOR STRING. Quickly clear telnetfifo continuously.
            If telnetfifo.Count = 0 Then
            Else
                TimerWatchKissTelnet.Stop()
                PostTelnetDataString()
            End If

            '### SEND TRACK ON MAP CLICK STRING FROM FIFO, IF ANY ASSOCIATION FOR STRING. Quickly clear trackonclickfifo continuously.
            If trackonclickfifo.Count = 0 Then
            Else
                TimerWatchKissTelnet.Stop()
                PostTrackOnClickDataString()
            End If

            '### INTERPRET KISS DATA IF KISS MODE REQUESTED AND KISSNUMBERS HOLDS DATA.
            If My.Settings.KissModeON = False And My.Settings.TelnetKissMode = False Then
                ' KISS bytes are decoded only when serial or telnet KISS mode is on; otherwise
                ' queued bytes wait.
                GoTo startagain
            End If
            If kissnumbers.Count = 0 Then
                GoTo startagain
            End If

            TimerWatchKissTelnet.Stop()
            PostComDataStringKISS()
        Catch ex As Exception
            Debug.Print("Error in Sub TimerWatchKissTelnet_Tick")
        End Try

        '### RESTART TIMER TO LOOK AT NEXT DATA SET
startagain:
        TimerWatchKissTelnet.Start()
    End Sub

    '### SEND TRACK ON MAP CLICK STRING FROM FIFO, IF ANY ASSOCIATION FOR STRING. Quickly clear fifo continuously.
    Public Sub PostTrackOnClickDataString()
        Try
            Do While trackonclickfifo.Count > 0
                comstring = trackonclickfifo.Dequeue
                PostComDataString()
            Loop
        Catch ex As Exception
            Debug.Print("Error in Sub [PostTrackOnClickDataString]")
        End Try
    End Sub

    '### SEND COM STRING FROM FIFO, IF ANY ASSOCIATION FOR STRING. Quickly clear fifo continuously.
    Public Sub PostComDataFIFO()
        ' comdatafifo is fed by the serial handler and by text typed into TextBox_ComString, and
        ' both kinds take this same path.
        Try
            Do While comdatafifo.Count > 0
                comstring = comdatafifo.Dequeue
                PostComDataString()
            Loop
        Catch ex As Exception
            Debug.Print("Error in Sub [PostComDataFIFO]")
        End Try
    End Sub
#End Region

#Region "Map posting"
    ''' <summary>
    ''' Brings up the map program and sends it the keystroke file's lines, so it imports its data
    ''' file. MapPostingNow holds the receivers back while the keys go out.
    ''' </summary>
    Private Sub PostToMapNow(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPostToMap.Click, ToolStripLabelPostToMap.Click, LabelMapImportCountdownbox.Click
        My.Settings.MapPostingNow = True
        Try
            ' AppActivate finds the map window by the title in mapprogram and throws if none
            ' matches, which lands in the catch as the program not running.
            AppActivate(mapprogram)
            For Each keys As String In System.IO.File.ReadAllLines(KeystrokeFile)
                ' Each line of the keystroke file is sent in SendKeys syntax and waited for, with
                ' SendkeySleepValue milliseconds between lines so the map program can keep up; the
                ' UI thread is busy until the last line is sent.
                SendKeys.SendWait(keys)
                System.Threading.Thread.Sleep(SendkeySleepValue)
            Next
            TextBoxPGMmessage.Text = TimeOfDay & ": Posted to " & mapprogram
        Catch ex As Exception
            TextBoxPGMmessage.Text = TimeOfDay & ": Map program " & mapprogram & " is not running (" & ex.Message & ")"
        Finally
            ' Finally clears the flag even when activation or the file read fails; otherwise the
            ' receivers would stay held back.
            My.Settings.MapPostingNow = False
        End Try
    End Sub

    ''' <summary>
    ''' Counts the box down a second a tick and posts at 0, then starts again from 60.
    ''' </summary>
    Private Sub TimerAutoImportCountdownbox_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAutoImportCountdownbox.Tick
        ' Val reads the label's number, so a blank or non-numeric label counts as 0 and posts on
        ' this tick; for example 1 becomes 0, posts, and the box is reset to 60.
        LabelMapImportCountdownbox.Text = Val(LabelMapImportCountdownbox.Text) - 1
        If Val(LabelMapImportCountdownbox.Text) <= 0 Then
            PostToMapNow(sender, e)
            LabelMapImportCountdownbox.Text = 60
        End If
    End Sub

    Private Sub BtnInputCoords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnInputCoords.Click, ToolStripLabelInputCoords.Click
        FormInputCoord.Show()
    End Sub
#End Region

#Region "Process incoming string"
    ''' <summary>
    ''' Decodes the string in comstring with the parser of its type, shows it, puts a position in
    ''' its callsign row and writes the map files. ProcessingString holds the receivers back until
    ''' it is done, error or not.
    ''' </summary>
    Public Sub PostComDataString()
        ' The Select Case below matches stringtype, which starts as the whole line and is passed
        ' to detectstringtype; a value matching no case is shown as it is by Case Else.
        Dim stringtype As String = comstring
        Dim rawgpsdata As String = ""
        Try
            My.Settings.ProcessingString = True
            ' Exit Try skips to Finally, so an empty or all-space line still clears
            ' ProcessingString.
            If Trim(comstring) = "" Then Exit Try
            dataLine = comstring
            TextBox_ComString.Text = comstring
            ' The callsign is everything before the first '>', so "CALL-9>APRS:..." gives
            ' "CALL-9"; a line without '>' gives the whole line.
            TextBoxCallsign.Text = Split(comstring, ">")(0)
            LabelStringType.Text = detectstringtype(stringtype)
            TextBoxPGMmessage.Text = TimeOfDay & ": Processing " & stringtype
            Select Case stringtype
                Case "Mic-E"
                    decodedstring = parsestringtypeMICE(dataLine, stringtype, decodedstring, rawgpsdata)
                Case "$GPGGA"
                    ' Mid from the InStr position keeps the text from "$GPGGA" to the end, so
                    ' "X>Y:$GPGGA,..." gives "$GPGGA,...". A missing tag makes InStr return 0, and
                    ' Mid with a start of 0 throws, which the catch reports.
                    rawgpsdata = Mid(dataLine, InStr(dataLine, "$GPGGA"))
                    decodedstring = parsestringtypeGPGGA(dataLine, stringtype, decodedstring, rawgpsdata)
                Case "$GPRMC"
                    rawgpsdata = Mid(dataLine, InStr(dataLine, "$GPRMC"))
                    decodedstring = parsestringtypeGPRMC(dataLine, stringtype, decodedstring, rawgpsdata)
                Case "$GPWGT"
                    decodedstring = parsestringtypeGPWGT(dataLine, stringtype, decodedstring, rawgpsdata)
                Case "$GPWPL"
                    decodedstring = parsestringtypeGPWPL(dataLine, stringtype, decodedstring, rawgpsdata)
                Case "@position", "/position"
                    ' Mid(stringtype, 1, 1) is "@" or "/", so this finds ":@" or ":/" and keeps
                    ' the text from that character on; "X>Y:@092345z..." gives "@092345z...".
                    rawgpsdata = Mid(dataLine, InStr(dataLine, ":" & Mid(stringtype, 1, 1)) + 1)
                    decodedstring = parsestringtypeMOVING(dataLine, stringtype, decodedstring, rawgpsdata)
                Case "!Digi/=Fixed"
                    ' Prefers ":=" and falls back to ":!", then steps past the colon in the same
                    ' way, so the data starts with "=" or "!".
                    rawgpsdata = Mid(dataLine, If(InStr(dataLine, ":=") > 0, InStr(dataLine, ":="), InStr(dataLine, ":!")) + 1)
                    decodedstring = parsestringtypeDIGIFIXED(dataLine, stringtype, decodedstring, rawgpsdata)
                Case "APRS Message"
                    ' With AllowMsgs off the message is dropped before anything is listed, logged
                    ' or put in a row.
                    If My.Settings.AllowMsgs = False Then
                        TextBoxPGMmessage.Text = TimeOfDay & ": APRS Message not shown (Config: Allow APRS Messages is off)"
                        Exit Try
                    End If
                    decodedstring = parsestringtypeAPRSmessage(dataLine, stringtype, decodedstring, rawgpsdata)
                Case ">Status Packet"
                    decodedstring = parsestringtypeSTATUSPACKET(dataLine, stringtype, decodedstring, rawgpsdata)
                Case Else
                    ' Unknown types are listed with their type text as the decoded part and then
                    ' reach the position check below like any other result.
                    decodedstring = stringtype
            End Select

            ListBox_decoded_strings.Items.Add(decodedstring & "     " & comstring)
            If My.Settings.ShowProcessingDetail Then ListBox_decoded_strings.Items.Add("     DETAIL: type " & stringtype & ", callsign " & TextBoxCallsign.Text & ", data " & rawgpsdata & ", received " & Now)
            ' A selected line holds the list where it is until the resume button is clicked.
            If ListBox_decoded_strings.SelectedIndices.Count = 0 Then
                ListBox_decoded_strings.TopIndex = ListBox_decoded_strings.Items.Count - 1
            Else
                ButtonResumeAutoScroll.Visible = True
            End If
            ' Appends two lines per string to dmapperlog.txt in datafilepath: the time with the
            ' raw line, then the decoded text.
            If savelogfileconfig Then My.Computer.FileSystem.WriteAllText(datafilepath & "\dmapperlog.txt", Now & " " & comstring & vbCrLf & decodedstring & vbCrLf, True)

            ' decodedstring is "latitude,longitude,time" for a position; anything else is only shown.
            Dim position() As String = Split(decodedstring & ",", ",")
            ' The appended comma guarantees a second element, so a result without a comma gives ""
            ' there and fails IsNumeric instead of throwing; for example "41.5,-72.3,1200" gives
            ' 41.5 and -72.3.
            If Not (IsNumeric(position(0)) And IsNumeric(position(1))) Then Exit Try
            latitude = position(0)
            longitude = position(1)
            ' dupe only marks an unchanged position: the row is still updated below, but the map
            ' files are not written again.
            Dim dupe As Boolean = False
            If My.Settings.PreventDupes Then
                For Each row As DataGridViewRow In DataGridView1.Rows
                    ' A match needs the same callsign text and a Lat/Long cell exactly equal to
                    ' latitude & "/" & longitude as strings, so the same place written with
                    ' different digits does not count as a duplicate.
                    If row.Cells("Callsign").Value = TextBoxCallsign.Text And row.Cells("Lat/Long (Decimal Degs)").Value = latitude & "/" & longitude Then dupe = True
                Next
            End If
            ' posted, rowcolor and postedLetter are read after this call as its outcome; posted
            ' decides whether anything more happens, and rowcolor goes on to makestrings.
            callsignsreceived(New String() {TextBoxCallsign.Text, latitude, longitude}, posted, trackit, rowcolor)
            If posted = False Then
                TextBoxPGMmessage.Text = TimeOfDay & ": No free row for " & TextBoxCallsign.Text
                Exit Try
            End If
            TextBoxPGMmessage.Text = TimeOfDay & ": " & TextBoxCallsign.Text & " in row " & postedLetter
            If dupe Then
                TextBoxPGMmessage.Text &= ", same position again: not posted to the map"
            ElseIf My.Settings.SendToOFF = False Then
                makestrings(latitude, longitude, TextBoxCallsign.Text, datafilepath, SendToMap, rowcolor)
                ' Val turns the symbol setting into a number, so non-numeric text gives 0.
                If SendToOzi Then OziExplorer.oziCreateWaypoint(TextBoxCallsign.Text, Val(ozisymbol), latitude, longitude)
                TextBoxPGMmessage.Text &= ", posted to the map files"
            End If
        Catch ex As Exception
            Debug.Print("Error in Sub PostComDataString: " & ex.Message)
            TextBoxPGMmessage.Text = TimeOfDay & ": Error processing string: " & ex.Message
        Finally
            My.Settings.ProcessingString = False
        End Try
    End Sub

    Private Sub TextBox_ComString_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_ComString.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            ' Enter queues the typed text as if it were a serial line, so the next timer tick
            ' decodes it through the same path; Handled keeps the key from reaching the text box.
            comdatafifo.Enqueue(TextBox_ComString.Text)
            e.Handled = True
        End If
    End Sub

    Private Sub ButtonResumeAutoScroll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonResumeAutoScroll.Click
        ListBox_decoded_strings.ClearSelected()
        ListBox_decoded_strings.TopIndex = ListBox_decoded_strings.Items.Count - 1
        ButtonResumeAutoScroll.Visible = False
    End Sub
#End Region

#Region "Interpret Kiss Data from serial com port"

    ''' <summary>
    ''' Rebuilds one KISS frame from kissnumbers into kissarrayd, keeping the shared index j between
    ''' calls, so a frame split over several ticks continues where it stopped. When the frame's
    ''' closing 192 is stored, the AX.25 addresses and text become a "SOURCE-SSID&gt;DEST:text" line
    ''' in comstring that goes to PostComDataString; otherwise the routine returns and waits for
    ''' more bytes.
    ''' </summary>
    Public Sub PostComDataStringKISS()

        Debug.Print("Sub PostComDataStringKISS [read queue and process FIFO]")

        If TimerWatchKissTelnet.Enabled = True Then
            System.Diagnostics.Debugger.Break()
        End If
        Dim filenumber As Integer
        ' FreeFile picks an unused file number; the KISS log is opened only when logging is on.
        filenumber = FreeFile()
        Try
            If datafilepath = "" Then
                Exit Sub
            End If

            If savelogfileconfig = True Then
                FileOpen(filenumber, datafilepath + "\dmapperkiss.txt", OpenMode.Append, OpenAccess.Write)
            End If

            Do While kissnumbers.Count > 0
                ' A 192 at the head of the queue sets j to 0, so a frame's opening 192 lands in
                ' slot 0 and the bytes after it fill slot 1 onward.
                If kissnumbers.Peek = 192 Then j = 0
                ' j passes the array's last index only for an over-long frame, whose extra bytes
                ' are discarded until a 192 resets j.
                If j > kissarrayd.Length - 1 Then
                    kissnumbers.Dequeue()
                    Continue Do
                End If
                If kissnumbers.Count > 0 Then kissarrayd(j) = kissnumbers.Dequeue
                If kissnumbers.Count > 0 Then
                    ' The closing 192 goes in the next slot, after the frame's last byte.
                    If kissnumbers.Peek = 192 And j > 0 Then j = j + 1 : kissarrayd(j) = kissnumbers.Dequeue
                End If
                If savelogfileconfig = True Then Print(filenumber, kissarrayd(j) & ",")

                ' A 192 in any slot after 0 ends the frame; bytes still in the queue are left for
                ' the next call.
                If j > 0 And kissarrayd(j) = 192 Then GoTo kissframecomplete
                j = j + 1
            Loop

            If savelogfileconfig = True Then FileClose(filenumber)
            Exit Sub

kissframecomplete:
            ' Slot 0 holds the opening 192 and slot 1 the KISS command byte, so the AX.25 header
            ' starts at slot 2: destination in 2-7 with its SSID in 8, and source in 9-14 with its
            ' SSID in 15. Each address byte is an ASCII code shifted left one bit, so halving it
            ' gives the character, and RTrim later drops the space padding.
            Dim kisscallsign As String = Chr(kissarrayd(9) / 2) + Chr(kissarrayd(10) / 2) + Chr(kissarrayd(11) / 2) + Chr(kissarrayd(12) / 2) + Chr(kissarrayd(13) / 2) + Chr(kissarrayd(14) / 2)

            Debug.Print("--------------------------------------------------------------" & vbCrLf)
            Debug.Print("....KISSCALLSIGN:" & kisscallsign)

            Dim kisscallsignID As String = ""
            ' The SSID is bits 1-4; bit 0 only marks the last address, and the integer division
            ' drops it. For example, an SSID byte of 228 gives 228\2−112 = 2, shown as "-2". A byte
            ' of 98 (or 99) gives 98\2−48 = 1, shown as "-1". SSID 0 (96, 97, 224, 225) and values
            ' outside both ranges add no suffix.
            If kissarrayd(15) > 225 And kissarrayd(15) < 244 Then
                kisscallsignID = "-" & (kissarrayd(15) \ 2 - 112)
            ElseIf kissarrayd(15) > 97 And kissarrayd(15) < 116 Then
                kisscallsignID = "-" & Format(kissarrayd(15) \ 2 - 48, "#0")
            End If

            Dim kissdestinationcall As String = Chr(kissarrayd(2) / 2) + Chr(kissarrayd(3) / 2) + Chr(kissarrayd(4) / 2) + Chr(kissarrayd(5) / 2) + Chr(kissarrayd(6) / 2) + Chr(kissarrayd(7) / 2)

            Dim kissdigipeater As String = ""
            Dim pos As Integer
            ' After the source SSID come any digipeater addresses, then the control byte 3 of a UI
            ' frame, which is skipped, then the protocol byte 240 that ends the header. If no 240
            ' appears by slot 74, the loop ends with pos at 75.
            For pos = 16 To 74
                If kissarrayd(pos) = 3 Then
                ElseIf kissarrayd(pos) = 240 Then
                    Exit For
                Else
                    kissdigipeater = kissdigipeater & Chr(kissarrayd(pos) / 2)
                End If
            Next
            ' The message text starts right after the 240 byte and ends before the closing 192 at j.
            pos = pos + 1
            Dim kissmessage As String = ""
            ' Each remaining byte becomes one character as it is, with no halving, since the
            ' information field is plain text.
            Do While pos < j
                kissmessage = kissmessage & Chr(kissarrayd(pos))
                pos = pos + 1
            Loop

            ' For example, source "CALL  " with SSID byte 228, destination "APRS  " and text ">hi"
            ' give "CALL-2>APRS:>hi".
            comstring = RTrim(kisscallsign) & kisscallsignID & ">" & RTrim(kissdestinationcall) & ":" & kissmessage

            Debug.Print(".....COMSTRING Kiss Converted:" & comstring & vbCrLf)
            Debug.Print(vbCrLf & "----------------------------------------------------------------")

            If savelogfileconfig = True Then PrintLine(filenumber, "") 'send carriage return line feed to file
            If savelogfileconfig = True Then PrintLine(filenumber, comstring)
            ' j returns to 0 so the next frame starts in slot 0.
            j = 0 'reset array
        Catch ex As Exception
        End Try

        FileClose(filenumber)

        If comstring = "" Then
        Else
            ' ReDim without Preserve makes a new zero-filled array of 336 slots, 0 to 335, so no
            ' byte of this frame carries over to the next.
            ReDim kissarrayd(335)
            PostComDataString()
        End If

    End Sub

#End Region

End Class
