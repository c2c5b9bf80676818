''' <summary>
''' Exposes public string fields, and when Button1 is clicked it sets the longitude field to a fixed
''' string.
''' </summary>
Public Class FormTESTING

    Public dataLine As String
    Public latitude As String
    Public longitude As String
    Public northsouth As String
    Public eastwest As String

    Public Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim testdata As String

        testdata = dataLine

        ' Assigning the integer 0 to a String stores the text "0", replacing the copied dataLine.
        testdata = 0

        longitude = "AAA"

    End Sub


End Class
