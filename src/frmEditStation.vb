''' <summary>
''' Edits the station at frmSetup.index in frmMain.Server.Stations. Name and IP are written back
''' only on Save, while frequency adds and deletes go straight into the station's Frequencies and
''' are mirrored in lstFrequencies. Cancel therefore keeps any frequency changes already made.
''' </summary>
Public Class frmEditStation

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim index As Integer

        ' The check runs only when the name changed, so the station never collides with its own
        ' unchanged name.
        If txtStationName.Text <> frmMain.Server.Stations(frmSetup.index).StationName Then
            For x As Integer = 0 To frmMain.Server.Stations.Length - 1
                If frmMain.Server.Stations(x).StationName = txtStationName.Text Then
                    MsgBox("Station with this name already exists.", MsgBoxStyle.Critical, "Error")
                    Exit Sub
                End If
            Next
        End If
        If mskStationIP.Text <> frmMain.Server.Stations(frmSetup.index).StationIP Then
            For x As Integer = 0 To frmMain.Server.Stations.Length - 1
                If frmMain.Server.Stations(x).StationIP = mskStationIP.Text Then
                    MsgBox("Station with this IP already exists.", MsgBoxStyle.Critical, "Error")
                    Exit Sub
                End If
            Next
        End If

        ' The list entry is found by the old name, so this lookup must come before the rename
        ' below.
        index = frmSetup.lstStations.Items.IndexOf(frmMain.Server.Stations(frmSetup.index).StationName)
        frmSetup.lstStations.Items(index) = txtStationName.Text
        frmMain.Server.Stations(frmSetup.index).StationName = txtStationName.Text
        frmMain.Server.Stations(frmSetup.index).StationIP = mskStationIP.Text
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub lstFrequencies_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstFrequencies.KeyUp
        If e.KeyCode = Keys.Delete Then
            ' Removes from the station first, while SelectedItem still refers to the item about to
            ' leave the list box.
            frmMain.Server.Stations(frmSetup.index).Frequencies.Remove(lstFrequencies.SelectedItem)
            lstFrequencies.Items.Remove(lstFrequencies.SelectedItem)
        End If
    End Sub
    Private Sub cmdAddFrequency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddFrequency.Click
        ' Each add goes to both the station and the list box so the two stay in step, with no
        ' check for blanks or repeats.
        frmMain.Server.Stations(frmSetup.index).Frequencies.Add(txtAddFrequency.Text)
        lstFrequencies.Items.Add(txtAddFrequency.Text)
        txtAddFrequency.Text = ""
    End Sub


    Private Sub txtAddFrequency_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddFrequency.KeyUp
        If e.KeyCode = Keys.Enter Then
            frmMain.Server.Stations(frmSetup.index).Frequencies.Add(txtAddFrequency.Text)
            lstFrequencies.Items.Add(txtAddFrequency.Text)
            txtAddFrequency.Text = ""
        End If
    End Sub
End Class
