''' <summary>
''' Checks the Timer tab's next-event countdown and the settings that feed it, on a live frmMain
''' driven through the Ui helpers. The first test places four start times around the current clock,
''' filters the Timer tab to Start, and reads the event boxes, their colours and labels, both before
''' and after a driver is deleted. The second test sets the negative and warning minutes, the
''' zero-time warning and the name pattern on the settings tab, then opens the lists tab to see
''' their effect.
''' </summary>
Public Class CountdownTests
    <Fact>
    Public Sub NextEventsCountDownColouredByWarningAndNegativeMinutes()
        ' The start times lie around now and must stay on today's clock.
        Do While Now.TimeOfDay.TotalMinutes < 7 OrElse Now.TimeOfDay.TotalMinutes > 1433
            ' A day has 1440 minutes, and 1440 − 7 = 1433, so waiting here leaves seven minutes on
            ' both sides of now, enough for the −6 and +5 offsets below.
            Threading.Thread.Sleep(1000)
        Loop
        Dim f = OpenMain()
        Dim jetzt As Date = Now
        ' With the settings as a new window opens them, Anna's start six minutes back is not among
        ' the events; Rolf's, two minutes back, leads the list.
        AddDriver(f, "Alt", "Anna", 1, jetzt.AddMinutes(-6))
        AddDriver(f, "Rot", "Rolf", 2, jetzt.AddMinutes(-2))
        AddDriver(f, "Gelb", "Gabi", 3, jetzt.AddMinutes(2))
        AddDriver(f, "Weit", "Willi", 4, jetzt.AddMinutes(5))
        ShowTab(f, f.tabTimer)
        f.tscbLocation.SelectedItem = "Start"
        Pump(300)
        Assert.StartsWith("-00:0", f.tbEvent1.Text)
        ' An event whose time has passed counts down with a minus sign and a red box.
        Assert.Equal(Color.Red, f.tbEvent1.BackColor)
        Assert.Equal("2: Rot, Rolf" & vbCrLf & "Start / Runde 1", f.lbEventText1.Text)
        Assert.StartsWith("00:0", f.tbEvent2.Text)
        Assert.Equal("3: Gelb, Gabi" & vbCrLf & "Start / Runde 1", f.lbEventText2.Text)
        Assert.Equal("4: Weit, Willi" & vbCrLf & "Start / Runde 1", f.lbEventText3.Text)
        Assert.Equal(Color.White, f.tbEvent3.BackColor)
        ' Only three drivers lie ahead, so box 4 and label 5 stay blank.
        Assert.Equal("", f.tbEvent4.Text)
        Assert.Equal("", f.lbEventText5.Text)
        Dim seen As New HashSet(Of Color)
        ' Sampling for about 2.5 s catches Gabi's box (+2 minutes) blinking between white and
        ' yellow, while Willi at +5 stays white; names sort White before Yellow.
        For i = 1 To 25
            Pump(100)
            seen.Add(f.tbEvent2.BackColor)
        Next
        Assert.Equal({Color.White, Color.Yellow}, seen.OrderBy(Function(c) c.Name))

        ShowTab(f, f.tabFahrer)
        ' The driver list keeps insertion order, so index 1 is Rolf; once he is gone, Gabi's event
        ' comes first at ZK1.
        f.lbFahrer.SelectedIndex = 1
        Click(f.btnDel)
        Pump(1100)
        ShowTab(f, f.tabTimer)
        f.tscbLocation.SelectedItem = "ZK1"
        Pump(300)
        Assert.Equal("3: Gelb, Gabi", f.lbEventText1.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub SettingsFeedNegativeAndWarningMinutesTheZeroTimeWarningAndTheNamePattern()
        Dim f = OpenMain()
        AddDriver(f, "Meier", "Hans", 7, #1/1/2000 9:30:00 AM#)
        ShowTab(f, f.tabEinstellungen)
        f.tbAnzNegMin.Value = 10
        f.tbWarnMin.Value = 5
        ' TMinus is the spinner value negated: 10 gives −10.
        Assert.Equal(-10, f.TMinus)
        Assert.Equal(5, f.WarnMin)
        f.rbNamensmusterV.Checked = True
        f.cbWarnungNullTime.Checked = True
        ' No stage times were set, so all are 0, and the checked warning shows its message when
        ' the lists tab opens.
        Assert.Equal({"Achtung: mind. eine Etappenzeit hat den Wert 0!"}, Answered(Sub() ShowTab(f, f.tabListen)))
        ' Pattern V shows only the first name.
        Assert.Equal("09:30 Start/R1 #7 Hans", Lines(f.lbEreignisse)(0))
        f.Close()
    End Sub
End Class
