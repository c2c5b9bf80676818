' STAND-IN for the OziExplorer API DLL (a Windows host program's live interface), which cannot run here.
' It keeps the waypoints handed to it in memory so the program's Ozi posting runs; nothing is drawn on any map.
Module OziExplorer
    Public oziTimeout As Integer
    Public oziWaypoints As New List(Of String)

    Public Function oziAPIsetTimeout(ByVal milliseconds As Integer) As Integer
        oziTimeout = milliseconds
        Return 0
    End Function

    Public Function oziCreateWaypoint(ByVal name As String, ByVal symbol As Integer, ByVal latitude As Double, ByVal longitude As Double) As Integer
        oziWaypoints.Add(name & "," & symbol & "," & latitude & "," & longitude)
        Return 0
    End Function

    Public Function oziCloseApi() As Integer
        oziWaypoints.Clear()
        Return 0
    End Function
End Module
