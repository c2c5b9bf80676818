Partial Class Dmapper3Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dmapper3Form1))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabelFILE = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TelnetConnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisconnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComPortOpenCloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewFileFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FreshStartDeleteAllDataFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteThemxftxfrxtFilesUsedByTerrainNavigatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTheNGTOPOFilesUsesByNatGeoTopoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTheFilesUsedByOziExplorerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTheFilesUsedByGarminToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FreshStartDeleteAllTheDataFilesAboveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTheDebugLogFileDmapperlogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButtonVIEW = New System.Windows.Forms.ToolStripDropDownButton()
        Me.DefaultScreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataRowsOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MiniViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripLabelCONFIG = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripDropDownButtonHELP = New System.Windows.Forms.ToolStripDropDownButton()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BetaTestLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripLabelInputCoords = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabelPostToMap = New System.Windows.Forms.ToolStripLabel()
        Me.ButtonEXIT = New System.Windows.Forms.Button()
        Me.ButtonOpenComPort = New System.Windows.Forms.Button()
        Me.SerialPort_A = New System.IO.Ports.SerialPort(Me.components)
        Me.PanelIncomingStatus = New System.Windows.Forms.Panel()
        Me.TextBoxCallsign = New System.Windows.Forms.TextBox()
        Me.LabelInComPort = New System.Windows.Forms.Label()
        Me.LabelProgramStatus = New System.Windows.Forms.Label()
        Me.TextBoxPGMmessage = New System.Windows.Forms.TextBox()
        Me.TextBox_ComString = New System.Windows.Forms.TextBox()
        Me.LabelPleaseRegisterNotice = New System.Windows.Forms.Label()
        Me.ListBox_decoded_strings = New System.Windows.Forms.ListBox()
        Me.ButtonResumeAutoScroll = New System.Windows.Forms.Button()
        Me.LinkLabelWebPage = New System.Windows.Forms.LinkLabel()
        Me.LabelStringType = New System.Windows.Forms.Label()
        Me.TimerAutoImportWait = New System.Windows.Forms.Timer(Me.components)
        Me.LabelMapImportCountdownbox = New System.Windows.Forms.Label()
        Me.TimerAutoImportCountdownbox = New System.Windows.Forms.Timer(Me.components)
        Me.LabelRegisteredTo = New System.Windows.Forms.Label()
        Me.ButtonPostToMap = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LabelHold = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LabelOverdueWarning = New System.Windows.Forms.Label()
        Me.LabelHeardNotMoving = New System.Windows.Forms.Label()
        Me.LabelGreyNewPosition = New System.Windows.Forms.Label()
        Me.LabelMoving = New System.Windows.Forms.Label()
        Me.BtnInputCoords = New System.Windows.Forms.Button()
        Me.TimerWatchKissTelnet = New System.Windows.Forms.Timer(Me.components)
        Me.LabelComOpen = New System.Windows.Forms.Label()
        Me.LabelTelnetON = New System.Windows.Forms.Label()
        Me.NumericUpDownOverdueMins = New System.Windows.Forms.NumericUpDown()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelIncomingStatus.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownOverdueMins, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabelFILE, Me.ToolStripDropDownButtonVIEW, Me.ToolStripLabelCONFIG, Me.ToolStripDropDownButtonHELP, Me.ToolStripLabelInputCoords, Me.ToolStripLabelPostToMap})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1172, 25)
        Me.ToolStrip1.TabIndex = 17
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabelFILE
        '
        Me.ToolStripLabelFILE.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TelnetConnectToolStripMenuItem, Me.ComPortOpenCloseToolStripMenuItem, Me.DataFilesToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.ToolStripLabelFILE.Margin = New System.Windows.Forms.Padding(1, 1, 18, 0)
        Me.ToolStripLabelFILE.Name = "ToolStripLabelFILE"
        Me.ToolStripLabelFILE.Size = New System.Drawing.Size(38, 24)
        Me.ToolStripLabelFILE.Text = "&File"
        '
        'TelnetConnectToolStripMenuItem
        '
        Me.TelnetConnectToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectToolStripMenuItem, Me.DisconnectToolStripMenuItem})
        Me.TelnetConnectToolStripMenuItem.Name = "TelnetConnectToolStripMenuItem"
        Me.TelnetConnectToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.TelnetConnectToolStripMenuItem.Text = "&Telnet Connect"
        '
        'ConnectToolStripMenuItem
        '
        Me.ConnectToolStripMenuItem.Name = "ConnectToolStripMenuItem"
        Me.ConnectToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.ConnectToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ConnectToolStripMenuItem.Text = "&Connect"
        '
        'DisconnectToolStripMenuItem
        '
        Me.DisconnectToolStripMenuItem.Name = "DisconnectToolStripMenuItem"
        Me.DisconnectToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.DisconnectToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.DisconnectToolStripMenuItem.Text = "&Disconnect"
        '
        'ComPortOpenCloseToolStripMenuItem
        '
        Me.ComPortOpenCloseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.CloseToolStripMenuItem})
        Me.ComPortOpenCloseToolStripMenuItem.Name = "ComPortOpenCloseToolStripMenuItem"
        Me.ComPortOpenCloseToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ComPortOpenCloseToolStripMenuItem.Text = "Com Port Open/Close"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'DataFilesToolStripMenuItem
        '
        Me.DataFilesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewFileFolderToolStripMenuItem, Me.FreshStartDeleteAllDataFilesToolStripMenuItem})
        Me.DataFilesToolStripMenuItem.Name = "DataFilesToolStripMenuItem"
        Me.DataFilesToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.DataFilesToolStripMenuItem.Text = "&Data Files"
        '
        'ViewFileFolderToolStripMenuItem
        '
        Me.ViewFileFolderToolStripMenuItem.Name = "ViewFileFolderToolStripMenuItem"
        Me.ViewFileFolderToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ViewFileFolderToolStripMenuItem.Text = "&View Data File Folder"
        '
        'FreshStartDeleteAllDataFilesToolStripMenuItem
        '
        Me.FreshStartDeleteAllDataFilesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteThemxftxfrxtFilesUsedByTerrainNavigatorToolStripMenuItem, Me.DeleteTheNGTOPOFilesUsesByNatGeoTopoToolStripMenuItem, Me.DeleteTheFilesUsedByOziExplorerToolStripMenuItem, Me.DeleteTheFilesUsedByGarminToolStripMenuItem, Me.FreshStartDeleteAllTheDataFilesAboveToolStripMenuItem, Me.DeleteTheDebugLogFileDmapperlogToolStripMenuItem})
        Me.FreshStartDeleteAllDataFilesToolStripMenuItem.Name = "FreshStartDeleteAllDataFilesToolStripMenuItem"
        Me.FreshStartDeleteAllDataFilesToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.FreshStartDeleteAllDataFilesToolStripMenuItem.Text = "&Delete Data Files"
        '
        'DeleteThemxftxfrxtFilesUsedByTerrainNavigatorToolStripMenuItem
        '
        Me.DeleteThemxftxfrxtFilesUsedByTerrainNavigatorToolStripMenuItem.Name = "DeleteThemxftxfrxtFilesUsedByTerrainNavigatorToolStripMenuItem"
        Me.DeleteThemxftxfrxtFilesUsedByTerrainNavigatorToolStripMenuItem.Size = New System.Drawing.Size(411, 22)
        Me.DeleteThemxftxfrxtFilesUsedByTerrainNavigatorToolStripMenuItem.Text = "Delete Only the files used by &TERRAIN NAVIGATOR (mxf, txf, rxf)"
        '
        'DeleteTheNGTOPOFilesUsesByNatGeoTopoToolStripMenuItem
        '
        Me.DeleteTheNGTOPOFilesUsesByNatGeoTopoToolStripMenuItem.Name = "DeleteTheNGTOPOFilesUsesByNatGeoTopoToolStripMenuItem"
        Me.DeleteTheNGTOPOFilesUsesByNatGeoTopoToolStripMenuItem.Size = New System.Drawing.Size(411, 22)
        Me.DeleteTheNGTOPOFilesUsesByNatGeoTopoToolStripMenuItem.Text = "Delete Only the files used by &Nat. Geo. Topo"
        '
        'DeleteTheFilesUsedByOziExplorerToolStripMenuItem
        '
        Me.DeleteTheFilesUsedByOziExplorerToolStripMenuItem.Name = "DeleteTheFilesUsedByOziExplorerToolStripMenuItem"
        Me.DeleteTheFilesUsedByOziExplorerToolStripMenuItem.Size = New System.Drawing.Size(411, 22)
        Me.DeleteTheFilesUsedByOziExplorerToolStripMenuItem.Text = "Delete Only the files used by &OZIEXPLORER"
        '
        'DeleteTheFilesUsedByGarminToolStripMenuItem
        '
        Me.DeleteTheFilesUsedByGarminToolStripMenuItem.Name = "DeleteTheFilesUsedByGarminToolStripMenuItem"
        Me.DeleteTheFilesUsedByGarminToolStripMenuItem.Size = New System.Drawing.Size(411, 22)
        Me.DeleteTheFilesUsedByGarminToolStripMenuItem.Text = "Delete Only the files used by &GARMIN BASECAMP"
        '
        'FreshStartDeleteAllTheDataFilesAboveToolStripMenuItem
        '
        Me.FreshStartDeleteAllTheDataFilesAboveToolStripMenuItem.Name = "FreshStartDeleteAllTheDataFilesAboveToolStripMenuItem"
        Me.FreshStartDeleteAllTheDataFilesAboveToolStripMenuItem.Size = New System.Drawing.Size(411, 22)
        Me.FreshStartDeleteAllTheDataFilesAboveToolStripMenuItem.Text = "&FRESH START (Delete all the data files above)"
        '
        'DeleteTheDebugLogFileDmapperlogToolStripMenuItem
        '
        Me.DeleteTheDebugLogFileDmapperlogToolStripMenuItem.Name = "DeleteTheDebugLogFileDmapperlogToolStripMenuItem"
        Me.DeleteTheDebugLogFileDmapperlogToolStripMenuItem.Size = New System.Drawing.Size(411, 22)
        Me.DeleteTheDebugLogFileDmapperlogToolStripMenuItem.Text = "Delete the &Debug Log files   dmapperlog.txt and dmapperkiss.txt"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ToolStripDropDownButtonVIEW
        '
        Me.ToolStripDropDownButtonVIEW.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButtonVIEW.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DefaultScreenToolStripMenuItem, Me.DataRowsOnlyToolStripMenuItem, Me.MiniViewToolStripMenuItem})
        Me.ToolStripDropDownButtonVIEW.Image = CType(resources.GetObject("ToolStripDropDownButtonVIEW.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButtonVIEW.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButtonVIEW.Margin = New System.Windows.Forms.Padding(1, 1, 18, 0)
        Me.ToolStripDropDownButtonVIEW.Name = "ToolStripDropDownButtonVIEW"
        Me.ToolStripDropDownButtonVIEW.Size = New System.Drawing.Size(45, 24)
        Me.ToolStripDropDownButtonVIEW.Text = "&View"
        '
        'DefaultScreenToolStripMenuItem
        '
        Me.DefaultScreenToolStripMenuItem.Name = "DefaultScreenToolStripMenuItem"
        Me.DefaultScreenToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.DefaultScreenToolStripMenuItem.Text = "&Default Screen"
        '
        'DataRowsOnlyToolStripMenuItem
        '
        Me.DataRowsOnlyToolStripMenuItem.Name = "DataRowsOnlyToolStripMenuItem"
        Me.DataRowsOnlyToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.DataRowsOnlyToolStripMenuItem.Text = "Data&RowsOnly"
        '
        'MiniViewToolStripMenuItem
        '
        Me.MiniViewToolStripMenuItem.Name = "MiniViewToolStripMenuItem"
        Me.MiniViewToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.MiniViewToolStripMenuItem.Text = "Mini View"
        '
        'ToolStripLabelCONFIG
        '
        Me.ToolStripLabelCONFIG.Margin = New System.Windows.Forms.Padding(1, 1, 18, 0)
        Me.ToolStripLabelCONFIG.Name = "ToolStripLabelCONFIG"
        Me.ToolStripLabelCONFIG.Size = New System.Drawing.Size(43, 24)
        Me.ToolStripLabelCONFIG.Text = "&Config"
        '
        'ToolStripDropDownButtonHELP
        '
        Me.ToolStripDropDownButtonHELP.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButtonHELP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.BetaTestLogToolStripMenuItem})
        Me.ToolStripDropDownButtonHELP.Image = CType(resources.GetObject("ToolStripDropDownButtonHELP.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButtonHELP.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButtonHELP.Margin = New System.Windows.Forms.Padding(1, 1, 18, 0)
        Me.ToolStripDropDownButtonHELP.Name = "ToolStripDropDownButtonHELP"
        Me.ToolStripDropDownButtonHELP.Size = New System.Drawing.Size(45, 24)
        Me.ToolStripDropDownButtonHELP.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.AboutToolStripMenuItem.Text = "A&bout"
        '
        'BetaTestLogToolStripMenuItem
        '
        Me.BetaTestLogToolStripMenuItem.Name = "BetaTestLogToolStripMenuItem"
        Me.BetaTestLogToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.BetaTestLogToolStripMenuItem.Text = "&View Beta Test Update Log"
        '
        'ToolStripLabelInputCoords
        '
        Me.ToolStripLabelInputCoords.Margin = New System.Windows.Forms.Padding(30, 1, 18, 0)
        Me.ToolStripLabelInputCoords.Name = "ToolStripLabelInputCoords"
        Me.ToolStripLabelInputCoords.Size = New System.Drawing.Size(76, 24)
        Me.ToolStripLabelInputCoords.Text = "Input Coords"
        Me.ToolStripLabelInputCoords.Visible = False
        '
        'ToolStripLabelPostToMap
        '
        Me.ToolStripLabelPostToMap.Margin = New System.Windows.Forms.Padding(1, 1, 18, 0)
        Me.ToolStripLabelPostToMap.Name = "ToolStripLabelPostToMap"
        Me.ToolStripLabelPostToMap.Size = New System.Drawing.Size(99, 24)
        Me.ToolStripLabelPostToMap.Text = "Post to Map Now"
        Me.ToolStripLabelPostToMap.Visible = False
        '
        'ButtonEXIT
        '
        Me.ButtonEXIT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonEXIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEXIT.Location = New System.Drawing.Point(1077, 376)
        Me.ButtonEXIT.Margin = New System.Windows.Forms.Padding(2)
        Me.ButtonEXIT.Name = "ButtonEXIT"
        Me.ButtonEXIT.Size = New System.Drawing.Size(86, 33)
        Me.ButtonEXIT.TabIndex = 18
        Me.ButtonEXIT.Text = "EXIT"
        Me.ButtonEXIT.UseVisualStyleBackColor = True
        '
        'ButtonOpenComPort
        '
        Me.ButtonOpenComPort.Location = New System.Drawing.Point(578, 59)
        Me.ButtonOpenComPort.Margin = New System.Windows.Forms.Padding(2)
        Me.ButtonOpenComPort.Name = "ButtonOpenComPort"
        Me.ButtonOpenComPort.Size = New System.Drawing.Size(108, 24)
        Me.ButtonOpenComPort.TabIndex = 19
        Me.ButtonOpenComPort.Text = "Open Com Port"
        Me.ButtonOpenComPort.UseVisualStyleBackColor = True
        '
        'SerialPort_A
        '
        Me.SerialPort_A.Handshake = System.IO.Ports.Handshake.RequestToSend
        Me.SerialPort_A.PortName = "COM0"
        '
        'PanelIncomingStatus
        '
        Me.PanelIncomingStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelIncomingStatus.Controls.Add(Me.TextBoxCallsign)
        Me.PanelIncomingStatus.Controls.Add(Me.LabelInComPort)
        Me.PanelIncomingStatus.Controls.Add(Me.LabelProgramStatus)
        Me.PanelIncomingStatus.Controls.Add(Me.TextBoxPGMmessage)
        Me.PanelIncomingStatus.Controls.Add(Me.TextBox_ComString)
        Me.PanelIncomingStatus.Location = New System.Drawing.Point(9, 24)
        Me.PanelIncomingStatus.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelIncomingStatus.Name = "PanelIncomingStatus"
        Me.PanelIncomingStatus.Size = New System.Drawing.Size(565, 63)
        Me.PanelIncomingStatus.TabIndex = 25
        '
        'TextBoxCallsign
        '
        Me.TextBoxCallsign.BackColor = System.Drawing.SystemColors.GrayText
        Me.TextBoxCallsign.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCallsign.ForeColor = System.Drawing.Color.White
        Me.TextBoxCallsign.Location = New System.Drawing.Point(470, 31)
        Me.TextBoxCallsign.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxCallsign.Name = "TextBoxCallsign"
        Me.TextBoxCallsign.ReadOnly = True
        Me.TextBoxCallsign.Size = New System.Drawing.Size(86, 19)
        Me.TextBoxCallsign.TabIndex = 29
        Me.TextBoxCallsign.Text = "CALLSIGN"
        Me.TextBoxCallsign.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelInComPort
        '
        Me.LabelInComPort.AutoSize = True
        Me.LabelInComPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInComPort.Location = New System.Drawing.Point(2, 3)
        Me.LabelInComPort.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelInComPort.Name = "LabelInComPort"
        Me.LabelInComPort.Size = New System.Drawing.Size(58, 26)
        Me.LabelInComPort.TabIndex = 28
        Me.LabelInComPort.Text = "Incoming" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "String"
        Me.LabelInComPort.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelProgramStatus
        '
        Me.LabelProgramStatus.AutoSize = True
        Me.LabelProgramStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProgramStatus.Location = New System.Drawing.Point(2, 33)
        Me.LabelProgramStatus.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelProgramStatus.Name = "LabelProgramStatus"
        Me.LabelProgramStatus.Size = New System.Drawing.Size(79, 13)
        Me.LabelProgramStatus.TabIndex = 27
        Me.LabelProgramStatus.Text = "Program Status"
        '
        'TextBoxPGMmessage
        '
        Me.TextBoxPGMmessage.BackColor = System.Drawing.Color.Gray
        Me.TextBoxPGMmessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPGMmessage.Location = New System.Drawing.Point(79, 31)
        Me.TextBoxPGMmessage.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxPGMmessage.Name = "TextBoxPGMmessage"
        Me.TextBoxPGMmessage.ReadOnly = True
        Me.TextBoxPGMmessage.Size = New System.Drawing.Size(390, 20)
        Me.TextBoxPGMmessage.TabIndex = 26
        Me.TextBoxPGMmessage.Text = "PGMmessage"
        '
        'TextBox_ComString
        '
        Me.TextBox_ComString.BackColor = System.Drawing.SystemColors.GrayText
        Me.TextBox_ComString.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_ComString.ForeColor = System.Drawing.Color.White
        Me.TextBox_ComString.Location = New System.Drawing.Point(61, 8)
        Me.TextBox_ComString.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox_ComString.Name = "TextBox_ComString"
        Me.TextBox_ComString.Size = New System.Drawing.Size(495, 20)
        Me.TextBox_ComString.TabIndex = 25
        '
        'LabelPleaseRegisterNotice
        '
        Me.LabelPleaseRegisterNotice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelPleaseRegisterNotice.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelPleaseRegisterNotice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelPleaseRegisterNotice.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPleaseRegisterNotice.Location = New System.Drawing.Point(363, 345)
        Me.LabelPleaseRegisterNotice.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelPleaseRegisterNotice.Name = "LabelPleaseRegisterNotice"
        Me.LabelPleaseRegisterNotice.Size = New System.Drawing.Size(438, 109)
        Me.LabelPleaseRegisterNotice.TabIndex = 26
        Me.LabelPleaseRegisterNotice.Text = resources.GetString("LabelPleaseRegisterNotice.Text")
        '
        'ListBox_decoded_strings
        '
        Me.ListBox_decoded_strings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox_decoded_strings.FormattingEnabled = True
        Me.ListBox_decoded_strings.HorizontalScrollbar = True
        Me.ListBox_decoded_strings.Location = New System.Drawing.Point(0, 417)
        Me.ListBox_decoded_strings.Margin = New System.Windows.Forms.Padding(2)
        Me.ListBox_decoded_strings.Name = "ListBox_decoded_strings"
        Me.ListBox_decoded_strings.ScrollAlwaysVisible = True
        Me.ListBox_decoded_strings.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox_decoded_strings.Size = New System.Drawing.Size(1155, 134)
        Me.ListBox_decoded_strings.TabIndex = 27
        '
        'ButtonResumeAutoScroll
        '
        Me.ButtonResumeAutoScroll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonResumeAutoScroll.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonResumeAutoScroll.Location = New System.Drawing.Point(7, 569)
        Me.ButtonResumeAutoScroll.Margin = New System.Windows.Forms.Padding(2)
        Me.ButtonResumeAutoScroll.Name = "ButtonResumeAutoScroll"
        Me.ButtonResumeAutoScroll.Size = New System.Drawing.Size(1154, 32)
        Me.ButtonResumeAutoScroll.TabIndex = 28
        Me.ButtonResumeAutoScroll.Text = "click to resume autoscroll"
        Me.ButtonResumeAutoScroll.UseVisualStyleBackColor = True
        Me.ButtonResumeAutoScroll.Visible = False
        '
        'LinkLabelWebPage
        '
        Me.LinkLabelWebPage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabelWebPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelWebPage.Location = New System.Drawing.Point(-3, 580)
        Me.LinkLabelWebPage.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabelWebPage.Name = "LinkLabelWebPage"
        Me.LinkLabelWebPage.Size = New System.Drawing.Size(1170, 21)
        Me.LinkLabelWebPage.TabIndex = 29
        Me.LinkLabelWebPage.TabStop = True
        Me.LinkLabelWebPage.Text = "www.gps-tracker.example"
        Me.LinkLabelWebPage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelStringType
        '
        Me.LabelStringType.BackColor = System.Drawing.SystemColors.GrayText
        Me.LabelStringType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelStringType.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStringType.ForeColor = System.Drawing.Color.White
        Me.LabelStringType.Location = New System.Drawing.Point(578, 24)
        Me.LabelStringType.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelStringType.Name = "LabelStringType"
        Me.LabelStringType.Size = New System.Drawing.Size(108, 31)
        Me.LabelStringType.TabIndex = 30
        Me.LabelStringType.Text = "String Type"
        Me.LabelStringType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TimerAutoImportWait
        '
        Me.TimerAutoImportWait.Interval = 60000
        '
        'LabelMapImportCountdownbox
        '
        Me.LabelMapImportCountdownbox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMapImportCountdownbox.AutoSize = True
        Me.LabelMapImportCountdownbox.BackColor = System.Drawing.Color.PaleTurquoise
        Me.LabelMapImportCountdownbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMapImportCountdownbox.ForeColor = System.Drawing.Color.Black
        Me.LabelMapImportCountdownbox.Location = New System.Drawing.Point(1051, 24)
        Me.LabelMapImportCountdownbox.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelMapImportCountdownbox.Name = "LabelMapImportCountdownbox"
        Me.LabelMapImportCountdownbox.Size = New System.Drawing.Size(39, 29)
        Me.LabelMapImportCountdownbox.TabIndex = 32
        Me.LabelMapImportCountdownbox.Text = "60"
        Me.LabelMapImportCountdownbox.Visible = False
        '
        'TimerAutoImportCountdownbox
        '
        Me.TimerAutoImportCountdownbox.Interval = 1000
        '
        'LabelRegisteredTo
        '
        Me.LabelRegisteredTo.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.LabelRegisteredTo.AutoSize = True
        Me.LabelRegisteredTo.BackColor = System.Drawing.Color.Silver
        Me.LabelRegisteredTo.Location = New System.Drawing.Point(660, 567)
        Me.LabelRegisteredTo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelRegisteredTo.Name = "LabelRegisteredTo"
        Me.LabelRegisteredTo.Size = New System.Drawing.Size(67, 13)
        Me.LabelRegisteredTo.TabIndex = 33
        Me.LabelRegisteredTo.Text = "Unregistered"
        '
        'ButtonPostToMap
        '
        Me.ButtonPostToMap.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPostToMap.Location = New System.Drawing.Point(1094, 23)
        Me.ButtonPostToMap.Margin = New System.Windows.Forms.Padding(2)
        Me.ButtonPostToMap.Name = "ButtonPostToMap"
        Me.ButtonPostToMap.Size = New System.Drawing.Size(70, 34)
        Me.ButtonPostToMap.TabIndex = 34
        Me.ButtonPostToMap.Text = "Post to Map Now"
        Me.ButtonPostToMap.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.Teal
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.ActiveBorder
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.ColumnHeadersHeight = 50
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column0, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6})
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.GridColor = System.Drawing.Color.DarkCyan
        Me.DataGridView1.Location = New System.Drawing.Point(1, 88)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Teal
        Me.DataGridView1.RowTemplate.DividerHeight = 10
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView1.Size = New System.Drawing.Size(1045, 321)
        Me.DataGridView1.TabIndex = 39
        '
        'Column0
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.Column0.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column0.DividerWidth = 20
        Me.Column0.HeaderText = "Callsign"
        Me.Column0.MinimumWidth = 170
        Me.Column0.Name = "Column0"
        Me.Column0.Width = 170
        '
        'Column1
        '
        Me.Column1.DividerWidth = 10
        Me.Column1.HeaderText = "Last Heard"
        Me.Column1.MinimumWidth = 260
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 260
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Column2.DividerWidth = 10
        Me.Column2.HeaderText = "Letter"
        Me.Column2.MinimumWidth = 50
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 86
        '
        'Column3
        '
        Me.Column3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Column3.DividerWidth = 10
        Me.Column3.HeaderText = "Latitude/Longitude"
        Me.Column3.MinimumWidth = 200
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 200
        '
        'Column4
        '
        Me.Column4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Column4.DividerWidth = 10
        Me.Column4.HeaderText = "Tracking ON"
        Me.Column4.MinimumWidth = 100
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.DividerWidth = 10
        Me.Column5.HeaderText = "Tactical Name"
        Me.Column5.MinimumWidth = 150
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 150
        '
        'Column6
        '
        Me.Column6.DividerWidth = 10
        Me.Column6.HeaderText = "Use Call"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 71
        '
        'LabelHold
        '
        Me.LabelHold.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelHold.BackColor = System.Drawing.Color.Crimson
        Me.LabelHold.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelHold.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHold.Location = New System.Drawing.Point(1050, 57)
        Me.LabelHold.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelHold.Name = "LabelHold"
        Me.LabelHold.Size = New System.Drawing.Size(123, 95)
        Me.LabelHold.TabIndex = 38
        Me.LabelHold.Text = "" & Global.Microsoft.VisualBasic.ChrW(34) & "HOLDING" & Global.Microsoft.VisualBasic.ChrW(34) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Timed map posting" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "until user returns" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to Dmapper." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Audible " & _
            "reminder)"
        Me.LabelHold.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 15000
        '
        'LabelOverdueWarning
        '
        Me.LabelOverdueWarning.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelOverdueWarning.BackColor = System.Drawing.Color.Yellow
        Me.LabelOverdueWarning.Location = New System.Drawing.Point(1049, 268)
        Me.LabelOverdueWarning.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelOverdueWarning.Name = "LabelOverdueWarning"
        Me.LabelOverdueWarning.Size = New System.Drawing.Size(123, 44)
        Me.LabelOverdueWarning.TabIndex = 40
        Me.LabelOverdueWarning.Text = "- LAST HEARD -" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Overdue   Warning" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "after                minutes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.LabelOverdueWarning.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelHeardNotMoving
        '
        Me.LabelHeardNotMoving.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelHeardNotMoving.BackColor = System.Drawing.Color.Red
        Me.LabelHeardNotMoving.Location = New System.Drawing.Point(1049, 312)
        Me.LabelHeardNotMoving.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelHeardNotMoving.Name = "LabelHeardNotMoving"
        Me.LabelHeardNotMoving.Size = New System.Drawing.Size(123, 19)
        Me.LabelHeardNotMoving.TabIndex = 41
        Me.LabelHeardNotMoving.Text = "Heard - NOT MOVING"
        Me.LabelHeardNotMoving.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelGreyNewPosition
        '
        Me.LabelGreyNewPosition.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelGreyNewPosition.BackColor = System.Drawing.Color.Gray
        Me.LabelGreyNewPosition.ForeColor = System.Drawing.Color.White
        Me.LabelGreyNewPosition.Location = New System.Drawing.Point(1049, 331)
        Me.LabelGreyNewPosition.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelGreyNewPosition.Name = "LabelGreyNewPosition"
        Me.LabelGreyNewPosition.Size = New System.Drawing.Size(123, 14)
        Me.LabelGreyNewPosition.TabIndex = 42
        Me.LabelGreyNewPosition.Text = "New Position"
        Me.LabelGreyNewPosition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMoving
        '
        Me.LabelMoving.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMoving.BackColor = System.Drawing.Color.Green
        Me.LabelMoving.ForeColor = System.Drawing.Color.White
        Me.LabelMoving.Location = New System.Drawing.Point(1049, 345)
        Me.LabelMoving.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelMoving.Name = "LabelMoving"
        Me.LabelMoving.Size = New System.Drawing.Size(123, 19)
        Me.LabelMoving.TabIndex = 43
        Me.LabelMoving.Text = "Moving"
        Me.LabelMoving.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnInputCoords
        '
        Me.BtnInputCoords.Location = New System.Drawing.Point(691, 60)
        Me.BtnInputCoords.Name = "BtnInputCoords"
        Me.BtnInputCoords.Size = New System.Drawing.Size(75, 23)
        Me.BtnInputCoords.TabIndex = 45
        Me.BtnInputCoords.Text = "Input Coords"
        Me.BtnInputCoords.UseVisualStyleBackColor = True
        '
        'TimerWatchKissTelnet
        '
        Me.TimerWatchKissTelnet.Enabled = True
        '
        'LabelComOpen
        '
        Me.LabelComOpen.AutoSize = True
        Me.LabelComOpen.BackColor = System.Drawing.Color.Aquamarine
        Me.LabelComOpen.Location = New System.Drawing.Point(686, 28)
        Me.LabelComOpen.Name = "LabelComOpen"
        Me.LabelComOpen.Size = New System.Drawing.Size(79, 13)
        Me.LabelComOpen.TabIndex = 46
        Me.LabelComOpen.Text = "Com Port Open"
        '
        'LabelTelnetON
        '
        Me.LabelTelnetON.AutoSize = True
        Me.LabelTelnetON.BackColor = System.Drawing.Color.MediumTurquoise
        Me.LabelTelnetON.Location = New System.Drawing.Point(686, 41)
        Me.LabelTelnetON.Name = "LabelTelnetON"
        Me.LabelTelnetON.Size = New System.Drawing.Size(80, 13)
        Me.LabelTelnetON.TabIndex = 47
        Me.LabelTelnetON.Text = "Telnet Running"
        '
        'NumericUpDownOverdueMins
        '
        Me.NumericUpDownOverdueMins.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NumericUpDownOverdueMins.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "OverdueMinutes", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDownOverdueMins.Location = New System.Drawing.Point(1089, 294)
        Me.NumericUpDownOverdueMins.Margin = New System.Windows.Forms.Padding(2)
        Me.NumericUpDownOverdueMins.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NumericUpDownOverdueMins.Name = "NumericUpDownOverdueMins"
        Me.NumericUpDownOverdueMins.Size = New System.Drawing.Size(35, 20)
        Me.NumericUpDownOverdueMins.TabIndex = 44
        Me.NumericUpDownOverdueMins.Value = My.MySettings.Default.OverdueMinutes
        '
        'Dmapper3Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Teal
        Me.ClientSize = New System.Drawing.Size(1172, 602)
        Me.Controls.Add(Me.LabelTelnetON)
        Me.Controls.Add(Me.LabelComOpen)
        Me.Controls.Add(Me.ButtonEXIT)
        Me.Controls.Add(Me.LabelHold)
        Me.Controls.Add(Me.LabelPleaseRegisterNotice)
        Me.Controls.Add(Me.NumericUpDownOverdueMins)
        Me.Controls.Add(Me.LabelMoving)
        Me.Controls.Add(Me.LabelGreyNewPosition)
        Me.Controls.Add(Me.LabelHeardNotMoving)
        Me.Controls.Add(Me.LabelOverdueWarning)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ListBox_decoded_strings)
        Me.Controls.Add(Me.ButtonPostToMap)
        Me.Controls.Add(Me.LabelMapImportCountdownbox)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.PanelIncomingStatus)
        Me.Controls.Add(Me.ButtonOpenComPort)
        Me.Controls.Add(Me.ButtonResumeAutoScroll)
        Me.Controls.Add(Me.LinkLabelWebPage)
        Me.Controls.Add(Me.LabelRegisteredTo)
        Me.Controls.Add(Me.LabelStringType)
        Me.Controls.Add(Me.BtnInputCoords)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Dmapper3Form1"
        Me.Text = "DMAPPER gps conversion program   Version 3.xx    Copyrights Example Software (" & _
            "2002)"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelIncomingStatus.ResumeLayout(False)
        Me.PanelIncomingStatus.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownOverdueMins, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
