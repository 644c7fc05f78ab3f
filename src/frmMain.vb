''' <summary>
''' The form loads station data from an ini file when it opens and saves it when it closes. It
''' matches this machine's address to a station and shows that station's skeds in a 14-row,
''' four-column table that can scroll. Render is the single drawing path: changing the station, the
''' up and down buttons, the mouse wheel and each new sked all adjust displayPosition and then call
''' Render. Schedule builds a sked from the input boxes, checks its time and station, adds it and
''' redraws. TableArray must exist before any Render call, so the constructor builds it.
''' </summary>
Public Class frmMain
    Public Server As New clsServer
    Public Client As New clsClient

    ''' <summary>
    ''' Index of the sked shown in the top row. The scroll handlers never let it go below zero, and
    ''' they only raise it while more than 14 skeds remain from it onward.
    ''' </summary>
    Public displayPosition As Integer = 0
    ''' <summary>
    ''' Render treats the cells as four blocks of 14: 0-13 date, 14-27 start and end time, 28-41
    ''' frequency and 42-55 callsign.
    ''' </summary>
    Private TableArray As DispArray  'This must be set AFTER InitializeComponent, because it initializes the form variables.

    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Uses the same file name that frmMain_Load reads, so the next start loads what this
        ' session held.
        Server.SaveServer("ServerData.ini")
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tmpCount As Integer

        Server.ReadServer("ServerData.ini")

        ' This replaces any address ReadServer loaded and takes the zero-padded dotted form from
        ' GetLocalIPAddress. Station IPs must be stored in that same form for the match below to
        ' succeed.
        Server.IPAddress = GetLocalIPAddress()

        cmbStation.Items.Clear()
        For tmpCount = 0 To Server.Stations.Length - 1
            cmbStation.Items.Add(Server.Stations(tmpCount).StationName)
        Next

        Client.ClientIP = Server.IPAddress
        Client.ClientName = "NO STATION ASSIGNED"
        If Server.Stations.Length > 0 Then
            ' The loop does not stop on a match, so if several stations share this address the
            ' last one wins.
            For tmpCount = 0 To Server.Stations.Length - 1
                If Server.Stations(tmpCount).StationIP = Client.ClientIP Then
                    Client.ClientName = Server.Stations(tmpCount).StationName
                End If
            Next
        End If

        Me.Text = "OBREVEL Scheduler - Server - " & Client.ClientName

        If Client.ClientName <> "NO STATION ASSIGNED" Then cmbStation.Text = Client.ClientName

        Render()

        lblServerIP.Text = "Server IP: " & Server.IPAddress
    End Sub


    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Dim tmpCount As Integer
        ' The list is rebuilt on every click so it reflects the current station names.
        frmSetup.lstStations.Items.Clear()
        If Server.Stations.Length > 0 Then
            For tmpCount = 0 To Server.Stations.Length - 1
                frmSetup.lstStations.Items.Add(Server.Stations(tmpCount).StationName)
            Next
        End If
        frmSetup.Show()
    End Sub

    Private Sub cmdSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSchedule.Click
        Schedule()
    End Sub
    
    Public Sub Render()
        Dim tmp As Integer
        Dim stationIndex As Integer
        Dim tmptime As String
        Dim tmpEndTime As Integer

        ' With no station chosen, Render returns before clearing anything, so the table keeps its
        ' old text.
        If cmbStation.Text = "" Then
            Exit Sub
        Else
            stationIndex = Server.FindStation(cmbStation.Text)
            If stationIndex = -1 Then
                MsgBox("Invalid Station - Cannot Display Skeds", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Error")
                Exit Sub
            End If
            ' Sorting happens on every redraw, so newly added skeds fall into place in the order
            ' defined by how clsSked compares.
            Array.Sort(Server.Stations(stationIndex).Skeds)
        End If

        Dim maxDisp As Integer
        ' maxDisp is the index of the last sked to show. With 20 skeds at displayPosition 3 it is
        ' Min(16, 19) = 16, so rows 0-13 show skeds 3-16. With 5 skeds it is 4.
        If Server.Stations(stationIndex).Skeds.Length < 14 Then
            maxDisp = Server.Stations(stationIndex).Skeds.Length - 1
        Else
            maxDisp = Math.Min(13 + displayPosition, Server.Stations(stationIndex).Skeds.Length - 1)
        End If

        ' All 56 cells are cleared first so that rows past the last sked lose text from an earlier
        ' station or scroll position.
        For tmp = 0 To 13
            TableArray(tmp).Text = ""
            TableArray(14 + tmp).Text = ""
            TableArray(28 + tmp).Text = ""
            TableArray(42 + tmp).Text = ""
        Next

        ' With no skeds, maxDisp is -1 and displayPosition is 0, so the loop does not run.
        For tmp = 0 To (maxDisp) - displayPosition
            TableArray(tmp).Text = Server.Stations(stationIndex).Skeds(tmp + displayPosition).SkedDate
            ' Time is stored as an HHMM integer and shown as four digits, e.g. 30 becomes "0030".
            tmptime = Server.Stations(stationIndex).Skeds(tmp + displayPosition).Time.ToString("0000")
            ' The end time is counted in minutes from midnight and wraps past 24:00, e.g. 1350 + 99
            ' gives 1529 and 2355 + 10 gives 0005. The start and end are joined with no separator,
            ' e.g. "13551405".
            tmpEndTime = ((Server.Stations(stationIndex).Skeds(tmp + displayPosition).Time \ 100) * 60 + Server.Stations(stationIndex).Skeds(tmp + displayPosition).Time Mod 100 + Server.Stations(stationIndex).Skeds(tmp + displayPosition).Duration) Mod 1440
            tmptime &= ((tmpEndTime \ 60) * 100 + tmpEndTime Mod 60).ToString("0000")

            TableArray(tmp + 14).Text = tmptime
            TableArray(tmp + 28).Text = Server.Stations(stationIndex).Skeds(tmp + displayPosition).Frequency
            TableArray(tmp + 42).Text = Server.Stations(stationIndex).Skeds(tmp + displayPosition).Callsign
        Next

        ' Up is enabled only while rows are hidden above the table.
        If displayPosition > 0 Then
            cmdUp.Enabled = True
        Else
            cmdUp.Enabled = False
        End If

        ' With 20 skeds at position 6 the difference is 14, so Down is disabled because sked 19
        ' already sits in the last row.
        If Server.Stations(stationIndex).Skeds.Length - displayPosition > 14 Then
            cmdDown.Enabled = True
        Else
            cmdDown.Enabled = False
        End If

        ' The frequency choices come from the selected station, and the first one is preselected.
        ' Schedule blanks this box again after its own Render call.
        cmbFrequency.Items.Clear()
        If Server.Stations(stationIndex).Frequencies.Count > 0 Then
            For tmp = 0 To Server.Stations(stationIndex).Frequencies.Count - 1
                cmbFrequency.Items.Add(Server.Stations(stationIndex).Frequencies(tmp))
            Next
            cmbFrequency.Text = cmbFrequency.Items(0)
        End If
    End Sub
    
    Function GetLocalIPAddress() As String
        Dim SrvHostEntry As System.Net.IPHostEntry
        SrvHostEntry = System.Net.Dns.GetHostByName(System.Net.Dns.GetHostByName("LocalHost").HostName)

        Dim addressBytes() As Byte = SrvHostEntry.AddressList(0).GetAddressBytes()
        ' The case value is the digit count minus one: 2 means three digits, used as is, while 1
        ' and 0 get one or two leading zeros.
        Select Case addressBytes(0).ToString().Length - 1
            Case 2
                GetLocalIPAddress = addressBytes(0).ToString() & "."
            Case 1
                GetLocalIPAddress = "0" & addressBytes(0).ToString() & "."
            Case 0
                GetLocalIPAddress = "00" & addressBytes(0).ToString() & "."
            Case Else
                GetLocalIPAddress = ""
        End Select

        Select Case addressBytes(1).ToString().Length - 1
            Case 2
                GetLocalIPAddress = GetLocalIPAddress & addressBytes(1).ToString() & "."
            Case 1
                GetLocalIPAddress = GetLocalIPAddress & "0" & addressBytes(1).ToString() & "."
            Case 0
                GetLocalIPAddress = GetLocalIPAddress & "00" & addressBytes(1).ToString() & "."
        End Select

        Select Case addressBytes(2).ToString().Length - 1
            Case 2
                GetLocalIPAddress = GetLocalIPAddress & addressBytes(2).ToString() & "."
            Case 1
                GetLocalIPAddress = GetLocalIPAddress & "0" & addressBytes(2).ToString() & "."
            Case 0
                GetLocalIPAddress = GetLocalIPAddress & "00" & addressBytes(2).ToString() & "."
        End Select

        Select Case addressBytes(3).ToString().Length - 1
            Case 2
                GetLocalIPAddress = GetLocalIPAddress & addressBytes(3).ToString()
            Case 1
                GetLocalIPAddress = GetLocalIPAddress & "0" & addressBytes(3).ToString()
            Case 0
                GetLocalIPAddress = GetLocalIPAddress & "00" & addressBytes(3).ToString()
        End Select
    End Function
    
    Private Sub cmbStation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStation.SelectedIndexChanged
        ' Resetting to zero keeps the window from starting past the end of a station that has
        ' fewer skeds.
        displayPosition = 0
        Render()
    End Sub

    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        Dim stationIndex As Integer
        stationIndex = Server.FindStation(cmbStation.Text)
        If stationIndex < 0 Then
            Exit Sub
        End If
        ' This is the same test Render uses to disable Down, so scrolling stops once the last sked
        ' is visible.
        If Server.Stations(stationIndex).Skeds.Length - displayPosition <= 14 Then
            Exit Sub
        End If

        displayPosition += 1

        Render()
    End Sub

    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click

        ' Clamped at zero, so a click at the top only redraws.
        displayPosition -= 1
        If displayPosition < 0 Then displayPosition = 0

        Render()

    End Sub

    Private Sub frmMain_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseWheel
        Dim stationIndex As Integer
        ' A negative Delta (wheel toward the user) scrolls down one row under cmdDown's guard, and
        ' a positive one scrolls up like cmdUp. Each event moves one row whatever its size, and a
        ' zero Delta does nothing.
        If e.Delta < 0 Then
            stationIndex = Server.FindStation(cmbStation.Text)
            If stationIndex < 0 Then
                Exit Sub
            End If
            If Server.Stations(stationIndex).Skeds.Length - displayPosition <= 14 Then
                Exit Sub
            End If

            displayPosition += 1

            Render()

        ElseIf e.Delta > 0 Then
            displayPosition -= 1
            If displayPosition < 0 Then displayPosition = 0

            Render()
        End If
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TableArray = New DispArray(Me, tblSkeds)
    End Sub

    Private Sub mskTime_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskTime.KeyUp
        ' Enter in the time box adds the sked at once, just like cmdSchedule.
        If e.KeyCode = Keys.Enter Then
            Schedule()
        End If
    End Sub
    
    Private Sub Schedule()
        Dim tmpSked As New clsSked
        Dim stationIndex As Integer

        tmpSked.Callsign = txtCallsign.Text
        ' A blank or non-numeric duration falls back to 5 minutes instead of rejecting the sked.
        Try
            tmpSked.Duration = Convert.ToInt32(mskDuration.Text)
        Catch
            tmpSked.Duration = 5
        End Try

        tmpSked.Frequency = cmbFrequency.Text
        tmpSked.SkedDate = cmbSkedDate.Text
        Try
            ' The mask drops literals, so "09:30" reaches here as "0930" and gives 930. An empty
            ' box, an hour past 23 or a minute past 59 throws and aborts the sked.
            tmpSked.Time = Convert.ToInt32(mskTime.Text)
            If tmpSked.Time \ 100 > 23 Or tmpSked.Time Mod 100 > 59 Then Throw New FormatException()
        Catch
            MsgBox("Invalid Sked Time!", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Error")
            Exit Sub
        End Try

        ' The station is found by exact name comparison against the combo text. An empty station
        ' list and a name with no match both give the same error.
        If Server.Stations.Length > 0 Then
            Dim configFound As Boolean = False
            For stationIndex = 0 To Server.Stations.Length - 1
                If Server.Stations(stationIndex).StationName = cmbStation.Text Then
                    configFound = True
                    Exit For
                End If
            Next
            If Not configFound Then
                MsgBox("Invalid Station Name!", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Error")
                Exit Sub
            End If
        Else
            MsgBox("Invalid Station Name!", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Error")
            Exit Sub
        End If
        ' stationIndex is the matching index here because the loop exits on a match, and every
        ' non-match path has already returned.
        Server.Stations(stationIndex).AddSked(tmpSked)
        ' When this machine has an assigned station, the combo snaps back to it, so Render then
        ' shows that station rather than necessarily the one just scheduled.
        If Client.ClientName <> "NO STATION ASSIGNED" Then cmbStation.Text = Client.ClientName

        Render()

        cmbFrequency.Text = ""
        txtCallsign.Text = ""
        ' The reset duration "05" matches the fallback of 5 used above.
        mskDuration.Text = "05"
        mskTime.Text = ""
    End Sub

    Private Sub mskDuration_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskDuration.KeyUp
        ' Enter in the duration box also adds the sked.
        If e.KeyCode = Keys.Enter Then
            Schedule()
        End If
    End Sub
End Class
