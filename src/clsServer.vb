' Keeps an in-memory model of a server: its IP address and an array of stations, where each
' station holds an array of skeds and a list of frequency strings. Arrays grow and shrink by
' reallocation and stay zero-length rather than Nothing when empty, so the Length checks
' throughout work without null tests. SaveServer writes the whole model as one value per line, and
' ReadServer reads it back in exactly the same order, so the two must change together. clsSked
' defines sort order by day, then time, then callsign.
Imports System.Windows.Forms

Public Class clsClient
    Public ClientIP As String
    Public ClientName As String
End Class
Public Class clsServer
    Public IPAddress As String
    ''' <summary>
    ''' Kept as a zero-length array when empty, never Nothing; indexes returned by AddStation and
    ''' FindStation are positions in this array and shift after RemoveStation.
    ''' </summary>
    Public Stations() As clsStation

    Public Sub New()
        ' ReDim to upper bound -1 gives an empty array, so Stations.Length is 0 instead of failing
        ' on Nothing.
        ReDim Stations(-1)
    End Sub
    Public Function AddStation(ByVal StationName As String, _
                               ByVal StationIP As String) As Integer
        Dim index As Integer = Stations.Length
        ' The new upper bound equals the old length, so the array grows by exactly one, e.g.
        ' length 2 becomes 3 and the new station lands at index 2, which is returned.
        ReDim Preserve Stations(index)
        Stations(index) = New clsStation()
        Stations(index).StationName = StationName
        Stations(index).StationIP = StationIP
        Return index
    End Function
    Public Sub RemoveStation(ByVal StationName As String)
        Dim index As Integer

        ' find the index of the station to remove
        For index = 0 To Stations.Length - 1
            ' Exit For leaves index on the first matching name; if the loop runs out, VB leaves
            ' index at Stations.Length, which the following check relies on (also true for an
            ' empty array).
            If Stations(index).StationName = StationName Then Exit For
        Next
        ' no station has this name
        If index = Stations.Length Then Exit Sub
        ' found it
        If (Stations.Length = 1) Then
            ReDim Stations(-1)
        Else
            ' recreate the array
            Dim tempStation(Stations.Length - 2) As clsStation
            Dim lastIndex As Integer = 0 ' need the last index read
            Dim i As Integer
            ' recreate
            For i = 0 To tempStation.Length - 1
                ' Skips the removed slot while copying; removing index 1 from three stations
                ' copies Stations(0) then, after skipping to 2, Stations(2), giving two entries.
                If lastIndex = index Then lastIndex = lastIndex + 1
                tempStation(i) = Stations(lastIndex)
                lastIndex = lastIndex + 1
            Next
            ' get rid of actual station array
            ReDim Stations(tempStation.Length - 1)
            ' get back values
            For i = 0 To tempStation.Length - 1
                Stations(i) = tempStation(i)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Line order is IP, station count, then per station: name, IP, sked count, five lines per
    ''' sked, frequency count and the frequencies. One station with one sked and two frequencies
    ''' gives 13 lines.
    ''' </summary>
    Public Sub SaveServer(ByVal filename As String)
        Dim fileContents As String
        fileContents = IPAddress & vbCrLf _
                     & Stations.Length.ToString & vbCrLf
        If (Stations.Length > 0) Then
            Dim i, ii As Integer
            ' stations
            For i = 0 To Stations.Length - 1
                fileContents = fileContents & Stations(i).StationName & vbCrLf _
                             & Stations(i).StationIP & vbCrLf _
                             & Stations(i).Skeds.Length.ToString & vbCrLf
                If (Stations(i).Skeds.Length > 0) Then
                    ' Skeds
                    For ii = 0 To Stations(i).Skeds.Length - 1
                        fileContents = fileContents _
                                     & Stations(i).Skeds(ii).Callsign & vbCrLf _
                                     & Stations(i).Skeds(ii).SkedDate & vbCrLf _
                                     & Stations(i).Skeds(ii).Duration.ToString & vbCrLf _
                                     & Stations(i).Skeds(ii).Frequency & vbCrLf _
                                     & Stations(i).Skeds(ii).Time.ToString & vbCrLf
                    Next
                End If
                fileContents = fileContents & Stations(i).Frequencies.Count.ToString & vbCrLf
                If (Stations(i).Frequencies.Count > 0) Then
                    For ii = 0 To Stations(i).Frequencies.Count - 1
                        fileContents = fileContents + Stations(i).Frequencies(ii) + vbCrLf
                    Next
                End If
            Next
        End If
        ' False overwrites any existing file rather than appending.
        My.Computer.FileSystem.WriteAllText(filename, fileContents, False)
    End Sub
    ''' <summary>
    ''' Consumes lines in the same order SaveServer writes them; a missing file returns with the
    ''' model unchanged.
    ''' </summary>
    Public Sub ReadServer(ByVal filename As String)
        If Not My.Computer.FileSystem.FileExists(filename) Then
            Exit Sub
        End If
        ' read in the file
        Dim streamReader As New System.IO.StreamReader(filename)
        Dim numStations, numFreqs, numSkeds As Integer
        ' ip first
        IPAddress = streamReader.ReadLine()
        'number of stations
        numStations = Convert.ToInt32(streamReader.ReadLine)
        numSkeds = 0
        numFreqs = 0
        If (numStations > 0) Then
            ' Stations is replaced only when the count is positive; a zero count leaves the
            ' existing array in place.
            ReDim Stations(numStations - 1)
            Dim i, ii As Integer
            ' read in stations
            For i = 0 To numStations - 1
                ' A fresh clsStation supplies an empty Skeds array and an empty Frequencies list,
                ' so the Add calls below work.
                Stations(i) = New clsStation()
                Stations(i).StationName = streamReader.ReadLine()
                Stations(i).StationIP = streamReader.ReadLine
                ' number of skeds per group
                numSkeds = Convert.ToInt32(streamReader.ReadLine)
                If (numSkeds > 0) Then
                    ' read in skeds
                    ReDim Stations(i).Skeds(numSkeds - 1)
                    For ii = 0 To numSkeds - 1
                        Stations(i).Skeds(ii) = New clsSked()
                        Stations(i).Skeds(ii).Callsign = streamReader.ReadLine
                        Stations(i).Skeds(ii).SkedDate = streamReader.ReadLine
                        Stations(i).Skeds(ii).Duration = Convert.ToInt32(streamReader.ReadLine)
                        Stations(i).Skeds(ii).Frequency = streamReader.ReadLine
                        Stations(i).Skeds(ii).Time = Convert.ToInt32(streamReader.ReadLine)
                    Next
                End If
                ' Frequencies
                numFreqs = Convert.ToInt32(streamReader.ReadLine)
                If (numFreqs > 0) Then
                    For ii = 0 To numFreqs - 1
                        Stations(i).Frequencies.Add(streamReader.ReadLine)
                    Next
                End If
            Next
        End If
        streamReader.Close()
    End Sub

    ''' <summary>
    ''' Returns the index of the first station with the exact name, or -1 when none matches or the
    ''' array is empty.
    ''' </summary>
    Public Function FindStation(ByVal name As String) As Integer
        If (Stations.Length > 0) Then
            Dim i As Integer
            For i = 0 To Stations.Length - 1
                If (Stations(i).StationName = name) Then
                    Return i
                End If
            Next i
            Return -1
        End If
        Return -1
    End Function
End Class
''' <summary>
''' Orders skeds on the same day by Time ascending, then by Callsign; skeds on different days by day
''' rank.
''' </summary>
Public Class clsSked
    Implements IComparable

    Public Frequency As String
    Public Callsign As String
    Public Time As Integer
    Public Duration As Integer
    Public SkedDate As String

    Public Function CompareTo(ByVal obj As Object) As Integer _
        Implements IComparable.CompareTo
        ' Any sked sorts after Nothing.
        If obj Is Nothing Then Return 1

        Dim otherSked As clsSked = TryCast(obj, clsSked)
        If Not otherSked Is Nothing Then
            If otherSked.SkedDate = SkedDate Then
                ' The other sked having the smaller Time means this one sorts later, so ascending
                ' Time order results.
                If otherSked.Time < Time Then
                    Return 1
                ElseIf otherSked.Time > Time Then
                    Return -1
                Else
                    Return Callsign.CompareTo(otherSked.Callsign)
                End If
            Else
                ' Different days sort Saturday, then Sunday, then Monday, as the Day box lists them,
                ' and any other day typed into the box after those, in name order
                Dim days() As String = {"Saturday", "Sunday", "Monday"}
                Dim thisDay As Integer = Array.IndexOf(days, SkedDate)
                Dim otherDay As Integer = Array.IndexOf(days, otherSked.SkedDate)
                ' Unlisted days share rank 3: Saturday against Tuesday compares 0 to 3, so
                ' Saturday comes first, while Tuesday against Friday falls to the name comparison,
                ' putting Friday first.
                If thisDay = -1 Then thisDay = days.Length
                If otherDay = -1 Then otherDay = days.Length
                If thisDay = otherDay Then Return SkedDate.CompareTo(otherSked.SkedDate)
                Return thisDay.CompareTo(otherDay)
            End If
        Else
            Throw New ArgumentException("Object is not a sked")
        End If
    End Function
End Class
''' <summary>
''' One station's schedule: the constructor must run so Skeds and Frequencies exist before any add
''' or save.
''' </summary>
Public Class clsStation
    Public StationName As String
    Public StationIP As String
    Public Skeds() As clsSked
    Public Frequencies As ArrayList
    Public Sub New()
        ReDim Skeds(-1)
        Frequencies = New ArrayList()
    End Sub
    Public Function AddSked(ByVal newSked As clsSked) As Integer
        Dim index As Integer = Skeds.Length
        ' Grows Skeds by one and stores the given object itself; the returned index is its
        ' position until a removal shifts it.
        ReDim Preserve Skeds(index)
        Skeds(index) = newSked
        Return index
    End Function
    ''' <summary>
    ''' Same skip-one copy as RemoveStation but by position, so the caller must pass an index within
    ''' Skeds; later skeds move down by one.
    ''' </summary>
    Public Sub RemoveSked(ByVal index As Integer)
        If (Skeds.Length = 1) Then
            ReDim Skeds(-1)
        Else
            ' recreate the array
            Dim tempSked(Skeds.Length - 2) As clsSked
            Dim lastIndex As Integer = 0 ' need the last index read
            Dim i As Integer
            ' recreate
            For i = 0 To tempSked.Length - 1
                If lastIndex = index Then lastIndex = lastIndex + 1
                tempSked(i) = Skeds(lastIndex)
                lastIndex = lastIndex + 1
            Next
            ' get rid of actual sked array
            ReDim Skeds(tempSked.Length - 1)
            ' get back values
            For i = 0 To tempSked.Length - 1
                Skeds(i) = tempSked(i)
            Next
        End If
    End Sub
End Class
