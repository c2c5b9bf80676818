' Sets up the main window at start-up and pauses or resumes timed map posting as the window loses
' or gains focus. On load, saved settings are upgraded if needed, copied into the configuration
' form's controls and into working fields, the registration is checked, the configuration form is
' run when that check fails, and the serial port is auto-opened before tooltips and status labels
' are set. Deactivate stops the auto-import countdown timer and shows a hold notice, and Activated
' hides the notice and restarts the timer. Registration status is kept in the RegValid setting,
' which the load sequence reads right after the check.
Imports System.IO.Ports
Imports System.Threading
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

Partial Public Class Dmapper3Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every activation, so the hold notice is always hidden and, while timed import is on,
    ''' the countdown restarts even if no Deactivate stopped it.
    ''' </summary>
    Private Sub Dmapper3Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        LabelHold.Visible = False
        If My.Settings.AutoImportON Then TimerAutoImportCountdownbox.Start() ' restart the counter when ALT-TAB back to Dmapper
    End Sub ' when ALT-TAB from Dmapper to other programs

    Private Sub Dmapper3Form1_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' Command() returns the command-line arguments; when the program was started with exactly
        ' "background", the countdown keeps running and no hold notice appears.
        If Command() = "background" Then
            'then no message displayed
        Else
            If My.Settings.AutoImportON = True Then 'then we don't want to stop the counter because the user may be getting directions from Google Maps or UTM 7.x.x and does not complete the 'run pager in map' Then
                ' The countdown label is overwritten only when the window stays on top, and
                ' BringToFront keeps the word above any overlapping controls.
                If Me.TopMost = True Then ' then set the map counter to "HOLDING"
                    LabelMapImportCountdownbox.Text = "HOLDING"
                    LabelMapImportCountdownbox.BringToFront()
                End If
                LabelHold.Text = "HOLDING" & vbCrLf & "Timed map posting" & vbCrLf & "until user returns to Dmapper"
                LabelHold.Visible = True
                TimerAutoImportCountdownbox.Stop() ' stops the counter so it is not messing with popups
            End If
        End If
    End Sub ' alt-tab from Dmapper to other programs
    ''''''''''''''''''''''' ON load
    Private Sub Dmapper3Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Debug.Print("--------------- PROGRAM START AT " & Now)
        ' Showing the window first puts it on screen before the registration and logging message
        ' boxes below can appear.
        Me.Show()
        ' This must come before LoadConfiguration so that values carried over from an earlier
        ' version are the ones copied into the controls.
        UpgradeMySettings()
        LoadConfiguration()
        ' CheckRegistration sets RegValid, so it has to run before the test below; an invalid key
        ' opens the configuration through RunConfig before the port is auto-opened.
        CheckRegistration()
        If My.Settings.RegValid = False Then
            RunConfig()
        End If
        AutoOpenPort()
        dataListArray.Capacity = 1000 ' sets array capacity at 1000
        AdviseIfDebugLoggingOn()
        SetupCells()
        ' Both indicator labels start hidden here, after AutoOpenPort has already run.
        LabelComOpen.Visible = False
        LabelTelnetON.Visible = False
        setupToolTips()
    End Sub

    Sub setupToolTips()
        ' 10000 milliseconds keeps each balloon on screen for ten seconds.
        tooltip1.AutoPopDelay = 10000
        tooltip1.IsBalloon = True
        tooltip1.SetToolTip(TextBox_ComString, "INCOMING STRING box displays the raw incoming data strings.")
        tooltip1.SetToolTip(TextBoxPGMmessage, "PROGRAM STATUS box shows various information and messages.")
        tooltip1.SetToolTip(TextBoxCallsign, "CALLSIGN box displays the incoming detected callsign.")
        tooltip1.SetToolTip(LabelStringType, "STRING TYPE box shows the format type of the detected string.")
        tooltip1.SetToolTip(ButtonOpenComPort, "Click to OPEN/CLOSE the serial communications port.")
        tooltip1.SetToolTip(BtnInputCoords, "Click to manually enter a COORDINATE and MARKERNAME/CALLSIGN that will process as an incoming string.")
        tooltip1.SetToolTip(LabelTelnetON, "TELNET displays when you have an active telnet server connection.")
        tooltip1.SetToolTip(LabelComOpen, "COM PORT displays when the serial port is OPEN.")
        tooltip1.SetToolTip(ButtonPostToMap, "POST TO MAP button allows a user to force any existing data to post to the map program.")
        tooltip1.SetToolTip(LabelMapImportCountdownbox, "This is the seconds countdown until the next 'Auto-Map Posting' event will occur. This timer stops whenever you are using another program so as not to interfere.")
        tooltip1.SetToolTip(LabelHold, "Notifies user of 'Auto-Map Posting' HOLD. This stops whenever using another program so as not to interfere. Clicking back on the Dmapper window will restart the posting events")
        tooltip1.SetToolTip(LabelOverdueWarning, "OVERDUE WARNING changes 'Last Heard' cell to YELLOW after unheard for minutes set.")
        tooltip1.SetToolTip(NumericUpDownOverdueMins, "OVERDUE WARNING changes 'Last Heard' cell to YELLOW after unheard for minutes set.")
        tooltip1.SetToolTip(LabelHeardNotMoving, "NOT MOVING changes 'Last Heard' cell to RED if heard but same coordinates.")
        tooltip1.SetToolTip(LabelGreyNewPosition, "NEW POSITION changes 'Last Heard' cell to GREY when new coordinates are posted.")
        tooltip1.SetToolTip(LabelMoving, "MOVING changes 'Last Heard' cell to GREEN when changed coordinates are posted.")
        tooltip1.SetToolTip(ListBox_decoded_strings, "Displays the decoded information followed by the raw incoming string. NOTE: Click on a line to stop the scroll and search for a specific previous string in the buffer.")
        tooltip1.SetToolTip(LabelRegisteredTo, "This box shows the Registered Username and may show when beta copies expire requiring an updated copy. Obtain updates from www.mapping-updates.example")

    End Sub
    ''''''' UPGRADE my settings if new version ''''''''''''''''''''''''''''''''''''''''
    Sub UpgradeMySettings()
        ' When MustUpgrade is set, Upgrade pulls in the values saved by the previous application
        ' version; clearing the flag and saving stops this from repeating on the next start.
        If My.Settings.MustUpgrade Then
            My.Settings.Upgrade()
            My.Settings.MustUpgrade = False
            My.Settings.Save()
        End If
    End Sub

    Sub LoadConfiguration()
        Me.Text = "DMAPPER gps conversion program   Version " & Application.ProductVersion & "  Copyrights Quillfern Software (2002)"
        ' Begin re-writing these with mysettings
        FormConfiguration.NumericUpDown_ComPortNumber.Value = My.Settings.comportconfig    ' load in the current COM port setting on start up *** this auto uses it for port selection like: dim string As string = comportconfig  so no more need for the comportconfig. 
        ' These lines fill the configuration form's default instance from the stored settings, so
        ' it shows the current values whenever it is opened later.
        FormConfiguration.CheckBox_AutoOpenComPort.Checked = My.Settings.autoopenport
        FormConfiguration.CheckBox_KISSmode.Checked = My.Settings.KissModeON
        ' Only these six baud rates select a radio button; any other stored value leaves all six
        ' unchecked.
        If My.Settings.baudrateconfig = 1200 Then FormConfiguration.RadioButton1200.Checked = True
        If My.Settings.baudrateconfig = 2400 Then FormConfiguration.RadioButton2400.Checked = True
        If My.Settings.baudrateconfig = 4800 Then FormConfiguration.RadioButton4800.Checked = True
        If My.Settings.baudrateconfig = 9600 Then FormConfiguration.RadioButton9600.Checked = True
        If My.Settings.baudrateconfig = 14400 Then FormConfiguration.RadioButton14400.Checked = True
        If My.Settings.baudrateconfig = 19200 Then FormConfiguration.RadioButton19200.Checked = True
        FormConfiguration.TextBoxLicenseKeyNAME.Text = My.Settings.licensekeyname
        FormConfiguration.TextBoxLicenseKeyNUMBER.Text = My.Settings.licensekeynumber
        FormConfiguration.TextBoxTelnetURL.Text = My.Settings.TelnetURL
        FormConfiguration.TextBoxTelnetPort.Text = My.Settings.TelnetPort
        FormConfiguration.TextBoxTelnetLoginName.Text = My.Settings.TelnetLoginName
        FormConfiguration.TextBoxTelnetLoginPassword.Text = My.Settings.TelnetLoginPassword
        FormConfiguration.TextBoxTelnetAddedServerCommands.Text = My.Settings.TelnetAddedServerCommands
        FormConfiguration.ChkbxTelnetKiss.Checked = My.Settings.TelnetKissMode

        FormConfiguration.ComboBoxTelnetURL.SelectedText = My.Settings.TelnetURL
        FormConfiguration.ComboBoxTelnetPort.SelectedText = My.Settings.TelnetPort
        FormConfiguration.CheckBox_LogFileSaving.Checked = My.Settings.savelogfileconfig
        ' did this from a search string 
        If UCase(My.Settings.datafilefolder) = "DEFAULT" Then FormConfiguration.Label_SelectedDatafilePath.Text = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Dmapper3Datafiles" _
        Else FormConfiguration.Label_SelectedDatafilePath.Text = My.Settings.datafilefolder 'sets this path for default datafiles
        FormConfiguration.RadioButtonSendToOziMap.Checked = My.Settings.SendToOzi
        FormConfiguration.RadioButtonSendToNGTopoMap.Checked = My.Settings.SendToNGTopo
        FormConfiguration.RadioButtonSendToTNstdMap.Checked = My.Settings.SendToTNstd
        FormConfiguration.RadioButtonSendToTNproMap.Checked = My.Settings.SendToTNpro
        FormConfiguration.RadioButtonSendToGarminBC.Checked = My.Settings.SendToGBC
        FormConfiguration.RadioButtonTurnOffAllMapPosting.Checked = My.Settings.SendToOFF
        ozisymbol = My.Settings.OziOptions
        FormConfiguration.CheckBox_LeaveTracksWithLines.Checked = My.Settings.TracksWithLines
        FormConfiguration.CheckBox_LeaveTracks.Checked = My.Settings.TracksOnly
        FormConfiguration.CheckboxMapTacticalNames.Checked = My.Settings.UseTactical
        FormConfiguration.NumericUpDownSendkeySleepNumber.Value = My.Settings.SendkeySleepValue
        FormConfiguration.RadioButtonTimedRun.Checked = My.Settings.AutoImportON
        FormConfiguration.TextBoxConfigMapPgmProcessNameOverride.Text = My.Settings.MapPgmNameOverride
        FormConfiguration.CheckBoxAllowMessages.Checked = My.Settings.AllowMsgs
        FormConfiguration.CheckBoxPreventDupes.Checked = My.Settings.PreventDupes
        FormConfiguration.CheckBoxShowProcessingDetail.Checked = My.Settings.ShowProcessingDetail
        FormConfiguration.CheckBoxCaptureAll.Checked = My.Settings.CaptureAll
        ' A non-test build always forces CaptureAll off and locks the checkbox, whatever the saved
        ' setting says.
        If My.Settings.TestVersion = False Then
            FormConfiguration.CheckBoxCaptureAll.Checked = False
            FormConfiguration.CheckBoxCaptureAll.Enabled = False
        End If
        ' The mini view menu entry is offered only when timed import is on.
        If My.Settings.AutoImportON Then MiniViewToolStripMenuItem.Visible = True Else MiniViewToolStripMenuItem.Visible = False
        ' datafilepath takes the stored folder text as it is, so it can hold the word DEFAULT that
        ' the configuration label replaced with the Documents\Dmapper3Datafiles path.
        datafilepath = My.Settings.datafilefolder
        savelogfileconfig = My.Settings.savelogfileconfig
        AutoImportON = My.Settings.AutoImportON
        KeystrokeFile = My.Settings.KeystrokeFile
        SendkeySleepValue = CInt(My.Settings.SendkeySleepValue)
        SendToOzi = My.Settings.SendToOzi ' removed from conflict with readconfig
        ' The first checked radio button wins. If none of these five is checked (for example when
        ' map posting is turned off), SendToMap keeps whatever value it already had.
        Select Case True
            Case FormConfiguration.RadioButtonSendToOziMap.Checked = True : SendToMap = "SendToOzi"
            Case FormConfiguration.RadioButtonSendToNGTopoMap.Checked = True : SendToMap = "SendToNGTopo"
            Case FormConfiguration.RadioButtonSendToTNstdMap.Checked = True : SendToMap = "SendToTNstd"
            Case FormConfiguration.RadioButtonSendToTNproMap.Checked = True : SendToMap = "SendToTNpro"
            Case FormConfiguration.RadioButtonSendToGarminBC.Checked = True : SendToMap = "SendToGarminBaseCamp"
        End Select
        ' Both flags are cleared at start so values saved by an earlier run do not carry over into
        ' this session.
        My.Settings.MapPostingNow = False
        My.Settings.ProcessingString = False
        ' This receives the SendToMap value picked by the Select Case above, or the earlier value
        ' when no map radio button is checked.
        Call SetMapProgramImportSettings(mapprogram, SendToMap, KeystrokeFile, datafile)
    End Sub

    Private Sub AdviseIfDebugLoggingOn()
        ' The warning appears only when the log-saving setting is on.
        If My.Settings.savelogfileconfig Then MsgBox("      Optional debug logging is <ON>." & vbLf & "NOTE: The file (dmapperlog.txt) can grow very large.", MsgBoxStyle.MsgBoxSetForeground)
    End Sub

    ''' <summary>
    ''' Rebuilds the expected key from the stored name, compares it with the stored key number, sets
    ''' RegValid and the registration labels from the result, and then runs CheckBetaExpiration
    ''' whether or not an error occurred.
    ''' </summary>
    Sub CheckRegistration()
        'REGISTERED TO:
        Dim regx As Integer
        Dim regY As Double
        Dim reg_name As String : reg_name = My.Settings.licensekeyname
        Dim reg_Number As String : reg_Number = My.Settings.licensekeynumber
        Dim reg_numberVALID As String : reg_numberVALID = "0"
        Dim RegKeyNumberActual As Decimal
        Dim RegKeyNumberProvided As Decimal
        Try
            ' An empty name is replaced by "blank" so the key is still computed over a non-empty
            ' string, and that word is what the label shows.
            If reg_name = "" Then reg_name = "blank"
            For regx = 1 To 20
                ' Each character is lowercased first, so letter case in the name does not change
                ' the key. Past the end of the name regY is not reassigned, so the last
                ' character's term is added again: a three-letter name adds its third letter's
                ' term 18 times (positions 3 to 20).
                If regx <= Len(reg_name) Then regY = Asc(Mid(LCase(reg_name), regx, 1)) / 3.72345 + 1958
                ' With Option Strict off, + between a String and a Double converts the string to a
                ' number and adds, so reg_numberVALID holds the running total written back as
                ' text.
                reg_numberVALID = reg_numberVALID + regY
            Next
            RegKeyNumberActual = Val(reg_numberVALID)
            RegKeyNumberProvided = Val(reg_Number)
            ' An exact text match is tried first; failing that, the two values parsed by Val are
            ' accepted when they differ by at most 0.00000001 either way.
            If reg_numberVALID = reg_Number Then
                Debug.Print("VALID REGISTRATION FOUND")
                My.Settings.RegValid = True
                LabelPleaseRegisterNotice.Visible = False
                LabelRegisteredTo.Text = "Registered to: " & reg_name
            ElseIf RegKeyNumberActual - RegKeyNumberProvided <= 0.00000001 And RegKeyNumberProvided - RegKeyNumberActual <= 0.00000001 Then ' one old user had some required rounding to make it work.
                Debug.Print("Older VALID REGISTRATION FOUND")
                My.Settings.RegValid = True
                LabelPleaseRegisterNotice.Visible = False
                LabelRegisteredTo.Text = "Registered to: " & reg_name
            Else
                My.Settings.RegValid = False
                LabelPleaseRegisterNotice.Visible = True
                LabelRegisteredTo.Text = "Unregistered"
                ' Only this branch shows a message; the valid branches just update the labels.
                MsgBox("INVALID or MISSING DMAPPER REGISTRATION" & ControlChars.CrLf & ControlChars.CrLf & "Some features may be limited or not available." & ControlChars.CrLf & ControlChars.CrLf & "Beta testers can use their Dmapper2 registration", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, "Dmapper Registration Check")
            End If
        Catch ex As Exception
            ' Errors are only printed to the debug output, RegValid keeps its previous value, and
            ' the expiration check below still runs.
            Debug.Print("Error in Registration check: ", ex.Message)
        End Try
        CheckBetaExpiration()
    End Sub

End Class
