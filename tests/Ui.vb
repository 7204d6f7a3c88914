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

    ''' <summary>Runs the action and hands the modal form it opens to reply.</summary>
    Sub Answer(ByVal action As Action, ByVal reply As Action(Of Form))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each frm As Form In Application.OpenForms
                                   If frm.Modal Then
                                       t.Stop()
                                       reply(frm)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        action()
        t.Stop()
        t.Dispose()
    End Sub

    ''' <summary>Runs the action, closes the message box it shows and returns its text.</summary>
    Function MessageOf(ByVal action As Action) As String
        Dim text As String = Nothing
        Answer(action, Sub(box)
                           text = CStr(box.GetType().GetField("msgbox_text", Hidden).GetValue(box))
                           box.Close()
                       End Sub)
        Return text
    End Function

    ''' <summary>Runs the action and accepts the file dialog it opens.</summary>
    Sub Accept(ByVal dialog As FileDialog, ByVal action As Action)
        Answer(action, Sub(frm) CType(GetType(FileDialog).GetField("openSaveButton", Hidden).GetValue(dialog), Button).PerformClick())
    End Sub

    Function Lines(ByVal lb As ListBox) As String()
        Return lb.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToArray()
    End Function
End Module
