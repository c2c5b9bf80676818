' Designer-generated part of a Windows Forms class that declares its controls and its working
' state: values copied from My.Settings, queues for serial, telnet, KISS and click-track data, a
' TcpClient with its receive buffer, and two thread fields. The constructor builds the controls
' through InitializeComponent, and Dispose releases the component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Dmapper3Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method with a matching Handles clause receive these controls' events,
    ''' and assigning a new object to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents DeleteTheDebugLogFileDmapperlogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnInputCoords As System.Windows.Forms.Button
    Friend WithEvents TimerWatchKissTelnet As System.Windows.Forms.Timer
    Friend WithEvents ComPortOpenCloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelComOpen As System.Windows.Forms.Label
    Friend WithEvents LabelTelnetON As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabelInputCoords As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabelPostToMap As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Column0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MiniViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteTheFilesUsedByGarminToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private tooltip1 As New System.Windows.Forms.ToolTip()

    ''' <summary>
    ''' Declares the Win32 FlashWindow function from user32; bInvert True toggles the window
    ''' caption's flash state once per call.
    ''' </summary>
    Public Declare Function FlashWindow Lib "user32.dll" (ByVal hwnd As IntPtr, ByVal bInvert As Boolean) As Boolean
    Dim rowlicense
    Public comstring As String
    Public dataLine As String
    Dim stationLocation As String ' This is the string output for column 1
    Public latitude As String
    Public longitude As String
    Public northsouth As String
    Public eastwest As String
    Public decodedstring = "NONE"
    ''' <summary>
    ''' Field initializers run when the form is constructed, so these read My.Settings only once,
    ''' and later changes to the settings do not reach them unless the fields are reassigned.
    ''' </summary>
    Public datafilepath = My.Settings.datafilefolder
    Public savelogfileconfig As Boolean = My.Settings.savelogfileconfig
    Public AutoImportON As Boolean = My.Settings.AutoImportON
    Public SendToOzi As Boolean = My.Settings.SendToOzi
    Public mapprogram As String
    Public datafile As String = My.Settings.DataFile
    Public SendToMap As String
    Public KeystrokeFile = My.Settings.KeystrokeFile
    Public SendkeySleepValue As Int32 = My.Settings.SendkeySleepValue

    Dim dataListArray As New System.Collections.ArrayList
    Dim ozisymbol
    Dim comstringbyte As Int16
    Dim byteline As String
    Dim comline As String = "" 'line formed from comdatafifo entries
    Dim kissdecodedline As String = "" 'line to be decoded if KISS
    Dim j As Int32 'for subroutine counting
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 336 integers, indices 0 through 335.
    ''' </summary>
    Dim kissarrayd(335) As Int32
    Dim holdincoming
    Dim kissnumbers As New Queue(Of Int32)
    Dim telnetfifo As New Queue(Of String)
    Dim trackonclickfifo As New Queue(Of String)
    Public comdatafifo As New Queue(Of String)
    Dim session As New System.Net.Sockets.TcpClient
    Dim networkstream As System.Net.Sockets.NetworkStream
    ''' <summary>
    ''' Relies on session being declared and created above it; with the inclusive bound the buffer
    ''' is ReceiveBufferSize plus one bytes long.
    ''' </summary>
    Dim bytes(session.ReceiveBufferSize) As Byte
    Dim ne_data As String = ""
    Public telnetline As String = ""

    Dim trd As System.Threading.Thread
    Dim spktrd As System.Threading.Thread

    Public dataGridRowCount As Int32

    ''' <summary>
    ''' InitializeComponent has to run before any control field is touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the container throws.
        Try
            ' When disposing is False, the container is left alone and only the base form's
            ' cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
