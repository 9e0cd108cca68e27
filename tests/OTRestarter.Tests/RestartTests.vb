<Collection("OTRestarter")>
Public Class RestartTests
    Implements IDisposable

    ''' <summary>
    ''' Every process named OTServ on the machine counts, not only those a test started.
    ''' </summary>
    Private Shared Function Servers() As Process()
        Return Process.GetProcessesByName("OTServ")
    End Function

    ''' <summary>
    ''' Waits through WaitUntil rather than sleeping, so the form's timers keep ticking; WaitUntil's
    ''' default 20-second deadline means a pause that long fails as timed out.
    ''' </summary>
    Private Shared Sub Pause(ByVal seconds As Double)
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Person.WaitUntil(Function() Date.Now > until)
    End Sub

    ''' <summary>Ends every server stand-in that a test started.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kill then WaitForExit, so the process is gone before the next test counts servers.
        For Each server As Process In Servers()
            server.Kill()
            server.WaitForExit()
        Next
    End Sub

    <Fact>
    Public Sub AutoRestartingStartsTheServerAndStartsItAgainAfterACrash()
        Using person As New Person(), form As main = StartTests.Open()
            form.cmdActivate.PerformClick()
            ' Activating shows exactly one box, which Person answers with OK.
            Assert.Equal({"Activated: OTRestarter Activated Auto-Restart"}, person.Boxes)
            Assert.Equal("Deactivate Restarter", form.cmdActivate.Text)
            Person.WaitUntil(Function() Servers().Length = 1)
            ' Killing the first server stands for a crash.
            Dim crashed As Process = Servers()(0)
            crashed.Kill()
            ' The restart must come within 2 seconds; a different process id tells it from the
            ' killed one.
            Person.WaitUntil(Function() Servers().Any(Function(server) server.Id <> crashed.Id), 2)
            form.cmdActivate.PerformClick()
            Assert.Equal("Activate Restarter", form.cmdActivate.Text)
            ' With the restarter off, the server killed here must stay down a second later.
            Servers()(0).Kill()
            Pause(1)
            Assert.Empty(Servers())
        End Using
    End Sub

    <Fact>
    Public Sub WithoutRestartWhenCrashTheFirstTickDeactivates()
        Using person As New Person(), form As main = StartTests.Open()
            ' With restart on crash off, the test expects three boxes, among them Deactivated and
            ' a NOTE, and the restarter back in its off state with Res1 stopped.
            form.cbResCr.Checked = False
            form.cmdActivate.PerformClick()
            Person.WaitUntil(Function() person.Boxes.Count = 3)
            Assert.Contains("Deactivated: OTRestarter Deactivated Auto-Restart", person.Boxes)
            Assert.Contains(person.Boxes, Function(box) box.StartsWith("NOTE!: NOTE:"))
            Assert.Equal("Activate Restarter", form.cmdActivate.Text)
            Assert.False(form.Res1.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' Runs once with cbMREs cleared and once set; when set, the restarter stays on after the timed
    ''' restart.
    ''' </summary>
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub TimedRestartingRestartsTheServerAtTheSetTime(ByVal withoutDeactivating As Boolean)
        Using person As New Person(), form As main = StartTests.Open()
            form.RB_TimeR.PerformClick()
            form.cbMREs.Checked = withoutDeactivating
            ' TimeLB starts at 00:00:00 and shows the clock once its timer has ticked; it must
            ' then be within one second of now.
            Person.WaitUntil(Function() form.TimeLB.Text <> "00:00:00")
            Assert.InRange(DateDiff(DateInterval.Second, CDate(form.TimeLB.Text), TimeOfDay), 0, 1)
            ' Sets the restart time three seconds ahead, e.g. 14:00:00 now gives 14:00:03.
            form.txtSetRes.Text = CStr(TimeOfDay.AddSeconds(3))
            form.cmdRActivate.PerformClick()
            Assert.Equal({"Activated: OTRestarter Activated Auto-Restart"}, person.Boxes)
            Person.WaitUntil(Function() Servers().Length = 1)
            Dim first As Integer = Servers()(0).Id
            ' Up to 6 seconds for the replacement, allowing for the 3-second wait plus tick
            ' timing.
            Person.WaitUntil(Function() Servers().Any(Function(server) server.Id <> first), 6)
            Dim restarted As Integer = Servers()(0).Id
            Pause(1.5)
            ' Restarted once: the later ticks within the set second leave the new server running.
            Assert.Equal(restarted, Servers().Single().Id)
            ' When cleared, the restart also deactivates: Res2 stops, the button offers Activate
            ' again and a second box appears; when set, only the Activated box is there.
            Assert.Equal(withoutDeactivating, form.Res2.Enabled)
            Assert.Equal(If(withoutDeactivating, "Deactivate Restarter", "Activate Restarter"), form.cmdRActivate.Text)
            Assert.Equal(If(withoutDeactivating, 1, 2), person.Boxes.Count)
        End Using
    End Sub

    <Fact>
    Public Sub IsRunningFindsTheNameInAnyCaseAndKillsOnRequest()
        ' Starts the stub directly, without the form, so only IsRunning is under test.
        Dim server As Process = Process.Start(Path.Combine(StandIns.Root, "stubs", "OTServ"))
        ' Names match in any case: otserv and OTSERV both find the OTServ process.
        Assert.Equal(True, OTModule.IsRunning("otserv"))
        Assert.Equal(False, OTModule.IsRunning("NoSuchServer"))
        Assert.Equal(True, OTModule.IsRunning("OTSERV", True))
        ' The True passed above kills the match, so the stub must exit within 5 seconds.
        Assert.True(server.WaitForExit(5000))
        ' Processes that end while the search runs, as on any busy machine, do not make it throw.
        Dim until As Date = Date.Now.AddSeconds(3)
        ' For 3 seconds this thread starts and waits on short-lived true processes, so processes
        ' keep ending while IsRunning lists them.
        Dim others As New Threading.Thread(Sub()
                                               While Date.Now < until
                                                   Process.Start("true").WaitForExit()
                                               End While
                                           End Sub)
        others.Start()
        ' IsRunning is called over and over until the thread stops, each time expected to answer
        ' False.
        While others.IsAlive
            Assert.Equal(False, OTModule.IsRunning("NoSuchServer"))
        End While
    End Sub
End Class
