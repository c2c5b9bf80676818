''' <summary>
''' Classifies APRS and NMEA text lines by marker substrings and decodes position reports into
''' strings of the form "signed latitude, signed longitude, hhmm". detectstringtype replaces its
''' ByRef argument with a type label, and each parse function decodes one of those types from the
''' raw line or from rawgpsdata. Each position parser fills the module-level latitude, longitude,
''' northsouth, eastwest and tracktime fields and formats the degrees to four decimals. It then
''' calls CheckForValidEastWest, which turns hemisphere letters into "-" or "" prefixes, and after
''' that CheckForValidLatLong, which blanks out-of-range magnitudes. Because the fields are shared,
''' a decode that does not set one of them reuses the value left by the previous call, and when a
''' step throws, the parsers return an empty string.
''' </summary>
Module ModuleStringProcessing

    ''' <summary>
    ''' Shared decode state, untyped: the parsers first store Doubles or single letters here, then
    ''' replace the coordinates with formatted text and the letters with sign prefixes.
    ''' </summary>
    Dim latitude, longitude, northsouth, eastwest, tracktime

    ''' <summary>
    ''' Markers are tested in a fixed order and the first match wins, so ":!!" is tested before
    ''' ":!", which would also match it, and the Mic-E markers outrank everything. The argument is
    ''' ByRef, so the caller's variable is replaced by the label as well as returned; the original
    ''' text is kept in dataline for the tests. Example: "SRC&gt;DST::BLN1     :hi" contains no
    ''' earlier marker and gives "APRS Message".
    ''' </summary>
    Function detectstringtype(ByRef stringtype As String) 'as string
        Dim dataline As String
        dataline = stringtype

        '>
        If InStr(stringtype, ">") Then
            stringtype = "AX.25 Seen"
        End If
        'MIC-E 
        If (InStr(1, dataline, ":'") Or InStr(1, dataline, ":`")) Then
            stringtype = "Mic-E"
            '$GPGGA
        ElseIf InStr(1, dataline, ":$GPGGA") Then
            stringtype = "$GPGGA"
            '@
        ElseIf InStr(1, dataline, ":@") Then
            stringtype = "@position"
            '/
        ElseIf InStr(1, dataline, ":/") Then
            stringtype = "/position"
            '=
        ElseIf InStr(1, dataline, ":=") Then
            stringtype = "!Digi/=Fixed"
            '!!
        ElseIf InStr(1, dataline, ":!!") Then
            stringtype = "Processing not available"
            '!
        ElseIf InStr(1, dataline, ":!") Then
            stringtype = "!Digi/=Fixed"
            If Mid(dataline, InStr(1, dataline, ":") + 1, 2) = "!!" Then
                stringtype = "Processing not available"
            End If
            '$GPRMC
        ElseIf InStr(1, dataline, ":$GPRMC") Then
            stringtype = "$GPRMC"
            '$GPWGT
        ElseIf InStr(1, dataline, "$GPWGT") Then
            stringtype = "$GPWGT"
            '$GPWPL
        ElseIf InStr(1, dataline, "$GPWPL") Then
            stringtype = "$GPWPL"
            '::
        ElseIf InStr(1, dataline, "::") Then
            stringtype = "APRS Message"
        ElseIf InStr(1, dataline, ":>") Then
            stringtype = ">Status Packet"
        Else
            stringtype = "Processing not available"
        End If

        Return stringtype

    End Function


    ''' <summary>
    ''' Takes the latitude digits and hemisphere flags from the six destination characters after
    ''' "&gt;" and the longitude from three bytes after the ":`" or ":'" marker. decodedstring is
    ''' passed ByVal, so the result reaches the caller only through the return value.
    ''' </summary>
    Function parsestringtypeMICE(ByRef dataLine, ByRef stringtype, decodedstring, ByRef rawgpsdata) 'MIC-E 

        ' A failing step, e.g. Asc on an empty slice, ends the decode with "", so no position is
        ' made from values of earlier packets.
        On Error GoTo hoser

        ' In VB.NET one As clause types every name before it, so all six are Integer.
        Dim destchar0, destchar1, destchar2, destchar3, destchar4, destchar5 As Integer
        Dim latdigit0, latdigit1, latdigit2, latdigit3, latdigit4, latdigit5 As String
        Dim londegrees, lonwholeminutes As Integer
        Dim lonbytedeg, lonbytemin, lonbytehmin As Integer
        Dim destination, infofield, oddbits, quotebits As String
        Dim lonhundredths, lonminutes As Double
        Dim micestring As String = dataLine
        ' Passed ByRef, so the caller's rawgpsdata becomes the whole line.
        rawgpsdata = dataLine

        'Retrieve the 6 destination characters
        destination = Mid(micestring, InStr(1, micestring, ">") + 1, 6)
        '1 Decode latitude digits  
        'decode latitude : takes the values of the ascii characters 0-9,A-J,K and L

        destchar0 = Asc(Left(destination, 1))
        destchar1 = Asc(Mid(destination, 2, 1))

        ' Adding 32 moves a digit "0"-"9" into "P"-"Y"; the low hex digit, which is all that is
        ' kept below, stays the same.
        If destchar1 < 58 And destchar1 > 47 Then
            destchar1 = destchar1 + 32
        End If

        destchar2 = Asc(Mid(destination, 3, 1))
        destchar3 = Asc(Mid(destination, 4, 1))
        destchar4 = Asc(Mid(destination, 5, 1))
        destchar5 = Asc(Mid(destination, 6, 1))

        ' Right(Hex(c), 1) keeps the low four bits, so "0"-"9" (0x30-0x39) and "P"-"Y" (0x50-0x59)
        ' both give "0"-"9"; for example, "S" (0x53) gives "3".
        latdigit0 = Right(Hex(destchar0), 1)
        latdigit1 = Right(Hex(destchar1), 1)
        latdigit2 = Right(Hex(destchar2), 1)
        latdigit3 = Right(Hex(destchar3), 1)
        latdigit4 = Right(Hex(destchar4), 1)
        latdigit5 = Right(Hex(destchar5), 1)

        ' The first two digits are whole degrees and the last four are minutes as mm.hh, so
        ' ".dddd"/60*100 equals minutes/60. Example: digits 3,3,1,2,5,0 give "33" + 0.1250/60*100
        ' = 33 + 12.50/60 = 33.2083.
        latitude = (latdigit0 & latdigit1) + Val("." & latdigit2 & latdigit3 & latdigit4 & latdigit5) / 60 * 100

        '2 Decode the N/S flag from the 4th destination character
        If destchar3 >= 80 And destchar3 <= 90 Then
            ' Codes 80-90 ("P"-"Z") mean north, and digits or "L" mean south; any other character
            ' leaves northsouth as the previous decode set it.
            northsouth = "N"
        ElseIf (destchar3 >= 48 And destchar3 <= 57) Or destchar3 = 76 Then
            northsouth = "S"
        End If

        '3 Decode longitude degrees 
        oddbits = Mid(micestring, InStr(1, micestring, ":`") + 1, 80)
        ' When a marker is missing, InStr gives 0 and Mid starts at character 1; the test below
        ' keeps the slice for ":`" if that marker is present, otherwise the ":'" slice.
        quotebits = Mid(micestring, InStr(1, micestring, ":'") + 1, 80)

        If InStr(1, micestring, ":`") > 0 Then
            infofield = oddbits
        Else
            infofield = quotebits
        End If

        If infofield <> "" Then Debug.Print("infofield:" & infofield)

        ' The chosen slice starts with the quote character, so characters 2, 3 and 4 carry
        ' degrees, minutes and hundredths, each stored as its value plus 28.
        lonbytedeg = Asc(Mid(infofield, 2, 1))
        lonbytemin = Asc(Mid(infofield, 3, 1))
        lonbytehmin = Asc(Mid(infofield, 4, 1))

        '4.1 get the degrees
        londegrees = lonbytedeg - 28

        ' A fifth destination character of code 80 or above adds 100 degrees; the two range checks
        ' then fold 180-189 to 100-109 and 190-199 to 0-9. Example: degree byte "l" (108) gives
        ' 80, plus 100 is 180, which folds to 100.
        If destchar4 >= 80 Then
            londegrees = londegrees + 100
        End If

        If londegrees >= 180 And londegrees <= 189 Then
            londegrees = londegrees - 80
        End If

        If londegrees >= 190 And londegrees <= 199 Then
            londegrees = londegrees - 190
        End If

        lonwholeminutes = lonbytemin - 28

        ' A minute byte can encode 60 or more; for example, "x" (120) gives 92, which is reduced
        ' to 32.
        If lonwholeminutes >= 60 Then
            lonwholeminutes = lonwholeminutes - 60
        End If

        lonhundredths = (lonbytehmin - 28) / 100

        ' Example: 46 degrees, 28 minutes and 44 hundredths give 46 + 28.44/60 = 46.4740.
        lonminutes = (lonwholeminutes + lonhundredths) / 60
        longitude = londegrees + lonminutes

        '5 Decode longitude 

        If destchar5 >= 80 Then
            ' A sixth destination character of code 80 ("P") or above means west.
            eastwest = "W"
        Else
            eastwest = "E"
        End If

        ' "HH" is the 24-hour clock, as in the NMEA times, so 14:05 gives "1405".
        tracktime = Format(Now(), "HHmm")

        If micestring <> "" Then Debug.Print("MicEencodedString$:" & micestring)


        'dash standardizer:

        latitude = Format(latitude, "###0.0000")
        ' Format returns text, for example 33.208333 becomes "33.2083"; from here on the
        ' coordinate fields hold strings.
        longitude = Format(longitude, "###0.0000")

        ' The hemisphere letters become the "-" or "" prefixes used just below; a bad east/west
        ' letter also blanks both coordinates.
        CheckForValidEastWest(eastwest, northsouth)
        CheckForValidLatLong(latitude, longitude)

        ' Example result: "-33.2057,-117.7413,1405" for a south-west fix; N and E add no sign.
        decodedstring = northsouth & latitude & "," & eastwest & longitude & "," & tracktime

        Return decodedstring

' Reached only through On Error, because the success path returns above.
hoser:
        decodedstring = ""
        Return decodedstring

    End Function

    ''' <summary>
    ''' Reads rawgpsdata, not dataLine, locating fields by counting commas from the first one, so
    ''' rawgpsdata must begin at the sentence with no comma before it. The time follows comma 1,
    ''' latitude comma 2, N/S comma 3, longitude comma 4 and E/W comma 5.
    ''' </summary>
    Function parsestringtypeGPGGA(ByRef dataLine, ByRef stringtype, decodedstring, ByRef rawgpsdata) As Object 'GPGGA

        On Error GoTo hoser

        Dim firstcomma = InStr(1, rawgpsdata, ",")
        Dim secondcomma = InStr(firstcomma + 1, rawgpsdata, ",")
        Dim thirdcomma = InStr(secondcomma + 1, rawgpsdata, ",")
        Dim fourthcomma = InStr(thirdcomma + 1, rawgpsdata, ",")
        Dim fifthcomma = InStr(fourthcomma + 1, rawgpsdata, ",")
        Dim sixthcomma = InStr(fifthcomma + 1, rawgpsdata, ",")
        Dim seventhcomma = InStr(sixthcomma + 1, rawgpsdata, ",")
        Dim eighthcomma = InStr(seventhcomma + 1, rawgpsdata, ",")
        Dim ninthcomma = InStr(eighthcomma + 1, rawgpsdata, ",")
        Dim tenthcomma = InStr(ninthcomma + 1, rawgpsdata, ",")
        Dim eleventhcomma = InStr(tenthcomma + 1, rawgpsdata, ",")
        Dim twelfthcomma = InStr(eleventhcomma + 1, rawgpsdata, ",")
        Dim thirteenthcomma = InStr(twelfthcomma + 1, rawgpsdata, ",")
        Dim fourteenthcomma = InStr(thirteenthcomma + 1, rawgpsdata, ",")
        Dim fifteenthcomma = InStr(fourteenthcomma + 1, rawgpsdata, ",")

        ' Adjacent commas mean an empty latitude field; the caller's rawgpsdata gets an "ERROR "
        ' prefix, and Exit Function returns Nothing rather than an empty string.
        If thirdcomma - secondcomma <= 1 Then
            Debug.Print("Blank GPS String [ModuleStringProcessing.parsestringtypeGPGGA]")
            rawgpsdata = "ERROR " + rawgpsdata
            Exit Function
        End If

        ' Two degree digits plus up to seven characters of minutes divided by 60: "4807.0380"
        ' gives 48 + 7.038/60 = 48.1173, and longitude "01131.0000" gives 11 + 31/60 = 11.5167.
        latitude = CDbl(Mid(rawgpsdata, secondcomma + 1, 2)) + (CDbl((Mid(rawgpsdata, secondcomma + 3, 7))) / 60)
        northsouth = (Mid(rawgpsdata, thirdcomma + 1, 1))
        longitude = CDbl(Mid(rawgpsdata, fourthcomma + 1, 3)) + (CDbl((Mid(rawgpsdata, fourthcomma + 4, 7)) / 60))
        eastwest = (Mid(rawgpsdata, fifthcomma + 1, 1))
        ' Keeps hhmm from the hhmmss time field, so "123519" gives "1235".
        tracktime = Mid(rawgpsdata, firstcomma + 1, 4)

        'dash standardizer:

        latitude = Format(latitude, "###0.0000")
        longitude = Format(longitude, "###0.0000")

        CheckForValidEastWest(eastwest, northsouth)
        CheckForValidLatLong(latitude, longitude)

        decodedstring = northsouth & latitude & "," & eastwest & longitude & "," & tracktime

        Return decodedstring

hoser:

        decodedstring = ""
        Return decodedstring

    End Function

    ''' <summary>
    ''' Reads fixed offsets in rawgpsdata, which must start with its type character: latitude at
    ''' 2-8, N/S at 9, longitude at 11-18, E/W at 19. Example: "!4903.50N/07201.75W-" gives 49 +
    ''' 3.50/60 = 49.0583 and 72 + 1.75/60 = 72.0292, so "49.0583,-72.0292," plus the current hhmm.
    ''' decodedstring is ByRef here, so the caller's variable also gets the result.
    ''' </summary>
    Function parsestringtypeDIGIFIXED(ByRef dataLine, ByRef stringtype, ByRef decodedstring, ByRef rawgpsdata) 'digi/fixed 

        Try
            latitude = CDbl(Mid(rawgpsdata, 2, 2)) + (CDbl(Mid(rawgpsdata, 4, 5)) / 60)
            northsouth = (Mid(rawgpsdata, 9, 1))
            longitude = CDbl(Mid(rawgpsdata, 11, 3)) + (CDbl(Mid(rawgpsdata, 14, 5)) / 60)
            eastwest = (Mid(rawgpsdata, 19, 1))
            tracktime = Format(Now, "HHmm")

            'dash standardizer:

            latitude = Format(latitude, "###0.0000")
            longitude = Format(longitude, "###0.0000")

            CheckForValidEastWest(eastwest, northsouth)
            CheckForValidLatLong(latitude, longitude)

            decodedstring = northsouth & latitude & "," & eastwest & longitude & "," & tracktime

            Return decodedstring

        Catch ex As Exception
            ' After logging, control falls through to the empty result below.
            Debug.Print("Error:" & ex.Message)

        End Try

        decodedstring = ""
        Return decodedstring

    End Function

    Function parsestringtypeMOVING(ByRef dataLine, ByRef stringtype, decodedstring, ByRef rawgpsdata)  'Moving 

        On Error GoTo hoser

        Dim stampday = Mid(rawgpsdata, 2, 2)
        Dim stamphour = Mid(rawgpsdata, 4, 2)
        Dim stampminute = Mid(rawgpsdata, 6, 2)
        latitude = CDbl(Mid(rawgpsdata, 9, 2)) + (CDbl(Mid(rawgpsdata, 11, 5)) / 60)
        northsouth = (Mid(rawgpsdata, 16, 1))
        longitude = CDbl(Mid(rawgpsdata, 18, 3)) + (CDbl(Mid(rawgpsdata, 21, 5)) / 60)
        eastwest = (Mid(rawgpsdata, 26, 1))
        ' The local declaration hides the module field, so the packet's own hour and minute go
        ' into the result and the shared tracktime stays unchanged.
        Dim tracktime = stamphour & stampminute

        'dash standardizer:

        latitude = Format(latitude, "###0.0000")
        longitude = Format(longitude, "###0.0000")

        CheckForValidEastWest(eastwest, northsouth)
        CheckForValidLatLong(latitude, longitude)

        decodedstring = northsouth & latitude & "," & eastwest & longitude & "," & tracktime

        Return decodedstring

hoser:
        decodedstring = ""
        Return decodedstring

    End Function

    ''' <summary>
    ''' Like the GGA parser, but RMC has a status field after the time, so latitude follows comma 3,
    ''' N/S comma 4, longitude comma 5 and E/W comma 6.
    ''' </summary>
    Function parsestringtypeGPRMC(ByRef dataLine, ByRef stringtype, decodedstring, ByRef rawgpsdata) 'GPRMC

        On Error GoTo hoser

        Dim firstcomma = InStr(1, rawgpsdata, ",")
        Dim secondcomma = InStr(firstcomma + 1, rawgpsdata, ",")
        Dim thirdcomma = InStr(secondcomma + 1, rawgpsdata, ",")
        Dim fourthcomma = InStr(thirdcomma + 1, rawgpsdata, ",")
        Dim fifthcomma = InStr(fourthcomma + 1, rawgpsdata, ",")
        Dim sixthcomma = InStr(fifthcomma + 1, rawgpsdata, ",")
        Dim seventhcomma = InStr(sixthcomma + 1, rawgpsdata, ",")
        Dim eighthcomma = InStr(seventhcomma + 1, rawgpsdata, ",")
        Dim ninthcomma = InStr(eighthcomma + 1, rawgpsdata, ",")
        Dim tenthcomma = InStr(ninthcomma + 1, rawgpsdata, ",")
        Dim eleventhcomma = InStr(tenthcomma + 1, rawgpsdata, ",")
        Dim twelfthcomma = InStr(eleventhcomma + 1, rawgpsdata, ",")
        Dim thirteenthcomma = InStr(twelfthcomma + 1, rawgpsdata, ",")
        Dim fourteenthcomma = InStr(thirteenthcomma + 1, rawgpsdata, ",")
        Dim fifteenthcomma = InStr(fourteenthcomma + 1, rawgpsdata, ",")

        ' An empty latitude field marks rawgpsdata with "ERROR " and returns Nothing.
        If fourthcomma - thirdcomma <= 1 Then
            Debug.Print("Blank GPS String [ModuleStringProcessing.parsestringtypeGPRMC]")
            rawgpsdata = "ERROR " + rawgpsdata
            Exit Function
        End If

        latitude = CDbl(Mid(rawgpsdata, thirdcomma + 1, 2)) + (CDbl(Mid(rawgpsdata, thirdcomma + 3, 7)) / 60)
        northsouth = (Mid(rawgpsdata, fourthcomma + 1, 1))
        longitude = CDbl(Mid(rawgpsdata, fifthcomma + 1, 3)) + (CDbl(Mid(rawgpsdata, fifthcomma + 4, 7)) / 60)
        eastwest = (Mid(rawgpsdata, sixthcomma + 1, 1))
        tracktime = Mid(rawgpsdata, firstcomma + 1, 4)

        'dash standardizer:

        latitude = Format(latitude, "###0.0000")
        longitude = Format(longitude, "###0.0000")

        CheckForValidEastWest(eastwest, northsouth)
        CheckForValidLatLong(latitude, longitude)

        decodedstring = northsouth & latitude & "," & eastwest & longitude & "," & tracktime

        Return decodedstring

hoser:

        decodedstring = ""
        Return decodedstring


    End Function

    Function parsestringtypeGPWGT(ByRef dataLine, ByRef stringtype, decodedstring, ByRef rawgpsdata) 'GPWGT

        On Error GoTo hoser

hoser:

        decodedstring = ""
        Return decodedstring


    End Function

    Function parsestringtypeGPWPL(ByRef dataLine, ByRef stringtype, decodedstring, ByRef rawgpsdata) 'GPWPL

        On Error GoTo hoser


        'dash standardizer:

        CheckForValidEastWest(eastwest, northsouth)
        CheckForValidLatLong(latitude, longitude)

        decodedstring = northsouth & latitude & "," & eastwest & longitude & "," & tracktime

        Return decodedstring


hoser:

        decodedstring = ""
        Return decodedstring

    End Function

    ''' <summary>
    ''' Splits the info field into addressee and text. Example: a line ending "::BLN1     :Hello{12"
    ''' gives msgto "BLN1     " with its padding kept and msgtext "Hello". tracktime is not set
    ''' here, so the result carries the time stored by the previous decode.
    ''' </summary>
    Function parsestringtypeAPRSmessage(ByRef dataLine, ByRef stringtype, decodedstring, ByRef rawgpsdata) 'APRS Message

        On Error GoTo hoser

        Dim msgto, msgtext As String

        ' The info field starts after "::" with the addressee, a colon, then the text and an
        ' optional "{" message number.
        Dim msginfofield = Mid(dataLine, InStr(dataLine, "::") + 2)

        ' With no colon after the addressee, InStr gives 0 and Mid gets length -1, which raises an
        ' error, so the result is "".
        msgto = Mid(msginfofield, 1, InStr(msginfofield, ":") - 1)
        msgtext = Split(Mid(msginfofield, InStr(msginfofield, ":") + 1), "{")(0)

        ' The third character from the end of the text, written only to debug output.
        Dim teststrX = Left(Right(msgtext, 3), 1)

        Debug.Print("testchar:" & teststrX)
        Debug.Print(Val(teststrX))

        decodedstring = msgto & "," & msgtext & "," & tracktime

        Return decodedstring

hoser:
        decodedstring = ""
        Return decodedstring

    End Function

    ''' <summary>
    ''' Returns the type label and the raw line instead of a position.
    ''' </summary>
    Function parsestringtypeSTATUSPACKET(ByRef dataLine, ByRef stringtype, decodedstring, ByRef rawgpsdata) 'Status Packet

        On Error GoTo hoser

        decodedstring = stringtype & " string. Processing not available: " & dataLine

        Return decodedstring

hoser:
        decodedstring = ""
        Return decodedstring

    End Function

    ''' <summary>
    ''' Same as the status handler apart from the wording of the text.
    ''' </summary>
    Function parsestringtypeULTW(ByRef dataLine, ByRef stringtype, decodedstring, ByRef rawgpsdata) 'Ultw raw string

        On Error GoTo hoser

        decodedstring = stringtype & " string Processing not available: " & dataLine

        Return decodedstring

hoser:
        decodedstring = ""
        Return decodedstring

    End Function

    ''' <summary>
    ''' The values here are unsigned magnitudes, because the sign is carried by the prefixes, so
    ''' only upper limits are tested: a latitude of 90 or more or a longitude of 180 or more becomes
    ''' "". Both are ByRef, so the caller's fields change; the return value is the latitude.
    ''' </summary>
    Function CheckForValidLatLong(ByRef latitude, ByRef longitude) As Object 'since the lat long is PROBABLY valid when it comes here...

        If Val(latitude >= 90) Then
            latitude = ""
        End If

        If Val(longitude >= 180) Then
            longitude = ""
        End If

        Return latitude

    End Function

    ''' <summary>
    ''' Turns hemisphere letters into the sign prefixes used in the result: N and E become "", while
    ''' S and W become "-". UCase first lets lower-case letters through. An unknown N/S letter is
    ''' only logged and left in place.
    ''' </summary>
    Sub CheckForValidEastWest(ByRef eastwest, ByRef northsouth)

        eastwest = UCase(eastwest)
        northsouth = UCase(northsouth)

        If northsouth = "N" Then
            northsouth = ""
        ElseIf northsouth = "S" Then
            northsouth = "-"
        Else
            Debug.Print("BAD GPS DATA LINE (Lat)... skipping [ModuleStringProcessing.CheckForValidEastWest]")
        End If

        If eastwest = "W" Then
            eastwest = "-"
        ElseIf eastwest = "E" Then
            eastwest = ""
        Else
            Debug.Print("BAD GPS DATA LINE (Long.)... skipping [ModuleStringProcessing.CheckForValidEastWest]")
            ' latitude and longitude are not parameters here, so these lines clear the module
            ' fields.
            latitude = ""
            longitude = ""
            eastwest = ""
            northsouth = ""
        End If

    End Sub


End Module
