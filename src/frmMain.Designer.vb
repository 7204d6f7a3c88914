<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.tabControl = New System.Windows.Forms.TabControl()
        Me.tabFahrer = New System.Windows.Forms.TabPage()
        Me.cbOutOfRace = New System.Windows.Forms.CheckBox()
        Me.btStrafPlus = New System.Windows.Forms.Button()
        Me.btStrafMinus = New System.Windows.Forms.Button()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbFahrer = New System.Windows.Forms.ListBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.tbName = New System.Windows.Forms.TextBox()
        Me.tbStraf = New System.Windows.Forms.TextBox()
        Me.tbStartnummer = New System.Windows.Forms.TextBox()
        Me.tbVorname = New System.Windows.Forms.TextBox()
        Me.tabZeiten = New System.Windows.Forms.TabPage()
        Me.Linie2 = New System.Windows.Forms.Label()
        Me.Linie1 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbAnzRunden = New System.Windows.Forms.ComboBox()
        Me.cbAnzZK = New System.Windows.Forms.ComboBox()
        Me.tabListen = New System.Windows.Forms.TabPage()
        Me.lbEreignisse = New System.Windows.Forms.ListBox()
        Me.tabTimer = New System.Windows.Forms.TabPage()
        Me.tbEvent5 = New System.Windows.Forms.TextBox()
        Me.tbEvent4 = New System.Windows.Forms.TextBox()
        Me.tbEvent3 = New System.Windows.Forms.TextBox()
        Me.tbEvent2 = New System.Windows.Forms.TextBox()
        Me.tbEvent1 = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.lbEventText5 = New System.Windows.Forms.Label()
        Me.lbEventText4 = New System.Windows.Forms.Label()
        Me.lbEventText3 = New System.Windows.Forms.Label()
        Me.lbEventText2 = New System.Windows.Forms.Label()
        Me.lbEventText1 = New System.Windows.Forms.Label()
        Me.tabEinstellungen = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbWarnMin = New System.Windows.Forms.NumericUpDown()
        Me.tbAnzNegMin = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cbWarnungNullTime = New System.Windows.Forms.CheckBox()
        Me.gbNamensmuster = New System.Windows.Forms.GroupBox()
        Me.rbNamensmusterV = New System.Windows.Forms.RadioButton()
        Me.rbNamensmusterN = New System.Windows.Forms.RadioButton()
        Me.rbNamensmusterNV = New System.Windows.Forms.RadioButton()
        Me.tabInfo = New System.Windows.Forms.TabPage()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbVersion = New System.Windows.Forms.Label()
        Me.btnPaypal = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbOpen = New System.Windows.Forms.ToolStripButton()
        Me.tsbUhr = New System.Windows.Forms.ToolStripButton()
        Me.tsbtClip = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.tscbLocation = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.tscbFahrer = New System.Windows.Forms.ToolStripComboBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.lbClockMain = New System.Windows.Forms.Label()
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.lbZeiten = New System.Windows.Forms.Label()
        Me.tabControl.SuspendLayout()
        Me.tabFahrer.SuspendLayout()
        Me.tabZeiten.SuspendLayout()
        Me.tabListen.SuspendLayout()
        Me.tabTimer.SuspendLayout()
        Me.tabEinstellungen.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.tbWarnMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbAnzNegMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.gbNamensmuster.SuspendLayout()
        Me.tabInfo.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabControl
        '
        Me.tabControl.Controls.Add(Me.tabFahrer)
        Me.tabControl.Controls.Add(Me.tabZeiten)
        Me.tabControl.Controls.Add(Me.tabListen)
        Me.tabControl.Controls.Add(Me.tabTimer)
        Me.tabControl.Controls.Add(Me.tabEinstellungen)
        Me.tabControl.Controls.Add(Me.tabInfo)
        Me.tabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControl.HotTrack = True
        Me.tabControl.Location = New System.Drawing.Point(0, 0)
        Me.tabControl.Name = "tabControl"
        Me.tabControl.SelectedIndex = 0
        Me.tabControl.Size = New System.Drawing.Size(738, 526)
        Me.tabControl.TabIndex = 0
        '
        'tabFahrer
        '
        Me.tabFahrer.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.tabFahrer.Controls.Add(Me.cbOutOfRace)
        Me.tabFahrer.Controls.Add(Me.btStrafPlus)
        Me.tabFahrer.Controls.Add(Me.btStrafMinus)
        Me.tabFahrer.Controls.Add(Me.DateTimePicker1)
        Me.tabFahrer.Controls.Add(Me.Label12)
        Me.tabFahrer.Controls.Add(Me.Label7)
        Me.tabFahrer.Controls.Add(Me.Label5)
        Me.tabFahrer.Controls.Add(Me.Label4)
        Me.tabFahrer.Controls.Add(Me.Label3)
        Me.tabFahrer.Controls.Add(Me.Label1)
        Me.tabFahrer.Controls.Add(Me.lbFahrer)
        Me.tabFahrer.Controls.Add(Me.Button1)
        Me.tabFahrer.Controls.Add(Me.btnDel)
        Me.tabFahrer.Controls.Add(Me.tbName)
        Me.tabFahrer.Controls.Add(Me.tbStraf)
        Me.tabFahrer.Controls.Add(Me.tbStartnummer)
        Me.tabFahrer.Controls.Add(Me.tbVorname)
        Me.tabFahrer.Location = New System.Drawing.Point(4, 22)
        Me.tabFahrer.Name = "tabFahrer"
        Me.tabFahrer.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFahrer.Size = New System.Drawing.Size(730, 500)
        Me.tabFahrer.TabIndex = 2
        Me.tabFahrer.Text = "Fahrer"
        '
        'cbOutOfRace
        '
        Me.cbOutOfRace.AutoSize = True
        Me.cbOutOfRace.Location = New System.Drawing.Point(358, 143)
        Me.cbOutOfRace.Name = "cbOutOfRace"
        Me.cbOutOfRace.Size = New System.Drawing.Size(15, 14)
        Me.cbOutOfRace.TabIndex = 6
        Me.cbOutOfRace.UseVisualStyleBackColor = True
        '
        'btStrafPlus
        '
        Me.btStrafPlus.Location = New System.Drawing.Point(420, 117)
        Me.btStrafPlus.Name = "btStrafPlus"
        Me.btStrafPlus.Size = New System.Drawing.Size(20, 20)
        Me.btStrafPlus.TabIndex = 9
        Me.btStrafPlus.Text = "+"
        Me.btStrafPlus.UseVisualStyleBackColor = True
        '
        'btStrafMinus
        '
        Me.btStrafMinus.Location = New System.Drawing.Point(355, 117)
        Me.btStrafMinus.Name = "btStrafMinus"
        Me.btStrafMinus.Size = New System.Drawing.Size(20, 20)
        Me.btStrafMinus.TabIndex = 8
        Me.btStrafMinus.Text = "-"
        Me.btStrafMinus.UseVisualStyleBackColor = True
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(353, 89)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(74, 20)
        Me.DateTimePicker1.TabIndex = 4
        Me.DateTimePicker1.Value = New Date(2013, 5, 1, 0, 0, 0, 0)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(281, 144)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "ausgefallen"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(281, 121)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Strafminuten"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(281, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Startzeit"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(281, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Startnummer"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(281, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Vorname"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(281, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Name"
        '
        'lbFahrer
        '
        Me.lbFahrer.FormattingEnabled = True
        Me.lbFahrer.Location = New System.Drawing.Point(6, 6)
        Me.lbFahrer.Name = "lbFahrer"
        Me.lbFahrer.Size = New System.Drawing.Size(269, 277)
        Me.lbFahrer.TabIndex = 10
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(39, 289)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "hinzufügen"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.Location = New System.Drawing.Point(139, 289)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(75, 23)
        Me.btnDel.TabIndex = 7
        Me.btnDel.Text = "löschen"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'tbName
        '
        Me.tbName.Location = New System.Drawing.Point(353, 12)
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(163, 20)
        Me.tbName.TabIndex = 1
        '
        'tbStraf
        '
        Me.tbStraf.Location = New System.Drawing.Point(381, 118)
        Me.tbStraf.Name = "tbStraf"
        Me.tbStraf.Size = New System.Drawing.Size(33, 20)
        Me.tbStraf.TabIndex = 5
        Me.tbStraf.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbStartnummer
        '
        Me.tbStartnummer.Location = New System.Drawing.Point(353, 64)
        Me.tbStartnummer.Name = "tbStartnummer"
        Me.tbStartnummer.Size = New System.Drawing.Size(74, 20)
        Me.tbStartnummer.TabIndex = 3
        '
        'tbVorname
        '
        Me.tbVorname.Location = New System.Drawing.Point(353, 38)
        Me.tbVorname.Name = "tbVorname"
        Me.tbVorname.Size = New System.Drawing.Size(163, 20)
        Me.tbVorname.TabIndex = 2
        '
        'tabZeiten
        '
        Me.tabZeiten.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.tabZeiten.Controls.Add(Me.Linie2)
        Me.tabZeiten.Controls.Add(Me.Linie1)
        Me.tabZeiten.Controls.Add(Me.Label13)
        Me.tabZeiten.Controls.Add(Me.Label6)
        Me.tabZeiten.Controls.Add(Me.Label2)
        Me.tabZeiten.Controls.Add(Me.cbAnzRunden)
        Me.tabZeiten.Controls.Add(Me.cbAnzZK)
        Me.tabZeiten.Location = New System.Drawing.Point(4, 22)
        Me.tabZeiten.Name = "tabZeiten"
        Me.tabZeiten.Padding = New System.Windows.Forms.Padding(3)
        Me.tabZeiten.Size = New System.Drawing.Size(730, 500)
        Me.tabZeiten.TabIndex = 1
        Me.tabZeiten.Text = "Streckendaten"
        '
        'Linie2
        '
        Me.Linie2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Linie2.Location = New System.Drawing.Point(547, 23)
        Me.Linie2.Name = "Linie2"
        Me.Linie2.Size = New System.Drawing.Size(1, 407)
        Me.Linie2.TabIndex = 9
        '
        'Linie1
        '
        Me.Linie1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Linie1.Location = New System.Drawing.Point(247, 23)
        Me.Linie1.Name = "Linie1"
        Me.Linie1.Size = New System.Drawing.Size(1, 407)
        Me.Linie1.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(97, 73)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "A/B/C-Zeiten"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(43, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Anzahl Runden"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(311, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "ZK's pro Runde"
        '
        'cbAnzRunden
        '
        Me.cbAnzRunden.FormattingEnabled = True
        Me.cbAnzRunden.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cbAnzRunden.Location = New System.Drawing.Point(129, 23)
        Me.cbAnzRunden.Name = "cbAnzRunden"
        Me.cbAnzRunden.Size = New System.Drawing.Size(50, 21)
        Me.cbAnzRunden.TabIndex = 3
        Me.cbAnzRunden.Text = "3"
        '
        'cbAnzZK
        '
        Me.cbAnzZK.FormattingEnabled = True
        Me.cbAnzZK.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cbAnzZK.Location = New System.Drawing.Point(400, 23)
        Me.cbAnzZK.Name = "cbAnzZK"
        Me.cbAnzZK.Size = New System.Drawing.Size(50, 21)
        Me.cbAnzZK.TabIndex = 3
        Me.cbAnzZK.Text = "3"
        '
        'tabListen
        '
        Me.tabListen.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.tabListen.Controls.Add(Me.lbEreignisse)
        Me.tabListen.Location = New System.Drawing.Point(4, 22)
        Me.tabListen.Name = "tabListen"
        Me.tabListen.Padding = New System.Windows.Forms.Padding(3)
        Me.tabListen.Size = New System.Drawing.Size(730, 500)
        Me.tabListen.TabIndex = 3
        Me.tabListen.Text = "Listen"
        '
        'lbEreignisse
        '
        Me.lbEreignisse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbEreignisse.FormattingEnabled = True
        Me.lbEreignisse.Location = New System.Drawing.Point(8, 7)
        Me.lbEreignisse.Name = "lbEreignisse"
        Me.lbEreignisse.Size = New System.Drawing.Size(438, 485)
        Me.lbEreignisse.TabIndex = 2
        '
        'tabTimer
        '
        Me.tabTimer.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.tabTimer.Controls.Add(Me.tbEvent5)
        Me.tabTimer.Controls.Add(Me.tbEvent4)
        Me.tabTimer.Controls.Add(Me.tbEvent3)
        Me.tabTimer.Controls.Add(Me.tbEvent2)
        Me.tabTimer.Controls.Add(Me.tbEvent1)
        Me.tabTimer.Controls.Add(Me.Button6)
        Me.tabTimer.Controls.Add(Me.lbEventText5)
        Me.tabTimer.Controls.Add(Me.lbEventText4)
        Me.tabTimer.Controls.Add(Me.lbEventText3)
        Me.tabTimer.Controls.Add(Me.lbEventText2)
        Me.tabTimer.Controls.Add(Me.lbEventText1)
        Me.tabTimer.Location = New System.Drawing.Point(4, 22)
        Me.tabTimer.Name = "tabTimer"
        Me.tabTimer.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTimer.Size = New System.Drawing.Size(730, 500)
        Me.tabTimer.TabIndex = 4
        Me.tabTimer.Text = "Timer"
        '
        'tbEvent5
        '
        Me.tbEvent5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbEvent5.Font = New System.Drawing.Font("Arial", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEvent5.Location = New System.Drawing.Point(8, 357)
        Me.tbEvent5.Name = "tbEvent5"
        Me.tbEvent5.Size = New System.Drawing.Size(284, 81)
        Me.tbEvent5.TabIndex = 9
        Me.tbEvent5.Text = "00:00:00"
        Me.tbEvent5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbEvent4
        '
        Me.tbEvent4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbEvent4.Font = New System.Drawing.Font("Arial", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEvent4.Location = New System.Drawing.Point(8, 270)
        Me.tbEvent4.Name = "tbEvent4"
        Me.tbEvent4.Size = New System.Drawing.Size(284, 81)
        Me.tbEvent4.TabIndex = 9
        Me.tbEvent4.Text = "00:00:00"
        Me.tbEvent4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbEvent3
        '
        Me.tbEvent3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbEvent3.Font = New System.Drawing.Font("Arial", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEvent3.Location = New System.Drawing.Point(8, 183)
        Me.tbEvent3.Name = "tbEvent3"
        Me.tbEvent3.Size = New System.Drawing.Size(284, 81)
        Me.tbEvent3.TabIndex = 9
        Me.tbEvent3.Text = "00:00:00"
        Me.tbEvent3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbEvent2
        '
        Me.tbEvent2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbEvent2.Font = New System.Drawing.Font("Arial", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEvent2.Location = New System.Drawing.Point(8, 96)
        Me.tbEvent2.Name = "tbEvent2"
        Me.tbEvent2.Size = New System.Drawing.Size(284, 81)
        Me.tbEvent2.TabIndex = 9
        Me.tbEvent2.Text = "00:00:00"
        Me.tbEvent2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbEvent1
        '
        Me.tbEvent1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbEvent1.Font = New System.Drawing.Font("Arial", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEvent1.Location = New System.Drawing.Point(8, 9)
        Me.tbEvent1.Name = "tbEvent1"
        Me.tbEvent1.Size = New System.Drawing.Size(284, 81)
        Me.tbEvent1.TabIndex = 9
        Me.tbEvent1.Text = "00:00:00"
        Me.tbEvent1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(174, 239)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 6
        Me.Button6.Text = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'lbEventText5
        '
        Me.lbEventText5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbEventText5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbEventText5.Location = New System.Drawing.Point(288, 357)
        Me.lbEventText5.Name = "lbEventText5"
        Me.lbEventText5.Size = New System.Drawing.Size(429, 81)
        Me.lbEventText5.TabIndex = 7
        Me.lbEventText5.Text = "Label8"
        Me.lbEventText5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbEventText4
        '
        Me.lbEventText4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbEventText4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbEventText4.Location = New System.Drawing.Point(288, 270)
        Me.lbEventText4.Name = "lbEventText4"
        Me.lbEventText4.Size = New System.Drawing.Size(429, 81)
        Me.lbEventText4.TabIndex = 7
        Me.lbEventText4.Text = "Label8"
        Me.lbEventText4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbEventText3
        '
        Me.lbEventText3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbEventText3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbEventText3.Location = New System.Drawing.Point(288, 183)
        Me.lbEventText3.Name = "lbEventText3"
        Me.lbEventText3.Size = New System.Drawing.Size(429, 81)
        Me.lbEventText3.TabIndex = 7
        Me.lbEventText3.Text = "Label8"
        Me.lbEventText3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbEventText2
        '
        Me.lbEventText2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbEventText2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbEventText2.Location = New System.Drawing.Point(288, 96)
        Me.lbEventText2.Name = "lbEventText2"
        Me.lbEventText2.Size = New System.Drawing.Size(429, 81)
        Me.lbEventText2.TabIndex = 7
        Me.lbEventText2.Text = "Label8"
        Me.lbEventText2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbEventText1
        '
        Me.lbEventText1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbEventText1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbEventText1.Location = New System.Drawing.Point(288, 9)
        Me.lbEventText1.Name = "lbEventText1"
        Me.lbEventText1.Size = New System.Drawing.Size(429, 81)
        Me.lbEventText1.TabIndex = 7
        Me.lbEventText1.Text = "Label8"
        Me.lbEventText1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabEinstellungen
        '
        Me.tabEinstellungen.BackColor = System.Drawing.Color.Transparent
        Me.tabEinstellungen.Controls.Add(Me.GroupBox1)
        Me.tabEinstellungen.Controls.Add(Me.GroupBox2)
        Me.tabEinstellungen.Controls.Add(Me.gbNamensmuster)
        Me.tabEinstellungen.Location = New System.Drawing.Point(4, 22)
        Me.tabEinstellungen.Name = "tabEinstellungen"
        Me.tabEinstellungen.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEinstellungen.Size = New System.Drawing.Size(730, 500)
        Me.tabEinstellungen.TabIndex = 7
        Me.tabEinstellungen.Text = "Einstellungen"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbWarnMin)
        Me.GroupBox1.Controls.Add(Me.tbAnzNegMin)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(239, 100)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Timer"
        '
        'tbWarnMin
        '
        Me.tbWarnMin.Location = New System.Drawing.Point(143, 59)
        Me.tbWarnMin.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.tbWarnMin.Name = "tbWarnMin"
        Me.tbWarnMin.Size = New System.Drawing.Size(51, 20)
        Me.tbWarnMin.TabIndex = 0
        Me.tbWarnMin.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'tbAnzNegMin
        '
        Me.tbAnzNegMin.Location = New System.Drawing.Point(143, 30)
        Me.tbAnzNegMin.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.tbAnzNegMin.Name = "tbAnzNegMin"
        Me.tbAnzNegMin.Size = New System.Drawing.Size(51, 20)
        Me.tbAnzNegMin.TabIndex = 0
        Me.tbAnzNegMin.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Warnminuten"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(126, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Anzahl ""Negativminuten"""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cbWarnungNullTime)
        Me.GroupBox2.Location = New System.Drawing.Point(288, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(239, 101)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Warnungen"
        '
        'cbWarnungNullTime
        '
        Me.cbWarnungNullTime.AutoSize = True
        Me.cbWarnungNullTime.Location = New System.Drawing.Point(14, 30)
        Me.cbWarnungNullTime.Name = "cbWarnungNullTime"
        Me.cbWarnungNullTime.Size = New System.Drawing.Size(163, 17)
        Me.cbWarnungNullTime.TabIndex = 0
        Me.cbWarnungNullTime.Text = "verwendete Etappenzeit ist 0"
        Me.cbWarnungNullTime.UseVisualStyleBackColor = True
        '
        'gbNamensmuster
        '
        Me.gbNamensmuster.Controls.Add(Me.rbNamensmusterV)
        Me.gbNamensmuster.Controls.Add(Me.rbNamensmusterN)
        Me.gbNamensmuster.Controls.Add(Me.rbNamensmusterNV)
        Me.gbNamensmuster.Location = New System.Drawing.Point(17, 132)
        Me.gbNamensmuster.Name = "gbNamensmuster"
        Me.gbNamensmuster.Size = New System.Drawing.Size(239, 101)
        Me.gbNamensmuster.TabIndex = 2
        Me.gbNamensmuster.TabStop = False
        Me.gbNamensmuster.Text = "Namensmuster"
        '
        'rbNamensmusterV
        '
        Me.rbNamensmusterV.AutoSize = True
        Me.rbNamensmusterV.Location = New System.Drawing.Point(16, 68)
        Me.rbNamensmusterV.Name = "rbNamensmusterV"
        Me.rbNamensmusterV.Size = New System.Drawing.Size(67, 17)
        Me.rbNamensmusterV.TabIndex = 2
        Me.rbNamensmusterV.Text = "Vorname"
        Me.rbNamensmusterV.UseVisualStyleBackColor = True
        '
        'rbNamensmusterN
        '
        Me.rbNamensmusterN.AutoSize = True
        Me.rbNamensmusterN.Location = New System.Drawing.Point(16, 44)
        Me.rbNamensmusterN.Name = "rbNamensmusterN"
        Me.rbNamensmusterN.Size = New System.Drawing.Size(77, 17)
        Me.rbNamensmusterN.TabIndex = 1
        Me.rbNamensmusterN.Text = "Nachname"
        Me.rbNamensmusterN.UseVisualStyleBackColor = True
        '
        'rbNamensmusterNV
        '
        Me.rbNamensmusterNV.AutoSize = True
        Me.rbNamensmusterNV.Checked = True
        Me.rbNamensmusterNV.Location = New System.Drawing.Point(16, 20)
        Me.rbNamensmusterNV.Name = "rbNamensmusterNV"
        Me.rbNamensmusterNV.Size = New System.Drawing.Size(125, 17)
        Me.rbNamensmusterNV.TabIndex = 0
        Me.rbNamensmusterNV.TabStop = True
        Me.rbNamensmusterNV.Text = "Nachname, Vorname"
        Me.rbNamensmusterNV.UseVisualStyleBackColor = True
        '
        'tabInfo
        '
        Me.tabInfo.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.tabInfo.Controls.Add(Me.LinkLabel2)
        Me.tabInfo.Controls.Add(Me.Label11)
        Me.tabInfo.Controls.Add(Me.LinkLabel1)
        Me.tabInfo.Controls.Add(Me.Label10)
        Me.tabInfo.Controls.Add(Me.lbVersion)
        Me.tabInfo.Controls.Add(Me.btnPaypal)
        Me.tabInfo.Location = New System.Drawing.Point(4, 22)
        Me.tabInfo.Name = "tabInfo"
        Me.tabInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.tabInfo.Size = New System.Drawing.Size(730, 500)
        Me.tabInfo.TabIndex = 6
        Me.tabInfo.Text = "Info"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(105, 88)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(106, 13)
        Me.LinkLabel2.TabIndex = 3
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "info@team.example"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(48, 88)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Kontakt:"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(105, 54)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(105, 13)
        Me.LinkLabel1.TabIndex = 3
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.team.example"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(48, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Download: "
        '
        'lbVersion
        '
        Me.lbVersion.AutoSize = True
        Me.lbVersion.Location = New System.Drawing.Point(48, 20)
        Me.lbVersion.Name = "lbVersion"
        Me.lbVersion.Size = New System.Drawing.Size(66, 13)
        Me.lbVersion.TabIndex = 2
        Me.lbVersion.Text = "Version XXX"
        '
        'btnPaypal
        '
        Me.btnPaypal.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnPaypal.BackgroundImage = My.Resources.Resources.PayPalButton
        Me.btnPaypal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnPaypal.Location = New System.Drawing.Point(311, 41)
        Me.btnPaypal.Name = "btnPaypal"
        Me.btnPaypal.Size = New System.Drawing.Size(140, 60)
        Me.btnPaypal.TabIndex = 1
        Me.btnPaypal.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "Racetool"
        Me.SaveFileDialog1.Filter = "RaceTool-Dateien|*.dat"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tsbOpen, Me.tsbUhr, Me.tsbtClip, Me.ToolStripLabel1, Me.tscbLocation, Me.ToolStripLabel2, Me.tscbFahrer})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 111)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(605, 40)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSave.Image = My.Resources.Resources.SaveHL
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(23, 37)
        Me.tsbSave.Text = "Daten speichern"
        '
        'tsbOpen
        '
        Me.tsbOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOpen.Image = My.Resources.Resources.openHS
        Me.tsbOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpen.Name = "tsbOpen"
        Me.tsbOpen.Size = New System.Drawing.Size(23, 37)
        Me.tsbOpen.Text = "Daten laden"
        '
        'tsbUhr
        '
        Me.tsbUhr.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbUhr.Image = My.Resources.Resources.clock
        Me.tsbUhr.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUhr.Name = "tsbUhr"
        Me.tsbUhr.Size = New System.Drawing.Size(23, 37)
        Me.tsbUhr.Text = "Uhr stellen"
        '
        'tsbtClip
        '
        Me.tsbtClip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtClip.Enabled = False
        Me.tsbtClip.Image = My.Resources.Resources._1435_ClipBoard
        Me.tsbtClip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtClip.Name = "tsbtClip"
        Me.tsbtClip.Size = New System.Drawing.Size(23, 37)
        Me.tsbtClip.Text = "in Zwischenablage kopieren"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(24, 37)
        Me.ToolStripLabel1.Text = "ZK:"
        '
        'tscbLocation
        '
        Me.tscbLocation.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tscbLocation.Name = "tscbLocation"
        Me.tscbLocation.Size = New System.Drawing.Size(130, 40)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(43, 37)
        Me.ToolStripLabel2.Text = "Fahrer:"
        '
        'tscbFahrer
        '
        Me.tscbFahrer.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tscbFahrer.Name = "tscbFahrer"
        Me.tscbFahrer.Size = New System.Drawing.Size(300, 40)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "RaceTool-Dateien|*.dat"
        '
        'lbClockMain
        '
        Me.lbClockMain.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbClockMain.BackColor = System.Drawing.Color.LightYellow
        Me.lbClockMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 65.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbClockMain.Location = New System.Drawing.Point(0, -7)
        Me.lbClockMain.Name = "lbClockMain"
        Me.lbClockMain.Size = New System.Drawing.Size(738, 118)
        Me.lbClockMain.TabIndex = 2
        Me.lbClockMain.Text = "00:00:00"
        Me.lbClockMain.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BottomToolStripPanel
        '
        Me.BottomToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
        Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.BottomToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'TopToolStripPanel
        '
        Me.TopToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopToolStripPanel.Name = "TopToolStripPanel"
        Me.TopToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.TopToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TopToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'RightToolStripPanel
        '
        Me.RightToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.RightToolStripPanel.Name = "RightToolStripPanel"
        Me.RightToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RightToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.RightToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'LeftToolStripPanel
        '
        Me.LeftToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftToolStripPanel.Name = "LeftToolStripPanel"
        Me.LeftToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.LeftToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LeftToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'ContentPanel
        '
        Me.ContentPanel.Size = New System.Drawing.Size(813, 526)
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.tabControl)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(738, 526)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 158)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(738, 551)
        Me.ToolStripContainer1.TabIndex = 0
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'lbZeiten
        '
        Me.lbZeiten.AutoSize = True
        Me.lbZeiten.BackColor = System.Drawing.Color.LightYellow
        Me.lbZeiten.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbZeiten.Location = New System.Drawing.Point(14, 9)
        Me.lbZeiten.Name = "lbZeiten"
        Me.lbZeiten.Size = New System.Drawing.Size(110, 16)
        Me.lbZeiten.TabIndex = 3
        Me.lbZeiten.Text = "Zeiten: X/X/X/X"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(738, 709)
        Me.Controls.Add(Me.lbZeiten)
        Me.Controls.Add(Me.lbClockMain)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.Text = "Racetool - Betaversion"
        Me.tabControl.ResumeLayout(False)
        Me.tabFahrer.ResumeLayout(False)
        Me.tabFahrer.PerformLayout()
        Me.tabZeiten.ResumeLayout(False)
        Me.tabZeiten.PerformLayout()
        Me.tabListen.ResumeLayout(False)
        Me.tabTimer.ResumeLayout(False)
        Me.tabTimer.PerformLayout()
        Me.tabEinstellungen.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.tbWarnMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbAnzNegMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbNamensmuster.ResumeLayout(False)
        Me.gbNamensmuster.PerformLayout()
        Me.tabInfo.ResumeLayout(False)
        Me.tabInfo.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tabControl As System.Windows.Forms.TabControl
    Friend WithEvents tabZeiten As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbAnzZK As System.Windows.Forms.ComboBox
    Friend WithEvents tabFahrer As System.Windows.Forms.TabPage
    Friend WithEvents lbFahrer As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents tbName As System.Windows.Forms.TextBox
    Friend WithEvents tbStartnummer As System.Windows.Forms.TextBox
    Friend WithEvents tbVorname As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents tabListen As System.Windows.Forms.TabPage
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbAnzRunden As System.Windows.Forms.ComboBox
    Friend WithEvents lbEreignisse As System.Windows.Forms.ListBox
    Friend WithEvents tabTimer As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbStraf As System.Windows.Forms.TextBox
    Friend WithEvents btStrafPlus As System.Windows.Forms.Button
    Friend WithEvents btStrafMinus As System.Windows.Forms.Button
    Friend WithEvents cbOutOfRace As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents lbEventText1 As System.Windows.Forms.Label
    Friend WithEvents lbEventText4 As System.Windows.Forms.Label
    Friend WithEvents lbEventText3 As System.Windows.Forms.Label
    Friend WithEvents lbEventText2 As System.Windows.Forms.Label
    Friend WithEvents tabInfo As System.Windows.Forms.TabPage
    Friend WithEvents btnPaypal As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tsbUhr As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbEvent1 As System.Windows.Forms.TextBox
    Friend WithEvents tbEvent4 As System.Windows.Forms.TextBox
    Friend WithEvents tbEvent3 As System.Windows.Forms.TextBox
    Friend WithEvents tbEvent2 As System.Windows.Forms.TextBox
    Friend WithEvents tabEinstellungen As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbAnzNegMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbWarnMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbClockMain As System.Windows.Forms.Label
    Friend WithEvents tbEvent5 As System.Windows.Forms.TextBox
    Friend WithEvents lbEventText5 As System.Windows.Forms.Label
    Friend WithEvents tsbtClip As System.Windows.Forms.ToolStripButton
    Friend WithEvents tscbLocation As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tscbFahrer As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BottomToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents TopToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents RightToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents LeftToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents ContentPanel As System.Windows.Forms.ToolStripContentPanel
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents gbNamensmuster As System.Windows.Forms.GroupBox
    Friend WithEvents rbNamensmusterV As System.Windows.Forms.RadioButton
    Friend WithEvents rbNamensmusterN As System.Windows.Forms.RadioButton
    Friend WithEvents rbNamensmusterNV As System.Windows.Forms.RadioButton
    Friend WithEvents Linie1 As System.Windows.Forms.Label
    Friend WithEvents Linie2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cbWarnungNullTime As System.Windows.Forms.CheckBox
    Friend WithEvents lbVersion As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbZeiten As System.Windows.Forms.Label

End Class
