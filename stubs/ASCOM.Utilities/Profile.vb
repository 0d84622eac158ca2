' Stand-in for the ASCOM platform's profile (ASCOM.Utilities.Profile), which no registry serves here.
' It keeps each driver's values as Name=Value lines in a plain text file under the user's home folder:
' ~/.ascom/<DeviceType>/<DriverID>.txt. SubKey is not used: the driver keeps its values at its top level.

Public Class Profile

    Public Property DeviceType As String = "Telescope"

    Public Function GetValue(DriverID As String, Name As String, SubKey As String, DefaultValue As String) As String
        Dim values = ReadValues(DriverID)
        If values.ContainsKey(Name) Then Return values(Name)
        Return DefaultValue
    End Function

    Public Sub WriteValue(DriverID As String, Name As String, Value As String)
        Dim values = ReadValues(DriverID)
        values(Name) = Value
        Dim profileFile = FileOf(DriverID)
        Directory.CreateDirectory(Path.GetDirectoryName(profileFile))
        File.WriteAllLines(profileFile, values.Select(Function(v) v.Key & "=" & v.Value))
    End Sub

    Private Function FileOf(DriverID As String) As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".ascom", DeviceType, DriverID & ".txt")
    End Function

    Private Function ReadValues(DriverID As String) As Dictionary(Of String, String)
        Dim values As New Dictionary(Of String, String), profileFile = FileOf(DriverID)
        If File.Exists(profileFile) Then
            For Each line In File.ReadAllLines(profileFile)
                Dim equals = line.IndexOf("="c)
                values(line.Substring(0, equals)) = line.Substring(equals + 1)
            Next
        End If
        Return values
    End Function

End Class
