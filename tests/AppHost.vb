Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

<CollectionDefinition("Dmapper3")>
Public Class Dmapper3Collection
    Implements ICollectionFixture(Of AppHost)
End Class

''' <summary>
''' Starts Dmapper3 once per test run as its start command does (My.Application, splash and main
''' window) on a thread of its own, and runs each test's steps on that thread, where the forms'
''' default instances live. Message and input boxes are answered from here, so none waits for a
''' person: a test queues the answer it wants, otherwise OK or Yes.
''' </summary>
Public Class AppHost
    Implements IDisposable
    Public Shared ReadOnly Messages As New List(Of String)
    Public Shared ReadOnly Answers As New Queue(Of DialogResult)
    Public Shared ReadOnly Inputs As New Queue(Of String)
    Public Shared ReadOnly FormsSeen As New HashSet(Of String)
    Public Shared MainForm As Dmapper3Form1
    Public Shared ReadOnly StartState As New Dictionary(Of String, Object)
    Public Shared ReadOnly DataFolder As String = Path.Combine(Path.GetTempPath(), "dmapper3-tests-" & Process.GetCurrentProcess().Id)
    Private Shared ReadOnly answered As New HashSet(Of Form)
    Private Shared marshaller As Control
    Private Shared ReadOnly ended As New ManualResetEvent(False)

    Public Sub New()
        Start()
    End Sub

    ''' <summary>Ends the program's message loop without its exit question, which ends the process.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui(Sub() MainForm.Dispose())
        ended.WaitOne(10000)
    End Sub

    Public Shared Sub Start()
        SyncLock DataFolder
            If MainForm IsNot Nothing Then Return
            Directory.CreateDirectory(DataFolder)
            Dim watcher As New Thread(AddressOf AnswerDialogs) With {.IsBackground = True}
            watcher.Start()
            Dim uithread As New Thread(Sub()
                                           ' A control made here first carries the test steps onto this thread.
                                           marshaller = New Control()
                                           marshaller.CreateControl()
                                           Dmapper3.My.MyApplication.Main(New String() {})
                                           ended.Set()
                                       End Sub) With {.IsBackground = True}
            uithread.SetApartmentState(ApartmentState.STA)
            uithread.Start()
            WaitFor(Function() FindForm(Of Dmapper3Form1)() IsNot Nothing AndAlso marshaller IsNot Nothing, "the main window")
            MainForm = FindForm(Of Dmapper3Form1)()
            WaitFor(Function() Ui(Function() MainForm.DataGridView1.Rows.Count > 0 And Not MainForm.LabelTelnetON.Visible), "the end of the main window's Load")
            ' What the start left on screen, before any test changes it.
            Ui(Sub()
                   Dim config = Dmapper3.My.MyProject.Forms.FormConfiguration
                   StartState("Config open on") = If(config.Visible, config.TabControlConfiguration.SelectedTab.Text, "closed")
                   StartState("Telnet URL") = config.TextBoxTelnetURL.Text
                   StartState("Com port") = config.NumericUpDown_ComPortNumber.Value
                   StartState("9600 baud") = config.RadioButton9600.Checked
                   StartState("Map posting off") = config.RadioButtonTurnOffAllMapPosting.Checked
                   StartState("Register notice") = MainForm.LabelPleaseRegisterNotice.Visible
                   StartState("Registered to") = MainForm.LabelRegisteredTo.Text
                   StartState("Main window") = MainForm.Visible
               End Sub)
        End SyncLock
    End Sub

    ''' <summary>Queues the strings as the serial port does; the program's timer processes them.</summary>
    Public Shared Sub Receive(ByVal ParamArray lines() As String)
        Ui(Sub() Array.ForEach(lines, AddressOf MainForm.comdatafifo.Enqueue))
        WaitFor(Function() Ui(Function() MainForm.comdatafifo.Count = 0 And Not Dmapper3.My.MySettings.Default.ProcessingString), "the strings to be processed")
    End Sub

    ''' <summary>Opens Config from the toolbar, lets the test change it, and saves it.</summary>
    Public Shared Sub Configure(ByVal change As Action(Of FormConfiguration))
        Ui(Sub()
               MainForm.ToolStripLabelCONFIG.PerformClick()
               change(Dmapper3.My.MyProject.Forms.FormConfiguration)
               Dmapper3.My.MyProject.Forms.FormConfiguration.Button_SaveConfigExit.PerformClick()
           End Sub)
    End Sub

    ''' <summary>Empties the data folder and the grid, and saves Config with this map program.</summary>
    Public Shared Sub FreshStart(ByVal mapprogram As Func(Of FormConfiguration, RadioButton))
        For Each leftover In Directory.GetFiles(DataFolder)
            File.Delete(leftover)
        Next
        Configure(Sub(config)
                      config.Label_SelectedDatafilePath.Text = DataFolder
                      mapprogram(config).Checked = True
                  End Sub)
        Ui(Sub()
               For Each row As DataGridViewRow In MainForm.DataGridView1.Rows
                   For Each cell As DataGridViewCell In row.Cells
                       If cell.OwningColumn.Name <> "Letter" Then cell.Value = Nothing
                   Next
                   row.Cells("Last Heard").Style.BackColor = Color.Empty
               Next
           End Sub)
    End Sub

    ''' <summary>Waits until the callsign has a row and its string is fully processed.</summary>
    Public Shared Sub WaitForRow(ByVal callsign As String)
        WaitFor(Function() Row(callsign) IsNot Nothing AndAlso Not Ui(Function() Dmapper3.My.MySettings.Default.ProcessingString), callsign & " in the grid")
    End Sub

    Public Shared Function Row(ByVal callsign As String) As DataGridViewRow
        Return Ui(Function() MainForm.DataGridView1.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(r) CStr(r.Cells("Callsign").Value) = callsign))
    End Function

    Public Shared Function DataFile(ByVal name As String) As String()
        Dim filepath = Path.Combine(DataFolder, name)
        Return If(File.Exists(filepath), File.ReadAllLines(filepath), New String() {})
    End Function

    Public Shared Function FindForm(Of T As Form)() As T
        SyncLock answered
            Return Application.OpenForms.Cast(Of Form)().OfType(Of T)().FirstOrDefault()
        End SyncLock
    End Function

    Public Shared Function Ui(Of T)(ByVal work As Func(Of T)) As T
        Return CType(marshaller.Invoke(work), T)
    End Function

    Public Shared Sub Ui(ByVal work As Action)
        marshaller.Invoke(work)
    End Sub

    ''' <summary>Waits, with the program's message loop running, until the condition holds.</summary>
    Public Shared Sub WaitFor(ByVal condition As Func(Of Boolean), ByVal what As String, Optional ByVal seconds As Integer = 30)
        Dim deadline = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > deadline Then Throw New TimeoutException("Waited " & seconds & " s for " & what)
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>The text of the message boxes shown while the work ran.</summary>
    Public Shared Function MessagesDuring(ByVal work As Action) As String
        Dim before As Integer
        SyncLock Messages
            before = Messages.Count
        End SyncLock
        Ui(work)
        SyncLock Messages
            Return String.Join(vbLf, Messages.Skip(before))
        End SyncLock
    End Function

    Private Shared Sub AnswerDialogs()
        Do
            Thread.Sleep(40)
            Try
                Dim openforms As List(Of Form)
                SyncLock answered
                    openforms = Application.OpenForms.Cast(Of Form)().ToList()
                End SyncLock
                For Each box As Form In openforms
                    SyncLock Messages
                        FormsSeen.Add(box.GetType().Name)
                    End SyncLock
                    If Not box.Visible OrElse answered.Contains(box) Then Continue For
                    If box.GetType().Name = "MessageBoxForm" Then
                        answered.Add(box)
                        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
                        Dim text = CStr(box.GetType().GetField("msgbox_text", flags).GetValue(box))
                        Dim buttons = CType(box.GetType().GetField("msgbox_buttons", flags).GetValue(box), MessageBoxButtons)
                        Dim answer = If(buttons = MessageBoxButtons.YesNo Or buttons = MessageBoxButtons.YesNoCancel, DialogResult.Yes, DialogResult.OK)
                        SyncLock Messages
                            Messages.Add(text)
                            If Answers.Count > 0 Then answer = Answers.Dequeue()
                        End SyncLock
                        box.BeginInvoke(Sub() box.DialogResult = answer)
                    ElseIf box.GetType().Name = "DialogForm" Then
                        ' A common dialog (colour, folder) keeps the choice it opened with.
                        answered.Add(box)
                        box.BeginInvoke(Sub() box.DialogResult = DialogResult.OK)
                    ElseIf box.GetType() Is GetType(Form) AndAlso box.Controls.OfType(Of TextBox)().Any() Then
                        answered.Add(box)
                        Dim typed As String = Nothing
                        SyncLock Messages
                            Messages.Add(box.Text)
                            If Inputs.Count > 0 Then typed = Inputs.Dequeue()
                        End SyncLock
                        box.BeginInvoke(Sub()
                                            box.Controls.OfType(Of TextBox)().First().Text = typed
                                            box.DialogResult = If(typed Is Nothing, DialogResult.Cancel, DialogResult.OK)
                                        End Sub)
                    End If
                Next
            Catch ex As Exception
                ' A form opened or closed while the list was read; the next pass sees it.
            End Try
        Loop
    End Sub
End Class
