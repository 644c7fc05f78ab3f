Option Explicit On
Option Strict On
Public Class frmEditSked
    Public skedIndex As Integer = 0
    Public stationIndex As Integer = 0
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Every input is checked before anything is removed, so a rejected save leaves the original
    ''' sked in place.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' add a new sked
        Dim tmp_sked As New clsSked
        tmp_sked.Callsign = txtCallsign.Text
        Try
            ' An empty or partial duration cannot be converted and falls back to 5 minutes.
            tmp_sked.Duration = Convert.ToInt32(mskDuration.Text)
        Catch
            tmp_sked.Duration = 5
        End Try
        tmp_sked.Frequency = cmbFrequency.Text
        tmp_sked.SkedDate = cmbSkedDate.Text
        ' use the mask in the time field to prevent illegal characters form being entered but
        ' perform final validation here
        Try
            ' The mask strips the colon, so 12:30 arrives as "1230" and is stored as 1230. An
            ' empty field, an hour past 23 or a minute past 59 throws and aborts the save.
            tmp_sked.Time = Convert.ToInt32(mskTime.Text)
            If tmp_sked.Time \ 100 > 23 Or tmp_sked.Time Mod 100 > 59 Then Throw New FormatException()
        Catch
            MsgBox("Invalid Sked Time!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End Try
        ' Match the station name to get the StationNo
        Dim valid_name As Boolean
        Dim sIndex As Integer
        If frmMain.Server.Stations.Length > 0 Then
            valid_name = False
            ' After Exit For, sIndex keeps the matching station's index, which the add below
            ' relies on.
            For sIndex = 0 To frmMain.Server.Stations.Length - 1
                If frmMain.Server.Stations(sIndex).StationName = cmbStation.Text Then
                    valid_name = True
                    Exit For
                End If
            Next
            If Not valid_name Then
                MsgBox("Invalid Station Name!", MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If
        Else
            MsgBox("Invalid Station Name!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        ' remove the existing sked
        frmMain.Server.Stations(stationIndex).RemoveSked(skedIndex)
        ' The removal uses the indices the caller set, while the add uses the station matched by
        ' name, so a save can move a sked to another station.
        frmMain.Server.Stations(sIndex).AddSked(tmp_sked)
        frmMain.Render()
        Me.Close()
    End Sub

    Private Sub frmEditSked_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Populate fields from the selected sked
        cmbStation.Items.Clear()
        For i As Integer = 0 To frmMain.Server.Stations.Length - 1
            cmbStation.Items.Add(frmMain.Server.Stations(i).StationName)
        Next
        ' stationIndex and skedIndex must already point at an existing sked, since nothing here
        ' checks them.
        cmbStation.Text = frmMain.Server.Stations(stationIndex).StationName
        cmbFrequency.Text = frmMain.Server.Stations(stationIndex).Skeds(skedIndex).Frequency
        txtCallsign.Text = frmMain.Server.Stations(stationIndex).Skeds(skedIndex).Callsign
        cmbSkedDate.Text = frmMain.Server.Stations(stationIndex).Skeds(skedIndex).SkedDate
        mskTime.Text = frmMain.Server.Stations(stationIndex).Skeds(skedIndex).Time.ToString("0000")
        mskDuration.Text = frmMain.Server.Stations(stationIndex).Skeds(skedIndex).Duration.ToString("00")

    End Sub
End Class
