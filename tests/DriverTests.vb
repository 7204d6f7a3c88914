''' <summary>
''' Covers the driver tab: adding, editing, penalty minutes and deleting. Each edit reaches the
''' driver in ArrayList_Fahrer only when focus leaves the field, so the tests type through Enter or
''' move focus before they assert.
''' </summary>
Public Class DriverTests
    <Fact>
    Public Sub AddedDriverIsSelectedAndTakesOverEachFieldOnLeave()
        Dim f = OpenMain()
        ' The input fields are disabled until a driver exists and is selected.
        Assert.False(f.tbName.Enabled)
        ' Button1 appends a placeholder driver and selects it.
        Click(f.Button1)
        Assert.Equal({"0: Name,Vorname"}, Lines(f.lbFahrer))
        Assert.Equal(0, f.lbFahrer.SelectedIndex)
        Assert.True(f.tbName.Enabled)
        Enter(f.tbName, "Meier")
        Enter(f.tbVorname, "Hans")
        Enter(f.tbStartnummer, "7")
        ' The picker gets focus first so that leaving it later commits the value.
        f.DateTimePicker1.Focus()
        f.DateTimePicker1.Value = #1/1/2000 9:30:00 AM#
        ' This second click moves focus out of the picker, committing the time, and appends
        ' another placeholder after the edited driver.
        Click(f.Button1)
        Assert.Equal({"7: Meier,Hans", "0: Name,Vorname"}, Lines(f.lbFahrer))
        ' Startzeit holds minutes since midnight: 9 × 60 + 30 = 570.
        Assert.Equal(570L, f.ArrayList_Fahrer(0).Startzeit)
        Assert.Equal(1, f.lbFahrer.SelectedIndex)

        ' Selecting a driver refills the fields from its stored values.
        f.lbFahrer.SelectedIndex = 0
        Assert.Equal("Hans", f.tbVorname.Text)
        Assert.Equal("09:30", f.DateTimePicker1.Value.ToString("HH:mm"))
        f.Close()
    End Sub

    <Fact>
    Public Sub PenaltyMinutesCountUpAndDownToZeroAndColourTheBox()
        Dim f = OpenMain()
        Click(f.Button1)
        Click(f.btStrafPlus)
        Click(f.btStrafPlus)
        Assert.Equal("2", f.tbStraf.Text)
        Assert.Equal(2, f.ArrayList_Fahrer(0).Strafminuten)
        Assert.Equal(Color.Salmon, f.tbStraf.BackColor)
        ' Three clicks from 2 stop at 0, so the count never goes negative.
        Click(f.btStrafMinus)
        Click(f.btStrafMinus)
        Click(f.btStrafMinus)
        Assert.Equal("0", f.tbStraf.Text)
        Assert.Equal(0, f.ArrayList_Fahrer(0).Strafminuten)
        Assert.Equal(Color.White, f.tbStraf.BackColor)
        ' Emptied number fields count as 0.
        Enter(f.tbStraf, "")
        ' The emptied start number shows as 0 in the list, and the emptied penalty box counts as
        ' 0, so one plus click gives 1.
        Enter(f.tbStartnummer, "")
        Click(f.btStrafPlus)
        Assert.Equal("1", f.tbStraf.Text)
        Assert.Equal({"0: Name,Vorname"}, Lines(f.lbFahrer))
        f.Close()
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedDriverAndAsksForOneWhenNoneIsSelected()
        Dim f = OpenMain()
        ' Deleting with nothing selected only shows this prompt.
        Assert.Equal({"Bitte wählen Sie einen Fahrer aus der Liste"}, Answered(Sub() Click(f.btnDel)))
        AddDriver(f, "Meier", "Hans", 7, #1/1/2000 9:30:00 AM#)
        AddDriver(f, "Schulz", "Eva", 3, #1/1/2000 9:40:00 AM#)
        f.lbFahrer.SelectedIndex = 0
        Click(f.btnDel)
        Assert.Equal({"3: Schulz,Eva"}, Lines(f.lbFahrer))
        ' After a delete, the remaining driver becomes the selected one and fills the fields.
        Assert.Equal("Schulz", f.tbName.Text)
        Click(f.btnDel)
        Assert.Empty(f.lbFahrer.Items)
        Assert.Equal(0, f.ArrayList_Fahrer.Count)
        ' An empty list disables the fields and the penalty buttons again.
        Assert.False(f.tbName.Enabled)
        Assert.False(f.btStrafPlus.Enabled)
        f.Close()
    End Sub
End Class
