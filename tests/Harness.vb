Imports System.IO
Imports System.Reflection
Imports System.Threading

' Tests share the working folder and the display, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as it joins itself: through its default form instances, which the compiler
''' keeps one set of per thread, so each test body gets a new thread and with it a fresh program.
''' </summary>
Friend Module Harness
    Friend ReadOnly ThisIP As String = String.Join(".", Net.Dns.GetHostByName(Net.Dns.GetHostByName("LocalHost").HostName) _
        .AddressList(0).GetAddressBytes().Select(Function(b) b.ToString("000")))

    Friend Function Forms() As Global.WelteRen.My.MyProject.MyForms
        Return Global.WelteRen.My.MyProject.Forms
    End Function

    ''' <summary>Writes ServerData.ini into a new working folder, then runs body on a fresh thread.</summary>
    Sub Run(ini As String, body As Action)
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        File.WriteAllText("ServerData.ini", ini)
        OnFreshThread(body)
    End Sub

    Sub OnFreshThread(body As Action)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                Finally
                                    For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                                        f.Dispose()
                                    Next
                                End Try
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Assert.True(t.Join(TimeSpan.FromSeconds(60)), "the test body did not finish")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>The lines of ServerData.ini: this machine's IP, then the stations.</summary>
    Function Ini(ParamArray stations As String()) As String
        Return ThisIP & vbCrLf & stations.Length & vbCrLf & String.Concat(stations)
    End Function

    ''' <summary>One station's lines; each sked is given as "callsign day duration frequency time".</summary>
    Function Station(name As String, ip As String, skeds As String(), ParamArray freqs As String()) As String
        Return String.Concat({name, ip, skeds.Length.ToString()}.Concat(skeds.SelectMany(Function(s) s.Split(" "c))) _
            .Concat({freqs.Length.ToString()}).Concat(freqs).Select(Function(l) l & vbCrLf))
    End Function

    Function Skeds(count As Integer) As String()
        Return Enumerable.Range(0, count).Select(Function(i) "K" & i & " Saturday 5 7.0 " & (1000 + i)).ToArray()
    End Function

    Function Shown() As WelteRen.frmMain
        Forms.frmMain.Show()
        Return Forms.frmMain
    End Function

    ''' <summary>Grid row r as day, time digits, frequency and callsign.</summary>
    Function Row(main As WelteRen.frmMain, r As Integer) As String()
        Return Enumerable.Range(0, 4).Select(Function(c) main.tblSkeds.GetControlFromPosition(c, r + 1).Text).ToArray()
    End Function

    Function RowButton(main As WelteRen.frmMain, column As Integer, r As Integer) As Button
        Return CType(main.tblSkeds.GetControlFromPosition(column, r + 1), Button)
    End Function

    ''' <summary>Raises a control's key or mouse event as the user's input would.</summary>
    Sub Raise(c As Control, method As String, e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>
    ''' Runs action and closes the message box it opens with the given result, from a timer that
    ''' ticks inside the box's own loop. Returns the box's text, or Nothing when none opened.
    ''' </summary>
    Function Answer(result As DialogResult, action As Action) As String
        Dim text As String = Nothing
        Using timer As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                    If box Is Nothing Then Return
                    timer.Stop()
                    text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                    box.DialogResult = result
                End Sub
            timer.Start()
            action()
        End Using
        Return text
    End Function
End Module
