Imports System.IO
Imports WelteRen
Imports WelteRen.Tests.Harness

Public Class RuleTests
    ''' <summary>
    ''' Only callsign, day and time vary between these skeds; duration and frequency are fixed so
    ''' they play no part in the comparisons.
    ''' </summary>
    Private Shared Function Sked(callsign As String, day As String, time As Integer) As clsSked
        Return New clsSked With {.Callsign = callsign, .SkedDate = day, .Time = time, .Duration = 5, .Frequency = "7.0"}
    End Function

    <Fact>
    Sub ServerFileRoundTripKeepsEveryField()
        Dim saved As New clsServer With {.IPAddress = "010.000.000.001"}
        saved.AddStation("Home", "010.000.000.001")
        saved.AddStation("Away", "010.000.000.002")
        ' A time of 45 and a duration of 99 check that short and odd numbers come back unchanged,
        ' not just four-digit times.
        saved.Stations(0).AddSked(New clsSked With {.Callsign = "DL1X", .SkedDate = "Monday", .Time = 45, .Duration = 99, .Frequency = "14.070"})
        saved.Stations(1).Frequencies.Add("3.5")
        Dim file = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        saved.SaveServer(file)

        Dim read As New clsServer
        read.ReadServer(file)
        Assert.Equal("010.000.000.001", read.IPAddress)
        ' Home has no frequencies and Away no skeds, so the empty last and middle fields show that
        ' empty lists survive the file.
        Assert.Equal({"Home|010.000.000.001|DL1X Monday 45 99 14.070|", "Away|010.000.000.002||3.5"},
                     read.Stations.Select(Function(s) s.StationName & "|" & s.StationIP & "|" &
                         String.Join(",", s.Skeds.Select(Function(k) String.Join(" ", k.Callsign, k.SkedDate, k.Time, k.Duration, k.Frequency))) & "|" &
                         String.Join(",", s.Frequencies.Cast(Of String)())))

        ' Reading a file that does not exist leaves the stations already read in place.
        read.ReadServer(file & ".missing")
        Assert.Equal(2, read.Stations.Length)
    End Sub

    <Fact>
    Sub RemovingKeepsTheOthersInOrderAndFindStationMissesWithMinusOne()
        Dim server As New clsServer
        Assert.Equal(-1, server.FindStation("A"))
        For Each name In {"A", "B", "C", "D"}
            ' The name doubles as the IP, and every sked goes to station A, so the sked removals
            ' below work on one four-item list.
            server.AddStation(name, name)
            server.Stations(0).AddSked(Sked(name, "Saturday", 1000))
        Next
        server.RemoveStation("B")
        Assert.Equal({"A", "C", "D"}, server.Stations.Select(Function(s) s.StationName))
        Assert.Equal(2, server.FindStation("D"))
        Assert.Equal(-1, server.FindStation("B"))

        ' Index 0 takes the first sked and index 2, after that, the last, checking removal at both
        ' ends.
        server.Stations(0).RemoveSked(0)
        Assert.Equal({"B", "C", "D"}, server.Stations(0).Skeds.Select(Function(s) s.Callsign))
        server.Stations(0).RemoveSked(2)
        Assert.Equal({"B", "C"}, server.Stations(0).Skeds.Select(Function(s) s.Callsign))

        server.RemoveStation("A")
        server.RemoveStation("C")
        ' A name that matches no station removes nothing.
        server.RemoveStation("B")
        Assert.Equal({"D"}, server.Stations.Select(Function(s) s.StationName))
        server.RemoveStation("D")
        Assert.Empty(server.Stations)
    End Sub

    <Fact>
    Sub DaysSortSaturdaySundayMondayWhateverOrderTheyCameIn()
        Dim days = {"Saturday", "Sunday", "Monday"}
        ' All six orders of the three days are tried, so the result cannot depend on the input
        ' order.
        For Each order In {({0, 1, 2}), ({0, 2, 1}), ({1, 0, 2}), ({1, 2, 0}), ({2, 0, 1}), ({2, 1, 0})}
            Dim skeds = order.Select(Function(d) Sked("K", days(d), 1000)).ToArray()
            Array.Sort(skeds)
            Assert.Equal(days, skeds.Select(Function(s) s.SkedDate))
        Next
        ' A day typed into the Day box sorts after those three, in name order, whichever way it is compared.
        Dim typed = {"Wednesday", "Monday", "Tuesday", "Saturday"}.Select(Function(d) Sked("K", d, 1000)).ToArray()
        ' Wednesday and Tuesday are both typed days, so they compare by name, and the comparison
        ' is reversed when the operands swap.
        Assert.Equal(1, typed(0).CompareTo(typed(2)))
        Assert.Equal(-1, typed(2).CompareTo(typed(0)))
        Array.Sort(typed)
        ' Monday is one of the three known days, so it sorts ahead of Tuesday and Wednesday
        ' although both would follow it by name anyway.
        Assert.Equal({"Saturday", "Monday", "Tuesday", "Wednesday"}, typed.Select(Function(s) s.SkedDate))
    End Sub

    <Fact>
    Sub GridShowsStartAndEndAsFourDigitClockTimes()
        Run(Ini(Station("Home", ThisIP, {"A Saturday 5 7.0 0030", "B Saturday 99 7.0 1350", "C Saturday 10 7.0 2355"})),
            Sub()
                Dim main = Shown()
                ' The end time carries minutes into hours and wraps past midnight: 1350 plus 99 is
                ' 1529, and 2355 plus 10 is 0005.
                Assert.Equal({"00300035", "13501529", "23550005"}, {0, 1, 2}.Select(Function(r) Row(main, r)(1)))
            End Sub)
    End Sub

    <Fact>
    Sub DeletingOnTheLastPageKeepsTheWindowWithinTheSkeds()
        Run(Ini(Station("Home", ThisIP, Skeds(15))),
            Sub()
                Dim main = Shown()
                ' With 15 skeds one Down click shows K1 to K14; deleting row 0 removes K1, leaving
                ' 14 skeds, and the top row stays at K2 with the last row blank.
                main.cmdDown.PerformClick()
                RowButton(main, 5, 0).PerformClick()
                Assert.Equal("K2", Row(main, 0)(3))
                Assert.Equal("K14", Row(main, 12)(3))
                Assert.Equal("", Row(main, 13)(3))
            End Sub)
    End Sub

    <Fact>
    Sub EditSkedShowsTimeAndDurationAsTheMainFormWritesThem()
        Run(Ini(Station("Home", ThisIP, {"A Saturday 5 7.0 0845"})),
            Sub()
                RowButton(Shown(), 4, 0).PerformClick()
                ' The editor shows the time as four digits and the duration as two, so 5 appears
                ' as "05".
                Assert.Equal({"0845", "05"}, {Forms.frmEditSked.mskTime.Text, Forms.frmEditSked.mskDuration.Text})
            End Sub)
    End Sub
End Class
