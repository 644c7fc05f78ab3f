Public Class frmSetup
  ''' <summary>
  ''' Stays -1 until Edit finds the selected station, then holds that station's position in
  ''' Server.Stations; a later Edit overwrites it.
  ''' </summary>
  Public index As Integer = -1
  Private Sub cmdAddStation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddStation.Click
    Dim end_index As Integer

    ' New names and IPs are compared as exact strings against every stored station, and the first
    ' clash stops the add with the inputs left in place.
    If frmMain.Server.Stations.Length > 0 Then
      For i = 0 To frmMain.Server.Stations.Length - 1
        If frmMain.Server.Stations(i).StationName = txtStationName.Text Then
          MsgBox("Station with this name already exists.", MsgBoxStyle.Critical, "Error")
          Return
        End If
        If frmMain.Server.Stations(i).StationIP = mskStationIP.Text Then
          MsgBox("Station with this IP already exists.", MsgBoxStyle.Critical, "Error")
          Return
        End If
      Next
    End If

    ' AddStation returns the new station's position, so the list shows the name as Server stored
    ' it.
    end_index = frmMain.Server.AddStation(txtStationName.Text, mskStationIP.Text)
    txtStationName.Text = ""
    mskStationIP.Text = ""
    lstStations.Items.Add(frmMain.Server.Stations(end_index).StationName)

  End Sub

  Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
    ' Stations are found by name, which Add keeps unique; if no name equals the selected item, no
    ' form opens and index is unchanged.
    For i = 0 To frmMain.Server.Stations.Length - 1
      If frmMain.Server.Stations(i).StationName = lstStations.SelectedItem Then
        frmEditStation.txtStationName.Text = frmMain.Server.Stations(i).StationName
        frmEditStation.mskStationIP.Text = frmMain.Server.Stations(i).StationIP
        frmEditStation.lstFrequencies.Items.Clear()
        For j = 0 To frmMain.Server.Stations(i).Frequencies.Count - 1
          frmEditStation.lstFrequencies.Items.Add(frmMain.Server.Stations(i).Frequencies.Item(j))
        Next
        frmEditStation.Show()
        index = i
      End If
    Next
  End Sub

  Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
    Dim result As MsgBoxResult
    For i = 0 To frmMain.Server.Stations.Length - 1
      If frmMain.Server.Stations(i).StationName = lstStations.SelectedItem Then
        ' Only Yes deletes; No and Cancel close the prompt, and the loop returns after the first
        ' name match either way.
        result = MsgBox("Are you sure you want to delete station " & frmMain.Server.Stations(i).StationName & "?" & vbCrLf & "All skeds for this station will be PERMANENTLY DELETED", MsgBoxStyle.YesNoCancel, "Are you sure?")
        If result = MsgBoxResult.Yes Then
          ' Both lines read Stations(i) before RemoveStation runs, so they still refer to the
          ' chosen station.
          lstStations.Items.Remove(frmMain.Server.Stations(i).StationName)
          frmMain.Server.RemoveStation(frmMain.Server.Stations(i).StationName)
        End If
        Return
      End If
    Next
  End Sub

  Private Sub frmSetup_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    ' Closing the form rebuilds the main station list from Server so adds, edits and removals show
    ' there.
    frmMain.cmbStation.Items.Clear()
    For i = 0 To frmMain.Server.Stations.Length - 1
      frmMain.cmbStation.Items.Add(frmMain.Server.Stations(i).StationName)
    Next

    ' The placeholder stays when no station IP equals the client IP; if several match, the last
    ' one wins.
    frmMain.Client.ClientName = "NO STATION ASSIGNED"
    If frmMain.Server.Stations.Length > 0 Then
      For i = 0 To frmMain.Server.Stations.Length - 1
        If frmMain.Server.Stations(i).StationIP = frmMain.Client.ClientIP Then
          frmMain.Client.ClientName = frmMain.Server.Stations(i).StationName
        End If
      Next
    End If
    frmMain.Text = "OBREVEL Scheduler - Server - " & frmMain.Client.ClientName
    If frmMain.Client.ClientName <> "NO STATION ASSIGNED" Then
      frmMain.cmbStation.Text = frmMain.Client.ClientName
    Else
      frmMain.cmbStation.Text = ""
    End If
    ' Render runs last, after the client name and selected station are set.
    frmMain.Render()
  End Sub
End Class
