Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' Round-trips race data through the toolbar's save and open buttons, checks loading a file with
''' the wrong contents, and covers the clipboard and clock buttons. Saving writes four
''' BinaryFormatter objects in a fixed order: the driver ArrayList, the Zeiten array, the round
''' count and the checkpoint count. Loading reads them back in that order and rebuilds the
''' Streckendaten fields and the schedule. A load that fails keeps the current drivers. The clock
''' test puts a recording script named control.exe first on PATH so that it can see which arguments
''' the program passes.
''' </summary>
Public Class FileTests
    <Fact>
    Public Sub SavedRaceDataLoadsBackIntoANewWindow()
        Dim dir = NewFolder()
        Dim f = OpenMain()
        SetRoute(f, "AB", {20, 10, 10, 10})
        AddDriver(f, "Meier", "Hans", 7, #1/1/2000 9:30:00 AM#, straf:=2)
        f.SaveFileDialog1.InitialDirectory = dir
        ' Answered accepts the save dialog, and no message box is expected.
        Assert.Empty(Answered(Sub() f.tsbSave.PerformClick(), f.SaveFileDialog1))
        f.Close()
        Dim datei = Directory.GetFiles(dir).Single()
        Assert.EndsWith("_Racetool.dat", datei)
        ' Deserialize reads the objects in sequence, so these reads must follow the order in which
        ' they were written.
        Using s = File.OpenRead(datei)
            Dim bf As New BinaryFormatter
            Assert.Equal("Meier", CType(bf.Deserialize(s), ArrayList)(0).Name)
            ' Zeiten(1, 1) is the A time of ZK1, here 20.
            Assert.Equal(20, CType(bf.Deserialize(s), Integer(,))(1, 1))
            ' "AB" gives 2 rounds, and four A times give 4 checkpoints.
            Assert.Equal({2, 4}, {bf.Deserialize(s), bf.Deserialize(s)})
        End Using

        Dim g = OpenMain()
        g.OpenFileDialog1.InitialDirectory = dir
        g.OpenFileDialog1.FileName = Path.GetFileName(datei)
        Assert.Empty(Answered(Sub() g.tsbOpen.PerformClick(), g.OpenFileDialog1))
        Assert.Equal({"7: Meier,Hans"}, Lines(g.lbFahrer))
        Assert.Equal("4", g.cbAnzZK.Text)
        Dim felder = g.tabZeiten.Controls.Cast(Of Control)().Select(Function(c) c.Name)
        ' Loading recreates one round box per round, not the default fields.
        Assert.Equal({"cbRunde1", "cbRunde2"}, felder.Where(Function(n) n.StartsWith("cbRunde")))
        Assert.Equal({"20", "10", "10", "10"}, g.tabZeiten.Controls.Cast(Of Control)().
                     Where(Function(c) c.Name.StartsWith("tbEtappeA")).Select(Function(c) c.Text))
        Assert.Equal(4, felder.Count(Function(n) n.StartsWith("lbEtappe")))
        ShowTab(g, g.tabListen)
        ' Each driver gets 1 + checkpoints × rounds events: 1 + 4 × 2 = 9. The first is 09:30 plus
        ' 2 penalty minutes = 09:32, and ZK1 follows 20 minutes later at 09:52.
        Assert.Equal(9, g.lbEreignisse.Items.Count)
        Assert.Equal({"09:32 Start/R1 #7 Meier, Hans", "09:52 ZK1/R1 #7 Meier, Hans"}, Lines(g.lbEreignisse).Take(2))

        ShowTab(g, g.tabFahrer)
        Click(g.Button1)
        ShowTab(g, g.tabListen)
        ' A second driver doubles the list to 18; reopening the file replaces the drivers, so the
        ' count drops back to 9.
        Assert.Equal(18, g.lbEreignisse.Items.Count)
        Assert.Empty(Answered(Sub() g.tsbOpen.PerformClick(), g.OpenFileDialog1))
        Assert.Equal(9, g.lbEreignisse.Items.Count)
        g.Close()
    End Sub

    <Fact>
    Public Sub FileHoldingAForeignTypeIsRefusedAndTheDriversStay()
        Dim dir = NewFolder()
        Using s = File.Create(Path.Combine(dir, "fremd.dat"))
            Dim bf As New BinaryFormatter
            bf.Serialize(s, New ArrayList From {New Driver With {.Name = "Fremd"}})
            ' A Point stands where the Zeiten array belongs, so the cast during loading fails.
            bf.Serialize(s, New Point(1, 2))
            bf.Serialize(s, 1)
            bf.Serialize(s, 1)
        End Using
        Dim f = OpenMain()
        AddDriver(f, "Meier", "Hans", 7, #1/1/2000 9:30:00 AM#)
        f.OpenFileDialog1.InitialDirectory = dir
        f.OpenFileDialog1.FileName = "fremd.dat"
        Assert.Equal({"Beim Laden der Datei ist ein Fehler aufgetreten."}, Answered(Sub() f.tsbOpen.PerformClick(), f.OpenFileDialog1))
        ' The failed load leaves the existing drivers and the add button working.
        Assert.Equal("Meier", f.ArrayList_Fahrer(0).Name)
        Click(f.Button1)
        Assert.Equal({"7: Meier,Hans", "0: Name,Vorname"}, Lines(f.lbFahrer))
        f.Close()
    End Sub

    <Fact>
    Public Sub ClipboardGetsOneLinePerItemOfTheDriverAndTheScheduleList()
        Dim f = OpenMain()
        SetRoute(f, "A", {10})
        AddDriver(f, "Meier", "Hans", 7, #1/1/2000 9:30:00 AM#)
        Assert.Equal({"Daten wurden in die Zwischenablage kopiert"}, Answered(Sub() f.tsbtClip.PerformClick()))
        ' Each list item becomes one CRLF-terminated line.
        Assert.Equal("7: Meier,Hans" & vbCrLf, Clipboard.GetText())
        ShowTab(f, f.tabListen)
        Assert.Equal({"Daten wurden in die Zwischenablage kopiert"}, Answered(Sub() f.tsbtClip.PerformClick()))
        ' Schedule items keep their tabs. One round with one checkpoint gives Start and Ziel,
        ' 09:30 + 10 = 09:40.
        Assert.Equal("09:30" & vbTab & "Start/R1" & vbTab & "#7" & vbTab & "Meier, Hans" & vbCrLf &
                     "09:40" & vbTab & "Ziel/R1" & vbTab & "#7" & vbTab & "Meier, Hans" & vbCrLf, Clipboard.GetText())
        f.Close()
    End Sub

    <Fact>
    Public Sub ClockButtonStartsControlWithTheDateAndTimePanel()
        Dim dir = NewFolder()
        Dim record = Path.Combine(dir, "aufruf")
        ' The script writes its arguments to the record file, which shows how the program started
        ' control.
        File.WriteAllText(Path.Combine(dir, "control.exe"), "#!/bin/sh" & vbLf & "echo ""$@"" > '" & record & "'" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(dir, "control.exe")).WaitForExit()
        Dim path0 = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", dir & ":" & path0)
        Try
            Dim f = OpenMain()
            f.tsbUhr.PerformClick()
            Dim until = Now.AddSeconds(10)
            ' The process starts asynchronously, so the test polls for up to 10 seconds.
            Do While Not File.Exists(record) AndAlso Now < until
                Pump(100)
            Loop
            Assert.Equal("timedate.cpl", File.ReadAllText(record).Trim())
            f.Close()
        Finally
            ' PATH is restored even when an assertion fails.
            Environment.SetEnvironmentVariable("PATH", path0)
        End Try
    End Sub
End Class
