Imports System.Reflection

''' <summary>
''' Drives frmMain the way a user does: clicks, focus moving out of a field, answering the
''' modal boxes that a job opens.
''' </summary>
Friend Module Ui
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Function OpenMain() As frmMain
        Dim f As New frmMain()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < until
    End Sub

    Sub Click(ByVal b As Button)
        b.Focus()
        b.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Types into a field and leaves it, as Tab would.</summary>
    Sub Enter(ByVal field As Control, ByVal text As String)
        field.Focus()
        field.Text = text
        field.Parent.SelectNextControl(field, True, True, True, True)
        Application.DoEvents()
    End Sub

    Sub ShowTab(ByVal f As frmMain, ByVal tab As TabPage)
        f.tabControl.SelectedTab = tab
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs the action; every message box it shows is closed and its text returned, and a file
    ''' dialog it opens is accepted.
    ''' </summary>
    Function Answered(ByVal action As Action, Optional ByVal dialog As FileDialog = Nothing) As String()
        Dim messages As New List(Of String)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each frm As Form In Application.OpenForms
                                   If frm.Modal AndAlso frm.GetType().Name = "MessageBoxForm" Then
                                       messages.Add(CStr(frm.GetType().GetField("msgbox_text", Hidden).GetValue(frm)))
                                       frm.Close()
                                       Exit For
                                   ElseIf frm.Modal AndAlso dialog IsNot Nothing Then
                                       CType(GetType(FileDialog).GetField("openSaveButton", Hidden).GetValue(dialog), Button).PerformClick()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        action()
        t.Dispose()
        Return messages.ToArray()
    End Function

    Sub AddDriver(ByVal f As frmMain, ByVal name As String, ByVal vorname As String, ByVal nummer As Integer,
                  ByVal start As Date, Optional ByVal straf As Integer = 0, Optional ByVal ausgefallen As Boolean = False)
        Click(f.Button1)
        f.cbOutOfRace.Checked = ausgefallen
        Enter(f.tbName, name)
        Enter(f.tbVorname, vorname)
        Enter(f.tbStartnummer, CStr(nummer))
        Enter(f.tbStraf, CStr(straf))
        f.DateTimePicker1.Focus()
        f.DateTimePicker1.Value = start
        f.tabFahrer.SelectNextControl(f.DateTimePicker1, True, True, True, True)
        Application.DoEvents()
    End Sub

    ''' <summary>One round per letter; a(k) and b(k) are the A and B times of ZK k.</summary>
    Sub SetRoute(ByVal f As frmMain, ByVal letters As String, ByVal a As Integer(), Optional ByVal b As Integer() = Nothing)
        ShowTab(f, f.tabZeiten)
        f.cbAnzRunden.SelectedIndex = letters.Length - 1
        f.cbAnzZK.SelectedIndex = a.Length - 1
        For i = 1 To letters.Length
            CType(f.tabZeiten.Controls("cbRunde" & i), ComboBox).SelectedItem = letters(i - 1).ToString()
        Next
        For k = 1 To a.Length
            Enter(f.tabZeiten.Controls("tbEtappeA" & k), CStr(a(k - 1)))
            If b IsNot Nothing Then Enter(f.tabZeiten.Controls("tbEtappeB" & k), CStr(b(k - 1)))
        Next
        ShowTab(f, f.tabFahrer)
    End Sub

    Function NewFolder() As String
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "racetool-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>The list's lines with the tabs shown as blanks.</summary>
    Function Lines(ByVal lb As ListBox) As String()
        Return lb.Items.Cast(Of Object).Select(Function(o) o.ToString().Replace(vbTab, " ")).ToArray()
    End Function
End Module
