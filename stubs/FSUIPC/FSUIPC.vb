' A stand-in for the FSUIPC client library and the simulator it talks to, with only the members that
' the load manager calls. The running simulator is a text file named by the environment variable
' FSUIPC_SIMULATOR: its first line names the simulator (FSX or P3D), every further line is
' "tank <number> <lbs>" or "station <index> <lbs>".

Public Enum FlightSim
    FSX
    P3D
End Enum

Public Class FSUIPCException
    Inherits Exception

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class

Public Class FSUIPCConnection
    ' The file of the simulator that is connected; Nothing while closed.
    Friend Shared SimulatorFile As String

    Public Shared ReadOnly Property PayloadServices As New PayloadServices

    Public Shared Sub Open(ByVal sim As FlightSim)
        Dim path As String = Environment.GetEnvironmentVariable("FSUIPC_SIMULATOR")
        If String.IsNullOrEmpty(path) OrElse Not File.Exists(path) Then
            Throw New FSUIPCException("No simulator is running (FSUIPC_SIMULATOR names no file).")
        End If
        Dim running As String = File.ReadLines(path).FirstOrDefault()
        If running Is Nothing OrElse running.Trim() <> sim.ToString() Then
            Throw New FSUIPCException("The running simulator is not " & sim.ToString() & ".")
        End If
        SimulatorFile = path
    End Sub

    Public Shared Sub Close()
        SimulatorFile = Nothing
    End Sub
End Class

Public Class FuelTank
    Public Property WeightLbs As Double
End Class

Public Class PayloadStation
    Public Property WeightLbs As Double
End Class

Public Class PayloadServices
    Private ReadOnly Tanks As New SortedDictionary(Of Integer, FuelTank)
    Private ReadOnly Stations As New SortedDictionary(Of Integer, PayloadStation)

    Public ReadOnly Property PayloadStations As SortedDictionary(Of Integer, PayloadStation)
        Get
            ConnectedFile()
            Return Stations
        End Get
    End Property

    Public Function GetFuelTank(ByVal number As Integer) As FuelTank
        ConnectedFile()
        If Not Tanks.ContainsKey(number) Then Throw New FSUIPCException("The aircraft has no fuel tank " & number & ".")
        Return Tanks(number)
    End Function

    ' Reads the tanks and stations from the simulator.
    Public Sub RefreshData()
        Dim lines As String() = File.ReadAllLines(ConnectedFile())
        Tanks.Clear()
        Stations.Clear()
        For Each line As String In lines.Skip(1)
            Dim parts As String() = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            If parts.Length = 0 Then Continue For
            Dim index As Integer = Integer.Parse(parts(1), CultureInfo.InvariantCulture)
            Dim weight As Double = Double.Parse(parts(2), CultureInfo.InvariantCulture)
            If parts(0) = "tank" Then
                Tanks(index) = New FuelTank With {.WeightLbs = weight}
            Else
                Stations(index) = New PayloadStation With {.WeightLbs = weight}
            End If
        Next
    End Sub

    ' Writes the tanks and stations back to the simulator.
    Public Sub WriteChanges()
        Dim path As String = ConnectedFile()
        Dim lines As New List(Of String) From {File.ReadLines(path).First()}
        For Each tank In Tanks
            lines.Add("tank " & tank.Key & " " & tank.Value.WeightLbs.ToString(CultureInfo.InvariantCulture))
        Next
        For Each station In Stations
            lines.Add("station " & station.Key & " " & station.Value.WeightLbs.ToString(CultureInfo.InvariantCulture))
        Next
        File.WriteAllLines(path, lines)
    End Sub

    Private Function ConnectedFile() As String
        If FSUIPCConnection.SimulatorFile Is Nothing Then Throw New FSUIPCException("FSUIPC is not connected.")
        Return FSUIPCConnection.SimulatorFile
    End Function
End Class
