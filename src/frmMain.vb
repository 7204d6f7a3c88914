' Runs a race-timing form: drivers are edited in a list, and the chosen numbers of rounds and
' checkpoints build input grids on the times tab, from which a schedule of timed events per driver
' is derived. ArrayList_Fahrer holds the drivers, Zeiten the A/B/C stage minutes per checkpoint,
' and ArrayList_Ereignisse the schedule, whose entries refer back to drivers by list index.
' Ereignisse_Update rebuilds, sorts and lists that schedule, and on each timer tick
' Timer_aktualisieren shows up to five upcoming events with a countdown. Toolbar filters for
' driver and location narrow both the list and the countdown. Save and open write and read
' drivers, times and counts with BinaryFormatter in one fixed order.
Imports System.Windows.Forms.MenuItem
Imports System.Security.Permissions
Imports System.Text
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic
Imports System.IO
Imports System.IO.Directory
Imports System.IO.File
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Binary


Public Class frmMain
    ''' <summary>
    ''' Shown in the window title and the version label when the form loads.
    ''' </summary>
    Public Version As String = "0.9 BETA"
    Public Fahrer(0) As Driver
    Public Ereignis(0) As Ereignis
    ''' <summary>
    ''' Items are Object, so members such as Name, Startnummer, Startzeit or OutOfRace are resolved
    ''' late, and a misspelled member fails only at run time. A position in this list is what
    ''' lbFahrer indexes, what tscbFahrer indexes plus one, and what Ereignis.IndexFahrerArray
    ''' stores.
    ''' </summary>
    Public ArrayList_Fahrer As New ArrayList
    ''' <summary>
    ''' The schedule built by ArrayList_Ereignisse_zusammenstellen, holding Start, checkpoint and
    ''' Ziel events for every driver.
    ''' </summary>
    Public ArrayList_Ereignisse As New ArrayList
    ''' <summary>
    ''' Set from cbAnzRunden as SelectedIndex + 1, so index 0 means one round; loading a file
    ''' overwrites it.
    ''' </summary>
    Public Anz_Runden As Integer
    ''' <summary>
    ''' Set from cbAnzZK as SelectedIndex + 1; every loop over checkpoints and the generated control
    ''' names run from 1 to this value.
    ''' </summary>
    Public Anz_ZK As Integer
    ''' <summary>
    ''' Saved and loaded as a whole, so loading a file replaces this array with the one stored in
    ''' the file.
    ''' </summary>
    Public Zeiten(3, 10) As Integer
    ''' <summary>
    ''' Turned on the first time the timer tab is entered; nothing in this class sets it back, so
    ''' later ticks keep updating the countdown on any tab.
    ''' </summary>
    Public tabTimerStarted As Boolean = False
    ''' <summary>
    ''' Lower bound in minutes for Timer_aktualisieren: events stay visible until their time left
    ''' drops to this value, so -5 keeps an event up to five minutes past due.
    ''' </summary>
    Public TMinus As Integer = -5
    ''' <summary>
    ''' Events with fewer than this many minutes left, but not yet due, blink in the countdown.
    ''' </summary>
    Public WarnMin As Integer = 3
    Public BackColorHEX As String = "#D7E4F2"
    ''' <summary>
    ''' Rebuilds lbFahrer from ArrayList_Fahrer and puts back the previous selection. If the last
    ''' driver was deleted, the old index equals the new count, setting it fails, and the list is
    ''' left with no selection.
    ''' </summary>
    Public Sub Listbox_Fahrer_Update()
        Dim index As Integer
        Dim i As Integer
        index = lbFahrer.SelectedIndex
        lbFahrer.Items.Clear()
        For i = 0 To ArrayList_Fahrer.Count - 1 Step 1
            ' This "Startnummer: Name,Vorname" text is repeated in cb_Fahrer_befuellen and
            ' compared in Fahrercheck, so all three must keep the same format.
            lbFahrer.Items.Add((ArrayList_Fahrer.Item(i).startnummer) & ": " & _
                               ArrayList_Fahrer.Item(i).Name & "," & ArrayList_Fahrer.Item(i).Vorname)
        Next
        Try    'ansonsten gibt es Frustmeldungen, wenn es keine Einträge in der Listbox gibt, obwohl die Prüfung von vorher in der SUB stattgefunden hat
            lbFahrer.SelectedIndex = index
        Catch ex As Exception
        End Try
        ' Keeps the toolbar driver filter in step with every change to the driver list.
        cb_Fahrer_befuellen()
    End Sub
    Private Sub lbFahrer_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        tbName.Text = ArrayList_Fahrer(lbFahrer.SelectedIndex).name
    End Sub
    ''' <summary>
    ''' Rebuilds the checkpoint grid: one row per stage, with A, B and C text boxes at x 350, 400
    ''' and 450, rows starting at y 100 and 30 apart, and header labels at y 80.
    ''' </summary>
    Private Sub cbZK_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbAnzZK.SelectedIndexChanged
        Dim i As Integer
        Dim H, V, Breit As Integer
        Dim Start As Integer
        ' Anz_ZK must be set before zeiten_laden and cb_location_befuellen run, since both loop up
        ' to it.
        Anz_ZK = cbAnzZK.SelectedIndex + 1
        Elemente_loeschen()
        H = 100
        V = 50
        Breit = 40
        Start = 350
        tabZeiten.Controls.Add(New Label() With _
            {.Name = "lbEX1", .Location = New Point(Start + 3, H - 20), .Text = "A-Zeit", .Width = 40})
        tabZeiten.Controls.Add(New Label() With _
            {.Name = "lbEX2", .Location = New Point(Start + 3 + V, H - 20), .Text = "B-Zeit", .Width = 40})
        tabZeiten.Controls.Add(New Label() With _
            {.Name = "lbEX3", .Location = New Point(Start + 3 + 2 * V, H - 20), .Text = "C-Zeit", .Width = 40})
        ' The boxes are found later only by their names tbEtappeA/B/C plus the stage number, so
        ' these names must stay as they are.
        For i = 1 To cbAnzZK.SelectedIndex + 1 Step 1
            tabZeiten.Controls.Add(New TextBox() With _
                   {.Name = "tbEtappeA" & i, .Location = New Point(Start, H), .Width = Breit})
            tabZeiten.Controls.Add(New TextBox() With _
                   {.Name = "tbEtappeB" & i, .Location = New Point(Start + V, H), .Width = Breit})
            tabZeiten.Controls.Add(New TextBox() With _
                   {.Name = "tbEtappeC" & i, .Location = New Point(Start + 2 * V, H), .Width = Breit})
            tabZeiten.Controls.Add(New Label() With _
                   {.Name = "lbEtappe" & i, .Location = New Point(Start - 70, H + 2), .Text = "Etappe " & i, .Width = 70})
            H = H + 30
        Next
        ' The new boxes start empty, so they are refilled from Zeiten; for stages beyond the
        ' earlier count that is whatever Zeiten still holds.
        zeiten_laden()
        cb_location_befuellen()
    End Sub
    ''' <summary>
    ''' Entries run "alle", "Start", "ZK1" … "ZKn", "Ziel", which are the same strings Locationcheck
    ''' compares with Ereignis.Bezeichnung.
    ''' </summary>
    Public Sub cb_location_befuellen()
        Dim i As Integer
        tscbLocation.Items.Clear()
        tscbLocation.Items.Add("alle")
        tscbLocation.Items.Add("Start")
        For i = 1 To Anz_ZK Step 1
            tscbLocation.Items.Add("ZK" & i)
        Next
        tscbLocation.Items.Add("Ziel")
        tscbLocation.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Entry 0 is "alle" and entry i + 1 is driver i, so the remembered index still fits as long as
    ''' drivers were only edited or appended.
    ''' </summary>
    Public Sub cb_Fahrer_befuellen()
        Dim i As Integer
        Dim ind As Integer
        ind = tscbFahrer.SelectedIndex

        tscbFahrer.Items.Clear()
        tscbFahrer.Items.Add("alle")
        For i = 0 To ArrayList_Fahrer.Count - 1 Step 1
            tscbFahrer.Items.Add((ArrayList_Fahrer.Item(i).startnummer) & _
                                  ": " & ArrayList_Fahrer.Item(i).Name & "," & ArrayList_Fahrer.Item(i).Vorname)
        Next
        ' A remembered index beyond the new item count throws here and is swallowed, which leaves
        ' the filter with no selection.
        Try
            If ind > -1 Then
                tscbFahrer.SelectedIndex = ind
            Else
                tscbFahrer.SelectedIndex = 0
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Matching controls are gathered first and removed afterwards, because a controls collection
    ''' cannot change while For Each runs over it. This only acts once the form is created, because
    ''' while InitializeComponent runs the controls on tabZeiten do not have their names yet.
    ''' </summary>
    Public Sub Elemente_loeschen()
        Dim Liste As List(Of Control)
        If Me.Created Then
            Liste = New List(Of Control)
            For Each LI As Control In Me.tabZeiten.Controls
                If TypeOf LI Is TextBox Then
                    If LI.Name.Substring(0, 8) = "tbEtappe" Then
                        Liste.Add(LI)
                    End If
                End If
                If TypeOf LI Is Label Then
                    If LI.Name.Substring(0, 3) = "lbE" Then
                        Liste.Add(LI)
                    End If
                End If
            Next
            For Each LI As Control In Liste
                Me.Controls.Remove(LI)
                LI.Dispose()
            Next
            Liste.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Same collect-then-remove pattern as Elemente_loeschen, for the round combo boxes and labels;
    ''' any ComboBox on tabZeiten whose name starts with "cbRu", and any Label starting with "lbR",
    ''' is removed with them.
    ''' </summary>
    Public Sub Elemente_ABC_loeschen()
        Dim Liste As List(Of Control)
        If Me.Created Then
            Liste = New List(Of Control)
            For Each LI As Control In Me.tabZeiten.Controls
                If TypeOf LI Is ComboBox Then
                    If LI.Name.Substring(0, 4) = "cbRu" Then
                        Liste.Add(LI)
                    End If
                End If
                If TypeOf LI Is Label Then
                    If LI.Name.Substring(0, 3) = "lbR" Then
                        Liste.Add(LI)
                    End If
                End If
            Next LI
            For Each LI As Control In Liste
                Me.tabZeiten.Controls.Remove(LI)
                LI.Dispose()
            Next LI
            Liste.Clear()
        End If
    End Sub

    Public Sub zeiten_speichern()
        ' Zeiten row 1/2/3 holds the A/B/C times and column k holds checkpoint k. Index 0 is never
        ' written. The array bound of 10 matches the 1–10 choices in cbAnzZK. Empty or non-numeric
        ' text counts as 0.
        For i = 1 To Anz_ZK Step 1
            Zeiten(1, i) = Val(tabZeiten.Controls.Item("tbEtappeA" & i).Text)
            Zeiten(2, i) = Val(tabZeiten.Controls.Item("tbEtappeB" & i).Text)
            Zeiten(3, i) = Val(tabZeiten.Controls.Item("tbEtappeC" & i).Text)
        Next
    End Sub

    ''' <summary>
    ''' Needs the tbEtappe boxes for stages 1 to Anz_ZK to exist on tabZeiten, since each one is
    ''' looked up by name.
    ''' </summary>
    Public Sub zeiten_to_textbox()
        For i = 1 To Anz_ZK Step 1
            tabZeiten.Controls.Item("tbEtappeA" & i).Text = Zeiten(1, i)
            tabZeiten.Controls.Item("tbEtappeB" & i).Text = Zeiten(2, i)
            tabZeiten.Controls.Item("tbEtappeC" & i).Text = Zeiten(3, i)
        Next
    End Sub

    ''' <summary>
    ''' Copies Zeiten into the freshly built grid; like zeiten_to_textbox, it needs every tbEtappe
    ''' box up to Anz_ZK to exist.
    ''' </summary>
    Public Sub zeiten_laden()
        For i = 1 To Anz_ZK Step 1
            tabZeiten.Controls.Item("tbEtappeA" & i).Text = Zeiten(1, i)
            tabZeiten.Controls.Item("tbEtappeB" & i).Text = Zeiten(2, i)
            tabZeiten.Controls.Item("tbEtappeC" & i).Text = Zeiten(3, i)
        Next
    End Sub

    ''' <summary>
    ''' Appends a driver with placeholder texts, start number "000", no penalty and start time 0,
    ''' then selects it and puts the focus on the name box.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim f As Driver
        f = New Driver
        f.Name = "Name"
        f.Vorname = "Vorname"
        f.Startnummer = "000"
        f.Strafminuten = 0
        f.OutOfRace = False
        ArrayList_Fahrer.Add(f)
        Listbox_Fahrer_Update()
        ' Selecting the new entry raises lbFahrer_SelectedIndexChanged_1, which loads its values
        ' into the edit fields.
        lbFahrer.SelectedIndex = ArrayList_Fahrer.Count - 1
        elemente_aktiv_inaktiv()
        tbName.Select()
    End Sub
    Private Sub lbFahrer_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbFahrer.SelectedIndexChanged
        If lbFahrer.SelectedIndex > -1 Then Fahrer_laden()
        elemente_aktiv_inaktiv()
    End Sub
    ''' <summary>
    ''' Copies the selected driver into the edit controls; it expects lbFahrer.SelectedIndex to be
    ''' at least 0.
    ''' </summary>
    Public Sub Fahrer_laden()
        Dim Startzeit As DateTime
        tbName.Text = ArrayList_Fahrer(lbFahrer.SelectedIndex).name
        tbVorname.Text = ArrayList_Fahrer(lbFahrer.SelectedIndex).Vorname
        tbStartnummer.Text = ArrayList_Fahrer(lbFahrer.SelectedIndex).Startnummer
        tbStraf.Text = ArrayList_Fahrer(lbFahrer.SelectedIndex).Strafminuten
        cbOutOfRace.Checked = ArrayList_Fahrer(lbFahrer.SelectedIndex).outofrace

        ' Startzeit is stored as minutes after midnight, so a fixed day plus those minutes gives a
        ' value whose HH:mm is the start time: 570 minutes shows as 09:30.
        Startzeit = New DateTime(2000, 1, 1, 0, 0, 0)
        Startzeit = Startzeit.AddMinutes(ArrayList_Fahrer(lbFahrer.SelectedIndex).Startzeit)
        DateTimePicker1.Value = Startzeit
    End Sub
    ''' <summary>
    ''' Writes every edit field back into the selected driver whenever one of them loses focus; the
    ''' fields are only enabled while a driver is selected.
    ''' </summary>
    Public Sub Fahrer_update() Handles tbName.Leave, tbStartnummer.Leave, tbVorname.Leave, _
        DateTimePicker1.Leave, tbStraf.Leave, tbStraf.Leave, cbOutOfRace.Click
        Dim S_std, S_min As Integer
        ArrayList_Fahrer(lbFahrer.SelectedIndex).name = tbName.Text
        ArrayList_Fahrer(lbFahrer.SelectedIndex).Vorname = tbVorname.Text
        ' Val turns the text into a number, so "007" is stored as 7 and the list then shows "7:
        ' …".
        ArrayList_Fahrer(lbFahrer.SelectedIndex).Startnummer = Val(tbStartnummer.Text)
        S_std = DateTimePicker1.Value.Hour
        S_min = DateTimePicker1.Value.Minute
        ' Reverse of Fahrer_laden: a picker value of 09:30 is stored as 9 * 60 + 30 = 570.
        ArrayList_Fahrer(lbFahrer.SelectedIndex).Startzeit = (S_std * 60) + S_min
        ArrayList_Fahrer(lbFahrer.SelectedIndex).Strafminuten = Val(tbStraf.Text)
        ArrayList_Fahrer(lbFahrer.SelectedIndex).outofrace = cbOutOfRace.Checked
        ' Refreshes the list text so a changed name or start number appears at once.
        Listbox_Fahrer_Update()
    End Sub
    ''' <summary>
    ''' Colours every tab page, sets up the start-time picker, starts the clock timer and sets the
    ''' toolbar state for the current tab.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each Seite As Object In Me.tabControl.TabPages
            Seite.backcolor = ColorTranslator.FromHtml(BackColorHEX)
        Next
        lbClockMain.ForeColor = ColorTranslator.FromHtml("#0066CC")

        ' Only hour and minute are read back in Fahrer_update, so the picker shows HH:mm with
        ' up/down buttons.
        Me.DateTimePicker1.Format = DateTimePickerFormat.Custom
        Me.DateTimePicker1.CustomFormat = "HH:mm"
        Me.DateTimePicker1.ShowUpDown = True
        Timer1.Start()
        ShowElements()
        tabControl.TabIndex = 0
        Me.Text = "Racetool - Version " & Version
        lbVersion.Text = "Version " & Version
        lbZeiten.Text = ""
    End Sub

    ''' <summary>
    ''' Edit fields and penalty buttons are usable only while a driver is selected, so the handlers
    ''' that index ArrayList_Fahrer by lbFahrer.SelectedIndex get a valid index.
    ''' </summary>
    Public Sub elemente_aktiv_inaktiv()
        If lbFahrer.SelectedIndex = -1 Then
            tbName.Enabled = False
            tbVorname.Enabled = False
            tbStartnummer.Enabled = False
            tbStraf.Enabled = False
            cbOutOfRace.Enabled = False
            DateTimePicker1.Enabled = False
            btStrafMinus.Enabled = False
            btStrafPlus.Enabled = False
        Else
            tbName.Enabled = True
            tbVorname.Enabled = True
            tbStartnummer.Enabled = True
            tbStraf.Enabled = True
            cbOutOfRace.Enabled = True
            DateTimePicker1.Enabled = True
            btStrafMinus.Enabled = True
            btStrafPlus.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the clock label on every tick and, once the timer tab has been visited, the
    ''' countdown slots as well.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.lbClockMain.Text = Now.ToLongTimeString
        If tabTimerStarted = True Then
            Timer_aktualisieren()
        End If
    End Sub
    ''' <summary>
    ''' For each driver, adds a Start event at start time plus penalty minutes, then one event per
    ''' round and checkpoint, each at the previous event's time plus the stage time of the letter
    ''' chosen for that round.
    ''' </summary>
    Public Sub ArrayList_Ereignisse_zusammenstellen()
        Dim i, j, k As Integer
        Dim startzeit_plus_straf As Long
        Dim zähler As Integer
        Dim ereignisindex As Integer
        Dim jederfahrerdurchlaufen As Boolean = True
        Dim tmpEreignis As Ereignis

        ArrayList_Ereignisse.Clear()
        ' zähler counts events across all drivers and gives the checkpoint events their IDs, while
        ' every Start event gets ID 1.
        zähler = 1
        For i = 0 To ArrayList_Fahrer.Count - 1 Step 1
            startzeit_plus_straf = 0
            tmpEreignis = New Ereignis
            tmpEreignis.ID = 1
            tmpEreignis.Bezeichnung = "Start"
            tmpEreignis.IndexFahrerArray = i
            tmpEreignis.Runde = 1
            tmpEreignis.Zeit = ArrayList_Fahrer.Item(i).Startzeit + ArrayList_Fahrer.Item(i).Strafminuten
            ArrayList_Ereignisse.Add(tmpEreignis)
            startzeit_plus_straf = ArrayList_Fahrer.Item(i).Startzeit + ArrayList_Fahrer.Item(i).Strafminuten
            zähler = zähler + 1
            For j = 1 To Anz_Runden Step 1
                ' The round's letter chooses the Zeiten row; any other text keeps the previous
                ' round's row, which for the first round is row 0.
                If tabZeiten.Controls.Item("cbRunde" & j).Text = "A" Then ereignisindex = 1
                If tabZeiten.Controls.Item("cbRunde" & j).Text = "B" Then ereignisindex = 2
                If tabZeiten.Controls.Item("cbRunde" & j).Text = "C" Then ereignisindex = 3
                For k = 1 To Anz_ZK Step 1
                    tmpEreignis = New Ereignis
                    tmpEreignis.ID = zähler
                    tmpEreignis.IndexFahrerArray = i
                    tmpEreignis.Bezeichnung = "ZK" & k
                    ' The last checkpoint of the last round is named "Ziel", so with 3 checkpoints
                    ' the final event is "Ziel" and not "ZK3", while earlier rounds still have
                    ' "ZK3".
                    If j = Anz_Runden And k = Anz_ZK Then tmpEreignis.Bezeichnung = "Ziel"        'Im Zielbereich statt "ZK x" nur "Ziel"
                    ' jederfahrerdurchlaufen is cleared after the first zero stage time, so the
                    ' warning shows at most once per rebuild, and only if the warning box is
                    ' checked.
                    If ((Zeiten(ereignisindex, k) = 0) And (jederfahrerdurchlaufen = True)) _
                        And (cbWarnungNullTime.Checked = True) Then 'nur einmal anzeigen
                        MsgBox("Achtung: mind. eine Etappenzeit hat den Wert 0!", MsgBoxStyle.Information)
                        jederfahrerdurchlaufen = False
                    End If
                    ' The times add up: start 600 plus penalty 2 gives 602, and stages of 10 and
                    ' 15 minutes then give 612 and 627.
                    tmpEreignis.Zeit = startzeit_plus_straf + Zeiten(ereignisindex, k)
                    startzeit_plus_straf = tmpEreignis.Zeit
                    ArrayList_Ereignisse.Add(tmpEreignis)
                    zähler = zähler + 1
                    tmpEreignis.Runde = j
                Next k
            Next j
        Next i
        ' Shows which letter each round uses, such as "Zeiten: A/B/A" for three rounds.
        zeitenlabel_aktualisieren()
    End Sub
    Private Sub zeitenlabel_aktualisieren()
        Dim i As Integer
        Dim tmp As String
        tmp = "Zeiten: "
        For i = 1 To Anz_Runden Step 1
            If i = 1 Then
                tmp = tmp & tabZeiten.Controls.Item("cbRunde" & (i)).Text
            Else
                tmp = tmp & "/" & tabZeiten.Controls.Item("cbRunde" & (i)).Text
            End If
        Next
        lbZeiten.Text = tmp
    End Sub

    ''' <summary>
    ''' Creates one combo box "cbRunde" + i per round at x 129, 30 pixels apart, each offering A, B
    ''' and C; ArrayList_Ereignisse_zusammenstellen and zeitenlabel_aktualisieren read these boxes
    ''' by name.
    ''' </summary>
    Private Sub cbRunden_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAnzRunden.SelectedIndexChanged
        Dim i, H, V, Breit, Start As Integer
        Dim cb As ComboBox
        Anz_Runden = cbAnzRunden.SelectedIndex + 1
        Elemente_ABC_loeschen()
        H = 100
        V = 50
        Breit = 50
        Start = 129
        For i = 1 To Anz_Runden Step 1
            tabZeiten.Controls.Add(New ComboBox() With
                {.Name = "cbRunde" & (i), .Location = New Point(Start, H), .Width = Breit})
            tabZeiten.Controls.Add(New Label() With
                {.Name = "lbRunde" & (i), .Location = New Point(Start - 50, H + 4), .Text = "Runde " & (i), .Width = 70})
            cb = tabZeiten.Controls.Item("cbRunde" & (i))
            cb.Items.Add("A")
            cb.Items.Add("B")
            cb.Items.Add("C")
            ' Rebuilding the rounds resets every round to A.
            cb.SelectedIndex = 0
            H = H + 30
        Next
    End Sub

    ''' <summary>
    ''' Sorts the schedule, then lists every event that passes both toolbar filters and belongs to a
    ''' driver still in the race.
    ''' </summary>
    Private Sub lbEreignisse_Update()
        lbEreignisse.Items.Clear()
        Ereignisse_ordnen()
        Dim tmp As Ereignis
        Dim minutes As String
        Dim Namensmuster As Integer

        For Each tmp In ArrayList_Ereignisse
            If Locationcheck(tmp) = True And Fahrercheck(tmp) = True _
                And ArrayList_Fahrer(tmp.IndexFahrerArray).OutOfRace = False Then
                minutes = MinutesToTime(tmp.Zeit, False)
                Namensmuster = GetNamensmuster()
                ' Each line reads time, place and round, start number and name, separated by tabs,
                ' for example "10:12", "ZK1/R1", "#7" and the name.
                lbEreignisse.Items.Add(minutes & "" & vbTab & (tmp.Bezeichnung) & _
                                       "/R" & tmp.Runde & "" & vbTab & "#" & (ArrayList_Fahrer(tmp.IndexFahrerArray).Startnummer) & vbTab & _
                        ArrayList_Fahrer(tmp.IndexFahrerArray).getname(Namensmuster))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns 1, 2 or 3 according to the checked name-pattern radio button, or 0 if none is
    ''' checked, and passes it on to getname.
    ''' </summary>
    Private Function GetNamensmuster() As Integer
        If rbNamensmusterNV.Checked = True Then Return 1
        If rbNamensmusterN.Checked = True Then Return 2
        If rbNamensmusterV.Checked = True Then Return 3
        Return 0
    End Function


    Private Sub btnDel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If lbFahrer.SelectedIndex = -1 Then
            MsgBox("Bitte wählen Sie einen Fahrer aus der Liste", MsgBoxStyle.Information)
        Else
            ArrayList_Fahrer.RemoveAt(lbFahrer.SelectedIndex)
            ' The events hold driver indices, so they are dropped here; entering the list or
            ' timer tab builds them again.
            ArrayList_Ereignisse.Clear()
            Listbox_Fahrer_Update()
            elemente_aktiv_inaktiv()
        End If
    End Sub
    ''' <summary>
    ''' ArrayList.Sort compares the elements themselves, so the order comes from the comparison
    ''' defined by Ereignis.
    ''' </summary>
    Public Sub Ereignisse_ordnen()
        ArrayList_Ereignisse.Sort()
    End Sub
    ''' <summary>
    ''' Turns a minute count into HH:mm or HH:mm:ss. For -75.5 the sign is set aside, hours = 1,
    ''' minutes = 15, and the remaining 0.5 minutes give 30 seconds, which yields "-01:15:30".
    ''' </summary>
    Public Function MinutesToTime(ByVal min As Single, ByVal withseconds As Boolean) As String
        Dim Stunden, Minuten, Sekunden As String
        Dim Dauer As String
        Dim Stunden_B, Minuten_B, Fehler As Double
        Dim negative As Boolean = False

        If min < 0 Then
            negative = True
            min = Math.Abs(min)
        End If
        Stunden_B = Int(min / 60)
        Stunden = CStr(Stunden_B)
        Fehler = min - Stunden_B * 60
        Minuten_B = Int(Fehler)
        Minuten = CStr(Minuten_B)
        Fehler = min - (Stunden_B * 60) - Minuten_B
        ' The leftover fraction of a minute times 60, rounded to whole seconds.
        Sekunden = CStr(Math.Round(Fehler * 60, 0))
        If Len(Sekunden) < 2 Then Sekunden = "0" + Sekunden
        If Len(Minuten) < 2 Then Minuten = "0" + Minuten
        If Len(Stunden) < 2 Then Stunden = "0" + Stunden
        If withseconds Then
            Dauer = Stunden + ":" + Minuten + ":" + Sekunden
        Else
            Dauer = Stunden + ":" + Minuten
        End If
        If negative Then
            Dauer = "-" + Dauer
        End If
        Return Dauer
    End Function

    ''' <summary>
    ''' Leaving the times tab is when typed stage times reach Zeiten, which the schedule and the
    ''' save use.
    ''' </summary>
    Private Sub tabZeiten_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabZeiten.Leave
        zeiten_speichern()
    End Sub

    ''' <summary>
    ''' Lowers the penalty by one minute but never below 0, then stores it through Fahrer_update.
    ''' </summary>
    Private Sub btStrafMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btStrafMinus.Click
        If CDbl(tbStraf.Text) > 0 Then
            tbStraf.Text = CDbl(tbStraf.Text) - 1
        End If
        Fahrer_update()
    End Sub

    Private Sub tabFahrer_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabFahrer.Enter
        elemente_aktiv_inaktiv()
        ShowElements()
    End Sub

    ''' <summary>
    ''' Raises the penalty by one minute and stores it at once.
    ''' </summary>
    Private Sub btStrafPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btStrafPlus.Click
        tbStraf.Text = CDbl(tbStraf.Text) + 1
        Fahrer_update()
    End Sub
    'setzt den Hintergrund der Textbox Strafe je nach wert in Rot oder in White
    Private Sub tbStraf_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbStraf.TextChanged
        ' Val reads empty or non-numeric text as 0.
        If Val(tbStraf.Text) > 0 Then
            tbStraf.BackColor = Color.Salmon
        Else
            tbStraf.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Fills the five countdown slots tbEvent1–5 and lbEventText1–5 with the first events in list
    ''' order whose time left is above TMinus and that pass the filters, then clears the slots that
    ''' were not used.
    ''' </summary>
    Private Sub Timer_aktualisieren()
        Dim Namensmuster As Integer
        Dim Timevar As Double
        Dim Zusatz As Boolean
        Dim tmpEreignis As Ereignis
        Dim zähler As Integer = 0
        ' The current time as minutes after midnight with fractional seconds: 14:05:30 gives
        ' 845.5, the same scale as Ereignis.Zeit.
        Dim zeit As Double = Now.Hour * 60 + Now.Minute + Now.Second / 60
        For Each tmpEreignis In ArrayList_Ereignisse
            Zusatz = False
            Timevar = tmpEreignis.GetTimeLeft(zeit)
            If Timevar > TMinus Then                 'Bereich vor dem Ereignis bis NULL 
                If Locationcheck(tmpEreignis, Zusatz) = True And Fahrercheck(tmpEreignis) = True _
                    And ArrayList_Fahrer(tmpEreignis.IndexFahrerArray).OutOfRace = False Then
                    zähler = zähler + 1
                    Namensmuster = GetNamensmuster()
                    ' Slots are looked up by name, so slot n must be called "tbEvent" + n and
                    ' "lbEventText" + n.
                    tabTimer.Controls.Item("tbEvent" & zähler).Text = MinutesToTime(CSng(Timevar), True)
                    ' Zusatz comes from Locationcheck and adds place and round on a second line
                    ' when the location filter does not already name one checkpoint.
                    If Zusatz = True Then
                        tabTimer.Controls.Item("lbEventText" & zähler).Text = ArrayList_Fahrer(tmpEreignis.IndexFahrerArray).Startnummer & ": " & _
                                ArrayList_Fahrer(tmpEreignis.IndexFahrerArray).getName(Namensmuster) & vbCrLf & tmpEreignis.Bezeichnung & " / Runde " & tmpEreignis.Runde
                    Else
                        tabTimer.Controls.Item("lbEventText" & zähler).Text = ArrayList_Fahrer(tmpEreignis.IndexFahrerArray).Startnummer & ": " & _
                                ArrayList_Fahrer(tmpEreignis.IndexFahrerArray).getName(Namensmuster)
                    End If
                    ' Within WarnMin of the event the box alternates yellow and white on even and
                    ' odd seconds; once the event is due it turns red until it drops out at
                    ' TMinus.
                    If 0 <= Timevar And Timevar < WarnMin Then
                        If Now.Second Mod 2 = 0 Then
                            tabTimer.Controls.Item("tbEvent" & zähler).BackColor = Color.Yellow
                        Else
                            tabTimer.Controls.Item("tbEvent" & zähler).BackColor = Color.White
                        End If
                    ElseIf Timevar < 0 Then
                        tabTimer.Controls.Item("tbEvent" & zähler).BackColor = Color.Red
                    Else
                        tabTimer.Controls.Item("tbEvent" & zähler).BackColor = Color.White
                    End If
                End If
                If zähler = 5 Then Exit For     'Maximal 5 Timerevents anzeigen
            End If
        Next tmpEreignis
        ' Nested checks clear every slot above zähler: with zähler = 2, slots 5, 4 and 3 are
        ' emptied and reset to white.
        If zähler < 5 Then
            tbEvent5.Text = ""
            tbEvent5.BackColor = Color.White
            lbEventText5.Text = ""
            If zähler < 4 Then
                tbEvent4.Text = ""
                tbEvent4.BackColor = Color.White
                lbEventText4.Text = ""
                If zähler < 3 Then
                    tbEvent3.Text = ""
                    tbEvent3.BackColor = Color.White
                    lbEventText3.Text = ""
                End If
                If zähler < 2 Then
                    tbEvent2.Text = ""
                    tbEvent2.BackColor = Color.White
                    lbEventText2.Text = ""
                End If
                If zähler < 1 Then
                    tbEvent1.Text = ""
                    tbEvent1.BackColor = Color.White
                    lbEventText1.Text = ""
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Joins each item's text with CRLF and places it on the clipboard; the tabs inside event lines
    ''' are kept.
    ''' </summary>
    Sub CopyListBoxToClipboard(ByVal lb As ListBox)
        Dim lbcontent As New System.Text.StringBuilder
        Dim i As Integer
        For i = 0 To lb.Items.Count - 1
            lbcontent.Append(lb.Items(i).ToString())
            lbcontent.Append(vbCrLf)
        Next
        My.Computer.Clipboard.SetText(lbcontent.ToString)
    End Sub

    ''' <summary>
    ''' True for every event when the filter is "alle", otherwise only when the filter text equals
    ''' the event driver's "Startnummer: Name,Vorname" line.
    ''' </summary>
    Private Function Fahrercheck(ByVal tmp As Ereignis)
        Dim Wert As String
        Dim Result As Object = False
        Wert = tscbFahrer.Text
        If Wert = "alle" Then
            Result = True
        ElseIf Wert = ArrayList_Fahrer.Item(tmp.IndexFahrerArray).startnummer & ": " & _
                                              ArrayList_Fahrer.Item(tmp.IndexFahrerArray).Name & "," & ArrayList_Fahrer.Item(tmp.IndexFahrerArray).Vorname Then
            Result = True
        End If
        Return Result
    End Function
    ''' <summary>
    ''' Checks the event against the location filter, and through Zusatz tells Timer_aktualisieren
    ''' whether to add place and round to the slot text.
    ''' </summary>
    Private Function Locationcheck(ByVal tmp As Ereignis, Optional ByRef Zusatz As Boolean = False)
        Dim Wert As String
        Dim Result As Object = False
        Wert = tscbLocation.Text
        If Wert = "alle" Then
            Result = True
            Zusatz = True
        ElseIf Wert = "Start" Then
            If tmp.Bezeichnung = "Start" Then Result = True
            Zusatz = True
        ElseIf Wert = tmp.Bezeichnung Then
            Result = True
            Zusatz = False
        ElseIf Wert = "ZK" & Anz_ZK Then
            If Wert = tmp.Bezeichnung Then Result = True
            If tmp.Bezeichnung = "Start" Then Result = True
            If tmp.Bezeichnung = "Ziel" Then Result = True
            Zusatz = False
        ElseIf Wert = "Ziel" Then
            If tmp.Bezeichnung = "Ziel" Then Result = True
            Zusatz = True
        End If
        Return Result
    End Function

    Private Sub lbEventText1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbEventText1.Click, lbEventText2.Click, lbEventText3.Click, lbEventText4.Click, lbEventText5.Click

    End Sub

    ''' <summary>
    ''' Enabling the flag lets Timer1_Tick start updating the countdown slots.
    ''' </summary>
    Private Sub tabTimer_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabTimer.Enter
        tabTimerStarted = True
    End Sub

    Private Sub btnPaypal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaypal.Click
        Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID")
    End Sub

    ''' <summary>
    ''' Stores the current stage times first, so boxes not yet taken over by leaving the tab are
    ''' saved too.
    ''' </summary>
    Private Sub Daten_speichern(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        zeiten_speichern()
        Try
            ' Suggests a file name made from the current time as yyyyMMdd_HHmmss followed by
            ' "_Racetool.dat".
            SaveFileDialog1.FileName = Format(Now, "yyyyMMdd_HHmmss") & "_Racetool.dat"
            If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Using FS As New FileStream(SaveFileDialog1.FileName, FileMode.Create)

            ' Drivers, times, rounds and checkpoints are written in this order, and Daten_laden
            ' reads them back in the same order.
            Dim bf As New BinaryFormatter
            bf.Serialize(FS, ArrayList_Fahrer)
            bf.Serialize(FS, Zeiten)
            bf.Serialize(FS, Anz_Runden)
            bf.Serialize(FS, Anz_ZK)
            End Using
        Catch ex As Exception
            If Not SaveFileDialog1.FileName = "" Then
                MsgBox("Beim Speichern der Datei ist ein Fehler aufgetreten.", MsgBoxStyle.Information)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Reads the four saved values in the order Daten_speichern wrote them, then refreshes the
    ''' combos, time boxes, driver list and schedule.
    ''' </summary>
    Private Sub Daten_laden(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOpen.Click
        If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Try
            Using FS As New FileStream(OpenFileDialog1.FileName, FileMode.Open)
            Dim bf As New BinaryFormatter
            ' Every type named in the file goes through SichererBinder before anything is created.
            bf.Binder = New SichererBinder()
            ' The drivers are read into a local list first, so a file that fails later on leaves
            ' the current driver list unchanged.
            Dim Fahrerliste As ArrayList = bf.Deserialize(FS)
            Zeiten = bf.Deserialize(FS)
            Anz_Runden = CInt(bf.Deserialize(FS))
            Anz_ZK = CInt(bf.Deserialize(FS))
            ' The drivers are taken over only once the whole file has been read.
            ArrayList_Fahrer = Fahrerliste
            End Using
            ' zeiten_to_textbox below looks up tbEtappe boxes for all Anz_ZK stages, so those
            ' boxes must exist by then.
            cbAnzRunden.Text = Anz_Runden
            cbAnzZK.Text = Anz_ZK
            zeiten_to_textbox()
            Listbox_Fahrer_Update()
            Ereignisse_Update()
        Catch ex As Exception
            If Not OpenFileDialog1.FileName = "" Then
                MsgBox("Beim Laden der Datei ist ein Fehler aufgetreten.", MsgBoxStyle.Information)
            End If
        End Try
    End Sub

    'lässt beim Laden nur die Typen des Programms und einfache Werttypen zu
    Private Class SichererBinder
        Inherits SerializationBinder
        ''' <summary>
        ''' Maps each type name in the file to a type: names from this program's own assembly are
        ''' resolved there, the listed system types from the core library, and any other name raises
        ''' SerializationException, which Daten_laden's Catch reports as a load error.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            Dim eigeneAssembly As System.Reflection.Assembly = GetType(frmMain).Assembly
            If New System.Reflection.AssemblyName(assemblyName).Name = eigeneAssembly.GetName().Name Then
                ' The True argument makes an unknown type name in this assembly throw as well.
                Return eigeneAssembly.GetType(typeName, True)
            End If
            Select Case typeName
                Case "System.Collections.ArrayList", "System.String", "System.Int16", "System.Int32", "System.Int64", _
                     "System.Byte", "System.Boolean", "System.Single", "System.Double", "System.Decimal", _
                     "System.DateTime", "System.TimeSpan", "System.Char"
                    Return GetType(Object).Assembly.GetType(typeName, True)
            End Select
            Throw New SerializationException("Unzulässiger Typ in der Datei: " & typeName)
        End Function
    End Class

    ''' <summary>
    ''' Starts control.exe with timedate.cpl, which opens the Windows date and time settings;
    ''' ErrorDialog shows the system's error dialog if that cannot be started.
    ''' </summary>
    Public Sub Systemzeit_setzen()
        Dim startInfo As New ProcessStartInfo
        With startInfo
            .FileName = "control.exe"
            .ErrorDialog = True
            .Arguments = "timedate.cpl"
        End With
        Dim myProcess As New Process
        With myProcess
            .StartInfo = startInfo
            .Start()
        End With
    End Sub

    Private Sub tsbUhr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbUhr.Click
        Systemzeit_setzen()
    End Sub
    ''' <summary>
    ''' The schedule is rebuilt only on entering the list or timer tab, when a filter changes or
    ''' when a file is loaded. Driver and time edits show up there only after one of these.
    ''' </summary>
    Private Sub Ereignisse_Update() Handles tabListen.Enter, tabTimer.Enter, tscbLocation.TextChanged, tscbFahrer.TextChanged
        ' The schedule has to be rebuilt before the list is filled, because lbEreignisse_Update
        ' only sorts and filters what is already there.
        ArrayList_Ereignisse_zusammenstellen()
        lbEreignisse_Update()
        ShowElements()
    End Sub
    ''' <summary>
    ''' Enables the toolbar controls by tab name: copying on the driver and list tabs, filters on
    ''' the list and timer tabs, and nothing on any other tab.
    ''' </summary>
    Private Sub ShowElements()
        Dim s As String
        s = tabControl.SelectedTab.Name
        If s = "tabFahrer" Then
            tsbtClip.Enabled = True
            tscbLocation.Enabled = False
            tscbFahrer.Enabled = False
        ElseIf s = "tabListen" Then
            tsbtClip.Enabled = True
            tscbLocation.Enabled = True
            tscbFahrer.Enabled = True
        ElseIf s = "tabTimer" Then
            tsbtClip.Enabled = False
            tscbLocation.Enabled = True
            tscbFahrer.Enabled = True
        Else
            tsbtClip.Enabled = False
            tscbLocation.Enabled = False
            tscbFahrer.Enabled = False
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ArrayList_Fahrer(lbFahrer.SelectedIndex).Strafminuten = 10
    End Sub

    Private Sub Fahrer_update(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cbOutOfRace.CheckedChanged, DateTimePicker1.Leave, tbName.Leave, tbStartnummer.Leave, _
        tbStraf.Leave, tbVorname.Leave

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Timer_aktualisieren()
    End Sub

    ''' <summary>
    ''' Stores the control value negated, so a value of 5 lets events stay up to five minutes past
    ''' due.
    ''' </summary>
    Private Sub tbAnzNegMin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbAnzNegMin.ValueChanged
        TMinus = CInt(tbAnzNegMin.Value * (-1))
    End Sub

    ''' <summary>
    ''' Sets how many minutes before an event the countdown starts blinking.
    ''' </summary>
    Private Sub tbWarnMin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbWarnMin.ValueChanged
        WarnMin = CInt(tbWarnMin.Value)
    End Sub

    ''' <summary>
    ''' Copies lbFahrer or lbEreignisse according to the current tab; errors while copying are
    ''' swallowed and no message appears.
    ''' </summary>
    Private Sub tsbtClip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtClip.Click
        Try
            If tabControl.SelectedTab.Name = "tabFahrer" Then
                CopyListBoxToClipboard(lbFahrer)
                MsgBox("Daten wurden in die Zwischenablage kopiert")
            ElseIf tabControl.SelectedTab.Name = "tabListen" Then
                CopyListBoxToClipboard(lbEreignisse)
                MsgBox("Daten wurden in die Zwischenablage kopiert")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the toolbar state in step with every tab change, including tabs that have no Enter
    ''' handler.
    ''' </summary>
    Private Sub tabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabControl.SelectedIndexChanged
        ShowElements()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Process.Start("mailto:info@team.example")
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://www.team.example/index2.htm?racetool.htm")
    End Sub
End Class
