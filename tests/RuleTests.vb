''' <summary>
''' Covers rules that need no user input: formatting minutes as a clock text, the name patterns of
''' Driver.GetName, and the ordering of Ereignis. The worked cases are 125.5 min → 2 h 5 min 30 s,
''' 615 min → 10:15 without seconds, and −3.25 min → the minus sign before 00:03:15. Events sort by
''' Zeit, and CompareTo throws when it is given a non-Ereignis.
''' </summary>
Public Class RuleTests
    <Theory>
    <InlineData(125.5, True, "02:05:30")>
    <InlineData(615, False, "10:15")>
    <InlineData(-3.25, True, "-00:03:15")>
    Public Sub MinutesToTimeWritesHoursMinutesAndSeconds(ByVal minuten As Double, ByVal mitSekunden As Boolean, ByVal erwartet As String)
        Assert.Equal(erwartet, New frmMain().MinutesToTime(minuten, mitSekunden))
    End Sub

    <Fact>
    Public Sub DriverNameFollowsThePattern()
        Dim d As New Driver With {.Name = "Meier", .Vorname = "Hans"}
        Assert.Equal({"xxx", "Meier, Hans", "Meier", "Hans"}, {d.GetName(0), d.GetName(1), d.GetName(2), d.GetName(3)})
    End Sub

    <Fact>
    Public Sub EventsSortByTimeAndCompareWithNothingElse()
        Dim list As New ArrayList From {New Ereignis With {.Zeit = 30}, New Ereignis With {.Zeit = 10}, New Ereignis With {.Zeit = 20}}
        list.Sort()
        Assert.Equal({10L, 20L, 30L}, list.Cast(Of Ereignis).Select(Function(e) e.Zeit))
        Assert.ThrowsAny(Of Exception)(Function() CType(list(0), Ereignis).CompareTo("10"))
    End Sub
End Class
