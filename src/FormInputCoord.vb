''' <summary>
''' Lets the user type a latitude, a longitude and a marker name by hand, then posts them to the
''' main form as if they had arrived as an incoming string. The boxes start in
''' degrees-minutes-seconds layout. Typing a decimal point in a degrees or minutes box collapses the
''' boxes after it, and CoordCombine later reads which boxes are visible to decide how to parse.
''' Keystrokes are filtered and checked as they are typed. Enter or the save button runs CoordSave,
''' which first builds CoordinateString and ManualPostString, then range-checks the fields, and only
''' when every check passes enqueues the post string on Dmapper3Form1.comdatafifo and closes.
''' </summary>
Public Class FormInputCoord

    Dim tooltip2 As New ToolTip
    ''' <summary>
    ''' Both strings are set only by CoordCombine, and ManualPostString is what CoordSave enqueues,
    ''' so CoordCombine must run before the enqueue.
    ''' </summary>
    Dim CoordinateString As String
    Dim ManualPostString As String


    Private Sub FormInputCoord_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call setupToolTips()

        ' Opens the dialog at a fixed offset from the main form's top-left corner: 110 down and
        ' 600 right.
        Me.Top = Dmapper3Form1.Top + 110
        Me.Left = Dmapper3Form1.Left + 600

    End Sub

    Sub setupToolTips()
        ' The delay is in milliseconds, so 10000 keeps each long tooltip on screen for ten
        ' seconds.
        tooltip2.AutoPopDelay = 10000

        tooltip2.SetToolTip(Me.TxtLatDegrees, "DEGREES: Enter the degrees  OR If includes a decimal point, the string will be treated as 'Decimal Degrees' format. IE: 45.2356 degrees")
        tooltip2.SetToolTip(Me.txtLongDegrees, "DEGREES: Enter the degrees  OR If includes a decimal point, the string will be treated as 'Decimal Degrees' format. IE: 122.2356 degrees")
        tooltip2.SetToolTip(Me.txtLatMinutes, "MINUTES: Enter the minutes  OR If includes a decimal point, the string will be treated as 'Decimal Minutes' format. IE: 45deg 30.2356 minutes")
        tooltip2.SetToolTip(Me.txtLongMinutes, "MINUTES: Enter the minutes  OR If includes a decimal point, the string will be treated as 'Decimal Minutes' format. IE: 122deg 30.2356 minutes")
        tooltip2.SetToolTip(Me.txtLatSeconds, "SECONDS: Enter the seconds")
        tooltip2.SetToolTip(Me.txtLongSeconds, "SECONDS: Enter the seconds")
        tooltip2.SetToolTip(Me.txtLatitudeNS, "DIRECTION: Enter 'N' or 'S' for North/South latitude.")
        tooltip2.SetToolTip(Me.txtLongEW, "DIRECTION: Enter 'E' or 'W' for East/West longitude.")
        tooltip2.SetToolTip(Me.txtCoordName, "NAME: Enter the Callsign or Marker Name for these coordinates. NOTE: You can use an existing name to manually update it.")
        tooltip2.SetToolTip(Me.btnCoordSave, "SAVE/ENTER: Clicking button or hitting ENTER will cause the coordinate info to post and process as an incoming string.")
        tooltip2.SetToolTip(Me.btnCoordCANCEL, "CANCEL: Will close the input window without posting the coordinate info.")


    End Sub
    Private Sub checkkeydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress, txtCoordName.KeyPress, txtLatitudeNS.KeyPress, txtLongEW.KeyPress, txtLongDegrees.KeyPress, txtLongMinutes.KeyPress, txtLongSeconds.KeyPress, txtLatMinutes.KeyPress, txtLatSeconds.KeyPress, TxtLatDegrees.KeyPress

        ' The direction and name boxes take free text; every other box, and the form itself,
        ' accepts only digits, the point, Backspace and Enter.
        If Not (sender.Equals(txtLatitudeNS) Or sender.Equals(txtLongEW) Or sender.Equals(txtCoordName)) Then

            If ((e.KeyChar < "0"c) Or (e.KeyChar > "9"c)) And (e.KeyChar <> "."c) And (e.KeyChar <> ControlChars.Back) And (e.KeyChar <> ControlChars.Cr) Then

                ' Setting KeyChar to the null character cancels the keystroke, so the rejected
                ' character never reaches the box.
                e.KeyChar = ControlChars.NullChar
            End If
        End If

        ' Typing a decimal point in a degrees box switches the form to decimal-degrees entry.
        If sender.Equals(TxtLatDegrees) And e.KeyChar = "."c Then
            Call formatToDecDeg()
        End If

        If sender.Equals(txtLongDegrees) And e.KeyChar = "."c Then
            Call formatToDecDeg()
        End If

        If sender.Equals(txtLatMinutes) And e.KeyChar = "."c Then
            Call formatToDecMin()
        End If

        If sender.Equals(txtLongMinutes) And e.KeyChar = "."c Then
            Call formatToDecMin()
        End If

        If sender.Equals(txtLatitudeNS) Then
            ' Backspace empties the whole box at once, since the box is meant to hold the single
            ' letter that CoordSave requires.
            If e.KeyChar = ControlChars.Back Then
                txtLatitudeNS.Text = Nothing
            End If

            ' This check only colours the box and sets the message; it does not cancel the key, so
            ' a wrong letter is still typed and is caught later by the exact-match test in
            ' CoordSave.
            Select Case UCase(e.KeyChar)

                Case "N"c, "n"c, "S"c, "s"c 'VALID 

                    LabelCoordInputMessage.Text = ""
                    txtLatitudeNS.BackColor = Color.White

                Case Else 'Not N or S

                    LabelCoordInputMessage.Text = "Must enter an 'N' or 'S' in Latitude direction."

                    txtLatitudeNS.BackColor = Color.Yellow
                    txtLatitudeNS.Focus()

            End Select
        End If


        If sender.Equals(txtLongEW) Then

            ' Same handling as the latitude box, but for the E or W letter.
            If e.KeyChar = ControlChars.Back Then
                txtLongEW.Text = Nothing

            End If

            Select Case UCase(e.KeyChar)

                Case "E"c, "e"c, "W"c, "w"c 'VALID

                    LabelCoordInputMessage.Text = ""
                    txtLongEW.BackColor = Color.White

                Case Else 'Not E or W

                    LabelCoordInputMessage.Text = "Must enter an 'E' or 'W' in Longitude direction."

                    txtLongEW.BackColor = Color.Yellow
                    txtLongEW.Focus()

            End Select

        End If
        ' The digit filter lets Enter through, so Enter in any box saves.
        If e.KeyChar = ControlChars.Cr Then
            ' CoordSave may stop at a failed check and leave the form open with the offending
            ' field highlighted.
            Call Me.CoordSave()
        End If

    End Sub

    Private Sub formatToDecDeg()
        ' Changes latitude and longitude together, so both halves share one layout and
        ' CoordCombine can test only the latitude boxes to pick its branch.
        TxtLatDegrees.Width = 141
        txtLatMinutes.Visible = False
        txtLatSeconds.Visible = False
        txtLongDegrees.Width = 141
        txtLongMinutes.Visible = False
        txtLongSeconds.Visible = False

    End Sub

    Private Sub formatToDecMin()
        ' Hides only the seconds boxes and widens minutes to 115, which makes CoordCombine take
        ' its decimal-minutes branch.
        txtLatMinutes.Width = 115
        txtLatSeconds.Visible = False
        txtLongMinutes.Width = 115
        txtLongSeconds.Visible = False
    End Sub


    Private Sub btnCoordSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCoordSave.Click
        Call Me.CoordSave()
    End Sub

    Private Sub btnCoordCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCoordCANCEL.Click
        Me.Close()

    End Sub

    Private Sub CoordSave()
        ' Combine runs first so that, in decimal-degree mode, the degree boxes are reformatted
        ' before the range checks read them (95.5 becomes 95.50 and still fails the 90 limit).
        ' ManualPostString is built here even if a later check fails, but it is only queued once
        ' every check passes.
        Call Me.CoordCombine()

        ' Val reads the leading number and gives 0 for empty text, so a blank box passes these
        ' range checks. Checking stops at the first failure, which highlights that box in yellow
        ' and leaves the form open.
        If Val(TxtLatDegrees.Text) > 90 Then
            TxtLatDegrees.BackColor = Color.Yellow
            LabelCoordInputMessage.Text = "Degrees cannot exceed 90. CONFIRM COORDINATE."
            TxtLatDegrees.Focus()
            Beep()
            Exit Sub
        Else

            TxtLatDegrees.BackColor = Color.White

        End If

        If Val(txtLongDegrees.Text) > 180 Then
            txtLongDegrees.BackColor = Color.Yellow
            LabelCoordInputMessage.Text = "Degrees cannot exceed 180. CONFIRM COORDINATE."
            txtLongDegrees.Focus()
            Beep()
            Exit Sub

        Else

            txtLongDegrees.BackColor = Color.White

        End If

        ' The minutes and seconds boxes are read here even when hidden, so any leftover text in
        ' them is still checked.
        If Val(txtLatMinutes.Text) > 59.9999 Then
            txtLatMinutes.BackColor = Color.Yellow
            LabelCoordInputMessage.Text = "Minutes cannot exceed 59.9999 CONFIRM COORDINATE."
            txtLatMinutes.Focus()
            Beep()
            Exit Sub

        Else

            txtLatMinutes.BackColor = Color.White

        End If


        If Val(txtLongMinutes.Text) > 59.9999 Then
            txtLongMinutes.BackColor = Color.Yellow
            LabelCoordInputMessage.Text = "Minutes cannot exceed 59.9999 CONFIRM COORDINATE."
            txtLongMinutes.Focus()
            Beep()
            Exit Sub

        Else

            txtLongMinutes.BackColor = Color.White

        End If

        If Val(txtLatSeconds.Text) > 59.9999 Then
            txtLatSeconds.BackColor = Color.Yellow
            LabelCoordInputMessage.Text = "Seconds cannot exceed 59.9999 CONFIRM COORDINATE."
            txtLatSeconds.Focus()
            Beep()
            Exit Sub

        Else

            txtLatSeconds.BackColor = Color.White

        End If

        If Val(txtLongSeconds.Text) > 59.9999 Then
            txtLongSeconds.BackColor = Color.Yellow
            LabelCoordInputMessage.Text = "Seconds cannot exceed 59.9999 CONFIRM COORDINATE."
            txtLongSeconds.Focus()
            Beep()
            Exit Sub

        Else

            txtLongSeconds.BackColor = Color.White

        End If

        With txtLatitudeNS
            ' This is an exact match on the text trimmed in CoordCombine: the box must hold just N
            ' or S, and empty or longer text shows a message box and keeps the form open. The
            ' yellow colour lasts only while the modal message box is shown.
            Select Case .Text
                Case "N", "S"
                    'Good
                Case Else
                    .BackColor = Color.Yellow
                    MsgBox("Only a single 'N' or 'S' allowed in the Latitude box")
                    .BackColor = Color.White
                    .Focus()
                    Exit Sub
            End Select
        End With

        With txtLongEW
            Select Case .Text
                Case "E", "W"
                    'Good
                Case Else
                    .BackColor = Color.Yellow
                    MsgBox("Only a single 'E' or 'W' allowed in the Longitude box")
                    .BackColor = Color.White
                    .Focus()
                    Exit Sub
            End Select
        End With

        ' A name is required because it becomes the part before the '>' in the posted string.
        If txtCoordName.Text = "" Then
            LabelCoordInputMessage.Text = "ENTER A <<NAME>> FOR THE MARKER"
            txtCoordName.BackColor = Color.Yellow
            txtCoordName.Focus()
            Beep()

        Else

            txtCoordName.BackColor = Color.White

            ' The post is queued only here, after all checks, so closing through Cancel posts
            ' nothing.
            Dmapper3Form1.comdatafifo.Enqueue(ManualPostString)
            Me.Close()
        End If

    End Sub

    Private Sub CoordCombine()

        ' Trimmed in place so the exact-match checks in CoordSave see the bare letter.
        txtLatitudeNS.Text = Trim(txtLatitudeNS.Text)
        txtLongEW.Text = Trim(txtLongEW.Text)

        'Takes the input from the MANUAL INPUT dialog, builds proper coordinate format
        'and stores it for posting as an incoming string

        Dim LatDegrees, LongDegrees As String
        Dim LatRemainder, LongRemainder As String

        ' The visibility set by formatToDecDeg and formatToDecMin picks one of three parse paths.
        ' If neither has run, all boxes are visible and the degrees-minutes-seconds branch is
        ' used.
        If Me.txtLatMinutes.Visible = False Then  'First tests to see if minutes input is collapsed
            'if we are using only the Degrees input, then go here and value needs to be converted to decimal degrees string for processing.

            TxtLatDegrees.Text = Format(Val(TxtLatDegrees.Text), "#00.00")
            ' Rounding to two places gives Format the point that InStr looks for below, and the
            ' zeros give APRS's 2-digit latitude and 3-digit longitude degrees. It also limits
            ' precision: 45.2356 becomes 45.24.
            txtLongDegrees.Text = Format(Val(txtLongDegrees.Text), "000.00")

            ' Degrees are the digits before the point. InStr is 1-based, so the point's position
            ' minus one is the count of leading characters.
            LatDegrees = Mid(TxtLatDegrees.Text, 1, (InStr(TxtLatDegrees.Text, ".") - 1))
            LongDegrees = Mid(txtLongDegrees.Text, 1, (InStr(txtLongDegrees.Text, ".") - 1))

            ' Mid starting at the point's position keeps the point, giving for example '.24'.
            ' Multiplying by 60 turns the fraction into minutes: 45.24 gives 0.24 * 60 = 14.4,
            ' formatted as 14.40, so the latitude becomes 4514.40.
            LatRemainder = Format(Val((Mid(TxtLatDegrees.Text, (InStr(TxtLatDegrees.Text, ".") + 0), Len(TxtLatDegrees.Text)) * 60)), "#00.00")
            LongRemainder = Format(Val((Mid(txtLongDegrees.Text, (InStr(txtLongDegrees.Text, ".") + 0), Len(txtLongDegrees.Text)) * 60)), "#00.00")

            ' 45.25 N and 122.5 W give "4515.00N/12230.00W"; 5.5 gives "0530.00".
            CoordinateString = LatDegrees & LatRemainder & txtLatitudeNS.Text & "/" & LongDegrees & LongRemainder & (txtLongEW.Text)

            Debug.Print("CoordinateString:" & CoordinateString)
            'then build a coordinate string from the decimal degree info
        ElseIf txtLatMinutes.Visible = True And txtLatSeconds.Visible = False Then
            'if seconds are not being used, then build coordinate string from decimal minutes input
            CoordinateString = Format(Val(TxtLatDegrees.Text), "00") & Format(Val((txtLatMinutes.Text)), "00.00") & txtLatitudeNS.Text & "/" & Format(Val(txtLongDegrees.Text), "000") & Format(Val((txtLongMinutes.Text)), "00.00") & txtLongEW.Text
            Debug.Print("CoordinateString:" & CoordinateString)

        Else
            'if all of the minutes and seconds boxes are being used then send the string on processing
            'NOTE: using format to insure leading zero if input is below 10
            CoordinateString = Format(Val(TxtLatDegrees.Text), "00") & Format(Val(txtLatMinutes.Text) + (Val(txtLatSeconds.Text) / 60), "00.00") & txtLatitudeNS.Text & "/" & Format(Val(txtLongDegrees.Text), "000") & Format(Val(txtLongMinutes.Text) + (Val(txtLongSeconds.Text) / 60), "00.00") & txtLongEW.Text
            Debug.Print("CoordinateString:" & CoordinateString)
        End If

        ' The post text is the name, the '>:!' separator, the coordinate and a fixed trailing
        ' comment, for example Marker1>:!4530.75N/12230.00W/Dmapper Manual Entry.
        ManualPostString = txtCoordName.Text & ">:!" & CoordinateString & "/Dmapper Manual Entry"


    End Sub

    Private Sub coorderror()

        ' Speaks a fixed phrase through the SAPI SpVoice COM object. Any exception, such as the
        ' speech component being unavailable, is caught and ignored and never shown to the user.
        Try
            Dim talkstring As String


            Dim objvox As New SpeechLib.SpVoice
            ' SAPI rates run from -10 to 10 with 0 as normal, so -5 gives noticeably slower
            ' speech.
            objvox.Rate = -5


            talkstring = ("I'm sorry Dave, I can't do that.")

            If talkstring = Nothing Then Exit Sub

            Debug.Print("talkstring:" & talkstring)
            objvox.Speak(talkstring)


        Catch ex As Exception
        End Try
    End Sub
End Class
