Imports WelteRen.Tests.Harness

''' <summary>
''' Each test writes its own ServerData.ini through Run, then works the forms only through their
''' controls and the server object they expose, so every assertion reflects what a user would see
''' after the same clicks and keys.
''' </summary>
Public Class JobTests
    ''' <summary>
    ''' Written in the same zero-padded three-digit form that Harness builds ThisIP in, so a station
    ''' can hold an address other than this machine's.
    ''' </summary>
    Private Const AwayIP As String = "010.000.000.002"

    <Fact>
    Sub StartReadsStationsAndNamesWindowAfterThisMachine()
        ' Home carries this machine's IP, so it is the station the window is named after, and its
        ' one sked fills the first grid row even though Away is listed first.
        Run(Ini(Station("Away", AwayIP, {}), Station("Home", ThisIP, {"K1ABC Sunday 10 7.040 1200"}, "7.040")),
            Sub()
                Dim main = Shown()
                Assert.Equal("Server IP: " & ThisIP, main.lblServerIP.Text)
                Assert.Equal({"Away", "Home"}, main.cmbStation.Items.Cast(Of String)())
                Assert.Equal("OBREVEL Scheduler - Server - Home", main.Text)
                ' The time column joins start and end: 1200 plus a duration of 10 minutes gives
                ' "12001210".
                Assert.Equal({"Sunday", "12001210", "7.040", "K1ABC"}, Row(main, 0))
            End Sub)
        ' No station has this machine's IP here, so the title reports none assigned and the grid
        ' stays empty although Away has a sked.
        Run(Ini(Station("Away", AwayIP, {"K1ABC Sunday 10 7.040 1200"})),
            Sub()
                Dim main = Shown()
                Assert.Equal("OBREVEL Scheduler - Server - NO STATION ASSIGNED", main.Text)
                Assert.Equal("", Row(main, 0)(3))
            End Sub)
    End Sub

    <Fact>
    Sub ChoosingStationShowsItsSortedSkedsAndFrequencies()
        Run(Ini(Station("Away", AwayIP, {"W2 Saturday 5 3.5 1400", "W3 Saturday 15 3.5 0900", "W1 Saturday 5 7.0 0900"}, "3.5", "7.0"),
                Station("Home", ThisIP, {"K1ABC Sunday 10 7.040 1200"})),
            Sub()
                Dim main = Shown()
                ' Choosing Away by index switches the grid and the frequency box from Home to
                ' Away.
                main.cmbStation.SelectedIndex = 0
                ' The two 0900 skeds come before the 1400 one, and each end time is the start plus
                ' that sked's own duration, such as 0900 plus 15 giving 0915.
                Assert.Equal({"Saturday", "09000905", "7.0", "W1"}, Row(main, 0))
                Assert.Equal({"Saturday", "09000915", "3.5", "W3"}, Row(main, 1))
                Assert.Equal({"Saturday", "14001405", "3.5", "W2"}, Row(main, 2))
                Assert.Equal("", Row(main, 3)(3))
                Assert.Equal({"3.5", "7.0"}, main.cmbFrequency.Items.Cast(Of String)())
                ' The frequency box starts out showing the station's first listed frequency.
                Assert.Equal("3.5", main.cmbFrequency.Text)
            End Sub)
    End Sub

    <Fact>
    Sub ScheduleAddsSkedAndRefusesBadTimeOrStation()
        Run(Ini(Station("Home", ThisIP, {}), Station("Away", AwayIP, {})),
            Sub()
                Dim main = Shown()
                ' Home is listed first in the file, so it is index 0 and is also this machine's
                ' station.
                Dim home = main.Server.Stations(0), away = main.Server.Stations(1)
                main.txtCallsign.Text = "DL1X"
                main.cmbFrequency.Text = "14.070"
                main.cmbSkedDate.Text = "Sunday"
                main.mskTime.Text = "0930"
                ' An empty duration is stored as 5 minutes, as the check on Duration below shows,
                ' so the end time is 0935.
                main.mskDuration.Text = ""
                main.cmdSchedule.PerformClick()
                Assert.Equal({"Sunday", "09300935", "14.070", "DL1X"}, Row(main, 0))
                Assert.Equal(5, home.Skeds(0).Duration)
                ' The time box is cleared after a successful schedule, so the next click below
                ' fails on the empty time.
                Assert.Equal("", main.mskTime.Text)

                Assert.Equal("Invalid Sked Time!", Answer(DialogResult.OK, AddressOf main.cmdSchedule.PerformClick))
                main.cmbStation.Text = "Nowhere"
                main.mskTime.Text = "1000"
                ' The time is valid again, so the refusal now comes from the station name, which
                ' matches no station.
                Assert.Equal("Invalid Station Name!", Answer(DialogResult.OK, AddressOf main.cmdSchedule.PerformClick))
                ' Neither refused attempt added a sked to Home.
                Assert.Single(home.Skeds)

                ' Enter in Time or Duration schedules too, and the view goes back to this machine's station.
                main.cmbStation.Text = "Away"
                ' Enter in the time box schedules the 1000 sked typed earlier, this time to Away.
                Raise(main.mskTime, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                ' The station must be chosen again because scheduling put the view back on Home.
                main.cmbStation.Text = "Away"
                main.mskTime.Text = "1100"
                Raise(main.mskDuration, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                ' Both Enter presses, from the time box and from the duration box, landed in Away
                ' in the order they were made.
                Assert.Equal({1000, 1100}, away.Skeds.Select(Function(s) s.Time))
                Assert.Equal("Home", main.cmbStation.Text)
            End Sub)
    End Sub

    <Fact>
    Sub ScrollButtonsAndWheelMoveTheFourteenRowWindow()
        Run(Ini(Station("Home", ThisIP, Skeds(16))),
            Sub()
                Dim main = Shown()
                Assert.False(main.cmdUp.Enabled)
                main.cmdDown.PerformClick()
                main.cmdDown.PerformClick()
                Assert.Equal("K2", Row(main, 0)(3))
                Assert.Equal("K15", Row(main, 13)(3))
                Assert.False(main.cmdDown.Enabled)
                Raise(main, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120))
                Assert.Equal("K1", Row(main, 0)(3))
                main.cmdUp.PerformClick()
                Assert.Equal("K0", Row(main, 0)(3))
                Assert.False(main.cmdUp.Enabled)
                Assert.True(main.cmdDown.Enabled)
                Raise(main, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, -120))
                Assert.Equal("K1", Row(main, 0)(3))
            End Sub)
    End Sub

    <Fact>
    Sub EditSkedSavesToChosenStationAndCancelLeavesIt()
        Run(Ini(Station("Home", ThisIP, {"A1 Saturday 5 7.0 1000", "B2 Sunday 20 3.5 1100"}), Station("Away", AwayIP, {})),
            Sub()
                Dim main = Shown()
                ' Edit on another row while the editor is open shows that row's sked.
                RowButton(main, 4, 0).PerformClick()
                RowButton(main, 4, 1).PerformClick()
                Dim edit = Forms.frmEditSked
                Assert.Equal({"Home", "3.5", "B2", "Sunday"}, {edit.cmbStation.Text, edit.cmbFrequency.Text, edit.txtCallsign.Text, edit.cmbSkedDate.Text})
                edit.txtCallsign.Text = "XX"
                ' Cancel discards the callsign typed into the editor, leaving the stored sked as
                ' it was.
                edit.cmdCancel.PerformClick()
                Assert.Equal("B2", main.Server.Stations(0).Skeds(1).Callsign)

                RowButton(main, 4, 1).PerformClick()
                edit = Forms.frmEditSked
                edit.txtCallsign.Text = "B3"
                ' Changing the station in the editor moves the sked on save: it leaves Home and
                ' becomes Away's only sked.
                edit.cmbStation.Text = "Away"
                edit.cmdSave.PerformClick()
                Assert.Equal({"A1"}, main.Server.Stations(0).Skeds.Select(Function(s) s.Callsign))
                Assert.Equal("B3", main.Server.Stations(1).Skeds(0).Callsign)
                ' Home now has a single sked, so the grid's second row is blank.
                Assert.Equal("", Row(main, 1)(3))
            End Sub)
    End Sub

    <Fact>
    Sub RowDeleteButtonRemovesThatSked()
        Run(Ini(Station("Home", ThisIP, Skeds(3))),
            Sub()
                Dim main = Shown()
                ' Column 5 holds the row's delete button; deleting row 1 removes K1 and shifts K2
                ' up.
                RowButton(main, 5, 1).PerformClick()
                Assert.Equal({"K0", "K2", ""}, {0, 1, 2}.Select(Function(r) Row(main, r)(3)))
                ' A row with no sked behind it deletes nothing and opens no editor.
                Dim thrown As Exception = Nothing
                ' Exceptions that Windows Forms reports through Application.ThreadException are
                ' recorded here, so a failure in the buttons below shows up in the assertion on
                ' thrown.
                Dim record As Threading.ThreadExceptionEventHandler = Sub(s, e) thrown = e.Exception
                AddHandler Application.ThreadException, record
                ' Row 2 is empty after the delete, so both its delete and edit buttons have no
                ' sked to act on.
                RowButton(main, 5, 2).PerformClick()
                RowButton(main, 4, 2).PerformClick()
                RemoveHandler Application.ThreadException, record
                Assert.Equal({"K0", "K2"}, main.Server.Stations(0).Skeds.Select(Function(s) s.Callsign))
                Assert.Null(thrown)
                ' Only the main window is open, so no edit window was left behind.
                Assert.Equal(1, Application.OpenForms.Count)
            End Sub)
    End Sub

    <Fact>
    Sub SetupAddsAndRemovesStationsAndRefreshesMainWindow()
        Run(Ini(Station("Home", ThisIP, Skeds(2)), Station("Away", AwayIP, {})),
            Sub()
                Dim main = Shown()
                main.cmdSetup.PerformClick()
                Dim setup = Forms.frmSetup
                Assert.Equal({"Home", "Away"}, setup.lstStations.Items.Cast(Of String)())
                setup.txtStationName.Text = "Home"
                setup.mskStationIP.Text = "010.000.000.009"
                ' The name clashes with Home, so the add is refused before the IP is considered.
                Assert.Equal("Station with this name already exists.", Answer(DialogResult.OK, AddressOf setup.cmdAddStation.PerformClick))
                setup.txtStationName.Text = "Cove"
                setup.mskStationIP.Text = AwayIP
                ' A new name with Away's IP is refused too, so names and addresses must each be
                ' unique.
                Assert.Equal("Station with this IP already exists.", Answer(DialogResult.OK, AddressOf setup.cmdAddStation.PerformClick))
                setup.mskStationIP.Text = "010.000.000.003"
                ' Both name and IP are now unique, so Cove is appended as the third station.
                setup.cmdAddStation.PerformClick()
                Assert.Equal("010.000.000.003", main.Server.Stations(2).StationIP)

                setup.lstStations.SelectedItem = "Home"
                ' Answering No to the confirmation keeps Home; NotNull only shows that a box was
                ' asked.
                Assert.NotNull(Answer(DialogResult.No, AddressOf setup.cmdRemove.PerformClick))
                Assert.Equal(3, main.Server.Stations.Length)
                Assert.NotNull(Answer(DialogResult.Yes, AddressOf setup.cmdRemove.PerformClick))
                Assert.Equal({"Away", "Cove"}, main.Server.Stations.Select(Function(s) s.StationName))
                Assert.Equal({"Away", "Cove"}, setup.lstStations.Items.Cast(Of String)())

                ' Closing setup refreshes the main window; with Home removed no station has this
                ' machine's IP, so the title and station box show none assigned.
                setup.Close()
                Assert.Equal({"Away", "Cove"}, main.cmbStation.Items.Cast(Of String)())
                Assert.Equal("OBREVEL Scheduler - Server - NO STATION ASSIGNED", main.Text)
                Assert.Equal("", main.cmbStation.Text)
            End Sub)
    End Sub

    <Fact>
    Sub EditStationRenamesReaddressesAndKeepsFrequencies()
        Run(Ini(Station("Home", ThisIP, {}, "1.8"), Station("Away", AwayIP, {}, "3.5")),
            Sub()
                Dim main = Shown()
                main.cmdSetup.PerformClick()
                ' Edit on another station while the editor is open lists only that station's frequencies.
                For Each name In {"Home", "Away"}
                    ' Choosing Home then Away and pressing Edit each time leaves one editor that
                    ' must show Away alone, not Home's 1.8.
                    Forms.frmSetup.lstStations.SelectedItem = name
                    Forms.frmSetup.cmdEdit.PerformClick()
                Next
                Dim edit = Forms.frmEditStation, away = main.Server.Stations(1)
                Assert.Equal({"Away", AwayIP, "3.5"}, {edit.txtStationName.Text, edit.mskStationIP.Text}.Concat(edit.lstFrequencies.Items.Cast(Of String)()))
                edit.txtStationName.Text = "Home"
                ' Saving under Home's name is refused, as is saving below with Home's IP, which is
                ' this machine's.
                Assert.Equal("Station with this name already exists.", Answer(DialogResult.OK, AddressOf edit.cmdSave.PerformClick))
                edit.txtStationName.Text = "Bay"
                edit.mskStationIP.Text = ThisIP
                Assert.Equal("Station with this IP already exists.", Answer(DialogResult.OK, AddressOf edit.cmdSave.PerformClick))

                edit.txtAddFrequency.Text = "7.0"
                edit.cmdAddFrequency.PerformClick()
                edit.txtAddFrequency.Text = "14.0"
                ' Enter in the add box adds a frequency just as the button does, and Delete in the
                ' list removes the selected one.
                Raise(edit.txtAddFrequency, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                edit.lstFrequencies.SelectedItem = "3.5"
                Raise(edit.lstFrequencies, "OnKeyUp", New KeyEventArgs(Keys.Delete))
                ' The frequency changes reach the station itself before any Save, so the edits
                ' persist whatever happens to the name and IP.
                Assert.Equal({"7.0", "14.0"}, away.Frequencies.Cast(Of String)())
                Assert.Equal({"7.0", "14.0"}, edit.lstFrequencies.Items.Cast(Of String)())

                edit.mskStationIP.Text = "010.000.000.004"
                ' Name and IP are both free now, so the save renames and readdresses Away in place
                ' and the setup list shows the new name.
                edit.cmdSave.PerformClick()
                Assert.Equal({"Bay", "010.000.000.004"}, {away.StationName, away.StationIP})
                Assert.Equal({"Home", "Bay"}, Forms.frmSetup.lstStations.Items.Cast(Of String)())
            End Sub)
    End Sub

    <Fact>
    Sub ClosingMainWindowSavesWhatNextStartReads()
        Run(Ini(Station("Home", ThisIP, {}, "7.0")),
            Sub()
                Dim main = Shown()
                main.txtCallsign.Text = "DL1X"
                main.mskTime.Text = "2330"
                main.cmdSchedule.PerformClick()
                ' Closing the main window writes ServerData.ini in the working folder that Run
                ' created.
                main.Close()
            End Sub)
        ' OnFreshThread keeps that working folder and writes no ini, so this new program reads
        ' only what the close saved.
        OnFreshThread(
            Sub()
                Dim main = Shown()
                Assert.Equal({"Home"}, main.cmbStation.Items.Cast(Of String)())
                ' No day or frequency was chosen, so the saved sked holds Saturday and 7.0, and
                ' 2330 plus the default 5 minutes gives 23302335.
                Assert.Equal({"Saturday", "23302335", "7.0", "DL1X"}, Row(main, 0))
                Assert.Equal({"7.0"}, main.cmbFrequency.Items.Cast(Of String)())
            End Sub)
    End Sub
End Class
