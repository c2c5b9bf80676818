''' <summary>
''' Lets the user edit the program's stored settings and pushes them back to the main form. On load
''' it places itself near the main form, disables that form, calls its LoadConfiguration and fills
''' three history combo boxes from comma-joined setting strings. Every close path re-enables the
''' main form. Map-target radio buttons show or hide the track options and, through
''' ConfigMapOptionSelectionON, switch the import-event group and the main form's post button at
''' once, not at save. Saving copies each control into My.Settings, rebuilds the combo histories,
''' persists, then calls three main-form methods before closing.
''' </summary>
Public Class FormConfiguration

    Private Sub Button_ExitConfigNoSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ExitConfigNoSave.Click
        ' Cancel keeps the form open. OK discards only the control edits. Anything already applied
        ' live to the main form stays as it is: its background colour, post button visibility and
        ' import countdown timer.
        Dim ExitwithoutsaveResult As MsgBoxResult = MsgBox("Are you sure you want to Exit without Saving?", MsgBoxStyle.OkCancel)
        If ExitwithoutsaveResult = MsgBoxResult.Ok Then
            Me.Close()
        End If
    End Sub

    Public Sub Button_SaveConfigExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SaveConfigExit.Click

        'so we can save this reg setting for the next startup
        If RadioButton1200.Checked = True Then
            My.Settings.baudrateconfig = 1200
        ElseIf RadioButton2400.Checked = True Then
            My.Settings.baudrateconfig = 2400
        ElseIf RadioButton4800.Checked = True Then
            My.Settings.baudrateconfig = 4800
        ElseIf RadioButton9600.Checked = True Then
            My.Settings.baudrateconfig = 9600
        ElseIf RadioButton14400.Checked = True Then
            My.Settings.baudrateconfig = 14400
        ElseIf RadioButton19200.Checked = True Then
            My.Settings.baudrateconfig = 19200
        End If
        ' NumericUpDown.Value is a Decimal, so it is implicitly narrowed to Integer here.
        Dim portnumberselected As Integer = NumericUpDown_ComPortNumber.Value
        My.Settings.comportconfig = portnumberselected 'so we can save this reg setting for the next startup
        My.Settings.autoopenport = CheckBox_AutoOpenComPort.Checked  'this saves the checbox value for autoopenport on startup
        My.Settings.KissModeON = CheckBox_KISSmode.Checked
        My.Settings.TelnetKissMode = ChkbxTelnetKiss.Checked
        My.Settings.licensekeyname = TextBoxLicenseKeyNAME.Text
        My.Settings.licensekeynumber = TextBoxLicenseKeyNUMBER.Text
        My.Settings.TelnetURL = TextBoxTelnetURL.Text
        My.Settings.TelnetPort = TextBoxTelnetPort.Text
        My.Settings.TelnetLoginName = TextBoxTelnetLoginName.Text
        My.Settings.TelnetLoginPassword = TextBoxTelnetLoginPassword.Text
        My.Settings.TelnetAddedServerCommands = TextBoxTelnetAddedServerCommands.Text
        My.Settings.datafilefolder = Label_SelectedDatafilePath.Text
        My.Settings.savelogfileconfig = CheckBox_LogFileSaving.Checked
        ' Each map flag stores the Checked state of its own radio button, so together they record
        ' which map target was chosen.
        My.Settings.SendToOzi = RadioButtonSendToOziMap.Checked   'only one of these can be ON at a time
        My.Settings.SendToNGTopo = RadioButtonSendToNGTopoMap.Checked 'only one of these can be ON at a time
        My.Settings.SendToTNstd = RadioButtonSendToTNstdMap.Checked
        My.Settings.SendToTNpro = RadioButtonSendToTNproMap.Checked
        My.Settings.SendToGBC = RadioButtonSendToGarminBC.Checked
        My.Settings.SendToOFF = RadioButtonTurnOffAllMapPosting.Checked
        ' ozisymbol holds the stored symbol until ButtonOziOptions_Click changes it.
        My.Settings.OziOptions = ozisymbol
        My.Settings.TracksWithLines = CheckBox_LeaveTracksWithLines.Checked
        My.Settings.TracksOnly = CheckBox_LeaveTracks.Checked
        My.Settings.UseTactical = CheckboxMapTacticalNames.Checked
        ' Another Decimal from a NumericUpDown, stored as the sendkey sleep setting.
        My.Settings.SendkeySleepValue = NumericUpDownSendkeySleepNumber.Value
        My.Settings.AutoImportON = RadioButtonTimedRun.Checked
        My.Settings.MapPgmNameOverride = TextBoxConfigMapPgmProcessNameOverride.Text
        My.Settings.AllowMsgs = CheckBoxAllowMessages.Checked
        My.Settings.PreventDupes = CheckBoxPreventDupes.Checked
        My.Settings.ShowProcessingDetail = CheckBoxShowProcessingDetail.Checked
        My.Settings.CaptureAll = CheckBoxCaptureAll.Checked
        ' These three run after the text-box assignments above. They overwrite TelnetURL,
        ' TelnetPort and TelnetAddedServerCommands with the combo box text, so the combo boxes
        ' win.
        SaveComboBox()
        SaveComboBoxPort()
        SaveComboBoxServerCmds()

        ' Settings are persisted first, and only then are the main form's LoadConfiguration,
        ' CheckRegistration and captureAllLabel called, in that order.
        My.Settings.Save()
        My.Forms.Dmapper3Form1.LoadConfiguration()
        My.Forms.Dmapper3Form1.CheckRegistration()
        My.Forms.Dmapper3Form1.captureAllLabel()
        ' Close raises FormClosing, which re-enables the main form.
        Me.Close()
    End Sub

    Private Sub FormConfiguration_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This runs for every way of closing: save, exit without save and the window's close box.
        ' So the disable done in Load is always undone.
        My.Forms.Dmapper3Form1.Enabled = True 'this makes the main menu active again when the config form is closed and the disabling makes the main menu inactive to prevent accidental updating of main form selections
    End Sub

    Private Sub FormConfiguration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Offsets the dialog 30 pixels down and 5 to the right of the main form's top-left corner.
        Me.Top = My.Forms.Dmapper3Form1.Top + 30
        Me.Left = My.Forms.Dmapper3Form1.Left + 5
        My.Forms.Dmapper3Form1.Enabled = False 'this makes the main menu inactive to prevent accidental updating of main form selections
        ' The main form reloads its configuration before the combo boxes are filled from
        ' My.Settings.
        My.Forms.Dmapper3Form1.LoadConfiguration()
        PopulateComboBox()
        PopulateComboBoxPort()
        PopulateComboBoxServerCmds()
    End Sub

    Private Sub LinkLabelAPRSisFILTERS_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelAPRSisFILTERS.LinkClicked
        ' Any failure to launch the browser is swallowed silently.
        Try
            System.Diagnostics.Process.Start("http://aprs2.net/wiki/pmwiki.php/Main/FilterGuide")
        Catch
        End Try
    End Sub

    Private Sub Button_ConfigDataFilePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ConfigDataFilePath.Click
        ' The dialog opens at the saved folder, not at a folder picked earlier in this session and
        ' not yet saved.
        FolderBrowserDialog_ConfigDatafileFolder.SelectedPath = My.Settings.datafilefolder
        Dim folderresult As DialogResult = FolderBrowserDialog_ConfigDatafileFolder.ShowDialog()
        If folderresult = DialogResult.OK Then
            ' Only the label changes here; the setting is written from the label when the user
            ' saves.
            Label_SelectedDatafilePath.Text = FolderBrowserDialog_ConfigDatafileFolder.SelectedPath
        End If
    End Sub

    Private Sub ButtonMainPgmColorBackground_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMainPgmColorBackground.Click

        Dim ColorTheBackground As DialogResult = ColorDialog1.ShowDialog()

        ' Applied only when the dialog is closed with OK. It is not saved to settings.
        If ColorTheBackground = DialogResult.OK Then My.Forms.Dmapper3Form1.BackColor = ColorDialog1.Color

    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, and this handler does not test
    ''' Checked, so it also runs when Ozi is deselected. For Ozi it turns the import group and post
    ''' button off, forces stop-macro, and clears and hides the track and tactical-name options.
    ''' </summary>
    Private Sub RadioButtonSendToOziMap_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonSendToOziMap.CheckedChanged
        ConfigMapOptionSelectionON("FALSE")
        CheckBox_LeaveTracks.Checked = False
        CheckBox_LeaveTracks.Visible = False
        CheckBox_LeaveTracksWithLines.Visible = False
        CheckboxMapTacticalNames.Visible = False
        CheckBox_LeaveTracks.Enabled = False
        CheckBox_LeaveTracksWithLines.Enabled = False
    End Sub

    ''' <summary>
    ''' Turns on import, shows tactical names, but clears and hides both track options.
    ''' </summary>
    Private Sub RadioButtonSendToNGTopoMap_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonSendToNGTopoMap.CheckedChanged
        ConfigMapOptionSelectionON("TRUE")
        CheckBox_LeaveTracks.Checked = False
        CheckBox_LeaveTracks.Visible = False
        CheckBox_LeaveTracksWithLines.Visible = False
        CheckboxMapTacticalNames.Visible = True
        CheckBox_LeaveTracks.Enabled = False
        CheckBox_LeaveTracksWithLines.Enabled = False
    End Sub

    ''' <summary>
    ''' Shows and enables both track options for this target.
    ''' </summary>
    Private Sub RadioButtonSendToTNstdMap_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonSendToTNstdMap.CheckedChanged
        ConfigMapOptionSelectionON("TRUE")
        CheckBox_LeaveTracks.Visible = True
        CheckBox_LeaveTracksWithLines.Visible = True
        CheckboxMapTacticalNames.Visible = True
        CheckBox_LeaveTracks.Enabled = True
        CheckBox_LeaveTracksWithLines.Enabled = True
        ' Makes sure one track option is set. For example, if both are unchecked, tracks-only
        ' becomes checked; if lines was already checked, nothing changes.
        If CheckBox_LeaveTracks.Checked = False And CheckBox_LeaveTracksWithLines.Checked = False Then
            CheckBox_LeaveTracks.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same as the TN std target, except no default track option is forced.
    ''' </summary>
    Private Sub RadioButtonSendToTNproMap_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonSendToTNproMap.CheckedChanged
        ConfigMapOptionSelectionON("TRUE")
        CheckBox_LeaveTracks.Visible = True
        CheckBox_LeaveTracksWithLines.Visible = True
        CheckboxMapTacticalNames.Visible = True
        CheckBox_LeaveTracks.Enabled = True
        CheckBox_LeaveTracksWithLines.Enabled = True
    End Sub

    Private Sub RadioButtonSendToGarminBC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonSendToGarminBC.CheckedChanged
        ' Tracks-only is forced on and shown but locked (disabled), and the lines option is
        ' hidden.
        ConfigMapOptionSelectionON("TRUE")
        CheckBox_LeaveTracks.Visible = True
        CheckBox_LeaveTracksWithLines.Visible = False
        CheckboxMapTacticalNames.Visible = True
        CheckBox_LeaveTracks.Checked = True
        CheckBox_LeaveTracks.Enabled = False
        CheckBox_LeaveTracksWithLines.Enabled = False
    End Sub

    ''' <summary>
    ''' Turns import off and forces stop-macro, but leaves the track checkboxes as they are.
    ''' </summary>
    Private Sub RadioButtonTurnOffAllMapPosting_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTurnOffAllMapPosting.CheckedChanged
        ConfigMapOptionSelectionON("FALSE")
    End Sub

    ''' <summary>
    ''' The two track checkboxes are kept mutually exclusive: checking one unchecks the other, while
    ''' unchecking one leaves both unchecked. Setting Checked to its current value raises no new
    ''' CheckedChanged, so the pair does not loop.
    ''' </summary>
    Private Sub CheckBox_LeaveTracks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_LeaveTracks.CheckedChanged
        If CheckBox_LeaveTracks.Checked = True Then
            CheckBox_LeaveTracks.Checked = True
            CheckBox_LeaveTracksWithLines.Checked = False
        End If
    End Sub

    Private Sub CheckBox_LeaveTracksWithLines_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_LeaveTracksWithLines.CheckedChanged
        If CheckBox_LeaveTracksWithLines.Checked = True Then
            CheckBox_LeaveTracks.Checked = False
            CheckBox_LeaveTracksWithLines.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' timedOption is untyped and is compared with the string "TRUE". Any other value, including
    ''' "FALSE", takes the second branch, which also resets the import choice to stop-macro.
    ''' </summary>
    Private Sub ConfigMapOptionSelectionON(ByVal timedOption)
        If timedOption = "TRUE" Then
            GroupBoxConfigMapImportEventOnOFF.Enabled = True
            My.Forms.Dmapper3Form1.ButtonPostToMap.Visible = True
        Else
            GroupBoxConfigMapImportEventOnOFF.Enabled = False
            My.Forms.Dmapper3Form1.ButtonPostToMap.Visible = False
            RadioButtonStopMacro.Checked = True
        End If
    End Sub

    Private Sub RadioButtonTimedRun_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTimedRun.CheckedChanged

        ' This acts on the main form at once, before any save. Each start resets the countdown
        ' label to 60, which is converted to text.
        If RadioButtonTimedRun.Checked = True Then
            My.Forms.Dmapper3Form1.TimerAutoImportCountdownbox.Start()
            My.Forms.Dmapper3Form1.LabelMapImportCountdownbox.Visible = True
            My.Forms.Dmapper3Form1.LabelMapImportCountdownbox.Text = 60

        Else
            My.Forms.Dmapper3Form1.TimerAutoImportCountdownbox.Stop()
            My.Forms.Dmapper3Form1.LabelMapImportCountdownbox.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' These initializers read OziOptions once, when the form instance is created. ozisymbol is
    ''' what Save writes back; ozidefaultsymbol is the prompt's starting value and is not changed by
    ''' later entries.
    ''' </summary>
    Dim ozisymbol = My.Settings.OziOptions
    Dim ozidefaultsymbol = My.Settings.OziOptions
    ''' <summary>
    ''' Scratch array shared by the three Populate methods, overwritten on each call.
    ''' </summary>
    Dim comboboxarray As Array

    Private Sub ButtonOziOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOziOptions.Click

        ' An empty stored symbol gives the prompt a default of "0".
        If ozidefaultsymbol = "" Then ozidefaultsymbol = "0"

        ozisymbol = ozidefaultsymbol

        ' InputBox returns an empty string when the user cancels or enters nothing.
        ozisymbol = InputBox("Waypoint Symbol - Enter the desired Ozi waypoint symbol (number) from the list provided in Ozi waypoint properties." & vbLf & vbLf _
                          & "Note: You may need to change [Display Format] in" & vbLf & "Ozi's Waypoint Properties settings.", "Ozi Options", ozidefaultsymbol)

        If ozisymbol Is "" Then ozisymbol = ozidefaultsymbol
    End Sub

    Private Sub PopulateComboBox()

        ' Index 0 is always the "Add New Item" sentinel, so the matching Save routine starts at
        ' index 1 to skip it.
        ComboBoxTelnetURL.Items.Clear()
        ComboBoxTelnetURL.Items.Add("Add New Item")
        ' The stored string ends with a comma, so Split yields a trailing empty item; for example,
        ' "a,b," becomes "a", "b", "". That blank item is added to the list, but Save skips
        ' blanks, so blanks never build up.
        comboboxarray = (My.Settings.TelnetURLcombo.ToString).Split(",")
        ComboBoxTelnetURL.Items.AddRange(comboboxarray)
        ComboBoxTelnetURL.Text = My.Settings.TelnetURL
    End Sub

    Private Sub SaveComboBox()

        ' A VB array bound is the upper index, so the array holds exactly Items.Count elements.
        ' Declared without a type, it is an Object array.
        Dim ItemstoSave(Me.ComboBoxTelnetURL.Items.Count - 1)
        My.Settings.TelnetURLcombo = ""

        Me.ComboBoxTelnetURL.Items.CopyTo(ItemstoSave, 0)

        ' Starts at 1 to skip the sentinel, drops blanks and appends a comma after each kept item.
        ' For example, items "Add New Item", "h1", "", "h2" give "h1,h2,".
        For i As Integer = 1 To ItemstoSave.Length - 1
            If Not (ItemstoSave(i) = "") Then My.Settings.TelnetURLcombo += (ItemstoSave(i) & ",")

        Next

        ' This overwrites the value assigned from TextBoxTelnetURL during save.
        My.Settings.TelnetURL = Me.ComboBoxTelnetURL.Text

    End Sub

    Private Sub BtnDeleteComboItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteComboItem.Click
        Dim DeleteHistoryResult As MsgBoxResult = MsgBox("Are you sure you want to delete the item " & ComboBoxTelnetURL.Text & "?", MsgBoxStyle.YesNo)
        If DeleteHistoryResult = MsgBoxResult.Yes Then
            ComboBoxTelnetURL.Items.Remove(ComboBoxTelnetURL.SelectedItem)
        End If
    End Sub

    Private Sub ComboBoxTelnetURL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTelnetURL.SelectedIndexChanged
        ' Picking the sentinel prompts for a new entry. A cancelled prompt returns an empty
        ' string, which is still added and shown as a blank item; Save later drops it.
        If ComboBoxTelnetURL.Text = "Add New Item" Then
            Dim NewComboBoxitem As String = InputBox("Enter desired information:", "Add Item")
            ComboBoxTelnetURL.Items.Add(NewComboBoxitem)
            ' The new text no longer equals the sentinel, so any SelectedIndexChanged this raises
            ' does not prompt again.
            ComboBoxTelnetURL.Text = NewComboBoxitem
        End If
    End Sub

    Private Sub ComboBoxTelnetPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTelnetPort.SelectedIndexChanged
        If ComboBoxTelnetPort.Text = "Add New Item" Then
            ' Same add flow as the URL list; a cancelled prompt adds a blank item.
            Dim NewComboBoxitem As String = InputBox("Enter desired Port number information:", "Add Item")
            ComboBoxTelnetPort.Items.Add(NewComboBoxitem)
            ComboBoxTelnetPort.Text = NewComboBoxitem
        End If
    End Sub

    Private Sub ButtonDeleteComboPortItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteComboPortItem.Click
        Dim DeleteHistoryResult As MsgBoxResult = MsgBox("Are you sure you want to delete the item " & ComboBoxTelnetPort.Text & "?", MsgBoxStyle.YesNo)
        If DeleteHistoryResult = MsgBoxResult.Yes Then
            ComboBoxTelnetPort.Items.Remove(ComboBoxTelnetPort.SelectedItem)
        End If
    End Sub

    Private Sub PopulateComboBoxPort()

        ComboBoxTelnetPort.Items.Clear()
        ComboBoxTelnetPort.Items.Add("Add New Item")
        ' The same trailing-comma split as the URL list.
        comboboxarray = (My.Settings.TelnetPORTcombo.ToString).Split(",")
        ComboBoxTelnetPort.Items.AddRange(comboboxarray)
        ComboBoxTelnetPort.Text = My.Settings.TelnetPort

    End Sub

    Private Sub SaveComboBoxPort()

        Dim ItemstoSave(Me.ComboBoxTelnetPort.Items.Count - 1)
        My.Settings.TelnetPORTcombo = ""

        Me.ComboBoxTelnetPort.Items.CopyTo(ItemstoSave, 0)

        ' Same encoding as SaveComboBox, applied to the port history.
        For i As Integer = 1 To ItemstoSave.Length - 1
            If Not (ItemstoSave(i) = "") Then My.Settings.TelnetPORTcombo += (ItemstoSave(i) & ",")
        Next

        ' This overwrites the value assigned from TextBoxTelnetPort during save.
        My.Settings.TelnetPort = Me.ComboBoxTelnetPort.Text

    End Sub

    Private Sub ComboBoxTelnetServerCmds_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTelnetAddedServerCommands.SelectedIndexChanged

        If ComboBoxTelnetAddedServerCommands.Text = "Add New Item" Then
            Dim NewComboBoxitem As String = InputBox("Enter desired Server Command information:", "Add Item")
            ' In VB an empty string compares equal to Nothing, so a cancelled or empty entry exits
            ' here. Nothing is added, and the box text stays on the sentinel.
            If NewComboBoxitem = Nothing Then Exit Sub
            ComboBoxTelnetAddedServerCommands.Items.Add(NewComboBoxitem)
            ComboBoxTelnetAddedServerCommands.Text = NewComboBoxitem
        End If

    End Sub

    Private Sub ButtonDeleteComboServerCmdsItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteComboServerCommandItem.Click
        Dim DeleteHistoryResult As MsgBoxResult = MsgBox("Are you sure you want to delete the item " & ComboBoxTelnetAddedServerCommands.Text & "?", MsgBoxStyle.YesNo)

        If DeleteHistoryResult = MsgBoxResult.Yes Then
            ComboBoxTelnetAddedServerCommands.Items.Remove(ComboBoxTelnetAddedServerCommands.SelectedItem)
        End If

    End Sub

    Private Sub PopulateComboBoxServerCmds()
        ComboBoxTelnetAddedServerCommands.Items.Clear()
        ComboBoxTelnetAddedServerCommands.Items.Add("Add New Item")
        comboboxarray = (My.Settings.TelnetSERVERcmdCombo.ToString).Split(",")
        ComboBoxTelnetAddedServerCommands.Items.AddRange(comboboxarray)
        ' Stops the sentinel text from being shown as a chosen command when it was saved after an
        ' empty add.
        If My.Settings.TelnetAddedServerCommands = "Add New Item" Then My.Settings.TelnetAddedServerCommands = ""
        ComboBoxTelnetAddedServerCommands.Text = My.Settings.TelnetAddedServerCommands
    End Sub

    Private Sub SaveComboBoxServerCmds()
        Dim ItemstoSave(Me.ComboBoxTelnetAddedServerCommands.Items.Count - 1)
        My.Settings.TelnetSERVERcmdCombo = ""
        Me.ComboBoxTelnetAddedServerCommands.Items.CopyTo(ItemstoSave, 0)

        For i As Integer = 1 To ItemstoSave.Length - 1
            ' Same encoding as SaveComboBox, applied to the server-command history.
            If Not (ItemstoSave(i) = "") Then My.Settings.TelnetSERVERcmdCombo += (ItemstoSave(i) & ",")
        Next

        My.Settings.TelnetAddedServerCommands = Me.ComboBoxTelnetAddedServerCommands.Text

    End Sub

    Private Sub ButtonUseDefaultDataPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUseDefaultDataPath.Click
        ' The setting changes immediately, not only at save, and the label is updated to match.
        ' My.Settings.Save is still called only by the save button.
        My.Settings.datafilefolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Dmapper3Datafiles"
        Label_SelectedDatafilePath.Text = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Dmapper3Datafiles"
    End Sub

    ''' <summary>
    ''' The Click event fires for user clicks, not for code setting Checked, and the note appears
    ''' only when the box ends up checked.
    ''' </summary>
    Private Sub CheckBoxCaptureAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxCaptureAll.Click
        If CheckBoxCaptureAll.Checked = True Then MsgBox("NOTE:Selecting this option will overwrite any data in the highest lettered row and replace it with any new position strings that aren't already designated in callsign boxes.", MsgBoxStyle.Information)
    End Sub
End Class
