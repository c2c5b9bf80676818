Imports System.Net
Imports System.Net.Sockets

<Collection("Dmapper3")>
Public Class InputTests
    ''' <summary>A frame from K7JISS with this SSID byte; &amp;H63 is SSID 1 with the end-of-address bit a TNC sets.</summary>
    Private Shared Function KissFrame(Optional ByVal ssid As Byte = &H63) As Byte()
        Return New Byte() {&HC0, 0, &H82, &HA0, &HA4, &HA6, &H40, &H40, &H60, &H96, &H6E, &H94, &H92, &HA6, &HA6, ssid, 3, &HF0}.Concat(Text.Encoding.ASCII.GetBytes("!4903.50N/07201.75W-kiss")).Concat({CByte(&HC0)}).ToArray()
    End Function

    <Fact>
    Public Sub ManualCoordinatesAreQueuedAndTakeARow()
        AppHost.FreshStart(Function(c) c.RadioButtonTurnOffAllMapPosting)
        AppHost.Ui(Sub()
                       AppHost.MainForm.BtnInputCoords.PerformClick()
                       Dim coords = Dmapper3.My.MyProject.Forms.FormInputCoord
                       Assert.True(coords.Visible)
                       coords.txtCoordName.Text = "UNIT1"
                       coords.btnCoordSave.PerformClick()
                       Assert.False(coords.Visible)
                   End Sub)
        AppHost.Receive()
        Assert.Equal("45.4525/-122.8558", AppHost.Row("UNIT1").Cells("Lat/Long (Decimal Degs)").Value)
        Assert.Equal("UNIT1>:!4527.15N/12251.35W/Dmapper Manual Entry", AppHost.Ui(Function() AppHost.MainForm.TextBox_ComString.Text))
    End Sub

    ''' <summary>Degrees-minutes-seconds, decimal degrees (a "." typed in a degrees box) and decimal minutes (one typed in a minutes box).</summary>
    <Theory>
    <InlineData("44", "30", "00", "73", "15", "36", "")>
    <InlineData("44.5", "", "", "73.26", "", "", "TxtLatDegrees")>
    <InlineData("44", "30.00", "", "73", "15.60", "", "txtLatMinutes")>
    Public Sub ManualCoordinatesKeepAprsDegreeColumnsInEveryEntryMode(ByVal latdeg As String, ByVal latmin As String, ByVal latsec As String, ByVal longdeg As String, ByVal longmin As String, ByVal longsec As String, ByVal pointtypedin As String)
        AppHost.FreshStart(Function(c) c.RadioButtonTurnOffAllMapPosting)
        AppHost.Ui(Sub()
                       AppHost.MainForm.BtnInputCoords.PerformClick()
                       Dim coords = Dmapper3.My.MyProject.Forms.FormInputCoord
                       If pointtypedin <> "" Then coords.GetType().GetMethod("checkkeydown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(coords, {coords.Controls.Find(pointtypedin, True).First(), New KeyPressEventArgs("."c)})
                       coords.TxtLatDegrees.Text = latdeg : coords.txtLatMinutes.Text = latmin : coords.txtLatSeconds.Text = latsec
                       coords.txtLongDegrees.Text = longdeg : coords.txtLongMinutes.Text = longmin : coords.txtLongSeconds.Text = longsec
                       coords.txtLatitudeNS.Text = "N" : coords.txtLongEW.Text = "W" : coords.txtCoordName.Text = "BASE1"
                       coords.btnCoordSave.PerformClick()
                   End Sub)
        AppHost.Receive()
        Assert.Equal("BASE1>:!4430.00N/07315.60W/Dmapper Manual Entry", AppHost.Ui(Function() AppHost.MainForm.TextBox_ComString.Text))
        Assert.Equal("44.5000/-73.2600", AppHost.Row("BASE1").Cells("Lat/Long (Decimal Degs)").Value)
    End Sub

    <Theory>
    <InlineData("TxtLatDegrees", "91", "Degrees cannot exceed 90. CONFIRM COORDINATE.")>
    <InlineData("txtCoordName", "", "ENTER A <<NAME>> FOR THE MARKER")>
    <InlineData("txtLatitudeNS", "X", "Only a single 'N' or 'S' allowed in the Latitude box")>
    Public Sub ManualCoordinatesWithAFaultStayInTheDialog(ByVal box As String, ByVal typed As String, ByVal message As String)
        Dim label As String = Nothing
        Dim shown = AppHost.MessagesDuring(Sub()
                                               AppHost.MainForm.BtnInputCoords.PerformClick()
                                               Dim coords = Dmapper3.My.MyProject.Forms.FormInputCoord
                                               coords.txtCoordName.Text = "UNIT2"
                                               coords.Controls.Find(box, True).First().Text = typed
                                               coords.btnCoordSave.PerformClick()
                                               Assert.True(coords.Visible)
                                               label = coords.LabelCoordInputMessage.Text
                                               Assert.Empty(AppHost.MainForm.comdatafifo)
                                               coords.Close()
                                           End Sub)
        Assert.Equal(message, If(shown = "", label, shown))
    End Sub

    <Fact>
    Public Sub TelnetLogsInAndItsLinesReachTheGrid()
        ' A byte that the last session's reading thread added after its Disconnect.
        AppHost.Ui(Sub() AppHost.MainForm.telnetline = ChrW(192))
        TelnetSession(False, Sub(stream)
                                 Dim login = New StreamReader(stream).ReadLine()
                                 Assert.StartsWith("user None pass -1 vers Dmapper3 Ver3.0.0.0 filter a/50/-130/40/-115", login)
                                 Dim feed = Text.Encoding.ASCII.GetBytes("K7TN1>APRS,TCPIP*:!4903.50N/07201.75W-" & vbCrLf & "K7TN2>APRS,TCPIP*:@092345z4530.00N/12230.00W>" & vbLf)
                                 stream.Write(feed, 0, feed.Length)
                                 AppHost.WaitForRow("K7TN2")
                                 Assert.Equal("49.0583/-72.0292", AppHost.Row("K7TN1").Cells("Lat/Long (Decimal Degs)").Value)
                                 Assert.True(AppHost.Ui(Function() AppHost.MainForm.LabelTelnetON.Visible))
                             End Sub)
        Assert.False(AppHost.Ui(Function() AppHost.MainForm.LabelTelnetON.Visible))
    End Sub

    <Fact>
    Public Sub TelnetKissFramesAreDecodedToSourceDestinationAndText()
        TelnetSession(True, Sub(stream)
                                stream.Write(KissFrame(), 0, KissFrame().Length)
                                AppHost.WaitForRow("K7JISS-1")
                                Assert.Equal("K7JISS-1>APRS:!4903.50N/07201.75W-kiss", AppHost.Ui(Function() AppHost.MainForm.TextBox_ComString.Text))
                            End Sub)
    End Sub

    <Fact>
    Public Sub SerialTextLinesAndKissBytesAreRead()
        AppHost.FreshStart(Function(c) c.RadioButtonTurnOffAllMapPosting)
        AppHost.MainForm.SerialPort_A_DataReceived(New FakeSerialPort(Text.Encoding.ASCII.GetBytes("K7SER>APRS:!4903.50N/07201.75W-" & vbCr)), Nothing)
        AppHost.Receive()
        Assert.NotNull(AppHost.Row("K7SER"))

        AppHost.Configure(Sub(c) c.CheckBox_KISSmode.Checked = True)
        Try
            AppHost.MainForm.SerialPort_A_DataReceived(New FakeSerialPort(KissFrame()), Nothing)
            AppHost.WaitForRow("K7JISS-1")
            ' SSID 0 with the end bit (&H61) gives no suffix.
            AppHost.MainForm.SerialPort_A_DataReceived(New FakeSerialPort(KissFrame(&H61)), Nothing)
            AppHost.WaitForRow("K7JISS")
        Finally
            AppHost.Configure(Sub(c) c.CheckBox_KISSmode.Checked = False)
        End Try
    End Sub

    <Fact>
    Public Sub SerialPortZeroIsDisabledAndAMissingPortIsReported()
        AppHost.Configure(Sub(c) c.NumericUpDown_ComPortNumber.Value = 0)
        AppHost.Ui(Sub() AppHost.MainForm.ButtonOpenComPort.PerformClick())
        Assert.Equal("Com port set to 0 (Disabled)", AppHost.Ui(Function() AppHost.MainForm.TextBoxPGMmessage.Text))
        AppHost.Configure(Sub(c) c.NumericUpDown_ComPortNumber.Value = 57)
        Try
            Assert.Equal("COM PORT [COM57] SPECIFIED CANNOT BE FOUND!", AppHost.MessagesDuring(Sub() AppHost.MainForm.OpenToolStripMenuItem.PerformClick()))
            Assert.False(AppHost.Ui(Function() AppHost.MainForm.LabelComOpen.Visible))
        Finally
            AppHost.Configure(Sub(c) c.NumericUpDown_ComPortNumber.Value = 0)
        End Try
    End Sub

    ''' <summary>
    ''' Points Config's Telnet tab at a server of the test's own on 127.0.0.1, connects from the File
    ''' menu, lets the test talk as the server, then disconnects.
    ''' </summary>
    Private Shared Sub TelnetSession(ByVal kiss As Boolean, ByVal talk As Action(Of NetworkStream))
        AppHost.FreshStart(Function(c) c.RadioButtonTurnOffAllMapPosting)
        Dim server As New TcpListener(IPAddress.Loopback, 0)
        server.Start()
        Try
            AppHost.Configure(Sub(c)
                                  c.ComboBoxTelnetURL.Text = "127.0.0.1"
                                  c.ComboBoxTelnetPort.Text = CType(server.LocalEndpoint, IPEndPoint).Port.ToString()
                                  c.ChkbxTelnetKiss.Checked = kiss
                              End Sub)
            AppHost.Ui(Sub() AppHost.MainForm.ConnectToolStripMenuItem.PerformClick())
            Using client = server.AcceptTcpClient(), stream = client.GetStream()
                talk(stream)
            End Using
        Finally
            AppHost.Ui(Sub() AppHost.MainForm.DisconnectToolStripMenuItem.PerformClick())
            server.Stop()
            If kiss Then AppHost.Configure(Sub(c) c.ChkbxTelnetKiss.Checked = False)
        End Try
    End Sub

    ''' <summary>Stands for the serial port that SerialPort_A_DataReceived reads late-bound.</summary>
    Public Class FakeSerialPort
        Private ReadOnly data As Queue(Of Byte)
        Public Property NewLine As String = vbLf
        Public ReadOnly Property IsOpen As Boolean = True

        Public Sub New(ByVal bytes As Byte())
            data = New Queue(Of Byte)(bytes)
        End Sub

        Public ReadOnly Property BytesToRead As Integer
            Get
                Return data.Count
            End Get
        End Property

        Public Function ReadByte() As Integer
            Return data.Dequeue()
        End Function

        Public Function ReadLine() As String
            Dim line As New Text.StringBuilder
            Do While data.Count > 0 AndAlso Not line.ToString().EndsWith(NewLine)
                line.Append(ChrW(data.Dequeue()))
            Loop
            Return line.ToString().Substring(0, line.Length - NewLine.Length)
        End Function
    End Class
End Class
