<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConfiguration
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConfiguration))
        Me.Button_ExitConfigNoSave = New System.Windows.Forms.Button()
        Me.Button_SaveConfigExit = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog_ConfigDatafileFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.FolderBrowserDialog_DataFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.CheckboxMapTacticalNames = New System.Windows.Forms.CheckBox()
        Me.CheckBox_LeaveTracksWithLines = New System.Windows.Forms.CheckBox()
        Me.LabelMapOptions = New System.Windows.Forms.Label()
        Me.ButtonOziOptions = New System.Windows.Forms.Button()
        Me.CheckBox_LeaveTracks = New System.Windows.Forms.CheckBox()
        Me.GroupBoxMappingConfigTab = New System.Windows.Forms.GroupBox()
        Me.RadioButtonSendToGarminBC = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTurnOffAllMapPosting = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSendToTNproMap = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSendToTNstdMap = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSendToNGTopoMap = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSendToOziMap = New System.Windows.Forms.RadioButton()
        Me.GroupBoxConfigMapImportEventOnOFF = New System.Windows.Forms.GroupBox()
        Me.RadioButtonStopMacro = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTimedRun = New System.Windows.Forms.RadioButton()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.CheckBoxCaptureAll = New System.Windows.Forms.CheckBox()
        Me.CheckBoxShowProcessingDetail = New System.Windows.Forms.CheckBox()
        Me.CheckBoxPreventDupes = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAllowMessages = New System.Windows.Forms.CheckBox()
        Me.ButtonMainPgmColorBackground = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ButtonUseDefaultDataPath = New System.Windows.Forms.Button()
        Me.Label_configscreendatafilepathlabel = New System.Windows.Forms.Label()
        Me.Label_SelectedDatafilePath = New System.Windows.Forms.Label()
        Me.Button_ConfigDataFilePath = New System.Windows.Forms.Button()
        Me.CheckBox_LogFileSaving = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.LabelRestartAfterRegistrationChange = New System.Windows.Forms.Label()
        Me.LabelLicenseKeyEntryINSTRUCTIONS = New System.Windows.Forms.Label()
        Me.LabelLicenseKeyNUMBER = New System.Windows.Forms.Label()
        Me.TextBoxLicenseKeyNUMBER = New System.Windows.Forms.TextBox()
        Me.TextBoxLicenseKeyNAME = New System.Windows.Forms.TextBox()
        Me.LabelLicenseKeyNAME = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ChkbxTelnetKiss = New System.Windows.Forms.CheckBox()
        Me.ButtonDeleteComboServerCommandItem = New System.Windows.Forms.Button()
        Me.ComboBoxTelnetAddedServerCommands = New System.Windows.Forms.ComboBox()
        Me.ButtonDeleteComboPortItem = New System.Windows.Forms.Button()
        Me.ComboBoxTelnetPort = New System.Windows.Forms.ComboBox()
        Me.BtnDeleteComboItem = New System.Windows.Forms.Button()
        Me.ComboBoxTelnetURL = New System.Windows.Forms.ComboBox()
        Me.LinkLabelAPRSisFILTERS = New System.Windows.Forms.LinkLabel()
        Me.LabelTelnetAddedServerCommands = New System.Windows.Forms.Label()
        Me.TextBoxTelnetAddedServerCommands = New System.Windows.Forms.TextBox()
        Me.TextBoxTelnetLoginPassword = New System.Windows.Forms.TextBox()
        Me.TextBoxTelnetLoginName = New System.Windows.Forms.TextBox()
        Me.TextBoxTelnetPort = New System.Windows.Forms.TextBox()
        Me.TextBoxTelnetURL = New System.Windows.Forms.TextBox()
        Me.LabelTelnetLoginPassword = New System.Windows.Forms.Label()
        Me.LabelTelnetLoginName = New System.Windows.Forms.Label()
        Me.LabelTelnetPort = New System.Windows.Forms.Label()
        Me.LabelTelnetURL = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_KISSmode = New System.Windows.Forms.CheckBox()
        Me.CheckBox_AutoOpenComPort = New System.Windows.Forms.CheckBox()
        Me.Label_SetBaud = New System.Windows.Forms.Label()
        Me.RadioButton2400 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1200 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RadioButton4800 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadioButton9600 = New System.Windows.Forms.RadioButton()
        Me.NumericUpDown_ComPortNumber = New System.Windows.Forms.NumericUpDown()
        Me.RadioButton19200 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14400 = New System.Windows.Forms.RadioButton()
        Me.TabControlConfiguration = New System.Windows.Forms.TabControl()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.LabelTextBoxDataFileOverride = New System.Windows.Forms.Label()
        Me.TextBoxDataFileOverride = New System.Windows.Forms.TextBox()
        Me.LabelTextBoxConfigMapPgmProcessNameOverride = New System.Windows.Forms.Label()
        Me.TextBoxConfigMapPgmProcessNameOverride = New System.Windows.Forms.TextBox()
        Me.LabelNumericUpDownSendkeySleepNumber = New System.Windows.Forms.Label()
        Me.NumericUpDownSendkeySleepNumber = New System.Windows.Forms.NumericUpDown()
        Me.LabelAdvancedConfig = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage6.SuspendLayout()
        Me.GroupBoxMappingConfigTab.SuspendLayout()
        Me.GroupBoxConfigMapImportEventOnOFF.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDown_ComPortNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlConfiguration.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        CType(Me.NumericUpDownSendkeySleepNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button_ExitConfigNoSave
        '
        Me.Button_ExitConfigNoSave.AutoSize = True
        Me.Button_ExitConfigNoSave.Location = New System.Drawing.Point(69, 407)
        Me.Button_ExitConfigNoSave.Margin = New System.Windows.Forms.Padding(2)
        Me.Button_ExitConfigNoSave.Name = "Button_ExitConfigNoSave"
        Me.Button_ExitConfigNoSave.Size = New System.Drawing.Size(138, 24)
        Me.Button_ExitConfigNoSave.TabIndex = 13
        Me.Button_ExitConfigNoSave.Text = "Exit Config without saving"
        Me.Button_ExitConfigNoSave.UseVisualStyleBackColor = True
        '
        'Button_SaveConfigExit
        '
        Me.Button_SaveConfigExit.AutoSize = True
        Me.Button_SaveConfigExit.Location = New System.Drawing.Point(69, 379)
        Me.Button_SaveConfigExit.Margin = New System.Windows.Forms.Padding(2)
        Me.Button_SaveConfigExit.Name = "Button_SaveConfigExit"
        Me.Button_SaveConfigExit.Size = New System.Drawing.Size(138, 24)
        Me.Button_SaveConfigExit.TabIndex = 12
        Me.Button_SaveConfigExit.Text = "SAVE / Exit Config"
        Me.Button_SaveConfigExit.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(149, 17)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "LICENSE KEY *NAME*"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(6, 27)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(261, 20)
        Me.TextBox1.TabIndex = 0
        '
        'FolderBrowserDialog_ConfigDatafileFolder
        '
        Me.FolderBrowserDialog_ConfigDatafileFolder.Description = "Select folder to store Dweather DATA FILES"
        Me.FolderBrowserDialog_ConfigDatafileFolder.RootFolder = System.Environment.SpecialFolder.DesktopDirectory
        '
        'FolderBrowserDialog_DataFolder
        '
        Me.FolderBrowserDialog_DataFolder.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'TabPage6
        '
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.BackColor = System.Drawing.SystemColors.ControlDark
        Me.TabPage6.Controls.Add(Me.CheckboxMapTacticalNames)
        Me.TabPage6.Controls.Add(Me.CheckBox_LeaveTracksWithLines)
        Me.TabPage6.Controls.Add(Me.LabelMapOptions)
        Me.TabPage6.Controls.Add(Me.ButtonOziOptions)
        Me.TabPage6.Controls.Add(Me.CheckBox_LeaveTracks)
        Me.TabPage6.Controls.Add(Me.GroupBoxMappingConfigTab)
        Me.TabPage6.Controls.Add(Me.GroupBoxConfigMapImportEventOnOFF)
        Me.TabPage6.Location = New System.Drawing.Point(4, 49)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage6.Size = New System.Drawing.Size(261, 322)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Mapping"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'CheckboxMapTacticalNames
        '
        Me.CheckboxMapTacticalNames.AutoSize = True
        Me.CheckboxMapTacticalNames.Location = New System.Drawing.Point(8, 211)
        Me.CheckboxMapTacticalNames.Name = "CheckboxMapTacticalNames"
        Me.CheckboxMapTacticalNames.Size = New System.Drawing.Size(170, 17)
        Me.CheckboxMapTacticalNames.TabIndex = 15
        Me.CheckboxMapTacticalNames.Text = "Post TACTICAL names to map"
        Me.CheckboxMapTacticalNames.UseVisualStyleBackColor = True
        '
        'CheckBox_LeaveTracksWithLines
        '
        Me.CheckBox_LeaveTracksWithLines.AutoSize = True
        Me.CheckBox_LeaveTracksWithLines.Location = New System.Drawing.Point(8, 189)
        Me.CheckBox_LeaveTracksWithLines.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBox_LeaveTracksWithLines.Name = "CheckBox_LeaveTracksWithLines"
        Me.CheckBox_LeaveTracksWithLines.Size = New System.Drawing.Size(195, 17)
        Me.CheckBox_LeaveTracksWithLines.TabIndex = 14
        Me.CheckBox_LeaveTracksWithLines.Text = "Leave TRACKS w/connecting lines"
        Me.CheckBox_LeaveTracksWithLines.UseVisualStyleBackColor = True
        '
        'LabelMapOptions
        '
        Me.LabelMapOptions.AutoSize = True
        Me.LabelMapOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMapOptions.Location = New System.Drawing.Point(212, 5)
        Me.LabelMapOptions.Name = "LabelMapOptions"
        Me.LabelMapOptions.Size = New System.Drawing.Size(43, 13)
        Me.LabelMapOptions.TabIndex = 5
        Me.LabelMapOptions.Text = "Options"
        '
        'ButtonOziOptions
        '
        Me.ButtonOziOptions.Location = New System.Drawing.Point(222, 21)
        Me.ButtonOziOptions.Name = "ButtonOziOptions"
        Me.ButtonOziOptions.Size = New System.Drawing.Size(33, 22)
        Me.ButtonOziOptions.TabIndex = 13
        Me.ButtonOziOptions.Text = "Ozi"
        Me.ButtonOziOptions.UseVisualStyleBackColor = True
        '
        'CheckBox_LeaveTracks
        '
        Me.CheckBox_LeaveTracks.AutoSize = True
        Me.CheckBox_LeaveTracks.Location = New System.Drawing.Point(8, 168)
        Me.CheckBox_LeaveTracks.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBox_LeaveTracks.Name = "CheckBox_LeaveTracks"
        Me.CheckBox_LeaveTracks.Size = New System.Drawing.Size(223, 17)
        Me.CheckBox_LeaveTracks.TabIndex = 12
        Me.CheckBox_LeaveTracks.Text = "Leave TRACKS (Keep previous positions)"
        Me.CheckBox_LeaveTracks.UseVisualStyleBackColor = True
        '
        'GroupBoxMappingConfigTab
        '
        Me.GroupBoxMappingConfigTab.Controls.Add(Me.RadioButtonSendToGarminBC)
        Me.GroupBoxMappingConfigTab.Controls.Add(Me.RadioButtonTurnOffAllMapPosting)
        Me.GroupBoxMappingConfigTab.Controls.Add(Me.RadioButtonSendToTNproMap)
        Me.GroupBoxMappingConfigTab.Controls.Add(Me.RadioButtonSendToTNstdMap)
        Me.GroupBoxMappingConfigTab.Controls.Add(Me.RadioButtonSendToNGTopoMap)
        Me.GroupBoxMappingConfigTab.Controls.Add(Me.RadioButtonSendToOziMap)
        Me.GroupBoxMappingConfigTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxMappingConfigTab.Location = New System.Drawing.Point(4, 5)
        Me.GroupBoxMappingConfigTab.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBoxMappingConfigTab.Name = "GroupBoxMappingConfigTab"
        Me.GroupBoxMappingConfigTab.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBoxMappingConfigTab.Size = New System.Drawing.Size(216, 159)
        Me.GroupBoxMappingConfigTab.TabIndex = 7
        Me.GroupBoxMappingConfigTab.TabStop = False
        Me.GroupBoxMappingConfigTab.Text = "Send data to...."
        '
        'RadioButtonSendToGarminBC
        '
        Me.RadioButtonSendToGarminBC.AutoSize = True
        Me.RadioButtonSendToGarminBC.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonSendToGarminBC.Location = New System.Drawing.Point(4, 108)
        Me.RadioButtonSendToGarminBC.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioButtonSendToGarminBC.Name = "RadioButtonSendToGarminBC"
        Me.RadioButtonSendToGarminBC.Size = New System.Drawing.Size(144, 21)
        Me.RadioButtonSendToGarminBC.TabIndex = 5
        Me.RadioButtonSendToGarminBC.Text = "Garmin BaseCamp" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButtonSendToGarminBC.UseVisualStyleBackColor = True
        '
        'RadioButtonTurnOffAllMapPosting
        '
        Me.RadioButtonTurnOffAllMapPosting.AutoSize = True
        Me.RadioButtonTurnOffAllMapPosting.Checked = True
        Me.RadioButtonTurnOffAllMapPosting.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonTurnOffAllMapPosting.Location = New System.Drawing.Point(3, 133)
        Me.RadioButtonTurnOffAllMapPosting.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioButtonTurnOffAllMapPosting.Name = "RadioButtonTurnOffAllMapPosting"
        Me.RadioButtonTurnOffAllMapPosting.Size = New System.Drawing.Size(186, 21)
        Me.RadioButtonTurnOffAllMapPosting.TabIndex = 4
        Me.RadioButtonTurnOffAllMapPosting.TabStop = True
        Me.RadioButtonTurnOffAllMapPosting.Text = "Turn OFF all map posting"
        Me.RadioButtonTurnOffAllMapPosting.UseVisualStyleBackColor = True
        '
        'RadioButtonSendToTNproMap
        '
        Me.RadioButtonSendToTNproMap.AutoSize = True
        Me.RadioButtonSendToTNproMap.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonSendToTNproMap.Location = New System.Drawing.Point(4, 83)
        Me.RadioButtonSendToTNproMap.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioButtonSendToTNproMap.Name = "RadioButtonSendToTNproMap"
        Me.RadioButtonSendToTNproMap.Size = New System.Drawing.Size(200, 21)
        Me.RadioButtonSendToTNproMap.TabIndex = 3
        Me.RadioButtonSendToTNproMap.Text = "Terrain Navigator 6+ or Pro"
        Me.RadioButtonSendToTNproMap.UseVisualStyleBackColor = True
        '
        'RadioButtonSendToTNstdMap
        '
        Me.RadioButtonSendToTNstdMap.AutoSize = True
        Me.RadioButtonSendToTNstdMap.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonSendToTNstdMap.Location = New System.Drawing.Point(4, 61)
        Me.RadioButtonSendToTNstdMap.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioButtonSendToTNstdMap.Name = "RadioButtonSendToTNstdMap"
        Me.RadioButtonSendToTNstdMap.Size = New System.Drawing.Size(200, 21)
        Me.RadioButtonSendToTNstdMap.TabIndex = 2
        Me.RadioButtonSendToTNstdMap.Text = "Terrain Navigator Std Ver 5"
        Me.RadioButtonSendToTNstdMap.UseVisualStyleBackColor = True
        '
        'RadioButtonSendToNGTopoMap
        '
        Me.RadioButtonSendToNGTopoMap.AutoSize = True
        Me.RadioButtonSendToNGTopoMap.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonSendToNGTopoMap.Location = New System.Drawing.Point(4, 39)
        Me.RadioButtonSendToNGTopoMap.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioButtonSendToNGTopoMap.Name = "RadioButtonSendToNGTopoMap"
        Me.RadioButtonSendToNGTopoMap.Size = New System.Drawing.Size(130, 21)
        Me.RadioButtonSendToNGTopoMap.TabIndex = 1
        Me.RadioButtonSendToNGTopoMap.Text = "Nat Geo TOPO! "
        Me.RadioButtonSendToNGTopoMap.UseVisualStyleBackColor = True
        '
        'RadioButtonSendToOziMap
        '
        Me.RadioButtonSendToOziMap.AutoSize = True
        Me.RadioButtonSendToOziMap.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonSendToOziMap.Location = New System.Drawing.Point(4, 17)
        Me.RadioButtonSendToOziMap.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioButtonSendToOziMap.Name = "RadioButtonSendToOziMap"
        Me.RadioButtonSendToOziMap.Size = New System.Drawing.Size(189, 21)
        Me.RadioButtonSendToOziMap.TabIndex = 0
        Me.RadioButtonSendToOziMap.Text = "OziExplorer (Live posting)"
        Me.RadioButtonSendToOziMap.UseVisualStyleBackColor = True
        '
        'GroupBoxConfigMapImportEventOnOFF
        '
        Me.GroupBoxConfigMapImportEventOnOFF.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.GroupBoxConfigMapImportEventOnOFF.Controls.Add(Me.RadioButtonStopMacro)
        Me.GroupBoxConfigMapImportEventOnOFF.Controls.Add(Me.RadioButtonTimedRun)
        Me.GroupBoxConfigMapImportEventOnOFF.Enabled = False
        Me.GroupBoxConfigMapImportEventOnOFF.Location = New System.Drawing.Point(8, 238)
        Me.GroupBoxConfigMapImportEventOnOFF.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBoxConfigMapImportEventOnOFF.Name = "GroupBoxConfigMapImportEventOnOFF"
        Me.GroupBoxConfigMapImportEventOnOFF.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBoxConfigMapImportEventOnOFF.Size = New System.Drawing.Size(192, 62)
        Me.GroupBoxConfigMapImportEventOnOFF.TabIndex = 6
        Me.GroupBoxConfigMapImportEventOnOFF.TabStop = False
        Me.GroupBoxConfigMapImportEventOnOFF.Text = "Auto Import On/Off"
        '
        'RadioButtonStopMacro
        '
        Me.RadioButtonStopMacro.AutoSize = True
        Me.RadioButtonStopMacro.Checked = True
        Me.RadioButtonStopMacro.Location = New System.Drawing.Point(13, 38)
        Me.RadioButtonStopMacro.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioButtonStopMacro.Name = "RadioButtonStopMacro"
        Me.RadioButtonStopMacro.Size = New System.Drawing.Size(109, 17)
        Me.RadioButtonStopMacro.TabIndex = 12
        Me.RadioButtonStopMacro.TabStop = True
        Me.RadioButtonStopMacro.Text = "Stop Timed event"
        Me.RadioButtonStopMacro.UseVisualStyleBackColor = True
        '
        'RadioButtonTimedRun
        '
        Me.RadioButtonTimedRun.AutoSize = True
        Me.RadioButtonTimedRun.Checked = My.MySettings.Default.AutoImportON
        Me.RadioButtonTimedRun.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "AutoImportON", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RadioButtonTimedRun.Location = New System.Drawing.Point(11, 17)
        Me.RadioButtonTimedRun.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioButtonTimedRun.Name = "RadioButtonTimedRun"
        Me.RadioButtonTimedRun.Size = New System.Drawing.Size(177, 17)
        Me.RadioButtonTimedRun.TabIndex = 10
        Me.RadioButtonTimedRun.Text = "Start Timed Auto-Import (60 sec)"
        Me.RadioButtonTimedRun.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Controls.Add(Me.CheckBoxCaptureAll)
        Me.TabPage5.Controls.Add(Me.CheckBoxShowProcessingDetail)
        Me.TabPage5.Controls.Add(Me.CheckBoxPreventDupes)
        Me.TabPage5.Controls.Add(Me.CheckBoxAllowMessages)
        Me.TabPage5.Controls.Add(Me.ButtonMainPgmColorBackground)
        Me.TabPage5.Location = New System.Drawing.Point(4, 49)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage5.Size = New System.Drawing.Size(261, 322)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Other"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'CheckBoxCaptureAll
        '
        Me.CheckBoxCaptureAll.AutoSize = True
        Me.CheckBoxCaptureAll.Location = New System.Drawing.Point(8, 86)
        Me.CheckBoxCaptureAll.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBoxCaptureAll.Name = "CheckBoxCaptureAll"
        Me.CheckBoxCaptureAll.Size = New System.Drawing.Size(196, 17)
        Me.CheckBoxCaptureAll.TabIndex = 4
        Me.CheckBoxCaptureAll.Text = "Capture ALL other strings to last row"
        Me.CheckBoxCaptureAll.UseVisualStyleBackColor = True
        '
        'CheckBoxShowProcessingDetail
        '
        Me.CheckBoxShowProcessingDetail.AutoSize = True
        Me.CheckBoxShowProcessingDetail.Location = New System.Drawing.Point(7, 65)
        Me.CheckBoxShowProcessingDetail.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBoxShowProcessingDetail.Name = "CheckBoxShowProcessingDetail"
        Me.CheckBoxShowProcessingDetail.Size = New System.Drawing.Size(210, 17)
        Me.CheckBoxShowProcessingDetail.TabIndex = 3
        Me.CheckBoxShowProcessingDetail.Text = "Show more detail of all incoming strings"
        Me.CheckBoxShowProcessingDetail.UseVisualStyleBackColor = True
        '
        'CheckBoxPreventDupes
        '
        Me.CheckBoxPreventDupes.AutoSize = True
        Me.CheckBoxPreventDupes.Checked = True
        Me.CheckBoxPreventDupes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxPreventDupes.Location = New System.Drawing.Point(8, 44)
        Me.CheckBoxPreventDupes.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBoxPreventDupes.Name = "CheckBoxPreventDupes"
        Me.CheckBoxPreventDupes.Size = New System.Drawing.Size(245, 17)
        Me.CheckBoxPreventDupes.TabIndex = 2
        Me.CheckBoxPreventDupes.Text = "Prevent dupe position strings from map posting"
        Me.CheckBoxPreventDupes.UseVisualStyleBackColor = True
        '
        'CheckBoxAllowMessages
        '
        Me.CheckBoxAllowMessages.AutoSize = True
        Me.CheckBoxAllowMessages.Checked = True
        Me.CheckBoxAllowMessages.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAllowMessages.Location = New System.Drawing.Point(7, 22)
        Me.CheckBoxAllowMessages.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBoxAllowMessages.Name = "CheckBoxAllowMessages"
        Me.CheckBoxAllowMessages.Size = New System.Drawing.Size(249, 17)
        Me.CheckBoxAllowMessages.TabIndex = 1
        Me.CheckBoxAllowMessages.Text = "Allow detection and display of APRS Messages"
        Me.CheckBoxAllowMessages.UseVisualStyleBackColor = True
        '
        'ButtonMainPgmColorBackground
        '
        Me.ButtonMainPgmColorBackground.Location = New System.Drawing.Point(26, 127)
        Me.ButtonMainPgmColorBackground.Margin = New System.Windows.Forms.Padding(2)
        Me.ButtonMainPgmColorBackground.Name = "ButtonMainPgmColorBackground"
        Me.ButtonMainPgmColorBackground.Size = New System.Drawing.Size(202, 41)
        Me.ButtonMainPgmColorBackground.TabIndex = 0
        Me.ButtonMainPgmColorBackground.Text = "TEST ONLY, will reset on restart Change Dmapper Background Color"
        Me.ButtonMainPgmColorBackground.UseVisualStyleBackColor = True
        Me.ButtonMainPgmColorBackground.Visible = False
        '
        'TabPage4
        '
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.BackColor = System.Drawing.SystemColors.ControlDark
        Me.TabPage4.Controls.Add(Me.ButtonUseDefaultDataPath)
        Me.TabPage4.Controls.Add(Me.Label_configscreendatafilepathlabel)
        Me.TabPage4.Controls.Add(Me.Label_SelectedDatafilePath)
        Me.TabPage4.Controls.Add(Me.Button_ConfigDataFilePath)
        Me.TabPage4.Controls.Add(Me.CheckBox_LogFileSaving)
        Me.TabPage4.Location = New System.Drawing.Point(4, 49)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage4.Size = New System.Drawing.Size(261, 322)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Data Files"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ButtonUseDefaultDataPath
        '
        Me.ButtonUseDefaultDataPath.Location = New System.Drawing.Point(4, 62)
        Me.ButtonUseDefaultDataPath.Name = "ButtonUseDefaultDataPath"
        Me.ButtonUseDefaultDataPath.Size = New System.Drawing.Size(123, 23)
        Me.ButtonUseDefaultDataPath.TabIndex = 16
        Me.ButtonUseDefaultDataPath.Text = "Reset to default path"
        Me.ButtonUseDefaultDataPath.UseVisualStyleBackColor = True
        '
        'Label_configscreendatafilepathlabel
        '
        Me.Label_configscreendatafilepathlabel.AutoSize = True
        Me.Label_configscreendatafilepathlabel.Location = New System.Drawing.Point(4, 2)
        Me.Label_configscreendatafilepathlabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_configscreendatafilepathlabel.Name = "Label_configscreendatafilepathlabel"
        Me.Label_configscreendatafilepathlabel.Size = New System.Drawing.Size(73, 13)
        Me.Label_configscreendatafilepathlabel.TabIndex = 15
        Me.Label_configscreendatafilepathlabel.Text = "Data file path:"
        '
        'Label_SelectedDatafilePath
        '
        Me.Label_SelectedDatafilePath.AutoSize = True
        Me.Label_SelectedDatafilePath.Location = New System.Drawing.Point(4, 21)
        Me.Label_SelectedDatafilePath.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_SelectedDatafilePath.Name = "Label_SelectedDatafilePath"
        Me.Label_SelectedDatafilePath.Size = New System.Drawing.Size(68, 13)
        Me.Label_SelectedDatafilePath.TabIndex = 14
        Me.Label_SelectedDatafilePath.Text = "Datafile Path"
        '
        'Button_ConfigDataFilePath
        '
        Me.Button_ConfigDataFilePath.Location = New System.Drawing.Point(4, 37)
        Me.Button_ConfigDataFilePath.Margin = New System.Windows.Forms.Padding(2)
        Me.Button_ConfigDataFilePath.Name = "Button_ConfigDataFilePath"
        Me.Button_ConfigDataFilePath.Size = New System.Drawing.Size(207, 20)
        Me.Button_ConfigDataFilePath.TabIndex = 12
        Me.Button_ConfigDataFilePath.Text = "Edit path of Dmapper DATA FILES"
        Me.Button_ConfigDataFilePath.UseVisualStyleBackColor = True
        '
        'CheckBox_LogFileSaving
        '
        Me.CheckBox_LogFileSaving.AutoSize = True
        Me.CheckBox_LogFileSaving.BackColor = System.Drawing.SystemColors.ControlDark
        Me.CheckBox_LogFileSaving.Location = New System.Drawing.Point(0, 134)
        Me.CheckBox_LogFileSaving.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBox_LogFileSaving.Name = "CheckBox_LogFileSaving"
        Me.CheckBox_LogFileSaving.Size = New System.Drawing.Size(232, 30)
        Me.CheckBox_LogFileSaving.TabIndex = 11
        Me.CheckBox_LogFileSaving.Text = "Turn on ""dmapperlog.txt"" file for debugging" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and the ""dmapper" &
    "kiss.txt"" file for debugging"
        Me.CheckBox_LogFileSaving.UseVisualStyleBackColor = False
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.BackColor = System.Drawing.SystemColors.ControlDark
        Me.TabPage3.Controls.Add(Me.LabelRestartAfterRegistrationChange)
        Me.TabPage3.Controls.Add(Me.LabelLicenseKeyEntryINSTRUCTIONS)
        Me.TabPage3.Controls.Add(Me.LabelLicenseKeyNUMBER)
        Me.TabPage3.Controls.Add(Me.TextBoxLicenseKeyNUMBER)
        Me.TabPage3.Controls.Add(Me.TextBoxLicenseKeyNAME)
        Me.TabPage3.Controls.Add(Me.LabelLicenseKeyNAME)
        Me.TabPage3.Location = New System.Drawing.Point(4, 49)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage3.Size = New System.Drawing.Size(261, 322)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Registration"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'LabelRestartAfterRegistrationChange
        '
        Me.LabelRestartAfterRegistrationChange.AutoSize = True
        Me.LabelRestartAfterRegistrationChange.ForeColor = System.Drawing.Color.Red
        Me.LabelRestartAfterRegistrationChange.Location = New System.Drawing.Point(8, 152)
        Me.LabelRestartAfterRegistrationChange.Name = "LabelRestartAfterRegistrationChange"
        Me.LabelRestartAfterRegistrationChange.Size = New System.Drawing.Size(175, 26)
        Me.LabelRestartAfterRegistrationChange.TabIndex = 5
        Me.LabelRestartAfterRegistrationChange.Text = "Changes to registration may require " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  a program restart to imp" &
    "lement."
        '
        'LabelLicenseKeyEntryINSTRUCTIONS
        '
        Me.LabelLicenseKeyEntryINSTRUCTIONS.Location = New System.Drawing.Point(4, 109)
        Me.LabelLicenseKeyEntryINSTRUCTIONS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelLicenseKeyEntryINSTRUCTIONS.Name = "LabelLicenseKeyEntryINSTRUCTIONS"
        Me.LabelLicenseKeyEntryINSTRUCTIONS.Size = New System.Drawing.Size(196, 43)
        Me.LabelLicenseKeyEntryINSTRUCTIONS.TabIndex = 4
        Me.LabelLicenseKeyEntryINSTRUCTIONS.Text = "Enter the NAME and NUMBER provided EXACTLY AS SHOWN."
        '
        'LabelLicenseKeyNUMBER
        '
        Me.LabelLicenseKeyNUMBER.AutoSize = True
        Me.LabelLicenseKeyNUMBER.Location = New System.Drawing.Point(7, 56)
        Me.LabelLicenseKeyNUMBER.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelLicenseKeyNUMBER.Name = "LabelLicenseKeyNUMBER"
        Me.LabelLicenseKeyNUMBER.Size = New System.Drawing.Size(134, 13)
        Me.LabelLicenseKeyNUMBER.TabIndex = 3
        Me.LabelLicenseKeyNUMBER.Text = "LICENSE KEY *NUMBER*"
        '
        'TextBoxLicenseKeyNUMBER
        '
        Me.TextBoxLicenseKeyNUMBER.Location = New System.Drawing.Point(4, 72)
        Me.TextBoxLicenseKeyNUMBER.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxLicenseKeyNUMBER.Name = "TextBoxLicenseKeyNUMBER"
        Me.TextBoxLicenseKeyNUMBER.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBoxLicenseKeyNUMBER.Size = New System.Drawing.Size(197, 20)
        Me.TextBoxLicenseKeyNUMBER.TabIndex = 2
        '
        'TextBoxLicenseKeyNAME
        '
        Me.TextBoxLicenseKeyNAME.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBoxLicenseKeyNAME.Location = New System.Drawing.Point(4, 22)
        Me.TextBoxLicenseKeyNAME.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxLicenseKeyNAME.Name = "TextBoxLicenseKeyNAME"
        Me.TextBoxLicenseKeyNAME.Size = New System.Drawing.Size(197, 20)
        Me.TextBoxLicenseKeyNAME.TabIndex = 0
        '
        'LabelLicenseKeyNAME
        '
        Me.LabelLicenseKeyNAME.AutoSize = True
        Me.LabelLicenseKeyNAME.Location = New System.Drawing.Point(7, 6)
        Me.LabelLicenseKeyNAME.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelLicenseKeyNAME.Name = "LabelLicenseKeyNAME"
        Me.LabelLicenseKeyNAME.Size = New System.Drawing.Size(121, 13)
        Me.LabelLicenseKeyNAME.TabIndex = 1
        Me.LabelLicenseKeyNAME.Text = "LICENSE KEY *NAME* "
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.TabPage2.Controls.Add(Me.ChkbxTelnetKiss)
        Me.TabPage2.Controls.Add(Me.ButtonDeleteComboServerCommandItem)
        Me.TabPage2.Controls.Add(Me.ComboBoxTelnetAddedServerCommands)
        Me.TabPage2.Controls.Add(Me.ButtonDeleteComboPortItem)
        Me.TabPage2.Controls.Add(Me.ComboBoxTelnetPort)
        Me.TabPage2.Controls.Add(Me.BtnDeleteComboItem)
        Me.TabPage2.Controls.Add(Me.ComboBoxTelnetURL)
        Me.TabPage2.Controls.Add(Me.LinkLabelAPRSisFILTERS)
        Me.TabPage2.Controls.Add(Me.LabelTelnetAddedServerCommands)
        Me.TabPage2.Controls.Add(Me.TextBoxTelnetAddedServerCommands)
        Me.TabPage2.Controls.Add(Me.TextBoxTelnetLoginPassword)
        Me.TabPage2.Controls.Add(Me.TextBoxTelnetLoginName)
        Me.TabPage2.Controls.Add(Me.TextBoxTelnetPort)
        Me.TabPage2.Controls.Add(Me.TextBoxTelnetURL)
        Me.TabPage2.Controls.Add(Me.LabelTelnetLoginPassword)
        Me.TabPage2.Controls.Add(Me.LabelTelnetLoginName)
        Me.TabPage2.Controls.Add(Me.LabelTelnetPort)
        Me.TabPage2.Controls.Add(Me.LabelTelnetURL)
        Me.TabPage2.Location = New System.Drawing.Point(4, 49)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage2.Size = New System.Drawing.Size(261, 322)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Telnet"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ChkbxTelnetKiss
        '
        Me.ChkbxTelnetKiss.AutoSize = True
        Me.ChkbxTelnetKiss.Location = New System.Drawing.Point(16, 261)
        Me.ChkbxTelnetKiss.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkbxTelnetKiss.Name = "ChkbxTelnetKiss"
        Me.ChkbxTelnetKiss.Size = New System.Drawing.Size(166, 17)
        Me.ChkbxTelnetKiss.TabIndex = 21
        Me.ChkbxTelnetKiss.Text = "Use KISS mode for telnet port"
        Me.ChkbxTelnetKiss.UseVisualStyleBackColor = True
        '
        'ButtonDeleteComboServerCommandItem
        '
        Me.ButtonDeleteComboServerCommandItem.Location = New System.Drawing.Point(202, 207)
        Me.ButtonDeleteComboServerCommandItem.Name = "ButtonDeleteComboServerCommandItem"
        Me.ButtonDeleteComboServerCommandItem.Size = New System.Drawing.Size(53, 21)
        Me.ButtonDeleteComboServerCommandItem.TabIndex = 20
        Me.ButtonDeleteComboServerCommandItem.Text = "Delete"
        Me.ButtonDeleteComboServerCommandItem.UseVisualStyleBackColor = True
        '
        'ComboBoxTelnetAddedServerCommands
        '
        Me.ComboBoxTelnetAddedServerCommands.FormattingEnabled = True
        Me.ComboBoxTelnetAddedServerCommands.Items.AddRange(New Object() {"Add New Item"})
        Me.ComboBoxTelnetAddedServerCommands.Location = New System.Drawing.Point(10, 208)
        Me.ComboBoxTelnetAddedServerCommands.Name = "ComboBoxTelnetAddedServerCommands"
        Me.ComboBoxTelnetAddedServerCommands.Size = New System.Drawing.Size(197, 21)
        Me.ComboBoxTelnetAddedServerCommands.TabIndex = 19
        '
        'ButtonDeleteComboPortItem
        '
        Me.ButtonDeleteComboPortItem.Location = New System.Drawing.Point(202, 72)
        Me.ButtonDeleteComboPortItem.Name = "ButtonDeleteComboPortItem"
        Me.ButtonDeleteComboPortItem.Size = New System.Drawing.Size(53, 21)
        Me.ButtonDeleteComboPortItem.TabIndex = 18
        Me.ButtonDeleteComboPortItem.Text = "Delete"
        Me.ButtonDeleteComboPortItem.UseVisualStyleBackColor = True
        '
        'ComboBoxTelnetPort
        '
        Me.ComboBoxTelnetPort.FormattingEnabled = True
        Me.ComboBoxTelnetPort.Items.AddRange(New Object() {"Add New Item"})
        Me.ComboBoxTelnetPort.Location = New System.Drawing.Point(10, 72)
        Me.ComboBoxTelnetPort.Name = "ComboBoxTelnetPort"
        Me.ComboBoxTelnetPort.Size = New System.Drawing.Size(197, 21)
        Me.ComboBoxTelnetPort.TabIndex = 17
        '
        'BtnDeleteComboItem
        '
        Me.BtnDeleteComboItem.Location = New System.Drawing.Point(202, 28)
        Me.BtnDeleteComboItem.Name = "BtnDeleteComboItem"
        Me.BtnDeleteComboItem.Size = New System.Drawing.Size(53, 21)
        Me.BtnDeleteComboItem.TabIndex = 16
        Me.BtnDeleteComboItem.Text = "Delete"
        Me.BtnDeleteComboItem.UseVisualStyleBackColor = True
        '
        'ComboBoxTelnetURL
        '
        Me.ComboBoxTelnetURL.FormattingEnabled = True
        Me.ComboBoxTelnetURL.Items.AddRange(New Object() {"Add New Item"})
        Me.ComboBoxTelnetURL.Location = New System.Drawing.Point(10, 27)
        Me.ComboBoxTelnetURL.Name = "ComboBoxTelnetURL"
        Me.ComboBoxTelnetURL.Size = New System.Drawing.Size(197, 21)
        Me.ComboBoxTelnetURL.TabIndex = 15
        '
        'LinkLabelAPRSisFILTERS
        '
        Me.LinkLabelAPRSisFILTERS.AutoSize = True
        Me.LinkLabelAPRSisFILTERS.Location = New System.Drawing.Point(46, 228)
        Me.LinkLabelAPRSisFILTERS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabelAPRSisFILTERS.Name = "LinkLabelAPRSisFILTERS"
        Me.LinkLabelAPRSisFILTERS.Size = New System.Drawing.Size(115, 13)
        Me.LinkLabelAPRSisFILTERS.TabIndex = 14
        Me.LinkLabelAPRSisFILTERS.TabStop = True
        Me.LinkLabelAPRSisFILTERS.Text = "Internet help with filters"
        '
        'LabelTelnetAddedServerCommands
        '
        Me.LabelTelnetAddedServerCommands.AutoSize = True
        Me.LabelTelnetAddedServerCommands.Location = New System.Drawing.Point(12, 191)
        Me.LabelTelnetAddedServerCommands.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelTelnetAddedServerCommands.Name = "LabelTelnetAddedServerCommands"
        Me.LabelTelnetAddedServerCommands.Size = New System.Drawing.Size(161, 13)
        Me.LabelTelnetAddedServerCommands.TabIndex = 13
        Me.LabelTelnetAddedServerCommands.Text = "Additional server filter commands"
        '
        'TextBoxTelnetAddedServerCommands
        '
        Me.TextBoxTelnetAddedServerCommands.Location = New System.Drawing.Point(10, 207)
        Me.TextBoxTelnetAddedServerCommands.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxTelnetAddedServerCommands.Name = "TextBoxTelnetAddedServerCommands"
        Me.TextBoxTelnetAddedServerCommands.Size = New System.Drawing.Size(197, 20)
        Me.TextBoxTelnetAddedServerCommands.TabIndex = 12
        '
        'TextBoxTelnetLoginPassword
        '
        Me.TextBoxTelnetLoginPassword.Location = New System.Drawing.Point(10, 162)
        Me.TextBoxTelnetLoginPassword.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxTelnetLoginPassword.Name = "TextBoxTelnetLoginPassword"
        Me.TextBoxTelnetLoginPassword.Size = New System.Drawing.Size(197, 20)
        Me.TextBoxTelnetLoginPassword.TabIndex = 10
        '
        'TextBoxTelnetLoginName
        '
        Me.TextBoxTelnetLoginName.Location = New System.Drawing.Point(10, 116)
        Me.TextBoxTelnetLoginName.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxTelnetLoginName.Name = "TextBoxTelnetLoginName"
        Me.TextBoxTelnetLoginName.Size = New System.Drawing.Size(197, 20)
        Me.TextBoxTelnetLoginName.TabIndex = 8
        '
        'TextBoxTelnetPort
        '
        Me.TextBoxTelnetPort.Location = New System.Drawing.Point(10, 72)
        Me.TextBoxTelnetPort.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxTelnetPort.Name = "TextBoxTelnetPort"
        Me.TextBoxTelnetPort.Size = New System.Drawing.Size(197, 20)
        Me.TextBoxTelnetPort.TabIndex = 6
        '
        'TextBoxTelnetURL
        '
        Me.TextBoxTelnetURL.Location = New System.Drawing.Point(10, 28)
        Me.TextBoxTelnetURL.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxTelnetURL.Name = "TextBoxTelnetURL"
        Me.TextBoxTelnetURL.Size = New System.Drawing.Size(197, 20)
        Me.TextBoxTelnetURL.TabIndex = 4
        '
        'LabelTelnetLoginPassword
        '
        Me.LabelTelnetLoginPassword.AutoSize = True
        Me.LabelTelnetLoginPassword.Location = New System.Drawing.Point(12, 145)
        Me.LabelTelnetLoginPassword.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelTelnetLoginPassword.Name = "LabelTelnetLoginPassword"
        Me.LabelTelnetLoginPassword.Size = New System.Drawing.Size(146, 13)
        Me.LabelTelnetLoginPassword.TabIndex = 11
        Me.LabelTelnetLoginPassword.Text = "Login PASSWORD if needed"
        '
        'LabelTelnetLoginName
        '
        Me.LabelTelnetLoginName.AutoSize = True
        Me.LabelTelnetLoginName.Location = New System.Drawing.Point(12, 101)
        Me.LabelTelnetLoginName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelTelnetLoginName.Name = "LabelTelnetLoginName"
        Me.LabelTelnetLoginName.Size = New System.Drawing.Size(118, 13)
        Me.LabelTelnetLoginName.TabIndex = 9
        Me.LabelTelnetLoginName.Text = "Login NAME or Callsign"
        '
        'LabelTelnetPort
        '
        Me.LabelTelnetPort.AutoSize = True
        Me.LabelTelnetPort.Location = New System.Drawing.Point(12, 56)
        Me.LabelTelnetPort.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelTelnetPort.Name = "LabelTelnetPort"
        Me.LabelTelnetPort.Size = New System.Drawing.Size(152, 13)
        Me.LabelTelnetPort.TabIndex = 7
        Me.LabelTelnetPort.Text = "Telnet server PORT NUMBER"
        '
        'LabelTelnetURL
        '
        Me.LabelTelnetURL.AutoSize = True
        Me.LabelTelnetURL.Location = New System.Drawing.Point(12, 11)
        Me.LabelTelnetURL.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelTelnetURL.Name = "LabelTelnetURL"
        Me.LabelTelnetURL.Size = New System.Drawing.Size(172, 13)
        Me.LabelTelnetURL.TabIndex = 5
        Me.LabelTelnetURL.Text = "Telnet server internet URL address"
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 49)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage1.Size = New System.Drawing.Size(261, 322)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Serial Port"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.GroupBox1.Controls.Add(Me.CheckBox_KISSmode)
        Me.GroupBox1.Controls.Add(Me.CheckBox_AutoOpenComPort)
        Me.GroupBox1.Controls.Add(Me.Label_SetBaud)
        Me.GroupBox1.Controls.Add(Me.RadioButton2400)
        Me.GroupBox1.Controls.Add(Me.RadioButton1200)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.RadioButton4800)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.RadioButton9600)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown_ComPortNumber)
        Me.GroupBox1.Controls.Add(Me.RadioButton19200)
        Me.GroupBox1.Controls.Add(Me.RadioButton14400)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 9)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(152, 242)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Communications Serial Port"
        '
        'CheckBox_KISSmode
        '
        Me.CheckBox_KISSmode.AutoSize = True
        Me.CheckBox_KISSmode.Checked = True
        Me.CheckBox_KISSmode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_KISSmode.Location = New System.Drawing.Point(12, 219)
        Me.CheckBox_KISSmode.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBox_KISSmode.Name = "CheckBox_KISSmode"
        Me.CheckBox_KISSmode.Size = New System.Drawing.Size(133, 17)
        Me.CheckBox_KISSmode.TabIndex = 11
        Me.CheckBox_KISSmode.Text = "Use Serial KISS mode "
        Me.CheckBox_KISSmode.UseVisualStyleBackColor = True
        '
        'CheckBox_AutoOpenComPort
        '
        Me.CheckBox_AutoOpenComPort.AutoSize = True
        Me.CheckBox_AutoOpenComPort.Location = New System.Drawing.Point(12, 197)
        Me.CheckBox_AutoOpenComPort.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBox_AutoOpenComPort.Name = "CheckBox_AutoOpenComPort"
        Me.CheckBox_AutoOpenComPort.Size = New System.Drawing.Size(102, 17)
        Me.CheckBox_AutoOpenComPort.TabIndex = 10
        Me.CheckBox_AutoOpenComPort.Text = "Auto-Open Port "
        Me.CheckBox_AutoOpenComPort.UseVisualStyleBackColor = True
        '
        'Label_SetBaud
        '
        Me.Label_SetBaud.AutoSize = True
        Me.Label_SetBaud.Location = New System.Drawing.Point(10, 16)
        Me.Label_SetBaud.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_SetBaud.Name = "Label_SetBaud"
        Me.Label_SetBaud.Size = New System.Drawing.Size(91, 13)
        Me.Label_SetBaud.TabIndex = 4
        Me.Label_SetBaud.Text = "Select Baud Rate"
        '
        'RadioButton2400
        '
        Me.RadioButton2400.BackColor = System.Drawing.SystemColors.Control
        Me.RadioButton2400.Location = New System.Drawing.Point(12, 54)
        Me.RadioButton2400.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioButton2400.Name = "RadioButton2400"
        Me.RadioButton2400.Size = New System.Drawing.Size(91, 17)
        Me.RadioButton2400.TabIndex = 1
        Me.RadioButton2400.Text = "2400, 8,N, 1"
        Me.RadioButton2400.UseVisualStyleBackColor = False
        '
        'RadioButton1200
        '
        Me.RadioButton1200.BackColor = System.Drawing.SystemColors.Control
        Me.RadioButton1200.Location = New System.Drawing.Point(12, 32)
        Me.RadioButton1200.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioButton1200.Name = "RadioButton1200"
        Me.RadioButton1200.Size = New System.Drawing.Size(91, 17)
        Me.RadioButton1200.TabIndex = 0
        Me.RadioButton1200.Text = "1200, 8,N, 1"
        Me.RadioButton1200.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 185)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 7)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "(Setting ""0"" disables port opening)"
        '
        'RadioButton4800
        '
        Me.RadioButton4800.BackColor = System.Drawing.SystemColors.Control
        Me.RadioButton4800.Location = New System.Drawing.Point(12, 76)
        Me.RadioButton4800.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioButton4800.Name = "RadioButton4800"
        Me.RadioButton4800.Size = New System.Drawing.Size(91, 17)
        Me.RadioButton4800.TabIndex = 2
        Me.RadioButton4800.Text = "4800, 8,N, 1"
        Me.RadioButton4800.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(47, 167)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Select Port to use."
        '
        'RadioButton9600
        '
        Me.RadioButton9600.BackColor = System.Drawing.SystemColors.Control
        Me.RadioButton9600.Location = New System.Drawing.Point(12, 98)
        Me.RadioButton9600.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioButton9600.Name = "RadioButton9600"
        Me.RadioButton9600.Size = New System.Drawing.Size(91, 17)
        Me.RadioButton9600.TabIndex = 3
        Me.RadioButton9600.Text = "9600, 8,N, 1"
        Me.RadioButton9600.UseVisualStyleBackColor = False
        '
        'NumericUpDown_ComPortNumber
        '
        Me.NumericUpDown_ComPortNumber.Location = New System.Drawing.Point(12, 167)
        Me.NumericUpDown_ComPortNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.NumericUpDown_ComPortNumber.Name = "NumericUpDown_ComPortNumber"
        Me.NumericUpDown_ComPortNumber.Size = New System.Drawing.Size(31, 19)
        Me.NumericUpDown_ComPortNumber.TabIndex = 6
        '
        'RadioButton19200
        '
        Me.RadioButton19200.BackColor = System.Drawing.SystemColors.Control
        Me.RadioButton19200.Location = New System.Drawing.Point(11, 142)
        Me.RadioButton19200.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioButton19200.Name = "RadioButton19200"
        Me.RadioButton19200.Size = New System.Drawing.Size(91, 17)
        Me.RadioButton19200.TabIndex = 5
        Me.RadioButton19200.Text = "19200, 8,N, 1"
        Me.RadioButton19200.UseVisualStyleBackColor = False
        '
        'RadioButton14400
        '
        Me.RadioButton14400.BackColor = System.Drawing.SystemColors.Control
        Me.RadioButton14400.Location = New System.Drawing.Point(12, 120)
        Me.RadioButton14400.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioButton14400.Name = "RadioButton14400"
        Me.RadioButton14400.Size = New System.Drawing.Size(91, 17)
        Me.RadioButton14400.TabIndex = 4
        Me.RadioButton14400.Text = "14400, 8,N, 1"
        Me.RadioButton14400.UseVisualStyleBackColor = False
        '
        'TabControlConfiguration
        '
        Me.TabControlConfiguration.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControlConfiguration.Controls.Add(Me.TabPage1)
        Me.TabControlConfiguration.Controls.Add(Me.TabPage2)
        Me.TabControlConfiguration.Controls.Add(Me.TabPage3)
        Me.TabControlConfiguration.Controls.Add(Me.TabPage4)
        Me.TabControlConfiguration.Controls.Add(Me.TabPage5)
        Me.TabControlConfiguration.Controls.Add(Me.TabPage6)
        Me.TabControlConfiguration.Controls.Add(Me.TabPage8)
        Me.TabControlConfiguration.Controls.Add(Me.TabPage7)
        Me.TabControlConfiguration.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControlConfiguration.HotTrack = True
        Me.TabControlConfiguration.Location = New System.Drawing.Point(0, 0)
        Me.TabControlConfiguration.Margin = New System.Windows.Forms.Padding(2)
        Me.TabControlConfiguration.Multiline = True
        Me.TabControlConfiguration.Name = "TabControlConfiguration"
        Me.TabControlConfiguration.Padding = New System.Drawing.Point(0, 0)
        Me.TabControlConfiguration.SelectedIndex = 0
        Me.TabControlConfiguration.Size = New System.Drawing.Size(269, 375)
        Me.TabControlConfiguration.TabIndex = 0
        '
        'TabPage8
        '
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.BackColor = System.Drawing.SystemColors.ControlDark
        Me.TabPage8.Controls.Add(Me.LabelTextBoxDataFileOverride)
        Me.TabPage8.Controls.Add(Me.TextBoxDataFileOverride)
        Me.TabPage8.Controls.Add(Me.LabelTextBoxConfigMapPgmProcessNameOverride)
        Me.TabPage8.Controls.Add(Me.TextBoxConfigMapPgmProcessNameOverride)
        Me.TabPage8.Controls.Add(Me.LabelNumericUpDownSendkeySleepNumber)
        Me.TabPage8.Controls.Add(Me.NumericUpDownSendkeySleepNumber)
        Me.TabPage8.Controls.Add(Me.LabelAdvancedConfig)
        Me.TabPage8.Location = New System.Drawing.Point(4, 49)
        Me.TabPage8.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage8.Size = New System.Drawing.Size(261, 322)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Advanced"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'LabelTextBoxDataFileOverride
        '
        Me.LabelTextBoxDataFileOverride.AutoSize = True
        Me.LabelTextBoxDataFileOverride.Location = New System.Drawing.Point(92, 102)
        Me.LabelTextBoxDataFileOverride.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelTextBoxDataFileOverride.Name = "LabelTextBoxDataFileOverride"
        Me.LabelTextBoxDataFileOverride.Size = New System.Drawing.Size(87, 13)
        Me.LabelTextBoxDataFileOverride.TabIndex = 6
        Me.LabelTextBoxDataFileOverride.Text = "Data file override"
        '
        'TextBoxDataFileOverride
        '
        Me.TextBoxDataFileOverride.Location = New System.Drawing.Point(6, 98)
        Me.TextBoxDataFileOverride.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxDataFileOverride.Name = "TextBoxDataFileOverride"
        Me.TextBoxDataFileOverride.Size = New System.Drawing.Size(83, 20)
        Me.TextBoxDataFileOverride.TabIndex = 5
        '
        'LabelTextBoxConfigMapPgmProcessNameOverride
        '
        Me.LabelTextBoxConfigMapPgmProcessNameOverride.AutoSize = True
        Me.LabelTextBoxConfigMapPgmProcessNameOverride.Location = New System.Drawing.Point(92, 79)
        Me.LabelTextBoxConfigMapPgmProcessNameOverride.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelTextBoxConfigMapPgmProcessNameOverride.Name = "LabelTextBoxConfigMapPgmProcessNameOverride"
        Me.LabelTextBoxConfigMapPgmProcessNameOverride.Size = New System.Drawing.Size(115, 13)
        Me.LabelTextBoxConfigMapPgmProcessNameOverride.TabIndex = 4
        Me.LabelTextBoxConfigMapPgmProcessNameOverride.Text = "Process name override"
        '
        'TextBoxConfigMapPgmProcessNameOverride
        '
        Me.TextBoxConfigMapPgmProcessNameOverride.Location = New System.Drawing.Point(6, 75)
        Me.TextBoxConfigMapPgmProcessNameOverride.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxConfigMapPgmProcessNameOverride.Name = "TextBoxConfigMapPgmProcessNameOverride"
        Me.TextBoxConfigMapPgmProcessNameOverride.Size = New System.Drawing.Size(83, 20)
        Me.TextBoxConfigMapPgmProcessNameOverride.TabIndex = 3
        '
        'LabelNumericUpDownSendkeySleepNumber
        '
        Me.LabelNumericUpDownSendkeySleepNumber.AutoSize = True
        Me.LabelNumericUpDownSendkeySleepNumber.Location = New System.Drawing.Point(44, 54)
        Me.LabelNumericUpDownSendkeySleepNumber.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelNumericUpDownSendkeySleepNumber.Name = "LabelNumericUpDownSendkeySleepNumber"
        Me.LabelNumericUpDownSendkeySleepNumber.Size = New System.Drawing.Size(162, 13)
        Me.LabelNumericUpDownSendkeySleepNumber.TabIndex = 2
        Me.LabelNumericUpDownSendkeySleepNumber.Text = "Sleep Number (Auto-Import keys)"
        '
        'NumericUpDownSendkeySleepNumber
        '
        Me.NumericUpDownSendkeySleepNumber.Location = New System.Drawing.Point(5, 50)
        Me.NumericUpDownSendkeySleepNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.NumericUpDownSendkeySleepNumber.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownSendkeySleepNumber.Name = "NumericUpDownSendkeySleepNumber"
        Me.NumericUpDownSendkeySleepNumber.Size = New System.Drawing.Size(36, 20)
        Me.NumericUpDownSendkeySleepNumber.TabIndex = 1
        Me.NumericUpDownSendkeySleepNumber.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'LabelAdvancedConfig
        '
        Me.LabelAdvancedConfig.AutoSize = True
        Me.LabelAdvancedConfig.BackColor = System.Drawing.SystemColors.Control
        Me.LabelAdvancedConfig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelAdvancedConfig.ForeColor = System.Drawing.Color.Red
        Me.LabelAdvancedConfig.Location = New System.Drawing.Point(4, 2)
        Me.LabelAdvancedConfig.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelAdvancedConfig.Name = "LabelAdvancedConfig"
        Me.LabelAdvancedConfig.Size = New System.Drawing.Size(214, 41)
        Me.LabelAdvancedConfig.TabIndex = 0
        Me.LabelAdvancedConfig.Text = "WARNING: Do not change these settings" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unless you clearly know what you are do" &
    "ing" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "as it may cause unexpected results."
        '
        'TabPage7
        '
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.Location = New System.Drawing.Point(4, 49)
        Me.TabPage7.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage7.Size = New System.Drawing.Size(261, 322)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'FormConfiguration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(269, 442)
        Me.Controls.Add(Me.Button_ExitConfigNoSave)
        Me.Controls.Add(Me.TabControlConfiguration)
        Me.Controls.Add(Me.Button_SaveConfigExit)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "FormConfiguration"
        Me.Text = "Dmapper Configuration"
        Me.TopMost = True
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GroupBoxMappingConfigTab.ResumeLayout(False)
        Me.GroupBoxMappingConfigTab.PerformLayout()
        Me.GroupBoxConfigMapImportEventOnOFF.ResumeLayout(False)
        Me.GroupBoxConfigMapImportEventOnOFF.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDown_ComPortNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlConfiguration.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.NumericUpDownSendkeySleepNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_ExitConfigNoSave As System.Windows.Forms.Button
    Friend WithEvents Button_SaveConfigExit As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog_ConfigDatafileFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents FolderBrowserDialog_DataFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents ButtonMainPgmColorBackground As System.Windows.Forms.Button
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label_configscreendatafilepathlabel As System.Windows.Forms.Label
    Friend WithEvents Label_SelectedDatafilePath As System.Windows.Forms.Label
    Friend WithEvents Button_ConfigDataFilePath As System.Windows.Forms.Button
    Friend WithEvents CheckBox_LogFileSaving As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents LabelLicenseKeyEntryINSTRUCTIONS As System.Windows.Forms.Label
    Friend WithEvents LabelLicenseKeyNUMBER As System.Windows.Forms.Label
    Friend WithEvents TextBoxLicenseKeyNUMBER As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLicenseKeyNAME As System.Windows.Forms.TextBox
    Friend WithEvents LabelLicenseKeyNAME As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTelnetAddedServerCommands As System.Windows.Forms.Label
    Friend WithEvents TextBoxTelnetAddedServerCommands As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTelnetLoginPassword As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTelnetLoginName As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTelnetPort As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTelnetURL As System.Windows.Forms.TextBox
    Friend WithEvents LabelTelnetLoginPassword As System.Windows.Forms.Label
    Friend WithEvents LabelTelnetLoginName As System.Windows.Forms.Label
    Friend WithEvents LabelTelnetPort As System.Windows.Forms.Label
    Friend WithEvents LabelTelnetURL As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_AutoOpenComPort As System.Windows.Forms.CheckBox
    Friend WithEvents Label_SetBaud As System.Windows.Forms.Label
    Friend WithEvents RadioButton2400 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1200 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RadioButton4800 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButton9600 As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDown_ComPortNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButton19200 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14400 As System.Windows.Forms.RadioButton
    Friend WithEvents TabControlConfiguration As System.Windows.Forms.TabControl
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents LabelAdvancedConfig As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownSendkeySleepNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBoxConfigMapImportEventOnOFF As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonStopMacro As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTimedRun As System.Windows.Forms.RadioButton
    Friend WithEvents LabelNumericUpDownSendkeySleepNumber As System.Windows.Forms.Label
    Friend WithEvents LabelTextBoxConfigMapPgmProcessNameOverride As System.Windows.Forms.Label
    Friend WithEvents TextBoxConfigMapPgmProcessNameOverride As System.Windows.Forms.TextBox
    Friend WithEvents LabelTextBoxDataFileOverride As System.Windows.Forms.Label
    Friend WithEvents TextBoxDataFileOverride As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxMappingConfigTab As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonSendToNGTopoMap As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonSendToOziMap As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonSendToTNproMap As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonSendToTNstdMap As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTurnOffAllMapPosting As System.Windows.Forms.RadioButton
    Friend WithEvents LinkLabelAPRSisFILTERS As System.Windows.Forms.LinkLabel
    Friend WithEvents CheckBoxAllowMessages As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxPreventDupes As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_KISSmode As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_LeaveTracks As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxShowProcessingDetail As System.Windows.Forms.CheckBox
    Friend WithEvents LabelRestartAfterRegistrationChange As System.Windows.Forms.Label
    Friend WithEvents ButtonOziOptions As System.Windows.Forms.Button
    Friend WithEvents LabelMapOptions As System.Windows.Forms.Label
    Friend WithEvents BtnDeleteComboItem As System.Windows.Forms.Button
    Friend WithEvents ComboBoxTelnetURL As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonDeleteComboPortItem As System.Windows.Forms.Button
    Friend WithEvents ComboBoxTelnetPort As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox_LeaveTracksWithLines As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonUseDefaultDataPath As System.Windows.Forms.Button
    Friend WithEvents CheckBoxCaptureAll As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxTelnetAddedServerCommands As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonDeleteComboServerCommandItem As System.Windows.Forms.Button
    Friend WithEvents CheckboxMapTacticalNames As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButtonSendToGarminBC As System.Windows.Forms.RadioButton
    Friend WithEvents ChkbxTelnetKiss As System.Windows.Forms.CheckBox
End Class
