''' <summary>
''' Builds the schedule in the lists tab from the route and the drivers, and checks the filters over
''' it. SetRoute puts one letter per round and an A and a B time per checkpoint. Each driver's
''' events start at Startzeit plus the penalty minutes, then add the stage time of their round's
''' letter at each checkpoint; the last checkpoint of the final round is labelled Ziel. The list
''' sorts by time across drivers and leaves out drivers marked out of race. A location filter and a
''' driver filter narrow the list, and both can apply at once.
''' </summary>
Public Class ScheduleTests
    ''' <summary>Round 1 on A times 10/20/30, round 2 on B times 5/5/5; #9 is out of the race.</summary>
    Private Shared Function Race() As frmMain
        Dim f = OpenMain()
        SetRoute(f, "AB", {10, 20, 30}, {5, 5, 5})
        AddDriver(f, "Meier", "Hans", 7, #1/1/2000 9:30:00 AM#, straf:=2)
        ' Rita is out of the race and must produce no events.
        AddDriver(f, "Raus", "Rita", 9, #1/1/2000 9:00:00 AM#, ausgefallen:=True)
        AddDriver(f, "Schulz", "Eva", 3, #1/1/2000 9:40:00 AM#)
        ShowTab(f, f.tabListen)
        Return f
    End Function

    <Fact>
    Public Sub RoundAndCheckpointCountsCreateTheirFieldsAndTimesReachZeitenOnLeavingTheTab()
        Dim f = OpenMain()
        ShowTab(f, f.tabZeiten)
        ' Index 1 means two rounds and index 3 means four checkpoints; the matching fields are
        ' created at once.
        f.cbAnzRunden.SelectedIndex = 1
        f.cbAnzZK.SelectedIndex = 3
        Assert.NotNull(f.tabZeiten.Controls("cbRunde2"))
        Assert.Null(f.tabZeiten.Controls("cbRunde3"))
        ' A newly created round box starts on letter A.
        Assert.Equal("A", f.tabZeiten.Controls("cbRunde2").Text)
        Assert.NotNull(f.tabZeiten.Controls("tbEtappeC4"))
        Assert.Null(f.tabZeiten.Controls("tbEtappeA5"))
        Enter(f.tabZeiten.Controls("tbEtappeA1"), "20")
        Enter(f.tabZeiten.Controls("tbEtappeC4"), "7")
        Enter(f.tabZeiten.Controls("tbEtappeB2"), "")
        ' Typed times reach Zeiten only when the tab is left, so (3, 4) still holds 0 here.
        Assert.Equal(0, f.Zeiten(3, 4))
        ShowTab(f, f.tabFahrer)
        Assert.Equal(20, f.Zeiten(1, 1))
        Assert.Equal(7, f.Zeiten(3, 4))
        ' A field left empty is stored as 0.
        Assert.Equal(0, f.Zeiten(2, 2))
        Assert.Equal({"alle", "Start", "ZK1", "ZK2", "ZK3", "ZK4", "Ziel"}, f.tscbLocation.Items.Cast(Of String))
        f.Close()
    End Sub

    <Fact>
    Public Sub ScheduleAddsTimesAlongTheRouteByEachRoundsLetterSortedWithoutDriversOutOfRace()
        Dim f = Race()
        ' Meier: 09:30 + 2 = 09:32, then +10, +20, +30 on A gives 10:32, and +5 three times on B
        ' gives 10:47 at Ziel. Schulz runs from 09:40 with no penalty to 10:55.
        Assert.Equal({
            "09:32 Start/R1 #7 Meier, Hans",
            "09:40 Start/R1 #3 Schulz, Eva",
            "09:42 ZK1/R1 #7 Meier, Hans",
            "09:50 ZK1/R1 #3 Schulz, Eva",
            "10:02 ZK2/R1 #7 Meier, Hans",
            "10:10 ZK2/R1 #3 Schulz, Eva",
            "10:32 ZK3/R1 #7 Meier, Hans",
            "10:37 ZK1/R2 #7 Meier, Hans",
            "10:40 ZK3/R1 #3 Schulz, Eva",
            "10:42 ZK2/R2 #7 Meier, Hans",
            "10:45 ZK1/R2 #3 Schulz, Eva",
            "10:47 Ziel/R2 #7 Meier, Hans",
            "10:50 ZK2/R2 #3 Schulz, Eva",
            "10:55 Ziel/R2 #3 Schulz, Eva"}, Lines(f.lbEreignisse))
        ' The label lists each round's letter, separated by slashes.
        Assert.Equal("Zeiten: A/B", f.lbZeiten.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub LocationAndDriverFiltersNarrowTheList()
        Dim f = Race()
        f.tscbLocation.SelectedItem = "Start"
        Assert.Equal({"09:32 Start/R1 #7 Meier, Hans", "09:40 Start/R1 #3 Schulz, Eva"}, Lines(f.lbEreignisse))
        f.tscbLocation.SelectedItem = "ZK2"
        Assert.Equal({"10:02 ZK2/R1 #7 Meier, Hans", "10:10 ZK2/R1 #3 Schulz, Eva",
                      "10:42 ZK2/R2 #7 Meier, Hans", "10:50 ZK2/R2 #3 Schulz, Eva"}, Lines(f.lbEreignisse))
        f.tscbLocation.SelectedItem = "ZK3"
        ' Filtering on ZK3 also lists Start/R1 and Ziel/R2 along with ZK3/R1.
        Assert.Equal({"09:32 Start/R1 #7 Meier, Hans", "09:40 Start/R1 #3 Schulz, Eva",
                      "10:32 ZK3/R1 #7 Meier, Hans", "10:40 ZK3/R1 #3 Schulz, Eva",
                      "10:47 Ziel/R2 #7 Meier, Hans", "10:55 Ziel/R2 #3 Schulz, Eva"}, Lines(f.lbEreignisse))
        f.tscbLocation.SelectedItem = "Ziel"
        Assert.Equal({"10:47 Ziel/R2 #7 Meier, Hans", "10:55 Ziel/R2 #3 Schulz, Eva"}, Lines(f.lbEreignisse))
        f.tscbFahrer.SelectedItem = "3: Schulz,Eva"
        ' Both filters apply together.
        Assert.Equal({"10:55 Ziel/R2 #3 Schulz, Eva"}, Lines(f.lbEreignisse))
        f.tscbLocation.SelectedItem = "alle"
        ' With "alle", only the driver filter is left: 1 + 3 × 2 = 7 events for Schulz.
        Assert.Equal(7, f.lbEreignisse.Items.Count)
        Assert.All(Lines(f.lbEreignisse), Sub(l) Assert.Contains("#3 Schulz, Eva", l))
        f.Close()
    End Sub
End Class
