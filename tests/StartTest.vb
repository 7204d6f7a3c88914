<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the application's main form as the program does, by calling the non-public
''' OnCreateMainForm through reflection and reading MainForm. It then checks the title, the version
''' label, the tab order and a running clock.
''' </summary>
Public Class StartTest
    <Fact>
    Public Sub ProgramOpensMainWindowWithTicklingClock()
        Dim app As New My.MyApplication()
        Dim hidden = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(My.MyApplication).GetMethod("OnCreateMainForm", hidden).Invoke(app, Nothing)
        Dim f As frmMain = GetType(ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", hidden).GetValue(app)
        f.Show()
        ' Pumping for 1.2 s lets the clock timer tick at least once.
        Pump(1200)
        Assert.Equal("Racetool - Version 0.9 BETA", f.Text)
        Assert.Equal("Version 0.9 BETA", f.lbVersion.Text)
        Assert.Equal({"Fahrer", "Streckendaten", "Listen", "Timer", "Einstellungen", "Info"}, f.tabControl.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
        Dim shown As Date = Date.Parse(f.lbClockMain.Text)
        ' The shown clock must be within −1 to 2 seconds of now.
        Assert.InRange((Now - shown).TotalSeconds, -1, 2)
        f.Close()
    End Sub
End Class
